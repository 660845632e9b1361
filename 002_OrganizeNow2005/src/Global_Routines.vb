Imports System.IO
Imports System.Xml.Serialization

Module Global_Routines
  ''' <summary>
  ''' Created by frmOrganizer when it loads; the engine and the Log menu write through it.
  ''' </summary>
  Friend Log As Log_Writer

  ''' <summary>
  ''' Runs once the licence check has passed and the splash has closed: opens the last file and
  ''' then the main window, which runs until the program ends.
  ''' </summary>
  Friend Sub First_Things_First()
    Current_File_Manager.Master_File_Load()
    Application.Run(New frmOrganizer)
  End Sub

  ''' <summary>
  ''' Selecting the page raises the tab control's SelectedIndexChanged, which starts its view.
  ''' </summary>
  Friend Sub Tab_Focus(ByVal Tab_Control As TabControl, ByVal Tab_Page As TabPage)
    Tab_Control.SelectedTab = Tab_Page
  End Sub

  ''' <summary>
  ''' Each column becomes as wide as its widest text, header included, plus Padding pixels.
  ''' </summary>
  Friend Sub AutoSizeIt(ByVal List_View As ListView, ByVal Padding As Integer)
    For Each Column As ColumnHeader In List_View.Columns
      Dim Width As Integer = TextRenderer.MeasureText(Column.Text, List_View.Font).Width
      For Each Item As ListViewItem In List_View.Items
        If Column.Index < Item.SubItems.Count Then
          Width = Math.Max(Width, TextRenderer.MeasureText(Item.SubItems(Column.Index).Text, List_View.Font).Width)
        End If
      Next
      Column.Width = Width + Padding
    Next
  End Sub

  ''' <summary>
  ''' XmlSerializer runs the constructors, so fields that are not saved, such as
  ''' Job_Collection.Job, are set again after a load.
  ''' </summary>
  Friend Sub XML_Blob_File_Save(ByVal FM As File_Manager, ByVal File_Name As String)
    Dim Serializer As New XmlSerializer(GetType(File_Manager))
    Dim SW As New StreamWriter(File_Name)
    Serializer.Serialize(SW, FM)
    SW.Close()
  End Sub

  Friend Sub XML_Blob_File_Load(ByRef FM As File_Manager, ByVal File_Name As String)
    Dim Serializer As New XmlSerializer(GetType(File_Manager))
    Dim SR As New StreamReader(File_Name)
    FM = CType(Serializer.Deserialize(SR), File_Manager)
    SR.Close()
  End Sub
End Module
