' Sorts the files directly inside one folder into subfolders named after each file's extension.
' Organize_Now_2005 first builds a record for each file and pushes it on a stack. The record holds
' the old path, the new path and the last modified time. It then pops the records one at a time
' and passes each to Organize_Files, which creates the target folder and moves the file according
' to the overwrite option. Each file's errors are caught and logged, so one failure does not stop
' the others.
Imports System.IO
Class Organize_Now_Engine
  Dim Stack As New Stack

  Private Class Organize_Now_Tab
    Friend FileName, FilePathName_Old, FilePathName_New, FileExtension As String, LastModified As Date, NewFolder As String, MatchingDeleteFound As Boolean
  End Class

  Enum Overwrite_Options
    Never
    OnlyIfNewer
    AlwaysOverwrite
  End Enum

  Friend Sub Organize_Now_2005(ByVal Base_Folder As String, ByVal Overwrite As Overwrite_Options)
    Log.WriteLine("Working on: " & Base_Folder)
    Dim File As String

    ' GetFiles lists only the top level, so subfolders are never entered, including extension
    ' folders made by earlier runs.
    For Each File In Directory.GetFiles(Base_Folder)

      Dim File_Tab As New Organize_Now_Tab
      Try
        With File_Tab
          .FilePathName_Old = File
          .FileName = Path.GetFileName(File)
          ' InStrRev gives the 1-based position of the last dot, so removing that many characters
          ' leaves the text after it. For example, "a.b.txt" gives 4, which leaves "txt". A name
          ' with no dot gives 0, and the whole name is kept.
          .FileExtension = .FileName.Remove(0, InStrRev(.FileName, "."))
          ' For example, base C:\Docs and file "a.txt" give C:\Docs\TXT\.
          .NewFolder = Base_Folder.TrimEnd("\") & "\" & .FileExtension.ToUpper & "\"
          .FilePathName_New = .NewFolder & .FileName
          .LastModified = System.IO.File.GetLastWriteTime(.FilePathName_Old)
        End With

        Stack.Push(File_Tab)

      Catch Ex As Exception
        Log.WriteLine("Error in Initiate Organization On Folder: While organizing file :: " & File_Tab.FilePathName_Old & " :: The Error Is |> " & Ex.ToString & " <|")
      End Try

    Next

    ' Popping the stack reverses the GetFiles order. DoEvents lets the window update between
    ' moves.
    Do While Not Stack.Count = 0

      Organize_Files(DirectCast(Stack.Pop(), Organize_Now_Tab), Overwrite)
      Application.DoEvents()
    Loop
    Log.WriteLine("Completed : " & Base_Folder)
  End Sub

  Private Sub Organize_Files(ByVal Organizer_Tab As Organize_Now_Tab, ByVal Overwrite As Overwrite_Options)
    With Organizer_Tab
      Try

        If Not Directory.Exists(.NewFolder) Then
          Directory.CreateDirectory(.NewFolder)
        End If

        ' With Never, an existing destination leaves the source where it is, and nothing is
        ' logged.
        If File.Exists(.FilePathName_New) Then
          If Overwrite = Overwrite_Options.OnlyIfNewer Then
            ' Only a strictly newer source replaces the destination. Equal times count as a
            ' conflict and are logged.
            If .LastModified > File.GetLastWriteTime(.FilePathName_New) Then 'Old file is newer than the destination file 
              File.Delete(.FilePathName_New)
              Rename(.FilePathName_Old, .FilePathName_New)
            Else
              Log.WriteLine("Conflict: File: " & .FilePathName_Old & " Modified: " & .LastModified & "Is Older Than: " & .FilePathName_New & " Modified: " & File.GetLastWriteTime(.FilePathName_New))
            End If
          ElseIf Overwrite = Overwrite_Options.AlwaysOverwrite Then
            File.Delete(.FilePathName_New)
            Rename(.FilePathName_Old, .FilePathName_New)
          ElseIf Overwrite = Overwrite_Options.Never Then
          End If
        Else
          Rename(.FilePathName_Old, .FilePathName_New)
        End If

      Catch Ex As Exception
        Log.WriteLine("Error in Organize Now Engine: While organizing file :: " & .FilePathName_Old & " :: The Error Is |> " & Ex.ToString & " <|")
      End Try
    End With
  End Sub

End Class
