' Style sheets of the book. Colours and fonts come from the .ocf file that OFB-ColorFont.exe
' (part 012) writes: "Key=value" lines, colours as "#rrggbb", fonts as
' "family;size in pt;style letters b/i/u;#colour", symbol colours (MalCol, FemCol, IndCol,
' FamCol) as an index 0..11 of the colour palette, flags as 0/1. Keys that are missing keep the
' defaults below, so any older or partial file still gives a complete sheet.
Public Class AusCss

    Public Shared ReadOnly OcfKeys() As String = {
        "BaseBg=#FFFFF4", "MenuBg=#F3EAD6", "SepaBg=#E4D9BC", "GrpLBg=#F7F1E3", "LinkOfb=#1A3E8C", "LinkMenu=#1A3E8C",
        "FontOFB=Arial;10;;#000000", "FontMenu=Arial;9;;#000000", "FontH1=Arial;18;b;#5A1E0A", "FontH2=Arial;13;b;#5A1E0A",
        "FontNavi=Arial;9;;#000000", "FontMenLi=Arial;9;;#000000", "FontGrpN=Arial;10;b;#000000", "FontNam=Arial;10;b;#000000",
        "FontGrpL=Arial;10;i;#000000", "FontVzlGp=Arial;12;b;#5A1E0A", "FontSepa=Arial;10;b;#000000",
        "MalCol=2", "FemCol=8", "IndCol=0", "FamCol=0", "ButCol=0", "ScrBar=0", "KomfMenu=0"}

    ' Values of the last read colour file (defaults where the file has none).
    Public ReadOnly Ocf As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New()
        ReadOcf("")
    End Sub

    ''' <summary>
    ''' Loads the defaults and then the file sFile (if it exists). Returns False when a file was
    ''' named but could not be read. Sets the symbol colours OFB.bSymbCol(0..3).
    ''' </summary>
    Public Function ReadOcf(sFile As String) As Boolean
        Dim ok As Boolean = True
        Ocf.Clear()
        For Each kv As String In OcfKeys
            Dim p As Integer = kv.IndexOf("="c)
            Ocf(kv.Substring(0, p)) = kv.Substring(p + 1)
        Next
        If sFile IsNot Nothing AndAlso sFile.Length > 0 Then
            If File.Exists(sFile) Then
                For Each l As String In File.ReadAllLines(sFile, Encoding.UTF8)
                    If l.StartsWith("//") OrElse l.StartsWith(";") Then Continue For
                    Dim p As Integer = l.IndexOf("="c)
                    If p > 0 Then Ocf(l.Substring(0, p).Trim) = l.Substring(p + 1).Trim
                Next
            Else
                ok = False
            End If
        End If
        ' The book font (family, size, style, colour) for the column widths of the lists.
        Dim fo() As String = (Ocf("FontOFB") & ";;;").Split(";"c)
        OFB.sFont = New String(0, 3) {{fo(0), If(fo(1).Length > 0, fo(1), "10"), fo(2), fo(3)}}
        If OFB.bSymbCol IsNot Nothing AndAlso OFB.bSymbCol.Length >= 4 Then
            Dim k() As String = {"MalCol", "FemCol", "IndCol", "FamCol"}
            For i As Integer = 0 To 3
                Dim v As Integer
                If Not Integer.TryParse(Ocf(k(i)), v) Then v = 0
                OFB.bSymbCol(i) = Math.Max(0, Math.Min(11, v))
            Next
        End If
        Return ok
    End Function

    ' "family;size;style;#colour" as CSS declarations; nRed points smaller.
    Public Function FontCss(sKey As String, Optional nRed As Integer = 0, Optional boPrint As Boolean = False) As String
        Dim v As String = If(Ocf.ContainsKey(sKey), Ocf(sKey), "Arial;10;;#000000")
        Dim f() As String = (v & ";;;").Split(";"c)
        Dim sz As Double
        If Not Double.TryParse(f(1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, sz) Then sz = 10
        sz = Math.Max(5, sz - nRed)
        Dim s As String = "font-family:""" & If(f(0).Length > 0, f(0), "Arial") & """, sans-serif; font-size:" &
                          sz.ToString(Globalization.CultureInfo.InvariantCulture) & "pt;"
        s &= If(f(2).Contains("b"), " font-weight:bold;", " font-weight:normal;")
        If f(2).Contains("i") Then s &= " font-style:italic;"
        If f(2).Contains("u") Then s &= " text-decoration:underline;"
        ' The print version is black unless "Drucker farbig" (boPrtCol) keeps the colours.
        If (Not boPrint OrElse OFB.boPrtCol) AndAlso f(3).StartsWith("#") Then s &= " color:" & f(3) & ";"
        If boPrint AndAlso Not OFB.boPrtCol Then s &= " color:#000000;"
        Return s
    End Function

    ''' <summary>
    ''' Text of the book's style sheet: screen version or print/Word version (white background,
    ''' black text, the print font of FrmPrintOpt when chosen). nRed reduces all fonts.
    ''' </summary>
    Public Function CssText(boPrint As Boolean, Optional nRed As Integer = 0) As String
        Dim sb As New StringBuilder
        Dim bg As String = If(boPrint, "#FFFFFF", Ocf("BaseBg"))
        Dim fBody As String = FontCss("FontOFB", nRed, boPrint)
        If boPrint AndAlso OFB.boPrntFont AndAlso OFB.sFontGz IsNot Nothing AndAlso OFB.sFontGz(0, 0) IsNot Nothing AndAlso OFB.sFontGz(0, 0).Length > 0 Then
            Dim sz As Double
            If Not Double.TryParse(OFB.sFontGz(0, 1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, sz) OrElse sz <= 0 Then sz = 10
            fBody = "font-family:""" & OFB.sFontGz(0, 0) & """, serif; font-size:" & Math.Max(5, sz - nRed).ToString(Globalization.CultureInfo.InvariantCulture) & "pt; color:#000000;"
        End If
        sb.AppendLine("/* " & OFB.PgmName & " " & OFB.PgmVers & If(boPrint, " - print", "") & " */")
        sb.AppendLine("body { background-color:" & bg & "; " & fBody & " margin:8px; }")
        sb.AppendLine("td, th, p, div, li { " & fBody & " }")
        sb.AppendLine("h1 { " & FontCss("FontH1", nRed, boPrint) & " text-align:center; }")
        sb.AppendLine("h2 { " & FontCss("FontH2", nRed, boPrint) & " text-align:center; }")
        sb.AppendLine("h3 { " & FontCss("FontVzlGp", nRed, boPrint) & " }")
        If boPrint Then
            sb.AppendLine("a:link, a:visited, a:hover { color:#000000; text-decoration:none; }")
        Else
            sb.AppendLine("a:link, a:visited { color:" & Ocf("LinkOfb") & "; text-decoration:none; }")
            sb.AppendLine("a:hover { text-decoration:underline; }")
            sb.AppendLine(".menu, td.menu { background-color:" & Ocf("MenuBg") & "; " & FontCss("FontMenu", nRed) & " }")
            sb.AppendLine(".menu a:link, .menu a:visited { color:" & Ocf("LinkMenu") & "; }")
            sb.AppendLine(".navi { " & FontCss("FontNavi", nRed) & " }")
            sb.AppendLine(".menli { " & FontCss("FontMenLi", nRed) & " }")
            If Ocf("ScrBar") = "1" Then sb.AppendLine("html { scrollbar-face-color:" & Ocf("MenuBg") & "; scrollbar-track-color:" & bg & "; }")
        End If
        ' Group lines of an entry (partners, children, ...), the name and the separator line.
        sb.AppendLine(".gpn { " & FontCss("FontGrpN", nRed, boPrint) & " }")
        sb.AppendLine(".gpl { " & FontCss("FontGrpL", nRed, boPrint) & If(boPrint AndAlso Not OFB.boPrtCol, "", " background-color:" & Ocf("GrpLBg") & ";") & " }")
        sb.AppendLine(".gps { " & FontCss("FontSepa", nRed, boPrint) & If(boPrint AndAlso Not OFB.boPrtCol, "", " background-color:" & Ocf("SepaBg") & ";") & " }")
        sb.AppendLine(".gpg { " & FontCss("FontVzlGp", nRed, boPrint) & " }")
        sb.AppendLine(".nam { " & FontCss("FontNam", nRed, boPrint) & " }")
        sb.AppendLine("hr { border:0; height:2px; background-color:" & If(boPrint, "#808080", Ocf("SepaBg")) & "; }")
        ' Small pieces: field names (fn), superscript marks, sources, references, empty lines, fixed width, back links.
        sb.AppendLine(".fn { font-style:italic; }")
        sb.AppendLine(".sup { font-size:75%; vertical-align:super; }")
        sb.AppendLine(".ref { font-size:90%; }")
        sb.AppendLine(".sf1 { font-size:90%; font-style:italic; }")
        sb.AppendLine(".st { font-weight:bold; }")
        sb.AppendLine(".fix { font-family:""Courier New"", monospace; }")
        sb.AppendLine(".ruec { font-size:85%; }")
        sb.AppendLine(".fuz { font-size:80%; font-style:italic; }")
        sb.AppendLine(".lz { line-height:" & (4 + 2 * Math.Max(0, CInt(OFB.DfOpt.nudLzHei.Value))).ToString & "px; font-size:2px; }")
        sb.AppendLine(".lzk { line-height:4px; font-size:2px; }")
        sb.AppendLine(".lzt { line-height:8px; font-size:4px; }")
        sb.AppendLine("table { border-collapse:collapse; }")
        sb.AppendLine("td { vertical-align:top; padding:1px 3px; }")
        If boPrint Then sb.AppendLine("@media print { a { color:#000000; } .navi, .menu { display:none; } }")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Writes the two sheets of the book (sOfbFNam.css and sOfbFNam p.css) into the CSS folder
    ''' from the current colour file.
    ''' </summary>
    Public Sub BuildCss()
        ReadOcf(OFB.sOcfFile)
        Dim sF As String = OFB.sCssPath & OFB.sOfbFNam
        File.WriteAllText(sF & ".css", CssText(False), New UTF8Encoding(False))
        File.WriteAllText(sF & "p.css", CssText(True), New UTF8Encoding(False))
    End Sub

    ''' <summary>
    ''' Sheets of the index lists (cTyp "V") or the statistics (cTyp "S"): f1/f3 are the book's
    ''' screen/print sheets (written when missing), f2/f4 their copies with the fonts reduced by
    ''' iVlRedFont resp. iStatRedFont points. Kopf4Zeilen links f2 (f4 in print) for "co"/"cl"/"cm".
    ''' </summary>
    Public Sub BuildModCss(cTyp As Char, f1 As String, f2 As String, f3 As String, f4 As String)
        If Not File.Exists(f1) OrElse Not File.Exists(f3) Then BuildCss()
        ReadOcf(OFB.sOcfFile)
        Dim n As Integer = 0
        If cTyp = "V"c AndAlso OFB.boVlRedFont Then n = OFB.iVlRedFont
        If cTyp = "S"c AndAlso OFB.boStatRedFont Then n = OFB.iStatRedFont
        File.WriteAllText(f2, CssText(False, n), New UTF8Encoding(False))
        File.WriteAllText(f4, CssText(True, n), New UTF8Encoding(False))
        sModCss = Path.GetFileName(If(OFB.boPrnt, f4, f2))
    End Sub

    ' File name of the sheet that the last BuildModCss wrote (for the list and statistics pages).
    Public Shared sModCss As String = ""

End Class
