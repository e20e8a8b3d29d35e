Partial Public Class GedEin

    Private boTagFe As Boolean                  ' Event/Fact Tags found
    Private aEtypeSkip As ArrayList
    Private sOutFe() As String                  ' Event/Fact details
    Private bo1Mar As Boolean

    Private bFstat As Integer
    Private iAssF(,) As Integer                 ' selection of ASSO tag without BEZ.STD (tagfield, index, TagType)
    Private sAssF(,) As String                  ' ASSO (Rolle, Tag, Id, Note, Phrase)
    Private iAdoIdHW() As Integer               ' Id Husb, Wife
    Private iRecAssF As Integer                ' number of records in ASSO
    Private iMaxAssF As Integer                ' aktuelle Puffergroesse
    Private sBezStd As String                   ' Input of level 1 EVEN or level 2 TYPE
    Private iMaxSi As Integer                   ' current buffer level 2 SOUR_INDI_GROUP
    Private iMaxKiEl As Integer                 ' current buffer level KIND_REL_ELT

#Region "Subs sub level"

    Private Sub GetSubLvlSrtDat(ByVal cLvl As Char, ByVal att As String, ByVal iBs As Integer)
        ' process substructur top
        Dim sTg As String = ""          ' tag of current buffer
        Dim sAtt As String = ""         ' attribute of current buffer
        Dim iSort As Integer = 1        ' flag 1 for first sort criteria, 2 for secondary sort criteria

        If OFB.bAnzSoTag = 1 Then
            ' only primary date selection
            OFB.sDaI(32, OFB.iRecId) = att
        Else
            ' select between 3 sort criterias
            While iBs < iBuff - 1 AndAlso cLvl <= sBuff(iBs + 1)(0)
                iBs = iBs + 1
                SplitTagMerkmal(sTg, sAtt, sBuff(iBs))
                If OFB.bAnzSoTag = 2 Then
                    If sTg = OFB.sSrtDef(1) Then
                        OFB.sDaI(32, OFB.iRecId) = sAtt
                        Exit While
                    End If
                Else
                    ' In three-key mode, the whole line must equal the first sort definition. Only
                    ' after that line has been seen does a tag matching the second definition set
                    ' the sort date. If neither key turns up, sDaI(32) is left unchanged.
                    If sBuff(iBs) = OFB.sSrtDef(1) Then iSort = 2
                End If
                If OFB.bAnzSoTag = 3 AndAlso iSort = 2 AndAlso sTg = OFB.sSrtDef(2) Then
                    OFB.sDaI(32, OFB.iRecId) = sAtt
                    Exit While
                End If
            End While
        End If

        ' skip other sources if two sort keys found
    End Sub

    Private Sub GetSubLvlSpGrpI(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByVal grp As Integer,
                                ByRef iB As Integer, ByVal bSg(,) As Integer, ByVal sTdef(,) As String, ByVal sNamT() As String,
                                ByVal RecId As Integer, Optional boLogCheck As Boolean = True)
        ' process substructur special group 2 SOUR_INDI_GROUP, 3 SOUR_INDI_PARENT, 6 SOUR_INDI_SOURCE_UNIT, 7 SOUR_INDI_SPONSOR
        Dim sTag As String = ""
        Dim sAtt As String = ""
        Dim att2 As String
        Dim sSgX(7) As String
        Dim j As Integer
        Dim skipLog As Boolean

        ' The buffers grow by P50 once fewer than four free slots remain. The SgI reference is
        ' stored as RecId + 1, one-based.
        If OFB.iRecSi >= iMaxSi - 4 Then
            iMaxSi += OFB.P50

            ReDim Preserve OFB.sSgI(1, iMaxSi)              ' Special group (Index 1) key
            ReDim Preserve OFB.iSgI(iMaxSi)                 ' Special group (Index 0) reference to key in sDaI
        End If

        ' copy primary key to SgI - tags are defined in GedCom DefAdr.lan
        If grp = 1 Then
            For j = 0 To 7
                If bSg(j, 0) = grp AndAlso bSg(j, 1) = 1 AndAlso sTdef(j, 0) = sLvl Then
                    att2 = att & GetConcCont("2"c, sLvl, iB, ", ")
                    If att2.Length > 0 AndAlso OFB.boSgiAus Then
                        OFB.iSgI(OFB.iRecSi) = RecId + 1
                        OFB.sSgI(0, OFB.iRecSi) = sNamT(j)
                        OFB.sSgI(1, OFB.iRecSi) = att2
                        OFB.iRecSi += 1
                    End If
                    Exit For
                End If
            Next
        End If

        ' copy other optional fields of SgI

        For j = 0 To 7
            ' Only type 2 slots of this group get their real tag name. All other slots get the
            ' filler "SGX", which is only meant to be compared and never written.
            sSgX(j) = If(bSg(j, 1) = 2 AndAlso bSg(j, 0) = grp, sTdef(j, 1), "SGX")
        Next
        ' For groups 2 and 3 the pointer steps back one line, so the loop below reads the current
        ' line itself once and then leaves (see the Exit While further down) instead of walking a
        ' sublevel.
        If grp = 2 OrElse grp = 3 Then iB -= 1

        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(sTag, sAtt, sBuff(iB))
            skipLog = True
            For j = 0 To 7
                If sTag = sSgX(j) AndAlso sTdef(j, 0) = sLvl Then
                    skipLog = False
                    att = sAtt
                    att = att & GetConcCont("3"c, sLvl, iB, ", ")
                    If sTag.EndsWith("DATE") Then
                        ' For DATE tags, the joined CONC/CONT text is replaced by the formatted
                        ' date built from the raw attribute.
                        att = BuildDateGP(sAtt, OFB.boDaI(0, RecId), sLvl, iB, "")
                    End If
                    If att.Length > 0 AndAlso OFB.boSgiAus Then
                        If OFB.iRecSi >= iMaxSi - 4 Then
                            iMaxSi += OFB.P50
                            ReDim Preserve OFB.sSgI(1, iMaxSi)
                            ReDim Preserve OFB.iSgI(iMaxSi)
                        End If
                        OFB.iSgI(OFB.iRecSi) = RecId + 1
                        OFB.sSgI(0, OFB.iRecSi) = sNamT(j)
                        OFB.sSgI(1, OFB.iRecSi) = att
                        OFB.iRecSi += 1
                    End If
                End If
            Next
            If grp = 2 OrElse grp = 3 Then
                Exit While
            Else
                ' Unmatched lines are logged only for groups other than 2 and 3, and only when
                ' boLogCheck is set.
                If boLogCheck AndAlso skipLog Then
                    SkipLogFile(sTag, iB, sLvl, "")
                End If
            End If
        End While
    End Sub

    ''' <summary>Process substructure and return the date of level 3 DATE</summary>
    ''' <param name="cLvl">Character 1 - 9 of current level</param>
    ''' <param name="sLvl">Text of current level</param>
    ''' <param name="iB">Pointer to Gedcom-INputArray </param>
    Private Function GetSubLvlStat(ByVal cLvl As Char, ByVal sLvl As String, ByRef iB As Integer, ByVal boDs As Boolean) As String
        GetSubLvlStat = ""
        Dim sTg As String = ""
        Dim sAtt As String = ""
        Dim sDa As String

        ' Reads the whole sublevel and returns the date of the last non-empty "3 DATE" line.
        ' Returns "" if there is none.
        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            If sBuff(iB).StartsWith("3 DATE") Then
                SplitTagMerkmal(sTg, sAtt, sBuff(iB))
                If sAtt.Length > 0 Then
                    sDa = BuildDateGP(sAtt, boDs, sLvl, iB, ", ")
                    GetSubLvlStat = sDa
                End If
            End If
        End While
    End Function

    Private Sub GetSubLvlAssoF(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer, ByVal idx As Integer,
                          Optional ByVal boSel As Boolean = True, Optional ByVal sEve As String = "", Optional ByVal typ As Integer = 9)
        ' Process substructure association with FamilyTab
        ' set index of chrildre of primary person (not void)
        ' Rolle, Tag, Xref, Notitz, Phrase from sub lvl  1 3 PHRASE, 1 3 NOTE, 1 3 SNOTE
        ' complete ASSO array(Rolle, Tag, Id, Note, Phrase)
        Dim cLvlN As Char = Chr(Asc(cLvl) + 1)                          ' next level for search
        Dim sTgAtt As String = ""
        Dim s As String
        Dim sNote As String = ""
        Dim sTgNum As String = ""
        Dim sNam As String = ""
        Dim sRef As String = ""
        Dim boEndSNote As Boolean = True                                ' flag if last substructre NOTE was processed
        Dim boVoid As Boolean = (att = "@VOID@")

        ' process only if Id is defined and in IdListe
        If boVoid OrElse OFB.aRecIds.BinarySearch(att) >= 0 Then
            ' Leaves before the read loop, so iB is not advanced and the sublevel lines stay
            ' unread.
            If OFB.bGedMeth(1) = 4 Then Exit Sub                       ' only STAM

            If typ = 9 Then
                Select Case sEve
                    Case "1 MARR"
                        typ = 4
                    Case "1 DIV"
                        typ = 5
                    Case Else
                        typ = 9
                End Select
            End If

            If sEve.Length > 0 Then
                sEve = OFB.lOu(70) & TagNameTrans(sEve.Substring(2))
            End If

            ' The arrays hold iMaxAssF + 1 entries, so they grow only once the next index lies
            ' past the last slot. Each call adds at most one record.
            If iRecAssF > iMaxAssF Then
                iMaxAssF += OFB.E100
                ReDim Preserve sAssF(4, iMaxAssF)
                ReDim Preserve iAssF(2, iMaxAssF)
            End If

            ' read text
            While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
                iB += 1
                SplitTagMerkmal(sTgNum, sTgAtt, sBuff(iB))
                ' RELA is renamed to ROLE so that both spellings match the same role tag
                ' definition.
                If sTgNum.EndsWith(" RELA") Then sTgNum = sTgNum.Replace("RELA", "ROLE")
                Select Case sTgNum
                    Case cLvl & " PHRASE"
                        sRef = sTgAtt
                    Case sTagDef(idx, 1)
                        boEndSNote = False                              ' in cases last line 2 SNOTE
                        sNam = sTgAtt
                        If boVoid OrElse sTgAtt = "OTHER" Then
                            s = GetPhrase(cLvlN, sLvl, iB)
                            If sTgAtt = "OTHER" Then  ' for other single relationship besides witness
                                sNam = s
                            End If
                        End If
                    Case cLvl & " NOTE", cLvl & " SNOTE"
                        s = ""
                        GetSubLvlNote(cLvlN, sTgNum, sTgAtt, iB, ", ", s, 9, If(cLvl < "3"c OrElse OFB.boNam3N, OFB.sNam(28), ""), OFB.sNamNo(4))
                        If boSsT(53) Then sNote &= s
                    Case cLvl & " SOUR"
                        s = ""
                        GetSubLvlSour(cLvlN, sTgNum, sTgAtt, iB, ", ", s, 9, OFB.sNam(29), OFB.sNamSo(4))
                        If boSsT(54) Then sNote &= s
                    Case Else
                        SkipLogFile(sTgNum, iB, sLvl, "")
                End Select
            End While

            If OFB.boWeiBez Then                                        ' Extra Name result is used for familynames
                If boSel Then                                                                      ' only if selected
                    ' boEndSNote is still True only when no role line was read. In method 2 the
                    ' name is then taken from the level text without its two-character level
                    ' prefix.
                    If boEndSNote AndAlso OFB.bGedMeth(1) = 2 Then sNam = sLvl.Substring(2)         ' read name of individuum in STAMM
                    ' build ASSO(index, tag, witness, Note, Phrase )
                    iAssF(0, iRecAssF) = OFB.iRecFd + 1
                    ' Family reference is stored one-based: record 0 is kept as 1.
                    iAssF(2, iRecAssF) = typ
                    sAssF(0, iRecAssF) = sNam
                    sAssF(1, iRecAssF) = sEve
                    sAssF(2, iRecAssF) = att
                    sAssF(3, iRecAssF) = sNote
                    ' A phrase is kept only for @VOID@ references, which have no record to name
                    ' the person.
                    sAssF(4, iRecAssF) = If(boVoid, sRef, "")
                    ' For typ 7, a marker with the zero-padded record index is appended to
                    ' sBezStd, e.g. index 12 gives "€µ€0012". GetSubLvlEvenFactF later attaches it
                    ' to the event text and clears it.
                    If typ = 7 Then sBezStd &= "€µ€" & iRecAssF.ToString.PadLeft(4, "0"c)

                    iRecAssF += 1
                End If
            End If
        Else
            ' case ID not found
            SkipLogFile(sLvl, iB, sEve, OFB.Base.InsDat(OFB.lMs(71), att, "", "", ""))
            ' get lower SubLvl and check if there is an Index for Links
            SkipSubLvl(cLvl, iB)
        End If
    End Sub

    Private Sub GetSubLvlEvenFactF(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer)
        ' process substructur of EVEN/FACT
        ' for fieldnames starting with sTag(1, x), the user is not aware of an EVEN in dataeinbes, therfore no event is displayed, 
        ' but the information is stored in sNot
        Dim sTag As String = ""
        Dim sTagAtt As String = ""
        Dim sPl As String = ""
        Dim sDt, sPh, sAd As String
        Dim sTypT As String = ""
        Dim sNot As String = ""
        Dim sTitel As String = ""
        Dim iEf As Integer
        Dim iRec As Integer = iB
        ' Only EVEN/FACT tags listed in aTagF, a sorted list searched by BinarySearch, are output.
        ' Otherwise the event is only logged at the end.
        Dim boEven As Boolean = sLvl.StartsWith("1 EVEN") AndAlso aTagF.BinarySearch("EVEN") >= 0
        Dim boFact As Boolean = sLvl.StartsWith("1 FACT") AndAlso aTagF.BinarySearch("FACT") >= 0

        If att.Length > 0 Then att = OFB.Base.Text1Ucase(att, False)

        ' init help fields
        For iC = 0 To bOut2T - 1                                            ' loop go subtags of NOTES
            sOut2T(iC) = ""
        Next
        ' get text
        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(sTag, sTagAtt, sBuff(iB))
            sDt = If(sTagAtt.Length = 0, "", ", ")
            Select Case sTag
                Case "2 TYPE"
                    ' process substructur type of event
                    If -1 < aEtypeSkip.IndexOf(sTagAtt) Then
                        SkipSubLvl("2"c, iB)
                        boEven = False
                        boFact = False
                    Else        ' test if marriage with multiple subtags of marriage for date and place
                        ' The whole line must equal the marriage type definition. bFstat becomes 2
                        ' in marriage method 3 and 1 otherwise.
                        If sBuff(iB) = sTagDef(5, 1) Then
                            bFstat = If(OFB.bGedMeth(5) = 3, 2, 1)
                            If OFB.bGedMeth(5) = 3 AndAlso iB + 1 < iBuff AndAlso sBuff(iB + 1).StartsWith("2") Then
                                ' bo1Mar is a field and stays set across calls. The first marriage
                                ' goes through GetSubLvlMD; later ones go through GetSubLvlMD2
                                ' only when multiple marriages are enabled, otherwise they are
                                ' logged.
                                If bo1Mar Then
                                    If boMultMarr Then
                                        GetSubLvlMD2("2"c, sTag, 4, iB)
                                    Else
                                        SkipLogFile(sTag, iB, "", "")
                                    End If
                                Else
                                    ' A single-character attribute other than "Y" does not start a
                                    ' marriage.
                                    If sTagAtt.Length <> 1 OrElse sTagAtt = "Y" Then
                                        OFB.boDaF(0, OFB.iRecFd) = True
                                        GetSubLvlMD("2"c, sTag, 4, iB)
                                        bo1Mar = True
                                    End If
                                End If

                            End If
                        Else
                            If sTagAtt.Length > 0 Then
                                sTypT = OFB.sVoE & CodeRename(sTagAtt, True)
                            End If
                            sTitel = sTagAtt
                            sNot &= att
                        End If
                    End If
                Case "2 PLAC"
                    If OFB.boPlaces(0) AndAlso (boEven Or boFact) Then Prep_sPlacesF(sTagAtt, sLvl, 19)
                    sOut2T(1) &= sDt & BuildPlac(sTagAtt, "F"c)
                    GetSubLvlPlac("3"c, sTag, iB, sOut2T(1), 9)
                Case "2 ADDR"
                    sAd = OFB.s2TgNam(0)
                    GetSubLvlAddr("3"c, sTag, sTagAtt, iB, sAd)                                       ' process substructur ADDR
                    If boSsT(37) AndAlso sAd <> OFB.s2TgNam(0) Then
                        sOut2T(6) &= sAd                                                                       ' compile general Name
                    End If
                Case "2 PHON", "2 EMAIL", "2 FAX", "2 WWW", "2 URL"
                    ' process PHON, EMAIL, WWW, URL
                    sPh = ""
                    GetSubLvlAddrPEFW("2"c, sTag, sTagAtt, iB, sPh)
                    ' sDt is non-empty only when the tag carried an attribute.
                    If boSsT(37) AndAlso sDt.Length > 0 Then
                        sOut2T(6) &= ", " & sPh
                    End If
                Case "2 OBJE"
                    GetSubLvlO_IF("2"c, sTag, sTagAtt, iB, sPl, "F"c)                                               ' process substructur Object
                Case sTagDef(8, 0)                        ' ASSO
                    GetSubLvlAssoF("3"c, sTag, sTagAtt, iB, 8, boSel:=boSsT(21),
                                   sEve:=If(sTitel.Length = 0, sLvl, "  " & sTitel), typ:=7)
                Case "2 DATE", "2 SOUR", "2 NOTE", "2 SNOTE", "2 AGNC", "2 AGE", "2 CAUS", "2 RELI",
                     OFB.sAdd2(0, 0, 0), OFB.sAdd2(0, 1, 0), OFB.sAdd2(0, 2, 0), OFB.sAdd2(0, 3, 0),
                     OFB.sAdd2(0, 4, 0), OFB.sAdd2(0, 5, 0), OFB.sAdd2(0, 6, 0), OFB.sAdd2(0, 7, 0)
                    GetSubLvl2Base(sLvl, sTag, sTagAtt, iB, "F"c, "G"c, 0, OFB.boDaF(2, OFB.iRecFd))
                Case "2 HUSB", "2 WIFE"
                    If boSsT(8) Then
                        BuildAge(iB, sLvl, sTag)                                                        ' process substructure age
                    End If
                Case Else
                    SkipLogFile(sTag, iB, sLvl, "")
            End Select
        End While

        ' save and modify certain additional fields
        If sOut2T(2).Length > 2 Then Complete_sOut2T(2, OFB.sNam(29), OFB.sNamSo(4))
        If sOut2T(3).Length > 2 Then Complete_sOut2T(3, OFB.sNam(28), OFB.sNamNo(4))

        If boEven OrElse boFact Then
            Trans2Tag2Dat(sNot)

            If sPl.Length > 0 Then sNot &= If(DfOpt.chkNewLineMed.Checked, "", ", ") & sPl
            ' Pending ASSO markers from the substructure are attached to this event and cleared,
            ' so they cannot carry over to the next event.
            If sBezStd.Length > 0 Then
                sNot &= sBezStd
                sBezStd = ""
            End If
            If sNot.Length <> 0 OrElse att.Length <> 0 Then
                If sTypT.Length = 0 Then
                    ' An EVEN/FACT without a TYPE is appended to the generic EVEN or FACT slot,
                    ' separated by sTr1S. The leading separator is removed only for the first
                    ' entry. If sTagFe lists neither tag, nothing is output.
                    iEf = Array.IndexOf(OFB.sTagFe, If(boEven, "EVEN", "FACT"))
                    If iEf > -1 Then
                        If sNot.StartsWith(", ") AndAlso sOutFe(iEf).Length = 0 Then sNot = sNot.Substring(OFB.lTc)
                        sOutFe(iEf) &= If(sOutFe(iEf).Length = 0, "", OFB.sTr1S) & sNot
                        boTagFe = True
                        Exit Sub
                    End If
                Else
                    If sNot.StartsWith(", ") Then sNot = sNot.Substring(OFB.lTc)
                    TransDat2OutEv(sTypT, sNot, sTitel)                                     ' begin build output line(Event) of marriage modus 3
                End If
            End If
        Else
            ' The second argument tells the log whether the tag was not selected at all, as
            ' opposed to being dropped by its TYPE.
            SkipLogFileEF(sLvl, Not ((sLvl.StartsWith("1 EVEN") AndAlso aTagF.BinarySearch("EVEN") >= 0) OrElse (sLvl.StartsWith("1 FACT") AndAlso aTagF.BinarySearch("FACT") >= 0)), iRec)
        End If

    End Sub

    Private Sub GetSubLvlEvenS(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer, ByRef dat As String)
        ' process substructur of EvenStndCaus, test if empty
        Dim sTg As String = ""                                             ' tag of current buffer
        Dim sAtt As String = ""                                            ' attribute of current buffer
        Dim sDa As String                                                 ' date from sub structure
        Dim sDe As String = ""
        Dim sDt As String = ""
        Dim iA, iAt As Integer
        Dim sEv As String()
        Dim sEvL As String

        ' Each comma-separated event tag is looked up in the sorted aTagAllEve and replaced by its
        ' display name; unknown tags are kept as given. The list is rejoined with ", ", e.g.
        ' "BIRT,DEAT" becomes "<name1>, <name2>".
        sEv = att.Split(","c)
        For iA = 0 To sEv.Length - 1
            iAt = aTagAllEve.BinarySearch(sEv(iA).Trim)
            If iAt >= 0 Then sEv(iA) = aNamAllEve(iAt)
        Next
        sEvL = Join(sEv, ",").Replace(",", ", ")

        ' process substructur of Eve
        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(sTg, sAtt, sBuff(iB))
            Select Case sTg
                Case "3 PLAC"
                    sDe = If(sAtt.Length = 0, "", ", ") & BuildPlac(sAtt, "N"c)
                    GetSubLvlPlac("4"c, sTg, iB, sDe, 3)
                Case "3 DATE"
                    sDa = If(sAtt.Length = 0, "", ", ")
                    sDt = BuildDateGP(sAtt, False, sLvl, iB, sDa)
                    GetSubLvlDate("4"c, sTg, sDt, iB)
                Case Else
                    SkipLogFile(sTg, iB, sLvl, "")
            End Select
        End While
        sDt &= sDe                                                          ' compile Date Tag member

        If sDt.Length > 0 Then dat = dat & sDt                              ' do just date , if not more set
        ' build EVEN as substruct of evens with 3 TAG
        dat = sEvL & dat
    End Sub

    Private Sub GetSubLvlEvenSC(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer)
        ' process substructur of EvenStndCaus, test if empty
        ' FamilienForschung special case Baptism with parents, Confirm, Marry etc and witness
        Dim cLvlN As Char = Chr(Asc(cLvl) + 1)                          ' cLevel +1
        Dim sTg As String = ""                                             ' tag of current buffer
        Dim sAtt As String = ""                                            ' attribute of current buffer
        Dim sPhr As String
        Dim sEv As String()
        Dim sEvL As String
        Dim iA, iAt As Integer

        sEv = att.Split(","c)
        For iA = 0 To sEv.Length - 1
            iAt = aTagAllEve.BinarySearch(sEv(iA).Trim)
            If iAt >= 0 Then sEv(iA) = aNamAllEve(iAt)
        Next
        sEvL = Join(sEv, ",").Replace(",", ", ")

        ' process substructur of Eve
        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(sTg, sAtt, sBuff(iB))
            Select Case sTg
                Case cLvl & " PHRASE"
                    If sAtt.Length > 0 Then
                        ' A phrase replaces the OTHER placeholder in the event list, or becomes
                        ' the list itself when the list is empty.
                        If sEvL.IndexOf("OTHER") > -1 Then
                            sEvL = sEvL.Replace("OTHER", sAtt)
                        Else
                            If sEvL.Length = 0 Then sEvL = sAtt
                        End If
                    End If
                Case cLvl & " ROLE"
                    If sAtt = "OTHER" Then
                        sPhr = GetPhrase(cLvlN, sLvl, iB)                   ' list phrase details
                        If sPhr.Length > 0 Then sAtt = sPhr
                    End If
                    If boSsT(57) Then               ' ASSO
                        ' aRelaAlt must be sorted, and aRelaNeu holds the translated role at the
                        ' same index.
                        iAt = OFB.aRelaAlt.BinarySearch(sAtt)           ' translate in output file
                        If iAt >= 0 Then sAtt = OFB.aRelaNeu(iAt)
                        ' build ASSO(index, tag, witness, Note, Phrase )
                        sOutSU(1) &= ", " & sAtt & OFB.lOu(70) & sEvL
                    End If
                Case Else
                    AddNoAnalGedErr(sLvl & "." & sTg)
                    ' Unknown tags are recorded and their sublevel is skipped, starting one level
                    ' below the tag's own level digit.
                    SkipSubLvl(Chr(Asc(sTg(0)) + 1), iB)
            End Select
        End While
    End Sub

#End Region

    Private Sub BuildAdop(ByVal sFid As String, ByVal sBy As String, ByVal idx As Integer, ByVal cTyp As Char)
        ' Build Family Index Array for Adoption
        Dim boAdd As Boolean = True

        If OFB.iRecAdo > iMaxAdo Then                                   ' increase buffers
            iMaxAdo += OFB.P50
            ReDim Preserve OFB.sAdo(4, iMaxAdo)
            ReDim Preserve OFB.iAdo(4, iMaxAdo)
        End If

        ' The row is reset before the duplicate check. If the check fails, iRecAdo is not advanced
        ' and the next call overwrites this row.
        For i = 0 To 3
            OFB.iAdo(i, OFB.iRecAdo) = -1
            OFB.sAdo(i, OFB.iRecAdo) = ""
        Next
        OFB.iAdo(4, OFB.iRecAdo) = 0
        OFB.sAdo(4, OFB.iRecAdo) = ""

        ' Entries of type "I" are dropped when an "A" entry for the same family already exists.
        If cTyp = "I"c Then boAdd = CheckAdoA(sFid)
        If boAdd Then
            OFB.iAdo(0, OFB.iRecAdo) = idx
            ' "HUSB" sets only the father (slot 2) and "WIFE" only the mother (slot 1). Any other
            ' value sets both. Slot 3 points to the row itself.
            If sBy <> "WIFE" Then OFB.iAdo(2, OFB.iRecAdo) = iAdoIdHW(0)
            If sBy <> "HUSB" Then OFB.iAdo(1, OFB.iRecAdo) = iAdoIdHW(1)
            OFB.iAdo(3, OFB.iRecAdo) = OFB.iRecAdo
            OFB.sAdo(1, OFB.iRecAdo) = sFid
            OFB.sAdo(2, OFB.iRecAdo) = sBy
            OFB.sAdo(4, OFB.iRecAdo) = cTyp

            OFB.iRecAdo += 1
        End If
    End Sub

    Private Function CheckAdoA(ByVal sFid As String) As Boolean
        ' avoid double indexing adoption in if father and mother are same
        Dim iA As Integer

        ' Only rows from iCntAdo up to the current row are compared. The current row has just been
        ' cleared, so it never matches.
        For iA = iCntAdo To OFB.iRecAdo
            If sFid = OFB.sAdo(1, iA) AndAlso OFB.sAdo(4, iA) = "A" Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Unlike the other overload, this one always sets both parents and stores no family id or
    ''' type.
    ''' </summary>
    Private Sub BuildAdop(ByVal idx As Integer)
        ' Build Family Index Array for Adoption, only used in method 3 FORS
        If OFB.iRecAdo > iMaxAdo Then                                   ' increase buffers
            iMaxAdo += OFB.P50
            ReDim Preserve OFB.sAdo(4, iMaxAdo)
            ReDim Preserve OFB.iAdo(4, iMaxAdo)
        End If

        For i = 0 To 3
            OFB.iAdo(i, OFB.iRecAdo) = -1
            OFB.sAdo(i, OFB.iRecAdo) = ""
        Next
        OFB.iAdo(4, OFB.iRecAdo) = 0
        OFB.sAdo(4, OFB.iRecAdo) = ""

        OFB.iAdo(0, OFB.iRecAdo) = idx
        OFB.iAdo(2, OFB.iRecAdo) = iAdoIdHW(0)
        OFB.iAdo(1, OFB.iRecAdo) = iAdoIdHW(1)
        OFB.iAdo(3, OFB.iRecAdo) = OFB.iRecAdo
        OFB.iRecAdo += 1
    End Sub

    Private Sub Trans2xKiEl(ByVal sBezV As String, ByVal sBezM As String, ByVal sFrec As String, ByVal idx As Integer)
        ' Kindesbeziehung 2xkinderel Father/mother for in Buffer for Index KiEl()
        If OFB.iRecKiEl > iMaxKiEl Then                                   ' increase buffers
            iMaxKiEl += OFB.P50
            ReDim Preserve OFB.sKiEl(3, iMaxKiEl)
            ReDim Preserve OFB.iKiEl(3, iMaxKiEl)
        End If

        For i = 0 To 3
            OFB.iKiEl(i, OFB.iRecKiEl) = -1
            OFB.sKiEl(i, OFB.iRecKiEl) = ""
        Next
        OFB.iKiEl(0, OFB.iRecKiEl) = idx
        ' A parent id is stored only when a relation for that parent is given. Note the layout:
        ' ids use slot 2 for the father and slot 1 for the mother, while texts use slot 3 for the
        ' father and slot 2 for the mother.
        If sBezV <> "" Then OFB.iKiEl(2, OFB.iRecKiEl) = iAdoIdHW(0)
        If sBezM <> "" Then OFB.iKiEl(1, OFB.iRecKiEl) = iAdoIdHW(1)
        OFB.iKiEl(3, OFB.iRecKiEl) = OFB.iRecKiEl
        OFB.sKiEl(1, OFB.iRecKiEl) = sFrec
        OFB.sKiEl(2, OFB.iRecKiEl) = sBezM
        OFB.sKiEl(3, OFB.iRecKiEl) = sBezV

        OFB.iRecKiEl += 1
    End Sub

End Class
