Imports System.Net.NetworkInformation

''' <summary>
''' Answers whether this machine has a network connection, for the licence check.
''' </summary>
Public Class CheckInternetConnection
  Public Function IsConnected() As Boolean
    Return NetworkInterface.GetIsNetworkAvailable()
  End Function
End Class
