' Keeps a log file named OrganizeNow.log in the application folder and shows it in a TextBox. The
' constructor loads the existing file into the box. Each WriteLine adds a timestamped line to both
' the file and the box, then raises Line_Written. Clear deletes the file and starts a new one, and
' Compress zips the file into the folder set in the preferences.
Imports System.IO

Class Log_Writer
  Friend Event Line_Written(ByVal Line As String)
  Protected tb As TextBox

  Friend Sub New(ByVal TextBox As TextBox)
    tb = TextBox
    Load()
  End Sub

  Friend Sub WriteLine(ByVal [Line] As String)
    ' The lock is on the Log_Writer type, so every instance shares it. Save_Entry takes the same
    ' lock again, which works because the same thread can re-enter it.
    SyncLock GetType(Log_Writer)
      Save_Entry(Now.ToString & vbTab & ": " & [Line])
      With tb
        .Text = .Text & Now.ToString & vbTab & ": " & Line & vbNewLine
      End With
      RaiseEvent Line_Written(Line)
    End SyncLock
  End Sub

  Protected Sub Load()
    If Not File.Exists(Application.StartupPath & "\OrganizeNow.log") Then Exit Sub
    Dim SR As New StreamReader(Application.StartupPath & "\OrganizeNow.log")
    tb.Text = SR.ReadToEnd
    SR.Close()
  End Sub

  Protected Sub Save_Entry(ByVal Line As String)
    SyncLock GetType(Log_Writer)
      ' The True argument opens the file for appending, and creates it if it is missing.
      Dim SW As New StreamWriter(Application.StartupPath & "\OrganizeNow.log", True)
      SW.WriteLine(Line)
      SW.Flush()
      SW.Close()
    End SyncLock
  End Sub

  Friend Sub Clear()
    If File.Exists(Application.StartupPath & "\OrganizeNow.log") Then Kill(Application.StartupPath & "\OrganizeNow.log")

    tb.Text = ""
    ' This write creates the log file again after the delete above, because Save_Entry opens it
    ' for appending.
    WriteLine("New Log File Started")
  End Sub


  Friend Sub Compress()
    ' The zip name holds the date as MM-DD-YYYY, so every compress on the same day targets the
    ' same file name.
    Dim zip_File As String = Current_File_Manager.File_Manager.Preferences.Log_File_Zip_Folder.TrimEnd("\") & "\OrganizeNowLog_" & Now.Month.ToString.PadLeft(2, "0") & "-" & Now.Day.ToString.PadLeft(2, "0") & "-" & Now.Year.ToString & ".zip"
    If Not Directory.Exists(Current_File_Manager.File_Manager.Preferences.Log_File_Zip_Folder) Then
      Directory.CreateDirectory(Current_File_Manager.File_Manager.Preferences.Log_File_Zip_Folder)
    End If

    Zippo.ZipFile(Application.StartupPath & "\OrganizeNow.log", zip_File, "")
    WriteLine(String.Format("Log File compressed and saved at : {0}", zip_File))
  End Sub

End Class
