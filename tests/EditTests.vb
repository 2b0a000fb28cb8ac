''' <summary>
''' Tests the drug edit form, the Put_DrugData and Put_ImageData calls inside a transaction, and the
''' CSV export. The UI tests search frmMain for a code, press cmdEdit, fill and save frmDataEdit in
''' an Answerer lambda, then check both frmMain's grid and the tbl_yakujyo and tbl_med_image rows.
''' Each test removes the drugs it added in Finally.
''' </summary>
Public Class EditTests

    ''' <summary>
    ''' Texts that cmdTeikei1 and cmdTeikei2 add to the caution; the first test expects them joined
    ''' in click order with nothing between.
    ''' </summary>
    Private Const Teikei1 As String = "医師の指示通りに服用して下さい。"
    Private Const Teikei2 As String = "発疹・かゆみ等の過敏症が現れた時は服用を中止し、医師に相談して下さい。"

    <Fact>
    Public Sub Edit_NewDrug_SavesTextTemplatesAndPicture_GridShowsThem()
        Dim strJpg As String = TempPath("edit.jpg")
        File.WriteAllBytes(strJpg, Convert.FromBase64String(SmallJpeg64(Color.Blue)))
        Db.AddDrug("690000001", "テスト薬エー")
        Try
            Ui.Run(Sub()
                       StoreOrcaSettings()
                       Using ans As New Answerer(
                           Sub(d)
                               Dim ed As frmDataEdit = DirectCast(d, frmDataEdit)
                               ' The apostrophe checks that text reaches the database as typed
                               ' rather than breaking the SQL.
                               ed.txtKono.Text = "O'Neil 効果"
                               ed.txtColor.Text = "青色"
                               ed.cmdTeikei1.PerformClick()
                               ed.cmdTeikei2.PerformClick()
                               ed.cmbImageType.Text = "2-ＰＴＰ包装"
                               ed.cmdSansyo.PerformClick()
                               ' Only the chosen file's name, not its folder, goes to txtFileName
                               ' and later to the photo column.
                               Assert.Equal("edit.jpg", ed.txtFileName.Text)
                               ed.cmdSave.PerformClick()
                           End Sub,
                           Sub(d) ChooseFile(d, strJpg))
                           Dim f As frmMain = StartMain(ans)
                           f.txtDrugCode.Text = "690000001"
                           f.cmdSearch.PerformClick()
                           f.cmdEdit.PerformClick()
                           ans.Check()
                           ' Main grid columns 0 to 5 are code, name, effect, caution, file name
                           ' and colour; column 9 is the picture type, 2 from "2-ＰＴＰ包装", the same
                           ' value stored as imagekbn.
                           Assert.Equal({"690000001", "テスト薬エー", "O'Neil 効果", Teikei1 & Teikei2, "edit.jpg", "青色"}, Enumerable.Range(0, 6).Select(Function(i) Cell(f.dgvData, 0, i)))
                           Assert.Equal("2", Cell(f.dgvData, 0, 9))
                           CloseMain(f)
                       End Using
                   End Sub)
            Assert.Equal("O'Neil 効果|" & Teikei1 & Teikei2 & "|edit.jpg", Db.Value("SELECT effect || '|' || caution || '|' || photo FROM tbl_yakujyo WHERE srycd = @p0", "690000001"))
            ' length(imagedata) > 0 counts the row only if picture data was actually written.
            Assert.Equal("2", Db.Value("SELECT imagekbn FROM tbl_med_image WHERE srycd = @p0 AND length(imagedata) > 0", "690000001"))
        Finally
            Db.RemoveDrug("690000001")
        End Try
    End Sub

    <Fact>
    Public Sub Edit_TooLargePicture_FailedPictureWrite_Cancel_LeaveAllAsItWas()
        ' The picture row exists but is empty, so the grid marks the picture new and its insert fails.
        Dim strBig As String = NoiseJpeg("edit_big.jpg")
        Db.AddDrug("690000002", "テスト薬ビー", "元の効能", "")
        Try
            Ui.Run(Sub()
                       StoreOrcaSettings()
                       Using ans As New Answerer(
                           Sub(d)
                               Dim ed As frmDataEdit = DirectCast(d, frmDataEdit)
                               ed.txtKono.Text = "変更後"
                               ed.pictDrug.Image = Image.FromFile(strBig)
                               ' The noise JPEG is refused by size, the 画像サイズ dialog; the 8x8
                               ' bitmap then fails at the picture insert, the エラー発生 dialog.
                               ' Neither save closes the form, as Visible shows.
                               ed.cmdSave.PerformClick()
                               ed.pictDrug.Image = New Bitmap(8, 8)
                               ed.cmdSave.PerformClick()
                               Assert.True(ed.Visible)
                               ed.cmdCancel.PerformClick()
                           End Sub,
                           Sub(d) Reply(d, DialogResult.OK),
                           Sub(d) Reply(d, DialogResult.OK))
                           Dim f As frmMain = StartMain(ans)
                           f.txtDrugCode.Text = "690000002"
                           f.cmdSearch.PerformClick()
                           f.cmdEdit.PerformClick()
                           ans.Check()
                           Assert.Equal({"試用期間確認", "データ編集", "画像サイズ", "エラー発生"}, ans.Captions)
                           ' Grid and database still show 元の効能, so the failed picture write also
                           ' undid the text change made in the same save.
                           Assert.Equal("元の効能", Cell(f.dgvData, 0, 2))
                           CloseMain(f)
                       End Using
                   End Sub)
            Assert.Equal("元の効能", Db.Value("SELECT effect FROM tbl_yakujyo WHERE srycd = @p0", "690000002"))
            ' The picture row stays empty as well.
            Assert.Equal("", Db.Value("SELECT imagedata FROM tbl_med_image WHERE srycd = @p0", "690000002"))
        Finally
            Db.RemoveDrug("690000002")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a handler that changes only the colour and saves, leaving effect, caution and picture
    ''' as they were.
    ''' </summary>
    Private Shared Function EditColour(ByVal strColour As String) As Action(Of Form)
        Return Sub(d)
                   Dim ed As frmDataEdit = DirectCast(d, frmDataEdit)
                   ed.txtColor.Text = strColour
                   ed.cmdSave.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Edit_TwiceWithColourOnlyAndNoPicture_SecondSaveUpdates_OtherHospitalKept()
        Db.AddDrug("690000004", "テスト薬ディー")
        ' Another hospital's row of the same drug, listed after it, keeps its own colour.
        Db.Value("INSERT INTO tbl_tensu SELECT 2, srycd, name, kananame || 'ン', taniname, yukoedymd FROM tbl_tensu WHERE srycd = @p0", "690000004")
        Db.Value("INSERT INTO tbl_yakujyo (hospnum, srycd, color) VALUES (2, @p0, '緑')", "690000004")
        Try
            Ui.Run(Sub()
                       StoreOrcaSettings()
                       Using ans As New Answerer(EditColour("赤"), EditColour("青"))
                           Dim f As frmMain = StartMain(ans)
                           f.txtDrugCode.Text = "690000004"
                           f.cmdSearch.PerformClick()
                           f.cmdEdit.PerformClick()
                           ' The second edit meets the row the first save created, so it has to
                           ' update it: one hospital-1 row ending in 青, not 赤, and hospital 2
                           ' still 緑.
                           f.cmdEdit.PerformClick()
                           ans.Check()
                           CloseMain(f)
                       End Using
                   End Sub)
            Assert.Equal("1青,2緑", Db.Value("SELECT string_agg(hospnum || color, ',' ORDER BY hospnum) FROM tbl_yakujyo WHERE srycd = @p0", "690000004"))
            ' No picture was chosen in either edit, so no picture row may appear.
            Assert.Equal("0", Db.Value("SELECT count(*) FROM tbl_med_image WHERE srycd = @p0", "690000004"))
        Finally
            Db.RemoveDrug("690000004")
        End Try
    End Sub

    <Fact>
    Public Sub PutDrugAndImage_InsertNew_UpdateKnown_QuoteAsTyped_UncommittedRolledBack()
        ' Calls the module functions directly on NpgsqlConn; each block begins its own transaction
        ' with Open_ORCA_DB_Tran.
        OpenProgramConnection()
        Db.AddDrug("690000003", "テスト薬シー")
        Try
            Open_ORCA_DB_Tran()
            ' The last argument True inserts a new row and False updates it; the quote in O'Neil
            ' must survive.
            Assert.Equal(0, Put_DrugData("690000003", "O'Neil", "白", "丸", "X1", "注意", "a.jpg", True))
            Assert.Equal(0, Put_ImageData("690000003", "1", "QUJD", True))
            ' Commit comes before Close_ORCA_DB_Tran, which only disposes the transaction.
            NpgsqlTran.Commit()
            Close_ORCA_DB_Tran()

            Open_ORCA_DB_Tran()
            Assert.Equal(0, Put_DrugData("690000003", "更新'後", "白", "丸", "X1", "注意", "b.jpg", False))
            Assert.Equal(0, Put_ImageData("690000003", "3", "REVG", False))
            NpgsqlTran.Commit()
            Close_ORCA_DB_Tran()

            Open_ORCA_DB_Tran()
            ' Without a Commit this update to 捨てる is rolled back when the transaction is disposed;
            ' a second insert of the same drug returns -1.
            Assert.Equal(0, Put_DrugData("690000003", "捨てる", "", "", "", "", "", False))
            Assert.Equal(-1, Put_DrugData("690000003", "重複", "", "", "", "", "", True))
            Close_ORCA_DB_Tran()

            ' A count of 1 shows the duplicate added nothing; 更新'後 and b.jpg come from the second,
            ' committed block.
            Assert.Equal("1|更新'後|b.jpg", Db.Value("SELECT count(*) || '|' || max(effect) || '|' || max(photo) FROM tbl_yakujyo WHERE srycd = @p0", "690000003"))
            ' Picture type 3 and data REVG also come from the second block.
            Assert.Equal("1|3|REVG", Db.Value("SELECT count(*) || '|' || max(imagekbn) || '|' || max(imagedata) FROM tbl_med_image WHERE srycd = @p0", "690000003"))
        Finally
            ' NpgsqlConn is module-wide state, so it is closed here even when an assert fails.
            NpgsqlConn.Close()
            Db.RemoveDrug("690000003")
        End Try
    End Sub

    <Fact>
    Public Sub Csv_MainGrid_WritesHeaderAndRows()
        Dim strCsv As String = TempPath("main.csv")
        File.Delete(strCsv)
        Ui.Run(Sub()
                   StoreOrcaSettings()
                   Using ans As New Answerer(Sub(d) ChooseFile(d, strCsv), Sub(d) Reply(d, DialogResult.OK))
                       Dim f As frmMain = StartMain(ans)
                       f.cmdKA.PerformClick()
                       f.cmdOut.PerformClick()
                       ans.Check()
                       Assert.Equal("処理完了", ans.Captions.Last)
                       CloseMain(f)
                   End Using
               End Sub)
        Dim rows As List(Of String()) = ReadCsv(strCsv)
        ' The header row holds the ten main-grid column titles in order.
        Assert.Equal({"コード", "名称", "効能効果", "注意事項", "ファイル名", "色", "形", "記号", "画像データ", "画像種類"}, rows(0))
        ' Only the two drugs shown in the grid follow the header, in grid order.
        Assert.Equal({"620000003", "620000004"}, rows.Skip(1).Select(Function(r) r(0)))
        Assert.Equal("痰を出しやすくする薬です。", rows(1)(2))
    End Sub

    <Fact>
    Public Sub DGV2CSV_CommaQuoteAndLineBreakStayOneField_BadPathFails()
        Dim strCsv As String = TempPath("quoted.csv")
        ' One value with a comma, quote marks and a CR LF covers the three cases CsvText must keep
        ' inside one field.
        Dim strValue As String = "a,b ""引用"" " & vbCrLf & "次の行"
        Using g As New DataGridView With {.AllowUserToAddRows = False}
            g.Columns.Add("c1", "見出し")
            g.Columns.Add("c2", "値")
            g.Rows.Add("1", strValue)
            Assert.Equal(0, DGV2CSV(g, strCsv))
            ' A missing folder makes the StreamWriter throw, which DGV2CSV returns as 1.
            Assert.NotEqual(0, DGV2CSV(g, TempPath("no_such_folder/x.csv")))
        End Using
        Dim rows As List(Of String()) = ReadCsv(strCsv)
        ' Two records despite the line break, since every field is quoted.
        Assert.Equal(2, rows.Count)
        ' Carriage returns are dropped on both sides so the check does not depend on whether
        ' ReadCsv keeps the CR inside a field.
        Assert.Equal(strValue.Replace(vbCr, ""), rows(1)(1).Replace(vbCr, ""))
    End Sub

End Class
