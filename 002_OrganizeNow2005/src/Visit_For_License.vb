''' <summary>
''' Tells the user how many evaluation days are left, taking the product title and day count from
''' Licensing. These fill the caption and a label that reads "1 Day Remaining!" at exactly one day
''' and "Days Remaining: n" otherwise. The web button sets the dialog result to Yes and hides the
''' form. It then hands a web address to Process.Start and closes, while the close button just
''' closes.
''' </summary>
Public Class Visit_For_License
    Inherits System.Windows.Forms.Form
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub
    Private Sub btnGoWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoWeb.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Hide()
        Dim proc As System.Diagnostics.Process
        proc = New System.Diagnostics.Process()
        proc.StartInfo.FileName = "http://www.TalleZa.example/_ASPX/Homepage.aspx"
        proc.StartInfo.CreateNoWindow = True
        proc.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
        proc.Start()
        Me.Close()
    End Sub
    Private Sub Visit_For_License_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(btnGoWeb, "Go http://www.TalleZa.example")
        Me.Text = Licensing.Product_Title & ":  Is In Evaluation Mode! " & Licensing.Days_Remaining.ToString() & " Day(s) Remaining."
        If Licensing.Days_Remaining = 1 Then
            lblDaysRemaining.Text = "1 Day Remaining!"
        Else
            lblDaysRemaining.Text = "Days Remaining: " & Licensing.Days_Remaining.ToString()
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
