Option Compare Binary
Option Explicit On

Partial Public Class Convert

    '----------------------------------------------------------------------------------

    '--- Modify all picture records ---------------------------------------------------
    Private Sub ModifyPict()
        CurrentIndex = 0
        Do
            If aBuff(CurrentIndex).IndexOf("PICT ") = 2 Then
                ' Inserts a FILE line one level deeper with the same value; "1 PICT a.jpg" gives
                ' "2 FILE a.jpg". Assumes a single-digit level at position 0 and at least one
                ' buffer line.
                aBuff.Insert(CurrentIndex + 1, Chr(1 + Asc(aBuff(CurrentIndex).Chars(0))) & " FILE" & aBuff(CurrentIndex).Substring(6))
                aBuff(CurrentIndex) = aBuff(CurrentIndex).Substring(0, 2) & "OBJE"
                ' Steps over the inserted FILE line so it is not examined again.
                CurrentIndex += 1S
                GedcomConverterForm.bCntS(7) += 1
                If CurrentIndex + 1 < aBuff.Count AndAlso 2 = aBuff(CurrentIndex + 1).IndexOf("TEXT") Then
                    CurrentIndex += 1S
                    aBuff(CurrentIndex) = aBuff(CurrentIndex).Replace("TEXT", "TITL")
                End If
            End If
            CurrentIndex += 1S
        Loop While CurrentIndex < aBuff.Count
        ' Keeps iBuff in step with the inserted lines; it is used to compute file line numbers.
        iBuff = aBuff.Count
    End Sub
    Private Sub ModifySite2Page()
        If aBuff.Count > 1 Then
            Dim a As Integer                              ' loop variable
            For a = 0 To aBuff.Count - 2                  ' Loop buffer lines
                If aBuff(a).IndexOf("SOUR @") = 2 AndAlso aBuff(a + 1).IndexOf("SITE") = 2 Then
                    ' Skips the renamed line; the For loop then advances once more.
                    a += 1
                    aBuff(a) = aBuff(a).Replace("SITE", "PAGE")
                    GedcomConverterForm.bCntS(4) += 1
                End If
            Next a
        End If
    End Sub

    Private Sub ModifyTag2Con()
        'used in ModifyDatum() to replace redundant tag repetitions by CON

        If aBuff.Count > 1 Then
            Dim iCnt As Integer                           ' level of line 'a'
            Dim a As Integer                              ' loop variable
            For a = -1 To aBuff.Count - 2                 ' Loop buffer lines
                ' Continuation lines are skipped here because the inner loop of their parent line
                ' already handled them.
                If a = -1 OrElse Not CheckContConc(aBuff(a).Substring(2), "CON") Then
                    Try
                        If a = -1 Then                    ' first line
                            iCnt = 0                      ' First line always has minimum number
                        Else
                            iCnt = CInt(aBuff(a).Substring(0, 1))
                        End If
                        Do While a < aBuff.Count - 1 AndAlso CheckContConc(aBuff(a + 1).Substring(2), "CON")   ' Next line has a 'CON'/'CONC'
                            a += 1
                            ' A continuation must be exactly one level below its parent; e.g.
                            ' under "2 NOTE", "4 CONT x" becomes "3 CONT x".
                            If CInt(aBuff(a).Substring(0, 1)) <> iCnt + 1 Then ' Does the next line needs to be converted to CON
                                aBuff(a) = (iCnt + 1).ToString & aBuff(a).Remove(0, 1)
                                GedcomConverterForm.bCntS(1) += 1
                            End If
                        Loop
                    Catch ex As Exception
                        ' Converts the buffer index into a position within the whole file using
                        ' the line counter and the buffer size.
                        LogWrite(iCntGed - (iBuff - a), aBuff(a), GedcomConverterForm.Messages(77), False, True)
                        ' Skips the line that raised the error, typically one whose first
                        ' character is not a level digit.
                        a += 1
                    End Try
                End If
            Next a
        End If
    End Sub
    Private Sub ModifyTag2TagY()
        'replaces tags in CHR/DEAT/MARR tags (if only uni tag) by 'Y'
        '0 @ID8@ INDI         0 @ID8@ INDI
        '1 CHR                1 CHR Y
        '2 DATE 14 MAR 1830   2 DATE 14 MAR 1830
        Dim sT As String = ""                              ' Tag in level
        Dim sD As String = ""                              ' Attributes in level

        If aBuff.Count > 1 Then
            ' Built once before any change, so IsTagMultiple always searches the record as it was
            ' read.
            Dim sBuff As String = Join(aBuff.ToArray, "¤")
            CurrentIndex = 1
            Do
                If aBuff(CurrentIndex).ToString.StartsWith("1") Then
                    GedcomConverterForm.Base.SplitTagMerkmal(sT, sD, aBuff(CurrentIndex), True)    ' split line into Tag & Attributes
                    ' Only level-1 tags from the list that have no value and no sub-lines qualify;
                    ' on the last line Math.Min compares the line with itself, which starts with
                    ' "1".
                    If sD.Length = 0 AndAlso Array.IndexOf(GedcomConverterForm.sTag2TagY, sT) > -1 AndAlso aBuff(Math.Min(CurrentIndex + 1, aBuff.Count - 1)).ToString.Chars(0) < "2" Then
                        If IsTagMultiple(sT, sBuff) Then  ' Multiple identical tags exists in the dataset
                            aBuff.RemoveAt(CurrentIndex)
                            GedcomConverterForm.bCntS(59) += 1
                            ' Steps back so the line that moved into this position is examined
                            ' after the increment.
                            CurrentIndex -= 1S
                        Else
                            aBuff(CurrentIndex) = sT & " Y"
                            GedcomConverterForm.bCntS(71) += 1
                        End If
                    End If
                End If
                CurrentIndex += 1S
            Loop While CurrentIndex < aBuff.Count
        End If
    End Sub
    Private Function IsTagMultiple(ByVal sTag As String, ByVal sDat As String) As Boolean
        ' Multiple identical tag exists in the dataset
        Dim iB As Integer = sDat.IndexOf(sTag)
        ' Skips 5 characters from the start of the first match so that occurrence is not found
        ' again; a match at 20 resumes the search at 25. sTag must occur in sDat.
        sDat = sDat.Substring(iB + 5%)                    ' Tag & Attributes to remove (including '¤')
        If sDat.IndexOf(sTag) > -1 Then
            Return True
        End If
        Return False
    End Function
    Private Sub ModifyTextVon()
        'aText() replaced by predefined sText()
        For iB As Integer = 1 To aBuff.Count - 1
            Dim iC As Integer                              ' Counter for Texts()
            Dim sB As String                               ' Buffer for fount text
            Dim sT As String = GedcomConverterForm.Base.GetTag(aBuff(iB).ToString)
            If Array.IndexOf(GedcomConverterForm.sTagSrch, sT) > -1 Then      ' find only tags defined by t1, see code in ReadIniTxt(1)
                sB = aBuff(iB)                            ' Get the first line
                ' Definitions are applied in order, so a later one also sees text produced by an
                ' earlier one.
                For iC = 0 To GedcomConverterForm.bCntO(19) - 1               ' Loop text definitions
                    aBuff(iB) = aBuff(iB).ToString.Replace(sConvTv(0, iC), sConvTv(1, iC))
                Next iC
                ' Counts changed lines, not single replacements.
                If sB <> aBuff(iB) Then
                    bCntT(19) += 1
                End If
                ' Continuation lines are expected exactly one level below the changed line.
                Dim c As Char = Chr(1 + Asc(aBuff(iB).ToString.Chars(0))) ' Value of next level
                iB += 1              ' Next line will be CONC|CONT
                Do While iB < aBuff.Count AndAlso (aBuff(iB).ToString.StartsWith(c & " CONC") OrElse aBuff(iB).ToString.StartsWith(c & " CONT"))
                    sB = aBuff(iB)
                    For iC = 0 To GedcomConverterForm.bCntO(19) - 1               ' Loop text definitions
                        aBuff(iB) = aBuff(iB).ToString.Replace(sConvTv(0, iC), sConvTv(1, iC))
                    Next iC
                    If sB <> aBuff(iB) Then
                        bCntT(19) += 1
                    End If
                    iB += 1
                Loop
                ' Undoes the loop's own increment so the first line that is not a continuation is
                ' still examined.
                iB -= 1%
            End If
        Next iB
    End Sub

    '----------------------------------------------------------------------------------
    '--- Modify and move user defined tags ---------------------------------------------
    '----------------------------------------------------------------------------------
    Private Sub ModifyMoveTag()
        ' --------------------------------------------------------------------------------------------
        ' using 'GedCon.ini [51]
        ' Parameters description
        ' srcNo = iDefNo                             ' record number in txt file
        ' ¤ 51=Spieler¤ 52=_CUE¤ 53=¤ 54=¤ 55=¤ 56=11¤ 57=11¤
        '              old-new,old-new,old-new,old-new,old-new,lvl-lvl
        '             <record name>,_CUE,,,_CUE,,11,11
        '
        ' Old tags (53D - 57D) are searched and when found, they are being removed and the 
        ' associated data is moved. If the old tag had lvl 11, then all old tags to be moved need to 
        ' be on that level. If these old tags are within a level with lower value, then all 53 and 54 sub-levels will have
        ' to be moved. The searh criteria starts after the 12th 'blank ¤' and ends with the next level of the 'Source file' 
        ' definition line
        ' E.g.
        ' _CUE @
        '    2 ABBR 1_016
        '    2 LOCA Musee du louvre
        '    2 PURL http://cartelen1.louvre.fr/cartelen/visite?srv=oeu&langue=fr-fr&cle=001960680039
        '    2 PURL http://www.louvre.fr/oeuvre/anges-du-christ-mort-au-tombeau
        '    2 OBJO 1_016.jpg
        ' 1 _CUE @MS10146@
        '   Is modified to:
        ' _CUE @
        '   2 ABBR 1_016
        '   2 LOCA Musee du louvre
        '   2 PURL http://cartelen1.louvre.fr/cartelen/visite?srv=oeu&langue=fr-fr&cle=001960680039
        '   2 PURL http://www.louvre.fr/oeuvre/anges-du-christ-mort-au-tombeau
        '   2 OBJO 1_016.jpg
        '   1 _CUE @MS10146@
        '   2 URL http://cartelen1.louvre.fr/cartelen/visite?srv=oeu&langue=fr-fr&cle=001960680039
        '   2 URL http://www.louvre.fr/oeuvre/anges-du-christ-mort-au-tombeau
        '   2 WHERE Musee du louvre
        ' srcNo = iDefNo = 8
        ' ¤52=¤53=_CUE¤54=¤55=URL¤56=11¤57=11¤

        Dim iB As Integer                                 ' loop variable general
        Dim iC As Integer                                 ' loop variable check
        ' Snapshot used to detect whether any move happened for this record.
        Dim iCnt As Integer = bCntMGT                     ' record counter

        ' Every line, including the last one, ends with " ¤", so searches for a tag or for "¤"
        ' plus a level digit treat the last line like all the others.
        sBuffN = Join(GedcomConverterForm.Base.ConvAL2SA(aBuff), "¤").Replace("¤", " ¤") & " ¤" ' text buffer
        ' Loop through the text definitions of tags and check if they fulfill the criterias to be moved
        For iB = 0 To GedcomConverterForm._moveTagCount - 1
            ' Like uses wildcard patterns against the record header line and, under Option Compare
            ' Binary, is case-sensitive.
            If sMGtagO(0, iB).Length > 0 AndAlso aBuff(0) Like sMGrec(iB) Then ' If the old tag is in the from the code excluded?
                iC = sBuffN.IndexOf(sMGtagO(0, iB))       ' Found first occurence
                If iC > -1 Then
                    ' Equal first and last positions mean exactly one occurrence; otherwise the
                    ' first one is moved and Multi handles the occurrences still left in sBuffN.
                    If iC = sBuffN.LastIndexOf(sMGtagO(0, iB)) Then
                        ModifyMoveTagSingle(iB)
                    Else
                        ModifyMoveTagSingle(iB)
                        ModifyMoveTagMulti(iB)
                    End If
                End If
            End If
        Next
        'Convert back into an Arraylist
        If bCntMGT > iCnt Then
            ' Drops the trailing " ¤" added when the buffer was joined, so the split does not
            ' create an extra empty line.
            sBuffN = sBuffN.Remove(sBuffN.Length - 2)
            aBuff = GedcomConverterForm.Base.ConvSA2AL(sBuffN.Replace(" ¤", "¤").Split(CChar("¤")))
        End If
    End Sub
    Private Sub ModifyMoveTagSingle(ByVal idx As Integer)
        ' Move the first identification data
        ' The update is done via Substring(), as using "Replace" instead replaces the last occurence only

        ' Example:
        ' ¤ 51=Spieler¤ 52=_CUE¤ 53=¤ 54=¤ 55=¤ 56=11¤ 57=11¤
        ' 0 @I910@ INDI¤1 NAME _CUE @P7@¤1 CHAN¤2 DATE 22 JAN 2018¤2 TIME 10:25:24¤1 CHAN¤2 DATE 23 JAN 2018¤2 TIME 10:27:40
        ' Replace to*:
        ' 0 @I910@ INDI¤1 NAME ¤1 CHAN¤2 DATE 22 JAN 2018¤2 TIME 10:25:24¤1 CHAN¤2 DATE 23 JAN 2018¤2 TIME 10:27:40
        ' and store the replaced part in sUrl:
        ' @P7@

        Dim sAnf As String = sBuffN                       ' text in f(irs)t ocurence
        Dim sEnd As String                                ' text in l(ast) ocurence
        Dim sUpd As String = ""                           ' update string
        ' Return values of GetMoveTagData: sAnf
        GetMoveTagData(sAnf, sUpd, 1, idx)                ' evaluate and extract first data string
        If sAnf <> "" Then
            If sMGtagN(1, idx).Length > 0 Then             ' merge with new tag (new data is inserted at the first occurence of the new tag itself)
                Dim sNext As String = sUpd                ' sNext is used as an intermediate variable to avoid using both a byrefand byval identical variable => not allowed in VBA
                sEnd = ""
                sUpd = ""
                PutMoveTagData(sAnf, sNext, sUpd, sEnd, 1, idx)
            Else                                          ' insert new tag (after last occurence of lvl)
                sUpd &= InsertMoveTag(sAnf, 0, idx)
            End If
            bCntMGT += 1
            iCntMGT(idx) += 1
        End If
        If sUpd <> "" Then
            sBuffN = sUpd
        End If
    End Sub
    Private Sub ModifyMoveTagMulti(ByVal idx As Integer)
        ' Move the first identification data
        ' The update is done via Substring(), as using "Replace" instead replaces the last occurence only

        ' Example:
        ' ¤ 51=Spieler¤ 52=_CUE¤ 53=¤ 54=¤ 55=¤ 56=11¤ 57=11¤
        ' 0 @I910@ INDI¤1 NAME _CUE @P7@¤1 CHAN¤2 DATE 22 JAN 2018¤2 TIME 10:25:24¤1 CHAN¤2 DATE 23 JAN 2018¤2 TIME 10:27:40
        ' Replace to*:
        ' 0 @I910@ INDI¤1 NAME ¤1 CHAN¤2 DATE 22 JAN 2018¤2 TIME 10:25:24¤1 CHAN¤2 DATE 23 JAN 2018¤2 TIME 10:27:40
        ' and store the replaced part in sUrl:
        ' @P7@

        Dim sAnf As String                                ' text in f(irs)t ocurence
        Dim sUpd As String = ""                           ' sub-update string
        Dim sMov As String                                ' data to be moved
        Dim sEnd As String                                ' text in l(ast) ocurence

        Dim sTmp As String                                ' temporary work string
        Dim sDat As String = sBuffN                       ' entire Buffer to be updated

        ' Return values of GetMoveTagData: sMov, sAnf
        If sMGtagO(0, idx).Length > 0 Then
            Dim iB As Integer = sDat.IndexOf(sMGtagO(0, idx)) ' If the old tag is in the from the code excluded?
            Do While iB > -1
                sUpd &= sDat.Substring(0, iB)             ' everything until index of 1-Tag is attached to the buffer
                sDat = sDat.Substring(iB)                 ' rest of the text after 1-Tag
                ' Cuts the text at the next level-1 line so each occurrence is handled with its
                ' own sub-lines only.
                iB = sDat.IndexOf("¤1")                   ' Next record start
                If iB > -1 Then
                    sTmp = sDat.Substring(0, iB + 1%)     ' string end filled
                    sDat = sDat.Substring(iB + 1%)        ' string end to be modified, one 'Ä' existing already
                Else
                    sTmp = sDat
                    sDat = ""
                End If
                sAnf = ""
                sMov = sTmp
                GetMoveTagData(sMov, sAnf, 1, idx)
                If sMov <> "" Then
                    If sMGtagN(1, idx).Length > 0 Then             ' merge with new tag (new data is inserted at the first occurence of the 1-tag)
                        ' Insert at all 1-lines!
                        Dim sTmp2 As String = sAnf
                        sEnd = ""
                        sAnf = ""
                        PutMoveTagData(sMov, sTmp2, sAnf, sEnd, 1, idx)
                    Else                                           ' insert new tag (after last occurence of lvl)
                        sAnf &= InsertMoveTag(sMov, 0, idx)
                    End If
                    sUpd &= sAnf                          ' reset the buffer to the created string
                    bCntMGT += 1
                    iCntMGT(idx) += 1
                Else                                      ' tag remained but with data
                    sUpd &= sTmp
                End If
                ' Searches only the unprocessed rest, because the handled text has already been
                ' moved into sUpd, so no occurrence is processed twice.
                iB = sDat.IndexOf(sMGtagO(0, idx))
            Loop
        End If
        ' Appends the tail after the last occurrence; without it the end of the record would be
        ' lost.
        sUpd &= sDat
        If sUpd <> "" Then
            ' the current search results are applied to the work buffer OR if they have not changed, nothing happens
            sBuffN = sUpd
        End If
    End Sub
    Private Sub GetMoveTagData(ByRef sMov As String, ByRef sAnf As String, ByVal iLvl As Byte, ByVal iDef As Integer)
        ' --------------------------------------------------------------------------------------------
        ' Evaluate move criterias
        ' iDef: current definitin
        ' iLvl: current level
        ' sMov: buffer string
        ' sAnf: buffer previous data
        '
        If sMGtagO(iLvl - 1, iDef).Length > 0 Then
            Dim iB As Integer = sMov.IndexOf(sMGtagO(iLvl - 1, iDef)) ' find the current level old tag
            If iB > -1 Then
                sAnf &= sMov.Substring(0, iB)             ' everything until index of 1-Tag is attached to the string
                Dim sSub As String = sMov.Substring(iB)   ' rest of the text after 1-Tag
                ' "¤" followed by the current level finds the next line on the same level, e.g.
                ' "¤1" for level 1; everything before it is the block of the found tag.
                Dim iC As Integer = sSub.IndexOf("¤" & iLvl) ' Next record start
                ' String separation into two parts, one to be removed, one to be appended in a next loop
                Dim sMovSub As String                     ' part to be removed if all following lvl are deleted as well
                If iC > -1 Then
                    sMov = sSub.Substring(0, iC + 1%)     ' string end filled
                    sMovSub = sSub.Substring(iC + 1)      ' string end to be modified, one 'Ä' existing already
                Else
                    sMov = sSub                           ' end of data reached, may be end of lvl or record
                    sMovSub = ""
                End If
                If iMGlvl(0, iDef) > iLvl Then            ' if old tag lvel lower as lvl: recursive call with sub-data
                    GetMoveTagData(sMov, sAnf, CByte(iLvl + 1%), iDef) ' check if old tag is also on next lvl
                    sAnf &= sMovSub
                Else
                    sAnf &= sMovSub
                End If
            Else
                ' Nothing found: the whole input is kept as surrounding text and an empty sMov
                ' tells the caller there is nothing to move.
                sAnf &= sMov                              ' end of string reach
                sMov = ""                                 ' end with no more searches
            End If
        End If
    End Sub
    Private Sub PutMoveTagData(ByVal sIns As String, ByVal sFnd As String, ByRef sAnf As String, ByVal sEnd As String, ByVal iLvl As Byte, ByVal iDef As Integer)
        ' --------------------------------------------------------------------------------------------
        ' Evaluate move criterias
        ' iDef: current definitin
        ' iLvl: current level
        ' sIns: text to be inserted
        ' sFnd: text found
        ' sAnf: buffer of previous data
        ' sEnd: store of following data

        If sMGtagN(iLvl - 1, iDef).Length > 0 Then
            Dim iB As Integer = sFnd.IndexOf(sMGtagN(iLvl - 1, iDef)) ' find the current level new tag
            ' When this flag is set, an existing new tag is ignored and a new one is always
            ' created.
            If boMGtagN(iLvl - 1, iDef) Then
                iB = -1                                   ' starts over
            End If
            If iB > -1 Then
                sAnf &= sFnd.Substring(0, iB)             ' everything until index of 1-Tag is attached to the string
                Dim sSub As String = sFnd.Substring(iB)   ' rest of the text after 1-Tag
                Dim iC As Integer = sSub.IndexOf("¤" & iLvl) ' Next record start
                ' String separation into two parts, one to be removed, one to be appended in a next loop
                If iC > -1 Then
                    sFnd = sSub.Substring(0, iC + 1)      ' string end filled
                    sEnd = sSub.Substring(iC + 1)         ' string end to be modified, one 'Ä' existing already
                Else
                    sFnd = sSub
                    sEnd = ""
                End If
                ' Recurses level by level until the parent of the target level is reached; the
                ' moved lines are inserted right after that block.
                If iMGlvl(1, iDef) > iLvl + 1 Then        ' if old tag lvel lower as lvl: recursive call with sub-data
                    PutMoveTagData(sIns, sFnd, sAnf, sEnd, CByte(iLvl + 1%), iDef) ' insert at the next lvl
                    sAnf &= sEnd
                Else
                    sAnf &= sFnd & InsertMoveTag(sIns, iLvl, iDef) & sEnd
                End If
            Else
                ' No matching new tag at this level: the lines are appended after the searched
                ' text, one level higher.
                sAnf &= sFnd & InsertMoveTag(sIns, CByte(iLvl - 1%), iDef) & sEnd
            End If
        End If
    End Sub
    Private Function InsertMoveTag(ByVal sIns As String, ByVal iLvl As Integer, ByVal iDef As Integer) As String
        ' Skips "level space TAG space" so only the data remains; for "1 _CUE @P7@ ¤" the search
        ' on "_CUE @P7@ ¤" finds the space at 4, so sDat starts at index 7 with "@P7@ ¤".
        Dim sSub As Integer = sIns.Substring(2).IndexOf(" ")
        Dim sDat As String = sIns.Substring(sSub + 3%)
        Dim sTxt As String = sMGtxtN(iDef)
        ' Level shift applied to the moved sub-lines: the first character of the new tag at the
        ' target level is read as its level digit, minus the level of the moved block; e.g. new "2
        ' URL" and block "1 _CUE" give +1.
        Dim sInt As Integer = Val(sMGtagN(iMGlvl(1, iDef) - 1, iDef).Chars(0)) - Val(sIns.Chars(0)) ' level difference
        'Creation of new 2..3 line
        Dim sTag As String = sMGtagN(iLvl, iDef)
        For iLvl = iLvl + 1 To iMGlvl(1, iDef) - 1%
            sTag &= "¤" & sMGtagN(iLvl, iDef)
        Next iLvl
        If sInt <> 0 Then
            Dim aInt() As String = sDat.Split(CChar("¤"))
            ' Element 0 is the data of the tag line itself and the last element is what follows
            ' the final separator, so only real sub-lines get their leading level digit shifted;
            ' "2 PURL x" with +1 becomes "3 PURL x".
            For iC As Integer = 1 To aInt.Length - 2%
                aInt(iC) = CStr(Val(aInt(iC).Chars(0)) + sInt) & aInt(iC).Substring(1)
            Next iC
            sDat = Join(aInt, "¤")
        End If
        ' A pointer value starting with "@" is kept as it is; any other data gets the configured
        ' replacement text in front of it.
        If sTxt <> "" AndAlso sDat.StartsWith("@") Then
            sIns = sTag & sDat
        Else
            sIns = sTag & sTxt & sDat
        End If
        Return sIns
    End Function
End Class
