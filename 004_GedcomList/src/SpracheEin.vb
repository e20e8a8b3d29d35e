' Reads a language file and applies its texts to the program: message tables, captions, combo-box
' lists and tooltips on the GedList and PaFrm forms. GetLngData is the entry point. It walks the
' file line by line and uses bracketed section headers to decide where each following line goes.
' Each text line has its inline comment removed and its escape codes expanded before it is
' dispatched. Message sections are handed to Base.LngTxtBuild together with an array that the
' header has just sized. Form-text and tooltip lines go to LngFrmTextBuild and LngToolTipBuild,
' which split "name=text" and assign the text to the matching controls, sharing arrFrm as a
' scratch list.
Imports GedcomList.GedList

Public Class SpracheEin
#Region "----- Members -----"
    ''' <summary>
    ''' Scratch array that Base.String2Arr refills for every list-valued key (arrSrtProb,
    ''' arrStdFeld, arrSrtData, arrSortDate, arrPerSelPar, arrPerSelDat, arrPerAndOr). Its contents
    ''' only matter until they have been copied into the combo boxes.
    ''' </summary>
    Private arrFrm() As String
#End Region

    ''' <summary>
    ''' Loads the language file and fills the tables and forms in file order, so a key that appears
    ''' later overwrites an earlier one. The file uses bracketed section headers with an optional
    ''' size in parentheses; lines starting with "//" or a space, and empty lines, are ignored.
    ''' </summary>
    Sub GetLngData()
        ' stAr holds the current section: 0 means ignore lines, 1 is [MessagesL], 2 is
        ' [FormDataL], 3 is [FormTextL], 4 is [FormToolTipL] and 5 is [BaseMessages]. It starts at
        ' 0, so any lines before the first recognised header are skipped. strMsgEnde is reused
        ' later to hold the header's size text.
        Dim LngDatei As String, strRow As String, stAr As Short
        Dim strMsgStart As String, strMsgEnde As String
        Dim SR As IO.StreamReader
        ' sPosO and sLen locate the size number between "(" and ")" in a header; sPosO is later
        ' reused to find the "%//" comment marker.
        Dim sPosO As Integer, sLen As Integer

        '--- Sprachdatei -------------------------------------------------
        LngDatei = sLngDir & sGedLng(0)
        ' The path is sLngDir joined with the first entry of sGedLng. The program cannot continue
        ' without this file, so a missing file is handled here before any reading starts.
        If IO.File.Exists(LngDatei) Then
        Else
            ' German and English text is hard-coded here because no language table can be loaded
            ' when the file is missing.
            strMsgStart = "Keine Sprachdatei im Verzeichnis """ & sLngDir & """ gefunden !    " & vbCrLf
            strMsgEnde = vbCrLf & vbCrLf & "Language file not found in folder """ & sAppDir & "\lng"" !" & vbCrLf &
                "Copy file """ & sGedLng(0) & """ into folder and restart program."
            ' After the box is closed, the End statement that follows stops the whole program. No
            ' code after this check runs without the file.
            MessageBox.Show(strMsgStart & "Datei """ & sGedLng(0) & """ in das Verzeichnis kopieren, danach Programm neu starten.    " &
                            strMsgEnde, "Sprachdatei Fehler / Language File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        ' The file is decoded with the platform's default encoding, so non-ASCII characters in the
        ' language file must be saved in that encoding to show correctly.
        SR = New IO.StreamReader(LngDatei, System.Text.Encoding.Default)
        ' The Finally block closes the reader even if a builder method or a CInt conversion throws
        ' partway through the file.
        Try
        strRow = SR.ReadLine

        ' ReadLine returns Nothing only at the end of the stream. Blank lines come back as "" and
        ' do not end the loop.
        Do Until strRow Is Nothing

            ' A line that starts with a space is skipped even inside a section, so text cannot
            ' begin with a real space. Writing "%b" at the start works instead, because that code
            ' is replaced only after this check.
            If strRow.StartsWith("//") OrElse strRow.StartsWith(" ") OrElse strRow.Length = 0 Then
            ElseIf strRow.StartsWith("[") Then
                ' Example header "[MessagesL](350)": "(" is at index 11 and ")" at index 15, so
                ' sLen = 15 - 11 - 1 = 3 and the substring at 12 is "350".
                sPosO = strRow.IndexOf("(")
                sLen = strRow.IndexOf(")") - sPosO - 1
                ' sPosO is never 0 here because the line starts with "[". If ")" is missing,
                ' IndexOf returns -1 and sLen becomes negative. The same happens when ")" comes
                ' before "(". In both cases the default is used.
                If sPosO > 0 AndAlso sLen > 0 Then
                    strMsgEnde = strRow.Substring(sPosO + 1, sLen)
                Else
                    ' Default size when a header carries no usable number. Non-numeric text inside
                    ' the parentheses still reaches CInt below, and CInt throws on it.
                    strMsgEnde = "200"
                End If
                ' StartsWith lets text follow the closing bracket, which is where the "(size)"
                ' part sits.
                If strRow.StartsWith("[MessagesL]") Then
                    stAr = 1
                    ' ReDim without Preserve discards earlier contents. A second [MessagesL]
                    ' header would therefore drop entries already read. The size is an upper
                    ' bound, so "350" gives 351 slots, indices 0 to 350.
                    ReDim lMs(CInt(strMsgEnde))
                ElseIf strRow.StartsWith("[FormDataL]") Then
                    stAr = 2
                    ReDim lFd(CInt(strMsgEnde))
                ElseIf strRow.StartsWith("[FormTextL]") Then
                    ' Form-text and tooltip sections size nothing, because their lines are written
                    ' straight into controls.
                    stAr = 3
                ElseIf strRow.StartsWith("[FormToolTipL]") Then
                    stAr = 4
                ElseIf strRow.StartsWith("[BaseMessages]") Then
                    stAr = 5
                    ReDim lMb(CInt(strMsgEnde))
                Else
                    ' An unknown header switches stAr to 0, so its lines are ignored until the
                    ' next recognised header.
                    stAr = 0
                End If
            ElseIf stAr > 0 Then
                '--- Kommentar hinter Sprachtext löschen  %//
                sPosO = strRow.IndexOf("%//")
                ' Removes an inline comment and trailing blanks, for example "Start %// note"
                ' becomes "Start". A line that begins with "%//" becomes "", which is why the
                ' builders check for an empty string.
                If sPosO > -1 Then strRow = strRow.Substring(0, sPosO).TrimEnd
                '--- Zeilenumbruch ersetzen %n ------------------
                strRow = strRow.Replace("%b", " ")
                strRow = strRow.Replace("%s", "&nbsp;")
                strRow = strRow.Replace("%n", vbCrLf)
                ' Dispatch by section: message sections pass the array sized by their header to
                ' Base.LngTxtBuild; form texts and tooltips go to this class's builders.
                Select Case stAr
                    Case 1
                        Base.LngTxtBuild(strRow, lMs)
                    Case 2
                        Base.LngTxtBuild(strRow, lFd)
                    Case 3
                        LngFrmTextBuild(strRow)
                    Case 4
                        LngToolTipBuild(strRow)
                    Case 5
                        Base.LngTxtBuild(strRow, lMb)
                End Select
            End If
            ' Reads ahead at the end of each pass, so the loop condition sees Nothing as soon as
            ' the file is exhausted.
            strRow = SR.ReadLine
        Loop
        Finally
            ' Closes the reader whether the loop finished or threw.
            SR.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Handles one "name=text" line from [FormTextL]. Each known name sets captions, and some set
    ''' several controls on GedList and PaFrm. List-valued names replace combo-box items.
    ''' </summary>
    Private Sub LngFrmTextBuild(ByVal s As String)
        Dim sDN As String = "", sDT As String = ""
        ' A line reduced to "" by comment removal reaches this method, and this check ignores it.
        If s.Length > 0 Then
            ' Base.SplitNameText is given "=" as the separator and fills sDN and sDT, which both
            ' start as "". Lines are acted on only when sDN comes back non-empty.
            Base.SplitNameText(sDN, sDT, s, "="c)
            If sDN <> "" Then
                Select Case sDN
                    Case "lblFrmTit"
                        ' Besides the main window caption, the text is kept in PgmName.
                        GedList.Text = sDT
                        PgmName = sDT
                    Case "tabMainLst"
                        GedList.tabMainLst.Text = sDT
                    Case "tabMainList"
                        GedList.tabMainList.Text = sDT
                    Case "tabPers"
                        GedList.tabPers.Text = sDT
                    Case "tabOption"
                        GedList.tabOpt.Text = sDT
                    Case "tabLoc"
                        GedList.tabLoc.Text = sDT
                    Case "tabLiv"
                        ' Key names do not always match the kind of control: "tabLiv" sets a check
                        ' box caption, not a tab.
                        GedList.chkOrtLeben.Text = sDT
                    Case "tabAddSel"
                        GedList.tabAddSel.Text = sDT
                    Case "tabAddSpec"
                        GedList.tabAddSpec.Text = sDT
                    Case "butClose"
                        ' One key labels the close buttons of both GedList and PaFrm.
                        GedList.cmdSchliessen.Text = sDT
                        PaFrm.cmdSchliessen.Text = sDT
                        GedList.cmdSchliessen.Text = sDT
                    Case "butStart"
                        GedList.cmdStart.Text = sDT
                    Case "butList"
                        GedList.cmdEditList.Text = sDT
                    Case "cmdDelDef"
                        GedList.cmdDelDef.Text = sDT
                    Case "cmdBrowser"
                        GedList.cmdBrowser.Text = sDT
                    Case "grpGlsd"
                        GedList.grpGlsdDatei.Text = sDT
                    Case "grpGedFile"
                        GedList.grpGedDatei.Text = sDT
                    Case "lblGedFile"
                        GedList.lblGedDatei.Text = sDT
                    Case "lblGxpdFile"
                        GedList.lblGxpdFile.Text = sDT
                    Case "butSelIndi"
                        GedList.cmdPersAusw.Text = sDT
                    Case "lblExplGen"
                        GedList.lblExplGen.Text = sDT
                    Case "grpAnceDesc"
                        GedList.grpAnceDesc.Text = sDT
                    Case "grpOptSel"
                        GedList.grpOptSel.Text = sDT
                    Case "grpOptOth"
                        GedList.grpOptOth.Text = sDT
                    Case "chkPartner"
                        GedList.chkPartner.Text = sDT
                    Case "chkChild"
                        GedList.chkChild.Text = sDT
                    Case "chkParent"
                        GedList.chkParent.Text = sDT
                    Case "chkAsso"
                        GedList.chkAsso.Text = sDT
                    Case "lblEltern"
                        GedList.lblEltern.Text = sDT
                    Case "lblEltern1"
                        GedList.lblEltern1.Text = sDT
                    Case "lblNebEltern"
                        GedList.lblNebEltern.Text = sDT
                    Case "chkNebElternU"
                        GedList.chkNebElternU.Text = sDT
                        ' One key sets two check boxes, so they always show the same caption.
                        GedList.chkElternU.Text = sDT
                    Case "chkNebElternA"
                        GedList.chkNebElternA.Text = sDT
                    Case "chkNebElternP"
                        GedList.chkNebElternP.Text = sDT
                    Case "chkNebElternS"
                        GedList.chkNebElternS.Text = sDT
                    Case "chkAnce"
                        GedList.chkVorF.Text = sDT
                    Case "chkDesce"
                        GedList.chkNachK.Text = sDT
                    Case "lblGenerat"
                        GedList.lblGeneratVorF.Text = sDT
                        GedList.lblGeneratNachK.Text = sDT
                    Case "lblWarn"
                        GedList.lblWarn.Text = sDT
                    Case "grpDateIn"
                        GedList.grpDateIn.Text = sDT
                    Case "chkDateInD"
                        GedList.chkDateInD.Text = sDT
                    Case "chkDateInM"
                        GedList.chkDateInM.Text = sDT
                    Case "chkDateInY"
                        GedList.chkDateInY.Text = sDT
                    Case "lblDateIn"
                        GedList.lblDateIn.Text = sDT
                    Case "grpAuswahl"
                        GedList.grpAuswahl.Text = sDT
                    Case "lblAuswOrt"
                        GedList.lblAuswOrt.Text = sDT
                    Case "lblAuswZusatz"
                        GedList.lblAuswZusatz.Text = sDT
                    Case "lblAuswSpec"
                        GedList.lblAuswSpec.Text = sDT
                    Case "grpVerknuepf"
                        GedList.grpVerknuepf.Text = sDT
                    Case "lblVerknOZ"
                        GedList.lblVerknOZ.Text = sDT
                    Case "lblVerknOZP"
                        GedList.lblVerknOZP.Text = sDT
                    Case "rdbOrtZus1"
                        GedList.rdbOrtZus1.Text = sDT
                        ' The same captions are shared by the rdbOrtZus and rdbOzPers radio-button
                        ' pairs.
                        GedList.rdbOzPers1.Text = sDT
                    Case "rdbOrtZus2"
                        GedList.rdbOrtZus2.Text = sDT
                        GedList.rdbOzPers2.Text = sDT
                    Case "lblVerknuepf"
                        GedList.lblVerknuepf.Text = sDT
                    Case "lblExplLoc"
                        GedList.lblExplLoc.Text = sDT
                    Case "lblExplLoc1"
                        GedList.lblExplLoc1.Text = sDT
                    Case "grpLocElement"
                        GedList.grpOrtFeld.Text = sDT
                    Case "lstBirtLoc"
                        GedList.chkOrtGeburt.Text = sDT
                    Case "lstChrLoc"
                        GedList.chkOrtTauf.Text = sDT
                    Case "lstMarrLoc"
                        GedList.chkOrtHeirat.Text = sDT
                    Case "lstDeatLoc"
                        GedList.chkOrtSterbe.Text = sDT
                    Case "lstBuriLoc"
                        GedList.chkOrtBestatt.Text = sDT
                    Case "lstEvenILoc"
                        GedList.chkOrtEvenI.Text = sDT
                    Case "lstEvenFLoc"
                        GedList.chkOrtEvenF.Text = sDT
                    Case "chkOrtResiI"
                        GedList.chkOrtResiI.Text = sDT
                    Case "chkOrtResiF"
                        GedList.chkOrtResiF.Text = sDT
                    Case "grpLocFilt"
                        GedList.grpOrtFilt.Text = sDT
                    Case "rdbLocExcl"
                        GedList.rdbOrtNamExc.Text = sDT
                    Case "rdbLocIncl"
                        GedList.rdbOrtNamInc.Text = sDT
                    Case "lblSrchTxt"
                        GedList.lblOrtFilt.Text = sDT
                        PaFrm.lblSt.Text = sDT
                        ' GedList.lblSt is also set by "lblSearchTxt" further down. Whichever of
                        ' the two keys comes later in the language file decides its final text.
                        GedList.lblSt.Text = sDT
                    Case "lblOptPlac"
                        GedList.lblOptPlac.Text = sDT
                    Case "grpAddSel"
                        GedList.grpAddSel.Text = sDT
                    Case "lblAddSel"
                        GedList.lblAddSel.Text = sDT
                    Case "lblSearchTxt"
                        GedList.lblSt.Text = sDT
                    Case "lblDfAdd"
                        GedList.lblDf.Text = sDT
                    Case "lblAddSpec"
                        GedList.lblAddSpec.Text = sDT
                    Case "grpUnehe"
                        GedList.grpUnehe.Text = sDT
                    Case "chkUnehe"
                        GedList.chkUnehe.Text = sDT
                    Case "chkUneheE"
                        GedList.chkUneheE.Text = sDT
                    Case "chkUneheM"
                        GedList.chkUneheM.Text = sDT
                    Case "chkUneheV"
                        GedList.chkUneheV.Text = sDT
                    Case "chkUneheBvM"
                        GedList.chkUneheBvM.Text = sDT
                    Case "chkUnehePnM"
                        GedList.chkUnehePnM.Text = sDT
                    Case "lblNoSoExpl"
                        GedList.lblNoSoExpl.Text = sDT
                    Case "chkNoteSel"
                        GedList.chkNoteSel.Text = sDT
                    Case "chkSourSel"
                        GedList.chkSourSel.Text = sDT
                    Case "grpOutRed"
                        GedList.grpOutRed.Text = sDT
                    Case "lblResn"
                        GedList.lblResn.Text = sDT
                    Case "chkResnConf"
                        GedList.chkResnConf.Text = sDT
                    Case "chkResnLock"
                        GedList.chkResnLock.Text = sDT
                    Case "chkResnPriv"
                        GedList.chkResnPriv.Text = sDT
                    Case "grpOut"
                        GedList.grpOut.Text = sDT
                    Case "chkOut"
                        GedList.chkOut.Text = sDT
                    Case "lblSrt"
                        GedList.lblSrt.Text = sDT
                    Case "arrSrtProb"
                        ' Base.String2Arr fills arrFrm from the text, and the sort combo's items
                        ' are then replaced by that list.
                        Base.String2Arr(sDT, arrFrm, True)
                        GedList.cmbSrt.Items.Clear()
                        ' AddRange adds the array's elements as items, so refilling arrFrm for a
                        ' later key does not change this combo.
                        GedList.cmbSrt.Items.AddRange(arrFrm)
                    Case "chkOutLen"
                        GedList.chkOutLen.Text = sDT
                    Case "chkDateListTxt"
                        GedList.chkDateListTxt.Text = sDT
                    Case "tabContList"
                        GedList.tabContList.Text = sDT
                    Case "tabListOut"
                        GedList.tabListOut.Text = sDT
                    Case "tabListOutOpt"
                        GedList.tabListOutOpt.Text = sDT
                    Case "tabListOutDef"
                        GedList.tabListOutDef.Text = sDT
                    Case "grpSelDat"
                        GedList.grpSelDat.Text = sDT
                    Case "lblSelCol"
                        GedList.lblSelCol.Text = sDT
                    Case "grpMoveLin"
                        GedList.grpMoveLin.Text = sDT
                    Case "lblMoveLin"
                        GedList.lblMoveLin.Text = sDT
                    Case "lblSelTB"
                        GedList.lblSelTB.Text = sDT
                    Case "lblSelStd"
                        GedList.lblSelStd.Text = sDT
                    Case "lblOutX"
                        GedList.lblOutX1.Text = sDT
                        GedList.lblOutX2.Text = sDT
                    Case "arrStdFeld"
                        Base.String2Arr(sDT, arrFrm, True)
                        ' bStdDfO receives the highest index of the standard-field list; for
                        ' example, a list of 12 entries gives 11.
                        bStdDfO = arrFrm.Length - 1
                        ' All ten standard-field combos get the same list, each cleared first so
                        ' that reloading does not duplicate entries.
                        GedList.cmbStd1.Items.Clear() : GedList.cmbStd1.Items.AddRange(arrFrm)
                        GedList.cmbStd2.Items.Clear() : GedList.cmbStd2.Items.AddRange(arrFrm)
                        GedList.cmbStd3.Items.Clear() : GedList.cmbStd3.Items.AddRange(arrFrm)
                        GedList.cmbStd4.Items.Clear() : GedList.cmbStd4.Items.AddRange(arrFrm)
                        GedList.cmbStd5.Items.Clear() : GedList.cmbStd5.Items.AddRange(arrFrm)
                        GedList.cmbStd6.Items.Clear() : GedList.cmbStd6.Items.AddRange(arrFrm)
                        GedList.cmbStd7.Items.Clear() : GedList.cmbStd7.Items.AddRange(arrFrm)
                        GedList.cmbStd8.Items.Clear() : GedList.cmbStd8.Items.AddRange(arrFrm)
                        GedList.cmbStd9.Items.Clear() : GedList.cmbStd9.Items.AddRange(arrFrm)
                        GedList.cmbStd10.Items.Clear() : GedList.cmbStd10.Items.AddRange(arrFrm)

                    Case "grpSrtIdx"
                        GedList.grpSrtIdx.Text = sDT
                    Case "chkNoSort"
                        GedList.chkNoSort.Text = sDT
                    Case "lblSrtIdx1"
                        GedList.lblSrtIdx1.Text = sDT
                    Case "lblSrtIdx2"
                        GedList.lblSrtIdx2.Text = sDT
                    Case "arrSrtData"
                        Base.String2Arr(sDT, arrFrm, True)
                        ' The four sort-key combos share one list.
                        GedList.cmbSrt1.Items.Clear() : GedList.cmbSrt1.Items.AddRange(arrFrm)
                        GedList.cmbSrt2.Items.Clear() : GedList.cmbSrt2.Items.AddRange(arrFrm)
                        GedList.cmbSrt3.Items.Clear() : GedList.cmbSrt3.Items.AddRange(arrFrm)
                        GedList.cmbSrt4.Items.Clear() : GedList.cmbSrt4.Items.AddRange(arrFrm)
                    Case "grpDatSrt"
                        GedList.grpDatSrt.Text = sDT
                    Case "rdbDatSrt1"
                        GedList.rdbDatSrt1.Text = sDT
                    Case "rdbDatSrt2"
                        GedList.rdbDatSrt2.Text = sDT
                    Case "grpSortFeld"
                        GedList.grpSortFeld.Text = sDT
                    Case "lblSortDate"
                        GedList.lblSortDate.Text = sDT
                    Case "lblSortSoFe"
                        GedList.lblSortSoFe.Text = sDT
                    Case "arrSortDate"
                        Base.String2Arr(sDT, arrFrm, True)
                        GedList.cmbSortDate.Items.Clear() : GedList.cmbSortDate.Items.AddRange(arrFrm)
                    Case "grpOutStdCol"
                        GedList.grpOutStdCol.Text = sDT
                    Case "lblColLnr"
                        GedList.lblColLnr.Text = sDT
                    Case "lblColNam"
                        GedList.lblColNam.Text = sDT
                    Case "lblColIdI"
                        GedList.lblColIdI.Text = sDT
                    Case "chkNameVN"
                        GedList.chkNameVN.Text = sDT
                    Case "grpEliSoZei"
                        GedList.grpEliSoZei.Text = sDT
                    Case "lblEliSoZeiNN"
                        GedList.lblEliSoZeiNN.Text = sDT
                    Case "lblEliSoZeiVN"
                        GedList.lblEliSoZeiVN.Text = sDT
                    Case "lblEliSoZeiZD"
                        ' The key ends in "ZD" but sets the "SF" label.
                        GedList.lblEliSoZeiSF.Text = sDT
                    Case "grpOutOpt"
                        GedList.grpOutOpt.Text = sDT
                    Case "lblNameTitl"
                        GedList.lblNameTitl.Text = sDT
                    Case "chkTaufeErs"
                        GedList.chkTaufeErs.Text = sDT
                    Case "chkAddId"
                        GedList.chkAddId.Text = sDT
                    Case "chkLinCo"
                        GedList.chkLinCo.Text = sDT
                    Case "chkSupEmptCol"
                        GedList.chkSupEmptCol.Text = sDT
                    Case "chkSupEmptLin"
                        GedList.chkSupEmptLin.Text = sDT
                    Case "chkWidth100"
                        GedList.chkWidth100.Text = sDT
                    Case "chkPrepDate"
                        GedList.chkPrepDate.Text = sDT
                    Case "chkPrepPlac"
                        GedList.chkPrepPlac.Text = sDT
                    Case "lblPrepPlac"
                        GedList.lblPrepPlac.Text = sDT
                    Case "chkCopyR"
                        GedList.chkCopyR.Text = sDT
                    Case "lblColLiRe"
                        GedList.lblColLiRe.Text = sDT
                    Case "rdbColLi"
                        GedList.rdbColLi.Text = sDT
                    Case "rdbColRe"
                        GedList.rdbColRe.Text = sDT
                    Case "lblOutRedPx"
                        GedList.lblOutRedPx.Text = sDT
                    Case "chkCsvList"
                        GedList.chkCsvList.Text = sDT
                    Case "lblCsvList"
                        GedList.lblCsvList.Text = sDT
                    Case "chkSetAus"
                        GedList.chkSetAus.Text = sDT
                    Case "grpOutFile"
                        GedList.grpOutFile.Text = sDT
                    Case "chkSpecBueOrt"
                        GedList.chkOrtBuerger.Text = sDT
                    Case "lblTitPerSel"
                        ' Sets the caption of the PaFrm window itself.
                        PaFrm.Text = sDT
                    Case "butNew"
                        PaFrm.cmdNeu.Text = sDT
                        ' One key labels three "new" buttons across the two forms.
                        GedList.cmdNeu.Text = sDT
                        GedList.cmdAddNeu.Text = sDT
                    Case "grpPerCmp"
                        PaFrm.grpVergleich.Text = sDT
                        GedList.grpVergleich.Text = sDT
                    Case "lblPerDat"
                        PaFrm.lblDf.Text = sDT
                    Case "lblPerCmp"
                        PaFrm.lblDv.Text = sDT
                        PaFrm.lblWv.Text = sDT
                        GedList.lblDv.Text = sDT
                        GedList.lblWv.Text = sDT
                    Case "lblPerFrom"
                        PaFrm.lblVd0.Text = sDT
                        PaFrm.lblVd1.Text = sDT
                        PaFrm.lblVd2.Text = sDT
                        GedList.lblVd0.Text = sDT
                        GedList.lblVd1.Text = sDT
                    Case "lblPerTo"
                        PaFrm.lblBd0.Text = sDT
                        PaFrm.lblBd1.Text = sDT
                        PaFrm.lblBd2.Text = sDT
                        GedList.lblBd0.Text = sDT
                        GedList.lblBd1.Text = sDT
                    Case "arrPerSelPar"
                        Base.String2Arr(sDT, arrFrm, True)
                        ' Clears and fills the five cmbDf combos on PaFrm with the first part of
                        ' their list.
                        PaFrm.cmbDf0.Items.Clear() : PaFrm.cmbDf0.Items.AddRange(arrFrm)
                        PaFrm.cmbDf1.Items.Clear() : PaFrm.cmbDf1.Items.AddRange(arrFrm)
                        PaFrm.cmbDf2.Items.Clear() : PaFrm.cmbDf2.Items.AddRange(arrFrm)
                        PaFrm.cmbDf3.Items.Clear() : PaFrm.cmbDf3.Items.AddRange(arrFrm)
                        PaFrm.cmbDf4.Items.Clear() : PaFrm.cmbDf4.Items.AddRange(arrFrm)
                    Case "arrPerSelDat"
                        Base.String2Arr(sDT, arrFrm, True)
                        ' These items are appended without Clear, to the first three combos only.
                        ' This depends on "arrPerSelPar" appearing earlier in the file; otherwise
                        ' these items end up before them, and a repeat of this key adds
                        ' duplicates.
                        PaFrm.cmbDf0.Items.AddRange(arrFrm)
                        PaFrm.cmbDf1.Items.AddRange(arrFrm)
                        PaFrm.cmbDf2.Items.AddRange(arrFrm)
                    Case "grpPerLog"
                        PaFrm.grpLogik.Text = sDT
                        GedList.grpLogik.Text = sDT
                    Case "lblPerVal1"
                        PaFrm.lblW1.Text = sDT
                        GedList.lblW1.Text = sDT
                    Case "lblPerVal2"
                        PaFrm.lblW2.Text = sDT
                        GedList.lblW2.Text = sDT
                    Case "arrPerAndOr"
                        Base.String2Arr(sDT, arrFrm, True)
                        ' The same and/or choices go into four combos on PaFrm and three on
                        ' GedList.
                        PaFrm.cmbWv0.Items.Clear() : PaFrm.cmbWv0.Items.AddRange(arrFrm)
                        PaFrm.cmbWv1.Items.Clear() : PaFrm.cmbWv1.Items.AddRange(arrFrm)
                        PaFrm.cmbWv2.Items.Clear() : PaFrm.cmbWv2.Items.AddRange(arrFrm)
                        PaFrm.cmbWv3.Items.Clear() : PaFrm.cmbWv3.Items.AddRange(arrFrm)
                        GedList.cmbWv0.Items.Clear() : GedList.cmbWv0.Items.AddRange(arrFrm)
                        GedList.cmbWv1.Items.Clear() : GedList.cmbWv1.Items.AddRange(arrFrm)
                        GedList.cmbWv2.Items.Clear() : GedList.cmbWv2.Items.AddRange(arrFrm)

                    Case "grpPerHint"
                        PaFrm.grpHinweis.Text = sDT
                    Case "lblPerHi1"
                        PaFrm.lblInfo0.Text = sDT
                    Case "butPerChk"
                        PaFrm.cmdPrüf.Text = sDT
                        GedList.cmdPrüf.Text = sDT

                    Case "lblDateForm"
                        ' The date-format hint is shown next to three date fields on PaFrm and two
                        ' on GedList.
                        PaFrm.lblDate0.Text = sDT : PaFrm.lblDate1.Text = sDT : PaFrm.lblDate2.Text = sDT
                        GedList.lblDate0.Text = sDT : GedList.lblDate1.Text = sDT
                    Case "lblOaRmk1"
                        PaFrm.lblOaRmk1.Text = sDT
                    Case "lblOaRmk2"
                        PaFrm.lblOaRmk2.Text = sDT
                    Case "lblAddSpecX"
                        GedList.lblAddSpec2.Text = sDT : GedList.lblAddSpec3.Text = sDT
                    Case "lblAddSelX"
                        GedList.lblAddSel2.Text = sDT : GedList.lblAddSel4.Text = sDT
                    Case "lblLocX"
                        GedList.lblLoc3.Text = sDT : GedList.lblLoc4.Text = sDT
                    Case "lblPersAuswahlX"
                        GedList.lblPaRmk2.Text = sDT : GedList.lblPaRmk3.Text = sDT : GedList.lblPaRmk4.Text = sDT
                    Case Else
                        ' An unknown name is reported only when boDevEnv is true. Otherwise the
                        ' line is silently ignored, so a misspelt key in the language file just
                        ' leaves that control's caption unchanged.
                        If boDevEnv Then
                            MessageBox.Show("Forms-Wert / Value """ & sDN & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If

                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles one "name=text" line from [FormToolTipL]. It uses the same split and the same
    ''' empty-line and unknown-name handling as LngFrmTextBuild, but assigns tooltips instead of
    ''' captions.
    ''' </summary>
    Private Sub LngToolTipBuild(ByVal s As String)
        Dim sDN As String = "", sDT As String = ""
        ' Catches lines emptied by "%//" comment removal in GetLngData.
        If s.Length > 0 Then
            Base.SplitNameText(sDN, sDT, s, "="c)
            If sDN <> "" Then
                Select Case sDN
                    Case "stbMain"
                        ' This item gets its tooltip through its own ToolTipText property rather
                        ' than through a ToolTip component.
                        GedList.tssLabel.ToolTipText = sDT
                    Case "butInitGlsd"
                        ' Each control is registered with either ToolTip1 or ToolTip2 as fixed in
                        ' its case. Moving a control to the other component means editing that
                        ' case.
                        GedList.ToolTip1.SetToolTip(GedList.cmdInitGlsd, sDT)
                    Case "cmdHelp"
                        GedList.ToolTip1.SetToolTip(GedList.cmdHilfe, sDT)
                    Case "cmdHome"
                        GedList.ToolTip1.SetToolTip(GedList.cmdHome, sDT)
                    Case "butList"
                        GedList.ToolTip1.SetToolTip(GedList.cmdEditList, sDT)
                    Case "butClose"
                        ' GedList.cmdSchliessen is also set by "butOpt1Close" below, so the later
                        ' of the two keys in the file wins for that button.
                        GedList.ToolTip1.SetToolTip(GedList.cmdSchliessen, sDT)
                    Case "butGedLoad"
                        GedList.ToolTip1.SetToolTip(GedList.cmdGedLade, sDT)
                    Case "cmdGxpdReload"
                        GedList.ToolTip1.SetToolTip(GedList.cmdGxpdReload, sDT)
                    Case "cmdGxpdEdit"
                        GedList.ToolTip1.SetToolTip(GedList.cmdGxpdEdit, sDT)
                    Case "cmdEditDef"
                        GedList.ToolTip1.SetToolTip(GedList.cmdEditDef, sDT)
                    Case "cmdDelDef"
                        GedList.ToolTip1.SetToolTip(GedList.cmdDelDef, sDT)
                    Case "butGxpdLoad"
                        GedList.ToolTip1.SetToolTip(GedList.cmdGxpdLade, sDT)
                    Case "txtGxpd"
                        GedList.ToolTip2.SetToolTip(GedList.txtGxpdDatei, sDT)
                    Case "butSelect"
                        GedList.ToolTip1.SetToolTip(GedList.cmdStart, sDT)
                    Case "butGlsdLoad"
                        GedList.ToolTip1.SetToolTip(GedList.cmdGlsdLade, sDT)
                    Case "butGlsdSave"
                        GedList.ToolTip1.SetToolTip(GedList.cmdGlsdSpeicher, sDT)
                    Case "txtGlsd"
                        GedList.ToolTip1.SetToolTip(GedList.cmbGlsdDatei, sDT)
                    Case "cmdEditHead"
                        GedList.ToolTip1.SetToolTip(GedList.cmdEditHead, sDT)
                    Case "butGedEdit"
                        GedList.ToolTip1.SetToolTip(GedList.cmdEditGed, sDT)
                    Case "butOptOff"
                        GedList.ToolTip1.SetToolTip(GedList.cmdOptOff, sDT)
                    Case "chkPartner"
                        GedList.ToolTip1.SetToolTip(GedList.chkPartner, sDT)
                    Case "chkChild"
                        GedList.ToolTip1.SetToolTip(GedList.chkChild, sDT)
                    Case "chkParent"
                        GedList.ToolTip1.SetToolTip(GedList.chkParent, sDT)
                    Case "chkAsso"
                        GedList.ToolTip2.SetToolTip(GedList.chkAsso, sDT)
                    Case "chkAnce"
                        GedList.ToolTip1.SetToolTip(GedList.chkVorF, sDT)
                    Case "chkDesce"
                        GedList.ToolTip1.SetToolTip(GedList.chkNachK, sDT)
                    Case "lblEltern"
                        GedList.ToolTip2.SetToolTip(GedList.lblEltern, sDT)
                    Case "lblNebEltern"
                        GedList.ToolTip2.SetToolTip(GedList.lblNebEltern, sDT)
                    Case "lblGenerat"
                        GedList.ToolTip2.SetToolTip(GedList.lblGeneratVorF, sDT)
                        GedList.ToolTip2.SetToolTip(GedList.lblGeneratNachK, sDT)
                    Case "grpAnceDesc"
                        GedList.ToolTip2.SetToolTip(GedList.grpAnceDesc, sDT)
                    Case "grpOptSel"
                        GedList.ToolTip2.SetToolTip(GedList.grpOptSel, sDT)
                    Case "grpLocElement"
                        GedList.ToolTip1.SetToolTip(GedList.grpOrtFeld, sDT)
                    Case "cmdEinAus"
                        GedList.ToolTip1.SetToolTip(GedList.cmdOrtNameEinAus, sDT)
                    Case "lstEvenLoc"
                        ' One tooltip covers both event-location check boxes; "chkOrtResi" below
                        ' does the same for the residence pair.
                        GedList.ToolTip1.SetToolTip(GedList.chkOrtEvenI, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.chkOrtEvenF, sDT)
                    Case "chkOrtResi"
                        GedList.ToolTip1.SetToolTip(GedList.chkOrtResiI, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.chkOrtResiF, sDT)
                    Case "grpVerknuepf"
                        GedList.ToolTip1.SetToolTip(GedList.grpVerknuepf, sDT)
                    Case "rdbOrtZus1"
                        GedList.ToolTip1.SetToolTip(GedList.rdbOrtZus1, sDT)
                    Case "rdbOrtZus2"
                        GedList.ToolTip1.SetToolTip(GedList.rdbOrtZus2, sDT)
                    Case "grpLocFilt"
                        GedList.ToolTip1.SetToolTip(GedList.grpOrtFilt, sDT)
                    Case "rdbLocIncl"
                        GedList.ToolTip1.SetToolTip(GedList.rdbOrtNamInc, sDT)
                    Case "rdbLocExcl"
                        GedList.ToolTip1.SetToolTip(GedList.rdbOrtNamExc, sDT)
                    Case "lblLocFilter"
                        ' Despite the label-style key, this tooltip goes to the location filter
                        ' text box and the four txtDf boxes.
                        GedList.ToolTip1.SetToolTip(GedList.txtOrtFilt, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.txtDf0, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.txtDf1, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.txtDf2, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.txtDf3, sDT)
                    Case "lblOptPlac"
                        GedList.ToolTip1.SetToolTip(GedList.lblOptPlac, sDT)
                    Case "butOpt1Close"
                        GedList.ToolTip1.SetToolTip(GedList.cmdSchliessen, sDT)
                        PaFrm.ToolTip1.SetToolTip(PaFrm.cmdSchliessen, sDT)
                    Case "grpNoSo"
                        GedList.ToolTip2.SetToolTip(GedList.grpNoSo, sDT)
                    Case "grpOutRed"
                        GedList.ToolTip2.SetToolTip(GedList.grpOutRed, sDT)
                    Case "lblResn"
                        GedList.ToolTip2.SetToolTip(GedList.lblResn, sDT)
                    Case "chkResnPriv"
                        GedList.ToolTip1.SetToolTip(GedList.chkResnPriv, sDT)
                    Case "chkResnNote"
                        GedList.ToolTip1.SetToolTip(GedList.chkResnNote, sDT)
                    Case "chkOut"
                        GedList.ToolTip2.SetToolTip(GedList.chkOut, sDT)
                    Case "chkDateListTxt"
                        GedList.ToolTip2.SetToolTip(GedList.chkDateListTxt, sDT)
                    Case "chkOutLen"
                        GedList.ToolTip1.SetToolTip(GedList.chkOutLen, sDT)
                    Case "cmdExplSel"
                        GedList.ToolTip1.SetToolTip(GedList.cmdExplSel, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdExplAdd, sDT)
                    Case "cmdLoeSelAll"
                        GedList.ToolTip1.SetToolTip(GedList.cmdLoeSelAll, sDT)
                    Case "cmdSelX"
                        ' Twelve buttons share one tooltip: eight cmdSel buttons and four cmdAdd
                        ' buttons.
                        GedList.ToolTip1.SetToolTip(GedList.cmdSel1, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdSel2, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdSel3, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdSel4, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdSel5, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdSel6, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdSel7, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdSel8, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdAdd1, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdAdd2, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdAdd3, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdAdd4, sDT)
                    Case "cmdSortColUp"
                        GedList.ToolTip1.SetToolTip(GedList.cmdSortColUp, sDT)
                    Case "cmdSortColDwn"
                        GedList.ToolTip1.SetToolTip(GedList.cmdSortColDwn, sDT)
                    Case "lblSelT1"
                        GedList.ToolTip2.SetToolTip(GedList.lblSelT1, sDT)
                        GedList.ToolTip2.SetToolTip(GedList.lblAddT1, sDT)
                    Case "lblSelT2"
                        GedList.ToolTip2.SetToolTip(GedList.lblSelT2, sDT)
                        GedList.ToolTip2.SetToolTip(GedList.lblAddT2, sDT)
                    Case "lblSelT3"
                        GedList.ToolTip2.SetToolTip(GedList.lblSelT3, sDT)
                        GedList.ToolTip2.SetToolTip(GedList.lblAddT3, sDT)
                    Case "lblSelTT"
                        GedList.ToolTip2.SetToolTip(GedList.lblSelTT, sDT)
                        GedList.ToolTip2.SetToolTip(GedList.lblAddTT, sDT)
                    Case "lblSelTB"
                        GedList.ToolTip2.SetToolTip(GedList.lblSelTB, sDT)
                    Case "chkCsvList"
                        GedList.ToolTip2.SetToolTip(GedList.chkCsvList, sDT)
                    Case "txtCsvList"
                        GedList.ToolTip2.SetToolTip(GedList.txtCsvList, sDT)
                    Case "txtNameTitl"
                        GedList.ToolTip2.SetToolTip(GedList.txtNameTitl, sDT)
                    Case "chkAddId"
                        GedList.ToolTip2.SetToolTip(GedList.chkAddId, sDT)
                    Case "chkWidth100"
                        GedList.ToolTip2.SetToolTip(GedList.chkWidth100, sDT)
                    Case "chkPrepDate"
                        GedList.ToolTip2.SetToolTip(GedList.chkPrepDate, sDT)
                    Case "chkPrepPlac"
                        GedList.ToolTip2.SetToolTip(GedList.chkPrepPlac, sDT)
                    Case "chkCopyR"
                        GedList.ToolTip2.SetToolTip(GedList.chkCopyR, sDT)
                    Case "lblOutRedPx"
                        GedList.ToolTip2.SetToolTip(GedList.lblOutRedPx, sDT)
                    Case "grpPerCmp"
                        PaFrm.ToolTip1.SetToolTip(PaFrm.grpVergleich, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.grpVergleich, sDT)
                    Case "lblPerDate"
                        PaFrm.ToolTip1.SetToolTip(PaFrm.lblVd0, sDT)
                        PaFrm.ToolTip1.SetToolTip(PaFrm.lblVd1, sDT)
                        PaFrm.ToolTip1.SetToolTip(PaFrm.lblVd2, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.lblVd0, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.lblVd1, sDT)
                    Case "lblPerSrchTxt"
                        PaFrm.ToolTip1.SetToolTip(PaFrm.lblSt, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.lblSt, sDT)
                    Case "butPerClrForm"
                        ' Both clear buttons on PaFrm share this tooltip.
                        PaFrm.ToolTip1.SetToolTip(PaFrm.cmdLoe0, sDT)
                        PaFrm.ToolTip1.SetToolTip(PaFrm.cmdLoeB0, sDT)
                    Case "grpPerLog"
                        PaFrm.ToolTip1.SetToolTip(PaFrm.grpLogik, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.grpLogik, sDT)
                    Case "butClear"
                        PaFrm.ToolTip1.SetToolTip(PaFrm.cmdNeu, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdAddNeu, sDT)
                    Case "butPerChk"
                        PaFrm.ToolTip1.SetToolTip(PaFrm.cmdPrüf, sDT)
                        GedList.ToolTip1.SetToolTip(GedList.cmdPrüf, sDT)
                    Case Else
                        ' As with form texts, unknown tooltip names are reported only when
                        ' boDevEnv is true.
                        If boDevEnv Then
                            MessageBox.Show("ToolTip-Wert / Value """ & sDN & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                End Select
            End If
        End If
    End Sub
End Class
