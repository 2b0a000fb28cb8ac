Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Load reads its rules from module fields (intFreeDay, intPassHoushiki, strProductID1,
''' strProductID2, strMemberHP), so they must be set before the form is shown; the outcome is left
''' in intUserComplet for the caller.
''' </summary>
Public Class frmKaniPass

    '******************************************************************************
    'クラス名       ：frmKaniPass
    '機能　　　　　 ：試用期間とパスワードの確認
    '******************************************************************************

    Private intZanDay As Integer        '試用期間の残り日数

    Private Sub frmKaniPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strData As New StringBuilder(256)
        Dim datStart As Date

        ' Closing the window by any other way than the buttons ends the program.
        intUserComplet = -1

        '登録済みのパスワード
        GetPrivateProfileString("KaniPass", "Password", "", strData, 256, Get_IniFileName())
        ' The stored password is checked again on each start, so a changed product ID or password
        ' method makes it invalid; a match skips the trial count and Shown closes the form.
        If Check_Pass(strData.ToString) Then
            intUserComplet = 1
            Exit Sub
        End If

        '試用開始日：初回起動時に今日の日付を保存する
        GetPrivateProfileString("KaniPass", "StartDay", "", strData, 256, Get_IniFileName())
        If strData.Length = 0 Then
            datStart = Date.Today
            WritePrivateProfileString("KaniPass", "StartDay", datStart.ToString("yyyyMMdd"), Get_IniFileName())
        ElseIf Not Date.TryParseExact(strData.ToString, "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, datStart) OrElse datStart > Date.Today Then
            ' An unreadable or future start day counts as a trial that is over.
            datStart = Date.MinValue
        End If

        ' Days used are capped at intFreeDay, so the result is never negative: with 30 trial days
        ' and a start 12 days ago it is 30 - 12 = 18; after 40 days min(40, 30) gives 0, and
        ' Date.MinValue also gives 0.
        intZanDay = intFreeDay - CInt(Math.Min((Date.Today - datStart).TotalDays, intFreeDay))
        If intZanDay > 0 Then
            lbMessage.Text = "試用期間は残り " & intZanDay.ToString & " 日です。"
        Else
            lbMessage.Text = "試用期間が終了しました。パスワードを登録して下さい。"
        End If
        ' Trial use can only be picked while days remain; cmdSiyou_Click tests intZanDay again.
        cmdSiyou.Enabled = (intZanDay > 0)
        lnkMember.Text = strMemberHP
    End Sub

    ''' <summary>
    ''' Load only records a registered user; the closing happens here, once the form is shown.
    ''' </summary>
    Private Sub frmKaniPass_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '登録済みなら確認不要
        If intUserComplet = 1 Then Me.Close()
    End Sub

    Private Sub cmdToroku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdToroku.Click
        '登録
        If Check_Pass(txtPass.Text) = False Then
            MessageBox.Show("パスワードが違います。", "登録エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The trimmed text is stored, and Check_Pass trims too, so the next Load accepts it.
        WritePrivateProfileString("KaniPass", "Password", txtPass.Text.Trim, Get_IniFileName())
        intUserComplet = 1
        Me.Close()
    End Sub

    Private Sub cmdSiyou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSiyou.Click
        '試用
        If intZanDay <= 0 Then Exit Sub
        intUserComplet = 0
        Me.Close()
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        '終了
        intUserComplet = -1
        Me.Close()
    End Sub

    Private Sub lnkMember_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMember.LinkClicked
        '会員ページ
        Try
            System.Diagnostics.Process.Start(strMemberHP)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Method 1: the password is a one-way derivation of strProductID1 and strProductID2.
    ''' </summary>
    Private Function Check_Pass(ByVal strPass As String) As Boolean
        ' Only password method 1 is handled: any other intPassHoushiki, or a blank entry, rejects
        ' every password.
        If intPassHoushiki <> 1 OrElse strPass.Trim.Length = 0 Then Return False
        Using sha As SHA256 = SHA256.Create()
            Dim byHash() As Byte = sha.ComputeHash(Encoding.UTF8.GetBytes(strProductID1 & ":" & strProductID2))
            ' The expected password is the first 8 bytes of the SHA-256 of "ID1:ID2" as 16 hex
            ' digits without dashes, compared ignoring case, so lower-case input also passes.
            Return String.Compare(strPass.Trim, BitConverter.ToString(byHash, 0, 8).Replace("-", ""), True) = 0
        End Using
    End Function

End Class
