' Buttons of the main window that open the option windows of part 3: data fields, statistics,
' naming, phonetic surname list, place selection, explanations and the copy to a USB stick.
Partial Public Class OFB
    Inherits System.Windows.Forms.Form

    Private Sub CmdDatenfelder_Click(sender As Object, e As EventArgs) Handles cmdDatenfelder.Click
        bTyp = Math.Max(0, cmbOfbTyp.SelectedIndex) + 1
        DfOpt.ShowTyp()
        DfOpt.ShowDialog(Me)
        SetDfOptColor()
    End Sub

    Private Sub CmdStat_Click(sender As Object, e As EventArgs) Handles cmdStat.Click
        bTyp = Math.Max(0, cmbOfbTyp.SelectedIndex) + 1
        StFrm.chkAhnGen.Enabled = bTyp > 3 AndAlso bTyp < 9
        StFrm.ShowDialog(Me)
        StFrm.IsHeimCheckedErr()
        cmdStat.ForeColor = If(AusS.CheckAusStat(), SystemColors.Highlight, SystemColors.ControlText)
    End Sub

    ' Naming window: the changed texts go into the output texts at once.
    Private Sub CmdNam_Click(sender As Object, e As EventArgs) Handles cmdNam.Click
        NaFrm.ShowDialog(Me)
        ApplyOutText()
        BuildDateTexts()
        cmdNam.ForeColor = If(sOndFile.Length > 0, SystemColors.Highlight, SystemColors.ControlText)
    End Sub

    ' Sort order 3 of the phonetic surnames takes the user's rules (.opd).
    Private Sub CmdPhonNNDef_Click(sender As Object, e As EventArgs) Handles cmdPhonNNDef.Click
        PhFrm.ShowDialog(Me)
    End Sub

    ' The phonetic options belong to the phonetic surname index (chkDokNachNamPhon).
    Private Sub CmbPhonNN_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPhonNN.SelectedIndexChanged, chkPhonNNList.CheckedChanged, chkDokNachNamPhon.CheckedChanged
        grpPhonNN.Enabled = chkDokNachNamPhon.Checked
        bPhonNN = Math.Max(0, cmbPhonNN.SelectedIndex)
        cmdPhonNNDef.Enabled = bPhonNN = 3
        chkPhonNNList.Enabled = bPhonNN > 0
        cmdEditPhList.Enabled = bPhonNN > 0 AndAlso chkPhonNNList.Checked
    End Sub

    ' The list that the last writing of the phonetic surname index left in the output folder.
    Private Sub CmdEditPhList_Click(sender As Object, e As EventArgs) Handles cmdEditPhList.Click
        Build_sAusPath() : BuildPathFiNa()
        If Not File.Exists(sPhonFile) Then WriteTss("!" & sPhonFile & " " & lMb(53)) : Exit Sub
        Base.EditFile(sPhonFile, sGedTxtEdit, lMb(18), lMs(307))
    End Sub

    Private Sub CmdExplHofname_Click(sender As Object, e As EventArgs) Handles cmdExplHofname.Click
        MessageBox.Show(lMs(317), lFd(69), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub CmdExplSurnPhon_Click(sender As Object, e As EventArgs) Handles cmdExplSurnPhon.Click
        MessageBox.Show(lMs(318), lFd(69), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ' Place selection: the button shows red while a place filter is active.
    Private Sub CmdOrtAusw_Click(sender As Object, e As EventArgs) Handles cmdOrtAusw.Click
        bTyp = Math.Max(0, cmbOfbTyp.SelectedIndex) + 1
        boTyp48 = bTyp >= 4 AndAlso bTyp <= 8
        OaFrm.ShowDialog(Me)
        cmdOrtAusw.ForeColor = If(OaFrm.chkSelOrt.Checked, Color.Red, SystemColors.ControlText)
    End Sub

    ' Person selection: the window colours the button red while a selection is active.
    Private Sub CmdPersAusw_Click(sender As Object, e As EventArgs) Handles cmdPersAusw.Click
        PaFrm.ShowDialog(Me)
    End Sub

    ' Copy of the written book to a USB stick (any folder); without a written book the code's own message.
    Private Sub CmdUsb_Click(sender As Object, e As EventArgs) Handles cmdUsb.Click
        AusgabeInitOpt()
        If Not File.Exists(sAusPath & sIdxFiNa) Then WriteTss(lMs(280)) : Exit Sub
        UtFrm.ShowDialog(Me)
    End Sub
End Class
