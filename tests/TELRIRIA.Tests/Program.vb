''' <summary>
''' The program's own default form instances, as the program reaches them on the forms' thread,
''' and the steps every job starts with.
''' </summary>
Public Module Program
    Friend ReadOnly Property Forms As Global.TELRIRIA.My.MyProject.MyForms
        Get
            Return Global.TELRIRIA.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Opens the login window (its startup question takes the next answer, No in the tests)
    ''' and logs in.
    ''' </summary>
    Public Sub LogIn(group As String, login As String, password As String)
        Forms.Frm_Login.Show()
        Forms.Frm_Login.CmbBx_Group.Text = group
        Forms.Frm_Login.TxtBx_Login.Text = login
        Forms.Frm_Login.TxtBx_Pass.Text = password
        Forms.Frm_Login.Btn_Login.PerformClick()
    End Sub

    ''' <summary>
    ''' Logs administrator 2 in, runs the job in the Administrateur window, then closes what is
    ''' open. The startup question is answered No; the answers given follow.
    ''' </summary>
    Public Sub AsAdministrator(job As Action, ParamArray answers As Object())
        Session("ADMINISTRATEUR", "telriria", "secret", job, answers)
    End Sub

    ''' <summary>
    ''' Starts the program afresh, logs client 5 (cli / pw) in and runs the job in its Espace
    ''' d'administration, as AsAdministrator does.
    ''' </summary>
    Public Sub AsClient(job As Action, ParamArray answers As Object())
        Session("ACCES CORSUR", "cli", "pw", job, answers)
    End Sub

    Private Sub Session(group As String, user As String, pass As String, job As Action, answers As Object())
        Ui.Run(Sub()
                   Global.TELRIRIA.GlobalVariables.globaladmin_id = 0
                   Global.TELRIRIA.GlobalVariables.ADP = Nothing
                   LogIn(group, user, pass)
                   job()
                   For Each open In Application.OpenForms.Cast(Of Form).ToArray()
                       open.Close()
                   Next
               End Sub, {CObj(DialogResult.No)}.Concat(answers).ToArray())
    End Sub

    ''' <summary>
    ''' Checks the row whose first column is id.
    ''' </summary>
    Public Function Check(list As ListView, id As String) As ListViewItem
        Dim row = list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = id)
        row.Checked = True
        Return row
    End Function

    ''' <summary>
    ''' Whether the menu item itself is set visible, whatever its menu's state.
    ''' </summary>
    Public Function Shown(item As ToolStripItem) As Boolean
        Return CBool(Ui.Field(item, "visible"))
    End Function

    ''' <summary>
    ''' Answers the program's own dialog form: fills it, then clicks its button.
    ''' </summary>
    Public Function Fill(Of T As Form)(fillIn As Action(Of T)) As Action(Of Form)
        Return Sub(dialog) fillIn(CType(dialog, T))
    End Function
End Module
