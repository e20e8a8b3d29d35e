' Builds per-period tables of name and religion counts, and supplies helpers that split years and
' ages into columns and compute ages from date strings. Prep_NamenAnz and Prep_ReliAnz each call
' BuildPeriode to set the shared iPer boundaries. Each then gathers one ¤-separated string per
' period and rebuilds the shared aDat list as a header row, one row per distinct value and total
' rows. Finally each sets boSta(bStTyp) to show whether anything was produced. AddPeriode reads
' iPer, so it only makes sense after BuildPeriode. The age-step builders return column boundaries
' and fill a lookup array mapping an age to its column. The date helpers split dot-separated
' strings whose first part is the year.
Imports System.Math

Partial Public Class AusStat


#Region "Statistiktabellen vorbereiten"

    ''' <summary>
    ''' Produces aDat rows of the form "count¤name¤n1¤n2…", with one nN per period between the first
    ''' and last non-empty period. The rows are sorted by descending count and followed by a totals
    ''' row and, for first names, two sex rows.
    ''' </summary>
    Private Sub Prep_NamenAnz()

        ' Vornamen und Nachnamen
        ' ======================

        Dim sNam, sNamO, sKomp As String
        Dim saHlp() As String, saDatH() As String, saAnz() As String
        Dim i, l, a, s, z As Integer
        Dim iAnz(1, 0) As Integer
        Dim iSumAnz, iaPers() As Integer, iaAnz() As Integer, ibAnz As Boolean
        Dim iAltDif, iAgeIdx() As Integer
        Dim iVonI, iBisI As Integer
        Dim alHlp = New ArrayList(), aiZaehl = New ArrayList()
        Dim boHeim As Boolean

        iSumAnz = 0
        ' Only types 20 (column 0 of sDaI, first names) and 22 (column 1, surnames) are handled.
        ' Any other type clears the ready flag and leaves aDat untouched.
        If bStTyp = 20 Then
            z = 0
            l = CInt(StFrm.nudVnBint2.Value)
            boHeimO = StFrm.chkVnBintH.Checked
        ElseIf bStTyp = 22 Then
            z = 1
            l = CInt(StFrm.nudNnBint2.Value)
            boHeimO = StFrm.chkNnBintH.Checked
        Else
            boSta(bStTyp) = False
            Return
        End If

        ' Start and end years come from the form defaults, because both are passed as 0. iAltDif
        ' is the index of the last period: with iPer = {1700,1720,1740,1750} it is 2.
        iPer = BuildPeriode(0, 0, l)
        iAltDif = iPer.Length - 2

        aDat.Clear()
        ReDim saAnz(iAltDif), iaAnz(iAltDif)

        For i = 0 To iAltDif : saAnz(i) = "" : iaAnz(i) = 0 : Next i

        ' Werte sammeln
        For l = 0 To idxIndiMax
            a = idxIndi(l)
            ' An empty year string means the person is skipped entirely.
            sNam = GetYearValue_Int(sDaI(3, a).Substring(0, 4), bDaI(0, a), True)
            If sNam <> "" Then
                If boHeimO Then
                    boHeim = IsPlaceHeim(sDaI(41, a))
                Else
                    boHeim = True
                End If
                If boHeim Then
                    ' Periods are half-open [iPer(i), iPer(i+1)). A year outside every period
                    ' leaves i at iAltDif + 1, which the next test rejects.
                    For i = 0 To iAltDif
                        If sNam >= iPer(i) AndAlso sNam < iPer(i + 1) Then Exit For
                    Next i
                    If i <= iAltDif Then
                        ' The converted text is appended as returned, with no ¤ added here. The
                        ' later split on ¤ relies on whatever separators that text contains.
                        sNamO = ConvertNames(sDaI(z, a).Trim, sDaI(19, a), bStTyp = 20)
                        If sNamO.Length > 0 Then
                            saAnz(i) &= sNamO : iSumAnz += 1 : iaAnz(i) += 1
                        End If
                    End If
                End If
            End If
        Next l

        ' Anzahl der Vor- bzw. Nachnahmen pro Lebensabschnitt sammeln
        If iSumAnz > 1 Then

            ' Sortierte, leere Liste bilden
            alHlp.Clear()

            ' For each Zeile in der Tabelle
            '   Aus obiger tabelle die Namen auslesen
            For i = 0 To iAltDif
                ' iSumAnz > 1 guarantees at least one non-empty period, so iVonI and iBisI always
                ' land inside the array.
                If saAnz(i).Length > 0 Then Exit For
            Next i
            iVonI = i
            For i = iVonI To iAltDif
                If saAnz(i).Length > 0 Then iBisI = i
            Next i
            For i = iVonI To iBisI
                ' The trailing ¤ is trimmed first so that Split does not yield a final empty
                ' entry.
                If saAnz(i).Length > 0 Then alHlp.AddRange(saAnz(i).TrimEnd(New Char() {CChar("¤")}).Split(New Char() {CChar("¤")}))
            Next i

            ' Liste sortieren (alphabetisch)
            alHlp.Sort()

            aDat.Clear() : aiZaehl.Clear()
            ' The sentinel cannot equal a real name, so the first entry always opens a new row. z
            ' tracks the index of the current row in both aDat and aiZaehl.
            sNamO = "§§§§" : z = -1

            ' For each Namen in der Liste
            '   Namen (1. Spalte) übernehmen
            '   Anzhl (2. Spalte) zaehlen
            For l = 0 To alHlp.Count - 1

                sNam = CStr(alHlp(l))
                If sNam.Length > 0 Then

                    ' Equal names are adjacent after sorting, so counting runs gives each distinct
                    ' name's total. aDat ends up sorted and unique.
                    If sNamO = sNam Then
                        aiZaehl(z) += 1
                    Else
                        aDat.Add(CObj(sNam)) : aiZaehl.Add(CObj(1)) : z += 1
                        sNamO = sNam
                    End If

                End If

            Next l
            alHlp.Clear()

            ' Zusatztblelle bilden

            ' For each Name (aus der ersten Tabelle)
            '   Komplette zeile der 1. Tabelle in die 2. Tabelle übertragen

            ReDim iaPers(aDat.Count - 1), saDatH(aDat.Count - 1), iAnz(1, iBisI)

            For z = 0 To aDat.Count - 1 : saDatH(z) = "" : Next z
            For i = iVonI To iBisI

                iAnz(0, i) = 0 : iAnz(1, i) = 0
                ' iaPers loeschen
                For z = 0 To aDat.Count - 1 : iaPers(z) = 0 : Next z

                ' For each Person in Spalte

                ' Spaltenstring entpacken
                If saAnz(i).Length > 0 Then

                    saHlp = saAnz(i).TrimEnd(New Char() {CChar("¤")}).Split(New Char() {CChar("¤")})

                    For l = 0 To saHlp.Length - 1
                        sNam = saHlp(l)
                        If sNam.Length > 0 Then

                            ' Suchen "sNam" im Namensfeld der ersten Tabelle
                            z = aDat.BinarySearch(CObj(sNam))
                            ' BinarySearch is valid only because aDat still holds the sorted
                            ' unique names. This whole block must therefore run before the rows
                            ' are rewritten with count keys below.
                            If z > -1 Then

                                ' A name whose first character is "F" counts in row 0 of iAnz, and
                                ' every other name in row 1. Both rows are later summed into the
                                ' per-period total.
                                iaPers(z) += 1
                                ' Anzahl der Männer und Frauen pro Periode erhöhen
                                iAnz(CInt(IIf(CStr(sNam.Chars(0)) = "F", 0, 1)), i) += 1

                            End If

                        End If
                    Next

                End If

                ' iaPers in die Tabelle2 (saDatH) übertragen
                For z = 0 To aDat.Count - 1 : saDatH(z) &= "¤" & iaPers(z) : Next

            Next i

            ' Zusatztabellen ergänzen und anschliessend sortieren

            ' Pro Zeile linkseitig die Anzahl Vorkommen und rechtsseitig die Anzahl Personen anfügen.
            ' Anschliessend ordentlich sortieren, d.h., zuerst nach Anz. d.h. vorne, am Schluss der Name.

            If bStTyp = 20 Then

                For z = 0 To aDat.Count - 1
                    ' A descending-count key is inserted after the two-character prefix. For
                    ' example, a count of 3 gives 100000 − 3 = 99997, padded to "099997". An
                    ' ascending sort then places higher counts first within each prefix.
                    aDat(z) = aDat(z).ToString.Insert(2, (100000 - aiZaehl(z)).ToString.PadLeft(6, CChar("0")) & "¤") & saDatH(z)
                Next
                aDat.Sort()
                For z = 0 To aDat.Count - 1
                    ' Keeps only the first prefix character and restores the count. "099997"
                    ' becomes 3, and Substring(8) resumes at the ¤ that follows the key.
                    aDat(z) = aDat(z).ToString.Substring(0, 1) &
                              CStr(100000 - CDbl(aDat(z).ToString.Substring(2, 6))) &
                              aDat(z).ToString.Substring(8)
                Next

            Else

                For z = 0 To aDat.Count - 1
                    ' Surnames carry no prefix, so the six-digit key goes in front and the sort is
                    ' purely by descending count. Ties are then ordered by name.
                    aDat(z) = ((100000 - aiZaehl(z)).ToString.PadLeft(6, CChar("0")) & "¤") & aDat(z) & saDatH(z)
                Next

                aDat.Sort()

                For z = 0 To aDat.Count - 1
                    ' Turns the key back into the count: "099997" becomes 3.
                    aDat(z) = CStr(100000 - CDbl(aDat(z).ToString.Substring(0, 6))) &
                              aDat(z).ToString.Substring(6)
                Next

            End If

            ' Spaltenkopf: Alle Perioden auflisten (Zeile 0)

            sNam = ""
            For l = iVonI To iBisI
                sNam &= "¤" & AddPeriode(l, False)
            Next l
            ' The header lists only the period labels. The first ¤ is dropped by Substring(1).
            aDat.Insert(0, CObj(sNam.Substring(1)))

            ' Jahrestotale pro Periode
            sNam = "" : iSumAnz = 0
            For l = iVonI To iBisI
                z = iAnz(0, l) + iAnz(1, l)
                sNam &= "¤" & z
                iSumAnz += z
            Next
            ' The totals row is the text lOu(215), then the grand total, then each period's count.
            aDat.Add(CObj(lOu(215) & "¤" & CStr(iSumAnz) & sNam))

            ' Männer und Frauen pro Periode
            If bStTyp = 20 Then
                For z = 0 To 1
                    sNam = "" : iSumAnz = 0
                    For l = iVonI To iBisI
                        sNam &= "¤" & iAnz(z, l)
                        iSumAnz += iAnz(z, l)
                    Next
                    ' z = 0 writes the row for "F"-prefixed names under lOu(234), and z = 1 writes
                    ' the remaining names under lOu(235).
                    aDat.Add(CObj(lOu(234 + z) & "¤" & CStr(iSumAnz) & sNam))
                Next z
            End If

        End If

        ' When fewer than two values were collected, aDat was cleared at the start, so the flag
        ' becomes False.
        boSta(bStTyp) = aDat.Count > 0

    End Sub

    ''' <summary>
    ''' Works like Prep_NamenAnz but on sDaI column 21. It uses the religion interval from the form
    ''' and has no sex rows.
    ''' </summary>
    Private Sub Prep_ReliAnz()

        ' Religionen je Periode
        ' ===================================

        Dim sRel, sReliO, sKomp As String
        Dim saHlp() As String, saDatH() As String, saAnz() As String
        Dim i, l, a, s, z As Integer
        Dim iSumAnz, iaPers() As Integer, iaAnz() As Integer, ibAnz As Boolean
        Dim iAltDif As Integer
        Dim iVonI, iBisI As Integer
        Dim alHlp = New ArrayList(), aiZaehl = New ArrayList()
        Dim boHeim As Boolean

        iSumAnz = 0

        l = CInt(StFrm.nudReliB2.Value) : boHeimO = StFrm.chkReliBH.Checked

        iPer = BuildPeriode(0, 0, l)
        iAltDif = iPer.Length - 2

        aDat.Clear()
        ReDim saAnz(iAltDif), iaAnz(iAltDif)

        For i = 0 To iAltDif : saAnz(i) = "" : iaAnz(i) = 0 : Next i

        ' Werte sammeln
        For l = 0 To idxIndiMax
            a = idxIndi(l)
            sRel = GetYearValue_Int(sDaI(3, a).Substring(0, 4), bDaI(0, a), True)
            If sRel <> "" Then
                If boHeimO Then
                    boHeim = IsPlaceHeim(sDaI(41, a))
                Else
                    boHeim = True
                End If
                If boHeim Then
                    For i = 0 To iAltDif
                        If sRel >= iPer(i) AndAlso sRel < iPer(i + 1) Then Exit For
                    Next i
                    If i <= iAltDif Then
                        sReliO = sDaI(21, a).Trim
                        ' Only the text before the first ", " counts, so "X, Y" is tallied as "X".
                        s = sReliO.IndexOf(", ") : If s > -1 Then sReliO = sReliO.Substring(0, s)

                        If sReliO.Length > 0 Then
                            ' Unlike the name variant, a ¤ separator is appended here explicitly.
                            saAnz(i) &= sReliO & "¤" : iSumAnz += 1 : iaAnz(i) += 1
                        End If
                    End If
                End If
            End If
        Next l

        If iSumAnz > 1 Then

            ' Anzahl der Nahmen pro Lebensabschnitt sammeln

            ' Sortierte, leere Liste bilden
            alHlp.Clear()

            '   Aus obiger tabelle die Namen auslesen (in die Liste einfügen)

            For i = 0 To iAltDif
                If saAnz(i).Length > 0 Then Exit For
            Next i
            iVonI = i
            For i = iVonI To iAltDif
                If saAnz(i).Length > 0 Then iBisI = i
            Next i
            For i = iVonI To iBisI
                If saAnz(i).Length > 0 Then alHlp.AddRange(saAnz(i).TrimEnd(New Char() {CChar("¤")}).Split(New Char() {CChar("¤")}))
            Next i

            ' Liste sortieren (alphabetisch)
            alHlp.Sort()

            aDat.Clear() : aiZaehl.Clear()
            sReliO = "§§§§" : z = -1

            ' For each Namen in der Liste
            '   Namen mitschreiben
            '   Anzhl jeden Nahmen aufzählen

            For l = 0 To alHlp.Count - 1

                sRel = CStr(alHlp(l))
                If sRel.Length > 0 Then

                    If sReliO = sRel Then
                        aiZaehl(z) += 1
                    Else
                        aDat.Add(CObj(sRel)) : aiZaehl.Add(CObj(1)) : z += 1
                        sReliO = sRel
                    End If

                End If

            Next l
            alHlp.Clear()

            ' iaAnz is resized and reused as per-period totals, counting only values that
            ' BinarySearch finds.
            ReDim iaPers(aDat.Count - 1), saDatH(aDat.Count - 1), iaAnz(iBisI)

            For z = 0 To aDat.Count - 1 : saDatH(z) = "" : Next z

            For i = iVonI To iBisI
                iaAnz(i) = 0
                ' iaPers loeschen
                For z = 0 To aDat.Count - 1 : iaPers(z) = 0 : Next z

                ' Spaltenstring entpacken
                If saAnz(i).Length > 0 Then

                    saHlp = saAnz(i).TrimEnd(New Char() {CChar("¤")}).Split(New Char() {CChar("¤")})

                    For l = 0 To saHlp.Length - 1
                        sRel = saHlp(l)
                        If sRel.Length > 0 Then

                            ' Suchen "sRel" im Namensfeld der ersten Tabelle
                            z = aDat.BinarySearch(CObj(sRel))
                            If z > -1 Then

                                iaPers(z) += 1                        ' Anzahl der Personen mit dieser Religion erhöhen
                                iaAnz(i) += 1                         ' Anzahl der Nennungen totaliseren.

                            End If

                        End If
                    Next

                End If

                ' iaPers in die Tabelle (saDatH) übertragen
                For z = 0 To aDat.Count - 1 : saDatH(z) &= "¤" & CStr(iaPers(z)) : Next

            Next i

            ' Nach Anzahl sortieren

            For z = 0 To aDat.Count - 1
                ' Same descending-count key as for surnames. For example, 5 occurrences gives
                ' "099995¤".
                aDat(z) = ((100000 - aiZaehl(z)).ToString.PadLeft(6, CChar("0")) & "¤") & aDat(z) & saDatH(z)
            Next

            aDat.Sort()

            For z = 0 To aDat.Count - 1
                aDat(z) = (CStr(100000 - CDbl(aDat(z).ToString.Substring(0, 6))) & aDat(z).ToString.Substring(6))
            Next

            ' Kopfzeilen

            ' Alle Perioden auflisten
            sRel = ""
            For l = iVonI To iBisI
                sRel &= "¤" & AddPeriode(l, False)
            Next l
            aDat.Insert(0, CObj(sRel.Substring(1)))

            ' Jahrestotale pro Periode
            sRel = "" : iSumAnz = 0
            For l = iVonI To iBisI
                z = iaAnz(l)
                sRel &= "¤" & z
                iSumAnz += z
            Next
            ' The totals row is lOu(215), the grand total, then one count per period.
            aDat.Add(CObj(lOu(215) & "¤" & CStr(iSumAnz) & sRel))

        End If

        boSta(bStTyp) = aDat.Count > 0

    End Sub

    ''' <summary>
    ''' The label ends one year before the next boundary. With iPer = {1700,1710}, index 0 gives
    ''' "1700" &amp; separator &amp; "1709". A single-year period gives just "1700".
    ''' </summary>
    Private Function AddPeriode(ByVal idx As Integer, Optional boVert As Boolean = True) As String
        Dim l As Integer = iPer(idx + 1) - 1
        If l = iPer(idx) Then
            AddPeriode = CStr(iPer(idx))
        Else
            AddPeriode = iPer(idx) & IIf(boVert, lOu(196), "<br>..") & l
        End If
    End Function

    ''' <summary>
    ''' Returns boundaries starting at iV in steps of iStu. It also fills iAgeIdx so that
    ''' iAgeIdx(age) is the column for that age: ages 0 to iV go to column 0, and the last slot is
    ''' an overflow column.
    ''' </summary>
    Private Function BuildAgeSteps_Age(ByVal iV As Integer, ByVal iB As Integer, ByVal iStu As Integer, ByRef iAgeIdx() As Integer) As Integer()

        Dim iFeld() As Integer, i, l, z, zz, h, w As Integer
        Dim iAnz As Integer, s As String, iAg As Integer
        Dim iAlt As Integer, iSch As Integer, iDif As Integer
        Dim alHlp = New ArrayList()

        alHlp.Clear()

        ' A step of 5 over a span above 40 becomes 10. Any step that is not a multiple of 5 is
        ' rounded up, for example 7 becomes 5 * (1 + 1) = 10.
        If iStu = 5 AndAlso iB - iV > 40 Then iStu = 10
        If iStu Mod 5 > 0 Then iStu = CInt(5 * (1 + Int(iStu / 5)))

        iDif = iB - iV

        ' 1. Abschnitt
        If iStu > 0 Then
            ' For example, iV = 15, iB = 50, iStu = 5 gives w = 2 + 7 = 9, and a remainder adds
            ' one more column.
            w = CInt(2 + Int(iDif / iStu))
        Else
            w = 2
        End If
        If iStu > 0 AndAlso iDif Mod iStu > 0 Then w += 1  ' Bei Rest ... entsteht ein zusätzlicher Abschnitt
        z = iV : ReDim iFeld(w - 1) : iFeld(0) = z

        ' Grenzen bestimmen
        For i = 1 To w - 1
            ' Die Altersgrenzen
            iFeld(i) = iFeld(i - 1) + iStu
        Next

        ' In einem Durchgang iAgeIdx bestimmen
        iAnz = iFeld(w - 1) : iFeld(w - 1) = 1 + iFeld(w - 2) : iAnz = 1 + iFeld(w - 2)
        ' Continuing the example: iFeld = 15, 20, … 50, and then 51, because the last boundary is
        ' reset to the previous one plus 1. iAgeIdx then spans ages 0 to 51.
        ReDim iAgeIdx(iAnz)

        i = -1 : zz = 0
        ' Ages 0 to iV all map to column 0; with iV = 15 that is 16 entries.
        For z = 0 To iV  ' statt < Mindestalter
            i += 1 : iAgeIdx(i) = zz
        Next

        ' Folgendes noch in einem Durchgang bestimmen
        For l = 2 To w - 1
            zz += 1
            For h = 1 To iStu
                i += 1 : iAgeIdx(i) = zz
            Next
        Next
        ' Ages 16–20 map to 1, and so on up to 46–50 mapping to 7. Slot 51 gets 8, the column for
        ' anything beyond.
        iAgeIdx(i + 1) = zz + 1

        BuildAgeSteps_Age = iFeld

    End Function

    ''' <summary>
    ''' Builds boundaries 0, iStu, 2·iStu … and enlarges the step until the column count fits the
    ''' cap. iAgeIdx maps 0 to column 0, each following block of iStu values to the next column, and
    ''' the final slot to overflow.
    ''' </summary>
    Private Function BuildAgeSteps_Dif(ByVal iDr As Integer, ByVal iStu As Integer, ByRef iAgeIdx() As Integer) As Integer()

        Dim iFeld() As Integer, i, l, z, zz, h As Integer
        Dim iAnz As Integer, s As String, iAg As Integer
        Dim iAlt As Integer, iSch As Integer
        Dim alHlp = New ArrayList(), sStr As String
        Dim aObjAlt() As Object
        ReDim iFeld(0)
        ' Type 8 allows 13 columns; all other types allow 12.
        If bStTyp = 8 Then iAlt = 13 Else iAlt = 12

        ' Spaltenköpfe (Ganzer Abschnitt immer in eine Spalte)
        alHlp.Clear()
        If iStu > 0 Then l = CInt(iDr / iStu) Else l = 1

        ' CInt rounds to the nearest integer. For example, iDr = 80 with step 5 gives 16, step 6
        ' gives 13, and step 7 gives 11, so the step settles at 7.
        Do While l > iAlt
            iStu += 1 : l = CInt(iDr / iStu)
        Loop
        l += 1
        ReDim Preserve iFeld(l)

        For i = 0 To l - 1
            ' Die Altersgrenzen
            iFeld(1 + i) = iFeld(i) + iStu
        Next

        ' With iDr = 30 and iStu = 5: iFeld = 0, 5 … 30, then 31. Values 1–5 map to 1, and so on
        ' up to 26–30 mapping to 6. Slot 31 maps to 7.
        iAnz = 1 + iFeld(l - 1)
        iFeld(l) = 1 + iFeld(l - 1)
        ReDim iAgeIdx(iAnz)
        iAgeIdx(0) = 0

        ' In einem Durchgang iAgeIdx bestimmen
        i = 0 : zz = 0
        For z = 1 To l - 1
            zz += 1
            For h = 1 To iStu
                i += 1 : iAgeIdx(i) = zz
            Next
        Next z
        iAgeIdx(i + 1) = zz + 1

        BuildAgeSteps_Dif = iFeld

    End Function

    ''' <summary>
    ''' Builds the age columns for types 13 to 16 and hands the adjusted top age back through iAlt
    ''' by reference. The case branches decide the step, the column count, the first boundary
    ''' (iAgeBis) and how far iAgeIdx is shortened (iAgeDif).
    ''' </summary>
    Private Function BuildAgeSteps_Mort(ByRef iAlt As Integer, ByVal iStu As Integer, ByRef iAgeIdx() As Integer) As Integer()

        Dim iFeld() As Integer, i, l, z, zz, h As Integer
        Dim iAnz As Integer, s As String, iAg As Integer
        Dim iAgeBis, iSch, iAgeDif, iDif As Integer
        Dim alHlp = New ArrayList()
        Dim aObjAlt() As Object

        alHlp.Clear()
        If iStu = 0 Then iStu = 1

        ' Anzahl Spalten und iAgeBis bestimmen
        iSch = 1 : iAgeDif = 0
        ' For type 13, for example, iAlt = 15 with step 1 becomes step 2. That gives 1 + 7 columns
        ' plus 1 for the remainder, so iFeld = 0, 2 … 16 and ages 1–2 map to 1, up to 15–16
        ' mapping to 8.
        Select Case bStTyp
            Case 13
                If iAlt > 12 AndAlso iStu = 1 Then iStu = 2
                iAnz = CInt(1 + Int(iAlt / iStu))
                If iAlt Mod iStu > 0 Then iAnz += 1
                iAgeBis = 0

            Case 14
                iAnz = CInt(1 + Int(iAlt / iStu))
                If iAlt Mod iStu > 0 Then iAnz += 1
                iAgeBis = 0


            Case 15
                If iStu = 1 Then
                    ' A step of 1 gives one column per age starting at 1. With iSch = 0, the fill
                    ' loop below runs over all iAnz columns.
                    iAnz = iAlt : iSch = 0
                Else
                    iDif = iAlt : iAnz = CInt(1 + Int(iDif / iStu))
                End If
                iAgeBis = 1 : iAgeDif = iStu - 1

            Case 16
                If iAlt > 100 AndAlso iStu = 5 Then iStu = 10
                If iStu Mod 5 > 0 Then iStu = CInt(5 * (1 + Int(iStu / 5)))
                iAnz = CInt(1 + Int(iAlt / iStu))
                If iAlt Mod iStu > 0 Then iAnz += 1
                ' For type 16, for example, iAlt = 100 with step 5 gives 21 columns with
                ' boundaries 5, 10 … 100 and then 101. Ages 0–4 map to 0, 95–99 map to 19, and age
                ' 100 maps to the overflow column 20.
                iAgeBis = iStu : iAgeDif = 1
        End Select


        ' Spaltenköpfe (Alter) einfügen
        ReDim iFeld(iAnz - 1) : iFeld(0) = iAgeBis
        ' Grenzen bestimmen
        For i = 1 To iAnz - 1
            ' Die Altersgrenzen einfügen
            iFeld(i) = iFeld(i - 1) + iStu
        Next

        z = iFeld(iAnz - 1)
        If bStTyp = 16 Then
            iFeld(iAnz - 1) = 1 + iFeld(iAnz - 2) : z = 1 + iFeld(iAnz - 2)
        End If
        ' The caller receives the last boundary as the new top age, for example 101 in the type 16
        ' case.
        iAlt = z

        ' In einem Durchgang iAgeIdx bestimmen
        ReDim iAgeIdx(z - iAgeDif) : iAgeIdx(0) = 0
        ' Type 16 starts at −1 so that its first block covers ages 0 to iStu − 1 as column 0. The
        ' other types leave index 0 at 0 and start filling at 1.
        Select Case bStTyp
            Case 13, 14
                i = 0 : zz = 0
            Case 15
                i = 0 : zz = 0
            Case 16
                i = -1 : zz = -1
        End Select

        For l = 1 To iAnz - iSch
            zz += 1
            For h = 1 To iStu
                i += 1 : iAgeIdx(i) = zz
            Next
        Next
        If bStTyp = 16 Then iAgeIdx(i + 1) = zz + 1

        BuildAgeSteps_Mort = iFeld

    End Function

    ''' <summary>
    ''' Returns ascending year boundaries and also stores them in the shared iPer field. Any
    ''' argument given as 0 is replaced by the matching form value.
    ''' </summary>
    Private Function BuildPeriode(ByVal iV As Integer, ByVal iB As Integer, ByVal iInt As Integer) As Integer()

        Dim i, l, z As Integer
        Dim iAnz As Integer, s As String, iAg As Integer
        Dim iAlt As Integer, iSch As Integer
        Dim alHlp = New ArrayList(), sStr As String, iBisJa As Integer

        If iV = 0 Then iV = CInt(StFrm.nudDetStdV.Value)
        If iB = 0 Then iB = CInt(StFrm.nudDetStdB.Value)
        If iInt = 0 Then iInt = CInt(StFrm.nudDetStdInt.Value)
        alHlp.Clear()

        If iB > iV Then
            alHlp.Add(CObj(iV))
            iV = iV + iInt
            Do While iV <= iB
                l = Math.Min(iV, iB) : alHlp.Add(CObj(l))
                iV = iV + iInt
            Loop
        End If
        ' The end year closes a shorter final period. For example, 1700 to 1750 in steps of 20
        ' gives 1700, 1720, 1740, 1750; 1700 to 1740 ends at 1740 without a duplicate. If iB < iV,
        ' only iB is stored. If iB = iV, nothing is stored, and the callers then see no periods.
        If iV > iB AndAlso l <> iB Then alHlp.Add(CObj(iB))

        ReDim iPer(alHlp.Count - 1)
        For i = 0 To alHlp.Count - 1
            iPer(i) = CInt(alHlp(i))
        Next i

        BuildPeriode = iPer

    End Function

    ''' <summary>
    ''' When the form option is set, the place is cut at its first comma and trimmed, for example
    ''' "Bern, BE" becomes "Bern". A comma at position 0 or 1 leaves the text unchanged.
    ''' </summary>
    Private Function BuildPlacText(ByVal sPlac As String) As String

        Dim s As String

        s = CStr(sPlac.IndexOf(","))
        If StFrm.chkPlac1Komma.Checked AndAlso CDbl(s) > 1.0 Then sPlac = sPlac.Remove(CInt(s)).Trim
        Return sPlac

    End Function

    ''' <summary>
    ''' The result is 12 × (year difference) + (month difference), one less when the low day is not
    ''' before the high day. For example, 1900.03.15 to 1901.02.10 gives 12 − 1 − 1 = 10.
    ''' </summary>
    Private Function CalcAge_Mi(ByVal sLow As String, ByVal sHigh As String) As Integer

        Dim l As Long, i As Integer
        Dim saL() As String = New String(2) {}, saH() As String = New String(2) {}

        l = DateDiff(DateInterval.Month, CDate(sLow), CDate(sHigh), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        If sLow.Substring(8) > sHigh.Substring(8) Then l -= 1

        ' NEU 04'2007
        ' About DateDiff ... siehe Hilfe: Jahrzahl1 < Jahrzahl2 muss sein
        ' Wie schafft man die gleichen Werte bei !(Jahrzahl1 < Jahrzahl2)
        saL = sLow.Split(CChar("."))
        saH = sHigh.Split(CChar("."))

        ' The year and month carry below does not change the total; it only rearranges it between
        ' the two terms.
        If saL(2) >= saH(2) Then
            saH(1) -= 1
        End If
        If saL(1) > saH(1) Then
            saH(1) += 12
            saH(0) -= 1
        End If
        CalcAge_Mi = CInt((saH(0) - saL(0)) * 12 + (saH(1) - saL(1)))

    End Function

    ''' <summary>
    ''' Counts completed years from the year, month and day parts, which are compared and added with
    ''' implicit conversions.
    ''' </summary>
    Friend Function CalcAge_Yi(ByVal sLow As String, ByVal sHigh As String) As Integer

        Dim l As Long, i As Integer
        Dim saL() As String = New String(2) {}, saH() As String = New String(2) {}

        ' NEU 04'2007
        ' About DateDiff ... siehe Hilfe: Jahrzahl1 < Jahrzahl2 muss sein
        ' Wie schafft man die gleichen Werte bei !(Jahrzahl1 < Jahrzahl2)
        saL = sLow.Split(CChar("."))
        saH = sHigh.Split(CChar("."))
        ' One year is subtracted unless the high month is later, or the month is the same and the
        ' high day is strictly later. So 1900.05.10 to 1950.05.10 gives 49.
        CalcAge_Yi = CInt(saH(0) - (saL(0) + IIf(saH(1) >= (saL(1) + IIf(saH(2) > saL(2), 0, 1)), 0, 1)))

    End Function

    ''' <summary>
    ''' Like CalcAge_Yi, but a day equal to the low day already counts as a completed year. It also
    ''' returns the calendar day difference through iDays.
    ''' </summary>
    Private Function CalcAge_Ys(ByVal sLow As String, ByVal sHigh As String, ByRef iDays As Integer) As String

        Dim l As Long, i As Integer
        Dim saL() As String = New String(2) {}, saH() As String = New String(2) {}

        ' NEU 04'2007
        ' About DateDiff ... siehe Hilfe: Jahrzahl1 < Jahrzahl2 muss sein
        ' Wie schafft man die gleichen Werte bei !(Jahrzahl1 < Jahrzahl2)
        saL = sLow.Split(CChar("."))
        saH = sHigh.Split(CChar("."))
        ' With >= on the day, 1900.05.10 to 1950.05.10 gives 50 here.
        CalcAge_Ys = CStr(saH(0) - (saL(0) + IIf(saH(1) >= (saL(1) + IIf(saH(2) >= saL(2), 0, 1)), 0, 1)))
        iDays = CInt(DateDiff(DateInterval.Day, CDate(sLow), CDate(sHigh), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))

    End Function

    ''' <summary>
    ''' Returns the date unchanged, or "" when it cannot be converted to a Date.
    ''' </summary>
    Private Function CheckDate(ByVal sDat As String) As String

        CheckDate = sDat
        ' A month of at most "12" with a day of at most "28" is valid in every month, so only
        ' other values are test-parsed with CDate.
        If sDat.Substring(5, 2) > "12" OrElse sDat.Substring(8, 2) > "28" Then
            Try : Dim dDat As Date = CDate(sDat)
            Catch e As Exception : CheckDate = ""
            End Try
        End If

    End Function

#End Region

End Class
