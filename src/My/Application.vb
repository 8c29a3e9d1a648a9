Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' The program keeps running until every open form has closed, not just the first.
            ShutdownStyle = ApplicationServices.ShutdownMode.AfterAllFormsClose
            MainForm = Global.TELRIRIA.Frm_Login
        End Sub
    End Class
End Namespace
