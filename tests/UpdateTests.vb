' Each test lays out its own application folder with the main-application stand-in and its own copy of
' the built updater in LorvoLia/, and starts LorvoLia.exe the way the main application does.
' The update server stand-in (stubs/nginx.conf) must be running: see README.md.
Public Class UpdateTests
    Implements IDisposable

    Const Served = "http://downloads.example/updates/micropay/"
    ''' <summary>
    ''' Each instance gets a new GUID in N form (32 hex digits, no hyphens), and xUnit builds a new
    ''' instance for each test, so every test gets its own folder, which Dispose removes.
    ''' </summary>
    Private ReadOnly App As String = Path.Combine(Path.GetTempPath(), "lorvolia-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Updater As String = Path.Combine(App, "LorvoLia", "LorvoLia.exe")

    ''' <summary>
    ''' Copies the top-level files of the test output folder into App/LorvoLia and the main program
    ''' into App, then writes "old" files that the update should replace and the backup should keep.
    ''' </summary>
    Private Sub LayOut(ByVal product As String)
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        Directory.CreateDirectory(Path.Combine(App, "LorvoLia"))
        Directory.CreateDirectory(Path.Combine(App, "data"))
        For Each f In Directory.GetFiles(bin)
            File.Copy(f, Path.Combine(App, "LorvoLia", Path.GetFileName(f)))
        Next
        File.Copy(Path.Combine(bin, "Micropay2012.exe"), Path.Combine(App, "Micropay2012.exe"))
        File.WriteAllText(Path.Combine(App, "config.txt"), product)
        File.WriteAllText(Path.Combine(App, "readme.txt"), "old")
        File.WriteAllText(Path.Combine(App, "data", "x.txt"), "old")
    End Sub

    Private Function Input(ByVal currentVersion As String) As String
        Return "/input=" & App & "/Micropay2012.exe|" & Served & "|" & currentVersion & "|3.0.0.2"
    End Function

    ' Starts the updater as the main application does, against the server on the given port, and waits
    ' for it to close; ends it after the given time. True when it closed by itself.
    Private Function RunUpdater(ByVal arguments As String, Optional ByVal seconds As Integer = 60, Optional ByVal port As Integer = 8731) As Boolean
        ' The quotes keep the updater path a single argument even if the temp path contains
        ' spaces.
        Dim info As New ProcessStartInfo("mono", """" & Updater & """ " & arguments)
        info.UseShellExecute = False
        ' MONO_IOMAP=all lets Mono resolve Windows-style paths, ignoring case and accepting
        ' backslashes.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("http_proxy") = "http://127.0.0.1:" & port
        Using p = Process.Start(info)
            If p.WaitForExit(seconds * 1000) Then Return True
            ' Waiting after Kill makes sure the process has ended before the test reads files or
            ' Dispose deletes App.
            p.Kill()
            p.WaitForExit()
            Return False
        End Using
    End Function

    ' What the main-application stand-in was started with.
    Private Function Started() As String
        Dim startedFile = Path.Combine(App, "started.txt")
        ' Polls up to 100 times, 100 ms apart, for about 10 s. An empty file counts as not yet
        ' written, so a start with an empty command line also returns Nothing.
        For i = 1 To 100
            If File.Exists(startedFile) AndAlso New FileInfo(startedFile).Length > 0 Then Return File.ReadAllText(startedFile)
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    Private Function Text(ByVal ParamArray parts As String()) As String
        Return File.ReadAllText(Path.Combine(App, Path.Combine(parts)))
    End Function

    <Fact>
    Public Sub UpdateFromTheCommandLine()
        LayOut("Micropay")
        ' True means the updater exited by itself within 60 s.
        Assert.True(RunUpdater("""" & Input("3.0.0.1") & """"))
        Assert.Equal("Micropay 3.0.0.2" & vbLf, Text("readme.txt"))
        Assert.Equal("Micropay manual 3.0.0.2" & vbLf, Text("docs", "manual.txt"))
        Dim backup = Assert.Single(Directory.GetDirectories(Path.Combine(App, "Backups")))
        Assert.Equal("old", File.ReadAllText(Path.Combine(backup, "readme.txt")))
        Assert.Equal("old", File.ReadAllText(Path.Combine(backup, "data", "x.txt")))
        ' The backup must not include the updater's own folder, and no package folder may remain
        ' under LorvoLia afterwards.
        Assert.False(Directory.Exists(Path.Combine(backup, "LorvoLia")))
        Assert.False(Directory.Exists(Path.Combine(App, "LorvoLia", "package")))
        Assert.Contains("CurrentVersion: 3.0.0.1", Text("LorvoLia", "log.txt"))
        ' The main program is restarted with the updater path, the server folder and the original
        ' argument, joined by "|".
        Assert.Equal(Updater & "|" & Served & "|" & Input("3.0.0.1"), Started())
    End Sub

    <Fact>
    Public Sub UpdateWithNoCommandLineFromTheLorvoLiaFolder()
        LayOut("Dynamicspay")
        Assert.True(RunUpdater(""))
        Assert.Equal("Dynamicspay 3.0.0.2" & vbLf, Text("readme.txt"))
        Assert.Single(Directory.GetDirectories(Path.Combine(App, "Backups")))
        ' With no argument, the third field is empty.
        Assert.Equal(Updater & "|" & Served & "|", Started())
    End Sub

    <Fact>
    Public Sub AlreadyUpToDateChangesNothing()
        LayOut("MicroHR")
        ' False means that, with equal versions, the updater is expected to stay open until it is
        ' killed after 10 s, leaving the files, the backups and started.txt untouched.
        Assert.False(RunUpdater("""" & Input("3.0.0.2") & """", 10))
        Assert.Contains("CurrentVersion: 3.0.0.2", Text("LorvoLia", "log.txt"))
        Assert.Equal("old", Text("readme.txt"))
        Assert.False(Directory.Exists(Path.Combine(App, "Backups")))
        Assert.False(File.Exists(Path.Combine(App, "started.txt")))
    End Sub

    <Fact>
    Public Sub FailedDownloadChangesNothing()
        LayOut("Micropay")
        Assert.False(RunUpdater("""" & Input("3.0.0.1") & """", 10, 8732))
        Assert.Equal("old", Text("readme.txt"))
        Assert.False(Directory.Exists(Path.Combine(App, "Backups")))
        Assert.False(File.Exists(Path.Combine(App, "started.txt")))
    End Sub

    <Fact>
    Public Sub FailedCommitIsRolledBack()
        LayOut("MicroHRIntranet")
        ' The package's docs folder can't replace this file, after its readme.txt has replaced the old one.
        File.WriteAllText(Path.Combine(App, "docs"), "old")
        Assert.True(RunUpdater("""" & Input("3.0.0.1") & """"))
        Assert.Equal("old", Text("readme.txt"))
        Assert.Equal("old", Text("docs"))
        ' The main program is restarted even after a rollback.
        Assert.NotNull(Started())
    End Sub

    <Fact>
    Public Sub UpdateKeepsOnlyTheNewestBackupSet()
        LayOut("Micropay")
        ' Named in the backup-set format with a 2000 date, so it sorts before the set this run
        ' creates.
        Dim older = Path.Combine(App, "Backups", "package2000-01-01 00-00-00")
        Directory.CreateDirectory(older)
        File.WriteAllText(Path.Combine(older, "readme.txt"), "older")
        Assert.True(RunUpdater("""" & Input("3.0.0.1") & """"))
        ' Only one set remains, and it holds "old" rather than "older", so the 2000 set was
        ' removed.
        Dim backup = Assert.Single(Directory.GetDirectories(Path.Combine(App, "Backups")))
        Assert.Equal("old", File.ReadAllText(Path.Combine(backup, "readme.txt")))
        Assert.NotNull(Started())
    End Sub

    <Fact>
    Public Sub CopyDirToDirSkipsExclusionsAtEveryDepth()
        Dim source = Path.Combine(App, "source"), destination = Path.Combine(App, "copy")
        Directory.CreateDirectory(Path.Combine(source, "sub", "package"))
        File.WriteAllText(Path.Combine(source, "Thumbs.db"), "")
        File.WriteAllText(Path.Combine(source, "sub", "Thumbs.db"), "")
        File.WriteAllText(Path.Combine(source, "sub", "package", "a.txt"), "")
        File.WriteAllText(Path.Combine(source, "sub", "keep.txt"), "kept")
        Using form As New MainForm2()
            ' Exclusions match by name at every depth, for files and folders alike.
            form.CopyDirToDir(source, destination, "TEST", New List(Of String) From {"Thumbs.db", "package"})
        End Using
        Assert.Equal("kept", Text("copy", "sub", "keep.txt"))
        ' Both Thumbs.db files and the whole sub/package folder are left out.
        Assert.Equal({Path.Combine(destination, "sub", "keep.txt")}, Directory.GetFiles(destination, "*", SearchOption.AllDirectories))
        Assert.Equal({Path.Combine(destination, "sub")}, Directory.GetDirectories(destination, "*", SearchOption.AllDirectories))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(App) Then Directory.Delete(App, True)
    End Sub

End Class
