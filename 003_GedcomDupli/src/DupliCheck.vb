' Searches the person records held in GedDup's column arrays (sDaI, iDaI, boDaI) for likely
' duplicate pairs, either within one record set or between two sets stored one after the other,
' and reports each pair to the text output, an optional HTML log and the GedDup.iGedDup pair list.
' CheckDuplikate picks a loop driver (CompGed, CompGedNnam or CompGedNnamNormal) that walks the
' sorted position table sSortN and hands each candidate pair to CheckDuplikateGed.
' CheckDuplikateGed runs the enabled checks in a fixed order, and every check that finds data
' missing on either side adds to the shared counter iMis, which may not exceed GedDup.iMisMax.
' Helper routines prepare the compared values: ReduceAndCode builds sorted, distinct word lists
' with parallel phonetic codes, and SplitAndJoinNO replaces each word in a record by its code. The
' loops poll GedDup.boCancel and drive the progress bar.
Partial Public Class DupliCheck
    Private Const iRecIdVis As Integer = 1000
    ''' <summary>
    ''' Growth step for GedDup.iGedDup when the pair list is full; also passed to PrbInit by the
    ''' loop drivers.
    ''' </summary>
    Private Const iRecIdVis5 As Integer = 500
    ''' <summary>
    ''' Progress is refreshed only on every 50th iteration, which keeps UI updates from dominating
    ''' the comparison loops.
    ''' </summary>
    Private Const iRecStep As Integer = 50

    'für Vergleibschecks
    Private boChkSex, boChkNnam, boChkVnam, boChkOnam, boChkDate As Boolean
    ''' <summary>
    ''' Sorted, distinct surname words built by ReduceAndCode; position n matches sNnCode(n), so the
    ''' list must not be re-sorted or changed after the codes are built.
    ''' </summary>
    Private arrNn As New ArrayList
    Private arrVn As New ArrayList
    Private arrOn As New ArrayList
    ''' <summary>
    ''' Phonetic codes parallel to arrNn, arrVn and arrOn; SplitAndJoinNO finds a word by
    ''' BinarySearch in the list and takes the code at the same index.
    ''' </summary>
    Private sNnCode(), sVnCode(), sOnCode() As String
    'für Sortierung
    Private sSortN(2, 0) As String
    ''' <summary>
    ''' Per record set (row 0 first set, row 1 second set), elements 0 and 1 add up to the first
    ''' sorted position that holds a real surname, and element (0, 2) greater than zero enables the
    ''' real-surname loop in CompDupNname_M_M.
    ''' </summary>
    Private iSortN(1, 2) As Integer
    'für Vergleiche
    Private iMis As Integer
    Private sNnSepa As String
    Private iNnSepa As Integer
    Private sOnSepa As String
    Private iOnSepa As Integer
    Private boDupSkip As Boolean
    'für Kombi zwei Gedcoms
    Private sNoteRec(0, 0), sSourRec(0, 0), sOthrRec(0, 0) As String
    Private iNoteRec, iSourRec, iOthrRec As Integer

#Region "Check Duplikate"
    ''' <summary>
    ''' Entry point: prepares the data, runs one loop strategy and, unless cancelled, hands the
    ''' found pairs to the form's list.
    ''' </summary>
    Public Sub CheckDuplikate()
        PrepDuplikate()

        'Prüfen und anzeigen
        GedDup.boCancel = False
        My.Forms.GedDup.cmdCancel.Enabled = True

        ' The surname-sorted drivers are used only when the surname check is on and the run is not
        ' UID-only; otherwise every pair is compared by CompGed.
        If My.Forms.GedDup.chkDupNnam.Checked AndAlso Not GedDup.boUidOnly Then
            ' With single-surname matching and no allowed misses, only records with equal surname
            ' codes can match, so 1_1 compares only within equal-code runs; otherwise M_M also has
            ' to pair records without a real surname.
            If Not My.Forms.GedDup.chkMul1Nnam.Checked AndAlso GedDup.iMisMax = 0 Then
                CompDupNname_1_1()
            Else
                CompDupNname_M_M()
            End If
        Else
            'nicht auf Nachnamen sortiert
            If GedDup.boComp2Ged Then
                ' Two-set mode: sorted positions 0 to iRecId1-1 belong to the first set and
                ' iRecId1 to iRecId-1 to the second, so each first-set record is compared with
                ' every second-set record.
                CompGed(0, GedDup.iRecId1 - 1, GedDup.iRecId1, GedDup.iRecId, False)
            Else
                ' Single set: iStart of -1 makes each position compare only with the positions
                ' after it, so each pair is checked once; the last position has no successor,
                ' hence iRecId-2.
                CompGed(0, GedDup.iRecId - 2, -1, GedDup.iRecId, False)
            End If
        End If

        ' A cancelled run discards every pair found so far.
        If GedDup.boCancel Then
            GedDup.iAnzGd = 0
        End If

        My.Forms.GedDup.prbMain.Visible = False

        ' Shrinks the pair list to the real count, e.g. 7 pairs gives columns 0 to 6, and sizes
        ' boGedDup to one flag per pair.
        If GedDup.iAnzGd > 0 Then    'Reihenfolge in ursprüngliche zurücksetzen
            ReDim Preserve GedDup.iGedDup(1, GedDup.iAnzGd - 1)
            ReDim GedDup.boGedDup(GedDup.iAnzGd - 1)
            My.Forms.GedDup.PrepGedListe()
        End If
    End Sub

    ''' <summary>
    ''' Decides for one pair of record indexes whether it is a duplicate and, if so, writes it to
    ''' both logs and appends it to GedDup.iGedDup. Checks run cheapest first and each one only
    ''' while the earlier ones passed; boNnam tells whether the surname still has to be compared or
    ''' whether the calling loop already matched it.
    ''' </summary>
    Private Sub CheckDuplikateGed(ki As Integer, kj As Integer, boNnam As Boolean)
        Dim boOK, boSex As Boolean
        Dim s1, s2, sUid As String
        Dim iL As Integer

        ' Column 10 is compared as plain text; with the sex check off, every pair goes on to the
        ' next step.
        If boChkSex Then
            boSex = (GedDup.sDaI(10, ki) = GedDup.sDaI(10, kj))
        Else
            boSex = True
        End If

        If boSex Then
            ' iMis is the miss counter shared by all checks of this pair; e.g. with iMisMax 1, a
            ' pair lacking a surname and also lacking a comparable date reaches 2 and is rejected.
            iMis = 0
            boOK = True
            ' UID-only mode compares only the UID and skips every other check, including the
            ' parent/child test.
            If GedDup.boUidOnly Then
                boOK = CompDupUid(ki, kj)   'UID vergleichen
            Else
                If boChkNnam Then
                    '1. Nachname behandeln
                    If boNnam Then
                        ' Used by the loops that pair records whose surnames were not matched by
                        ' sort order.
                        boOK = CompDupNname(ki, kj)
                    ElseIf Not (GedDup.boDaI(1, ki) AndAlso GedDup.boDaI(1, kj)) Then
                        ' Here the loop already paired equal surname codes, so only a surname
                        ' missing on either side still matters, and it counts as a miss.
                        iMis += 1
                        boOK = (iMis <= GedDup.iMisMax)
                    End If
                End If

                If boOK AndAlso boChkDate Then
                    boOK = CompDupDate(ki, kj)   'Geburtsdatum vergleichen
                End If

                If boOK AndAlso boChkVnam Then
                    boOK = CompDupVname(ki, kj)     '3. Vorname vergleichen
                End If

                If boOK AndAlso boChkOnam Then
                    boOK = CompDupOname(ki, kj)     '4. Ortsname vergleichen
                End If

                If boOK Then
                    ' Runs last so the family lists are only looked at for pairs whose fields
                    ' already match.
                    boOK = CompParentChild(ki, kj)
                End If
            End If

            If boOK Then
                s1 = ""
                s2 = ""
                ' s1 and s2 are filled by BuildNoDupPair with the two keys looked up next, then
                ' reused below as output prefixes.
                sUid = ""
                '5. Keine Übereinstimmung mit No-Duplikate
                'ZweikeyPaar bilden
                My.Forms.GedDup.BuildNoDupPair(ki, kj, s1, s2)

                ' The lookup is skipped when the no-duplicate list is empty; BinarySearch needs
                ' arrNoDu to be sorted, and a pair is reported only if neither key is in it.
                If GedDup.iNoDup <= 0 OrElse
                    (GedDup.arrNoDu.BinarySearch(s1) <= -1 AndAlso GedDup.arrNoDu.BinarySearch(s2) <= -1) Then

                    '6. Duplikatpaar gefunden
                    s1 = IIf(GedDup.boComp2Ged, "Ged1:", "")
                    ' In two-set mode the prefixes mark which set each printed record comes from;
                    ' in single-set mode they stay empty.
                    s2 = IIf(GedDup.boComp2Ged, "Ged2:", "")
                    ' kLogG is still 0 only before WriteLogC has run once, so the HTML header is
                    ' written exactly once, ahead of the first pair.
                    If GedDup.kLogG = 0 AndAlso GedDup.boLogFileH Then
                        My.Forms.GedDup.HtmlLogKopf()
                    End If

                    ' Both record ids are padded to the longer length so the two output lines line
                    ' up, e.g. "17" and "1234" become "  17" and "1234".
                    iL = Math.Max(GedDup.sDaI(11, ki).Length, GedDup.sDaI(11, kj).Length)

                    If GedDup.boLogFileH Then
                        HtmlLogPrep_Out(ki, kj, s1, s2, iL)
                    End If

                    ' The UID is shown in braces only in UID-only mode, where it is the field that
                    ' matched.
                    If GedDup.boUidOnly Then sUid = " {" & GedDup.sDaI(16, ki) & "}"

                    ' First text line: message lMs(34) with the running pair number (e.g. 1234
                    ' formatted as "1,234" under an English culture), then the record fields;
                    ' empty names and places print as "?" and places are cut to nudOutPlac
                    ' characters by Mid.
                    WriteLogC(GedDup.lMs(34) & (GedDup.iAnzGd + 1).ToString("#,##0") & vbCrLf & s1,
                              GedDup.Base.InsDat(GedDup.lMs(55), GedDup.sDaI(11, ki).PadLeft(iL) & sUid,
                                                 IIf(GedDup.sDaI(1, ki) = "", "?", GedDup.sDaI(1, ki)),
                                                 IIf(GedDup.sDaI(0, ki) = "", "?", GedDup.sDaI(0, ki)),
                                                 GedDup.sDaI(2, ki)) &
                              GedDup.Base.InsDat(GedDup.lMs(56),
                                                 IIf(GedDup.sDaI(3, ki) = "", "?", Mid(GedDup.sDaI(3, ki), 1, GedDup.nudOutPlac.Value)),
                                                 GedDup.sDaI(6, ki),
                                                 IIf(GedDup.sDaI(7, ki) = "", "?", Mid(GedDup.sDaI(7, ki), 1, GedDup.nudOutPlac.Value)), ""), "")

                    If GedDup.boUidOnly Then sUid = " {" & GedDup.sDaI(16, kj) & "}"

                    WriteLogC(s2, GedDup.Base.InsDat(GedDup.lMs(55), GedDup.sDaI(11, kj).PadLeft(iL) & sUid,
                                                     IIf(GedDup.sDaI(1, kj) = "", "?", GedDup.sDaI(1, kj)),
                                                     IIf(GedDup.sDaI(0, kj) = "", "?", GedDup.sDaI(0, kj)),
                                                     GedDup.sDaI(2, kj)) &
                              GedDup.Base.InsDat(GedDup.lMs(56),
                                                 IIf(GedDup.sDaI(3, kj) = "", "?", Mid(GedDup.sDaI(3, kj), 1, GedDup.nudOutPlac.Value)),
                                                 GedDup.sDaI(6, kj),
                                                 IIf(GedDup.sDaI(7, kj) = "", "?", Mid(GedDup.sDaI(7, kj), 1, GedDup.nudOutPlac.Value)), "") & vbCrLf, "")

                    '7. Speichern als Duplikat
                    If GedDup.iAnzGd = GedDup.iMaxGd Then
                        ' When the list is full it grows by 500 entries; ReDim Preserve may only
                        ' change the last dimension, which here is the pair index.
                        GedDup.iMaxGd += iRecIdVis5
                        ReDim Preserve GedDup.iGedDup(1, GedDup.iMaxGd)
                    End If
                    ' Row 0 holds the first record index of the pair and row 1 the second.
                    GedDup.iGedDup(0, GedDup.iAnzGd) = ki
                    GedDup.iGedDup(1, GedDup.iAnzGd) = kj
                    GedDup.iAnzGd += 1
                    My.Forms.GedDup.txtId.Text = GedDup.sLog & GedDup.lMs(99) & GedDup.iAnzGd
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the same two lines as the text log to the HTML log, but wraps each field that differs
    ''' between the two records in a span of class col, so differences can be highlighted.
    ''' </summary>
    Private Sub HtmlLogPrep_Out(idx1 As Integer, idx2 As Integer, s1 As String, s2 As String, iLen As Integer)
        Dim bvglik(5) As Boolean
        Dim sCol1, sCol2, sUid As String

        ' Differences are case-insensitive, so "Meier" against "meier" is not highlighted; flags 0
        ' to 3 cover columns 0 to 3, flags 4 and 5 columns 6 and 7.
        bvglik(0) = (GedDup.sDaI(0, idx1).ToLower <> GedDup.sDaI(0, idx2).ToLower)
        bvglik(1) = (GedDup.sDaI(1, idx1).ToLower <> GedDup.sDaI(1, idx2).ToLower)
        bvglik(2) = (GedDup.sDaI(2, idx1).ToLower <> GedDup.sDaI(2, idx2).ToLower)
        bvglik(3) = (GedDup.sDaI(3, idx1).ToLower <> GedDup.sDaI(3, idx2).ToLower)
        bvglik(4) = (GedDup.sDaI(6, idx1).ToLower <> GedDup.sDaI(6, idx2).ToLower)
        bvglik(5) = (GedDup.sDaI(7, idx1).ToLower <> GedDup.sDaI(7, idx2).ToLower)

        sCol1 = "<span class=""col"">"
        sCol2 = "</span>"

        sUid = ""
        If GedDup.boUidOnly Then sUid = " {" & GedDup.sDaI(16, idx1) & "}"
        ' The padding blanks become &nbsp; so the browser keeps the alignment.
        WriteLogH("<br>" & GedDup.lMs(34) & (GedDup.iAnzGd + 1).ToString("#,##0") & "<br>" & s1,
                  GedDup.Base.InsDat(GedDup.lMs(55), GedDup.sDaI(11, idx1).PadLeft(iLen).Replace(" ", "&nbsp;") & sUid,
                                     IIf(bvglik(1), sCol1, "") & IIf(GedDup.sDaI(1, idx1) = "", "?", GedDup.sDaI(1, idx1)) & IIf(bvglik(1), sCol2, ""),
                                     IIf(bvglik(0), sCol1, "") & IIf(GedDup.sDaI(0, idx1) = "", "?", GedDup.sDaI(0, idx1)) & IIf(bvglik(0), sCol2, ""),
                                     IIf(bvglik(2), sCol1, "") & GedDup.sDaI(2, idx1) & IIf(bvglik(2), sCol2, "")) &
                  GedDup.Base.InsDat(GedDup.lMs(56),
                                     IIf(bvglik(3), sCol1, "") & IIf(GedDup.sDaI(3, idx1) = "", "?", Mid(GedDup.sDaI(3, idx1), 1, GedDup.nudOutPlac.Value)) & IIf(bvglik(3), sCol2, ""),
                                     IIf(bvglik(4), sCol1, "") & GedDup.sDaI(6, idx1) & IIf(bvglik(4), sCol2, ""),
                                     IIf(bvglik(5), sCol1, "") & IIf(GedDup.sDaI(7, idx1) = "", "?", Mid(GedDup.sDaI(7, idx1), 1, GedDup.nudOutPlac.Value)) & IIf(bvglik(5), sCol2, ""), ""))

        If GedDup.boUidOnly Then sUid = " {" & GedDup.sDaI(16, idx2) & "}"
        WriteLogH("<br>" & s2,
                  GedDup.Base.InsDat(GedDup.lMs(55), GedDup.sDaI(11, idx2).PadLeft(iLen).Replace(" ", "&nbsp;") & sUid,
                                     IIf(bvglik(1), sCol1, "") & IIf(GedDup.sDaI(1, idx2) = "", "?", GedDup.sDaI(1, idx2)) & IIf(bvglik(1), sCol2, ""),
                                     IIf(bvglik(0), sCol1, "") & IIf(GedDup.sDaI(0, idx2) = "", "?", GedDup.sDaI(0, idx2)) & IIf(bvglik(0), sCol2, ""),
                                     IIf(bvglik(2), sCol1, "") & GedDup.sDaI(2, idx2) & IIf(bvglik(2), sCol2, "")) &
                  GedDup.Base.InsDat(GedDup.lMs(56),
                                     IIf(bvglik(3), sCol1, "") & IIf(GedDup.sDaI(3, idx2) = "", "?", Mid(GedDup.sDaI(3, idx2), 1, GedDup.nudOutPlac.Value)) & IIf(bvglik(3), sCol2, ""),
                                     IIf(bvglik(4), sCol1, "") & GedDup.sDaI(6, idx2) & IIf(bvglik(4), sCol2, ""),
                                     IIf(bvglik(5), sCol1, "") & IIf(GedDup.sDaI(7, idx2) = "", "?", Mid(GedDup.sDaI(7, idx2), 1, GedDup.nudOutPlac.Value)) & IIf(bvglik(5), sCol2, ""), ""))
    End Sub

    ''' <summary>
    ''' Compares only records with equal surname codes; two sets use the merge walk over both sorted
    ''' halves, one set the run walk over the whole sorted table.
    ''' </summary>
    Private Sub CompDupNname_1_1()
        If GedDup.boComp2Ged Then
            Dim idx1 As Integer = GedDup.iRecId1

            CompGedNnamNormal(0, GedDup.iRecId1 - 1, idx1, GedDup.iRecId, False)

            If GedDup.boCancel Then Exit Sub
        Else
            CompGedNnam(0, GedDup.iRecId - 2, -1, GedDup.iRecId, False)

            If GedDup.boCancel Then Exit Sub
        End If
    End Sub

    Private Sub CompDupNname_M_M()
        ' idx1 is the sum of iSortN(0, 0) and iSortN(0, 1), the first sorted position holding a
        ' real surname; e.g. 3 + 2 gives 5, so positions 0 to 4 are the records without one.
        Dim idx1, idx2 As Integer

        'Index Nachname
        idx1 = iSortN(0, 0) + iSortN(0, 1) 'Index erstes Namenspaar in 2. Gedcom

        If GedDup.boComp2Ged Then
            Dim idx11, idx12 As Integer

            ' The same sum for the second set, turned into an absolute position by adding the
            ' first set's size iRecId1.
            idx11 = iSortN(1, 0) + iSortN(1, 1)
            idx2 = GedDup.iRecId1 + idx11   'Index erster richtiger Nachname Gedcom2

            '1. Loop: Leere Nachnamen Ged1, richtige Ged1, leere + richtige Ged2
            If idx1 > 0 AndAlso GedDup.iRecId > GedDup.iRecId1 Then
                ' First-set records without a real surname against every second-set record; boNam
                ' True makes CheckDuplikateGed test the surname itself.
                CompGed(0, idx1 - 1, GedDup.iRecId1, GedDup.iRecId, True)
                If GedDup.boCancel Then Exit Sub
            End If
            If idx11 > 0 AndAlso iSortN(0, 2) > 0 Then
                ' First-set records with a real surname against the second-set records without
                ' one, positions iRecId1 to idx2-1.
                CompGed(idx1, GedDup.iRecId1 - 1, GedDup.iRecId1, idx2, True)
                If GedDup.boCancel Then Exit Sub
            End If

            '2. Loop: Richtige Nachnamen (normal, gleiche Anzahl Namen)
            If GedDup.iRecId1 > idx1 AndAlso GedDup.iRecId > idx2 Then
                ' Real surnames of both sets are then paired block by block through equal codes.
                CompGedNnamNormal(idx1, GedDup.iRecId1 - 1, idx2, GedDup.iRecId, False)
                If GedDup.boCancel Then Exit Sub
            End If
        Else
            'Ersten Loop: Leere Nachnamen
            If idx1 > 0 Then
                ' Each record without a real surname against every later position, since it can
                ' match any surname only through the miss allowance.
                CompGed(0, idx1 - 1, -1, GedDup.iRecId, True)
                If GedDup.boCancel Then Exit Sub
            End If

            'zweiten Loop: Richtige Nachnamen
            If iSortN(0, 2) > 0 Then
                ' Records with real surnames are compared only within runs of equal surname code.
                CompGedNnam(idx1, GedDup.iRecId - 2, -1, GedDup.iRecId, False)
                If GedDup.boCancel Then Exit Sub
            End If
        End If
    End Sub


    ''' <summary>
    ''' Compares every sorted position iVon to iBis with positions iStart (or i+1 when iStart is
    ''' negative) up to iEnd-1, with no early stop on names. sSortN(0, n) holds the record index at
    ''' sorted position n. The check on k = iEnd before reading m keeps sSortN from being read at
    ''' iEnd.
    ''' </summary>
    Private Sub CompGed(iVon As Integer, iBis As Integer, iStart As Integer, iEnd As Integer, boNam As Boolean)
        Dim i, j, k, m As Integer

        My.Forms.GedDup.PrbInit(iBis, iRecIdVis5)
        For i = iVon To iBis
            If GedDup.boCancel Then Exit For
            If i Mod iRecStep = 0 Then My.Forms.GedDup.PrbStep(23, i)

            j = sSortN(0, i)
            If iStart < 0 Then
                k = i + 1
            Else
                k = iStart
            End If
            m = sSortN(0, k)

            Do While k < iEnd
                If GedDup.boCancel Then Exit For

                CheckDuplikateGed(j, m, boNam)

                k += 1
                If k = iEnd Then Exit Do
                m = sSortN(0, k)
            Loop
        Next i

        My.Forms.GedDup.PrbStep(23, iBis)
    End Sub

    ''' <summary>
    ''' Like CompGed, but the inner run stops at the first record whose column 13 differs from
    ''' record j's, which relies on sSortN being sorted by column 13 so equal codes are adjacent;
    ''' e.g. codes A A A B: position 0 is compared with 1 and 2 only.
    ''' </summary>
    Private Sub CompGedNnam(iVon As Integer, iBis As Integer, iStart As Integer, iEnd As Integer, boNam As Boolean)
        Dim i, j, k, m As Integer

        My.Forms.GedDup.PrbInit(iBis, iRecIdVis5)
        For i = iVon To iBis
            If GedDup.boCancel Then Exit For
            If i Mod iRecStep = 0 Then My.Forms.GedDup.PrbStep(23, i)

            j = sSortN(0, i)

            If iStart < 0 Then
                k = i + 1
            Else
                k = iStart
            End If
            m = sSortN(0, k)

            Do While (k < iEnd) AndAlso GedDup.sDaI(13, j) = GedDup.sDaI(13, m)
                If GedDup.boCancel Then Exit For

                CheckDuplikateGed(j, m, boNam)

                k += 1
                If k = iEnd Then Exit Do
                m = sSortN(0, k)
            Loop
        Next i

        My.Forms.GedDup.PrbStep(23, iBis)
    End Sub

    ''' <summary>
    ''' Merge walk over two ascending sorted halves: for each first-set record, skips second-set
    ''' records with a smaller code and compares those with an equal code. iStart is passed by value
    ''' and kept as the start of the current second-set block, so the next first-set record with the
    ''' same code rescans the same block.
    ''' </summary>
    Private Sub CompGedNnamNormal(iVon As Integer, iBis As Integer, iStart As Integer, iEnd As Integer, boNam As Boolean)
        Dim i, j, k, m As Integer

        My.Forms.GedDup.PrbInit(iBis, iRecIdVis5)
        For i = iVon To iBis 'Index durchgehen
            If GedDup.boCancel Then Exit For
            If i Mod iRecStep = 0 Then My.Forms.GedDup.PrbStep(23, i)

            j = sSortN(0, i) 'Record1 holen

            '2. Gedcom auf Nachnamen ab dort prüfen
            k = iStart
            ' When the second set is exhausted nothing more can match for this or later records.
            If k < iEnd Then
                m = sSortN(0, k) 'Record2 holen
                If GedDup.sDaI(13, j) = GedDup.sDaI(13, m) Then
                    ' Keeps the block start so a following first-set record with the same code
                    ' rescans it.
                    iStart = k

                    Do While (k < iEnd) AndAlso GedDup.sDaI(13, j) = GedDup.sDaI(13, m)
                        If GedDup.boCancel Then Exit For
                        CheckDuplikateGed(j, m, boNam)
                        k += 1
                        If k = iEnd Then Exit Do
                        m = sSortN(0, k)
                    Loop
                ElseIf GedDup.sDaI(13, j) > GedDup.sDaI(13, m) Then               '2.Gedcom ist Nachname kleiner...
                    Do While (k < iEnd) AndAlso GedDup.sDaI(13, j) > GedDup.sDaI(13, m) '2. Gedcom auf Nachnamen ab dort prüfen
                        If GedDup.boCancel Then Exit For

                        k += 1
                        If k = iEnd Then Exit Do
                        m = sSortN(0, k)
                    Loop
                    ' Smaller codes are never needed again, because the first set is also
                    ' ascending.
                    iStart = k
                    Do While (k < iEnd) AndAlso GedDup.sDaI(13, j) = GedDup.sDaI(13, m) 'Record2 holen
                        If GedDup.boCancel Then Exit For
                        CheckDuplikateGed(j, m, boNam)
                        k += 1
                        If k = iEnd Then Exit Do
                        m = sSortN(0, k)
                    Loop
                End If
            End If
        Next i

        My.Forms.GedDup.PrbStep(23, iBis)
    End Sub

    ''' <summary>
    ''' Compares birth and/or death dates depending on cmbDupDateTyp: 0 both, 1 birth with death as
    ''' fallback, 2 birth only, 3 death only. boIng records whether any comparison took place; if
    ''' none did, the pair counts as missing a date. boDaI rows 4 and 5 flag which dates a record
    ''' has.
    ''' </summary>
    Private Function CompDupDate(i As Integer, j As Integer) As Boolean
        Dim boRet, boIng As Boolean

        boRet = False
        boIng = False

        Select Case My.Forms.GedDup.cmbDupDateTyp.SelectedIndex
            Case 0  'beides
                If GedDup.boDaI(4, i) AndAlso         'Datum vorhanden
                        GedDup.boDaI(4, j) AndAlso
                        GedDup.boDaI(5, i) AndAlso
                        GedDup.boDaI(5, j) Then

                    boIng = True

                    ' Both date pairs must fall within range; columns 4, 2, 5 serve the first date
                    ' and 8, 6, 9 the second.
                    boRet = CompDupDateBD(i, j, 4, 2, 5) AndAlso CompDupDateBD(i, j, 8, 6, 9)
                End If
                If Not boRet Then
                    If My.Forms.GedDup.chkDup0Date.Checked Then
                        ' Fallback when exactly three of the four dates exist: the pair that both
                        ' records have is compared. E.g. i has both, j only the second: boDaI(4,
                        ' j) is false, so the columns 8, 6, 9 are compared.
                        If 3 = (IIf(GedDup.boDaI(4, i), 1, 0) +
                            IIf(GedDup.boDaI(4, j), 1, 0) +
                            IIf(GedDup.boDaI(5, i), 1, 0) +
                            IIf(GedDup.boDaI(5, j), 1, 0)) Then
                            'alle drei Datumangaben vorhanden, gleiche Zahl Datumangaben
                            If GedDup.boDaI(4, i) AndAlso GedDup.boDaI(4, j) Then
                                boIng = True

                                boRet = CompDupDateBD(i, j, 4, 2, 5)
                            Else
                                boIng = True

                                boRet = CompDupDateBD(i, j, 8, 6, 9)
                            End If
                        End If
                    End If
                End If
            Case 1  'Geburtsdatum bevorzugt
                If GedDup.boDaI(4, i) AndAlso         'Datum vorhanden
                        GedDup.boDaI(4, j) Then

                    boIng = True

                    boRet = CompDupDateBD(i, j, 4, 2, 5)
                End If

                ' The second date is tried only when the first was missing on a side or did not
                ' match.
                If Not boRet AndAlso         'Datum vorhanden
                        GedDup.boDaI(5, i) AndAlso
                        GedDup.boDaI(5, j) Then

                    boIng = True

                    boRet = CompDupDateBD(i, j, 8, 6, 9)
                End If
            Case 2  'Geburtsdatum vergleichen
                If GedDup.boDaI(4, i) AndAlso         'Datum vorhanden
                        GedDup.boDaI(4, j) Then

                    boIng = True
                    boRet = CompDupDateBD(i, j, 4, 2, 5)
                End If
            Case 3  'Sterbedatum vergleichen
                If GedDup.boDaI(5, i) AndAlso         'Datum vorhanden
                        GedDup.boDaI(5, j) Then

                    boIng = True
                    boRet = CompDupDateBD(i, j, 8, 6, 9)
                End If
        End Select

        ' Without any comparison the result comes from the miss allowance, so a pair can pass
        ' without dates when iMisMax allows it.
        If Not boIng Then
            iMis += 1
            boRet = (iMis <= GedDup.iMisMax)
        End If

        CompDupDate = boRet
    End Function

    ''' <summary>
    ''' Tests whether record i's column idx2 lies between record j's columns idx1 and idx3,
    ''' comparing as strings; with zero-padded year.month.day text, string order is date order.
    ''' </summary>
    Private Function CompDupDateBD(i As Integer, j As Integer, idx1 As Integer, idx2 As Integer, idx3 As Integer) As Boolean
        Dim boOK As Boolean
        Dim iL1, iL2 As Integer

        iL1 = GedDup.sDaI(idx1, i).Length
        iL2 = GedDup.sDaI(idx1, j).Length

        ' Two 10-character values are full year.month.day dates and are compared whole.
        If iL1 = 10 AndAlso iL2 = 10 Then
            'Datum vollständig mit Tag
            boOK = ((GedDup.sDaI(idx2, i) >= GedDup.sDaI(idx1, j)) AndAlso
                    (GedDup.sDaI(idx2, i) <= GedDup.sDaI(idx3, j)))
        Else                      'nicht alles vorhanden 
            'minimale Länge ermitteln
            Dim iLp As Integer = Math.Min(iL1, iL2)
            ' Otherwise only the first iLp characters count; e.g. lengths 10 and 7 compare
            ' "yyyy.mm" parts, so a date with a known day lies within a month-only range.
            boOK = ((GedDup.sDaI(idx2, i).Substring(0, iLp) >= GedDup.sDaI(idx1, j).Substring(0, iLp)) AndAlso
                    (GedDup.sDaI(idx2, i).Substring(0, iLp) <= GedDup.sDaI(idx3, j).Substring(0, iLp)))
        End If

        CompDupDateBD = boOK
    End Function
    ''' <summary>
    ''' Surname test. When both records have a surname and multi-name matching applies, one shared
    ''' word is enough; otherwise the codes must be equal. A surname missing on either side counts
    ''' as a miss.
    ''' </summary>
    Private Function CompDupNname(i As Integer, j As Integer) As Boolean
        Dim boOK As Boolean

        boOK = True
        If GedDup.boDaI(1, i) AndAlso GedDup.boDaI(1, j) Then
            ' Multi matching is used only when one of the records has more than one surname, as
            ' counted in iDaI row 1.
            If My.Forms.GedDup.chkMul1Nnam.Checked AndAlso (GedDup.iDaI(1, i) > 1 OrElse GedDup.iDaI(1, j) > 1) Then
                Dim s() As String

                ' Each word of i's column 13 is searched as a whole word in j's column, which
                ' SplitAndJoinNO pads with blanks at both ends; e.g. words "AB" and "CD" match "
                ' XY CD " through "* CD *".
                s = GedDup.sDaI(13, i).Trim.Split()
                For k As Integer = 0 To s.Length - 1
                    'ODER-Verknüpfung
                    boOK = GedDup.sDaI(13, j) Like "* " & s(k) & " *"
                    If boOK Then Exit For
                Next
            Else
                boOK = (GedDup.sDaI(13, i) = GedDup.sDaI(13, j))
            End If
        Else
            iMis += 1
            boOK = (iMis <= GedDup.iMisMax)
        End If

        Return boOK
    End Function

    ''' <summary>
    ''' Place test in two tiers: column 14 first, then column 15 only if the first tier was missing
    ''' or did not match. A miss is counted only when neither tier could be compared.
    ''' </summary>
    Private Function CompDupOname(i As Integer, j As Integer) As Boolean
        Dim boRet, boIng As Boolean

        boRet = False    'NOTRIM-Methode
        boIng = False

        If GedDup.boDaI(2, i) AndAlso GedDup.boDaI(2, j) Then
            boIng = True
            'Ort im OrtsName
            boRet = CompDupOnamBD(i, j, 14, 2)
        End If

        If Not boRet AndAlso GedDup.boDaI(3, i) AndAlso GedDup.boDaI(3, j) Then
            boIng = True
            'Ortscode
            boRet = CompDupOnamBD(i, j, 15, 3)
        End If

        If Not boIng Then
            iMis += 1
            boRet = (iMis <= GedDup.iMisMax)
        End If

        Return boRet
    End Function

    ''' <summary>
    ''' Same rule as the surname test: with multi-place matching and more than one place on either
    ''' side, any whole word of i in j's padded column matches; otherwise the columns must be equal.
    ''' </summary>
    Private Function CompDupOnamBD(i As Integer, j As Integer, idx As Integer, idxN As Integer) As Boolean
        Dim boRet As Boolean

        If My.Forms.GedDup.chkMul1Onam.Checked AndAlso (GedDup.iDaI(idxN, i) > 1 OrElse GedDup.iDaI(idxN, j) > 1) Then
            Dim s() As String

            s = GedDup.sDaI(idx, i).Trim.Split()
            For k As Integer = 0 To s.Length - 1
                'ODER-Verknüpfung
                boRet = GedDup.sDaI(idx, j) Like "* " & s(k) & " *"
                If boRet Then Exit For
            Next
        Else
            boRet = (GedDup.sDaI(idx, i) = GedDup.sDaI(idx, j))
        End If

        Return boRet
    End Function

    ''' <summary>
    ''' First-name test in column 12, with the rule chosen by bDupVnTyp. A first name missing on
    ''' either side counts as a miss, while a failed comparison returns False without a miss.
    ''' </summary>
    Private Function CompDupVname(i As Integer, j As Integer) As Boolean
        Dim boRet As Boolean
        Dim iVgl1Max As Integer = 0
        Dim iVglV As Integer = 0

        boRet = False   'Zeichen-genau identisch
        If GedDup.boDaI(0, i) AndAlso GedDup.boDaI(0, j) Then
            Select Case GedDup.bDupVnTyp
                Case 0  'GedDup.boDaI(0) wird nur eingelesen, wenn nicht gesplittet
                    boRet = (GedDup.sDaI(12, i) = GedDup.sDaI(12, j))
                Case 1
                    'gleiche Anzahl Vornamen und jeder im anderen enthalten
                    If GedDup.iDaI(0, i) = GedDup.iDaI(0, j) Then
                        Dim s() As String
                        Dim k As Integer

                        s = GedDup.sDaI(12, i).Trim.Split()
                        For k = 0 To s.Length - 1
                            boRet = GedDup.sDaI(12, j) Like "* " & s(k) & " *"
                            If Not boRet Then Exit For
                        Next
                    End If
                Case 2
                    'Bei Differenz 1 (Anz Vornamen) von j alle von i müssen in j enthalten sein.
                    'Bei GleicherAnz: von diesen sioviele wie nötig ist in j enhalten
                    If Math.Abs(GedDup.iDaI(0, i) - GedDup.iDaI(0, j)) <= 1 Then
                        ' Rule 2 allows counts to differ by one; the side with fewer names must
                        ' have all its words in the other.
                        Dim s() As String

                        s = GedDup.sDaI(12, i).Trim.Split()
                        Select Case GedDup.iDaI(0, i) - GedDup.iDaI(0, j)
                            Case -1
                                For k As Integer = 0 To s.Length - 1
                                    boRet = GedDup.sDaI(12, j) Like "* " & s(k) & " *"
                                    If Not boRet Then Exit For
                                Next
                            Case 0
                                ' Equal counts n need max(1, n-1) words of i in j; e.g. n = 3
                                ' needs 2, n = 1 needs 1.
                                iVgl1Max = Math.Max(1, GedDup.iDaI(0, i) - 1)
                                For k As Integer = 0 To s.Length - 1
                                    If GedDup.sDaI(12, j) Like "* " & s(k) & " *" Then
                                        iVglV += 1
                                    End If
                                Next
                                boRet = (iVgl1Max <= iVglV)
                            Case 1
                                s = GedDup.sDaI(12, j).Trim.Split()
                                For k As Integer = 0 To s.Length - 1
                                    boRet = GedDup.sDaI(12, i) Like "* " & s(k) & " *"
                                    If Not boRet Then Exit For
                                Next
                        End Select
                    End If
                Case 3
                    'Bei Differenz 1 (Anz Vornamen) von j alle von i müssen in j enthalten sein.
                    'Bei GleicherAnz: von diesen sioviele wie nötig ist in j enhalten
                    If Math.Abs(GedDup.iDaI(0, i) - GedDup.iDaI(0, j)) <= 1 Then
                        ' Rule 3 is like rule 2, except that a single first name never matches a
                        ' record with two.
                        Dim s() As String
                        Dim k As Integer

                        s = GedDup.sDaI(12, i).Trim.Split()
                        Select Case GedDup.iDaI(0, i) - GedDup.iDaI(0, j)
                            Case -1
                                If GedDup.iDaI(0, i) > 1 Then
                                    For k = 0 To s.Length - 1
                                        boRet = GedDup.sDaI(12, j) Like "* " & s(k) & " *"
                                        If Not boRet Then Exit For
                                    Next
                                End If
                            Case 0
                                ' Equal counts n need n-1 words when n is above 2, else all n;
                                ' e.g. n = 2 needs both, n = 3 needs 2.
                                iVgl1Max = IIf(GedDup.iDaI(0, i) > 2, GedDup.iDaI(0, i) - 1, GedDup.iDaI(0, i))
                                For k = 0 To s.Length - 1
                                    If GedDup.sDaI(12, j) Like "* " & s(k) & " *" Then
                                        iVglV += 1
                                    End If
                                Next
                                boRet = (iVgl1Max <= iVglV)
                            Case 1
                                If GedDup.iDaI(0, j) > 1 Then
                                    s = GedDup.sDaI(12, j).Trim.Split()
                                    For k = 0 To s.Length - 1
                                        boRet = GedDup.sDaI(12, i) Like "* " & s(k) & " *"
                                        If Not boRet Then Exit For
                                    Next
                                End If
                        End Select
                    End If
            End Select
        Else
            iMis += 1
            boRet = (iMis <= GedDup.iMisMax)
        End If

        Return boRet
    End Function

    Private Function CompDupUid(i As Integer, j As Integer) As Boolean
        Dim boOK As Boolean

        ' Only when both records have a UID (row 8) is column 16 compared; otherwise it counts as
        ' a miss.
        If GedDup.boDaI(8, i) AndAlso GedDup.boDaI(8, j) Then  ' Uid vorhanden
            ' UID-Vergleich
            boOK = GedDup.sDaI(16, i) = GedDup.sDaI(16, j)
        Else
            iMis += 1
            boOK = (iMis <= GedDup.iMisMax)
        End If

        CompDupUid = boOK
    End Function

    ''' <summary>
    ''' Rejects a pair when one record's column 19 shares an entry with the other's column 20,
    ''' checked in both directions; by the GEDCOM meaning of FAMC and FAMS such records are parent
    ''' and child, not one person. Without data in either direction the pair passes and no miss is
    ''' counted.
    ''' </summary>
    Private Function CompParentChild(i As Integer, j As Integer) As Boolean
        Dim boVgl As Boolean = False
        Dim b As Boolean = True

        'Vergleiche FAMC mit FAMS
        If GedDup.sDaI(19, i) <> "" AndAlso GedDup.sDaI(20, j) <> "" Then
            b = CompFamcFams(GedDup.sDaI(19, i), GedDup.sDaI(20, j))
            boVgl = True
        End If

        ' The second direction runs only if the first one did not already reject the pair.
        If b AndAlso GedDup.sDaI(20, i) <> "" AndAlso GedDup.sDaI(19, j) <> "" Then
            b = CompFamcFams(GedDup.sDaI(20, i), GedDup.sDaI(19, j))
            boVgl = True
        End If

        If boVgl Then
            CompParentChild = b
        Else
            CompParentChild = True
        End If
    End Function

    ''' <summary>
    ''' Returns False as soon as any entry of the first list also appears in the second.
    ''' </summary>
    Private Function CompFamcFams(sFamC As String, sFamS As String) As Boolean
        Dim b As Boolean = True
        Dim i, j As Integer
        ' Semicolons at the ends are trimmed before splitting so no empty edge entries arise; e.g.
        ' ";F1;F2;" gives F1 and F2.
        Dim arrC() As String = sFamC.Trim(";").Split(";")
        Dim arrS() As String = sFamS.Trim(";").Split(";")

        For i = 0 To arrC.Length - 1
            For j = 0 To arrS.Length - 1
                ' Exit For leaves only the inner loop, but once b is False it never becomes True
                ' again.
                If arrC(i) = arrS(j) Then
                    b = False
                    Exit For
                End If
            Next
        Next

        CompFamcFams = b
    End Function

    ''' <summary>
    ''' Appends the second record set's rows after the first set's rows; m is the new last record
    ''' index.
    ''' </summary>
    Private Sub Combine2Ged()
        Dim i, j, k, m As Integer

        m = GedDup.iRecId + GedDup.iRecId2 - 1

        ' ReDim Preserve may only change the last dimension, which is the record index, so the
        ' column count stays the same.
        ReDim Preserve GedDup.sDaI(GedDup.bsDaI, m)
        ReDim Preserve GedDup.iDaI(GedDup.biDaI, m)
        ReDim Preserve GedDup.boDaI(GedDup.bboDaI, m)

        For i = 0 To GedDup.iRecId2 - 1
            k = GedDup.iRecId + i
            For j = 0 To GedDup.bsDaI
                GedDup.sDaI(j, k) = GedDup.sDaI2(j, i)
            Next
            For j = 0 To GedDup.biDaI
                GedDup.iDaI(j, k) = GedDup.iDaI2(j, i)
            Next
        Next
        ' After the copy iRecId counts the records of both sets.
        GedDup.iRecId += GedDup.iRecId2
    End Sub
#End Region

#Region "Sonstiges"
    ''' <summary>
    ''' Shifts a year.month.day date by dif days, forward when add is True, at the precision the
    ''' date has: an unknown month uses whole years of 365 days, an unknown day uses 30-day months,
    ''' otherwise days with 30-day months. The result keeps only the known parts. Non-numeric parts
    ''' make CInt throw, and the input is then returned unchanged.
    ''' </summary>
    Private Function DateCalcDay(ByRef s As String, dif As Integer, add As Boolean) As String
        Dim a() As String
        Dim ss() As Integer
        Dim i, m, k As Integer

        ' An all-zero date has nothing to shift.
        If s = "0000.00.00" Then
            Return s
        End If

        a = s.Split(".")
        m = a.Length

        ReDim ss(m - 1)

        Try
            'auf Zahlen prüfen
            For i = 0 To m - 1
                ss(i) = CInt(a(i))
            Next

            Dim sc As String
            ' Example: "1850.00.00" with dif 400 and add gives "1851"; with dif below 365 the year
            ' part "1850" is returned unchanged.
            If ss(1) = 0 Then
                'mit Jahren rechnen
                If dif >= 365 Then
                    If add Then
                        k = dif
                        Do While k >= 365
                            ss(0) += 1
                            k -= 365
                        Loop
                    Else
                        k = dif
                        Do While k >= 365
                            ss(0) -= 1
                            k -= 365
                        Loop
                    End If
                    sc = ss(0).ToString("0000")
                Else
                    sc = s.Remove(4)
                End If
            ElseIf ss(2) = 0 Then
                'mit Monaten rechnen
                If dif >= 30 Then
                    ' Example: "1850.11.00" plus 60 days: month 13 becomes 1851 month 1, giving
                    ' "1851.01".
                    If add Then
                        k = dif
                        Do While k >= 30
                            ss(1) += 1
                            k -= 30
                        Loop
                        Do While ss(1) > 12
                            ss(0) += 1
                            ss(1) -= 12
                        Loop
                    Else
                        k = dif
                        Do While k >= 30
                            ss(1) -= 1
                            k -= 30
                        Loop
                        Do While ss(1) < 1
                            ss(0) -= 1
                            ss(1) += 12
                        Loop
                    End If
                    sc = ss(0).ToString("0000") & "." & ss(1).ToString("00")
                Else
                    sc = s.Remove(7)
                End If
            Else
                'mit Tagen rechnen
                If add Then
                    ' Example: "1850.12.25" plus 10: day 35 becomes month 13 day 5, then 1851
                    ' month 1, giving "1851.01.05".
                    ss(2) += dif
                    Do While ss(2) > 30
                        ss(1) += 1
                        ss(2) -= 30
                    Loop
                    Do While ss(1) > 12
                        ss(0) += 1
                        ss(1) -= 12
                    Loop
                Else
                    ss(2) -= dif
                    Do While ss(2) < 1
                        ss(1) -= 1
                        ss(2) += 30
                    Loop
                    Do While ss(1) < 1
                        ss(0) -= 1
                        ss(1) += 12
                    Loop
                End If

                For i = 0 To m - 1
                    a(i) = ss(i).ToString(IIf(i = 0, "0000", "00"))
                Next
                sc = String.Join(".", a)
            End If
            Return sc
        Catch ex As Exception
            Return s
        End Try

    End Function

    ''' <summary>
    ''' Replaces incomplete dates in columns 2 and 6 by "0000.00.00", depending on cmbDupDateComp:
    ''' index 0 for any date ending in "00" (unknown day or month), index 1 only for "00.00" (year
    ''' only); other indexes leave the dates as they are. E.g. "1850.03.00" is cleared by index 0
    ''' but kept by index 1.
    ''' </summary>
    Private Sub PrepDateComp(idx As Integer)
        'Generic Dates at aend/beginn
        Select Case My.Forms.GedDup.cmbDupDateComp.SelectedIndex
            Case 0
                If GedDup.sDaI(2, idx).EndsWith("00") OrElse
                    GedDup.sDaI(2, idx).EndsWith("00.00") Then

                    GedDup.sDaI(2, idx) = "0000.00.00"
                End If
                If GedDup.sDaI(6, idx).EndsWith("00") OrElse
                    GedDup.sDaI(6, idx).EndsWith("00.00") Then

                    GedDup.sDaI(6, idx) = "0000.00.00"
                End If
            Case 1
                If GedDup.sDaI(2, idx).EndsWith("00.00") Then
                    GedDup.sDaI(2, idx) = "0000.00.00"
                End If
                If GedDup.sDaI(6, idx).EndsWith("00.00") Then
                    GedDup.sDaI(6, idx) = "0000.00.00"
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Removes every word found in GedDup.aDupSkip, which must be sorted for BinarySearch and
    ''' matches exact text only, then collapses the blanks; e.g. "von der Heide" with "von" and
    ''' "der" listed gives "Heide".
    ''' </summary>
    Private Function CheckDupSkip(sTxt As String) As String
        Dim n() As String
        Dim i As Integer

        n = sTxt.Split()
        If n.Length > 0 Then
            For i = 0 To n.Length - 1
                If GedDup.aDupSkip.BinarySearch(n(i)) > -1 Then
                    n(i) = ""
                End If
            Next
            ' Join uses a blank as separator, so removed words leave double blanks that
            ' RemMultBlank collapses.
            sTxt = GedDup.Base.RemMultBlank(Join(n)).Trim
        End If
        Return sTxt
    End Function

    ''' <summary>
    ''' For the surname (N), first name (V) or place (O) word list: sorts it, removes repeated
    ''' entries, and builds the parallel code array from the umlaut-converted words. The list keeps
    ''' the original words so SplitAndJoinNO can look them up. Finally the progress maximum is reset
    ''' to the record count.
    ''' </summary>
    Private Sub ReduceAndCode(typ As Char)
        Dim s As String
        Dim i, ic As Integer

        Select Case typ
            Case "N"
                If arrNn.Count > 1 Then
                    My.Forms.GedDup.PrbInit(arrNn.Count, 0)
                    arrNn.Sort()

                    ' After sorting, repeats are adjacent; i does not advance after RemoveAt
                    ' because the next entry moves into position i, e.g. A A B becomes A B.
                    s = arrNn(0)
                    i = 1
                    ic = 0
                    Do While i < arrNn.Count
                        If i Mod iRecStep = 0 Then
                            My.Forms.GedDup.PrbStep(99, i)
                        End If

                        If s = arrNn(i) Then
                            arrNn.RemoveAt(i)
                            ic += 1
                            ' The progress maximum follows the shrinking list every 50 removals,
                            ' so step values stay in range.
                            If ic Mod iRecStep = 0 Then My.Forms.GedDup.prbMain.Maximum = arrNn.Count
                        Else
                            s = arrNn(i)
                            i += 1
                        End If
                    Loop
                End If

                ic = arrNn.Count
                My.Forms.GedDup.PrbInit(ic, 0)
                ' With an empty list this gives a zero-length code array.
                ReDim sNnCode(ic - 1)

                For i = 0 To ic - 1
                    If i Mod iRecStep = 0 Then
                        My.Forms.GedDup.PrbStep(99, i)
                    End If
                    sNnCode(i) = PhoneticCode(GedDup.Base.Umlaut2Text(arrNn(i)))
                Next
            Case "V"
                If arrVn.Count > 1 Then
                    My.Forms.GedDup.PrbInit(arrVn.Count, 0)
                    arrVn.Sort()

                    s = arrVn(0)
                    i = 1
                    ic = 0
                    Do While i < arrVn.Count
                        If i Mod iRecStep = 0 Then
                            My.Forms.GedDup.PrbStep(99, i)
                        End If

                        If s = arrVn(i) Then
                            arrVn.RemoveAt(i)
                            ic += 1
                            If ic Mod iRecStep = 0 Then My.Forms.GedDup.prbMain.Maximum = arrVn.Count
                        Else
                            s = arrVn(i)
                            i += 1
                        End If
                    Loop
                End If

                ic = arrVn.Count
                My.Forms.GedDup.PrbInit(ic, 0)
                ReDim sVnCode(ic - 1)

                For i = 0 To ic - 1
                    If i Mod iRecStep = 0 Then
                        My.Forms.GedDup.PrbStep(99, i)
                    End If
                    sVnCode(i) = PhoneticCode(GedDup.Base.Umlaut2Text(arrVn(i)))
                Next
            Case "O"
                If arrOn.Count > 1 Then
                    My.Forms.GedDup.PrbInit(arrOn.Count, 0)
                    arrOn.Sort()

                    s = arrOn(0)
                    i = 1
                    ic = 0
                    Do While i < arrOn.Count
                        If i Mod iRecStep = 0 Then
                            My.Forms.GedDup.PrbStep(99, i)
                        End If

                        If s = arrOn(i) Then
                            arrOn.RemoveAt(i)
                            ic += 1
                            If ic Mod iRecStep = 0 Then My.Forms.GedDup.prbMain.Maximum = arrOn.Count
                        Else
                            s = arrOn(i)
                            i += 1
                        End If
                    Loop
                End If

                ic = arrOn.Count
                My.Forms.GedDup.PrbInit(ic, 0)
                ReDim sOnCode(ic - 1)

                For i = 0 To ic - 1
                    If i Mod iRecStep = 0 Then
                        My.Forms.GedDup.PrbStep(99, i)
                    End If
                    sOnCode(i) = PhoneticCode(GedDup.Base.Umlaut2Text(arrOn(i)))
                Next
        End Select
        My.Forms.GedDup.prbMain.Maximum = GedDup.iRecId
    End Sub

    Private Sub SplitAndJoinNO(boMul As Boolean, typ As Char, idx2 As Integer, idx3 As Integer, i As Integer)
        Dim boOn As Boolean = (typ = "O")
        Dim s(), s2() As String
        Dim j, k As Integer

        ' Multi mode: the column is split at "¤" into separate names; the words of one name are
        ' replaced by codes and concatenated, names are joined by blanks and padded with one blank
        ' at each end, which the "* x *" patterns need to match the first and last name. Example:
        ' "Anna Maria¤Eva" gives " c1c2 c3 " and a count of 2. Type "O" uses the place tables, any
        ' other type the surname tables; every word must be in the sorted list, since the
        ' BinarySearch result is used directly as an index.
        If boMul Then 'multiple names
            If boOn Then
                s = GedDup.sDaI(idx2, i).Split("¤"c)
            Else
                s = GedDup.sDaI(idx2, i).Split("¤"c)
            End If
            If s.Length > 0 Then
                For j = 0 To s.Length - 1
                    If s(j) <> "" Then
                        s2 = s(j).Split()
                        If s2.Length > 0 Then
                            For k = 0 To s2.Length - 1
                                If boOn Then
                                    If s2(k) <> "" Then 'uncode by sorted name array
                                        s2(k) = sOnCode(arrOn.BinarySearch(s2(k)))
                                    End If
                                Else
                                    If s2(k) <> "" Then 'uncode by sorted name array
                                        s2(k) = sNnCode(arrNn.BinarySearch(s2(k)))
                                    End If
                                End If
                            Next
                            s(j) = String.Join("", s2)
                        End If
                    End If
                Next

                GedDup.sDaI(idx2, i) = " " & String.Join(" ", s) & " "
            End If

            ' Row idx3 stores the number of names, which the multi-matching tests compare with 1.
            GedDup.iDaI(idx3, i) = s.Length
        Else
            ' Single mode: all words of all names are coded and concatenated into one string,
            ' counted as one name.
            If boOn Then
                s = GedDup.Base.RemMultBlank(GedDup.sDaI(idx2, i).Replace("¤", " ")).Split()
            Else
                s = GedDup.Base.RemMultBlank(GedDup.sDaI(idx2, i).Replace("¤", " ")).Split()
            End If

            If s.Length > 0 Then
                For j = 0 To s.Length - 1
                    If boOn Then
                        If s(j) <> "" Then 'uncode by sorted name array
                            s(j) = sOnCode(arrOn.BinarySearch(s(j)))
                        End If
                    Else
                        If s(j) <> "" Then 'uncode by sorted name array
                            s(j) = sNnCode(arrNn.BinarySearch(s(j)))
                        End If
                    End If
                Next

                GedDup.sDaI(idx2, i) = String.Join("", s)
            End If

            GedDup.iDaI(idx3, i) = 1
        End If
    End Sub

    ''' <summary>
    ''' Writes one text-log line made of sKz, s1 and s2, with " =&gt; " between parts only when s2
    ''' is not empty. kLogG counts every call, even calls that write nothing.
    ''' </summary>
    Private Sub WriteLogC(sKz As String, s1 As String, s2 As String)
        Dim sGt As String = IIf(s2 = "", "", " => ")        'Zeichen Gleich
        GedDup.kLogG += 1
        s1 = IIf(s1.Length = 0, "", sGt & s1) & sGt

        If GedDup.boLic Then
            My.Forms.GedDup.WriteOut(sKz & s1 & s2)
        Else
            ' When boLic is False, output continues while the counter is below iNoLic, message
            ' lMb(45) is written once when it reaches iNoLic, and nothing follows after that.
            If GedDup.kLogG < GedDup.iNoLic Then
                My.Forms.GedDup.WriteOut(sKz & s1 & s2)
            ElseIf GedDup.kLogG = GedDup.iNoLic Then
                My.Forms.GedDup.WriteOut(GedDup.lMb(45))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same cut-off as WriteLogC for the HTML log, reading kLogG without changing it; called before
    ''' WriteLogC for each pair, it sees the count from the previous line.
    ''' </summary>
    Private Sub WriteLogH(sKz As String, s1 As String)
        If GedDup.boLic Then
            GedDup.oLogFileH.WriteLine(sKz & s1)
        Else
            If GedDup.kLogG < GedDup.iNoLic Then
                GedDup.oLogFileH.WriteLine(sKz & s1)
            ElseIf GedDup.kLogG = GedDup.iNoLic Then
                GedDup.oLogFileH.WriteLine(GedDup.lMb(45))
            End If
        End If
    End Sub

    Public Function RemMultChars(sTxt As String, cTxt As Char) As String
        Dim s As String
        s = cTxt & cTxt

        ' Repeats the replacement because a single Replace pass does not overlap: "aaaa" becomes
        ' "aa" after one pass and "a" after the second.
        Do While sTxt.IndexOf(s) > -1
            sTxt = sTxt.Replace(s, cTxt)
        Loop

        Return sTxt
    End Function

    ''' <summary>
    ''' Removes every "[...]" part together with the character before "["; e.g. "Hans [Jr] Meier"
    ''' gives "Hans Meier". An unclosed "[" cuts off the rest of the text.
    ''' </summary>
    Private Function RemoveName(sTxt As String) As String           'Namenszusatz entfernen
        Dim i As Integer = sTxt.IndexOf("[")
        Dim s As String

        Do While i >= 0
            ' Math.Max keeps the index at zero when "[" is the first character, so nothing before
            ' it is removed.
            s = sTxt.Remove(Math.Max(i - 1, 0))
            sTxt = sTxt.Substring(i + 1)
            i = sTxt.IndexOf("]")
            If i >= 0 Then
                sTxt = s & sTxt.Substring(i + 1)
            Else
                sTxt = s
            End If
            i = sTxt.IndexOf("[")
        Loop

        Return sTxt
    End Function
#End Region

#Region "Phonetik:Soundex, Kölner Verfahren"
    ''' <summary>
    ''' cmbFormComp selects the coding: 1 Soundex with six characters, 2 the text unchanged, any
    ''' other index the Kölner Phonetik.
    ''' </summary>
    Private Function PhoneticCode(ByVal s As String)
        Select Case My.Forms.GedDup.cmbFormComp.SelectedIndex
            Case 1  'soundex
                Return SoundEx(s, 0, 6)
            Case 2  'text
                Return s
            Case Else   'kölner Phonetik
                Return Koelner_Phonetic(s)
        End Select
    End Function

    ''' <summary>
    ''' Kölner Phonetik: each letter is coded by looking at it together with its neighbours, then
    ''' "-" marks are dropped, zeros are dropped except at the start, and repeated digits are
    ''' collapsed. Example "Müller": "#muller#" gives 6, 0, 5, 5, 0, 7 = "605507", without zeros
    ''' "6557", collapsed "657".
    ''' </summary>
    Private Function Koelner_Phonetic(sEin As String) As String
        Dim s0, s3, s1, s As String
        Dim c As Char
        Dim i As Integer
        s0 = ""
        Koelner_Phonetic = ""
        sEin = sEin.ToLower
        ' "ph" must become "f" before coding, and umlauts are folded into plain vowels so they
        ' pass the a-z filter below.
        sEin = sEin.Replace("ph", "f").Replace("ä", "a").Replace("ö", "o").Replace("ü", "u").Replace("ß", "ss")
        For i = 1 To sEin.Length
            s = sEin.Substring(i - 1, 1)
            ' Every character outside a-z becomes a blank and is removed in the next step.
            If Not (s Like "[a-z]") Then
                sEin = sEin.Replace(s, " ")
            End If
        Next
        ' The "#" sentinels give the first and last letter a neighbour, so each 3-character window
        ' has the current letter in the middle.
        sEin = "#" & sEin.Replace(" ", "") & "#"
        ' One window per real letter; the first one goes through the initial-letter rules.
        For i = 1 To sEin.Length - 2   'Länge und Anfangs/Endzeichen beachten
            s1 = sEin.Substring(i - 1, 3)
            If i = 1 Then   'erster Durchlauf
                s3 = Conv_Ersten(s1)
            Else
                s3 = Conv_Rest(s1)
            End If
            s0 &= s3
        Next
        ' "-" is the mark for h, which has no code.
        s0 = s0.Replace("-", "")    'entferne trennzeichen
        If s0.Length >= 1 Then
            ' A leading 0 (word starting with a vowel) is kept; all other zeros are removed.
            If s0(0) = "0" Then 'prüfe ob erstes zeichen '0ist
                s0 = "0" & s0.Replace("0", "") 'falls ja, dopplungen entfernen
            Else
                s0 = s0.Replace("0", "")
            End If
            'Doppelte Zeichen entfernen
            Koelner_Phonetic = s0.Substring(0, 1)
            ' Runs of equal digits after the first character are collapsed to one.
            c = "#"
            For i = 1 To s0.Length - 1
                If s0(i) <> c Then
                    c = s0(i)
                    Koelner_Phonetic &= c
                End If
            Next
        End If
    End Function

    Private Function Conv_Ersten(sOrig As String) As String
        'Auswertung für den Anfangswert zur Konvertierung in den Kölner-Phone-Wert
        Dim s As String

        'Zuerst die Vokale abarbeiten
        s = sOrig.Substring(1, 1)
        ' The middle character of the window is the initial letter; vowels, j and y code as "0".
        Select Case s
            Case "a", "e", "i", "j", "y", "o", "u"
                Conv_Ersten = "0"
                Exit Function
        End Select

        'Abfrage, ob Sonderregelung nachfolgt Case 1 ca-cx
        s = sOrig.Substring(1, 2)
        ' An initial c before a, h, k, l, o, q, r, u or x codes as "4", e.g. "Christ" starts with
        ' 4.
        Select Case s
            Case "ca", "ch", "ck", "cl", "co", "cq", "cr", "cu", "cx"
                Conv_Ersten = "4"
                Exit Function
        End Select

        'Zuletzt den Rest abarbeiten (Anfangswert)
        If sOrig.Substring(1, 1) = "c" Then
            ' Any other initial c codes as 8.
            Conv_Ersten = 8 ' die Sonderbedingung oben ist schon eliminiert
        Else
            Conv_Ersten = Conv_Rest(sOrig)
        End If
    End Function

    Private Function Conv_Rest(sOrig As String) As String
        'Auswertung für den Anfangswert zur Konvertierung in den Kölner-Phone-Wert
        Dim s As String

        'zuerst abfragen, ob Sonderregelung vorhanden ist
        'Case 3
        s = sOrig.Substring(1, 2)
        ' Rules are tested in order and the first match wins: d or t before s, c or z codes as 8,
        ' e.g. "tz".
        Select Case s
            Case "ds", "dc", "dz", "ts", "tc", "tz"
                Conv_Rest = "8"
                Exit Function
        End Select

        'Case 2
        s = sOrig.Substring(1, 1)
        Select Case s
            Case "d", "t"
                Conv_Rest = "2"
                Exit Function
        End Select

        'Case 3
        s = sOrig.Substring(0, 2)
        ' The first two window characters are the previous and current letter, so x after c, k or
        ' q codes as 8.
        Select Case s
            Case "cx", "kx", "qx"
                Conv_Rest = "8"
                Exit Function
        End Select

        'Case 3
        s = sOrig.Substring(1, 1)
        ' Any other x codes as "48", e.g. "Alex".
        If s = "x" Then
            Conv_Rest = "48"
            Exit Function
        End If

        'Case 4
        s = sOrig.Substring(0, 2)
        ' c or z after s codes as 8.
        Select Case s
            Case "sc", "sz"
                Conv_Rest = "8"
                Exit Function
        End Select

        'Zuletzt den Rest abarbeiten
        s = sOrig.Substring(1, 2)
        ' c before a, o, u, h, k, x or q codes as 4.
        Select Case s
            Case "ca", "co", "cu", "ch", "ck", "cx", "cq"
                Conv_Rest = "4"
                Exit Function
        End Select

        'neue und letzte Suchschleife , da alle Sonderbedingungen abgearbeitet sind
        'Case 5
        If (sOrig.Substring(1, 1) = "c") Then
            ' Every other c codes as 8, because its hard cases were handled just above.
            Conv_Rest = "8" 'die Sonderbedingung oben ist schon eliminiert
        Else
            'es geht weiter mit dem letzten Abschnitt
            'neue und letzte Suchschleife , da alle Sonderbedingungen abgearbeitet sind
            'Case 6  gleich Case 7
            s = sOrig.Substring(1, 1)
            ' Plain letter table for the remaining cases; characters outside it give "?".
            Select Case s
                Case "a", "e", "i", "j", "y", "o", "u"
                    Conv_Rest = "0"     'Case 6
                    Exit Function
                Case "h"
                    Conv_Rest = "-"     'Case 7
                    Exit Function
                Case "l"
                    Conv_Rest = "5"     'Case 7
                    Exit Function
                Case "r"
                    Conv_Rest = "7"     'Case 7
                    Exit Function
                Case "m", "n"
                    Conv_Rest = "6"     'Case 7
                    Exit Function
                Case "s", "z"
                    Conv_Rest = "8"     'Case 7
                    Exit Function
                Case "b", "p"
                    Conv_Rest = "1"     'Case 7
                    Exit Function
                Case "f", "w", "v"    'da das v als f gelesen wird
                    Conv_Rest = "3"     'Case 7
                    Exit Function
                Case "g", "k", "q"
                    Conv_Rest = "4"     'Case 7
                    Exit Function
                Case Else
                    Conv_Rest = "?"         'Case 8
            End Select
        End If
    End Function

#Region "Code Soundex"
    ''' <summary>
    ''' Soundex code of sOrig: the first letter is kept and followed by consonant digits, padded
    ''' with "0" or cut to the length (clamped to 4 to 10). Example "Robert" with length 6: R6 O; B1
    ''' E; R6 T3 gives "6;1;63", vowels dropped "6163", padded "616300", first digit replaced by the
    ''' letter "R16300". CensusOption 1 fixes the length at 4 and skips the extra letter rules.
    ''' </summary>
    Private Function SoundEx(sOrig As String, CensusOption As Integer, Optional LengthOption As Integer = 4) As String
        Dim strWork As String                   ' Arbeitskopie des Funktionsinhaltes
        Dim strChar As String                   ' Einzelner Buchstabe aus strWork
        Dim strCharNext As String               ' Nächster Buchstabe aus strWork
        Dim strCharFirst As String              ' Erster Buchstabe des Wortes
        Dim strTemp As String                   ' Arbeitskopie des Ergebnislauf
        Dim lngCounter As Integer               ' Laufvariable
        Dim intLength As Integer                ' Länge des Ergebnisstrings
        ' Vorbereitungen
        intLength = 0
        SoundEx = ""
        ' Parameterüberprüfung
        ' a) census = true, length = 4 fest vorgeben
        '      ansonsten gilt die Längenanweisung,
        '      Default ist 4, max. ist 10
        ' b) Verarbeitung der Namenskopfverbesserung 
        '    (siehe später deutsches Telefonbuch)
        If CensusOption > 0 Then LengthOption = 4
        ' A length of 0 or less keeps the minimum 4; e.g. 12 becomes 10.
        If LengthOption > 0 Then intLength = LengthOption
        If intLength > 10 Then intLength = 10
        If intLength < 4 Then intLength = 4
        ' String muss mindestens ein Zeichen lang sein
        If sOrig.Length >= 1 Then
            ' Arbeitskopie des Wortes übertragen
            strWork = sOrig.ToUpper
            ' Analyse
            For lngCounter = 1 To strWork.Length
                ' Non-letters become blanks; inner blanks stay until they are removed after the
                ' duplicate step.
                strChar = strWork.Substring(lngCounter - 1, 1)
                If Not (strChar Like "[A-Z]") Then strWork = strWork.Replace(strChar, " ")
            Next lngCounter
            strWork = strWork.Trim    'entferne leerzeichen
            If strWork.Length >= 1 Then     ' String muss mindestens ein Zeichen lang sein
                ' The extra letter rules apply only without the census option: leading PS and PF
                ' drop the P, and silent or alternative spellings are replaced with "_"
                ' placeholders.
                If CensusOption < 1 Then
                    ' Diverse Sonderprüfungen 
                    ' PS kann wie S ausgesprochen werden
                    strChar = Mid(strWork, 1, 1)
                    strCharNext = Mid(strWork, 2, 1)
                    If strChar = "P" And strCharNext = "S" Then
                        strWork = Replace(strWork, "PS", "S", 1, 1)
                    End If

                    ' PF kann wie F ausgesprochen werden
                    If strChar = "P" And strCharNext = "F" Then
                        strWork = Replace(strWork, "PF", "F", 1, 1)
                    End If

                    ' Prüfung auf Buchstabenkombinationen, 
                    ' die nicht ausgesprochen werden
                    strWork = strWork.Replace("DG", "_G").Replace("GH", "_H").Replace("KN", "_N").Replace("GN", "_N").Replace("MB", "M_")

                    ' F kann auch als PH geschrieben werden
                    strWork = strWork.Replace("PH", "F_").Replace("TCH", "_CH").Replace("MPS", "M_S").Replace("MPT", "M_T").Replace("MPZ", "M_Z")
                End If
                ' Placeholders are removed only now, so the patterns above could not join across
                ' an already changed spot.
                strWork = strWork.Replace("_", "") 'entferne platzhalter

                If strWork.Length >= 1 Then ' String muss mindestens ein Zeichen lang sein
                    ' Schreibkopf auf erstem Buchstaben setzen
                    strCharFirst = strWork.Substring(0, 1)

                    ' In Wörtern, die mit H oder W beginnen, wird bei einer
                    ' Codierung nachfolgende Buchstaben als gleich angesehen
                    If strCharFirst = "H" Or strCharFirst = "W" Then strWork = "-" & Mid(strWork, 2)

                    ' Only with the census option do H and W become "." separators, which are
                    ' removed again after coding.
                    If CensusOption = 1 Then ' Confusion Option
                        ' Für den Volkszählungscode (Census Soundex) wird H, W, und Y
                        ' als Separator aufgefasst
                        strWork = strWork.Replace("H", ".").Replace("W", ".")
                    End If

                    ' Die nachfolgenden Zeichen bekommen ihre Wertigkeit zugewiesen.
                    strWork = strWork.Replace("A", ";").Replace("E", ";").Replace("I", ";").Replace("O", ";").Replace("U", ";").Replace("Y", ";").Replace("H", ";").Replace("W", ";")
                    ' Vowels, Y, H and W became ";" above and act as separators, so equal digits
                    ' split by a vowel stay separate, while equal neighbours are merged below.
                    strWork = strWork.Replace("B", "1").Replace("P", "1").Replace("F", "1").Replace("V", "1")
                    strWork = strWork.Replace("C", "2").Replace("S", "2").Replace("G", "2").Replace("J", "2").Replace("K", "2").Replace("Q", "2").Replace("X", "2").Replace("Z", "2")
                    strWork = strWork.Replace("D", "3").Replace("T", "3")
                    strWork = strWork.Replace("L", "4")
                    strWork = strWork.Replace("M", "5").Replace("N", "5")
                    strWork = strWork.Replace("R", "6")

                    If CensusOption = 1 Then
                        ' In Census Soundex sind Doppeldeutigkeiten mit 0 ersetzt
                        strWork = strWork.Replace(".", "")
                    End If

                    ' Prozedere zur Doppelbuchstabenaufhebung
                    ' Buchstaben nach Kopfbuchstabe können einfach überprüft werden
                    strTemp = ""
                    ' A character is kept only when the next one differs, so of each run of equal
                    ' codes the last one stays.
                    For lngCounter = 1 To strWork.Length
                        strChar = Mid(strWork, lngCounter, 1)
                        strCharNext = Mid(strWork, lngCounter + 1, 1)
                        If strChar <> strCharNext Then
                            strTemp &= strChar
                        End If
                    Next
                    strWork = strTemp

                    If sOrig.Length >= 1 Then
                        strWork = strWork.Replace(" ", "")
                        ' The first coded character stands for the first letter, which is later
                        ' replaced by strCharFirst through Mid(strWork, 2).
                        strChar = strWork.Substring(0, 1)
                        strWork = strWork.Replace(";", "")

                        ' A word starting with a vowel, H or W yields ";" or "-" first; keeping
                        ' that mark makes Mid drop it instead of the first real digit, e.g. "Anna"
                        ' gives ";5", then "A50000".
                        If strChar = ";" Then strWork = strChar & strWork
                        ' Padding comes before the first letter is restored, so the result has
                        ' exactly intLength characters after the cut.
                        strWork = strWork.PadRight(intLength, "0")
                        strWork = strCharFirst & Mid(strWork, 2)

                        ' Länge prüfen und passend gestalten
                        strWork = Mid(strWork, 1, intLength)
                        SoundEx = strWork
                    End If
                End If
            End If
        End If
    End Function
#End Region
#End Region
End Class
