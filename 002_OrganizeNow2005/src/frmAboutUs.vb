''' <summary>
''' Help > About Us: the product title and version.
''' </summary>
Public Class frmAboutUs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dialog is laid out in code here, with fixed bounds in a fixed 320 by 130 client area, so
    ''' moving or resizing a control means changing these numbers.
    ''' </summary>
    Friend WithEvents lblAbout As New Label
    Friend WithEvents btnOK As New Button

    Public Sub New()
        MyBase.New()
        ' The caption and the label both read Licensing.Product_Title, so one change to the
        ' assembly's title reaches both.
        Me.Text = "About " & Licensing.Product_Title
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(320, 130)
        lblAbout.SetBounds(12, 12, 296, 70)
        lblAbout.Text = Licensing.Product_Title & vbCrLf & "Version " & Application.ProductVersion
        btnOK.SetBounds(233, 92, 75, 26)
        btnOK.Text = "OK"
        ' Enter presses OK. Close on a form opened with Show also disposes it, which the About
        ' test checks after clicking OK.
        Me.AcceptButton = btnOK
        Me.Controls.Add(lblAbout)
        Me.Controls.Add(btnOK)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
