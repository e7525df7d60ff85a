' The menu (Edmenu) and the trial form (eDTrial).
Public Class StartTests
    <Fact>
    Public Sub MenuReadsSavedSettingsAndOpensTheScheduleStep()
        NewWorkingFolder()
        Dim docs As String = MakeFolder("docs", "a.doc")
        ' Both saved folders are expected back as the whole ConfigTable, so it must be sized to
        ' the two lines read.
        File.WriteAllLines(FoldersToSearch, {docs, MakeFolder("more")})
        ' The log holds backup 7, completed with 12 files and 1.50 MB, which Load_Last_Backup_Date
        ' reads for the labels.
        File.WriteAllLines(BackupLog, {"1;12/01/2026 10:00:00;7;x.zip;Manual", "3;12;12/01/2026 10:00:00;1.50 MB;7"})
        Dim menu As New Edmenu
        menu.Show()
        menu.Timer1.Stop()
        Assert.Equal({docs, Path.Combine(Directory.GetCurrentDirectory(), "more")}, ConfigTable)
        Assert.Equal(2, NumConfigEntries)
        Assert.Equal(7, LastBackupNumber)
        ' Label1 joins LastBackup with the file count and size taken from the completion line.
        Assert.Equal("Last Backup: " & CDate("12/01/2026 10:00:00") & "   Files: 12   Size: 1.50 MB", menu.Label1.Text)
        Assert.Equal("Next Scheduled Backup: None", menu.Label2.Text)
        ' With these folders and the shipped type settings, the count must finish with no message
        ' and report 0 files.
        Assert.Empty(Messages(AddressOf CalcCurrentBackupData))
        Assert.Equal(0, CurrBackupNumFiles)

        ' Button2 calls OpenWizard(True). The menu hides and the wizard opens on the Schedule
        ' step.
        menu.Button2.PerformClick()
        Assert.False(menu.Visible)
        Dim wizard As edconfig2 = Application.OpenForms.OfType(Of edconfig2).Single()
        Assert.Equal("Schedule", wizard.CurrScreen)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub TrialFormCountsDaysLeftFromStartDate()
        NewWorkingFolder()
        EndOfTrial = False
        keyValue2 = Now.AddDays(-10)
        Dim trial As New eDTrial
        trial.Show()
        ' Ten days have passed since keyValue2, so 30 - 10 leaves 20 days.
        Assert.Equal("You have 20 days left in your 30 day trial.", trial.Label1.Text)
        trial.Close()
    End Sub

    <Fact>
    Public Sub EndedTrialKeepsMenuShut()
        NewWorkingFolder()
        EndOfTrial = True
        keyValue2 = Now.AddDays(-31)
        Dim trial As New eDTrial
        trial.Show()
        Assert.Equal("Your 30 day trial of quaroDex Backup has ended.", trial.Label1.Text)
        ' Button1 is disabled, so PerformClick does nothing and the menu stays hidden.
        trial.Button1.PerformClick()
        Assert.False(feDmenu.Visible)
        trial.Close()
    End Sub
End Class
