' Windows Forms form whose shown code holds only an empty load handler.
Partial Public Class FrmStatistik
    Inherits System.Windows.Forms.Form

    Private Sub FrmStatistik_Load(sender As Object, e As EventArgs)

    End Sub
End Class
