' Start page of the book (sIdxFiNa, normally index.htm): the cover (FrmDeckblatt: title lines,
' logo or standard list), then the links to everything of the current book type that lies in
' the output folder: complete file, single entries, print version, preface, index lists,
' statistics; and the footer.
Public Class AusIndex

    ' Title of a page from its <title> tag, without the book title in front.
    Public Shared Function PageTitle(sFile As String) As String
        Try
            Dim s As String = File.ReadAllText(sFile, Encoding.UTF8)
            Dim a As Integer = s.IndexOf("<title>", StringComparison.OrdinalIgnoreCase)
            Dim b As Integer = s.IndexOf("</title>", StringComparison.OrdinalIgnoreCase)
            If a < 0 OrElse b <= a Then Return Path.GetFileNameWithoutExtension(sFile)
            Dim t As String = s.Substring(a + 7, b - a - 7).Trim
            If OFB.sOutTit IsNot Nothing AndAlso OFB.sOutTit.Length > 0 AndAlso t.StartsWith(OFB.sOutTit) Then t = t.Substring(OFB.sOutTit.Length).TrimStart(" "c, "-"c)
            Return If(t.Length > 0, t, Path.GetFileNameWithoutExtension(sFile))
        Catch ex As Exception
            Return Path.GetFileNameWithoutExtension(sFile)
        End Try
    End Function

    ''' <summary>
    ''' Writes the start page. boG/boE tell whether the complete file and the single files of the
    ''' book belong to this run (the list and statistics runs pass the values of the book run).
    ''' </summary>
    Public Sub AusVzlIndex(ByVal boG As Boolean, ByVal boE As Boolean)
        Dim sDir As String = OFB.sAusPath
        If sDir Is Nothing OrElse sDir.Length = 0 OrElse Not Directory.Exists(sDir) Then Exit Sub
        Dim I As FrmDeckblatt = OFB.IdxFrm
        Dim sT As String = OFB.bTyp.ToString
        Dim lnk As New List(Of String())   ' {file, text}

        ' The book itself
        If boG AndAlso File.Exists(sDir & OFB.sOfbFiNa) Then lnk.Add({OFB.sOfbFiNa, OFB.lOu(301)})
        Dim sFirstE As String = OFB.AusO.AddSd(1, False) & OFB.sFiNaE & "1" & OFB.sFiEx
        If boE AndAlso File.Exists(sDir & sFirstE.Replace("/", "\")) Then lnk.Add({sFirstE, OFB.lOu(302)})
        For Each f As String In Directory.GetFiles(sDir, OFB.sOfbFNam & "_" & sT & "_w*.htm").OrderBy(Function(x) x, StringComparer.Ordinal)
            If Not OFB.boPrnt Then Exit For ' a print version of an earlier run
            lnk.Add({Path.GetFileName(f), OFB.lOu(303) & If(Path.GetFileNameWithoutExtension(f).EndsWith("_w"), "", " " & Path.GetFileNameWithoutExtension(f).Substring(Path.GetFileNameWithoutExtension(f).LastIndexOf("_w") + 2))})
        Next
        ' Preface
        If OFB.sVorwFile IsNot Nothing AndAlso OFB.sVorwFile.Length > 0 AndAlso File.Exists(sDir & OFB.sVorwFile) Then lnk.Add({OFB.sVorwFile, OFB.lOu(304)})
        ' Index lists of this type written by this run (their list "vo" exists): the frame file "vf"
        ' where there is one, else the list.
        Dim done As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Dim lists As New List(Of String())
        For Each f As String In Directory.GetFiles(sDir, "v?" & sT & "_*.htm")
            Dim n As String = Path.GetFileName(f)
            If Not (n.StartsWith("vf") OrElse n.StartsWith("vo")) Then Continue For
            Dim key As String = n.Substring(2)
            If done.Contains(key) OrElse Not File.Exists(sDir & "vo" & key) Then Continue For
            Dim use As String = If(File.Exists(sDir & "vf" & key), "vf" & key, n)
            done.Add(key)
            lists.Add({use, PageTitle(sDir & "vo" & key)})
        Next
        ' Note/repository/source/place lists written by this run (boNORSL_List 0, 2, 3, 4)
        For k As Integer = 0 To 3
            Dim s As String = {OFB.sFiNaNI, OFB.sFiNaRI, OFB.sFiNaSI, OFB.sFiNaLI}(k)
            If s Is Nothing OrElse s.IndexOf("#"c) < 1 OrElse Not OFB.boNORSL_List({0, 2, 3, 4}(k)) Then Continue For
            Dim n As String = s.Substring(0, s.IndexOf("#"c))
            If File.Exists(sDir & n) Then lists.Add({n, PageTitle(sDir & n)})
        Next
        lists.Sort(Function(a, b) String.Compare(a(1), b(1), StringComparison.CurrentCultureIgnoreCase))
        ' Statistics
        Dim stats As New List(Of String())
        For Each f As String In Directory.GetFiles(sDir, "s??_" & OFB.sOfbFNam & OFB.sFiEx)
            If Not OFB.boSta(CInt(Path.GetFileName(f).Substring(1, 2))) Then Continue For ' not chosen or empty in this run
            stats.Add({Path.GetFileName(f), PageTitle(f)})
        Next
        stats.Sort(Function(a, b) String.Compare(a(1), b(1), StringComparison.CurrentCultureIgnoreCase))

        Dim boE0 As Boolean = OFB.boEinDat, boG0 As Boolean = OFB.boGesDat
        OFB.boGesDat = True
        Try
            OFB.AusO.Kopf4Zeilen("G"c, OFB.sIdxFiNa, "", "cu", "")
            Dim w As StreamWriter = OFB.oGesaFile
            w.WriteLine("<meta name=""author"" content=""" & OFB.sAusAutor & """>")
            w.WriteLine("</head><body><div align=""center"">")
            ' Cover: logo or title lines
            If I.rdbIdxLstImg.Checked AndAlso OFB.sLogoFile IsNot Nothing AndAlso OFB.sLogoFile.Length > 0 Then
                w.WriteLine("<p><img src=""" & Path.GetFileName(OFB.sLogoFile) & """ alt="""" width=""" & I.nudFotoPix.Value.ToString & """></p>")
            End If
            ' As in the cover window: free line 1, the book's title, free line 2, each with its size and style.
            If I.txtLine1Txt.Text.Length > 0 Then w.WriteLine(CoverLine(I.txtLine1Txt.Text, I.nudLin1Pt.Value, I.chkLine1Bld.Checked, I.chkLine1Ita.Checked, "p"))
            w.WriteLine(CoverLine(OFB.sOutTit, I.nudLin2Pt.Value, I.chkLine2Bld.Checked, I.chkLine2Ita.Checked, "h1"))
            If I.txtLine2Txt.Text.Length > 0 Then w.WriteLine(CoverLine(I.txtLine2Txt.Text, I.nudLin3Pt.Value, I.chkLine3Bld.Checked, I.chkLine3Ita.Checked, "p"))
            If OFB.sAusAutor IsNot Nothing AndAlso OFB.sAusAutor.Length > 0 Then w.WriteLine("<p>" & Base.InsDat(OFB.lOu(305), OFB.sAusAutor, "", "", "") & "</p>")
            w.WriteLine("<hr width=""60%"">")
            WriteGroup(w, OFB.lOu(306), lnk)
            WriteGroup(w, OFB.lOu(307), lists)
            WriteGroup(w, OFB.lOu(308), stats)
            w.WriteLine("</div>")
            OFB.AusO.FusszeilenText("G"c)
            w.WriteLine("</body></html>")
            w.Close()
            OFB.oGesaFile = Nothing
        Finally
            OFB.boGesDat = boG0 : OFB.boEinDat = boE0
        End Try
    End Sub

    Private Shared Function CoverLine(t As String, pt As Decimal, b As Boolean, it As Boolean, tag As String) As String
        Dim st As String = If(pt > 0, "font-size:" & pt.ToString & "pt;", "") & If(b, "font-weight:bold;", "") & If(it, "font-style:italic;", "")
        Return "<" & tag & If(st.Length > 0, " style=""" & st & """", "") & ">" & t & "</" & tag & ">"
    End Function

    Private Shared Sub WriteGroup(w As StreamWriter, sHead As String, l As List(Of String()))
        If l.Count = 0 Then Exit Sub
        w.WriteLine("<h2>" & sHead & "</h2>")
        w.WriteLine("<table class=""menu"" " & OFB.sBorder & ">")
        For Each a As String() In l
            w.WriteLine("<tr><td><a href=""" & a(0) & """ target=""" & OFB.sFrameTgt & """>" & a(1) & "</a></td></tr>")
        Next
        w.WriteLine("</table>")
    End Sub

End Class
