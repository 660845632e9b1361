Public Class No_Valid_License

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnGoWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoWeb.Click
        Me.DialogResult = DialogResult.Yes
        Me.Hide()
        'Lets indicate that we'd like the user to go to our website!
        Dim p As New Process
        p.StartInfo.FileName = "http://www.talleza.us/_ASPX/Organize_Now_2005.aspx"
        p.StartInfo.CreateNoWindow = True
        p.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
        p.Start()
        Me.Close()
    End Sub
    Private Sub No_Valid_License_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(Me.btnGoWeb, "Go http://www.TalleZa.us/")
        Me.Text = Licensing.Product_Title & _
                  ":  Evaluation Expired! Please visit website!"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
