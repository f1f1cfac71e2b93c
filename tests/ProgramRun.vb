Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports ERGO2004

''' <summary>
''' Runs the program as its users start it: main.Main, in a process of its own started from this
''' folder (so that Application.StartupPath is the program's folder, which is also the working
''' folder), from ERGO2004.xml with the given settings. The steps, Shared methods of a test class,
''' run in turn, each on the main window that is showing when its turn comes; after the last one
''' the program is closed through File > Exit. What the steps record in Results comes back.
''' </summary>
Public Class ProgramRun

    Public Shared Results As New Dictionary(Of String, String)
    ''' <summary>
    ''' Buttons to press, in turn, in the frmMessageBox windows that the steps open (OK without
    ''' one); their messages are recorded under "message".
    ''' </summary>
    Public Shared Answers As New Queue(Of String)
    ''' <summary>Whether the next print preview is printed through its Print button before it is closed.</summary>
    Public Shared PrintFromPreview As Boolean
    ''' <summary>
    ''' Whether the context menu that a step opens under the pointer gets a click on its first item,
    ''' by the pointer as a person gives it (xdotool): Mono runs the menu in a loop of its own.
    ''' </summary>
    Public Shared PickMenuItem As Boolean
    Private Shared s_dialogTicks As Integer
    Private Shared s_steps As Queue(Of MethodInfo)
    Private Shared s_busy As Boolean

    Public Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>The guide database that the program opens, in its folder.</summary>
    Public Shared ReadOnly Database As String = Path.Combine(Folder, "guide2004.mdb")

    Public Shared Sub Settings(Optional ByVal language As String = "english", Optional ByVal splash As String = "false", Optional ByVal toolbar As String = "small", Optional ByVal unit As String = "metric")
        File.WriteAllText(Path.Combine(Folder, "ERGO2004.xml"), "<?xml version=""1.0"" encoding=""utf-8""?>" &
            "<application><language>" & language & "</language><splash>" & splash & "</splash><print>true</print>" &
            "<toolbar>" & toolbar & "</toolbar><unit>" & unit & "</unit></application>")
    End Sub

    ''' <summary>Start in the language, with the other settings as shipped; an error in a step fails the test.</summary>
    Public Shared Function Checked(ByVal steps As Type, ByVal language As String, ParamArray names() As String) As Dictionary(Of String, String)
        Settings(language)
        Return Verified(Start(steps, names))
    End Function

    ''' <summary>The results of a run, after failing the test on an error in a step.</summary>
    Public Shared Function Verified(ByVal results As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Assert.False(results.ContainsKey("error"), If(results.ContainsKey("error"), results("error"), ""))
        Return results
    End Function

    Public Shared Function Start(ByVal steps As Type, ParamArray names() As String) As Dictionary(Of String, String)
        ' Each run starts with no history.
        If File.Exists(Database) Then
            Dim data As New TDGData.AccessData("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Database)
            data.execSQLstr("delete from history")
            data.Close()
        End If
        Dim info As New ProcessStartInfo("mono", "Tests.exe " & steps.FullName & " " & String.Join(" ", names))
        info.WorkingDirectory = Folder
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Dim results As New Dictionary(Of String, String)
        Using run As Process = Process.Start(info)
            Dim output = run.StandardOutput.ReadToEndAsync()
            If Not run.WaitForExit(60000) Then
                run.Kill()
                results("error") = "the program did not close"
            End If
            For Each line As String In output.Result.Split(ControlChars.Lf)
                Dim cut As Integer = line.IndexOf(ControlChars.Tab)
                If cut > 0 Then results(line.Substring(0, cut)) = line.Substring(cut + 1).Replace("\n", vbLf)
            Next
        End Using
        Return results
    End Function

    ''' <summary>The program's process: Tests.exe STEPCLASS STEP...</summary>
    Public Shared Sub Main(ByVal args() As String)
        Dim type As Type = GetType(ProgramRun).Assembly.GetType(args(0))
        s_steps = New Queue(Of MethodInfo)(args.Skip(1).Select(Function(n) type.GetMethod(n)))
        ' Dialogs are answered by a timer of their own: a timer's Tick does not run again while it
        ' is still running, as it is while a step waits on a dialog.
        Dim timer As New Timer With {.Interval = 150}
        Dim answering As New Timer With {.Interval = 150}
        AddHandler timer.Tick, AddressOf Tick
        AddHandler answering.Tick, AddressOf Answer
        timer.Start()
        answering.Start()
        ERGO2004.main.Main()
        timer.Stop()
        answering.Stop()
        For Each pair In Results
            Console.WriteLine(pair.Key & ControlChars.Tab & pair.Value.Replace(vbLf, "\n"))
        Next
    End Sub

    Private Shared Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        If Application.OpenForms.OfType(Of frmSplash)().Any(Function(f) f.Visible) Then Results("splash") = "shown"
        Dim box As Form = Application.OpenForms.OfType(Of ZalveNex.frmMessageBox)().FirstOrDefault(Function(f) f.Visible)
        If box IsNot Nothing Then
            Results("message") = If(Results.ContainsKey("message"), Results("message") & " | ", "") & box.Controls("lblMessage").Text
            CType(box.Controls(If(Answers.Count > 0, Answers.Dequeue(), "btnAccept")), Button).PerformClick()
            Return
        End If
        Dim preview As PrintPreviewDialog = Application.OpenForms.OfType(Of PrintPreviewDialog)().FirstOrDefault(Function(f) f.Visible)
        If preview IsNot Nothing Then
            ' Closed once it has had time to lay out its pages.
            s_dialogTicks += 1
            If s_dialogTicks < 5 Then Return
            s_dialogTicks = 0
            Dim bar As ToolBar = preview.Controls.OfType(Of ToolBar)().First()
            Results("preview") = preview.Text & "|" & bar.Buttons(0).ToolTipText & "|" & bar.Controls.OfType(Of Button)().First().Text
            If PrintFromPreview Then GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, New Object() {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
            PrintFromPreview = False
            preview.Close()
            Return
        End If
        Dim setup As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso Controls(f).Any(Function(c) TypeOf c Is RadioButton AndAlso c.Text.Replace("&", "") = "Landscape"))
        If setup IsNot Nothing Then
            CType(Controls(setup).First(Function(c) TypeOf c Is RadioButton AndAlso c.Text.Replace("&", "") = "Landscape"), RadioButton).Checked = True
            CType(Controls(setup).First(Function(c) TypeOf c Is Button AndAlso c.Text = "OK"), Button).PerformClick()
            Return
        End If
        Dim other As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso f.GetType().Name = "MessageBoxForm")
        If other IsNot Nothing Then
            Results("error") = "message box: " & CStr(other.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(other))
            other.Close()
        ElseIf s_busy AndAlso PickMenuItem Then
            PickMenuItem = False
            Process.Start("xdotool", "mousemove_relative 10 10 click 1")
        End If
    End Sub

    Private Shared Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) Controls(c).Concat({c}))
    End Function

    Private Shared Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        If s_busy OrElse Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Visible AndAlso f.Modal AndAlso Not TypeOf f Is frmMain) Then Return
        Dim window As frmMain = Application.OpenForms.OfType(Of frmMain)().LastOrDefault(Function(f) f.Visible AndAlso Not f.IsDisposed)
        If window Is Nothing Then Return
        s_busy = True
        Try
            If s_steps.Count > 0 Then
                s_steps.Dequeue().Invoke(Nothing, New Object() {window})
            Else
                window.mnuExit.PerformClick()
            End If
        Catch ex As Exception
            Results("error") = ex.ToString()
            s_steps.Clear()
        Finally
            s_busy = False
        End Try
    End Sub
End Class
