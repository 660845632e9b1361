<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Job_Collection_ListView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents chJobs_Id As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Job_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Folder_Count As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Unorganized_File_Count As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Scheduled As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Last_Organized As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Created As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Modified As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents cm As System.Windows.Forms.ContextMenu
    Friend WithEvents miNew As System.Windows.Forms.MenuItem
    Friend WithEvents miDeleteJob As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents miRunAllJobsNow As System.Windows.Forms.MenuItem
    Friend WithEvents miRunThisJobNow As System.Windows.Forms.MenuItem
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lv = New System.Windows.Forms.ListView
        Me.chJobs_Id = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Job_Name = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Folder_Count = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Unorganized_File_Count = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Scheduled = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Last_Organized = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Created = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Modified = New System.Windows.Forms.ColumnHeader
        Me.cm = New System.Windows.Forms.ContextMenu
        Me.miNew = New System.Windows.Forms.MenuItem
        Me.miDeleteJob = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.miRunAllJobsNow = New System.Windows.Forms.MenuItem
        Me.miRunThisJobNow = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chJobs_Id, Me.chJobs_Job_Name, Me.chJobs_Folder_Count, Me.chJobs_Unorganized_File_Count, Me.chJobs_Scheduled, Me.chJobs_Last_Organized, Me.chJobs_Created, Me.chJobs_Modified})
        Me.lv.ContextMenu = Me.cm
        Me.lv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv.FullRowSelect = True
        Me.lv.GridLines = True
        Me.lv.Location = New System.Drawing.Point(0, 0)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(515, 360)
        Me.lv.TabIndex = 4
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'chJobs_Id
        '
        Me.chJobs_Id.Text = "Id"
        Me.chJobs_Id.Width = 25
        '
        'chJobs_Job_Name
        '
        Me.chJobs_Job_Name.Text = "Job Name"
        Me.chJobs_Job_Name.Width = 59
        '
        'chJobs_Folder_Count
        '
        Me.chJobs_Folder_Count.Text = "Folder Count"
        Me.chJobs_Folder_Count.Width = 67
        '
        'chJobs_Unorganized_File_Count
        '
        Me.chJobs_Unorganized_File_Count.Text = "Unorganized File Count"
        Me.chJobs_Unorganized_File_Count.Width = 119
        '
        'chJobs_Scheduled
        '
        Me.chJobs_Scheduled.Text = "Scheduled"
        Me.chJobs_Scheduled.Width = 54
        '
        'chJobs_Last_Organized
        '
        Me.chJobs_Last_Organized.Text = "Last Organized"
        Me.chJobs_Last_Organized.Width = 74
        '
        'chJobs_Created
        '
        Me.chJobs_Created.Text = "Created"
        Me.chJobs_Created.Width = 45
        '
        'chJobs_Modified
        '
        Me.chJobs_Modified.Text = "Modified"
        Me.chJobs_Modified.Width = 48
        '
        'cm
        '
        Me.cm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miNew, Me.miDeleteJob, Me.MenuItem1, Me.miRunAllJobsNow, Me.miRunThisJobNow})
        '
        'miNew
        '
        Me.miNew.Index = 0
        Me.miNew.Text = "&New"
        '
        'miDeleteJob
        '
        Me.miDeleteJob.Index = 1
        Me.miDeleteJob.Text = "&Delete Job"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "-"
        '
        'miRunAllJobsNow
        '
        Me.miRunAllJobsNow.Index = 3
        Me.miRunAllJobsNow.Text = "&Run All Jobs Now"
        '
        'miRunThisJobNow
        '
        Me.miRunThisJobNow.Index = 4
        Me.miRunThisJobNow.Text = "Run &This Job Now"
        '
        'Job_Collection_ListView
        '
        Me.Controls.Add(Me.lv)
        Me.Name = "Job_Collection_ListView"
        Me.Size = New System.Drawing.Size(515, 360)
        Me.ResumeLayout(False)

    End Sub

End Class
