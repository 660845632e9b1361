Partial Class Job_Editor_List_View
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents db As Organize_Now_2005.Directory_Browser
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents chJE_Id As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJE_Drive As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJE_Folder_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJE_Unorganized_File_Count As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJE_Last_Organized As System.Windows.Forms.ColumnHeader
    Friend WithEvents chJE_Full_Path As System.Windows.Forms.ColumnHeader
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter

    Friend WithEvents cmJE As System.Windows.Forms.ContextMenu
    Friend WithEvents cmJEmi_New As System.Windows.Forms.MenuItem
    Friend WithEvents cmJEmi_Save As System.Windows.Forms.MenuItem
    Friend WithEvents cmJEmi_Save_As As System.Windows.Forms.MenuItem
    Friend WithEvents cmJEmi_Run_All_Organize_Jobs_Now As System.Windows.Forms.MenuItem
    Friend WithEvents cmJEmi_Run_Organize_Job_Now As System.Windows.Forms.MenuItem
    Friend WithEvents cmJEmi_Sep1 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.db = New Organize_Now_2005.Directory_Browser
        Me.lv = New System.Windows.Forms.ListView
        Me.chJE_Id = New System.Windows.Forms.ColumnHeader
        Me.chJE_Drive = New System.Windows.Forms.ColumnHeader
        Me.chJE_Folder_Name = New System.Windows.Forms.ColumnHeader
        Me.chJE_Unorganized_File_Count = New System.Windows.Forms.ColumnHeader
        Me.chJE_Last_Organized = New System.Windows.Forms.ColumnHeader
        Me.chJE_Full_Path = New System.Windows.Forms.ColumnHeader
        Me.cmJE = New System.Windows.Forms.ContextMenu
        Me.cmJEmi_New = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Save = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Save_As = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Sep1 = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Run_Organize_Job_Now = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Run_All_Organize_Jobs_Now = New System.Windows.Forms.MenuItem
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.SuspendLayout()
        '
        'db
        '
        Me.db.Dock = System.Windows.Forms.DockStyle.Left
        Me.db.Location = New System.Drawing.Point(0, 0)
        Me.db.Name = "db"
        Me.db.Size = New System.Drawing.Size(240, 455)
        Me.db.TabIndex = 7
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chJE_Id, Me.chJE_Drive, Me.chJE_Folder_Name, Me.chJE_Unorganized_File_Count, Me.chJE_Last_Organized, Me.chJE_Full_Path})
        Me.lv.ContextMenu = Me.cmJE
        Me.lv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv.FullRowSelect = True
        Me.lv.GridLines = True
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(243, 0)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(417, 455)
        Me.lv.TabIndex = 8
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'chJE_Id
        '
        Me.chJE_Id.Text = "Id"
        Me.chJE_Id.Width = 24
        '
        'chJE_Drive
        '
        Me.chJE_Drive.Text = "Drive"
        Me.chJE_Drive.Width = 39
        '
        'chJE_Folder_Name
        '
        Me.chJE_Folder_Name.Text = "Folder Name"
        Me.chJE_Folder_Name.Width = 74
        '
        'chJE_Unorganized_File_Count
        '
        Me.chJE_Unorganized_File_Count.Text = "Unorganized File Count"
        Me.chJE_Unorganized_File_Count.Width = 124
        '
        'chJE_Last_Organized
        '
        Me.chJE_Last_Organized.Text = "Last Organized"
        Me.chJE_Last_Organized.Width = 85
        '
        'chJE_Full_Path
        '
        Me.chJE_Full_Path.Text = "Full Path"
        Me.chJE_Full_Path.Width = 53
        '
        'cmJE
        '
        Me.cmJE.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmJEmi_New, Me.cmJEmi_Save, Me.cmJEmi_Save_As, Me.cmJEmi_Sep1, Me.cmJEmi_Run_Organize_Job_Now, Me.cmJEmi_Run_All_Organize_Jobs_Now})
        '
        'cmJEmi_New
        '
        Me.cmJEmi_New.Index = 0
        Me.cmJEmi_New.Text = "&New"
        '
        'cmJEmi_Save
        '
        Me.cmJEmi_Save.Index = 1
        Me.cmJEmi_Save.Text = "&Save"
        '
        'cmJEmi_Save_As
        '
        Me.cmJEmi_Save_As.Index = 2
        Me.cmJEmi_Save_As.Text = "Save &As..."
        '
        'cmJEmi_Sep1
        '
        Me.cmJEmi_Sep1.Index = 3
        Me.cmJEmi_Sep1.Text = "-"
        '
        'cmJEmi_Run_Organize_Job_Now
        '
        Me.cmJEmi_Run_Organize_Job_Now.Index = 4
        Me.cmJEmi_Run_Organize_Job_Now.Text = "&Run Organize Job Now"
        '
        'cmJEmi_Run_All_Organize_Jobs_Now
        '
        Me.cmJEmi_Run_All_Organize_Jobs_Now.Index = 5
        Me.cmJEmi_Run_All_Organize_Jobs_Now.Text = "Run &All Organize Jobs Now"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(240, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 455)
        Me.Splitter1.TabIndex = 9
        Me.Splitter1.TabStop = False
        '
        'Job_Editor_List_View
        '
        Me.Controls.Add(Me.lv)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.db)
        Me.Name = "Job_Editor_List_View"
        Me.Size = New System.Drawing.Size(660, 455)
        Me.ResumeLayout(False)

    End Sub

End Class
