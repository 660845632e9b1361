''' <summary>
''' The user's choices, saved with the file: how organizing treats a file already in place, and
''' the folder that Log > Compress writes its ZIP files into.
''' </summary>
<Serializable()> _
Public Class Preferences

  Enum Overwrite_Options
    Never
    OnlyIfNewer
    AlwaysOverwrite
  End Enum

  Public Overwrite As Overwrite_Options = Overwrite_Options.Never
  Public Log_File_Zip_Folder As String = Application.StartupPath & "\Log ZIP"

End Class
