Partial Public Class GedEin

#Region "INDI FAM Datensätze"
    ''' <summary>
    ''' Columns of sDaI used here: 0 given name, 1 surname, 2 sex, 3-14 birth, christening, death
    ''' and burial (date, place, source), 15 first FAMC, 16 occupation, 17 notes, 18 living place,
    ''' 19 title, 20 citizenship place, 21 religion, 22 married name, 23 sources, 24 cause of
    ''' death, 25 event places, 26 xref, 27 name as listed, 28 marriage dates as written, 32
    ''' associated persons, 34-42 birth, death and marriage (sort date, place, source), 43 FAMC
    ''' details, 44 parents followed for ancestors, 45 parents, 47 children, 48 partners, 49 FAMS.
    ''' </summary>
    Private Sub PrepRecIndiData()
        Dim s1 As String = "", sT As String = ""
        Dim i As Int32, iB As Int32 = 1

        For i = 0 To 50 : sDaI(i, iRecId) = "" : Next
        For i = 0 To 4 : boDaI(i, iRecId) = False : bDaI(i, iRecId) = 0 : Next
        For i = 0 To 2 : iDaI(i, iRecId) = 0 : Next
        For i = 0 To 3 : sDatBCDB(i) = sDat0 : sZusF(i) = "" : sZusIF(i, iRecId) = "" : Next
        For i = 0 To 9 : sOutF(i) = "" : Next
        For i = 0 To Math.Max(0, iOutIdxMax) : sOutIF(i, iRecId) = "" : Next
        Init_sFamC()
        sDaI(26, iRecId) = xRef

        Do While iB < iBuff
            SplitTagMerkmal(s1, sT, sBuff(iB))
            If boZusSelI Then GetSubLvlZusI("2"c, s1, sT, iB)
            If boOutSelI Then GetSubLvlOutI("2"c, s1, sT, iB)
            Select Case s1
                Case "1 NAME"
                    ' The first NAME gives the names; a married name comes from the profile's tag
                    ' below NAME (or at level 1, see below) or from a NAME of that TYPE.
                    Dim sTyp As String = GetTypeText(iB)
                    If sTagDef(6, 1) <> "" AndAlso sTagDef(6, 2) = sTyp Then
                        AddDat(22, sT.Replace("/", "").Trim)
                    ElseIf sDaI(0, iRecId) = "" AndAlso sDaI(1, iRecId) = "" Then
                        BuildName(sT)
                    End If
                    Do While iB < iBuff - 1 AndAlso "2"c <= sBuff(iB + 1).Chars(0)
                        iB += 1
                        SplitTagMerkmal(s1, sT, sBuff(iB))
                        If s1 = sTagDef(6, 0) Then AddDat(22, sT)
                    Loop
                Case sTagDef(6, 0) : AddDat(22, sT) : GetSubLvlFact("2"c, iB, "I"c)
                Case "1 SEX" : sDaI(2, iRecId) = sT
                Case "1 BIRT" : GetSubLvlBCDB("2"c, 0, iB)
                Case "1 CHR", "1 BAPM"
                    If s1 = sTagDef(1, 0) OrElse s1 = sTagDef(1, 1) OrElse sTagDef(1, 0) & sTagDef(1, 1) = "" Then
                        GetSubLvlBCDB("2"c, 1, iB)
                    Else
                        GetSubLvlFact("2"c, iB, "I"c)
                    End If
                Case "1 DEAT"
                    ' "1 DEAT Y" says the person died without a date.
                    boDaI(4, iRecId) = sT.ToUpper = "Y"
                    GetSubLvlBCDB("2"c, 2, iB)
                Case "1 BURI", "1 CREM" : GetSubLvlBCDB("2"c, 3, iB)
                Case "1 FAMC"
                    If sDaI(15, iRecId) = "" Then sDaI(15, iRecId) = sT
                    GetSubLvlFamC("2"c, sT, iB)
                Case "1 FAMS"
                    AddDat(49, sT, sTs1)
                    SkipSubLvl("2"c, iB)
                Case "1 ADOP" : GetSubLvlAdop("2"c, iB)
                Case "1 TITL" : AddDat(19, sT) : SkipSubLvl("2"c, iB)
                Case "1 RELI" : AddDat(21, sT) : SkipSubLvl("2"c, iB)
                Case "1 NOTE", "1 SNOTE" : GetSubLvlNote("2"c, sT, iB, 17, "I"c)
                Case "1 SOUR" : GetSubLvlSour("2"c, sT, iB, 23, "I"c)
                Case "1 ASSO"
                    ' Each associate is listed once by xref; role lines are read by GetSubLvlAssoI.
                    GetSubLvlAssoI("2"c, s1, sT, iB, 4)
                    If bGedMeth(4) <> 3 AndAlso sT.StartsWith("@") Then AddDat(32, sT, sTs1)
                Case Else
                    GetPlacDefI(s1, sT, iB)
            End Select
            iB += 1
        Loop

        CombineBCDB()
        ' Profile (chkHeirNamMis): without a married name the surname.
        If boMaNaDef(4) AndAlso sDaI(22, iRecId) = "" Then sDaI(22, iRecId) = sDaI(1, iRecId)
        ' The list shows "Surname, Given names".
        sDaI(27, iRecId) = sDaI(1, iRecId) & IIf(sDaI(1, iRecId) <> "" AndAlso sDaI(0, iRecId) <> "", sTc, "") & sDaI(0, iRecId)
        For i = 0 To 3 : sZusIF(i, iRecId) = sZusF(i) : Next
        For i = 0 To iOutIdxMax : sOutIF(i, iRecId) = sOutF(i) : Next
        For i = 0 To iFamC - 1
            sDaI(43, iRecId) &= IIf(i = 0, "", sBr0) & String.Join(sTs1, {sFamC(0, i), sFamC(1, i), sFamC(2, i), sFamC(3, i), sFamC(4, i), sFamC(5, i), sFamC(6, i)})
        Next
    End Sub

    ''' <summary>
    ''' Level-1 lines not handled by name: occupation, living place, citizenship place and married name
    ''' (EVEN/FACT methods) as the profile defines them, all other events and facts for the event places.
    ''' </summary>
    Private Sub GetPlacDefI(ByVal s1 As String, ByVal sT As String, ByRef iB As Int32)
        Dim sTyp As String = IIf(s1 = "1 EVEN" OrElse s1 = "1 FACT", GetTypeText(iB), "")
        Dim boUsed As Boolean = False
        ' Rows of sTagDef: 0 occupation -> 16, 3 living place -> 18, 2 citizenship place -> 20, 6 married name -> 22.
        ' Place method 3 marks the EVEN/FACT by its value (sTagDef(r, 2)) and has the place in its PLAC.
        For Each r As Int32 In {0, 3, 2, 6}
            Dim col As Int32 = {16, 0, 20, 18, 0, 0, 22}(r)
            If (sTagDef(r, 0) <> "" AndAlso s1 = sTagDef(r, 0)) OrElse (r = 0 AndAlso (bGedMeth(0) = 0 OrElse bGedMeth(0) = 2) AndAlso s1 = "1 OCCU") OrElse (sTagDef(r, 0) = "" AndAlso sTagDef(r, 2) <> "" AndAlso sTagDef(r, 1) <> "2 PLAC" AndAlso sTyp = sTagDef(r, 2)) OrElse
               (r = 3 AndAlso bGedMeth(3) = 6 AndAlso s1 = "1 RESI") OrElse (sTagDef(r, 1) = "2 PLAC" AndAlso sT <> "" AndAlso sT = sTagDef(r, 2) AndAlso (s1 = "1 EVEN" OrElse s1 = "1 FACT")) Then
                boUsed = True
                ' The value itself, or its level-2 PLAC where the method asks for a place (TYPE + PLAC: home and
                ' living place method 5, married name method 4, occupation method 3: the PLAC only).
                If ((r = 2 OrElse r = 3) AndAlso bGedMeth(r) = 5) OrElse (r = 6 AndAlso bGedMeth(6) = 4) OrElse (r = 0 AndAlso bGedMeth(0) = 3) Then sT = ""
                If sTagDef(r, 1) <> "2 PLAC" AndAlso sT <> "" AndAlso sTyp = "" Then AddDat(col, sT)
                Do While iB < iBuff - 1 AndAlso "2"c <= sBuff(iB + 1).Chars(0)
                    iB += 1
                    Dim s2 As String = "", sT2 As String = ""
                    SplitTagMerkmal(s2, sT2, sBuff(iB))
                    ' Married name method 3, the occupation by value (methods 0, 1, 4) and the home and living
                    ' place by value (methods 1, 4) have it in the value; their PLAC is an event place only.
                    If s2 = "2 PLAC" Then
                        sT2 = BuildPlac(sT2, IIf(s1 = "1 RESI", "A"c, "I"c))
                        If Not ((r = 6 AndAlso bGedMeth(6) = 3) OrElse (r = 0 AndAlso bGedMeth(0) <> 2 AndAlso bGedMeth(0) <> 3) OrElse
                                ((r = 2 OrElse r = 3) AndAlso (bGedMeth(r) = 1 OrElse bGedMeth(r) = 4))) Then AddDat(col, sT2)
                    ElseIf sTyp <> "" AndAlso s2 <> "2 TYPE" AndAlso sTagDef(r, 1) <> "2 PLAC" AndAlso sT <> "" Then
                        AddDat(col, sT) : sT = ""
                    End If
                Loop
                If sTyp <> "" AndAlso sT <> "" AndAlso sTagDef(r, 1) <> "2 PLAC" Then AddDat(col, sT)
                Exit For
            End If
        Next
        If Not boUsed Then
            If s1 = "1 RESI" Then
                GetSubLvlFact("2"c, iB, "A"c)
            ElseIf s1.StartsWith("1 ") Then
                GetSubLvlFact("2"c, iB, "I"c)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One FAM record (iRecFd): partners, children, marriage, notes, sources, events and
    ''' associations. Links persons to partners, parents and children, and passes the marriage
    ''' data and family columns to the partners (FAMC columns to the children).
    ''' </summary>
    Private Sub PrepRecFamData()
        Dim s1 As String = "", sT As String = ""
        Dim i As Int32, iB As Int32 = 1
        Dim iHusb As Int32 = -1, iWife As Int32 = -1
        Dim aChil As New List(Of Int32)

        For i = 0 To 13 : sDaF(i, iRecFd) = "" : Next
        sDaF(7, iRecFd) = sDat0
        For i = 0 To 4 : boDaF(i, iRecFd) = False : Next
        For i = 0 To 3 : iDaF(i, iRecFd) = 0 : sZusF(i) = "" : Next
        For i = 0 To 2 : bDaF(i, iRecFd) = 0 : Next
        For i = 0 To 9 : sOutF(i) = "" : Next

        Do While iB < iBuff
            SplitTagMerkmal(s1, sT, sBuff(iB))
            If boZusSelF Then GetSubLvlZusF("2"c, s1, sT, iB)
            If boOutSelF Then GetSubLvlOutF("2"c, s1, sT, iB)
            Select Case s1
                Case "1 HUSB" : iHusb = GedList.FindIndexOf("I"c, sT) : SkipSubLvl("2"c, iB)
                Case "1 WIFE" : iWife = GedList.FindIndexOf("I"c, sT) : SkipSubLvl("2"c, iB)
                Case "1 CHIL"
                    Dim ic As Int32 = GedList.FindIndexOf("I"c, sT)
                    If ic > -1 Then aChil.Add(ic) Else WriteLogFile(iB, "", " -> " & lMs(53))
                    SkipSubLvl("2"c, iB)
                Case "1 MARR"
                    boDaF(0, iRecFd) = True
                    GetSubLvlM("2"c, 4, iB)
                Case "1 NOTE", "1 SNOTE" : GetSubLvlNote("2"c, sT, iB, 3, "F"c)
                Case "1 SOUR" : GetSubLvlSour("2"c, sT, iB, 8, "F"c)
                Case "1 ASSO" : GetSubLvlAssoF("2"c, s1, sT, iB, 4) : If sT.StartsWith("@") Then AddDatF(12, sT)
                Case Else
                    If s1.StartsWith("1 ") Then GetSubLvlEvenResiF("2"c, s1, iB) Else GetSubLvlRecNo("2"c, iB, "F"c, True)
            End Select
            iB += 1
        Loop

        ' Partners are stored 1-based, 0 meaning none: 1 the wife (mother), 2 the husband (father).
        iDaF(1, iRecFd) = iWife + 1
        iDaF(2, iRecFd) = iHusb + 1
        ' A family without partners only refers to its children.
        iDaF(3, iRecFd) = IIf(iHusb < 0 AndAlso iWife < 0, 4, 0)
        If (iHusb < 0) Xor (iWife < 0) Then i1Elt += 1
        iFamPers(Math.Min(20, aChil.Count + IIf(iHusb < 0, 0, 1) + IIf(iWife < 0, 0, 1))) += 1

        Dim aPa As New List(Of Int32)
        If iHusb > -1 Then aPa.Add(iHusb)
        If iWife > -1 Then aPa.Add(iWife)
        For Each p As Int32 In aPa
            For Each q As Int32 In aPa
                If q <> p Then AddIdx(48, p, q)
            Next
            If sDaF(7, iRecFd) <> sDat0 Then Add2Col(40, p, sDaF(7, iRecFd))
            Add2Col(28, p, sDaF(0, iRecFd))
            Add2Col(41, p, sDaF(1, iRecFd))
            Add2Col(42, p, sDaF(2, iRecFd))
            For i = 0 To 3 : Add2Zus(i, p, sZusF(i)) : Next
            For i = 0 To iOutIdxMax
                If Not boOutSelFC(i) Then Add2Out(i, p, sOutF(i))
            Next
        Next

        For Each c As Int32 In aChil
            ' The child's FAMC entry for this family tells how it is related to each parent.
            Dim iPos As Int32 = Build_sFamC_Idx(c)
            Dim sBez As String = IIf(iPos > -1, sFamC(4, Math.Max(0, iPos)), "00")
            FindIdFatherMother(c, sBez)
            For i = 0 To iOutIdxMax
                If boOutSelFC(i) Then Add2Out(i, c, sOutF(i))
            Next
            For Each p As Int32 In aPa
                AddIdx(45, c, p)
                AddIdx(47, p, c)
                ' Ancestors follow birth parents; with the options also uncertain parents and the
                ' chosen kinds of side parents.
                Dim cRel As String = IIf(iPos > -1, sFamC(IIf(p = iHusb, 5, 6), Math.Max(0, iPos)), "9")
                If sHF.IndexOf(sBez) > -1 OrElse (sNE.Length > 0 AndAlso sNE.IndexOf(cRel) > -1) Then AddIdx(44, c, p)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Runs after all records are read: associated persons of individuals (own lists and those
    ''' linked through events) and of families.
    ''' </summary>
    Private Sub CompleteRecs()
        Dim k As Int32
        For k = 0 To iRecAssI - 1
            If sAssI(1, k) IsNot Nothing AndAlso sAssI(1, k).StartsWith("@") Then AddIdxX(32, iAssI(0, k), sAssI(1, k))
        Next
        For k = 0 To iRecBezE - 1
            If sBezE(0, k) IsNot Nothing AndAlso sBezE(0, k).StartsWith("@") Then AddIdxX(32, iBezE(0, k), sBezE(0, k))
        Next
        For k = 0 To iRecAssF - 1
            If sAssF(1, k) IsNot Nothing AndAlso sAssF(1, k).StartsWith("@") AndAlso (";" & sDaF(12, iAssF(0, k)) & ";").IndexOf(";" & sAssF(1, k) & ";") < 0 Then
                sDaF(12, iAssF(0, k)) &= IIf(sDaF(12, iAssF(0, k)) = "", "", sTs1) & sAssF(1, k)
            End If
        Next
        iAnzAr = iRecAssI + iRecBezE + iRecAssF
        For k = 0 To iRecId - 1
            For Each col As Int32 In {44, 45, 47, 48}
                sDaI(col, k) = SplitReduJoin(sDaI(col, k), sTs1)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Columns chosen as a standard field take the value of the matching person column; dates
    ''' as written in the file.
    ''' </summary>
    Private Sub OutIfAddStd()
        For i As Int32 = 0 To iOutIdxMax
            If iOutSelStd(i) > 0 AndAlso iOutSelStd(i) < iPaDfO.Length Then
                For k As Int32 = 0 To iRecId - 1
                    sOutIF(i, k) = sDaI(iPaDfO(iOutSelStd(i)), k)
                Next
            End If
        Next
    End Sub

    Private Sub AddDat(ByVal col As Int32, ByVal s As String, Optional ByVal sep As Char = sBr0)
        If s.Length > 0 Then sDaI(col, iRecId) &= IIf(sDaI(col, iRecId) = "", "", sep) & s
    End Sub

    Private Sub AddDatF(ByVal col As Int32, ByVal s As String)
        If s.Length > 0 AndAlso (";" & sDaF(col, iRecFd) & ";").IndexOf(";" & s & ";") < 0 Then sDaF(col, iRecFd) &= IIf(sDaF(col, iRecFd) = "", "", sTs1) & s
    End Sub

    Private Sub Add2Col(ByVal col As Int32, ByVal idx As Int32, ByVal s As String)
        If s.Length > 0 Then sDaI(col, idx) &= IIf(sDaI(col, idx) = "", "", sBr0) & s
    End Sub

    Private Sub Add2Zus(ByVal i As Int32, ByVal idx As Int32, ByVal s As String)
        If s.Length > 0 Then sZusIF(i, idx) &= IIf(sZusIF(i, idx) = "", "", sBr0) & s
    End Sub

    Private Sub Add2Out(ByVal i As Int32, ByVal idx As Int32, ByVal s As String)
        If s.Length > 0 Then sOutIF(i, idx) &= IIf(sOutIF(i, idx) = "", "", sBr0) & s
    End Sub

    ''' <summary>
    ''' Adds person index val to the ";" list in column col of person idx.
    ''' </summary>
    Private Sub AddIdx(ByVal col As Int32, ByVal idx As Int32, ByVal val As Int32)
        sDaI(col, idx) &= IIf(sDaI(col, idx) = "", "", sTs1) & CStr(val)
    End Sub

    Private Sub AddIdxX(ByVal col As Int32, ByVal idx As Int32, ByVal sRef As String)
        If (";" & sDaI(col, idx) & ";").IndexOf(";" & sRef & ";") < 0 Then sDaI(col, idx) &= IIf(sDaI(col, idx) = "", "", sTs1) & sRef
    End Sub
#End Region

#Region "Unterebenen Notiz Quelle Orte"
    ''' <summary>
    ''' Note text (own or from the NOTE record) into column col of the person ("I") or family
    ''' ("F"), only when notes are chosen; notes starting with "~" are left out with boResnNote.
    ''' </summary>
    Private Sub GetSubLvlNote(ByVal cLvl As Char, ByVal att As String, ByRef iB As Int32, ByVal col As Int32, ByVal grp As Char)
        If Not boNoSel OrElse (boResnNote AndAlso (att.StartsWith("~") OrElse aNoRresn.Contains(att))) Then
            SkipSubLvl(cLvl, iB)
            Exit Sub
        End If
        Dim s As String = GetSubLvlNoSoOZ(cLvl, att, iB, "N"c).TrimStart(sBr0)
        SkipSubLvl(cLvl, iB)
        AddNoSo(col, grp, s)
    End Sub

    ''' <summary>
    ''' Source title (from the SOUR record) or own source text, only when sources are chosen.
    ''' </summary>
    Private Sub GetSubLvlSour(ByVal cLvl As Char, ByVal att As String, ByRef iB As Int32, ByVal col As Int32, ByVal grp As Char)
        If Not boSoSel Then
            SkipSubLvl(cLvl, iB)
            Exit Sub
        End If
        Dim s As String = GetSubLvlNoSoOZ(cLvl, att, iB, "S"c).TrimStart(sBr0)
        SkipSubLvl(cLvl, iB)
        AddNoSo(col, grp, s)
    End Sub

    Private Sub AddNoSo(ByVal col As Int32, ByVal grp As Char, ByVal s As String)
        If s.Length = 0 Then Exit Sub
        If grp = "F"c Then
            sDaF(col, iRecFd) &= IIf(sDaF(col, iRecFd) = "", "", sBr0) & s
        Else
            sDaI(col, iRecId) &= IIf(sDaI(col, iRecId) = "", "", sBr0) & s
        End If
    End Sub

    ''' <summary>
    ''' Steps over the lines below the current one (level cLvl and deeper). With boLog they are
    ''' written to the log as not evaluated.
    ''' </summary>
    Private Sub GetSubLvlRecNo(ByVal cLvl As Char, ByRef iB As Int32, ByVal grp As Char, ByVal boLog As Boolean)
        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            If boLog Then WriteLogFile(iB, grp, " -> " & lMs(54))
        End While
    End Sub

    ''' <summary>
    ''' Collects a place of an event ("I" person, "F" family) once for the place filter.
    ''' </summary>
    Private Sub GetEvenResiLoc(ByVal att As String, ByVal grp As Char)
        If att.Length = 0 Then Exit Sub
        If grp = "F"c Then
            If (sBr0 & sDaF(5, iRecFd) & sBr0).IndexOf(sBr0 & att & sBr0) < 0 Then sDaF(5, iRecFd) &= IIf(sDaF(5, iRecFd) = "", "", sBr0) & att
        Else
            If (sBr0 & sDaI(25, iRecId) & sBr0).IndexOf(sBr0 & att & sBr0) < 0 Then sDaI(25, iRecId) &= IIf(sDaI(25, iRecId) = "", "", sBr0) & att
        End If
    End Sub
#End Region

#Region "Zusatz- und Ausgabefelder Person"
    ''' <summary>
    ''' Person counterpart of GetSubLvlZusF: the extra definitions of record kind INDI.
    ''' </summary>
    Private Sub GetSubLvlZusI(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByVal iB As Int32)
        Dim s As String
        If boResnNote AndAlso sLvl.EndsWith(" NOTE") AndAlso att.StartsWith("~") Then Exit Sub
        For i1 As Int32 = 0 To 3
            If sZusSelI(i1, 0) = sLvl Then
                s = GetSubLvlValI(cLvl, sLvl, att, iB, boZusSelET(i1, 0), sZusSelI(i1, 1), sZusSelI(i1, 2), sZusSelI(i1, 3), True)
                If s.Length > 0 Then sZusF(i1) &= IIf(sZusF(i1).Length > 0, sBr0, "") & s
            End If
        Next
    End Sub

    ''' <summary>
    ''' Person counterpart of GetSubLvlOutF: the free output definitions of record kind INDI.
    ''' </summary>
    Private Sub GetSubLvlOutI(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByVal iB As Int32)
        Dim s As String
        If boResnNote AndAlso sLvl.EndsWith(" NOTE") AndAlso att.StartsWith("~") Then Exit Sub
        For i As Int32 = 0 To iOutIdxMax
            If sOutSelI(i, 0) <> "" AndAlso sLvl Like sOutSelI(i, 0) Then
                s = GetSubLvlValI(cLvl, sLvl, att, iB, boOutSelET(i, 0), sOutSelI(i, 1), sOutSelI(i, 2), sOutSelI(i, 3), False)
                If s.Length > 0 Then sOutF(i) &= IIf(sOutF(i).Length > 0, sBr0, "") & s
            End If
        Next
    End Sub

    Private Function GetSubLvlValI(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByVal iB As Int32, ByVal boNoEvFa As Boolean,
                                   ByVal sTag2 As String, ByVal sTag3 As String, ByVal sTyp As String, ByVal boZus As Boolean) As String
        Dim s As String = ""
        If boNoEvFa OrElse sTyp = GetTypeText(iB) Then
            If sTag2 <> "" Then
                s = IIf(boZus, GetSubLvlZus2(sTag2, sTag3, iB), GetSubLvlOut2(sTag2, sTag3, iB))
            ElseIf boNoEvFa Then
                s = GetSubLvlNS_OZ(cLvl, sLvl, att, iB)
            Else
                s = att
            End If
        End If
        If s.StartsWith(sBr0) Then s = s.Substring(1)
        Return s
    End Function
#End Region

End Class
