' Stand-in for the Windows Scripting Runtime (a COM library, which this host cannot load).
' It holds only what Directory_Browser calls: GetDrive and the drive's type, read through
' System.IO.DriveInfo.

Public Enum DriveTypeConst
    UnknownType = 0
    Removable = 1
    Fixed = 2
    Remote = 3
    CDRom = 4
    RamDisk = 5
End Enum

Public Interface FileSystemObject
    Function GetDrive(ByVal DriveSpec As String) As Drive
End Interface

Public Class FileSystemObjectClass : Implements FileSystemObject
    Public Function GetDrive(ByVal DriveSpec As String) As Drive Implements FileSystemObject.GetDrive
        Return New Drive(New IO.DriveInfo(DriveSpec))
    End Function
End Class

Public Class Drive
    Private Info As IO.DriveInfo

    Friend Sub New(ByVal Info As IO.DriveInfo)
        Me.Info = Info
    End Sub

    Public ReadOnly Property DriveType() As DriveTypeConst
        Get
            Select Case Info.DriveType
                Case IO.DriveType.Removable
                    Return DriveTypeConst.Removable
                Case IO.DriveType.Fixed
                    Return DriveTypeConst.Fixed
                Case IO.DriveType.Network
                    Return DriveTypeConst.Remote
                Case IO.DriveType.CDRom
                    Return DriveTypeConst.CDRom
                Case IO.DriveType.Ram
                    Return DriveTypeConst.RamDisk
                Case Else
                    Return DriveTypeConst.UnknownType
            End Select
        End Get
    End Property
End Class
