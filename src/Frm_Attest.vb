' When the form is shown, it looks up one student's course record in three MySQL tables and fills
' the certificate labels: birth date, grade, training period and completion date. All three
' queries reuse one command and adapter, so the corsur_id and student_id parameters are added once
' and serve each query. Saving and printing both paint Panel2 into the myBmp bitmap. The PrintPage
' handler draws that bitmap, so it must exist while the preview dialog is open, and it is disposed
' only after the preview closes.
Imports Devart.Data.MySql
Imports Devart.Data.MySql.MySqlConnection
Imports Devart.Data.MySql.MySqlDataAdapter
Imports Devart.Data.MySql.MySqlCommand
Imports Devart.Data.MySql.MySqlException
Imports Devart.Data.MySql.MySqlDataReader
Imports System.Drawing.Printing

Public Class Frm_Attest

    ''' <summary>
    ''' Snapshot of Panel2, created by the save and print handlers and read by PrintPage; it is
    ''' Nothing outside those handlers.
    ''' </summary>
    Private myBmp As Bitmap

    Private sqlAdapter As New Devart.Data.MySql.MySqlDataAdapter
    Private ClientData As New DataTable
    Private ClientStartData As New DataTable
    Private cmd As New Devart.Data.MySql.MySqlCommand
    Private Sensitivity As Integer = 20

    Private Sub Frm_Attest_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            MySqlConnection1.Open()
            Dim txt As String
            ClientData.Clear()
            cmd.Parameters.Clear()
            ' These names match the :corsur_id and :student_id placeholders in all three SELECT
            ' texts, and Parameters is cleared only here, so each later query runs with the same
            ' two values.
            cmd.Parameters.AddWithValue("corsur_id", Client_ID)
            cmd.Parameters.AddWithValue("student_id", Student_ID)
            txt = "SELECT * FROM Students_Datas where corsur_id=:corsur_id and student_id=:student_id"
            cmd.Connection = MySqlConnection1
            cmd.CommandText = txt
            sqlAdapter.SelectCommand = cmd
            sqlAdapter.Fill(ClientData)
            ' Fill has already loaded the rows, and the reader is used only for HasRows; it must
            ' be closed before the next command runs on this connection.
            Dim reader As MySqlDataReader = cmd.ExecuteReader
            reader.Read()
            If reader.HasRows Then
                ' Column 4 is parsed with the machine's culture and then shown in invariant
                ' dd/MM/yyyy, so a value read as 7 March 1990 displays as 07/03/1990.
                Dim datet As DateTime = DateTime.Parse(ClientData.Rows(0)(4).ToString)
                Lbl_birthdate.Text = datet.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            End If
            reader.Close()
            ClientData.Dispose()

            ' A new table keeps the Stdnts_progress columns from merging into the Students_Datas
            ' columns already loaded.
            ClientData = New DataTable
            txt = "SELECT * FROM Stdnts_progress where corsur_id=:corsur_id and student_id=:student_id"
            cmd.Connection = MySqlConnection1
            cmd.CommandText = txt
            sqlAdapter.SelectCommand = cmd
            sqlAdapter.Fill(ClientData)
            Dim reader3 As MySqlDataReader = cmd.ExecuteReader
            reader3.Read()
            reader3.Close()
            ' Without a progress row, the date, grade and UE labels keep their designer text.
            If ClientData.Rows.Count > 0 Then
                ' The 4th of November 2015, whatever the machine's regional settings.
                Dim UEDatetime As DateTime = New DateTime(2015, 11, 4)
                ' Column 5 feeds the UE check, the end of the period and the Lbl_fait date.
                Dim datet3 As DateTime = DateTime.Parse(ClientData.Rows(0)(5).ToString)
                ' The comparison is strict, so a completion date of exactly 4 November 2015 hides
                ' the label.
                If (datet3 > UEDatetime) Then
                    lbl_UE.Visible = True
                Else
                    lbl_UE.Visible = False
                End If

                ClientStartData.Clear()
                txt = "SELECT * FROM Stdnts_videotime where corsur_id=:corsur_id and student_id=:student_id"
                cmd.Connection = MySqlConnection1
                cmd.CommandText = txt
                sqlAdapter.SelectCommand = cmd
                sqlAdapter.Fill(ClientStartData)
                Dim reader2 As MySqlDataReader = cmd.ExecuteReader
                reader2.Read()
                If ClientStartData.Rows.Count > 0 Then
                    ' Unlike the end date, the start value is inserted as raw text, e.g. "Du
                    ' 01/09/2015 à 15/11/2015 en E-LEARNING A DISTANCE".
                    Dim datet2 As String = ClientStartData.Rows(0)(2).ToString
                    lbl_date.Text = "Du " + datet2 + " à " + datet3.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) + " en E-LEARNING A DISTANCE"
                Else
                    lbl_date.Text = datet3.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) + " en E-LEARNING A DISTANCE"
                End If
                reader2.Close()
                Lbl_fait.Text = datet3.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                ' Column 4 of the progress row is the grade out of 20, e.g. "15 / 20".
                lbl_note.Text = ClientData.Rows(0)(4).ToString + " / 20"
            End If

        Catch ex As Exception
            MsgBox("Error: " + ex.ToString())
            Dim st = New StackTrace(ex, True)
            MsgBox(ex.Message + vbCrLf & "Error in AttestShow - Line number:" & st.GetFrame(0).GetFileLineNumber.ToString)
        Finally
            ' The connection is closed whether or not any query threw.
            MySqlConnection1.Close()
        End Try
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        myBmp = New Bitmap(Panel2.DisplayRectangle.Width, Panel2.DisplayRectangle.Height)
        Dim objectGraphics As Graphics = Graphics.FromImage(myBmp)  ' dim to an Image
        ' The panel and all its child labels and the stamp are painted into the bitmap, including
        ' the parts scrolled out of view.
        DrawControl(Panel2, objectGraphics, Point.Empty) 'Paint control to the image

        SaveFileDialog1.Filter = "Jpg Image|*.jpg|Bmp Image|*.bmp|Png Image|*.png"
        SaveFileDialog1.FileName = "Untitled"
        SaveFileDialog1.AddExtension = True

        If (SaveFileDialog1.ShowDialog = DialogResult.OK) Then
            ' FilterIndex is 1-based in the order of the Filter string: 1 is JPEG, 2 is BMP, and
            ' any other value is PNG.
            If (SaveFileDialog1.FilterIndex = 1) Then
                myBmp.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            ElseIf (SaveFileDialog1.FilterIndex = 2) Then
                myBmp.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
            Else
                myBmp.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png)
            End If

        End If
        SaveFileDialog1.Dispose()
        objectGraphics.Dispose()
        objectGraphics = Nothing
        myBmp.Dispose()
        myBmp = Nothing
    End Sub


    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' BeginPrint fires both for the preview rendering and for a real print started from the
        ' preview; only the real print asks for a printer.
        If (PrintDocument1.PrintController.IsPreview = False) Then
            PrintDialog1.Document = PrintDocument1
            If Not (PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics
        ' The rectangle starts 100 units above and left of the margins and is 170 units larger.
        ' Default Letter bounds (100,100,650,900) become (0,0,820,1070), and the image is
        ' stretched to fit without keeping its aspect ratio.
        Dim myRectangle = New Rectangle(e.MarginBounds.X - 100, e.MarginBounds.Y - 100, e.MarginBounds.Width + 170, e.MarginBounds.Height + 170)
        g.DrawImage(myBmp, myRectangle)
    End Sub

    Private Sub Panel2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.MouseEnter
        ' Focus goes to the outer scrolling panel whenever the pointer enters the inner content
        ' panel.
        Panel1.Select()
    End Sub

    Private Sub ImprimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimerToolStripMenuItem.Click
        ' Scrolling is disabled during capture and preview, then restored at the end.
        Panel1.AutoScroll = False
        myBmp = New Bitmap(Panel2.DisplayRectangle.Width, Panel2.DisplayRectangle.Height)
        Dim objectGraphics As Graphics = Graphics.FromImage(myBmp)  ' dim to an Image
        DrawControl(Panel2, objectGraphics, Point.Empty) ' Paint control to the image

        Try
            PrintPreviewDialog1.Document = PrintDocument1
            ' ShowDialog blocks until the preview closes, so myBmp stays valid for every PrintPage
            ' call, including a print launched from the preview.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MsgBox("The printing operation failed" & vbCrLf & ex.Message)
        End Try
        objectGraphics.Dispose()
        objectGraphics = Nothing
        myBmp.Dispose()
        myBmp = Nothing
        Panel1.AutoScroll = True
    End Sub
End Class
