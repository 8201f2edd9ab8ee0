''' <summary>
''' Holds the ORCA PostgreSQL connection settings in module fields, loads and saves them under the
''' [ORCA] section of the settings file, builds an Npgsql connection string from them, and runs SQL
''' through one shared connection, command and reader. Get_Sys_ORCA2 fills the fields that
''' Create_Connection_Npgsql2 reads. NpgsqlConn and NpgsqlCmd must already be assigned before
''' Execute_QueryNpgSQL, which only reuses them, and its failures land in NpgsqlErrorMsg instead of
''' being thrown.
''' </summary>
Module basORCAConnect
    'ORCAの接続設定
    Public strORCAIPAddress As String = ""
    Public strORCAPort As String = ""
    Public strORCADBName As String = ""
    Public strORCAUser As String = ""
    Public strORCAPassword As String = ""

    Public strNpgsqlConnection As String = ""
    Public NpgsqlConn As Npgsql.NpgsqlConnection
    Public NpgsqlCmd As Npgsql.NpgsqlCommand
    Public NpgsqlDataRdr As Npgsql.NpgsqlDataReader
    Public NpgsqlConnOpen As Boolean = False
    Public NpgsqlErrorMsg As String = ""

    Public Function Get_Sys_ORCA2() As Integer
        '設定ファイルからORCAの接続設定を読む
        strORCAIPAddress = Get_IniString("ORCA", "IPAddress")
        strORCAPort = Get_IniString("ORCA", "Port")
        strORCADBName = Get_IniString("ORCA", "DBName")
        strORCAUser = Get_IniString("ORCA", "User")
        strORCAPassword = Get_IniString("ORCA", "Password")
        ' Missing keys leave the fields as "", and the result is still 0.
        Return 0
    End Function

    Public Function Put_Sys_ORCA2() As Integer
        '設定ファイルにORCAの接続設定を書く
        Put_IniString("ORCA", "IPAddress", strORCAIPAddress)
        Put_IniString("ORCA", "Port", strORCAPort)
        Put_IniString("ORCA", "DBName", strORCADBName)
        Put_IniString("ORCA", "User", strORCAUser)
        Put_IniString("ORCA", "Password", strORCAPassword)
        Return 0
    End Function

    Public Function Create_Connection_Npgsql2() As String
        '接続文字列
        Dim csb As New Npgsql.NpgsqlConnectionStringBuilder()
        csb.Host = strORCAIPAddress
        ' An empty port keeps the builder's default, while a non-empty one must be numeric or CInt
        ' throws.
        If strORCAPort.Length > 0 Then csb.Port = CInt(strORCAPort)
        csb.Database = strORCADBName
        csb.Username = strORCAUser
        csb.Password = strORCAPassword
        Return csb.ConnectionString
    End Function

    Public Function Execute_QueryNpgSQL(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        'SQL実行　0:更新系（件数を返す） 1:NpgsqlDataRdr を開く　エラー時は -1
        Try
            ' Any reader left open by the last query is closed first, so only one reader is open
            ' on the shared command at a time.
            If NpgsqlDataRdr IsNot Nothing AndAlso Not NpgsqlDataRdr.IsClosed Then NpgsqlDataRdr.Close()
            NpgsqlCmd.Connection = NpgsqlConn
            NpgsqlCmd.CommandText = strSQL
            If intMode = 1 Then
                ' The caller must Read and then Close NpgsqlDataRdr, as Add_Generic_Data2CombBox
                ' does.
                NpgsqlDataRdr = NpgsqlCmd.ExecuteReader()
                Return 0
            End If
            Return NpgsqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            NpgsqlErrorMsg = ex.Message
            Return -1
        End Try
    End Function

    Public Function Add_Generic_Data2CombBox(ByVal cmb As ComboBox) As Integer
        '一般名の一覧（"コード-名称"）
        cmb.Items.Clear()
        ' The combo box is already cleared when the query fails, so a failure leaves it empty.
        If Execute_QueryNpgSQL("SELECT genericcd, genericname FROM tbl_genericname ORDER BY genericcd", 1) = -1 Then Return -1
        While NpgsqlDataRdr.Read()
            ' Each item is the trimmed code, a hyphen and the trimmed name, for example
            ' 2171022F1-【般】アムロジピン錠５ｍｇ.
            cmb.Items.Add(NpgsqlDataRdr("genericcd").ToString.Trim + "-" + NpgsqlDataRdr("genericname").ToString.Trim)
        End While
        NpgsqlDataRdr.Close()
        Return 0
    End Function
End Module
