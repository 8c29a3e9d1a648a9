Imports TELRIRIA

<Collection("Ui")>
Public Class ClientTests
    ''' <summary>
    ''' Client 5 (max 10) owns students 11 and 12, while student 13 belongs to client 6. Only
    ''' student 11 has a score of 15 dated 2026-11-20, a start date and a sent-login address.
    ''' </summary>
    Public Sub New()
        Db.Reset()
        Db.AddClient(5, "Alpha", oneShot:="Oui", max:=10, login:="cli", password:="pw")
        Db.Exec("INSERT INTO Students_Datas VALUES (5, 11, 'Jean', 'Durand', '1990-05-14', 'logJean01', 'pwJean01'), (5, 12, '', '', '', 'logLibre', 'pwLibre1'), (6, 13, '', '', '', 'autreCli', 'autrePw1')")
        Db.Exec("INSERT INTO Stdnts_progress VALUES (5, 11, 'TCA', 100, 15, '2026-11-20')")
        Db.Exec("INSERT INTO Stdnts_videotime VALUES (5, 11, '02/11/2026')")
        Db.Exec("INSERT INTO Stdnts_SentLogin VALUES (5, 11, 'jean@example.org')")
    End Sub

    ''' <summary>
    ''' Returns Nothing when no student row has this id; a duplicate id makes SingleOrDefault throw.
    ''' </summary>
    Private Shared Function Student(id As String) As ListViewItem
        Return Forms.Frm_admin.LstVw_Users.Items.Cast(Of ListViewItem).SingleOrDefault(Function(i) i.Text = id)
    End Function

    <Fact>
    Public Sub StudentListShowsScoresAndSentLogins()
        AsClient(Sub()
                     ' Only client 5's students, 11 and 12, are listed; student 13 of client 6 is
                     ' filtered out.
                     Assert.Equal({"11", "12"}, Forms.Frm_admin.LstVw_Users.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
                     ' The progress date 2026-11-20 is shown as 20/11/2026, and the score appears
                     ' as 15.
                     Assert.Equal({"11", "Durand", "Jean", "1990-05-14", "logJean01", "pwJean01", "15", "20/11/2026", "jean@example.org"},
                                  Student("11").SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
                     ' Without a sent-login row, column 8 is empty.
                     Assert.Equal("", Student("12").SubItems(8).Text)
                     ' The add-students choice offers 8 entries: max 10 minus the 2 existing
                     ' students.
                     Assert.Equal(8, Forms.Frm_admin.CmbBx_AddStdnt.Items.Count)
                 End Sub)
    End Sub

    <Fact>
    Public Sub AddStudentsSpendsTokens()
        AsClient(Sub()
                     ' Adding 3 of the 8 grows the list to 5 students, shrinks the choice to 10 −
                     ' 5 = 5 entries and sets rest to 5.
                     Forms.Frm_admin.CmbBx_AddStdnt.Text = "3"
                     Forms.Frm_admin.Bttn_AddStdnt.PerformClick()
                     Assert.Equal(5, Forms.Frm_admin.LstVw_Users.Items.Count)
                     Assert.Equal(5, Forms.Frm_admin.CmbBx_AddStdnt.Items.Count)
                     Assert.Equal(ConnectionState.Closed, Forms.Frm_admin.MySqlConnection1.State)
                 End Sub)
        Assert.Equal(5, Db.Rows("SELECT rest FROM Client_login WHERE corsur_id=5")(0)(0))
        ' The new students get ids above 13, the highest seeded id.
        Dim added = Db.Rows("SELECT stdnt_login, stdnt_password FROM Students_Datas WHERE student_id > 13")
        Assert.Equal(3, added.Count)
        ' Logins and passwords, old and new taken together, must all be distinct.
        Dim all = Db.Rows("SELECT stdnt_login FROM Students_Datas UNION ALL SELECT stdnt_password FROM Students_Datas").Cast(Of DataRow).Select(Function(r) r(0))
        Assert.Equal(all.Count, all.Distinct().Count)
        Assert.Contains("Les jetons ont été rajoutés!", Ui.Messages)
    End Sub

    <Fact>
    Public Sub AdpClientGetsTokensAdded()
        ' For a company named 'ADP UO/ENTITE : …' with an empty one_shot, the two students are
        ' still added, but rest stays at 1000.
        Db.Exec("UPDATE Client_login SET compagny='ADP UO/ENTITE : Alpha', one_shot='', rest=1000 WHERE corsur_id=5")
        AsClient(Sub()
                     Forms.Frm_admin.CmbBx_AddStdnt.Text = "2"
                     Forms.Frm_admin.Bttn_AddStdnt.PerformClick()
                     Assert.Equal(4, Forms.Frm_admin.LstVw_Users.Items.Count)
                 End Sub)
        Assert.Equal(1000, Db.Rows("SELECT rest FROM Client_login WHERE corsur_id=5")(0)(0))
    End Sub

    <Fact>
    Public Sub AttestationForPassedStudentSavesAndPrints()
        Dim file = Path.Combine(Path.GetTempPath(), "attestation-" & Guid.NewGuid().ToString() & ".jpg")
        AsClient(Sub()
                     Check(Forms.Frm_admin.LstVw_Users, "11")
                     Forms.Frm_admin.AttestationDeToolStripMenuItem.PerformClick()
                     ' Pending window messages are processed before the attestation labels are
                     ' read.
                     Application.DoEvents()
                     Dim f = Forms.Frm_Attest
                     ' The birth date is reformatted to 14/05/1990. The period runs from the
                     ' video-time date 02/11/2026 to the progress date 20/11/2026, and the score
                     ' is shown out of 20.
                     Assert.Equal({"Durand", "Jean", "14/05/1990", "Du 02/11/2026 à 20/11/2026 en E-LEARNING A DISTANCE", "15 / 20", "20/11/2026"},
                                  {f.Lbl_Nom.Text, f.Lbl_prenom.Text, f.Lbl_birthdate.Text, f.lbl_date.Text, f.lbl_note.Text, f.Lbl_fait.Text})
                     f.SaveToolStripMenuItem.PerformClick()
                     f.ImprimerToolStripMenuItem.PerformClick()
                 End Sub, file, DialogResult.OK)
        Assert.Equal({1}, Ui.Previews)
        ' Opening the saved file as a Bitmap throws unless it holds an image, and Using releases
        ' the file afterwards.
        Using picture As New Bitmap(file)
            Assert.True(Pictures.Ink(picture) > 2000)
        End Using
    End Sub

    <Fact>
    Public Sub NoAttestationBelowTwelve()
        ' A score of 11 is refused, and student 12, who has no progress row, gets the same
        ' message. The attestation form never opens.
        Db.Exec("UPDATE Stdnts_progress SET score=11")
        AsClient(Sub()
                     Check(Forms.Frm_admin.LstVw_Users, "11")
                     Forms.Frm_admin.AttestationDeToolStripMenuItem.PerformClick()
                     Student("11").Checked = False
                     Check(Forms.Frm_admin.LstVw_Users, "12")
                     Forms.Frm_admin.AttestationDeToolStripMenuItem.PerformClick()
                     Assert.False(Forms.Frm_Attest.Visible)
                 End Sub)
        Assert.Equal({"Stagiaire n'a pas passé l'attéstation", "Stagiaire n'a pas passé l'attéstation"}, Ui.Messages.Skip(1))
    End Sub

    <Fact>
    Public Sub OwnInvoicesOnly()
        Db.AddClient(6, "Beta")
        ' Invoices 1 and 3 belong to client 5, and invoice 2 belongs to client 6.
        Db.Exec("INSERT INTO Facture_Admin (globaladmin_id, corsur_id, facture_id, compagny, total_price, generation_date) VALUES " &
                "(2, 5, 1, 'Alpha', '100', '2026-01-05'), (2, 6, 2, 'Beta', '40', '2026-02-02'), (2, 5, 3, 'Alpha', '30', '2026-03-03')")
        AsClient(Sub()
                     Forms.Frm_admin.FacturesToolStripMenuItem.PerformClick()
                     ' Column 2 holds the invoice number, so client 5 sees only its own invoices,
                     ' 3 before 1.
                     Assert.Equal({"3", "1"}, Forms.Frm_Factures.LstVw_factures.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
                 End Sub)
    End Sub

    <Fact>
    Public Sub OrderTokensInvoicesThem()
        ' Client 5's price is 2,5, and the highest invoice number so far is 7, which belongs to
        ' client 6.
        Db.Exec("INSERT INTO Client_Price VALUES (2, 5, 'Alpha', '2,5', '2026-06-01')")
        Db.Exec("INSERT INTO Facture_Admin (globaladmin_id, corsur_id, facture_id, compagny, total_price, generation_date) VALUES (2, 6, 7, 'Beta', '40', '2026-02-02')")
        AsClient(Sub()
                     Forms.Frm_admin.RééditionJetonsToolStripMenuItem.PerformClick()
                     ' Clicking with the box empty asks for a number (Messages(1)). Entering 5
                     ' then bills 5 × 2,5 = 12,5.
                     Forms.Frm_AddJet.Bttn_AddJet.PerformClick()
                     Forms.Frm_AddJet.TxtBx_AddJet.Text = "5"
                     Forms.Frm_AddJet.Bttn_AddJet.PerformClick()
                     Assert.True(Forms.Frm_Facture.Visible)
                     Assert.Equal("12,5", Forms.Frm_Facture.lbl_total.Text)
                 End Sub)
        Assert.StartsWith("Veuillez entrer le nombre de jetons", Ui.Messages(1))
        ' The order becomes invoice 8, one above 7, for 5 tokens. Max rises from 10 to 15 and
        ' validation is emptied.
        Assert.Equal({8, 5}, Db.Rows("SELECT facture_id, jeton FROM Client_Jet WHERE corsur_id=5")(0).ItemArray)
        Assert.Equal({15, ""}, Db.Rows("SELECT max, validation FROM Client_login WHERE corsur_id=5")(0).ItemArray)
    End Sub

    <Fact>
    Public Sub ChangeOwnPassword()
        AsClient(Sub()
                     Forms.Frm_admin.ChangerLeMotDePasseToolStripMenuItem.PerformClick()
                     ' The client changes its own login password; the new one is stored in
                     ' Client_login and the client is sent back to Frm_Login.
                     Forms.Frm_ChangePass.txtbx_ChngLogin.Text = "cli"
                     Forms.Frm_ChangePass.txtbx_ChngPass.Text = "pw"
                     Forms.Frm_ChangePass.txtbx_ChngNewPass.Text = "pw2"
                     Forms.Frm_ChangePass.Btn_ChngPass.PerformClick()
                     Assert.True(Forms.Frm_Login.Visible)
                 End Sub, DialogResult.Yes, DialogResult.OK, DialogResult.OK, DialogResult.No)
        Assert.Equal("pw2", Db.Rows("SELECT password FROM Client_login WHERE corsur_id=5")(0)(0))
    End Sub

    <Fact>
    Public Sub OwnDetailsSavedAsModificationRequest()
        AsClient(Sub()
                     Forms.Frm_admin.LesInformationsDeBaseToolStripMenuItem.PerformClick()
                     Dim f = Forms.Frm_SelfInfo
                     ' The form is filled from Client_login with the company, the city and the
                     ' mail.
                     Assert.Equal({"Alpha", "Lyon", "client5@example.org"}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox7.Text})
                     ' A changed city is stored at once, but the record is marked unvalidated with
                     ' a modification request, and the client returns to Frm_Login.
                     f.TextBox2.Text = "Marseille"
                     Ui.Activate(f)
                     f.btn_edit.PerformClick()
                     Assert.True(Forms.Frm_Login.Visible)
                 End Sub, DialogResult.OK, DialogResult.OK, DialogResult.No)
        Assert.Equal({"Marseille", "", "Oui"}, Db.Rows("SELECT ville, validation, modif_request FROM Client_login WHERE corsur_id=5")(0).ItemArray)
    End Sub

    <Fact>
    Public Sub StudentListToCsv()
        Dim file = Path.Combine(Path.GetTempPath(), "stagiaires-" & Guid.NewGuid().ToString() & ".csv")
        ' Student 11's CSV line holds the same nine values as its list row, separated by commas.
        AsClient(Sub() Forms.Frm_admin.SauvegarderEnFormatCsvToolStripMenuItem.PerformClick(), file)
        Assert.Contains("11,Durand,Jean,1990-05-14,logJean01,pwJean01,15,20/11/2026,jean@example.org", IO.File.ReadAllLines(file))
    End Sub

    <Fact>
    Public Sub HotLineOpensEmptyMail()
        Dim launched = Opened.Watch()
        AsClient(Sub()
                     Forms.Frm_admin.HotLineALLEDORToolStripMenuItem.PerformClick()
                     ' Hotline mode shows the free-text box, hides the credentials box and starts
                     ' with both fields empty.
                     Assert.True(Forms.Frm_SendEmail.RTxtBx_HotLine.Visible)
                     Assert.False(Forms.Frm_SendEmail.RTxtBx_PassCoursur.Visible)
                     Assert.Equal("", Forms.Frm_SendEmail.RTxtBx_HotLine.Text & Forms.Frm_SendEmail.TxtBx_sTo.Text)
                     ' SendType "MailTO" sends through a mailto link instead of SMTP.
                     GlobalVariables.SendType = "MailTO"
                     Forms.Frm_SendEmail.TxtBx_sTo.Text = "support@example.org"
                     Forms.Frm_SendEmail.TxtBx_Object.Text = "Question & devis"
                     Forms.Frm_SendEmail.Btn_send.PerformClick()
                 End Sub)
        ' In the link, the subject is percent-encoded: each space becomes %20 and the & becomes
        ' %26, so the & cannot end the subject parameter early.
        Assert.StartsWith("mailto:support@example.org?subject=Question%20%26%20devis&body=", launched.Only())
    End Sub

    <Fact>
    Public Sub DisconnectReturnsToLogin()
        AsClient(Sub()
                     ' Disconnecting hides the client form and shows Frm_Login again.
                     Forms.Frm_admin.SeDeconnecterToolStripMenuItem.PerformClick()
                     Assert.False(Forms.Frm_admin.Visible)
                     Assert.True(Forms.Frm_Login.Visible)
                 End Sub, DialogResult.No)
    End Sub
End Class
