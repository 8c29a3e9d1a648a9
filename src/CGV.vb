''' <summary>
''' Shows a terms document in an embedded browser when loaded. Accepting opens the account-creation
''' form and declining returns to the login form; either way this form then closes.
''' </summary>
Public Class CGV

    Private Sub btn_cgv_accept_Click(sender As System.Object, e As System.EventArgs) Handles btn_cgv_accept.Click
        Frm_CreateAcc.Show()
        Me.Close()
    End Sub

    Private Sub btn_cgv_decline_Click(sender As System.Object, e As System.EventArgs) Handles btn_cgv_decline.Click
        Frm_Login.Show()
        Me.Close()
    End Sub

    Private Sub CGV_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate("http://cgv.example/DOC/CGV%20TELRIRIA.pdf")
    End Sub
End Class
