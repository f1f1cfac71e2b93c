Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Drawing.Text
Imports System
Imports System.ComponentModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Global Date "
#End Region

#Region " Events main menu "
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
      ' The selected tab's Tag picks what is printed; any other tab leaves this handler doing
      ' nothing.
      Select Case Me.TabControl1.SelectedTab.Tag
        Case "White Pages"
          ' White pages are printed only while rtbWhite is visible, so nothing happens when a
          ' placard panel has hidden it.
          If Me.rtbWhite.Visible = True Then
            Me.rtbPrint.Rtf = Me.rtbWhite.Rtf
            If Me.PrintPreviewDialog1.ShowDialog() = DialogResult.OK Then
              Me.PrintDialog1.ShowDialog()
            End If
          End If

        Case "Guide Pages"

          ' rtbGuide is edited below only to shape the printed copy; this snapshot puts the
          ' on-screen page back afterwards.
          Dim defaultRTF As String = Me.rtbGuide.Rtf

          If Me.ucTIH.Visible = True Then
            Me.rtbGuide.Select(0, 0)
            Me.rtbGuide.SelectionBackColor = Color.White
            ' With the TIH control showing, a line break goes at the very start of the guide text
            ' before it is copied; restoring defaultRTF removes it from the screen again.
            Me.rtbGuide.SelectedText = vbCr
          End If

          Me.rtbPrint.Rtf = Me.rtbGuide.Rtf

          Me.rtbGuide.Rtf = defaultRTF
          ' Pastes land at the caret, so moving it to 0 makes every captured image come before the
          ' guide text.
          Me.rtbPrint.Select(0, 0)

          'TIH
          If Me.ucTIH.Visible = True Then
            ' Copies the pixels currently painted in ucTIH into an off-screen bitmap of the same
            ' size. Both device contexts must be released before the Graphics objects are used
            ' again.
            Dim clientGraphicsTIH As Graphics = ucTIH.CreateGraphics()
            Dim bm_controlTIH As New Bitmap(ucTIH.Width, ucTIH.Height, clientGraphicsTIH)
            Dim memoryGraphicsTIH As Graphics = Graphics.FromImage(bm_controlTIH)
            Dim memoryDcTIH As IntPtr = memoryGraphicsTIH.GetHdc()
            Dim dcTIH As IntPtr = clientGraphicsTIH.GetHdc()
            BitBlt(memoryDcTIH, 0, 0, ucTIH.Width, ucTIH.Height, dcTIH, 0, 0, SRCCOPY)
            clientGraphicsTIH.ReleaseHdc(dcTIH)
            memoryGraphicsTIH.ReleaseHdc(memoryDcTIH)
            clientGraphicsTIH.Dispose()
            memoryGraphicsTIH.Dispose()
            ' Pasting is the route for getting the bitmap into the RTF box, so it replaces
            ' whatever the clipboard held; False means the image is not kept on the clipboard
            ' after the program exits.
            Clipboard.SetDataObject(bm_controlTIH, False)
            ' The caret ends up after the pasted image, so the title capture pasted next follows
            ' the TIH image.
            Me.rtbPrint.Paste()
          End If


          ' Same capture as above for the guide title control, which is always captured, with or
          ' without TIH.
          Dim clientGraphics As Graphics = ucGuideTitle.CreateGraphics()
          Dim bm_control As New Bitmap(ucGuideTitle.Width, ucGuideTitle.Height, clientGraphics)
          Dim memoryGraphics As Graphics = Graphics.FromImage(bm_control)
          Dim memoryDc As IntPtr = memoryGraphics.GetHdc()
          Dim dc As IntPtr = clientGraphics.GetHdc()
          BitBlt(memoryDc, 0, 0, ucGuideTitle.Width, ucGuideTitle.Height, dc, 0, 0, SRCCOPY)
          clientGraphics.ReleaseHdc(dc)
          memoryGraphics.ReleaseHdc(memoryDc)
          clientGraphics.Dispose()
          memoryGraphics.Dispose()
          Clipboard.SetDataObject(bm_control, False)
          Me.rtbPrint.Paste()
          ' The print dialog opens only when the preview dialog returns OK.
          If Me.PrintPreviewDialog1.ShowDialog() = DialogResult.OK Then
            Me.PrintDialog1.ShowDialog()
          End If
      End Select
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
      ' Copies the selected text of the rich text box in view, the guide page or the white page.
      Select Case Me.TabControl1.SelectedTab.Tag
        Case "Guide Pages"
          Me.rtbGuide.Copy()
        Case "White Pages"
          Me.rtbWhite.Copy()
      End Select
    End Sub

    Private Sub PreviewPrint_Click(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
      If e.Button Is CType(sender, ToolBar).Buttons(0) Then
        ' The preview leaves its own controller on the document, which prints to the screen.
        PrintDocument1.PrintController = New StandardPrintController
        PrintDocument1.Print()
      End If
    End Sub

    Private Sub mnuPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPageSetup.Click
      If Me.PageSetupDialog1.ShowDialog() = DialogResult.OK Then
        ' Page settings chosen here apply to every later print and preview through PrintDocument1.
        PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
      End If
    End Sub
    'Preview
    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
      ' The icon path is relative, so the file is looked up in the process's current directory.
      Dim icon As System.Drawing.Icon = New Icon("selvaza.ico")
      PrintPreviewDialog1.Icon = icon

      Select Case Me.TabControl1.SelectedTab.Tag
        Case "White Pages"
          If Me.rtbWhite.Visible = True Then

            Me.rtbPrint.Rtf = Me.rtbWhite.Rtf
            ' Localizes the preview window before it opens. It must run after the dialog exists
            ' and before ShowDialog.
            setPrintLanguage()
            ' Fixed 500 by 600 size, centred on the screen, so the preview opens the same way each
            ' time.
            PrintPreviewDialog1.Width = 500
            PrintPreviewDialog1.Height = 600
            PrintPreviewDialog1.StartPosition = FormStartPosition.CenterScreen


            If Me.PrintPreviewDialog1.ShowDialog() = DialogResult.OK Then
              Me.PrintDialog1.ShowDialog()
            End If
          End If

        Case "Guide Pages"
          Dim defaultRTF As String = Me.rtbGuide.Rtf

          If Me.ucTIH.Visible = True Then
            ' Unlike mnuPrint_Click, no line break is inserted here; the break goes into rtbPrint
            ' after each pasted image instead.
            Me.rtbGuide.Select(0, 0)
            Me.rtbGuide.SelectionBackColor = Color.White
          End If

          Me.rtbPrint.Rtf = Me.rtbGuide.Rtf

          Me.rtbGuide.Rtf = defaultRTF
          Me.rtbPrint.Select(0, 0)

          'TIH
          If Me.ucTIH.Visible = True Then
            Dim clientGraphicsTIH As Graphics = ucTIH.CreateGraphics()
            Dim bm_controlTIH As New Bitmap(ucTIH.Width, ucTIH.Height, clientGraphicsTIH)
            Dim memoryGraphicsTIH As Graphics = Graphics.FromImage(bm_controlTIH)
            Dim memoryDcTIH As IntPtr = memoryGraphicsTIH.GetHdc()
            Dim dcTIH As IntPtr = clientGraphicsTIH.GetHdc()
            BitBlt(memoryDcTIH, 0, 0, ucTIH.Width, ucTIH.Height, dcTIH, 0, 0, SRCCOPY)
            clientGraphicsTIH.ReleaseHdc(dcTIH)
            memoryGraphicsTIH.ReleaseHdc(memoryDcTIH)
            clientGraphicsTIH.Dispose()
            memoryGraphicsTIH.Dispose()
            Clipboard.SetDataObject(bm_controlTIH, False)
            Me.rtbPrint.Paste()
            ' Trace: caret at 0, TIH image pasted, caret after it, line break inserted, so the
            ' title image pasted next starts on its own line.
            Me.rtbPrint.SelectedText = vbCr
          End If


          Dim clientGraphics As Graphics = ucGuideTitle.CreateGraphics()
          Dim bm_control As New Bitmap(ucGuideTitle.Width, ucGuideTitle.Height, clientGraphics)
          Dim memoryGraphics As Graphics = Graphics.FromImage(bm_control)
          Dim memoryDc As IntPtr = memoryGraphics.GetHdc()
          Dim dc As IntPtr = clientGraphics.GetHdc()
          BitBlt(memoryDc, 0, 0, ucGuideTitle.Width, ucGuideTitle.Height, dc, 0, 0, SRCCOPY)
          clientGraphics.ReleaseHdc(dc)
          memoryGraphics.ReleaseHdc(memoryDc)
          clientGraphics.Dispose()
          memoryGraphics.Dispose()
          Clipboard.SetDataObject(bm_control, False)
          Me.rtbPrint.Paste()
          ' Leaves a line break between the title image and the guide text that follows it.
          Me.rtbPrint.SelectedText = vbCr

          setPrintLanguage()

          PrintPreviewDialog1.Width = 500
          PrintPreviewDialog1.Height = 600
          PrintPreviewDialog1.StartPosition = FormStartPosition.CenterScreen
          If Me.PrintPreviewDialog1.ShowDialog() = DialogResult.OK Then
            Me.PrintDialog1.ShowDialog()
          End If
      End Select
    End Sub

    Private Sub setPrintLanguage()
      ' Takes the preview dialog's toolbar wherever it stands among the dialog's controls
      ' (Controls(1) on .NET, Controls(0) under Mono).
      Dim previewBar As ToolBar = PrintPreviewDialog1.Controls.OfType(Of ToolBar)().First()
      Dim ctrl As Control
      Dim closeText As String
      Dim pageText As String

      ' For English only the close and page labels are set, so the dialog keeps its built-in
      ' English caption and tooltips.
      Select Case main.Language
        Case "english"
          closeText = "Close"
          pageText = "Page"
        Case "francais"
          PrintPreviewDialog1.Text = "Prévision d'impression"
          ' Button indices 0, 1 and 3 to 7 are relabelled; index 2 is left untouched in both
          ' translated branches.
          previewBar.Buttons(0).ToolTipText = "Imprimer"
          previewBar.Buttons(1).ToolTipText = "Bourdonnement"
          previewBar.Buttons(3).ToolTipText = "1 page"
          previewBar.Buttons(4).ToolTipText = "2 page"
          previewBar.Buttons(5).ToolTipText = "3 pages"
          previewBar.Buttons(6).ToolTipText = "4 pages"
          previewBar.Buttons(7).ToolTipText = "6 pages"
          closeText = "Fermer"
          pageText = "Page"
        Case "espanol"
          PrintPreviewDialog1.Text = "Inspección previo de impresión"
          closeText = "Cierre"
          pageText = "Página"
          previewBar.Buttons(0).ToolTipText = "Impresión"
          previewBar.Buttons(1).ToolTipText = "Zumbido"
          previewBar.Buttons(3).ToolTipText = "1 página"
          previewBar.Buttons(4).ToolTipText = "2 páginas"
          previewBar.Buttons(5).ToolTipText = "3 páginas"
          previewBar.Buttons(6).ToolTipText = "4 páginas"
          previewBar.Buttons(7).ToolTipText = "6 páginas"
      End Select

      ' Only controls whose text is still exactly "Close" or "Page" are renamed. A language
      ' outside the three cases leaves both strings unset.
      For Each ctrl In previewBar.Controls
        If ctrl.Text = "Close" Then
          ctrl.Text = closeText
        End If
        If ctrl.Text = "Page" Then
          ctrl.Text = pageText
        End If
      Next
    End Sub


    Private Sub mnuFrench_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFrench.Click
      ' All three language handlers pass False as the second argument; the language change itself
      ' happens inside main.setLanguage.
      main.setLanguage("francais", False)
    End Sub
    'English
    Private Sub mnuEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnglish.Click
      main.setLanguage("english", False)
    End Sub
    'Spanish
    Private Sub mnuSpanish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpanish.Click
      main.setLanguage("espanol", False)
    End Sub

    Private Sub mnuWriteLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWriteLanguage.Click
      ' Each checked language item triggers WriteLanguage in turn (English, then French, then
      ' Spanish); with none checked nothing is written.
      If Me.mnuEnglish.Checked = True Then
        WriteLanguage("english")
      End If
      If Me.mnuFrench.Checked = True Then
        WriteLanguage("francais")
      End If
      If Me.mnuSpanish.Checked = True Then
        WriteLanguage("espanol")
      End If
    End Sub


#End Region

#Region " Events Main components "

    Private Sub txtUNID_KeyPress(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                            Handles txtUNID.KeyPress
      Dim myKeyChar As Char = e.KeyChar
      ' Only digits, control keys (such as Backspace) and white space reach the box. Typing "A" is
      ' swallowed and bumps the counter by one.
      Dim bResult As Boolean = Char.IsDigit(myKeyChar) _
                               Or Char.IsControl(myKeyChar) _
                               Or Char.IsWhiteSpace(myKeyChar)

      If Not bResult Then
        e.Handled = True
        m_KeyPressCount = m_KeyPressCount + 1
      End If
    End Sub

    Private Sub txtUNID_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtUNID.KeyDown
    End Sub

#End Region

#Region " Events Toolbar "

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
      ' Each toolbar button is identified by its Tag. Tab indices: 0 search, 1 placards, 2 yellow,
      ' 3 blue, 4 guide, 5 TIH, 6 water, 7 chemical.
      Select Case e.Button.Tag
        Case "search"
          Me.TabControl1.SelectedIndex = 0
          StatusBarControl("Search", "")
        Case "print"
          ' The print button opens the preview, not the direct print path of mnuPrint_Click.
          mnuPrintPreview.PerformClick()
        Case "yellow"
          Me.TabControl1.SelectedIndex = 2
        Case "blue"
          Me.TabControl1.SelectedIndex = 3
        Case "guide"
          Me.TabControl1.SelectedIndex = 4
        Case "road"
          Me.TabControl1.SelectedIndex = 1
          StatusBarControl("Placard", "")
          ' Road, rail and placard all use tab 1 and differ only in which panel is shown and
          ' brought to the front; the other two panels, rtbWhite and trvIndex are hidden so the
          ' chosen panel is not covered.
          Me.picPage1.Visible = True
          Me.picPage2.Visible = True
          Me.picPage3.Visible = True
          Me.picPage4.Visible = True
          Me.pnlRoad.Visible = True

          ' Clears the previous large placard so a freshly opened panel starts with an empty
          ' picture.
          picLarge.BorderStyle = BorderStyle.None
          picLarge.Image = Nothing

          Me.lblTextLarge.Visible = False
          Me.picLarge.Visible = True
          Me.pnlRoad.BringToFront()

          Me.pnlRail.Visible = False
          Me.pnlPlacards.Visible = False
          Me.rtbWhite.Visible = False
          Me.trvIndex.Visible = False
          setMenu(False, True)
        Case "rail"
          Me.TabControl1.SelectedIndex = 1
          StatusBarControl("Placard", "")
          Me.picPage1.Visible = True
          Me.picPage2.Visible = True
          Me.picPage3.Visible = True
          Me.picPage4.Visible = True
          Me.pnlRail.Visible = True

          picLarge.BorderStyle = BorderStyle.None
          picLarge.Image = Nothing

          Me.lblTextLarge.Visible = False
          Me.picLarge.Visible = True
          Me.pnlRail.BringToFront()

          Me.pnlRoad.Visible = False
          Me.pnlPlacards.Visible = False
          Me.rtbWhite.Visible = False
          Me.trvIndex.Visible = False
          setMenu(False, True)

        Case "placard"
          Me.TabControl1.SelectedIndex = 1
          StatusBarControl("Placard", "")
          Me.picPage1.Visible = True
          Me.picPage2.Visible = True
          Me.picPage3.Visible = True
          Me.picPage4.Visible = True
          Me.pnlPlacards.Visible = True

          picLarge.BorderStyle = BorderStyle.None
          picLarge.Image = Nothing

          Me.lblTextLarge.Visible = False
          Me.picLarge.Visible = True
          Me.pnlPlacards.BringToFront()

          Me.pnlRoad.Visible = False
          Me.pnlRail.Visible = False
          Me.rtbWhite.Visible = False
          Me.trvIndex.Visible = False
          setMenu(False, True)

        Case "water"
          Me.TabControl1.SelectedIndex = 6
        Case "tih"
          Me.TabControl1.SelectedIndex = 5
        Case "chemical"
          Me.TabControl1.SelectedIndex = 7
      End Select
    End Sub

#End Region

#Region " Events History treeview "

    Private Sub tvHistory_MenuMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvHistory.MouseUp
      Dim strHistoryMnu As String 'History menu text
      Dim promptDeleteHistoryMnu As String 'Delete History menu prompt
      Select Case e.Button
        Case MouseButtons.Right
          Dim tvHistoryNode As TreeNode
          tvHistoryNode = tvHistory.GetNodeAt(e.X, e.Y)
          ' The "menu" tag marks the tree as showing its context menu and is cleared once the menu
          ' has closed.
          tvHistory.Tag = "menu"

          ' Selecting the node under the pointer makes it the target of mnuHistoryDelete_Click.
          tvHistory.SelectedNode = tvHistoryNode
          ' Keeps the plain menu text so the label can be built from it and restored afterwards.
          strHistoryMnu = Me.mnuHistoryDelete.Text

          ' A click on empty space finds no node and shows no menu.
          If Not (tvHistoryNode Is Nothing) Then
            Select Case main.Language
              Case "english"
                promptDeleteHistoryMnu = "Delete History?"
              Case "francais"
                promptDeleteHistoryMnu = "Supprimer l'historique?"
              Case "espanol"
                promptDeleteHistoryMnu = "¿Suprima Historial?"
            End Select
            ' A node tagged "All" gets a whole-history question; any other node gets the base
            ' text, a space, the node text and "?", for example "Delete" and "1203" give "Delete
            ' 1203?".
            If tvHistoryNode.Tag = "All" Then
              mnuHistoryDelete.Text = promptDeleteHistoryMnu
            Else
              Select Case main.Language
                Case "english"
                  mnuHistoryDelete.Text = strHistoryMnu & " " & tvHistory.SelectedNode.Text & "?"
                Case "francais"
                  mnuHistoryDelete.Text = strHistoryMnu & " " & tvHistory.SelectedNode.Text & "?"
                Case "espanol"
                  mnuHistoryDelete.Text = strHistoryMnu & " " & tvHistory.SelectedNode.Text & "?"
              End Select
            End If
            Me.ctxHistory.Show(tvHistory, New Point(e.X, e.Y))
          End If
          ' Restored after Show returns, so the next right-click builds its label from the plain
          ' text instead of extending the previous one.
          mnuHistoryDelete.Text = strHistoryMnu
          tvHistory.Tag = ""

        Case MouseButtons.Left
      End Select
    End Sub

    Private Sub mnuHistoryDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistoryDelete.Click
      Dim delHisFrm As ZalveNex.frmMessageBox
      Select Case main.Language
        Case "english"
          delHisFrm = New ZalveNex.frmMessageBox("Delete " & tvHistory.SelectedNode.Text & "?", "History", "Yes", DialogResult.Yes, "No", DialogResult.No, 200, 150, False)
        Case "francais"
          delHisFrm = New ZalveNex.frmMessageBox("Supprimer " & tvHistory.SelectedNode.Text & "?", "Historique", "Oui", DialogResult.Yes, "Non", DialogResult.No, 200, 150, False)
        Case "espanol"
          delHisFrm = New ZalveNex.frmMessageBox("¿Suprima " & tvHistory.SelectedNode.Text & "?", "Historial", "Sí", DialogResult.Yes, "No", DialogResult.No, 200, 150, False)
      End Select

      ' Every answer other than Yes leaves the history untouched.
      Dim dlgResult As DialogResult = delHisFrm.ShowDialog()
      delHisFrm.Dispose()
      If dlgResult = DialogResult.Yes Then
        Dim tvHistoryNode As TreeNode
        tvHistoryNode = tvHistory.SelectedNode
        Dim tvArray() As String
        Dim delSQL As String
        Dim i As Integer
        Dim materialKey As Long
        ' The node's Tag is split on spaces and only the first token is used.
        tvArray = Split(tvHistoryNode.Tag, " ")

        If tvArray(0) = "All" Then
          ' Deletes every history row for the current interface language; single quotes in the
          ' value are doubled so it stays inside the SQL literal.
          delSQL = "delete from history where material_language='" & Replace(main.Language, "'", "''") & "'"
        Else
          ' A tag such as "1203 xyz" gives key 1203. A non-numeric first token leaves materialKey
          ' at 0, so the statement targets key 0.
          Long.TryParse(tvArray(0), materialKey)
          delSQL = "delete from history where material_key = " & materialKey
        End If

        Try
          i = m_TDGData.execSQLstr(delSQL)
        Catch err As Exception
          ' A failed delete is reported in a message box, and loadHistory still runs, so the tree
          ' always shows what the database holds.
          MessageBox.Show(err.Message)
        End Try
        loadHistory()
      End If
    End Sub

#End Region

#Region " Events White Pages "

    Private Sub rtbWhite_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtbWhite.MouseUp
      Select Case e.Button
        Case MouseButtons.Right
          ' Right-clicking the white pages opens the index context menu at the pointer.
          Me.ctxIndex.Show(Me.rtbWhite, New Point(e.X, e.Y))
      End Select
    End Sub

#End Region


End Class
