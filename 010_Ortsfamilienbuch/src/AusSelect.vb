' Builds the person lists for the different output types. SelectOrt marks each record in the
' shared boSelO array according to the place filter. The SelectPerson routines then gather record
' indexes into rows of the shared sSortP table, reset the reference arrays iRefVerzE and
' iRefVerzP, and sort the rows. Most selectors read boSelO, so SelectOrt has to run before them;
' SelectPerson4 does not read it. SelectPerson_13, 1, 2, 3 and 9 append from the current iAnzP
' without resetting it, so callers have to set it to 0 first. SelectPerson2 and SelectPerson9
' share Fill_sSortP_29, which stages a row and keeps it only when the place selection and the
' criteria in SelectPerson_29 both pass.
Imports Ortsfamilienbuch.OFB
Imports OFB.Base

Public Class AusSelect

#Region "Deklarationen"
    ''' <summary>
    ''' Set for each record in SelectPerson2 and SelectPerson9 from whether field 26 starts with
    ''' "I_OFB_". After their loop it holds the last record's value, and that value decides whether
    ''' Fill_sSortP_29_F1 runs.
    ''' </summary>
    Private boNoPar As Boolean
#End Region ' Deklarationen

#Region "Funktionen"

    ''' <summary>
    ''' The result goes to the shared boSelO array, one flag per record. With boOrtNamInc set it
    ''' holds the persons whose place matches; otherwise it holds the persons whose place does not
    ''' match. boSelP first collects raw matches from family places, which mark both partners, and
    ''' then from the person's own place fields.
    ''' </summary>
    Public Sub SelectOrt()
        ' Selektiert Personen eines Ortes, der Ort wird sowohl in Person als auch in Familie 
        ' gesucht. Bei Bedarf werden auch die Partner und Eltern aufgenommen.

        Dim iRecO As Integer, i As Integer, j As Integer, k As Integer, boPaOk As Boolean
        Dim iMaxAO As Integer, arrFms() As String
        Dim boSelP(), boSelFmy() As Boolean

        ' boSelO is shared with the selectors and is rebuilt on every call, so an earlier
        ' selection is lost.
        ReDim boSelP(0 To iRecId - 1), boSelO(0 To iRecId - 1)
        sArrOrt = sOrtFilt.ToLower.Split(";"c)
        iMaxAO = sArrOrt.GetUpperBound(0)
        ' Example: sOrtFilt "Berlin; Mainz*" gives {"berlin", " mainz*"}, iMaxAO = 1 and iAnzO =
        ' 2. An empty filter still splits into one empty entry, so iMaxAO is 0. The IIf turns that
        ' into iAnzO = 0, which makes CheckOrtPa and CheckEvOrtPa match nothing.
        iAnzO = IIf(sOrtFilt.Length = 0, 0, 1 + iMaxAO)        ' Anzahl der Orte 

        If boSelOrt AndAlso iAnzO > 0 Then

            For k = 0 To iRecId - 1 : boSelP(k) = False : Next ' Person

            ' Zuerst die trimmen, um die Anzahl Leerzeichen in den Archivdateien reduzieren und 
            ' sich sicher zu sein, dass vorne und hinten keine sind
            For iRecO = 0 To iMaxAO
                ' Like compares the whole string, so without trimming " mainz*" could never match
                ' a place starting with m.
                sArrOrt(iRecO) = sArrOrt(iRecO).Trim
            Next

            ' Erst feststellen, ob die Person über die Familie zur Anzeige benötigt wird
            If iRecFd > 0 AndAlso (boOrt(6) OrElse boOrt(8) OrElse boOrt(10)) Then
                ' Generell: Ableitung nur aus den Darstellungsfeldern, nicht noch den Aktenzeichen, Fußnoten,...
                For k = 0 To iRecFd - 1
                    ' iDaF(1, k) and iDaF(2, k) hold one-based record numbers of the two partners
                    ' of family k, with 0 meaning no partner. A family-level hit is credited to
                    ' each partner present.
                    For i = 1 To 2
                        If iDaF(i, k) > 0 Then

                            ' iRecO is reused here as a zero-based record index, no longer as a
                            ' filter index.
                            iRecO = iDaF(i, k) - 1 : If iRecO > -1 Then
                                If boOrt(6) Then ' Namen und Daten der Partner - Auswertung 
                                    ' The second place field sDaF(4, k) is only tried when sDaF(1,
                                    ' k) does not match.
                                    boPaOk = CheckOrtPa(sDaF(1, k)) : If Not boPaOk Then boPaOk = CheckOrtPa(sDaF(4, k))
                                    ' OrElse keeps a flag set by an earlier family, so a person
                                    ' with several families is selected once any of them matches.
                                    boSelP(iRecO) = boSelP(iRecO) OrElse boPaOk
                                End If

                                ' sEvOrtF and sResiOrtF hold ¤-separated place lists. CheckEvOrtPa
                                ' matches when any single entry matches any filter entry, and
                                ' empty lists are skipped before the call.
                                If boOrt(8) AndAlso sEvOrtF(0, k).Length > 0 Then
                                    ' Einzelne Orte bei Ehe - Auswertung
                                    boSelP(iRecO) = boSelP(iRecO) OrElse CheckEvOrtPa(sEvOrtF(0, k))
                                End If

                                If boOrt(10) AndAlso sResiOrtF(0, k).Length > 0 Then
                                    ' Einzelne Orte bei Resi - Auswertung
                                    boSelP(iRecO) = boSelP(iRecO) OrElse CheckEvOrtPa(sResiOrtF(0, k))
                                End If
                            End If
                        End If
                    Next
                Next
            End If

            ' Person-level fields are only examined for records that no family has already marked.
            For k = 0 To iRecId - 1

                If Not boSelP(k) Then
                    ' boOrt(0) to boOrt(5) switch person fields on, and iParO maps each switch to
                    ' its column in sDaI. The loop stops at the first matching field.
                    For i = 0 To 5
                        If boOrt(i) Then
                            boSelP(k) = CheckOrtPa(sDaI(iParO(i), k))
                            If boSelP(k) Then Exit For
                        End If
                    Next

                    ' The event list and then the residence list are tried, each only while no
                    ' earlier check has matched.
                    If boOrt(7) AndAlso Not (boSelP(k)) AndAlso sEvOrtI(0, k).Length > 0 Then
                        ' Einzelne Orte bei Ehe - Auswertung
                        boSelP(k) = CheckEvOrtPa(sEvOrtI(0, k))
                    End If

                    If boOrt(9) AndAlso Not (boSelP(k)) AndAlso sResiOrtI(0, k).Length > 0 Then
                        ' Einzelne Orte bei Resi - Auswertung
                        boSelP(k) = CheckEvOrtPa(sResiOrtI(0, k))
                    End If
                End If
            Next

        Else
            ' Without a usable filter every boSelP entry takes boOrtNamInc. The copy below then
            ' turns that into True for every record, whichever mode is set.
            For k = 0 To iRecId - 1 : boSelP(k) = boOrtNamInc : Next
        End If

        ' Merken von Partner, Eltern usw. 
        If boOrtNamInc Then
            ' Inclusion mode keeps the matches, while exclusion mode inverts them, so a person
            ' with a matching place is dropped. Example: matches {True, False} give boSelO {True,
            ' False} in inclusion mode and {False, True} in exclusion mode.
            For k = 0 To iRecId - 1 : boSelO(k) = boSelP(k) : Next
        Else : For k = 0 To iRecId - 1 : boSelO(k) = Not boSelP(k) : Next
        End If

        ' Snapshot of the place result before partners and parents are added. Each addition below
        ' is derived only from direct hits and never from persons added in this step.
        boSelFmy = CType(boSelO.Clone, Boolean())

        ' Hier feststellen ob (nur Ort) die Person zur Anzeige kommt; gilt analog für iAnzO = 0
        If boSelOrt AndAlso boOrtNamInc AndAlso bTyp = 1 Then
            If OaFrm.chkLocIncPartner.Checked OrElse OaFrm.chkLocIncEltern.Checked Then
                ' iList counts the records newly added by the three passes: partners, the pass
                ' over field 54 and the pass over field 53. sList gathers the matching message
                ' lines.
                Dim iList(2) As Integer, sList As String = ""

                If OaFrm.chkLocIncPartner.Checked Then ' Ehepartner/Partnerpartnerschaften ergänzen
                    ' boSelP is reused as scratch space for the partner flags.
                    For k = 0 To iRecId - 1 : boSelP(k) = False : Next

                    For k = 0 To iRecId - 1
                        ' Only directly selected records with "F" in field 19 and a family list in
                        ' field 49 bring in a partner. Each list entry is a family index into
                        ' iDaF. Where the person's own value iDaI(0, k) equals the second partner
                        ' slot, the one-based first slot names the record to add. Example: family
                        ' 7 with iDaF(1, 7) = 12 flags record 11.
                        If boSelFmy(k) AndAlso sDaI(19, k) = "F" AndAlso iRecFd > 0 AndAlso sDaI(49, k) <> "" Then
                            arrFms = sDaI(49, k).Split("¤"c)
                            For j = 0 To arrFms.Length - 1
                                ' CInt throws on an entry that is not numeric, so field 49 must
                                ' hold only index numbers.
                                i = CInt(arrFms(j))
                                If iDaI(0, k) = iDaF(2, i) AndAlso iDaF(1, i) > 0 Then
                                    ' der Partner ist der Ehemann oder die Partnerin
                                    boSelP(iDaF(1, i) - 1) = True
                                End If
                            Next
                        End If
                    Next

                    For k = 0 To iRecId - 1
                        ' Newcomers are counted before merging, so records already in boSelO do
                        ' not raise iList(0).
                        If Not (boSelO(k)) AndAlso boSelP(k) Then iList(0) += 1
                        boSelO(k) = boSelO(k) OrElse boSelP(k)
                    Next
                End If

                ' Eltern - Keine Zuordnung zu einzelnen Unterobjekten, keine Rekursion
                If OaFrm.chkLocIncEltern.Checked Then
                    ' iCnt(k) counts how often record k appears in a partner slot of a family
                    ' listed in field 54 of a directly selected record.
                    Dim iCnt(iRecId - 1) As Integer, sArr() As String

                    For k = 0 To iRecId - 1
                        iCnt(k) = 0
                    Next

                    For k = 0 To iRecId - 1
                        ' Familien der Eltern, mögliche Mehrfachzählung, wenn beide Eltern noch in boSelO sind
                        If boSelFmy(k) AndAlso sDaI(54, k) <> "" AndAlso iRecFd > 0 Then
                            sArr = sDaI(54, k).Split("¤"c)
                            For i = 0 To sArr.Length - 1
                                j = CInt(sArr(i))

                                ' Both partner slots count, each converted from one-based to a
                                ' record index, and empty slots (0) are skipped.
                                If iDaF(1, j) > 0 Then iCnt(iDaF(1, j) - 1) += 1
                                If iDaF(2, j) > 0 Then iCnt(iDaF(2, j) - 1) += 1
                            Next
                        End If
                    Next

                    For k = 0 To iRecId - 1
                        ' A record is only added when it was counted more than once. Example: two
                        ' selected records both list family 3, whose first slot is 5, so iCnt(4) =
                        ' 2 and record 4 is added. With only one of them selected, iCnt(4) stays 1
                        ' and nothing is added.
                        If Not (boSelO(k)) AndAlso iCnt(k) > 1 Then iList(1) += 1
                        boSelO(k) = boSelO(k) OrElse iCnt(k) > 1
                    Next

                    ' Reset so the third pass counts from zero.
                    For k = 0 To iRecId - 1 : iCnt(k) = 0 : Next
                    For k = 0 To iRecId - 1
                        ' Ehepartner der Kinder, keine Rekursion
                        If sDaI(53, k) <> "" Then
                            sArr = sDaI(53, k).Split("¤"c)
                            For i = 0 To sArr.Length - 1
                                ' Entries of field 53 are used as record indexes into boSelFmy, so
                                ' iCnt(k) counts how many of them are direct hits.
                                If boSelFmy(CInt(sArr(i))) Then iCnt(k) += 1
                            Next
                        End If
                    Next

                    For k = 0 To iRecId - 1
                        ' The same threshold applies as above: at least two direct hits in field
                        ' 53 are needed.
                        If Not (boSelO(k)) AndAlso iCnt(k) > 1 Then iList(2) += 1 ' Sicherheitshalber
                        boSelO(k) = boSelO(k) OrElse iCnt(k) > 1
                    Next

                    ' Only categories with additions get a line, made from the count and a message
                    ' text. The box is shown only when at least one line exists.
                    If iList(0) > 0 Then sList += vbCrLf & "  " & CStr(iList(0)) & lMs(232)
                    If iList(1) > 0 Then sList += vbCrLf & "  " & CStr(iList(1)) & lMs(233)
                    If iList(2) > 0 Then sList += vbCrLf & "  " & CStr(iList(2)) & lMs(234)

                    If sList.Length > 0 Then
                        MessageBox.Show(lMs(231) & sList, lMs(235), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lowercases the place and tests it with Like against each of the first iAnzO filter entries,
    ''' returning True at the first hit. Because Like is used, entries may hold wildcards: "mainz*"
    ''' matches "Mainz-Kastel", while "mainz" matches only the whole name. An empty place or iAnzO =
    ''' 0 returns False.
    ''' </summary>
    Private Function CheckOrtPa(ByVal sOrt As String) As Boolean
        ' Prüft, ob der Ort einem der Orte aus dem Ortsfilter entspricht
        Dim boPaOk As Boolean = False
        Dim iRecO As Integer

        If sOrt.Length <> 0 Then
            For iRecO = 0 To iAnzO - 1
                If sOrt.ToLower Like sArrOrt(iRecO) Then
                    boPaOk = True
                    Exit For
                End If
            Next
        End If

        Return boPaOk
    End Function

    ''' <summary>
    ''' Applies the CheckOrtPa test to each ¤-separated entry of sOrt. The inner Exit For only
    ''' leaves the entry loop, so boPaOk is checked again to leave the filter loop. Example:
    ''' "Bonn¤Köln" matches a filter holding "köln". An empty sOrt returns False without splitting.
    ''' </summary>
    Private Function CheckEvOrtPa(ByVal sOrt As String) As Boolean
        ' Prüft, ob einer der einzelnen Orte einem der Orte aus dem Ortsfilter entspricht
        Dim boPaOk As Boolean = False
        Dim arrOrt() As String
        Dim iMax As Integer, iRecO As Integer, j As Integer

        If sOrt.Length <> 0 Then
            arrOrt = sOrt.Split("¤"c)
            iMax = arrOrt.Length - 1
            For iRecO = 0 To iAnzO - 1
                For j = 0 To iMax
                    If arrOrt(j).ToLower Like sArrOrt(iRecO) Then
                        boPaOk = True
                        Exit For
                    End If
                Next
                If boPaOk Then Exit For
            Next
        End If

        Return boPaOk
    End Function

    ''' <summary>
    ''' Computes one Boolean row per criterion in boSelP(criterion, record). Rows 0 to 4 test a
    ''' record field against the values in sPaA or the range in sPaAd, and rows from 5 on combine
    ''' two earlier rows with And or Or. Records flagged in row iIdxL are gathered in iRefRec,
    ''' copied into sSortP with names, a date and field 32, and sorted by SortPerson13. Rows start
    ''' as False, so a switched-off criterion leaves its row all False.
    ''' </summary>
    Public Sub SelectPerson_13()
        ' Selektiert Personen über das Feld bOrt, Basis dort ist iIDxF(), welches bis zu fünf Werte enthalten 
        ' kann.
        Dim j As Integer, k As Integer, l As Integer ' Zähler Parameter, Records und Arrays 
        Dim iIdxF As Integer ' gibt den letztgültigen Wert von iIDxF(k) wieder. 
        ' With a place filter active, an extra row follows the last criterion. Example: iIdxFmax =
        ' 6 gives iIdxL = 7. With no criteria (iIdxFmax = -1), iIdxL = 0 and row 0 is just the
        ' place result.
        Dim iIdxL As Integer = iIdxFmax + IIf(boSelOrt, 1, 0) ' Index des Endergebnisses
        Dim boSelP(,) As Boolean
        Dim iRefRec() As Integer
        Dim boPaOk As Boolean
        Dim iIdxB As Integer
        Dim arrPa(), arrZ1() As String
        Dim arrZ0 As String
        Dim iMax1 As Integer, iMax2 As Integer

        ReDim boSelP(iIdxL, iRecId - 1), iRefRec(iRecId - 1)
        If iIdxFmax >= 0 Then
            For iIdxF = 0 To iIdxFmax
                If iIdxF < 5 Then ' "gewöhnliche" Parameter 
                    ' l is the field number chosen for criterion iIdxF, with 0 meaning unused.
                    ' Field numbers below bIdxDat compare against a value list, the others against
                    ' a range.
                    l = bPaA(iIdxF, 0)
                    If l > 0 Then
                        If l < bIdxDat Then
                            arrPa = sPaA(iIdxF, 0).Split(";"c)
                            ' Example: if sPaA is "mey*;schulz;" it splits into three entries,
                            ' iMax2 = 2, and only the first two are compared.
                            iMax2 = arrPa.GetUpperBound(0) ' Hier immer um 1 reduziert, da der letzte Array-Wert 
                            ' nur als Abbruchbedingung und nicht als Vergleich zu verwenden ist. 
                            For k = 0 To iRecId - 1
                                boPaOk = False
                                ' When the mapped column iPaDf(l) is 10 and boDaI(4, k) is set,
                                ' the record gets an extra leading value "Y" that the criterion
                                ' can match.
                                arrZ0 = CStr(IIf(iPaDf(l) = 10 AndAlso boDaI(4, k), "Y¤", "")) ' Geschlecht
                                If boPaA(iIdxF, 0) Then ' Namen und Daten der Partner - Auswertung 
                                    ' In partner mode the column three places further on is
                                    ' appended. Trim removes a separator left at either end when
                                    ' one part is empty. Example: "" & "¤" & "Bach" becomes
                                    ' "Bach".
                                    arrZ1 = (arrZ0 & sDaI(iPaDf(l), k) & "¤" & sDaI(3 + iPaDf(l), k)).Trim("¤"c).Split("¤"c)
                                Else
                                    arrZ1 = (arrZ0 & sDaI(iPaDf(l), k)).Split("¤"c)
                                End If
                                iMax1 = arrZ1.GetUpperBound(0)

                                ' In contains mode (bPaA(iIdxF, 1) = 1) the row turns True at the
                                ' first value matching any pattern, and both loops end. Otherwise
                                ' the row holds the negated test and the loops end at the first
                                ' match, so it stays True only when no value matches any pattern.
                                ' With no patterns the loops do not run and the row stays False.
                                For iIdxB = 0 To iMax2 - 1
                                    For j = 0 To iMax1
                                        If bPaA(iIdxF, 1) = 1 Then ' enthalten
                                            boSelP(iIdxF, k) = CheckPaArr(arrZ1(j), arrPa(iIdxB))
                                            If Not (boSelP(iIdxF, k)) Then Continue For
                                            boPaOk = True
                                        Else ' nicht enthalten
                                            boSelP(iIdxF, k) = Not (CheckPaArr(arrZ1(j), arrPa(iIdxB)))
                                            If Not (boSelP(iIdxF, k)) Then boPaOk = True
                                        End If
                                        If boPaOk Then Exit For
                                    Next
                                    If boPaOk Then Exit For
                                Next
                            Next

                        Else ' Zeichenweises Selektieren 
                            For k = 0 To iRecId - 1
                                If boPaA(iIdxF, 0) Then ' Namen und Daten der Partner - Auswertung 
                                    arrZ1 = (sDaI(iPaDf(l), k) & "¤" & sDaI(3 + iPaDf(l), k)).Split("¤"c)
                                Else
                                    arrZ1 = sDaI(iPaDf(l), k).Split("¤"c)
                                End If
                                iMax1 = arrZ1.GetUpperBound(0)

                                For j = 0 To iMax1
                                    ' Range test by string comparison with inclusive bounds, so
                                    ' fixed-width dates such as 1850.03.01 compare in calendar
                                    ' order. The row turns True as soon as one value lies in the
                                    ' range.
                                    boSelP(iIdxF, k) = (arrZ1(j) >= sPaAd(iIdxF, 0) AndAlso arrZ1(j) <= sPaAd(iIdxF, 1))

                                    If boSelP(iIdxF, k) Then Exit For
                                Next
                            Next
                        End If
                    End If

                Else ' zusammengesetzten Parameter 
                    ' For combined criteria, bPaB(iIdxB, 0) and bPaB(iIdxB, 2) are one-based
                    ' numbers of earlier rows and bPaB(iIdxB, 1) is the operator. Example: {1, 1,
                    ' 3} at iIdxF = 5 sets row 5 to row 0 And row 2. A reference to a row not yet
                    ' filled reads False, and any operator other than 1 or 2 leaves the row False.
                    iIdxB = iIdxF - 5 : l = bPaB(iIdxB, 0)

                    If l > 0 Then
                        Select Case bPaB(iIdxB, 1) ' Bedingung
                            Case 1 ' Und 
                                For k = 0 To iRecId - 1
                                    boSelP(iIdxF, k) = boSelP(bPaB(iIdxB, 0) - 1, k) AndAlso
                                boSelP(bPaB(iIdxB, 2) - 1, k)
                                Next

                            Case 2 ' Oder 
                                For k = 0 To iRecId - 1
                                    boSelP(iIdxF, k) = boSelP(bPaB(iIdxB, 0) - 1, k) OrElse
                                    boSelP(bPaB(iIdxB, 2) - 1, k)
                                Next
                        End Select

                    End If
                End If
            Next
        End If

        ' Row iIdxL becomes boSelO alone when there are no criteria; otherwise it is the last
        ' criterion row And boSelO.
        If boSelOrt Then
            If iIdxL = 0 Then
                ' Initialisieren mit Ortsfilter 
                For k = 0 To iRecId - 1 : boSelP(iIdxL, k) = boSelO(k) : Next
            Else
                ' Verunden des letzten Array-Items (Ergebnis von iIdxFmax) mit dem Ortsfilter
                For k = 0 To iRecId - 1 : boSelP(iIdxL, k) = boSelP(iIdxFmax, k) AndAlso boSelO(k) : Next
            End If
        End If

        ' iAnzP is appended to from its current value and is not reset here, so it has to be 0 on
        ' entry.
        For k = 0 To iRecId - 1
            If boSelP(iIdxL, k) Then
                iRefRec(iAnzP) = k : iAnzP += 1
            End If
        Next

        If iAnzP > 0 Then
            iAnzRe = 0

            If iRecFd > 0 Then
                ' The output reference arrays get room for twice the family or person count when
                ' boPartLnr is set.
                iRefMaxE = IIf(boPartLnr, 2 * iRecFd, iRecFd)
                ReDim iRefVerzE(1, iRefMaxE)
            End If

            iAnzRp = 0
            iRefMaxP = IIf(boPartLnr, 2 * iAnzP, iAnzP) : ReDim iRefVerzP(2, iRefMaxP)
            ' List type 1 needs a sixth column for the family or child date.
            ReDim sSortP(IIf(bTyp = 1, 5, 4), iAnzP - 1)

            For j = 0 To iAnzP - 1
                k = iRefRec(j) : sSortP(0, j) = CStr(k)
                sSortP(1, j) = sDaI(1, k) ' Vorname 
                sSortP(2, j) = sDaI(0, k) ' Nachname 
                ' Column 3 takes the date from field 3, or from field 6 when field 3 holds the
                ' placeholder 0000.00.00.
                sSortP(3, j) = IIf(sDaI(3, k) = "0000.00.00", sDaI(6, k), sDaI(3, k))
                sSortP(4, j) = sDaI(32, k) ' Berufe 
                If bTyp = 1 Then
                    ' Gibt das früheste Datum der Familien oder der Kinder an. 
                    sSortP(5, j) = GetMarrDate(sDaI(49, k), sDaI(53, k), sDaI(19, k) = "F")

                    ' With bSort = 1 and a real family or child date, column 3 is set to the
                    ' placeholder, so these rows carry their date only in column 5.
                    If bSort = 1 AndAlso sSortP(5, j) <> "9999.99.99" Then sSortP(3, j) = "0000.00.00"
                End If
            Next

            If iAnzP > 1 Then
                SortPerson13()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Evaluates the same criteria as SelectPerson_13, but for the single staged row sSortP(*,
    ''' iAnzP) and without a place row. The person in column 0 and the related person in column 6
    ''' are both tested, and -1 entries are skipped. In contains mode a match by either person sets
    ''' the row; in the other mode a match by either clears it. Returns the last criterion row, or
    ''' True when boTypPa_29Go is off.
    ''' </summary>
    Private Function SelectPerson_29() As Boolean
        ' Prüft die Selektionsparameter für den aktuellen Eintrag in sSortP (Person und Bezugsperson)
        Dim boPassV As Boolean

        If boTypPa_29Go Then
            Dim arrPa(), arrZ1() As String
            Dim iMax2 As Integer, iMax1 As Integer, l As Integer, n As Integer
            Dim iIdxF As Integer, iIdxB As Integer, j As Integer
            ' Column 6 holds -1 when a row has no related person.
            Dim iRec() As Integer = {CInt(sSortP(0, iAnzP)), CInt(sSortP(6, iAnzP))}
            Dim boSelP(iIdxFmax) As Boolean
            Dim boPaOk As Boolean = False

            If iIdxFmax >= 0 Then
                For iIdxF = 0 To iIdxFmax : boSelP(iIdxF) = False : Next

                For iIdxF = 0 To iIdxFmax
                    If iIdxF < 5 Then ' "gewöhnliche" Parameter 
                        l = bPaA(iIdxF, 0)
                        If l > 0 Then
                            If l < bIdxDat Then
                                arrPa = sPaA(iIdxF, 0).Split(";"c)
                                iMax2 = arrPa.GetUpperBound(0)
                                ' boPaOk is reset once per criterion, not per person, so a hit by
                                ' the person also skips the related person.
                                boPaOk = False
                                For n = 0 To 1
                                    If iRec(n) > -1 Then
                                        If boPaA(iIdxF, 0) Then ' Namen und Daten der Partner - Auswertung 
                                            arrZ1 = (sDaI(iPaDf(l), iRec(n)) & "¤" & sDaI(3 + iPaDf(l), iRec(n))).Trim("¤"c).Split("¤"c)
                                        Else
                                            arrZ1 = sDaI(iPaDf(l), iRec(n)).Split("¤"c)
                                        End If
                                        iMax1 = arrZ1.GetUpperBound(0)

                                        For iIdxB = 0 To iMax2 - 1
                                            For j = 0 To iMax1
                                                If bPaA(iIdxF, 1) = 1 Then ' enthalten
                                                    boSelP(iIdxF) = CheckPaArr(arrZ1(j), arrPa(iIdxB))
                                                    If Not (boSelP(iIdxF)) Then Continue For
                                                    boPaOk = True
                                                Else ' nicht enthalten
                                                    boSelP(iIdxF) = Not (CheckPaArr(arrZ1(j), arrPa(iIdxB)))
                                                    If Not (boSelP(iIdxF)) Then boPaOk = True
                                                End If
                                                If boPaOk Then Exit For
                                            Next
                                            If boPaOk Then Exit For
                                        Next
                                        If boPaOk Then Exit For
                                    End If
                                Next

                            Else ' Zeichenweises Selektieren 
                                For n = 0 To 1
                                    If iRec(n) > -1 Then
                                        If boPaA(iIdxF, 0) Then
                                            arrZ1 = (sDaI(iPaDf(l), iRec(n)) & "¤" & sDaI(3 + iPaDf(l), iRec(n))).Split("¤"c)
                                        Else
                                            arrZ1 = sDaI(iPaDf(l), iRec(n)).Split("¤"c)
                                        End If
                                        iMax1 = arrZ1.GetUpperBound(0)

                                        For j = 0 To iMax1
                                            ' This is the same range test as in SelectPerson_13.
                                            ' The first in-range value of either person sets the
                                            ' row and ends the loops.
                                            boSelP(iIdxF) = (arrZ1(j) >= sPaAd(iIdxF, 0) AndAlso arrZ1(j) <= sPaAd(iIdxF, 1))
                                            If boSelP(iIdxF) Then Exit For
                                        Next
                                        If boSelP(iIdxF) Then Exit For
                                    End If
                                    If boSelP(iIdxF) Then Exit For
                                Next
                            End If
                        End If

                    Else ' zusammengesetzten Parameter 
                        iIdxB = iIdxF - 5 : l = bPaB(iIdxB, 0)

                        If l > 0 Then
                            Select Case bPaB(iIdxB, 1) ' Bedingung
                                Case 1 ' Und 
                                    boSelP(iIdxF) = boSelP(bPaB(iIdxB, 0) - 1) AndAlso boSelP(bPaB(iIdxB, 2) - 1)
                                Case 2 ' Oder 
                                    boSelP(iIdxF) = boSelP(bPaB(iIdxB, 0) - 1) OrElse boSelP(bPaB(iIdxB, 2) - 1)
                            End Select
                        End If
                    End If
                Next
            End If

            boPassV = boSelP(iIdxFmax)
        Else
            boPassV = True
        End If

        Return boPassV
    End Function

    ''' <summary>
    ''' Walks the place-selected records and tries rules in this order. A man is added when he is in
    ''' the first slot of his first family, with his partners added when boPartLnr is set. A woman
    ''' is added when she is in the second slot of her first family. Then come a match in iD2RpV, a
    ''' match in iD2RpM without a father reference, and unconnected and single persons. boOk stays
    ''' True until a rule fires and then blocks the later rules. The gathered rows go into sSortP
    ''' with the date from GetMarrDate in column 5 and are sorted.
    ''' </summary>
    Public Sub SelectPerson1()
        ' Selektiert Personen mit Ehepartnern, Eltern und Einzelpersonen
        Dim k As Integer, l As Integer, m As Integer, iPart As Integer
        Dim iFndM As Integer, iFndV As Integer
        Dim iRefRec(iRecId - 1) As Integer
        Dim boOk As Boolean, boMann As Boolean, boFrau As Boolean
        Dim iFam As Integer
        Dim arrFms() As String

        ' -2 marks free slots, so Array.IndexOf for any record number, record 0 included, finds
        ' only filled slots.
        For k = 0 To iRecId - 1 : iRefRec(k) = -2 : Next

        For k = 0 To iRecId - 1
            ' Shows a progress text every 100 records.
            If k Mod 100 = 0 Then OFB.WriteTss(InsDat(lMs(49), iAnzP, k, "", "") & InsDat(lMs(48), iRecId, "", "", ""))

            If boSelO(k) Then
                arrFms = New String() {"-1"}
                boOk = True : boMann = False : boFrau = False

                If iRecFd > 0 AndAlso sDaI(49, k) <> "" Then
                    arrFms = sDaI(49, k).Split("¤"c) ' Familien 
                    iFam = CInt(arrFms(0))
                    ' Only the first family decides whether the person is its first or second
                    ' partner.
                    boMann = iDaI(0, k) = iDaF(1, iFam)
                    boFrau = iDaI(0, k) = iDaF(2, iFam)
                End If

                If sDaI(19, k) = "M" AndAlso iRecFd > 0 Then
                    If boMann Then
                        ' The IndexOf check skips a record already added as someone's partner.
                        If Array.IndexOf(iRefRec, k) < 0 Then iRefRec(iAnzP) = k : iAnzP += 1
                        boOk = False
                    End If

                    If boPartLnr AndAlso arrFms(0) <> "-1" Then ' Partnerinnen ergänzen
                        For m = 0 To arrFms.Length - 1
                            iFam = CInt(arrFms(m))
                            If iFam > -1 Then
                                iPart = iDaF(2, iFam) - 1
                                ' Second partner slot, one-based. An empty slot gives -1 and adds
                                ' nothing.
                                If iPart > -1 AndAlso Array.IndexOf(iRefRec, iPart) < 0 Then iRefRec(iAnzP) = iPart : iAnzP += 1
                                ' Any listed family ends the search for the man himself, even when
                                ' no partner record was added.
                                boOk = False
                            End If
                        Next
                    End If
                End If

                If boPartLnr AndAlso sDaI(19, k) = "F" AndAlso iRecFd > 0 Then
                    If boFrau Then
                        If Array.IndexOf(iRefRec, k) < 0 Then iRefRec(iAnzP) = k : iAnzP += 1
                        boOk = False
                    End If
                End If

                If boOk Then ' Über den Vater
                    ' A result above -1 from FindLowest is taken as a match for the key iDaI(0, k)
                    ' in iD2RpV, and the person is added.
                    iFndV = FindLowest(iD2RpV, 0, iRecId - 1, iDaI(0, k), 1)
                    If iFndV > -1 Then
                        iRefRec(iAnzP) = k : iAnzP += 1
                        boOk = False
                    End If
                End If

                If boOk Then ' Über die Mutter ohne Vater
                    iFndM = FindLowest(iD2RpM, 0, iRecId - 1, iDaI(0, k), 1)
                    If iFndM > -1 Then
                        ' Walks the consecutive iD2RpM entries that share the key in row 1,
                        ' reading row 0 as a record index. The person is added at the first such
                        ' record whose iDaI(2, ...) is 0, the reference SelectPerson4 reads as the
                        ' father. The walk stops at the end of the array.
                        Do While iDaI(0, k) = iD2RpM(1, iFndM)
                            If iDaI(2, iD2RpM(0, iFndM)) = 0 Then
                                iRefRec(iAnzP) = k : iAnzP += 1
                                boOk = False
                                Exit Do
                            End If
                            iFndM += 1 : If iFndM >= iRecId Then Exit Do
                        Loop
                    End If
                End If

                ' With families present, a person counts as unconnected only when in neither slot
                ' of the first family and found in neither lookup. Without families only the two
                ' lookups decide.
                If boOk AndAlso boUnvPers Then ' Unverbundene Personen
                    If iRecFd > 0 Then
                        If Not boMann AndAlso Not boFrau AndAlso iFndV = -1 AndAlso iFndM = -1 Then
                            iRefRec(iAnzP) = k : iAnzP += 1
                            boOk = False
                        End If
                    ElseIf iFndV = -1 AndAlso iFndM = -1 Then
                        iRefRec(iAnzP) = k : iAnzP += 1
                        boOk = False
                    End If
                End If

                ' Single persons have both references iDaI(1, k) and iDaI(2, k) at 0. With
                ' families they must also be in neither slot of their first family.
                If boOk AndAlso boEinPers AndAlso iDaI(1, k) = 0 AndAlso iDaI(2, k) = 0 Then ' Einzelpersonen
                    If iRecFd > 0 Then
                        If Not boMann AndAlso Not boFrau Then
                            iRefRec(iAnzP) = k : iAnzP += 1
                            boOk = False
                        End If
                    Else
                        iRefRec(iAnzP) = k : iAnzP += 1
                        boOk = False
                    End If
                End If
            End If
        Next

        If iAnzP > 0 Then
            iAnzRe = 0

            If iRecFd > 0 Then
                iRefMaxE = IIf(boPartLnr, 2 * iRecFd, iRecFd)
                ReDim iRefVerzE(1, iRefMaxE)
            End If

            iAnzRp = 0
            iRefMaxP = IIf(boPartLnr, 2 * iAnzP, iAnzP) : ReDim iRefVerzP(2, iRefMaxP)
            ReDim sSortP(5, iAnzP - 1)

            For l = 0 To iAnzP - 1
                k = iRefRec(l)
                sSortP(0, l) = CStr(k)
                sSortP(1, l) = sDaI(1, k) ' Vorname 
                sSortP(2, l) = sDaI(0, k) ' Nachname 
                sSortP(3, l) = IIf(sDaI(3, k) = "0000.00.00", sDaI(6, k), sDaI(3, k))
                sSortP(4, l) = sDaI(32, k) ' Berufe 
                ' Unlike SelectPerson_13, this fills column 5 for every list type.
                sSortP(5, l) = GetMarrDate(sDaI(49, k), sDaI(53, k), sDaI(19, k) = "F")

                If bSort = 1 AndAlso sSortP(5, l) <> "9999.99.99" Then sSortP(3, l) = "0000.00.00"
            Next

            If iAnzP > 1 Then
                ' Type 1 with bSort = 1 sorts by the column 5 date through SortPerson1Marr; all
                ' other cases use SortPerson13.
                If bTyp = 1 AndAlso bSort = 1 Then
                    SortPerson1Marr()
                Else
                    SortPerson13()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the earliest known date as text from the families in sFams, taken from sDaF(0,
    ''' family). When no family has a date, it uses the children in sChil, field 3 or else field 6.
    ''' For a woman with both families and children, the families are ignored. Both lists hold
    ''' ¤-separated indexes, and "9999.99.99" is returned when nothing is found. Example: family
    ''' dates 1850.05.01 and 1848.10.12 give 1848.10.12, because fixed-width text sorts like dates.
    ''' </summary>
    Private Function GetMarrDate(ByVal sFams As String, ByVal sChil As String, ByVal boFem As Boolean) As String
        ' Gibt das früheste Datum der Familien, ersatzweise der Kinder an
        Dim sMarr As String
        Dim arrFam() As String = sFams.Split("¤"c)
        Dim iMax As Integer = arrFam.Length - 1
        Dim i As Integer
        Dim aDat As New ArrayList

        aDat.Clear()
        sMarr = "9999.99.99"

        ' Clearing sFams makes the family loop skip. arrFam was split from the original value but
        ' is replaced before it is read again.
        If sFams <> "" AndAlso sChil <> "" Then
            If boFem Then sFams = ""
        End If

        If sFams <> "" Then
            For i = 0 To iMax
                If sDaF(0, CInt(arrFam(i))) <> "0000.00.00" Then aDat.Add(sDaF(0, CInt(arrFam(i))))
            Next
        End If

        If aDat.Count = 0 AndAlso sChil <> "" Then
            arrFam = sChil.Split("¤"c)
            iMax = arrFam.Length - 1
            For i = 0 To iMax
                If sDaI(3, CInt(arrFam(i))) <> "0000.00.00" Then
                    aDat.Add(sDaI(3, CInt(arrFam(i))))
                ElseIf sDaI(6, CInt(arrFam(i))) <> "0000.00.00" Then
                    aDat.Add(sDaI(6, CInt(arrFam(i))))
                End If
            Next
        End If

        If aDat.Count > 0 Then
            If aDat.Count > 1 Then aDat.Sort()
            sMarr = CStr(aDat(0))
        End If

        Return sMarr
    End Function

    Public Sub SelectPerson2()
        ' Selektiert auf Personen, via Partner, Eltern, auch rekursiv.  
        Dim i As Integer, k As Integer, j As Integer, l As Integer, m As Integer
        Dim iD2R(50) As Integer ' Hält die Record-Id vorher aufgefundener ParId 
        ' iFnd counts the references that Fill_sSortP_29 has written to iD2R for the current man.
        ' It is passed ByRef so the fill step can advance it.
        Dim iFnd As Integer
        Dim arrFms() As String


        ' Starting capacity is iRecId rows, and Fill_sSortP_29 grows sSortP by P100 when iAnzP
        ' reaches iMaxP.
        iMaxP = iRecId : ReDim sSortP(9, iMaxP)
        For k = 0 To iRecId - 1
            If k Mod 100 = 0 Then OFB.WriteTss(InsDat(lMs(49), iAnzP, k, "", "") & InsDat(lMs(48), iRecId, "", "", ""))
            boNoPar = sDaI(26, k).StartsWith("I_OFB_")

            If boNoPar Then
                Fill_sSortP_29(k, -1, "P"c, iD2R, iFnd) ' Selbstständig; Kein Parent aufzufinden
            Else
                If sDaI(19, k) = "M" Then
                    ' Restarts the partner reference list for each man.
                    iFnd = 0 ' Hat hier Parents FS

                    If sDaI(49, k) <> "" Then
                        arrFms = sDaI(49, k).Split("¤"c) ' Familien 
                        For j = 0 To arrFms.Length - 1
                            Fill_sSortP_29(k, CInt(arrFms(j)), "F"c, iD2R, iFnd)
                        Next
                    End If

                    l = FindLowest(iD2RpV, 0, iRecId - 1, iDaI(0, k), 1)
                    If l > -1 Then
                        Do Until iDaI(0, k) <> iD2RpV(1, l) ' Find the first occurance 
                            j = 0
                            ' keine Prüfung auf iNoPar(2) > -1, da Mehrfach-Verknüpfung oben ausgeschlossen ist; 
                            If iFnd > 0 Then
                                ' Erst prüfen auf Mehrfach-Verknüpfung 
                                For i = 0 To iFnd - 1
                                    If iDaI(1, iD2RpV(0, l)) = iD2R(i) Then j = iFnd + 1 : Exit For
                                Next
                                If j <= iFnd Then Fill_sSortP_29(k, iD2RpV(0, l), "I"c, iD2R, iFnd)
                            Else : Fill_sSortP_29(k, iD2RpV(0, l), "I"c, iD2R, iFnd)
                            End If
                            l += 1 : If l >= iRecId Then Exit Do
                        Loop
                    End If
                End If

                m = FindLowest(iD2RpM, 0, iRecId - 1, iDaI(0, k), 1)
                If m > -1 Then
                    Do Until iDaI(0, k) <> iD2RpM(1, m)
                        If iDaI(2, iD2RpM(0, m)) = 0 Then
                            ' U rows do not touch the reference list, so a literal 0 is passed for
                            ' iP.
                            Fill_sSortP_29(k, iD2RpM(0, m), "U"c, iD2R, 0) : Exit Do
                            ' gleich mit den übergeordneten Informationen aufzeichen 
                        End If
                        m += 1 : If m >= iRecId Then Exit Do
                    Loop
                End If
            End If
        Next

        If iAnzP > 0 Then
            If Not (boNoPar) Then Fill_sSortP_29_F1()
            iAnzRe = 0

            If iRecFd > 0 Then
                ' Da 2 in iRefVerzE immer nötig ist, nicht boPartLnr abfragen 
                iRefMaxE = iRecFd : ReDim iRefVerzE(1, iRefMaxE)
            End If

            iAnzRp = 0
            iRefMaxP = 2 * iAnzP : ReDim iRefVerzP(2, iRefMaxP)
            ' Shrinks sSortP from its capacity to the rows actually kept.
            ReDim Preserve sSortP(9, iAnzP - 1)

            If iAnzP > 1 Then SortPerson29()
        End If
    End Sub

    Private Sub Fill_sSortP_29(ByVal i As Integer, ByVal j As Integer, ByVal cArr As Char,
    ByRef RecFnd() As Integer, Optional ByRef iP As Integer = 0)
        ' Sortierung in Procedure SortPerson_29 über die Dim's sArr0,..., sArr9 in bestimmter Weise

        Dim k As Integer
        Dim boOk As Boolean
        Dim iRecOrg As Integer = -1

        ' Grows the capacity by P100 rows before writing, keeping the existing rows.
        If iAnzP = iMaxP Then iMaxP += P100 : ReDim Preserve sSortP(9, iMaxP)
        sSortP(6, iAnzP) = CStr(-1) ' sortF zur Verwendung als Dim bei Sortierung 
        sSortP(7, iAnzP) = sDaI(32, i) : sSortP(8, iAnzP) = ""
        sSortP(9, iAnzP) = CStr(-1) ' iIdxF zur Verwendung als Dim bei Sortierung 

        Select Case cArr
            Case "F"c, "I"c
                sSortP(0, iAnzP) = CStr(i)
                sSortP(1, iAnzP) = sDaI(1, i) : sSortP(2, iAnzP) = sDaI(0, i) ' meiner Person
                sSortP(3, iAnzP) = IIf(sDaI(3, i) = "0000.00.00", sDaI(6, i), sDaI(3, i)) ' meiner Person
                Select Case cArr
                    Case "F"c ' Familien, noch den Jahrgang vom Partner oder den Kindern 
                        sSortP(4, iAnzP) = CStr(j)
                        sSortP(5, iAnzP) = sDaF(0, j)
                        ' The related record comes from the second partner slot of family j for F,
                        ' or from iDaI(1, j) for I. It is stored in RecFnd(iP) for the caller's
                        ' duplicate check.
                        RecFnd(iP) = iDaF(2, j)
                    Case "I"c ' Eltern 
                        sSortP(4, iAnzP) = CStr(-1)
                        sSortP(5, iAnzP) = "0000.00.00"
                        RecFnd(iP) = iDaI(1, j) ' Get mother, first parent 
                End Select
                If RecFnd(iP) > 0 Then
                    k = RecFnd(iP) - 1
                    ' The stored value is one-based, so 0 leaves column 6 at -1.
                    If k > -1 Then iRecOrg = k : sSortP(6, iAnzP) = CStr(iRecOrg)
                End If


                If i > -1 Then boOk = boSelO(i) Else boOk = False
                If iRecOrg > -1 Then
                    ' In inclusion mode the row passes when either person is place-selected; in
                    ' exclusion mode both must be.
                    If boOrtNamInc Then ' Prüfen durch Oder-Operator 
                        boOk = boOk OrElse boSelO(iRecOrg)
                    Else ' Sollte in jedem Fall gleich sein
                        boOk = boOk AndAlso boSelO(iRecOrg)
                    End If
                End If

                If Not (boOk) OrElse Not (SelectPerson_29()) Then GoTo weiter

                ' iP advances only for kept rows, so the caller's reference list holds only
                ' references of rows that were kept.
                iAnzP += 1 : iP += 1

            Case "U"c ' Suchtext für nicht Standesamt-Licht-Dateien 
                ' A U row has no record of its own (-1) and shows the lOu(79) text. The place
                ' check uses only the related record i in column 6.
                sSortP(0, iAnzP) = CStr(-1) : sSortP(1, iAnzP) = lOu(79)
                sSortP(2, iAnzP) = ""
                sSortP(3, iAnzP) = IIf(sDaI(3, i) = "0000.00.00", sDaI(6, i), sDaI(3, i))
                sSortP(4, iAnzP) = CStr(-1) : sSortP(5, iAnzP) = "0000.00.00"
                sSortP(6, iAnzP) = CStr(i) : If i > -1 Then boOk = boSelO(i) Else boOk = False
                If Not (boOk) OrElse Not (SelectPerson_29()) Then GoTo weiter
                iAnzP += 1

            Case "P"c ' Ohne Partner oder Eltern mit Selektion der Person
                sSortP(0, iAnzP) = CStr(i)
                sSortP(1, iAnzP) = sDaI(1, i) : sSortP(2, iAnzP) = sDaI(0, i) ' meiner Person
                sSortP(3, iAnzP) = IIf(sDaI(3, i) = "0000.00.00", sDaI(6, i), sDaI(3, i))
                sSortP(4, iAnzP) = CStr(-1) : sSortP(5, iAnzP) = "0000.00.00"

                If i > -1 Then boOk = boSelO(i) Else boOk = False
                If Not (boOk) OrElse Not (SelectPerson_29()) Then GoTo weiter
                iAnzP += 1
        End Select
weiter:
    End Sub

    ''' <summary>
    ''' Takes every record set in boSelO, in record order, into a five-column sSortP and sorts it
    ''' with SortPerson13. No partners or parents are added here.
    ''' </summary>
    Public Sub SelectPerson3()
        ' Selektiert auf Personen (über Partner, Kinder, Eltern) 

        Dim i As Integer, k As Integer
        Dim iD2R(iRecId - 1) As Integer ' Record-Nummern der selektierten Personen

        For i = 0 To iRecId - 1
            If boSelO(i) Then iD2R(iAnzP) = i : iAnzP += 1
        Next

        If iAnzP > 0 Then
            iAnzRe = 0

            If iRecFd > 0 Then
                iRefMaxE = 2 * iRecFd : ReDim iRefVerzE(1, iRefMaxE)
            End If

            iAnzRp = 0
            iRefMaxP = iAnzP : ReDim iRefVerzP(2, iRefMaxP)
            ReDim sSortP(4, iAnzP - 1)

            For k = 0 To iAnzP - 1
                ' Shows progress every 100 rows, with the row number and the record count.
                If k Mod 100 = 0 Then OFB.WriteTss(InsDat(lMs(49), k, iRecId, "", ""))
                i = iD2R(k)
                sSortP(0, k) = CStr(i)
                sSortP(1, k) = sDaI(1, i) ' Vorname 
                sSortP(2, k) = sDaI(0, i) ' Nachname 
                sSortP(3, k) = IIf(sDaI(3, i) = "0000.00.00", sDaI(6, i), sDaI(3, i))
                sSortP(4, k) = sDaI(32, i) ' Berufe 
            Next

            If iAnzP > 1 Then
                SortPerson13()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the ancestor list for types 4, 5 and 7, or the descendant list for types 6 and 8,
    ''' breadth first from iProband. Ref reads the next row to expand while iAnzP appends new rows,
    ''' and the loop ends once Ref passes the last row. Ancestors are numbered 1 for the proband and
    ''' 2N and 2N + 1 for the parents of N; descendants get dotted numbers such as 1.01.02. Both
    ''' branches may drop duplicates, ask the user when the list grows large, and can end sorted by
    ''' name.
    ''' </summary>
    Public Sub SelectPerson4()
        ' Selektiert auf Vorfahren bzw. Nachfahren
        Dim n As Integer ' Record-Nummer + 1 des Elternteils 
        Dim i As Integer ' Record-Nummer der aktuellen Person 
        Dim JRef As Integer ' Record-Nummer des Elternteils
        Dim Ref As Integer ' Zeiger in die Liste
        Dim b As Integer, c As Integer, iMaxChars As Integer ' Zeichenmäßige Untersuchungsvariable für Nummerierung
        Dim j As Integer, l As Integer
        Dim boMalwiede As Boolean
        Dim sNummer As String
        Dim arrZ8 As String
        Dim iIBaum As Long
        Dim iLenOrg As Integer = 0
        Dim sEnd As String = ""

        iMaxP = iRecId - 1

        ' A generation count of 0 means the default of 60.
        If bAnzGenerat = 0 Then bAnzGenerat = 60

        Select Case bTyp
            Case 4, 5, 7 ' Erstellt die Liste der Vorfahren 

                Dim RecFnd(3, iMaxP) As Long ' Nebenliste 
                ' (0,*) = Record-Id des Probanden bzw. Vorfahren, (1,*) Kekulé-Nummer
                ' also 1, 2-3, 4-7, 8-15, ... 2**n
                ' (2,*) = Häufigkeit des Wiederkehrens, (3,*) maximale Kekulé-Nummer. 
                RecFnd(0, 0) = iProband : RecFnd(1, 0) = 1 : RecFnd(2, 0) = 0 : RecFnd(3, 0) = 0
                ' der Proband soll nicht zweimal kommen 

                If bTyp = 5 Then bAnzGenerat = 60
                ' Parents are only added for rows whose number is at most 2^(generations - 1) - 1,
                ' which limits the depth. Example: 3 generations give iRef = 3, so numbers 1 to 3
                ' are expanded and their parents 4 to 7 are added but not expanded.
                Dim iRef As Long = CLng(Math.Pow(2, (bAnzGenerat - 1)) - 1) : Ref = 0 ' Hilfsvar., Ende Rekursion

                ' b runs over 0 (father) and 1 (mother). boStM starts the range at 1 so only
                ' mothers are followed, and boStV ends it at 0 so only fathers are followed.
                iAnzP = 1 : Dim iRole1 As Integer = 0, iRole2 As Integer = 1
                If boStM Then iRole1 = 1
                If boStV Then iRole2 = 0

                Do Until iAnzP - 1 < Ref
                    If iAnzP Mod 100 = 0 Then OFB.WriteTss(InsDat(lMs(49), iAnzP, iRecId, "", ""))
                    i = CInt(RecFnd(0, Ref)) ' Person des aktuellen Records 

                    If RecFnd(1, Ref) <= iRef Then

                        ' Auswertung von Vater nach Mutter 
                        For b = iRole1 To iRole2
                            ' b = 0 reads iDaI(2, i) and b = 1 reads iDaI(1, i). Both are
                            ' one-based record numbers, with 0 meaning none.
                            n = iDaI(2 - b, i) ' iRole = 0 V, 1 M

                            If n <> 0 Then
                                JRef = n - 1
                                If JRef > -1 Then
                                    ' The capacity grows by P300 rows while appending.
                                    If iAnzP = iMaxP Then iMaxP += P300 : ReDim Preserve RecFnd(3, iMaxP)
                                    ' Example: the row numbered 3 adds the father as 6 and the
                                    ' mother as 7.
                                    RecFnd(0, iAnzP) = JRef : RecFnd(1, iAnzP) = CLng(b + RecFnd(1, Ref) * 2)
                                    RecFnd(2, iAnzP) = 0 : RecFnd(3, iAnzP) = 0 : iAnzP += 1
                                End If
                            End If
                        Next
                    End If

                    Ref += 1
                Loop

                ReDim Preserve RecFnd(3, iAnzP - 1)

                ' Type 5 keeps only ancestors lacking at least one parent when bo1Elt is set, or
                ' lacking both otherwise. Kept rows are moved down from row 1 on, while row 0, the
                ' proband, stays.
                If bTyp = 5 AndAlso iAnzP > 1 Then
                    c = 0
                    For Ref = 1 To iAnzP - 1
                        If bo1Elt Then
                            boMalwiede = iDaI(1, CInt(RecFnd(0, Ref))) = 0 OrElse iDaI(2, CInt(RecFnd(0, Ref))) = 0
                        Else
                            boMalwiede = iDaI(1, CInt(RecFnd(0, Ref))) = 0 AndAlso iDaI(2, CInt(RecFnd(0, Ref))) = 0
                        End If

                        If boMalwiede Then
                            c += 1 : RecFnd(0, c) = RecFnd(0, Ref) : RecFnd(1, c) = RecFnd(1, Ref)
                            RecFnd(2, c) = RecFnd(2, Ref) : RecFnd(3, c) = RecFnd(3, Ref) ' Fill
                            If c Mod 100 = 0 Then OFB.WriteTss(InsDat(lMs(50), iAnzP, c, "", ""))
                        End If
                    Next
                    iAnzP = c + 1 : ReDim Preserve RecFnd(3, iAnzP - 1)
                End If ' Selektion der Vorfahren ohne Eltern

                ' With bo1List set, each ancestor is kept once through Redu1Vorfahren.
                If bo1List AndAlso iAnzP > 1 Then Redu1Vorfahren(RecFnd)

                ' More than 3000 rows, or more rows than records, asks the user. A result of 0
                ' cancels, with iAnzP already set to 0, and 2 reduces the list now.
                If iAnzP > 3000 OrElse iAnzP > 1 * iRecId Then
                    Select Case Redu1Message()
                        Case 0
                            Exit Sub
                        Case 2
                            Redu1Vorfahren(RecFnd)
                    End Select
                    OFB.Refresh()
                End If

                ' The array has one spare row beyond iAnzP. Columns are 0 record, 1 first name, 3
                ' Kekulé number, 4 repeat count and 5 largest number; column 2 is not set here.
                ReDim sSortP(5, iAnzP)

                If iAnzP > 0 Then
                    For Ref = 0 To iAnzP - 1
                        sSortP(0, Ref) = CStr(RecFnd(0, Ref)) ' Record des Vorfahren 
                        sSortP(3, Ref) = CStr(RecFnd(1, Ref)) ' Kekulé-Nummer des Vorfahren 
                        sSortP(1, Ref) = sDaI(1, CInt(sSortP(0, Ref)))
                        sSortP(4, Ref) = CStr(RecFnd(2, Ref)) ' Summe Häufigkeit Wiederkehrens 
                        sSortP(5, Ref) = CStr(RecFnd(3, Ref)) ' Maximale Kekulé-Nummer 
                    Next
                End If

            Case 6, 8 ' Erstellt die Liste Nachfahren 
                ReDim sSortP(5, iMaxP)
                ' Sets the generation letter. 128 stays fixed for bNrSchema = 1; otherwise it
                ' starts at 65 (A), advances per generation, jumps from 91 to 97 (a) and wraps
                ' from 123 back to 65.
                iMaxChars = IIf(bNrSchema = 1, 128, 65)  ' Startbuchstabe der Generation
                sSortP(0, 0) = CStr(iProband) : sSortP(1, 0) = CStr(Chr(iMaxChars))
                sSortP(3, 0) = "1" : sSortP(4, 0) = "0" : sSortP(5, 0) = ""
                Ref = 0
                iAnzP = 1

                ' This is the longest number string allowed, counting the appended dot: "1." plus
                ' three characters per further generation. Example: 3 generations give 5, so
                ' "1.01." is still expanded but "1.01.02." ends the loop.
                iIBaum = 2 + 3 * (bAnzGenerat - 2) ' for the maximum length of sSortP(3, ..)

                Do Until iAnzP - 1 < Ref
                    If iAnzP Mod 100 = 0 Then OFB.WriteTss(InsDat(lMs(49), iAnzP, iRecId, "", ""))
                    i = CInt(sSortP(0, Ref))
                    arrZ8 = (sSortP(3, Ref) & ".") ' length is important 
                    j = arrZ8.Length

                    ' A longer number string means the breadth-first walk has reached the next
                    ' generation, so the letter advances.
                    If j > iLenOrg Then ' anderer Startbuchstabe 
                        If j > iIBaum Then Exit Do
                        iLenOrg = j : iMaxChars += IIf(iMaxChars = 128, 0, 1)
                        If iMaxChars = 91 Then iMaxChars = 97
                        If iMaxChars = 123 Then iMaxChars = 65
                    End If

                    ' The children of record i are read after this call from sSortK column 0, with
                    ' their count in iAnzK.
                    AusO.SelectKind4(i)
                    If iAnzK > 0 Then ' Nachkommen

                        For l = 0 To iAnzK - 1
                            If iAnzP = iMaxP Then iMaxP += P500 : ReDim Preserve sSortP(5, iMaxP)

                            ' boStM keeps only children with "F" in field 19, and boStV only those
                            ' with "M".
                            If boStM Then
                                boMalwiede = sDaI(19, CInt(sSortK(0, l))) = "F"
                            ElseIf boStV Then
                                boMalwiede = sDaI(19, CInt(sSortK(0, l))) = "M"
                            Else
                                boMalwiede = True
                            End If

                            If boMalwiede Then
                                sSortP(0, iAnzP) = sSortK(0, l)
                                sSortP(1, iAnzP) = CStr(Chr(iMaxChars))
                                ' The two-digit position counts every child, including filtered
                                ' ones. Example: the third child of 1.01 becomes 1.01.03.
                                sSortP(3, iAnzP) = arrZ8 & (l + 1).ToString("00")
                                sSortP(4, iAnzP) = "0" : sSortP(5, iAnzP) = "" : iAnzP += 1
                            End If
                        Next
                    End If
                    Ref += 1
                Loop

                ReDim Preserve sSortP(5, iAnzP - 1)

                ' Column 2 gets each number padded with ".00" parts to the length of the last
                ' row's number. Example: a last number of 1.01.02 gives sEnd ".00.00", so 1
                ' becomes 1.00.00 and 1.01 becomes 1.01.00, and these keys sort like a tree.
                iLenOrg = sSortP(3, iAnzP - 1).Length : c = iLenOrg - 1
                Do Until c <= sEnd.Length : sEnd += ".00" : Loop ' Auffüllung der Länge von sEnd
                For Ref = 0 To iAnzP - 1
                    sNummer = sSortP(3, Ref) & sEnd
                    sSortP(2, Ref) = sNummer.Substring(0, iLenOrg)
                    ' For bNrSchema = 2 the generation letter is put in front of the number.
                    If bNrSchema = 2 Then sSortP(3, Ref) = sSortP(1, Ref) & sSortP(3, Ref)
                Next

                ' Hier keine Berücksichtigung von Sort0, da sonst ein schönes Ergebnis zerstört wird 
                If bo1List AndAlso iAnzP > 1 Then Redu1Nachfahren()
                ' Sorts all rows, row 0 included, by the padded column 2.
                If iAnzP > 1 Then SortString_1Z(sSortP, 0, iAnzP - 1, 2, True)

                If iAnzP > 3000 OrElse iAnzP > 1 * iRecId Then
                    Select Case Redu1Message()
                        Case 0
                            Exit Sub
                        Case 2
                            Redu1Nachfahren()
                    End Select
                    OFB.Refresh()
                End If

                For Ref = 0 To iAnzP - 1
                    ' Strips one leading zero from each number part. Example: 1.01.12 becomes
                    ' 1.1.12.
                    sSortP(3, Ref) = sSortP(3, Ref).Replace(".0", ".") ' Führende Nullen der Nummernteile entfernen
                    sSortP(5, Ref) = sSortP(5, Ref).Replace(".0", ".")

                    ' Column 1 held the generation letter and now gets the first name.
                    sSortP(1, Ref) = sDaI(1, CInt(sSortP(0, Ref))) ' is modified in case bo1List and iAnzP > 1
                Next
        End Select

        ' Schöne Sortierung nach Namen und nicht der Nummerierung entsprechend
        If boSrt4Nam Then ' Speichere die originale Nummerierung für die Nummerierung der Elternzeile
            ' Copies the rows with their numbering before the name sort.
            sSortP_4tmp = CType(sSortP.Clone, String(,))
            ' Die führenden Nullen schaffen: Zeichen
            If iAnzP > 2 Then  ' Bei nur einer Person die Person geht irgendwie verloren
                ' Numbers are left-padded to the length of the last row's number so that text
                ' order equals numeric order. Rows from 1 on are sorted by name and then number
                ' while the proband stays in row 0, and the padding is stripped afterwards.
                c = sSortP(3, iAnzP - 1).Length
                For Ref = 0 To iAnzP - 1 : sSortP(3, Ref) = sSortP(3, Ref).PadLeft(c, "0"c) : Next
                SortString_2Z(sSortP, 1, iAnzP - 1, 1, 3, True) ' Erst zur echten Sortierung... 
                For Ref = 0 To iAnzP - 1 : sSortP(3, Ref) = sSortP(3, Ref).TrimStart("0"c) : Next ' Schlussendlich die beschönigen
            End If
        End If

        ' Resets the reference arrays for both list kinds.
        iAnzRe = 0
        If iRecFd > 0 Then
            iRefMaxE = 2 * iRecFd : ReDim iRefVerzE(1, iRefMaxE)
        End If
        iAnzRp = 0 : iRefMaxP = iAnzP : ReDim iRefVerzP(2, iRefMaxP)

    End Sub

    ''' <summary>
    ''' Warns that iAnzP rows exceed 3000 or the record count. It returns 0 on Cancel and sets iAnzP
    ''' to 0, returns 2 on Yes and also sets bo1List, and returns 1 otherwise. When bo1List is
    ''' already set only OK or Cancel is offered, so 2 cannot occur.
    ''' </summary>
    Private Function Redu1Message() As Integer
        ' Reductions-Abfrage (M028)
        Dim answer As DialogResult, iErg As Integer = 1

        If bo1List Then
            answer = MessageBox.Show(InsDat(lMs(101), iAnzP, 3000, iRecId, "") & lMs(104), lMs(100),
                MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            If answer = Windows.Forms.DialogResult.Cancel Then iAnzP = 0 : iErg = 0
        Else
            answer = MessageBox.Show(InsDat(lMs(101), iAnzP, 3000, iRecId, "") & lMs(102) & lMs(103), lMs(100),
                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
            If answer = Windows.Forms.DialogResult.Cancel Then iAnzP = 0 : iErg = 0
            If answer = Windows.Forms.DialogResult.Yes Then bo1List = True : iErg = 2
        End If

        OFB.Refresh()

        Return iErg
    End Function

    Private Sub Redu1Nachfahren()
        ' Entfernen von Doubletten für die Nachfahren und Eliminierung derer Sortierung als M034 aber 
        ' unter Mitnahme sowohl der Anzahl Nachkommenschaften als auch deren größten Kekulé-Nummernteils
        Dim j As Integer, iAkt As Integer = 0

        SortString_2Z(sSortP, 1, iAnzP - 1, 0, 2, True) ' Ausgabe-Pointer 
        For j = 1 To iAnzP - 1
            If iAkt Mod 100 = 0 Then OFB.WriteTss(InsDat(lMs(50), iAnzP, iAkt, "", ""))
            If sSortP(0, j) <> sSortP(0, iAkt) Then ' new person; einfach  
                iAkt += 1
                sSortP(0, iAkt) = sSortP(0, j) : sSortP(1, iAkt) = sSortP(1, j) : sSortP(2, iAkt) = sSortP(2, j)
                sSortP(3, iAkt) = sSortP(3, j) : sSortP(4, iAkt) = "0"
                sSortP(5, iAkt) = sSortP(3, j)
            Else ' Element bereits vorhanden 
                sSortP(4, iAkt) = CStr(1 + CInt(sSortP(4, iAkt))) ' "X kommt öfter vor" 
                ' Prüfung ob die momentane Nummer eine längere als die bereits hier vorhandene ist
                If sSortP(3, j).Length >= sSortP(5, iAkt).Length _
                    Then sSortP(5, iAkt) = sSortP(3, j)
            End If
        Next
        iAnzP = iAkt + 1 ' Zähler auf die richtige Position 
        ReDim Preserve sSortP(5, iAkt)

        SortString_1Z(sSortP, 1, iAnzP - 1, 2, True) ' Ausgabe-Pointer 

    End Sub

    ''' <summary>
    ''' Applies the same merge to ancestors. Rows 1 on are sorted by record and Kekulé number, each
    ''' record keeps its lowest number, column 2 counts further occurrences and column 3 holds the
    ''' highest number. The list is then sorted by number again. Example: a record reached as 5 and
    ''' as 12 keeps 5 with count 1 and maximum 12.
    ''' </summary>
    Private Sub Redu1Vorfahren(ByRef RecFnd As Long(,))
        Dim i As Integer
        Dim iAkt As Integer = 0

        SortLong_2Z(RecFnd, 1, iAnzP - 1, 0, 1, True) ' Ausgabe-Pointer 
        For i = 1 To iAnzP - 1
            If RecFnd(0, iAkt) <> RecFnd(0, i) Then
                ' Neuer Vorfahr
                iAkt += 1 : RecFnd(0, iAkt) = RecFnd(0, i) : RecFnd(1, iAkt) = RecFnd(1, i)
                RecFnd(2, iAkt) = 0 : RecFnd(3, iAkt) = RecFnd(1, i)
            Else : RecFnd(2, iAkt) += 1
                If RecFnd(1, i) > RecFnd(3, iAkt) Then RecFnd(3, iAkt) = RecFnd(1, i)
            End If
        Next

        iAnzP = 1 + iAkt : ReDim Preserve RecFnd(3, iAkt)
        SortLong_1Z(RecFnd, 1, iAnzP - 1, 1, True)
    End Sub

    ''' <summary>
    ''' Collects the same F, I, U and P rows as SelectPerson2. When boUnvPers or boEinPers is set,
    ''' it then adds place-selected records that appear in no row yet: unconnected ones found in
    ''' neither lookup, or single ones with both references at 0. Added rows carry -2 in columns 4
    ''' and 6 and are kept only if SelectPerson_29 passes.
    ''' </summary>
    Public Sub SelectPerson9()
        ' Enthält Einzelpersonen, wählt über SelOrt
        Dim i As Integer, k As Integer, j As Integer, l As Integer, m As Integer, n As Integer
        Dim iD2R(50) As Integer ' Hält die Record-Id vorher aufgefundener ParId 
        Dim iFnd As Integer
        Dim boSel(iRecId - 1) As Boolean ' Hält die bereits aufgenommenen Personen
        Dim arrZ0() As String

        iMaxP = iRecId : ReDim sSortP(9, iMaxP)
        For k = 0 To iRecId - 1
            boSel(k) = False

            If k Mod 100 = 0 Then OFB.WriteTss(InsDat(lMs(49), iAnzP, k, "", "") & InsDat(lMs(48), iRecId, "", "", ""))
            boNoPar = sDaI(26, k).StartsWith("I_OFB_")
            If boNoPar Then
                Fill_sSortP_29(k, -1, "P"c, iD2R, iFnd) ' Selbstständig; Kein Parent aufzufinden
            Else
                If sDaI(19, k) = "M" Then
                    iFnd = 0 ' Hat hier Parents FS

                    If sDaI(49, k) <> "" Then
                        arrZ0 = sDaI(49, k).Split("¤"c) ' Familien 
                        For j = 0 To arrZ0.Length - 1
                            Fill_sSortP_29(k, CInt(arrZ0(j)), "F"c, iD2R, iFnd)
                        Next
                    End If

                    l = FindLowest(iD2RpV, 0, iRecId - 1, iDaI(0, k), 1)
                    If l > -1 Then
                        Do Until iDaI(0, k) <> iD2RpV(1, l) ' Find the first occurance 
                            j = 0
                            ' keine Prüfung auf iNoPar(2) > -1, da Mehrfach-Verknüpfung oben ausgeschlossen ist; 
                            If iFnd > 0 Then
                                ' Erst prüfen auf Mehrfach-Verknüpfung 
                                For i = 0 To iFnd - 1
                                    If iDaI(1, iD2RpV(0, l)) = iD2R(i) Then j = iFnd + 1 : Exit For
                                Next
                                If j <= iFnd Then Fill_sSortP_29(k, iD2RpV(0, l), "I"c, iD2R, iFnd)
                            Else : Fill_sSortP_29(k, iD2RpV(0, l), "I"c, iD2R, iFnd)
                            End If
                            l += 1 : If l >= iRecId Then Exit Do
                        Loop
                    End If
                End If

                m = FindLowest(iD2RpM, 0, iRecId - 1, iDaI(0, k), 1)
                If m > -1 Then
                    Do Until iDaI(0, k) <> iD2RpM(1, m)
                        If iDaI(2, iD2RpM(0, m)) = 0 Then
                            Fill_sSortP_29(k, iD2RpM(0, m), "U"c, iD2R, 0) : Exit Do
                            ' gleich mit den übergeordneten Informationen aufzeichen 
                        End If
                        m += 1 : If m >= iRecId Then Exit Do
                    Loop
                End If
            End If
        Next

        ' erheben der Namen
        If boUnvPers OrElse boEinPers Then
            For k = 0 To iAnzP - 1
                ' Marks records already present as a row's person or related person; -1 and -2
                ' entries are skipped.
                If CDbl(sSortP(0, k)) > -1 Then boSel(CInt(sSortP(0, k))) = True
                If CDbl(sSortP(6, k)) > -1 Then boSel(CInt(sSortP(6, k))) = True
            Next
            For k = 0 To iRecId - 1
                If boSelO(k) AndAlso Not boSel(k) Then
                    n = FindLowest(iD2RpV, 0, iRecId - 1, iDaI(0, k), 1)
                    m = FindLowest(iD2RpM, 0, iRecId - 1, iDaI(0, k), 1)

                    If boUnvPers AndAlso n = -1 AndAlso m = -1 Then boSel(k) = True
                    If boEinPers AndAlso Not boSel(k) AndAlso iDaI(1, k) = 0 AndAlso iDaI(2, k) = 0 Then boSel(k) = True

                    If boSel(k) Then
                        ' The row is staged at iAnzP as in Fill_sSortP_29 and is kept by the
                        ' increment only when the criteria pass.
                        sSortP(0, iAnzP) = CStr(k) : sSortP(1, iAnzP) = sDaI(1, k) : sSortP(2, iAnzP) = sDaI(0, k)
                        sSortP(3, iAnzP) = IIf(sDaI(3, k) = "0000.00.00", sDaI(6, k), sDaI(3, k))
                        sSortP(4, iAnzP) = CStr(-2) : sSortP(5, iAnzP) = "0000.00.00"
                        sSortP(6, iAnzP) = CStr(-2) : sSortP(7, iAnzP) = sDaI(32, k)
                        sSortP(8, iAnzP) = "" : sSortP(9, iAnzP) = ""
                        If SelectPerson_29() Then iAnzP += 1
                    End If
                End If
            Next
        End If

        ' Unlike SelectPerson2, these trailing steps run even when iAnzP is 0.
        If Not (boNoPar) Then Fill_sSortP_29_F1()
        iAnzRe = 0
        If iRecFd > 0 Then
            iRefMaxE = iRecFd : ReDim iRefVerzE(1, iRefMaxE)
        End If
        iAnzRp = 0 : iRefMaxP = 2 * iAnzP : ReDim iRefVerzP(2, iRefMaxP)
        ReDim Preserve sSortP(9, iAnzP - 1)

        If iAnzP > 1 Then SortPerson29()
    End Sub

    ''' <summary>
    ''' Handles rows without a family (column 4 below 0) where exactly one of columns 0 and 6 is
    ''' set. It looks up field 53 of that record in aIdxF1, and a hit with a non-empty sDaF1(0, j)
    ''' replaces the date in column 5. Column 9 gets j, or -1 when nothing was found or when both or
    ''' neither record is set.
    ''' </summary>
    Private Sub Fill_sSortP_29_F1()
        Dim i As Integer, j As Integer

        For i = 0 To iAnzP - 1
            If CDbl(sSortP(4, i)) < 0.0 Then
                j = -1
                If Not (CDbl(sSortP(0, i)) < 0.0 AndAlso CDbl(sSortP(6, i)) < 0.0) Then
                    If CDbl(sSortP(0, i)) < 0.0 Then
                        j = aIdxF1.IndexOf(sDaI(53, CInt(sSortP(6, i))))
                    ElseIf CDbl(sSortP(6, i)) < 0.0 Then
                        j = aIdxF1.IndexOf(sDaI(53, CInt(sSortP(0, i))))
                    End If
                End If

                If j > -1 AndAlso sDaF1(0, j).Length > 0 Then sSortP(5, i) = sDaF1(0, j)
                sSortP(9, i) = CStr(j)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sorts rows 0 to iAnzP - 1 by the columns named in bSoI, with three keys, or four when
    ''' boSrtSoDat is set. Columns 1, 2 and 4 are first normalised by Umlaut_sSortP. With
    ''' boSrtModNNofb, column 1 gets a sort prefix that is removed again afterwards.
    ''' </summary>
    Private Sub SortPerson13()
        Dim iIdx As Integer

        If boSrtModNNofb Then ConvertNN(True) ' Hinzufügen HS/SS

        Umlaut_sSortP(New Integer() {1, 2, 4}) ' Trimmen und Punktebehandlung in sSortP
        ' boSrtEnd moves rows without a date to the end by swapping the placeholder for 9999.99.99
        ' during the sort and back afterwards.
        If boSrtEnd Then
            For iIdx = 0 To iAnzP - 1
                If sSortP(3, iIdx) = "0000.00.00" Then sSortP(3, iIdx) = "9999.99.99"
            Next
        End If

        If boSrtSoDat Then
            SortString_4Z(sSortP, 0, iAnzP - 1, bSoI(0), bSoI(1), bSoI(2), bSoI(3), True)
        Else
            SortString_3Z(sSortP, 0, iAnzP - 1, bSoI(0), bSoI(1), bSoI(2), True)
        End If

        If boSrtEnd Then
            For iIdx = 0 To iAnzP - 1
                If sSortP(3, iIdx) = "9999.99.99" Then sSortP(3, iIdx) = "0000.00.00"
            Next
        End If

        If boSrtModNNofb Then ConvertNN(False) ' Umkehren der Sortierung
    End Sub

    ''' <summary>
    ''' Changes the key order in bSoI so that column 5 comes right before column 3; the change stays
    ''' in bSoI after the call. Example: bSoI {2, 3, 1, 4} becomes {2, 5, 3, 1}, and with 3 in last
    ''' place {2, 1, 4, 3} becomes {2, 1, 5, 3}. When bSoI holds no 3, the order is kept.
    ''' </summary>
    Private Sub SortPerson1Marr()
        ' Sortierroutine für M010 mit Ledig-mut.-Sortierung, iAnzP zwischen 1 und iRecId

        Dim l As Integer = Array.IndexOf(bSoI, 3) ' Stelle von ledm in der Sortierung bSoI
        Dim iIdx As Integer
        Dim bSoIKop() As Integer = CType(bSoI.Clone, Integer())

        If boSrtModNNofb Then ConvertNN(True) ' Hinzufügen HS/SS 

        Umlaut_sSortP(New Integer() {1, 2, 4}) ' Trimmen und Punktebehandlung in sSortP

        If l = 3 Then
            bSoI(2) = 5 ' Alt: idx + 2, Neu: idx + 1(Mut)
        ElseIf l >= 0 Then
            bSoI(l) = 5 ' Mut. ersetzt 3 Ledm. 
            For iIdx = l + 1 To 3
                bSoI(iIdx) = bSoIKop(iIdx - 1)
            Next
        End If

        ' Without boSrtEnd, rows with no column 5 date get 0000.00.00 so they sort first. The
        ' value is not swapped back.
        If Not boSrtEnd Then
            For iIdx = 0 To iAnzP - 1
                If sSortP(5, iIdx) = "9999.99.99" Then sSortP(5, iIdx) = "0000.00.00"
            Next
        End If

        If boSrtSoDat Then
            SortString_4Z(sSortP, 0, iAnzP - 1, bSoI(0), bSoI(1), bSoI(2), bSoI(3), True)
        Else
            SortString_3Z(sSortP, 0, iAnzP - 1, bSoI(0), bSoI(1), bSoI(2), True)
        End If
    End Sub

    ''' <summary>
    ''' Sorts the ten-column rows built by Fill_sSortP_29. iIdx picks the date column: 3 for bSort =
    ''' 0 and 5 for bSort = 1. With bSort = 0 four keys are used, the fourth being bSoI(3) with
    ''' boSrtSoDat and column 5 otherwise. With any other bSort, each key 3 in bSoI becomes 5 and
    ''' stays so. The preparation steps are undone in reverse order afterwards.
    ''' </summary>
    Private Sub SortPerson29()
        Dim iIdx As Integer  ' Position in sSort, wo Substitut für Gebnam steht
        Dim l As Integer

        If boSrtLedMut Then SortModPerson_29(True) ' Bei Bedarf (Option geltend) sort-bekannte Personen und Ledige/Mütter vorabbehandeln

        If boSrtModNNofb Then ConvertNN(True) ' Bei Bedarf hinzufügen von Nachnamen, Ortskz. und Orten 
        Umlaut_sSortP(New Integer() {1, 2, 7}) ' Trimmen und Punktbehandlung in sSortP
        iIdx = 3 + 2 * bSort ' relative Position des Geb.Dats. 

        If boSrtEnd Then
            For l = 0 To iAnzP - 1
                If sSortP(iIdx, l) = "0000.00.00" Then sSortP(iIdx, l) = "9999.99.99"
            Next
        End If

        If bSort = 0 Then
            If boSrtSoDat Then
                SortString_4Z(sSortP, 0, iAnzP - 1, bSoI(0), bSoI(1), bSoI(2), bSoI(3), True)
            Else
                SortString_4Z(sSortP, 0, iAnzP - 1, bSoI(0), bSoI(1), bSoI(2), 5, True) ' in diesem Fall immer 5
            End If
        Else
            For l = 0 To 3
                If bSoI(l) = 3 Then bSoI(l) = 5 ' Inbezug auf gebm.
            Next
            If boSrtSoDat Then
                SortString_4Z(sSortP, 0, iAnzP - 1, bSoI(0), bSoI(1), bSoI(2), bSoI(3), True)
            Else
                SortString_3Z(sSortP, 0, iAnzP - 1, bSoI(0), bSoI(1), bSoI(2), True)
            End If
        End If

        If boSrtEnd Then
            For l = 0 To iAnzP - 1
                If sSortP(iIdx, l) = "9999.99.99" Then sSortP(iIdx, l) = "0000.00.00"
            Next
        End If

        If boSrtModNNofb Then ConvertNN(False) ' Alles wieder zurück 
        If boSrtLedMut Then SortModPerson_29(False) ' Zurück nach Namen, sicherheitshalber selbst für SortKeys
    End Sub

    ''' <summary>
    ''' With True, rows showing the lOu(79) text in column 1 get the names of the related record in
    ''' column 6 and -3 in column 4, so they sort by that person. With False, column 1 is first
    ''' copied to column 8 for every row. Rows marked -3 then get the text back, an empty column 2
    ''' and -1 in column 4.
    ''' </summary>
    Private Sub SortModPerson_29(ByVal boOrig2Mod As Boolean)
        ' Nach erfolgter Selektion werden die Parentsnamen entfremdet, hier kommen sie zurück wegen Sortierung
        ' und um die Anzeige zu korrigieren. 
        Dim k As Integer

        If boOrig2Mod Then
            For k = 0 To iAnzP - 1
                If sSortP(1, k) = lOu(79) Then
                    sSortP(1, k) = sDaI(1, CInt(sSortP(6, k))) ' Ausgabe 
                    sSortP(2, k) = sDaI(0, CInt(sSortP(6, k))) ' Ausgabe 
                    sSortP(4, k) = CStr(-3) ' 0 entspricht HatFam; -1 wird angegeben, daß kein Parent
                End If
            Next
        Else
            For k = 0 To iAnzP - 1
                sSortP(8, k) = sSortP(1, k)
                If CDbl(sSortP(4, k)) = -3.0 Then
                    sSortP(1, k) = lOu(79)
                    sSortP(2, k) = "" : sSortP(4, k) = CStr(-1)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' With True, column 1 becomes a converted form of the name, then ¤, then the name, so the sort
    ''' sees the converted form first. With False, everything up to and including the first ¤ is
    ''' removed. Calls must come in pairs, since each False call strips exactly one prefix.
    ''' </summary>
    Private Sub ConvertNN(ByVal boAdd As Boolean)
        ' Konvertierung des normalen Namen
        Dim j As Integer, k As Integer
        ' Nun die LCL entfernen....., es darf also nur eines entfernt werden
        If boAdd Then
            For k = 0 To iAnzP - 1
                sSortP(1, k) = AusVl.RemLeadLCL_NN(AusVl.EliSpecChars_NN(sSortP(1, k))) & "¤" & sSortP(1, k)
            Next
        Else
            For k = 0 To iAnzP - 1 : j = sSortP(1, k).IndexOf("¤")
                sSortP(1, k) = sSortP(1, k).Remove(0, 1 + j)
            Next
        End If
    End Sub

    ''' <summary>
    ''' With boEliSort, column 1, and column 2 unless boTyp48 is set, lose special characters and
    ''' repeated blanks. Each column listed in idx is then converted by Umlaut2Duden or Umlaut2Text
    ''' and uppercased, so the sort ignores case.
    ''' </summary>
    Private Sub Umlaut_sSortP(ByVal idx() As Integer)
        ' Verzierungen und Mehrfach-Blanks entfernen, Trimmen, Punktersetzung usw...
        Dim i As Integer, l As Integer

        ' Um die Sortierung in gewisser Hinsicht zu verbessern, wurde die Umlautsweglasserei 
        ' auf die Sortierung eingebaut
        If boEliSort Then
            For l = 0 To iAnzP - 1
                sSortP(1, l) = RemMultBlank(OFB.EliSpecChars(sSortP(1, l), 1).Trim)
                If sSortP(1, l) = "" Then sSortP(1, l) = "_" ' Kein space wg .Trim 
                If Not (boTyp48) Then sSortP(2, l) = RemMultBlank(OFB.EliSpecChars(sSortP(2, l), 0).Trim)
            Next
        End If

        If boSrtUmlDud Then
            For i = 0 To idx.Length - 1 : For l = 0 To iAnzP - 1
                    sSortP(idx(i), l) = (Umlaut2Duden(sSortP(idx(i), l)).ToUpper)
                Next : Next
        Else
            For i = 0 To idx.Length - 1 : For l = 0 To iAnzP - 1
                    sSortP(idx(i), l) = (Umlaut2Text(sSortP(idx(i), l)).ToUpper)
                Next : Next
        End If

    End Sub

#End Region ' Funktionen

End Class
