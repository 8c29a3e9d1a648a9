Imports TELRIRIA

<Collection("Ui")>
Public Class AdminTests
    ''' <summary>
    ''' Every test starts from the same two clients, 5 and 6. StandartPrice is reset to 0 because it
    ''' is a shared module field that BasePriceRefusesNonNumbers sets to 8.5.
    ''' </summary>
    Public Sub New()
        Db.Reset()
        Db.AddClient(5, "Alpha", login:="alogin", password:="apass")
        Db.AddClient(6, "Beta", oneShot:="Oui", max:=20)
        GlobalVariables.StandartPrice = 0
    End Sub

    ''' <summary>
    ''' Returns Nothing when no row has this id, which lets Assert.Null check a removal. A duplicate
    ''' id makes SingleOrDefault throw.
    ''' </summary>
    Private Shared Function Row(id As String) As ListViewItem
        Return Forms.Frm_GlobalAdmin.LstVw_Coursurs.Items.Cast(Of ListViewItem).SingleOrDefault(Function(i) i.Text = id)
    End Function

    <Fact>
    Public Sub AddClientGeneratesCredentialsPriceAndMail()
        Dim mail As String = Nothing
        ' Prices are kept as text with a decimal comma. The same text "12,5" is expected to be
        ' copied unchanged into the new client's Client_Price row.
        Db.Exec("UPDATE Start_Price SET prix_base='12,5'")
        AsAdministrator(Sub()
                            Forms.Frm_GlobalAdmin.AjouterUnClientToolStripMenuItem.PerformClick()
                            ' Alongside the seeded clients 5 and 6, the new client appears as 7.
                            Assert.NotNull(Row("7"))
                            mail = Forms.Frm_SendEmail.RTxtBx_PassCoursur.Text
                        End Sub)
        Dim client = Db.Rows("SELECT * FROM Client_login WHERE corsur_id=7")(0)
        ' The owner is globaladmin_id_const (2), and the generated login and password are each 8
        ' to 10 characters long.
        Assert.Equal(2, client("globaladmin_id"))
        Assert.InRange(CStr(client("login")).Length, 8, 10)
        Assert.InRange(CStr(client("password")).Length, 8, 10)
        Assert.Equal("12,5", Db.Rows("SELECT price FROM Client_Price WHERE corsur_id=7")(0)(0))
        ' The mail shown on Frm_SendEmail must carry exactly the login and password stored in
        ' Client_login, followed by the team and contact lines.
        Assert.Contains("Identifiant : " & client("login"), mail)
        Assert.Contains("Mot de passe : " & client("password"), mail)
        Assert.Contains("l’équipe TELRIRIA TRAINING", mail)
        Assert.Contains("Courriel : contact@telriria.example", mail)
    End Sub

    <Fact>
    Public Sub DeleteMovesClientOut()
        AsAdministrator(Sub()
                            Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "5")
                            Forms.Frm_GlobalAdmin.SupprimerUnClientToolStripMenuItem.PerformClick()
                            Assert.Null(Row("5"))
                        End Sub)
        ' Deleting keeps the rows. Client_login and Client_Price are reassigned to globaladmin_id
        ' 2404 and the credentials are emptied, while client 5 disappears from the list.
        Dim client = Db.Rows("SELECT globaladmin_id, login, password FROM Client_login WHERE corsur_id=5")(0)
        Assert.Equal({2404, "", ""}, client.ItemArray)
        Assert.Equal(2404, Db.Rows("SELECT globaladmin_id FROM Client_Price WHERE corsur_id=5")(0)(0))
        ' Messages(1) is the second message shown during the action.
        Assert.Equal("Record is Successfully Deleted", Ui.Messages(1))
    End Sub

    <Fact>
    Public Sub ValidateClearsModificationRequest()
        ' This sets up a pending modification request, the state that
        ' ClientTests.OwnDetailsSavedAsModificationRequest produces. Validating shows "Oui" in
        ' column 13 and stores validation 'Oui' with an empty modif_request.
        Db.Exec("UPDATE Client_login SET validation='', modif_request='Oui' WHERE corsur_id=5")
        AsAdministrator(Sub()
                            Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "5")
                            Forms.Frm_GlobalAdmin.ValidationDuStatutToolStripMenuItem.PerformClick()
                            Assert.Equal("Oui", Row("5").SubItems(13).Text)
                        End Sub)
        Assert.Equal({"Oui", ""}, Db.Rows("SELECT validation, modif_request FROM Client_login WHERE corsur_id=5")(0).ItemArray)
    End Sub

    <Fact>
    Public Sub GeneratePasswordRenewsCredentials()
        AsAdministrator(Sub()
                            Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "5")
                            Forms.Frm_GlobalAdmin.GénérerMotDePasseToolStripMenuItem.PerformClick()
                        End Sub)
        Dim client = Db.Rows("SELECT login, password FROM Client_login WHERE corsur_id=5")(0)
        Assert.NotEqual("alogin", client("login"))
        Assert.NotEqual("apass", client("password"))
        ' The count is still two rows, so the credentials are rewritten in place rather than added
        ' as another client row.
        Assert.Equal(2, Db.Rows("SELECT * FROM Client_login").Count)
    End Sub

    <Fact>
    Public Sub PrepaidValidationInvoicesTokensOnce()
        ' Client 6 has max 20 and price 12,5, so validating its prepaid contract creates invoice 1
        ' for 20 × 12,5 = 250.
        Db.Exec("UPDATE Client_Price SET price='12,5' WHERE corsur_id=6")
        AsAdministrator(Sub()
                            Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "6")
                            Forms.Frm_GlobalAdmin.ValidationDeContratPrépayéToolStripMenuItem.PerformClick()
                            ' Validating the same client a second time must not add another
                            ' invoice, so the row count below stays at 1.
                            Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "6")
                            Forms.Frm_GlobalAdmin.ValidationDeContratPrépayéToolStripMenuItem.PerformClick()
                            ' The connection must be back to Closed between menu actions.
                            Assert.Equal(ConnectionState.Closed, Forms.Frm_GlobalAdmin.MySqlConnection1.State)
                            ' Validating client 5 sets its one_shot to 'Oui' and produces an
                            ' invoice total of "0".
                            Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "5")
                            Forms.Frm_GlobalAdmin.ValidationDeContratPrépayéToolStripMenuItem.PerformClick()
                        End Sub)
        Assert.Equal({1, "250"}, Db.Rows("SELECT facture_id, total_price FROM Facture_Admin WHERE corsur_id=6")(0).ItemArray)
        Assert.Equal(1, Db.Rows("SELECT * FROM Facture_Admin WHERE corsur_id=6").Count)
        Assert.Equal("Oui", Db.Rows("SELECT one_shot FROM Client_login WHERE corsur_id=5")(0)(0))
        Assert.Equal("0", Db.Rows("SELECT total_price FROM Facture_Admin WHERE corsur_id=5")(0)(0))
    End Sub

    <Fact>
    Public Sub OrderForRedClientInvoicesUsedTokens()
        ' Client 5's invoice day is today and its price is 2,5. Three students have been sent
        ' logins, one token is already billed in Client_Jet, and the highest invoice number so far
        ' is 4, which belongs to client 6.
        Db.Exec("INSERT INTO Client_InvoiceDay VALUES (2, 5, 'Alpha', @p0)", Date.Today.Day)
        Db.Exec("INSERT INTO Client_Price VALUES (2, 5, 'Alpha', '2,5', @p0)", Date.Today)
        Db.Exec("INSERT INTO Stdnts_SentLogin VALUES (5, 1, 'a@x.org'), (5, 2, 'b@x.org'), (5, 3, 'c@x.org')")
        Db.Exec("INSERT INTO Client_Jet VALUES (2, 5, 1, 'Alpha', 1, '2026-01-01')")
        Db.Exec("INSERT INTO Facture_Admin (globaladmin_id, corsur_id, facture_id, compagny, total_price, generation_date) VALUES (2, 6, 4, 'Beta', '10', '2026-01-01')")
        AsAdministrator(Sub()
                            Assert.Equal(Color.Red, Check(Forms.Frm_GlobalAdmin.LstVw_Coursurs, "5").BackColor)
                            Forms.Frm_GlobalAdmin.CréerUnBonDeCommandeToolStripMenuItem.PerformClick()
                            Assert.True(Forms.Frm_Facture.Visible)
                            ' The order bills the tokens that are used but not yet billed: 3 sent
                            ' logins − 1 billed token = 2 tokens, and 2 × 2,5 = 5.
                            Assert.Equal("5", Forms.Frm_Facture.lbl_total.Text)
                            Forms.Frm_Facture.Close()
                            ' After the order, column 9 of client 5's row reads "0".
                            Assert.Equal("0", Row("5").SubItems(9).Text)
                            Assert.Equal(ConnectionState.Closed, Forms.Frm_GlobalAdmin.MySqlConnection1.State)
                        End Sub)
        ' Both the new Client_Jet row and the new invoice take number 5, one above the existing
        ' invoice 4, even though that invoice belongs to another client.
        Assert.Equal({5, "Alpha", 2}, Db.Rows("SELECT facture_id, compagny, jeton FROM Client_Jet WHERE corsur_id=5 AND facture_id=5")(0).ItemArray)
        Assert.Equal("5", Db.Rows("SELECT total_price FROM Facture_Admin WHERE facture_id=5")(0)(0))
    End Sub

    <Fact>
    Public Sub BasePriceRefusesNonNumbers()
        AsAdministrator(Sub()
                            Forms.Frm_GlobalAdmin.PrixDeBaseToolStripMenuItem.PerformClick()
                            ' The first dialog is cancelled, so the stored base price stays "10".
                            Assert.Equal("10", Db.Rows("SELECT prix_base FROM Start_Price WHERE globaladmin_id=2")(0)(0))
                            Forms.Frm_GlobalAdmin.PrixDeBaseToolStripMenuItem.PerformClick()
                            ' Typed as "8.5", the price reaches StandartPrice as 8.5 and is stored
                            ' in the database as "8,5".
                            Assert.Equal(8.5, GlobalVariables.StandartPrice)
                            Forms.Frm_GlobalAdmin.PrixDeBaseToolStripMenuItem.PerformClick()
                            ' A non-numeric entry ("huit") leaves StandartPrice at 8.5 and ends
                            ' with a "not numeric" message.
                            Assert.Equal(8.5, GlobalVariables.StandartPrice)
                        End Sub,
                        Fill(Of Frm_AddPrice)(Sub(f) f.Bttn_Cancel.PerformClick()),
                        Fill(Of Frm_AddPrice)(Sub(f)
                                                   f.TxtBx_AddPrice.Text = "8.5"
                                                   f.Bttn_Valider.PerformClick()
                                               End Sub),
                        Fill(Of Frm_AddPrice)(Sub(f)
                                                   f.TxtBx_AddPrice.Text = "huit"
                                                   f.Bttn_Valider.PerformClick()
                                               End Sub),
                        DialogResult.OK,
                        Fill(Of Frm_AddPrice)(Sub(f) f.Bttn_Cancel.PerformClick()))
        Assert.Equal("8,5", Db.Rows("SELECT prix_base FROM Start_Price WHERE globaladmin_id=2")(0)(0))
        Assert.Contains("not numeric", Ui.Messages.Last())
    End Sub

    <Fact>
    Public Sub ChangePasswordThenBackToLogin()
        AsAdministrator(Sub()
                            Forms.Frm_GlobalAdmin.ChangerLeMotDePasseToolStripMenuItem.PerformClick()
                            ' With a wrong current password, the error is reported and both forms
                            ' stay open. With the right one, the administrator is returned to
                            ' Frm_Login and the new password is stored in ADMINISTRATEUR.
                            Forms.Frm_ChangePass.txtbx_ChngLogin.Text = "telriria"
                            Forms.Frm_ChangePass.txtbx_ChngPass.Text = "faux"
                            Forms.Frm_ChangePass.txtbx_ChngNewPass.Text = "nouveau"
                            Forms.Frm_ChangePass.Btn_ChngPass.PerformClick()
                            Assert.Equal("Login ou mot de passe incorrect.", Ui.Messages.Last())
                            Assert.True(Forms.Frm_ChangePass.Visible And Forms.Frm_GlobalAdmin.Visible)
                            Forms.Frm_ChangePass.txtbx_ChngPass.Text = "secret"
                            Forms.Frm_ChangePass.Btn_ChngPass.PerformClick()
                            Assert.False(Forms.Frm_GlobalAdmin.Visible)
                            Assert.True(Forms.Frm_Login.Visible)
                            Forms.Frm_Login.Close()
                        End Sub, DialogResult.Yes, DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.No)
        Assert.Equal("nouveau", Db.Rows("SELECT pass FROM ADMINISTRATEUR WHERE globaladmin_id=2")(0)(0))
    End Sub

    <Fact>
    Public Sub ClientListToCsv()
        ' A unique file name in the temporary folder keeps separate runs from overwriting each
        ' other.
        Dim file = Path.Combine(Path.GetTempPath(), "clients-" & Guid.NewGuid().ToString() & ".csv")
        ' The comma inside the company name forces the CSV writer to quote that field.
        Db.Exec("UPDATE Client_login SET compagny='Alpha, Fils' WHERE corsur_id=5")
        AsAdministrator(Sub() Forms.Frm_GlobalAdmin.SauvegarderEnFormatCsvToolStripMenuItem.PerformClick(), file)
        Dim lines = IO.File.ReadAllLines(file)
        ' Clients 5 and 6 each have exactly one line starting with their id, and the file holds
        ' one further line.
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("5,""Alpha, Fils"",Lyon,69001,", lines.Single(Function(l) l.StartsWith("5,")))
        ' Client 6's line carries its max of 20 and its 'Oui' flags in their columns.
        Assert.Contains(",20,0,,,Oui,Oui,", lines.Single(Function(l) l.StartsWith("6,")))
    End Sub

    <Fact>
    Public Sub DisconnectReturnsToLogin()
        AsAdministrator(Sub()
                            ' Disconnecting hides the administrator form and shows Frm_Login
                            ' again.
                            Forms.Frm_GlobalAdmin.SeDeconnecterToolStripMenuItem.PerformClick()
                            Assert.False(Forms.Frm_GlobalAdmin.Visible)
                            Assert.True(Forms.Frm_Login.Visible)
                            Forms.Frm_Login.Close()
                        End Sub, DialogResult.No)
    End Sub
End Class
