' Index lists: the sort rows of one list type (sSortR), the detailed list of non-person types
' and the lists of notes, repositories, places and sources.
Partial Public Class AusVl

    ' Builds sSortR for list type bVzTyp (0 reference number, 1 record, 2 text, 3 sort text,
    ' 4-6 sort keys) and from it sVerzLst.
    Private Sub Prep_sSortR()
        Dim iMax As Integer = Math.Max(100, 2 * (OFB.iAnzRp + OFB.iAnzRe) + 30)
        Dim r, id As Integer
        bIdxR = 6
        ReDim sSortR(bIdxR, iMax)
        iAnzR = 0 : iAnzV = 0
        Select Case bVzTyp
            Case 0, 1, 2, 14, 24
                For id = 0 To OFB.iAnzRp - 1
                    r = OFB.iRefVerzP(1, id)
                    If bVzTyp = 0 AndAlso OFB.sDaI(19, r) <> "M" Then Continue For
                    If bVzTyp = 1 AndAlso OFB.sDaI(19, r) <> "F" Then Continue For
                    If bVzTyp = 24 AndAlso OFB.sDaI(64, r) < OFB.sChanDate Then Continue For
                    If iAnzR + 2 > iMax Then iMax += OFB.P100 : ReDim Preserve sSortR(bIdxR, iMax)
                    Dim sN As String = If(bVzTyp = 14 AndAlso OFB.sDaI(2, r).Length > 0, OFB.sDaI(2, r), OFB.sDaI(1, r))
                    Dim sT As String = sN & ", " & OFB.sDaI(0, r)
                    sSortR(0, iAnzR) = OFB.iRefVerzP(0, id).ToString.PadLeft(6, "0"c)
                    sSortR(1, iAnzR) = r.ToString.PadLeft(6, "0"c)
                    ' "Name, Given ( begin - end )" with 10-character dates, as PrepDate2Person cuts it.
                    sSortR(2, iAnzR) = sT & If(DsHid(OFB.bDaI(8, r), 0), " ( 0000.00.00 - 0000.00.00 )", PrepPerson(r).Substring((OFB.sDaI(1, r) & ", " & OFB.sDaI(0, r)).Length))
                    sSortR(3, iAnzR) = sT
                    sSortR(6, iAnzR) = OFB.sDaI(0, r)
                    iAnzR += 1
                Next
            Case 12, 13
                ' The couples of the families, sorted by husband (12) or by wife (13).
                For id = 0 To OFB.iAnzRe - 1
                    r = OFB.iRefVerzE(1, id)
                    Dim p1 As Integer = OFB.iDaF(If(bVzTyp = 12, 1, 2), r) - 1, p2 As Integer = OFB.iDaF(If(bVzTyp = 12, 2, 1), r) - 1
                    If p1 < 0 OrElse p2 < 0 Then Continue For
                    If iAnzR + 2 > iMax Then iMax += OFB.E300 : ReDim Preserve sSortR(bIdxR, iMax)
                    sSortR(0, iAnzR) = OFB.iRefVerzE(0, id).ToString.PadLeft(6, "0"c)
                    sSortR(1, iAnzR) = p1.ToString.PadLeft(6, "0"c)
                    sSortR(2, iAnzR) = OFB.sDaI(1, p1) & ", " & OFB.sDaI(0, p1) & " " & OFB.sSignC(4) & " " & OFB.sDaI(1, p2) & ", " & OFB.sDaI(0, p2)
                    sSortR(3, iAnzR) = sSortR(2, iAnzR)
                    ' With chkOrtPart the marriage place follows the couple in the shown text only.
                    If boVzOrtPart AndAlso OFB.sDaF(1, r).Length > 0 AndAlso Not DsHid(OFB.bDaF(4, r), 2) Then sSortR(2, iAnzR) &= " (" & OFB.sDaF(1, r) & ")"
                    iAnzR += 1
                Next
            Case 3 : Prep_sSortR_0123_Vnam(0, iMax)
            Case 22 : Prep_sSortR_0123_Vnam(55, iMax)
            Case 4, 16 : Prep_sSortR_0123_Nnam(1, iMax)
            Case 5 : Prep_sSortR_0123_Loc_Occ(20, iMax)
            Case 6 : Prep_sSortR_0123_Loc_Occ(16, iMax)
            Case 15 : Prep_sSortR_0123_Loc_Occ(18, iMax)
            Case 17 : Prep_sSortR_0123_Loc_Occ(24, iMax)
            Case 21 : Prep_sSortR_0123_Loc_Occ(65, iMax)
            Case 23 : Prep_sSortR_0123_Loc_Occ(70, iMax)
            Case 9
                For Each c As Integer In {4, 7, 10, 13} : Prep_sSortR_0123_Loc_Occ(c, iMax) : Next
                If OFB.boOrt(7) Then TransEvResiOrt2sSortR("I"c, iMax)
                If OFB.boOrt(8) Then TransEvResiOrt2sSortR("F"c, iMax)
                Prep_sSortR_23_Loc()
            Case 19 : If OFB.boOrt(9) Then TransEvResiOrt2sSortR("A"c, iMax)
            Case 20 : If OFB.boOrt(10) Then TransEvResiOrt2sSortR("W"c, iMax)
            Case 18
                ' Year days: births and deaths of the persons, marriages of the families, as chosen.
                For id = 0 To OFB.iAnzRp - 1
                    r = OFB.iRefVerzP(1, id)
                    If iAnzR + 3 > iMax Then iMax += OFB.P100 : ReDim Preserve sSortR(bIdxR, iMax)
                    If OFB.chkJaTaBirt.Checked Then AddYearDayRow(OFB.iRefVerzP(0, id), r, OFB.sDaI(3, r), 0, OFB.sDaI(1, r) & ", " & OFB.sDaI(0, r), OFB.iRefVerzP(2, id))
                    If OFB.chkJaTaDeat.Checked Then AddYearDayRow(OFB.iRefVerzP(0, id), r, OFB.sDaI(9, r), 1, OFB.sDaI(1, r) & ", " & OFB.sDaI(0, r), OFB.iRefVerzP(2, id))
                Next
                For id = 0 To If(OFB.chkJaTaMarr.Checked, OFB.iAnzRe, 0) - 1
                    r = OFB.iRefVerzE(1, id)
                    If iAnzR + 2 > iMax Then iMax += OFB.E300 : ReDim Preserve sSortR(bIdxR, iMax)
                    Dim p1 As Integer = OFB.iDaF(1, r) - 1, p2 As Integer = OFB.iDaF(2, r) - 1
                    AddYearDayRow(OFB.iRefVerzE(0, id), r, OFB.sDaF(0, r), 2, If(p1 > -1, OFB.sDaI(1, p1) & ", " & OFB.sDaI(0, p1), "") & " " & OFB.sSignC(4) & " " & If(p2 > -1, OFB.sDaI(1, p2) & ", " & OFB.sDaI(0, p2), ""))
                Next
            Case 7, 8, 10
                Dim c As Integer = If(bVzTyp = 7, 3, 9)
                If bVzTyp = 10 Then
                    For id = 0 To OFB.iAnzRe - 1
                        r = OFB.iRefVerzE(1, id)
                        If OFB.sDaF(0, r) = "0000.00.00" OrElse DsHid(OFB.bDaF(4, r), 1) Then Continue For
                        If iAnzR + 2 > iMax Then iMax += OFB.E300 : ReDim Preserve sSortR(bIdxR, iMax)
                        Dim p As Integer = Math.Max(OFB.iDaF(1, r), OFB.iDaF(2, r)) - 1
                        AddDateRow(OFB.iRefVerzE(0, id), If(p > -1, p, 0), OFB.sDaF(0, r), If(p > -1, " " & OFB.sDaI(1, p) & ", " & OFB.sDaI(0, p), ""))
                    Next
                Else
                    For id = 0 To OFB.iAnzRp - 1
                        r = OFB.iRefVerzP(1, id)
                        If OFB.sDaI(c, r) = "0000.00.00" OrElse DsHid(OFB.bDaI(8, r), 1) Then Continue For
                        If iAnzR + 2 > iMax Then iMax += OFB.P100 : ReDim Preserve sSortR(bIdxR, iMax)
                        AddDateRow(OFB.iRefVerzP(0, id), r, OFB.sDaI(c, r), " " & OFB.sDaI(1, r) & ", " & OFB.sDaI(0, r))
                    Next
                End If
        End Select
        If iAnzR = 0 Then Exit Sub
        ReDim Preserve sSortR(bIdxR, Math.Max(iMax, iAnzR))
        For i As Integer = 0 To iAnzR - 1
            For k As Integer = 0 To bIdxR
                If sSortR(k, i) Is Nothing Then sSortR(k, i) = ""
            Next
        Next
        If bVzTyp = 18 Then Prep_sVerzLst_JahrTag() Else Prep_sVerzLst_Namen()
    End Sub

    ' One year day of a date with month and day; column 3 the sort key month, day, year, event, record;
    ' column 1 the kind of reference t (0 the person's own entry) before the entry number.
    Private Sub AddYearDayRow(ByVal iNr As Integer, ByVal r As Integer, ByVal sDat As String, ByVal e As Integer, ByVal sNam As String, Optional ByVal t As Integer = 0)
        If sDat.Substring(5, 2) = "00" OrElse sDat.EndsWith("00") OrElse DsHid(If(e = 2, OFB.bDaF(4, r), OFB.bDaI(8, r)), 1) Then Exit Sub
        sSortR(0, iAnzR) = iNr.ToString.PadLeft(6, "0"c)
        sSortR(1, iAnzR) = t & sSortR(0, iAnzR)
        sSortR(2, iAnzR) = sDat.Substring(0, 4) & " " & OFB.sJaTaEven(e) & " " & sNam
        sSortR(3, iAnzR) = sDat.Substring(5) & "." & sDat.Substring(0, 4) & e & r.ToString.PadLeft(6, "0"c)
        sSortR(4, iAnzR) = If(OFB.cmbJaTaSort.SelectedIndex = 1, CStr(e), sNam.ToUpper)
        iAnzR += 1
    End Sub

    ' Data protection as the entries apply it (BuildDateEP, AusDatumZfI) to the mark of a person (bDaI 8)
    ' or family (bDaF 4): t 0 dates replaced or suppressed, 1 also cut to the year, 2 places.
    Private Function DsHid(ByVal m As Integer, ByVal t As Integer) As Boolean
        If m = 3 OrElse (m = 2 AndAlso t > 0) Then Return True
        Return m = 9 AndAlso If(t = 2, OFB.boDs1(4), OFB.boDs1(0) OrElse OFB.boDs1(3) OrElse (t = 1 AndAlso OFB.boDs1(6)))
    End Function

    ' sVerzLst as AusVzlFilesJahrTag reads it: 0 day, 1 the entry with the reference of its own
    ' entry (else its first), 2 and 4 the keys of cmbJaTaSort (event or surname, then year), 3 the month 1 to 12.
    Private Sub Prep_sVerzLst_JahrTag()
        SortString_2Z(sSortR, 0, iAnzR - 1, 3, 1, True)
        ReDim sVerzLst(4, iAnzR - 1)
        For i As Integer = 0 To iAnzR - 1
            If i > 0 AndAlso sSortR(3, i) = sSortR(3, i - 1) Then Continue For
            Dim n As Integer = CInt(sSortR(0, i))
            sVerzLst(0, iAnzV) = sSortR(3, i).Substring(3, 2)
            sVerzLst(1, iAnzV) = sSortR(2, i) & If(boRefDel, sKl(2) & OFB.sPreNr & (n + OFB.iAdNr) & sKl(3), " <a href=""" & OFB.AusO.AddSd(n, False) & OFB.sFiNaE & n & OFB.sFiEx & sKl(0) & OFB.sPreNr & (n + OFB.iAdNr) & sKl(1))
            sVerzLst(2, iAnzV) = sSortR(4, i)
            sVerzLst(3, iAnzV) = CInt(sSortR(3, i).Substring(0, 2)).ToString
            sVerzLst(4, iAnzV) = sSortR(2, i).Substring(0, 4)
            iAnzV += 1
        Next
        ReDim Preserve sVerzLst(4, iAnzV - 1)
    End Sub

    Private Sub AddDateRow(ByVal iNr As Integer, ByVal r As Integer, ByVal sDat As String, ByVal sNam As String)
        sSortR(0, iAnzR) = iNr.ToString.PadLeft(6, "0"c)
        sSortR(1, iAnzR) = r.ToString.PadLeft(6, "0"c)
        sSortR(2, iAnzR) = sDat & If(boVzDatNam, sNam, "")
        sSortR(3, iAnzR) = sDat
        iAnzR += 1
    End Sub

    ' " (* 1850, + 1910)" behind a name of the person lists.
    ' Detailed list of a non-person type: each entry with the reference numbers of its persons.
    Private Sub AusVzlFilesDetaList(ByVal boDeta As Boolean)
        Dim sFiExt As String = OFB.sFiEx & "#mid"" target=""main"
        Dim k As Integer = 0
        For i As Integer = 0 To iAnzV - 1
            If sVerzLst(3, i) <> "" AndAlso boVzSplit AndAlso sVzSplLast >= "A" AndAlso sVzSplLast < "X" Then SplitVzlist("D"c)
            If sVerzLst(3, i) <> "" AndAlso boVzSplit Then sVzSplLast = sVerzLst(3, i)(0)
            Dim sRef As String = "", nr As New SortedSet(Of Integer)
            Do While k < iAnzR AndAlso sSortR(3, k).ToUpper <> sVerzLst(1, i).ToUpper
                k += 1
            Loop
            ' Each entry number once and ascending, as in the standard list (sSortR is not sorted here).
            Do While k < iAnzR AndAlso sSortR(3, k).ToUpper = sVerzLst(1, i).ToUpper
                nr.Add(CInt(sSortR(0, k)))
                k += 1
            Loop
            For Each n As Integer In nr
                If boRefDel Then
                    sRef &= sKl(2) & OFB.sPreNr & n & sKl(3)
                Else
                    sRef &= " <a href=""" & OFB.AusO.AddSd(n, False) & OFB.sFiNaE & n & sFiExt & sKl(0) & OFB.sPreNr & (n + OFB.iAdNr) & sKl(1)
                End If
            Next
            OFB.oGesaFile.WriteLine("<tr><td>" & If(boRefDel, "", "<a name=""i" & (i + 1) & """></a>") & sVerzLst(0, i) & "</td><td>" & sRef & "</td></tr>")
        Next
    End Sub

    ' Print preview of the surname list: the same as the detailed list.
    Private Sub AusVzlFilesDetaList_VorAll()
        AusVzlFilesDetaList(False)
    End Sub

    ' List page of notes (N), repositories (R), places (L) or sources (S) referenced by the book:
    ' one anchor per record, id and text.
    Private Sub AusVzlNSRL(ByVal sXxr(,) As String, ByVal aId As ArrayList, ByVal iAnz As Integer, ByVal cTyp As Char)
        Dim sLnk As String = Choose(" NRSL".IndexOf(cTyp), OFB.sFiNaNI, OFB.sFiNaRI, OFB.sFiNaSI, OFB.sFiNaLI).ToString
        Dim sFile As String = sLnk.Substring(0, sLnk.IndexOf("#"))
        Dim sNr() As String = Choose(" NRSL".IndexOf(cTyp), OFB.sNamNr, OFB.sNamRr, OFB.sNamSr, OFB.sNamLr)
        Dim iPar As Integer = Choose(" NRSL".IndexOf(cTyp), 25, 26, 27, 28)
        Dim sTit As String = If(OFB.sParT.Length > iPar, OFB.sParT(iPar), "")
        OFB.AusO.Kopf4Zeilen("G"c, sFile, sTit, "co", "")
        OFB.oGesaFile.WriteLine("</head><body><div align=""center""><h2>" & sTit & "</h2></div>")
        OFB.oGesaFile.WriteLine("<table " & OFB.sBorder & ">")
        ' Rows by text or by id (natural order), as chosen for this list; the anchors keep the record index.
        Dim boTxt As Boolean = CType(Choose(" NRSL".IndexOf(cTyp), OFB.rdbVzSortTxtN, OFB.rdbVzSortTxtR, OFB.rdbVzSortTxtS, OFB.rdbVzSortTxtL), RadioButton).Checked
        For Each i As Integer In Enumerable.Range(0, iAnz).OrderBy(Function(x) If(boTxt, sXxr(0, x), OFB.AusO.RenumSour(OFB.IdLbl(CStr(aId(x)))).Length.ToString("D4") & OFB.AusO.RenumSour(OFB.IdLbl(CStr(aId(x)))))).ToList()
            Dim id As String = CStr(aId(i))
            If aRecNSRLO.Count > 0 AndAlso aRecNSRLO.IndexOf(id.Trim("@"c)) < 0 Then Continue For
            If sXxr(0, i).Length = 0 Then Continue For
            OFB.oGesaFile.WriteLine("<tr><td style=""vertical-align:top""><a name=""" & sLnk.Substring(sLnk.IndexOf("#") + 1) & i & """></a>" &
                                    OFB.sSc(0, 16) & sNr(0) & OFB.AusO.RenumSour(OFB.IdLbl(id)) & sNr(1) & OFB.sSc(1, 16) & "</td><td>" & sXxr(0, i) & "</td></tr>")
        Next
        OFB.oGesaFile.WriteLine("</table>")
        OFB.AusO.FusszeilenText("G"c)
        OFB.oGesaFile.WriteLine("</body></html>")
        OFB.oGesaFile.Close()
    End Sub
End Class
