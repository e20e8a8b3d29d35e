Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The application framework calls this to choose its startup form; GedDup becomes the main
        ''' form.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GedcomDupli.GedDup
        End Sub
    End Class
End Namespace
