' Shared state and file handling for a folder backup tool: constant paths name the text files that
' hold file-type rules, the backup log, the schedule and the search folders, and public module
' fields carry their parsed contents between forms. main reads registry values at startup and
' shows a licence dialog, a trial form or the main menu. LoadExtensions fills InputTable and
' Load_Folders_To_Search fills ConfigTable; the stats, size and backup routines read both tables
' and the tree routines read ConfigTable, so those loads must run first. Run_Backup appends
' opening and closing records to the log, which formatbackupdetails and Load_Last_Backup_Date
' later parse. Update_Config and Update_Folder_Search rewrite their files after moving the
' previous copy to its .backup path.
Imports System.IO
Imports System.Enum
Imports System.Runtime.InteropServices
Module EDCommon
    ''' <summary>
    ''' Working data files, each read line by line; all but the folders file hold fields split by
    ''' ';'.
    ''' </summary>
    Public Const TypesOfFiles As String = "c:\quaroDex\TypesOfFiles.txt"
    Public Const BackupLog As String = "c:\quaroDex\BackupLog.txt"
    Public Const BackupSchedule As String = "c:\quaroDex\BackupSchedule.txt"
    Public Const StartSearch As String = "c:\quaroDex\StartSearch.txt"
    Public Const FoldersToSearch As String = "c:\quaroDex\FoldersToSearch.txt"
    'Backup files
    Public Const TypesOfFilesBackup As String = "c:\quaroDex\TypesOfFiles.backup"
    Public Const BackupLogBackup As String = "c:\quaroDex\BackupLog.backup"
    Public Const BackupScheduleBackup As String = "c:\quaroDex\BackupSchedule.backup"

    Public Const StartSearchBackup As String = "c:\quaroDex\StartSearch.backup"
    Public Const FoldersToSearchBackup As String = "c:\quaroDex\FoldersToSearch.backup"

    'basic variables
    Public InputTable(10) As Object
    ''' <summary>
    ''' Folders to back up, one full path per entry. Load_Folders_To_Search trims it to the entries
    ''' read. Most loops run to UBound, so the array's size, not NumConfigEntries, decides how many
    ''' entries they walk; Run_Backup is the exception and stops at NumConfigEntries - 1.
    ''' </summary>
    Public ConfigTable(1000) As String
    ''' <summary>
    ''' Set only by CalcCurrentBackupData: total size in MB (bytes / 1024 / 1000) and file count of
    ''' what a backup would take now.
    ''' </summary>
    Public CurrBackupSize As Double = 0
    Public CurrBackupNumFiles As Double = 0
    Public LoadingExtensions As Boolean = True
    Public LoadingOptions As Boolean = True
    Public LoadSchedule As Boolean = False
    ''' <summary>
    ''' Main form, created with the module; main shows it or starts it hidden and minimised,
    ''' depending on StartMode.
    ''' </summary>
    Public feDmenu As New Edmenu()
    ''' <summary>
    ''' Filled by Load_Last_Backup_Date from the log's last '3' record; Run_Backup numbers each new
    ''' archive as LastBackupNumber + 1.
    ''' </summary>
    Public LastBackup As Date
    Public LastBackupSize As String
    Public LastBackupNumFiles As String
    Public LastBackupNumber As Integer
    ''' <summary>
    ''' Schedule values, read by Load_Schedule in file order and written back by Update_Config in
    ''' the same order.
    ''' </summary>
    Public FirstBackup As Date
    Public NextBackup As Date
    Public bkupFreq As String
    Public DailyWeekly As String
    Public bkupTime As String
    Public Interval As Integer
    Public Reminder As Integer
    Public AutoBackup As String
    Public BackupDir As String
    Public CurrBackupFile As String
    ''' <summary>
    ''' Set by Load_Folder_Search: SearchType names a special folder or 'Custom search',
    ''' StartSearchFolder is the folder itself, and ModSearchFolder is its parent.
    ''' Update_Folder_Search saves the first two.
    ''' </summary>
    Public SearchType As String
    Public StartSearchFolder As String
    Public ModSearchFolder As String
    ''' <summary>
    ''' Totals for each InputTable row, at the same index. They are not sized here, so they must be
    ''' dimensioned to at least InputTable's upper bound before GetFileStats writes to them.
    ''' </summary>
    Public FileSize() As Double
    Public NumFiles() As Integer
    Public StatsNeedUpdating As Boolean
    Public UpdateFolderTree As Boolean
    Public NumConfigEntries As Integer
    Public BackupType As String
    Public BackupStatus As String
    Public EndOfTrial As Boolean
    ''' <summary>
    ''' Trial start date that main reads from the registry.
    ''' </summary>
    Public keyValue2 As Date
    Private mobNotifyIcon As NotifyIcon
    Private WithEvents mobContextMenu As ContextMenuStrip
    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer
    ''' <summary>
    ''' The last command-line argument replaces this value; 'Manual' makes the main form visible,
    ''' and any other value starts it hidden and minimised.
    ''' </summary>
    Public StartMode As String = "Auto"
    Public Structure HeaderRecord
        Public HR_RecType As Char
        Public HR_date_time As Date
        Public HR_Control_Number As Integer
        Public HR_Backup_Dir As String
    End Structure

    Delegate Function displaybackupfile(ByVal filename) As Integer
    ''' <summary>
    ''' Startup path. When the registry marks the install as downloaded, a second install with
    ''' 'DupCheck' already 'Yes' is stopped. Otherwise the licence dialog must be accepted; trial
    ''' values are then written and 'Downloaded' is reset to 'No', so the dialog shows only once.
    ''' The 'Version' value then picks the trial form or the main menu.
    ''' </summary>
    Public Sub main()
        Dim download As Boolean = False
        ' Each argument overwrites StartMode, so only the last one counts; with no arguments it
        ' stays 'Auto'.
        For Each argument As String In My.Application.CommandLineArgs
            StartMode = argument
        Next
        ' GetProcessesByName also returns this process, so an upper bound above 0 means at least
        ' two processes of that name exist. In that case only the registry 'Running' value is set
        ' and no form is started.
        If UBound(System.Diagnostics.Process.GetProcessesByName("QuaroDex")) > 0 Then
            MsgBox("QuaroDex Backup is already running on this Computer, Click 'OK' to use that version. It may Take a Couple of Seconds.")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Running", "Yes")
        Else
            Try
                Dim dupcheck As String
                ' A missing key or value never equals 'Yes', so such an install skips the licence
                ' step entirely.
                dupcheck = CType(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", _
                                   "Downloaded", ""), String)
                If dupcheck = "Yes" Then
                    dupcheck = CType(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", _
                                      "DupCheck", ""), String)
                    If dupcheck = "Yes" Then
                        MsgBox("You cannot Download a 2nd Trial Version!!!!")
                        Exit Sub
                    End If
                    Dim fLicense As Form = New eDEULA
                    ' Cancelling the dialog ends startup before any registry value is written.
                    If fLicense.ShowDialog() = DialogResult.OK Then
                        Dim keysub As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\quaroDex\Backup 3.0")
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Version", "Trial")
                        ' Stored with the 'g' format; main reads it back further on and converts
                        ' it to a Date to measure the trial period.
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Start Date", Now.ToString("g"))
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Last Backup Dir", My.Computer.FileSystem.SpecialDirectories.Desktop)
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Last Start", "")
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "DupCheck", "Yes")
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Downloaded", "No")

                    Else
                        Exit Sub
                    End If
                End If
            Finally
                My.Computer.Registry.CurrentUser.Close()
            End Try
            Dim versiontype As String
            ' 'None' when no Version value exists; anything other than 'Trial' leads to the main
            ' menu.
            versiontype = CType(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", _
                              "Version", "None"), String)
            ' Converted with CType, so the stored text must parse as a date in the current
            ' culture.
            keyValue2 = CType(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", _
                              "Start Date", "None"), Date)
            Dim trialForm As New eDTrial
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Running", "No")

            If versiontype = "Trial" Then
                ' The trial ends strictly after 30 days: started on day 0 at noon, it is still
                ' running at day 30 noon and ended one second later.
                If Now > keyValue2.AddDays(30) Then
                    EndOfTrial = True
                Else
                    EndOfTrial = False
                End If
                ' EndOfTrial is set before this call, and Run blocks until the trial form closes.
                Application.Run(trialForm)
            Else
                If StartMode = "Manual" Then
                    feDmenu.Visible = True
                Else
                    feDmenu.Visible = False
                    feDmenu.WindowState = FormWindowState.Minimized
                End If
                Application.Run(feDmenu)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Finds the first process whose name matches, ignoring case, activates it and shows a message.
    ''' It then restores and foregrounds that process's main window and ends this program with End.
    ''' With no match, or a match with no main window, it just returns and this program keeps
    ''' running.
    ''' </summary>
    Public Sub ActivatePrevInstance(ByVal argStrAppToFind As String)
        Dim proc As Process
        Dim ws As IntPtr
        Dim openedWS As Integer
        For Each proc In Process.GetProcesses
            If UCase(proc.ProcessName) = UCase("quarodex") Then
                AppActivate(proc.Id)
                MsgBox("Another instance of " & argStrAppToFind & " is already running on this machine. You cannot " & _
                "run TWO instances at a time. Please use the other instance.")
                ws = proc.MainWindowHandle
                Exit For
            End If
        Next
        ' ws is still IntPtr.Zero when nothing matched or the matched process has no main window.
        If ws = IntPtr.Zero Then Exit Sub
        'Load in mimimized state to avoid getting focus and restore back after setting foreground
        openedWS = OpenIcon(ws)
        openedWS = SetForegroundWindow(ws)
        End
    End Sub
    Public Sub CreateMenu()

    End Sub
    Private Sub restore_click(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        MsgBox("Click on dynammic control")
    End Sub
    ''' <summary>
    ''' Appends one InputTable row for each line of the file-types file, each row being the line
    ''' split on ';'. Other routines read field 1 as the 'yes' selection flag, and fields 2 onward
    ''' as extensions without the dot or 'ALL'. InpRecNum is the first index to fill and comes back
    ''' as the next free index: starting at 0 with three lines, rows 0 to 2 are filled, 3 is
    ''' returned and InputTable is trimmed to bound 2.
    ''' </summary>
    Public Sub LoadExtensions(ByRef InpRecNum As Integer)
        Dim splitseparator(0) As Char : splitseparator(0) = ";"
        Dim fs As FileStream
        Dim records() As String
        Try
            fs = New FileStream(TypesOfFiles, FileMode.Open, FileAccess.Read)
            Dim sr As New StreamReader(fs)
            Dim sreadrect As String = sr.ReadLine()
            ' A VB string compared with Nothing equals "", so reading also stops at the first
            ' blank line.
            While sreadrect <> Nothing
                records = sreadrect.Split(splitseparator)
                ReDim Preserve InputTable(InpRecNum)
                InputTable(InpRecNum) = records
                sreadrect = sr.ReadLine()
                InpRecNum += 1
            End While
            ' When no line is read from index 0, this becomes ReDim to -1, which leaves an empty
            ' array.
            ReDim Preserve InputTable(InpRecNum - 1)
            sr.Close()
            fs.Close()
        Catch e As UnauthorizedAccessException
            MsgBox("You do not have the correct Access authority to the File Types folder/file")
        Catch e As DirectoryNotFoundException
            MsgBox("File Types file Directory Cannot be Found ")
        Catch e As FileNotFoundException
            MsgBox("File Types file Cannot be Found")
        Catch e As Exception
            MsgBox("Error Accesing File Types file - " & e.Message)
        Finally
            ' fs is Nothing when the open itself failed, so only an opened stream is closed here.
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the whole log and keeps values from the last '3' record. Its fields are file count,
    ''' completion time, size text and backup number. A '3' record with only three fields updates
    ''' the date and count but keeps the size and number from an earlier record.
    ''' </summary>
    Public Sub Load_Last_Backup_Date()
        Dim splitseparator(0) As Char : splitseparator(0) = ";"
        Dim fs As FileStream
        Dim records() As String
        Try
            If File.Exists(BackupLog) = False Then
                MsgBox("Cannot Find QuaroDex log file ")
                Exit Sub
            End If
            fs = New FileStream(BackupLog, FileMode.Open, FileAccess.Read)
            Dim sr As New StreamReader(fs)
            Dim sreadrect As String = sr.ReadLine()
            While sreadrect <> Nothing
                records = sreadrect.Split(splitseparator)
                If records(0) = "3" Then
                    LastBackup = CType(records(2), Date)
                    LastBackupNumFiles = records(1)
                    ' Size and number are read only when the record has more than three fields.
                    If UBound(records) > 2 Then
                        LastBackupSize = records(3)
                        LastBackupNumber = CType(records(4), Integer)
                    End If
                End If
                sreadrect = sr.ReadLine()
            End While
            sr.Close()
            fs.Close()

        Catch e As UnauthorizedAccessException
            MsgBox("You do not have the correct Access authority to the QuaroDex log folder/file")
        Catch e As DirectoryNotFoundException
            MsgBox("QuaroDex log file Directory Cannot be Found ")
        Catch e As FileNotFoundException
            MsgBox("QuaroDex log file Cannot be Found")
        Catch e As Exception
            MsgBox("Error Accesing QuaroDex log file - " & e.Message)
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads only the first line. Its eight ';' fields are auto flag, daily/weekly, time, interval,
    ''' reminder, first backup, next backup and backup folder, the order Update_Config writes. An
    ''' empty interval or reminder becomes 0, and an empty date leaves its field unchanged. A line
    ''' with fewer fields raises an error that the general handler reports, after some fields may
    ''' already be set.
    ''' </summary>
    Public Sub Load_Schedule()
        Dim splitseparator(0) As Char : splitseparator(0) = ";"
        Dim fs As FileStream
        Dim records() As String
        Try
            If File.Exists(BackupSchedule) = False Then
                MsgBox("Cannot Find QuaroDex Schedule file")
                Exit Sub
            End If
            fs = New FileStream(BackupSchedule, FileMode.Open, FileAccess.Read)
            Dim sr As New StreamReader(fs)
            Dim sreadrect As String = sr.ReadLine()
            ' A blank first line is treated like an empty file.
            If sreadrect = Nothing Then
                MsgBox("No Data Found in Schedule file")
                Exit Sub
            End If
            records = sreadrect.Split(splitseparator)
            AutoBackup = records(0)
            DailyWeekly = records(1)
            bkupTime = records(2)
            If records(3) = "" Then
                Interval = 0
            Else
                Interval = CType(records(3), Integer)
            End If
            If records(4) = "" Then
                Reminder = 0
            Else
                Reminder = CType(records(4), Integer)
            End If
            If records(5) <> "" Then
                FirstBackup = CType(records(5), Date)
            End If
            If records(6) <> "" Then
                NextBackup = CType(records(6), Date)
            End If
            BackupDir = records(7)
            sr.Close()
            fs.Close()

        Catch e As UnauthorizedAccessException
            MsgBox("You do not have the correct Access authority to the Schedule folder/file")
        Catch e As DirectoryNotFoundException
            MsgBox("Schedule file Directory Cannot be Found ")
        Catch e As FileNotFoundException
            MsgBox("Schedule file Cannot be Found")
        Catch e As Exception
            MsgBox("Error Accesing QuaroDex Schedule file - " & e.Message)
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Saves the schedule as one line. The current file is first moved to the .backup path,
    ''' replacing any older backup, and then a new file is created. Only an AutoBackup of exactly
    ''' 'yes' (case matters) writes every field: interval and reminder are padded to four digits, so
    ''' 15 becomes '0015', and the first backup is written as a date only. Any other value writes
    ''' the flag and seven empty fields. No error is caught here, so file failures reach the caller.
    ''' </summary>
    Public Sub Update_Config()
        Dim line As String
        If My.Computer.FileSystem.FileExists(BackupSchedule) Then
            If My.Computer.FileSystem.FileExists(BackupScheduleBackup) Then
                System.IO.File.Delete(BackupScheduleBackup)
            End If
            System.IO.File.Move(BackupSchedule, BackupScheduleBackup)
        End If
        Dim fs As New FileStream(BackupSchedule, FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs)
        If AutoBackup = "yes" Then
            line = AutoBackup & ";" & DailyWeekly & ";" & bkupTime & ";" & _
                Interval.ToString("0000") & ";" & Reminder.ToString("0000") & ";" & _
                CType(FirstBackup.Date, String) & ";" & _
                NextBackup.ToString & ";" & BackupDir
        Else
            line = AutoBackup & ";;;;;;;"

        End If
        sw.WriteLine(line)
        sw.Close()
        fs.Close()
    End Sub
    ''' <summary>
    ''' Sets the search type and folder from the first line, 'type;path'. A missing file gives type
    ''' '2', and a blank first line gives 'My Documents'; both use the My Documents folder. 'Custom
    ''' search' uses the saved path. The music and photo types map to their special folders, and any
    ''' other value maps to My Documents.
    ''' </summary>
    Public Sub Load_Folder_Search()
        Dim splitseparator(0) As Char : splitseparator(0) = ";"
        Dim fs As FileStream
        Dim records() As String
        Try
            If File.Exists(StartSearch) = False Then
                MsgBox("Cannot Find QuaroDex Folder Search file")
                SearchType = "2"
                StartSearchFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                ' ModSearchFolder is the parent of the start folder, cut at the last directory
                ' separator, so "C:\Data\Docs" gives "C:\Data". A path with no separator makes
                ' Substring throw, and the general handler reports it.
                ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))
                Exit Sub
            End If
            fs = New FileStream(StartSearch, FileMode.Open, FileAccess.Read)
            Dim sr As New StreamReader(fs)
            Dim sreadrect As String = sr.ReadLine()
            If sreadrect = Nothing Then
                SearchType = "My Documents"
                StartSearchFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))
                Exit Sub
            End If
            records = sreadrect.Split(splitseparator)
            SearchType = records(0)
            Select Case SearchType
                Case "Custom search"
                    ' The custom path is the second field, so a line without ';' raises an error
                    ' that the general handler reports.
                    StartSearchFolder = records(1)
                    ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))
                Case "My Documents"
                    StartSearchFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))
                Case "My Music"
                    StartSearchFolder = My.Computer.FileSystem.SpecialDirectories.MyMusic
                    ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))
                Case "My Photos"
                    StartSearchFolder = My.Computer.FileSystem.SpecialDirectories.MyPictures
                    ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))
                Case Else
                    StartSearchFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))
            End Select
            sr.Close()
            fs.Close()

        Catch e As UnauthorizedAccessException
            MsgBox("You do not have the correct Access authority to the Start Search folder/file")
        Catch e As DirectoryNotFoundException
            MsgBox("Start Search file Directory Cannot be Found ")
        Catch e As FileNotFoundException
            MsgBox("Start Search file Cannot be Found")
        Catch e As Exception
            MsgBox("Error Accesing QuaroDex Start Search file - " & e.Message)
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes 'type;folder' on one line, the format Load_Folder_Search reads. The previous file
    ''' first goes to its .backup path, replacing any older copy.
    ''' </summary>
    Public Sub Update_Folder_Search()
        If My.Computer.FileSystem.FileExists(StartSearch) Then
            If My.Computer.FileSystem.FileExists(StartSearchBackup) Then
                System.IO.File.Delete(StartSearchBackup)
            End If
            System.IO.File.Move(StartSearch, StartSearchBackup)
        End If
        Dim fs As New FileStream(StartSearch, FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs)
        Dim line As String = SearchType & ";" & StartSearchFolder
        sw.WriteLine(line)
        sw.Close()
        fs.Close()
    End Sub
    ''' <summary>
    ''' Replaces ConfigTable with the lines of the folders file and sets NumConfigEntries to their
    ''' count. If the file cannot be opened, a message is shown and both keep their previous
    ''' contents, because the count is reset only after the open succeeds. Reading stops at the
    ''' first blank line.
    ''' </summary>
    Public Sub Load_Folders_To_Search()
        Dim fs As FileStream
        Try
            fs = New FileStream(FoldersToSearch, FileMode.Open, FileAccess.Read)
            Dim sr As New StreamReader(fs)
            ' One saved folder a line, as WriteChecked writes them. The table is trimmed to the
            ' entries read, as Button1_Click trims it, so an empty file leaves an empty table.
            NumConfigEntries = 0
            Dim sreadrect As String = sr.ReadLine()
            While sreadrect <> Nothing
                ReDim Preserve ConfigTable(NumConfigEntries)
                ConfigTable(NumConfigEntries) = sreadrect
                NumConfigEntries += 1
                sreadrect = sr.ReadLine()
            End While
            ReDim Preserve ConfigTable(NumConfigEntries - 1)
            sr.Close()
            fs.Close()
        Catch e As UnauthorizedAccessException
            MsgBox("You do not have the correct Access authority to the Folders To Search folder/file")
        Catch e As DirectoryNotFoundException
            MsgBox("Folders To Search file Directory Cannot be Found ")
        Catch e As FileNotFoundException
            MsgBox("Folders To Search file Cannot be Found")
        Catch e As Exception
            MsgBox("Error Accesing QuaroDex Folders To Search file - " & e.Message)
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' For each InputTable row, totals the files directly inside each ConfigTable folder that the
    ''' row matches, into NumFiles and FileSize at the same index. The 'yes' flag is ignored here,
    ''' and subfolders are not entered. A file is counted once for each entry in a row that matches
    ''' it, so a row listing 'ALL' and 'txt' counts a .txt file twice.
    ''' </summary>
    Public Sub GetFileStats(ByRef NumConfigEntries As Integer)
        Dim x, i, j, z As Integer
        z = 0

        For x = z To UBound(InputTable)
            FileSize(x) = 0
            NumFiles(x) = 0
        Next
        ' Only whether the ByRef count is above zero matters; the folders walked are all
        ' ConfigTable entries up to its bound.
        If NumConfigEntries > 0 Then
            For i = 0 To UBound(ConfigTable)
                Dim dirInfo As New DirectoryInfo(ConfigTable(i))
                ' Each folder has its own Try: an unreadable folder is reported, a missing one is
                ' skipped silently, and the loop goes on with the next folder.
                Try
                    For Each fileInfo As FileInfo In dirInfo.GetFiles("*.*")
                        For j = 0 To UBound(InputTable)
                            For x = 2 To UBound(InputTable(j))
                                ' 'ALL' is matched case-sensitively, while extensions are compared
                                ' without case after the dot is added.
                                If CStr(InputTable(j)(x)) = "ALL" Or fileInfo.Extension.ToUpper = "." & CStr(InputTable(j)(x)).ToUpper Then
                                    FileSize(j) += fileInfo.Length
                                    NumFiles(j) += 1
                                End If
                            Next
                        Next
                    Next
                Catch e As UnauthorizedAccessException
                    MsgBox("You do not have the correct Access authority to the Search folder/file")
                Catch e As DirectoryNotFoundException
                Catch e As FileNotFoundException
                Catch e As Exception
                    MsgBox("Error Accesing Search Folder - " & e.Message)
                End Try
            Next i
        End If
        StatsNeedUpdating = False
    End Sub
    ''' <summary>
    ''' Adds one root node for StartSearchFolder, defaulting to My Documents when unset, with its
    ''' whole folder tree below it built by ScanFolders. A node is ticked when its full path equals
    ''' a ConfigTable entry, ignoring case, and its Tag mirrors the tick as 'checked' or
    ''' 'unchecked'. Nothing is added when the folder does not exist.
    ''' </summary>
    Public Sub PopulateTreeView(ByRef TreeView As TreeView)
        Dim topLevelInfo As DirectoryInfo
        If StartSearchFolder Is Nothing Then StartSearchFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        topLevelInfo = New DirectoryInfo(StartSearchFolder)
        ' The root node's text is the folder's name only, so a node's FullPath reads like
        ' 'Docs\Sub' rather than a full disk path.
        TreeView.PathSeparator = IO.Path.DirectorySeparatorChar
        If topLevelInfo.Exists Then
            Dim TL As TreeNode = New TreeNode(topLevelInfo.Name)
            TL.Tag = "unchecked"
            ScanFolders(topLevelInfo.GetDirectories(), TL)
            TreeView.Nodes.Add(TL)
            Dim i As Integer
            For i = 0 To UBound(ConfigTable)

                If String.Compare(ConfigTable(i), StartSearchFolder, True) = 0 Then
                    TreeView.Nodes(0).Checked = True
                    TreeView.Nodes(0).Tag = "checked"
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds a node for each subfolder under nodeToAddTo, recursing depth first. A node is added
    ''' only after its own subfolders are read, so a folder whose listing throws is left out along
    ''' with its whole branch. Access errors are skipped silently; other errors show their message.
    ''' </summary>
    Public Sub ScanFolders(ByVal subDirs() As DirectoryInfo, ByVal nodeToAddTo As TreeNode)

        Dim aNode As TreeNode
        Dim subSubDirs() As DirectoryInfo
        Dim subDir As DirectoryInfo
        Dim i As Integer
        For Each subDir In subDirs
            aNode = New TreeNode(subDir.Name, 0, 0)
            aNode.Tag = "unchecked"
            aNode.Checked = False
            For i = 0 To UBound(ConfigTable)
                If String.Compare(ConfigTable(i), subDir.FullName, True) = 0 Then
                    aNode.Checked = True
                    aNode.Tag = "checked"
                    Exit For
                End If
            Next
            aNode.ImageKey = "folder"
            Try
                subSubDirs = subDir.GetDirectories()
                If subSubDirs.Length <> 0 Then
                    ScanFolders(subSubDirs, aNode)
                End If
                nodeToAddTo.Nodes.Add(aNode)

            Catch e As UnauthorizedAccessException
            Catch e As Exception
                MsgBox(e.Message)
            End Try
        Next


    End Sub
    ''' <summary>
    ''' Totals the files directly inside each ConfigTable folder that a 'yes' row selects, giving a
    ''' count and a size in MB: 2,048,000 bytes / 1024 / 1000 gives 2. A file is counted once for
    ''' each entry that matches it. Any error shows a message and returns with both totals left at
    ''' 0, as they are reset first.
    ''' </summary>
    Public Sub CalcCurrentBackupData()
        Dim tempsize As Double = 0
        Dim i, j As Integer
        Dim filecount As Integer = 0
        CurrBackupSize = 0 : CurrBackupNumFiles = 0
        Try
            For i = 0 To UBound(ConfigTable)
                Dim dirInfo As New DirectoryInfo(ConfigTable(i))
                For j = 0 To UBound(InputTable)
                    If InputTable(j)(1) = "yes" Then
                        For y As Integer = 2 To UBound(InputTable(j))
                            ' For an 'ALL' entry, every file in the folder is counted. Setting y
                            ' and j to 9999 ends both the entry loop and the row loop for this
                            ' folder once any file is seen, so later rows add nothing for it. In
                            ' an empty folder the loops go on as usual.
                            If InputTable(j)(y) = "ALL" Then
                                For Each fileInfo As FileInfo In dirInfo.GetFiles("*.*")
                                    filecount += 1
                                    tempsize += fileInfo.Length
                                    y = 9999
                                    j = 9999
                                Next
                            Else
                                ' Extensions are compared without regard to case, as GetFileStats does.
                                For Each fileInfo As FileInfo In dirInfo.GetFiles("*.*")
                                    If fileInfo.Extension.ToUpper = "." & CStr(InputTable(j)(y)).ToUpper Then
                                        filecount += 1
                                        tempsize += fileInfo.Length
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            Next i
        Catch e As UnauthorizedAccessException
            MsgBox("You do not have the correct Access authority to the folder/file - Process Terminated")
            Exit Sub
        Catch e As DirectoryNotFoundException
            MsgBox("Directory Cannot be Found - Process Terminated")
            Exit Sub
        Catch e As FileNotFoundException
            MsgBox("File Cannot be Found - Process Terminated")
            Exit Sub
        Catch e As Exception
            MsgBox(e.Message)
            Exit Sub
        End Try
        tempsize = tempsize / 1024
        tempsize = tempsize / 1000
        CurrBackupSize = tempsize
        CurrBackupNumFiles = filecount
    End Sub
    ''' <summary>
    ''' Reads the log and appends one ListView row per backup, after setting the widths of six
    ''' columns, so the control must already have at least six. Fields from a '1' record carry over
    ''' to the '3' or '9' that follows. A '3' or '9' with no open '1' before it adds another row
    ''' with the previous backup's fields.
    ''' </summary>
    Public Sub formatbackupdetails(ByRef ListView1 As ListView)
        Dim backupsize As String
        Dim NumFilesBackedUp As String
        Dim BackupFlag As Boolean = False
        Dim BackupDateTime As String
        Dim ControlNum As String
        Dim BackupFile As String
        Dim BackupType As String
        Dim splitseparator(0) As Char : splitseparator(0) = ";"
        Dim fs As FileStream
        Dim records() As String
        Dim imagelistindex As Integer
        Try
            fs = New FileStream(BackupLog, FileMode.Open, FileAccess.Read)
            Dim sr As New StreamReader(fs)

            ListView1.Columns(0).Width = 130
            ListView1.Columns(1).Width = 80
            ListView1.Columns(2).Width = 75
            ListView1.Columns(3).Width = 260
            ListView1.Columns(4).Width = 60
            ListView1.Columns(5).Width = 90
            Dim sreadrect As String = sr.ReadLine()
            While sreadrect <> Nothing
                records = sreadrect.Split(splitseparator)
                ' In the log, a "1" record opens a backup. A "3" record closes it with a file count
                ' and size and shows image 1. A "9" record closes it without them and shows image
                ' 0. A "1" still open when the next "1" arrives, or at end of file, is listed with
                ' blank file count and size.
                Select Case records(0)
                    Case "1"
                        If BackupFlag = True Then
                            NumFilesBackedUp = "" : backupsize = "" : imagelistindex = 0
                            CreateListViewEntry(ListView1, imagelistindex, BackupDateTime, ControlNum, NumFilesBackedUp, backupsize, BackupType, BackupFile)
                            BackupFlag = False
                        End If
                        BackupFlag = True
                        ' The backup number is reformatted with thousands separators, so 12345
                        ' shows as "12,345". A non-numeric number raises an error that stops
                        ' reading the rest of the log.
                        BackupDateTime = records(1) : ControlNum = CType(records(2), Integer).ToString("###,##0") : BackupFile = records(3) : BackupType = records(4)
                    Case "3"
                        NumFilesBackedUp = records(1)
                        backupsize = records(3)
                        imagelistindex = 1
                        CreateListViewEntry(ListView1, imagelistindex, BackupDateTime, ControlNum, NumFilesBackedUp, backupsize, BackupType, BackupFile)
                        BackupFlag = False
                    Case "9"
                        NumFilesBackedUp = "" : backupsize = ""
                        imagelistindex = 0
                        CreateListViewEntry(ListView1, imagelistindex, BackupDateTime, ControlNum, NumFilesBackedUp, backupsize, BackupType, BackupFile)
                        BackupFlag = False
                End Select
                sreadrect = sr.ReadLine()
            End While
            If BackupFlag = True Then
                NumFilesBackedUp = "" : backupsize = ""
                imagelistindex = 0
                CreateListViewEntry(ListView1, imagelistindex, BackupDateTime, ControlNum, NumFilesBackedUp, backupsize, BackupType, BackupFile)
            End If
            sr.Close()
            fs.Close()

        Catch e As UnauthorizedAccessException
            MsgBox("You do not have the correct Access authority to the Log folder/file")
        Catch e As DirectoryNotFoundException
            MsgBox("Log File Directory Cannot be Found ")
        Catch e As FileNotFoundException
            MsgBox("Log File Cannot be Found")
        Catch e As Exception
            MsgBox("Error Accesing Log File - " & e.Message)
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Zips the selected files into a new archive in BackupFolder and logs the run. The number is
    ''' LastBackupNumber + 1, so Load_Last_Backup_Date must have run for numbering to continue. Only
    ''' a '3' record advances LastBackupNumber, so after a run that does not complete, the next run
    ''' uses the same number. BackupStatus reports the outcome to callers.
    ''' </summary>
    Public Sub Run_Backup(ByVal BackupFolder As String)
        Dim BackupNumber As Integer = LastBackupNumber + 1
        Dim FilesToBackup As New List(Of FileInfo)
        Dim tempsize As Double = 0
        Dim i As Integer
        ' The name is the prefix text, the number and the start time as yyyyMMdd HHmmss, so backup
        ' 8 gets '... Backup 8 ' followed by that timestamp and '.zip'.
        CurrBackupFile = Path.Combine(BackupFolder, "QuaroDex Backup " & BackupNumber & " " & Now.ToString("yyyyMMdd HHmmss") & ".zip")
        ' The "1" record opens the backup; a "3" record closes it when it completes, a "9" when not.
        Write_Log("1;" & Now.ToString("g") & ";" & BackupNumber & ";" & CurrBackupFile & ";" & BackupType)
        ' Set before the Try: a missing folder, no selected files or any error leaves this text,
        ' which adds the '9' record below.
        BackupStatus = "Backup NOT Completed"
        Try
            If Directory.Exists(BackupFolder) = False Then
                MsgBox("Backup Folder " & BackupFolder & " Cannot be Found - Please Select Another Folder")
            Else
                ' Each file directly in a selected folder is taken once, when a "yes" row lists
                ' its extension or "ALL".
                For i = 0 To NumConfigEntries - 1
                    Dim dirInfo As New DirectoryInfo(ConfigTable(i))
                    If dirInfo.Exists Then
                        For Each fileInfo As FileInfo In dirInfo.GetFiles("*.*")
                            If IsSelectedType(fileInfo.Extension) Then FilesToBackup.Add(fileInfo)
                        Next
                    End If
                Next i
                If FilesToBackup.Count = 0 Then
                    MsgBox("No Files Have Been Selected - Please Select the Folders and Types of Files to Backup")
                Else
                    ' Each file is stored under its full path less the root
                    Using zip As ZipArchive = ZipFile.Open(CurrBackupFile, ZipArchiveMode.Create)
                        For Each fileInfo As FileInfo In FilesToBackup
                            ' For example, C:\Data\a.txt is stored as Data\a.txt.
                            zip.CreateEntryFromFile(fileInfo.FullName, fileInfo.FullName.Substring(Path.GetPathRoot(fileInfo.FullName).Length))
                            tempsize += fileInfo.Length
                        Next
                    End Using
                    ' Bytes to MB as CalcCurrentBackupData counts them
                    tempsize = tempsize / 1024 / 1000
                    ' Fields are count, time, size text with ' MB', then number: the positions
                    ' that Load_Last_Backup_Date and formatbackupdetails read.
                    Write_Log("3;" & FilesToBackup.Count & ";" & Now.ToString("g") & ";" & tempsize.ToString("#,##0.00 MB") & ";" & BackupNumber)
                    BackupStatus = "Backup Completed - " & FilesToBackup.Count & " Files, " & tempsize.ToString("#,##0.00 MB") & " Backed Up"
                End If
            End If
        Catch e As Exception
            MsgBox("Error During Backup - " & e.Message)
        End Try
        If BackupStatus = "Backup NOT Completed" Then Write_Log("9;" & Now.ToString("g") & ";" & BackupNumber)
        ' Reloaded so LastBackup and LastBackupNumber reflect this run when it wrote a '3' record.
        Load_Last_Backup_Date()
    End Sub
    ''' <summary>
    ''' Returns True on the first 'yes' row that lists 'ALL' or this extension, compared without
    ''' case once the dot is added. A file with no extension has Extension "" and matches only
    ''' 'ALL'.
    ''' </summary>
    Private Function IsSelectedType(ByVal Extension As String) As Boolean
        Dim j, y As Integer
        For j = 0 To UBound(InputTable)
            If InputTable(j)(1) = "yes" Then
                For y = 2 To UBound(InputTable(j))
                    If InputTable(j)(y) = "ALL" Or Extension.ToUpper = "." & CStr(InputTable(j)(y)).ToUpper Then Return True
                Next
            End If
        Next
        Return False
    End Function
    Private Sub Write_Log(ByVal line As String)
        ' Opens in append mode, creating the log if it does not exist.
        Dim sw As New StreamWriter(BackupLog, True)
        sw.WriteLine(line)
        sw.Close()
    End Sub
    ''' <summary>
    ''' The item text is the date and time, followed by five subitems in this order: type, number,
    ''' archive path, file count, size. That order must match the ListView's columns. The ByRef
    ''' parameters are only read.
    ''' </summary>
    Private Sub CreateListViewEntry(ByRef listview1 As ListView, _
        ByRef imagelistindex As Integer, ByRef datetime As String, _
        ByRef ControlNum As String, ByRef NumFiles As String, _
        ByRef BackupSize As String, ByRef BackupType As String, _
        ByRef BackupFile As String)
        Dim lvi As New ListViewItem(datetime, imagelistindex)
        Dim subitems(4) As ListViewItem.ListViewSubItem
        subitems(0) = New ListViewItem.ListViewSubItem(lvi, BackupType)
        subitems(1) = New ListViewItem.ListViewSubItem(lvi, ControlNum)
        subitems(2) = New ListViewItem.ListViewSubItem(lvi, BackupFile)
        subitems(3) = New ListViewItem.ListViewSubItem(lvi, NumFiles)
        subitems(4) = New ListViewItem.ListViewSubItem(lvi, BackupSize)

        lvi.SubItems.AddRange(subitems)
        listview1.Items.Add(lvi)

    End Sub
End Module
