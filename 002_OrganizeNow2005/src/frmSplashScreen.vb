''' <summary>
''' Shown behind the licence check, before the main window: the product title for a short moment.
''' </summary>
Public Class frmSplashScreen
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As New Label
    Friend WithEvents tmrClose As New Timer

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(400, 150)
        ' With no border and no taskbar entry, nothing in this class closes the splash but the
        ' timer's tick.
        Me.ShowInTaskbar = False
        lblTitle.Dock = DockStyle.Fill
        lblTitle.TextAlign = ContentAlignment.MiddleCenter
        lblTitle.Font = New Font(Me.Font.FontFamily, 18, FontStyle.Bold)
        lblTitle.Text = Licensing.Product_Title
        Me.Controls.Add(lblTitle)
        ' 2000 milliseconds: the splash stays two seconds and then closes on the first tick.
        tmrClose.Interval = 2000
    End Sub

    ''' <summary>
    ''' The timer starts on Load, not in the constructor, so the two seconds count from when the
    ''' form is first shown.
    ''' </summary>
    Private Sub frmSplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tmrClose.Start()
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        ' Stopping first keeps the tick from firing again while the form closes.
        tmrClose.Stop()
        Me.Close()
    End Sub
End Class
