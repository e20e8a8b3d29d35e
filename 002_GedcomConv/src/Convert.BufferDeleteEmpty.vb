' Runs one buffered GEDCOM record through a fixed sequence of optional clean-up and rewrite steps,
' then validates its dates and passes it on through GedAusBuff. The record is held line by line in
' aBuff, and its type letter is in cRtyp. ConvertBuffer is the driver, and the form's check boxes
' and pass flags choose which steps run. The other methods are steps that edit aBuff in place and
' count their changes in slots of GedcomConverterForm.bCntS. Steps that walk the buffer with the
' shared CurrentIndex field step back by one after each RemoveAt, so the line that moved into the
' freed position is tested next. Lines are read as a one-digit level, a space and a tag, so tag
' tests look at position 2 and level tests compare the first character.
Imports GedCon.Base

Partial Public Class Convert
#Region "Declarations"
#End Region

    ' *************************************************************************
    '   handle the buffer
    ' *************************************************************************
    Private Sub ConvertBuffer()
        ' When the shared count iBuff is zero nothing runs at all, not even CheckDate or the
        ' output call; iBuff is refreshed from aBuff.Count by CheckDate and by some of the steps.
        If iBuff > 0 Then
            ' Deletions run first, so the later formatting and rewriting steps never work on lines
            ' that are about to be removed. Each delete step needs both its check box and a bCntO
            ' slot above zero.
            If RunDeletePass Then
                If GedcomConverterForm.chkDelMulTag.Checked AndAlso GedcomConverterForm.bCntO(8) > 0 Then
                    ' Delete MULTI TAGS
                    If cRtyp = "I" OrElse cRtyp = "F" Then
                        DeleteMultiTag()
                    End If
                End If
                If GedcomConverterForm.chkDelBlock.Checked AndAlso GedcomConverterForm.bCntO(6) > 0 Then
                    DeleteLineBlockStart()
                End If
                ' A block deletion can remove every line of the record. Leaving here skips
                ' CheckDate and GedAusBuff, so an emptied record produces no output.
                If aBuff.Count = 0 Then
                    Exit Sub
                End If
                If GedcomConverterForm.chkDelBlockEnd.Checked AndAlso GedcomConverterForm.bCntO(13) > 0 Then
                    DeleteLineBlockEnd()
                End If
                If aBuff.Count = 0 Then
                    Exit Sub
                End If
                If GedcomConverterForm.chkDelBlockText.Checked AndAlso GedcomConverterForm.bCntO(16) > 0 Then
                    DeleteLineBlockText()
                End If
                If GedcomConverterForm.chkDelEvenType.Checked AndAlso GedcomConverterForm.bCntO(15) > 0 Then
                    DeleteEvenTypeBlock()
                End If
                If GedcomConverterForm.chkDelSubTags.Checked AndAlso GedcomConverterForm.bCntO(11) > 0 Then
                    DeleteSubTagBlock()
                End If
                ' These two steps test aBuff.Count themselves, because the text, event-type and
                ' sub-tag steps above run without the early exit used after the block steps and
                ' may have emptied the buffer.
                If GedcomConverterForm.chkDelLine.Checked AndAlso GedcomConverterForm.bCntO(4) > 0 AndAlso aBuff.Count > 0 Then
                    DeleteLineStart()
                End If
                If GedcomConverterForm.chkDelLineEnd.Checked AndAlso GedcomConverterForm.bCntO(12) > 0 AndAlso aBuff.Count > 0 Then
                    DeleteLineEnd()
                End If
            End If
            ' Every remaining pass, including the final CheckDate and GedAusBuff, is skipped once
            ' the buffer is empty.
            If aBuff.Count > 0 Then
                If RunFormatPass Then
                    If GedcomConverterForm.chkMulFams.Checked AndAlso cRtyp = "I" Then
                        DeleteMulFamsLine()
                    End If
                    If GedcomConverterForm.chkEmptConx.Checked Then
                        DeleteEmptyConx()
                    End If
                    If GedcomConverterForm.chkTrimEnd.Checked Then
                        DeleteLineEndSpace()
                    End If
                    If GedcomConverterForm.chkMulSpace.Checked Then
                        DeleteMultSpace()
                    End If
                    If GedcomConverterForm.chkPathFile.Checked Then
                        DeletePath()
                    End If
                    If GedcomConverterForm.chkDate1Parenth.Checked Then
                        DeleteDate1Parenth()
                    End If
                    If GedcomConverterForm.chkDateQmDel.Checked Then
                        DeleteQmDate()
                    End If
                    If GedcomConverterForm.chkEmptDate.Checked Then
                        DeleteEmptyDate()
                    End If
                    If GedcomConverterForm.chkDelPlac1.Checked OrElse GedcomConverterForm.chkDelPlacTrailCom.Checked Then
                        DeletePlac_Komma()
                    End If
                    If GedcomConverterForm.chkMulLines.Checked Then
                        DeleteMultLine()
                    End If
                    If GedcomConverterForm.chkMulLineBlocks.Checked AndAlso "FI".IndexOf(cRtyp) > -1 Then
                        DeleteMultLineBlock()
                    End If
                    ' DeleteEmptyEvFa runs before DeleteEmptyEvent. Both drop level-1 lines that
                    ' have neither content nor sub-lines; the first handles only EVEN and FACT,
                    ' the second handles any tag not listed in sEvenFact.
                    If GedcomConverterForm.chkEmptEvFa.Checked AndAlso "FI".IndexOf(cRtyp) > -1 Then
                        DeleteEmptyEvFa()
                    End If
                    If GedcomConverterForm.chkEmptEvents.Checked AndAlso "FI".IndexOf(cRtyp) > -1 Then
                        DeleteEmptyEvent()
                    End If
                    If GedcomConverterForm.chkDelSpiKlaNote.Checked OrElse GedcomConverterForm.chkDelSpiKlaSour.Checked OrElse GedcomConverterForm.chkDelSpiKlaText.Checked Then
                        DeleteSpiKlam()
                    End If
                End If
                If RunTagBlockPass Then
                    If GedcomConverterForm.chkDelTagBlock.Checked AndAlso GedcomConverterForm.bCntO(17) > 0 AndAlso aBuff.Count > 0 Then
                        DeleteTagBlock()
                    End If
                    If GedcomConverterForm.chkMoveTagBlock.Checked AndAlso GedcomConverterForm.bCntO(9) > 0 AndAlso aBuff.Count > 0 Then
                        ModifyMoveTagBlock2End()
                    End If
                    If GedcomConverterForm.chkMoveTagText.Checked AndAlso GedcomConverterForm.bCntO(18) > 0 AndAlso aBuff.Count > 0 Then
                        ModifyMoveTagText()
                    End If
                    If GedcomConverterForm.chkSplitLine.Checked AndAlso GedcomConverterForm.bCntO(20) > 0 AndAlso aBuff.Count > 0 Then
                        ModifySplitLine()
                    End If
                End If
                If cRtyp = "F" AndAlso GedcomConverterForm.chkMulMarr2Even.Checked Then
                    ' try to change the MARR tags INTO EVEN tags
                    ModifyMultiMarr2Even()
                End If
                If cRtyp = "I" AndAlso GedcomConverterForm.chkEliNameText.Checked Then
                    ' try to eliminate name text
                    ModifyNameText()
                End If
                If boGpPlac Then
                    ModifyPlace()
                End If
                ' ***** lines & names  ******
                If RunModifyPass Then
                    If GedcomConverterForm.chkModLine.Checked AndAlso GedcomConverterForm.bCntO(3) > 0 Then
                        ModifyLine()
                    End If
                    If GedcomConverterForm.chkModEndLine.Checked AndAlso GedcomConverterForm.bCntO(14) > 0 Then
                        ModifyLineEnd()
                    End If
                    If GedcomConverterForm.chkModTextVon.Checked AndAlso GedcomConverterForm.bCntO(19) > 0 Then
                        ModifyTextVon()
                    End If
                    If GedcomConverterForm.chkModText.Checked AndAlso GedcomConverterForm.bCntO(5) > 0 Then
                        ModifyText()
                    End If
                    If GedcomConverterForm.chkName.Checked AndAlso cRtyp = "I" AndAlso GedcomConverterForm.bCntO(7) > 0 Then
                        ModifyName()
                    End If
                    If GedcomConverterForm.chkNote.Checked AndAlso GedcomConverterForm.bCntO(10) > 0 Then
                        ModifyNote()
                    End If
                End If
                ' ModifyDate depends only on boDate, not on a pass flag, and it runs before
                ' CheckDate validates the result.
                If boDate Then
                    ModifyDate()
                End If
                If RunStructurePass Then
                    If GedcomConverterForm.chkBapm.Checked AndAlso cRtyp = "I" Then
                        ModifyBapm()
                    End If
                    If GedcomConverterForm.chkPhot.Checked Then
                        ModifyPhot()
                    End If
                    If GedcomConverterForm.chkPict.Checked Then
                        ModifyPict()
                    End If
                    If GedcomConverterForm.chkGodp.Checked AndAlso cRtyp = "I" Then
                        Modify1Structure("1 CHR", "1 _GODP", 8, True)
                    End If
                    If GedcomConverterForm.chkCaus.Checked AndAlso cRtyp = "I" Then
                        Modify1Structure("1 DEAT", "1 CAUS", 27, False)
                    End If
                    If GedcomConverterForm.chkConc2Note.Checked Then
                        ModifyConc2Note()
                    End If
                    If GedcomConverterForm.chkConc2Even.Checked Then
                        ModifyConc2Even()
                    End If
                    If GedcomConverterForm.chkEven2Type.Checked Then
                        ModifyEven2Type()
                    End If
                    If GedcomConverterForm.chkLatiLong.Checked Then
                        ModifyLatiLong()
                    End If
                    If GedcomConverterForm.chkAddrResi.Checked AndAlso "IF".IndexOf(cRtyp) > -1 Then
                        ModifyAddr2Resi()
                    End If
                    If GedcomConverterForm.chkNameNnVn.Checked AndAlso cRtyp = "I" Then
                        ModifyName_NN_VN()
                    End If
                    If GedcomConverterForm.chkName_Spfx.Checked AndAlso cRtyp = "I" Then
                        ModifyName_Spfx()
                    End If
                    If GedcomConverterForm.chkName2Spfx.Checked AndAlso cRtyp = "I" Then
                        ModifyName2Spfx()
                    End If
                    If GedcomConverterForm.chkSite2Page.Checked Then
                        ModifySite2Page()
                    End If
                    If GedcomConverterForm.chkEven2Note.Checked Then
                        ModifyEven2Note()
                    End If
                    If GedcomConverterForm.chkConx2Cont.Checked Then
                        ModifyConx2Cont()
                    End If
                    If GedcomConverterForm.chkAddrNote2Cont.Checked Then
                        ModifyAddrNote2Cont()
                    End If
                    If GedcomConverterForm.chkAttr2Note.Checked Then
                        ModifyAttr2Note()
                    End If
                    If GedcomConverterForm.chkTag2TagY.Checked Then
                        ModifyTag2TagY()
                    End If
                    If GedcomConverterForm.chkNote2Www.Checked Then
                        ModifyNote2Www()
                    End If
                    If GedcomConverterForm.chkChr2BirtDate.Checked AndAlso cRtyp = "I" Then
                        ModifyChr2BirtDate()
                    End If
                    If GedcomConverterForm.chkBuri2DeatDate.Checked AndAlso cRtyp = "I" Then
                        ModifyBuri2DeatDate()
                    End If
                End If
                If RunMovePass Then
                    If GedcomConverterForm.chkMoveText.Checked AndAlso GedcomConverterForm.bCntMO > 0 Then
                        ModifyMoveText()
                        ' When boAbort is set, the method returns before CheckDate and GedAusBuff,
                        ' so the record is not passed on.
                        If boAbort Then Exit Sub
                    End If
                    If GedcomConverterForm.chkMoveTag.Checked AndAlso GedcomConverterForm._moveTagCount > 0 Then
                        ModifyMoveTag()
                        If boAbort Then Exit Sub
                    End If
                End If
                If RunConversionPass Then
                    If GedcomConverterForm.chkTag2Con.Checked Then
                        ModifyTag2Con()
                    End If
                    If GedcomConverterForm.chkEntity2Char.Checked AndAlso
                       GedcomConverterForm.rdbCharsUtf8.Checked Then
                        ' Entity conversion also requires rdbCharsUtf8 to be checked.
                        ModifyEntity2Char()
                    End If
                    If GedcomConverterForm.chkLines255.Checked Then
                        SplitLines255()
                    End If
                    If GedcomConverterForm.chkNachnameG.Checked OrElse GedcomConverterForm.chkNachnameN.Checked Then
                        If cRtyp = "I" Then
                            ModifyNachName()
                        End If
                    End If
                End If
                ' The number passed to CreateRefn4Rec is the bCntS slot that counts added lines
                ' for that record type, one slot per type letter.
                If RunReferencePass Then
                    If GedcomConverterForm.chkIndiId2Refn.Checked AndAlso cRtyp = "I" Then
                        CreateRefn4Rec(43)
                    End If
                    If GedcomConverterForm.chkFamId2Refn.Checked AndAlso cRtyp = "F" Then
                        CreateRefn4Rec(44)
                    End If
                    If GedcomConverterForm.chkNoteId2Refn.Checked AndAlso cRtyp = "N" Then
                        CreateRefn4Rec(46)
                    End If
                    If GedcomConverterForm.chkSourId2Refn.Checked AndAlso cRtyp = "S" Then
                        CreateRefn4Rec(47)
                    End If
                    If GedcomConverterForm.chkRepoId2Refn.Checked AndAlso cRtyp = "R" Then
                        CreateRefn4Rec(48)
                    End If
                    If GedcomConverterForm.chkObjeId2Refn.Checked AndAlso cRtyp = "O" Then
                        CreateRefn4Rec(49)
                    End If
                End If

                ' CheckDate comes after every edit so it sees DATE lines in their final form, and
                ' GedAusBuff comes last so it receives the finished buffer.
                CheckDate()

                GedAusBuff()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks each DATE line whose tag sits at position 2 and counts it in iDate. For example, "2
    ''' DATE 21 MAR 2002" is checked, while a two-digit level would put DATE at position 3 and skip
    ''' the line. Free-text dates are counted in iDateTxt and left as they are. Other dates are
    ''' split by SplitTextKlammer into a value and a remainder. An accepted value is written back as
    ''' tag, one space, trimmed value and remainder; a rejected one is logged and the line is left
    ''' unchanged.
    ''' </summary>
    Private Sub CheckDate()
        Dim sInh As String = ""
        Dim sTag As String = ""
        Dim sRest As String = ""
        ' iBuff is refreshed here because earlier steps may have added or removed lines without
        ' updating it.
        iBuff = aBuff.Count
        ' Level is cleared for each record and then holds the GetLvlTag result of the latest line
        ' starting with "1 ". It is updated before the DATE test, so it reflects the level-1
        ' context of each line as the loop reaches it.
        Level = ""
        For i As Integer = 0 To iBuff - 1
            If aBuff(i).StartsWith("1 ") Then
                Level = GetLvlTag(aBuff(i))
            End If
            If aBuff(i).IndexOf("DATE") = 2 Then
                iDate += 1
                SplitTagMerkmal(sTag, sInh, aBuff(i), True)
                sInh = sInh.Trim()
                If Not IsDateFreitext(sInh) Then
                    SplitTextKlammer(sInh, sRest)
                    ' IsDateOk receives an upper-cased copy, while the rewritten line uses sInh
                    ' and so keeps its original case.
                    If IsDateOk(sInh.ToUpper, boGermDate, DateValues, MonthNames,
                                DateValueAlign, DateValueTypes) Then
                        aBuff(i) = sTag & " " & sInh & sRest
                    Else
                        ' The reported position is iCntGedN plus the 1-based index of the line
                        ' within the buffer.
                        LogWrite(iCntGedN + i + 1, aBuff(i), "1:1", True,
                                 boOutErrList)
                    End If
                Else
                    iDateTxt += 1
                End If
            End If
        Next i
    End Sub

#Region "adding a line"
    ' ***********************************************************************
    '   Adds a line at the end of the record
    ' **********************************************************************
    Private Sub CreateRefn4Rec(idx As Integer)
        ' Adds to the end of the record a line made of sRefnCreat, a space and the id from the
        ' header line aBuff(0), and counts it in bCntS(idx). With chkRefnCreat unchecked it works
        ' in reverse: lines equal to that text are removed and nothing is added.
        Dim i As Integer = 0
        ' The id is trimmed of @ characters at both ends, so an id of @I12@ yields sRefnCreat
        ' followed by " I12".
        Dim sRefn As String = sRefnCreat & " " &
                              GetIdNo0(aBuff(0).ToString).Trim(New Char() {"@"c})

        If GedcomConverterForm.chkRefnCreat.Checked Then
            ' With chkRefnDelAll, every line starting with sRefnCreat is removed first, whatever
            ' id follows. Without it, existing lines stay, so a record that already holds the same
            ' line receives a second copy.
            If GedcomConverterForm.chkRefnDelAll.Checked Then
                ' i only advances when nothing was removed, because RemoveAt shifts the next line
                ' into position i.
                While i < aBuff.Count
                    If aBuff(i).ToString.StartsWith(sRefnCreat) Then
                        aBuff.RemoveAt(i)
                        GedcomConverterForm.bCntS(50) += 1
                    Else
                        i += 1
                    End If
                End While
            End If
        Else
            While i < aBuff.Count
                ' Only lines that, after trimming, exactly equal the text this method would create
                ' are removed, so lines with another id or extra text remain. The removals are
                ' counted in bCntS(50) as in the create branch.
                If aBuff(i).ToString.Trim = sRefn Then
                    aBuff.RemoveAt(i)
                    GedcomConverterForm.bCntS(50) += 1
                Else
                    i += 1
                End If
            End While
            Exit Sub
        End If

        ' the line is added to the end of the record
        aBuff.Add(sRefn)
        GedcomConverterForm.bCntS(idx) += 1
    End Sub

#End Region

#Region "delete"
    ' delete () if only 1 '(' exists and if string ends with ')'
    ' or string starts with '(' and ends with ')
    Private Sub DeleteDate1Parenth()
        ' Only DATE tags at position 2 are examined, and only when the trimmed line ends with ")".
        ' The content goes through Rem1Parenthesis and the line is rebuilt as tag, one space and
        ' the result.
        For i As Integer = 0 To aBuff.Count - 1
            If aBuff(i).ToString.IndexOf("DATE") = 2 Then
                Dim sBuff As String = aBuff(i).ToString.Trim
                If sBuff.EndsWith(")") Then
                    ' ends with ')'
                    Dim left, rig As String
                    left = ""  ' Tag
                    rig = ""  ' Inhalt
                    SplitTagMerkmal(left, rig, sBuff, True)
                    aBuff(i) = left & " " & Rem1Parenthesis(rig)
                    ' The rebuilt line is compared with the trimmed original, so trailing spaces
                    ' that the rewrite drops do not by themselves count as a change in bCntS(28).
                    If aBuff(i) <> sBuff Then
                        GedcomConverterForm.bCntS(28) += 1
                    End If

                End If
            End If
        Next
    End Sub


    ' *************************************************************************
    ' *  delete empty conx lines
    ' *************************************************************************
    Private Sub DeleteEmptyConx()
        ' Expects a non-empty buffer whose lines all have at least two characters. aBuff(0) is
        ' read before the count is tested, and Substring(2) skips the level and the space.
        CurrentIndex = 0
        Do
            ' With a one-digit level, "2 CONC" trims to 6 characters and any text makes it 8 or
            ' more, so a length under 8 marks a CONC or CONT line without text. For example, "2
            ' CONT a" has length 8 and is kept.
            If aBuff(CurrentIndex).ToString.Substring(2).StartsWith("CON") AndAlso aBuff(CurrentIndex).ToString.TrimEnd.Length < 8 Then
                Dim boVergl As Boolean = aBuff(CurrentIndex).ToString.Substring(2).StartsWith("CONC")
                ' An empty CONC is always removed. An empty CONT is kept only when the next line
                ' is a CONC with text. So "2 CONT" before "2 CONC abc" stays, but "2 CONT" before
                ' "2 NOTE x", or as the last line, is removed.
                If boVergl = False AndAlso aBuff(CurrentIndex).ToString.Substring(2).StartsWith("CONT") Then
                    boVergl = Not (CurrentIndex + 1 < aBuff.Count AndAlso
                        aBuff(CurrentIndex + 1).ToString.Substring(2).StartsWith("CONC") AndAlso
                        aBuff(CurrentIndex + 1).ToString.TrimEnd.Length >= 8)
                End If
                If boVergl Then
                    GedcomConverterForm.bCntS(11) += 1
                    aBuff.RemoveAt(CurrentIndex)
                    ' Stepping back cancels the increment below, so the line that moved into this
                    ' position is tested next, including at position 0.
                    CurrentIndex -= 1
                End If
            End If
            CurrentIndex += 1
        Loop Until CurrentIndex >= aBuff.Count
        ' After the loop, the last line gets one more test through CheckContConc. It is removed
        ' and counted in bCntS(11) when that test passes and the line has no text.
        CurrentIndex = aBuff.Count - 1
        If (CheckContConc(aBuff(CurrentIndex).ToString.Substring(2), "CON") = True AndAlso
            aBuff(CurrentIndex).ToString.TrimEnd.Length < 8) Then

            GedcomConverterForm.bCntS(11) += 1
            aBuff.RemoveAt(CurrentIndex)
        End If
    End Sub

    Private Sub DeleteEmptyDate()
        ' 1 DATE 21 MAR 2002
        ' 2 PHON xxx
        ' 1 ASSO @I19558566777F2@
        '

        CurrentIndex = 0
        Do
            ' The test uses the whole trimmed line, not the tag position, so any line containing
            ' DATE qualifies when its ending matches.
            If aBuff(CurrentIndex).ToString.IndexOf("DATE") > -1 Then
                Dim sRest As String = aBuff(CurrentIndex).ToString.Trim
                If sRest.EndsWith("DATE") OrElse sRest.EndsWith("DATE ?") Then
                    ' empty date
                    Dim cLvlNum As Char = aBuff(CurrentIndex).Chars(0)
                    aBuff.RemoveAt(CurrentIndex)
                    GedcomConverterForm.bCntS(24) += 1
                    If aBuff.Count > CurrentIndex Then
                        While CurrentIndex < aBuff.Count AndAlso cLvlNum < aBuff(CurrentIndex).Chars(0)
                            ' remove all following line with higher index
                            aBuff.RemoveAt(CurrentIndex)
                            GedcomConverterForm.bCntS(24) += 1
                            If aBuff.Count <= CurrentIndex Then Exit While
                        End While
                    End If
                    ' When the removed line was first in the buffer, the method returns at once,
                    ' leaving the remaining lines unscanned and CurrentIndex at 0.
                    If CurrentIndex = 0 Then Exit Sub
                    ' Stepping back lets the loop test the line that moved into this position.
                    CurrentIndex -= 1
                End If
            End If
            CurrentIndex += 1
        Loop Until CurrentIndex >= aBuff.Count
        CurrentIndex = aBuff.Count - 1
    End Sub


    ' *************************************************************************
    ' *  delete empty Buildup 1 EVEN xx                                       *
    ' *************************************************************************
    Private Sub DeleteEmptyEvFa()
        Dim sInhalt As String
        Dim [sByte] As String

        ' Index 0 holds the record header, so scanning starts at 1 and needs at least two lines.
        If aBuff.Count > 1 Then
            CurrentIndex = 1
            Do

                [sByte] = aBuff(CurrentIndex).ToString
                If [sByte].StartsWith("1 EVEN") OrElse [sByte].StartsWith("1 FACT") Then
                    sInhalt = GetMerkmal([sByte].Trim)
                    ' An EVEN or FACT line without content is removed only if the next line's
                    ' level is below 2, that is, it has no sub-lines. For the last line, Min picks
                    ' the line itself, whose level 1 passes, so a trailing empty "1 EVEN" is
                    ' removed. "1 FACT" before "2 TYPE x" stays; "1 FACT" before "1 BIRT" goes,
                    ' counted in bCntS(70).
                    If sInhalt = "" AndAlso aBuff(
                        System.Math.Min(CurrentIndex + 1, aBuff.Count - 1)).ToString(0) < "2" Then
                        GedcomConverterForm.bCntS(70) += 1
                        aBuff.RemoveAt(CurrentIndex)
                        CurrentIndex -= 1
                    End If

                End If

                CurrentIndex += 1
            Loop Until CurrentIndex >= aBuff.Count
            CurrentIndex = aBuff.Count - 1
        End If
    End Sub

    Private Sub DeleteEmptyEvent()
        Dim sLeft As String = ""
        Dim sRig As String = ""
        If aBuff.Count > 1 Then
            CurrentIndex = 1
            Do
                ' Every level-1 line after the header is a candidate, not only event tags.
                If aBuff(CurrentIndex).ToString.StartsWith("1") Then
                    SplitTagMerkmal(sLeft, sRig, aBuff(CurrentIndex), True)
                    ' Removal needs three things: no content after the tag, a sLeft from
                    ' SplitTagMerkmal that is not listed in sEvenFact, and no sub-line (next
                    ' line's level below 2, with the last line compared against itself). Each
                    ' removal is counted in bCntS(59).
                    If sRig.Length = 0 AndAlso
                       Array.IndexOf(sEvenFact, sLeft) < 0 AndAlso
                       aBuff(System.Math.Min(
                       CurrentIndex + 1, aBuff.Count - 1)).ToString(0) < "2" Then
                        GedcomConverterForm.bCntS(59) += 1
                        aBuff.RemoveAt(CurrentIndex)
                        CurrentIndex -= 1
                    End If
                End If
                CurrentIndex += 1
            Loop Until CurrentIndex >= aBuff.Count
            CurrentIndex = aBuff.Count - 1
        End If
    End Sub

    ' *************************************************************************
    ' *  delete empty Buildup 1 EVEN or 1 FACT, contains TYPE but no other lines
    ' *************************************************************************
    Private Sub DeleteEmptyEvFaBlock()
        ' Removes a level-1 block whose trimmed head line equals an entry of sEvenFact and whose
        ' only sub-line starts with "2 TYPE". Each block is counted once in bCntS(63). For
        ' example, "1 EVEN", "2 TYPE Hobby", "1 NOTE" loses its first two lines; with an added "2
        ' DATE" the block has two sub-lines and stays.
        Dim iBak As Integer
        Dim cLvlNum As Char = "1"c
        CurrentIndex = 0
        Do
            Dim boType As Boolean = False
            If Array.IndexOf(sEvenFact,
                             aBuff(CurrentIndex).ToString.TrimEnd) >= 0 Then
                ' line to check is Buildup ?
                ' bakup the index of Buildup
                iBak = CurrentIndex
                CurrentIndex += 1
                If aBuff.Count > CurrentIndex Then
                    ' The scan stops on the first line whose level character is not above "1".
                    ' Ending at iBak + 2 therefore means exactly one sub-line.
                    While CurrentIndex < aBuff.Count AndAlso cLvlNum < aBuff(CurrentIndex).Chars(0)
                        If aBuff(CurrentIndex).ToString.StartsWith("2 TYPE") Then
                            boType = True
                        End If
                        CurrentIndex += 1
                    End While
                    If boType AndAlso CurrentIndex = iBak + 2 Then
                        ' empty event found
                        CurrentIndex = iBak
                        aBuff.RemoveAt(CurrentIndex)
                        GedcomConverterForm.bCntS(63) += 1
                        If aBuff.Count > CurrentIndex Then
                            While CurrentIndex < aBuff.Count AndAlso cLvlNum < aBuff(CurrentIndex).Chars(0)
                                ' remove following lines
                                aBuff.RemoveAt(CurrentIndex)
                                If aBuff.Count <= CurrentIndex Then Exit While
                            End While
                        End If
                        ' As in DeleteEmptyDate, a block at position 0 ends the method. Otherwise
                        ' stepping back lets the line now at iBak be tested.
                        If CurrentIndex = 0 Then Exit Sub
                        CurrentIndex -= 1
                    Else
                        ' Stepping back offsets the increment, so scanning resumes on the first
                        ' line after the block instead of skipping it.
                        CurrentIndex -= 1
                    End If
                End If
            End If
            CurrentIndex += 1
        Loop Until CurrentIndex >= aBuff.Count
        ' Unlike the other scanning steps in this file, this one brings iBuff in line with the
        ' buffer.
        iBuff = aBuff.Count
    End Sub

    Private Sub DeleteEmptyIndi()
        ' A record of exactly the header plus one NAME line whose value is just two slashes,
        ' spaces ignored (such as "1 NAME //" or "1 NAME / /"), is cleared and counted in
        ' bCntS(82). Resetting iBuff to 0 makes ConvertBuffer skip the record if it is reached
        ' afterwards.
        If aBuff.Count = 2 AndAlso
                aBuff(1).ToString.Replace(" ", "") = "1NAME//" Then
            aBuff.Clear()
            iBuff = aBuff.Count
            GedcomConverterForm.bCntS(82) += 1
        End If
    End Sub
#End Region

End Class
