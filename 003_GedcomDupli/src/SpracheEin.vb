' Loads the user-interface language from a line-based text file and writes its strings into shared
' program state and onto the forms. GetLngData is the entry point: it opens the file named by the
' first entry of GedDup.sGedLng inside GedDup.sLngDir and reads it line by line. It keeps a
' section number that decides how each following entry line is handled. Message sections are sized
' from their header and handed to Base.LngTxtBuild together with an array on GedDup. Form-text and
' tooltip sections go to LngFrmTextBuild and LngToolTipBuild, which map each name=text pair onto
' controls of GedDup, its child forms and frmSymbols, so those objects have to be reachable when
' GetLngData runs.
Imports System.IO
Imports System.Text

''' <summary>
''' Holds no fields of its own; every result lands in members of GedDup, its child forms or
''' frmSymbols, so the class only translates file entries into assignments on those targets.
''' </summary>
Public Class SpracheEin
    ''' <summary>
    ''' Reads the language file once from top to bottom. Lines beginning with "//" or a space are
    ''' skipped, and so are empty lines. A line starting with "[" opens a section, and any other
    ''' line is an entry for the current section. The section lives only in the local i, so entries
    ''' before the first recognised header, or under an unrecognised one, are dropped.
    ''' </summary>
    Sub GetLngData()

        ' Created before the Try below, so a failure while opening propagates without reaching
        ' Finally; once it is open, Finally closes it on every path.
        Dim Lr As StreamReader
        ' sMeldung and sFelder only build the bilingual error text; s holds the current line and t
        ' the array bound taken from a section header.
        Dim sGedLngFile, sFelder, sHeader, sMeldung, s, t As String
        ' s0 is the position of "(" in a header, l the length of the text between the parentheses,
        ' and s1 the start of a trailing "%//" comment in an entry.
        Dim l, s0, s1 As Integer
        ' Current section: 0 none or unknown, 1 MessagesD, 2 FormDataD, 3 FormTextD, 4
        ' FormToolTipD, 5 BaseMessages. Starting at 0 means entry lines that come before any
        ' header are ignored.
        Dim i As Short = 0

        ' Only the first element of sGedLng is used as the file name, and no separator is
        ' inserted, so sLngDir must already end with one for the path to point inside that folder.
        sGedLngFile = GedDup.sLngDir & GedDup.sGedLng(0)
        ' sHeader receives the path only when the file exists; otherwise the error branch ends the
        ' process and the reader is never created.
        If File.Exists(sGedLngFile) Then
            sHeader = sGedLngFile
        Else
            ' German half of the message; the English half in sFelder is appended after two line
            ' breaks so one dialog shows both languages, because no translated text can exist
            ' before this file is loaded.
            sMeldung = "Keine Sprachdatei im Verzeichnis """ & GedDup.sLngDir & """ gefunden !    " & vbCrLf &
                "Datei """ & GedDup.sGedLng(0) & """ in das Verzeichnis kopieren, danach Programm neu starten.    "
            sFelder = vbCrLf & vbCrLf &
                "Language file not found in folder """ & GedDup.sAppDir & "\lng"" !" & vbCrLf &
                "Copy file """ & GedDup.sGedLng(0) & """ into folder and restart program."
            ' The dialog is modal, so the process keeps running until the user confirms it; the
            ' End statement that follows then stops the whole application at once, without
            ' returning to the caller.
            MessageBox.Show(sMeldung & sFelder, "Sprachdatei Fehler / Language File Error",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End  ' Program terminates !
        End If
        ' Without a byte order mark the file is decoded with Encoding.Default, which on .NET
        ' Framework is the system ANSI code page; this StreamReader constructor still honours a
        ' BOM if one is present.
        Lr = New StreamReader(sHeader, System.Text.Encoding.Default)  ' ANSI lesen
        ' An exception raised while parsing, such as CInt on a non-numeric bound, leaves this
        ' method after Finally has closed the file; GetLngData itself catches nothing.
        Try

        '-------- Read in values -------------------------------------
        s = Lr.ReadLine
        ' ReadLine returns Nothing at end of file, which is the only way out of the loop; every
        ' path through the body reaches the ReadLine at the bottom.
        Do While s IsNot Nothing
            ' The Length test comes last but still rejects empty lines, because an empty string
            ' starts with neither "//" nor " ". Indenting a line by one space therefore makes the
            ' parser ignore it, whether it is a header or an entry.
            If Not s.StartsWith("//") AndAlso Not s.StartsWith(" ") AndAlso s.Length > 0 Then
                ' Headers are recognised only at column one, and any header replaces the current
                ' section, even one whose name is unknown.
                If s.StartsWith("[") Then
                    ' Worked example for "[MessagesD](150)": "(" is at index 11 and ")" at 15, so
                    ' l = 15 - 11 - 1 = 3 and t becomes "150".
                    s0 = s.IndexOf("(")
                    ' Without parentheses both IndexOf calls return -1, giving s0 = -1 and l = -1
                    ' - (-1) - 1 = -1, so the default below is taken. Empty parentheses "()" give
                    ' l = 0 and fall back as well.
                    l = s.IndexOf(")") - s0 - 1
                    ' s0 > 0 holds whenever "(" exists, because "[" occupies index 0. l > 0 needs
                    ' ")" after "(" with at least one character between them, and the characters
                    ' themselves are not checked, so a non-numeric value makes CInt throw.
                    If s0 > 0 AndAlso l > 0 Then
                        t = s.Substring(s0 + 1, l)
                    Else
                        ' Upper bound used when the header gives none; only the three sections
                        ' that size an array read it.
                        t = "200"
                    End If
                    ' StartsWith is used, so anything after the bracketed name, including the
                    ' "(n)" part, does not change which section is chosen.
                    If s.StartsWith("[MessagesD]") Then
                        i = 1
                        ' ReDim without Preserve discards any earlier contents and makes indexes 0
                        ' through CInt(t) valid, for example 151 slots for "(150)". It runs at the
                        ' header, before the section's first entry, so a section that appears
                        ' twice starts over with a fresh array.
                        ReDim GedDup.lMs(CInt(t))
                    ElseIf s.StartsWith("[FormDataD]") Then
                        i = 2
                        ' Same sizing rule, applied to lFd, the array that section 2 entries are
                        ' passed to.
                        ReDim GedDup.lFd(CInt(t))
                    ElseIf s.StartsWith("[FormTextD]") Then
                        ' Form captions and tooltips are applied to controls immediately and need
                        ' no array, so the "(n)" part of these headers is parsed but not used.
                        i = 3
                    ElseIf s.StartsWith("[FormToolTipD]") Then
                        i = 4
                    ElseIf s.StartsWith("[BaseMessages]") Then
                        i = 5
                        ' Same sizing rule for lMb, the target of section 5 entries.
                        ReDim GedDup.lMb(CInt(t))
                    Else
                        ' Any other bracketed header switches processing off until the next known
                        ' header, so the entries under it are read and discarded.
                        i = 0
                    End If

                ElseIf i > 0 Then
                    ' Only "%//" starts a trailing comment, so a value may contain a plain "//".
                    ' Example: "butClose=Close   %// main form" is cut to "butClose=Close   " and
                    ' trimmed to "butClose=Close".
                    s1 = s.IndexOf("%//")
                    If s1 > -1 Then
                        ' TrimEnd removes the blanks between text and comment. It runs before the
                        ' escape codes are expanded, so a space written as %b survives at the end
                        ' of a value.
                        s = s.Substring(0, s1).TrimEnd
                    End If
                    ' Replacements run in the order %b, %s, %n over the whole line, name included,
                    ' and replace every occurrence, so none of these three markers can appear
                    ' literally in an entry.
                    s = s.Replace("%b", " ")
                    ' The HTML entity is inserted as literal text, not as a space character.
                    ' Wherever the text is not rendered as HTML, %s shows up as "&nbsp;".
                    s = s.Replace("%s", "&nbsp;")
                    ' vbNewLine is CR+LF, so each %n becomes a two-character line break inside
                    ' message and caption texts.
                    s = s.Replace("%n", vbNewLine)
                    ' The same entry text is interpreted according to the header that last set i.
                    Select Case i
                        Case 1
                            ' i can only be 1 after the ReDim at a [MessagesD] header, so lMs is
                            ' already sized when the first entry of that section arrives.
                            GedDup.Base.LngTxtBuild(s, GedDup.lMs)
                        Case 2
                            ' Same helper; section 2 entries go into lFd.
                            GedDup.Base.LngTxtBuild(s, GedDup.lFd)
                        Case 3
                            ' Captions are not stored anywhere else; if no case matches the key,
                            ' the entry has no effect.
                            LngFrmTextBuild(s)
                        Case 4
                            ' Tooltip entries are likewise applied at once and not kept.
                            LngToolTipBuild(s)
                        Case 5
                            ' Third array, lMb, filled the same way as lMs and lFd.
                            GedDup.Base.LngTxtBuild(s, GedDup.lMb)
                    End Select
                End If
            End If
            ' The only place the next line is read, so skipped and processed lines advance the
            ' loop in the same way.
            s = Lr.ReadLine
        Loop
        Finally
            ' Runs on normal completion and on exceptions and releases the file; Lr cannot be
            ' Nothing here because it was assigned before Try.
            Lr.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Handles one FormTextD entry of the form name=text. The key is the name used in the language
    ''' file and often differs from the control it sets (chkEli_Fn sets chkEli_Vn, tabList sets
    ''' tabDupl). One key may also caption several controls on different forms. Renaming a control
    ''' means changing only this Select Case, while renaming a key means changing both this code and
    ''' every language file.
    ''' </summary>
    Private Sub LngFrmTextBuild(ByVal s As String)

        ' Build form texts / Formularbeschriftungen erstellen

        Dim sName, sText, t2(1) As String
        ' Both start empty, so sName stays empty unless SplitNameText assigns it, and an entry
        ' without a name is skipped below.
        sName = ""
        sText = ""
        ' Default list contents, fresh for every entry because t2 is local; the arr keys pass t2
        ' to String2Arr and then use whatever it holds.
        t2(0) = "Kölner Phonetik" : t2(1) = "Soundex"

        ' GetLngData never passes an empty line, but this check keeps an empty string away from
        ' SplitNameText when the method is called directly.
        If s.Length > 0 Then
            ' Splits at "=" into key and caption. GetLngData has already expanded the escape
            ' codes, so sText may contain line breaks or the literal "&nbsp;".
            GedDup.Base.SplitNameText(sName, sText, s, "="c)
            If sName <> "" Then
                ' A key listed twice in the file is applied twice, and the later text wins.
                Select Case sName
                    Case "frmName"
                        ' The title is also stored in PgmName, so code that shows the program name
                        ' uses the translated text.
                        GedDup.Text = sText : GedDup.PgmName = sText
                    Case "grpGedFile"
                        GedDup.grpGedDatei.Text = sText
                    Case "butValid"
                        GedDup.cmdStart.Text = sText
                    Case "butCancel"
                        ' One Cancel caption is shared by the main form and five child forms;
                        ' giving these forms different wording would need separate keys.
                        GedDup.cmdCancel.Text = sText : GedDup.MshowDup.cmdCancel.Text = sText : GedDup.Medit.cmdCancel.Text = sText
                        GedDup.Sedit.cmdCancel.Text = sText : GedDup.Ledit.cmdCancel.Text = sText : GedDup.Todo.cmdCancel.Text = sText
                    Case "butClose"
                        ' One Close caption serves the main form, Merge, Sync, both option forms
                        ' and both show forms; on Merge and Sync it goes to their cmdReturn
                        ' button.
                        GedDup.cmdSchliessen.Text = sText : GedDup.Merge.cmdReturn.Text = sText : GedDup.Sync.cmdReturn.Text = sText
                        GedDup.Mopt.cmdClose.Text = sText : GedDup.Sopt.cmdClose.Text = sText
                        GedDup.MshowDup.cmdClose.Text = sText : GedDup.MshowRec.cmdClose.Text = sText
                    Case "butReturn"
                        GedDup.Medit.cmdClose.Text = sText : GedDup.Sedit.cmdClose.Text = sText : GedDup.Ledit.cmdClose.Text = sText
                        GedDup.Todo.cmdReturn.Text = sText
                    Case "butDelLog"
                        GedDup.cmdDelLog.Text = sText
                    Case "butMerge"
                        GedDup.cmdMerge.Text = sText
                    Case "tabBaseOption"
                        GedDup.tabOptBase.Text = sText
                    Case "cmdDelDef"
                        GedDup.cmdDelDef.Text = sText
                    Case "grpCheck"
                        GedDup.grpCheck.Text = sText
                    Case "chkUidOnly"
                        GedDup.chkUidOnly.Text = sText
                    Case "rdbComp1Ged"
                        GedDup.rdbComp1Ged.Text = sText
                    Case "rdbComp2Ged"
                        GedDup.rdbComp2Ged.Text = sText
                    Case "grpReadOption"
                        GedDup.grpReadOption.Text = sText
                    Case "lblEliSpChar"
                        GedDup.lblEliSpChar.Text = sText
                    Case "chkEli_Fn"
                        ' Keys ending in _Fn and _Ln caption the controls ending in _Vn and _Nn;
                        ' the file uses the key spelling and this code uses the control name.
                        GedDup.chkEli_Vn.Text = sText
                    Case "chkEli_Ln"
                        GedDup.chkEli_Nn.Text = sText
                    Case "chkEli_On"
                        GedDup.chkEli_On.Text = sText
                    Case "chkEli_Date"
                        GedDup.chkEli_Date.Text = sText
                    Case "lblVnMod"
                        GedDup.lblVnMod.Text = sText
                    Case "chkVnRepRom"
                        GedDup.chkVnRepRom.Text = sText
                    Case "chkVnDelNbr"
                        GedDup.chkVnDelNbr.Text = sText
                    Case "lblOthrOpts"
                        GedDup.lblOthrOpts.Text = sText
                    Case "lblOptPlac"
                        GedDup.lblOptPlac.Text = sText
                    Case "grpSkipName"
                        GedDup.grpSkipName.Text = sText
                    Case "lblSkipName1"
                        GedDup.lblSkipName1.Text = sText
                        ' lblSkipName1 also captions lblSkipDup1, so both skip groups always show
                        ' the same first label.
                        GedDup.lblSkipDup1.Text = sText
                    Case "lblSkipName2"
                        GedDup.lblSkipName2.Text = sText
                    Case "grpIdOpt"
                        GedDup.grpIdOpt.Text = sText
                    Case "chkIdOpt"
                        GedDup.chkIdOpt.Text = sText
                    Case "lblIdOpt"
                        GedDup.lblIdOpt.Text = sText
                    Case "grpOutOption"
                        GedDup.grpOutOption.Text = sText
                    Case "chkChangeDate"
                        GedDup.chkChangeDate.Text = sText
                    Case "lblChangeDate"
                        GedDup.lblChangeDate.Text = sText
                    Case "chkMultTagList"
                        GedDup.chkMultTagList.Text = sText
                    Case "chkDateListTxt"
                        GedDup.chkDateListTxt.Text = sText
                    Case "chkHtmlLog"
                        GedDup.chkHtmlLog.Text = sText
                    Case "grpGdsdFile"
                        GedDup.grpGdsdDatei.Text = sText
                    Case "tabFile"
                        GedDup.tabFile.Text = sText
                    Case "grpFileKey"
                        GedDup.grpFileKey.Text = sText
                    Case "rdbFileKey1"
                        GedDup.rdbFileKey1.Text = sText
                    Case "rdbFileKey2"
                        GedDup.rdbFileKey2.Text = sText
                    Case "grpNoDupFile"
                        GedDup.grpNoDupDatei.Text = sText
                    Case "lblFileExpl"
                        GedDup.lblFileExpl.Text = sText
                    Case "lblDelList"
                        GedDup.lblDelList.Text = sText
                    Case "cmdDelData"
                        GedDup.cmdDelData.Text = sText
                    Case "cmdDelRec"
                        GedDup.cmdDelRec.Text = sText
                    Case "tabOptDupl"
                        GedDup.tabOptDupl.Text = sText
                    Case "grpDupOptGeneral"
                        GedDup.grpDupOptGeneral.Text = sText
                    Case "chkDupSex"
                        GedDup.chkDupSex.Text = sText
                    Case "lblFormComp"
                        GedDup.lblFormComp.Text = sText
                    Case "arrFormComp"
                        ' String2Arr receives the caption and t2; the combo box is cleared before
                        ' AddRange, so loading the language again never duplicates items.
                        GedDup.Base.String2Arr(sText, t2, True)
                        GedDup.cmbFormComp.Items.Clear()
                        GedDup.cmbFormComp.Items.AddRange(t2)
                    Case "lblMinDat"
                        GedDup.lblMinDat.Text = sText
                    Case "lblMinDatExpl"
                        GedDup.lblMinDatExpl.Text = sText
                    Case "grpDupOption"
                        GedDup.grpDupOption.Text = sText
                    Case "lblDupExpl"
                        GedDup.lblDupExpl.Text = sText
                    Case "chkDupNnam"
                        GedDup.chkDupNnam.Text = sText
                    Case "lblDupNnamSep"
                        ' lblDupNnamSep and lblDupOnamSep share one text.
                        GedDup.lblDupNnamSep.Text = sText : GedDup.lblDupOnamSep.Text = sText
                    Case "chkDupLoc"
                        ' Key and control names diverge here: chkDupLoc captions chkDupOnam, and
                        ' the next two keys caption chkMul1Nnam and chkMul1Onam.
                        GedDup.chkDupOnam.Text = sText
                    Case "chkMultNnam"
                        GedDup.chkMul1Nnam.Text = sText
                    Case "chkMultLoc"
                        GedDup.chkMul1Onam.Text = sText
                    Case "chkDupVnam"
                        GedDup.chkDupVnam.Text = sText
                    Case "lblMultVnam"
                        GedDup.lblMultVnam.Text = sText
                    Case "rdbDupFnAllEx"
                        ' The rdbDupFn keys caption the rdbDupVn radio buttons.
                        GedDup.rdbDupVnAllEx.Text = sText
                    Case "rdbDupFn1"
                        GedDup.rdbDupVn1.Text = sText
                    Case "rdbDupFn2"
                        GedDup.rdbDupVn2.Text = sText
                    Case "rdbDupFnAllBel"
                        GedDup.rdbDupVnAllBel.Text = sText
                    Case "chkDupDate"
                        GedDup.chkDupDate.Text = sText
                    Case "lblDupDate"
                        GedDup.lblDupDate.Text = sText
                    Case "chkDup0Date"
                        GedDup.chkDup0Date.Text = sText
                    Case "chkDupDateExakt"
                        GedDup.chkDupDateExakt.Text = sText
                    Case "lblDupDateComp"
                        GedDup.lblDupDateComp.Text = sText
                    Case "arrDupDateComp"
                        ' Same pattern as arrFormComp; because each entry is a separate call, t2
                        ' still holds the two defaults from the top of this call when String2Arr
                        ' receives it.
                        GedDup.Base.String2Arr(sText, t2, True)
                        GedDup.cmbDupDateComp.Items.Clear()
                        GedDup.cmbDupDateComp.Items.AddRange(t2)
                    Case "lblDupDateTyp"
                        GedDup.lblDupDateTyp.Text = sText
                    Case "arrDupDateTyp"
                        GedDup.Base.String2Arr(sText, t2, True)
                        GedDup.cmbDupDateTyp.Items.Clear()
                        GedDup.cmbDupDateTyp.Items.AddRange(t2)
                    Case "grpDupOptAus"
                        GedDup.grpDupOptAus.Text = sText
                    Case "lblListOut"
                        GedDup.lblListOut.Text = sText
                    Case "grpSkipDup"
                        GedDup.grpSkipDup.Text = sText
                    Case "lblSkipDup2"
                        GedDup.lblSkipDup2.Text = sText
                    Case "lblDupOptAus"
                        ' Key lblDupOptAus captions the control lblOptAus.
                        GedDup.lblOptAus.Text = sText
                    Case "chkBirtOut"
                        GedDup.chkBirtOut.Text = sText
                    Case "chkDeatOut"
                        GedDup.chkDeatOut.Text = sText
                    Case "chkPlacOut"
                        GedDup.chkPlacOut.Text = sText
                    Case "chkOutAddData"
                        GedDup.chkOutAddData.Text = sText
                    Case "lblOutPlac"
                        GedDup.lblOutPlac.Text = sText
                    Case "tabResult"
                        GedDup.tabResult.Text = sText
                    Case "tabList"
                        ' Key tabList captions the tab page tabDupl.
                        GedDup.tabDupl.Text = sText
                    Case "lblFont"
                        ' Controls that exist on the main form, Merge and Sync get one text per
                        ' key; the B-suffixed buttons below share the caption of their unsuffixed
                        ' partners.
                        GedDup.lblFontDup.Text = sText : GedDup.Merge.lblFontDup.Text = sText : GedDup.Sync.lblFontDup.Text = sText
                    Case "cmdFams"
                        GedDup.cmdFams.Text = sText : GedDup.Merge.cmdFams.Text = sText : GedDup.Sync.cmdFams.Text = sText
                        GedDup.cmdFamsB.Text = sText : GedDup.Merge.cmdFamsB.Text = sText : GedDup.Sync.cmdFamsB.Text = sText
                    Case "cmdFamc"
                        GedDup.cmdFamc.Text = sText : GedDup.Merge.cmdFamc.Text = sText : GedDup.Sync.cmdFamc.Text = sText
                        GedDup.cmdFamcB.Text = sText : GedDup.Merge.cmdFamcB.Text = sText : GedDup.Sync.cmdFamcB.Text = sText
                    Case "cmdHW"
                        GedDup.cmdHW.Text = sText : GedDup.Merge.cmdHW.Text = sText : GedDup.Sync.cmdHW.Text = sText
                        GedDup.cmdHWB.Text = sText : GedDup.Merge.cmdHWB.Text = sText : GedDup.Sync.cmdHWB.Text = sText
                    Case "cmdChil"
                        GedDup.cmdChil.Text = sText : GedDup.Merge.cmdChil.Text = sText : GedDup.Sync.cmdChil.Text = sText
                        GedDup.cmdChilB.Text = sText : GedDup.Merge.cmdChilB.Text = sText : GedDup.Sync.cmdChilB.Text = sText

                    Case "frmMerge"
                        ' From here on the keys address Merge, and several of them also set the
                        ' matching control on Sync.
                        GedDup.Merge.Text = sText
                    Case "lblGed"
                        GedDup.Merge.lblIndi.Text = sText : GedDup.Sync.lblIndi.Text = sText
                    Case "lblGed1"
                        ' Each of these labels exists twice on Merge, once above the individual
                        ' list and once above the family list, and both receive the same caption.
                        GedDup.Merge.lblIndi1.Text = sText : GedDup.Merge.lblFam1.Text = sText
                    Case "lblGedN"
                        GedDup.Merge.lblIndiN.Text = sText : GedDup.Merge.lblFamN.Text = sText
                    Case "lblGed2"
                        GedDup.Merge.lblIndi2.Text = sText : GedDup.Merge.lblFam2.Text = sText
                    Case "lblFam"
                        GedDup.Merge.lblFam.Text = sText : GedDup.Sync.lblFam.Text = sText
                    Case "lblFamSel"
                        GedDup.Merge.lblFam1Sel.Text = sText : GedDup.Merge.lblFam2Sel.Text = sText
                        GedDup.Sync.lblFam1Sel.Text = sText : GedDup.Sync.lblFam2Sel.Text = sText
                    Case "lblBase"
                        ' On Sync the same text titles the group box grpBase instead of a label.
                        GedDup.Merge.lblBase.Text = sText : GedDup.Sync.grpBase.Text = sText
                    Case "rdbBasePers"
                        ' The base-record radio button and the delete button on Merge share a
                        ' caption; the family pair under the next key does the same.
                        GedDup.Merge.rdbBasePers.Text = sText : GedDup.Merge.cmdDelPers.Text = sText : GedDup.Sync.rdbBasePers.Text = sText
                    Case "rdbBaseFam"
                        GedDup.Merge.rdbBaseFam.Text = sText : GedDup.Merge.cmdDelFam.Text = sText : GedDup.Sync.rdbBaseFam.Text = sText
                    Case "grpSwitch"
                        GedDup.Merge.grpSwitch.Text = sText
                    Case "grpProcess"
                        GedDup.Merge.grpProcess.Text = sText
                    Case "cmdCopy"
                        GedDup.Merge.cmdCopy.Text = sText
                    Case "cmdDelete"
                        GedDup.Merge.cmdDelete.Text = sText
                    Case "cmdReplace"
                        GedDup.Merge.cmdReplace.Text = sText
                    Case "cmdChain"
                        GedDup.Merge.cmdChain.Text = sText
                    Case "grpChainM"
                        GedDup.Merge.grpChain.Text = sText
                    Case "rdbChainAfter"
                        GedDup.Merge.rdbChainAfter.Text = sText
                    Case "rdbChainBefor"
                        GedDup.Merge.rdbChainBefor.Text = sText
                    Case "lblChain"
                        GedDup.Merge.lblChain.Text = sText : GedDup.Sync.lblChain.Text = sText
                    Case "grpEdit"
                        GedDup.Merge.grpEdit.Text = sText
                    Case "lblDelRec"
                        GedDup.Merge.lblDelRec.Text = sText
                    Case "cmdAutoMerge"
                        ' Key cmdAutoMerge captions Merge.cmdAutoCopy.
                        GedDup.Merge.cmdAutoCopy.Text = sText
                    Case "cmdMerOpt"
                        ' Merge's option button and Sync's cmdSyncOpt share one caption.
                        GedDup.Merge.cmdMerOpt.Text = sText : GedDup.Sync.cmdSyncOpt.Text = sText
                    Case "cmdEditGed"
                        GedDup.Merge.cmdEditGed.Text = sText
                    Case "cmdSaveRec"
                        GedDup.Merge.cmdSaveRec.Text = sText
                    Case "cmdSaveFile"
                        GedDup.Merge.cmdSaveFile.Text = sText : GedDup.Sync.cmdSaveFile.Text = sText
                    Case "cmdAbbruch"
                        GedDup.Merge.cmdCancel.Text = sText : GedDup.Sync.cmdCancel.Text = sText
                    Case "frmMergeOption"
                        ' Mopt keys; where Sopt has a matching control, it receives the same text,
                        ' so both option dialogs use the same wording.
                        GedDup.Mopt.Text = sText
                    Case "grpAbfrage"
                        GedDup.Mopt.grpAbfrage.Text = sText : GedDup.Sopt.grpAbfrage.Text = sText
                    Case "chkBufferSave"
                        GedDup.Mopt.chkBufferSave.Text = sText : GedDup.Sopt.chkBufferSave.Text = sText
                    Case "chkMoveChil"
                        GedDup.Mopt.chkMoveChil.Text = sText
                    Case "chkMoveHW"
                        GedDup.Mopt.chkMoveHW.Text = sText
                    Case "chkMoveFamc"
                        GedDup.Mopt.chkMoveFamc.Text = sText
                    Case "chkMoveFams"
                        GedDup.Mopt.chkMoveFams.Text = sText
                    Case "chkCrossRef"
                        GedDup.Mopt.chkCrossRef.Text = sText
                    Case "chkOthRef"
                        GedDup.Mopt.chkOthRef.Text = sText
                    Case "chkFam1Pers"
                        GedDup.Mopt.chkFam1Pers.Text = sText
                    Case "grpAutoCopy"
                        GedDup.Mopt.grpAutoCopy.Text = sText
                    Case "lblAutoCopy"
                        GedDup.Mopt.lblAutoCopy.Text = sText
                    Case "chkMoveFamcAC"
                        GedDup.Mopt.chkMoveFamcAC.Text = sText
                    Case "chkMoveFamsAC"
                        GedDup.Mopt.chkMoveFamsAC.Text = sText
                    Case "chkMoveChilAC"
                        GedDup.Mopt.chkMoveChilAC.Text = sText
                    Case "chkMoveHWAC"
                        GedDup.Mopt.chkMoveHWAC.Text = sText
                    Case "chkMergeLiOut"
                        GedDup.Mopt.chkMergeLiOut.Text = sText
                    Case "grpMergeOption"
                        ' The merge option group caption also titles Sopt.grpSyncOption, and the
                        ' next keys pair Mopt and Sopt controls in the same way.
                        GedDup.Mopt.grpMergeOption.Text = sText : GedDup.Sopt.grpSyncOption.Text = sText
                    Case "chkMergeSortFile"
                        GedDup.Mopt.chkMergeSortFile.Text = sText : GedDup.Sopt.chkSyncSortFile.Text = sText
                    Case "lblTempGed"
                        GedDup.Mopt.lblTempGed.Text = sText : GedDup.Sopt.lblTempGed.Text = sText
                    Case "cmdMergeEgPk"
                        GedDup.Mopt.cmdMergeEgPk.Text = sText : GedDup.Sopt.cmdSyncEgPk.Text = sText
                    Case "frmShowDup"
                        GedDup.MshowDup.Text = sText
                    Case "lblDup1"
                        GedDup.MshowDup.lblDup1.Text = sText
                    Case "lblDup2"
                        GedDup.MshowDup.lblDup2.Text = sText
                    Case "chkDupData"
                        GedDup.MshowDup.chkDupData.Text = sText
                    Case "ColHead1"
                        ' Column header captions of MshowDup, set through their Text property like
                        ' the other controls.
                        GedDup.MshowDup.ColHead1.Text = sText
                    Case "ColHead2"
                        GedDup.MshowDup.ColHead2.Text = sText
                    Case "ColHead3"
                        GedDup.MshowDup.ColHead3.Text = sText

                    Case "lblEdit"
                        ' Medit and Sedit have the same set of labels and get identical captions;
                        ' Ledit uses its own L-suffixed keys further down.
                        GedDup.Medit.lblEdit.Text = sText
                        GedDup.Sedit.lblEdit.Text = sText
                    Case "lblEdit1"
                        GedDup.Medit.lblEdit1.Text = sText
                        GedDup.Sedit.lblEdit1.Text = sText
                    Case "lblEdit2"
                        GedDup.Medit.lblEdit2.Text = sText
                        GedDup.Sedit.lblEdit2.Text = sText
                    Case "lblEdit3"
                        GedDup.Medit.lblEdit3.Text = sText
                        GedDup.Sedit.lblEdit3.Text = sText
                    Case "lblEdit4"
                        GedDup.Medit.lblEdit4.Text = sText
                        GedDup.Sedit.lblEdit4.Text = sText
                    Case "arrFam"
                        GedDup.Base.String2Arr(sText, t2, True)
                        ' Arr2ArrList receives t2 with ";" as separator and fills GedDup.aFamTag
                        ' and GedDup.aFamTagNam. Together with frmName this is one of two keys
                        ' that change program data rather than only captions.
                        GedDup.Arr2ArrList(t2, GedDup.aFamTag, GedDup.aFamTagNam, ";"c)

                    Case "frmSymbols"
                        ' frmSymbols is reached through the Visual Basic default form instance
                        ' rather than a GedDup member, so the captions land on that instance.
                        frmSymbols.Text = sText
                    Case "lblSymbols"
                        frmSymbols.lblSymbols.Text = sText
                    Case "lblMergeSymbols"
                        frmSymbols.lblMergeSymbols.Text = sText

                    Case "frmSync"
                        GedDup.Sync.Text = sText
                    Case "lblSyncAct"
                        GedDup.Sync.lblSyncAct.Text = sText
                    Case "lblSyncActExp"
                        GedDup.Sync.lblSyncActExp.Text = sText
                    Case "lblSyncACo"
                        ' Several lblSync keys caption grpSync group boxes on Sync; the key does
                        ' not show whether the target is a label or a group.
                        GedDup.Sync.grpSyncACo.Text = sText
                    Case "lblSyncCop"
                        GedDup.Sync.grpSyncCop.Text = sText
                    Case "lblSyncErs"
                        GedDup.Sync.grpSyncErs.Text = sText
                    Case "lblSyncLoe"
                        GedDup.Sync.grpSyncLoe.Text = sText
                    Case "lblSyncKet"
                        GedDup.Sync.grpSyncKet.Text = sText
                    Case "lblSyncKetExp"
                        GedDup.Sync.lblSyncKetExp.Text = sText
                    Case "lblSyncEdi"
                        GedDup.Sync.grpSyncEdi.Text = sText
                    Case "lblSyncEdiRec"
                        GedDup.Sync.grpSyncEdiRec.Text = sText
                    Case "grpChainS"
                        ' Keys ending in S address Sync controls whose names match the unsuffixed
                        ' Merge keys above.
                        GedDup.Sync.grpChain.Text = sText
                    Case "rdbChainAfterS"
                        GedDup.Sync.rdbChainAfter.Text = sText
                    Case "rdbChainBeforS"
                        GedDup.Sync.rdbChainBefor.Text = sText
                    Case "lblSyncActSym"
                        GedDup.Sync.lblSyncActSym.Text = sText
                    Case "lblSyncActCol"
                        GedDup.Sync.lblSyncActCol.Text = sText
                    Case "grpEditS"
                        GedDup.Sync.grpEdit.Text = sText
                    Case "cmdEditGedN"
                        GedDup.Sync.cmdEditGedN.Text = sText
                    Case "cmdEditGedN2"
                        GedDup.Sync.cmdEditGedN2.Text = sText
                    Case "grpShowS"
                        GedDup.Sync.grpShow.Text = sText
                    Case "cmdSaveRecS"
                        GedDup.Sync.cmdSaveRec.Text = sText
                    Case "cmdMarkS"
                        GedDup.Sync.cmdMark.Text = sText

                    Case "frmSyncOption"
                        GedDup.Sopt.Text = sText
                    Case "chkSyncLiOut"
                        GedDup.Sopt.chkSyncLiOut.Text = sText
                    Case "chkActionMsg"
                        GedDup.Sopt.chkActionMsg.Text = sText
                    Case "chkNoDelMsg"
                        GedDup.Sopt.chkNoDelMsg.Text = sText
                    Case "grpAktion"
                        GedDup.Sopt.grpAktion.Text = sText
                    Case "chkCopyLvl1"
                        GedDup.Sopt.chkCopyLvl1.Text = sText
                    Case "chkEditPtrAll"
                        GedDup.Sopt.chkEditPtrAll.Text = sText
                    Case "chkDelHWC"
                        GedDup.Sopt.chkDelHWC.Text = sText
                    Case "chkAutoCopyLines"
                        ' chkAutoCopyLines exists on both option forms and shares one caption.
                        GedDup.Sopt.chkAutoCopyLines.Text = sText : GedDup.Mopt.chkAutoCopyLines.Text = sText

                    Case "frmGedEditL"
                        GedDup.Ledit.Text = sText
                    Case "lblEditL"
                        GedDup.Ledit.lblEdit.Text = sText
                    Case "lblEdit1L"
                        GedDup.Ledit.lblEdit1.Text = sText
                    Case "lblEdit2L"
                        GedDup.Ledit.lblEdit2.Text = sText
                    Case "lblEdit3L"
                        GedDup.Ledit.lblEdit3.Text = sText
                    Case "lblEdit4L"
                        GedDup.Ledit.lblEdit4.Text = sText
                    Case "lblEditAltL"
                        GedDup.Ledit.lblEditAlt.Text = sText
                    Case "lblEditNeuL"
                        ' Ledit's labels have their own keys, so they can be worded differently
                        ' from Medit and Sedit.
                        GedDup.Ledit.lblEditNeu.Text = sText

                    Case "frmTodo"
                        GedDup.Todo.Text = sText
                    Case "lblTodoExpl"
                        GedDup.Todo.lblTodoExpl.Text = sText
                    Case "cmdDelList"
                        GedDup.Todo.cmdDelList.Text = sText

                    Case Else
                        ' Unknown keys are reported only when boDevEnv is set; otherwise they are
                        ' ignored silently, and a misspelt key leaves the control's previous text
                        ' in place.
                        If GedDup.boDevEnv Then
                            MessageBox.Show("Forms-Wert / Value """ & sName & """ nicht gefunden / not found",
                                "Fehler in Sprachdatei / Error in Language File",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles one FormToolTipD entry. Each key selects both the control and the ToolTip component
    ''' (ToolTip0 to ToolTip3) of the form that shows the tip, and SetToolTip replaces the text that
    ''' component already held for the control. Keys overlap with FormTextD keys but are matched
    ''' separately, so butClose here sets a tip while in LngFrmTextBuild it sets a caption.
    ''' </summary>
    Private Sub LngToolTipBuild(ByVal s As String)

        ' Build ToolTip texts / ToolTip-Beschriftungen erstellen

        Dim sName, sText As String
        ' Same empty start as in LngFrmTextBuild; an entry without a usable name is skipped.
        sName = ""
        sText = ""

        If s.Length > 0 Then
            GedDup.Base.SplitNameText(sName, sText, s, "="c)
            If sName <> "" Then
                Select Case sName
                    Case "cmdHelp"
                        ' The help button tip is shared by the main form, Merge and Sync, each
                        ' through its own ToolTip1.
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdHilfe, sText)
                        GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.cmdHilfe, sText) : GedDup.Sync.ToolTip1.SetToolTip(GedDup.Sync.cmdHilfe, sText)
                    Case "cmdHome"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdHome, sText)
                    Case "cmdInitGdsd"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdInitGdsd, sText)
                    Case "butClose"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdSchliessen, sText)
                    Case "butValid"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdStart, sText)
                    Case "butCancel"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdCancel, sText)
                    Case "cmdEditHead"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdEditHead, sText)
                        ' One key covers a pair of buttons; cmdEditHead2 gets the same tip as
                        ' cmdEditHead, and cmdEdit2Ged below shares the tip of cmdEditGed.
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdEditHead2, sText)
                    Case "grpGedFile"
                        GedDup.ToolTip1.SetToolTip(GedDup.grpGedDatei, sText)
                    Case "butFlipGed"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdFlipGed, sText)
                    Case "butClear2Ged"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdClear2Ged, sText)
                    Case "butEditGed"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdEditGed, sText)
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdEdit2Ged, sText)
                    Case "butEditLog"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdEditLog, sText)
                        GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.cmdEditLog, sText) : GedDup.Sync.ToolTip1.SetToolTip(GedDup.Sync.cmdEditLog, sText)
                    Case "butDelLog"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdDelLog, sText)
                    Case "butMerge"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdMerge, sText)
                    Case "cmdEditDef"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdEditDef, sText)
                    Case "cmdDelDef"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdDelDef, sText)
                    Case "chkUidOnly"
                        ' Main-form tips are divided between ToolTip1 and ToolTip2, and the
                        ' component for each control is fixed by its key here.
                        GedDup.ToolTip2.SetToolTip(GedDup.chkUidOnly, sText)
                    Case "chkEli_Date"
                        GedDup.ToolTip2.SetToolTip(GedDup.chkEli_Date, sText)
                    Case "lblEliSpChar"
                        GedDup.ToolTip2.SetToolTip(GedDup.lblEliSpChar, sText)
                    Case "chkVnRepRom"
                        GedDup.ToolTip1.SetToolTip(GedDup.chkVnRepRom, sText)
                    Case "chkVnDelNbr"
                        GedDup.ToolTip2.SetToolTip(GedDup.chkVnDelNbr, sText)
                    Case "lblOptPlac"
                        GedDup.ToolTip1.SetToolTip(GedDup.lblOptPlac, sText)
                    Case "grpSkipName"
                        GedDup.ToolTip2.SetToolTip(GedDup.grpSkipName, sText)
                    Case "butAddSkip"
                        ' Add, delete-all and delete-selected buttons exist for both skip lists
                        ' and share their tips pairwise.
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdAddSkipName, sText)
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdAddSkipDup, sText)
                    Case "butDelAllSkip"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdDelAllSkipName, sText)
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdDelAllSkipDup, sText)
                    Case "butDelSelSkip"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdDelSelSkipName, sText)
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdDelSelSkipDup, sText)
                    Case "grpIdOpt"
                        GedDup.ToolTip2.SetToolTip(GedDup.grpIdOpt, sText)
                    Case "chkIdOpt"
                        GedDup.ToolTip2.SetToolTip(GedDup.chkIdOpt, sText)
                    Case "txtIdOpt"
                        GedDup.ToolTip2.SetToolTip(GedDup.txtIdOpt, sText)
                    Case "chkChangeDate"
                        GedDup.ToolTip2.SetToolTip(GedDup.chkChangeDate, sText)
                    Case "txtChangeDate"
                        GedDup.ToolTip2.SetToolTip(GedDup.txtChangeDate, sText)
                    Case "pnlOptOut"
                        GedDup.ToolTip2.SetToolTip(GedDup.pnlOptOut, sText)
                    Case "rdbFileKey1"
                        GedDup.ToolTip2.SetToolTip(GedDup.rdbFileKey1, sText)
                    Case "rdbFileKey2"
                        GedDup.ToolTip2.SetToolTip(GedDup.rdbFileKey2, sText)
                    Case "grpGdsdFile"
                        GedDup.ToolTip1.SetToolTip(GedDup.grpGdsdDatei, sText)
                    Case "grpNoDupFile"
                        GedDup.ToolTip2.SetToolTip(GedDup.grpNoDupDatei, sText)
                    Case "cmdNoDup"
                        GedDup.ToolTip2.SetToolTip(GedDup.cmdNoDup, sText)
                        ' cmdNoDup exists on the main form, Merge and Sync, and each gets the tip
                        ' through its own ToolTip2.
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdNoDup, sText) : GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.cmdNoDup, sText)
                    Case "cmdNoDupShow"
                        GedDup.ToolTip2.SetToolTip(GedDup.cmdNoDupShow, sText)
                    Case "cmdClearFile"
                        ' Keys cmdClearFile and cmdInitFile set tips on cmdClearNoDup and
                        ' cmdInitNoDup.
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdClearNoDup, sText)
                    Case "cmdDelData"
                        GedDup.ToolTip2.SetToolTip(GedDup.cmdDelData, sText)
                    Case "cmdDelRec"
                        GedDup.ToolTip2.SetToolTip(GedDup.cmdDelRec, sText)
                    Case "cmdInitFile"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdInitNoDup, sText)
                    Case "chkDateListTxt"
                        GedDup.ToolTip2.SetToolTip(GedDup.chkDateListTxt, sText)
                    Case "chkMultTagList"
                        GedDup.ToolTip1.SetToolTip(GedDup.chkMultTagList, sText)
                    Case "chkHtmlLog"
                        GedDup.ToolTip2.SetToolTip(GedDup.chkHtmlLog, sText)
                    Case "nudOutPlac"
                        GedDup.ToolTip2.SetToolTip(GedDup.nudOutPlac, sText)
                    Case "rdbDupFnAllEx"
                        ' As with the captions, the rdbDupFn keys target the rdbDupVn radio
                        ' buttons.
                        GedDup.ToolTip1.SetToolTip(GedDup.rdbDupVnAllEx, sText)
                    Case "rdbDupFn1"
                        GedDup.ToolTip1.SetToolTip(GedDup.rdbDupVn1, sText)
                    Case "rdbDupFn2"
                        GedDup.ToolTip1.SetToolTip(GedDup.rdbDupVn2, sText)
                    Case "rdbDupFnAllBel"
                        GedDup.ToolTip1.SetToolTip(GedDup.rdbDupVnAllBel, sText)
                    Case "nudDupDate"
                        GedDup.ToolTip1.SetToolTip(GedDup.nudDupDate, sText)
                    Case "chkDup0Date"
                        GedDup.ToolTip1.SetToolTip(GedDup.chkDup0Date, sText)
                    Case "chkDupDateExakt"
                        GedDup.ToolTip2.SetToolTip(GedDup.chkDupDateExakt, sText)
                    Case "cmbDupDateComp"
                        GedDup.ToolTip2.SetToolTip(GedDup.cmbDupDateComp, sText)
                    Case "cmbDupDateTyp"
                        GedDup.ToolTip2.SetToolTip(GedDup.cmbDupDateTyp, sText)
                    Case "grpSkipDup"
                        GedDup.ToolTip2.SetToolTip(GedDup.grpSkipDup, sText)
                    Case "chkDupSex"
                        GedDup.ToolTip1.SetToolTip(GedDup.chkDupSex, sText)
                    Case "chkDupNnam"
                        GedDup.ToolTip1.SetToolTip(GedDup.chkDupNnam, sText)
                    Case "txtDupNnamSep"
                        GedDup.ToolTip2.SetToolTip(GedDup.txtDupNnamSep, sText)
                    Case "txtDupOnamSep"
                        GedDup.ToolTip2.SetToolTip(GedDup.txtDupOnamSep, sText)
                    Case "chkDupLoc"
                        ' Key chkDupLoc sets the tip of chkDupOnam.
                        GedDup.ToolTip1.SetToolTip(GedDup.chkDupOnam, sText)
                    Case "chkMultNnam"
                        GedDup.ToolTip2.SetToolTip(GedDup.chkMul1Nnam, sText)
                    Case "chkMultLoc"
                        GedDup.ToolTip2.SetToolTip(GedDup.chkMul1Onam, sText)
                    Case "nudMinDat"
                        GedDup.ToolTip2.SetToolTip(GedDup.nudMinDat, sText)
                    Case "nudListOut"
                        GedDup.ToolTip2.SetToolTip(GedDup.nudListOut, sText)
                    Case "cmdFams"
                        GedDup.ToolTip2.SetToolTip(GedDup.cmdFams, sText)
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdFams, sText) : GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.cmdFams, sText)
                    Case "cmdFamc"
                        GedDup.ToolTip2.SetToolTip(GedDup.cmdFamc, sText)
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdFamc, sText) : GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.cmdFamc, sText)
                    Case "cmdHW"
                        GedDup.ToolTip2.SetToolTip(GedDup.cmdHW, sText)
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdHW, sText) : GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.cmdHW, sText)
                    Case "cmdChil"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdChil, sText)
                        GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.cmdChil, sText) : GedDup.Sync.ToolTip1.SetToolTip(GedDup.Sync.cmdChil, sText)
                    Case "txtTarget"
                        ' txtTarget and cmdTarget address the txtZielDup and cmdZielDup controls
                        ' on all three forms.
                        GedDup.ToolTip1.SetToolTip(GedDup.txtZielDup, sText)
                        GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.txtZielDup, sText) : GedDup.Sync.ToolTip1.SetToolTip(GedDup.Sync.txtZielDup, sText)
                    Case "cmdTarget"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdZielDup, sText)
                        GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.cmdZielDup, sText) : GedDup.Sync.ToolTip1.SetToolTip(GedDup.Sync.cmdZielDup, sText)
                    Case "cmdCopyDup"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdCopyDup, sText)
                    Case "cmdCopyAllDup"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdCopyAllDup, sText)
                    Case "cmdBrowseDup"
                        GedDup.ToolTip1.SetToolTip(GedDup.cmdBrowseDup, sText)

                    Case "lstGed1"
                        ' Merge uses ToolTip0 only for its list boxes, and each key sets the
                        ' individual and the family list of the same column.
                        GedDup.Merge.ToolTip0.SetToolTip(GedDup.Merge.lstIndi1, sText) : GedDup.Merge.ToolTip0.SetToolTip(GedDup.Merge.lstFam1, sText)
                    Case "lstGedN"
                        GedDup.Merge.ToolTip0.SetToolTip(GedDup.Merge.lstIndiN, sText) : GedDup.Merge.ToolTip0.SetToolTip(GedDup.Merge.lstFamN, sText)
                    Case "lstGed2"
                        GedDup.Merge.ToolTip0.SetToolTip(GedDup.Merge.lstIndi2, sText) : GedDup.Merge.ToolTip0.SetToolTip(GedDup.Merge.lstFam2, sText)
                    Case "cmbFam1"
                        ' cmbFam1 gives one tip to both family combo boxes on Merge and on Sync;
                        ' there is no separate cmbFam2 key.
                        GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.cmbFam1, sText) : GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.cmbFam2, sText)
                        GedDup.Sync.ToolTip1.SetToolTip(GedDup.Sync.cmbFam1, sText) : GedDup.Sync.ToolTip1.SetToolTip(GedDup.Sync.cmbFam2, sText)
                    Case "lblGed1"
                        GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.lblIndi1, sText) : GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.lblFam1, sText)
                    Case "lblGedN"
                        GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.lblIndiN, sText) : GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.lblFamN, sText)
                    Case "lblGed2"
                        GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.lblIndi2, sText) : GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.lblFam2, sText)
                    Case "pnlFam1"
                        GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.pnlFam1, sText) : GedDup.Merge.ToolTip1.SetToolTip(GedDup.Merge.pnlFam2, sText)
                    Case "pnlBase"
                        ' Merge gets this tip on the panel pnlBase and Sync on the group box
                        ' grpBase.
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.pnlBase, sText) : GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.grpBase, sText)
                    Case "cmdShowDup"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdShowDup, sText)
                    Case "grpSwitch"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.grpSwitch, sText)
                    Case "grpProcess"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.grpProcess, sText)
                    Case "cmdShowRec"
                        ' ToolTip3 on Merge carries the tips of the record display and several
                        ' action buttons, and ToolTip2 carries the rest.
                        GedDup.Merge.ToolTip3.SetToolTip(GedDup.Merge.cmdShowRec, sText)
                    Case "cmdCopy"
                        GedDup.Merge.ToolTip3.SetToolTip(GedDup.Merge.cmdCopy, sText)
                    Case "cmdDelete"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdDelete, sText)
                    Case "cmdReplace"
                        GedDup.Merge.ToolTip3.SetToolTip(GedDup.Merge.cmdReplace, sText)
                    Case "cmdChain"
                        GedDup.Merge.ToolTip3.SetToolTip(GedDup.Merge.cmdChain, sText)
                    Case "cmdEditNeu"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdEditNeu, sText)
                    Case "rdbChainAfter"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.rdbChainAfter, sText)
                    Case "rdbChainBefor"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.rdbChainBefor, sText)
                    Case "lblChain"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.lblChain, sText) : GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.lblChain, sText)
                    Case "cmdSymbols"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdSymbols, sText)
                    Case "lblDelRec"
                        GedDup.Merge.ToolTip3.SetToolTip(GedDup.Merge.lblDelRec, sText)
                    Case "cmdAutoCopy"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdAutoCopy, sText)
                    Case "cmdEditGed"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdEditGed, sText)
                    Case "cmdEditMer"
                        ' Key cmdEditMer sets the tip of Merge.cmdMergeLog.
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdMergeLog, sText)
                    Case "cmdSaveRec"
                        GedDup.Merge.ToolTip3.SetToolTip(GedDup.Merge.cmdSaveRec, sText)
                    Case "cmdGedTmp"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdGedTmp, sText)
                    Case "cmdSaveFile"
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdSaveFile, sText)
                    Case "cmdReturnM"
                        ' cmdReturnM sets the return button tip on both Merge and Sync.
                        GedDup.Merge.ToolTip2.SetToolTip(GedDup.Merge.cmdReturn, sText) : GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.cmdReturn, sText)
                    Case "chkMergeSortFile"
                        ' These two option-form checkboxes get their tip from the main form's
                        ' ToolTip2, not from a component on Mopt or Sopt.
                        GedDup.ToolTip2.SetToolTip(GedDup.Mopt.chkMergeSortFile, sText) : GedDup.ToolTip2.SetToolTip(GedDup.Sopt.chkSyncSortFile, sText)
                    Case "butCancelE"
                        ' butCancelE covers all three editor forms, while butReturnE below only
                        ' reaches Medit.
                        GedDup.Medit.ToolTip1.SetToolTip(GedDup.Medit.cmdCancel, sText) : GedDup.Sedit.ToolTip1.SetToolTip(GedDup.Sedit.cmdCancel, sText)
                        GedDup.Ledit.ToolTip1.SetToolTip(GedDup.Ledit.cmdCancel, sText)
                    Case "butReturnE"
                        GedDup.Medit.ToolTip1.SetToolTip(GedDup.Medit.cmdClose, sText)
                    Case "cmdShowRecS"
                        GedDup.Sync.ToolTip3.SetToolTip(GedDup.Sync.cmdShowRec, sText)
                    Case "grpSyncACo"
                        GedDup.Sync.ToolTip3.SetToolTip(GedDup.Sync.grpSyncACo, sText)
                    Case "grpSyncCop"
                        GedDup.Sync.ToolTip3.SetToolTip(GedDup.Sync.grpSyncCop, sText)
                    Case "grpSyncEdiLin"
                        ' Key grpSyncEdiLin sets the tip of Sync.grpSyncEdi.
                        GedDup.Sync.ToolTip3.SetToolTip(GedDup.Sync.grpSyncEdi, sText)
                    Case "grpSyncEdiRec"
                        GedDup.Sync.ToolTip3.SetToolTip(GedDup.Sync.grpSyncEdiRec, sText)
                    Case "grpSyncErs"
                        GedDup.Sync.ToolTip3.SetToolTip(GedDup.Sync.grpSyncErs, sText)
                    Case "grpSyncLoe"
                        GedDup.Sync.ToolTip3.SetToolTip(GedDup.Sync.grpSyncLoe, sText)
                    Case "grpSyncKet"
                        ' The chain group and its explanation label share one tip.
                        GedDup.Sync.ToolTip3.SetToolTip(GedDup.Sync.grpSyncKet, sText) : GedDup.Sync.ToolTip3.SetToolTip(GedDup.Sync.lblSyncKetExp, sText)
                    Case "rdbChainAfterS"
                        GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.rdbChainAfter, sText)
                    Case "rdbChainBeforS"
                        GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.rdbChainBefor, sText)
                    Case "txtChain"
                        GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.txtChain, sText)
                    Case "grpEditS"
                        GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.grpEdit, sText)
                    Case "cmdShowGed1"
                        GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.cmdShowGed1, sText)
                    Case "cmdShowGed2"
                        GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.cmdShowGed2, sText)
                    Case "cmdEditGedS"
                        ' cmdEditGedS targets cmdEditGedO, and cmdEditSync targets cmdSyncLog.
                        GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.cmdEditGedO, sText)
                    Case "cmdEditSync"
                        GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.cmdSyncLog, sText)
                    Case "cmdSaveRecS"
                        GedDup.Sync.ToolTip3.SetToolTip(GedDup.Sync.cmdSaveRec, sText)
                    Case "cmdMarkS"
                        GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.cmdMark, sText)
                    Case "lblSyncActCol7"
                        GedDup.Sync.ToolTip2.SetToolTip(GedDup.Sync.lblSyncActCol7, sText)
                    Case "cmdClearNeu"
                        GedDup.Ledit.ToolTip1.SetToolTip(GedDup.Ledit.cmdClearNeu, sText)

                    Case "chkCopyLvl1"
                        ' Sopt tips go through Sopt's own ToolTip2.
                        GedDup.Sopt.ToolTip2.SetToolTip(GedDup.Sopt.chkCopyLvl1, sText)
                    Case "chkEditPtrAll"
                        GedDup.Sopt.ToolTip2.SetToolTip(GedDup.Sopt.chkEditPtrAll, sText)
                    Case "cmdCancelT"
                        GedDup.Todo.ToolTip1.SetToolTip(GedDup.Todo.cmdCancel, sText)
                    Case "cmdReturnT"
                        GedDup.Todo.ToolTip1.SetToolTip(GedDup.Todo.cmdReturn, sText)
                    Case Else
                        ' The same development-only warning as for captions; in normal runs an
                        ' unmatched tooltip key is ignored.
                        If GedDup.boDevEnv Then
                            MessageBox.Show("ToolTip-Wert / Value """ & sName & """ nicht gefunden / not found",
                                "Fehler in Sprachdatei / Error in Language File",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                End Select
            End If
        End If

    End Sub

End Class
