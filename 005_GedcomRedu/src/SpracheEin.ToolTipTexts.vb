' Applies localized tooltip texts to the controls of the GedRed form and of its PaFrm and PrSel
' sub-forms, one "key=text" entry per call. LngToolTipBuild splits the entry at the first-level
' "=" separator through GedRed.Base.SplitNameText, then uses the key to select one or more target
' controls and assigns the text through one of the ToolTip1, ToolTip2 or ToolTip3 components, or
' through a status label's own ToolTipText property. Keys are language-file identifiers and often
' differ from the control names they feed, and several keys fan out to two to four controls. Every
' targeted form and control must already exist when an entry is applied, because each case
' dereferences GedRed, GedRed.PaFrm or GedRed.PrSel directly. An unrecognized key is reported in a
' message box only when GedRed.boDevEnv is set, and is otherwise ignored silently.
Partial Public Class SpracheEin

#Region "Element Tool-Tips"
    ''' <summary>
    ''' Handles a single entry s, normally shaped like "key=tooltip text". s must not be Nothing,
    ''' because s.Length is read before any check. An empty string does nothing. Each call is
    ''' independent, so applying a whole language file means calling this once per tooltip entry in
    ''' any order, except where two keys reach the same control and the later call wins.
    ''' </summary>
    Private Sub LngToolTipBuild(s As String)
        ' Both locals start empty so that a failed or partial split leaves name as "" and the
        ' entry is skipped by the next test.
        Dim name As String = ""
        Dim Text As String = ""
        ' An empty line, for example a blank line in the language file, is ignored without calling
        ' the splitter.
        If s.Length > 0 Then
            ' name and Text are passed so the splitter can fill them from s, divided at the "="
            ' character. For example, "cmdHome=Back to start" is meant to end up as name "cmdHome"
            ' and Text "Back to start".
            GedRed.Base.SplitNameText(name, Text, s, "="c)
            ' An entry that yields no key, such as "=some text", falls through without touching
            ' any control and without a warning.
            If name <> "" Then
                ' Keys are matched exactly against the literals below, and only the first matching
                ' Case runs. Adding a tooltip needs a new Case here; otherwise the key reaches
                ' Case Else.
                Select Case name
                    ' The status-bar label is a strip item, not a Control, so it has its own
                    ' ToolTipText property and is not registered with a ToolTip component.
                    Case "stbMain"
                        GedRed.tssLabel.ToolTipText = Text

                    ' Main-form buttons section. Note that the key (here butInitGrsd) is the
                    ' language-file identifier and the target is the actual control field
                    ' (cmdInitGrsd). Renaming a control therefore means changing the target here
                    ' and not the key in the language file.
                    Case "butInitGrsd"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdInitGrsd, Text)
                    Case "cmdHelp"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdHilfe, Text)
                    Case "cmdHome"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdHome, Text)
                    Case "butList"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdEditList, Text)
                    Case "butClose"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdSchliessen, Text)
                    Case "butGedLoad"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdGedLade, Text)
                    Case "cmdGxpdReload"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdGxpdReload, Text)
                    Case "cmdGxpdEdit"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdGxpdEdit, Text)
                    Case "cmdEditDef"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdEditDef, Text)
                    Case "cmdDelDef"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdDelDef, Text)
                    ' The comparison and header buttons use ToolTip3, a separate component. A
                    ' control's text lives in whichever component set it, so moving a case to
                    ' another component must go with the matching change wherever that control is
                    ' handled.
                    Case "cmdWinMerge"
                        GedRed.ToolTip3.SetToolTip(GedRed.cmdWinMerge, Text)
                    Case "cmdEditHead"
                        GedRed.ToolTip3.SetToolTip(GedRed.cmdEditHead, Text)
                    Case "cmdDiffMerge"
                        GedRed.ToolTip3.SetToolTip(GedRed.cmdDiffMerge, Text)
                    Case "butGxpdLoad"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdGxpdLade, Text)
                    ' This key starts with txt but feeds the GXPD file text box through ToolTip2.
                    Case "txtGxpd"
                        GedRed.ToolTip2.SetToolTip(GedRed.txtGxpdDatei, Text)
                    Case "chkInsGrsd"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkInsGrsd, Text)
                    Case "butSelect"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdStart, Text)
                    Case "butGrsdLoad"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdGrsdLade, Text)
                    Case "butGrsdSave"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdGrsdSpeicher, Text)
                    ' The key says txtGrsd, but the target is the combo box cmbGrsdDatei.
                    Case "txtGrsd"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmbGrsdDatei, Text)
                    ' One text is shared by two edit buttons, so both always show identical help.
                    Case "butGedEdit"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdEditGed, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdEditGedN, Text)

                    ' Selection-option controls for relatives follow. The ToolTip1/ToolTip2 choice
                    ' is fixed per control and is not derived from the key.
                    Case "butOptOff"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdOptOff, Text)
                    Case "chkPartner"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkPartner, Text)
                    Case "chkGeschw"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkGeschw, Text)
                    Case "chkFamDatAll"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkFamDatAll, Text)
                    Case "chkFamDatMin"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkFamDatMin, Text)
                    Case "chkAssoDat"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkAssoDat, Text)
                    Case "chkChild"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkKind, Text)
                    Case "chkParent"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkParent, Text)
                    Case "chkAsso"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkAsso, Text)
                    Case "chkAnce"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkVorF, Text)
                    Case "chkDesce"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkNachK, Text)
                    Case "chkElternPartn"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkElternPartn, Text)
                    Case "chkPartPart"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkPartPart, Text)
                    Case "chkPartKind"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkPartKind, Text)
                    Case "chkPartPartKind"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkPartPartKind, Text)
                    Case "chkEltPartKind"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkEltPartKind, Text)
                    Case "lblEltern"
                        GedRed.ToolTip2.SetToolTip(GedRed.lblEltern, Text)
                    Case "lblNebEltern"
                        GedRed.ToolTip2.SetToolTip(GedRed.lblNebEltern, Text)
                    ' One generation-label text is shown on both the ancestor and the descendant
                    ' generation labels.
                    Case "lblGenerat"
                        GedRed.ToolTip2.SetToolTip(GedRed.lblGeneratVorF, Text)
                        GedRed.ToolTip2.SetToolTip(GedRed.lblGeneratNachK, Text)
                    Case "grpAnceDesc"
                        GedRed.ToolTip2.SetToolTip(GedRed.grpAnceDesc, Text)
                    Case "grpOptSel"
                        GedRed.ToolTip2.SetToolTip(GedRed.grpOptSel, Text)

                    ' Media-object (OBJE) options follow, including the radio groups for object
                    ' types and tags.
                    Case "chkObje"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkObje, Text)
                    Case "chkObjeCopy"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkObjeCopy, Text)
                    Case "chkObjeDel"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkObjeDel, Text)
                    Case "rdbObjeT0"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbObjeT0, Text)
                    Case "cmdDelGdzFold"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdDelGdzFold, Text)
                    Case "rdbObjeT1"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbObjeT1, Text)
                    Case "rdbObjeT2"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbObjeT2, Text)
                    Case "rdbObjeT3"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbObjeT3, Text)
                    Case "lblObjeTag"
                        GedRed.ToolTip1.SetToolTip(GedRed.lblObjeTag, Text)
                    Case "rdbObjeTag1"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbObjeTag1, Text)
                    Case "rdbObjeTag2"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbObjeTag2, Text)
                    Case "rdbObjeTag3"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbObjeTag3, Text)
                    Case "rdbObjeTag4"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbObjeTag4, Text)
                    Case "butObjePathF"
                        GedRed.ToolTip2.SetToolTip(GedRed.cmdObjePathF, Text)
                    Case "butObjePathT"
                        GedRed.ToolTip2.SetToolTip(GedRed.cmdObjePathT, Text)
                    ' A single delete-path text covers both the source-path and the target-path
                    ' delete buttons.
                    Case "butDelObjePath"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdLoeObjePathF, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdLoeObjePathT, Text)

                    ' Place-related options follow. Group keys such as grpLocElement map onto
                    ' differently named German group boxes like grpOrtFeld.
                    Case "grpLocElement"
                        GedRed.ToolTip1.SetToolTip(GedRed.grpOrtFeld, Text)
                    Case "cmdEinAus"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdOrtNameEinAus, Text)
                    ' The key names a list, but the text is applied to the individual and the
                    ' family event check boxes.
                    Case "lstEvenLoc"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkOrtEvenI, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.chkOrtEvenF, Text)
                    ' The residence option has separate individual (I) and family (F) check boxes
                    ' that share one text.
                    Case "chkOrtResi"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkOrtResiI, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.chkOrtResiF, Text)
                    Case "grpVerknuepf"
                        GedRed.ToolTip1.SetToolTip(GedRed.grpVerknuepf, Text)
                    Case "rdbOrtZus1"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbOrtZus1, Text)
                    Case "rdbOrtZus2"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbOrtZus2, Text)
                    Case "rdbOzPers1"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbOzPers1, Text)
                    Case "rdbOzPers2"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbOzPers2, Text)
                    Case "grpLocFilt"
                        GedRed.ToolTip1.SetToolTip(GedRed.grpOrtFilt, Text)
                    Case "rdbLocIncl"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbOrtNamInc, Text)
                    Case "rdbLocExcl"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbOrtNamExc, Text)
                    ' The label key feeds the filter text box itself, so the hint appears when
                    ' hovering the input field.
                    Case "lblLocFilter"
                        GedRed.ToolTip1.SetToolTip(GedRed.txtOrtFilt, Text)
                    Case "lblOptPlac"
                        GedRed.ToolTip1.SetToolTip(GedRed.lblOptPlac, Text)
                    ' GedRed.cmdSchliessen is also the target of butClose. ToolTip.SetToolTip
                    ' replaces any earlier text for a control, so whichever of the two keys is
                    ' applied later determines its tooltip. This key also sets the close button on
                    ' PaFrm.
                    Case "butOpt1Close"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdSchliessen, Text)
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.cmdSchliessen, Text)
                    Case "cmdExplAdd"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdExplAdd, Text)

                    ' Output and logging options follow, mostly registered with ToolTip2.
                    Case "grpNoSo"
                        GedRed.ToolTip2.SetToolTip(GedRed.grpNoSo, Text)
                    Case "chkSuppDateInLog"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkSuppDateInLog, Text)

                    Case "grpOutRed"
                        GedRed.ToolTip2.SetToolTip(GedRed.grpOutRed, Text)
                    Case "chkTransCode"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkTransCode, Text)
                    Case "chk1PersFam"
                        GedRed.ToolTip2.SetToolTip(GedRed.chk1PersFam, Text)
                    Case "chkOutChan"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkOutChan, Text)
                    Case "lblResn"
                        GedRed.ToolTip2.SetToolTip(GedRed.lblResn, Text)
                    Case "chkResnPriv"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkResnPriv, Text)
                    Case "chkResnNote"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkResnNote, Text)
                    Case "lblAusPlac"
                        GedRed.ToolTip1.SetToolTip(GedRed.lblAusPlac, Text)
                    Case "rdbDiffMerge2"
                        GedRed.ToolTip1.SetToolTip(GedRed.rdbDiffMerge2, Text)
                    ' The key and the control name both keep the spelling chkOutUnkown, so they
                    ' must stay identical for the match to work.
                    Case "chkOutUnkown"
                        GedRed.ToolTip3.SetToolTip(GedRed.chkOutUnkown, Text)
                    Case "chkOutYYYY"
                        GedRed.ToolTip3.SetToolTip(GedRed.chkOutYYYY, Text)
                    Case "chkListYYYY"
                        GedRed.ToolTip3.SetToolTip(GedRed.chkListYYYY, Text)
                    Case "chkSupVoidHWC"
                        GedRed.ToolTip3.SetToolTip(GedRed.chkSupVoidHWC, Text)
                    Case "chkOut"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkOut, Text)
                    Case "chkDateListTxt"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDateListTxt, Text)
                    Case "chkOutLen"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkOutLen, Text)

                    ' Person-comparison keys follow. Several of them set the same text on a PaFrm
                    ' control through PaFrm's own ToolTip1 and on a GedRed counterpart through
                    ' GedRed's ToolTip1. These are two separate components on two forms.
                    Case "grpPerCmp"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.grpVergleich, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.grpVergleich, Text)
                    Case "lblPerChrFur"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.lblTb, Text)
                    ' The date text goes to three date labels on PaFrm but only two on GedRed
                    ' (lblVd0 and lblVd1).
                    Case "lblPerDate"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.lblVd0, Text)
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.lblVd1, Text)
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.lblVd2, Text)

                        GedRed.ToolTip1.SetToolTip(GedRed.lblVd0, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.lblVd1, Text)
                    Case "lblPerSrchTxt"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.lblSt, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.lblSt, Text)
                    ' Both clear buttons on PaFrm share this text. No GedRed control is set for
                    ' this key.
                    Case "butPerClrForm"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.cmdLoe0, Text)
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.cmdLoeB0, Text)
                    Case "grpPerLog"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.grpLogik, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.grpLogik, Text)
                    Case "txtEliT11"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.txtEliT11, Text)
                    Case "txtEliT12"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.txtEliT12, Text)
                    ' The PaFrm button cmdNeu and the GedRed button cmdAddNeu share one text under
                    ' a single key.
                    Case "butClear"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.cmdNeu, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdAddNeu, Text)
                    Case "butPerChk"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.cmdPrüf, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdPrüf, Text)
                    ' The remaining PaFrm-only keys move entries between the input and the list
                    ' and delete them. The key and the control name match one to one here.
                    Case "cmdIn2Lb"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.cmdIn2Lb, Text)
                    Case "cmdLb2In"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.cmdLb2In, Text)
                    Case "cmdLstLoe"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.cmdLstLoe, Text)
                    Case "cmdLoeText"
                        GedRed.PaFrm.ToolTip1.SetToolTip(GedRed.PaFrm.cmdLoeText, Text)

                    ' Keys from here to butContin target the PrSel form through its own ToolTip1.
                    ' The lstProb text is shown on both the available list and the selected list.
                    Case "lstProb"
                        GedRed.PrSel.ToolTip1.SetToolTip(GedRed.PrSel.lstPava, Text)
                        GedRed.PrSel.ToolTip1.SetToolTip(GedRed.PrSel.lstPsel, Text)
                    Case "cmbSrt"
                        GedRed.PrSel.ToolTip1.SetToolTip(GedRed.PrSel.cmbSrt, Text)
                    ' The two move-all buttons are cmdProb1 and cmdProb4, and the two
                    ' move-selected buttons below are cmdProb2 and cmdProb3, so each key covers
                    ' both directions of movement.
                    Case "butMoveAll"
                        GedRed.PrSel.ToolTip1.SetToolTip(GedRed.PrSel.cmdProb1, Text)
                        GedRed.PrSel.ToolTip1.SetToolTip(GedRed.PrSel.cmdProb4, Text)
                    Case "butMoveSel"
                        GedRed.PrSel.ToolTip1.SetToolTip(GedRed.PrSel.cmdProb2, Text)
                        GedRed.PrSel.ToolTip1.SetToolTip(GedRed.PrSel.cmdProb3, Text)
                    Case "butCancel"
                        GedRed.PrSel.ToolTip1.SetToolTip(GedRed.PrSel.cmdCancel, Text)
                    Case "butAccept"
                        GedRed.PrSel.ToolTip1.SetToolTip(GedRed.PrSel.cmdAccept, Text)
                    Case "butContin"
                        GedRed.PrSel.ToolTip1.SetToolTip(GedRed.PrSel.cmdContin, Text)

                    ' Data-protection options follow. Several keys are shortened forms of the
                    ' control names (chkDprSfEltKi targets chkDprSfAddEltKi), so the target must
                    ' be checked case by case rather than inferred from the key.
                    Case "grpDsOption"
                        GedRed.ToolTip2.SetToolTip(GedRed.grpDsOption, Text)
                    Case "chkDprSfDeat"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDprSfDeat, Text)
                    Case "chkDprSfEltKi"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDprSfAddEltKi, Text)
                    Case "chkDprSfPaddP"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDprSfPaddP, Text)
                    Case "chkDprSfNoDate"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDprSfAddNoDate, Text)
                    Case "chkDprSfAftAll"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDprSfAftAll, Text)
                    Case "chkDprSfKiElt"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDprSfRemKiElt, Text)
                    Case "chkDprSfPremP"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDprSfRemPP, Text)
                    Case "chkDprSfRemNoDE"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDprSfRemNoDE, Text)
                    Case "chkDprSfAftDate"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDprSfAftDate, Text)
                    Case "chkDprSfAftDateB"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDprSfAftDateB, Text)
                    ' The lbl-prefixed keys in this block put their text on the check boxes, not
                    ' on labels.
                    Case "lblDprReplLoc"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkDprReplLoc, Text)
                    Case "lblDprRepl1stNam"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkDprRepVnam, Text)
                    Case "lblDprInit1stNam"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkDpr1Vnam, Text)
                    Case "lblDprBaseDat"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkDprBaseDat, Text)
                    Case "lblDprSuprDate"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkDprSupDate, Text)
                    Case "lblDprShowYr"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkDprDateYr, Text)
                    Case "lblDprSuprLoc"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkDprSuprLoc, Text)
                    ' The death text is attached to the numeric up-down control nudTod rather than
                    ' to a label.
                    Case "lblDprDeat"
                        GedRed.ToolTip1.SetToolTip(GedRed.nudTod, Text)
                    ' The birth text is applied to both the birth and the marriage up-down
                    ' controls, so the two always show the same hint.
                    Case "lblDprBirt"
                        GedRed.ToolTip1.SetToolTip(GedRed.nudGeburt, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.nudHeirat, Text)

                    ' The key chkDprList feeds chkDprPers, and chkDprSpec feeds chkDsIndi on
                    ' ToolTip2. As elsewhere, the mapping is explicit per key.
                    Case "chkDprIndi"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkDprSupIndi, Text)
                    Case "chkDprList"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkDprPers, Text)
                    Case "chkDprRule"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkDprRule, Text)
                    Case "chkDprSpec"
                        GedRed.ToolTip2.SetToolTip(GedRed.chkDsIndi, Text)
                    Case "rdbDataSel1"
                        GedRed.ToolTip2.SetToolTip(GedRed.rdbDataSel1, Text)
                    Case "rdbDataSel2"
                        GedRed.ToolTip2.SetToolTip(GedRed.rdbDataSel2, Text)
                    ' Record and tag-search controls follow, all registered with ToolTip1.
                    Case "chkRecAsso"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkRecAsso, Text)
                    Case "lblTagRec"
                        GedRed.ToolTip1.SetToolTip(GedRed.lblTagRec, Text)
                    Case "chkRecNote"
                        GedRed.ToolTip1.SetToolTip(GedRed.chkRecNote, Text)
                    Case "cmdShowExpl"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdShowExpl, Text)
                    Case "cmdSearch"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdSearch, Text)
                    Case "cmdCancel"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdCancel, Text)
                    Case "lblLvl1Tag"
                        GedRed.ToolTip1.SetToolTip(GedRed.lblLvl1Tag, Text)
                    Case "lblLvl2Tag"
                        GedRed.ToolTip1.SetToolTip(GedRed.lblLvl2Tag, Text)
                    Case "lblTypeTxt"
                        GedRed.ToolTip1.SetToolTip(GedRed.lblTypeTxt, Text)
                    ' One clear-all text is assigned to the four clear buttons beside the record,
                    ' level-1 tag, level-2 tag and type-text inputs.
                    Case "cmdClearAll"
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdTagRec, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdLvl1Tag, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdLvl2Tag, Text)
                        GedRed.ToolTip1.SetToolTip(GedRed.cmdTypeTxt, Text)
                    ' Reached by any key with no Case above, for example a misspelled key or one
                    ' whose control was removed.
                    Case Else
                        ' The bilingual warning appears only when boDevEnv is set, so outside that
                        ' mode unknown keys are skipped without feedback and the rest of the
                        ' entries still apply. Only the key, not the text, is shown to identify
                        ' the faulty line.
                        If GedRed.boDevEnv Then
                            MessageBox.Show("ToolTip-Wert / Value """ & name & """ nicht gefunden / not found",
                                            "Fehler in Sprachdatei / Error in Language File",
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Exclamation)
                        End If
                End Select
            End If
        End If
    End Sub
#End Region

End Class
