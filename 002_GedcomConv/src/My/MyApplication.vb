Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The startup framework calls this to choose the main window's form.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GedcomConv.GedcomConverterForm
        End Sub
    End Class
End Namespace
