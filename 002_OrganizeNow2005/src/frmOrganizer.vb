' Main window of the organizer: on load it starts the jobs view, the log writer and the scheduler
' thread, then sends menu, toolbar and list view events to the job, editor and schedule views and
' to Organizer_Module. The open file's path is stored in the per-user FN registry value, which
' open, new and save-as each write before Current_File_Manager loads or saves. Closing a visible
' window only hides it unless an exit item set Allow_Close first. The Closed handler stops the
' scheduler, removes the tray icon, saves the master file and ends the process. The log printout
' reads the log file across pages through one shared reader.
Option Strict On
Option Explicit On 
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Threading
Imports System.Runtime.InteropServices

Public Class frmOrganizer
    Inherits System.Windows.Forms.Form

    Dim Path_Selected As String
    Dim Item_Selected As TreeNode
    ''' <summary>
    ''' Set to True only by the two exit menu items. While it is False, closing a visible window is
    ''' cancelled and the window is hidden, so the program keeps running with no window shown.
    ''' </summary>
    Dim Allow_Close As Boolean = False
    ''' <summary>
    ''' Created with the form so that Load starts, and Closed quits, the same scheduler instance.
    ''' </summary>
    Dim ST As New SchedulerThread


    ''' <summary>
    ''' Open only while miFile_Print_Log_File_Click runs. pd_PrintPage reads from it on every page,
    ''' so each page continues where the previous one stopped.
    ''' </summary>
    Private streamToPrint As StreamReader

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmOrganizer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        
        'Make the main form display
        If Not Main.Run_Silent Then
            Me.WindowState = FormWindowState.Maximized     'Main form takes up most of the screen
        Else
            ' In silent mode the window is never shown, but the code below still starts the views,
            ' the log and the scheduler.
            Me.Visible = False
        End If

        ' End stops the whole process at once, so none of the steps below run when Main.OkToRun is
        ' False.
        If Not Main.OkToRun Then End

        Job_Collection_ListView1.Start()

        ' Log is assigned before anything below writes to it, and Closed relies on it for the
        ' final log line.
        Log = New Log_Writer(tbLog)
        Log.WriteLine("Program Started")

        ' Same button pair that tc_SelectedIndexChanged sets for the Organization Jobs tab, which
        ' is the tab shown first.
        tbbJobs_Organize_All.Visible = True
        tbbJob_Organize_All.Visible = False

        'Kick off the thread/program that does organizing work
        ST.Start(Me)

    End Sub

    Private Sub frmOrganizer_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Order matters here: the scheduler is asked to quit first, the tray icon is hidden and
        ' released so it does not stay in the notification area, the master file is saved, and End
        ' then stops the process whether or not ST has finished.
        ST.Quit()                          'Request scheduler thread to quit processing info

        TrayIcon.Visible = False
        TrayIcon.Dispose()
        TrayIcon = Nothing
        Log.WriteLine("Program Ended")
        Current_File_Manager.Master_File_Save()
        End

    End Sub

    Private Sub frmOrganizer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' When the editor tab is in front, its tree is saved first, so edits reach the data before
        ' the window hides or closes.
        If tc.SelectedTab.Equals(tpJob_Editor) Then
            Job_Editor_List_View1.Save_Tree()
        End If

        ' A hidden window, as in silent mode or after minimizing, always closes. A visible one
        ' closes only when Allow_Close is True. Either way the form is hidden next, so a cancelled
        ' close leaves it running out of sight.
        If Me.Visible = False Then
            e.Cancel = False
        Else
            e.Cancel = Not Allow_Close
        End If

        Me.Hide()
        Exit Sub


    End Sub


    Private Sub frmOrganizer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'Hide the window 
        If Me.WindowState = FormWindowState.Minimized Then
            ' Minimizing hides the window completely; miShow_Click brings it back maximized.
            Me.Hide()
        End If
    End Sub

    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged

        Dim Tab As String

        ' SelectedTab can be Nothing when no tab is selected.
        If IsNothing(tc.SelectedTab) Then Exit Sub
        ' Tabs are matched by their caption text, so renaming a tab page stops its branch from
        ' running. Each branch picks which of the two Organize All toolbar buttons shows and
        ' restarts the view on that tab. The Backup, Backup Job Editor and Activity Log branches
        ' hide both buttons and restart nothing.
        Tab = tc.SelectedTab.Text

        If Tab = "Organization Jobs" Then
            tbbJobs_Organize_All.Visible = True
            tbbJob_Organize_All.Visible = False

            Job_Collection_ListView1.Start()

        ElseIf Tab = "Organization Job Editor" Then
            tbbJobs_Organize_All.Visible = False
            tbbJob_Organize_All.Visible = True

            Job_Editor_List_View1.Start()

        ElseIf Tab = "Backup Jobs" Then
            tbbJobs_Organize_All.Visible = False
            tbbJob_Organize_All.Visible = False

        ElseIf Tab = "Backup Job Editor" Then
            tbbJobs_Organize_All.Visible = False
            tbbJob_Organize_All.Visible = False

        ElseIf Tab = "Job Schedule" Then
            tbbJobs_Organize_All.Visible = False
            tbbJob_Organize_All.Visible = False

            Schedule_Collection_List_View1.Start()

        ElseIf Tab = "Activity Log" Then
            tbbJobs_Organize_All.Visible = False
            tbbJob_Organize_All.Visible = False

        End If
    End Sub


    Private Sub miCompleteExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCompleteExit.Click
        ' Must be set before Close, because the Closing handler reads it to decide whether to
        ' cancel.
        Allow_Close = True
        Me.Close()
    End Sub

    Private Sub miShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShow.Click
        Me.Show()
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub miHide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miHide.Click
        Me.Hide()
    End Sub

    Private Sub miScheduling_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miScheduling_New.Click

        Tab_Focus(tc, tpSchedule)

        Schedule_Collection_List_View1.NewOne()

    End Sub

    Private Sub miOrganizer_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miOrganizer_New.Click

        Job_Editor_List_View1.NewOne()
        Tab_Focus(tc, tpJob_Editor)
    End Sub


    Private Sub cmJEmi_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmJEmi_New.Click

    End Sub

    Private Sub cmJEmi_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmJEmi_Save.Click

    End Sub

    Private Sub cmJEmi_Save_As_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmJEmi_Save_As.Click

    End Sub


    Private Sub cmJEmi_Run_Organize_Job_Now_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmJEmi_Run_Organize_Job_Now.Click

    End Sub

    Private Sub cmJEmi_Run_All_Organize_Jobs_Now_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmJEmi_Run_All_Organize_Jobs_Now.Click

    End Sub

    Private Sub cmJEmi_Remove_Organize_Folder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmJEmi_Remove_Organize_Folder.Click

    End Sub

    Private Sub miLogClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miLogClear.Click

        'Set Focus
        tc.SelectedTab = tpLog

        'Clear the log file
        Log.Clear()

        'Tell user that log was cleared
        MsgBox("Log File Cleared")
        Exit Sub

    End Sub

    Private Sub miLogCompress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miLogCompress.Click

        'Compress log file and move to default organize now zip folder
        Log.Compress()

        'Tell user that log was compressed
        MsgBox("Log File Compressed")
        Exit Sub

    End Sub

    Private Sub miExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExit.Click
        Allow_Close = True
        Me.Close()
    End Sub

    Private Sub miFile_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFile_Save.Click
        Current_File_Manager.Master_File_Save()
    End Sub


    Private Sub miFile_Save_File_As_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFile_Save_File_As.Click
        SaveAs()
    End Sub

    Private Sub miFile_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFile_Open.Click
        ' A cancelled dialog keeps the name it was last given, so it must not load that file again.
        If ofd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        ' An empty name means nothing was chosen, so neither the registry nor the loaded file
        ' changes.
        If ofd.FileName = "" Then Exit Sub

        Dim Key As RegistryKey
        ' The chosen path is written to the FN value before the file is loaded. It is kept per
        ' user, where no administrator rights are needed to write it.
        Key = Registry.CurrentUser.CreateSubKey("SOFTWARE\Sample Vendor\" & Licensing.GUID)
        Key.SetValue("FN", ofd.FileName)
        Key.Close()

        ' FN is written before Master_File_Load runs. The three views are then restarted so they
        ' show the loaded data and not the previous file's.
        Current_File_Manager.Master_File_Load()       'Load the file into memory

        Job_Collection_ListView1.Start()
        Schedule_Collection_List_View1.Start()
        Job_Editor_List_View1.Start()
    End Sub

    Private Sub miFile_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFile_New.Click
        NewOne()
    End Sub

    ''' <summary>
    ''' If the save dialog is cancelled, SaveAs returns without saving and the file that was open
    ''' stays open, so the new empty File_Manager is never saved over it.
    ''' </summary>
    Private Sub NewOne()
        ' Earlier keeps the open File_Manager so it can be put back if SaveAs returns False.
        Dim Earlier As File_Manager = Current_File_Manager.File_Manager
        Current_File_Manager.File_Manager = New File_Manager

        If Not SaveAs() Then
            Current_File_Manager.File_Manager = Earlier
            Exit Sub
        End If
        ' The views restart only after the new empty file has been saved, and the preferences
        ' dialog then opens for it.
        Job_Collection_ListView1.Start()
        Schedule_Collection_List_View1.Start()
        Job_Editor_List_View1.Start()

        Dim frm As New frmPreferences
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing

    End Sub

    Private Function SaveAs() As Boolean
        'Show the dialogue
        ' A cancelled dialog keeps the name it was last given, and an empty name means nothing was
        ' chosen: either way neither the registry nor the file is touched.
        If sfd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Function
        ' Exit Function leaves Boolean's default False as the result, which NewOne tests. True is
        ' returned only after FN is written and Master_File_Save has run.
        If sfd.FileName = "" Then Exit Function

        Dim Key As RegistryKey
        Key = Registry.CurrentUser.CreateSubKey("SOFTWARE\Sample Vendor\" & Licensing.GUID)
        Key.SetValue("FN", sfd.FileName)
        Key.Close()

        Current_File_Manager.Master_File_Save()
        Return True
    End Function


    Private Sub miFile_Print_Log_File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFile_Print_Log_File.Click

        'Print contents of logfile     

        Dim pr As New PrintDocument
        pr.DocumentName = "Organize Now Log"

        ' The log is read from the program's start folder. The reader stays open across every
        ' PrintPage call made by pr.Print, and Finally closes it even when the dialog is cancelled
        ' or printing throws.
        streamToPrint = New StreamReader(Application.StartupPath & "\OrganizeNow.log")

        Try
            ' The handler is attached to a fresh PrintDocument on each click, so every print job
            ' has exactly one handler.
            AddHandler pr.PrintPage, AddressOf Me.pd_PrintPage
            pd.Document = pr
            If pd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                pr.Print()
            End If
        Finally
            streamToPrint.Close()
        End Try


    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Dim linesPerPage As Single = 0
        Dim count As Integer = 0
        ' Text starts 50 units left of the page's left margin.
        Dim leftMargin As Single = ev.MarginBounds.Left - 50
        Dim topMargin As Single = ev.MarginBounds.Top
        Dim line As String = Nothing

        ' Calculate the number of lines per page.
        Dim printFont As Font = tbLog.Font
        ' linesPerPage is a Single and is not rounded. For example, 910 / 15 = 60.67 lets count
        ' reach 60, so 61 lines are printed and the last one starts 900 units below the top
        ' margin, still inside the 910 height.
        linesPerPage = ev.MarginBounds.Height / _
           printFont.GetHeight(ev.Graphics)

        ' Print each line of the file.
        While count < linesPerPage

            line = streamToPrint.ReadLine()
            If line Is Nothing Then
                Exit While
            End If

            Dim yPos As Single = 0
            yPos = topMargin + _
               (count * printFont.GetHeight(ev.Graphics))

            ev.Graphics.DrawString(line, printFont, _
               System.Drawing.Brushes.Black, leftMargin, _
               yPos, New StringFormat())
            count += 1

        End While
        ' If the loop stopped because the page was full, line holds the last printed line and not
        ' Nothing, so HasMorePages asks for another call. Only a ReadLine that returns Nothing
        ' ends the job.
        If Not (line Is Nothing) Then
            ev.HasMorePages = True        'if there are morepages, send signal to print
        Else
            ev.HasMorePages = False       ' if there is no more pages stop printing
        End If

    End Sub

    Private Sub miFile_Preferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFile_Preferences.Click

        Dim frm As New frmPreferences
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing

    End Sub

    Private Sub miHelp_Visit_Website_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miHelp_Visit_Website.Click
        Process.Start("http://www.vendor.example")
    End Sub

    Private Sub miHelp_About_Us_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miHelp_About_Us.Click

        Dim af As New frmAboutUs
        af.ShowDialog()
        af.Dispose()
        af = Nothing
    End Sub

    Private Sub miHelp_HTML_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miHelp_HTML_Help.Click
        Process.Start(Application.StartupPath & "\Help\default.htm")
    End Sub


    Private Sub tbr_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbr.ButtonClick

        ' Buttons are told apart by image index, so changing a button's image changes what it
        ' does. An index with no Case does nothing.
        Select Case e.Button.ImageIndex

            Case 0  'File New
                NewOne()

            Case 1  'File Load
                ' Same steps as miFile_Open_Click: a cancelled dialog or an empty name stops here,
                ' otherwise FN is written, the file is loaded and all three views restart.
                If ofd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

                If ofd.FileName = "" Then Exit Sub

                Dim Key As RegistryKey
                Key = Registry.CurrentUser.CreateSubKey("SOFTWARE\Sample Vendor\" & Licensing.GUID)
                Key.SetValue("FN", ofd.FileName)
                Key.Close()

                Current_File_Manager.Master_File_Load()       'Load the file into memory

                Job_Collection_ListView1.Start()
                Schedule_Collection_List_View1.Start()
                Job_Editor_List_View1.Start()

            Case 2  'File Save
                Current_File_Manager.Master_File_Save()

            Case 16  'Job New
                Job_Editor_List_View1.NewOne()
                Tab_Focus(tc, tpJob_Editor)

            Case 17  'Schedule New
                Tab_Focus(tc, tpSchedule)
                Schedule_Collection_List_View1.NewOne()

            Case 18  'Run All Organize Jobs Now located in Job Editor
                ' Both run buttons bring the log tab to the front before the run starts, so its
                ' output is in view. Index 18 runs the editor folders and index 6 runs the saved
                ' jobs.
                Tab_Focus(tc, tpLog)
                Organizer_Module.Organizer_Run_All_Organize_Editors_Now()

            Case 6  'Run All Organize Jobs Now located IN JOBS
                Tab_Focus(tc, tpLog)
                Organizer_Module.Organizer_Run_All_Organize_Jobs_Now()
        End Select

    End Sub

    Private Sub Job_Collection_ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Job_Collection_ListView1.DoubleClick
        ' The editor is restarted before its tab is shown, so it opens with current data.
        Job_Editor_List_View1.Start()
        Tab_Focus(tc, tpJob_Editor)
    End Sub

    Private Sub Job_Collection_ListView1_New_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Job_Collection_ListView1.New_Clicked
        Job_Editor_List_View1.NewOne()
        Tab_Focus(tc, tpJob_Editor)
    End Sub

    Private Sub Job_Collection_ListView1_RunAllJobsNow_Clicked() Handles Job_Collection_ListView1.RunAllJobsNow_Clicked
        Tab_Focus(tc, tpLog)
        Organizer_Module.Organizer_Run_All_Organize_Jobs_Now()
    End Sub

    Private Sub Job_Collection_ListView1_RunThisJobNow_Clicked(ByVal Job As Job_Item) Handles Job_Collection_ListView1.RunThisJobNow_Clicked
        Tab_Focus(tc, tpLog)
        ' Runs only the Job_Item passed with the event, not the whole collection.
        Organizer_Module.Organize_Job(Job)
    End Sub

    Private Sub Job_Editor_List_View1_Run_All_Editors() Handles Job_Editor_List_View1.Run_All_Editors
        Tab_Focus(tc, tpLog)
        Organizer_Module.Organizer_Run_All_Organize_Editors_Now()
    End Sub

    Private Sub Job_Editor_List_View1_Run_Single_Editor_Now(ByVal Folder_Path As String) Handles Job_Editor_List_View1.Run_Single_Editor_Now
        Tab_Focus(tc, tpLog)
        ' Folder_Path from the editor event picks the single folder to organize.
        Organizer_Module.Organizer_Run_Organize_Job_Now(Folder_Path)
    End Sub
End Class
