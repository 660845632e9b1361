Option Strict On
Option Explicit On 
Partial Class frmOrganizer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mm As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents tbLog As System.Windows.Forms.TextBox
    Friend WithEvents miLog As System.Windows.Forms.MenuItem
    Friend WithEvents miLogClear As System.Windows.Forms.MenuItem
    Friend WithEvents miLogCompress As System.Windows.Forms.MenuItem
    Friend WithEvents tpLog As System.Windows.Forms.TabPage
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents cm_EXP As System.Windows.Forms.ContextMenu
    Friend WithEvents miExp_Add_To_Job As System.Windows.Forms.MenuItem
    Friend WithEvents tpJob_Editor As System.Windows.Forms.TabPage
    Friend WithEvents tt_lvje As System.Windows.Forms.ToolTip
    Friend WithEvents miExp_Remove_From_Job As System.Windows.Forms.MenuItem
    Friend WithEvents miFile As System.Windows.Forms.MenuItem
    Friend WithEvents miViewFolderContents As System.Windows.Forms.MenuItem
    Friend WithEvents cmIcon As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents miShow As System.Windows.Forms.MenuItem
    Friend WithEvents miHide As System.Windows.Forms.MenuItem
    Friend WithEvents miCompleteExit As System.Windows.Forms.MenuItem
    Friend WithEvents tpJobs As System.Windows.Forms.TabPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tbbJobs_Organize_All As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbFile_Save As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbFile_Load As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbFile_New As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbJob_Organize_All As System.Windows.Forms.ToolBarButton
    Friend WithEvents pd As System.Windows.Forms.PrintDialog
    Friend WithEvents tbbJob_New As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents miFile_Open As System.Windows.Forms.MenuItem
    Friend WithEvents miFile_Save As System.Windows.Forms.MenuItem
    Friend WithEvents miFile_Save_File_As As System.Windows.Forms.MenuItem
    Friend WithEvents miSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents miFile_Print_Log_File As System.Windows.Forms.MenuItem
    Friend WithEvents miFile_New As System.Windows.Forms.MenuItem
    Friend WithEvents il_tb As System.Windows.Forms.ImageList
    Friend WithEvents miSep2 As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents cmJEmi_Run_All_Organize_Jobs_Now As System.Windows.Forms.MenuItem
    Friend WithEvents miOrganizer_New As System.Windows.Forms.MenuItem
    Friend WithEvents miScheduling_New As System.Windows.Forms.MenuItem
    Friend WithEvents miHelp As System.Windows.Forms.MenuItem
    Friend WithEvents miHelp_HTML_Help As System.Windows.Forms.MenuItem
    Friend WithEvents tbbSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents miHelp_Visit_Website As System.Windows.Forms.MenuItem
    Friend WithEvents miHelp_About_Us As System.Windows.Forms.MenuItem
    Friend WithEvents miFile_Preferences As System.Windows.Forms.MenuItem
    Friend WithEvents miSep3 As System.Windows.Forms.MenuItem
    Friend WithEvents miOrganizer As System.Windows.Forms.MenuItem
    Friend WithEvents tbbSchedule_New As System.Windows.Forms.ToolBarButton
    Friend WithEvents cmJEmi_Remove_Organize_Folder As System.Windows.Forms.MenuItem
    Friend WithEvents cmJE As System.Windows.Forms.ContextMenu
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmJEmi_Sep2 As System.Windows.Forms.MenuItem
    Friend WithEvents cmJEmi_New As System.Windows.Forms.MenuItem
    Friend WithEvents Job_Collection_ListView1 As Job_Collection_ListView
    Friend WithEvents cmJEmi_Save As System.Windows.Forms.MenuItem
    Friend WithEvents tpSchedule As System.Windows.Forms.TabPage
    Friend WithEvents Job_Editor_List_View1 As Job_Editor_List_View
    Friend WithEvents cmJEmi_Save_As As System.Windows.Forms.MenuItem
    Friend WithEvents Schedule_Collection_List_View1 As Schedule_Collection_List_View
    Friend WithEvents cmJEmi_Sep1 As System.Windows.Forms.MenuItem
    Friend WithEvents tbr As System.Windows.Forms.ToolBar
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmJEmi_Run_Organize_Job_Now As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOrganizer))
        Me.tbr = New System.Windows.Forms.ToolBar
        Me.tbbFile_New = New System.Windows.Forms.ToolBarButton
        Me.tbbFile_Load = New System.Windows.Forms.ToolBarButton
        Me.tbbFile_Save = New System.Windows.Forms.ToolBarButton
        Me.tbbSep1 = New System.Windows.Forms.ToolBarButton
        Me.tbbJob_New = New System.Windows.Forms.ToolBarButton
        Me.tbbSchedule_New = New System.Windows.Forms.ToolBarButton
        Me.tbbSep2 = New System.Windows.Forms.ToolBarButton
        Me.tbbJob_Organize_All = New System.Windows.Forms.ToolBarButton
        Me.tbbJobs_Organize_All = New System.Windows.Forms.ToolBarButton
        Me.il_tb = New System.Windows.Forms.ImageList(Me.components)
        Me.tc = New System.Windows.Forms.TabControl
        Me.tpJobs = New System.Windows.Forms.TabPage
        Me.Job_Collection_ListView1 = New Job_Collection_ListView
        Me.tpJob_Editor = New System.Windows.Forms.TabPage
        Me.Job_Editor_List_View1 = New Job_Editor_List_View
        Me.tpSchedule = New System.Windows.Forms.TabPage
        Me.Schedule_Collection_List_View1 = New Schedule_Collection_List_View
        Me.tpLog = New System.Windows.Forms.TabPage
        Me.tbLog = New System.Windows.Forms.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmJE = New System.Windows.Forms.ContextMenu
        Me.cmJEmi_New = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Save = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Save_As = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Sep1 = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Run_Organize_Job_Now = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Run_All_Organize_Jobs_Now = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Sep2 = New System.Windows.Forms.MenuItem
        Me.cmJEmi_Remove_Organize_Folder = New System.Windows.Forms.MenuItem
        Me.mm = New System.Windows.Forms.MainMenu
        Me.miFile = New System.Windows.Forms.MenuItem
        Me.miFile_New = New System.Windows.Forms.MenuItem
        Me.miFile_Open = New System.Windows.Forms.MenuItem
        Me.miFile_Save = New System.Windows.Forms.MenuItem
        Me.miFile_Save_File_As = New System.Windows.Forms.MenuItem
        Me.miSep1 = New System.Windows.Forms.MenuItem
        Me.miFile_Print_Log_File = New System.Windows.Forms.MenuItem
        Me.miSep2 = New System.Windows.Forms.MenuItem
        Me.miFile_Preferences = New System.Windows.Forms.MenuItem
        Me.miSep3 = New System.Windows.Forms.MenuItem
        Me.miExit = New System.Windows.Forms.MenuItem
        Me.miOrganizer = New System.Windows.Forms.MenuItem
        Me.miOrganizer_New = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.miScheduling_New = New System.Windows.Forms.MenuItem
        Me.miLog = New System.Windows.Forms.MenuItem
        Me.miLogClear = New System.Windows.Forms.MenuItem
        Me.miLogCompress = New System.Windows.Forms.MenuItem
        Me.miHelp = New System.Windows.Forms.MenuItem
        Me.miHelp_HTML_Help = New System.Windows.Forms.MenuItem
        Me.miHelp_Visit_Website = New System.Windows.Forms.MenuItem
        Me.miHelp_About_Us = New System.Windows.Forms.MenuItem
        Me.cm_EXP = New System.Windows.Forms.ContextMenu
        Me.miExp_Add_To_Job = New System.Windows.Forms.MenuItem
        Me.miExp_Remove_From_Job = New System.Windows.Forms.MenuItem
        Me.miViewFolderContents = New System.Windows.Forms.MenuItem
        Me.tt_lvje = New System.Windows.Forms.ToolTip(Me.components)
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmIcon = New System.Windows.Forms.ContextMenu
        Me.miShow = New System.Windows.Forms.MenuItem
        Me.miHide = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.miCompleteExit = New System.Windows.Forms.MenuItem
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.sfd = New System.Windows.Forms.SaveFileDialog
        Me.pd = New System.Windows.Forms.PrintDialog
        Me.tc.SuspendLayout()
        Me.tpJobs.SuspendLayout()
        Me.tpJob_Editor.SuspendLayout()
        Me.tpSchedule.SuspendLayout()
        Me.tpLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbr
        '
        Me.tbr.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbFile_New, Me.tbbFile_Load, Me.tbbFile_Save, Me.tbbSep1, Me.tbbJob_New, Me.tbbSchedule_New, Me.tbbSep2, Me.tbbJob_Organize_All, Me.tbbJobs_Organize_All})
        Me.tbr.DropDownArrows = True
        Me.tbr.ImageList = Me.il_tb
        Me.tbr.Location = New System.Drawing.Point(0, 0)
        Me.tbr.Name = "tbr"
        Me.tbr.ShowToolTips = True
        Me.tbr.Size = New System.Drawing.Size(762, 28)
        Me.tbr.TabIndex = 0
        '
        'tbbFile_New
        '
        Me.tbbFile_New.ImageIndex = 0
        Me.tbbFile_New.ToolTipText = "New File"
        '
        'tbbFile_Load
        '
        Me.tbbFile_Load.ImageIndex = 1
        Me.tbbFile_Load.ToolTipText = "Load File"
        '
        'tbbFile_Save
        '
        Me.tbbFile_Save.ImageIndex = 2
        Me.tbbFile_Save.ToolTipText = "Save File"
        '
        'tbbSep1
        '
        Me.tbbSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbJob_New
        '
        Me.tbbJob_New.ImageIndex = 16
        Me.tbbJob_New.ToolTipText = "New Job"
        '
        'tbbSchedule_New
        '
        Me.tbbSchedule_New.ImageIndex = 17
        Me.tbbSchedule_New.ToolTipText = "New Schedule"
        '
        'tbbSep2
        '
        Me.tbbSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbJob_Organize_All
        '
        Me.tbbJob_Organize_All.ImageIndex = 18
        Me.tbbJob_Organize_All.ToolTipText = "Organize All Folders In Job Editor Now"
        '
        'tbbJobs_Organize_All
        '
        Me.tbbJobs_Organize_All.ImageIndex = 6
        Me.tbbJobs_Organize_All.ToolTipText = "Organize All Jobs Now"
        '
        'il_tb
        '
        Me.il_tb.ImageSize = New System.Drawing.Size(16, 16)
        Me.il_tb.ImageStream = CType(resources.GetObject("il_tb.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.il_tb.TransparentColor = System.Drawing.Color.Transparent
        '
        'tc
        '
        Me.tc.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tc.Controls.Add(Me.tpJobs)
        Me.tc.Controls.Add(Me.tpJob_Editor)
        Me.tc.Controls.Add(Me.tpSchedule)
        Me.tc.Controls.Add(Me.tpLog)
        Me.tc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tc.ImageList = Me.ImageList1
        Me.tc.Location = New System.Drawing.Point(0, 28)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.ShowToolTips = True
        Me.tc.Size = New System.Drawing.Size(762, 375)
        Me.tc.TabIndex = 1
        '
        'tpJobs
        '
        Me.tpJobs.Controls.Add(Me.Job_Collection_ListView1)
        Me.tpJobs.ImageIndex = 0
        Me.tpJobs.Location = New System.Drawing.Point(4, 26)
        Me.tpJobs.Name = "tpJobs"
        Me.tpJobs.Size = New System.Drawing.Size(754, 345)
        Me.tpJobs.TabIndex = 0
        Me.tpJobs.Text = "Organization Jobs"
        '
        'Job_Collection_ListView1
        '
        Me.Job_Collection_ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Job_Collection_ListView1.Location = New System.Drawing.Point(0, 0)
        Me.Job_Collection_ListView1.Name = "Job_Collection_ListView1"
        Me.Job_Collection_ListView1.Size = New System.Drawing.Size(754, 345)
        Me.Job_Collection_ListView1.TabIndex = 0
        '
        'tpJob_Editor
        '
        Me.tpJob_Editor.Controls.Add(Me.Job_Editor_List_View1)
        Me.tpJob_Editor.ImageIndex = 7
        Me.tpJob_Editor.Location = New System.Drawing.Point(4, 26)
        Me.tpJob_Editor.Name = "tpJob_Editor"
        Me.tpJob_Editor.Size = New System.Drawing.Size(754, 345)
        Me.tpJob_Editor.TabIndex = 1
        Me.tpJob_Editor.Text = "Organization Job Editor"
        '
        'Job_Editor_List_View1
        '
        Me.Job_Editor_List_View1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Job_Editor_List_View1.Location = New System.Drawing.Point(0, 0)
        Me.Job_Editor_List_View1.Name = "Job_Editor_List_View1"
        Me.Job_Editor_List_View1.Size = New System.Drawing.Size(754, 345)
        Me.Job_Editor_List_View1.TabIndex = 0
        '
        'tpSchedule
        '
        Me.tpSchedule.Controls.Add(Me.Schedule_Collection_List_View1)
        Me.tpSchedule.ImageIndex = 1
        Me.tpSchedule.Location = New System.Drawing.Point(4, 26)
        Me.tpSchedule.Name = "tpSchedule"
        Me.tpSchedule.Size = New System.Drawing.Size(754, 345)
        Me.tpSchedule.TabIndex = 3
        Me.tpSchedule.Text = "Job Schedule"
        '
        'Schedule_Collection_List_View1
        '
        Me.Schedule_Collection_List_View1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Schedule_Collection_List_View1.Location = New System.Drawing.Point(0, 0)
        Me.Schedule_Collection_List_View1.Name = "Schedule_Collection_List_View1"
        Me.Schedule_Collection_List_View1.Size = New System.Drawing.Size(754, 345)
        Me.Schedule_Collection_List_View1.TabIndex = 0
        '
        'tpLog
        '
        Me.tpLog.Controls.Add(Me.tbLog)
        Me.tpLog.ImageIndex = 5
        Me.tpLog.Location = New System.Drawing.Point(4, 26)
        Me.tpLog.Name = "tpLog"
        Me.tpLog.Size = New System.Drawing.Size(754, 345)
        Me.tpLog.TabIndex = 4
        Me.tpLog.Text = "Activity Log"
        '
        'tbLog
        '
        Me.tbLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbLog.Location = New System.Drawing.Point(0, 0)
        Me.tbLog.Multiline = True
        Me.tbLog.Name = "tbLog"
        Me.tbLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbLog.Size = New System.Drawing.Size(754, 345)
        Me.tbLog.TabIndex = 0
        Me.tbLog.Text = ""
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'cmJE
        '
        Me.cmJE.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmJEmi_New, Me.cmJEmi_Save, Me.cmJEmi_Save_As, Me.cmJEmi_Sep1, Me.cmJEmi_Run_Organize_Job_Now, Me.cmJEmi_Run_All_Organize_Jobs_Now, Me.cmJEmi_Sep2, Me.cmJEmi_Remove_Organize_Folder})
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
        'cmJEmi_Sep2
        '
        Me.cmJEmi_Sep2.Index = 6
        Me.cmJEmi_Sep2.Text = "-"
        '
        'cmJEmi_Remove_Organize_Folder
        '
        Me.cmJEmi_Remove_Organize_Folder.Index = 7
        Me.cmJEmi_Remove_Organize_Folder.Text = "R&emove Organize Folder"
        '
        'mm
        '
        Me.mm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile, Me.miOrganizer, Me.MenuItem7, Me.miLog, Me.miHelp})
        '
        'miFile
        '
        Me.miFile.Index = 0
        Me.miFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile_New, Me.miFile_Open, Me.miFile_Save, Me.miFile_Save_File_As, Me.miSep1, Me.miFile_Print_Log_File, Me.miSep2, Me.miFile_Preferences, Me.miSep3, Me.miExit})
        Me.miFile.Text = "&File"
        '
        'miFile_New
        '
        Me.miFile_New.Index = 0
        Me.miFile_New.Text = "&New"
        '
        'miFile_Open
        '
        Me.miFile_Open.Index = 1
        Me.miFile_Open.Text = "&Open"
        '
        'miFile_Save
        '
        Me.miFile_Save.Index = 2
        Me.miFile_Save.Text = "&Save"
        '
        'miFile_Save_File_As
        '
        Me.miFile_Save_File_As.Index = 3
        Me.miFile_Save_File_As.Text = "Save File &As..."
        '
        'miSep1
        '
        Me.miSep1.Index = 4
        Me.miSep1.Text = "-"
        '
        'miFile_Print_Log_File
        '
        Me.miFile_Print_Log_File.Index = 5
        Me.miFile_Print_Log_File.Text = "&Print Log File"
        '
        'miSep2
        '
        Me.miSep2.Index = 6
        Me.miSep2.Text = "-"
        '
        'miFile_Preferences
        '
        Me.miFile_Preferences.Index = 7
        Me.miFile_Preferences.Text = "P&references"
        '
        'miSep3
        '
        Me.miSep3.Index = 8
        Me.miSep3.Text = "-"
        '
        'miExit
        '
        Me.miExit.Index = 9
        Me.miExit.Text = "&Exit"
        '
        'miOrganizer
        '
        Me.miOrganizer.Index = 1
        Me.miOrganizer.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miOrganizer_New})
        Me.miOrganizer.Text = "&Organizer"
        '
        'miOrganizer_New
        '
        Me.miOrganizer_New.Index = 0
        Me.miOrganizer_New.Text = "&New"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miScheduling_New})
        Me.MenuItem7.Text = "Scheduling"
        '
        'miScheduling_New
        '
        Me.miScheduling_New.Index = 0
        Me.miScheduling_New.Text = "&New"
        '
        'miLog
        '
        Me.miLog.Index = 3
        Me.miLog.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miLogClear, Me.miLogCompress})
        Me.miLog.Text = "Log"
        '
        'miLogClear
        '
        Me.miLogClear.Index = 0
        Me.miLogClear.Text = "Clear Without Saving"
        '
        'miLogCompress
        '
        Me.miLogCompress.Index = 1
        Me.miLogCompress.Text = "Compress And Move To Default Organize Now ZIP Folder"
        '
        'miHelp
        '
        Me.miHelp.Index = 4
        Me.miHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelp_HTML_Help, Me.miHelp_Visit_Website, Me.miHelp_About_Us})
        Me.miHelp.Text = "Help"
        '
        'miHelp_HTML_Help
        '
        Me.miHelp_HTML_Help.Index = 0
        Me.miHelp_HTML_Help.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.miHelp_HTML_Help.Text = "&HTML Help File"
        '
        'miHelp_Visit_Website
        '
        Me.miHelp_Visit_Website.Index = 1
        Me.miHelp_Visit_Website.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.miHelp_Visit_Website.Text = "&Visit http://www.vendor.example website!"
        '
        'miHelp_About_Us
        '
        Me.miHelp_About_Us.Index = 2
        Me.miHelp_About_Us.Text = "&About Us"
        '
        'cm_EXP
        '
        Me.cm_EXP.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miExp_Add_To_Job, Me.miExp_Remove_From_Job, Me.miViewFolderContents})
        '
        'miExp_Add_To_Job
        '
        Me.miExp_Add_To_Job.Index = 0
        Me.miExp_Add_To_Job.Text = "Add To Job"
        '
        'miExp_Remove_From_Job
        '
        Me.miExp_Remove_From_Job.Index = 1
        Me.miExp_Remove_From_Job.Text = "Remove From Job"
        '
        'miViewFolderContents
        '
        Me.miViewFolderContents.Index = 2
        Me.miViewFolderContents.Text = "View Folder Contents"
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenu = Me.cmIcon
        Me.TrayIcon.Icon = CType(resources.GetObject("TrayIcon.Icon"), System.Drawing.Icon)
        Me.TrayIcon.Text = "Organize Now 2005"
        Me.TrayIcon.Visible = True
        '
        'cmIcon
        '
        Me.cmIcon.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miShow, Me.miHide, Me.MenuItem3, Me.miCompleteExit})
        '
        'miShow
        '
        Me.miShow.Index = 0
        Me.miShow.Text = "Show"
        '
        'miHide
        '
        Me.miHide.Index = 1
        Me.miHide.Text = "Hide"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'miCompleteExit
        '
        Me.miCompleteExit.Index = 3
        Me.miCompleteExit.Text = "Exit"
        '
        'ofd
        '
        Me.ofd.Filter = "(*.ogn Organize Now File)|*.ogn"
        Me.ofd.Title = "Load File"
        '
        'sfd
        '
        Me.sfd.Filter = "(*.ogn Organize Now File)|*.ogn"
        Me.sfd.Title = "Save File As..."
        '
        'pd
        '
        Me.pd.AllowPrintToFile = False
        '
        'frmOrganizer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(762, 403)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.tbr)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mm
        Me.Name = "frmOrganizer"
        Me.Text = "Organize Now 2005 - ©2005 Sample Vendor - http://www.vendor.example"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.tc.ResumeLayout(False)
        Me.tpJobs.ResumeLayout(False)
        Me.tpJob_Editor.ResumeLayout(False)
        Me.tpSchedule.ResumeLayout(False)
        Me.tpLog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
