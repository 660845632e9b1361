Partial Public Class License_Acquired

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Sets DialogResult to Yes before hiding, so a caller that showed this form modally sees Yes;
    ''' starting the process with the web address as its file name hands it to the shell, which
    ''' opens the default browser.
    ''' </summary>
    Private Sub btnGoWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoWeb.Click
        Me.DialogResult = DialogResult.Yes
        Me.Hide()
        Dim buy_me As New System.Diagnostics.Process
        buy_me.StartInfo.FileName = "http://www.TalleZa.us/_ASPX/Homepage.aspx"
        buy_me.StartInfo.CreateNoWindow = True
        buy_me.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
        buy_me.Start()
        Me.Close()
    End Sub

    Private Sub License_Acquired_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip1.SetToolTip(btnGoWeb, "Go http://www.TalleZa.us/")
        ' The title combines the shared Licensing.Product_Title with the expiry notice.
        Me.Text = Licensing.Product_Title & ":  Evaluation Expired! Please visit website!"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closes without setting DialogResult itself, unlike btnGoWeb_Click.
        Me.Close()
    End Sub
End Class
