Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports CTsystemUpdate
Imports Xunit

' Runs under Mono and Xvfb with MONO_IOMAP=all. The updater ends its process with End, so the
' runs that may end are separate processes; the others point a form at a folder of their own.
Public Class UpdaterTests
    Implements IDisposable

    Private Shared ReadOnly Here As String = AppDomain.CurrentDomain.BaseDirectory
    Private Shared ReadOnly Stand_in_iStrategy As String = Path.Combine(Here, "iStrategy.exe")
    ''' <summary>
    ''' The "N" format gives 32 hex digits without dashes, and each instance draws a new Guid, so no
    ''' two tests share files.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ctupdate-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' CreateDirectory makes Folder itself as well as CTBackup inside it.
        Directory.CreateDirectory(Path.Combine(Folder, "CTBackup"))
        File.WriteAllText(Path.Combine(Folder, "CTBackup", "iStrategy.exe"), "old")
        ' The first line is the header that Button_head is expected to show; the second holds the
        ' notes, split on "|", that are expected on Button_01 to Button_03.
        File.WriteAllText(Path.Combine(Folder, "iStrategyVersion.txt"), "V9.1" & vbCrLf & "one|two|three")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Recursive, so the backup, the copied updater and any log go with the folder.
        Directory.Delete(Folder, True)
    End Sub

    Private Function Control(Of T As Control)(form As Form, name As String) As T
        ' Searches nested controls too; if no control has that name, indexing the empty result
        ' throws, so the test fails there rather than getting Nothing.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Function Status() As String
        ' Compared exactly with "1" by callers, so a trailing newline in the file would not match.
        Return File.ReadAllText(Path.Combine(Folder, "UpdateControl.txt"))
    End Function

    Private Shared Sub WaitFor(condition As Func(Of Boolean), seconds As Integer)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        ' Returns when the condition holds or the time is up, without failing; callers assert
        ' afterwards.
        While Not condition() AndAlso Date.Now < until
            ' DoEvents lets the form's handlers and timers on this thread run while the test
            ' waits.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ' A form whose program folder is Folder (the test host's own is the SDK's), shown as the
    ' program shows it, after its Shown handler and its download have run.
    Private Function ShownUpdater() As CTUpdate
        ' Written before the form exists, so its Shown handler finds status G.
        File.WriteAllText(Path.Combine(Folder, "UpdateControl.txt"), "G")
        Dim form As New CTUpdate()
        Dim fields = BindingFlags.NonPublic Or BindingFlags.Instance
        ' Both fields are set after the constructor but before Show, so the Shown handler already
        ' sees Folder; the backslash path relies on MONO_IOMAP=all.
        GetType(CTUpdate).GetField("Dir", fields).SetValue(form, Folder)
        GetType(CTUpdate).GetField("CheckStatus", fields).SetValue(form, Folder & "\UpdateControl.txt")
        form.Show()
        ' After 10 s it gives back the form as it is, even if the header still reads "V".
        WaitFor(Function() Control(Of Control)(form, "Button_head").Text <> "V" AndAlso Status() = "1", 10)
        Return form
    End Function

    ' Runs the updater as its own process in Folder, against the stand-in server serving the
    ' stand-in iStrategy.exe. With holdSeconds the server is stopped that long once the updater
    ' starts, so that its download ends only after them.
    Private Function RunUpdater(status As String, seconds As Integer, Optional holdSeconds As Integer = 0) As Process
        ' The pattern CTsystemUpdate.exe* takes the .config as well as the exe. File.Copy does not
        ' overwrite, which holds because each test calls RunUpdater once on a fresh folder.
        For Each file In Directory.GetFiles(Here, "*.dll").Concat(Directory.GetFiles(Here, "CTsystemUpdate.exe*"))
            IO.File.Copy(file, Path.Combine(Folder, Path.GetFileName(file)))
        Next
        IO.File.WriteAllText(Path.Combine(Folder, "UpdateControl.txt"), status)
        ' Port 0 lets the system pick a free port; the probe is stopped once the port is read, so
        ' the server can take it.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim config As String = Path.Combine(Folder, "CTsystemUpdate.exe.config")
        IO.File.WriteAllText(config, Regex.Replace(IO.File.ReadAllText(config), "(key=""get_last_app"" value="")[^""]*",
                                                   "${1}http://127.0.0.1:" & port & "/api/data_import/get_last_app"))

        Dim server As Process = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(Here, "UpdateServer.exe")}"" {port} ""{Stand_in_iStrategy}""") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' UpdateServer writes its first line only after its listener has started, so reading
            ' it keeps the updater from asking too early.
            server.StandardOutput.ReadLine()
            ' SIGSTOP freezes the server while it keeps its port, so the updater's requests get no
            ' answer until SIGCONT.
            If holdSeconds > 0 Then Process.Start("kill", "-STOP " & server.Id).WaitForExit()
            Dim updater As Process = Process.Start(New ProcessStartInfo("mono", $"""{Folder}/CTsystemUpdate.exe""") With {.UseShellExecute = False})
            If holdSeconds > 0 Then
                Threading.Thread.Sleep(holdSeconds * 1000)
                Process.Start("kill", "-CONT " & server.Id).WaitForExit()
            End If
            ' The timeout's result is not used; tests check HasExited themselves.
            updater.WaitForExit(seconds * 1000)
            Return updater
        Finally
            ' In Finally, so the server ends even when a step throws; the updater process is left
            ' running if it has not ended.
            server.Kill()
        End Try
    End Function

    <Fact>
    Public Sub FullUpdateDownloadsTheAppStartsItAndEnds()
        Dim updater As Process = RunUpdater("G", 60)

        Assert.True(updater.HasExited)
        ' The installed app must be byte for byte the file the server served.
        Assert.Equal(File.ReadAllBytes(Stand_in_iStrategy), File.ReadAllBytes(Path.Combine(Folder, "iStrategy.exe")))
        Assert.False(File.Exists(Path.Combine(Folder, "CTBackup", "iStrategy.exe")))
        Assert.Equal("1", Status())
        ' The app runs on its own after the updater ends, so its log may appear a little later.
        WaitFor(Function() File.Exists(Path.Combine(Folder, "iStrategy.log")), 10)
        ' StartsWith because the log line goes on with a timestamp.
        Assert.StartsWith("iStrategy started", File.ReadAllText(Path.Combine(Folder, "iStrategy.log")))
    End Sub

    <Fact>
    Public Sub AppStartsOnlyOnceItsSlowDownloadHasEnded()
        ' 15 s: longer than the 25 ticks of half a second that the circle takes to fill.
        Dim updater As Process = RunUpdater("G", 60, 15)

        Assert.True(updater.HasExited)
        Assert.Equal(File.ReadAllBytes(Stand_in_iStrategy), File.ReadAllBytes(Path.Combine(Folder, "iStrategy.exe")))
        WaitFor(Function() File.Exists(Path.Combine(Folder, "iStrategy.log")), 10)
        Assert.True(File.Exists(Path.Combine(Folder, "iStrategy.log")))
    End Sub

    <Fact>
    Public Sub StatusOtherThanGEndsAtOnceAndDownloadsNothing()
        ' Status 1 instead of G; 10 s is enough since nothing is downloaded.
        Dim updater As Process = RunUpdater("1", 10)

        Assert.True(updater.HasExited)
        Assert.False(File.Exists(Path.Combine(Folder, "iStrategy.exe")))
        ' No CTsystemUpPath.txt either.
        Assert.False(File.Exists(Path.Combine(Folder, "CTsystemUpPath.txt")))
        Assert.True(File.Exists(Path.Combine(Folder, "CTBackup", "iStrategy.exe")))
    End Sub

    <Fact>
    Public Sub HeaderAndNotesLandOnTheButtons()
        Using form As CTUpdate = ShownUpdater()
            Assert.Equal("V9.1", Control(Of Control)(form, "Button_head").Text)
            Dim notes = {"one", "two", "three"}
            ' i.ToString("00") gives Button_01 to Button_10; only as many buttons as there are
            ' notes, here three, may be visible, the rest hidden.
            For i = 1 To 10
                Dim button = Control(Of Control)(form, "Button_" & i.ToString("00"))
                Assert.Equal(i <= 3, button.Visible)
                If i <= 3 Then Assert.Equal(notes(i - 1), button.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub FailedDownloadKeepsTheBackup()
        ' The test host has no get_last_app setting, so the download fails.
        Using form As CTUpdate = ShownUpdater()
            Assert.True(File.Exists(Path.Combine(Folder, "CTBackup", "iStrategy.exe")))
        End Using
    End Sub

    <Fact>
    Public Sub LogoTurnsOnZoomAndBack()
        Using form As New CTUpdate()
            Dim logo = Control(Of Bunifu.UI.WinForms.BunifuImageButton)(form, "BunifuImageButton_Logo")
            ' OnMouseEnter and OnMouseLeave are protected, so they are invoked by reflection,
            ' which still reaches the stub's overrides.
            Dim hover = Function(name As String) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(logo, {EventArgs.Empty})

            hover("OnMouseEnter")
            ' Read at once with no WaitFor: the stub's Rotate sets Rotation before any animation
            ' steps.
            Assert.Equal(360, logo.Rotation)
            hover("OnMouseLeave")
            Assert.Equal(0, logo.Rotation)
        End Using
    End Sub

    <Fact>
    Public Sub CheckUpdatingStartsTheAppAndCloses()
        ' Puts an app into Folder before showing the form, so there is an iStrategy.exe to start.
        File.Copy(Stand_in_iStrategy, Path.Combine(Folder, "iStrategy.exe"))
        ' Not in a Using block, since the form is expected to be disposed by CheckUpdating.
        Dim form As CTUpdate = ShownUpdater()

        form.CheckUpdating()

        Assert.True(form.IsDisposed)
        WaitFor(Function() File.Exists(Path.Combine(Folder, "iStrategy.log")), 10)
        Assert.True(File.Exists(Path.Combine(Folder, "iStrategy.log")))
    End Sub
End Class
