''' <summary>
''' Drives the organize engine end to end: each test starts from a prepared state, makes a folder
''' holding the named files, registers it under a job, calls one of the module's entry points and
''' then checks where the files ended up and what the log box says. Files are sorted into subfolders
''' named by their upper-cased extension, and the overwrite preference decides what happens when the
''' target file already exists. The single-folder and current-job entry points are shown to leave
''' other folders and jobs untouched.
''' </summary>
Public Class Organizing_Tests

    <Fact()> _
    Public Sub Files_Move_Into_Folders_Named_After_Their_Extension()
        Start_Behind_The_Check()
        Dim Folder As String = New_Folder("a.txt", "b.TXT", "report.pdf")
        New_Job("Docs", Folder)

        Organizer_Module.Organizer_Run_All_Organize_Jobs_Now()

        ' Both spellings land in the same TXT folder, so extensions are grouped without regard to
        ' case.
        Assert.Equal(New String() {"a.txt", "b.TXT"}, Names_In(Path.Combine(Folder, "TXT")))
        Assert.Equal(New String() {"report.pdf"}, Names_In(Path.Combine(Folder, "PDF")))
        ' The TXT and PDF subfolders now sit inside the folder, yet the list is empty, so the
        ' helper lists files only.
        Assert.Empty(Names_In(Folder))
        Assert.Contains("Working on: " & Folder, Log_Box.Text)
        Assert.Contains("Completed : " & Folder, Log_Box.Text)
        Assert.NotEqual("Never", Current_File_Manager.File_Manager.Jobs(0).Last_Organized)
    End Sub

    <Fact()> _
    Public Sub A_Name_Without_A_Dot_Is_Its_Own_Extension()
        Start_Behind_The_Check()
        Dim Folder As String = New_Folder("README")
        New_Job("Docs", Folder)

        Organizer_Module.Organizer_Run_All_Organize_Jobs_Now()

        Assert.Equal(New String() {"README"}, Names_In(Folder))
        ' The asserted outcome is that the file stays where it was and the failure is only written
        ' to the log.
        Assert.Contains("Error in Organize Now Engine: While organizing file :: " & Path.Combine(Folder, "README"), Log_Box.Text)
    End Sub

    <Theory()> _
    <InlineData(Preferences.Overwrite_Options.Never, True, "old")> _
    <InlineData(Preferences.Overwrite_Options.OnlyIfNewer, False, "old")> _
    <InlineData(Preferences.Overwrite_Options.OnlyIfNewer, True, "new")> _
    <InlineData(Preferences.Overwrite_Options.AlwaysOverwrite, False, "new")> _
    Public Sub A_File_Already_In_Place_Follows_The_Overwrite_Choice(ByVal Overwrite As Preferences.Overwrite_Options, ByVal Source_Is_Newer As Boolean, ByVal Kept As String)
        Start_Behind_The_Check()
        Current_File_Manager.File_Manager.Preferences.Overwrite = Overwrite
        Dim Folder As String = New_Folder("a.txt")
        Dim Target As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Folder, "TXT")).FullName, "a.txt")
        File.WriteAllText(Path.Combine(Folder, "a.txt"), "new")
        File.WriteAllText(Target, "old")
        ' A newer source sets the target's stamp one hour before now; otherwise one hour after.
        ' For example, OnlyIfNewer with False leaves the target newer, so "old" is kept.
        File.SetLastWriteTime(Target, Now.AddHours(IIf(Source_Is_Newer, -1, 1)))
        New_Job("Docs", Folder)

        Organizer_Module.Organizer_Run_All_Organize_Jobs_Now()

        Assert.Equal(Kept, File.ReadAllText(Target))
        ' The source file is left behind exactly when the target kept its old content, so a
        ' skipped file is not deleted.
        Assert.Equal(Kept = "old", File.Exists(Path.Combine(Folder, "a.txt")))
        ' Only the OnlyIfNewer row that keeps "old" logs a conflict; the Never row skips without
        ' one.
        Assert.Equal(Overwrite = Preferences.Overwrite_Options.OnlyIfNewer And Kept = "old", Log_Box.Text.Contains("Conflict: File: "))
    End Sub

    <Fact()> _
    Public Sub The_Current_Job_And_One_Of_Its_Folders_Are_Organized_Alone()
        Start_Behind_The_Check()
        Dim First As String = New_Folder("a.txt"), Second As String = New_Folder("b.txt"), Other As String = New_Folder("c.txt")
        Current_File_Manager.File_Manager.Jobs.Job = New_Job("Mine", First, Second)
        New_Job("Other", Other)

        Organizer_Module.Organizer_Run_Organize_Job_Now(Second)
        Assert.Equal(New String() {"a.txt"}, Names_In(First))
        Assert.Empty(Names_In(Second))

        ' This run reaches First, the current job's remaining folder, but not the folder of the
        ' job named "Other".
        Organizer_Module.Organizer_Run_All_Organize_Editors_Now()
        Assert.Empty(Names_In(First))
        Assert.Equal(New String() {"c.txt"}, Names_In(Other))
    End Sub

End Class
