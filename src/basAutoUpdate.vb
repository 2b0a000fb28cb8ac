Imports System.IO
Imports System.Net
Imports System.Text

Module basAutoUpdate
    Public strUpdateURL As String
    Public strUpdate_Version As String

    ''' <summary>
    ''' Returns 0 when the version already matches or the user declines, and 1 when the download or
    ''' the check fails; a successful download calls Application.Restart instead of reaching a
    ''' normal result.
    ''' </summary>
    Public Function Auto_Update() As Integer
        Dim intRet As Integer
        Dim UpdateFlg As Boolean
        Dim intRtn As Integer

        intRet = 0
        UpdateFlg = False
        intRtn = 0

        Try
            UpdateFlg = Check_Update()
            If UpdateFlg = True Then
                If MessageBox.Show("最新版 " & strUpdate_Version & "に更新しますか？", "更新確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    intRet = Download_Update_File()

                    If intRet = 0 Then
                        '更新プログラムのダウンロード終了後、自動的に再起動する
                        Application.Restart()   '再起動
                    Else
                        intRtn = 1
                    End If
                End If
            Else
                MessageBox.Show("最新のバージョンです。", "更新版なし", MessageBoxButtons.OK, MessageBoxIcon.Information)
                intRtn = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            intRtn = 1
        End Try

        Return intRtn
    End Function


    Public Function Check_Update() As Boolean
        Dim Ret As Boolean
        Dim Receive_Version As String
        Dim App_Version As String
        Dim ret1 As Integer
        Dim ret2 As Integer
        Dim Receive_Web_Msg As String

        Receive_Web_Msg = ""
        App_Version = String.Format("Ver-{0}", My.Application.Info.Version.ToString)
        Receive_Version = ""
        ret1 = 0
        ret2 = 0
        Ret = False

        Try

            Dim wc As New WebClient()
            'エンコードの設定
            wc.Encoding = Encoding.GetEncoding(932)
            'データの取得
            Receive_Web_Msg = wc.DownloadString(strUpdateURL)
            wc.Dispose()

            ret1 = Receive_Web_Msg.IndexOf("Ver-", 0)
            If ret1 >= 0 Then
                ret2 = Receive_Web_Msg.IndexOf(" は", ret1)
                Receive_Version = Receive_Web_Msg.Substring(ret1, ret2 - ret1)
            Else
                Throw New FormatException("更新情報にバージョンがありません。")
            End If

            If Receive_Version <> App_Version Then
                Ret = True
                ' Set only when the versions differ; Auto_Update shows it in its prompt.
                strUpdate_Version = Receive_Version
            Else
                Ret = False
            End If
        Catch ex As Exception
            ' A page that can't be read or parsed is reported by the caller, not taken as no update.
            Throw
        End Try

        Return Ret
    End Function

    Public Function Download_Update_File() As Integer
        Dim app_name As String
        Dim app_path As String
        Dim app_file As String
        Dim ret As String
        Dim intRtn As Integer

        app_name = Get_AppExeName2()
        app_path = Get_AppPath2() & "\"
        ' The program file sits beside the info page: ".../app.html" gives ".../app.exe".
        app_file = strUpdateURL.Replace(".html", ".exe")
        ret = ""
        intRtn = 0

        Try
            '古いファイルを置換する
            If File_Found(app_path & app_name & ".old") = True Then
                File.Delete(app_path & app_name & ".old")
            End If

            ' Renaming the running exe frees its name for the download while keeping a copy to
            ' restore.
            File.Move(app_path & app_name & ".exe", app_path & app_name & ".old")

            ret = DownLoadFile_VBOnly(app_file, app_path & app_name & ".exe")
            ' An empty return is taken as success; any other text is shown as the error.
            If ret.Length = 0 Then
                intRtn = 0
            Else
                '古いファイルに戻す
                File.Move(app_path & app_name & ".old", app_path & app_name & ".exe")
                MessageBox.Show(ret, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                intRtn = 1
            End If
        Catch ex As Exception
            ' Exceptions here return 1 with no message of their own, so Auto_Update reports
            ' failure silently.
            intRtn = 1
        End Try

        Return intRtn
    End Function

End Module
