' The Restore form (EDRestore): the list from the log and the restore of an archive.
Public Class RestoreTests
    Private Function Rows(ByVal restore As EDRestore) As String()
        ' Each row becomes "image:column|column...", for example "1:d1|Manual|1|f1.zip|1234|1.50
        ' MB". This lets the image index and every column be compared at once.
        Return restore.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex & ":" & String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    <Fact>
    Public Sub ListShowsEachBackupAndWhetherItCompleted()
        NewWorkingFolder()
        ' Type 1 lines start a backup (date, number, file, type), type 3 lines complete it (files,
        ' date, size, number), and type 9 lines end it unfinished. Backups 2 and 5 have no end
        ' line, and backup 3 ends with a 9 line.
        File.WriteAllLines(BackupLog, {
            "1;d1;1;f1.zip;Manual", "3;1234;d1;1.50 MB;1",
            "1;d2;2;f2.zip;Auto",
            "1;d3;3;f3.zip;Manual", "9;d3;3",
            "1;d4;4;f4.zip;Auto", "3;2;d4;0.01 MB;4",
            "1;d5;5;f5.zip;Manual"})
        Dim restore As New EDRestore
        restore.Show()
        ' Only backups with a type 3 line get image 1 plus their file count and size. The others
        ' get image 0 and empty columns, which Button1_Click refuses to restore. Column 3 holds
        ' the archive file that Button1_Click reads.
        Assert.Equal({"1:d1|Manual|1|f1.zip|1234|1.50 MB",
                      "0:d2|Auto|2|f2.zip||",
                      "0:d3|Manual|3|f3.zip||",
                      "1:d4|Auto|4|f4.zip|2|0.01 MB",
                      "0:d5|Manual|5|f5.zip||"}, Rows(restore))
        restore.Hide()  ' Closing it would show the menu

        ' A line that cannot be read stops the list, and the log is released for the next backup.
        File.WriteAllLines(BackupLog, {"1;d1;1;f1.zip;Manual", "1;d2;x;f2.zip;Manual"})
        restore = New EDRestore
        ' The backup number "x" cannot be read, so exactly one error message is expected.
        Assert.Single(Messages(AddressOf restore.Show))
        restore.Hide()
        ' AppendAllText throws if the list still holds the log open, and that would fail the test.
        File.AppendAllText(BackupLog, "9;d2;2")
    End Sub

    <Fact>
    Public Sub RestoreWritesTheArchivedFilesUnderTheChosenFolder()
        NewWorkingFolder()
        LoadSettings()
        ' A single "yes" All File Types row selects every file, so both a.doc and b.jpg are
        ' archived.
        File.WriteAllLines(TypesOfFiles, {"All File Types;yes;ALL"})
        ReDim InputTable(10)
        LoadExtensions(0)
        Dim docs As String = MakeFolder("docs", "a.doc", "b.jpg")
        ConfigTable = {docs} : NumConfigEntries = 1
        Run_Backup(MakeFolder("backups"))
        Dim target As String = MakeFolder("restored")
        ' Substring(1) strips a one-character root such as "/". This puts the expected file at the
        ' target folder plus the rest of the docs path, matching the entry names the backup
        ' writes.
        Dim restoredDoc As String = Path.Combine(target, Path.Combine(docs, "a.doc").Substring(1))
        Directory.CreateDirectory(Path.GetDirectoryName(restoredDoc))
        ' The file is given different content first, so the later check shows RestoreFiles
        ' overwrites an existing file.
        File.WriteAllText(restoredDoc, "changed")
        ' The result 2 is one count for each archive entry.
        Assert.Equal(2, New EDRestore().RestoreFiles(CurrBackupFile, target))
        Assert.Equal("a.doc", File.ReadAllText(restoredDoc))
        Assert.Equal("b.jpg", File.ReadAllText(Path.Combine(Path.GetDirectoryName(restoredDoc), "b.jpg")))
    End Sub

    <Fact>
    Public Sub RestoreRefusesNoSelectionUnfinishedBackupAndMissingArchive()
        NewWorkingFolder()
        ' Backup 1 completed, but its archive path does not exist. Backup 2 ended with a 9 line.
        File.WriteAllLines(BackupLog, {"1;d1;1;" & Path.GetFullPath("gone.zip") & ";Manual", "3;1;d1;0.01 MB;1", "1;d2;2;x.zip;Manual", "9;d2;2"})
        Dim restore As New EDRestore
        restore.Show()
        Dim refusals As New List(Of String)
        ' Nothing is selected yet, so the click gives the selection message.
        refusals.AddRange(Messages(Sub() restore.Button1.PerformClick()))
        ' Row 1 has image 0, so the click stops at the not-completed check.
        restore.ListView1.Items(1).Selected = True
        refusals.AddRange(Messages(Sub() restore.Button1.PerformClick()))
        ' Row 0 completed, so the click passes the image check and reaches the missing-file check.
        restore.ListView1.Items(0).Selected = True
        refusals.AddRange(Messages(Sub() restore.Button1.PerformClick()))
        restore.Hide()  ' Closing it would show the menu
        Assert.Equal({"Please Select the Backup You Would Like to Restore",
                      "This Backup Did Not Complete and Cannot be Restored",
                      "Backup File " & Path.GetFullPath("gone.zip") & " Cannot be Found - Restore Process Terminated"}, refusals)
    End Sub
End Class
