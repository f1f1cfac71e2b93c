' The steps here run inside the program's own process through ProgramRun and record strings in the
' shared Results dictionary. The Fact methods start a run with a language and step names, then
' check what comes back. Glossary opens a white page and counts PrintPage events in s_pages, so
' the number of pages a preview rendered can be read once the preview has been answered and
' closed. One test looks for a new PDF in the PDF folder under HOME and reads it back with
' pdftotext.
Imports System.Collections.Generic
Imports System.IO
Imports System.Diagnostics
Imports ERGO2004

''' <summary>Job 12: page setup, print preview and print, to the cups-pdf printer.</summary>
Public Class PrintTests

    Private Shared ReadOnly R As Dictionary(Of String, String) = ProgramRun.Results
    ''' <summary>
    ''' Counts PrintPage calls within one process; each run is a new process, so the count starts at
    ''' zero.
    ''' </summary>
    Private Shared s_pages As Integer

    Private Shared Function Run(ByVal language As String, ParamArray steps() As String) As Dictionary(Of String, String)
        Return ProgramRun.Checked(GetType(PrintTests), language, steps)
    End Function

    Private Shared Sub Glossary(ByVal w As frmMain)
        w.TabControl1.SelectedIndex = 1
        ' The fifth child of the first index node opens the page whose first printed line the
        ' tests expect to be Glossary.
        GuideTests.ClickNode(w.trvIndex, w.trvIndex.Nodes(0).Nodes(4))
        ' The handler is added only after the page opens, so it counts just the pages rendered by
        ' a later preview or print.
        AddHandler w.PrintDocument1.PrintPage, Sub(sender, e) s_pages += 1
    End Sub

    ' Steps

    Public Shared Sub PreviewWhitePage(ByVal w As frmMain)
        R("menus on search") = w.mnuPrint.Enabled & " " & w.mnuPrintPreview.Enabled & " " & w.tlbtnPrint.Enabled
        Glossary(w)
        R("menus on a page") = w.mnuPrint.Enabled & " " & w.mnuPrintPreview.Enabled & " " & w.tlbtnPrint.Enabled
        ' The count is read after the click returns; the expected 2 relies on the preview having
        ' rendered both pages by then, and ProgramRun closes a visible preview on its fifth
        ' answering tick.
        w.mnuPrintPreview.PerformClick()
        R("pages") = CStr(s_pages)
        R("text") = w.rtbPrint.Text.Split(ControlChars.Lf)(0)
    End Sub

    Public Shared Sub PreviewGuidePage(ByVal w As frmMain)
        w.txtUNID.Text = "1017"
        w.btnSearch.PerformClick()
        GuideTests.DoubleClickCell(w.dgResults, 0, 2)
        w.mnuPrintPreview.PerformClick()
        Dim text As String = w.rtbPrint.Text
        ' U+FFFC is the object replacement character a rich text box holds for each embedded
        ' picture, so the result is the picture count and whether the last picture precedes the
        ' hazards heading, e.g. "2 True".
        R("pictures") = text.Count(Function(c) c = ChrW(&HFFFC)) & " " & CStr(text.LastIndexOf(ChrW(&HFFFC)) < text.IndexOf("POTENTIAL HAZARDS"))
    End Sub

    Public Shared Sub PrintWhitePage(ByVal w As frmMain)
        Glossary(w)
        w.mnuPrintPreview.PerformClick()
        ' The flag is set only after the first preview has closed, so just the next preview that
        ' ProgramRun answers is printed through its Print button; ProgramRun clears the flag once
        ' it has been used.
        ProgramRun.PrintFromPreview = True
        w.mnuPrint.PerformClick()
    End Sub

    Public Shared Sub PageSetup(ByVal w As frmMain)
        R("before") = CStr(w.PrintDocument1.DefaultPageSettings.Landscape)
        Glossary(w)
        w.mnuPageSetup.PerformClick()
        R("after") = CStr(w.PrintDocument1.DefaultPageSettings.Landscape)
    End Sub

    ' Tests

    <Fact>
    Public Sub PreviewOfAWhitePageRunsOverItsPagesOnlyFromAPage()
        Dim r = Run("english", "PreviewWhitePage")
        Assert.Equal("False False False", r("menus on search"))
        Assert.Equal("True True True", r("menus on a page"))
        Assert.Equal("2", r("pages"))
        Assert.Equal("Glossary", r("text"))
    End Sub

    <Fact>
    Public Sub PreviewSpeaksTheLanguage()
        ' ProgramRun records preview as the dialog title, the first toolbar button's tooltip and
        ' the first button's text, joined by bars.
        Assert.Equal("Prévision d'impression|Imprimer|Fermer", Run("francais", "PreviewWhitePage")("preview"))
    End Sub

    <Fact>
    Public Sub GuidePagePrintsItsPicturesBeforeItsText()
        Assert.Equal("2 True", Run("english", "PreviewGuidePage")("pictures"))
    End Sub

    <Fact>
    Public Sub PrintWritesAPdfHoldingThePage()
        Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim before As String() = If(Directory.Exists(folder), Directory.GetFiles(folder), New String() {})
        Run("english", "PrintWhitePage")
        Dim pdf As String = Nothing
        ' Polls up to 60 times at 500 ms, about 30 seconds, for a PDF that was not in the folder
        ' before the run.
        For i As Integer = 1 To 60
            pdf = If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf").Except(before).FirstOrDefault(), Nothing)
            If pdf IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(pdf)
        ' The extra wait lets the newly created file be completed before it is read.
        Threading.Thread.Sleep(1000)
        ' The trailing "-" makes pdftotext write the text to standard output, which is read below.
        Dim text As New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using reader As Process = Process.Start(text)
            Dim content As String = reader.StandardOutput.ReadToEnd()
            Assert.StartsWith("Glossary", content)
            Assert.Contains("Absorbent: a term of this guidebook", content)
        End Using
    End Sub

    <Fact>
    Public Sub PageSetupAppliesToTheDocument()
        Dim r = Run("english", "PageSetup")
        Assert.Equal("False", r("before"))
        Assert.Equal("True", r("after"))
    End Sub
End Class
