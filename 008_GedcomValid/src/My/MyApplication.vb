Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' The default instance of the GedVal form is the form shown at startup.
            Me.MainForm = Global.GedcomValid.GedVal
        End Sub
    End Class
End Namespace
