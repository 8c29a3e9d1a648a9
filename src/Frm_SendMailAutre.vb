Imports Devart.Data.MySql

Public Class Frm_SendMailAutre

    ''' <summary>
    ''' Sends the credentials of the student Student_ID to the address recorded for him, through
    ''' the default mail program.
    ''' </summary>
    Private Sub Frm_SendMailAutre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cmd As New MySqlCommand
        Dim adp As New MySqlDataAdapter
        Dim dt As New DataTable

        ' The :name parameter form is what this command layer expects, and it is rewritten to
        ' @name before the query runs. The value is always administrator 2 (globaladmin_id_const),
        ' whoever is logged in.
        cmd.CommandText = "SELECT * from ADMINISTRATEUR where globaladmin_id=:globaladmin_id"
        cmd.Connection = MySqlConnection1
        cmd.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
        adp.SelectCommand = cmd
        ' Fill opens the connection only if it is closed, then closes it again afterwards.
        adp.Fill(dt)

        ' Student_ID is compared with each row's first column. With no match, the body and the
        ' label stay as they were; each match rebuilds the body from scratch and opens another
        ' mail.
        For Each Stdnt As ListViewItem In Frm_admin.LstVw_Users.Items
            If Stdnt.Text = Student_ID.ToString Then
                ' The body is built for a mailto link, with line breaks written as %0D%0A and
                ' leading spaces as %20. Every value taken from the list or the database goes
                ' through StrToHex first.
                Frm_admin.body = "Bonjour " & Frm_admin.StrToHex(Stdnt.SubItems(1).Text & " " & Stdnt.SubItems(2).Text) & ",%0D%0A%0D%0A%0D%0A"
                Frm_admin.body += "Veuillez trouver ci-dessous vos identifiants de connexion afin d'accéder à notre service de formation en ligne%0D%0A"
                Frm_admin.body += "Merci de lancer l'application E LEARNING  et de vous connecter en qualité de Stagiaire.%0D%0A%0D%0A"
                Frm_admin.body += "%20%20%20%20%20Identifiant : " & Frm_admin.StrToHex(Stdnt.SubItems(4).Text) & "%0D%0A"
                Frm_admin.body += "%20%20%20%20%20Mot de passe : " & Frm_admin.StrToHex(Stdnt.SubItems(5).Text) & "%0D%0A%0D%0A"
                ' dt.Rows(0) fails if the administrator row is missing. Columns 5, 10 and 9 supply
                ' the team name, the support line and the mail line.
                Frm_admin.body += "Cordialement, l’équipe " & Frm_admin.StrToHex(dt.Rows(0)(5).ToString) & "%0D%0A"
                Frm_admin.body += "Support d'" & Frm_admin.StrToHex(dt.Rows(0)(5).ToString) & " : " & Frm_admin.StrToHex(dt.Rows(0)(10).ToString) & "%0D%0A"
                Frm_admin.body += "Courriel : " & Frm_admin.StrToHex(dt.Rows(0)(9).ToString)
                ' Column 8 holds the recipient address, and the label shows it without encoding.
                Frm_admin.MailTo(Frm_admin.StrToHex(Stdnt.SubItems(8).Text))
                Lbl_Sent.Text = "Le message pour " & Stdnt.SubItems(8).Text & " est ouvert dans votre messagerie."
            End If
        Next
    End Sub

    Private Sub Btn_Ok_Click(sender As Object, e As EventArgs) Handles Btn_Ok.Click
        Me.Close()
    End Sub
End Class
