' Builds the period tables for the marriage, mortality, first-name and child-count statistics.
' Each Prep_ method gets its period boundaries from BuildPeriode into the shared iPer, walks the
' filtered index lists idxFam or idxIndi, sorts each record into a period by its year, and gathers
' per-period values in "¤"-separated strings. A second pass turns those strings into counts,
' minima, maxima or averages and appends rows, each led by the AddPeriode label, to the shared
' list aDat, which is cleared first. bo0 and boNoSkip0Int decide whether empty periods get a row,
' iDatSum collects column totals after Prep_SumZei, and OFB.boSta(bStTyp) records whether aDat
' ended up non-empty.
Partial Public Class AusStat

#Region "Fields"

#End Region 'Fields

#Region "Methods"

    ''' <summary>
    ''' Collects, per period, the ages of both partners at the family date in field 10. It then
    ''' reduces them to minimum, maximum and average per sex.
    ''' </summary>
    Private Sub Prep_MarrAlterP()
        Dim idxFami, perLow, perHig As Integer
        Dim idxF As Integer
        'Hochzeit: Alter der Partner
        '---------------------------
        Dim iM As Integer
        Dim dg As Integer = 0
        Dim sTmp1 As String
        Dim sTmp2 As String
        Dim sGeb As String
        Dim bOK As Boolean
        Dim sItem() As String
        Dim asTmp() As String
        Dim idx, idx2 As Integer
        iPer = BuildPeriode(0, 0, OFB.StFrm.nudAltPartM2.Value) 'erzeugt Periodenfeld
        ' Period p spans iPer(p) up to but not including iPer(p+1), so the last usable index is
        ' Length-2. With five boundaries iM is 3, giving periods 0 to 3.
        iM = iPer.Length - 2     '=Maximalwert des Perioden-Index
        aDat.Clear()
        Dim asDat(iM) As String
        Dim aiDat(iM) As Integer
        For perLow = 0 To iM
            asDat(perLow) = ""
            aiDat(perLow) = 0
        Next
        iDiffY = 0
        For idxFami = 0 To idxFamMax
            idxF = idxFam(idxFami)
            sTmp1 = OFB.sDaF(10, idxF)
            sTmp2 = GetYearValue_Int(sTmp1.Substring(0, 4), OFB.bDaF(0, idxF), True)
            bOK = IsDateOk2Use(sTmp1, OFB.bDaF(0, idxF), True)
            ' An empty year string means GetYearValue_Int rejected the date, and the family is not
            ' counted anywhere.
            If sTmp2 <> "" Then
                If OFB.StFrm.chkAltPartMH.Checked Then 'Filter Heimatort
                    bOK = IsPlaceHeim(OFB.sDaF(13, idxF))
                Else
                    bOK = True
                End If
                If bOK Then
                    ' If no period fits, the loop runs out with perLow = iM+1. With iPer
                    ' {1700,1750,1800}, 1760 lands in period 1, while 1800 gives perLow 2 > iM 1
                    ' and is skipped below.
                    For perLow = 0 To iM
                        If CType(sTmp2, Double) >= iPer(perLow) AndAlso CType(sTmp2, Double) < iPer(perLow + 1) Then Exit For
                    Next perLow
                    If perLow <= iM Then
                        For idx2 = 0 To 1
                            ' iDaF(1) and iDaF(2) hold 1-based person indexes, with 0 meaning no
                            ' partner. idx2 0 is tagged "M" and idx2 1 is tagged "F".
                            idx = OFB.iDaF(idx2 + 1, idxF) - 1 ' -1, weil 0-relativ belegt
                            If idx >= 0 Then
                                sGeb = OFB.sDaI(33, idx)
                                bOK = IsDateOk2Use(sGeb, OFB.bDaI(0, idx), True)
                                If bOK Then
                                    ' Age in whole years from the partner's field-33 date to the
                                    ' family date; ages under 8 are discarded below.
                                    iDiffY = CalcAge_Yi(sGeb, sTmp1) 'Differenz Jahr als Sel
                                    If iDiffY >= 8 Then
                                        ' Builds entries such as "25;M¤23;F¤". aiDat counts
                                        ' partners, not families, so one couple adds 2.
                                        asDat(perLow) &= iDiffY & ";" & (New String() {"M", "F"})(idx2) & "¤"
                                        dg += 1
                                        aiDat(perLow) += 1
                                    End If
                                End If
                            End If
                        Next idx2
                    End If
                End If
            End If
        Next
        ' At least two ages across all periods are needed. Otherwise aDat stays empty and the
        ' statistic is flagged as having no data.
        If dg > 1 Then
            ' Layout of aP is: 0/1 minimum F/M, 2/3 maximum F/M, 4/5 sum then average F/M, 6/7
            ' count F/M. Any tag other than "F" goes to index 1.
            Dim aP(7) As Integer
            For perLow = 0 To iM
                For perHig = 0 To 7
                    aP(perHig) = 0
                Next
                If asDat(perLow).Length > 0 Then
                    ' Minima start at 99 so Math.Min can lower them. A sex with no entries keeps
                    ' 99, which is turned into 0 at output.
                    aP(0) = 99 : aP(1) = 99
                    asTmp = asDat(perLow).TrimEnd("¤"c).Split("¤"c)
                    For idxFami = 0 To asTmp.Length - 1
                        sItem = asTmp(idxFami).Split(";"c)
                        perHig = IIf(sItem(1) = "F", 0, 1)                              'Geschlechtsindex
                        'Min/Max Wert des Tripel
                        aP(perHig) = Math.Min(aP(perHig), CType(sItem(0), Integer))
                        aP(perHig + 2) = Math.Max(aP(perHig + 2), CType(sItem(0), Integer))
                        aP(perHig + 4) += CType(sItem(0), Integer)
                        aP(perHig + 6) += 1
                    Next idxFami
                    ' CInt rounds half to even, so ages 24 and 25 average to 24.5 and give 24.
                    If aP(6) > 0 Then aP(4) = CInt(aP(4) / aP(6)) 'Mittelwert
                    If aP(7) > 0 Then aP(5) = CInt(aP(5) / aP(7))
                End If
                asDat(perLow) = ""
                ' Only the first six slots are written, as "minF¤minM¤maxF¤maxM¤avgF¤avgM". A
                ' period without ages yields six zeros.
                For perHig = 0 To 5                                                         '2=Min, 2=Max, 2=Avg
                    If aP(perHig) = 99 Then aP(perHig) = 0
                    asDat(perLow) &= aP(perHig) & "¤"
                Next
                asDat(perLow) = asDat(perLow).TrimEnd("¤"c)
            Next perLow
            For idxFami = 0 To iM
                ' Empty periods get a row only while bo0 is true. After the first written row, bo0
                ' takes the value of boNoSkip0Int, so that flag decides whether later empty
                ' periods appear.
                If bo0 OrElse aiDat(idxFami) > 0 Then
                    aDat.Add(AddPeriode(idxFami, True) & "¤" & aiDat(idxFami) & "¤" & asDat(idxFami))
                    bo0 = boNoSkip0Int
                End If
            Next
        End If
        OFB.boSta(bStTyp) = aDat.Count > 0
    End Sub 'Prep_MarrAlterP

    ''' <summary>
    ''' Counts marriages per weekday in each period, using the family date in field 0.
    ''' </summary>
    Private Sub Prep_MarrWoTa()
        'Hochzeit (verheiratet): Wochentage
        '-----------------------
        Dim sTmp As String
        Dim asTmp() As String
        Dim idxId, idxF, idxItem As Integer
        Dim iPer2 As Integer
        Dim iTmp As Integer = 0
        Dim bOK As Boolean
        iPer = BuildPeriode(0, 0, OFB.StFrm.nudMarTag2.Value) 'erzeugt Periodenfeld
        iPer2 = iPer.Length - 2     '=Maximalwert des Perioden-Index
        aDat.Clear()
        Dim asDat(iPer2) As String
        Dim aiDat(iPer2) As Integer
        For idxId = 0 To iPer2
            asDat(idxId) = ""
            aiDat(idxId) = 0
        Next
        For idxItem = 0 To idxFamMax
            idxF = idxFam(idxItem)
            ' Dates with month or day "00" are skipped because no weekday can be derived.
            ' Substring(5, 2) needs at least seven characters in field 0.
            If OFB.sDaF(0, idxF).Substring(5, 2) = "00" OrElse OFB.sDaF(0, idxF).EndsWith("00") Then Continue For
            sTmp = GetYearValue_Int(OFB.sDaF(0, idxF).Substring(0, 4), OFB.bDaF(0, idxF), True)
            If sTmp = "" Then Continue For
            If OFB.StFrm.chkMarTagH.Checked Then 'Filter Heimatort
                bOK = IsPlaceHeim(OFB.sDaF(13, idxF))
            Else
                bOK = True
            End If
            If Not bOK Then Continue For
            For idxId = 0 To iPer2
                If CType(sTmp, Double) >= iPer(idxId) AndAlso CType(sTmp, Double) < iPer(idxId + 1) Then Exit For
            Next idxId
            If idxId > iPer2 Then Continue For
            Try
                ' Weekday with Monday as the first day gives 1 for Monday through 7 for Sunday. A
                ' string that fails to convert to Date raises an exception, which is caught, so
                ' that family is simply not counted.
                asDat(idxId) &= Weekday(CType(OFB.sDaF(0, idxF), Date), FirstDayOfWeek.Monday) & "¤"
                iTmp += 1
                aiDat(idxId) += 1
            Catch ex As Exception

            End Try
        Next
        ' Needs more than one counted marriage overall; otherwise no rows are produced.
        If iTmp > 1 Then
            Dim aP(7) As Integer
            ' Called before the iDatSum totals are accumulated in the loop below.
            Prep_SumZei(7)
            For idxId = 0 To iPer2
                For idxItem = 0 To 7
                    aP(idxItem) = 0
                Next
                If asDat(idxId).Length > 0 Then
                    asTmp = asDat(idxId).TrimEnd("¤"c).Split("¤"c)
                    For idxF = 0 To asTmp.Length - 1
                        ' Each weekday number 1 to 7 is tallied in its own slot; aP(0) stays
                        ' unused.
                        aP(CType(asTmp(idxF), Integer)) += 1
                    Next idxF
                End If
                asDat(idxId) = ""
                For idxItem = 1 To 7
                    asDat(idxId) &= aP(idxItem) & "¤"
                    ' iDatSum(1..7) are per-weekday totals and iDatSum(0) is the grand total. They
                    ' include periods that are later skipped as empty.
                    iDatSum(idxItem) += aP(idxItem) : iDatSum(0) += aP(idxItem)
                Next
                asDat(idxId) = asDat(idxId).TrimEnd("¤"c)
            Next idxId
            For idxId = 0 To iPer2
                If bo0 OrElse aiDat(idxId) > 0 Then
                    ' Row is the period label, the number of marriages, then seven counts from
                    ' Monday to Sunday.
                    aDat.Add(AddPeriode(idxId, True) & "¤" & aiDat(idxId) & "¤" & asDat(idxId))
                    bo0 = boNoSkip0Int
                End If
            Next
        End If
        OFB.boSta(bStTyp) = aDat.Count > 0
    End Sub 'Prep_MarrWoTa

    ''' <summary>
    ''' Counts deaths per period by age step for four cases chosen by bStTyp (13 to 16). Each case
    ''' reads its own period width, age limits and home-place filter from the form.
    ''' </summary>
    Private Sub Prep_Mortal()
        'Sterbefälle
        '------------------
        Dim sTmp1 As String
        Dim sTmp2 As String
        Dim asTmp() As String, sS As String
        Dim idxI, idxItem, iP As Integer
        Dim iPer2 As Integer
        Dim bOkAge, bOkDaT As Boolean
        Dim iTmp As Integer = 0
        Dim aD() As Integer
        Dim iCn, iT, iM As Integer
        Dim asAye(0) As Integer
        Dim iMy, iMMin, iMMed, iMMax, idxDS, idxDT, idxDio As Integer
        ' Field 33 is the start date and field 35 the end date of the age span. bDaI(4) validates
        ' the end date and bDaI(0) validates the year of the start date.
        iMy = 35 : idxDS = 4 : idxDT = 33 : idxDio = 0

        Select Case bStTyp
            Case 13 'Säuglinge
                iMMin = CType(OFB.StFrm.nudInfaD2.Value, Integer)
                iMMed = CType(OFB.StFrm.nudInfaD3.Value, Integer)
                iMMax = CType(OFB.StFrm.nudInfaD4.Value, Integer)
                boHeimO = OFB.StFrm.chkInfaDH.Checked
            Case 14 'Mutterschaft
                iMMin = CType(OFB.StFrm.nudMothD2.Value, Integer)
                iMMed = CType(OFB.StFrm.nudMothD3.Value, Integer)
                iMMax = CType(OFB.StFrm.nudMothD4.Value, Integer)
                boHeimO = OFB.StFrm.chkMothDH.Checked
            Case 15 'Kinder
                iMMin = CType(OFB.StFrm.nudChilD2.Value, Integer)
                iMMed = CType(OFB.StFrm.nudChilD3.Value, Integer)
                iMMax = CType(OFB.StFrm.nudChilD4.Value, Integer)
                boHeimO = OFB.StFrm.chkChilDH.Checked
            Case 16 'Alter
                iMMin = CType(OFB.StFrm.nudAltD2.Value, Integer)
                iMMed = CType(OFB.StFrm.nudAltD3.Value, Integer)
                iMMax = CType(OFB.StFrm.nudAltD4.Value, Integer)
                boHeimO = OFB.StFrm.chkAltDH.Checked
            ' Any other statistic type is marked as empty and nothing is computed.
            Case Else
                OFB.boSta(bStTyp) = False
                Exit Sub
        End Select
        iPer = BuildPeriode(0, 0, iMMin) 'erzeugt Periodenfeld
        iPer2 = iPer.Length - 2     '=Maximalwert des Perioden-Index
        '(1) individuelle Altersspanne -------------
        aD = BuildAgeSteps_Mort(iMMed, iMMax, asAye) 'Altersstufen
        ' iM is the index of the last step. iT is the last boundary minus 1 and serves as the age
        ' cap for type 16.
        iM = aD.Length - 1 : iT = aD(iM) - 1 'Anzahl Stufen -1 und Maximalalter
        aDat.Clear()
        Dim asDat(iPer2) As String
        Dim aiPer(iPer2) As Integer
        Dim aiAyeDat(iM) As Integer
        For idxI = 0 To iPer2
            asDat(idxI) = ""
            aiPer(idxI) = 0
        Next
        iDiffY = 0
        For idxItem = 0 To idxIndiMax
            idxI = idxIndi(idxItem)
            Select Case bStTyp
                Case 13 'Säuglinge
                    ' Infants need a known month (not "00") in both field 3 and field 9. Maternal
                    ' deaths need both fields not ending in ".00".
                    bOkDaT = OFB.sDaI(3, idxI).Substring(5, 2) <> "00" AndAlso OFB.sDaI(9, idxI).Substring(5, 2) <> "00"
                Case 14 'Mutterschaft
                    bOkDaT = Not OFB.sDaI(3, idxI).EndsWith(".00") AndAlso Not OFB.sDaI(9, idxI).EndsWith(".00")
                Case Else
                    bOkDaT = True
            End Select
            If bOkDaT Then
                sTmp1 = OFB.sDaI(idxDT, idxI)
                If bStTyp = 14 Then 'Mutterschaft
                    ' For maternal deaths, the end date is taken from the person referenced
                    ' 1-based in iDaI(1). Without such a reference, a placeholder date and bOkAge
                    ' False keep the record out of the age tally.
                    If OFB.iDaI(1, idxI) > 0 Then
                        sS = OFB.sDaI(iMy, OFB.iDaI(1, idxI) - 1)
                        bOkAge = IsDateOk2Use(sS, OFB.bDaI(idxDS, OFB.iDaI(1, idxI) - 1), True)
                    Else
                        sS = "0000.00.00"
                        bOkAge = False
                    End If
                Else
                    sS = OFB.sDaI(iMy, idxI)
                    bOkAge = IsDateOk2Use(sS, OFB.bDaI(idxDS, idxI), True)
                End If
                sTmp2 = GetYearValue_Int(sTmp1.Substring(0, 4), OFB.bDaI(idxDio, idxI), True)
                If sTmp2 <> "" Then
                    '(1) Stufen
                    For iP = 0 To iPer2
                        If CType(sTmp2, Double) >= iPer(iP) AndAlso CType(sTmp2, Double) < iPer(iP + 1) Then Exit For
                    Next iP
                    If iP <= iPer2 Then
                        ' aiPer counts every record with a valid year in the period, whether or
                        ' not an age is derived. It becomes the second figure in the row's first
                        ' cell.
                        aiPer(iP) += 1
                        '(2) bedingt: Heimat
                        If bOkAge Then
                            If boHeimO Then
                                bOkAge = IsPlaceHeim(OFB.sDaI(43, idxI))
                            Else
                                bOkAge = True
                            End If
                        End If

                        ' Compares the date strings as text, which follows date order for
                        ' equal-width, year-first dates such as "0000.00.00". A start later than
                        ' the end is excluded.
                        If bOkAge AndAlso sTmp1 <= sS Then 'Alter muss >=0
                            Select Case bStTyp
                                Case 13 'Säuglinge
                                    iDiffY = 0
                                    ' Equal dates count as age 0; otherwise the age is 1 +
                                    ' CalcAge_Mi. With iMMed 12, a result of 13 months is
                                    ' rejected.
                                    If sTmp1 <> sS Then iDiffY = 1 + CalcAge_Mi(sTmp1, sS) 'Differenz Monat
                                    bOkAge = (iDiffY <= iMMed AndAlso iDiffY >= 0)
                                Case 14 'Mutterschaft
                                    ' Weeks are computed as 1 + Int((days+1)/7). For example, 5
                                    ' days gives 1 week, 6 days gives 2 weeks and 13 days gives 3
                                    ' weeks; equal dates stay 0.
                                    iDiffY = CInt(DateDiff(DateInterval.Day, CType(sTmp1, Date), CType(sS, Date)))
                                    bOkAge = (iDiffY >= 0)
                                    If sTmp1 <> sS Then iDiffY = CInt(1 + Int((iDiffY + 1) / 7)) 'Differenz Woche
                                    bOkAge = If(iDiffY <= iMMed, bOkAge, False)
                                Case 15, 16
                                    iDiffY = 0
                                    If sTmp1 <> sS Then iDiffY = CalcAge_Yi(sTmp1, sS) 'Differenz Jahr
                                    If bStTyp = 15 Then
                                        ' Children must be younger than iMMed years. Type 16
                                        ' accepts any age of at least 0.
                                        bOkAge = (iDiffY < iMMed AndAlso iDiffY >= 0)
                                    Else
                                        bOkAge = (iDiffY >= 0)
                                        ' Higher ages are capped at iT, so the oldest all fall
                                        ' into the last column, headed "&gt;" and iT.
                                        iDiffY = Math.Min(iDiffY, iT)
                                    End If
                            End Select
                            If bOkAge Then
                                asDat(iP) &= iDiffY & "¤" : iTmp += 1
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' At least two accepted ages overall are required. From here on, iTmp is reused as the
        ' count for each period.
        If iTmp > 1 Then
            For idxI = 0 To iPer2
                For iP = 0 To iM
                    aiAyeDat(iP) = 0
                Next
                iTmp = 0
                If asDat(idxI).Length > 0 Then
                    asTmp = asDat(idxI).TrimEnd("¤"c).Split("¤"c)
                    For iP = 0 To asTmp.Length - 1
                        ' Each recorded age is mapped through asAye to its step index. For type 16
                        ' the earlier cap keeps ages within the range asAye is indexed by.
                        aiAyeDat(asAye(CType(asTmp(iP), Integer))) += 1
                        iTmp += 1
                    Next iP
                    ' First cell is the accepted count and the period total, joined by the text
                    ' OFB.lOu(197). A period without accepted ages starts with "0¤".
                    sS = iTmp & OFB.lOu(197) & aiPer(idxI) & "¤"
                Else
                    sS = 0 & "¤"
                End If
                For iP = 0 To iM
                    sS &= aiAyeDat(iP) & "¤"
                Next
                asDat(idxI) = sS.TrimEnd("¤"c)
            Next idxI
            ' Picks the unit text appended to every header step for the given statistic type.
            Select Case bStTyp
                Case 13 'Säuglinge
                    iCn = 258
                Case 14 'Mutterschaft
                    iCn = 257
                Case 15, 16 'Kinder, Alter
                    iCn = 259
            End Select
            sS = ""
            'Kopfzeile mit den Altersstufen
            For iP = 0 To iM - 1
                sS &= aD(iP) & OFB.lOu(iCn) & "¤"
            Next
            ' The last header cell gets "&gt;" with the cap value for type 16; other types show
            ' the plain last boundary.
            sS &= (IIf(bStTyp = 16, "&gt;" & (aD(iM) - 1), aD(iM) & "") & OFB.lOu(iCn))
            ' The header row is added first, so aDat is non-empty and boSta is true whenever this
            ' branch runs, even if every period is skipped.
            aDat.Add(sS)
            For idxI = 0 To iPer2
                ' Periods without accepted ages start with "0¤" and are dropped unless bo0 is set,
                ' even when aiPer shows records.
                If bo0 OrElse Not asDat(idxI).StartsWith("0¤") Then
                    aDat.Add(AddPeriode(idxI, True) & "¤" & asDat(idxI))
                    bo0 = boNoSkip0Int
                End If
            Next
        End If
        OFB.boSta(bStTyp) = aDat.Count > 0
    End Sub 'Prep_Mortal

    ''' <summary>
    ''' Counts how many given names persons have, per period of the year taken from field 3.
    ''' </summary>
    Private Sub Prep_AnzVornKind()
        'Anzahl Vornamen
        '-------------
        Dim sTmp1 As String
        Dim sTmp2 As String
        Dim asTmp() As String
        Dim idxI, idxItem, iP, iPer2, iAnz, idxDat As Integer
        Dim iTmp As Integer = 0
        Dim iAnzMax As Integer = 0
        Dim bOK As Boolean
        iPer = BuildPeriode(0, 0, OFB.StFrm.nudVnC2.Value) 'erzeugt Periodenfeld
        iPer2 = iPer.Length - 2     '=Maximalwert des Perioden-Index

        aDat.Clear()
        Dim asDat(iPer2) As String
        For idxI = 0 To iPer2
            asDat(idxI) = ""
        Next
        For idxItem = 0 To idxIndiMax
            idxI = idxIndi(idxItem)
            ' Persons with an empty name field 0 are ignored.
            If OFB.sDaI(0, idxI).Length <= 0 Then Continue For
            sTmp2 = GetYearValue_Int(OFB.sDaI(3, idxI).Substring(0, 4), OFB.bDaI(0, idxI), True)
            If sTmp2 = "" Then Continue For
            For iP = 0 To iPer2
                If CType(sTmp2, Double) >= iPer(iP) AndAlso CType(sTmp2, Double) < iPer(iP + 1) Then Exit For
            Next iP
            If iP > iPer2 Then Continue For
            If OFB.StFrm.chkVnCH.Checked Then 'Filter Heimatort
                bOK = False
                sTmp1 = OFB.sDaI(41, idxI)
                If sTmp1.Length > 0 Then
                    ' BinarySearch finds a match only if aHeim is sorted in the default comparer's
                    ' order. The place from field 41 is looked up in lower case.
                    If aHeim.Count > 0 Then bOK = (aHeim.BinarySearch(sTmp1.ToLower) > -1)
                End If
            Else
                bOK = True
            End If
            If Not bOK Then Continue For
            ' Hyphens count as separators, so "Anna-Maria Luise" gives 3 names.
            asTmp = OFB.sDaI(0, idxI).Replace("-", " ").Split() 'Anzahl Vornamen
            iAnz = asTmp.Length
            If iAnz <= 0 Then Continue For
            asDat(iP) &= iAnz & "¤"
            iTmp += 1
            iAnzMax = Math.Max(iAnzMax, iAnz)
        Next
        If iTmp > 1 Then
            ' The columns are fixed at 1 to 5 plus "&gt;5", whatever maximum was found. Bucket 6
            ' collects every count above 5, so 6 and 8 names both land there.
            iAnzMax = 6
            ' Like the data rows built below, the header keeps a trailing "¤". These rows have no
            ' total-count cell.
            aDat.Add("1¤2¤3¤4¤5¤&gt;5¤")
            Dim aiDat(iAnzMax) As Object
            For idxI = 0 To iPer2
                For idxDat = 0 To iAnzMax
                    aiDat(idxDat) = 0
                Next
                sTmp1 = ""
                If asDat(idxI).Length > 0 Then
                    asTmp = asDat(idxI).TrimEnd("¤"c).Split("¤"c)
                    For idxItem = 0 To asTmp.Length - 1
                        aiDat(Math.Min(iAnzMax, CType(asTmp(idxItem), Integer))) += 1
                    Next idxItem
                End If
                For idxDat = 1 To iAnzMax
                    sTmp1 &= aiDat(idxDat) & "¤"
                Next
                If bo0 OrElse asDat(idxI).Length > 0 Then
                    aDat.Add(AddPeriode(idxI, True) & "¤" & sTmp1)
                    bo0 = boNoSkip0Int
                End If
            Next idxI
        End If
        OFB.boSta(bStTyp) = aDat.Count > 0

    End Sub 'Prep_AnzVornKind

    ''' <summary>
    ''' Counts children per person (type 25, over idxIndi) or per couple (type 26, over idxFam) in
    ''' each period. The counts above a form-set maximum are folded into one overflow column.
    ''' </summary>
    Private Sub Prep_AnzKindPers_Paar()
        'Anzahl Kinder einer Person
        '-------------
        Dim idxI, idxItem, idx, idx2, iP, iPer2, iKie, idxDat As Integer
        Dim iTmp As Integer = 0
        Dim iKinderMax, iMinKind, iMaxKind As Integer
        Dim asTmp() As String
        Dim sTmp1 As String
        Dim sTmp2 As String
        Dim asKinder() As String
        Dim bOK As Boolean

        ' Type 25 ignores persons without children (iMinKind 1). Type 26 keeps childless couples,
        ' which gives an extra column 0.
        If bStTyp = 25 Then
            iPer = BuildPeriode(0, 0, OFB.StFrm.nudKiPerB2.Value) 'erzeugt Periodenfeld
            idx = idxIndiMax
            iMinKind = 1
            boHeimO = OFB.StFrm.chkKiPerBH.Checked
            iMaxKind = CType(OFB.StFrm.nudKiPerB3.Value, Integer) 'maximum der Anzahl Kinder für eine Mutter
        ElseIf bStTyp = 26 Then
            iPer = BuildPeriode(0, 0, OFB.StFrm.nudKiPaaM2.Value) 'erzeugt Periodenfeld
            idx = idxFamMax
            iMinKind = 0
            boHeimO = OFB.StFrm.chkKiPaaMH.Checked
            iMaxKind = CType(OFB.StFrm.nudKiPaaM3.Value, Integer) 'maximum der Anzahl Kinder für ein Ehepaar
        Else
            OFB.boSta(bStTyp) = False : Exit Sub
        End If

        iPer2 = iPer.Length - 2     '=Maximalwert des Perioden-Index

        aDat.Clear()
        Dim asDat(iPer2) As String
        For idxI = 0 To iPer2
            asDat(idxI) = ""
        Next
        For idxItem = 0 To idx
            idxI = idxIndi(idxItem)
            If bStTyp = 25 Then 'von der Person
                idxI = idxIndi(idxItem)
                ' A person's period comes from the year of field 33; a family's period comes from
                ' the year of field 10.
                sTmp2 = GetYearValue_Int(OFB.sDaI(33, idxI).Substring(0, 4), OFB.bDaI(0, idxI), True)
            Else 'von der Familie
                idxI = idxFam(idxItem)
                sTmp2 = GetYearValue_Int(OFB.sDaF(10, idxI).Substring(0, 4), OFB.bDaF(0, idxI), True)
            End If
            If sTmp2 = "" Then Continue For
            For iP = 0 To iPer2
                If CType(sTmp2, Double) >= iPer(iP) AndAlso CType(sTmp2, Double) < iPer(iP + 1) Then Exit For
            Next iP
            If iP > iPer2 Then Continue For
            If boHeimO Then
                bOK = False
                ' The home-place filter checks person field 41 or family field 13.
                If bStTyp = 25 Then
                    sTmp1 = OFB.sDaI(41, idxI)
                Else
                    sTmp1 = OFB.sDaF(13, idxI)
                End If
                If sTmp1.Length > 0 Then
                    If aHeim.Count > 0 Then bOK = (aHeim.BinarySearch(sTmp1.ToLower) > -1)
                End If
            Else
                bOK = True
            End If
            If Not bOK Then Continue For
            iKie = 0
            If bStTyp = 25 Then 'von der Person
                If OFB.sDaI(53, idxI).Length > 0 Then 'Eltern
                    ' Entries in field 53 (every child once) are counted; the children of the
                    ' families listed in field 49 only when it is empty.
                    iKie = OFB.sDaI(53, idxI).Split("¤"c).Length
                End If
                If iKie = 0 AndAlso OFB.sDaI(49, idxI).Length > 0 Then 'Nachkommen
                    ' Each entry of field 49 is used directly as the family index into sDaF, and
                    ' that family's field-17 entries are added.
                    asKinder = OFB.sDaI(49, idxI).Split("¤"c)
                    For idx2 = 0 To asKinder.Length - 1
                        If OFB.sDaF(17, CType(asKinder(idx2), Integer)).Length > 0 Then
                            iKie += OFB.sDaF(17, CType(asKinder(idx2), Integer)).Split("¤"c).Length
                        End If
                    Next
                End If
            Else
                If OFB.sDaF(17, idxI).Length > 0 Then 'Anzahl Kinder
                    iKie = OFB.sDaF(17, idxI).Split("¤"c).Length
                End If
            End If
            If iKie < iMinKind Then Continue For
            asDat(iP) &= iKie & "¤"
            iTmp += 1
            ' iKinderMax tracks the largest count across all periods and sets the number of
            ' columns.
            iKinderMax = Math.Max(iKinderMax, iKie)
        Next
        If iTmp > 1 Then
            ' Above iMaxKind the counts collapse: with iMaxKind 8 and a largest count of 12,
            ' columns run 1 to 8 plus "&gt;8", and bucket 9 holds every count above 8.
            If iKinderMax > iMaxKind Then
                iKie = iMaxKind : iKinderMax = iMaxKind + 1
            Else
                iKie = iKinderMax
            End If
            sTmp1 = ""
            For idx2 = 1 To iKie
                sTmp1 &= idx2 & "¤"
            Next
            If iKinderMax > iMaxKind Then sTmp1 &= "&gt;" & iKie & "¤"
            If bStTyp = 25 Then
                aDat.Add(sTmp1)
            Else
                ' Couples get a leading column 0 for childless pairs.
                aDat.Add("0¤" & sTmp1) 'die Zeile 0=alle Paare
            End If

            Dim aiDat(iKinderMax) As Object
            ' Passes the highest iDatSum index used. With iMaxKind 8 and a maximum of 12,
            ' iKinderMax is 9: type 25 sums into iDatSum(0..8) and passes 8, while type 26 sums
            ' into iDatSum(0..9) and passes 9.
            Prep_SumZei(CByte(iKinderMax - IIf(bStTyp = 25, 1, 0)))
            For idxI = 0 To iPer2
                For idxDat = 0 To iKinderMax
                    aiDat(idxDat) = 0
                Next
                sTmp1 = ""
                If asDat(idxI).Length > 0 Then
                    asTmp = asDat(idxI).TrimEnd("¤"c).Split("¤"c)
                    For idxItem = 0 To asTmp.Length - 1
                        ' Counts above iKinderMax fall into the last bucket; when the maximum was
                        ' not exceeded, that bucket is the largest count itself.
                        aiDat(Math.Min(iKinderMax, CType(asTmp(idxItem), Integer))) += 1
                    Next idxItem
                End If
                ' Type 25 starts at bucket 1 and stores its totals one index lower. Type 26 starts
                ' at 0 and stores them at the same index.
                For idxDat = iMinKind To iKinderMax
                    sTmp1 &= aiDat(idxDat) & "¤"
                    If bStTyp = 25 Then
                        If idxDat > 0 Then iDatSum(idxDat - 1) += aiDat(idxDat)
                    Else
                        iDatSum(idxDat) += aiDat(idxDat)
                    End If
                Next
                ' iDatSum already includes this period even when the row is skipped as empty.
                If bo0 OrElse asDat(idxI).Length > 0 Then
                    aDat.Add(AddPeriode(idxI, True) & "¤" & sTmp1)
                    bo0 = boNoSkip0Int
                End If
            Next idxI
        End If
        OFB.boSta(bStTyp) = aDat.Count > 0

    End Sub 'Prep_AnzKindPers_Paar


#End Region 'Methods

End Class
