Imports System.IO
Imports System.Text

Module basDataGridView2CSVFile

    ''' <summary>
    ''' Writes the grid's header texts and every row's cell values to strFileName as CSV in
    ''' Shift_JIS. Each value is quoted with inner quotes doubled, so commas and line breaks stay in
    ''' one field. Returns 0 on success and 1 on failure.
    ''' </summary>
    Public Function DGV2CSV(ByVal dgv As DataGridView, ByVal strFileName As String) As Integer
        Dim lstValues As New List(Of String)

        Try
            Using sw As New StreamWriter(strFileName, False, Encoding.GetEncoding(932))
                For Each col As DataGridViewColumn In dgv.Columns
                    lstValues.Add(CsvText(col.HeaderText))
                Next
                sw.WriteLine(String.Join(",", lstValues))

                For Each row As DataGridViewRow In dgv.Rows
                    If row.IsNewRow Then Continue For
                    lstValues.Clear()
                    For Each cell As DataGridViewCell In row.Cells
                        lstValues.Add(CsvText(cell.Value))
                    Next
                    sw.WriteLine(String.Join(",", lstValues))
                Next
            End Using
            Return 0
        Catch ex As Exception
            Return 1
        End Try
    End Function

    Private Function CsvText(ByVal objValue As Object) As String
        Dim strValue As String = ""
        If objValue IsNot Nothing Then strValue = objValue.ToString
        Return """" & strValue.Replace("""", """""") & """"
    End Function

End Module
