''' <summary>
''' Setup wizard form. GroupBox3 is the Start Search step, GroupBox1 Folder Search, GroupBox4 File
''' Type Search and GroupBox2 Schedule. CurrScreen holds one of those step names and decides what
''' the Back (Label23) and Next (Label24) labels do.
''' </summary>
Public Class edconfig2

    ''' <summary>
    ''' Also used as the category row that load_Files reads.
    ''' </summary>
    Public CurrEntry As Integer ' Contains the current Entry number in the Configuration Table ('ConfigTable')
    Public CurrScreen As String
    Public ProcessingChecked As Boolean
    Public InputError As Boolean

    Private Sub edconfig2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: edconfig_Load
    '  Purpose: Loads the edconfig.vb form
    '   Inputs: None
    '  Outputs: The form itself
    ' Called By: run-time from main routine
    '    Calls: GetFileStats - to gather the number of files for each file category
    '           LoadFileStats - to display the number of files for each file category
    '           PopulateTreeview - to populate the treeview aspects of the form
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::


    Private Sub edconfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Ctrl As Control
        Dim LoopCounter As Integer
        Dim l_RadioButton As RadioButton

        ProcessingChecked = False  ' This set to true when the treeview checks are being updated for Subnodes

        'First, a little cosmetic stuff - just show the form you are called for and make the back/next/home buttons invisible in parts of the interface

        If LoadSchedule = True Then   ' If user just selected Schedule
            CurrScreen = "Schedule"
            GroupBox2.Visible = True
            GroupBox1.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Visible = False
            Label10.BringToFront()     ' Brings the Schedule Graphic and text to the front of all other graphics and text
            Me.Label23.Visible = False
            Me.Label24.Visible = False

        Else                         ' Otherwise, shows the Start Search Screen
            CurrScreen = "Start Search"
            GroupBox3.Visible = True
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox4.Visible = False
            Me.Label23.Visible = True
            Me.Label24.Visible = True
            Label7.BringToFront()      ' Brings the Start Search Graphic and Text to the front of all other graphics and text
        End If

        'Initialize variables agains UBound of InputTable database
        'so you won't get error during run-time

        ReDim FileSize(UBound(InputTable))  'Size of files in each category (e.g. Word, Excel, JPG, etc.)
        ReDim NumFiles(UBound(InputTable))  ' Number of files found for each searched category

        Cursor = Cursors.WaitCursor  ' Changes the cursor to the 'wait' icon

        ' GetFileStats must run before LoadFileStats, which only displays the totals left in
        ' FileSize and NumFiles.
        GetFileStats(NumConfigEntries)  ' Populate the number of files for each file category
        LoadFileStats()                 ' Load the file stats to the screen

        LoadingExtensions = False       ' Flag to prevent checked boxes being executed during Config
        PopulateTreeView(TreeView1)     ' Populate the Treeview component of the interface with the Folder Search info

        Cursor = Cursors.Default  ' Reset the cursor to normal


        If AutoBackup = "yes" Then    ' If AutoBackup option is yes, then
            RadioButton1.Checked = True   ' Toggle on Yes radio button
            ComboBox1.Text = DailyWeekly  ' Show whether backup is to be shown weekly or daily
            ' Builds a string from today's short date and the saved time text, then converts it to
            ' a Date. Only the time part shows, since the picker format is "hh:mm tt".
            DateTimePicker1.Value = Now.ToString("d") & " " & bkupTime   ' Shows the Time at which backup gets started
            DateTimePicker2.Value = FirstBackup  ' Shows the Date and Time of the Next Scheduled backup
            Label14.Text = BackupDir  ' Displays the Folder in which the auto backups will occur
        Else
            RadioButton2.Checked = True  ' Otherwise, toggle the No radio button as Auto Backup is off
        End If

        NumericUpDown1.Value = Interval  ' Display the daily/weekly backup interval
        NumericUpDown2.Value = Reminder  ' Display the reminder alert days
        ' While LoadingOptions is True, checking RadioButton5 in the loop below enables Browse
        ' regardless of the rule in its handler. RadioButton4's handler still disables Browse if
        ' that radio ends up checked.
        LoadingOptions = True  ' Turn on the 'LoadingOptions' Flag - Prevents certain code from being executed

        ' GetValue returns the "" default when the value is missing and Nothing when the key is
        ' missing. Either way Label5 is left blank.
        Label5.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Last Start", "")

        'The following code check for which radiobox on the Start Backup screen should be set to True

        For Each Ctrl In Me.GroupBox3.Controls  'For Each radio button
            If Ctrl.GetType Is GetType(RadioButton) Then
                l_RadioButton = Ctrl  ' Give progam access to radio button
                ' SearchType is compared with each radio's Tag: "Custom search", "My Documents",
                ' "My Photos" or "My Music". The first match is checked and the loop stops.
                If SearchType = l_RadioButton.Tag Then  ' If search type for radio button = txt type, then
                    l_RadioButton.Checked = True  ' Turn radio button to True
                    Select Case l_RadioButton.Tag
                        Case "Custom search"  ' If case is 'Custom Search', then
                            ' For a custom search, the saved StartSearchFolder replaces the
                            ' registry value shown above.
                            Label5.Text = StartSearchFolder ' Get the Starting Folder path afterwards
                    End Select
                    Exit For
                End If

            End If


        Next

        LoadingOptions = False  ' Reset the LoadingOptions to false after doing the screens radio buttons 

        ' CalcCurrentBackupData must run before LoadStatusStrip, which only shows the totals it
        ' leaves behind.
        CalcCurrentBackupData()  ' Calculates the current backup files and MB size
        LoadStatusStrip()  ' Displays the current backup files and MB sizes on the status strip

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: GetDirectories
    '  Purpose: Calls the routine to locate all files within a given directory, then
    '           runs its self to cycle through remaining folders and calls the routine (Find_Files)
    '           to locate all files within those directories. Sums the number of files and data size 
    '           by category. Each category stats are stored in the FileSize and NumFiles arrays.
    '   Inputs: SubDirs - All lower level folders under a folder
    '           InputTable - Table of keywords used to categorize and count files
    ' Outputs: Array of file summary info per file category
    '    Calls: GetDirectories - Reruns itself
    '           Find_Files - Looks for specific files within a given directory
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub GetDirectories(ByVal subDirs() As System.IO.DirectoryInfo, ByRef InputTable As Object, _
                               ByRef FileSize() As Double, ByRef NumFiles() As Integer)

        Dim dirInfo As System.IO.DirectoryInfo
        Dim subSubDirs() As System.IO.DirectoryInfo

        Try

            ' Subfolders are walked before the folder's own files, deepest first. One Try wraps
            ' the loop, so an error in any folder shows a message and skips the remaining folders
            ' at that level.
            For Each dirInfo In subDirs           ' For Each subdirectory in directory, 
                subSubDirs = dirInfo.GetDirectories()  ' get the sub sub directories

                ' For Each sub-directory list that is not Nothing, ...
                If subSubDirs.Length <> 0 _
                Then GetDirectories(subSubDirs, InputTable, FileSize, NumFiles)  ' Loop through and load file
                Find_Files(dirInfo, InputTable, FileSize, NumFiles)
            Next dirInfo

        Catch UnauthAccEx As UnauthorizedAccessException
            MsgBox("Error in Form 'eDConfig' - You do not have the correct Access authority to the folder/file")
        Catch DirNotFoundEx As System.IO.DirectoryNotFoundException
            MsgBox("Error in Form 'eDConfig' - Directory Cannot be Found - Restore Process Terminated")
        Catch FileNotFoundEx As System.IO.FileNotFoundException
            MsgBox("Error in Form 'eDConfig' - File Cannot be Found")
        Catch ex As Exception
            MsgBox("Error in Form 'eDConfig' - Error in 'GetDirectories' - " & ex.Message)

        End Try

    End Sub

    Private Sub GetDirectories2(ByVal subDirs() As System.IO.DirectoryInfo, ByRef ListView As Windows.Forms.ListView)

        Dim dirInfo As System.IO.DirectoryInfo
        Dim subSubDirs() As System.IO.DirectoryInfo

        Try

            For Each dirInfo In subDirs           ' For Each subdirectory in directory, 
                subSubDirs = dirInfo.GetDirectories()  ' get the sub sub directories

                ' Same walk as GetDirectories, but files are listed through load_Files instead of
                ' counted.
                If subSubDirs.Length <> 0 _
                Then GetDirectories2(subSubDirs, ListView)
                load_Files(dirInfo, ListView)
            Next dirInfo

        Catch UnauthAccEx As UnauthorizedAccessException
            MsgBox("Error in Form 'eDConfig' - You do not have the correct Access authority to the folder/file")
        Catch DirNotFoundEx As System.IO.DirectoryNotFoundException
            MsgBox("Error in Form 'eDConfig' - Directory Cannot be Found - Process Terminated")
        Catch FileNotFoundEx As System.IO.FileNotFoundException
            MsgBox("Error in Form 'eDConfig' - File Cannot be Found")
        Catch ex As Exception
            MsgBox("Error in Form 'eDConfig' - " & ex.Message)

        End Try

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: Find_Files
    '  Purpose: Given a directory, look for any files within that directory that match
    '           any of the file keywords in the InputTable. Once matched, sum the number
    '           of files and MB size each category has.
    '   Inputs: subdir - The specific directory path being reviewed
    '           InputTable - Table of keywords to be reviewed within each directory
    '  Outputs: FileSize - The total MB size of files within each keyword category
    '           NumFiles - The number of files within each keyword category
    '    Calls: 
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::


    Private Sub Find_Files(ByRef subdir As System.IO.DirectoryInfo, ByRef InputTable As Object, _
                               ByRef FileSize() As Double, ByRef NumFiles() As Integer)

        Dim Temp As System.IO.FileInfo
        Dim LoopCounter As Integer
        Dim LoopCounter2 As Integer

        Try
            For Each Temp In subdir.GetFiles("*.*")
                For LoopCounter = 0 To UBound(InputTable)
                    ' Each InputTable row holds the category name at 0, the "yes"/"no" selection
                    ' flag at 1, and extensions without the dot from 2 on. An "ALL" entry matches
                    ' every file.
                    For LoopCounter2 = 2 To UBound(InputTable(LoopCounter))
                        'Warning - LoopCounter2 refer to Extensions with the InputTable
                        'LoopCounter1 referes to whether DOCs, XLS, GIFS, etc
                        If InputTable(LoopCounter)(LoopCounter2) = "ALL" _
                        Or Temp.Extension.ToUpper = "." & InputTable(LoopCounter)(LoopCounter2).ToUpper Then 'Compare if input table extension = file extensions
                            ' FileSize(n) and NumFiles(n) are indexed by InputTable row, so both
                            ' arrays must have at least UBound(InputTable)+1 slots.
                            FileSize(LoopCounter) += Temp.Length  'Summing the size of files
                            NumFiles(LoopCounter) += 1 'Summing number of files
                            ' Pushing both counters past their bounds ends both loops. Each file
                            ' is counted once, in the lowest-numbered category whose extension
                            ' list or "ALL" entry matches. A later category never sees a file that
                            ' an earlier one claimed.
                            LoopCounter2 = 9999 'Exiting the ForNext Loop -- LoopCounter2 referes to Extensions within the InputTable
                            LoopCounter = 9999 'Exiting the ForNext Loop -- LoopCounter1 referes to whether DOCs, XLS, GIFS, etc
                        End If
                    Next LoopCounter2
                Next LoopCounter
            Next Temp


        Catch UnauthAccEx As UnauthorizedAccessException
            MsgBox("Error in Form 'eDConfig' - You do not have the correct Access authority to the folder/file")
        Catch DirNotFoundEx As System.IO.DirectoryNotFoundException
            MsgBox("Error in Form 'eDConfig' - Directory Cannot be Found - Process Terminated")
        Catch FileNotFoundEx As System.IO.FileNotFoundException
            MsgBox("Error in Form 'eDConfig' - File Cannot be Found")
        Catch ex As Exception
            MsgBox("Error in Form 'eDConfig' - Routine 'Find_Files' - " & ex.Message)

        End Try

    End Sub

    Private Sub load_Files(ByRef subdir As System.IO.DirectoryInfo, ByRef Listview As ListView)
        Dim Temp As System.IO.FileInfo
        Dim SubItemList() As ListViewItem.ListViewSubItem
        Dim SubItemLoopCounter As Integer
        Dim MyItem As ListViewItem = Nothing
        Dim ImageCounter As Integer


        Try
            For Each Temp In subdir.GetFiles("*.*")

                ' The category comes from CurrEntry, which the caller must set to the ListView2
                ' row index first. Both sides are upper-cased, so ".DOC" matches "doc".
                For SubItemLoopCounter = 2 To UBound(InputTable(CurrEntry))
                    If InputTable(CurrEntry)(SubItemLoopCounter) = "ALL" _
                    Or Temp.Extension.ToUpper = "." & InputTable(CurrEntry)(SubItemLoopCounter).ToUpper Then
                        ImageCounter = GetIcon(Temp.Extension)

                        ' String.Replace throws ArgumentException on an empty search string, so
                        ' names without an extension must skip the Replace.
                        If Temp.Extension = "" Then
                            MyItem = New ListViewItem(Temp.Name, ImageCounter)
                        Else
                            ' The extension is swapped for a space, so the Name column shows the
                            ' bare name while the Type column carries the extension.
                            MyItem = New ListViewItem(Temp.Name.Replace(Temp.Extension, " "), ImageCounter)


                        End If


                        SubItemList = New ListViewItem.ListViewSubItem() _
                        {New ListViewItem.ListViewSubItem(MyItem, Temp.DirectoryName), _
                         New ListViewItem.ListViewSubItem(MyItem, ((Temp.Length + 511) / 1024).ToString("#,###KB")), _
                         New ListViewItem.ListViewSubItem(MyItem, Temp.Extension), _
                         New ListViewItem.ListViewSubItem(MyItem, Temp.LastWriteTime.ToString("MM/dd/yy HH:mm"))}
                        MyItem.SubItems.AddRange(SubItemList)
                        Listview.Items.Add(MyItem)
                        ' Pushing the counter past its bound ends the loop after the first match.
                        ' A file is listed once even when several extensions or "ALL" match.
                        SubItemLoopCounter = 9999
                    End If
                Next
            Next Temp

        Catch UnauthAccEx As UnauthorizedAccessException
            MsgBox("Error in Form 'eDConfig' - You do not have the correct Access authority to the folder/file")
        Catch DirNotFoundEx As System.IO.DirectoryNotFoundException
            MsgBox("Error in Form 'eDConfig' - Directory Cannot be Found - Process Terminated")
        Catch FileNotFoundEx As System.IO.FileNotFoundException
            MsgBox("Error in Form 'eDConfig' - File Cannot be Found")
        Catch ex As Exception
            MsgBox("Error in Form 'eDConfig' - Routine 'Load Files' - " & ex.Message)

        End Try
    End Sub

    Private Sub ListView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.Click

        ' Nothing to do.  Most of the work is done in the SelectedIndexChanged event
    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: ListView2_ItemChecked
    '  Purpose: When a listview item is checked, it will force the 'All' item in the 
    '           listview to be unchecked if selected afterwards
    '   Inputs: nada
    '  Outputs: nada
    '    Calls: if 'All' keyword is check
    ' Comments: The Loadingtypes flag is on right now because the test checked routine 
    '           is being used to automatically load the listview properly
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub ListView2_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView2.ItemChecked

        Dim l_ListItem As ListViewItem
        Dim l_ListItemCollection As ListView.CheckedListViewItemCollection

        ' While LoadingExtensions is True, checks are applied as loaded and the "All File Types"
        ' rule is not enforced.
        If Not (LoadingExtensions) And e.Item.Checked Then
            ' Selecting the checked row raises SelectedIndexChanged, which lists that category's
            ' files in ListView3.
            e.Item.Selected = True
            ' Row 0 is the "All File Types" row. Checking it unchecks every other row, and
            ' checking any other row unchecks row 0. Each uncheck raises ItemChecked again, but
            ' with Checked False, so it goes no further.
            If e.Item.Index = 0 Then
                l_ListItemCollection = ListView2.CheckedItems
                For Each l_ListItem In l_ListItemCollection

                    ' That row is matched by its text here but by index 0 above, so it must stay
                    ' first and keep this exact text.
                    If l_ListItem.Text = "All File Types" Then

                    Else
                        l_ListItem.Checked = False

                    End If

                Next

            Else
                ListView2.Items(0).Checked = False
            End If
        End If

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: ListView2_SelectedIndexChanged
    '  Purpose: This routine will takes the Selected Items in the Treeview control and
    '           loads it into the Listview2. This routine will ALSO load the detailed 
    '           folders listing into the Listview3.
    '   Inputs: ConfigTable - table that contains the original Configuration Table setup
    '  Outputs: Fills ListView2 and ListView3 with file listing information by
    '           category and folder.
    '    Calls: load_files - routine that recursively loads the listview3 info with file info
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::


    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged

        Dim LoopCounter As Integer
        Dim l_ListViewItem As System.Windows.Forms.ListViewItem
        Dim l_SelectedListViewItemCollection As System.Windows.Forms.ListView.SelectedListViewItemCollection
        Dim objdir As System.IO.DirectoryInfo


        ' This event also fires when the selection is cleared. The Count check then leaves
        ' ListView3 as it was.
        If Me.ListView2.SelectedItems.Count > 0 Then
            Me.ListView3.Items.Clear()
            Me.ListView3.Columns(0).Width = 100
            Me.ListView3.Columns(1).Width = 300
            Me.ListView3.Columns(2).Width = 90
            Me.ListView3.Columns(3).Width = 60
            Me.ListView3.Columns(4).Width = 100

            ' Loads the files of the selected category from all selected search folders

            If EDCommon.NumConfigEntries > 0 Then
                l_SelectedListViewItemCollection = Me.ListView2.SelectedItems
                For Each l_ListViewItem In l_SelectedListViewItemCollection

                    For LoopCounter = 0 To UBound(EDCommon.ConfigTable)
                        objdir = New System.IO.DirectoryInfo(EDCommon.ConfigTable(LoopCounter))
                        ' Saved folders that no longer exist are skipped without a message.
                        If objdir.Exists Then
                            ' CurrEntry is set to the category row here. WriteChecked also uses
                            ' CurrEntry as its write position, and Button1_Click resets it to 0
                            ' before that.
                            Me.CurrEntry = l_ListViewItem.Index
                            ' load_Files lists only files directly inside each saved folder.
                            ' Checked subfolders still appear because WriteChecked saves each one
                            ' as its own ConfigTable entry.
                            load_Files(objdir, Me.ListView3)
                        End If

                    Next

                Next
            End If

        End If

    End Sub


    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: TreeView1_AfterCheck
    '  Purpose: Calls the routine that checks for sub-nodes if main node checked
    '   Inputs: None
    '  Outputs: None
    '    Calls: ProcessCheck
    ' Comments:
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        ' ProcessCheck sets Checked on child nodes, which raises AfterCheck again. This flag makes
        ' those nested events return at once, so the cascade runs only once per user click.
        If ProcessingChecked Then Return
        ProcessingChecked = True
        ' The whole tree is walked from the root rather than just e.Node, because changed nodes
        ' are found by comparing each node's Checked with its Tag.
        ProcessCheck(TreeView1.Nodes(0))
        ProcessingChecked = False
    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: TreeView1_AfterSelect
    '  Purpose: Fills the Listview Control with a list of files within the selected folder
    '   Inputs: SearchFolder - Current folder to be search and folder maintained by user
    '  Outputs: The listview control.
    '    Calls: 
    ' Comments: This module displays a summary listing of all files within the selected
    '           folder. The listview control displays the list of files in a similar way
    '           to windows explorer. 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        Dim SelectedNode As TreeNode = TreeView1.SelectedNode
        Dim SearchFolderTemp As String = SelectedNode.FullPath
        Dim LoopCounter As Integer
        Dim Temp As System.IO.FileInfo
        Dim IconCounter As Integer
        Dim MyItem As ListViewItem
        MyItem = Nothing

        SearchFolderTemp = ModSearchFolder & IO.Path.DirectorySeparatorChar & SearchFolderTemp
        ' The selected folder's path is rebuilt from ModSearchFolder, as in WriteChecked.
        Dim File_List As New System.IO.DirectoryInfo(SearchFolderTemp)

        Me.ListView1.Items.Clear()
        Me.ListView1.Columns(0).Width = 140
        Me.ListView1.Columns(1).Width = 55
        Me.ListView1.Columns(2).Width = 130
        Me.ListView1.Columns(3).Width = 70


        Try
            For Each Temp In File_List.GetFiles("*.*")

                ' 1/12 3:11 PM  The code below assigns the proper icon to the summary file list

                IconCounter = GetIcon(Temp.Extension)
                If Temp.Extension = "" Then
                    MyItem = New ListViewItem(Temp.Name, IconCounter)
                Else
                    MyItem = New ListViewItem(Temp.Name.Replace(Temp.Extension, " "), IconCounter)

                End If

                Dim sub_items() As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem() _
                {New ListViewItem.ListViewSubItem(MyItem, Temp.Extension), _
                 New ListViewItem.ListViewSubItem(MyItem, Temp.LastWriteTime.ToString("MM/dd/yy HH:mm")), _
                 New ListViewItem.ListViewSubItem(MyItem, ((Temp.Length + 512) / 1024).ToString("#,###KB"))}

                MyItem.SubItems.AddRange(sub_items)
                ListView1.Items.Add(MyItem)
            Next Temp

        Catch UnauthAccEx As UnauthorizedAccessException
            ' Do nothing  (a bit of a fix for now, but ignoring access denied errors)
        Catch ex As Exception
            ' Temp is Nothing when GetFiles itself fails before any file is read.
            MsgBox("Error in Form 'eDConfig (TreeView After_Select)' - Problem with file " & If(Temp Is Nothing, "", Temp.Name) & " - " & ex.Message)
        End Try


    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: ProcessCheck
    '  Purpose: When a node is checked in the treeview, it checks all sub-nodes
    '   Inputs: node contains the sub-nodes
    '  Outputs: None
    '    Calls: Processsubnodes - loads all subnodes under the main nodes
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub ProcessCheck(ByVal node As TreeNode)

        Dim ChildNode As TreeNode

        ' Tag holds the last cascaded state, "checked" or "unchecked". A node whose Checked
        ' differs from its Tag is one the user just changed. Every node must start with a Tag
        ' matching its Checked state, and a Tag holding any other value never cascades.
        If node.Checked And node.Tag = "unchecked" Then
            node.Tag = "checked"
            node.Expand()
            If node.Nodes.Count > 0 Then
                For Each ChildNode In node.Nodes
                    ' Children get a matching Tag along with Checked. The recursive ProcessCheck
                    ' below then finds them already in step and does not cascade them a second
                    ' time.
                    ChildNode.Checked = True
                    ChildNode.Tag = "checked"
                    ProcessSubNodes(ChildNode)
                Next ChildNode
            End If
        End If

        If Not (node.Checked) And node.Tag = "checked" Then
            node.Tag = "unchecked"
            node.Expand()
            If node.Nodes.Count > 0 Then
                For Each ChildNode In node.Nodes
                    ChildNode.Checked = False
                    ChildNode.Tag = "unchecked"
                    ProcessSubNodesUncheck(ChildNode)
                Next ChildNode
            End If
        End If


        ' Every child is visited even when nothing changed at this level, since the user's click
        ' may be deeper in the tree.
        If node.Nodes.Count > 0 Then
            For Each ChildNode In node.Nodes
                ProcessCheck(ChildNode)

            Next ChildNode
        End If

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: ProcessSubNodes
    '  Purpose: When the Main node is Checked in the treeview, it then checks all
    '           children nodes. Note: Relationship Parent --> Day --> Month --> Year
    '   Inputs: node - current node TreeNode
    '  Outputs: Returns the node with all sub-nodes checked
    '    Calls: Itself - repeats the sequence until all 3 levels checked
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub ProcessSubNodes(ByVal node As TreeNode)

        Dim ChildNode As TreeNode

        If node.Nodes.Count > 0 Then

            For Each ChildNode In node.Nodes
                ChildNode.Checked = True
                ChildNode.Tag = "checked"
                ' Every descendant is set, so checking a node at any level marks its whole
                ' subtree.
                ProcessSubNodes(ChildNode)
            Next ChildNode
        End If

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: ProcessSubNodesUncheck
    '  Purpose: When the Main node is Unchecked in the treeview, it then unchecks all
    '           children nodes. Note: Relationship Parent --> Day --> Month --> Year
    '   Inputs: node - current node TreeNode
    '  Outputs: Returns the node with all sub-nodes unchecked
    '    Calls: Itself - repeats the checkbox unchecking until all nodes unchecked
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub ProcessSubNodesUncheck(ByVal node As TreeNode)

        Dim ChildNode As TreeNode

        If node.Nodes.Count > 0 Then

            For Each ChildNode In node.Nodes
                ChildNode.Checked = False
                ChildNode.Tag = "unchecked"
                ProcessSubNodesUncheck(ChildNode)
            Next ChildNode
        End If

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: Button1_Click
    '  Purpose: Stores the newly selected list of directories to search within a 
    '           'FolderToSearch' file. It will also update the total selected # of files
    '           and MB size and summary of selected # and MB size by file category.
    '   Inputs: CurrEntry - Current 'ConfigTable' number
    '           Configtable - One dimensional table of folder paths selected
    '  Outputs: FoldersToSearch.txt file and updated ConfigTable
    '    Calls: WriteChecked to store the selected folders in the FoldersToSearch.txt file
    '           PopulateSelectedFolders to re-display the selected folders
    '           GetFileStats - to gather the number of files for each file category
    '           LoadFileStats - to display the number of files for each file category
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Cursor = Cursors.WaitCursor  ' Changes the cursor to the 'Wait' icon

        ' File.Move throws when the target exists, so the old .backup is deleted first. If writing
        ' the new file then fails, the previous list survives as .backup.
        If My.Computer.FileSystem.FileExists(FoldersToSearch) = True Then  ' If file already exists, then

            If My.Computer.FileSystem.FileExists(FoldersToSearchBackup) = True Then  ' If file already exists,
                System.IO.File.Delete(FoldersToSearchBackup)  ' Then delete file
            End If

            System.IO.File.Move(FoldersToSearch, FoldersToSearchBackup)  ' Delete/Rename original

        End If

        Me.Label6.Text = ""  ' Clears an earlier failure, so this save is judged afresh
        Try
            Dim file_stream As New System.IO.FileStream(FoldersToSearch, _
            System.IO.FileMode.Create, System.IO.FileAccess.Write)
            Dim stream_writer As New System.IO.StreamWriter(file_stream)
            CurrEntry = 0
            ' ConfigTable is rebuilt from scratch. WriteChecked resizes it with ReDim Preserve on
            ' each checked node, so this initial size sets no limit.
            ReDim ConfigTable(1000)
            WriteChecked(TreeView1.Nodes(0), stream_writer)
            ' Trims the table to the entries written. With nothing checked, CurrEntry is 0 and the
            ' bound becomes -1, an empty array; NumConfigEntries of 0 then tells
            ' PopulateSelectedFolders to skip it.
            ReDim Preserve ConfigTable(CurrEntry - 1)
            NumConfigEntries = CurrEntry

            stream_writer.Close()
            file_stream.Close()

        Catch UnauthAccEx As UnauthorizedAccessException
            MsgBox("Error in Form 'eDConfig' - You do not have the correct Access authority to the folder/file")
            Me.Label6.Text = "Error -Changes Have NOT Been Saved!!!!"
        Catch DirNotFoundEx As System.IO.DirectoryNotFoundException
            MsgBox("Error in Form 'eDConfig' - Directory Cannot be Found - Restore Process Terminated")
            Me.Label6.Text = "Error -Changes Have NOT Been Saved!!!!"
        Catch FileNotFoundEx As System.IO.FileNotFoundException
            MsgBox("Error in Form 'eDConfig' - File Cannot be Found")
            Me.Label6.Text = "Error -Changes Have NOT Been Saved!!!!"
        Catch ex As Exception
            MsgBox("Error in Form 'eDConfig (Button1_Click)' - " & ex.Message)
            Me.Label6.Text = "Error -Changes Have NOT Been Saved!!!!"
        Finally
        End Try
        Me.Cursor = Cursors.Default  ' Resets the cursor back to it original 'deafult' state

        ' Failure is signalled only through this exact Label6 text, so the text here and in every
        ' catch block must stay identical.
        If Label6.Text = "Error -Changes Have NOT Been Saved!!!!" Then  ' Check current Label Text for message
            Exit Sub
        Else
            Beep()
            Label6.Text = "Changes Have Been Saved"
            Label6.Refresh()
        End If


        ' Order matters here. The folder list is redisplayed from the new ConfigTable, and
        ' GetFileStats must recount before LoadFileStats shows the counts. Likewise
        ' CalcCurrentBackupData must run before LoadStatusStrip shows its totals.
        PopulateSelectedFolders()

        ' The following code re-calculated the # Files and MB Size for each file category
        ' and definitely re-calculates the total file and MB size for all folders combined
        GetFileStats(NumConfigEntries)  ' Re-calculates the # of files and MB size by category
        LoadFileStats()  ' Displays the newly calculate file # and MB size
        CalcCurrentBackupData()    ' The following 2 routines actually calculate
        LoadStatusStrip()  ' the total # of files and MB size and shows the data on the status strip

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: WriteChecked
    '  Purpose: Stores the list of selected folder path search information in a 
    '           FoldersToSearch.txt file. This text file will be used as the Folder
    '           Search configuration table.
    '   Inputs: Node := the various levels of folder path information
    '           SW := Stream Writer that will write the path to the text file
    '  Outputs: The FoldersToSearch.txt file - final search folder selection list
    '    Calls: Itself - until done writing all selected folder paths to the file
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub WriteChecked(ByVal node As TreeNode, ByRef SW As IO.StreamWriter)

        Dim ChildNode As TreeNode
        Dim CurrLine As String

        Try
            ' A checked parent and each checked child are all written, each on its own line, so a
            ' folder can appear next to its own subfolders.
            If node.Checked Then 'if node is checked...
                'Write out the complete path for this node...
                SW.WriteLine(EDCommon.ModSearchFolder & IO.Path.DirectorySeparatorChar & node.FullPath)

                ReDim Preserve ConfigTable(CurrEntry)
                ConfigTable(CurrEntry) = EDCommon.ModSearchFolder & IO.Path.DirectorySeparatorChar & node.FullPath

                CurrEntry = CurrEntry + 1

            End If

        Catch UnauthAccEx As UnauthorizedAccessException
            MsgBox("Error in Form 'eDConfig' - You do not have the correct Access authority to the folder/file")
            Exit Sub
        Catch DirNotFoundEx As System.IO.DirectoryNotFoundException
            MsgBox("Error in Form 'eDConfig' - Directory Cannot be Found - Process Terminated")
            Exit Sub
        Catch FileNotFoundEx As System.IO.FileNotFoundException
            MsgBox("Error in Form 'eDConfig' - File Cannot be Found")
            Exit Sub
        Catch ex As Exception
            MsgBox("Error in Form 'eDConfig (WriteChecked)' - " & ex.Message)
            ' Exit Sub here skips this node's children. Its siblings are still handled by the
            ' caller's loop.
            Exit Sub
        End Try

        If node.Nodes.Count > 0 Then
            For Each childnode In node.Nodes
                WriteChecked(childnode, SW)    'Recursive call for all child nodes
            Next childnode
        End If

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: Button2_Click
    '  Purpose: Stores the newly selected list of file types (by category) to search. 
    '           It will also update the total selected # of files and MB size and the
    '           summary of selected # and MB size by file category.
    '   Inputs: Listview2 - contains folder type, # of files and MB size information
    '  Outputs: TypesOfFiles.txt file and updated selection flags in InputTable
    '    Calls: CalcCurrentBackupData - calculates the current backup files and MB size
    '           LoadStatusStrip - to display the # of files and MB size found to be selected
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Cursor = Cursors.WaitCursor  '  Changes the cursor to the 'Wait' icon

        ' Same rotation as Button1_Click: the old .backup is removed so File.Move can rename the
        ' current file.
        If My.Computer.FileSystem.FileExists(TypesOfFiles) = True Then  ' If file currently exists
            If My.Computer.FileSystem.FileExists(TypesOfFilesBackup) = True Then  ' Check for Backup file

                System.IO.File.Delete(TypesOfFilesBackup)  ' If exists, delete backup

            End If

            System.IO.File.Move(TypesOfFiles, TypesOfFilesBackup) ' Rename original file to backup

        End If

        Dim LoopCounter As Integer
        Dim CurrLine As String
        Dim l_listviewItem As ListViewItem
        Dim l_listviewItemCollection As ListView.ListViewItemCollection

        Try
            Dim file_stream As New System.IO.FileStream(TypesOfFiles, _
            System.IO.FileMode.Create, System.IO.FileAccess.Write)
            Dim stream_writer As New System.IO.StreamWriter(file_stream)

            l_listviewItemCollection = ListView2.Items
            For Each l_listviewItem In l_listviewItemCollection

                CurrLine = l_listviewItem.Text

                If l_listviewItem.Checked Then
                    ' Each line reads "name;yes|no;ext;ext...", for example "Name;yes;ext1;ext2".
                    ' The flag is also copied into InputTable, so CalcCurrentBackupData sees the
                    ' new selection without rereading the file.
                    CurrLine = CurrLine & ";yes"
                    InputTable(l_listviewItem.Index)(1) = "yes"
                Else
                    CurrLine = CurrLine & ";no"
                    InputTable(l_listviewItem.Index)(1) = "no"
                End If

                ' Extensions from index 2 on are written unchanged, so the file keeps the
                ' InputTable row layout.
                For LoopCounter = 2 To UBound(InputTable(l_listviewItem.Index))
                    CurrLine = CurrLine & ";" & InputTable(l_listviewItem.Index)(LoopCounter) ' All data separated by semi-col's
                Next

                stream_writer.WriteLine(CurrLine)

            Next

            stream_writer.Close()
            file_stream.Close()

            Beep()
            Label6.Text = "Changes Have Been Saved"
            Label6.Refresh()

        Catch UnauthAccEx As UnauthorizedAccessException
            MsgBox("Error in Form 'eDConfig' - You do not have the correct Access authority to the folder/file")
            Label6.Text = "DATA NOT UPDATED!!!"
            Label6.Refresh()
            Cursor = Cursors.Default
            Exit Sub
        Catch DirNotFoundEx As System.IO.DirectoryNotFoundException
            MsgBox("Error in Form 'eDConfig' - Directory Cannot be Found - Data Not Updated")
            Label6.Text = "DATA NOT UPDATED!!!"
            Label6.Refresh()
            Cursor = Cursors.Default
            Exit Sub
        Catch FileNotFoundEx As System.IO.FileNotFoundException
            MsgBox("Error in Form 'eDConfig' - File Cannot be Found")
            Label6.Text = "DATA NOT UPDATED!!!"
            Label6.Refresh()
            Cursor = Cursors.Default
            Exit Sub
        Catch ex As Exception
            MsgBox("Error in Form 'eDConfig (Button2)' - " & ex.Message)
            Label6.Text = "DATA NOT UPDATED!!!"
            Label6.Refresh()
            Cursor = Cursors.Default
            Exit Sub
        Finally
        End Try

        CalcCurrentBackupData()  ' Calculates the current backup files and MB size
        LoadStatusStrip()  ' Displays the current backup files and MB sizes on the status strip
        Cursor = Cursors.Default  ' Resets the cursor back to the default icon

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: ComboBox1_SelectedIndexChanged
    '  Purpose: Permits the user to change the screen options on the 'Schedule' screen
    '   Inputs: Comobox 'Daily/Weekly' selection option chosen by user
    '  Outputs: Comobox 'Daily/Weekly' selection option on screen
    '    Calls: None
    ' Comments: Changes the 'Days' label to 'Weeks' if Weekly option is chosen by user
    '           and vice versa
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Any text other than "Weekly", including an empty one, shows "Days".
        If ComboBox1.Text = "Weekly" Then
            Label3.Text = "Weeks"
        Else
            Label3.Text = "Days"
        End If

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: Button3_Click
    '  Purpose: Stores the user selected schedule information
    '   Inputs: AutoBackup - Option that user chooses to do auto backups
    '           DailyWeekly - Option to specify that user wants backup to do daily or weekly
    '   Inputs: bkupTime - Time that automatic backup takes place
    '           Interval - Specified in the # of days or weeks between automatic backups
    '           Reminder - # of days interval left to alert user that backup is needed
    '           FirstBackup - Date/Time of the Next scheduled backup
    '           NextBackup - Date of the Next scheduled backup
    '           BackupDir - Directory where Automatic Backup info will be stored in
    '  Outputs: BackupSchedule.txt file and Upddated Schedule parameters above
    '    Calls: Update_Config - routine that updates the BackupSchedule.txt file
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim l_nextBackup As Date

        If RadioButton1.Checked Then
            ' Joins the date part of DateTimePicker2 with the "hh:mm tt" text of DateTimePicker1.
            ' The string is converted to a Date through the current culture. DateTimePicker2's own
            ' time is ignored here, though FirstBackup below keeps the full picker value.
            l_nextBackup = DateTimePicker2.Value.Date & " " & DateTimePicker1.Text

            If Now > l_nextBackup Then
                MsgBox("The Date and Time of your first scheduled backup has passed")
                Exit Sub
            End If

            ' ReadOnly only blocks typing; the arrows can still reach the minimum of zero, so zero
            ' is checked here.
            If NumericUpDown1.Value = 0 Then
                MsgBox("The daily/weekly frequency must be greater than zero")
                NumericUpDown1.ForeColor = Drawing.Color.Red
                Exit Sub
            Else
                NumericUpDown1.ForeColor = Drawing.Color.Black
            End If

            If NumericUpDown2.Value = 0 Then
                MsgBox("The reminder period must be greater than zero")
                NumericUpDown2.ForeColor = Drawing.Color.Red
                Exit Sub
            Else
                NumericUpDown2.ForeColor = Drawing.Color.Black
            End If

            ' Until the save, the chosen backup folder exists only in Label14.
            ' SetControlAttributes fills it with the Desktop path when Yes is chosen.
            If Label14.Text = "" Then
                MsgBox("You Must Select a Folder For Quarodex To Store You Automatic Backups")
                Exit Sub
            End If

            ' Filling in the backup data

            AutoBackup = "yes"
            DailyWeekly = ComboBox1.Text
            bkupTime = DateTimePicker1.Text
            Interval = NumericUpDown1.Value
            Reminder = NumericUpDown2.Value
            FirstBackup = DateTimePicker2.Value
            NextBackup = l_nextBackup
            BackupDir = Label14.Text

        Else
            ' Turning the schedule off clears every schedule value and the folder label before
            ' Update_Config is called.
            AutoBackup = "no"
            DailyWeekly = ""
            bkupTime = ""
            Interval = 0
            Reminder = 0
            FirstBackup = Nothing
            NextBackup = Nothing
            BackupDir = ""
            Label14.Text = ""


        End If

        Cursor = Cursors.WaitCursor  ' Changes the cursor to the 'Wait' icon
        Update_Config()  ' Updates the Schedule File with new schedule information
        Beep()  ' Sends a bing or something to indicate the file was saved
        Label6.Text = "Changes have been saved"  ' Indicates to data has been saved on the label
        Label6.Refresh()  ' Reloads the label to show the new text

        Cursor = Cursors.Default  ' Resets the cursor back to the default icon
    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: RadioButton5_Checked
    '  Purpose: If this button (radiobutton5) is checked, then turn on the browse
    '           button. Otherwise, disable the browse button
    '   Inputs: Status of the browse button
    '  Outputs: Status of the button
    '    Calls: None
    ' Comments: Button11.enabled = true will enable the 'Browse' button
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged

        If Not (LoadingOptions) Then   ' If we are not loading the options, then
            If RadioButton5.Checked Then   ' If Radio Button has been clicked
                Button11.Enabled = True   ' Sets the Browse Button (Button 11) to enabled 'True'
            Else
                Button11.Enabled = False  ' Sets the Browse Button (Button 11) to enabled 'False'
            End If
        Else
            Button11.Enabled = True   ' If we are loading the options data, enable browse button
        End If


    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: LoadFileStats
    '  Purpose: Displays the number and size of found files for each file category
    '           in the Listview control on the 'Select Files' screen.
    '   Inputs: FileSize - Total number of MBs for each file category
    '           NumFiles - Total number of files found for each file category
    '           InputTable - Table containing the categories of file types (i.e. doc, excel)
    '  Outputs: Loads the listview control with the corresponding file stats
    '    Calls: None
    ' Comments: Resets the listview control (Listview2) with new stats based on the
    '           folders selected
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub LoadFileStats()

        Dim LoopCounter As Integer
        Dim ImageCounter As Integer
        Dim MyItem As ListViewItem
        Dim SubItemList() As ListViewItem.ListViewSubItem
        MyItem = Nothing

        ListView2.Items.Clear()
        ListView2.Columns(0).Width = 190
        ListView2.Columns(1).Width = 55
        ListView2.Columns(2).Width = 100

        For LoopCounter = 0 To UBound(InputTable)
            ' The row number picks the ImageList1 icon for the category. A row past 6 matches no
            ' Case and keeps the previous row's icon.
            Select Case LoopCounter
                Case 0
                    ImageCounter = 2
                Case 1
                    ImageCounter = 3
                Case 2
                    ImageCounter = 7
                Case 3
                    ImageCounter = 6
                Case 4
                    ImageCounter = 4
                Case 5
                    ImageCounter = 5
                Case 6
                    ImageCounter = 8
            End Select
            ' ListView2 rows are added in InputTable order and never sorted. Button2_Click and
            ' ListView2_SelectedIndexChanged use the row Index directly as the InputTable index,
            ' so this order must stay aligned.
            MyItem = New ListViewItem(CStr(InputTable(LoopCounter)(0)), ImageCounter)

            SubItemList = New ListViewItem.ListViewSubItem() _
            {New ListViewItem.ListViewSubItem(MyItem, NumFiles(LoopCounter).ToString("##,##0")), _
            New ListViewItem.ListViewSubItem(MyItem, ((FileSize(LoopCounter) + 511) / 1024).ToString("#,###,##0KB"))}

            MyItem.SubItems.AddRange(SubItemList)

            If InputTable(LoopCounter)(1) = "yes" Then
                MyItem.Checked = True
                MyItem.Tag = "checked"
            Else
                MyItem.Tag = "unchecked"
            End If

            ListView2.Items.Add(MyItem)

        Next

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: RadioButton4_CheckedChanged
    '  Purpose: Sets the Radio button 4 to checked and disables the Browse button
    '   Inputs: Radiobutton 4 setting
    '  Outputs: Screen settings - Browse button setting if a button is checked
    '    Calls: None
    ' Comments: Selects the button for the user if put cursor in of the checked
    '           radio box buttons
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' Browse is disabled for the other choices by RadioButton5's handler. This handler
        ' disables it for My Documents even while options are loading.
        If RadioButton4.Checked Then
            Button11.Enabled = False
        End If
    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: Button4_Click
    '  Purpose: Stores the user selected Starting point for Directories to be searched
    '           Also, sets the search folder to reflect the 'Modular Search Folder' option
    '   Inputs: RadioButton5.Checked - True is checked. Otherwise, False
    '           RadioButton4.Checked - True is checked. Otherwise, False
    '           Label5.Text - String value containing the custom search folder path
    '  Outputs: Starting Search Folder and Modular Search Folder data in file and in variable
    '    Calls: Update_Folder_Search
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        InputError = False  ' Set when the choice is refused, so Next stays on this step
        If RadioButton7.Checked = True Then  ' If My Music Radio Button clicked, then
            StartSearchFolder = My.Computer.FileSystem.SpecialDirectories.MyMusic  ' Set the start search folder = MyMusic directory

            ' ModSearchFolder is the parent of the start folder; "D:\Data\Music" gives "D:\Data".
            ' Tree paths are rebuilt as ModSearchFolder & IO.Path.DirectorySeparatorChar & node.FullPath.
            ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))
            SearchType = RadioButton7.Tag


        ElseIf RadioButton4.Checked = True Then
            StartSearchFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))
            SearchType = RadioButton4.Tag
        ElseIf RadioButton6.Checked = True Then
            StartSearchFolder = My.Computer.FileSystem.SpecialDirectories.MyPictures
            ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))
            SearchType = RadioButton6.Tag


            ' The line of code below actually writes the starting folder info to the Windows Registry
            ' so that the Start Backup screen is always pre-set to the current search folder

        ElseIf RadioButton5.Checked = True Then
            ' Only the custom choice needs a user-picked folder. Only this choice is written to
            ' the Last Start registry value, which edconfig_Load shows in Label5 next time.
            If Label5.Text = "" Then
                MsgBox("You Must Select The Folder Where You Would Like Quarodex To Start The Search")
                InputError = True
                Exit Sub
            Else
                StartSearchFolder = Label5.Text
                ModSearchFolder = StartSearchFolder.Substring(0, StartSearchFolder.LastIndexOf(IO.Path.DirectorySeparatorChar))

                SearchType = RadioButton5.Tag
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\quaroDex\Backup 3.0", "Last Start", Label5.Text)
            End If

        End If

        Beep()  ' I simple beep command
        Cursor = Cursors.Default  ' This returns the cursor back to default state
        Update_Folder_Search()  ' This routine actually writes the setup info to the 'StartSearch.txt' file
        Label6.Text = "Changes Have Been Saved"  ' Displays the message below the 'Select Files' message on the interface
        Label6.Refresh()

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: Button5_Click 
    '  Purpose: Allows the user to set the directory path for storing the scheduled backup
    '   Inputs: DirectoryName - the name and location of the folder selected by user
    '  Outputs: Label14 - label on the 'Schedule' screen showing location user selected
    '    Calls: DirectoryDialog - Windows 'Browse' dialog that permits user to select the path
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
        FolderBrowserDialog1.Description = "Please Select The Folder in Which You Would Like Quarodex to Store Your Scheduled Backups"
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then  ' If user selected a folder

            Label14.Text = FolderBrowserDialog1.SelectedPath  ' Show the selected folder

        End If

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: SetControlAttributes
    '  Purpose: Disbales the Label, Chekcboxes, Datetimepicker numericupdown and button
    '           attributes of the Schedule form screen. Specifically, based on whether
    '           the user is setting up or disabling the auto backup.
    '   Inputs: The current status of the Radiobutton (yes or no)
    '  Outputs: The Form enabled features based on the button selected
    '    Calls: nothing
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    Private Sub SetControlAttributes()

        If RadioButton2.Checked Then  ' If user checks no radio button
            Label1.Enabled = False  ' Disable the label
            Label2.Enabled = False
            Label3.Enabled = False  ' Disable the label
            Label4.Enabled = False
            Label11.Enabled = False
            Label13.Enabled = False
            Label14.Enabled = False
            ComboBox1.Enabled = False  ' Disable combo box
            DateTimePicker1.Enabled = False  ' Disable date time picker box
            DateTimePicker2.Enabled = False  ' Disable date time picker box
            NumericUpDown1.Enabled = False  ' Disable numeric component
            NumericUpDown2.Enabled = False  ' Disable numeric component
            Button5.Enabled = False  ' Disable Browse Button

        Else   ' User selects Yes Radio Button
            Label1.Enabled = True  ' Enable the label
            Label2.Enabled = True
            Label3.Enabled = True  ' Enable the label
            Label4.Enabled = True
            Label11.Enabled = True
            Label13.Enabled = True
            Label14.Enabled = True
            ' When Yes is chosen and no folder is set yet, the Desktop becomes the default backup
            ' folder.
            If Label14.Text = "" Then Label14.Text = My.Computer.FileSystem.SpecialDirectories.Desktop  ' Gets the original backup folder location
            ComboBox1.Enabled = True  ' Enable combo box
            DateTimePicker1.Enabled = True  ' Enable date time picker box
            DateTimePicker2.Enabled = True  ' Enable date time picker box
            NumericUpDown1.Enabled = True  ' Enable numeric component
            NumericUpDown2.Enabled = True  ' Enable numeric component
            Button5.Enabled = True
        End If


    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: RadioButton1_CheckedChanged
    '  Purpose: If user selects Radio button 1, then this code enables the Schedule 
    '           feature interface for user to develop a schedule
    '   Inputs: RadioButton1 - the status of the Yes radio button
    '   Output: None
    '    Calls: SetControlAttributes
    ' Comments: Radio button 1 = Yes. This initiates the auto backup feature
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Switching radios raises CheckedChanged on both buttons. Acting only on the newly checked
        ' one runs SetControlAttributes once per switch.
        If RadioButton1.Checked = True Then
            SetControlAttributes()
        End If
    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: RadioButton2_CheckedChanged
    '  Purpose: Calls the routine that disables the schedule feature based on the setting
    '           of Radio Button 2 (No Schedule) option
    '   Inputs: RadioButton2 - the status of the No Schedule radio button
    '   Output: None
    '    Calls: SetControlAttributes
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            SetControlAttributes()
        End If
    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: GetIcon
    '  Purpose: Sets the ListView icon based on the type of file extension that is found
    '           in a given folder. 
    '   Inputs: FileExtension := file extension of a given file in a folder
    '   Output: The index of the proper file icon to use in the folder listview control
    '    Calls: None
    ' Comments: The index # refers to the imagelist source to be used. As of now, the
    '           image list has the file count in all files icon in the 1st position (0).
    '           I did this with 1 'dummy' position
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Function GetIcon(ByRef fileExtension As String) As Integer

        Dim l_fileExtension As String
        ' Lower-cased first, so the match ignores case. The result indexes ImageList1, with 1 for
        ' any unlisted extension.
        l_fileExtension = fileExtension.ToLower

        Select Case l_fileExtension

            Case ".doc"
                Return 9
            Case ".xls"
                Return 10
            Case ".csv"
                Return 11
            Case ".mdb", ".mde", ".mda"
                Return 12
            Case ".html", ".htm"
                Return 14
            Case ".pdf"
                Return 16
            Case ".jpg", ".bmp", ".png", ".jpeg", ".tif", ".tiff"
                Return 17
            Case ".mp3", ".wma", ".ra", ".ogg", ".shn", ".mpa", ".pls", ".wav", ".au", ".m3u", ".mid", ".midi"
                Return 15
            Case ".qdf", ".qel", ".qpa", ".osd"
                Return 18

            Case Else
                Return 1

        End Select


    End Function

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: Button11_Click
    '  Purpose: Browse dialogue box for the user to select the folder for 'Custom' 
    '           Search option
    '   Inputs: DirectoryName - name and path of the custom search folder
    '  Outputs: Label5 - label that shows the custom search folder path
    '    Calls: Directory Searcher box
    ' Comments: The path is written to the registry when the changes are saved
    '  Created: 1/22/08
    '  Changed: 
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then  ' If user selecte a folder...

            Label5.Text = FolderBrowserDialog1.SelectedPath  ' Display folder in folder label

        Else  ' Error check just to double check a folder has been chosen
            ' Cancelling keeps the previous folder. The message appears only when no folder has
            ' been chosen at all.
            If Label5.Text = "" Then  ' Give user error message if blank
                MsgBox("You Must Select The Folder Where You Would Like Quarodex To Start The Search")
            End If
        End If

    End Sub

    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    '     Name: LoadStatusStrip
    '  Purpose: Load the number of files and file size in the current backup folders and
    '           in the current backup (if backups turned on) to the status strip control
    '           on the form interface
    '   Inputs: CurrentBackupFiles - number of current files to be backed up
    '           CurrentBackupMB - size of the MBs of files to be backed up
    '  Outputs: Status bar with the number of files and size of files to be backed up
    '    Calls: none
    ' Comments: 
    '  Created: 1/22/08
    '  Changed: 1/28/08 - redesigned to add MB as style as per tech support suggestion
    '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    Private Sub LoadStatusStrip()

        ToolStripStatusLabel1.Text = "Number of Files in Current Backup is " & CurrBackupNumFiles.ToString("###,##0")
        ToolStripStatusLabel2.Text = "Size of Files in Current Backup is " & CurrBackupSize.ToString("#,###,##0 MB")

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub label23_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If CurrScreen = "Start Search" Then
            Edmenu.Activate()
            Me.Close()

        ElseIf CurrScreen = "File Type Search" Then
            PopulateSelectedFolders()
            GroupBox1.Visible = True
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Visible = False
            CurrScreen = "Folder Search"
            Label8.BringToFront()

        ElseIf CurrScreen = "Folder Search" Then
            CurrScreen = "Start Search"
            GroupBox3.Visible = True
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox4.Visible = False
            Label7.BringToFront()
        End If

    End Sub

    Private Sub label24_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If CurrScreen = "Start Search" Then
            Button4_Click(sender, e)
        ElseIf CurrScreen = "Folder Search" Then
            Button1_Click(sender, e)
        ElseIf CurrScreen = "File Type Search" Then
            Button2_Click(sender, e)
        End If

    End Sub

    Private Sub PopulateSelectedFolders()

        Dim LoopCounter As Integer

        ListBox2.Items.Clear()
        ' UBound is used only when NumConfigEntries > 0, since an empty ConfigTable has nothing to
        ' list.
        If NumConfigEntries > 0 Then
            For LoopCounter = 0 To UBound(ConfigTable)
                ListBox2.Items.Add(ConfigTable(LoopCounter))
            Next
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click
        feDmenu.Visible = True
        feDmenu.WindowState = FormWindowState.Normal
        Me.Close()
    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click

        CurrScreen = "Start Search"
        GroupBox3.Visible = True
        GroupBox1.Visible = False
        GroupBox2.Visible = False
        GroupBox4.Visible = False
        Label7.BringToFront()
        Me.Label23.Visible = True
        Me.Label24.Visible = True

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        CurrScreen = "Schedule"
        GroupBox2.Visible = True
        GroupBox1.Visible = False
        GroupBox3.Visible = False
        GroupBox4.Visible = False
        Label10.BringToFront()
        Me.Label23.Visible = False
        Me.Label24.Visible = False

    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        EdBackup.Show()
        Me.Close()
    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click
        EDRestore.Show()
        Me.Close()
    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click

        ' Back moves one step earlier. From Start Search it returns to the menu form and closes
        ' this one.
        If CurrScreen = "Start Search" Then
            feDmenu.Visible = True
            feDmenu.Activate()
            Me.Close()

        ElseIf CurrScreen = "File Type Search" Then
            PopulateSelectedFolders()
            GroupBox1.Visible = True
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Visible = False
            CurrScreen = "Folder Search"
            Label8.BringToFront()


        ElseIf CurrScreen = "Folder Search" Then
            CurrScreen = "Start Search"
            GroupBox3.Visible = True
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox4.Visible = False
            Label7.BringToFront()

        ElseIf CurrScreen = "Schedule" Then
            GroupBox4.Visible = True
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            Me.Label23.Visible = True
            Me.Label24.Visible = True
            ' Coming back from Schedule, the selection is cleared so ListView3 does not show a
            ' stale category.
            Me.ListView2.SelectedItems.Clear()
            Me.ListView3.Items.Clear()

            CurrScreen = "File Type Search"
            Label9.BringToFront()
            CalcCurrentBackupData()    ' The following 2 routines actually calculate
            LoadStatusStrip()
        End If

        Me.Label6.Text = ""
        Me.Label6.Refresh()

    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click

        If CurrScreen = "Start Search" Then
            Button4_Click(sender, e)
            If InputError Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' The start folder may have just changed, so the old tree is removed and rebuilt. This
            ' needs the tree to have a root node.
            TreeView1.Nodes(0).Remove()
            PopulateTreeView(TreeView1)
            UpdateFolderTree = False
            GroupBox1.Visible = True
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Visible = False
            ListView1.Items.Clear()
            CurrScreen = "Folder Search"
            Label8.BringToFront()
            PopulateSelectedFolders()
            Cursor = Cursors.Default

        ElseIf CurrScreen = "Folder Search" Then
            ' Saves the folder selection before moving on to the file types step.
            Button1_Click(sender, e)
            GroupBox4.Visible = True
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox3.Visible = False

            'All Code below added in to iniitiualize form screen presentation
            'The only reason we added here is because of back button
            'If back button pressed, then incorrect screen might be deisplayed
            'Once can safely assume 'CalcCurrentBackupData' and 'LoadStatusStrip'
            'has been executed previously...exception: if case of back button,
            'these have not been activiated resulting in severe differences between routines

            Me.ListView2.SelectedItems.Clear()
            Me.ListView3.Items.Clear()
            Me.Label23.Visible = True
            Me.Label24.Visible = True
            CurrScreen = "File Type Search"
            Label9.BringToFront()

        ElseIf CurrScreen = "File Type Search" Then
            Button2_Click(sender, e)
            CurrScreen = "Schedule"
            GroupBox2.BringToFront()
            GroupBox2.Visible = True
            GroupBox1.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Visible = False
            Me.Label23.Visible = True
            ' Schedule is the last step, so Next is hidden there.
            Me.Label24.Visible = False
            Label10.BringToFront()
        End If

        ' Clearing Label6 also removes the error text that Button1_Click tests, so a later save is
        ' judged afresh.
        Me.Label6.Text = ""
        Me.Label6.Refresh()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim browse As New System.Windows.Forms.WebBrowser
        ' Passing True opens the page in a separate browser window, so this WebBrowser is never
        ' placed on the form.
        browse.Navigate("http://www.vendor-help.example/html/guide.html", True)

    End Sub
End Class
