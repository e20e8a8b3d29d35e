Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' The default instance of frmColorFont becomes the form shown at application startup.
            Me.MainForm = Global.TalvaRia.frmColorFont
        End Sub
    End Class
End Namespace
