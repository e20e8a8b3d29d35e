' Writes the sorted person list (OFB.sSortP) as HTML, either into one combined file
' (OFB.oGesaFile), into one file per person (OFB.oEinzFile), or both. PrepAusPerson4 first builds
' the row templates held in the fields and then walks the entries in sort order, writing for each
' one a group header or separator, its reference line, its name, and then its parents, children,
' partners, siblings, media and places. AusEltern4 and AusEltern4Partner collect the found parents
' in aRecAll and narrow boAllF. AusAddFamGrp4 then reads both to decide whether the parents'
' shared partnership data is printed through AusAddPartnerschaftDaten4. While writing, the loop
' also fills index tables (OFB.iSortP4, OFB.sLi2Nr, OFB.iVerzA). After the loop it trims the
' reference arrays to the number of entries actually used.
Partial Public Class AusOfb

    ''' <summary>
    ''' Used twice: as the progress step for lists of 5000 or more persons, and as the row index
    ''' (the 51st entry) after which OFB.sAusAutorCode is written once.
    ''' </summary>
    Private Const iAusAutorCode As Integer = 50
    ''' <summary>
    ''' Row interval for Check_PrntTabSplit: with the option set, it is called at running numbers
    ''' 1500, 3000, 4500 and so on.
    ''' </summary>
    Private Const iTabSplit As Integer = 1500
    Private boPrntTabSplit As Boolean
    ''' <summary>
    ''' The sLeer*, sTabKopf*, sTrennG, sColGrpG and sHr fields are HTML row templates that
    ''' PrepAusPerson4 rebuilds on every run. All of them span the four columns laid out by iDx.
    ''' </summary>
    Private sLeerE As String
    Private sLeerG As String
    ''' <summary>
    ''' Upper index of the second dimension of OFB.iVerzA, so the array holds iMaxA + 1 entries
    ''' before it has to grow.
    ''' </summary>
    Private iMaxA As Integer
    Private sRpat As String
    Private boPrnt As Boolean
    ''' <summary>
    ''' When set, the per-entry "i&lt;number&gt;" anchors and the "#top" links around reference
    ''' numbers are left out.
    ''' </summary>
    Private boRefDel As Boolean
    Private sTabKopfE As String
    Private sTabKopfG As String
    Private sTrennG As String
    Private sColGrpG As String
    Private sHr As String
    Private boSouNam As Boolean
    Private boSouFam As Boolean
    Private sSkipRef As String
    Private boOutDbId As Boolean
    ''' <summary>
    ''' boAll holds the IsAllKomp4 result for the parent just handled. boAllF stays true only while
    ''' every parent found so far passed that test and OFB.boAllKomp4F is on.
    ''' </summary>
    Private boAll As Boolean
    Private boAllF As Boolean
    ''' <summary>
    ''' Indices of the parents found by AusEltern4 or AusEltern4Partner. AusAddFamGrp4 treats
    ''' exactly two entries as "both parents present".
    ''' </summary>
    Private aRecAll As ArrayList
    ''' <summary>
    ''' Header type passed to Kopfzeilen for each per-person file.
    ''' </summary>
    Private cEtyp As Char

    ''' <summary>
    ''' Order matters here: the templates and index arrays are set up before the loop, and the
    ''' reference arrays are trimmed after it. Inside the loop, BufferOpenG must come before any
    ''' OfbAus output for the entry and BufferCloseG after it.
    ''' </summary>
    Private Sub PrepAusPerson4()
        ' Personendatei nach ....Person4....HTML und TEX ausgeben
        Dim i, [iF], l, iA, iVerz As Integer
        Dim iAnU As Integer
        Dim iProMan As Boolean
        Dim lStart, lAltr As Long
        Dim sStrDel, sDum As String

        lAltr = 1 : iVerz = 0
        ' Progress interval example: 3000 persons update the status every 20 entries; 8000 persons
        ' update it every 50 (iAusAutorCode).
        iAnU = IIf(OFB.iAnzP < 5000, 20, iAusAutorCode)
        iProMan = If(OFB.bTyp = 6, If(OFB.boFotPa, True, OFB.boMedPa), False)
        Dim boChkPvK As Boolean = OFB.DfOpt.chkPvK.Checked
        ' Pixel widths of the first three columns. The fourth column takes the rest, although its
        ' spacer image is drawn 200 wide.
        Dim iDx() As Integer = New Integer() {45, 10, 25, 200} ' columns width
        Dim sSpace As String = "<span class=""lz"">&nbsp;</span></td>"
        Dim sSpace2 As String = "<span class=""lzt"">&nbsp;</span></td>"
        Dim sVgl As String = ""
        sRpat = ""
        Dim sDumL As String = "<img src=""1.gif"" width="""
        sLeerE = "<tr><td colspan=4>" & sDumL & "100"" height=""5""></td></tr>"
        ' Header row of each per-person table. Each cell carries a 5-pixel-high spacer image at
        ' the column width, so the widths hold even in empty rows.
        sTabKopfE = "<tr><td style=""width:" & iDx(0) & "px"">" & sDumL & iDx(0) & """ height=""5""></td>" &
            "<td style=""width:" & iDx(1) & "px"">" & sDumL & iDx(1) & """ height=""5""></td>" &
            "<td style=""width:" & iDx(2) & "px"">" & sDumL & iDx(2) & """ height=""5""></td>" &
            "<td>" & sDumL & iDx(3) & """ height=""5""></td></tr>"
        sLeerG = "<tr><td colspan=4>" & sDumL & "100"" height=""" & IIf(OFB.boNoKomp, "5", "1") & """></td></tr>"
        sColGrpG = "<colgroup><col width=""" & iDx(0) & """><col width=""" & iDx(1) & """><col width=""" & iDx(2) & """><col></colgroup>"
        sTrennG = "<tr><td colspan=4>" & sSpace2 & "</tr>"
        sLeerG = "<tr><td colspan=4>" & sSpace & "</tr>"
        sTabKopfG = "<tr><td style=""width:" & iDx(0) & "px"">" & sSpace2 & "<td style=""width:" & iDx(1) & "px"">" & sSpace2 & "<td style=""width:" & iDx(2) & "px"">" & sSpace2 & "<td>" & sSpace2 & "</tr>"
        ' Horizontal rule row. Its cell is left open so that callers can append an anchor before
        ' closing it with "</td></tr>".
        sHr = "<tr><td colspan=4><hr style=""width:80%; height=" & OFB.iHrHi & "px; "">"
        ' Room for the ancestor directory is only reserved when that directory is requested.
        ' Otherwise the array has a single slot and is never written.
        If OFB.boVzAhnPart Then iMaxA = 100 Else iMaxA = 0
        ReDim OFB.iVerzA(2, iMaxA)
        OFB.iAnzA = 0
        ' iSortP4 columns per entry: 0 = number of families (only filled for the ancestor
        ' directory), 1 = -1, 2 = person index, 3 = number of children who also appear in this
        ' list.
        ReDim OFB.iSortP4(3, OFB.iAnzP - 1), OFB.sLi2Nr(1, OFB.iAnzP - 1)
        '
        For i = 0 To OFB.iAnzP - 1
            OFB.iSortP4(0, i) = 0
            OFB.iSortP4(1, i) = -1
            OFB.iSortP4(2, i) = OFB.sSortP(0, i)
            OFB.iSortP4(3, i) = 0
        Next i
        '
        My.Forms.OFB.StatWrite(OFB.lMs(55))
        ' Ticks are 100-nanosecond units, so dividing by 10000 gives the start time in
        ' milliseconds for CalcRemainingTime.
        lStart = DateTime.Now.Ticks / 10000
        i = OFB.sSortP(0, 0)
        ' Types up to 3 get no subtitle. Types 4 to 6 and 7 and above build one from lOu texts
        ' plus the sDaI fields 0 and 1 of the first person in sort order. This means the list
        ' needs at least one entry here.
        If OFB.bTyp <= 3 Then OFB.sSubTit = "" Else If OFB.bTyp <= 6 Then OFB.sSubTit = OFB.Base.InsDat(OFB.lOu(OFB.bTyp - 1), IIf(OFB.bo1Elt, OFB.lOu(10), ""), "", "", "") & OFB.sDaI(0, i) & " " & OFB.sDaI(1, i) Else OFB.sSubTit = OFB.lOu(IIf(OFB.boStV, 7, 8)) & OFB.lOu(6) & OFB.Base.InsDat(OFB.lOu(IIf(OFB.bTyp = 7, 3, 5)), IIf(OFB.bo1Elt, OFB.lOu(10), ""), "", "", "") & OFB.sDaI(0, i) & " " & OFB.sDaI(1, i)
        '
        If OFB.boGesDat Then
            If boPrnt Then
                KopfzeilenPrint()
            Else
                Kopfzeilen("G"c, OFB.sOfbFiNa, "", "cu") : Titelzeilen("G"c, True) : OFB.oGesaFile.WriteLine("<table style=""width:100%""" & OFB.sBorder & ">") : OFB.oGesaFile.WriteLine(sColGrpG) : OFB.oGesaFile.WriteLine(sTabKopfG)
            End If
        End If
        '
        For [iF] = 0 To OFB.iAnzP - 1
            OFB.aSourIdNewEd.Clear() : OFB.aSourIdOutEd.Clear()
            OFB.iLfdNr = [iF] + 1
            OFB.sLi2Nr(0, [iF]) = CStr(OFB.iLfdNr)
            OFB.sLi2Nr(1, [iF]) = OFB.sSortP(3, [iF])
            '
            If OFB.iLfdNr Mod iAnU = 0 Then
                ' The remaining-time estimate is only shown once more than 500 entries are done in
                ' a list of more than 2000. Before that, the rate is left out.
                If OFB.iLfdNr > 500 AndAlso OFB.iAnzP > 2000 Then
                    My.Forms.OFB.StatWrite(OFB.Base.InsDat(OFB.lMs(56), OFB.iLfdNr.ToString("#,##0"), OFB.iAnzP.ToString("#,##0"), "", "") & "    > " & OFB.Base.GetTimecode(OFB.Base.CalcRemainingTime(lStart, OFB.iLfdNr, OFB.iAnzP)))
                Else : My.Forms.OFB.StatWrite(OFB.Base.InsDat(OFB.lMs(56), OFB.iLfdNr.ToString("#,##0"), OFB.iAnzP.ToString("#,##0"), "", "")) : End If
                My.Forms.OFB.prbMain.Value = OFB.iLfdNr : Application.DoEvents()
            End If
            '
            If OFB.boGesDat Then
                ' Print splitting takes precedence. The table split every iTabSplit rows is only
                ' checked when print splitting is not active for this output.
                If OFB.boPrntSplit AndAlso boPrnt Then Check_PrntSplit([iF]) Else If boPrntTabSplit AndAlso OFB.iLfdNr Mod iTabSplit = 0 Then Check_PrntTabSplit()
                sStrDel = IIf(boRefDel, "", "<a name=""i" & OFB.iLfdNr & """></a>")
                If OFB.boTrennlinie Then
                    '
                    If OFB.boSrt4Nam Then
                        ' With name sorting, a new group header appears whenever the first sort
                        ' key changes. No separator is written before the very first header.
                        If OFB.sSortP_N(0, [iF]) <> sVgl Then
                            sVgl = OFB.sSortP_N(0, [iF])
                            If [iF] > 0 Then OFB.oGesaFile.WriteLine(sTrennG)
                            OFB.oGesaFile.WriteLine("<tr><td colspan=4 class=""gps"">" & OFB.sSortP_N(0, [iF]) & sStrDel & "</td></tr>")
                            OFB.oGesaFile.WriteLine(sTrennG)
                        Else
                            If OFB.boNoKomp Then OFB.oGesaFile.WriteLine(sTrennG)
                            OFB.oGesaFile.WriteLine("") : If OFB.boHrNoDel Then OFB.oGesaFile.WriteLine(sHr & sStrDel & "</td></tr>")
                            If OFB.boNoKomp Then OFB.oGesaFile.WriteLine(sTrennG)
                        End If
                    Else
                        ' Headers come at reference numbers 1, 2, 4, 8, … because lAltr doubles
                        ' until it passes the number (as AusVl and AusStat): 1 is band 1, 2–3 are
                        ' band 2, 4–7 band 3, also where a band has no entry (type 5). Only the
                        ' ancestor types 4, 5, 7 have such numbers; types 6, 8 ("1.1.2") get none.
                        If OFB.bTyp <> 6 AndAlso OFB.bTyp <> 8 AndAlso CLng(OFB.sSortP(3, [iF])) >= lAltr Then
                            Do While CLng(OFB.sSortP(3, [iF])) >= lAltr : lAltr = lAltr * 2 : iVerz += 1 : Loop
                            If [iF] > 0 Then OFB.oGesaFile.WriteLine(sTrennG)
                            ' Because lAltr carries over between entries, a jump in reference
                            ' numbers skips bands. For example, going from 3 to 9 doubles lAltr
                            ' from 4 to 8 to 16 and raises iVerz from 2 to 4, so only the header
                            ' for band 4 is written.
                            OFB.oGesaFile.WriteLine("<tr><td colspan=4 class=""gps"">" & OFB.Base.InsDat(OFB.lOu(105), iVerz, "", "", "") & sStrDel & "</td></tr>")
                            OFB.oGesaFile.WriteLine(sTrennG)
                        Else
                            If OFB.boNoKomp Then OFB.oGesaFile.WriteLine(sTrennG)
                            OFB.oGesaFile.WriteLine("") : If OFB.boHrNoDel Then OFB.oGesaFile.WriteLine(sHr & sStrDel & "</td></tr>")
                            If OFB.boNoKomp Then OFB.oGesaFile.WriteLine(sTrennG)
                        End If
                    End If
                Else
                    ' Without separator lines, the extra spacing row is skipped before the first
                    ' entry only.
                    If [iF] > 0 AndAlso OFB.boNoKomp Then OFB.oGesaFile.WriteLine(sTrennG)
                    OFB.oGesaFile.WriteLine("") : If OFB.boHrNoDel Then OFB.oGesaFile.WriteLine(sHr & sStrDel & "</td></tr>")
                    If OFB.boNoKomp Then OFB.oGesaFile.WriteLine(sTrennG)
                End If
            End If
            '
            If OFB.boEinDat Then
                ' A per-person file is named sFiNaE & running number & sFiEx, so entry 7 gets its
                ' own file with 7 in its name.
                Kopfzeilen(cEtyp, OFB.sFiNaE & OFB.iLfdNr & OFB.sFiEx, CStr(OFB.iLfdNr), "cu")
                OFB.oEinzFile.WriteLine("<table style=""width:100%""" & OFB.sBorder & ">")
                OFB.oEinzFile.WriteLine(RelLinks(sTabKopfE, "<img src="""))
            End If
            '
            iA = OFB.sSortP(0, [iF]) : sDum = ""
            If OFB.bTyp = 2 AndAlso iA = -1 Then iA = CInt(OFB.sSortP(6, [iF])) ' type 2 "U" row: the mother of children without father
            ' The extra text after the reference number is only filled when sSortP column 4 holds
            ' a value above 1. InsDat fills lOu(107) with columns 4 and 5.
            If OFB.bo1List AndAlso 1 < CInt(OFB.sSortP(4, [iF])) Then sDum = OFB.Base.InsDat(OFB.lOu(107), OFB.sSortP(4, [iF]), OFB.sSortP(5, [iF]), "", "")
            sSkipRef = OFB.sSortP(3, [iF])
            '
            If OFB.boGesDat Then
                ' The combined file links the reference number back to "#top" unless boRefDel is
                ' set. The per-person file never gets that link.
                If boRefDel Then
                    OFB.oGesaFile.WriteLine("<tr><td colspan=4>" & OFB.sSc(0, 44) & OFB.sSortP(3, [iF]) & OFB.sSc(1, 44) & sDum & "</td></tr>")
                Else
                    OFB.oGesaFile.WriteLine("<tr><td colspan=4><a href=""#top"">" & OFB.sSc(0, 44) & OFB.sSortP(3, [iF]) & OFB.sSc(1, 44) & "</a>" & sDum & "</td></tr>")
                End If
            End If
            If OFB.boEinDat Then
                OFB.oEinzFile.WriteLine("<tr><td colspan=4>" & OFB.sSc(0, 44) & OFB.sSortP(3, [iF]) & OFB.sSc(1, 44) & sDum & "</td>")
            End If
            '
            BufferOpenG()
            '
            OfbAus("<tr><td>&nbsp;</td>")
            OfbAus("<td colspan=3>" & AusNameSex(iA, 0, OFB.bNamFrm, OFB.boDf(0, 24), OFB.boNamNl, True, True, True, boSouNam AndAlso OFB.boDf(0, 11), OFB.boAltNamInKlam))
            '
            If Not OFB.boEltern Then AusRefIdP4(iA, 0, "")
            AusPerson4(iA)
            ' Infos:
            If [iF] = iAusAutorCode Then OfbAus(OFB.sAusAutorCode)

            ' 1. Elternschaft / Partner ausgeben
            If OFB.boEltern Then AusEltern4(iA)
            ' 2. Kinder/Familien anzeigen
            OFB.iAnzK = 0 : OFB.iAnzF = 0
            ' Type 2 has a row per family (sSortP 4, partner in 6): its children and its marriage only, as type 9.
            If OFB.bTyp = 2 AndAlso Not OFB.sDaI(26, iA).StartsWith("I_OFB_") Then SelectKinder29(CInt(OFB.sSortP(0, [iF])), CInt(OFB.sSortP(6, [iF])), CInt(OFB.sSortP(4, [iF]))) Else SelectKind4(iA) ' Kinder heraussuchen
            ' For type 2, the family number from sSortP column 4 limits SelectPartner to that
            ' row's family. Other types pass -2.
            If OFB.boPartner AndAlso 0 < OFB.iRecFd Then SelectPartner(iA, OFB.sSortF, OFB.iAnzF, False, If(OFB.bTyp = 2, CInt(OFB.sSortP(4, [iF])), -2))
            ' Index Personen mit Kind:
            If 0 < OFB.iAnzK Then
                For l = 0 To OFB.iAnzK - 1
                    ' Linear search: each child is counted at most once, thanks to Exit For. A
                    ' child who is not an entry of this list adds nothing. The cost grows with
                    ' children times persons.
                    For i = 0 To OFB.iAnzP - 1 : If OFB.sSortP(0, i) = OFB.sSortK(0, l) Then OFB.iSortP4(3, [iF]) += 1 : Exit For
                    Next i
                Next l
            End If
            ' Verzeichnis der eigenen Ahnen:
            If 0 < OFB.iAnzF AndAlso OFB.boVzAhnPart Then
                OFB.iSortP4(0, [iF]) = OFB.iAnzF
                For l = 0 To OFB.iAnzF - 1
                    ' Growth happens only when iAnzA is past the last slot. For example, with
                    ' iMaxA = 100, slot 100 is still written, and entry 101 triggers the ReDim by
                    ' OFB.E50.
                    If iMaxA < OFB.iAnzA Then iMaxA += OFB.E50 : ReDim Preserve OFB.iVerzA(2, iMaxA)
                    ' Each directory entry stores the list row, the 1-based family number of this
                    ' person, and column 3 of that family's sSortF row.
                    OFB.iVerzA(0, OFB.iAnzA) = [iF] : OFB.iVerzA(1, OFB.iAnzA) = l + 1 : OFB.iVerzA(2, OFB.iAnzA) = OFB.sSortF(3, l) : OFB.iAnzA += 1
                Next l
            End If
            ' 3. Kind- sowie Partnerdaten anzeigen
            If boChkPvK Then
                If 0 < OFB.iAnzF Then AusPartner4()
                If 0 < OFB.iAnzK AndAlso OFB.boKind4 Then AusKindDaten(OFB.sSortF, OFB.iAnzF)
            Else
                If 0 < OFB.iAnzK AndAlso OFB.boKind4 Then AusKindDaten(OFB.sSortF, OFB.iAnzF)
                If 0 < OFB.iAnzF Then AusPartner4()
            End If
            ' 4. Geschwisterdaten anzeigen
            If [iF] = 0 AndAlso OFB.boGeschw Then AusGeschwister4(iA)
            ' 5. Medienfinformationen :
            AusMedien("O"c) ' what the radios place at the end
            ' 6. Ortschaften (type 3) with their map links
            If OFB.boPlaces(0) Then AusPlaces3(iA)

            ' Closes the buffer opened by BufferOpenG for this entry. The functions-list check and
            ' the file footer follow outside the buffer.
            BufferCloseG()
            '
            If OFB.boFuNoEdList AndAlso OFB.aSourIdNewEd.Count > 0 Then AusSourFuNoEd()
            If OFB.boEinDat Then
                OFB.oEinzFile.WriteLine(OFB.sLast)
            End If
            Fusszeilen("E"c)
        Next [iF]
        OFB.aSourIdNewEd.Clear() : OFB.aSourIdOutEd.Clear()
        '
        If OFB.iAnzRp > 0 Then ReDim Preserve OFB.iRefVerzP(2, OFB.iAnzRp - 1)
        If OFB.iAnzRe > 0 Then ReDim Preserve OFB.iRefVerzE(1, OFB.iAnzRe - 1)
        If OFB.iAnzPall > 0 Then ReDim Preserve OFB.iRefPall(OFB.iAnzPall - 1)
    End Sub


    ''' <summary>
    ''' gp 0 and 1 come from the parent writers and need the family record found through
    ''' GetFamRecId. gp 2 and 3 receive a family index directly.
    ''' </summary>
    Private Sub AusAddFamGrp4(ByVal idx As Integer, ByVal gp As Integer, sT As String, sVor As String)
        ' Ausgabe Zusatz-Informationen für jede Familie
        Select Case gp
            Case 0, 1
                ' Combined partnership data is only written when both parents were found and all
                ' of them passed IsAllKomp4. If GetFamRecId returns -1, nothing is written.
                If boAllF AndAlso 2 = aRecAll.Count Then
                    Dim l As Integer = GetFamRecId(idx, aRecAll)
                    If -1 < l Then AusAddPartnerschaftDaten4(l, sT, sVor) : OFB.aRefAllDatF.Add(l)
                End If
            Case 2, 3
                ' With both parents complete, the combined data replaces the date and id output
                ' below, hence Exit Sub.
                If boAllF AndAlso 2 = aRecAll.Count Then AusAddPartnerschaftDaten4(idx, sT, sVor) : OFB.aRefAllDatF.Add(idx) : Exit Sub
                AusDatumZfF(idx, 4, 0, False, False, sVor, sT, False)
                AusDatumZfF(idx, 5, 3, False, False, OFB.sTrK, "", False)
                If boOutDbId Then AusDbId(idx, "F"c, True, ", ")
        End Select
    End Sub
    ''' <summary>
    ''' k stays 0, so the options and output order are always taken from row 0 of OFB.boDf and
    ''' OFB.bOutF.
    ''' </summary>
    Private Sub AusAddPartnerschaftDaten4(j As Integer, sTd As String, sVor As String)
        Dim sTab As String : Dim i, k As Integer
        Dim boMed As Boolean = False
        sTab = OFB.sTrO
        ' Datum und Ort von Verlobung, Heirat, Scheidung, Eheaufhebung anzeigen
        k = 0
        Dim sTr As String = OFB.sTrK
        AusDatumMD(j, OFB.boDf(k, 12), False, sVor, sTd, sTr)
        ' Column 5 of OFB.boDaF decides between the full field list in OFB.bOutF order and, when
        ' it is false, just the database id.
        If OFB.boDaF(5, j) Then
            If OFB.boFontDf Then OfbAus(OFB.sSc(0, 17))
            OFB.boPrt = False
            For i = 0 To OFB.bAnzOutF - 1
                Select Case OFB.bOutF(k, i)
                    Case 0
                    Case 1 ' 'Berufe'
                        If 0 < OFB.iRecSf Then AusSpGroupF(OFB.iDaF(0, j), sTab, boMed, True)
                    Case 2 ' "Name" :
                        ' Labels have their "<br>" removed, and values have "<br>" replaced by
                        ' OFB.sTrK, so every item stays on one line.
                        If 0 < OFB.sDaF(8, j).Length Then AusWeiBezStd(sTab & OFB.sNam(23).Replace("<br>", ""), 32, OFB.sDaF(8, j).Replace("<br>", OFB.sTrK), 7, "") : boMed = True
                    Case 3 ' "Namensbildung" :
                        If 0 < OFB.sDaF(9, j).Length Then AusWeiBezStd(sTab & OFB.sNam(15).Replace("<br>", ""), 32, OFB.sDaF(9, j).Replace("<br>", OFB.sTrK), 7, "") : boMed = True
                    Case 4 ' "SoundexFam" :
                        ' The family soundex line is suppressed when boSouFam is set.
                        If 0 < OFB.sDaF(12, j).Length AndAlso Not boSouFam Then OfbAusRef(sTab & OFB.sNam(26).Replace("<br>", "") & OFB.sDaF(12, j).Replace("<br>", OFB.sTrK) & OFB.sNamSo(3)) : boMed = False
                        '
                    Case 5 ' "EheX"
                        If 0 < OFB.sDaF(6, j).Length Then OfbAusRef(sTab & OFB.sNam(24).Replace("<br>", "") & OFB.sDaF(6, j) & OFB.sNamNo(1)) : boMed = False

                    Case 6 ' "Text"' Infotext zur Partnerschaft
                        If 0 < OFB.sDaF(18, j).Length Then OfbAus(OFB.sNam(0).Replace("<br>", "") & OFB.sSc(0, 20) & OFB.sDaF(18, j).Replace("<br>", OFB.sTrK) & OFB.sSc(1, 20)) : boMed = False
                End Select
            Next i
            If OFB.boFontDf Then OfbAus(OFB.sSc(1, 17))
        Else
            If boOutDbId Then AusDbId(j, "F"c, True, sTab)
        End If
    End Sub

    ''' <summary>
    ''' Extra person fields are written in the order given by OFB.bOutI. k is never assigned, so row
    ''' 0 of the options is always used.
    ''' </summary>
    Private Sub AusAddPersonDaten4(j As Integer)
        Dim sTab As String
        Dim i, k As Integer
        Dim boMed As Boolean = False
        Dim e As Integer
        sTab = OFB.sTrO
        AusKindOption(j, OFB.boDf(0, 15), 24)
        ' zusätzlichen Infos ausgeben:
        If OFB.boFontDf Then OfbAus(OFB.sSc(0, 17))
        OFB.boPrt = False

        For i = 0 To OFB.bAnzOutI - 1
            Select Case OFB.bOutI(k, i)
                Case 0
                Case 2 ' "Hinweis"
                    If 0 < OFB.sDaI(15, j).Length Then
                        ' The hint is written whether or not boDaI column 5 is set. It drops the
                        ' first OFB.bNam2(1) characters, so a stored hint shorter than that makes
                        ' Substring throw.
                        OfbAus(sTab & OFB.sNam(5).Replace("<br>", "") & OFB.sSc(0, 27) & OFB.sDaI(15, j).Substring(OFB.bNam2(1)) & OFB.sSc(1, 27) & OFB.sNam2(1)) : boMed = False
                    End If
                Case Else
                    ' All items other than the hint are only written when column 5 of OFB.boDaI is
                    ' true for the person.
                    If OFB.boDaI(5, j) Then
                        Select Case OFB.bOutI(k, i)
                            Case 1 ' "Beruf"
                                ' The option flag picks one of two sDaI columns for the same item.
                                ' For example, boDf(0,30) selects column 71 instead of 70.
                                e = IIf(OFB.boDf(k, 30), 71, 70)
                                If 0 < OFB.sDaI(e, j).Length Then AusWeiBezStd(sTab & OFB.sNam(33).Replace("<br>", ""), 41, OFB.sDaI(e, j).Replace("<br>", OFB.sTrK), 6, "") : boMed = False
                            Case 3 ' "Namensbildung" :
                                e = IIf(OFB.boDf(k, 23), 37, 18)
                                If 0 < OFB.sDaI(e, j).Length Then
                                    ' Only the alternative column (37) has its "<br>" replaced by
                                    ' OFB.sTrK. Column 18 is passed through unchanged. Items 4 and
                                    ' 6 follow the same pattern.
                                    If e = 37 Then AusWeiBezStd(sTab & OFB.sNam(9).Replace("<br>", ""), 28, OFB.sDaI(e, j).Replace("<br>", OFB.sTrK), 6, "") Else AusWeiBezStd(sTab & OFB.sNam(9).Replace("<br>", ""), 28, OFB.sDaI(e, j), 6, "")
                                    boMed = False
                                End If
                            Case 4 ' "mNamensbildung" :
                                e = IIf(OFB.boDf(k, 23), 38, 20)
                                If 0 < OFB.sDaI(e, j).Length Then
                                    If e = 38 Then AusWeiBezStd(sTab & OFB.sNam(8).Replace("<br>", ""), 29, OFB.sDaI(e, j).Replace("<br>", OFB.sTrK), 6, "") Else AusWeiBezStd(sTab & OFB.sNam(8).Replace("<br>", ""), 29, OFB.sDaI(e, j), 6, "")
                                    boMed = False
                                End If
                            Case 5 ' "Ereignis" :
                                If 0 < OFB.sDaI(22, j).Length Then AusWeiBezStd(sTab & OFB.sNam(1).Replace("<br>", ""), 31, OFB.sDaI(22, j).Replace("<br>", OFB.sTrK), 6, "") : boMed = False
                            Case 6 ' "Quelle" :
                                e = IIf(OFB.boDf(k, 22), 40, 16)
                                If 0 < OFB.sDaI(e, j).Length Then
                                    If e = 40 Then AusWeiBezStd(sTab & OFB.sNam(2).Replace("<br>", ""), 31, OFB.sDaI(e, j).Replace("<br>", OFB.sTrK), 6, "") Else AusWeiBezStd(sTab & OFB.sNam(2).Replace("<br>", ""), 31, OFB.sDaI(e, j), 6, "")
                                    boMed = False
                                End If
                            Case 7 ' "Soundex" :
                                ' The personal soundex line is suppressed when boSouNam is set.
                                If 0 < OFB.sDaI(23, j).Length AndAlso Not boSouNam Then OfbAusRef(sTab & OFB.sNam(10).Replace("<br>", "") & OFB.sDaI(23, j).Replace("<br>", OFB.sTrK) & OFB.sNamSo(0)) : boMed = False

                            Case 8 ' "Namenshinweis"
                                If 0 < OFB.sDaI(21, j).Length Then AusWeiBezStd(sTab & OFB.sNam(6).Replace("<br>", ""), 30, OFB.sDaI(21, j).Replace("<br>", OFB.sTrK), 6, "") : boMed = False
                            Case 9 ' "Diverse"
                                If 0 < OFB.iRecDg Then AusDiverse(OFB.iDaI(0, j), sTab, boMed, True)
                            Case 10 ' "Berufe"
                                If 0 < OFB.iRecSi Then AusSpGroupI(OFB.iDaI(0, j), sTab, boMed, False, True)
                            Case 11 ' "Wohnort"
                                If 0 < OFB.sDaI(29, j).Length Then AusWeiBezStd(sTab & OFB.sNam(13).Replace("<br>", ""), 32, OFB.sDaI(29, j).Replace("<br>", OFB.sTrK), 6, "") : boMed = True
                            Case 12 ' "Wohnadresse :
                                If 0 < OFB.sDaI(30, j).Length Then AusWeiBezStd(sTab & OFB.sNam(14).Replace("<br>", ""), 32, OFB.sDaI(30, j).Replace("<br>", OFB.sTrK), 6, "") : boMed = True
                            Case 13 ' "Wohnkoordinaten :
                                If 0 < OFB.sDaI(31, j).Length Then AusWeiBezStd(sTab & OFB.sNam(15).Replace("<br>", ""), 32, OFB.sDaI(31, j).Replace("<br>", OFB.sTrK), 6, "") : boMed = True

                            Case 14 ' "SoundexAdr" :
                                If 0 < OFB.sDaI(17, j).Length Then OfbAusRef(sTab & OFB.sNam(16).Replace("<br>", "") & OFB.sDaI(17, j) & OFB.sNamNo(0)) : boMed = False

                            Case 15 ' "Text" Personeninfotext :
                                If 0 < OFB.sDaI(25, j).Length Then OfbAus(OFB.sNam(0).Replace("<br>", "") & OFB.sSc(0, 20) & OFB.sDaI(25, j).Replace("<br>", OFB.sTrK) & OFB.sSc(1, 20)) : boMed = False
                        End Select
                    End If
            End Select
        Next
        ' Adoption data is appended after all items when row 0, column 26 of OFB.boDf is set.
        If OFB.boDf(k, 26) Then AusAdop(j, False, ", ")
        If OFB.boFontDf Then OfbAus(OFB.sSc(1, 17))
    End Sub

    ''' <summary>
    ''' The father's reference (iDaI column 2) is checked first, then the mother's (column 1).
    ''' Stored values are 1-based, and 0 means none. The first parent found opens the row and the
    ''' second is joined with "&lt;br&gt;".
    ''' </summary>
    Private Sub AusEltern4(ByVal k As Integer)
        ' Eltern-Daten ausgeben
        Dim iP, j As Integer
        boAllF = OFB.boAllKomp4F
        Dim b1stP As Boolean = False
        aRecAll.Clear()
        For j = 0 To 1
            Dim itp As Integer = IIf(j = 0, 2, 1)
            If OFB.iDaI(itp, k) > 0 Then
                iP = OFB.iDaI(itp, k) - 1
                If -1 < iP Then
                    Dim sDst As String
                    If Not b1stP Then sDst = "<tr><td>&nbsp;</td><td colspan=3>" : b1stP = True Else sDst = "<br>"
                    aRecAll.Add(iP)
                    boAll = IsAllKomp4(iP)
                    ' boAllF starts from the global option and is cleared as soon as one found
                    ' parent fails IsAllKomp4.
                    boAllF = boAllF AndAlso boAll
                    OfbAus(sDst & OFB.sSc(0, 0) & OFB.lOu(103 + j) & OFB.sSc(1, 0) & AusNameSex(iP, 2, OFB.bNamFrmOt3, False, False, False, False, True, boSouNam AndAlso OFB.boDf(0, 11) AndAlso boAll, OFB.boAltNamInKlam))
                    AusAddPersGrp24(iP, 1, "", boAll, False, False) ' Zusatzinformationen nach Eltern ausgeben
                End If
            End If
        Next j
        ' With fewer than two parents in aRecAll, this call writes nothing for gp 0.
        AusAddFamGrp4(k, 0, "", "<br>") ' Zusatzinformationen nach Partner ausgeben
        ' The row is only closed if a parent opened it, so a person without parents adds no row.
        If b1stP Then OfbAus("</td></tr>")
    End Sub
    ''' <summary>
    ''' Same parent search as AusEltern4, but written inline into the open cell with gp 3: the first
    ''' parent follows the lOu(106) label and the second is joined with " &amp; ".
    ''' </summary>
    Private Sub AusEltern4Partner(ByVal k As Integer)
        ' Eltern-Daten ausgeben
        Dim iP, j As Integer, s As String = "<br><span class=""fn"">" & OFB.lOu(106) & "</span>"
        boAllF = OFB.boAllKomp4F
        aRecAll.Clear()
        For j = 0 To 1
            Dim itp As Integer = IIf(j = 0, 2, 1)
            If OFB.iDaI(itp, k) > 0 Then
                iP = OFB.iDaI(itp, k) - 1
                If -1 < iP Then
                    aRecAll.Add(iP)
                    boAll = IsAllKomp4(iP)
                    boAllF = boAllF AndAlso boAll
                    AusAddPersGrp24(iP, 3, s, boAll, False, OFB.boPartnPlac)
                    s = " <b>&</b> "
                End If
            End If
        Next j
        ' gp 1 behaves like gp 0 in AusAddFamGrp4. The family data only appears when both parents
        ' are in aRecAll and boAllF is still true.
        AusAddFamGrp4(k, 1, "", "") ' Zusatzinformationen nach Partner ausgeben
    End Sub
    '
End Class
