''' <summary>
''' Closes the form when cmdClose is clicked; the load handler does nothing.
''' </summary>
Public Class FrmShowFc
  Private Sub FrmShowFc_Load( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs _
      ) Handles Me.Load
  End Sub
  Private Sub CmdClose_Click( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs _
      ) Handles cmdClose.Click
    Me.Close()
  End Sub
End Class
