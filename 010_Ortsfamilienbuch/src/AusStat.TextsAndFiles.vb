' Helpers of the statistics and the writing of its pages: one HTML page and one ";"-separated
' CSV file per chosen statistic, named after the type (st<type>.htm / .csv).
Partial Public Class AusStat

    ' Text to the files the statistics and index pages have open (complete and single file).
    Public Sub OfbAus(ByVal s As String)
        OFB.AusO.Ofb1Aus("B"c, s)
    End Sub

    ' The year as text when it may be used: a real year and, unless inexact dates count, an
    ' exact date (qualifier 0 or 1). "" otherwise.
    Private Function GetYearValue_Int(ByVal sYear As String, ByVal bQual As Integer, ByVal boInexact As Boolean) As String
        If sYear Is Nothing OrElse sYear.Length < 4 OrElse sYear = "0000" OrElse Not IsNumeric(sYear) Then Return ""
        If Not boInexact AndAlso bQual > 1 Then Return ""
        Return sYear
    End Function

    Private Function IsDateOk2Use(ByVal sDat As String, ByVal bQual As Integer, ByVal boInexact As Boolean) As Boolean
        If sDat Is Nothing OrElse sDat.Length < 10 OrElse sDat.StartsWith("0000") Then Return False
        Return boInexact OrElse bQual <= 1
    End Function

    ' True when the place belongs to the home places of the statistics (no list: every place).
    Private Function IsPlaceHeim(ByVal sPlac As String) As Boolean
        If aHeim.Count = 0 Then Return True
        If sPlac Is Nothing OrElse sPlac.Length = 0 Then Return False
        Dim p As String = sPlac.ToLower
        For Each h As String In aHeim
            If p.StartsWith(h) Then Return True
        Next
        Return False
    End Function

    ' Clears the sum row with columns 0 to n.
    Private Sub Prep_SumZei(ByVal n As Integer)
        ReDim iDatSum(n)
    End Sub

    ' Texts of the person columns iColI and family columns iColF that start with one of sLst
    ' ("*" all), lower-cased into aOut; sOut lists them for the page.
    Private Sub GetTexte_IF_1x(ByVal sLst() As String, ByVal iColI() As Integer, ByVal iColF() As Integer, ByRef aOut As ArrayList, ByRef sOut As String)
        aOut.Clear()
        Dim lst As ArrayList = aOut
        Dim add = Sub(t As String)
                      If t Is Nothing OrElse t.Length = 0 Then Exit Sub
                      t = t.ToLower
                      For Each s As String In sLst
                          If s.Length > 0 AndAlso (s = "*" OrElse t.StartsWith(s)) AndAlso lst.IndexOf(t) < 0 Then lst.Add(t) : Exit For
                      Next
                  End Sub
        For i As Integer = 0 To OFB.iRecId - 1
            For Each c As Integer In iColI : add(OFB.sDaI(c, i)) : Next
        Next
        For i As Integer = 0 To OFB.iRecFd - 1
            For Each c As Integer In iColF : add(OFB.sDaF(c, i)) : Next
        Next
        aOut.Sort()
        sOut = String.Join(", ", aOut.ToArray.Select(Function(o) CStr(o)))
    End Sub

    ' Row of the church book gaps of one kind ("0" baptisms, "1" burials, "2" marriages, "X" the
    ' marked kinds together): per denomination k of sTit1, the spans of at least nudKiBuLueck2 days
    ' between two neighbouring dates of sCnt(k) ("¤"-separated "yyyy.mm.dd").
    Private Sub Convert2KiBuLueck(ByVal cTyp As Char, ByVal sCnt() As String)
        Dim c() As CheckBox = {OFB.StFrm.chkKiBuLueckBC, OFB.StFrm.chkKiBuLueckDB, OFB.StFrm.chkKiBuLueckM}
        Dim sRow As String = If(cTyp = "X"c, String.Join(", ", c.Where(Function(x) x.Checked).Select(Function(x) x.Text)), c(AscW(cTyp) - 48).Text)
        Dim dt = Function(x As String) New Date(CInt(x.Substring(0, 4)), Math.Max(1, CInt(x.Substring(5, 2))), Math.Max(1, CInt(x.Substring(8, 2))))
        Dim boGap As Boolean = False
        For Each s As String In sCnt
            Dim a() As String = If(s, "").Split({"¤"c}, StringSplitOptions.RemoveEmptyEntries), g As New List(Of String)
            Array.Sort(a)
            For i As Integer = 1 To a.Length - 1
                Dim n As Integer = CInt((dt(a(i)) - dt(a(i - 1))).TotalDays)
                If n >= OFB.StFrm.nudKiBuLueck2.Value Then g.Add(OFB.Ged.AusDatForm(a(i - 1), 0, 0, False) & " - " & OFB.Ged.AusDatForm(a(i), 0, 0, False) & " (" & n & " " & OFB.StFrm.lblKiBuLueck21.Text & ")")
            Next
            sRow &= "¤" & String.Join("<br>", g) : boGap = boGap OrElse g.Count > 0
        Next
        If boGap Then aDat.Add(sRow)
    End Sub

    ' A given name or surname without the characters and words to skip (txtSkipNameText*), a
    ' given name cut to its first word, closed with "¤" for counting; "" when nothing is left.
    ' Given names carry the sex letter in front: type 4 reads one character, type 20 a prefix of two.
    Private Function ConvertNames(ByVal sNam As String, ByVal sSex As String, ByVal boVn As Boolean) As String
        For Each c As Char In If(boVn, sDelVn1C, sDelNn1C) : sNam = sNam.Replace(c, "") : Next
        Dim s As String = ConvertNamesB(sNam, If(boVn, sDelVnWrd, sDelNnWrd)).Trim
        If boVn Then
            Dim p As Integer = s.IndexOf(" ")
            If p > 0 Then s = s.Substring(0, p)
        End If
        If s.Length = 0 Then Return ""
        If boVn Then s = If(sSex, "U").PadRight(1, "U"c).Substring(0, 1) & If(bStTyp = 20, " ", "") & s
        Return s & "¤"
    End Function

    ' The name without the words of the list (e.g. "von", "zu").
    Private Function ConvertNamesB(ByVal sNam As String, ByVal sWrd() As String) As String
        Dim w As New List(Of String)
        For Each s As String In sNam.Split(" "c)
            If s.Length > 0 AndAlso Not sWrd.Any(Function(x) String.Equals(x, s, StringComparison.OrdinalIgnoreCase)) Then w.Add(s)
        Next
        Return String.Join(" ", w)
    End Function

    ' Frequencies of the "¤"-separated entries: the iTop most frequent as "name (n)", then "¤" and
    ' the total; boNbr adds the count.
    Private Function GetHaeufigkeit(ByVal sEnt As String, ByVal iTop As Integer, ByVal boSex As Boolean) As String
        Dim d As New Dictionary(Of String, Integer)
        If sEnt IsNot Nothing Then
            For Each s As String In sEnt.Split("¤"c)
                If s.Length > 0 Then d(s) = If(d.ContainsKey(s), d(s), 0) + 1
            Next
        End If
        Dim lst = d.OrderByDescending(Function(k) k.Value).ThenBy(Function(k) k.Key).Take(Math.Max(1, iTop))
        Dim sOut As String = String.Join(", ", lst.Select(Function(k) k.Key & If(boNbr, " (" & k.Value & ")", "")))
        Return sOut & "¤" & d.Values.Sum()
    End Function

    ' Frequencies per letter of sPre (the sex letters in front of the names): one list each,
    ' then "¤" and the total.
    Private Function GetHaeufigkeit2(ByVal sEnt As String, ByVal iTop As Integer, ByVal sPre As String) As String
        Dim a() As String = If(sEnt, "").Split({"¤"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim sOut As String = ""
        For Each c As Char In sPre
            Dim h As String = GetHaeufigkeit(String.Join("¤", a.Where(Function(x) x(0) = c).Select(Function(x) x.Substring(1))), iTop, False)
            sOut &= h.Substring(0, h.LastIndexOf("¤")) & "¤"
        Next
        Return sOut & a.Length
    End Function

    ' Frequency table of the list: "name¤count" rows, the iTop most frequent.
    Private Function GetHaeufigkeitB(ByVal aLst As ArrayList, ByVal iTop As Integer) As String
        Dim d As New Dictionary(Of String, Integer)
        For Each o As Object In aLst
            Dim s As String = CStr(o)
            d(s) = If(d.ContainsKey(s), d(s), 0) + 1
        Next
        Return String.Join(", ", d.OrderByDescending(Function(k) k.Value).ThenBy(Function(k) k.Key).Take(Math.Max(1, iTop)).Select(Function(k) k.Key & " (" & k.Value & ")"))
    End Function

    ' The iTop first of the "¤"-separated "keyµname - ( age )µplace" entries in key order, shown
    ' without the key: "name - ( age ), place", one a line.
    Private Function GetTopWerte(ByVal sEnt As String, ByVal iTop As Integer) As String
        Dim a() As String = If(sEnt, "").Split({"¤"c}, StringSplitOptions.RemoveEmptyEntries)
        Array.Sort(a, StringComparer.Ordinal)
        Return String.Join("<br>", a.Take(Math.Max(1, iTop)).Select(Function(x) String.Join(", ", x.Split("µ"c).Skip(1))))
    End Function

    ' Writes every chosen statistic: HTML page s<type>_<book>.htm and, when chosen, the CSV file
    ' st<type>.csv in the CSV folder.
    Private Sub AusStaFiles()
        boLinCo = OFB.StFrm.chkLinCo.Checked
        If OFB.StFrm.chkCsv.Checked AndAlso Not Directory.Exists(OFB.sCsvPath) Then Directory.CreateDirectory(OFB.sCsvPath)
        For Each t As Integer In bSt
            If t >= OFB.boSta.Length OrElse Not OFB.boSta(t) Then Continue For
            bStTyp = t
            OFB.StatWrite(" >>> " & OFB.sParTS(t))
            iDatSum = Nothing : sTit1 = Nothing
            PrepStat()
            iPrbCnt += 1 : OFB.prbMain.Value = Math.Min(CInt(iPrbCnt), OFB.prbMain.Maximum) : Application.DoEvents()
            If aDat.Count = 0 AndAlso (sDatB Is Nothing OrElse bStTyp <> 0) Then Continue For
            WriteStatFiles(t)
        Next
    End Sub

    Private Sub WriteStatFiles(ByVal t As Integer)
        Dim sNam As String = t.ToString("00")
        Dim sTit As String = OFB.sParTS(t)
        Dim rows As New List(Of String())
        If t = 0 AndAlso sDatB IsNot Nothing Then
            For i As Integer = 0 To sDatB.Length - 1
                If sDatB(i) IsNot Nothing AndAlso sDatB(i).Length > 0 Then rows.Add({OFB.sParTSB(Math.Min(i, OFB.sParTSB.Length - 1))}.Concat(sDatB(i).Split(OFB.cSstc)).ToArray)
            Next
        End If
        If sTit1 IsNot Nothing AndAlso sTit1.Length > 0 Then rows.Add({""}.Concat(sTit1).ToArray)
        If t = 4 Then rows.Add({"", OFB.lOu(226), OFB.lOu(227), OFB.lOu(242)})
        ' Births, deaths, marriages per period: the columns in the order Prep_Bir_Dea_Mar writes them
        If t = 19 Then rows.Add({"", OFB.sParTSB(5), OFB.sParTSB(6), OFB.sParTSB(11), OFB.lOu(228)})
        ' Month statistics: period, sum and the twelve months
        If (t = 21 OrElse t = 23 OrElse t = 30) AndAlso OFB.sMonat IsNot Nothing Then rows.Add({"", OFB.lOu(215)}.Concat(OFB.sMonat).ToArray)
        ' Page 0 has its rows in sDatB; aDat still holds its name list.
        Dim iH As Integer = rows.Count
        ' Page 9 marks its totals row with a leading "X" (before the overall total).
        For Each o As Object In If(t = 0, New ArrayList, aDat) : rows.Add(If(t = 9 AndAlso CStr(o).StartsWith("X"), CStr(o).Substring(1), CStr(o)).Split("¤"c)) : Next
        ' With births out of wedlock shown, page 19's sums come as births, out of wedlock, deaths, marriages: the columns follow them.
        ' Without them the page has the three columns of its sums.
        If t = 19 Then rows = rows.Select(Function(r) If(r.Length = 5, If(OFB.StFrm.chkBMDunehe.Checked, {r(0), r(1), r(4), r(2), r(3)}, r.Take(4).ToArray), r)).ToList
        ' These builders put their column labels first, without the leading period (and count)
        ' columns; 3 and 7 have them once for both groups, women then men.
        If {3, 7, 8, 9, 10, 13, 14, 15, 16, 20, 22, 24, 25, 26, 28, 31}.Contains(t) AndAlso rows.Count > iH + 1 Then
            Dim h() As String = rows(iH)
            If t = 3 OrElse t = 7 Then h = h.Select(Function(x) OFB.lOu(226) & "<br>" & x).Concat(h.Select(Function(x) OFB.lOu(227) & "<br>" & x)).ToArray
            rows(iH) = Enumerable.Repeat("", rows(iH + 1).Length - h.Length).Concat(h).ToArray
        End If
        If boSum AndAlso iDatSum IsNot Nothing AndAlso rows.Count > 0 Then
            rows.Add({OFB.lOu(247)}.Concat(iDatSum.Select(Function(x) CStr(x))).ToArray)
        End If
        ' CSV
        If OFB.StFrm.chkCsv.Checked Then
            Dim sw As New StreamWriter(Path.Combine(OFB.sCsvPath, "st" & sNam & ".csv"), False, New System.Text.UTF8Encoding(True))
            sw.WriteLine(sTit)
            For Each r As String() In rows
                sw.WriteLine(String.Join(cSep, r.Select(Function(x) StripTags(x))))
            Next
            If sAddInfo.Length > 0 Then sw.WriteLine(StripTags(sAddInfo))
            sw.Close()
        End If
        ' HTML
        OFB.AusO.Kopf4Zeilen("G"c, "s" & sNam & "_" & OFB.sOfbFNam & OFB.sFiEx, sTit, "co", "")
        Dim g As Boolean = OFB.boGesDat : OFB.boGesDat = True
        OFB.AusO.Ofb1Aus("G"c, "</head><body><div align=""center""><h2>" & sTit & "</h2>")
        If sAddInfo.Length > 0 Then OFB.AusO.Ofb1Aus("G"c, "<p>" & sAddInfo & "</p>")
        OFB.AusO.Ofb1Aus("G"c, "<table class=""st"" " & OFB.sBorder & ">")
        Dim bAlt As Boolean = False
        For Each r As String() In rows
            OFB.AusO.Ofb1Aus("G"c, If(boLinCo AndAlso bAlt, sTrColO, "<tr>") & String.Join("", r.Select(Function(x) "<td>" & x & "</td>")) & "</tr>")
            bAlt = Not bAlt
        Next
        OFB.AusO.Ofb1Aus("G"c, "</table></div>")
        OFB.AusO.FusszeilenText("G"c)
        OFB.AusO.Ofb1Aus("G"c, "</body></html>")
        OFB.oGesaFile.Close() : OFB.oGesaFile = Nothing
        OFB.boGesDat = g
    End Sub

    ' A line break of the page stays one in the CSV cell, which is then quoted.
    Private Shared Function StripTags(ByVal s As String) As String
        s = System.Net.WebUtility.HtmlDecode(System.Text.RegularExpressions.Regex.Replace(If(s, "").Replace("<br>", vbLf), "<[^>]*>", "").Replace("&nbsp;", " ")).Replace(";", ",")
        Return If(s.Contains(vbLf), """" & s.Replace("""", """""") & """", s)
    End Function
End Class
