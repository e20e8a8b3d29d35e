' Transfer of the options of the main window and the option windows into the shared fields the
' reader and the writer of the book use; run before reading and before writing.
Partial Public Class OFB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current state of the main window and the option windows (DfOpt, PrFrm, SetFrm,
    ''' OaFrm, FoFrm, PfFrm, PaFrm) into shared fields in one pass. Later steps read fields set
    ''' earlier: the boDf loop reads bTyp, boTypSdEd reads boEinDat, sMuE reads sTrE, and
    ''' AusgabeInitStyle at the end reads the name, sign, sex, print and font fields. Keep that
    ''' order when moving or adding lines.
    ''' </summary>
    Public Sub AusgabeInitOpt()
        Dim D As FrmDatenfelder = DfOpt
        ' The computation matches SetTyp, so the type is 1-9; with no selection (index -1) it
        ' becomes 1.
        bTyp = Math.Max(0, cmbOfbTyp.SelectedIndex) + 1
        boTyp48 = bTyp >= 4 AndAlso bTyp <= 8 : boTyp46 = bTyp >= 4 AndAlso bTyp <= 6 : boTyp68 = bTyp >= 6 AndAlso bTyp <= 8
        ' Outside types 7-8 both flags stay False, whatever radio button is chosen.
        boStV = D.rdbStammVat.Checked AndAlso bTyp >= 7 AndAlso bTyp <= 8 : boStM = D.rdbStammMut.Checked AndAlso bTyp >= 7 AndAlso bTyp <= 8 ' shown for types 7-8 only
        Build_sAusPath() : BuildPathFiNa() : AusSpecOption()
        ' Names and dates
        bDatFrm = Math.Max(0, cmbFormDatum.SelectedIndex) : cDeliFrm = If(cmbFormDelim.Text.Length > 0, cmbFormDelim.Text(0), "."c)
        boDelLead0 = chkDelLead0.Checked
        ' bNamFrmOt0 and bNamFrmOt3 take the name format only when chkNamFrmOth is checked;
        ' otherwise both are 0.
        bNamFrm = Math.Max(0, cmbFormName.SelectedIndex) : bNamFrm1Z = bNamFrm : bNamFrmOt0 = If(chkNamFrmOth.Checked, bNamFrm, 0) : bNamFrmOt3 = bNamFrmOt0
        bGzFrm = Math.Max(0, cmbGenSign.SelectedIndex) : bSexFrm = Math.Max(0, cmbSex.SelectedIndex)
        bNamFett = Math.Max(0, cmbFettName.SelectedIndex) : bNamIta = Math.Max(0, cmbItaName.SelectedIndex) : bNamCap = Math.Max(0, cmbNameCapi.SelectedIndex)
        bNameFont = Math.Max(0, cmbNameFont.SelectedIndex) : iNameFont = CInt(nudNameFont.Value) : boNameFont = bNameFont > 0
        boPrnt = chkPrint.Checked : boPrt = False
        boPrntSplit = boPrnt AndAlso PrFrm.chkPrntSplit.Checked ' the split belongs to the print version only
        ' Without the split, which needs the print version, the count is 1.
        iPrntSplit = If(boPrntSplit, CInt(PrFrm.nudSplitPrint.Value), 1)
        boPrntFont = PrFrm.chkFont.Checked
        ' Data fields start on a new line (sVoD) or follow with the separator the labels bring.
        sVoD = If(D.chkNewLineDf.Checked, "<br>", "") : sVoE = If(D.chkNewLineE.Checked, "<br>", " ")
        boNamNl = D.chkNewLineN.Checked : boGebNl = D.chkNewLineB.Checked : boCdbNl = D.chkNewLineCDB.Checked : boWeiPaNl = D.chkNewLineP.Checked
        ' The two flags together always leave one kind of output on. Print or chkEinDatOut gives
        ' boGesDat True and boEinDat False. With neither, boEinDat is True, and boGesDat also is
        ' when chkGesamtDat is checked.
        boGesDat = D.chkGesamtDat.Checked OrElse boPrnt OrElse SetFrm.chkEinDatOut.Checked : boEinDat = Not boPrnt AndAlso Not SetFrm.chkEinDatOut.Checked
        boTrennlinie = D.chkTrennLinie.Checked : boDelAmp = D.chkDelAmp.Checked : boRepAmp = D.chkRepAmpArab.Checked : boRepAmpRom = D.chkRepAmpRom.Checked
        boOutPartUnkn = Not D.chkDelPartUnkn.Checked : boPrtCol = D.chkPrtCol.Checked : boNam3N = Not D.chkNam3.Checked
        boZuDatEin = D.chkZuDatEinord.Checked : bo1LineBD = D.chk1LineBD.Checked : boTypMarr = D.chkTypMarrFront.Checked
        ' boHrNoDel is False only in the print version with chkHrDel checked.
        boNoKomp = D.chkAddGap.Checked : boHrNoDel = Not boPrnt OrElse Not PrFrm.chkHrDel.Checked
        boFontDf = D.chkFontDf.Checked : boFontNo = D.chkFontNo.Checked : boFontSo = D.chkFontSo.Checked
        bFontDfNoSo = CInt(D.nudFontDfNo.Value) : bFontChi = CInt(D.nudFontChi.Value) : boFontChi = bFontChi > 0
        boQdesRestZei = D.chkQdesRestZei.Checked : boQtxtRestZei = D.chkQtxtRestZei.Checked : boNtxtRestZei = D.chkNtxtRestZei.Checked
        boMultSouDes = D.chkMultSouDes.Checked : boMultSouTxt = D.chkMultSouTxt.Checked : boLz3Cmt = D.chkLz3Cmt.Checked
        ' bExid is 0 for the text radio button and 1 for any other choice.
        boSupFamId = D.chkDelFamId.Checked : bDelI = CByte(If(D.chkDelI.Checked, 1, 0)) : bExid = CByte(If(D.rdbExidText.Checked, 0, 1))
        boRufSep = D.chkRufSep.Checked : boAltNamInKlam = D.chkAltName.Checked
        ' Data fields of person (0), partner (1), child (2) in the order of DfPerson1/2, but 22 is the
        ' occupation comment and 23 the comment on the place of living, as the writer reads them
        Dim p() As CheckBox = {D.chkAdresse, D.chkAusbild, D.chkBeruf, D.chkBuergOrt, D.chkDbId, D.chkDivers, D.chkFamName, D.chkKarteiNr, D.chkKommEhe, D.chkKommPers,
                               D.chkLebensOrt, D.chkQuelleP, D.chkKomEEven, D.chkKomPEven, D.chkReligion, D.chkTodesUrsache, D.chkSpGrpEhe, D.chkSpGrpPers, D.chkStdAtt, D.chkStdEveEhe,
                               D.chkStdEvePers, D.chkStdLds, D.chkKommBer, D.chkKommLBo, D.chkKommName, D.chkQuelleE, D.chkAdop, D.chkAdresseF, D.chkKommFnam, D.chkHofname, D.chkKommHof}
        ' Entries 4 and 27 have no partner box, so at those positions the partner takes the
        ' person's choice.
        Dim q() As CheckBox = {D.chkPaAdresse, D.chkPaAusbild, D.chkPaBeruf, D.chkPaBuergOrt, Nothing, D.chkPaDivers, D.chkPaFamName, D.chkPaKarteiNr, D.chkPaKommEhe, D.chkPaKommPers,
                               D.chkPaLebensOrt, D.chkPaQuelleP, D.chkPaKomEEven, D.chkPaKomPEven, D.chkPaReligion, D.chkPaTodUrsache, D.chkPaSpGrpEhe, D.chkPaSpGrpPers, D.chkPaStdAtt, D.chkPaStdEveEhe,
                               D.chkPaStdEvePers, D.chkPaStdLds, D.chkPaKommBer, D.chkPaKommLBo, D.chkPaKommName, D.chkPaQuelleE, D.chkPaAdop, Nothing, D.chkPaKommFnam, D.chkPaHofname, D.chkPaKommHof}
        ' Both arrays hold 31 boxes (index 0-30), in the same order as p.
        For k As Integer = 0 To 30
            boDf(0, k) = p(k).Checked
            ' For types 3-9 the partner always takes the person's choice. Only types 1-2 read the
            ' partner boxes that exist, so k = 4 (database id) always copies the person.
            boDf(1, k) = If(q(k) Is Nothing OrElse bTyp > 2, boDf(0, k), q(k).Checked)
            ' Children have no boxes of their own and always follow the person.
            boDf(2, k) = boDf(0, k)
        Next
        ' This holds the same value as boDf(0, 4), the person's database id box.
        boOutDbIdSet = D.chkDbId.Checked
        ' Sort of the data fields
        ReDim bOutI(1, bAnzOutI - 1), bOutF(1, bAnzOutF - 1)
        ' A field whose box is off in the data field window is left out (boDf index of field 1..15 / 1..6).
        Dim dfI() As Integer = {29, 7, 10, 3, 1, 2, 11, 14, 5, 17, 18, 20, 21, 9, 0}, dfF() As Integer = {16, 21, 19, 25, 8, 27}
        For i As Integer = 0 To bAnzOutI - 1 : For k As Integer = 0 To 1 : bOutI(k, i) = If(bOutIo(i) > 0 AndAlso boDf(k, dfI(bOutIo(i) - 1)), bOutIo(i), 0) : Next : Next
        For i As Integer = 0 To bAnzOutF - 1 : For k As Integer = 0 To 1 : bOutF(k, i) = If(bOutFo(i) > 0 AndAlso boDf(k, dfF(bOutFo(i) - 1)), bOutFo(i), 0) : Next : Next
        ' Children
        boZdKind = D.chkKiZd.Checked : boNnamKind = D.chkKiNnam.Checked : boNnamKindElt = D.chkKiNnamElt.Checked : boSpGpKind = D.chkKiSpGrp.Checked
        boAdoKind = D.chkKiAdop.Checked : boNamZdKind = D.chkKiZn.Checked : boCausKind = D.chkKiTodesUrsache.Checked : boNoteKind = D.chkKiKomm.Checked
        boOccuKind = D.chkKiOccu.Checked : boReliKind = D.chkKiReli.Checked
        ' Entry structure of the book types
        boTauBe = D.chkTaufe.Checked : boTauErs = Not D.chkTaufeErs.Checked  ' AusStat fills a missing birth/death from baptism/burial when boTauErs is False
        boPartLnr = D.chkPartnerNr.Checked : boUnvPers = D.chkUnverh.Checked : boEinPers = D.chkEinPers.Checked
        boWeiPart = D.chkWeitPart.Checked : boKindKomp = D.chkKindKomp.Checked : boAusKindAll = D.chkAusKindAll.Checked : boNoChild = D.chkNoChild.Checked
        boEheKind = D.chkPartChil.Checked OrElse D.chkPartChil7.Checked : boPart7 = D.chkPartChil7.Checked : boPartnPlac = D.chkPartChilPlac.Checked
        boElternPartn = D.chkElternPartn.Checked OrElse D.chkElternPartn4.Checked : boElternEliUnbek = D.chkNoUnknParent.Checked
        ' Only types 4-8 take the relation options from the window. bNrSchema and bAnzGenerat are
        ' set only here and keep their earlier values for other types.
        If bTyp >= 4 AndAlso bTyp <= 8 Then
            boPartner = D.chkPartnership.Checked : boEltern = D.chkEltern.Checked : boKind4 = D.chkKind.Checked : boGeschw = D.chkGeschw.Checked
            boPartPart = D.chkPartPart.Checked : boAllKomp4 = D.chkAllKomp4.Checked : boAllKomp4F = D.chkAllKomp4F.Checked
            bo1Link = D.chk1Link.Checked : bo1List = D.chk1List.Checked : bo1Elt = D.chk1Elt.Checked
            boEltPartKind = D.chkEltPartKind.Checked : boPartPartKind = D.chkPartPartKind.Checked
            bNrSchema = Math.Max(0, D.cmbNrSchema.SelectedIndex) : bAnzGenerat = CInt(D.nudAnzGenerat.Value) ' 0 generations: all (SelectPerson4)
        Else
            ' boEltern has opposite meanings for the same box. For type 9 it is True when
            ' chkElternElim is checked; for type 2 it is True when the box is unchecked; for types
            ' 1 and 3 it is always True.
            boPartner = True : boEltern = If(bTyp = 9, D.chkElternElim.Checked, bTyp <> 2 OrElse Not D.chkElternElim.Checked) : boGeschw = False
            ' This reads boNoChild, which is set a few lines above; children are dropped only for
            ' type 1 with that option on.
            boKind4 = Not (bTyp = 1 AndAlso boNoChild) ' "Unterdrücke alle Kinder" (type 1)
            ' Partners of partners exist here only for type 1 with boWeiPart.
            boPartPart = bTyp = 1 AndAlso boWeiPart : boAllKomp4 = False : boAllKomp4F = False : bo1Link = False : bo1List = False : bo1Elt = False
        End If
        ' Relations and godparents
        boWeiBez = D.chkWeiBez.Checked : boRelaEvent = D.chkRelaEvent.Checked : boRelaDat = D.chkRelaDate.Checked : boRelaOrt = D.chkRelaOrt.Checked
        boBezKind = D.chkBezKind.Checked : boRelaElim = D.chkRelaElim.Checked : boKiElOut = D.chkKiElBez.Checked
        boPate = D.chkPate.Checked : boPateZus = D.chkPateZusatz.Checked : boTrauz = D.chkTrauz.Checked : boTrauzZus = D.chkTrauzZusatz.Checked
        ' Media
        boFotPe = D.chkPeFoto.Checked : boMedPe = D.chkPeMediaAndere.Checked : boFotPa = D.chkPaFoto.Checked : boMedPa = D.chkPaMediaAndere.Checked
        boFotCh = D.chkChFoto.Checked : boMedCh = D.chkChMediaAndere.Checked : boOutCh = boFotCh OrElse boMedCh
        boMedAus = boFotPe OrElse boMedPe OrElse boFotPa OrElse boMedPa OrElse boFotCh OrElse boMedCh
        boTypMed = True
        ' For a .gdz that unpacked without error, media come from the folder of sGedFile;
        ' otherwise from the text box.
        sMedPath = If(boGdz AndAlso Not boGdzErr, Path.GetDirectoryName(sGedFile), D.txtMedienVerz.Text) ' a .gdz brings its media in its unpacked folder
        ' A trailing backslash is added so file names can be appended directly; an empty path
        ' stays empty.
        If sMedPath.Length > 0 AndAlso Not sMedPath.EndsWith("\") Then sMedPath &= "\"
        boMedCopyAus = D.rdbMedKopieAus.Checked : boMedCopyMed = D.rdbMedKopieSub.Checked : boMedCopy = boMedCopyAus OrElse boMedCopyMed
        boMedCopyInet = D.chkInetFiles.Checked : boFot1 = D.chkFotoErst.Checked : boFotPrim = D.chkFotoPrim.Checked
        boFotLnk = D.rdbFotoLink.Checked : boFotPic = D.rdbFoto.Checked : boFotPicLnk = D.rdbFotoAndLink.Checked : boMedLnkEvt = D.chkMedLnkEve.Checked
        boFotFiNam = D.chkFotoNaming.Checked : boFotTitOut = Not D.chkFotTitSup.Checked : boFotRestZei = D.chkFotRestZei.Checked
        boFotSouTit = D.chkFotSouTit.Checked : boTitlLnk = D.chkTitlLnk.Checked
        ' Places
        boPlaces(0) = D.chkPlaces.Checked
        Dim o As FrmOrtswahl = OaFrm
        ' In the order of AusSelect.SelectOrt: person places 0-5 (columns iParO), marriage/divorce place
        ' of the family (6), event places of person/family (7/8), residences of person/family (9/10).
        Dim oc() As CheckBox = {o.chkOrtGeburt, o.chkOrtTauf, o.chkOrtSterbe, o.chkOrtBestatt, o.chkOrtLeben, o.chkOrtBuerger, o.chkOrtHeirat, o.chkOrtEvenI, o.chkOrtEvenF, o.chkOrtResiI, o.chkOrtResiF}
        For i As Integer = 0 To 10 : boOrt(i) = oc(i).Checked : Next
        boSelOrt = o.chkSelOrt.Checked : sOrtFilt = o.txtOrtFilt.Text : boOrtNamInc = o.rdbOrtNamInc.Checked
        ' Sources, notes, repositories, places of the lists
        boNORSL_List(0) = chkDokNote.Checked : boNORSL_List(1) = False : boNORSL_List(2) = chkDokRepo.Checked
        boNORSL_List(3) = chkDokSour.Checked : boNORSL_List(4) = chkDokLoc.Checked
        ' Checked alone is not enough: while boOptKeep is set, a disabled box can stay checked, so
        ' Enabled is tested too.
        boFuNoList = chkDokFuNo.Checked AndAlso chkDokFuNo.Enabled : boFuNoEdList = chkDokFuNoEd.Checked AndAlso chkDokFuNoEd.Enabled
        boRenumSour = chkSourRenum.Checked : sSourPre = txtSourPre.Text
        boRefDel = boPrnt AndAlso PrFrm.chkPrintLinkDel.Checked
        ' Special characters
        sEliSpChar = {txtEliSoZeiVN.Text, txtEliSoZeiNN.Text, txtEliSoZeiON.Text}
        iEliSpChar = {sEliSpChar(0).Length, sEliSpChar(1).Length, sEliSpChar(2).Length}
        ' The two flags exclude each other, and both are False when chkEliSoZei is off.
        boEliRead = chkEliSoZei.Checked AndAlso Not rdbEliSort.Checked : boEliSort = chkEliSoZei.Checked AndAlso rdbEliSort.Checked
        boRemLeadLCL = chkRemNNlsl.Checked
        ' Removing the key needs both the option and a non-empty key text.
        sDiaKey = txtDiaKey.Text : boDelDiaKey = chkDiaDef.Checked AndAlso sDiaKey.Length > 0
        ' Sorting
        boSortP = D.chkSortP.Checked : boSortK = D.chkSortK.Checked : boSrtLedMut = D.chkSrtLedMut.Checked : boSrtUmlDud = D.chkSrtUmlDuden.Checked
        boSrtSoDat = D.chkSoDat.Checked : boSrtSoDatAus = D.chkSoDatAus.Checked : boSrtModNNofb = D.chkSrtNnCode46.Checked : boSrtEnd = D.rdbDatSrt2.Checked
        ' boSrt4Nam is True only for the first sort entry (index 0, also when nothing is chosen).
        bSort = Math.Max(0, D.cmbSort.SelectedIndex) : boSrt4Nam = bSort = 0
        ' Special groups
        boSgiAus = D.chkSpGrpPers.Checked : boSgfAus = D.chkSpGrpEhe.Checked
        ' Data protection
        Dim ds() As CheckBox = {chkDprRepDate, chkDprSupOption, chkDprRepVnam, chkDprSupDate, chkDprLoc, chkDpr1Vnam, chkDprDateYr, chkDprSupIndi, chkDprAnoIndi, chkDprList}
        ' boDs1 follows the order of ds, not the order of the boxes in the window. For example,
        ' index 3 is the suppress-date box and index 5 the first-letter box.
        For i As Integer = 0 To 9 : boDs1(i) = ds(i).Checked : Next
        ' The fourth value is fixed at 100 years.
        bDs1(0) = CInt(nudTod.Value) : bDs1(1) = CInt(nudGeburt.Value) : bDs1(2) = CInt(nudHeirat.Value) : bDs1(3) = 100
        ' Each radio button gives its number 1-4; with none checked the method is 0.
        bDs1Typ = If(rdbDs1.Checked, 1, If(rdbDs2.Checked, 2, If(rdbDs3.Checked, 3, If(rdbDs4.Checked, 4, 0))))
        ' With all three year counts 0, the method becomes 0 and boDs is False. For example,
        ' rdbDs2 with nudTod = nudGeburt = nudHeirat = 0 gives bDs1Typ 0.
        If bDs1(0) + bDs1(1) + bDs1(2) = 0 Then bDs1Typ = 0
        Dim sf() As CheckBox = {chkDprSfAddNoDate, chkDprSfAftDate, chkDprSfAftDateB, chkDprSfAftAll, chkDprSfDeat, chkDprSfAddEltKi, chkDprSfRemKiElt}
        For i As Integer = 0 To 6 : boDsSf(i) = sf(i).Checked : Next
        ' True when either of the last two special cases (add parents/children, remove
        ' children/parents) is checked.
        boDsSf56 = boDsSf(5) OrElse boDsSf(6)
        boDsRule = chkDprRule.Checked : boDsSp = chkDsIndi.Checked : boDs = bDs1Typ > 0
        ' Index and output
        bChiNr = CByte(Math.Max(0, D.cmbChilSequNr.SelectedIndex)) : cChiNr = If(D.txtChilSequCh.Text.Length > 0, D.txtChilSequCh.Text(0), "."c)
        ' iAdNr is stored one below the start number, so a start of 1 gives 0.
        iAdNr = CInt(D.nudStartZiff.Value) - 1 : sPreNr = D.txtStartZiffPre.Text
        ' This relies on boEinDat from above, so the print version never puts single files into
        ' sub folders.
        boTypSdEd = chkEdInSd.Checked AndAlso boEinDat : iAnzSdEd = CInt(nudSdEd.Value) : siAnzEdInSd = CSng(nudEdInSd.Value)
        ' Separator of multiple places / occupations in the lists; an empty field gets ",".
        If txtVzTzOrt.Text.Length = 0 Then txtVzTzOrt.Text = ","
        If txtVzTzOcc.Text.Length = 0 Then txtVzTzOcc.Text = ","
        sVlSepO = txtVzTzOrt.Text : sVlSepB = txtVzTzOcc.Text
        boVzPart = chkVzPart.Checked : boVzAktual = chkDokAktual.Checked
        boHomePage = FoFrm.chkHomepage.Checked AndAlso FoFrm.txtHomepage.Text.Length > 0
        ' Only the opening tag of the link is built here.
        sHomePage = If(boHomePage, "<a href=""" & FoFrm.txtHomepage.Text & """ target=""_blank"">", "")
        ' The preface is output only when a preface file is named and that file exists.
        boCssVorw = PfFrm.chkInsCss.Checked : boOutVorw = sPrefFile.Length > 0 AndAlso IO.File.Exists(sPrefFile)
        ' The preface page of the book: an HTML file as <name>_vorw.htm, a text file under its own name.
        sVorwFile = If(Not boOutVorw, "", If(sPrefFile.IndexOf(".htm") > 1, sOfbFNam & "_vorw" & sFiEx, IO.Path.GetFileName(sPrefFile)))
        boWasZeiFile = sWasZeiFile.Length > 0 AndAlso IO.File.Exists(sWasZeiFile)
        boZusEliPers = False : boSuch2 = False
        lCrErs = 0 : sCrErs = ""
        ' The replacement for line breaks is used only with the option on and a non-empty text;
        ' lCrErs is its length, otherwise 0.
        If D.chkZeilenschaltung.Checked AndAlso D.txtCrErs.Text.Length > 0 Then sCrErs = D.txtCrErs.Text : lCrErs = sCrErs.Length
        sTrE = If(D.txtTrenMul.Text.Length > 0, D.txtTrenMul.Text, "; ")
        ' "auch für Mehrfachdaten": several data fields (sMuD) / events (sMuE) of one kind each on a new line.
        sMuD = If(D.chkNewLineDf.Checked AndAlso D.chkNewLineMuD.Checked, "<br>", ", ") : sMuE = If(D.chkNewLineE.Checked AndAlso D.chkNewLineMuE.Checked, "<br>", sTrE)
        ' Adding and then cutting the last character gives ": " when chkNamLz is checked and ":"
        ' when it is not.
        sNamAb = If(D.chkNamLz.Checked, ": ", ":") & " "
        sNamAb = sNamAb.Substring(0, sNamAb.Length - 1)
        sOfbName = txtNameOfbL.Text : sOutTit = txtNameOfbR.Text : sNamTit = sOutTit
        sAusAutor = cmbAutor.Text : sAusAutorCode = CodierAutor(sAusAutor, PgmVers)
        sFrameTgt = If(txtTgtFrame.Text.Length > 0, txtTgtFrame.Text, "_top") : sBrwsTab = txtBrwsTab.Text
        iAnzP9 = 0 : iAnzP9K = 0
        ' ApplyOutText writes the naming window texts into lOu, and BuildDateTexts rebuilds the
        ' month and date prefix texts, before the name setup runs.
        ApplyOutText() : BuildDateTexts() : AusgabeInitNam()
        ' boTypPa_29Go holds only for types 2 and 9 with iIdxFmax >= 0.
        boPaErr = PaFrm.CheckFormel() : boTypPa_29Go = (bTyp = 2 OrElse bTyp = 9) AndAlso iIdxFmax >= 0
        ' This runs last because it reads bTyp, bGzFrm, bSexFrm, the name fields, boPrnt and the
        ' font fields set above.
        AusgabeInitStyle()
    End Sub

    Public Shared boOutDbIdSet As Boolean
    ''' <summary>
    ''' These defaults hold until AusgabeInitOpt first sets the fields from the data field options.
    ''' </summary>
    Public Shared sMuD As String = ", ", sMuE As String = "; "
End Class
