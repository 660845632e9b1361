' Defines the root settings object and Job_Editor. The root object holds jobs, schedules and
' preferences, and saves or loads itself through XML_Blob_File_Save and XML_Blob_File_Load using
' File_Name. Job_Editor is one folder of a job.
Imports System.IO

<Serializable()> _
Public Class File_Manager
  Public File_Name As String
  Public Jobs As New Job_Collection
  Public Schedules As New Schedule_Collection
  Public Preferences As New Preferences

  Public Sub New()
  End Sub

  Public Sub New(ByVal _File_Name As String)
    File_Name = _File_Name
  End Sub

  Public Sub Save(ByRef FM As File_Manager)
    XML_Blob_File_Save(FM, File_Name)
  End Sub

  Public Sub Load(ByRef FM As File_Manager)
    ' When the file is missing this returns without change, so FM keeps its current contents.
    If Not (File.Exists(File_Name)) Then Exit Sub
    XML_Blob_File_Load(FM, File_Name)
  End Sub

End Class

#Region "Job_Editor"


<Serializable()> _
Public Class Job_Editor
  Public Index As Integer
  Public Last_Organized As String = "Never"
  Public Full_Folder_Path As String

  Public Sub New()
  End Sub

  Public Sub New(ByVal _Full_Folder_Path As String)
    Me.Full_Folder_Path = _Full_Folder_Path
  End Sub

  Public ReadOnly Property Drive() As String
    Get
      If Me.Full_Folder_Path = "" Then Return ""
      ' Takes the part before the first backslash, so "C:\Data\Pics" gives "C:\".
      Return Me.Full_Folder_Path.Split("\")(0) & "\"
    End Get
  End Property

  Public ReadOnly Property Folder_Short_Name() As String
    Get
      If Me.Full_Folder_Path = "" Then Return ""
      ' Takes the last part, so "C:\Data\Pics" gives "Pics". A path ending in a backslash gives
      ' "".
      Return Me.Full_Folder_Path.Split("\")(Me.Full_Folder_Path.Split("\").Length - 1)
    End Get
  End Property

  Public ReadOnly Property Unorganized_File_Count() As Int32
    Get
      If Me.Full_Folder_Path = "" Then Return 0
      If Not Directory.Exists(Me.Full_Folder_Path) Then Return 0
      ' Counts only the files directly in the folder, not those in subfolders.
      Return Directory.GetFiles(Me.Full_Folder_Path).Length
    End Get
  End Property

End Class
#End Region
