''' <summary>
''' Form whose only action is closing itself when the close button is clicked; loading runs no code.
''' </summary>
Public Class FrmShowMark
    Private Sub FrmShowMark_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
