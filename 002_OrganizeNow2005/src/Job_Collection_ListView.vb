''' <summary>
''' Shows the current file manager's jobs as rows in the ListView lv, and turns clicks and
''' context-menu choices into changes to that collection or into events for the host. Start must run
''' first: it binds Jobs and calls Refresh_Total, which drops jobs that have no folders, renumbers
''' the rest and rebuilds the rows. Each row's first column holds its job's Index, which lv_Click
''' and Remove pass back to Jobs to find the job. A click stores the picked job in Jobs.Job, and
''' RunThisJobNow_Clicked reports that job.
''' </summary>
Public Class Job_Collection_ListView

    Private Jobs As Job_Collection
    ''' <summary>
    ''' Filled from outside this class; RemoveSelected deletes these rows and then clears it.
    ''' </summary>
    Friend ItemsSelected As ListView.SelectedListViewItemCollection
#Region "Public Events"
    Friend Event DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
    Friend Event New_Clicked(ByVal sender As Object, ByVal e As EventArgs)
    Friend Event RunAllJobsNow_Clicked()
    Friend Event RunThisJobNow_Clicked(ByVal Job As Job_Item)
#End Region

#Region "ListView Actions"
    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        If lv.SelectedItems.Count > 0 Then
            ' The row text is the job's Index as written by Refresh_View, so it is the key used to
            ' look the job up.
            Jobs.Job = Jobs.Item(lv.SelectedItems.Item(0).Text)
        End If
    End Sub

    Private Sub lv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        RaiseEvent DoubleClick(sender, e)
    End Sub

    Private Sub lv_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lv.MouseUp
        ' Delete and run-this-job are shown only when a row is selected; the run-all entries are
        ' shown only when there is at least one row.
        If lv.SelectedItems.Count = 0 Then
            miDeleteJob.Visible = False
            miRunThisJobNow.Visible = False
        Else
            miDeleteJob.Visible = True
            miRunThisJobNow.Visible = True
        End If
        If lv.Items.Count = 0 Then
            MenuItem1.Visible = False
            miRunAllJobsNow.Visible = False
        Else
            MenuItem1.Visible = True
            miRunAllJobsNow.Visible = True
        End If
    End Sub
#End Region

#Region "Start Function"
    Friend Sub Start()
        Jobs = Current_File_Manager.File_Manager.Jobs
        Refresh_Total()
    End Sub
#End Region

#Region "Refresh"
    'Cleans up all empty jobs and removes them from the list
    Friend Sub Clean_Up_Jobs()
        Dim DeleteJobs As Job_Collection = New Job_Collection
        Dim Count As Integer = 0
        ' Kept jobs get consecutive indices from zero; for jobs with folder counts 2, 0 and 5, the
        ' first gets 0, the third gets 1 and the second is dropped.
        For Each Job As Job_Item In Jobs
            'If we have no folders, then there is no reason to keep this job in the list
            If Job.Folders_Count = 0 Then
                DeleteJobs.Add(Job)
            Else
                Job.Index = Count
                Count += 1
            End If
        Next

        'Now remove the empty jobs from the job collection
        For Each Job As Job_Item In DeleteJobs
            Jobs.empArray.Remove(Job)
        Next
    End Sub

    'Refreshes the listview
    Friend Sub Refresh_Total()
        Clean_Up_Jobs()
        Refresh_View()
    End Sub

    Friend Sub Refresh_View()
        Dim Items As ListView.SelectedListViewItemCollection = lv.SelectedItems
        ' Redrawing is held off until EndUpdate, so the cleared list is never painted half-filled.
        lv.BeginUpdate()
        lv.Items.Clear()
        For Each Job As Job_Item In Jobs
            With Job
                ' Columns follow this order: index, name, folder count, unorganized file count,
                ' scheduled, last organized, created and modified.
                Dim lvi As ListViewItem = lv.Items.Add(.Index)
                lvi.SubItems.Add(.Name)
                lvi.SubItems.Add(.Folders_Count)
                lvi.SubItems.Add(.Unorganized_File_Count)
                lvi.SubItems.Add(.Scheduled)
                lvi.SubItems.Add(.Last_Organized)
                lvi.SubItems.Add(.Created)
                lvi.SubItems.Add(.Modified)
            End With
        Next
        AutoSizeIt(lv, 10)
        For Each lvi As ListViewItem In Items
            lvi.Selected = True
        Next
        lv.EndUpdate()
    End Sub
#End Region

#Region "Remove"
    Friend Sub RemoveSelected()
        If IsNothing(ItemsSelected) Then
            Exit Sub
        ElseIf ItemsSelected.Count = 0 Then
            Exit Sub
        End If

        For Each item As ListViewItem In ItemsSelected
            ' Rows stand in the order of Jobs, so a row's position is its job's.
            Jobs.Remove(item.Index)
            lv.Items.Remove(item)
        Next

        ' Clearing the field makes a repeat call do nothing until a new selection is supplied.
        ItemsSelected = Nothing

        ' Refresh_Total renumbers the remaining jobs so that their indices match the rebuilt rows
        ' again.
        Refresh_Total()
    End Sub

    Friend Sub Remove(ByVal Item As ListViewItem)
        Jobs.Remove(Item.Text)
        Refresh_Total()
    End Sub
#End Region

#Region "Context Menu Actions"
    Private Sub miDeleteJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDeleteJob.Click
        ' This entry is visible only when lv_MouseUp found a selected row, so a first selected
        ' item is expected.
        Remove(lv.SelectedItems.Item(0))
    End Sub

    Private Sub miNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miNew.Click
        RaiseEvent New_Clicked(sender, e)
    End Sub

    Private Sub miRunAllJobsNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRunAllJobsNow.Click
        RaiseEvent RunAllJobsNow_Clicked()
    End Sub

    Private Sub miRunThisJobNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRunThisJobNow.Click
        ' Sends the job stored by the last lv_Click, not one read from the current selection.
        RaiseEvent RunThisJobNow_Clicked(Jobs.Job)
    End Sub
#End Region
End Class
