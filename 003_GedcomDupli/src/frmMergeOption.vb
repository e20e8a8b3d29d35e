''' <summary>
''' Holds merge settings: on load it clears and locks the cross-reference checkbox, one button packs
''' four frmMerge flags into GedDup.sMergeEgPk, and the auto-copy checkbox updates a GedDup flag and
''' then reruns the merge colouring.
''' </summary>
Public Class frmMergeOption

  Private Sub FrmMergeOption_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    chkCrossRef.Enabled = False
    chkCrossRef.Checked = False
  End Sub

  Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
    Close()
  End Sub

  Private Sub CmdMergeEgPk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMergeEgPk.Click
    ' Builds a four-character string of "1"/"0" in the order boFamc, boFams, boHW, boChil; for
    ' example, only boFamc and boChil set gives "1001".
    GedDup.sMergeEgPk = IIf(frmMerge.boFamc, "1", "0") & IIf(frmMerge.boFams, "1", "0") & IIf(frmMerge.boHW, "1", "0") & IIf(frmMerge.boChil, "1", "0")
  End Sub

  Private Sub ChkAutoCopyLines_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAutoCopyLines.CheckedChanged
    ' The flag is the inverse of the checkbox and is stored before both SetColor_N_2 calls run.
    GedDup.boMarkACM = Not chkAutoCopyLines.Checked
    GedDup.Merge.SetColor_N_2("I"c)
    GedDup.Merge.SetColor_N_2("F"c)
  End Sub
End Class
