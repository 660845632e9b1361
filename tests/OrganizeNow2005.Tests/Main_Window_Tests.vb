Imports System.Reflection

Public Class Main_Window_Tests

    <Fact()> _
    Public Sub The_Main_Window_Logs_Its_Start_And_Hides_To_The_Tray()
        Start_Behind_The_Check()
        Dim Window As New frmOrganizer
        Window.Show()
        Dim Scheduler As SchedulerThread = GetType(frmOrganizer).GetField("ST", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Window)
        Try
            Assert.Equal(4, Window.tc.TabPages.Count)
            Assert.True(Window.TrayIcon.Visible)
            Assert.NotNull(Window.TrayIcon.Icon)
            Assert.EndsWith("Program Started" & vbNewLine, Window.tbLog.Text)

            Window.miHide.PerformClick()
            Assert.False(Window.Visible)
            Window.miShow.PerformClick()
            Assert.True(Window.Visible)
            Window.Close()
            Assert.False(Window.Visible)
            Assert.False(Window.IsDisposed)
        Finally
            Scheduler.Quit()
            Do While Scheduler.Worker.IsAlive
                Application.DoEvents()
            Loop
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
        Editor.Start()
        Assert.Equal(Folder, Editor.db.tv.Nodes(0).Tag)

        Editor.NewOne()
        For Each Node As TreeNode In Editor.db.tv.Nodes
            Assert.NotEqual(Folder, Node.Tag)
        Next

        Editor.Add_Folder(Folder)
        Editor.Add_Folder(Path.Combine(Folder, "gone"))

        Dim Editors As Job_Editor_Collection = Current_File_Manager.File_Manager.Jobs.Job.Editors
        Assert.Equal(1, Editors.Count)
        Assert.Equal(Folder, Editors(0).Full_Folder_Path)
        Assert.Equal(Folder, Editor.lv.Items(0).SubItems(5).Text)
    End Sub

    <Fact()> _
    Public Sub The_Jobs_List_Drops_Jobs_Without_Folders_And_Deletes_One()
        Start_Behind_The_Check()
        New_Job("Docs", New_Folder())
        New_Job("Empty")
        New_Job("Music", New_Folder())
        Dim List As New Job_Collection_ListView
        List.Start()
        Assert.Equal(2, List.lv.Items.Count)
        Assert.Equal("Docs", List.lv.Items(0).SubItems(1).Text)

        List.Remove(List.lv.Items(0))

        Assert.Equal(1, Current_File_Manager.File_Manager.Jobs.Count)
        Assert.Equal("Music", List.lv.Items(0).SubItems(1).Text)
    End Sub

    <Fact()> _
    Public Sub The_Preferences_Dialog_Keeps_The_Choice_In_The_File()
        Start_Behind_The_Check()
        Dim File_Name As String = Path.Combine(New_Folder(), "prefs.ogn")
        Open_File_Named(File_Name)
        Dim Dialog As New frmPreferences
        Dialog.Show()

        Dialog.rbOnlyIfNew.Checked = True
        Dialog.btnClose.PerformClick()

        Assert.Equal(Preferences.Overwrite_Options.OnlyIfNewer, Current_File_Manager.File_Manager.Preferences.Overwrite)
        Assert.Contains("<Overwrite>OnlyIfNewer</Overwrite>", File.ReadAllText(File_Name))
    End Sub

    <Fact()> _
    Public Sub Help_Ships_Its_Page_And_The_About_Box_Names_The_Program()
        Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help/default.htm")))

        Dim About As New frmAboutUs
        About.Show()
        Assert.Contains(Licensing.Product_Title, About.lblAbout.Text)
        About.btnOK.PerformClick()
        Assert.True(About.IsDisposed)
    End Sub

End Class
