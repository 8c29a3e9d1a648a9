Imports Devart.Data
Imports Devart.Data.MySql
Imports System.Data

Public Class Frm_admin
    ''' <summary>
    ''' Flag read by LstVw_Users_ItemChecked: 0 lets the next check clear every other item, 1 makes
    ''' the handler skip. A list click sets it to 0, and the handler sets it to 1.
    ''' </summary>
    Dim uncheck_lust_checkbox As Integer = 0
    ''' <summary>
    ''' Number of student rows the client has, set by LoadPeople from the students query, or 0 when
    ''' that query returns nothing. It is subtracted from MaxNmbr when sizing the add combo and the
    ''' remaining count.
    ''' </summary>
    Dim RealNmbr As Integer
    ''' <summary>
    ''' Token limit read from the client's Client_login row: column 11, or column 12 when column 13
    ''' is empty.
    ''' </summary>
    Dim MaxNmbr As Integer
    ''' <summary>
    ''' StdnProgress and StdnSentLogin are filled by CreateAllDataTables and then filtered per
    ''' student in LoadPeople. They are form fields so both methods share them.
    ''' </summary>
    Dim StdnProgress As New DataTable
    Dim StdnSentLogin As New DataTable
    ''' <summary>
    ''' Text appended as the body parameter of the mailto link built by MailTo. Being Friend, any
    ''' code in the assembly can assign it.
    ''' </summary>
    Friend body As String

    Private Sub Frm_admin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MySqlConnection1.Open()
        Call LoadPeople()
        MySqlConnection1.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the student list: it reloads the shared tables, reads the client's token limit,
    ''' lists the students, fills the add combo, and then appends progress and sent-login columns to
    ''' each list item. Every button and menu that changes data calls it again.
    ''' </summary>
    Public Sub LoadPeople()

        MySqlConnection1.Open()

        Dim query As String
        Dim query2 As String

        ' Reset drops rows and columns, so each reload rebuilds the schema from Fill instead of
        ' appending a second copy of every row.
        StdnProgress.Reset()
        StdnSentLogin.Reset()

        ' CreateAllDataTables runs its commands on MySqlConnection1 and expects it to be open
        ' already, as it is at this point.
        Call CreateAllDataTables()

        ' Longest logins come first. The list items are added in this row order, which the
        ' per-student loop below depends on.
        query = "SELECT * from Students_Datas where corsur_id=" & Client_ID & " ORDER BY CHAR_LENGTH(stdnt_login) DESC;"
        query2 = "SELECT * from Client_login where corsur_id=" & Client_ID

        Dim adp As New MySqlDataAdapter
        Dim cmd As New MySqlCommand
        Dim dataSet As New DataTable
        Dim dataSet2 As New DataTable
        cmd.CommandText = query2
        cmd.Connection = MySqlConnection1
        adp.SelectCommand = cmd
        ' Fill loads the data. The reader executed afterwards only tests whether the same query
        ' returns rows.
        adp.Fill(dataSet2)

        Dim reader As MySqlDataReader
        reader = cmd.ExecuteReader

        reader.Read()

        If reader.HasRows = True Then
            MaxNmbr = dataSet2.Rows(0).Item(11)
        Else
            MaxNmbr = 0
        End If

        reader.Close()

        ' Column 13 picks the mode. When it is empty, the limit comes from column 12 instead and
        ' the token-reissue menu is hidden.
        Dim VerifAdmin As String = dataSet2.Rows(0).Item(13)

        If VerifAdmin = "" Then
            MaxNmbr = dataSet2.Rows(0).Item(12)
            RééditionJetonsToolStripMenuItem.Visible = False
        End If

        cmd.CommandText = query
        cmd.Connection = MySqlConnection1
        adp.SelectCommand = cmd
        adp.Fill(dataSet)

        reader = cmd.ExecuteReader

        reader.Read()

        If reader.HasRows = True Then
            RealNmbr = dataSet.Rows.Count
        Else
            RealNmbr = 0
        End If

        reader.Close()

        LstVw_Users.Items.Clear()

        ' Each student becomes one item with columns in this order: id, last name, first name,
        ' birth date, login, password. The menu handlers read them by index: 1 and 2 for the name,
        ' 4 for login, 5 for password.
        For i = 0 To dataSet.Rows.Count - 1
            With LstVw_Users
                .Items.Add(dataSet.Rows(i)("student_id"))
                .Items(.Items.Count - 1).SubItems.Add(dataSet.Rows(i)("lname"))
                .Items(.Items.Count - 1).SubItems.Add(dataSet.Rows(i)("fname"))
                .Items(.Items.Count - 1).SubItems.Add(dataSet.Rows(i)("birth_date"))
                .Items(.Items.Count - 1).SubItems.Add(dataSet.Rows(i)("stdnt_login"))
                .Items(.Items.Count - 1).SubItems.Add(dataSet.Rows(i)("stdnt_password"))
            End With
        Next

        CmbBx_AddStdnt.Items.Clear()

        ' With column 13 empty the combo offers 1 to MaxNmbr. Otherwise it offers only the free
        ' tokens: a limit of 10 with 7 students gives 1 to 3, and a limit at or below the student
        ' count leaves the combo empty.
        If VerifAdmin = "" Then

            For i = 1 To MaxNmbr
                CmbBx_AddStdnt.Items.Add(i)
            Next

        Else
            For i = 1 To MaxNmbr - RealNmbr
                CmbBx_AddStdnt.Items.Add(i)
            Next
        End If

        ' Item i matches dataSet row i because the list was cleared and filled from these rows in
        ' the same order just above.
        For i = 0 To dataSet.Rows.Count - 1
            Dim StudentID As String = LstVw_Users.Items(i).Text
            Dim Stdnt_SentLogin As DataTable = StdnSentLogin.Clone
            Dim Stdnt_access As DataTable = StdnProgress.Clone
            ' The id is pasted unquoted into the filter expression. Only the first matching row of
            ' each table is used below.
            Dim Stdnt_datas As DataRow() = StdnProgress.Select("student_id=" & StudentID)
            Dim Stdnt_SentlogDtls As DataRow() = StdnSentLogin.Select("student_id=" & StudentID)

            For Each foundRow In Stdnt_datas
                Stdnt_access.ImportRow(foundRow)
            Next foundRow

            For Each foundRow In Stdnt_SentlogDtls
                Stdnt_SentLogin.ImportRow(foundRow)
            Next foundRow

            ' Columns 4 and 5 of the progress row become list columns 6 and 7. A blank " " is
            ' added when there is no row, so every item keeps the same column count. The
            ' attestation menu reads column 6.
            If Stdnt_access.Rows.Count > 0 Then
                LstVw_Users.Items(i).SubItems.Add(Stdnt_access.Rows(0)(4))
                LstVw_Users.Items(i).SubItems.Add(Stdnt_access.Rows(0)(5))
            Else
                LstVw_Users.Items(i).SubItems.Add(" ")
                LstVw_Users.Items(i).SubItems.Add(" ")
            End If

            ' Column 2 of the sent-login row becomes list column 8, and the row is tinted.
            ' Students with no such row get an empty column and keep the default color.
            If Stdnt_SentLogin.Rows.Count > 0 Then
                LstVw_Users.Items(i).SubItems.Add(Stdnt_SentLogin.Rows(0)(2))
                LstVw_Users.Items(i).BackColor = Color.LightGoldenrodYellow
            Else
                LstVw_Users.Items(i).SubItems.Add("")
            End If

        Next

        MySqlConnection1.Close()
    End Sub

    ''' <summary>
    ''' Fills StdnProgress and StdnSentLogin with every row for the current client. LoadPeople
    ''' resets both tables first.
    ''' </summary>
    Public Sub CreateAllDataTables()

        Dim query As String
        Dim query2 As String

        Dim adp As New MySqlDataAdapter
        Dim cmd As New MySqlCommand

        query = "SELECT * from Stdnts_progress where corsur_id='" & Client_ID & "';"

        cmd.CommandText = query
        cmd.Connection = MySqlConnection1
        adp.SelectCommand = cmd
        adp.Fill(StdnProgress)

        Dim reader As MySqlDataReader

        reader = cmd.ExecuteReader

        reader.Read()

        reader.Close()

        query2 = "SELECT * from Stdnts_SentLogin where corsur_id='" & Client_ID & "';"

        cmd.CommandText = query2
        cmd.Connection = MySqlConnection1
        adp.SelectCommand = cmd
        adp.Fill(StdnSentLogin)

        reader = cmd.ExecuteReader

        reader.Read()

        reader.Close()
    End Sub

    ''' <summary>
    ''' When ADP is "yes", only GetStudPass runs. Otherwise the new remaining count is written to
    ''' Client_login first. Either way the list is reloaded afterwards so RealNmbr and the combo
    ''' reflect the change.
    ''' </summary>
    Private Sub Bttn_AddStdnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bttn_AddStdnt.Click

        If ADP = "yes" Then

            If CmbBx_AddStdnt.Text <> "" Then
                GetStudPass()
                MsgBox("Les jetons ont été rajoutés!")
            End If

            Call LoadPeople()
        Else
            If CmbBx_AddStdnt.Text <> "" Then

                ' Tokens left after the addition. For example, a limit of 10, 7 students and 2
                ' chosen gives 10 - 7 - 2 = 1, which is stored in rest. CInt works because the
                ' combo items are integers.
                Dim nbr As Integer = (MaxNmbr - RealNmbr) - CInt(CmbBx_AddStdnt.Text)

                MySqlConnection1.Open()

                Dim cmd As New MySqlCommand
                Dim sttmnts As String

                sttmnts = "UPDATE Client_login SET rest= '" & nbr & "' where corsur_id=" & Client_ID

                cmd.CommandText = sttmnts
                cmd.Connection = MySqlConnection1

                cmd.ExecuteNonQuery()

                GetStudPass()

                MsgBox("Les jetons ont été rajoutés!")

            End If

            Call LoadPeople()
        End If

    End Sub

    Private Sub AttestationDeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttestationDeToolStripMenuItem.Click
        ' Clearing Student_ID and the labels first means a row that fails the check leaves nothing
        ' from an earlier student in the shared values.
        Student_ID = 0
        Frm_Attest.Lbl_Nom.Text = ""
        Frm_Attest.Lbl_prenom.Text = ""
        For a = 0 To LstVw_Users.Items.Count - 1
            If LstVw_Users.Items(a).Checked = True Then
                Dim resultat As Integer
                ' Column 6 must parse as an integer of at least 12. "12" opens the attestation
                ' form, while "11" or the blank " " shows the not-passed message.
                If Integer.TryParse(LstVw_Users.Items(a).SubItems(6).Text, resultat) = True Then
                    If LstVw_Users.Items(a).SubItems(6).Text <> "" And CInt(LstVw_Users.Items(a).SubItems(6).Text) >= 12 Then
                        Student_ID = LstVw_Users.Items(a).Text
                        Frm_Attest.Lbl_Nom.Text = LstVw_Users.Items(a).SubItems(1).Text
                        Frm_Attest.Lbl_prenom.Text = LstVw_Users.Items(a).SubItems(2).Text
                        Frm_Attest.Show()
                    Else
                        MsgBox("Stagiaire n'a pas passé l'attéstation")
                    End If
                Else
                    MsgBox("Stagiaire n'a pas passé l'attéstation")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets the shared FactureLoad value to "Client" and shows the invoice-generation menu item
    ''' before opening the invoice form.
    ''' </summary>
    Private Sub FacturesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturesToolStripMenuItem.Click
        FactureLoad = "Client"
        Frm_Factures.MenuStrip1.Items("GénérerUneFactureToolStripMenuItem").Visible = True
        Frm_Factures.Show()
    End Sub

    Private Sub SeDeconnecterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeDeconnecterToolStripMenuItem.Click
        Frm_Login.Show()
        Me.Close()
    End Sub

    Private Sub RééditionJetonsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RééditionJetonsToolStripMenuItem.Click

        ' The client id is handed over through the shared AddJet_id. Show does not wait, so
        ' LoadPeople below runs as soon as the form appears.
        AddJet_id = Client_ID

        Frm_AddJet.Show()

        MySqlConnection1.Open()

        Call LoadPeople()

        MySqlConnection1.Close()

    End Sub
    Private Sub ChangerLeMotDePasseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangerLeMotDePasseToolStripMenuItem.Click
        Dim result As Integer = MessageBox.Show("Voulez vous changer votre mot de passe?", "Changer le mot de passe", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            MessageBox.Show("Vous allez etre redirigé sur la forme de modification de mot de passe.")
            Frm_ChangePass.Show()
        End If
    End Sub

    Private Sub LesInformationsDeBaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LesInformationsDeBaseToolStripMenuItem.Click
        MsgBox("A tout moment, vous pouvez modifier les informations de votre compte (changement de CORSUR , coordonnées...)" & vbCrLf & "Cependant et dans l’attente de vérification et d’acceptation de vos nouvelles informations." & vbCrLf & "Vos demandes de jetons supplémentaires seront momentanément suspendues." & vbCrLf & "Une fois cette étape validée vous pourrez de nouveau commander des jetons.", vbOKOnly + vbInformation)
        Frm_SelfInfo.Show()

    End Sub

    Private Sub SauvegarderEnFormatCsvToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SauvegarderEnFormatCsvToolStripMenuItem.Click
        ExportToCSV(LstVw_Users)
    End Sub

    Private Sub ConfigurationServeurSMTPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurationServeurSMTPToolStripMenuItem.Click
        Frm_SMTP.Show()

    End Sub

    Private Sub HotLineALLEDORToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HotLineALLEDORToolStripMenuItem.Click

        Frm_SendEmail.RTxtBx_PassCoursur.Visible = False
        Frm_SendEmail.RTxtBx_Modif.Visible = False
        Frm_SendEmail.RTxtBx_HotLine.Visible = True
        Frm_SendEmail.TxtBx_sTo.Text = ""
        Frm_SendEmail.Show()

    End Sub

    ''' <summary>
    ''' For each checked row, an empty last-name column opens the recipient form with Student_ID
    ''' set. Otherwise a message names the student holding that token.
    ''' </summary>
    Private Sub OutlookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutlookToolStripMenuItem.Click
        For a = 0 To LstVw_Users.Items.Count - 1
            If LstVw_Users.Items(a).Checked = True Then
                Student_ID = LstVw_Users.Items(a).Text
                If LstVw_Users.Items(a).SubItems(1).Text = "" Then
                    Frm_DestEmail.Show()
                Else
                    MsgBox("Jeton est en utilisation par : " & LstVw_Users.Items(a).SubItems(1).Text & " " & LstVw_Users.Items(a).SubItems(2).Text)
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Builds the SMTP message in RTxtBx_PassCoursur. The template in RTxtBx_Modif is copied in
    ''' first so the placeholder words are present again. Those words are then replaced with the
    ''' checked student's name, login and password, and with fields from an ADMINISTRATEUR row.
    ''' </summary>
    Private Sub SMTPPrivéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMTPPrivéToolStripMenuItem.Click
        Dim cmd As New MySqlCommand
        Dim adp As New MySqlDataAdapter
        Dim query As String
        Dim dataset As New DataTable

        SendType = "SMTP"

        Frm_SendEmail.TxtBx_Object.Text = "Identifian formation en-ligne 11.2.6.2"
        Frm_SendEmail.RTxtBx_PassCoursur.Text = Frm_SendEmail.RTxtBx_Modif.Text

        For a = 0 To LstVw_Users.Items.Count - 1
            If LstVw_Users.Items(a).Checked = True Then
                Student_ID = LstVw_Users.Items(a).Text
                ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "контакт", LstVw_Users.Items(a).SubItems(1).Text & " " & LstVw_Users.Items(a).SubItems(2).Text)
                ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "логин", LstVw_Users.Items(a).SubItems(4).Text)
                ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "пароль", (LstVw_Users.Items(a).SubItems(5).Text))
                ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "кого", "Stagiaire")
            End If
        Next

        MySqlConnection1.Open()

        query = "SELECT * from ADMINISTRATEUR where login='Telriria' "

        cmd.CommandText = query
        cmd.Connection = MySqlConnection1
        adp.SelectCommand = cmd
        adp.Fill(dataset)

        Dim reader As MySqlDataReader

        reader = cmd.ExecuteReader

        reader.Read()

        ' Columns 5, 10 and 9 of the first administrator row fill the remaining placeholders.
        ' Column 5 is used twice, the second time prefixed with "d'".
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "организация", dataset.Rows(0)(5))
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "поддержка", "d'" & dataset.Rows(0)(5))
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "телефон", dataset.Rows(0)(10))
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "мыло", dataset.Rows(0)(9))

        reader.Close()

        dataset.Clear()

        ' Only the filled-in message box is left visible, so the send form shows this text rather
        ' than the template or the hotline text.
        Frm_SendEmail.RTxtBx_PassCoursur.Visible = True
        Frm_SendEmail.RTxtBx_Modif.Visible = False
        Frm_SendEmail.RTxtBx_HotLine.Visible = False

        MySqlConnection1.Close()

        Frm_SendEmail.Show()

    End Sub

    ''' <summary>
    ''' Same check as the Outlook menu: an empty last-name column opens the recipient form, and a
    ''' filled one reports who holds the token.
    ''' </summary>
    Private Sub AutreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutreToolStripMenuItem.Click
        For a = 0 To LstVw_Users.Items.Count - 1
            If LstVw_Users.Items(a).Checked = True Then
                Student_ID = LstVw_Users.Items(a).Text
                If LstVw_Users.Items(a).SubItems(1).Text = "" Then
                    Frm_DestEmail.Show()
                Else
                    MsgBox("Jeton est en utilisation par : " & LstVw_Users.Items(a).SubItems(1).Text & " " & LstVw_Users.Items(a).SubItems(2).Text)
                End If

            End If
        Next
    End Sub

    Public Sub MailTo(ByVal EmailAddress As String)

        ' The subject is fixed. The address and body are inserted as given, and the resulting URI
        ' is passed to OpenWithDefault.
        OpenWithDefault("mailto:" & EmailAddress & "?subject=Identifiants formation en-ligne 11.2.6.2&body=" & body)

    End Sub
    ''' <summary>
    ''' Each character becomes "%" plus the hex of its Asc code, so "AB" gives "%41%42". Hex$ does
    ''' not pad, so a code below 16 gives a single digit, such as "%9" for a tab. An empty input
    ''' returns "".
    ''' </summary>
    Public Function StrToHex(Data As String) As String
        StrToHex = ""

        While Data.Length > 0
            Dim hexValue As String = Hex$(Asc(Data.Substring(0, 1)))
            StrToHex += "%" + hexValue
            Data = Data.Substring(1, Data.Length - 1)
        End While
    End Function

    Private Sub LstVw_Users_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstVw_Users.Click
        ' Re-arms single selection, so the next check made after this click clears the other
        ' items.
        uncheck_lust_checkbox = 0
    End Sub

    Private Sub LstVw_Users_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LstVw_Users.ItemChecked
        ' The flag is set to 1 before any uncheck, so the ItemChecked events raised by those
        ' unchecks skip this block. It stays 1 until the next list click, so later checks without
        ' a click leave other items checked.
        If uncheck_lust_checkbox = 0 Then
            For Each o In Me.LstVw_Users.Items
                uncheck_lust_checkbox = 1
                If Not (o.Index = e.Item.Index) Then
                    o.Checked = False
                End If
            Next
        End If
    End Sub

    Private Sub SpltCnt_Admin_Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SpltCnt_Admin.Panel2.Paint

    End Sub
End Class
