' Turns free-text genealogical date strings into fixed-width "YYYY.MM.DD" values, with a Boolean
' that is cleared whenever a part had to be guessed, dropped or replaced. Build1DatePre reduces
' any input, ranges included, to one date plus a prefix code. Build2Date splits a period or range
' into at most two parts, hands each part to Build2_1Date, and collects any text after the date.
' CheckAndModDate copies a month or year from the second part of a range into the first, and
' CorrDate1YearMon fills a start date from the end date. Day, month and year are tracked as flag
' sums (1, 2 and 4), and the caller's word tables are searched with Array.BinarySearch, so they
' must be sorted.
Namespace OFB_Base
Partial Public Class OFB_Base
    ''' <summary>
    ''' Returns one date as "YYYY&lt;sep&gt;MM&lt;sep&gt;DD", using "0000" and "00" for unknown
    ''' parts. boDa reports whether the date was read without loss, and bPre receives the code of a
    ''' leading prefix word. Only the first part of a range is kept. With boRepLc set, a year whose
    ''' last digit is not a digit becomes ...5, for example "185X" becomes "1855".
    ''' </summary>
    Public Shared Function Build1DatePre(ByVal sDat As String, ByRef boDa As Boolean, ByRef bPre As Integer, _
                            Optional ByVal boRepLc As Boolean = True, Optional ByVal sDatSep As String = ".") As String
        Dim sRet As String
        Dim sMon(0) As String, sMonG(0) As String
        Dim bMon(0) As Integer, bMonG(0) As Integer
        Dim bDa(1) As Integer, bGr(1) As Integer
        Dim boJahr As Byte = 0
        Dim i As Integer, sw As Integer, j As Integer
        Dim sDaTmp() As String, sGer As String, sDM As String, sMo As String
        Dim sJahr As String, sJ As String, sTmp() As String, bl As Boolean
        Dim sDaG() As String = New String() {"0000", "00", "00"}
        Dim blDtSep As Boolean = False

        ' A date wrapped in "?" is marked as corrected. Its trimmed text is restored before the
        ' dotted check, and boDa is cleared at the end.
        Dim sDatO As String = sDat.Trim("?"c)
        Dim boKor As Boolean = (sDatO <> sDat)

        'Datum aus Grgorianischem und Grgorianischem Datum mit Text bauen
        GetDateTexte(True, sMon, sMonG, bMon, bMonG, bDa, bGr, False)
        bPre = 0

        boDa = True
        ' Empty input gives "0000.00.00" and leaves boDa True; BC and non-Gregorian dates give the
        ' same zero date with boDa False.
        If sDat.Length = 0 Then
            Return sDaG(0) & sDatSep & sDaG(1) & sDatSep & sDaG(2)
        ElseIf IsDate_Bc_NonGreg(sDat) Then
            'DatumStr mit v.Chr. und dat1582 formate
            sRet = sDaG(0) & sDatSep & sDaG(1) & sDatSep & sDaG(2)
            boDa = False
            Return sRet
        ElseIf sDat.Length <= 5 AndAlso IsNumeric(sDat) AndAlso _
        Not (sDat.Length = 5 AndAlso sDat.StartsWith("-1")) AndAlso _
        Not sDat.StartsWith("-") Then
            ' Format nur Jahreszahl ergänzen
            sRet = sDat.PadLeft(4, "0"c) & sDatSep & sDaG(1) & sDatSep & sDaG(2)
        End If

        ' Normalised, trimmed and upper-cased text is needed because later keyword and month
        ' lookups are case-sensitive.
        sDat = BuildDate_Corr(sDat)
        sDat = Rem1Parenthesis(sDat.Trim.ToUpper)
        sDat = RemParenthesis(sDat)

        ' A leading "/" or "-" is removed and marks the date as inexact. With exactly two slash
        ' parts, one side is kept: "1850/51" keeps "1850", while a first side ending in "." (such
        ' as "12./13 MAR 1850") keeps the second side. Three or more parts stay as they are.
        If sDatSep = "." AndAlso sDat.IndexOfAny("-/") > -1 Then
            If sDat Like "[/-]*" Then
                sDat = sDat.Substring(1).TrimStart
                blDtSep = True
            End If
            sTmp = sDat.Replace("-", "/").Split("/"c)
            If sTmp.Length = 2 Then
                If sTmp(0).Trim.EndsWith(".") Then
                    sDat = sTmp(1)
                Else
                    sDat = sTmp(0)
                End If
            End If
        End If

        'Bereich
        sw = sDat.IndexOf(" AND ")
        ' The range keywords are tried in the order AND, TO, UND, BIS, and the first one found
        ' decides where the text is split.
        If sw < 0 Then
            sw = sDat.IndexOf(" TO ")
            If sw < 0 Then
                sw = sDat.IndexOf(" UND ")
                If sw < 0 Then sw = sDat.IndexOf(" BIS ")
            End If
        End If
        ' The second half keeps its keyword, for example "BET 5 AND 12 MAR 1850" gives "BET 5" and
        ' "AND 12 MAR 1850".
        If sw > -1 Then
            sDaTmp = {"", ""}
            sDaTmp(0) = sDat.Substring(0, sw)
            sDaTmp(1) = sDat.Substring(sw + 1)
            ' CheckAndModDate turns "BET 5" into "BET 5 MAR 1850", so the kept start date gets the
            ' month and year written only in the end date.
            sDaTmp = CheckAndModDate(sDaTmp)

            sDat = sDaTmp(0)
        End If
        ' Bestimmen, ob Teile des Datums Präfix haben
        sDaTmp = sDat.Split()
        If sDaTmp.Length > 1 Then
            ' A first word found in sMon at a position above 0 counts as a prefix. bPre then takes
            ' the bMon entry one position further on, and the word plus its space are cut off.
            i = Array.BinarySearch(sMon, sDaTmp(0))
            If i > 0 Then
                bPre = bMon(i + 1)
                sDat = sDat.Substring(1 + sDaTmp(0).Length)
            End If
        End If

        ' The "?"-trimmed original replaces all the normalising above, so question-marked dates
        ' are checked in their raw form.
        If boKor Then sDat = sDatO

        ' überprüfen, ob dat xx.xx.nnnn OK
        bl = IsGermanDateOk(sDat, boDa)

        ' dat xx.nnnn (evt. auch xx.xx.nnnn)
        If Not bl AndAlso IsNumeric(sDat.Replace(" ", "")) Then
            ' Space-separated numbers are rebuilt as dotted text. "3 1850" becomes "00.03.1850",
            ' and "4 3 1850" becomes "04.03.1850". If that is accepted, the date is still marked
            ' inexact.
            sDaTmp = sDat.Split()
            If sDaTmp.Length > 1 AndAlso sDaTmp.Length < 4 Then
                sGer = ""
                If sDaTmp.Length = 2 Then
                    ' xx.nnnn --> 00.xx.nnnn
                    sGer = "00."
                    sGer = sGer & sDaTmp(0).PadLeft(2, "0"c) & "." & sDaTmp(1).PadLeft(4, "0"c)
                Else
                    ' xx.xx.nnnn
                    sGer = sGer & sDaTmp(0).PadLeft(2, "0"c) & "." & sDaTmp(1).PadLeft(2, "0"c) & "." & sDaTmp(2).PadLeft(4, "0"c)
                End If
                bl = IsGermanDateOk(sGer, boDa)

                If bl Then
                    sDat = sGer
                    boDa = False
                End If
            End If
        End If

        If bl Then
            'Überprüfen, ob der Monat eins von 1 - 12
            sMo = sDat.Substring(2, 4)
            ' A plain string comparison is enough here because both sides are four characters:
            ' ".13." sorts after ".12." and is reset to ".00.".
            If sMo > ".12." Then sMo = ".00."
            sJahr = sDat.Remove(0, 6)
            sDM = sDat.Substring(0, 2)
            'c.4
            If sDat Like "##.##.####*" Then
                sJ = sDat.Substring(6, 4)
            Else
                ' A year that is not four digits is padded. "01.03.850" gives "0850", while
                ' "01.03.185X" is four characters long and becomes "1855" when boRepLc is set. In
                ' both cases boDa is False.
                If sJahr.Length >= 4 Then
                    If boRepLc Then
                        sJahr = sJahr.Substring(0, 3) & "5"
                    End If
                    boDa = False
                End If
                sJ = sJahr.PadLeft(4, "0"c)
            End If
            If Not sJ Like "####" Then sJ = "0000"

            ' Without a year, month and day are dropped; without a month, the day is dropped.
            ' Dropping a non-zero part clears boDa.
            If sJ = "0000" Then
                If sMo <> ".00." OrElse sDM <> "00" Then boDa = False
                sMo = ".00." : sDM = "00"
            End If

            If sMo = ".00." Then
                If sDM <> "00" Then boDa = False
                sDM = "00"
            End If
            ' Because sMo carries the dots, "24.12.1850" becomes "1850.12.24". Another separator
            ' is swapped in afterwards.
            sRet = sJ & sMo & sDM
            If sDatSep <> "." Then sRet = sRet.Replace(".", sDatSep)

            If blDtSep OrElse boKor Then boDa = False
        Else
            ' alle anderen möglichen Formate überprüfen
            boDa = True
            ' Word form, such as "12 MAR 1850". Each token sets day, month or year at most once,
            ' and boJahr adds 1, 2 or 4 for the parts it finds.
            sTmp = sDat.Split(" "c)
            j = sTmp.GetUpperBound(0)
            If j >= 0 Then
                ' A month name as the last word means there is no year. The date stays all zero
                ' and is marked inexact.
                If Array.BinarySearch(sMonG, sTmp(j)) > -1 Then
                    boDa = False
                Else
                    Try
                        ' überprüfen 
                        For sw = 0 To j
                            ' BinarySearch returns a negative value when the token is not found,
                            ' so i is 0 for non-months. For a month, i is its position plus one
                            ' and is used directly as the index into bMonG.
                            i = Math.Max(0, 1 + Array.BinarySearch(sMonG, sTmp(sw)))

                            ' "MAY" missing from sMonG still counts as a month, read from
                            ' bMonG(12).
                            If sTmp(sw) = "MAY" AndAlso i = 0 Then i = 12

                            If i > 0 Then
                                If sDaG(1) = "00" Then
                                    sDaG(1) = bMonG(i).ToString.PadLeft(2, "0"c)
                                    boJahr += 2
                                Else
                                    boDa = False
                                End If
                            Else
                                bl = IsNumeric(sTmp(sw))
                                ' kein Monat, z.B. II, 2a
                                If sTmp(sw).Length <= 2 AndAlso bl AndAlso boJahr = 0 Then
                                    If sDaG(2) = "00" Then
                                        sDaG(2) = sTmp(sw).PadLeft(2, "0"c)
                                        boJahr += 1
                                    Else
                                        boDa = False
                                    End If
                                ElseIf sTmp(sw).Length <= 4 AndAlso sTmp(sw) Like "#*" Then
                                    ' A year is taken only once and only before any year flag.
                                    ' Text such as "18X" is padded and then either gets its last
                                    ' digit set to 5 or becomes "0000".
                                    If sDaG(0) = "0000" AndAlso boJahr < 4 Then
                                        sDaG(0) = sTmp(sw).PadLeft(4, "0"c)
                                        If Not sDaG(0) Like "####" Then
                                            If boRepLc AndAlso sDaG(0) Like "###*" Then
                                                sDaG(0) = sDaG(0).Substring(0, 3) & "5"
                                            Else
                                                sDaG(0) = "0000"
                                            End If
                                            boDa = False
                                        End If
                                        boJahr += 4
                                    Else
                                        boDa = False
                                    End If
                                Else
                                    ' Any other word makes the date inexact. Once a year has been
                                    ' read, the remaining words are ignored.
                                    If sDaG(0) <> "0000" Then
                                        boDa = False
                                        Exit For
                                    Else
                                        boDa = False
                                    End If
                                End If
                            End If
                        Next
                        ' boJahr 7 is a full date ("12 MAR 1850"). A sum of 2 (month only) or 5
                        ' (day and year without a month) is flagged as inexact. A sum of 1 or 3
                        ' means no year was found, so the day number is moved to the year: day 12
                        ' becomes year "0012".
                        Select Case boJahr
                            Case 2, 5 'dezimal 2 oder 5
                                boDa = False
                            Case 1, 3
                                sDaG(0) = sDaG(2).PadLeft(4, "0"c)
                                sDaG(2) = "00"
                        End Select
                    Catch ex As Exception
                        boDa = False
                    End Try
                End If
            Else
                boDa = False
            End If

            ' The same cleanup as in the dotted branch, so a returned date never has a day without
            ' a month or a month without a year.
            If sDaG(0) = "0000" Then
                If sDaG(1) <> "00" OrElse sDaG(2) <> "00" Then boDa = False
                sDaG(1) = "00" : sDaG(2) = "00"
            End If
            If sDaG(1) = "00" Then
                If sDaG(2) <> "00" Then boDa = False
                sDaG(2) = "00"
            End If

            sRet = sDaG(0) & sDatSep & sDaG(1) & sDatSep & sDaG(2)

            If blDtSep OrElse boKor Then boDa = False
        End If

        Return sRet
    End Function
    ''' <summary>
    ''' Parses a single date, a range, or a slash period into sDaJMT(0) and sDaJMT(1) as
    ''' "YYYY.MM.DD", with any leftover text in sDaJMT(2). bDa needs at least four slots and
    ''' receives qualifier codes. typ "E" chooses BEF/AFT/BET…AND; any other typ chooses FROM/TO.
    ''' </summary>
    Public Shared Sub Build2Date(ByRef bDa() As Integer, ByRef sDaJMT() As String, ByRef boDa As Boolean, ByVal sDatG As String,
                             ByVal typ As Char, ByVal sDat0 As String, ByVal sDatV() As String, ByVal sMon() As String,
                             ByVal bDatV() As Integer, ByVal bMon() As Integer, ByVal boCorr As Boolean)
        Dim sTeil() As String = New String() {"", ""}, i As Integer
        'sDaJMT: Jahr.Monat.Tag
        'bDa:    Jahr, Monat, Tag, nur GER
        Dim j As Integer, sDatI() As String
        Dim sGerDat(,) As String = New String(,) {{"0000", "00", "00", ""},
                                                  {"0000", "00", "00", ""}}
        Dim txt As String = "", sPrefix As String = ""
        Dim sDatT As String = sDatG
        For i = 0 To 3
            bDa(i) = 0
        Next

        sDatG = RemMultBlank(sDatG).Trim
        ' sDat0 survives only on the early exits. Once parsing runs, an absent second part becomes
        ' "0000.00.00".
        sDaJMT(0) = sDat0 : sDaJMT(1) = sDat0 : sDaJMT(2) = ""

        boDa = True

        ' Empty input keeps the sDat0 defaults and leaves boDa True.
        If sDatG.Length = 0 Then Exit Sub


        ' SplitTextKlammer is given txt by reference, and that text is appended to sDaJMT(2) at
        ' the very end.
        SplitTextKlammer(sDatG, txt)

        ' 26.7.2010
        sDatG = sDatG.ToUpper

        ' "INT " is taken off so the checks below see the bare date, then put back on the first
        ' part before it is parsed.
        If sDatG.StartsWith("INT ") Then
            sPrefix = "INT "
            sDatG = sDatG.Substring(4)
        End If

        If Not IsDateAccetable(sDatG) Then
            boDa = False
            Exit Sub
        End If

        ' A trailing "." or the lack of any two adjacent digits is rejected outright.
        If sDatG.EndsWith(".") OrElse Not sDatG Like "*##*" Then
            boDa = False
            Exit Sub
        End If

        ' Slash form: with typ "E", "1850/1855" becomes "BET 1850" and "AND 1855", otherwise "FROM
        ' 1850" and "TO 1855".
        sDatI = sDatG.Replace("-", "/").Split("/"c)
        If sDatI.Length > 2 Then
            boDa = False
            Exit Sub
        ElseIf sDatI.Length = 2 Then
            sTeil(0) = sDatI(0).Trim
            sTeil(1) = sDatI(1).Trim

            ' Sides shorter than three characters or ending in "." are dropped. "10/15" drops both
            ' sides and is rejected.
            If sTeil(0).Length < 3 OrElse sTeil(0).EndsWith(".") Then sTeil(0) = ""
            If sTeil(1).Length < 3 OrElse sTeil(1).EndsWith(".") Then sTeil(1) = ""

            If sTeil(0).Length = 0 AndAlso sTeil(1).Length = 0 Then
                boDa = False
                Exit Sub

            ElseIf sTeil(0).Length = 0 Then
                ' A one-sided period becomes open-ended: "/1855" gives "BEF 1855" or "TO 1855",
                ' and "1850/" gives "AFT 1850" or "FROM 1850".
                sTeil(0) = CStr(IIf(typ = "E", "BEF ", "TO ")) & sTeil(1)
                sTeil(1) = ""
            ElseIf sTeil(1).Length = 0 Then
                sTeil(0) = CStr(IIf(typ = "E", "AFT ", "FROM ")) & sTeil(0)
            Else
                If typ = "E" Then
                    sTeil(0) = "BET " & sTeil(0)
                    sTeil(1) = "AND " & sTeil(1)
                Else
                    sTeil(0) = "FROM " & sTeil(0)
                    sTeil(1) = "TO " & sTeil(1)
                End If
            End If
        Else
            ' The same keyword order as in Build1DatePre. The second part keeps its keyword, which
            ' Build2_1Date looks up in sDatV.
            i = sDatG.IndexOf(" AND ")
            If i < 0 Then
                i = sDatG.IndexOf(" TO ")
                If i < 0 Then
                    i = sDatG.IndexOf(" UND ")
                    If i < 0 Then i = sDatG.IndexOf(" BIS ")
                End If
            End If
            If i > -1 Then
                sTeil(0) = sDatG.Substring(0, i)
                sTeil(1) = sDatG.Substring(i + 1)

                If boCorr Then sTeil = CheckAndModDate(sTeil)
            Else
                sTeil(0) = sDatG
            End If
        End If

        sTeil(0) = sPrefix & sTeil(0)

        'sTeil (10/15)
        For j = 0 To 1
            If sTeil(j).Length > 0 Then
                ' Part j fills row j of sGerDat and writes its qualifier codes starting at
                ' bDa(2*j). boDa is only ever cleared along the way.
                Build2_1Date(bDa, sGerDat, boDa, sTeil(j), CByte(j), sDatV, sMon, bDatV, bMon)
            End If
            ' An empty part skips parsing, keeps its zero row, and is cleaned the same way.
            If sGerDat(j, 0) = "0000" Then
                sGerDat(j, 1) = "00" : sGerDat(j, 2) = "00"
            ElseIf sGerDat(j, 1) = "00" Then
                sGerDat(j, 2) = "00"
            End If

            sDaJMT(j) = sGerDat(j, 0) & "." & sGerDat(j, 1) & "." & sGerDat(j, 2)

            If sGerDat(j, 3).Length > 0 Then
                sDaJMT(2) &= sGerDat(j, 3)
            End If
        Next

        If sDaJMT(2).Length > 0 Then
            ' The collected text is upper case. Finding it in the original string restores the
            ' user's casing; if it is not found, it stays upper case.
            i = sDatT.ToUpper.IndexOf(sDaJMT(2))
            If i > -1 Then
                Dim sTmp As String = sDatT.Substring(i, sDaJMT(2).Length)
                sDaJMT(2) = sTmp

            End If
        End If

        sDaJMT(2) &= txt
    End Sub
    '************************************************************************************
    Public Shared Sub Build2_1Date(ByRef bDa() As Integer, ByRef sDa(,) As String, ByRef boDa As Boolean, ByVal sDatO As String,
                               ByVal idx As Byte, ByVal sDatV() As String, ByVal sMon() As String,
                               ByVal bDatV() As Integer, ByVal bMon() As Integer)
        ' Parses one date part, split on single spaces, into row idx of sDa as year, month, day
        ' and trailing text. d sums 1 for day, 2 for month and 4 for year, and boDa is cleared for
        ' anything missing or altered.
        Dim j As Integer, m As Integer, i As Integer, n As Integer, k As Integer, w As Integer
        Dim d As Byte
        Dim sTeilD() As String
        Dim txt As String = ""

        sTeilD = sDatO.Trim.Split(" "c)
        i = sTeilD.GetUpperBound(0)

        If i < 0 Then
            boDa = False
            Exit Sub
        End If
        ' Index für Bezugsdatum
        j = idx * 2 'Teil1: 0 /2/4   Teil2: 1/3/5
        m = idx ' Teil1: 0  /1/2     Teil2: 0/1/2
        d = 0
        Try
            For n = 0 To i
                If sTeilD(n) Like "*#.#*" Then
                    Dim sTeil() As String = sTeilD(n).Split("."c)
                    Dim u As Integer = sTeil.GetUpperBound(0)
                    If u <= 2 Then
                        ' The dotted parts are right-aligned so the last one is always the year.
                        ' "4.12.1850" fills day, month and year (d = 7), "12.1850" fills month and
                        ' year, and tokens with more than three parts are skipped.
                        Dim x As Integer = 2 - u

                        For y As Integer = 0 To u
                            Select Case x + y
                                ' 04.12.13
                                Case 0 ' Byte 1: Tag
                                    If sTeil(y).Length <= 2 AndAlso sTeil(y) Like "#*" Then
                                        sDa(m, 2) = sTeil(y).PadLeft(2, "0"c)
                                        d += 1
                                        If sDa(m, 2) Like "##" Then
                                        ElseIf sDa(m, 2) Like "#*" Then
                                            ' A day like "1X" keeps its first digit and becomes
                                            ' "15", which is flagged as inexact.
                                            sDa(m, 2) = sDa(m, 2).Substring(0, 1) & "5"
                                            boDa = False
                                        Else
                                            sDa(m, 2) = "00"
                                            boDa = False
                                        End If
                                    Else
                                        boDa = False
                                    End If
                                Case 1 ' Byte 2: Monat
                                    If sTeil(y).Length <= 2 AndAlso sTeil(y) Like "#*" Then
                                        sDa(m, 1) = sTeil(y).PadLeft(2, "0"c)
                                        d += 2
                                        ' The padded month is compared as text, so "13" fails and
                                        ' is reset to "00".
                                        If sDa(m, 1) <= "12" AndAlso sDa(m, 1) Like "##" Then
                                        Else
                                            sDa(m, 1) = "00"
                                            boDa = False
                                        End If
                                    Else
                                        boDa = False
                                    End If
                                Case Else ' Byte 3 + 4: Jahr
                                    ' The year must begin with three digits. A fourth character
                                    ' that is not a digit is replaced by 5, as in "185X" giving
                                    ' "1855".
                                    If sTeil(y).Length <= 4 AndAlso sTeil(y) Like "###*" Then
                                        sDa(m, 0) = sTeil(y).PadLeft(4, "0"c)
                                        d += 4
                                        If Not sDa(m, 0) Like "####" Then
                                            If sDa(m, 0) Like "###*" Then
                                                sDa(m, 0) = sDa(m, 0).Substring(0, 3) & "5"
                                            Else
                                                sDa(m, 0) = "0000"
                                            End If
                                            boDa = False
                                        End If
                                    Else
                                        boDa = False
                                    End If
                            End Select
                        Next
                    End If
                Else
                    ' Qualifier words are looked up first. k is the position found plus one, and
                    ' it indexes bDatV directly.
                    k = Math.Max(0, 1 + Array.BinarySearch(sDatV, sTeilD(n)))
                    If k > 0 Then
                        bDa(j) = bDatV(k)
                        j += 1
                    Else

                        ' The month is set only once; a second month name clears boDa.
                        k = Math.Max(0, 1 + Array.BinarySearch(sMon, sTeilD(n)))

                        If sTeilD(n) = "MAY" AndAlso k = 0 Then k = 12

                        If k > 0 Then
                            If sDa(m, 1) = "00" Then
                                sDa(m, 1) = bMon(k).ToString.PadLeft(2, "0"c)
                                d += 2
                            Else
                                boDa = False
                            End If

                        ElseIf sTeilD(n).Length <= 2 AndAlso sTeilD(n) Like "#*" Then
                            ' MONTH DAY
                            ' oder nur DAY ohne Monat. -->Fehler
                            If sDa(m, 2) = "00" Then
                                sDa(m, 2) = sTeilD(n).PadLeft(2, "0"c)
                                d += 1
                            Else
                                boDa = False
                            End If

                        ElseIf sTeilD(n).Length <= 4 AndAlso sTeilD(n) Like "##*" Then
                            ' A year is accepted only while none has been counted (d < 4), and it
                            ' needs at least two leading digits.
                            If sDa(m, 0) = "0000" AndAlso d < 4 Then
                                sDa(m, 0) = sTeilD(n).PadLeft(4, "0"c)
                                d += 4

                                If Not sDa(m, 0) Like "####" Then
                                    If sDa(m, 0) Like "###*" Then
                                        sDa(m, 0) = sDa(m, 0).Substring(0, 3) & "5"
                                    Else
                                        sDa(m, 0) = "0000"
                                    End If
                                    boDa = False
                                End If

                            Else
                                boDa = False
                            End If
                        Else
                            ' An unknown word before the year makes the part inexact. After the
                            ' year, that word and every later one become the trailing text (" NOTE
                            ' X"), and parsing stops.
                            If sDa(m, 0) = "0000" Then
                                boDa = False
                            Else
                                'txt
                                If n <= i Then
                                    For w = n To i
                                        txt &= " " & sTeilD(w)
                                    Next
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' No year, or a day and year without a month, is incomplete.
            If d < 4 OrElse d = 5 Then boDa = False
        Catch ex As Exception
            boDa = False
        End Try
        ' The text goes into row idx even when no date part was read, so earlier text in that row
        ' is overwritten.
        sDa(idx, 3) = txt
    End Sub
    ''' <summary>
    ''' Fills a start date that lacks a year from the already parsed end date in sDaJMT(1), which
    ''' must be "YYYY.MM.DD". boDat is True only when a start date was built and is not later than
    ''' the end date.
    ''' </summary>
    Public Shared Sub CorrDate1YearMon(ByVal sDat As String, ByRef sDaJMT() As String, ByRef boDat As Boolean,
                                 ByVal sDatV() As String, ByVal sMon() As String, ByVal bDatV() As Integer, ByVal bMon() As Integer)
        ' The keyword order here is TO, AND, BIS, UND, and only the text before the keyword is
        ' reparsed.
        Dim i As Integer = sDat.IndexOf(" TO ")
        If i < 0 Then
            i = sDat.IndexOf(" AND ")
            If i < 0 Then
                i = sDat.IndexOf(" BIS ")
                If i < 0 Then
                    i = sDat.IndexOf(" UND ")
                End If
            End If
        End If

        boDat = False
        If i > -1 Then
            sDat = sDat.Substring(0, i)
            If sDat.Length > 0 Then
                Dim sDaTmp(,) As String = New String(,) {{"0000", "00", "00", ""},
                                                         {"0000", "00", "00", ""}}
                Dim bDa(3) As Integer

                Dim boDa As Boolean = False
                ' The parse's own boDa and qualifier codes are ignored; only the temporary row is
                ' used.
                Dim sA() As String = sDaJMT(1).Split("."c)
                Build2_1Date(bDa, sDaTmp, boDa, sDat, 0, sDatV, sMon, bDatV, bMon)
                ' A start with a month but no year takes the end date's year. With an end date of
                ' "1850.05.12" and a start month MM and day DD, the result is "1850.MM.DD". The
                ' fixed-width text then compares correctly as a string.
                If sDaTmp(0, 0) = "0000" AndAlso sDaTmp(0, 1) <> "00" Then
                    If sA(1) = "00" Then sDaTmp(0, 2) = "00"
                    sDaJMT(0) = sA(0) & "." & sDaTmp(0, 1) & "." & sDaTmp(0, 2)
                    boDat = (sDaJMT(0) <= sDaJMT(1))
                ElseIf sDaTmp(0, 0) = "0000" AndAlso sDaTmp(0, 1) = "00" AndAlso sDaTmp(0, 2) <> "00" Then
                    If sA(1) = "00" Then sDaTmp(0, 2) = "00"
                    sDaJMT(0) = sA(0) & "." & sA(1) & "." & sDaTmp(0, 2)
                    boDat = (sDaJMT(0) <= sDaJMT(1))
                End If
            End If
        End If
    End Sub
    '************************************************************************************
    Public Shared Function CheckAndModDate(ByVal sDat() As String) As String()
        ' Each part is split at its first space into keyword (space kept) and rest. A part with no
        ' space leaves its rest unset, so neither rule below fires. The array is changed in place
        ' and also returned.
        Dim sKy(1) As String, sSc(1) As String, i As Integer, p As Integer
        Dim sTeilD() As String

        For i = 0 To 1
            p = sDat(i).IndexOf(" ")
            If p > -1 Then
                sKy(i) = sDat(i).Substring(0, p + 1)
                sSc(i) = sDat(i).Substring(p + 1)
            Else
                sKy(i) = ""
            End If
        Next
        ' A bare day before a full date gets the month and year: "BET 5" with "AND 12 MAR 1850"
        ' becomes "BET 5 MAR 1850".
        If sSc(0) Like "#" OrElse sSc(0) Like "##" Then
            If sSc(1) Like "*??? ####" Then
                sTeilD = sSc(1).Split(" "c)
                i = sTeilD.Length - 1
                With sDat
                    .SetValue(sKy(1) & sSc(1), 1)
                    .SetValue(sKy(0) & sSc(0) & " " & sTeilD(i - 1) & " " & sTeilD(i), 0)
                End With
            End If

        ElseIf Not sSc(0) Like "*####" AndAlso sSc(0) Like "*???" AndAlso sSc(1) Like "*??? ####" Then
            ' A day and month without a year gets only the year: "BET 5 MAR" with "AND 12 MAY
            ' 1850" becomes "BET 5 MAR 1850".
            sTeilD = sSc(1).Split(" "c)
            i = sTeilD.Length - 1
            With sDat
                .SetValue(sKy(1) & sSc(1), 1)
                .SetValue(sKy(0) & sSc(0) & " " & sTeilD(i), 0)
            End With
        End If

        Return sDat
    End Function

    ''' <summary>
    ''' Rejects short negative numbers such as "-44". Five-character values starting with "-1" (e.g.
    ''' "-1200") and all other input pass on to the BC and calendar check instead.
    ''' </summary>
    Public Shared Function IsDateAccetable(ByVal sDat As String) As Boolean
        Dim boDa As Boolean = True

        If sDat.Length <= 5 AndAlso IsNumeric(sDat) AndAlso _
         Not (sDat.Length = 5 AndAlso sDat.StartsWith("-1")) AndAlso _
        sDat.StartsWith("-") Then
            boDa = False
        Else
            boDa = Not IsDate_Bc_NonGreg(sDat)
        End If
        Return boDa
    End Function
    ''' <summary>
    ''' Case-sensitive. True for the BC endings, for text containing "@#D", or when the first word
    ''' (as cut by GetUpTo1stSep) names one of the listed calendars.
    ''' </summary>
    Public Shared Function IsDate_Bc_NonGreg(ByVal sDat As String) As Boolean
        Dim sDa As String = GetUpTo1stSep(sDat, " ")
        Return (sDat.EndsWith("B.C.") OrElse sDat.EndsWith("BCE") OrElse
                    sDat.IndexOf("@#D") > -1 OrElse Array.IndexOf({"JULIAN", "FRENCH_R", "HEBREW"}, sDa) > -1)
    End Function

    ''' <summary>
    ''' Checks dotted numeric text up to three parts, right-aligned so the last part is the year.
    ''' Day must be at most 31, month at most 12, and the year no later than the current year, all
    ''' compared as zero-padded strings.
    ''' </summary>
    Public Shared Function IsGermDateOk(ByVal sDat As String, ByRef bDat As Byte) As Boolean
        ' A leading dot before a digit is removed so ".12.1850" is read as month and year.
        If sDat Like ".#*" Then sDat = sDat.Substring(1)

        Dim sDaJMT() As String = sDat.Split("."c)
        Dim k As Integer = sDaJMT.GetUpperBound(0)

        Dim sDatT As String, a As Integer, ci As Integer
        Dim sDaI As String
        sDatT = Now.Year.ToString
        IsGermDateOk = True

        If k > 2 Then
            Return False
        End If

        ' With a = 2 - k, one part is the year, two parts are month and year, and three parts are
        ' day, month and year.
        a = 2 - k

        For ci = 0 To k
            Select Case a + ci

                Case 0 'TAG
                    If sDaJMT(ci).Length <= 2 AndAlso sDaJMT(ci) Like "#*" Then
                        sDaI = sDaJMT(ci).PadLeft(2, "0"c)
                        ' bDat is added to and never reset, so the caller must start it at 0 to
                        ' read 1, 2 and 4 as day, month and year.
                        bDat += 1
                        ' The padded text is compared to "31" as a string. Because it must also
                        ' match "##", "1X" is rejected here.
                        If sDaI > "31" OrElse Not sDaI Like "##" Then IsGermDateOk = False
                    Else
                        Return False

                    End If
                Case 1 ' MONAT
                    If sDaJMT(ci).Length <= 2 AndAlso sDaJMT(ci) Like "#*" Then
                        sDaI = sDaJMT(ci).PadLeft(2, "0"c)
                        bDat += 2
                        If sDaI > "12" OrElse Not sDaI Like "##" Then IsGermDateOk = False
                    Else
                        Return False
                    End If

                Case Else ' nnnn.xx.xx
                    If sDaJMT(ci).Length <= 4 AndAlso sDaJMT(ci) Like "#*" Then
                        sDaI = sDaJMT(ci).PadLeft(4, "0"c)
                        bDat += 4
                        ' Comparing against Now.Year as text works because both are four digits,
                        ' so "2999" fails while "1850" passes.
                        If sDaI > sDatT OrElse Not sDaI Like "####" Then IsGermDateOk = False
                    Else
                        Return False
                    End If
            End Select
            ' A malformed part returns False at once, while a value out of range clears the result
            ' and stops the loop.
            If Not IsGermDateOk Then Exit For
        Next

    End Function
End Class
End Namespace
