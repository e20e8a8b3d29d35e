' Rewrites the GEDCOM lines held in aBuff in place. ModifyMoveText matches tag sequences of up to
' five lines against configured move rules, then either replaces them or moves their content under
' a root structure. Replace_Evn2Asso drops ASSO blocks that carry _EVN and expands '2 _EVN'
' references into ASSO and RELA lines taken from the GedcomConverterForm tables, while
' SplitLines255 breaks long lines into CONC continuations. ReplaceNote and ReplaceSour append the
' stored text of a referenced note or source to aBuff at the reference's level, splitting the
' '¤'-joined table entries back into lines. The rewriting passes share CurrentIndex as their
' cursor into aBuff and set iBuff to the new line count when they run.
Partial Public Class Convert
#Region "ModifyMoveText"
    ''' <summary>
    ''' Walks aBuff from the first line and, at each position, tests every move rule iK in order.
    ''' The first rule whose lines match and whose GetMoveText calls set boMoveText is applied, and
    ''' then the rule loop exits. An applied rule either rewrites the matched lines in place or,
    ''' when boAddMN(iK) is set, removes them together with their subordinate lines and re-adds the
    ''' content under a root line found by sConvMN(0, iK), or at the end of the buffer.
    ''' </summary>
    Private Sub ModifyMoveText()
        ' Move-Funktion: ersetzt bzw. verschiebt Tag-Folgen mit bis zu 5 Ebenen
        Dim arrTxt(4) As String ' Text der Zwischenspeicherung
        ' Values captured by GetMoveText for each matched level; they fill the placeholders of the
        ' sConvMN templates through InsDat5.
        Dim arrTagN(4) As String ' gefundene Werte der Tags
        Dim arrNeu(4) As String ' neue Zeilen
        Dim iB2, iBte, iJ, iK As Integer
        Dim boZeiAt As Boolean
        ' Set once any line has been added with a '+' marker, so the final pass knows it must
        ' strip the markers.
        Dim bAddSave As Boolean ' Zeilen mit "+" markiert
        bAddSave = False
        Dim bAddLevel As Boolean ' Konvertierung mit Add Level
        ' 1. Vorbelegungen
        Dim iAnzStart As Integer ' Anzahl Zeilen zu Beginn
        Dim iAnz As Integer ' Position der Wurzel
        Dim iZeilen As Integer
        Dim i2 As Integer ' Schleifenindex
        iAnzStart = aBuff.Count
        Dim iNextOut As Integer ' Next Line for MsgBox()
        iNextOut = 20 ' ... once after 20 lines, then after 30, 40, ...
        Dim iLines As Integer ' Lines Counter
        iLines = 0
        ' 1.1 Deklarationen
        Dim cTagOld, cTagNew, cTagConv As Char
        Dim alSave As New ArrayList
        ' 2. Find MoveText
        Dim boMoveText As Boolean
        Dim j As Integer
        CurrentIndex = 0
        Do
            ' 2.1 Zeilen in den Zwischenspeicher lesen
            iBte = aBuff.Count - 1
            ' Lines past the buffer end read as empty strings, so a rule with more levels than the
            ' remaining lines cannot match there.
            For j = 0 To 4
                arrNeu(j) = ""
                arrTagN(j) = ""
                iB2 = CurrentIndex + j
                If iB2 <= iBte Then
                    arrTxt(j) = CStr(aBuff(iB2))
                Else
                    arrTxt(j) = ""
                End If
            Next
            boMoveText = False
            ' iJ keeps the start position so the cursor can be reset after lines have been removed
            ' or inserted.
            iJ = CurrentIndex
            For iK = 0 To GedcomConverterForm.bCntMO - 1 ' Überprüfung aller Moves
                If MoveTagLevels(0, iK) >= 1 Then
                    ' With boTagMO set, the trimmed line must equal the whole pattern. Otherwise
                    ' the line must start with sTagMO(0, ...) and end with sTagMO(1, ...), with
                    ' the value lying in between.
                    If boTagMO(iK) Then
                        boZeiAt = arrTxt(0).Trim = sTagMO(0, 0, iK)
                    Else
                        boZeiAt = arrTxt(0).StartsWith(sTagMO(0, 0, iK)) AndAlso arrTxt(0).EndsWith(sTagMO(1, 0, iK))
                    End If
                    If boZeiAt Then
                        GetMoveText(arrTagN, boMoveText, arrTxt(0), iK, 0)
                        ' Deeper levels are checked only while every previous level matched, up to
                        ' MoveTagLevels(0, iK) lines, and each matched line hands its value to
                        ' arrTagN at its own index.
                        If MoveTagLevels(0, iK) >= 2 Then
                            If arrTxt(1).StartsWith(sTagMO(0, 1, iK)) AndAlso arrTxt(1).EndsWith(sTagMO(1, 1, iK)) Then
                                GetMoveText(arrTagN, boMoveText, arrTxt(1), iK, 1)
                                ' Level 2
                                If MoveTagLevels(0, iK) >= 3 Then
                                    If arrTxt(2).StartsWith(sTagMO(0, 2, iK)) AndAlso arrTxt(2).EndsWith(sTagMO(1, 2, iK)) Then
                                        GetMoveText(arrTagN, boMoveText, arrTxt(2), iK, 2)
                                        ' Level 3
                                        If MoveTagLevels(0, iK) >= 4 Then
                                            If arrTxt(3).StartsWith(sTagMO(0, 3, iK)) AndAlso arrTxt(3).EndsWith(sTagMO(1, 3, iK)) Then
                                                GetMoveText(arrTagN, boMoveText, arrTxt(3), iK, 3)
                                                ' Level 4
                                                If MoveTagLevels(0, iK) = 5 Then
                                                    If arrTxt(4).StartsWith(sTagMO(0, 4, iK)) AndAlso arrTxt(4).EndsWith(sTagMO(1, 4, iK)) Then
                                                        GetMoveText(arrTagN, boMoveText, arrTxt(4), iK, 4)
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                If boMoveText Then
                    ' With _moveTextYesCheck set, a first value of exactly "Y" cancels the move
                    ' and leaves the lines untouched.
                    If _moveTextYesCheck(iK) AndAlso arrTagN(0) = "Y" Then
                        boMoveText = False
                    End If
                End If
                If boMoveText Then
                    ' MoveText verschieben
                    ' 2.3.2 neue Zeilen bilden
                    If sConvMN(0, iK) <> "" Then
                        arrNeu(0) = GedcomConverterForm.Base.InsDat5(sConvMN(0, iK), arrTagN(0), arrTagN(1), arrTagN(2), arrTagN(3), arrTagN(4))
                        If sConvMN(1, iK) <> "" Then
                            arrNeu(1) = GedcomConverterForm.Base.InsDat5(sConvMN(1, iK), arrTagN(0), arrTagN(1), arrTagN(2), arrTagN(3), arrTagN(4))
                            If sConvMN(2, iK) <> "" Then
                                arrNeu(2) = GedcomConverterForm.Base.InsDat5(sConvMN(2, iK), arrTagN(0), arrTagN(1), arrTagN(2), arrTagN(3), arrTagN(4))
                                If sConvMN(3, iK) <> "" Then
                                    arrNeu(3) = GedcomConverterForm.Base.InsDat5(sConvMN(3, iK), arrTagN(0), arrTagN(1), arrTagN(2), arrTagN(3), arrTagN(4))
                                    If sConvMN(4, iK) <> "" Then
                                        arrNeu(4) = GedcomConverterForm.Base.InsDat5(sConvMN(4, iK), arrTagN(0), arrTagN(1), arrTagN(2), arrTagN(3), arrTagN(4))
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If boAddMN(iK) Then
                        ' Level digits are compared as characters. cTagOld bounds which following
                        ' lines count as subordinates, and bAddLevel is true when the last target
                        ' line sits deeper than the last source line, e.g. the source ends at '2'
                        ' and the target at '3'.
                        cTagOld = GedcomConverterForm.sConvMO(0, iK)(0)
                        cTagNew = sTagMO(0, MoveTagLevels(0, iK) - 1, iK)(0)
                        cTagConv = sConvMN(MoveTagLevels(1, iK) - 1, iK)(0)
                        bAddLevel = cTagNew < cTagConv
                        ' Subtracting -1 from a level character raises it by one when saved lines
                        ' are re-added, e.g. '2' becomes '3'.
                        Dim iNumber As Integer = -1
                        iAnz = 0
                        alSave.Clear()
                        ' Wurzelposition suchen + anpassen
                        For iZeilen = 1 To aBuff.Count - 1
                            If aBuff(iZeilen).ToString.StartsWith(sConvMN(0, iK)) Then
                                ' Wurzel gefunden
                                iAnz = iZeilen
                                Exit For
                            End If
                        Next
                        If iAnz > 0 Then
                            ' Wurzel gefunden: Länge suchen
                            For iZeilen = iAnz + 1 To aBuff.Count - 1
                                If aBuff(iZeilen).ToString.Chars(0) <= "1" Then
                                    iAnz = iZeilen - 1
                                    Exit For
                                End If
                            Next
                        End If
                        ' Zuerst bisheriges Move-Objekt löschen
                        For iZeilen = 0 To MoveTagLevels(0, iK) - 1
                            aBuff.RemoveAt(CurrentIndex)
                            If iAnz > CurrentIndex Then
                                iAnz -= 1
                            End If
                        Next
                        ' Zweitens Zwischendaten sichern
                        While CurrentIndex <= aBuff.Count - 1 AndAlso cTagOld < aBuff(CurrentIndex).Chars(0)
                            alSave.Add(aBuff(CurrentIndex))
                            aBuff.RemoveAt(CurrentIndex)
                            If iAnz > CurrentIndex Then
                                iAnz -= 1
                            End If
                        End While
                        bAddSave = True
                        ' Under an existing root only the target lines after the first are
                        ' inserted, because the root line stands in for arrNeu(0). The cursor is
                        ' pushed forward for each insert that lands before it.
                        If iAnz > 0 Then ' Wurzel gefunden
                            For iZeilen = 1 To MoveTagLevels(1, iK) - 1
                                aBuff.Insert(iAnz + iZeilen, "+" & arrNeu(iZeilen))
                                If iAnz < CurrentIndex Then
                                    CurrentIndex += 1
                                End If
                            Next
                            ' Example: with three target levels, two lines go to iAnz+1 and
                            ' iAnz+2, and the saved lines then start at iAnz+3.
                            iAnz += MoveTagLevels(1, iK)
                            For iZeilen = 0 To alSave.Count - 1
                                aBuff.Insert(iAnz + iZeilen, "+" & Chr(Asc(alSave(iZeilen).Chars(0)) - iNumber) & alSave(iZeilen).ToString.Substring(1))
                                If iAnz < CurrentIndex Then
                                    CurrentIndex += 1
                                End If
                            Next
                        Else ' Wurzel nicht gefunden
                            ' Without a root, every target line is appended at the end, and the
                            ' saved lines are raised one level only when bAddLevel holds.
                            For iZeilen = 0 To MoveTagLevels(1, iK) - 1
                                aBuff.Add("+" & arrNeu(iZeilen))
                            Next
                            If bAddLevel Then
                                For iZeilen = 0 To alSave.Count - 1
                                    aBuff.Add("+" & Chr(Asc(alSave(iZeilen).Chars(0)) - iNumber) & alSave(iZeilen).ToString.Substring(1))
                                Next
                            Else
                                For iZeilen = 0 To alSave.Count - 1
                                    aBuff.Add("+" & alSave(iZeilen).ToString)
                                Next
                            End If
                        End If
                    Else
                        ' In-place mode overwrites the number of lines both sides share, then
                        ' removes surplus source lines or inserts surplus target lines. Example: 2
                        ' source and 3 target levels overwrite 2 lines and insert 1.
                        iZeilen = Math.Min(MoveTagLevels(0, iK), MoveTagLevels(1, iK))
                        For i2 = 0 To iZeilen - 1
                            aBuff(CurrentIndex) = arrNeu(i2)
                            CurrentIndex += 1
                        Next
                        ' Move
                        If MoveTagLevels(0, iK) > MoveTagLevels(1, iK) Then
                            For i2 = iZeilen To MoveTagLevels(0, iK) - 1
                                aBuff.RemoveAt(CurrentIndex)
                            Next
                        Else
                            For i2 = iZeilen To MoveTagLevels(1, iK) - 1
                                aBuff.Insert(CurrentIndex, arrNeu(i2))
                                CurrentIndex += 1
                            Next
                            ' When the last source pattern equals the last target template, the
                            ' rewritten object lies after iJ, so the restart point moves one line
                            ' on.
                            If sTagMO(0, MoveTagLevels(0, iK) - 1, iK) = sConvMN(MoveTagLevels(1, iK) - 1, iK) Then
                                ' gleiches letztes Tag: Objekt gefunden in iJ
                                iJ += 1
                            End If
                        End If
                    End If
                    _moveTextCount += 1
                    iCntMT(iK) += 1
                    ' With _moveTextLevelOneFlag the cursor returns to iJ, so the same position is
                    ' tested again and repeated moves are applied there; each such move counts
                    ' toward iLines.
                    If _moveTextLevelOneFlag(iK) Then
                        CurrentIndex = iJ - 1
                        iLines += 1
                        ' A confirmation appears after more than 20 such moves and then after
                        ' every further 10. Cancel sets boAbort and leaves the routine before the
                        ' '+' markers are stripped.
                        If iLines > iNextOut Then
                            Select Case MessageBox.Show(GedcomConverterForm.Base.InsDat(GedcomConverterForm.Messages(122), iLines, aBuff.Count - iAnzStart, "", ""), GedcomConverterForm.Messages(123), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                                Case System.Windows.Forms.DialogResult.OK
                                    iNextOut += 10
                                Case Else
                                    boAbort = True : Exit Sub
                            End Select
                        End If
                        Exit For
                    Else
                        ' In add mode the matched lines are gone, so the next pass re-examines
                        ' position iJ; in-place mode continues after iJ.
                        If boAddMN(iK) Then
                            CurrentIndex = iJ - 1
                        Else
                            CurrentIndex = iJ
                        End If
                        Exit For
                    End If
                End If
            Next
            CurrentIndex += 1
        Loop While CurrentIndex < aBuff.Count
        iBuff = aBuff.Count
        If bAddSave Then
            For iZeilen = 1 To aBuff.Count - 1
                If aBuff(iZeilen).ToString.StartsWith("+") Then
                    aBuff(iZeilen) = aBuff(iZeilen).ToString.Substring(1)
                End If
            Next
        End If
    End Sub ' ModifyMoveText()
#End Region
#Region "Replace vated"
#Region "Evn2Asso"
    Private Sub Replace_Evn2Asso()
        Dim boMerk As Boolean ' True: Zeuge, False: Pate (CHR/BAPM)
        Dim boEvn As Boolean ' _EVN in ASSO gefunden
        If aBuff.Count > 1 Then
            Dim iPosI As Integer ' Position in Zwischenspeicher: _VATED
            Dim iPosJ As Integer ' Position in Zwischenspeicher: _VATED
            Dim iBez, iBezV, iVated As Integer
            Dim strBuffer() As String
            ' Begin Proc
            If cRtyp = "I" Then
                ' ASSO mit _EVN entfernen
                CurrentIndex = 1
                Do
                    ' _EVN nur in ASSO suchen
                    If aBuff(CurrentIndex).ToString.StartsWith("1 ASSO") Then
                        iPosJ = CurrentIndex
                        boEvn = False
                        CurrentIndex += 1
                        While CurrentIndex < aBuff.Count AndAlso aBuff(CurrentIndex).ToString.Chars(0) > "1"
                            ' Only a ' _EVN ' found beyond the tenth character of a subordinate
                            ' line marks the ASSO for removal, and scanning stops at the first
                            ' such line.
                            boEvn = aBuff(CurrentIndex).ToString.IndexOf(" _EVN ") > 10
                            If boEvn Then
                                Exit While
                            End If
                            CurrentIndex += 1
                        End While
                        If boEvn Then
                            ' The ASSO line and all its lines above level 1 are removed; stepping
                            ' back one lets the loop's increment land on the line that took their
                            ' place.
                            CurrentIndex = iPosJ
                            aBuff.RemoveAt(CurrentIndex)
                            While CurrentIndex < aBuff.Count AndAlso aBuff(CurrentIndex).ToString.Chars(0) > "1"
                                aBuff.RemoveAt(CurrentIndex)
                            End While
                            CurrentIndex -= 1 ' zurück auf die vorherige Zeile
                        Else
                            ' Without _EVN the cursor sits on the next line of level 1 or lower,
                            ' and stepping back makes sure that line is still checked, so an
                            ' adjacent ASSO is not skipped.
                            CurrentIndex -= 1
                        End If
                    End If
                    CurrentIndex += 1
                Loop While CurrentIndex < aBuff.Count
            End If
            CurrentIndex = 1
            Do
                ' Each level-1 line sets the role used by the _EVN lines that follow it: Godfather
                ' under CHR or BAPM, Witness under any other line.
                If aBuff(CurrentIndex).ToString.Chars(0) = "1" Then
                    boMerk = aBuff(CurrentIndex).ToString.StartsWith("1 CHR") = False AndAlso aBuff(CurrentIndex).ToString.StartsWith("1 BAPM") = False
                End If
                If aBuff(CurrentIndex).ToString.StartsWith("2 _EVN") Then
                    iPosI = aBuff(CurrentIndex).IndexOf("_EVN")
                    ' iPosI = _EVN-Position
                    If iPosI > -1 Then
                        ' The text after '_EVN ' is converted to Integer implicitly, so it must be
                        ' numeric; zero or negative numbers leave the line alone.
                        iBez = aBuff(CurrentIndex).Substring(iPosI + 5)
                        If iBez > 0 Then
                            ' arrBez must be sorted for BinarySearch. A hit gives, through idxBez,
                            ' the first row in iBez of that number's group, and iBez(1, row) is
                            ' the group key.
                            iBezV = GedcomConverterForm.arrBez.BinarySearch(iBez)
                            If iBezV > -1 Then
                                iPosI = GedcomConverterForm.idxBez(0, iBezV)
                                iVated = GedcomConverterForm.iBez(1, iPosI)
                                ' The _EVN line and its deeper lines are removed, and the cursor
                                ' steps back to the line before them so the inserts follow it.
                                aBuff.RemoveAt(CurrentIndex)
                                ' Vated löschen
                                While CurrentIndex < aBuff.Count AndAlso aBuff(CurrentIndex).ToString.Chars(0) > "2"
                                    aBuff.RemoveAt(CurrentIndex)
                                End While
                                CurrentIndex -= 1
                                ' Consecutive iBez rows with the same key each add one ASSO block
                                ' that names sBez(0, ...) with the role. The loop ends at the
                                ' first different key or after iAnzBez rows.
                                While iVated = GedcomConverterForm.iBez(1, iPosI)
                                    If CurrentIndex = aBuff.Count Then
                                        aBuff.Add("2 ASSO " & GedcomConverterForm.sBez(0, GedcomConverterForm.iBez(2, iPosI)))
                                        aBuff.Add("3 RELA " & IIf(boMerk, "Witness", "Godfather"))
                                        If GedcomConverterForm.sBez(1, GedcomConverterForm.iBez(2, iPosI)).Length > 0 Then
                                            ' Extra lines in sBez(1, ...) drop their first
                                            ' character, are split at '¤' and have their level
                                            ' digit raised by one, e.g. '3 NOTE x' becomes '4 NOTE
                                            ' x'. Each piece must not be empty.
                                            strBuffer = GedcomConverterForm.sBez(1, GedcomConverterForm.iBez(2, iPosI)).Substring(1).Split("¤"c)
                                            For iPosJ = 0 To strBuffer.Length - 1
                                                strBuffer(iPosJ) = Chr(1 + Asc(strBuffer(iPosJ).Chars(0))) & strBuffer(iPosJ).Substring(1)
                                            Next
                                            aBuff.AddRange(strBuffer)
                                        End If
                                    Else
                                        ' Lines are inserted after the cursor, which is left on
                                        ' the last inserted line so that the next group row
                                        ' follows it.
                                        CurrentIndex += 1
                                        aBuff.Insert(CurrentIndex, "2 ASSO " & GedcomConverterForm.sBez(0, GedcomConverterForm.iBez(2, iPosI)))
                                        CurrentIndex += 1
                                        aBuff.Insert(CurrentIndex, "3 RELA " & IIf(boMerk, "Witness", "Godfather"))
                                        ' appending sBez(1)
                                        If GedcomConverterForm.sBez(1, GedcomConverterForm.iBez(2, iPosI)).Length > 0 Then
                                            strBuffer = GedcomConverterForm.sBez(1, GedcomConverterForm.iBez(2, iPosI)).Substring(1).Split("¤"c)
                                            For iPosJ = 0 To strBuffer.Length - 1
                                                strBuffer(iPosJ) = Chr(1 + Asc(strBuffer(iPosJ).Chars(0))) & strBuffer(iPosJ).Substring(1)
                                            Next
                                            CurrentIndex += 1
                                            aBuff.InsertRange(CurrentIndex, strBuffer)
                                            CurrentIndex += strBuffer.Length - 1
                                        End If
                                    End If
                                    iPosI += 1
                                    If iPosI >= GedcomConverterForm.iAnzBez Then
                                        Exit While
                                    End If
                                End While
                            Else
                                ' An unknown number removes only the _EVN line itself; its deeper
                                ' lines stay.
                                aBuff.RemoveAt(CurrentIndex)
                                CurrentIndex -= 1
                            End If
                            ' bCntS(19) counts every _EVN line with a positive number, whether or
                            ' not the number was found.
                            GedcomConverterForm.bCntS(19) += 1
                        End If
                    End If
                End If
                CurrentIndex += 1
            Loop While CurrentIndex < aBuff.Count
            iBuff = aBuff.Count
        End If
    End Sub ' Replace_Evn2Asso
#End Region
    ''' <summary>
    ''' Looks up the note referenced by sRec and appends its stored lines to aBuff. The first line
    ''' goes at sRec's level and the rest one level deeper, and pieces that are not already CONT or
    ''' CONC become CONT lines. The function value is always an empty string. Example: level '1' and
    ''' the stored ' NOTE a¤ CONC b¤ c' give '1 NOTE a', '2 CONC b' and '2 CONT c'.
    ''' </summary>
    Private Function ReplaceNote(ByVal sRec As String) As String
        Dim cR As String
        Dim cV As String
        Dim id As String
        Dim iNo As Integer
        cR = CStr(sRec.Chars(0))
        id = GedcomConverterForm.Base.GetIdNo(sRec)
        ' aNoteSo holds the sorted ids, and iNote(0, hit) maps a hit to its row in sNote.
        iNo = GedcomConverterForm.aNoteSo.BinarySearch(id)
        ReplaceNote = ""
        If iNo > -1 Then
            iNo = GedcomConverterForm.iNote(0, iNo)
        Else
            iNo = -1
        End If
        If iNo > -1 Then
            Dim idx, i As Integer
            Dim Buff() As String
            cV = GedcomConverterForm.sNote(0, iNo)
            Buff = cV.Split("¤"c)
            idx = Buff.GetUpperBound(0)
            ' A note that consists only of ' NOTE' adds nothing and is not counted in iCntRi(0).
            If idx <> 0 OrElse Buff(0) <> " NOTE" Then
                If idx >= 0 Then
                    aBuff.Add(CInt(cR) & Buff(0))
                    If idx > 0 Then
                        For i = 1 To idx
                            If Buff(i).StartsWith(" CONT ") OrElse Buff(i).StartsWith(" CONC ") Then
                                aBuff.Add((CInt(cR) + 1) & Buff(i))
                            Else
                                aBuff.Add((CInt(cR) + 1) & " CONT" & Buff(i))
                            End If
                        Next
                    End If
                End If
                GedcomConverterForm.iCntRi(0) += 1
            End If
        End If
    End Function
    ''' <summary>
    ''' Works like ReplaceNote but for sources, and it also keeps ' NOTE @' and ' OBJE @' pointer
    ''' pieces as they are instead of turning them into CONT lines. Each copied source is counted in
    ''' iCntRi(1).
    ''' </summary>
    Private Function ReplaceSour(ByVal sRec As String) As String
        Dim cR As String
        Dim cV As String
        Dim id As String
        Dim iNo As Integer
        cR = CStr(sRec.Chars(0))
        ' The id runs from index 7 to the last '@'. Example: '1 SOUR @S12@' gives LastIndexOf 11,
        ' a length of 5 and the id '@S12@'.
        id = sRec.Substring(7, sRec.LastIndexOf("@") - 6)
        iNo = GedcomConverterForm.aSourSo.BinarySearch(id)
        ReplaceSour = ""
        If iNo > -1 Then
            iNo = GedcomConverterForm.iSour(0, iNo)
        Else
            iNo = -1
        End If
        If iNo > -1 Then
            Dim idx, i As Integer
            Dim Buff() As String
            cV = GedcomConverterForm.sSour(0, iNo)
            Buff = cV.Split("¤"c)
            idx = Buff.GetUpperBound(0)
            If idx <> 0 OrElse Buff(0) <> " SOUR" Then
                If idx >= 0 Then
                    aBuff.Add(CInt(cR) & Buff(0))
                    If idx > 0 Then
                        For i = 1 To idx
                            If Buff(i).StartsWith(" CONT ") OrElse _
                               Buff(i).StartsWith(" CONC ") OrElse _
                               Buff(i).StartsWith(" NOTE @") OrElse _
                               Buff(i).StartsWith(" OBJE @") Then
                                aBuff.Add((CInt(cR) + 1) & Buff(i))
                            Else
                                aBuff.Add((CInt(cR) + 1) & " CONT" & Buff(i))
                            End If
                        Next
                    End If
                End If
                GedcomConverterForm.iCntRi(1) += 1
            End If
        End If
    End Function
#End Region
    Private Sub SplitLines255()
        ' Zeilen über 255 Zeichen mit CONC aufteilen
        If aBuff.Count > 2 Then
            Dim iMax As Integer
            Dim sPosi As String
            Dim sTemp As String
            CurrentIndex = 2
            Do
                If aBuff(CurrentIndex).ToString.Length > 255 Then
                    sTemp = aBuff(CurrentIndex)
                    GedcomConverterForm.bCntS(32) += 1
                    sPosi = GedcomConverterForm.Base.GetTag(sTemp)
                    Select Case sPosi
                        Case "CONC", "CONT"
                            ' A CONC or CONT line continues at its own level, and any other tag
                            ' continues one level deeper, e.g. '1 NOTE' is continued by '2 CONC '.
                            sPosi = sTemp(0) & " CONC "
                        Case Else
                            sPosi = CStr(Chr(1 + Asc(sTemp.Chars(0)))) & " CONC "
                    End Select
zurueck:
                    iMax = 253
                    ' The cut moves left until neither the last kept character nor the first moved
                    ' character is a space, so no piece begins or ends with a space at the cut.
                    While CStr(sTemp.Chars(iMax - 1)) = " " OrElse CStr(sTemp.Chars(iMax)) = " "
                        iMax -= 1
                    End While
                    aBuff(CurrentIndex) = sTemp.Substring(0, iMax)
                    ' Example: a 300-character '1 NOTE' line with no spaces near the cut keeps 253
                    ' characters, and the rest becomes '2 CONC ' plus 47 characters, 54 in all.
                    sTemp = sPosi & sTemp.Substring(iMax)
                    CurrentIndex += 1
                    aBuff.Insert(CurrentIndex, sTemp)
                    ' The continuation is split again with the same prefix when needed; the cursor
                    ' already points at it.
                    If sTemp.Length >= 255 Then GoTo zurueck
                End If
                CurrentIndex += 1
            Loop While CurrentIndex < aBuff.Count
            iBuff = aBuff.Count
        End If
    End Sub ' Split Lines
    ''' <summary>
    ''' Splits OrigText at the first SepChar into the text before it, a two-character operator that
    ''' starts with the separator, and the text after the operator. Example: 'ab=xcd' with '=' gives
    ''' 'ab', '=x' and 'cd'. Without a separator att is empty, txt_l gets the whole text and txt_r
    ''' keeps its previous value. At least one character must follow the separator.
    ''' </summary>
    Public Sub SplitMoveText(ByRef txt_l As String, ByRef txt_r As String, ByRef att As String, ByVal OrigText As String, ByVal SepChar As Char)
        ' Aufteilung eines Quellstrings OrigText in 3 Teile: Obere Ebene, Operator, untere Ebene
        Dim i As Integer = OrigText.IndexOf(SepChar)
        If i < 0 Then
            att = "" : txt_l = OrigText : Return
        End If
        txt_l = OrigText.Substring(0, i)
        txt_r = OrigText.Substring(i + 2)
        att = OrigText.Substring(i, 2)
    End Sub
#Region "Externals"
    ''' <summary>
    ''' True when sTxt starts with sArg followed by C or T; e.g. sArg '2 CON' accepts both '2 CONC'
    ''' and '2 CONT' lines.
    ''' </summary>
    Public Shared Function CheckContConc(ByVal sTxt As String, ByVal sArg As String) As Boolean
        ' Prüft auf CONC bzw. CONT (sArg & "C" oder sArg & "T")
        Dim bOk As Boolean = sTxt.StartsWith(sArg & "C") OrElse sTxt.StartsWith(sArg & "T")
        Return bOk
    End Function
#End Region
#Region "NotUsed"
    ''' <summary>
    ''' Returns True for a faulty date part. arrD(iArrD) must have at most four characters and
    ''' convert to Integer; for iArrD of 1 or 2 the preceding part must also convert when it is at
    ''' most two characters long. Indexes above 2 are not checked and give False.
    ''' </summary>
    Private Function CheckConvDate(ByVal arrD() As String, ByVal iArrD As Byte) As Boolean
        ' Prüfroutine auf Gedcom-Datumsfehler
        ' 32_02_----
        ' 00_06_----
        ' 29_02_---0
        Dim boDatumFalsch As Boolean = False
        If iArrD <= 2 Then
            If arrD(iArrD).Length <= 4 Then
                Try
                    ' The conversion only tests whether the text is numeric; a failed conversion
                    ' ends the check with True.
                    Dim i As Integer = CInt(arrD(iArrD))
                Catch ex As Exception
                    boDatumFalsch = True
                    Return boDatumFalsch
                End Try
            Else
                boDatumFalsch = True
                Return boDatumFalsch
            End If
            If iArrD > 0 Then
                If arrD(iArrD - 1).Length <= 2 Then
                    Try
                        Dim i As Integer = CInt(arrD(iArrD - 1))
                    Catch ex As Exception
                        boDatumFalsch = True
                        Return boDatumFalsch
                    End Try
                End If
                If iArrD = 2 AndAlso arrD(iArrD).Length <= 2 Then
                    Try
                        Dim i As Integer = CInt(arrD(iArrD))
                    Catch ex As Exception
                        boDatumFalsch = True
                    End Try
                End If
            End If
        End If
        Return boDatumFalsch
    End Function
#End Region
End Class
