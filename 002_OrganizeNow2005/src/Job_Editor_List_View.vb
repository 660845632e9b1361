''' <summary>
''' A Windows Forms control that shows the folders of the current job, one row per folder editor, in
''' a ListView. It keeps that list in step with a folder tree control named db and offers a context
''' menu for new, save-as and run actions. Start must run first, because it binds Job and Editors
''' from the file manager's current job before anything else reads them. Every change goes through
''' Refresh_Total, which drops editors whose folders no longer exist, renumbers the rest and
''' rebuilds the rows. Run requests are raised as events for the host to carry out, and the tree is
''' saved whenever focus leaves the control.
''' </summary>
Public Class Job_Editor_List_View
    Private Editors As Job_Editor_Collection
    Private Job As Job_Item
    Private ItemsSelected As ListView.SelectedListViewItemCollection = Nothing
    Friend Event Run_All_Editors()
    Friend Event Run_Single_Editor_Now(ByVal Folder_Path As String)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Private Methods "

    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        If lv.SelectedItems.Count > 0 Then
            ' The first column holds the editor's Index as written by Refresh_View, so that text
            ' is the key for making this editor the collection's current one. The double-click and
            ' run-now handlers read the current editor, so they depend on an earlier click.
            Editors.Editor = Editors.Item(lv.SelectedItems.Item(0).Text)
        End If
    End Sub

    Private Sub lv_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lv.MouseUp
        ' With a row selected, Edit and Delete are hidden and every other item is shown. With no
        ' row selected, the single-job run is hidden as well. Run All and its separator are hidden
        ' only when the list is empty.
        If e.Button = MouseButtons.Right And lv.SelectedItems.Count > 0 Then

            'No need to show this menu item for an item that exists in the system:
            For Each oMenuItem As MenuItem In cmJE.MenuItems
                Select Case oMenuItem.Text
                    Case "&Edit", "&Delete Organize Job"
                        oMenuItem.Visible = False
                    Case Else
                        oMenuItem.Visible = True
                End Select
            Next

        ElseIf e.Button = MouseButtons.Right And lv.SelectedItems.Count = 0 Then

            'No need to show this menu item for an item that doesn't exists in the system:
            For Each oMenuItem As MenuItem In cmJE.MenuItems
                Select Case oMenuItem.Text
                    Case "&Edit", "&Delete Organize Job", "&Run Organize Job Now"
                        oMenuItem.Visible = False
                    Case "Run &All Organize Jobs Now"
                        If lv.Items.Count = 0 Then
                            oMenuItem.Visible = False
                            cmJEmi_Sep1.Visible = False
                        Else
                            oMenuItem.Visible = True
                            cmJEmi_Sep1.Visible = True
                        End If
                End Select
            Next

        End If

        ' Save As appears only while the job has no name, as after NewOne. Save is hidden on every
        ' right-click.
        If e.Button = MouseButtons.Right Then
            'No need to show this for a job that already exists:
            If Job.Name <> "" Then
                Me.cmJEmi_Save_As.Visible = False
            Else
                Me.cmJEmi_Save_As.Visible = True
            End If
            Me.cmJEmi_Save.Visible = False
        End If
    End Sub

    Private Sub lv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        ' Opens the current editor's folder through the shell. That editor is the one the last
        ' click selected, not necessarily the row that was double-clicked.
        Diagnostics.Process.Start(Editors.Editor.Full_Folder_Path)
    End Sub

#End Region

#Region " Publicly Exposed Methods "

    Friend Sub Start()
        ' The job must be bound before db refreshes and before Refresh_Total walks Editors.
        Job = Current_File_Manager.File_Manager.Jobs.Job
        Editors = Job.Editors
        db.Refresh_Now()
        Me.Refresh_Total()
    End Sub

    Friend Sub RemoveSelected()
        If IsNothing(ItemsSelected) Then Exit Sub
        If ItemsSelected.Count = 0 Then Exit Sub
        For Each selecteditem As ListViewItem In ItemsSelected
            lv.Items.Remove(selecteditem)
        Next
        ItemsSelected = Nothing
        Me.Refresh_Total()
    End Sub

    Friend Sub Remove(ByVal Item As ListViewItem)
        ' The item text is the editor's Index, so removal is by index. Refresh_Total then
        ' renumbers what remains.
        Editors.Remove(Item.Text)
        Me.Refresh_Total()
    End Sub

    ''' <summary>
    ''' Uses two passes, because removing from Editors while enumerating it would break the For
    ''' Each. For example, with folders A, B and C where B is missing, A keeps Index 0, C becomes 1,
    ''' and B is removed afterwards.
    ''' </summary>
    Friend Sub Clean_Up_Editors()
        Dim i As Integer = 0
        Dim Editors_To_Remove As New Job_Editor_Collection

        For Each oJobEditor As Job_Editor In Editors
            If Not IO.Directory.Exists(oJobEditor.Full_Folder_Path) Then
                Editors_To_Remove.Add(oJobEditor)
            Else
                oJobEditor.Index = i
                i += 1
            End If
        Next

        For Each oJobEditor As Job_Editor In Editors_To_Remove
            ' Removal goes straight to the underlying empArray, by object reference.
            Editors.empArray.Remove(oJobEditor)
        Next
    End Sub

    Friend Sub Refresh_Total()
        Clean_Up_Editors()
        Refresh_View()
    End Sub

    Friend Sub Refresh_View()
        Dim listSelected As System.Windows.Forms.ListView.SelectedListViewItemCollection = Me.lv.SelectedItems

        lv.BeginUpdate()
        lv.Items.Clear()

        For Each oJobEditor As Job_Editor In Editors
            With oJobEditor
                ' The column order is index, drive, short name, unorganized count, last organized,
                ' full path. db_Remove_Folder relies on the full path being in sub-item 5.
                Dim onewItem As ListViewItem = lv.Items.Add(.Index)
                onewItem.SubItems.Add(.Drive)
                onewItem.SubItems.Add(.Folder_Short_Name)
                onewItem.SubItems.Add(.Unorganized_File_Count)
                onewItem.SubItems.Add(.Last_Organized)
                onewItem.SubItems.Add(.Full_Folder_Path)
                ' The Tag also carries the full path, so callers can recover the folder without
                ' reading the columns.
                onewItem.Tag = .Full_Folder_Path
            End With
        Next

        AutoSizeIt(lv, 10)

        For Each itemSelected As ListViewItem In listSelected
            itemSelected.Selected = True
        Next

        lv.EndUpdate()
    End Sub

    Friend Sub NewOne()
        Current_File_Manager.File_Manager.Jobs.Job = New Job_Item
        Start()
    End Sub

    Friend Sub Add_Folder(ByVal Folder_Full_Path As String)
        Editors.Add(New Job_Editor(Folder_Full_Path))
        Me.Refresh_Total()
    End Sub

    ''' <summary>
    ''' An empty answer, which InputBox also returns on Cancel, reopens the prompt with the default.
    ''' Keeping the default "NAME" leaves without saving. A name already used by another job shows
    ''' an error and saves nothing.
    ''' </summary>
    Friend Sub SaveAs(Optional ByVal Name As String = "NAME")
        Dim sValue As String = InputBox("Enter a unique name for this job", "Save Job As...", Name)
        If sValue = "" Then
            SaveAs()
            Exit Sub
        End If
        If sValue = Name Then Exit Sub

        For Each oJob As Job_Item In Current_File_Manager.File_Manager.Jobs
            If oJob.Name = sValue Then
                MsgBox("Must be unique and can't be named 'NAME'", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If
        Next

        ' The current job takes the name, is added to the jobs collection, and the tree is saved
        ' so that later edits persist.
        Current_File_Manager.File_Manager.Jobs.Job.Name = sValue
        Current_File_Manager.File_Manager.Jobs.Add(Current_File_Manager.File_Manager.Jobs.Job)

        db.Save_Tree()

        MsgBox("Job saved as: " & sValue & "." & vbCrLf & "Further updates to job are automatic.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Job Saved!")
    End Sub

    Friend Sub Save_Tree()
        db.Save_Tree()
    End Sub

#End Region

    Private Sub cmJEmi_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmJEmi_New.Click
        NewOne()
    End Sub

    Private Sub cmJEmi_Save_As_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmJEmi_Save_As.Click
        SaveAs()
    End Sub

    Private Sub cmJEmi_Run_Organize_Job_Now_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmJEmi_Run_Organize_Job_Now.Click
        ' Uses the editor set by the last click, not necessarily the right-clicked row.
        RaiseEvent Run_Single_Editor_Now(Editors.Editor.Full_Folder_Path)
    End Sub

    Private Sub cmJEmi_Run_All_Organize_Jobs_Now_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmJEmi_Run_All_Organize_Jobs_Now.Click
        RaiseEvent Run_All_Editors()
    End Sub

    Private Sub db_Add_Folder(ByVal Selected_Node As System.Windows.Forms.TreeNode) Handles db.Add_Folder
        ' The tree node's Tag holds the folder's full path, which becomes the new editor's folder.
        Add_Folder(Selected_Node.Tag)
    End Sub

    Private Sub db_Remove_Folder(ByVal Selected_Node As System.Windows.Forms.TreeNode) Handles db.Remove_Folder
        Dim oListViewItemEditor As System.Windows.Forms.ListViewItem = Nothing

        For Each oListViewItem As System.Windows.Forms.ListViewItem In lv.Items
            ' Only the first row whose full-path column equals the node's Tag is removed.
            If oListViewItem.SubItems.Item(5).Text = Selected_Node.Tag Then
                oListViewItemEditor = oListViewItem
                Exit For
            End If
        Next

        If Not IsNothing(oListViewItemEditor) Then
            Remove(oListViewItemEditor)
        End If
    End Sub

    Private Sub Job_Editor_List_View_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' Saves the tree each time focus leaves the control, so changes persist without an
        ' explicit save.
        db.Save_Tree()
    End Sub

End Class
