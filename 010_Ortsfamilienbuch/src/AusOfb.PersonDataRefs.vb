' Writes the HTML for one person's entry: the name cell, the person's own data lines in the order
' given by bOutI, and references to children and further partners. It also writes additional
' persons by group, adoption data, and the lines for birth, baptism, death, burial, marriage and
' divorce. Running text goes out through OfbAus and OfbAusRef, and reference links through
' Ofb1AusB to the "G" and "E" outputs, each gated by boGesDat and boEinDat. The shared flag boPrt
' is cleared at the start of AusPerson9Daten, AusDatumBCDB and AusDatumMD. It is read after the
' writing calls to pick separators and to decide whether closing tags are written. Each reference
' routine finds the lowest row with a key, collects the following rows while the key matches (so
' equal keys must be adjacent), and writes the 1-based numbers.
Imports GenBase

Partial Public Class AusOfb

#Region "Variablen"
    ''' <summary>
    ''' Reference number text of the last written reference, built as sPreNr plus the 1-based index
    ''' plus iAdNr; every reference routine overwrites it, so it holds only the most recent value.
    ''' </summary>
    Private xNr As String
    ''' <summary>
    ''' When true, a child in group 2 with complete data is written through AusAddPersonDaten4,
    ''' otherwise through AusPersonDaten with mode 4.
    ''' </summary>
    Private boAddPersGrp4 As Boolean
#End Region

    '--------------------------------------------------------------------------------------------------------------
    ' <summary>
    ' Subroutine write own data from persons in list
    ' </summary>
    ' <param name="j">Person array number (bDaI, sDaI, iDaI)</param>
    ' <param name="p">Person number in Db (-1 = invalid), needed for partner data</param>
    ' <param name="sT">For additional text</param>
    '--------------------------------------------------------------------------------------------------------------
    Private Sub AusPerson9Daten(ByVal j As Integer, ByVal p As Integer, ByVal sT As String)
        Dim k As Integer
        ' True after an occupation-at-marriage line (codes 11 to 13), so the next element is
        ' joined with sTrS instead of the adjusted sT; every other element that writes a line sets
        ' it back to false.
        Dim boTrN As Boolean = False
        ' When set, the code 8 line from column 21 is suppressed; it needs boRelTau, option
        ' boDf(0, 14) and a non-empty column 21.
        Dim boNamMuh As Boolean = boRelTau AndAlso boDf(0, 14) AndAlso sDaI(21, j).Length > 0

        ' Prepared once before any element is written, and only when designations are enabled and
        ' individual records exist.
        If boWeiBez AndAlso iRecBeI > 0 Then SelectWeiBez(j, iRecBeI, iBeI, bBeI)
        ' The font opener is prefixed to sT, so it goes out with whatever is written using sT; the
        ' matching close at the end is written only when boPrt is set.
        If boFontDf Then sT += sSc(0, 17)
        ' Cleared here and tested after the loop and in AusWeiPartner9, which starts its list with
        ' sVoD or ", " when it is set and with sT otherwise.
        boPrt = False
        ' bOutI(0, i) holds the element codes in output order and bAnzOutI their count, so the
        ' order of lines in the entry follows this list.
        For i = 0 To bAnzOutI - 1                       'Loop, for each element
            ' After an occupation-at-marriage line the separator is sTrS; otherwise Adjust_sTCm
            ' prepares sT for this element.
            If boTrN Then
                sT = sTrS
            Else
                Adjust_sTCm(sT)
            End If
            Dim j2 As Integer = bOutI(0, i)
            Select Case j2
                Case 0     '--- Next line -----------------------------------------------------------
                ' The first firstname is written even for a person under data exclusion, since
                ' this case lies outside the boDaI(5, j) check; Substring(bNam2(1)) drops the
                ' first bNam2(1) characters of column 15.
                Case 2     '--- First firstname -----------------------------------------------------------
                    If sDaI(15, j).Length > 0 Then
                        OfbAus(sT + sNam(5) + sSc(0, 27) + sDaI(15, j).Substring(bNam2(1)) + sSc(1, 27) + sNam2(1)) : boTrN = False
                    End If
                Case Else                                       'data lines
                    ' Data exclusion: when boDaI(5, j) is false, codes other than 0 and 2 write
                    ' nothing.
                    If boDaI(5, j) Then    'not data exclusion
                        Select Case bOutI(0, i)
                            Case 1
                                ' Option boDf(0, 30) chooses the source column: true reads column
                                ' 71, false column 70.
                                k = CInt(IIf(boDf(0, 30), 71, 70))
                                If sDaI(k, j).Length > 0 Then
                                    AusWeiBezStd(sT + sNam(33), 41, sDaI(k, j), 6, "") : boTrN = False
                                End If
                            Case 4              'Beruf
                                ' Occupation comes from column 38 when boDf(0, 23) is set, else
                                ' from column 20; AusPerson9Name uses the same flag to choose
                                ' between columns 37 and 18.
                                k = CInt(IIf(boDf(0, 23), 38, 20))
                                If sDaI(k, j).Length > 0 Then
                                    AusWeiBezStd(sT + sNam(8), 29, sDaI(k, j), 6, "") : boTrN = False
                                End If
                            Case 5     'Name des Vaters
                                If sDaI(22, j).Length > 0 Then
                                    AusWeiBezStd(sT + sNam(1), 31, sDaI(22, j), 6, "") : boTrN = False
                                End If
                            Case 6     'Name der Mutter
                                ' Mother's name is read from column 40 with boDf(0, 22), else from
                                ' column 16.
                                k = CInt(IIf(boDf(0, 22), 40, 16))
                                If sDaI(k, j).Length > 0 Then
                                    AusWeiBezStd(sT + sNam(2), 31, sDaI(k, j), 6, "") : boTrN = False
                                End If
                            Case 7     'Nachname der Frau
                                ' Skipped when boSouNam is set.
                                If sDaI(23, j).Length > 0 AndAlso Not boSouNam Then
                                    OfbAusRef(sT + sNam(10) + sDaI(23, j) + sNamSo(0)) : boTrN = False
                                End If
                            Case 8
                                ' Skipped when boNamMuh is set.
                                If sDaI(21, j).Length > 0 AndAlso Not boNamMuh Then
                                    AusWeiBezStd(sT + sNam(6), 30, sDaI(21, j), 6, "") : boTrN = False
                                End If
                            Case 9
                                ' Codes 9 and 10 write only when matching records exist (iRecDg,
                                ' iRecSi); sT and boTrN are handed on to the called routine.
                                If iRecDg > 0 Then AusDiverse(iDaI(0, j), sT, boTrN, False)
                            Case 10
                                If iRecSi > 0 Then AusSpGroupI(iDaI(0, j), sT, boTrN, False, False)
                            Case 11     'occupation in year of marriage
                                ' In these single-line Ifs every statement after Then is
                                ' conditional, so boTrN becomes true only when the column has
                                ' text, and Adjust_sTrS runs before the line is written.
                                If sDaI(29, j).Length > 0 Then Adjust_sTrS(sT) : AusWeiBezStd(sT + sNam(13), 32, sDaI(29, j), 6, "") : boTrN = True
                            Case 12     'occupation before marriage
                                If sDaI(30, j).Length > 0 Then Adjust_sTrS(sT) : AusWeiBezStd(sT + sNam(14), 32, sDaI(30, j), 6, "") : boTrN = True
                            Case 13     'occupation after marriage
                                If sDaI(31, j).Length > 0 Then Adjust_sTrS(sT) : AusWeiBezStd(sT + sNam(15), 32, sDaI(31, j), 6, "") : boTrN = True
                            Case 14     'Beruf beim Tod
                                ' Uses sTrN as prefix when it is not empty, else sT. The
                                ' assignment replaces sT itself, so later elements and the calls
                                ' after the loop start from that value.
                                If sDaI(17, j).Length > 0 Then sT = CStr(IIf(sTrN.Length = 0, sT, sTrN)) : OfbAusRef(sT + sNam(16) + sDaI(17, j) + sNamNo(0)) : boTrN = False
                            ' Column 25 is written with sNam(0) as its label; when that label
                            ' starts with "<br>" it begins a new line itself, so sT is left out.
                            Case 15
                                '--- data from column D ---
                                If 0 < sDaI(25, j).Length Then OfbAus(CStr(IIf(sNam(0).StartsWith("<br>"), "", sT)) + sNam(0) + sSc(0, 20) + sDaI(25, j) + sSc(1, 20)) : boTrN = False
                        End Select

                    End If        'boDataOut
            End Select     'Case
        Next       'Loop

        ' Boolean Xor True negates boEltern, so AusAdop receives Not boEltern as boEltSuppr; the
        ' data exclusion test happens inside AusAdop.
        If boDf(0, 26) Then AusAdop(j, boEltern Xor True, sT)               'Adoption

        '------------ Weitere Bezeichnung ------
        If boDaI(5, j) Then    'not data exclusion
            ' AusWeiBezI runs only when individual designation records exist, while AusWeiBezVon
            ' also runs when only family records (iRecBeF) exist.
            If boWeiBez AndAlso iRecBeI > 0 Then AusWeiBezI(8, sT)          'Bezeichnung am Ende einer Liste
            If boWeiBez AndAlso (iRecBeI + iRecBeF) > 0 Then AusWeiBezVon(j, sT)  'Bezeichnung(en) ab Geburt
        End If

        ' p is passed as the partner to leave out of the further-partner list, so the partner
        ' already shown is not repeated.
        If boPartner Then AusWeiPartner9(j, p, sT)

        ' Media are written in two passes, first those in iRecMeImbI and then those in iRecMeI,
        ' each only when such records exist.
        If boDaI(5, j) AndAlso boMedAus Then
            If iRecMeImbI > 0 Then SelectMedienImbI(iDaI(0, j), 0)                     'mit Bemerkung
            If iRecMeI > 0 Then SelectMedienI(iDaI(0, j), 0)                           'ohne Bemerkung
        End If

        ' Closes the font span that was appended to sT at the start (written only with some output).
        If boFontDf AndAlso boPrt Then OfbAus(sSc(1, 17))
    End Sub

    '--------------------------------------------------------------------------------------------------------------
    ' <summary>
    ' write Person Name into table body
    ' </summary>
    '--------------------------------------------------------------------------------------------------------------
    Private Sub AusPerson9Name(ByVal sVor As String, ByVal j As Integer, ByVal sNach As String, ByVal gp As Integer)
        ' sVor is the cell's opening markup and sNach whatever follows the closing </td>; j = -1
        ' and j = -2 are sentinels handled before any array access.
        Dim sT As String = sVor

        ' Writes the text lOu(79) in style 1 and returns, so FillRefVerzP is not called for this
        ' cell.
        If j = -1 Then                                              'Person unknown
            OfbAus(sT + sSc(0, 1) + lOu(79) + sSc(1, 1) + "</td>" + sNach) : Exit Sub
        End If
        If j = -2 Then
            ' Writes a cell holding only &nbsp; and returns without recording a reference.
            OfbAus(sT + "&nbsp;</td>" + sNach) : Exit Sub        'no partner
        End If

        ' Name formatting follows bNamFrm and several options; boDf(0, 11) only takes effect
        ' together with boSouNam.
        sT += AusNameSex(j, gp, bNamFrm, boDf(0, 24), boNamNl, True, True, True, boSouNam AndAlso boDf(0, 11), boAltNamInKlam)     'Name ausgeben

        If boDaI(5, j) Then    'not data exclusion
            ' ElseIf gives column 60 priority when its option is set and it has text; column 2 is
            ' the fallback under boDf(0, 6), so at most one birth name line is added.
            If boDf(0, 28) AndAlso 0 < sDaI(60, j).Length Then      'Geburtsname aus Db .. Td
                sT += "<br>" + sNam(4) + sSc(0, 21) + sDaI(60, j) + sSc(1, 21)
            ElseIf boDf(0, 6) AndAlso 0 < sDaI(2, j).Length Then    'Frauenname in D mit Export          'Geburtsname aus Db .. B
                sT += "<br>" + sNam(4) + sSc(0, 21) + sDaI(2, j) + sSc(1, 21)
            End If
        End If
        ' The name cell text is written here; the further designation below and the closing </td>
        ' follow as separate writes.
        OfbAusImgRef(sT)                         'Referenzen dazu, if variable
        ' Entries with bDaI(8, j) = 3 get no further designation; the same test guards the
        ' database id in AusDatumBCDB.
        If bDaI(8, j) <> 3 Then
            Dim k = CInt(IIf(boDf(0, 23), 37, 18))
            If sDaI(k, j).Length > 0 Then AusWeiBezStd("<br>" + lOu(131), 28, sDaI(k, j), 6, "")
        End If
        OfbAus("</td>" + sNach)

        ' FillRefVerzP is called with mode 0 only after the cell is closed, and never for the two
        ' sentinel cases.
        FillRefVerzP(j, 0)
    End Sub


#Region "Referenzen"

    '--------------------------------------------------------------------------------------------------------------
    ' <summary>
    ' Outputs table for references on father/ mother
    ' </summary>
    ' <param name="iMa">Father index (zero-based)</param>
    ' <param name="iFe">Mother index (zero-based)</param>
    '--------------------------------------------------------------------------------------------------------------
    Private Sub AusRefIdF9(ByVal iMa As Integer, ByVal iFe As Integer)
        Dim j As Integer
        Dim p, k, id, rnr As Integer
        Dim xSuNr As String
        ' iAlRnr starts with 11 slots (0 to 10). When the count reaches iLnIrIni it grows by ten
        ' before the next store, so a free slot always exists. Example: at iAnzId = 10 the array
        ' is resized to 0..20.
        Dim iLnIrIni As Integer = 10
        Dim iAlRnr(iLnIrIni) As Integer, iAnzId As Integer = 0
        Dim iFiRec, iNr As Integer

        ' A positive iMa is the lookup key, with sSortP entry 6 compared against iFe; otherwise
        ' iFe is the key and entry 0 is compared against iMa. An iMa of 0 therefore takes the
        ' second branch.
        If iMa > 0 Then
            ' The code treats a result below 0 as no match; otherwise the loop walks the following
            ' rows while row 1 of iD2RsP still holds id.
            iFiRec = Base.FindLowest(iD2RsP, 0, iAnzP9 - 1, iMa, 1)         'get mother, return >=0
            iNr = 6 : id = iMa : p = iFe
        Else
            iFiRec = Base.FindLowest(iD2RsP, 0, iAnzP9 - 1, iFe, 1)         'get father, return >=0
            iNr = 0 : id = iFe : p = iMa
        End If
        If iFiRec > -1 Then
            Do While id = iD2RsP(1, iFiRec)
                If iAnzId = iLnIrIni Then                                       'Das Array erweitern
                    iLnIrIni += 10
                    ReDim Preserve iAlRnr(iLnIrIni)
                End If
                ' Keeps only rows whose sSortP entry iNr, read as a number, equals the other index
                ' minus one. Example: with p = 5 the entry must be 4.
                If CDbl(sSortP(iNr, iD2RsP(0, iFiRec))) = (p - 1) Then
                    iAlRnr(iAnzId) = iD2RsP(0, iFiRec)
                    iAnzId += 1
                End If
                iFiRec += 1                                                     'Nächster oder Rücksprung
                ' Stops at the table end so iD2RsP(1, iFiRec) is never read beyond row iAnzP9 - 1.
                If iFiRec >= iAnzP9 Then Exit Do
            Loop
        End If

        ' Sorting puts equal indexes next to each other, which the k check below needs in order to
        ' write each number once.
        If iAnzId > 1 Then                                                      '2 oder mehr Kinder im Array
            Base.SortInt_1Dbu(iAlRnr, 0, iAnzId - 1)
        End If

        k = -1
        For rnr9 = 0 To iAnzId - 1
            ' Stored values are 0-based, and adding 1 gives the number used in links. Example: a
            ' stored 41 links to sFiNaI + "42" and shows sPreNr + (42 + iAdNr).
            p = iAlRnr(rnr9) + 1                        'index pointer to children in data arrays
            If p <> k Then
                xNr = sPreNr + CStr(p + iAdNr)
                rnr = p
                ' Closes the href quote and the tag, shows xNr between sNamLn(0) and sNamLn(1) in
                ' style 16, and ends the anchor.
                xSuNr = Chr(34) + ">" + sSc(0, 16) + sNamLn(0) + xNr + sNamLn(1) + sSc(1, 16) + "</a> "
                If boGesDat Then
                    ' With boRefDel the G output gets the number text without a link; the E output
                    ' always gets a link built with AddSd, sFiNaE and sFiEx.
                    If boRefDel Then
                        Ofb1AusB("G"c, " " + sSc(0, 16) + sNamLn(0) + xNr + sNamLn(1) + sSc(1, 16))
                    Else
                        Ofb1AusB("G"c, " <a href=" + Chr(34) + sFiNaI + CStr(rnr) + xSuNr)
                    End If
                End If
                If boEinDat Then Ofb1AusB("E"c, " <a href=" + Chr(34) + AddSd(rnr, True) + sFiNaE + CStr(rnr) + sFiEx + xSuNr)
                k = p
            End If
        Next
    End Sub

    '--------------------------------------------------------------------------------------------------------------
    ' <summary>
    ' Creates table for references on descendant (father - son(s)/ daugther(s))
    ' </summary>
    ' <param name="iRnrP">person array number</param>
    '--------------------------------------------------------------------------------------------------------------
    Private Sub AusRefIdP9(ByVal iRnrP As Integer, Optional ByVal boKind As Boolean = False)         'Referenzen auf alle Kinder suchen
        Dim rnr As Integer
        Dim k, id As Integer
        Dim xSuNr As String
        Dim iLnIrIni As Integer = 10
        Dim iAlRnr(iLnIrIni) As Integer, iAnzId As Integer = 0
        Dim iFiRec As Integer
        Dim s As String = ""

        ' A negative iRnrP writes nothing and records nothing.
        If iRnrP > -1 Then
            ' Children are looked up by the person's id iDaI(0, iRnrP) in iD2RsP; iD2RsP_K9, with
            ' its own count iAnzP9K, is searched only when the first table has no row for that id.
            iFiRec = Base.FindLowest(iD2RsP, 0, iAnzP9 - 1, iDaI(0, iRnrP), 1)         'Kind(er) suchen
            If iFiRec > -1 Then                                                 'Partner im Ort
                Do While iDaI(0, iRnrP) = iD2RsP(1, iFiRec)
                    If iAnzId = iLnIrIni Then                                       'Das Array erweitern
                        iLnIrIni += 10
                        ReDim Preserve iAlRnr(iLnIrIni)
                    End If
                    iAlRnr(iAnzId) = iD2RsP(0, iFiRec) : iAnzId += 1 : iFiRec += 1  'Nächster oder Rücksprung
                    If iFiRec >= iAnzP9 Then Exit Do
                Loop
            Else
                iFiRec = Base.FindLowest(iD2RsP_K9, 0, iAnzP9K - 1, iDaI(0, iRnrP), 1) 'Kind(er) suchen
                If iFiRec > -1 Then
                    Do While iDaI(0, iRnrP) = iD2RsP_K9(1, iFiRec)
                        If iAnzId = iLnIrIni Then                                       'Das Array erweitern
                            iLnIrIni += 10
                            ReDim Preserve iAlRnr(iLnIrIni)
                        End If
                        iAlRnr(iAnzId) = iD2RsP_K9(0, iFiRec) : iAnzId += 1 : iFiRec += 1  'Nächster oder Rücksprung
                        If iFiRec >= iAnzP9K Then Exit Do
                    Loop
                End If
            End If

            If iAnzId > 1 Then                                                      '2 oder mehr Kinder im Array
                Base.SortInt_1Dbu(iAlRnr, 0, iAnzId - 1)
            End If

            ' k starts at 0, and since rnr is at least 1, the first child is never taken for a
            ' duplicate.
            k = 0
            For rnr9 = 0 To iAnzId - 1
                rnr = iAlRnr(rnr9) + 1                      'Zeiger auf Kind
                ' Besides duplicates, the child whose number equals iLfdNr is skipped, and below
                ' also one whose xNr equals sSkipRef.
                If rnr <> k AndAlso rnr <> iLfdNr Then
                    xNr = sPreNr + CStr(rnr + iAdNr)
                    If xNr <> sSkipRef Then
                        ' s is set for each child that passes the filters, even when neither G nor
                        ' E output is enabled, so it stays empty only when none passed.
                        s = Chr(34) + ">" + sSc(0, 16) + sNamLn(0) + xNr + sNamLn(1) + sSc(1, 16) + "</a> "
                        If boGesDat Then
                            If boRefDel Then
                                Ofb1AusB("G"c, " " + sSc(0, 16) + sNamLn(0) + xNr + sNamLn(1) + sSc(1, 16))
                            Else
                                Ofb1AusB("G"c, " <a href=" + Chr(34) + sFiNaI + CStr(rnr) + s)
                            End If
                        End If
                        If boEinDat Then Ofb1AusB("E"c, " <a href=" + Chr(34) + AddSd(rnr, True) + sFiNaE + CStr(rnr) + sFiEx + s)
                    End If
                    k = rnr
                End If
            Next
            ' With boKind, a person for whom no child reference passed the filters is recorded
            ' with FillRefVerzP mode 2.
            If boKind AndAlso s.Length = 0 Then FillRefVerzP(iRnrP, 2)
        End If
    End Sub


    '--------------------------------------------------------------------------------------------------------------
    ' <summary>
    ' Suche nach Referenzen auf Ehepartner im Ort
    ' </summary>
    '--------------------------------------------------------------------------------------------------------------
    Private Sub AusWeiPartner9(ByVal iRnrP As Integer, ByVal iRnrS As Integer, ByVal sT As String)
        Dim id, rnr, k, fnd As Integer
        Dim boSp As Boolean
        Dim xSuNr, sFi As String
        Dim iLnIrIni As Integer = 10
        Dim iAlRnr(iLnIrIni) As Integer, iAnzId As Integer = 0
        Dim iFiRec As Integer

        ' Partners are the rows of iD2RsP keyed by the person's id; iRnrS is left out, and unlike
        ' the child lists, duplicates are not removed.
        iFiRec = Base.FindLowest(iD2RsP, 0, iAnzP9 - 1, iDaI(0, iRnrP), 1)                'Partner(in) suchen
        If iFiRec > -1 Then                                                 'Partner im Ort
            Do While iDaI(0, iRnrP) = iD2RsP(1, iFiRec)
                If iAnzId = iLnIrIni Then                                       'Das Array erweitern
                    iLnIrIni += 10
                    ReDim Preserve iAlRnr(iLnIrIni)
                End If
                id = iD2RsP(0, iFiRec)
                If id <> iRnrS Then iAlRnr(iAnzId) = id : iAnzId += 1       'Nicht den Ehepartner aufnehmen
                iFiRec += 1                                                     'Nächster oder Rücksprung
                If iFiRec >= iAnzP9 Then Exit Do
            Loop
        End If

        If iAnzId > 1 Then                                                      '2 oder mehr Partner im Array
            Base.SortInt_1Dbu(iAlRnr, 0, iAnzId - 1)
        End If

        ' Nothing is written, not even the label or font tags, when no other partner remains.
        If iAnzId > 0 Then                                                      'Es sind Partner vorhanden
            If boFontDf Then
                sFi = sSc(0, 17)
            Else
                sFi = ""
            End If
            ' When boPrt is set the list is joined with sVoD or ", " after the font opener;
            ' otherwise it starts with the caller's sT followed by the font opener.
            If boPrt Then                                           'Das erste mal
                sFi += CStr(If(sVoD.Length > 0, sVoD, ", "))        'Vor dem ersten
            Else
                sFi = sT + sFi
            End If
            ' lOu(78) in a span of class fn is the label that precedes the first reference.
            sFi += "<span class=""fn"">" + lOu(78) + "</span>"

            For rnr9 = 0 To iAnzId - 1
                rnr = iAlRnr(rnr9) + 1                              'Zeiger auf Partner(in)

                xNr = sPreNr + CStr(rnr + iAdNr)
                xSuNr = Chr(34) + ">" + sSc(0, 16) + sNamLn(0) + xNr + sNamLn(1) + sSc(1, 16) + "</a> "

                If boGesDat Then
                    If boRefDel Then
                        Ofb1AusB("G"c, sFi + " " + sSc(0, 16) + sNamLn(0) + xNr + sNamLn(1) + sSc(1, 16))
                    Else
                        Ofb1AusB("G"c, sFi + " <a href=" + Chr(34) + sFiNaI + CStr(rnr) + xSuNr)
                    End If
                End If
                If boEinDat Then Ofb1AusB("E"c, sFi + " <a href=" + Chr(34) + AddSd(rnr, True) + sFiNaE + CStr(rnr) + sFiEx + xSuNr)
                ' Clearing sFi makes only the first reference carry the separator and label, in
                ' both outputs.
                sFi = ""
            Next
            ' Closes the font span opened in sFi.
            If boFontDf Then OfbAus(sSc(1, 17))
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Writes one additional person of group gp: dates plus either full data (boAll) or a short
    ''' form with references. Values 0 to 5 are handled; any other gp only reaches the aRefAllDatP
    ''' check.
    ''' </summary>
    Private Sub AusAddPersGrp24(ByVal j As Integer, ByVal gp As Integer, ByVal sT As String, _
                                ByVal boAll As Boolean, ByVal boPate As Boolean, ByVal boLplac As Boolean)
        Dim sFam, sGeb As String
        Dim typ As Integer

        typ = gp
        ' Complete data, or a child's additions, write the person's citations: their records go into the lists (SelectRecNSRL).
        If boAll OrElse (gp = 2 AndAlso boZdKind) Then aRefAllDatP.Add(j)
        Select Case typ
            Case 0, 1      'own fsa children
                If boAll Then
                    ' boLd is passed only for gp = 0; the full form passes date option boDf(0,
                    ' 13), the short form passes False.
                    AusDatumBCDB(j, boDf(0, 13), False, False, ", ", False, CBool(gp = 0))
                    AusAddPersonDaten4(j)
                Else
                    AusDatumBCDB(j, False, False, False, ", ", False, CBool(gp = 0))
                    AusRefIdP4(j, 1, ", ")
                End If
            Case 2      'Kinder
                If boAll Then
                    ' SelectWeiBez is skipped when boPate is true, and when designations are off
                    ' or no individual records exist.
                    If boWeiBez AndAlso boPate = False AndAlso iRecBeI > 0 Then SelectWeiBez(j, iRecBeI, iBeI, bBeI)
                    AusDatumBCDB(j, boDf(0, 13), False, True, ", ", False, True)
                    AusKindOption(j, boDf(0, 15), AuswMode.Pate)
                    If boAddPersGrp4 Then
                        AusAddPersonDaten4(j)
                    Else
                        AusPersonDaten(j, 4)
                    End If
                    ' Type 2: a child without own entry is listed here; a married one links to its partners' entries.
                    If bTyp = 2 Then FillRefVerzP(j, 2) : If sDaI(49, j).Length > 0 Then AusRefIdP(j, ", ", True, False)
                Else
                    ' Short child form: boZdKind and boPate go to the date call. The flags
                    ' boCausKind, boReliKind, boOccuKind and boNoteKind are passed with their
                    ' matching mode.
                    AusDatumBCDB(j, boZdKind, False, boPate, ", ", False, False)
                    AusKindOption(j, boCausKind, AuswMode.Pate)
                    AusKindOption(j, boReliKind, AuswMode.Relig)
                    AusKindOption(j, boOccuKind, AuswMode.Beruf)
                    AusKindOption(j, boNoteKind, AuswMode.Bemerk)
                    If iRecSi > 0 AndAlso boSpGpKind Then AusSpGroupI(iDaI(0, j), ", ", False, True, False)
                    If boAdoKind Then AusAdop(j, True, ", ")
                    AusRefIdP4(j, 1, ", ")
                End If

            Case 3, 4, 5   'eltern / Ehepartner
                ' The name is written first with sT as prefix. Name code 3 is used only for gp = 5
                ' with bTyp = 1, otherwise 2, and the boSouNam option applies only with boAll.
                OfbAus(sT + AusNameSex(j, CInt(IIf(gp = 5 AndAlso bTyp = 1, 3, 2)), bNamFrmOt0, False, False, False, False, True, boSouNam AndAlso boDf(0, 11) AndAlso boAll, boAltNamInKlam))
                If boAll Then
                    AusDatumBCDB(j, boDf(0, 13), False, False, ", ", False, False)
                    AusAddPersonDaten4(j)
                Else
                    AusDatumBCDB(j, False, False, False, ", ", False, False)

                    If boDaI(5, j) Then    'not data exclusion
                        ' The place from column 18 is written only in the short form with boLplac;
                        ' each "<br>" in it becomes ", " so it stays on one line.
                        If boLplac AndAlso 0 < sDaI(18, j).Length Then
                            OfbAus(" " + sSc(0, 17) + lOu(131) + sSc(0, 28) + sDaI(18, j).Replace("<br>", ", ") + sSc(1, 28) + sSc(1, 17))
                        End If
                    End If
                    ' In the short form, references for parents and partners are added only when
                    ' bTyp is 4 or more.
                    If bTyp >= 4 Then AusRefIdP4(j, 1, ", ")
                End If
        End Select
    End Sub

    '--------------------------------------------------------------------------------------------------------------
    ' <summary>
    ' Writes adoption data of a person
    ' </summary>
    ' <param name="idP">Person index</param>
    '--------------------------------------------------------------------------------------------------------------
    Private Sub AusAdop(ByVal idP As Integer, Optional ByVal boEltSuppr As Boolean = False, Optional ByVal tr As String = "")
        ' sTr keeps the caller's tr from before the default below and is what AusKiElBez receives;
        ' sTrc, the text lOu(73), joins a second name and marks that a name was written.
        Dim sTr As String = tr
        Dim sTrc As String = lOu(73)
        Dim sEnd As String = ""

        ' An empty tr defaults to sVoD when the new-line option is checked, else ", ".
        If tr = "" Then tr = CStr(IIf(DfOpt.chkNewLineDf.Checked, sVoD, ", "))
        If boDaI(5, idP) Then    'not data exclusion
            If boKiElOut Then AusKiElBez(idP, boEltSuppr, sTr, sTrc)
            ' Rows are keyed by idP in column 0 of iAdo, and the scan needs equal ids to be
            ' adjacent. Columns 1 and 2 hold person numbers used minus one, with negative meaning
            ' absent; column 3 indexes sAdo.
            Dim iFiRec As Integer = Base.FindLowest(iAdo, 0, iRecAdo - 1, idP, 0)
            If iFiRec > -1 Then
                ' The label sNamAdo and the span opener ride on tr, so they go out with the first
                ' written part; the span is closed once after the loop.
                tr = tr + sNamAdo + sSc(0, 26)
                Dim id As Integer = iAdo(0, iFiRec)
                Do While id = iAdo(0, iFiRec)
                    ' boEl is true when both columns are present and equal the person's own
                    ' iDaI(1) and iDaI(2) values.
                    Dim boEl As Boolean = iAdo(1, iFiRec) >= 0 AndAlso iAdo(2, iFiRec) >= 0 AndAlso _
                        iAdo(1, iFiRec) = iDaI(1, idP) AndAlso iAdo(2, iFiRec) = iDaI(2, idP)
                    ' Such a record, like one with both columns absent, writes only its text;
                    ' Substring(lTc) drops lTc characters when the text starts with ", ".
                    If boEl OrElse (iAdo(1, iFiRec) < 0 AndAlso iAdo(2, iFiRec) < 0) Then
                        ' A record without text adds nothing, not even the label before the first record.
                        If sAdo(0, iAdo(3, iFiRec)).Length > 0 Then OfbAus(tr + sAdo(0, iAdo(3, iFiRec)).Substring(CInt(IIf(sAdo(0, iAdo(3, iFiRec)).StartsWith(", "), lTc, 0))))
                    Else
                        If iAdo(2, iFiRec) > -1 Then
                            ' sEnd, taken from sAdo column 3, is appended after the column 2 name
                            ' only when column 1 is absent; otherwise it follows the column 1
                            ' name.
                            If iAdo(1, iFiRec) < 0 Then sEnd = sAdo(3, iAdo(3, iFiRec))
                            ' The "&nbsp;" + lOu(71) connector goes only before the first name of
                            ' a record. After it tr becomes sTrc, so the second name gets sTrc
                            ' alone.
                            If tr <> sTrc Then tr = tr + "&nbsp;" + lOu(71)
                            OfbAus(tr + sDaI(0, iAdo(2, iFiRec) - 1) + " " + sDaI(1, iAdo(2, iFiRec) - 1) + sEnd)
                            ' The reference routine for the column 2 person depends on bTyp (4 to
                            ' 8, 9, or any other); the column 1 person below is chosen by boTyp48
                            ' only.
                            Select Case bTyp
                                Case 4 To 8
                                    AusRefIdP4(iAdo(2, iFiRec) - 1, 1, "")
                                Case 9
                                    AusRefIdP9(iAdo(2, iFiRec) - 1, False)
                                Case Else
                                    AusRefIdP(iAdo(2, iFiRec) - 1, " ", False, False)
                            End Select
                            tr = sTrc
                        End If
                        If iAdo(1, iFiRec) > -1 Then
                            sEnd = sAdo(3, iAdo(3, iFiRec))
                            If tr <> sTrc Then tr = tr + "&nbsp;" + lOu(71)
                            OfbAus(tr + sDaI(0, iAdo(1, iFiRec) - 1) + " " + sDaI(1, iAdo(1, iFiRec) - 1) + sEnd)
                            If boTyp48 Then
                                AusRefIdP4(iAdo(1, iFiRec) - 1, 1, "")
                            Else
                                AusRefIdP(iAdo(1, iFiRec) - 1, " ", True, False)
                            End If
                            tr = sTrc
                        End If
                        ' The record's text follows the names without any prefix.
                        If sAdo(0, iAdo(3, iFiRec)).Length > 0 Then OfbAus(sAdo(0, iAdo(3, iFiRec)))
                    End If
                    ' Only a text-only record leaves tr different from sTrc. In that case the next
                    ' record starts with ", ", after a record without text tr (the label) stays.
                    If tr <> sTrc AndAlso sAdo(0, iAdo(3, iFiRec)).Length > 0 Then tr = ", "
                    iFiRec += 1                                                     'Nächster oder Rücksprung
                    If iFiRec >= iRecAdo Then Exit Do
                Loop
                ' Closes the adoption span once for all records of the person.
                OfbAus(sSc(1, 26))
            End If
        End If
    End Sub

    '--------------------------------------------------------------------------------------------------------------
    ' <summary>
    ' Creates string with date (corresponding to settings) 
    ' </summary>
    ' <param name="j">Person index</param>
    '--------------------------------------------------------------------------------------------------------------
    Private Sub AusDatumBCDB(ByVal j As Integer, ByVal boZf As Boolean, ByVal boRT As Boolean, ByVal boBe As Boolean, ByVal trzB As String, _
                             Optional ByVal boCdb As Boolean = False, Optional ByVal boLd As Boolean = False)
        Dim sTrz As String = trzB

        ' Cleared so that boPrt shows whether an event has been written. The first written event
        ' uses trzB, every later one "<br>" with boCdb or ", " otherwise. Example: no birth,
        ' baptism with trzB, then death with ", ".
        boPrt = False
        ' Event numbers 0 to 3 are paired with offsets 3, 6, 9 and 12; baptism and burial are
        ' written only when boTauBe is set.
        AusDatumZfI(j, 0, 3, boZf, boBe, sTrz, False, False)        'Birth
        If boPrt Then sTrz = CStr(IIf(boCdb, "<br>", ", "))            'Treiber
        If boTauBe Then AusDatumZfI(j, 1, 6, boZf, boBe, sTrz, boRT, False)   'Baptism
        If boPrt Then sTrz = CStr(IIf(boCdb, "<br>", ", "))            'Treiber
        AusDatumZfI(j, 2, 9, boZf, boBe, sTrz, False, False)        'Death
        If boPrt Then sTrz = CStr(IIf(boCdb, "<br>", ", "))            'Treiber
        If boTauBe Then AusDatumZfI(j, 3, 12, boZf, boBe, sTrz, False, False) 'Burial
        ' The last date needs boLd, the old-date option, and column 64 differing from the literal
        ' "0000.00.00".
        If boLd AndAlso DfOpt.chkOldDate.Checked AndAlso sDaI(64, j) <> "0000.00.00" Then AusLastDate(j)
        ' The individual database id is skipped for bDaI(8, j) = 3, as is the further designation
        ' in AusPerson9Name.
        If boOutDbId AndAlso bDaI(8, j) <> 3 Then AusDbId(j, "I"c, True, ", ")
    End Sub

    '--------------------------------------------------------------------------------------------------------------
    ' <summary>
    ' Creates string with date (corresponding to setting)
    ' </summary>
    ' <param name="j">index to person</param>
    '--------------------------------------------------------------------------------------------------------------
    Private Sub AusDatumMD(ByVal j As Integer, ByVal boZf As Boolean, ByVal boBe As Boolean, ByVal trz As String, _
                           Optional ByVal sTd As String = "", Optional ByVal trz2 As String = "<br>")
        ' Same separator scheme as AusDatumBCDB: trz before the wedding, and trz2 (default "<br>")
        ' before the divorce once boPrt is set; sTd goes only to the wedding.
        boPrt = False
        AusDatumZfF(j, 4, 0, boZf, boBe, trz, sTd, False)       'Wedding
        If boPrt Then trz = trz2
        AusDatumZfF(j, 5, 3, boZf, boBe, trz, "", False)        'divorce
        ' The family database id uses kind "F".
        If boOutDbId Then AusDbId(j, "F"c, True, ", ")
    End Sub

End Class
