Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Resources
Imports System.Data.OleDb
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Threading.Thread
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Text
Imports Leadit.Controls.DataGridEx
Imports TDGData 


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


#Region "Status Bar Message Control"

    ''' <summary>
    ''' Keeps one status message per tab in g_newStatus so the label can be restored when a tab is
    ''' shown again. For a grid page the first non-empty message is stored and kept: a later,
    ''' different message for the same tab is ignored while a stored one exists. For example,
    ''' ("Yellow", "12 found") stores and shows the text, and a later ("Yellow", "") still shows "12
    ''' found".
    ''' </summary>
    Private Sub StatusBarControl(ByVal m_CurrentTab As String, Optional ByVal m_StatusText As String = "")

        Select Case m_CurrentTab

            Case "Search"

                ' "remove" is a marker, not text to show: it deletes the stored Search message and
                ' then falls into the empty-text branch, which clears the label because the key is
                ' gone.
                If m_StatusText = "remove" Then
                    g_newStatus.Remove("Search")
                    m_StatusText = ""
                End If

                If m_StatusText <> "" Then

                    g_newStatus.Add("Search", m_StatusText)
                    lblStatus.Text = m_StatusText

                Else

                    If g_newStatus.ContainsKey("Search") = True Then
                        lblStatus.Text = CType(g_newStatus("Search"), String)
                    Else
                        lblStatus.Text = ""
                    End If

                End If

            ' An empty tab name blanks the label but leaves every stored message in place.
            Case ""

                lblStatus.Text = ""

            Case Else ' grid page

                If g_newStatus.ContainsKey(m_CurrentTab) = True Then

                    lblStatus.Text = CType(g_newStatus(m_CurrentTab), String)

                Else

                    Select Case m_StatusText

                        Case ""

                            lblStatus.Text = ""

                        Case Else

                            g_newStatus.Add(m_CurrentTab, m_StatusText)
                            lblStatus.Text = m_StatusText

                    End Select

                End If

        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Hands the data object back to main before closing, and skips AppClose while
    ''' main.ChangeLanguage is True.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        main.TDGData = m_TDGData

        If main.ChangeLanguage = False Then
            Call main.AppClose()
        End If
    End Sub

    ''' <summary>
    ''' Same hand-back as the Exit menu, so closing the window by any route stores m_TDGData in
    ''' main.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        main.TDGData = m_TDGData

        If main.ChangeLanguage = False Then
            Call main.AppClose()
        End If
    End Sub

    ''' <summary>
    ''' Both zone pictures are always hidden. The guide page is rebuilt only when Tag is "Update",
    ''' so code that sets SelectedIndex itself sets Tag to "NoUpdate" first.
    ''' </summary>
    Private Sub lstGuide_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstGuide.SelectedIndexChanged

        If picZone2.Visible = True Then
            picZone2.Visible = False
        End If

        If picIzone2.Visible = True Then
            picIzone2.Visible = False
        End If

        If lstGuide.Tag = "Update" Then

            If ucTIH.ShowTIH = True Then
                ucTIH.ShowTIH = False
            End If

            ' Takes the last three characters of the item text as the guide number; an item ending
            ' in "128" gives "128".
            Dim m_GuideNumber As String = Mid(lstGuide.Text, Len(lstGuide.Text) - 2, 3)

            ' Called with only the guide number and every flag False, so no material-specific
            ' details are shown.
            GuidePage("", m_GuideNumber, "", "", False, False, False, "P", False)

            formatGuideTab()

        End If

    End Sub

    ''' <summary>
    ''' The three font items set m_fontsize to 9, 10 and 12 respectively, then tick only the clicked
    ''' item.
    ''' </summary>
    Private Sub miFont10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFont10.Click
        m_fontsize = 9
        setFont()
        miFont10.Checked = True
        miFont12.Checked = False
        miFont14.Checked = False
    End Sub

    Private Sub miFont12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFont12.Click
        m_fontsize = 10
        setFont()
        miFont10.Checked = False
        miFont12.Checked = True
        miFont14.Checked = False
    End Sub

    Private Sub miFont14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFont14.Click
        m_fontsize = 12
        setFont()
        miFont10.Checked = False
        miFont12.Checked = False
        miFont14.Checked = True
    End Sub

    ''' <summary>
    ''' Shown without blocking the main form, with focus on its Close button.
    ''' </summary>
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim aboutForm As New frmAbout
        aboutForm.Show()
        aboutForm.btnClose.Focus()
    End Sub

    ''' <summary>
    ''' Shows the index tree on top and hides every other content view, so only the tree is visible
    ''' afterwards.
    ''' </summary>
    Private Sub ResetTOC()
        Call setMenu(False, main.PrintMenu)
        trvIndex.Visible = True
        trvIndex.BringToFront()
        trvIndex.ExpandAll()
        rtbWhite.Visible = False
        pnlRoad.Visible = False
        pnlRail.Visible = False
        pnlPlacards.Visible = False
        picLarge.Visible = False
        picPage1.Visible = False
        picPage2.Visible = False
    End Sub

    Private Sub dgYellow_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgYellow.DoubleClick

        Dim m_position As System.Drawing.Point
        Dim hti As DataGrid.HitTestInfo
        Dim m_GuideNumber As String
        Dim m_IDNumber As String
        Dim m_Material As String
        Dim m_Key As String
        Dim m_PageNo As Integer
        Dim m_Water As Boolean
        Dim m_retire As Boolean
        Dim m_Chemical As Boolean
        Dim m_Toxic As Boolean

        m_retire = False
        m_Water = False
        m_Chemical = False
        m_Toxic = False

        ' Calls on sender are late-bound. The cursor is converted to grid coordinates so the hit
        ' test can ignore double-clicks on headers or empty space.
        m_position = sender.PointToClient(Windows.Forms.Cursor.Position)

        hti = sender.HitTest(m_position)

        If hti.Type = DataGrid.HitTestType.Cell Then

            ' Row columns used: 0 is the ID number (null becomes "0"), 1 the guide number, 2 the
            ' material, 3 to 5 flags that are set when not null, and 7 the key.
            m_GuideNumber = CType(sender.Item(sender.CurrentCell.RowNumber, 1), String)
            m_Material = CType(sender.Item(sender.CurrentCell.RowNumber, 2), String)

            If sender.Item(sender.CurrentCell.RowNumber, 0) IsNot DBNull.Value Then
                m_IDNumber = CStr(CInt(sender.Item(sender.CurrentCell.RowNumber, 0)))
            Else
                m_IDNumber = CStr(0)
            End If

            If sender.Item(sender.CurrentCell.RowNumber, 3) IsNot DBNull.Value Then
                m_Water = True
            End If

            ' m_retire is always False here, so only the column check decides these two flags.
            If sender.Item(sender.CurrentCell.RowNumber, 4) IsNot DBNull.Value And m_retire = False Then
                m_Chemical = True
            End If

            If sender.Item(sender.CurrentCell.RowNumber, 5) IsNot DBNull.Value And m_retire = False Then
                m_Toxic = True
            End If

            ' If column 7 is null, m_Key stays Nothing when passed to GuidePage.
            If sender.item(sender.CurrentCell.RowNumber, 7) IsNot DBNull.Value Then
                m_Key = CType(sender.item(sender.CurrentCell.RowNumber, 7), String)
            End If

            ' "NoUpdate" stops the SelectedIndex change below from rebuilding the page with empty
            ' details. GuidePage is called directly with the full row instead.
            lstGuide.Tag = "NoUpdate"
            ' Trim strips P from both ends, so "P128" gives 128 and the list index 128 - 111 = 17;
            ' the list must start at guide 111. CInt throws if what remains is not a number.
            m_PageNo = CInt(m_GuideNumber.Trim("P"c))
            lstGuide.SelectedIndex = m_PageNo - 111 'ie get index for page no

            Call ucTIH.Reset(False)
            Call GuidePage(m_Key, m_GuideNumber, m_Material, m_IDNumber, m_Water, m_Chemical, m_Toxic, "P", False)

        End If

    End Sub
    ''' <summary>
    ''' MouseUp coordinates are already relative to the grid. Moving the current cell and selecting
    ''' the whole row makes the double-click handler read the row under the pointer.
    ''' </summary>
    Private Sub dgYellow_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgYellow.MouseUp

        Dim p As New Point(e.X, e.Y)

        Dim hti As DataGrid.HitTestInfo = dgYellow.HitTest(p)

        If hti.Type = DataGrid.HitTestType.Cell Then
            dgYellow.CurrentCell = New DataGridCell(hti.Row, hti.Column)
            dgYellow.Select(hti.Row)
        End If

    End Sub

    ''' <summary>
    ''' Same row selection as dgYellow_MouseUp, applied to the blue grid.
    ''' </summary>
    Private Sub dgBlue_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgBlue.MouseUp

        Dim p As New Point(e.X, e.Y)

        Dim hti As DataGrid.HitTestInfo = dgBlue.HitTest(p)

        If hti.Type = DataGrid.HitTestType.Cell Then
            dgBlue.CurrentCell = New DataGridCell(hti.Row, hti.Column)
            dgBlue.Select(hti.Row)
        End If
    End Sub

End Class
