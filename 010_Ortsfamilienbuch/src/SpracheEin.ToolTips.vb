' Maps one key=text entry from a language file onto the tooltip of the matching control, either on
' OFB or on one of the objects it exposes (DfOpt, OaFrm, PsFrm, PaFrm, PfFrm, NaFrm, PhFrm, FoFrm,
' PrFrm, SetFrm, IdxFrm, StFrm, UtFrm). LngToolTipBuild splits its argument with SplitNameText at
' '='. It uses the left part as the lookup key in one large Select Case and hands the right part
' to SetToolTip on the ToolTip component named in that branch. The only state it changes is in the
' user interface: each call replaces the text held for the controls it targets, so if the same key
' or the same target arrives twice, the text applied last stays. A key with no matching branch
' reaches Case Else, which warns only when OFB.boProjAppDir is set.
Option Strict On
Option Explicit On

Imports System.IO
Imports OFB.Base
Partial Public Class SpracheEin
    ''' <summary>
    ''' Applies a single language entry s of the form key=text. Nothing happens for an empty s or
    ''' when the split yields an empty key. A recognised key sets c as the tooltip text of one or
    ''' more controls, and an unrecognised key falls through to Case Else. Example: if s is
    ''' "butFileData=Choose data file" and SplitNameText puts "butFileData" in b and "Choose data
    ''' file" in c, the matching branch calls OFB.ToolTip1.SetToolTip(OFB.cmdDataDatei, "Choose data
    ''' file").
    ''' </summary>
    Private Sub LngToolTipBuild(ByVal s As String)
        ' b receives the key and c the tooltip text from SplitNameText. Starting both as empty
        ' strings gives the b <> "" check below a known value before the split runs.
        Dim b As String = ""
        Dim c As String = ""

        ' Guards the split so that an empty entry does nothing. s must not be Nothing, because
        ' reading Length on Nothing throws a NullReferenceException before any guard can apply.
        If s.Length > 0 Then
            ' The character literal '='c is the separator. Afterwards b is the key matched by the
            ' Select Case and c is the text passed unchanged to every target of that key, so
            ' whatever characters c holds appear verbatim in the tooltip.
            SplitNameText(b, c, s, "="c)
            ' An entry whose key part is empty is skipped silently, so it never reaches Case Else
            ' and never raises the warning dialog.
            If b <> "" Then
            ' Each Case string is a key as written in the language files, not necessarily a
            ' control name; many keys differ from the control they target. Renaming a key here
            ' needs the same rename in every language file, or that entry ends up in Case Else.
            ' Renaming a designer control needs the matching target changed here, because the
            ' member references below must resolve.
            Select Case b
                ' tssLabel is set through its own ToolTipText property instead of through a
                ' ToolTip component; this is the one branch of the method that does not call
                ' SetToolTip.
                Case "stbMain" : OFB.tssLabel.ToolTipText = c
                ' Keys for OFB's own controls go mostly through ToolTip1, with ToolTip2 and
                ' ToolTip3 holding the rest. Which component a control uses is fixed per branch
                ' here, so a new key should name the component that holds the text for that
                ' control.
                Case "grpFileData" : OFB.ToolTip1.SetToolTip(OFB.grpDataDatei, c)
                Case "butFileData" : OFB.ToolTip1.SetToolTip(OFB.cmdDataDatei, c)
                Case "butFileProf" : OFB.ToolTip1.SetToolTip(OFB.cmdGedProDatei, c)
                Case "butEditGed" : OFB.ToolTip1.SetToolTip(OFB.cmdEditGed, c)
                Case "butEditOgp" : OFB.ToolTip1.SetToolTip(OFB.cmdEditOgp, c)
                Case "butEditLog" : OFB.ToolTip1.SetToolTip(OFB.cmdEditLog, c)
                Case "cmdEditHead" : OFB.ToolTip1.SetToolTip(OFB.cmdEditHead, c)
                Case "cmdColFontLade" : OFB.ToolTip1.SetToolTip(OFB.cmdColFontLade, c)
                ' Here the key names and targets diverge: "lblDirOut" puts its text on lblAusVerz
                ' and "lblSubDirOut" on the check box chkSubDirAus, not on controls of the same
                ' name.
                Case "lblDirOut" : OFB.ToolTip1.SetToolTip(OFB.lblAusVerz, c)
                Case "lblSubDirOut" : OFB.ToolTip1.SetToolTip(OFB.chkSubDirAus, c)
                ' The four EdInSd-related keys each have a branch of their own, and all of them
                ' register their text with ToolTip2 rather than ToolTip1.
                Case "chkEdInSd" : OFB.ToolTip2.SetToolTip(OFB.chkEdInSd, c)
                Case "rdbSdEd" : OFB.ToolTip2.SetToolTip(OFB.rdbSdEd, c)
                Case "rdbEdInSd" : OFB.ToolTip2.SetToolTip(OFB.rdbEdInSd, c)
                Case "lblEdInSd" : OFB.ToolTip2.SetToolTip(OFB.lblEdInSd, c)
                Case "butDirOut" : OFB.ToolTip1.SetToolTip(OFB.cmdAusgabeVerz, c)
                Case "butFileOutDel" : OFB.ToolTip1.SetToolTip(OFB.cmdAusVerzDel, c)
                Case "butFileOutDelMed" : OFB.ToolTip1.SetToolTip(OFB.cmdAusVerzDelMed, c)
                Case "cmdUsb" : OFB.ToolTip3.SetToolTip(OFB.cmdUsb, c)
                Case "lblColFont" : OFB.ToolTip2.SetToolTip(OFB.lblColFont, c)
                Case "butColNew" : OFB.ToolTip1.SetToolTip(OFB.cmdColFontNeu, c)
                Case "butEditOcf" : OFB.ToolTip1.SetToolTip(OFB.cmdEditOcf, c)
                ' A label-style key targets the combo box cmbFormDatum, so the text is attached to
                ' the selector itself; lblNameForm, lblNameBold and lblNameIta below follow the
                ' same pattern with cmbFormName, cmbFettName and cmbItaName.
                Case "lblDateForm" : OFB.ToolTip3.SetToolTip(OFB.cmbFormDatum, c)
                Case "lblDelimForm" : OFB.ToolTip1.SetToolTip(OFB.cmbFormDelim, c)
                Case "chkDelLead0" : OFB.ToolTip1.SetToolTip(OFB.chkDelLead0, c)
                Case "lblNameForm" : OFB.ToolTip2.SetToolTip(OFB.cmbFormName, c)
                Case "chkNamFrmOth" : OFB.ToolTip2.SetToolTip(OFB.chkNamFrmOth, c)
                Case "lblNameBold" : OFB.ToolTip1.SetToolTip(OFB.cmbFettName, c)
                Case "lblNameIta" : OFB.ToolTip1.SetToolTip(OFB.cmbItaName, c)
                Case "lblNameCapi" : OFB.ToolTip1.SetToolTip(OFB.lblNameCapi, c)
                Case "nudNameFont" : OFB.ToolTip1.SetToolTip(OFB.nudNameFont, c)
                ' From here the targets move to OFB.DfOpt, and each of these branches pairs a
                ' DfOpt control with one of DfOpt's own ToolTip components. Keys for DfOpt and for
                ' OFB are interleaved throughout the Select Case, so where a branch sits says
                ' nothing about the form it addresses.
                Case "chkNoteIta" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNoteIta, c)
                Case "chkSourIta" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkSourIta, c)
                Case "lblRestZei" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.lblRestZei, c)
                Case "chkNtxtRestZei" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNtxtRestZei, c)
                Case "chkQdesRestZei" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkQdesRestZei, c)
                Case "chkQtxtRestZei" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkQtxtRestZei, c)
                Case "grpSonstOptAltName" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.grpSonstOptAltName, c)
                Case "chkDelI" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chkDelI, c)
                Case "chkDelFamId" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chkDelFamId, c)
                Case "grpSonstOptExid" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.grpSonstOptExid, c)
                Case "rdbExidText" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.rdbExidText, c)
                Case "rdbExidLink" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.rdbExidLink, c)
                Case "chkExidLink" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chkExidLink, c)
                Case "chkAgeYonly" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chkAgeYonly, c)
                Case "chkOccuIn" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chkOccuIn, c)
                Case "chk1TagsIn" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chk1TagsIn, c)
                Case "txt1TagsIn" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.txt1TagsIn, c)
                ' In the multi-line Case form, every statement up to the next Case belongs to this
                ' key.
                Case "cmbChilSequNr"
                    OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.cmbChilSequNr, c)
                ' This key also sets the same text on txtRepAmp, so the two text boxes always show
                ' identical tooltips. txtRepAmp is not targeted by any other branch, so a language
                ' file has no separate key for it.
                Case "txtChilSequCh"
                    OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.txtChilSequCh, c)
                    OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.txtRepAmp, c)
                ' The child-numbering check boxes and lblFontChi return to ToolTip1, while the
                ' neighbouring child-sequence controls above use ToolTip2.
                Case "chkDelChilInd" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkDelChilInd, c)
                Case "chkRedChilNr" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkRedChilNr, c)
                Case "lblFontChi" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.lblFontChi, c)
                Case "grpSonstOptRuf" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.grpSonstOptRuf, c)
                Case "chkRufSep" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkRufSep, c)
                Case "chkRufNam" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkRufNam, c)
                Case "cmbRufNam" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmbRufNam, c)
                ' Keys from here target OFB's own controls again. Note "lstLocLst", which attaches
                ' to lblOrtLst, and "cmdColsWi", which attaches to cmdVzSpalt.
                Case "lblCols" : OFB.ToolTip1.SetToolTip(OFB.lblCols, c)
                Case "lblWidth" : OFB.ToolTip1.SetToolTip(OFB.lblWidth, c)
                Case "lstLocLst" : OFB.ToolTip1.SetToolTip(OFB.lblOrtLst, c)
                Case "lblWidthTxt" : OFB.ToolTip1.SetToolTip(OFB.lblWidthTxt, c)
                Case "lblWidthLnk" : OFB.ToolTip1.SetToolTip(OFB.lblWidthLnk, c)
                Case "cmdColsWi" : OFB.ToolTip1.SetToolTip(OFB.cmdVzSpalt, c)
                ' Despite their prefix, these two lst… keys attach to the check boxes
                ' chkDokNachNam and chkDokNachNamPhon.
                Case "lstLastNamStd" : OFB.ToolTip1.SetToolTip(OFB.chkDokNachNam, c)
                Case "lstLastNamPhon" : OFB.ToolTip1.SetToolTip(OFB.chkDokNachNamPhon, c)
                Case "chkDokArbOrt" : OFB.ToolTip1.SetToolTip(OFB.chkDokArbOrt, c)
                Case "chkDokLoc" : OFB.ToolTip1.SetToolTip(OFB.chkDokLoc, c)
                ' chkDokFuNo and chkDokFuNoEd are registered with ToolTip3, unlike the other
                ' chkDok… targets just above, which use ToolTip1.
                Case "chkDokFuNo" : OFB.ToolTip3.SetToolTip(OFB.chkDokFuNo, c)
                Case "chkDokFuNoEd" : OFB.ToolTip3.SetToolTip(OFB.chkDokFuNoEd, c)
                Case "cmbFontHoch" : OFB.ToolTip1.SetToolTip(OFB.cmbFontHoch, c)
                Case "lblNRSLtr" : OFB.ToolTip2.SetToolTip(OFB.lblNRSLren, c)
                Case "lblNRSLsup" : OFB.ToolTip2.SetToolTip(OFB.lblNRSLsup, c)
                Case "lblNRSLren" : OFB.ToolTip2.SetToolTip(OFB.lblNRSLren, c)
                Case "lblNRSLpre" : OFB.ToolTip2.SetToolTip(OFB.lblNRSLpre, c)
                Case "cmbPhonNN" : OFB.ToolTip2.SetToolTip(OFB.cmbPhonNN, c)
                ' The key "cmdPhonDef" targets cmdPhonNNDef, so the key and the control name
                ' differ here.
                Case "cmdPhonDef" : OFB.ToolTip2.SetToolTip(OFB.cmdPhonNNDef, c)
                Case "chkPhonNNList" : OFB.ToolTip1.SetToolTip(OFB.chkPhonNNList, c)
                Case "cmdEditPhList" : OFB.ToolTip1.SetToolTip(OFB.cmdEditPhList, c)
                ' The chkAnce… keys put their text on the chkAhn… check boxes, so searching the
                ' designer for the key name will not find the control.
                Case "chkAnceLoc" : OFB.ToolTip1.SetToolTip(OFB.chkAhnOrt, c)
                Case "chkAnceNbr" : OFB.ToolTip1.SetToolTip(OFB.chkAhnNr, c)
                Case "chkAhnId" : OFB.ToolTip1.SetToolTip(OFB.chkAhnId, c)
                Case "chkAncePart" : OFB.ToolTip1.SetToolTip(OFB.chkAhnPart, c)
                Case "chkPerNam" : OFB.ToolTip1.SetToolTip(OFB.chkPerNam, c)
                Case "chkOrtPart" : OFB.ToolTip1.SetToolTip(OFB.chkOrtPart, c)
                Case "chkAktDate" : OFB.ToolTip1.SetToolTip(OFB.chkAktDate, c)
                Case "chkDatNam" : OFB.ToolTip1.SetToolTip(OFB.chkDatNam, c)
                ' One key, two labels: lblJaTaPlac and lblOrtPlac always share the text.
                Case "lblOrtPlac"
                    OFB.ToolTip1.SetToolTip(OFB.lblJaTaPlac, c)
                    OFB.ToolTip1.SetToolTip(OFB.lblOrtPlac, c)
                Case "chkJaTaForm" : OFB.ToolTip1.SetToolTip(OFB.chkJaTaForm, c)
                ' These exclusion and bracket-elimination targets use ToolTip2, while the
                ' separator and multiple-entry text boxes further down switch between ToolTip1 and
                ' ToolTip2 per control.
                Case "grpVzlExclOrt" : OFB.ToolTip2.SetToolTip(OFB.grpVzlExclOrt, c)
                Case "txtVzlExclOrt" : OFB.ToolTip2.SetToolTip(OFB.txtVzlExclOrt, c)
                Case "chkEliTxtKlamPO" : OFB.ToolTip2.SetToolTip(OFB.chkEliTxtKlamPO, c)
                Case "chkEliTxtKlamCD" : OFB.ToolTip2.SetToolTip(OFB.chkEliTxtKlamCD, c)
                Case "grpVzSepName" : OFB.ToolTip2.SetToolTip(OFB.grpVzSepName, c)
                Case "txtSepVn" : OFB.ToolTip1.SetToolTip(OFB.txtSepVn, c)
                Case "txtSepNn" : OFB.ToolTip1.SetToolTip(OFB.txtSepNn, c)
                Case "grpVzTzMult" : OFB.ToolTip2.SetToolTip(OFB.grpVzTzMult, c)
                Case "txtVzTzOrt" : OFB.ToolTip1.SetToolTip(OFB.txtVzTzOrt, c)
                Case "txtVzTzOcc" : OFB.ToolTip1.SetToolTip(OFB.txtVzTzOcc, c)
                Case "txtNachName" : OFB.ToolTip1.SetToolTip(OFB.txtNachName, c)
                Case "chkVzPart" : OFB.ToolTip1.SetToolTip(OFB.chkVzPart, c)
                Case "pnlVzSortN" : OFB.ToolTip1.SetToolTip(OFB.pnlVzSortN, c)
                ' "chkNamComp" writes to chkNamKomp, another key that differs from its control
                ' name.
                Case "chkNamComp" : OFB.ToolTip1.SetToolTip(OFB.chkNamKomp, c)
                Case "chkVlSplit" : OFB.ToolTip2.SetToolTip(OFB.chkVlSplit, c)
                Case "chkVlNameDelLz" : OFB.ToolTip2.SetToolTip(OFB.chkVlNameDelLz, c)
                Case "lblVlFont1" : OFB.ToolTip2.SetToolTip(OFB.lblVlFont1, c)
                ' The lookup, spec and detail check boxes in this stretch go through ToolTip3,
                ' while their neighbouring labels lblVlDeta through lblVlLut use ToolTip2.
                Case "lblVlLutW" : OFB.ToolTip3.SetToolTip(OFB.lblVlLutW, c)
                Case "lblVlSpec" : OFB.ToolTip3.SetToolTip(OFB.lblVlSpec, c)
                ' "chkNnSpec" and "chkPerSpec" target chkNnKurz and chkPerKurz, so the key suffix
                ' differs from the control suffix.
                Case "chkNnSpec" : OFB.ToolTip3.SetToolTip(OFB.chkNnKurz, c)
                Case "chkPerDeta" : OFB.ToolTip3.SetToolTip(OFB.chkPerDeta, c)
                Case "chkPerSpec" : OFB.ToolTip3.SetToolTip(OFB.chkPerKurz, c)
                Case "lblVlDeta" : OFB.ToolTip2.SetToolTip(OFB.lblVlDeta, c)
                Case "lblVlKomf" : OFB.ToolTip2.SetToolTip(OFB.lblVlKomf, c)
                Case "lblVlHori" : OFB.ToolTip2.SetToolTip(OFB.lblVlHori, c)
                Case "lblVlLut" : OFB.ToolTip2.SetToolTip(OFB.lblVlLut, c)
                Case "chkSortVert2Deta" : OFB.ToolTip3.SetToolTip(OFB.chkSortVert2Deta, c)
                Case "chkModDetaPrt" : OFB.ToolTip3.SetToolTip(OFB.chkModDetaPrt, c)
                Case "lblModColNnam" : OFB.ToolTip3.SetToolTip(OFB.lblModColNnam, c)
                Case "lblModColTxtLnk" : OFB.ToolTip3.SetToolTip(OFB.lblModColTxtLnk, c)
                Case "chkLinCoV" : OFB.ToolTip3.SetToolTip(OFB.chkLinCoV, c)
                ' A control named cmdExplHofname exists on both OFB and DfOpt. Each is registered
                ' with its own object's ToolTip3, and both receive the same text from this key.
                Case "cmdExplHofname"
                    OFB.ToolTip3.SetToolTip(OFB.cmdExplHofname, c)
                    OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.cmdExplHofname, c)
                Case "cmdExplSurnPhon" : OFB.ToolTip3.SetToolTip(OFB.cmdExplSurnPhon, c)
                Case "butLstDel" : OFB.ToolTip1.SetToolTip(OFB.cmdVzFilesDel, c)
                Case "butLstOnOff" : OFB.ToolTip1.SetToolTip(OFB.cmdListenEinAus, c)
                ' The chkEliSpCha and lblEliSpChaSn keys point to the chkEliSoZei and
                ' lblEliSoZeiNN controls, each with a different ToolTip component.
                Case "chkEliSpCha" : OFB.ToolTip2.SetToolTip(OFB.chkEliSoZei, c)
                Case "lblEliSpChaSn" : OFB.ToolTip1.SetToolTip(OFB.lblEliSoZeiNN, c)
                Case "rdbEliRead" : OFB.ToolTip2.SetToolTip(OFB.rdbEliRead, c)
                Case "rdbEliSort" : OFB.ToolTip2.SetToolTip(OFB.rdbEliSort, c)
                Case "chkRemNNlsl" : OFB.ToolTip2.SetToolTip(OFB.chkRemNNlsl, c)
                Case "chkDiaDef" : OFB.ToolTip2.SetToolTip(OFB.chkDiaDef, c)
                Case "chkUnknParShip" : OFB.ToolTip2.SetToolTip(OFB.chkUnknParShip, c)
                Case "txtUnknParShip" : OFB.ToolTip2.SetToolTip(OFB.txtUnknParShip, c)
                ' lblAuthNam targets the combo box cmbAutor. txtDbaNam goes to txtNameOfbR and
                ' txtNameOfb goes to txtNameOfbL, so the keys do not mirror the R/L suffixes.
                Case "lblAuthNam" : OFB.ToolTip1.SetToolTip(OFB.cmbAutor, c)
                Case "butFooter" : OFB.ToolTip1.SetToolTip(OFB.cmdFooter, c)
                Case "txtDbaNam" : OFB.ToolTip1.SetToolTip(OFB.txtNameOfbR, c)
                Case "txtNameOfb" : OFB.ToolTip1.SetToolTip(OFB.txtNameOfbL, c)
                Case "txtBrwsTab" : OFB.ToolTip1.SetToolTip(OFB.txtBrwsTab, c)
                Case "txtTgtFrame" : OFB.ToolTip1.SetToolTip(OFB.txtTgtFrame, c)
                Case "lblTgtFrame" : OFB.ToolTip1.SetToolTip(OFB.lblTgtFrame, c)
                Case "chkSupEinDatTit" : OFB.ToolTip2.SetToolTip(OFB.chkSupEinDatTit, c)
                Case "chkSupEinDatAut" : OFB.ToolTip2.SetToolTip(OFB.chkSupEinDatAut, c)
                ' The definition-file keys grpDefinFile, butSaveDefin and butLoadDefin point to
                ' grpOfdDatei, cmdOfdSpeicher and cmdOfdLade.
                Case "grpDefinFile" : OFB.ToolTip1.SetToolTip(OFB.grpOfdDatei, c)
                Case "butSaveDefin" : OFB.ToolTip1.SetToolTip(OFB.cmdOfdSpeicher, c)
                Case "butLoadDefin" : OFB.ToolTip1.SetToolTip(OFB.cmdOfdLade, c)
                Case "cmdHelp1" : OFB.ToolTip1.SetToolTip(OFB.cmdHilfe, c)
                Case "cmdHelp2" : OFB.ToolTip1.SetToolTip(OFB.cmdHilfe2, c)
                Case "cmdHome" : OFB.ToolTip1.SetToolTip(OFB.cmdHome, c)
                Case "butLangFile" : OFB.ToolTip1.SetToolTip(OFB.cmdLang, c)
                Case "butPreface" : OFB.ToolTip1.SetToolTip(OFB.cmdPreface, c)
                ' The lines written under the single-line "Case … :" form still belong to this
                ' case until the next Case. One "butNew" entry therefore sets the same text on
                ' seven buttons: on OFB, NaFrm, PsFrm, OaFrm, IdxFrm, and two on PrFrm.
                Case "butNew" : OFB.ToolTip1.SetToolTip(OFB.cmdNeu, c)
                                OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.cmdNeu, c)
                                OFB.PsFrm.ToolTip1.SetToolTip(OFB.PsFrm.cmdNeu, c)
                                OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.cmdNeu, c)
                                OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.cmdNeuFont, c)
                                OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.cmdNeuOpt, c)
                                OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.cmdNeu, c)
                Case "butStartOut" : OFB.ToolTip1.SetToolTip(OFB.cmdAusgabeErstell, c)
                Case "butBrows" : OFB.ToolTip1.SetToolTip(OFB.cmdBrowser, c)
                Case "butClose" : OFB.ToolTip1.SetToolTip(OFB.cmdEnde, c)
                ' The grpDsOption and chkDprSf… keys use ToolTip2, and several of them target
                ' controls with Add or Rem in the name, such as chkDprSfAddEltKi or
                ' chkDprSfRemKiElt.
                Case "grpDsOption" : OFB.ToolTip2.SetToolTip(OFB.grpDsOption, c)
                Case "chkDprSfDeat" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfDeat, c)
                Case "chkDprSfEltKi" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfAddEltKi, c)
                Case "chkDprSfPaddP" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfPaddP, c)
                Case "chkDprSfEltKiUns" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfEltKiUns, c)
                Case "chkDprSfNoDate" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfAddNoDate, c)
                Case "chkDprSfKiElt" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfRemKiElt, c)
                Case "chkDprSfPremP" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfRemPP, c)
                Case "chkDprSfRemNoDE" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfRemNoDE, c)
                Case "chkDprSfAftAll" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfAftAll, c)
                Case "chkDprSfAftDate" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfAftDate, c)
                Case "chkDprSfAftDateB" : OFB.ToolTip2.SetToolTip(OFB.chkDprSfAftDateB, c)
                ' The lblDpr… keys attach their text to option controls rather than labels: check
                ' boxes such as chkDprRepDate and numeric fields such as nudTod. Of these, only
                ' lblDprSuprOpt uses ToolTip2.
                Case "lblDprReplDate" : OFB.ToolTip1.SetToolTip(OFB.chkDprRepDate, c)
                Case "lblDprRepl1stNam" : OFB.ToolTip1.SetToolTip(OFB.chkDprRepVnam, c)
                Case "lblDprInit1stNam" : OFB.ToolTip1.SetToolTip(OFB.chkDpr1Vnam, c)
                Case "lblDprSuprOpt" : OFB.ToolTip2.SetToolTip(OFB.chkDprSupOption, c)
                Case "lblDprSuprDate" : OFB.ToolTip1.SetToolTip(OFB.chkDprSupDate, c)
                Case "lblDprShowYr" : OFB.ToolTip1.SetToolTip(OFB.chkDprDateYr, c)
                Case "lblDprLoc" : OFB.ToolTip1.SetToolTip(OFB.chkDprLoc, c)
                Case "lblDprDeat" : OFB.ToolTip1.SetToolTip(OFB.nudTod, c)
                ' lblDprBirt covers both nudGeburt and nudHeirat, so these two numeric fields
                ' always show one text.
                Case "lblDprBirt"
                    OFB.ToolTip1.SetToolTip(OFB.nudGeburt, c)
                    OFB.ToolTip1.SetToolTip(OFB.nudHeirat, c)
                ' The remaining Dpr check boxes use ToolTip2; "chkDprSpec" is the exception in
                ' naming and writes to chkDsIndi.
                Case "chkDprSupIndi" : OFB.ToolTip2.SetToolTip(OFB.chkDprSupIndi, c)
                Case "chkDprAnoIndi" : OFB.ToolTip2.SetToolTip(OFB.chkDprAnoIndi, c)
                Case "chkDprList" : OFB.ToolTip2.SetToolTip(OFB.chkDprList, c)
                Case "chkDprRule" : OFB.ToolTip2.SetToolTip(OFB.chkDprRule, c)
                Case "chkDprSpec" : OFB.ToolTip2.SetToolTip(OFB.chkDsIndi, c)

                ' Keys grpLoc through lblLocFilter all target OaFrm through its ToolTip1;
                ' lblLocFilter attaches to the text box txtOrtFilt.
                Case "grpLoc" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.grpOrte, c)
                Case "lstEvenLoc"
                    OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.chkOrtEvenI, c)
                    OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.chkOrtEvenF, c)
                Case "lstResiLoc"
                    OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.chkOrtResiI, c)
                    OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.chkOrtResiF, c)

                ' grpLocElement and butLocOnOff point to grpOrtFeld and cmdOrtNameEinAus; the two
                ' radio-button keys below go to rdbOrtNamInc and rdbOrtNamExc.
                Case "grpLocElement" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.grpOrtFeld, c)
                Case "butLocOnOff" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.cmdOrtNameEinAus, c)
                Case "grpLocFilt" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.grpOrtFilt, c)
                Case "chkLocSel" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.chkSelOrt, c)
                Case "grpLocIncPerson" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.grpLocIncPerson, c)
                Case "chkLocIncPartner" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.chkLocIncPartner, c)
                Case "chkLocIncEltern" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.chkLocIncEltern, c)
                Case "rdbLocIncl" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.rdbOrtNamInc, c)
                Case "rdbLocExcl" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.rdbOrtNamExc, c)
                Case "lblLocFilter" : OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.txtOrtFilt, c)

                ' This block targets DfOpt. grpDataElem through lblDatChilLstNam use ToolTip1, and
                ' only lblDatChilLstNamPar uses ToolTip2.
                Case "grpDataElem" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpDatFeld, c)
                Case "butOptNew" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdNeu, c)
                Case "chkDbId" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkDbId, c)
                Case "chkKommFnam" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkKommFnam, c)
                Case "lblDatCommOccu" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkKommBer, c)
                Case "lblDatCommLivCitLoc" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkKommLBo, c)
                Case "lblDatChilLstNam" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkKiNnam, c)
                Case "lblDatChilLstNamPar" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chkKiNnamElt, c)

                ' Media keys: lblMedDir attaches to the button cmdMedienVerz, lblPhoShow and
                ' lblMedOth to check boxes, and the two lblMedCpy… keys to radio buttons.
                Case "grpMedi" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpMedienSel, c)
                Case "lblMedDir" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdMedienVerz, c)
                Case "lblPhoShow" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPeFoto, c)
                Case "lblMedOth" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPeMediaAndere, c)
                Case "lblMedCpy2DirOut" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.rdbMedKopieAus, c)
                Case "lblMedCpy2SubDirOut" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.rdbMedKopieSub, c)
                Case "chkInetFiles" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkInetFiles, c)

                Case "grpMediOut" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpMedienAus, c)
                Case "chkMedLnkEve" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkMedLnkEve, c)
                Case "chkTitlLnk" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkTitlLnk, c)

                ' grpMediPho sets its text on both group boxes, grpMedienFoto and
                ' grpMedienFotoDef.
                Case "grpMediPho"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpMedienFoto, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpMedienFotoDef, c)
                Case "chkFotoErst" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkFotoErst, c)
                Case "chkFotoPrim" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkFotoPrim, c)
                ' lblPhoPix and lblPhoCnt attach to the numeric fields nudFotoPixel and
                ' nudFotoAnzahl rather than to labels.
                Case "lblPhoPix" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.nudFotoPixel, c)
                Case "lblPhoCnt" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.nudFotoAnzahl, c)
                Case "chkMedSour" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkMedSour, c)
                Case "chkMedLoc" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkMedLoc, c)
                Case "chkFotoNaming" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkFotoNaming, c)
                Case "chkFotTitSup" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkFotTitSup, c)
                Case "chkFotRestZei" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkFotRestZei, c)
                Case "chkFotSouTit" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkFotSouTit, c)

                ' butClearFina fans out to six buttons on three objects: four on DfOpt,
                ' cmdGedTextEditNeu on SetFrm and cmdNeu on PfFrm. Changing this single language
                ' entry changes all six tooltips at once.
                Case "butClearFina"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdLoeMedVerz, c)
                    OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.cmdGedTextEditNeu, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdLoeSoDat, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdWasZeiDel, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdImpressDel, c)
                    OFB.PfFrm.ToolTip1.SetToolTip(OFB.PfFrm.cmdNeu, c)
                ' The lblOpt… keys from here mostly address check boxes on DfOpt. chkRelaEvent,
                ' lblOptChilRela and chkRelaElim use ToolTip2, and the others use ToolTip1.
                Case "lblOptPartOwnNo" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPartnerNr, c)
                Case "lblOptNonMarrIndi" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkUnverh, c)
                Case "lblOptAddPart" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkWeitPart, c)
                Case "chkRelaEvent" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chkRelaEvent, c)
                Case "lblOptAddRela" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkWeiBez, c)
                Case "lblOptChilRela" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chkBezKind, c)
                Case "chkRelaElim" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chkRelaElim, c)
                Case "lblOptRelaDat" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkRelaDate, c)
                Case "lblOptRelaOrt" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkRelaOrt, c)
                Case "lblOptChrFurn" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkTaufe, c)
                Case "lblOptReplBirtDeat" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkTaufeErs, c)
                Case "chkOldDate" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkOldDate, c)
                Case "chkCalcAgeDM" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkCalcAgeDM, c)
                Case "lblOptGodf" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPate, c)
                Case "lblOptWitn" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkTrauz, c)
                ' One text for both add-on check boxes, chkPateZusatz and chkTrauzZusatz.
                Case "lblOptGodfWitnAdd"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPateZusatz, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkTrauzZusatz, c)
                Case "chkKiElBez" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkKiElBez, c)
                Case "chkList2Fam" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkList2Fam, c)
                ' grpResn is registered with ToolTip3, while the three Resn check boxes inside the
                ' same key range use ToolTip1.
                Case "grpResn" : OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.grpResn, c)
                Case "chkResnPriv" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkResnPriv, c)
                Case "chkResnNote" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkResnNote, c)
                Case "chkDelResnNote" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkDelResnNote, c)
                Case "grpDateY" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpDateY, c)
                Case "txtSuppType" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.txtSuppType, c)
                Case "txtEliT11" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.txtEliT11, c)
                Case "txtEliT12" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.txtEliT12, c)
                ' lblOptReplCrLf attaches to chkZeilenschaltung and chkMultSou to chkMultSouDes,
                ' two more keys that differ from their targets.
                Case "lblOptReplCrLf" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkZeilenschaltung, c)
                Case "chkMultSou" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkMultSouDes, c)
                Case "chkMultSouTxt" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkMultSouTxt, c)
                Case "chkCont2" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkCont2, c)
                ' The call on the next line belongs to this case as well, so txtCrErs and txtCont2
                ' share the text, while chkCont2 above has a key of its own.
                Case "lblOptReplChar" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.txtCrErs, c)
                                        OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.txtCont2, c)
                Case "lblOptCommNewLine" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNewLineK, c)
                Case "lblOptOptNewLine" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNewLineO, c)
                Case "lblOptDatElemNewLine" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNewLineDf, c)
                Case "lblOptEvenNewLine" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNewLineE, c)
                Case "chkNewLineMuD" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNewLineMuD, c)
                Case "chkNewLineMuE" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNewLineMuE, c)
                Case "chkNewLineP" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNewLineP, c)
                Case "chkNewLineB" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNewLineB, c)
                Case "chkNewLineCDB" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNewLineCDB, c)
                Case "chkNewLineMed" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNewLineMed, c)
                Case "chkMarkZei" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkMarkZei, c)
                ' For the separator options, grpTrennZ, lblTrenMul and lblTrenMulSour go through
                ' ToolTip2, while lblTrenStGp, lblTrenSt1 and chkTrenStdSup go through ToolTip1.
                Case "grpTrennZ" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.grpTrennZ, c)
                Case "lblTrenStGp" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.lblTrenStGp, c)
                Case "lblTrenSt1" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.lblTrenSt1, c)
                Case "lblTrenMul" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.lblTrenMul, c)
                Case "lblTrenMulSour" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.lblTrenMulSour, c)
                Case "chkTrenStdSup" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkTrenStdSup, c)
                Case "lblOptSumFile" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkGesamtDat, c)
                Case "nudLzHei" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.nudLzHei, c)
                Case "chkFileSize" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkFileSize, c)
                Case "chkSupTitLink" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkSupTitLink, c)
                Case "chkComfTitLink" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkComfTitLink, c)
                ' butOptOnOff targets PhFrm's cmdPhGroupEinAus, while the similar butOptOff
                ' targets DfOpt's cmdSoOptEinAus, so these two keys lead to different objects.
                Case "butOptOnOff" : OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdPhGroupEinAus, c)
                Case "butOptOff" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdSoOptEinAus, c)
                ' chkPartChil and chkPartChil7 share one text.
                Case "chkPartChil"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPartChil, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPartChil7, c)
                Case "chkPartChilPlac" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPartChilPlac, c)
                Case "chkStammPartChil" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkStammPartChil, c)
                Case "lblOptSortDate" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmbSort, c)
                Case "chkSrtLedMut" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkSrtLedMut, c)
                Case "chkSrtUmlDuden" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkSrtUmlDuden, c)
                Case "lblSortPK" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.lblSortPK, c)
                Case "lblOptPartner" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPartnership, c)
                Case "lblOptParent" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkEltern, c)
                Case "chkElternPartn" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkElternPartn, c)
                Case "chkElternPartn4" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkElternPartn4, c)
                Case "chkPartPart" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPartPart, c)
                Case "chkPartPartKind" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPartPartKind, c)
                Case "chkEltPartKind" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkEltPartKind, c)
                ' The lblOpt… keys for parents, siblings and children attach to chk1Elt,
                ' chkGeschw, chkKind and chkKindKomp on DfOpt.
                Case "lblOptMissPar" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chk1Elt, c)
                Case "lblOptSiblProb" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkGeschw, c)
                Case "lblOptChil" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkKind, c)
                Case "chkNoUnknParent" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNoUnknParent, c)
                Case "lblOptChilCompl" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkKindKomp, c)
                Case "chkAusKindAll" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkAusKindAll, c)
                Case "chkNoChild" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNoChild, c)
                Case "chkAllKomp4" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkAllKomp4, c)
                Case "chkAllKomp4F" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkAllKomp4F, c)
                Case "lblSingPers" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkEinPers, c)
                Case "lblOpt1Link" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chk1Link, c)
                ' lblOpt1List uses ToolTip2, unlike lblOpt1Link just above, which uses ToolTip1.
                Case "lblOpt1List" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chk1List, c)
                Case "chkDelAmp" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkDelAmp, c)
                ' "chkRepAmp" targets chkRepAmpArab, while "chkRepAmpRom" matches its control name
                ' directly.
                Case "chkRepAmp" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkRepAmpArab, c)
                Case "chkRepAmpRom" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkRepAmpRom, c)
                Case "chkDelPartUnkn" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkDelPartUnkn, c)
                Case "lblOptPrtCol" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPrtCol, c)
                Case "lblOptNaviNmbr" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNaviNmbr, c)
                ' chkNam3 is registered with ToolTip3, while the neighbouring DfOpt check boxes
                ' use ToolTip1.
                Case "chkNam3" : OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.chkNam3, c)
                Case "chkLz3Cmt" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkLz3Cmt, c)
                Case "lblOptNamAddSpa" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkNamLz, c)
                Case "nudFontDfNo" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.nudFontDfNo, c)
                Case "nudStartZiff" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.nudStartZiff, c)
                Case "txtStartZiffPre" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.txtStartZiffPre, c)
                Case "chkLfdNr" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkLfdNr, c)
                Case "cmbLfdNr" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmbLfdNr, c)
                Case "cmdWasZeiLade" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdWasZeiLade, c)
                ' txtImpress is the only control in this method given to a ToolTip4 component.
                Case "txtImpress" : OFB.DfOpt.ToolTip4.SetToolTip(OFB.DfOpt.txtImpress, c)
                Case "lblOptZuDatEin" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkZuDatEinord, c)
                Case "chkAddGap" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkAddGap, c)
                Case "chkSupNr1Partner" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkSupNr1Partner, c)
                Case "chkAddNrKind" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkAddNrKind, c)
                Case "chkRedFuss" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkRedFuss, c)
                Case "chk1LineBD" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chk1LineBD, c)
                Case "chkTypMarrFront" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkTypMarrFront, c)
                Case "lblAnzGenerat" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.lblAnzGenerat, c)
                Case "lblSchem" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmbNrSchema, c)
                ' The generic close key reaches eleven objects: cmdSchliessen on DfOpt, PaFrm,
                ' OaFrm, PfFrm, NaFrm, PhFrm, FoFrm, PrFrm, SetFrm and IdxFrm, plus cmdEnde on
                ' UtFrm. PsFrm's cmdSchliessen is set separately by butProClose, and OFB's cmdEnde
                ' by butClose.
                Case "butOpt1Close"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdSchliessen, c)
                    OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.cmdSchliessen, c)
                    OFB.OaFrm.ToolTip1.SetToolTip(OFB.OaFrm.cmdSchliessen, c)
                    OFB.PfFrm.ToolTip1.SetToolTip(OFB.PfFrm.cmdSchliessen, c)
                    OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.cmdSchliessen, c)
                    OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdSchliessen, c)
                    OFB.FoFrm.ToolTip1.SetToolTip(OFB.FoFrm.cmdSchliessen, c)
                    OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.cmdSchliessen, c)
                    OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.cmdSchliessen, c)
                    OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.cmdSchliessen, c)
                    OFB.UtFrm.ToolTip1.SetToolTip(OFB.UtFrm.cmdEnde, c)
                ' butDatOnOff sets the same text on cmdDatFeldEinAus and cmdDfPartEinAus.
                Case "butDatOnOff"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdDatFeldEinAus, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdDfPartEinAus, c)
                Case "grpSrtData" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpDatGrp, c)
                ' The move buttons are shared between DfOpt and PhFrm. butSrtMove1 covers both the
                ' up and the down buttons on both objects, while butSrtMoveU and butSrtMoveD each
                ' cover the first or the last button on both.
                Case "butSrtMove1"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdSrtUp, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdSrtDwn, c)
                    OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdSrtUp, c)
                    OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdSrtDwn, c)
                Case "butSrtMoveU"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdSrtFst, c)
                    OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdSrtFst, c)
                Case "butSrtMoveD"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdSrtLst, c)
                    OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdSrtLst, c)
                ' butSrtNew and butSrtIdxNew are distinct keys that target cmdSrtNew and cmdSrtNeu
                ' respectively.
                Case "butSrtNew" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdSrtNew, c)
                Case "grpSrtDatGrp" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpSortDatGp, c)
                Case "chkOvD" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkOvD, c)
                Case "chkPvK" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkPvK, c)
                Case "chkReliTauf" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkReliTauf, c)
                Case "chkSourName" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkSourName, c)
                Case "chkSourFam" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkSourFam, c)
                Case "grpSrtOut" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpSortAus, c)
                Case "chkSpDatOut" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.chkSoDatAus, c)
                Case "butSrtIdxNew" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdSrtNeu, c)
                ' The three lblSrtSpDat keys attach to the text boxes txtSoDat1, txtSoDat2 and
                ' txtSoDat3.
                Case "lblSrtSpDat1" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.txtSoDat1, c)
                Case "lblSrtSpDat2" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.txtSoDat2, c)
                Case "lblSrtSpDat3" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.txtSoDat3, c)
                Case "chkSrtNnCode46" : OFB.DfOpt.ToolTip2.SetToolTip(OFB.DfOpt.chkSrtNnCode46, c)
                ' SetFrm keys mostly use ToolTip1. The chkIdxFnam and chkEinDatOut targets use
                ' ToolTip2, and chkOut1Elt, chkNoIndex, chkInetCheck and lblWarn use ToolTip3.
                Case "grpSetting" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.grpSetting, c)
                Case "lblSetIdxFnam" : OFB.SetFrm.ToolTip2.SetToolTip(OFB.SetFrm.chkIdxFnam, c)
                Case "cmdSetTextEdit" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.cmdGedTextEdit, c)
                Case "lblSetLogFile" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.chkLogFile, c)
                Case "chkLogBirtOut" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.chkLogBirtOut, c)
                Case "lblSetEinDatOut" : OFB.SetFrm.ToolTip2.SetToolTip(OFB.SetFrm.chkEinDatOut, c)
                Case "lblSetOutLng" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.lblOutLng, c)
                Case "chkOut1Elt" : OFB.SetFrm.ToolTip3.SetToolTip(OFB.SetFrm.chkOut1Elt, c)
                Case "chkNoIndex" : OFB.SetFrm.ToolTip3.SetToolTip(OFB.SetFrm.chkNoIndex, c)
                Case "chkInetCheck" : OFB.SetFrm.ToolTip3.SetToolTip(OFB.SetFrm.chkInetCheck, c)
                Case "grpOfbBritetix" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.grpOfbBritetix, c)
                Case "chkHeadEdit" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.chkHeadEdit, c)
                Case "lblBaseFolder" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.lblBaseFolder, c)
                Case "cmdBaseFolderNew" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.cmdBaseFolderNeu, c)
                Case "nudDefFiles" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.nudDefFiles, c)
                Case "lblSetWarn" : OFB.SetFrm.ToolTip3.SetToolTip(OFB.SetFrm.lblWarn, c)
                Case "cmdSetInit" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.cmdLoadSetting, c)
                Case "cmdSetSave" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.SetFrm.cmdSaveSetting, c)

                ' PsFrm keys: the two lbl… keys attach to the name text boxes, and lblProMarkIndi
                ' to the list lstProband.
                Case "lblProLnam" : OFB.PsFrm.ToolTip1.SetToolTip(OFB.PsFrm.txtNachName, c)
                Case "lblProFnam" : OFB.PsFrm.ToolTip1.SetToolTip(OFB.PsFrm.txtVorName, c)
                Case "butProSrch" : OFB.PsFrm.ToolTip1.SetToolTip(OFB.PsFrm.cmdSuch, c)
                Case "lblProMarkIndi" : OFB.PsFrm.ToolTip1.SetToolTip(OFB.PsFrm.lstProband, c)
                ' butCanc is shared by PsFrm's cmdAbbruch and FoFrm's cmdAbord.
                Case "butCanc"
                    OFB.PsFrm.ToolTip1.SetToolTip(OFB.PsFrm.cmdAbbruch, c)
                    OFB.FoFrm.ToolTip1.SetToolTip(OFB.FoFrm.cmdAbord, c)
                Case "butProClose" : OFB.PsFrm.ToolTip1.SetToolTip(OFB.PsFrm.cmdSchliessen, c)

                ' PaFrm keys, all through ToolTip1. lblPerDate covers lblVd0 and lblVd1, and
                ' butPerClrForm covers cmdLoe0 and cmdLoeB0.
                Case "grpPerCmp" : OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.grpVergleich, c)
                Case "lblPerChrFur" : OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.lblTb, c)
                Case "lblPerDate"
                    OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.lblVd0, c)
                    OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.lblVd1, c)
                Case "lblPerSrchTxt" : OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.lblSt, c)
                Case "butPerClrForm"
                    OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.cmdLoe0, c)
                    OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.cmdLoeB0, c)
                Case "grpPerLog" : OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.grpLogik, c)
                ' butClear targets only PaFrm.cmdNeu, whereas butNew covers the New buttons on the
                ' other objects.
                Case "butClear" : OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.cmdNeu, c)
                Case "butPerChk" : OFB.PaFrm.ToolTip1.SetToolTip(OFB.PaFrm.cmdPrüf, c)
                Case "butLoadPref" : OFB.PfFrm.ToolTip1.SetToolTip(OFB.PfFrm.cmdPrefLade, c)
                Case "chkInsCss" : OFB.PfFrm.ToolTip1.SetToolTip(OFB.PfFrm.chkInsCss, c)
                ' NaFrm keys follow. cmdLoeEin and cmdIn2Lb also reach PhFrm's cmdPhonLoeEin and
                ' cmdPhonIn2Lb, and cmdIn2Lb additionally sets NaFrm's cmdCtIn2Lb.
                Case "cmdLoeGrp" : OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.cmdLoeGrp, c)
                Case "cmdLoeEin"
                    OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.cmdLoeEin, c)
                    OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdPhonLoeEin, c)
                Case "cmdIn2Lb"
                    OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.cmdIn2Lb, c)
                    OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.cmdCtIn2Lb, c)
                    OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdPhonIn2Lb, c)
                Case "cmdCtDelAll" : OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.cmdCtDelAll, c)
                Case "cmdCtDel1" : OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.cmdCtDel1, c)
                Case "grpDatFeld" : OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.grpDatFeld, c)
                ' grpNamRdb sets the group box on NaFrm and grpPhonDat on PhFrm with one text.
                Case "grpNamRdb"
                    OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.grpNamRdb, c)
                    OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.grpPhonDat, c)
                Case "butNamLoad" : OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.cmdNamLade, c)
                Case "butNamSave" : OFB.NaFrm.ToolTip1.SetToolTip(OFB.NaFrm.cmdNamSpeicher, c)
                ' lblInLine covers the FoFrm text boxes txtIn1 and txtIn3 with one text.
                Case "lblInLine"
                    OFB.FoFrm.ToolTip1.SetToolTip(OFB.FoFrm.txtIn1, c)
                    OFB.FoFrm.ToolTip1.SetToolTip(OFB.FoFrm.txtIn3, c)
                Case "chkHomepage" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.FoFrm.chkHomepage, c)
                Case "txtHomepage" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.FoFrm.txtHomepage, c)
                Case "lblHomepage" : OFB.SetFrm.ToolTip1.SetToolTip(OFB.FoFrm.lblHomepage, c)
                Case "butStandard" : OFB.FoFrm.ToolTip1.SetToolTip(OFB.FoFrm.cmdStandard, c)
                ' butEraseData sets FoFrm's cmdNeu and PhFrm's cmdPhonLoeGrp to the same text.
                Case "butEraseData"
                    OFB.FoFrm.ToolTip1.SetToolTip(OFB.FoFrm.cmdNeu, c)
                    OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdPhonLoeGrp, c)

                ' PrFrm keys, all via ToolTip1; note that the key chkSplitPrint maps to
                ' chkPrntSplit.
                Case "chkPrintDelCss" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.chkPrintDelCss, c)
                Case "chkPrintLinkDel" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.chkPrintLinkDel, c)
                Case "cmbPrintLink" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.cmbPrintLink, c)
                Case "chkHrDel" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.chkHrDel, c)
                Case "chkPrintLfdNr" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.chkPrintLfdNr, c)
                Case "chkSplitPrint" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.chkPrntSplit, c)
                Case "chkPrtKopfFuss" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.chkPrtKopfFuss, c)
                Case "chkPrntTabSplit" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.chkPrntTabSplit, c)
                Case "chkPaddg" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.chkPaddg, c)
                Case "cmdFont" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.cmdFont, c)
                Case "txtUnkn" : OFB.PrFrm.ToolTip1.SetToolTip(OFB.PrFrm.txtUnkn, c)

                ' PhFrm keys via ToolTip1; cmdLb2In targets cmdPhonLb2In.
                Case "chkNameXferAdd" : OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.chkNameXferAdd, c)
                Case "chkNameAllSkip" : OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.chkNameAllSkip, c)
                Case "butPhonLoad" : OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdPhonLade, c)
                Case "butPhonSave" : OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdPhonSpeicher, c)
                Case "cmdLb2In" : OFB.PhFrm.ToolTip1.SetToolTip(OFB.PhFrm.cmdPhonLb2In, c)

                ' IdxFrm keys, all through ToolTip1; cmdLoeLin below targets cmdLoeLin1.
                Case "rdbIdxLstStd" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.rdbIdxLstStd, c)
                Case "rdbIdxLstImg" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.rdbIdxLstImg, c)
                Case "cmdLogoFile" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.cmdLogoFile, c)
                Case "cmdLoeLogoFile" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.cmdLoeLogoFile, c)
                Case "nudFotoPix" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.nudFotoPix, c)

                Case "grpIdxLin" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.grpIdxLin, c)
                Case "cmdLoeLin" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.cmdLoeLin1, c)
                ' nudLin1Pt also sets nudLin3Pt, while nudLin2Pt has a key of its own.
                Case "nudLin1Pt"
                    OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.nudLin1Pt, c)
                    OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.nudLin3Pt, c)
                Case "nudLin2Pt" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.nudLin2Pt, c)
                Case "txtTitel" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.txtTitel, c)
                Case "pnlTitLine" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.pnlTitLine, c)
                Case "pnlTitFont" : OFB.IdxFrm.ToolTip1.SetToolTip(OFB.IdxFrm.pnlTitFont, c)

                ' StFrm keys mostly use ToolTip2; only the batch of buttons under cmdDetStd goes
                ' through ToolTip1.
                Case "chkDetStd0Int" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkDetStd0Int, c)
                Case "nudBaseStdYrs" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.nudBaseStdYrs, c)
                Case "nudKiBuLueck3" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.nudKiBuLueck3, c)
                Case "chkKiBuLueckKomb" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkKiBuLueckKomb, c)
                ' lblKiBuLueckOrt covers both labels, lblKiBuLueckOrt and lblKiBuLueckRel.
                Case "lblKiBuLueckOrt"
                    OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.lblKiBuLueckOrt, c)
                    OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.lblKiBuLueckRel, c)
                ' chkTwinBdat also sets chkDoldDat, so both check boxes share one text.
                Case "chkTwinBdat"
                    OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkTwinBdat, c)
                    OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkDoldDat, c)
                ' cmdStatEinAus covers both on/off buttons, cmdBaseEinAus and cmdDetEinAus.
                Case "cmdStatEinAus"
                    OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.cmdBaseEinAus, c)
                    OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.cmdDetEinAus, c)
                Case "chkCsv" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkCsv, c)
                Case "chkStatGesa" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkStatGesa, c)
                Case "lblStatFont1" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.lblStatFont1, c)
                Case "chkSumZei" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkSumZei, c)
                Case "chkLinCo" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkLinCo, c)
                Case "chkAnzHaeuf" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkAnzHaeuf, c)
                Case "cmdStatFilesDelHtm" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.cmdStatFilesDelHtm, c)
                Case "cmdStatFilesDelCsv" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.cmdStatFilesDelCsv, c)
                Case "cmdRestVzl" : OFB.StFrm.ToolTip2.SetToolTip(OFB.cmdRestVzl, c)
                Case "cmdRestStat" : OFB.StFrm.ToolTip2.SetToolTip(OFB.cmdRestStat, c)
                ' cmdDetStd applies one text to thirty-three StFrm buttons, from cmdBaseStd to
                ' cmdAhnGen. Any language change to this key changes all of them at once, and none
                ' of these buttons has a key of its own in this method.
                Case "cmdDetStd"
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdBaseStd, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdDetStd, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdDetStd2, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdKBneu, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdTwinB, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmd1ChiB, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmd1ChiM, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdBirMon, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdVnBint, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdVnB, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdVnC, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdNnB, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdNnBint, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdReliB, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdKiPerB, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdKiPaaM, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdAltPartM, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdAltM, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdAltDifPart, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdOrtBPart, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdMultM, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdMarMon, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdMarTag, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdDcaus, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdDold, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdInfaD, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdMothD, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdChildD, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdAltD, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdOccu, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdEmig, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdBMD, c)
                    OFB.StFrm.ToolTip1.SetToolTip(OFB.StFrm.cmdAhnGen, c)
                ' "chkOrtBMarrHeim" targets chkOrtBPartH and "chkOrtBPartHeim" targets
                ' chkOrtBPart1H, so the keys differ from their controls.
                Case "chkOrtBMarrHeim" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkOrtBPartH, c)
                Case "chkPlac1Komma" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkPlac1Komma, c)
                ' nudVnBint3 covers four numeric fields: nudVnBint3, nudNnBint3, nudReliB3 and
                ' nudOrtBPart3.
                Case "nudVnBint3"
                    OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.nudVnBint3, c)
                    OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.nudNnBint3, c)
                    OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.nudReliB3, c)
                    OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.nudOrtBPart3, c)
                Case "chkOrtBPartHeim" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkOrtBPart1H, c)
                Case "chkOrtBPartPlac" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkOrtBPartPlac, c)
                Case "chkBMDunehe" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkBMDunehe, c)
                Case "chkMultMH" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.chkMultMH, c)
                Case "nudAhnGen2" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.nudAhnGen2, c)
                Case "nudAhnGen3" : OFB.StFrm.ToolTip2.SetToolTip(OFB.StFrm.nudAhnGen3, c)

                ' UtFrm keys, all through ToolTip1.
                Case "cmdDelUsbFold" : OFB.UtFrm.ToolTip1.SetToolTip(OFB.UtFrm.cmdDelUsbFold, c)
                Case "cmdUsbFold" : OFB.UtFrm.ToolTip1.SetToolTip(OFB.UtFrm.cmdUsbFold, c)
                Case "chkAuto" : OFB.UtFrm.ToolTip1.SetToolTip(OFB.UtFrm.chkAuto, c)
                Case "chkStartRename" : OFB.UtFrm.ToolTip1.SetToolTip(OFB.UtFrm.chkStartRename, c)
                Case "txtRenameTitEig" : OFB.UtFrm.ToolTip1.SetToolTip(OFB.UtFrm.txtRenameTitEig, c)
                Case "cmdStart" : OFB.UtFrm.ToolTip1.SetToolTip(OFB.UtFrm.cmdStart, c)
                Case "txtStartFileNew" : OFB.UtFrm.ToolTip1.SetToolTip(OFB.UtFrm.txtStartFileNew, c)

                ' Place keys on DfOpt. The chkPlaces… check boxes use ToolTip3, while the Umap
                ' text, numeric and combo fields and nudOptLaLo use ToolTip1.
                Case "chkPlaces" : OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.chkPlaces, c)
                Case "chkPlacesGov" : OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.chkPlacesGov, c)
                Case "chkPlacesGoMap" : OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.chkPlacesGoMap, c)
                Case "chkPlacesOsm" : OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.chkPlacesOsm, c)
                Case "chkPlacesWiMap" : OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.chkPlacesWiMap, c)
                Case "chkPlacesHist" : OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.chkPlacesHist, c)
                Case "chkPlacesHistSpec" : OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.chkPlacesHistSpec, c)
                Case "chkPlacesUmap" : OFB.DfOpt.ToolTip3.SetToolTip(OFB.DfOpt.chkPlacesUmap, c)
                Case "txtPlacesUmap" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.txtPlacesUmap, c)
                Case "nudPlacesUmap" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.nudPlacesUmap, c)
                Case "cmbPlacesUmapSer" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmbPlacesUmapSer, c)
                Case "nudOptLaLo" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.nudOptLaLo, c)
                ' lblLati and lblLong each put their text on a pair of labels, the plain one and
                ' its …Sp counterpart.
                Case "lblLati"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.lblLati, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.lblLatiSp, c)
                Case "lblLong"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.lblLong, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.lblLongSp, c)

                ' grpOptHist covers two group boxes and cmdOptHist two buttons, while the two
                ' combo boxes cmbOptHist and cmbOptHistSpec have separate keys.
                Case "grpOptHist"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpOptHist, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.grpOptHistSpec, c)
                Case "cmbOptHist" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmbOptHist, c)
                Case "cmdOptHist"
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdOptHist, c)
                    OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmdOptHistSpec, c)
                Case "cmbOptHistSpec" : OFB.DfOpt.ToolTip1.SetToolTip(OFB.DfOpt.cmbOptHistSpec, c)
                ' Any key with no branch above lands here. The warning, which names the key in
                ' quotes, appears only when OFB.boProjAppDir is True. Otherwise the entry is
                ' dropped without notice, and the affected control keeps whatever tooltip text it
                ' had before.
                Case Else
                    If OFB.boProjAppDir Then
                        ' MessageBox.Show blocks until the user dismisses it, and each
                        ' unrecognised key produces its own dialog.
                        MessageBox.Show("ToolTip-Wert / Value """ & b & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
            End Select
            End If
        End If
    End Sub

End Class
