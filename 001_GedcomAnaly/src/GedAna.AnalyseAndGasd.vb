Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

#Region "Analyse"

    Private Sub CmdAnal_Click(sender As Object, e As EventArgs) Handles cmdAnal.Click
        StartAnal()
    End Sub

    ''' <summary>
    ''' Opens the log beside the chosen file (name_ana.log), reads the GED with GedEin.ReadGedData
    ''' and writes the tag and code statistics with OutData, which closes the log.
    ''' </summary>
    Public Sub StartAnal()
        Dim boOpenErr As Boolean
        lstOut.Items.Clear()
        ' Without the data file, boGedErr is set and the run stops before the log is opened, so
        ' the log buttons keep their earlier state.
        If Not IO.File.Exists(sDataFile) Then
            boGedErr = True
            WriteTss(Base.InsDat(lMb(33), "ged"))
            Return
        End If
        ' The header check's result sets how the file is read and written; if boGedErr is set
        ' after it, the run stops before the log buttons are touched.
        boUtf8RW = CheckHeaderData(sDataFile)
        If boGedErr Then Return
        ' The log buttons come back on only at the end of a full run; a cancelled log open or an
        ' exception during reading leaves them disabled.
        cmdEditLog.Enabled = False : cmdDelLog.Enabled = False
        ' The log name comes from sDatFile, while sDataFile is the file checked and read; with
        ' boGdz both are named in the header line below. Example: C:\x\tree.ged gives
        ' C:\x\tree_ana.log.
        sLogFile = IO.Path.GetDirectoryName(sDatFile) & "\" & IO.Path.GetFileNameWithoutExtension(sDatFile) & "_ana.log"
        ' Each failed open shows Retry/Cancel: Retry loops again, and Cancel leaves with a status
        ' text and no log.
        Do
            boOpenErr = False
            Try
                ' False overwrites a log left from an earlier run.
                oLogFile = New IO.StreamWriter(sLogFile, False, System.Text.Encoding.UTF8)
            Catch ex As Exception
                If MessageBox.Show(Base.InsDat(lMb(6), lMb(93), sLogFile) & ex.Message & lMb(92) & lMb(8), lMb(5),
                                   MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = DialogResult.Cancel Then
                    WriteTss(lMb(26))
                    Return
                End If
                boOpenErr = True
            End Try
        Loop While boOpenErr
        WriteTss(lMs(3))
        WriteOut(Base.InsDat(lMb(36), CStr(Now)) & "  -  GedcomAnaly: " & PgmVer, "¤"c)
        ' When boGdz is set, a second part naming sDatFile and its write time is appended;
        ' otherwise an empty string is appended.
        WriteOut(Base.InsDat(lMb(37), sDataFile, CStr(IO.File.GetLastWriteTime(sDataFile)), sCharSet) &
                 IIf(boGdz, Base.InsDat(lMb(106), sDatFile, CStr(IO.File.GetLastWriteTime(sDatFile))), ""), "¤"c)
        ' This must run before ReadGedData, because the reader adds to the counters and lists
        ' cleared here.
        InitAnalData()
        Gein.ReadGedData()
        ' The "#,##0" format groups digits with the current culture's separator, so 12345 is shown
        ' as 12,345.
        WriteOut(vbCrLf & lMb(31) & iCntGed.ToString("#,##0") & vbCrLf & lMb(32) & iLogG, "¤"c)
        WriteOut(lMs(27) & vbCrLf & "-".PadRight(30, "-"c), "¤"c)
        ' Only record types with a count above 0 get a row, with the count padded to six places:
        ' 42 gives "    42  INDI".
        For k As Integer = 0 To CInt(iRecMax)
            If iAnzN(k) > 0 Then WriteOut(iAnzN(k).ToString.PadLeft(6) & "  " & sRecN(k), "¤"c)
        Next
        ' aNoAnalAnz and aNoAnalList are parallel lists, so index k is the count for the name at
        ' k.
        For k As Integer = 0 To aNoAnalList.Count - 1
            WriteOut(aNoAnalAnz(k).ToString.PadLeft(6) & "  " & aNoAnalList(k) & " -> " & lMs(5), "¤"c)
        Next
        OutData()
        cmdEditLog.Enabled = True : cmdDelLog.Enabled = True
        ' After the run, the third tab (index 2) is selected.
        tabBase.SelectTab(2)
        WriteTss(Base.InsDat(lMs(2), sLogFile))
    End Sub

    ''' <summary>
    ''' Clears the Shared counters and lists of an earlier run and builds the option flags and code
    ''' tables that the reader (GedEin) and the markers (GedAna.Mark*.vb) read.
    ''' </summary>
    Private Sub InitAnalData()
        Dim bo7 As Boolean = CBool(boGedVers7)
        ' The structure arrays start with upper bound 100, so ReDim gives 101 slots each.
        iCntGed = 0 : iLogG = 0 : iTagRec = 0 : iTagRecH = 0 : iTagRecs = 0 : maxTagR = 100 : maxTagRs = 100
        ReDim sTagR(maxTagR), iTagR(maxTagR), sTagRs(maxTagRs), iTagRs(maxTagRs)
        ' Array.Clear zeroes each array in place and keeps its length.
        For Each a As Integer() In {iRecN, iRecNs, iAnzN, iAnzMN, iCode, iDateCnt_e, iDateCnt_d}
            Array.Clear(a, 0, a.Length)
        Next
        iDateErr = 0 : iDate = 0 : iResn = 0 : iAnzLZ = 0 : iAnzZT = 0 : iAnzWord60 = 0
        iAnzSpitz = 0 : iSumSpitz = 0 : iZeiSpitz = 0 : iAnzEty = 0 : iSumEty = 0 : iZeiEty = 0 : iAnzHttp = 0 : iSumHttp = 0 : iZeiHttp = 0
        For Each a As ArrayList In {aTagUnkn, aSpitzTxt, aSpitzLin, aEtyTxt, aEtyLin, aWord60Txt, aNoAnalList, aNoAnalAnz, aDateListTxt, aLineListTxt, aSkipTag, aCodeAll}
            a.Clear()
        Next
        ' There are five named record types and five empty slots; index 2 is SNOTE for version 7
        ' and NOTE otherwise.
        sRecN = {"INDI", "FAM", If(bo7, "SNOTE", "NOTE"), "SOUR", "OBJE", "", "", "", "", ""} : iRecBel = 5
        Base.GetDateTexte(chkGermText.Checked, sDatVG, sMonGS, bDatVG, bMonGS, iDatVG1, iDatVG2)

        boText = chkText.Checked
        ' Each sub-mark option counts only while chkMarkTag is on, the same rule FillShowMark uses
        ' for the list it shows.
        boMarkCode = chkMarkTag.Checked AndAlso chkMarkCode.Checked
        boMarkGedL = chkMarkTag.Checked AndAlso chkMarkGedL.Checked
        boOfb = chkMarkTag.Checked AndAlso chkOfbOpt.Checked
        ' For a version-7 file, bo55 stays off whatever chk55 shows.
        bo55 = chk55.Checked AndAlso Not bo7
        ' A code of GEDCOM-L gets its own mark only when GEDCOM-L is marked, else it is unknown.
        iGedL = IIf(boMarkGedL, 17, 16)
        boRecTag = chkRecId.Checked
        ' An empty txtRecId still splits into one empty entry. sRecId gets the same number of
        ' slots, each set to "".
        sRecTag = txtRecId.Text.Split(";"c)
        sRecId = New String(sRecTag.Length - 1) {}
        For i As Integer = 0 To sRecId.Length - 1 : sRecId(i) = "" : Next

        If chkSkipChan.Checked Then aSkipTag.AddRange({"CHAN", "CREA", "_CREAT"})
        ' AddList trims each ';'-separated entry and drops empty ones, so "A; ;B;" adds A and B.
        If chkSkipTag.Checked Then AddList(aSkipTag, txtSkipTag.Text)
        If chkType.Checked Then aCodeAll.Add("TYPE")
        If chkRelaRole.Checked Then aCodeAll.AddRange({"RELA", "ROLE"})
        If chkReli.Checked Then aCodeAll.Add("RELI")
        If chkAPRS_Code.Checked Then aCodeAll.AddRange(sAPRS_Code)
        If chkOtherCode.Checked Then AddList(aCodeAll, txtOtherCode.Text)
        sTagCode = {"ADOP", "CHAR", "MEDI", "PEDI", "QUAY", "RESN", "SEX", "STAT", "_STAT"}
        sTagCodeSpec = {"EVEN", "RELA", "TYPE"}
        ' A tag can be added twice, for example TYPE through chkType and through sTagCodeSpec; the
        ' sort puts duplicates side by side.
        If boMarkCode Then aCodeAll.AddRange(sTagCode) : aCodeAll.AddRange(sTagCodeSpec)
        ' SplitGedLine looks the tags up by BinarySearch.
        aCodeAll.Sort()

        ' The version-7 part starts with a space, so WWW and CREA stay separate words; without
        ' version 7 an empty string is appended and no empty entry appears.
        sTagAllStd = ("ABBR ADDR ADOP ADR1 ADR2 ADR3 AFN AGE AGNC ALIA ANCE ANCI ANUL ASSO AUTH BAPL BAPM BARM BASM BIRT BLES " &
            "BURI CALN CAST CAUS CENS CHAN CHAR CHIL CHR CHRA CITY CONC CONF CONL CONT COPR CORP CREM CTRY DATA DATE DEAT DESC " &
            "DESI DEST DIV DIVF DSCR EDUC EMAIL EMIG ENDL ENGA EVEN FACT FAM FAMC FAMF FAMS FAX FCOM FILE FONE FORM GEDC GIVN " &
            "GRAD HEAD HUSB IDNO IMMI INDI LANG LATI LONG MAP MARB MARC MARL MARR MARS MEDI NAME NATI NATU NCHI NICK NMR NOTE " &
            "NPFX NSFX OBJE OCCU ORDI ORDN PAGE PEDI PHON PLAC POST PROB PROP PUBL QUAY REFN RELA RELI REPO RESI RESN RETI RFN " &
            "RIN ROLE ROMN SEX SLGC SLGS SOUR SPFX SSN STAE STAT SUBM SUBN SURN TEMP TEXT TIME TITL TRLR TYPE VERS WIFE WILL WWW" &
            IIf(bo7, " CREA CROP EXID HEIGHT INIL LEFT MIME NO PHRASE SCHMA SDATE SNOTE TAG TOP TRAN UID WIDTH", "")).Split(" "c)
        ' GEDCOM-L tags take part in the tag checks only when GEDCOM-L marking is on.
        sTagAll = If(boMarkGedL, sTagAllStd.Concat(sTagAllGedL).ToArray, sTagAllStd)
        sTagNoCheck = {".CHAN", ".CREA", "._CREAT"}

        ' Example: version 7 gives ADOPTED, BIRTH, FOSTER, SEALED, OTHER; 5.5.1 with chkCodeCase
        ' gives the four lower-case words plus their upper-case forms (8 entries); otherwise only
        ' the four lower-case words.
        sCodeFamcPedi = CodeTab("adopted;birth;foster;sealed", "OTHER")
        sCodeFamcStat = CodeTab("challenged;disproven;proven", "")
        sCodeResn = CodeTab("confidential;locked;privacy", "")
        sCodeMedi = CodeTab("audio;book;card;electronic;fiche;film;magazine;manuscript;map;newspaper;photo;tombstone;video", "OTHER")
        sCodeNameType = CodeTab("aka;birth;immigrant;maiden;married", "PROFESSIONAL;OTHER")
        ' These codes are already upper case, so with chkCodeCase on 5.5.1 each appears twice
        ' unchanged.
        sCodeEvAsRole = CodeTab("CHIL;HUSB;WIFE;MOTH;FATH;SPOU", "CLERGY;FRIEND;GODP;GUARDIAN;MULTIPLE;NGHBR;OFFICIATOR;PARENT;WITN;OTHER")
        sCodeLdsStat = CodeTab("BIC;CANCELED;CHILD;CLEARED;COMPLETED;DNS;DNS/CAN;EXCLUDED;INFANT;PRE-1970;QUALIFIED;STILLBORN;SUBMITTED;UNCLEARED", "")
        sCodeAssoRelaG = {"godparent", "witness", "informant", "clergy"}
        sCodeAge = {"CHILD", "INFANT", "STILLBORN"}
        ' Version 7 accepts 15 ordered combinations of y, m, w and d. 5.5.1 accepts combinations
        ' of y, m and d plus three words.
        sCodeAgeAll = If(bo7, {"y", "m", "w", "d", "y m", "y w", "y d", "m w", "m d", "w d", "y m w", "y m d", "y w d", "m w d", "y m w d"},
                              {"y", "m", "d", "y m", "y d", "m d", "y m d", "CHILD", "INFANT", "STILLBORN"})

        sOfbOptRole = {".RELA", ".ROLE"}
        sOfbOptSoCo = {".PEDI", ".STAT", "._STAT", ".MEDI", ".QUAY"}
        sOfbOptNo = {".AFN", ".ANCI", ".BAPL", ".CONL", ".DESI", ".ENDL", ".INIL", ".RFN", ".RIN", ".SLGC", ".SLGS", ".SUBM"}
        sOfbOptNoNo = New String() {}
        sOfbOptSg = {"INDI.CAST", "INDI.DSCR", "INDI.EDUC", "INDI.FACT", "INDI.IDNO", "INDI.NATI", "INDI.OCCU", "INDI.PROP", "INDI.RELI", "INDI.TITL"}
        sOfbOptAd = {"._"}
        sOfbOptNoAd = {"._UID", "._PRIM"}
    End Sub

    Private Sub AddList(a As ArrayList, sTxt As String)
        For Each s As String In sTxt.Split(";"c)
            If s.Trim.Length > 0 Then a.Add(s.Trim)
        Next
    End Sub

    ''' <summary>
    ''' Code values of GEDCOM 5.5.1 are lower case (ROLE, LDS status upper case), those of 7 upper
    ''' case with the additions of 7. chkCodeCase lets 5.5.1 take the upper case form as well.
    ''' </summary>
    Private Function CodeTab(sCodes As String, sAdd7 As String) As String()
        ' An empty sCodes still splits into one empty entry.
        Dim a As New List(Of String)(sCodes.Split(";"c))
        If CBool(boGedVers7) Then
            a = a.ConvertAll(Function(s) s.ToUpper)
            ' An empty sAdd7 is skipped, so no empty code is added for version 7.
            If sAdd7.Length > 0 Then a.AddRange(sAdd7.Split(";"c))
        ElseIf chkCodeCase.Checked Then
            ' ConvertAll runs before AddRange, so only the original n entries are copied, giving
            ' 2n entries.
            a.AddRange(a.ConvertAll(Function(s) s.ToUpper))
        End If
        Return a.ToArray
    End Function

    ''' <summary>
    ''' Reverse of GedEin.TransArr2Ori: loads the saved structures of record type typ into sTagR/iTagR
    ''' ("S"), sTagRs/iTagRs ("1") or both ("B"). A type without saved entries starts empty.
    ''' </summary>
    Public Sub TransOri2Arr(typ As Integer, cTyp As Char)
        ' "S" and "B" load the single structures; "1" skips this part.
        If cTyp <> "1"c Then
            iTagRec = iRecN(typ)
            ' The array literal picks slot typ (0 to 9). Clone gives a new array, so later changes
            ' to sTagR leave the saved one as it was. A count of 0 gives a one-element array, so
            ' maxTagR becomes 0.
            sTagR = If(iTagRec = 0, New String(0) {}, CType({sTagR0, sTagR1, sTagR2, sTagR3, sTagR4, sTagR5, sTagR6, sTagR7, sTagR8, sTagR9}(typ).Clone, String()))
            iTagR = If(iTagRec = 0, New Integer(0) {}, CType({iTagR0, iTagR1, iTagR2, iTagR3, iTagR4, iTagR5, iTagR6, iTagR7, iTagR8, iTagR9}(typ).Clone, Integer()))
            maxTagR = sTagR.Length - 1
        End If
        If cTyp <> "S"c Then
            ' "1" and "B" load the second set; "S" skips it.
            iTagRecs = iRecNs(typ)
            sTagRs = If(iTagRecs = 0, New String(0) {}, CType({sTagRs0, sTagRs1, sTagRs2, sTagRs3, sTagRs4, sTagRs5, sTagRs6, sTagRs7, sTagRs8, sTagRs9}(typ).Clone, String()))
            iTagRs = If(iTagRecs = 0, New Integer(0) {}, CType({iTagRs0, iTagRs1, iTagRs2, iTagRs3, iTagRs4, iTagRs5, iTagRs6, iTagRs7, iTagRs8, iTagRs9}(typ).Clone, Integer()))
            maxTagRs = sTagRs.Length - 1
        End If
    End Sub

    ''' <summary>
    ''' Writes one text to the log and to the list; cSep stands for the line breaks when the text
    ''' is split into list rows ("µ" where the text itself may hold "¤").
    ''' </summary>
    Public Sub WriteOut(ByVal sTxt As String, ByVal cSep As Char)
        ' The log gets the text unchanged. For the list, each CRLF becomes cSep before splitting:
        ' "a" & vbCrLf & "b" with ¤ gives rows "a" and "b".
        oLogFile.WriteLine(sTxt)
        lstOut.Items.AddRange(sTxt.Replace(vbCrLf, cSep).Split(cSep))
    End Sub

    ''' <summary>
    ''' First character picks label and colour: ! red, ? highlight on tssLabel; | red, $ highlight on
    ''' tssLabelB; it becomes a space.
    ''' </summary>
    Public Sub WriteTss(ByVal sTxt As String)
        ' Both labels are reset on every call, so WriteTss("") clears the status strip.
        tssLabel.Visible = True
        tssLabelB.Visible = False
        tssLabel.Text = ""
        tssLabel.ForeColor = SystemColors.ControlText
        tssLabelB.Text = ""
        tssLabelB.ForeColor = SystemColors.ControlText
        If sTxt.Length > 0 Then
            If sTxt.StartsWith("!") Then
                tssLabel.ForeColor = Color.Red
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("?") Then
                tssLabel.ForeColor = SystemColors.Highlight
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("|") Then
                tssLabel.Visible = False
                tssLabelB.Visible = True
                tssLabelB.ForeColor = Color.Red
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("$") Then
                tssLabel.Visible = False
                tssLabelB.Visible = True
                tssLabelB.ForeColor = SystemColors.Highlight
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            Else
                tssLabel.Text = sTxt
            End If
        End If
        ' Refresh draws the status at once, even while a long run blocks the message loop.
        StatusStrip1.Refresh()
    End Sub

#End Region

#Region "gasd: init, read, write"

    Private Sub CmdInitGasd_Click(sender As Object, e As EventArgs) Handles cmdInitGasd.Click
        InitForm()
    End Sub

    ''' <summary>
    ''' Sets the default options through TransData, the same path a read .gasd takes, and keeps the
    ''' state in MskOld, against which Check4SaveAnaly compares.
    ''' </summary>
    Public Sub InitForm()
        lstOut.Items.Clear()
        ' Clearing sGasdFileLoaded makes the next GasdLade reload even the same file.
        sGasdFileLoaded = ""
        ' An empty name disables the analysis button without a message.
        TransData("GedFile", "")
        ' Twelve flags in TransData order: positions 5, 8 and 11 (chkRelaRole, chkAPRS_Code,
        ' chkOtherCode, chkRecId, chkSkipTag among the zeros) are off; chkSkipChan, chkText,
        ' chkSkipSubm, chkType, chkLine255, chkReli and chkSkipHead are on.
        TransData("AnalyOption", "111101010010")
        TransData("SortOption", "100")
        TransData("SpecOption", "0000000000")
        TransData("DateOption", "111111")
        ' Only chkOfbOpt and rdbMarkAll are on; chkMarkTag is off, so the mark panels are
        ' disabled.
        TransData("MarkOption", "0100000001")
        ' This splits into "", "NOTE;SOUR;REPO;_LOC;OBJE" and "": other codes and skip tags start
        ' empty.
        TransData("TagList", "¤NOTE;SOUR;REPO;_LOC;OBJE¤")
        ' It is called directly because CheckedChanged does not fire when chkDateStrukt keeps its
        ' value.
        SwitchDateState()
        WriteTss(lMs(0))
        ' MskOld must be set last, so the baseline holds every default set above.
        TransMaskGasdData(MskOld)
    End Sub

    ''' <summary>
    ''' Applies one Name=Value line of a .gasd file; flag strings hold one "0"/"1" per control in the
    ''' order TransMaskGasdData writes them, shorter strings read as unchecked.
    ''' </summary>
    Public Sub TransData(ByVal t As String, ByVal u As String)
        Select Case t
            Case "GedFile"
                sDatFile = u
                txtGedDatei.Text = u
                ' Prepare_Ged_Gdz runs first because SetGedFileColor checks sDataFile, not
                ' sDatFile.
                Prepare_Ged_Gdz()
                SetGedFileColor(sDataFile, "L"c)
            Case "AnalyOption"
                SetFlags(u, chkSkipChan, chkText, chkSkipSubm, chkType, chkRelaRole, chkLine255, chkAPRS_Code, chkReli, chkOtherCode, chkRecId, chkSkipHead, chkSkipTag)
            Case "SortOption"
                SetFlags(u, rdbTag, rdbAnz, chkNoCnt)
            Case "SpecOption"
                SetFlags(u, chkAnalyRecord, chkSpeChar, chkVoid, chkSpeCharTxt, chkSpitzKlam, chkEntity, chkHttpFtp, chkWord60, chkOutTag, chkAnonym)
            Case "DateOption"
                SetFlags(u, chkDateStrukt, chkDateListErr, chkDateListTxt, chkGermText, chkGermForm, chk2Years)
            Case "MarkOption"
                SetFlags(u, chkMarkTag, chkOfbOpt, chk55, chkMarkGedL, chkMarkCode, chkAgeNoCheck, chkRoleNoCheck, chkLatiLongNoCheck, chkCodeCase, rdbMarkAll)
                ' rdbMarkUsed is set as the complement of rdbMarkAll; the .gasd line stores only
                ' rdbMarkAll.
                rdbMarkUsed.Checked = Not rdbMarkAll.Checked
            Case "TagList"
                ' The two extra separators make sure n(0) to n(2) exist; "" gives three empty
                ' fields.
                Dim n() As String = (u & "¤¤").Split("¤"c)
                txtOtherCode.Text = n(0)
                txtRecId.Text = n(1)
                txtSkipTag.Text = n(2)
        End Select
    End Sub

    Private Sub SetFlags(u As String, ParamArray c() As Object)
        ' Missing flags are padded with "0", and characters beyond the control count are ignored.
        u = u.PadRight(c.Length, "0"c)
        For i As Integer = 0 To c.Length - 1
            ' Checked is read late-bound on Object, so any control with a Checked property can be
            ' passed.
            c(i).Checked = "1" = u(i)
        Next
    End Sub

    ''' <summary>
    ''' The result has one character per control, in argument order.
    ''' </summary>
    Private Function GetFlags(ParamArray c() As Object) As String
        GetFlags = ""
        For Each o As Object In c
            GetFlags &= IIf(o.Checked, "1", "0")
        Next
    End Function

    ''' <summary>
    ''' Builds the .gasd lines (MskMax + 1) from the form, in the order TransData reads them.
    ''' </summary>
    Public Sub TransMaskGasdData(ByRef Arr As String())
        ' Arr must have at least seven slots; it is filled in place, not replaced.
        Arr(0) = "GedFile=" & sDatFile
        Arr(1) = "AnalyOption=" & GetFlags(chkSkipChan, chkText, chkSkipSubm, chkType, chkRelaRole, chkLine255, chkAPRS_Code, chkReli, chkOtherCode, chkRecId, chkSkipHead, chkSkipTag)
        Arr(2) = "SortOption=" & GetFlags(rdbTag, rdbAnz, chkNoCnt)
        Arr(3) = "SpecOption=" & GetFlags(chkAnalyRecord, chkSpeChar, chkVoid, chkSpeCharTxt, chkSpitzKlam, chkEntity, chkHttpFtp, chkWord60, chkOutTag, chkAnonym)
        Arr(4) = "DateOption=" & GetFlags(chkDateStrukt, chkDateListErr, chkDateListTxt, chkGermText, chkGermForm, chk2Years)
        Arr(5) = "MarkOption=" & GetFlags(chkMarkTag, chkOfbOpt, chk55, chkMarkGedL, chkMarkCode, chkAgeNoCheck, chkRoleNoCheck, chkLatiLongNoCheck, chkCodeCase, rdbMarkAll)
        ' The three texts are joined with ¤, the separator TransData splits on.
        Arr(6) = "TagList=" & txtOtherCode.Text & "¤" & txtRecId.Text & "¤" & txtSkipTag.Text
    End Sub

    ''' <summary>
    ''' Writes the .gasd file (UTF-8); ReadGasdData reads the version as the last word of line 1.
    ''' </summary>
    Public Sub WriteGasdData(ByVal fina As String)
        ' MskNew is refreshed first, so the file holds the current form state.
        TransMaskGasdData(MskNew)
        ' A backup copy is taken before the file is overwritten.
        Base.Copy2Bak(fina)
        Dim oFiw As IO.StreamWriter = Nothing
        Try
            oFiw = New IO.StreamWriter(fina, False, System.Text.Encoding.UTF8)
            oFiw.WriteLine("// " & lMs(1) & ", Version " & PgmVer)
            ' Lines starting with // are skipped by ReadGasdData.
            oFiw.WriteLine("// " & Base.InsDat(lMb(16), PgmName))
            For Each s As String In MskNew
                oFiw.WriteLine(s)
            Next
            ' On an exception the writer is closed in the Catch instead; a second failure there is
            ' swallowed.
            oFiw.Close()
            WriteTss(lMb(29))
        Catch ex As Exception
            If oFiw IsNot Nothing Then
                Try
                    oFiw.Close()
                Catch
                End Try
            End If
            WriteTss(lMs(51))
            MessageBox.Show(Base.InsDat(lMb(6), "WriteGasdData", "StreamWriter") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks to save when the options differ from the state kept in MskOld; declining makes the
    ''' current state the new baseline.
    ''' </summary>
    Public Sub Check4SaveAnaly()
        TransMaskGasdData(MskNew)
        If Not MskOld.SequenceEqual(MskNew) Then
            If MessageBox.Show(Base.InsDat(lMb(11), "gasd"), lMb(10) & " gasd-" & lMb(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' GasdSpeicher resets MskOld only after a successful save; a cancelled dialog
                ' leaves the difference, so the question comes back next time.
                GasdSpeicher()
            Else
                ' A copy is needed because TransMaskGasdData rewrites MskNew in place; sharing the
                ' array would make later comparisons always equal.
                MskOld = CType(MskNew.Clone(), String())
            End If
        End If
    End Sub

#End Region

End Class
