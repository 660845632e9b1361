' Edits one schedule held in the Schedule field. On load, the left list shows every job whose
' Scheduled text is "Not Scheduled", and the right list shows the schedule's own jobs by name; the
' labels, radio buttons, condition boxes and next-run picker are filled from the schedule.
' Double-clicking moves jobs from left to right, and the remove menu item moves one back. Save
' hands the whole form to Scheduling_Save and closes, while Cancel only closes, so a job's changed
' Scheduled text and a defaulted Name stay set on the shared objects.
Option Explicit On

Imports System.Windows.Forms


Public Class frmScheduler
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Read when the form is constructed, so it refers to whatever schedule File_Manager.Schedules
    ''' holds at that moment; load edits this object directly.
    ''' </summary>
    Private Schedule As Schedule_Item = Current_File_Manager.File_Manager.Schedules.Schedule

#End Region

    Private Sub frmScheduler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' End stops the whole application, not only this form.
        If Not Main.OkToRun Then
            End
        End If

        ' Rows use the column order index, name, folders, unorganized files, scheduled, last
        ' organized, created, modified; the remove handler builds rows the same way, so both must
        ' change together.
        lvJobs.BeginUpdate()
        lvJobs.Items.Clear()
        Dim Job As Job_Item
        For Each Job In Current_File_Manager.File_Manager.Jobs
            With Job
                ' The exact text "Not Scheduled" is required, so jobs assigned to any schedule,
                ' including this one, stay out of the left list.
                If Job.Scheduled = "Not Scheduled" Then
                    Dim Item As ListViewItem = lvJobs.Items.Add(.Index.ToString)
                    Item.SubItems.Add(.Name)
                    Item.SubItems.Add(.Folders_Count)
                    Item.SubItems.Add(.Unorganized_File_Count)
                    Item.SubItems.Add(.Scheduled)
                    Item.SubItems.Add(.Last_Organized)
                    Item.SubItems.Add(.Created.ToString)
                    Item.SubItems.Add(.Modified.ToString)
                End If
            End With
        Next
        lvJobs.EndUpdate()
        lvJobsSelected.Items.Clear()

        For Each item As Job_Item In Schedule.Jobs
            lvJobsSelected.Items.Add(item.Name)
        Next

        lblCreated_Time.Text = Schedule.Creted_Time.ToString
        lblModified_Time.Text = Schedule.Modified_Time.ToString
        lblLast_Finish_Time.Text = Schedule.Last_Finish_Time

        ' A value outside these four cases leaves the radio buttons as the designer set them.
        Select Case Schedule.Check_Every
            Case Schedule_Item.CheckEveryEnum.DontCheck
                rbCE_DontCheck.Checked = True
            Case Schedule_Item.CheckEveryEnum.Once
                rbCE_OneTimeOnly.Checked = True
            Case Schedule_Item.CheckEveryEnum.Hour
                rbCE_Hour.Checked = True
            Case Schedule_Item.CheckEveryEnum.Day
                rbCE_Day.Checked = True
        End Select

        ' Condition fills only the box of the chosen mode; Time fills neither.
        Select Case Schedule.Run_Every
            Case Schedule_Item.RunEveryEnum.Time
                rbRE_Time.Checked = True
            Case Schedule_Item.RunEveryEnum.Number_Of_Unorganied_File
                rbRE_NumberOfFiles.Checked = True
                tbNumberOfFiles.Text = Schedule.Condition
            Case Schedule_Item.RunEveryEnum.Size_Reached
                rbRE_SizeReached.Checked = True
                tbSizeReached.Text = Schedule.Condition
        End Select

        dtpNextRunTime.Value = Schedule.Next_Run_Time

        ' An existing name is locked; an empty one is replaced by the schedule count plus one,
        ' e.g. with two schedules "Schedule 3", before any save.
        If Not Schedule.Name = "" Then
            tbName.Enabled = False
        Else
            Schedule.Name = "Schedule " & (Current_File_Manager.File_Manager.Schedules.Count + 1).ToString
            tbName.Enabled = True
        End If

        tbName.Text = Schedule.Name

    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Scheduling_Save(Me)
        Close()
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub lvJobs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvJobs.SelectedIndexChanged

    End Sub

    Private Sub lvJobs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvJobs.Click

    End Sub


    ''' <summary>
    ''' Rows are matched by their name column. Added rows are gathered in al and removed only after
    ''' the loop, because removing them inside it would change SelectedItems while it is being
    ''' walked.
    ''' </summary>
    Private Sub lvJobs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvJobs.DoubleClick
        Dim al As New ArrayList
        For Each ls As ListViewItem In lvJobs.SelectedItems
            For Each item As ListViewItem In lvJobsSelected.Items
                ' A name already in the selected list stops the adding; the jobs added before it
                ' still leave the list below.
                If item.Text = ls.SubItems(1).Text Then GoTo Remove_Added
            Next
            lvJobsSelected.Items.Add(ls.SubItems(1).Text)
            al.Add(ls)
        Next
Remove_Added:
        For Each item As ListViewItem In al
            lvJobs.Items.Remove(item)
        Next
    End Sub

    Private Sub miJS_Remove_Job_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miJS_Remove_Job.Click
        If lvJobsSelected.SelectedItems.Count = 0 Then Exit Sub

        ' The first job with the selected name is marked "Not Scheduled" before its row is built,
        ' so the row shows that text; if no name matches, the entry is still removed below.
        For Each Job As Job_Item In Current_File_Manager.File_Manager.Jobs
            If Job.Name = lvJobsSelected.SelectedItems(0).Text Then
                Dim Item As ListViewItem
                With Job
                    .Scheduled = "Not Scheduled"
                    Item = lvJobs.Items.Add(.Index.ToString)
                    Item.SubItems.Add(.Name)
                    Item.SubItems.Add(.Folders_Count)
                    Item.SubItems.Add(.Unorganized_File_Count)
                    Item.SubItems.Add(.Scheduled)
                    Item.SubItems.Add(.Last_Organized)
                    Item.SubItems.Add(.Created.ToString)
                    Item.SubItems.Add(.Modified.ToString)
                End With
                Exit For
            End If
        Next
        lvJobsSelected.Items.Remove(lvJobsSelected.SelectedItems(0))
    End Sub


    ''' <summary>
    ''' A right-click selects the row under the pointer, which the remove item then reads as
    ''' SelectedItems(0).
    ''' </summary>
    Private Sub lbJobs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then lvJobsSelected.Items(lvJobsSelected.GetItemAt(e.X, e.Y).Index).Selected = True
    End Sub

End Class
