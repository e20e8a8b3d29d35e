' Assigns tooltip texts from language-file entries to the controls of this form, with one entry
' handled per call of LngToolTipBuild. The entry string is split at '=' into a key and a text. The
' key selects one or more controls, and the text becomes their tip on one of two ToolTip
' components, or on the status label directly. Keys without a matching case raise a warning only
' while boLngMsg is set. Callers decide the order of entries: a later entry with the same key
' replaces the earlier text, because SetToolTip keeps one text per control and component.
Option Strict On
Option Explicit On

Partial Public Class FrmGedcom
    Inherits Form

    ''' <summary>
    ''' s must not be Nothing, because s.Length is read without a check. An empty string passes the
    ''' first test as false and changes nothing.
    ''' </summary>
    Private Sub LngToolTipBuild(ByVal s As String)
        Dim MsgKey As String = ""
        Dim MsgText As String = ""
        If s.Length > 0 Then
            ' SplitNameText gets the whole entry and '=' as the separator, and what it leaves in
            ' MsgKey and MsgText drives everything below. If the key comes back empty, the entry
            ' is dropped without any message, unlike an unknown key, which reaches Case Else.
            Base.SplitNameText(MsgKey, MsgText, s, "="c)
            If Not MsgKey = "" Then
                ' Keys are language-file names and are not always control names: butNew sets
                ' cmdNeu and butClose sets cmdSchliessen. Renaming a control means editing its
                ' case here, and renaming a key means editing the language file as well, or the
                ' entry falls into Case Else. Example: an entry "butHelp=Show help" gives key
                ' butHelp, so cmdHilfe gets the tip "Show help".
                Select Case MsgKey
                    Case "stbMain"
                        ' tssLabel is a status strip item, not a Control, so ToolTip.SetToolTip
                        ' cannot accept it; its own ToolTipText property is set instead, and the
                        ' strip shows that tip itself.
                        tssLabel.ToolTipText = MsgText
                    Case "butNew"
                        ToolTip1.SetToolTip(cmdNeu, MsgText)
                    Case "butHelp"
                        ToolTip1.SetToolTip(cmdHilfe, MsgText)
                    Case "cmdHome"
                        ToolTip1.SetToolTip(cmdHome, MsgText)
                    Case "cmdExplHofname"
                        ' One key can feed several controls that share one text; here both Hofname
                        ' explanation buttons get the same tip.
                        ToolTip1.SetToolTip(cmdExplHofname, MsgText)
                        ToolTip1.SetToolTip(cmdExplHofname1, MsgText)
                    Case "butClose"
                        ToolTip1.SetToolTip(cmdSchliessen, MsgText)
                    Case "cmdEditDef"
                        ToolTip1.SetToolTip(cmdEditDef, MsgText)
                    Case "cmdDelDef"
                        ToolTip1.SetToolTip(cmdDelDef, MsgText)
                    Case "butSpecDefOnOff"
                        ToolTip1.SetToolTip(cmdSpezDefEinAus, MsgText)
                    Case "butStdDefOnOff"
                        ToolTip1.SetToolTip(cmdStdDefEinAus, MsgText)
                    Case "chkOptConc"
                        ToolTip1.SetToolTip(chkOptConc, MsgText)
                    Case "chkOptMarr"
                        ToolTip1.SetToolTip(chkOptMarr, MsgText)
                        ' chkOptName has no key of its own in this list and takes its tip from the
                        ' chkOptMarr entry, so the two always show the same text.
                        ToolTip1.SetToolTip(chkOptName, MsgText)
                    Case "chkOptPlac"
                        ToolTip1.SetToolTip(chkOptPlac, MsgText)
                    Case "lblOptPlac"
                        ToolTip1.SetToolTip(lblOptPlac, MsgText)
                    Case "lblTitlName"
                        ToolTip1.SetToolTip(lblTitlName, MsgText)
                    Case "cmbTitlName"
                        ToolTip1.SetToolTip(cmbTitlName, MsgText)
                    Case "chkOptBapm"
                        ToolTip1.SetToolTip(chkOptBapm, MsgText)
                    Case "chkEliEmpCont"
                        ToolTip1.SetToolTip(chkEliEmpCont, MsgText)
                    Case "chkSkipNoName"
                        ToolTip1.SetToolTip(chkSkipNoName, MsgText)
                    Case "chkOptBCDB"               ' // Die Zuordnung BIRT,CHR,DEAT,BURI > BCDB
                        ToolTip1.SetToolTip(chkOptBCDB, MsgText)
                    Case "rdbOptFrst"
                        ToolTip1.SetToolTip(rdbOptFrst, MsgText)
                    Case "rdbOptLast"
                        ToolTip1.SetToolTip(rdbOptLast, MsgText)
                    Case "rdbOptAll"
                        ' rdbOptAll uses ToolTip2 while rdbOptFrst and rdbOptLast use ToolTip1.
                        ' The component chosen decides whose settings apply when the tip is shown,
                        ' so keep the component when moving or copying a case.
                        ToolTip2.SetToolTip(rdbOptAll, MsgText)
                    Case "grpMethod"
                        ' A single grpMethod entry sets the same text on nine method group boxes
                        ' at once; a new method group needs a line here to get a tip.
                        ToolTip1.SetToolTip(grpBueOrtMeth, MsgText)
                        ToolTip1.SetToolTip(grpLebOrtMeth, MsgText)
                        ToolTip1.SetToolTip(grpHofNamMeth, MsgText)
                        ToolTip1.SetToolTip(grpHeirNamMeth, MsgText)
                        ToolTip1.SetToolTip(grpNonMarMeth, MsgText)
                        ToolTip1.SetToolTip(grpAddrMeth, MsgText)
                        ToolTip1.SetToolTip(grpOccuMeth, MsgText)
                        ToolTip1.SetToolTip(grpRufMeth, MsgText)
                        ToolTip1.SetToolTip(grpDsSpMeth, MsgText)
                    Case "grpRelMeth"
                        ToolTip1.SetToolTip(grpRelTagMeth, MsgText)
                    Case "grpAddrOpt"
                        ToolTip1.SetToolTip(grpAddrOpt, MsgText)
                    Case "chkAddrNam"
                        ToolTip1.SetToolTip(chkAddrNam, MsgText)
                    Case "grpOccu"
                        ToolTip2.SetToolTip(grpOccu, MsgText)
                    Case "grpRuf"
                        ToolTip2.SetToolTip(grpRuf, MsgText)
                    Case "grpRuf2"
                        ToolTip2.SetToolTip(grpRuf2, MsgText)
                        ToolTip2.SetToolTip(lstRuf2, MsgText)
                        ToolTip2.SetToolTip(lblRuf21, MsgText)
                    Case "cmdElKiAdds"
                        ToolTip2.SetToolTip(cmdElKiAdds, MsgText)
                    Case "lst2Asso"             ' // Erweiterte Optionen
                        ' The key lst2Asso sets the tip of the list lstRel3, so the key name does
                        ' not point to the control.
                        ToolTip1.SetToolTip(lstRel3, MsgText)
                    Case "txtMarNamTag"             ' // txtMarrNamTag
                        ToolTip1.SetToolTip(txtHeirNam1, MsgText)
                        ToolTip1.SetToolTip(txtHeirNam2, MsgText)
                    Case "txtMarNamAttr"             ' // Erweiterte Optionen
                        ToolTip1.SetToolTip(txtHeirNam3, MsgText)
                        ToolTip1.SetToolTip(txtHeirNam4, MsgText)
                    Case "chkMarNam"
                        ToolTip1.SetToolTip(chkMarNam, MsgText)
                    Case "grpNonMarTA1"
                        ToolTip1.SetToolTip(grpNonMar1, MsgText)
                        ToolTip1.SetToolTip(grpNonMar3, MsgText)
                    Case "txtNonMarTA1"
                        ToolTip1.SetToolTip(txtNonMar1, MsgText)
                    Case "grpNonMarTA2"
                        ToolTip1.SetToolTip(grpNonMar2, MsgText)
                    Case "txtNonMarTA2"
                        ToolTip1.SetToolTip(txtNonMar2, MsgText)
                    Case "lstNonMarTA3"
                        ToolTip1.SetToolTip(lstNonMar3, MsgText)
                    Case "txtNonMarTA3"
                        ToolTip1.SetToolTip(txtNonMar3, MsgText)
                    Case "grpSpPer"
                        ToolTip1.SetToolTip(grpSoPer, MsgText)
                    Case "txtSpDat"
                        ToolTip1.SetToolTip(grpSoPerDat, MsgText)
                    Case "chkSpGpIF"
                        ' Several keys named like check boxes or text boxes here (chkSpGpIF,
                        ' txtSpTag1 to txtSpTag3) set tips on labels, so the text appears when the
                        ' pointer rests on those labels.
                        ToolTip1.SetToolTip(lblSpGpI, MsgText)
                    Case "txtSpTag1"
                        ToolTip1.SetToolTip(lblSpGpT1, MsgText)
                    Case "txtSpTag2"
                        ToolTip1.SetToolTip(lblSpGpT2, MsgText)
                    Case "txtSpTag3"
                        ToolTip1.SetToolTip(lblSpGpNam, MsgText)
                    Case "butEraseData"
                        ' butEraseData gives one shared tip to three delete buttons.
                        ToolTip1.SetToolTip(cmdLoeSg, MsgText)
                        ToolTip1.SetToolTip(cmdLoeAdd1, MsgText)
                        ToolTip1.SetToolTip(cmdLoeAdd2, MsgText)
                        ' // Aufzeichnungsstandards
                    Case "grpIattr"
                        ' grpIattr sets the tip on all four standard group boxes, for attributes
                        ' and individual, family and other events.
                        ToolTip1.SetToolTip(grpIattr, MsgText)
                        ToolTip1.SetToolTip(grpIeven, MsgText)
                        ToolTip1.SetToolTip(grpFeven, MsgText)
                        ToolTip1.SetToolTip(grpLeven, MsgText)
                    Case "butMoveAll"
                        ' butMoveAll covers buttons 1 and 4 of the four groups Iattr, Ieven, Feven
                        ' and Leven, and butMoveSel below covers buttons 2 and 3. A new group of
                        ' this kind needs its buttons added to both cases.
                        ToolTip1.SetToolTip(cmdIattr1, MsgText)
                        ToolTip1.SetToolTip(cmdIeven1, MsgText)
                        ToolTip1.SetToolTip(cmdFeven1, MsgText)
                        ToolTip1.SetToolTip(cmdLeven1, MsgText)
                        ToolTip1.SetToolTip(cmdIattr4, MsgText)
                        ToolTip1.SetToolTip(cmdIeven4, MsgText)
                        ToolTip1.SetToolTip(cmdFeven4, MsgText)
                        ToolTip1.SetToolTip(cmdLeven4, MsgText)
                    Case "butMoveSel"
                        ToolTip1.SetToolTip(cmdIattr2, MsgText)
                        ToolTip1.SetToolTip(cmdIeven2, MsgText)
                        ToolTip1.SetToolTip(cmdFeven2, MsgText)
                        ToolTip1.SetToolTip(cmdLeven2, MsgText)
                        ToolTip1.SetToolTip(cmdIattr3, MsgText)
                        ToolTip1.SetToolTip(cmdIeven3, MsgText)
                        ToolTip1.SetToolTip(cmdFeven3, MsgText)
                        ToolTip1.SetToolTip(cmdLeven3, MsgText)
                    Case "butLoadGedPro"
                        ToolTip1.SetToolTip(cmdGedProLade, MsgText)
                    Case "butSaveGedPro"
                        ToolTip1.SetToolTip(cmdGedProSpeicher, MsgText)
                    Case "grpSkipTag"
                        ToolTip1.SetToolTip(grpSkipTag, MsgText)
                    Case "lblSkipTag1"
                        ToolTip1.SetToolTip(lblSkipTag1, MsgText)
                    Case "grpSkipEtype"
                        ToolTip1.SetToolTip(grpSkipEtype, MsgText)
                    Case "butAddSkip"
                        ' Each skip button key sets the matching button in both the tag and the
                        ' event type group, so both lists share the same text.
                        ToolTip1.SetToolTip(cmdSkipTag1, MsgText)
                        ToolTip1.SetToolTip(cmdSkipEtype1, MsgText)
                    Case "butDelAllSkip"
                        ToolTip1.SetToolTip(cmdSkipTag2, MsgText)
                        ToolTip1.SetToolTip(cmdSkipEtype2, MsgText)
                    Case "butDelSelSkip"
                        ToolTip1.SetToolTip(cmdSkipTag3, MsgText)
                        ToolTip1.SetToolTip(cmdSkipEtype3, MsgText)
                    Case "grpSkipSubTag"
                        ToolTip1.SetToolTip(grpSkipSubTag, MsgText)
                    Case "clbBCDBMD"
                        ' The check-list boxes use ToolTip2, and clbStdGp and clbAsso take their
                        ' texts from the clbBCDBMD and clbIndFam entries instead of keys of their
                        ' own.
                        ToolTip2.SetToolTip(clbBCDBMD, MsgText)
                        ToolTip2.SetToolTip(clbStdGp, MsgText)
                    Case "clbIndFam"
                        ToolTip2.SetToolTip(clbIndFam, MsgText)
                        ToolTip2.SetToolTip(clbAsso, MsgText)
                    Case "clbName"
                        ToolTip2.SetToolTip(clbName, MsgText)
                    Case "clbNote"
                        ToolTip2.SetToolTip(clbNote, MsgText)
                    Case "clbObje"
                        ToolTip2.SetToolTip(clbObje, MsgText)
                    Case "clbPlac"
                        ToolTip2.SetToolTip(clbPlac, MsgText)
                    Case "clbRepo"
                        ToolTip2.SetToolTip(clbRepo, MsgText)
                    Case "clbSour"
                        ToolTip2.SetToolTip(clbSour, MsgText)
                    Case "lblSubTag3"
                        ' The key lblSubTag3 sets the label lblStdGp.
                        ToolTip1.SetToolTip(lblStdGp, MsgText)
                    Case "grpAdd1"
                        ToolTip1.SetToolTip(grpAdd1Tag, MsgText)
                    Case "lstAdd1Iattr"
                        ToolTip1.SetToolTip(lstAdd1Iat, MsgText)
                    Case "lstAdd1Ieven"
                        ToolTip1.SetToolTip(lstAdd1Iev, MsgText)
                    Case "lstAdd1Fam"
                        ToolTip1.SetToolTip(lstAdd1F, MsgText)
                    Case "lstAdd1Note"
                        ToolTip1.SetToolTip(lstAdd1N, MsgText)
                    Case "lstAdd1Repo"
                        ToolTip1.SetToolTip(lstAdd1R, MsgText)
                    Case "lstAdd1Sour"
                        ToolTip1.SetToolTip(lstAdd1S, MsgText)
                    Case "grpAdd2"
                        ToolTip1.SetToolTip(grpAdd2Tag, MsgText)
                    Case "lstAdd2Std"
                        ToolTip1.SetToolTip(lstAdd2Std, MsgText)
                    Case "lstAdd2Name"
                        ToolTip1.SetToolTip(lstAdd2Name, MsgText)
                    Case "lstAdd2BCDB"
                        ToolTip1.SetToolTip(lstAdd2BCDB, MsgText)
                    Case "lstAdd2MD"
                        ToolTip1.SetToolTip(lstAdd2MD, MsgText)
                    Case "lstAdd2Add1"
                        ToolTip1.SetToolTip(lstAdd2Add1, MsgText)
                    Case "lstAdd2Spec"
                        ToolTip1.SetToolTip(lstAdd2Spec, MsgText)
                    Case "cmbAddGrp"
                        ' The cmbAddGrp, txtAddTag, txtAddName, cmdAddDel and cmdAddAdd keys each
                        ' set the paired controls of the Add1 and Add2 groups, so both groups
                        ' always show identical texts.
                        ToolTip1.SetToolTip(cmbAdd1Grp, MsgText)
                        ToolTip1.SetToolTip(cmbAdd2Grp, MsgText)
                    Case "txtAddTag"
                        ToolTip1.SetToolTip(txtAdd1Tag, MsgText)
                        ToolTip1.SetToolTip(txtAdd2Tag, MsgText)
                    Case "txtAddName"
                        ToolTip1.SetToolTip(txtAdd1Name, MsgText)
                        ToolTip1.SetToolTip(txtAdd2Name, MsgText)
                    Case "cmdAddDel"
                        ToolTip1.SetToolTip(cmdAdd1Del, MsgText)
                        ToolTip1.SetToolTip(cmdAdd2Del, MsgText)
                    Case "cmdAddAdd"
                        ToolTip1.SetToolTip(cmdAdd1Add, MsgText)
                        ToolTip1.SetToolTip(cmdAdd2Add, MsgText)
                    Case "butAddMove1"
                        ' butAddMove1 sets both the up and the down buttons of both sort pairs, so
                        ' the text must describe moving in either direction.
                        ToolTip1.SetToolTip(cmdSrtUp1, MsgText)
                        ToolTip1.SetToolTip(cmdSrtDwn1, MsgText)
                        ToolTip1.SetToolTip(cmdSrtUp2, MsgText)
                        ToolTip1.SetToolTip(cmdSrtDwn2, MsgText)
                    Case "butDelName"
                        ToolTip1.SetToolTip(cmdLoeAdd1Ein, MsgText)
                        ToolTip1.SetToolTip(cmdLoeAdd2Ein, MsgText)
                    Case "cmdOff"
                        ToolTip1.SetToolTip(cmdOff, MsgText)
                    Case Else
                        ' An unknown key shows a warning only while boLngMsg is True. Otherwise it
                        ' is ignored, and the controls keep whatever tip they had before. The
                        ' message includes the key, so the faulty entry can be found in the
                        ' language file.
                        If boLngMsg Then
                            MessageBox.Show("ToolTip-Wert / Value """ & MsgKey & """ nicht gefunden / not found",
                                            "Fehler in Sprachdatei / Error in Language File",
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                End Select
            End If
        End If
    End Sub
End Class
