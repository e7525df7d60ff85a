''' <summary>
''' Backup form. Shows what the current selection holds and the folder that backups go to, and
''' runs a Manual backup of the selection into that folder.
''' </summary>
Public Class EdBackup

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: EdBackup_Load
    '  Purpose: Shows the number of files and MB of the current selection and the folder
    '           the last backup went to
    '   Inputs: ConfigTable, InputTable, 'Last Backup Dir' registry value
    '  Outputs: The form itself
    '    Calls: CalcCurrentBackupData
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub EdBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CalcCurrentBackupData()
        Label1.Text = "Number of Files in Current Backup is " & CurrBackupNumFiles.ToString("###,##0")
        Label2.Text = "Size of Files in Current Backup is " & CurrBackupSize.ToString("#,###,##0 MB")
        Label4.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Last Backup Dir", "")
    End Sub

    ' Browse: the chosen folder is shown and saved as the 'Last Backup Dir' for the next backup
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label4.Text = FolderBrowserDialog1.SelectedPath
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Last Backup Dir", Label4.Text)
        End If
    End Sub

    ' Start Backup
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Cursor = Cursors.WaitCursor
        BackupType = "Manual"
        Run_Backup(Label4.Text)
        Label5.Text = BackupStatus
        feDmenu.ShowBackupInfo()
        Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ' Opened from the wizard, the menu is still hidden, so it comes back when this form closes.
    Private Sub EdBackup_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        feDmenu.Visible = True
    End Sub
End Class
