''' <summary>
''' Fills three labels from My.Application.Info when the form loads, prefixing the version with
''' バージョン; OK only closes the form.
''' </summary>
Public Class frmAbout2

    Private Sub frmAbout2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'プログラム名・バージョン・著作権
        lbTitle.Text = My.Application.Info.Title
        lbVersion.Text = "バージョン " + My.Application.Info.Version.ToString()
        lbCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
