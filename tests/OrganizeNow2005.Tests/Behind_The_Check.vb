' What the tests share: they start behind the licence check, as the program does after a good
' check, with an empty open file and a log, and they make folders of files to organize.

<Assembly: CollectionBehavior(DisableTestParallelization:=True)> 

Module Behind_The_Check
    Friend Log_Box As TextBox

    Friend Sub Start_Behind_The_Check()
        Organize_Now_2005.Main.OkToRun = True
        Current_File_Manager.File_Manager = New File_Manager
        Log_Box = New TextBox
        ' Log_Writer loads the log left by earlier tests and runs; each test starts a fresh one.
        File.Delete(Path.Combine(Application.StartupPath, "OrganizeNow.log"))
        Global_Routines.Log = New Log_Writer(Log_Box)
    End Sub

    Friend Function New_Folder(ByVal ParamArray Files() As String) As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        For Each Name As String In Files
            File.WriteAllText(Path.Combine(Folder, Name), Name)
        Next
        Return Folder
    End Function

    Friend Function New_Job(ByVal Name As String, ByVal ParamArray Folders() As String) As Job_Item
        Dim Job As New Job_Item
        Job.Name = Name
        For Each Folder As String In Folders
            Job.Editors.Add(New Job_Editor(Folder))
        Next
        Current_File_Manager.File_Manager.Jobs.Add(Job)
        Return Job
    End Function

    Friend Function Names_In(ByVal Folder As String) As String()
        Dim Names As New ArrayList
        For Each Name As String In Directory.GetFiles(Folder)
            Names.Add(Path.GetFileName(Name))
        Next
        Names.Sort()
        Return CType(Names.ToArray(GetType(String)), String())
    End Function

    ''' <summary>
    ''' Stops the main window's scheduler, which may be waiting on the window's thread.
    ''' </summary>
    Friend Sub Stop_The_Main_Window_Scheduler(ByVal Window As frmOrganizer)
        Dim Scheduler As SchedulerThread = GetType(frmOrganizer).GetField("ST", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Window)
        Scheduler.Quit()
        Do While Scheduler.Worker.IsAlive
            Application.DoEvents()
        Loop
    End Sub

    Friend Sub Open_File_Named(ByVal File_Name As String)
        Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\Sample Vendor\" & Licensing.GUID)
        Key.SetValue("FN", File_Name)
        Key.Close()
    End Sub

End Module
