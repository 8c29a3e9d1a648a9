' Exports a ListView to a CSV file the user picks in a save dialog. ExportToCSV builds a header
' row from the column texts and one row per item from its subitems. Each value passes through
' CsvField for quoting, and the whole text is written in a single call.
Imports System.IO
Imports System.Windows.Forms

Module SaveToCsv
    Public Sub ExportToCSV(ByVal lv As ListView)
        Dim sfdSaveTo As New SaveFileDialog
        With sfdSaveTo
            .Title = "Choose file to save to"
            .FileName = "FOAD TELRIRIA.csv"
            .Filter = "CSV (*.csv)|*.csv"
            .FilterIndex = 0
            .InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        End With
        If sfdSaveTo.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim columnHeaders() As String = (From ch In lv.Columns
                                             Let header = DirectCast(ch, ColumnHeader)
                                             Select CsvField(header.Text)).ToArray
            ' Each row takes one field per subitem, so a row's length follows that item's subitem
            ' count, not the number of columns.
            Dim items As String()() = (From item In lv.Items
                                       Let lvi = DirectCast(item, ListViewItem)
                                       Select (From subitem In lvi.SubItems
                                               Let si = DirectCast(subitem, ListViewItem.ListViewSubItem)
                                               Select CsvField(si.Text)).ToArray).ToArray
            Dim csv As String = String.Join(",", columnHeaders) + Environment.NewLine
            For Each line() As String In items
                csv += String.Join(",", line) + Environment.NewLine
            Next
            ' Drops the last line break so the file ends on its final row; an empty ListView
            ' leaves just the header line.
            csv = csv.TrimEnd(ControlChars.CrLf.ToCharArray)
            System.IO.File.WriteAllText(sfdSaveTo.FileName, csv)
        End If
        sfdSaveTo.Dispose()
    End Sub

    ''' <summary>
    ''' A value as one CSV field: quoted, with its quotes doubled, when it holds a comma, a quote or
    ''' a line break.
    ''' </summary>
    Private Function CsvField(ByVal text As String) As String
        ' Values without any of the four characters pass unchanged; for example, a"b becomes
        ' "a""b".
        If text.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return text
        Return """" & text.Replace("""", """""") & """"
    End Function
End Module
