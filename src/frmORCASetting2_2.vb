''' <summary>
''' Edits the database connection settings. Load copies the module's strORCA* fields into the boxes;
''' Save copies them back, trimmed except the password, then writes each to the [ORCA] section of
''' the program's INI file. The fields change before the writes, so Create_Connection_Npgsql2 uses
''' the new values in this run, and Cancel changes neither.
''' </summary>
Public Class frmORCASetting2_2

    '******************************************************************************
    'クラス名       ：frmORCASetting2_2
    '機能　　　　　 ：ORCAデータベースの接続設定
    '******************************************************************************

    Private Sub frmORCASetting2_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Forms.frmMain.Icon

        txtIPAddress.Text = strORCAIPAddress
        txtPort.Text = strORCAPort
        txtDBName.Text = strORCADBName
        txtUser.Text = strORCAUser
        txtPassword.Text = strORCAPassword
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim strIniPath As String = Get_IniFileName()

        ' Only the address is required; an empty port, database or user is written as an empty
        ' key, which Get_Sys_ORCA2 reads back as 5432 or orca.
        If txtIPAddress.Text.Trim.Length = 0 Then
            MessageBox.Show("ORCAのIPアドレスを入力して下さい。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        strORCAIPAddress = txtIPAddress.Text.Trim
        strORCAPort = txtPort.Text.Trim
        strORCADBName = txtDBName.Text.Trim
        strORCAUser = txtUser.Text.Trim
        strORCAPassword = txtPassword.Text

        WritePrivateProfileString("ORCA", "IPAddress", strORCAIPAddress, strIniPath)
        WritePrivateProfileString("ORCA", "Port", strORCAPort, strIniPath)
        WritePrivateProfileString("ORCA", "DBName", strORCADBName, strIniPath)
        WritePrivateProfileString("ORCA", "User", strORCAUser, strIniPath)
        WritePrivateProfileString("ORCA", "Password", strORCAPassword, strIniPath)

        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
