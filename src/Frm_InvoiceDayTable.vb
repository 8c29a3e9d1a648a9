''' <summary>
''' Lists the current global admin's recurring client logins (rows whose one_shot is not "Oui") with
''' their company and invoice day in a list view, and lets the user export that list to CSV or open
''' a change form for checked rows. Loading opens the shared connection when it is closed, fills the
''' list through LoadCoursur, then closes the connection. The change menu passes a row's
''' first-column text to the change form through the shared Client_ID value.
''' </summary>
Public Class Frm_InvoiceDayTable
    Private Sub SauvegarderEnFormatCsvToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SauvegarderEnFormatCsvToolStripMenuItem.Click
        ' Exports whatever the list view currently holds, so it reflects the last load.
        Call SaveToCsv.ExportToCSV(LstVw_InvoiceDay)
    End Sub

    Private Sub Frm_InvoiceDayTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadCoursur runs its commands on MySqlConnection1, so the connection must be open before
        ' the call.
        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If
        Call LoadCoursur()
        MySqlConnection1.Close()
    End Sub

    Public Sub LoadCoursur()
        Dim requete As String = "SELECT * from Client_login where globaladmin_id=@globaladmin_id ;"
        Dim adapter As New Devart.Data.MySql.MySqlDataAdapter
        Dim command As New Devart.Data.MySql.MySqlCommand
        Dim dr As Devart.Data.MySql.MySqlDataReader
        Dim dt As New DataTable
        With command
            .CommandText = requete
            .Connection = MySqlConnection1
            .Parameters.AddWithValue("@globaladmin_id", globaladmin_id)
        End With

        adapter.SelectCommand = command
        ' The adapter loads every matching login into dt; the reader opened next only tests
        ' whether any row exists.
        adapter.Fill(dt)
        Dim dr_coursur As Devart.Data.MySql.MySqlDataReader
        dr = command.ExecuteReader
        dr.Read()
        If dr.HasRows Then
            ' The list is cleared only when logins exist, so with none the previous items stay.
            LstVw_InvoiceDay.Items.Clear()
            dr.Close()

            Dim i As Integer
            Dim requete_coursur As String
            Dim dt_coursur As DataTable


            For i = 0 To dt.Rows.Count - 1
                ' The match is exact, so a row whose one_shot is "oui" or "Oui " is still listed.
                If dt.Rows(i)("one_shot").ToString <> "Oui" Then
                    requete_coursur = "SELECT * from Client_InvoiceDay where globaladmin_id=@globaladmin_id and corsur_id=@corsur_id ;"
                    Dim adapter_coursur As New Devart.Data.MySql.MySqlDataAdapter
                    Dim command_coursur As New Devart.Data.MySql.MySqlCommand
                    dt_coursur = New DataTable
                    With command_coursur
                        .CommandText = requete_coursur
                        .Connection = MySqlConnection1
                        .Parameters.AddWithValue("@globaladmin_id", CStr(globaladmin_id))
                        ' The corsur_id parameter comes from column index 1 of the login row,
                        ' while the item text below reads the column by name.
                        .Parameters.AddWithValue("@corsur_id", CStr(dt.Rows(i)(1)))
                    End With

                    adapter.SelectCommand = command_coursur
                    adapter.Fill(dt_coursur)
                    dr_coursur = command.ExecuteReader
                    dr_coursur.Read()
                    With LstVw_InvoiceDay
                        .Items.Add(dt.Rows(i)("corsur_id"))
                        With .Items.Item(.Items.Count - 1).SubItems
                            .Add(dt.Rows(i)("compagny"))
                            If Not dt_coursur Is Nothing Then
                                ' Only the first invoice-day row is shown; with no match, the item
                                ' keeps just its ID and company columns.
                                If dt_coursur.Rows.Count > 0 Then
                                    .Add(dt_coursur.Rows(0)("invoice_day"))
                                End If
                            End If
                            dr_coursur.Close()
                        End With
                    End With
                End If
            Next
        End If
        dr.Close()

    End Sub

    Private Sub ChangerLeJourDeRappelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangerLeJourDeRappelToolStripMenuItem.Click
        Dim i As Integer
        For i = 0 To LstVw_InvoiceDay.Items.Count - 1
            ' Client_ID is overwritten for each checked item, so after the loop it holds the last
            ' checked row's ID.
            If LstVw_InvoiceDay.Items(i).Checked Then
                Client_ID = Me.LstVw_InvoiceDay.Items(i).Text
                Frm_InvoiceDayChange.Show()
            End If
        Next
    End Sub
End Class
