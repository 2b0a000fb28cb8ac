Imports System.Net
Imports System.Text

''' <summary>
''' Tests the shared helpers: INI reads and writes, saved options, query execution, the help menus,
''' the update check and download, and the daily log. Each window test runs in Ui.Run, with an
''' Answerer scripting the dialogs that open.
''' </summary>
Public Class ModuleTests

    <Fact>
    Public Sub Ini_MissingGivesDefault_WrittenValueReadsBack_OrcaDefaults()
        Dim strIni As String = TempPath("test.ini")
        Dim sb As New StringBuilder(256)
        File.Delete(strIni)
        ' After the file is deleted, the call copies the default "def" and returns its length, 3.
        Assert.Equal(3, GetPrivateProfileString("S", "K", "def", sb, 256, strIni))
        Assert.Equal("def", sb.ToString)
        ' K is written twice, with other keys written in between, so the reads below check that
        ' the second write replaces the value in place and leaves the neighbouring keys alone.
        WritePrivateProfileString("S", "K", "値1", strIni)
        WritePrivateProfileString("T", "K", "other", strIni)
        WritePrivateProfileString("S", "K2", "v2", strIni)
        WritePrivateProfileString("S", "K", "値2", strIni)
        ' Each triple is section, key and expected value; the last two cover a missing key in an
        ' existing section and a missing section, and both fall back to "def".
        For Each kv As String() In {({"S", "K", "値2"}), ({"T", "K", "other"}), ({"S", "K2", "v2"}), ({"S", "none", "def"}), ({"U", "K", "def"})}
            GetPrivateProfileString(kv(0), kv(1), "def", sb, 256, strIni)
            Assert.Equal(kv(2), sb.ToString)
        Next

        ' Get_Sys_ORCA2 reads the same INI as Get_Sys; an empty port is 5432.
        StoreOrcaSettings()
        ' The port is emptied only after all five settings are stored, so this step isolates
        ' Get_Sys_ORCA2's fallback to 5432.
        WritePrivateProfileString("ORCA", "Port", "", Get_IniFileName())
        Get_Sys_ORCA2()
        Assert.Equal({"127.0.0.1", "5432", "orca", "orca", Db.Password}, {strORCAIPAddress, strORCAPort, strORCADBName, strORCAUser, strORCAPassword})
        Assert.Contains("Port=5432", Create_Connection_Npgsql2())
        ' Restores the port for the tests that follow.
        StoreOrcaSettings()
    End Sub

    <Fact>
    Public Sub Option_FolderSaved_ReadAtNextStart_ShownInBulkPicture()
        ' The folder name has non-ASCII characters, so the check also covers how the INI
        ' round-trips such text.
        Dim strFolder As String = TempPath("作業フォルダー")
        Ui.Run(Sub()
                   StoreOrcaSettings()
                   Using ans As New Answerer(
                       Sub(d)
                           Dim o As frmOption = DirectCast(d, frmOption)
                           o.txtForder.Text = strFolder
                           o.cmdSave.PerformClick()
                       End Sub)
                       Dim f As frmMain = StartMain(ans)
                       f.mnuToolOption.PerformClick()
                       ans.Check()
                       CloseMain(f)
                   End Using
               End Sub)
        ' The option dialog stores the folder in section Option under the key spelled ImageForder.
        Assert.Equal(strFolder, IniValue("Option", "ImageForder"))
        ' Clearing the global means the folder shown at the second start can only have come from
        ' the INI.
        strDefaultImageForder = ""
        Ui.Run(Sub()
                   Dim strShown As String = Nothing
                   Using ans As New Answerer(
                       Sub(d)
                           Dim p As frmIkkatuImage = DirectCast(d, frmIkkatuImage)
                           strShown = p.txtForder.Text
                           p.cmdClose.PerformClick()
                       End Sub)
                       Dim f As frmMain = StartMain(ans)
                       f.mnuIkkatuImage.PerformClick()
                       ans.Check()
                       CloseMain(f)
                   End Using
                   Assert.Equal(strFolder, strShown)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExecuteQuery_RowsAffected_ErrorGivesMinusOne_OpenReaderDoesNotBreakNext()
        ' Opens NpgsqlConn with the same settings and connection string the program builds.
        OpenProgramConnection()
        Db.AddDrug("690000031", "テスト薬キュー", "効能")
        Db.AddDrug("690000032", "テスト薬アール", "効能")
        Try
            ' With 0 as the second argument, an UPDATE returns the rows it changed, here 2, one
            ' for each added code.
            Assert.Equal(2, Execute_QueryNpgSQL("UPDATE tbl_yakujyo SET color = '赤' WHERE srycd IN ('690000031', '690000032')", 0))
            ' A failing query returns -1, fills NpgsqlErrorMsg and leaves no reader behind.
            Assert.Equal(-1, Execute_QueryNpgSQL("SELECT no_such_column FROM tbl_tensu", 1))
            Assert.NotEmpty(NpgsqlErrorMsg)
            Assert.Null(NpgsqlDataRdr)
            ' An empty search leaves its reader open, as frmMain.Set_Data does.
            Assert.Equal(0, Execute_QueryNpgSQL("SELECT * FROM tbl_tensu WHERE srycd = 'none'", 1))
            Assert.False(NpgsqlDataRdr.HasRows)
            ' Npgsql refuses a new command while a reader is open on the connection, so this
            ' update succeeding shows that Execute_QueryNpgSQL copes with the reader left open
            ' above.
            Assert.Equal(1, Execute_QueryNpgSQL("UPDATE tbl_yakujyo SET color = '青' WHERE srycd = '690000031'", 0))
        Finally
            ' The connection is closed before cleanup; Db opens its own connection for each
            ' statement.
            NpgsqlConn.Close()
            Db.RemoveDrug("690000031")
            Db.RemoveDrug("690000032")
        End Try
    End Sub

    <Fact>
    Public Sub Manual_MenuEnabledOnlyWithManualBesideProgram()
        Dim strPdf As String = Path.Combine(Application.StartupPath, "manual.pdf")
        For Each blnThere As Boolean In {True, False}
            ' Only the file's presence matters, so a bare PDF header is enough content.
            If blnThere Then File.WriteAllText(strPdf, "%PDF-1.4") Else File.Delete(strPdf)
            Ui.Run(Sub()
                       StoreOrcaSettings()
                       Using ans As New Answerer()
                           Dim f As frmMain = StartMain(ans)
                           ' The menu state is read straight after start-up, when the program
                           ' decides it.
                           Assert.Equal(blnThere, f.mnuHelpManual.Enabled)
                           CloseMain(f)
                       End Using
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub About_ShowsNameAndVersion()
        Ui.Run(Sub()
                   StoreOrcaSettings()
                   Using ans As New Answerer(
                       Sub(d)
                           Dim a As frmAbout2 = DirectCast(d, frmAbout2)
                           Assert.Equal("薬剤情報データ編集", a.lbProductName.Text)
                           ' Contains, not Equal, because the label may wrap the version in other
                           ' text.
                           Assert.Contains(GetType(frmMain).Assembly.GetName.Version.ToString, a.lbVersion.Text)
                           a.cmdOK.PerformClick()
                       End Sub)
                       Dim f As frmMain = StartMain(ans)
                       f.mnuHelpAbout.PerformClick()
                       ans.Check()
                       CloseMain(f)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub VersionUp_SameVersionIsLatest_NewerAsks_DownloadGivesErrorText()
        Using srv As New PageServer
            Ui.Run(Sub()
                       ' No trial dialog opens here, since StartMain is not called, so the two
                       ' steps answer the "no update" notice with OK and the update question with
                       ' No.
                       Using ans As New Answerer(Sub(d) Reply(d, DialogResult.OK), Sub(d) Reply(d, DialogResult.No))
                           strUpdateURL = srv.Url & "same/ORCA_DrugInfo_Edit.html"
                           ' At this path the server generates a page naming the program's own
                           ' version, so Check_Update reports nothing newer.
                           Assert.False(Check_Update())
                           Auto_Update()
                           strUpdateURL = srv.Url & "update/ORCA_DrugInfo_Edit.html"
                           Auto_Update()
                           ans.Check()
                           Assert.Equal({"更新版なし", "更新確認"}, ans.Captions)
                           Assert.Equal("Ver-1.0.0.1", strUpdate_Version)
                       End Using
                   End Sub)
            Dim strSave As String = TempPath("download.html")
            ' An empty return means the download succeeded.
            Assert.Equal("", DownLoadFile_VBOnly(srv.Url & "update/ORCA_DrugInfo_Edit.html", strSave))
            Assert.Contains("Ver-1.0.0.1", File.ReadAllText(strSave, ShiftJis()))
            ' The test expects nothing to listen on port 1, so the download fails and the returned
            ' error text is non-empty.
            Assert.NotEqual("", DownLoadFile_VBOnly("http://127.0.0.1:1/none.exe", strSave))
        End Using
    End Sub

    <Fact>
    Public Sub WriteLogData_AppendsLinesInMonthFolder()
        ' The log goes under the startup folder in log\yyyyMM, one file per day named by its
        ' two-digit day; on the 5th, for example, it is 05.csv.
        Dim strLog As String = Path.Combine(Application.StartupPath, "log", Date.Today.ToString("yyyyMM"), Date.Today.Day.ToString("00") & ".csv")
        ' Deleting the file first makes the line count exactly the two writes below.
        File.Delete(strLog)
        Write_LogData("一行目", "A")
        Write_LogData("二行目", "B")
        Dim strLines() As String = File.ReadAllLines(strLog, ShiftJis())
        Assert.Equal(2, strLines.Length)
        ' Only the tail is checked: the message, then the code, each after a comma.
        Assert.EndsWith(",二行目,B", strLines(1))
    End Sub

End Class

''' <summary>
''' Serves the update page stand-in of stubs/update on the loopback address, and at any other path
''' a page that names the program's own version.
''' </summary>
Friend Class PageServer
    Implements IDisposable

    ''' <summary>
    ''' Serves every request; Url is the prefix it was registered with.
    ''' </summary>
    Private ReadOnly lsn As New HttpListener
    Friend ReadOnly Url As String

    Friend Sub New()
        ' Binding to port 0 lets the system pick a free port, which is read and released so the
        ' HttpListener can register it.
        Dim tcp As New Sockets.TcpListener(IPAddress.Loopback, 0)
        tcp.Start()
        Url = "http://127.0.0.1:" & DirectCast(tcp.LocalEndpoint, IPEndPoint).Port & "/"
        tcp.Stop()
        lsn.Prefixes.Add(Url)
        lsn.Start()
        ' One request is awaited at a time; Serve re-arms the wait itself.
        lsn.BeginGetContext(AddressOf Serve, Nothing)
    End Sub

    Private Sub Serve(ByVal ar As IAsyncResult)
        Dim ctx As HttpListenerContext
        Try
            ctx = lsn.EndGetContext(ar)
        Catch ex As Exception
            Exit Sub
        End Try
        ' The next wait starts before the response is written, so a second request is not left
        ' waiting.
        lsn.BeginGetContext(AddressOf Serve, Nothing)
        Dim strStub As String = Path.Combine(Application.StartupPath, "..", "..", "..", "..", "stubs", "update", "ORCA_DrugInfo_Edit.html")
        ' Only this exact path gets the stub file; every other path gets a generated Shift_JIS
        ' page with the program's version.
        Dim body() As Byte = If(ctx.Request.Url.AbsolutePath = "/update/ORCA_DrugInfo_Edit.html", File.ReadAllBytes(strStub),
                                ShiftJis().GetBytes("<html><body><p>Ver-" & GetType(frmMain).Assembly.GetName.Version.ToString & " は最新版です</p></body></html>"))
        ctx.Response.OutputStream.Write(body, 0, body.Length)
        ctx.Response.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the listener completes the pending wait, which Serve ends at its catch.
        lsn.Close()
    End Sub

End Class
