Imports System.IO
Imports Scripting
Partial Friend Class Directory_Browser
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Nodes are created with this colour to mark that their subfolders have not been listed yet.
    ''' tv_BeforeExpand compares against it and turns a node black once it is filled, so the colour
    ''' also works as a "not yet loaded" flag.
    ''' </summary>
    Protected OffColor As Color = System.Drawing.Color.FromArgb(100, 0, 0, 1)
    Protected TreeViewData As Node_Collection
    Protected SelectedNode As TreeNode
    Friend Event Remove_Folder(ByVal Selected_Node As TreeNode)
    Friend Event Add_Folder(ByVal Selected_Node As TreeNode)
    Public Event Node_Selected(ByVal Selected_Path As String, ByVal Node As TreeNode)
    'Because of mixing Unchecking and Checking through code with a box you can also Check manually
    'by clicking on the box i have to key(s) one to invoke code without being caught bye
    'The other to cancel all checks not invoked by code
    Private CheckInvokeByMe As Boolean
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from the current job's stored nodes when it has any. Otherwise it falls
    ''' back to listing the machine's drives, as on first load.
    ''' </summary>
    Protected Friend Sub Refresh_Now()
        TreeViewData = Current_File_Manager.File_Manager.Jobs.Job.Nodes
        If TreeViewData.Count > 0 Then
            Load_Tree()
        Else
            Initial_Load()
        End If
    End Sub
    Protected Friend Sub Save_Tree()
        ' Replaces the job's stored nodes with a new collection built from the tree as it stands,
        ' so a later Load_Tree or Refresh_Now shows the same layout.
        Current_File_Manager.File_Manager.Jobs.Job.Nodes = New Node_Collection(tv)
    End Sub
    Protected Friend Sub Load_Tree()
        ' Clearing first keeps PopulateTree from adding to nodes that are already shown.
        tv.Nodes.Clear()
        TreeViewData = Current_File_Manager.File_Manager.Jobs.Job.Nodes
        TreeViewData.PopulateTree(tv)
    End Sub
    Private Sub Initial_Load()
        ' Execution resumes past failing calls instead of raising, so a drive that cannot be read
        ' does not stop the rest of the loop.
        On Error Resume Next
        Dim Dr As Drive, Fso As FileSystemObject
        Dim DrvName As String
        Dim nParent As TreeNode
        tv.BeginUpdate()
        tv.Nodes.Clear()
        For Each DrvName In Directory.GetLogicalDrives()
            Fso = New FileSystemObjectClass()
            Dr = Fso.GetDrive(DrvName)
            ' Only fixed and network drives are listed, so removable and optical drives are left
            ' out.
            If Dr.DriveType = DriveTypeConst.Fixed Or Dr.DriveType = DriveTypeConst.Remote Then
                nParent = New TreeNode()
                nParent.Text = DrvName
                nParent.Tag = DrvName
                nParent.ImageIndex = 3
                nParent.SelectedImageIndex = 4
                nParent.ForeColor = OffColor
                ' A placeholder child gives the node an expand sign without reading deeper folders
                ' now. tv_BeforeExpand clears it and lists the real subfolders on first expansion.
                If Directory.GetDirectories(DrvName).Length > 0 Then nParent.Nodes.Add("Dummy")
                tv.Nodes.Add(nParent)
            End If
            Fso = Nothing
        Next
        tv.EndUpdate()
        On Error GoTo 0
    End Sub
    Protected Function Get_Folder_Name(ByVal Full_Path As String) As String
        ' Returns the text after the last backslash, e.g. "C:\Data\Photos" gives "Photos". A path
        ' ending in a backslash gives an empty string.
        Return Full_Path.Split("\"c)(Full_Path.Split("\"c).Length - 1)
    End Function
    Private Sub tv_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tv.BeforeExpand
        On Error Resume Next
        Dim sDir As String()
        Dim iCur As String
        Dim nSub As TreeNode, sFolnam As String
        ' Only nodes still marked with OffColor are filled, so each node is read from disk once.
        ' After that, expanding just shows the children already built.
        If e.Node.ForeColor.Equals(OffColor) Then
            e.Node.Nodes.Clear()
            tv.BeginUpdate()
            sDir = Directory.GetDirectories(e.Node.Tag)
            If sDir.Length > 0 Then
                For Each iCur In Directory.GetDirectories(e.Node.Tag)
                    sFolnam = Get_Folder_Name(iCur)
                    If sFolnam <> "System Volume Information" And sFolnam <> "RECYCLER" Then
                        nSub = New TreeNode()
                        nSub.Text = sFolnam
                        nSub.Tag = iCur
                        nSub.ForeColor = OffColor
                        nSub.ImageIndex = 1
                        nSub.SelectedImageIndex = 0
                        ' The same placeholder as in Initial_Load, so each new level is also
                        ' loaded only when it is expanded.
                        If Directory.GetDirectories(iCur).Length > 0 Then nSub.Nodes.Add("Dummy")
                        e.Node.Nodes.Add(nSub)
                    End If
                Next
            End If
            e.Node.ForeColor = Color.Black
            tv.EndUpdate()
        End If
        On Error GoTo 0
    End Sub
    Private Sub tv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tv.MouseDown
        If e.Button = MouseButtons.Right Then
            ' Right-clicking selects the node under the pointer so the context menu acts on it.
            ' Clicking empty space leaves no node selected, which the menu handlers check for.
            tv.SelectedNode = tv.GetNodeAt(e.X, e.Y)
        End If
        MyBase.OnMouseDown(e)
    End Sub
    Friend Sub Check()
        ' Needs a selected node. Raising the flag around the change lets tv_BeforeCheck allow it,
        ' and clearing it straight after keeps user clicks on check boxes blocked.
        CheckInvokeByMe = True
        tv.SelectedNode.Checked = True
        CheckInvokeByMe = False
    End Sub
    Friend Sub UnCheck()
        CheckInvokeByMe = True
        tv.SelectedNode.Checked = False
        CheckInvokeByMe = False
    End Sub
    Private Sub tv_BeforeCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tv.BeforeCheck
        ' Any check change not made through Check or UnCheck, such as a user clicking a box, is
        ' cancelled.
        e.Cancel = Not (CheckInvokeByMe)
    End Sub
    Private Sub tv_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        ' Kept in a field so the menu handlers can pass it with their events. The Tag holds the
        ' full folder path, or the drive name for top-level nodes.
        SelectedNode = tv.SelectedNode
        RaiseEvent Node_Selected(e.Node.Tag, e.Node)
    End Sub
    Private Sub Directory_Browser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initial_Load()
    End Sub
    Private Sub miAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAddFolder.Click
        ' A right-click on empty space leaves no node selected, and so nothing to add.
        If tv.SelectedNode Is Nothing Then Exit Sub
        ' The node is checked before the event is raised, so listeners already see it marked.
        Check()
        RaiseEvent Add_Folder(SelectedNode)
    End Sub
    Private Sub miRemoveFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRemoveFolder.Click
        If tv.SelectedNode Is Nothing Then Exit Sub
        ' The node is unchecked before the event is raised, so listeners already see it cleared.
        UnCheck()
        RaiseEvent Remove_Folder(SelectedNode)
    End Sub
End Class
