''' <summary>
''' Shows drug records from the database in a grid, lets the user search them, edit one record in a
''' dialog and export the grid to CSV. Load runs the pass dialog, reads settings, opens the shared
''' Npgsql connection, wires the kana buttons and builds the grid columns through Set_Grid. The
''' search button and every kana button build the same three-table SELECT and pass it to Set_Data,
''' which clears the grid and refills it from the shared reader. Editing hands the selected row to
''' frmDataEdit through the shared strNowDrug* variables and the blnNewData and blnNewImageData
''' flags, then writes the returned values into the same row. Set_Grid fixes the column order (0
''' code, 1 name, 2 effect, 3 caution, 4 file name, 5 color, 6 shape, 7 mark, 8 image data, 9 image
''' type), and Set_Data and cmdEdit_Click both rely on it.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Filled in Load with 44 buttons at indices 0 to 43, and all of them share kanaButtons_Click.
    ''' </summary>
    Private kanaButtons() As Button

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click

        Dim i As Integer
        ' With no rows there is no current cell, so there is no row to edit.
        If dgvData.Rows.Count = 0 Then Exit Sub

        ' The row of the current cell. Set_Grid sets FullRowSelect, so this is the selected
        ' record.
        i = dgvData.CurrentCellAddress.Y

        ' The cell indices follow Set_Grid's column order, not the order of these lines. For
        ' example, caution is cell 3 even though it is read after type, which is cell 6. Set_Data
        ' sets every cell of each row it adds, so these reads find a value.
        strNowDrugCode = dgvData.Rows(i).Cells(0).Value.ToString
        strNowDrugName = dgvData.Rows(i).Cells(1).Value.ToString
        strNowDrugKono = dgvData.Rows(i).Cells(2).Value.ToString
        strNowDrugColor = dgvData.Rows(i).Cells(5).Value.ToString
        strNowDrugType = dgvData.Rows(i).Cells(6).Value.ToString
        strNowDrugKigo = dgvData.Rows(i).Cells(7).Value.ToString
        strNowDrugCaution = dgvData.Rows(i).Cells(3).Value.ToString
        strNowDrugFileName = dgvData.Rows(i).Cells(4).Value.ToString
        strNowDrugImage64 = dgvData.Rows(i).Cells(8).Value.ToString
        strNowDrugImageType = dgvData.Rows(i).Cells(9).Value.ToString
        ' The Tag holds the hospnum that Set_Data stored for this row. It is passed to the dialog
        ' and is not written back.
        strNowDrugHospnum = dgvData.Rows(i).Tag.ToString

        ' An empty image string marks the image as new. Every text field empty marks the text
        ' record as new.
        blnNewData = False
        blnNewImageData = False
        If strNowDrugImage64.Length = 0 Then
            blnNewImageData = True
        End If

        ' Code and name come from tbl_tensu. The other fields come from the LEFT JOINed tables,
        ' which give empty strings when no record matches. If all six are empty, for example "" &
        ' "" & "" & "" & "" & "" has length 0, the drug has no text record yet.
        If (strNowDrugKono & strNowDrugCaution & strNowDrugColor & strNowDrugType & strNowDrugKigo & strNowDrugFileName).Length = 0 Then
            blnNewData = True
        End If

        Dim frmD As New frmDataEdit
        frmD.ShowInTaskbar = False
        ' The dialog blocks until it closes. It reads the shared strNowDrug* values and may change
        ' them.
        frmD.ShowDialog(Me)
        frmD.Dispose()

        ' An empty code after the dialog means nothing is written back, and the row keeps its old
        ' values.
        If strNowDrugCode = "" Then Exit Sub

        ' The row index is read again after the dialog. The same column mapping as the reads above
        ' is used for the write-back.
        i = dgvData.CurrentCellAddress.Y

        dgvData.Rows(i).Cells(0).Value = strNowDrugCode
        dgvData.Rows(i).Cells(1).Value = strNowDrugName
        dgvData.Rows(i).Cells(2).Value = strNowDrugKono
        dgvData.Rows(i).Cells(5).Value = strNowDrugColor
        dgvData.Rows(i).Cells(6).Value = strNowDrugType
        dgvData.Rows(i).Cells(7).Value = strNowDrugKigo
        dgvData.Rows(i).Cells(3).Value = strNowDrugCaution
        dgvData.Rows(i).Cells(4).Value = strNowDrugFileName
        dgvData.Rows(i).Cells(8).Value = strNowDrugImage64
        dgvData.Rows(i).Cells(9).Value = strNowDrugImageType

    End Sub

    Private Sub cmdOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOut.Click
        Dim intRtn As Integer
        Dim strFilter As String = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        Dim strFileName As String

        ' An empty grid has nothing to export.
        If dgvData.Rows.Count = 0 Then Exit Sub

        ' The suggested name is the base name plus today's date as eight digits yyyyMMdd. An empty
        ' result from Get_FileName is treated as a cancel.
        strFileName = Get_FileName("薬情データ" & DateTime.Today.ToString("yyyyMMdd") & ".csv", Get_AppPath2, strFilter, "保存するファイル名")
        If strFileName.Length > 0 Then
            ' DGV2CSV returns 0 on success. Any other value shows the error box.
            intRtn = DGV2CSV(dgvData, strFileName)
            If intRtn = 0 Then
                MessageBox.Show("正常に保存しました。", "処理完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("保存できませんでした。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim intRtn As Integer
        Dim sSql As String = ""
        Dim strFrom As String = ""
        Dim strWhere As String = ""
        Dim strWSQL As String = ""
        ' Set_Data reads ten of these columns by name into the cells, and reads hospnum into the
        ' row Tag.
        sSql = "SELECT tbl_tensu.srycd, tbl_tensu.name, tbl_tensu.kananame, tbl_tensu.taniname, tbl_yakujyo.teknum, tbl_yakujyo.effect, tbl_yakujyo.caution, tbl_yakujyo.photo, tbl_yakujyo.color, tbl_yakujyo.shape, tbl_yakujyo.mark, tbl_med_image.imagekbn, tbl_med_image.imagedata, tbl_yakujyo.creymd, tbl_yakujyo.upymd, tbl_yakujyo.uphms, tbl_tensu.hospnum"
        ' The LEFT JOINs keep every tbl_tensu row even when it has no tbl_yakujyo or image record.
        ' Such rows show empty cells, which cmdEdit_Click treats as new data. The image table
        ' joins on tbl_yakujyo's keys, so a drug with no tbl_yakujyo row also gets no image.
        strFrom = " FROM (tbl_tensu LEFT JOIN tbl_yakujyo ON (tbl_tensu.hospnum = tbl_yakujyo.hospnum) AND (tbl_tensu.srycd = tbl_yakujyo.srycd)) LEFT JOIN tbl_med_image ON (tbl_yakujyo.hospnum = tbl_med_image.hospnum) AND (tbl_yakujyo.srycd = tbl_med_image.srycd)"
        ' Only rows whose yukoedymd equals '99999999' are listed.
        strWhere = " WHERE tbl_tensu.yukoedymd='99999999'"
        strWSQL = ""

        ' With all five boxes empty, the only filter left is yukoedymd, so the user is asked to
        ' confirm first. chkFukumu does not count as a condition.
        If txtDrugCode.Text.Length = 0 AndAlso _
            txtDrugName.Text.Length = 0 AndAlso _
            txtColor.Text.Length = 0 AndAlso _
            txtType.Text.Length = 0 AndAlso _
            txtKigo.Text.Length = 0 Then
            If MessageBox.Show("検索条件を指定しないと表示に長時間かかる場合があります。" & vbCrLf & _
            "続行しますか？", "開始確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        ' A code gives an exact match, and the other boxes are then ignored. Single quotes are
        ' doubled so the text stays inside the literal: O'X becomes 'O''X'.
        If txtDrugCode.Text.Length > 0 Then
            strWSQL = " AND tbl_tensu.srycd='" & txtDrugCode.Text.Replace("'", "''") & "'"
        Else
            If txtDrugName.Text.Length > 0 Then
                ' When unchecked, the name must start with the text ('abc%'). When checked, it
                ' only has to contain it ('%abc%').
                If chkFukumu.Checked = False Then
                    strWSQL = strWSQL & " AND tbl_tensu.name Like '" & txtDrugName.Text.Replace("'", "''") & "%'"
                Else
                    strWSQL = strWSQL & " AND tbl_tensu.name Like '%" & txtDrugName.Text.Replace("'", "''") & "%'"
                End If
            End If
            ' All filled boxes are joined with AND, so every one must match. A drug with no
            ' tbl_yakujyo row has NULL color, shape and mark, and LIKE on NULL never matches, so
            ' it drops out.
            If txtColor.Text.Length > 0 Then
                strWSQL = strWSQL & " AND color Like '%" & txtColor.Text.Replace("'", "''") & "%'"
            End If
            If txtType.Text.Length > 0 Then
                strWSQL = strWSQL & " AND shape Like '%" & txtType.Text.Replace("'", "''") & "%'"
            End If
            If txtKigo.Text.Length > 0 Then
                strWSQL = strWSQL & " AND mark Like '%" & txtKigo.Text.Replace("'", "''") & "%'"
            End If
        End If

        ' Results are sorted by kananame. The return value is not checked here.
        intRtn = Set_Data(sSql & strFrom & strWhere & strWSQL & " ORDER BY kananame")

    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intRtn As Integer

        '試用期間確認
        intFreeDay = 30
        ' These shared values configure frmKaniPass, which is shown next. Its result arrives in
        ' intUserComplet.
        strProductID1 = "PRODUCT_ID1"
        strProductID2 = "PRODUCT_ID2"
        intPassHoushiki = 1
        strMemberHP = "http://www.vendor.example/pass/member_orca_druginfo_edit.htm"
        Dim frmPass As New frmKaniPass
        frmPass.ShowInTaskbar = False
        frmPass.ShowDialog(Me)
        frmPass.Dispose()
#If DEBUG Then
        Dim strCommand As String = Get_CommandLine()
        If strCommand.Length > 0 AndAlso strCommand.Trim = "Debug55" Then intUserComplet = 1
#End If
        ' -1 ends the process with End, before any settings are read or a connection is opened.
        If intUserComplet = -1 Then End

        ' 0 adds the trial suffix to the title. Any other value runs without it.
        If intUserComplet = 0 Then Me.Text = Me.Text & " - 試用中"

        'マニュアルファイルが存在するか？
        mnuHelpManual.Enabled = System.IO.File.Exists(Get_AppPath2() & "\manual.pdf")

        'データベースより参照共通情報取得
        intRtn = Get_Sys()

        ' Get_Sys_ORCA2 fills strORCAIPAddress. When it is empty, the settings dialog opens before
        ' the connection string is built, so the values entered there can reach
        ' Create_Connection_Npgsql2.
        intRtn = Get_Sys_ORCA2()
        If strORCAIPAddress.Length = 0 Then
            MessageBox.Show("ORCAの接続設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
            My.Forms.frmORCASetting2_2.ShowDialog(Me)
        End If

        'コネクション確立
        strNpgsqlConnection = Create_Connection_Npgsql2()
        ' The connection and command are shared fields that other parts of the program use. If
        ' Open throws, the message is shown and NpgsqlConnOpen is not set to True, but loading
        ' goes on and the grid is still built.
        NpgsqlConn = New Npgsql.NpgsqlConnection(strNpgsqlConnection)
        NpgsqlCmd = New Npgsql.NpgsqlCommand
        Try
            NpgsqlConn.Open()
            NpgsqlConnOpen = True
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try

        ' ReDim with bound 43 gives 44 slots, 0 to 43. The order follows the rows a, ka, sa, ta,
        ' na, ha, ma, ya (three buttons), ra, wa. The loop below uses Length, so adding a button
        ' means raising this bound as well.
        ReDim kanaButtons(43)
        kanaButtons(0) = cmdA
        kanaButtons(1) = cmdI
        kanaButtons(2) = cmdU
        kanaButtons(3) = cmdE
        kanaButtons(4) = cmdO
        kanaButtons(5) = cmdKA
        kanaButtons(6) = cmdKI
        kanaButtons(7) = cmdKU
        kanaButtons(8) = cmdKE
        kanaButtons(9) = cmdKO
        kanaButtons(10) = cmdSA
        kanaButtons(11) = cmdSI
        kanaButtons(12) = cmdSU
        kanaButtons(13) = cmdSE
        kanaButtons(14) = cmdSO
        kanaButtons(15) = cmdTA
        kanaButtons(16) = cmdTI
        kanaButtons(17) = cmdTU
        kanaButtons(18) = cmdTE
        kanaButtons(19) = cmdTO
        kanaButtons(20) = cmdNA
        kanaButtons(21) = cmdNI
        kanaButtons(22) = cmdNU
        kanaButtons(23) = cmdNE
        kanaButtons(24) = cmdNO
        kanaButtons(25) = cmdHA
        kanaButtons(26) = cmdHI
        kanaButtons(27) = cmdHU
        kanaButtons(28) = cmdHE
        kanaButtons(29) = cmdHO
        kanaButtons(30) = cmdMA
        kanaButtons(31) = cmdMI
        kanaButtons(32) = cmdMU
        kanaButtons(33) = cmdME
        kanaButtons(34) = cmdMO
        kanaButtons(35) = cmdYA
        kanaButtons(36) = cmdYU
        kanaButtons(37) = cmdYO
        kanaButtons(38) = cmdRA
        kanaButtons(39) = cmdRI
        kanaButtons(40) = cmdRU
        kanaButtons(41) = cmdRE
        kanaButtons(42) = cmdRO
        kanaButtons(43) = cmdWA

        For i As Integer = 0 To kanaButtons.Length - 1
            AddHandler kanaButtons(i).Click, AddressOf Me.kanaButtons_Click
        Next

        ' Set_Grid must run once, before any rows are added. A second call would add another ten
        ' columns.
        intRtn = Set_Grid
    End Sub

    Private Sub mnuFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEnd.Click
        Me.Close()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim frmA As New frmAbout2
        frmA.ShowInTaskbar = False
        frmA.ShowDialog(Me)
        frmA.Dispose()
    End Sub

    Private Sub mnuHelpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpManual.Click
        ' Opens the PDF with the shell's default handler. Load disables this menu when the file is
        ' missing.
        System.Diagnostics.Process.Start(Get_AppPath2() & "\manual.pdf")
    End Sub

    Private Sub mnuHelpVerUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpVerUp.Click
        Dim intRtn As Integer = 0
        ' Auto_Update reads the shared strUpdateURL, so it is set just before the call.
        strUpdateURL = "http://www.vendor.example/update/ORCA_DrugInfo_Edit.html"
        intRtn = Auto_Update()
    End Sub

    Private Sub mnuIkkatuImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIkkatuImage.Click
        Dim frmI As New frmIkkatuImage
        frmI.ShowInTaskbar = False
        frmI.ShowDialog(Me)
        frmI.Dispose()
    End Sub

    Private Sub mnuIkkatuMoji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIkkatuMoji.Click
        Dim frmI As New frmIkkatuBunsyo
        frmI.ShowInTaskbar = False
        frmI.ShowDialog(Me)
        frmI.Dispose()
    End Sub

    Private Sub mnuToolOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolOption.Click
        Dim frmO As New frmOption
        frmO.ShowInTaskbar = False
        frmO.ShowDialog(Me)
        frmO.Dispose()
    End Sub

    Private Sub mnuToolORCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolORCA.Click
        Dim frmORCA As New frmORCASetting2_2
        frmORCA.ShowInTaskbar = False
        frmORCA.ShowDialog(Me)
        frmORCA.Dispose()
    End Sub

    Private Sub mnuToolUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolUpdate.Click

    End Sub

    ''' <summary>
    ''' Replaces the grid with drugs whose kananame starts with the button's caption in katakana. If
    ''' the caption were the hiragana あ, StrConv would give ア and the filter would be kananame Like
    ''' 'ア%'. The search boxes are ignored.
    ''' </summary>
    Private Sub kanaButtons_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim intRtn As Integer
        Dim strKana As String
        Dim strKanaKana As String
        Dim sSql As String = ""
        Dim strFrom As String = ""
        Dim strWhere As String = ""

        strKana = CType(sender, Button).Text
        strKanaKana = StrConv(strKana, vbKatakana)

        sSql = "SELECT tbl_tensu.srycd, tbl_tensu.name, tbl_tensu.kananame, tbl_tensu.taniname, tbl_yakujyo.teknum, tbl_yakujyo.effect, tbl_yakujyo.caution, tbl_yakujyo.photo, tbl_yakujyo.color, tbl_yakujyo.shape, tbl_yakujyo.mark, tbl_med_image.imagekbn, tbl_med_image.imagedata, tbl_yakujyo.creymd, tbl_yakujyo.upymd, tbl_yakujyo.uphms, tbl_tensu.hospnum"
        strFrom = " FROM (tbl_tensu LEFT JOIN tbl_yakujyo ON (tbl_tensu.hospnum = tbl_yakujyo.hospnum) AND (tbl_tensu.srycd = tbl_yakujyo.srycd)) LEFT JOIN tbl_med_image ON (tbl_yakujyo.hospnum = tbl_med_image.hospnum) AND (tbl_yakujyo.srycd = tbl_med_image.srycd)"
        strWhere = " WHERE tbl_tensu.yukoedymd='99999999' AND kananame Like '" & strKanaKana & "%'"

        intRtn = Set_Data(sSql & strFrom & strWhere & " ORDER BY kananame")

    End Sub

    ''' <summary>
    ''' Takes a complete SQL statement. Returns -1 if an exception is thrown and 0 otherwise,
    ''' including when no rows match.
    ''' </summary>
    Private Function Set_Data(ByVal strWSQL As String) As Integer
        Set_Data = -1

        'データベースより読込
        Dim dgvRow As Integer = 0
        Dim j As Integer = 0

        Try
            Cursor.Current = Cursors.WaitCursor
            With dgvData
                .Visible = False
                If .Rows.Count > 0 Then
                    ' Count is read once when the loop starts, so row 0 is removed that many
                    ' times. The grid stays hidden while this happens.
                    For j = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next j
                End If
                .Visible = True
            End With

            ' Called with mode 1, after which the rows are read from the shared NpgsqlDataRdr.
            Set_Data = Execute_QueryNpgSQL(strWSQL, 1)
            Cursor.Current = Cursors.WaitCursor

            ' A missing reader, or one with no rows, leaves the grid empty.
            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows = True Then
                ' dgvRow starts at -1 and goes up before each Add, so it always indexes the row
                ' just added: 0, 1, 2 and so on.
                dgvRow = -1
                With dgvData
                    .Visible = False
                    Do While NpgsqlDataRdr.Read
                        dgvRow = dgvRow + 1
                        .Rows.Add()
                        ' Each value is read by column name and trimmed. A NULL from a LEFT JOIN
                        ' turns into "" through ToString.
                        .Rows(dgvRow).Cells(0).Value = NpgsqlDataRdr("SRYCD").ToString.Trim
                        .Rows(dgvRow).Cells(1).Value = NpgsqlDataRdr("NAME").ToString.Trim
                        .Rows(dgvRow).Cells(2).Value = NpgsqlDataRdr("EFFECT").ToString.Trim
                        .Rows(dgvRow).Cells(3).Value = NpgsqlDataRdr("CAUTION").ToString.Trim
                        .Rows(dgvRow).Cells(4).Value = NpgsqlDataRdr("PHOTO").ToString.Trim
                        .Rows(dgvRow).Cells(5).Value = NpgsqlDataRdr("COLOR").ToString.Trim
                        .Rows(dgvRow).Cells(6).Value = NpgsqlDataRdr("SHAPE").ToString.Trim
                        .Rows(dgvRow).Cells(7).Value = NpgsqlDataRdr("MARK").ToString.Trim
                        .Rows(dgvRow).Cells(8).Value = NpgsqlDataRdr("imagedata").ToString.Trim
                        .Rows(dgvRow).Cells(9).Value = NpgsqlDataRdr("imagekbn").ToString.Trim
                        ' The hospital goes with the row, so an edit reaches only that hospital's data.
                        .Rows(dgvRow).Tag = NpgsqlDataRdr("HOSPNUM").ToString
                    Loop
                    .Visible = True
                End With

                NpgsqlDataRdr.Close()
                dgvData.Focus()

            End If

            Set_Data = 0
        Catch exp As Exception
            ' Shows the grid again, in case the exception happened while it was hidden. The return
            ' value stays -1.
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(exp.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Builds the ten columns at indices 0 to 9. Set_Data and cmdEdit_Click address cells by these
    ''' indices, so inserting or reordering columns here means changing both of them.
    ''' </summary>
    Private Function Set_Grid() As Integer

        Set_Grid = 0
        Cursor.Current = Cursors.WaitCursor

        Try

            With dgvData
                .Visible = False
                .RowTemplate.Height = 22
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Add("column1", "コード")
                .Columns(0).HeaderText = "コード"
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "名称")
                .Columns(1).HeaderText = "名称"
                .Columns(1).Width = 160
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "効能効果")
                .Columns(2).HeaderText = "効能効果"
                .Columns(2).Width = 160
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column4", "注意事項")
                .Columns(3).HeaderText = "注意事項"
                .Columns(3).Width = 160
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column5", "ファイル名")
                .Columns(4).HeaderText = "ファイル名"
                .Columns(4).Width = 90
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column6", "色")
                .Columns(5).HeaderText = "色"
                ' Color is the only column that gets no alignment.
                .Columns(5).Width = 160

                .Columns.Add("column7", "形")
                .Columns(6).HeaderText = "形"
                .Columns(6).Width = 160
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column8", "記号")
                .Columns(7).HeaderText = "記号"
                .Columns(7).Width = 160
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column9", "画像データ")
                .Columns(8).HeaderText = "画像データ"
                .Columns(8).Width = 160
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column10", "画像種類")
                .Columns(9).HeaderText = "画像種類"
                .Columns(9).Width = 160
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            Dim c As DataGridViewColumn
            For Each c In dgvData.Columns
                ' With sorting off, the rows stay in the kananame order of the query.
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' With full-row selection, the row of CurrentCellAddress in cmdEdit_Click is the
            ' highlighted record.
            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgvData.Visible = True

            Set_Grid = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Set_Grid = -1
        End Try

    End Function
End Class
