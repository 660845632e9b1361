''' <summary>
''' A user control that lists the file manager's schedules in a ListView and edits them through a
''' modal frmScheduler dialog. Start binds the shared Schedule_Collection, and cleanup and refresh
''' return early until it has run. Each full refresh drops jobs whose names no longer appear in
''' File_Manager.Jobs, removes schedules left with no jobs, renumbers the rest, and then rebuilds
''' the rows. The first column shows each schedule's Index, which clicks and deletes turn back into
''' a collection lookup. The schedule the dialog works on is passed through Schedules.Schedule.
''' </summary>
Public Class Schedule_Collection_List_View
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim Schedules As Schedule_Collection

    Friend Sub Start()
        Schedules = Current_File_Manager.File_Manager.Schedules
        Refresh_Total()
    End Sub
    Friend Sub Refresh_Total()
        Clean_Up_Schedules()
        Refresh_View()
    End Sub
    ''' <summary>
    ''' Unmatched jobs and empty schedules are gathered into side collections and removed only after
    ''' their loops end, because removing items from a collection while For Each walks it would
    ''' break the loop.
    ''' </summary>
    Friend Sub Clean_Up_Schedules()
        Dim Job_Found As Boolean
        If Schedules Is Nothing Then
            Exit Sub
        End If
        Dim SchedulesForRemove As New Schedule_Collection
        Dim JobsForRemove As New Job_Collection
        Dim Index As Integer
        Dim I As Integer
        Index = 0
        For Each Schedule As Schedule_Item In Schedules
            I = 0
            For Each SchTask As Job_Item In Schedule.Jobs
                Job_Found = False
                For Each Task As Job_Item In Current_File_Manager.File_Manager.Jobs
                    If Task.Name = SchTask.Name Then
                        Job_Found = True
                        ' Stops the search at the first job with the same name.
                        GoTo Got_One
                    End If
                Next
Got_One:
                If Job_Found = False Then
                    JobsForRemove.Add(SchTask)
                Else
                    ' Surviving jobs are renumbered from zero, so jobs A, B and C with B missing
                    ' end up as A=0 and C=1.
                    SchTask.Index = I
                    I += 1
                End If
            Next
            For Each Task As Job_Item In JobsForRemove
                Schedule.Jobs.empArray.Remove(Task)
            Next
            ' Cleared for each schedule, so removals never carry over to the next one.
            JobsForRemove.Clear()
            If Schedule.Jobs.Count = 0 Then
                SchedulesForRemove.Add(Schedule)
            Else
                ' Numbering skips removed schedules, so the indexes stay consecutive.
                Schedule.Index = Index
                Index += 1
            End If
        Next
        For Each Schedule As Schedule_Item In SchedulesForRemove
            Schedules.empArray.Remove(Schedule)
        Next
    End Sub
    Friend Sub Refresh_View()
        Dim item As Schedule_Item
        If Schedules Is Nothing Then Exit Sub
        Dim Schedsitems As ListView.SelectedListViewItemCollection = lv.SelectedItems

        lv.BeginUpdate()
        lv.Items.Clear()
        For Each item In Schedules
            With item
                ' This Index text is the key that Remove and lv_Click read back with CInt.
                Dim lvi As ListViewItem = lv.Items.Add(CStr(.Index))
                lvi.SubItems.Add(.Name)
                lvi.SubItems.Add(.Check_Every.ToString)
                lvi.SubItems.Add(.Run_Every.ToString())
                lvi.SubItems.Add(CStr(.Next_Run_Time))
                lvi.SubItems.Add(.Last_Finish_Time)
                lvi.SubItems.Add(CStr(.Modified_Time))
                lvi.SubItems.Add(CStr(.Creted_Time))
            End With
        Next
        AutoSizeIt(lv, 10)
        For Each itm As ListViewItem In Schedsitems
            itm.Selected = True
        Next
        lv.EndUpdate()
        lv.Focus()
    End Sub

    Friend Sub Remove(ByVal Item As ListViewItem)
        ' The row's Index text picks the schedule, and Refresh_Total then renumbers the ones that
        ' remain.
        Schedules.Remove(CInt(Item.Text))
        Refresh_Total()
    End Sub

    Friend Sub NewOne()
        Schedules.Schedule = New Schedule_Item
        Show_Dialog()
    End Sub
    Private Sub Show_Dialog()
        Dim dlg As New frmScheduler
        dlg.ShowDialog()
        ' The view is rebuilt after the dialog closes, because the dialog may have changed the
        ' collection.
        Refresh_Total()
    End Sub

    Private Sub miNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miNew.Click
        Schedules.Schedule = New Schedule_Item
        Show_Dialog()
    End Sub

    Private Sub miEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEdit.Click
        ' Opens the schedule last set by lv_Click.
        Show_Dialog()
    End Sub

    Private Sub miDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDelete.Click
        Remove(lv.SelectedItems(0))
    End Sub


    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        If lv.SelectedItems.Count > 0 Then
            Schedules.Schedule = Schedules(CInt(lv.SelectedItems(0).Text))
        End If
    End Sub

    Private Sub lv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        Show_Dialog()
    End Sub

    Private Sub lv_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lv.MouseUp
        ' Edit and Delete are shown only while a row is selected.
        If lv.SelectedItems.Count = 0 Then
            miDelete.Visible = False
            miEdit.Visible = False
        Else
            miDelete.Visible = True
            miEdit.Visible = True
        End If
    End Sub
End Class
