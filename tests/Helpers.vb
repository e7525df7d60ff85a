' The program keeps its state in module EDCommon and opens its data files in the current folder,
' so the tests run one at a time, each in a working folder of its own.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Helpers
    Friend Const Key As String = "HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0"

    ' A new current folder holding the shipped data files under the names that the program opens,
    ' and the type table and backup number that the program starts with.
    Friend Function NewWorkingFolder() As String
        ReDim InputTable(10)
        LastBackupNumber = 0
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        For Each DataFile As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"))
            File.Copy(DataFile, Path.Combine(folder, "c:\quaroDex\" & Path.GetFileName(DataFile)))
        Next
        Directory.SetCurrentDirectory(folder)
        Return folder
    End Function

    ' Reads the saved settings as the menu does when it loads.
    Friend Sub LoadSettings()
        LoadExtensions(0)
        Load_Folder_Search()
        Load_Schedule()
        Load_Last_Backup_Date()
        Load_Folders_To_Search()
    End Sub

    Friend Function DataFile(ByVal name As String) As String
        Return File.ReadAllText("c:\quaroDex\" & name)
    End Function

    ' A folder under the working folder holding the given files, each with its own name as content.
    Friend Function MakeFolder(ByVal name As String, ParamArray files() As String) As String
        Dim folder As String = Path.Combine(Directory.GetCurrentDirectory(), name)
        Directory.CreateDirectory(folder)
        For Each f As String In files
            File.WriteAllText(Path.Combine(folder, f), f)
        Next
        Return folder
    End Function

    ' Runs the action, answering each message box that it shows with its default button.
    ' Returns the texts of those messages.
    Friend Function Messages(ByVal action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            seen.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            action()
        Finally
            closer.Stop()
        End Try
        Return seen
    End Function
End Module
