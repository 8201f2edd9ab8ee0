''' <summary>
''' The constructor sets only the title, and the form adds no controls.
''' </summary>
Public Class frmOption
    Inherits System.Windows.Forms.Form

    'オプション（メニューは非表示で、読まれるオプションはない）
    Public Sub New()
        Me.Text = "オプション"
    End Sub
End Class
