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
End Class
