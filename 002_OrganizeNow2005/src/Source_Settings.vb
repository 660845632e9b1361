' Provides the ArrayList-based collection that every typed collection builds on, plus the job
' model. Job_Item holds a job's folders as Job_Editors and its tree as Node_Items. It adds up
' their file counts and writes its figures into its own row of a ListView. Job_Collection stores
' jobs in order and keeps each job's Index equal to its position.
#Region "Serializable_Collection_Base"
<Serializable()> _
Public Class Serializable_Collection_Base : Implements ICollection

  Public Sub CopyTo(ByVal a As Array, ByVal index As Integer) _
     Implements ICollection.CopyTo
    Me.empArray.CopyTo(a, index)
  End Sub

  Public ReadOnly Property Count() As Integer Implements ICollection.Count
    Get
      Return Me.empArray.Count
    End Get
  End Property

  ''' <summary>
  ''' Returns the collection itself, so callers that lock on SyncRoot share one lock per collection.
  ''' IsSynchronized reports False because no member locks on its own.
  ''' </summary>
  Public ReadOnly Property SyncRoot() As Object Implements ICollection.SyncRoot
    Get
      Return Me
    End Get
  End Property

  Public ReadOnly Property IsSynchronized() As Boolean Implements ICollection.IsSynchronized
    Get
      Return False
    End Get
  End Property

  Public Function GetEnumerator() As IEnumerator _
     Implements IEnumerable.GetEnumerator
    Return Me.empArray.GetEnumerator()
  End Function

  Public Function Remove(ByVal index As Int32)
    ' An index out of range is ignored, and the function returns Nothing.
    On Error Resume Next
    Me.empArray.RemoveAt(index)
    On Error GoTo 0
  End Function

  Public Sub Clear()
    Me.empArray.Clear()
  End Sub

  Public CollectionName As String = "Item_Collection"
  ''' <summary>
  ''' The only store for all items. Derived classes read and write it directly, and its contents are
  ''' what get serialized.
  ''' </summary>
  Public empArray As New ArrayList()

End Class
#End Region

#Region "Job_Item"

<Serializable()> _
Public Class Job_Item
  Public Index As Int32
  Public Name As String
  Public Scheduled As String = "Not Scheduled"
  Public Last_Organized As String = "Never"
  Public Created As Date = Now()
  Public Modified As Date = Now()
  Public Editors As New Job_Editor_Collection
  Public Editor As New Job_Editor()
  ''' <summary>
  ''' Excluded from serialization, so it must be set again after loading before Update is called.
  ''' </summary>
  <NonSerialized()> _
  Friend List_View As ListView
  Public Nodes As New Node_Collection

  Public Sub New()
  End Sub

  Public Sub New(ByVal _Name As String, ByVal _Job_Editors As Job_Editor_Collection, ByVal _Node_Collection As Node_Collection)
    Me.Name = _Name
    Me.Editors = _Job_Editors
    Me.Nodes = _Node_Collection
  End Sub

  Public ReadOnly Property Folders_Count() As Int32
    Get
      Return Me.Editors.Count
    End Get
  End Property

  Public ReadOnly Property Unorganized_File_Count() As Int32
    Get
      Dim Editor As Job_Editor
      Dim Count As Int32
      For Each Editor In Editors
        ' Each editor reads its folder on disk, so every read of this property touches the file
        ' system.
        Count += Editor.Unorganized_File_Count
      Next
      Return Count
    End Get
  End Property

  Public Sub Update()
    Me.List_View.BeginUpdate()
    ' The row is found by Index, so Index must match the job's row position in the ListView.
    ' Sub-item 6 is not changed.
    Dim objItem As ListViewItem = Me.List_View.Items.Item(Index)
    With objItem.SubItems
      .Item(2).Text = CType(Me.Folders_Count, String)
      .Item(3).Text = CType(Me.Unorganized_File_Count, String)
      .Item(4).Text = Me.Scheduled
      .Item(5).Text = Me.Last_Organized
      ' Modified is set before its column is written, so every Update shows the current time.
      Me.Modified = Now()
      .Item(7).Text = CType(Me.Modified, String)
    End With
    Me.List_View.EndUpdate()
  End Sub

End Class
#End Region

#Region "XML_Job_Collection"

<Serializable()> _
Public Class Job_Collection : Inherits Serializable_Collection_Base

  Default Public ReadOnly Property Item(ByVal index As Int32) As Job_Item
    Get
      Return CType(Me.empArray.Item(index), Job_Item)
    End Get
  End Property

  Public Function Replace(ByVal index As Int32, ByVal Job_Item As Job_Item)
    On Error Resume Next
    ' Update finds the job's row by Index, so the new job takes the position it goes into.
    Job_Item.Index = index
    Me.empArray.RemoveAt(index)
    Me.empArray.Insert(index, Job_Item)
    Return Nothing
  End Function

  Public Function Add(ByVal Job_Item As Job_Item) As Int32
    Job_Item.Index = Me.empArray.Count
    Me.empArray.Add(Job_Item)
    Return Me.empArray.Count - 1
  End Function

  <NonSerialized()> _
  Public Job As New Job_Item
End Class
#End Region
