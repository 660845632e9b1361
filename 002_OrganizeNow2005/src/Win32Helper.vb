Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports System.Diagnostics
Friend NotInheritable Class Win32Helper
    <DllImport("user32.dll", _
    EntryPoint:="SetForegroundWindow", _
    SetLastError:=True, _
    CharSet:=CharSet.Unicode, _
    CallingConvention:=CallingConvention.StdCall)> _
    Friend Shared Function SetForegroundWindow(ByVal handle As IntPtr) As Boolean
    End Function
    <DllImport("user32.dll", _
    EntryPoint:="ShowWindow", _
    SetLastError:=True, _
    CharSet:=CharSet.Unicode, _
    CallingConvention:=CallingConvention.StdCall)> _
    Friend Shared Function ShowWindow(ByVal handle As IntPtr, ByVal nCmd As Integer) As Boolean
    End Function
    Friend Shared Function GetRunningInstance(ByVal processName As String) As Process
        Dim processes() As Process = Process.GetProcessesByName(processName)
        'Under Mono another instance bears the name of the runtime that runs it, and the program is one of its modules.
        Dim host As String = IO.Path.GetFileNameWithoutExtension(Process.GetCurrentProcess.MainModule.FileName)
        If host <> processName Then processes = Instances_Hosted_By(host, processName & ".exe")
        'Loop through the running processes in with the same name
        For Each proc As Process In processes
            'Ignore the current process
            If proc.Id <> Process.GetCurrentProcess.Id Then
                'Return the other process instance.
                Return proc
            End If
        Next
        'No other instance was found, return null.
        Return Nothing
    End Function
    Private Shared Function Instances_Hosted_By(ByVal host As String, ByVal module_name As String) As Process()
        Dim found As New ArrayList
        For Each proc As Process In Process.GetProcessesByName(host)
            For Each loaded As ProcessModule In proc.Modules
                If loaded.ModuleName = module_name Then found.Add(proc)
            Next
        Next
        Return CType(found.ToArray(GetType(Process)), Process())
    End Function
End Class
