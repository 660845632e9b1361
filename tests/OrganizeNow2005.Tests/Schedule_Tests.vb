''' <summary>
''' Exercises scheduling through the schedule dialog, the schedule list view and the scheduler
''' thread. Two helpers open a shown dialog or register, in the shared file manager, a schedule that
''' holds one job and is already due. Dialog tests press Save and read the stored schedule back, the
''' list test fills the view and counts its rows, and run tests call Check_Schedules directly, then
''' check the organized files, the finish time and the next run time. The last test starts the real
''' worker and waits for it to stop.
''' </summary>
Public Class Schedule_Tests

    Private Function Open_Dialog() As frmScheduler
        Open_Dialog = New frmScheduler
        Open_Dialog.Show()
    End Function

    Private Function New_Schedule(ByVal Every As Schedule_Item.CheckEveryEnum, ByVal Job As Job_Item) As Schedule_Item
        New_Schedule = New Schedule_Item
        New_Schedule.Check_Every = Every
        ' Ten minutes in the past makes the schedule due on the very first check.
        New_Schedule.Next_Run_Time = Now.AddMinutes(-10)
        New_Schedule.Jobs.Add(Job)
        Current_File_Manager.File_Manager.Schedules.Add(New_Schedule)
    End Function

    <Fact()> _
    Public Sub A_Saved_Schedule_Holds_The_Jobs_Picked_And_Stays_One_When_Edited()
        Start_Behind_The_Check()
        New_Job("Docs", New_Folder())
        New_Job("Music", New_Folder())
        New_Job("Other", New_Folder())
        Dim Dialog As frmScheduler = Open_Dialog()
        Dialog.lvJobsSelected.Items.Add("Docs")
        Dialog.lvJobsSelected.Items.Add("Music")
        Dialog.tbName.Text = "Weekly"
        Dialog.rbCE_Day.Checked = True
        Dialog.btnSave.PerformClick()

        Dim Schedules As Schedule_Collection = Current_File_Manager.File_Manager.Schedules
        Dim Jobs As Job_Collection = Current_File_Manager.File_Manager.Jobs
        Assert.Equal(1, Schedules.Count)
        Assert.Equal(Schedule_Item.CheckEveryEnum.Day, Schedules(0).Check_Every)
        Assert.Equal(2, Schedules(0).Jobs.Count)
        ' A job's Scheduled field shows the name of the schedule that picked it, and "Not
        ' Scheduled" for the job left out.
        Assert.Equal(New String() {"Weekly", "Weekly", "Not Scheduled"}, New String() {Jobs(0).Scheduled, Jobs(1).Scheduled, Jobs(2).Scheduled})

        Schedules.Schedule = Schedules(0)
        ' This fresh dialog gets no picks, yet saving still leaves one schedule with two jobs, so
        ' the dialog loads and updates the current schedule instead of adding a new one.
        Open_Dialog().btnSave.PerformClick()
        Assert.Equal(1, Schedules.Count)
        Assert.Equal(2, Schedules(0).Jobs.Count)
    End Sub

    <Theory()> _
    <InlineData("Time", "NONE")> _
    <InlineData("Files", "7")> _
    <InlineData("Size", "3")> _
    Public Sub The_Condition_Comes_From_The_Box_Of_The_Run_Mode(ByVal Mode As String, ByVal Condition As String)
        Start_Behind_The_Check()
        Dim Dialog As frmScheduler = Open_Dialog()
        ' The two boxes hold different numbers so the assertion shows which one was read; when
        ' neither mode button is checked the time mode applies and the condition is "NONE".
        Dialog.tbNumberOfFiles.Text = "7"
        Dialog.tbSizeReached.Text = "3"
        If Mode = "Files" Then Dialog.rbRE_NumberOfFiles.Checked = True
        If Mode = "Size" Then Dialog.rbRE_SizeReached.Checked = True
        Dialog.btnSave.PerformClick()

        Assert.Equal(Condition, Current_File_Manager.File_Manager.Schedules(0).Condition)
    End Sub

    <Fact()> _
    Public Sub The_Schedule_List_Drops_Only_The_Schedules_Left_Without_Jobs()
        Start_Behind_The_Check()
        New_Schedule(Schedule_Item.CheckEveryEnum.Hour, New_Job("Docs", New_Folder())).Name = "Kept"
        New_Schedule(Schedule_Item.CheckEveryEnum.Hour, New_Job("Music", New_Folder())).Name = "Dropped"
        New_Schedule(Schedule_Item.CheckEveryEnum.Hour, New_Job("Video", New_Folder())).Name = "Dropped too"
        ' Removing index 1 twice deletes Music and then Video, which has moved up into index 1;
        ' only Docs is left, as the assertion on "Kept" confirms.
        Current_File_Manager.File_Manager.Jobs.Remove(1)
        Current_File_Manager.File_Manager.Jobs.Remove(1)

        Dim List As New Schedule_Collection_List_View
        List.Start()

        Assert.Equal(1, List.lv.Items.Count)
        ' The second column holds the schedule name.
        Assert.Equal("Kept", List.lv.Items(0).SubItems(1).Text)
    End Sub

    <Theory()> _
    <InlineData(Schedule_Item.CheckEveryEnum.Hour, 1, Schedule_Item.CheckEveryEnum.Hour)> _
    <InlineData(Schedule_Item.CheckEveryEnum.Day, 24, Schedule_Item.CheckEveryEnum.Day)> _
    <InlineData(Schedule_Item.CheckEveryEnum.Once, 0, Schedule_Item.CheckEveryEnum.DontCheck)> _
    Public Sub A_Due_Schedule_Runs_And_Moves_On(ByVal Every As Schedule_Item.CheckEveryEnum, ByVal Hours As Integer, ByVal Next_Every As Schedule_Item.CheckEveryEnum)
        Start_Behind_The_Check()
        Dim Folder As String = New_Folder("a.txt")
        Dim Schedule As Schedule_Item = New_Schedule(Every, New_Job("Docs", Folder))
        Dim Due As Date = Schedule.Next_Run_Time

        ' Call lets the method be invoked directly on the New expression without a variable.
        Call New SchedulerThread().Check_Schedules()

        Assert.Equal(New String() {"a.txt"}, Names_In(Path.Combine(Folder, "TXT")))
        Assert.NotEqual("NONE", Schedule.Last_Finish_Time)
        Assert.Equal(Next_Every, Schedule.Check_Every)
        ' The next run time advances from the old due time, not from now: the Day row expects due
        ' plus 24 hours, while the Once row keeps the same time and switches Check_Every to
        ' DontCheck.
        Assert.Equal(Due.AddHours(Hours), Schedule.Next_Run_Time)
    End Sub

    <Fact()> _
    Public Sub A_File_Count_Schedule_Runs_Only_When_Enough_Files_Wait()
        Start_Behind_The_Check()
        Dim Folder As String = New_Folder("a.txt", "b.txt")
        Dim Schedule As Schedule_Item = New_Schedule(Schedule_Item.CheckEveryEnum.Hour, New_Job("Docs", Folder))
        Schedule.Run_Every = Schedule_Item.RunEveryEnum.Number_Of_Unorganied_File
        Schedule.Condition = "3"
        Dim Scheduler As New SchedulerThread

        Scheduler.Check_Schedules()
        Assert.Equal("NONE", Schedule.Last_Finish_Time)
        ' With two files waiting against a condition of 3, the check skips the run but still
        ' pushes the next run time into the future, which is why it is reset to Now before the
        ' second check.
        Assert.True(Schedule.Next_Run_Time > Now)

        File.WriteAllText(Path.Combine(Folder, "c.txt"), "c")
        Schedule.Next_Run_Time = Now
        Scheduler.Check_Schedules()
        Assert.NotEqual("NONE", Schedule.Last_Finish_Time)
        ' The third file brings the count to 3, so the run happens and all three files move into
        ' TXT.
        Assert.Empty(Names_In(Folder))
    End Sub

    <Fact()> _
    Public Sub Quit_Ends_The_Scheduler_Thread()
        Dim Scheduler As New SchedulerThread
        Scheduler.Start(New Form)

        Scheduler.Quit()

        ' Join returns True only if the worker thread ended within five seconds of Quit.
        Assert.True(Scheduler.Worker.Join(5000))
    End Sub

End Class
