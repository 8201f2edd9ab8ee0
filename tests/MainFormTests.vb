<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What a user does in the program, through frmMain as the program starts it, behind the trial dialog.</summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' PostgreSQL port of the test database, taken from ORCA_PGPORT when set and otherwise 5439; it
    ''' is used both in the settings file and in Db.
    ''' </summary>
    Private ReadOnly strPort As String = If(Environment.GetEnvironmentVariable("ORCA_PGPORT"), "5439")
    ''' <summary>
    ''' Path of the settings file, which is deleted at the start of each test.
    ''' </summary>
    Private ReadOnly strIni As String = Get_AppPath2() + "/" + Get_AppExeName2() + ".ini"
    Private ReadOnly watcher As DialogWatcher
    Private frm As frmMain

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a fresh settings file
    ''' that holds only the [ORCA] keys, and from a database trimmed back to its fixed rows.
    ''' </summary>
    Public Sub New()
        File.Delete(strIni)
        Put_IniString("ORCA", "IPAddress", "127.0.0.1")
        Put_IniString("ORCA", "Port", strPort)
        Put_IniString("ORCA", "DBName", "orca")
        Put_IniString("ORCA", "User", "orca")
        Put_IniString("ORCA", "Password", "orca")
        ' Removes what earlier tests saved: 620000004 is the only row kept with data, and
        ' 620000010 is the drug that Search_ConditionsNarrowTheList inserts.
        Db("DELETE FROM tbl_tensuplus2 WHERE srycd <> '620000004'")
        Db("DELETE FROM tbl_tensu WHERE srycd = '620000010'")
        ' The watcher's default handler answers the trial dialog with cmdTrial, so frmMain can
        ' start.
        watcher = New DialogWatcher()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing Then frm.Dispose()
        watcher.Dispose()
    End Sub

    ''' <summary>
    ''' Opens its own connection on every call, separate from the program's, and returns the first
    ''' column of the first row, for example a Long for count(*).
    ''' </summary>
    Private Function Db(strSql As String) As Object
        Using conn As New Npgsql.NpgsqlConnection("Host=127.0.0.1;Port=" + strPort + ";Database=orca;Username=orca;Password=orca")
            conn.Open()
            Using cmd As New Npgsql.NpgsqlCommand(strSql, conn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Show runs frmMain's Load, where the trial dialog and any first-start dialogs appear. The
    ''' watcher answers them, and by the time Show returns their captions are in watcher.Captions.
    ''' </summary>
    Private Function StartMain() As frmMain
        frm = New frmMain()
        frm.Show()
        Return frm
    End Function

    Private Function Codes() As String
        ' Sorting first means the comparison does not depend on grid order; an empty grid gives
        ' "".
        Return String.Join(" ", frm.dgvData.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).OrderBy(Function(s) s))
    End Function

    Private Function RowOf(strCode As String) As DataGridViewRow
        Return frm.dgvData.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = strCode)
    End Function

    <Fact>
    Public Sub Start_InTrial_FillsListsAndManual()
        ' The settings file was deleted, so the trial starts today and FirstDate is written as
        ' today's yyyyMMdd.
        StartMain()
        Assert.Equal("試用・登録", watcher.Captions(0))
        Assert.EndsWith(" - 試用中", frm.Text)
        Assert.Equal(Date.Today.ToString("yyyyMMdd"), Get_IniString("Trial", "FirstDate"))
        Assert.Equal(10, frm.dgvData.Columns.Count)
        Assert.Contains("2171-冠血管拡張剤", frm.cmbSYakko.Items.Cast(Of String))
        Assert.Contains("2171022F1-【般】アムロジピン錠５ｍｇ", frm.cmbGenericName.Items.Cast(Of String))
        Assert.True(frm.mnuHelpManual.Enabled)
    End Sub

    <Fact>
    Public Sub Trial_Password_IsRefused()
        ' Enters a password and presses cmdRegister, checks that the refusal left intUserComplet
        ' at -1, then falls back to cmdTrial, which sets it to 0.
        watcher.Handlers("frmKaniPass") = Sub(f)
                                               f.Controls.Find("txtPassword", True)(0).Text = "ZU-1234-5678"
                                               DialogWatcher.Click(f, "cmdRegister")
                                               Assert.Equal(-1, intUserComplet)
                                               DialogWatcher.Click(f, "cmdTrial")
                                           End Sub
        StartMain()
        ' The refusal message box counts as the second dialog, and the watcher closes it.
        Assert.Equal({"試用・登録", "登録エラー"}, watcher.Captions)
        Assert.Equal(0, intUserComplet)
    End Sub

    <Fact>
    Public Sub Trial_Over_ProgramEnds()
        ' The program was first started 8 days ago, and with the 7-day trial the message names, 7
        ' - 8 = -1 days remain, so the trial is over.
        Put_IniString("Trial", "FirstDate", Date.Today.AddDays(-8).ToString("yyyyMMdd"))
        ' The program runs in its own mono process, so the test can check that it exits with code
        ' 0 after 終了.
        Dim psi As New ProcessStartInfo("mono", """" + Get_AppPath2() + "/ORCADrugMasterMente.exe""") With {.UseShellExecute = False}
        Using p As Process = Process.Start(psi)
            ' wait for the dialog, read what it says, then press its 終了 button
            Dim strTree As String = ""
            ' Polls the X window tree up to 100 times, 200 ms apart (about 20 seconds), until a
            ' window titled 試用・登録 appears; the same output is then searched for the message text.
            For intI As Integer = 1 To 100
                strTree = Shell("xwininfo -root -tree")
                If strTree.Contains("""試用・登録""") Then Exit For
                Threading.Thread.Sleep(200)
            Next
            Assert.Contains("試用期間（7日）は終了しました。", strTree)
            ' Finds the dialog's top window id, then the child window of the 終了(&X) button inside
            ' it, and clicks 10 pixels into that window with xdotool.
            Shell("top=$(xwininfo -root -tree | grep -F '""試用・登録""' | awk '{print $1}'); " +
                  "xdotool mousemove --window $(xwininfo -tree -id $top | grep -F '""終了(&X)""' | awk '{print $1}') 10 10 click 1")
            Assert.True(p.WaitForExit(20000))
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    Private Shared Function Shell(strCommand As String) As String
        ' Feeds the command to bash on stdin and closes stdin so bash runs it and exits. Stdout is
        ' read to the end before waiting, so a large output cannot block the child process.
        Dim psi As New ProcessStartInfo("bash") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            p.StandardInput.Write(strCommand)
            p.StandardInput.Close()
            Dim strOut As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return strOut
        End Using
    End Function

    <Fact>
    Public Sub Search_ConditionsNarrowTheList()
        StartMain()
        frm.cmdSearch.PerformClick()
        ' With no conditions, all seven drugs are found.
        Assert.Equal("620000001 620000002 620000003 620000004 620000005 620000006 620000007", Codes())
        Assert.Equal("結果  7件", frm.GroupBox2.Text)
        ' Only 620000004 has saved data, so it is the row marked ◎ in column 5.
        Assert.Equal("◎", RowOf("620000004").Cells(5).Value)
        ' The drug is inserted straight into tbl_tensu after startup; the last condition shows
        ' that a code search finds it without a restart.
        Db("INSERT INTO tbl_tensu VALUES ('620000010', '院内製剤散「見本」', 'ｲﾝﾅｲｾｲｻﾞｲｻﾝ', 1.00, 'ｇ', 0, 1, '', '99999999')")

        Dim conditions As (Setup As Action, Expected As String)() = {
            (Sub() frm.txtSCode.Text = "620000003", "620000003"),
            (Sub() frm.cmbSDrugKubun.Text = "4-注射薬", "620000005"),
            (Sub() frm.cmbSMadoku.Text = "5-向精神薬", "620000004"),
            (Sub() frm.cmbSYakko.Text = "217-血管拡張剤", "620000001 620000002"),
            (Sub() frm.cmbSYakko.Text = "2113-ジギタリス製剤", "620000007"),
            (Sub() frm.txtSName.Text = "ロキソ", "620000003 620000006"),
            (Sub() frm.txtSName.Text = "プロフェン", ""),
            (Sub()
                                                ' プロフェン finds nothing with optKubun1 but finds
                                                ' 620000003 and 620000006 with optKubun2, so the
                                                ' option changes how the name text is matched.
                                                frm.txtSName.Text = "プロフェン"
                                                frm.optKubun2.Checked = True
                                            End Sub, "620000003 620000006"),
            (Sub()
                                                ' A range of 20 to 40 days matches only 620000004,
                                                ' whose saved 日数 is 30.
                                                frm.txtSNissu1.Text = "20"
                                                frm.txtSNissu2.Text = "40"
                                            End Sub, "620000004"),
            (Sub() frm.cmbGenericName.Text = "2171022F1-【般】アムロジピン錠５ｍｇ", "620000001"),
            (Sub() frm.txtSCode.Text = "620000010", "620000010")}
        For Each c In conditions
            ' Before each case, every text box and combo box in GroupBox1 is emptied and optKubun1
            ' is reset, so each case tests one condition alone.
            For Each ctl As Control In frm.GroupBox1.Controls
                If TypeOf ctl Is TextBox OrElse TypeOf ctl Is ComboBox Then ctl.Text = ""
            Next
            frm.optKubun1.Checked = True
            c.Setup.Invoke()
            frm.cmdSearch.PerformClick()
            Assert.Equal(c.Expected, Codes())
        Next
        Assert.DoesNotContain("エラー発生", watcher.Captions)
    End Sub

    <Fact>
    Public Sub PickRow_FillsOrClearsTheEditArea()
        StartMain()
        frm.cmdSearch.PerformClick()
        ' Moving the current cell fills the edit area from that row, and the saved date 20991231
        ' shows as 2099/12/31.
        frm.dgvData.CurrentCell = RowOf("620000004").Cells(0)
        Assert.Equal("620000004", frm.lbCode.Text)
        Assert.Equal("トリアゾラム錠０．２５ｍｇ「見本」", frm.lbName.Text)
        Assert.Equal("30", frm.txtChokiNissu.Text)
        Assert.Equal("2099/12/31", frm.txtChokiDay.Text)
        Assert.Equal("1-エラー", frm.cmbChokiErr.Text)

        frm.dgvData.CurrentCell = RowOf("620000005").Cells(0)
        Assert.Equal("620000005", frm.lbCode.Text)
        Assert.Equal("", frm.txtChokiNissu.Text)
        Assert.Equal("", frm.txtChokiDay.Text)
        Assert.Equal("", frm.cmbChokiErr.Text)
    End Sub

    <Fact>
    Public Sub Next_MovesOnAndKeepsValuesWhenAsked()
        StartMain()
        frm.cmdSearch.PerformClick()
        frm.dgvData.CurrentCell = frm.dgvData.Rows(0).Cells(0)
        frm.txtChokiNissu.Text = "90"
        ' With chkValueSave on, cmdSkip moves to the next row and keeps the typed 90; with it off,
        ' the next move clears the field.
        frm.chkValueSave.Checked = True
        frm.cmdSkip.PerformClick()
        Assert.Equal(1, frm.dgvData.CurrentCellAddress.Y)
        Assert.Equal(CStr(frm.dgvData.Rows(1).Cells(0).Value), frm.lbCode.Text)
        Assert.Equal("90", frm.txtChokiNissu.Text)

        frm.chkValueSave.Checked = False
        frm.cmdSkip.PerformClick()
        Assert.Equal(2, frm.dgvData.CurrentCellAddress.Y)
        Assert.Equal("", frm.txtChokiNissu.Text)
    End Sub

    <Fact>
    Public Sub Save_InsertsUpdatesAndDeletes()
        StartMain()
        frm.txtSCode.Text = "620000003"
        frm.cmdSearch.PerformClick()
        ' 620000003 has no saved row, so this save inserts one. opid records ormaster, and the
        ' row's grid columns 5 to 8 show the saved values.
        frm.txtChokiNissu.Text = "14"
        frm.txtChokiDay.Value = New Date(2027, 3, 31)
        frm.cmbChokiErr.Text = "9-警告"
        frm.cmdSave.PerformClick()
        Assert.Equal("14|20270331|9|ormaster", Db("SELECT chokinissu || '|' || chokikigen || '|' || chokierr || '|' || opid FROM tbl_tensuplus2 WHERE srycd = '620000003'"))
        Assert.Equal({"◎", "14", "20270331", "9-警告"}, frm.dgvData.Rows(0).Cells.Cast(Of DataGridViewCell).Skip(5).Take(4).Select(Function(c) CStr(c.Value)))

        ' a row with data: update, then the trial stops the run
        frm.cmdSearch.PerformClick()
        frm.txtChokiNissu.Text = "28"
        ' Saving a row that already has data updates it. A message captioned 試用制限 follows, and
        ' cmdSave ends up disabled.
        frm.cmdSave.PerformClick()
        Assert.Equal(28D, Db("SELECT chokinissu FROM tbl_tensuplus2 WHERE srycd = '620000003'"))
        Assert.Equal("試用制限", watcher.Captions.Last())
        Assert.False(frm.cmdSave.Enabled)

        ' 日数 emptied: delete
        frm.cmdSearch.PerformClick()
        ' An empty 日数 on a row that has data deletes the row and clears the grid's 長期投与 cell.
        frm.txtChokiNissu.Text = ""
        frm.cmdSave.PerformClick()
        Assert.Equal(0L, Db("SELECT count(*) FROM tbl_tensuplus2 WHERE srycd = '620000003'"))
        Assert.Equal("", frm.dgvData.Rows(0).Cells(6).Value)
    End Sub

    <Fact>
    Public Sub Save_RefusesEmptyOrNonNumericInput()
        StartMain()
        frm.txtSCode.Text = "620000003"
        frm.cmdSearch.PerformClick()
        ' On a row without data, an empty 日数 and a non-numeric one are each refused with 保存エラー,
        ' and nothing is written. Skip(1) passes over the trial dialog's caption.
        frm.cmdSave.PerformClick()
        frm.txtChokiNissu.Text = "abc"
        frm.cmdSave.PerformClick()
        Assert.Equal({"保存エラー", "保存エラー"}, watcher.Captions.Skip(1))
        Assert.Equal(0L, Db("SELECT count(*) FROM tbl_tensuplus2 WHERE srycd = '620000003'"))
    End Sub

    <Fact>
    Public Sub OrcaSettings_DialogSavesWhatGetSysOrca2Reads()
        StartMain()
        watcher.Handlers("frmORCASetting2_2") = Sub(f)
                                                     ' The dialog shows the port written by the
                                                     ' constructor, and OK saves the new address.
                                                     Assert.Equal(strPort, f.Controls.Find("txtPort", True)(0).Text)
                                                     f.Controls.Find("txtIPAddress", True)(0).Text = "localhost"
                                                     DialogWatcher.Click(f, "cmdOK")
                                                 End Sub
        frm.mnuToolORCA.PerformClick()
        ' Blanking the field first proves that Get_Sys_ORCA2 reads localhost back from the file.
        strORCAIPAddress = ""
        Get_Sys_ORCA2()
        Assert.Equal("localhost", strORCAIPAddress)
        Assert.Equal(strPort, strORCAPort)

        watcher.Handlers("frmORCASetting2_2") = Sub(f)
                                                     ' Cancel must leave the file unchanged even though a
                                                     ' text box was edited.
                                                     f.Controls.Find("txtIPAddress", True)(0).Text = "changed"
                                                     DialogWatcher.Click(f, "cmdCancel")
                                                 End Sub
        frm.mnuToolORCA.PerformClick()
        Get_Sys_ORCA2()
        Assert.Equal("localhost", strORCAIPAddress)
    End Sub

    <Fact>
    Public Sub FirstStart_AsksForSettingsAndConnects()
        ' Without a settings file, the program asks for settings on start: 初回起動 and ORCA設定 follow
        ' the trial dialog. The seven search results show that the values typed there were used to
        ' connect.
        File.Delete(strIni)
        watcher.Handlers("frmORCASetting2_2") = Sub(f)
                                                     For Each kv In {"txtIPAddress=127.0.0.1", "txtPort=" + strPort, "txtDBName=orca", "txtUser=orca", "txtPassword=orca"}
                                                         f.Controls.Find(kv.Split("="c)(0), True)(0).Text = kv.Split("="c)(1)
                                                     Next
                                                     DialogWatcher.Click(f, "cmdOK")
                                                 End Sub
        StartMain()
        Assert.Equal({"試用・登録", "初回起動", "ORCA設定"}, watcher.Captions)
        frm.cmdSearch.PerformClick()
        Assert.Equal(7, frm.dgvData.Rows.Count)
        Assert.Equal("127.0.0.1", Get_IniString("ORCA", "IPAddress"))
    End Sub

    <Fact>
    Public Sub Csv_WritesGridAsShiftJis()
        StartMain()
        frm.cmdSearch.PerformClick()
        Dim strPath As String = Path.GetTempFileName()
        Assert.Equal(0, DGV2CSV(frm.dgvData, strPath))
        Dim strLines As String() = File.ReadAllLines(strPath, Encoding.GetEncoding("Shift_JIS"))
        ' Seven rows plus the header line make 8 lines, and the date column holds yyyyMMdd as
        ' stored, not the slashed form shown in the edit area.
        Assert.Equal(8, strLines.Length)
        Assert.Equal("コード,薬品名,薬価,区分,麻毒,データ,長期投与,長期投与期限,長期エラー,薬効", strLines(0))
        Assert.Contains("620000004,トリアゾラム錠０．２５ｍｇ「見本」,8.50,1-内服薬,5-向精神薬,◎,30,20991231,1-エラー,1124-ベンゾジアゼピン系製剤", strLines)
        ' A path in a missing folder makes the write throw, which DGV2CSV turns into a non-zero
        ' return.
        Assert.NotEqual(0, DGV2CSV(frm.dgvData, "/nonexistent/dir/out.csv"))
    End Sub

    <Fact>
    Public Sub VersionUp_ComparesThePageWithThisVersion()
        Dim strPage As String = Path.GetTempFileName()
        ' Binding to port 0 gets a free port from the system, which is released at once so the
        ' update server can bind it.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim intPort As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Dim thServer As New Threading.Thread(Sub() UpdateServer.Serve(intPort, strPage)) With {.IsBackground = True}
        thServer.Start()
        ' WebClient uses this default proxy, so the request to strUpdateURL reaches the local
        ' server wherever the URL points.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://localhost:" + intPort.ToString())

        StartMain()
        ' The server reads the page file on each request, so rewriting it changes the next answer.
        ' 9.0.0 is newer than this assembly's version and gives 1, while 1.0.0 is not and gives 0.
        File.WriteAllText(strPage, "<p>最新バージョン：9.0.0</p>")
        ' The menu item shows its result in a message box captioned バージョンアップ確認, which the watcher
        ' closes.
        frm.mnuHelpVerup.PerformClick()
        Assert.Equal("バージョンアップ確認", watcher.Captions.Last())
        Assert.Equal(1, Auto_Update())
        File.WriteAllText(strPage, "<p>最新バージョン：1.0.0</p>")
        Assert.Equal(0, Auto_Update())
    End Sub

End Class
