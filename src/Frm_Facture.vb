' Fills an invoice form for one client, or for each client checked in the invoice list, and lets
' the user save the form as an image or print it. Facture_client runs four parameterised queries
' on one shared connection and command, fills a DataTable for each through the shared adapter, and
' copies chosen columns into labels. Saving and printing both first render Panel1 into the myBmp
' field through DrawControl. Printing needs that bitmap alive until the preview dialog closes,
' because PrintPage draws it.
Imports Devart.Data.MySql
Imports System.Drawing.Imaging
Public Class Frm_Facture
    Dim myBmp As Bitmap
    Dim sqlAdapter As New MySqlDataAdapter
    Dim ClientData As New DataTable
    Dim JetData As New DataTable
    Dim JetPrix As New DataTable
    Dim FactureData As New DataTable
    Dim cmd As New MySqlCommand
    ''' <summary>
    ''' Each value is a distinct power of two, so several options can be joined with Or into one
    ''' integer.
    ''' </summary>
    Private Enum EDrawingOptions As Integer
        PRF_CHECKVISIBLE = &H1
        PRF_NONCLIENT = &H2
        PRF_CLIENT = &H4
        PRF_ERASEBKGND = &H8
        PRF_CHILDREN = &H10
        PRF_OWNED = &H20
    End Enum

    Private Sensitivity As Integer = 20

    ''' <summary>
    ''' When FactureLoad is "All", Client_ID is set from the text of each checked list item in turn
    ''' and the invoice reloaded, so the labels end up showing the last checked client; otherwise
    ''' the Client_ID already set is used.
    ''' </summary>
    Private Sub Frm_Facture_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load tous les clients cochés
        If FactureLoad = "All" Then
            For i = 0 To Frm_Factures.LstVw_factures.Items.Count - 1
                If Frm_Factures.LstVw_factures.Items(i).Checked Then
                    Client_ID = CInt(Frm_Factures.LstVw_factures.Items(i).Text)
                    Facture_client()
                End If
            Next
        Else
            'Load 1 client
            Facture_client()
        End If
    End Sub

    ''' <summary>
    ''' The four tables are cleared first so rows from a previous client are not mixed in. Each
    ''' query runs twice: through the adapter to fill its table, then as a reader only to test
    ''' whether any row came back. When a query returns nothing, its labels keep their previous
    ''' text.
    ''' </summary>
    Private Sub Facture_client()
        Try
            MySqlConnection1.Open()
            'Fill client
            Dim sql As String
            ClientData.Clear()
            JetData.Clear()
            JetPrix.Clear()
            FactureData.Clear()
            sql = "SELECT * FROM Client_login where corsur_id=:corsur_id;"
            cmd.Connection = MySqlConnection1
            cmd.CommandText = sql
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
            With sqlAdapter
                .SelectCommand = cmd
                .Fill(ClientData)
            End With
            Dim reader As MySqlDataReader = cmd.ExecuteReader()
            reader.Read()
            If reader.HasRows Then
                'N°Facture
                lbl_Nfacture.Text = NumeroFacturePrint.ToString
                lbl_idclient.Text = Client_ID.ToString
                ' Client_login columns are read by position: 4 company, 5 city, 6 zip, 7 address,
                ' so reordering the table's columns moves these values.
                lbl_compagny.Text = ClientData.Rows(0)(4).ToString
                lbl_adresse.Text = ClientData.Rows(0)(7).ToString
                lbl_zip.Text = ClientData.Rows(0)(6).ToString
                lbl_ville.Text = ClientData.Rows(0)(5).ToString
            End If
            reader.Close()

            'Fill Jets
            sql = "SELECT * FROM Client_Jet where corsur_id=:corsur_id and facture_id=:facture_id;"
            cmd.Connection = MySqlConnection1
            cmd.CommandText = sql
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
            ' The invoice number shown on the form is also the filter, so lbl_jetnumb gets column
            ' 4 of this client's jet row for this invoice.
            cmd.Parameters.AddWithValue("facture_id", NumeroFacturePrint)
            With sqlAdapter
                .SelectCommand = cmd
                .Fill(JetData)
            End With
            reader = cmd.ExecuteReader()
            reader.Read()
            If reader.HasRows Then
                lbl_jetnumb.Text = JetData.Rows(0)(4).ToString
            End If
            reader.Close()

            'Fill Jet price
            sql = "SELECT * FROM Client_Price where corsur_id=:corsur_id ORDER BY change_date DESC;"
            cmd.Connection = MySqlConnection1
            cmd.CommandText = sql
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
            With sqlAdapter
                .SelectCommand = cmd
                .Fill(JetPrix)
            End With
            reader = cmd.ExecuteReader()
            reader.Read()
            ' Rows come newest change first, so the first price whose change date is not after the
            ' invoice date is the price in force. Example: with one price changed after the
            ' invoice and an older one before it, row 0 is skipped and row 1's column 3 is shown.
            ' If every change is newer, lbl_jetprix keeps its old text.
            If JetPrix.Rows.Count > 0 Then
                Dim FactDateFact As Date
                Dim JetPriceDate As Date
                FactDateFact = Date.Parse(Lbl_datefact.Text)
                For i = 0 To JetPrix.Rows.Count - 1
                    JetPriceDate = CDate(JetPrix.Rows(i)(4))
                    If JetPriceDate <= FactDateFact Then
                        lbl_jetprix.Text = JetPrix.Rows(i)(3).ToString
                        Exit For
                    End If
                Next
            End If
            reader.Close()


            'Fill facture
            sql = "SELECT * FROM Facture_Admin where corsur_id=:corsur_id and facture_id=:facture_id;"
            cmd.Connection = MySqlConnection1
            cmd.CommandText = sql
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("corsur_id", CStr(Client_ID))
            cmd.Parameters.AddWithValue("facture_id", NumeroFacturePrint)
            With sqlAdapter
                .SelectCommand = cmd
                .Fill(FactureData)
            End With
            reader = cmd.ExecuteReader()
            reader.Read()
            If reader.HasRows Then
                'Total
                lbl_total.Text = FactureData.Rows(0)(4).ToString
                lbl_total2.Text = FactureData.Rows(0)(4).ToString

                'TVA
                lbl_TotalDeTVA.Text = Math.Round(FactureData.Rows(0)(4) * 0.2, 2, MidpointRounding.AwayFromZero).ToString

                lbl_tvatotal.Text = Math.Round(FactureData.Rows(0)(4) * 0.2, 2, MidpointRounding.AwayFromZero).ToString


                'Total + TVA
                lbl_TotalAll.Text = Math.Round(FactureData.Rows(0)(4) + (FactureData.Rows(0)(4) * 0.2), 2, MidpointRounding.AwayFromZero).ToString
            End If
            reader.Close()
        Catch FactureLoadError As Exception
            MsgBox("Error: " & FactureLoadError.ToString)
            'Getting more usefull information
            Dim st As New StackTrace(FactureLoadError, True)
            MsgBox(FactureLoadError.Message & vbCrLf & "Error in FactureClient - Line number:" & st.GetFrame(0).GetFileLineNumber().ToString())
        Finally
            ' Runs on success and failure alike, so the shared connection is closed before the
            ' next checked client's call opens it again.
            MySqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The bitmap is sized to Panel1's display rectangle. FilterIndex is 1-based and follows the
    ''' filter order: 1 saves JPEG, 2 BMP, any other index PNG.
    ''' </summary>
    Private Sub SauvegarderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SauvegarderToolStripMenuItem.Click
        myBmp = New Bitmap(Panel1.DisplayRectangle.Width, Panel1.DisplayRectangle.Height)

        Dim g As Graphics

        g = Graphics.FromImage(myBmp)
        ' The panel paints itself and every child label into the bitmap.
        DrawControl(Panel1, g, Point.Empty)

        SaveFileDialog1.Filter = "Jpg Image|*.jpg|Bmp Image|*.bmp|Png Image|*.png"
        SaveFileDialog1.FileName = "Untitled"
        SaveFileDialog1.AddExtension = True


        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If SaveFileDialog1.FilterIndex = 1 Then
                myBmp.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Jpeg)
            ElseIf SaveFileDialog1.FilterIndex = 2 Then
                myBmp.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Bmp)
            Else
                myBmp.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Png)
            End If
        End If
        SaveFileDialog1.Dispose()

        g.Dispose()
        g = Nothing

        myBmp.Dispose()
        myBmp = Nothing
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview renders pages without asking for a printer; only a real print, such as from
        ' the preview's print button, shows PrintDialog, and cancelling it stops the job.
        If Not (PrintDocument1.PrintController.IsPreview) Then
            PrintDialog1.Document = PrintDocument1
            If Not (PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Draws the bitmap built in ImprimerToolStripMenuItem_Click at the panel's size, offset 75
        ' units from the page origin, as a single page since HasMorePages is never set.
        e.Graphics.DrawImage(myBmp, New Rectangle(75, 75, Panel1.DisplayRectangle.Width, Panel1.DisplayRectangle.Height))
    End Sub

    Private Sub ImprimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimerToolStripMenuItem.Click
        myBmp = New Bitmap(Panel1.DisplayRectangle.Width, Panel1.DisplayRectangle.Height)

        Dim g As Graphics

        g = Graphics.FromImage(myBmp)
        DrawControl(Panel1, g, Point.Empty)

        Try

            ' ShowDialog blocks until the preview closes, so myBmp is disposed only after every
            ' PrintPage call has drawn it.
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MsgBox("The printing operation failed" & vbNewLine & ex.Message)
        End Try
        g.Dispose()
        g = Nothing

        myBmp.Dispose()
        myBmp = Nothing
    End Sub

End Class
