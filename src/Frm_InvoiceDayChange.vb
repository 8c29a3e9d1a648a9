''' <summary>
''' Saves the invoice day picked in the combo box for the client in Client_ID, then closes and
''' reshows Frm_InvoiceDayTable after the update; Cancel closes without writing anything.
''' </summary>
Public Class Frm_InvoiceDayChange

    Private Sub Btn_InvoiceDayOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_InvoiceDayOk.Click

        ' The list holds only 1 to 31; with nothing picked, nothing changes.
        If CmbBx_InvoiceDay.Text = "" Then Exit Sub
        InvoiceDayCHange = CInt(CmbBx_InvoiceDay.Text)

        MySqlConnection1.Open()

        Dim CmdString As String = "UPDATE Client_InvoiceDay SET invoice_day=:invoice_day where corsur_id=:corsur_id;"
        Dim MysqlCmd As New Devart.Data.MySql.MySqlCommand
        With MysqlCmd
            .CommandText = CmdString
            .Connection = MySqlConnection1
            ' Both values are sent as strings through named parameters rather than being spliced
            ' into the SQL text.
            .Parameters.AddWithValue("invoice_day", CStr(InvoiceDayCHange))
            .Parameters.AddWithValue("corsur_id", CStr(Client_ID))
        End With

        MysqlCmd.ExecuteNonQuery()

        MySqlConnection1.Close()

        ' The table form is closed before it is shown, so it opens again after the update.
        Frm_InvoiceDayTable.Close()

        Frm_InvoiceDayTable.Show()
        Me.Close()

    End Sub

    Private Sub Btn_InvoiceDayCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_InvoiceDayCancel.Click
        Me.Close()
    End Sub
End Class
