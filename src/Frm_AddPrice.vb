''' <summary>
''' Dialog that parses the typed price and, on success, stores it in GlobalVariables.StandartPrice
''' and closes; otherwise it shows a warning and stays open.
''' </summary>
Public Class Frm_AddPrice

    Private Sub Bttn_Cancel_Click(sender As Object, e As EventArgs) Handles Bttn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Bttn_Valider_Click(sender As Object, e As EventArgs) Handles Bttn_Valider.Click

        ' Dots become commas, so typing 2.5 gives "2,5" for the current culture's parsing.
        Dim TempTxtBx As String = TxtBx_AddPrice.Text.Replace(".", ",")
        Dim TempFloat As Double

        If Double.TryParse(TempTxtBx, TempFloat) Then

            GlobalVariables.StandartPrice = TempFloat

            Me.Close()

        Else

            MessageBox.Show("The quantity entered is not numeric. Please add a numeric    quantity.")

        End If
    End Sub
End Class
