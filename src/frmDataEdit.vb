''' <summary>
''' Edits one drug's notes and picture. The load handler fills the controls from shared strNowDrug*
''' variables. The save handler copies the controls back into those variables, turns the picture
''' into a Base64 string and writes both the drug row and the image row inside one database
''' transaction. Cancel clears the shared drug code and closes. The two fixed-text buttons append
''' standard warnings to the caution text.
''' </summary>
Public Class frmDataEdit

    '******************************************************************************
    'クラス名       ：frmDataEdit
    '機能　　　　　 ：薬品情報編集
    '作成日         ：2014/04/
    '更新履歴       ：
    '******************************************************************************

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        'Cancel
        strNowDrugCode = ""
        ' The shared code is emptied only here; a successful save leaves it set, so code reading
        ' it after the form closes can tell a cancel from a save.
        Me.Close()
    End Sub

    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        '参照ボタン
        Dim sOFDFilter As String
        Dim strInitDir As String
        Dim strImagePath As String
        Dim strFileName As String
        Dim imageOld As Image

        sOFDFilter = "画像ファイル(*.jpg)|*.jpg" & "|" & _
                     "すべてのファイル(*.*)|*.*"
        strFileName = ""
        strInitDir = Get_AppPath2()

        'ファイル選択
        strImagePath = Get_FileName("", strInitDir, sOFDFilter, "薬品の画像")

        ' An empty path from the file dialog leaves both the file name and the picture as they
        ' were.
        If strImagePath.Length > 0 Then
            strFileName = Get_FileNameInFullPath(strImagePath)
            txtFileName.Text = strFileName
            ' Image.FromFile keeps the chosen file open for as long as this image is in use, so the
            ' image it replaces is released.
            imageOld = pictDrug.Image
            pictDrug.Image = Image.FromFile(strImagePath)
            If Not IsNothing(imageOld) Then imageOld.Dispose()
        Else
            Exit Sub
        End If


    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        '保存
        Dim retInt1 As Integer
        Dim retInt2 As Integer
        Dim IntRtn As Integer
        Dim strImageType As String
        Dim c As ImageConverter
        Dim rtnData() As Byte

        strImageType = ""
        c = New ImageConverter
        IntRtn = 0

        strNowDrugKono = txtKono.Text
        strNowDrugColor = txtColor.Text
        strNowDrugType = txtType.Text
        strNowDrugKigo = txtKigo.Text
        strNowDrugCaution = txtCaution.Text
        strNowDrugFileName = txtFileName.Text
        If cmbImageType.Text.Length > 0 Then
            ' Only the leading digit of the combo text is stored. For example, "2-ＰＴＰ包装" gives
            ' "2", the same code that the load handler maps back to this text.
            strImageType = cmbImageType.Text.Substring(0, 1)
        End If

        strNowDrugImageType = strImageType
        '画像
        If Not IsNothing(pictDrug.Image) Then
            ' ImageConverter turns the displayed image into a byte array. The 500000-byte limit is
            ' checked on that array, not on the file size.
            rtnData = CType(c.ConvertTo(pictDrug.Image, GetType(Byte())), Byte())
            If rtnData.Length > 500000 Then
                Call MessageBox.Show("画像のデータサイズが大き過ぎます。", "画像サイズ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The text fields were already copied into the shared variables above, so they
                ' keep the edited values even though nothing is written.
                Exit Sub
            Else
                strNowDrugImage64 = Convert.ToBase64String(rtnData)
            End If
        End If

        'ORCA DB Open
        retInt1 = Open_ORCA_DB_Tran()

        ' This runs inside the transaction opened by Open_ORCA_DB_Tran. A nonzero return skips the
        ' image write and the commit.
        retInt1 = Put_DrugData(strNowDrugCode, strNowDrugKono, strNowDrugColor, _
                               strNowDrugType, strNowDrugKigo, strNowDrugCaution, _
                               strNowDrugFileName, blnNewData)

        If retInt1 = 0 Then
            ' With no picture no image row is written, so an empty row never makes the next save
            ' insert a second one.
            retInt2 = 0
            If strNowDrugImage64.Length > 0 Then
                retInt2 = Put_ImageData(strNowDrugCode, strNowDrugImageType, strNowDrugImage64, _
                                        blnNewImageData)
            End If
            ' Both the drug row and the image row are committed together, so one is never saved
            ' without the other.
            If retInt2 = 0 Then
                NpgsqlTran.Commit()
                IntRtn = 0
            Else
                NpgsqlTran.Rollback()
                IntRtn = 1
            End If
        Else
            IntRtn = 1
        End If
        'ORCA DB Close
        retInt1 = Close_ORCA_DB_Tran()

        ' On any failure the form stays open and shows NpgsqlErrorMsg, so the user can retry
        ' without losing their edits.
        If IntRtn = 0 Then
            Me.Close()
        Else
            Call MessageBox.Show(NpgsqlErrorMsg, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' The text is appended with no separator, and every click appends it again.
    ''' </summary>
    Private Sub cmdTeikei1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTeikei1.Click
        '定型文1
        txtCaution.Text = _
            txtCaution.Text & _
            "医師の指示通りに服用して下さい。"

    End Sub

    Private Sub cmdTeikei2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTeikei2.Click

        '定型文2
        txtCaution.Text = _
            txtCaution.Text & _
            "発疹・かゆみ等の過敏症が現れた時は服用を中止し、医師に相談して下さい。"

    End Sub

    Private Sub frmDataEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '初期処理
        Dim c As ImageConverter
        c = New ImageConverter

        ' The main form's icon is reused, so this window looks the same as the main one.
        Me.Icon = My.Forms.frmMain.Icon
        'キーコード
        lbCode.Text = strNowDrugCode
        '薬品名
        lbName.Text = strNowDrugName
        '効能効果
        txtKono.Text = strNowDrugKono
        '色
        txtColor.Text = strNowDrugColor
        '形
        txtType.Text = strNowDrugType
        '記号
        txtKigo.Text = strNowDrugKigo
        '注意事項
        txtCaution.Text = strNowDrugCaution
        '画像ファイル名
        txtFileName.Text = strNowDrugFileName
        '画像表示
        If strNowDrugImage64.Length > 0 Then
            Dim byImage() As Byte
            ' The stored Base64 string is decoded back into the bytes that the save handler
            ' produced, then turned into an image.
            byImage = Convert.FromBase64String(strNowDrugImage64)
            pictDrug.Image = CType(c.ConvertFrom(byImage), Image)
        End If

        ' Any code other than "1" to "3", including an empty one, leaves the combo text as the
        ' designer set it.
        Select Case strNowDrugImageType
            Case "1"
                cmbImageType.Text = "1-裸体"
            Case "2"
                cmbImageType.Text = "2-ＰＴＰ包装"
            Case "3"
                cmbImageType.Text = "3-その他"
        End Select

    End Sub

End Class
