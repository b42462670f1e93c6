Imports System.IO
Imports System.Threading
Imports System.Net
Imports System.ComponentModel
Imports System.Xml
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Holds the update settings as fields that the load handler overwrites from the command line and
''' config.txt, before any update runs on a thread-pool thread.
''' </summary>
Public Class MainForm2
    ''' <summary>
    ''' The signature mirrors UpdateProgress, so calls made on the worker thread can be passed to
    ''' the UI thread through Invoke with the same five arguments.
    ''' </summary>
    Public Delegate Sub UpdateProgressCallback(ByVal pbval As Integer, ByVal pbval2 As Integer, ByVal desc As String, ByVal desc2 As String, ByVal row As String)
    ''' <summary>
    ''' A parameterless delegate that MEClose uses to call itself again on the UI thread.
    ''' </summary>
    Public Delegate Sub MECloseCallback()
    ''' <summary>
    ''' Base location for update files. The load handler replaces it from the command line and again
    ''' from the per-program selection.
    ''' </summary>
    Dim RemotePath = "http://downloads.example/updates/micropay/"
    Dim UpdateInfoURL = RemotePath & "updaterinfo.xml"
    Dim UpdateAppURL = RemotePath & "package.zip"
    Dim CurrentVersion = "3.0.0.1"
    Dim AutoUpdate = True
    Dim AutoCheckForUpdates = True
    ''' <summary>
    ''' BackUp sets this to the timestamped backup folder. RollbackUpdate copies from here, so it
    ''' only has a value after BackUp has run.
    ''' </summary>
    Dim RollbackFolder As String
    Dim UpdateClosesApp As Boolean = True
    ''' <summary>
    ''' The number of newest backup sets that ClearBackUpsets keeps. With 1, only one folder under
    ''' Backups survives.
    ''' </summary>
    Dim BackupSetsToKeep = 1
    Dim restartProgram As Boolean = True
    Dim program = ""
    Dim MainEXE As String = "Micropay2012.exe"
    Dim MainAppstartPath = "C:\Program Files (x86)\BRANELOR Software Limited\Micropay\"
    ''' <summary>
    ''' Becomes True only after the download-complete sequence ends. This lets a later tick of the
    ''' open-app box launch the program.
    ''' </summary>
    Dim FinishedStatus = False
    ''' <summary>
    ''' With 0, the load handler hides the test buttons, reads config.txt and starts updating at
    ''' once. With 1, the form stays idle with the test buttons visible.
    ''' </summary>
    Dim DebugMode = 0
    ''' <summary>
    ''' Any value above zero makes LogToFile append to log.txt.
    ''' </summary>
    Dim DebugStoreLog As Integer = 1
    Dim Log As String = ""
    ''' <summary>
    ''' With "FromDir" and no command line, the updater assumes it sits in a subfolder of the
    ''' application's folder.
    ''' </summary>
    Dim RunMode = "FromDir"
    Dim ProgramName As String = "Dynamicspay"

#Region "Log to file"
    ''' <summary>
    ''' Appends the text to log.txt beside the updater executable. Empty text is skipped, and a
    ''' write error is shown in a message box instead of being thrown.
    ''' </summary>
    Private Sub LogToFile(ByRef xmlstring As String)
        If DebugStoreLog > 0 Then
            Dim logfilepath As String = System.Windows.Forms.Application.StartupPath & "\log.txt"
            Try
                If Not String.IsNullOrEmpty(xmlstring) Then
                    My.Computer.FileSystem.WriteAllText(logfilepath, xmlstring, True)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

#End Region

    Private Sub Updater_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' ------------------------------------------------------
            ' Read Command Line
            ' ------------------------------------------------------
            Dim commandraw = ParseCommandLineArgs()
            Dim command = CStr(commandraw).Trim.Split("|").ToList
            Try
                If (command.Count > 0) And (Not String.IsNullOrEmpty(command(0))) Then ' if command is not nothing
                    Dim MainEXEPath = command(0) ' get path to applciation being updated
                    ' Splitting on both slash kinds makes the last part the exe name, and the rest
                    ' rejoined with backslashes its folder. For example, "C:\App\Main.exe" gives
                    ' MainEXE "Main.exe" and folder "C:\App".
                    Dim MainEXEPathParts = MainEXEPath.Split("\"c, "/"c).ToList
                    MainEXE = MainEXEPathParts.Last
                    MainEXEPathParts.RemoveAt(MainEXEPathParts.Count - 1)
                    MainAppstartPath = Join(MainEXEPathParts.ToArray, "\") ' get path to mainexe and set to MainAppstartPath
                    ' With fewer than four parts, an index error here is swallowed by the inner
                    ' Try. Fields assigned before the failing index keep their new values and the
                    ' rest keep their defaults.
                    RemotePath = command(1) ' get update url and set to RemotePath
                    CurrentVersion = command(2) ' get current version
                    Dim NewVersion = command(3) ' get new version
                    lblFromVersion.Text = CurrentVersion ' display version number in GUI
                    lblToVersion.Text = NewVersion
                Else
                    ' if no command set to default directory under current folder 
                    If RunMode = "FromDir" Then
                        ' get last directory
                        Dim appstartparts = Application.StartupPath.Split("\"c, "/"c).ToList
                        ' Dropping the last segment of the startup path gives the parent folder.
                        ' For example, "C:\App\Updater" becomes "C:\App".
                        appstartparts.RemoveAt(appstartparts.Count - 1)
                        MainAppstartPath = String.Join("\", appstartparts.ToArray) ' get path to mainexe and set to MainAppstartPath
                    End If
                End If
            Catch ex As Exception
            End Try
            ' log 
            Log = Log & "Main Start Path: " & MainAppstartPath & vbNewLine
            Log = Log & " MainEXE: " & MainEXE & vbNewLine
            Log = Log & " RemotePath: " & RemotePath & vbNewLine
            Log = Log & " CurrentVersion: " & CurrentVersion & vbNewLine
            ' Log already holds the entry written by ParseCommandLineArgs, so both are written in
            ' this one append.
            LogToFile(Log)
            ' ------------------------------------------------------
            ' load screen
            ' ------------------------------------------------------
            Me.Height = Me.Height - 267
            ' Together with the height reduction above, the form opens collapsed. btnDetails_Click
            ' adds or removes the same 267 pixels.
            dgvDetails.Visible = False
            lblversion.Text = AssemblyVersion() 'set version number in ui
            ' Debug mode or not
            Select Case DebugMode
                Case 1

                Case 0
                    btnTestScreen.Visible = False
                    btnCreateUpdateXMLFile.Visible = False
                    btnCheckForUpdates.Visible = False
                    cbOpenApp.Checked = restartProgram
                    ' config.txt in the application folder names the program being updated. Its
                    ' whole content must exactly match a case below, so extra whitespace or a
                    ' trailing newline falls to the error branch. A missing file throws and is
                    ' reported by the outer Catch.
                    ProgramName = My.Computer.FileSystem.ReadAllText(MainAppstartPath & "\config.txt")
                    If ProgramName = "" Then
                        MsgBox("ERROR: Settings not found")
                        Exit Sub
                    End If
                    ' Each known program selects its own package and info file under the same base
                    ' path. These URLs are what ProgramDoupdates loads and downloads.
                    Select Case ProgramName
                        Case "Dynamicspay"
                            RemotePath = "http://downloads.example/updates/micropay/"
                            UpdateAppURL = RemotePath & "package.zip"
                            UpdateInfoURL = RemotePath & "updaterinfo.xml"
                            Me.Text = ProgramName & " Updater"
                        Case "Micropay"
                            RemotePath = "http://downloads.example/updates/micropay/"
                            UpdateAppURL = RemotePath & "package_micropay.zip"
                            UpdateInfoURL = RemotePath & "updaterinfo_micropay.xml"
                            Me.Text = ProgramName & " Updater"
                        Case "MicroHR"
                            RemotePath = "http://downloads.example/updates/micropay/"
                            UpdateAppURL = RemotePath & "package_microhr.zip"
                            UpdateInfoURL = RemotePath & "updaterinfo_microhr.xml"
                            Me.Text = ProgramName & " Updater"
                        Case "MicroHRIntranet"
                            RemotePath = "http://downloads.example/updates/micropay/"
                            UpdateAppURL = RemotePath & "package_microhrintranet.zip"
                            UpdateInfoURL = RemotePath & "updaterinfo_microhrintranet.xml"
                            Me.Text = ProgramName & " Updater"
                        Case Else
                            MsgBox("ERROR: Settings not found")
                            Exit Sub
                    End Select

                    ' Reached only after a program name matched. The update work itself runs off
                    ' the UI thread.
                    StartUpdates()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
       
    End Sub
    ReadOnly Property AssemblyVersion() As String
        Get
            ' Returns the updater's own product version for display, not the version of the
            ' program being updated.
            Return Application.ProductVersion
        End Get
    End Property
    ''' <summary>
    ''' Takes the text after a "/input=" argument, with the prefix matched case-insensitively, and
    ''' appends every other argument after a space. A later "/input=" argument replaces everything
    ''' collected so far. For example, the arguments "/input=a|b" and "c" give "a|b c".
    ''' </summary>
    Private Function ParseCommandLineArgs()
        Const prefix As String = "/input="
        Dim Command = ""
        For Each arg As String In My.Application.CommandLineArgs
            If arg.ToLower.StartsWith(prefix) Then
                Command = arg.Remove(0, prefix.Length)
            Else
                Command = Command & " " & arg
            End If
        Next
        ' Assigning to the function name sets the return value, and the next line still runs and
        ' records it in Log.
        ParseCommandLineArgs = Command
        Log = Log & "ParseCommandLineArgs: " & ParseCommandLineArgs & vbNewLine
    End Function

    Private Sub btnCreateUpdateXMLFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateUpdateXMLFile.Click
        CreateUpdaterXml.Show()
    End Sub


    Private Sub btnTestScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestScreen.Click
        Test.Show()
    End Sub

    Public Sub ProgramDoupdates_click() Handles btnCheckForUpdates.Click
        StartUpdates()
    End Sub

    ''' <summary>
    ''' Both bars scale from 0 to 100. The update is queued to the thread pool so the form stays
    ''' responsive, which is why all UI changes go through UpdateProgress and MEClose.
    ''' </summary>
    Public Sub StartUpdates()
        pbProgress.Maximum = 100
        pbProgress2.Maximum = 100
        ThreadPool.QueueUserWorkItem(AddressOf ProgramDoupdates)
    End Sub


    ''' <summary>
    ''' Runs on a pool thread. It loads the remote info XML, stops if its ProductVersion equals
    ''' CurrentVersion, and otherwise starts an asynchronous package download. The rest of the
    ''' update continues in OnDownloadComplete.
    ''' </summary>
    Public Sub ProgramDoupdates(ByVal e)
        Dim XMLDoc As New XmlDocument()
        Dim NodeList As XmlNodeList
        Dim UpdateError As Boolean = False
        Try
            ' A bar value of -1 and empty strings leave that part of the UI unchanged.
            UpdateProgress(-1, -1, "Working please wait ....", "", "")
            UpdateProgress(0, -1, "", "", "Loading Update Information")
            'Use our xmlfile that is hosted online to get the updateURL and the UpdateversionURL
            XMLDoc.Load(UpdateInfoURL)

            UpdateProgress(10, -1, "", "", "")
            Dim NewProductName As String = XMLDoc.GetElementsByTagName("ProductName").Item(0).InnerText
            ' Item(0) is Nothing when a tag is missing, so InnerText throws and the Catch below
            ' reports it.
            Dim NewProductVersion As String = XMLDoc.GetElementsByTagName("ProductVersion").Item(0).InnerText

            ' This is exact string equality, not an ordering, so any different version, older or
            ' newer, goes on to download.
            If CurrentVersion.Equals(NewProductVersion) Then
                UpdateProgress(100, 100, "Complete", "", "Completed")
                Exit Sub
            End If

            NodeList = XMLDoc.GetElementsByTagName("Line")
            Dim i As Integer
            For i = 0 To NodeList.Count - 1
                Dim TitleNode As String = NodeList(i).ChildNodes.Item(0).InnerText.Trim
            Next
            Dim DLWebClient As New WebClient()


            UpdateProgress(-1, -1, "", "", "Downloading Updates....")
            Dim DownloadURI As New Uri(UpdateAppURL)
            ' The package is saved beside the updater as package.zip. OnDownloadComplete unzips
            ' that same name from the startup path.
            Dim downloadPath = Application.StartupPath & "\package.zip"

            'Download the Update
            AddHandler DLWebClient.DownloadProgressChanged, AddressOf OnDownloadProgressChanged
            AddHandler DLWebClient.DownloadFileCompleted, AddressOf OnDownloadComplete
            ' Returns at once, so this method ends and the handlers above receive the progress and
            ' completion events.
            DLWebClient.DownloadFileAsync(DownloadURI, downloadPath)
        Catch ex As Exception
            UpdateError = True
            MsgBox("There was a problem runing the Auto Update." & vbCr & "Please Contact [contact info]" & vbCr & ex.Message, MsgBoxStyle.Critical)
            ' A failure loading the XML or starting the download lands here. Both bars are still
            ' driven to 100 so the UI shows an end state.
            UpdateProgress(100, 100, "Complete", "", "Completed")
        End Try
    End Sub
    'this is called when the file download has finished
    Private Sub OnDownloadComplete(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

        ' A failed or cancelled download stops here, before anything on disk changes.
        If e.Error IsNot Nothing Or e.Cancelled Then 'Download was unsuccessful cancel update
            UpdateProgress(-1, 0, "", " ", "Download FAILED")
            UpdateProgress(100, 0, "Update canceled", " ", "Update canceled")
            Exit Sub
        End If
        ' After a good download the order is: unzip, back up current files, prune old backups,
        ' copy new files over, roll back if that fails, then remove the extracted folder and
        ' optionally relaunch.
        UpdateProgress(25, 40, "", "Extracting", "Extracting Updates...")

        ' UnZip extracts into a folder named after the archive name up to its first dot.
        ' package.zip therefore goes to StartupPath\package, the folder that DoCommitUpdate and
        ' CleanHouse use.
        UnZip("package.zip", Application.StartupPath & "\")

        UpdateProgress(50, 100, "", " ", "")

        UpdateProgress(-1, 30, "", "Backing up files....", "Backing up files....")
        ' BackUp also sets RollbackFolder, which RollbackUpdate depends on.
        Dim backupstatus = BackUp()

        UpdateProgress(60, 100, "", " ", "")
        If backupstatus Then 'Backup was successful
            UpdateProgress(-1, 100, "", " ", "Backing up was successful")
            UpdateProgress(-1, 10, "", "Removing old ", "Removing old backupsets...")
            ' Pruning runs after the new backup is written, so that backup counts toward the sets
            ' kept.
            ClearBackUpsets()

            UpdateProgress(-1, 10, "", "Committing Updates...", "Starting commit update.....")
            UpdateProgress(-1, 20, "", "", "Replacing Old files with Updated Ones")
            Dim CommitUpdateStatus = DoCommitUpdate(Application.StartupPath & "\package")
            UpdateProgress(80, -1, "", " ", "")
            If Not CommitUpdateStatus Then
                'Commit was unsuccessful rollback
                UpdateProgress(-1, 0, "", " ", "Commit FAILED")
                UpdateProgress(-1, 10, "", "Rolling back", "Rolling back to backup")
                ' Copies the backup back over the application folder. Files added by the commit
                ' that were not in the backup stay, because CopyDirToDir deletes nothing.
                Dim RollbackUpdateStatus = RollbackUpdate()
                If RollbackUpdateStatus Then
                    UpdateProgress(-1, 100, "", " ", "Rollback was successful")
                Else
                    UpdateProgress(-1, 0, "", " ", "Rollback FAILED")
                End If
            Else
                'Commit was Successfull clean house
                UpdateProgress(-1, 100, "", " ", "Commit was successful")
            End If

        Else
            'Backup was unsucessful cancel update
            UpdateProgress(-1, 0, "", " ", "Backup FAILED")
            UpdateProgress(-1, 100, "", " ", "Update canceled")
        End If

        UpdateProgress(90, 50, "", "Cleaning", "Cleaning House")
        ' Runs on every path after a successful download, including after a failed backup.
        CleanHouse()

        UpdateProgress(100, 100, "Complete", "Complete", "Completed")
        ' Set before the optional relaunch, so ticking the box later also launches the program.
        FinishedStatus = True
        If cbOpenApp.Checked Then
            OpenAppNow()
        End If
    End Sub
    'this is called on download progress changed when the file is being downloaded.
    Private Sub OnDownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        ' Drives only the second bar, whose 0–100 range matches ProgressPercentage.
        UpdateProgress(-1, e.ProgressPercentage, "", "Downloading Updates", "")
    End Sub

    ''' <summary>
    ''' Callable from any thread. Off the UI thread it calls itself again through Invoke, which
    ''' blocks the worker until the UI has updated. A value of -1 for a bar, or empty or null text,
    ''' leaves that control unchanged, and a non-empty row adds a line to the details grid.
    ''' </summary>
    Private Sub UpdateProgress(ByVal pbval As Integer, ByVal pbval2 As Integer, ByVal desc As String, ByVal desc2 As String, ByVal row As String)
        If InvokeRequired Then
            Dim d As New UpdateProgressCallback(AddressOf UpdateProgress)
            Invoke(d, New Object() {pbval, pbval2, desc, desc2, row})

        Else
            If Not pbval2 = -1 Then
                pbProgress2.Value1 = pbval2
            End If
            If Not pbval = -1 Then
                pbProgress.Value1 = pbval
            End If
            If Not String.IsNullOrEmpty(desc) Then
                lbldescription.Text = desc
            End If
            If Not String.IsNullOrEmpty(desc2) Then
                lbldescription2.Text = desc2
            End If
            If Not String.IsNullOrEmpty(row) Then
                dgvDetails.Rows.Add(row)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same marshalling pattern as UpdateProgress, so OpenAppNow can close the form from
    ''' the worker thread.
    ''' </summary>
    Private Sub MEClose()
        If InvokeRequired Then
            Dim d As New MECloseCallback(AddressOf MEClose)
            Invoke(d)
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Copies the extracted package over the application folder, skipping Thumbs.db. Any exception
    ''' becomes False, which makes OnDownloadComplete roll back.
    ''' </summary>
    Private Function DoCommitUpdate(ByRef updatefolder As String)
        Try

            Dim clist As New List(Of String)
            clist.Add("Thumbs.db")
            ' Success is judged only by whether an exception occurred, not by the value
            ' CopyDirToDir returns.
            CopyDirToDir(updatefolder, MainAppstartPath, "COMMIT", clist)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    'This function is called to copy a directory to another directory. The main code of copying a file is from MSDN.
    'This function is recursive and calls itself after enumerating all files in a directory to allow for folders.
    Public Function CopyDirToDir(ByRef source As String, ByRef destination As String, Optional ByVal taskName As String = "", Optional ByVal fileExclusions As List(Of String) = Nothing)
        ' A recursive copy that overwrites existing files, creates the destination as needed, and
        ' skips names in fileExclusions for both files and folders at every level. It deletes
        ' nothing in the destination, and exceptions pass to the caller.
        Dim returnvalue = False
        Dim dir As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(source)
        Dim files As System.IO.FileInfo() = dir.GetFiles()
        Dim folders As System.IO.DirectoryInfo() = dir.GetDirectories()
        ' Each direct child is an equal share of 100 on the second bar. For example, 3 files and 1
        ' folder give 25 per item. Folders add nothing to this call's tally, and each subfolder
        ' restarts the count in its own call.
        Dim itemcount As Double = 100 / (files.Length + folders.Length)
        Dim backupfileprogress As Double = 0
        If Not Directory.Exists(destination) Then
            Directory.CreateDirectory(destination)
        End If
        'Enumerate all files and copy them to the new folder
        For Each file As System.IO.FileInfo In files
            Dim filename = file.Name
            If Not fileExclusions Is Nothing Then
                If fileExclusions.Contains(filename) Then
                    Continue For
                End If
            End If
            Dim file_destination As String = destination & "\" & filename
            UpdateProgress(-1, -1, "", "", "(" & taskName & " )" & "Copying File:  " & file.FullName & " to " & file_destination)
            file.CopyTo(file_destination, True)
            backupfileprogress = backupfileprogress + itemcount
            ' The Double is converted to Integer on this call, so 33.33 shows as 33.
            UpdateProgress(-1, backupfileprogress, "", "", "")
        Next
        If Not folders Is Nothing Then
            'Enumerate each directory in the folder and recursively call this function to allow for subfolders.
            For Each folder As System.IO.DirectoryInfo In folders
                Dim foldername = folder.Name
                If Not fileExclusions Is Nothing Then
                    If fileExclusions.Contains(foldername) Then
                        Continue For
                    End If
                End If
                Dim dir_destination As String = destination & "\" & foldername

                ' The recursive call passes the same exclusions, so an excluded name such as
                ' Backups is skipped at any depth.
                CopyDirToDir(folder.FullName, dir_destination, taskName, fileExclusions)
            Next
        End If
        Return returnvalue
    End Function
    ''' <summary>
    ''' Copies the folder made by BackUp back over the application folder. RollbackFolder must
    ''' already be set.
    ''' </summary>
    Private Function RollbackUpdate()
        Dim clist As New List(Of String)
        clist.Add("Thumbs.db")
        Try
            CopyDirToDir(RollbackFolder, MainAppstartPath, "ROLLBACK", clist)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Keeps the first BackupSetsToKeep folders under Backups, in the order produced by sorting
    ''' with clsCompareDirectoryInfo and then reversing, and deletes the rest with their contents.
    ''' Creating the folder first means an absent Backups folder gives zero sets instead of an
    ''' exception.
    ''' </summary>
    Private Function ClearBackUpsets()
        Try
            Dim backupfolderpath As String = MainAppstartPath & "\Backups\"
            If Not Directory.Exists(backupfolderpath) Then
                Directory.CreateDirectory(backupfolderpath)
            End If
            Dim di As DirectoryInfo = New DirectoryInfo(backupfolderpath)
            Dim dirs As IEnumerable(Of DirectoryInfo) = di.GetDirectories()
            ' dirs still holds the array returned by GetDirectories, so Array.Sort sorts it in
            ' place.
            Array.Sort(dirs, New clsCompareDirectoryInfo())
            dirs = dirs.Reverse
            If Not dirs Is Nothing Then
                Dim dircount As Integer = 0
                For Each diTemp As DirectoryInfo In dirs
                    ' For example, with BackupSetsToKeep at 1 and three sets, index 0 is kept and
                    ' indexes 1 and 2 are deleted.
                    If dircount >= BackupSetsToKeep Then
                        UpdateProgress(-1, -1, "", "", "CLEAR Set: Delete Diectory: " & diTemp.FullName)
                        My.Computer.FileSystem.DeleteDirectory(diTemp.FullName, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If
                    dircount = dircount + 1
                Next
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the application folder into Backups\package plus a timestamp. It leaves out the
    ''' update's working files and the Backups folder, which would otherwise be copied into itself.
    ''' </summary>
    Private Function BackUp() As Boolean
        Try
            Dim clist As New List(Of String)
            clist.Add("Thumbs.db")
            clist.Add("package.zip")
            clist.Add("package")
            clist.Add("LorvoLia.zip")
            clist.Add("LorvoLia")
            clist.Add("Backups")
            ' The timestamp format uses no characters that are invalid in folder names, and it
            ' sorts chronologically as text.
            Dim dirname = "package" & Date.Now.ToString("yyyy-MM-dd HH-mm-ss")
            Dim backupfolderpath As String = MainAppstartPath & "\Backups\" & dirname
            ' Set before the copy, so the path is recorded even if the copy throws partway. In
            ' that case BackUp returns False and no commit follows.
            RollbackFolder = backupfolderpath

            CopyDirToDir(MainAppstartPath, backupfolderpath, "BACKUP", clist)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "Unzip File"

    ''' <summary>
    ''' Extracts DownloadPath plus filename into a folder named by the part of filename before its
    ''' first dot. Any exception makes it return False.
    ''' </summary>
    Private Function UnZip(ByVal filename As String, ByVal DownloadPath As String) As Boolean
        Try
            ' Make a new directory to extract to.
            Dim extractTo As String = DownloadPath & Split(filename, ".")(0)
            If Not Directory.Exists(extractTo) Then
                Directory.CreateDirectory(extractTo)
            End If
            ' Extract the zip archive into the directory we just made.
            Dim fz As New FastZip()
            fz.ExtractZip(DownloadPath & filename, extractTo, "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Removes the extracted package folder and leaves the downloaded zip in place. A failed delete
    ''' makes it return False.
    ''' </summary>
    Private Function CleanHouse()
        Try
            UpdateProgress(-1, -1, "", "", "CLEAN HOUSE: DELETE Diectory: package")
            My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\package", FileIO.DeleteDirectoryOption.DeleteAllContents)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If restartProgram Then
            ' The relaunch arguments are the updater's path and RemotePath, separated by pipes,
            ' followed by this process's own command-line text from Command().
            Dim commandline = Application.ExecutablePath & "|" & RemotePath & "|" & Command()
            Process.Start(MainAppstartPath & "\" & MainEXE, commandline)
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Toggles the details grid and grows or shrinks the form by the same 267 pixels used at load,
    ''' so the form height and grid visibility stay in step.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        If dgvDetails.Visible Then
            Me.Height = Me.Height - 267
            dgvDetails.Visible = False
        Else
            Me.Height = Me.Height + 267
            dgvDetails.Visible = True
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Relaunches only once the update has finished. Before that, the tick is read at the end of
    ''' OnDownloadComplete instead.
    ''' </summary>
    Private Sub cbOpenApp_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbOpenApp.ToggleStateChanged
        If cbOpenApp.Checked And FinishedStatus Then
            OpenAppNow()
        End If
    End Sub
    ''' <summary>
    ''' Called from the worker thread at the end of an update, or from the UI. It replaces
    ''' backslashes in the path with the platform separator, starts the main program, then closes
    ''' the updater through MEClose.
    ''' </summary>
    Private Sub OpenAppNow()
        Dim commandline = Application.ExecutablePath & "|" & RemotePath & "|" & Command()
        Process.Start((MainAppstartPath & "\" & MainEXE).Replace("\", Path.DirectorySeparatorChar), commandline)
        MEClose()
    End Sub

End Class
