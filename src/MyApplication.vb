Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Starts the application with frmMain's default instance as its main form.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ORCA_DrugMaster_Mente.frmMain
        End Sub
    End Class
End Namespace
