' Records which address the login details for the current client and student pair were sent to,
' then sends the message. It sends either over SMTP using the stored settings or by handing a
' mailto link to the default mail program. The send button drives this: it updates or inserts the
' Stdnts_SentLogin row, refreshes the admin form's list, then branches on SendType. Both sending
' paths take the subject and body from the same two text boxes. A separate routine moves an
' Outlook item into the Inbox, saves it, shows it, and releases the COM objects it touched.
Imports Microsoft.Office.Interop.Outlook
Imports System.Net.Mail
Imports System.Data
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports Devart.Data.MySql

Public Class Frm_SendEmail

  Public Sub CreateItemBasedOnTemplate(ByVal Application As Microsoft.Office.Interop.Outlook.Application)

    Dim mail As Microsoft.Office.Interop.Outlook.MailItem = Nothing

    Try

      ns = Application.GetNamespace("MAPI")
      containerFolder = ns.GetDefaultFolder(OlDefaultFolders.olFolderInbox)
      ' Move returns the moved item, which is cast to a MailItem so it can be saved and displayed.
      mail = CType(item.Move(containerFolder), MailItem)

      mail.Save()
      mail.Display()

    Catch eX As System.Runtime.InteropServices.COMException

      ' Only this one COM error code gets the template-not-found title; every other COM error gets
      ' the generic one, and non-COM exceptions are not caught here.
      If eX.ErrorCode = -2147287038 Then

        MessageBox.Show(eX.Message, "Can't find the template...")

      Else

        MessageBox.Show(eX.Message, "An error was occurred when creating a new item from template...")

      End If


    Finally

      ' Release happens in Finally so the COM objects are freed on errors too; objects that are
      ' not COM objects have nothing to release.
      If Not IsNothing(mail) AndAlso Runtime.InteropServices.Marshal.IsComObject(mail) Then
        Runtime.InteropServices.Marshal.ReleaseComObject(mail)
      End If

      If Not IsNothing(item) AndAlso Runtime.InteropServices.Marshal.IsComObject(item) Then
        Runtime.InteropServices.Marshal.ReleaseComObject(item)
      End If

      If Not IsNothing(containerFolder) AndAlso Runtime.InteropServices.Marshal.IsComObject(containerFolder) Then
        Runtime.InteropServices.Marshal.ReleaseComObject(containerFolder)
      End If

      If Not IsNothing(ns) AndAlso Runtime.InteropServices.Marshal.IsComObject(ns) Then
        Runtime.InteropServices.Marshal.ReleaseComObject(ns)
      End If

    End Try

  End Sub
  Private Shared Function customCertValidation(ByVal sender As Object, _
    ByVal cert As X509Certificate, _
    ByVal chain As X509Chain, _
    ByVal errors As SslPolicyErrors) As Boolean

    ' Accepts the server certificate only when the TLS check reported no policy errors; any chain,
    ' name or missing-certificate error rejects it.
    Return errors = SslPolicyErrors.None

  End Function

  Private Sub Btn_send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_send.Click

    MySqlConnection1.Open()
    Dim txt As String = "SELECT * from Stdnts_SentLogin where corsur_id=:corsur_id and 	student_id=:student_id"
    Dim adapter As New MySqlDataAdapter()
    Dim command As New MySqlCommand()
    Dim dtb As New DataTable()

    command.CommandText = txt
    command.Connection = MySqlConnection1
    command.Parameters.AddWithValue("corsur_id", Client_ID)
    command.Parameters.AddWithValue("student_id", Student_ID)
    adapter.SelectCommand = command
    ' Filling the table only decides whether a row already exists for the pair; a count above zero
    ' selects the update, otherwise the insert.
    adapter.Fill(dtb)

    Dim reader As MySqlDataReader = command.ExecuteReader()
    reader.Read()
    reader.Close()


    If dtb.Rows.Count > 0 Then

      Dim mysql1 = "UPDATE Stdnts_SentLogin SET sent=:sent where corsur_id=:corsur_id and 	student_id=:student_id"
      command.CommandText = mysql1
      command.Connection = MySqlConnection1
      ' The same command object is reused, so the corsur_id and student_id parameters added
      ' earlier still bind here; only sent is new.
      command.Parameters.AddWithValue("sent", TxtBx_sTo.Text)
      command.ExecuteNonQuery()
    Else
      Dim mysql2 As String = "Insert Stdnts_SentLogin (corsur_id, student_id, sent) VALUES (:corsur_id, :student_id, :sent)"
      command.Connection = MySqlConnection1
      command.CommandText = mysql2
      command.Parameters.AddWithValue("sent", TxtBx_sTo.Text)
      command.ExecuteNonQuery()
    End If
    ' The list refresh runs after the write and before sending, so the record is stored even if
    ' delivery later fails.
    Frm_admin.LoadPeople()
    MySqlConnection1.Close()

    ' A SendType other than these two values stores the record but sends nothing.
    If SendType = "SMTP" Then
      SMTPEmail()
    End If

    If SendType = "MailTO" Then
      If Not MailToEmail(TxtBx_sTo.Text()) Then MsgBox("Votre message n'a pas pu être envoyé. Veuillez réessayer.", MsgBoxStyle.Critical)
    End If

  End Sub

  Private Sub SMTPEmail()

    Dim mailmsg As New MailMessage

    Dim client As New SmtpClient(My.Settings.SMTPServer)
    client.Port = My.Settings.SMTPPort
    client.EnableSsl = True
    client.Credentials = New System.Net.NetworkCredential(My.Settings.UserEmail, My.Settings.EmailPassword)


    mailmsg.From = New MailAddress(My.Settings.UserEmail)
    mailmsg.To.Add(New MailAddress(TxtBx_sTo.Text))
    mailmsg.Body = RTxtBx_PassCoursur.Text
    mailmsg.Subject = TxtBx_Object.Text

    ' The callback is set on ServicePointManager, so it applies to every later connection in the
    ' process, not just this client.
    System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf customCertValidation

    Try

      client.Send(mailmsg)
      ' The form closes only after Send returns without an exception; on failure it stays open so
      ' the user can retry.
      Close()
      MsgBox("Votre message à bien été envoyé. Merci!", MsgBoxStyle.Information)

    Catch e As System.Exception

      MsgBox("Votre message n'a pas pu être envoyé. Veuillez réessayer.", MsgBoxStyle.Critical)

    End Try
  End Sub

  Public Function MailToEmail(ByVal EmailAddress As String) As Boolean

    Dim bFunctionIsOk As Boolean = True
    Dim sAddressToUse As String

    sAddressToUse = EmailAddress

    If LCase(Strings.Left(sAddressToUse, 7)) <> "mailto:" Then

      sAddressToUse = "mailto:" & sAddressToUse

    End If

    If TxtBx_Object.Text <> "" Then
      sAddressToUse = sAddressToUse & "?subject=" & Uri.EscapeDataString(TxtBx_Object.Text)
    End If

    If RTxtBx_PassCoursur.Text <> "" Then
      sAddressToUse = sAddressToUse & IIf(TxtBx_Object.Text = "", "?", "&") & "body=" & Uri.EscapeDataString(RTxtBx_PassCoursur.Text)
    End If

    Try

      ' A failure to start the mail program returns False instead of raising; the caller reports it.
      OpenWithDefault(sAddressToUse)

    Catch

      bFunctionIsOk = False

    End Try

    Return bFunctionIsOk

  End Function

End Class
