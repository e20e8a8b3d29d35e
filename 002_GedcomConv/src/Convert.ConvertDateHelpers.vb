' Helpers for the line-by-line GEDCOM conversion held in the Convert class. ReadGedLine pulls each
' input line, updates the form's progress display and rewrites SOUR/NOTE references. FindRtyp
' restarts the shared buffer aBuff with the record's first line and classifies the record. The
' move, level and date helpers then reshape the lines in aBuff, and the GedAusBuff overloads write
' them to the output file. ModConvData and ModConvDataCheck prepare the conversion tables and
' their flag arrays before any record is processed. LogWrite reports changes and errors, using
' aBuff(0) and its first lines as context.
Imports System.IO

Partial Public Class Convert


    ''' <summary>
    ''' Returns the converted date text, or on early exits the input with leading '0' and then '.'
    ''' characters trimmed. Errors are written to the log only when boDateErrOut is set. A "1:1"
    ''' entry means the result equals sDatO, ignoring case.
    ''' </summary>
    Private Function ConvertDate(sTag As String, sDat As String, sDatO As String, lin As Integer) As String
        '##################################################
        'Erzeugt Datumsfeld gem. Datumskonvention
        '
        'sDat     =   Ursprung
        'sDatO    =   bereits konvertiertes Datum oder bei Vorbereitung "Datumsfehler" die Zielstruktur
        '##################################################
        Dim sDC() As String
        ' iMo holds the upper bound of the split date part, then the index of its month element;
        ' iD holds the month number.
        Dim i, iCom2, iMo, iD As Integer
        Dim sDE() As String                               'Datums-Elemente
        Dim boErrD As Boolean                             'Fehler bei der Konvertierung
        Dim boReform As Boolean                           'Datumsteile umgeformt
        Dim sRes As String

        boErrD = False

        '27.04.2017 führende '0''. ' raus
        sDat = sDat.TrimStart("0"c).TrimStart("."c)

        ' sRes keeps the trimmed input, which every early return hands back unchanged.
        sRes = sDat
        'nur römische Zahlen bzw. Jahreszahlen umformatieren 
        If Not sDat Like "####" AndAlso Not sDat Like "###" Then
            ' A plain three- or four-digit year skips this block and is returned as it is, without
            ' logging.
            boReform = False

            ' Date words are separated by single spaces; each word is examined on its own.
            sDE = sDat.Split(" "c)
            iCom2 = sDE.GetUpperBound(0)

            Try
                '28.03.2016: for statt foreach, um Datumsfolge TT.MM.JJ -> MM.TT.JJJJ zu testen und ändern
                Dim sMpla As String
                For i = 0 To iCom2
                    ' cDeliFrm is the delimiter inside a numeric date such as day.month.year.
                    If sDE(i).IndexOf(cDeliFrm) >= 0 Then
                        sDC = sDE(i).Split(cDeliFrm)    '20.02.2016
                        iMo = sDC.GetUpperBound(0)
                        ' More than three delimited parts cannot be a date, so the trimmed input
                        ' is returned with no log entry.
                        If iMo > 2 Then
                            Return sRes
                        End If
                        If iMo > 0 Then
                            ' bDatFrm selects the input order. In mode 1 a three-part date swaps
                            ' its first two parts. In mode 2 a two-part date swaps its parts and a
                            ' three-part date swaps its first and last, so "2016.02.20" becomes
                            ' {"20","02","2016"}.
                            Select Case bDatFrm
                                Case 1
                                    If iMo <> 1 Then
                                        sMpla = sDC(0)
                                        sDC(0) = sDC(1)
                                        sDC(1) = sMpla
                                    End If
                                Case 2
                                    '30.03.2016: "'Case 2' (einstelliger) Tag nicht dabei"; sDat: TT.MM.JJJJ 20.02.2016: "TagMo 2 Elements only"
                                    If iMo = 1 Then
                                        sMpla = sDC(0)
                                        sDC(0) = sDC(1)
                                        sDC(1) = sMpla
                                    Else
                                        sMpla = sDC(0)
                                        sDC(0) = sDC(2)
                                        sDC(2) = sMpla
                                    End If
                            End Select

                            ' A single-digit day of a three-part date gets a leading zero, so "5"
                            ' becomes "05".
                            If iMo = 2 AndAlso sDC(0).Length = 1 Then sDC(0) = sDC(0).PadLeft(2, "0"c)
                            ' The last part must start with two digits to count as a year;
                            ' otherwise the date is flagged and the loop stops.
                            If Not sDC(iMo) Like "##*" Then 'Jahreszahl = Dummydate
                                boErrD = True
                                Exit For
                            End If

                            ' This flag can be cleared again below, because the loop continues
                            ' after CheckConvDate instead of leaving.
                            boErrD = CheckConvDate(sDC, CByte(iMo))

                            '27.06.2018 neu _Exit For_ raus, weil bei der Auflistung der Datumsfehler (1. Iteration) bis zu diesem Satz die falschen Daten ausgegeben wurden
                            iMo = iMo - 1
                            ' After the decrement iMo points at the month: index 1 for
                            ' day.month.year, index 0 for month.year. A non-numeric month makes
                            ' CInt throw, and the empty Catch ends the loop with the flags as they
                            ' are.
                            iD = CInt(sDC(iMo))
                            ' Month 0 keeps only the year, so "00.1900" becomes "1900".
                            If iD = 0 Then                              'nur die Jahreszahl bei 2 Elementen
                                sDE(i) = sDC(iMo + 1)
                                boReform = True
                            ElseIf iD >= 1 AndAlso iD <= 12 Then
                                ' Months 1 to 12 are replaced through sMonG and the parts joined
                                ' by spaces, so {"20","02","2016"} becomes "20 " & sMonG(2) & "
                                ' 2016".
                                sDC(iMo) = sMonG(iD)                    'die Zahl des Monats als Monatskürzel
                                sDE(i) = String.Join(" ", sDC)
                                boReform = True
                            Else
                                boErrD = True                           'fehlerhaftes Monatsformat
                                Exit For
                            End If
                        End If
                    Else
                        ' sDat.IndexOf(cDeliFrm) < 0
                        If Array.BinarySearch(sDatCap, sDE(i).ToUpper) > -1 Then        '19.08.2019 Großbuchstaben-Monatsform
                            ' Array.BinarySearch needs sDatCap sorted in its default string order.
                            ' A matching word is kept in upper case.
                            sDE(i) = sDE(i).ToUpper
                            boReform = True
                        ElseIf Not sDE(i) Like "####" AndAlso Not sDE(i) Like "###" Then
                            boErrD = True
                            Exit For
                        End If
                    End If
                Next
            Catch ex As Exception
                'nix
            End Try

            ' Only a reformed date is rebuilt from the words. If nothing was reformed, the trimmed
            ' input is logged and returned even when an error was flagged.
            If boReform Then
                sDat = String.Join(" ", sDE)
            Else
                '11.01.2021 Ausgabe des unveränderten Datums
                If boDateErrOut Then
                    If sDat.ToUpper = sDatO.ToUpper Then
                        LogWrite(lin, sTag & " " & sDatO, "1:1")
                    Else
                        LogWrite(lin, sTag & " " & sDatO, sDat)
                    End If
                End If
                Return sRes
            End If
        End If

        'wenn vorbelegt und fehlerhaft, dann sDat übernehmen
        sRes = sDat
        '25.11.2017 Ausgabe der fehlerhaften Daten
        If boErrD Then
            If boDateErrOut Then
                If sDatO.ToUpper = sRes.ToUpper Then
                    LogWrite(lin, sTag & " " & sDatO, "1:1")
                Else
                    LogWrite(lin, sTag & " " & sDatO, sTag & " " & sRes)
                End If
            End If
        End If

        Return sRes
    End Function


    ''' <summary>
    ''' Binary search over row Zei of sArr between columns von and bis. The row must be sorted in
    ''' the order used by VB's string comparison. Among equal keys it returns the leftmost one, or
    ''' -1 if sId is not found.
    ''' </summary>
    Public Function FindLowestStr(ByVal sArr(,) As String, ByVal von As Integer, ByVal bis As Integer, ByVal sId As String, Zei As Integer) As Integer
        '##################################################################
        'Sucht in einem sortierten Array bei mehreren Einträgen rechts den kleinsten zu einem Schlüsselwert passenden Eintrag
        'sId       = Suchwert
        'returns   -1 = not found
        ' 28.06.2018 für die sortierten Arrays ohne Zahlen -> alphabetisch
        '##################################################################
        Dim iM, iR As Integer

        ' iR stays -1 until a match ends the loop.
        iR = -1

        While von <= bis AndAlso iR = -1
            ' CInt rounds half to even, so von=0, bis=3 gives iM=2 and von=0, bis=5 gives iM=2.
            iM = CInt((von + bis) / 2)
            If sId = sArr(Zei, iM) Then                'alles ab iM bis bis size 
                iR = iM
            ElseIf sId > sArr(Zei, iM) Then            'vergleich größer
                von = iM + 1
            Else
                bis = iM - 1
            End If        'alles bis iM
        End While
        '28.06.2018 wenn Position >0 und mehrere Treffer, dann kleinste Position liefern
        If iR > 0 Then
            '23.04.2021
            Do While sArr(Zei, iR) = sArr(Zei, iR - 1)
                ' Walks left over duplicate keys, stopping at column 0. With keys A,B,B,B and a
                ' first hit at 2, the result is 1.
                iR -= 1
                If iR = 0 Then Exit Do
            Loop
        End If

        FindLowestStr = iR
    End Function


    ''' <summary>
    ''' Clears aBuff and makes sFrst its element 0, so the record's first line is always aBuff(0)
    ''' for LogWrite and the buffer helpers.
    ''' </summary>
    Private Function FindRtyp() As Char
        '###################################
        'Return the row type
        '###################################
        Dim sRes As Char

        aBuff.Clear()
        '04.01.2016
        aBuff.Add(sFrst)

        ' The patterns are tested in order and the first match wins; "SUB*" also covers longer
        ' tags that start with SUB. Lines matching none of them, such as level-0 lines without a
        ' cross-reference, are classed "C".
        If sFrst Like "0 @*@ INDI*" Then
            sRes = "I"c
        ElseIf sFrst Like "0 @*@ FAM*" Then
            sRes = "F"c
        ElseIf sFrst Like "0 @*@ SOUR*" Then  '16.02.2016
            sRes = "S"c
        ElseIf sFrst Like "0 @*@ NOTE*" Then  '21.06.2020
            sRes = "N"c
        ElseIf sFrst Like "0 @*@ SNOTE*" Then
            sRes = "N"c
        ElseIf sFrst Like "0 @*@ REPO*" Then
            sRes = "R"c
        ElseIf sFrst Like "0 @*@ OBJE*" Then
            sRes = "O"c
        ElseIf sFrst Like "0 @*@ _LOC*" Then
            sRes = "L"c
        ElseIf sFrst Like "0 @*@ SUB*" Then
            sRes = "U"c
        ElseIf sFrst.StartsWith("0 TRLR") Then
            sRes = "T"c
        ElseIf sFrst.StartsWith("0 HEAD") Then
            sRes = "H"c
        Else
            sRes = "C"c         '19.02.2020 Condensed Record
        End If
        Return sRes
    End Function


    ''' <summary>
    ''' Writes a single buffered line and counts it in iCntGedN, the number of output lines.
    ''' </summary>
    Private Sub GedAusBuff(idx As Integer)
        '#######################
        'Sichern der Gedcomzeile
        '#######################
        GedcomConverterForm.OutputFileWriter.WriteLine(aBuff(idx))
        iCntGedN += 1
    End Sub

    ''' <summary>
    ''' Writes every buffered line in buffer order; the caller is responsible for clearing aBuff
    ''' afterwards.
    ''' </summary>
    Private Sub GedAusBuff()
        '#################################################
        'Sichern einer kompletten Gedcombearbeitungseinheit 
        '#################################################
        For i As Integer = 0 To aBuff.Count - 1
            GedcomConverterForm.OutputFileWriter.WriteLine(aBuff(i))
            iCntGedN += 1
        Next
    End Sub


    ''' <summary>
    ''' Returns Nothing at end of input without touching the counters, so callers can use Nothing as
    ''' the end-of-file test.
    ''' </summary>
    Private Function ReadGedLine() As String
        '############################
        'Gedcomzeile einlesen 
        Dim sRes As String = oFiR.ReadLine
        '############################
        If sRes IsNot Nothing Then
            iCntGed += 1
            ' The display is refreshed only every iStep lines to limit UI cost.
            If iCntGed Mod GedcomConverterForm.iStep = 0 Then '27.12.2015: nur bei Multiples von "iStep" ProgressBar u. Timer ändern
                ' A remaining-time estimate is shown only after iRTged lines have been read and
                ' when the expected total exceeds iRTtime.
                If iCntGed > iRTged AndAlso GedcomConverterForm.prbMain.Maximum > iRTtime Then         '09.05.2019 Änderung des LesetimeStamps
                    GedcomConverterForm.WriteTss(GedcomConverterForm.lMb(31) & iCntGed.ToString("#,##0") & " (=> " & GedcomConverterForm.prbMain.Maximum.ToString("#,##0") & ")   > " & GedcomConverterForm.Base.GetTimecode(GedcomConverterForm.Base.CalcRemainingTime(startTick, iCntGed, GedcomConverterForm.prbMain.Maximum))) '27.12.2015
                Else
                    GedcomConverterForm.WriteTss(GedcomConverterForm.lMb(31) & iCntGed.ToString("#,##0") & " (=> " & GedcomConverterForm.prbMain.Maximum.ToString("#,##0") & ")")  '27.12.2015
                End If
                ' ProgressBar rejects values above Maximum, and the line count can exceed the
                ' estimated total, so the value is clamped.
                GedcomConverterForm.prbMain.Value = Math.Min(iCntGed, GedcomConverterForm.prbMain.Maximum) '20.02.2020: Value nicht über "Maximum"
                ' DoEvents lets the form repaint and handle input during the long read loop.
                Application.DoEvents()
            End If

            '15.02.2016
            If sRes.Length > 2 Then
                '19.06.2020 Verweise "SOUR @nr@" umstellen
                If GedcomConverterForm.chkSourRec.Checked AndAlso GedcomConverterForm.iSrec > 0 AndAlso sRes.IndexOf("SOUR @") = 2 Then sRes = ReplaceSour(sRes) '12.02.2020 Bug bei mehrfachen Sätzen
                ' "SOUR @" is accepted only at index 2, that is, after a one-digit level. "NOTE @"
                ' is accepted at index 2 or 3, which also covers two-digit levels such as "10 NOTE
                ' @".
                If GedcomConverterForm.chkNoteRec.Checked AndAlso GedcomConverterForm.iNrec > 0 AndAlso Array.IndexOf({2, 3}, sRes.IndexOf("NOTE @")) > -1 Then        '20.04.2021: NOTE and level nr > 9
                    sRes = ReplaceNote(sRes)
                End If                   '19.06.2020
            End If
        End If
        Return sRes
    End Function

    ''' <summary>
    ''' Cuts the text between the prefix sTagMO(0,max,i) and the suffix sTagMO(1,max,i), by length
    ''' only. The placeholder "%1".."%5" then selects the slot s(0)..s(4). With a two-character
    ''' prefix and a one-character suffix, "ABxyzZ" yields "xyz".
    ''' </summary>
    Public Sub GetMoveText(ByRef s() As String, ByRef bo As Boolean, sTxt As String, i As Integer, max As Integer)
        '#########################################################
        'Aufteilung ersten Block ATT,CONC,CONT,TITL,NAME,DATE,TIME
        'true: Die letzte Zeile ist abgearbeitet
        '#########################################################
        Dim s1 As String = sTxt.Substring(0, sTxt.Length - sTagMO(1, max, i).Length).Substring(sTagMO(0, max, i).Length)

        ' Placeholders other than %1 to %5 leave s unchanged.
        Select Case sAttMO(max, i)
            Case "%1"
                s(0) = s1
            Case "%2"
                s(1) = s1
            Case "%3"
                s(2) = s1
            Case "%4"
                s(3) = s1
            Case "%5"
                s(4) = s1
        End Select

        ' bo becomes true when MoveTagLevels(0,i) equals max + 1, marking the last line of the
        ' block.
        bo = (MoveTagLevels(0, i) = max + 1)
    End Sub

    ''' <summary>
    ''' Advances iB through following lines at level 2 or deeper and returns the value of the first
    ''' "2 DATE" line, or "" if there is none. iB is ByRef, so the caller continues from the last
    ''' line examined.
    ''' </summary>
    Private Function GetSubLvlDate(ByRef iB As Integer) As String
        '19.07.2019: unterste 2.Level bei einer Date-Konvertierung im 2.Level
        '26.07.2019 suche Feld DATE im unterstem Level
        Dim sLvl As Char
        Dim sDate As String
        sDate = ""
        sLvl = "2"c
        ' The level is compared as a single character, so a following level 0 or 1 line ends the
        ' scan. iBuff is taken as the number of filled buffer lines.
        While iB < iBuff - 1 AndAlso sLvl <= aBuff(iB + 1).Chars(0)
            iB += 1
            If aBuff(iB).ToString.StartsWith("2 DATE") Then
                sDate = GedcomConverterForm.Base.GetMerkmal(CStr(aBuff(iB)))
                Exit While
            End If
        End While

        Return sDate
    End Function


    Private Function Inc1Lvl(sTxt As String, boInc As Boolean) As String
        '#############################################################################
        'Level der Zeile um 1 erhöhen oder auf 2.Level setzen
        '#############################################################################
        Dim sRes As String
        Dim sL As Char
        If boInc Then
            ' Only the first character is changed, as its character code plus one: "1 DATE"
            ' becomes "2 DATE".
            sL = Chr(1 + Asc(sTxt.Chars(0)))
        Else
            sL = "2"c
        End If
        sRes = sL & sTxt.Substring(1)
        Return sRes
    End Function


    ''' <summary>
    ''' Writes one log line: the input line number, "mod &gt; " when boCnt is false, the record's
    ''' cross-reference and Level, the data, the result and the record's NAME if there is one. iLogG
    ''' is counted whenever boCnt is true, even if output is suppressed.
    ''' </summary>
    Private Sub LogWrite(lin As Integer, sDat As String, sTxt As String, Optional boCnt As Boolean = True, Optional boAus As Boolean = True)
        '######################################################
        'In den Dateien Kontroll-Log und Rest-TXT Suchergebnisse speichern 
        '######################################################
        Dim iLvl As Integer
        Dim sLvl As String
        Dim sName As String
        ' For "0 @I12@ INDI" the "@ " pair starts at index 6, so the prefix becomes "@I12@".
        ' Without it, iLvl is -1 and no prefix is written.
        iLvl = CInt(aBuff(0).IndexOf("@ "))
        sLvl = ""
        sName = ""
        If boAus Then '13.04.2019: Abschaltung bei Listengenerierung
            For i As Integer = 1 To Math.Min(5, iBuff - 1)
                If aBuff(i).ToString.StartsWith("1 NAME ") Then
                    sName = "  [" & aBuff(i).ToString.Substring(7) & "]"
                    Exit For
                End If
            Next
            '06.05.2017 wenn mehr als 1, sonst "INDI", "EVENT", "FAM", "NOTE", "REPO", "OBJE", "SOUR"
            If iLvl > 1 Then sLvl = aBuff(0).Substring(2, iLvl - 1) & " => " & Level & " => "
            GedcomConverterForm.oLogFile.WriteLine(CStr(lin) & ": " & IIf(boCnt, "", "mod > ") & sLvl & sDat & " => " & sTxt & sName)
        End If
        If boCnt Then iLogG += 1
    End Sub


    ''' <summary>
    ''' Copies row 0 of arrO into a new one-dimensional arr of iAnz entries. Group 8 prefixes "1 ",
    ''' group 15 copies as is, and all other groups pass each entry through ReplaceLastChar with '~'
    ''' and ' '. With iAnz 0, arr is left untouched.
    ''' </summary>
    Public Sub ModConvData(ByRef arr() As String, arrO(,) As String, iAnz As Integer, grp As Byte)
        If iAnz > 0 Then        '26.07.2019: array im 2.Lv aufgefüllt
            ReDim arr(iAnz - 1)
            If grp = 8 Then                                                 '23.07.2019 SNOTE only with 1.Lv
                '23.07.2019 add "1 "
                For i As Integer = 0 To iAnz - 1
                    arr(i) = "1 " & arrO(0, i)
                Next
            ElseIf grp = 15 Then                                            '24.07.2019 EVENT only with 1.Lv
                For i As Integer = 0 To iAnz - 1
                    arr(i) = arrO(0, i)
                Next
            Else
                For i As Integer = 0 To iAnz - 1                            '18.01.2016: Replace-Wert "~"
                    arr(i) = GedcomConverterForm.ReplaceLastChar(arrO(0, i), "~"c, " "c) '22.02.2016 Format "string ~"
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the working table from a clone of arrO. For groups 0, 9 and 16 it fills the flag
    ''' arrays through ModConvDataCheck, which may rewrite the cloned entries.
    ''' </summary>
    Public Sub ModConvData(ByRef arr(,) As String, arrO(,) As String, iAnz As Integer, grp As Byte)
        arr = DirectCast(arrO.Clone, String(,))
        If iAnz > 0 Then        '26.07.2019: array im 2.Lv aufgefüllt
            If grp = 0 Then                                                     '23.07.2019 only with 1.Lv
                ' bConvDL and sConvD2 are shared fields that ModConvDataCheck fills per column, so
                ' they are sized to iAnz before the checks run.
                ReDim bConvDL(2, iAnz - 1)
                ReDim sConvD2(3, iAnz - 1)                                      '03.03.2019 event with 2 origins: Index 0+1
                ' The order matters: the two-origin check turns "%1"/"%2" into "*" first, the '%'
                ' check then strips a leading '%' from row 0, and the '#' count sees row 0 as
                ' already stripped.
                ModConvDataCheck(arr, boConvD2, 0, iAnz, "2"c, False)           'for event with 2 origins, 12.02.2019
                ModConvDataCheck(arr, boConvDA, 0, iAnz, "%"c, False)           'abbreviations ONLY with origin index 0
                ModConvDataCheck(arr, boConvDL, 0, iAnz, "#"c, False)           '12.01.2016: Delimiter für diese Tags suchen
            ElseIf grp = 9 Then
                ' With boChan True the flag is inverted: boConvTb is true for entries without a
                ' leading '-', and a leading '-' is removed when present.
                ModConvDataCheck(arr, boConvTb, 1, iAnz, "-"c, True)            '13.03.2019 check for deleting '-' in the data, row type = index 1
            ElseIf grp = 16 Then
                ModConvDataCheck(arr, boConvBt, 1, iAnz, "-"c, True)            '18.03.2019 check for deleting '-' in the data, row type = index 1
            End If
            ' This If is separate from the one above, so groups 0, 9 and 16 also reach the final
            ' Else branch.
            If grp = 17 Then                                                    '23.07.2019 SUB only with 1.Lv
                ' ReDim replaces the clone with four empty rows. Each entry of row 0 must split on
                ' '.' into at least four parts.
                ReDim arr(3, iAnz - 1)
                Dim s() As String
                Dim i As Integer
                For q As Integer = 0 To iAnz - 1
                    s = arrO(0, q).Split("."c)
                    If s(0) = "" Then
                        arr(0, q) = "*"
                    Else
                        i = Array.IndexOf({"INDI", "FAM", "NOTE", "SOUR", "REPO", "OBJE", "_LOC"}, s(0))
                        ' An unknown type gives IndexOf -1, which selects 'C'. "FAM.MARR.DATE."
                        ' yields "F", "1 MARR", "2 DATE" and "".
                        arr(0, q) = ("CIFNSROL")(i + 1)
                    End If
                    arr(1, q) = IIf(s(1).Length = 0, "*", "1 " & s(1))
                    arr(2, q) = IIf(s(2).Length = 0, "", "2 " & s(2))
                    arr(3, q) = IIf(s(3).Length = 0, "", "3 " & s(3))
                    ' An empty part becomes the wildcard "*" at type and level 1. Level 2 becomes
                    ' "*" only when a level-3 tag follows it.
                    If arr(3, q) <> "" AndAlso arr(2, q) = "" Then arr(2, q) = "*"
                Next
            ElseIf grp = 20 Then                                                '26.07.2019 group="20" für NOTE/SNOTE with 2.Lv
                ' Row 0 must contain "%1" then "%2", and row 1 must have a '°' with "%1" before it
                ' and "%2" after it. For row 0 "X%1Y%2" and row 1 "P%1Q°R%2", the result is "X",
                ' "Y", "P", "R", "Q" in rows 0 to 4.
                ReDim arr(4, iAnz - 1)
                Dim i As Integer
                For q As Integer = 0 To iAnz - 1
                    i = arrO(0, q).IndexOf("%1")
                    arr(0, q) = arrO(0, q).Remove(i)
                    Dim s As String = arrO(0, q).Substring(i + 2)
                    i = s.IndexOf("%2")
                    arr(1, q) = s.Substring(0, i)
                    Dim s1() As String = arrO(1, q).Split("°"c)
                    i = s1(0).IndexOf("%1")
                    arr(2, q) = s1(0).Remove(i)
                    arr(4, q) = s1(0).Remove(0, i + 2)
                    i = s1(1).IndexOf("%2")
                    arr(3, q) = s1(1).Remove(i)
                Next
            Else
                ' Only rows 0 and 1 are processed. Group 50 and higher also turns "~#" into " #",
                ' so a space may come right before a delimiter.
                For j As Integer = 0 To iAnz - 1                                    '18.01.2016: Replace-Wert "~", inkl. grp="15" CreateID mit LastName
                    For i As Integer = 0 To 1                                       '15.02.2016 Replace-Wert "~"; Name max. 2 data segments
                        arr(i, j) = GedcomConverterForm.ReplaceLastChar(arr(i, j), "~"c, " "c)   '22.02.2016: Format "string ~"
                        If grp >= 50 Then arr(i, j) = arr(i, j).Replace("~#", " #") ' Replace "~#" from space before delimeter
                    Next
                Next
                For j As Integer = 0 To iAnz - 1
                    For i As Integer = 0 To 1
                        arr(i, j) = GedcomConverterForm.ReplaceLastChar(arr(i, j), "~"c, " "c)
                        If grp >= 50 Then arr(i, j) = arr(i, j).Replace("~#", " #")
                    Next
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets boArr to iAnz entries and fills it per column. cCode '#' counts delimiters into
    ''' bConvDL, '2' splits two-origin entries into sConvD2, and any other character strips a
    ''' leading marker from row idx.
    ''' </summary>
    Private Sub ModConvDataCheck(ByRef arr(,) As String, ByRef boArr() As Boolean, idx As Integer, iAnz As Integer, cCode As Char, boChan As Boolean)
        '#########################################
        ' Kodierung z.B. von Datensätze startet mit  "#"  
        ' Bei EVENTS mit 2.Origin only wenn "%1" and "%2" both in both fields als Sonderfall behandeln
        ' true=Kennzeichen gesetzt, false=kein Kennzeichen
        ' checks only for index=idx positions
        '#########################################
        Dim i, j As Integer
        Dim sOri As String

        ' ReDim clears every flag to False. The '2' branch sets only its matches, so all other
        ' entries stay False.
        ReDim boArr(iAnz - 1)
        If cCode = "#"c Then                        '12.01.2016: Anzahl der Delimiter zählen
            For i = 0 To iAnz - 1
                If arr(idx, i).IndexOf(cCode) > -1 Then
                    boArr(i) = True
                    sOri = arr(idx, i)
                    ' bConvDL must already have at least iAnz columns; ModConvData sizes it before
                    ' calling this method.
                    bConvDL(0, i) = CByte(GedcomConverterForm.Base.Count_Del_Chars(sOri, "#"c, True))  ' left Del
                    bConvDL(1, i) = CByte(GedcomConverterForm.Base.Count_Del_Chars(sOri, "#"c, False)) ' all Del
                    bConvDL(2, i) = CByte(GedcomConverterForm.Base.Count_Del_Chars(sOri, "#"c, True)) ' right Del
                Else
                    boArr(i) = False
                    bConvDL(0, i) = 0
                    bConvDL(1, i) = 0
                    bConvDL(2, i) = 0
                End If
            Next
        ElseIf cCode = "2"c Then
            For i = 0 To iAnz - 1
                ' Both rows must contain both markers, with "%1" before "%2"; otherwise Substring
                ' gets a negative length.
                If arr(0, i).IndexOf("%2") > -1 AndAlso arr(0, i).IndexOf("%1") > -1 AndAlso arr(1, i).IndexOf("%2") > -1 AndAlso arr(1, i).IndexOf("%1") > -1 Then
                    Dim s As String
                    boArr(i) = True
                    For j = 0 To 1
                        s = arr(j, i)
                        Dim k As Integer = s.IndexOf("%1")
                        ' sConvD2 rows 0 and 1 take the text before "%1" in data rows 0 and 1;
                        ' rows 2 and 3 take the text between "%1" and "%2".
                        sConvD2(0 + j, i) = s.Substring(0, k)              '1.value
                        s = s.Substring(k + 2)                             'row for 2.value
                        k = s.IndexOf("%2")
                        sConvD2(2 + j, i) = s.Substring(0, k)              '2.value
                        arr(j, i) = arr(j, i).Replace("%1", "*").Replace("%2", "*")
                    Next
                End If
            Next
        Else
            For i = 0 To iAnz - 1
                If arr(idx, i).StartsWith(cCode) Then
                    arr(idx, i) = arr(idx, i).Substring(1)
                    boArr(i) = True
                Else
                    boArr(i) = False
                End If
                If boChan Then boArr(i) = Not (boArr(i))   'Codevergleich verneine
            Next
        End If
    End Sub

    ''' <summary>
    ''' Removes the line at CurrentIndex and every following deeper line from aBuff. CurrentIndex is
    ''' left unchanged, so it then points at the next line of the same or a higher level.
    ''' </summary>
    Private Sub MoveTagBlock2End(idx As Integer)
        '##########################################################################
        'ersten Tagblock aus dem Puffer nehmen und ans Ende einfügen
        '##########################################################################
        Dim cTyp As Char = aBuff(CurrentIndex).Chars(0)
        Dim aLv As New ArrayList
        Dim j As Integer
        ' iLvl is the amount subtracted from each level so the block's head becomes level 1.
        Dim iLvl As Integer = Val(cTyp) - 1
        aLv.Clear()
        aLv.Add(aBuff(CurrentIndex))
        aBuff.RemoveAt(CurrentIndex)
        While CurrentIndex <= aBuff.Count - 1 AndAlso cTyp < aBuff(CurrentIndex).Chars(0)
            aLv.Add(aBuff(CurrentIndex))
            aBuff.RemoveAt(CurrentIndex)
        End While

        ' When boConvTb(idx) is set, the block is appended with lowered levels: "2 EVEN"/"3 DATE
        ' x" becomes "1 EVEN"/"2 DATE x". Otherwise the removed block is dropped.
        If boConvTb(idx) Then                        '20.02.2016
            For j = 0 To aLv.Count - 1
                aBuff.Add(Chr(Asc(aLv(j).Chars(0)) - iLvl) & aLv(j).ToString.Substring(1))
            Next
        End If
    End Sub

End Class
