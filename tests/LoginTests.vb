Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' Runs Form1's buttons against the update server and the tester stand-in of stubs/, started here.
Public Class LoginTests
    Implements IDisposable

    Private ReadOnly tester As String = Path.Combine(Environment.CurrentDirectory, "../../../../stubs/started.sh")
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly log As String = Path.Combine(dir, "stub.log")
    Private ReadOnly server As Process
    Private Const port As Integer = 8754

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(dir, "www/raw"))
        Directory.CreateDirectory(Path.Combine(dir, "https:/downloads.example"))
        Process.Start("ln", "-s " & tester & " " & dir & "/https:/downloads.example/alureon-update").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("STUB_LOG", log)
        server = Process.Start("python3", "-m http.server " & port & " --bind 127.0.0.1 --directory " & dir & "/www")
        For i = 1 To 100
            Try
                Using New TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not server.HasExited Then server.Kill()
        server.WaitForExit()
        Directory.Delete(dir, True)
    End Sub

    ' Serves the given version, clicks the button and returns the text of each box shown, answering OK.
    Private Function Click(button As String, version As String, Optional name As String = "", Optional password As String = "") As List(Of String)
        File.WriteAllText(Path.Combine(dir, "www/version.html"), version)
        File.WriteAllText(Path.Combine(dir, "www/raw/version"), version)
        Dim boxes As New List(Of String)
        Using form As New Form1(), timer As New Timer() With {.Interval = 100}
            form.Show()
            form.Controls("TextBox1").Text = name
            form.Controls("TextBox2").Text = password
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                                           If box.GetType().Name = "MessageBoxForm" Then
                                               boxes.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                               box.DialogResult = DialogResult.OK
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            CType(form.Controls(button), Button).PerformClick()
        End Using
        Threading.Thread.Sleep(500)
        Return boxes
    End Function

    ' What the stand-ins were started as, sorted: the browser and the tester start side by side,
    ' so either may log first.
    Private Function Started() As String()
        Dim lines = If(File.Exists(log), File.ReadAllLines(log), New String() {})
        Array.Sort(lines, StringComparer.Ordinal)
        Return lines
    End Function

    <Fact>
    Public Sub RightPasswordStartsTheTesterAndGreets()
        Dim boxes = Click("Button1", "1.0.0.0", "Henrik", "PASSWORD_PLACEHOLDER_2")
        Assert.Equal({"Logging in, Henrik!", "fixed autoupdater, no need to worry my sweet child"}, boxes)
        Assert.Equal({tester}, Started())
    End Sub

    <Fact>
    Public Sub WrongPasswordShowsNothing()
        Assert.Empty(Click("Button1", "1.0.0.0", "Henrik", "Test"))
        Assert.Empty(Started())
    End Sub

    <Fact>
    Public Sub OutdatedVersionOpensTheDownloadThenLogsIn()
        Dim boxes = Click("Button1", "2.0.0.0", "TestBank", "Test")
        Assert.Equal({"New update available for Alureon!", "Downloading new update, please do not close Alureon!", "Logging in, Tester!", "fixed autoupdater, no need to worry my sweet child"}, boxes)
        Assert.Equal({tester, "https://downloads.example/alureon-update"}, Started())
    End Sub

    <Fact>
    Public Sub CheckForUpdatesReportsTheCurrentVersion()
        Assert.Equal({"You're running the latist Firmware!"}, Click("Button2", "1.0.0.0"))
        Assert.Empty(Started())
    End Sub

    <Fact>
    Public Sub CheckForUpdatesOpensTheDownloadOfAnotherVersion()
        Dim boxes = Click("Button2", "2.0.0.0")
        Assert.Equal({"New update available for Alureon!", "Downloading new update, please do not close Alureon!"}, boxes)
        Assert.Equal({"https://downloads.example/alureon-update"}, Started())
    End Sub

    <Fact>
    Public Sub SilentUpdateServerLetsTheLoginRunAndReportsTheCheck()
        server.Kill()
        server.WaitForExit()
        Assert.Equal({"Logging in, Tester!", "fixed autoupdater, no need to worry my sweet child"}, Click("Button1", "1.0.0.0", "TestBank", "Test"))
        Assert.Equal({tester}, Started())
        Dim boxes = Click("Button2", "1.0.0.0")
        Assert.Single(boxes)
        Assert.NotEqual("You're running the latist Firmware!", boxes(0))
    End Sub
End Class
