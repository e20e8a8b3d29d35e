' The HTML writing layer of the book: the complete file (G, oGesaFile), the single files
' (E/V/W, oEinzFile), the buffer of one entry, and the shared pieces of the entries (further
' designations, partners, references, special groups, media).
Partial Public Class AusOfb

    Public Enum AuswMode
        Beruf = 16
        Bemerk = 17
        Relig = 21
        Pate = 24
    End Enum

    Private iBez(,) As Integer = New Integer(1, 0) {}
    Private iRecBez(OFB.iMaxBez) As Integer

    Private sbG As StringBuilder
    Private boBufG As Boolean

    ' Opens file FiNa in the output folder and writes the head up to the style sheet link.
    ' Typ G opens the complete file, E/V/W the single file; Css "cu" links the book's own sheet,
    ' "co" the index sheet, "" none.
    Public Sub Kopf4Zeilen(ByVal Typ As Char, ByVal FiNa As String, Optional ByVal TitZus As String = "",
                           Optional ByVal Css As String = "cu", Optional ByVal sAdd As String = "")
        Dim sPath As String = OFB.sAusPath
        Dim sRel As String = ""
        If Typ = "E"c OrElse Typ = "W"c Then
            If OFB.boTypSdEd AndAlso IsNumeric(TitZus) Then
                sRel = AddSd(CInt(TitZus), False)
                sPath &= sRel.Replace("/", "\")
                If Not Directory.Exists(sPath) Then Directory.CreateDirectory(sPath)
                sRel = "../"
            End If
            sRpat = sRel
        End If
        Dim sw As New StreamWriter(Path.Combine(sPath, FiNa), False, New UTF8Encoding(False))
        If Typ = "G"c Then
            If OFB.oGesaFile IsNot Nothing Then OFB.oGesaFile.Close()
            OFB.oGesaFile = sw
        Else
            If OFB.oEinzFile IsNot Nothing Then OFB.oEinzFile.Close()
            OFB.oEinzFile = sw
        End If
        ' The browser tab shows the text of "Text Browser Reiter" where one is given, else the title line.
        Dim sTit As String = If(OFB.sBrwsTab <> "", OFB.sBrwsTab, OFB.sOutTit) & If(TitZus.Length > 0 AndAlso Not IsNumeric(TitZus), " - " & TitZus, "")
        sw.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
        sw.WriteLine("<html><head>")
        sw.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">")
        sw.WriteLine("<title>" & sTit & "</title>")
        If OFB.boNoIndex Then sw.WriteLine("<meta name=""robots"" content=""noindex"">")
        If OFB.sFavicon IsNot Nothing AndAlso OFB.sFavicon.Length > 0 AndAlso OFB.sFavicon(0).Length > 0 Then sw.WriteLine("<link rel=""icon"" href=""" & sRel & OFB.sFavicon(0) & """>")
        Select Case Css
            Case "cu" : sw.WriteLine("<link rel=""stylesheet"" type=""text/css"" href=""" & sRel & OFB.sOfbFNam & If(OFB.boPrnt, "p", "") & ".css"">")
            Case "co", "cl", "cm"
                ' Lists and statistics use the sheet of the last BuildModCss (reduced fonts).
                Dim sCss As String = If(AusCss.sModCss.Length > 0, AusCss.sModCss, OFB.sOfbFNam & If(OFB.boPrnt, "p", "") & ".css")
                sw.WriteLine("<link rel=""stylesheet"" type=""text/css"" href=""" & sRel & sCss & """>")
        End Select
        If sAdd.Length > 1 Then sw.WriteLine(sAdd) ' one letter is a list code of the print version
    End Sub

    ' One line to the complete file (G), the single file (E, V, W) or both (B).
    Public Sub Ofb1Aus(ByVal Typ As Char, ByVal s As String)
        s = RenumSour(s) : If OFB.boFuNoEdList Then SourNewEd(s)
        If (Typ = "G"c OrElse Typ = "B"c) AndAlso OFB.boGesDat AndAlso OFB.oGesaFile IsNot Nothing Then
            If boBufG Then sbG.AppendLine(s) Else OFB.oGesaFile.WriteLine(s)
        End If
        If Typ <> "G"c AndAlso OFB.boEinDat AndAlso OFB.oEinzFile IsNot Nothing Then OFB.oEinzFile.WriteLine(s)
    End Sub

    ' Text without line end to one file of the entry.
    Private Sub Ofb1AusB(ByVal Typ As Char, ByVal s As String)
        s = RenumSour(s) : If OFB.boFuNoEdList Then SourNewEd(s)
        If Typ = "G"c Then
            If OFB.boGesDat AndAlso OFB.oGesaFile IsNot Nothing Then
                If boBufG Then sbG.Append(s) Else OFB.oGesaFile.Write(s)
            End If
        ElseIf OFB.boEinDat AndAlso OFB.oEinzFile IsNot Nothing Then
            OFB.oEinzFile.Write(s)
        End If
        If s.Length > 0 Then OFB.boPrt = True
    End Sub

    ' Renumbered sources (chkSourRenum): each id GedEin wrote as sRenS & id & sRenS becomes the prefix and the
    ' source's number in the order of first use (its place in aSourIdOut).
    Public Function RenumSour(ByVal s As String) As String
        Dim i As Integer = s.IndexOf(OFB.sRenS)
        Do While i > -1
            Dim n As Integer = s.IndexOf(OFB.sRenS, i + 1) + OFB.sRenS.Length
            Dim id As String = "@" & s.Substring(i, n - i) & "@"
            If OFB.aSourIdOut.IndexOf(id) < 0 Then OFB.aSourIdOut.Add(id)
            s = s.Remove(i, n - i).Insert(i, OFB.sSourPre & (OFB.aSourIdOut.IndexOf(id) + 1))
            i = s.IndexOf(OFB.sRenS, i)
        Loop
        Return s
    End Function

    ' Sources linked in the text of the entry (GedEin's link to sFiNaSI and the source's place in aSourId) are
    ' noted once for the footnote row below the entry (AusSourFuNoEd).
    Private Sub SourNewEd(ByVal s As String)
        Dim i As Integer = s.IndexOf(OFB.sFiNaSI)
        Do While i > -1
            i += OFB.sFiNaSI.Length
            Dim e As Integer = s.IndexOf(""""c, i), n As Integer ' text that only looks like a link (a note) is no source
            If e > i AndAlso Integer.TryParse(s.Substring(i, e - i), n) AndAlso n >= 0 AndAlso n < OFB.aSourId.Count Then
                Dim id As String = CStr(OFB.aSourId(n))
                If Not OFB.aSourIdNewEd.Contains(id) AndAlso Not OFB.aSourIdOutEd.Contains(id) Then OFB.aSourIdNewEd.Add(id)
            End If
            i = s.IndexOf(OFB.sFiNaSI, i)
        Loop
    End Sub

    ' Text of the entry to both files; images (sex signs) of single files below a sub folder go one folder up.
    Private Sub OfbAus(ByVal s As String)
        Ofb1AusB("G"c, s) : Ofb1AusB("E"c, RelLinks(s, "<img src="""))
    End Sub

    ' Text with links: in single files below a sub folder the links go one folder up.
    Private Sub OfbAusRef(ByVal s As String)
        Ofb1AusB("G"c, s) : Ofb1AusB("E"c, RelLinks(s, "<a href="""))
    End Sub

    ' Text with images (symbols): the same for the image sources.
    Private Sub OfbAusImg(ByVal s As String)
        Ofb1AusB("G"c, s) : Ofb1AusB("E"c, RelLinks(s, "<img src="""))
    End Sub

    Private Sub OfbAusImgRef(ByVal s As String)
        Ofb1AusB("G"c, s) : Ofb1AusB("E"c, RelLinks(RelLinks(s, "<img src="""), "<a href="""))
    End Sub

    Private Function RelLinks(ByVal s As String, ByVal sTag As String) As String
        If sRpat.Length = 0 OrElse s.IndexOf(sTag) < 0 Then Return s
        Return s.Replace(sTag & "http", "§§" & "http").Replace(sTag & "#", "§§" & "#").Replace(sTag, sTag & sRpat).Replace("§§", sTag)
    End Function

    ' The entry of the complete file is collected first and written as a whole.
    Private Sub BufferOpenG()
        sbG = New StringBuilder : boBufG = True
    End Sub

    Private Sub BufferCloseG()
        If boBufG AndAlso OFB.oGesaFile IsNot Nothing AndAlso OFB.boGesDat Then OFB.oGesaFile.Write(sbG.ToString)
        boBufG = False : sbG = Nothing
    End Sub

    ' Navigation line of a single file: previous, index, next.
    Private Sub NaviZeilenE()
        Dim i As Integer = OFB.iLfdNr
        Dim s As String = "<div align=""center"">"
        If i > 1 Then s &= "<a href=""" & AddSd(i - 1, True) & OFB.sFiNaE & (i - 1) & OFB.sFiEx & """>&lt;&lt;</a>&nbsp;&nbsp;"
        s &= "<a href=""" & sRpat & OFB.sIdxFiNa & """ target=""" & OFB.sFrameTgt & """>" & OFB.lOu(37) & "</a>"
        If i < OFB.iAnzP Then s &= "&nbsp;&nbsp;<a href=""" & AddSd(i + 1, True) & OFB.sFiNaE & (i + 1) & OFB.sFiEx & """>&gt;&gt;</a>"
        Ofb1Aus("E"c, s & "</div>")
    End Sub

    ' A data field of the entry: label (an event sign for the event lines), styled addition (date, place) and text.
    ' Event lines (typ 8) pass date and place in sAdd, their further data (maybe none) in sDat after it.
    Private Sub AusWeiBezStd(ByVal sT As String, ByVal iSc As Integer, ByVal sDat As String, ByVal typ As Integer, ByVal sAdd As String)
        If typ <> 8 AndAlso (sDat Is Nothing OrElse sDat.Length = 0) Then Exit Sub
        OfbAusImgRef(sT & OFB.sSc(0, iSc) & sAdd & sDat & OFB.sSc(1, iSc))
    End Sub

    ' Relations of person (iBe = iBeI) or family (iBeF) id j+1 into iBez/iRecBez.
    Private Sub SelectWeiBez(ByVal j As Integer, ByVal iRec As Integer, ByVal iBe(,) As Integer, ByVal bBe(,) As Integer)
        Dim n As Integer = 0, id As Integer
        id = If(iBe Is OFB.iBeF, OFB.iDaF(0, j), OFB.iDaI(0, j))
        For k As Integer = 0 To OFB.iMaxBez : iRecBez(k) = 0 : Next
        ReDim iBez(1, Math.Max(0, iRec))
        For r As Integer = 0 To iRec - 1
            If iBe(0, r) = id Then
                iBez(0, n) = iBe(1, r) - 1 : iBez(1, n) = r
                Dim t As Integer = Math.Max(0, Math.Min(OFB.iMaxBez, bBe(0, r)))
                iRecBez(t) += 1 : n += 1
            End If
        Next
        OFB.iAnzBez = n
    End Sub

    ' Relations of the person or family after the dates: at an event (bErT 0-5) those of that event,
    ' at the end (8, 9) those of no event (codes 6-9).
    Private Sub AusWeiBezI(ByVal bErT As Integer, ByVal sT As String)
        AusWeiBez(bErT, sT, OFB.sBeI, OFB.bBeI)
    End Sub

    Private Sub AusWeiBezF(ByVal bErT As Integer, ByVal sT As String)
        AusWeiBez(bErT, sT, OFB.sBeF, OFB.bBeF)
    End Sub

    Private Sub AusWeiBez(ByVal bErT As Integer, ByVal sT As String, ByVal sBe(,) As String, ByVal bBe(,) As Integer)
        For i As Integer = 0 To OFB.iAnzBez - 1
            Dim r As Integer = iBez(1, i)
            If If(bErT < 8, bBe(1, r) <> 0 OrElse bBe(0, r) <> bErT, bBe(0, r) < 6) Then Continue For
            ' Columns as TransAss2BeziehungI fills them: (0) role and event, (1) note; the person after the role.
            Dim s As String = If(iBez(0, i) > -1, OFB.sDaI(0, iBez(0, i)) & " " & OFB.sDaI(1, iBez(0, i)), "") & sBe(1, r)
            If (sBe(0, r) & s).Trim.Length > 0 Then OfbAusRef(If(OFB.boPrt, ", ", sT) & "<span class=""fn"">" & sBe(0, r) & OFB.lOu(70) & "</span>" & s)
            If iBez(0, i) > -1 Then AusRefIdP(iBez(0, i), " ", False, False)
        Next
    End Sub

    ' Designations given to the person by others (e.g. godparent of ...).
    Private Sub AusWeiBezVon(ByVal j As Integer, ByVal sT As String)
        Dim id As Integer = OFB.iDaI(0, j)
        For r As Integer = 0 To OFB.iRecBeI - 1
            If OFB.iBeI(1, r) = id AndAlso OFB.iBeI(0, r) > 0 Then
                Dim p As Integer = OFB.iBeI(0, r) - 1
                OfbAusRef(If(OFB.boPrt, ", ", sT) & "<span class=""fn"">" & OFB.sBeI(0, r) & OFB.lOu(70) & "</span>" & OFB.sDaI(0, p) & " " & OFB.sDaI(1, p))
                AusRefIdP(p, " ", False, False)
            End If
        Next
    End Sub

    ' Reference numbers of the entries of person j (links "#i.." and single files); type 9 by AusRefIdP9.
    Private Sub AusRefIdP(ByVal j As Integer, ByVal sTz As String, ByVal boPart As Boolean, ByVal boVM_K As Boolean)
        If j < 0 Then Exit Sub
        If OFB.bTyp = 9 Then AusRefIdP9(j, False) : Exit Sub
        Dim sE As String = "", sG As String = ""
        GetRefIdPK1(j, boPart, sE, sG)
        If sG.Length > 0 Then Ofb1AusB("G"c, sTz & sG.TrimStart(","c))
        If sE.Length > 0 Then Ofb1AusB("E"c, sTz & sE.TrimStart(","c))
    End Sub

    ' All data of the person are shown when the person has no own entry in the list; in types 4-8
    ' only with "Personen obiger 8 Gruppen ohne Link komplett" (boAllKomp4).
    Private Function IsAllKomp4(ByVal j As Integer) As Boolean
        If j < 0 OrElse (OFB.boTyp48 AndAlso Not OFB.boAllKomp4) Then Return False
        For i As Integer = 0 To OFB.iAnzP - 1
            If CInt(OFB.sSortP(0, i)) = j Then Return False
        Next
        Return True
    End Function

    ' Partners of person j from its families (sDaI 49), sorted by date of marriage (in file order with boSortP):
    ' (0) family, (1) date, (2) person, (3) partner (-1 unknown; never for type 9, whose child rows skip it);
    ' iFam > -2: only that family (-1: none).
    Private Sub SelectPartner(ByVal j As Integer, ByRef sArr(,) As String, ByRef iAnz As Integer, ByVal boAll As Boolean, Optional ByVal iFam As Integer = -2)
        iAnz = 0
        If j < 0 OrElse OFB.sDaI(49, j).Length = 0 Then ReDim sArr(3, 0) : Exit Sub
        Dim f() As String = OFB.sDaI(49, j).Split("¤"c)
        ReDim sArr(3, f.Length - 1)
        For Each s As String In f
            Dim k As Integer = CInt(s)
            If iFam > -2 AndAlso k <> iFam Then Continue For
            Dim p As Integer = If(OFB.iDaF(1, k) - 1 = j, OFB.iDaF(2, k), OFB.iDaF(1, k)) - 1
            If p < 0 AndAlso (OFB.bTyp = 9 OrElse Not (boAll OrElse OFB.boOutPartUnkn) AndAlso OFB.sDaF(17, k).Length = 0) Then Continue For
            sArr(0, iAnz) = CStr(k) : sArr(1, iAnz) = If(OFB.sDaF(0, k) = "0000.00.00" AndAlso OFB.boSrtEnd, "9999.99.99", OFB.sDaF(0, k))
            sArr(2, iAnz) = CStr(j) : sArr(3, iAnz) = CStr(p)
            iAnz += 1
        Next
        If iAnz > 1 AndAlso Not OFB.boSortP Then Base.SortString_1Z(sArr, 0, iAnz - 1, 1, True)
    End Sub

    ' The partners of a child below the child; where no link number (of the child or the partner before) stands
    ' before a partner, a separator sets it apart.
    Private Sub AusPartnerVonKind(ByVal j As Integer, ByVal sArr(,) As String, ByVal iAnz As Integer)
        Dim sE As String = "", sG As String = ""
        If OFB.bTyp = 1 Then GetRefIdPK1(j, Not OFB.boPartLnr, sE, sG)
        ' Types 7 and 8: a child with an entry of its own has its link number (AusRefIdP4) before the partners.
        If OFB.bTyp >= 7 AndAlso OFB.Base.FindLowest(OFB.iSortP29_0, 0, OFB.iAnzP - 1, OFB.iDaI(0, j), 1) > -1 Then sE = " "
        For i As Integer = 0 To iAnz - 1
            Dim p As Integer = CInt(sArr(3, i)), f As Integer = CInt(sArr(0, i))
            ' Types 7 and 8: after a partner's parents or further partners the next partner starts a new line.
            OfbAus(If((sE & sG).Length > 0, " ", If(i > 0 AndAlso OFB.bTyp >= 7 AndAlso (OFB.boEltPartKind OrElse OFB.boPartPartKind), "<br>", ", ")))
            If p > -1 Then
                OfbAus(AusNameSex(p, 3, OFB.bNamFrmOt3, False, False, False, False, True, False, OFB.boAltNamInKlam))
                AusDatumMD(f, False, False, " ", "", ", ")
                AusRefIdP(p, " ", False, False)
                If OFB.bTyp >= 7 AndAlso OFB.boEltPartKind Then AusEltern4Partner(p)
                If OFB.bTyp >= 7 AndAlso OFB.boPartPartKind Then AusWeiPartner4Partner(p, f)
            Else
                OfbAus(OFB.lOu(79))
                AusDatumMD(f, False, False, " ", "", ", ")
            End If
            If OFB.bTyp = 1 AndAlso p > -1 Then GetRefIdPK1(p, False, sE, sG) Else sE = "" : sG = ""
        Next
    End Sub

    ' Special groups of person id (sSgI) or family id (sSgF).
    Private Sub AusSpGroupI(ByVal id As Integer, ByVal sT As String, ByRef boOut As Boolean, ByVal boKind As Boolean, ByVal boAdd As Boolean)
        For i As Integer = 0 To OFB.iRecSi - 1
            If OFB.iSgI(i) = id Then
                OfbAusRef(If(OFB.boPrt, ", ", sT) & "<span class=""fn"">" & OFB.sSgI(0, i) & OFB.sNamAb & "</span>" & OFB.sSgI(1, i))
                boOut = True
            End If
        Next
    End Sub

    Private Sub AusSpGroupF(ByVal id As Integer, ByVal sT As String, ByRef boOut As Boolean, ByVal boAdd As Boolean)
        For i As Integer = 0 To OFB.iRecSf - 1
            If OFB.iSgF(i) = id Then
                OfbAusRef(If(OFB.boPrt, ", ", sT) & "<span class=""fn"">" & OFB.sSgF(0, i) & OFB.sNamAb & "</span>" & OFB.sSgF(1, i))
                boOut = True
            End If
        Next
    End Sub

    ' Media collected for the entry (sMed): pictures and links; "9" for the church book rows.
    Private Sub AusMedien(ByVal cTyp As Char, Optional ByVal boEnd As Boolean = True)
        If OFB.iRecMed = 0 Then Exit Sub
        Dim sOpen As String = If(cTyp = "9"c, "<tr><td>&nbsp;</td><td colspan=""7"">", "<tr><td>&nbsp;</td><td colspan=3>")
        Dim s As String = "", k As Integer = 0, n As Integer = 0
        For i As Integer = 0 To OFB.iRecMed - 1
            ' Before the end only the media placed there: pictures by the photo radios, links by the link radios; the rest stays.
            If Not boEnd AndAlso If(OFB.iMed(1, i) = 0 AndAlso Not OFB.boFotLnk, OFB.DfOpt.rdbMedPicEnd, OFB.DfOpt.rdbMedLnkEnd).Checked Then
                For c As Integer = 0 To 4 : OFB.sMed(c, k) = OFB.sMed(c, i) : Next : For c As Integer = 0 To 3 : OFB.iMed(c, k) = OFB.iMed(c, i) : Next
                k += 1 : Continue For
            End If
            Dim fn As String = OFB.sMed(0, i), tit As String = OFB.sMed(1, i)
            If OFB.boFotRestZei Then tit = tit.Replace("&lt;", "<").Replace("&gt;", ">") : OFB.sMed(2, i) = OFB.sMed(2, i).Replace("&lt;", "<").Replace("&gt;", ">")
            Dim inet As Boolean = fn.StartsWith("http")
            Dim sP1 As String = "", sP2 As String = "", sFiNa As String = ""
            AusMedFnCreate(fn, sP1, sP2, sFiNa, inet)
            If OFB.boMedCopy AndAlso Not inet Then AusMedFileCopy(sFiNa, sP1, inet)
            Dim sSrc As String = If(inet, fn, sP2 & sP1)
            If OFB.iMed(1, i) = 0 AndAlso Not OFB.boFotLnk Then
                ' A new row after each "Anzahl der Fotos je Zeile" pictures; "Foto zeigen" without the link to the file.
                If n > 0 AndAlso n Mod OFB.DfOpt.nudFotoAnzahl.Value = 0 Then s &= "</td></tr>" & sOpen
                n += 1
                s &= If(OFB.boFotPic, "", "<a href=""" & sSrc & """ target=""_blank"">") & "<img src=""" & sSrc & """ " & If(OFB.DfOpt.rdbFotoWidth.Checked, "width", "height") & "=""" & OFB.DfOpt.nudFotoPixel.Value & """ alt=""" & tit.Replace("""", "&quot;") & """ title=""" & tit.Replace("""", "&quot;") & """>" & If(OFB.boFotPic, "", "</a>") & " " & If(OFB.sMed(2, i).Length > 0, OFB.sMed(2, i) & " ", "")
            Else
                s &= If(s.Length > 0, "<br>", "") & "<a href=""" & sSrc & """ target=""_blank"">" & OFB.sSc(0, 38) & If(tit.Length > 0, tit, Path.GetFileName(fn)) & OFB.sSc(1, 38) & "</a> " & OFB.sMed(2, i)
            End If
        Next
        If s.Length > 0 Then OfbAusImgRef(sOpen & s & "</td></tr>") ' single files below a sub folder go one folder up
        OFB.iRecMed = k
    End Sub

    ' Target of a media file: file name sFiNa (source), sPath1 name in the media folder, sPath2
    ' the media folder relative to the output.
    Private Sub AusMedFnCreate(ByVal file As String, ByRef sPath1 As String, ByRef sPath2 As String, ByRef sFiNa As String, ByVal boInet As Boolean)
        sFiNa = file
        If Not Path.IsPathRooted(file) AndAlso Not boInet AndAlso OFB.sMedPath.Length > 0 Then sFiNa = Path.Combine(OFB.sMedPath, file)
        sPath1 = Path.GetFileName(file.Replace("\", "/").Replace("/", Path.DirectorySeparatorChar))
        sPath2 = If(OFB.boMedCopyMed, "med/", "")
    End Sub

    ' Copies a media file into the output (folder med when chosen), once per run.
    Private Sub AusMedFileCopy(ByVal sFiNa As String, ByVal sPath1 As String, ByVal boInet As Boolean)
        If boInet OrElse Not File.Exists(sFiNa) Then Exit Sub
        Dim sTgt As String = If(OFB.boMedCopyMed, OFB.sMedAusPath, OFB.sAusPath)
        If Not Directory.Exists(sTgt) Then Directory.CreateDirectory(sTgt)
        Dim f As String = Path.Combine(sTgt, sPath1)
        If Not File.Exists(f) Then File.Copy(sFiNa, f, True)
    End Sub

    ' The data fields of a person (main person 0, child 3, child of a group 4).
    Private Sub AusPersonDaten(ByVal j As Integer, ByVal typ As Integer)
        If j < 0 Then Exit Sub
        Dim sT As String = If(typ = 0, OFB.sTrO, ", ")
        Dim e As Integer
        ' The person of the entry (typ 0) gets the dates of life first, also under data protection
        ' (AusDatumZfI shortens them); the data fields follow only without data exclusion.
        If typ = 0 AndAlso OFB.boWeiBez AndAlso OFB.iRecBeI > 0 Then SelectWeiBez(j, OFB.iRecBeI, OFB.iBeI, OFB.bBeI)
        If typ = 0 Then AusDatumBCDB(j, OFB.boDf(0, 13), OFB.DfOpt.chkReliTauf.Checked, True, ", ", OFB.boCdbNl, True)
        If typ = 0 Then AusKindOption(j, OFB.boDf(0, 15), 24) ' cause of death after the dates, as the callers of typ 3/4 write it
        If Not OFB.boDaI(5, j) Then Exit Sub
        If OFB.boFontDf Then OfbAus(OFB.sSc(0, 17))
        For i As Integer = 0 To OFB.bAnzOutI - 1
            Dim s As String = If(OFB.boPrt, ", ", sT)
            Select Case OFB.bOutI(0, i)
                Case 1 : e = If(OFB.boDf(0, 30), 71, 70) : AusWeiBezStd(s & OFB.sNam(33), 41, OFB.sDaI(e, j), 6, "")
                Case 2 : If OFB.sDaI(15, j).Length > OFB.bNam2(1) Then OfbAus(s & OFB.sNam(5) & OFB.sSc(0, 27) & OFB.sDaI(15, j).Substring(OFB.bNam2(1)) & OFB.sSc(1, 27) & OFB.sNam2(1))
                Case 3 : e = If(OFB.boDf(0, 23), 37, 18) : AusWeiBezStd(s & OFB.sNam(9), 28, OFB.sDaI(e, j), 6, "")
                Case 4 : e = If(OFB.boDf(0, 23), 38, 20) : AusWeiBezStd(s & OFB.sNam(8), 29, OFB.sDaI(e, j), 6, "")
                Case 5 : AusWeiBezStd(s & OFB.sNam(1), 31, OFB.sDaI(22, j), 6, "")
                Case 6 : e = If(OFB.boDf(0, 22), 40, 16) : AusWeiBezStd(s & OFB.sNam(2), 31, OFB.sDaI(e, j), 6, "")
                Case 7 : If OFB.sDaI(23, j).Length > 0 AndAlso Not boSouNam Then OfbAusRef(s & OFB.sNam(10) & OFB.sDaI(23, j) & OFB.sNamSo(0))
                Case 8 : AusWeiBezStd(s & OFB.sNam(6), 30, OFB.sDaI(21, j), 6, "")
                Case 9 : If OFB.iRecDg > 0 Then AusDiverse(OFB.iDaI(0, j), s, False)
                Case 10 : If OFB.iRecSi > 0 Then AusSpGroupI(OFB.iDaI(0, j), s, False, typ > 0, False)
                Case 11 : AusWeiBezStd(s & OFB.sNam(13), 32, OFB.sDaI(29, j), 6, "")
                Case 12 : AusWeiBezStd(s & OFB.sNam(14), 32, OFB.sDaI(30, j), 6, "")
                Case 13 : AusWeiBezStd(s & OFB.sNam(15), 32, OFB.sDaI(31, j), 6, "")
                Case 14 : If OFB.sDaI(17, j).Length > 0 Then OfbAusRef(s & OFB.sNam(16) & OFB.sDaI(17, j) & OFB.sNamNo(0))
                Case 15 : If OFB.sDaI(25, j).Length > 0 Then OfbAus(s & OFB.sNam(0) & OFB.sSc(0, 20) & OFB.sDaI(25, j) & OFB.sSc(1, 20))
            End Select
        Next
        If If(typ = 0, OFB.boDf(0, 26), OFB.boAdoKind) Then AusAdop(j, typ > 0, ", ") ' children as the other child branches
        ' Relations of no event at the end, as AusPerson9Daten writes them (the callers selected those of j).
        If OFB.boWeiBez AndAlso OFB.iRecBeI > 0 Then AusWeiBezI(8, sT)
        If OFB.boFontDf Then OfbAus(OFB.sSc(1, 17))
    End Sub

    ' The church book entry row starts with its number, in the book linked back to the top.
    Private Sub AusPersonLinkVon()
        Dim s As String = OFB.sSc(0, 44) & OFB.sPreNr & (OFB.iLfdNr + OFB.iAdNr) & OFB.sSc(1, 44)
        Ofb1AusB("G"c, "<tr><td>" & If(boRefDel, s, "<a href=""#top"">" & s & "</a>") & "</td>") : Ofb1AusB("E"c, "<tr><td>" & s & "</td>")
    End Sub

    ' Sources of the entry that have no own list page are listed below the entry in its single file.
    Private Sub AusSourFuNoEd()
        Dim s As String = ""
        For Each id As String In OFB.aSourIdNewEd
            Dim k As Integer = OFB.aSourId.IndexOf(id)
            If k > -1 Then s &= "<br>" & OFB.sSc(0, 16) & OFB.sNamSr(0) & OFB.IdLbl(id) & OFB.sNamSr(1) & OFB.sSc(1, 16) & " " & OFB.sSor(0, k)
            OFB.aSourIdOutEd.Add(id)
        Next
        If s.Length > 0 Then
            Dim r As String = "<tr><td>&nbsp;</td><td colspan=""" & If(OFB.bTyp = 9, 7, 3) & """><span class=""fuz"">" & s.Substring(4) & "</span></td></tr>"
            Ofb1Aus("E"c, r)
        End If
        OFB.aSourIdNewEd.Clear()
    End Sub

    ' True when field iDf of child idx may be shown: selected, not suppressed by data protection and
    ' holding text (type 3 writes the field even when empty).
    Private Function NoDsChild(ByVal idx As Integer, ByVal boSel As Boolean, ByVal iDf As Integer) As Boolean
        Return boSel AndAlso idx > -1 AndAlso OFB.boDaI(5, idx) AndAlso OFB.bDaI(8, idx) <> 2 AndAlso OFB.bDaI(8, idx) <> 3 AndAlso (OFB.bTyp = 3 OrElse OFB.sDaI(iDf, idx).Length > 0)
    End Function

    ' Source of the family written as a footnote mark behind the family sign.
    Private Function PrepSourFam(ByVal j As Integer) As String
        If OFB.sDaF(12, j).Length = 0 Then Return ""
        Return OFB.sNam(26) & OFB.sDaF(12, j) & OFB.sNamSo(3) & " "
    End Function

    ' Children of the entry's couple sorted by birth (in CHIL line order with boSortK) into sSortK: father iRec and mother iMa are
    ' the records of the entry (sSortP columns 0 and 6, -1 none, -2 a single person); of its family iFe (column 4) when one.
    Private Sub SelectKinder29(ByVal iRec As Integer, ByVal iMa As Integer, ByVal iFe As Integer)
        Dim lst As New List(Of Integer)
        For p As Integer = 0 To OFB.iRecId - 1
            If iMa > -2 AndAlso OFB.iDaI(2, p) = iRec + 1 AndAlso OFB.iDaI(1, p) = iMa + 1 AndAlso (iFe < 0 OrElse Array.IndexOf(OFB.sDaI(54, p).Split("¤"c), CStr(iFe)) > -1) Then lst.Add(p)
        Next
        If OFB.boSortK AndAlso Math.Max(iRec, iMa) > -1 Then lst = lst.OrderBy(Function(k) ChilPos(Math.Max(iRec, iMa), k)).ToList()
        FillSortK(lst) : OFB.iAnzK = lst.Count
    End Sub

    ' Children of a record without parents ("I_OFB_" ...): its own children.
    Private Sub SelectKinder_NoPar(ByVal iRec As Integer)
        Dim lst As New List(Of Integer)
        If iRec > -1 AndAlso OFB.sDaI(53, iRec).Length > 0 Then
            For Each s As String In OFB.sDaI(53, iRec).Split("¤"c) : lst.Add(CInt(s)) : Next
        End If
        FillSortK(lst) : iAnzKu = lst.Count
    End Sub

    ' Place of child k among the children of parent par in the file (sDaI 53: the parent's families in file order,
    ' each with its CHIL lines in their order).
    Private Function ChilPos(ByVal par As Integer, ByVal k As Integer) As Integer
        Return Array.IndexOf(OFB.sDaI(53, par).Split("¤"c), CStr(k))
    End Function

    Private Sub FillSortK(ByVal lst As List(Of Integer))
        ReDim OFB.sSortK(2, Math.Max(0, lst.Count - 1))
        For i As Integer = 0 To lst.Count - 1
            Dim k As Integer = lst(i)
            OFB.sSortK(0, i) = CStr(k)
            OFB.sSortK(1, i) = If(OFB.sDaI(3, k) = "0000.00.00", OFB.sDaI(6, k), OFB.sDaI(3, k))
            If OFB.boSrtEnd AndAlso OFB.sSortK(1, i) = "0000.00.00" Then OFB.sSortK(1, i) = "9999.99.99"
            OFB.sSortK(2, i) = CStr(OFB.iDaI(0, k))
        Next
        If lst.Count > 1 AndAlso Not OFB.boSortK Then Base.SortStringZbu(OFB.sSortK, 0, lst.Count - 1, 1)
    End Sub
End Class
