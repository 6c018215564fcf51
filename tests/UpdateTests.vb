Imports System.Net
Imports HTML_Easy_Edit
Imports Xunit

''' <summary>
''' The update check end to end: the built programs copied into an install folder, started as a user
''' starts them, against the stub update server, with their message boxes answered through xdotool.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' Each field is set per instance, and xunit makes one instance per test, so every test gets
    ''' its own install, site and temp folders.
    ''' </summary>
    Private ReadOnly Install As String = TempFolder()
    Private ReadOnly Site As String = TempFolder()
    Private ReadOnly Temp As String = TempFolder()
    Private ReadOnly Port As Integer
    Private ReadOnly Server As Process
    ''' <summary>
    ''' Ids of message boxes already answered, so that Press never answers the same window twice.
    ''' </summary>
    Private ReadOnly Pressed As New List(Of String)

    Public Sub New()
        For Each file In IO.Directory.GetFiles(Application.StartupPath)
            ' Everything built beside the tests except the xunit runner goes into the install
            ' folder.
            If Not IO.Path.GetFileName(file).StartsWith("xunit") Then IO.File.Copy(file, IO.Path.Combine(Install, IO.Path.GetFileName(file)))
        Next
        ' Binding port 0 makes the system pick a free port, which is then released for the stub
        ' server to take.
        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        ' The stub server is told its port and the folder it serves from and stores into.
        Server = Process.Start("mono", """" & Application.StartupPath & "/update-server.exe"" " & Port & " """ & Site & """")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Server.HasExited Then Server.Kill()
    End Sub

    Private Shared Function TempFolder() As String
        Return IO.Path.GetDirectoryName(TempFile("x"))
    End Function

    Private Function Start(ByVal exe As String) As Process
        Dim info As New ProcessStartInfo("mono", """" & IO.Path.Combine(Install, exe) & """") With {.UseShellExecute = False}
        info.EnvironmentVariables("TMPDIR") = Temp
        info.EnvironmentVariables("HOME") = Temp
        info.EnvironmentVariables("LD_LIBRARY_PATH") = Install
        ' http_proxy sends the programs' web requests to the stub server, so the updater's fixed
        ' download address is answered from Site.
        info.EnvironmentVariables("http_proxy") = "http://127.0.0.1:" & Port
        Return Process.Start(info)
    End Function

    ''' <summary>Presses keys in the next message box that the programs show.</summary>
    Private Sub Press(ByVal keys As String)
        For i As Integer = 1 To 60
            ' The pattern matches only windows titled exactly HTML Easy Edit, the caption of the
            ' message boxes. Only the first new one is answered per call.
            For Each id In Windows("^HTML Easy Edit$").Except(Pressed)
                Threading.Thread.Sleep(500)
                Process.Start("xdotool", "key --window " & id & " " & keys).WaitForExit()
                Pressed.Add(id)
                Return
            Next
            Threading.Thread.Sleep(500)
        Next
        Assert.Fail("no message box to answer")
    End Sub

    Private Function Listing() As String
        Return String.Join(" ", IO.Directory.GetFiles(Install).Select(Function(f) IO.Path.GetFileName(f) & ":" & New IO.FileInfo(f).Length))
    End Function

    ''' <summary>Runs a patch update from 1.0.0.0 to 1.0.0.1 with this file list, answering Yes and OK.</summary>
    Private Sub Patch(ByVal files As String)
        ' The updater, started with TMPDIR set to Temp, reads the installed version from here.
        IO.File.WriteAllText(IO.Path.Combine(Temp, "old-version.txt"), "1.0.0.0")
        ' Only the last part rises, so the updater takes the file list path rather than the setup
        ' path.
        IO.File.WriteAllText(IO.Path.Combine(Site, "version.txt"), "1.0.0.1")
        IO.File.WriteAllText(IO.Path.Combine(Site, "files.txt"), files)
        Dim updater As Process = Start("updater.exe")
        ' The first Return answers Yes to the update question, and the second closes the restart
        ' notice.
        Press("Return")
        Press("Return")
        Assert.True(updater.WaitForExit(30000))
    End Sub

    <Fact>
    Public Sub FirstStartCheckForUpdateWritesTheVersionAndStartsTheUpdater()
        IO.File.WriteAllText(IO.Path.Combine(Site, "version.txt"), "1.0.0.0")
        Dim editor As Process = Start("HTML Easy Edit.exe")
        ' Two boxes on the first start are answered with Return. After them the editor has written
        ' its own version and downloaded the published one.
        Press("Return")
        Press("Return")
        Assert.Equal(Reflection.AssemblyName.GetAssemblyName(IO.Path.Combine(Install, "HTML Easy Edit.exe")).Version.ToString(),
                     IO.File.ReadAllText(IO.Path.Combine(Temp, "old-version.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(Temp, "version.txt")))
        editor.Kill()
    End Sub

    <Fact>
    Public Sub PatchReplacesEveryListedFileAndRestartsTheEditor()
        ' The name of another temp folder, so the entry ../name points beside Install, where the
        ' updater must not write.
        Dim outside As String = IO.Path.GetFileName(TempFolder())
        IO.File.WriteAllText(IO.Path.Combine(Install, "readme.txt"), "old")
        ' A stale .new file must be replaced by the download, not used.
        IO.File.WriteAllText(IO.Path.Combine(Install, "updater.exe.new"), "left by an update that failed")
        IO.File.WriteAllText(IO.Path.Combine(Site, "readme.txt"), "new")
        IO.File.WriteAllText(IO.Path.Combine(Site, outside), "outside")
        For Each exe In {"HTML Easy Edit.exe", "updater.exe"}
            ' Three extra bytes make the served programs longer, so sizes tell new from old.
            IO.File.WriteAllBytes(IO.Path.Combine(Site, exe), IO.File.ReadAllBytes(IO.Path.Combine(Install, exe)).Concat({0, 1, 2}).ToArray())
        Next
        Patch("readme.txt" & vbCrLf & "../" & outside & vbCrLf & "HTML Easy Edit.exe" & vbCrLf & "updater.exe" & vbCrLf)
        For Each exe In {"HTML Easy Edit.exe", "updater.exe"}
            Assert.Equal(New IO.FileInfo(IO.Path.Combine(Site, exe)).Length, New IO.FileInfo(IO.Path.Combine(Install, exe)).Length)
            Assert.Equal(New IO.FileInfo(IO.Path.Combine(Site, exe)).Length - 3, New IO.FileInfo(IO.Path.Combine(Install, exe & ".old")).Length)
        Next
        Assert.Equal("new", IO.File.ReadAllText(IO.Path.Combine(Install, "readme.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(Install, "..", outside)))
        Assert.True(WindowAppears("Untitled - HTML Easy Edit v1.0"))
        ' Ends every process whose command line holds this test's install path.
        Process.Start("pkill", "-f """ & Install & """").WaitForExit()
    End Sub

    <Fact>
    Public Sub PatchOfOtherFilesKeepsBothPrograms()
        IO.File.WriteAllText(IO.Path.Combine(Site, "readme.txt"), "new")
        Patch("readme.txt")
        Assert.Equal("new", IO.File.ReadAllText(IO.Path.Combine(Install, "readme.txt")))
        ' The list names neither program, so neither is swapped and no .old file appears.
        Assert.Empty(IO.Directory.GetFiles(Install, "*.old"))
        Assert.True(WindowAppears("Untitled - HTML Easy Edit v1.0"))
        Process.Start("pkill", "-f """ & Install & """").WaitForExit()
    End Sub

    <Fact>
    Public Sub NoNewerVersionDeclinedUpdateOrServerDownChangeNothing()
        IO.File.WriteAllText(IO.Path.Combine(Temp, "old-version.txt"), "1.2.0.0")
        Dim before As String = Listing()
        ' The same version shows the no-update box. A newer minor version is declined, with Tab
        ' moving to No. With the server gone the download fails and the error box is closed.
        For Each run In {("1.2.0.0", "Return"), ("1.3.0.0", "Tab Return"), (Nothing, "Return")}
            If run.Item1 Is Nothing Then Server.Kill() : Server.WaitForExit() Else IO.File.WriteAllText(IO.Path.Combine(Site, "version.txt"), run.Item1)
            Dim updater As Process = Start("updater.exe")
            Press(run.Item2)
            Assert.True(updater.WaitForExit(30000))
            Assert.Equal(before, Listing())
            Pressed.Clear() ' the X server may give the next program's windows the same ids
        Next
    End Sub

    <Fact>
    Public Sub BugReportReachesTheServer()
        ' The bug report is sent from this process, so its default proxy, not http_proxy, points
        ' it at the stub.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & Port)
        Dim f = Editor()
        Answer(AddressOf f.smiReportBug.PerformClick, "=The title is wrong", "Send", "OK")
        ' The stub stores each report as a report- file in Site, and Single also checks that
        ' exactly one arrived.
        Assert.Equal("The title is wrong", IO.File.ReadAllText(IO.Directory.GetFiles(Site, "report-*").Single()))
    End Sub
End Class
