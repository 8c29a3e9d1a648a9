Imports Devart.Data.MySql
''' <summary>
''' Shows the logged-in client's own Client_login record and lets them edit it, only when Client_ID
''' is set and globaladmin_id is zero. Load fills ClientData with the row matching Client_ID and
''' copies its columns into the form's text boxes. The edit button writes the text boxes back and
''' then sends the user to the login form. Each handler opens the shared MySqlConnection1 if it is
''' closed and closes it before returning.
''' </summary>
Public Class Frm_SelfInfo
    Dim sqlAdapter As New MySqlDataAdapter
    Dim ClientData As New DataTable
    Dim cmd As New MySqlCommand

    Private Sub Frm_SelfInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If MySqlConnection1.State = ConnectionState.Closed Then MySqlConnection1.Open()
        ' Clearing first keeps a repeated load from adding a second copy of the row.
        ClientData.Clear()

        If GlobalVariables.Client_ID <> 0 And GlobalVariables.globaladmin_id = 0 Then

            Dim query = "SELECT * FROM Client_login where corsur_id=@corsur_id;"
            cmd.Connection = MySqlConnection1
            cmd.CommandText = query
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@corsur_id", CStr(GlobalVariables.Client_ID))
            sqlAdapter.SelectCommand = cmd
            sqlAdapter.Fill(ClientData)
            ' Runs the same query again through a reader, used only to check through HasRows that
            ' Rows(0) exists before it is read.
            Dim reader = cmd.ExecuteReader
            reader.Read()

            If reader.HasRows Then
                ' Text boxes get columns in the order Me.Controls lists them, counting down from
                ' 10: the first gets column 10, the second column 9, and so on. Only text boxes
                ' placed directly on the form count.
                Dim indx = 10
                For Each C As Control _
                In Me.Controls
                    If C.GetType Is GetType(TextBox) Then
                        C.Text = ClientData.Rows(0)(indx).ToString
                        indx -= 1
                    End If
                Next
                Label1.Text = "Organisation :"
                Label2.Text = "Ville :"
                Label3.Text = "Code postale :"
                Label4.Text = "Adresse :"
                Label5.Text = "Contacte :"
                Label6.Text = "Téléphone :"
                Label7.Text = "E-mail :"
            End If
            reader.Close()
        End If
        MySqlConnection1.Close()
    End Sub

 
    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click

        If MySqlConnection1.State = ConnectionState.Closed Then MySqlConnection1.Open()
        If GlobalVariables.Client_ID <> 0 And GlobalVariables.globaladmin_id = 0 Then
            ' Besides the seven edited fields, every save empties validation and sets
            ' modif_request to 'Oui'.
            Dim query As String = "UPDATE Client_login SET compagny=@compagny, ville=@ville, zip=@zip, adress=@adress, contact=@contact, tel=@tel, email=@email, validation='', modif_request='Oui' where corsur_id=@corsur_id;"
            ' A fresh local command, so no parameters are left over from the load query held in
            ' the field.
            Dim cmd = New MySqlCommand()
            With cmd
                .CommandText = query
                .Connection = MySqlConnection1
                .Parameters.AddWithValue("@compagny", TextBox1.Text)
                .Parameters.AddWithValue("@ville", TextBox2.Text)
                .Parameters.AddWithValue("@zip", TextBox3.Text)
                .Parameters.AddWithValue("@adress", TextBox4.Text)
                .Parameters.AddWithValue("@contact", TextBox5.Text)
                .Parameters.AddWithValue("@tel", TextBox6.Text)
                .Parameters.AddWithValue("@email", TextBox7.Text)
                .Parameters.AddWithValue("@corsur_id", CStr(GlobalVariables.Client_ID))
            End With

            Dim affectedRows = cmd.ExecuteNonQuery()

            ' Zero means the UPDATE matched no row for this corsur_id.
            If affectedRows > 0 Then
                MsgBox("Record is Successfully Updated")
                MySqlConnection1.Close()
                ' After a successful save, Frm_admin is closed and Frm_Login is shown before this
                ' form closes.
                Frm_admin.Close()
                Frm_Login.Show()
                Me.Close()
            Else
                MsgBox("Record is not Updated")
                MySqlConnection1.Close()
            End If
        Else
            MySqlConnection1.Close()
        End If
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub

   
End Class
