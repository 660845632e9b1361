Partial Class frmScheduler
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmScheduler))
        Me.lvJobs = New System.Windows.Forms.ListView
        Me.chJobs_Id = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Job_Name = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Folder_Count = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Unorganized_File_Count = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Scheduled = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Last_Organized = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Created = New System.Windows.Forms.ColumnHeader
        Me.chJobs_Modified = New System.Windows.Forms.ColumnHeader
        Me.cmJobsSelected = New System.Windows.Forms.ContextMenu
        Me.miJS_Remove_Job = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpNextRunTime = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbCE_Day = New System.Windows.Forms.RadioButton
        Me.rbCE_Hour = New System.Windows.Forms.RadioButton
        Me.rbCE_OneTimeOnly = New System.Windows.Forms.RadioButton
        Me.rbCE_DontCheck = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbSizeReached = New System.Windows.Forms.TextBox
        Me.tbNumberOfFiles = New System.Windows.Forms.TextBox
        Me.rbRE_SizeReached = New System.Windows.Forms.RadioButton
        Me.rbRE_NumberOfFiles = New System.Windows.Forms.RadioButton
        Me.rbRE_Time = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblCreated_Time = New System.Windows.Forms.Label
        Me.lblCreated_Time_ = New System.Windows.Forms.Label
        Me.lblModified_Time = New System.Windows.Forms.Label
        Me.lblModified_Time_ = New System.Windows.Forms.Label
        Me.lblLast_Finish_Time = New System.Windows.Forms.Label
        Me.lblLast_Finish_Time_ = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbName = New System.Windows.Forms.TextBox
        Me.lvJobsSelected = New System.Windows.Forms.ListView
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvJobs
        '
        Me.lvJobs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chJobs_Id, Me.chJobs_Job_Name, Me.chJobs_Folder_Count, Me.chJobs_Unorganized_File_Count, Me.chJobs_Scheduled, Me.chJobs_Last_Organized, Me.chJobs_Created, Me.chJobs_Modified})
        Me.lvJobs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lvJobs.FullRowSelect = True
        Me.lvJobs.GridLines = True
        Me.lvJobs.Location = New System.Drawing.Point(0, 0)
        Me.lvJobs.Name = "lvJobs"
        Me.lvJobs.Size = New System.Drawing.Size(592, 135)
        Me.lvJobs.TabIndex = 4
        Me.lvJobs.View = System.Windows.Forms.View.Details
        '
        'chJobs_Id
        '
        Me.chJobs_Id.Text = "Id"
        Me.chJobs_Id.Width = 25
        '
        'chJobs_Job_Name
        '
        Me.chJobs_Job_Name.Text = "Job Name"
        Me.chJobs_Job_Name.Width = 120
        '
        'chJobs_Folder_Count
        '
        Me.chJobs_Folder_Count.Text = "Folder Count"
        Me.chJobs_Folder_Count.Width = 75
        '
        'chJobs_Unorganized_File_Count
        '
        Me.chJobs_Unorganized_File_Count.Text = "Unorganized File Count"
        Me.chJobs_Unorganized_File_Count.Width = 140
        '
        'chJobs_Scheduled
        '
        Me.chJobs_Scheduled.Text = "Scheduled"
        Me.chJobs_Scheduled.Width = 140
        '
        'chJobs_Last_Organized
        '
        Me.chJobs_Last_Organized.Text = "Last Organized"
        Me.chJobs_Last_Organized.Width = 90
        '
        'chJobs_Created
        '
        Me.chJobs_Created.Text = "Created"
        Me.chJobs_Created.Width = 140
        '
        'chJobs_Modified
        '
        Me.chJobs_Modified.Text = "Modified"
        Me.chJobs_Modified.Width = 140
        '
        'cmJobsSelected
        '
        Me.cmJobsSelected.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miJS_Remove_Job})
        '
        'miJS_Remove_Job
        '
        Me.miJS_Remove_Job.Index = 0
        Me.miJS_Remove_Job.Text = "&Remove Job"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(400, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Jobs Selected"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(515, 387)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(435, 387)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 230)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Next Run Date/Time"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpNextRunTime
        '
        Me.dtpNextRunTime.CustomFormat = "MM/dd/yyyy, hh:mm tt"
        Me.dtpNextRunTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNextRunTime.Location = New System.Drawing.Point(5, 255)
        Me.dtpNextRunTime.Name = "dtpNextRunTime"
        Me.dtpNextRunTime.Size = New System.Drawing.Size(178, 20)
        Me.dtpNextRunTime.TabIndex = 12
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbCE_Day)
        Me.GroupBox1.Controls.Add(Me.rbCE_Hour)
        Me.GroupBox1.Controls.Add(Me.rbCE_OneTimeOnly)
        Me.GroupBox1.Controls.Add(Me.rbCE_DontCheck)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 280)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(178, 130)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Check Every"
        '
        'rbCE_Day
        '
        Me.rbCE_Day.Location = New System.Drawing.Point(15, 100)
        Me.rbCE_Day.Name = "rbCE_Day"
        Me.rbCE_Day.TabIndex = 3
        Me.rbCE_Day.Text = "Day"
        '
        'rbCE_Hour
        '
        Me.rbCE_Hour.Checked = True
        Me.rbCE_Hour.Location = New System.Drawing.Point(15, 75)
        Me.rbCE_Hour.Name = "rbCE_Hour"
        Me.rbCE_Hour.TabIndex = 2
        Me.rbCE_Hour.TabStop = True
        Me.rbCE_Hour.Text = "Hour"
        '
        'rbCE_OneTimeOnly
        '
        Me.rbCE_OneTimeOnly.Location = New System.Drawing.Point(15, 50)
        Me.rbCE_OneTimeOnly.Name = "rbCE_OneTimeOnly"
        Me.rbCE_OneTimeOnly.TabIndex = 1
        Me.rbCE_OneTimeOnly.Text = "One Time Only"
        '
        'rbCE_DontCheck
        '
        Me.rbCE_DontCheck.Location = New System.Drawing.Point(15, 25)
        Me.rbCE_DontCheck.Name = "rbCE_DontCheck"
        Me.rbCE_DontCheck.TabIndex = 0
        Me.rbCE_DontCheck.Text = "Don't Check"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.tbSizeReached)
        Me.GroupBox2.Controls.Add(Me.tbNumberOfFiles)
        Me.GroupBox2.Controls.Add(Me.rbRE_SizeReached)
        Me.GroupBox2.Controls.Add(Me.rbRE_NumberOfFiles)
        Me.GroupBox2.Controls.Add(Me.rbRE_Time)
        Me.GroupBox2.Location = New System.Drawing.Point(195, 305)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(195, 105)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Run Every"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Meg"
        '
        'tbSizeReached
        '
        Me.tbSizeReached.Enabled = False
        Me.tbSizeReached.Location = New System.Drawing.Point(120, 75)
        Me.tbSizeReached.Name = "tbSizeReached"
        Me.tbSizeReached.Size = New System.Drawing.Size(40, 20)
        Me.tbSizeReached.TabIndex = 4
        Me.tbSizeReached.Text = "10"
        Me.tbSizeReached.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbNumberOfFiles
        '
        Me.tbNumberOfFiles.Enabled = False
        Me.tbNumberOfFiles.Location = New System.Drawing.Point(120, 50)
        Me.tbNumberOfFiles.Name = "tbNumberOfFiles"
        Me.tbNumberOfFiles.Size = New System.Drawing.Size(40, 20)
        Me.tbNumberOfFiles.TabIndex = 3
        Me.tbNumberOfFiles.Text = "01"
        Me.tbNumberOfFiles.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbRE_SizeReached
        '
        Me.rbRE_SizeReached.Enabled = False
        Me.rbRE_SizeReached.Location = New System.Drawing.Point(15, 75)
        Me.rbRE_SizeReached.Name = "rbRE_SizeReached"
        Me.rbRE_SizeReached.TabIndex = 2
        Me.rbRE_SizeReached.Text = "Size Reached"
        '
        'rbRE_NumberOfFiles
        '
        Me.rbRE_NumberOfFiles.Enabled = False
        Me.rbRE_NumberOfFiles.Location = New System.Drawing.Point(15, 50)
        Me.rbRE_NumberOfFiles.Name = "rbRE_NumberOfFiles"
        Me.rbRE_NumberOfFiles.TabIndex = 1
        Me.rbRE_NumberOfFiles.Text = "Number Of Files"
        '
        'rbRE_Time
        '
        Me.rbRE_Time.Checked = True
        Me.rbRE_Time.Location = New System.Drawing.Point(15, 25)
        Me.rbRE_Time.Name = "rbRE_Time"
        Me.rbRE_Time.TabIndex = 0
        Me.rbRE_Time.TabStop = True
        Me.rbRE_Time.Text = "Time"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblCreated_Time)
        Me.GroupBox3.Controls.Add(Me.lblCreated_Time_)
        Me.GroupBox3.Controls.Add(Me.lblModified_Time)
        Me.GroupBox3.Controls.Add(Me.lblModified_Time_)
        Me.GroupBox3.Controls.Add(Me.lblLast_Finish_Time)
        Me.GroupBox3.Controls.Add(Me.lblLast_Finish_Time_)
        Me.GroupBox3.Location = New System.Drawing.Point(195, 140)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(195, 160)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Statistics"
        '
        'lblCreated_Time
        '
        Me.lblCreated_Time.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCreated_Time.Location = New System.Drawing.Point(3, 131)
        Me.lblCreated_Time.Name = "lblCreated_Time"
        Me.lblCreated_Time.Size = New System.Drawing.Size(189, 23)
        Me.lblCreated_Time.TabIndex = 5
        Me.lblCreated_Time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreated_Time_
        '
        Me.lblCreated_Time_.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCreated_Time_.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCreated_Time_.Location = New System.Drawing.Point(3, 108)
        Me.lblCreated_Time_.Name = "lblCreated_Time_"
        Me.lblCreated_Time_.Size = New System.Drawing.Size(189, 23)
        Me.lblCreated_Time_.TabIndex = 1
        Me.lblCreated_Time_.Text = "Created Time:"
        Me.lblCreated_Time_.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblModified_Time
        '
        Me.lblModified_Time.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblModified_Time.Location = New System.Drawing.Point(3, 85)
        Me.lblModified_Time.Name = "lblModified_Time"
        Me.lblModified_Time.Size = New System.Drawing.Size(189, 23)
        Me.lblModified_Time.TabIndex = 4
        Me.lblModified_Time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblModified_Time_
        '
        Me.lblModified_Time_.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblModified_Time_.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblModified_Time_.Location = New System.Drawing.Point(3, 62)
        Me.lblModified_Time_.Name = "lblModified_Time_"
        Me.lblModified_Time_.Size = New System.Drawing.Size(189, 23)
        Me.lblModified_Time_.TabIndex = 2
        Me.lblModified_Time_.Text = "Modified Time:"
        Me.lblModified_Time_.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLast_Finish_Time
        '
        Me.lblLast_Finish_Time.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLast_Finish_Time.Location = New System.Drawing.Point(3, 39)
        Me.lblLast_Finish_Time.Name = "lblLast_Finish_Time"
        Me.lblLast_Finish_Time.Size = New System.Drawing.Size(189, 23)
        Me.lblLast_Finish_Time.TabIndex = 3
        Me.lblLast_Finish_Time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLast_Finish_Time_
        '
        Me.lblLast_Finish_Time_.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblLast_Finish_Time_.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLast_Finish_Time_.Location = New System.Drawing.Point(3, 16)
        Me.lblLast_Finish_Time_.Name = "lblLast_Finish_Time_"
        Me.lblLast_Finish_Time_.Size = New System.Drawing.Size(189, 23)
        Me.lblLast_Finish_Time_.TabIndex = 0
        Me.lblLast_Finish_Time_.Text = "Last Finish Time:"
        Me.lblLast_Finish_Time_.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(5, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(178, 23)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Schedule Name (Must Be Unique)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbName
        '
        Me.tbName.Location = New System.Drawing.Point(5, 165)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(180, 20)
        Me.tbName.TabIndex = 17
        Me.tbName.Text = ""
        '
        'lvJobsSelected
        '
        Me.lvJobsSelected.ContextMenu = Me.cmJobsSelected
        Me.lvJobsSelected.Location = New System.Drawing.Point(400, 165)
        Me.lvJobsSelected.MultiSelect = False
        Me.lvJobsSelected.Name = "lvJobsSelected"
        Me.lvJobsSelected.Size = New System.Drawing.Size(190, 215)
        Me.lvJobsSelected.TabIndex = 18
        Me.lvJobsSelected.View = System.Windows.Forms.View.List
        '
        'frmScheduler
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(592, 415)
        Me.Controls.Add(Me.lvJobsSelected)
        Me.Controls.Add(Me.tbName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dtpNextRunTime)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lvJobs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScheduler"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Schedule Jobs"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvJobs As System.Windows.Forms.ListView
    Friend WithEvents chJobs_Id As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Job_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Folder_Count As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Unorganized_File_Count As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Scheduled As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Last_Organized As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Created As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJobs_Modified As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbCE_Day As System.Windows.Forms.RadioButton
    Friend WithEvents rbCE_Hour As System.Windows.Forms.RadioButton
    Friend WithEvents rbCE_OneTimeOnly As System.Windows.Forms.RadioButton
    Friend WithEvents rbCE_DontCheck As System.Windows.Forms.RadioButton
    Friend WithEvents rbRE_NumberOfFiles As System.Windows.Forms.RadioButton
    Friend WithEvents rbRE_Time As System.Windows.Forms.RadioButton
    Friend WithEvents rbRE_SizeReached As System.Windows.Forms.RadioButton
    Friend WithEvents tbSizeReached As System.Windows.Forms.TextBox
    Friend WithEvents tbNumberOfFiles As System.Windows.Forms.TextBox
    Friend WithEvents dtpNextRunTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblLast_Finish_Time_ As System.Windows.Forms.Label
    Friend WithEvents lblLast_Finish_Time As System.Windows.Forms.Label
    Friend WithEvents lblModified_Time_ As System.Windows.Forms.Label
    Friend WithEvents lblModified_Time As System.Windows.Forms.Label
    Friend WithEvents lblCreated_Time_ As System.Windows.Forms.Label
    Friend WithEvents lblCreated_Time As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cmJobsSelected As System.Windows.Forms.ContextMenu
    Friend WithEvents miJS_Remove_Job As System.Windows.Forms.MenuItem
    Friend WithEvents lvJobsSelected As System.Windows.Forms.ListView
End Class
