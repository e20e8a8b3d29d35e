Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Starts the application with GedList as its main form.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GedcomList.GedList
        End Sub
    End Class
End Namespace
