''' <summary>
''' On load, puts GedVal.lMs(163) and the item count of lstShow through Base.InsDat and shows the
''' result in lblLines; cmdClose closes the form.
''' </summary>
Public Class FrmShowRec
  Private Sub FrmShowRec_Load( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs _
      ) Handles MyBase.Load
    Me.lblLines.Text = GedVal.Base.InsDat(GedVal.lMs(163), lstShow.Items.Count.ToString, "", "", "")
  End Sub
  Private Sub CmdClose_Click( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs _
      ) Handles cmdClose.Click
    Me.Close()
  End Sub
End Class
