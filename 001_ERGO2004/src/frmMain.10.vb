Imports TDGData.Data

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the current row by column position (0 step type, 1 incident, 2 ID, 3 to 5 flags, 7
    ''' step), then opens that row's guidance. The sender is used late-bound, so it must expose
    ''' PointToClient, HitTest, Item and CurrentCell.
    ''' </summary>
    Private Sub dgBlue_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgBlue.DoubleClick
        Dim hti As DataGrid.HitTestInfo 'To store the details of the clicked object 
        Dim strID As String 'The Table ID of the clicked row
        Dim strIncident As String 'Incident Type
        Dim strStep As String 'Incident Step
        Dim strStepType As String 'Incident Type IF IT IS A STEPS STUB.
        Dim clickedPos As New Point 'Store the position of the cell the's clicked
        Dim isSteps As Boolean = False
        Dim isSpecial As Boolean = False
        Dim isRoadBlocked As Boolean = False
        Dim isTopic As Boolean = False

        'To get the exact cell clicked
        clickedPos = sender.PointToClient(Cursor.Position) 'Translates the screen position to a client space
        hti = sender.HitTest(clickedPos) 'Now to store the important details of the clicked row.

        'If we are really within the datagrid and store the details
        If hti.Type = DataGrid.HitTestType.Cell Then
            strIncident = sender.Item(sender.CurrentCell.RowNumber, 1)
            strStepType = sender.Item(sender.CurrentCell.RowNumber, 0)
            ' A DBNull ID becomes 0; otherwise the value is converted to an integer and kept
            ' as its text.
            If Not sender.Item(sender.CurrentCell.RowNumber, 2) Is DBNull.Value Then
                strID = CInt(sender.Item(sender.CurrentCell.RowNumber, 2))
            Else
                strID = 0
            End If
            ' Columns 3, 4 and 5 act as flags: any non-null value sets the flag, whatever that
            ' value is.
            If Not sender.Item(sender.CurrentCell.RowNumber, 3) Is DBNull.Value Then
                isSpecial = True
            End If
            If Not sender.Item(sender.CurrentCell.RowNumber, 4) Is DBNull.Value And Not isSteps Then
                isRoadBlocked = True
            End If
            If Not sender.Item(sender.CurrentCell.RowNumber, 5) Is DBNull.Value And Not isSteps Then
                isTopic = True
            End If
            ' strStep stays Nothing when column 7 is null.
            If Not sender.item(sender.CurrentCell.RowNumber, 7) Is DBNull.Value Then
                strStep = sender.item(sender.CurrentCell.RowNumber, 7)
            End If

            'we select the incident, then load the guidelines
            lstGuide.Tag = "NoUpdate" 'so lstguide doesn't run its own update
            ' Trim strips leading and trailing P characters, so "P125" gives 125 and list
            ' index 14; text that is not numeric after trimming makes CInt throw.
            Dim NewIndex As Integer = CInt(strIncident.Trim("P"c)) 'we select the incident on the left hand side
            lstGuide.SelectedIndex = NewIndex - 111
            ucTIH.Reset(False)
            GuidePage(strStep, strIncident, strStepType, strID, isSpecial, isRoadBlocked, isTopic, "P", False)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as the other grid, but reads the step from column 3. It also fixes
    ''' the flags as not special, road-blocked and not a topic.
    ''' </summary>
    Private Sub dgChemical_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgChemical.DoubleClick
        Dim hti As DataGrid.HitTestInfo 'To store the details of the clicked object 
        Dim strID As String 'The Table ID of the clicked row
        Dim strIncident As String 'Incident Type
        Dim strStep As String 'Incident Step
        Dim strStepType As String 'Incident Type IF IT IS A STEPS STUB.
        Dim clickedPos As New Point 'Store the position of the cell the's clicked

        'To get the exact cell clicked
        clickedPos = sender.PointToClient(Cursor.Position) 'Translates the screen position to a client space
        hti = sender.HitTest(clickedPos) 'Now to store the important details of the clicked row.

        'If we are really within the datagrid and store the details
        If hti.Type = DataGrid.HitTestType.Cell Then
            strIncident = sender.Item(sender.CurrentCell.RowNumber, 1)
            strStepType = sender.Item(sender.CurrentCell.RowNumber, 0)
            strID = sender.Item(sender.CurrentCell.RowNumber, 2)
            strStep = sender.item(sender.CurrentCell.RowNumber, 3)

            'we select the incident, then load the guidelines
            lstGuide.Tag = "NoUpdate" 'so lstguide doesn't run its own update
            Dim NewIndex As Integer = CInt(strIncident.Trim("P"c)) 'we select the incident on the left hand side
            lstGuide.SelectedIndex = NewIndex - 111

            ucTIH.Reset(False)
            GuidePage(strStep, strIncident, _
                strStepType, strID, False, True, _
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
