' Builds the row lists for four statistics held in the shared aDat list: multiple marriages per
' period, given-name or surname frequencies per period, partners from outside the home places, and
' twin groups. Each routine clears aDat and reads the individual or family tables (sDaI, iDaI,
' sDaF, iDaF) through the index lists. The period-based routines bin years into the boundaries
' that BuildPeriode stores in iPer and can restrict records to home places via aHeim or
' IsPlaceHeim. Rows are "¤"-separated strings, usually with a header row first. Each routine ends
' by setting boSta(bStTyp) to whether any rows resulted.
Imports System.Math
Imports Ofb.Base

Partial Public Class AusStat

    Private Sub Prep_MultiMarr()

        Dim sSub, sVal As String
        Dim sEnt(), sTei() As String
        Dim i, j As Integer
        Dim iPerMax As Integer
        Dim iAnzEnt, iAnzMulti, iEntMax, iIndi As Integer

        iAnzMulti = 0
        iEntMax = 0

        ' iPer holds period boundaries, so iPerMax is two below its length, which keeps iPer(j +
        ' 1) in range for the last period.
        iPer = BuildPeriode(0, 0, StFrm.nudMultM2.Value)

        iPerMax = iPer.Length - 2
        aDat.Clear()

        ' One accumulator string per period collects the entry count of each qualifying person,
        ' e.g. "2¤3¤".
        ReDim sEnt(iPerMax)
        For i = 0 To iPerMax
            sEnt(i) = ""
        Next

        Dim boWoMatch As Boolean


        For m = 0 To idxIndiMax
            iIndi = idxIndi(m)

            ' Field 49 holds the "¤"-joined entries; people with none are skipped before any year
            ' lookup.
            If sDaI(49, iIndi).Length > 0 Then

                ' An empty result means no usable year could be taken from the first four
                ' characters of field 3, so the person is not counted.
                sVal = GetYearValue_Int(sDaI(3, iIndi).Substring(0, 4), bDaI(0, iIndi), True)

                If Not sVal = "" Then


                    ' Finds j with iPer(j) <= year < iPer(j + 1); if no period matches, the loop
                    ' leaves j at iPerMax + 1, which the following check rejects.
                    For j = 0 To iPerMax
                        If CDbl(sVal) >= iPer(j) AndAlso CDbl(sVal) < iPer(j + 1) Then
                            Exit For
                        End If
                    Next

                    'Prüfen auf Heimat-Einschränkung
                    If j <= iPerMax Then

                        ' With the home restriction on, the person counts if field 41 or, failing
                        ' that, field 43 is found in aHeim; BinarySearch presumes aHeim is sorted
                        ' and compares the lower-cased place.
                        If StFrm.chkMultMH.Checked Then
                            boWoMatch = False

                            sSub = sDaI(41, iIndi)
                            If sSub.Length > 0 Then
                                If aHeim.Count > 0 Then
                                    boWoMatch = aHeim.BinarySearch(sSub.ToLower) > -1
                                End If
                            End If
                            If Not boWoMatch Then
                                sSub = sDaI(43, iIndi)
                                If sSub.Length > 0 Then
                                    If aHeim.Count > 0 Then
                                        boWoMatch = aHeim.BinarySearch(sSub.ToLower) > -1
                                    End If
                                End If
                            End If

                        Else
                            boWoMatch = True
                        End If

                        If boWoMatch Then
                            ' Splitting on "¤" gives the number of entries, e.g. "a¤b¤c" gives 3;
                            ' only counts above 1 are recorded.
                            sTei = sDaI(49, iIndi).Split({"¤"c})
                            iAnzEnt = sTei.Length
                            If iAnzEnt > 1 Then
                                sEnt(j) &= iAnzEnt & "¤"
                                iAnzMulti += 1
                                iEntMax = Max(iEntMax, iAnzEnt)
                            End If
                        End If
                    End If
                End If
            End If
        Next

        ' Rows are built only when at least two people with several entries were found.
        If iAnzMulti > 1 Then
            iEntMax = 6 ' Unklar, warum iEntMax zu groß sein kann

            ' Header row with five columns for 2, 3, 4, 5 and more than 5 entries; "&gt;" is the
            ' HTML form of ">".
            aDat.Add("2x¤3x¤4x¤5x¤&gt;5x¤")

            ' Called with 4, the highest iDatSum index used below, since column i is summed into i
            ' - 2.
            Prep_SumZei(iEntMax - 2)

            ' newVal is indexed by entry count 0 to 6; indices 0 and 1 are never written out
            ' because output starts at 2.
            Dim newVal(iEntMax) As Object
            For j = 0 To iPerMax
                For i = 0 To iEntMax
                    newVal(i) = 0
                Next

                sVal = ""
                If sEnt(j).Length > 0 Then

                    ' The trailing "¤" is trimmed before splitting so no empty last element
                    ' reaches CInt.
                    sTei = sEnt(j).TrimEnd({"¤"c}).Split({"¤"c})
                    For i = 0 To sTei.GetUpperBound(0)
                        ' Counts above iEntMax land in the last column: a person with 8 entries
                        ' adds to newVal(Min(6, 8)) = newVal(6), the "more than 5" column.
                        newVal(Min(iEntMax, CInt(sTei(i)))) += 1
                    Next

                End If

                For i = 2 To iEntMax
                    sVal &= newVal(i) & "¤"
                    iDatSum(i - 2) += newVal(i)
                Next

                ' While bo0 is False, periods without entries are skipped; after the first added
                ' row bo0 becomes boNoSkip0Int, which decides whether later empty periods still
                ' appear.
                If bo0 OrElse sEnt(j).Length > 0 Then
                    aDat.Add(AddPeriode(j, True) & "¤" & sVal)
                    bo0 = boNoSkip0Int
                End If

            Next ' j

        End If

        boSta(bStTyp) = aDat.Count > 0

    End Sub

    Private Sub Prep_Namen()

        Dim sSub, sVal As String
        Dim sEnt() As String
        Dim i, j, k As Integer
        Dim iPerMax As Integer
        Dim iAnzEnt, iAnzMulti, iEntMax, iaktPos As Integer
        Dim sPre As String
        Dim bo As Boolean

        iAnzMulti = 0
        iEntMax = 0

        ' Prefix passed to GetHaeufigkeit2 for the given-name table.
        sPre = "FM"

        ' Type 4 reads given names from field 0 and type 5 reads surnames from field 1; i receives
        ' the period width and j the requested top count from the form.
        If bStTyp = 4 Then
            '  Vornamen
            iaktPos = 0

            i = CInt(StFrm.nudVnB2.Value)
            j = CInt(StFrm.nudVnB3.Value)
            boHeimO = Stfrm.chkVnBH.Checked

        ElseIf bStTyp = 5 Then
            '  Nachnamen
            iaktPos = 1
            i = CInt(StFrm.nudNnB2.Value)
            j = CInt(StFrm.nudNnB3.Value)
            boHeimO = Stfrm.chkNnBH.Checked
        Else
            ' Any other statistic type yields no data.
            boSta(bStTyp) = False
            Return
        End If

        iPer = BuildPeriode(0, 0, i)
        iPerMax = iPer.Length - 2
        ' Uses j when positive, otherwise the default top count, and never less than 1: j = 0 with
        ' a default of 0 gives 1.
        iEntMax = Max(1, IIf(j > 0, j, Stfrm.nudDetStdTop2.Value))
        aDat.Clear()

        ReDim sEnt(iPerMax)
        For i = 0 To iPerMax
            sEnt(i) = ""
        Next

        Dim boWoMatch As Boolean

        For m = 0 To idxIndiMax
            ' j is reused here as the individual's index; the top count is already stored in
            ' iEntMax.
            j = idxIndi(m)

            sVal = GetYearValue_Int(sDaI(3, j).Substring(0, 4), bDaI(0, j), True)

            If Not sVal = "" Then
                '  Should contain a valid year

                If boHeimO Then
                    boWoMatch = IsPlaceHeim(sDaI(41, j))
                Else
                    boWoMatch = True
                End If

                If boWoMatch Then
                    '  Place matches condition

                    For k = 0 To iPerMax
                        If CDbl(sVal) >= iPer(k) AndAlso CDbl(sVal) < iPer(k + 1) Then Exit For
                    Next

                    If k <= iPerMax Then
                        '  Period found

                        sSub = ConvertNames(sDaI(iaktPos, j).Trim, sDaI(19, j), bStTyp = 4)

                        If sSub.Length > 0 Then
                            sEnt(k) &= sSub
                            iAnzMulti += 1
                        End If

                    End If

                End If
            End If
        Next

        ' Frequency rows are built only when names from at least two people were collected.
        If iAnzMulti > 1 Then


            If bStTyp = 4 Then
                For i = 0 To iPerMax
                    sSub = GetHaeufigkeit2(sEnt(i), iEntMax, sPre)

                    ' A frequency string ending in "¤0" is treated as an empty period and skipped
                    ' unless bo0 is set, mirroring the multiple-marriage table.
                    bo = bo0 OrElse Not sSub.EndsWith("¤0")
                    If bo Then
                        aDat.Add(AddPeriode(i, True) & "¤" & sSub)
                        bo0 = boNoSkip0Int
                    End If

                Next

            Else

                For i = 0 To iPerMax
                    sSub = GetHaeufigkeit(sEnt(i), iEntMax, True)
                    bo = bo0 OrElse Not sSub.EndsWith("¤0")
                    If bo Then
                        aDat.Add(AddPeriode(i, True) & "¤" & sSub)
                        bo0 = boNoSkip0Int
                    End If
                Next

            End If

        End If

        boSta(bStTyp) = aDat.Count > 0

    End Sub

    Private Sub Prep_PartnerAusw()

        Dim i, j, k, l, iAnzPers As Integer
        Dim sVal, sWoFam, sPla, sSort1, sSort2 As String
        Dim iIndFri As Integer
        Dim s(), sAllPer(), sSon() As String
        Dim sPart(1) As String
        Dim iPerSum() As Integer

        'Namen der Partner --> nach Periode

        'Anzahl Heimatliche Partner

        Dim i1Auswahl As Integer
        Dim sFri As New ArrayList

        ' Partners are classified against aHeim, so without home places the statistic is disabled.
        If aHeim.Count = 0 Then
            boSta(bStTyp) = False
            Exit Sub
        End If


        '  Find period
        iPer = BuildPeriode(0, 0, StFrm.nudOrtBPart2.Value)
        Dim iPerMax As Integer = iPer.Length - 2
        aDat.Clear()
        ReDim sAllPer(iPerMax)
        ReDim iPerSum(iPerMax)
        For j = 0 To iPerMax
            sAllPer(j) = ""
            iPerSum(j) = 0
        Next

        Dim boWoMatch As Boolean

        For m = 0 To idxFamMax
            '  Familie selektieren
            l = idxFam(m)

            ' Field 10 of the family supplies the date whose first four characters give the year,
            ' and field 13 the place tested against the home filter.
            sWoFam = sDaF(10, l)
            sPla = sDaF(13, l)
            sVal = GetYearValue_Int(sWoFam.Substring(0, 4), bDaF(0, l), True)

            If Not sVal = "" Then

                If StFrm.chkOrtBPartH.Checked Then
                    boWoMatch = IsPlaceHeim(sPla)
                Else
                    boWoMatch = True
                End If

                If boWoMatch Then
                    '  Haben Heimatbezug

                    ' Lokalisieren
                    For i = 0 To iPerMax
                        If CDbl(sVal) >= iPer(i) AndAlso CDbl(sVal) < iPer(i + 1) Then Exit For
                    Next

                    If i <= iPerMax Then

                        ' 0 = Bräutigam, 1 = Braut
                        For j = 0 To 1
                            sPart(j) = ""
                            ' iDaF(1) and iDaF(2) are 1-based individual indices, 0 meaning none,
                            ' for entries 0 and 1 of sPart.
                            k = iDaF(j + 1, l) - 1
                            If k >= 0 Then
                                sPart(j) = sDaI(41, k)
                                ' With the option set, a partner without a place gets the text
                                ' lOu(285) so that person still qualifies below.
                                If StFrm.chkOrtBPartPlac.Checked AndAlso sPart(j).Length = 0 Then sPart(j) = lOu(285)
                            End If
                        Next

                        '  Prüfen, ob einer der Partner Heimatbezug
                        If sPart(0).Length > 0 AndAlso sPart(1).Length > 0 Then
                            k = aHeim.BinarySearch(sPart(0).ToLower)
                            ' l is reused for the second search result; the family index is not
                            ' needed again in this pass.
                            l = aHeim.BinarySearch(sPart(1).ToLower)

                            ' With this option, a couple counts only when exactly one partner is
                            ' from a home place, and the other partner's place is recorded;
                            ' otherwise every non-home partner is recorded, so two outsiders add
                            ' two entries.
                            If StFrm.chkOrtBPart1H.Checked Then
                                If k > -1 AndAlso l <= -1 Then
                                    sAllPer(i) &= sPart(1) & "¤"
                                    i1Auswahl += 1

                                    iPerSum(i) += 1

                                ElseIf l > -1 AndAlso k <= -1 Then
                                    sAllPer(i) &= sPart(0) & "¤"
                                    i1Auswahl += 1
                                    iPerSum(i) += 1
                                End If
                            Else
                                '  Wenigstens ein Fremder dabei
                                If k < 0 Then
                                    sAllPer(i) &= sPart(0) & "¤"
                                    i1Auswahl += 1
                                    iPerSum(i) += 1
                                End If

                                If l < 0 Then
                                    sAllPer(i) &= sPart(1) & "¤"
                                    i1Auswahl += 1
                                    iPerSum(i) += 1
                                End If
                            End If

                        End If
                    End If
                End If
            End If
        Next ' m

        ' The table is built only when at least two places were recorded.
        If i1Auswahl > 1 Then

            '  zuerst nach Fremden suchen
            For i = 0 To iPerMax
                If iPerSum(i) > 0 Then Exit For
            Next
            ' iAnzPers is the first period with entries; because at least two were recorded, such
            ' a period exists.
            iAnzPers = i

            For i = iAnzPers To iPerMax
                ' j ends as the last period with entries, so the table spans only the used range
                ' of periods.
                If sAllPer(i).Length > 0 Then j = i ' Index auf letzte Eintragung
            Next

            aDat.Clear()
            sFri.Clear()

            sSort1 = ""
            sSort2 = ""
            For i = iAnzPers To j
                If sAllPer(i).Length > 0 Then sSort1 &= sAllPer(i)
            Next
            If sSort1.Length > 0 Then
                ' All recorded places are sorted and consecutive duplicates dropped, leaving each
                ' distinct place once in aDat with a zero counter in sFri at the same index.
                s = sSort1.TrimEnd("¤").Split("¤")
                l = s.GetUpperBound(0)
                If l > 0 Then SortString_1Dbu(s, 0, l)
                For i = 0 To l
                    sSort1 = s(i)
                    If sSort1.Length > 0 Then
                        If sSort2 <> sSort1 Then
                            aDat.Add(sSort1)
                            sFri.Add(0)
                            sSort2 = sSort1
                        End If
                    End If
                Next
                ' Sorted again with the default comparer so the BinarySearch below finds entries.
                aDat.Sort()
            End If



            For i = iAnzPers To j
                sSort2 = sAllPer(i)
                If sSort2.Length > 0 Then
                    s = sSort2.TrimEnd("¤").Split("¤")
                    l = s.Length - 1
                    For k = 0 To l
                        sSort1 = s(k)
                        If sSort1.Length > 0 Then
                            iIndFri = aDat.BinarySearch(sSort1)
                            If iIndFri > -1 Then
                                ' sFri accumulates each place's total count over all used periods.
                                sFri(iIndFri) += 1
                            End If
                        End If
                    Next
                End If
            Next
            '  Woanders geheiratet 
            Dim iAnzVal As Integer = aDat.Count
            Dim iWoDate(iAnzVal - 1) As Integer
            ReDim sSon(iAnzVal - 1)
            For k = 0 To iAnzVal - 1
                sSon(k) = ""
            Next
            ' For each period the per-place counts are appended to sSon as "¤n", giving one column
            ' per period.
            For i = iAnzPers To j

                For k = 0 To iAnzVal - 1
                    iWoDate(k) = 0
                Next

                If sAllPer(i).Length > 0 Then
                    s = sAllPer(i).TrimEnd("¤").Split("¤")
                    l = s.Length - 1
                    For k = 0 To l
                        sSort1 = s(k)
                        If sSort1.Length > 0 Then
                            iIndFri = aDat.IndexOf(sSort1)
                            If iIndFri > -1 Then iWoDate(iIndFri) += 1
                        End If
                    Next
                End If

                For k = 0 To iAnzVal - 1
                    sSon(k) &= "¤" & iWoDate(k)
                Next
            Next

            For k = 0 To iAnzVal - 1
                ' Prefixing 100000 minus the total, padded to six digits, makes the ascending
                ' string sort order places by descending total: 12 gives "099988", which sorts
                ' before 3 as "099997".
                aDat(k) = (100000 - sFri(k)).ToString.PadLeft(6, "0"c) & "¤" & aDat(k) & sSon(k)
            Next

            aDat.Sort()
            For k = 0 To iAnzVal - 1
                ' Restores the total from the prefix, e.g. 100000 - 99988 = 12, followed by the
                ' rest of the row from position 6.
                aDat(k) = 100000 - CDbl(aDat(k).ToString.Substring(0, 6)) & aDat(k).ToString.Substring(6)
            Next

            sSort1 = ""
            For i = iAnzPers To j
                sSort1 &= "¤" & AddPeriode(i, False)
            Next
            ' Header row of period labels, with the leading "¤" removed.
            aDat.Insert(0, sSort1.Substring(1))

            l = 0
            sSort1 = "¤" & lOu(215)
            For i = iAnzPers To j
                sSort1 &= "¤" & iPerSum(i)
                l += iPerSum(i)
            Next
            ' Totals row: "X", the grand total, the label lOu(215) and the per-period sums, e.g.
            ' sums 2 and 3 give "X5¤" followed by the label, "¤2¤3".
            aDat.Add("X" & l & sSort1)

        End If
        boSta(bStTyp) = aDat.Count > 0


    End Sub

    Private Sub Prep_Twin()

        Dim i, j, k, l As Integer
        Dim sVal, sSub1, sSub2, sResDat As String
        Dim ibDat() As String
        Dim iIndTwi() As String
        Dim aSort As ArrayList

        aSort = New ArrayList
        aSort.Clear()
        aDat.Clear()

        Dim boWoMatch As Boolean
        For m = 0 To idxIndiMax
            i = idxIndi(m)
            ' iDaI(1, i) is the grouping key: entries are paired only when it matches, and values
            ' of 0 or less are skipped.
            j = iDaI(1, i)
            ' Only dates not ending in ".00.00" are used, since the day difference below needs a
            ' complete date.
            If Not sDaI(3, i).EndsWith(".00.00") AndAlso j > 0 Then ' nur mit vollständigem Bdat
                sVal = sDaI(33, i)
                If Not GetYearValue_Int(sVal.Substring(0, 4), bDaI(0, i), StFrm.chkTwinBdat.Checked) = "" Then

                    If StFrm.chkTwinBH.Checked Then
                        boWoMatch = IsPlaceHeim(sDaI(41, i))
                    Else
                        boWoMatch = True
                    End If
                    If boWoMatch Then

                        ' Key of padded group value, field 33 date and padded index, so sorting
                        ' places members of one group next to each other in date-string order.
                        aSort.Add(j.ToString.PadLeft(6, "0"c) & "¤" & sDaI(33, i) & "¤" & i.ToString.PadLeft(6, "0"c))
                    End If

                End If
            End If
        Next

        If aSort.Count > 1 Then

            aSort.Sort()
            Dim bo1 As Boolean = False ' Zurück vom Löschen
            i = 0
            ' Adjacent entries with the same key and dates under 40 days apart are merged into
            ' entry i as ";index" and the later one removed; i is not advanced, so a third child
            ' is compared against the first child's date.
            Do While i < aSort.Count - 1
                '  Paaren suchen
                sVal = aSort(i).ToString
                ibDat = sVal.Split("¤")
                sVal = aSort(i + 1).ToString
                iIndTwi = sVal.Split("¤")

                If ibDat(0) = iIndTwi(0) Then
                    ' Gleiche Familie

                    sSub1 = ibDat(1) ' Geburtsdatum  finden

                    sSub2 = iIndTwi(1)
                    If Abs(DateDiff(DateInterval.Day, CDate(sSub1), CDate(sSub2))) < 40 Then
                        aSort(i) &= ";" & iIndTwi(2)
                        aSort.RemoveAt(i + 1)
                        bo1 = True
                    Else
                        ' bo1 marks that entry i already holds a group: it is kept and i advances,
                        ' while a lone entry is removed.
                        If bo1 Then
                            i += 1
                            bo1 = False
                        Else
                            aSort.RemoveAt(i)
                        End If
                    End If
                Else
                    If bo1 Then
                        i += 1
                        bo1 = False
                    Else
                        aSort.RemoveAt(i)
                    End If
                End If

            Loop
            ' The last remaining entry is kept only if it closed a group.
            If Not bo1 Then aSort.RemoveAt(i)

            If aSort.Count > 0 Then
                For i = 0 To aSort.Count - 1
                    '  alles nach Famlie ordnen,es wird gesucht:
                    sVal = aSort(i).ToString
                    ibDat = sVal.Split("¤")

                    iIndTwi = ibDat(2).Split(";")
                    k = CInt(iIndTwi(0))
                    sResDat = ""

                    ' iDaI(2, k) and iDaI(1, k) are 1-based individual indices, 0 meaning none;
                    ' fields 0 and 1 of each are joined into one column, separated by "<br>".
                    j = iDaI(2, k) - 1
                    If j > -1 Then sResDat = sDaI(0, j) & " " & sDaI(1, j)

                    j = iDaI(1, k) - 1
                    If j > -1 Then sResDat &= IIf(sResDat = "", "", "<br>") & sDaI(0, j) & " " & sDaI(1, j)

                    sVal = ""
                    l = iIndTwi.Length - 1
                    For k = 0 To l
                        j = CInt(iIndTwi(k))
                        sVal &= sDaI(0, j)
                        ' With the option set, field 9 is appended in parentheses unless it is the
                        ' empty date "0000.00.00".
                        If StFrm.chkTwinBDdat.Checked AndAlso Not sDaI(9, j) = "0000.00.00" Then
                            sVal &= " - ( " & Ged.AusDatForm(sDaI(9, j), 0, 0, False) & " )"
                        End If
                        If k < l Then sVal &= "<br>"
                    Next
                    sSub1 = sDaI(3, CInt(ibDat(2).Split(";")(0)))
                    ' Row of field 3 and field 41 of the first member, the joined name column and
                    ' the member list; the leading field 3 decides the order after aDat.Sort.
                    aDat.Add(sSub1 & "¤" & sDaI(41, CInt(ibDat(2).Split(";")(0))) & "¤" & sResDat & "¤" & sVal)

                Next
                aDat.Sort()
            End If
        End If

        ' Additional text from two lOu entries and the two form values.
        sAddInfo = lOu(197) & StFrm.nudDetStdV.Value & lOu(196) & StFrm.nudDetStdB.Value

        boSta(bStTyp) = aDat.Count > 0


    End Sub


End Class
