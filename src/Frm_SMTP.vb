''' <summary>
''' Loads the SMTP server, port, user and password from My.Settings into the text boxes and saves
''' the edited values back on validation. The port must parse as an Integer; otherwise a message is
''' shown, nothing is saved and the form stays open. Cancel closes the form without saving.
''' </summary>
Public Class Frm_SMTP

    Private Sub Frm_SMTP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtBx_Server.Text = My.Settings.SMTPServer
        TxtBx_Port.Text = My.Settings.SMTPPort.ToString
        TxtBx_User.Text = My.Settings.UserEmail
        TxtBx_Password.Text = My.Settings.EmailPassword
    End Sub

    Private Sub Bttn_Cancel_Click(sender As Object, e As EventArgs) Handles Bttn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Bttn_Valider_Click(sender As Object, e As EventArgs) Handles Bttn_Valider.Click
        Dim Port As Integer

        If Integer.TryParse(TxtBx_Port.Text, Port) Then
            My.Settings.SMTPServer = TxtBx_Server.Text
            My.Settings.SMTPPort = Port
            My.Settings.UserEmail = TxtBx_User.Text
            My.Settings.EmailPassword = TxtBx_Password.Text
            My.Settings.Save()
            Me.Close()
        Else
            MessageBox.Show("Le port doit être un nombre.")
        End If
    End Sub
End Class
