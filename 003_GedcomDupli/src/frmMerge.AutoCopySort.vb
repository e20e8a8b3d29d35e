' Works out which lines are copied automatically from one record to the other, colours compared
' lines, re-sorts the N list and checks what the user has selected in the list boxes. Records
' arrive as lists of blocks: each block is a level-1 line joined to its subordinate lines by "¤",
' and index 0 of each list is skipped. GetAutoCopyLines compares two such lists tag by tag and
' passes blocks with the same tag to GetAutoCopy2Lines, which checks their level-2 groups. It then
' calls GetAutoCopy_PointerLines, which adds FAMC/FAMS or family pointer lines from
' lstIndi2/lstFam2 according to the GedDup.Mopt options. All three only append line indices to the
' caller's aACidx, and GetAutoCopyLines clears it first, so it has to run before the other two add
' to it.
Partial Public Class frmMerge
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one colour code per line of sDatB into iCol, starting at idxCol and advancing idxCol
    ''' past every code written, so the caller must size iCol for all of B's lines. Code 1 means the
    ''' line matches V, 2 means the tag exists in V but the text differs, and 3 means the tag is
    ''' absent from V. For example, if B has three lines, the first equals V's first, the second's
    ''' tag is in V with other text, and the third's tag is not in V, the codes are 1, 2, 3.
    ''' </summary>
    Private Sub SetColor_N_2_Tag2(ByVal sDatB As String, ByVal sDatV As String, ByRef iCol() As Integer,
                                  ByRef idxCol As Integer)
        Dim j, iIdx, iRet As Integer
        Dim arrB() As String
        Dim arrV() As String
        Dim aT As New ArrayList
        Dim s1 As String = ""
        Dim s2 As String = ""

        ' Splitting on "¤" gives the level-1 line at index 0 and each subordinate line after it.
        arrB = sDatB.Split("¤"c)
        arrV = sDatV.Split("¤"c)
        If arrB.Length > 0 AndAlso arrV.Length > 0 Then
            ' Trailing blanks are ignored only when comparing the first line; later lines must
            ' match exactly.
            If arrB(0).TrimEnd = arrV(0).TrimEnd Then
                iCol(idxCol) = 1
                idxCol += 1
            Else
                iCol(idxCol) = 2
                idxCol += 1
            End If
            If arrB.Length > 1 AndAlso arrV.Length > 1 Then
                aT.Clear()
                ' aT holds the keys of V's subordinate lines, so aT(i) always belongs to arrV(i +
                ' 1).
                For j = 1 To arrV.Length - 1
                    SplitTagMerkmal(s1, s2, arrV(j), " "c)
                    aT.Add(s1)
                Next
                For j = 1 To arrB.Length - 1
                    SplitTagMerkmal(s1, s2, arrB(j), " "c)
                    ' IndexOf returns the first V line with the same key, so when V repeats a tag,
                    ' B's line is compared with the first of those lines.
                    iIdx = aT.IndexOf(s1)
                    If iIdx < 0 Then
                        iCol(idxCol) = 3
                        idxCol += 1
                    ElseIf arrB(j) = arrV(iIdx + 1) Then
                        iCol(idxCol) = 1
                        idxCol += 1
                    Else
                        iRet = 2
                        ' A continuation line (CONT/CONC) may match a later one in an unbroken run
                        ' of continuations. The loop walks forward only while the next key is also
                        ' CONT/CONC, and it stops at arrV.Length - 2 so that aT(iIdx + 1) stays
                        ' inside the list.
                        If aT(iIdx).EndsWith("CONT") OrElse aT(iIdx).EndsWith("CONC") Then
                            While iIdx < arrV.Length - 2 AndAlso (aT(iIdx + 1).EndsWith("CONT") OrElse _
                                                                  aT(iIdx + 1).EndsWith("CONC"))
                                iIdx += 1
                                If arrB(j) = arrV(iIdx + 1) Then
                                    iRet = 1
                                    Exit While
                                End If
                            End While
                        End If
                        iCol(idxCol) = iRet
                        idxCol += 1
                    End If
                Next
            ElseIf arrB.Length > 1 Then
                ' V has no subordinate lines, so each of B's subordinate lines is marked as
                ' missing (3).
                For j = 1 To arrB.Length - 1
                    iCol(idxCol) = 3
                    idxCol += 1
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Fills aACidx with the line positions of arrF blocks to be copied automatically. A block is
    ''' copied whole when no block with the same tag is found in arrT from the cursor on. A block
    ''' with a matching tag passes its level-2 groups to GetAutoCopy2Lines, and an identical block
    ''' adds nothing. Tags listed in aUnUsedL2 are never copied. Both lists need more than one
    ''' element, or aACidx stays empty.
    ''' </summary>
    Private Sub GetAutoCopyLines(ByVal arrF As ArrayList, ByVal arrT As ArrayList,
                                 ByRef aACidx As ArrayList, ByVal cIF As Char)
        Dim j, k, idx0 As Integer
        Dim sTag2, sDat2 As String
        Dim sTag1, sDat1 As String
        Dim aUnUsedL2 As New ArrayList ' hält die nicht übertragbaren Subtags und
        Dim aACLv1T As New ArrayList
        Dim aACLv1F As New ArrayList
        Dim aMultiL1 As New ArrayList
        ' aIdxLines(j) is the number of line positions used up to the end of block j, with block 0
        ' at position 0. It turns block numbers into line positions.
        Dim aIdxLines(arrF.Count - 1) As Integer
        Dim bo As Boolean
        Dim iLines As Integer

        aACidx.Clear()

        If arrT.Count > 1 AndAlso arrF.Count > 1 Then
            aIdxLines(0) = 0
            ' turning string array
            aUnUsedL2 = GedDup.Base.ConvSA2AL(sUnUsedAC)
            ' looking for level 1 tags
            FindLvl1Tags(aACLv1F, arrF)
            FindLvl1Tags(aACLv1T, arrT)
            ' looking for multiple level 1 tag
            aMultiL1.Clear()
            ' A level-1 tag that occurs in consecutive blocks on one side and also appears among
            ' the other side's tags is added to the list of tags never copied, so repeated events
            ' are not copied automatically.
            FindMultipleTags(aMultiL1, arrT, aACLv1F)
            FindMultipleTags(aMultiL1, arrF, aACLv1T)
            If aMultiL1.Count > 0 Then
                For k = 0 To aMultiL1.Count - 1
                    If aUnUsedL2.IndexOf(aMultiL1(k)) < 0 Then
                        aUnUsedL2.Add(aMultiL1(k))
                    End If
                Next
                ' BinarySearch below needs aUnUsedL2 in sorted order.
                aUnUsedL2.Sort()
            End If
            sTag1 = ""
            sTag2 = ""
            ' idx0 is the cursor into arrT. It moves one step for each match, so later arrF blocks
            ' start their search further along.
            idx0 = 1
            For j = 1 To arrF.Count - 1
                iLines = arrF(j).ToString.Split("¤"c).Length
                ' Example: if block 1 has 1 line and block 2 has 3, aIdxLines(1) = 1 and
                ' aIdxLines(2) = 4, so block 2 covers positions 2 to 4.
                aIdxLines(j) = aIdxLines(j - 1) + iLines
                bo = False
                SplitTag1_2(sTag1, sTag2, arrF(j), "¤"c)
                ' A space after position 2 means the tag carries a value, so it is split again on
                ' a space to compare the tag part only.
                If sTag1.LastIndexOf(" ") > 2 Then
                    SplitTagMerkmal(sTag1, sTag2, arrF(j), " "c)
                End If
                ' BinarySearch returns a negative value when the tag is not in the unused list;
                ' only those blocks are considered.
                If aUnUsedL2.BinarySearch(sTag1) < 0 Then
                    For k = idx0 To arrT.Count - 1
                        ' An identical block in arrT means nothing needs copying and ends the
                        ' search.
                        If arrF(j) = arrT(k) Then
                            bo = False
                            idx0 += 1
                            Exit For
                        End If
                        sDat1 = ""
                        sDat2 = ""
                        SplitTag1_2(sDat1, sDat2, arrT(k), "¤"c)
                        If sDat1.LastIndexOf(" ") > 2 Then
                            SplitTagMerkmal(sDat1, sDat2, arrT(k), " "c)
                        End If
                        If aUnUsedL2.BinarySearch(sDat1) < 0 Then
                            ' Same tag but different text: the whole block is not copied, but the
                            ' level-2 lines of a multi-line block are checked one by one. 1 +
                            ' aIdxLines(j - 1) is the position of the block's level-1 line.
                            If sTag1 = sDat1 Then
                                bo = False
                                idx0 += 1
                                If iLines > 1 Then
                                    GetAutoCopy2Lines(arrT(k), arrF(j), 1 + aIdxLines(j - 1), aACidx)
                                End If
                                Exit For
                            Else
                                bo = True
                            End If
                        ElseIf idx0 = k Then
                            bo = True
                        End If
                    Next
                    ' bo stays True only if the search ended without a match, and then every line
                    ' of the block is added.
                    If bo Then
                        For k = 1 To iLines
                            aACidx.Add(aIdxLines(j - 1) + k)
                        Next
                    End If
                End If
            Next
            ' Pointer lines are appended after the block lines, with the same aACidx list.
            GetAutoCopy_PointerLines(cIF, aACidx)
        End If
    End Sub

    ''' <summary>
    ''' Adds the positions of F's level-2 groups whose tag does not occur in T. idx1 is the position
    ''' of the block's level-1 line. Groups of continuation lines (checked by Is_NotConxLine) are
    ''' never added here.
    ''' </summary>
    Private Sub GetAutoCopy2Lines(ByVal sDatT As String, ByVal sDatF As String, ByVal idx1 As Integer,
                                  ByRef aACidx As ArrayList)
        ' Replacing "¤2 " with "µ2 " before splitting makes each element a level-2 line together
        ' with its deeper lines. Element 0 holds the level-1 line.
        Dim arrT() As String = sDatT.Replace("¤2 ", "µ2 ").Split("µ"c)
        Dim arrF() As String = sDatF.Replace("¤2 ", "µ2 ").Split("µ"c)
        Dim iBorderF As Integer = arrF.Length - 1
        Dim aIdxLines(iBorderF) As Integer
        Dim aIL(iBorderF) As Integer
        Dim j, k, iCount As Integer
        Dim sTag As String = ""
        Dim sMerk As String = ""
        Dim aT As New ArrayList

        ' Example: groups "2 DATE x" and "2 PLAC y¤3 MAP" give aIL = 1, 2 and aIdxLines = 1, 3.
        ' With idx1 = 10, DATE is at 11, PLAC at 12 and MAP at 13.
        For j = 1 To arrF.Length - 1
            aIL(j) = arrF(j).Split("¤"c).Length
            aIdxLines(j) = aIdxLines(j - 1) + aIL(j)
        Next
        ' T has no level-2 groups, so every non-continuation group of F is added.
        If arrT.Length = 1 AndAlso arrF.Length > 1 Then
            For j = 1 To iBorderF
                If GedDup.Is_NotConxLine(arrF(j)) Then
                    For k = 1 To aIL(j)
                        aACidx.Add(idx1 + aIdxLines(j - 1) + k)
                    Next
                End If
            Next
        ElseIf arrT.Length > 1 AndAlso arrF.Length > 1 Then
            aT.Clear()
            For j = 1 To arrT.Length - 1
                SplitTagMerkmal(sTag, sMerk, arrT(j), " "c)
                aT.Add(sTag)
            Next
            ' Only groups whose key is missing from all of T's group keys are added. Groups whose
            ' tag exists in T are left for manual choice.
            For j = 1 To iBorderF
                SplitTagMerkmal(sTag, sMerk, arrF(j), " "c)
                iCount = aT.IndexOf(sTag)
                If iCount < 0 AndAlso GedDup.Is_NotConxLine(arrF(j)) Then
                    For k = 1 To aIL(j)
                        aACidx.Add(idx1 + aIdxLines(j - 1) + k)
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends list-box indices of pointer lines from lstIndi2 or lstFam2, depending on cIF and the
    ''' options in GedDup.Mopt. Each added pointer line brings along the following lines whose first
    ''' character sorts at or after "2".
    ''' </summary>
    Private Sub GetAutoCopy_PointerLines(ByVal cIF As Char, ByRef aACidx As ArrayList)
        Dim j, k, idx0, iIdx(1, 2) As Integer
        Dim iCount As Integer = 0
        Dim aHW As New ArrayList

        aHW.Clear()


        ' "I" selects the person lists; any other value selects the family lists.
        If cIF = "I" Then
            ' Familienzeiger automatisch übernehmen?
            If GedDup.Mopt.chkMoveFamcAC.Checked Then
                ' abbrechen, falls der Zähler > 0
                For j = 1 To lstIndiN.Items.Count - 1
                    ' Finding one "1 FAMC" line in lstIndiN is enough to skip FAMC copying, so
                    ' iCount acts as a flag here.
                    If lstIndiN.Items(j).ToString.StartsWith("1 FAMC") Then
                        iCount += 1
                        Exit For
                    End If
                Next
                ' FAMC lines are copied only when lstIndi2 holds exactly one of them. With two or
                ' more, none is added.
                If iCount = 0 Then
                    ' erste Zeile, die mit 1 FAMC beginnt, finden
                    For j = 1 To lstIndi2.Items.Count - 1
                        If lstIndi2.Items(j).ToString.StartsWith("1 FAMC") Then
                            iCount += 1
                            If iCount = 1 Then
                                idx0 = j
                            End If
                        End If
                    Next
                    ' nur eine Zeile mit 1 FAMC kommt in der Person vor
                    If iCount = 1 Then
                        ' idx0 auf die 1. Zeile in der Auswahlliste in lstIndi2 
                        ' festlegen, die mit 1 FAMC beginnt 
                        ' Index auf die erste Zeile mit dem Item "1 FAMC X"
                        aACidx.Add(idx0)
                        ' The bounds check comes first, so the last item is never read past.
                        While idx0 < lstIndi2.Items.Count - 1 AndAlso _
                            "2" <= lstIndi2.Items(idx0 + 1).ToString()(0)
                            idx0 += 1
                            aACidx.Add(idx0)
                        End While
                    End If
                End If
            End If
            ' Ehezeiger automatisch übernehmen?
            If GedDup.Mopt.chkMoveFamsAC.Checked Then
                idx0 = 0
                ' gibt es schon Zeilen mit 1 FAMS
                For j = 1 To lstIndiN.Items.Count - 1
                    If lstIndiN.Items(j).ToString.StartsWith("1 FAMS") Then
                        ' Exit Sub leaves the whole method. Since the FAMS part is the last step
                        ' of the person branch, only FAMS copying is skipped.
                        Exit Sub ' ja
                    End If
                Next
                ' gibt es Zeilen in lstIndi2, die mit 1 FAMS beginnen
                For j = 1 To lstIndi2.Items.Count - 1
                    If lstIndi2.Items(j).ToString.StartsWith("1 FAMS") Then
                        idx0 = j
                        Exit For
                    End If
                Next
                If idx0 > 0 Then ' ja
                    ' Every FAMS line from the first one on is added, with its subordinate lines.
                    ' The inner While moves j past the lines it added.
                    For j = idx0 To lstIndi2.Items.Count - 1
                        If lstIndi2.Items(j).ToString.StartsWith("1 FAMS") Then
                            aACidx.Add(j)
                            While j < lstIndi2.Items.Count - 1 AndAlso _
                                "2" <= lstIndi2.Items(j + 1).ToString()(0)
                                j += 1
                                aACidx.Add(j)
                            End While
                        End If
                    Next
                End If
            End If
        Else
            ' For families, the child option and the spouse option share the scan. The kind of a
            ' pointer line is its position in sPtrF, looked up by its first six characters.
            If GedDup.Mopt.chkMoveChilAC.Checked OrElse GedDup.Mopt.chkMoveHWAC.Checked Then
                If lstFamN.Items.Count > 0 AndAlso lstFam2.Items.Count > 0 Then
                    For j = 1 To lstFamN.Items.Count - 1
                        If lstFamN.Items(j).ToString.Length > 5 Then
                            ' iIdx(0, k) counts lines of pointer kind k already in lstFamN. aHW
                            ' keeps their full text so individual child lines can be compared.
                            k = Array.IndexOf(sPtrF, lstFamN.Items(j).ToString.Substring(0, 6))
                            If k >= 0 Then
                                iIdx(0, k) += 1
                                aHW.Add(lstFamN.Items(j).ToString)
                            End If
                        End If
                    Next
                    aHW.Sort()
                    For j = 1 To lstFam2.Items.Count - 1
                        If lstFam2.Items(j).ToString.Length > 5 Then
                            k = Array.IndexOf(sPtrF, lstFam2.Items(j).ToString.Substring(0, 6))
                            Select Case k
                                ' Kind 0: a line is added only if lstFamN has no line with exactly
                                ' the same text, so a child already present is not copied twice.
                                Case 0
                                    iIdx(1, k) += 1
                                    ' wurden die CHIL schon übertragen?
                                    If aHW.IndexOf(lstFam2.Items(j).ToString) < 0 Then
                                        If GedDup.Mopt.chkMoveChilAC.Checked Then
                                            aACidx.Add(j)
                                            While j < lstFam2.Items.Count - 1 AndAlso _
                                                "2" <= lstFam2.Items(j + 1).ToString()(0)
                                                j += 1
                                                aACidx.Add(j)
                                            End While
                                        End If
                                    End If
                                ' Kinds 1 and 2: a line is added only when lstFamN has no line of
                                ' that kind at all.
                                Case 1, 2
                                    iIdx(1, k) += 1
                                    If iIdx(0, k) = 0 Then
                                        If GedDup.Mopt.chkMoveHWAC.Checked Then
                                            aACidx.Add(j)
                                            While j < lstFam2.Items.Count - 1 AndAlso _
                                                "2" <= lstFam2.Items(j + 1).ToString()(0)
                                                j += 1
                                                aACidx.Add(j)
                                            End While
                                        End If
                                    End If
                            End Select
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collects each distinct level-1 tag of the blocks from index 1 on, leaving out tags listed in
    ''' sPtrHWCSC. Empty or one-element input leaves aLvl1 empty.
    ''' </summary>
    Private Sub FindLvl1Tags(ByRef aLvl1 As ArrayList, ByVal aDat As ArrayList)

        Dim j As Integer
        Dim sTag As String

        aLvl1.Clear()
        If aDat.Count > 1 Then
            For j = 1 To aDat.Count - 1
                sTag = GetLvl1Tag(aDat(j))
                If aLvl1.IndexOf(sTag) < 0 AndAlso Array.IndexOf(sPtrHWCSC, sTag) < 0 Then
                    aLvl1.Add(sTag)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Cuts the first line down to level and tag. Example: "1 BIRT Y" gives Substring(2) = "BIRT
    ''' Y", so p6 = 4 and the result is "1 BIRT". "1 BIRT" has no further space and is returned
    ''' unchanged.
    ''' </summary>
    Private Function GetLvl1Tag(ByVal sDat As String) As String
        Dim p6 As Integer
        Dim sTag As String = sDat.Split("¤"c)(0).Trim
        p6 = sTag.Substring(2).IndexOf(" ")
        If p6 > 0 Then
            sTag = sTag.Substring(0, p6 + 2)
        End If
        Return sTag
    End Function

    ''' <summary>
    ''' Appends each level-1 tag that occurs in two neighbouring blocks and is also in aLvl1, then
    ''' sorts aMult. A tag repeated three times in a row is appended twice. Example: tags "1 OCCU",
    ''' "1 OCCU", "1 RESI" with "1 OCCU" in aLvl1 add "1 OCCU" once.
    ''' </summary>
    Private Sub FindMultipleTags(ByRef aMult As ArrayList, ByVal aDat As ArrayList, ByVal aLvl1 As ArrayList)
        Dim j As Integer
        Dim a(aDat.Count - 2) As String
        ' Only lists with at least three blocks after index 0 are checked.
        If aDat.Count > 3 Then
            For j = 1 To aDat.Count - 1
                a(j - 1) = GetLvl1Tag(aDat(j))
            Next
            For j = 1 To a.Length - 1
                If a(j - 1) = a(j) AndAlso aLvl1.IndexOf(a(j)) > -1 Then
                    aMult.Add(a(j))
                End If
            Next
            aMult.Sort()
        End If
    End Sub

#Region "sort list N"

    ''' <summary>
    ''' Joins all items of the active N list with "¤", sorts them with the person or family sort and
    ''' refills the list. When the For loop ends, j equals the item count, so that count is passed
    ''' to FillListBox_N.
    ''' </summary>
    Private Sub SortListBox_N()
        Dim j As Integer
        Dim s As String = ""

        If boProcI Then
            If lstIndiN.Items.Count > 0 Then
                For j = 0 To lstIndiN.Items.Count - 1
                    s &= "¤" & lstIndiN.Items(j)
                Next
                ' Substring(1) drops the "¤" put in front of the first item.
                s = GedDup.Ged.SortGedDataI(s.Substring(1))
                FillListBox_N(s, j, "I"c)
            End If
        Else
            If lstFamN.Items.Count > 0 Then
                For j = 0 To lstFamN.Items.Count - 1
                    s &= "¤" & lstFamN.Items(j)
                Next
                s = GedDup.Ged.SortGedDataF(s.Substring(1))
                FillListBox_N(s, j, "F"c)
            End If
        End If
    End Sub

#End Region

#Region "sort combobox and lstFam2"

    ''' <summary>
    ''' Removes the first combo entry whose text contains sId. When none is left, the combo text and
    ''' lstFam2 are cleared; otherwise the first entry is selected and the family lines are
    ''' recoloured.
    ''' </summary>
    Private Sub UpdateListBox_F2(ByVal sId As String)
        Dim j, idx As Integer

        If cmbFam2.Items.Count > 0 Then
            For j = 0 To cmbFam2.Items.Count - 1
                idx = cmbFam2.Items(j).ToString.IndexOf(sId)
                If idx > -1 Then
                    cmbFam2.Items.RemoveAt(j)
                    Exit For
                End If
            Next
            If cmbFam2.Items.Count = 0 Then
                cmbFam2.Text = ""
                lstFam2.Items.Clear()
            Else
                cmbFam2.SelectedIndex = 0
                SetColor_N_2("F"c)
            End If
        End If
    End Sub

#End Region

#Region "index check"

    ''' <summary>
    ''' Row 0 cannot be selected. SelectedIndices is in ascending order, so index 0 at position 0
    ''' means row 0 is selected, and it is deselected again.
    ''' </summary>
    Private Sub LstIndi2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lstIndi2.SelectedIndexChanged
        WriteTss("") ' Fehlermeldung löschen
        If lstIndi2.SelectedItems.Count > 0 Then
            If lstIndi2.SelectedIndices(0) = 0 Then
                lstIndi2.SetSelected(0, False)
            End If
        End If
    End Sub

    Private Sub LstFam2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles lstFam2.SelectedIndexChanged

        If lstFam2.SelectedItems.Count > 0 Then
            If lstFam2.SelectedIndices(0) = 0 Then
                lstFam2.SetSelected(0, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Trims the selections in the 2 and N lists of the active record type and returns False if
    ''' anything had to be removed; the message lMs(138) is then shown. A pointer line may only be
    ''' selected alone. With boBlock, the selection must be one contiguous run. With bo1ZeiN, only
    ''' one line may stay selected in the N list. Lines starting with two spaces cannot be selected
    ''' in lstIndi2.
    ''' </summary>
    Private Function CheckSelectedIndices(ByVal boBlock As Boolean, ByVal bo1ZeiN As Boolean) As Boolean
        Dim j, iFirst, iCount, iStep, idx As Integer
        Dim boBlk As Boolean = True
        Dim boPtr As Boolean = True
        Dim boRet As Boolean = True
        WriteTss("")
        Dim sItem As String
        If boProcI Then
            iCount = lstIndi2.SelectedItems.Count
            ' If the pointer line is selected first, only it stays selected. Otherwise every
            ' selection from the pointer line on is removed. Each deselection shifts the later
            ' entries down, so removing the entry at position idx repeatedly clears them all.
            If iCount > 1 Then
                For j = 0 To iCount - 1
                    sItem = CStr(lstIndi2.Items(lstIndi2.SelectedIndices(j)))
                    If sItem.Length > 5 AndAlso -1 < Array.IndexOf(sPtrI, sItem.Substring(0, 6)) Then
                        If j = 0 Then
                            idx = lstIndi2.SelectedIndices(j)
                            lstIndi2.ClearSelected()
                            lstIndi2.SetSelected(idx, True)
                        Else
                            idx = j
                            For k As Integer = idx To iCount - 1
                                lstIndi2.SetSelected(lstIndi2.SelectedIndices(idx), False)
                            Next
                        End If
                        boPtr = False
                        Exit For
                    End If
                Next
            End If
            ' Keeps only the first contiguous run. Example: selected 4, 5, 7, 8: 5 continues the
            ' run (idx = 2). 7 breaks it, and position 2 is then removed twice, leaving 4 and 5.
            If boBlock Then
                iStep = 1
                idx = 1
                iCount = lstIndi2.SelectedItems.Count
                If iCount > 1 Then
                    iFirst = lstIndi2.SelectedIndices(0)
                    For j = 1 To iCount - 1
                        If boBlk AndAlso lstIndi2.SelectedIndices(j) = iFirst + iStep Then
                            iStep += 1
                            idx = j + 1
                        Else
                            boBlk = False
                            lstIndi2.SetSelected(lstIndi2.SelectedIndices(idx), False)
                        End If
                    Next
                End If
            End If
            ' Uses a While loop with a manual index because deselecting shifts the later
            ' SelectedIndices.
            idx = 0
            While idx < lstIndi2.SelectedItems.Count
                j = lstIndi2.SelectedIndices(idx)
                If lstIndi2.Items(j).ToString.StartsWith("  ") Then
                    lstIndi2.SetSelected(j, False)
                    boBlk = False
                Else
                    idx += 1
                End If
            End While
            boRet = boRet AndAlso boBlk AndAlso boPtr
            boBlk = True
            boPtr = True
            iCount = lstIndiN.SelectedItems.Count
            ' Deselects from the end back to position 1, so only the first selected line stays.
            If bo1ZeiN Then
                If iCount > 1 Then
                    For j = iCount - 1 To 1 Step -1
                        lstIndiN.SetSelected(lstIndiN.SelectedIndices(j), False)
                    Next
                    boBlk = False
                End If
            Else
                If iCount > 1 Then
                    For j = 0 To iCount - 1
                        sItem = CStr(lstIndiN.Items(lstIndiN.SelectedIndices(j)))
                        ' Row 0 of the N list is not checked as a pointer line.
                        If lstIndiN.SelectedIndices(j) > 0 AndAlso sItem.Length > 5 AndAlso _
                            -1 < Array.IndexOf(sPtrI, sItem.Substring(0, 6)) Then
                            If j = 0 Then
                                idx = lstIndiN.SelectedIndices(j)
                                lstIndiN.ClearSelected()
                                lstIndiN.SetSelected(idx, True)
                            Else
                                idx = j
                                For k As Integer = idx To iCount - 1
                                    lstIndiN.SetSelected(lstIndiN.SelectedIndices(idx), False)
                                Next
                            End If
                            boPtr = False
                            Exit For
                        End If
                    Next
                End If
                If boBlock Then
                    iStep = 1
                    idx = 1
                    iCount = lstIndiN.SelectedItems.Count
                    If iCount > 1 Then
                        iFirst = lstIndiN.SelectedIndices(0)
                        For j = 1 To iCount - 1
                            If boBlk AndAlso lstIndiN.SelectedIndices(j) = iFirst + iStep Then
                                iStep += 1
                                idx = j + 1
                            Else
                                boBlk = False
                                lstIndiN.SetSelected(lstIndiN.SelectedIndices(idx), False)
                            End If
                        Next
                    End If
                End If
            End If
        Else
            ' The family lists get the same pointer and block rules, but without removing lines
            ' that start with two spaces.
            iCount = lstFam2.SelectedItems.Count
            If iCount > 1 Then
                For j = 0 To iCount - 1
                    sItem = CStr(lstFam2.Items(lstFam2.SelectedIndices(j)))
                    If sItem.Length > 5 AndAlso -1 < Array.IndexOf(sPtrF, sItem.Substring(0, 6)) Then
                        If j = 0 Then
                            idx = lstFam2.SelectedIndices(j)
                            lstFam2.ClearSelected()
                            lstFam2.SetSelected(idx, True)
                        Else
                            idx = j
                            For k As Integer = idx To iCount - 1
                                lstFam2.SetSelected(lstFam2.SelectedIndices(idx), False)
                            Next
                        End If
                        boPtr = False
                        Exit For
                    End If
                Next
            End If
            If boBlock Then
                iStep = 1
                idx = 1
                iCount = lstFam2.SelectedItems.Count
                If iCount > 1 Then
                    iFirst = lstFam2.SelectedIndices(0)
                    For j = 1 To iCount - 1
                        If boBlk AndAlso lstFam2.SelectedIndices(j) = iFirst + iStep Then
                            iStep += 1
                            idx = j + 1
                        Else
                            boBlk = False
                            lstFam2.SetSelected(lstFam2.SelectedIndices(idx), False)
                        End If
                    Next
                End If
            End If
            boRet = boRet AndAlso boBlk AndAlso boPtr
            boBlk = True
            boPtr = True
            iCount = lstFamN.SelectedItems.Count
            If bo1ZeiN Then
                If iCount > 1 Then
                    For j = iCount - 1 To 1 Step -1
                        lstFamN.SetSelected(lstFamN.SelectedIndices(j), False)
                    Next
                    boBlk = False
                End If
            Else
                If iCount > 1 Then
                    For j = 0 To iCount - 1
                        sItem = CStr(lstFamN.Items(lstFamN.SelectedIndices(j)))
                        If lstFamN.SelectedIndices(j) > 0 AndAlso sItem.Length > 5 AndAlso _
                            -1 < Array.IndexOf(sPtrF, sItem.Substring(0, 6)) Then
                            If j = 0 Then
                                idx = lstFamN.SelectedIndices(j)
                                lstFamN.ClearSelected()
                                lstFamN.SetSelected(idx, True)
                            Else
                                idx = j
                                For k As Integer = idx To iCount - 1
                                    lstFamN.SetSelected(lstFamN.SelectedIndices(idx), False)
                                Next
                            End If
                            boPtr = False
                            Exit For
                        End If
                    Next
                End If
                If boBlock Then
                    iStep = 1
                    idx = 1
                    iCount = lstFamN.SelectedItems.Count
                    If iCount > 1 Then
                        iFirst = lstFamN.SelectedIndices(0)
                        For j = 1 To iCount - 1
                            If boBlk AndAlso lstFamN.SelectedIndices(j) = iFirst + iStep Then
                                iStep += 1
                                idx = j + 1
                            Else
                                boBlk = False
                                lstFamN.SetSelected(lstFamN.SelectedIndices(idx), False)
                            End If
                        Next
                    End If
                End If
            End If
        End If
        ' The result of the N list is combined here with the result of the 2 list.
        boRet = boRet AndAlso boBlk AndAlso boPtr
        If Not boRet Then
            WriteTss(GedDup.lMs(138))
        End If
        Return boRet
    End Function

    ''' <summary>
    ''' Counts the subordinate lines that follow idx, or the first selected line when idx is -1, and
    ''' stops at the first line whose first character sorts before "2". Any cLb other than "N" uses
    ''' the 2 lists. Example: "1 BIRT", "2 DATE", "2 PLAC", "1 DEAT" with idx 0 gives 2.
    ''' </summary>
    Private Function GetSubTags_Pointer_LiBo(ByVal idx As Integer, ByVal cIF As Char, ByVal cLb As Char) As _
        Integer
        Dim j As Integer
        Dim iCount As Integer = 0
        j = idx
        If cLb = "N"c Then
            If cIF = "I"c Then
                If j = -1 Then
                    j = lstIndiN.SelectedIndices(0)
                End If
                Do While j < lstIndiN.Items.Count - 1
                    j += 1
                    If lstIndiN.Items(j).ToString.Substring(0, 1) < "2"c Then
                        Exit Do
                    Else
                        iCount += 1
                    End If
                Loop
            Else ' F
                If j = -1 Then
                    j = lstFamN.SelectedIndices(0)
                End If
                Do While j < lstFamN.Items.Count - 1
                    j += 1
                    If lstFamN.Items(j).ToString.Substring(0, 1) < "2"c Then
                        Exit Do
                    Else
                        iCount += 1
                    End If
                Loop
            End If
        Else ' B
            If cIF = "I"c Then
                If j = -1 Then
                    j = lstIndi2.SelectedIndices(0)
                End If
                Do While j < lstIndi2.Items.Count - 1
                    j += 1
                    ' Lines starting with two spaces are deleted from lstIndi2 and from aColI2 at
                    ' the same index, so the two stay aligned. j is stepped back so the line that
                    ' moves into that index is checked next.
                    If lstIndi2.Items(j).ToString.StartsWith("  ") Then
                        lstIndi2.Items.RemoveAt(j)
                        aColI2.RemoveAt(j)
                        j -= 1
                    ElseIf lstIndi2.Items(j).ToString.Substring(0, 1) < "2" Then
                        Exit Do
                    Else
                        iCount += 1
                    End If
                Loop
            Else 'F
                If j = -1 Then
                    j = lstFam2.SelectedIndices(0)
                End If
                Do While j < lstFam2.Items.Count - 1
                    j += 1
                    If lstFam2.Items(j).ToString.Substring(0, 1) < "2"c Then
                        Exit Do
                    Else
                        iCount += 1
                    End If
                Loop
            End If
        End If
        Return iCount
    End Function


#End Region

End Class
