''' <summary>
''' Registers a new client account in a MySQL database from the form fields, in one of two modes
''' picked by radio buttons: a one-shot client, whose token count is entered and invoiced at once,
''' or an en-compte client. The create handler validates the input and asks for confirmation. It
''' then uses one connection to read the standard price and the current highest invoice and client
''' ids, takes highest plus one as the new ids, and writes the client row, its price row and the
''' rows for the chosen mode. The radio button handlers enable or disable the token field, which
''' also decides whether the empty-field check covers it. After saving, the form shows instructions
''' for the mode, may open the invoice form, and closes.
''' </summary>
Public Class Frm_CreateAcc

    Private Sub Btn_Create_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Create.Click

        Dim numFacture As Integer

        Dim selectCmd2 As Devart.Data.MySql.MySqlCommand
        Dim reader2 As Devart.Data.MySql.MySqlDataReader
        Dim MySqlDataAdapter2 As Devart.Data.MySql.MySqlDataAdapter
        Dim dt2 As DataTable

        Dim selectCmd5 As Devart.Data.MySql.MySqlCommand
        Dim reader5 As Devart.Data.MySql.MySqlDataReader
        Dim MySqlDataAdapter5 As Devart.Data.MySql.MySqlDataAdapter
        Dim dt5 As DataTable

        ' Only one-shot mode needs a token count. Text that does not parse as an Integer, such as
        ' "12a", stops the handler before anything is written.
        If Me.RdBt_OneShot.Checked = True Then
            Try
                Dim string_num As Integer = Integer.Parse(TxtBx_max.Text)
            Catch ex As FormatException
                MsgBox("Nombre de jetons n'est pas correcte!")
                Dim st As New StackTrace(ex, True)
                ' The line number comes from the exception's first stack frame and is filled in
                ' only when debug symbols are available; otherwise it reads 0.
                MsgBox(ex.Message + vbCrLf + "Error in CreateAccbtn - Line number:" + st.GetFrame(0).GetFileLineNumber().ToString())
                Return
            End Try
        End If

        'test if one Textbox is empty (verify if the Frame is not empty)

        For Each c As Control In Me.Controls
            ' Only direct children of the form are checked, so a TextBox inside a container is
            ' not. Disabled boxes, such as the token count in en-compte mode, are skipped.
            If c.GetType() Is GetType(TextBox) And c.Text = "" And c.Enabled = True Then
                MsgBox("Veuillez remplir toutes les champs!")
                Return
            End If
        Next

        ' Each label is shown with its entered value. Answering No leaves the form open and saves
        ' nothing.
        Dim result As Integer = MessageBox.Show("Veuillez vérifier les informations saisies et confirmer leur validité !" & vbCrLf & Lbl_compagny.Text & TxtBx_compagny.Text & vbCrLf & Lbl_ville.Text & TxtBx_ville.Text & vbCrLf & Lbl_zip.Text & TxtBx_zip.Text & vbCrLf & Lbl_adress.Text & TxtBx_adress.Text & vbCrLf & Lbl_contact.Text & TxtBx_contact.Text & vbCrLf & Lbl_tel.Text & TxtBx_tel.Text & vbCrLf & Lbl_max.Text & TxtBx_max.Text & vbCrLf & Lbl_email.Text & TxtBx_email.Text, "Attention!", MessageBoxButtons.YesNo)
        If result = System.Windows.Forms.DialogResult.No Then
            MessageBox.Show("Les modifications ne sont pas prises en compte.")
        Else
            If result = System.Windows.Forms.DialogResult.Yes Then

                ' When the one-shot choice is hidden, the prefix is written into the text box
                ' itself, so every insert below stores the prefixed company name.
                If Me.RdBt_OneShot.Visible = False Then
                    TxtBx_compagny.Text = "ADP UO/ENTITE : " & Me.TxtBx_compagny.Text
                End If
                Dim insertstring As String
                Dim commandstring As String
                Dim commandstring2 As String
                Dim selectCommand3 As Devart.Data.MySql.MySqlCommand
                Dim selectCommand4 As Devart.Data.MySql.MySqlCommand

                ' All queries and inserts below share this connection, which is closed after the
                ' last insert.
                If Me.MySqlConnection1.State = ConnectionState.Closed Then
                    Me.MySqlConnection1.Open()
                End If

                Dim MySqlDataAdapter4 As New Devart.Data.MySql.MySqlDataAdapter
                Dim Dt4 As New DataTable
                Dim cmdstring4 As String

                cmdstring4 = "SELECT * FROM Start_Price where globaladmin_id=:globaladmin_id ;"
                selectCommand4 = New Devart.Data.MySql.MySqlCommand
                selectCommand4.Connection = Me.MySqlConnection1
                selectCommand4.CommandText = cmdstring4
                selectCommand4.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                With MySqlDataAdapter4
                    .SelectCommand = selectCommand4
                    .Fill(Dt4)
                End With
                ' The adapter has already filled Dt4, and this reader runs the same query again.
                ' HasRows only decides whether the first row's second column is copied into
                ' StandartPrice; with no rows, StandartPrice keeps whatever value it already held.
                Dim reader4 As Devart.Data.MySql.MySqlDataReader
                reader4 = selectCommand4.ExecuteReader()
                reader4.Read()

                ' Check if there is standard price
                If reader4.HasRows Then

                    StandartPrice = CDbl(Dt4.Rows(0)(1))
                End If
                ' The reader is closed before the next command runs on the same connection,
                ' because a connection serves one open reader at a time.
                reader4.Close()


                dt5 = New DataTable
                selectCmd5 = New Devart.Data.MySql.MySqlCommand
                MySqlDataAdapter5 = New Devart.Data.MySql.MySqlDataAdapter
                Dim cmdstring5 As String

                ' SELECT Command to collect MAX ID of invoice in MySQL Facture_Admin
                cmdstring5 = "SELECT MAX(facture_id) FROM Facture_Admin ;"
                selectCmd5.Connection = Me.MySqlConnection1
                selectCmd5.CommandText = cmdstring5
                With MySqlDataAdapter5
                    .SelectCommand = selectCmd5
                    .Fill(dt5)
                End With
                reader5 = selectCmd5.ExecuteReader()
                reader5.Read()

                If reader5.HasRows Then
                    ' MAX returns one row even on an empty table, holding NULL, so the first
                    ' invoice gets 1; a highest id of 41 gives 42. The number is computed in both
                    ' modes but used only by the one-shot inserts and the invoice form.
                    If Not IsDBNull(dt5.Rows(0)(0)) Then
                        numFacture = dt5.Rows(0)(0) + 1
                    Else
                        numFacture = 1
                    End If
                End If
                reader5.Close()

                MySqlDataAdapter2 = New Devart.Data.MySql.MySqlDataAdapter
                dt2 = New DataTable
                Dim num2 As Integer

                Dim cmdstring2 As String

                cmdstring2 = "SELECT MAX(corsur_id) FROM Client_login;"
                selectCmd2 = New Devart.Data.MySql.MySqlCommand

                'SELECT Command to collect MAX ID of client in MySQL Client_Login
                selectCmd2.Connection = Me.MySqlConnection1
                selectCmd2.CommandText = cmdstring2
                With MySqlDataAdapter2
                    .SelectCommand = selectCmd2
                    .Fill(dt2)
                End With

                reader2 = selectCmd2.ExecuteReader()
                reader2.Read()

                ' Client ids follow the same highest-plus-one rule: a NULL maximum becomes 0 and
                ' then 1, and a highest id of 7 gives 8.
                If Not IsDBNull(dt2.Rows(0)(0)) Then
                    num2 = dt2.Rows(0)(0)
                Else : num2 = 0
                End If

                reader2.Close()

                num2 = num2 + 1
                ' Client_ID, declared outside this form, receives the new client id.
                Client_ID = num2

                ' One-shot rows store the token count in max and 'Oui' in one_shot. En-compte rows
                ' leave max empty and set rest to '1000'. In both modes login and password are
                ' stored empty.
                If Me.RdBt_OneShot.Checked = True Then

                    insertstring = "INSERT INTO Client_login ( globaladmin_id, corsur_id, login, password, compagny, ville, zip, adress, contact, tel, email, max, rest, validation, one_shot ) VALUES ( :globaladmin_id, :corsur_id, '', '', :compagny, :ville, :zip, :adress, :contact, :tel, :email, :max, '', '', 'Oui')"
                    selectCmd2.Parameters.AddWithValue("max", Me.TxtBx_max.Text)

                Else
                    insertstring = "INSERT INTO Client_login ( globaladmin_id, corsur_id, login, password, compagny, ville, zip, adress, contact, tel, email, max, rest, validation ) VALUES ( :globaladmin_id, :corsur_id, '', '', :compagny, :ville, :zip, :adress, :contact, :tel, :email, '', '1000', '')"

                End If

                'INSERT Command to add Client in MySQL Client_Login
                selectCmd2.Connection = Me.MySqlConnection1
                ' selectCmd2 is reused from the id query, which had no parameters, so the only
                ' parameters bound are the ones added here plus max in one-shot mode.
                selectCmd2.CommandText = insertstring
                With selectCmd2.Parameters
                    .AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                    .AddWithValue("corsur_id", CStr(num2))
                    .AddWithValue("compagny", Me.TxtBx_compagny.Text)
                    .AddWithValue("ville", Me.TxtBx_ville.Text)
                    .AddWithValue("zip", Me.TxtBx_zip.Text)
                    .AddWithValue("adress", Me.TxtBx_adress.Text)
                    .AddWithValue("contact", Me.TxtBx_contact.Text)
                    .AddWithValue("tel", Me.TxtBx_tel.Text)
                    .AddWithValue("email", Me.TxtBx_email.Text)
                End With
                selectCmd2.ExecuteNonQuery()



                'add Price in Client_price table
                commandstring2 = "INSERT INTO Client_Price ( globaladmin_id, corsur_id, compagny, price, change_date ) VALUES ( :globaladmin_id, :corsur_id, :compagny, :price, :change_date)"
                selectCmd2.Connection = Me.MySqlConnection1
                selectCmd2.CommandText = commandstring2
                ' Clearing is needed because the command still holds the client insert's
                ' parameters, including max in one-shot mode.
                selectCmd2.Parameters.Clear()
                With selectCmd2.Parameters
                    .AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                    .AddWithValue("corsur_id", CStr(num2))
                    .AddWithValue("compagny", Me.TxtBx_compagny.Text)
                    ' Every new client starts at the standard price read above, dated today in
                    ' yyyy-MM-dd form.
                    .AddWithValue("price", CStr(StandartPrice))
                    .AddWithValue("change_date", Date.Now.ToString("yyyy-MM-dd"))
                End With
                selectCmd2.ExecuteNonQuery()

                If Me.RdBt_OneShot.Checked = True Then
                    'add Jeton in MySQL Client_Jet
                    commandstring = "INSERT INTO Client_Jet ( globaladmin_id, corsur_id, facture_id, compagny, jeton, request_date ) VALUES ( :globaladmin_id, :corsur_id, :facture_id, :compagny, :jeton, :request_date)"
                    ' A fresh command is created for each remaining insert so that no earlier
                    ' parameters carry over. The token row and the invoice row share numFacture,
                    ' which links them.
                    selectCommand4 = New Devart.Data.MySql.MySqlCommand
                    With selectCommand4
                        .CommandText = commandstring
                        .Connection = Me.MySqlConnection1
                    End With
                    With selectCommand4.Parameters
                        .AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                        .AddWithValue("corsur_id", CStr(num2))
                        .AddWithValue("facture_id", CStr(numFacture))
                        .AddWithValue("compagny", Me.TxtBx_compagny.Text)
                        .AddWithValue("jeton", Me.TxtBx_max.Text)
                        .AddWithValue("request_date", Date.Now.ToString("yyyy-MM-dd"))
                    End With
                    selectCommand4.ExecuteNonQuery()
                    insertstring = "INSERT INTO Facture_Admin ( globaladmin_id, corsur_id, facture_id, compagny, total_price, generation_date ) VALUES ( :globaladmin_id, :corsur_id, :facture_id, :compagny, :total_price, :generation_date)"
                    selectCommand3 = New Devart.Data.MySql.MySqlCommand
                    With selectCommand3
                        .CommandText = insertstring
                        .Connection = Me.MySqlConnection1
                    End With
                    With selectCommand3.Parameters
                        .AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                        .AddWithValue("corsur_id", CStr(num2))
                        .AddWithValue("facture_id", CStr(numFacture))
                        .AddWithValue("compagny", Me.TxtBx_compagny.Text)
                        ' The invoice total is the token count times the standard price; for
                        ' example, 10 tokens at 12.5 give 125.
                        .AddWithValue("total_price", CStr(CInt(Me.TxtBx_max.Text) * StandartPrice))
                        .AddWithValue("generation_date", Date.Now.ToString("yyyy-MM-dd"))
                    End With
                    selectCommand3.ExecuteNonQuery()
                End If

                If Me.RdBtn_EnCompte.Checked = True Then
                    ' En-compte clients get a fixed invoice day of 30.
                    Dim InvoiceDay As Integer = 30
                    commandstring = "INSERT INTO Client_InvoiceDay ( globaladmin_id, corsur_id, compagny, invoice_day) VALUES (:globaladmin_id, :corsur_id, :compagny, :invoice_day);"
                    selectCommand4 = New Devart.Data.MySql.MySqlCommand
                    With selectCommand4
                        .CommandText = commandstring
                        .Connection = Me.MySqlConnection1
                    End With
                    With selectCommand4.Parameters
                        .AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                        .AddWithValue("corsur_id", CStr(num2))
                        .AddWithValue("compagny", Me.TxtBx_compagny.Text)
                        .AddWithValue("invoice_day", CStr(InvoiceDay))
                    End With
                    selectCommand4.ExecuteNonQuery()
                End If
                Me.MySqlConnection1.Close()

            End If
            ' These messages appear only after a confirmed save. Which one is shown depends on the
            ' mode and on which radio buttons are visible.
            If Me.RdBt_OneShot.Checked = True Then
                MsgBox("Afin de valider votre statut client ponctuel merci de:" & vbCrLf & "1. Sauvegarder et imprimer le bon de commande;" & vbCrLf & "2. Règler le bon de commande;" & vbCrLf & "3. Retourner le bon de commande avec votre règlement à HUB SAFE TRAINING." & vbCrLf & "Une fois les documents réceptionnés nous serons en mesure de vous confirmer votre statut client ponctuel et de vous communiquer vos identifiants.", MsgBoxStyle.Information)

                ' NumeroFacturePrint hands the new invoice number to the invoice form, which is
                ' shown through its default instance with today's date.
                NumeroFacturePrint = numFacture
                Frm_Facture.Lbl_datefact.Text = Date.Now.ToString("yyyy-MM-dd")
                Frm_Facture.Show()

            ElseIf Me.RdBtn_EnCompte.Checked = True And Me.RdBt_OneShot.Visible = True Then
                Dim answer As Integer
                answer = MsgBox("Afin de valider votre statut client en compte merci de:" & vbCrLf & "1. Télécharger et imprimer le contrat de prestation;" & vbCrLf & "2. Compléter celui-ci sans oublier d’apposer le tampon de votre entreprise en plus de votre signature;" & vbCrLf & "3. Retourner le contrat par courrier à l’adresse figurant dans le document" & vbCrLf & "Une fois le document réceptionné nous serons en mesure de vous confirmer votre statut client en compte et de vous communiquer vos identifiants.")
                ' The contract document opens only if the message box is closed with OK.
                If answer = MsgBoxResult.Ok Then
                    OpenWithDefault("http://contracts.example/DOC/CONTRAT_FOAD_1.pdf")
                End If

            ElseIf Me.RdBtn_EnCompte.Visible = False And Me.RdBt_OneShot.Visible = False Then
                ' This branch is reached when neither mode button is visible, one of the cases in
                ' which the company name was prefixed above.
                MsgBox("Votre inscription est terminée." + vbCrLf + "Cette étape confirme le succès de votre inscription sur notre plateforme de e-learning." + vbCrLf + "Une confirmation vous sera envoyée à l'adresse courriel que vous avez fournie dans l’attente d’une délivrance des mot de passe et login.", MsgBoxStyle.Information)

            End If
            ' The form closes only after a confirmed save; after No it stays open so the entries
            ' can be corrected.
            Me.Close()
        End If
    End Sub

    Private Sub btn_CreateAccCancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_CreateAccCancel.Click
        ' Returns to the login form without saving anything.
        Frm_Login.Show()
        Me.Close()
    End Sub

    Private Sub RdBt_OneShot_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdBt_OneShot.CheckedChanged
        ' This handler runs on both checking and unchecking and ignores the new state, so it
        ' always enables the field; disabling is left to the en-compte handler.
        Lbl_max.Enabled = True
        TxtBx_max.Enabled = True

    End Sub

    Private Sub RdBtn_EnCompte_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdBtn_EnCompte.CheckedChanged
        ' Disabling the box also exempts it from the empty-field check, and clearing it drops any
        ' count typed earlier.
        Lbl_max.Enabled = False
        TxtBx_max.Enabled = False
        TxtBx_max.Text = ""

    End Sub

    Private Sub Label1_Click_1(sender As System.Object, e As System.EventArgs) Handles Label1.Click
        ' Each help label only shows its help form; nothing on this form changes.
        Frm_AddAccHelp_EnCompte.Show()
    End Sub

    Private Sub lbl_helpOneShot_Click(sender As System.Object, e As System.EventArgs) Handles lbl_helpOneShot.Click

        Frm_AccAddHelp_OneShot.Show()
    End Sub

End Class
