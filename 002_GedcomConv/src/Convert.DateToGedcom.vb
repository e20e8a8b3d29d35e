' Rewrites one record's lines in aBuff, an ArrayList of lines of the form level, space, tag,
' value, in place. Each routine scans the buffer, edits, removes or inserts lines, and adds to a
' tally slot of GedcomConverterForm.bCntS. The procedures share aBuff and the CurrentIndex field,
' so none of them may run while another is walking the buffer. The date functions work
' differently: they take a date string, return the rewritten string, and leave aBuff alone.
' DateExpandFiller also takes its prefix row from the Level field and may log to aDatePreList.
Partial Public Class Convert


    Private Sub ModifyConc2Note()

        ' CurrentIndex is the shared field, so this walk resets it. Substring(2) skips the level
        ' digit and its blank, which assumes single-digit levels.
        CurrentIndex = 0                                                                ' Loopzeilennummer
        If aBuff.Count > 1 Then
Start:
            If aBuff(CurrentIndex).Substring(2).StartsWith("NOTE") AndAlso aBuff(CurrentIndex + 1).Substring(2).StartsWith("CONC") Then    ' Vorlaufzeile NOTE und Folgezeile CONC
                Do While aBuff(CurrentIndex + 1).Substring(2).StartsWith("CONC")
                    ' Substring(7) drops the seven characters of "2 CONC ", so "1 NOTE Abc"
                    ' followed by "2 CONC def" becomes "1 NOTE Abcdef".
                    aBuff(CurrentIndex) &= aBuff(CurrentIndex + 1).Substring(7)             '  Anfügen des Folgezeilentextes an die Vorlaufzeile 
                    aBuff.RemoveAt(CurrentIndex + 1)                                        ' Löschen der Folgezeile 
                    ' After a removal the NOTE line may be the last one left; stopping here keeps
                    ' aBuff(CurrentIndex + 1) in range.
                    If CurrentIndex = aBuff.Count - 1 Then Exit Do
                Loop
                ' Counts one per NOTE line that absorbed continuations, not one per CONC line.
                GedcomConverterForm.bCntS(12) += 1
            End If

            CurrentIndex += 1                           ' Vorwärtszählen +1
            ' Each test looks at the following line as well, so the walk ends at the
            ' second-to-last line.
            If CurrentIndex < aBuff.Count - 1 Then GoTo Start          ' Bis zum Vorletzten im Array wiederholen
        End If
    End Sub

    Private Sub ModifyConx2Cont()

        If aBuff.Count > 1 Then
            ' The upper bound is fixed once, which holds here because this routine only renames
            ' lines and never removes them.
            For i As Integer = 0 To aBuff.Count - 2                            ' Loopzeilennummer
                ' CheckContConc decides whether line i is a level-1 line matching "1 CON". Only
                ' level-2 CONT lines directly after such a line are lifted.
                If CheckContConc(aBuff(i), "1 CON") AndAlso aBuff(i + 1).StartsWith("2 CONT") Then
                    Do While i < aBuff.Count - 1 AndAlso aBuff(i + 1).StartsWith("2 CONT")
                        ' Advancing the loop variable inside the block makes the For continue
                        ' after the last renamed line. Those lines now start with "1 CONT" and
                        ' would not match again anyway.
                        i += 1
                        ' Substring(6) keeps everything after "2 CONT", so "2 CONT xyz" becomes "1
                        ' CONT xyz". The counter rises once per renamed line.
                        aBuff(i) = "1 CONT" & aBuff(i).Substring(6)
                        GedcomConverterForm.bCntS(2) += 1
                    Loop

                End If

            Next
        End If

    End Sub

#Region "Inc1Lvl"

    ''' <summary>
    ''' sQ lines, each with the level-2-or-deeper lines that follow it, are cut out wherever they
    ''' occur. They are passed through Inc1Lvl with boInc and reinserted as one block under the sZ
    ''' line.
    ''' </summary>
    Private Sub Modify1Structure(ByVal sZ As String, ByVal sQ As String, ByVal idxCnt As Integer, ByVal boInc As Boolean)

        ' Verschachtelung von Strukturen um eine Ebene nach unten verschieben

        ' sZ strukturen Masterzeile
        ' sQ Strukturzeile
        ' boInc ob Konkatnation eingerückt werden soll. In der Kurzform beginnen Konkate mit 2

        Dim iT As Integer = 0                              ' Zeilennummer des Strukturanfangs
        ' iM counts only the sQ lines moved, not the continuation lines carried along with them.
        Dim iM As Integer = 0                              ' Zeilenzähler

        Dim ala As New ArrayList                           ' äußere Arraylist für die zu verschiebenden Sätze

        ala.Clear()

        ' The Do loop reads aBuff(0) before any test, so aBuff must hold at least one line.
        CurrentIndex = 0                                                                 ' Zeile
        Do
            If aBuff(CurrentIndex).StartsWith(sZ) Then                                   ' Strukturanfang gefunden?
                ' A later sZ line overwrites iT, so the block lands under the last one. Its index
                ' stays valid because every removal after it happens at higher positions.
                iT = CurrentIndex
            Else
                If aBuff(CurrentIndex).StartsWith(sQ) Then
                    ala.Add(Inc1Lvl(aBuff(CurrentIndex), boInc))                         ' an die äußere Struktur einfügen
                    aBuff.RemoveAt(CurrentIndex)                                         ' löschen in aBuff
                    iM += 1                                                              ' Zähler +1
                    ' Konkate übernehmen
                    Do While CurrentIndex < aBuff.Count AndAlso "2" <= aBuff(CurrentIndex).Chars(0)      ' Weiter inc kopieren
                        ala.Add(Inc1Lvl(aBuff(CurrentIndex), boInc))                     ' an die äußere Struktur einfügen
                        aBuff.RemoveAt(CurrentIndex)
                    Loop

                    ' After the removals the current index already holds the next unread line.
                    ' Stepping back one offsets the increment below so that line is not skipped.
                    CurrentIndex -= 1                                                    ' eine Zeile zurück
                End If
            End If
            CurrentIndex += 1             '  Zeilen vorwärts
        Loop Until CurrentIndex >= aBuff.Count

        If iM > 0 Then                          ' wurden Daten zwischen äußerer und innerer Struktur gefunden
            If iT > 0 Then                      ' Struktur außen
                aBuff.InsertRange(iT + 1, ala)  ' In aBuff einfügen der umgesetzten Strukturelemente ala (Array Arraylist)
            Else
                aBuff.Add(sZ)                        ' Äußere Struktur 1 ... hinzufügen
                aBuff.AddRange(ala)                  ' Nach Struktur den Inhalt von ala anhängen
            End If
            ' This adds the number of moved sQ lines to the caller's tally slot idxCnt.
            GedcomConverterForm.bCntS(idxCnt) += iM

        End If

    End Sub

#End Region

#Region "Date2Gedcom"

    ''' <summary>
    ''' Returns sDat unchanged, or with a range prefix from sDateRaPe. Steps run in order: strip a
    ''' leading qualifier word, expand a cSepa bridge, then expand filler characters.
    ''' </summary>
    Private Function DateExpandFiller(ByVal sDat As String, ByVal boSepa As Boolean, ByVal boFill As Boolean, ByVal lin As Integer, ByVal sTag As String) As String
        ' Datumsexpansion des übergebenen Datums 
        ' boSepa = Brückendatum - aktivieren
        ' boFill = Datum mit Punkten und Enern - aktivieren

        Dim sResult As String                  ' Ergebnis
        Dim sAr() As String                    ' Datumsarray
        Dim k As Integer                       ' Arrayvariable
        Dim r As Integer                       ' Anzahl der Datumswörter
        Dim i As Integer                       ' Zähler
        Dim j As Integer
        Dim o As Integer
        Dim m As Integer                       ' Datumsartposition
        Dim boT As Boolean                     ' Übersetzung
        Dim s As String
        Dim sD As String                       ' Datum ohne Tofrommonate
        Dim cFil() As String                   ' Array Ergänzungszeichen
        Dim [iF]() As Integer                    ' Array Ergänzungsindex
        Dim bAtt As Byte


        m = 0                                                   ' Zähler Datumswortanzahl
        boT = False

        s = sDat
        ' The row of sDateRaPe is 1 when the tag after the level digit appears in sAttr, else 0.
        ' BinarySearch only finds entries if sAttr is sorted.
        bAtt = CByte(IIf(Array.BinarySearch(sAttr, Level.Substring(2)) > -1, 1, 0))        ' Primäre Ereignisse

        sResult = s                                               ' Ergebnis
        sAr = s.Split(CChar(" "))
        r = sAr.GetUpperBound(0)                              ' Anzahl der Datumswörter ermitteln


        If r > 0 Then
            For i = 0 To r                                       ' Alle Datumswörter durchgehen
                If Array.BinarySearch(DateValues, sAr(i)) >= 0 Then
                    ' Adding 1 + i makes m equal 1 only for a single DateValues word in first
                    ' position. "ABT 1900" gives m = 1, while "1900 ABT" gives 2, and so does a
                    ' second qualifier word.
                    m += (1 + i)                                    ' Besetzte Tofrommon
                    ' When m exceeds 1, the jump returns sResult, which still holds the untouched
                    ' input.
                    If m > 1 Then GoTo lReturn
                    sAr(i) = ""
                End If
            Next i

            If m = 1 Then
                ' With the qualifier blanked, sDat is the bare date, and boT records that
                ' stripping happened.
                sDat = Join(sAr, " ").Trim
                boT = True
            End If
        End If

        sD = sDat
        If boSepa Then       ' Brückenmonate
            ' Blanks around cSepa are removed first, so "1890 " cSepa " 95" splits into exactly
            ' two parts.
            sDat = sD.Replace(" " & cSepa, cSepa).Replace(cSepa & " ", cSepa)
            sAr = sDat.Split(cSepa)
            r = sAr.GetUpperBound(0)
            If r = 1 AndAlso sDat.Length > 1 Then
                j = sAr(0).Length
                k = sAr(1).Length
                ' An empty left part uses prefix column 2 with the right date. An empty right part
                ' uses column 3 with the left date.
                If j = 0 Then                                           ' nur ein Datum nach dem Trennzeichen und keinem davor
                    sResult = sDateRaPe(bAtt, 2) & sAr(1)
                ElseIf k = 0 Then
                    sResult = sDateRaPe(bAtt, 3) & sAr(0)                       ' nur ein Datum vor dem Trennzeichen und keinem danach
                Else
                    If sDat Like "*###" & cSepa & "#*" Then
                        ' A shorter right number borrows the leading digits of the left one. For
                        ' 1890 cSepa 95, j = 4 and k = 2, so the right part becomes "18" & "95" =
                        ' 1895. Column 0 goes before the left date, column 1 before the right.
                        If k <= 4 AndAlso j >= k Then
                            sAr(1) = sDateRaPe(bAtt, 1) & sAr(0).Substring(0, j - k) & sAr(1)     ' 2 Daten, eines vor und das nächste nach dem Ent...
                            sAr(0) = sDateRaPe(bAtt, 0) & sAr(0)
                            sResult = Join(sAr, " ")
                        Else
                            sResult = sDateRaPe(bAtt, 0) & sAr(0) & " " & sDateRaPe(bAtt, 1) & sAr(1)
                        End If
                    ElseIf sDat Like "*#" & cSepa & "#*" Then
                        If j <= 2 AndAlso k > 4 Then
                            ' A short left part takes the rest of a longer right part from
                            ' position j. For 12 and 15.03.1900 this gives 12.03.1900 and
                            ' 15.03.1900.
                            sAr(0) = sDateRaPe(bAtt, 0) & sAr(0) & sAr(1).Substring(j)      ' Nur der Monat 
                            sAr(1) = sDateRaPe(bAtt, 1) & sAr(1)
                            sResult = Join(sAr, " ")
                        ElseIf j <= 2 AndAlso k <= 2 Then
                            sAr(0) = sDateRaPe(bAtt, 0) & sAr(0) & sAr(1).Substring(Math.Min(j, k))      ' Nur der Monat 
                            sAr(1) = sDateRaPe(bAtt, 1) & sAr(1)
                            sResult = Join(sAr, " ")
                        End If
                    ElseIf sDat Like "*#" & cGerm & cSepa & "#*" Then
                        ' With cGerm ending the left part, the number of cGerm in each part
                        ' decides how much of the right part's tail is appended to the left.
                        j = GedcomConverterForm.Base.CountChars(sAr(0), cGerm)
                        k = GedcomConverterForm.Base.CountChars(sAr(1), cGerm)
                        Dim boG As Boolean = False
                        If j = 1 OrElse j = 2 Then
                            If j = k Then
                                ' With equal counts of 1 or 2, the text after the right part's
                                ' last cGerm is appended. With one cGerm on the left and two on
                                ' the right, everything after the right part's first cGerm is
                                ' appended.
                                sAr(0) &= sAr(1).Remove(0, 1 + sAr(1).LastIndexOf(cGerm))
                                boG = True
                            ElseIf k = 2 Then
                                sAr(0) &= sAr(1).Remove(0, 1 + sAr(1).IndexOf(cGerm))
                                boG = True
                            End If
                        End If
                        If boG Then
                            sAr(0) = sDateRaPe(bAtt, 0) & sAr(0)
                            sAr(1) = sDateRaPe(bAtt, 1) & sAr(1)
                            sResult = Join(sAr, " ")
                        End If
                    ElseIf sDat Like "*###" & cSepa & "??? #*" AndAlso Array.BinarySearch(MonthNames, sAr(1).Substring(0, 3)) > -1 Then
                        sResult = sDateRaPe(bAtt, 0) & sAr(0) & " " & sDateRaPe(bAtt, 1) & sAr(1)
                    Else
                        i = sAr(1).IndexOf(" ")                         ' es wird ein Monatsname angehängt
                        ' A left part that is exactly a MonthNames entry takes the right part's
                        ' text from its first blank. JAN cSepa "MAR 1900" becomes JAN 1900 to MAR
                        ' 1900.
                        If j = 3 AndAlso i > -1 AndAlso Array.BinarySearch(MonthNames, sAr(0)) > -1 Then
                            sAr(0) = sDateRaPe(bAtt, 0) & sAr(0) & sAr(1).Substring(i)              ' Nur der Monat 
                            sAr(1) = sDateRaPe(bAtt, 1) & sAr(1)
                            sResult = Join(sAr, " ")
                        End If
                    End If
                End If
            End If
            ' Only a result differing from both the stripped and the original input counts as a
            ' bridge expansion. It also switches off the filler step, so the two expansions never
            ' stack.
            If sResult <> sD AndAlso sResult <> s Then                      ' NICHT IDENTISCHE AUSGEBAUT
                GedcomConverterForm.bCntS(20) += 1
                boFill = False
            End If
        End If

        If boFill Then                                                  ' Ausbauen von künstlichen Punkten und Nullen
            m = 0
            ' Dots count as word breaks only for this count. Filler expansion goes ahead only when
            ' exactly one word contains cFill.
            sAr = sD.Replace(".", " ").Split(" "c)
            r = sAr.GetUpperBound(0)

            'Anzahl der filler Zeichen
            For k = 0 To r
                If sAr(k).IndexOf(cFill) >= 0 Then m += 1
            Next
            If m = 1 Then                           ' Nur ein Datumswort

                ReDim sAr(1)
                ' cFil holds runs of one to four cFill. Because a shorter run also matches inside
                ' a longer one, o ends as the length of the longest run present.
                cFil = {cFill, "".PadRight(2, cFill), "".PadRight(3, cFill), "".PadRight(4, cFill)}   ' Ergänzungszeichen Jahr, Mon, Tag 
                ReDim [iF](3)
                o = 0                                                               ' Index Zeichenkette

                ' A lone "_" between blanks or dots is doubled first, so it is read as a
                ' two-character run.
                sDat = sD.Replace(" _ ", " __ ").Replace("._.", ".__.")             ' Zuerst die großen

                For i = 0 To 3                                                      ' Ergänzungszeichen
                    [iF](i) = sDat.IndexOf(cFil(i))                                        ' Index des Zeichens ermitteln
                    o = Math.Max(o, IIf([iF](i) > -1, i + 1, 0))
                Next

                ' A four-character run or no run at all falls to the Else, which returns the
                ' qualifier-stripped date unexpanded.
                If o > 0 AndAlso o < 4 Then                                      ' es existiert nur ein Bereich mit richtigem Zeichentyp
                    If sDat.EndsWith(cFil(o - 1)) Then                      ' Zuerst Tages- / Monats-Jahresdatum
                        ' A trailing run gives its lowest value with zeros and its highest with
                        ' nines, e.g. 19 plus two fillers yields 1900 and 1999.
                        sAr(0) = sDateRaPe(bAtt, 0) & sDat.Replace(cFill, "0")
                        sAr(1) = sDateRaPe(bAtt, 1) & sDat.Replace(cFill, "9")
                        sResult = Join(sAr, " ")

                    ElseIf sDat Like "*" & cFil(1) & " #*" Then             '  Monat Buchstabe
                        If o = 2 OrElse o = 3 Then
                            ' A run standing before a blank and a digit takes the place of a month
                            ' word, so the bounds become JAN and DEC.
                            sAr(0) = sDateRaPe(bAtt, 0) & sDat.Replace(cFil(o - 1), "JAN")
                            sAr(1) = sDateRaPe(bAtt, 1) & sDat.Replace(cFil(o - 1), "DEC")
                            sResult = Join(sAr, " ")
                        End If

                    ElseIf sDat Like "*" & cFil(1) & cGerm & "#*" Then             '  Monat Zahl
                        If o = 2 OrElse o = 3 Then
                            ' A run before cGerm and a digit is a numeric month, so the bounds
                            ' become 01 and 12.
                            sAr(0) = sDateRaPe(bAtt, 0) & sDat.Replace(cFil(o - 1), "01")
                            sAr(1) = sDateRaPe(bAtt, 1) & sDat.Replace(cFil(o - 1), "12")
                            sResult = Join(sAr, " ")
                        End If

                    ElseIf sDat Like "[12]" & cFill & cGerm & "#*" Then      ' Jahrhundert 
                        i = GedcomConverterForm.Base.CountChars(sDat, cGerm)
                        sAr(0) = sDateRaPe(bAtt, 0) & sDat(0) & "0" & sDat.Substring(2)
                        ' A leading 1 or 2 with one filler before cGerm gets 0 for the low bound.
                        ' The high bound gets 2 when the string has one cGerm, or 9 when it has
                        ' more, e.g. 10 to 12 against 10 to 19 for a leading 1.
                        sAr(1) = sDateRaPe(bAtt, 1) & sDat(0) & IIf(i = 1, "2", "9") & sDat.Substring(2)
                        sResult = Join(sAr, " ")

                    ElseIf sDat Like "*#" & cGerm & "1" & cFill & cGerm & "#*" Then ' Erste Oktade 
                        i = sDat.IndexOf(cFill)
                        ' Only the first filler, the one after the middle part's 1, is replaced,
                        ' giving 10 and 12 as bounds.
                        sAr(0) = sDateRaPe(bAtt, 0) & sDat.Substring(0, i) & "0" & sDat.Substring(i + 1)
                        sAr(1) = sDateRaPe(bAtt, 1) & sDat.Substring(0, i) & "2" & sDat.Substring(i + 1)
                        sResult = Join(sAr, " ")

                    End If

                Else
                    sResult = sD
                End If
                If sResult <> sD Then GedcomConverterForm.bCntS(21) += 1                        ' Datumsangaben mit künstlichen Zeichen

            End If
        End If
        ' Logs only conversions where a qualifier was stripped, as line number, tag, original and
        ' result.
        If boT AndAlso GedcomConverterForm.chkDateList.Checked AndAlso sResult <> s Then aDatePreList.Add(CStr(lin) & ": " & sTag & " -> " & s & " => " & sResult)
lReturn:
        Return sResult

    End Function

    Private Function DateDayMonYrFill(ByVal sD As String) As String
        ' Löschen von unvollständigen Datümern mit Punkt und Ergänzungsnullen
        Dim sAr() As String
        Dim s As String
        Dim i As Integer
        Dim j As String
        Dim k As String

        ' Four fillers in a row, or one to three fillers right after a final cGerm, empty the
        ' whole date.
        If sD.IndexOf(cFill.ToString.PadRight(4, cFill)) > -1 OrElse sD.EndsWith(cGerm & cFill) OrElse
                                                          sD.EndsWith(cGerm & cFill & cFill) OrElse
                                                          sD.EndsWith(cGerm & cFill & cFill & cFill) Then
            sD = ""
        Else
            s = sD
            j = cFill & cGerm
            k = cFill & cFill & cGerm

            sAr = s.Split(CChar(" "))
            For i = 0 To sAr.GetUpperBound(0)
                ' Only the first blank-separated word beginning with cFill is handled, because
                ' both branches leave the loop.
                If sAr(i).StartsWith(cFill) Then
                    ' A word of one or two fillers alone is dropped entirely.
                    If sAr(i) = cFill & cFill OrElse sAr(i) = cFill Then
                        sAr(i) = ""
                        Exit For
                    Else
                        ' Leading filler groups are peeled off in the order
                        ' two-fillers-plus-cGerm, then one-filler-plus-cGerm, twice. This removes
                        ' up to two leading day or month groups.
                        If sAr(i).StartsWith(k) Then sAr(i) = sAr(i).Remove(0, 3)
                        If sAr(i).StartsWith(j) Then sAr(i) = sAr(i).Remove(0, 2)
                        If sAr(i).StartsWith(k) Then sAr(i) = sAr(i).Remove(0, 3)
                        If sAr(i).StartsWith(j) Then sAr(i) = sAr(i).Remove(0, 2)
                        Exit For
                    End If
                End If
            Next

            sD = GedcomConverterForm.Base.RemMultBlank(Join(sAr))                                     ' wiederzusammenfügen des array
            ' Slot 35 counts dates that were shortened but kept. Slot 34 counts empty results,
            ' including input that was already empty.
            If sD.Length > 0 AndAlso sD <> s Then GedcomConverterForm.bCntS(35) += 1                  ' unvollständige Datümer

        End If
        If sD.Length = 0 Then GedcomConverterForm.bCntS(34) += 1                                  ' unvollständiges Datum
        Return sD

    End Function

    Private Function Date2Gedcom(ByVal bVor As Byte, ByVal sD As String) As String
        Dim sP() As String
        Dim sMo() As String
        Dim s As String
        ' bVor indexes this 12-entry prefix table, in which entries 0, 5 and 11 are empty.
        sP = {"", "BEF ", "AFT ", "ABT ", "EST ", "", "CAL ", "FROM ", "TO ", "BET ", "AND ", ""}
        sMo = {"", " JAN ", " FEB ", " MAR ", " APR ", " MAY ", " JUN ", " JUL ", " AUG ", " SEP ", " OCT ", " NOV ", " DEC "}
        s = sP(bVor)  ' Präfix
        ' The input must be year.month.day with dots and month 00 to 12. With bVor = 1,
        ' "1900.03.05" becomes "BEF 05 MAR 1900".
        sP = sD.Split("."c)                                   ' jjjj.mm.tt -> TT MMM JJJJ
        ' A part equal to "00" is left out, so "1900.00.00" with bVor 0 gives just "1900".
        If sP(2) <> "00" Then s &= sP(2)                      ' TT
        If sP(1) <> "00" Then s &= sMo(CInt(sP(1)))           ' MMM
        Return s & sP(0)                                      ' JJJJ
    End Function

    Private Function DateYearExpand(ByVal sD As String) As String
        ' Expansion von Jahren von - bis
        ' Sofern das zweite Datum unvollständig ist, werden die fehlenden Stellen aus dem ersten eingesetzt

        Dim s As String
        Dim sAr() As String
        Dim i As Integer
        Dim j As Integer

        s = sD
        sAr = sD.Split(" "c)
        ' Only four-word dates whose first and third words are in the sorted DateValues array are
        ' considered.
        If sAr.GetUpperBound(0) = 3 Then
            If Array.BinarySearch(DateValues, sAr(0)) >= 0 AndAlso Array.BinarySearch(DateValues, sAr(2)) >= 0 Then
                i = sAr(1).Length
                j = sAr(3).Length
                If i >= 4 AndAlso j < 3 AndAlso IsNumeric(sAr(1).Substring(i - 4)) AndAlso IsNumeric(sAr(3)) Then
                    ' The last four characters of the first year must be numeric, and the second
                    ' number needs fewer than three digits. Its missing leading digits come from
                    ' the first, so "FROM 1890 TO 95" becomes "FROM 1890 TO 1895".
                    sAr(3) = sAr(1).Substring(0, i - j) & sAr(3)
                    s = Join(sAr, " ")
                    If sD <> s Then GedcomConverterForm.bCntS(36) += 1
                End If
            End If
        End If
        Return s
    End Function

    Private Function Date2Remove(ByVal sDat As String) As String
        ' Entfernen des zweiten Datums und des Trennzeichens, wenn es nur aus Ziffern besteht und das erste Datum auf Ziffern endet
        Dim sRe As String
        Dim s() As String
        Dim j As Integer
        Dim i As Integer
        Dim boRe As Boolean

        ' CChar keeps only the first character of cSepa as the split character.
        s = sDat.Split(CChar(cSepa))                               ' Trennzeichen

        j = s.GetUpperBound(0)
        boRe = False
        sRe = sDat
        If j = 1 AndAlso sDat.Length > 1 Then
            i = s(1).Length
            ' The right part must be numeric and one to four characters long. Longer right parts
            ' are never removed.
            If i > 0 AndAlso IsNumeric(s(1)) Then
                Select Case i
                    Case 4
                        ' The left part must end in enough digits: three for a four-digit right
                        ' part, two for three, one for one or two. 1890 cSepa 95 reduces to 1890.
                        boRe = (s(0) Like "*###")
                    Case 3
                        boRe = (s(0) Like "*##")
                    Case 2
                        boRe = (s(0) Like "*#")
                    Case 1
                        boRe = (s(0) Like "*#")
                End Select
            End If
            If boRe Then
                sRe = s(0)
                GedcomConverterForm.bCntS(56) += 1
            End If
        End If

        Return sRe
    End Function

#End Region

#Region "FAMC FAMS"

    Private Sub ModifyEliFamc_s()
        ' Entfernen der FAMC und FAMS-Familiennummern, die im Array aFamx2Rem enthalten sind

        Dim i As Integer
        Dim sM As String

        ' Runs only when the record's own id from the first line is listed in aIidEliFamx.
        If GedcomConverterForm.aIidEliFamx.IndexOf(GedcomConverterForm.Base.GetIdNo0(aBuff(0))) > -1 Then
            i = 1
            Do While i < aBuff.Count                                                    ' von Zeile 1 bis zur letzten
                ' Padding to seven characters lets Substring work on short lines. The match needs
                ' the trailing blank, so tags merely starting with FAMC or FAMS do not match.
                sM = aBuff(i).ToString.PadRight(7).Substring(0, 7)           ' Zeile aufpolstern und auf 7 Stellen kürzen
                ' The search string starts with ";", so a real match is at position 1 or later.
                ' This makes IndexOf > 0 sufficient.
                If ";1 FAMC ;1 FAMS ;".IndexOf(sM) > 0 AndAlso GedcomConverterForm.aFamx2Rem.IndexOf(GedcomConverterForm.Base.GetIdNo(aBuff(i))) > -1 Then                      ' ist FAMC oder FAMS und Familienummer gefunden
                    aBuff.RemoveAt(i)                                                   ' entfernen Sätze 1 FAMS od. 1 FAMC
                    ' Stepping back offsets the increment below, so the line that moved into
                    ' position i is still checked.
                    i -= 1                                                              ' Zeile zurück
                    GedcomConverterForm.bCntS(15) += 1                                  ' Z1 FAMC/ FAMS gelöscht
                End If                                                                  ' Weiter
                i += 1
            Loop
        End If
    End Sub

#End Region

    ' Änderung von Entities in Text

    Private Sub ModifyEntity2Char()

        ' Starts at 1 so the record's first line is never merged or decoded.
        Dim i As Integer = 1            ' laufende Arraynummer

        ' Stops unless the first "&" in the flattened buffer lies beyond position 5. The first
        ' five characters of the first line are skipped, and a value of -1 (no "&" at all) also
        ' exits.
        If GedcomConverterForm.Base.ConvAL2ST(aBuff, "¤"c).IndexOf("&") <= 5 Then Exit Sub                          ' keine & in Personensatz

        Do While i < aBuff.Count
            ' CONC lines are merged into every line first, so an entity split across a line break
            ' is joined before decoding.
            Do While i < aBuff.Count - 1 AndAlso aBuff(i + 1).ToString.Substring(2).StartsWith("CONC")      ' weitere CONC-Zeilen ?
                aBuff(i) &= aBuff(i + 1).ToString.Substring(7)                                               '  anfügen ohne Zeilentyp
                aBuff.RemoveAt(i + 1)                                                   ' die 2. Sätze raus
            Loop
            If aBuff(i).ToString.IndexOf("&") > 5 Then
                ' HtmlDecode turns named and numeric entities such as &amp; or &#252; into their
                ' characters. The count rises once per decoded line.
                aBuff(i) = Net.WebUtility.HtmlDecode(aBuff(i).ToString)                 ' Html-Entities auflösen
                GedcomConverterForm.bCntS(69) += 1                                      ' & -> Sonderzeichen
            End If

            i += 1                                                                      ' nächstes Element
        Loop

    End Sub

    ' ======================================================================

    Private Sub ModifyEven2Note()
        ' Eventinformationen nach NOTE wandeln, wenn nur Text ohne Merkmale
        Dim i As Integer = 0
        Dim s As String = ""

        If aBuff.Count > 1 Then
            Do While i < aBuff.Count - 1
                ' Handles an EVEN line followed directly by a level-2 continuation.
                If aBuff(i).ToString.StartsWith("1 EVEN") AndAlso aBuff(i + 1).ToString.StartsWith("2 CON") Then
                    s = GedcomConverterForm.Base.GetMerkmal(aBuff(i).ToString)      ' nach Merkmalen suchen
                    If s.Length > 0 Then
                        ' When GetMerkmal returns text, the EVEN line is cut to its tag and that
                        ' text becomes a new level-2 NOTE. The insert pushes the first
                        ' continuation line, already moved to level 3, below the new NOTE.
                        aBuff(i) = "1 EVEN"
                        i += 1
                        aBuff(i) = aBuff(i).ToString.Replace("2 CON", "3 CON")
                        aBuff.Insert(i, "2 NOTE " & s)
                        i += 1                                                              ' nächste Zeile
                    Else
                        i += 1                                                              ' nächste Zeile
                        ' Without such text, a following CONT line is renamed to NOTE, while a
                        ' following CONC line keeps level 2.
                        aBuff(i) = aBuff(i).ToString.Replace("2 CONT", "2 NOTE")
                    End If

                    GedcomConverterForm.bCntS(3) += 1             ' Eventinhalt $
                    i += 1
                    ' All remaining level-2 continuation lines are moved under the note at level
                    ' 3.
                    Do While i < aBuff.Count AndAlso aBuff(i).ToString.StartsWith("2 CON")
                        aBuff(i) = aBuff(i).ToString.Replace("2 CON", "3 CON")
                        i += 1
                    Loop
                    ' Steps back onto the last handled line, so the increment below lands on the
                    ' first line after the block.
                    i -= 1                                                              ' vorherige Zeile

                End If
                i += 1                                                                      ' nächstes Element
            Loop

            ' The insert may have grown the buffer, so iBuff is refreshed to the current line
            ' count.
            iBuff = aBuff.Count                                                             ' Aktuelle Zeilenzahl
        End If

    End Sub

End Class
