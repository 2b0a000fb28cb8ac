Imports System.IO
Imports System.Net
Imports System.Text

Module basNetKyoutuu

#Region "iniファイル"

    ''' <summary>
    ''' Reads key from [section] of the INI file into strReturn (at most intSize - 1 characters).
    ''' A missing file, section or key gives strDefault. Returns the length read.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String, ByVal strReturn As StringBuilder, ByVal intSize As Integer, ByVal strFileName As String) As Integer
        Dim strValue As String = strDefault
        Dim strNowSection As String = ""
        Dim intPos As Integer

        If File.Exists(strFileName) Then
            For Each strLine As String In File.ReadAllLines(strFileName, Encoding.UTF8)
                strLine = strLine.Trim
                If strLine.StartsWith("[") AndAlso strLine.EndsWith("]") Then
                    strNowSection = strLine.Substring(1, strLine.Length - 2).Trim
                Else
                    intPos = strLine.IndexOf("=")
                    If intPos > 0 AndAlso String.Compare(strNowSection, strSection, True) = 0 AndAlso String.Compare(strLine.Substring(0, intPos).Trim, strKey, True) = 0 Then
                        strValue = strLine.Substring(intPos + 1).Trim
                        Exit For
                    End If
                End If
            Next
        End If

        If strValue.Length > intSize - 1 Then strValue = strValue.Substring(0, intSize - 1)
        strReturn.Length = 0
        strReturn.Append(strValue)
        Return strValue.Length
    End Function

    ''' <summary>
    ''' Writes key=value into [section] of the INI file, creating the file, section or key, or
    ''' replacing the value. Returns 1 on success and 0 on failure.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String, ByVal strFileName As String) As Integer
        Dim lstLines As New List(Of String)
        Dim strNowSection As String = ""
        Dim intSectionEnd As Integer = -1
        Dim intPos As Integer
        Dim strLine As String

        Try
            If File.Exists(strFileName) Then lstLines.AddRange(File.ReadAllLines(strFileName, Encoding.UTF8))

            For i As Integer = 0 To lstLines.Count - 1
                strLine = lstLines(i).Trim
                If strLine.StartsWith("[") AndAlso strLine.EndsWith("]") Then
                    strNowSection = strLine.Substring(1, strLine.Length - 2).Trim
                ElseIf String.Compare(strNowSection, strSection, True) = 0 Then
                    intPos = strLine.IndexOf("=")
                    If intPos > 0 AndAlso String.Compare(strLine.Substring(0, intPos).Trim, strKey, True) = 0 Then
                        lstLines(i) = strKey & "=" & strValue
                        File.WriteAllLines(strFileName, lstLines.ToArray, Encoding.UTF8)
                        Return 1
                    End If
                End If
                If String.Compare(strNowSection, strSection, True) = 0 AndAlso strLine.Length > 0 Then intSectionEnd = i
            Next

            If intSectionEnd < 0 Then
                lstLines.Add("[" & strSection & "]")
                intSectionEnd = lstLines.Count - 1
            End If
            lstLines.Insert(intSectionEnd + 1, strKey & "=" & strValue)
            File.WriteAllLines(strFileName, lstLines.ToArray, Encoding.UTF8)
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The program's INI file: &lt;program folder&gt;\&lt;program name&gt;.ini, the file Get_Sys reads.
    ''' </summary>
    Public Function Get_IniFileName() As String
        Return Get_AppPath2() & "\" & Get_AppExeName2() & ".ini"
    End Function

#End Region

#Region "ファイル・フォルダー"

    ''' <summary>
    ''' The program's folder, without a trailing separator.
    ''' </summary>
    Public Function Get_AppPath2() As String
        Return Application.StartupPath.TrimEnd("\"c, "/"c)
    End Function

    ''' <summary>
    ''' The program's file name without its extension.
    ''' </summary>
    Public Function Get_AppExeName2() As String
        Return Path.GetFileNameWithoutExtension(Application.ExecutablePath)
    End Function

    ''' <summary>
    ''' Lets the user choose an existing file or type a new name. Returns the full path, or "" when
    ''' cancelled.
    ''' </summary>
    Public Function Get_FileName(ByVal strDefaultName As String, ByVal strInitDir As String, ByVal strFilter As String, ByVal strTitle As String) As String
        Using ofd As New OpenFileDialog
            ofd.FileName = strDefaultName
            ofd.InitialDirectory = strInitDir
            ofd.Filter = strFilter
            ofd.Title = strTitle
            ofd.CheckFileExists = False
            If ofd.ShowDialog() = DialogResult.OK Then Return ofd.FileName
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' Lets the user choose a folder. Returns it, or "" when cancelled.
    ''' </summary>
    Public Function Get_Forder(ByVal strDescription As String, ByVal strInitDir As String) As String
        Using fbd As New FolderBrowserDialog
            fbd.Description = strDescription
            fbd.SelectedPath = strInitDir
            If fbd.ShowDialog() = DialogResult.OK Then Return fbd.SelectedPath
        End Using
        Return ""
    End Function

    Public Function Get_FileNameInFullPath(ByVal strFullPath As String) As String
        Return Path.GetFileName(strFullPath)
    End Function

    Public Function File_Found(ByVal strFullPath As String) As Boolean
        Return File.Exists(strFullPath)
    End Function

#End Region

    ''' <summary>
    ''' Downloads strURL to strSavePath. Returns "" on success, else the error text.
    ''' </summary>
    Public Function DownLoadFile_VBOnly(ByVal strURL As String, ByVal strSavePath As String) As String
        Try
            Using wc As New WebClient
                wc.DownloadFile(strURL, strSavePath)
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Appends one line (date and time, strData1, strData2) to strFileName in the sub-folder of
    ''' strFolder named after this month (yyyyMM), creating the folders.
    ''' </summary>
    Public Sub Put_LogData_MonthInDay(ByVal strFolder As String, ByVal strFileName As String, ByVal strData1 As String, ByVal strData2 As String)
        Dim strMonthFolder As String = strFolder & "\" & Date.Today.ToString("yyyyMM")

        Directory.CreateDirectory(strMonthFolder)
        File.AppendAllText(strMonthFolder & "\" & strFileName, Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & "," & strData1 & "," & strData2 & vbCrLf, Encoding.GetEncoding(932))
    End Sub

End Module
