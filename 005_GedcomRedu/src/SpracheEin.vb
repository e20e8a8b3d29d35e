' Applies one entry of a language file to the program's windows. It splits a key=text line and
' routes the text to the control that the key names. The target controls sit on the main form
' GedRed and on the forms reached through GedRed.PaFrm, GedRed.PrSel and GedRed.ShExp, so all of
' those must already exist when a line is applied. Most keys set one caption, and some copy the
' same text to matching controls on several forms. Every key beginning with arr is instead parsed
' into a list that fills combo boxes or arrays, with the arrFrm array reused as scratch by several
' of those keys.
Partial Public Class SpracheEin

  ''' <summary>
  ''' Handles a single raw line, so the caller feeds the language file line by line. Keys are
  ''' matched exactly by Select Case, and each matched key changes only the controls or arrays
  ''' listed in its branch, leaving all other captions as they were.
  ''' </summary>
  Private Sub LngFrmTextBuild(ByVal s As String)

    ' Both start empty and receive the two halves of the split, so a line without a usable key
    ' leaves sFld empty and is dropped by the test below.
    Dim sFld As String = ""
    Dim sTxt As String = ""
    ' An empty line is skipped before any split is attempted.
    If s.Length > 0 Then
      ' Divides the line at the '=' character: the key goes to sFld and the caption text to sTxt.
      GedRed.Base.SplitNameText(sFld, sTxt, s, "="c)
      ' A line whose split yields no key, for example one beginning with '=', changes nothing.
      If sFld <> "" Then
        Select Case sFld
          ' Sets the main window title and also PgmName, so wherever PgmName is used the program
          ' name follows the loaded language.
          Case "lblFrmTit"
            GedRed.Text = sTxt
            GedRed.PgmName = sTxt
          Case "tabPers"
            GedRed.tabPers.Text = sTxt
          Case "tabOption"
            GedRed.tabOpt.Text = sTxt
          Case "tabOptEin"
            GedRed.tabOptEin.Text = sTxt
          Case "tabOptAus"
            GedRed.tabOptAus.Text = sTxt
          Case "tabMed"
            GedRed.tabMed.Text = sTxt
          Case "tabLoc"
            GedRed.tabLoc.Text = sTxt
          Case "tabAddSel"
            GedRed.tabAddSel.Text = sTxt
          Case "tabEli"
            GedRed.tabEli.Text = sTxt
          Case "tabDs2"
            GedRed.tabDs2.Text = sTxt
          Case "tabDs1"
            GedRed.tabDs1.Text = sTxt
          ' One key labels two tabs, adding a numbered suffix to each, so a text "Sf" becomes "Sf
          ' (1) " on tabDs1Sf and "Sf (2) " on tabDs1Sf2, trailing blank included.
          Case "tabDs1Sf"
            GedRed.tabDs1Sf.Text = sTxt & " (1) "
            GedRed.tabDs1Sf2.Text = sTxt & " (2) "
          Case "tabDs"
            GedRed.tabDs.Text = sTxt
          ' The close button text is shared by the main form and PaFrm, so one language entry
          ' covers both windows.
          Case "butClose"
            GedRed.cmdSchliessen.Text = sTxt
            GedRed.PaFrm.cmdSchliessen.Text = sTxt
            GedRed.cmdSchliessen.Text = sTxt
          Case "butSelect"
            GedRed.cmdStart.Text = sTxt
          Case "butList"
            GedRed.cmdEditList.Text = sTxt
          Case "cmdDelDef"
            GedRed.cmdDelDef.Text = sTxt
          Case "grpGrsd"
            GedRed.grpGrsdDatei.Text = sTxt
          Case "grpGedFile"
            GedRed.grpGedDatei.Text = sTxt
          Case "lblGedFile"
            GedRed.lblGedDatei.Text = sTxt
          Case "lblGxpdFile"
            GedRed.lblGxpdFile.Text = sTxt
          Case "lblGedNew"
            GedRed.lblGedNeu.Text = sTxt
          Case "chkInsGrsd"
            GedRed.chkInsGrsd.Text = sTxt
          Case "butSelIndi"
            GedRed.cmdPersAusw.Text = sTxt
          Case "lblExplGen"
            GedRed.lblExplGen.Text = sTxt
          Case "grpAnceDesc"
            GedRed.grpAnceDesc.Text = sTxt
          Case "grpOptSel"
            GedRed.grpOptSel.Text = sTxt
          Case "grpMedia"
            GedRed.grpMedia.Text = sTxt
          Case "grpOptOth"
            GedRed.grpOptOth.Text = sTxt
          Case "chkPartner"
            GedRed.chkPartner.Text = sTxt
          Case "chkGeschw"
            GedRed.chkGeschw.Text = sTxt
          Case "grpFamAsso"
            GedRed.grpFamAsso.Text = sTxt
          Case "chkFamDatAll"
            GedRed.chkFamDatAll.Text = sTxt
          Case "chkFamDatMin"
            GedRed.chkFamDatMin.Text = sTxt
          Case "chkAssoDat"
            GedRed.chkAssoDat.Text = sTxt
          Case "chkChild"
            GedRed.chkKind.Text = sTxt
          Case "chkParent"
            GedRed.chkParent.Text = sTxt
          Case "chkAsso"
            GedRed.chkAsso.Text = sTxt
          Case "chkAnce"
            GedRed.chkVorF.Text = sTxt
          Case "chkDesce"
            GedRed.chkNachK.Text = sTxt
          Case "chkElternPartn"
            GedRed.chkElternPartn.Text = sTxt
          Case "chkPartPart"
            GedRed.chkPartPart.Text = sTxt
          Case "chkPartKind"
            GedRed.chkPartKind.Text = sTxt
          Case "chkPartPartKind"
            GedRed.chkPartPartKind.Text = sTxt
          Case "chkEltPartKind"
            GedRed.chkEltPartKind.Text = sTxt
          Case "lblEltern"
            GedRed.lblEltern.Text = sTxt
          Case "lblEltern1"
            GedRed.lblEltern1.Text = sTxt
          Case "lblNebEltern"
            GedRed.lblNebEltern.Text = sTxt
          ' The same text also labels chkElternU, so those two checkboxes always show identical
          ' captions.
          Case "chkNebElternU"
            GedRed.chkNebElternU.Text = sTxt
            GedRed.chkElternU.Text = sTxt
          Case "chkNebElternA"
            GedRed.chkNebElternA.Text = sTxt
          Case "chkNebElternP"
            GedRed.chkNebElternP.Text = sTxt
          Case "chkNebElternS"
            GedRed.chkNebElternS.Text = sTxt
          Case "grpStamm"
            GedRed.grpStamm.Text = sTxt
          Case "chkStammVat"
            GedRed.chkStammVat.Text = sTxt
          Case "chkStammMut"
            GedRed.chkStammMut.Text = sTxt
          ' One key captions both generation labels of the main form.
          Case "lblGenerat"
            GedRed.lblGeneratVorF.Text = sTxt
            GedRed.lblGeneratNachK.Text = sTxt
          Case "chkObje"
            GedRed.chkObje.Text = sTxt
          Case "lblObje"
            GedRed.lblObje.Text = sTxt
          Case "chkObjeCopy"
            GedRed.chkObjeCopy.Text = sTxt
          Case "chkObjeDel"
            GedRed.chkObjeDel.Text = sTxt
          Case "lblObjePathF"
            GedRed.lblObjePathF.Text = sTxt
          Case "lblObjePathT"
            GedRed.lblObjePathT.Text = sTxt
          Case "rdbObjeT1"
            GedRed.rdbObjeT1.Text = sTxt
          Case "lblObjeTag"
            GedRed.lblObjeTag.Text = sTxt
          Case "lblObjeTag1"
            GedRed.lblObjeTag1.Text = sTxt
          Case "rdbObjeTag1"
            GedRed.rdbObjeTag1.Text = sTxt
          Case "rdbObjeTag2"
            GedRed.rdbObjeTag2.Text = sTxt
          Case "rdbObjeTag3"
            GedRed.rdbObjeTag3.Text = sTxt
          Case "rdbObjeTag4"
            GedRed.rdbObjeTag4.Text = sTxt
          Case "grpAuswahl"
            GedRed.grpAuswahl.Text = sTxt
          Case "lblAuswOrt"
            GedRed.lblAuswOrt.Text = sTxt
          Case "lblAuswEli"
            GedRed.lblAuswEli.Text = sTxt
          Case "lblAuswZusatz"
            GedRed.lblAuswZusatz.Text = sTxt
          Case "lblAuswDaten"
            GedRed.lblAuswDaten.Text = sTxt
          Case "grpVerknuepf"
            GedRed.grpVerknuepf.Text = sTxt
          Case "lblVerknOZ"
            GedRed.lblVerknOZ.Text = sTxt
          Case "lblVerknOZP"
            GedRed.lblVerknOZP.Text = sTxt
          ' Each of these two keys labels a matching pair of radio buttons, one in each option
          ' group, keeping the pair's wording in step.
          Case "rdbOrtZus1"
            GedRed.rdbOrtZus1.Text = sTxt
            GedRed.rdbOzPers1.Text = sTxt
          Case "rdbOrtZus2"
            GedRed.rdbOrtZus2.Text = sTxt
            GedRed.rdbOzPers2.Text = sTxt
          Case "lblVerknuepf"
            GedRed.lblVerknuepf.Text = sTxt
          Case "lblExplLoc"
            GedRed.lblExplLoc.Text = sTxt
          Case "lblExplLoc1"
            GedRed.lblExplLoc1.Text = sTxt
          Case "grpLocElement"
            GedRed.grpOrtFeld.Text = sTxt
          ' Key names here do not match the control names (lst... keys caption chkOrt...
          ' checkboxes), so a control cannot be traced back to its language key by searching for
          ' its name.
          Case "lstBirtLoc"
            GedRed.chkOrtGeburt.Text = sTxt
          Case "lstChrLoc"
            GedRed.chkOrtTauf.Text = sTxt
          Case "lstMarrLoc"
            GedRed.chkOrtHeirat.Text = sTxt
          Case "lstDeatLoc"
            GedRed.chkOrtSterbe.Text = sTxt
          Case "lstBuriLoc"
            GedRed.chkOrtBestatt.Text = sTxt
          Case "lstEvenILoc"
            GedRed.chkOrtEvenI.Text = sTxt
          Case "lstEvenFLoc"
            GedRed.chkOrtEvenF.Text = sTxt
          Case "chkOrtLeben"
            GedRed.chkOrtLeben.Text = sTxt
          Case "chkOrtBuerger"
            GedRed.chkOrtBuerger.Text = sTxt
          Case "chkOrtResiI"
            GedRed.chkOrtResiI.Text = sTxt
          Case "chkOrtResiF"
            GedRed.chkOrtResiF.Text = sTxt
          Case "grpLocFilt"
            GedRed.grpOrtFilt.Text = sTxt
          Case "rdbLocExcl"
            GedRed.rdbOrtNamExc.Text = sTxt
          Case "rdbLocIncl"
            GedRed.rdbOrtNamInc.Text = sTxt
          ' This key and lblSearchTxt below differ only in spelling yet target different controls,
          ' so the language file must use each spelling exactly.
          Case "lblSrchTxt"
            GedRed.lblOrtFilt.Text = sTxt
          ' Sets the search label on PaFrm and on the main form together.
          Case "lblSearchTxt"
            GedRed.PaFrm.lblSt.Text = sTxt
            GedRed.lblSt.Text = sTxt
          Case "lblOptPlac"
            GedRed.lblOptPlac.Text = sTxt
          Case "grpAddSel"
            GedRed.grpAddSel.Text = sTxt
          Case "lblAddSel"
            GedRed.lblAddSel.Text = sTxt
          Case "lblDfAdd"
            GedRed.lblDf.Text = sTxt
          Case "lblNoSoExpl"
            GedRed.lblNoSoExpl.Text = sTxt

          Case "chkNoteSel"
            GedRed.chkNoteSel.Text = sTxt
          Case "chkSourSel"
            GedRed.chkSourSel.Text = sTxt
          Case "grpLog"
            GedRed.grpLog.Text = sTxt
          Case "chkSuppDateInLog"
            GedRed.chkSuppDateInLog.Text = sTxt
          Case "grpOutRed"
            GedRed.grpOutRed.Text = sTxt
          Case "chkTransCode"
            GedRed.chkTransCode.Text = sTxt
          Case "chk1PersFam"
            GedRed.chk1PersFam.Text = sTxt
          Case "chkOutChan"
            GedRed.chkOutChan.Text = sTxt
          Case "lblResn"
            GedRed.lblResn.Text = sTxt
          Case "chkResnConf"
            GedRed.chkResnConf.Text = sTxt
          Case "chkResnLock"
            GedRed.chkResnLock.Text = sTxt
          Case "chkResnPriv"
            GedRed.chkResnPriv.Text = sTxt
          Case "lblAusPlac"
            GedRed.lblAusPlac.Text = sTxt
          Case "chkOutUnkown"
            GedRed.chkOutUnkown.Text = sTxt
          Case "chkOutYYYY"
            GedRed.chkOutYYYY.Text = sTxt
          Case "chkListYYYY"
            GedRed.chkListYYYY.Text = sTxt
          Case "chkSupVoidHWC"
            GedRed.chkSupVoidHWC.Text = sTxt
          Case "grpDiffMerge"
            GedRed.grpDiffMerge.Text = sTxt
          Case "lblDiffMerge"
            GedRed.lblDiffMerge.Text = sTxt
          Case "rdbDiffMerge1"
            GedRed.rdbDiffMerge1.Text = sTxt
          Case "rdbDiffMerge2"
            GedRed.rdbDiffMerge2.Text = sTxt
          Case "grpOut"
            GedRed.grpOut.Text = sTxt
          Case "chkOut"
            GedRed.chkOut.Text = sTxt
          Case "lblSortOut"
            GedRed.lblSortOut.Text = sTxt
          Case "rdbSortOut1"
            GedRed.rdbSortOut1.Text = sTxt
          Case "rdbSortOut2"
            GedRed.rdbSortOut2.Text = sTxt
          Case "chkOutLen"
            GedRed.chkOutLen.Text = sTxt
          Case "chkDateListTxt"
            GedRed.chkDateListTxt.Text = sTxt
          Case "lblWarn"
            GedRed.lblWarn.Text = sTxt
          Case "grpDateIn"
            GedRed.grpDateIn.Text = sTxt
          Case "chkDateInD"
            GedRed.chkDateInD.Text = sTxt
          Case "chkDateInM"
            GedRed.chkDateInM.Text = sTxt
          Case "chkDateInY"
            GedRed.chkDateInY.Text = sTxt
          Case "lblDateIn"
            GedRed.lblDateIn.Text = sTxt

          ' Sets the title of the PaFrm window; most of the keys that follow caption controls on
          ' PaFrm, often mirrored on the main form.
          Case "lblTitPerSel"
            GedRed.PaFrm.Text = sTxt
          ' One text labels three buttons: the one on PaFrm and two on the main form.
          Case "butNew"
            GedRed.PaFrm.cmdNeu.Text = sTxt
            GedRed.cmdNeu.Text = sTxt
            GedRed.cmdAddNeu.Text = sTxt
          Case "grpPerCmp"
            GedRed.PaFrm.grpVergleich.Text = sTxt
            GedRed.grpVergleich.Text = sTxt
          Case "lblPerDat"
            GedRed.PaFrm.lblDf.Text = sTxt
          ' The comparison caption is written to four labels, two on PaFrm and two on the main
          ' form.
          Case "lblPerCmp"
            GedRed.PaFrm.lblDv.Text = sTxt
            GedRed.PaFrm.lblWv.Text = sTxt
            GedRed.lblDv.Text = sTxt
            GedRed.lblWv.Text = sTxt
          Case "lblPerChrFur"
            GedRed.PaFrm.lblTb.Text = sTxt
          ' The "from" caption goes to three labels on PaFrm and two on the main form; lblPerTo
          ' below does the same for the "to" labels.
          Case "lblPerFrom"
            GedRed.PaFrm.lblVd0.Text = sTxt
            GedRed.PaFrm.lblVd1.Text = sTxt
            GedRed.PaFrm.lblVd2.Text = sTxt
            GedRed.lblVd0.Text = sTxt
            GedRed.lblVd1.Text = sTxt
          Case "lblPerTo"
            GedRed.PaFrm.lblBd0.Text = sTxt
            GedRed.PaFrm.lblBd1.Text = sTxt
            GedRed.PaFrm.lblBd2.Text = sTxt
            GedRed.lblBd0.Text = sTxt
            GedRed.lblBd1.Text = sTxt
          ' Parses the list text into arrFrm and loads it into all five cmbDf combo boxes of
          ' PaFrm, clearing each first so a repeated line replaces rather than appends.
          Case "arrPerSelPar"
            GedRed.Base.String2Arr(sTxt, arrFrm, True)
            GedRed.PaFrm.cmbDf0.Items.Clear()
            GedRed.PaFrm.cmbDf0.Items.AddRange(arrFrm)
            GedRed.PaFrm.cmbDf1.Items.Clear()
            GedRed.PaFrm.cmbDf1.Items.AddRange(arrFrm)
            GedRed.PaFrm.cmbDf2.Items.Clear()
            GedRed.PaFrm.cmbDf2.Items.AddRange(arrFrm)
            GedRed.PaFrm.cmbDf3.Items.Clear()
            GedRed.PaFrm.cmbDf3.Items.AddRange(arrFrm)
            GedRed.PaFrm.cmbDf4.Items.Clear()
            GedRed.PaFrm.cmbDf4.Items.AddRange(arrFrm)
          ' Appends to only cmbDf0 to cmbDf2 and does not clear them, so these three show the
          ' arrPerSelPar items followed by these items only when arrPerSelPar was applied first.
          ' For example, four parameter items and two date items leave six entries in cmbDf0 to
          ' cmbDf2 and four in cmbDf3 and cmbDf4. A later arrPerSelPar line clears the appended
          ' items again, and a repeated arrPerSelDat line adds them twice.
          Case "arrPerSelDat"
            GedRed.Base.String2Arr(sTxt, arrFrm, True)
            GedRed.PaFrm.cmbDf0.Items.AddRange(arrFrm)
            GedRed.PaFrm.cmbDf1.Items.AddRange(arrFrm)
            GedRed.PaFrm.cmbDf2.Items.AddRange(arrFrm)
          Case "grpPerLog"
            GedRed.PaFrm.grpLogik.Text = sTxt
            GedRed.grpLogik.Text = sTxt
          Case "lblPerVal1"
            GedRed.PaFrm.lblW1.Text = sTxt
            GedRed.lblW1.Text = sTxt
          Case "lblPerVal2"
            GedRed.PaFrm.lblW2.Text = sTxt
            GedRed.lblW2.Text = sTxt
          ' Fills seven combo boxes from one list, the four cmbWv boxes on PaFrm and the three on
          ' the main form. Each box is cleared first, so the combo boxes on both forms always
          ' offer the same choices.
          Case "arrPerAndOr"
            GedRed.Base.String2Arr(sTxt, arrFrm, True)
            GedRed.PaFrm.cmbWv0.Items.Clear()
            GedRed.PaFrm.cmbWv0.Items.AddRange(arrFrm)
            GedRed.PaFrm.cmbWv1.Items.Clear()
            GedRed.PaFrm.cmbWv1.Items.AddRange(arrFrm)
            GedRed.PaFrm.cmbWv2.Items.Clear()
            GedRed.PaFrm.cmbWv2.Items.AddRange(arrFrm)
            GedRed.PaFrm.cmbWv3.Items.Clear()
            GedRed.PaFrm.cmbWv3.Items.AddRange(arrFrm)
            GedRed.cmbWv0.Items.Clear()
            GedRed.cmbWv0.Items.AddRange(arrFrm)
            GedRed.cmbWv1.Items.Clear()
            GedRed.cmbWv1.Items.AddRange(arrFrm)
            GedRed.cmbWv2.Items.Clear()
            GedRed.cmbWv2.Items.AddRange(arrFrm)
          ' The hint group and its text exist only on PaFrm, so these keys have no main-form
          ' counterpart.
          Case "grpPerHint"
            GedRed.PaFrm.grpHinweis.Text = sTxt
          Case "lblPerHi1"
            GedRed.PaFrm.lblInfo0.Text = sTxt
          Case "lblEliExpl1"
            GedRed.lblEliExpl1.Text = sTxt
          Case "grpEliSel"
            GedRed.grpEliSel.Text = sTxt
          Case "lblEliExpl2"
            GedRed.lblEliExpl2.Text = sTxt
          Case "lblEliExpl3"
            GedRed.lblEliExpl3.Text = sTxt
          Case "lblEliExpl4"
            GedRed.lblEliExpl4.Text = sTxt

          ' Labels the check button on PaFrm and the one on the main form.
          Case "butPerChk"
            GedRed.PaFrm.cmdPrüf.Text = sTxt
            GedRed.cmdPrüf.Text = sTxt
          ' The date-format caption goes to three labels on PaFrm and two on the main form.
          Case "lblDateForm"

            GedRed.PaFrm.lblDate0.Text = sTxt
            GedRed.PaFrm.lblDate1.Text = sTxt
            GedRed.PaFrm.lblDate2.Text = sTxt
            GedRed.lblDate0.Text = sTxt
            GedRed.lblDate1.Text = sTxt
          Case "grpPersAuswEinf"
            GedRed.PaFrm.grpPersAuswEinf.Text = sTxt
          ' These keys caption PaFrm's radio buttons and explanation labels only.
          Case "rdbStdSelect"
            GedRed.PaFrm.rdbStdSelect.Text = sTxt
          Case "rdbEinfSelect"
            GedRed.PaFrm.rdbEinfSelect.Text = sTxt
          Case "lblNamExp1"
            GedRed.PaFrm.lblNamExp1.Text = sTxt
          Case "lblNamExp2"
            GedRed.PaFrm.lblNamExp2.Text = sTxt
          Case "lblNamExp3"
            GedRed.PaFrm.lblNamExp3.Text = sTxt
          Case "lblNamList"
            GedRed.PaFrm.lblNamList.Text = sTxt
          Case "lblNnam"
            GedRed.PaFrm.lblNnam.Text = sTxt
          Case "lblVnam"
            GedRed.PaFrm.lblVnam.Text = sTxt
          ' Sets the title of the PrSel window; the keys up to arrSrtProb caption PrSel's
          ' controls.
          Case "lblTitProb"
            GedRed.PrSel.Text = sTxt
          Case "lblPwExpl"
            GedRed.PrSel.lblPwExpl.Text = sTxt
          Case "grpProb"
            GedRed.PrSel.grpProb.Text = sTxt
          Case "lblSrt"
            GedRed.PrSel.lblSrt.Text = sTxt
          Case "butContin"
            GedRed.PrSel.cmdContin.Text = sTxt
          Case "butCancel"
            GedRed.PrSel.cmdCancel.Text = sTxt
          Case "butAccept"
            GedRed.PrSel.cmdAccept.Text = sTxt
          ' Reloads the sort combo box of PrSel from the parsed list, clearing it first.
          Case "arrSrtProb"
            GedRed.Base.String2Arr(sTxt, arrFrm, True)
            GedRed.PrSel.cmbSrt.Items.Clear()
            GedRed.PrSel.cmbSrt.Items.AddRange(arrFrm)
          ' From here the Dpr keys caption controls whose names use Ds, and several lbl keys
          ' caption checkboxes, so key and control names again differ.
          Case "grpDprOption"
            GedRed.grpDsOption.Text = sTxt
          Case "grpDprYears"
            GedRed.grpDsJahre.Text = sTxt
          Case "grpDprTyp"
            GedRed.grpDsMethode.Text = sTxt
          Case "rdbDpr1"
            GedRed.rdbDs1.Text = sTxt
          Case "rdbDpr4"
            GedRed.rdbDs4.Text = sTxt
          Case "rdbDpr2"
            GedRed.rdbDs2.Text = sTxt
          Case "rdbDpr3"
            GedRed.rdbDs3.Text = sTxt
          Case "lblDprSfExpl"
            GedRed.lblDprSfExpl.Text = sTxt
          Case "grpDprSf1"
            GedRed.grpDprSf1.Text = sTxt
          Case "grpDprSf2"
            GedRed.grpDprSf2.Text = sTxt
          Case "grpDprSfEven"
            GedRed.grpDprSfEven.Text = sTxt
          Case "chkDprSfDeat"
            GedRed.chkDprSfDeat.Text = sTxt
          Case "lblDprSfDeat"
            GedRed.lblDprSfDeat.Text = sTxt
          Case "grpDprSfPers"
            GedRed.grpDprSfPersElt.Text = sTxt
          Case "chkDprSfEltKi"
            GedRed.chkDprSfAddEltKi.Text = sTxt
          Case "chkDprSfPaddP"
            GedRed.chkDprSfPaddP.Text = sTxt
          Case "chkDprSfNoDate"
            GedRed.chkDprSfAddNoDate.Text = sTxt
          Case "grpDprSfKind"
            GedRed.grpDprSfKind.Text = sTxt
          Case "chkDprSfPremP"
            GedRed.chkDprSfRemPP.Text = sTxt
          Case "chkDprSfRemNoDE"
            GedRed.chkDprSfRemNoDE.Text = sTxt
          Case "grpDprSfAft"
            GedRed.grpDprSfAft.Text = sTxt
          Case "chkDprSfAftAll"
            GedRed.chkDprSfAftAll.Text = sTxt
          Case "chkDprSfAftDateB"
            GedRed.chkDprSfAftDateB.Text = sTxt
          ' The parsed list goes into GedRed.sDsMsg instead of onto a control, so this key sets
          ' texts that are shown only when other code of GedRed reads that array.
          Case "arrDprSf"
            GedRed.Base.String2Arr(sTxt, GedRed.sDsMsg, True)

          Case "lblDprSfSelect"
            GedRed.lblDprSfSelect.Text = sTxt
          Case "lblDprSfNoSelect"
            GedRed.lblDprSfNoSelect.Text = sTxt
          ' These keys are named lbl... but caption checkboxes.
          Case "lblDprReplLoc"
            GedRed.chkDprReplLoc.Text = sTxt
          Case "lblDprRepl1stNam"
            GedRed.chkDprRepVnam.Text = sTxt
          Case "lblDprInit1stNam"
            GedRed.chkDpr1Vnam.Text = sTxt
          Case "lblDprBaseDat"
            GedRed.chkDprBaseDat.Text = sTxt
          Case "lblDprSuprDate"
            GedRed.chkDprSupDate.Text = sTxt
          Case "lblDprShowYr"
            GedRed.chkDprDateYr.Text = sTxt
          Case "lblDprSuprLoc"
            GedRed.chkDprSuprLoc.Text = sTxt
          Case "lblDprDeat"
            GedRed.lblJahrTod.Text = sTxt
          Case "lblDprMarr"
            GedRed.lblJahrHeirat.Text = sTxt
          Case "lblDprBirt"
            GedRed.lblJahrGeburt.Text = sTxt
          Case "chkDprIndi"
            GedRed.chkDprSupIndi.Text = sTxt
          ' One text serves two group boxes, grpRepTxt and grpRepTxtI.
          Case "grpRepTxt"
            GedRed.grpRepTxt.Text = sTxt
            GedRed.grpRepTxtI.Text = sTxt
          Case "lblRepLoc"
            GedRed.lblRepLoc.Text = sTxt
          Case "lblRepVn"
            GedRed.lblRepVn.Text = sTxt
          Case "lblDsSpCode"
            GedRed.lblDsSpCode.Text = sTxt
          Case "chkDprList"
            GedRed.chkDprPers.Text = sTxt
          Case "chkDprRule"
            GedRed.chkDprRule.Text = sTxt
          Case "lblNameSrt"
            GedRed.lblNameSrt.Text = sTxt
          Case "lblDsMethRmrk"
            GedRed.lblDsMethRmrk.Text = sTxt
          Case "lblDsSpImpos"
            GedRed.lblDsSpImpos.Text = sTxt
          Case "lblDsSpSelect"
            GedRed.lblDsSpSelect.Text = sTxt
          Case "lblDsSpNotSel"
            GedRed.lblDsSpNotSel.Text = sTxt
          Case "lblDsSpNoProf"
            GedRed.lblDsSpNoProf.Text = sTxt
          ' chkDprSpecial captions chkDsIndi and grpDprSpecial captions grpDsSp; the key and
          ' control names follow different patterns.
          Case "chkDprSpecial"
            GedRed.chkDsIndi.Text = sTxt
          Case "grpDprSpecial"
            GedRed.grpDsSp.Text = sTxt
          Case "lblDprSpec1"
            GedRed.lblDsSpec1.Text = sTxt
          Case "grpDprSpCod"
            GedRed.grpDsSpCod.Text = sTxt
          Case "lblDprSpCod1"
            GedRed.chkDsSpCod1.Text = sTxt
          Case "lblDprSpCod2"
            GedRed.chkDsSpCod2.Text = sTxt
          Case "lblDprSpCod3"
            GedRed.chkDsSpCod3.Text = sTxt
          Case "lblDprSpCod4"
            GedRed.chkDsSpCod4.Text = sTxt


          Case "tabDatSel"
            GedRed.tabDatSel.Text = sTxt
          ' Each of these three keys has String2Arrs split one text into a pair of GedRed arrays,
          ' so the two arrays of a pair are filled from the same line.
          Case "arrLvl1Tag"
            String2Arrs(sTxt, GedRed.a1TagO, GedRed.a1NamO)
          Case "arrLvl2Tag"
            String2Arrs(sTxt, GedRed.a2TagO, GedRed.a2NamO)
          Case "arrTypeTxt"
            String2Arrs(sTxt, GedRed.aTypO, GedRed.aTyNamO)
          ' Refills the aRecTag list from the parsed entries, which keep their ';' characters.
          Case "arrRecTag"
            GedRed.Base.String2Arr(sTxt, arrFrm, True)
            GedRed.aRecTag.Clear()
            GedRed.aRecTag.AddRange(arrFrm)
            ' The five checkbox captions come from fixed positions 0 to 4, so this line needs at
            ' least five entries; fewer would make the index access fail. Each caption shows its
            ' entry with every ';' turned into '=', so an entry "A;B" is displayed as "A=B".
            GedRed.chkRecNote.Text = arrFrm(0).Replace(";", "=")
            GedRed.chkRecSour.Text = arrFrm(1).Replace(";", "=")
            GedRed.chkRecRepo.Text = arrFrm(2).Replace(";", "=")
            GedRed.chkRecLoc.Text = arrFrm(3).Replace(";", "=")
            GedRed.chkRecAsso.Text = arrFrm(4).Replace(";", "=")
          Case "grpDataSel"
            GedRed.grpDataSel.Text = sTxt
          Case "rdbDataSel1"
            GedRed.rdbDataSel1.Text = sTxt
          Case "rdbDataSel2"
            GedRed.rdbDataSel2.Text = sTxt
          Case "grpDatSel"
            GedRed.grpDatSel.Text = sTxt
          Case "lblTagRec"
            GedRed.lblTagRec.Text = sTxt
          Case "lblTagRexExpl"
            GedRed.lblTagRexExpl.Text = sTxt
          Case "cmdSearch"
            GedRed.cmdSearch.Text = sTxt
          Case "cmdCancel"
            GedRed.cmdCancel.Text = sTxt
          Case "lblLvl1Tag"
            GedRed.lblLvl1Tag.Text = sTxt
          Case "lblLvl2Tag"
            GedRed.lblLvl2Tag.Text = sTxt
          Case "lblTypeTxt"
            GedRed.lblTypeTxt.Text = sTxt
          Case "lblDaDef1"
            GedRed.lblDaDef1.Text = sTxt
          ' Sets the title of the ShExp window; the keys up to lblTagTypeExpl7 caption its labels.
          Case "frmShowExpl"
            GedRed.ShExp.Text = sTxt
          Case "lblExplTitel"
            GedRed.ShExp.lblExplTitel.Text = sTxt
          Case "lblTagTypeExpl1"
            GedRed.ShExp.lblTagTypeExpl1.Text = sTxt
          Case "lblTagTypeExpl2"
            GedRed.ShExp.lblTagTypeExpl2.Text = sTxt
          Case "lblTagTypeExpl3"
            GedRed.ShExp.lblTagTypeExpl3.Text = sTxt
          Case "lblTagTypeExpl4"
            GedRed.ShExp.lblTagTypeExpl4.Text = sTxt
          Case "lblTagTypeExpl5"
            GedRed.ShExp.lblTagTypeExpl5.Text = sTxt
          Case "lblTagTypeExpl6"
            GedRed.ShExp.lblTagTypeExpl6.Text = sTxt
          Case "lblTagTypeExpl7"
            GedRed.ShExp.lblTagTypeExpl7.Text = sTxt
          ' These two remarks belong to PaFrm, not the main form.
          Case "lblOaRmk1"
            GedRed.PaFrm.lblOaRmk1.Text = sTxt
          Case "lblOaRmk2"
            GedRed.PaFrm.lblOaRmk2.Text = sTxt
          Case "lblDsAkt1"
            GedRed.lblDsAkt1.Text = sTxt
          Case "lblDsAkt2"
            GedRed.lblDsAkt2.Text = sTxt
          ' The keys ending in X copy one text to several numbered labels of the main form, two or
          ' three at a time.
          Case "lblAddSelX"
            GedRed.lblAddSel2.Text = sTxt
            GedRed.lblAddSel4.Text = sTxt
          Case "lblLocX"
            GedRed.lblLoc3.Text = sTxt
            GedRed.lblLoc4.Text = sTxt
          Case "lblPersAuswahlX"
            GedRed.lblPaRmk2.Text = sTxt
            GedRed.lblPaRmk3.Text = sTxt
            GedRed.lblPaRmk4.Text = sTxt
          Case "lblEliRmkX"
            GedRed.lblEliRmk2.Text = sTxt
            GedRed.lblEliRmk3.Text = sTxt
          ' A key matched by no branch changes nothing, so misspelled or outdated keys are
          ' silently dropped in normal use.
          Case Else
            ' The warning naming the missing key appears only when boDevEnv is set, which keeps
            ' unknown keys visible during development without interrupting users.
            If GedRed.boDevEnv Then
              MessageBox.Show("Forms-Wert / Value """ & sFld _
              & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File", _
              MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End Select
      End If
    End If

  End Sub

End Class
