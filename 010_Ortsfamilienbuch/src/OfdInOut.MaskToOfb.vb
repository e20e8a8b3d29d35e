Partial Public Class OfdInOut

#Region "Transfer Directory Einstellungen -> OFB"

    ''' <summary>
    ''' Builds one "Key=value" line per index from 0 to OFB.MskMax out of the current state of the
    ''' main window and its option dialogs. Within a value, "¤" separates fields and ";" separates
    ''' numbers inside a field. Any free text that contains "¤" adds a field that cannot be told
    ''' apart from a separator. Most fields are runs of "1"/"0" flags whose meaning depends only on
    ''' position, so inserting or reordering a flag changes the meaning of every later position.
    ''' </summary>
    Public Sub TransMaskOfbData(ByRef Arr() As String)

        ' sBuf is reused by every multi-part Case, and each such Case assigns it fresh before
        ' adding to it, so no text carries over from one index to the next.
        Dim sBuf As String
        Dim i As Integer
        ' k holds the clamped combo index of the filter row being written in Case 22.
        Dim k As Integer
        Dim sSort As String

        ' sSort is the single character written into the VerzListOpt1 line directly after the "¤"
        ' that follows the phonetic settings.
        If OFB.rdbVzSortBC.Checked Then sSort = "1" Else If OFB.rdbVzSortDB.Checked Then sSort = "2" Else sSort = "0"

        ' Arr is filled in place, one entry per index, and the index decides which key is written.
        For i = 0 To OFB.MskMax
            ' Arr must hold at least MskMax + 1 entries. This clear runs outside the Try, so a
            ' shorter array raises out of this method instead of being reported per line. Every
            ' index that no Case fills, that a GoTo skips, or that a condition leaves out stays an
            ' empty string. That includes indexes 17 to 19, which have no Case at all.
            Arr(i) = ""
            Try
                ' Case labels run from 0 to 62, the value the OFB constructor gives OFB.MskMax.
                ' Several lines depend on bTyp, boTyp46, boTyp48 or boTypMed, so changing one of
                ' those alone changes the array and makes OFB_FormClosing see a difference.
                Select Case i 'General
                    ' The key and its = are written even with an empty value; no data file gives
                    ' DataFile= with nothing after it. OFB.CmdDataDatei_Click passes this same key
                    ' to TransOfdData.
                    Case 0 : Arr(i) = "DataFile=" & OFB.sDatFile
                    ' GedProfFile matches the key OFB.CmdGedProDatei_Click passes to TransOfdData.
                    Case 1 : Arr(i) = "GedProfFile=" & OFB.sOgpFile
                    ' sAusVerz is the folder as Build_sAusPath last left it, with a trailing
                    ' separator and without the sub folder added for the book type.
                    Case 2 : Arr(i) = "OutPath=" & OFB.sAusVerz
                    ' The key depends on the file extension: names ending in ".ocp" are stored as
                    ' ColPal and all others as ColFont. EndsWith here compares with case
                    ' sensitivity, so ".OCP" is stored as ColFont.
                    Case 3 : Arr(i) = IIf(OFB.sOcfFile.EndsWith(".ocp"), "ColPal=", "ColFont=") & OFB.sOcfFile
                    ' sOfbLng(1) is the output language file, set from the settings window in
                    ' GetBaseSetting or by the language switch in CmdLang_Click.
                    Case 4 : Arr(i) = "OutLng=" & OFB.sOfbLng(1)
                    ' Choose picks by bTyp. With bTyp 1 the marriage-related slots are written as
                    ' a fixed "0"; with bTyp 2 they carry the checkbox flag.
                    Case 5 : Arr(i) = "NamFile=" & OFB.sOndFile
                    Case 6 : Arr(i) = "PrefFile=" & OFB.sPrefFile
                    Case 7 : Arr(i) = "PhonFile=" & OFB.sOpdFile

                    ' GeneralDef1 is one field of 15 one-character slots, followed by the name
                    ' font size as a second field. NumericUpDown values are Decimal, and & turns
                    ' them into text with the current culture, so a value with decimals would use
                    ' that culture's decimal sign.
                    Case 8
                        ' Each combo index is clamped with Math.Max(0, ...) because SelectedIndex
                        ' is -1 when nothing is selected. Writing "-1" would put two characters
                        ' into a one-character slot. The flag string is positional, so each combo
                        ' index only keeps its slot while it is below 10.
                        sBuf = Math.Max(0, OFB.cmbOfbTyp.SelectedIndex) & Math.Max(0, OFB.cmbSex.SelectedIndex) & Math.Max(0, OFB.cmbFormDatum.SelectedIndex) _
                            & Math.Max(0, OFB.cmbFormDelim.SelectedIndex) & Math.Max(0, OFB.cmbFormName.SelectedIndex) & Math.Max(0, OFB.cmbGenSign.SelectedIndex) & Math.Max(0, OFB.cmbFettName.SelectedIndex) _
                            & Math.Max(0, OFB.cmbNameCapi.SelectedIndex) & IIf(OFB.chkDelLead0.Checked, "1", "0") & IIf(OFB.chkPrint.Checked, "1", "0") _
                            & IIf(OFB.chkSupEinDatTit.Checked, "1", "0") & IIf(OFB.chkSupEinDatAut.Checked, "1", "0") _
                            & Math.Max(0, OFB.cmbItaName.SelectedIndex) & Math.Max(0, OFB.cmbNameFont.SelectedIndex) & IIf(OFB.chkNamFrmOth.Checked, "1", "0") _
                            & "¤" & OFB.nudNameFont.Value
                        ' Example: cmbOfbTyp at index 2, every other combo at 0, all boxes
                        ' unchecked and nudNameFont 10 give GeneralDef1=200000000000000¤10.
                        Arr(i) = "GeneralDef1=" & sBuf
                    ' GeneralOpt2 has eight fields: four flags, three free texts, four flags, one
                    ' free text, three flags followed by two numbers after semicolons, and a last
                    ' free text.
                    Case 9
                        sBuf = IIf(OFB.chkSubDirAus.Checked, "1", "0") _
                                & IIf(OFB.chkEliSoZei.Checked, "1", "0") & IIf(OFB.rdbEliSort.Checked, "1", "0") & IIf(OFB.chkRemNNlsl.Checked, "1", "0") _
                                & "¤" & OFB.txtEliSoZeiVN.Text & "¤" & OFB.txtEliSoZeiNN.Text & "¤" & OFB.txtEliSoZeiON.Text & "¤" _
                                & IIf(OFB.chkDiaDef.Checked, "1", "0") & IIf(OFB.chkDiaDf1.Checked, "1", "0") & IIf(OFB.chkDiaDf2.Checked, "1", "0") _
                                & IIf(OFB.chkUnknParShip.Checked, "1", "0") _
                                & "¤" & OFB.txtDiaKey.Text _
                                & "¤" & IIf(OFB.chkEdInSd.Checked, "1", "0") & IIf(OFB.rdbEdInSd.Checked, "1", "0") & IIf(OFB.rdbSdEd.Checked, "1", "0") _
                                    & ";" & OFB.nudEdInSd.Value & ";" & OFB.nudSdEd.Value _
                                & "¤" & OFB.txtUnknParShip.Text

                        ' Example: all boxes unchecked, all texts empty and both numbers 0 give
                        ' GeneralOpt2=0000¤¤¤¤0000¤¤000;0;0¤. Each empty text still keeps its own
                        ' field.
                        Arr(i) = "GeneralOpt2=" & sBuf
                    ' The author is the combo box text, which may be the licence name
                    ' GetLicenceName put in the list or anything typed.
                    Case 10 : Arr(i) = "Autor=" & OFB.cmbAutor.Text
                    Case 11 : Arr(i) = "OutTitl=" & OFB.txtNameOfbR.Text
                    Case 12 'sNameOfb
                        ' A program-name default is stored as an empty string, so only a name that
                        ' differs from PgmName is written.
                        Arr(i) = "NameOfb=" & IIf(OFB.txtNameOfbL.Text = OFB.PgmName, "", OFB.txtNameOfbL.Text) _
                                 & "¤" & OFB.txtBrwsTab.Text
                    ' The default target "_top" is stored as an empty string.
                    Case 13 : Arr(i) = "TgtFrame=" & IIf(OFB.txtTgtFrame.Text = "_top", "", OFB.txtTgtFrame.Text)

                    ' VerzList2 has seven fields: 28 flags, six one-digit combo indexes, four
                    ' flags, three flags, and two prefix texts.
                    Case 14
                        sBuf = IIf(OFB.chkDokVorNam.Checked, "1", "0") & IIf(OFB.chkDokNachNam.Checked, "1", "0") & IIf(OFB.chkDokFamNam.Checked, "1", "0") _
                                & IIf(OFB.chkDokOrtsNam.Checked, "1", "0") & IIf(OFB.chkDokBuergOrt.Checked, "1", "0") & IIf(OFB.chkDokBeruf.Checked, "1", "0") _
                                & IIf(OFB.chkDokAhnen.Checked, "1", "0") & IIf(OFB.chkDokGeburtDatum.Checked, "1", "0") & IIf(OFB.chkDokTodDatum.Checked, "1", "0") _
                                & IIf(OFB.chkDokHeiratDatum.Checked, "1", "0") & IIf(OFB.chkDokPart.Checked, "1", "0") & IIf(OFB.chkDokPerson.Checked, "1", "0") _
                                & IIf(OFB.chkDokMannFrau.Checked, "1", "0") & IIf(OFB.chkDokSour.Checked, "1", "0") & IIf(OFB.chkDokNote.Checked, "1", "0") _
                                & IIf(OFB.chkDokRepo.Checked, "1", "0") & IIf(OFB.chkDokLebOrt.Checked, "1", "0") & IIf(OFB.chkDokNachNamPhon.Checked, "1", "0") _
                                & IIf(OFB.chkDokLoc.Checked, "1", "0") & IIf(OFB.chkDokCoD.Checked, "1", "0") & IIf(OFB.chkDokJahrTag.Checked, "1", "0") _
                                & IIf(OFB.chkDokZuWe.Checked, "1", "0") & IIf(OFB.chkDokFuNo.Checked, "1", "0") & IIf(OFB.chkDokArbOrt.Checked, "1", "0") _
                                & IIf(OFB.chkDokRufNam.Checked, "1", "0") & IIf(OFB.chkDokHofNam.Checked, "1", "0") & IIf(OFB.chkDokAktual.Checked, "1", "0") _
                                & IIf(OFB.chkDokFuNoEd.Checked, "1", "0") _
                                & "¤" & Math.Max(0, OFB.cmbSourVerz.SelectedIndex) & Math.Max(0, OFB.cmbNoteVerz.SelectedIndex) _
                                & Math.Max(0, OFB.cmbRepoVerz.SelectedIndex) & Math.Max(0, OFB.cmbLocVerz.SelectedIndex) _
                                & Math.Max(0, OFB.cmbFontHoch.SelectedIndex) & Math.Max(0, OFB.cmbFontFuss.SelectedIndex) _
                                & "¤" & IIf(OFB.chkSourSup.Checked, "1", "0") & IIf(OFB.chkNoteSup.Checked, "1", "0") _
                                & IIf(OFB.chkRepoSup.Checked, "1", "0") & IIf(OFB.chkLocSup.Checked, "1", "0") _
                                & "¤" & IIf(OFB.chkSourRenum.Checked, "1", "0") & IIf(OFB.chkNoteRenum.Checked, "1", "0") & IIf(OFB.chkRepoRenum.Checked, "1", "0") _
                                    & "¤" & OFB.txtSourPre.Text _
                                            & "¤" & OFB.txtNotePre.Text
                        ' Example: only the first box checked, every combo at 0 and empty prefixes
                        ' give a first field of 1 followed by 27 zeros, then ¤000000¤0000¤000¤¤.
                        Arr(i) = "VerzList2=" & sBuf

                    ' VerzListOpt1 has 20 fields. The first is 23 characters when both numbers are
                    ' single digits: ten flags, nudJaTaPlac, one flag, nudOrtPlac, then ten more
                    ' flags. Each of these two numbers keeps one position only while its value is
                    ' 0 to 9. Spaces are removed from the two separator texts, so "a, b" is stored
                    ' as "a,b".
                    Case 15
                        sBuf = IIf(OFB.chkDatNam.Checked, "1", "0") & IIf(OFB.chkPerNam.Checked, "1", "0") & IIf(OFB.chkOrtPart.Checked, "1", "0") _
                                & IIf(OFB.chkAhnOrt.Checked, "1", "0") & IIf(OFB.chkAhnNr.Checked, "1", "0") & IIf(OFB.chkAhnPart.Checked, "1", "0") _
                                & IIf(OFB.chkNamKomp.Checked, "1", "0") & IIf(OFB.chkVlSplit.Checked, "1", "0") & IIf(OFB.chkSepVn.Checked, "1", "0") _
                                & IIf(OFB.chkSepNn.Checked, "1", "0") & OFB.nudJaTaPlac.Value & IIf(OFB.chkVlNameDelLz.Checked, "1", "0") & OFB.nudOrtPlac.Value _
                                & IIf(OFB.chkSortVert2Deta.Checked, "1", "0") & IIf(OFB.chkLinCoV.Checked, "1", "0") & IIf(OFB.chkModDetaPrt.Checked, "1", "0") _
                                & IIf(OFB.chkJaTaBirt.Checked, "1", "0") & IIf(OFB.chkJaTaDeat.Checked, "1", "0") & IIf(OFB.chkJaTaMarr.Checked, "1", "0") _
                                & IIf(OFB.chkAhnId.Checked, "1", "0") & IIf(OFB.chkVzPart.Checked, "1", "0") & IIf(OFB.chkAktDate.Checked, "1", "0") _
                                & IIf(OFB.rdbAktual2.Checked, "1", "0") _
                                & "¤" & OFB.txtSepVn.Text.Replace(" ", "") & "¤" & OFB.txtSepNn.Text.Replace(" ", "") _
                                    & "¤" & OFB.txtVzTzOrt.Text & "¤" & OFB.txtVzTzOcc.Text _
                                & "¤" & IIf(OFB.chkPhonNNList.Checked, "1", "0") & Math.Max(0, OFB.cmbPhonNN.SelectedIndex) _
                                    & "¤" & sSort _
                                    & IIf(OFB.chkEliTxtKlamPO.Checked, "1", "0") & IIf(OFB.chkEliTxtKlamCD.Checked, "1", "0") _
                                    & IIf(OFB.rdbVzSortTxtN.Checked, "1", "0") & IIf(OFB.rdbVzSortTxtS.Checked, "1", "0") & IIf(OFB.rdbVzSortTxtR.Checked, "1", "0") & IIf(OFB.rdbVzSortTxtL.Checked, "1", "0") _
                            & "¤" & OFB.txtEliTxtKlamPO.Text & "¤" & IIf(OFB.chkVzlZuWe1Plac.Checked, "1", "0") _
                                    & "¤" & OFB.txtVzlZuWe.Text & "¤" & Math.Max(0, OFB.cmbPersAll.SelectedIndex) _
                                    & "¤" & OFB.txtEliTxtKlamCD.Text & "¤" & OFB.nudVlFont.Value _
                                    & "¤" & OFB.nudModColNnam.Value & "¤" & OFB.nudModColTxtLnk.Value & "¤" & OFB.txtVzlExclOrt.Text _
                                    & "¤" & Math.Max(0, OFB.cmbJaTaSort.SelectedIndex) _
                                    & "¤" & OFB.txtNachName.Text _
                                    & "¤" & OFB.txtDokAktual.Text _
                                & "¤" & OFB.txtDokAktual2.Text

                        ' After the sort field, each plain text, single flag, combo digit or
                        ' number stands alone between ¤ signs, so a field added at the end leaves
                        ' every earlier field where it was.
                        Arr(i) = "VerzListOpt1=" & sBuf

                    ' VerzListCol1 has five fields: 26 flags, seven list numbers written back to
                    ' back, then 14, 5 and 5 numbers separated by semicolons.
                    Case 16 'ListenColoring
                        sBuf = IIf(OFB.chkVnDeta.Checked, "1", "0") & IIf(OFB.chkNnDeta.Checked, "1", "0") & IIf(OFB.chkOnDeta.Checked, "1", "0") _
                                & IIf(OFB.chkOccDeta.Checked, "1", "0") & IIf(OFB.chkCauDeta.Checked, "1", "0") _
                                & IIf(OFB.chkVnKomf.Checked, "1", "0") & IIf(OFB.chkNnKomf.Checked, "1", "0") & IIf(OFB.chkPerKomf.Checked, "1", "0") _
                                & IIf(OFB.chkOnKomf.Checked, "1", "0") & IIf(OFB.chkOccKomf.Checked, "1", "0") & IIf(OFB.chkCauKomf.Checked, "1", "0") _
                                & IIf(OFB.chkVnHori.Checked, "1", "0") & IIf(OFB.chkNnHori.Checked, "1", "0") & IIf(OFB.chkPerHori.Checked, "1", "0") _
                                & IIf(OFB.chkDatHori.Checked, "1", "0") & IIf(OFB.chkOnHori.Checked, "1", "0") _
                                & IIf(OFB.chkOccHori.Checked, "1", "0") & IIf(OFB.chkCauHori.Checked, "1", "0") _
                                & IIf(OFB.chkVnLut.Checked, "1", "0") & IIf(OFB.chkNnLut.Checked, "1", "0") & IIf(OFB.chkOnLut.Checked, "1", "0") _
                                & IIf(OFB.chkOccLut.Checked, "1", "0") & IIf(OFB.chkCauLut.Checked, "1", "0") _
                                & IIf(OFB.chkNnKurz.Checked, "1", "0") _
                                & IIf(OFB.chkPerDeta.Checked, "1", "0") & IIf(OFB.chkPerKurz.Checked, "1", "0") _
                                & "¤" & OFB.nudVnLst.Value & OFB.nudNnLst.Value & OFB.nudPerLst.Value & OFB.nudDatLst.Value _
                                        & OFB.nudOrtLst.Value & OFB.nudOccLst.Value & OFB.nudCauLst.Value _
                                & "¤" & OFB.nudVnTxt.Value & ";" & OFB.nudVnLnk.Value & ";" & OFB.nudNnTxt.Value & ";" & OFB.nudNnLnk.Value _
                                        & ";" & OFB.nudPerTxt.Value & ";" & OFB.nudPerLnk.Value _
                                        & ";" & OFB.nudDatTxt.Value & ";" & OFB.nudDatLnk.Value _
                                        & ";" & OFB.nudOrtTxt.Value & ";" & OFB.nudOrtLnk.Value _
                                        & ";" & OFB.nudOccTxt.Value & ";" & OFB.nudOccLnk.Value _
                                        & ";" & OFB.nudCauTxt.Value & ";" & OFB.nudCauLnk.Value _
                                & "¤" & OFB.nudLutVorN.Value & ";" & OFB.nudLutNachN.Value _
                                        & ";" & OFB.nudLutOrtN.Value & ";" & OFB.nudLutOcc.Value & ";" & OFB.nudLutCau.Value _
                                & "¤" & OFB.nudLutVorNm.Value & ";" & OFB.nudLutNachNm.Value _
                                        & ";" & OFB.nudLutOrtNm.Value & ";" & OFB.nudLutOccm.Value & ";" & OFB.nudLutCaum.Value
                        ' The seven numbers in the second field have no separator, so each is one
                        ' character only while it is 0 to 9; values 1 to 7 give 1234567.
                        Arr(i) = "VerzListCol1=" & sBuf

                    ' One flag from the preface window.
                    Case 20 : Arr(i) = "CssPref=" & IIf(OFB.PfFrm.chkInsCss.Checked, "1", "0")
                    ' SelectLoc has three fields: eleven place flags, three flags, then one flag
                    ' directly followed by the filter text.
                    Case 21
                        sBuf = IIf(OFB.OaFrm.chkOrtGeburt.Checked, "1", "0") & IIf(OFB.OaFrm.chkOrtTauf.Checked, "1", "0") & IIf(OFB.OaFrm.chkOrtLeben.Checked, "1", "0") & IIf(OFB.OaFrm.chkOrtHeirat.Checked, "1", "0") _
                                & IIf(OFB.OaFrm.chkOrtSterbe.Checked, "1", "0") & IIf(OFB.OaFrm.chkOrtBestatt.Checked, "1", "0") & IIf(OFB.OaFrm.chkOrtBuerger.Checked, "1", "0") & IIf(OFB.OaFrm.chkOrtEvenI.Checked, "1", "0") _
                                & IIf(OFB.OaFrm.chkOrtEvenF.Checked, "1", "0") & IIf(OFB.OaFrm.chkOrtResiI.Checked, "1", "0") & IIf(OFB.OaFrm.chkOrtResiF.Checked, "1", "0")
                        ' The filter text has no separator before it; rdbOrtNamInc checked and
                        ' filter abc give 1abc as the last field.
                        Arr(i) = "SelectLoc=" & sBuf & "¤" &
                                IIf(OFB.OaFrm.chkSelOrt.Checked, "1", "0") & IIf(OFB.OaFrm.chkLocIncPartner.Checked, "1", "0") & IIf(OFB.OaFrm.chkLocIncEltern.Checked, "1", "0") & "¤" _
                                & IIf(OFB.OaFrm.rdbOrtNamInc.Checked, "1", "0") & OFB.OaFrm.txtOrtFilt.Text

                    ' SelectPersA holds the five filter rows of the person selection window,
                    ' joined by ¤ signs.
                    Case 22 '"SelectPersA="  3++3
                        ' The index is written as k + 10, which always gives two digits for
                        ' indexes 0 to 89. For example, index 3 gives "13". The & binds after +,
                        ' so the sum is formed first.
                        k = Math.Max(0, OFB.PaFrm.cmbDf0.SelectedIndex)
                        ' Below bIdxDat this row is written as two-digit index, operator index,
                        ' flag and free text. At or above bIdxDat it is written as two-digit
                        ' index, from-date, to-date and flag. Each date is cut to at most 10
                        ' characters by Mid, and shorter text is not padded.
                        If k >= OFB.bIdxDat Then
                            ' Example: k = 12 at or above bIdxDat, from-text ab, to-text cd and
                            ' chkTb0 checked give 22abcd1.
                            sBuf = k + 10 & Mid(OFB.PaFrm.txtVd0.Text, 1, 10) & Mid(OFB.PaFrm.txtBd0.Text, 1, 10) & IIf(OFB.PaFrm.chkTb0.Checked, "1", "0")
                        Else
                            ' Example: k = 2 below bIdxDat, cmbDv0 index 1, chkTb0 checked and
                            ' txtDf0 "Abc" give "1211Abc".
                            sBuf = k + 10 & Math.Max(0, OFB.PaFrm.cmbDv0.SelectedIndex) & IIf(OFB.PaFrm.chkTb0.Checked, "1", "0") & OFB.PaFrm.txtDf0.Text
                        End If
                        Arr(i) = "SelectPersA=" & sBuf

                        ' The second row follows the same two forms with the row-1 controls.
                        k = Math.Max(0, OFB.PaFrm.cmbDf1.SelectedIndex)
                        If k >= OFB.bIdxDat Then
                            sBuf = k + 10 & Mid(OFB.PaFrm.txtVd1.Text, 1, 10) & Mid(OFB.PaFrm.txtBd1.Text, 1, 10) & IIf(OFB.PaFrm.chkTb1.Checked, "1", "0")
                        Else
                            sBuf = k + 10 & Math.Max(0, OFB.PaFrm.cmbDv1.SelectedIndex) & IIf(OFB.PaFrm.chkTb1.Checked, "1", "0") & OFB.PaFrm.txtDf1.Text
                        End If
                        ' The second and third person filters follow the first, each after a "¤".
                        Arr(i) &= "¤" & sBuf

                        ' The third row follows the same rule with the row-2 controls.
                        k = Math.Max(0, OFB.PaFrm.cmbDf2.SelectedIndex)
                        If k >= OFB.bIdxDat Then
                            sBuf = k + 10 & Mid(OFB.PaFrm.txtVd2.Text, 1, 10) & Mid(OFB.PaFrm.txtBd2.Text, 1, 10) & IIf(OFB.PaFrm.chkTb2.Checked, "1", "0")
                        Else
                            sBuf = k + 10 & Math.Max(0, OFB.PaFrm.cmbDv2.SelectedIndex) & IIf(OFB.PaFrm.chkTb2.Checked, "1", "0") & OFB.PaFrm.txtDf2.Text
                        End If
                        Arr(i) &= "¤" & sBuf

                        ' Rows 3 and 4 have no date form and are always written as index,
                        ' operator, flag and text.
                        sBuf = 10 + Math.Max(0, OFB.PaFrm.cmbDf3.SelectedIndex) & Math.Max(0, OFB.PaFrm.cmbDv3.SelectedIndex) & IIf(OFB.PaFrm.chkTb3.Checked, "1", "0") & OFB.PaFrm.txtDf3.Text
                        Arr(i) &= "¤" & sBuf

                        ' Example: both combos at index 0, box unchecked and empty text give 1000
                        ' for this row.
                        sBuf = 10 + Math.Max(0, OFB.PaFrm.cmbDf4.SelectedIndex) & Math.Max(0, OFB.PaFrm.cmbDv4.SelectedIndex) & IIf(OFB.PaFrm.chkTb4.Checked, "1", "0") & OFB.PaFrm.txtDf4.Text
                        ' With no ¤ inside any free text, the finished line has exactly four ¤
                        ' signs, one between each pair of the five rows.
                        Arr(i) &= "¤" & sBuf

                    Case 23 '"SelectPersB="  2+1+2 + 2+1+2 + 2+1+2
                        ' Each row is two digits, one digit and two digits. For example, indexes
                        ' 0, 2 and 5 give "10215". Four rows are joined by "¤".
                        sBuf = 10 + Math.Max(0, OFB.PaFrm.cmbW10.SelectedIndex) & Math.Max(0, OFB.PaFrm.cmbWv0.SelectedIndex) & 10 + Math.Max(0, OFB.PaFrm.cmbW20.SelectedIndex)
                        ' + binds tighter than &, so 10 + index is added before the parts are
                        ' joined.
                        Arr(i) = "SelectPersB=" & sBuf

                        sBuf = 10 + Math.Max(0, OFB.PaFrm.cmbW11.SelectedIndex) & Math.Max(0, OFB.PaFrm.cmbWv1.SelectedIndex) & 10 + Math.Max(0, OFB.PaFrm.cmbW21.SelectedIndex)
                        Arr(i) &= "¤" & sBuf

                        sBuf = 10 + Math.Max(0, OFB.PaFrm.cmbW12.SelectedIndex) & Math.Max(0, OFB.PaFrm.cmbWv2.SelectedIndex) & 10 + Math.Max(0, OFB.PaFrm.cmbW22.SelectedIndex)
                        Arr(i) &= "¤" & sBuf

                        sBuf = 10 + Math.Max(0, OFB.PaFrm.cmbW13.SelectedIndex) & Math.Max(0, OFB.PaFrm.cmbWv3.SelectedIndex) & 10 + Math.Max(0, OFB.PaFrm.cmbW23.SelectedIndex)
                        ' Each row is five characters while both outer indexes stay below 90 and
                        ' the middle one below 10, so the whole value is 4 × 5 + 3 = 23
                        ' characters.
                        Arr(i) &= "¤" & sBuf

                    Case 24 ''"OthOptCont1="  6 + x*3 + 20
                        ' The first field holds four flags and always ends with "¤", whatever the
                        ' type.
                        sBuf = IIf(OFB.DfOpt.chkTaufe.Checked, "1", "0") & IIf(OFB.DfOpt.chkTaufeErs.Checked, "1", "0") & IIf(OFB.DfOpt.chkOldDate.Checked, "1", "0") & IIf(OFB.DfOpt.chkCalcAgeDM.Checked, "1", "0") & "¤"
                        ' The second field of this line depends on bTyp. Its length and meaning
                        ' per position differ by type, and a bTyp outside 1 to 9 leaves this field
                        ' empty.
                        Select Case OFB.bTyp
                            ' Type 1: nine flags.
                            Case 1
                                sBuf = sBuf _
                                       & IIf(OFB.DfOpt.chkPartnerNr.Checked, "1", "0") & IIf(OFB.DfOpt.chkUnverh.Checked, "1", "0") & IIf(OFB.DfOpt.chkEinPers.Checked, "1", "0") _
                                       & IIf(OFB.DfOpt.chkWeitPart.Checked, "1", "0") & IIf(OFB.DfOpt.chkKindKomp.Checked, "1", "0") & IIf(OFB.DfOpt.chkElternPartn.Checked, "1", "0") _
                                       & IIf(OFB.DfOpt.chkPartChil.Checked, "1", "0") & IIf(OFB.DfOpt.chkAusKindAll.Checked, "1", "0") & IIf(OFB.DfOpt.chkNoChild.Checked, "1", "0")
                            ' Type 2: five flags.
                            Case 2
                                sBuf = sBuf _
                                       & IIf(OFB.DfOpt.chkElternElim.Checked, "1", "0") _
                                       & IIf(OFB.DfOpt.chkKindKomp.Checked, "1", "0") & IIf(OFB.DfOpt.chkPartChil.Checked, "1", "0") & IIf(OFB.DfOpt.chkPartChilPlac.Checked, "1", "0") _
                                       & IIf(OFB.DfOpt.chkNoUnknParent.Checked, "1", "0")
                            ' Type 3: one flag.
                            Case 3
                                sBuf = sBuf & IIf(OFB.DfOpt.chkAusKindAll.Checked, "1", "0")
                            ' The shared part of types 4 to 8 is eleven characters: six flags, a
                            ' fixed 0, two flags and a fixed 00. The fixed zeros hold their
                            ' positions without a control behind them.
                            Case 4 To 8
                                sBuf = sBuf _
                                       & IIf(OFB.DfOpt.chkPartnership.Checked, "1", "0") & IIf(OFB.DfOpt.chkEltern.Checked, "1", "0") & IIf(OFB.DfOpt.chkKind.Checked, "1", "0") _
                                       & IIf(OFB.DfOpt.chkGeschw.Checked, "1", "0") & IIf(OFB.DfOpt.chkElternPartn4.Checked, "1", "0") & IIf(OFB.DfOpt.chkPartPart.Checked, "1", "0") & "0" _
                                       & IIf(OFB.DfOpt.chkAllKomp4F.Checked, "1", "0") & IIf(OFB.DfOpt.chkAllKomp4.Checked, "1", "0") & "00"
                                ' Types 7 and 8 append six flags after the shared part, while
                                ' types 4 to 6 append three different ones. The same positions
                                ' therefore mean different options depending on the type.
                                If OFB.bTyp >= 7 Then ' STAMM
                                    ' Types 7 and 8 end this field at 17 characters.
                                    sBuf &= IIf(OFB.DfOpt.chkPartChil7.Checked, "1", "0") & IIf(OFB.DfOpt.rdbStammVat.Checked, "1", "0") & IIf(OFB.DfOpt.rdbStammMut.Checked, "1", "0") _
                                            & IIf(OFB.DfOpt.chkEltPartKind.Checked, "1", "0") & IIf(OFB.DfOpt.chkPartPartKind.Checked, "1", "0") & IIf(OFB.DfOpt.chkStammPartChil.Checked, "1", "0")
                                Else
                                    ' Types 4 to 6 end it at 14 characters.
                                    sBuf &= IIf(OFB.DfOpt.chk1Link.Checked, "1", "0") & IIf(OFB.DfOpt.chk1List.Checked, "1", "0") & IIf(OFB.DfOpt.chk1Elt.Checked, "1", "0")
                                End If
                            ' Type 9: five flags.
                            Case 9
                                sBuf = sBuf _
                                       & IIf(OFB.DfOpt.chkPartnership.Checked, "1", "0") & IIf(OFB.DfOpt.chkUnverh.Checked, "1", "0") & IIf(OFB.DfOpt.chkEinPers.Checked, "1", "0") _
                                       & IIf(OFB.DfOpt.chkElternElim.Checked, "1", "0") & IIf(OFB.DfOpt.chkPartChil.Checked, "1", "0")
                        End Select

                        ' The third field starts with the same two flags for every type.
                        sBuf = sBuf & "¤" & IIf(OFB.DfOpt.chkWeiBez.Checked, "1", "0") & IIf(OFB.DfOpt.chkRelaEvent.Checked, "1", "0")
                        ' Only types 1 to 3 and type 9 add four flags here. For other types
                        ' chkKiElBez directly follows chkRelaEvent.
                        Select Case OFB.bTyp
                            Case 1 To 3 : sBuf = sBuf & IIf(OFB.DfOpt.chkRelaDate.Checked, "1", "0") & IIf(OFB.DfOpt.chkRelaOrt.Checked, "1", "0") & IIf(OFB.DfOpt.chkBezKind.Checked, "1", "0") & IIf(OFB.DfOpt.chkRelaElim.Checked, "1", "0")
                            Case 9 : sBuf = sBuf & IIf(OFB.DfOpt.chkPate.Checked, "1", "0") & IIf(OFB.DfOpt.chkPateZusatz.Checked, "1", "0") & IIf(OFB.DfOpt.chkTrauz.Checked, "1", "0") & IIf(OFB.DfOpt.chkTrauzZusatz.Checked, "1", "0")
                        End Select
                        ' chkKiElBez closes the third field, which is seven characters for types 1
                        ' to 3 and 9 and three for the others.
                        sBuf = sBuf & IIf(OFB.DfOpt.chkKiElBez.Checked, "1", "0")
                        ' The date, restriction, suppression and list fields follow as fixed "¤"
                        ' fields for all types.
                        sBuf = sBuf & "¤" & IIf(OFB.DfOpt.chkDateEduc.Checked, "1", "0") & IIf(OFB.DfOpt.chkDateOccu.Checked, "1", "0") & IIf(OFB.DfOpt.chkDateReli.Checked, "1", "0") & IIf(OFB.DfOpt.chkDateResi.Checked, "1", "0")
                        ' Five flags: the three restriction boxes, then the two note boxes.
                        sBuf = sBuf & "¤" & IIf(OFB.DfOpt.chkResnConf.Checked, "1", "0") & IIf(OFB.DfOpt.chkResnLock.Checked, "1", "0") & IIf(OFB.DfOpt.chkResnPriv.Checked, "1", "0") _
                        & IIf(OFB.DfOpt.chkResnNote.Checked, "1", "0") & IIf(OFB.DfOpt.chkDelResnNote.Checked, "1", "0")
                        sBuf = sBuf & "¤" & OFB.DfOpt.txtSuppType.Text
                        sBuf = sBuf & "¤" & IIf(OFB.DfOpt.chkList2Fam.Checked, "1", "0")
                        ' Two free texts close the line.
                        sBuf = sBuf & "¤" & OFB.DfOpt.txtEliT11.Text
                        sBuf = sBuf & "¤" & OFB.DfOpt.txtEliT12.Text
                        ' OthOptCont2 has nine fields. Example for bTyp 3 with all boxes unchecked
                        ' and empty texts: 0000¤0¤0000000¤0000¤00000¤¤0¤¤.
                        Arr(i) = "OthOptCont2=" & sBuf

                    ' OthOptLayO_11 has six fields. nudLzHei sits second in the first field's flag
                    ' run, so that 21-character field keeps its positions only while the value is
                    ' a single digit.
                    Case 25
                        ' The value is clamped between the control's Minimum and Maximum before it
                        ' is written.
                        sBuf = IIf(OFB.DfOpt.chkGesamtDat.Checked, "1", "0") & Math.Max(OFB.DfOpt.nudLzHei.Minimum, Math.Min(OFB.DfOpt.nudLzHei.Maximum, OFB.DfOpt.nudLzHei.Value)) & IIf(OFB.DfOpt.chkFileSize.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkNaviNmbr.Checked, "1", "0") & IIf(OFB.DfOpt.chkDelAmp.Checked, "1", "0") & IIf(OFB.DfOpt.chkDelPartUnkn.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPrtCol.Checked, "1", "0") & IIf(OFB.DfOpt.chkNamLz.Checked, "1", "0") & IIf(OFB.DfOpt.chkTrennLinie.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkZuDatEinord.Checked, "1", "0") & IIf(OFB.DfOpt.chkAddGap.Checked, "1", "0") & IIf(OFB.DfOpt.chk1LineBD.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkTypMarrFront.Checked, "1", "0") & IIf(OFB.DfOpt.chkSupNr1Partner.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkAddNrKind.Checked, "1", "0") & IIf(OFB.DfOpt.chkSupTitLink.Checked, "1", "0") & IIf(OFB.DfOpt.chkRepAmpArab.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkRepAmpRom.Checked, "1", "0") & IIf(OFB.DfOpt.chkComfTitLink.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkRedFuss.Checked, "1", "0") & IIf(OFB.DfOpt.chkLz3Cmt.Checked, "1", "0") _
                               & "¤" & IIf(OFB.DfOpt.chkZeilenschaltung.Checked, "1", "0") & IIf(OFB.DfOpt.chkNoteIta.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkNam3.Checked, "1", "0") & IIf(OFB.DfOpt.chkFontDf.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkFontNo.Checked, "1", "0") & IIf(OFB.DfOpt.chkFontSo.Checked, "1", "0") & IIf(OFB.DfOpt.chkSourIta.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkQtxtRestZei.Checked, "1", "0") & IIf(OFB.DfOpt.chkMultSouTxt.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkNtxtRestZei.Checked, "1", "0") & IIf(OFB.DfOpt.chkQdesRestZei.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkMultSouDes.Checked, "1", "0") _
                               & "¤" & OFB.DfOpt.nudFontDfNo.Value & "¤" & OFB.DfOpt.nudStartZiff.Value & "¤" & OFB.DfOpt.txtStartZiffPre.Text & "¤" & OFB.DfOpt.txtRepAmp.Text
                        ' The last four fields are, in order, the two numbers and the two texts.
                        Arr(i) = "OthOptLayO_11=" & sBuf

                    ' OthOptLayO_21 has 13 fields. It starts with 13 flags, then groups of flags
                    ' ending in a combo digit, texts and single flags, and ends with the child
                    ' font size.
                    Case 26
                        sBuf = IIf(OFB.DfOpt.chkNewLineDf.Checked, "1", "0") & IIf(OFB.DfOpt.chkNewLineE.Checked, "1", "0") & IIf(OFB.DfOpt.chkNewLineN.Checked, "1", "0") & IIf(OFB.DfOpt.chkNewLineK.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkNewLineO.Checked, "1", "0") & IIf(OFB.DfOpt.chkNewLineB.Checked, "1", "0") & IIf(OFB.DfOpt.chkNewLineCDB.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkMarkZei.Checked, "1", "0") & IIf(OFB.DfOpt.chkNewLineP.Checked, "1", "0") & IIf(OFB.DfOpt.chkTrenStdSup.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkNewLineMuD.Checked, "1", "0") & IIf(OFB.DfOpt.chkNewLineMuE.Checked, "1", "0") & IIf(OFB.DfOpt.chkNewLineMed.Checked, "1", "0") _
                               & "¤" & IIf(OFB.DfOpt.chkRufSep.Checked, "1", "0") & IIf(OFB.DfOpt.chkRufNam.Checked, "1", "0") & Math.Max(0, OFB.DfOpt.cmbRufNam.SelectedIndex) _
                                     & "¤" & IIf(OFB.DfOpt.chkAltName.Checked, "1", "0") & Math.Max(0, OFB.DfOpt.cmbAltName.SelectedIndex) _
                               & "¤" & Math.Max(0, OFB.DfOpt.cmbChilSequNr.SelectedIndex) & "¤" & OFB.DfOpt.txtChilSequCh.Text _
                               & "¤" & IIf(OFB.DfOpt.chkOccuIn.Checked, "1", "0") & IIf(OFB.DfOpt.chk1TagsIn.Checked, "1", "0") _
                                         & IIf(OFB.DfOpt.chkLfdNr.Checked, "1", "0") & Math.Max(0, OFB.DfOpt.cmbLfdNr.SelectedIndex) _
                               & "¤" & OFB.DfOpt.txt1TagsIn.Text & "¤" & IIf(OFB.DfOpt.chkCont2.Checked, "1", "0") _
                               & "¤" & OFB.sWasZeiFile _
                               & "¤" & IIf(OFB.DfOpt.chkDelChilInd.Checked, "1", "0") & IIf(OFB.DfOpt.chkRedChilNr.Checked, "1", "0") _
                               & "¤" & OFB.DfOpt.txtImpress.Text _
                               & "¤" & IIf(OFB.DfOpt.chkDelI.Checked, "1", "0") & IIf(OFB.DfOpt.chkDelFamId.Checked, "1", "0") & IIf(OFB.DfOpt.rdbExidText.Checked, "1", "0") _
                                    & IIf(OFB.DfOpt.chkExidLink.Checked, "1", "0") & IIf(OFB.DfOpt.chkAgeTrim.Checked, "1", "0") & IIf(OFB.DfOpt.chkAgeYonly.Checked, "1", "0") _
                               & "¤" & OFB.DfOpt.nudFontChi.Value
                        ' sWasZeiFile is a program field rather than a control; the OFB
                        ' constructor starts it as an empty string.
                        Arr(i) = "OthOptLayO_21=" & sBuf

                    ' DfPerson1 is 31 flags with no separator; chkDbId is the fifth character and
                    ' chkAdresseF the 28th.
                    Case 27
                        sBuf = IIf(OFB.DfOpt.chkAdresse.Checked, "1", "0") & IIf(OFB.DfOpt.chkAusbild.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkBeruf.Checked, "1", "0") & IIf(OFB.DfOpt.chkBuergOrt.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkDbId.Checked, "1", "0") & IIf(OFB.DfOpt.chkDivers.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkFamName.Checked, "1", "0") & IIf(OFB.DfOpt.chkKarteiNr.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkKommEhe.Checked, "1", "0") & IIf(OFB.DfOpt.chkKommPers.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkLebensOrt.Checked, "1", "0") & IIf(OFB.DfOpt.chkQuelleP.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkKomEEven.Checked, "1", "0") & IIf(OFB.DfOpt.chkKomPEven.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkReligion.Checked, "1", "0") & IIf(OFB.DfOpt.chkTodesUrsache.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkSpGrpEhe.Checked, "1", "0") & IIf(OFB.DfOpt.chkSpGrpPers.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkStdAtt.Checked, "1", "0") & IIf(OFB.DfOpt.chkStdEveEhe.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkStdEvePers.Checked, "1", "0") & IIf(OFB.DfOpt.chkStdLds.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkKommLBo.Checked, "1", "0") & IIf(OFB.DfOpt.chkKommBer.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkKommName.Checked, "1", "0") & IIf(OFB.DfOpt.chkQuelleE.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkAdop.Checked, "1", "0") & IIf(OFB.DfOpt.chkAdresseF.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkKommFnam.Checked, "1", "0") & IIf(OFB.DfOpt.chkHofname.Checked, "1", "0") & IIf(OFB.DfOpt.chkKommHof.Checked, "1", "0")
                        Arr(i) = "DfPerson1=" & sBuf

                    Case 28
                        ' DfPerson2 is written only when bTyp is 2 or lower. For all other types
                        ' this index stays empty.
                        If OFB.bTyp <= 2 Then
                            ' The fixed "0" in the fifth slot and the one after the PaAdop flag
                            ' fill the positions that DfPerson1 uses for chkDbId and chkAdresseF.
                            ' This keeps both lines the same length with the same meaning per
                            ' position, so new flags must be added to both lines in the same
                            ' place.
                            sBuf = IIf(OFB.DfOpt.chkPaAdresse.Checked, "1", "0") & IIf(OFB.DfOpt.chkPaAusbild.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPaBeruf.Checked, "1", "0") & IIf(OFB.DfOpt.chkPaBuergOrt.Checked, "1", "0") _
                               & "0" & IIf(OFB.DfOpt.chkPaDivers.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPaFamName.Checked, "1", "0") & IIf(OFB.DfOpt.chkPaKarteiNr.Checked, "1", "0") _
                               & Choose(OFB.bTyp, "0", IIf(OFB.DfOpt.chkPaKommEhe.Checked, "1", "0")) & IIf(OFB.DfOpt.chkPaKommPers.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPaLebensOrt.Checked, "1", "0") & IIf(OFB.DfOpt.chkPaQuelleP.Checked, "1", "0") _
                               & Choose(OFB.bTyp, "0", IIf(OFB.DfOpt.chkPaKomEEven.Checked, "1", "0")) & IIf(OFB.DfOpt.chkPaKomPEven.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPaReligion.Checked, "1", "0") & IIf(OFB.DfOpt.chkPaTodUrsache.Checked, "1", "0") _
                               & Choose(OFB.bTyp, "0", IIf(OFB.DfOpt.chkPaSpGrpEhe.Checked, "1", "0")) & IIf(OFB.DfOpt.chkPaSpGrpPers.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPaStdAtt.Checked, "1", "0") & Choose(OFB.bTyp, "0", IIf(OFB.DfOpt.chkPaStdEveEhe.Checked, "1", "0")) _
                               & IIf(OFB.DfOpt.chkPaStdEvePers.Checked, "1", "0") & IIf(OFB.DfOpt.chkPaStdLds.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPaKommLBo.Checked, "1", "0") & IIf(OFB.DfOpt.chkPaKommBer.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPaKommName.Checked, "1", "0") & Choose(OFB.bTyp, "0", IIf(OFB.DfOpt.chkPaQuelleE.Checked, "1", "0")) _
                               & IIf(OFB.DfOpt.chkPaAdop.Checked, "1", "0") & "0" & IIf(OFB.DfOpt.chkPaKommFnam.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPaHofname.Checked, "1", "0") & IIf(OFB.DfOpt.chkPaKommHof.Checked, "1", "0")
                            Arr(i) = "DfPerson2=" & sBuf
                        End If

                    Case 29
                        ' DfChild is ten flags with no separator.
                        Arr(i) = "DfChild=" & IIf(OFB.DfOpt.chkKiZd.Checked, "1", "0") & IIf(OFB.DfOpt.chkKiNnam.Checked, "1", "0") _
                                            & IIf(OFB.DfOpt.chkKiSpGrp.Checked, "1", "0") & IIf(OFB.DfOpt.chkKiAdop.Checked, "1", "0") _
                                            & IIf(OFB.DfOpt.chkKiZn.Checked, "1", "0") & IIf(OFB.DfOpt.chkKiTodesUrsache.Checked, "1", "0") _
                                            & IIf(OFB.DfOpt.chkKiKomm.Checked, "1", "0") & IIf(OFB.DfOpt.chkKiNnamElt.Checked, "1", "0") _
                                            & IIf(OFB.DfOpt.chkKiOccu.Checked, "1", "0") & IIf(OFB.DfOpt.chkKiReli.Checked, "1", "0")
                    ' Two free texts.
                    Case 30 : Arr(i) = "ReplaceChar=" & OFB.DfOpt.txtCrErs.Text & "¤" & OFB.DfOpt.txtCont2.Text
                    ' Six free texts, separated by five ¤ signs.
                    Case 31 : Arr(i) = "TrenMarkChar=" & OFB.DfOpt.txtTrenStGp.Text & "¤" & OFB.DfOpt.txtTrenSt1.Text & "¤" & OFB.DfOpt.txtMarkDf.Text _
                                                               & "¤" & OFB.DfOpt.txtMarkEvent.Text & "¤" & OFB.DfOpt.txtTrenMul.Text _
                                                               & "¤" & OFB.DfOpt.txtTrenMulSour.Text
                    ' Each sort line is built from one of the OFB order arrays and its count.
                    Case 32 : Arr(i) = "SrtDfIndi=" & PutBoutSort(OFB.bOutIo, OFB.bAnzOutI)
                    ' InitSortDatAll sets bAnzOutF to 6 and bOutFo to 1 through 6; this line is
                    ' built from those until an .ofd changes them.
                    Case 33 : Arr(i) = "SrtDfFam=" & PutBoutSort(OFB.bOutFo, OFB.bAnzOutF)
                    ' The counts for these three lines are the lengths of sIattr, sIeven and
                    ' sFeven taken in InitSortDatAll, not fixed numbers.
                    Case 34 : Arr(i) = "SrtIattr=" & PutBoutSort(OFB.bOutIao, OFB.bIattr)
                    Case 35 : Arr(i) = "SrtIeven=" & PutBoutSort(OFB.bOutIeo, OFB.bIeven)
                    Case 36 : Arr(i) = "SrtFeven=" & PutBoutSort(OFB.bOutFeo, OFB.bFeven)
                    ' b2Tag is 17 and bSrtSo is 20 after InitSortDatAll.
                    Case 37 : Arr(i) = "Srt2Tag=" & PutBoutSort(OFB.bOut2To, OFB.b2Tag)
                    Case 38 : Arr(i) = "SrtSour=" & PutBoutSort(OFB.bOutSo, OFB.bSrtSo)
                    Case 39
                        ' SortOut is skipped when boTyp48 is set and boTyp46 is not. In that case
                        ' this index stays empty.
                        If Not OFB.boTyp46 AndAlso OFB.boTyp48 Then GoTo NextLet '49..53 und Code48
                        ' Four combo digits and one radio flag, five characters in one field.
                        sBuf = Math.Max(0, OFB.DfOpt.cmbSrt1.SelectedIndex) & Math.Max(0, OFB.DfOpt.cmbSrt2.SelectedIndex) & Math.Max(0, OFB.DfOpt.cmbSrt3.SelectedIndex) & Math.Max(0, OFB.DfOpt.cmbSrt4.SelectedIndex) _
                               & IIf(OFB.DfOpt.rdbDatSrt1.Checked, "1", "0")
                        Arr(i) = "SortOut=" & sBuf
                    Case 40
                        ' SortSpDat is skipped for every boTyp48 type.
                        If OFB.boTyp48 Then GoTo NextLet '49..53
                        ' Two flags and a combo digit, then three texts separated only by
                        ' semicolons.
                        sBuf = IIf(OFB.DfOpt.chkSoDat.Checked, "1", "0") & IIf(OFB.DfOpt.chkSoDatAus.Checked, "1", "0") & Math.Max(0, OFB.DfOpt.cmbSoDat.SelectedIndex) _
                               & ";" & OFB.DfOpt.txtSoDat1.Text & ";" & OFB.DfOpt.txtSoDat2.Text & ";" & OFB.DfOpt.txtSoDat3.Text
                        Arr(i) = "SortSpDat=" & sBuf
                    Case 41
                        ' Three fields: a combo digit, four flags, and one flag.
                        sBuf = Math.Max(0, OFB.DfOpt.cmbSort.SelectedIndex) & "¤" & IIf(OFB.DfOpt.chkSortK.Checked, "1", "0") _
                            & IIf(OFB.DfOpt.chkSrtLedMut.Checked, "1", "0") & IIf(OFB.DfOpt.chkSrtUmlDuden.Checked, "1", "0") _
                            & IIf(OFB.DfOpt.chkSortP.Checked, "1", "0") & "¤" & IIf(OFB.DfOpt.chkSrtNnCode46.Checked, "1", "0")
                        Arr(i) = "SortOthr=" & sBuf
                    Case 42
                        ' Five flags.
                        sBuf = IIf(OFB.DfOpt.chkReliTauf.Checked, "1", "0") _
                          & IIf(OFB.DfOpt.chkOvD.Checked, "1", "0") & IIf(OFB.DfOpt.chkPvK.Checked, "1", "0") _
                          & IIf(OFB.DfOpt.chkSourName.Checked, "1", "0") & IIf(OFB.DfOpt.chkSourFam.Checked, "1", "0")
                        Arr(i) = "SortSpec=" & sBuf


                    Case 43, 44
                        ' Both media lines are written only when boTypMed is set. Otherwise
                        ' indexes 43 and 44 stay empty.
                        If OFB.boTypMed Then
                            If i = 43 Then
                                ' 27 flags with no separator.
                                sBuf = IIf(OFB.DfOpt.chkPeFoto.Checked, "1", "0") & IIf(OFB.DfOpt.chkPeMediaAndere.Checked, "1", "0") & IIf(OFB.DfOpt.rdbMedKopieAus.Checked, "1", "0") _
                                        & IIf(OFB.DfOpt.rdbMedKopieSub.Checked, "1", "0") & IIf(OFB.DfOpt.chkPaFoto.Checked, "1", "0") & IIf(OFB.DfOpt.chkPaMediaAndere.Checked, "1", "0") _
                                        & IIf(OFB.DfOpt.chkFotoErst.Checked, "1", "0") & IIf(OFB.DfOpt.chkMedSour.Checked, "1", "0") & IIf(OFB.DfOpt.rdbMedLnkEnd.Checked, "1", "0") _
                                        & IIf(OFB.DfOpt.rdbMedLnkIF.Checked, "1", "0") & IIf(OFB.DfOpt.chkMedLnkEve.Checked, "1", "0") & IIf(OFB.DfOpt.rdbMedPicEnd.Checked, "1", "0") _
                                        & IIf(OFB.DfOpt.rdbMedPicIF.Checked, "1", "0") & IIf(OFB.DfOpt.rdbFotoLink.Checked, "1", "0") & IIf(OFB.DfOpt.rdbFoto.Checked, "1", "0") _
                                        & IIf(OFB.DfOpt.rdbFotoAndLink.Checked, "1", "0") & IIf(OFB.DfOpt.rdbFotoWidth.Checked, "1", "0") & IIf(OFB.DfOpt.chkMedLoc.Checked, "1", "0") _
                                        & IIf(OFB.DfOpt.chkFotoPrim.Checked, "1", "0") & IIf(OFB.DfOpt.chkFotoNaming.Checked, "1", "0") & IIf(OFB.DfOpt.chkInetFiles.Checked, "1", "0") _
                                        & IIf(OFB.DfOpt.chkTitlLnk.Checked, "1", "0") & IIf(OFB.DfOpt.chkFotTitSup.Checked, "1", "0") & IIf(OFB.DfOpt.chkFotSouTit.Checked, "1", "0") _
                                        & IIf(OFB.DfOpt.chkFotRestZei.Checked, "1", "0") & IIf(OFB.DfOpt.chkChFoto.Checked, "1", "0") & IIf(OFB.DfOpt.chkChMediaAndere.Checked, "1", "0")
                                ' Pixel size and photo count follow the flag run as separate "¤"
                                ' fields.
                                Arr(i) = "MediaOpt2=" & sBuf & "¤" & OFB.DfOpt.nudFotoPixel.Value & "¤" & OFB.DfOpt.nudFotoAnzahl.Value
                            Else
                                ' Index 44 carries the media folder as free text.
                                Arr(i) = "MediaPath=" & OFB.DfOpt.txtMedienVerz.Text
                            End If
                        End If
                    Case 45 To 47
                        ' Indexes 45 to 47 are written only for boTyp48 types and stay empty
                        ' otherwise.
                        If Not OFB.boTyp48 Then GoTo NextLet
                        Select Case i
                            ' The generation count is written with two digits. For example,
                            ' cmbNrSchema index 1 and 5 generations give "105". A count of 100 or
                            ' more would take three characters.
                            Case 45 : sBuf = Math.Max(0, OFB.DfOpt.cmbNrSchema.SelectedIndex) & OFB.DfOpt.nudAnzGenerat.Value.ToString("00")
                                ' AnceReport is one field with no separator between the scheme
                                ' digit and the count.
                                Arr(i) = "AnceReport=" & sBuf
                            ' Both names are free texts from the PsFrm window, written as they
                            ' stand.
                            Case 46 : Arr(i) = "ProbLstNam=" & OFB.PsFrm.txtNachName.Text
                            Case 47 : Arr(i) = "ProbFstNam=" & OFB.PsFrm.txtVorName.Text
                        End Select

                    Case 48 'sFoot
                        ' sFoot is written as the first field, followed by the homepage flags and
                        ' the homepage text.
                        Arr(i) = "Footer=" & OFB.sFoot & "¤" _
                                & IIf(OFB.FoFrm.chkHomepage.Checked, "1", "0") & IIf(OFB.FoFrm.rdbHomepageG.Checked, "1", "0") _
                                & "¤" & OFB.FoFrm.txtHomepage.Text

                    Case 49
                        ' Cover has nine fields: seven flags, the logo file, two line texts, four
                        ' numbers each in its own field, and four radio flags.
                        Arr(i) = "Cover=" & IIf(OFB.IdxFrm.rdbIdxLstStd.Checked, "1", "0") _
                                & IIf(OFB.IdxFrm.chkLine1Bld.Checked, "1", "0") & IIf(OFB.IdxFrm.chkLine1Ita.Checked, "1", "0") _
                                & IIf(OFB.IdxFrm.chkLine2Bld.Checked, "1", "0") & IIf(OFB.IdxFrm.chkLine2Ita.Checked, "1", "0") _
                                & IIf(OFB.IdxFrm.chkLine3Bld.Checked, "1", "0") & IIf(OFB.IdxFrm.chkLine3Ita.Checked, "1", "0") _
                                & "¤" & OFB.sLogoFile & "¤" & OFB.IdxFrm.txtLine1Txt.Text & "¤" & OFB.IdxFrm.txtLine2Txt.Text _
                                & "¤" & OFB.IdxFrm.nudFotoPix.Value & "¤" & OFB.IdxFrm.nudLin1Pt.Value & "¤" & OFB.IdxFrm.nudLin2Pt.Value & "¤" & OFB.IdxFrm.nudLin3Pt.Value _
                                & "¤" & IIf(OFB.IdxFrm.rdbTit1.Checked, "1", "0") & IIf(OFB.IdxFrm.rdbTit2.Checked, "1", "0") & IIf(OFB.IdxFrm.rdbTit3.Checked, "1", "0") & IIf(OFB.IdxFrm.rdbTit4.Checked, "1", "0")

                    Case 50
                        ' StatBase is 18 flags with no separator.
                        Arr(i) = "StatBase=" & IIf(OFB.StFrm.chkStatNn.Checked, "1", "0") & IIf(OFB.StFrm.chkStatVn.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkStatEmig.Checked, "1", "0") & IIf(OFB.StFrm.chkStatCaus.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkStatAeltD.Checked, "1", "0") & IIf(OFB.StFrm.chkStatJuePart.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkStatDifM.Checked, "1", "0") & IIf(OFB.StFrm.chkStatKiPaar.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkStatKiPers.Checked, "1", "0") & IIf(OFB.StFrm.chkStatBirt.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkStatDeat.Checked, "1", "0") & IIf(OFB.StFrm.chkStatFam.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkStatMarr.Checked, "1", "0") & IIf(OFB.StFrm.chkStatPers.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkStatMale.Checked, "1", "0") & IIf(OFB.StFrm.chkStatFemale.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkStatUnbek.Checked, "1", "0") & IIf(OFB.StFrm.chkStatLebend.Checked, "1", "0")

                    Case 52
                        ' StatDeta is 31 flags with no separator.
                        Arr(i) = "StatDeta=" & IIf(OFB.StFrm.chkTwinB.Checked, "1", "0") & IIf(OFB.StFrm.chk1ChiB.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkVnB.Checked, "1", "0") & IIf(OFB.StFrm.chkNnB.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkAltPartM.Checked, "1", "0") & IIf(OFB.StFrm.chkAltM.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkAltDifPart.Checked, "1", "0") & IIf(OFB.StFrm.chkOrtBPart.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkMultM.Checked, "1", "0") & IIf(OFB.StFrm.chkInfaD.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkMothD.Checked, "1", "0") & IIf(OFB.StFrm.chkChilD.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkAltD.Checked, "1", "0") & IIf(OFB.StFrm.chkDcaus.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkDold.Checked, "1", "0") & IIf(OFB.StFrm.chkKiBuLueck.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkBMD.Checked, "1", "0") & IIf(OFB.StFrm.chkOccu.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkEmig.Checked, "1", "0") & IIf(OFB.StFrm.chkVnBint.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkMarMon.Checked, "1", "0") & IIf(OFB.StFrm.chkNnBint.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkBirMon.Checked, "1", "0") & IIf(OFB.StFrm.chkVnC.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkKiPer.Checked, "1", "0") & IIf(OFB.StFrm.chkKiPaa.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkMarTag.Checked, "1", "0") & IIf(OFB.StFrm.chk1ChiM.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkAhnGen.Checked, "1", "0") & IIf(OFB.StFrm.chkDmon.Checked, "1", "0") _
                                & IIf(OFB.StFrm.chkReliB.Checked, "1", "0")

                    ' This Case sits after Case 52 in the text, but Select Case matches by value,
                    ' so the line order in Arr is unaffected.
                    Case 51 'Statistik-Details
                        ' This writes the normalized text back into the dialog's text boxes, so
                        ' saving also changes what the dialog shows. Trailing semicolons are cut
                        ' before spaces are removed. For example, "a; b;" becomes "a;b", but "a;
                        ' b; " keeps its final semicolon as "a;b;".
                        OFB.StFrm.txtSkipNameTextVN.Text = OFB.StFrm.txtSkipNameTextVN.Text.TrimEnd(";"c).Replace(" ", "")
                        OFB.StFrm.txtSkipNameTextNN.Text = OFB.StFrm.txtSkipNameTextNN.Text.TrimEnd(";"c).Replace(" ", "")
                        ' StatDetaS has six fields. The first holds four numbers and a flag, the
                        ' second five flags and two numbers, each part after a semicolon.
                        Arr(i) = "StatDetaS=" & OFB.StFrm.nudDetStdV.Value & ";" & OFB.StFrm.nudDetStdB.Value &
                                    ";" & OFB.StFrm.nudDetStdInt.Value & ";" & OFB.StFrm.nudDetStdTop2.Value & ";" & IIf(OFB.StFrm.chkDetStd0Int.Checked, "1", "0") &
                                "¤" & IIf(OFB.StFrm.chkCsv.Checked, "1", "0") &
                                        IIf(OFB.StFrm.chkStatGesa.Checked, "1", "0") &
                                        IIf(OFB.StFrm.chkLinCo.Checked, "1", "0") &
                                        IIf(OFB.StFrm.chkSumZei.Checked, "1", "0") &
                                        IIf(OFB.StFrm.chkAnzHaeuf.Checked, "1", "0") &
                                        ";" & OFB.StFrm.nudLinCo.Value &
                                        ";" & OFB.StFrm.nudStatFont.Value &
                                "¤" & OFB.StFrm.txtOrtHeim.Text &
                                "¤" & OFB.StFrm.txtSkipNameTextVN.Text &
                                "¤" & OFB.StFrm.txtSkipNameTextNN.Text &
                                "¤" & IIf(OFB.StFrm.chkDelVn2C.Checked, "1", "0") & IIf(OFB.StFrm.chkPlac1Komma.Checked, "1", "0") &
                                IIf(OFB.StFrm.chkDelNn2C.Checked, "1", "0")

                    Case 53
                        ' StatDetaK has four fields: three numbers, four flags, then two free
                        ' texts. All zeros and empty texts give 0;0;0¤0000¤¤.
                        Arr(i) = "StatDetaK=" & OFB.StFrm.nudKiBuLueckV.Value & ";" & OFB.StFrm.nudKiBuLueckB.Value &
                            ";" & OFB.StFrm.nudKiBuLueck2.Value & "¤" & IIf(OFB.StFrm.chkKiBuLueckBC.Checked, "1", "0") &
                            IIf(OFB.StFrm.chkKiBuLueckDB.Checked, "1", "0") &
                            IIf(OFB.StFrm.chkKiBuLueckM.Checked, "1", "0") &
                            IIf(OFB.StFrm.chkKiBuLueckKomb.Checked, "1", "0") &
                            "¤" & OFB.StFrm.txtKiBuLueckRel.Text &
                            "¤" & OFB.StFrm.txtKiBuLueckOrt.Text
                    Case 54
                        ' StatDetaB has ten fields. Each group after the first ends in its own
                        ' flag after its numbers; nudVnB2 5, nudVnB3 20 and chkVnBH checked give
                        ' 5;20;1.
                        Arr(i) = "StatDetaB=" & IIf(OFB.StFrm.chkTwinBdat.Checked, "1", "0") &
                            IIf(OFB.StFrm.chkTwinBDdat.Checked, "1", "0") &
                            IIf(OFB.StFrm.chkTwinBH.Checked, "1", "0") &
                            "¤" & OFB.StFrm.nud1ChiBV.Value & ";" & OFB.StFrm.nud1ChiBB.Value & ";" & OFB.StFrm.nud1ChiB2.Value & ";" & IIf(OFB.StFrm.chk1ChiBH.Checked, "1", "0") &
                            "¤" & OFB.StFrm.nudVnB2.Value & ";" & OFB.StFrm.nudVnB3.Value & ";" & IIf(OFB.StFrm.chkVnBH.Checked, "1", "0") &
                            "¤" & OFB.StFrm.nudNnB2.Value & ";" & OFB.StFrm.nudNnB3.Value & ";" & IIf(OFB.StFrm.chkNnBH.Checked, "1", "0") &
                            "¤" & OFB.StFrm.nudVnBint2.Value & ";" & OFB.StFrm.nudVnBint3.Value & ";" & IIf(OFB.StFrm.chkVnBintH.Checked, "1", "0") &
                            "¤" & OFB.StFrm.nudNnBint2.Value & ";" & OFB.StFrm.nudNnBint3.Value & ";" & IIf(OFB.StFrm.chkNnBintH.Checked, "1", "0") &
                            "¤" & OFB.StFrm.nudKiPerB2.Value & ";" & OFB.StFrm.nudKiPerB3.Value & ";" & IIf(OFB.StFrm.chkKiPerBH.Checked, "1", "0") &
                            "¤" & OFB.StFrm.nudBirMon2.Value & ";" & IIf(OFB.StFrm.chkBirMonH.Checked, "1", "0") &
                            "¤" & OFB.StFrm.nudVnC2.Value & ";" & IIf(OFB.StFrm.chkVnCH.Checked, "1", "0") &
                            "¤" & OFB.StFrm.nudReliB2.Value & ";" & OFB.StFrm.nudReliB3.Value & ";" & IIf(OFB.StFrm.chkReliBH.Checked, "1", "0")

                    Case 55
                        ' StatDetaM has nine fields in the same numbers-then-flags form; the
                        ' fourth ends in three flags written together.
                        Arr(i) = "StatDetaM=" & OFB.StFrm.nudAltPartM2.Value & ";" & IIf(OFB.StFrm.chkAltPartMausw.Checked, "1", "0") & IIf(OFB.StFrm.chkAltPartMH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudAltM2.Value & ";" & OFB.StFrm.nudAltM3.Value & ";" & OFB.StFrm.nudAltMV.Value & ";" & OFB.StFrm.nudAltMB.Value & ";" & IIf(OFB.StFrm.chkAltMH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudAltDifPart2.Value & ";" & OFB.StFrm.nudAltDifPart3.Value & ";" & OFB.StFrm.nudAltDifPart4.Value & ";" & IIf(OFB.StFrm.chkAltDifPartH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudOrtBPart2.Value & ";" & OFB.StFrm.nudOrtBPart3.Value & ";" & IIf(OFB.StFrm.chkOrtBPart1H.Checked, "1", "0") & IIf(OFB.StFrm.chkOrtBPartH.Checked, "1", "0") & IIf(OFB.StFrm.chkOrtBPartPlac.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudMultM2.Value & ";" & IIf(OFB.StFrm.chkMultMH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudMarMon2.Value & ";" & IIf(OFB.StFrm.chkMarMonH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudMarTag2.Value & ";" & IIf(OFB.StFrm.chkMarTagH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudKiPaaM2.Value & ";" & OFB.StFrm.nudKiPaaM3.Value & ";" & IIf(OFB.StFrm.chkKiPaaMH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nud1ChiM2.Value & ";" & OFB.StFrm.nud1ChiM3.Value & ";" & OFB.StFrm.nud1ChiM4.Value & ";" & IIf(OFB.StFrm.chk1ChiMH.Checked, "1", "0")


                    Case 56
                        ' StatDetaD has six fields, each ending in one flag after its numbers.
                        Arr(i) = "StatDetaD=" & OFB.StFrm.nudDcaus3.Value & ";" & IIf(OFB.StFrm.chkDcausH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudDold3.Value & ";" & IIf(OFB.StFrm.chkDoldDat.Checked, "1", "0") & IIf(OFB.StFrm.chkDoldH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudInfaD2.Value & ";" & OFB.StFrm.nudInfaD3.Value & ";" & OFB.StFrm.nudInfaD4.Value & ";" & IIf(OFB.StFrm.chkInfaDH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudMothD2.Value & ";" & OFB.StFrm.nudMothD3.Value & ";" & OFB.StFrm.nudMothD4.Value & ";" & IIf(OFB.StFrm.chkMothDH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudChilD2.Value & ";" & OFB.StFrm.nudChilD3.Value & ";" & OFB.StFrm.nudChilD4.Value & ";" & IIf(OFB.StFrm.chkChilDH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudAltD2.Value & ";" & OFB.StFrm.nudAltD3.Value & ";" & OFB.StFrm.nudAltD4.Value & ";" & IIf(OFB.StFrm.chkAltDH.Checked, "1", "0")

                    Case 57
                        ' StatDetaO has four fields; the last holds two numbers and no flag.
                        Arr(i) = "StatDetaO=" & OFB.StFrm.nudOccu2.Value & ";" & OFB.StFrm.nudOccu3.Value & ";" & IIf(OFB.StFrm.chkOccuH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudEmig2.Value & ";" & OFB.StFrm.nudEmig3.Value & ";" & IIf(OFB.StFrm.chkEmigH.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudBMD2.Value & ";" & IIf(OFB.StFrm.chkBMDunehe.Checked, "1", "0") & IIf(OFB.StFrm.chkBMDH.Checked, "1", "0") &
                                   IIf(OFB.StFrm.chkBMDuneheE.Checked, "1", "0") & IIf(OFB.StFrm.chkBMDuneheM.Checked, "1", "0") & IIf(OFB.StFrm.chkBMDuneheBvM.Checked, "1", "0") &
                             "¤" & OFB.StFrm.nudAhnGen2.Value & ";" & OFB.StFrm.nudAhnGen3.Value

                    ' The first field is eleven flags plus one combo digit, twelve characters
                    ' while the index stays below 10. The fifth field has 16 characters; rdbDs4 is
                    ' its 14th, not next to rdbDs1 to rdbDs3 at the start.
                    Case 58
                        sBuf = IIf(OFB.chkDprRepDate.Checked, "1", "0") & IIf(OFB.chkDprSupOption.Checked, "1", "0") & IIf(OFB.chkDprRepVnam.Checked, "1", "0") _
                              & IIf(OFB.chkDprSupDate.Checked, "1", "0") & IIf(OFB.chkDprLoc.Checked, "1", "0") & IIf(OFB.chkDpr1Vnam.Checked, "1", "0") _
                              & IIf(OFB.chkDprDateYr.Checked, "1", "0") & IIf(OFB.chkDprSupIndi.Checked, "1", "0") & IIf(OFB.chkDprList.Checked, "1", "0") _
                              & IIf(OFB.chkDprRule.Checked, "1", "0") & IIf(OFB.chkDprAnoIndi.Checked, "1", "0") _
                              & Math.Max(0, OFB.cmbNameSrt.SelectedIndex)
                        ' The three day counts follow the flag run and combo index, each as its
                        ' own "¤" field. They are followed by the radio and checkbox flags and,
                        ' last, the chkDsIndi flag.
                        Arr(i) = "DataProtect=" & sBuf & "¤" & OFB.nudTod.Value & "¤" & OFB.nudGeburt.Value & "¤" & OFB.nudHeirat.Value _
                            & "¤" & IIf(OFB.rdbDs1.Checked, "1", "0") & IIf(OFB.rdbDs2.Checked, "1", "0") & IIf(OFB.rdbDs3.Checked, "1", "0") _
                            & IIf(OFB.chkDprSfAddNoDate.Checked, "1", "0") & IIf(OFB.chkDprSfDeat.Checked, "1", "0") & IIf(OFB.chkDprSfAftAll.Checked, "1", "0") _
                            & IIf(OFB.chkDprSfAftDate.Checked, "1", "0") & IIf(OFB.chkDprSfAftDateB.Checked, "1", "0") & IIf(OFB.chkDprSfAddEltKi.Checked, "1", "0") _
                            & IIf(OFB.chkDprSfEltKiUns.Checked, "1", "0") & IIf(OFB.chkDprSfRemKiElt.Checked, "1", "0") & IIf(OFB.chkDprSfPaddP.Checked, "1", "0") _
                            & IIf(OFB.chkDprSfRemPP.Checked, "1", "0") & IIf(OFB.rdbDs4.Checked, "1", "0") & IIf(OFB.chkDprSfRemEltKi.Checked, "1", "0") _
                            & IIf(OFB.chkDprSfRemNoDE.Checked, "1", "0") _
                            & "¤" & IIf(OFB.chkDsIndi.Checked, "1", "0")

                    Case 59 ''Print Options"
                        ' An empty split box is written as its own fixed letter. Example: all
                        ' boxes unchecked, link combo at 0, split count 8 and all split boxes
                        ' empty give 00000000¤0¤¤8;FKOUVWXY.
                        sBuf = IIf(OFB.PrFrm.chkPrintDelCss.Checked, "1", "0") & IIf(OFB.PrFrm.chkPrintLinkDel.Checked, "1", "0") _
                                & IIf(OFB.PrFrm.chkPrntSplit.Checked, "1", "0") & IIf(OFB.PrFrm.chkHrDel.Checked, "1", "0") _
                                & IIf(OFB.PrFrm.chkPrintLfdNr.Checked, "1", "0") & IIf(OFB.PrFrm.chkPrntTabSplit.Checked, "1", "0") _
                                & IIf(OFB.PrFrm.chkPrtKopfFuss.Checked, "1", "0") & IIf(OFB.PrFrm.chkPaddg.Checked, "1", "0") _
                                & "¤" & Math.Max(0, OFB.PrFrm.cmbPrintLink.SelectedIndex) & "¤" & "" & "¤" & OFB.PrFrm.nudSplitPrint.Value _
                                & ";" & IIf(OFB.PrFrm.txtSplit1.Text.Length < 1, "F", OFB.PrFrm.txtSplit1.Text) _
                                & IIf(OFB.PrFrm.txtSplit2.Text.Length < 1, "K", OFB.PrFrm.txtSplit2.Text) _
                                & IIf(OFB.PrFrm.txtSplit3.Text.Length < 1, "O", OFB.PrFrm.txtSplit3.Text) _
                                & IIf(OFB.PrFrm.txtSplit4.Text.Length < 1, "U", OFB.PrFrm.txtSplit4.Text) _
                                & IIf(OFB.PrFrm.txtSplit5.Text.Length < 1, "V", OFB.PrFrm.txtSplit5.Text) _
                                & IIf(OFB.PrFrm.txtSplit6.Text.Length < 1, "W", OFB.PrFrm.txtSplit6.Text) _
                                & IIf(OFB.PrFrm.txtSplit7.Text.Length < 1, "X", OFB.PrFrm.txtSplit7.Text) _
                                & IIf(OFB.PrFrm.txtSplit8.Text.Length < 1, "Y", OFB.PrFrm.txtSplit8.Text)
                        ' PrintOpt holds the flags, the link choice, an empty field, and the split
                        ' count followed by the eight split letters.
                        Arr(i) = "PrintOpt=" & sBuf 'kompletter sBuf

                    Case 60 'Font
                        ' Each group of three radio buttons contributes the digit of its checked
                        ' button: "0", "1" or "2". A group with none checked contributes nothing
                        ' and shifts all following digits.
                        sBuf = IIf(OFB.PrFrm.chkFont.Checked, "1", "0") _
                               & IIf(OFB.PrFrm.rdbBiSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbBiGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbBiGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbChSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbChGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbChGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbDeSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbDeGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbDeGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbBuSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbBuGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbBuGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbDaSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbDaGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbDaGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbMaSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbMaGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbMaGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbDiSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbDiGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbDiGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbPmSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbPmGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbPmGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbPdSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbPdGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbPdGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbMalSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbMalGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbMalGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbFemSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbFemGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbFemGr.Checked, "2", "") _
                               & IIf(OFB.PrFrm.rdbUnkSf.Checked, "0", "") & IIf(OFB.PrFrm.rdbUnkGf.Checked, "1", "") & IIf(OFB.PrFrm.rdbUnkGr.Checked, "2", "") _
                               & "¤" & OFB.PrFrm.txtBirt.Text & ";" & OFB.PrFrm.txtChr.Text & ";" & OFB.PrFrm.txtDeat.Text & ";" & OFB.PrFrm.txtBuri.Text & ";" & OFB.PrFrm.txtDia.Text _
                               & ";" & OFB.PrFrm.txtMarr.Text & ";" & OFB.PrFrm.txtDiv.Text & ";" & OFB.PrFrm.txtPart.Text & ";" & OFB.PrFrm.txtSepa.Text _
                               & ";" & OFB.PrFrm.txtMale.Text & ";" & OFB.PrFrm.txtFema.Text & ";" & OFB.PrFrm.txtUnkn.Text _
                               & "¤" & OFB.sFontGz(0, 0) & ";" & OFB.sFontGz(0, 1) * 100 & ";" & OFB.sFontGz(0, 2) & ";" & OFB.sFontGz(0, 3)

                        ' With one button checked in each of the twelve radio groups the first
                        ' field is 13 characters; chkFont checked and every first button give
                        ' 1000000000000. The second field is twelve texts joined by semicolons,
                        ' and the third is built from row 0 of sFontGz.
                        Arr(i) = "PrintFont=" & sBuf

                    Case 61 'CD-Brenner
                        ' TransCD has four flags, then two free texts; all unchecked and empty
                        ' give 0000¤¤.
                        sBuf = IIf(OFB.UtFrm.chkAuto.Checked, "1", "0") _
                               & IIf(OFB.UtFrm.chkStartRename.Checked, "1", "0") _
                               & IIf(OFB.UtFrm.rdbRenameTitEig.Checked, "1", "0") _
                               & IIf(OFB.UtFrm.chkDelUsbFold.Checked, "1", "0") _
                               & "¤" & OFB.UtFrm.txtUsbFold.Text _
                               & "¤" & OFB.UtFrm.txtRenameTitEig.Text
                        Arr(i) = "TransCD=" & sBuf

                    Case 62
                        ' PlacesT3 has nine fields: eight flags, a number, two combo digits, two
                        ' groups of four texts joined by semicolons, a number, a combo digit and a
                        ' text.
                        sBuf = IIf(OFB.DfOpt.chkPlaces.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPlacesGov.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPlacesGoMap.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPlacesOsm.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPlacesWiMap.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPlacesHist.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPlacesHistSpec.Checked, "1", "0") _
                               & IIf(OFB.DfOpt.chkPlacesUmap.Checked, "1", "0") _
                               & "¤" & OFB.DfOpt.nudOptLaLo.Value _
                               & "¤" & Math.Max(0, OFB.DfOpt.cmbOptHist.SelectedIndex) _
                               & "¤" & Math.Max(0, OFB.DfOpt.cmbOptHistSpec.SelectedIndex) _
                               & "¤" & OFB.DfOpt.txtHistLaO.Text & ";" & OFB.DfOpt.txtHistLaU.Text & ";" & OFB.DfOpt.txtHistLoO.Text & ";" & OFB.DfOpt.txtHistLoU.Text _
                               & "¤" & OFB.DfOpt.txtHistSpLaO.Text & ";" & OFB.DfOpt.txtHistSpLaU.Text & ";" & OFB.DfOpt.txtHistSpLoO.Text & ";" & OFB.DfOpt.txtHistSpLoU.Text _
                               & "¤" & OFB.DfOpt.nudPlacesUmap.Value _
                               & "¤" & Math.Max(0, OFB.DfOpt.cmbPlacesUmapSer.SelectedIndex) _
                               & "¤" & OFB.DfOpt.txtPlacesUmap.Text

                        ' Example: all unchecked, numbers 0, combos 0 and empty texts give
                        ' PlacesT3=00000000¤0¤0¤0¤;;;¤;;;¤0¤0¤.
                        Arr(i) = "PlacesT3=" & sBuf
                End Select
' GoTo NextLet lands here inside the same Try and skips the rest of the Case, so Arr(i) keeps the
' empty string from the clear at the top of the loop.
NextLet:

            Catch ex As Exception
                ' Each index has its own Try, so a failing control only costs its own line. The
                ' message names the method and the index i. The loop then carries on with the next
                ' index. Arr(i) keeps whatever was assigned before the failure, which for the
                ' SelectPersA and SelectPersB lines can be a partly built value.
                MessageBox.Show(InsDat(OFB.lMb(6), "TransMaskOfbData", "Zeile " & i, "", "") & ex.Message, OFB.lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next

    End Sub

#End Region

End Class
