Imports Devart.Data.MySql

Public Class Frm_ChangePrice
    ''' <summary>
    ''' Guard flag for LstVw_Price_ItemChecked: 0 lets the handler act, and 1 makes the nested
    ''' ItemChecked events raised by its own unchecking skip the loop.
    ''' </summary>
    Private uncheck_lust_checkbox As Integer = 0
    ''' <summary>
    ''' Fills LstVw_Price with one row per corsur_id, showing the latest price for the form's
    ''' globaladmin_id. It leaves the connection open, so callers close it afterwards.
    ''' </summary>
    Public Sub LoadPrice()

        'Seulement les plus recents
        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If
        ' The subquery keeps only rows whose change_date equals the newest change_date for the
        ' same corsur_id. GROUP BY then reduces any remaining duplicates to one row per corsur_id.
        Dim sql As String = "SELECT * from Client_Price p where globaladmin_id=:globaladmin_id and change_date=(SELECT MAX(change_date) from Client_Price where corsur_id=p.corsur_id) GROUP BY corsur_id;"
        Dim data_apdter As New MySqlDataAdapter
        Dim sql_cmd As New MySqlCommand

        'Get data via adapter
        Dim dttbl As New DataTable
        With sql_cmd
            .CommandText = sql
            .Connection = MySqlConnection1
            .Parameters.AddWithValue("globaladmin_id", globaladmin_id)
        End With
        With data_apdter
            .SelectCommand = sql_cmd
            ' The displayed rows come from dttbl. The reader opened below runs the same command
            ' again and only decides whether the list is refreshed.
            .Fill(dttbl)
        End With

        'READER  UTILS 
        Dim reader As MySqlDataReader = sql_cmd.ExecuteReader()
        reader.Read()

        If (reader.HasRows) Then
            ' The list is cleared only when the query returned rows; with no rows the previous
            ' items stay on screen.
            LstVw_Price.Items.Clear()
            For i As Integer = 0 To dttbl.Rows.Count - 1
                ' Item text is corsur_id, followed by subitems compagny, price and change_date.
                ' The other handlers read Items(i).Text as the corsur_id.
                LstVw_Price.Items.Add(dttbl.Rows(i)("corsur_id"))
                LstVw_Price.Items(LstVw_Price.Items.Count - 1).SubItems.Add(dttbl.Rows(i)("compagny"))
                LstVw_Price.Items(LstVw_Price.Items.Count - 1).SubItems.Add(dttbl.Rows(i)("price"))
                LstVw_Price.Items(LstVw_Price.Items.Count - 1).SubItems.Add(dttbl.Rows(i)("change_date"))
            Next
        End If
        reader.Close()

    End Sub

    ''' <summary>
    ''' Opens the connection, loads the latest prices, then closes it.
    ''' </summary>
    Private Sub Frm_ChangePrice_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If
        LoadPrice()

        MySqlConnection1.Close()
    End Sub

    ''' <summary>
    ''' Applies the price typed in Frm_AddPrice to every checked list item. An empty text box means
    ''' nothing is changed.
    ''' </summary>
    Private Sub ChangerLePrixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangerLePrixToolStripMenuItem.Click
        Frm_AddPrice.ShowDialog()
        If (Frm_AddPrice.TxtBx_AddPrice.Text = "") Then
            'Rien n'est ajouté
        Else
            'DATA UTILS
            Dim SqlInsert As String
            Dim SqlUpdate As String
            Dim new_price As Double
            Dim ModifDeprix As String = Frm_AddPrice.TxtBx_AddPrice.Text
            Dim sqlhistoric As String
            Dim price_value As Double
            ' A dot becomes a comma so input like "2.5" parses as 2.5 under a culture with a comma
            ' decimal separator. TryParse's result is not checked, so unparseable text leaves
            ' new_price at 0, and that value is shown and written.
            ModifDeprix = ModifDeprix.Replace(".", ",")
            Double.TryParse(ModifDeprix, new_price)
            ' MessageBox.Show returns a DialogResult, stored here as an Integer and compared with
            ' No and Yes.
            Dim x As Integer = MessageBox.Show("La facture de client sera recalculée en fonction de nouveau prix: " & new_price & " euros par jeton. Voulez vous continuer?", "Attantion!", MessageBoxButtons.YesNo)
            If (x = DialogResult.No) Then
                MessageBox.Show("Les modifications ne sont pas prises en compte.")

            Else
                If x = DialogResult.Yes Then 'Yes
                    MessageBox.Show("Les modifications sont prises en compte.")
                End If
                ' The ItemChecked handler normally leaves a single item checked, so this loop
                ' usually updates one corsur_id.
                For i As Integer = 0 To LstVw_Price.Items.Count - 1
                    If LstVw_Price.Items(i).Checked Then
                        If MySqlConnection1.State = ConnectionState.Closed Then
                            MySqlConnection1.Open()
                        End If
                        'SELECT DATA
                        Dim sql As String = "SELECT * from Client_Price where corsur_id=:corsur_id ORDER BY change_date DESC LIMIT 1;"
                        Dim data_apdter As New MySqlDataAdapter
                        Dim sql_cmd As New MySqlCommand

                        'Get data via adapter
                        Dim dttbl As New DataTable
                        With sql_cmd
                            .CommandText = sql
                            .Connection = MySqlConnection1
                            .Parameters.AddWithValue("corsur_id", LstVw_Price.Items(i).Text)
                        End With
                        With data_apdter
                            .SelectCommand = sql_cmd
                            .Fill(dttbl)
                        End With

                        'READER  UTILS 
                        Dim reader As MySqlDataReader = sql_cmd.ExecuteReader()
                        reader.Read()


                        If (reader.HasRows) Then
                            ' Keeps at most one price row per corsur_id per day. For example, if
                            ' the latest row is dated yesterday at 2,00 and the new price is 2,50,
                            ' a row for today is inserted and yesterday's row stays as history.
                            ' Setting 3 again the same day then updates today's row to 3.
                            If CDate(dttbl.Rows(0)("change_date")) <> Date.Today Then
                                'MEttre change_date a todays_date
                                sqlhistoric = "INSERT INTO Client_Price ( globaladmin_id, corsur_id, compagny, price, change_date ) VALUES ( :globaladmin_id, :corsur_id, :compagny, :price, :change_date )"

                                ' The reader is closed before the same connection runs the next
                                ' statement.
                                reader.Close()
                                sql_cmd.Connection = MySqlConnection1
                                sql_cmd.CommandText = sqlhistoric
                                sql_cmd.Parameters.Clear()
                                ' globaladmin_id and compagny are copied from the latest row, so
                                ' the new history row belongs to the same client.
                                sql_cmd.Parameters.AddWithValue("globaladmin_id", dttbl.Rows(0)("globaladmin_id"))
                                sql_cmd.Parameters.AddWithValue("corsur_id", dttbl.Rows(0)("corsur_id"))
                                sql_cmd.Parameters.AddWithValue("compagny", dttbl.Rows(0)("compagny"))
                                sql_cmd.Parameters.AddWithValue("price", CStr(new_price))
                                ' Today's date is sent as a date-only yyyy-MM-dd string, matching
                                ' the comparison with Date.Today above.
                                sql_cmd.Parameters.AddWithValue("change_date", DateTime.Now.ToString("yyyy-MM-dd"))
                                sql_cmd.ExecuteNonQuery()
                            Else
                                'Modifier ceile qui existe
                                Dim date_modif As DateTime = DateTime.Parse(dttbl.Rows(0)("change_date").ToString())
                                ' Matches on corsur_id and date only, so every row for that
                                ' corsur_id on that day receives the new price.
                                SqlUpdate = "UPDATE Client_Price SET price=:price where corsur_id=:corsur_id and change_date=:change_date"
                                reader.Close()
                                sql_cmd.CommandText = SqlUpdate
                                sql_cmd.Connection = MySqlConnection1
                                sql_cmd.Parameters.Clear()
                                sql_cmd.Parameters.AddWithValue("price", CStr(new_price))
                                sql_cmd.Parameters.AddWithValue("corsur_id", dttbl.Rows(0)("corsur_id"))
                                sql_cmd.Parameters.AddWithValue("change_date", date_modif.ToString("yyyy-MM-dd"))
                                sql_cmd.ExecuteNonQuery()
                            End If
                        End If

                    End If
                Next

                ' The list is reloaded with the latest prices while the connection is still open,
                ' and then closed.
                LoadPrice()
                MySqlConnection1.Close()
            End If
        End If
    End Sub

    Private Sub HistoriqueDePrixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HistoriqueDePrixToolStripMenuItem.Click

        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If
        LoadPriceHistory()
        MySqlConnection1.Close()


    End Sub
    ''' <summary>
    ''' Replaces the list with every price row, newest first, for the first checked item only. If no
    ''' item is checked, the list is unchanged. The resulting list can hold several items with the
    ''' same corsur_id; the per-client menu restores the latest-price view.
    ''' </summary>
    Public Sub LoadPriceHistory()
        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If
        For i As Integer = 0 To LstVw_Price.Items.Count - 1
            If LstVw_Price.Items(i).Checked Then
                Dim sql As String = "SELECT * from Client_Price where globaladmin_id=:globaladmin_id and corsur_id=:corsur_id ORDER BY change_date DESC;"
                Dim data_apdter As New MySqlDataAdapter
                Dim sql_cmd As New MySqlCommand

                'Get data via adapter
                Dim dttbl As New DataTable

                With sql_cmd
                    .CommandText = sql
                    .Connection = MySqlConnection1
                    .Parameters.AddWithValue("globaladmin_id", globaladmin_id)
                    .Parameters.AddWithValue("corsur_id", LstVw_Price.Items(i).Text)
                End With
                With data_apdter
                    .SelectCommand = sql_cmd
                    .Fill(dttbl)
                End With

                'READER  UTILS 
                Dim reader As MySqlDataReader = sql_cmd.ExecuteReader()
                reader.Read()

                If (reader.HasRows) Then
                    ' The list is cleared only if the item has history rows.
                    LstVw_Price.Items.Clear()
                    For j As Integer = 0 To dttbl.Rows.Count - 1


                        LstVw_Price.Items.Add(dttbl.Rows(j)("corsur_id"))
                        LstVw_Price.Items(LstVw_Price.Items.Count - 1).SubItems.Add(dttbl.Rows(j)("compagny"))
                        LstVw_Price.Items(LstVw_Price.Items.Count - 1).SubItems.Add(dttbl.Rows(j)("price"))
                        LstVw_Price.Items(LstVw_Price.Items.Count - 1).SubItems.Add(dttbl.Rows(j)("change_date"))

                    Next


                End If
                reader.Close()
                ' Leaving the loop here means the cleared and refilled list is never indexed again
                ' by i.
                Exit For

            End If
        Next

    End Sub

    Private Sub PrixParClientToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrixParClientToolStripMenuItem.Click
        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If
        LoadPrice()
        MySqlConnection1.Close()
    End Sub

    ''' <summary>
    ''' Exports whatever the list currently shows, either the latest prices or one item's history.
    ''' </summary>
    Private Sub SauvegarderEnFormatCsvToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SauvegarderEnFormatCsvToolStripMenuItem.Click
        SaveToCsv.ExportToCSV(LstVw_Price)
    End Sub


    ''' <summary>
    ''' Resets the guard so the next check made by the user applies the single-selection rule.
    ''' </summary>
    Private Sub LstVw_Price_Click(sender As Object, e As EventArgs) Handles LstVw_Price.Click
        uncheck_lust_checkbox = 0
    End Sub

    ''' <summary>
    ''' Enforces a single checked item. For example, with A checked and the user checking C, the
    ''' handler sets the flag to 1 and unchecks A and B. A's ItemChecked event then sees 1 and does
    ''' nothing, and afterwards only C stays checked.
    ''' </summary>
    Private Sub LstVw_Price_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles LstVw_Price.ItemChecked
        If uncheck_lust_checkbox = 0 Then
            For Each li In LstVw_Price.Items
                ' The flag is set before the first li.Checked = False runs, so every nested event
                ' is ignored.
                uncheck_lust_checkbox = 1
                If Not (li.Index = e.Item.Index) Then
                    li.Checked = False
                End If
            Next
            ' Restored so the next user check is handled again.
            uncheck_lust_checkbox = 0
        End If
    End Sub
End Class
