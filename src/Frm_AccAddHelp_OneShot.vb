''' <summary>
''' Dialog whose only action is its OK button, which closes it.
''' </summary>
Public Class Frm_AccAddHelp_OneShot

    Private Sub btn_ok_Click(sender As System.Object, e As System.EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub
End Class
