Imports GedcomConv.GedcomConverterForm

Partial Public Class Convert

#Region "Log-File-Ende"
  Private Function OutGedSummary() As String
    Dim sTxt0 As String, sDateSumText As String
    Dim sLogText0 As String = "", sLogText1 As String = ""
    Dim i As Integer

    ' sTxt is cleared here, so text from a previous run does not carry into this summary.
    sTxt = ""

    'Teil 0-1: Statistik von Gedcom-Input
    sTxt0 = vbCrLf & iCntGedO.ToString("#,##0") & Base.InsDat(Messages(3), sGedFiNaO, "", "", "") 'Anzahl Datensätze sind eingelesen aus: xxx

    If iLogG > 0 Then sTxt0 &= Base.InsDat(Messages(59), iLogG.ToString("#,##0"), "", "", "") 'Anzahl längenzensierter Gedcom-Input-Records:

    If bCntS(52) > 0 Then sTxt0 &= Base.InsDat(Messages(117), bCntS(52).ToString("#,##0"), "", "", "")

    If bCntS(22) > 0 Then sTxt0 &= Base.InsDat(Messages(36), bCntS(22).ToString("#,##0"), "", "", "")

    'inner Block Replace
    If bCntS(40) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(40).ToString("#,##0"), My.Forms.GedcomConverterForm.chkConc2Vorz.Text, "", "")
    ' The label is the checkbox caption, so the log shows the text currently on the form.
    If bCntS(54) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(54).ToString("#,##0"), My.Forms.GedcomConverterForm.chkTag2Uc.Text, "", "")
    If bCntS(77) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(77).ToString("#,##0"), My.Forms.GedcomConverterForm.chkId2Uc.Text, "", "")
    If bCntS(79) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(79).ToString("#,##0"), My.Forms.GedcomConverterForm.chkDate2Uc.Text, "", "")
    'inner Block Replace

    If bCntS(60) > 0 Then sTxt0 &= Base.InsDat(Messages(125), bCntS(60).ToString("#,##0"), "", "", "")
    If bCntS(78) > 0 Then sTxt0 &= Base.InsDat(Messages(85), bCntS(78).ToString("#,##0"), "", "", "") 'aus INDI.NAME entfernt:
    If bCntS(16) > 0 Then sTxt0 &= Base.InsDat(Messages(84), bCntS(16).ToString("#,##0"), "", "", "") 'aus Gedcom-Input entfernt:

    ' The line shows iCntMRrep next to bCntS(17), but only bCntS(17) decides whether it is
    ' written.
    If bCntS(17) > 0 Then sTxt0 &= Base.InsDat(Messages(83), iCntMRrep.ToString("#,##0"), bCntS(17).ToString("#,##0"), "", "") 'Obsolete Sätze ersetzt: 9999 --> 9999999
    If bCntS(58) > 0 Then sTxt0 &= Base.InsDat(Messages(74), bCntS(58).ToString("#,##0"), "", "", "")
    If bCntS(25) > 0 Then sTxt0 &= Base.InsDat(Messages(67), bCntS(25).ToString("#,##0"), "", "", "")
    If bCntS(26) > 0 Then sTxt0 &= Base.InsDat(Messages(68), bCntS(26).ToString("#,##0"), "", "", "")
    If bCntS(15) > 0 Then sTxt0 &= Base.InsDat(Messages(141), bCntS(15).ToString("#,##0"), "", "", "") ' Anz Zeilen aus GROUP entfernt:
    If bCntS(38) > 0 Then sTxt0 &= Base.InsDat(Messages(88), bCntS(38).ToString("#,##0"), "", "", "") ' Anz .REFN entfernt:
    If bCntS(82) > 0 Then sTxt0 &= Base.InsDat(Messages(167), bCntS(82).ToString("#,##0"), "", "", "") ' Anz .TAG / _TYPE entfernt:
    If bCntS(37) > 0 Then sTxt0 &= Base.InsDat(Messages(75), bCntS(37).ToString("#,##0"), "", "", "") ' Anz ID-Verweise bereinigt: ((xx)):
    If bCntS(61) > 0 Then sTxt0 &= Base.InsDat(Messages(126), bCntS(61).ToString("#,##0"), "", "", "") ' Anz UID mod. aus Gedcom-Input entfernt:
    If bCntS(62) > 0 Then sTxt0 &= Base.InsDat(Messages(129), bCntS(62).ToString("#,##0"), "", "", "") ' Anz Traueintr. ergänzt bzw. berichtigt: MARR-Y
    If bCntS(63) > 0 Then sTxt0 &= Base.InsDat(Messages(147), bCntS(63).ToString("#,##0"), "", "", "") ' Anz Datenzeil MULTIMEDIA entfernt:

    If bCntS(74) > 0 Then sTxt0 &= Base.InsDat(Messages(153), bCntS(74).ToString("#,##0"), "", "", "") ' Anz Datum nach Textstellen entnommen:
    If bCntS(80) > 0 Then sTxt0 &= Base.InsDat(Messages(158), bCntS(80).ToString("#,##0"), "_PLAC/_PLAC_DEFN", "", "") ' Anz _PLAC-Tags der Input-Datei entfernt:
    If iRecP > 0 Then sTxt0 &= Base.InsDat(Messages(159), iRecP.ToString("#,##0"), "_PLAC/_PLAC_DEFN", "", "") ' Anz Record OBJE/_PLAC der Input-Datei entfernt:

    'TAGs im Rohzustand
    If bCntS(19) > 0 Then sTxt0 &= Base.InsDat(Messages(25), bCntS(19).ToString("#,##0"), "BK_EVN>ASSO", "", "") 'Anzahl Verknüpfungen zu EVEN/BIRT/DEAT/MARR ergänzt:
    ' The first placeholder combines the iCntRi count with the record type, for example "1,234
    ' NOTE". The line is written based on iCntRd, not iCntRi.
    If iCntRd(0) > 0 Then sTxt0 &= Base.InsDat(Messages(23), iCntRi(0).ToString("#,##0") & " NOTE", iCntRd(0), "", "") 'Anzahl Datensätze kopiert: NOTE,SOUR,REPO
    If iCntRd(1) > 0 Then sTxt0 &= Base.InsDat(Messages(23), iCntRi(1).ToString("#,##0") & " SOUR", iCntRd(1), "", "")
    If iCntRd(2) > 0 Then sTxt0 &= Base.InsDat(Messages(23), iCntRi(2).ToString("#,##0") & " REPO", iCntRd(2), "", "")

    'Teil 0-2: Statistik von Gedcom-Input

    If bCntT(8) > 0 Then sTxt0 &= Base.InsDat(Messages(38), bCntT(8).ToString("#,##0"), "", "", "") 'Anzahl Geschlecht-Tags neu angelegt
    If bCntT(6) > 0 Then sTxt0 &= Base.InsDat(Messages(10), bCntT(6).ToString("#,##0"), "", "", "") 'Anzahl INDI.TITL in NAME
    If bCntT(13) > 0 Then sTxt0 &= Base.InsDat(Messages(82), bCntT(13).ToString("#,##0"), "", "", "") 'Anzahl Ungültige Yes/No-Wert ersetzt: yes/no zu Y/N
    If bCntT(16) > 0 Then sTxt0 &= Base.InsDat(Messages(113), bCntT(16).ToString("#,##0"), "", "", "") 'Anzahl VERS bei Produkten mit veralteter Version ersetzt:
    If bCntT(15) > 0 Then sTxt0 &= Base.InsDat(Messages(111), bCntT(15).ToString("#,##0"), "", "", "") 'Anzahl _CREA-tags entfernt:
    If bCntT(11) > 0 Then sTxt0 &= Base.InsDat(Messages(86), bCntT(11).ToString("#,##0"), "", "", "") 'Anzahl _UPD-tags entfernt:
    If bCntT(4) > 0 Then sTxt0 &= Base.InsDat(Messages(19), bCntT(4).ToString("#,##0"), "", "", "") 'Anzahl Unbekannte TAGs:
    If bCntT(12) > 0 Then sTxt0 &= Base.InsDat(Messages(79), bCntT(12).ToString("#,##0"), "", "", "") 'Anzahl Einzelne Schrägstriche ersetzt: / zu //

    If bCntS(9) > 0 Then sTxt0 &= Base.InsDat(Messages(14), bCntS(9).ToString("#,##0"), "", "", "") 'Anzahl Ersatz Input-Zeichensatz-Angabe:
    If bCntS(11) > 0 Then sTxt0 &= Base.InsDat(Messages(22), bCntS(11).ToString("#,##0"), "", "", "") 'Anzahl _TODO Umsetzungen realisiert:
    If bCntS(13) > 0 Then sTxt0 &= Base.InsDat(Messages(24), bCntS(13).ToString("#,##0"), "", "", "") 'Anzahl .BAPL-Tags vereinheitlicht
    If bCntS(18) > 0 Then sTxt0 &= Base.InsDat(Messages(29), bCntS(18).ToString("#,##0"), "", "", "") 'Anzahl .FAMS und .FNAM ergänzt bzw. berichtigt:
    If bCntS(10) > 0 Then sTxt0 &= Base.InsDat(Messages(21), bCntS(10).ToString("#,##0"), "", "", "") 'Anzahl PLAC-Records hinzugefügt:
    If bCntS(28) > 0 Then sTxt0 &= Base.InsDat(Messages(69), bCntS(28).ToString("#,##0"), "", "", "") 'Anzahl SOUR.TEXT um ihn zu entfernen:
    If bCntS(51) > 0 Then sTxt0 &= Base.InsDat(Messages(116), bCntS(51).ToString("#,##0"), "", "", "") 'Anzahl leere TEXT mit Niveau 1 entfernt:
    If bCntS(24) > 0 Then sTxt0 &= Base.InsDat(Messages(66), bCntS(24).ToString("#,##0"), "", "", "") 'Anzahl NOTE mit leerem CONT/CONC enthalten vielleicht unlogische Trennzeichen
    If bCntS(31) > 0 Then sTxt0 &= Base.InsDat(Messages(70), bCntS(31).ToString("#,##0"), "", "", "") 'Anzahl doppelte Quellen-Yes/No:

    If bCntS(81) > 0 Then sTxt0 &= Base.InsDat(Messages(165), bCntS(81).ToString("#,##0"), "", "", "") 'Anz. System-Pfade entfernt
    If bCntS(53) > 0 Then sTxt0 &= Base.InsDat(Messages(118), bCntS(53).ToString("#,##0"), "", "", "") 'Anzahl .QUAY Ungültige Zahl entfernt:
    If bCntS(72) > 0 Then sTxt0 &= Base.InsDat(Messages(152), bCntS(72).ToString("#,##0"), "", "", "") 'Anzahl .PUBL mit zu langen Quellen-Daten entfernt: 248 Zeichen
    If bCntS(70) > 0 Then sTxt0 &= Base.InsDat(Messages(151), bCntS(70).ToString("#,##0"), "", "", "") 'Anzahl .CORP mit zu langen Quellen-Daten entfernt: 248 Zeichen
    If bCntS(59) > 0 Then sTxt0 &= Base.InsDat(Messages(124), bCntS(59).ToString("#,##0"), "", "", "") 'Anzahl .DATE mit Inhalt aber ohne Value übernommen:
    If bCntS(67) > 0 Then sTxt0 &= Base.InsDat(Messages(149), bCntS(67).ToString("#,##0"), "NOTE", "", "") 'Anzahl  mit zu langen Quellen-Daten entfernt: 99 Zeichen
    If bCntS(73) > 0 Then sTxt0 &= Base.InsDat(Messages(149), bCntS(73).ToString("#,##0"), "SOUR", "", "") 'Anzahl  mit zu langen Quellen-Daten entfernt: 99 Zeichen
    If bCntS(68) > 0 Then sTxt0 &= Base.InsDat(Messages(149), bCntS(68).ToString("#,##0"), "TEXT", "", "") 'Anzahl  mit zu langen Quellen-Daten entfernt: 99 Zeichen
    If bCntT(17) > 0 Then sTxt0 &= Base.InsDat(Messages(140), bCntT(17).ToString("#,##0"), "", "", "") 'Anzahl extremen Werte in .QUAY geändert:
    If bCntT(9) > 0 Then sTxt0 &= Base.InsDat(Messages(50), bCntT(9).ToString("#,##0"), "", "", "") 'Anzahl Unlogische REPO-Überschriften:
    If bCntT(18) > 0 Then sTxt0 &= Base.InsDat(Messages(53), bCntT(18).ToString("#,##0"), "", "", "") 'Anzahl vergessener PLAC.NAME ergänzt:
    ' The iNoSl part belongs to the same statement, so it is added only when bCntT(20) > 0.
    If bCntT(20) > 0 Then sTxt0 &= Base.InsDat(Messages(168), bCntT(20).ToString("#,##0"), "", "", "") & IIf(iNoSl > 0, " + " & iNoSl.ToString("#,##0") & Messages(169), "") ' Anz LOKATIONS-Slash Ergänzungen

    If bCntS(42) > 0 Then sTxt0 &= Base.InsDat(Messages(91), bCntS(42).ToString("#,##0"), "", "", "") 'Anzahl unbenötigte Substructure entfernt:
    If bCntS(69) > 0 Then sTxt0 &= Base.InsDat(Messages(146), bCntS(69).ToString("#,##0"), "", "", "")


    'Teil 1: von Gedcom-Output

    'Summary DATES
    If iDate > 0 Then
      sDateSumText = ""
      If bCntS(0) > 0 Then sDateSumText &= " " & bCntS(0).ToString("#,##0") & Messages(32) ' OLD-Format: dd mm yyyy ->
      If bCntT(0) > 0 Then sDateSumText &= IIf(sDateSumText = "", "  ", " + ") & bCntT(0).ToString("#,##0") & Messages(33) ' Geändert w1a von dd.mm.yyyy zu dd.mm.yyyy
      If bCntT(1) > 0 Then sDateSumText &= IIf(sDateSumText = "", "  ", " + ") & bCntT(1).ToString("#,##0") & Messages(34) ' Geändert w1b von . zu /
      ' This line takes three values: bCntS(36), the sum of bCntS(20) and bCntS(56), and
      ' bCntS(21). For example, 3 and 2 in slots 20 and 56 show as 5. It is written if any of the
      ' four counters is above zero, so zeros can appear.
      If bCntS(36) + bCntS(20) + bCntS(56) + bCntS(21) > 0 Then sDateSumText &= IIf(sDateSumText = "", " ", " + ") & Base.InsDat(Messages(35), bCntS(36).ToString("#,##0"), (bCntS(20) + bCntS(56)).ToString("#,##0"), bCntS(21).ToString("#,##0"), "") 'Datum entfernt
      If bCntS(55) > 0 Then sDateSumText &= IIf(sDateSumText = "", "  ", " + ") & bCntS(55).ToString("#,##0") & Messages(127) ' Anz D.MM zu belassen oder ergänzen --> MM L:

      If sDateSumText.Length > 0 Then sDateSumText = vbCrLf + "  " + sDateSumText & Messages(37) ' Summary of date conversions:
      If bCntS(34) + bCntS(35) > 0 Then sDateSumText &= Base.InsDat(Messages(98), bCntS(35).ToString("#,##0"), bCntS(34).ToString("#,##0"), "", "") 'hinzugefügt, entfernt:
      If bCntS(23) > 0 Then sDateSumText &= IIf(sDateSumText = "", "  ", " + ") & Base.InsDat(Messages(49), bCntS(23).ToString("#,##0"), "", "", "")
      If bCntS(83) > 0 Then sDateSumText &= IIf(sDateSumText = "", "  ", " + ") & Base.InsDat(Messages(171), bCntS(83).ToString("#,##0"), "", "", "") ' plus Vorsabe: ca>abt verbessert:

      ' The DATE summary is written only when there is detail text, so iDate > 0 alone writes
      ' nothing.
      If sDateSumText.Length > 0 Then sTxt0 &= Base.InsDat(Messages(15), iDate.ToString("#,##0"), "DATE", "", "") & sDateSumText  'Detailliste der abgeänderten DATEs
    End If

    If iDateTxt > 0 Then sTxt0 &= Base.InsDat(Messages(60), iDateTxt.ToString("#,##0"), "", "", "")

    'Name-TAGs
    i = Math.Max(iName(0), iName(1))
    i = Math.Max(i, iName(2))
    i = Math.Max(i, iName(3))
    i = Math.Max(i, iName(4))
    i = Math.Max(i, iName(5))
    If i > 0 Then
      sTxt0 &= Base.InsDat(Messages(15), i.ToString("#,##0"), "NAME", "", "")
      ' The two-space prefix indents these lines under the NAME total.
      If bCntS(57) > 0 Then sTxt0 &= Base.InsDat("  " + Messages(18), bCntS(57).ToString("#,##0"), My.Forms.GedcomConverterForm.chkEliNameText.Text, "", "")
      If bCntT(7) > 0 Then sTxt0 &= Base.InsDat("  " + Messages(18), bCntT(7).ToString("#,##0"), "NAME", "", "")
      If bCntS(30) > 0 Then sTxt0 &= Base.InsDat("  " + Messages(18), bCntS(30).ToString("#,##0"), "NAME /NN/VN > VN /NN/", "", "")
      If bCntS(45) > 0 Then sTxt0 &= Base.InsDat("  " + Messages(18), bCntS(45).ToString("#,##0"), "NAME /xx N1/ + 2 SPFX xx > NAME /N1/", "", "")
      If bCntS(39) > 0 Then sTxt0 &= Base.InsDat("  " + Messages(18), bCntS(39).ToString("#,##0"), "NAME /xx N1/ > NAME /N1/ + 2 SPFX xx", "", "")
      If bCntA(0) > 0 Then sTxt0 &= Base.InsDat(Messages(51), bCntA(0).ToString("#,##0"), My.Forms.GedcomConverterForm.chkNachnameG.Text, "", "") 'Anzahl Änderung der Vornamensgroßschreibung:
      If bCntA(1) > 0 Then sTxt0 &= Base.InsDat(Messages(51), bCntA(1).ToString("#,##0"), My.Forms.GedcomConverterForm.chkNachnameN.Text, "", "") ' bei Nachnamensgroßschreibung:
    End If

    ' This line is outside the NAME block, so it is written even when no NAME total was written.
    ' It shows bCntS(66) alongside bCntS(65), but only bCntS(65) is tested.
    If bCntS(65) > 0 Then sTxt0 &= Base.InsDat("  " + Messages(148), bCntS(65).ToString("#,##0"), bCntS(66).ToString("#,##0"), "", "")

    'ORT-TAGs
    Dim bchkPlac As Boolean, beliPlaceTxt As Boolean
    If iPlac > 0 Then
      bchkPlac = My.Forms.GedcomConverterForm.chkPlac.Checked AndAlso bCntO(2).ToString("#,##0") > 0
      beliPlaceTxt = My.Forms.GedcomConverterForm.chkEliTxtKlam.Checked AndAlso My.Forms.GedcomConverterForm.txtEliTxtKlam.Text.Length > 0
      sTxt0 &= Base.InsDat(Messages(15), iPlac.ToString("#,##0"), "PLAC", "", "") 'Summary PLACEs:

      ' The block is entered on the sum of both counters, but each line also needs its own option
      ' flag. So the block may write nothing.
      If bCntSo(0) + bCntT(2) > 0 Then
        If beliPlaceTxt Then sTxt0 &= Base.InsDat(Messages(31), bCntSo(0).ToString("#,##0"), "", "", "") '   doppelte Orte: anzahl
        ' When both lines are written, the second starts on a new line with "+" so it reads as a
        ' continuation of the first.
        If bchkPlac Then sTxt0 &= IIf(beliPlaceTxt, vbCrLf + "  +", "") & Base.InsDat(Messages(17), bCntT(2).ToString("#,##0"), "", "", "") 'davon im Text einfach entfernt:
      End If

    End If

    'NOTE-TAGs
    Dim bchkPlace As Boolean
    If iNote > 0 Then
      bchkPlace = My.Forms.GedcomConverterForm.chkPlac.Checked AndAlso bCntO(2) > 0
      sTxt0 &= Base.InsDat(Messages(15), iNote.ToString("#,##0"), "NOTE", "", "") 'Summary NOTEs:
      If bCntT(10) > 0 Then sTxt0 &= Base.InsDat(Messages(17), bCntT(10).ToString("#,##0"), "", "", "") 'davon doppelter Inhalt entfernt:
    End If

    If bCntT(3) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntT(3).ToString("#,##0"), Messages(11), "", "")
    If bCntT(14) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntT(14).ToString("#,##0"), Messages(8), "", "")
    If bCntT(19) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntT(19).ToString("#,##0"), Messages(161), "", "")
    If bCntT(5) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntT(5).ToString("#,##0"), Messages(12), "", "")
    If bCntS(5) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(5).ToString("#,##0"), "BAPM", "", "")
    If bCntS(6) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(6).ToString("#,##0"), "PHOT", "", "")
    If bCntS(7) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(7).ToString("#,##0"), "PICT", "", "")
    If bCntS(8) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(8).ToString("#,##0"), "_GODP", "", "")
    If bCntS(29) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(29).ToString("#,##0"), "ADDR.NOTE", "", "")
    If bCntS(27) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(27).ToString("#,##0"), "CAUS", "", "")
    If bCntS(4) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(4).ToString("#,##0"), "n SOUR.SITE", "", "")
    If bCntS(3) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(3).ToString("#,##0"), "1 EVEN", "", "")
    If bCntS(12) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(12).ToString("#,##0"), "CONC>NOTE", "", "")
    If bCntS(41) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(41).ToString("#,##0"), "CONC>EVEN", "", "")
    If bCntS(14) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(14).ToString("#,##0"), "EVEN xxx > EVEN.TYPE xxx", "", "") & Messages(119) ' Anz vergessener TYPEs in EVEN/FACT bei nur wenigen:
    If bCntS(64) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(64).ToString("#,##0"), "LATI/LONG x,xx > LATI/LONG x.xx", "", "")
    If bCntS(76) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(76).ToString("#,##0"), "1 ADDR. > 1 RESI.2 ADDR.", "", "")
    If bCntS(2) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(2).ToString("#,##0"), "1 CONC/CONT", "", "")
    If bCntS(33) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(33).ToString("#,##0"), My.Forms.GedcomConverterForm.chkAttr2Note.Text, "", "")
    If bCntS(71) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(71).ToString("#,##0"), My.Forms.GedcomConverterForm.chkTag2TagY.Text, "", "")
    If bCntS(75) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(75).ToString("#,##0"), My.Forms.GedcomConverterForm.chkNote2Www.Text, "", "")
    ' Substring(2) drops the first two characters of sRefnCreat. It throws if sRefnCreat is
    ' shorter than two characters whenever any of these six counters is above zero.
    If bCntS(43) > 0 Then sTxt0 &= Base.InsDat(Messages(100), bCntS(43).ToString("#,##0"), "INDI -> " + sRefnCreat.Substring(2), "", "") ' Anz RefN-Ersatz in:
    If bCntS(44) > 0 Then sTxt0 &= Base.InsDat(Messages(100), bCntS(44).ToString("#,##0"), "FAM -> " + sRefnCreat.Substring(2), "", "")
    If bCntS(46) > 0 Then sTxt0 &= Base.InsDat(Messages(100), bCntS(46).ToString("#,##0"), "NOTE -> " + sRefnCreat.Substring(2), "", "")
    If bCntS(47) > 0 Then sTxt0 &= Base.InsDat(Messages(100), bCntS(47).ToString("#,##0"), "SOUR -> " + sRefnCreat.Substring(2), "", "")
    If bCntS(48) > 0 Then sTxt0 &= Base.InsDat(Messages(100), bCntS(48).ToString("#,##0"), "REPO -> " + sRefnCreat.Substring(2), "", "")
    If bCntS(49) > 0 Then sTxt0 &= Base.InsDat(Messages(100), bCntS(49).ToString("#,##0"), "OBJE -> " + sRefnCreat.Substring(2), "", "")

    ' These lines have no zero check. They are written whenever the panel is enabled and the box
    ' is checked, even with a zero count. If both boxes are checked, bCntS(50) is reported twice
    ' with different labels.
    If My.Forms.GedcomConverterForm.pnlRefnDel.Enabled Then
      If My.Forms.GedcomConverterForm.chkRefnDelId.Checked Then sTxt0 &= Base.InsDat(Messages(101), bCntS(50).ToString("#,##0"), My.Forms.GedcomConverterForm.chkRefnDelId.Text, "", "") ' Anz. RefnIDs von (('M12'))
      If My.Forms.GedcomConverterForm.chkRefnDelAll.Checked Then sTxt0 &= Base.InsDat(Messages(101), bCntS(50).ToString("#,##0"), My.Forms.GedcomConverterForm.chkRefnDelAll.Text, "", "") ' Anz. RefnIDs vor ohne Klammer
    End If

    If bCntS(1) > 0 Then sTxt0 &= Base.InsDat(Messages(18), bCntS(1).ToString("#,##0"), "n TAG.n+1 CONx", "", "")
    If bCntS(32) > 0 Then sTxt0 &= Base.InsDat(Messages(71), bCntS(32).ToString("#,##0"), "", "", "") 'Anz fehlerhafte XXX-Substructures angepasst

    If _moveTextCount > 0 Then  'Text-Ersetzungen
      sTxt0 &= Base.InsDat(Messages(18), _moveTextCount.ToString("#,##0"), Messages(13), "", "")
      ' The same log-file notice is assigned in each replacement block, so it appears once in the
      ' return however many blocks ran.
      sTxt = Base.InsDat(Messages(28), sLogFile, "", "", "")  '1 Konvertierungs-Logs (im TEXTarbeits-Verzeichnis*xxx)
      ' The loop bound is bCntMO, but the block is entered on _moveTextCount. bCntMO must not
      ' exceed the entries in iCntMT or lstMovText.Items, or the index fails.
      For i = 0 To bCntMO - 1
        ' Percent signs in the list entry are swapped to ° before InsDat sees the entry, then
        ' swapped back, so every % in the entry arrives in the log. As a side effect, any ° that
        ' was already in the entry or the message ends up as %.
        sLogText0 = sLogText0 & Base.InsDat(Messages(26), iCntMT(i).ToString.PadLeft(6, " "c), My.Forms.GedcomConverterForm.lstMovText.Items(i).ToString.Replace("%", "°"), "", "").Replace("°", "%")
      Next i
    End If

    If bCntMGT > 0 Then  'Tag-Ersetzungen
      sTxt0 &= Base.InsDat(Messages(18), bCntMGT.ToString("#,##0"), Messages(108), "", "")
      sTxt = Base.InsDat(Messages(28), sLogFile, "", "", "")  '1 Konvertierungs-Logs (im TEXTarbeits-Verzeichnis*xxx)
      ' The loop bound is _moveTagCount, but the block is entered on bCntMGT. _moveTagCount must
      ' not exceed the entries in iCntMGT or lstMovTag.Items.
      For i = 0 To _moveTagCount - 1
        sLogText0 = sLogText0 & Base.InsDat(Messages(26), iCntMGT(i).ToString.PadLeft(6, " "c), My.Forms.GedcomConverterForm.lstMovTag.Items(i).ToString.Replace("%", "°"), "", "").Replace("°", "%")
      Next i
    End If

    If Xchange.bCntXT > 0 Then  'Text-Ersetzungen
      sTxt0 &= Base.InsDat(Messages(18), Xchange.bCntXT.ToString("#,##0"), Messages(16), "", "")
      sTxt = Base.InsDat(Messages(28), sLogFile, "", "", "")  '1 Konvertierungs-Logs (im TEXTarbeits-Verzeichnis*xxx)
      ' The loop bound is _exchangeTextCount, but the block is entered on Xchange.bCntXT. It must
      ' not exceed the entries in Xchange.iCntXT or lstXchText.Items.
      For i = 0 To _exchangeTextCount - 1
        sLogText0 = sLogText0 & Base.InsDat(Messages(26), Xchange.iCntXT(i).ToString.PadLeft(6, " "c), My.Forms.GedcomConverterForm.lstXchText.Items(i).ToString.Replace("%", "°"), "", "").Replace("°", "%")
      Next i
    End If

    'Teil 2: von Gedcom-Input

    If My.Forms.GedcomConverterForm.rdbCharsUtf8.Checked AndAlso sCharSet <> "UTF-8" OrElse My.Forms.GedcomConverterForm.rdbCharsAnsi.Checked AndAlso sCharSet <> "ANSI" Then sLogText1 &= Base.InsDat(Messages(30), sCharSet, IIf(My.Forms.GedcomConverterForm.rdbCharsUtf8.Checked, "UTF-8", "ANSI"), "", "")

    'Teil 3: von Gedcom-Output
    sLogText1 &= Base.InsDat(Messages(20), iCntGedN.ToString("#,##0"), sGedFiNaM, "", "")



    ' Summary, replacement lists, output notice and end timestamp are written in this order as one
    ' block. The optional date lists and the archive step follow.
    oLogFile.WriteLine(sTxt0 & sLogText0 & sLogText1 & vbCrLf & Now & ": " & lMb(68))
    If aDatePreList.Count > 0 Then
      ' Writes a separator of 70 dashes.
      oLogFile.WriteLine(Base.InsDat(Messages(99), "-".PadRight(70, "-"c), "", "", "")) 'Vor- u. Nachteile der durch Preset möglichen Date-Konvertierungen
      For i = 0 To aDatePreList.Count - 1
        oLogFile.WriteLine(aDatePreList(i))
      Next i
      ' The count in the footer equals the number of lines just written.
      oLogFile.WriteLine(Base.InsDat(lMb(50), aDatePreList.Count.ToString("#,##0"), "", "", "")) ' Anzahl Tag-Paare insgesamt
      ' Each list is emptied after it is written, so a later run does not repeat its entries.
      aDatePreList.Clear()
    End If

    If aDateDelList.Count > 0 Then
      ' Writes a separator of 40 dashes.
      oLogFile.WriteLine(Base.InsDat(Messages(76), "-".PadRight(40, "-"c), "", "", "")) 'Date-Conversions removed by Preset:
      For i = 0 To aDateDelList.Count - 1
        oLogFile.WriteLine(aDateDelList(i))
      Next i
      oLogFile.WriteLine(Base.InsDat(lMb(50), aDateDelList.Count.ToString("#,##0"), "", "", "")) ' Anzahl Tag-Paare insgesamt
      aDateDelList.Clear()
    End If

    If aDateModList.Count > 0 Then
      oLogFile.WriteLine(Base.InsDat(Messages(73), "-".PadRight(70, "-"c), "", "", "")) ' Vor- u. Nachteile von Benutzer geänderten Date-Konvertierungen
      For i = 0 To aDateModList.Count - 1
        oLogFile.WriteLine(aDateModList(i))
      Next i
      oLogFile.WriteLine(Base.InsDat(lMb(50), aDateModList.Count.ToString("#,##0"), "", "", "")) ' Anzahl Tag-Paare insgesamt
      aDateModList.Clear()
    End If

    'Dateien Zipping
    If boGdz Then
      oLogFile.WriteLine(vbCrLf & Now & ": " & lMb(114)) 'ZIP-Archiv Startzeit

      Dim sEndu() As String = {lMb(109), lMb(111), lMb(112), lMb(110)}
      ' Builds an archive with the "_u" suffix from the data, input and output file names. The
      ' returned text is written to the log in every case.
      Dim sGdzu As String = Base.CreateGedGdz(sDatFile, sGedFiNaO, sGedFiNaM, "_u", sEndu) ' Create *_u.gdz file
      oLogFile.WriteLine(sGdzu)
      ' A result starting with "gdz" counts as success and is shown on the form. Any other result
      ' is followed by the lMb(108) entry in the log.
      If sGdzu.StartsWith("gdz") Then
        My.Forms.GedcomConverterForm.WriteTss(lMb(113))
      Else
        oLogFile.WriteLine(Now & ": " & lMb(108))
      End If
    End If

    ' The log is closed here, so oLogFile must not be written after this call. The edit-log button
    ' is enabled only after the close, so the user can open a finished file.
    oLogFile.Close()
    My.Forms.GedcomConverterForm.cmdEditLog.Enabled = True

    ' The returned text leaves out sLogText0, so the per-entry replacement lists appear only in
    ' the log file. sTxt holds the log-file notice only when at least one replacement block ran.
    Return sTxt0 & sTxt & sLogText1
  End Function
#End Region

End Class
