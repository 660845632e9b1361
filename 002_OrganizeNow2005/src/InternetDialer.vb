Imports System.Runtime.InteropServices

Public Class InternetDialer

    ' Declare both for accessing an unmanaged windows dll, and methods contained in 
    ' that dll.

    Private Const INTERNET_AUTODIAL_FORCE_ONLINE As Integer = 1
    Private Const INTERNET_AUTODIAL_FORCE_UNATTENDED As Integer = 2

    ' DWORD and BOOL are 32 bits, an Integer in Visual Basic .NET, where Long is 64.
    Public Declare Function InternetAutodial Lib "wininet.dll" ( _
       ByVal dwFlags As Integer, _
       ByVal dwReserved As Integer) As Integer

    Private Declare Function InternetAutodialHangup Lib "wininet.dll" ( _
       ByVal dwReserved As Integer) As Integer


    'End the internet connection
    Public Sub HangUp()
        ' Hang up from the local dial up network.
        InternetAutodialHangup(0)
    End Sub
End Class
