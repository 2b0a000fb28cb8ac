Imports System.Text
Imports System.Threading
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test body on its own STA thread, so each test gets fresh default form instances, and
''' drives the program's forms as a user would.
''' </summary>
Friend Module Ui

    Friend Sub Run(ByVal body As Action)
        Dim err As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    err = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(60000) Then Throw New TimeoutException("test body did not finish")
        If err IsNot Nothing Then Throw New Exception(err.ToString, err)
    End Sub

    ''' <summary>Writes the stand-in database's settings into the program's INI.</summary>
    Friend Sub StoreOrcaSettings()
        Dim strIni As String = Get_IniFileName()
        WritePrivateProfileString("ORCA", "IPAddress", "127.0.0.1", strIni)
        WritePrivateProfileString("ORCA", "Port", "5432", strIni)
        WritePrivateProfileString("ORCA", "DBName", "orca", strIni)
        WritePrivateProfileString("ORCA", "User", "orca", strIni)
        WritePrivateProfileString("ORCA", "Password", Db.Password, strIni)
    End Sub

    ''' <summary>
    ''' Starts the main window as the program does, answering the trial dialog with 試用 and then
    ''' the given dialogs in turn.
    ''' </summary>
    Friend Function StartMain(ByVal answers As Answerer) As frmMain
        Dim f As frmMain = ORCA_DrugInfo_Edit.My.MyProject.Forms.frmMain
        answers.Prepend(Sub(d) DirectCast(d, frmKaniPass).cmdSiyou.PerformClick())
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Friend Sub CloseMain(ByVal f As frmMain)
        f.Close()
        f.Dispose()
        If NpgsqlConn IsNot Nothing Then NpgsqlConn.Close()
    End Sub

    Friend Function IniValue(ByVal strSection As String, ByVal strKey As String) As String
        Dim sb As New StringBuilder(256)
        GetPrivateProfileString(strSection, strKey, "", sb, 256, Get_IniFileName())
        Return sb.ToString
    End Function

    ''' <summary>Leaves the INI as at a first start: no [ORCA] section.</summary>
    Friend Sub RemoveOrcaSettings()
        Dim blnSkip As Boolean = False
        Dim lst As New List(Of String)
        If Not File.Exists(Get_IniFileName()) Then Exit Sub
        For Each strLine As String In File.ReadAllLines(Get_IniFileName())
            If strLine.StartsWith("[") Then blnSkip = (strLine = "[ORCA]")
            If Not blnSkip Then lst.Add(strLine)
        Next
        File.WriteAllLines(Get_IniFileName(), lst)
    End Sub

    ''' <summary>Reads a CSV file the program wrote (Shift_JIS) into its records.</summary>
    Friend Function ReadCsv(ByVal strPath As String) As List(Of String())
        Dim lst As New List(Of String())
        Using p As New FileIO.TextFieldParser(strPath, ShiftJis())
            p.SetDelimiters(",")
            p.HasFieldsEnclosedInQuotes = True
            p.TrimWhiteSpace = False
            Do While Not p.EndOfData
                lst.Add(p.ReadFields())
            Loop
        End Using
        Return lst
    End Function

    Friend Function TempPath(ByVal strName As String) As String
        Dim strDir As String = Path.Combine(Path.GetTempPath, "orca_druginfo_tests")
        Directory.CreateDirectory(strDir)
        Return Path.Combine(strDir, strName)
    End Function

    Friend Function Cell(ByVal grid As DataGridView, ByVal intRow As Integer, ByVal intCol As Integer) As String
        Return grid.Rows(intRow).Cells(intCol).Value.ToString
    End Function

    Friend Function Column(ByVal grid As DataGridView, ByVal intCol As Integer) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(intCol).Value.ToString).ToArray
    End Function

    Friend Function FindAll(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim lst As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then lst.Add(DirectCast(c, T))
            lst.AddRange(FindAll(Of T)(c))
        Next
        Return lst
    End Function

    ''' <summary>Answers a file dialog with a full path, as if typed into its name box.</summary>
    Friend Sub ChooseFile(ByVal d As Form, ByVal strPath As String)
        FindAll(Of ComboBox)(d).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = strPath
        FindAll(Of Button)(d).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
    End Sub

    ''' <summary>Answers a message box.</summary>
    Friend Sub Reply(ByVal d As Form, ByVal result As DialogResult)
        d.DialogResult = result
    End Sub

    ''' <summary>Opens the program's connection from the INI, as frmMain_Load does.</summary>
    Friend Sub OpenProgramConnection()
        StoreOrcaSettings()
        Get_Sys_ORCA2()
        NpgsqlConn = New Npgsql.NpgsqlConnection(Create_Connection_Npgsql2())
        NpgsqlConn.Open()
    End Sub

    ''' <summary>A JPEG file of random pixels, too large for the program once re-encoded.</summary>
    Friend Function NoiseJpeg(ByVal strName As String) As String
        Dim strPath As String = TempPath(strName)
        Using bmp As New Bitmap(1200, 1200, Imaging.PixelFormat.Format24bppRgb)
            Dim data As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, 1200, 1200), Imaging.ImageLockMode.WriteOnly, bmp.PixelFormat)
            Dim bytes(data.Stride * 1200 - 1) As Byte
            Dim rnd As New Random(1)
            rnd.NextBytes(bytes)
            Runtime.InteropServices.Marshal.Copy(bytes, 0, data.Scan0, bytes.Length)
            bmp.UnlockBits(data)
            bmp.Save(strPath, Imaging.ImageFormat.Jpeg)
        End Using
        Return strPath
    End Function

    Friend Function ShiftJis() As Encoding
        Return Encoding.GetEncoding(932)
    End Function

End Module

''' <summary>
''' Answers the modal dialogs that open while it lives, one step per dialog, in order. The caption
''' of every dialog is recorded; a dialog with no step left is closed and reported.
''' </summary>
Friend Class Answerer
    Implements IDisposable

    Private ReadOnly tmr As New Windows.Forms.Timer With {.Interval = 50}
    Private ReadOnly steps As New List(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private failure As Exception
    Friend ReadOnly Captions As New List(Of String)

    Friend Sub New(ByVal ParamArray actions() As Action(Of Form))
        steps.AddRange(actions)
        AddHandler tmr.Tick, AddressOf Tick
        tmr.Start()
    End Sub

    Friend Sub Prepend(ByVal action As Action(Of Form))
        steps.Insert(0, action)
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim d As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso Not seen.Contains(f))
        If d Is Nothing Then Exit Sub
        seen.Add(d)
        Captions.Add(d.Text)
        Dim act As Action(Of Form) = Nothing
        If steps.Count > 0 Then
            act = steps(0)
            steps.RemoveAt(0)
        End If
        ' Run outside the tick, so the timer answers the dialogs that the step opens in turn.
        d.BeginInvoke(New MethodInvoker(Sub() RunStep(d, act)))
    End Sub

    Private Sub RunStep(ByVal d As Form, ByVal act As Action(Of Form))
        Try
            If act Is Nothing Then Throw New InvalidOperationException("unexpected dialog: " & d.Text)
            act(d)
        Catch ex As Exception
            If failure Is Nothing Then failure = ex
            d.DialogResult = DialogResult.Cancel
            d.Close()
        End Try
    End Sub

    ''' <summary>Throws what went wrong in a step, or when a step was never used.</summary>
    Friend Sub Check()
        If failure IsNot Nothing Then Throw New Exception("dialog step failed: " & failure.ToString, failure)
        If steps.Count > 0 Then Throw New InvalidOperationException(steps.Count & " dialog step(s) never ran; dialogs: " & String.Join(" / ", Captions))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Stop()
        tmr.Dispose()
    End Sub

End Class

''' <summary>Reads and prepares the stand-in database with parameterised SQL.</summary>
Friend Module Db

    Friend ReadOnly Property Password As String
        Get
            Return If(Environment.GetEnvironmentVariable("ORCA_DB_PASSWORD"), "orca")
        End Get
    End Property

    ''' <summary>Runs strSQL with @p0, @p1 ... bound to values; the first column of the first row.</summary>
    Friend Function Value(ByVal strSQL As String, ByVal ParamArray values() As Object) As String
        Using cn As New NpgsqlConnection("Host=127.0.0.1;Port=5432;Database=orca;Username=orca;Password=" & Password), cmd As New NpgsqlCommand(strSQL, cn)
            cn.Open()
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Dim obj As Object = cmd.ExecuteScalar()
            Return If(obj Is Nothing OrElse IsDBNull(obj), Nothing, obj.ToString)
        End Using
    End Function

    ''' <summary>
    ''' A current test drug, removed first when a former run left it. Text and picture rows are
    ''' added when effect or picture is given.
    ''' </summary>
    Friend Sub AddDrug(ByVal strCode As String, ByVal strName As String, Optional ByVal strEffect As String = Nothing, Optional ByVal strImage64 As String = Nothing)
        RemoveDrug(strCode)
        Value("INSERT INTO tbl_tensu (hospnum, srycd, name, kananame, taniname, yukoedymd) VALUES (1, @p0, @p1, @p2, '錠', '99999999')", strCode, strName, "テスト" & strName)
        If strEffect IsNot Nothing Then Value("INSERT INTO tbl_yakujyo (hospnum, teknum, srycd, effect, color, shape, mark, caution, photo) VALUES (1, 1, @p0, @p1, '白色', '円形', 'T1', '', '')", strCode, strEffect)
        If strImage64 IsNot Nothing Then Value("INSERT INTO tbl_med_image (hospnum, srycd, imagekbn, imagedata) VALUES (1, @p0, '1', @p1)", strCode, strImage64)
    End Sub

    Friend Sub RemoveDrug(ByVal strCode As String)
        For Each strTable As String In {"tbl_med_image", "tbl_yakujyo", "tbl_tensu"}
            Value("DELETE FROM " & strTable & " WHERE srycd = @p0", strCode)
        Next
    End Sub

    ''' <summary>Base64 of a small JPEG of one colour.</summary>
    Friend Function SmallJpeg64(ByVal col As Color) As String
        Using bmp As New Bitmap(8, 8), ms As New MemoryStream
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(col)
            End Using
            bmp.Save(ms, Imaging.ImageFormat.Jpeg)
            Return Convert.ToBase64String(ms.ToArray)
        End Using
    End Function

End Module
