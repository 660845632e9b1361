Module Scheduling

  ''' <summary>
  ''' Writes the dialog into the schedule it edits, Schedules.Schedule, and adds that schedule to
  ''' the open file when it is new. The jobs picked are the open file's jobs of those names, each
  ''' marked as scheduled under the schedule's name.
  ''' </summary>
  Friend Sub Scheduling_Save(ByVal Dialog As frmScheduler)
    Dim Schedules As Schedule_Collection = Current_File_Manager.File_Manager.Schedules
    Dim Schedule As Schedule_Item = Schedules.Schedule
    With Dialog
      Schedule.Name = .tbName.Text

      If .rbCE_DontCheck.Checked Then
        Schedule.Check_Every = Schedule_Item.CheckEveryEnum.DontCheck
      ElseIf .rbCE_OneTimeOnly.Checked Then
        Schedule.Check_Every = Schedule_Item.CheckEveryEnum.Once
      ElseIf .rbCE_Hour.Checked Then
        Schedule.Check_Every = Schedule_Item.CheckEveryEnum.Hour
      ElseIf .rbCE_Day.Checked Then
        Schedule.Check_Every = Schedule_Item.CheckEveryEnum.Day
      End If

      If .rbRE_NumberOfFiles.Checked Then
        Schedule.Run_Every = Schedule_Item.RunEveryEnum.Number_Of_Unorganied_File
        Schedule.Condition = .tbNumberOfFiles.Text
      ElseIf .rbRE_SizeReached.Checked Then
        Schedule.Run_Every = Schedule_Item.RunEveryEnum.Size_Reached
        Schedule.Condition = .tbSizeReached.Text
      Else
        Schedule.Run_Every = Schedule_Item.RunEveryEnum.Time
        Schedule.Condition = "NONE"
      End If

      Schedule.Next_Run_Time = .dtpNextRunTime.Value
      Schedule.Modified_Time = Now

      Schedule.Jobs.Clear()
      For Each Item As ListViewItem In .lvJobsSelected.Items
        For Each Job As Job_Item In Current_File_Manager.File_Manager.Jobs
          If Job.Name = Item.Text Then
            Job.Scheduled = Schedule.Name
            Schedule.Jobs.Add(Job)
            Exit For
          End If
        Next
      Next
    End With

    If Not Schedules.empArray.Contains(Schedule) Then Schedules.Add(Schedule)
  End Sub

End Module
