''' <summary>
''' Edits the batch image working folder: loading copies strDefaultImageForder into the text box,
''' Browse can replace it, Save writes it back and calls Put_Sys before closing, and Cancel closes
''' unchanged.
''' </summary>
Public Class frmOption

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        Dim ImageForder As String

        '作業用ファイルのあるフォルダー
        ImageForder = Get_Forder("画像一括処理の作業用フォルダー", Get_AppPath2)

        ' An empty result from Get_Forder keeps the current text.
        If ImageForder.Length > 0 Then
            txtForder.Text = ImageForder
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim intRet As Integer

        '作業用ファイルのあるフォルダー
        strDefaultImageForder = txtForder.Text

        intRet = Put_Sys()

        Close()
    End Sub

    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = frmMain.Icon

        '作業用ファイルのあるフォルダー
        txtForder.Text = strDefaultImageForder

    End Sub
End Class
