Imports Microsoft.Win32

''' <summary>
''' Holds the open file. Its name is the user's FN value under SOFTWARE\Sample Vendor\GUID, which
''' frmOrganizer writes before it loads or saves; with none stored, OrganizeNow.ogn beside the
''' program.
''' </summary>
Module Current_File_Manager
  Friend File_Manager As New File_Manager

  ''' <summary>
  ''' A missing file leaves a new, empty File_Manager open under that name.
  ''' </summary>
  Friend Sub Master_File_Load()
    Dim Loaded As New File_Manager(Master_File_Name)
    Loaded.Load(Loaded)
    File_Manager = Loaded
  End Sub

  Friend Sub Master_File_Save()
    File_Manager.File_Name = Master_File_Name()
    File_Manager.Save(File_Manager)
  End Sub

  Private Function Master_File_Name() As String
    Dim Key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Sample Vendor\" & Licensing.GUID)
    Master_File_Name = Key.GetValue("FN", Application.StartupPath & "\OrganizeNow.ogn")
    Key.Close()
  End Function
End Module
