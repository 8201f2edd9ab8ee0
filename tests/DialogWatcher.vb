''' <summary>
''' Answers the modal dialogs that the program opens while a test drives it: a handler named
''' for the form's Name, else the dialog is closed. The captions seen are kept in order.
''' </summary>
Friend Class DialogWatcher
    Implements IDisposable

    Private WithEvents tmrWatch As New Timer With {.Interval = 50}
    Private ReadOnly hsDone As New HashSet(Of Form)
    Public ReadOnly Captions As New List(Of String)
    Public ReadOnly Handlers As New Dictionary(Of String, Action(Of Form))

    Public Sub New()
        Handlers("frmKaniPass") = Sub(f) Click(f, "cmdTrial")
        tmrWatch.Start()
    End Sub

    Private Sub tmrWatch_Tick(sender As Object, e As EventArgs) Handles tmrWatch.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso hsDone.Add(f) Then
                Captions.Add(f.Text)
                If Handlers.ContainsKey(f.Name) Then f.BeginInvoke(Handlers(f.Name), f) Else f.Close()
            End If
        Next
    End Sub

    Public Shared Sub Click(f As Form, strButton As String)
        CType(f.Controls.Find(strButton, True)(0), Button).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrWatch.Dispose()
    End Sub
End Class
