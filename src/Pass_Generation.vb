Imports Devart.Data.MySql
Imports Devart.Common
Imports System.Security.Cryptography

Module Pass_Generation
    ''' <summary>
    ''' Every query in this module runs on the connection object held by Frm_Login.
    ''' </summary>
    Public SqlConnection As MySqlConnection = Frm_Login.MySqlConnection1
    ''' <summary>
    ''' Builds passwords by taking groups in rounds. Each of the four groups is used once before any
    ''' group repeats, and each character of a group is used once before any character of that group
    ''' repeats.
    ''' </summary>
    Public Class RandomPassword


        ' Define default min and max password lengths.
        Private Shared DEFAULT_MIN_PASSWORD_LENGTH As Integer = 8
        Private Shared DEFAULT_MAX_PASSWORD_LENGTH As Integer = 10

        ' Define supported password characters divided into groups.
        ' You can add (or remove) characters to (from) these groups.
        Private Shared PASSWORD_CHARS_LCASE As String = "abcdefgijkmnopqrstwxyz"
        Private Shared PASSWORD_CHARS_UCASE As String = "ABCDEFGHJKLMNPQRSTWXYZ"
        Private Shared PASSWORD_CHARS_NUMERIC As String = "23456789"
        Private Shared PASSWORD_CHARS_SPECIAL As String = "*$-+?_&=!%{}/"

#Region "Public Methods"
        ' Generates a random password.
        ' @return RANDOM password
        Public Shared Function Generate() _
          As String
            Return Generate(DEFAULT_MIN_PASSWORD_LENGTH, _
                            DEFAULT_MAX_PASSWORD_LENGTH)
        End Function

        ' Generates a random password of the exact length.
        ' @param length Exact password length
        ' @return RANDOM password
        Public Shared Function Generate(ByVal length As Integer) As String
            Return Generate(length, length)
        End Function

        ' Generates a random password of the specified length.
        ' @param minLength Minimum password length
        ' @param maxLength Maximum password length
        ' @return randomly generated RANDOM password
#End Region

#Region "Private Methods"
        ''' <summary>
        ''' Both lengths are inclusive. Generate(8, 10) returns 8, 9 or 10 characters.
        ''' </summary>
        Public Shared Function Generate(ByVal minLength As Integer, _
                                        ByVal maxLength As Integer) As String

            ' Make sure that input parameters are valid.
            If (minLength <= 0 Or maxLength <= 0 Or minLength > maxLength) Then
                Generate = Nothing
            End If

            ' Create a local array containing supported password characters
            ' grouped by types. You can remove character groups from this
            ' array, but doing so will weaken the password strength.
            Dim charGroups As Char()() = New Char(3)() {}
            ' ToCharArray gives this call its own arrays, so the swaps below reorder only these
            ' copies and never the shared strings.
            charGroups(0) = PASSWORD_CHARS_LCASE.ToCharArray()
            charGroups(1) = PASSWORD_CHARS_UCASE.ToCharArray()
            charGroups(2) = PASSWORD_CHARS_NUMERIC.ToCharArray()
            charGroups(3) = PASSWORD_CHARS_SPECIAL.ToCharArray()
            '##############################################################################

            ' Use this array to track the number of unused characters in each
            ' character group.
            Dim charsLeftInGroup() As Integer = New Integer(charGroups.Length - 1) {}

            ' Initially, all characters in each group are not used.
            Dim i As Integer
            For i = 0 To charsLeftInGroup.Length - 1
                charsLeftInGroup(i) = charGroups(i).Length
            Next i

            ' Use this array to track (iterate through) unused character groups.
            Dim leftGroupsOrder() As Integer = New Integer(charGroups.Length - 1) {}

            ' Initially, all character groups are not used.
            For i = 0 To leftGroupsOrder.Length - 1
                leftGroupsOrder(i) = i
            Next i

            ' Every draw comes from the cryptographic generator, so no seed can lead back to the
            ' password.
            Dim rng As New RNGCryptoServiceProvider()
            Dim randomizer As New CryptoRandom(rng)

            ' This array will hold password characters.
            Dim password() As Char = Nothing

            ' Allocate appropriate memory for the password.
            If (minLength < maxLength) Then
                ' The bound is an upper index, not a length. Next(7, 10) yields 7, 8 or 9, so the
                ' array holds 8, 9 or 10 characters.
                password = New Char(randomizer.Next(minLength - 1, maxLength)) {}
            Else
                ' Upper index minLength - 1 gives exactly minLength characters.
                password = New Char(minLength - 1) {}
            End If

            ' Index of the next character to be added to password.
            Dim nextCharIdx As Integer

            ' Index of the next character group to be processed.
            Dim nextGroupIdx As Integer

            ' Index which will be used to track not processed character groups.
            Dim nextLeftGroupsOrderIdx As Integer

            ' Index of the last non-processed character in a group.
            Dim lastCharIdx As Integer

            ' Index of the last non-processed group.
            Dim lastLeftGroupsOrderIdx As Integer = leftGroupsOrder.Length - 1

            ' Generate password characters one at a time.
            Dim i_Insert As Integer
            ' Groups are used in rounds of four. An 8-character password holds each group exactly
            ' twice. A 10-character one holds two groups twice and two groups three times.
            For i_Insert = 0 To password.Length - 1
                ' If only one character group remained unprocessed, process it;
                ' otherwise, pick a random character group from the unprocessed
                ' group list. To allow a special character to appear in the
                ' first position, increment the second parameter of the Next
                ' function call by one, i.e. lastLeftGroupsOrderIdx + 1.
                If (lastLeftGroupsOrderIdx = 0) Then
                    nextLeftGroupsOrderIdx = 0
                Else
                    ' Next excludes its upper bound. The group in the last unprocessed slot is
                    ' therefore picked only once it is the only one left.
                    nextLeftGroupsOrderIdx = randomizer.Next(0, _
                                                         lastLeftGroupsOrderIdx)
                End If

                ' Get the actual index of the character group, from which we will
                ' pick the next character.
                nextGroupIdx = leftGroupsOrder(nextLeftGroupsOrderIdx)

                ' Get the index of the last unprocessed characters in this group.
                lastCharIdx = charsLeftInGroup(nextGroupIdx) - 1

                ' If only one unprocessed character is left, pick it; otherwise,
                ' get a random character from the unused character list.
                If (lastCharIdx = 0) Then
                    nextCharIdx = 0
                Else
                    ' The bound is lastCharIdx + 1 so that index lastCharIdx can also be drawn.
                    nextCharIdx = randomizer.Next(0, lastCharIdx + 1)
                End If

                ' Add this character to the password.
                password(i_Insert) = charGroups(nextGroupIdx)(nextCharIdx)

                ' If we processed the last character in this group, start over.
                If (lastCharIdx = 0) Then
                    charsLeftInGroup(nextGroupIdx) = _
                      charGroups(nextGroupIdx).Length
                Else
                    ' There are more unprocessed characters left.
                    ' Swap processed character with the last unprocessed character
                    ' so that we don't pick it until we process all characters in
                    ' this group.
                    If (lastCharIdx <> nextCharIdx) Then
                        Dim temp As Char = _
                          charGroups(nextGroupIdx)(lastCharIdx)
                        charGroups(nextGroupIdx)(lastCharIdx) = _
                          charGroups(nextGroupIdx)(nextCharIdx)
                        charGroups(nextGroupIdx)(nextCharIdx) = temp
                    End If
                    ' Decrement the number of unprocessed characters in
                    ' this group.
                    charsLeftInGroup(nextGroupIdx) = _
                      charsLeftInGroup(nextGroupIdx) - 1
                End If

                ' If we processed the last group, start all over.
                If (lastLeftGroupsOrderIdx = 0) Then
                    lastLeftGroupsOrderIdx = leftGroupsOrder.Length - 1
                Else
                    ' There are more unprocessed groups left.
                    ' Swap processed group with the last unprocessed group
                    ' so that we don't pick it until we process all groups.
                    If (lastLeftGroupsOrderIdx <> nextLeftGroupsOrderIdx) Then
                        Dim temp As Integer = _
                          leftGroupsOrder(lastLeftGroupsOrderIdx)
                        leftGroupsOrder(lastLeftGroupsOrderIdx) = _
                          leftGroupsOrder(nextLeftGroupsOrderIdx)
                        leftGroupsOrder(nextLeftGroupsOrderIdx) = _
                          temp
                    End If
                    ' Decrement the number of unprocessed groups.
                    lastLeftGroupsOrderIdx = lastLeftGroupsOrderIdx - 1
                End If
            Next i_Insert

            ' Convert password characters into a string and return the result.
            Return New String(password)
        End Function
#End Region

        ''' <summary>
        ''' Random whose every sample comes from a cryptographic generator.
        ''' </summary>
        Private Class CryptoRandom
            Inherits Random

            Private ReadOnly Source As RandomNumberGenerator

            Public Sub New(ByVal source As RandomNumberGenerator)
                Me.Source = source
            End Sub

            ''' <summary>
            ''' 53 random bits as a value from 0 up to, not including, 1.
            ''' </summary>
            Protected Overrides Function Sample() As Double
                Dim bytes(7) As Byte
                Source.GetBytes(bytes)
                Return (BitConverter.ToUInt64(bytes, 0) >> 11) / 9007199254740992.0
            End Function
        End Class
    End Class
    ''' <summary>
    ''' Returns True when the value is already any student's login or password. A candidate is
    ''' rejected if it collides with either column. Only Students_Datas is searched, including for
    ''' client candidates. The connection must already be open. The reader is closed before
    ''' returning so the connection can run the next command.
    ''' </summary>
    Public Function Check(ByVal log_pass As String) As Boolean
        Dim STmnt As String

        STmnt = "SELECT * from Students_Datas where stdnt_login=:log_pass or stdnt_password=:log_pass;"
        Dim sqlCmd As MySqlCommand = New MySqlCommand(STmnt, SqlConnection)
        sqlCmd.Parameters.AddWithValue("log_pass", log_pass)
        Dim sqlReader As MySqlDataReader = sqlCmd.ExecuteReader
        sqlReader.Read()


        If (sqlReader.HasRows) Then
            Check = True
        End If
        sqlReader.Close()
        Return Check
    End Function
    ''' <summary>
    ''' Inserts as many student rows as the number in Frm_admin.CmbBx_AddStdnt. All of them take the
    ''' current Client_ID as corsur_id.
    ''' </summary>
    Public Sub GetStudPass()
        Dim SqlCMD As MySqlCommand = New MySqlCommand
        Dim STmnt, Login_Stdnt, Password_Stdnt As String
        Dim Count, CountTo As Integer
        If SqlConnection.State = ConnectionState.Closed Then SqlConnection.Open()
        ' The text is converted implicitly. Text that is not numeric throws, and a value of 0 or
        ' less inserts nothing.
        CountTo = Frm_admin.CmbBx_AddStdnt.Text
        For Count = 1 To CountTo
            ' Logins come from the same generator as passwords. Each one is redrawn until Check
            ' finds it in neither column.
            Login_Stdnt = RandomPassword.Generate(8, 10)
            Password_Stdnt = RandomPassword.Generate(8, 10)
            ' REQUETE INSERT INTO Students_Datas

            Do While Check(Login_Stdnt) = True
                Login_Stdnt = RandomPassword.Generate(8, 10)
            Loop

            Do While Check(Password_Stdnt) = True
                Password_Stdnt = RandomPassword.Generate(8, 10)
            Loop

            STmnt = "INSERT INTO Students_Datas ( corsur_id, student_id, fname, lname, birth_date, stdnt_login, stdnt_password ) VALUES ( :corsur_id,'','','','', :stdnt_login, :stdnt_password)"
            SqlCMD.Connection = SqlConnection
            SqlCMD.CommandText = STmnt
            ' The command is reused on every pass. Without clearing, AddWithValue would stack a
            ' second set of parameters.
            SqlCMD.Parameters.Clear()
            SqlCMD.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
            SqlCMD.Parameters.AddWithValue("stdnt_login", Login_Stdnt)
            SqlCMD.Parameters.AddWithValue("stdnt_password", Password_Stdnt)
            SqlCMD.ExecuteNonQuery()
        Next
        ' The connection is closed even if it was already open on entry.
        SqlConnection.Close()
    End Sub
    ''' <summary>
    ''' Sets a client's login and password and then fills the e-mail template in Frm_SendEmail. A
    ''' nonzero AddPass_ID updates that client. Zero inserts a new client under the next Client_ID.
    ''' </summary>
    Public Sub GetCoursurPass()
        Dim SqlCMD As MySqlCommand = New MySqlCommand
        Dim sqlReader As MySqlDataReader
        Dim STmnt, Login_Coursur, Password_Coursur, STmnt2 As String
        Dim Client_Datas As DataTable = New DataTable()
        Dim Admin_Datas As DataTable = New DataTable()
        Dim sqlDataAdapter As New MySqlDataAdapter
        'DONNEE ADMIN
        Dim chainee As String
        If SqlConnection.State = ConnectionState.Closed Then SqlConnection.Open()
        Login_Coursur = RandomPassword.Generate(8, 10)
        Password_Coursur = RandomPassword.Generate(8, 10)
        Do While Check(Login_Coursur) = True
            Login_Coursur = RandomPassword.Generate(8, 10)
        Loop
        Do While Check(Password_Coursur) = True
            Password_Coursur = RandomPassword.Generate(8, 10)
        Loop

        If AddPass_ID <> 0 Then
            STmnt = "UPDATE Client_login set  login=:login, password=:password where corsur_id=:corsur_id and globaladmin_id=:admin_id"
            STmnt2 = "SELECT * from Client_login where corsur_id=:corsur_id and globaladmin_id=:admin_id"
            SqlCMD.Parameters.AddWithValue("corsur_id", CStr(AddPass_ID))

        Else
            ' The incremented Client_ID becomes the new corsur_id, and GetStudPass uses the same
            ' value afterwards.
            Client_ID = Client_ID + 1
            STmnt = "INSERT INTO Client_login ( globaladmin_id, corsur_id, login, password, compagny, ville, zip, adress, contact, tel, email, max, rest, validation ) VALUES ( :globaladmin_id, :corsur_id, :login, :password, '', '', '', '', '', '', '', '', '', '')"
            STmnt2 = "SELECT * from Client_login where corsur_id=:corsur_id and globaladmin_id=:admin_id"
            SqlCMD.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id))
            SqlCMD.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
        End If
        SqlCMD.Parameters.AddWithValue("login", Login_Coursur)
        SqlCMD.Parameters.AddWithValue("password", Password_Coursur)
        ' STmnt2 filters on admin_id. Rows(0) below exists only if the row just written matches
        ' globaladmin_id_const.
        SqlCMD.Parameters.AddWithValue("admin_id", CStr(globaladmin_id_const))
        SqlCMD.Connection = SqlConnection
        SqlCMD.CommandText = STmnt
        SqlCMD.ExecuteNonQuery()
        ' This is reset so the next call inserts unless the caller sets AddPass_ID again.
        AddPass_ID = 0
        ' VARIABLE POUR INSERTE DU LOGIN OU PASSWORD
        ' The SELECT reuses the parameters of the write. They must stay attached until
        ' Parameters.Clear further down.
        SqlCMD.CommandText = STmnt2
        SqlCMD.Connection = SqlConnection

        sqlDataAdapter.SelectCommand = SqlCMD
        sqlDataAdapter.Fill(Client_Datas)

        sqlReader = SqlCMD.ExecuteReader
        sqlReader.Read()

        ' The indexes are positional in SELECT *. Counting the INSERT column list from 0, 10 is
        ' email and 8 is contact. This holds only while the table keeps that column order.
        Frm_SendEmail.TxtBx_sTo.Text = Client_Datas.Rows(0).Item(10).ToString
        ' Tokens are replaced in order. A contact value containing a later token would have that
        ' token replaced too. Once replaced, a token is gone, so a second call on the same text
        ' changes nothing.
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "контакт", Client_Datas.Rows(0).Item(8))
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "логин", Login_Coursur)
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "пароль", Password_Coursur)
        ' The reader must be closed before the same connection runs the administrator query.
        sqlReader.Close()
        Client_Datas.Clear()
        SqlCMD.Parameters.Clear()

        ' VARIABLE POUR INSERTE DU LOGIN OU PASSWORD
        chainee = "SELECT * from ADMINISTRATEUR where login='ADMIN_LOGIN' and pass='ADMIN_PASSWORD'"
        SqlCMD.CommandText = chainee
        SqlCMD.Connection = SqlConnection

        ' Parameters were cleared above, so this query runs with none. Rows(0) requires that
        ' administrator row to exist.
        sqlDataAdapter.SelectCommand = SqlCMD
        sqlDataAdapter.Fill(Admin_Datas)


        sqlReader = SqlCMD.ExecuteReader
        sqlReader.Read()


        ' Item(5), Item(9) and Item(10) are positional columns of ADMINISTRATEUR.
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "организация", Admin_Datas.Rows(0).Item(5))
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "поддержка", "d'" & Admin_Datas.Rows(0).Item(5))
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "телефон", Admin_Datas.Rows(0).Item(10))
        ReplaceWords(Frm_SendEmail.RTxtBx_PassCoursur, "мыло", Admin_Datas.Rows(0).Item(9))
        sqlReader.Close()
        Admin_Datas.Clear()
        Frm_SendEmail.RTxtBx_Modif.Visible = False
        Frm_SendEmail.RTxtBx_HotLine.Visible = False
        SqlConnection.Close()
    End Sub

    ''' <summary>
    ''' Replaces every case-sensitive occurrence. Setting Text drops any formatting the RichTextBox
    ''' held.
    ''' </summary>
    Public Sub ReplaceWords(ByVal rtb As RichTextBox, ByVal sFindString As String, ByVal sReplaceString As String)

        ' Here, we use the Microsoft.VisualBasic Replace function to
        ' change all occurrences of sFindString into sReplaceString.
        rtb.Text = Replace(rtb.Text, sFindString, sReplaceString, 1, -1,
            CompareMethod.Binary)
    End Sub
    ''' <summary>
    ''' The selected text is what gets replaced, and sFindString is what is written in its place.
    ''' </summary>
    Private Sub ReplaceSelectedText(ByVal rtb As RichTextBox, ByVal sFindString As String)
        ' Here we loop through all instances of TEXTtochangeBY in our
        ' RichTextBox.  We get the start position of the first selected
        ' text.  We continue the loop as long as start is less than
        ' rtb.Text.Length  and start is >=0 (that is, -1 indicates
        ' the text was not found).

        ' We need to make sure that there is highlighted text
        ' before we attempt to do any processing.
        Dim sWord As String = sFindString

        If rtb.SelectedText.Length <= 0 Then
            ' no selected text, so exit.
            Exit Sub
        End If

        ' Initialize.
        Dim sTextToChange As String = rtb.SelectedText
        Dim start As Integer = rtb.Text.IndexOf(rtb.SelectedText)

        Do While start < rtb.Text.Length And start >= 0
            ' mark the text
            rtb.SelectionStart = start
            rtb.SelectionLength = sTextToChange.Length

            ' replace text
            rtb.Text = rtb.Text.Replace(sTextToChange, sWord)

            ' Find start of the next occurrence of TextToChange.
            start = rtb.Text.IndexOf(sTextToChange, start + 1)
        Loop
    End Sub
End Module
