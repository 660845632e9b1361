Imports System.Reflection

Public Class Main_Window_Tests

    <Fact()> _
    Public Sub The_Main_Window_Logs_Its_Start_And_Hides_To_The_Tray()
        ' Each test starts from an empty open file and a fresh log box.
        Start_Behind_The_Check()
        Dim Window As New frmOrganizer
        Window.Show()
        Try
            ' Four tab pages, and a tray icon that is visible and has an image, because the window
            ' can hide to the tray.
            Assert.Equal(4, Window.tc.TabPages.Count)
            Assert.True(Window.TrayIcon.Visible)
            Assert.NotNull(Window.TrayIcon.Icon)
            Assert.EndsWith("Program Started" & vbNewLine, Window.tbLog.Text)

            Window.miHide.PerformClick()
            Assert.False(Window.Visible)
            Window.miShow.PerformClick()
            Assert.True(Window.Visible)
            ' Close hides the window without disposing it, so the program goes on in the tray.
            Window.Close()
            Assert.False(Window.Visible)
            Assert.False(Window.IsDisposed)
        Finally
            ' The window's scheduler invokes on the window's thread every second; stopping it in
            ' Finally keeps it out of later tests.
            Stop_The_Main_Window_Scheduler(Window)
        End Try
    End Sub

    <Fact()> _
    Public Sub The_Job_Editor_Keeps_Only_Folders_That_Exist()
        Start_Behind_The_Check()
        Dim Editor As New Job_Editor_List_View
        Dim Folder As String = New_Folder("a.txt")
        Dim Saved_Node As New TreeNode(Folder)
        Saved_Node.Tag = Folder
        Saved_Node.Checked = True
        Current_File_Manager.File_Manager.Jobs.Job = New_Job("Docs", Folder)
        Current_File_Manager.File_Manager.Jobs.Job.Nodes.Add(New Node_Item(Saved_Node))
        ' Start rebuilds the tree from the job's saved nodes; a checked node whose folder exists
        ' comes back first.
        Editor.Start()
        Assert.Equal(Folder, Editor.db.tv.Nodes(0).Tag)

        ' NewOne empties the tree of the saved folder.
        Editor.NewOne()
        For Each Node As TreeNode In Editor.db.tv.Nodes
            Assert.NotEqual(Folder, Node.Tag)
        Next
        ' lv_MouseUp is private, so reflection raises a right click; the context menu must then
        ' show Save As.
        GetType(Job_Editor_List_View).GetMethod("lv_MouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Editor, New Object() {Nothing, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
        Assert.True(Editor.cmJEmi_Save_As.Visible)

        Editor.Add_Folder(Folder)
        ' Only the existing folder is kept; the path under it that was never made adds no editor,
        ' so one editor remains.
        Editor.Add_Folder(Path.Combine(Folder, "gone"))

        Dim Editors As Job_Editor_Collection = Current_File_Manager.File_Manager.Jobs.Job.Editors
        Assert.Equal(1, Editors.Count)
        Assert.Equal(Folder, Editors(0).Full_Folder_Path)
        ' Column 5 of the editor's list shows the folder's full path.
        Assert.Equal(Folder, Editor.lv.Items(0).SubItems(5).Text)

        ' With no node selected, Add Folder and Remove Folder on the tree's menu change nothing.
        Editor.db.tv.SelectedNode = Nothing
        Editor.db.miAddFolder.PerformClick()
        Editor.db.miRemoveFolder.PerformClick()
        Assert.Equal(1, Editors.Count)
    End Sub

    <Fact()> _
    Public Sub The_Jobs_List_Drops_Jobs_Without_Folders_And_Deletes_One()
        Start_Behind_The_Check()
        New_Job("Docs", New_Folder())
        New_Job("Empty")
        New_Job("Music", New_Folder())
        Dim List As New Job_Collection_ListView
        ' Empty has no folder, so Start lists two rows for three jobs, in the order they were
        ' added.
        List.Start()
        Assert.Equal(2, List.lv.Items.Count)
        Assert.Equal("Docs", List.lv.Items(0).SubItems(1).Text)

        ' Remove deletes the job from the open file as well as the row.
        List.Remove(List.lv.Items(0))

        Assert.Equal(1, Current_File_Manager.File_Manager.Jobs.Count)
        Assert.Equal("Music", List.lv.Items(0).SubItems(1).Text)

        New_Job("Video", New_Folder())
        New_Job("Books", New_Folder())
        List.Start()
        Dim Replacement As New Job_Item
        Replacement.List_View = List.lv
        ' The third job, Books, is replaced by a new Job_Item tied to the list; after Update,
        ' column 2 reads 1, 1 and 0, the folderless replacement last.
        Current_File_Manager.File_Manager.Jobs.Replace(2, Replacement)
        Replacement.Update()
        Assert.Equal(New String() {"1", "1", "0"}, New String() {List.lv.Items(0).SubItems(2).Text, List.lv.Items(1).SubItems(2).Text, List.lv.Items(2).SubItems(2).Text})

        ' Gives the list a handle so that selecting an item in code takes effect.
        List.CreateControl()
        List.lv.Items(0).Selected = True
        List.ItemsSelected = List.lv.SelectedItems
        ' Only Video is left: Music, the selected first row, and the folderless replacement are
        ' both gone.
        List.RemoveSelected()
        Assert.Equal(1, Current_File_Manager.File_Manager.Jobs.Count)
        Assert.Equal("Video", Current_File_Manager.File_Manager.Jobs(0).Name)
    End Sub

    <Fact()> _
    Public Sub The_Preferences_Dialog_Keeps_The_Choice_In_The_File()
        Start_Behind_The_Check()
        Dim File_Name As String = Path.Combine(New_Folder(), "prefs.ogn")
        ' The name stored here is where closing the dialog saves the open file.
        Open_File_Named(File_Name)
        Dim Dialog As New frmPreferences
        Dialog.Show()

        Dialog.rbOnlyIfNew.Checked = True
        Dialog.btnClose.PerformClick()

        Assert.Equal(Preferences.Overwrite_Options.OnlyIfNewer, Current_File_Manager.File_Manager.Preferences.Overwrite)
        ' XmlSerializer writes the enum by its member name, so the file holds OnlyIfNewer.
        Assert.Contains("<Overwrite>OnlyIfNewer</Overwrite>", File.ReadAllText(File_Name))
    End Sub

    <Fact()> _
    Public Sub Help_Ships_Its_Page_And_The_About_Box_Names_The_Program()
        ' The help page must be copied beside the test assembly.
        Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help/default.htm")))

        Dim About As New frmAboutUs
        About.Show()
        Assert.Contains(Licensing.Product_Title, About.lblAbout.Text)
        About.btnOK.PerformClick()
        Assert.True(About.IsDisposed)
    End Sub

End Class
