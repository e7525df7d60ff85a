''' <summary>
''' Main menu form (feDmenu). Shows the last and the next backup and opens the setup wizard, the
''' Backup and the Restore forms. Its timer runs the scheduled backups and the reminder.
''' </summary>
Public Class Edmenu

    Private ReminderShown As Boolean  ' The reminder is shown once a run

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: Edmenu_Load
    '  Purpose: Reads the saved settings and shows the last and next backup
    '   Inputs: TypesOfFiles, StartSearch, BackupSchedule, BackupLog and FoldersToSearch files
    '  Outputs: The menu form
    '    Calls: LoadExtensions, Load_Folder_Search, Load_Schedule, Load_Last_Backup_Date,
    '           Load_Folders_To_Search
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub Edmenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadExtensions(0)
        Load_Folder_Search()
        Load_Schedule()
        Load_Last_Backup_Date()
        Load_Folders_To_Search()
        Timer1.Start()
    End Sub

    ' The wizard changes the schedule, so the labels are refreshed each time the menu comes back.
    Private Sub Edmenu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        ShowBackupInfo()
    End Sub

    Friend Sub ShowBackupInfo()
        If LastBackup = Nothing Then
            Label1.Text = "Last Backup: None"
        Else
            Label1.Text = "Last Backup: " & LastBackup & "   Files: " & LastBackupNumFiles & "   Size: " & LastBackupSize
        End If
        If AutoBackup = "yes" Then
            Label2.Text = "Next Scheduled Backup: " & NextBackup
        Else
            Label2.Text = "Next Scheduled Backup: None"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenWizard(False)  ' Select Files starts at the Start Search step
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        OpenWizard(True)   ' Schedule starts at the Schedule step
    End Sub

    ' The menu hides while the wizard is open; the wizard's Home and Back labels show it again.
    ' LoadingExtensions is set again so the saved file types load as they did the first time.
    Private Sub OpenWizard(ByVal ScheduleStep As Boolean)
        LoadSchedule = ScheduleStep
        LoadingExtensions = True
        Me.Hide()
        edconfig2.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        EdBackup.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        EDRestore.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    ' The menu may have been reached through the trial form, so closing it ends the whole program.
    Private Sub Edmenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: Timer1_Tick
    '  Purpose: Shows the menu when another copy was started, runs the scheduled backup
    '           when it is due and reminds the user when no backup has happened for
    '           Reminder days
    '   Inputs: Running registry value, AutoBackup, NextBackup, Interval, DailyWeekly,
    '           Reminder, LastBackup
    '  Outputs: The Auto backup, the moved-on NextBackup in the Schedule file
    '    Calls: Run_Backup, Update_Config
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Friend Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Running", "No") = "Yes" Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Running", "No")
            Me.Visible = True
            Me.WindowState = FormWindowState.Normal
            Me.Activate()
        End If

        If AutoBackup = "yes" And Now >= NextBackup Then
            Timer1.Stop()  ' No second backup starts while this one or its message runs
            BackupType = "Auto"
            Run_Backup(BackupDir)
            ' The next backup moves on by whole intervals until it lies in the future
            While NextBackup <= Now
                If DailyWeekly = "Weekly" Then
                    NextBackup = NextBackup.AddDays(7 * Interval)
                Else
                    NextBackup = NextBackup.AddDays(Interval)
                End If
            End While
            Update_Config()
            ShowBackupInfo()
            Timer1.Start()
        End If

        ' The timer keeps running while the reminder waits for its OK, so a backup that falls due
        ' meanwhile still runs.
        If Reminder > 0 And Not ReminderShown And Now > LastBackup.AddDays(Reminder) Then
            ReminderShown = True
            MsgBox("A Backup has not happened in the last " & Reminder & " days - Please run a Backup")
        End If
    End Sub
End Class
