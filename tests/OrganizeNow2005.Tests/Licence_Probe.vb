' Runs the licence check for Licence_Check_Tests in a process of its own, as the program does:
' under Mono the web service client reads the program's setting for the licence server's address
' only in a process's first application domain, and the test runner works in another.

Module Licence_Probe
    Private WithEvents Check As Licensing

    Sub Main(ByVal args() As String)
        Check = New Licensing(args(0), args(1))
        Check.Full_Control_Check()
    End Sub

    Private Sub Check_Dont_Run() Handles Check.Dont_Run
        Console.WriteLine("Dont_Run")
    End Sub

    Private Sub Check_Run_Demo() Handles Check.Run_Demo
        Console.WriteLine("Run_Demo")
    End Sub

    Private Sub Check_Run_Licensed() Handles Check.Run_Licensed
        Console.WriteLine("Run_Licensed")
    End Sub
End Module
