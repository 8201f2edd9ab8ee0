''' <summary>
''' Edits the ORCA connection fields of basORCAConnect. Load copies them into the text boxes, and OK
''' trims everything but the password, writes the values back and saves them through Put_Sys_ORCA2.
''' Cancel closes the form, leaving both the fields and the file untouched.
''' </summary>
Public Class frmORCASetting2_2

    Private Sub frmORCASetting2_2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '現在の設定を表示
        txtIPAddress.Text = strORCAIPAddress
        txtPort.Text = strORCAPort
        txtDBName.Text = strORCADBName
        txtUser.Text = strORCAUser
        txtPassword.Text = strORCAPassword
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        '保存
        strORCAIPAddress = txtIPAddress.Text.Trim()
        strORCAPort = txtPort.Text.Trim()
        strORCADBName = txtDBName.Text.Trim()
        strORCAUser = txtUser.Text.Trim()
        strORCAPassword = txtPassword.Text
        Put_Sys_ORCA2()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        'キャンセル
        Me.Close()
    End Sub

End Class
