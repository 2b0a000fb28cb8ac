' Keeps the state of the drug being edited and writes it to PostgreSQL through basNpgsql: drug
' details go to tbl_yakujyo and image data to tbl_med_image. Each statement is built as SQL text,
' and every value passes through SqlText before it goes inside quotes. Put_DrugData and
' Put_ImageData take the hospital number from the shared strNowDrugHospnum. Get_Sys and Put_Sys
' load and save the default image folder in an ini file next to the executable.
Imports Npgsql.NpgsqlConnection
Imports Npgsql
Imports System.Text
Imports System.Net.Mail
Imports System.Security.Permissions

Module basORCA_DrugInfo_Edit

    ''' <summary>
    ''' Filled by Get_Sys from the ini file and written back by Put_Sys; it is empty when the key is
    ''' missing.
    ''' </summary>
    Public strDefaultImageForder As String
    ''' <summary>
    ''' State of the drug on screen, shared across the program; none of these fields are set in this
    ''' module.
    ''' </summary>
    Public strNowDrugCode As String
    Public strNowDrugName As String
    Public strNowDrugKono As String
    Public strNowDrugColor As String
    Public strNowDrugType As String
    Public strNowDrugKigo As String
    Public strNowDrugCaution As String
    Public strNowDrugFileName As String
    Public strNowDrugImage64 As String
    Public strNowDrugImageType As String
    ' The hospital of the drug being edited: new rows are written under it, updates reach only it.
    Public strNowDrugHospnum As String = "1"
    Public blnNewData As Boolean
    Public blnNewImageData As Boolean

#Region "iniファイル書込み"

    Public Function Get_Sys() As Integer
        Dim strData As New StringBuilder
        Dim strIniPath As String
        Dim intRtn As Integer

        ' Capacity is passed as the buffer size, so values longer than 255 characters come back
        ' cut short.
        strData.Capacity = 256
        strIniPath = System.Windows.Forms.Application.StartupPath

        ' StartupPath may lack a trailing backslash, so one is added before the file name is
        ' joined on.
        If strIniPath.EndsWith("\") = False Then strIniPath = strIniPath & "\"
        strIniPath = strIniPath & basNetKyoutuu.Get_AppExeName2 & ".ini"

        ' A missing section or key falls back to the empty default. The returned count is not
        ' checked, and Get_Sys returns 0 in every case.
        intRtn = basNetKyoutuu.GetPrivateProfileString("Option", "ImageForder", "", strData, strData.Capacity, strIniPath)
        strDefaultImageForder = strData.ToString
        Return 0

    End Function

    Public Function Put_Sys() As Integer
        Dim strIniPath As String

        Dim intRtn As Integer

        strIniPath = System.Windows.Forms.Application.StartupPath
        If strIniPath.EndsWith("\") = False Then strIniPath = strIniPath & "\"
        strIniPath = strIniPath & basNetKyoutuu.Get_AppExeName2 & ".ini"

        ' Writes the current module value, so calling Put_Sys after Get_Sys with no change in
        ' between rewrites the same folder.
        intRtn = basNetKyoutuu.WritePrivateProfileString("Option", "ImageForder", strDefaultImageForder, strIniPath)

        Return 0

    End Function

#End Region

    ''' <summary>
    ''' Doubles single quotes so a value stays inside its quoted SQL literal; for example a'b
    ''' becomes a''b. Nothing becomes an empty string, so a missing value is stored as '' and not as
    ''' NULL.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        If strValue Is Nothing Then Return ""
        Return strValue.Replace("'", "''")
    End Function

    Public Function Update_ImageData(ByVal strWCode As String, ByVal strWImageData As String) As Integer

        Dim strSQLa As String = ""
        Dim strSQLb As String = ""
        Dim strSQLc As String = ""
        Dim intRtn As Integer

        Update_ImageData = 0
        Try

            strSQLa = "UPDATE tbl_med_image"
            strSQLb = " SET imagedata='" & SqlText(strWImageData) & "',opid='garrolio',upymd='" & Date.Today.ToString("yyyyMMdd") & "'"
            ' Matches on srycd alone with no hospnum, so every row with that code changes. Returns
            ' whatever Execute_QueryNpgSQL returns, or -1 when an exception is thrown.
            strSQLc = " WHERE srycd='" & SqlText(strWCode) & "'"

            intRtn = basNpgsql.Execute_QueryNpgSQL(strSQLa & strSQLb & strSQLc, 0)
            Update_ImageData = intRtn

        Catch ex As Exception
            Update_ImageData = -1
        End Try


    End Function

    Public Function Put_DrugData(ByVal strWCode As String, ByVal strWKono As String, ByVal strWColor As String, ByVal strWType As String, ByVal strWKigo As String, ByVal strWCaution As String, ByVal strWFileName As String, ByVal blnWnew As Boolean) As Integer

        Dim strSQLa As String = ""
        Dim strSQLb As String = ""
        Dim strSQLc As String = ""
        Dim intRtn As Integer


        Put_DrugData = 0
        Try

            ' blnWnew picks INSERT for a code with no row yet and UPDATE by srycd and hospital
            ' otherwise. A wrong flag makes the statement target the wrong case.
            If blnWnew = True Then
                strSQLa = "INSERT INTO tbl_yakujyo (hospnum,teknum,srycd,effect,color,shape,mark,caution,photo,creymd,opid,upymd,uphms)"
                ' teknum is always 1. creymd and upymd both get today's date as yyyyMMdd, and
                ' uphms gets the 24-hour time as HHmmss.
                strSQLb = " Values ('" & SqlText(strNowDrugHospnum) & "',1,'" & SqlText(strWCode) & "','" & SqlText(strWKono) & "','" & SqlText(strWColor) & "','" & SqlText(strWType) & "','" & SqlText(strWKigo) & "','" & SqlText(strWCaution) & "','" & SqlText(strWFileName) & "','" & Date.Today.ToString("yyyyMMdd") & "','garrolio','" & Date.Today.ToString("yyyyMMdd") & "','" & Date.Now.ToString("HHmmss") & "')"
                strSQLc = ""
            Else
                strSQLa = "UPDATE tbl_yakujyo"
                ' creymd is overwritten with today's date on each update, the same as upymd, so it
                ' does not keep the date the row was first created.
                strSQLb = " SET effect='" & SqlText(strWKono) & "',color='" & SqlText(strWColor) & "',shape='" & SqlText(strWType) & "',mark='" & SqlText(strWKigo) & "',caution='" & SqlText(strWCaution) & "',photo='" & SqlText(strWFileName) & "',opid='garrolio',creymd='" & Date.Today.ToString("yyyyMMdd") & "',upymd='" & Date.Today.ToString("yyyyMMdd") & "',uphms='" & Date.Now.ToString("HHmmss") & "'"
                strSQLc = " WHERE srycd='" & SqlText(strWCode) & "' AND hospnum='" & SqlText(strNowDrugHospnum) & "'"
            End If
            ' Passes back the result of Execute_QueryNpgSQL2 as it is; any exception turns the
            ' result into -1.
            intRtn = basNpgsql.Execute_QueryNpgSQL2(strSQLa & strSQLb & strSQLc, 0)
            Put_DrugData = intRtn


        Catch ex As Exception
            Put_DrugData = -1
        End Try

    End Function

    Public Function Put_ImageData(ByVal strWCode As String, ByVal strwImageKubun As String, ByVal strWImageData As String, ByVal blnWnew As Boolean) As Integer

        Dim strSQLa As String = ""
        Dim strSQLb As String = ""
        Dim strSQLc As String = ""
        Dim intRtn As Integer


        Put_ImageData = 0
        Try

            ' Uses the same INSERT-or-UPDATE choice as Put_DrugData and is scoped to
            ' strNowDrugHospnum in the same way. The UPDATE also rewrites imagekbn.
            If blnWnew = True Then
                strSQLa = "INSERT INTO tbl_med_image (hospnum,srycd,imagekbn,imagedata,opid,upymd)"
                strSQLb = " Values ('" & SqlText(strNowDrugHospnum) & "','" & SqlText(strWCode) & "','" & SqlText(strwImageKubun) & "','" & SqlText(strWImageData) & "','garrolio','" & Date.Today.ToString("yyyyMMdd") & "')"
                strSQLc = ""
            Else
                strSQLa = "UPDATE tbl_med_image"
                strSQLb = " SET imagekbn='" & SqlText(strwImageKubun) & "',imagedata='" & SqlText(strWImageData) & "',opid='garrolio',upymd='" & Date.Today.ToString("yyyyMMdd") & "'"
                strSQLc = " WHERE srycd='" & SqlText(strWCode) & "' AND hospnum='" & SqlText(strNowDrugHospnum) & "'"
            End If

            intRtn = basNpgsql.Execute_QueryNpgSQL2(strSQLa & strSQLb & strSQLc, 0)


            Put_ImageData = intRtn


        Catch ex As Exception
            Put_ImageData = -1
        End Try


    End Function


End Module
