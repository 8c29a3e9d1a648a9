Imports System.Runtime.InteropServices
Imports TELRIRIA

''' <summary>
''' Same collection as the other UI tests, so these never run alongside them.
''' </summary>
<Collection("Ui")>
Public Class MailTests
    ''' <summary>
    ''' A fresh directory per test instance keeps each test's mails apart, which lets SavedMail
    ''' demand exactly one file.
    ''' </summary>
    Private ReadOnly Outbox As String = Path.Combine(Path.GetTempPath(), "outlook-" & Guid.NewGuid().ToString())

    Public Sub New()
        Db.Reset()
        ' Client 6's login and password are what the administrator's mails must carry; client 5,
        ' with login cli, owns the two students added next.
        Db.AddClient(5, "Alpha", oneShot:="Oui", max:=10, login:="cli", password:="pw")
        Db.AddClient(6, "Beta", login:="blogin", password:="bpass")
        ' Student 11 has a name and birth date while student 12 has blanks; the tests expect 11 to
        ' be reported as holding its token and 12 to be asked for a destination address.
        Db.Exec("INSERT INTO Students_Datas VALUES (5, 11, 'Jean', 'Durand', '1990-05-14', 'logJean01', 'pwJean01'), (5, 12, '', '', '', 'logLibre', 'pwLibre1')")
        ' Mails saved through Outlook go to this test's Outbox, which SavedMail reads.
        Environment.SetEnvironmentVariable("TELRIRIA_OUTLOOK_DIR", Outbox)
    End Sub

    ''' <summary>
    ''' The one mail Outlook saved.
    ''' </summary>
    Private Function SavedMail() As String
        ' Single throws when no mail or more than one was saved, so a missing or duplicated send
        ' fails the test.
        Return IO.File.ReadAllText(Directory.GetFiles(Outbox).Single())
    End Function

    Private Shared ReadOnly Property Settings As Global.TELRIRIA.My.MySettings
        Get
            Return Global.TELRIRIA.My.MySettings.Default
        End Get
    End Property

    Private Shared Function Hex(text As String) As String
        ' Percent-encodes every character as the hex of its UTF-16 code, so "ab" becomes "%61%62";
        ' there is no zero padding, so a character below 0x10 yields one digit.
        Return String.Concat(text.Select(Function(c) "%" & Conversion.Hex(AscW(c))))
    End Function

    ''' <summary>
    ''' Runs a session in a fresh start of the program on a machine without Outlook: the login
    ''' window finds none and shows the "Autre" menus.
    ''' </summary>
    Private Shared Sub WithoutOutlook(session As Action)
        ' Set before the new domain starts the program so that start finds no Outlook.
        Environment.SetEnvironmentVariable("TELRIRIA_NO_OUTLOOK", "1")
        ' A separate application domain gives the program fresh static state, so its startup runs
        ' again instead of reusing the values already set in the test domain.
        Dim program = AppDomain.CreateDomain("Without Outlook", Nothing, AppDomain.CurrentDomain.SetupInformation)
        ' RemoteSession is serializable so it can be copied into the other domain together with
        ' its Job delegate.
        Dim remote As New RemoteSession With {.Job = session}
        Try
            program.DoCallBack(AddressOf remote.Run)
        Finally
            ' Unloading in Finally discards that program state even on failure, and clearing the
            ' variable lets later tests find Outlook again.
            AppDomain.Unload(program)
            Environment.SetEnvironmentVariable("TELRIRIA_NO_OUTLOOK", Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' A session run in another application domain; what fails there comes back as text.
    ''' </summary>
    <Serializable>
    Private Class RemoteSession
        Public Job As Action

        Public Sub Run()
            Try
                Job()
            Catch failure As Exception
                ' Rewrapping as a plain Exception with the full text keeps the original message
                ' and stack trace readable once the failure crosses back into the test domain.
                Throw New Exception(failure.ToString())
            End Try
        End Sub
    End Class

    <Fact>
    Public Sub OutlookMailToClient()
        AsAdministrator(Sub()
                            Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "6")
                            Forms.Frm_GlobalAdmin.ViaOutlookToolStripMenuItem.PerformClick()
                        End Sub)
        Dim mail = SavedMail()
        ' The mail starts with its To and Subject headers; the address and the contact name come
        ' from client 6's row written by AddClient.
        Assert.StartsWith("To: client6@example.org" & vbCrLf & "Subject: Identifiants formation en-ligne 11.2.6.2", mail)
        ' Greeting, role, credentials, signature and the administrator's phone and email from
        ' Db.Reset must all appear.
        For Each part In {"Bonjour Contact 6,", "en qualité de CORSUR", "Identifiant : blogin", "Mot de passe : bpass", "l’équipe TELRIRIA TRAINING",
                          "Téléphone : 01 23 45 67 89", "Courriel : contact@telriria.example"}
            Assert.Contains(part, mail)
        Next
        ' A Cyrillic-script word must not appear, so only the French body is accepted.
        Assert.DoesNotContain("логин", mail)
    End Sub

    <Fact>
    Public Sub MissingTemplateRaisesOutlooksError()
        Dim template = Path.Combine(Application.StartupPath, "CoursurIDMail.oft")
        ' Moving the template away makes the Outlook call fail; Finally puts it back for the other
        ' tests.
        IO.File.Move(template, template & ".away")
        Try
            Dim raised = Assert.Throws(Of COMException)(
                Sub() AsAdministrator(Sub()
                                          Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "6")
                                          Forms.Frm_GlobalAdmin.ViaOutlookToolStripMenuItem.PerformClick()
                                      End Sub))
            ' The exact COM error code is expected to reach the test, rather than a message shown
            ' by the program.
            Assert.Equal(-2147287038, raised.ErrorCode)
        Finally
            IO.File.Move(template & ".away", template)
        End Try
    End Sub

    <Fact>
    Public Sub OutlookMailToStudentRecordsAddress()
        AsClient(Sub()
                     ' Student 11 carries a name, so sending to it is expected to report who uses
                     ' the token (Messages(1)) rather than ask for an address.
                     Check(Forms.Frm_admin.LstVw_Users, "11")
                     Forms.Frm_admin.OutlookToolStripMenuItem.PerformClick()
                     ' Unchecking 11 leaves only student 12 selected for the second send.
                     Forms.Frm_admin.LstVw_Users.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "11").Checked = False
                     Check(Forms.Frm_admin.LstVw_Users, "12")
                     Forms.Frm_admin.OutlookToolStripMenuItem.PerformClick()
                     ' Student 12 has no name, so a destination is asked for; it is then expected
                     ' in Stdnts_SentLogin.
                     Forms.Frm_DestEmail.TxtBx_DestEmail.Text = "libre@example.org"
                     Forms.Frm_DestEmail.Btn_Ok.PerformClick()
                 End Sub)
        Assert.Equal("Jeton est en utilisation par : Durand Jean", Ui.Messages(1))
        Assert.Equal("libre@example.org", Db.Rows("SELECT sent FROM Stdnts_SentLogin WHERE corsur_id=5 AND student_id=12")(0)(0))
        Dim mail = SavedMail()
        Assert.StartsWith("To: libre@example.org" & vbCrLf, mail)
        For Each part In {"en qualité de Stagiaire", "Identifiant : logLibre", "Mot de passe : pwLibre1", "Courriel : contact@telriria.example"}
            Assert.Contains(part, mail)
        Next
    End Sub

    <Fact>
    Public Sub MailtoToClientWithoutOutlook()
        Dim launched = Opened.Watch()
        WithoutOutlook(Sub() AsAdministrator(Sub()
                                                 ' In the fresh domain Outlook is not found, so
                                                 ' OutlookOK is 0 and the Autre menu shows.
                                                 Assert.Equal(0, GlobalVariables.OutlookOK)
                                                 Assert.True(Shown(Forms.Frm_GlobalAdmin.AutreToolStripMenuItem))
                                                 Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "6")
                                                 Forms.Frm_GlobalAdmin.AutreToolStripMenuItem.PerformClick()
                                             End Sub))
        Dim link = launched.Only()
        ' Only the address and the field values are percent-encoded; the subject and the fixed
        ' wording stay plain text.
        Assert.StartsWith("mailto:" & Hex("client6@example.org") & "?subject=Identifiants formation en-ligne 11.2.6.2&body=Bonjour " & Hex("Contact 6"), link)
        Assert.Contains("Identifiant : " & Hex("blogin"), link)
        Assert.Contains("Mot de passe : " & Hex("bpass"), link)
    End Sub

    <Fact>
    Public Sub MailtoToStudentWithoutOutlook()
        Dim launched = Opened.Watch()
        WithoutOutlook(Sub() AsClient(Sub()
                                          Assert.True(Shown(Forms.Frm_admin.AutreToolStripMenuItem))
                                          Check(Forms.Frm_admin.LstVw_Users, "12")
                                          Forms.Frm_admin.AutreToolStripMenuItem.PerformClick()
                                          Forms.Frm_DestEmail.TxtBx_DestEmail.Text = "libre@example.org"
                                          Forms.Frm_DestEmail.Btn_Ok.PerformClick()
                                          Assert.True(Forms.Frm_SendMailAutre.Visible)
                                      End Sub))
        ' The address is recorded on the mailto path as well.
        Assert.Equal("libre@example.org", Db.Rows("SELECT sent FROM Stdnts_SentLogin WHERE corsur_id=5 AND student_id=12")(0)(0))
        Dim link = launched.Only()
        Assert.StartsWith("mailto:" & Hex("libre@example.org") & "?subject=Identifiants formation en-ligne 11.2.6.2&body=", link)
        Assert.Contains("Identifiant : " & Hex("logLibre"), link)
        Assert.Contains("Mot de passe : " & Hex("pwLibre1"), link)
        Assert.Contains("Courriel : " & Hex("contact@telriria.example"), link)
    End Sub

    <Fact>
    Public Sub SmtpSettingsAreSaved()
        AsAdministrator(Sub()
                            Forms.Frm_GlobalAdmin.ConfigurationServeurSMTPToolStripMenuItem.PerformClick()
                            Forms.Frm_SMTP.TxtBx_Server.Text = "smtp.example.org"
                            Forms.Frm_SMTP.TxtBx_Port.Text = "587"
                            Forms.Frm_SMTP.TxtBx_User.Text = "envoi@example.org"
                            Forms.Frm_SMTP.TxtBx_Password.Text = "motdepasse"
                            Forms.Frm_SMTP.Bttn_Valider.PerformClick()
                            ' Reload re-reads the stored settings, so the check covers what was
                            ' saved rather than values still in memory.
                            Settings.Reload()
                            ' SMTPPort holds a number, so CStr turns it into text to compare with
                            ' what was typed.
                            Assert.Equal({"smtp.example.org", "587", "envoi@example.org", "motdepasse"},
                                         {Settings.SMTPServer, CStr(Settings.SMTPPort), Settings.UserEmail, Settings.EmailPassword})
                        End Sub)
    End Sub

    <Fact>
    Public Sub ClientSmtpSettingsRefuseNonNumericPort()
        AsClient(Sub()
                     Forms.Frm_admin.ConfigurationServeurSMTPToolStripMenuItem.PerformClick()
                     Forms.Frm_SMTP.TxtBx_Port.Text = "abc"
                     Forms.Frm_SMTP.Bttn_Valider.PerformClick()
                     ' A port that is not a number keeps the form open, and its message must be
                     ' the last one shown.
                     Assert.True(Forms.Frm_SMTP.Visible)
                 End Sub)
        Assert.Equal("Le port doit être un nombre.", Ui.Messages.Last())
    End Sub

    <Fact>
    Public Sub SmtpToClientFillsTheMail()
        AsAdministrator(Sub()
                            Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "6")
                            Forms.Frm_GlobalAdmin.ViaSMTPPrivéToolStripMenuItem.PerformClick()
                            Assert.Equal("client6@example.org", Forms.Frm_SendEmail.TxtBx_sTo.Text)
                            Assert.Contains("Identifiant : blogin", Forms.Frm_SendEmail.RTxtBx_PassCoursur.Text)
                        End Sub)
    End Sub

    <Fact>
    Public Sub SmtpToStudentRecordsAddressAndReportsFailedSend()
        AsClient(Sub()
                     ' Nothing is expected to accept mail on port 9 of the loopback address, so
                     ' the send fails; these values are set in memory on the shared Settings
                     ' object.
                     Settings.SMTPServer = "127.0.0.1"
                     Settings.SMTPPort = 9
                     Settings.UserEmail = "envoi@example.org"
                     Check(Forms.Frm_admin.LstVw_Users, "12")
                     Forms.Frm_admin.SMTPPrivéToolStripMenuItem.PerformClick()
                     ' Student 12's own password and the trainee role fill the body.
                     Assert.Contains("Mot de passe : pwLibre1", Forms.Frm_SendEmail.RTxtBx_PassCoursur.Text)
                     Assert.Contains("en qualité de Stagiaire", Forms.Frm_SendEmail.RTxtBx_PassCoursur.Text)
                     ' As in the Outlook mail, a Cyrillic-script word must not appear in the body.
                     Assert.DoesNotContain("кого", Forms.Frm_SendEmail.RTxtBx_PassCoursur.Text)
                     Forms.Frm_SendEmail.TxtBx_sTo.Text = "libre@example.org"
                     Forms.Frm_SendEmail.Btn_send.PerformClick()
                     ' After the failed send the form stays open for another try.
                     Assert.True(Forms.Frm_SendEmail.Visible)
                 End Sub)
        Assert.Equal("Votre message n'a pas pu être envoyé. Veuillez réessayer.", Ui.Messages.Last())
        ' The address is recorded even though the send failed.
        Assert.Equal("libre@example.org", Db.Rows("SELECT sent FROM Stdnts_SentLogin WHERE corsur_id=5 AND student_id=12")(0)(0))
    End Sub
End Class
