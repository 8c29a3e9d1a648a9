Imports TELRIRIA

''' <summary>
''' Same collection as the other UI tests, so these never run alongside them.
''' </summary>
<Collection("Ui")>
Public Class OrdersTests
    Public Sub New()
        ' Client 5 ends up with three price rows: '10' from AddClient and two later rows, '2,5'
        ' and '3'; prices are stored as text with a decimal comma.
        Db.Reset()
        Db.AddClient(5, "Alpha")
        Db.AddClient(6, "Beta")
        Db.Exec("INSERT INTO Client_Price VALUES (2, 5, 'Alpha', '2,5', '2026-03-01'), (2, 5, 'Alpha', '3', '2026-06-01')")
        ' Invoice 3 covers 5 tokens for client 5, dated after the '2,5' row and before the '3'
        ' row.
        Db.Exec("INSERT INTO Client_Jet VALUES (2, 5, 3, 'Alpha', 5, '2026-03-10')")
        ' One invoice per client, so the invoice list holds two entries.
        Db.Exec("INSERT INTO Facture_Admin (globaladmin_id, corsur_id, facture_id, compagny, total_price, generation_date) VALUES " &
                "(2, 5, 3, 'Alpha', '12,5', '2026-03-10'), (2, 6, 4, 'Beta', '40', '2026-04-02')")
    End Sub

    ''' <summary>
    ''' Mes bons de commande, then Générer une facture for invoice 3.
    ''' </summary>
    Private Shared Sub OpenInvoice()
        Forms.Frm_GlobalAdmin.FacturesClientCBToolStripMenuItem.PerformClick()
        Assert.Equal(2, Forms.Frm_Factures.LstVw_factures.Items.Count)
        ' Selects client 5's invoice, number 3.
        Check(Forms.Frm_Factures.LstVw_factures, "5")
        Forms.Frm_Factures.GénérerUneFactureToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub InvoiceShowsPriceAtItsDateTotalsAndVat()
        AsAdministrator(Sub()
                            OpenInvoice()
                            Dim f = Forms.Frm_Facture
                            ' The price used is the one in force on the invoice date, 2,5, not the
                            ' newest 3: 5 × 2,5 = 12,5 before tax, 2,5 of VAT (20 %), 15 in all.
                            Assert.Equal({"3", "5", "Alpha", "2 place Bellecour", "69001", "Lyon", "5", "2,5", "12,5", "2,5", "15"},
                                         {f.lbl_Nfacture.Text, f.lbl_idclient.Text, f.lbl_compagny.Text, f.lbl_adresse.Text, f.lbl_zip.Text,
                                          f.lbl_ville.Text, f.lbl_jetnumb.Text, f.lbl_jetprix.Text, f.lbl_total.Text, f.lbl_TotalDeTVA.Text, f.lbl_TotalAll.Text})
                        End Sub)
    End Sub

    <Fact>
    Public Sub InvoicePictureHoldsItsContent()
        ' A unique name keeps runs apart; the path goes to AsAdministrator with the session and
        ' the picture is read back from it afterwards.
        Dim file = Path.Combine(Path.GetTempPath(), "facture-" & Guid.NewGuid().ToString() & ".jpg")
        AsAdministrator(Sub()
                            OpenInvoice()
                            Forms.Frm_Facture.SauvegarderToolStripMenuItem.PerformClick()
                        End Sub, file)
        Using picture As New Bitmap(file)
            ' The saved JPEG must open as a bitmap and go above the 2000 threshold of
            ' Pictures.Ink, so an empty picture fails.
            Assert.True(Pictures.Ink(picture) > 2000)
        End Using
    End Sub

    <Fact>
    Public Sub InvoicePrintPreview()
        AsAdministrator(Sub()
                            OpenInvoice()
                            Forms.Frm_Facture.ImprimerToolStripMenuItem.PerformClick()
                        End Sub, DialogResult.OK)
        ' Exactly one print preview is expected.
        Assert.Equal({1}, Ui.Previews)
    End Sub

    <Fact>
    Public Sub InvoiceListToCsv()
        Dim file = Path.Combine(Path.GetTempPath(), "factures-" & Guid.NewGuid().ToString() & ".csv")
        AsAdministrator(Sub()
                            Forms.Frm_GlobalAdmin.FacturesClientCBToolStripMenuItem.PerformClick()
                            Forms.Frm_Factures.SauvegarderEnFormatCsvToolStripMenuItem.PerformClick()
                        End Sub, file)
        ' The second line of the CSV is expected to be Beta's invoice: client 6, invoice 4, total
        ' 40, with the date written day first and slashes.
        Assert.Equal("6,Beta,4,40,02/04/2026", IO.File.ReadAllLines(file)(1))
    End Sub

    ''' <summary>
    ''' Builds the answer for one Frm_AddPrice window: it types the price and validates; the
    ''' sequence below uses it once per change.
    ''' </summary>
    Private Shared Function NewPrice(price As String) As Action(Of Form)
        Return Fill(Of Frm_AddPrice)(Sub(f)
                                          f.TxtBx_AddPrice.Text = price
                                          f.Bttn_Valider.PerformClick()
                                      End Sub)
    End Function

    <Fact>
    Public Sub ChangePriceAddsTodaysRowThenUpdatesIt()
        AsAdministrator(Sub()
                            Forms.Frm_GlobalAdmin.ChangerLePrixToolStripMenuItem.PerformClick()
                            Dim list = Forms.Frm_ChangePrice.LstVw_Price
                            Assert.Equal("3", list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "5").SubItems(2).Text)
                            ' The same client's price is changed twice on the same day.
                            For Each time In {1, 2}
                                Check(list, "5")
                                Forms.Frm_ChangePrice.ChangerLePrixToolStripMenuItem.PerformClick()
                            Next
                            ' The second change, 5,5, replaces the first in the per-client view.
                            Assert.Equal("5,5", list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "5").SubItems(2).Text)
                            Check(list, "5")
                            Forms.Frm_ChangePrice.HistoriqueDePrixToolStripMenuItem.PerformClick()
                            ' History holds the three seeded rows plus a single row for today, so
                            ' the second change updated today's row instead of adding one.
                            Assert.Equal(4, list.Items.Count)
                            Forms.Frm_ChangePrice.PrixParClientToolStripMenuItem.PerformClick()
                            ' Back to one line per client: 5 and 6.
                            Assert.Equal(2, list.Items.Count)
                        End Sub, NewPrice("4.5"), DialogResult.Yes, DialogResult.OK, NewPrice("5,5"), DialogResult.Yes, DialogResult.OK)
        ' Today's row for client 5 must hold the last price entered.
        Assert.Equal("5,5", Db.Rows("SELECT price FROM Client_Price WHERE corsur_id=5 AND change_date=CURDATE()")(0)(0))
    End Sub

    <Fact>
    Public Sub InvoiceDayChanges()
        ' Client 5's day is 30 and client 6's is 10.
        Db.Exec("INSERT INTO Client_InvoiceDay VALUES (2, 5, 'Alpha', 30), (2, 6, 'Beta', 10)")
        AsAdministrator(Sub()
                            Forms.Frm_GlobalAdmin.CalendrierDesPaiementsToolStripMenuItem.PerformClick()
                            Check(Forms.Frm_InvoiceDayTable.LstVw_InvoiceDay, "5")
                            Forms.Frm_InvoiceDayTable.ChangerLeJourDeRappelToolStripMenuItem.PerformClick()
                            ' Validating before a day is chosen keeps the change window open.
                            Forms.Frm_InvoiceDayChange.Btn_InvoiceDayOk.PerformClick()
                            Assert.True(Forms.Frm_InvoiceDayChange.Visible)
                            Forms.Frm_InvoiceDayChange.CmbBx_InvoiceDay.Text = "15"
                            Forms.Frm_InvoiceDayChange.Btn_InvoiceDayOk.PerformClick()
                            Dim days = Forms.Frm_InvoiceDayTable.LstVw_InvoiceDay.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & ":" & i.SubItems(2).Text)
                            ' Sorting makes the check independent of list order; only client 5's
                            ' day is expected to change.
                            Assert.Equal({"5:15", "6:10"}, days.OrderBy(Function(d) d))
                        End Sub)
    End Sub
End Class
