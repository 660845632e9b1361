Partial Class Visit_For_License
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
    Friend WithEvents lblDaysRemaining As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnGoWeb As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Visit_For_License))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnGoWeb = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblDaysRemaining = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(415, 470)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "&Close"
        '
        'btnGoWeb
        '
        Me.btnGoWeb.BackColor = System.Drawing.Color.Blue
        Me.btnGoWeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGoWeb.ForeColor = System.Drawing.Color.White
        Me.btnGoWeb.Location = New System.Drawing.Point(205, 455)
        Me.btnGoWeb.Name = "btnGoWeb"
        Me.btnGoWeb.Size = New System.Drawing.Size(80, 30)
        Me.btnGoWeb.TabIndex = 2
        Me.btnGoWeb.Text = "&Go Web"
        '
        'lblDaysRemaining
        '
        Me.lblDaysRemaining.AutoSize = True
        Me.lblDaysRemaining.BackColor = System.Drawing.Color.Transparent
        Me.lblDaysRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysRemaining.Location = New System.Drawing.Point(153, 400)
        Me.lblDaysRemaining.Name = "lblDaysRemaining"
        Me.lblDaysRemaining.Size = New System.Drawing.Size(190, 25)
        Me.lblDaysRemaining.TabIndex = 4
        Me.lblDaysRemaining.Text = "Days Remaining: 00"
        '
        'Visit_For_License
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(497, 498)
        Me.Controls.Add(Me.lblDaysRemaining)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnGoWeb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Visit_For_License"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visit_For_License"
        Me.ResumeLayout(False)

    End Sub
End Class
