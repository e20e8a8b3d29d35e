' Merge window: the record buffer, list drawing, pair selection and the merge buttons.
Partial Public Class frmMerge
    Inherits System.Windows.Forms.Form

#Region "buffer"
    ''' <summary>
    ''' Returns the buffer index of record sId (type "I" or "F"); a record not buffered yet is taken
    ''' from aIndiDat/aFamDat. -1 when the id is unknown.
    ''' </summary>
    Private Function BufferCheckAndAdd(ByVal sId As String, ByVal cIF As Char) As Integer
        ' The buffer is searched first, so a record already taken over keeps its edited text and
        ' its single slot. A match needs both the id and the type, so a person and a family with
        ' the same id string stay separate entries.
        Dim idx As Integer
        For idx = 0 To aBuffId.Count - 1
            If CStr(aBuffId(idx)) = sId AndAlso CStr(aBuffTyp(idx)) = cIF Then Return idx
        Next
        ' For a record not yet buffered, its position in the id list of its type is looked up. The
        ' same position indexes the matching data list and is kept in aBuffIdx, so BufferSave can
        ' write the record back there.
        idx = IIf(cIF = "I"c, aIndiId.IndexOf(sId), aFamId.IndexOf(sId))
        If idx < 0 Then Return -1
        ' The four buffer lists are appended together and stay parallel: entry n of aBuffDat,
        ' aBuffId, aBuffIdx and aBuffTyp describes one record. Example: with two persons buffered,
        ' a family added here takes index 2 in all four lists, and 2 is returned.
        aBuffDat.Add(If(cIF = "I"c, aIndiDat(idx), aFamDat(idx)))
        aBuffId.Add(sId)
        aBuffIdx.Add(idx)
        aBuffTyp.Add(CStr(cIF))
        Return aBuffDat.Count - 1
    End Function

    ''' <summary>
    ''' Takes the record shown in list N or 2 (persons or families) back into the buffer.
    ''' </summary>
    Private Sub BufferModify(ByVal cLb As Char, ByVal cIF As Char)
        Dim lst As ListBox
        Dim s As String
        Dim idx As Integer
        ' The head line (item 0) of the chosen list carries the id that picks the buffer entry.
        If cIF = "I"c Then lst = IIf(cLb = "N"c, lstIndiN, lstIndi2) Else lst = IIf(cLb = "N"c, lstFamN, lstFam2)
        If lst.Items.Count = 0 Then Exit Sub
        idx = BufferCheckAndAdd(GetIdNo(CStr(lst.Items(0))), cIF)
        ' An id missing from the id lists leaves the buffer unchanged.
        If idx < 0 Then Exit Sub
        ' The list contents as record text come from GetListBoxData_N2_S. When that gives nothing,
        ' the head line alone, ended by the separator, becomes the record.
        s = GetListBoxData_N2_S(cLb, cIF)
        If s.Length = 0 Then s = Remove_Hwc_Name(CStr(lst.Items(0))) & "¤"
        aBuffDat(idx) = s
    End Sub

    ''' <summary>
    ''' Writes every changed buffer record back to aIndiDat/aFamDat and into the merge log.
    ''' </summary>
    Private Sub BufferSave()
        ' bo1st starts True and is handed to MergeLiOut for each changed record.
        Dim bo1st As Boolean = True
        For i As Integer = 0 To aBuffDat.Count - 1
            If CStr(aBuffTyp(i)) = "I" Then
                ' Only records whose buffered text differs from the stored text are logged and
                ' written back. boSaveFile is set only when a record really changed, and it is
                ' never reset here, so it stays True from an earlier save.
                If CStr(aIndiDat(aBuffIdx(i))) <> CStr(aBuffDat(i)) Then
                    ' The log call comes before the assignment, so MergeLiOut runs while aIndiDat
                    ' still holds the old text.
                    MergeLiOut(i, "I"c, bo1st)
                    aIndiDat(aBuffIdx(i)) = aBuffDat(i)
                    boSaveFile = True
                End If
            Else
                If CStr(aFamDat(aBuffIdx(i))) <> CStr(aBuffDat(i)) Then
                    MergeLiOut(i, "F"c, bo1st)
                    aFamDat(aBuffIdx(i)) = aBuffDat(i)
                    boSaveFile = True
                End If
            End If
        Next
        ' The record state is reset after writing. The save and return buttons turn dark orange
        ' only while boSaveFile is set.
        StateRecInit()
        If boSaveFile Then
            cmdSaveFile.ForeColor = Color.DarkOrange
            cmdReturn.ForeColor = Color.DarkOrange
        End If
        WriteTss(lMs(149))
    End Sub

    ''' <summary>
    ''' Unsaved record changes are saved (option "save buffer" or answer Yes) or dropped.
    ''' </summary>
    Private Sub BufferCheckSave()
        ' Nothing happens unless boSaveRec is set. With the buffer-save option checked, OrElse
        ' skips the question and the buffer is written at once.
        If Not boSaveRec Then Exit Sub
        If Mopt.chkBufferSave.Checked OrElse
           MessageBox.Show(lMs(147), lMs(157), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            BufferSave()
        Else
            ' On No, the buffer is not written back to aIndiDat/aFamDat; only the record state is
            ' reset.
            StateRecInit()
        End If
    End Sub
#End Region

#Region "list lines"
    ''' <summary>
    ''' Any list char other than "N" yields list 2, and any type char other than "I" yields the
    ''' family lists.
    ''' </summary>
    Private Function GetList(ByVal cIF As Char, ByVal cLb As Char) As ListBox
        If cIF = "I"c Then Return IIf(cLb = "N"c, lstIndiN, lstIndi2)
        Return IIf(cLb = "N"c, lstFamN, lstFam2)
    End Function

    ''' <summary>
    ''' Each list box has its own ArrayList of colour codes, index-aligned with its items. That
    ''' alignment is what RemoveItemBlock and the inserts keep.
    ''' </summary>
    Private Function GetColors(ByVal cIF As Char, ByVal cLb As Char) As ArrayList
        If cIF = "I"c Then Return IIf(cLb = "N"c, aColIN, aColI2)
        Return IIf(cLb = "N"c, aColFN, aColF2)
    End Function

    ''' <summary>
    ''' Removes iCount lines from index idx on in list N or 2, with their colour entries.
    ''' </summary>
    Private Sub RemoveItemBlock(ByVal iCount As Integer, ByVal idx As Integer, ByVal cIF As Char, ByVal cLb As Char)
        Dim lst As ListBox = GetList(cIF, cLb)
        Dim aCol As ArrayList = GetColors(cIF, cLb)
        ' The loop stops early when the list runs out, so asking for more lines than remain
        ' removes up to the end. Each removal shifts the next line into idx, so idx stays fixed. A
        ' colour entry is removed only if one exists.
        For i As Integer = 1 To iCount
            If idx >= lst.Items.Count Then Exit For
            lst.Items.RemoveAt(idx)
            If idx < aCol.Count Then aCol.RemoveAt(idx)
        Next
    End Sub

    ''' <summary>
    ''' Removes the first line equal to sLine (names in brackets ignored) and its sub-lines from a
    ''' record text "0 ...¤1 ...¤2 ...¤".
    ''' </summary>
    Private Function RemoveItemBlock_Pointer(ByVal sRec As String, ByVal sLine As String) As String
        ' The trailing separator is trimmed before splitting, so no empty last element appears.
        ' Each element is one line starting with its level digit.
        Dim a() As String = sRec.TrimEnd("¤"c).Split("¤"c)
        Dim aNew As New ArrayList
        Dim i As Integer = 0
        Dim boDone As Boolean = False
        sLine = Remove_Hwc_Name(sLine).Trim
        Do While i < a.Length
            ' i > 0 keeps the head line even if it equals sLine, and boDone limits the removal to
            ' the first match.
            If Not boDone AndAlso i > 0 AndAlso Remove_Hwc_Name(a(i)).Trim = sLine Then
                boDone = True
                ' Sub-lines are the following lines whose first character, the level digit, is
                ' greater. Example: "1 FAMS X", "2 Y", "1 NAME Z": removing "1 FAMS X" also drops
                ' "2 Y" and stops at "1 NAME Z".
                Dim cLvl As Char = a(i)(0)
                Do While i + 1 < a.Length AndAlso a(i + 1)(0) > cLvl
                    i += 1
                Loop
            Else
                aNew.Add(a(i))
            End If
            i += 1
        Loop
        ' An empty input record gives an empty result rather than a lone separator.
        If sRec.Length = 0 Then Return ""
        ' The lines are rejoined and end with one separator, the record form the other routines
        ' read.
        Return String.Join("¤", CType(aNew.ToArray(GetType(String)), String())) & "¤"
    End Function

    ''' <summary>
    ''' Moves the pointer line lSrc (with its sub-lines) of list 2 behind line lBu of list N and
    ''' changes the back reference in the record it points to. True when that record is unknown.
    ''' </summary>
    Private Function CheckAndCopy_Pointer(ByVal lBu As Integer, ByVal lSrc As Integer, ByVal cIF As Char) As Boolean
        Dim lst2 As ListBox = GetList(cIF, "2"c)
        Dim lstN As ListBox = GetList(cIF, "N"c)
        Dim aColN As ArrayList = GetColors(cIF, "N"c)
        ' sLine is the pointer line being moved and sPtr the id it points to. sOld is the id of
        ' the list-2 record (its head line), and sNew the id of the merged record.
        Dim sLine As String = Remove_Hwc_Name(CStr(lst2.Items(lSrc)))
        Dim sPtr As String = GetIdNo(sLine)
        Dim sOld As String = GetIdNo(CStr(lst2.Items(0)))
        Dim sNew As String = IIf(cIF = "I"c, lblIndiN1.Text, lblFamN1.Text)
        ' iSub is the count of sub-lines belonging to the pointer line, so the move takes lines
        ' lSrc to lSrc+iSub.
        Dim iSub As Integer = GetSubTags_Pointer_LiBo(lSrc, cIF, "2"c)
        ' A person line points at a family and a family line at a person, hence the swapped type.
        ' The target is buffered so its change is saved with the rest.
        Dim idx As Integer = BufferCheckAndAdd(sPtr, IIf(cIF = "I"c, "F"c, "I"c))
        If idx < 0 Then Return True
        ' the family (for a person line) or the person (for a family line) now points to the new record
        aBuffDat(idx) = CStr(aBuffDat(idx)).Replace(" " & sOld & "¤", " " & sNew & "¤")
        ' The insert position is clamped into list N. With an empty N this gives -1, so the first
        ' insert goes to index 0.
        lBu = Math.Min(Math.Max(0, lBu), lstN.Items.Count - 1)
        ' the same line in N already: only the source line goes
        If Not lstN.Items.Contains(sLine) Then
            For i As Integer = 0 To iSub
                Dim s As String = Remove_Hwc_Name(CStr(lst2.Items(lSrc + i)))
                lstN.Items.Insert(lBu + 1 + i, s)
                ' New lines get colour 0. Math.Min keeps the insert inside a colour list that is
                ' shorter than the items.
                aColN.Insert(Math.Min(lBu + 1 + i, aColN.Count), 0)
            Next
        End If
        ' a partner or child line moved by FamReferenzHwcMove stays in list 2 until the family goes
        If Not boMoveHWC Then RemoveItemBlock(iSub + 1, lSrc, cIF, "2"c)
        ' a shown record that is the target keeps its lists in step with the buffer
        For Each lstF As ListBox In If(cIF = "I"c, New ListBox() {lstFamN, lstFam2}, New ListBox() {lstIndiN, lstIndi2})
            ' When a list of the other record type shows the pointer's target, its non-head lines
            ' get the same id change as the buffer. The display then matches aBuffDat.
            If sPtr = GetIdNo(If(lstF.Items.Count > 0, CStr(lstF.Items(0)), "")) Then
                For i As Integer = 1 To lstF.Items.Count - 1
                    lstF.Items(i) = CStr(lstF.Items(i)).Replace(" " & sOld, " " & sNew)
                Next
            End If
        Next
        ' False means the move succeeded; CopyLines and AutoCopy treat True as an unknown target.
        Return False
    End Function
#End Region

#Region "drawing"
    Private Sub DrawItemColored(ByVal lst As ListBox, ByVal aCol As ArrayList, ByVal e As DrawItemEventArgs)
        ' Draw events can arrive for an index outside the items, such as -1 on an empty list;
        ' those are ignored.
        If e.Index < 0 OrElse e.Index >= lst.Items.Count Then Exit Sub
        e.DrawBackground()
        ' A line without a colour entry gets code 4. Codes are clamped to 0..6 before indexing
        ' cCol, so code 9 draws with colour 6.
        Dim iCol As Integer = If(e.Index < aCol.Count, aCol(Math.Min(e.Index, aCol.Count - 1)), 4)
        Dim oBrush As Brush
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            ' Selected lines use the system highlight text colour, so they stay readable on the
            ' highlight background.
            oBrush = SystemBrushes.HighlightText
        Else
            oBrush = New SolidBrush(cCol(Math.Max(0, Math.Min(6, iCol))))
        End If
        e.Graphics.DrawString(CStr(lst.Items(e.Index)), e.Font, oBrush, e.Bounds.X, e.Bounds.Y)
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' The four handlers differ only in the list box and colour list they pass; sender is not used.
    ''' </summary>
    Private Sub DrawItemHandlerIN(ByVal sender As Object, ByVal e As DrawItemEventArgs)
        DrawItemColored(lstIndiN, aColIN, e)
    End Sub

    Private Sub DrawItemHandlerI2(ByVal sender As Object, ByVal e As DrawItemEventArgs)
        DrawItemColored(lstIndi2, aColI2, e)
    End Sub

    Private Sub DrawItemHandlerFN(ByVal sender As Object, ByVal e As DrawItemEventArgs)
        DrawItemColored(lstFamN, aColFN, e)
    End Sub

    Private Sub DrawItemHandlerF2(ByVal sender As Object, ByVal e As DrawItemEventArgs)
        DrawItemColored(lstFam2, aColF2, e)
    End Sub
#End Region

#Region "pair selection"
    Private Sub InitScreen()
        ' The buffer, colours and the N lists are reset for a new session, while lists 1 and 2 are
        ' left to the fill routines. boSaveFile is cleared after StateRecInit, so the session
        ' starts with no pending file change.
        aBuffDat.Clear() : aBuffId.Clear() : aBuffIdx.Clear() : aBuffTyp.Clear()
        aColIN.Clear() : aColI2.Clear() : aColFN.Clear() : aColF2.Clear()
        lstIndiN.Items.Clear() : lstFamN.Items.Clear()
        boSwitch = False
        boProcI = True
        boChainVor = rdbChainBefor.Checked
        boMergeFile = True
        iTempGed = 0
        ' Starting at "0" makes the first GetTempMergeFiNa call with several copies pick number 1.
        cGedTmp = "0"c
        StateRecInit()
        boSaveFile = False
    End Sub

    ''' <summary>
    ''' Gives the pair next to i (upwards, else downwards) that is still to be merged, and with
    ''' boBuff loads its two persons as buffer entries 0 and 1.
    ''' </summary>
    Private Function Correct_iShow(ByVal i As Integer, ByVal boBuff As Boolean) As Integer
        ' The search runs upward from i for a pair still flagged in boGedDup, and downward from i
        ' only if none is found. Example: 5 pairs, only pair 1 flagged, i = 3: the upward search
        ' ends at 5, so the downward one stops at 1. The downward loop ends at 0 without testing
        ' it.
        Dim j As Integer = i
        Do While j < iAnzGd AndAlso Not boGedDup(j)
            j += 1
        Loop
        If j >= iAnzGd Then
            j = i
            Do While j > 0 AndAlso Not boGedDup(j)
                j -= 1
            Loop
        End If
        If boBuff AndAlso iAnzGd > 0 Then
            aBuffDat.Clear() : aBuffId.Clear() : aBuffIdx.Clear() : aBuffTyp.Clear()
            ' Entries (0, j) and (1, j) of iGedDup are located in arrGedDup, which selects the ids
            ' in sGedDupId. The two persons become buffer entries 0 and 1 in that order.
            BufferCheckAndAdd(sGedDupId(0, arrGedDup.IndexOf(iGedDup(0, j))), "I"c)
            BufferCheckAndAdd(sGedDupId(0, arrGedDup.IndexOf(iGedDup(1, j))), "I"c)
            ' If either id is unknown, the buffer is emptied completely, so no half pair is kept.
            If aBuffDat.Count < 2 Then aBuffDat.Clear() : aBuffId.Clear() : aBuffIdx.Clear() : aBuffTyp.Clear()
        End If
        ' An unflagged result, possible only through the downward search ending at 0, is reported
        ' in the status line.
        If Not boGedDup(j) Then WriteTss(lMs(166))
        Return j
    End Function

    ''' <summary>
    ''' Shows the buffered pair: lists 1 and 2, the merged record N from list 1, colours.
    ''' </summary>
    Private Sub ShowDupData()
        ' The order matters: lists 1 and 2 are filled first, then N is built from list 1. After
        ' that the state is reset and the buttons are set from the filled lists.
        FillListBox_1_2("I"c, True)
        GetDupTmp()
        FillListBox_N_aus1(False)
        StateRecInit()
        SelectGroup(rdbBasePers.Checked)
    End Sub

    Private Sub GoToPair(ByVal i As Integer)
        If iAnzGd = 0 Then Exit Sub
        BufferCheckSave()
        GetDupRel()
        ' Unsaved edits are handled first, because Correct_iShow empties the buffer. The target is
        ' clamped to 0..iAnzGd-1; from pair 3 with a step of 10 and 8 pairs, the target is 7.
        iShow = Correct_iShow(Math.Max(0, Math.Min(iAnzGd - 1, i)), True)
        ShowDupData()
    End Sub

    Private Sub CmdAddSub_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd1.Click, cmdAdd2.Click, cmdAdd3.Click, cmdAdd4.Click, cmdAdd5.Click,
                                 cmdSub1.Click, cmdSub2.Click, cmdSub3.Click, cmdSub4.Click, cmdSub5.Click
        ' CInt parses the button caption as the step, so every caption of these ten buttons must
        ' be a number.
        GoToPair(iShow + CInt(CType(sender, Button).Text))
    End Sub

    Private Sub CmdZielDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdZielDup.Click
        ' The box is 1-based and the pairs 0-based, hence the -1. Non-numeric input shows a
        ' message with the bound iAnzGd+1.
        If IsNumeric(txtZielDup.Text) Then GoToPair(CInt(txtZielDup.Text) - 1) Else WriteTss(lMs(35) & "<" & iAnzGd + 1)
    End Sub

    Private Sub CmdNoDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNoDup.Click
        ' The pair iShow goes to the duplicate form's list, and the caption and status line are
        ' then copied from the results.
        My.Forms.GedDup.AddNoDup(iShow)
        cmdNoDup.Text = "NoDup: " & iNoDup
        WriteTss(My.Forms.GedDup.tssLabel.Text.Trim)
    End Sub

    Private Sub CmdSwitch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSwitch.Click
        BufferCheckSave()
        ' The buffer is saved or dropped before boSwitch flips and the pair is shown again.
        boSwitch = Not boSwitch
        ShowDupData()
    End Sub

    ''' <summary>
    ''' Persons (True) or families (False) are worked on.
    ''' </summary>
    Private Sub SelectGroup(ByVal boPers As Boolean)
        boProcI = boPers
        ' The active group's label is highlighted. Each delete button is enabled only for the
        ' active group and only when its list 2 has lines.
        lblIndi.ForeColor = IIf(boPers, SystemColors.Highlight, SystemColors.ControlText)
        lblFam.ForeColor = IIf(boPers, SystemColors.ControlText, SystemColors.Highlight)
        cmdDelPers.Enabled = boPers AndAlso lstIndi2.Items.Count > 0
        cmdDelFam.Enabled = Not boPers AndAlso lstFam2.Items.Count > 0
    End Sub

    Private Sub RdbBase_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbBasePers.CheckedChanged, rdbBaseFam.CheckedChanged
        ' CheckedChanged fires for the button turning off and the one turning on. Only the checked
        ' sender acts, so SelectGroup runs once per change.
        If CType(sender, RadioButton).Checked Then SelectGroup(rdbBasePers.Checked)
    End Sub

    Private Sub RdbChain_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbChainAfter.CheckedChanged, rdbChainBefor.CheckedChanged
        boChainVor = rdbChainBefor.Checked
    End Sub

    Private Sub CmbFam_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbFam1.SelectedIndexChanged, cmbFam2.SelectedIndexChanged
        ' A change in list 1 also rebuilds N from list 1, while a change in list 2 refills only
        ' that list. Both then recolour the family lists and refresh the buttons.
        If sender Is cmbFam1 Then
            FillListBox_F1()
            FillListBox_N_aus1(True)
        Else
            FillListBox_F2()
        End If
        SetColor_N_2("F"c)
        SelectGroup(rdbBasePers.Checked)
    End Sub

    ''' <summary>
    ''' The merge button states (FAMC, FAMS, partners, children) as saved in the settings.
    ''' </summary>
    Private Sub SetMergeEgPk()
        ' Missing flags are filled with "0". Example: "1" gives FAMC on and the other three off.
        Dim s As String = sMergeEgPk.PadRight(4, "0"c)
        boFamc = s(0) = "1"c : boFams = s(1) = "1"c : boHW = s(2) = "1"c : boChil = s(3) = "1"c
        ShowFamButtons()
    End Sub

    Private Sub ShowFamButtons()
        ' Exactly one button of each pair is visible: the plain one while the flag is off, the "B"
        ' one while it is on.
        cmdFams.Visible = Not boFams : cmdFamsB.Visible = boFams
        cmdFamc.Visible = Not boFamc : cmdFamcB.Visible = boFamc
        cmdHW.Visible = Not boHW : cmdHWB.Visible = boHW
        cmdChil.Visible = Not boChil : cmdChilB.Visible = boChil
    End Sub

    Private Sub CmdFamsFamc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFams.Click, cmdFamsB.Click, cmdFamc.Click, cmdFamcB.Click,
                                  cmdHW.Click, cmdHWB.Click, cmdChil.Click, cmdChilB.Click
        ' A plain button turns its flag on and a "B" button turns it off; all other flags stay.
        ' Example: cmdHWB clicked with boHW True gives (True Or False) And False = False.
        boFams = (boFams OrElse sender Is cmdFams) AndAlso sender IsNot cmdFamsB
        boFamc = (boFamc OrElse sender Is cmdFamc) AndAlso sender IsNot cmdFamcB
        boHW = (boHW OrElse sender Is cmdHW) AndAlso sender IsNot cmdHWB
        boChil = (boChil OrElse sender Is cmdChil) AndAlso sender IsNot cmdChilB
        ShowFamButtons()
        ' The person lists 1 and 2 are then rebuilt and recoloured under the new flags.
        ModListBox_1_2("I"c)
        SetColor_N_2("I"c)
    End Sub

    ''' <summary>
    ''' Name of the temporary copy of the merged file (TempGed.t3m, numbered when the options keep
    ''' more than one).
    ''' </summary>
    Private Sub GetTempMergeFiNa()
        iTempGed = CInt(Mopt.nudTempGed.Value)
        If iTempGed > 1 Then
            ' The number cycles from 1 up to the count kept, then starts again at 1. Example: with
            ' 3 kept, successive calls give 1, 2, 3, 1.
            cGedTmp = IIf(cGedTmp >= CStr(iTempGed), "1"c, Chr(Asc(cGedTmp) + 1))
            sGedFiNaT = Path.Combine(sDupliPath, "TempGed" & cGedTmp & ".t3m")
        Else
            sGedFiNaT = Path.Combine(sDupliPath, "TempGed.t3m")
        End If
    End Sub

    Private Function TextBreak(ByVal sTxt As String, ByVal sSep As String) As String
        ' sSep is appended only when it occurs nowhere in the text, so a second call adds nothing.
        ' Example: "a" gives "a¤", and "a¤" stays as it is.
        Return IIf(sTxt.IndexOf(sSep) > -1, sTxt, sTxt & sSep)
    End Function
#End Region

#Region "merge buttons"
    Private Sub CmdCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCopy.Click
        CopyLines(False)
    End Sub

    Private Sub CmdReplace_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdReplace.Click
        CopyLines(True)
    End Sub

    ''' <summary>
    ''' Copies the selected block of list 2 into list N, behind the selected N line or at the end;
    ''' with boReplace the selected N line and its sub-lines are replaced. A pointer line moves with
    ''' its back reference.
    ''' </summary>
    Public Sub CopyLines(ByVal boReplace As Boolean)
        Dim cIF As Char = IIf(boProcI, "I"c, "F"c)
        Dim lst2 As ListBox = GetList(cIF, "2"c)
        Dim lstN As ListBox = GetList(cIF, "N"c)
        Dim aColN As ArrayList = GetColors(cIF, "N"c)
        Dim iIns, iSub, k As Integer
        ' A selection in list 2 is needed, and for a replace also one in list N.
        If lst2.SelectedIndices.Count = 0 OrElse (boReplace AndAlso lstN.SelectedIndices.Count = 0) Then
            WriteTss(lMs(139))
            Exit Sub
        End If
        If Not CheckSelectedIndices(True, True) Then Exit Sub
        ' Even after CheckSelectedIndices passes, an empty list-2 selection ends the copy quietly.
        If lst2.SelectedIndices.Count = 0 Then Exit Sub
        ' Without a selection in N the insert point is the last line, so the copy is appended.
        iIns = If(lstN.SelectedIndices.Count > 0, lstN.SelectedIndices(0), lstN.Items.Count - 1)
        If boReplace Then
            If iIns = 0 Then WriteTss(lMs(139)) : Exit Sub
            iSub = SubLineCount(lstN, iIns)
            RemoveItemBlock(iSub + 1, iIns, cIF, "N"c)
            iIns -= 1
        Else
            ' For a copy, the insert point moves past the selected line's sub-lines, so that block
            ' stays together.
            iIns += SubLineCount(lstN, iIns)
        End If
        Dim iFirst As Integer = lst2.SelectedIndices(0)
        Dim sFirst As String = CStr(lst2.Items(iFirst))
        ' A line whose first six characters are in the pointer tag list is moved by
        ' CheckAndCopy_Pointer, using only the first selected line. On True (unknown target) the
        ' copy stops before the buffers are touched.
        If sFirst.Length > 5 AndAlso Array.IndexOf(IIf(boProcI, sPtrI, sPtrF), sFirst.Substring(0, 6)) > -1 Then
            If CheckAndCopy_Pointer(iIns, iFirst, cIF) Then WriteTss(lMs(202)) : Exit Sub
        Else
            ' a selected line brings its sub-lines
            Dim aLines As New ArrayList
            ' Several selected lines are copied as they stand; sub-lines are added only for a
            ' single selected line.
            For Each j As Integer In lst2.SelectedIndices
                aLines.Add(Remove_Hwc_Name(CStr(lst2.Items(j))))
            Next
            If lst2.SelectedIndices.Count = 1 Then
                iSub = SubLineCount(lst2, iFirst)
                For k = 1 To iSub
                    aLines.Add(Remove_Hwc_Name(CStr(lst2.Items(iFirst + k))))
                Next
            End If
            For k = 0 To aLines.Count - 1
                lstN.Items.Insert(iIns + 1 + k, aLines(k))
                aColN.Insert(Math.Min(iIns + 1 + k, aColN.Count), 0)
            Next
        End If
        lst2.ClearSelected()
        lstN.ClearSelected()
        ' Both sides go back into the buffer: N gained lines, and list 2 may have lost a moved
        ' pointer line.
        BufferModify("N"c, cIF)
        BufferModify("2"c, cIF)
        SetColor_N_2(cIF)
        StateRecChange()
        WriteTss(lMs(140))
    End Sub

    ''' <summary>
    ''' Counts the sub-lines of line idx: the lines after it deeper than its own level.
    ''' </summary>
    Private Function SubLineCount(ByVal lst As ListBox, ByVal idx As Integer) As Integer
        Dim n As Integer = 0
        ' Level digits are compared as characters, and the count stops at the first line at the
        ' same or a higher level. Example: levels 1,2,3,2,1 from idx give n = 3.
        Do While idx + n + 1 < lst.Items.Count AndAlso CStr(lst.Items(idx + n + 1))(0) > CStr(lst.Items(idx))(0)
            n += 1
        Loop
        Return n
    End Function

    ''' <summary>
    ''' Appends (or puts in front, "before") the value of the selected line of list 2 to the selected
    ''' line of list N with the chain text between; both lines must have the same tag.
    ''' </summary>
    Public Sub ChainLines()
        Dim cIF As Char = IIf(boProcI, "I"c, "F"c)
        Dim lst2 As ListBox = GetList(cIF, "2"c)
        Dim lstN As ListBox = GetList(cIF, "N"c)
        Dim sTag1 As String = "", sVal1 As String = "", sTag2 As String = "", sVal2 As String = ""
        ' Exactly one line must be selected in each list, and it must not be N's head line.
        If lst2.SelectedIndices.Count <> 1 OrElse lstN.SelectedIndices.Count <> 1 OrElse lstN.SelectedIndices(0) = 0 Then
            WriteTss(lMs(139))
            Exit Sub
        End If
        Dim iSelN As Integer = lstN.SelectedIndices(0)
        SplitTagMerkmal(sTag1, sVal1, CStr(lstN.Items(iSelN)))
        SplitTagMerkmal(sTag2, sVal2, Remove_Hwc_Name(CStr(lst2.Items(lst2.SelectedIndices(0)))))
        ' The chain is refused when the tags differ, or when the tag (first two characters
        ' dropped, padded to four) is in sChain. It is also refused when GetIdNo finds an id in
        ' the N value.
        If sTag1 <> sTag2 OrElse Array.IndexOf(sChain, sTag1.Substring(2).PadRight(4)) > -1 OrElse GetIdNo(sVal1) <> "" Then
            WriteTss(Base.InsDat(lMs(141), sTag1))
            Exit Sub
        End If
        ' Example: N value "A", list-2 value "B", chain "; ": chaining after gives "A; B", before
        ' gives "B; A". Only N changes, so only N is buffered.
        lstN.Items(iSelN) = sTag1 & " " & IIf(boChainVor, sVal2 & txtChain.Text & sVal1, sVal1 & txtChain.Text & sVal2)
        lst2.ClearSelected()
        lstN.ClearSelected()
        BufferModify("N"c, cIF)
        SetColor_N_2(cIF)
        StateRecChange()
        WriteTss(lMs(143))
    End Sub

    Private Sub CmdChain_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdChain.Click
        ChainLines()
    End Sub

    ''' <summary>
    ''' Deletes the selected lines of list N with their sub-lines; the head line stays.
    ''' </summary>
    Public Sub DeleteLines()
        Dim cIF As Char = IIf(boProcI, "I"c, "F"c)
        Dim lstN As ListBox = GetList(cIF, "N"c)
        Dim iSel As Integer
        If lstN.SelectedIndices.Count = 0 Then WriteTss(lMs(139)) : Exit Sub
        ' The selection is walked from the back, so removing a block doesn't shift indices still
        ' to come. Index 0 is skipped, which keeps the head line.
        For j As Integer = lstN.SelectedIndices.Count - 1 To 0 Step -1
            iSel = lstN.SelectedIndices(j)
            If iSel > 0 Then RemoveItemBlock(SubLineCount(lstN, iSel) + 1, iSel, cIF, "N"c)
        Next
        lstN.ClearSelected()
        BufferModify("N"c, cIF)
        SetColor_N_2(cIF)
        StateRecChange()
        WriteTss(lMs(144))
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        DeleteLines()
    End Sub

    ''' <summary>
    ''' Copies all lines of list 2 that the colouring marked for automatic copying (colour 6).
    ''' </summary>
    Public Sub AutoCopy()
        Dim cIF As Char = IIf(boProcI, "I"c, "F"c)
        Dim lst2 As ListBox = GetList(cIF, "2"c)
        Dim lstN As ListBox = GetList(cIF, "N"c)
        Dim aCol2 As ArrayList = GetColors(cIF, "2"c)
        Dim aColN As ArrayList = GetColors(cIF, "N"c)
        Dim iCnt As Integer = 0
        ' Colouring runs with boMarkACM forced on, so copy candidates get colour 6; the setting is
        ' restored afterwards.
        Dim boMark As Boolean = boMarkACM
        boMarkACM = True
        SetColor_N_2(cIF)
        boMarkACM = boMark
        ' The loop starts at 1 to skip the head line, and only level-1 lines with colour 6 are
        ' taken.
        Dim i As Integer = 1
        Do While i < lst2.Items.Count
            Dim s As String = CStr(lst2.Items(i))
            If i < aCol2.Count AndAlso CInt(aCol2(i)) = 6 AndAlso s.StartsWith("1 ") Then
                If s.Length > 5 AndAlso Array.IndexOf(IIf(boProcI, sPtrI, sPtrF), s.Substring(0, 6)) > -1 Then
                    ' A moved pointer line leaves list 2, so the next line slides into i and the
                    ' loop continues without advancing. An unknown target falls through and i
                    ' steps past the line.
                    If Not CheckAndCopy_Pointer(lstN.Items.Count - 1, i, cIF) Then iCnt += 1 : Continue Do
                Else
                    ' Other lines are appended at the end of N with their sub-lines, and i skips
                    ' past those sub-lines.
                    Dim iSub As Integer = GetSubTags_Pointer_LiBo(i, cIF, "2"c)
                    For k As Integer = 0 To iSub
                        lstN.Items.Add(Remove_Hwc_Name(CStr(lst2.Items(i + k))))
                        aColN.Add(0)
                    Next
                    iCnt += 1
                    i += iSub
                End If
            End If
            i += 1
        Loop
        ' The buffer and colours are refreshed only when something was copied, but the count
        ' message always appears.
        If iCnt > 0 Then
            BufferModify("N"c, cIF)
            BufferModify("2"c, cIF)
            SetColor_N_2(cIF)
            StateRecChange()
        End If
        WriteTss(Base.InsDat(lMs(145), CStr(iCnt)))
    End Sub

    Private Sub CmdAutoCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAutoCopy.Click
        AutoCopy()
    End Sub

    Private Sub CmdDelPers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelPers.Click
        DelPers()
    End Sub

    Public Sub DelPers()
        ' N is taken into the buffer before DeletePerson runs.
        BufferModify("N"c, "I"c)
        DeletePerson()
        VisibilityOfButtons()
    End Sub

    Private Sub CmdDelFam_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelFam.Click
        DelFam()
    End Sub

    Public Sub DelFam()
        ' The option is read right before the family is deleted.
        boDelFam1Pers = Mopt.chkFam1Pers.Checked
        BufferModify("N"c, "F"c)
        DeleteFamily()
    End Sub

    Private Sub CmdShowRec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdShowRec.Click
        Dim sId As String = ""
        ' The first list in this order with a selection provides the id.
        For Each lst As ListBox In New ListBox() {lstIndi1, lstIndiN, lstIndi2, lstFam1, lstFamN, lstFam2}
            If lst.SelectedIndices.Count > 0 Then sId = GetIdNo(Remove_Hwc_Name(CStr(lst.Items(lst.SelectedIndices(0))))) : Exit For
        Next
        ShowRecord(sId)
    End Sub

    ''' <summary>
    ''' Shows the record sId (person, family, note, source or object) in the record window.
    ''' </summary>
    Public Sub ShowRecord(ByVal sId As String)
        Dim sRec As String = ""
        Dim aIds() As ArrayList = {aIndiId, aFamId, aNoteId, aSourId, aObjeId}
        Dim aDats() As ArrayList = {aIndiDat, aFamDat, aNoteDat, aSourDat, aObjeDat}
        For k As Integer = 0 To aIds.Length - 1
            ' The search covers persons, families, notes, sources and objects in that order, and
            ' the first list holding the id wins.
            If aIds(k).IndexOf(sId) > -1 Then sRec = CStr(aDats(k)(aIds(k).IndexOf(sId))) : Exit For
        Next
        If sRec = "" Then WriteTss(Base.InsDat(lMs(263), sId)) : Exit Sub
        MshowRec.lstShow.Items.Clear()
        ' Each record line becomes one list line, split at the separator.
        MshowRec.lstShow.Items.AddRange(sRec.TrimEnd("¤"c).Split("¤"c))
        MshowRec.Text = sId
        MshowRec.ShowDialog()
    End Sub

    Private Sub CmdMerOpt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMerOpt.Click
        Mopt.ShowDialog()
        ' Button colours are set again after the options dialog closes.
        SetButtonColor()
    End Sub

    Private Sub CmdEditLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditLog.Click
        EditFile(sLogFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdMergeLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMergeLog.Click
        ' When boMergeFile is False, oFiMer is flushed so the editor opens the merge log with
        ' everything written so far.
        If Not boMergeFile Then oFiMer.Flush()
        EditFile(sMergeFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdHilfe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHilfe.Click
        My.Forms.GedDup.ShowHelp()
    End Sub
#End Region

End Class
