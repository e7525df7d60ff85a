' Installer stand-in: does what the Windows installer did, and no more, for a run under Mono.
' Run from the working folder as: mono Install.exe <folder holding the default data files>
' It copies each default data file into the working folder under the name the program opens
' (one literal file name, "c:\quaroDex\..."), leaving files already there untouched, and sets
' Downloaded = Yes under the program's current-user key (Mono keeps that key in
' ~/.mono/registry, and every other value there stays). The trial itself starts only when the
' licence dialog is accepted, so no Version, Start Date or DupCheck is written here.
Module Install
    Sub Main(ByVal args() As String)
        For Each DataFile As String In New String() {"TypesOfFiles.txt", "BackupLog.txt", "BackupSchedule.txt", "StartSearch.txt", "FoldersToSearch.txt"}
            If Not System.IO.File.Exists("c:\quaroDex\" & DataFile) Then
                System.IO.File.Copy(System.IO.Path.Combine(args(0), DataFile), "c:\quaroDex\" & DataFile)
            End If
        Next
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Downloaded", "Yes")
    End Sub
End Module
