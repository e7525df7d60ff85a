''' <summary>
''' Restore form. Lists the backups from the log (formatbackupdetails) and writes the files of a
''' completed backup's archive back under a folder that the user picks.
''' </summary>
Public Class EDRestore

    Private Sub EDRestore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        formatbackupdetails(ListView1)
    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: Button1_Click
    '  Purpose: Restores the selected backup into the folder the user picks
    '   Inputs: The selected ListView1 row - image 1 marks a completed backup and
    '           column 3 holds its backup file
    '  Outputs: The restored files and a message with their number
    '    Calls: RestoreFiles
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("Please Select the Backup You Would Like to Restore")
            Exit Sub
        End If
        Dim SelectedBackup As ListViewItem = ListView1.SelectedItems(0)
        If SelectedBackup.ImageIndex <> 1 Then
            MsgBox("This Backup Did Not Complete and Cannot be Restored")
            Exit Sub
        End If
        Dim BackupFile As String = SelectedBackup.SubItems(3).Text
        If Not System.IO.File.Exists(BackupFile) Then
            MsgBox("Backup File " & BackupFile & " Cannot be Found - Restore Process Terminated")
            Exit Sub
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                MsgBox(RestoreFiles(BackupFile, FolderBrowserDialog1.SelectedPath) & " Files Have Been Restored")
            Catch ex As Exception
                MsgBox("Error in Form 'EDRestore' - " & ex.Message)
            End Try
        End If
    End Sub

    ' Each file in the archive is written under RestoreFolder at its saved path, replacing a file
    ' already there. Returns the number of files restored.
    Friend Function RestoreFiles(ByVal BackupFile As String, ByVal RestoreFolder As String) As Integer
        Dim NumFilesRestored As Integer = 0
        Using zip As ZipArchive = ZipFile.OpenRead(BackupFile)
            For Each entry As ZipArchiveEntry In zip.Entries
                Dim RestoredFile As String = System.IO.Path.Combine(RestoreFolder, entry.FullName)
                System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(RestoredFile))
                entry.ExtractToFile(RestoredFile, True)
                NumFilesRestored += 1
            Next
        End Using
        Return NumFilesRestored
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ' Opened from the wizard, the menu is still hidden, so it comes back when this form closes.
    Private Sub EDRestore_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        feDmenu.Visible = True
    End Sub
End Class
