''' <summary>
''' Signs users in for three groups chosen in CmbBx_Group. Administrator and client credentials are
''' checked against MySQL tables and the matching form is opened, while trainee access hands off to
''' MyspaceWeb without any database check. One command, one adapter and two DataTables are shared
''' across the handlers, so each query resets the command text and parameters first, and each
''' handler opens and closes the connection itself. On load the form asks whether the client email
''' was received; answering No probes for Outlook, then compares the stored build number with this
''' executable's file version and downloads and relaunches the executable when they differ.
''' </summary>
Public Class Frm_Login


    ''' <summary>
    ''' Shared by every query on the form; each use points SelectCommand at cmd again before Fill.
    ''' </summary>
    Dim sqlAdapter As New Devart.Data.MySql.MySqlDataAdapter
    ''' <summary>
    ''' Holds the matched login row, read by column position, so the column order of the
    ''' ADMINISTRATEUR and Client_login tables matters.
    ''' </summary>
    Dim ClientData As New DataTable
    Dim VersionData As New DataTable
    ''' <summary>
    ''' Reused for every statement, so Parameters.Clear runs before each one to keep earlier named
    ''' parameters from carrying over.
    ''' </summary>
    Dim cmd As New Devart.Data.MySql.MySqlCommand
    Private Sub Btn_Login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Login.Click

        Try


            Dim strsql As String
            Dim Dtr As Devart.Data.MySql.MySqlDataReader
            MySqlConnection1.Open()
            ' Reset drops both rows and columns, so the next Fill builds the schema of whichever
            ' table this click queries.
            ClientData.Reset()

            If CmbBx_Group.Text = "ADMINISTRATEUR" Then

                MyspaceWeb.Close()

                strsql = "SELECT * FROM ADMINISTRATEUR where login=:login and pass=:pass;"

                cmd.Connection = MySqlConnection1
                cmd.CommandText = strsql
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("login", TxtBx_Login.Text)
                cmd.Parameters.AddWithValue("pass", TxtBx_Pass.Text)
                With sqlAdapter
                    .SelectCommand = cmd
                    .Fill(ClientData)

                End With

                ' The reader runs the same parameterized query a second time; its HasRows decides
                ' access, while the id comes from the filled ClientData.
                Dtr = cmd.ExecuteReader
                Dtr.Read()
                ' And does not short-circuit, so all three conditions are evaluated, and an empty
                ' login or password is refused even when a row matches.
                If Dtr.HasRows = True And TxtBx_Login.Text <> "" And TxtBx_Pass.Text <> "" Then



                    ' The first column of the first matching row is taken as the administrator id.
                    globaladmin_id = ClientData.Rows(0).Item(0)

                    Frm_GlobalAdmin.Show()
                    ' Closing the form does not end this handler, so the statements below still
                    ' run in the same click.
                    Me.Close()

                Else
                    MessageBox.Show("Accès refusé")
                End If
                Dtr.Close()

                ' Runs whatever the outcome of the access check and sets Client_ID to the highest
                ' corsur_id in Client_login. On an empty table MAX returns one row holding NULL,
                ' which the IsDBNull test skips, leaving Client_ID unchanged.
                Dim dt As New DataTable
                Dim strsql2 As String = "SELECT MAX(corsur_id) FROM Client_login;"
                cmd.Connection = MySqlConnection1
                cmd.CommandText = strsql2
                cmd.Parameters.Clear()
                With sqlAdapter
                    .SelectCommand = cmd
                    .Fill(dt)

                End With

                Dim Dtr2 As Devart.Data.MySql.MySqlDataReader

                Dtr2 = cmd.ExecuteReader
                Dtr2.Read()
                If Dtr2.HasRows = True AndAlso Not IsDBNull(dt.Rows(0).Item(0)) Then


                    Client_ID = dt.Rows(0).Item(0)

                End If
                Dtr2.Close()

            End If

            If CmbBx_Group.Text = "ACCES CORSUR" Then

                MyspaceWeb.Close()

                Dim strsqlCorsur As String
                strsqlCorsur = "SELECT * FROM Client_login where login=:login and password=:password;"

                cmd.Connection = MySqlConnection1
                cmd.CommandText = strsqlCorsur
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("login", TxtBx_Login.Text)
                cmd.Parameters.AddWithValue("password", TxtBx_Pass.Text)
                With sqlAdapter
                    .SelectCommand = cmd
                    .Fill(ClientData)

                End With

                Dim Dtr4 As Devart.Data.MySql.MySqlDataReader
                Dtr4 = cmd.ExecuteReader
                Dtr4.Read()
                If Dtr4.HasRows = True And TxtBx_Login.Text <> "" And TxtBx_Pass.Text <> "" Then

                    ' Column 1 of the matched row becomes the client id used after sign-in.
                    Client_ID = ClientData.Rows(0).Item(1)

                    ' When column 4 starts with the six characters "ADP UO", two menu items on
                    ' Frm_admin are hidden and ADP is set to "yes" before the form is shown.
                    If Microsoft.VisualBasic.Left(ClientData.Rows(0).Item(4).ToString(), 6) = "ADP UO" Then
                        Frm_admin.FacturesToolStripMenuItem.Visible = False
                        Frm_admin.RééditionJetonsToolStripMenuItem.Visible = False
                        ADP = "yes"
                    End If
                    ' Columns 14 and 15 gate access. Frm_admin opens only when column 14 is "Oui"
                    ' and column 15 is not; for example 14="Oui", 15="Non" reaches the Else
                    ' branch. Any other combination shows the pending-validation message.
                    If ClientData.Rows(0).Item(14).ToString() <> "Oui" And ClientData.Rows(0).Item(15).ToString() <> "Oui" Then

                        MsgBox("Votre compte a été modifié." + Chr(13) + Chr(10) + "Pour accéder à nos services veillez attendre la validation de votre compte par administrateur.", vbInformation)


                    ElseIf ClientData.Rows(0).Item(15).ToString() = "Oui" Then
                        MsgBox("Votre compte a été modifié." + Chr(13) + Chr(10) + "Pour accéder à nos services veillez attendre la validation de votre compte par administrateur.", vbInformation)


                    Else

                        Frm_admin.Show()
                    End If

                    ' Runs in all three cases, so a client whose account is awaiting validation
                    ' also leaves the login form.
                    Me.Close()

                Else
                    MessageBox.Show("Accès refusé")
                End If
                Dtr4.Close()

            End If


            If CmbBx_Group.Text = "ACCES STAGIAIRE" Then

                ' Or lets a single filled field pass, and no credentials are checked. The form is
                ' hidden rather than closed, which is why the other two branches close MyspaceWeb
                ' first.
                If TxtBx_Login.Text <> "" Or TxtBx_Pass.Text <> "" Then

                    MyspaceWeb.Show()
                    Me.Hide()


                End If


            End If

        Catch ex As Exception
            MsgBox("Error login: " & ex.ToString())
            Dim st As StackTrace = New StackTrace(ex, True)
            ' GetFileLineNumber returns 0 when no debug symbols are available, so the reported
            ' number can be 0.
            MsgBox(ex.Message + vbCrLf + "Error in ClaimFlag10 - Line number:" + st.GetFrame(0).GetFileLineNumber().ToString())
        Finally
            ' Runs after Me.Close and after an exception alike, so the shared connection is closed
            ' before another handler opens it.
            MySqlConnection1.Close()
        End Try


    End Sub

    Private Sub Btn_NewClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_NewClient.Click

        Dim newurl As String = "https://portal.example/inscription.html"
        ' Opens the registration page and then leaves the login form.
        OpenWithDefault(newurl)
        Me.Close()


    End Sub

    Private Sub Frm_Login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Response As Integer
        Dim newurl As String

        Response = MessageBox.Show("Chers clients, à partir du 30 janvier 2018, notre plateforme évolue. La migration des clients s’effectuera en quelques étapes." _
                                 & Environment.NewLine _
                                 & " Pour plus de détails nous vous prions de bien vouloir contacter notre service administratif." _
                                  & Environment.NewLine _
                                  & "" _
                                  & Environment.NewLine _
                                & " Est-ce que vous avez déjà reçu l’email « CLIENT » ?", "ATTENTION", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        ' Yes sends the user to the learning page and closes the form; only No goes on to the
        ' Outlook and version checks.
        If Response = DialogResult.Yes Then

            newurl = "https://portal.example/app/clientLearning.aspx?lang=fr-fr"
            OpenWithDefault(newurl)
            Me.Close()


        ElseIf Response = DialogResult.No Then


            Try

                'On vérifie si OutLook est installé pour lui permettre d'envoyer les emails compte d'accès aux stagiaires directement via outlook
                OutlookInstalledCheck()

                MySqlConnection1.Open()
                ClientData.Clear()

                Dim strsql3 As String
                strsql3 = "SELECT * FROM Version where globaladmin_id=:globaladmin_id"

                cmd.Connection = MySqlConnection1
                cmd.CommandText = strsql3
                cmd.Parameters.Clear()
                ' The Version row is selected by the constant administrator id, because no user
                ' has signed in at this point.
                cmd.Parameters.AddWithValue("globaladmin_id", CStr(globaladmin_id_const))

                With sqlAdapter
                    .SelectCommand = cmd
                    .Fill(VersionData)

                End With
                Dim Dtr3 As Devart.Data.MySql.MySqlDataReader
                Dtr3 = cmd.ExecuteReader
                Dtr3.Read()
                If Dtr3.HasRows = True Then
                    Dim ApplicationFullName = System.Reflection.Assembly.GetExecutingAssembly.Location
                    Lbl_version.Text = "Build number: " & System.Diagnostics.FileVersionInfo.GetVersionInfo(ApplicationFullName).FileVersion.ToString

                    If VersionData.Rows(0).Item(0).ToString <> System.Diagnostics.FileVersionInfo.GetVersionInfo(ApplicationFullName).FileVersion.ToString Then

                        Dim destDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

                        MsgBox("Mise à jour du logiciel. Veuillez patienter.")
                        ' The existing file at the target path is deleted before the download
                        ' writes to that same path.
                        If (System.IO.File.Exists(destDir & ("\FOAD TELRIRIA.exe"))) Then
                            System.IO.File.Delete(destDir & ("\FOAD TELRIRIA.exe"))
                        End If

                        My.Computer.Network.DownloadFile("http://updates.example/DOC/FOAD TELRIRIA.exe", destDir & ("\FOAD TELRIRIA.exe"))

                        ' Starts the freshly downloaded executable, then closes this form.
                        Process.Start(destDir & ("\FOAD TELRIRIA.exe"))
                        Me.Close()
                    End If

                End If

            Catch ex As Exception
                MsgBox("Error login: " & ex.ToString())
                Dim st As StackTrace = New StackTrace(ex, True)
                MsgBox(ex.Message + vbCrLf + "Error in ClaimFlag10 - Line number:" + st.GetFrame(0).GetFileLineNumber().ToString())
            Finally
                MySqlConnection1.Close()
            End Try

        End If
    End Sub

    Public Sub OutlookInstalledCheck()

        Try
            ' Set before the COM call so that success leaves 1; if CreateObject throws, the Catch
            ' resets it to 0.
            OutlookOK = 1
            objOL = CreateObject("Outlook.Application")
            ' Exactly one item of each menu pair ends up visible: the Outlook item when the object
            ' was created, the alternative item otherwise.
            Frm_GlobalAdmin.ViaOutlookToolStripMenuItem.Visible = True
            Frm_GlobalAdmin.AutreToolStripMenuItem.Visible = False
            Frm_admin.OutlookToolStripMenuItem.Visible = True
            Frm_admin.AutreToolStripMenuItem.Visible = False
        Catch ex As Exception
            OutlookOK = 0
            Frm_GlobalAdmin.ViaOutlookToolStripMenuItem.Visible = False
            Frm_GlobalAdmin.AutreToolStripMenuItem.Visible = True
            Frm_admin.OutlookToolStripMenuItem.Visible = False
            Frm_admin.AutreToolStripMenuItem.Visible = True

        End Try
    End Sub

End Class
