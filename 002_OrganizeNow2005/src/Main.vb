Module Main
    Friend OkToRun As Boolean = False
    Private WithEvents Licensing As Licensing
    Private frmLoading As New Please_Wait_Loading
    Public Run_Silent As Boolean = False
    Private First_Form_To_Run As New frmSplashScreen

    <STAThread()> _
    Public Sub Main(ByVal args() As String)
        Dim proc As System.Diagnostics.Process
        Dim hWnd As IntPtr
        Dim Base64_String As String, U As String, P As String
        AddHandler Windows.Forms.Application.ThreadException, AddressOf Show_Thread_Exception

        proc = Win32Helper.GetRunningInstance(System.Diagnostics.Process.GetCurrentProcess.ProcessName)

        If Not proc Is Nothing Then
            ' There is a running instance of this application.
            hWnd = proc.MainWindowHandle
            ' Only one instance of this application is allowed to 
            ' run on this computer at a given time. 
            If Not hWnd.Equals(IntPtr.Zero) Then
                ' Our application is minimized and returns it to its 
                ' original size and activate it. 
                Win32Helper.ShowWindow(hWnd, 1)
                Win32Helper.SetForegroundWindow(hWnd)
            End If
            'End the current instance of the application.
            Windows.Forms.Application.ExitThread()
        Else
            ' There is no running instance of this application.
            ' Start the new instance and make sure login is up and show a splash screen if nothing exists.
            If (Not (IsNothing(args))) AndAlso args.Length > 0 Then
                If args(0) = "silent" Then
                    Run_Silent = True
                End If
            End If
            frmLoading.Show()
            frmLoading.Start()
            Licensing = New Licensing("NONE")
            Licensing.Get_License_From_Registry()
            Base64_String = Licensing._Base64_String
            If Base64_String <> "NONE" Then
                Licensing = New Licensing(Base64_String)
                Licensing.Full_Control_Check()
            Else
                Licensing.Get_User_Ids_From_Registry(U, P)
                If (U = "") Or (P = "") Then
                    Login(U, P)
                End If
                Licensing = New Licensing(U, P)
                Licensing.Full_Control_Check()
            End If
        End If
    End Sub

    ' An error in an event handler is reported and the program goes on, as the dialog that
    ' Windows shows for it lets the user do; without a handler, Mono ends every message loop.
    Private Sub Show_Thread_Exception(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        MsgBox(e.Exception.Message, MsgBoxStyle.Exclamation)
    End Sub

    Private Sub Login(ByRef U As String, ByRef P As String)
        frmLoading.Close_Please()
        Dim this_login As New SignInDialog

        If this_login.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Licensing_Dont_Run()
        End If
        U = this_login.User_Name
        P = this_login.Pass_Word
        If (U = "") Or (P = "") Then
            Login(U, P)
        End If
    End Sub

    Private Sub Licensing_Dont_Run() Handles Licensing.Dont_Run
        frmLoading.Close_Please()
        Dim This_Alert As New No_Valid_License
        If This_Alert.ShowDialog = Windows.Forms.DialogResult.Yes Then
            Dim this_login As New SignInDialog
            this_login.StartPosition = FormStartPosition.Manual
            this_login.Top = 0
            this_login.Left = 0
            If this_login.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Licensing_Dont_Run()
            End If
            Licensing = New Licensing(this_login.User_Name, this_login.Pass_Word)
            Licensing.Full_Control_Check()
        End If
        End

    End Sub

    Private Sub Licensing_Run_Demo() Handles Licensing.Run_Demo
        frmLoading.Close_Please()
        OkToRun = True
        Windows.Forms.Application.Run(New Visit_For_License)
        Windows.Forms.Application.Run(First_Form_To_Run)
        Global_Routines.First_Things_First()
    End Sub

    Private Sub Licensing_Run_Licensed() Handles Licensing.Run_Licensed
        frmLoading.Close_Please()
        OkToRun = True
        If Licensing.License_Picked_Up_From_The_Internet Then
            Windows.Forms.Application.Run(New License_Acquired)
        End If
        Windows.Forms.Application.Run(First_Form_To_Run)
        Global_Routines.First_Things_First()
    End Sub

End Module
