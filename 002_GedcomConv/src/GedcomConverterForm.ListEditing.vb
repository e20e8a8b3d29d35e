Partial Public Class GedcomConverterForm

#Region "Enabled options and field colours"
    ''' <summary>
    ''' One handler serves every option box and recomputes all dependent Enabled states on each
    ''' change, not just the one that fired, so the panels always match the boxes after any single
    ''' click or programmatic change. Some targets depend on more than one box, and one box can
    ''' drive several targets.
    ''' </summary>
    Private Sub SetOptEnabled(sender As Object, e As EventArgs) Handles chkSourRec.CheckedChanged, chkSourRec2.CheckedChanged,
            chkDateYear_YY.CheckedChanged, chkDateEliFill.CheckedChanged, chkDateStruk.CheckedChanged, chkDateSepa.CheckedChanged,
            chkDateFill.CheckedChanged, chkDateText.CheckedChanged, chkEliNameText.CheckedChanged, chkEliTxtKlam.CheckedChanged,
            chkDelPlac1.CheckedChanged, chkPathFile.CheckedChanged, chkNachnameG.CheckedChanged, chkRefnCreat.CheckedChanged,
            chkIndiId2Refn.CheckedChanged, chkFamId2Refn.CheckedChanged, chkNoteId2Refn.CheckedChanged, chkSourId2Refn.CheckedChanged,
            chkRepoId2Refn.CheckedChanged, chkObjeId2Refn.CheckedChanged, chkMoveText.CheckedChanged, chkMoveTag.CheckedChanged,
            chkXchText.CheckedChanged, chkOrphanRecs.CheckedChanged, chkMultiRec.CheckedChanged, chkModNrTag.CheckedChanged
        pnlSourRec.Enabled = chkSourRec.Checked
        cmdSourText.Enabled = chkSourRec2.Checked
        nudDateYear_YY.Enabled = chkDateYear_YY.Checked
        chkDateEliList.Enabled = chkDateEliFill.Checked
        ' Both the list box and the format panel follow the same structure option.
        chkDateTextList33.Enabled = chkDateStruk.Checked
        pnlDateForm.Enabled = chkDateStruk.Checked
        pnlDateSepa.Enabled = chkDateSepa.Checked
        pnlDateFill.Enabled = chkDateFill.Checked
        ' The shared date list stays usable while either the separator option or the fill option
        ' is on, and is disabled only when both are off.
        chkDateList.Enabled = chkDateSepa.Checked OrElse chkDateFill.Checked
        chkDateTextList32.Enabled = chkDateText.Checked
        pnlEliNameText.Enabled = chkEliNameText.Checked
        lblEliTxtKlam.Enabled = chkEliTxtKlam.Checked
        txtEliTxtKlam.Enabled = chkEliTxtKlam.Checked
        nudDelPlac.Enabled = chkDelPlac1.Checked
        chkPathFileInet.Enabled = chkPathFile.Checked
        chkSZchange.Enabled = chkNachnameG.Checked
        ' The delete panel stays enabled while at least one of the six Id2Refn boxes is checked.
        pnlRefnDel.Enabled = chkIndiId2Refn.Checked OrElse chkFamId2Refn.Checked OrElse chkNoteId2Refn.Checked OrElse
                             chkSourId2Refn.Checked OrElse chkRepoId2Refn.Checked OrElse chkObjeId2Refn.Checked
        chkRefnDelAll.Enabled = chkRefnCreat.Checked
        pnlMtLb.Enabled = chkMoveText.Checked
        ' This label is shown or hidden rather than enabled or disabled.
        lblMtagMsg.Visible = chkMoveTag.Checked
        pnlMtagLb.Enabled = chkMoveTag.Checked
        pnlXchText.Enabled = chkXchText.Checked
        pnlOrphanRecs.Enabled = chkOrphanRecs.Checked
        pnlMultiRec.Enabled = chkMultiRec.Checked
        pnlModNrTag.Enabled = chkModNrTag.Checked
    End Sub

    ''' <summary>
    ''' The handler is also bound to the option box, so both labels are recoloured when the option
    ''' is toggled as well as when either text changes. A red label marks an empty field.
    ''' </summary>
    Private Sub TxtEliNameText_TextChanged(sender As Object, e As EventArgs) Handles txtEliNameTextA.TextChanged, txtEliNameTextE.TextChanged, chkEliNameText.CheckedChanged
        lblEliNameTextA.ForeColor = IIf(txtEliNameTextA.Text.Length > 0, SystemColors.ControlText, Color.Red)
        lblEliNameTextE.ForeColor = IIf(txtEliNameTextE.Text.Length > 0, SystemColors.ControlText, Color.Red)
    End Sub

    Private Sub TxtEliTxtKlam_TextChanged(sender As Object, e As EventArgs) Handles txtEliTxtKlam.TextChanged
        lblEliTxtKlam.ForeColor = IIf(txtEliTxtKlam.Text.Length > 0, SystemColors.ControlText, Color.Red)
    End Sub

    ''' <summary>
    ''' The tags of "change text of" are separated by ";"; an empty field is marked.
    ''' </summary>
    Private Sub TxtModTextVon_TextChanged(sender As Object, e As EventArgs) Handles txtModTextVon.TextChanged
        ' Separators and surrounding blanks are removed before the length test, so a field such as
        ' " ; ; " counts as empty and turns pink.
        txtModTextVon.BackColor = IIf(txtModTextVon.Text.Replace(";", "").Trim.Length > 0, SystemColors.Window, Color.Pink)
    End Sub
#End Region

#Region "Lists: common"
    ''' <summary>
    ''' A new entry goes directly below the selected one. For example, with index 2 selected it
    ''' lands at index 3. With no selection it is appended at the end.
    ''' </summary>
    Private Sub InsertItem(ByVal lb As ListBox, ByVal sItem As String)
        If lb.SelectedIndex >= 0 Then
            lb.Items.Insert(lb.SelectedIndex + 1, sItem)
        Else
            lb.Items.Add(sItem)
        End If
    End Sub

    ''' <summary>
    ''' Moves the marked entry: "F" first, "U" one up, "D" one down, "L" last.
    ''' </summary>
    Private Sub MoveItem(ByVal lb As ListBox, ByVal cWhere As Char)
        ' Nothing happens without a selection. Any code other than "F", "U" or "D" acts as "L".
        Dim i As Integer = lb.SelectedIndex
        If i < 0 Then Exit Sub
        ' The target is computed on the full list and the item is then removed and reinserted. For
        ' a list of 4 with i = 1 and "D", j = 2, and after removal the item is inserted at 2. For
        ' "L", j = Count - 1, which equals the shortened count, so Insert appends. Moving down
        ' from the last row gives j = i and leaves it in place.
        Dim j As Integer
        Select Case cWhere
            Case "F"c : j = 0
            Case "U"c : j = Math.Max(0, i - 1)
            Case "D"c : j = Math.Min(lb.Items.Count - 1, i + 1)
            Case Else : j = lb.Items.Count - 1
        End Select
        Dim o As Object = lb.Items(i)
        lb.Items.RemoveAt(i)
        lb.Items.Insert(j, o)
        ' The moved item stays selected, so repeated clicks keep moving the same entry.
        lb.SelectedIndex = j
    End Sub

    Private Function JoinLines(ByVal tbs() As TextBox) As String
        ' Empty boxes are skipped, so positions collapse. Boxes "A", "", "B" give "A#B", and
        ' SplitLines later fills them back as "A", "B", "".
        Return String.Join("#", (From t In tbs Where t.Text.Length > 0 Select t.Text).ToArray)
    End Function

    ''' <summary>
    ''' Boxes beyond the number of pieces are cleared, and pieces beyond the number of boxes are
    ''' dropped. An empty string yields one empty piece, so every box is cleared.
    ''' </summary>
    Private Sub SplitLines(ByVal sTxt As String, ByVal tbs() As TextBox)
        Dim s() As String = sTxt.Split("#"c)
        For i As Integer = 0 To tbs.Length - 1
            tbs(i).Text = If(i < s.Length, s(i), "")
        Next
    End Sub
#End Region

#Region "Lists: text groups"
    Private Sub CmdIn2Lb_Click(sender As Object, e As EventArgs) Handles cmdIn2Lb.Click
        Dim grp As Byte = _currentDataType
        Dim sItem As String
        ' EliminatedGroups is searched with the group number as text. Those groups store only the
        ' second field, with no separator.
        If Array.IndexOf(EliminatedGroups, grp.ToString) >= 0 Then
            sItem = txtNam2.Text
        ElseIf txtNam1.Text.Length = 0 Then
            sItem = ""
        ElseIf grp = iCntTxt Then
            ' The group iCntTxt keeps a third value after "°", giving "first" & PairSeparator &
            ' "second°third".
            sItem = txtNam1.Text & PairSeparator & txtNam2.Text & "°" & txtNam3.Text
        Else
            sItem = txtNam1.Text & PairSeparator & txtNam2.Text
        End If
        ' An empty entry only shows Messages(9) on the status line; the list and the input boxes
        ' stay unchanged.
        If sItem.Length = 0 Then
            WriteTss(Messages(9))
            Exit Sub
        End If
        InsertItem(lstTextDef, sItem)
        txtNam1.Text = "" : txtNam2.Text = "" : txtNam3.Text = ""
        TextListChanged()
    End Sub

    Private Sub CmdLb2In_Click(sender As Object, e As EventArgs) Handles cmdLb2In.Click
        Dim i As Integer = lstTextDef.SelectedIndex
        If i < 0 Then Exit Sub
        Dim s As String = lstTextDef.Items(i).ToString
        Dim p As Integer = s.IndexOf(PairSeparator)
        ' Entries without a separator, or from eliminated groups, go whole into the second field.
        If Array.IndexOf(EliminatedGroups, _currentDataType.ToString) >= 0 OrElse p < 0 Then
            txtNam2.Text = s
        Else
            txtNam1.Text = s.Substring(0, p)
            Dim sR As String = s.Substring(p + PairSeparator.Length)
            ' Only the first "°" splits. For example, "A" & PairSeparator & "B°C" gives A, B and C
            ' in the three fields.
            If _currentDataType = iCntTxt AndAlso sR.IndexOf("°") > -1 Then
                txtNam2.Text = sR.Substring(0, sR.IndexOf("°"))
                txtNam3.Text = sR.Substring(sR.IndexOf("°") + 1)
            Else
                txtNam2.Text = sR
            End If
        End If
        lstTextDef.Items.RemoveAt(i)
        ' i never exceeds the shortened count, so this selects the entry just above the removed
        ' one. Removing index 3 selects 2, and removing index 0 gives -1, which clears the
        ' selection.
        lstTextDef.SelectedIndex = Math.Min(i, lstTextDef.Items.Count) - 1
        TextListChanged()
    End Sub

    ''' <summary>
    ''' Unlike CmdLb2In_Click, this discards the entry without copying it back to the input boxes.
    ''' </summary>
    Private Sub CmdLstLoe_Click(sender As Object, e As EventArgs) Handles cmdLstLoe.Click
        If lstTextDef.SelectedIndex < 0 Then Exit Sub
        lstTextDef.Items.RemoveAt(lstTextDef.SelectedIndex)
        TextListChanged()
    End Sub

    Private Sub CmdSrtText_Click(sender As Object, e As EventArgs) Handles SortFirstButton.Click, SortUpButton.Click, SortDownButton.Click, cmdSrtLst.Click
        ' The sender is mapped to a direction code. cmdSrtLst, and any other sender, falls through
        ' to "L".
        MoveItem(lstTextDef, IIf(sender Is SortFirstButton, "F"c, IIf(sender Is SortUpButton, "U"c, IIf(sender Is SortDownButton, "D"c, "L"c))))
        TextListChanged()
    End Sub

    ''' <summary>
    ''' The list of the group shown goes back into its table.
    ''' </summary>
    Private Sub TextListChanged()
        ' Every add, remove or move in this group ends here, so the table for the current group is
        ' rewritten from the list box after each edit. The status line then shows the new entry
        ' count.
        TransFrm2Arr(_currentDataType)
        SetTextOptColor("L"c)
        WriteTss(InsDat(Messages(63), CStr(lstTextDef.Items.Count), "", "", ""))
    End Sub
#End Region

#Region "Lists: move text"
    Private Function MtAlt() As TextBox()
        ' A new array is built on each call. Its order fixes which joined line goes to which box.
        Return {txtAlt1, txtAlt2, txtAlt3, txtAlt4, txtAlt5}
    End Function

    Private Function MtNeu() As TextBox()
        Return {txtNeu1, txtNeu2, txtNeu3, txtNeu4, txtNeu5}
    End Function

    Private Sub CmdMtIn2Lb_Click(sender As Object, e As EventArgs) Handles cmdMtIn2Lb.Click
        Dim sOld As String = JoinLines(MtAlt())
        ' Only the old-text side is required. The new-text side may be empty, leaving an entry
        ' that ends in PairSeparator.
        If sOld.Length = 0 Then
            WriteTss(Messages(9))
            Exit Sub
        End If
        InsertItem(lstMovText, sOld & PairSeparator & JoinLines(MtNeu()))
        ClearLiBoMt()
        MoveTextListChanged()
    End Sub

    Private Sub CmdMtLb2In_Click(sender As Object, e As EventArgs) Handles cmdMtLb2In.Click
        Dim i As Integer = lstMovText.SelectedIndex
        If i < 0 Then Exit Sub
        ' Appending one separator before splitting guarantees that s(1) exists even for an entry
        ' without one, so the new-text boxes are then cleared. Any pieces after s(1) are ignored.
        Dim s() As String = (lstMovText.Items(i).ToString & PairSeparator).Split({PairSeparator}, StringSplitOptions.None)
        SplitLines(s(0), MtAlt())
        SplitLines(s(1), MtNeu())
        lstMovText.Items.RemoveAt(i)
        lstMovText.SelectedIndex = Math.Min(i, lstMovText.Items.Count) - 1
        MoveTextListChanged()
    End Sub

    Private Sub CmdMtLstLoe_Click(sender As Object, e As EventArgs) Handles cmdMtLstLoe.Click
        If lstMovText.SelectedIndex < 0 Then Exit Sub
        lstMovText.Items.RemoveAt(lstMovText.SelectedIndex)
        MoveTextListChanged()
    End Sub

    ''' <summary>
    ''' Only the input boxes are cleared; the list and its table stay unchanged.
    ''' </summary>
    Private Sub CmdMtLoeEin_Click(sender As Object, e As EventArgs) Handles cmdMtLoeEin.Click
        ClearLiBoMt()
    End Sub

    Private Sub CmdMtSrt_Click(sender As Object, e As EventArgs) Handles cmdMtSrtFst.Click, cmdMtSrtUp.Click, cmdMtSrtDwn.Click, cmdMtSrtLst.Click
        MoveItem(lstMovText, IIf(sender Is cmdMtSrtFst, "F"c, IIf(sender Is cmdMtSrtUp, "U"c, IIf(sender Is cmdMtSrtDwn, "D"c, "L"c))))
        MoveTextListChanged()
    End Sub

    Private Sub MoveTextListChanged()
        ' The list is written back and recoloured after every edit, matching the text-group flow.
        TransLiBoMoveText2Arr(sConvMO)
        SetMoveTextColor("L"c)
        WriteTss(InsDat(Messages(63), CStr(lstMovText.Items.Count), "", "", ""))
    End Sub
#End Region

#Region "Lists: move tag"
    Private Function MtagAlt() As TextBox()
        Return {txtAltTg0, txtAltTg1, txtAltTg2, txtAltTg3, txtAltTg4}
    End Function

    Private Function MtagNeu() As TextBox()
        Return {txtNeuTg0, txtNeuTg1, txtNeuTg2, txtNeuTg3, txtNeuTg4}
    End Function

    ''' <summary>
    ''' Each level keeps its place: "INDI#_CUE##" means record INDI, level-1 tag _CUE.
    ''' </summary>
    Private Sub CmdMtagIn2Lb_Click(sender As Object, e As EventArgs) Handles cmdMtagIn2Lb.Click
        ' Unlike JoinLines, empty boxes keep their slot so each tag stays at its level, and only
        ' trailing "#" are trimmed. For example, boxes "INDI", "", "_X", "", "" give "INDI##_X".
        Dim sOld As String = String.Join("#", (From t In MtagAlt() Select t.Text).ToArray).TrimEnd("#"c)
        ' The entry is rejected only when every old-side box is blank.
        If sOld.Replace("#", "").Length = 0 Then
            WriteTss(Messages(9))
            Exit Sub
        End If
        InsertItem(lstMovTag, sOld & PairSeparator & String.Join("#", (From t In MtagNeu() Select t.Text).ToArray).TrimEnd("#"c))
        ClearLiBoMtag()
        MoveTagListChanged()
    End Sub

    Private Sub CmdMtagLb2In_Click(sender As Object, e As EventArgs) Handles cmdMtagLb2In.Click
        Dim i As Integer = lstMovTag.SelectedIndex
        If i < 0 Then Exit Sub
        ' The same appended-separator split is used here. Because empty middle pieces survive the
        ' split, SplitLines returns each tag to its original level box.
        Dim s() As String = (lstMovTag.Items(i).ToString & PairSeparator).Split({PairSeparator}, StringSplitOptions.None)
        SplitLines(s(0), MtagAlt())
        SplitLines(s(1), MtagNeu())
        lstMovTag.Items.RemoveAt(i)
        lstMovTag.SelectedIndex = Math.Min(i, lstMovTag.Items.Count) - 1
        MoveTagListChanged()
    End Sub

    Private Sub CmdMtagLstLoe_Click(sender As Object, e As EventArgs) Handles cmdMtagLstLoe.Click
        If lstMovTag.SelectedIndex < 0 Then Exit Sub
        lstMovTag.Items.RemoveAt(lstMovTag.SelectedIndex)
        MoveTagListChanged()
    End Sub

    Private Sub CmdMtagLoeEin_Click(sender As Object, e As EventArgs) Handles cmdMtagLoeEin.Click
        ClearLiBoMtag()
    End Sub

    Private Sub CmdMtagSrt_Click(sender As Object, e As EventArgs) Handles cmdMtagSrtFst.Click, cmdMtagSrtUp.Click, cmdMtagSrtDwn.Click, cmdMtagSrtLst.Click
        MoveItem(lstMovTag, IIf(sender Is cmdMtagSrtFst, "F"c, IIf(sender Is cmdMtagSrtUp, "U"c, IIf(sender Is cmdMtagSrtDwn, "D"c, "L"c))))
        MoveTagListChanged()
    End Sub

    Private Sub MoveTagListChanged()
        TransLiBoMoveTag2Arr(sConvMGO)
        SetMoveTagColor("L"c)
        WriteTss(InsDat(Messages(63), CStr(lstMovTag.Items.Count), "", "", ""))
    End Sub
#End Region

#Region "Lists: exchange text"
    ''' <summary>
    ''' Entry: get-text |=| put-text |=| I (INDI to FAM) or F |=| H or W.
    ''' </summary>
    Private Sub CmdXtIn2Lb_Click(sender As Object, e As EventArgs) Handles cmdXtIn2Lb.Click
        ' Both sides are required here, unlike the move-text list. Each side is joined without
        ' gaps.
        Dim sI As String = JoinLines({txtI1, txtI2, txtI3})
        Dim sF As String = JoinLines({txtF1, txtF2, txtF3})
        If sI.Length = 0 OrElse sF.Length = 0 Then
            WriteTss(Messages(9))
            Exit Sub
        End If
        If rdbXchDir1.Checked Then
            InsertItem(lstXchText, sI & PairSeparator & sF & PairSeparator & "I" & PairSeparator & IIf(rdbXchPer1.Checked, "H", "W"))
        Else
            InsertItem(lstXchText, sF & PairSeparator & sI & PairSeparator & "F" & PairSeparator & IIf(rdbXchPer1.Checked, "H", "W"))
        End If
        ClearLiBoXt()
        XchTextListChanged()
    End Sub

    Private Sub CmdXtLb2In_Click(sender As Object, e As EventArgs) Handles cmdXtLb2In.Click
        Dim i As Integer = lstXchText.SelectedIndex
        If i < 0 Then Exit Sub
        ' Three separators are appended so that s(2) and s(3) always exist. A short entry is then
        ' read as direction "I" and "H", because only an exact "F" or "W" selects the other
        ' buttons.
        Dim s() As String = (lstXchText.Items(i).ToString & PairSeparator & PairSeparator & PairSeparator).Split({PairSeparator}, StringSplitOptions.None)
        rdbXchDir1.Checked = s(2) <> "F"
        rdbXchDir2.Checked = s(2) = "F"
        rdbXchPer1.Checked = s(3) <> "W"
        rdbXchPer2.Checked = s(3) = "W"
        SplitLines(IIf(s(2) = "F", s(1), s(0)), {txtI1, txtI2, txtI3})
        SplitLines(IIf(s(2) = "F", s(0), s(1)), {txtF1, txtF2, txtF3})
        lstXchText.Items.RemoveAt(i)
        lstXchText.SelectedIndex = Math.Min(i, lstXchText.Items.Count) - 1
        XchTextListChanged()
    End Sub

    Private Sub CmdXtLstLoe_Click(sender As Object, e As EventArgs) Handles cmdXtLstLoe.Click
        If lstXchText.SelectedIndex < 0 Then Exit Sub
        lstXchText.Items.RemoveAt(lstXchText.SelectedIndex)
        XchTextListChanged()
    End Sub

    Private Sub CmdXtLoeEin_Click(sender As Object, e As EventArgs) Handles cmdXtLoeEin.Click
        ClearLiBoXt()
    End Sub

    ''' <summary>
    ''' Every exchange-list edit is written back to its table and the count is shown on the status
    ''' line.
    ''' </summary>
    Private Sub XchTextListChanged()
        TransLiBoXchText2Arr(sConvXO)
        SetXchTextColor("L"c)
        WriteTss(InsDat(Messages(63), CStr(lstXchText.Items.Count), "", "", ""))
    End Sub
#End Region

End Class
