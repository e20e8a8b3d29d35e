''' <summary>
''' Dialog that, on load, fills its labels from OFB, lists each aErrTxt entry on its own line, and
''' closes via its button.
''' </summary>
Public Class FrmShowExpl

    Private Sub FrmMergeOption_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Three entries give height 168 + 3 × 14 = 210.
        Me.Size = New Drawing.Size(332, 168 + 14 * OFB.aErrTxt.Count)
        Me.Text = OFB.lFd(69)
        lblExplTitel.Text = OFB.lMs(181)
        lblTagTypeExpl1.Text = OFB.lMs(182)
        lblTagTypeExpl2.Text = OFB.Base.ConvAL2ST(OFB.aErrTxt, vbCr)
        lblTagTypeExpl3.Text = OFB.lMs(276)
        lblTagTypeExpl4.Text = OFB.lMs(277)
        cmdClose.Text = My.Forms.OFB.cmdEnde.Text
    End Sub
    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
