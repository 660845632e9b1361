Partial Class Directory_Browser
    Inherits System.Windows.Forms.UserControl
    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents il As System.Windows.Forms.ImageList
    Friend WithEvents cm As System.Windows.Forms.ContextMenu
    Friend WithEvents miAddFolder As System.Windows.Forms.MenuItem
    Friend WithEvents miRemoveFolder As System.Windows.Forms.MenuItem
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Directory_Browser))
        Me.tv = New System.Windows.Forms.TreeView()
        Me.il = New System.Windows.Forms.ImageList(Me.components)
        Me.cm = New System.Windows.Forms.ContextMenu()
        Me.miAddFolder = New System.Windows.Forms.MenuItem()
        Me.miRemoveFolder = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'tv
        '
        Me.tv.CheckBoxes = True
        Me.tv.ContextMenu = Me.cm
        Me.tv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tv.ImageList = Me.il
        Me.tv.Location = New System.Drawing.Point(0, 0)
        Me.tv.Name = "tv"
        Me.tv.Size = New System.Drawing.Size(480, 320)
        Me.tv.TabIndex = 1
        '
        'il
        '
        Me.il.ImageSize = New System.Drawing.Size(16, 16)
        Me.il.ImageStream = CType(resources.GetObject("il.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.il.TransparentColor = System.Drawing.Color.Transparent
        '
        'cm
        '
        Me.cm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miAddFolder, Me.miRemoveFolder})
        '
        'miAddFolder
        '
        Me.miAddFolder.Index = 0
        Me.miAddFolder.Text = "&Add Folder To Job"
        '
        'miRemoveFolder
        '
        Me.miRemoveFolder.Index = 1
        Me.miRemoveFolder.Text = "&Remove Folder From Job"
        '
        'Directory_Browser
        '
        Me.Controls.Add(Me.tv)
        Me.Name = "Directory_Browser"
        Me.Size = New System.Drawing.Size(480, 320)
        Me.ResumeLayout(False)

    End Sub

End Class
