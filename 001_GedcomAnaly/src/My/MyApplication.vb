Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The Visual Basic application framework calls this at startup to choose the form it shows
        ''' first.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            ' Using the form's type name as a value gives its default instance, created on first
            ' access.
            Me.MainForm = Global.GedcomAnaly.GedAna
        End Sub
    End Class
End Namespace
