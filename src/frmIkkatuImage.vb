' Lets the user pick a folder of JPEG files named by drug code and replace each drug's stored
' image with the matching file, then lists one result row per file in a three-column grid that can
' be saved as CSV. Load builds the grid with Set_Grid and fills in the default folder. For each
' file, the start button shows the new image, checks its encoded size, and calls Set_Data to load
' the current name and image. It then asks for confirmation when manual mode is on and writes the
' Base64 text through Update_ImageData. Set_Data leaves the drug name in lbName, and the start
' loop copies that text into the grid, so the grid's name column depends on that call order.
Option Explicit On

Public Class frmIkkatuImage

#Region "部品操作"
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdOut_Click(sender As Object, e As EventArgs) Handles cmdOut.Click
        Dim strFilter As String = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        Dim retInt As Integer
        Dim strFileName As String

        ' An empty grid ends the export quietly, with no dialog.
        If dgvData.Rows.Count = 0 Then
            Exit Sub
        End If
        ' The suggested file name carries today's date as yyyyMMdd, and an empty return is treated
        ' as a cancelled dialog.
        strFileName = basNetKyoutuu.Get_FileName("薬剤情報の画像一括変更" & Date.Today.ToString("yyyyMMdd") & ".csv", basNetKyoutuu.Get_AppPath2(), strFilter, "保存するファイル名")
        If strFileName.Length > 0 Then
            ' Only a return of 0 counts as success. Any other value shows the failure message.
            retInt = basDataGridView2CSVFile.DGV2CSV(dgvData, strFileName)
            If retInt = 0 Then
                MessageBox.Show("正常に保存しました。", "処理完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("保存できませんでした。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    Private Sub cmdSansyo_Click(sender As Object, e As EventArgs) Handles cmdSansyo.Click
        Dim strDir As String

        strDir = basNetKyoutuu.Get_Forder("画像一括処理の作業用フォルダー", basNetKyoutuu.Get_AppPath2())
        ' Only a non-empty choice replaces the folder box, so cancelling keeps the previous path.
        If strDir.Length > 0 Then
            txtForder.Text = strDir
        End If
    End Sub

    ''' <summary>
    ''' Replaces each drug's stored image with the "&lt;code&gt;.jpg" file from the chosen folder,
    ''' one grid row per file. An exception ends the run with a message naming the file; updates
    ''' and rows already done stay.
    ''' </summary>
    Private Sub cmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        Dim i As Integer
        Dim intRtn As Integer = 0
        Dim strMsg As String
        Dim strFolder As String
        Dim strFileNames() As String
        Dim strFileNameOne As String = ""
        Dim byteImage() As Byte
        Dim IC As New System.Drawing.ImageConverter
        Dim intRow As Integer
        Dim imageOld As Image

        Try
            ' With an empty folder box the handler ends before the confirmation prompt.
            If (Me.txtForder.Text.Length = 0) Then Exit Sub
            If (MessageBox.Show("画像データを一括で置換しますか？", "開始確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No) Then Exit Sub
            Me.dgvData.Visible = False
            If Me.dgvData.Rows.Count > 0 Then
                ' The loop count is fixed at the starting row count, and each pass removes the
                ' current first row, so the grid ends up empty.
                For i = 1 To Me.dgvData.Rows.Count
                    Me.dgvData.Rows.RemoveAt(0)
                Next
            End If
            Me.dgvData.Visible = True
            'ファイルの検索
            strFolder = Me.txtForder.Text
            strFileNames = IO.Directory.GetFiles(strFolder, "*.jpg", IO.SearchOption.TopDirectoryOnly)
            If strFileNames.Length > 0 Then
                For i = 0 To strFileNames.Length - 1
                    strFileNameOne = basNetKyoutuu.Get_FileNameInFullPath(strFileNames(i))
                    ' The file name without its extension is the drug code, so "123456.jpg" gives
                    ' "123456".
                    strNowDrugCode = IO.Path.GetFileNameWithoutExtension(strFileNameOne)
                    ' The previous file's image is released once the next one is shown.
                    imageOld = Me.pictDrug.Image
                    Me.pictDrug.Image = Image.FromFile(strFileNames(i))
                    If imageOld IsNot Nothing Then imageOld.Dispose()
                    Me.lbCode.Text = strNowDrugCode
                    byteImage = IC.ConvertTo(Me.pictDrug.Image, GetType(Byte()))
                    ' The 500000 limit applies to the bytes from ImageConverter, not to the file
                    ' length on disk. An oversized file is reported and skipped, and the name is
                    ' cleared so its row shows no name.
                    If byteImage.Length > 500000 Then
                        MessageBox.Show(strFileNameOne & " は、画像のデータサイズが大き過ぎます。", "画像サイズ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        strMsg = "画像サイズエラー 未処理"
                        lbName.Text = ""
                    Else
                        ' Set_Data returns 0 only when the lookup finds a row. It also refreshes
                        ' lbName and pictDrug2 so the old image can be compared during the manual
                        ' prompt.
                        intRtn = Set_Data(strNowDrugCode)
                        If intRtn = 0 Then
                            ' AndAlso shows the prompt only in manual mode, so answering No skips
                            ' just this file.
                            If Me.chkManual.Checked = True AndAlso MessageBox.Show(Me.lbName.Text & "の画像を置換しますか？", "処理確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                strMsg = "手動スキップ 未処理"
                            Else
                                ' The image is stored as Base64 text, the same form Set_Data
                                ' decodes.
                                strNowDrugImage64 = Convert.ToBase64String(byteImage)
                                intRtn = Update_ImageData(strNowDrugCode, strNowDrugImage64)
                                ' Every hospital's row of the drug takes the file. No row updated
                                ' is recorded with the last Npgsql error text.
                                If intRtn > 0 Then
                                    strMsg = "正常終了"
                                Else
                                    strMsg = "異常：" & basNpgsql.NpgsqlErrorMsg & " で未処理"
                                End If
                            End If
                        Else
                            ' A drug with no existing image record is only reported; nothing is
                            ' written for it.
                            strMsg = "旧画像なし 未処理"
                        End If
                    End If
                    With dgvData
                        ' The row index is the count taken before Add, so it points at the newly
                        ' added last row.
                        intRow = .Rows.Count
                        .Rows.Add()
                        .Rows(intRow).Cells(0).Value = strNowDrugCode
                        .Rows(intRow).Cells(1).Value = Me.lbName.Text
                        .Rows(intRow).Cells(2).Value = strMsg
                    End With
                Next
                ' This message appears only when the folder held at least one .jpg file. An empty
                ' folder ends without any message.
                MessageBox.Show("対象ファイルの置換を完了しました。", "終了", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' strFileNameOne names the file in progress when the exception was raised, or is empty
            ' if it happened before the first file.
            MessageBox.Show("エラー発生しました。" & strFileNameOne & vbCrLf & ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub frmIkkatuImage_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim i As Integer

        Me.Icon = My.Forms.frmMain.Icon
        txtForder.Text = strDefaultImageForder
        ' Set_Grid must run before any processing because cmdStart_Click writes to cells 0 to 2 by
        ' index.
        i = Set_Grid()
        lbName.Text = ""
    End Sub

#End Region

#Region "作成函数"
    ''' <summary>
    ''' Loads the name and image of a drug by code, joining tbl_tensu, tbl_yakujyo and tbl_med_image
    ''' on hospnum and srycd, and keeps only tensu rows whose yukoedymd is '99999999'. It returns 0
    ''' when at least one row is found, and -1 when none is found or any exception occurs.
    ''' </summary>
    Private Function Set_Data(ByVal strWWCode As String) As Integer
        Dim i As Integer
        Dim strSQL As String
        Dim strImage64 As String
        Dim strCols As String
        Dim strFrom As String
        Dim strWhere As String
        Dim byteImage() As Byte
        Dim IC As New System.Drawing.ImageConverter

        Cursor.Current = Cursors.WaitCursor

        Try

            strCols = "SELECT tbl_med_image.*,tbl_tensu.name "
            strFrom = " FROM (tbl_tensu INNER JOIN tbl_yakujyo ON " & _
                        "(tbl_tensu.hospnum = tbl_yakujyo.hospnum) AND (tbl_tensu.srycd = tbl_yakujyo.srycd)) " & _
                        "INNER JOIN tbl_med_image ON (tbl_yakujyo.hospnum = tbl_med_image.hospnum) AND " & _
                        "(tbl_yakujyo.srycd = tbl_med_image.srycd)"
            ' Single quotes are doubled so the code stays inside the SQL literal: A'B becomes
            ' 'A''B'.
            strWhere = " WHERE tbl_tensu.yukoedymd='99999999' AND tbl_yakujyo.srycd= '" & strWWCode.Replace("'", "''") & "'"
            strSQL = strCols & strFrom & strWhere
            ' The rows come back through the shared NpgsqlDataRdr, which is read below.
            i = Execute_QueryNpgSQL(strSQL, 1)

            Cursor.Current = Cursors.WaitCursor

            ' データの表示領域をクリア
            lbName.Text = ""
            ' Clearing first means a lookup with no rows leaves a blank name, rather than the
            ' previous file's name, for the grid.
            Me.pictDrug2.Image = Nothing
            ' 読込と表示

            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows Then

                Do While NpgsqlDataRdr.Read()
                    ' When several rows match, the last row read decides the name and image left
                    ' on screen.
                    lbName.Text = NpgsqlDataRdr("NAME").ToString.Trim()
                    strImage64 = NpgsqlDataRdr("imagedata").ToString.Trim()
                    ' Empty imagedata leaves pictDrug2 blank, but the drug still counts as found.
                    If strImage64.Length > 0 Then
                        byteImage = Convert.FromBase64String(strImage64)
                        Me.pictDrug2.Image = CType(IC.ConvertFrom(byteImage), Image)
                    End If
                Loop
                ' データリーダーを閉じることを忘れずに！！！
                NpgsqlDataRdr.Close()
                Return 0
            Else
                Return -1
            End If
        Catch ex As Exception
            Return -1
        Finally
            ' The Finally block restores the cursor on every path, including the Return statements
            ' inside the Try.
            Cursor.Current = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Adds the code, name and result columns with widths 85, 230 and 160. It returns 0, or -1
    ''' after showing the exception message.
    ''' </summary>
    Private Function Set_Grid() As Integer
        Set_Grid = 0
        Cursor.Current = Cursors.WaitCursor
        Try
            With dgvData
                .Visible = False
                .RowTemplate.Height = 22
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                '列の作成（コード，名称）
                .Columns.Add("column1", "コード")

                .Columns(0).HeaderText = "コード"
                .Columns(0).Width = 85
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column2", "名称")
                .Columns(1).HeaderText = "名称"
                .Columns(1).Width = 230
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '列の作成（結果）
                .Columns.Add("column3", "結果")
                .Columns(2).HeaderText = "結果"
                .Columns(2).Width = 160
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            '列は自動でソート可能になるため禁止
            'すべての列の並び替えを禁止にする。
            For Each c As DataGridViewColumn In dgvData.Columns
                ' With sorting disabled, the rows stay in the order the files were processed.
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            '選択モードの設定
            '行ごと選択
            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            dgvData.Visible = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

    End Function

#End Region

End Class
