Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' Startup creates the GedRen form and shows it as the main window.
            Me.MainForm = Global.GedcomRenum.GedRen
        End Sub
    End Class
End Namespace
