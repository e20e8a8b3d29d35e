Partial Public Class Convert

    Private Shared ReadOnly sEvenTags() As String = {"1 ADOP", "1 ANUL", "1 BAPM", "1 BARM", "1 BASM", "1 BIRT", "1 BLES", "1 BURI",
        "1 CENS", "1 CHR", "1 CHRA", "1 CONF", "1 CREM", "1 DEAT", "1 DIV", "1 DIVF", "1 EMIG", "1 ENGA", "1 FCOM", "1 GRAD",
        "1 IMMI", "1 MARB", "1 MARC", "1 MARL", "1 MARR", "1 MARS", "1 NATU", "1 ORDN", "1 PROB", "1 RETI", "1 WILL"}

#Region "InitReadGed"
    ''' <summary>
    ''' Resets the counters of a run and builds the rule tables from the lists of the form. Returns
    ''' the text placed in front of the summary.
    ''' </summary>
    Private Function InitReadGed() As String
        Dim F As GedcomConverterForm = My.Forms.GedcomConverterForm
        Dim i, j As Integer

        ' ReDim bCntT(20) makes 21 zeroed counters, indexes 0 to 20, which the steps below
        ' increment by table. ReDim iName(5) likewise zeroes the name counters, of which
        ' ModifyName raises iName(0).
        ReDim bCntT(20) : bCntA(0) = 0 : bCntA(1) = 0 : bCntSo(0) = 0 : ReDim iName(5)
        iLogG = 0 : iCntGed = 0 : iCntGedN = 0 : iDate = 0 : iPlac = 0 : iNote = 0 : iDateTxt = 0
        iCntMRrep = 0 : iNoSl = 0 : _moveTextCount = 0 : bCntMGT = 0 : boAbort = False : Xchange.bCntXT = 0
        aDateModList.Clear() : aDateDelList.Clear() : aDatePreList.Clear()

        ' every pass runs; each step inside checks its own option
        RunDeletePass = True : RunFormatPass = True : RunTagBlockPass = True : RunModifyPass = True
        RunStructurePass = True : RunMovePass = True : RunConversionPass = True : RunReferencePass = True

        ' Each call pairs a rule table with the form's list and count at the same index 0 to 20.
        ' That count in GedcomConverterForm.bCntO later bounds the loop over the table, for
        ' example bCntO(8) for sConvMt in DeleteMultiTag.
        ModConvData(sConvD, GedcomConverterForm.sConvDO, GedcomConverterForm.bCntO(0), 0)
        ModConvData(sConvQ, GedcomConverterForm.sConvQO, GedcomConverterForm.bCntO(1), 1)
        ModConvData(sConvP, GedcomConverterForm.sConvPO, GedcomConverterForm.bCntO(2), 2)
        ModConvData(sConvL, GedcomConverterForm.sConvLO, GedcomConverterForm.bCntO(3), 3)
        ModConvData(sConvE, GedcomConverterForm.sConvEO, GedcomConverterForm.bCntO(4), 4)
        ModConvData(sConvT, GedcomConverterForm.sConvTO, GedcomConverterForm.bCntO(5), 5)
        ModConvData(sConvB, GedcomConverterForm.sConvBO, GedcomConverterForm.bCntO(6), 6)
        ModConvData(sConvN, GedcomConverterForm.sConvNO, GedcomConverterForm.bCntO(7), 7)
        ModConvData(sConvMt, GedcomConverterForm.sConvMtO, GedcomConverterForm.bCntO(8), 8)
        ModConvData(sConvTb, GedcomConverterForm.sConvTbO, GedcomConverterForm.bCntO(9), 9)
        ModConvData(sConvO, GedcomConverterForm.sConvOO, GedcomConverterForm.bCntO(10), 10)
        ModConvData(sConvSt, GedcomConverterForm.sConvStO, GedcomConverterForm.bCntO(11), 11)
        ModConvData(sConvZe, GedcomConverterForm.sConvZeO, GedcomConverterForm.bCntO(12), 12)
        ModConvData(sConvBe, GedcomConverterForm.sConvBeO, GedcomConverterForm.bCntO(13), 13)
        ModConvData(sConvLe, GedcomConverterForm.sConvLeO, GedcomConverterForm.bCntO(14), 14)
        ModConvData(sConvEt, GedcomConverterForm.sConvEtO, GedcomConverterForm.bCntO(15), 15)
        ModConvData(sConvBt, GedcomConverterForm.sConvBtO, GedcomConverterForm.bCntO(16), 16)
        ModConvData(sConvTg, GedcomConverterForm.sConvTgO, GedcomConverterForm.bCntO(17), 17)
        ModConvData(sConvTm, GedcomConverterForm.sConvTmO, GedcomConverterForm.bCntO(18), 18)
        ModConvData(sConvTv, GedcomConverterForm.sConvTvO, GedcomConverterForm.bCntO(19), 19)
        ModConvData(sConvSl, GedcomConverterForm.sConvSlO, GedcomConverterForm.bCntO(20), 20)

        ' move text: lines of a rule are separated by "#", a new text starting with "+" goes below its root
        Dim n As Integer = GedcomConverterForm.bCntMO
        ' A rule's old side holds up to five lines joined by "#". Levels beyond the fifth are
        ' dropped by Math.Min, because the arrays below have room for positions 0 to 4 only.
        If n > 0 Then
            ModConvData(sConvM, GedcomConverterForm.sConvMO, n, 50)
            ReDim sTagMO(1, 4, n - 1), sAttMO(4, n - 1), sConvMN(4, n - 1), MoveTagLevels(1, n - 1), iCntMT(n - 1)
            ReDim boTagMO(n - 1), boAddMN(n - 1), _moveTextLevelOneFlag(n - 1), _moveTextYesCheck(n - 1)
            For i = 0 To n - 1
                Dim sOld() As String = sConvM(0, i).Split("#"c)
                ' A "+" in front of the new side is kept as a flag and stripped before splitting.
                ' For example "+2 NOTE#3 CONT" gives boAddMN True and the levels "2 NOTE" and "3
                ' CONT".
                boAddMN(i) = sConvM(1, i).StartsWith("+")
                Dim sNew() As String = sConvM(1, i).TrimStart("+"c).Split("#"c)
                MoveTagLevels(0, i) = Math.Min(5, sOld.Length)
                MoveTagLevels(1, i) = Math.Min(5, sNew.Length)
                For j = 0 To MoveTagLevels(0, i) - 1
                    Dim sL As String = "", sR As String = "", sA As String = ""
                    ' SplitMoveText divides each old line at "%" into the three parts stored per
                    ' level. sAttMO keeps the part used by the flags computed below.
                    SplitMoveText(sL, sR, sA, sOld(j), "%"c)
                    sTagMO(0, j, i) = sL : sTagMO(1, j, i) = sR : sAttMO(j, i) = sA
                Next
                For j = 0 To MoveTagLevels(1, i) - 1
                    sConvMN(j, i) = sNew(j)
                Next
                ' The three flags are derived from the first old line only: its attribute part is
                ' empty, the rule has a single old line, or its attribute part is exactly "%1".
                boTagMO(i) = sAttMO(0, i) = ""
                _moveTextLevelOneFlag(i) = MoveTagLevels(0, i) = 1
                _moveTextYesCheck(i) = sAttMO(0, i) = "%1"
            Next
        End If

        ' move tag: "record#tag1#tag2#tag3#tag4" -> "text#tag1#..#tag4", a new tag starting with "+" is always created
        n = GedcomConverterForm._moveTagCount
        If n > 0 Then
            ModConvData(sConvMG, GedcomConverterForm.sConvMGO, n, 51)
            ReDim sMGrec(n - 1), sMGtagO(3, n - 1), sMGtagN(3, n - 1), boMGtagN(3, n - 1), sMGtxtN(n - 1), iMGlvl(1, n - 1), iCntMGT(n - 1)
            For i = 0 To n - 1
                ' Appending "####" guarantees at least five fields, so sO(1) to sO(4) and sN(1) to
                ' sN(4) exist even when a rule gives fewer levels.
                Dim sO() As String = (sConvMG(0, i) & "####").Split("#"c)
                Dim sN() As String = (sConvMG(1, i) & "####").Split("#"c)
                ' The record pattern is used with Like. An empty record field gives "0 *", which
                ' fits every record line; "INDI" gives "0 @*@ INDI*".
                sMGrec(i) = IIf(sO(0).Trim = "", "0 *", "0 @*@ " & sO(0).Trim & "*")
                sMGtxtN(i) = sN(0)
                For j = 1 To 4
                    ' Each non-empty level becomes "level tag ". For example "INDI#BIRT#DATE"
                    ' stores "1 BIRT " and "2 DATE " and sets iMGlvl(0, i) to 2, the deepest level
                    ' given. Fresh ReDim values leave unused levels at 0.
                    sMGtagO(j - 1, i) = IIf(sO(j).Trim = "", "", j & " " & sO(j).Trim & " ")
                    If sO(j).Trim <> "" Then iMGlvl(0, i) = j
                    boMGtagN(j - 1, i) = sN(j).StartsWith("+")
                    Dim sT As String = sN(j).TrimStart("+"c).Trim
                    sMGtagN(j - 1, i) = IIf(sT = "", "", j & " " & sT & " ")
                    If sT <> "" Then iMGlvl(1, i) = j
                Next
            Next
        End If

        ' names, places, tags
        NameSeparators(0) = F.txtEliNameTextA.Text
        NameSeparators(1) = F.txtEliNameTextE.Text
        ' Blanks are removed before splitting, so "1 BIRT; 1 DEAT" yields "1BIRT" and "1DEAT".
        GedcomConverterForm.sTagSrch = F.txtModTextVon.Text.Replace(" ", "").Split(";"c)
        ' Both form fields receive the same array instance, so a change made through one is seen
        ' through the other.
        GedcomConverterForm.sTagNoAtt = sEvenTags
        GedcomConverterForm.sTag2TagY = sEvenTags
        ' Only the first six characters of the combo text count, so "1 REFN x" gives "1 REFN". A
        ' shorter text falls back to "1 REFN".
        sRefnCreat = If(F.cmbRefnCreat.Text.Length >= 6, F.cmbRefnCreat.Text.Substring(0, 6), "1 REFN")
        ' The flag is True exactly when at least one of the two steps that ModifyPlace guards with
        ' the same form options would act.
        boGpPlac = (F.chkPlac.Checked AndAlso GedcomConverterForm.bCntO(2) > 0) OrElse (F.chkEliTxtKlam.Checked AndAlso F.txtEliTxtKlam.Text.Length > 0)

        ' dates
        boGermDate = F.chkGermDate.Checked
        boDateErrOut = False    ' CheckDate lists each date error once, in its final form
        boOutErrList = Not F.chkNoErrList.Checked
        GetDateTexte(F.chkGermText.Checked, DateValues, MonthNames, bDatV, bMon, DateValueAlign, DateValueTypes)
        sDatCap = MonthNames
        ' Appending a default before taking character 0 gives the first typed character, or "/",
        ' "_" or "." when the box is empty. This avoids indexing into an empty string.
        cSepa = (F.txtDateSepa.Text & "/")(0)
        cFill = (F.txtDateFill.Text & "_")(0)
        cDeliFrm = (F.cmbFormDelim.Text & ".")(0)
        ' SelectedIndex is -1 when nothing is chosen; Math.Max turns that into the first format.
        bDatFrm = Math.Max(0, F.cmbDateForm.SelectedIndex)
        GetMonthText("E"c, sMon551)
        GetMonthText("D"c, sMonD551)
        sVor551 = GetDateVorsatzGerm()
        ' Mirrors the three option checks inside ModifyDate, so boDate is False when none of its
        ' steps could change a date.
        boDate = (F.chkDateText.Checked AndAlso GedcomConverterForm.bCntO(0) > 0) OrElse
                 (F.chkDateQuay.Checked AndAlso GedcomConverterForm.bCntO(1) > 0) OrElse F.chkDateStruk.Checked

        ' With no settings file loaded the prefix is empty; otherwise message 7 is filled with the
        ' file name by InsDat.
        Return If(String.IsNullOrEmpty(GedcomConverterForm.sGcsdFileLoaded), "", InsDat(GedcomConverterForm.Messages(7), GedcomConverterForm.sGcsdFileLoaded, "", "", ""))
    End Function
#End Region

#Region "helpers"
    ''' <summary>
    ''' Removes line i with all following lines of a deeper level; returns the number removed.
    ''' </summary>
    Private Function RemoveBlockAt(ByVal i As Integer) As Integer
        ' Levels are compared as single characters, so "1" < "2" works for levels 0 to 9. The
        ' first line is always removed, so i must be a valid index. Example: "1 BIRT", "2 DATE x",
        ' "2 PLAC y", "1 DEAT" removed at BIRT deletes three lines and returns 3.
        Dim cLvl As Char = aBuff(i).ToString.Chars(0)
        Dim n As Integer = 0
        Do
            aBuff.RemoveAt(i)
            n += 1
        Loop While i < aBuff.Count AndAlso cLvl < aBuff(i).ToString.Chars(0)
        Return n
    End Function

    ''' <summary>
    ''' Index after the block that starts at line i.
    ''' </summary>
    Private Function BlockEnd(ByVal i As Integer) As Integer
        ' Returns aBuff.Count when the block runs to the end of the record. For the record line at
        ' index 0 every deeper line belongs to the block, so the whole record is covered.
        Dim cLvl As Char = aBuff(i).ToString.Chars(0)
        i += 1
        While i < aBuff.Count AndAlso cLvl < aBuff(i).ToString.Chars(0)
            i += 1
        End While
        Return i
    End Function

    Private Function IsTagLine(ByVal sLine As String, ByVal sLvlTag As String) As Boolean
        ' Requiring either an exact match or a following blank keeps "1 EVEN" from matching a line
        ' such as "1 EVENT".
        Return sLine = sLvlTag OrElse sLine.StartsWith(sLvlTag & " ")
    End Function

    ''' <summary>
    ''' Applies the replacement pairs of a table to the value of line i; True when it changed.
    ''' </summary>
    Private Function ReplaceInValue(ByVal i As Integer, ByVal arr(,) As String, ByVal iAnz As Integer) As Boolean
        Dim sTag As String = "", sVal As String = ""
        SplitTagMerkmal(sTag, sVal, aBuff(i).ToString, False)
        ' Lines without a value and pointer values starting with "@" are left alone, so
        ' cross-references are never rewritten.
        If sVal.Length = 0 OrElse sVal.StartsWith("@") Then Return False
        Dim sNeu As String = sVal
        For j As Integer = 0 To iAnz - 1
            ' Pairs are applied in table order, so a later pair sees the result of the earlier
            ' ones. Empty search texts are skipped because String.Replace rejects an empty old
            ' value.
            If arr(0, j).Length > 0 Then sNeu = sNeu.Replace(arr(0, j), arr(1, j))
        Next
        If sNeu = sVal Then Return False
        aBuff(i) = sTag & " " & sNeu
        Return True
    End Function
#End Region

#Region "delete records and blocks"
    ''' <summary>
    ''' OBJE structures, and OBJE records, without a FILE line with a value are removed.
    ''' </summary>
    Private Sub DeleteObjeFile()
        Dim i As Integer = 0
        Do While i < aBuff.Count
            Dim s As String = aBuff(i).ToString
            ' At index 0 only an OBJE record line counts. Below it, any OBJE line not ending in
            ' "@" counts, which leaves pointer lines such as "1 OBJE @M1@" alone; the length test
            ' keeps GetTag away from very short lines.
            If (i = 0 AndAlso s Like "0 @*@ OBJE*") OrElse (i > 0 AndAlso s.Length > 2 AndAlso GetTag(s) = "OBJE" AndAlso Not s.TrimEnd.EndsWith("@")) Then
                Dim boFile As Boolean = False
                ' The whole block is searched, so a FILE line at any deeper level with non-blank
                ' text keeps the structure.
                For j As Integer = i + 1 To BlockEnd(i) - 1
                    If GetTag(aBuff(j).ToString) = "FILE" AndAlso GetMerkmal(aBuff(j).ToString).Trim.Length > 0 Then boFile = True
                Next
                If Not boFile Then
                    GedcomConverterForm.bCntS(13) += 1
                    ' For the record line the whole record goes, so the buffer is emptied and
                    ' scanning stops.
                    If i = 0 Then
                        aBuff.Clear()
                        Exit Do
                    End If
                    RemoveBlockAt(i)
                    ' The index is not advanced after a removal, since the next line has moved
                    ' into position i.
                    Continue Do
                End If
            End If
            i += 1
        Loop
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' EVEN/FACT blocks whose TYPE line carries no text are removed.
    ''' </summary>
    Private Sub DeleteEmptyTypeBlock()
        ' Scanning starts at 1 so the record line is never taken for a block. Only a level-2 TYPE
        ' line that is empty after TrimEnd marks the block for removal.
        Dim i As Integer = 1
        Do While i < aBuff.Count
            If IsTagLine(aBuff(i).ToString.TrimEnd, "1 EVEN") OrElse IsTagLine(aBuff(i).ToString.TrimEnd, "1 FACT") Then
                Dim boEmpty As Boolean = False
                For j As Integer = i + 1 To BlockEnd(i) - 1
                    If aBuff(j).ToString.TrimEnd = "2 TYPE" Then boEmpty = True
                Next
                If boEmpty Then
                    RemoveBlockAt(i)
                    GedcomConverterForm.bCntS(37) += 1
                    Continue Do
                End If
            End If
            i += 1
        Loop
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' Every level-1 MARR block of the record is removed with its sub-lines, one count per block.
    ''' After each removal the same index is checked again.
    ''' </summary>
    Private Sub DeleteIndiMarrBlock()
        Dim i As Integer = 1
        Do While i < aBuff.Count
            If IsTagLine(aBuff(i).ToString.TrimEnd, "1 MARR") Then
                RemoveBlockAt(i)
                GedcomConverterForm.bCntS(62) += 1
            Else
                i += 1
            End If
        Loop
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' A person without FAMC and FAMS is dropped as a whole.
    ''' </summary>
    Private Sub DeleteIndiFamX()
        ' One level-1 FAMC or FAMS line anywhere in the record keeps the person; otherwise the
        ' buffer is emptied and iBuff set to 0. A record with only its record line is also
        ' dropped.
        For i As Integer = 1 To aBuff.Count - 1
            If aBuff(i).ToString.StartsWith("1 FAMC") OrElse aBuff(i).ToString.StartsWith("1 FAMS") Then Exit Sub
        Next
        aBuff.Clear()
        iBuff = 0
        GedcomConverterForm.bCntS(61) += 1
    End Sub

    ''' <summary>
    ''' Of several blocks with a tag of the list only the first is kept.
    ''' </summary>
    Private Sub DeleteMultiTag()
        ' Each tag of the list is handled on its own pass with boFirst reset, so the first block
        ' of every listed tag survives and later ones are removed with their sub-lines.
        For j As Integer = 0 To GedcomConverterForm.bCntO(8) - 1
            Dim boFirst As Boolean = True
            Dim i As Integer = 1
            Do While i < aBuff.Count
                If IsTagLine(aBuff(i).ToString.TrimEnd, sConvMt(j)) Then
                    If boFirst Then
                        boFirst = False
                    Else
                        RemoveBlockAt(i)
                        bCntT(15) += 1
                        Continue Do
                    End If
                End If
                i += 1
            Loop
        Next
        iBuff = aBuff.Count
    End Sub

    Private Sub DeleteLineBlockStart()
        ' Scanning starts at 0, so a prefix that matches the record line removes the whole record
        ' through RemoveBlockAt.
        Dim i As Integer = 0
        Do While i < aBuff.Count
            Dim boDel As Boolean = False
            For j As Integer = 0 To GedcomConverterForm.bCntO(6) - 1
                If sConvB(j).Length > 0 AndAlso aBuff(i).ToString.StartsWith(sConvB(j)) Then boDel = True
            Next
            If boDel Then
                ' Here the counter grows by the number of lines removed, not by one per block.
                bCntT(4) += RemoveBlockAt(i)
            Else
                i += 1
            End If
        Loop
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' Same as DeleteLineBlockStart, but the list entries of group 13 are matched against line
    ''' ends.
    ''' </summary>
    Private Sub DeleteLineBlockEnd()
        Dim i As Integer = 0
        Do While i < aBuff.Count
            Dim boDel As Boolean = False
            For j As Integer = 0 To GedcomConverterForm.bCntO(13) - 1
                If sConvBe(j).Length > 0 AndAlso aBuff(i).ToString.EndsWith(sConvBe(j)) Then boDel = True
            Next
            If boDel Then
                bCntT(9) += RemoveBlockAt(i)
            Else
                i += 1
            End If
        Loop
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' A block starting with column 0 is removed when one of its lines matches the pattern of
    ''' column 1; a pattern written with a leading "-" removes the block when no line matches.
    ''' </summary>
    Private Sub DeleteLineBlockText()
        ' The Like pattern of column 1 is tested against the sub-lines only, not the starting
        ' line. Scanning begins at 1, so the record line is never a starting line.
        For j As Integer = 0 To GedcomConverterForm.bCntO(16) - 1
            Dim i As Integer = 1
            Do While i < aBuff.Count
                If sConvBt(0, j).Length > 0 AndAlso aBuff(i).ToString.StartsWith(sConvBt(0, j)) Then
                    Dim boFnd As Boolean = False
                    For k As Integer = i + 1 To BlockEnd(i) - 1
                        If aBuff(k).ToString Like sConvBt(1, j) Then boFnd = True
                    Next
                    ' With boConvBt(j) True a block is removed when a sub-line matches. With False
                    ' it is removed when none matches.
                    If boFnd = boConvBt(j) Then
                        bCntT(12) += RemoveBlockAt(i)
                        Continue Do
                    End If
                End If
                i += 1
            Loop
        Next
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' EVEN/FACT blocks whose TYPE text matches an entry of the list are removed.
    ''' </summary>
    Private Sub DeleteEvenTypeBlock()
        ' Only TYPE lines with text are checked here ("2 TYPE " with a blank); empty TYPE lines
        ' are the business of DeleteEmptyTypeBlock. Any Like match against a group-15 pattern
        ' marks the block.
        Dim i As Integer = 1
        Do While i < aBuff.Count
            If IsTagLine(aBuff(i).ToString.TrimEnd, "1 EVEN") OrElse IsTagLine(aBuff(i).ToString.TrimEnd, "1 FACT") Then
                Dim boDel As Boolean = False
                For k As Integer = i + 1 To BlockEnd(i) - 1
                    If aBuff(k).ToString.StartsWith("2 TYPE ") Then
                        Dim sTyp As String = GetMerkmal(aBuff(k).ToString).Trim
                        For j As Integer = 0 To GedcomConverterForm.bCntO(15) - 1
                            If sTyp Like sConvEt(j) Then boDel = True
                        Next
                    End If
                Next
                If boDel Then
                    RemoveBlockAt(i)
                    bCntT(13) += 1
                    Continue Do
                End If
            End If
            i += 1
        Loop
        iBuff = aBuff.Count
    End Sub
#End Region

#Region "delete lines"
    ''' <summary>
    ''' Only the matching line is removed; its sub-lines stay in place. The record line at index 0
    ''' is never tested.
    ''' </summary>
    Private Sub DeleteLineStart()
        Dim i As Integer = 1
        Do While i < aBuff.Count
            Dim boDel As Boolean = False
            For j As Integer = 0 To GedcomConverterForm.bCntO(4) - 1
                If sConvE(j).Length > 0 AndAlso aBuff(i).ToString.StartsWith(sConvE(j)) Then boDel = True
            Next
            If boDel Then
                aBuff.RemoveAt(i)
                bCntT(16) += 1
            Else
                i += 1
            End If
        Loop
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' Same as DeleteLineStart, with the group-12 list matched against line ends.
    ''' </summary>
    Private Sub DeleteLineEnd()
        Dim i As Integer = 1
        Do While i < aBuff.Count
            Dim boDel As Boolean = False
            For j As Integer = 0 To GedcomConverterForm.bCntO(12) - 1
                If sConvZe(j).Length > 0 AndAlso aBuff(i).ToString.EndsWith(sConvZe(j)) Then boDel = True
            Next
            If boDel Then
                aBuff.RemoveAt(i)
                bCntT(18) += 1
            Else
                i += 1
            End If
        Loop
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' A repeated "1 FAMS @F..@" line of a person is removed with its sub-lines.
    ''' </summary>
    Private Sub DeleteMulFamsLine()
        ' The list lives for one call, so duplicates are found within the current record only.
        Dim aFams As New ArrayList
        Dim i As Integer = 1
        Do While i < aBuff.Count
            ' Lines are trimmed before comparing, so two FAMS lines differing only in outer blanks
            ' count as equal.
            Dim s As String = aBuff(i).ToString.Trim
            If s.StartsWith("1 FAMS ") Then
                If aFams.Contains(s) Then
                    RemoveBlockAt(i)
                    GedcomConverterForm.bCntS(18) += 1
                    Continue Do
                End If
                aFams.Add(s)
            End If
            i += 1
        Loop
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' Every line is checked, including the record line; each trimmed line counts once.
    ''' </summary>
    Private Sub DeleteLineEndSpace()
        For i As Integer = 0 To aBuff.Count - 1
            If aBuff(i).ToString.EndsWith(" ") Then
                aBuff(i) = aBuff(i).ToString.TrimEnd
                GedcomConverterForm.bCntS(9) += 1
            End If
        Next
    End Sub

    Private Sub DeleteMultSpace()
        Dim n As Integer
        For i As Integer = 0 To aBuff.Count - 1
            n = If(aBuff(i).ToString Like "# CONC  *", 7, 0)      'a CONC value's leading blank belongs to its text
            ' For "1 CONC  text" the search starts at index 7, the second blank. The double blank
            ' at 6 and 7 is therefore not found, and the value keeps its leading blank; only
            ' further runs of blanks are squeezed.
            If aBuff(i).ToString.IndexOf("  ", n) > -1 Then
                aBuff(i) = aBuff(i).ToString.Substring(0, n) & RemMultBlank(aBuff(i).ToString.Substring(n))
                GedcomConverterForm.bCntS(72) += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' A line equal to the line before it is removed; CONT/CONC lines stay.
    ''' </summary>
    Private Sub DeleteMultLine()
        Dim i As Integer = 2
        Do While i < aBuff.Count
            ' Substring(2) drops the level digit and blank before CheckContConc looks at the tag.
            ' Repeated CONT/CONC lines are kept as text content.
            If aBuff(i).ToString = aBuff(i - 1).ToString AndAlso Not CheckContConc(aBuff(i).ToString.Substring(2), "CON") Then
                aBuff.RemoveAt(i)
                GedcomConverterForm.bCntS(53) += 1
            Else
                i += 1
            End If
        Loop
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' A level-1 block equal to an earlier level-1 block of the record is removed.
    ''' </summary>
    Private Sub DeleteMultLineBlock()
        ' Blocks seen so far are collected for the current record only. Each is keyed by the exact
        ' text of all its lines in order.
        Dim aBlk As New ArrayList
        Dim i As Integer = 1
        Do While i < aBuff.Count
            If aBuff(i).ToString.StartsWith("1") Then
                Dim iE As Integer = BlockEnd(i)
                Dim sBlk As String = ""
                For k As Integer = i To iE - 1
                    ' The "¤" separator keeps line boundaries in the key, so lines split
                    ' differently cannot give the same key.
                    sBlk &= aBuff(k).ToString & "¤"
                Next
                If aBlk.Contains(sBlk) Then
                    RemoveBlockAt(i)
                    GedcomConverterForm.bCntS(74) += 1
                    Continue Do
                End If
                aBlk.Add(sBlk)
                ' After a new block is stored the scan jumps past its sub-lines, so only level-1
                ' lines start blocks.
                i = iE
            Else
                i += 1
            End If
        Loop
        iBuff = aBuff.Count
    End Sub
#End Region

#Region "tag blocks, split lines"
    ''' <summary>
    ''' A block starting with column 0 is moved to the end of the record with its first line on
    ''' level 1; a rule whose column 1 starts with "-" removes the block.
    ''' </summary>
    Private Sub ModifyMoveTagBlock2End()
        ' iEnd marks where the blocks already moved to the end begin. It shrinks by each moved
        ' block's length so the loop never reaches those blocks again. Example: 10 lines, a 2-line
        ' block at 3 gives iEnd 8, leaving the moved block at 8 and 9.
        For j As Integer = 0 To GedcomConverterForm.bCntO(9) - 1
            Dim iEnd As Integer = aBuff.Count
            CurrentIndex = 1
            Do While CurrentIndex < iEnd AndAlso CurrentIndex < aBuff.Count
                If sConvTb(0, j).Length > 0 AndAlso IsTagLine(aBuff(CurrentIndex).ToString.TrimEnd, sConvTb(0, j)) Then
                    ' The shrink is computed before MoveTagBlock2End runs, while BlockEnd still
                    ' sees the block at CurrentIndex. CurrentIndex is not advanced afterwards
                    ' because the following line has moved into its place.
                    iEnd -= BlockEnd(CurrentIndex) - CurrentIndex
                    MoveTagBlock2End(j)
                    bCntT(8) += 1
                Else
                    CurrentIndex += 1S
                End If
            Loop
        Next
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' The text of a tag of column 0 goes into a new sub-line with the tag of column 1.
    ''' </summary>
    Private Sub ModifyMoveTagText()
        ' Only the first rule whose tag matches is applied to a line, because of Exit For.
        Dim sTag As String = "", sVal As String = ""
        Dim i As Integer = 1
        Do While i < aBuff.Count
            For j As Integer = 0 To GedcomConverterForm.bCntO(18) - 1
                If sConvTm(0, j).Length > 0 AndAlso aBuff(i).ToString.StartsWith(sConvTm(0, j) & " ") Then
                    SplitTagMerkmal(sTag, sVal, aBuff(i).ToString, True)
                    If sTag = sConvTm(0, j) AndAlso sVal.Length > 0 AndAlso Not sVal.StartsWith("@") Then
                        Dim sNew As String = sConvTm(1, j).Trim
                        ' A new tag without its own level is put one level below the old line. For
                        ' "1 OCCU Farmer" with column 1 "NOTE" the lines become "1 OCCU" and "2
                        ' NOTE Farmer"; "3 NOTE" in column 1 would be kept as given.
                        If Not sNew Like "# *" Then sNew = Chr(1 + Asc(sTag(0))) & " " & sNew
                        aBuff(i) = sTag
                        aBuff.Insert(i + 1, sNew & " " & sVal)
                        bCntT(6) += 1
                        ' Together with the step after the loop, this skips the inserted sub-line
                        ' so it is not examined again.
                        i += 1
                        Exit For
                    End If
                End If
            Next
            i += 1
        Loop
        iBuff = aBuff.Count
    End Sub

    ''' <summary>
    ''' A line "a X b Y" matching the pattern "a%1b%2" becomes the two lines "c X d" and "e Y".
    ''' </summary>
    Private Sub ModifySplitLine()
        ' Columns: 0 is the required prefix, 1 the separator, 2 and 4 the prefix and suffix of the
        ' first new line, 3 the prefix of the second. With ("1 X ", ",", "1 A ", "2 B ", "") the
        ' line "1 X foo,bar" becomes "1 A foo" and "2 B bar".
        Dim i As Integer = 1
        Do While i < aBuff.Count
            Dim s As String = aBuff(i).ToString
            For j As Integer = 0 To GedcomConverterForm.bCntO(20) - 1
                If sConvSl(0, j).Length > 0 AndAlso s.StartsWith(sConvSl(0, j)) Then
                    Dim sRest As String = s.Substring(sConvSl(0, j).Length)
                    ' An empty separator gives -1, so such a rule never splits and only adds to
                    ' iNoSl.
                    Dim p As Integer = IIf(sConvSl(1, j).Length > 0, sRest.IndexOf(sConvSl(1, j)), -1)
                    If p > -1 Then
                        aBuff(i) = sConvSl(2, j) & sRest.Substring(0, p) & sConvSl(4, j)
                        aBuff.Insert(i + 1, sConvSl(3, j) & sRest.Substring(p + sConvSl(1, j).Length))
                        bCntT(20) += 1
                        i += 1
                    Else
                        ' iNoSl counts lines whose prefix matched but that held no separator; they
                        ' stay unchanged.
                        iNoSl += 1
                    End If
                    Exit For
                End If
            Next
            i += 1
        Loop
        iBuff = aBuff.Count
    End Sub
#End Region

#Region "modify lines and texts"
    ''' <summary>
    ''' The matched prefix is replaced and the rest of the line kept. Only the first matching rule
    ''' applies to a line, and the record line is skipped.
    ''' </summary>
    Private Sub ModifyLine()
        For i As Integer = 1 To aBuff.Count - 1
            For j As Integer = 0 To GedcomConverterForm.bCntO(3) - 1
                If sConvL(0, j).Length > 0 AndAlso aBuff(i).ToString.StartsWith(sConvL(0, j)) Then
                    aBuff(i) = sConvL(1, j) & aBuff(i).ToString.Substring(sConvL(0, j).Length)
                    bCntT(3) += 1
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Group-5 pairs are applied to the value of every line except the record line, counting each
    ''' changed line once.
    ''' </summary>
    Private Sub ModifyText()
        For i As Integer = 1 To aBuff.Count - 1
            If ReplaceInValue(i, sConvT, GedcomConverterForm.bCntO(5)) Then bCntT(5) += 1
        Next
    End Sub

    Private Sub ModifyName()
        For i As Integer = 1 To aBuff.Count - 1
            Dim s As String = aBuff(i).ToString
            ' Level-1 NAME lines and the six name part sub-lines are handled, the latter
            ' recognised by their level and tag as given by GetLvlTag. NAME lines are counted
            ' whether or not they change.
            If s.StartsWith("1 NAME") OrElse Array.IndexOf({"2 GIVN", "2 SURN", "2 NICK", "2 NPFX", "2 NSFX", "2 SPFX"}, GetLvlTag(s)) > -1 Then
                If s.StartsWith("1 NAME") Then iName(0) += 1
                If ReplaceInValue(i, sConvN, GedcomConverterForm.bCntO(7)) Then bCntT(7) += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Text of NOTE lines, of a NOTE record's own line, and of their CONT/CONC lines; pointers to NOTE records stay.
    ''' </summary>
    Private Sub ModifyNote()
        Dim sRec As String = aBuff(0).ToString
        ' For "0 @N1@ NOTE text" p is 6, the blank before NOTE; other record lines give 0.
        Dim p As Integer = If(sRec Like "0 @*@ NOTE*", sRec.IndexOf(" NOTE"), 0)
        ' The record line is rewritten to "0 NOTE text" so that it matches "# NOTE*" below and its
        ' text is handled like any other note value.
        If p > 0 Then aBuff(0) = "0" & sRec.Substring(p)
        Dim i As Integer = 0
        Do While i < aBuff.Count
            If aBuff(i).ToString Like "# NOTE*" AndAlso Not aBuff(i).ToString.TrimEnd.EndsWith("@") Then
                iNote += 1
                ' c is the level one deeper than the NOTE line: a "1 NOTE" is followed by "2
                ' CONT"/"2 CONC" lines, which are processed in the same run.
                Dim c As Char = Chr(1 + Asc(aBuff(i).ToString.Chars(0)))
                Do
                    If ReplaceInValue(i, sConvO, GedcomConverterForm.bCntO(10)) Then bCntT(10) += 1
                    i += 1
                Loop While i < aBuff.Count AndAlso CheckContConc(aBuff(i).ToString, c & " CON")
            Else
                i += 1
            End If
        Loop
        ' Restores the cross-reference: "0 @N1@" plus " NOTE newtext" from the edited line.
        If p > 0 Then aBuff(0) = sRec.Substring(0, p) & aBuff(0).ToString.Substring(1)
    End Sub

    ''' <summary>
    ''' Place texts: replacement list, and removal of text in the brackets given.
    ''' </summary>
    Private Sub ModifyPlace()
        Dim F As GedcomConverterForm = My.Forms.GedcomConverterForm
        Dim sTag As String = "", sVal As String = ""
        For i As Integer = 1 To aBuff.Count - 1
            If aBuff(i).ToString Like "# PLAC *" Then
                iPlac += 1
                If F.chkPlac.Checked AndAlso GedcomConverterForm.bCntO(2) > 0 Then
                    If ReplaceInValue(i, sConvP, GedcomConverterForm.bCntO(2)) Then bCntT(2) += 1
                End If
                If F.chkEliTxtKlam.Checked Then
                    SplitTagMerkmal(sTag, sVal, aBuff(i).ToString, True)
                    Dim sNeu As String = sVal
                    ' Each character of the text box is handed to RemEnclText in turn, so several
                    ' bracket kinds can be handled in one pass.
                    For Each c As Char In F.txtEliTxtKlam.Text
                        sNeu = RemEnclText(sNeu, c)
                    Next
                    ' After removal, blanks are squeezed, the value trimmed and " ," joined to
                    ' ",", so "A , B" becomes "A, B". Only a real change is written back and
                    ' counted.
                    sNeu = RemMultBlank(sNeu).Trim.Replace(" ,", ",")
                    If sNeu <> sVal Then
                        aBuff(i) = sTag & " " & sNeu
                        bCntSo(0) += 1
                    End If
                End If
            End If
        Next
    End Sub
#End Region

#Region "ModifyDate"
    ''' <summary>
    ''' DATE values: replacement list (group 0), QUAY list (group 1) and the date structure
    ''' options. An emptied date is removed.
    ''' </summary>
    Private Sub ModifyDate()
        Dim F As GedcomConverterForm = My.Forms.GedcomConverterForm
        Dim sTag As String = "", sVal As String = ""
        Dim i As Integer = 0
        ' Level holds the level-and-tag of the current level-1 line while the loop runs, so dates
        ' can be seen in their event context.
        Level = ""
        Do While i < aBuff.Count
            If aBuff(i).ToString.StartsWith("1 ") Then Level = GetLvlTag(aBuff(i).ToString)
            ' "DATE" at position 2 finds lines of the form "n DATE ..." with a single-digit level.
            If aBuff(i).ToString.IndexOf("DATE") = 2 Then
                SplitTagMerkmal(sTag, sVal, aBuff(i).ToString, True)
                Dim sOri As String = sVal.Trim
                Dim sNeu As String = sOri
                ' lin is a 1-based position offset by iCntGedN; it prefixes every entry of the
                ' date lists.
                Dim lin As Integer = iCntGedN + i + 1
                If sOri.Length > 0 Then
                    If F.chkDateText.Checked AndAlso GedcomConverterForm.bCntO(0) > 0 Then
                        For j As Integer = 0 To GedcomConverterForm.bCntO(0) - 1
                            ' Three rule kinds are handled. Pattern rules split the date at a
                            ' separator, prefix rules replace a leading text, and the rest replace
                            ' every occurrence. Each rule works on the result of the ones before
                            ' it.
                            If boConvD2(j) Then
                                If sNeu Like sConvD(0, j) Then
                                    Dim s As String = sNeu.Substring(sConvD2(0, j).Length)
                                    Dim p As Integer = IIf(sConvD2(2, j).Length > 0, s.IndexOf(sConvD2(2, j)), s.Length)
                                    ' Example with columns "", "BET ", "-", " AND " and a date
                                    ' "1900-1910" that fits the Like pattern: p is 4, giving "BET
                                    ' 1900 AND 1910". An empty separator sets p to the full length
                                    ' and appends column 3; Math.Min keeps the start inside the
                                    ' string.
                                    If p > -1 Then sNeu = sConvD2(1, j) & s.Substring(0, p) & sConvD2(3, j) & s.Substring(Math.Min(s.Length, p + sConvD2(2, j).Length))
                                End If
                            ElseIf boConvDA(j) Then
                                If sNeu.StartsWith(sConvD(0, j)) Then sNeu = sConvD(1, j) & sNeu.Substring(sConvD(0, j).Length)
                            ElseIf sConvD(0, j).Length > 0 Then
                                sNeu = sNeu.Replace(sConvD(0, j), sConvD(1, j))
                            End If
                        Next
                        sNeu = RemMultBlank(sNeu).Trim
                        If sNeu <> sOri Then
                            bCntT(0) += 1
                            If F.chkDateTextList32.Checked Then aDateModList.Add(CStr(lin) & ": " & sTag & " " & sOri & " => " & sNeu)
                        End If
                    End If
                    If F.chkDateQuay.Checked AndAlso GedcomConverterForm.bCntO(1) > 0 Then
                        For j As Integer = 0 To GedcomConverterForm.bCntO(1) - 1
                            If sConvQ(0, j).Length > 0 AndAlso sNeu.IndexOf(sConvQ(0, j)) > -1 Then
                                sNeu = RemMultBlank(sNeu.Replace(sConvQ(0, j), "")).Trim
                                ' Only the first matching QUAY rule applies. The quality line gets
                                ' the DATE line's level and goes directly below it, where the next
                                ' iteration passes over it.
                                aBuff.Insert(i + 1, sTag.Chars(0) & " QUAY " & sConvQ(1, j))
                                bCntT(1) += 1
                                Exit For
                            End If
                        Next
                    End If
                    If F.chkDateStruk.Checked Then
                        Dim sStr As String = ModifyDateStruk(sTag, sNeu, lin)
                        If sStr <> sNeu AndAlso F.chkDateTextList33.Checked Then aDateModList.Add(CStr(lin) & ": " & sTag & " " & sNeu & " => " & sStr)
                        sNeu = sStr
                    End If
                    If sNeu <> sOri Then
                        ' A date changed to empty text has its line removed. The index stays put
                        ' because the next line has moved up. An originally empty DATE is never
                        ' touched, since sOri must have text.
                        If sNeu.Length = 0 Then
                            If F.chkDateEliList.Checked Then aDateDelList.Add(CStr(lin) & ": " & aBuff(i).ToString)
                            aBuff.RemoveAt(i)
                            Continue Do
                        End If
                        aBuff(i) = sTag & " " & sNeu
                    End If
                End If
            End If
            i += 1
        Loop
        iBuff = aBuff.Count
    End Sub

    Private Function ModifyDateStruk(ByVal sTag As String, ByVal sDat As String, ByVal lin As Integer) As String
        Dim F As GedcomConverterForm = My.Forms.GedcomConverterForm
        Dim s As String = sDat
        ' The date is handled word by word. Each word is compared in upper case, and month names
        ' also without a trailing ".".
        Dim sW() As String = s.Split(" "c)
        Dim k As Integer

        ' German prefixes and month names become GEDCOM words
        For w As Integer = 0 To sW.Length - 1
            Dim sU As String = sW(w).ToUpper
            If F.chkDateVorD.Checked Then
                For k = 0 To sVor551.GetUpperBound(1)
                    If sVor551(0, k).Trim = sU Then sW(w) = sVor551(1, k).Trim : Exit For
                Next
            End If
            If F.chkDateMonD.Checked Then
                For k = 0 To sMonD551.GetUpperBound(1)
                    If sMonD551(0, k) = sU.TrimEnd("."c) Then sW(w) = sMonD551(1, k).Trim : Exit For
                Next
            End If
            If F.chkDateMonE.Checked Then
                For k = 0 To sMon551.GetUpperBound(1)
                    If sMon551(0, k) = sU.TrimEnd("."c) Then sW(w) = sMon551(1, k).Trim : Exit For
                Next
            End If
            If F.chkDatMonD.Checked Then
                Dim sMG(,) As String = GetMonTextGerm()
                For k = 0 To sMG.GetUpperBound(1)
                    If sMG(0, k) = sU.TrimEnd("."c) Then sW(w) = sMG(1, k).Trim : Exit For
                Next
            End If
        Next
        ' two-digit years at the end
        If F.chkDateYear_YY.Checked AndAlso sW(sW.Length - 1) Like "##" Then
            ' Example with the year box at 1930, so the pivot is 30: "05" is below it and becomes
            ' "2005", "45" becomes "1945".
            sW(sW.Length - 1) = IIf(CInt(sW(sW.Length - 1)) >= F.nudDateYear_YY.Value Mod 100, "19", "20") & sW(sW.Length - 1)
        End If
        ' negative years
        If (F.chkDateAllBC.Checked OrElse F.chkDate999BC.Checked) AndAlso sW(sW.Length - 1) Like "-#*" AndAlso IsNumeric(sW(sW.Length - 1).Substring(1)) Then
            ' With the all-years option any negative year gets sBC1 in place of its minus sign.
            ' Otherwise only up to three digits ("-999") qualify, because the length including the
            ' minus must not exceed 4.
            If F.chkDateAllBC.Checked OrElse sW(sW.Length - 1).Length <= 4 Then sW(sW.Length - 1) = sW(sW.Length - 1).Substring(1) & sBC1
        End If
        ' a missing year of the first date of a range is taken from the second
        If F.chkDateAddYr.Checked AndAlso sW.Length > 3 AndAlso (sW(0).ToUpper = "BET" OrElse sW(0).ToUpper = "FROM") Then
            ' Example: "BET 5 MAY AND 7 JUN 1900" finds AND at 3. "MAY" lacks a year, so it
            ' becomes "MAY 1900", giving "BET 5 MAY 1900 AND 7 JUN 1900".
            k = Array.FindIndex(sW, Function(x) x.ToUpper = "AND" OrElse x.ToUpper = "TO")
            If k > 1 AndAlso Not sW(k - 1) Like "###*" AndAlso sW(sW.Length - 1) Like "###*" Then sW(k - 1) &= " " & sW(sW.Length - 1)
        End If
        s = Join(sW, " ")
        ' One count is made for the whole word stage whenever any of its replacements changed the
        ' date.
        If s <> sDat Then GedcomConverterForm.bCntS(55) += 1

        ' numeric dates like 20.02.2016
        If cDeliFrm <> " "c AndAlso s.IndexOf(cDeliFrm) > -1 AndAlso s Like "*#*" Then
            ' Runs only when the numeric delimiter is not a blank, occurs in the date, and the
            ' date holds a digit.
            Dim sNum As String = ConvertDate(sTag, s, s, lin)
            ' If ConvertDate left a two-digit year at the end, the century is inserted with the
            ' same pivot rule as for word dates.
            If F.chkDateYear_YY.Checked AndAlso sNum <> s AndAlso sNum Like "* ##" Then sNum = sNum.Insert(sNum.Length - 2, If(CInt(sNum.Substring(sNum.Length - 2)) >= F.nudDateYear_YY.Value Mod 100, "19", "20"))
            If sNum <> s Then GedcomConverterForm.bCntS(0) += 1
            s = sNum
        End If
        ' The remaining options run in a fixed order, each on the result of the one before. The
        ' returned text replaces the date in ModifyDate, and an empty result removes the line
        ' there.
        If F.chkDateSepa.Checked OrElse F.chkDateFill.Checked Then s = DateExpandFiller(s, F.chkDateSepa.Checked, F.chkDateFill.Checked, lin, sTag)
        If F.chkDateRem2.Checked Then s = Date2Remove(s)
        If F.chkDateEliFill.Checked AndAlso s.IndexOf(cFill) > -1 Then s = DateDayMonYrFill(s)
        If F.chkDateExpa.Checked Then s = DateYearExpand(s)
        Return s
    End Function
#End Region

End Class
