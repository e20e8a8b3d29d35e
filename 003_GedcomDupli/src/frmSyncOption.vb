''' <summary>
''' Dialog handlers for sync options: one packs four flags read from frmSync into the "1"/"0" string
''' sSyncEgPk, and checkbox changes toggle a column label, boMarkACS, and the two sort-file text
''' boxes.
''' </summary>
Public Class frmSyncOption

  Private Sub FrmMSyncOption_Load(sender As Object, e As EventArgs) Handles Me.Load

  End Sub

  Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
    Close()
  End Sub

  Private Sub CmdSyncEgPk_Click(sender As Object, e As EventArgs) Handles cmdSyncEgPk.Click
    ' The order is famc, fams, HW, chil, so only boFamc True gives "1000".
    sSyncEgPk = _
      IIf(frmSync.boFamc, "1", "0") & _
      IIf(frmSync.boFams, "1", "0") & _
      IIf(frmSync.boHW, "1", "0") & _
      IIf(frmSync.boChil, "1", "0")
  End Sub

  Private Sub ChkAutoCopyLines_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoCopyLines.CheckedChanged
    Sync.lblSyncActCol7.Visible = Not chkAutoCopyLines.Checked
    ' Marking is on exactly when auto-copy is off, matching the label shown above.
    boMarkACS = Not chkAutoCopyLines.Checked
  End Sub

  Private Sub ChkSyncSortFile_CheckedChanged(sender As Object, e As EventArgs) Handles chkSyncSortFile.CheckedChanged
    txtSyncSortFile.Enabled = chkSyncSortFile.Checked
    txtSync2SortFile.Enabled = chkSyncSortFile.Checked
  End Sub

End Class
