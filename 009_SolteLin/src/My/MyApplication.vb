Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' The form assigned to MainForm here is the first one shown when the application
            ' starts.
            Me.MainForm = Global.SolteLin.GedDef
        End Sub
    End Class
End Namespace
