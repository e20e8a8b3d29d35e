' Sync window: a pair of persons from two GEDCOM files side by side; lines are copied, replaced,
' chained or deleted from one record to the other, the records and both files are saved.
Partial Public Class frmSync
    Inherits System.Windows.Forms.Form

#Region "start, pair, lists"
    ''' <summary>
    ''' The four lists are owner-drawn by DrawItemHandler, which reads the colour arrays that
    ''' SetColors fills, so a list added to the window needs a handler here and an entry in
    ''' DrawItemHandler's lookup.
    ''' </summary>
    Private Sub FrmSync_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AddHandler lstIndi1.DrawItem, AddressOf DrawItemHandler
        AddHandler lstIndi2.DrawItem, AddressOf DrawItemHandler
        AddHandler lstFam1.DrawItem, AddressOf DrawItemHandler
        AddHandler lstFam2.DrawItem, AddressOf DrawItemHandler
        boSaveRec = False : boSaveFile = False : boChangeRec = False : boSaveSync = False
        boMsgClr = True
        boMarkACS = Not Sopt.chkAutoCopyLines.Checked
        lblSyncActCol7.Visible = boMarkACS
        ' Each of the four characters switches one family-display flag; padding with "0" lets a
        ' short value such as "1" (read as "1000", turning on boFamc only) be indexed without
        ' error, with missing positions off.
        Dim s As String = sSyncEgPk.PadRight(4, "0"c)
        boFamc = s(0) = "1"c : boFams = s(1) = "1"c : boHW = s(2) = "1"c : boChil = s(3) = "1"c
        ShowFamButtons()
        VisibilityOfButtons()
        lblZielDup.Text = lMs(35) & "<" & iAnzGd + 1
        ListBoxSetup(iFontSize(2))
        sGedFiNaS = sGedFile
        sGedFiNaS2 = sGedFile2
        ' Both output names are built from the inputs, so SaveFile reads the original files and
        ' writes separate "_syn.ged" files.
        sGedFiNaN = GetNewFiNa(sGedFiNaS)
        sGedFiNaN2 = GetNewFiNa(sGedFiNaS2)
        ' The sync log name is derived from the duplicate log; if sLogFile does not contain
        ' "_dup.log", Replace leaves it unchanged.
        sSyncFile = sLogFile.Replace("_dup.log", "_syn.log")
        My.Forms.GedDup.FileBackup(sGedFiNaN)
        My.Forms.GedDup.FileBackup(sGedFiNaN2)
        My.Forms.GedDup.FileBackup(sSyncFile)
        lblGedNew.Text = lMs(133) & Path.GetFileName(sGedFiNaN) & " / " & Path.GetFileName(sGedFiNaN2)
        lblGedNew.ForeColor = SystemColors.ControlText
        tssLabIF.Text = InsDat(lMs(135), aIndiId.Count & "/" & aIndiId2.Count, aFamId.Count & "/" & aFamId2.Count)
        cmdNoDup.Enabled = My.Forms.GedDup.cmdNoDup.Enabled
        cmdNoDup.Text = "NoDup: " & iNoDup
        cmdEditTodo.Enabled = File.Exists(sTodoFile)
        cmdSyncLog.Enabled = False
        cmdGedTmp.Enabled = False
        cmdEditLog.Enabled = File.Exists(sLogFile)
        boChainVor = rdbChainBefor.Checked
        boProcI = rdbBasePers.Checked
        SetColorButton()
        iShow = 0
        ' txtZielDup is one-based and is clamped to 0..iAnzGd-1: with 5 pairs, "0" gives 0 and "9"
        ' gives 4. Non-numeric text leaves the first pair.
        If IsNumeric(txtZielDup.Text) Then iShow = Math.Max(0, Math.Min(iAnzGd - 1, CInt(txtZielDup.Text) - 1))
        ShowPair(iShow)
    End Sub

    ''' <summary>
    ''' For "fam.ged" this gives "fam_syn.ged" in the same folder.
    ''' </summary>
    Private Function GetNewFiNa(ByVal sFina As String) As String
        Return Path.Combine(Path.GetDirectoryName(sFina), Path.GetFileNameWithoutExtension(sFina) & "_syn.ged")
    End Function

    ''' <summary>
    ''' Loads pair i: the person of file 1 and of file 2 into the record buffers and the lists.
    ''' </summary>
    Public Sub ShowPair(ByVal i As Integer)
        If iAnzGd = 0 Then Exit Sub
        ' Out-of-range requests from the step buttons are clamped rather than refused, so stepping
        ' past the end stays on the last pair.
        iShow = Math.Max(0, Math.Min(iAnzGd - 1, i))
        ' The four lists per file run in parallel, one entry per buffered record. Clearing them
        ' together keeps them aligned and makes the person added next sit at index 0, which
        ' FillIndi reads.
        aBuffDat.Clear() : aBuffId.Clear() : aBuffIdx.Clear() : aBuffTyp.Clear()
        aBuffDat2.Clear() : aBuffId2.Clear() : aBuffIdx2.Clear() : aBuffTyp2.Clear()
        ' Each pair entry of iGedDup is mapped through arrGedDup.IndexOf to a column of sGedDupId,
        ' whose row 0 holds the person id.
        BufferCheckAndAdd(sGedDupId(0, arrGedDup.IndexOf(iGedDup(0, iShow))), "I"c, 1)
        BufferCheckAndAdd(sGedDupId(0, arrGedDup.IndexOf(iGedDup(1, iShow))), "I"c, 2)
        txtZielDup.Text = CStr(iShow + 1)
        FillIndi(True)
        StateRecInit()
        ' A freshly loaded pair counts as unchanged.
        boChangeRec = False
    End Sub

    ''' <summary>
    ''' Buffer index of record sId of file 1 or 2; a record not buffered yet is taken from the
    ''' file's records. -1 when unknown.
    ''' </summary>
    Private Function BufferCheckAndAdd(ByVal sId As String, ByVal cIF As Char, ByVal iFile As Integer) As Integer
        ' Any iFile other than 1 selects the file-2 lists.
        Dim aDat As ArrayList = If(iFile = 1, aBuffDat, aBuffDat2)
        Dim aId As ArrayList = If(iFile = 1, aBuffId, aBuffId2)
        Dim aIdx As ArrayList = If(iFile = 1, aBuffIdx, aBuffIdx2)
        Dim aTyp As ArrayList = If(iFile = 1, aBuffTyp, aBuffTyp2)
        Dim aRecId As ArrayList, aRecDat As ArrayList
        ' An entry matches only when both id and type agree, so an id buffered as a person is not
        ' returned for a family lookup.
        For idx As Integer = 0 To aId.Count - 1
            If CStr(aId(idx)) = sId AndAlso CStr(aTyp(idx)) = cIF Then Return idx
        Next
        If cIF = "I"c Then
            aRecId = If(iFile = 1, aIndiId, aIndiId2) : aRecDat = If(iFile = 1, aIndiDat, aIndiDat2)
        Else
            aRecId = If(iFile = 1, aFamId, aFamId2) : aRecDat = If(iFile = 1, aFamDat, aFamDat2)
        End If
        Dim i As Integer = aRecId.IndexOf(sId)
        ' An unknown id returns -1 and adds nothing to the buffer.
        If i < 0 Then Return -1
        ' The record's position i in the file's record list is kept in aBuffIdx so SaveRec can
        ' write the edited text back to the same slot. With one person already buffered, adding a
        ' family returns 1.
        aDat.Add(aRecDat(i)) : aId.Add(sId) : aIdx.Add(i) : aTyp.Add(CStr(cIF))
        Return aDat.Count - 1
    End Function

    Private Function GetList(ByVal cIF As Char, ByVal iFile As Integer) As ListBox
        ' Any cIF other than "I" selects a family list.
        If cIF = "I"c Then Return If(iFile = 1, lstIndi1, lstIndi2)
        Return If(iFile = 1, lstFam1, lstFam2)
    End Function

    ''' <summary>
    ''' Fills both person lists from the buffer (with the family lines the buttons ask for) and,
    ''' with boFam, the family choices.
    ''' </summary>
    Private Sub FillIndi(ByVal boFam As Boolean)
        ' With boFam False the family combos and their selections are kept, so only the person
        ' lists are rebuilt.
        For iFile As Integer = 1 To 2
            Dim lst As ListBox = GetList("I"c, iFile)
            Dim aDat As ArrayList = If(iFile = 1, aBuffDat, aBuffDat2)
            Dim cmb As ComboBox = If(iFile = 1, cmbFam1, cmbFam2)
            lst.BeginUpdate()
            lst.Items.Clear()
            ' Both statements after Then belong to the single-line If and run only when boFam is
            ' set.
            If boFam Then cmb.Items.Clear() : cmb.Text = ""
            If aDat.Count > 0 Then
                ' Only buffer entry 0 is shown, which ShowPair makes the pair's person.
                For Each s As String In CStr(aDat(0)).TrimEnd("¤"c).Split("¤"c)
                    lst.Items.Add(s)
                    ' "1 FAMS @F3@" gives "@F3@" as a family choice.
                    If boFam AndAlso s.StartsWith("1 FAMS ") Then cmb.Items.Add(s.Substring(7).Trim)
                    If (boFams AndAlso s.StartsWith("1 FAMS ")) OrElse (boFamc AndAlso s.StartsWith("1 FAMC ")) Then
                        ' Inline family lines go directly behind their FAMS or FAMC line, before
                        ' the next person line.
                        AddFamLines(lst, s.Substring(7).Trim, iFile)
                    End If
                Next
                If iFile = 1 Then lblI1.Text = CStr(aBuffId(0)) Else lblI2.Text = CStr(aBuffId2(0))
            End If
            lst.EndUpdate()
            ' Selecting index 0 in the cleared combo raises SelectedIndexChanged, which fills the
            ' family list for that side through FillFam.
            If boFam AndAlso cmb.Items.Count > 0 Then cmb.SelectedIndex = 0
        Next
        ' Without a family choice no SelectedIndexChanged follows, so the old family list is
        ' cleared here.
        If boFam AndAlso cmbFam1.Items.Count = 0 Then lstFam1.Items.Clear()
        If boFam AndAlso cmbFam2.Items.Count = 0 Then lstFam2.Items.Clear()
        SetColors()
    End Sub

    Private Sub AddFamLines(ByVal lst As ListBox, ByVal sFam As String, ByVal iFile As Integer)
        Dim aId As ArrayList = If(iFile = 1, aFamId, aFamId2)
        Dim aDat As ArrayList = If(iFile = 1, aFamDat, aFamDat2)
        Dim i As Integer = aId.IndexOf(sFam)
        ' A family id not in the file's records adds no inline lines.
        If i < 0 Then Exit Sub
        For Each s As String In CStr(aDat(i)).TrimEnd("¤"c).Split("¤"c)
            ' The family's own "0 ..." head line is skipped, so only its body appears under the
            ' person.
            If s.StartsWith("0 ") Then Continue For
            ' The two leading spaces mark inline lines: LineColor gives them 5, DeleteBlock
            ' removes them with the line above, and SyncCopy's and SyncAutoCopy's sub-line scans
            ' stop at them, since a space sorts below "1".
            lst.Items.Add("  " & s & GetHwc(s, iFile))
        Next
    End Sub

    ''' <summary>
    ''' " [name * date ...]" behind a HUSB, WIFE or CHIL line, as the buttons P and K ask for.
    ''' </summary>
    Private Function GetHwc(ByVal s As String, ByVal iFile As Integer) As String
        ' Only HUSB and WIFE lines (with boHW) and CHIL lines (with boChil) get a description; all
        ' other lines get "".
        If Not ((boHW AndAlso (s.StartsWith("1 HUSB") OrElse s.StartsWith("1 WIFE"))) OrElse (boChil AndAlso s.StartsWith("1 CHIL"))) Then Return ""
        Dim aId As ArrayList = If(iFile = 1, aIndiIdK, aIndiIdK2)
        Dim aDat As ArrayList = If(iFile = 1, aIndiDatK, aIndiDatK2)
        Dim i As Integer = aId.IndexOf(GetIdNo(s))
        ' An id missing from the short-form lists still yields " []". "¤" becomes a space so the
        ' description stays on one list line.
        Return " [" & If(i < 0, "", CStr(aDat(i)).Replace("¤", " ")) & "]"
    End Function

    Private Sub FillFam(ByVal iFile As Integer)
        Dim cmb As ComboBox = If(iFile = 1, cmbFam1, cmbFam2)
        Dim lst As ListBox = GetList("F"c, iFile)
        lst.BeginUpdate()
        lst.Items.Clear()
        If cmb.SelectedIndex > -1 Then
            ' Loading the chosen family into the buffer lets BufferModify and SaveRec later find
            ' and write it back.
            Dim i As Integer = BufferCheckAndAdd(cmb.Text, "F"c, iFile)
            If i > -1 Then
                For Each s As String In CStr(If(iFile = 1, aBuffDat, aBuffDat2)(i)).TrimEnd("¤"c).Split("¤"c)
                    lst.Items.Add(s & GetHwc(s, iFile))
                Next
            End If
        End If
        lst.EndUpdate()
        ' The label shows the combo text even when the family was not found and the list stays
        ' empty.
        If iFile = 1 Then lblF1.Text = cmb.Text Else lblF2.Text = cmb.Text
        SetColors()
    End Sub

    Private Sub CmbFam_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbFam1.SelectedIndexChanged, cmbFam2.SelectedIndexChanged
        FillFam(If(sender Is cmbFam1, 1, 2))
    End Sub
#End Region

#Region "colours"
    ''' <summary>
    ''' Colour of every line: 5 (blocked) head and family lines, 1 the same line on the other side,
    ''' 2 the same tag with another text, 3 (6 when marked for AutoCopy) the tag is missing there.
    ''' </summary>
    Private Sub SetColors()
        ' Persons are compared only with persons and families only with families. Refresh is
        ' needed because DrawItemHandler reads the colours only when a line is painted.
        SetColors2(lstIndi1, lstIndi2, aColI1, aColI2)
        SetColors2(lstFam1, lstFam2, aColF1, aColF2)
        lstIndi1.Refresh() : lstIndi2.Refresh() : lstFam1.Refresh() : lstFam2.Refresh()
    End Sub

    Private Sub SetColors2(ByVal lst1 As ListBox, ByVal lst2 As ListBox, ByVal aCol1 As ArrayList, ByVal aCol2 As ArrayList)
        ' Colours are rebuilt from scratch, one entry per list line in the same order, so they
        ' stay aligned with the items after any insert or delete.
        aCol1.Clear() : aCol2.Clear()
        For Each o As Object In lst1.Items
            aCol1.Add(LineColor(CStr(o), lst2))
        Next
        For Each o As Object In lst2.Items
            aCol2.Add(LineColor(CStr(o), lst1))
        Next
        ' The head line always gets 5, whatever LineColor returned for it.
        If aCol1.Count > 0 Then aCol1(0) = 5
        If aCol2.Count > 0 Then aCol2(0) = 5
    End Sub

    Private Function LineColor(ByVal s As String, ByVal lstO As ListBox) As Integer
        Dim sT As String = "", sV As String = "", sT2 As String = "", sV2 As String = ""
        If s.StartsWith(" ") Then Return 5
        If lstO.Items.Count = 0 Then Return 0
        ' Contains compares the full text, including any bracketed description.
        If lstO.Items.Contains(s) Then Return 1
        ' Descriptions are stripped before splitting, so "1 SEX M" against "1 SEX F" gives 2
        ' through the tag comparison.
        SplitTagMerkmal(sT, sV, Remove_Hwc_Name(s))
        For Each o As Object In lstO.Items
            ' Inline lines of the other side are never used as a tag match.
            If CStr(o).StartsWith(" ") Then Continue For
            SplitTagMerkmal(sT2, sV2, Remove_Hwc_Name(CStr(o)))
            If sT = sT2 Then Return 2
        Next
        ' Only level-1 lines can get 6, so a missing "2 DATE" line is 3 even when auto-copy
        ' marking is on.
        Return If(boMarkACS AndAlso s.StartsWith("1 "), 6, 3)
    End Function

    Private Sub DrawItemHandler(ByVal sender As Object, ByVal e As DrawItemEventArgs)
        Dim lst As ListBox = CType(sender, ListBox)
        ' Any list other than the first three falls through to aColF2.
        Dim aCol As ArrayList = If(lst Is lstIndi1, aColI1, If(lst Is lstIndi2, aColI2, If(lst Is lstFam1, aColF1, aColF2)))
        ' Index -1 arrives when an empty list is painted, so nothing is drawn then.
        If e.Index < 0 OrElse e.Index >= lst.Items.Count Then Exit Sub
        e.DrawBackground()
        ' A line beyond the colour array's end, for example between an item change and the next
        ' SetColors, is drawn with colour 0.
        Dim iCol As Integer = If(e.Index < aCol.Count, CInt(aCol(e.Index)), 0)
        ' Selected lines use the highlight text colour; other lines use cCol indexed by their
        ' colour number.
        Dim oBrush As Brush = If((e.State And DrawItemState.Selected) = DrawItemState.Selected, SystemBrushes.HighlightText, New SolidBrush(cCol(iCol)))
        e.Graphics.DrawString(CStr(lst.Items(e.Index)), e.Font, oBrush, e.Bounds.X, e.Bounds.Y)
        e.DrawFocusRectangle()
    End Sub
#End Region

#Region "actions"
    ''' <summary>
    ''' The record of list iFile (persons or families) back into its buffer; the record is marked
    ''' changed.
    ''' </summary>
    Private Sub BufferModify(ByVal cIF As Char, ByVal iFile As Integer)
        Dim lst As ListBox = GetList(cIF, iFile)
        If lst.Items.Count = 0 Then Exit Sub
        ' The record id is taken from the list's head line, and the existing buffer entry is found
        ' through BufferCheckAndAdd.
        Dim i As Integer = BufferCheckAndAdd(GetIdNo(CStr(lst.Items(0))), cIF, iFile)
        If i < 0 Then Exit Sub
        ' The lines are joined back into one "¤"-separated string with a trailing "¤", the form
        ' FillIndi and FillFam split with TrimEnd and Split.
        Dim s As String = String.Join("¤", ConvLB2SA(lst, "I"c)) & "¤"
        If cIF = "F"c Then s = String.Join("¤", ConvLB2SA(lst, "F"c)) & "¤"
        ' Only the buffer changes here; the file's record list keeps its old text until SaveRec.
        If iFile = 1 Then aBuffDat(i) = s Else aBuffDat2(i) = s
        StateRecModify()
        SetColors()
    End Sub

    Private Function CurIF() As Char
        ' The radio buttons decide whether actions work on the person or the family lists;
        ' clicking a list switches them.
        Return If(boProcI, "I"c, "F"c)
    End Function

    ''' <summary>
    ''' Copies (or with boReplace replaces) the selected lines of file iFrom into the record of the
    ''' other file: behind the selected target line, or at the end when level-1 copies need none.
    ''' </summary>
    Public Sub SyncCopy(ByVal iFrom As Integer, ByVal boReplace As Boolean)
        Dim cIF As Char = CurIF()
        Dim lstF As ListBox = GetList(cIF, iFrom)
        Dim lstT As ListBox = GetList(cIF, 3 - iFrom)
        Dim iIns As Integer
        De_Selected_Blank(lstF)
        ' Nothing is copied when the source has no selection, when its first selected line is the
        ' head line, or when the target record is empty.
        If lstF.SelectedIndices.Count = 0 OrElse lstF.SelectedIndices(0) = 0 OrElse lstT.Items.Count = 0 Then
            WriteActionMsg(InsDat(lMs(239), CStr(iFrom))) : Exit Sub
        End If
        If lstT.SelectedIndices.Count > 0 Then
            iIns = lstT.SelectedIndices(0)
        ElseIf Not boReplace AndAlso Sopt.chkCopyLvl1.Checked AndAlso CStr(lstF.SelectedItem).StartsWith("1 ") Then
            iIns = lstT.Items.Count - 1
        Else
            WriteActionMsg(InsDat(lMs(239), CStr(3 - iFrom))) : Exit Sub
        End If
        Dim aLines As New ArrayList
        For Each j As Integer In lstF.SelectedIndices
            aLines.Add(Remove_Hwc_Name(CStr(lstF.Items(j))))
            ' a single selected line brings its sub-lines
            If lstF.SelectedIndices.Count = 1 Then
                ' A single selected line brings the following lines whose first character is
                ' greater, so "1 BIRT" takes "2 DATE" and "2 PLAC" and stops at the next "1 ..."
                ' or at an inline line.
                Do While j + 1 < lstF.Items.Count AndAlso CStr(lstF.Items(j + 1)).Length > 0 AndAlso CStr(lstF.Items(j + 1))(0) > CStr(lstF.Items(lstF.SelectedIndices(0)))(0)
                    j += 1
                    aLines.Add(Remove_Hwc_Name(CStr(lstF.Items(j))))
                Loop
            End If
        Next
        ' The copy is refused when any copied line holds a pointer the target file lacks.
        If MissingPtr(aLines, 3 - iFrom) <> "" Then WriteActionMsg(InsDat(lMs(263), MissingPtr(aLines, 3 - iFrom))) : Exit Sub
        If boReplace Then
            ' The head line cannot be replaced.
            If iIns = 0 Then WriteActionMsg(InsDat(lMs(239), CStr(3 - iFrom))) : Exit Sub
            DeleteBlock(lstT, iIns)
            ' Stepping back one lets the new lines start where the removed block began: with the
            ' target at 4, the block goes and insertion starts at 4 again.
            iIns -= 1
        Else
            ' Without replacing, insertion moves past the target line's sub-lines: with "1 BIRT"
            ' at 2 and "2 DATE" at 3, iIns becomes 3 and the copy starts at 4.
            Do While iIns + 1 < lstT.Items.Count AndAlso CStr(lstT.Items(iIns + 1)).Length > 0 AndAlso CStr(lstT.Items(iIns + 1))(0) > "1"c
                iIns += 1
            Loop
        End If
        For k As Integer = 0 To aLines.Count - 1
            lstT.Items.Insert(iIns + 1 + k, aLines(k))
        Next
        lstF.ClearSelected() : lstT.ClearSelected()
        ' Only the target record changes, so only its buffer entry is rewritten.
        BufferModify(cIF, 3 - iFrom)
        WriteTss(InsDat(lMs(233), CStr(iFrom), CStr(3 - iFrom)))
    End Sub

    ''' <summary>
    ''' The first pointer of the lines that file iFile lacks ("" when it has them all).
    ''' </summary>
    Private Function MissingPtr(ByVal aLines As ArrayList, ByVal iFile As Integer) As String
        For Each s As String In aLines
            Dim sId As String = GetIdNo(s)
            ' Ids of two characters or fewer are not treated as pointers. BinarySearch returns
            ' correct results only while aAllId and aAllId2 are sorted.
            If sId.Length > 2 AndAlso If(iFile = 1, aAllId, aAllId2).BinarySearch(sId) < 0 Then Return sId
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Removes line idx of the list with all its sub-lines.
    ''' </summary>
    Private Sub DeleteBlock(ByVal lst As ListBox, ByVal idx As Integer)
        ' The removed line's level character is the bound: following lines that are inline or
        ' deeper are removed. Deleting "1 BIRT" at 3 with "2 DATE" at 4 and "1 DEAT" at 5 removes
        ' 3 and 4. idx stays fixed because each removal shifts the next line into it.
        Dim cLvl As Char = CStr(lst.Items(idx))(0)
        lst.Items.RemoveAt(idx)
        Do While idx < lst.Items.Count AndAlso (CStr(lst.Items(idx)).StartsWith(" ") OrElse CStr(lst.Items(idx))(0) > cLvl)
            lst.Items.RemoveAt(idx)
        Loop
    End Sub

    ''' <summary>
    ''' Deletes the selected lines (with sub-lines) of the record of file iFile.
    ''' </summary>
    Public Sub SyncDelete(ByVal iFile As Integer)
        Dim cIF As Char = CurIF()
        Dim lst As ListBox = GetList(cIF, iFile)
        De_Selected_Blank(lst)
        If lst.SelectedIndices.Count = 0 Then WriteActionMsg(InsDat(lMs(239), CStr(iFile))) : Exit Sub
        ' Working from the last selection back means removing a block never shifts the indices of
        ' selected lines still waiting.
        For j As Integer = lst.SelectedIndices.Count - 1 To 0 Step -1
            Dim idx As Integer = lst.SelectedIndices(j)
            Dim s As String = CStr(lst.Items(idx))
            ' The head line is never deleted, even when selected.
            If idx = 0 Then Continue For
            ' Lines whose first six characters appear in sPtrF end the action with a message
            ' unless the option allows deleting them.
            If Not Sopt.chkDelHWC.Checked AndAlso s.Length > 5 AndAlso Array.IndexOf(sPtrF, s.Substring(0, 6)) > -1 Then
                WriteActionMsg(lMs(244)) : Exit Sub
            End If
            ' The line is deselected before removal, so the selection does not move onto the line
            ' that takes its place.
            lst.SetSelected(idx, False)
            DeleteBlock(lst, idx)
        Next
        BufferModify(cIF, iFile)
        WriteTss(InsDat(lMs(234), CStr(iFile)))
    End Sub

    ''' <summary>
    ''' Joins the value of the selected line of file iFrom to the selected line of the other file,
    ''' with the chain text between, behind it or ("before") in front.
    ''' </summary>
    Public Sub SyncChain(ByVal iFrom As Integer)
        Dim cIF As Char = CurIF()
        Dim lstF As ListBox = GetList(cIF, iFrom)
        Dim lstT As ListBox = GetList(cIF, 3 - iFrom)
        Dim sT1 As String = "", sV1 As String = "", sT2 As String = "", sV2 As String = ""
        ' Exactly one line must be selected on each side, and the target must not be the head
        ' line.
        If lstF.SelectedIndices.Count <> 1 OrElse lstT.SelectedIndices.Count <> 1 OrElse lstT.SelectedIndices(0) = 0 Then
            WriteActionMsg(InsDat(lMs(239), CStr(3 - iFrom))) : Exit Sub
        End If
        Dim iT As Integer = lstT.SelectedIndices(0)
        SplitTagMerkmal(sT1, sV1, CStr(lstT.Items(iT)))
        SplitTagMerkmal(sT2, sV2, Remove_Hwc_Name(CStr(lstF.SelectedItem)))
        ' Chaining needs equal tags, a tag not listed in sNoChain (compared as the text after "1 "
        ' padded to 4, so "1 SEX" gives "SEX "), and a target value for which GetIdNo returns "".
        If sT1 <> sT2 OrElse Array.IndexOf(sNoChain, sT1.Substring(2).PadRight(4)) > -1 OrElse GetIdNo(sV1) <> "" Then
            WriteActionMsg(InsDat(lMs(141), sT1)) : Exit Sub
        End If
        ' With target "Anna", source "Maria" and chain text ", ", "after" gives "1 NAME Anna,
        ' Maria" and "before" gives "1 NAME Maria, Anna".
        lstT.Items(iT) = sT1 & " " & If(boChainVor, sV2 & txtChain.Text & sV1, sV1 & txtChain.Text & sV2)
        lstF.ClearSelected() : lstT.ClearSelected()
        BufferModify(cIF, 3 - iFrom)
        WriteTss(lMs(143))
    End Sub

    ''' <summary>
    ''' Copies every level-1 block of file iFrom whose tag the other record lacks.
    ''' </summary>
    Public Sub SyncAutoCopy(ByVal iFrom As Integer)
        Dim cIF As Char = CurIF()
        Dim lstF As ListBox = GetList(cIF, iFrom)
        Dim lstT As ListBox = GetList(cIF, 3 - iFrom)
        ' The choice relies on the colours from the last SetColors: 3 or 6 means the other record
        ' has no line with that tag.
        Dim aCol As ArrayList = If(cIF = "I"c, If(iFrom = 1, aColI1, aColI2), If(iFrom = 1, aColF1, aColF2))
        Dim iCnt As Integer = 0
        ' Without a target record there is nothing to add to.
        If lstT.Items.Count = 0 Then Exit Sub
        For j As Integer = 1 To lstF.Items.Count - 1
            Dim s As String = CStr(lstF.Items(j))
            ' Level-1 lines whose first six characters appear in sPtrHWCSC are never auto-copied.
            If s.StartsWith("1 ") AndAlso (CInt(aCol(j)) = 3 OrElse CInt(aCol(j)) = 6) AndAlso Array.IndexOf(sPtrHWCSC, s.Substring(0, Math.Min(6, s.Length))) < 0 Then
                Dim aBlk As New ArrayList From {Remove_Hwc_Name(s)}
                ' The block takes deeper lines only; an inline line or the next level-1 line ends
                ' it.
                Do While j + 1 < lstF.Items.Count AndAlso CStr(lstF.Items(j + 1))(0) > "1"c
                    j += 1
                    aBlk.Add(Remove_Hwc_Name(CStr(lstF.Items(j))))
                Loop
                ' a block with a pointer the other file lacks stays behind
                If MissingPtr(aBlk, 3 - iFrom) = "" Then lstT.Items.AddRange(aBlk.ToArray) : iCnt += 1
            End If
        Next
        ' The buffer is rewritten only when at least one block was added; the count is reported
        ' either way.
        If iCnt > 0 Then BufferModify(cIF, 3 - iFrom)
        WriteTss(InsDat(lMs(145), CStr(iCnt)))
    End Sub

    ''' <summary>
    ''' Edits the selected line of file iFile in the line window (value only; pointers must exist in
    ''' that file).
    ''' </summary>
    Public Sub SyncEditLine(ByVal iFile As Integer)
        Dim cIF As Char = CurIF()
        Dim lst As ListBox = GetList(cIF, iFile)
        Dim sT As String = "", sV As String = ""
        De_Selected_Blank(lst)
        If lst.SelectedIndices.Count <> 1 OrElse lst.SelectedIndices(0) = 0 Then WriteActionMsg(InsDat(lMs(239), CStr(iFile))) : Exit Sub
        Dim idx As Integer = lst.SelectedIndices(0)
        ' The bracketed description is removed first, so the dialog shows only the stored value.
        SplitTagMerkmal(sT, sV, Remove_Hwc_Name(CStr(lst.Items(idx))))
        Ledit.lblEditId.Text = GetIdNo(CStr(lst.Items(0)))
        Ledit.lblEditTag.Text = sT
        Ledit.txtEditAlt.Text = sV
        Ledit.txtEditNeu.Text = sV
        GedDup.boEditL = (iFile = 1)
        Ledit.ShowDialog()
        ' The cancel state is read from GedDup after the dialog closes; a cancelled edit leaves
        ' the list and buffer unchanged.
        If GedDup.boEditCancel Then Exit Sub
        ' The line is rebuilt from tag and new value, so any bracketed description is gone until
        ' the list is filled again.
        lst.Items(idx) = sT & " " & Ledit.txtEditNeu.Text
        BufferModify(cIF, iFile)
        WriteTss(lMs(238))
    End Sub

    ''' <summary>
    ''' Edits the whole record of file iFile in the record window.
    ''' </summary>
    Public Sub SyncEditRec(ByVal iFile As Integer)
        Dim cIF As Char = CurIF()
        Dim lst As ListBox = GetList(cIF, iFile)
        Dim sDat As String = ""
        If lst.Items.Count = 0 Then Exit Sub
        ' The record is shown one line per row for editing.
        Sedit.rtfEdit.Text = String.Join(vbLf, ConvLB2SA(lst, cIF))
        Sedit.lblEditId.Text = GetIdNo(CStr(lst.Items(0)))
        If Sedit.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Removing CR first lets text with Windows line ends split on LF alone.
        For Each s As String In Sedit.rtfEdit.Text.Replace(vbCr, "").Split(CChar(vbLf))
            ' Only lines of a digit, a space and any rest pass "# *": "1 NAME Anna" is kept, blank
            ' lines and "10 X" are dropped.
            If s Like "# *" Then sDat &= s & "¤"
        Next
        lst.Items.Clear()
        ' If no line passed, splitting the empty string leaves one empty item.
        lst.Items.AddRange(sDat.TrimEnd("¤"c).Split("¤"c))
        BufferModify(cIF, iFile)
        WriteTss(lMs(148))
    End Sub

    ''' <summary>
    ''' Writes the changed buffer records of both files back to the file records and into the sync
    ''' log.
    ''' </summary>
    Public Sub SaveRec()
        For iFile As Integer = 1 To 2
            Dim aDat As ArrayList = If(iFile = 1, aBuffDat, aBuffDat2)
            For i As Integer = 0 To aDat.Count - 1
                ' The buffer type and stored record index send each entry back to the right record
                ' list and slot.
                Dim boI As Boolean = CStr(If(iFile = 1, aBuffTyp, aBuffTyp2)(i)) = "I"
                Dim aRec As ArrayList = If(boI, If(iFile = 1, aIndiDat, aIndiDat2), If(iFile = 1, aFamDat, aFamDat2))
                Dim iRec As Integer = CInt(If(iFile = 1, aBuffIdx, aBuffIdx2)(i))
                ' Only records whose text differs are logged and written back, and only they set
                ' boSaveFile.
                If CStr(aRec(iRec)) <> CStr(aDat(i)) Then
                    SyncLiOut(iFile, CStr(aRec(iRec)), CStr(aDat(i)))
                    aRec(iRec) = aDat(i)
                    boSaveFile = True
                End If
            Next
        Next
        ' After the write-back the buffers count as saved again.
        StateRecInit()
        boChangeRec = False
        ' Both colour changes belong to the single-line If.
        If boSaveFile Then cmdSaveFile.ForeColor = Color.DarkOrange : cmdReturn.ForeColor = Color.DarkOrange
        WriteTss(lMs(240))
    End Sub

    Private Sub SyncLiKopf()
        ' boSyncFile False means the log is open; SyncLiFuss writes the footer, closes it and sets
        ' the flag back, so each opened log is closed once.
        oFiSyn = FileOpen4Write(sSyncFile, True)
        oFiSyn.AutoFlush = True
        boSyncFile = False
        cmdSyncLog.Enabled = True
        oFiSyn.WriteLine(lMs(230))
        oFiSyn.WriteLine("")
        oFiSyn.WriteLine(InsDat(lMs(196), Now))
        oFiSyn.WriteLine("1: " & sGedFiNaS & " -> " & sGedFiNaN)
        oFiSyn.WriteLine("2: " & sGedFiNaS2 & " -> " & sGedFiNaN2)
    End Sub

    Private Sub SyncLiOut(ByVal iFile As Integer, ByVal sOld As String, ByVal sNew As String)
        ' The log is opened and given its head only at the first logged change.
        If boSyncFile Then SyncLiKopf()
        oFiSyn.WriteLine("")
        ' The pair header is filled with "*" to 35 characters.
        oFiSyn.WriteLine((lMs(34) & txtZielDup.Text & " (" & iFile & ") ").PadRight(35, "*"c))
        If Sopt.chkSyncLiOut.Checked Then
            oFiSyn.WriteLine(lMs(199))
            ' "¤1 " becomes a line break, so each level-1 block starts on its own line while
            ' deeper lines stay joined by "¤": "0 @I5@ INDI¤1 NAME A¤2 GIVN A" prints as "0 @I5@
            ' INDI" and "1 NAME A¤2 GIVN A".
            oFiSyn.WriteLine(sOld.TrimEnd("¤"c).Replace("¤1 ", vbCrLf & "1 "))
            oFiSyn.WriteLine(lMs(200))
            oFiSyn.WriteLine(sNew.TrimEnd("¤"c).Replace("¤1 ", vbCrLf & "1 "))
        Else
            oFiSyn.WriteLine(lMs(199) & sOld)
            oFiSyn.WriteLine(lMs(200) & sNew)
        End If
    End Sub

    ''' <summary>
    ''' Writes both files with their saved records: the head and all other records as read, the
    ''' INDI and FAM records from the record lists.
    ''' </summary>
    Public Sub SaveFile()
        ' Pending buffer changes are saved first so the written files contain them.
        If boSaveRec Then SaveRec()
        WriteGed(sGedFiNaS, sGedFiNaN, aIndiDat, aFamDat, boGedUtf8(0))
        WriteGed(sGedFiNaS2, sGedFiNaN2, aIndiDat2, aFamDat2, boGedUtf8(1))
        boSaveFile = False
        cmdSaveFile.ForeColor = SystemColors.ControlText
        cmdReturn.ForeColor = SystemColors.ControlText
        lblGedNew.ForeColor = Color.Green
        ' The temporary copy is offered only when the copy count option is above zero.
        cmdGedTmp.Enabled = Sopt.nudTempGed.Value > 0
        WriteTss(InsDat(lMs(237), "1+2", Path.GetFileName(sGedFiNaN) & ", " & Path.GetFileName(sGedFiNaN2)))
    End Sub

    Private Sub WriteGed(ByVal sIn As String, ByVal sOut As String, ByVal aI As ArrayList, ByVal aF As ArrayList, ByVal boUtf8 As Boolean)
        Dim boRec As Boolean = False
        Dim boDone As Boolean = False
        oFiR = FileOpen4Read(sIn, boUtf8)
        oFiW = FileOpen4Write(sOut, boUtf8)
        Dim s As String = oFiR.ReadLine
        Do Until s Is Nothing
            s = s.Trim
            If s.StartsWith("0 ") Then
                ' boRec holds from an INDI or FAM head line until the next "0 " line, so every
                ' line of such a record is skipped below.
                boRec = s Like "0 @*@ INDI*" OrElse s Like "0 @*@ FAM*"
                ' At the first INDI or FAM record all persons, then all families, are written once
                ' from the lists, so in the output these records sit grouped where the first one
                ' was. Head, notes, sources and trailer are copied as read, trimmed, with empty
                ' lines dropped.
                If boRec AndAlso Not boDone Then
                    For Each a As ArrayList In New ArrayList() {aI, aF}
                        For Each r As String In a
                            ' Empty list entries are skipped and each "¤" becomes a line break.
                            If r <> "" Then oFiW.WriteLine(r.TrimEnd("¤"c).Replace("¤", vbCrLf))
                        Next
                    Next
                    boDone = True
                End If
            End If
            If Not boRec AndAlso s.Length > 0 Then oFiW.WriteLine(s)
            s = oFiR.ReadLine
        Loop
        oFiR.Close()
        oFiW.Close()
    End Sub
#End Region

#Region "buttons"
    Private Sub CmdSyncCop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSyncCop1_2.Click, cmdSyncCop2_1.Click
        ' The sender picks the direction: the 1_2 button copies from file 1 to file 2.
        SyncCopy(If(sender Is cmdSyncCop1_2, 1, 2), False)
    End Sub

    Private Sub CmdSyncErs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSyncErs1_2.Click, cmdSyncErs2_1.Click
        SyncCopy(If(sender Is cmdSyncErs1_2, 1, 2), True)
    End Sub

    Private Sub CmdSyncKet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSyncKet1_2.Click, cmdSyncKet2_1.Click
        SyncChain(If(sender Is cmdSyncKet1_2, 1, 2))
    End Sub

    Private Sub CmdSyncLoe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSyncLoe1.Click, cmdSyncLoe2.Click
        Dim iFile As Integer = If(sender Is cmdSyncLoe1, 1, 2)
        ' Unless the option suppresses it, the user confirms with the record id and file number;
        ' any answer but Yes stops.
        If Not Sopt.chkNoDelMsg.Checked AndAlso MessageBox.Show(InsDat(lMs(236), GetIdNo(CStr(GetList(CurIF, iFile).Items(0))), CStr(iFile)), lMs(242), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        SyncDelete(iFile)
    End Sub

    Private Sub CmdSyncACo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSyncACo1_2.Click, cmdSyncACo2_1.Click
        SyncAutoCopy(If(sender Is cmdSyncACo1_2, 1, 2))
    End Sub

    Private Sub CmdSyncEdi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSyncEdi_1.Click, cmdSyncEdi_2.Click
        SyncEditLine(If(sender Is cmdSyncEdi_1, 1, 2))
    End Sub

    Private Sub CmdSyncEdiRec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSyncEdiRec_1.Click, cmdSyncEdiRec_2.Click
        SyncEditRec(If(sender Is cmdSyncEdiRec_1, 1, 2))
    End Sub

    Private Sub CmdSaveRec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSaveRec.Click
        SaveRec()
    End Sub

    Private Sub CmdSaveFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSaveFile.Click
        SaveFile()
    End Sub

    Private Sub CheckSaveRec()
        ' Pending edits are saved when the option says so or the user agrees; otherwise ShowPair
        ' clears the buffers and the edits are lost.
        If boSaveRec AndAlso (Sopt.chkBufferSave.Checked OrElse MessageBox.Show(lMs(147), lMs(242), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then SaveRec()
    End Sub

    Private Sub CmdAddSub_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd1.Click, cmdAdd2.Click, cmdAdd3.Click, cmdAdd4.Click, cmdAdd5.Click,
                                 cmdSub1.Click, cmdSub2.Click, cmdSub3.Click, cmdSub4.Click, cmdSub5.Click
        CheckSaveRec()
        ' The button text is the step, so "+5" or "-1" moves that many pairs, and ShowPair clamps
        ' the result.
        ShowPair(iShow + CInt(CType(sender, Button).Text))
    End Sub

    Private Sub CmdZielDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdZielDup.Click
        CheckSaveRec()
        ' The entered number is one-based.
        If IsNumeric(txtZielDup.Text) Then ShowPair(CInt(txtZielDup.Text) - 1) Else WriteTss(lMs(35) & "<" & iAnzGd + 1)
    End Sub

    Private Sub ShowFamButtons()
        cmdFams.Visible = Not boFams : cmdFamsB.Visible = boFams
        cmdFamc.Visible = Not boFamc : cmdFamcB.Visible = boFamc
        cmdHW.Visible = Not boHW : cmdHWB.Visible = boHW
        cmdChil.Visible = Not boChil : cmdChilB.Visible = boChil
    End Sub

    Private Sub CmdFamsFamc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFams.Click, cmdFamsB.Click, cmdFamc.Click, cmdFamcB.Click,
                                  cmdHW.Click, cmdHWB.Click, cmdChil.Click, cmdChilB.Click
        ' A plain button turns its flag on, the matching B button turns it off, and all other
        ' senders leave it as it was: cmdFams sets boFams, cmdFamsB clears it.
        boFams = (boFams OrElse sender Is cmdFams) AndAlso sender IsNot cmdFamsB
        boFamc = (boFamc OrElse sender Is cmdFamc) AndAlso sender IsNot cmdFamcB
        boHW = (boHW OrElse sender Is cmdHW) AndAlso sender IsNot cmdHWB
        boChil = (boChil OrElse sender Is cmdChil) AndAlso sender IsNot cmdChilB
        ShowFamButtons()
        ' Persons are refilled without resetting the family choices, then both family lists are
        ' rebuilt so descriptions follow the new flags.
        FillIndi(False)
        FillFam(1) : FillFam(2)
    End Sub

    Private Sub RdbBase_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbBasePers.CheckedChanged, rdbBaseFam.CheckedChanged
        boProcI = rdbBasePers.Checked
        lblIndi.ForeColor = If(boProcI, SystemColors.Highlight, SystemColors.ControlText)
        lblFam.ForeColor = If(boProcI, SystemColors.ControlText, SystemColors.Highlight)
    End Sub

    Private Sub RdbChain_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbChainAfter.CheckedChanged, rdbChainBefor.CheckedChanged
        boChainVor = rdbChainBefor.Checked
    End Sub

    Private Sub LstSync_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstIndi1.SelectedIndexChanged, lstIndi2.SelectedIndexChanged, lstFam1.SelectedIndexChanged, lstFam2.SelectedIndexChanged
        Dim lst As ListBox = CType(sender, ListBox)
        ' the head line and the family lines shown with a person are not selectable
        If lst.SelectedIndices.Contains(0) Then lst.SetSelected(0, False)
        De_Selected_Blank(lst)
        ' Clicking any list also switches the action target between persons and families.
        rdbBasePers.Checked = (lst Is lstIndi1 OrElse lst Is lstIndi2)
        rdbBaseFam.Checked = Not rdbBasePers.Checked
    End Sub

    Private Sub CmdShowRec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdShowRec.Click, cmdShowGed1.Click, cmdShowGed2.Click
        Dim iFile As Integer = 1
        Dim sId As String = ""
        ' The first list with a selection, in the order shown, decides the id and file.
        For Each lst As ListBox In New ListBox() {lstIndi1, lstFam1, lstIndi2, lstFam2}
            If lst.SelectedIndices.Count > 0 Then
                sId = GetIdNo(Remove_Hwc_Name(CStr(lst.SelectedItem)))
                iFile = If(lst Is lstIndi1 OrElse lst Is lstFam1, 1, 2)
                Exit For
            End If
        Next
        ' The file buttons force their file; with no selection the head id of the current list for
        ' that file is used.
        If sender IsNot cmdShowRec Then
            iFile = If(sender Is cmdShowGed1, 1, 2)
            If sId = "" Then sId = GetIdNo(CStr(GetList(CurIF, iFile).Items(0)))
        End If
        ' The id is searched among persons, families, notes, sources and objects, and the first
        ' list holding it is shown.
        Dim aIds() As ArrayList = If(iFile = 1, New ArrayList() {aIndiId, aFamId, aNoteId, aSourId, aObjeId}, New ArrayList() {aIndiId2, aFamId2, aNoteId2, aSourId2, aObjeId2})
        Dim aDats() As ArrayList = If(iFile = 1, New ArrayList() {aIndiDat, aFamDat, aNoteDat, aSourDat, aObjeDat}, New ArrayList() {aIndiDat2, aFamDat2, aNoteDat2, aSourDat2, aObjeDat2})
        For k As Integer = 0 To aIds.Length - 1
            If aIds(k).IndexOf(sId) > -1 Then
                MshowRec.lstShow.Items.Clear()
                MshowRec.lstShow.Items.AddRange(CStr(aDats(k)(aIds(k).IndexOf(sId))).TrimEnd("¤"c).Split("¤"c))
                MshowRec.Text = sId & " (" & iFile & ")"
                MshowRec.ShowDialog()
                Exit Sub
            End If
        Next
        ' An id found in none of the lists is reported.
        WriteTss(InsDat(lMs(263), sId))
    End Sub

    Private Sub CmdNoDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNoDup.Click
        My.Forms.GedDup.AddNoDup(iShow)
        cmdNoDup.Text = "NoDup: " & iNoDup
        WriteTss(My.Forms.GedDup.tssLabel.Text.Trim)
    End Sub

    Private Sub CmdSyncOpt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSyncOpt.Click
        Sopt.ShowDialog()
        SetColorButton()
        SetColors()
    End Sub

    Private Sub CmdTodo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTodo.Click
        Todo.txtTodo.Text = lMs(111)
        Todo.ShowDialog()
        cmdEditTodo.Enabled = File.Exists(sTodoFile)
    End Sub

    Private Sub CmdEditGedO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditGedO.Click, cmdEditGedO2.Click, cmdEditGedN.Click, cmdEditGedN2.Click
        Dim sFina As String = If(sender Is cmdEditGedO, sGedFiNaS, If(sender Is cmdEditGedO2, sGedFiNaS2, If(sender Is cmdEditGedN, sGedFiNaN, sGedFiNaN2)))
        EditFile(sFina, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditLog.Click
        EditFile(sLogFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdSyncLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSyncLog.Click
        EditFile(sSyncFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdGedTmp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGedTmp.Click
        If Not File.Exists(sGedFiNaN) Then Exit Sub
        iTempGed = CInt(Sopt.nudTempGed.Value)
        ' The temporary copy index cycles from "1" up to the option value: with 3 it runs "1",
        ' "2", "3", "1".
        cGedTmp = If(cGedTmp >= CStr(Math.Max(1, iTempGed)), "1"c, Chr(Asc(cGedTmp) + 1))
        sGedFiNaT = Path.Combine(sDupliPath, "TempSync" & cGedTmp & ".t3m")
        sGedFiNaT2 = Path.Combine(sDupliPath, "TempSync" & cGedTmp & "_2.t3m")
        ' Existing temporary copies with the same index are overwritten.
        File.Copy(sGedFiNaN, sGedFiNaT, True)
        File.Copy(sGedFiNaN2, sGedFiNaT2, True)
        WriteTss(InsDat(lMs(153), sGedFiNaT))
    End Sub

    Private Sub CmdHilfe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHilfe.Click
        My.Forms.GedDup.ShowHelp()
    End Sub

    Private Sub CmdReturn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdReturn.Click
        CheckSaveRec()
        ' Order on return: pending records, then the files, then the log footer.
        If boSaveFile Then SaveFile()
        If Not boSyncFile Then SyncLiFuss()
        Close()
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        If MessageBox.Show(lMs(210), lMs(242), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Cancel closes the log but writes neither records nor files.
        If Not boSyncFile Then SyncLiFuss()
        Close()
    End Sub
#End Region

End Class
