''' <summary>
''' A form whose only behaviour is closing itself from cmdClose; its load handler does nothing.
''' </summary>
Public Class FrmShowTag1

  Private Sub FrmShowRec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
  End Sub

  Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
    Close()
  End Sub
End Class
