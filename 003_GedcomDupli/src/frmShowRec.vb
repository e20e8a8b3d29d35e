''' <summary>
''' Dialog that reports how many items lstShow holds and closes when cmdClose is clicked.
''' </summary>
Public Class frmShowRec

    Private Sub FrmShowRec_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The count is read once at load, so items added to lstShow afterwards never update the
        ' label.
        lblLines.Text = GedDup.Base.InsDat(GedDup.lMs(247), CStr(lstShow.Items.Count), "", "", "")
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click

        Close()

    End Sub

End Class
