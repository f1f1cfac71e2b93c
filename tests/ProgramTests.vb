' Checks the program end to end. Each Fact writes the settings file through ProgramRun.Settings,
' starts the program in a process of its own with named steps, and asserts on the strings the
' steps put into Results. Steps run in turn, each on whichever main window is showing at its turn,
' so a step that rebuilds the window hands the new window to the next step. Most tests that change
' a setting write the default settings again, so later runs start from them.
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml
Imports ERGO2004

''' <summary>Jobs 1, 11, 14 to 18: the program started as main.Main starts it.</summary>
Public Class ProgramTests

    Private Shared ReadOnly R As Dictionary(Of String, String) = ProgramRun.Results

    ''' <summary>
    ''' Reads a saved value back from ERGO2004.xml so a step can check what a menu wrote to disk; a
    ''' missing element makes SelectSingleNode return Nothing and InnerText throw, which ProgramRun
    ''' records as an error.
    ''' </summary>
    Private Shared Function Setting(ByVal name As String) As String
        Dim doc As New XmlDocument
        doc.Load(IO.Path.Combine(ProgramRun.Folder, "ERGO2004.xml"))
        Return doc.SelectSingleNode("/application/" & name).InnerText
    End Function

    ' Steps (each runs on the main window showing at its turn).

    Public Shared Sub Opened(ByVal w As frmMain)
        R("title") = w.Text
        R("tabs") = w.TabControl1.TabPages.Count & " " & w.TabControl1.SelectedTab.Tag.ToString()
        ' The private field m_TDGData is read by reflection, and only whether it is set is
        ' recorded, as True or False.
        R("database") = CStr(w.GetType().GetField("m_TDGData", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w) IsNot Nothing)
        R("print") = CStr(w.mnuPrint.Visible)
        ' True only when no frmSplash remains open at all, so the splash must have been closed,
        ' not just hidden.
        R("splash closed") = CStr(Not Application.OpenForms.OfType(Of frmSplash)().Any())
    End Sub

    Public Shared Sub ToFrench(ByVal w As frmMain)
        R("english") = w.mnuFile.Text & "|" & w.tabSearch.Text
        ' The step ends with the switch, so the French texts are read by the next step from the
        ' window that is showing after it.
        w.mnuFrench.PerformClick()
    End Sub

    Public Shared Sub SaveAndToSpanish(ByVal w As frmMain)
        R("french") = w.mnuFile.Text & "|" & w.tabSearch.Text & "|" & w.tabSearch.ToolTipText & "|" & CStr(w.mnuImperial.Enabled)
        ' The file is read right after saving and before the switch to Spanish, so it must hold
        ' francais.
        w.mnuWriteLanguage.PerformClick()
        R("saved") = Setting("language")
        w.mnuSpanish.PerformClick()
    End Sub

    Public Shared Sub InSpanish(ByVal w As frmMain)
        ' The width is recorded as well; the test expects 920 for the Spanish window.
        R("spanish") = w.mnuFile.Text & "|" & w.tabSearch.Text & "|" & w.Width
    End Sub

    Public Shared Sub Units(ByVal w As frmMain)
        w.mnuImperial.PerformClick()
        ' Records main.Units and both menu check marks, giving for example "imperial True False"
        ' after the imperial item.
        R("imperial") = main.Units & " " & w.mnuImperial.Checked & " " & w.mnuMetric.Checked
        ' The default item saves the current unit, imperial at this point, to the settings file
        ' before metric is chosen again.
        w.mnuUnitDefault.PerformClick()
        R("default") = Setting("unit")
        w.mnuMetric.PerformClick()
        R("metric") = main.Units & " " & w.mnuImperial.Checked & " " & w.mnuMetric.Checked
    End Sub

    Public Shared Sub Fonts(ByVal w As frmMain)
        w.miFont14.PerformClick()
        ' The test expects 12 after miFont14 and 9 after miFont10, read from both the grid and the
        ' index tree.
        R("large") = w.dgYellow.Font.Size & " " & w.trvIndex.Font.Size & " " & w.miFont14.Checked
        w.miFont10.PerformClick()
        R("small") = w.dgYellow.Font.Size & " " & w.trvIndex.Font.Size & " " & w.miFont10.Checked
    End Sub

    Public Shared Sub About(ByVal w As frmMain)
        w.mnuAbout.PerformClick()
        ' Last picks the most recently opened frmAbout.
        Dim box As frmAbout = Application.OpenForms.OfType(Of frmAbout)().Last()
        R("about") = box.Text & "|" & box.btnClose.Text
        box.btnClose.PerformClick()
    End Sub

    Public Shared Sub Toolbar(ByVal w As frmMain)
        ' OnButtonClick is protected, so it is called by reflection to raise ButtonClick as a real
        ' click would.
        Dim click As MethodInfo = GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim tabs As New List(Of String)
        For Each button As ToolBarButton In w.ToolBar1.Buttons
            ' Separators and the print button are skipped; each other button's Tag is paired with
            ' the tab index it selects, as in search=0.
            If button.Style <> ToolBarButtonStyle.Separator AndAlso CStr(button.Tag) <> "print" Then
                click.Invoke(w.ToolBar1, New Object() {New ToolBarButtonClickEventArgs(button)})
                tabs.Add(button.Tag.ToString() & "=" & w.TabControl1.SelectedIndex)
            End If
        Next
        R("toolbar") = String.Join(" ", tabs)
        ' Records whether the large-toolbar setting gave the bar ImageList2, along with that
        ' list's image height and the window height, e.g. "True 32 678".
        R("large") = CStr(w.ToolBar1.ImageList Is w.ImageList2) & " " & w.ImageList2.ImageSize.Height & " " & w.Height
    End Sub

    ' Tests

    <Fact>
    Public Sub StartShowsSplashThenTheMainWindowWithTheDatabaseOpen()
        ProgramRun.Settings(splash:="true")
        Dim r = ProgramRun.Verified(ProgramRun.Start(GetType(ProgramTests), "Opened"))
        Assert.Equal("ERG 2004", r("title"))
        Assert.Equal("9 Search", r("tabs"))
        Assert.Equal("True", r("database"))
        Assert.Equal("True", r("print"))
        Assert.Equal("shown", r("splash"))
        Assert.Equal("True", r("splash closed"))
    End Sub

    <Fact>
    Public Sub LanguageMenuRebuildsTheWindowAndSavesTheChoice()
        ProgramRun.Settings()
        Try
            Dim r = ProgramRun.Verified(ProgramRun.Start(GetType(ProgramTests), "ToFrench", "SaveAndToSpanish", "InSpanish"))
            Assert.Equal("&File|Search", r("english"))
            Assert.Equal("&Fichier|Rechercher|Rechercher|False", r("french"))
            Assert.Equal("francais", r("saved"))
            Assert.Equal("&Archivo|Buscar|920", r("spanish"))
        Finally
            ' Restores the shipped settings even when an assertion fails, because the run saved
            ' francais to the shared settings file.
            ProgramRun.Settings()
        End Try
    End Sub

    <Fact>
    Public Sub UnitsMenuChangesAndSavesTheUnit()
        ProgramRun.Settings()
        Dim r = ProgramRun.Verified(ProgramRun.Start(GetType(ProgramTests), "Units"))
        Assert.Equal("imperial True False", r("imperial"))
        Assert.Equal("imperial", r("default"))
        Assert.Equal("metric False True", r("metric"))
        ProgramRun.Settings()
    End Sub

    <Fact>
    Public Sub FontMenuSetsTheTextSize()
        ProgramRun.Settings()
        Dim r = ProgramRun.Verified(ProgramRun.Start(GetType(ProgramTests), "Fonts"))
        Assert.Equal("12 12 True", r("large"))
        Assert.Equal("9 9 True", r("small"))
    End Sub

    <Fact>
    Public Sub AboutSpeaksTheLanguage()
        ProgramRun.Settings("espanol")
        Dim r = ProgramRun.Verified(ProgramRun.Start(GetType(ProgramTests), "About"))
        Assert.Equal("Acerca de la SELVAZA ERGO 2004|Cerrar", r("about"))
        ProgramRun.Settings()
    End Sub

    <Fact>
    Public Sub ToolbarButtonsSelectTheirTabsAndTheLargeBarUsesImageList2()
        ProgramRun.Settings(toolbar:="large")
        Dim r = ProgramRun.Verified(ProgramRun.Start(GetType(ProgramTests), "Toolbar"))
        Assert.Equal("search=0 placard=1 rail=1 road=1 yellow=2 blue=3 guide=4 tih=5 water=6 chemical=7", r("toolbar"))
        Assert.Equal("True 32 678", r("large"))
        ProgramRun.Settings()
    End Sub
End Class
