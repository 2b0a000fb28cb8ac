''' <summary>
''' Searches drug information records for a piece of text in either the effect or the caution
''' column, replaces that text in every listed record and writes each record back, logging one
''' result per drug that can be saved as CSV. On load, Set_Grid and Set_Grid2 build the columns of
''' the match grid dgvData and the result grid dgvData2. cmdSearch_Click checks the input, keeps the
''' target and search text in the two fields, and calls Set_Data, which empties both grids and fills
''' dgvData from a query, tagging each row with its hospital number. cmdStart_Click then walks
''' dgvData, updates each record from those kept values and appends a line to dgvData2, which
''' cmdOUT_Click saves. Replacement depends on a prior search, since it reads the kept fields and
''' the filled grid.
''' </summary>
Public Class frmIkkatuBunsyo
    ' The target and search text used for the listed drugs, kept for the replacement.
    Private strSearchTaisyo As String = ""
    Private strSearchDoc As String = ""

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdOUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOUT.Click
        Dim intRtn As Integer
        Dim strFilter As String
        Dim strFileName As String

        strFilter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"

        ' Export runs only after a replacement has filled the results grid, which the file is
        ' written from.
        If dgvData2.Rows.Count = 0 Then
            Exit Sub
        End If

        ' The suggested file name carries today's date in yyyyMMdd form. An empty returned name is
        ' taken as nothing chosen, and no file is written.
        strFileName = Get_FileName("薬剤情報の文章一括変更" & Date.Today.ToString("yyyyMMdd") & ".csv", Get_AppPath2(), strFilter, "保存するファイル名")

        If strFileName.Length > 0 Then
            ' DGV2CSV writes the three result columns; only a return of 0 is treated as success.
            intRtn = DGV2CSV(dgvData2, strFileName)
            If intRtn = 0 Then
                MessageBox.Show("正常に保存しました。", "処理完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("保存できませんでした。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim intFlag As Integer
        Dim intHensin As Integer

        If Me.cmbTaisyo.Text.Length = 0 Then
            MessageBox.Show("対象データを選択して下さい。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Me.txtSDoc.Text.Length = 0 Then
            MessageBox.Show("検索対象の文字を指定して下さい。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Flag 1 makes Set_Data match records whose text starts with the search text; flag 2
        ' matches it anywhere in the text.
        If optKubun1.Checked Then
            intFlag = 1
        Else
            intFlag = 2
        End If

        ' Kept before the search runs, so later edits to the combo or the search box do not change
        ' which column or text cmdStart_Click uses.
        strSearchTaisyo = Me.cmbTaisyo.Text
        strSearchDoc = Me.txtSDoc.Text
        ' When nothing matches or the query fails, Set_Data returns -1 and both grids stay empty,
        ' so cmdStart_Click does nothing.
        intHensin = Set_Data(Me.cmbTaisyo.Text, Me.txtSDoc.Text, intFlag)
    End Sub

    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        Dim lngI As Integer
        Dim lngCnt As Integer
        Dim lngRow As Integer
        Dim strErrFlag As String
        Dim strCD As String
        Dim strDrugName As String
        Dim strAfterDoc As String
        Dim strUpdateColumn As String
        Dim strWhere As String
        Dim strUpdate As String
        Dim intRtn As Integer

        Try
            If dgvData.Rows.Count = 0 Then
                Exit Sub
            End If

            ' With chkSpace checked an empty replacement is allowed, which removes the search text
            ' from each record.
            If chkSpace.Checked = False AndAlso txtUpDoc.Text.Length = 0 Then
                MessageBox.Show("変更する文章を指定して下さい。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If MessageBox.Show("文章を置換しますか？", "開始確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' The column and the search text are the ones used when the grid was filled, whatever
            ' the combo and txtSDoc show now. Any value other than "効能効果" writes to caution.
            If strSearchTaisyo = "効能効果" Then
                strUpdateColumn = "effect"
            Else
                strUpdateColumn = "caution"
            End If

            Cursor.Current = Cursors.WaitCursor
            ' Index of the last row. dgvData2 is not emptied here, so running again after one
            ' search appends a further set of result rows.
            lngCnt = dgvData.Rows.Count - 1
            For lngI = 0 To lngCnt
                With dgvData
                    ' Cells 0 to 2 hold the code, name and current text as Set_Data filled them.
                    ' The text was trimmed there, so the value written back loses any leading or
                    ' trailing spaces. Replace changes every occurrence, even in prefix mode: with
                    ' search "AB", replacement "X" and text "ABcAB", the result is "XcX".
                    strCD = .Rows(lngI).Cells(0).Value.ToString()
                    strDrugName = .Rows(lngI).Cells(1).Value.ToString()
                    strAfterDoc = .Rows(lngI).Cells(2).Value.ToString()
                End With

                '更新後の文章を作成
                strAfterDoc = strAfterDoc.Replace(strSearchDoc, Me.txtUpDoc.Text)

                ' The normal cursor is shown for the per-drug prompt below, and the wait cursor
                ' returns after each answer.
                Cursor.Current = Cursors.Default

                ' In manual mode each drug needs a Yes. A No logs a skip row in dgvData2 and moves
                ' to the next drug without any update.
                If chkManual.Checked = True Then
                    If MessageBox.Show(strDrugName & "のデータを置換しますか？", "処理確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        strErrFlag = "手動スキップ 未処理"
                        With dgvData2
                            lngRow = .Rows.Count
                            .Rows.Add()
                            .Rows(lngRow).Cells(0).Value = strCD
                            .Rows(lngRow).Cells(1).Value = strDrugName
                            .Rows(lngRow).Cells(2).Value = strErrFlag
                        End With
                        Cursor.Current = Cursors.WaitCursor
                        Continue For
                    End If
                End If

                Cursor.Current = Cursors.WaitCursor

                ' The whole column is overwritten with the new text, and single quotes are doubled
                ' to fit inside the SQL literal.
                strUpdate = "UPDATE tbl_yakujyo Set " & strUpdateColumn & "='" & strAfterDoc.Replace("'", "''") & "'"
                ' The row Tag holds the hospital number Set_Data stored, so the key is that code
                ' and hospital pair.
                strWhere = " WHERE srycd='" & strCD.Replace("'", "''") & "' AND hospnum='" & dgvData.Rows(lngI).Tag.ToString.Replace("'", "''") & "'"
                intRtn = Execute_QueryNpgSQL(strUpdate & strWhere, 0)

                ' Only a return of 1 counts as success. Any other value logs the text held in
                ' NpgsqlErrorMsg, and the loop goes on.
                If intRtn = 1 Then
                    strErrFlag = "正常終了"
                Else
                    strErrFlag = "異常：" & NpgsqlErrorMsg & " で未処理"
                End If

                With dgvData2
                    lngRow = .Rows.Count
                    .Rows.Add()
                    .Rows(lngRow).Cells(0).Value = strCD
                    .Rows(lngRow).Cells(1).Value = strDrugName
                    .Rows(lngRow).Cells(2).Value = strErrFlag
                End With
            Next

            Cursor.Current = Cursors.Default
            MessageBox.Show("置換が完了しました。", "処理完了", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' An exception ends the loop. Records already updated stay changed, and dgvData2 keeps
            ' the rows logged so far.
            MessageBox.Show("エラー発生しました。" & ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub frmIkkatuBunsyo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intRtn As Integer

        Me.Icon = frmMain.Icon

        ' The three columns must exist before Set_Data writes to cells 0 to 2 of each new row.
        intRtn = Set_Grid()
        intRtn = Set_Grid2()
    End Sub

    ''' <summary>
    ''' Returns 0 when at least one row was loaded, and -1 when nothing matched or an error
    ''' occurred.
    ''' </summary>
    Private Function Set_Data(ByVal strWWKubun As String, ByVal strWWData As String, ByVal intWWFlag As Integer) As Integer
        Dim strWhere As String
        Dim strSelect As String
        Dim strFrom As String
        Dim intRtn As Integer
        Dim intLineCnt As Integer
        Dim intCnt As Integer

        intLineCnt = 0          '出力行数

        Cursor.Current = Cursors.WaitCursor

        Try

            strSelect = "SELECT tbl_yakujyo.*,tbl_tensu.name AS dname"
            ' The inner join with tbl_med_image lists only drugs that also have a row in that
            ' table.
            strFrom = " FROM (tbl_tensu INNER JOIN tbl_yakujyo ON (tbl_tensu.hospnum = tbl_yakujyo.hospnum) AND (tbl_tensu.srycd = tbl_yakujyo.srycd)) INNER JOIN tbl_med_image ON (tbl_yakujyo.hospnum = tbl_med_image.hospnum) AND (tbl_yakujyo.srycd = tbl_med_image.srycd)"
            strWWData = strWWData.Replace("'", "''")
            ' Example: flag 1 with "abc" gives Like 'abc%'; flag 2 gives Like '%abc%'.
            If strWWKubun = "効能効果" Then
                If intWWFlag = 1 Then
                    strWhere = " WHERE tbl_tensu.yukoedymd='99999999' AND tbl_yakujyo.effect Like '" & strWWData & "%'"
                Else
                    strWhere = " WHERE tbl_tensu.yukoedymd='99999999' AND tbl_yakujyo.effect Like '%" & strWWData & "%'"
                End If
            Else
                If intWWFlag = 1 Then
                    strWhere = " WHERE tbl_tensu.yukoedymd='99999999' AND tbl_yakujyo.caution Like '" & strWWData & "%'"
                Else
                    strWhere = " WHERE tbl_tensu.yukoedymd='99999999' AND tbl_yakujyo.caution Like '%" & strWWData & "%'"
                End If
            End If

            '行のクリア
            With dgvData
                .Visible = False
                ' The loop count is taken once at the start, and each pass removes the current
                ' first row, so the grid ends empty.
                If .Rows.Count > 0 Then
                    For intCnt = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            '行のクリア
            With dgvData2
                ' The results grid is emptied too, so its log covers only replacements made after
                ' this search.
                .Visible = False
                If .Rows.Count > 0 Then
                    For intCnt = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            ' A second argument of 1 leaves the result rows in NpgsqlDataRdr, which is read below.
            intRtn = Execute_QueryNpgSQL(strSelect & strFrom & strWhere, 1)
            Cursor.Current = Cursors.WaitCursor

            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows Then
                ' Starting at -1 makes the first added row index 0. That matches the real row
                ' index because the grid was just emptied.
                intLineCnt = -1

                With dgvData
                    .Visible = False
                    Do While NpgsqlDataRdr.Read
                        intLineCnt = intLineCnt + 1
                        .Rows.Add()
                        .Rows(intLineCnt).Cells(0).Value = NpgsqlDataRdr.Item("SRYCD").ToString.Trim()
                        .Rows(intLineCnt).Cells(1).Value = NpgsqlDataRdr.Item("DNAME").ToString.Trim()
                        ' The hospital number goes with the row, so the update reaches only this row.
                        .Rows(intLineCnt).Tag = NpgsqlDataRdr.Item("HOSPNUM").ToString
                        ' The shown text comes from the same column that cmdStart_Click later
                        ' updates, chosen by the same "効能効果" test.
                        If strWWKubun = "効能効果" Then
                            .Rows(intLineCnt).Cells(2).Value = NpgsqlDataRdr.Item("EFFECT").ToString.Trim()
                        Else
                            .Rows(intLineCnt).Cells(2).Value = NpgsqlDataRdr.Item("CAUTION").ToString.Trim()
                        End If
                    Loop
                    .Visible = True
                End With
                intRtn = 0

            Else
                ' Reached when the reader is Nothing or has no rows.
                intRtn = -1
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            intRtn = -1
        End Try

        Cursor.Current = Cursors.Default
        Return intRtn
    End Function

    ''' <summary>
    ''' Builds the code, name and text columns of dgvData and returns 0, or -1 after showing the
    ''' error. It runs once at load; a second call would add three more columns.
    ''' </summary>
    Private Function Set_Grid() As Integer
        Dim col As DataGridViewColumn

        Set_Grid = 0
        Cursor.Current = Cursors.WaitCursor

        Try

            With dgvData
                .Visible = False
                .RowTemplate.Height = 22                                            '高さ指定
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   '項目名中央

                .Columns.Add("column1", "コード")
                .Columns(0).HeaderText = "コード"
                .Columns(0).Width = 85
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft    '内容は左寄せ

                .Columns.Add("column2", "名称")
                .Columns(1).HeaderText = "名称"
                .Columns(1).Width = 230
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "データ")
                .Columns(2).HeaderText = "データ"
                .Columns(2).Width = 300
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            '各カラムのソート禁止
            For Each col In dgvData.Columns
                ' With sorting disabled, a newly added row stays at the index that Set_Data and
                ' cmdStart_Click address by number.
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            dgvData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            dgvData.Visible = True
            Set_Grid = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Set_Grid = -1
        End Try
    End Function

    ''' <summary>
    ''' Same layout as dgvData except for the third column, which takes the result text.
    ''' cmdStart_Click fills columns 0 to 2 and DGV2CSV exports them.
    ''' </summary>
    Private Function Set_Grid2() As Integer
        Dim col As DataGridViewColumn

        Set_Grid2 = 0
        Cursor.Current = Cursors.WaitCursor

        Try

            With dgvData2
                .Visible = False
                .RowTemplate.Height = 22                                            '高さ指定
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   '項目名中央

                .Columns.Add("column1", "コード")
                .Columns(0).HeaderText = "コード"
                .Columns(0).Width = 85
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft    '内容は左寄せ

                .Columns.Add("column2", "名称")
                .Columns(1).HeaderText = "名称"
                .Columns(1).Width = 230
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Holds strings such as "正常終了", the skip notice or the error text with the
                ' database message.
                .Columns.Add("column3", "結果")
                .Columns(2).HeaderText = "結果"
                .Columns(2).Width = 260
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            '各カラムのソート禁止
            For Each col In dgvData2.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            dgvData2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            dgvData2.Visible = True
            Set_Grid2 = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Set_Grid2 = -1
        End Try
    End Function
End Class
