' The setup wizard (edconfig2): each step's Save writes its file and the module reads it back.
Public Class WizardTests
    ''' <summary>
    ''' The wizard's Load reads the module state when the form is shown. Each test therefore sets
    ''' LoadSchedule, StartSearchFolder or ConfigTable before calling this.
    ''' </summary>
    Private Function OpenWizard() As edconfig2
        Dim wizard As New edconfig2
        wizard.Show()
        Return wizard
    End Function

    <Fact>
    Public Sub CustomStartFolderIsSavedAndReadBack()
        NewWorkingFolder()
        LoadSettings()
        Dim docs As String = MakeFolder("docs")
        LoadSchedule = False
        Dim wizard As edconfig2 = OpenWizard()
        ' RadioButton5 chooses a custom search, and the empty Label5 means no folder has been
        ' picked.
        wizard.RadioButton5.Checked = True
        wizard.Label5.Text = ""
        ' Button4 saves the Start Search step. It is refused with one message while no folder is
        ' set.
        Assert.Equal({"You Must Select The Folder Where You Would Like Quarodex To Start The Search"}, Messages(Sub() wizard.Button4.PerformClick()))
        ' Next is refused the same way and stays on this step.
        Assert.Single(Messages(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(wizard.Label24, {EventArgs.Empty})))
        ' CurrScreen shows the refused Next left the wizard on its step.
        Assert.Equal("Start Search", wizard.CurrScreen)
        wizard.Label5.Text = docs
        wizard.Button4.PerformClick()
        wizard.Close()
        ' StartSearch.txt holds the search type and the folder, separated by ";".
        Assert.Equal("Custom search;" & docs, DataFile("StartSearch.txt").TrimEnd())
        ' The globals are cleared so the reload shows their values come from the file.
        SearchType = "" : StartSearchFolder = "" : ModSearchFolder = ""
        Load_Folder_Search()
        Assert.Equal("Custom search", SearchType)
        Assert.Equal(docs, StartSearchFolder)
        ' For a custom search, ModSearchFolder is expected to be the parent of the start folder.
        Assert.Equal(Path.GetDirectoryName(docs), ModSearchFolder)
    End Sub

    <Fact>
    Public Sub CheckedFoldersAreSavedAndReadBackIntoConfigTable()
        NewWorkingFolder()
        LoadSettings()
        Dim docs As String = MakeFolder("docs", "a.doc")
        Dim subFolder As String = MakeFolder("docs/sub", "b.doc")
        Dim deep As String = MakeFolder("docs/sub/deep")
        MakeFolder("docs/other")
        ' The tree is rooted at docs, with ModSearchFolder set to docs' parent as
        ' Load_Folder_Search would set it.
        StartSearchFolder = docs : ModSearchFolder = Path.GetDirectoryName(docs)
        Dim wizard As edconfig2 = OpenWizard()
        wizard.GroupBox1.Visible = True  ' the Folder Search step
        ' Checking "sub" should check its child "deep" too, since both are expected in the saved
        ' list.
        wizard.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "sub").Checked = True
        ' A save that fails, then one that succeeds.
        File.Delete(FoldersToSearch)
        ' A directory at the file's path makes the write fail. Button1 must then show one message
        ' instead of throwing.
        Directory.CreateDirectory(FoldersToSearch)
        Assert.Single(Messages(Sub() wizard.Button1.PerformClick()))
        Directory.Delete(FoldersToSearch)
        wizard.Button1.PerformClick()
        Assert.Equal("Changes Have Been Saved", wizard.Label6.Text)
        ' Only the checked node and its cascaded child are listed, so docs and other stay out.
        Assert.Equal({subFolder, deep}, wizard.ListBox2.Items.Cast(Of String).ToArray())
        wizard.Close()
        Assert.Equal({subFolder, deep}, File.ReadAllLines(FoldersToSearch))
        ' ConfigTable is emptied so the reload shows that the saved file fills it.
        ReDim ConfigTable(1000) : NumConfigEntries = 0
        Load_Folders_To_Search()
        Assert.Equal({subFolder, deep}, ConfigTable)
        Assert.Equal(2, NumConfigEntries)
    End Sub

    <Fact>
    Public Sub TreeCheckCascadesAndSavedFoldersComeBackChecked()
        NewWorkingFolder()
        LoadSettings()
        Dim docs As String = MakeFolder("docs")
        MakeFolder("docs/sub")
        Dim deep As String = MakeFolder("docs/sub/deep")
        MakeFolder("docs/other")
        StartSearchFolder = docs : ModSearchFolder = Path.GetDirectoryName(docs)
        Dim wizard As edconfig2 = OpenWizard()
        Dim root As TreeNode = wizard.TreeView1.Nodes(0)
        ' Checking the root must cascade to every child and grandchild.
        root.Checked = True
        Assert.True(root.Nodes.Cast(Of TreeNode).All(Function(n) n.Checked))
        Dim subNode As TreeNode = root.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "sub")
        Assert.True(subNode.Nodes(0).Checked)
        ' Unchecking sub clears deep but leaves root checked, so the cascade only runs downward.
        subNode.Checked = False
        Assert.False(subNode.Nodes(0).Checked)
        Assert.True(root.Checked)
        wizard.Close()

        ' With deep as the only saved folder, reopening the wizard checks deep's node but none of
        ' its parents.
        ConfigTable = {deep} : NumConfigEntries = 1
        wizard = OpenWizard()
        root = wizard.TreeView1.Nodes(0)
        subNode = root.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "sub")
        Assert.True(subNode.Nodes(0).Checked)
        Assert.False(subNode.Checked)
        Assert.False(root.Checked)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub CategoryCountsAndStatusStripTotals()
        NewWorkingFolder()
        LoadSettings()
        Dim docs As String = MakeFolder("docs", "b.txt", "c.jpg", "d.xyz", "E.DOC")
        ' The file a.doc gets 2,048,000 zero bytes, which gives the size total something to show.
        File.WriteAllBytes(Path.Combine(docs, "a.doc"), New Byte(2047999) {})
        ConfigTable = {docs} : NumConfigEntries = 1
        ' Row 1 is set to "yes" directly in InputTable before the wizard loads it.
        InputTable(1)(1) = "yes"  ' Word Processing
        Dim wizard As edconfig2 = OpenWizard()
        Dim counts As String() = wizard.ListView2.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
        ' Each type row's column 1 holds its file count. The first row counts all 5 files, and
        ' Word Processing counts 3.
        Assert.Equal({"5", "3", "0", "0", "1", "0", "0"}, counts)
        Assert.Equal("Number of Files in Current Backup is 3", wizard.ToolStripStatusLabel1.Text)
        ' The 2,048,000 bytes, together with the other files' few bytes, round to 2 in the
        ' whole-number MB format.
        Assert.Equal("Size of Files in Current Backup is 2 MB", wizard.ToolStripStatusLabel2.Text)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub FileTypesAreSavedAndReadBack()
        NewWorkingFolder()
        LoadSettings()
        Dim wizard As edconfig2 = OpenWizard()
        wizard.GroupBox4.Visible = True  ' the File Type Search step
        ' Rows 1 and 4 are checked, so Button2's save must write "yes" into those two lines.
        wizard.ListView2.Items(1).Checked = True
        wizard.ListView2.Items(4).Checked = True
        wizard.Button2.PerformClick()
        wizard.Close()
        ' The Photos line keeps all its extensions and only its second field changes.
        Assert.Equal("Photos;yes;jpg;jpeg;bmp;png;gif;tif;tiff", File.ReadAllLines(TypesOfFiles)(4))
        ReDim InputTable(10)
        LoadExtensions(0)
        ' After the reload, the second field shows "yes" only for rows 1 and 4 of the seven.
        Assert.Equal({"no", "yes", "no", "no", "yes", "no", "no"}, InputTable.Select(Function(row) CStr(row(1))).ToArray())
        ' More types than the table first held are all read.
        File.WriteAllLines(TypesOfFiles, Enumerable.Range(1, 12).Select(Function(n) "Type " & n & ";no;t" & n))
        ' ReDim InputTable(10) gives slots 0 to 10, which is 11 rows. The twelfth type needs slot
        ' 11, so LoadExtensions must grow the table without any message.
        Assert.Empty(Messages(Sub() LoadExtensions(0)))
        Assert.Equal("Type 12", InputTable(11)(0))
    End Sub

    <Fact>
    Public Sub AllFileTypesExcludesTheOtherTypes()
        NewWorkingFolder()
        LoadSettings()
        Dim wizard As edconfig2 = OpenWizard()
        Dim rows As ListView.ListViewItemCollection = wizard.ListView2.Items
        rows(1).Checked = True
        rows(2).Checked = True
        ' Checking All File Types in row 0 must uncheck rows 1 and 2.
        rows(0).Checked = True
        Assert.Equal({0}, wizard.ListView2.CheckedIndices.Cast(Of Integer).ToArray())
        ' Checking any other type must uncheck All File Types again.
        rows(3).Checked = True
        Assert.Equal({3}, wizard.ListView2.CheckedIndices.Cast(Of Integer).ToArray())
        wizard.Close()
    End Sub

    <Fact>
    Public Sub ScheduleIsSavedAndReadBackForYesAndNo()
        NewWorkingFolder()
        LoadSettings()
        Dim backups As String = MakeFolder("backups")
        LoadSchedule = True
        Dim wizard As edconfig2 = OpenWizard()
        ' RadioButton1 turns the schedule on.
        wizard.RadioButton1.Checked = True
        wizard.ComboBox1.SelectedItem = "Weekly"
        ' DateTimePicker1 gives the time of day and DateTimePicker2 the first day. NextBackup
        ' should be that day at 10:00.
        wizard.DateTimePicker1.Value = Today.AddHours(10)
        wizard.DateTimePicker2.Value = Today.AddDays(2)
        ' NumericUpDown1 sets the interval and NumericUpDown2 the reminder days.
        wizard.NumericUpDown1.Value = 3
        wizard.NumericUpDown2.Value = 5
        wizard.Label14.Text = backups
        wizard.Button3.PerformClick()
        ' The globals are cleared so Load_Schedule must read every value back from the file.
        AutoBackup = "" : DailyWeekly = "" : bkupTime = "" : Interval = 0 : Reminder = 0 : BackupDir = ""
        Load_Schedule()
        Assert.Equal("yes", AutoBackup)
        Assert.Equal("Weekly", DailyWeekly)
        Assert.Equal(wizard.DateTimePicker1.Text, bkupTime)
        Assert.Equal(3, Interval)
        Assert.Equal(5, Reminder)
        Assert.Equal(Today.AddDays(2), FirstBackup)
        ' NextBackup joins the FirstBackup day with the 10:00 time, two days ahead.
        Assert.Equal(Today.AddDays(2).AddHours(10), NextBackup)
        Assert.Equal(backups, BackupDir)

        ' RadioButton2 turns the schedule off. The saved line is then "no" followed by seven empty
        ' fields.
        wizard.RadioButton2.Checked = True
        wizard.Button3.PerformClick()
        wizard.Close()
        Assert.Equal("no;;;;;;;", DataFile("BackupSchedule.txt").TrimEnd())
        ' Reading back the "no" line leaves Interval at 0 and BackupDir empty.
        Load_Schedule()
        Assert.Equal("no", AutoBackup)
        Assert.Equal(0, Interval)
        Assert.Equal("", BackupDir)
    End Sub

    <Fact>
    Public Sub ScheduleRefusesPastFirstBackupAndZeroIntervalAndReminder()
        NewWorkingFolder()
        LoadSettings()
        LoadSchedule = True
        Dim wizard As edconfig2 = OpenWizard()
        wizard.RadioButton1.Checked = True
        wizard.ComboBox1.SelectedItem = "Daily"
        wizard.DateTimePicker1.Value = Today.AddHours(10)
        ' A first backup set for yesterday has already passed.
        wizard.DateTimePicker2.Value = Today.AddDays(-1)
        Dim refusals As New List(Of String)
        refusals.AddRange(Messages(Sub() wizard.Button3.PerformClick()))
        wizard.DateTimePicker2.Value = Today.AddDays(1)
        ' The interval must be above zero.
        wizard.NumericUpDown1.Value = 0
        refusals.AddRange(Messages(Sub() wizard.Button3.PerformClick()))
        wizard.NumericUpDown1.Value = 1
        ' The reminder must also be above zero.
        wizard.NumericUpDown2.Value = 0
        refusals.AddRange(Messages(Sub() wizard.Button3.PerformClick()))
        wizard.Close()
        Assert.Equal({"The Date and Time of your first scheduled backup has passed",
                      "The daily/weekly frequency must be greater than zero",
                      "The reminder period must be greater than zero"}, refusals)
        ' After the three refusals, the schedule file holds only the no-schedule line.
        Assert.Equal("no;;;;;;;", DataFile("BackupSchedule.txt").TrimEnd())
    End Sub
End Class
