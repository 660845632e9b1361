Imports System.Xml.Serialization

Public Class Licence_Check_Tests

    <Fact()> _
    Public Sub A_User_The_Licence_Server_Refuses_Does_Not_Run()
        ' The check runs in a process of its own, the test assembly started under mono with a user
        ' name and password. It prints the name of the event the check raised.
        Dim Probe As New Process
        Probe.StartInfo.FileName = "mono"
        Probe.StartInfo.Arguments = """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OrganizeNow2005.Tests.exe") & """ alice secret"
        Probe.StartInfo.UseShellExecute = False
        Probe.StartInfo.RedirectStandardOutput = True
        Probe.Start()
        ' Reading all output before WaitForExit keeps a full output pipe from holding the child
        ' process.
        Dim Raised As String = Probe.StandardOutput.ReadToEnd()
        Probe.WaitForExit()

        ' The licence server answers every Get_License with an empty NO_MATCHES DataSet, so a
        ' refused user must raise Dont_Run.
        Assert.Equal("Dont_Run", Raised.Trim())
    End Sub

    <Fact()> _
    Public Sub The_Loading_Window_Counts_Its_Dots_On_Its_Own_Thread()
        ' With cross-thread checks on, Windows Forms throws when Label1 is touched from another
        ' thread, so the label must be updated on the window's thread.
        Control.CheckForIllegalCrossThreadCalls = True
        Dim Loading As New Please_Wait_Loading
        Loading.Show()
        Loading.Start()
        Try
            ' Two seconds of pumped messages let the window's updates run before the label is
            ' read.
            Dim Until_Then As Date = Now.AddSeconds(2)
            Do While Now < Until_Then
                Application.DoEvents()
            Loop
            Assert.StartsWith("Loading .", Loading.Label1.Text)
        Finally
            ' Reset in Finally so the setting does not carry into later tests.
            Control.CheckForIllegalCrossThreadCalls = False
            Loading.Close_Please()
        End Try
    End Sub

    <Fact()> _
    Public Sub A_Stored_Licence_That_Is_Not_This_Programs_Is_Not_Valid()
        Dim Buffer As New MemoryStream
        Dim Writer As New StreamWriter(Buffer)
        ' An XML-serialized string, base64-encoded, in the stored form Licensing reads, but
        ' holding no licence of this program.
        Call New XmlSerializer(GetType(String)).Serialize(Writer, "1,2,3,4,5,6,7,8,9,10,11,12,13,14,15,16")
        Writer.Close()

        Dim Check As New Licensing(Convert.ToBase64String(Buffer.ToArray()))

        Assert.False(Check.IsValid())
    End Sub

    <Fact()> _
    Public Sub The_Plug_In_Refuses_An_Empty_User_Name_Or_Password()
        Dim Checker As New BELVOVIO.License_Checker

        ' Either empty field alone is refused; Has_Something names the reason for an empty user
        ' name.
        Assert.False(Checker.Has_License("", "secret", "SEED", Licensing.GUID))
        Assert.False(Checker.Has_License("alice", "", "SEED", Licensing.GUID))
        Assert.Equal("USER_NAME_NOT_FOUND", Checker.Has_Something("", "secret", "SEED", Licensing.GUID))
    End Sub

    <Fact()> _
    Public Sub Another_Running_Instance_Is_Found_By_Its_Program_Name()
        ' Passes only while a process named DLS is running.
        Assert.NotNull(Win32Helper.GetRunningInstance("DLS"))
        Assert.Null(Win32Helper.GetRunningInstance("No_Such_Program"))
    End Sub

End Class
