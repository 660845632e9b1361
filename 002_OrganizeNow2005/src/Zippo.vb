Imports System.IO
Imports System.IO.Compression

Module Zippo
  ''' <summary>
  ''' Writes Source as the one entry of a new Zip_File. System.IO.Compression writes no
  ''' encrypted entries, so a Password other than "" is not applied.
  ''' </summary>
  Friend Sub ZipFile(ByVal Source As String, ByVal Zip_File As String, ByVal Password As String)
    Using Archive As New ZipArchive(New FileStream(Zip_File, FileMode.Create), ZipArchiveMode.Create)
      Using Entry As Stream = Archive.CreateEntry(Path.GetFileName(Source)).Open(), Reader As New FileStream(Source, FileMode.Open, FileAccess.Read)
        Reader.CopyTo(Entry)
      End Using
    End Using
  End Sub
End Module
