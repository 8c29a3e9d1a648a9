Imports Devart.Data.MySql
Public Class Frm_Factures
    ''' <summary>
    ''' Guard flag for LstVw_factures_ItemChecked: 0 lets a check clear the other items, and 1 makes
    ''' the nested ItemChecked events raised by that clearing do nothing.
    ''' </summary>
    Dim uncheck_lust_checkbox As Integer = 0
    Private Sub SauvegarderEnFormatCsvToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SauvegarderEnFormatCsvToolStripMenuItem.Click
        SaveToCsv.ExportToCSV(LstVw_factures)
    End Sub

    Private Sub Frm_Factures_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The connection must be open here because LoadFacture calls ExecuteReader on it; it is
        ' closed again once the list is filled.
        If MySqlConnection1.State = ConnectionState.Closed Then
            MySqlConnection1.Open()
        End If

        LoadFacture()

        MySqlConnection1.Close()

    End Sub

    Public Sub LoadFacture()
        Dim Query As String
        ' With "All", rows are filtered on globaladmin_id alone; any other value also filters on
        ' corsur_id, bound from Client_ID, with globaladmin_id_const bound instead.
        If (FactureLoad = "All") Then
            Query = "SELECT * from Facture_Admin where globaladmin_id=:globaladmin_id ORDER BY facture_id DESC;"
        Else
            Query = "SELECT * from Facture_Admin where globaladmin_id=:globaladmin_id and corsur_id=:corsur_id ORDER BY facture_id DESC;"
        End If

        Dim datadapter As New MySqlDataAdapter
        Dim command As New MySqlCommand
        Dim dt As New DataTable
        With command
            .CommandText = Query
            .Connection = Me.MySqlConnection1
            If (FactureLoad = "All") Then
                .Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id))
            Else
                .Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))
                .Parameters.AddWithValue("corsur_id", CStr(Client_ID))
            End If
        End With
        With datadapter
            .SelectCommand = command
            .Fill(dt)
        End With
        ' The same query runs a second time, here only to test HasRows; the listed rows come from
        ' dt.
        Dim reader As MySqlDataReader = command.ExecuteReader
        reader.Read()

        ' With no rows the list is not cleared, so the items from an earlier load stay shown.
        If reader.HasRows = True Then
            LstVw_factures.Items.Clear()
            For i As Integer = 0 To dt.Rows.Count - 1
                With LstVw_factures
                    ' Column order matters: the menu handler reads facture_id from sub-item 2 and
                    ' generation_date from sub-item 4.
                    .Items.Add(dt.Rows(i)("corsur_id"))
                    With .Items(.Items.Count - 1).SubItems
                        .Add(dt.Rows(i)("compagny"))
                        .Add(dt.Rows(i)("facture_id"))
                        .Add(dt.Rows(i)("total_price"))
                        .Add(dt.Rows(i)("generation_date"))
                    End With
                End With
            Next
        End If
        reader.Close()
    End Sub

    Private Sub GénérerUneFactureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GénérerUneFactureToolStripMenuItem.Click
        ' Each checked item opens Frm_Facture, and the ItemChecked handler normally leaves at most
        ' one checked.
        For iter As Integer = 0 To LstVw_factures.Items.Count - 1
            If (LstVw_factures.Items(iter).Checked) Then
                NumeroFacturePrint = LstVw_factures.Items(iter).SubItems(2).Text
                ' Right keeps the last 10 characters, so a 19-character date text loses its first
                ' 9.
                Frm_Facture.Lbl_datefact.Text = Microsoft.VisualBasic.Right(LstVw_factures.Items(iter).SubItems(4).Text, 10)
                Frm_Facture.Show()
            End If
        Next
    End Sub

    Private Sub LstVw_factures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstVw_factures.Click
        uncheck_lust_checkbox = 0
    End Sub

    Private Sub LstVw_factures_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LstVw_factures.ItemChecked
        If uncheck_lust_checkbox = 0 Then
            ' Checking one item unchecks every other item, so the list behaves as a single choice.
            For Each it As Object In LstVw_factures.Items
                uncheck_lust_checkbox = 1
                If Not it.Index = e.Item.Index Then
                    it.Checked = False
                End If
            Next
            uncheck_lust_checkbox = 0
        End If
    End Sub
End Class
