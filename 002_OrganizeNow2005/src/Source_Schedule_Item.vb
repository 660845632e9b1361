' Defines schedule entries and typed collections built on the ArrayList in
' Serializable_Collection_Base. It also defines Node_Item, which copies a TreeView node and its
' children into serializable form and can rebuild them. Each collection's Add sets the item's
' Index to its position before adding it, and Replace swaps the item at a given position.
' Node_Collection turns a whole TreeView into Node_Items through its constructor. It rebuilds a
' TreeView in one of two ways. PopulateTree keeps images, color and expansion, and drops missing
' folders. Copy_To_Tree_View copies only the text, tag and check state.
Imports System.IO

<Serializable()>
Public Class Schedule_Item

  Enum CheckEveryEnum
    DontCheck
    Once
    Hour
    Day
  End Enum

  Enum RunEveryEnum
    Time
    Number_Of_Unorganied_File
    Size_Reached
  End Enum

  Public Index As Integer
  Public Name As String
  Public Item_To_Run As String
  Public Item_Type As String
  Public Check_Every As CheckEveryEnum = CheckEveryEnum.Hour
  Public Run_Every As RunEveryEnum = RunEveryEnum.Time
  Public Condition As String = "NONE"
  ''' <summary>
  ''' Field initializers run when the item is created, so a new item is due at once. Its created and
  ''' modified times are also the moment of creation.
  ''' </summary>
  Public Next_Run_Time As DateTime = Now
  Public Last_Finish_Time As String = "NONE"
  Public Creted_Time As Date = Now
  Public Modified_Time As Date = Now
  Public Jobs As New Job_Collection

  Public Sub Reset()
    ' Only Condition is reset. Times and the check and run settings keep their values.
    Condition = "NONE"
  End Sub
End Class

#Region "Schedule_Collection"

<Serializable()> _
Public Class Schedule_Collection : Inherits Serializable_Collection_Base

  Default Public ReadOnly Property Item(ByVal index As Int32) As Schedule_Item
    Get
      Return CType(Me.empArray.Item(index), Schedule_Item)
    End Get
  End Property

  Public Function Replace(ByVal index As Int32, ByVal Schedule_Item As Schedule_Item)
    ' Errors are skipped here. If index equals Count, RemoveAt fails and Insert adds the item at
    ' the end. If index is larger, nothing changes. The new item's Index field is left as it was.
    On Error Resume Next
    Me.empArray.RemoveAt(index)
    Me.empArray.Insert(index, Schedule_Item)
    Return Nothing
  End Function

  Public Function Add(ByVal Schedule_Item As Schedule_Item) As Int32
    ' Index is the position at the time of adding. For example, the third item added to an empty
    ' collection gets 2, the same value this returns.
    Schedule_Item.Index = Me.empArray.Count
    Me.empArray.Add(Schedule_Item)
    Return Me.empArray.Count - 1
  End Function

  Public Schedule As New Schedule_Item

End Class
#End Region

#Region "Node_Item"

<Serializable()> _
Public Class Node_Item
  Public Index As Int32
  Public Nodes As New Node_Collection
  Public Text, Tag As String
  Public Checked As Boolean
  Public ImageIndex, SelectedImageIndex, Expanded, ForeColor As Int32

  Public Sub New()
  End Sub

  Public Sub New(ByVal node As TreeNode)
    Me.Text = node.Text
    Me.ImageIndex = node.ImageIndex
    Me.SelectedImageIndex = node.SelectedImageIndex
    Me.Checked = node.Checked
    ' Converting True to Int32 in Visual Basic gives -1, which is why ToTreeNode tests for nonzero
    ' rather than for 1.
    Me.Expanded = CType(node.IsExpanded, Int32)
    Me.ForeColor = node.ForeColor.ToArgb()
    ' The Tag is kept only when its runtime type is serializable. Otherwise Tag stays Nothing.
    If Not node.Tag Is Nothing AndAlso node.Tag.GetType().IsSerializable Then
      Me.Tag = CType(node.Tag, String)
    End If

    ' Children are converted recursively, so the whole subtree is captured.
    If node.Nodes.Count <> 0 Then
      Dim n As TreeNode
      For Each n In node.Nodes
        Me.Nodes.Add(New Node_Item(n))
      Next
    End If
  End Sub

  Public Function ToTreeNode() As TreeNode
    Dim NewNode As New TreeNode(Me.Text, Me.ImageIndex, Me.SelectedImageIndex)
    NewNode.Checked = Me.Checked
    NewNode.Tag = Me.Tag
    If Me.Expanded <> 0 Then
      NewNode.Expand()
    End If
    NewNode.ForeColor = Color.FromArgb(Me.ForeColor)

    If Not Me.Nodes.Count = 0 Then
      Dim nobj As Node_Item
      For Each nobj In Me.Nodes
        ' In Visual Basic a Nothing string equals "", so children without a tag are kept. Children
        ' with a tag are kept only if that folder still exists, and a dropped child loses its
        ' whole subtree. The node this method is called on is never checked.
        If Directory.Exists(nobj.Tag) Or nobj.Tag = "" Then
          NewNode.Nodes.Add(nobj.ToTreeNode())
        End If
      Next
    End If
    Return NewNode
  End Function
End Class

#End Region

#Region "Node_Collection"

<Serializable()> _
Public Class Node_Collection : Inherits Serializable_Collection_Base

  Default Public ReadOnly Property Item(ByVal index As Int32) As Node_Item
    Get
      Return CType(Me.empArray.Item(index), Node_Item)
    End Get
  End Property

  Public Function Replace(ByVal index As Int32, ByVal Node_Item As Node_Item)
    On Error Resume Next
    Me.empArray.RemoveAt(index)
    Me.empArray.Insert(index, Node_Item)
    Return Nothing
  End Function

  Public Function Add(ByVal Node_Item As Node_Item) As Int32
    Node_Item.Index = Me.empArray.Count
    Me.empArray.Add(Node_Item)
    Return Me.empArray.Count - 1
  End Function

  Friend Sub Copy_From_Tree_View(ByVal TreeView As TreeView)

  End Sub

  Private Sub Recursively_Add_To_Collection(ByVal TreeNode As TreeNode, ByVal Parent_Node As Node_Item)

  End Sub

  Private Sub Recursively_Add_To_Tree_View(ByVal Node_Item As Node_Item, ByVal Parent_Node As TreeNode)
    'add children
    Dim Child_Node As TreeNode
    ' Only the text, tag and check state are copied; image indexes, color and expansion are not.
    For Each Child_Item As Node_Item In Node_Item.Nodes
      Child_Node = New TreeNode
      With Child_Node
        .Text = Child_Item.Text
        .Tag = Child_Item.Tag
        .Checked = Child_Item.Checked
      End With
      Parent_Node.Nodes.Add(Child_Node)
      If Child_Item.Nodes.Count > 0 Then
        Recursively_Add_To_Tree_View(Child_Item, Child_Node)
      End If
    Next
  End Sub

  Friend Sub Copy_To_Tree_View(ByRef TreeView As TreeView)
    TreeView.BeginUpdate()
    ' Existing nodes are cleared first. PopulateTree does not clear; it adds to whatever the tree
    ' already holds.
    TreeView.Nodes.Clear()
    Dim Parent_Node As TreeNode
    For Each Node_Item As Node_Item In Me.empArray
      Parent_Node = New TreeNode
      With Parent_Node
        .Text = Node_Item.Text
        .Tag = Node_Item.Tag
        .Checked = Node_Item.Checked
      End With
      TreeView.Nodes.Add(Parent_Node)
      Recursively_Add_To_Tree_View(Node_Item, Parent_Node)
    Next
    TreeView.EndUpdate()
  End Sub

  Public Sub New()
  End Sub

  Public Sub New(ByVal TreeView As TreeView)
    ' Each root node is captured with its subtree through Node_Item's constructor. Add is not
    ' used, so the root items' Index stays 0.
    If TreeView.Nodes.Count = 0 Then Exit Sub
    Dim tn As TreeNode
    For Each tn In TreeView.Nodes
      Me.empArray.Add(New Node_Item(tn))
    Next
  End Sub

  Public Sub PopulateTree(ByVal treeview As System.Windows.Forms.TreeView)
    If Me.Count = 0 Then Exit Sub
    treeview.BeginUpdate()
    Dim nobj As Node_Item
    For Each nobj In Me.empArray
      treeview.Nodes.Add(nobj.ToTreeNode())
    Next
    treeview.EndUpdate()
  End Sub
End Class

#End Region

#Region "Job_Editor_Collection"

<Serializable()> _
Public Class Job_Editor_Collection : Inherits Serializable_Collection_Base

  Default Public ReadOnly Property Item(ByVal index As Int32) As Job_Editor
    Get
      Return CType(Me.empArray.Item(index), Job_Editor)
    End Get
  End Property

  Public Function Replace(ByVal index As Int32, ByVal Job_Editor As Job_Editor)
    On Error Resume Next
    Me.empArray.RemoveAt(index)
    Me.empArray.Insert(index, Job_Editor)
    Return Nothing
  End Function

  Public Function Add(ByVal Job_Editor As Job_Editor) As Int32
    ' This follows the same rule as the other collections: the editor's Index becomes its
    ' position.
    Job_Editor.Index = Me.empArray.Count
    Me.empArray.Add(Job_Editor)
    Return Me.empArray.Count - 1
  End Function

  Friend Editor As New Job_Editor
End Class

#End Region
