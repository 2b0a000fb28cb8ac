''' <summary>
''' Checks frmMain from start-up to quit against the database: the trial dialog, the first-start and
''' later ORCA settings dialogs, each search rule, the two ways to close, and refusal of a wrong
''' password or an expired trial. Every test runs its body through Ui.Run on a fresh STA thread,
''' writes the connection settings into the program's INI with StoreOrcaSettings, and scripts the
''' expected dialogs with an Answerer. StartMain puts the 試用 click ahead of the given steps, so the
''' first caption recorded is always 試用期間確認. Calling Check after the window closes makes any
''' unanswered step or unexpected dialog fail the test.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_InsideTrial_KanaSearchListsCurrentDrugs()
        Ui.Run(Sub()
                   StoreOrcaSettings()
                   Using ans As New Answerer()
                       Dim f As frmMain = StartMain(ans)
                       ' The title marks the trial because StartMain answers the trial dialog with
                       ' 試用.
                       Assert.EndsWith("- 試用中", f.Text)
                       f.cmdKA.PerformClick()
                       ' The codes come from the rows already in the database that the kana button
                       ' selects.
                       Assert.Equal({"620000003", "620000004"}, Column(f.dgvData, 0))
                       CloseMain(f)
                       ' Check runs after closing so that a dialog raised while closing is also
                       ' caught.
                       ans.Check()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub FirstStart_AsksOrcaSettings_SavesThemAndConnects()
        Ui.Run(Sub()
                   ' With no [ORCA] section the program treats the start as a first start.
                   RemoveOrcaSettings()
                   ' Clearing the flag shows that the program itself opened the connection.
                   NpgsqlConnOpen = False
                   Using ans As New Answerer(
                       Sub(d) Reply(d, DialogResult.OK),
                       Sub(d)
                           Dim s As frmORCASetting2_2 = DirectCast(d, frmORCASetting2_2)
                           ' The dialog opens with the address empty and the other fields at their
                           ' defaults.
                           Assert.Equal({"", "5432", "orca", "orca"}, {s.txtIPAddress.Text, s.txtPort.Text, s.txtDBName.Text, s.txtUser.Text})
                           s.txtIPAddress.Text = "127.0.0.1"
                           s.txtPassword.Text = Db.Password
                           s.cmdSave.PerformClick()
                       End Sub)
                       Dim f As frmMain = StartMain(ans)
                       ans.Check()
                       Assert.Equal({"試用期間確認", "初回起動", "ORCA設定"}, ans.Captions)
                       Assert.Equal("127.0.0.1", IniValue("ORCA", "IPAddress"))
                       Assert.Equal(Db.Password, IniValue("ORCA", "Password"))
                       ' The connection string is rebuilt from the newly saved address.
                       Assert.Contains("Host=127.0.0.1", strNpgsqlConnection)
                       Assert.True(NpgsqlConnOpen)
                       CloseMain(f)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub OrcaSettingsLater_ShowsStored_RefusesEmptyAddress_SavesEdit()
        Ui.Run(Sub()
                   StoreOrcaSettings()
                   Using ans As New Answerer(
                       Sub(d)
                           Dim s As frmORCASetting2_2 = DirectCast(d, frmORCASetting2_2)
                           Assert.Equal("127.0.0.1", s.txtIPAddress.Text)
                           ' Saving an empty address is refused, and the INI keeps the old
                           ' address; the refusal message 入力チェック is answered by the next step
                           ' while this step is still running.
                           s.txtIPAddress.Text = ""
                           s.cmdSave.PerformClick()
                           Assert.Equal("127.0.0.1", IniValue("ORCA", "IPAddress"))
                           s.txtIPAddress.Text = "localhost"
                           s.cmdSave.PerformClick()
                       End Sub,
                       Sub(d) Reply(d, DialogResult.OK))
                       Dim f As frmMain = StartMain(ans)
                       f.mnuToolORCA.PerformClick()
                       ans.Check()
                       Assert.Equal({"試用期間確認", "ORCA設定", "入力チェック"}, ans.Captions)
                       Assert.Equal("localhost", IniValue("ORCA", "IPAddress"))
                       ' Saving updates the global as well as the INI.
                       Assert.Equal("localhost", strORCAIPAddress)
                       CloseMain(f)
                   End Using
                   ' Restores the settings changed to localhost.
                   StoreOrcaSettings()
               End Sub)
    End Sub

    <Fact>
    Public Sub Search_NamePrefixListsCurrentDrugsInKanaOrder()
        Ui.Run(Sub()
                   StoreOrcaSettings()
                   Using ans As New Answerer()
                       Dim f As frmMain = StartMain(ans)
                       f.txtDrugName.Text = "ロ"
                       f.cmdSearch.PerformClick()
                       Assert.Equal({"620000006", "620000007"}, Column(f.dgvData, 0))
                       ' Column 2 of the first row holds the first drug's effect text.
                       Assert.Equal("痛みや炎症をおさえる薬です。", Cell(f.dgvData, 0, 2))
                       CloseMain(f)
                       ans.Check()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Search_Rules_CodeOverrides_ContainsOrPrefix_ExpiredNever_EmptyAsks()
        Ui.Run(Sub()
                   StoreOrcaSettings()
                   ' The two steps answer the two start confirmations in turn: No, then Yes.
                   Using ans As New Answerer(Sub(d) Reply(d, DialogResult.No), Sub(d) Reply(d, DialogResult.Yes))
                       Dim f As frmMain = StartMain(ans)
                       f.txtDrugCode.Text = "620000001"
                       f.txtDrugName.Text = "ロ"
                       ' With both a code and a name given, only the code counts.
                       f.cmdSearch.PerformClick()
                       Assert.Equal({"620000001"}, Column(f.dgvData, 0))

                       f.txtDrugCode.Text = ""
                       ' The checkbox switches the name match from prefix to contains, which adds
                       ' 620000001 and 620000005 to the two prefix matches.
                       f.chkFukumu.Checked = True
                       f.cmdSearch.PerformClick()
                       Assert.Equal({"620000001", "620000005", "620000006", "620000007"}, Column(f.dgvData, 0))

                       f.chkFukumu.Checked = False
                       f.txtDrugName.Text = "カプト"
                       f.cmdSearch.PerformClick()
                       ' This name lists no rows at all.
                       Assert.Empty(Column(f.dgvData, 0))

                       f.txtDrugName.Text = ""
                       f.txtKigo.Text = "AM"
                       f.cmdSearch.PerformClick()
                       ' The search can use the imprint field alone.
                       Assert.Equal({"620000001"}, Column(f.dgvData, 0))

                       ' All fields empty: asks first; No keeps the grid, Yes lists every current drug.
                       f.txtKigo.Text = ""
                       f.cmdSearch.PerformClick()
                       ' The first empty search is answered No, so the grid keeps the previous
                       ' result.
                       Assert.Equal({"620000001"}, Column(f.dgvData, 0))
                       f.cmdSearch.PerformClick()
                       Dim strCodes() As String = Column(f.dgvData, 0)
                       Assert.Contains("620000007", strCodes)
                       ' Answered Yes, the search lists the current drugs; 620000008 is never
                       ' among them.
                       Assert.DoesNotContain("620000008", strCodes)
                       Assert.Equal({"試用期間確認", "開始確認", "開始確認"}, ans.Captions)
                       CloseMain(f)
                       ans.Check()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Quit_EndButtonAndFileMenuCloseTheWindow()
        Ui.Run(Sub()
                   StoreOrcaSettings()
                   Using ans As New Answerer()
                       Dim f As frmMain = StartMain(ans)
                       f.cmdEnd.PerformClick()
                       ' The end button closes the window and disposes it.
                       Assert.True(f.IsDisposed)
                   End Using
               End Sub)
        ' This run stores no settings and relies on the INI left by the first run.
        Ui.Run(Sub()
                   Using ans As New Answerer()
                       Dim f As frmMain = StartMain(ans)
                       f.mnuFileEnd.PerformClick()
                       Assert.True(f.IsDisposed)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Trial_Expired_Or_WrongPassword_NeverLetsIn()
        Ui.Run(Sub()
                   ' Saved so the Finally block can put the start day back.
                   Dim strStart As String = IniValue("KaniPass", "StartDay")
                   ' These globals are set before frmKaniPass is created.
                   intFreeDay = 30
                   strProductID1 = "PRODUCT_ID1"
                   strProductID2 = "PRODUCT_ID2"
                   intPassHoushiki = 1
                   Try
                       ' A wrong password: refused with a message, the dialog stays, no registration.
                       Using ans As New Answerer(
                           Sub(d)
                               Dim k As frmKaniPass = DirectCast(d, frmKaniPass)
                               k.txtPass.Text = "WRONG-PASSWORD"
                               k.cmdToroku.PerformClick()
                               ' A refused password leaves the dialog open and intUserComplet not
                               ' 1; the error message is answered by the second step.
                               Assert.True(k.Visible)
                               Assert.NotEqual(1, intUserComplet)
                               k.cmdEnd.PerformClick()
                           End Sub,
                           Sub(d) Reply(d, DialogResult.OK))
                           Using k As New frmKaniPass
                               k.ShowDialog()
                           End Using
                           ans.Check()
                           Assert.Equal({"試用期間確認", "登録エラー"}, ans.Captions)
                           Assert.Equal(-1, intUserComplet)
                           ' No password was stored in the INI.
                           Assert.Equal("", IniValue("KaniPass", "Password"))
                       End Using

                       ' Trial over: 試用 is refused; closing the window ends the program.
                       WritePrivateProfileString("KaniPass", "StartDay", Date.Today.AddDays(-(intFreeDay + 1)).ToString("yyyyMMdd"), Get_IniFileName())
                       Using ans As New Answerer(
                           Sub(d)
                               Dim k As frmKaniPass = DirectCast(d, frmKaniPass)
                               Assert.False(k.cmdSiyou.Enabled)
                               Assert.Contains("終了", k.lbMessage.Text)
                               ' Closing the window is the only way left, since 試用 is disabled.
                               k.Close()
                           End Sub)
                           Using k As New frmKaniPass
                               k.ShowDialog()
                           End Using
                           ans.Check()
                           Assert.Equal(-1, intUserComplet)
                       End Using
                   Finally
                       ' Restores the start day even if an assertion failed.
                       WritePrivateProfileString("KaniPass", "StartDay", strStart, Get_IniFileName())
                   End Try
               End Sub)
    End Sub

End Class
