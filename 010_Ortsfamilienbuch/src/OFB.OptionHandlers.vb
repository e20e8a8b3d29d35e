' Dependencies of the book options on the main window: index lists and their layout, special
' characters, the update date, single files in sub folders, name options and data protection.
Partial Public Class OFB
    Inherits System.Windows.Forms.Form

#Region "Index lists"

    ' True while a project is loaded or reset: the rules then only switch controls on or off and
    ' never change a loaded value (the order in which values arrive is arbitrary).
    Private boOptKeep As Boolean

    ' Loads or resets the options (act) without the rules changing values, then applies the rules.
    Friend Sub WithOptionsKept(act As Action)
        boOptKeep = True
        Try
            act()
            ChkDok_CheckedChanged(Nothing, Nothing) : ChkSep_CheckedChanged(Nothing, Nothing) : RdbAktual_CheckedChanged(Nothing, Nothing)
            ChkEliSoZei_CheckedChanged(Nothing, Nothing) : ChkEliTxtKlam_CheckedChanged(Nothing, Nothing) : ChkDiaDef_CheckedChanged(Nothing, Nothing)
            ChkUnknParShip_CheckedChanged(Nothing, Nothing) : ChkSupEinDatTit_CheckedChanged(Nothing, Nothing) : ChkEdInSd_CheckedChanged(Nothing, Nothing)
            CmbName_SelectedIndexChanged(Nothing, Nothing) : ChkDpr_CheckedChanged(Nothing, Nothing) : ChkDsIndi_CheckedChanged(Nothing, Nothing)
            ChkDprSf_CheckedChanged(Nothing, Nothing)
        Finally
            boOptKeep = False
        End Try
    End Sub

    ' Which lists are chosen decides which layout options can be set.
    Private Sub ChkDok_CheckedChanged(sender As Object, e As EventArgs) Handles chkDokAhnen.CheckedChanged, chkDokAktual.CheckedChanged,
            chkDokArbOrt.CheckedChanged, chkDokBeruf.CheckedChanged, chkDokBuergOrt.CheckedChanged, chkDokCoD.CheckedChanged, chkDokFamNam.CheckedChanged,
            chkDokHeiratDatum.CheckedChanged, chkDokHofNam.CheckedChanged, chkDokJahrTag.CheckedChanged, chkDokLebOrt.CheckedChanged,
            chkDokLoc.CheckedChanged, chkDokMannFrau.CheckedChanged, chkDokNachNam.CheckedChanged, chkDokOrtsNam.CheckedChanged,
            chkDokPart.CheckedChanged, chkDokRufNam.CheckedChanged, chkDokSour.CheckedChanged, chkDokTodDatum.CheckedChanged, chkDokZuWe.CheckedChanged,
            chkDokFuNo.CheckedChanged, chkDokFuNoEd.CheckedChanged, chkSourSup.CheckedChanged, chkNoteSup.CheckedChanged, chkRepoSup.CheckedChanged, chkLocSup.CheckedChanged,
            chkDokVorNam.CheckedChanged, chkDokPerson.CheckedChanged, chkDokGeburtDatum.CheckedChanged, chkDokNachNamPhon.CheckedChanged, chkDokNote.CheckedChanged, chkDokRepo.CheckedChanged
        Dim boVn As Boolean = chkDokVorNam.Checked OrElse chkDokRufNam.Checked
        Dim boNn As Boolean = chkDokNachNam.Checked OrElse chkDokFamNam.Checked OrElse chkDokNachNamPhon.Checked
        Dim boPer As Boolean = chkDokPerson.Checked OrElse chkDokMannFrau.Checked OrElse chkDokPart.Checked OrElse chkDokAktual.Checked
        Dim boDat As Boolean = chkDokGeburtDatum.Checked OrElse chkDokTodDatum.Checked OrElse chkDokHeiratDatum.Checked OrElse chkDokJahrTag.Checked
        Dim boPl As Boolean = chkDokOrtsNam.Checked OrElse chkDokBuergOrt.Checked OrElse chkDokLebOrt.Checked OrElse chkDokArbOrt.Checked OrElse chkDokZuWe.Checked
        Dim boOcc As Boolean = chkDokBeruf.Checked OrElse chkDokHofNam.Checked
        For Each c As Control In {nudVnLst, lblVnLst, chkVnDeta, chkVnKomf, chkVnLut, chkSepVn} : c.Enabled = boVn : Next
        For Each c As Control In {nudNnLst, lblNnLst, chkNnDeta, chkNnKomf, chkNnLut, chkSepNn} : c.Enabled = boNn : Next
        For Each c As Control In {nudPerLst, lblPersLst, chkPerDeta, chkPerKomf} : c.Enabled = boPer : Next
        nudDatLst.Enabled = boDat : lblDatLst.Enabled = boDat
        For Each c As Control In {lblOrtLst, chkOnDeta, chkOnKomf, chkOnLut} : c.Enabled = boPl : Next
        lblOrtPlac.Enabled = chkDokOrtsNam.Checked : nudOrtPlac.Enabled = chkDokOrtsNam.Checked
        For Each c As Control In {lblOccLst, chkOccDeta, chkOccKomf, chkOccLut} : c.Enabled = boOcc : Next
        For Each c As Control In {lblCauLst, chkCauDeta, chkCauKomf, chkCauLut} : c.Enabled = chkDokCoD.Checked : Next
        grpJaTaEvent.Enabled = chkDokJahrTag.Checked : grpJaTaSort.Enabled = chkDokJahrTag.Checked
        grpVzlZuWe.Enabled = chkDokZuWe.Checked : grpAktual.Enabled = chkDokAktual.Checked
        For Each c As Control In {lblAhn, chkAhnOrt, chkAhnNr, chkAhnPart, chkAhnId} : c.Enabled = chkDokAhnen.Checked : Next
        ' Sources as end note list (and as foot note of the single files) need the source list.
        chkDokFuNo.Enabled = chkDokSour.Checked
        chkDokFuNoEd.Enabled = chkDokFuNo.Enabled AndAlso chkDokFuNo.Checked
        cmbSourVerz.Enabled = chkDokSour.Checked : cmbNoteVerz.Enabled = chkDokNote.Checked
        cmbRepoVerz.Enabled = chkDokRepo.Checked : cmbLocVerz.Enabled = chkDokLoc.Checked
        ' Superscript marks and renumbering belong to the chosen record list.
        chkSourSup.Enabled = chkDokSour.Checked : chkSourRenum.Enabled = chkDokSour.Checked : txtSourPre.Enabled = chkDokSour.Checked
        chkNoteSup.Enabled = chkDokNote.Checked : chkNoteRenum.Enabled = chkDokNote.Checked
        chkRepoSup.Enabled = chkDokRepo.Checked : chkRepoRenum.Enabled = chkDokRepo.Checked
        chkLocSup.Enabled = chkDokLoc.Checked
        cmbFontHoch.Enabled = chkSourSup.Checked OrElse chkNoteSup.Checked OrElse chkRepoSup.Checked OrElse chkLocSup.Checked
        cmbFontFuss.Enabled = chkDokFuNo.Checked AndAlso chkDokFuNo.Enabled
        NudLst_ValueChanged(Nothing, Nothing)
    End Sub

    ' An option that cannot be used is also switched off; not while another window holds the
    ' main form (Enabled False on the form), which the following handlers also leave alone.
    Private Sub ChkDisabled_EnabledChanged(sender As Object, e As EventArgs) Handles chkDokFuNo.EnabledChanged, chkDokFuNoEd.EnabledChanged,
            chkNnKurz.EnabledChanged, chkPerKurz.EnabledChanged, chkSepVn.EnabledChanged, chkSepNn.EnabledChanged
        Dim c As CheckBox = CType(sender, CheckBox)
        If Not c.Enabled AndAlso Enabled AndAlso Not boOptKeep Then c.Checked = False
    End Sub

    ' All lists on, or all off when all are on.
    Private Sub CmdListenEinAus_Click(sender As Object, e As EventArgs) Handles cmdListenEinAus.Click
        Dim l() As CheckBox = {chkDokVorNam, chkDokNachNam, chkDokFamNam, chkDokOrtsNam, chkDokBuergOrt, chkDokBeruf, chkDokGeburtDatum, chkDokTodDatum,
                               chkDokHeiratDatum, chkDokPart, chkDokPerson, chkDokMannFrau, chkDokLebOrt, chkDokCoD, chkDokJahrTag, chkDokArbOrt, chkDokRufNam, chkDokHofNam}
        Dim bo As Boolean = l.Any(Function(c) Not c.Checked)
        For Each c As CheckBox In l : c.Checked = bo : Next
    End Sub

    ' Several columns side by side only with more than one column; short lists only in detail.
    Private Sub NudLst_ValueChanged(sender As Object, e As EventArgs) Handles nudVnLst.ValueChanged, nudNnLst.ValueChanged, nudPerLst.ValueChanged,
            nudDatLst.ValueChanged, nudOrtLst.ValueChanged, nudOccLst.ValueChanged, nudCauLst.ValueChanged,
            chkVnDeta.CheckedChanged, chkNnDeta.CheckedChanged, chkPerDeta.CheckedChanged, chkOnDeta.CheckedChanged, chkOccDeta.CheckedChanged, chkCauDeta.CheckedChanged,
            chkVnKomf.CheckedChanged, chkNnKomf.CheckedChanged, chkPerKomf.CheckedChanged, chkOnKomf.CheckedChanged, chkOccKomf.CheckedChanged, chkCauKomf.CheckedChanged,
            chkVnHori.CheckedChanged, chkNnHori.CheckedChanged, chkOnHori.CheckedChanged, chkOccHori.CheckedChanged, chkCauHori.CheckedChanged,
            chkVnLut.CheckedChanged, chkNnLut.CheckedChanged, chkOnLut.CheckedChanged, chkOccLut.CheckedChanged, chkCauLut.CheckedChanged,
            chkNnKurz.CheckedChanged, chkPerKurz.CheckedChanged, chkModDetaPrt.CheckedChanged
        Dim h() As CheckBox = {chkVnHori, chkNnHori, chkPerHori, chkDatHori, chkOnHori, chkOccHori, chkCauHori}
        Dim n() As NumericUpDown = {nudVnLst, nudNnLst, nudPerLst, nudDatLst, nudOrtLst, nudOccLst, nudCauLst}
        For i As Integer = 0 To h.Length - 1
            h(i).Enabled = n(i).Enabled AndAlso n(i).Value > 1 AndAlso pnlHori.Enabled
            If Not h(i).Enabled AndAlso Not boOptKeep Then h(i).Checked = False
        Next
        chkNnKurz.Enabled = chkNnDeta.Enabled AndAlso chkNnDeta.Checked
        chkPerKurz.Enabled = chkPerDeta.Enabled AndAlso chkPerDeta.Checked
        ' Link under the text only in the comfort form.
        Dim k() As CheckBox = {chkVnKomf, chkNnKomf, chkOnKomf, chkOccKomf, chkCauKomf}
        Dim l() As CheckBox = {chkVnLut, chkNnLut, chkOnLut, chkOccLut, chkCauLut}
        For i As Integer = 0 To k.Length - 1
            l(i).Enabled = k(i).Enabled AndAlso k(i).Checked
            If Not l(i).Enabled AndAlso Not boOptKeep Then l(i).Checked = False
        Next
        For Each c As Control In {lblModColNnam, nudModColNnam, lblModColTxtLnk, nudModColTxtLnk} : c.Enabled = chkModDetaPrt.Checked : Next
    End Sub

    Private Sub PnlHori_EnabledChanged(sender As Object, e As EventArgs) Handles pnlHori.EnabledChanged
        If Enabled Then NudLst_ValueChanged(Nothing, Nothing)
    End Sub

    ' The number of columns follows its label.
    Private Sub LblLst_EnabledChanged(sender As Object, e As EventArgs) Handles lblOrtLst.EnabledChanged, lblOccLst.EnabledChanged, lblCauLst.EnabledChanged
        If Not Enabled Then Exit Sub
        nudOrtLst.Enabled = lblOrtLst.Enabled : nudOccLst.Enabled = lblOccLst.Enabled : nudCauLst.Enabled = lblCauLst.Enabled
    End Sub

    ' At least one event of the anniversaries.
    Private Sub ChkJaTaBirt_CheckedChanged(sender As Object, e As EventArgs) Handles chkJaTaBirt.CheckedChanged
        If boOptKeep Then Exit Sub
        If Not chkJaTaBirt.Checked AndAlso Not chkJaTaDeat.Checked AndAlso Not chkJaTaMarr.Checked Then chkJaTaBirt.Checked = True
    End Sub

    Private Sub ChkSep_CheckedChanged(sender As Object, e As EventArgs) Handles chkSepVn.CheckedChanged, chkSepNn.CheckedChanged
        pnlSepVn.Enabled = chkSepVn.Checked : pnlSepNn.Enabled = chkSepNn.Checked
    End Sub

    ' Update lists: since a date (TT.MM.JJJJ) or for a number of days.
    Private Sub RdbAktual_CheckedChanged(sender As Object, e As EventArgs) Handles rdbAktual1.CheckedChanged, rdbAktual2.CheckedChanged
        txtDokAktual.Enabled = rdbAktual1.Checked : txtDokAktual2.Enabled = rdbAktual2.Checked
        TxtDokAktual_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub TxtDokAktual_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDokAktual.KeyPress, txtDokAktual2.KeyPress
        If Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) Then Exit Sub
        If sender Is txtDokAktual AndAlso e.KeyChar = "."c Then Exit Sub
        e.Handled = True
    End Sub

    ' sChanDate (yyyy.MM.dd) is the first day of changes that the update list shows.
    Private Sub TxtDokAktual_TextChanged(sender As Object, e As EventArgs) Handles txtDokAktual.TextChanged, txtDokAktual2.TextChanged
        Dim d As Date, n As Integer, ok As Boolean
        If rdbAktual2.Checked Then
            ok = Integer.TryParse(txtDokAktual2.Text, n)
            If ok Then sChanDate = Now.AddDays(-n).ToString("yyyy.MM.dd")
            txtDokAktual2.BackColor = If(ok, SystemColors.Window, Color.Pink)
        Else
            ok = Date.TryParseExact(txtDokAktual.Text, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d)
            If ok Then sChanDate = d.ToString("yyyy.MM.dd")
            txtDokAktual.BackColor = If(ok, SystemColors.Window, Color.Pink)
        End If
    End Sub

#End Region

#Region "Special characters, sub folders, names"

    Private Sub ChkEliSoZei_CheckedChanged(sender As Object, e As EventArgs) Handles chkEliSoZei.CheckedChanged, rdbEliSort.CheckedChanged
        pnlEli1.Enabled = chkEliSoZei.Checked : pnlEli2.Enabled = chkEliSoZei.Checked
    End Sub

    Private Sub ChkEliTxtKlam_CheckedChanged(sender As Object, e As EventArgs) Handles chkEliTxtKlamPO.CheckedChanged, chkEliTxtKlamCD.CheckedChanged
        pnlEliTxtKlamPO.Enabled = chkEliTxtKlamPO.Checked : pnlEliTxtKlamCD.Enabled = chkEliTxtKlamCD.Checked
    End Sub

    ' Only opening brackets "([{<" can be given, each once.
    Private Sub TxtEliTxtKlam_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEliTxtKlamPO.KeyPress, txtEliTxtKlamCD.KeyPress
        If Char.IsControl(e.KeyChar) Then Exit Sub
        If "([{<".IndexOf(e.KeyChar) < 0 OrElse CType(sender, TextBox).Text.IndexOf(e.KeyChar) > -1 Then e.Handled = True
    End Sub

    Private Sub TxtEliTxtKlam_TextChanged(sender As Object, e As EventArgs) Handles txtEliTxtKlamPO.TextChanged, txtEliTxtKlamCD.TextChanged
        Dim t As TextBox = CType(sender, TextBox)
        Dim s As String = New String(t.Text.Where(Function(c) "([{<".IndexOf(c) > -1).Distinct.ToArray)
        If s <> t.Text Then t.Text = s
    End Sub

    Private Sub ChkDiaDef_CheckedChanged(sender As Object, e As EventArgs) Handles chkDiaDef.CheckedChanged
        pnlDiaDef1.Enabled = chkDiaDef.Checked : pnlDiaDef2.Enabled = chkDiaDef.Checked
    End Sub

    Private Sub ChkUnknParShip_CheckedChanged(sender As Object, e As EventArgs) Handles chkUnknParShip.CheckedChanged
        pnlUnknParShip.Enabled = chkUnknParShip.Checked
    End Sub

    ' "¤" and ";" separate the fields of the .ofd file and cannot stand in these texts.
    Private Sub TxtNoSep_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUnknParShip.KeyPress, txtSourPre.KeyPress
        If e.KeyChar = "¤"c OrElse e.KeyChar = ";"c Then e.Handled = True
    End Sub

    Private Sub ChkSupEinDatTit_CheckedChanged(sender As Object, e As EventArgs) Handles chkSupEinDatTit.CheckedChanged
        chkSupEinDatAut.Enabled = chkSupEinDatTit.Checked
        If Not chkSupEinDatAut.Enabled AndAlso Not boOptKeep Then chkSupEinDatAut.Checked = False
    End Sub

    ' Single files in sub folders: a number of files per folder or a number of folders.
    Private Sub ChkEdInSd_CheckedChanged(sender As Object, e As EventArgs) Handles chkEdInSd.CheckedChanged, rdbEdInSd.CheckedChanged, rdbSdEd.CheckedChanged
        pnlEdInSdDat.Enabled = chkEdInSd.Checked
        nudEdInSd.Enabled = rdbEdInSd.Checked : nudSdEd.Enabled = rdbSdEd.Checked
    End Sub

    ' The font size of the names only counts when a group of names is chosen.
    Private Sub CmbName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameFont.SelectedIndexChanged, cmbNameCapi.SelectedIndexChanged, cmbItaName.SelectedIndexChanged
        pnlNameFont.Enabled = cmbNameFont.SelectedIndex > 0
        nudNameFont.Enabled = cmbNameFont.SelectedIndex > 0
    End Sub

#End Region

#Region "Data protection"

    ' Options that exclude each other: replace or suppress the date, replace the given names or
    ' keep the first letter, suppress or anonymise the person.
    Private Sub ChkDpr_CheckedChanged(sender As Object, e As EventArgs) Handles chkDprRepDate.CheckedChanged, chkDprSupDate.CheckedChanged,
            chkDprRepVnam.CheckedChanged, chkDpr1Vnam.CheckedChanged, chkDprSupIndi.CheckedChanged, chkDprAnoIndi.CheckedChanged,
            chkDprDateYr.CheckedChanged, chkDprSupOption.CheckedChanged
        chkDprDateYr.Enabled = Not chkDprSupDate.Checked
        If boOptKeep Then Exit Sub
        Dim pairs(,) As CheckBox = {{chkDprRepDate, chkDprSupDate}, {chkDprRepVnam, chkDpr1Vnam}, {chkDprSupIndi, chkDprAnoIndi}}
        For i As Integer = 0 To 2
            If sender Is pairs(i, 0) AndAlso pairs(i, 0).Checked Then pairs(i, 1).Checked = False
            If sender Is pairs(i, 1) AndAlso pairs(i, 1).Checked Then pairs(i, 0).Checked = False
        Next
        chkDprDateYr.Enabled = Not chkDprSupDate.Checked
        If Not chkDprDateYr.Enabled Then chkDprDateYr.Checked = False
    End Sub

    Private Sub ChkDprList_CheckedChanged(sender As Object, e As EventArgs) Handles chkDprList.CheckedChanged
        CheckDsListEnabled()
    End Sub

    Private Sub ChkDsIndi_CheckedChanged(sender As Object, e As EventArgs) Handles chkDsIndi.CheckedChanged
        pnlDsSp.Enabled = chkDsIndi.Checked
    End Sub

    ' A life is at least as long as the years after death: years since birth >= years since death.
    Private Sub NudDsJahre_ValueChanged(sender As Object, e As EventArgs) Handles nudTod.ValueChanged, nudGeburt.ValueChanged
        If Not boOptKeep AndAlso nudGeburt.Value < nudTod.Value Then nudGeburt.Value = Math.Min(nudGeburt.Maximum, nudTod.Value)
    End Sub

    ' Special cases: which rules apply after the method, and whether any is chosen.
    Private Sub ChkDprSf_CheckedChanged(sender As Object, e As EventArgs) Handles chkDprSfAddEltKi.CheckedChanged, chkDprSfAddNoDate.CheckedChanged,
            chkDprSfAftAll.CheckedChanged, chkDprSfAftDate.CheckedChanged, chkDprSfDeat.CheckedChanged, chkDprSfRemKiElt.CheckedChanged
        Dim rr() As CheckBox = {chkDprSfRemKiElt, chkDprSfRemPP, chkDprSfRemEltKi, chkDprSfRemNoDE}
        For Each c As CheckBox In rr : c.Enabled = chkDprSfDeat.Checked OrElse chkDprSfAddNoDate.Checked : Next
        chkDprSfAftDateB.Enabled = chkDprSfAftDate.Checked
        chkDprSfEltKiUns.Enabled = chkDprSfAddEltKi.Checked OrElse chkDprSfRemKiElt.Checked
        Dim any As Boolean = {chkDprSfDeat, chkDprSfAftAll, chkDprSfAftDate, chkDprSfAddEltKi, chkDprSfPaddP, chkDprSfAddNoDate,
                              chkDprSfRemKiElt, chkDprSfRemPP, chkDprSfRemEltKi, chkDprSfRemNoDE}.Any(Function(c) c.Checked)
        lblDprSfSelect.Visible = any : lblDprSfNoSelect.Visible = Not any
    End Sub

#End Region

End Class
