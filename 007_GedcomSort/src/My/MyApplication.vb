Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' The GedSor form's default instance becomes the application's main window.
            Me.MainForm = Global.GedcomSort.GedSor
        End Sub
    End Class
End Namespace
