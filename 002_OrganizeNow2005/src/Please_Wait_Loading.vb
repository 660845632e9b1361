Public Class Please_Wait_Loading

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim Still_Loading As Boolean = True
    Private Sub Please_Wait_Loading_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Still_Loading Then End
    End Sub
    Dim Clicker As Integer = 0
    Dim T As New Threading.Thread(AddressOf Wait)
    Friend Sub Start()
        T.Start()
    End Sub
    Friend Sub Close_Please()
        T.Abort()
        Still_Loading = False
        Me.Close()
    End Sub
    Friend Sub Wait()
        Do Until Still_Loading = False
            Clicker = Clicker + 1
            If Clicker > 7 Then Clicker = 1
            ' The label belongs to the form's thread, so it is changed there.
            Me.BeginInvoke(New MethodInvoker(AddressOf Show_Clicker))
            Application.DoEvents()
            Threading.Thread.Sleep(750)
        Loop
    End Sub
    Private Sub Show_Clicker()
        Label1.Text = "Loading"
        For X As Integer = 1 To Clicker
            Label1.Text = Label1.Text & " ."
        Next
        Label1.Update()
        Label1.Refresh()
        Me.Update()
        Me.Refresh()
    End Sub

End Class
