Imports System.IO.Compression
Imports System.Reflection

Public Class Open_File_Tests

    <Fact()> _
    Public Sub A_Saved_File_Loads_Back_Equal()
        Start_Behind_The_Check()
        Dim Folder As String = New_Folder("a.txt")
        ' A job with a folder, a node tree with a child named Dummy, a daily schedule naming the
        ' job, and AlwaysOverwrite together reach each part that is saved.
        Dim Job As Job_Item = New_Job("Pictures", Folder)
        Dim Tree As New TreeView
        Tree.Nodes.Add(Folder).Nodes.Add("Dummy")
        Job.Nodes = New Node_Collection(Tree)
        Dim Schedule As New Schedule_Item
        Schedule.Name = "Nightly"
        Schedule.Check_Every = Schedule_Item.CheckEveryEnum.Day
        Schedule.Jobs.Add(Job)
        Current_File_Manager.File_Manager.Schedules.Add(Schedule)
        Current_File_Manager.File_Manager.Preferences.Overwrite = Preferences.Overwrite_Options.AlwaysOverwrite
        ' Master_File_Save and Master_File_Load both take their file name from this registry
        ' value.
        Open_File_Named(Path.Combine(New_Folder(), "jobs.ogn"))

        Current_File_Manager.Master_File_Save()
        ' A new File_Manager first, so what the asserts read has come from the file.
        Current_File_Manager.File_Manager = New File_Manager
        Current_File_Manager.Master_File_Load()

        With Current_File_Manager.File_Manager
            Assert.Equal("Pictures", .Jobs(0).Name)
            Assert.Equal(Folder, .Jobs(0).Editors(0).Full_Folder_Path)
            Assert.Equal(Folder, .Jobs(0).Nodes(0).Text)
            Assert.Equal("Dummy", .Jobs(0).Nodes(0).Nodes(0).Text)
            Assert.Equal("Nightly", .Schedules(0).Name)
            Assert.Equal(Schedule_Item.CheckEveryEnum.Day, .Schedules(0).Check_Every)
            ' Only the name is compared, because the loaded schedule holds its own copy of the
            ' job.
            Assert.Equal("Pictures", .Schedules(0).Jobs(0).Name)
            Assert.Equal(Preferences.Overwrite_Options.AlwaysOverwrite, .Preferences.Overwrite)
            Assert.NotNull(.Jobs.Job)
        End With
    End Sub

    ''' <summary>
    ''' The answer Answer_Dialogs gives to the next modal dialog it finds.
    ''' </summary>
    Private Answer As System.Windows.Forms.DialogResult

    ''' <summary>
    ''' Answers each dialog that the main window opens, as a user would.
    ''' </summary>
    Private Sub Answer_Dialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' Runs on a timer tick, which still fires while a modal dialog's own message loop runs; it
        ' answers the first modal form found and stops.
        For Each Dialog As Form In Application.OpenForms
            If Dialog.Modal Then
                ' OK clicks the accept button so the dialog's own OK handling runs; any other
                ' answer sets DialogResult, which closes a modal dialog.
                If Answer = System.Windows.Forms.DialogResult.OK Then Dialog.AcceptButton.PerformClick() Else Dialog.DialogResult = Answer
                Exit Sub
            End If
        Next
    End Sub

    <Fact()> _
    Public Sub A_Cancelled_Open_Or_New_Keeps_The_File_And_An_Open_Reloads_The_Editor()
        Start_Behind_The_Check()
        Dim File_Name As String = Path.Combine(New_Folder(), "jobs.ogn")
        Open_File_Named(File_Name)
        New_Job("Docs", New_Folder())
        ' The disk file holds Docs only; Music is added in memory after the save, so memory and
        ' disk differ.
        Current_File_Manager.Master_File_Save()
        Dim Window As New frmOrganizer
        Window.Show()
        ' Both file dialogs start on the test's file, so accepting one uses it.
        Window.ofd.FileName = File_Name
        Window.sfd.FileName = File_Name
        New_Job("Music", New_Folder())
        Dim Answerer As New Timer
        ' Every 100 milliseconds the timer answers whatever modal dialog is open.
        Answerer.Interval = 100
        AddHandler Answerer.Tick, AddressOf Answer_Dialogs
        Answerer.Start()
        Try
            ' Cancel for Open, the toolbar's Load button and New: none may replace the open file,
            ' so both jobs stay in memory and the disk file still holds Docs.
            Answer = System.Windows.Forms.DialogResult.Cancel
            Window.miFile_Open.PerformClick()
            ' ToolBar has no PerformClick for a button, so its protected OnButtonClick is called
            ' by reflection to raise ButtonClick for the Load button.
            GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Window.tbr, New Object() {New ToolBarButtonClickEventArgs(Window.tbbFile_Load)})
            Window.miFile_New.PerformClick()
            Assert.Equal(2, Current_File_Manager.File_Manager.Jobs.Count)
            Assert.Contains("<Name>Docs</Name>", File.ReadAllText(File_Name))

            Window.tc.SelectedTab = Window.tpJob_Editor
            ' The editor gets a folder so the reload has a row to clear.
            Window.Job_Editor_List_View1.Add_Folder(New_Folder())
            ' OK accepts the open dialog: the file is read back with Docs alone and the editor's
            ' list is emptied.
            Answer = System.Windows.Forms.DialogResult.OK
            Window.miFile_Open.PerformClick()
            Assert.Equal(1, Current_File_Manager.File_Manager.Jobs.Count)
            Assert.Equal(0, Window.Job_Editor_List_View1.lv.Items.Count)
        Finally
            ' Disposing the timer stops it answering dialogs during later tests.
            Answerer.Dispose()
            Stop_The_Main_Window_Scheduler(Window)
        End Try
    End Sub

    <Fact()> _
    Public Sub A_Stored_File_Name_That_Is_Missing_Opens_An_Empty_File()
        Start_Behind_The_Check()
        New_Job("Left over", New_Folder())
        Open_File_Named(Path.Combine(New_Folder(), "missing.ogn"))

        ' The missing file leaves a new, empty File_Manager in place of the one holding Left over.
        Current_File_Manager.Master_File_Load()

        Assert.Equal(0, Current_File_Manager.File_Manager.Jobs.Count)
    End Sub

    <Fact()> _
    Public Sub The_Activity_Log_Writes_Clears_And_Compresses()
        Start_Behind_The_Check()
        Dim Log_File As String = Path.Combine(Application.StartupPath, "OrganizeNow.log")

        ' Each line goes both to the log file and to the log box.
        Global_Routines.Log.WriteLine("Seen by a test")
        Assert.Contains("Seen by a test", File.ReadAllText(Log_File))
        Assert.Contains("Seen by a test", Log_Box.Text)

        ' Clear leaves one line in the file, and the box keeps nothing written before it.
        Global_Routines.Log.Clear()
        Assert.Equal(1, File.ReadAllLines(Log_File).Length)
        Assert.EndsWith("New Log File Started" & vbNewLine, Log_Box.Text)
        Assert.DoesNotContain("Seen by a test", Log_Box.Text)

        ' The zip folder does not exist yet; Compress must create it and write an archive there.
        Dim Zip_Folder As String = Path.Combine(New_Folder(), "Zip")
        Current_File_Manager.File_Manager.Preferences.Log_File_Zip_Folder = Zip_Folder
        Global_Routines.Log.Compress()
        Using Archive As New ZipArchive(File.OpenRead(Directory.GetFiles(Zip_Folder)(0)))
            ' The entry is named after the log file, since Zippo.ZipFile names its one entry by
            ' the source file's name.
            Assert.Equal("OrganizeNow.log", Archive.Entries(0).Name)
        End Using
    End Sub

End Class
