' Writes the HTML rows of the book's per-person entries: siblings, partners and their further
' partnerships, the child selection, back-links to entries and the notes built from iBez.
' PrepAusPerson9 drives the output, walking every row of sSortP in order and writing to the total
' file and, with boEinDat, to one single file per entry. The routines share class state: iAnzK and
' sSortK carry a child or sibling list from the selecting routine to the writer, and boAll, boAllF
' and aRecAll are set just before the name writers run. Entry numbers are 1-based positions in
' sSortP, so links add 1 to a 0-based row and anchors use Index + 1.
Imports System.Math
Imports Ortsfamilienbuch.OFB

Partial Public Class AusOfb

    ''' <summary>
    ''' Child count of an entry flagged boNoPar; PrepAusPerson9 copies it into iAnzK after
    ''' SelectKinder_NoPar runs.
    ''' </summary>
    Dim iAnzKu As Integer
    ''' <summary>
    ''' True for the current entry when its person record's sDaI(26) starts with "I_OFB_", which
    ''' selects SelectKinder_NoPar over SelectKinder29; False when the entry has no person record.
    ''' </summary>
    Dim boNoPar As Boolean
    ''' <summary>
    ''' Rule row built in PrepAusPerson9: an empty cell and a 7-column cell in the print layout, two
    ''' plain cells on screen.
    ''' </summary>
    Dim sHr9 As String
    ''' <summary>
    ''' Row prefix in front of the print-layout templates sTrennG, sTd0, sLeerG and sHr.
    ''' </summary>
    Private ReadOnly sTr0Td8 As String
    ''' <summary>
    ''' Set by AusRefIdP4 for typ 1: True when the record appears in no entry, otherwise a copy of
    ''' boPart7.
    ''' </summary>
    Dim boPart7Aus As Boolean

    ''' <summary>
    ''' Writes the siblings of record RnrP in date order under a lOu(35) heading. With a known
    ''' iDaI(2) it takes children listed under that value in iD2RpV who also share iDaI(1); with
    ''' only iDaI(1) it takes children under it in iD2RpM who have no iDaI(2); with neither nothing
    ''' is written. RnrP itself is excluded, and the shared iAnzK and sSortK are overwritten.
    ''' </summary>
    Private Sub AusGeschwister4(ByVal RnrP As Integer)

        Dim Index As Integer, Rnr As Integer
        Dim iAnzN As Integer
        Dim iKinder() As Integer, iKind As Integer, ms As Integer, me_ As Integer, immE As Integer
        ' The buffer starts with 21 slots and grows by 20 whenever the count reaches iAnzN, so
        ' iKinder(iAnzK) is always in range.
        iAnzN = 20
        ReDim iKinder(iAnzN)

        me_ = iDaI(2, RnrP)
        ms = iDaI(1, RnrP)

        iAnzK = 0
        If me_ > 0 Then
            ' FindLowest gives the first row whose column 1 equals me_, or -1. The loop then walks
            ' forward, relying on rows with equal keys being adjacent, and stops at the first
            ' other key or at iRecId.
            immE = Base.FindLowest(iD2RpV, 0, iRecId - 1, me_, 1)
            If immE > -1 Then
                Do While me_ = iD2RpV(1, immE)
                    iKind = iD2RpV(0, immE)
                    ' Half-siblings through the other parent are left out: a child with the same
                    ' iDaI(2) but a different iDaI(1) is skipped.
                    If iKind <> RnrP AndAlso iDaI(1, iKind) = ms Then
                        If iAnzK = iAnzN Then
                            iAnzN = iAnzN + 20
                            ReDim Preserve iKinder(iAnzN)
                        End If
                        iKinder(iAnzK) = iKind
                        iAnzK = iAnzK + 1
                    End If
                    immE += 1
                    If immE >= iRecId Then Exit Do
                Loop
            End If

        ElseIf ms > 0 Then
            immE = Base.FindLowest(iD2RpM, 0, iRecId - 1, ms, 1)
            If immE > -1 Then
                Do While ms = iD2RpM(1, immE)
                    iKind = iD2RpM(0, immE)
                    ' Without iDaI(2), only children who likewise lack it count, so children of
                    ' the same iDaI(1) with a known iDaI(2) are not listed here.
                    If iKind <> RnrP AndAlso iDaI(2, iKind) = 0 Then
                        If iAnzK = iAnzN Then
                            iAnzN = iAnzN + 20
                            ReDim Preserve iKinder(iAnzN)
                        End If
                        iKinder(iAnzK) = iKind
                        iAnzK = iAnzK + 1
                    End If
                    immE += 1
                    If immE >= iRecId Then Exit Do
                Loop
            End If
        End If

        If iAnzK > 0 Then
            ReDim sSortK(2, iAnzK - 1)
            For iKind = 0 To iAnzK - 1
                Index = iKinder(iKind)
                sSortK(0, iKind) = Index
                ' The sort key is the date in sDaI(3), or sDaI(6) when that is the empty
                ' "0000.00.00". The year-first dotted form makes string order match date order.
                sSortK(1, iKind) = IIf(sDaI(3, Index) = "0000.00.00", sDaI(6, Index), sDaI(3, Index))
                ' With boSrtEnd, undated children get "9999.99.99" so they sort after all dated
                ' ones instead of before them.
                If boSrtEnd AndAlso sSortK(1, iKind) = "0000.00.00" Then sSortK(1, iKind) = "9999.99.99"
                sSortK(2, iKind) = iDaI(0, Index)
            Next iKind

            If iAnzK > 1 Then
                ' Sorts rows 0..iAnzK-1 on column 1; a single sibling needs no sort.
                Base.SortStringZbu(sSortK, 0, iAnzK - 1, 1)
            End If

            For iKind = 0 To iAnzK - 1
                Rnr = CInt(sSortK(0, iKind))
                ' The heading is written only with the first sibling, so an empty list writes no
                ' heading.
                If iKind = 0 Then OfbAus("<tr><td>&nbsp;</td><td colspan=3><span class=""gpn"">" & lOu(35) & ":</span></td></tr>")
                ' The label is "1-" plus the 1-based position, so the third sibling in date order
                ' becomes "1-3".
                OfbAus("<tr><td style=""text-align:center;"">1-" & iKind + 1 & "</td><td colspan=3>" & AusNameSex(Rnr, 0, bNamFrmOt3, False, boNamNl, True, False, True, boSouNam AndAlso boDf(0, 11), boAltNamInKlam))
                AusPerson4(Rnr)
            Next iKind
        End If

    End Sub
    '***** Ende Subroutine

    Private Sub AusPartner4()

        ' Writes the partner rows of the current entry from the iAnzF rows of sSortF: column 0 is
        ' the partnership record and column 3 the partner's person record. A row with -1 in either
        ' writes nothing. Each row is numbered by its position Index + 1, so a skipped row leaves
        ' a gap in the numbering.
        Dim iRnrP As Integer, iRecE As Integer, Index As Integer
        ' The heading comes with the first known partner, so a family without one writes no empty heading.
        Dim sHead As String = If(boLz3Cmt, sLeerG, "") & "<tr><td>&nbsp;</td><td colspan=3><span class=""gpn"">" & lOu(102) & "</span></td></tr>"

        For Index = 0 To iAnzF - 1
            iRnrP = sSortF(0, Index)
            FillRefVerzE(iRnrP)
            If iRnrP > -1 Then
                iRecE = sSortF(3, Index)
                If iRecE > -1 Then
                    If sHead.Length > 0 Then OfbAus(sHead) : sHead = ""
                    FillRefVerzP(iRecE, 1)   ' partners: odd type, row 1 of boDf in the lists
                    ' boAll is set here because this partner's name call uses it in its
                    ' source-name flag, and the same value goes to AusAddPersGrp24.
                    boAll = IsAllKomp4(iRecE)
                    OfbAus("<tr><td colspan=2>&nbsp;</td><td>" & Index + 1 & ")</td><td>" & AusNameSex(iRecE, 1, bNamFrm1Z, False, boNamNl, True, False, True, boSouNam AndAlso boDf(0, 11) AndAlso boAll, boAltNamInKlam))
                    AusAddPersGrp24(iRecE, 0, "", boAll, False, False)
                    AusPartnerschaftDaten(iRnrP, "<br>", 0)
                    If boElternPartn Then AusEltern4Partner(iRecE)
                    ' Gets the partner's record first and this partnership second, so this
                    ' partnership is skipped when the partner's others are listed.
                    If boPartPart Then AusWeiPartner4Partner(iRecE, iRnrP)
                    OfbAus("</td></tr>")
                    ' Media are selected only when the partner has boDaI(5) and media output is
                    ' on. The partnership's media, keyed by iDaI(0, iRnrP), go through
                    ' SelectMedienImbI, and the partner's through SelectMedienI.
                    If boDaI(5, iRecE) AndAlso boMedAus Then
                        If iRecMeImbI > 0 Then SelectMedienImbI(iDaI(0, iRnrP), 1)
                        If iRecMeI > 0 Then SelectMedienI(iDaI(0, iRecE), 1)
                    End If
                    ' Unlike in AusPerson4, AusMedien runs for every written partner, whether or
                    ' not anything was selected above.
                    AusMedien("O"c, False) ' after the closed partner row
                End If
            End If
        Next

    End Sub
    '***** Ende Subroutine

    Private Sub AusPerson4(ByVal j As Integer)
        ' Writes the details of a sibling row opened by AusGeschwister4 and closes it. Media
        ' follow only when boDaI(5, j) and boMedAus both hold; otherwise AusMedien is skipped.
        FillRefVerzP(j, 0)
        AusPersonDaten(j, 0)
        OfbAus("</td></tr>")
        If boDaI(5, j) AndAlso boMedAus Then
            If iRecMeImbI > 0 Then SelectMedienImbI(iDaI(0, j), 0)
            If iRecMeI > 0 Then SelectMedienI(iDaI(0, j), 0)
            AusMedien("O"c, False)
        End If
    End Sub

    ''' <summary>
    ''' Writes back-links from a record to the book entries that show it, via Ofb1AusB to the total
    ''' file and, with boEinDat, to the single file. typ 0 looks the record up by iDaI(2), falling
    ''' back to iDaI(1); typ 1 looks it up by iDaI(0), skips entries whose sSortP(3) equals sSkipRef
    ''' and puts sTz before each link. With bo1Link only the first match is taken.
    ''' </summary>
    Private Sub AusRefIdP4(ByVal iRnrP As Integer, ByVal typ As Integer, Optional ByVal sTz As String = "")

        Dim i As Integer, immE As Integer, iAnzERefs As Integer
        Dim iE_RefP() As Integer
        Dim Rnr As Integer
        Dim immS As Integer, iRec As Integer
        ' Searched as the book's entries sorted by person id (iAnzP rows), which BuildRefIdx builds
        ' as iSortP29_0; the shared iD2RsP is kept by person id for FindRefIdP.
        Dim iD2RsP(,) As Integer = iSortP29_0

        ' The buffer has 11 slots and grows by 10 when full.
        iAnzERefs = 10
        ReDim iE_RefP(iAnzERefs)

        Select Case typ

            Case 0  'j
                ' iDaI(1) is tried only when no row carries iDaI(2), so a record found under both
                ' gets links only from iDaI(2).
                immS = iDaI(2, iRnrP)
                iRec = Base.FindLowest(iD2RsP, 0, iAnzP - 1, immS, 1)
                If iRec < 0 Then
                    immS = iDaI(1, iRnrP)
                    iRec = Base.FindLowest(iD2RsP, 0, iAnzP - 1, immS, 1)
                End If
                If iRec > -1 Then
                    Do While immS = iD2RsP(1, iRec)
                        If i = iAnzERefs Then
                            iAnzERefs = iAnzERefs + 10
                            ReDim Preserve iE_RefP(iAnzERefs)
                        End If
                        iE_RefP(i) = iD2RsP(0, iRec)
                        i = i + 1
                        iRec += 1
                        ' i starts at 0 from the language default and counts the collected
                        ' entries. bo1Link stops after the first one, and iAnzP bounds the walk.
                        If (i = 1 AndAlso bo1Link) OrElse iRec >= iAnzP Then Exit Do
                    Loop
                End If

                If i > 1 Then
                    ' Sorting puts equal entry indexes side by side so the immE check below writes
                    ' each entry once. For example, found 7, 3, 7 becomes 3, 7, 7 and gives links
                    ' to entries 4 and 8.
                    Base.SortInt_1Dbu(iE_RefP, 0, i - 1)
                End If
                immE = 0
                ' The upper bound i - 1 is taken once from the collected count, before i is reused
                ' as the loop counter.
                For i = 0 To i - 1
                    ' Entries are numbered from 1, as iLfdNr = Index + 1 in PrepAusPerson9, so the
                    ' 0-based row gets 1 added and sSortP is read at Rnr - 1.
                    Rnr = iE_RefP(i) + 1
                    If Rnr <> immE Then
                        If boGesDat Then
                            ' With boRefDel the reference is written as plain text, matching
                            ' PrepAusPerson9, which then writes no "i" anchors.
                            If boRefDel Then
                                Ofb1AusB("G"c, " " & sSc(0, 16) & Base.InsDat(sNamLn(2), sSortP(3, Rnr - 1), "", "", "") & sSc(1, 16))
                            Else
                                Ofb1AusB("G"c, " <a href=""" & sFiNaI & Rnr & """>" & sSc(0, 16) & Base.InsDat(sNamLn(2), sSortP(3, Rnr - 1), "", "", "") & sSc(1, 16) & "</a> ")
                            End If
                        End If
                        If boEinDat Then
                            ' The single-file link targets the page name AddSd(Rnr) & sFiNaE & Rnr
                            ' & sFiEx, built like the name PrepAusPerson9 gives Kopfzeilen for
                            ' that entry.
                            oEinzFile.WriteLine(" <a href=""" & AddSd(Rnr) & sFiNaE & Rnr & sFiEx & """>" & sSc(0, 16) & Base.InsDat(sNamLn(2), sSortP(3, Rnr - 1), "", "", "") & sSc(1, 16) & "</a> ")
                        End If
                        immE = Rnr
                    End If
                Next
            Case 1
                iRec = Base.FindLowest(iD2RsP, 0, iAnzP - 1, iDaI(0, iRnrP), 1)
                If iRec > -1 Then
                    Do While iDaI(0, iRnrP) = iD2RsP(1, iRec)
                        If i = iAnzERefs Then
                            iAnzERefs = iAnzERefs + 10
                            ReDim Preserve iE_RefP(iAnzERefs)
                        End If
                        iE_RefP(i) = iD2RsP(0, iRec)
                        i = i + 1
                        iRec += 1
                        If (i = 1 AndAlso bo1Link) OrElse iRec >= iAnzP Then Exit Do
                    Loop
                End If
                If i = 0 Then
                    boPart7Aus = True
                Else
                    boPart7Aus = boPart7
                End If

                If i > 1 Then
                    Base.SortInt_1Dbu(iE_RefP, 0, i - 1)
                End If
                immE = 0
                For i = 0 To i - 1
                    Rnr = iE_RefP(i) + 1
                    If Rnr <> immE Then
                        ' An entry whose sSortP(3) equals sSkipRef gets no link, but immE still
                        ' moves on so its duplicates are skipped too.
                        If sSortP(3, Rnr - 1) <> sSkipRef Then
                            If boGesDat Then
                                If boRefDel Then
                                    Ofb1AusB("G"c, sTz & " " & sSc(0, 16) & sNamLn(0) & sSortP(3, Rnr - 1) & sNamLn(1) & sSc(1, 16) & " ")
                                Else
                                    Ofb1AusB("G"c, sTz & " <a href=""" & sFiNaI & Rnr & """>" & sSc(0, 16) & sNamLn(0) & sSortP(3, Rnr - 1) & sNamLn(1) & sSc(1, 16) & "</a> ")
                                End If
                            End If
                            If boEinDat Then
                                oEinzFile.WriteLine(sTz & " <a href=""" & AddSd(Rnr) & sFiNaE & Rnr & sFiEx & """>" & sSc(0, 16) & sNamLn(0) & sSortP(3, Rnr - 1) & sNamLn(1) & sSc(1, 16) & "</a> ")
                            End If
                        End If
                        immE = Rnr
                    End If
                Next

        End Select

    End Sub
    '***** Ende Subroutine

    Private Sub AusWeiPartner4Partner(ByVal iRnrP As Integer, ByVal iRnrE As Integer)
        ' Adds the person's other partnerships after a partner row. SelectPartner fills immP rows
        ' of iParams, with column 0 holding the partnership and column 3 the other partner. The
        ' first one gets the lOu(78) label; later ones are separated by "<br>" or " , " depending
        ' on boWeiPaNl.
        Dim immP As Integer, j As Integer, sTrenn As String
        Dim iParams(3, 0) As String
        SelectPartner(iRnrP, iParams, immP, False)
        ' Runs only when the person has more than one partner. The partner already shown above is
        ' skipped, and so is an unknown partner (as in the partner rows of an entry).
        If immP > 1 Then
            sTrenn = "<br><span class=""fn"">" & lOu(78) & "</span> "
            For j = 0 To immP - 1
                If iParams(0, j) <> iRnrE AndAlso iParams(3, j) <> "-1" Then
                    ' boAllF combines boAllKomp4F with the person's own flag, and aRecAll is
                    ' refilled with just the person and this partner before AusAddFamGrp4 runs.
                    boAllF = boAllKomp4F
                    aRecAll.Clear()
                    boAll = IsAllKomp4(iRnrP)
                    boAllF = boAllF AndAlso boAll
                    aRecAll.Add(iRnrP)
                    aRecAll.Add(iParams(3, j))
                    AusAddFamGrp4(CInt(iParams(0, j)), 3, "", sTrenn)
                    AusAddPersGrp24(CInt(iParams(3, j)), 5, lOu(108), IsAllKomp4(CInt(iParams(3, j))), False, boPartnPlac)
                    'Jetzt Außerdem ..., sonst alle Partner als Partner aufgeführt und verwirrend, wenn die als Kinder verknüpft sind
                    sTrenn = If(boWeiPaNl, "<br>", " , ")
                End If
            Next
        End If
    End Sub
    '***** Ende Subroutine

    Public Sub SelectKind4(ByVal RnrP As Integer)

        ' Selects the children of parent record RnrP into sSortK (record, sort date, iDaI(0)) with
        ' the count in iAnzK, and writes nothing. A record with sDaI(19) = "M" is looked up in
        ' iD2RpV, any other in iD2RpM, both by its iDaI(0). Unlike AusGeschwister4, no child is
        ' filtered out.
        Dim i As Integer, iAnzN As Integer
        Dim iKinder() As Integer, Index As Integer, iKind2 As Integer
        iAnzN = 20
        ReDim iKinder(iAnzN)

        iAnzK = 0
        Dim iEltern As Integer
        iEltern = iDaI(0, RnrP)

        If sDaI(19, RnrP) = "M" Then
            Index = Base.FindLowest(iD2RpV, 0, iRecId - 1, iEltern, 1)
            If Index > -1 Then
                Do While iEltern = iD2RpV(1, Index)
                    If iAnzK = iAnzN Then
                        iAnzN = iAnzN + 20
                        ReDim Preserve iKinder(iAnzN)
                    End If
                    iKinder(iAnzK) = iD2RpV(0, Index)
                    iAnzK = iAnzK + 1
                    Index = Index + 1
                    If Index >= iRecId Then Exit Do
                Loop
            End If
        Else
            Index = Base.FindLowest(iD2RpM, 0, iRecId - 1, iEltern, 1)
            If Index > -1 Then
                Do While iEltern = iD2RpM(1, Index)
                    If iAnzK = iAnzN Then
                        iAnzN = iAnzN + 20
                        ReDim Preserve iKinder(iAnzN)
                    End If
                    iKinder(iAnzK) = iD2RpM(0, Index)
                    iAnzK = iAnzK + 1
                    Index = Index + 1
                    If Index >= iRecId Then Exit Do
                Loop
            End If
        End If
        ' Trims the buffer to iAnzK + 1 slots; the last slot stays 0 and lies outside the sorted
        ' range 0..iAnzK-1.
        ReDim Preserve iKinder(iAnzK)

        ' The caller reads the sorted children from sSortK and the count from iAnzK; "KEINE Sortierung der Kinder"
        ' keeps them in the order of the parent's CHIL lines in the file.
        If boSortK Then Array.Sort(Array.ConvertAll(iKinder, Function(k) ChilPos(RnrP, k)), iKinder, 0, iAnzK)
        If iAnzK > 0 Then
            ReDim sSortK(2, iAnzK - 1)
            For i = 0 To iAnzK - 1
                iKind2 = iKinder(i)
                sSortK(0, i) = iKind2
                sSortK(1, i) = IIf(sDaI(3, iKind2) = "0000.00.00", sDaI(6, iKind2), sDaI(3, iKind2))
                If boSrtEnd AndAlso sSortK(1, i) = "0000.00.00" Then sSortK(1, i) = "9999.99.99"
                sSortK(2, i) = iDaI(0, iKind2)
            Next
            ' The date sort runs only without boSortK, so the ChilPos order set above is not
            ' overwritten.
            If iAnzK > 1 AndAlso Not boSortK Then
                Base.SortStringZbu(sSortK, 0, iAnzK - 1, 1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the book body. For each row of sSortP it writes an anchor, the optional sort heading,
    ''' link-from, partnership, person, family data, children and media between BufferOpenG and
    ''' BufferCloseG, to the total file and to per-entry single files. Before the loop it builds row
    ''' templates for the eight-column print layout or the two-column screen layout. Afterwards it
    ''' writes the footers and trims the reference arrays.
    ''' </summary>
    Private Sub PrepAusPerson9()
        'Vorbereitungen für die Ausgabe
        'WegZweig:  Ausganspunkt
        Dim Index As Integer, iRec As Integer, iReci As Integer
        Dim sImg As String, iColW() As Integer
        Dim iAutorCode As Integer

        ' Progress is reported every 20 entries for books under 5000 entries, otherwise every
        ' iAusAutorCode entries.
        iAutorCode = CInt(IIf(iAnzP < 5000, 20, iAusAutorCode))

        ReDim iColW(1)
        iColW(0) = CalcColW(1)
        iColW(1) = 200

        Dim sTd0 As String
        Dim sLeer As String, sTrenn As String
        sLeer = "<span class=""lz"">&nbsp;</span></td>"
        sTrenn = "<span class=""lzt"">&nbsp;</span></td>"
        sImg = "<img src=""" & sRpat & "1.gif"" width="""
        sTabKopfE = "<tr><td style=""width:" & iColW(0) & "px"">" & sImg & iColW(0) & """ height=""5""></td><td>" & sImg & iColW(1) & """ height=""5""></td></tr>"

        If boPrnt Then
            ReDim iColW(7)
            Dim iColWeb(7) As Integer, sColW(7) As String  'Spaltenbreite, WWW
            iColW(0) = CalcColW(0.2646) 'cm
            iColW(1) = 5
            iColW(2) = 47
            iColW(3) = 25
            iColW(4) = 5
            iColW(5) = 7
            iColW(6) = 2
            iColW(7) = 64
            ' A first column wider than 16 narrows columns 2, 3 and 7 from 47/25/64 to 45/24/60,
            ' so the other seven sum to 148 instead of 155.
            If iColW(0) - 10 > 6 Then 'Partner nicht links von Eltern beginnen lassen
                iColW(2) = 45
                iColW(3) = 24
                iColW(7) = 60
            End If

            For Index = 0 To 7
                ' Each width is divided by 0.2646 and rounded: 47 gives 177.6, so 178; 5 gives
                ' 18.9, so 19.
                iColWeb(Index) = CInt(iColW(Index) / 0.2646)
                sColW(Index) = iColWeb(Index) & "px"
            Next
            sColGrpG = "<colgroup><col width=""" & iColWeb(0) & """><col width=""" & iColWeb(1) & """><col width=""" & iColWeb(2) & """><col width=""" & iColWeb(3) & """><col width=""" & iColWeb(4) & """><col width=""" & iColWeb(5) & """><col width=""" & iColWeb(6) & """><col width=""" & iColWeb(7) & """></colgroup>"

            sTrennG = sTr0Td8 & sTrenn & "</tr>"
            sTd0 = sTr0Td8 & "<span class=""lzt"">&nbsp;"
            sLeerG = sTr0Td8 & sLeer & "</tr>"
            sTabKopfG = "<tr><td style=""width:" & sColW(0) & """>" & sLeer & "<td style=""width:" & sColW(1) & """>" & sLeer & _
            "<td style=""width:" & sColW(2) & """>" & sLeer & "<td style=""width:" & sColW(3) & """>" & sLeer & "<td style=""width:" & sColW(4) & """>" & sLeer & _
            "<td style=""width:" & sColW(5) & """>" & sLeer & "<td style=""width:" & sColW(6) & """>" & sLeer & "<td style=""width:" & sColW(7) & """>" & sLeer & "</tr>"
            sHr9 = "<tr><td>" & sLeer & "<td colspan=""7""><hr style=""height=2px; ""></td></tr>"
            sHr = sTr0Td8 & "<hr style=""width:80%; height=" & iHrHi & "px; "">"

        Else
            sColGrpG = "<colgroup><col width=""" & iColW(0) & """><col></colgroup>"
            sTrennG = "<tr><td colspan=""2"">" & sTrenn & "</tr>"
            sTd0 = "<tr><td colspan=""2""><span class=""lzt"">&nbsp;"
            sLeerG = "<tr><td colspan=""2"">" & sLeer & "</tr>"
            sTabKopfG = "<tr><td style=""width:" & iColW(0) & "px"">" & sLeer & "<td>" & sLeer & "</tr>"
            sHr = "<tr><td colspan=""2""><hr style=""width:80%; height=" & iHrHi & "px; "">"
            sHr9 = "<tr><td>&nbsp;</td><td><hr style=""height=2px; ""></td></tr>"
        End If

        My.Forms.OFB.StatWrite(lMs(55))
        Dim iTimeD0 As Long
        ' Start time in milliseconds, since a tick is 100 ns, used for the remaining-time
        ' estimate.
        iTimeD0 = CLng(Now.Ticks / 10000)  '10000==1ms

        sSubTit = lOu(9)
        If boGesDat Then
            If boPrnt Then
                KopfzeilenPrint()
            Else
                Kopfzeilen("G"c, sOfbFiNa, "", "cu")
                oGesaFile.WriteLine("<table style=""width:100%""" & sBorder & ">")
                oGesaFile.WriteLine(sColGrpG)
                oGesaFile.WriteLine("<tr><td colspan=""2"">")
                Titelzeilen("G"c, True)
                oGesaFile.WriteLine("</td></tr>")

                oGesaFile.WriteLine(sTabKopfG)
            End If
        End If

        For Index = 0 To iAnzP - 1
            ' The source lists are cleared per entry so footnote state never carries over from the
            ' previous entry.
            aSourIdNewEd.Clear()
            aSourIdOutEd.Clear()

            ' The 1-based entry number used in anchors, single-file names and progress; AusRefIdP4
            ' links by the same number.
            iLfdNr = Index + 1
            If iLfdNr Mod iAutorCode = 0 Then
                ' Remaining time is added only past entry 500 of a book with more than 2000
                ' entries.
                If iLfdNr > 500 AndAlso iAnzP > 2000 Then
                    My.Forms.OFB.StatWrite(Base.InsDat(lMs(56), iLfdNr.ToString("#,##0"), iAnzP.ToString("#,##0"), "", "") & "    > " & Base.GetTimecode(Base.CalcRemainingTime(iTimeD0, iLfdNr, iAnzP)))
                Else
                    My.Forms.OFB.StatWrite(Base.InsDat(lMs(56), iLfdNr.ToString("#,##0"), iAnzP.ToString("#,##0"), "", ""))
                End If
                My.Forms.OFB.prbMain.Value = CInt(iLfdNr)
                ' DoEvents lets the form repaint the status and progress bar during the long loop.
                Application.DoEvents()
            End If

            ' Column 0 is the entry's person record and column 4 its partnership record; either
            ' may be -1.
            iRec = sSortP(0, Index)
            iReci = sSortP(4, Index)

            If boPrntSplit Then
                Check_PrntSplit(Index)
            ElseIf boPrntTabSplit Then
                If iLfdNr Mod iTabSplit = 0 Then
                    Check_PrntTabSplit()
                End If
            End If

            If boGesDat Then
                oGesaFile.WriteLine("")
                ' The anchor "i" & iLfdNr is the target of the total-file links that AusRefIdP4
                ' builds from sFiNaI and the entry number; none is written with boRefDel.
                oGesaFile.WriteLine(sTd0 & IIf(boRefDel, "", "<a name=""i" & iLfdNr & """></a>") & "</span></td></tr>")
            End If

            If boEinDat Then
                Kopfzeilen(cEtyp, sFiNaE & iLfdNr & sFiEx, iLfdNr, "cu")

                oEinzFile.WriteLine("<table style=""width:100%""" & sBorder & ">")
                oEinzFile.WriteLine(RelLinks(sTabKopfE, "<img src="""))
            End If

            BufferOpenG()
            'Abschnitt pro Individuum
            If iRec > -1 Then
                If boSrtSoDatAus AndAlso sDaI(32, iRec).Length > 0 Then
                    If boPrnt Then
                        OfbAus("<tr><td>&nbsp;</td><td class=""gpg"" colspan=""7""><span class=""sf1"">" & sDaI(32, iRec) & "</span></td></tr>")
                    Else
                        OfbAus("<tr><td>&nbsp;</td><td class=""gpg""><span class=""sf1"">" & sDaI(32, iRec) & "</span></td></tr>")
                    End If
                End If
                boNoPar = sDaI(26, iRec).StartsWith("I_OFB_")
            Else
                boNoPar = False
            End If

            AusPersonLinkVon()

            AusPartnerschaft9(iReci, sSortP(5, Index))

            If boPrnt Then
                AusPerson9(Index)
                OfbAus("</td></tr>")
            Else
                OfbAus("<tr><td>&nbsp;</td><td>")
                OfbAus("<table style=""width:100%""" & sBorder & ">")
                ' sSortP(6) = -2 gives the inner table a fixed 20px fourth column instead of a
                ' flexible one.
                If sSortP(6, Index) = -2 Then
                    OfbAus("<colgroup><col width=""20px""><col><col width=""20px""><col width=""20px""></colgroup>")
                Else
                    OfbAus("<colgroup><col width=""20px""><col><col width=""20px""><col></colgroup>")
                End If
                AusPerson9(Index)
                OfbAus("</table></td></tr>")
            End If
            If iReci > -1 Then AusPartnerschaft9Daten(iReci)
            If boNoPar Then
                SelectKinder_NoPar(iRec)
                ' SelectKinder_NoPar's count arrives in iAnzKu and is copied into iAnzK, which the
                ' check below reads.
                iAnzK = iAnzKu
            Else
                SelectKinder29(iRec, CInt(sSortP(6, Index)), CInt(sSortP(4, Index)))
            End If

            If iAnzK > 0 Then
                AusKind9()
            End If

            AusMedien("9"c)

            BufferCloseG()

            ' Writes footnotes for the sources collected in aSourIdNewEd during this entry.
            If boFuNoEdList AndAlso aSourIdNewEd.Count > 0 Then
                ' Quellen ohne re Einzelseite
                AusSourFuNoEd()
            End If

            If boEinDat Then
                oEinzFile.WriteLine(sLast)
                Fusszeilen("E"c)
            End If
        Next
        aSourIdNewEd.Clear()
        aSourIdOutEd.Clear()

        If boGesDat Then
            If boPrnt Then
                If boPrntSplit Then
                    'Letzte Seite
                    Check_PrntSplit(-1)
                End If
                oGesaFile.WriteLine("<tr><td colspan=""8"">")
            Else
                oGesaFile.WriteLine("<tr><td colspan=""2"">")
            End If
            FusszeilenText("G"c, False)
            oGesaFile.WriteLine("</td></tr>")
            oGesaFile.WriteLine(sLast)
        End If

        ' Trims the reference arrays to their used counts. ReDim Preserve may change only the last
        ' dimension, which holds the count here; an array with zero count is left as it is.
        If iAnzRp > 0 Then ReDim Preserve iRefVerzP(2, iAnzRp - 1)
        If iAnzRe > 0 Then ReDim Preserve iRefVerzE(1, iAnzRe - 1)
        If iAnzPall > 0 Then ReDim Preserve iRefPall(iAnzPall - 1)

    End Sub

    ''' <summary>
    ''' Writes the notes of iBez for the current entry and returns True when it wrote at least one.
    ''' typ 0 and 1 write notes whose bBeI(0) is at most typ under a single lOu(132) label. typ 4
    ''' writes notes whose bBeF(0) is 4 in a row of its own under lOu(134). Any other typ writes
    ''' nothing and returns False, since neither gate is set for it.
    ''' </summary>
    Private Function AusBezBCM9(ByVal typ As Integer) As Boolean
        'Basisabschnitt - Texte aus Erfassung
        Dim iCol As Integer, immO As Integer, sBeruf As String, sBerufAlt As String
        Dim sSep9 As String
        Dim boTz As Boolean, sTz As String, boTZu As Boolean, boBeruf As Boolean
        Dim i As Integer
        Dim sTmp As String
        sSep9 = IIf(typ = 4, "", ", ")
        boTz = (typ = 4 AndAlso iRecBez(4) > 0)
        boBeruf = (typ <= 1 AndAlso (iRecBez(0) > 0 OrElse iRecBez(1) > 0))
        If boTz OrElse boBeruf Then
            sBerufAlt = ""
            If typ = 4 Then
                If boPrnt Then
                    sTz = "<tr><td>&nbsp;</td><td colspan=""7"" style=""text-align:center"">"
                Else
                    sTz = "<tr><td>&nbsp;</td><td style=""text-align:center"">"
                End If
                boTZu = boTrauzZus
            Else
                sTz = ""
                boTZu = boPateZus
            End If
            'Alle Berufe und Vermerke aus Erfassung
            For i = 0 To iAnzBez - 1
                If typ = 4 Then
                    ' typ 4 matches its type exactly, while the others take every type up to typ,
                    ' so typ 1 also includes type 0.
                    boBeruf = (bBeF(0, iBez(1, i)) = typ)
                    sTmp = sBeF(2, iBez(1, i))
                Else
                    boBeruf = (bBeI(0, iBez(1, i)) <= typ)
                    sTmp = sBeI(2, iBez(1, i))
                End If
                If boBeruf Then
                    ' A linked person record in iBez(0) replaces the stored text with that
                    ' person's sDaI(0) and sDaI(1).
                    immO = iBez(0, i)
                    If immO > -1 Then
                        sTmp = sDaI(0, immO) & " " & sDaI(1, immO)
                    End If
                    If typ <= 3 Then
                        sBeruf = lOu(132)
                    Else
                        sBeruf = lOu(134)
                    End If
                    ' sBeruf is the same for every item in one call, so the label is written only
                    ' with the first item; later items follow after " ; ".
                    If sBeruf = sBerufAlt Then
                        OfbAus(sTz & sTmp)
                    Else
                        OfbAus(sTz & "<span class=""fn"">" & sBeruf & sNamAb & "</span>" & sTmp)
                        sBerufAlt = sBeruf
                    End If
                    AusBezBCM9 = True
                    ' With boTZu (boTrauzZus for typ 4, boPateZus otherwise), the linked person's
                    ' date and two more facts follow; boDf picks column 40 or 16 and column 37 or
                    ' 18.
                    If boTZu AndAlso immO > -1 Then
                        AusDatumZfI(immO, 0, 3, False, False, "", False, False)
                        iCol = IIf(boDf(0, 22), 40, 16)
                        If sDaI(iCol, immO).Length > 0 Then
                            OfbAusRef(sSep9 & sNam(2) & sSc(0, 31) & sDaI(iCol, immO) & sSc(1, 31))
                            ' After the first written fact the separator is ", " for the rest of
                            ' the call, including later items. For typ 4 the first fact has none;
                            ' for other typ values sSep9 is ", " from the start.
                            sSep9 = ", "
                        End If
                        iCol = IIf(boDf(0, 23), 37, 18)
                        If sDaI(iCol, immO).Length > 0 Then
                            OfbAusRef(sSep9 & lOu(131) & sSc(0, 28) & sDaI(iCol, immO) & sSc(1, 28))
                        End If
                    End If
                    If immO > -1 Then AusRefIdP9(immO, False)
                    ' " ; " replaces the typ 4 row opener after the first item, so all items share
                    ' that one row.
                    sTz = " ; "
                End If
            Next
            ' Only typ 4 opened its own row, and only when an entry was written, so only then is it closed.
            If typ = 4 AndAlso AusBezBCM9 Then
                OfbAus("</td></tr>")
            End If
        End If

    End Function

End Class
