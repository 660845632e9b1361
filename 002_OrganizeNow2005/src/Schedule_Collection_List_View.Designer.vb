<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Schedule_Collection_List_View
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chSch_Id As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSch_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSch_Check_Every As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSch_Run_Every As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSch_Next_Run_Time As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSch_Last_Finished_Time As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSch_Modified As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSch_Created As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents cm As System.Windows.Forms.ContextMenu
    Friend WithEvents miNew As System.Windows.Forms.MenuItem
    Friend WithEvents miEdit As System.Windows.Forms.MenuItem
    Friend WithEvents miDelete As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lv = New System.Windows.Forms.ListView
        Me.chSch_Id = New System.Windows.Forms.ColumnHeader
        Me.chSch_Name = New System.Windows.Forms.ColumnHeader
        Me.chSch_Check_Every = New System.Windows.Forms.ColumnHeader
        Me.chSch_Run_Every = New System.Windows.Forms.ColumnHeader
        Me.chSch_Next_Run_Time = New System.Windows.Forms.ColumnHeader
        Me.chSch_Last_Finished_Time = New System.Windows.Forms.ColumnHeader
        Me.chSch_Modified = New System.Windows.Forms.ColumnHeader
        Me.chSch_Created = New System.Windows.Forms.ColumnHeader
        Me.cm = New System.Windows.Forms.ContextMenu
        Me.miNew = New System.Windows.Forms.MenuItem
        Me.miEdit = New System.Windows.Forms.MenuItem
        Me.miDelete = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chSch_Id, Me.chSch_Name, Me.chSch_Check_Every, Me.chSch_Run_Every, Me.chSch_Next_Run_Time, Me.chSch_Last_Finished_Time, Me.chSch_Modified, Me.chSch_Created})
        Me.lv.ContextMenu = Me.cm
        Me.lv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv.FullRowSelect = True
        Me.lv.GridLines = True
        Me.lv.Location = New System.Drawing.Point(0, 0)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(505, 340)
        Me.lv.TabIndex = 2
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'chSch_Id
        '
        Me.chSch_Id.Text = "Id"
        Me.chSch_Id.Width = 28
        '
        'chSch_Name
        '
        Me.chSch_Name.Text = "Name"
        Me.chSch_Name.Width = 47
        '
        'chSch_Check_Every
        '
        Me.chSch_Check_Every.Text = "Check Every"
        Me.chSch_Check_Every.Width = 79
        '
        'chSch_Run_Every
        '
        Me.chSch_Run_Every.Text = "Run Every"
        Me.chSch_Run_Every.Width = 71
        '
        'chSch_Next_Run_Time
        '
        Me.chSch_Next_Run_Time.Text = "Next_Run_Time"
        Me.chSch_Next_Run_Time.Width = 90
        '
        'chSch_Last_Finished_Time
        '
        Me.chSch_Last_Finished_Time.Text = "Last Finished"
        Me.chSch_Last_Finished_Time.Width = 78
        '
        'chSch_Modified
        '
        Me.chSch_Modified.Text = "Modified"
        Me.chSch_Modified.Width = 57
        '
        'chSch_Created
        '
        Me.chSch_Created.Text = "Created"
        Me.chSch_Created.Width = 51
        '
        'cm
        '
        Me.cm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miNew, Me.miEdit, Me.miDelete})
        '
        'miNew
        '
        Me.miNew.Index = 0
        Me.miNew.Text = "&New"
        '
        'miEdit
        '
        Me.miEdit.Index = 1
        Me.miEdit.Text = "&Edit"
        '
        'miDelete
        '
        Me.miDelete.Index = 2
        Me.miDelete.Text = "&Delete"
        '
        'Schedule_Collection_List_View
        '
        Me.Controls.Add(Me.lv)
        Me.Name = "Schedule_Collection_List_View"
        Me.Size = New System.Drawing.Size(505, 340)
        Me.ResumeLayout(False)

    End Sub
End Class
