''' <summary>
''' Appends log data to a CSV named by the two-digit day of month (the 7th gives 07.csv) in the log
''' folder; empty first text writes nothing.
''' </summary>
Module basLogWrite
    Public intDBSelect As Integer

    Public Function Write_LogData(ByVal strWData As String, ByVal strWData2 As String) As Integer
        Dim strFolder As String
        Dim strDay As String

        strFolder = Get_AppPath2() & "\log"
        strDay = Date.Today.Day.ToString("00")

        If strWData.Length > 0 Then
            Put_LogData_MonthInDay(strFolder, strDay & ".csv", strWData, strWData2)
        End If

        Return 0
    End Function

End Module
