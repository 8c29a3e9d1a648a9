Imports TELRIRIA

''' <summary>
''' Tests in the "Ui" collection are run one after another by xUnit, which matters because they all
''' drive the same shared forms, GlobalVariables and database.
''' </summary>
<Collection("Ui")>
Public Class LoginTests

    Public Sub New()
        ' xUnit builds a new instance for every test, so each test starts from what Db.Reset
        ' leaves: administrator 2, a version row equal to this build's file version, and a base
        ' price of 10.
        Db.Reset()
    End Sub

    <Fact>
    Public Sub StartupNoShowsOutlookMenusAndBuild()
        Ui.Run(Sub()
                   Forms.Frm_Login.Show()
                   Assert.True(Forms.Frm_Login.Visible)
                   ' The label must show the assembly's file version, the same value Db.Reset
                   ' stores in Version, so no update starts here; the update test raises the
                   ' stored version to reach that path.
                   Assert.Equal("Build number: " & FileVersionInfo.GetVersionInfo(GetType(Frm_Login).Assembly.Location).FileVersion, Forms.Frm_Login.Lbl_version.Text)
                   ' With Outlook present OutlookOK is 1 and only the Outlook menus show, in both
                   ' the administrator and the client window; MailTests checks the opposite case.
                   Assert.Equal(1, GlobalVariables.OutlookOK)
                   Assert.True(Shown(Forms.Frm_GlobalAdmin.ViaOutlookToolStripMenuItem))
                   Assert.False(Shown(Forms.Frm_GlobalAdmin.AutreToolStripMenuItem))
                   Assert.True(Shown(Forms.Frm_admin.OutlookToolStripMenuItem))
                   Assert.False(Shown(Forms.Frm_admin.AutreToolStripMenuItem))
                   Forms.Frm_Login.Close()
               End Sub, DialogResult.No)
        ' The first recorded message is the startup question; the other tests in this class read
        ' their own messages from position 1 on.
        Assert.Contains("Est-ce que vous avez déjà reçu", Ui.Messages(0))
    End Sub

    <Fact>
    Public Sub StartupYesOpensClientLearningAndCloses()
        ' Watching starts before the program runs so the opener writes into this test's fresh
        ' file; Only then polls it for about five seconds (50 tries, 100 ms apart).
        Dim launched = Opened.Watch()
        Ui.Run(Sub()
                   Forms.Frm_Login.Show()
                   ' With Yes as the answer the login window is expected to be hidden and one page
                   ' opened.
                   Assert.False(Forms.Frm_Login.Visible)
               End Sub, DialogResult.Yes)
        Assert.Equal("https://portal.example/app/clientLearning.aspx?lang=fr-fr", launched.Only())
    End Sub

    <Fact>
    Public Sub AdministratorLoginOpensAdministrateurWithClientList()
        ' Each client feeds one display rule checked below: 5 has an empty validation, 6 is
        ' one-shot with a 20-token cap, 7 gets an invoice day and 8 carries the ADP prefix.
        Db.AddClient(5, "Alpha", validation:="")
        Db.AddClient(6, "Beta", oneShot:="Oui", max:=20)
        Db.AddClient(7, "Gamma")
        Db.AddClient(8, "ADP UO/ENTITE : Delta")
        ' Sent logins are counted per client in column 9: client 6 has two rows and client 7 one,
        ' giving "2" and "1".
        Db.Exec("INSERT INTO Stdnts_SentLogin VALUES (6, 1, 'a@x.org'), (6, 2, 'b@x.org'), (7, 3, 'c@x.org')")
        ' Today's day of the month puts client 7's invoice day on today, which the test expects as
        ' a red row.
        Db.Exec("INSERT INTO Client_InvoiceDay VALUES (2, 7, 'Gamma', @p0)", Date.Today.Day)
        Ui.Run(Sub()
                   LogIn("ADMINISTRATEUR", "telriria", "secret")
                   Assert.Equal(2, GlobalVariables.globaladmin_id)
                   Dim list = Forms.Frm_GlobalAdmin.LstVw_Coursurs
                   Assert.True(Forms.Frm_GlobalAdmin.Visible)
                   Assert.Equal(4, list.Items.Count)
                   ' Single finds the one item whose text is the client id and throws when there
                   ' is none or several, so a duplicated row also fails.
                   Dim row = Function(id As String) list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = id)
                   Assert.Equal(Color.Yellow, row("5").BackColor)
                   ' Client 5 was added with max 0, shown as "illimité"; client 6's max of 20 is
                   ' shown as the number.
                   Assert.Equal("illimité", row("5").SubItems(8).Text)
                   Assert.Equal("20", row("6").SubItems(8).Text)
                   Assert.Equal("2", row("6").SubItems(9).Text)
                   Assert.Equal(Color.Red, row("7").BackColor)
                   Assert.Equal("1", row("7").SubItems(9).Text)
                   Assert.Equal(Color.Lavender, row("8").BackColor)
                   Forms.Frm_GlobalAdmin.Close()
               End Sub, DialogResult.No)
    End Sub

    <Fact>
    Public Sub AdministratorFirstLoginOnEmptyDatabaseAddsClientOne()
        ' GlobalVariables outlive each test (another test leaves Client_ID at 5), so it is cleared
        ' to match the empty database.
        GlobalVariables.Client_ID = 0
        AsAdministrator(Sub()
                            Assert.True(Forms.Frm_GlobalAdmin.Visible)
                            Forms.Frm_GlobalAdmin.AjouterUnClientToolStripMenuItem.PerformClick()
                            ' With no clients left by Db.Reset, the added client is expected to
                            ' get id 1.
                            Assert.Equal("1", Forms.Frm_GlobalAdmin.LstVw_Coursurs.Items.Cast(Of ListViewItem).Single().Text)
                        End Sub)
        ' Exactly one message may appear in the whole session, so adding the client must raise
        ' none.
        Assert.Single(Ui.Messages)
    End Sub

    <Fact>
    Public Sub WrongOrEmptyCredentialsAreRefused()
        Db.AddClient(5, "Alpha", login:="cli", password:="pw")
        Ui.Run(Sub()
                   ' Three refused attempts: a wrong administrator password, empty fields, and a
                   ' known client login with the wrong password.
                   LogIn("ADMINISTRATEUR", "telriria", "wrong")
                   LogIn("ADMINISTRATEUR", "", "")
                   LogIn("ACCES CORSUR", "cli", "nope")
                   Assert.True(Forms.Frm_Login.Visible)
                   Forms.Frm_Login.Close()
               End Sub, DialogResult.No)
        ' Skip(1) drops the startup question, leaving one "Accès refusé" per attempt, in order.
        Assert.Equal({"Accès refusé", "Accès refusé", "Accès refusé"}, Ui.Messages.Skip(1))
    End Sub

    <Fact>
    Public Sub ValidatedClientOpensItsSpaceAndAdpLosesInvoiceMenus()
        ' The "ADP UO/ENTITE" prefix in the company name is what the test expects to hide the
        ' invoice and token menus and set ADP to "yes".
        Db.AddClient(5, "ADP UO/ENTITE : Alpha", login:="cli", password:="pw")
        Ui.Run(Sub()
                   LogIn("ACCES CORSUR", "cli", "pw")
                   Assert.Equal(5, GlobalVariables.Client_ID)
                   Assert.True(Forms.Frm_admin.Visible)
                   Assert.False(Shown(Forms.Frm_admin.FacturesToolStripMenuItem))
                   Assert.False(Shown(Forms.Frm_admin.RééditionJetonsToolStripMenuItem))
                   Assert.Equal("yes", GlobalVariables.ADP)
                   Forms.Frm_admin.Close()
               End Sub, DialogResult.No)
    End Sub

    <Fact>
    Public Sub UnvalidatedOrModifiedClientWaits()
        ' Client 5 lacks validation and client 6 is validated but marked modified; both must be
        ' held at the wait notice and Frm_admin must stay hidden.
        Db.AddClient(5, "Alpha", login:="cli", password:="pw", validation:="")
        Db.AddClient(6, "Beta", login:="cli2", password:="pw2", modif:="Oui")
        Ui.Run(Sub()
                   LogIn("ACCES CORSUR", "cli", "pw")
                   LogIn("ACCES CORSUR", "cli2", "pw2")
                   Assert.False(Forms.Frm_admin.Visible)
               End Sub, DialogResult.No, DialogResult.OK, DialogResult.No)
        ' The wait notice is expected at positions 1 and 3, one per login attempt, with another
        ' message between them.
        Assert.Contains("veillez attendre la validation", Ui.Messages(1))
        Assert.Contains("veillez attendre la validation", Ui.Messages(3))
    End Sub

    <Fact>
    Public Sub NewClientOpensRegistrationAndCloses()
        Dim launched = Opened.Watch()
        Ui.Run(Sub()
                   Forms.Frm_Login.Show()
                   Forms.Frm_Login.Btn_NewClient.PerformClick()
                   Assert.False(Forms.Frm_Login.Visible)
               End Sub, DialogResult.No)
        Assert.Equal("https://portal.example/inscription.html", launched.Only())
    End Sub

    <Fact>
    Public Sub NewVersionIsDownloadedStartedAndLoginCloses()
        ' A stored version above the build's own sends the login window down the update path.
        Db.Exec("UPDATE Version SET version='99.0.0.0'")
        ' The bytes of an existing executable are served as the download; the written copy is
        ' later compared with them byte for byte.
        Dim build = IO.File.ReadAllBytes("/usr/lib/mono/4.5/gacutil.exe")
        Dim target = Path.GetDirectoryName(GetType(Frm_Login).Assembly.Location) & "\FOAD TELRIRIA.exe"
        ' Port 0 lets the system pick a free port, read back from LocalEndpoint on the next line.
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        server.Start()
        ' Routing every WebRequest through the local listener as a proxy makes it receive the
        ' download; a proxy is sent the absolute address in the request line, which is why the
        ' expected line holds the full address.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(server.LocalEndpoint, Net.IPEndPoint).Port)
        Dim requested As Threading.Tasks.Task(Of String) = Threading.Tasks.Task.Run(
            Function()
                ' Runs on another thread because AcceptTcpClient blocks until the program
                ' connects.
                Using client = server.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream)
                    Dim requestLine = reader.ReadLine()
                    ' Skips header lines up to the empty line that ends them; a GET carries no
                    ' body.
                    Do Until reader.ReadLine() = ""
                    Loop
                    ' An HTTP/1.0 reply with Content-Length tells the client where the body ends.
                    Dim head = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & build.Length & vbCrLf & vbCrLf)
                    stream.Write(head, 0, head.Length)
                    stream.Write(build, 0, build.Length)
                    Return requestLine
                End Using
            End Function)
        Try
            Ui.Run(Sub()
                       Forms.Frm_Login.Show()
                       Assert.False(Forms.Frm_Login.Visible)
                   End Sub, DialogResult.No)
            Assert.Equal("GET http://updates.example/DOC/FOAD%20TELRIRIA.exe HTTP/1.1", requested.Result)
            Assert.Equal(build, IO.File.ReadAllBytes(target))
            Assert.Equal("Mise à jour du logiciel. Veuillez patienter.", Ui.Messages(1))
        Finally
            ' Cleanup runs even when an assertion fails: the listener stops, the proxy is cleared
            ' so later requests go direct, and the downloaded file is removed.
            server.Stop()
            Net.WebRequest.DefaultWebProxy = Nothing
            IO.File.Delete(target)
        End Try
    End Sub

    <Fact>
    Public Sub FormsThatNothingOpensOpen()
        Ui.Run(Sub()
                   ' No test reaches these forms through a menu, so each is shown and closed
                   ' directly to check that it loads.
                   For Each f As Form In {Forms.CGV, Forms.Frm_CreateAcc, Forms.Frm_AddAccHelp_EnCompte, Forms.Frm_AccAddHelp_OneShot, Forms.MyspaceWeb, Forms.Frm_Help}
                       f.Show()
                       Assert.True(f.Visible)
                       f.Close()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub PrepaidRegistrationIsRecordedAndInvoiced()
        Db.AddClient(5, "Alpha")
        Ui.Run(Sub()
                   Dim f = Forms.Frm_CreateAcc
                   f.Show()
                   f.RdBt_OneShot.Checked = True
                   f.TxtBx_compagny.Text = "Gamma"
                   f.TxtBx_ville.Text = "Nantes"
                   f.TxtBx_zip.Text = "44000"
                   f.TxtBx_adress.Text = "3 quai"
                   f.TxtBx_contact.Text = "Paul"
                   f.TxtBx_tel.Text = "02 00 00 00 00"
                   f.TxtBx_email.Text = "gamma@example.org"
                   f.TxtBx_max.Text = "4"
                   f.Btn_Create.PerformClick()
                   ' The total is tokens times price: 4 × 10, the base price from Db.Reset, gives
                   ' 40.
                   Assert.Equal("40", Forms.Frm_Facture.lbl_total.Text)
                   Forms.Frm_Facture.Close()
               End Sub, DialogResult.Yes, DialogResult.OK)
        ' The new company takes id 6, next after client 5, is attached to administrator 2, and is
        ' left unvalidated with one_shot "Oui".
        Assert.Equal({2, "Gamma", 4, "Oui", ""}, Db.Rows("SELECT globaladmin_id, compagny, max, one_shot, validation FROM Client_login WHERE corsur_id=6")(0).ItemArray)
        ' Client_Jet is empty after Db.Reset, so the first invoice number is 1, for the 4 tokens.
        Assert.Equal({1, 4}, Db.Rows("SELECT facture_id, jeton FROM Client_Jet WHERE corsur_id=6")(0).ItemArray)
    End Sub
End Class
