''' <summary>
''' Shared helpers and global state: the trial and registration status with its product data, a
''' key=value settings file named after the exe and kept beside it, grid export to CSV, and an
''' update check. Get_IniString and Put_IniString reopen the settings file on every call, so a write
''' is seen by the next read, and each write rewrites the whole file. Auto_Update reads
''' strUpdateURL, so that field must be set before it is called. frmKaniPass leaves its outcome in
''' intUserComplet.
''' </summary>
Module basNetKyoutuu
    Public intUserComplet As Integer = -1      '-1:終了 0:試用中 1:登録済み
    Public intDedbugMode As Integer = 0
    Public strStartUpCommand As String = ""
    Public intFreeDay As Integer = 0
    Public strProductID1 As String = ""
    Public strProductID2 As String = ""
    Public intPassHoushiki As Integer = 0
    Public strMemberHP As String = ""
    Public strUpdateURL As String = ""

    Public Function Get_AppExeName2() As String
        'exeのファイル名（拡張子なし）
        Return Path.GetFileNameWithoutExtension(GetType(basNetKyoutuu).Assembly.Location)
    End Function

    Public Function Get_AppPath2() As String
        'exeのあるフォルダ（末尾の区切りなし）
        Return Path.GetDirectoryName(GetType(basNetKyoutuu).Assembly.Location)
    End Function

    Public Function Get_CommandLine() As String
        'コマンドライン引数
        Return String.Join(" ", Environment.GetCommandLineArgs().Skip(1))
    End Function

    Public Function Convert_ORCADate(ByVal strORCADate As String) As String
        'yyyyMMdd → yyyy/MM/dd
        strORCADate = strORCADate.Trim()
        ' Any input that is not exactly 8 characters after trimming, including an empty string,
        ' comes back trimmed but otherwise unchanged.
        If strORCADate.Length <> 8 Then Return strORCADate
        ' For example, 20991231 becomes 2099/12/31.
        Return strORCADate.Substring(0, 4) + "/" + strORCADate.Substring(4, 2) + "/" + strORCADate.Substring(6, 2)
    End Function

    Private Function Get_IniPath() As String
        Return Get_AppPath2() + "\" + Get_AppExeName2() + ".ini"
    End Function

    Public Function Get_IniString(ByVal strSection As String, ByVal strKey As String) As String
        '設定ファイルから読む（無ければ ""）
        Dim strCurrent As String = ""
        ' A missing file returns "", the same as a missing key, so callers cannot tell the two
        ' cases apart.
        If Not File.Exists(Get_IniPath()) Then Return ""
        For Each strLine As String In File.ReadAllLines(Get_IniPath())
            strLine = strLine.Trim()
            ' A [name] line switches the current section, and key lines match only inside the
            ' requested section by the prefix key=. The first matching line wins, and the value is
            ' everything after that prefix on the trimmed line.
            If strLine.StartsWith("[") AndAlso strLine.EndsWith("]") Then
                strCurrent = strLine.Substring(1, strLine.Length - 2)
            ElseIf strCurrent = strSection AndAlso strLine.StartsWith(strKey + "=") Then
                Return strLine.Substring(strKey.Length + 1)
            End If
        Next
        Return ""
    End Function

    Public Sub Put_IniString(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String)
        '設定ファイルに書く
        Dim lstLines As New List(Of String)
        If File.Exists(Get_IniPath()) Then lstLines.AddRange(File.ReadAllLines(Get_IniPath()))
        ' The header must equal a whole untrimmed line exactly; if no line matches, the section is
        ' appended at the end of the file.
        Dim intI As Integer = lstLines.IndexOf("[" + strSection + "]")
        If intI < 0 Then
            lstLines.Add("[" + strSection + "]")
            intI = lstLines.Count - 1
        End If
        intI += 1
        ' The scan runs from the line after the header up to the next line starting with [. An
        ' existing key line is removed and the new line is inserted at the same index; otherwise
        ' it goes at the end of the section. For example, [ORCA], IPAddress=a, [Trial] with Port=5
        ' inserts at index 2, just before [Trial].
        Do While intI < lstLines.Count AndAlso Not lstLines(intI).StartsWith("[")
            If lstLines(intI).StartsWith(strKey + "=") Then
                lstLines.RemoveAt(intI)
                Exit Do
            End If
            intI += 1
        Loop
        lstLines.Insert(intI, strKey + "=" + strValue)
        File.WriteAllLines(Get_IniPath(), lstLines)
    End Sub

    Public Function Save_FileName(ByVal strFileName As String, ByVal strFolder As String, ByVal strFilter As String, ByVal strTitle As String) As String
        '保存ファイル名の指定（キャンセル時は ""）
        Using dlg As New SaveFileDialog
            dlg.FileName = strFileName
            dlg.InitialDirectory = strFolder
            dlg.Filter = strFilter
            dlg.Title = strTitle
            ' Only OK returns the chosen path; cancelling or closing the dialog falls through to
            ' "".
            If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
        End Using
        Return ""
    End Function

    Public Function DGV2CSV(ByVal dgv As DataGridView, ByVal strPath As String) As Integer
        'グリッドをCSV（Shift_JIS）に出力　0:正常
        Try
            ' This overwrites the file (append is False). The first line holds the column headers,
            ' then one line follows per grid row in column order. Convert.ToString turns an empty
            ' cell into "", and any exception, such as a missing folder, returns -1.
            Using sw As New StreamWriter(strPath, False, Encoding.GetEncoding("Shift_JIS"))
                sw.WriteLine(String.Join(",", dgv.Columns.Cast(Of DataGridViewColumn).Select(Function(c) CSV_Field(c.HeaderText))))
                For Each row As DataGridViewRow In dgv.Rows
                    sw.WriteLine(String.Join(",", row.Cells.Cast(Of DataGridViewCell).Select(Function(c) CSV_Field(Convert.ToString(c.Value)))))
                Next
            End Using
        Catch ex As Exception
            Return -1
        End Try
        Return 0
    End Function

    Private Function CSV_Field(ByVal strValue As String) As String
        ' Only fields that contain a comma or a quote are wrapped, with inner quotes doubled, so
        ' a"b becomes "a""b".
        If strValue.Contains(",") OrElse strValue.Contains("""") Then Return """" + strValue.Replace("""", """""") + """"
        Return strValue
    End Function

    Public Function Auto_Update() As Integer
        'strUpdateURL のページから最新バージョンを読み、比較する　1:新しい版あり 0:最新 -1:読めない
        Dim strPage As String
        Try
            Using wc As New System.Net.WebClient
                strPage = Encoding.UTF8.GetString(wc.DownloadData(strUpdateURL))
            End Using
        Catch ex As Exception
            MessageBox.Show("バージョン情報を取得できませんでした。" + vbCrLf + ex.Message, "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try

        ' This takes the first run of 2 to 4 dot-separated numbers anywhere in the page, for
        ' example 9.0.0 from <p>最新バージョン：9.0.0</p>.
        Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(strPage, "\d+(\.\d+){1,3}")
        If Not m.Success Then
            MessageBox.Show("バージョン情報を取得できませんでした。", "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End If
        Dim verPage As Version = Version.Parse(m.Value)
        verPage = New Version(verPage.Major, verPage.Minor, Math.Max(verPage.Build, 0), Math.Max(verPage.Revision, 0))
        Dim verMine As Version = GetType(basNetKyoutuu).Assembly.GetName().Version

        ' Only a strictly greater page version returns 1; an equal or older one is reported as up
        ' to date.
        If verPage > verMine Then
            MessageBox.Show("新しいバージョン " + m.Value + " があります。" + vbCrLf + "（現在のバージョン " + verMine.ToString() + "）", "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return 1
        End If
        MessageBox.Show("最新のバージョンです。（" + verMine.ToString() + "）", "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return 0
    End Function

End Module
