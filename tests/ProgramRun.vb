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
    ''' <summary>Name of the button a step expects to press in the next frmMessageBox it opens.</summary>
    Public Shared Answer As String
    Private Shared s_steps As Queue(Of MethodInfo)
    Private Shared s_busy As Boolean

    Public Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory

    Public Shared Sub Settings(Optional ByVal language As String = "english", Optional ByVal splash As String = "false", Optional ByVal toolbar As String = "small", Optional ByVal unit As String = "metric")
        File.WriteAllText(Path.Combine(Folder, "ERGO2004.xml"), "<?xml version=""1.0"" encoding=""utf-8""?>" &
            "<application><language>" & language & "</language><splash>" & splash & "</splash><print>true</print>" &
            "<toolbar>" & toolbar & "</toolbar><unit>" & unit & "</unit></application>")
    End Sub

    Public Shared Function Start(ByVal steps As Type, ParamArray names() As String) As Dictionary(Of String, String)
        Dim info As New ProcessStartInfo("mono", "Tests.exe " & steps.FullName & " " & String.Join(" ", names))
        info.WorkingDirectory = Folder
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Dim results As New Dictionary(Of String, String)
        Using run As Process = Process.Start(info)
            For Each line As String In run.StandardOutput.ReadToEnd().Split(ControlChars.Lf)
                Dim cut As Integer = line.IndexOf(ControlChars.Tab)
                If cut > 0 Then results(line.Substring(0, cut)) = line.Substring(cut + 1).Replace("\n", vbLf)
            Next
            run.WaitForExit()
        End Using
        Return results
    End Function

    ''' <summary>The program's process: Tests.exe STEPCLASS STEP...</summary>
    Public Shared Sub Main(ByVal args() As String)
        Dim type As Type = GetType(ProgramRun).Assembly.GetType(args(0))
        s_steps = New Queue(Of MethodInfo)(args.Skip(1).Select(Function(n) type.GetMethod(n)))
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
        ERGO2004.main.Main()
        timer.Stop()
        For Each pair In Results
            Console.WriteLine(pair.Key & ControlChars.Tab & pair.Value.Replace(vbLf, "\n"))
        Next
    End Sub

    Private Shared Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        If Application.OpenForms.OfType(Of frmSplash)().Any(Function(f) f.Visible) Then Results("splash") = "shown"
        Dim box As Form = Application.OpenForms.OfType(Of ZalveNex.frmMessageBox)().FirstOrDefault(Function(f) f.Visible)
        If box IsNot Nothing AndAlso Answer IsNot Nothing Then
            Dim button As String = Answer
            Answer = Nothing
            Results("message") = box.Controls("lblMessage").Text
            CType(box.Controls(button), Button).PerformClick()
            Return
        End If
        If s_busy Then Return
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
