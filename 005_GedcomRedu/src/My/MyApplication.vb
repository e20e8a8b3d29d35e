Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The default instance of GedRed becomes the form shown at startup.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GedcomRedu.GedRed
        End Sub
    End Class
End Namespace
