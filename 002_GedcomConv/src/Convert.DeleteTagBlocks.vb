' Rewrites the lines of one GEDCOM record held in aBuff, where each entry is a "level TAG value"
' string with the level digit at index 0 and the tag starting at index 2. Depending on
' GedcomConverterForm options, the routines strip paths from FILE values, respace or shorten PLAC
' values, drop "?" from DATE values, remove "<...>" from NOTE, TEXT and SOUR text, delete
' configured tag blocks, move attribute values into NOTE subtags and copy dates between events.
' They share aBuff, CurrentIndex and iBuff, and tally changes in slots of bCntS or bCntT. Levels
' are compared as single characters, so a deeper line is one whose first character sorts higher.
' Routines that walk with CurrentIndex often leave it one before the next line to examine, because
' the caller increments afterwards.
Option Explicit On
Partial Public Class Convert
'************************************************************************************************
    Private Sub DeletePath()    'from httpWindoof with dot and :\ (if existing)
        ' For every FILE line, removes everything from the start of the value (index 7, after "n
        ' FILE ") through the last \ or /, leaving only the file name. Example: in "1 FILE
        ' C:\a\b.jpg" the last backslash is at 11, so Remove(7, 5) gives "1 FILE b.jpg".
        Dim i, iPath, iDiv As Integer
        For iDiv = 0 To aBuff.Count - 1
            If aBuff(iDiv).Substring(2).StartsWith("FILE") Then
                iPath = Math.Max(aBuff(iDiv).LastIndexOf("\"), aBuff(iDiv).LastIndexOf("/"))
                If GedcomConverterForm.chkPathFileInet.Checked Then
                    ' Index 7 skips "n FILE ", so s is the lowercased value.
                    Dim s As String = aBuff(iDiv).ToString.ToLower.Substring(7)
                    'handel internet address: http: / https: / ftp:
                    i = s.IndexOf(":")
                    If i > 0 Then
                        If ":http:https:ftp:".IndexOf(":" & s.Substring(0, i + 1)) > -1 Then iPath = 0
                    End If
                End If
                ' iPath must lie past the end of "n FILE ", so a value without any separator (-1)
                ' is left alone.
                If iPath > 6 Then
                    aBuff(iDiv) = aBuff(iDiv).Remove(7, iPath - 6)
                    GedcomConverterForm.bCntS(10) += 1
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Starts at 1 so the record's header line is never touched. Shortening runs before trailing
    ''' commas are trimmed, and each step is counted only if it actually changed the line.
    ''' </summary>
    Private Sub DeletePlac_Komma()
        Dim iDiv As Integer
        Dim sVl As String
        For iDiv = 1 To aBuff.Count - 1
            If aBuff(iDiv).Substring(2).StartsWith("PLAC") Then
                sVl = aBuff(iDiv).ToString
                If GedcomConverterForm.chkDelPlac1.Checked Then
                    ' The whole line, level and tag included, is passed along with the count from
                    ' nudDelPlac.
                    aBuff(iDiv) = ReducePlacKomma(sVl, +CType(GedcomConverterForm.nudDelPlac.Value, Integer))
                    If aBuff(iDiv).ToString <> sVl Then GedcomConverterForm.bCntS(31) += 1
                End If
                If GedcomConverterForm.chkDelPlacTrailCom.Checked Then
                    sVl = aBuff(iDiv).ToString
                    aBuff(iDiv) = aBuff(iDiv).trimend(",")
                    If aBuff(iDiv).ToString <> sVl Then GedcomConverterForm.bCntS(81) += 1
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' With iPlac = 1 the line is cut at its first comma, keeping only the first place part.
    ''' Otherwise, if some comma is followed by a non-space, the line is rebuilt so every comma is
    ''' followed by a space; then, for iPlac &gt; 0, Reduce2Limit is applied with that count and a
    ''' comma separator. With iPlac = 0 only the spacing changes. Example: "2 PLAC A,B, C" is
    ''' rebuilt from "2 PLAC A, " + "B, " + "C".
    ''' </summary>
    Private Function ReducePlacKomma(ByVal sPlac As String, ByVal iPlac As Integer) As String
    'Leerzeichen nach Komma
        Dim k, j As Integer
        Dim sPl2 As String = ""
        If iPlac = 1 Then
            k = sPlac.IndexOf(",")
            If k > -1 Then sPlac = sPlac.Substring(0, k)
        Else
            If sPlac Like "*,[! ]*" Then
                sPl2 = sPlac
                sPlac = ""
                While sPl2.Length > 0
                    k = sPl2.IndexOf(",")
                    If k = -1 Then
                        sPlac &= sPl2
                        Exit While
                    End If
                    j = sPl2.IndexOf(", ")
                    'aktuelle pos Komma = ', '-pos
                    If k = j Then
                        sPlac &= sPl2.Substring(0, k + 2)
                        sPl2 = sPl2.Remove(0, k + 2)
                    Else
                        sPlac &= sPl2.Substring(0, k + 1) & " "
                        sPl2 = sPl2.Remove(0, k + 1)
                    End If
                End While
            End If
            If iPlac > 0 Then sPlac = GedcomConverterForm.Base.Reduce2Limit(sPlac, CByte(iPlac), ","c)
        End If
        Return sPlac
    End Function
    ''' <summary>
    ''' Removes an uncertainty question mark at the start or end of a DATE value. A leading "? " is
    ''' dropped and the line is passed through RemMultBlank. A trailing " ?" is cut and trailing
    ''' blanks trimmed. A line with both is counted twice in slot 51.
    ''' </summary>
    Private Sub DeleteQmDate()
        Dim iDiv As Integer
        For iDiv = 0 To aBuff.Count - 1
            If aBuff(iDiv).Substring(2).StartsWith("DATE") Then
                If aBuff(iDiv).ToString.Substring(2).StartsWith("DATE ? ") Then
                    aBuff(iDiv) = GedcomConverterForm.Base.RemMultBlank(aBuff(iDiv).ToString.Replace("DATE ? ", "DATE "))
                    'may be too simple (2 BLANKS)
                    GedcomConverterForm.bCntS(51) += 1
                End If
                If aBuff(iDiv).ToString.EndsWith(" ?") Then
                    aBuff(iDiv) = aBuff(iDiv).ToString.Substring(0, aBuff(iDiv).ToString.Length - 2).TrimEnd
                    GedcomConverterForm.bCntS(51) += 1
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' The record is first joined with "¤" only to test whether some "&lt;" after position 0 is
    ''' followed by a "&gt;". Without such a pair nothing is scanned. The variable s is then reused
    ''' to hold the tag being processed.
    ''' </summary>
    Private Sub DeleteSpiKlam()   'delete <...> in TEXT, SOUR, NOTE
    Dim s As String = GedcomConverterForm.Base.ConvAL2ST(aBuff, "¤"c)
    Dim i As Integer = s.IndexOf("<")
    Dim j As Integer = s.IndexOf(">", Math.Max(i, 0))
    Dim bDo(2) As Boolean
    Dim iDiv, k As Integer
    bDo(0) = GedcomConverterForm.chkDelSpiKlaNote.Checked
    bDo(1) = GedcomConverterForm.chkDelSpiKlaText.Checked
    bDo(2) = GedcomConverterForm.chkDelSpiKlaSour.Checked
    If i > 0 AndAlso j > i Then
        For k = 0 To 2
            If bDo(k) Then
                s = New String() {"NOTE", "TEXT", "SOUR"}(k)
                ' In a NOTE record (header containing "@ NOTE"), only the header line and its
                ' continuations are cleaned, and no NOTE subtags are searched.
                If k = 0 AndAlso aBuff(0).ToString.IndexOf("@ NOTE") > 0 Then
                    iDiv = 0
                    Check4SpiKlam(iDiv, CByte(k))
                Else
                    iDiv = 1
                    ' Check4SpiKlam advances iDiv past the lines it rewrote, so this loop
                    ' increments on its own only for non-matching lines, and it ends when iDiv
                    ' reaches Count exactly.
                    Do Until iDiv = aBuff.Count
                        If aBuff(iDiv).ToString.Substring(2).StartsWith(s) Then
                            Check4SpiKlam(iDiv, CByte(k))
                        Else
                            iDiv += 1
                        End If
                    Loop
                End If
            End If
        Next
    End If
End Sub
    ''' <summary>
    ''' Joins the line at iB with the following CONC/CONT lines one level deeper, separated by "¤",
    ''' removes every "&lt;...&gt;" pair, then splits the text back on "¤". A pair spanning lines
    ''' also removes the separators between them, so fewer pieces come back. They are written from
    ''' iSave on, and the surplus lines are removed. Example: "1 NOTE a&lt;b" and "2 CONT c&gt;d"
    ''' give the single piece "1 NOTE ad", and the CONT line is deleted. On return iB points to the
    ''' first line after the rewritten block.
    ''' </summary>
    Private Sub Check4SpiKlam(ByRef iB As Integer, ByVal typ As Byte) 'delete <...> in a record
        ' Continuation lines are one level deeper; the next character code gives that level digit.
        Dim sLvL As Char = Chr(1 + Asc(aBuff(iB).ToString.Chars(0)))
        Dim sVal As String = aBuff(iB).ToString
        Dim iCL1 As Integer = 1 'anz CONT/CONC
        Dim i, iDiv, iEn, iSp As Integer
        Dim s As String = ""
        Dim sT As String
        Dim iSave As Integer = iB

    'prepare CONT/CONC to handel continued lines
        iB += 1
        Do While iB < aBuff.Count AndAlso (aBuff(iB).ToString.StartsWith(CStr(sLvL) & " CONC") OrElse _
                                           aBuff(iB).ToString.StartsWith(CStr(sLvL) & " CONT"))
            sVal = sVal & "¤" & aBuff(iB).ToString
            iB += 1
            iCL1 += 1
        Loop
        'delete <...>
        sT = sVal
        iEn = sT.IndexOf("<")
        iSp = sT.IndexOf(">", Math.Max(iEn, 0))
        ' A "<" without a later ">" ends the loop, and the rest is kept unchanged. Each removed
        ' pair counts in slot 67, 68 or 73 for NOTE, TEXT or SOUR.
        Do While iEn >= 0 AndAlso iSp > iEn
            s &= sT.Substring(0, iEn)
            sT = sT.Substring(iSp + 1)
            iEn = sT.IndexOf("<")
            iSp = sT.IndexOf(">", Math.Max(iEn, 0))
            GedcomConverterForm.bCntS(New Integer() {67, 68, 73}(typ)) += 1
        Loop
        If sT.Length > 0 Then s &= sT
        Dim sConc() As String = s.Split("¤"c)  'sonst ist Anzahl der Conts falsch
        i = sConc.Length
        iDiv = 0
        ' Each piece replaces one original line in order. i never exceeds iCL1, because removing
        ' pairs can only merge pieces.
        For iB = iSave To iSave + i - 1
            aBuff(iB) = sConc(iDiv)
            iDiv += 1
        Next
        ' After the For loop iB equals iSave + i, the first stale line.
        If i < iCL1 Then aBuff.RemoveRange(iB, iCL1 - i)
    End Sub
    ''' <summary>
    ''' For each line starting with one of the first bCntO(11) prefixes in sConvSt, removes all
    ''' directly following deeper lines and keeps the line itself. CurrentIndex is stepped back to
    ''' the matched line, so the remaining prefixes are still tested against it.
    ''' </summary>
    Private Sub DeleteSubTagBlock() 'delete some sub tags when 1-level tag exists
        CurrentIndex = 0
        Do
            Dim j As Integer
            Dim sVar As Char
            For j = 0 To GedcomConverterForm.bCntO(11) - 1
                If aBuff(CurrentIndex).StartsWith(sConvSt(j)) Then
                    sVar = aBuff(CurrentIndex).Chars(0)
                    CurrentIndex += 1
                    If aBuff.Count > CurrentIndex Then
                        ' The removal stops at the next line of equal or lower level, so only this
                        ' line's own subtags go.
                        Do While CurrentIndex < aBuff.Count AndAlso sVar < aBuff(CurrentIndex).Chars(0)
                            aBuff.RemoveAt(CurrentIndex)
                            bCntT(11) += 1
                            If aBuff.Count <= CurrentIndex Then Exit Do
                        Loop
                    End If
                    If CurrentIndex = 0 Then Exit Do
                    CurrentIndex -= 1
                End If
            Next
            CurrentIndex += 1
        Loop While CurrentIndex < aBuff.Count
    End Sub
    ''' <summary>
    ''' Applies each of the first bCntO(17) rules in sConvTg. Row 0 is compared with cRtyp (" * "
    ''' matches any record), row 1 gives the level-1 tag, row 2 an optional level-2 tag, and row 3
    ''' an optional level-3 line prefix. iBfnd holds the level-1, level-2 and level-3 line indexes
    ''' found, which stay equal where no deeper criterion applied. The deepest matched block is
    ''' removed, and parents left empty are then removed by Check_RemoveTopTagLine.
    ''' </summary>
    Private Sub DeleteTagBlock() 'delete one/two/three level-tag when found
        Dim iDiv As Integer
        Dim iBfnd() As Integer  'iBfnd(3) - Startblock record 1-3
        Dim sTol As String
        For iDiv = 0 To GedcomConverterForm.bCntO(17) - 1
            ' Records with only a header line are skipped, since the scan starts at index 1.
            If aBuff.Count > 1 Then
                If sConvTg(0, iDiv) = cRtyp OrElse sConvTg(0, iDiv) = " * " Then
                    CurrentIndex = 1
                    Do
                        sTol = GedcomConverterForm.Base.GetLvlTag(aBuff(CurrentIndex).ToString)
                        'Level-Tag found or (* and Level 1)
                        If sTol = sConvTg(1, iDiv) OrElse _
                           (sConvTg(1, iDiv) = " * " AndAlso "1" = sTol.Chars(0)) Then
            'delete following level 2-multiple (if exist)
                            iBfnd = {CurrentIndex, CurrentIndex, CurrentIndex}
                            If ScanLvl2(iDiv, iBfnd) Then
                                ' All three indexes equal means only a level-1 criterion: the
                                ' whole level-1 block goes, and stepping back makes the loop
                                ' examine the line that moved into its place.
                                If iBfnd(0) = iBfnd(1) AndAlso iBfnd(0) = iBfnd(2) Then
                                    CurrentIndex = CShort(iBfnd(0))
                                    RemoveTagBlockLines("1"c)
                                    CurrentIndex -= 1S
                                ElseIf iBfnd(1) = iBfnd(2) Then
                                    CurrentIndex = CShort(iBfnd(1))
                                    RemoveTagBlockLines("2"c)
                                    If Check_RemoveTopTagLine("1"c, iBfnd) Then Exit Do
                                Else
                                    CurrentIndex = CShort(iBfnd(2))
                                    RemoveTagBlockLines("3"c)
                                    If Check_RemoveTopTagLine("2"c, iBfnd) Then Exit Do
                                    If Check_RemoveTopTagLine("1"c, iBfnd) Then Exit Do
                                End If
                            End If
                        End If
                        CurrentIndex += 1S
                    Loop While CurrentIndex < aBuff.Count
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Removes the line at CurrentIndex and every following line whose level character is higher
    ''' than cLvl, leaving CurrentIndex on the first line after the removed block.
    ''' </summary>
    Private Sub RemoveTagBlockLines(ByVal cLvl As Char)
    'CurrentIndex - actual index to remove (index +1)
        aBuff.RemoveAt(CurrentIndex)
        bCntT(17) += 1
        If aBuff.Count > CurrentIndex Then
            Do While CurrentIndex < aBuff.Count AndAlso cLvl < aBuff(CurrentIndex).Chars(0)
                aBuff.RemoveAt(CurrentIndex)
                bCntT(17) += 1
                If aBuff.Count <= CurrentIndex Then Exit Do
            Loop
        End If
    End Sub
    ''' <summary>
    ''' For cLvl "1" the parent is iBfnd(0), and for "2" it is iBfnd(1). The scan finds the last
    ''' line of the parent's block. If that is the parent itself, it has no subtags left, and when
    ''' GetMerkmal also gives an empty value the parent line is deleted and CurrentIndex set one
    ''' before it. Returns True only when CurrentIndex is then at or past the end, which stops
    ''' DeleteTagBlock's scan.
    ''' </summary>
    Private Function Check_RemoveTopTagLine(ByVal cLvl As Char, ByVal iBfnd() As Integer) As Boolean
        Dim typ As Boolean = False
        'skip first subtags
        Dim i As Integer = "12".IndexOf(cLvl)
        CurrentIndex = CShort(iBfnd(i) + 1)
        Do While CurrentIndex < aBuff.Count AndAlso cLvl < aBuff(CurrentIndex).Chars(0)
            CurrentIndex += 1S
        Loop
        CurrentIndex -= 1
        If iBfnd(i) = CurrentIndex Then
            If GedcomConverterForm.Base.GetMerkmal(CStr(aBuff(iBfnd(i)))) = "" Then
                aBuff.RemoveAt(iBfnd(i))
                bCntT(17) += 1
                CurrentIndex = CShort(iBfnd(i) - 1)
                If aBuff.Count <= CurrentIndex Then typ = True
            End If
        End If
        Return typ
    End Function
    ''' <summary>
    ''' Without a level-2 criterion it returns True and leaves CurrentIndex alone. Otherwise it
    ''' searches the lines under the level-1 line for that tag, or for any level-2 line when the
    ''' criterion is "*". Only the first match is tried, and the result then comes from ScanLvl3. If
    ''' nothing matches, it returns False.
    ''' </summary>
    Private Function ScanLvl2(ByVal j As Integer, ByRef iBfnd() As Integer) As Boolean
        Dim sTol As String
        Dim bOK As Boolean = False
        If sConvTg(2, j).Length > 0 Then
            CurrentIndex += 1S
            Do While CurrentIndex < aBuff.Count AndAlso "1" < aBuff(CurrentIndex).Chars(0)
                sTol = GedcomConverterForm.Base.GetLvlTag(aBuff(CurrentIndex).ToString)
                If sTol = sConvTg(2, j) OrElse (sConvTg(2, j) = "*" AndAlso "2" = sTol.Chars(0)) Then
                    iBfnd(1) = CurrentIndex
                    iBfnd(2) = CurrentIndex
                    bOK = ScanLvl3(j, iBfnd)
                    Exit Do
                End If
                CurrentIndex += 1S
            Loop
            CurrentIndex -= 1S
        Else
            bOK = True
        End If
        Return bOK
    End Function
    ''' <summary>
    ''' Matches with StartsWith on the whole line, level digit included, among the deeper lines
    ''' directly under the level-2 line. A match sets iBfnd(2) and returns True. No criterion also
    ''' returns True, with iBfnd(2) still equal to iBfnd(1).
    ''' </summary>
    Private Function ScanLvl3(ByVal j As Integer, ByRef iBfnd() As Integer) As Boolean
        Dim bOK As Boolean = False
        If sConvTg(3, j).Length > 0 Then
            CurrentIndex += 1S
            Do While CurrentIndex < aBuff.Count AndAlso "2" < aBuff(CurrentIndex).Chars(0)
                If aBuff(CurrentIndex).ToString.StartsWith(sConvTg(3, j)) Then
                    bOK = True
                    iBfnd(2) = CurrentIndex
                    Exit Do
                End If
                CurrentIndex += 1S
            Loop
            CurrentIndex -= 1S
        Else
            bOK = True
        End If
        Return bOK
    End Function
    ''' <summary>
    ''' A level-1 line whose tag is in sTagNoAtt and whose value is longer than one character is
    ''' replaced by sTag, and its value moves into a new "2 NOTE" line right below. Following "2
    ''' CON..." lines continued the old value, so they are raised to level 3 to continue the note.
    ''' iBuff is reset because lines were inserted.
    ''' </summary>
    Private Sub ModifyAttr2Note()
        Dim sTag As String = ""
        Dim sVal As String = ""
        If aBuff.Count > 1 Then
            CurrentIndex = 1
            Do
                If aBuff(CurrentIndex).ToString.StartsWith("1") Then
                    GedcomConverterForm.Base.SplitTagMerkmal(sTag, sVal, CStr(aBuff(CurrentIndex)), True)
                    If sVal.Length > 1 AndAlso Array.IndexOf(GedcomConverterForm.sTagNoAtt, sTag) > -1 Then
                        aBuff(CurrentIndex) = sTag
                        aBuff.Insert(CurrentIndex + 1, "2 NOTE " & sVal)
                        CurrentIndex += 1S
                        GedcomConverterForm.bCntS(33) += 1
                        Do While CurrentIndex < aBuff.Count - 1 AndAlso aBuff(CurrentIndex + 1).StartsWith("2 CON")
                            CurrentIndex += 1S
                            aBuff(CurrentIndex) = "3" & aBuff(CurrentIndex).Substring(1)
                        Loop
                    End If
                End If
                CurrentIndex += 1S
            Loop While CurrentIndex < aBuff.Count
            iBuff = aBuff.Count
        End If
    End Sub
    ''' <summary>
    ''' Only the first level-1 BAPM is converted, and only if no "1 CHR" line comes before it.
    ''' Replace changes every "BAPM" in that line, the value included.
    ''' </summary>
    Private Sub ModifyBapm()    'Convert BAPM to CHR
        Dim iDiv As Integer
        For iDiv = 0 To aBuff.Count - 1
            If aBuff(iDiv).StartsWith("1 CHR") Then Exit For
            If aBuff(iDiv).StartsWith("1 BAPM") Then
                aBuff(iDiv) = aBuff(iDiv).Replace("BAPM", "CHR")
                GedcomConverterForm.bCntS(5) += 1
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Works only in INDI records. A DEAT with a nonempty GetSubLvlDate result, or a BURI with an
    ''' empty one, ends the method with nothing changed. Otherwise the line at CurrentIndex after
    ''' GetSubLvlDate for BURI is saved in s2. If a DEAT line was found (i3 &gt; 0), s2 is inserted
    ''' right after it. If not, a new "1 DEAT" line followed by s2 is inserted before the BURI line.
    ''' The BURI lines themselves stay.
    ''' </summary>
    Private Sub ModifyBuri2DeatDate()  ' converts a BURI-Date after a deat-Date to Tag DEAT in an indi record (otherwise to last subtag position in DEAT sub record)
        Dim i3, i4 As Integer
        Dim s, s2 As String
        i3 = 0      'generate Deat.Sublevel in last subtag with lev1-tag if no Deat exist
        i4 = 0      'Blockpos of Deat-Sub
        s2 = ""    'dat-tag content save
        CurrentIndex = 0
        If aBuff(0).ToString.IndexOf("@ INDI") > 0 Then
            Do
                If aBuff(CurrentIndex).StartsWith("1 DEAT") Then
                    i3 = CurrentIndex
                    s = GetSubLvlDate(CurrentIndex)
                    If s.Length > 0 Then Exit Sub   'more than place for subtags
                End If
                If aBuff(CurrentIndex).StartsWith("1 BURI") Then
                    i4 = CurrentIndex
                    s = GetSubLvlDate(CurrentIndex)
                    If s.Length = 0 Then Exit Sub   'more than only date
                    s2 = CStr(aBuff(CurrentIndex))
                    If i3 > 0 Then Exit Do          'only if date movement from above else generation from below (i3=0)
                End If
                CurrentIndex += 1S
            Loop While CurrentIndex < aBuff.Count
            If s2.Length > 0 Then
                If i3 > 0 Then
                    aBuff.Insert(i3 + 1, s2)
                Else
                    aBuff.Insert(i4, "1 DEAT")
                    aBuff.Insert(i4 + 1, s2)
                End If
                iBuff = aBuff.Count
                GedcomConverterForm.bCntS(83) += 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same steps as ModifyBuri2DeatDate, with BIRT and CHR and counted in slot 23. The
    ''' CHR test accepts "1 CHR " or a bare "1 CHR", so longer tags starting with CHR are not taken.
    ''' </summary>
    Private Sub ModifyChr2BirtDate()  ' converts a CHR-Date after a birt-Date to Tag BIRT in an indi record (otherwise to last subtag position in BIRT sub record)
        Dim i3, i4 As Integer
        Dim s, s2 As String
        i3 = 0      'generate Birt.Sublevel in last subtag with lev1-tag if no Birt exist
        i4 = 0      'Blockpos of Birt-Sub
        s2 = ""    'dat-tag content save
        CurrentIndex = 0
        If aBuff(0).ToString.IndexOf("@ INDI") > 0 Then
            Do
                If aBuff(CurrentIndex).StartsWith("1 BIRT") Then
                    i3 = CurrentIndex
                    s = GetSubLvlDate(CurrentIndex)
                    If s.Length > 0 Then Exit Sub   'more than place for subtags
                End If
                If aBuff(CurrentIndex).StartsWith("1 CHR ") OrElse CStr(aBuff(CurrentIndex)) = "1 CHR" Then
                    i4 = CurrentIndex
                    s = GetSubLvlDate(CurrentIndex)
                    If s.Length = 0 Then Exit Sub   'more than only date
                    s2 = CStr(aBuff(CurrentIndex))
                    If i3 > 0 Then Exit Do          'only if date movement from above else generation from below (i3=0)
                End If
                CurrentIndex += 1S
            Loop While CurrentIndex < aBuff.Count
            If s2.Length > 0 Then
                If i3 > 0 Then
                    aBuff.Insert(i3 + 1, s2)
                Else
                    aBuff.Insert(i4, "1 BIRT")
                    aBuff.Insert(i4 + 1, s2)
                End If
                iBuff = aBuff.Count
                GedcomConverterForm.bCntS(23) += 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Merges CONC lines directly after an EVEN or FACT line into that line and deletes them, while
    ''' CONT lines are kept. The outer loop stops one before the last line, so CurrentIndex + 1 is
    ''' valid there. The inner loop stops once the merged line becomes the last one. Each merged
    ''' line counts once in slot 41.
    ''' </summary>
    Private Sub ModifyConc2Even()   'Tag EVEN mit then CONC
        CurrentIndex = 0
        If aBuff.Count > 1 Then
            Do
                If (aBuff(CurrentIndex).Substring(2).StartsWith("EVEN") OrElse aBuff(CurrentIndex).Substring(2).StartsWith("FACT")) AndAlso _
                    aBuff(CurrentIndex + 1).Substring(2).StartsWith("CONC") Then
                    Do While aBuff(CurrentIndex + 1).Substring(2).StartsWith("CONC")
                        ' "2 CONC " is 7 characters, so the continuation text is appended without
                        ' a space. A bare "2 CONC" line adds nothing.
                        aBuff(CurrentIndex) &= aBuff(CurrentIndex + 1).Substring(Math.Min(7, aBuff(CurrentIndex + 1).Length))
                        aBuff.RemoveAt(CurrentIndex + 1)
                        If CurrentIndex = aBuff.Count - 1 Then Exit Do
                    Loop
                    GedcomConverterForm.bCntS(41) += 1
                End If
                CurrentIndex += 1S
            Loop While CurrentIndex < aBuff.Count - 1
        End If
    End Sub
End Class
