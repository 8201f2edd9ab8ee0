''' <summary>
''' Trial and registration dialog whose outcome is the value it leaves in intUserComplet: -1 when
''' closed by 終了 or the window, 0 by 試用, or 1 after Check_KaniPass accepts the password. On load it
''' stores today under [Trial] FirstDate when no readable date exists there, then counts the
''' remaining days against intFreeDay.
''' </summary>
Public Class frmKaniPass

    Private Sub frmKaniPass_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '初回起動日から試用期間の残り日数を求める
        Dim dtFirst As Date
        Dim intLeftDay As Integer

        ' The reset comes first, so closing without making a choice reads as ended.
        intUserComplet = -1

        If Not Date.TryParseExact(Get_IniString("Trial", "FirstDate"), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, dtFirst) Then
            dtFirst = Date.Today
            Put_IniString("Trial", "FirstDate", dtFirst.ToString("yyyyMMdd"))
        End If
        ' With intFreeDay at 7 and a first date 8 days ago, 7 - 8 = -1, so the trial is over and
        ' cmdTrial is disabled.
        intLeftDay = intFreeDay - (Date.Today - dtFirst).Days
        If dtFirst > Date.Today Then intLeftDay = 0

        lbMemberHP.Text = strMemberHP
        If intLeftDay > 0 Then
            lbMessage.Text = "試用期間の残りは " + intLeftDay.ToString() + " 日です。"
        Else
            lbMessage.Text = "試用期間（" + intFreeDay.ToString() + "日）は終了しました。"
            cmdTrial.Enabled = False
        End If
    End Sub

    Private Sub cmdTrial_Click(sender As System.Object, e As System.EventArgs) Handles cmdTrial.Click
        '試用する
        intUserComplet = 0
        Me.Close()
    End Sub

    Private Sub cmdRegister_Click(sender As System.Object, e As System.EventArgs) Handles cmdRegister.Click
        '登録
        If Check_KaniPass(strProductID1, strProductID2, intPassHoushiki, txtPassword.Text) Then
            intUserComplet = 1
            Me.Close()
        Else
            MessageBox.Show("パスワードが正しくありません。", "登録エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub cmdEnd_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnd.Click
        '終了
        Me.Close()
    End Sub

End Class
