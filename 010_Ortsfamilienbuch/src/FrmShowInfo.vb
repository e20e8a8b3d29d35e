''' <summary>
''' Dialog showing a title and one label text from OFB on load; its button closes it.
''' </summary>
Public Class FrmShowInfo
    Private Sub FrmShowInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = OFB.lMs(88)
        lblInfo1.Text = OFB.lMs(89)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
