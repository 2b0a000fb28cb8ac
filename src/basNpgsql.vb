Imports System.Text
Imports Npgsql

Module basNpgsql

    Public NpgsqlConn As NpgsqlConnection
    Public NpgsqlCmd As NpgsqlCommand
    Public NpgsqlDataRdr As NpgsqlDataReader
    Public NpgsqlTran As NpgsqlTransaction
    Public NpgsqlConnOpen As Boolean
    Public strNpgsqlConnection As String
    Public NpgsqlErrorMsg As String

    'ORCA接続設定
    Public strORCAIPAddress As String = ""
    Public strORCAPort As String = ""
    Public strORCADBName As String = ""
    Public strORCAUser As String = ""
    Public strORCAPassword As String = ""

    ''' <summary>
    ''' Runs strSQL on NpgsqlConn. Mode 1 leaves the open reader in NpgsqlDataRdr for the caller and
    ''' returns 0; mode 0 returns the rows affected. On an error NpgsqlErrorMsg holds the message,
    ''' NpgsqlDataRdr is Nothing and -1 is returned.
    ''' </summary>
    Public Function Execute_QueryNpgSQL(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        Return Execute_Query(strSQL, intMode, Nothing)
    End Function

    ''' <summary>
    ''' Runs strSQL inside the transaction that Open_ORCA_DB_Tran began. Returns 0 on success and
    ''' -1 with NpgsqlErrorMsg on an error.
    ''' </summary>
    Public Function Execute_QueryNpgSQL2(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        If Execute_Query(strSQL, intMode, NpgsqlTran) < 0 Then Return -1
        Return 0
    End Function

    Private Function Execute_Query(ByVal strSQL As String, ByVal intMode As Integer, ByVal tran As NpgsqlTransaction) As Integer
        NpgsqlErrorMsg = ""
        Try
            '前回のデータリーダーが開いたままなら閉じる
            If NpgsqlDataRdr IsNot Nothing AndAlso Not NpgsqlDataRdr.IsClosed Then NpgsqlDataRdr.Close()
            NpgsqlDataRdr = Nothing

            NpgsqlCmd = New NpgsqlCommand(strSQL, NpgsqlConn, tran)
            If intMode = 1 Then
                NpgsqlDataRdr = NpgsqlCmd.ExecuteReader()
                Return 0
            End If
            Return NpgsqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            NpgsqlErrorMsg = ex.Message
            NpgsqlDataRdr = Nothing
            Return -1
        End Try
    End Function

    Public Function Open_ORCA_DB_Tran() As Integer
        Try
            If NpgsqlDataRdr IsNot Nothing AndAlso Not NpgsqlDataRdr.IsClosed Then NpgsqlDataRdr.Close()
            NpgsqlTran = NpgsqlConn.BeginTransaction()
            Return 0
        Catch ex As Exception
            NpgsqlErrorMsg = ex.Message
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Ends the transaction; one that was neither committed nor rolled back is rolled back.
    ''' </summary>
    Public Function Close_ORCA_DB_Tran() As Integer
        Try
            If NpgsqlTran IsNot Nothing Then NpgsqlTran.Dispose()
            NpgsqlTran = Nothing
            Return 0
        Catch ex As Exception
            NpgsqlErrorMsg = ex.Message
            NpgsqlTran = Nothing
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Reads the ORCA database settings from the program's INI file. An empty port is 5432, an
    ''' empty database and user are orca.
    ''' </summary>
    Public Function Get_Sys_ORCA2() As Integer
        strORCAIPAddress = Get_OrcaIni("IPAddress", "")
        strORCAPort = Get_OrcaIni("Port", "5432")
        strORCADBName = Get_OrcaIni("DBName", "orca")
        strORCAUser = Get_OrcaIni("User", "orca")
        strORCAPassword = Get_OrcaIni("Password", "")
        Return 0
    End Function

    Private Function Get_OrcaIni(ByVal strKey As String, ByVal strDefault As String) As String
        Dim strData As New StringBuilder(256)

        GetPrivateProfileString("ORCA", strKey, "", strData, 256, Get_IniFileName())
        If strData.Length = 0 Then Return strDefault
        Return strData.ToString
    End Function

    Public Function Create_Connection_Npgsql2() As String
        Dim csb As New NpgsqlConnectionStringBuilder

        csb.Host = strORCAIPAddress
        csb.Port = CInt(strORCAPort)
        csb.Database = strORCADBName
        csb.Username = strORCAUser
        csb.Password = strORCAPassword
        Return csb.ConnectionString
    End Function

End Module
