Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' The application framework calls this at startup and shows FrmGedcom's default
            ' instance as the main form.
            Me.MainForm = Global.OFB_GedcomProfil.FrmGedcom
        End Sub
    End Class
End Namespace
