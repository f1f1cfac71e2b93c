Option Explicit On 

Imports System.Data.SqlClient
Imports TDGData
Imports TDGUtilities
Imports ZalveNex
Imports Leadit.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler works out which grid cell was double-clicked. Columns 0 to 2 are read as a
    ''' compatibility-table row, and columns 3 and up as a water-reactive entry. Both paths end by
    ''' opening the guide page through GuidePage.
    ''' </summary>
    Private Sub dgWater_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgWater.DoubleClick

        Dim ht As DataGrid.HitTestInfo
        Dim pp As Point
        Dim DangerousGood As New DangerousGood
        Dim GuideNumber, sMaterialName, sIDNumber, sKey As String
        Dim iGuideNumber As Integer
        Dim blnTIH As Boolean = False

        ' DoubleClick gives no mouse coordinates, so the screen cursor position is converted to
        ' grid coordinates before the hit test. The calls are late-bound through sender.
        pp = sender.PointToClient(Cursor.Position)
        ht = sender.HitTest(pp)


        'Picking compatibility table
        If ht.Type = DataGrid.HitTestType.Cell And ht.Column < 3 Then

            ' Row layout here: ID number in column 0, guide number in column 1, material name in
            ' column 2, and the key passed as the first GuidePage argument in column 3.
            GuideNumber = CStr(sender.Item(sender.CurrentCell.RowNumber, 1))
            sMaterialName = CStr(sender.Item(sender.CurrentCell.RowNumber, 2))
            sIDNumber = CStr(sender.Item(sender.CurrentCell.RowNumber, 0))
            sKey = CStr(sender.item(sender.CurrentCell.RowNumber, 3))

            ' A non-null column 4 marks the material as TIH, and that flag is passed to GuidePage.
            If sender.item(sender.CurrentCell.RowNumber, 4) IsNot DBNull.Value Then
                blnTIH = True
            End If

            'set tag to avoid messages with a row value from the other grid
            lstGuide.Tag = "NoUpdate"
            ' Trim removes 'P' characters from both ends before CInt. For example, "125P" becomes
            ' 125, which selects list index 14. CInt throws if the text left over is not numeric.
            iGuideNumber = CInt(GuideNumber.Trim("P"c))

            'set selected index = page number - 111
            lstGuide.SelectedIndex = iGuideNumber - 111
            ' The fifth argument is always True on this path, and the TIH flag goes in the seventh
            ' slot.
            GuidePage(sKey, GuideNumber, sMaterialName, sIDNumber, True, False, blnTIH, "P", False)
        End If

        'picking from Water react table
        If ht.Type = DataGrid.HitTestType.Cell And ht.Column >= 3 Then
            ' Name/ID pairs sit in columns 6/7, 8/9 and 10/11 (formatGrid's Water layout).
            ' Double-clicking any other column, or a pair with no gas, leaves DangerousGood empty
            ' and opens no page.
            Select Case ht.Column
                Case 6
                    If dgWater(dgWater.CurrentCell.RowNumber, 7) IsNot DBNull.Value Then
                        DangerousGood.MaterialName = CStr(dgWater(dgWater.CurrentCell.RowNumber, 6))
                        DangerousGood.IDNumber = CStr(dgWater(dgWater.CurrentCell.RowNumber, 7))
                    End If

                Case 8
                    If dgWater(dgWater.CurrentCell.RowNumber, 9) IsNot DBNull.Value Then
                        DangerousGood.MaterialName = CStr(dgWater(dgWater.CurrentCell.RowNumber, 8))
                        DangerousGood.IDNumber = CStr(dgWater(dgWater.CurrentCell.RowNumber, 9))
                    End If
                Case 10
                    If dgWater(dgWater.CurrentCell.RowNumber, 11) IsNot DBNull.Value Then
                        DangerousGood.MaterialName = CStr(dgWater(dgWater.CurrentCell.RowNumber, 10))
                        DangerousGood.IDNumber = CStr(dgWater(dgWater.CurrentCell.RowNumber, 11))
                    End If
            End Select
            If DangerousGood.IDNumber Is Nothing Then Exit Sub

            ' The guide number comes from the chosen material rather than from a grid column.
            ' ucTIH is reset before the page opens.
            GuideNumber = getGuideNum(DangerousGood)
            ucTIH.Reset(False)
            GuidePage("", GuideNumber, DangerousGood.MaterialName, DangerousGood.IDNumber, False, False, True, "P", False)
        End If

    End Sub
    ''' <summary>
    ''' Clicking a cell hides any zone overlay. The matching ZoneVisible or IZoneVisible flag on
    ''' ucTIHgrid is cleared at the same time, so the control and the picture boxes stay in step.
    ''' The hit cell is then made current and its row selected explicitly.
    ''' </summary>
    Private Sub dgTIH_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgTIH.MouseUp
        'This code is to prevent the grids from switching focus when the user
        'chooses a new material
        Dim htMouseLoc As System.Windows.Forms.DataGrid.HitTestInfo
        Dim ptMouseLoc As Point
        ptMouseLoc = New Point(e.X, e.Y)
        htMouseLoc = dgTIH.HitTest(ptMouseLoc)

        If htMouseLoc.Type = DataGrid.HitTestType.Cell Then
            If picIzone.Visible Then
                ucTIHgrid.IZoneVisible = False
                picIzone.Visible = False
            End If
            If picZone.Visible Then
                ucTIHgrid.ZoneVisible = False
                picZone.Visible = False
            End If
            dgTIH.CurrentCell = New System.Windows.Forms.DataGridCell(htMouseLoc.Row, htMouseLoc.Column)
            dgTIH.Select(htMouseLoc.Row)
        End If

    End Sub
    Private Sub dgTIH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgTIH.DoubleClick

        'TIH is no longer accessed by double clicking on it's table.

    End Sub
    ''' <summary>
    ''' Makes the clicked cell current and selects its row, so the DoubleClick handler reads
    ''' CurrentCell from the row the user actually clicked.
    ''' </summary>
    Private Sub dgResults_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgResults.MouseUp
        Dim htMouseLoc As System.Windows.Forms.DataGrid.HitTestInfo
        Dim ptMouseLoc As Point

        ptMouseLoc = New Point(e.X, e.Y)
        htMouseLoc = dgResults.HitTest(ptMouseLoc)

        If htMouseLoc.Type = DataGrid.HitTestType.Cell Then
            dgResults.CurrentCell = New System.Windows.Forms.DataGridCell(htMouseLoc.Row, htMouseLoc.Column)
            dgResults.Select(htMouseLoc.Row)
        End If

    End Sub
    ''' <summary>
    ''' Opens the guide page for the double-clicked row of dgResults. Column order depends on
    ''' rdaBlue, and further columns supply the flags and the key.
    ''' </summary>
    Private Sub dgResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgResults.DoubleClick
        Dim ht As DataGrid.HitTestInfo
        Dim pp As Point
        Dim GuideNumber As String
        Dim sMaterial As String
        Dim iGuideNumber, iIDnumber, iKey As Integer
        Dim blnTIH As Boolean = False
        Dim blnWater As Boolean = False
        Dim blnChemical As Boolean = False
        Dim blnToxic As Boolean = False


        pp = sender.PointToClient(Cursor.Position)
        ht = sender.HitTest(pp)

        'Grid cell selected
        If ht.Type = DataGrid.HitTestType.Cell Then

            ' When rdaBlue is checked, the material is in column 0 and the ID number in column 2.
            ' Otherwise the two are swapped. The guide number is in column 1 in both layouts.
            If rdaBlue.Checked Then
                GuideNumber = CStr(sender.Item(sender.CurrentCell.RowNumber, 1))

                sMaterial = CStr(dgResults.Item(dgResults.CurrentCell.RowNumber, 0))

                If sender.Item(sender.CurrentCell.RowNumber, 2) IsNot DBNull.Value Then
                    iIDnumber = CInt(sender.Item(sender.CurrentCell.RowNumber, 2))
                Else
                    ' A missing ID number becomes 0, so GuidePage receives "0".
                    iIDnumber = 0
                End If


            Else
                GuideNumber = CStr(sender.Item(sender.CurrentCell.RowNumber, 1))

                sMaterial = CStr(dgResults.Item(dgResults.CurrentCell.RowNumber, 2))

                If sender.Item(sender.CurrentCell.RowNumber, 0) IsNot DBNull.Value Then
                    iIDnumber = CInt(sender.Item(sender.CurrentCell.RowNumber, 0))
                Else
                    iIDnumber = 0
                End If


            End If

            ' Columns 3, 4 and 5 being non-null set the water-reactive, chemical and toxic flags
            ' respectively.
            If dgResults(dgResults.CurrentCell.RowNumber, 3) IsNot System.DBNull.Value Then
                blnWater = True
            End If
            If dgResults(dgResults.CurrentCell.RowNumber, 4) IsNot System.DBNull.Value And blnTIH = False Then
                blnChemical = True
            End If
            If dgResults(dgResults.CurrentCell.RowNumber, 5) IsNot System.DBNull.Value And blnTIH = False Then
                blnToxic = True
            End If


            ' Column 8 holds the key. When it is null, iKey stays 0 and "0" is passed.
            If sender.item(sender.CurrentCell.RowNumber, 8) IsNot DBNull.Value Then
                iKey = CInt(sender.item(sender.CurrentCell.RowNumber, 8))
            End If

            'set tag to avoid messages with a row value from the other grid
            lstGuide.Tag = "NoUpdate"
            ' Same conversion as in dgWater_DoubleClick: 'P' characters are trimmed and the number
            ' minus 111 becomes the list index. The Tag is set first so lstGuide skips its normal
            ' update.
            iGuideNumber = CInt(GuideNumber.Trim("P"c))

            'set selected index = page number - 111
            lstGuide.SelectedIndex = iGuideNumber - 111


            'open the book
            GuidePage(CStr(iKey), GuideNumber, sMaterial, CStr(iIDnumber), blnWater, blnChemical, blnToxic, "P", False)


        End If

    End Sub
    ''' <summary>
    ''' Clicking the overlay dismisses it and clears the matching flag on ucTIHgrid. This mirrors
    ''' what dgTIH_MouseUp does.
    ''' </summary>
    Private Sub picZone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picZone.Click
        picZone.Visible = False
        ucTIHgrid.ZoneVisible = False
    End Sub
    Private Sub picIzone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picIzone.Click
        picIzone.Visible = False
        ucTIHgrid.IZoneVisible = False
    End Sub

#Region "printing"
    ''' <summary>
    ''' Resets the position so every print job starts from the first character, even if an earlier
    ''' job was cancelled partway.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        m_nFirstCharOnPage = 0
    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' FormatRange lays out text starting at m_nFirstCharOnPage and returns the index just past
        ' the last character that fit. For example, with 5000 characters and about 2100 per page,
        ' the returns are 2100, 4200 and 5000. Printing stops once the index reaches TextLength.
        m_nFirstCharOnPage = Me.rtbPrint.FormatRange(False, e, Me.m_nFirstCharOnPage, Me.rtbPrint.TextLength)
        If Me.m_nFirstCharOnPage < Me.rtbPrint.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
    ''' <summary>
    ''' Called once after the final page, closing the series of FormatRange calls made during the
    ''' job.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        Me.rtbPrint.FormatRangeDone()
    End Sub
#End Region
End Class
