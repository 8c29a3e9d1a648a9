Imports Devart.Data.MySql

Public Class Frm_AddJet
    ''' <summary>
    ''' Buys the token count typed in the text box for the current client. It looks up the unit
    ''' price, takes the next invoice number and writes a Client_Jet request row and a Facture_Admin
    ''' invoice row. It then raises the token maximum in Client_login and opens Frm_Facture on the
    ''' new invoice.
    ''' </summary>
    Private Sub Bttn_AddJet_Click(sender As System.Object, e As System.EventArgs) Handles Bttn_AddJet.Click
        Dim Newjet As Integer

        If (TxtBx_AddJet.Text <> "") Then
            ' TryParse leaves Newjet at 0 when the text overflows Integer (e.g. "99999999999"), so
            ' such input falls through to the warning below.
            Integer.TryParse(TxtBx_AddJet.Text, Newjet)
        Else
            Newjet = 0
        End If

        If (Newjet > 0) Then


            ' The connection is opened only if it is closed, and every command below shares it.
            If (MySqlConnection1.State = ConnectionState.Closed) Then
                MySqlConnection1.Open()
            End If

            Dim sqlAdapter As New MySqlDataAdapter
            Dim dt As New DataTable
            Dim sqlCommand As New MySqlCommand

            ' Newest client-specific price first, because of ORDER BY change_date DESC.
            Dim queryword = "SELECT * FROM " + "Client_Price" + " where " + "globaladmin_id" + "=@globaladmin_id and " + "corsur_id" + "=@corsur_id ORDER BY change_date DESC;"

            sqlCommand.Connection = MySqlConnection1
            sqlCommand.CommandText = queryword
            sqlCommand.Parameters.AddWithValue("@globaladmin_id", CStr(GlobalVariables.globaladmin_id_const))
            sqlCommand.Parameters.AddWithValue("@corsur_id", CStr(GlobalVariables.Client_ID))
            sqlAdapter.SelectCommand = sqlCommand

            sqlAdapter.Fill(dt)
            Dim sqlreader1 As MySqlDataReader = sqlCommand.ExecuteReader()
            sqlreader1.Read()

            If sqlreader1.HasRows = True Then
                ' Column 3 of the newest row becomes the price. If neither this query nor the
                ' Start_Price fallback returns rows, StandartPrice keeps whatever value it already
                ' held.
                GlobalVariables.StandartPrice = dt.Rows(0)(3)
            Else
                sqlreader1.Close()
                ' Reset drops both rows and columns, so the next Fill builds the table from
                ' Start_Price alone.
                dt.Reset()

                Dim queryword1 As String = "SELECT * FROM " & "Start_Price" & " where " & "globaladmin_id" & "=@globaladmin_id ;"

                sqlCommand.Connection = MySqlConnection1
                sqlCommand.CommandText = queryword1
                ' The command is reused, so its old parameters are cleared before @globaladmin_id
                ' is added again.
                sqlCommand.Parameters.Clear()
                sqlCommand.Parameters.AddWithValue("@globaladmin_id", CStr(GlobalVariables.globaladmin_id_const))
                sqlAdapter.SelectCommand = sqlCommand
                sqlAdapter.Fill(dt)
                Dim sqlreader As MySqlDataReader = sqlCommand.ExecuteReader()
                sqlreader.Read()

                If sqlreader.HasRows = True Then
                    GlobalVariables.StandartPrice = dt.Rows(0)(1)

                End If
                sqlreader.Close()
            End If
            sqlreader1.Close()

            '-----------------------New Facture id ---------------------------------------
            Dim sqlAdapter1 As New MySqlDataAdapter
            Dim dt1 As New DataTable
            Dim sqlCommand1 As New MySqlCommand
            Dim NewFacture_id As Integer
            ' MAX over the whole table yields one row, which is NULL when Facture_Admin is empty.
            Dim NBFactureQuery As String = "SELECT " + "MAX(facture_id)" + " FROM " + "Facture_Admin" + " ;"

            sqlCommand1.Connection = MySqlConnection1
            sqlCommand1.CommandText = NBFactureQuery
            sqlAdapter1.SelectCommand = sqlCommand1
            sqlAdapter1.Fill(dt1)
            Dim NBfactureReader As MySqlDataReader = sqlCommand1.ExecuteReader()
            NBfactureReader.Read()

            If NBfactureReader.HasRows = True Then
                ' For example, a maximum of 41 gives invoice 42, and an empty table gives 1.
                If (IsDBNull(dt1.Rows(0)(0)) = False) Then
                    NewFacture_id = dt1.Rows(0)(0) + 1
                Else
                    NewFacture_id = 1
                End If
            End If
            NBfactureReader.Close()
            '-----------------------------------------------------------------------------------


            Dim readerjoin As MySqlDataReader
            Dim sqlcommand3 As New MySqlCommand
            Dim sqlAdapter3 As New MySqlDataAdapter
            Dim dt3 As New DataTable

            ' The client's Client_login row supplies the company name (column 4) used by both
            ' inserts, so at least one row must exist for dt3.Rows(0) to succeed.
            Dim Select3 As String = "SELECT * FROM " + "Client_login" + " where " + "corsur_id" + "=@corsur_id;"

            sqlcommand3.Connection = MySqlConnection1
            sqlcommand3.CommandText = Select3
            sqlcommand3.Parameters.AddWithValue("@corsur_id", CStr(GlobalVariables.Client_ID))
            sqlAdapter3.SelectCommand = sqlcommand3
            sqlAdapter3.Fill(dt3)
            readerjoin = sqlcommand3.ExecuteReader()
            readerjoin.Read()
            readerjoin.Close()

            ' The request row and the invoice row share NewFacture_id, which links the token
            ' request to its invoice.
            Dim INSERTCLIENT_JET As String = "INSERT INTO " + "Client_Jet" +
                                          " ( globaladmin_id, corsur_id, facture_id, compagny, jeton, request_date ) VALUES ( @globaladmin_id, @corsur_id, @facture_id, @compagny, @jeton, @request_date )"

            Dim sqlCommand32 As New MySqlCommand
            With sqlCommand32
                .CommandText = INSERTCLIENT_JET
                .Connection = MySqlConnection1
                .Parameters.AddWithValue("@globaladmin_id", CStr(GlobalVariables.globaladmin_id_const))
                .Parameters.AddWithValue("@corsur_id", CStr(GlobalVariables.Client_ID))
                .Parameters.AddWithValue("@facture_id", CStr(NewFacture_id))
                .Parameters.AddWithValue("@compagny", dt3.Rows(0)(4).ToString)
                .Parameters.AddWithValue("@jeton", CStr(CInt(TxtBx_AddJet.Text)))
                .Parameters.AddWithValue("@request_date", Date.Now.ToString("yyyy-MM-dd"))
            End With
            sqlCommand32.ExecuteNonQuery()


            Dim INSERTFACTURE_ADMIN As String = "INSERT INTO " + "Facture_Admin" +
                                         " ( globaladmin_id, corsur_id, facture_id, compagny, total_price, generation_date ) VALUES ( @globaladmin_id, @corsur_id, @facture_id, @compagny, @total_price, @generation_date )"


            Dim sqlCommand31 As New MySqlCommand
            With sqlCommand31
                .CommandText = INSERTFACTURE_ADMIN
                .Connection = MySqlConnection1
                .Parameters.AddWithValue("@globaladmin_id", CStr(GlobalVariables.globaladmin_id_const))
                .Parameters.AddWithValue("@corsur_id", CStr(GlobalVariables.Client_ID))
                .Parameters.AddWithValue("@facture_id", CStr(NewFacture_id))
                .Parameters.AddWithValue("@compagny", dt3.Rows(0)(4).ToString)
                ' Total is tokens times unit price; for example, 5 tokens at a price of 2 stores
                ' "10".
                .Parameters.AddWithValue("@total_price", CStr(CInt(TxtBx_AddJet.Text) * GlobalVariables.StandartPrice))
                .Parameters.AddWithValue("@generation_date", Date.Now.ToString("yyyy-MM-dd"))
            End With
            sqlCommand31.ExecuteNonQuery()

            ' Adds the tokens to the max column of the row matching GlobalVariables.AddJet_id,
            ' whereas the inserts above use GlobalVariables.Client_ID.
            Dim Add_query As String = "UPDATE " + "Client_login" +
                        " SET max= max+@jeton where " + "corsur_id" + "=@corsur_id"
            Dim Addcommand As New MySqlCommand
            With Addcommand
                .CommandText = Add_query
                .Connection = MySqlConnection1
                .Parameters.AddWithValue("@jeton", CStr(CInt(TxtBx_AddJet.Text)))
                .Parameters.AddWithValue("@corsur_id", CStr(GlobalVariables.AddJet_id))
            End With
            Addcommand.ExecuteNonQuery()

            Dim Validation_query As String = "UPDATE " + "Client_login" +
                                " SET validation= '' where " + "corsur_id" + "=@corsur_id"
            Dim Validationcommand As New MySqlCommand
            With Validationcommand
                .CommandText = Validation_query
                .Connection = MySqlConnection1
                .Parameters.AddWithValue("@corsur_id", CStr(GlobalVariables.AddJet_id))
            End With
            ' Only this last update's affected-row count decides which message is shown.
            Dim commandresult As Integer = Validationcommand.ExecuteNonQuery()

            If (commandresult > 0) Then

                MsgBox("Record is Successfully Updated")
            Else
                MsgBox("Record is not Updated")
            End If

            ' This closes the connection held by Pass_Generation, not MySqlConnection1.
            Pass_Generation.SqlConnection.Close()

            Me.Close()

            ' The invoice number reaches Frm_Facture through GlobalVariables, and these lines
            ' still run after Me.Close because they belong to the same handler.
            GlobalVariables.NumeroFacturePrint = NewFacture_id
            Frm_Facture.Lbl_datefact.Text = Date.Now.ToString("yyyy-MM-dd")
            Frm_Facture.Show()
        Else
            MsgBox("Veuillez entrer le nombre de jetons que vous voulez commander ou cliquer sur ""Annuler""")
        End If


    End Sub

    Private Sub TxtBx_AddJet_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBx_AddJet.KeyPress
        ' Keystrokes other than digits and backspace are discarded, so typed input stays numeric.
        If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub Btn_Annuler_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Annuler.Click
        ' Closes the form without touching the database.
        Me.Close()
    End Sub


End Class
