Imports Devart.Data.MySql

Public Class Frm_ChangePass
    
    Dim sqlAdapter As New MySqlDataAdapter
    Dim ClientData As New DataTable
    Dim cmd As New MySqlCommand

    ''' <summary>
    ''' Checks the login and old password against the administrator table, then the client login
    ''' table, and updates the password wherever they match.
    ''' </summary>
    Private Sub Btn_ChngPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ChngPass.Click
        Try
            MySqlConnection1.Open()

            Dim sqlReq As String
            Dim NbRows As Integer

            ' The old password in the WHERE clause means the update only matches a row when both
            ' the login and the old password are right.
            sqlReq = "UPDATE ADMINISTRATEUR SET pass=:newpass where login=:login and pass=:pass"
            Dim cmd As New MySqlCommand
            With cmd
                .CommandText = sqlReq
                .Connection = MySqlConnection1
            End With
            cmd.Parameters.AddWithValue("newpass", txtbx_ChngNewPass.Text)
            cmd.Parameters.AddWithValue("login", txtbx_ChngLogin.Text)
            cmd.Parameters.AddWithValue("pass", txtbx_ChngPass.Text)
            NbRows = cmd.ExecuteNonQuery()
            If NbRows > 0 Then
                MsgBox("Votre mot de passe a été modifié. Veuillez vous reconnecter.")
                Frm_GlobalAdmin.Close()
            End If
            ' Keep the administrator count, because the second update overwrites NbRows.
            Dim NbAdminRows As Integer = NbRows
            sqlReq = "UPDATE Client_login SET password=:newpass where login=:login and password=:pass"
            ' The three parameters stay bound to the command, so only the SQL text changes.
            With cmd
                .CommandText = sqlReq
                .Connection = MySqlConnection1
            End With
            NbRows = cmd.ExecuteNonQuery()
            If NbRows > 0 Then
                MsgBox("Votre mot de passe a été modifié. Veuillez vous reconnecter.")
                Frm_admin.Close()
            End If
            ' A wrong password gives 0 + 0, so Return leaves this form open; Finally still closes
            ' the connection.
            If NbAdminRows + NbRows = 0 Then
                MsgBox("Login ou mot de passe incorrect.")
                Return
            End If
            
        Catch ex As Exception
            MsgBox("Error: " & ex.ToString)
            Dim st As New StackTrace(ex, True)
            MsgBox(ex.Message & vbCrLf & "Error in ChangePassBtn - Line number:" & st.GetFrame(0).GetFileLineNumber.ToString)
        Finally
            MySqlConnection1.Close()
        End Try
        ' This runs after a successful update and also after a caught exception.
        Frm_Login.Show()
        Me.Close()
    End Sub
End Class
