''' <summary>
''' Shows and edits the shared Current_File_Manager.File_Manager.Preferences: Load copies the
''' overwrite option and zip folder into the controls, Browse writes a picked folder straight into
''' the preferences, and Closing copies the radio choice back before calling Master_File_Save.
''' </summary>
Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The dialog opens at the stored folder, and whatever path it holds afterwards is stored
        ' and shown.
        fbd.SelectedPath = Current_File_Manager.File_Manager.Preferences.Log_File_Zip_Folder
        fbd.ShowDialog()
        Current_File_Manager.File_Manager.Preferences.Log_File_Zip_Folder = fbd.SelectedPath
        tbZipFolder.Text = Current_File_Manager.File_Manager.Preferences.Log_File_Zip_Folder
    End Sub

    Private Sub frmPreferences_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'save the user's preferences
        If rbAlwaysOverwrite.Checked = True Then _
            Current_File_Manager.File_Manager.Preferences.Overwrite = Preferences.Overwrite_Options.AlwaysOverwrite
        ' Each check is independent; if no button is checked, Overwrite keeps its stored value.
        If rbNeverOverwrite.Checked = True Then _
            Current_File_Manager.File_Manager.Preferences.Overwrite = Preferences.Overwrite_Options.Never
        If rbOnlyIfNew.Checked = True Then _
            Current_File_Manager.File_Manager.Preferences.Overwrite = Preferences.Overwrite_Options.OnlyIfNewer

        ' Runs only after Overwrite is set, so the save sees the new choice.
        Master_File_Save()
    End Sub

    Private Sub frmPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'show preferences to user
        Select Case Current_File_Manager.File_Manager.Preferences.Overwrite
            Case Preferences.Overwrite_Options.AlwaysOverwrite
                rbAlwaysOverwrite.Checked = True
            Case Preferences.Overwrite_Options.Never
                rbNeverOverwrite.Checked = True
            Case Preferences.Overwrite_Options.OnlyIfNewer
                rbOnlyIfNew.Checked = True
        End Select
        ' Closing never reads this box back, so only Browse changes the folder.
        tbZipFolder.Text = Current_File_Manager.File_Manager.Preferences.Log_File_Zip_Folder
    End Sub

End Class
