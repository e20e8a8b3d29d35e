' Events of the data field window: options that depend on others, the on/off buttons, the sort
' lists of the data groups, the sort order of the book, places, media and the special sort field.
Partial Public Class FrmDatenfelder

    ''' <summary>
    ''' Set to True while several controls change in one batch: SetDeps then returns at once,
    ''' disabled boxes are not unchecked in Dep_EnabledChanged, and ChkSoDat_CheckedChanged ignores
    ''' the events. Every batch must set it back to False, or dependencies stay frozen.
    ''' </summary>
    Private boNoDeps As Boolean

    ''' <summary>
    ''' Shows the content options of the book type bTyp (they share places in grpOptCont) and the
    ''' type-bound groups, then sets the dependent options.
    ''' </summary>
    Public Sub ShowTyp()
        ' Book type drives the cases below: 1, 2 and 3 each have their own set, 4 to 8 share one,
        ' and 9 plus any other value fall to Case Else.
        Dim t As Integer = OFB.bTyp
        ' Every control whose visibility depends on the book type. A control missing here keeps
        ' its visibility whatever type is chosen.
        Dim all() As Control = {chkPartnerNr, chkUnverh, chkEinPers, chkWeitPart, chkKindKomp, chkElternPartn, chkPartChil, chkAusKindAll,
            chkNoChild, chkElternElim, chkPartChilPlac, chkNoUnknParent, chkPartnership, chkEltern, chkKind, chkGeschw, chkElternPartn4,
            chkPartPart, chkAllKomp4F, chkAllKomp4, chkPartChil7, pnlStamm, chkEltPartKind, chkPartPartKind, chk1Link, chk1List, chk1Elt,
            chkRelaDate, chkRelaOrt, chkBezKind, chkRelaElim, chkPate, chkPateZusatz, chkTrauz, chkTrauzZusatz}
        Dim shown As New List(Of Control)
        ' Example: t = 6 shows the seven common 4–8 options, adds chkGeschw, and adds chk1Link,
        ' chk1List and chk1Elt because 6 < 7. t = 7 gets chkPartChil7, pnlStamm and the two
        ' "PartKind" options instead.
        Select Case t
            Case 1 : shown.AddRange({chkPartnerNr, chkUnverh, chkEinPers, chkWeitPart, chkKindKomp, chkElternPartn, chkPartChil, chkAusKindAll, chkNoChild})
            Case 2 : shown.AddRange({chkElternElim, chkKindKomp, chkPartChil, chkPartChilPlac, chkNoUnknParent})
            Case 3 : shown.Add(chkAusKindAll)
            Case 4 To 8
                shown.AddRange({chkPartnership, chkEltern, chkKind, chkElternPartn4, chkPartPart, chkAllKomp4F, chkAllKomp4})
                If t = 6 Then shown.Add(chkGeschw)
                If t >= 7 Then shown.AddRange({chkPartChil7, pnlStamm, chkEltPartKind, chkPartPartKind}) Else shown.AddRange({chk1Link, chk1List, chk1Elt})
            Case Else : shown.AddRange({chkPartnership, chkUnverh, chkEinPers, chkElternElim, chkPartChil})
        End Select
        ' Relation options are added for types up to 3, and godparent and witness options only for
        ' type 9, which reaches here through Case Else.
        If t <= 3 Then shown.AddRange({chkRelaDate, chkRelaOrt, chkBezKind, chkRelaElim})
        If t = 9 Then shown.AddRange({chkPate, chkPateZusatz, chkTrauz, chkTrauzZusatz})
        ' Contains on the list makes a control added twice harmless. Chosen options that are
        ' hidden keep their Checked state.
        For Each c As Control In all : c.Visible = shown.Contains(c) : Next
        ' Report group only for types 4 to 8, before/after sort only for 4 to 6, and the places
        ' switch only for type 3.
        grpBericht.Enabled = t >= 4 AndAlso t <= 8
        grpSrtVorNach.Enabled = t >= 4 AndAlso t <= 6
        chkPlaces.Enabled = t = 3
        ' Data groups of the sort tab
        If cmbDatGrp.Items.Count = 0 Then FillDatGrp() Else ShowDatGrp()
        ' Runs after visibility is set so that dependent states match the new type. CheckClose
        ' then decides whether the window may close.
        SetDeps()
        CheckClose()
        tssLabel.Text = ""
    End Sub

    ' Enabled state of every option that depends on another one.
    Private Sub SetDeps()
        ' Skipped during batch changes; the batch calls it once at the end.
        If boNoDeps Then Exit Sub
        ' Pattern: a "Komm" option is usable only when its field itself is output; "Pa" names are
        ' the partner's twin of the person option.
        chkKommBer.Enabled = chkBeruf.Checked : chkPaKommBer.Enabled = chkPaBeruf.Checked
        chkKommLBo.Enabled = chkBuergOrt.Checked OrElse chkLebensOrt.Checked
        chkPaKommLBo.Enabled = chkPaBuergOrt.Checked OrElse chkPaLebensOrt.Checked
        chkKommFnam.Enabled = chkFamName.Checked : chkPaKommFnam.Enabled = chkPaFamName.Checked
        chkKommHof.Enabled = chkHofname.Checked : chkPaKommHof.Enabled = chkPaHofname.Checked
        chkPaAdop.Enabled = chkAdop.Checked : chkKiAdop.Enabled = chkAdop.Checked
        chkKiNnamElt.Enabled = chkKiNnam.Checked
        grpSonstOptDB.Enabled = chkDbId.Checked
        ' Note options only where notes are written
        Dim boNote As Boolean = chkKommPers.Checked OrElse chkKommEhe.Checked OrElse chkPaKommPers.Checked OrElse chkPaKommEhe.Checked OrElse chkKiKomm.Checked
        chkZeilenschaltung.Enabled = boNote : chkNam3.Enabled = boNote : chkNoteIta.Enabled = boNote : chkNtxtRestZei.Enabled = boNote
        ' The replacement text needs both notes and the line-break option.
        txtCrErs.Enabled = boNote AndAlso chkZeilenschaltung.Checked
        ' Content of the book types
        chkEinPers.Enabled = chkUnverh.Checked
        chkNoChild.Enabled = Not chkAusKindAll.Checked
        chkPartChilPlac.Enabled = chkPartChil.Checked
        chkReliTauf.Enabled = chkTaufe.Checked
        chkElternPartn4.Enabled = chkPartnership.Checked : chkPartPart.Enabled = chkPartnership.Checked
        chkPartChil7.Enabled = chkKind.Checked
        ' Chained: chkKind enables chkPartChil7, which in turn enables this. Unchecking chkKind
        ' disables chkPartChil7, and Dep_EnabledChanged unchecks it. Its CheckedChanged runs
        ' SetDeps again, which then disables and unchecks this box too.
        chkEltPartKind.Enabled = chkPartChil7.Checked AndAlso chkEltern.Checked
        chkPartPartKind.Enabled = chkPartChil7.Checked AndAlso chkPartPart.Checked
        chkStammPartChil.Enabled = chkPartChil7.Checked
        ' Enabled when at least one of the five type 4–8 content options is chosen.
        chkAllKomp4.Enabled = chkPartnership.Checked OrElse chkEltern.Checked OrElse chkKind.Checked OrElse chkElternPartn4.Checked OrElse chkPartPart.Checked
        chkAllKomp4F.Enabled = chkAllKomp4.Checked
        chk1Link.Enabled = chk1List.Checked
        ' Relations
        For Each c As Control In {chkRelaEvent, chkRelaDate, chkRelaOrt, chkBezKind, chkRelaElim, chkPate, chkPateZusatz, chkTrauz, chkTrauzZusatz, chkKiElBez}
            c.Enabled = chkWeiBez.Checked
        Next
        chkDelResnNote.Enabled = chkResnNote.Checked
        ' Layout
        chkRepAmpArab.Enabled = Not chkDelAmp.Checked AndAlso Not chkRepAmpRom.Checked
        chkRepAmpRom.Enabled = Not chkDelAmp.Checked AndAlso Not chkRepAmpArab.Checked
        chkDelAmp.Enabled = Not chkRepAmpArab.Checked AndAlso Not chkRepAmpRom.Checked
        ' A replacement text applies only when one of the two replace options is chosen.
        txtRepAmp.Enabled = chkRepAmpArab.Checked OrElse chkRepAmpRom.Checked
        chkNaviNmbr.Enabled = chkGesamtDat.Checked
        ' Font options are only relevant when the size differs from 100.
        pnlFontDfNo.Enabled = nudFontDfNo.Value <> 100
        pnlMarkZ.Enabled = chkMarkZei.Checked
        chk1LineBD.Enabled = Not chkNewLineB.Checked
        chkNewLineMuD.Enabled = chkNewLineDf.Checked : chkNewLineMuE.Enabled = chkNewLineE.Checked
        cmbRufNam.Enabled = chkRufNam.Checked
        pnlAltName.Enabled = chkAltName.Checked
        txtCont2.Enabled = chkCont2.Checked
        txt1TagsIn.Enabled = chk1TagsIn.Checked
        chkExidLink.Enabled = rdbExidLink.Checked
        ' Places
        tabPlaces0.Enabled = chkPlaces.Checked
        ' Coordinate options matter only if at least one of the three map services is chosen.
        grpOptLaLo.Enabled = chkPlacesGoMap.Checked OrElse chkPlacesOsm.Checked OrElse chkPlacesWiMap.Checked
        grpOptHist.Enabled = chkPlacesHist.Checked : grpOptHistSpec.Enabled = chkPlacesHistSpec.Checked
        cmbPlacesUmapSer.Enabled = chkPlacesUmap.Checked : nudPlacesUmap.Enabled = chkPlacesUmap.Checked : txtPlacesUmap.Enabled = chkPlacesUmap.Checked
        ' The uMap text box turns pink when uMap is chosen but the text is blank. Because
        ' txtPlacesUmap.TextChanged also calls SetDeps, the colour follows typing.
        txtPlacesUmap.BackColor = If(chkPlacesUmap.Checked AndAlso txtPlacesUmap.Text.Trim.Length = 0, Color.Pink, SystemColors.Window)
        ' Media: photos and other media of person, partner, child
        Dim boF As Boolean = chkPeFoto.Checked OrElse chkPaFoto.Checked OrElse chkChFoto.Checked
        Dim boM As Boolean = chkPeMediaAndere.Checked OrElse chkPaMediaAndere.Checked OrElse chkChMediaAndere.Checked
        grpMedienFoto.Enabled = boF : grpMedienFotoNam.Enabled = boF OrElse boM
        ' Photo layout defaults do not apply when photos are only linked (rdbFotoLink).
        grpMedienFotoDef.Enabled = boF AndAlso Not rdbFotoLink.Checked : pnlMedPic.Enabled = boF AndAlso Not rdbFotoLink.Checked
        pnlMedLnk.Enabled = boM : grpMedienKopie.Enabled = boF OrElse boM : pnlMedienVerz.Enabled = boF OrElse boM : grpMedienAus.Enabled = boF OrElse boM
        chkMedLnkEve.Enabled = boM AndAlso rdbMedLnkIF.Checked
        pnlFotoIF.Enabled = rdbMedPicIF.Checked
    End Sub

    ''' <summary>
    ''' One handler for every box, button and text whose change can alter an enabled state. It
    ''' simply recomputes all dependent states.
    ''' </summary>
    Private Sub Dep_Changed(sender As Object, e As EventArgs) Handles chk1List.CheckedChanged, chk1TagsIn.CheckedChanged, chkAdop.CheckedChanged,
        chkAllKomp4.CheckedChanged, chkAltName.CheckedChanged, chkAusKindAll.CheckedChanged, chkBeruf.CheckedChanged, chkBezKind.CheckedChanged,
        chkBuergOrt.CheckedChanged, chkCont2.CheckedChanged, chkDbId.CheckedChanged, chkDelAmp.CheckedChanged, chkEinPers.CheckedChanged,
        chkEltPartKind.CheckedChanged, chkEltern.CheckedChanged, chkElternPartn4.CheckedChanged, chkFamName.CheckedChanged, chkFontDf.CheckedChanged,
        chkFontNo.CheckedChanged, chkFontSo.CheckedChanged, chkGesamtDat.CheckedChanged, chkHofname.CheckedChanged, chkKiAdop.CheckedChanged,
        chkKiNnam.CheckedChanged, chkKiNnamElt.CheckedChanged, chkKind.CheckedChanged, chkKommBer.CheckedChanged, chkKommEhe.CheckedChanged,
        chkKommPers.CheckedChanged, chkLebensOrt.CheckedChanged, chkMarkZei.CheckedChanged, chkNamLz.CheckedChanged, chkNewLineB.CheckedChanged,
        chkNewLineDf.CheckedChanged, chkNewLineE.CheckedChanged, chkPaAdop.CheckedChanged, chkPaBeruf.CheckedChanged, chkPaBuergOrt.CheckedChanged,
        chkPaFamName.CheckedChanged, chkPaFoto.CheckedChanged, chkPaHofname.CheckedChanged, chkPaKommBer.CheckedChanged, chkPaKommEhe.CheckedChanged,
        chkPaKommPers.CheckedChanged, chkPaLebensOrt.CheckedChanged, chkPaMediaAndere.CheckedChanged, chkPartChil.CheckedChanged,
        chkPartChil7.CheckedChanged, chkPartPart.CheckedChanged, chkPartPartKind.CheckedChanged, chkPartnership.CheckedChanged,
        chkPeFoto.CheckedChanged, chkPeMediaAndere.CheckedChanged, chkChFoto.CheckedChanged, chkChMediaAndere.CheckedChanged, chkKiKomm.CheckedChanged,
        chkPlaces.CheckedChanged, chkPlacesGoMap.CheckedChanged, chkPlacesHist.CheckedChanged, chkPlacesHistSpec.CheckedChanged, chkPlacesOsm.CheckedChanged,
        chkPlacesUmap.CheckedChanged, chkPlacesWiMap.CheckedChanged, chkRepAmpArab.CheckedChanged, chkRepAmpRom.CheckedChanged, chkResnNote.CheckedChanged,
        chkRufNam.CheckedChanged, chkRufSep.CheckedChanged, chkStammPartChil.CheckedChanged, chkTaufe.CheckedChanged, chkUnverh.CheckedChanged,
        chkWeiBez.CheckedChanged, chkZeilenschaltung.CheckedChanged, rdbExidLink.CheckedChanged, rdbFotoLink.CheckedChanged, rdbMedLnkEnd.CheckedChanged,
        rdbMedLnkIF.CheckedChanged, rdbMedPicEnd.CheckedChanged, rdbMedPicIF.CheckedChanged, txtPlacesUmap.TextChanged
        SetDeps()
    End Sub

    ' An option that is switched off by another one is no longer chosen; not while another window
    ' holds this one (Enabled False on the form).
    Private Sub Dep_EnabledChanged(sender As Object, e As EventArgs) Handles chkAdop.EnabledChanged, chkAllKomp4.EnabledChanged,
        chkDelAmp.EnabledChanged, chkEltPartKind.EnabledChanged, chkEltern.EnabledChanged, chkElternPartn4.EnabledChanged, chkKiAdop.EnabledChanged,
        chkPaAdop.EnabledChanged, chkPartChil7.EnabledChanged, chkPartPart.EnabledChanged, chkPartPartKind.EnabledChanged,
        chkRepAmpArab.EnabledChanged, chkRepAmpRom.EnabledChanged, chkStammPartChil.EnabledChanged
        ' Every handled sender is a CheckBox, so the cast holds.
        Dim c As CheckBox = CType(sender, CheckBox)
        If Not c.Enabled AndAlso Enabled AndAlso Not boNoDeps Then c.Checked = False
    End Sub

    ' The font size of data fields, notes and sources applies only when it differs from 100 %.
    Private Sub NudFontDfNo_ValueChanged(sender As Object, e As EventArgs) Handles nudFontDfNo.ValueChanged
        lblFontDf.ForeColor = If(nudFontDfNo.Value = 100, SystemColors.GrayText, SystemColors.ControlText)
        SetDeps()
    End Sub

    ' Person (cmdDatFeldEinAus) and partner (cmdDfPartEinAus) data fields all on or all off.
    Private Sub CmdDatFeldEinAus_Click(sender As Object, e As EventArgs) Handles cmdDatFeldEinAus.Click, cmdDfPartEinAus.Click
        ' The partner button selects boxes named "chkPa…". The person button takes all the others
        ' except the child boxes "chkKi…", which neither button touches.
        Dim boPa As Boolean = sender Is cmdDfPartEinAus
        Dim lst As New List(Of CheckBox)
        ' Only direct children of grpDatFeld are scanned; boxes inside nested panels are not
        ' included.
        For Each c As Control In grpDatFeld.Controls
            If TypeOf c Is CheckBox AndAlso c.Name.StartsWith("chkPa") = boPa AndAlso Not c.Name.StartsWith("chkKi") Then lst.Add(CType(c, CheckBox))
        Next
        ' Toggle: if every box is already on, all go off; otherwise all go on. An empty list gives
        ' All = True, so bo is False and nothing changes.
        Dim bo As Boolean = Not lst.All(Function(c) c.Checked)
        ' Dependencies are held back while the loop runs. The single SetDeps afterwards then
        ' disables and unchecks whatever became dependent.
        boNoDeps = True
        For Each c As CheckBox In lst : c.Checked = bo : Next
        boNoDeps = False
        SetDeps()
    End Sub

    ' All visible content options of the book type on or off.
    Private Sub CmdSoOptEinAus_Click(sender As Object, e As EventArgs) Handles cmdSoOptEinAus.Click
        Dim lst As New List(Of CheckBox)
        ' Only visible boxes count, so the toggle affects just the options ShowTyp shows for the
        ' current type.
        For Each c As Control In grpOptCont.Controls
            If TypeOf c Is CheckBox AndAlso c.Visible Then lst.Add(CType(c, CheckBox))
        Next
        Dim bo As Boolean = Not lst.All(Function(c) c.Checked)
        boNoDeps = True
        For Each c As CheckBox In lst : c.Checked = bo : Next
        boNoDeps = False
        SetDeps()
    End Sub

    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        ' The visibility per book type has to be applied again after the options are reset.
        InitOptionForm()
        ShowTyp()
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        Close()
    End Sub

    Private Sub CmdExplHofname_Click(sender As Object, e As EventArgs) Handles cmdExplHofname.Click
        ' Information box: message text 317 with field text 69 as caption.
        MessageBox.Show(OFB.lMs(317), OFB.lFd(69), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub CmdImpressDel_Click(sender As Object, e As EventArgs) Handles cmdImpressDel.Click
        txtImpress.Text = ""
    End Sub

    ' Media folder: chosen with the folder dialog; a missing folder shows the button pink.
    Private Sub CmdMedienVerz_Click(sender As Object, e As EventArgs) Handles cmdMedienVerz.Click
        ' The dialog starts at the current folder only when that folder exists.
        If txtMedienVerz.Text.Length > 0 AndAlso IO.Directory.Exists(txtMedienVerz.Text) Then fbdMedienVerz.SelectedPath = txtMedienVerz.Text
        ' On Cancel the previous path stays and is checked again below.
        If fbdMedienVerz.ShowDialog(Me) = DialogResult.OK Then txtMedienVerz.Text = fbdMedienVerz.SelectedPath
        CheckMedVerz()
    End Sub

    Private Sub CmdLoeMedVerz_Click(sender As Object, e As EventArgs) Handles cmdLoeMedVerz.Click
        txtMedienVerz.Text = ""
        CheckMedVerz()
    End Sub

    Public Sub CheckMedVerz()
        ' An empty path counts as valid (no media folder). Only a path that is set but not present
        ' is an error.
        Dim bo As Boolean = txtMedienVerz.Text.Length = 0 OrElse IO.Directory.Exists(txtMedienVerz.Text)
        cmdMedienVerz.BackColor = If(bo, SystemColors.Control, Color.Pink)
        ' The message text is shown without its leading "!" characters.
        tssLabel.Text = If(bo, "", OFB.lMs(13).TrimStart("!"c))
    End Sub

    ' Watermark picture of the pages.
    Private Sub CmdWasZeiLade_Click(sender As Object, e As EventArgs) Handles cmdWasZeiLade.Click
        ' One filter entry covering gif, jpg and png. The file name is cleared so the dialog does
        ' not preselect the last picture.
        fileLade.Filter = "*.gif;*.jpg;*.png|*.gif;*.jpg;*.png" : fileLade.FileName = ""
        If fileLade.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The path is stored in OFB and also shown in the text box.
        OFB.sWasZeiFile = fileLade.FileName : txtWasZeiDatei.Text = fileLade.FileName
        txtWasZeiDatei.BackColor = SystemColors.Window
    End Sub

    Private Sub CmdWasZeiDel_Click(sender As Object, e As EventArgs) Handles cmdWasZeiDel.Click
        OFB.sWasZeiFile = "" : txtWasZeiDatei.Text = ""
        txtWasZeiDatei.BackColor = SystemColors.Window
    End Sub

    ' Default regions of the maps of historic.place (Europe) and of its special theme.
    Private Sub CmdOptHist_Click(sender As Object, e As EventArgs) Handles cmdOptHist.Click, cmdOptHistSpec.Click
        ' The first button fills the Europe boxes, the second the special-theme boxes. The four
        ' values go to the boxes by position.
        Dim t() As TextBox = If(sender Is cmdOptHist, {txtHistLaO, txtHistLaU, txtHistLoO, txtHistLoU}, {txtHistSpLaO, txtHistSpLaU, txtHistSpLoO, txtHistSpLoU})
        ' Example for cmdOptHist: txtHistLaO gets 65, txtHistLaU 36, txtHistLoO -22, txtHistLoU
        ' 30. IsCoord accepts all of them (|v| ≤ 90 or ≤ 180).
        Dim v() As String = If(sender Is cmdOptHist, {"65", "36", "-22", "30"}, {"60", "30", "17", "129"})
        For i As Integer = 0 To 3 : t(i).Text = v(i) : Next
    End Sub

    ' Coordinates: whole degrees, with sign.
    Private Sub TxtHist_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHistLaO.KeyPress, txtHistLaU.KeyPress,
        txtHistLoO.KeyPress, txtHistLoU.KeyPress, txtHistSpLaO.KeyPress, txtHistSpLaU.KeyPress, txtHistSpLoO.KeyPress, txtHistSpLoU.KeyPress
        ' Control characters such as Backspace stay allowed. Pasted text bypasses KeyPress, and a
        ' misplaced "-" can still be typed, so TxtHist_TextChanged checks the value again.
        If Not (Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "-"c OrElse Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub TxtHist_TextChanged(sender As Object, e As EventArgs) Handles txtHistLaO.TextChanged, txtHistLaU.TextChanged,
        txtHistLoO.TextChanged, txtHistLoU.TextChanged, txtHistSpLaO.TextChanged, txtHistSpLaU.TextChanged, txtHistSpLoO.TextChanged, txtHistSpLoU.TextChanged
        Dim t As TextBox = CType(sender, TextBox)
        ' Pink marks a value that IsCoord rejects; the window cannot close while an enabled box is
        ' pink.
        t.BackColor = If(IsCoord(t), SystemColors.Window, Color.Pink)
        CheckClose()
    End Sub

    Private Function IsCoord(t As TextBox) As Boolean
        Dim v As Integer
        ' Boxes named with "La" accept up to ±90, all others up to ±180. Example: "-95" fails in
        ' txtHistSpLaU but passes in txtHistSpLoU.
        Dim m As Integer = If(t.Name.Contains("La"), 90, 180)
        ' Empty or non-numeric text fails TryParse and counts as invalid.
        Return Integer.TryParse(t.Text, v) AndAlso Math.Abs(v) <= m
    End Function

    ' Tags of level 1 for the "in" form: upper case letters, digits, "_" and ";".
    Private Sub Txt1TagsIn_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt1TagsIn.KeyPress
        ' Letters are converted to upper case before the check, so typing "b" gives "B".
        e.KeyChar = Char.ToUpper(e.KeyChar)
        ' Char.IsLetterOrDigit accepts any Unicode letter, not only A–Z.
        If Not (Char.IsLetterOrDigit(e.KeyChar) OrElse e.KeyChar = "_"c OrElse e.KeyChar = ";"c OrElse Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    ' Close only with a valid sort order, special field and coordinates.
    Private Sub CheckClose()
        ' Starts from the sort order result that CheckSrtAus stored.
        Dim bo As Boolean = OFB.boSrtAusOk
        For Each t As TextBox In {txtHistLaO, txtHistLaU, txtHistLoO, txtHistLoU, txtHistSpLaO, txtHistSpLaU, txtHistSpLoO, txtHistSpLoU}
            ' Control.Enabled is False when the box or its container is disabled, so coordinates
            ' of a switched-off map option do not block closing.
            If t.Enabled AndAlso Not IsCoord(t) Then bo = False
        Next
        cmdSchliessen.Enabled = bo
        ' When closing is blocked, the explanation text of lblSrtSoDatExp3 is shown.
        lblSonstOptRuf.Text = If(bo, "", lblSrtSoDatExp3.Text)
    End Sub

    '---------------------------------------------------------------- sort order of the book
    Private Sub CmbSrt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSrt1.SelectedIndexChanged,
        cmbSrt2.SelectedIndexChanged, cmbSrt3.SelectedIndexChanged, cmbSrt4.SelectedIndexChanged
        CheckSrtAus()
    End Sub

    ''' <summary>
    ''' The sort keys of the persons (bSoI: columns of sSortP, 1 surname, 2 given name, 3 date,
    ''' 4 special field) from cmbSrt1..4. The order is valid when the first key is set and no key
    ''' repeats; otherwise the combos show pink and the window stays open.
    ''' </summary>
    Public Sub CheckSrtAus()
        Dim cb() As ComboBox = {cmbSrt1, cmbSrt2, cmbSrt3, cmbSrt4}
        ' Index 0 means "no key"; the first combo must hold a real key.
        Dim bo As Boolean = cmbSrt1.SelectedIndex > 0
        For i As Integer = 0 To 3
            ' SelectedIndex -1 (nothing chosen) is treated as 0.
            Dim k As Integer = Math.Max(0, cb(i).SelectedIndex)
            OFB.bSoI(i) = k
            ' A key is a duplicate if any other combo has the same index; two empty combos (0) are
            ' not duplicates. Example: cmbSrt1 = 1 and cmbSrt3 = 1 turns both pink and the order
            ' invalid.
            Dim dup As Boolean = k > 0 AndAlso Array.FindIndex(cb, Function(c) c IsNot cb(i) AndAlso c.SelectedIndex = k) >= 0
            ' The first combo is pink also when it is empty.
            cb(i).BackColor = If(dup OrElse (i = 0 AndAlso k = 0), Color.Pink, SystemColors.Window)
            If dup Then bo = False
        Next
        OFB.boSrtEnd = rdbDatSrt2.Checked
        ' Must be stored before CheckClose reads OFB.boSrtAusOk.
        OFB.boSrtAusOk = bo
        CheckClose()
    End Sub

    Private Sub CmdSrtNeu_Click(sender As Object, e As EventArgs) Handles cmdSrtNeu.Click
        ' Standard keys 1, 2, 3 and none. Each assignment raises CmbSrt_SelectedIndexChanged, so
        ' combos can briefly show pink until the last one is set.
        cmbSrt1.SelectedIndex = 1 : cmbSrt2.SelectedIndex = 2 : cmbSrt3.SelectedIndex = 3 : cmbSrt4.SelectedIndex = 0
        rdbDatSrt1.Checked = True
        ' True is the same argument ChkSoDat_CheckedChanged passes when chkSoDat itself changed.
        CheckSrtSoDat(True)
    End Sub

    Private Sub ChkSoDat_CheckedChanged(sender As Object, e As EventArgs) Handles chkSoDat.CheckedChanged, cmbSoDat.SelectedIndexChanged,
        txtSoDat1.TextChanged, txtSoDat2.TextChanged, txtSoDat3.TextChanged
        ' Guard against re-entry: any change to these controls made while CheckSrtSoDat runs
        ' returns here at once.
        If boNoDeps Then Exit Sub
        boNoDeps = True
        CheckSrtSoDat(sender Is chkSoDat)
        boNoDeps = False
    End Sub

    Private Sub CmdLoeSoDat_Click(sender As Object, e As EventArgs) Handles cmdLoeSoDat.Click
        ' Clearing the five controls must not run the check five times; the single call afterwards
        ' handles it.
        boNoDeps = True
        txtSoDat1.Text = "" : txtSoDat2.Text = "" : txtSoDat3.Text = "" : cmbSoDat.SelectedIndex = 0 : chkSoDat.Checked = False
        boNoDeps = False
        CheckSrtSoDat(False)
    End Sub

    '---------------------------------------------------------------- order inside the data groups
    ' The data groups of the sort tab in the program language, the chosen one kept.
    Public Sub FillDatGrp()
        ' Keeps the chosen group across a refill, for example after a language change; -1 becomes
        ' 0.
        Dim d As Integer = Math.Max(0, cmbDatGrp.SelectedIndex)
        cmbDatGrp.Items.Clear()
        ' The seven entries map by position to cases 0–6 of DatGrpArr, so their order must match.
        ' When the text lookup yields Nothing, the number is shown instead.
        For Each i As Integer In {13, 14, 142, 143, 144, 159, 151} : cmbDatGrp.Items.Add(If(OFB.lFd(i), CStr(i))) : Next
        cmbDatGrp.SelectedIndex = d
    End Sub

    ' Order arrays of the groups of cmbDatGrp and the names of their entries.
    Private Function DatGrpArr(ByRef n As Integer, ByRef sNam() As String) As Integer()
        sNam = Nothing
        ' Case Else covers group 6 and also SelectedIndex -1.
        Select Case cmbDatGrp.SelectedIndex
            ' Entry names are the captions of these boxes. Their order gives the names for entry
            ' numbers 1 to 15, so the n-th box names entry n.
            Case 0 : n = OFB.bAnzOutI : sNam = {chkHofname, chkKarteiNr, chkLebensOrt, chkBuergOrt, chkAusbild, chkBeruf, chkQuelleP, chkReligion, chkDivers,
                chkSpGrpPers, chkStdAtt, chkStdEvePers, chkStdLds, chkKommPers, chkAdresse}.Select(Function(c) c.Text).ToArray : Return OFB.bOutIo ' fields 1-15 as dfI (OFB.OptionTransfer.vb)
            Case 1 : n = OFB.bAnzOutF : sNam = {chkSpGrpEhe, chkStdLds, chkStdEveEhe, chkQuelleE, chkKommEhe, chkAdresseF}.Select(Function(c) c.Text).ToArray : Return OFB.bOutFo ' as dfF
            Case 2 : n = OFB.bIattr : sNam = OFB.sIattr : Return OFB.bOutIao
            Case 3 : n = OFB.bIeven : sNam = OFB.sIeven : Return OFB.bOutIeo
            Case 4 : n = OFB.bFeven : sNam = OFB.sFeven : Return OFB.bOutFeo
            ' No name list here, so sNam stays Nothing and ShowDatGrp shows bare numbers.
            Case 5 : n = OFB.b2Tag : Return OFB.bOut2To
            Case Else : n = OFB.bSrtSo : sNam = OFB.sSourNam : Return OFB.bOutSo
        End Select
    End Function

    Private Sub ShowDatGrp()
        Dim n As Integer, sNam() As String = Nothing
        Dim a() As Integer = DatGrpArr(n, sNam)
        ' The selection is remembered because Items.Clear drops it.
        Dim k As Integer = lstDatGrp.SelectedIndex
        lstDatGrp.Items.Clear() : grpDatGrp.Text = cmbDatGrp.Text
        If a Is Nothing Then Exit Sub
        ' Lists at most n entries and never more than the array holds. Example: n = 15 with an
        ' array of 20 shows 15 rows.
        For i As Integer = 0 To Math.Min(n, a.Length) - 1
            Dim s As String = CStr(a(i))
            ' Each array value is a 1-based entry number. Example: a(i) = 3 shows "3  " plus
            ' sNam(2) with ";" turned into spaces. Out-of-range values show only the number.
            If sNam IsNot Nothing AndAlso a(i) > 0 AndAlso a(i) <= sNam.Length Then s &= "  " & If(sNam(a(i) - 1), "").Replace(";", " ")
            lstDatGrp.Items.Add(s)
        Next
        ' Restores the row if it still exists; -1 simply leaves no selection.
        If k < lstDatGrp.Items.Count Then lstDatGrp.SelectedIndex = k
    End Sub

    Private Sub CmbDatGrp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDatGrp.SelectedIndexChanged
        ' Clears the row so the new group does not inherit the old row index through ShowDatGrp.
        lstDatGrp.SelectedIndex = -1
        ShowDatGrp()
    End Sub

    ' Moves the chosen entry to the top, one up, one down or to the end of its group.
    Private Sub CmdSrtMove_Click(sender As Object, e As EventArgs) Handles cmdSrtFst.Click, cmdSrtUp.Click, cmdSrtDwn.Click, cmdSrtLst.Click
        Dim n As Integer, sNam() As String = Nothing
        Dim a() As Integer = DatGrpArr(n, sNam)
        Dim i As Integer = lstDatGrp.SelectedIndex
        ' Nothing happens without a selected row inside the first n entries.
        If a Is Nothing OrElse i < 0 OrElse i >= n Then Exit Sub
        Dim j As Integer
        ' Example with n = 6 and i = 2: first gives j = 0, last j = 5, up j = 1, down j = 3. At i
        ' = 0, up stays 0.
        If sender Is cmdSrtFst Then
            j = 0
        ElseIf sender Is cmdSrtLst Then
            j = n - 1
        ElseIf sender Is cmdSrtUp Then
            j = Math.Max(0, i - 1)
        Else
            j = Math.Min(n - 1, i + 1)
        End If
        ' Remove and insert shift the entries between i and j. Example: [4,1,2,3] with i = 0 to
        ' the end gives [1,2,3,4].
        Dim l As List(Of Integer) = a.Take(n).ToList
        Dim v As Integer = l(i)
        l.RemoveAt(i) : l.Insert(j, v)
        ' Writes the new order back into the array that DatGrpArr returned.
        For k As Integer = 0 To n - 1 : a(k) = l(k) : Next
        ShowDatGrp()
        ' Selects the moved entry at its new place, overriding the row ShowDatGrp restored.
        lstDatGrp.SelectedIndex = j
    End Sub

    ' The group back to its standard order.
    Private Sub CmdSrtNew_Click(sender As Object, e As EventArgs) Handles cmdSrtNew.Click
        Dim n As Integer, sNam() As String = Nothing
        Dim a() As Integer = DatGrpArr(n, sNam)
        If a Is Nothing Then Exit Sub
        ' Standard order: position k gets entry number k + 1, so the entries read 1, 2, 3 and so
        ' on.
        For k As Integer = 0 To Math.Min(n, a.Length) - 1 : a(k) = k + 1 : Next
        ShowDatGrp()
    End Sub
End Class
