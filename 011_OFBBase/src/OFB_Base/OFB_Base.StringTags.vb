' Shared text helpers and licence checks for OFB_Base. Some helpers cut lines whose first two
' characters are a prefix, followed by a tag and a value, into tag, value or "@...@" id. Others
' split, trim, deduplicate or fill delimited strings, and several change ByRef strings, arrays or
' a passed ArrayList in place; no fields are kept between calls. GetLizenz takes its prefix list
' from GetLizenzGruppe and has ChkLizenzDataN verify each LicNam/LicKey pair in a .lic file,
' falling back to a free licence file. GetLizCode runs the other way: ModLizName maps a name onto
' one of nine code tables, the name is padded, and Codieren shuffles it into a fixed-length
' string.
Imports System.IO
Imports System.Text

Namespace OFB_Base
Partial Public Class OFB_Base

    ''' <summary>
    ''' Both divisions are floating and round to the nearest whole number (ties to even) when stored
    ''' in Long, so the minutes can come out one too high; the negative-seconds check takes that
    ''' minute back. Example: 90,000 ms gives 90 s, and 90/60 = 1.5 rounds to 2, so the seconds
    ''' become 90 - 120 = -30. The check corrects this to 1 minute 30 seconds, shown as "1m 30s".
    ''' </summary>
    Public Shared Function GetTimecode(ByVal ms As Long) As String
        Dim iSec As Long = ms / 1000
        Dim iMin As Long = iSec / 60
        iSec = iSec - iMin * 60
        If iSec < 0 Then
            iMin = iMin - 1
            iSec = iSec + 60
        End If
        ' Seconds below 10 get a leading zero, so 65 s shows as "1m 05s"; minutes are never
        ' padded.
        Return iMin & "m " & IIf(iSec < 10, "0", "") & iSec & "s"
    End Function
    ''' <summary>
    ''' Waits about Zeit milliseconds while pumping messages with Application.DoEvents, so other
    ''' event handlers can run during the wait. The loop runs at least once and keeps the CPU busy
    ''' the whole time.
    ''' </summary>
    Public Shared Sub Delay(ByVal Zeit As Long)
        Dim p As Long = Environment.TickCount
        Do
            Application.DoEvents()
        Loop While Environment.TickCount - p <= Zeit
    End Sub
    ''' <summary>
    ''' Counts c1 as the drop in length after every c1 is removed, so "a;b;c" with ';' gives 2.
    ''' </summary>
    Public Shared Function CountChars(ByVal sTxt As String, ByVal c1 As Char) As Integer
        CountChars = sTxt.Length - sTxt.Replace(c1, "").Length
    End Function
    ''' <summary>
    ''' Works on the caller's string. With boChar True it strips the leading run of cTxt and returns
    ''' its length, so "***ab" gives 3 and leaves "ab". With False it strips everything before the
    ''' first cTxt, which stays, so "ab*c" gives 2 and leaves "*c". An empty string returns 0, and
    ''' the length check after each removal keeps Chars(0) from failing.
    ''' </summary>
    Public Shared Function Count_Del_Chars(ByRef sTxt As String, ByVal cTxt As Char, ByVal boChar As Boolean) As Integer
        Dim cnt As Integer = 0
        If sTxt.Length > 0 Then
            If boChar Then
                Do While cTxt = sTxt.Chars(0)
                    cnt = cnt + 1
                    sTxt = sTxt.Remove(0, 1)
                    If sTxt.Length = 0 Then Exit Do
                Loop
            Else
                Do While cTxt <> sTxt.Chars(0)
                    cnt = cnt + 1
                    sTxt = sTxt.Remove(0, 1)
                    If sTxt.Length = 0 Then Exit Do
                Loop
            End If
        End If
        Count_Del_Chars = cnt
    End Function
    ''' <summary>
    ''' True as soon as any entry of sSrch occurs in sDat, and an empty array gives False. An empty
    ''' entry matches any text because String.Contains("") is True.
    ''' </summary>
    Public Shared Function DoesContain(ByVal sDat As String, ByVal sSrch() As String) As Boolean
        For Each s As String In sSrch
            If sDat.Contains(s) Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Binary search in row Zei of iArr between columns von and bis, which must be sorted ascending
    ''' in that row. Returns -1 when Id is absent; otherwise it walks left over equal values and
    ''' returns the leftmost column holding Id. Example: row 3,5,5,5,8 with Id 5 hits column 2 and
    ''' then steps to column 1, because column 0 differs.
    ''' </summary>
    Public Shared Function FindLowest(ByVal iArr(,) As Integer,
                               ByVal von As Integer, ByVal bis As Integer,
                               ByVal Id As Integer, ByVal Zei As Integer) As Integer
        Dim idx As Integer = -1
        Dim ii As Integer
        While von <= bis AndAlso idx = -1
            ' Storing the floating quotient in an Integer rounds ties to even, so (0+3)/2 = 1.5
            ' picks column 2; the midpoint still lies within von..bis.
            ii = (von + bis) / 2
            If Id = iArr(Zei, ii) Then
                idx = ii
            ElseIf Id > iArr(Zei, ii) Then
                von = ii + 1
            Else
                bis = ii - 1
            End If
        End While
        ' The walk left ignores von and can reach column 0; the idx = 0 exit keeps idx - 1 from
        ' going below zero.
        If idx > 0 Then
            Do While iArr(Zei, idx) = iArr(Zei, idx - 1)
                idx = idx - 1
                If idx = 0 Then Exit Do
            Loop
        End If
        Return idx
    End Function
    ''' <summary>
    ''' sTxt is untyped, so IndexOf and Substring are late bound. Returns "" unless "@ " occurs at
    ''' index 2 or later; otherwise it takes p2 - 1 characters starting at the first "@".
    ''' </summary>
    Public Shared Function GetIdNo0(ByVal sTxt) As String
        GetIdNo0 = ""
        Dim p2 As Integer = sTxt.IndexOf("@ ")
        Dim p1 As Integer = sTxt.IndexOf("@")
        If p2 >= 2 Then
            GetIdNo0 = sTxt.Substring(p1, p2 - 1)
        End If
    End Function
    Public Shared Function GetIdNo(ByVal sTxt As String) As String
        Dim lIdNr1 As Integer = sTxt.IndexOf("@")
        Dim lIdNr2 As Integer = sTxt.LastIndexOf("@")
        If lIdNr1 > -1 AndAlso lIdNr1 < lIdNr2 Then
            GetIdNo = sTxt.Substring(lIdNr1, 1 + lIdNr2 - lIdNr1)
        Else
            GetIdNo = ""
        End If
    End Function
    ''' <summary>
    ''' Skips the two-character prefix, then returns the line up to the first following blank,
    ''' prefix included. "1 NAME John" has its blank at 4 after the prefix, so 6 characters, "1
    ''' NAME", come back. Without a blank the whole line is returned, and lines shorter than two
    ''' characters make Substring throw.
    ''' </summary>
    Public Shared Function GetLvlTag(ByVal r As String) As String
        Dim s As String = r.Substring(2)
        Dim po As Integer = s.IndexOf(" ")
        If po < 0 Then
            Return r
        Else
            Return r.Substring(0, po + 2)
        End If
    End Function
    ''' <summary>
    ''' Returns the text after the first blank that follows the two-character prefix, with leading
    ''' blanks removed, so "1 NAME  John" gives "John". Lines of two characters or fewer, and lines
    ''' without such a blank, give "".
    ''' </summary>
    Public Shared Function GetMerkmal(ByVal r As String) As String
        If r.Length > 2 Then
            r = r.Substring(2)
            Dim po As Integer = r.IndexOf(" ")
            If po < 0 Then
                GetMerkmal = ""
            Else
                GetMerkmal = r.Substring(po + 1).TrimStart()
            End If
        Else
            GetMerkmal = ""
        End If
    End Function
    ''' <summary>
    ''' Same split as GetMerkmal but trimmed at both ends and without the length guard, so a line
    ''' shorter than two characters throws.
    ''' </summary>
    Public Shared Function GetRecName(ByVal rec As String) As String
        rec = rec.Substring(2)
        Dim p1 As Integer = rec.IndexOf(" ")
        If p1 < 0 Then
            GetRecName = ""
        Else
            GetRecName = rec.Substring(p1 + 1).Trim
        End If
    End Function
    ''' <summary>
    ''' After the two-character prefix and a trim, returns the text up to the first blank, so "1
    ''' NAME John" gives "NAME".
    ''' </summary>
    Public Shared Function GetTag(ByVal sTxt As String) As String
        sTxt = sTxt.Substring(2).Trim
        Dim p As Integer = sTxt.IndexOf(" ")
        If p > -1 Then
            Return sTxt.Remove(p)
        Else
            Return sTxt
        End If
    End Function
    ''' <summary>
    ''' Cuts at the first sSep and trims. A separator at index 0, or none at all, leaves the text
    ''' unchanged and untrimmed, so ";x" stays ";x".
    ''' </summary>
    Public Shared Function GetUpTo1stSep(ByVal sTxt As String, ByVal sSep As String) As String
        Dim ps As Integer = sTxt.IndexOf(sSep)
        If ps > 0 Then
            sTxt = sTxt.Substring(0, ps).Trim
        End If
        Return sTxt
    End Function
    ''' <summary>
    ''' Fills %1 to %4 one after another, and omitted arguments are "", so their placeholders
    ''' vanish. A value for %1 that itself contains "%2" is replaced again by the next step. Nothing
    ''' gives "", and an empty template is returned as it is.
    ''' </summary>
    Public Shared Function InsDat(ByVal s As String, ByVal p1 As String,
                           Optional ByVal p2 As String = "",
                           Optional ByVal p3 As String = "",
                           Optional ByVal p4 As String = "") As String
        If s Is Nothing Then
            InsDat = ""
        Else
            If s.Length > 0 Then
                s = s.Replace("%1", p1)
                s = s.Replace("%2", p2)
                s = s.Replace("%3", p3)
                s = s.Replace("%4", p4)
            End If
            InsDat = s
        End If
    End Function
    ''' <summary>
    ''' Same as InsDat, with a fifth placeholder %5.
    ''' </summary>
    Public Shared Function InsDat5(ByVal s As String, ByVal p1 As String,
                            Optional ByVal p2 As String = "",
                            Optional ByVal p3 As String = "",
                            Optional ByVal p4 As String = "",
                            Optional ByVal p5 As String = "") As String
        If s Is Nothing Then
            InsDat5 = ""
        Else
            If s.Length > 0 Then
                s = s.Replace("%1", p1)
                s = s.Replace("%2", p2)
                s = s.Replace("%3", p3)
                s = s.Replace("%4", p4)
                s = s.Replace("%5", p5)
            End If
            InsDat5 = s
        End If
    End Function
    ''' <summary>
    ''' After trailing dots are removed, accepts one to five characters from I, V and X, so "XIV."
    ''' passes. Only the letters and the length are checked, not the order of the numerals, and L, C
    ''' and M are not accepted. The first-character test throws on an empty string.
    ''' </summary>
    Public Shared Function IsRoemisch(ByVal sTxt As String) As Boolean
        IsRoemisch = False
        If sTxt.Chars(0) Like "[IVX]" Then
            sTxt = sTxt.TrimEnd("."c)
            If sTxt Like "[IVX]" OrElse
               sTxt Like "[IVX][IVX]" OrElse
               sTxt Like "[IVX][IVX][IVX]" OrElse
               sTxt Like "[IVX][IVX][IVX][IVX]" OrElse
               sTxt Like "[IVX][IVX][IVX][IVX][IVX]" Then
                IsRoemisch = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Stores a line of the form index=text, so "12=Open" sets arr(12) to "Open"; the text after
    ''' the first "=" is kept whole. The index is converted implicitly, so a non-numeric prefix
    ''' throws. Empty lines and lines without "=" are ignored.
    ''' </summary>
    Public Shared Sub LngTxtBuild(ByVal s As String, ByRef arr() As String)
        If s.Length > 0 Then
            Dim i = s.IndexOf("=")
            If i >= 0 Then
                Dim idx As Integer = s.Substring(0, i)
                ' An index past the end only shows a warning in two languages and leaves arr
                ' unchanged; the array is not grown.
                If idx >= arr.Length Then
                    MessageBox.Show("Index " & idx & " zu groß / to high",
                    "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    arr(idx) = s.Substring(i + 1)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the current culture's group separator, so 1234567 gives "1,234,567" or "1.234.567".
    ''' </summary>
    Public Shared Function IntOut(ByVal iDat As Integer) As String
        IntOut = iDat.ToString("#,##0")
    End Function
    ''' <summary>
    ''' Sorts the input list in place, so the caller's list comes back reordered. After sorting,
    ''' equal items are neighbours, so comparing each item with the last kept one drops duplicates;
    ''' empty strings are dropped too. Example: b, a, b, "" gives a, b. Items must be strings.
    ''' </summary>
    Public Shared Function ReduceMulti2One(ByVal aDat As ArrayList) As ArrayList
        Dim aDatNew As New ArrayList
        Dim i As Integer
        Dim s1 As String
        ' s9 holds the last kept item; its starting value only has to differ from the first item.
        Dim s9 As String = "§§§§"
        aDatNew.Clear()
        aDat.Sort()  ' Sortierung auf wenigstens "almost 0(n)" runterbringen -. Beispiel e.Art
        For i = 0 To aDat.Count - 1
            s1 = aDat(i)
            If s1.Length > 0 AndAlso s9 <> s1 Then
                aDatNew.Add(s1)
                s9 = s1
            End If
        Next
        Return aDatNew
    End Function
    ''' <summary>
    ''' Both strings change in place. sNew loses all blanks, commas become semicolons, and its parts
    ''' are deduplicated. Parts already in sBas as ";part;" are blanked, and the rest is appended
    ''' with a closing ";", so sBas must begin with ";" for its first entry to match. Example: sBas
    ''' ";a;b;" and sNew "b, c c" become ";a;b;cc;" and "cc", result True.
    ''' </summary>
    Public Shared Function ReduceMultiElKiBez(ByRef sBas As String, ByRef sNew As String) As Boolean
        ' Verringerung mehrerer Query/ Index -Begriffe durch Sortieren und Mehrfachverwendung verkleinern
        ' Führt zu Einsparung von SUS-Fuß-Informationen bei viellen Feldern, unabhängig von Unterschieden
        ' Verwendet ReduceMulti2One
        Dim aNew() As String
        Dim i, iAnz As Integer
        ReduceMultiElKiBez = False
        sNew = sNew.Replace(" ", "").Replace(",", ";")     ' " " ELE-Feld  -> ";" da auch ";" vorhanden
        aNew = sNew.Split(";"c)
        iAnz = aNew.Length
        ' A single part skips deduplication but is still checked against sBas below.
        If 1 < iAnz Then
            aNew = ConvAL2SA(ReduceMulti2One(ConvSA2AL(aNew)))
            ReduceMultiElKiBez = Not (iAnz = aNew.Length)
        End If
        ' Verringerung der neuen Elemente entsprechend vorhandenen
        For i = 0 To aNew.Length - 1
            If sBas.IndexOf(";" & aNew(i) & ";") > -1 Then
                aNew(i) = ""
                ReduceMultiElKiBez = True
            End If
        Next
        If ReduceMultiElKiBez Then
            ' Blanked parts leave empty slots; the Replace and Trim remove the separators they
            ' leave before sNew is written back.
            sNew = Join(aNew, ";").Replace(";;", ";").Trim(";"c)
        End If
        If 1 <= sNew.Length Then
            sBas &= sNew & ";"
        End If
    End Function
    ''' <summary>
    ''' Keeps only the first bCnt parts separated by cTz, so "a,b,c,d" with 2 and ',' gives "a,b".
    ''' Text with bCnt parts or fewer comes back unchanged, and bCnt 0 gives "".
    ''' </summary>
    Public Shared Function Reduce2Limit(ByVal sTxt As String, ByVal bCnt As Byte, ByVal cTz As Char) As String
        Dim saDau() As String = sTxt.Split(cTz)
        If saDau.Length > bCnt Then
            ReDim Preserve saDau(bCnt - 1)
            sTxt = Join(saDau, cTz)
        End If
        Return sTxt
    End Function
    ''' <summary>
    ''' When IsDateFreitext accepts the value, drops its first and last character; otherwise returns
    ''' it unchanged.
    ''' </summary>
    Public Shared Function Rem1Parenthesis(ByVal sDat As String) As String
        If IsDateFreitext(sDat) Then
            Return sDat.Substring(1, sDat.Length - 2)
        Else
            Return sDat
        End If
    End Function
    ''' <summary>
    ''' Cuts everything from the first " (" on, blank included, so "Meier (Bäcker)" gives "Meier".
    ''' </summary>
    Public Shared Function RemParenthesis(ByVal sDat As String) As String
        ' Klammern müssen VOR Blank stehen, dann ok.
        ' Homonyme in Normdaten Personen mit Zusatz in Klammern
        Dim ip As Integer = sDat.IndexOf(" (")
        If -1 < ip Then
            sDat = sDat.Remove(ip)
        End If
        Return sDat
    End Function
    ''' <summary>
    ''' Deletes enclosed text together with its enclosing characters, then trims and collapses
    ''' blanks. If cOpn does not occur at all, the text is returned untouched. An opener from
    ''' "([{&lt;" pairs with the closer at the same position in ")]}&gt;", and any other character
    ''' closes itself.
    ''' </summary>
    Public Shared Function RemEnclText(ByVal sTxt As String, ByVal cOpn As Char) As String
        Dim ip1, ip2, ic As Integer
        Dim c As Char
        Dim sOp As String = "([{<"
        Dim sCl As String = ")]}>"
        ip1 = sTxt.IndexOf(cOpn)
        If ip1 > -1 Then
            ic = sOp.IndexOf(cOpn)
            If ic > -1 Then
                c = sCl.Chars(ic)
                Dim sTx As String = ""
                ' Each pass pairs the first closer with the last opener before it, so the
                ' innermost pair goes first. Example: "a (b (c) d) e" loses "(c)" and then "(b
                ' d)", and the final clean-up gives "a e".
                Do While ip1 > -1
                    ip2 = sTxt.IndexOf(c)
                    If ip2 > -1 Then
                        ip1 = sTxt.Substring(0, ip2).LastIndexOf(cOpn)
                        If ip1 > -1 AndAlso ip2 > ip1 Then
                            sTxt = sTxt.Remove(ip1, 1 + ip2 - ip1)
                        ElseIf ip1 = -1 Then
                            sTx &= sTxt.Substring(0, ip2 + 1)
                            sTxt = sTxt.Remove(0, ip2 + 1)
                            ip1 = 0
                        Else
                            Exit Do
                        End If
                    Else
                        ' No closer is left, so any unmatched opener stays in the text.
                        Exit Do
                    End If
                Loop
                If 0 < sTx.Length Then
                    sTxt = sTx & sTxt
                End If
            Else
                ' Each occurrence is removed together with the text up to the next occurrence, so
                ' 'say "hi" now' gives 'say now'. A last unpaired occurrence stays.
                c = cOpn
                Do While ip1 > -1
                    Dim l As String = sTxt.Substring(0, ip1)
                    Dim r As String = sTxt.Remove(0, ip1 + 1)
                    ip2 = r.IndexOf(c)
                    If ip2 > -1 Then
                        sTxt = l & r.Remove(0, ip2 + 1)
                        ip1 = sTxt.IndexOf(cOpn)
                    Else
                        Exit Do
                    End If
                Loop
            End If
            sTxt = RemMultBlank(sTxt.Trim)
        End If
        Return sTxt
    End Function
    ''' <summary>
    ''' Non-breaking spaces (U+00A0) become blanks, then runs of blanks collapse to one. One Replace
    ''' pass only halves a run, so the loop repeats until the length stops shrinking: five blanks
    ''' become three, then two, then one. Tabs are not touched.
    ''' </summary>
    Public Shared Function RemMultBlank(ByVal sTxt As String) As String
        Dim ln1, ln2 As Integer
        ln2 = sTxt.Length
        sTxt = sTxt.Replace(ChrW(160), " ")
        Do
            ln1 = ln2
            sTxt = sTxt.Replace("  ", " ")
            ln2 = sTxt.Length
        Loop While ln1 > ln2
        Return sTxt
    End Function
    ''' <summary>
    ''' Splits each element at its first ";": the part before goes to arr1 at the same index and the
    ''' rest stays in arr, so "de;Deutsch" gives "de" and "Deutsch". Elements without ";", or
    ''' starting with it, stay as they are and leave arr1 at Nothing. The Byte length and counter
    ''' allow at most 255 elements.
    ''' </summary>
    Public Shared Sub SplitArr(ByRef arr() As String, ByRef arr1() As String)
        Dim ln As Byte = arr.Length
        Dim ix As Byte
        Dim ip As Short
        ReDim arr1(ln - 1)
        If ln > 0 Then
            For ix = 0 To ln - 1
                ip = arr(ix).IndexOf(";")
                If ip > 0 Then
                    arr1(ix) = arr(ix).Substring(0, ip)
                    arr(ix) = arr(ix).Substring(ip + 1)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Splits at the first SepChar, so any further separators stay in text. Without a separator,
    ''' name is "" and text is the whole input.
    ''' </summary>
    Public Shared Sub SplitNameText(ByRef name As String, ByRef text As String, ByVal OrigText As String,
                             Optional ByVal SepChar As Char = "="c)
        Dim Ind As Integer
        Ind = OrigText.IndexOf(SepChar)
        If Ind < 0 Then
            name = ""
            text = OrigText
        Else
            name = OrigText.Substring(0, Ind)
            text = OrigText.Substring(Ind + 1)
        End If
    End Sub
    ''' <summary>
    ''' s1 gets the text before such, and s2 the section from such up to the next occurrence of
    ''' such's first two characters; s3 gets the rest. Example: "hdr|T1 one|T2 two" with "|T1" gives
    ''' "hdr", "|T1 one" and "|T2 two". The search starts two characters in, so the section's own
    ''' start is not found again; such needs at least two characters. If such is absent, s1 and s2
    ''' are "" and s3 is sRec.
    ''' </summary>
    Public Shared Sub SplitRec(ByRef s1 As String, ByRef s2 As String, ByRef s3 As String, ByVal sRec As String, ByVal such As String)
        Dim iPo As Integer = sRec.IndexOf(such)
        If iPo < 0 Then
            s1 = ""
            s2 = ""
            s3 = sRec
        Else
            s1 = sRec.Substring(0, iPo)
            s3 = sRec.Substring(iPo)
            Dim iPu As Integer = s3.Substring(2).IndexOf(such.Substring(0, 2))
            If iPu > -1 Then
                s2 = s3.Substring(0, iPu + 2)
                s3 = s3.Substring(iPu + 2)
            Else
                s2 = s3
                s3 = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does GetLvlTag and GetMerkmal in one pass. pm is counted after the two-character prefix, so
    ''' in r, pm + 2 is the blank and pm + 3 is the first value character. With boTrimStart False,
    ''' extra leading blanks of the value are kept. s1 serves as scratch before it is set.
    ''' </summary>
    Public Shared Sub SplitTagMerkmal(ByRef s1 As String, ByRef s2 As String,
                               ByVal r As String, Optional ByVal boTrimStart As Boolean = True)
        ' verwendet der Löschult im OFB_Main
        s1 = r.Substring(2)
        Dim pm As Integer = s1.IndexOf(" ")
        If pm < 0 Then
            s1 = r
            s2 = ""
        ElseIf boTrimStart Then
            s1 = r.Substring(0, pm + 2)
            s2 = r.Substring(pm + 3).TrimStart
        Else
            s1 = r.Substring(0, pm + 2)
            s2 = r.Substring(pm + 3)
        End If
    End Sub
    ''' <summary>
    ''' Like RemParenthesis, but hands back the removed tail with its leading blank: "Meier
    ''' (Bäcker)" gives "Meier" and " (Bäcker)". Without " (" sKlam is "".
    ''' </summary>
    Public Shared Sub SplitTextKlammer(ByRef sDat As String, ByRef sKlam As String)
        ' Homonyme in Normdaten Personen mit Zusatz in Klammern
        ' Klammern müssen VOR Blank stehen, dann ok.
        Dim ip As Integer
        sKlam = ""
        ip = sDat.IndexOf(" (")
        If -1 < ip Then
            sKlam = sDat.Substring(ip)
            sDat = sDat.Remove(ip)
        End If
    End Sub
    ''' <summary>
    ''' Splits s at each "%a" into arr, so "Ja%aNein" gives "Ja" and "Nein". Without boVari the
    ''' caller's array is filled as it stands, so it must be large enough, and slots after the last
    ''' part keep their old contents. With boVari it is reallocated to 81 slots and then cut to the
    ''' parts found. An empty s leaves arr unchanged.
    ''' </summary>
    Public Shared Sub String2Arr(ByVal s As String, ByRef arr() As String, Optional ByVal boVari As Boolean = False)
        ' default max Anzahl Elemnte 51, bei boVari = true 81 Elemente
        Dim i As Byte
        Dim p As Integer
        i = 0
        If 0 < s.Length Then
            If boVari Then
                ReDim arr(80)
            End If
            Do
                p = s.IndexOf("%a")
                If p > -1 Then
                    arr(i) = s.Substring(0, p)
                    s = s.Substring(p + 2)
                Else
                    Exit Do
                End If
                i += 1
            Loop
            ' The text after the last separator, or the whole string when there is none, fills the
            ' final slot.
            arr(i) = s
            If boVari Then
                ReDim Preserve arr(i)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same splitting with any separator string. The array is always reallocated to 51 slots and
    ''' cut to the parts found, so at most 51 parts fit. The separator must not be empty.
    ''' </summary>
    Public Shared Sub String2ArrS(ByVal s As String, ByRef arr() As String, ByVal sSep As String)
        Dim i As Byte
        Dim p As Integer
        i = 0
        If 0 < s.Length Then
            ReDim arr(50)  ' maximaler Arraybedarf
            Do
                p = s.IndexOf(sSep)
                If p > -1 Then
                    arr(i) = s.Substring(0, p)
                    s = s.Substring(p + sSep.Length)
                Else
                    Exit Do
                End If
                i += 1
            Loop
            arr(i) = s
            ReDim Preserve arr(i) ' restlicher Aansatz
        End If
    End Sub
    ''' <summary>
    ''' Upper-cases the first character. If it is a mark from mr, the second character is
    ''' capitalized instead, or the third when the second is a blank: "*meier" gives "*Meier" and "-
    ''' meier" gives "- Meier". boToLower also lowers the rest, so "mEIER" gives "Meier". Strings
    ''' shorter than two characters come back unchanged.
    ''' </summary>
    Public Shared Function Text1Ucase(ByVal sTxt As String, Optional ByVal boToLower As Boolean = False) As String
        ' für Nachname-Voname Verarbeitung  " " wird auch berücksichtigt
        ' Ucase nur für 1. Zeichen (max. 2 bei " ", wegen laufender Numemrn
        Dim ln As Integer = sTxt.Length
        Dim mr As String = "!""§$%&/=?\*+~'#_-:.;,|"
        If ln < 2 Then
            Return sTxt
        ElseIf boToLower Then
            If -1 = mr.IndexOf(sTxt.Chars(0)) Then ' "mr" = Erstzeichen kein Sonderzeichen
                Return sTxt.Chars(0).ToString.ToUpper & sTxt.Substring(1).ToLower
            ElseIf 3 <= ln AndAlso sTxt.Chars(1) = " " Then
                Return sTxt.Substring(0, 2) & sTxt.Chars(2).ToString.ToUpper & sTxt.Substring(3).ToLower
            Else
                Return sTxt.Chars(0) & sTxt.Chars(1).ToString.ToUpper & sTxt.Substring(2).ToLower
            End If
        Else
            If -1 = mr.IndexOf(sTxt.Chars(0)) Then
                Return sTxt.Chars(0).ToString.ToUpper & sTxt.Substring(1)
            ElseIf 3 <= ln AndAlso sTxt.Chars(1) = " " Then
                Return sTxt.Substring(0, 2) & sTxt.Chars(2).ToString.ToUpper & sTxt.Substring(3)
            Else
                Return sTxt.Chars(0) & sTxt.Chars(1).ToString.ToUpper & sTxt.Substring(2)
            End If
        End If
    End Function
    ''' <summary>
    ''' Row 0 holds each item's original position, and row 1 the position of the same value after
    ''' aRecNr is sorted in place. Example: 30, 10, 20 gives rows 0, 1, 2 and 2, 0, 1, and the
    ''' caller's list ends up sorted. oSuch keeps the original values because sorting moves them.
    ''' With duplicates, BinarySearch may return any of the equal positions. For two or more items
    ''' the table then goes to SortInt_1Z.
    ''' </summary>
    Public Shared Sub PrepRecIdData(ByRef aRecNr As ArrayList, ByRef iRecNr(,) As Integer)
        Dim max, ix, i As Integer
        max = aRecNr.Count - 1
        Dim oSuch(0, max) As Object
        ReDim iRecNr(1, max)
        For ix = 0 To max
            oSuch(0, ix) = aRecNr(ix)
            iRecNr(0, ix) = ix
        Next
        aRecNr.Sort()
        For ix = 0 To max
            i = aRecNr.BinarySearch(oSuch(0, ix))
            If i > -1 Then
                iRecNr(1, ix) = i
            Else
                iRecNr(1, ix) = -1
            End If
        Next
        If max > 0 Then SortInt_1Z(iRecNr, 0, max, 1, True)
    End Sub
    ''' <summary>
    ''' sDir(0) and sDir(1) are the two folders searched, in that order, and the "g" group list is
    ''' used for both checks.
    ''' </summary>
    Public Shared Function GetLizenz(ByRef sLic As String, ByVal xDat As String, ByVal boTestLic As Boolean, ByVal sDir() As String) As Integer
        Dim sGrp() As String = {""}
        Dim iRet As Integer = 0
        Dim sFile As String = ""
        sLic = ""
        ' Lookup order: britetix.lic for group "g", then ofb.lic for group "o", then the first line of
        ' FreeOfbBritetix.lic. A short or empty first line counts as "Freeware". A result of 1 means a
        ' test was asked for and nothing was found.
        GetLizenzGruppe("g"c, sGrp)
        If xDat = "999999" Then
            If boTestLic Then
                sLic = ChkLizenzDataN(sDir(0), sDir(1), "g"c, sGrp)
                If sLic.Length = 0 Then
                    sLic = ChkLizenzDataN(sDir(0), sDir(1), "o"c, sGrp)
                End If
                If sLic.Length = 0 Then
                    sFile = sDir(0) & "\FreeOfbBritetix.lic"
                    If File.Exists(sFile) Then
                        Dim sr As New StreamReader(sFile, Encoding.Default)
                        Dim sLine As String = sr.ReadLine()
                        sr.Close()
                        If sLine IsNot Nothing Then
                            sLic = sLine
                            If sLic.Length < 8 Then
                                sLic = "Freeware"
                            End If
                        Else
                            sLic = "Freeware"
                        End If
                    End If
                End If
                If sLic.Length = 0 Then
                    iRet = 1
                End If
            End If
        End If
        ' Compares as text against the current year times 100 plus the month, a six-digit number;
        ' for six-digit strings text order matches numeric order. A value up to the current month
        ' gives 2, and a later value below "999999" gives 0. "999999" itself keeps the result of
        ' the file check.
        If xDat <= (Month(Now) + 100 * Year(Now)).ToString Then
            iRet = 2
        ElseIf xDat < "999999" Then
            iRet = 0
        End If
        Return iRet
    End Function
    ''' <summary>
    ''' Builds a code of LenLizCode characters from a name and the table chosen by j (0 to 8).
    ''' ModLizName maps the name first, then three-letter affixes are added in turn (prefix, suffix,
    ''' prefix, suffix) while the result is too short. Example: a five-character result with
    ''' LenLizCode 10 grows to 8, then 11, and stops. Codieren cuts its output to LenLizCode, so the
    ''' padded name must reach that length.
    ''' </summary>
    Public Shared Function GetLizCode(ByVal sName As String, ByVal j As Integer, ByVal LenLizCode As Integer) As String
        Dim sCode(8) As String
        Dim sAdd() As String = {"ofd", "ged", "OFB", "pdf"}
        sCode(0) = "<LICENSE_CODE_TABLE_0>"
        sCode(1) = "<LICENSE_CODE_TABLE_1>"
        sCode(2) = "<LICENSE_CODE_TABLE_2>"
        sCode(3) = "<LICENSE_CODE_TABLE_3>"
        sCode(4) = "<LICENSE_CODE_TABLE_4>"
        sCode(5) = "<LICENSE_CODE_TABLE_5>"
        sCode(6) = "<LICENSE_CODE_TABLE_6>"
        sCode(7) = "<LICENSE_CODE_TABLE_7>"
        sCode(8) = "<LICENSE_CODE_TABLE_8>"
        sName = ModLizName(sCode(j), sName)
        If sName.Length < LenLizCode Then
            sName = sAdd(0) & sName
        End If
        If sName.Length < LenLizCode Then
            sName &= sAdd(1)
        End If
        If sName.Length < LenLizCode Then
            sName = sAdd(2) & sName
        End If
        If sName.Length < LenLizCode Then
            sName &= sAdd(3)
        End If
        GetLizCode = Codieren(sCode(j), sName, LenLizCode)
    End Function
    ''' <summary>
    ''' "g", "s" and "o" share one list of seven prefixes, "a" adds "m1" to that list, and "m" has
    ''' two. Any other letter leaves lg unchanged.
    ''' </summary>
    Public Shared Sub GetLizenzGruppe(ByVal grp As Char, ByRef lg() As String)
        Select Case grp
            Case "a"c
                lg = New String() {"o0", "b3", "b4", "b5", "g3", "g4", "g5", "m1"}
            Case "g"c
                lg = New String() {"o0", "b3", "b4", "b5", "g3", "g4", "g5"}
            Case "s"c
                lg = New String() {"o0", "b3", "b4", "b5", "g3", "g4", "g5"}
            Case "o"c
                lg = New String() {"o0", "b3", "b4", "b5", "g3", "g4", "g5"}
            Case "m"c
                lg = New String() {"m1", "m2"}
        End Select
    End Sub
    ''' <summary>
    ''' Replaces each character of sName by the table character a fixed offset further on. The
    ''' offset is the table position of the name's first character, kept between 10 and iMax - 10. A
    ''' character missing from the table has index -1 and lands at offset - 1.
    ''' </summary>
    Public Shared Function Codieren(ByVal sCode As String, ByVal sName As String, ByVal len As Integer) As String
        Dim iMax As Integer
        Dim sTeil(3) As String
        Dim iTeil As Integer = 0
        Dim i As Integer
        For i = 0 To 3
            sTeil(i) = ""
        Next
        iMax = sCode.Length - 1
        Dim iVersatz As Integer = sCode.IndexOf(sName.Substring(0, 1))
        If iVersatz < 10 Then
            iVersatz = 10
        End If
        If iVersatz > iMax - 10 Then
            iVersatz = iMax - 10
        End If
        Dim iPos As Integer
        Dim c As Char
        For i = 0 To sName.Length - 1
            ' Assigning the String from Substring to a Char keeps its first character, so c is the
            ' character at position i.
            c = sName.Substring(i)
            iPos = sCode.IndexOf(c) + iVersatz
            ' Positions past the end wrap by subtracting iMax, which is one less than the table
            ' length.
            If iPos > iMax Then
                iPos = iPos - iMax
            End If
            If iPos < 0 Then
                iPos = iPos + iMax
            End If
            c = sCode.Substring(iPos)
            ' Parts 0 and 2 grow at the end and parts 1 and 3 at the front. With encoded
            ' characters e1 to e6, the parts are e1e5, e6e2, e3 and e4, and the result is e6e2,
            ' e4, e1e5, e3 joined and cut to len.
            Select Case iTeil
                Case 0, 2
                    sTeil(iTeil) &= c
                Case 1, 3
                    sTeil(iTeil) = c & sTeil(iTeil)
            End Select
            If iTeil = 3 Then
                iTeil = 0
            Else
                iTeil += 1
            End If
        Next
        Codieren = (sTeil(1) & sTeil(3) & sTeil(0) & sTeil(2)).Substring(0, len)
    End Function
    Public Shared Function ChkLizenzDataN(ByVal sIniDir As String, ByVal sApplDir As String, ByVal PgmGrp As Char, ByVal sPre() As String) As String
        Dim sr As StreamReader
        Dim sFile As String = ""
        Dim sName As String = ""
        Dim sLine As String
        ' Only group "g" reads britetix.lic, and every other group reads ofb.lic. The ini folder wins
        ' over the program folder.
        Dim sLicFile As String = IIf(PgmGrp = "g", "\britetix.lic", "\ofb.lic")
        If File.Exists(sIniDir & sLicFile) Then
            sFile = sIniDir & sLicFile
        ElseIf File.Exists(sApplDir & sLicFile) Then
            sFile = sApplDir & sLicFile
        End If
        ' Returns the first name whose "LicNam=" line is followed directly by a "LicKey=" line
        ' that VerifyLizenzKey accepts with sPre; a missing file or no match gives "". The line
        ' after a LicNam= line is always consumed, so when it is not a key, scanning resumes with
        ' the line after it.
        If 0 < sFile.Length Then
            sr = New StreamReader(sFile, Encoding.Default)
            sLine = sr.ReadLine
            Do While sLine IsNot Nothing
                If Not sLine.StartsWith("//") AndAlso sLine.StartsWith("LicNam=") Then
                    sName = sLine.Remove(0, 7)
                    sLine = sr.ReadLine
                    If sLine Is Nothing Then Exit Do
                    If sLine.StartsWith("LicKey=") AndAlso VerifyLizenzKey(sLine.Remove(0, 7), sName, sPre) Then
                        sr.Close()
                        Return sName
                    End If
                End If
                sLine = sr.ReadLine
            Loop
            sr.Close()
        End If
        Return ""
    End Function
    ''' <summary>
    ''' The start position is the table index of the name's first character, else its second, else
    ''' 33. The step is the index of the second character, else the third, else 6. The name needs
    ''' two characters, or three when the second is not in the table. Punctuation and ß are spelled
    ''' out first, so "A+B" becomes "AplB".
    ''' </summary>
    Public Shared Function ModLizName(ByVal sCode As String, ByVal sName As String) As String
        Dim sRet As String = ""
        Dim sZei As String
        Dim iPos, iStep As Integer
        Dim iLen As Integer = sCode.Length
        iPos = sCode.IndexOf(sName.Chars(0))
        If iPos = -1 Then
            iPos = sCode.IndexOf(sName.Chars(1))
        End If
        If iPos = -1 Then
            iPos = 33
        End If
        iStep = sCode.IndexOf(sName.Chars(1))
        If iStep = -1 Then
            iStep = sCode.IndexOf(sName.Chars(2))
        End If
        If iStep = -1 Then
            iStep = 6
        End If
        sName = sName.Replace(" ", "_")
        sName = sName.Replace("&", "a")
        sName = sName.Replace("+", "pl")
        sName = sName.Replace(",", "k")
        sName = sName.Replace("-", "mi")
        sName = sName.Replace(".", "p")
        sName = sName.Replace("/", "Ss")
        sName = sName.Replace(":", "Dp")
        sName = sName.Replace(";", "Sk")
        sName = sName.Replace("@", "At")
        sName = sName.Replace("ß", "ss")
        For i As Integer = 0 To sName.Length - 1
            sZei = Umlaut2Text_Lic(sName.Chars(i), True)
            ' Text from Umlaut2Text_Lic that is not a single character is copied unchanged. Single
            ' digits, characters in the A to Z and a to z ranges, and "_" are kept. Any other
            ' single character becomes the table character at iPos, and iPos then advances by
            ' iStep.
            If sZei.Length = 1 Then
                Select Case sZei
                    Case "0" To "9", "A" To "Z", "_", "a" To "z"
                        sRet &= sZei
                    Case Else
                        sRet &= sCode.Chars(iPos)
                        iPos += iStep
                        ' One subtraction suffices while iPos and iStep stay below the table
                        ' length, so the fallbacks 33 and 6 need a table longer than 33
                        ' characters.
                        If iPos >= iLen Then
                            iPos -= iLen
                        End If
                End Select
            Else
                sRet &= sZei
            End If
        Next
        Return sRet
    End Function
End Class

End Namespace
