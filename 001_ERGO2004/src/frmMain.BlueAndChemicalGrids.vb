Imports TDGData.Data

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the current row by column position (0 material, 1 guide number, 2 ID number, 3 to 5
    ''' flags, 7 key), then opens that row's guide page. The sender is used late-bound, so it must
    ''' expose PointToClient, HitTest, Item and CurrentCell.
    ''' </summary>
    Private Sub dgBlue_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgBlue.DoubleClick
        Dim hti As DataGrid.HitTestInfo 'To store the details of the clicked object 
        Dim strIDNumber As String 'The ID number of the clicked row
        Dim strGuideNumber As String 'Guide number
        Dim strKey As String 'Key of the material
        Dim strMaterial As String 'Name of the material
        Dim clickedPos As New Point 'Store the position of the cell the's clicked
        Dim isSteps As Boolean = False
        Dim isWater As Boolean = False
        Dim isChemical As Boolean = False
        Dim isToxic As Boolean = False

        'To get the exact cell clicked
        clickedPos = sender.PointToClient(Cursor.Position) 'Translates the screen position to a client space
        hti = sender.HitTest(clickedPos) 'Now to store the important details of the clicked row.

        'If we are really within the datagrid and store the details
        If hti.Type = DataGrid.HitTestType.Cell Then
            strGuideNumber = sender.Item(sender.CurrentCell.RowNumber, 1)
            strMaterial = sender.Item(sender.CurrentCell.RowNumber, 0)
            ' A DBNull ID number becomes 0; otherwise the value is converted to an integer and
            ' kept as its text.
            If Not sender.Item(sender.CurrentCell.RowNumber, 2) Is DBNull.Value Then
                strIDNumber = CInt(sender.Item(sender.CurrentCell.RowNumber, 2))
            Else
                strIDNumber = 0
            End If
            ' Columns 3, 4 and 5 act as flags: any non-null value sets the flag, whatever that
            ' value is.
            If Not sender.Item(sender.CurrentCell.RowNumber, 3) Is DBNull.Value Then
                isWater = True
            End If
            If Not sender.Item(sender.CurrentCell.RowNumber, 4) Is DBNull.Value And Not isSteps Then
                isChemical = True
            End If
            If Not sender.Item(sender.CurrentCell.RowNumber, 5) Is DBNull.Value And Not isSteps Then
                isToxic = True
            End If
            ' strKey stays Nothing when column 7 is null.
            If Not sender.item(sender.CurrentCell.RowNumber, 7) Is DBNull.Value Then
                strKey = sender.item(sender.CurrentCell.RowNumber, 7)
            End If

            'we select the guide, then load the guide page
            lstGuide.Tag = "NoUpdate" 'so lstguide doesn't run its own update
            ' Trim strips leading and trailing P characters, so "P125" gives 125 and list
            ' index 14; text that is not numeric after trimming makes CInt throw.
            Dim NewIndex As Integer = CInt(strGuideNumber.Trim("P"c)) 'we select the guide on the left hand side
            lstGuide.SelectedIndex = NewIndex - 111
            ucTIH.Reset(False)
            GuidePage(strKey, strGuideNumber, strMaterial, strIDNumber, isWater, isChemical, isToxic, "P", False)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as the other grid, but reads the key from column 3. It also fixes
    ''' the flags as not water reactive, chemical and not toxic.
    ''' </summary>
    Private Sub dgChemical_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgChemical.DoubleClick
        Dim hti As DataGrid.HitTestInfo 'To store the details of the clicked object 
        Dim strIDNumber As String 'The ID number of the clicked row
        Dim strGuideNumber As String 'Guide number
        Dim strKey As String 'Key of the material
        Dim strMaterial As String 'Name of the material
        Dim clickedPos As New Point 'Store the position of the cell the's clicked

        'To get the exact cell clicked
        clickedPos = sender.PointToClient(Cursor.Position) 'Translates the screen position to a client space
        hti = sender.HitTest(clickedPos) 'Now to store the important details of the clicked row.

        'If we are really within the datagrid and store the details
        If hti.Type = DataGrid.HitTestType.Cell Then
            strGuideNumber = sender.Item(sender.CurrentCell.RowNumber, 1)
            strMaterial = sender.Item(sender.CurrentCell.RowNumber, 0)
            strIDNumber = sender.Item(sender.CurrentCell.RowNumber, 2)
            strKey = sender.item(sender.CurrentCell.RowNumber, 3)

            'we select the guide, then load the guide page
            lstGuide.Tag = "NoUpdate" 'so lstguide doesn't run its own update
            Dim NewIndex As Integer = CInt(strGuideNumber.Trim("P"c)) 'we select the guide on the left hand side
            lstGuide.SelectedIndex = NewIndex - 111

            ucTIH.Reset(False)
            GuidePage(strKey, strGuideNumber, _
                strMaterial, strIDNumber, False, True, _
                False, "P", False)
        End If
    End Sub

    ''' <summary>
    ''' The double-click handler reads CurrentCell.RowNumber, not the hit-test row, so the
    ''' current cell is set here. The first click's MouseUp fires before DoubleClick, so the
    ''' current row already matches the clicked one.
    ''' </summary>
    Private Sub dgChemical_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgChemical.MouseUp 'Need this one to get the right row selected
        Dim hti As DataGrid.HitTestInfo
        Dim ClickedPoint As New Point(e.X, e.Y)
        hti = dgChemical.HitTest(ClickedPoint)
        If hti.Type = DataGrid.HitTestType.Cell Then
            ' hti.Row and hti.Column are only valid for a cell hit, which the check above
            ' ensures.
            dgChemical.CurrentCell = New DataGridCell(hti.Row, hti.Column)
            dgChemical.Select(hti.Row)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the chemical grid's handler, so a click anywhere in a cell highlights the whole
    ''' row.
    ''' </summary>
    Private Sub dgWater_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgWater.MouseUp 'Need this one to get the right row selected
        Dim hti As DataGrid.HitTestInfo
        Dim ClickedPoint As New Point(e.X, e.Y)
        hti = dgWater.HitTest(ClickedPoint)
        If hti.Type = DataGrid.HitTestType.Cell Then
            dgWater.CurrentCell = New DataGridCell(hti.Row, hti.Column)
            dgWater.Select(hti.Row)
        End If
    End Sub
End Class
