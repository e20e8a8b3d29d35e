' Collects the lines of one GEDCOM record in sBuff and cleans them up. CONC continuations are
' appended to the previous entry, and cross-reference prefixes, ALIA/_ASSO tags, AGE values and
' old codes are rewritten, before BufferJoin merges the entries into one "¤"-separated string. The
' buffer methods share sBuff, iBuff (the number of used entries) and iMaxBuf (its capacity), which
' grows in steps of 30. CheckDatenschutzIF_PrepRec merges the person privacy flags (bDaI row 8)
' into family flags (bDaF row 4). It removes every person and family flagged 4, compacts the OFB
' arrays, remaps partner references and writes the removed entries to the skip protocol through
' sOutSkip. ModDsDaten then blanks or shortens fields of the remaining persons according to their
' flag.
Partial Public Class GedEin
    ''' <summary>
    ''' Copy of aFamId made after families are removed; it is handed with iFam to PrepRecIdData.
    ''' </summary>
    Private aFamIdSo As ArrayList
    ''' <summary>
    ''' Skip protocol table. For each removed entry, column 0 and column 1 are the sort and name
    ''' parts and column 2 is the detail text. The second index is the entry number.
    ''' </summary>
    Private sOutSkip(,) As String
    ''' <summary>
    ''' Number of used sOutSkip entries; it is reset to 0 before the person pass and again before
    ''' the family pass.
    ''' </summary>
    Private iCntSkip As Integer
    ''' <summary>
    ''' Upper bound of sOutSkip's second dimension; BuildOutSkipRec raises it by 100 when iCntSkip
    ''' reaches it.
    ''' </summary>
    Private iCntSkipMax As Integer
    ''' <summary>
    ''' Text inserted between a line and the CONC text appended to it.
    ''' </summary>
    Private sLz As String
    ''' <summary>
    ''' When set, a bare CONT line with no text becomes a CONC line, so it adds no new entry.
    ''' </summary>
    Private boEliEmpCont As Boolean
    ''' <summary>
    ''' When set, a level-1 "ALIA @" line is stored as ASSO followed by a generated "2 RELA Alias"
    ''' line.
    ''' </summary>
    Private boAlia As Boolean

    ''' <summary>
    ''' Needs bDaI/boDaI rows aligned with aIndiId, aIndiRec and aIndiLn, and bDaF/boDaF rows
    ''' aligned with aFamId, aFamRec and aFamLn. Flag 4 entries are removed from all of these. After
    ''' the call, iRecId and iRecFd hold the reduced counts.
    ''' </summary>
    Private Sub CheckDatenschutzIF_PrepRec()        ' CheckDatenschutzIF

        ' Datenschutz-Kennzeichen der Personen (bDaI(8, ..)) und Familien (bDaF(4, ..)) zusammenfassen,
        '   Personen und Familien mit Kennzeichen 4 entfernen und im Skip-Protokoll ausgeben.

        Dim i, iFa, iM1, iM2 As Integer
        Dim iX As Integer = -1
        Dim sTmp As String
        Dim iO, [iN] As Integer
        Dim boWithFamSkip As Boolean = False
        Dim i1 As Integer = 0
        Const My_iMxWdSk As Integer = 40   ' max. Breite der ersten Spalte im Skip-Protokoll
        OFB.WriteTss(OFB.lMs(63) & " INDI <> FAM -> Ʃ")

        ' 1. Kennzeichen der Personen
        If OFB.iRecId > 0 Then
            OFB.prbMain.Maximum = OFB.iRecId
            For i = 0 To OFB.iRecId - 1
                If i Mod 100 = 0 Then
                    OFB.prbMain.Value = i
                    Application.DoEvents()
                End If
                If OFB.boDaI(0, i) Then

                    If OFB.bDaI(8, i) = 0 Then OFB.bDaI(8, i) = 9   ' Null auf neun (Person ohne Kennzeichen)
                    If OFB.bDaI(8, i) = 1 Then
                        ' Person mit DS-Kz. 1 wird nicht ausgegeben
                        OFB.boDaI(0, i) = False
                        OFB.boDaI(2, i) = False
                        OFB.boDaI(3, i) = False
                    End If
                    ' Only persons still valid and without their own flag take the global default:
                    ' boDs1(7) gives 4, otherwise boDs1(8) gives 3. If neither is set, the flag
                    ' stays 9.
                    If OFB.bDaI(8, i) = 9 AndAlso OFB.boDaI(0, i) Then
                        ' nur gültige DS
                        If OFB.boDs1(7) Then
                            OFB.bDaI(8, i) = 4
                        ElseIf OFB.boDs1(8) Then
                            OFB.bDaI(8, i) = 3
                        End If
                    End If
                Else
                    ' ungültige Daten
                    OFB.bDaI(8, i) = 0
                End If
            Next
            ' Kennzeichen der Familien aus denen der Ehepartner
            If OFB.iRecFd > 0 Then
                OFB.prbMain.Maximum = OFB.iRecFd
                For i = 0 To OFB.iRecFd - 1
                    If i Mod 100 = 0 Then
                        OFB.prbMain.Value = i
                        Application.DoEvents()
                    End If

                    ' The family flag is set to 9 only when boDaF(2) is set; otherwise it keeps
                    ' its earlier value unless a partner changes it.
                    If OFB.boDaF(2, i) Then OFB.bDaF(4, i) = 9
                    ' -1 marks a partner slot with no person, because iDaF holds 1-based positions
                    ' and 0 means empty.
                    iM1 = -1
                    iM2 = -1
                    If OFB.iDaF(1, i) > 0 Then
                        ' Ehepartner vorhanden in Indi-Ids (nicht Records-Id (0 ... iRecId - 1))
                        iM1 = OFB.bDaI(8, OFB.iDaF(1, i) - 1)
                        ' A first-partner flag of 1, 2 or 3 is copied directly; flags 4 and 9 are
                        ' settled together with the second partner below.
                        If iM1 > 0 AndAlso iM1 < 4 Then OFB.bDaF(4, i) = iM1
                    End If
                    If OFB.iDaF(2, i) > 0 Then
                        iM2 = OFB.bDaI(8, OFB.iDaF(2, i) - 1)
                        ' Example: partner flags 2 and 3 give family flag 2 from the first
                        ' partner, then Math.Max(2, 3) = 3. Partner flags 9 and 2 on a family
                        ' preset to 9 give 2.
                        Select Case iM2
                            Case 0
                            Case 4
                                ' iM1 = -1, falls erster Ehepartner unbekannt
                                If iM1 = 4 OrElse iM1 = -1 Then
                                    OFB.bDaF(4, i) = 4
                                ElseIf iM1 = 3 OrElse iM1 = -1 Then
                                    OFB.bDaF(4, i) = 3
                                End If
                            Case 9
                                If OFB.bDaF(4, i) = 0 Then OFB.bDaF(4, i) = 9
                            Case Else
                                If iM1 = 4 Then
                                    OFB.bDaF(4, i) = iM2
                                ElseIf OFB.bDaF(4, i) = 9 Then
                                    OFB.bDaF(4, i) = iM2
                                Else
                                    ' Maximum
                                    OFB.bDaF(4, i) = Math.Max(OFB.bDaF(4, i), iM2)
                                End If
                        End Select
                    ElseIf iM1 = 4 Then
                        OFB.bDaF(4, i) = 4
                    ElseIf iM1 = 3 Then
                        OFB.bDaF(4, i) = 3
                    End If
                    ' Overrides the result above: if both partners are 3 or absent, the family
                    ' becomes 4. For example, 3 with no second partner, or no partners at all,
                    ' gives 4. A single partner with 3 gives 3.
                    If (iM1 = 3 OrElse iM1 = -1) AndAlso (iM2 = 3 OrElse iM2 = -1) Then
                        OFB.bDaF(4, i) = 4
                    ElseIf iM1 = 3 OrElse iM2 = 3 Then
                        OFB.bDaF(4, i) = 3
                    End If

                    ' Family flag 1 is handled like person flag 1: the flag is reset to 0 and the
                    ' family's boDaF rows 2 and 4 are cleared.
                    If OFB.bDaF(4, i) = 1 Then
                        OFB.bDaF(4, i) = 0
                        OFB.boDaF(2, i) = False
                        OFB.boDaF(4, i) = False
                    End If
                Next
                If OFB.iRecFd1 > 0 Then
                    For i = 0 To OFB.iRecFd1 - 1
                        ' For bDaF1 rows only the partner with the larger id is consulted, and
                        ' only its flags 3 and 4 are copied.
                        iFa = Math.Max(OFB.iDaF1(1, i), OFB.iDaF1(2, i))
                        If iFa > 0 Then
                            iO = OFB.bDaI(8, iFa - 1)
                            If iO = 3 OrElse iO = 4 Then OFB.bDaF1(4, i) = iO
                        End If
                    Next
                End If
            End If
            If OFB.chkDprList.Checked Then AusPersonDS()

            ' 2. Ausgabe

            '***********************************************
            ' Individuals
            '***********************************************
            OFB.prbMain.Value = 0
            Application.DoEvents()
            ' The skip table is recreated empty with the current capacity before the person pass.
            ReDim sOutSkip(2, iCntSkipMax)
            iCntSkip = 0
            ' Walks backwards so RemoveAt does not shift indices still to be visited. iX therefore
            ' ends as the lowest removed index, where compaction starts.
            For i = OFB.iRecId - 1 To 0 Step -1
                If OFB.bDaI(8, i) = 4 Then
                    OFB.aIndiSkip.Add(aIndiId.Item(i))
                    BuildOutSkipRec(i, "I"c)
                    aIndiId.RemoveAt(i)
                    aIndiRec.RemoveAt(i)
                    aIndiLn.RemoveAt(i)
                    iX = i
                    boWithFamSkip = True
                End If
            Next

            ' Compacts the flag arrays and the FAMC rows (sDaI 62, kept by PrepRecIndiData) in place from the
            ' lowest removed index. iO never passes iN, so no entry is overwritten before it is read.
            If iX > -1 Then
                iO = iX
                For [iN] = iX + 1 To OFB.iRecId - 1
                    If OFB.bDaI(8, [iN]) = 4 Then Continue For
                    OFB.bDaI(8, iO) = OFB.bDaI(8, [iN])
                    OFB.boDaI(0, iO) = OFB.boDaI(0, [iN])
                    OFB.boDaI(2, iO) = OFB.boDaI(2, [iN])
                    OFB.boDaI(3, iO) = OFB.boDaI(3, [iN])
                    OFB.sDaI(62, iO) = OFB.sDaI(62, [iN])
                    iO += 1
                Next
                For i = [iN] To OFB.iRecId - 1
                    OFB.bDaI(8, i) = 0
                    OFB.boDaI(0, iO) = False
                    OFB.boDaI(2, iO) = False
                    OFB.boDaI(3, iO) = False
                Next

                ' From here on the counts come from the shortened lists. iDaI is recreated empty,
                ' while ReDim Preserve keeps the compacted rows of the other arrays up to the new
                ' count.
                OFB.iRecId = aIndiRec.Count
                aIndiIdSo = aIndiId.Clone
                ' aIndiIdSo and iIndi, filled here, are used below to map partner ids to the new
                ' person positions.
                OFB.Base.PrepRecIdData(aIndiIdSo, iIndi)

                OFB.iAnzP = aIndiRec.Count
                ReDim OFB.iDaI(2, OFB.iAnzP)
                ReDim Preserve OFB.sDaI(73, OFB.iAnzP)
                ReDim Preserve OFB.bDaI(9, OFB.iAnzP)
                ReDim Preserve OFB.boDaI(8, OFB.iAnzP)
            End If
            If iCntSkip > 0 Then
                ' Sorts entries 0 to iCntSkip - 1 of the table.
                OFB.Base.SortString_2Z(sOutSkip, 0, iCntSkip - 1, 0, 1, True)
                For i = 0 To iCntSkip - 1
                    i1 = Math.Max(i1, sOutSkip(0, i).Length + sOutSkip(1, i).Length)
                Next i
                ' The +3 makes room for ", " and the trailing space. Example: the longest pair
                ' "Miller" + "Anna" is 10, so the width is 13 and "Miller, Anna " fills it
                ' exactly. The width is capped at 40.
                i1 = Math.Min(My_iMxWdSk, i1 + 3)
                For i = 0 To iCntSkip - 1
                    sTmp = sOutSkip(0, i) & ", " & sOutSkip(1, i) & " "
                    If sTmp.Length < i1 Then sTmp = sTmp.PadRight(i1)
                    OFB.aSkipRec.Add(sTmp & sOutSkip(2, i))
                Next i
            End If
            '***********************************************
            ' Families
            '***********************************************
            If OFB.iRecFd > 0 Then
                If boWithFamSkip Then
                    ' Ehepartner-Verweise auf die neuen Indi-Positionen umstellen
                    Dim iSo As Integer
                    Dim iM As Integer

                    For i = 0 To OFB.iRecFd - 1

                        For iM = 1 To 2
                            ' A partner id found in aIndiIdSo maps through iIndi to its new
                            ' 0-based position, stored as position + 1. A removed partner is not
                            ' found and becomes 0.
                            iSo = aIndiIdSo.BinarySearch(OFB.sDaF(7 + iM, i))
                            If iSo > -1 Then
                                iFa = iIndi(0, iSo)
                            Else
                                iFa = -1
                            End If
                            If iFa > -1 Then
                                OFB.iDaF(iM, i) = iFa + 1
                            Else
                                OFB.iDaF(iM, i) = 0
                            End If
                        Next
                    Next
                End If

                iX = -1
                iCntSkip = 0
                For i = OFB.iRecFd - 1 To 0 Step -1
                    ' A family left without any partner, including one whose partners were all
                    ' just removed, is forced to flag 4 and removed.
                    If OFB.iDaF(1, i) = 0 AndAlso OFB.iDaF(2, i) = 0 Then
                        OFB.bDaF(4, i) = 4
                        If OFB.DfOpt.chkList2Fam.Checked Then aList2Fam.Insert(0, "   " & aFamId.Item(i)) ' families without parents first, in file order
                    End If
                    If OFB.bDaF(4, i) = 4 Then
                        OFB.aFamSkip.Add(aFamId.Item(i))
                        BuildOutSkipRec(i, "F"c)
                        aFamId.RemoveAt(i)
                        aFamRec.RemoveAt(i)
                        aFamLn.RemoveAt(i)
                        iX = i
                    End If
                Next

                ' Same in-place compaction as for persons, starting from the lowest removed family
                ' index.
                If iX > -1 Then
                    iO = iX
                    For [iN] = iX + 1 To OFB.iRecFd - 1
                        If OFB.bDaF(4, [iN]) = 4 Then Continue For
                        OFB.bDaF(4, iO) = OFB.bDaF(4, [iN])
                        OFB.boDaF(2, iO) = OFB.boDaF(2, [iN])
                        OFB.boDaF(4, iO) = OFB.boDaF(4, [iN])
                        iO += 1
                    Next
                    For i = [iN] To OFB.iRecFd - 1
                        OFB.bDaF(4, i) = 0
                        OFB.boDaF(2, iO) = False
                        OFB.boDaF(4, iO) = False
                    Next

                    OFB.iRecFd = aFamRec.Count
                    aFamIdSo = aFamId.Clone
                    OFB.Base.PrepRecIdData(aFamIdSo, iFam)

                    OFB.iAnzF = aFamRec.Count
                    ' sDaF and iDaF are recreated empty here. Only bDaF and boDaF keep their
                    ' compacted rows.
                    ReDim OFB.sDaF(23, OFB.iAnzF)
                    ReDim OFB.iDaF(2, OFB.iAnzF)
                    ReDim Preserve OFB.bDaF(5, OFB.iAnzF)
                    ReDim Preserve OFB.boDaF(8, OFB.iAnzF)
                End If

                If iCntSkip > 0 Then
                    ' Family protocol lines use a name column at least 10 and at most 40
                    ' characters wide.
                    i1 = 10
                    ReDim Preserve sOutSkip(2, iCntSkip - 1)
                    OFB.Base.SortString_2Z(sOutSkip, 0, iCntSkip - 1, 0, 1, False)
                    For i = 0 To iCntSkip - 1
                        i1 = Math.Max(i1, sOutSkip(1, i).Length)
                    Next i
                    i1 = Math.Min(My_iMxWdSk, i1)

                    For i = 0 To iCntSkip - 1
                        sTmp = sOutSkip(1, i)
                        If sTmp.Length < i1 Then sTmp = sTmp.PadRight(i1)
                        OFB.aSkipRec.Add(sTmp & sOutSkip(2, i))
                    Next i
                End If
            End If
            '***********************************************
            ' sorting lists
            '***********************************************
            OFB.aFamSkip.Sort()
        End If
    End Sub

    ''' <summary>
    ''' Returns True for the last used buffer entry, otherwise whether entry iB differs from the
    ''' next entry after trimming. Example: "1 MARR" followed by "1 MARR " gives False.
    ''' </summary>
    Private Function CheckEmptyMarr(ByVal iB As Object) As Boolean
        ' iB: zu prüfender Buffer-Index

        If iBuff - 1 = iB Then
            Return True
        Else
            Return sBuff(iB + 1).Trim <> sBuff(iB).Trim
        End If
    End Function
    ''' <summary>
    ''' Applies the flags to the remaining persons, so it must run after the removal step. Flag 3
    ''' clears several sDaI fields and replaces a non-empty sDaI(1) with sDsAno.
    ''' </summary>
    Private Sub ModDsDaten()

        Dim i As Integer

        ' 1. Indi 
        For i = 0 To OFB.iRecId - 1
            If OFB.bDaI(8, i) = 3 Then
                ' (3, lebende Person)
                OFB.sDaI(0, i) = ""
                OFB.sDaI(2, i) = ""
                OFB.sDaI(60, i) = ""
                OFB.sDaI(56, i) = ""
                OFB.sDaI(27, i) = ""
                OFB.sDaI(28, i) = ""
                If OFB.sDaI(1, i).Length > 0 Then OFB.sDaI(1, i) = OFB.sDsAno
            ElseIf OFB.bDaI(8, i) = 9 AndAlso OFB.boDs1(2) Then
                If OFB.sDaI(0, i).Length > 0 Then OFB.sDaI(0, i) = OFB.lOu(115)
                OFB.sDaI(58, i) = ""
            ElseIf OFB.bDaI(8, i) = 2 OrElse (OFB.bDaI(8, i) = 9 AndAlso OFB.boDs1(5)) Then
                If OFB.sDaI(0, i).Length > 0 Then
                    If OFB.sDaI(55, i).Length > 0 AndAlso OFB.sDaI(0, i).IndexOf(OFB.sDaI(55, i)) > -1 Then
                        OFB.sDaI(0, i) = OFB.sDaI(55, i)(0) & "."
                    Else
                        OFB.sDaI(0, i) = OFB.sDaI(0, i)(0) & "."
                    End If
                End If
                OFB.sDaI(58, i) = ""
            End If
            ' boDaI(5) is False for flags 2 and 3, and for flag 9 when boDs1(1) is set. For every
            ' other flag it is True. Families get the same rule in boDaF(5).
            OFB.boDaI(5, i) = OFB.bDaI(8, i) <> 2 AndAlso OFB.bDaI(8, i) <> 3 AndAlso (OFB.bDaI(8, i) <> 9 OrElse OFB.boDs1(1) = False)
        Next

        ' 2. Fam
        For i = 0 To OFB.iRecFd - 1
            OFB.boDaF(5, i) = OFB.bDaF(4, i) <> 2 AndAlso OFB.bDaF(4, i) <> 3 AndAlso (OFB.bDaF(4, i) <> 9 OrElse OFB.boDs1(1) = False)
        Next
    End Sub
    ''' <summary>
    ''' Adds one protocol entry at iCntSkip. For a person, column 0 is sDaI(1), column 1 is sDaI(0)
    ''' and column 2 is the detail text. For a family, column 0 is the index, column 1 the FAM id
    ''' and column 2 the partners.
    ''' </summary>
    Private Sub BuildOutSkipRec(ByVal i As Integer, ByVal t As Char)
        ' sOutSkip: Out-Skip-Record mit i: Index der Person bzw. Familie
        '           t: Typ (Fam/ Indi), "I"c/ "F"c

        If iCntSkip = iCntSkipMax Then
            iCntSkipMax += 100
            ReDim Preserve sOutSkip(2, iCntSkipMax)
        End If

        If "I"c = t Then
            sOutSkip(0, iCntSkip) = OFB.sDaI(1, i)

            sOutSkip(1, iCntSkip) = OFB.sDaI(0, i)

            ' Each date is added with its marker (*, ~, +, =) only when it differs from the empty
            ' date "0000.00.00".
            sOutSkip(2, iCntSkip) = OFB.sDaI(26, i) & IIf(OFB.sDaI(3, i) <> "0000.00.00", ", * " & OFB.sDaI(3, i), "") &
                IIf(OFB.sDaI(6, i) <> "0000.00.00", ", ~ " & OFB.sDaI(6, i), "") &
                IIf(OFB.sDaI(9, i) <> "0000.00.00", ", + " & OFB.sDaI(9, i), "") &
                IIf(OFB.sDaI(12, i) <> "0000.00.00", ", = " & OFB.sDaI(12, i), "")

        Else
            ' The family index i is stored as text in the key column.
            sOutSkip(0, iCntSkip) = i
            sOutSkip(1, iCntSkip) = "FAM @" & OFB.sDaF(7, i) & "@"
            sOutSkip(2, iCntSkip) = ": HUSB " & OFB.sDaF(8, i) & " + WIFE " & OFB.sDaF(9, i) &
                IIf(OFB.sDaF(0, i) <> "0000.00.00", ", oo " & OFB.sDaF(0, i), "")
        End If

        iCntSkip += 1

    End Sub
    ''' <summary>
    ''' Works on entries 1 to iBuff - 1 and checks only lines whose tag starts at position 2, which
    ''' is the case for a one-digit level.
    ''' </summary>
    Private Sub AgeTrim()
        ' AGE-Angaben je nach Optionen auf Jahre kürzen und führende Nullen vereinheitlichen
        Dim i, iX, i1 As Integer
        Dim saTmp() As String
        i1 = iBuff - 1
        For i = 1 To i1
            If sBuff(i).Substring(2).StartsWith("AGE ") Then
                If OFB.DfOpt.chkAgeYonly.Checked Then
                    If sBuff(i).ToLower.EndsWith("y") = False Then
                        ' iX hier als Position von y
                        iX = sBuff(i).ToLower.IndexOf("y")
                        If iX > -1 Then
                            sBuff(i) = sBuff(i).Substring(0, iX + 1)
                        Else
                            ' ohne Jahresangabe: unter einem Jahr
                            sBuff(i) = sBuff(i).Substring(0, 6) & "< 1y"
                        End If
                    End If
                    ' An age of zero years is shown as under one year.
                    If sBuff(i).EndsWith(" 0y") Then sBuff(i) = sBuff(i).Replace(" 0y", " < 1y")
                End If

                If OFB.DfOpt.chkAgeTrim.Checked Then
                    ' führende Nullen entfernen, einstellige Werte mit einer Null auffüllen
                    saTmp = sBuff(i).Split(New Char() {" "c})
                    ' Tokens 0 and 1 (level and tag) and the "<" and ">" markers are skipped.
                    ' Example: "007" becomes "7" and then "07", while "05y" becomes "5y".
                    For iX = 2 To (saTmp.Length - 1)
                        If saTmp(iX) = "<" OrElse saTmp(iX) = ">" Then Continue For
                        saTmp(iX) = saTmp(iX).TrimStart("0"c)
                        If saTmp(iX).Length = 1 Then saTmp(iX) = "0" & saTmp(iX)
                    Next
                    sBuff(i) = Join(saTmp, " ")
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds one line to sBuff, growing the array by 30 when full. The ALIA position is taken from
    ''' the unchanged input line.
    ''' </summary>
    Private Sub BufferFill(ByVal sTxt As String)
        ' Connect by CONCs
        Dim iX, iY As Integer

        iX = sTxt.IndexOf("1 ALIA @")

        ' Once a record starts with "0 @SU_X" or "0 @SE_X", its lines are stored unchanged.
        If iBuff > 0 AndAlso (sBuff(0).StartsWith("0 @SU_X") OrElse sBuff(0).StartsWith("0 @SE_X")) Then
            ' without further error or continuation handling
            If iBuff >= iMaxBuf Then
                iMaxBuf += 30
                ReDim Preserve sBuff(iMaxBuf)
            End If
            sBuff(iBuff) = sTxt
            iBuff += 1
            Exit Sub
        End If
        If cRtyp <> "H"c Then

            ' Removes a cross-reference after the level. Example: "1 @X1@ NAME A" has its second
            ' "@" at position 5, so Remove(2, 5) gives "1 NAME A"; the change is logged.
            If sTxt.IndexOf("@") = 2 Then
                Dim sTmp As String = sTxt
                iY = sTmp.Substring(3).IndexOf("@")
                If iY > -1 Then
                    sTxt = sTxt.Remove(2, iY + 3)
                    LogWrite(iCntGed, xRef, "", sTmp.Trim & OFB.lMs(72) & sTxt, "=", True, False)
                End If
            ElseIf sTxt Like "* @*!*@" Then
                Dim sTmp As String = sTxt
                iY = sTmp.LastIndexOf("!")
                If iY > -1 Then
                    sTxt = sTmp.Remove(iY) & "@"
                    LogWrite(iCntGed, xRef, "", sTmp.Trim & OFB.lMs(73) & sTxt, "=", True, False)
                End If
            End If
        End If
        If iBuff >= iMaxBuf Then
            iMaxBuf += 30
            ReDim Preserve sBuff(iMaxBuf)
        End If

        ' A bare "n CONT" is six characters after trimming. Converted to CONC, it is dropped by
        ' the join below when the line has no more than six characters.
        If boEliEmpCont AndAlso sTxt.IndexOf(" CONT") = 1 AndAlso sTxt.Trim.Length = 6 Then sTxt = sTxt.Replace(" CONT", " CONC")

        iY = sTxt.IndexOf(" CONC")
        ' The CONC test matches only at position 1, so only a one-digit level is joined. Removing
        ' iY + 6 characters drops "n CONC " and keeps the text. A CONC of six characters or fewer,
        ' or one with no entry before it, is dropped.
        If iY = 1 Then
            If iBuff > 0 AndAlso sTxt.Length > 6 Then
                If sBuff(iBuff - 1).EndsWith(" NOTE") OrElse sBuff(iBuff - 1).EndsWith(" TEXT") Then
                    ' erste fortsetzende CONC nach NOTE/ TEXT mit Leerzeichen
                    sBuff(iBuff - 1) &= " " & sLz & sTxt.Remove(0, iY + 6)
                Else
                    sBuff(iBuff - 1) &= sLz & sTxt.Remove(0, iY + 6)
                End If
            End If

        Else
            ' neue Zeile nicht mit CONC
            If iX > -1 AndAlso boAlia Then
                sTxt = sTxt.Replace(" ALIA @", " ASSO @")
                ' The ASSO line and its RELA line take two slots, so the check is against iBuff +
                ' 1.
                If iBuff + 1 > UBound(sBuff) Then iMaxBuf += 30 : ReDim Preserve sBuff(iMaxBuf)
                sBuff(iBuff) = sTxt
                sBuff(iBuff + 1) = "2 RELA Alias"

                iBuff += 2
                Exit Sub
            End If

            If sTxt.IndexOf(" _ASSO") > -1 Then sTxt = sTxt.Replace(" _ASSO", " ASSO")

            ' A line whose last space is at position 3 or earlier, such as a bare "1 BIRT", gets a
            ' trailing space, so its tag is followed by a space like tags that carry a value.
            If 3 >= sTxt.LastIndexOf(" ") Then
                sBuff(iBuff) = sTxt & " "
            Else
                sBuff(iBuff) = sTxt
            End If
            iBuff += 1
        End If
    End Sub
    ''' <summary>
    ''' Same CONC joining and trailing-space rule as BufferFill, without cross-reference, ALIA or
    ''' CONT handling.
    ''' </summary>
    Private Sub BufferFill_Conc(ByVal sTxt As String)
        ' Only connect by CONCs - no iBuff increase for CONC lines

        Dim iY As Integer = sTxt.IndexOf(" CONC")

        If iBuff >= iMaxBuf Then
            iMaxBuf += 30
            ReDim Preserve sBuff(iMaxBuf)
        End If

        If iY = 1 Then
            If iBuff > 0 AndAlso sTxt.Length > 6 Then
                If sBuff(iBuff - 1).EndsWith(" NOTE") OrElse sBuff(iBuff - 1).EndsWith(" TEXT") Then
                    ' erste fortsetzende CONC nach NOTE/ TEXT mit Leerzeichen
                    sBuff(iBuff - 1) &= " " & sLz & sTxt.Remove(0, iY + 6)
                Else
                    sBuff(iBuff - 1) &= sLz & sTxt.Remove(0, iY + 6)
                End If
            End If
        Else
            ' neue Zeile nicht mit CONC
            If 3 >= sTxt.LastIndexOf(" ") Then
                sBuff(iBuff) = sTxt & " "
            Else
                sBuff(iBuff) = sTxt
            End If
            iBuff += 1
        End If
    End Sub
    ''' <summary>
    ''' Shrinks sBuff to the used entries and sets iMaxBuf to iBuff, so the next append grows the
    ''' array before writing.
    ''' </summary>
    Private Function BufferJoin() As String

        ReDim Preserve sBuff(iBuff - 1)
        BufferJoin = Join(sBuff, "¤")
        iMaxBuf = iBuff
    End Function

    ''' <summary>
    ''' Stops at the first entry that contains "¤" unless that entry or the next one starts with "1
    ''' _SOUR_", because "¤" is the separator BufferJoin uses. Entries before the stop are already
    ''' converted.
    ''' </summary>
    Private Sub BufferMod()

        For i = 0 To iBuff - 1
            If sBuff(i).IndexOf("¤") > -1 AndAlso Not sBuff(i).StartsWith("1 _SOUR_") AndAlso (i + 1 >= iBuff OrElse Not sBuff(i + 1).StartsWith("1 _SOUR_")) Then
                OFB.boGedErr = True
                OFB.WriteTss(OFB.lMb(26))
                OFB.prbMain.Visible = False
                MessageBox.Show(OFB.lMb(57), OFB.lMb(56), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' "& " is escaped before "<" and ">", so the "&" of the new "&lt;" and "&gt;" is not
            ' escaped again.
            sBuff(i) = sBuff(i).Replace("& ", "&amp; ")
            sBuff(i) = sBuff(i).Replace("<", "&lt;").Replace(">", "&gt;")
            ' doppelte Kommas entfernen
            While sBuff(i).IndexOf(",,") > -1
                ' Repeated until no ",," is left, because one pass turns ",,," into ",,".
                sBuff(i) = sBuff(i).Replace(",,", ",")
            End While
            ' Tabulatoren durch Leerzeichen ersetzen
            If -1 < sBuff(i).IndexOf(Chr(9)) Then sBuff(i) = sBuff(i).Replace(Chr(9), " ")
            ' Trailing spaces, including those added by BufferFill, are removed here.
            If sBuff(i).EndsWith(" ") Then sBuff(i) = sBuff(i).TrimEnd()
        Next

    End Sub
    ''' <summary>
    ''' aSoCoAlt and aSoCoNeu are parallel lists: the old code at an index is replaced by the new
    ''' code at the same index.
    ''' </summary>
    Private Sub BufferModCode()
        ' Ersetzung alter Kodeinträge durch die aktuelle Kodierung
        Dim i, iX, iY As Integer
        Dim iIndex As Integer
        Dim sTagName As String
        Dim sTagVal As String

        For i = 0 To iBuff - 1
            If sBuff(i).Length > 7 Then
                ' iX is the tag length. Example: "1 AGE 3y" gives iX 3, the tag "AGE", and 3 + iX
                ' = 6 as the start of the value "3y".
                iX = sBuff(i).Substring(2).IndexOf(" ")
                If iX > 2 Then
                    sTagName = sBuff(i).Substring(2, iX).TrimEnd
                    ' BinarySearch gives reliable results only if aSoCoTag is sorted.
                    If OFB.aSoCoTag.BinarySearch(sTagName) > -1 Then
                        ' Altcodierung, dh. Ersatzeintrag
                        If sTagName = "AGE" Then
                            sTagVal = sBuff(i).Remove(0, 3 + iX)
                            ' For AGE, every old/new pair is replaced inside the value in list
                            ' order.
                            For iY = 0 To OFB.aSoCoAlt.Count - 1
                                sTagVal = sTagVal.Replace(OFB.aSoCoAlt.Item(iY), OFB.aSoCoNeu.Item(iY))
                            Next

                            sBuff(i) = sBuff(i).Substring(0, 3 + iX) & sTagVal

                        ElseIf sTagName = "_STAT" Then
                            ' _STAT bleibt unverändert
                        Else
                            ' For other tags the whole value returned by GetMerkmal must match an
                            ' old code exactly. A value with no match is kept.
                            iIndex = OFB.aSoCoAlt.IndexOf(OFB.Base.GetMerkmal(sBuff(i)))
                            If iIndex > -1 Then
                                sBuff(i) = sBuff(i).Substring(0, 3 + iX) & OFB.aSoCoNeu.Item(iIndex)
                            End If
                        End If

                    End If
                End If
            End If
        Next i
    End Sub

End Class
