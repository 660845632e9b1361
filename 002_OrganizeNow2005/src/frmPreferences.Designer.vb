Partial Class frmPreferences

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbAlwaysOverwrite As System.Windows.Forms.RadioButton
    Friend WithEvents rbOnlyIfNew As System.Windows.Forms.RadioButton
    Friend WithEvents rbNeverOverwrite As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tbZipFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnClose As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPreferences))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbNeverOverwrite = New System.Windows.Forms.RadioButton
        Me.rbOnlyIfNew = New System.Windows.Forms.RadioButton
        Me.rbAlwaysOverwrite = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.tbZipFolder = New System.Windows.Forms.TextBox
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbNeverOverwrite)
        Me.GroupBox1.Controls.Add(Me.rbOnlyIfNew)
        Me.GroupBox1.Controls.Add(Me.rbAlwaysOverwrite)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(305, 115)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Global Overwrite"
        '
        'rbNeverOverwrite
        '
        Me.rbNeverOverwrite.Checked = True
        Me.rbNeverOverwrite.Location = New System.Drawing.Point(25, 73)
        Me.rbNeverOverwrite.Name = "rbNeverOverwrite"
        Me.rbNeverOverwrite.Size = New System.Drawing.Size(145, 24)
        Me.rbNeverOverwrite.TabIndex = 2
        Me.rbNeverOverwrite.TabStop = True
        Me.rbNeverOverwrite.Text = "&Never Overwrite"
        '
        'rbOnlyIfNew
        '
        Me.rbOnlyIfNew.Location = New System.Drawing.Point(25, 49)
        Me.rbOnlyIfNew.Name = "rbOnlyIfNew"
        Me.rbOnlyIfNew.Size = New System.Drawing.Size(145, 24)
        Me.rbOnlyIfNew.TabIndex = 1
        Me.rbOnlyIfNew.Text = "Overwrite Only If Newer"
        '
        'rbAlwaysOverwrite
        '
        Me.rbAlwaysOverwrite.Location = New System.Drawing.Point(25, 25)
        Me.rbAlwaysOverwrite.Name = "rbAlwaysOverwrite"
        Me.rbAlwaysOverwrite.Size = New System.Drawing.Size(145, 24)
        Me.rbAlwaysOverwrite.TabIndex = 0
        Me.rbAlwaysOverwrite.Text = "&Always Overwrite"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnBrowse)
        Me.GroupBox2.Controls.Add(Me.tbZipFolder)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 130)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(305, 100)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Folder To Store Zipped Logs"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(220, 60)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "&Browse"
        '
        'tbZipFolder
        '
        Me.tbZipFolder.Location = New System.Drawing.Point(5, 30)
        Me.tbZipFolder.Name = "tbZipFolder"
        Me.tbZipFolder.Size = New System.Drawing.Size(295, 20)
        Me.tbZipFolder.TabIndex = 0
        Me.tbZipFolder.Text = ""
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(120, 245)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        '
        'frmPreferences
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(314, 275)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreferences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Preferences"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
