Imports GenBase.Base


Partial Public Class FrmGedcom
    Inherits Form

    ''' <summary>
    ''' Applies one "key=text" line from the language file to the matching control captions on this
    ''' window. Call it once per line. An empty line does nothing.
    ''' </summary>
    Private Sub LngFrmTextBuild(ByVal s As String)
        ' Both locals start empty and are filled by SplitNameText below. The key test that follows
        ' then compares against a known value even when the line gives no key.
        Dim lngart As String = ""
        Dim lngtext As String = ""
        ' s must not be Nothing, because reading Length on Nothing throws NullReferenceException.
        ' A zero-length line also skips the unknown-key message, so blank lines in a language file
        ' are harmless.
        If s.Length > 0 Then
            ' The line is split at the "=" character into the key (lngart) and the text (lngtext).
            SplitNameText(lngart, lngtext, s, CChar("="))
            ' A line that yields no key is skipped without a warning, even when language-file
            ' warnings are on.
            If lngart = "" Then
                ' Leaving here keeps every caption as it was. An empty key can therefore never
                ' reach Case Else and raise a message.
                Exit Sub
            End If
            ' Only the first Case that matches runs. A key written twice in the Select would only
            ' ever reach its first branch. Each branch overwrites its captions, so if a language
            ' file repeats a key, the later line wins.
            Select Case lngart
                ' The cases match on the language-file key, not the control name. Renaming a
                ' control must not change its key, or existing language files stop matching and
                ' fall through to Case Else.
                Case "butClose" : cmdSchliessen.Text = lngtext
                ' Here the key and the control name are the same. The butClose case above shows
                ' they need not be, so search by key when looking for where a caption is set.
                Case "cmdEditDef" : cmdEditDef.Text = lngtext
                Case "cmdDelDef" : cmdDelDef.Text = lngtext

                ' The title text also goes into PgmName, so this key changes more than the window
                ' caption.
                Case "lblTitGedPro" : Me.Text = lngtext : PgmName = lngtext
                ' These keys set the captions of the tab pages. They change only the tab text, not
                ' which tabs are shown.
                Case "tabMain" : tabMain.Text = lngtext
                Case "tabSpezDef1" : tabSpezDef1.Text = lngtext
                Case "tabSpezDef2" : tabSpezDef2.Text = lngtext
                Case "tabSpezDef3" : tabSpezDef3.Text = lngtext
                Case "tabGeneral" : tabGeneral.Text = lngtext
                Case "tabRela" : tabRela.Text = lngtext
                ' From here on, several keys differ from their control names. tabBuergOrt sets
                ' tabBueOrt, tabLivLoc sets tabLebOrt and tabRufname sets tabRuf.
                Case "tabBuergOrt" : tabBueOrt.Text = lngtext
                Case "tabLivLoc" : tabLebOrt.Text = lngtext
                Case "tabHofNam" : tabHofNam.Text = lngtext
                Case "tabMarNam" : tabMarNam.Text = lngtext
                Case "tabName" : tabName.Text = lngtext
                Case "tabPartner" : tabPartner.Text = lngtext
                Case "tabAddr" : tabAddr.Text = lngtext
                Case "tabAdop" : tabAdop.Text = lngtext
                Case "tabOccu" : tabOccu.Text = lngtext
                Case "tabRufname" : tabRuf.Text = lngtext
                Case "tabDsSp" : tabDsSp.Text = lngtext

                ' The key tabOption sets tabOthOpt, and tabSpecGrp sets tabSpezGrup.
                Case "tabOption" : tabOthOpt.Text = lngtext
                Case "tabSpecGrp" : tabSpezGrup.Text = lngtext

                Case "tabIndi" : tabIndi.Text = lngtext
                Case "tabFamLds" : tabFamLds.Text = lngtext
                Case "tabSkipTag" : tabSkipTag.Text = lngtext
                Case "tabSkipSubTag" : tabSkipSubTag.Text = lngtext
                Case "tabAddTag1" : tabAddTag1.Text = lngtext
                Case "tabAddTag2" : tabAddTag2.Text = lngtext

                Case "lblGenRmrk1" : lblGenRmrk1.Text = lngtext
                Case "lblGenRmrk2" : lblGenRmrk2.Text = lngtext
                Case "lblGenRmrk3" : lblGenRmrk3.Text = lngtext
                Case "lblGenRmrk4" : lblGenRmrk4.Text = lngtext

                ' The key grpGedProFile sets grpGedProDatei. Keys in English and control names in
                ' German are common in the rest of this method too.
                Case "grpGedProFile" : grpGedProDatei.Text = lngtext
                Case "lblGeneRmrk1" : lblGeneRmrk1.Text = lngtext
                Case "grpSpecDef" : grpSpezDef.Text = lngtext
                Case "grpSpecDef1" : grpSpezDef1.Text = lngtext
                Case "grpSpecDef2" : grpSpezDef2.Text = lngtext

                ' Most keys in this block spell "Spec" while their controls spell "Spez".
                ' chkSpezName is the one key that uses the control's own spelling, so a language
                ' file must write it exactly that way.
                Case "chkSpecBuergOrt" : chkSpezBueOrt.Text = lngtext
                Case "chkSpecLivLoc" : chkSpezLebOrt.Text = lngtext
                Case "chkSpecHofNam" : chkSpezHofNam.Text = lngtext
                Case "chkSpezName" : chkSpezName.Text = lngtext
                Case "chkSpecMarNam" : chkSpezMarNam.Text = lngtext
                Case "chkSpecNonMar" : chkSpezNonMar.Text = lngtext
                Case "chkSpecDiv" : chkSpezDiv.Text = lngtext
                Case "chkSpecOccu" : chkSpezOccu.Text = lngtext
                Case "chkSpecAddr" : chkSpezAddr.Text = lngtext
                Case "chkSpecAdop" : chkSpezAdop.Text = lngtext
                Case "chkSpecSpGp" : chkSpezSpGp.Text = lngtext
                Case "chkSpecDsSp" : chkSpezDsSp.Text = lngtext
                Case "chkSpecRuf" : chkSpezRuf.Text = lngtext

                Case "grpStdTag" : grpStdTag.Text = lngtext
                Case "lblGeneRmrk3" : lblGeneRmrk3.Text = lngtext
                ' One key sets both the check box and its matching group box, so the two captions
                ' always read the same.
                Case "chkStdIattr"
                    chkStdIattr.Text = lngtext : grpIattr.Text = lngtext
                Case "chkStdIeven"
                    chkStdIeven.Text = lngtext : grpIeven.Text = lngtext
                Case "chkStdFeven"
                    chkStdFeven.Text = lngtext : grpFeven.Text = lngtext
                Case "chkStdLds"
                    chkStdLds.Text = lngtext : grpLeven.Text = lngtext

                ' Captions for the general options group. lblOptPlac and lblOptBCDB are separate
                ' keys from their check boxes, so a check box and its explaining label can be
                ' translated apart.
                Case "grpOpt" : grpOpt.Text = lngtext
                Case "chkOptConc" : chkOptConc.Text = lngtext
                Case "chkOptMarr" : chkOptMarr.Text = lngtext
                Case "chkOptName" : chkOptName.Text = lngtext
                Case "chkOptPlac" : chkOptPlac.Text = lngtext
                Case "lblOptPlac" : lblOptPlac.Text = lngtext
                Case "lblTitlName" : lblTitlName.Text = lngtext
                Case "cmbTitlName"
                    ' arrFrm is a shared buffer that other list keys reuse. The list is cleared
                    ' first, so a repeated key replaces the entries instead of appending to them.
                    String2Arr(lngtext, arrFrm, True)
                    cmbTitlName.Items.Clear()
                    ' The list gets whatever String2Arr has just put into arrFrm. With True as the
                    ' third argument, this key and the two group-list keys below call it the same
                    ' way.
                    cmbTitlName.Items.AddRange(arrFrm)
                Case "chkOptBapm" : chkOptBapm.Text = lngtext
                Case "chkEliEmpCont" : chkEliEmpCont.Text = lngtext
                Case "chkSkipNoName" : chkSkipNoName.Text = lngtext
                Case "chkOptBCDB" : chkOptBCDB.Text = lngtext
                Case "lblOptBCDB" : lblOptBCDB.Text = lngtext
                ' The three option buttons get separate keys, so each one's caption is set on its
                ' own line.
                Case "rdbOptFrst" : rdbOptFrst.Text = lngtext
                Case "rdbOptLast" : rdbOptLast.Text = lngtext
                Case "rdbOptAll" : rdbOptAll.Text = lngtext
                ' One key gives every per-tab "method" group box the same caption. A new method
                ' group only gets translated if it is added here.
                Case "grpMethod"
                    grpKartNrMeth.Text = lngtext : grpRelTagMeth.Text = lngtext : grpBueOrtMeth.Text = lngtext
                    grpLebOrtMeth.Text = lngtext : grpHofNamMeth.Text = lngtext : grpHeirNamMeth.Text = lngtext
                    grpNameMeth.Text = lngtext : grpNonMarMeth.Text = lngtext : grpAddrMeth.Text = lngtext
                    grpAdopMeth.Text = lngtext : grpOccuMeth.Text = lngtext : grpRufMeth.Text = lngtext : grpDsSpMeth.Text = lngtext
                ' The key grpRefNo sets a check box caption as well as the group box, so the check
                ' box chkSpezKartNr has no key of its own.
                Case "grpRefNo"
                    chkSpezKartNr.Text = lngtext : grpKartNr.Text = lngtext
                Case "lblRefNoRmrk" : lblRefNoRmrk.Text = lngtext
                ' Captions for the adoption detail tab and its labels. lblElKiBez here is a
                ' different control from lblElKiBez1 and lblElKiBez2 further down.
                Case "tabAdopDet" : tabAdopDet.Text = lngtext
                Case "lblAdop1" : lblAdop1.Text = lngtext
                Case "lblElKiBez" : lblElKiBez.Text = lngtext
                Case "lblAdopRmrk1" : lblAdopRmrk1.Text = lngtext
                Case "lblAdopRmrk2" : lblAdopRmrk2.Text = lngtext
                Case "lblAdopGrp" : lblAdopGrp.Text = lngtext

                ' Captions for the parent-child tab. The three lblKiEl labels take one key each.
                Case "tabEltKind" : tabEltKind.Text = lngtext
                Case "lblElKiBez1" : lblElKiBez1.Text = lngtext
                Case "lblElKiBez2" : lblElKiBez2.Text = lngtext
                Case "grpElKiGrps" : grpElKiGrps.Text = lngtext
                Case "grpElKiAdds" : grpElKiAdds.Text = lngtext
                Case "lblElKiAdds" : lblElKiAdds.Text = lngtext
                Case "lblKiElB" : lblKiElB.Text = lngtext
                Case "lblKiElU" : lblKiElU.Text = lngtext
                Case "lblKiElF" : lblKiElF.Text = lngtext

                ' Despite its "grp" prefix, grpRelat sets only the check box chkSpezRel. No group
                ' box caption is changed by this key.
                Case "grpRelat" : chkSpezRel.Text = lngtext
                Case "lblRmrkRel" : lblRmrkRel.Text = lngtext
                ' The same remark text is shown on four different method tabs.
                Case "lblRmrkMet"
                    lblBueOrtRmrk.Text = lngtext : lblLebOrtRmrk.Text = lngtext
                    lblHofNamRmrk.Text = lngtext : lblDsSpRmrk.Text = lngtext

                ' The "met" keys name method choices. Most set a method group box and the option
                ' button or check box inside it to the same text, so the two always match.
                Case "metExidType"
                    grpKartNr2.Text = lngtext : rdbKartNr2.Text = lngtext
                Case "metTag1"
                    grpAddr1.Text = lngtext : rdbAddr1.Text = lngtext
                Case "metTag2"
                    grpAddr2.Text = lngtext : rdbAddr2.Text = lngtext
                Case "metTagAsso1"
                    grpRel1.Text = lngtext : chkRel1.Text = lngtext
                Case "metTagAsso2"
                    grpRel3.Text = lngtext : chkRel3.Text = lngtext
                Case "metTagAlia1"
                    grpRel5.Text = lngtext : chkRel5.Text = lngtext
                Case "metTagPlac"
                    grpLebOrt6.Text = lngtext : rdbLebOrt6.Text = lngtext
                ' metTagAtt1 and metTagAtt2 set only the option buttons rdbNonMar1 and rdbNonMar2.
                ' Their group boxes grpNonMar1 and grpNonMar2 are set by metUtagAtt1 and
                ' metUtagAtt2 further down, so each pair takes its captions from two different
                ' keys.
                Case "metTagAtt1" : rdbNonMar1.Text = lngtext
                Case "metTagAtt2" : rdbNonMar2.Text = lngtext
                ' Each method group here is paired with its option button, and both get the same
                ' caption. A new pair belongs in this case, not in a new key.
                Case "metUtag"
                    grpKartNr1.Text = lngtext : rdbKartNr1.Text = lngtext
                    grpBueOrt1.Text = lngtext : rdbBueOrt1.Text = lngtext
                    grpLebOrt1.Text = lngtext : rdbLebOrt1.Text = lngtext
                    grpHofNam1.Text = lngtext : rdbHofNam1.Text = lngtext
                    grpRuf1.Text = lngtext : rdbRuf1.Text = lngtext
                    grpDsSp1.Text = lngtext : rdbDsSp1.Text = lngtext
                Case "metUtagName"
                    grpRuf2.Text = lngtext : rdbRuf2.Text = lngtext
                Case "metUtag1"
                    grpHeirNam1.Text = lngtext : rdbHeirNam1.Text = lngtext
                Case "metUtag2"
                    grpHeirNam2.Text = lngtext : rdbHeirNam2.Text = lngtext
                ' metUtagAtt covers the fifth DsSp pair only. The similarly named metUtagAtt1 and
                ' metUtagAtt2 below set group boxes on the NonMar tab.
                Case "metUtagAtt" : grpDsSp5.Text = lngtext : rdbDsSp5.Text = lngtext
                Case "metUtagAtt1" : grpNonMar1.Text = lngtext
                Case "metUtagAtt2" : grpNonMar2.Text = lngtext
                Case "metUtagPlac"
                    grpBueOrt2.Text = lngtext : rdbBueOrt2.Text = lngtext
                    grpLebOrt2.Text = lngtext : rdbLebOrt2.Text = lngtext
                    grpHofNam2.Text = lngtext : rdbHofNam2.Text = lngtext
                Case "metUtagType"
                    grpRel2.Text = lngtext : chkRel2.Text = lngtext
                    grpRuf3.Text = lngtext : rdbRuf3.Text = lngtext
                Case "metUtagEvn"
                    grpRel4.Text = lngtext : chkRel4.Text = lngtext
                Case "lblRmrkRelAss" : lblRmrkRelAss.Text = lngtext
                Case "lblRelBk" : lblRelBk.Text = lngtext
                ' metAtt1 and metAtt2 each reach seven pairs across the method tabs, while metAtt3
                ' reaches only four (BueOrt, LebOrt, HofNam, DsSp). The NonMar tab's third pair is
                ' set by the separate key metAtt.
                Case "metAtt1"
                    grpBueOrt3.Text = lngtext : rdbBueOrt3.Text = lngtext
                    grpLebOrt3.Text = lngtext : rdbLebOrt3.Text = lngtext
                    grpHofNam3.Text = lngtext : rdbHofNam3.Text = lngtext
                    grpDsSp2.Text = lngtext : rdbDsSp2.Text = lngtext
                    grpOccu1.Text = lngtext : rdbOccu1.Text = lngtext
                    grpHeirNam3.Text = lngtext : rdbHeirNam3.Text = lngtext
                    grpAdop2.Text = lngtext : chkAdop2.Text = lngtext
                Case "metAtt2"
                    grpBueOrt4.Text = lngtext : rdbBueOrt4.Text = lngtext
                    grpLebOrt4.Text = lngtext : rdbLebOrt4.Text = lngtext
                    grpHofNam4.Text = lngtext : rdbHofNam4.Text = lngtext
                    grpDsSp3.Text = lngtext : rdbDsSp3.Text = lngtext
                    grpOccu2.Text = lngtext : rdbOccu2.Text = lngtext
                    grpHeirNam4.Text = lngtext : rdbHeirNam4.Text = lngtext
                    grpAdop3.Text = lngtext : chkAdop3.Text = lngtext
                Case "metAtt3"
                    grpBueOrt5.Text = lngtext : rdbBueOrt5.Text = lngtext
                    grpLebOrt5.Text = lngtext : rdbLebOrt5.Text = lngtext
                    grpHofNam5.Text = lngtext : rdbHofNam5.Text = lngtext
                    grpDsSp4.Text = lngtext : rdbDsSp4.Text = lngtext
                Case "metAtt" : grpNonMar3.Text = lngtext : rdbNonMar3.Text = lngtext

                ' Captions for the marriage-name tab. The first and last option buttons have
                ' separate keys.
                Case "grpMarNam" : grpMarNam.Text = lngtext
                Case "chkMarNam" : chkMarNam.Text = lngtext
                Case "rdbMarNamFrst" : rdbMarNamFrst.Text = lngtext
                Case "rdbMarNamLast" : rdbMarNamLast.Text = lngtext

                Case "grpName" : grpName.Text = lngtext
                Case "lblName1" : lblName1.Text = lngtext
                Case "lblName2" : lblName2.Text = lngtext
                Case "rdbName1" : rdbName1.Text = lngtext
                Case "rdbName2" : rdbName2.Text = lngtext

                Case "grpNonMar" : grpNonMar.Text = lngtext
                Case "lblNonMarMeth" : lblNonMarMeth.Text = lngtext
                Case "lblNonMar" : lblNonMar.Text = lngtext
                ' metNonMar sets the option button and its group box, matching the pairing used by
                ' the other "met" keys.
                Case "metNonMar" : rdbNonMar4.Text = lngtext : grpNonMar4.Text = lngtext
                ' The key lblNonMar7 sets two labels whose names carry other numbers, lblNonMar43
                ' and lblNonMarEnd13. Their texts therefore always match.
                Case "lblNonMar7" : lblNonMar43.Text = lngtext : lblNonMarEnd13.Text = lngtext
                Case "grpNonMarEnd" : grpNonMarEnd.Text = lngtext
                Case "lblNonMarEnd12" : lblNonMarEnd12.Text = lngtext

                Case "grpAddress" : grpAddr.Text = lngtext
                Case "grpAddrOpt" : grpAddrOpt.Text = lngtext
                Case "lblAddr" : lblAddr.Text = lngtext

                ' grpDivers sets grpDiv1, and lblDivRmrk sets lblDivRmrk1.
                Case "grpDivers" : grpDiv1.Text = lngtext
                Case "lblDivAf" : lblDivAf.Text = lngtext
                Case "lblDivRmrk" : lblDivRmrk1.Text = lngtext

                Case "grpOccu" : grpOccu.Text = lngtext
                Case "lblOccuRmrk1" : lblOccuRmrk1.Text = lngtext

                Case "grpRuf" : grpRuf.Text = lngtext
                Case "lblRufRmrk" : lblRufRmrk.Text = lngtext
                Case "lblDsSpRmrk1" : lblDsSpRmrk1.Text = lngtext

                ' The "Sp" keys in this block set the "SoPer" controls. For example, lblSpDesc1
                ' sets lblSoPer21 and lblSpGrpRmrk6 sets lblSoPerRmrk6.
                Case "grpSpPer" : grpSoPer.Text = lngtext
                Case "grpSpDesc" : grpSoPerDesc.Text = lngtext
                Case "grpSpData" : grpSoPerDat.Text = lngtext
                Case "lblSpGrpRmrk1" : lblSoPerRmrk1.Text = lngtext
                Case "lblSpGrpRmrk6" : lblSoPerRmrk6.Text = lngtext
                Case "lblSpGrpRmrk7" : lblSoPerRmrk7.Text = lngtext
                Case "lblSpDesc1" : lblSoPer21.Text = lngtext
                Case "lblSpDesc2" : lblSoPer22.Text = lngtext
                ' One key labels both the description label on the divers tab and the group-name
                ' label.
                Case "lblDescr" : lblDiv03.Text = lngtext : lblSpGpNam.Text = lngtext
                ' The four standard tag tabs (Iattr, Ieven, Feven and Leven) share one caption for
                ' their "available" list labels. lblTagSel below does the same for their
                ' "selected" labels.
                Case "lblTagAva"
                    lblIattrAva.Text = lngtext : lblIevenAva.Text = lngtext : lblFevenAva.Text = lngtext : lblLevenAva.Text = lngtext
                Case "lblTagSel"
                    lblIattrSel.Text = lngtext : lblIevenSel.Text = lngtext : lblFevenSel.Text = lngtext : lblLevenSel.Text = lngtext
                ' One key captions the explanation group boxes on the individual, family and both
                ' add-tag tabs. lblIexpl1 and lblIexpl2 below share text only between the
                ' individual and family tabs.
                Case "grpStdExpl" : grpIexpl.Text = lngtext : grpFexpl.Text = lngtext : grpAdd1Expl.Text = lngtext : grpAdd2Expl.Text = lngtext
                Case "lblIexpl1" : lblIexpl1.Text = lngtext : lblFexpl1.Text = lngtext
                Case "lblIexpl2" : lblIexpl2.Text = lngtext : lblFexpl2.Text = lngtext

                ' Captions for the skip-tag tab. Each grp key sets only its group box, and each
                ' label has its own numbered key.
                Case "grpSkipTag" : grpSkipTag.Text = lngtext
                Case "lblSkipTag0" : lblSkipTag0.Text = lngtext
                Case "lblSkipTag1" : lblSkipTag1.Text = lngtext
                Case "lblSkipTag2" : lblSkipTag2.Text = lngtext

                Case "grpSkipEtype" : grpSkipEtype.Text = lngtext
                Case "lblSkipEtype0" : lblSkipEtype0.Text = lngtext
                Case "lblSkipEtype1" : lblSkipEtype1.Text = lngtext
                Case "lblSkipEtype2" : lblSkipEtype2.Text = lngtext

                Case "grpSkipSubTag" : grpSkipSubTag.Text = lngtext
                Case "lblSkipSubTag" : lblSkipSubTag.Text = lngtext
                Case "lblSkipBul" : lblSkipBul.Text = lngtext
                ' The key lblSkipStd sets the control lblStdGp.
                Case "lblSkipStd" : lblStdGp.Text = lngtext

                ' Group box captions for the two add-tag tabs. Their list contents come from
                ' arrAdd1Grp and arrAdd2Grp below.
                Case "grpAdd1" : grpAdd1Tag.Text = lngtext
                Case "grpAdd2" : grpAdd2Tag.Text = lngtext
                ' This text must hold at least six entries. Entries 0 to 5 are also copied, in
                ' this fixed order, to the six group labels. With fewer entries, reading Items(i)
                ' throws ArgumentOutOfRangeException and the rest of this line is lost.
                Case "arrAdd1Grp"
                    String2Arr(lngtext, arrFrm, True)
                    cmbAdd1Grp.Items.Clear()
                    cmbAdd1Grp.Items.AddRange(arrFrm)
                    ' Entries are read back from the combo box, not from arrFrm, and CStr turns
                    ' each stored object back into text. With six entries A to F, lblAdd1Iat shows
                    ' A, lblAdd1F shows C and lblAdd1S shows F.
                    lblAdd1Iat.Text = CStr(cmbAdd1Grp.Items(0))
                    lblAdd1Iev.Text = CStr(cmbAdd1Grp.Items(1))
                    lblAdd1F.Text = CStr(cmbAdd1Grp.Items(2))
                    lblAdd1N.Text = CStr(cmbAdd1Grp.Items(3))
                    lblAdd1R.Text = CStr(cmbAdd1Grp.Items(4))
                    lblAdd1S.Text = CStr(cmbAdd1Grp.Items(5))
                ' This text also needs at least six entries, because index 5 is read. Only entries
                ' 0, 4 and 5 are copied to labels. Entries 1 to 3 appear only in the list.
                Case "arrAdd2Grp"
                    String2Arr(lngtext, arrFrm, True)
                    cmbAdd2Grp.Items.Clear()
                    cmbAdd2Grp.Items.AddRange(arrFrm)
                    ' With six entries A to F, lblAdd2Std shows A, lblAdd2Add1 shows E and
                    ' lblAdd2Spec shows F. arrFrm is refilled just before use here, so the order
                    ' of this key and arrAdd1Grp in the file does not matter.
                    lblAdd2Std.Text = CStr(cmbAdd2Grp.Items(0))
                    lblAdd2Add1.Text = CStr(cmbAdd2Grp.Items(4))
                    lblAdd2Spec.Text = CStr(cmbAdd2Grp.Items(5))
                ' The "move" label and the group and name entry labels below each share one key
                ' across both add-tag tabs. lblAddExpl1 and lblAddExpl2 are the exceptions, with
                ' one key per tab.
                Case "lblMoveX" : lblMove1.Text = lngtext : lblMove2.Text = lngtext
                Case "lblAddGp" : lblAdd1GrpEin.Text = lngtext : lblAdd2GrpEin.Text = lngtext
                Case "lblAddName" : lblAdd1NamEin.Text = lngtext : lblAdd2NamEin.Text = lngtext
                Case "lblAddExpl1" : lblAdd1Expl1.Text = lngtext
                Case "lblAddExpl2" : lblAdd2Expl1.Text = lngtext
                ' lblAddIn gives the same caption to lblAdd1 and lblAdd2.
                Case "lblAddIn" : lblAdd1.Text = lngtext : lblAdd2.Text = lngtext
                ' The first label must be set before the second, because the second copies the
                ' first's finished text. CStr(CByte(8)) passes the string "8" to InsDat.
                Case "lblAddExpl" : lblAdd1Expl.Text = InsDat(lngtext, CStr(CByte(8)), "", "", "") : lblAdd2Expl.Text = lblAdd1Expl.Text


                ' An unknown key is ignored unless boLngMsg is set. When it is set, each unknown
                ' key opens its own modal box, so a file with many bad keys shows many boxes in a
                ' row.
                Case Else
                    ' boLngMsg is read on every unmatched line, so changing it while lines are
                    ' still being applied affects only the lines that follow.
                    If boLngMsg Then
                        ' The box names only the key, not the text or its position in the file.
                        ' The faulty line has to be found in the language file by searching for
                        ' that key.
                        MessageBox.Show("Forms-Wert / Value """ & lngart & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File",
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
            End Select
        End If
    End Sub   'LngFrmTextBuild
End Class
