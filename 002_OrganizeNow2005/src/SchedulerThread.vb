Imports System.IO
Imports System.Threading

''' <summary>
''' Checks the open file's schedules on a background thread, once a second, until Quit. Each check
''' runs on the form's thread, because the engine writes the log box and calls DoEvents.
''' </summary>
Friend Class SchedulerThread
  Private Form As Form
  Friend Worker As Thread
  Private Quit_Requested As Boolean

  Friend Sub Start(ByVal Owner As Form)
    Form = Owner
    Quit_Requested = False
    Worker = New Thread(AddressOf Run)
    Worker.IsBackground = True
    Worker.Start()
  End Sub

  Friend Sub Quit()
    Quit_Requested = True
  End Sub

  Private Sub Run()
    Do Until Quit_Requested
      If Form.IsHandleCreated Then Form.Invoke(New MethodInvoker(AddressOf Check_Schedules))
      Thread.Sleep(1000)
    Loop
  End Sub

  ''' <summary>
  ''' A schedule that is checked and due runs its jobs when its Run_Every holds; either way its
  ''' Next_Run_Time then moves on past now, and Once stops being checked.
  ''' </summary>
  Friend Sub Check_Schedules()
    For Each Schedule As Schedule_Item In Current_File_Manager.File_Manager.Schedules
      If Schedule.Check_Every <> Schedule_Item.CheckEveryEnum.DontCheck AndAlso Schedule.Next_Run_Time <= Now Then
        Dim Jobs As ArrayList = Jobs_Of(Schedule)
        If Condition_Holds(Schedule, Jobs) Then
          For Each Job As Job_Item In Jobs
            Organizer_Module.Organize_Job(Job)
          Next
          Schedule.Last_Finish_Time = Now.ToString
        End If
        Select Case Schedule.Check_Every
          Case Schedule_Item.CheckEveryEnum.Once
            Schedule.Check_Every = Schedule_Item.CheckEveryEnum.DontCheck
          Case Schedule_Item.CheckEveryEnum.Hour
            Do While Schedule.Next_Run_Time <= Now
              Schedule.Next_Run_Time = Schedule.Next_Run_Time.AddHours(1)
            Loop
          Case Schedule_Item.CheckEveryEnum.Day
            Do While Schedule.Next_Run_Time <= Now
              Schedule.Next_Run_Time = Schedule.Next_Run_Time.AddDays(1)
            Loop
        End Select
      End If
    Next
  End Sub

  ''' <summary>
  ''' The open file's jobs named in the schedule; a saved and loaded schedule holds copies.
  ''' </summary>
  Private Function Jobs_Of(ByVal Schedule As Schedule_Item) As ArrayList
    Dim Jobs As New ArrayList
    For Each Scheduled_Job As Job_Item In Schedule.Jobs
      For Each Job As Job_Item In Current_File_Manager.File_Manager.Jobs
        If Job.Name = Scheduled_Job.Name Then Jobs.Add(Job)
      Next
    Next
    Return Jobs
  End Function

  ''' <summary>
  ''' Condition is a number of files, or of megabytes waiting in the jobs' folders.
  ''' </summary>
  Private Function Condition_Holds(ByVal Schedule As Schedule_Item, ByVal Jobs As ArrayList) As Boolean
    Dim Waiting As Double
    For Each Job As Job_Item In Jobs
      Select Case Schedule.Run_Every
        Case Schedule_Item.RunEveryEnum.Number_Of_Unorganied_File
          Waiting += Job.Unorganized_File_Count
        Case Schedule_Item.RunEveryEnum.Size_Reached
          For Each Editor As Job_Editor In Job.Editors
            If Directory.Exists(Editor.Full_Folder_Path) Then
              For Each File As String In Directory.GetFiles(Editor.Full_Folder_Path)
                Waiting += New FileInfo(File).Length / 1048576
              Next
            End If
          Next
      End Select
    Next
    If Schedule.Run_Every = Schedule_Item.RunEveryEnum.Time Then Return True
    Return Waiting >= Val(Schedule.Condition)
  End Function

End Class
