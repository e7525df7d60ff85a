' The backup routine (Run_Backup), its log lines and the menu's timer.
Public Class BackupTests
    ' A selection of one folder: its .doc files are listed by two "yes" rows, .jpg by a "no" row.
    Private Function SelectDocs() As String
        ' Four type rows are written. Two of the "yes" rows both list doc, so the test can check
        ' that a .doc file is archived only once even when two selected types name it. The jpg row
        ' is "no", so c.jpg must be left out.
        File.WriteAllLines(TypesOfFiles, {"All File Types;no;ALL", "Word Processing;yes;doc;txt", "Photos;no;jpg", "Letters;yes;doc"})
        ' Resizing InputTable clears the type table before LoadExtensions fills it again from the
        ' file written above.
        ReDim InputTable(10)
        LoadExtensions(0)
        Dim docs As String = MakeFolder("docs", "a.doc", "b.txt", "c.jpg")
        ' The archive is expected to hold only a.doc and b.txt, so d.doc in the subfolder must not
        ' be backed up for this ConfigTable entry.
        MakeFolder("docs/sub", "d.doc")
        ' NumConfigEntries tells the program how many ConfigTable entries to use, here just the
        ' docs folder.
        ConfigTable = {docs} : NumConfigEntries = 1
        Return docs
    End Function

    Private Function EntryName(ByVal file As String) As String
        ' Entry names are the full path with its root cut off. On a one-character root such as
        ' "/", "/tmp/x/docs/a.doc" becomes "tmp/x/docs/a.doc".
        Return file.Substring(Path.GetPathRoot(file).Length)
    End Function

    <Fact>
    Public Sub BackupArchivesTheSelectedFilesOnceAndLogsIt()
        NewWorkingFolder()
        ' The seeded log holds backup 4, made of a type 1 start line and a type 3 completion line.
        ' The new backup should therefore be numbered 5.
        File.WriteAllLines(BackupLog, {"1;12/01/2026 10:00:00;4;old.zip;Manual", "3;2;12/01/2026 10:00:00;0.01 MB;4"})
        LoadSettings()
        Dim docs As String = SelectDocs()
        Dim backups As String = MakeFolder("backups")
        BackupType = "Manual"
        Run_Backup(backups)

        Assert.Equal(backups, Path.GetDirectoryName(CurrBackupFile))
        Using zip As ZipArchive = ZipFile.OpenRead(CurrBackupFile)
            Assert.Equal({EntryName(Path.Combine(docs, "a.doc")), EntryName(Path.Combine(docs, "b.txt"))}, zip.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n).ToArray())
        End Using
        ' The two seeded lines are skipped. From each new line, every field holding "/" or ":" is
        ' dropped, which removes the date and the archive path. For example,
        ' "1;<date>;5;<path>;Manual" becomes "1;5;Manual".
        Dim log As String() = File.ReadAllLines(BackupLog).Skip(2).Select(Function(l) l.Split(";"c)).Select(Function(r) String.Join(";", r.Where(Function(f, i) Not (f.Contains("/") Or f.Contains(":"))))).ToArray()
        ' The start line carries number 5, one more than the logged 4. The completion line gives 2
        ' files and 0.00 MB, because each file holds only a few bytes.
        Assert.Equal({"1;5;Manual", "3;2;0.00 MB;5"}, log)
        Assert.Equal(5, LastBackupNumber)
        Assert.Equal("2", LastBackupNumFiles)
        Assert.Equal("0.00 MB", LastBackupSize)
        ' LastBackup must be set to the time of this run, within the last minute.
        Assert.InRange(LastBackup, Now.AddMinutes(-1), Now)
        Assert.Equal("Backup Completed - 2 Files, 0.00 MB Backed Up", BackupStatus)
    End Sub

    <Fact>
    Public Sub NothingSelectedOrNoBackupFolderWritesANineLine()
        NewWorkingFolder()
        LoadSettings()
        Dim backups As String = MakeFolder("backups")
        BackupType = "Manual"
        ' The run comes before SelectDocs, so it must stop with the no-selection message, shown
        ' once.
        Assert.Equal({"No Files Have Been Selected - Please Select the Folders and Types of Files to Backup"}, Messages(Sub() Run_Backup(backups)))
        SelectDocs()
        Dim missing As String = Path.Combine(backups, "gone")
        ' A selection is now made, but the backup folder does not exist, so the run stops with the
        ' folder message instead.
        Assert.Equal({"Backup Folder " & missing & " Cannot be Found - Please Select Another Folder"}, Messages(Sub() Run_Backup(missing)))
        Assert.Empty(Directory.GetFiles(backups))
        ' Each refused run is expected to log a type 1 line and then a type 9 line, which gives 1,
        ' 9, 1, 9.
        Assert.Equal({"1", "9", "1", "9"}, File.ReadAllLines(BackupLog).Select(Function(l) l.Split(";"c)(0)).ToArray())
        Assert.Equal("Backup NOT Completed", BackupStatus)
        ' No backup completed, so LastBackupNumber keeps the 0 that NewWorkingFolder set.
        Assert.Equal(0, LastBackupNumber)
    End Sub

    ''' <summary>
    ''' NextBackup must move on by whole intervals until it is in the future. Daily every 2 from 5
    ''' days back plus one hour steps to -3, -1 and +1, which is 6 days. Weekly every 1 from 10 days
    ''' back steps to -3 and +4, which is 14 days.
    ''' </summary>
    <Theory>
    <InlineData("Daily", 2, -5, 6)>
    <InlineData("Weekly", 1, -10, 14)>
    Public Sub DueScheduleRunsAnAutoBackupAndMovesNextBackupOn(ByVal frequency As String, ByVal every As Integer, ByVal dueDays As Integer, ByVal movedDays As Integer)
        NewWorkingFolder()
        LoadSettings()
        SelectDocs()
        ' The round trip through ToString drops fractions of a second. Without it, the value would
        ' not compare equal to NextBackup once it is read back from the schedule text.
        Dim due As Date = CDate(Now.AddDays(dueDays).AddHours(1).ToString())
        ' Reminder 0 keeps the reminder message from appearing during the tick.
        AutoBackup = "yes" : DailyWeekly = frequency : Interval = every : Reminder = 0
        FirstBackup = due : NextBackup = due : BackupDir = MakeFolder("auto")
        Dim menu As New Edmenu
        ' Calling the handler directly runs one pass of the timer. The auto branch restarts
        ' Timer1, so it is stopped straight after.
        menu.Timer1_Tick(Nothing, EventArgs.Empty)
        menu.Timer1.Stop()
        Assert.Single(Directory.GetFiles(BackupDir, "*.zip"))
        ' The log's first line is the start line of this run, and it ends with the Auto backup
        ' type.
        Assert.EndsWith(";Auto", File.ReadAllLines(BackupLog)(0))
        Assert.Equal(due.AddDays(movedDays), NextBackup)
        ' NextBackup is cleared and reloaded to show that Update_Config wrote the moved date to
        ' the schedule file.
        NextBackup = Nothing
        Load_Schedule()
        Assert.Equal(due.AddDays(movedDays), NextBackup)
    End Sub

    <Fact>
    Public Sub ReminderShowsOnceWhenTheLastBackupIsOlderThanReminderDays()
        NewWorkingFolder()
        LoadSettings()
        Reminder = 2
        Dim menu As New Edmenu
        LastBackup = Now.AddDays(-1)
        ' A backup one day old is within the 2 day Reminder, so no message appears.
        Assert.Empty(Messages(Sub() menu.Timer1_Tick(Nothing, EventArgs.Empty)))
        LastBackup = Now.AddDays(-3)
        ' A backup three days old passes the limit, so the message shows and ReminderShown is set.
        Assert.Equal({"A Backup has not happened in the last 2 days - Please run a Backup"}, Messages(Sub() menu.Timer1_Tick(Nothing, EventArgs.Empty)))
        ' ReminderShown is never cleared on this menu instance, so a later tick stays silent.
        Assert.Empty(Messages(Sub() menu.Timer1_Tick(Nothing, EventArgs.Empty)))
        menu.Timer1.Stop()
    End Sub

    <Fact>
    Public Sub RunningFlagShowsTheMenu()
        NewWorkingFolder()
        LoadSettings()
        Dim menu As New Edmenu
        ' The Running flag is set as another started copy would set it. The tick must clear it and
        ' bring the menu up.
        My.Computer.Registry.SetValue(Key, "Running", "Yes")
        menu.Timer1_Tick(Nothing, EventArgs.Empty)
        menu.Timer1.Stop()
        Assert.True(menu.Visible)
        Assert.Equal(FormWindowState.Normal, menu.WindowState)
        Assert.Equal("No", My.Computer.Registry.GetValue(Key, "Running", ""))
        ' The menu is hidden rather than closed, because closing it runs End and stops the whole
        ' test process.
        menu.Hide()
    End Sub
End Class
