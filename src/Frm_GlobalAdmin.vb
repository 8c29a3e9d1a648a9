Imports System.IO
Imports Devart.Data.MySql
Imports Outlook = Microsoft.Office.Interop.Outlook


Public Class Frm_GlobalAdmin
    ''' <summary>
    ''' Re-entrancy guard for LstVw_Coursurs_ItemChecked. While it is 1, the handler ignores the
    ''' ItemChecked events it raises itself when it unchecks the other rows. A mouse click on the
    ''' list sets it back to 0.
    ''' </summary>
    Dim uncheck_lust_checkbox As Integer = 0
    ''' <summary>
    ''' Cache of every Client_Jet row, refilled by CreateAllDataTables. UsedJetNumb sums the column
    ''' at index 4 of a client's rows here as that client's paid token total.
    ''' </summary>
    Private PayedJet As New DataTable
    ''' <summary>
    ''' Cache of every Stdnts_SentLogin row, refilled by CreateAllDataTables. UsedJetNumb counts a
    ''' client's rows here as the tokens that client has consumed.
    ''' </summary>
    Private StdntUsedJet As New DataTable
    ''' <summary>
    ''' Percent-encoded mail body built by AutreToolStripMenuItem_Click and read by MailTo, so it
    ''' must be complete before MailTo is called.
    ''' </summary>
    Dim body As String
    ''' <summary>
    ''' Holds "Oui" or "Non". LoadCoursur sets it just before each UsedJetNumb call so that function
    ''' knows whether the current client is prepaid. It is then reset to "Non", so every other
    ''' caller gets the non-prepaid formula.
    ''' </summary>
    Dim ifoneshot As String

    Private Sub FacturesClientCBToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FacturesClientCBToolStripMenuItem.Click
        ' The shared FactureLoad value and the generate-invoice menu entry are set before Show, so
        ' the invoices form is already configured when it appears.
        FactureLoad = "All"
        Frm_Factures.MenuStrip1.Items("GénérerUneFactureToolStripMenuItem").Visible = True
        Frm_Factures.Show()
    End Sub

#Region "ADMIN SECTION !!!!"
    Private Sub AjouterUnClientToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AjouterUnClientToolStripMenuItem.Click
        ' GetCoursurPass runs first, and the insert below uses the shared Client_ID.
        ' ReadStartPrice then loads this administrator's base price into StandartPrice, so the new
        ' client's first Client_Price row starts at the base price.
        GetCoursurPass()
        MySqlConnection1.Open()
        ReadStartPrice()
        Dim ssql As String

        ' Company is stored empty and change_date is today's date as yyyy-MM-dd. Price lookups
        ' sort Client_Price by change_date descending, so this row stays the client's current
        ' price until a newer row is added.
        ssql = "INSERT INTO Client_Price ( globaladmin_id, corsur_id, compagny, price, change_date ) VALUES ( :globaladmin_id, :corsur_id, '', :price, :change_date )"

        Dim myCommand4 As New MySqlCommand()
        myCommand4.Connection = MySqlConnection1
        myCommand4.CommandText = ssql
        myCommand4.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id))
        myCommand4.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
        myCommand4.Parameters.AddWithValue("price", CStr(StandartPrice))
        myCommand4.Parameters.AddWithValue("change_date", System.DateTime.Now.ToString("yyyy-MM-dd"))
        myCommand4.ExecuteNonQuery()

        ' LoadCoursur reuses the connection opened above and leaves it open, so it is closed
        ' explicitly afterwards.
        LoadCoursur()

        MySqlConnection1.Close()

    End Sub

    Private Sub Frm_GlobalAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' LoadCoursur opens the connection on demand and leaves it open, so the form closes it
        ' once the first fill is done.
        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If

        LoadCoursur()

        MySqlConnection1.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds LstVw_Coursurs from the current administrator's Client_login rows, ordered by
    ''' validation, and then recolours the rows. Both token caches are reset and refilled first,
    ''' because UsedJetNumb needs them for every row. The method opens the connection if it is
    ''' closed and leaves it open; each caller closes it.
    ''' </summary>
    Sub LoadCoursur()

        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If

        ' Reset drops both rows and columns, so the Fill calls in CreateAllDataTables rebuild the
        ' schema from whatever Client_Jet and Stdnts_SentLogin return.
        StdntUsedJet.Reset()
        PayedJet.Reset()

        CreateAllDataTables()

        Dim ssql, ssql2 As String

        ssql = "SELECT * from Client_login where globaladmin_id=:globaladmin_id ORDER BY validation ASC;"

        Dim adapter As New MySqlDataAdapter
        Dim command As New MySqlCommand
        Dim dt As New DataTable
        Dim i, y As Integer
        With command
            .CommandText = ssql
            .Connection = MySqlConnection1
            .Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id))
        End With
        With adapter
            .SelectCommand = command
            .Fill(dt)
        End With

        Dim MyRecordReader As MySqlDataReader
        ' The reader only tests whether the query returned anything. With no rows, the list is
        ' simply cleared; the rows shown come from dt, filled above. The reader is closed before
        ' the loop, where UsedJetNumb runs.
        MyRecordReader = command.ExecuteReader
        MyRecordReader.Read()
        If MyRecordReader.HasRows Then
            MyRecordReader.Close()

            LstVw_Coursurs.Items.Clear()

            For i = 0 To dt.Rows.Count - 1
                Dim used_jet As Integer

                ' ifoneshot must hold the row's one_shot state during the UsedJetNumb call. "Oui"
                ' clients get the plain student count; all others get the count minus paid tokens.
                ifoneshot = "Non"

                If dt.Rows(i).Item("one_shot") = "Oui" Then
                    ifoneshot = "Oui"
                    used_jet = UsedJetNumb(dt.Rows(i).Item("corsur_id"))
                Else
                    ifoneshot = "Non"
                    used_jet = UsedJetNumb(dt.Rows(i).Item("corsur_id"))
                End If

                ' Reset after the call, so the later UsedJetNumb calls (the red-marking pass and
                ' order creation) use the non-prepaid formula.
                ifoneshot = "Non"

                ' Column layout that other handlers read by SubItems index: 0 id (the item Text),
                ' 1 company, 5 contact, 7 email, 8 max, 9 used tokens, 10 login, 11 password, 12
                ' one_shot, 13 validation, 14 modif_request.
                With LstVw_Coursurs
                    .Items.Add(dt.Rows(i).Item("corsur_id"))

                    With .Items(.Items.Count - 1).SubItems
                        .Add(dt.Rows(i).Item("compagny"))
                        .Add(dt.Rows(i).Item("ville"))
                        .Add(dt.Rows(i).Item("zip"))
                        .Add(dt.Rows(i).Item("adress"))
                        .Add(dt.Rows(i).Item("contact"))
                        .Add(dt.Rows(i).Item("tel"))
                        .Add(dt.Rows(i).Item("email"))
                        .Add(dt.Rows(i).Item("max"))
                        .Add(used_jet)
                        .Add(dt.Rows(i).Item("login"))
                        .Add(dt.Rows(i).Item("password"))
                        .Add(dt.Rows(i).Item("one_shot"))
                        .Add(dt.Rows(i).Item("validation"))
                        .Add(dt.Rows(i).Item("modif_request"))
                    End With
                    ' Rows not yet validated are yellow. Validated rows that are not prepaid are
                    ' light grey. Validated prepaid rows keep the default colour.
                    If dt.Rows(i).Item("validation").ToString <> "Oui" Then
                        .Items(.Items.Count - 1).BackColor = Color.Yellow
                    ElseIf dt.Rows(i).Item("one_shot").ToString <> "Oui" And dt.Rows(i).Item("validation").ToString = "Oui" Then
                        .Items(.Items.Count - 1).BackColor = Color.LightGray
                    End If

                    ' Validated rows whose company starts with a particular six-character prefix
                    ' turn lavender, overriding the grey set just above.
                    If (Microsoft.VisualBasic.Left(dt.Rows(i).Item("compagny").ToString, 6) = "ADP UO") And dt.Rows(i).Item("validation").ToString = "Oui" Then
                        .Items(.Items.Count - 1).BackColor = Color.Lavender
                    End If

                    ' Clients that are not prepaid have no token ceiling, so the max column shows
                    ' "illimité". The prepaid-contract validation reads this text and treats it as
                    ' a zero total.
                    If dt.Rows(i).Item("one_shot").ToString <> "Oui" Then
                        .Items(.Items.Count - 1).SubItems(8).Text = "illimité"
                    End If
                End With
            Next

        Else
            LstVw_Coursurs.Items.Clear()
        End If
        MyRecordReader.Close()

        'mark in red the clients whose invoice day is today and who have used tokens
        ssql2 = "SELECT * from Client_InvoiceDay where globaladmin_id=:globaladmin_id ;"

        Dim dt2 As New DataTable

        ' Day of the month, 1 to 31. It is compared with column index 3 of each Client_InvoiceDay
        ' row.
        Dim day = DateTime.Now.Day
        ' The command is reused and still carries the globaladmin_id parameter bound earlier, so
        ' this query's :globaladmin_id gets the same value.
        With command
            .CommandText = ssql2
            .Connection = MySqlConnection1
        End With
        With adapter
            .SelectCommand = command
            .Fill(dt2)
        End With
        MyRecordReader = command.ExecuteReader
        MyRecordReader.Read()
        If MyRecordReader.HasRows Then
            MyRecordReader.Close()

            For i = 0 To dt2.Rows.Count - 1
                For y = 0 To LstVw_Coursurs.Items.Count - 1
                    ' A row turns red when three conditions hold: today matches the stored invoice
                    ' day, the client id in column index 1 matches the item text, and the client
                    ' has used tokens. Example: on the 15th, a row with day 15 and 3 used tokens
                    ' turns red; with 0 used it keeps its colour. Red overrides every earlier
                    ' colour, and the order-creation handler requires it.
                    If day = dt2.Rows(i).Item(3) And LstVw_Coursurs.Items(y).Text = dt2.Rows(i).Item(1) And UsedJetNumb(LstVw_Coursurs.Items(y).Text) <> 0 Then
                        LstVw_Coursurs.Items(y).BackColor = Color.Red
                    End If
                Next
            Next
        End If
        MyRecordReader.Close()

    End Sub

    ''' <summary>
    ''' Nothing is deleted. For each checked client, rows in Client_login, Client_Jet, Facture_Admin
    ''' and Client_Price move from admin id '2' to '2404', and the login and password are blanked.
    ''' Only rows currently under admin id '2' change.
    ''' </summary>
    Private Sub SupprimerUnClientToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SupprimerUnClientToolStripMenuItem.Click
        For ii = 0 To LstVw_Coursurs.Items.Count - 1 Step 1
            If LstVw_Coursurs.Items(ii).Checked = True Then
                MySqlConnection1.Open()

                Dim ssql4 As String
                ssql4 = "UPDATE Client_login SET  globaladmin_id='2404', login='', password='' where corsur_id=:corsur_id and globaladmin_id='2';"
                Dim myCommand4 As New MySqlCommand()
                myCommand4.Connection = MySqlConnection1
                myCommand4.CommandText = ssql4
                ' The client id is the list item's Text, column 0 of the layout built by
                ' LoadCoursur.
                myCommand4.Parameters.AddWithValue("corsur_id", LstVw_Coursurs.Items(ii).Text)
                Dim i4 = myCommand4.ExecuteNonQuery()

                Dim ssql3 As String
                ssql3 = "UPDATE Client_Jet SET  globaladmin_id='2404'  where corsur_id=:corsur_id and globaladmin_id='2';"
                Dim myCommand3 As New MySqlCommand()
                myCommand3.Connection = MySqlConnection1
                myCommand3.CommandText = ssql3
                myCommand3.Parameters.AddWithValue("corsur_id", LstVw_Coursurs.Items(ii).Text)
                myCommand3.ExecuteNonQuery()

                Dim ssql2 As String
                ssql2 = "UPDATE Facture_Admin SET  globaladmin_id='2404' where corsur_id=:corsur_id and globaladmin_id='2';"
                Dim myCommand2 As New MySqlCommand()
                myCommand2.Connection = MySqlConnection1
                myCommand2.CommandText = ssql2
                myCommand2.Parameters.AddWithValue("corsur_id", LstVw_Coursurs.Items(ii).Text)
                myCommand2.ExecuteNonQuery()

                Dim ssql As String
                ssql = "UPDATE Client_Price SET  globaladmin_id='2404' where corsur_id=:corsur_id and globaladmin_id='2';"
                Dim myCommand As New MySqlCommand()
                myCommand.Connection = MySqlConnection1
                myCommand.CommandText = ssql
                myCommand.Parameters.AddWithValue("corsur_id", LstVw_Coursurs.Items(ii).Text)
                myCommand.ExecuteNonQuery()

                ' i4 comes from the Client_login update alone. The other three updates can change
                ' zero rows without affecting the message.
                If i4 > 0 Then
                    MsgBox("Record is Successfully Deleted")
                Else
                    MsgBox("Record is not Deleted")
                End If

                MySqlConnection1.Close()
            End If
        Next
        ' After the reload, only clients that still match the current globaladmin_id are listed.
        MySqlConnection1.Open()
        LoadCoursur()
        MySqlConnection1.Close()
    End Sub

    ''' <summary>
    ''' Marks each checked client as validated and clears its pending modification request. The
    ''' update is keyed on corsur_id only, so after the reload the row loses its yellow colour.
    ''' </summary>
    Private Sub ValidationDuStatutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValidationDuStatutToolStripMenuItem.Click
        For ii = 0 To LstVw_Coursurs.Items.Count - 1 Step 1
            If LstVw_Coursurs.Items(ii).Checked = True Then

                MySqlConnection1.Open()

                Dim ssql As String
                ssql = "UPDATE Client_login SET validation='Oui', modif_request='' where corsur_id=:corsur_id"
                Dim myCommand As New MySqlCommand()
                myCommand.Connection = MySqlConnection1
                myCommand.CommandText = ssql
                myCommand.Parameters.AddWithValue("corsur_id", LstVw_Coursurs.Items(ii).Text)
                Dim i = myCommand.ExecuteNonQuery()

                If i > 0 Then
                    MsgBox("Record is Successfully Updated")
                Else
                    MsgBox("Record is not Updated")
                End If

                MySqlConnection1.Close()
            End If

        Next
        MySqlConnection1.Open()
        LoadCoursur()
        MySqlConnection1.Close()
    End Sub

    ''' <summary>
    ''' Stores the checked client's id in the shared AddJet_id and opens Frm_AddJet non-modally. The
    ''' reload below therefore runs straight away, not after that form is used.
    ''' </summary>
    Private Sub RééditionJetonsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For ii = 0 To LstVw_Coursurs.Items.Count - 1 Step 1

            If LstVw_Coursurs.Items(ii).Checked = True Then
                AddJet_id = LstVw_Coursurs.Items(ii).Text
                Frm_AddJet.Show()
            End If
        Next
        MySqlConnection1.Open()
        LoadCoursur()
        MySqlConnection1.Close()
    End Sub

    ''' <summary>
    ''' Keeps at most one row checked: checking or unchecking an item unchecks every other item.
    ''' Setting Checked raises this event again, and the flag (set to 1 during the loop) makes those
    ''' nested calls do nothing. The other handlers loop over all items but, thanks to this, act on
    ''' a single client.
    ''' </summary>
    Private Sub LstVw_Coursurs_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LstVw_Coursurs.ItemChecked

        If uncheck_lust_checkbox = 0 Then

            For Each item As ListViewItem In LstVw_Coursurs.Items

                uncheck_lust_checkbox = 1

                If Not item.Index = e.Item.Index Then
                    item.Checked = False
                End If
            Next
            uncheck_lust_checkbox = 0
        End If
    End Sub
#End Region

#Region "Toolstrip"
    ''' <summary>
    ''' Clears the guard flag on every mouse click, so the next check change always starts a fresh
    ''' single-selection pass.
    ''' </summary>
    Private Sub LstVw_Coursurs_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LstVw_Coursurs.MouseClick
        uncheck_lust_checkbox = 0
    End Sub


    ''' <summary>
    ''' The login form is shown before this form closes.
    ''' </summary>
    Private Sub SeDeconnecterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeDeconnecterToolStripMenuItem.Click
        Frm_Login.Show()
        Me.Close()
    End Sub


    Private Sub ChangerLeMotDePasseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangerLeMotDePasseToolStripMenuItem.Click
        Dim x As Integer

        ' Only a Yes answer leads to the password-change form; No leaves everything unchanged.
        x = MessageBox.Show("Voulez vous changer votre mot de passe?", "Changer le mot de passe", MessageBoxButtons.YesNo)
        If x = DialogResult.Yes Then
            MessageBox.Show("Vous allez être redirigé sur la forme de modification de mot de passe.")
            Frm_ChangePass.Show()
        End If

    End Sub

    ''' <summary>
    ''' Sets the shared AddPass_ID to the checked client's id before GetCoursurPass runs, then
    ''' reloads so any new login data appears in the list.
    ''' </summary>
    Private Sub GénérerMotDePasseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GénérerMotDePasseToolStripMenuItem.Click
        For ii = 0 To LstVw_Coursurs.Items.Count - 1 Step 1
            If LstVw_Coursurs.Items(ii).Checked = True Then
                AddPass_ID = LstVw_Coursurs.Items(ii).Text
                GetCoursurPass()

                MySqlConnection1.Open()
                LoadCoursur()
                MySqlConnection1.Close()
            End If
        Next

    End Sub

    Private Sub ChangerLePrixToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangerLePrixToolStripMenuItem.Click
        Frm_ChangePrice.Show()
    End Sub

    Private Sub SauvegarderEnFormatCsvToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SauvegarderEnFormatCsvToolStripMenuItem.Click
        ExportToCSV(Me.LstVw_Coursurs)
    End Sub


    ''' <summary>
    ''' Turns the checked client into a prepaid contract and creates its first invoice. If
    ''' Facture_Admin already holds any invoice for the client, the handler closes the connection
    ''' and exits without inserting or reloading. Otherwise the invoice gets facture_id 1 and a
    ''' total of latest price times the client's max.
    ''' </summary>
    Private Sub ValidationDeContratPrépayéToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValidationDeContratPrépayéToolStripMenuItem.Click
        For ii = 0 To LstVw_Coursurs.Items.Count - 1 Step 1
            If LstVw_Coursurs.Items(ii).Checked = True Then


                MySqlConnection1.Open()

                Dim ssql, ssql2, ssql3 As String
                Dim facture_id_2, sum As Integer

                ssql = "UPDATE Client_login SET one_shot='Oui' where corsur_id=:corsur_id"
                Dim myCommand As New MySqlCommand()
                myCommand.Connection = MySqlConnection1
                myCommand.CommandText = ssql
                myCommand.Parameters.AddWithValue("corsur_id", LstVw_Coursurs.Items(ii).Text)
                Dim i = myCommand.ExecuteNonQuery()

                If i > 0 Then
                    MsgBox("Record is Successfully Updated")
                Else
                    MsgBox("Record is not Updated")
                End If

                'proverka v tablize Ferture_admin
                Dim dt4 As New DataTable
                Dim myCommandInvoiceId As New MySqlCommand
                Dim adapter As New MySqlDataAdapter


                Dim ssql4 As String
                ' MAX always returns one row, whose value is NULL when the client has no invoice.
                ' HasRows is therefore true, and the NULL test decides between exiting and
                ' numbering the new invoice 1.
                ssql4 = "SELECT MAX(facture_id) FROM Facture_Admin where corsur_id=:corsur_id ;"
                myCommandInvoiceId.Connection = MySqlConnection1
                myCommandInvoiceId.CommandText = ssql4
                myCommandInvoiceId.Parameters.AddWithValue("corsur_id", LstVw_Coursurs.Items(ii).Text)
                With adapter
                    .SelectCommand = myCommandInvoiceId
                    .Fill(dt4)
                End With
                Dim MyRecordReader3 As MySqlDataReader
                MyRecordReader3 = myCommandInvoiceId.ExecuteReader
                MyRecordReader3.Read()
                If MyRecordReader3.HasRows Then
                    If Not IsDBNull(dt4.Rows.Item(0).Item(0)) Then
                        MySqlConnection1.Close()
                        Exit Sub
                    Else
                        facture_id_2 = 1
                    End If
                End If
                MyRecordReader3.Close()

                Dim dt3 As New DataTable
                Dim myCommand3 As New MySqlCommand
                Dim adapter3 As New MySqlDataAdapter

                ' The latest price is the Client_Price row with the newest change_date.
                ssql2 = "SELECT * from Client_Price where corsur_id=:corsur_id ORDER BY change_date DESC LIMIT 1;"
                myCommand3.Connection = MySqlConnection1
                myCommand3.CommandText = ssql2
                myCommand3.Parameters.AddWithValue("corsur_id", LstVw_Coursurs.Items(ii).Text)
                With adapter3
                    .SelectCommand = myCommand3
                    .Fill(dt3)
                End With
                Dim MyRecordReader2 As MySqlDataReader
                MyRecordReader2 = myCommand3.ExecuteReader
                MyRecordReader2.Read()
                If MyRecordReader2.HasRows Then

                    ' SubItems(8) holds max, or "illimité" for a client that was not prepaid when
                    ' the list was loaded; either that text or an empty cell gives a zero total.
                    ' Example: price 25 and max 40 give sum 1000. With no price row, the
                    ' multiplication is skipped.
                    If LstVw_Coursurs.Items(ii).SubItems(8).Text = "" Or LstVw_Coursurs.Items(ii).SubItems(8).Text = "illimité" Then
                        sum = 0
                    Else
                        sum = dt3.Rows(0).Item("price") * CInt(LstVw_Coursurs.Items(ii).SubItems(8).Text)
                    End If

                End If
                MyRecordReader2.Close()

                ' Invoice row dated today, using the company from column 1 of the list.
                ssql3 = "INSERT INTO Facture_Admin ( globaladmin_id, corsur_id, facture_id, compagny, total_price, generation_date ) VALUES ( :globaladmin_id, :corsur_id, :facture_id, :compagny, :total_price, :generation_date )"

                Dim myCommand2 As New MySqlCommand()
                myCommand2.Connection = MySqlConnection1
                myCommand2.CommandText = ssql3
                myCommand2.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id))
                myCommand2.Parameters.AddWithValue("corsur_id", LstVw_Coursurs.Items(ii).Text)
                myCommand2.Parameters.AddWithValue("facture_id", CStr(facture_id_2))
                myCommand2.Parameters.AddWithValue("compagny", LstVw_Coursurs.Items(ii).SubItems(1).Text)
                myCommand2.Parameters.AddWithValue("total_price", CStr(sum))
                myCommand2.Parameters.AddWithValue("generation_date", System.DateTime.Now.ToString("yyyy-MM-dd"))
                myCommand2.ExecuteNonQuery()


                MySqlConnection1.Close()
            End If

        Next
        ' Reload so the row shows the new one_shot status and its colour.
        MySqlConnection1.Open()
        LoadCoursur()
        MySqlConnection1.Close()
    End Sub


#End Region

    ''' <summary>
    ''' Reads this administrator's base price from Start_Price into StandartPrice.
    ''' </summary>
    Private Sub ReadStartPrice()
        Dim dt As New DataTable
        Dim command As New MySqlCommand("SELECT prix_base FROM Start_Price where globaladmin_id=:globaladmin_id", MySqlConnection1)
        command.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id))
        Dim adapter As New MySqlDataAdapter With {.SelectCommand = command}
        adapter.Fill(dt)
        ' With no Start_Price row for this administrator, StandartPrice keeps whatever value it
        ' already had.
        If dt.Rows.Count > 0 Then StandartPrice = CDbl(dt.Rows(0)(0))
    End Sub

    ''' <summary>
    ''' Loads the current base price into StandartPrice, shows Frm_AddPrice modally, then writes
    ''' StandartPrice back to Start_Price for admin id 2. If the dialog leaves StandartPrice
    ''' unchanged, the value read just before is stored again.
    ''' </summary>
    Private Sub PrixDeBaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrixDeBaseToolStripMenuItem.Click
        ReadStartPrice()
        Frm_AddPrice.ShowDialog()

        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If

        Dim ssql As String
        ssql = "UPDATE Start_Price SET prix_base=:prix_base where globaladmin_id=2"
        Dim myCommand As New MySqlCommand()
        myCommand.CommandText = ssql
        myCommand.Connection = MySqlConnection1
        myCommand.Parameters.AddWithValue("prix_base", CStr(StandartPrice))
        myCommand.ExecuteNonQuery()

        MySqlConnection1.Close()

    End Sub

    Private Sub ConfigurationServeurSMTPToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfigurationServeurSMTPToolStripMenuItem.Click
        Frm_SMTP.Show()
    End Sub

    Private Sub EnvoyerUnEmailToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnvoyerUnEmailToolStripMenuItem.Click

    End Sub


    ''' <summary>
    ''' For the checked client, builds an Outlook message from CoursurIDMail.oft in the application
    ''' folder, placed in the Inbox. Placeholder words in its HTML body are filled with the client's
    ''' contact, login and password and with sender details from an ADMINISTRATEUR row. Finally the
    ''' shared objOL is passed to Frm_SendEmail.CreateItemBasedOnTemplate.
    ''' </summary>
    Private Sub ViaOutlookToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViaOutlookToolStripMenuItem.Click
        Dim sSql, fileName As String
        Dim MyRecordReader As MySqlDataReader

        For i = 0 To LstVw_Coursurs.Items.Count - 1
            If Me.LstVw_Coursurs.Items(i).Checked = True Then
                Dim command As New MySqlCommand
                Dim adapter As New MySqlDataAdapter
                Dim dt As New DataTable
                'create the message from the template
                fileName =
                 System.IO.Path.Combine(Application.StartupPath,
                 "CoursurIDMail.oft")
                ns = objOL.GetNamespace("MAPI")
                containerFolder =
                    ns.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)
                item = CType(objOL.CreateItemFromTemplate(fileName, containerFolder), Outlook.MailItem)

                item.Subject = "Identifiants formation en-ligne 11.2.6.2"
                ' Single selection leaves one checked row, so this inner loop fills the
                ' placeholders from the same client as the outer loop. String.Replace changes
                ' every occurrence of each word.
                For j = 0 To LstVw_Coursurs.Items.Count - 1
                    If Me.LstVw_Coursurs.Items(j).Checked = True Then
                        'add recipient
                        item.To = LstVw_Coursurs.Items(j).SubItems(7).Text
                        item.HTMLBody = item.HTMLBody.Replace("контакт", LstVw_Coursurs.Items(j).SubItems(5).Text)
                        item.HTMLBody = item.HTMLBody.Replace("логин", LstVw_Coursurs.Items(j).SubItems(10).Text)
                        item.HTMLBody = item.HTMLBody.Replace("пароль", LstVw_Coursurs.Items(j).SubItems(11).Text)
                        item.HTMLBody = item.HTMLBody.Replace("кого", "CORSUR")
                    End If
                Next
                MySqlConnection1.Open()
                ' One fixed ADMINISTRATEUR row supplies the sender details: column 5 fills both
                ' the organisation and support placeholders, column 10 the phone and column 9 the
                ' email. Rows(0) requires that row to exist.
                sSql = "SELECT * from ADMINISTRATEUR where login='telriria' "

                With command
                    .CommandText = sSql
                    .Connection = MySqlConnection1
                End With
                With adapter
                    .SelectCommand = command
                    .Fill(dt)
                End With
                MyRecordReader = command.ExecuteReader
                MyRecordReader.Read()

                item.HTMLBody = item.HTMLBody.Replace("организация", dt.Rows(0).Item(5))
                item.HTMLBody = item.HTMLBody.Replace("поддержка", dt.Rows(0).Item(5))
                item.HTMLBody = item.HTMLBody.Replace("телефон", dt.Rows(0).Item(10))
                item.HTMLBody = item.HTMLBody.Replace("мыло", dt.Rows(0).Item(9))

                MyRecordReader.Close()
                dt.Clear()

                MySqlConnection1.Close()

                Frm_SendEmail.CreateItemBasedOnTemplate(objOL)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Prepares Frm_SendEmail for sending through the private SMTP server. It sets SendType and the
    ''' subject, then fills the placeholders in RTxtBx_PassCoursur with the checked client's
    ''' contact, login and password and with administrator details. Only the PassCoursur box is left
    ''' visible before the form is shown.
    ''' </summary>
    Private Sub ViaSMTPPrivéToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViaSMTPPrivéToolStripMenuItem.Click
        Dim ssql As String
        Dim dt As New DataTable
        Dim MyRecordReader As MySqlDataReader
        Dim command As New MySqlCommand
        Dim adapter As New MySqlDataAdapter

        SendType = "SMTP"
        Frm_SendEmail.TxtBx_Object.Text = "Identifian formation en-ligne 11.2.6.2"
        ' Each run starts from RTxtBx_Modif's text, so the replacements below act on that text and
        ' not on a previous run's filled-in result.
        Frm_SendEmail.RTxtBx_PassCoursur.Text = Frm_SendEmail.RTxtBx_Modif.Text

        For i = 0 To LstVw_Coursurs.Items.Count - 1
            If Me.LstVw_Coursurs.Items(i).Checked = True Then

                Frm_SendEmail.TxtBx_sTo.Text = LstVw_Coursurs.Items(i).SubItems(7).Text
                ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "контакт", LstVw_Coursurs.Items(i).SubItems(5).Text)
                ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "логин", LstVw_Coursurs.Items(i).SubItems(10).Text)
                ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "пароль", LstVw_Coursurs.Items(i).SubItems(11).Text)
                ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "кого", "CORSUR")
            End If
        Next

        MySqlConnection1.Open()
        ssql = "SELECT * from ADMINISTRATEUR where login='telriria' "

        With command
            .CommandText = ssql
            .Connection = MySqlConnection1
        End With
        With adapter
            .SelectCommand = command
            .Fill(dt)
        End With
        MyRecordReader = command.ExecuteReader
        MyRecordReader.Read()

        ' As in the Outlook path, administrator column 5 fills two placeholders, column 10 the
        ' phone and column 9 the email.
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "организация", dt.Rows(0).Item(5))
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "поддержка", dt.Rows(0).Item(5))
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "телефон", dt.Rows(0).Item(10))
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "мыло", dt.Rows(0).Item(9))

        MyRecordReader.Close()
        dt.Clear()

        Frm_SendEmail.RTxtBx_PassCoursur.Visible = True
        Frm_SendEmail.RTxtBx_Modif.Visible = False
        Frm_SendEmail.RTxtBx_HotLine.Visible = False

        MySqlConnection1.Close()
        Frm_SendEmail.Show()
    End Sub

    ''' <summary>
    ''' Sends the credentials through the default mail client. It builds a percent-encoded body in
    ''' the body field from the checked client's contact, login and password, appends sign-off lines
    ''' with administrator data, then calls MailTo with the encoded address. The Frm_SendEmail
    ''' visibility settings below do not show that form.
    ''' </summary>
    Private Sub AutreToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutreToolStripMenuItem.Click
        Dim Email, ssql As String
        Dim MyRecordReader As MySqlDataReader

        For i = 0 To LstVw_Coursurs.Items.Count - 1
            If Me.LstVw_Coursurs.Items(i).Checked = True Then
                Dim command As New MySqlCommand
                Dim adapter As New MySqlDataAdapter
                Dim dt As New DataTable
                Dim i1 As Integer
                SendType = "MailTO"

                For i1 = 0 To LstVw_Coursurs.Items.Count - 1
                    If Me.LstVw_Coursurs.Items(i1).Checked = True Then
                        Email = LstVw_Coursurs.Items(i1).SubItems(7).Text

                        ' Line breaks are written as %0D%0A and spaces as %20 so the text can sit
                        ' in a mailto URI. Values taken from the list pass through StrToHex.
                        body = "Bonjour " & StrToHex(LstVw_Coursurs.Items(i1).SubItems(5).Text) & ",%0D%0A%0D%0A%0D%0A"
                        body += "Veuillez trouver ci-dessous vos identifiants de connexion afin d'accéder à notre service de formation en ligne%0D%0A"
                        body += "Merci de lancer l'application E LEARNING  et de vous connecter en qualité de CORSUR.%0D%0A%0D%0A"
                        body += "%20%20%20%20%20Identifiant : " & StrToHex(LstVw_Coursurs.Items(i1).SubItems(10).Text) & "%0D%0A"
                        body += "%20%20%20%20%20Mot de passe : " & StrToHex(LstVw_Coursurs.Items(i1).SubItems(11).Text) & "%0D%0A%0D%0A"
                        body += "Puis cliquez sur « Accéder à mon compte »%0D%0A%0D%0A"
                        body += "Votre compte va vous permettre d'inscrire des salariés à la formation TCA en e-learning.%0D%0A"
                        body += "Vous pouvez télécharger le mini guide en cliquant ici:%0D%0A"
                        body += "http%3A%2F%2Fwww.training-docs.example%2FDOC%2FMini%2520guide%2520CORSUR%2520TCA%2520en%2520ligne.pdf%0D%0A%0D%0A%0D%0A"
                    End If
                Next

                MySqlConnection1.Open()
                ssql = "SELECT * from ADMINISTRATEUR where login='telriria'"

                With command
                    .CommandText = ssql
                    .Connection = MySqlConnection1
                End With
                With adapter
                    .SelectCommand = command
                    .Fill(dt)
                End With
                MyRecordReader = command.ExecuteReader
                MyRecordReader.Read()

                ' Administrator column 5 supplies the team and support name and column 9 the
                ' email, each encoded with StrToHex.
                body += "Cordialement, l’équipe " & StrToHex(dt.Rows(0).Item(5).ToString) & "%0D%0A"
                body += "Vous avez des questions ?%0D%0A"
                body += "N’hésitez pas à nous contacter :%0D%0A"
                body += "Support d'" & StrToHex(dt.Rows(0).Item(5).ToString) & " du lundi au vendredi de 8h à 12h et de 13h à 17h %0D%0A"
                body += "Courriel : " & StrToHex(dt.Rows(0).Item(9).ToString)

                MyRecordReader.Close()
                dt.Clear()

                Frm_SendEmail.RTxtBx_PassCoursur.Visible = True
                Frm_SendEmail.RTxtBx_Modif.Visible = False
                Frm_SendEmail.RTxtBx_HotLine.Visible = False

                MySqlConnection1.Close()

                ' The address is encoded the same way; MailTo appends the body built above.
                MailTo(StrToHex(Email))

            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds "mailto:address?subject=...&amp;body=..." from the encoded address and the body
    ''' field, then hands it to OpenWithDefault. The subject is passed as written.
    ''' </summary>
    Sub MailTo(ByVal EmailAddress As String)
        OpenWithDefault("mailto:" & EmailAddress & "?subject=Identifiants formation en-ligne 11.2.6.2&body=" & body)
    End Sub

    ''' <summary>
    ''' Percent-encodes every character as "%" followed by the hexadecimal of its Asc code,
    ''' consuming Data one character at a time. Example: "Ab" gives "%41%62". An empty string
    ''' returns an empty result.
    ''' </summary>
    Function StrToHex(ByVal Data As String) As String
        Dim Temp As String = ""
        While Data.Length > 0
            Dim X As String = Hex(Asc(Data.Substring(0, 1)))
            Temp &= "%" & X
            Data = Data.Substring(1, Data.Length - 1)
        End While
        Return Temp
    End Function

    Private Sub CalendrierDesPaiementsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalendrierDesPaiementsToolStripMenuItem.Click
        Frm_InvoiceDayTable.Show()
    End Sub

    ''' <summary>
    ''' For each checked red client, creates an order: a Client_Jet row recording the used tokens,
    ''' and a Facture_Admin invoice for used tokens times the latest price. It then shows
    ''' Frm_Facture for that invoice. When the client's newest invoice is dated today, nothing is
    ''' created, so a second run on the same day adds nothing. Clients with no invoice at all take
    ''' the else branch, which repeats the same steps.
    ''' </summary>
    Private Sub CréerUnBonDeCommandeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CréerUnBonDeCommandeToolStripMenuItem.Click
        Dim ssql As String
        Dim price As Double
        Dim price_2 As Double
        Dim used_price As Double
        Dim generate_new_facture_id, generate_new_facture_id_2 As Integer

        For i = 0 To LstVw_Coursurs.Items.Count - 1

            ' LoadCoursur sets red only when today is the client's invoice day and tokens were
            ' used, so the colour carries both conditions.
            If LstVw_Coursurs.Items(i).Checked = True And LstVw_Coursurs.Items(i).BackColor = Color.Red Then
                Client_ID = LstVw_Coursurs.Items(i).Text
                MySqlConnection1.Open()

                ' Newest first, so row 0 is the latest invoice; its column index 7 is read as the
                ' invoice date.
                ssql = "SELECT * FROM Facture_Admin where corsur_id=:corsur_id ORDER BY generation_date DESC;"

                Dim dt As New DataTable
                Dim myCommand As New MySqlCommand
                Dim adapter As New MySqlDataAdapter

                myCommand.Connection = MySqlConnection1
                myCommand.CommandText = ssql
                myCommand.Parameters.AddWithValue("corsur_id", CStr(Client_ID))

                With adapter
                    .SelectCommand = myCommand
                    .Fill(dt)
                End With

                Dim MyRecordReader As MySqlDataReader
                MyRecordReader = myCommand.ExecuteReader
                MyRecordReader.Read()
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    Dim order_date As Date
                    order_date = dt.Rows(0).Item(7)
                    If order_date <> Date.Today Then
                        MyRecordReader.Close()

                        'Poluhanie aktualnii 4enu
                        Dim alledor_web_datatable_2 As New DataTable
                        Dim myCommand_2 As New MySqlCommand
                        Dim adapter_2 As New MySqlDataAdapter
                        Dim ssql_2 As String
                        ' Price is column index 3 of the newest Client_Price row for this client
                        ' under globaladmin_id_const. If there is no such row, price keeps its
                        ' previous value, which is 0 on first use.
                        ssql_2 = "SELECT * FROM Client_Price where globaladmin_id=:globaladmin_id and corsur_id=:corsur_id ORDER BY change_date DESC;"
                        myCommand_2.Connection = MySqlConnection1
                        myCommand_2.CommandText = ssql_2
                        myCommand_2.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                        myCommand_2.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
                        With adapter_2
                            .SelectCommand = myCommand_2
                            .Fill(alledor_web_datatable_2)
                        End With
                        Dim MyRecordReader_2 As MySqlDataReader
                        MyRecordReader_2 = myCommand.ExecuteReader
                        MyRecordReader_2.Read()
                        If alledor_web_datatable_2.Rows.Count > 0 Then
                            price = alledor_web_datatable_2.Rows(0).Item(3)
                        End If
                        MyRecordReader_2.Close()
                        Dim facture_dt As New DataTable
                        Dim myCommand_5 As New MySqlCommand
                        Dim adapter_5 As New MySqlDataAdapter
                        Dim ssql_5 As String
                        ' The new invoice number is one above the largest facture_id across all
                        ' clients, or 1 when the table is empty. Example: a largest value of 41
                        ' gives 42.
                        ssql_5 = "SELECT MAX(facture_id) FROM Facture_Admin ;"
                        myCommand_5.Connection = MySqlConnection1
                        myCommand_5.CommandText = ssql_5
                        With adapter_5
                            .SelectCommand = myCommand_5
                            .Fill(facture_dt)
                        End With
                        Dim MyRecordReader_5 As MySqlDataReader
                        MyRecordReader_5 = myCommand_5.ExecuteReader
                        MyRecordReader_5.Read()
                        If facture_dt.Rows.Count > 0 Then
                            If Not IsDBNull(facture_dt.Rows(0).Item(0)) Then
                                generate_new_facture_id = facture_dt.Rows(0).Item(0) + 1
                            Else
                                generate_new_facture_id = 1
                            End If
                        End If

                        MyRecordReader_5.Close()

                        Dim ClientProfileData As New DataTable
                        Dim ssql_3 As String
                        ' Client profile row. Its column index 4 supplies the company written by
                        ' both inserts, and column index 13 decides the rest reset. Rows(0)
                        ' requires the client to exist in Client_login.
                        ssql_3 = "SELECT * FROM Client_login where corsur_id=:corsur_id;"
                        myCommand.Connection = MySqlConnection1
                        myCommand.CommandText = ssql_3
                        With adapter
                            .SelectCommand = myCommand
                            .Fill(ClientProfileData)
                        End With
                        Dim MyRecordReader2 As MySqlDataReader
                        MyRecordReader2 = myCommand.ExecuteReader
                        MyRecordReader2.Read()

                        MyRecordReader2.Close()

                        ' UsedJetNumb reads the caches from the last LoadCoursur, so this call and
                        ' the one for jeton return the same count. Example: 7 used tokens at 12.5
                        ' give 87.5. Rounding to 2 decimals away from zero turns 87.125 into
                        ' 87.13.
                        used_price = Math.Round((UsedJetNumb(Client_ID) * price), 2, MidpointRounding.AwayFromZero)

                        ' UsedJetNumb sums column index 4 of Client_Jet rows. When that column is
                        ' jeton, the count recorded here offsets the consumed count, so after the
                        ' reload a non-prepaid client shows 0 used and is no longer red.
                        ssql = "INSERT INTO Client_Jet ( globaladmin_id, corsur_id, facture_id, compagny, jeton, request_date ) VALUES ( :globaladmin_id, :corsur_id, :facture_id, :compagny, :jeton, :request_date )"
                        Dim myCommand9 As New MySqlCommand()
                        myCommand9.Connection = MySqlConnection1
                        myCommand9.CommandText = ssql
                        myCommand9.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                        myCommand9.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
                        myCommand9.Parameters.AddWithValue("facture_id", CStr(generate_new_facture_id))
                        myCommand9.Parameters.AddWithValue("compagny", ClientProfileData.Rows(0).Item(4).ToString)
                        myCommand9.Parameters.AddWithValue("jeton", CStr(UsedJetNumb(Client_ID)))
                        myCommand9.Parameters.AddWithValue("request_date", System.DateTime.Now.ToString("yyyy-MM-dd"))
                        myCommand9.ExecuteNonQuery()

                        ssql = "INSERT INTO Facture_Admin ( globaladmin_id, corsur_id, facture_id, compagny, total_price, generation_date ) VALUES ( :globaladmin_id, :corsur_id, :facture_id, :compagny, :total_price, :generation_date )"
                        Dim myCommand5 As New MySqlCommand()
                        myCommand5.Connection = MySqlConnection1
                        myCommand5.CommandText = ssql
                        myCommand5.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                        myCommand5.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
                        myCommand5.Parameters.AddWithValue("facture_id", CStr(generate_new_facture_id))
                        myCommand5.Parameters.AddWithValue("compagny", ClientProfileData.Rows(0).Item(4).ToString)
                        myCommand5.Parameters.AddWithValue("total_price", used_price.ToString)
                        myCommand5.Parameters.AddWithValue("generation_date", System.DateTime.Now.ToString("yyyy-MM-dd"))
                        myCommand5.ExecuteNonQuery()

                        ' Any value other than "Oui" in profile column index 13 resets this
                        ' client's rest to 1000.
                        If ClientProfileData.Rows(0).Item(13) <> "Oui" Then
                            ssql = "UPDATE Client_login set rest='1000' where globaladmin_id=:globaladmin_id and corsur_id=:corsur_id"
                            Dim myCommand3 As New MySqlCommand()
                            myCommand3.Connection = MySqlConnection1
                            myCommand3.CommandText = ssql
                            myCommand3.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                            myCommand3.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
                            myCommand3.ExecuteNonQuery()
                        End If


                        ' The date label and the shared NumeroFacturePrint are set before Show, so
                        ' the invoice form opens on the new invoice number.
                        Frm_Facture.Lbl_datefact.Text = System.DateTime.Now.ToString("yyyy-MM-dd")
                        NumeroFacturePrint = generate_new_facture_id
                        Frm_Facture.Show()


                    End If
                Else
                    ' No invoice exists yet for this client. The same steps as the branch above
                    ' run, using price_2 and generate_new_facture_id_2.
                    MyRecordReader.Close()

                    'Poluhanie aktualnii 4enu
                    Dim alledor_web_datatable_2 As New DataTable
                    Dim myCommand_2 As New MySqlCommand
                    Dim adapter_2 As New MySqlDataAdapter
                    Dim ssql_2 As String
                    ssql_2 = "SELECT * FROM Client_Price where globaladmin_id=:globaladmin_id and corsur_id=:corsur_id ORDER BY change_date DESC;"
                    myCommand_2.Connection = MySqlConnection1
                    myCommand_2.CommandText = ssql_2
                    myCommand_2.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                    myCommand_2.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
                    With adapter_2
                        .SelectCommand = myCommand_2
                        .Fill(alledor_web_datatable_2)
                    End With
                    Dim MyRecordReader_2 As MySqlDataReader
                    MyRecordReader_2 = myCommand.ExecuteReader
                    MyRecordReader_2.Read()
                    If alledor_web_datatable_2.Rows.Count > 0 Then
                        price_2 = alledor_web_datatable_2.Rows(0).Item(3)
                    End If
                    MyRecordReader_2.Close()
                    Dim facture_dt As New DataTable
                    Dim myCommand_5 As New MySqlCommand
                    Dim adapter_5 As New MySqlDataAdapter
                    Dim ssql_5 As String
                    ssql_5 = "SELECT MAX(facture_id) FROM Facture_Admin ;"
                    myCommand_5.Connection = MySqlConnection1
                    myCommand_5.CommandText = ssql_5
                    With adapter_5
                        .SelectCommand = myCommand_5
                        .Fill(facture_dt)
                    End With
                    Dim MyRecordReader_5 As MySqlDataReader
                    MyRecordReader_5 = myCommand_5.ExecuteReader
                    MyRecordReader_5.Read()
                    If facture_dt.Rows.Count > 0 Then
                        If Not IsDBNull(facture_dt.Rows(0).Item(0)) Then
                            generate_new_facture_id_2 = facture_dt.Rows(0).Item(0) + 1
                        Else
                            generate_new_facture_id_2 = 1
                        End If
                    End If

                    MyRecordReader_5.Close()

                    Dim ClientProfileData_2 As New DataTable
                    Dim ssql_3 As String
                    ssql_3 = "SELECT * FROM Client_login where corsur_id=:corsur_id;"
                    myCommand.Connection = MySqlConnection1
                    myCommand.CommandText = ssql_3
                    With adapter
                        .SelectCommand = myCommand
                        .Fill(ClientProfileData_2)
                    End With
                    Dim MyRecordReader2 As MySqlDataReader
                    MyRecordReader2 = myCommand.ExecuteReader
                    MyRecordReader2.Read()

                    MyRecordReader2.Close()

                    ' Same rounding as above; price_2 stays 0 when the client has no Client_Price
                    ' row under globaladmin_id_const.
                    used_price = Math.Round((UsedJetNumb(Client_ID) * price_2), 2, MidpointRounding.AwayFromZero)

                    ssql = "INSERT INTO Client_Jet ( globaladmin_id, corsur_id, facture_id, compagny, jeton, request_date ) VALUES ( :globaladmin_id, :corsur_id, :facture_id, :compagny, :jeton, :request_date )"
                    Dim myCommand9 As New MySqlCommand()
                    myCommand9.Connection = MySqlConnection1
                    myCommand9.CommandText = ssql
                    myCommand9.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                    myCommand9.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
                    myCommand9.Parameters.AddWithValue("facture_id", CStr(generate_new_facture_id_2))
                    myCommand9.Parameters.AddWithValue("compagny", ClientProfileData_2.Rows(0).Item(4).ToString)
                    myCommand9.Parameters.AddWithValue("jeton", CStr(UsedJetNumb(Client_ID)))
                    myCommand9.Parameters.AddWithValue("request_date", System.DateTime.Now.ToString("yyyy-MM-dd"))
                    myCommand9.ExecuteNonQuery()

                    ssql = "INSERT INTO Facture_Admin ( globaladmin_id, corsur_id, facture_id, compagny, total_price, generation_date ) VALUES ( :globaladmin_id, :corsur_id, :facture_id, :compagny, :total_price, :generation_date )"
                    Dim myCommand5 As New MySqlCommand()
                    myCommand5.Connection = MySqlConnection1
                    myCommand5.CommandText = ssql
                    myCommand5.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                    myCommand5.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
                    myCommand5.Parameters.AddWithValue("facture_id", CStr(generate_new_facture_id_2))
                    myCommand5.Parameters.AddWithValue("compagny", ClientProfileData_2.Rows(0).Item(4).ToString)
                    myCommand5.Parameters.AddWithValue("total_price", used_price.ToString)
                    myCommand5.Parameters.AddWithValue("generation_date", System.DateTime.Now.ToString("yyyy-MM-dd"))
                    myCommand5.ExecuteNonQuery()

                    If ClientProfileData_2.Rows(0).Item(13) <> "Oui" Then
                        ssql = "UPDATE Client_login set rest='1000' where globaladmin_id=:globaladmin_id and corsur_id=:corsur_id"
                        Dim myCommand3 As New MySqlCommand()
                        myCommand3.Connection = MySqlConnection1
                        myCommand3.CommandText = ssql
                        myCommand3.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                        myCommand3.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
                        myCommand3.ExecuteNonQuery()
                    End If


                    Frm_Facture.Lbl_datefact.Text = System.DateTime.Now.ToString("yyyy-MM-dd")
                    NumeroFacturePrint = generate_new_facture_id_2
                    Frm_Facture.Show()

                End If

                MyRecordReader.Close()
            End If

        Next
        ' Reloads while the connection is still open, then closes it. If no row was processed,
        ' LoadCoursur opens the connection itself.
        LoadCoursur()
        MySqlConnection1.Close()
    End Sub

    ''' <summary>
    ''' Returns the tokens a client has consumed, computed from the caches: student rows are counted
    ''' in StdntUsedJet, and paid tokens are summed from PayedJet column index 4. When ifoneshot is
    ''' "Oui" it returns the student count; otherwise it returns count minus paid, falling back to
    ''' the count if that is negative. Example: 12 students and 10 paid give 2; 15 paid gives -3,
    ''' returned as 12. No student rows give 0.
    ''' </summary>
    Private Function UsedJetNumb(ByVal clientid As String) As Integer
        Dim i, t As Integer

        ' Clone copies only the schema. The matching rows are imported below, so the tables hold a
        ' single client's rows.
        Dim pj = PayedJet.Clone
        Dim sdj = StdntUsedJet.Clone


        ' The PayedJet filter compares corsur_id unquoted, as a number, so clientid must be
        ' numeric text. The StdntUsedJet filter compares it as a quoted string.
        Dim proverka As DataRow() = PayedJet.Select("corsur_id=" & clientid)
        Dim Students As DataRow() = StdntUsedJet.Select("corsur_id='" & clientid & "'")

        Dim dRow As DataRow
        For Each dRow In proverka
            pj.ImportRow(dRow)
        Next
        Dim dRow2 As DataRow
        For Each dRow2 In Students
            sdj.ImportRow(dRow2)
        Next

        Dim used_jet As Integer


        If pj.Rows.Count > 0 Then
            For y = 0 To pj.Rows.Count - 1
                t = t + pj.Rows(y).Item(4)
            Next
        Else
            t = 0
        End If

        If sdj.Rows.Count > 0 Then
            If ifoneshot = "Oui" Then
                used_jet = sdj.Rows.Count
            Else
                used_jet = sdj.Rows.Count - t
            End If
        Else
            used_jet = 0
        End If

        If used_jet < 0 Then
            used_jet = sdj.Rows.Count
        End If
        Return used_jet

    End Function

    ''' <summary>
    ''' Loads every Stdnts_SentLogin row into StdntUsedJet and every Client_Jet row into PayedJet,
    ''' with no administrator filter. It opens the connection if needed and leaves it open for the
    ''' caller.
    ''' </summary>
    Sub CreateAllDataTables()
        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If

        Dim ssql, ssql2 As String
        Dim MyRecordReader2 As MySqlDataReader
        Dim MyRecordReader As MySqlDataReader

        ssql = "SELECT * from Stdnts_SentLogin;"
        Dim adapter As New MySqlDataAdapter
        Dim myCommand As New MySqlCommand

        StdntUsedJet.Clear()
        With myCommand
            .CommandText = ssql
            .Connection = MySqlConnection1
        End With
        With adapter
            .SelectCommand = myCommand
            .Fill(StdntUsedJet)
        End With
        MyRecordReader2 = myCommand.ExecuteReader
        MyRecordReader2.Read()
        MyRecordReader2.Close()

        ssql2 = "SELECT * from Client_Jet;"
        Dim adapter2 As New MySqlDataAdapter
        Dim myCommand2 As New MySqlCommand

        PayedJet.Clear()
        With myCommand2
            .CommandText = ssql2
            .Connection = MySqlConnection1
        End With
        With adapter2
            .SelectCommand = myCommand2
            .Fill(PayedJet)
        End With
        MyRecordReader = myCommand2.ExecuteReader
        MyRecordReader.Read()
        MyRecordReader.Close()

    End Sub

End Class
