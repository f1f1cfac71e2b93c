' Drives the program's main window through its guide tasks on the sample data and checks what the
' window shows. Each test calls Run with a language and the names of shared step methods of this
' class, and then reads the dictionary those steps filled through R, key by key. The helpers act
' as a person would: they place the pointer over a cell or node, then invoke the control's
' protected On… method by reflection, so the pointer lies over the chosen place when the event
' fires. Search, Shown, Page and Distances turn the window's state into short strings that the
' assertions compare whole.
Imports System.Collections.Generic
Imports System.Data
Imports System.Reflection
Imports ERGO2004

''' <summary>Jobs 2 to 10 and 13: the window's guide jobs on the shipped sample data.</summary>
Public Class GuideTests

    ''' <summary>
    ''' The steps are shared and receive only the window, so they report through this dictionary by
    ''' key.
    ''' </summary>
    Private Shared ReadOnly R As Dictionary(Of String, String) = ProgramRun.Results

    ''' <summary>
    ''' Each test starts its own run with its own language and steps, so results do not carry over
    ''' between tests.
    ''' </summary>
    Private Shared Function Run(ByVal language As String, ParamArray steps() As String) As Dictionary(Of String, String)
        Return ProgramRun.Checked(GetType(GuideTests), language, steps)
    End Function

    ' Driving the window as a person would: the pointer over a place, then the control's event.

    Friend Shared Sub Raise(ByVal target As Control, ByVal handler As String, ByVal e As EventArgs)
        ' The On… methods are protected, so they are looked up with NonPublic Or Instance; Invoke
        ' dispatches virtually, so the grid's or tree's own override runs.
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {e})
    End Sub

    Friend Shared Sub DoubleClickCell(ByVal grid As DataGrid, ByVal row As Integer, ByVal column As Integer)
        ' The cell is made current first; OnDoubleClick is raised with EventArgs.Empty, which
        ' carries no position, so the pointer placed next is what marks the cell.
        grid.CurrentCell = New DataGridCell(row, column)
        Dim cell As Rectangle = grid.GetCellBounds(row, column)
        ' For a cell at (100, 40) that is 20 high, the point is (103, 50) in grid coordinates,
        ' converted to screen coordinates for Cursor.Position.
        Cursor.Position = grid.PointToScreen(New Point(cell.X + 3, cell.Y + cell.Height \ 2))
        Raise(grid, "OnDoubleClick", EventArgs.Empty)
    End Sub

    Friend Shared Sub ClickNode(ByVal tree As TreeView, ByVal node As TreeNode)
        tree.SelectedNode = node
        ' The node is scrolled into view so that its Bounds, read next, lie inside the tree.
        node.EnsureVisible()
        Cursor.Position = tree.PointToScreen(New Point(node.Bounds.X + 2, node.Bounds.Y + node.Bounds.Height \ 2))
        Raise(tree, "OnClick", EventArgs.Empty)
        ' The release follows the click, at a point just inside the node's top-left corner, so
        ' that code acting on either event sees the same node.
        Raise(tree, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, node.Bounds.X + 2, node.Bounds.Y + 2, 0))
    End Sub

    Private Shared Function Search(ByVal w As frmMain, ByVal ids As String, ByVal name As String, ByVal guide As String) As String
        ' All three boxes are set each time, so a value left over from the previous search is
        ' cleared.
        w.txtUNID.Text = ids
        w.txtNameofMaterial.Text = name
        w.txtGuide.Text = guide
        w.btnSearch.PerformClick()
        ' Returns the status, then the ids in grid order, e.g. "2 result(s) 1017,1203".
        Return w.lblStatus.Text & " " & Shown(w.dgResults, "id")
    End Function

    ''' <summary>The cells that the grid shows in the column bound to the field, row by row.</summary>
    Private Shared Function Shown(ByVal grid As DataGrid, ByVal field As String) As String
        ' Before any result has been shown the grid has no table style, and the answer is empty
        ' text.
        If grid.TableStyles.Count = 0 Then Return ""
        Dim columns As GridColumnStylesCollection = grid.TableStyles(0).GridColumnStyles
        ' columns(field) finds the style by its mapping name, and IndexOf turns it into the column
        ' number that the grid's indexer needs.
        Dim column As Integer = columns.IndexOf(columns(field))
        ' Rows are read only as far as the grid shows them, so a result list must fit in the
        ' visible rows to be read whole.
        Return String.Join(",", Enumerable.Range(0, grid.VisibleRowCount).Select(Function(row) CStr(grid(row, column))))
    End Function

    Private Shared Function Page(ByVal w As frmMain) As String
        ' Guide number, title, product line and selected tab, joined by "|"; an opened guide page
        ' gives e.g. "GUIDE 124|…|Chlorine, ID No.1017|4".
        Return w.ucGuideTitle.GuideNum & "|" & w.ucGuideTitle.PageTitle & "|" & w.ucGuideTitle.ProductInfo.Trim() & "|" & w.TabControl1.SelectedIndex
    End Function

    Private Shared Function Distances(ByVal w As frmMain) As String
        ' Whether the distances panel shows, then the small-spill isolation and the large-spill
        ' night protection, e.g. "True 60 m 7.9 km".
        Return w.ucTIH.Visible & " " & w.ucTIH.SmallIsolate & " " & w.ucTIH.LargeProtectNight
    End Function

    ' Steps

    Public Shared Sub Searches(ByVal w As frmMain)
        R("one") = Search(w, "1017", "", "")
        R("two") = Search(w, "1203 1017", "", "")
        R("name") = Search(w, "", "chlor", "")
        R("guide") = Search(w, "", "", "125")
        ' From here on results come in name order: 1203 together with guide 125 reads
        ' 1005,1203,1050,1079.
        w.rdaBlue.Checked = True
        R("both") = Search(w, "1203", "", "125")
        R("blank") = Search(w, "", "", "")
        ' An unknown id gives "0 result(s) " with nothing after the space, because Shown returns
        ' no ids.
        R("none") = Search(w, "9999", "", "")
        ' Guides 147 and 111 are searched only for the message each raises; the test checks guide
        ' 111's text, the later of the two.
        Search(w, "", "", "147")
        Search(w, "", "", "111")
        Dim letter As New KeyPressEventArgs("A"c)
        Raise(w.txtUNID, "OnKeyPress", letter)
        Dim digit As New KeyPressEventArgs("7"c)
        Raise(w.txtUNID, "OnKeyPress", digit)
        ' The letter is marked handled, so the box refuses it, and the digit is not, giving "True
        ' False".
        R("keys") = letter.Handled & " " & digit.Handled
        Search(w, "1017", "", "")
        ' A search comes first so that the reset has results to clear; afterwards the boxes are
        ' empty and the grid unbound, giving "||True".
        w.btnReset.PerformClick()
        R("reset") = w.txtUNID.Text & "|" & w.txtGuide.Text & "|" & CStr(w.dgResults.DataSource Is Nothing)
    End Sub

    Public Shared Sub Blank(ByVal w As frmMain)
        ' Run in French, the blank-criteria status comes back in that language.
        R("blank") = Search(w, "", "", "")
    End Sub

    Public Shared Sub ResultPages(ByVal w As frmMain)
        ' In default order row 0 is Chlorine and row 1 is vinyl chloride; each double-click opens
        ' the guide page on tab 4.
        Search(w, "1017 1086", "", "")
        DoubleClickCell(w.dgResults, 0, 2)
        R("chlorine") = Page(w)
        R("metric") = Distances(w)
        ' Imperial switches the distances to ft and miles; metric is chosen again afterwards, so
        ' the next page is read in metric.
        w.mnuImperial.PerformClick()
        R("imperial") = Distances(w)
        w.mnuMetric.PerformClick()
        DoubleClickCell(w.dgResults, 1, 2)
        ' Vinyl chloride has no distances panel, and opening it shows the polymerization warning.
        R("vinyl") = Page(w) & "|" & w.ucTIH.Visible
        ' Every opened guide adds a history entry, the newest first, so vinyl chloride comes
        ' before Chlorine.
        R("history") = String.Join(";", w.tvHistory.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        w.TabControl1.SelectedIndex = 0
        ' In blue order 1086 and 1203 come back as 1203,1086, so row 0 opens Gasoline, guide 128.
        w.rdaBlue.Checked = True
        R("blue") = Search(w, "1086 1203", "", "")
        DoubleClickCell(w.dgResults, 0, 0)
        R("blue page") = Page(w)
    End Sub

    Public Shared Sub FrenchMetric(ByVal w As frmMain)
        Search(w, "1017", "", "")
        DoubleClickCell(w.dgResults, 0, 2)
        ' In French the imperial menu is disabled and metric stays checked, giving "… False True".
        R("metric") = Distances(w) & " " & w.mnuImperial.Enabled & " " & w.mnuMetric.Checked
    End Sub

    Public Shared Sub WaterSpill(ByVal w As frmMain)
        Search(w, "1836", "", "")
        ' The answer is queued before the double-click because the question opens during it;
        ' btnAccept answers that the spill is in water.
        ProgramRun.Answers.Enqueue("btnAccept")
        DoubleClickCell(w.dgResults, 0, 2)
        R("water") = Page(w) & "|" & w.ucTIH.NameofMaterial & "|" & Distances(w)
        ' lstProducts and btnReturn sit inside the user control, so a deep Controls.Find is used
        ' and its first match taken.
        Dim products As ListBox = CType(w.ucTIH.Controls.Find("lstProducts", True)(0), ListBox)
        R("gases") = String.Join(",", products.Items.Cast(Of Object)())
        ' Choosing the second gas, Sulfur dioxide, opens its guide 125 with its own distances.
        products.SelectedIndex = 1
        R("gas") = Page(w) & "|" & Distances(w)
        CType(w.ucTIH.Controls.Find("btnReturn", True)(0), Button).PerformClick()
        R("return") = Page(w) & "|" & w.ucTIH.NameofMaterial
        ' btnCancel answers no, so the same material opens with its on-land distances, 0.7 km
        ' instead of 2.3 km.
        ProgramRun.Answers.Enqueue("btnCancel")
        DoubleClickCell(w.dgResults, 0, 2)
        R("land") = w.ucTIH.NameofMaterial & "|" & Distances(w)
    End Sub

    Public Shared Sub Indexes(ByVal w As frmMain)
        w.TabControl1.SelectedIndex = 2
        ' Tab 2 holds the yellow index, bound to a DataSet whose table is named Yellow.
        Dim yellow As DataTable = CType(w.dgYellow.DataSource, DataSet).Tables("Yellow")
        R("yellow") = String.Join(",", yellow.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("id"))))
        Dim marked As New DataGridCellxCellEnable.DataGridEnableEventArgs(0, 0, True)
        ' SetEnableValues fills the args in place, so their fields are read after the call: the
        ' first cell not enabled with a Yellow highlight, the second enabled.
        w.SetEnableValues(w.dgYellow, marked)
        Dim plain As New DataGridCellxCellEnable.DataGridEnableEventArgs(5, 0, True)
        w.SetEnableValues(w.dgYellow, plain)
        R("highlight") = marked.EnableValue & " " & marked.HighLight & " " & plain.EnableValue
        ' getImage gives an icon for the value "w" and none for DBNull.
        R("icons") = CStr(w.getImage(Nothing, "w", Nothing) IsNot Nothing) & " " & CStr(w.getImage(Nothing, DBNull.Value, Nothing) Is Nothing)
        ' Yellow row 1 is 1017, so Chlorine's guide 124 opens.
        DoubleClickCell(w.dgYellow, 1, 2)
        R("yellow page") = Page(w)
        w.TabControl1.SelectedIndex = 3
        Dim blue As DataTable = CType(w.dgBlue.DataSource, DataSet).Tables("Blue")
        R("blue") = String.Join(",", blue.Rows.Cast(Of DataRow)().Take(3).Select(Function(r) CStr(r("name_of_material"))))
        Dim ammonia As New DataGridCellxCellEnable.DataGridEnableEventArgs(1, 0, True)
        w.SetEnableValues(w.dgBlue, ammonia)
        ' The blue index marks its rows with a Blue highlight.
        R("blue highlight") = ammonia.HighLight
    End Sub

    Public Shared Sub GuideList(ByVal w As frmMain)
        w.TabControl1.SelectedIndex = 4
        ' The list starts at guide 111 and goes up by one, so index 14 is guide 125; 62 entries
        ' are expected.
        w.lstGuide.SelectedIndex = 14
        R("list") = w.lstGuide.Items.Count & " " & w.lstGuide.Items(0).ToString() & "|" & Page(w)
        For Each guide As Integer In {140, 172}
            ' guide - 111 turns the number into its index: 140 gives 29, and 172 gives 61, the
            ' last of the 62.
            w.lstGuide.SelectedIndex = guide - 111
            ' The line count shows the page text was loaded, 12 lines in both languages.
            R(CStr(guide)) = Page(w) & "|" & w.rtbGuide.Lines.Length
        Next
    End Sub

    Public Shared Sub TihTable(ByVal w As frmMain)
        w.TabControl1.SelectedIndex = 5
        ' dgTIH(row, column) gives a cell of row 1: columns 2 and 7 read 60 m and 7.9 km in
        ' metric.
        R("metric") = CStr(w.dgTIH(1, 2)) & " " & CStr(w.dgTIH(1, 7))
        Dim night As DataGridColumnStyle = w.dgTIH.TableStyles(0).GridColumnStyles("LP_Protect_Night")
        ' The night column is on screen when the first visible column plus the number of visible
        ' columns passes its index.
        R("night shown") = CStr(w.dgTIH.FirstVisibleColumn + w.dgTIH.VisibleColumnCount > w.dgTIH.TableStyles(0).GridColumnStyles.IndexOf(night))
        w.mnuImperial.PerformClick()
        R("imperial") = CStr(w.dgTIH(1, 2)) & " " & CStr(w.dgTIH(1, 7))
        Dim isolate As Control = w.ucTIHgrid.Controls.Find("Label8", True)(0)
        ' The first click on Label8 shows the isolation zone picture and the second hides it
        ' again.
        Raise(isolate, "OnClick", EventArgs.Empty)
        R("izone") = CStr(w.picIzone.Visible)
        Raise(isolate, "OnClick", EventArgs.Empty)
        R("izone again") = CStr(w.picIzone.Visible)
        ' Metric is restored so the run ends in the default units.
        w.mnuMetric.PerformClick()
    End Sub

    Public Shared Sub WaterTab(ByVal w As frmMain)
        w.TabControl1.SelectedIndex = 6
        ' Row 1, column 10 opens the third gas named for that material, Hydrogen sulfide, on tab
        ' 4.
        DoubleClickCell(w.dgWater, 1, 10)
        R("third gas") = Page(w)
        ' Opening the guide left tab 6, so it is selected again before the next cell.
        w.TabControl1.SelectedIndex = 6
        ' Chlorosulfonic acid gives one gas: its second pair is empty.
        DoubleClickCell(w.dgWater, 0, 8)
        ' With no gas in that pair nothing opens: the previous page and tab 6 remain.
        R("no gas") = Page(w)
        ' Column 2 opens the material itself, Thionyl chloride.
        DoubleClickCell(w.dgWater, 2, 2)
        R("material") = Page(w)
    End Sub

    Public Shared Sub Chemical(ByVal w As frmMain)
        w.TabControl1.SelectedIndex = 7
        ' The first row of the chemical agent tab opens Sarin with its weapon distances.
        DoubleClickCell(w.dgChemical, 0, 0)
        R("weapon") = Page(w) & "|" & w.ucTIH.NameofMaterial & "|" & Distances(w)
    End Sub

    Public Shared Sub History(ByVal w As frmMain)
        Search(w, "1017 1203", "", "")
        ' Gasoline (row 1) is opened first, then Chlorine, so Chlorine is listed first as the
        ' newer entry.
        DoubleClickCell(w.dgResults, 1, 2)
        w.TabControl1.SelectedIndex = 0
        DoubleClickCell(w.dgResults, 0, 2)
        w.TabControl1.SelectedIndex = 8
        Dim root As TreeNode = w.tvHistory.Nodes(0)
        R("entries") = String.Join(";", root.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        ' The second entry is Gasoline; clicking it reopens guide 128.
        ClickNode(w.tvHistory, root.Nodes(1))
        R("reopened") = Page(w)
        w.TabControl1.SelectedIndex = 8
        ' A right-click on the entry, Delete chosen in its menu and answered Yes, then the pointer
        ' moves on over the tree.
        Dim node As TreeNode = w.tvHistory.Nodes(0).Nodes(0)
        Dim e As New MouseEventArgs(MouseButtons.Right, 1, node.Bounds.X + 2, node.Bounds.Y + 2, 0)
        Cursor.Position = w.tvHistory.PointToScreen(e.Location)
        Dim shown As Boolean
        ' shown records whether the press already opened the menu, which decides whether the
        ' release is raised.
        AddHandler w.ctxHistory.Popup, Sub() shown = True
        ProgramRun.PickMenuItem = True
        ProgramRun.Answers.Enqueue("btnAccept")
        Raise(w.tvHistory, "OnMouseDown", e)
        ' Under Mono, a menu shown on the press takes the button's release.
        If Not shown Then Raise(w.tvHistory, "OnMouseUp", e)
        Raise(w.tvHistory, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, e.X, e.Y + 30, 0))
        ' Deleting the first entry, Gasoline, leaves only Chlorine.
        R("one deleted") = String.Join(";", w.tvHistory.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        w.tvHistory.SelectedNode = w.tvHistory.Nodes(0)
        ProgramRun.Answers.Enqueue("btnAccept")
        ' With the root selected, the delete menu item removes every entry after the queued Yes,
        ' leaving 0.
        w.mnuHistoryDelete.PerformClick()
        R("all deleted") = CStr(w.tvHistory.Nodes(0).Nodes.Count)
    End Sub

    Public Shared Sub HoverWater(ByVal w As frmMain)
        w.TabControl1.SelectedIndex = 6
        Dim cell As Rectangle = w.dgWater.GetCellBounds(0, 2)
        ' Moving the pointer over row 0, column 2 sets the tip to the guide title for that row.
        Raise(w.dgWater, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, cell.X + 3, cell.Y + 3, 0))
        ' The tip is read from the private tooltip1 field of DataGridCellTips, which the water
        ' grid must be or derive from.
        Dim tips As ToolTip = CType(GetType(DataGridCellTips).GetField("tooltip1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w.dgWater), ToolTip)
        R("tip") = tips.GetToolTip(w.dgWater)
    End Sub

    Public Shared Sub LeaveEmptyResults(ByVal w As frmMain)
        w.dgResults.Focus()
        ' Focus in the results grid, then away and back, before any search.
        w.TabControl1.SelectedIndex = 2
        w.TabControl1.SelectedIndex = 0
        Search(w, "1017", "", "")
        ' After the reset the focused grid holds no data, and leaving it for tab 3 must still open
        ' the Name of Material Index.
        w.btnReset.PerformClick()
        w.dgResults.Focus()
        w.TabControl1.SelectedIndex = 3
        R("tab") = w.TabControl1.SelectedTab.Text
    End Sub

    Public Shared Sub WhitePages(ByVal w As frmMain)
        w.TabControl1.SelectedIndex = 1
        Dim resources As TreeNode = w.trvIndex.Nodes(0)
        ' The fifth resource node opens its page as text in rtbWhite, whose first line is
        ' Glossary.
        ClickNode(w.trvIndex, resources.Nodes(4))
        R("glossary") = w.rtbWhite.Visible & " " & w.rtbWhite.Text.Split(ControlChars.Lf)(0)
        ' Right-click's context menu on the page offers mnuTOC.
        w.mnuTOC.PerformClick()
        R("toc") = w.trvIndex.Visible & " " & w.rtbWhite.Visible
        ClickNode(w.trvIndex, w.trvIndex.Nodes(1).Nodes(6))
        R("placards") = w.pnlPlacards.Visible & " " & w.picPage1.Visible & " " & w.pnlPlacards.Controls.Count
        ' picOne is the picture inside the first placard control.
        Dim placard As Control = w.pnlPlacards.Controls.OfType(Of PictureControl.ucPic)().First().Controls("picOne")
        ' Hovering shows the placard enlarged in picLarge, tagged with its guide number, 111.
        Raise(placard, "OnMouseHover", EventArgs.Empty)
        R("enlarged") = CStr(w.picLarge.Image IsNot Nothing) & " " & CStr(w.picLarge.Tag)
        ' A press on the placard opens that guide.
        Raise(placard, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        R("placard guide") = Page(w)
        w.TabControl1.SelectedIndex = 1
        ' picPage3 shows the rail panel in place of the placards.
        Raise(w.picPage3, "OnClick", EventArgs.Empty)
        R("rail") = w.pnlRail.Visible & " " & w.pnlPlacards.Visible
        ' A click on the tab control returns to the index tree and hides the rail panel.
        Raise(w.TabControl1, "OnClick", EventArgs.Empty)
        R("back") = w.trvIndex.Visible & " " & w.pnlRail.Visible
    End Sub

    Public Shared Sub NoDatabase(ByVal w As frmMain)
        Search(w, "1017", "", "")
        ' Without a database the search leaves the grid unbound.
        R("search") = CStr(w.dgResults.DataSource Is Nothing)
        w.TabControl1.SelectedIndex = 2
        w.TabControl1.SelectedIndex = 3
        R("tab") = w.TabControl1.SelectedTab.Text
    End Sub

    Public Shared Sub Copy(ByVal w As frmMain)
        Search(w, "1017", "", "")
        DoubleClickCell(w.dgResults, 0, 2)
        ' The first "Keep" in the guide text is selected, and mnuCopy puts exactly those four
        ' characters on the clipboard.
        w.rtbGuide.Select(w.rtbGuide.Text.IndexOf("Keep"), 4)
        w.mnuCopy.PerformClick()
        R("copied") = Clipboard.GetText()
    End Sub

    ' Tests

    <Fact>
    Public Sub SearchByIdsNameGuideAndTwoCriteria()
        Dim r = Run("english", "Searches")
        Assert.Equal("1 result(s) 1017", r("one"))
        Assert.Equal("2 result(s) 1017,1203", r("two"))
        Assert.Equal("6 result(s) 1017,1050,1086,1754,1828,1836", r("name"))
        Assert.Equal("3 result(s) 1005,1050,1079", r("guide"))
        Assert.Equal("4 result(s) 1005,1203,1050,1079", r("both"))
        Assert.StartsWith("Criteria blank", r("blank"))
        Assert.Equal("0 result(s) ", r("none"))
        Assert.Equal("This guidepage has been intentionally left blank. | No materials reference this Guide which pertains to 'Mixed Loads or Unidentified Cargo'." & vbCrLf & vbCrLf &
                     "Access to this Guide must be done through the 'Emergency Response Guide' tab.", r("message"))
        Assert.Equal("True False", r("keys"))
        Assert.Equal("||True", r("reset"))
    End Sub

    <Fact>
    Public Sub BlankCriteriaSpeakTheLanguage()
        Assert.StartsWith("Blanc de critères", Run("francais", "Blank")("blank"))
    End Sub

    <Fact>
    Public Sub GuidePageFromResultsWithDistancesWarningAndHistory()
        Dim r = Run("english", "ResultPages")
        Assert.Equal("GUIDE 124|Gases - Toxic and/or Corrosive - Oxidizing|Chlorine, ID No.1017|4", r("chlorine"))
        Assert.Equal("True 60 m 7.9 km", r("metric"))
        Assert.Equal("True 200 ft 4.9 miles", r("imperial"))
        Assert.Equal("GUIDE 116|Gases - Flammable (Unstable)|Vinyl chloride, stabilized, ID No.1086  Explosive Polymerization Hazard|4|False", r("vinyl"))
        Assert.Equal("WARNING: This material is prone to explosive polymerization.", r("message"))
        Assert.Equal("Vinyl chloride, stabilized { ID No.: 1086; Guide No.: 116P };Chlorine { ID No.: 1017; Guide No.: 124 }", r("history"))
        Assert.Equal("2 result(s) 1203,1086", r("blue"))
        Assert.Equal("GUIDE 128|Flammable Liquids (Non-Polar/Water-Immiscible)|Gasoline, ID No.1203|4", r("blue page"))
    End Sub

    <Fact>
    Public Sub WaterReactiveAsksAndListsTheGases()
        Dim r = Run("english", "WaterSpill")
        Assert.Equal("GUIDE 137|Substances - Water-Reactive - Corrosive|Thionyl chloride, ID No.1836|4|Thionyl chloride (when spilled in water)|True 30 m 2.3 km", r("water"))
        Assert.Equal("Hydrogen chloride,Sulfur dioxide", r("gases"))
        Assert.Equal("GUIDE 125|Gases - Corrosive|Sulfur dioxide, ID No.1079|4|True 100 m 11.0 km", r("gas"))
        Assert.Equal("GUIDE 137|Substances - Water-Reactive - Corrosive|Thionyl chloride, ID No.1836|4|Thionyl chloride (when spilled in water)", r("return"))
        Assert.Equal("Thionyl chloride (when spilled on land)|True 30 m 0.7 km", r("land"))
        Assert.StartsWith("Did the material spill in water?", r("message"))
    End Sub

    <Fact>
    Public Sub FrenchDistancesStayMetric()
        Assert.Equal("True 60 m 7.9 km False True", Run("francais", "FrenchMetric")("metric"))
    End Sub

    <Fact>
    Public Sub YellowAndBlueIndexes()
        Dim r = Run("english", "Indexes")
        Assert.Equal("1005,1017,1050,1053,1079,1086,1090,1203,1754,1828,1836,2810", r("yellow"))
        Assert.Equal("False Yellow True", r("highlight"))
        Assert.Equal("True True", r("icons"))
        Assert.Equal("GUIDE 124|Gases - Toxic and/or Corrosive - Oxidizing|Chlorine, ID No.1017|4", r("yellow page"))
        Assert.Equal("Acetone,Ammonia, anhydrous,Chlorine", r("blue"))
        Assert.Equal("Blue", r("blue highlight"))
    End Sub

    <Fact>
    Public Sub GuideListShowsTheChosenGuide()
        Dim r = Run("espanol", "GuideList")
        ' The list entries read GUIA without an accent, while the page title reads GUÍA.
        Assert.Equal("62 GUIA 111|GUÍA 125|Gases Corrosivos||4", r("list"))
        Assert.Equal("GUÍA 140|Oxidantes||4|12", r("140"))
        Assert.Equal("GUÍA 172|Galio y Mercurio||4|12", r("172"))
        r = Run("english", "GuideList")
        Assert.Equal("GUIDE 140|Oxidizers||4|12", r("140"))
        Assert.Equal("GUIDE 172|Gallium and Mercury||4|12", r("172"))
    End Sub

    <Fact>
    Public Sub TihTableInBothUnitsAndZonePictures()
        Dim r = Run("english", "TihTable")
        Assert.Equal("60 m 7.9 km", r("metric"))
        Assert.Equal("200 ft 4.9 miles", r("imperial"))
        Assert.Equal("True", r("night shown"))
        Assert.Equal("True", r("izone"))
        Assert.Equal("False", r("izone again"))
    End Sub

    <Fact>
    Public Sub WaterTabOpensEachGasAndTheMaterial()
        Dim r = Run("english", "WaterTab")
        Assert.Equal("GUIDE 117|Gases - Toxic - Flammable (Extreme Hazard)|Hydrogen sulfide, ID No.1053|4", r("third gas"))
        Assert.Equal("GUIDE 117|Gases - Toxic - Flammable (Extreme Hazard)|Hydrogen sulfide, ID No.1053|6", r("no gas"))
        Assert.Equal("GUIDE 137|Substances - Water-Reactive - Corrosive|Thionyl chloride, ID No.1836|4", r("material"))
    End Sub

    <Fact>
    Public Sub ChemicalAgentShowsWeaponDistances()
        Dim r = Run("english", "Chemical")
        Assert.Equal("GUIDE 153|Substances - Toxic and/or Corrosive (Combustible)|Sarin, ID No.2810|4|Sarin (when used as a weapon)|True 60 m 4.9 km", r("weapon"))
    End Sub

    <Fact>
    Public Sub HistoryReopensAndDeletes()
        Dim r = Run("english", "History")
        Assert.Equal("Chlorine { ID No.: 1017; Guide No.: 124 };Gasoline { ID No.: 1203; Guide No.: 128 }", r("entries"))
        Assert.Equal("GUIDE 128|Flammable Liquids (Non-Polar/Water-Immiscible)|Gasoline, ID No.1203|4", r("reopened"))
        Assert.Equal("Chlorine { ID No.: 1017; Guide No.: 124 }", r("one deleted"))
        Assert.Equal("0", r("all deleted"))
    End Sub

    <Fact>
    Public Sub HoveringTheWaterTableTipsTheGuideTitle()
        Assert.Equal("Substances - Water-Reactive - Corrosive", Run("english", "HoverWater")("tip"))
    End Sub

    <Fact>
    Public Sub LeavingTheEmptyResultsGridOpensTheTab()
        Assert.Equal("Name of Material Index", Run("english", "LeaveEmptyResults")("tab"))
    End Sub

    <Fact>
    Public Sub WhitePagesTreePagesChartsAndBack()
        Dim r = Run("english", "WhitePages")
        Assert.Equal("True Glossary", r("glossary"))
        Assert.Equal("True False", r("toc"))
        Assert.Equal("True 111", r("enlarged"))
        Assert.Equal("GUIDE 111|Mixed Load/Unidentified Cargo||4", r("placard guide"))
        Assert.Equal("True False", r("rail"))
        Assert.Equal("True False", r("back"))
    End Sub

    <Fact>
    Public Sub WithoutTheDatabaseTheErrorsAreShownAndTheProgramCloses()
        Dim database As String = ProgramRun.Database
        ' The database is moved aside so that opening fails, and it is moved back in Finally so
        ' later tests find it even if the run throws.
        IO.File.Move(database, database & ".away")
        Dim r As Dictionary(Of String, String)
        Try
            ProgramRun.Settings()
            r = ProgramRun.Start(GetType(GuideTests), "NoDatabase")
        Finally
            IO.File.Move(database & ".away", database)
        End Try
        ' Without the database the search binds no results, and changing tabs still works.
        Assert.Equal("True", r("search"))
        Assert.Equal("Name of Material Index", r("tab"))
        ' The last error is a message shown, not a fault or a program left open.
        Assert.StartsWith("message box:", r("error"))
    End Sub

    <Fact>
    Public Sub CopyPutsTheSelectedGuideTextOnTheClipboard()
        Assert.Equal("Keep", Run("english", "Copy")("copied"))
    End Sub
End Class
