''' <summary>
''' Drives the bulk text-replace form (frmIkkatuBunsyo) and the bulk picture-replace form
''' (frmIkkatuImage) from frmMain's menus, then checks the result grids, the CSV export and the
''' database rows. Each test adds drugs with 69000xxxx codes and removes them in Finally. The
''' lambdas given to Answerer fill in and click the forms and reply to the message boxes, and
''' asserts on ans.Captions pin down which dialog titles appeared.
''' </summary>
Public Class BulkTests

    ''' <summary>
    ''' Maps column 0, the drug code, to column 2, the result text, for every grid row; ToDictionary
    ''' throws on a repeated code, so a drug listed twice fails the test.
    ''' </summary>
    Private Shared Function Results(ByVal grid As DataGridView) As Dictionary(Of String, String)
        Return grid.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) r.Cells(0).Value.ToString, Function(r) r.Cells(2).Value.ToString)
    End Function

    <Fact>
    Public Sub BulkText_ReplacesInEveryListedDrug_ResultGridAndCsv()
        Dim strCsv As String = TempPath("bunsyo.csv")
        File.Delete(strCsv)
        Db.AddDrug("690000011", "テスト薬ケー", "テスト置換元の文章です。", SmallJpeg64(Color.Red))
        Db.AddDrug("690000012", "テスト薬エル", "前置き、テスト置換元です。", SmallJpeg64(Color.Red))
        ' A second hospital keeps its own text for the same drug.
        Db.Value("INSERT INTO tbl_tensu SELECT 2, srycd, name, kananame, taniname, yukoedymd FROM tbl_tensu WHERE srycd = @p0", "690000011")
        Db.Value("INSERT INTO tbl_yakujyo (hospnum, srycd, effect, caution) VALUES (2, @p0, '第二病院のテスト置換元', '')", "690000011")
        Db.Value("INSERT INTO tbl_med_image (hospnum, srycd) VALUES (2, @p0)", "690000011")
        Try
            Ui.Run(Sub()
                       StoreOrcaSettings()
                       Using ans As New Answerer(
                           Sub(d)
                               Dim b As frmIkkatuBunsyo = DirectCast(d, frmIkkatuBunsyo)
                               b.cmbTaisyo.Text = "効能効果"
                               b.txtSDoc.Text = "テスト置換元"
                               b.optKubun2.Checked = True
                               ' optKubun2 searches for the text anywhere in the field; the second
                               ' test shows that optKubun1 matches only at the start.
                               b.cmdSearch.PerformClick()
                               ' What is replaced is what was searched, whatever the fields show at the start.
                               b.cmbTaisyo.Text = "注意事項"
                               b.txtSDoc.Text = "の"
                               b.txtUpDoc.Text = "置換後"
                               b.cmdStart.PerformClick()
                               ' Three results: both hospital-1 drugs plus hospital 2's row for
                               ' 690000011.
                               Assert.Equal({"正常終了", "正常終了", "正常終了"}, Column(b.dgvData2, 2))
                               b.cmdOUT.PerformClick()
                               b.cmdClose.PerformClick()
                           End Sub,
                           Sub(d) Reply(d, DialogResult.Yes),
                           Sub(d) Reply(d, DialogResult.OK),
                           Sub(d) ChooseFile(d, strCsv),
                           Sub(d) Reply(d, DialogResult.OK))
                           Dim f As frmMain = StartMain(ans)
                           f.mnuIkkatuMoji.PerformClick()
                           ans.Check()
                           CloseMain(f)
                       End Using
                   End Sub)
            ' Only the searched テスト置換元 became 置換後 in effect; the empty part after the bar shows
            ' the caution field, chosen in the combo just before Start, was left alone.
            Assert.Equal("置換後の文章です。|", Db.Value("SELECT effect || '|' || caution FROM tbl_yakujyo WHERE srycd = @p0 AND hospnum = 1", "690000011"))
            ' Hospital 2's own text is replaced too, keeping its prefix 第二病院の.
            Assert.Equal("第二病院の置換後", Db.Value("SELECT effect FROM tbl_yakujyo WHERE srycd = @p0 AND hospnum = 2", "690000011"))
            Assert.Equal("前置き、置換後です。", Db.Value("SELECT effect FROM tbl_yakujyo WHERE srycd = @p0", "690000012"))
            Dim rows As List(Of String()) = ReadCsv(strCsv)
            Assert.Equal({"コード", "名称", "結果"}, rows(0))
            ' The header plus one line per result row.
            Assert.Equal(4, rows.Count)
        Finally
            Db.RemoveDrug("690000011")
            Db.RemoveDrug("690000012")
        End Try
    End Sub

    <Fact>
    Public Sub BulkText_Rules_PrefixOrContains_EmptyReplacementNeedsSpace_ManualSkip()
        Db.AddDrug("690000013", "テスト薬エム", "消す語を含む文", SmallJpeg64(Color.Red))
        Db.AddDrug("690000014", "テスト薬エヌ", "先頭 消す語", SmallJpeg64(Color.Red))
        Dim dicResults As Dictionary(Of String, String) = Nothing
        Try
            Ui.Run(Sub()
                       StoreOrcaSettings()
                       Using ans As New Answerer(
                           Sub(d)
                               Dim b As frmIkkatuBunsyo = DirectCast(d, frmIkkatuBunsyo)
                               b.cmbTaisyo.Text = "効能効果"
                               b.txtSDoc.Text = "消す語"
                               b.optKubun1.Checked = True
                               b.cmdSearch.PerformClick()
                               ' Prefix mode finds only 690000013, whose effect starts with 消す語;
                               ' 690000014 has it after 先頭.
                               Assert.Equal({"690000013"}, Column(b.dgvData, 0))
                               b.optKubun2.Checked = True
                               b.cmdSearch.PerformClick()
                               Assert.Equal(2, b.dgvData.Rows.Count)
                               b.cmdStart.PerformClick()
                               ' txtUpDoc is never filled, so the replacement is empty; without
                               ' chkSpace Start stops before any row is processed, and the caption
                               ' check after the run expects 入力チェック for this refusal.
                               Assert.Equal(0, b.dgvData2.Rows.Count)
                               b.chkSpace.Checked = True
                               b.chkManual.Checked = True
                               ' With chkManual the replies decide per drug: one ends as 手動スキップ
                               ' 未処理 and one as 正常終了, compared sorted so the test does not rest on
                               ' which drug comes first.
                               b.cmdStart.PerformClick()
                               dicResults = Results(b.dgvData2)
                               b.cmdClose.PerformClick()
                           End Sub,
                           Sub(d) Reply(d, DialogResult.OK),
                           Sub(d) Reply(d, DialogResult.Yes),
                           Sub(d) Reply(d, DialogResult.Yes),
                           Sub(d) Reply(d, DialogResult.No),
                           Sub(d) Reply(d, DialogResult.OK))
                           Dim f As frmMain = StartMain(ans)
                           f.mnuIkkatuMoji.PerformClick()
                           ans.Check()
                           Assert.Equal("入力チェック", ans.Captions(2))
                           CloseMain(f)
                       End Using
                   End Sub)
            Assert.Equal({"手動スキップ 未処理", "正常終了"}, dicResults.Values.OrderBy(Function(s) s))
            For Each kv As KeyValuePair(Of String, String) In dicResults
                Dim strEffect As String = Db.Value("SELECT effect FROM tbl_yakujyo WHERE srycd = @p0", kv.Key)
                ' A drug's effect has lost 消す語 exactly when its result is 正常終了, so the skipped
                ' drug keeps its text.
                Assert.Equal(kv.Value = "正常終了", Not strEffect.Contains("消す語"))
            Next
        Finally
            Db.RemoveDrug("690000013")
            Db.RemoveDrug("690000014")
        End Try
    End Sub

    <Fact>
    Public Sub BulkPicture_ReplacesKnown_ReportsUnknownAndTooLarge_Csv()
        Dim strOld As String = SmallJpeg64(Color.Red)
        Dim strFolder As String = TempPath("images")
        Dim strCsv As String = TempPath("image.csv")
        If Directory.Exists(strFolder) Then Directory.Delete(strFolder, True)
        Directory.CreateDirectory(strFolder)
        File.Delete(strCsv)
        ' Three files: a small picture for a known drug, one for code 999999998 that has no drug,
        ' and a large noise JPEG for 690000022.
        File.WriteAllBytes(Path.Combine(strFolder, "690000021.jpg"), Convert.FromBase64String(SmallJpeg64(Color.Blue)))
        File.WriteAllBytes(Path.Combine(strFolder, "999999998.jpg"), Convert.FromBase64String(SmallJpeg64(Color.Blue)))
        File.Move(NoiseJpeg("big.jpg"), Path.Combine(strFolder, "690000022.jpg"))
        Dim strBad As String = TempPath("bad_images")
        Directory.CreateDirectory(strBad)
        ' A text file under a .jpg name makes the second run fail to read a picture, expected to
        ' end in the エラー発生 dialog checked last.
        File.WriteAllText(Path.Combine(strBad, "690000021.jpg"), "no picture")
        Db.AddDrug("690000021", "テスト薬オー", "効能", strOld)
        Db.AddDrug("690000022", "テスト薬ピー", "効能", strOld)
        Dim dicResults As Dictionary(Of String, String) = Nothing
        Dim strLargeName As String = Nothing
        Try
            Ui.Run(Sub()
                       StoreOrcaSettings()
                       Using ans As New Answerer(
                           Sub(d)
                               Dim p As frmIkkatuImage = DirectCast(d, frmIkkatuImage)
                               p.txtForder.Text = strFolder
                               p.cmdStart.PerformClick()
                               dicResults = Results(p.dgvData)
                               ' Column 1 of the too-large row is its name, which must come out
                               ' empty.
                               strLargeName = p.dgvData.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value.ToString = "690000022").Cells(1).Value.ToString
                               p.cmdOut.PerformClick()
                               p.txtForder.Text = strBad
                               p.cmdStart.PerformClick()
                               p.cmdClose.PerformClick()
                           End Sub,
                           Sub(d) Reply(d, DialogResult.Yes),
                           Sub(d)
                               ' Whatever the file order, the name left from a previous file must not reach the too-large row.
                               Application.OpenForms.OfType(Of frmIkkatuImage).Single.lbName.Text = "前のファイルの薬"
                               Reply(d, DialogResult.OK)
                           End Sub,
                           Sub(d) Reply(d, DialogResult.OK),
                           Sub(d) ChooseFile(d, strCsv),
                           Sub(d) Reply(d, DialogResult.OK),
                           Sub(d) Reply(d, DialogResult.Yes),
                           Sub(d) Reply(d, DialogResult.OK))
                           Dim f As frmMain = StartMain(ans)
                           f.mnuIkkatuImage.PerformClick()
                           ans.Check()
                           ' The fourth dialog is the picture-size message for 690000022.
                           Assert.Equal("画像サイズ", ans.Captions(3))
                           Assert.Equal("エラー発生", ans.Captions.Last)
                           CloseMain(f)
                       End Using
                   End Sub)
            Assert.Equal("正常終了", dicResults("690000021"))
            Assert.Equal("旧画像なし 未処理", dicResults("999999998"))
            ' The unknown code and the oversize picture are each reported with 未処理 and no update.
            Assert.Equal("画像サイズエラー 未処理", dicResults("690000022"))
            Assert.Equal("", strLargeName)
            Assert.NotEqual(strOld, Db.Value("SELECT imagedata FROM tbl_med_image WHERE srycd = @p0", "690000021"))
            ' 690000022 still holds strOld, so the too-large picture was not written.
            Assert.Equal(strOld, Db.Value("SELECT imagedata FROM tbl_med_image WHERE srycd = @p0", "690000022"))
            ' The CSV was exported after the first run only: the header plus its three files.
            Assert.Equal(4, ReadCsv(strCsv).Count)
        Finally
            Db.RemoveDrug("690000021")
            Db.RemoveDrug("690000022")
        End Try
    End Sub

End Class
