Public Class SignInDialog

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim button_clicked As Boolean = False
    Friend User_Name As String = ""
    Friend Pass_Word As String = ""
    Private Sub SignInDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If button_clicked = True Then
            Me.DialogResult = DialogResult.OK
            button_clicked = False
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub
    Private Sub llSignUp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llSignUp.LinkClicked
        System.Diagnostics.Process.Start("http://www.TalleZa.us/_ASPX/User_Sign_Up.aspx")
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        User_Name = TextBox1.Text
        Pass_Word = TextBox2.Text

        'Save User_Name and Pass_Word
        Dim RK As Microsoft.Win32.RegistryKey
        RK = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\TalleZa Software")
        RK.SetValue("U", User_Name)
        RK.SetValue("P", Pass_Word)
        RK.Close()

        button_clicked = True
        Me.Close() 'this will close form and the event above will take action after sub below

    End Sub

End Class
