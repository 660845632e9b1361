''' <summary>
''' Runs Organize_Now_Engine on the folders of the open file's jobs, with the overwrite choice of
''' its Preferences, and records when each folder and its job were last organized.
''' </summary>
Module Organizer_Module

  Friend Sub Organizer_Run_All_Organize_Jobs_Now()
    For Each Job As Job_Item In Current_File_Manager.File_Manager.Jobs
      Organize_Job(Job)
    Next
  End Sub

  ''' <summary>
  ''' Every folder of the current job, the one the editor shows or the jobs list last clicked.
  ''' </summary>
  Friend Sub Organizer_Run_All_Organize_Editors_Now()
    Organize_Job(Current_File_Manager.File_Manager.Jobs.Job)
  End Sub

  Friend Sub Organizer_Run_Organize_Job_Now(ByVal Folder_Path As String)
    Dim Job As Job_Item = Current_File_Manager.File_Manager.Jobs.Job
    For Each Editor As Job_Editor In Job.Editors
      If Editor.Full_Folder_Path = Folder_Path Then Organize_Folder(Job, Editor)
    Next
  End Sub

  Friend Sub Organize_Job(ByVal Job As Job_Item)
    For Each Editor As Job_Editor In Job.Editors
      Organize_Folder(Job, Editor)
    Next
  End Sub

  Private Sub Organize_Folder(ByVal Job As Job_Item, ByVal Editor As Job_Editor)
    Dim Engine As New Organize_Now_Engine
    Engine.Organize_Now_2005(Editor.Full_Folder_Path, CType(Current_File_Manager.File_Manager.Preferences.Overwrite, Organize_Now_Engine.Overwrite_Options))
    Editor.Last_Organized = Now.ToString
    Job.Last_Organized = Editor.Last_Organized
  End Sub

End Module
