#Region "Imports"

Imports Devart.Data.MySql
Imports Microsoft.Office.Interop

#End Region

''' <summary>
''' Records the destination address typed in TxtBx_DestEmail against the current Client_ID and
''' Student_ID pair in Stdnts_SentLogin, updating the existing row or inserting one. It then calls
''' Frm_admin.LoadPeople. When OutlookOK is 1, it builds an Outlook item from a template file,
''' filling placeholder words with the student's login data from Frm_admin.LstVw_Users and contact
''' fields from an ADMINISTRATEUR row, and passes objOL to Frm_SendEmail. Any other OutlookOK value
''' shows Frm_SendMailAutre instead. Cancel closes the form without writing anything.
''' </summary>
Public Class Frm_DestEmail

    Private Sub Btn_Ok_Click(sender As Object, e As EventArgs) Handles Btn_Ok.Click

        Dim SQLText As String
        Dim dta As MySqlDataAdapter

        If OutlookOK = 1 Then
            MySqlConnection1.Open()

            SQLText = "SELECT * from Stdnts_SentLogin where corsur_id=@corsur_id and 	student_id=@student_id"
            dta = New MySqlDataAdapter
            Dim cmd As New MySqlCommand
            Dim dt As New DataTable


            With cmd
                .CommandText = SQLText
                .Connection = MySqlConnection1
                .Parameters.AddWithValue("@corsur_id", CStr(Client_ID))
                .Parameters.AddWithValue("@student_id", CStr(Student_ID))
            End With
            With dta
                .SelectCommand = cmd
                ' Fill loads every matching row into dt, and only its row count is used
                ' afterwards: a pair already present has its sent column overwritten with the new
                ' address, while an unseen pair gets a new row.
                .Fill(dt)
            End With

            Dim dtr As MySqlDataReader = cmd.ExecuteReader
            dtr.Read()
            dtr.Close()


            If dt.Rows.Count > 0 Then

                SQLText = "UPDATE Stdnts_SentLogin SET sent=@sent where corsur_id=@corsur_id and 	student_id=@student_id"

                ' The command object is reused, so @corsur_id and @student_id from the lookup stay
                ' bound and only @sent is added before the update runs.
                With cmd
                    .CommandText = SQLText
                    .Connection = MySqlConnection1
                    .Parameters.AddWithValue("@sent", TxtBx_DestEmail.Text)
                End With

                cmd.ExecuteNonQuery()
            Else

                ' The insert relies on the same two key parameters already attached to cmd, so
                ' their names must match the lookup's.
                SQLText = "Insert Stdnts_SentLogin (corsur_id, student_id, sent) VALUES (@corsur_id, @student_id, @sent)"
                cmd.Parameters.AddWithValue("@sent", TxtBx_DestEmail.Text)
                cmd.Connection = MySqlConnection1
                cmd.CommandText = SQLText
                cmd.ExecuteNonQuery()

            End If
            Dim i As Integer
            ' Runs before LstVw_Users is scanned below, so the scan sees whatever LoadPeople
            ' leaves in that list.
            Frm_admin.LoadPeople()
            Dim cmdInfor As New MySqlCommand
            Dim dtaInfor As New MySqlDataAdapter
            Dim dtInfor As New DataTable
            ' The template is looked for in the application's startup folder.
            Dim filename As String = System.IO.Path.Combine(Application.StartupPath, "StagiaireIDMail.oft")
            ns = objOL.GetNamespace("MAPI")
            containerFolder = ns.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderInbox)


            ' The item is created from the template in the default Inbox folder; its subject is
            ' then replaced and the typed address added as recipient.
            item = objOL.CreateItemFromTemplate(filename, containerFolder)
            item.Subject = "Identifiants formation en-ligne 11.2.6.2"
            item.Recipients.Add(TxtBx_DestEmail.Text)
            ' Every row is checked by comparing its first column with Student_ID. A match replaces
            ' one placeholder with sub-items 1 and 2 joined by a space, two others with sub-items
            ' 4 and 5, and a fourth with the literal Stagiaire. With no match, those placeholders
            ' stay in the body.
            For i = 0 To Frm_admin.LstVw_Users.Items.Count - 1
                If Frm_admin.LstVw_Users.Items(i).Text = Student_ID.ToString Then
                    item.HTMLBody = item.HTMLBody.Replace("контакт", Frm_admin.LstVw_Users.Items(i).SubItems(1).Text + " " + Frm_admin.LstVw_Users.Items(i).SubItems(2).Text)
                    item.HTMLBody = item.HTMLBody.Replace("логин", Frm_admin.LstVw_Users.Items(i).SubItems(4).Text)
                    item.HTMLBody = item.HTMLBody.Replace("пароль", Frm_admin.LstVw_Users.Items(i).SubItems(5).Text)
                    item.HTMLBody = item.HTMLBody.Replace("кого", "Stagiaire")
                End If
            Next

            MySqlConnection1.Open()
            ' Rows(0) below needs this query to return at least one row; with none, the indexing
            ' throws.
            SQLText = "SELECT * from ADMINISTRATEUR where login='Telriria' "


            With cmdInfor
                .CommandText = SQLText
                .Connection = MySqlConnection1
            End With
            With dtaInfor
                .SelectCommand = cmdInfor
                .Fill(dtInfor)
            End With

            Dim dtrInfor As MySqlDataReader = cmdInfor.ExecuteReader
            dtrInfor.Read()
            ' Fields are taken by column position: column 5 fills two placeholders, and columns 10
            ' and 9 fill the others, so the table's column order matters.
            item.HTMLBody = item.HTMLBody.Replace("организация", dtInfor.Rows(0)(5))
            item.HTMLBody = item.HTMLBody.Replace("поддержка", dtInfor.Rows(0)(5))
            item.HTMLBody = item.HTMLBody.Replace("телефон", dtInfor.Rows(0)(10))
            item.HTMLBody = item.HTMLBody.Replace("мыло", dtInfor.Rows(0)(9))
            dtrInfor.Close()
            dtInfor.Clear()
            MySqlConnection1.Close()

            ' The filled item stays in the shared item variable while objOL is handed over, and
            ' this form closes afterwards.
            Frm_SendEmail.CreateItemBasedOnTemplate(objOL)

            Me.Close()

        Else
            MySqlConnection1.Open()

            SQLText = "SELECT * from Stdnts_SentLogin where corsur_id=@corsur_id and 	student_id=@student_id"
            dta = New MySqlDataAdapter
            Dim cmd As New MySqlCommand
            Dim dt As New DataTable


            With cmd
                .CommandText = SQLText
                .Connection = MySqlConnection1
                .Parameters.AddWithValue("@corsur_id", CStr(Client_ID))
                .Parameters.AddWithValue("@student_id", CStr(Student_ID))
            End With
            With dta
                .SelectCommand = cmd
                .Fill(dt)
            End With

            Dim dtr As MySqlDataReader = cmd.ExecuteReader
            dtr.Read()
            dtr.Close()

            If dt.Rows.Count > 0 Then

                SQLText = "UPDATE Stdnts_SentLogin SET sent=@sent where corsur_id=@corsur_id and 	student_id=@student_id"

                With cmd
                    .CommandText = SQLText
                    .Connection = MySqlConnection1
                    .Parameters.AddWithValue("@sent", TxtBx_DestEmail.Text)
                End With

                cmd.ExecuteNonQuery()
            Else

                SQLText = "Insert Stdnts_SentLogin (corsur_id, student_id, sent) VALUES (@corsur_id, @student_id, @sent)"
                cmd.Parameters.AddWithValue("@sent", TxtBx_DestEmail.Text)
                cmd.Connection = MySqlConnection1
                cmd.CommandText = SQLText
                cmd.ExecuteNonQuery()

            End If
            ' This path only saves the address and refreshes the list before closing the
            ' connection, and it builds no mail item.
            Frm_admin.LoadPeople()
            MySqlConnection1.Close()

            Frm_SendMailAutre.Show()
            Me.Close()

        End If

    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        Me.Close()
    End Sub

End Class
