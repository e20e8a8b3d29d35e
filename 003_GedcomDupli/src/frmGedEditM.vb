''' <summary>
''' Form whose Cancel and Close buttons both simply close it, and whose load handler runs no code.
''' </summary>
Public Class frmGedEditM

    Private Sub FrmGedEditM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
