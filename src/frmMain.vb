Option Strict On
Option Explicit On
Imports Npgsql
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Text
Imports System.Globalization

Public Class frmMain

#Region "メンバー"
    ''' <summary>
    ''' Flag shared by the search, skip and selection handlers: it is set to 1 while code moves or
    ''' rebuilds the grid itself, so dgvData_SelectionChanged exits early instead of reloading the
    ''' edit fields part-way through; it is put back to 0 afterwards.
    ''' </summary>
    Private intWSearch As Integer = 0  '検索時の居たら関数を抜ける

#End Region

    Private Sub cmdEnd_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnd.Click
        '終了ボタンクリック
        Me.Close()
    End Sub

    Private Sub cmdOut_Click(sender As System.Object, e As System.EventArgs) Handles cmdOut.Click
        'CSV出力

        Dim rtn As Integer
        Dim strOut As String
        Dim strFilter As String = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"

        ' With an empty grid there is nothing to export, so the save dialog is never shown.
        If dgvData.Rows.Count = 0 Then
            Exit Sub
        End If
        ' Multi-select is switched on for the export and switched back off once DGV2CSV returns;
        ' DGV2CSV returning 0 is treated as success and any other value as an error.
        dgvData.MultiSelect = True

        ' The suggested file name carries today's date as yyyyMMdd. An empty string back from
        ' Save_FileName is taken as a cancelled dialog, and nothing is written.
        strOut = Save_FileName("薬品マスタ 投与チェック" + Date.Today.ToString("yyyyMMdd") + ".csv", Get_AppPath2(), strFilter, "保存するファイル名")
        If strOut.Length > 0 Then
            rtn = DGV2CSV(dgvData, strOut)
            dgvData.MultiSelect = False
            If rtn = 0 Then
                MessageBox.Show(strOut + "で保存しました。", "CSV出力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("エラーが発生しました。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        '保存
        Dim strError As String = ""
        ' The column list is split over three strings that are joined in order. Its order must
        ' match the Values list built further down one for one, so a column added here needs a
        ' value at the same position there.
        Dim strInto1, strInto2, strInto3 As String
        Dim strSql As String = ""
        Dim strIntoData As String
        Dim strWhere As String = ""
        Dim strDataChoki As String
        Dim strDataErr As String
        Dim strDtPut As String
        Dim strDtPutORCA As String
        Dim strTimePutORCA As String
        Dim strItem As String

        Dim rtn As Integer
        Dim rtnDelFlg As Integer
        Dim intRow As Integer
        Dim decChokiNissu As Decimal = 0
        Dim strCodeValue As String

        strInto1 = "srycd,chokinissu,chokikigen,chokierr,touyokgnage1,touyojgnage1,touyoryo11,touyoryo21,touyokgnage2,touyojgnage2,touyoryo12,touyoryo22,touyokgnage3,touyojgnage3,touyoryo13,touyoryo23," &
                   "touyokgnage4,touyojgnage4,touyoryo14,touyoryo24,"

        strInto2 = "touyokgnage5,touyojgnage5,touyoryo15,touyoryo25,touyokgnage6,touyojgnage6,touyoryo16,touyoryo26,touyokgnage7,touyojgnage7,touyoryo17,touyoryo27,touyokgnage8,touyojgnage8,touyoryo18,touyoryo28," _
                 + " touyokgnage9, touyojgnage9, touyoryo19,"

        strInto3 = "touyoryo29,touyokgnage10,touyojgnage10,touyoryo110,touyoryo210,touyoerr,naifukukbn,termid,opid,creymd,upymd,uphms,hospnum,tukijgnkaisu,tukijgntouyoryo"

        strIntoData = ""
        strDtPut = ""
        strDataErr = ""

        ' Fills the ten groups of four touyo columns (touyokgnage1 through touyoryo210) with
        ' defaults: two '00' strings and two zeros per group, 40 values in all.
        strDataChoki = "'00','00',0,0,'00','00',0,0,'00','00',0,0,'00','00',0,0,'00','00',0,0,'00','00',0,0,'00','00',0,0,'00','00',0,0,'00','00',0,0,'00','00',0,0"

        strDtPutORCA = ""
        strTimePutORCA = ""

        rtnDelFlg = 0

        If dgvData.Rows.Count = 0 Then
            Exit Sub
        End If
        ' lbCode holds the drug code of the selected row. It is filled by selection, skip and
        ' search, and it is the key of every write.
        If lbCode.Text.Length = 0 Then
            Exit Sub
        End If
        ' The row being saved is the grid's current row. Cell 5 holds "◎" when tbl_tensuplus2
        ' already has a row for this code, and that choice picks UPDATE/DELETE or INSERT below.
        intRow = dgvData.CurrentCellAddress.Y

        strItem = CStr(dgvData.Rows(intRow).Cells(5).Value)


        ' Refuses to save only when every input is blank and the row has no existing data. A date
        ' text of one character or less counts as blank here.
        If (txtChokiNissu.Text.Length = 0 AndAlso
            txtChokiDay.Text.Length <= 1 AndAlso
            cmbChokiErr.Text.Length = 0 AndAlso
            strItem = "") Then

            MessageBox.Show("データを指定して下さい。", "保存エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Days may be left blank, but any text that is given must parse as a Decimal;
        ' decChokiNissu keeps that parsed value for both SQL branches.
        If txtChokiNissu.Text.Trim().Length > 0 AndAlso Not Decimal.TryParse(txtChokiNissu.Text.Trim(), decChokiNissu) Then
            MessageBox.Show("データを指定して下さい。", "保存エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Single quotes in the code are doubled so they stay inside the SQL string literal of the
        ' WHERE clause or Values list.
        strCodeValue = lbCode.Text.Replace("'", "''")

        If strItem = "◎" Then
            'update

            strWhere = " WHERE srycd='" + strCodeValue + "'"
            ' For a row that already exists, blank days or days of "0" delete the whole
            ' tbl_tensuplus2 row for this code rather than storing zero; rtnDelFlg records which
            ' branch ran, for the grid refresh below.
            If txtChokiNissu.Text.Length = 0 OrElse txtChokiNissu.Text.Trim() = "0" Then
                strSql = "DELETE FROM tbl_tensuplus2"
                rtnDelFlg = 1
            Else
                ' InvariantCulture keeps the decimal separator a period whatever the PC's locale
                ' is. For example, 14.5 is written as 14.5 and never as 14,5.
                strSql = "UPDATE tbl_tensuplus2 SET chokinissu=" + decChokiNissu.ToString(CultureInfo.InvariantCulture)

                If txtChokiDay.Text.Length < 1 Then
                    ' A blank date is stored as eight spaces, the width of a yyyyMMdd value,
                    ' rather than as an empty string.
                    strSql = strSql + ",chokikigen='        '"
                Else
                    ' Slashes are removed so that a yyyy/MM/dd text is stored as yyyyMMdd.
                    strSql = strSql + ",chokikigen='" + txtChokiDay.Text.Replace("/", "").Replace("'", "''") + "'"
                End If

                If cmbChokiErr.Text.Length = 0 Then
                    strError = "0"
                Else
                    ' Only the leading code character of the combo text is stored. For example,
                    ' "9-警告" stores chokierr=9 and "1-エラー" stores 1.
                    strError = cmbChokiErr.Text.Substring(0, 1)
                End If
                strSql = strSql + ",chokierr=" + strError
                rtnDelFlg = 0
            End If

            ' The WHERE clause is appended after the branch, so DELETE and UPDATE both touch only
            ' this srycd. A return of -1 means failure, and the grid is then left unchanged.
            rtn = Execute_QueryNpgSQL(strSql + strWhere, 0)
            If rtn = -1 Then
                MessageBox.Show("更新エラー：" + NpgsqlErrorMsg, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The grid row is updated in place from the inputs, so the screen matches the database
            ' without running a new search.
            With dgvData
                If rtnDelFlg = 1 Then
                    .Rows(intRow).Cells(6).Value = ""
                    .Rows(intRow).Cells(7).Value = ""
                    .Rows(intRow).Cells(8).Value = ""
                Else
                    .Rows(intRow).Cells(6).Value = txtChokiNissu.Text
                    .Rows(intRow).Cells(7).Value = txtChokiDay.Text.Replace("/", "")
                    .Rows(intRow).Cells(8).Value = cmbChokiErr.Text
                End If
            End With

            '次の行を求める　基本的に常に０なので最後に呼び出すようにする。
            If intUserComplet = 0 Then
                MessageBox.Show("試用中は、連続処理はできません。", "試用制限", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cmdSave.Enabled = False
            Else
                cmdSkip.PerformClick()
            End If
        Else
            'insert
            strSql = "INSERT INTO tbl_tensuplus2(" _
                   + strInto1 + strInto2 + strInto3 + ")"


            ' A blank days field inserts 0.
            If txtChokiNissu.Text.Trim().Length > 0 Then
                strIntoData = decChokiNissu.ToString(CultureInfo.InvariantCulture)
            Else
                strIntoData = "0"
            End If


            If txtChokiDay.Text.Length = 0 Then
                strDtPut = "'        '"
            Else
                strDtPut = "'" + txtChokiDay.Text.Replace("/", "").Replace("'", "''") + "'"
            End If

            If cmbChokiErr.Text.Length > 0 Then
                strDataErr = cmbChokiErr.Text.Substring(0, 1)
            Else
                strDataErr = "0"
            End If

            ' One timestamp in yyyyMMddHHmmss form gives both values: the first 8 characters
            ' (yyyyMMdd) serve as creymd and upymd, and the last 6 (HHmmss) as uphms.
            strError = DateTime.Now.ToString("yyyyMMddHHmmss")

            strDtPutORCA = strError.Substring(0, 8)
            strTimePutORCA = strError.Substring(8, 6)

            ' After the four entered values and the 40 defaults come the ten trailing columns from
            ' touyoerr to tukijgntouyoryo in column-list order: 0, 0, '', 'ormaster', the date
            ' twice, the time, hospnum 1 and two zeros.
            strWhere = " Values ('" + strCodeValue + "'," _
                     + strIntoData + "," _
                     + strDtPut + "," _
                     + strDataErr + "," _
                     + strDataChoki _
                     + ",0,0,'','ormaster','" + strDtPutORCA + "','" + strDtPutORCA + "','" + strTimePutORCA + "',1,0,0)"

            rtn = Execute_QueryNpgSQL(strSql + strWhere, 0)
            If rtn = -1 Then
                MessageBox.Show("追加エラー：" + NpgsqlErrorMsg, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Cell 5 is set to "◎" so that the next save of this row takes the UPDATE/DELETE
            ' branch instead of inserting a duplicate.
            With dgvData
                .Rows(intRow).Cells(5).Value = "◎"
                .Rows(intRow).Cells(6).Value = txtChokiNissu.Text
                .Rows(intRow).Cells(7).Value = txtChokiDay.Text.Replace("/", "")
                .Rows(intRow).Cells(8).Value = cmbChokiErr.Text
            End With

            '次の行を求める　基本的に常に０なので最後に呼び出すようにする。
            cmdSkip.PerformClick()
        End If

    End Sub

    Private Sub cmdSearch_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearch.Click
        '検索ボタンクリック

        Dim rtn As Integer
        Dim intRow As Integer
        Dim strYakko As String
        Dim strSearchSQL As String = ""
        ' Every search is limited to rows with yukoedymd '99999999' and a non-zero ykzkbn. The
        ' other filters are appended to this with AND.
        Dim strWhere As String = " WHERE yukoedymd='99999999' AND ykzkbn<>0"
        Dim strOrderBy As String
        Dim strFrom As String
        Dim strCode() As String
        Dim decCode As Decimal
        Dim decNissu1, decNissu2 As Decimal

        Dim strFukumi As String
        strOrderBy = " ORDER BY kananame"

        ' Holds off dgvData_SelectionChanged while Set_Data clears and refills the grid; the
        ' current row's code and name are loaded by hand after the refill.
        intWSearch = 1

        strSearchSQL = "select tbl_tensu.srycd as srycd1,tbl_tensu.name,tbl_tensu.kananame,tbl_tensu.ten,tbl_tensu.taniname,tbl_tensu.madokukbn,tbl_tensu.ykzkbn,tbl_tensu.yakkakjncd " _
                     + ",tbl_tensuplus2.*"
        ' The LEFT JOIN keeps drugs that have no tbl_tensuplus2 row. For those drugs the joined
        ' srycd is null, and Set_Data uses that to leave the data mark blank.
        strFrom = " from tbl_tensu left join tbl_tensuplus2 on tbl_tensu.srycd=tbl_tensuplus2.srycd "

        ' Undoes the trial-mode lock set in cmdSave_Click.
        cmdSave.Enabled = True

        ' A code in txtSCode overrides every other filter, and the search is then by exact srycd
        ' only.
        If txtSCode.Text.Length > 0 Then
            strWhere += " AND tbl_tensu.srycd='" + txtSCode.Text.Trim().Replace("'", "''") + "'"
        Else

            If cmbSDrugKubun.Text.Length > 0 Then
                ' Combo items use a "code-name" form. For example, "4-注射薬" splits into {"4","注射薬"}
                ' and adds " AND ykzkbn=4". Text that gives a count other than two parts, or a
                ' code that isn't numeric, is ignored.
                strCode = cmbSDrugKubun.Text.Split("-"c)
                If strCode.Length = 2 AndAlso Decimal.TryParse(strCode(0), decCode) Then
                    strWhere += " AND ykzkbn=" + decCode.ToString(CultureInfo.InvariantCulture)
                End If
            End If

            '区分で条件指定
            If cmbSMadoku.Text.Length > 0 Then
                strCode = cmbSMadoku.Text.Split("-"c)
                If strCode.Length = 2 AndAlso Decimal.TryParse(strCode(0), decCode) Then
                    strWhere += " AND madokukbn=" + decCode.ToString(CultureInfo.InvariantCulture)
                End If
            End If

            '薬効の条件指定
            If cmbSYakko.Text.Length > 0 Then
                strCode = cmbSYakko.Text.Split("-"c)
                If strCode.Length = 2 Then

                    ' Convert_Yakko_Where builds the condition from the code part; an empty result
                    ' adds no filter.
                    strYakko = Convert_Yakko_Where(strCode(0))
                    If strYakko.Length > 0 Then
                        strWhere += " AND " + strYakko
                    End If

                End If
            End If

            If txtSName.Text.Length > 0 Then
                ' optKubun1 selects prefix matching (name%); otherwise the text may appear
                ' anywhere in the name (%name%).
                If optKubun1.Checked = True Then
                    strFukumi = txtSName.Text + "%"
                Else
                    strFukumi = "%" + txtSName.Text + "%"
                End If
                strWhere += " AND name Like '" + strFukumi.Replace("'", "''") + "'"
            End If


            ' The day range applies only when both bounds parse. For example, 14 and 30 give
            ' "chokinissu between 14 And 30"; if either field is blank, there is no day filter.
            If Decimal.TryParse(txtSNissu1.Text, decNissu1) = True AndAlso Decimal.TryParse(txtSNissu2.Text, decNissu2) = True Then
                strWhere += " AND chokinissu between " + decNissu1.ToString(CultureInfo.InvariantCulture) + " And " + decNissu2.ToString(CultureInfo.InvariantCulture)
            End If

            If cmbGenericName.Text.Length > 0 Then
                strCode = cmbGenericName.Text.Split("-"c)
                If strCode.Length = 2 Then
                    ' Prefix match on yakkakjncd using the code part of the selected generic-name
                    ' item.
                    strWhere += " AND yakkakjncd Like '" + strCode(0).Replace("'", "''") + "%'"
                End If
            End If

        End If


        rtn = Set_Data(strSearchSQL + strFrom + strWhere + strOrderBy)

        '次の行を求める　基本的に常に０なので最後に呼び出すようにする。
        If dgvData.Rows.Count > 0 Then
            ' After a refill, the current row's code and name go to the labels, but the edit
            ' fields are not reloaded here.
            intRow = dgvData.CurrentCellAddress.Y


            If intRow >= 0 Then
                lbCode.Text = dgvData.Rows(intRow).Cells(0).Value.ToString
                lbName.Text = dgvData.Rows(intRow).Cells(1).Value.ToString
            End If
        End If

        intWSearch = 0

    End Sub

    Private Sub cmdSkip_Click(sender As System.Object, e As System.EventArgs) Handles cmdSkip.Click


        Dim intRow As Integer = 0
        Dim strCode As String
        Dim strName As String = ""

        ' Moves on one row from the current row. On the last row, nothing changes.
        intRow = dgvData.CurrentCellAddress.Y + 1
        If dgvData.Rows.Count > intRow Then
            ' Setting CurrentCell raises SelectionChanged. The flag suppresses that handler,
            ' because the fields are loaded directly just below.
            intWSearch = 1
            dgvData.CurrentCell = dgvData(0, intRow)
            intWSearch = 0
            strCode = dgvData.Rows(intRow).Cells(0).Value.ToString
            strName = dgvData.Rows(intRow).Cells(1).Value.ToString
            lbCode.Text = strCode
            lbName.Text = strName

            ' Same load as dgvData_SelectionChanged, except that for rows without data,
            ' chkValueSave can keep the previous inputs, so the same values can be saved to the
            ' next drug.
            If dgvData.Rows(intRow).Cells(5).Value.ToString = "◎" Then
                txtChokiNissu.Text = dgvData.Rows(intRow).Cells(6).Value.ToString.Trim
                If dgvData.Rows(intRow).Cells(7).Value.ToString.Trim.Length > 0 Then
                    ' Cell 7 holds the stored yyyyMMdd text, and it is converted by
                    ' Convert_ORCADate before Date.Parse. A blank cell leaves the previous date in
                    ' the picker.
                    txtChokiDay.Value = Date.Parse(Convert_ORCADate(dgvData.Rows(intRow).Cells(7).Value.ToString))
                End If
                cmbChokiErr.Text = dgvData.Rows(intRow).Cells(8).Value.ToString.Trim
            Else
                If chkValueSave.Checked = True Then

                Else
                    txtChokiNissu.Text = ""
                    txtChokiDay.Value = Nothing
                    cmbChokiErr.Text = ""
                End If
            End If
        End If

    End Sub

    Private Sub dgvData_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles dgvData.SelectionChanged
        'グリッドのセルが変化
        Dim strCode As String
        Dim strName As String = ""
        Dim intRow As Integer

        strName = ""

        '検索時は動作しないように
        If intWSearch = 1 Then
            Exit Sub
        End If

        ' Loads the edit fields from the selected row. Rows marked "◎" show their stored values,
        ' and all other rows clear the fields.
        intRow = dgvData.CurrentCellAddress.Y
        strCode = dgvData.Rows(intRow).Cells(0).Value.ToString
        strName = dgvData.Rows(intRow).Cells(1).Value.ToString
        lbCode.Text = strCode
        lbName.Text = strName


        If dgvData.Rows(intRow).Cells(5).Value.ToString = "◎" Then
            txtChokiNissu.Text = dgvData.Rows(intRow).Cells(6).Value.ToString.Trim
            If dgvData.Rows(intRow).Cells(7).Value.ToString.Trim.Length > 0 Then
                txtChokiDay.Value = Date.Parse(Convert_ORCADate(dgvData.Rows(intRow).Cells(7).Value.ToString))
            End If
            cmbChokiErr.Text = dgvData.Rows(intRow).Cells(8).Value.ToString.Trim
        Else
            txtChokiNissu.Text = ""
            txtChokiDay.Value = Nothing
            cmbChokiErr.Text = ""
        End If
    End Sub

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'フォームロード
        Dim rtn As Integer
        Dim strCommand As String

        Try
            ' Module-level settings are assigned before the frmKani dialog is shown.
            intFreeDay = 7
            strProductID1 = "Z"      'リリースごとに修正
            strProductID2 = "U"
            intPassHoushiki = 1

            strMemberHP = "http://www.vendor.example/pass/member_orca_drugmaster_mente.htm"

            Dim frmKani As New frmKaniPass()
            frmKani.ShowInTaskbar = False
            frmKani.ShowDialog(Me)
            frmKani.Dispose()

            ' A command line containing "Debug55" sets intUserComplet and intDedbugMode to 1; the
            ' token is removed, and the rest is kept in strStartUpCommand.
            strCommand = Get_CommandLine()
            If strCommand.Length > 0 AndAlso strCommand.IndexOf("Debug55") >= 0 Then
                intUserComplet = 1
                intDedbugMode = 1
                strCommand = strCommand.Replace("Debug55", "").Trim
            End If
            strStartUpCommand = strCommand

            ' intUserComplet = -1 ends the program at once, and 0 marks the title as trial.
            If intUserComplet = -1 Then End
            If intUserComplet = 0 Then Me.Text += " - 試用中"

            rtn = Get_Sys()

            ' The columns must exist before any search, because Set_Data and the handlers address
            ' cells by index 0–9.
            rtn = Set_Grid()

            rtn = Get_Sys_ORCA2()

            ' The manual menu item is enabled only when manual.pdf sits in the application folder,
            ' the path mnuHelpManual_Click opens.
            mnuHelpManual.Enabled = File.Exists(Get_AppPath2() + "\manual.pdf")
            ' With no ORCA address set yet, the settings dialog is shown before the connection
            ' string is built from it.
            If strORCAIPAddress.Length = 0 Then
                MessageBox.Show("ORCAの接続設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                frmORCASetting2_2.ShowDialog(Me)
            End If

            ' One connection is opened here and kept open; the queries that follow go through
            ' Execute_QueryNpgSQL and the module-level NpgsqlConn/NpgsqlCmd.
            strNpgsqlConnection = Create_Connection_Npgsql2()
            NpgsqlConn = New Npgsql.NpgsqlConnection(strNpgsqlConnection)
            NpgsqlCmd = New Npgsql.NpgsqlCommand

            '起動時に接続
            NpgsqlConn.Open()

            rtn = Set_Yakko()

            lbCode.Text = ""
            lbName.Text = ""

            txtChokiDay.Value = Date.Today
            txtChokiDay.Value = Nothing

            rtn = Add_Generic_Data2CombBox(cmbGenericName)

        Catch ex As Exception
            ' A connection failure is recognised by its message text and sets NpgsqlConnOpen to
            ' False. Any other exception just shows its message, and the rest of the load steps
            ' after the failing line are skipped.
            If ex.Message.IndexOf("接続の確立に失敗") >= 0 Then
                MessageBox.Show("ORCAに接続できません。", "ORCA接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                NpgsqlConnOpen = False
            Else
                MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Try

    End Sub

    Private Sub mnuFileEnd_Click(sender As System.Object, e As System.EventArgs) Handles mnuFileEnd.Click
        '終了
        Me.Close()
    End Sub

    Private Sub mnuHelpAbout_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpAbout.Click
        'バージョン情報
        Dim frmAbout As New frmAbout2
        frmAbout.ShowInTaskbar = False
        frmAbout.ShowDialog(Me)
        frmAbout.Dispose()
    End Sub

    Private Sub mnuHelpManual_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpManual.Click
        'オンラインマニュアル
        System.Diagnostics.Process.Start(Get_AppPath2() + "\manual.pdf")
    End Sub

    ''' <summary>
    ''' strUpdateURL is set before each call to Auto_Update.
    ''' </summary>
    Private Sub mnuHelpVerUp_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpVerup.Click
        'バージョンアップ確認
        Dim rtn As Integer = 0
        strUpdateURL = "http://www.vendor.example/update/ORCA_DrugMaster_Mente.html"
        rtn = Auto_Update()
    End Sub

    Private Sub mnuToolOption_Click(sender As System.Object, e As System.EventArgs) Handles mnuToolOption.Click
        'オプション
        Dim frmOption2 As New frmOption
        frmOption2.ShowInTaskbar = False
        frmOption2.ShowDialog(Me)
        frmOption2.Dispose()
    End Sub

    Private Sub mnuToolORCA_Click(sender As System.Object, e As System.EventArgs) Handles mnuToolORCA.Click
        'ORCA設定
        Dim frmORCASetting As New frmORCASetting2_2
        frmORCASetting.ShowInTaskbar = False
        frmORCASetting.ShowDialog(Me)
        frmORCASetting.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the grid, runs the query through Execute_QueryNpgSQL in mode 1 and fills one grid row
    ''' per record from the shared NpgsqlDataRdr. It returns 0 on success; when an exception is
    ''' caught, it returns Execute_QueryNpgSQL's return value.
    ''' </summary>
    Private Function Set_Data(strWWSQL As String) As Integer
        'DBから取得

        Dim rtn As Integer = 0
        Dim intRow As Integer = 0
        Dim DRow As Integer
        Dim strDataKubun As String
        Dim intDataCount As Integer = 0
        Dim strData As String = ""

        DRow = 0
        intRow = 0

        Try
            Cursor.Current = Cursors.WaitCursor

            With dgvData
                .Visible = False
                '表示クリア
                If .Rows.Count > 0 Then
                    ' The loop bound is taken once when the loop starts. With 5 rows, RemoveAt(0)
                    ' runs 5 times and empties the grid even as Count shrinks.
                    For DRow = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            rtn = Execute_QueryNpgSQL(strWWSQL, 1)

            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows Then
                '取得件数分繰り返し
                intDataCount = -1
                intRow = 0
                With dgvData
                    .Visible = False

                    While NpgsqlDataRdr.Read()
                        intDataCount += 1

                        '行追加
                        .Rows.Add()
                        .Rows(intDataCount).Cells(0).Value = NpgsqlDataRdr("srycd1").ToString.Trim
                        .Rows(intDataCount).Cells(1).Value = NpgsqlDataRdr("name").ToString.Trim
                        .Rows(intDataCount).Cells(2).Value = NpgsqlDataRdr("ten").ToString.Trim
                        '区分
                        strDataKubun = ""
                        strData = NpgsqlDataRdr("ykzkbn").ToString
                        ' Numeric ykzkbn codes become "code-name" text. Codes not listed leave the
                        ' cell empty.
                        If strData = "1" Then
                            strDataKubun = "1-内服薬"
                        ElseIf strData = "3" Then
                            strDataKubun = "3-その他"
                        ElseIf strData = "4" Then
                            strDataKubun = "4-注射薬"
                        ElseIf strData = "6" Then
                            strDataKubun = "6-外用薬"
                        ElseIf strData = "8" Then
                            strDataKubun = "8-歯科用薬剤"
                        End If
                        .Rows(intDataCount).Cells(3).Value = strDataKubun

                        '麻毒
                        strDataKubun = ""
                        strData = NpgsqlDataRdr("madokukbn").ToString
                        If strData = "0" Then
                            strDataKubun = "0-一般"
                        ElseIf strData = "1" Then
                            strDataKubun = "1-麻薬"
                        ElseIf strData = "2" Then
                            strDataKubun = "2-毒薬"
                        ElseIf strData = "3" Then
                            strDataKubun = "3-覚せい剤原料"
                        ElseIf strData = "5" Then
                            strDataKubun = "5-向精神薬"
                        End If
                        .Rows(intDataCount).Cells(4).Value = strDataKubun


                        ' A non-null joined srycd means a tbl_tensuplus2 row exists; this sets the
                        ' "◎" mark that the save and selection handlers test.
                        If IsDBNull(NpgsqlDataRdr("srycd")) = False AndAlso
                           NpgsqlDataRdr("srycd").ToString.Trim.Length > 0 Then

                            .Rows(intDataCount).Cells(5).Value = "◎"

                            .Rows(intDataCount).Cells(6).Value = NpgsqlDataRdr("chokinissu").ToString.Trim

                            .Rows(intDataCount).Cells(7).Value = NpgsqlDataRdr("chokikigen").ToString.Trim

                            strDataKubun = ""
                            strData = NpgsqlDataRdr("chokierr").ToString.Trim
                            If strData = "0" Then
                                strDataKubun = "0-なし"
                            ElseIf strData = "1" Then
                                strDataKubun = "1-エラー"
                            ElseIf strData = "9" Then
                                strDataKubun = "9-警告"
                            End If
                            .Rows(intDataCount).Cells(8).Value = strDataKubun

                        Else
                            .Rows(intDataCount).Cells(5).Value = ""
                            .Rows(intDataCount).Cells(6).Value = ""
                            .Rows(intDataCount).Cells(7).Value = ""
                            .Rows(intDataCount).Cells(8).Value = ""
                        End If
                        strData = NpgsqlDataRdr("yakkakjncd").ToString.Trim
                        ' Only the first four characters of yakkakjncd are kept for the name
                        ' lookup. For example, "ABCD1234" looks up "ABCD" and shows "ABCD-"
                        ' followed by the name.
                        If strData.Length > 4 Then strData = strData.Substring(0, 4)
                        strDataKubun = Get_YakkoName(strData)
                        .Rows(intDataCount).Cells(9).Value = strData + "-" + strDataKubun


                        intRow += 1

                        ' DoEvents keeps the window responsive while long result sets load.
                        Application.DoEvents()
                    End While
                    .Visible = True
                End With

                NpgsqlDataRdr.Close()
            End If

            ' intRow counts the rows read, and it stays 0 when the query returns nothing.
            Me.GroupBox2.Text = "結果  " + intRow.ToString + "件"

            rtn = 0

        Catch ex As Exception
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


        Cursor.Current = Cursors.Default
        Return rtn
    End Function

    ''' <summary>
    ''' Builds the ten fixed columns whose indices the rest of the form uses: 0 code, 1 name, 2
    ''' price, 3 ykzkbn, 4 madokukbn, 5 data mark, 6 days, 7 date, 8 error, 9 yakkakjncd. It returns
    ''' 0 on success and -1 on error.
    ''' </summary>
    Private Function Set_Grid() As Integer
        'グリッドの設定

        Dim c As DataGridViewColumn

        Set_Grid = 0

        Cursor.Current = Cursors.WaitCursor

        Try
            With dgvData
                .Visible = False

                .RowHeadersWidth = 24
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


                '列追加
                .Columns.Add("column1", "コード")
                '列の名前変更
                .Columns(0).HeaderText = "コード"
                .Columns(0).Width = 80
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "薬品名")
                '列の名前変更
                .Columns(1).HeaderText = "薬品名"
                .Columns(1).Width = 260
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "薬価")
                '列の名前変更
                .Columns(2).HeaderText = "薬価"
                .Columns(2).Width = 90
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column4", "区分")
                '列の名前変更
                .Columns(3).HeaderText = "区分"
                .Columns(3).Width = 90
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column5", "麻毒")
                '列の名前変更
                .Columns(4).HeaderText = "麻毒"
                .Columns(4).Width = 100
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column6", "データ")
                '列の名前変更
                .Columns(5).HeaderText = "データ"
                .Columns(5).Width = 60
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column7", "長期投与")
                '列の名前変更
                .Columns(6).HeaderText = "長期投与"
                .Columns(6).Width = 80
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column8", "長期投与期限")
                '列の名前変更
                .Columns(7).HeaderText = "長期投与期限"
                .Columns(7).Width = 120
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column9", "長期エラー")
                '列の名前変更
                .Columns(8).HeaderText = "長期エラー"
                .Columns(8).Width = 100
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column10", "薬効")
                '列の名前変更
                .Columns(9).HeaderText = "薬効"
                .Columns(9).Width = 260
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            'ソートはしない
            For Each c In dgvData.Columns
                ' Sorting is turned off for every column.
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Full-row selection makes the current row the unit that the save, skip and selection
            ' handlers act on.
            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            dgvData.Visible = True
            Set_Grid = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Set_Grid = -1
        End Try

    End Function

    ''' <summary>
    ''' Reads data.fix from the application folder as Shift_JIS comma-separated lines of code and
    ''' name. Each line fills cmbSYakko and the module arrays strYakkoCode/strYakkoName. It returns
    ''' 0 on success and 1 on any error.
    ''' </summary>
    Private Function Set_Yakko() As Integer
        '薬効の設定

        Dim strYakko As String = ""

        Try

            Dim strPath As String = Get_AppPath2() + "\data.fix"

            Dim textFile As New Microsoft.VisualBasic.FileIO.TextFieldParser(strPath, System.Text.Encoding.GetEncoding("Shift_JIS"))

            textFile.TextFieldType = FieldType.Delimited
            textFile.SetDelimiters(",")

            Dim currentRow As String()

            cmbSYakko.Items.Clear()

            intYakkoCount = 0
            Do While Not textFile.EndOfData
                currentRow = textFile.ReadFields()

                ' Items are stored as "code-name", the form that cmdSearch_Click splits back apart
                ' on the hyphen.
                cmbSYakko.Items.Add(currentRow(0) + "-" + currentRow(1))

                ' The count is raised before each store, so the arrays are filled from index 1 and
                ' intYakkoCount ends equal to the number of lines read.
                intYakkoCount += 1
                strYakkoCode(intYakkoCount) = currentRow(0)
                strYakkoName(intYakkoCount) = currentRow(1)

                Application.DoEvents()
            Loop
            textFile.Close()

        Catch ex As Exception
            Set_Yakko = 1
            Exit Function
        End Try

        Set_Yakko = 0
    End Function

End Class
