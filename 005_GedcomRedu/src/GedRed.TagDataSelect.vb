' Scans a loaded GEDCOM file to find which level-1 tags, level-2 tags and type texts its person
' and family records use, and offers them as check lists for choosing the data to keep.
' GetGedFileTags reads the file line by line and buffers the lines of each record; when the next
' level-0 line arrives, FindRtyp's type for the buffered record decides how it is evaluated.
' Person and family records go through GetTagTypeFnd and its Get… helpers, which fill a1Fnd, a2Fnd
' and aTyFnd and set boRecTag for references to notes, sources, repositories, locations and
' associations. The lists are then sorted and loaded into the list boxes by FillClbChecked. The
' radio buttons, toggle buttons and cancel button drive this scan and colour the selection label.
Imports System.IO
Imports System.Text

Partial Public Class GedRed
    Inherits System.Windows.Forms.Form

    Private Function RemoveCrLf(sTxt As String) As String
        ' Only CR+LF pairs become a space; a lone CR or LF stays in the text.
        Dim sT As String = sTxt.Replace(vbCrLf, " ")
        Return sT
    End Function

    ''' <summary>
    ''' Writes two lines to oFiWl: the group line, trimmed unless boTrim is False, then the text.
    ''' </summary>
    Private Sub ListAus(sGrp As String, sTxt As String, Optional boTrim As Boolean = True)
        If boTrim Then
            oFiWl.WriteLine(sGrp.Trim)
        Else
            oFiWl.WriteLine(sGrp)
        End If
        oFiWl.WriteLine(sTxt)
    End Sub

    Private Sub CmdShowExpl_Click(sender As Object, e As EventArgs) Handles cmdShowExpl.Click
        ' zeigen des Explorers für einblenden Hilfe
        My.Forms.frmShowExpl.Show()
    End Sub

    Private Sub CmdTagRec_Click(sender As Object, e As EventArgs) Handles cmdTagRec.Click
        ' If any switch is on, all five are switched off; otherwise those found by the scan are
        ' switched on. Switching them off also disables them.
        Dim boCheck As Boolean = Not (chkRecNote.Checked OrElse chkRecSour.Checked OrElse chkRecRepo.Checked OrElse chkRecLoc.Checked OrElse chkRecAsso.Checked)
        chkRecNote.Checked = boCheck AndAlso boRecTag(0)
        chkRecNote.Enabled = boCheck AndAlso boRecTag(0)
        chkRecSour.Checked = boCheck AndAlso boRecTag(1)
        chkRecSour.Enabled = boCheck AndAlso boRecTag(1)
        chkRecRepo.Checked = boCheck AndAlso boRecTag(2)
        chkRecRepo.Enabled = boCheck AndAlso boRecTag(2)
        chkRecLoc.Checked = boCheck AndAlso boRecTag(3)
        chkRecLoc.Enabled = boCheck AndAlso boRecTag(3)
        ' The association switch also needs chkAsso to be on.
        chkRecAsso.Checked = boCheck AndAlso boRecTag(4) AndAlso chkAsso.Checked
        chkRecAsso.Enabled = boCheck AndAlso boRecTag(4) AndAlso chkAsso.Checked
    End Sub

    Private Sub CmdLvl1Tag_Click(sender As Object, e As EventArgs) Handles cmdLvl1Tag.Click
        Dim boCheck As Boolean = True
        If clbLvl1Tag.CheckedItems.Count > 0 Then
            ' If nothing is checked every item is checked; otherwise item 0's state decides, e.g.
            ' item 0 unchecked and item 2 checked leads to all checked, item 0 checked leads to
            ' all unchecked.
            boCheck = Not (clbLvl1Tag.GetItemCheckState(0) = CheckState.Checked)
        End If

        For i As Integer = 0 To clbLvl1Tag.Items.Count - 1
            clbLvl1Tag.SetItemChecked(i, boCheck)
        Next
    End Sub

    Private Sub CmdLvl2Tag_Click(sender As Object, e As EventArgs) Handles cmdLvl2Tag.Click
        Dim boCheck As Boolean = True
        If clbLvl2Tag.CheckedItems.Count > 0 Then
            boCheck = Not (clbLvl2Tag.GetItemCheckState(0) = CheckState.Checked)
        End If

        For i As Integer = 0 To clbLvl2Tag.Items.Count - 1
            clbLvl2Tag.SetItemChecked(i, boCheck)
        Next
    End Sub

    Private Sub CmdTypeTxt_Click(sender As Object, e As EventArgs) Handles cmdTypeTxt.Click
        Dim boCheck As Boolean = True
        If clbTypeTxt.CheckedItems.Count > 0 Then
            boCheck = Not (clbTypeTxt.GetItemCheckState(0) = CheckState.Checked)
        End If

        For i As Integer = 0 To clbTypeTxt.Items.Count - 1
            clbTypeTxt.SetItemChecked(i, boCheck)
        Next
    End Sub

    Private Sub InitTagTypeSel()
        ' Results from an earlier scan are dropped so that lists and record switches show only the
        ' current file.
        a1Fnd.Clear()
        a2Fnd.Clear()
        aTyFnd.Clear()
        For i = 0 To 4
            boRecTag(i) = False
        Next

        chkRecNote.Enabled = False
        chkRecSour.Enabled = False
        chkRecRepo.Enabled = False
        chkRecLoc.Enabled = False
        chkRecAsso.Enabled = False

        ' The file is scanned only in tag/type mode; in family mode the lists stay empty.
        If rdbDataSel2.Checked Then
            PrepTagTypeRec()
        End If
    End Sub

    Private Sub RdbDataSel_CheckedChanged(sender As Object, e As EventArgs) Handles rdbDataSel2.CheckedChanged, rdbDataSel1.CheckedChanged
        ' Keeps the two buttons opposite; each assignment can raise this handler again, which then
        ' finds the states already consistent.
        rdbDataSel2.Checked = Not rdbDataSel1.Checked
        rdbDataSel1.Checked = Not rdbDataSel2.Checked

        grpFamAsso.Enabled = rdbDataSel1.Checked
        grpDatSel.Enabled = rdbDataSel2.Checked
        cmdShowExpl.Enabled = rdbDataSel2.Checked

        ' In family mode boLoadFrm is True, which makes PrepTagTypeRec only set boReadGed instead
        ' of scanning.
        boLoadFrm = Not rdbDataSel2.Checked   ' wird nicht ausgeführt, wenn bereits gelesene Datei bei Auwahl
        '                                        Personen- und Datensatztypen wieder neu gelesen würde

        WriteTss("")
    End Sub

    Private Sub TabAddSel_Leave(sender As Object, e As EventArgs) Handles tabAddSel.Leave
        ' A red check button means the formula is not yet checked, so it is checked when the tab
        ' is left.
        If cmdPrüf.ForeColor.ToString = "Color [Red]" Then
            boZusNoErr = CheckFormelAdd()
        End If

        SetZusatzAuswColor(2)
    End Sub

    Private Sub TabDatSel_Leave(sender As Object, e As EventArgs) Handles tabDatSel.Leave
        SetDataAuswColor()
    End Sub

    Public Sub SetDataAuswColor()

        ' Data counts as chosen in family mode when one of the three data options is on, or in tag
        ' mode when any tag, type or record switch is on; the label is green then and the hint is
        ' hidden.
        boSelData = (rdbDataSel1.Checked AndAlso (chkFamDatAll.Checked OrElse chkFamDatMin.Checked OrElse chkAssoDat.Checked)) OrElse _
                    (rdbDataSel2.Checked AndAlso IsTagTypeSelected)

        If boSelData Then
            lblAuswDaten.ForeColor = Color.Green
        Else
            lblAuswDaten.ForeColor = Color.Tomato
        End If

        lblDaDef1.Visible = Not boSelData
    End Sub

    Private Function IsTagTypeSelected() As Boolean
        ' Record switches are consulted only when no list item is checked.
        Dim boTg As Boolean = (clbLvl1Tag.CheckedItems.Count > 0 OrElse clbLvl2Tag.CheckedItems.Count > 0 OrElse clbTypeTxt.CheckedItems.Count > 0)

        If boTg = False Then
            boTg = (chkRecNote.Checked OrElse chkRecSour.Checked OrElse chkRecRepo.Checked OrElse chkRecLoc.Checked OrElse chkRecAsso.Checked)
        End If

        Return boTg
    End Function

    Private Sub PrepTagTypeRec()
        If IsGedThere() Then
            ' Shows the tab holding the tag lists before the scan.
            tabContRed.SelectTab(4)

            If boLoadFrm Then
                boReadGed = True
                Exit Sub
            End If

            ' Load, start and search buttons are locked during the scan while Cancel stays usable.
            BlockButtons(True)
            GetGedFileTags()

            ' A cancelled scan leaves the lists untouched and only unlocks the buttons.
            If boCancel Then
                BlockButtons(False)
                Exit Sub
            End If

            FillClbChecked(clbLvl1Tag, a1Fnd, a1Sel, a1TagO, a1NamO)
            FillClbChecked(clbLvl2Tag, a2Fnd, a2Sel, a2TagO, a2NamO)
            FillClbChecked(clbTypeTxt, aTyFnd, aTySel, aTypO, aTyNamO)

            ' The record switches become usable only for reference kinds the scan found.
            chkRecNote.Enabled = boRecTag(0)
            chkRecSour.Enabled = boRecTag(1)
            chkRecRepo.Enabled = boRecTag(2)
            chkRecLoc.Enabled = boRecTag(3)
            chkRecAsso.Enabled = boRecTag(4) AndAlso chkAsso.Checked

            BlockButtons(False)
        End If
    End Sub

    Private Sub FillClbChecked(ByRef clb As CheckedListBox, aFnd As ArrayList, aSel As ArrayList, aVal As ArrayList, aNam As ArrayList)
        ' a1f keeps the bare tags so earlier selections can be found by index; a2f holds the shown
        ' texts, with "=name" appended when the tag is in aVal with a non-empty name in aNam, e.g.
        ' OCCU with name Beruf becomes "OCCU=Beruf".
        Dim a1f As String() = ConvAL2SA(aFnd)
        Dim a2f As String() = CType(a1f.Clone, String())
        Dim i As Integer
        For j = 0 To aFnd.Count - 1
            i = aVal.IndexOf(aFnd(j))
            If i > -1 AndAlso aNam(i).ToString.Length > 0 Then
                a2f(j) &= "=" & aNam(i)
            End If
        Next
        clb.Items.Clear()
        clb.Items.AddRange(a2f)
        If aSel.Count > 0 Then
            For j = 0 To aSel.Count - 1
                ' Items in a2f and a1f share positions, so the index found in a1f checks the right
                ' list item; selections not found in this file are ignored.
                i = Array.IndexOf(a1f, aSel(j).ToString)
                If i > -1 Then clb.SetItemChecked(i, True)
            Next
        End If
    End Sub

    Private Sub BlockButtons(boBlock As Boolean)
        ' The parameter is inverted so True means locked: the other buttons are disabled and
        ' Cancel enabled.
        boBlock = Not boBlock
        cmdGedLade.Enabled = boBlock
        cmdPersAusw.Enabled = boBlock
        cmbGrsdDatei.Enabled = boBlock
        cmdGrsdLade.Enabled = boBlock
        cmdStart.Enabled = boBlock
        cmdCancel.Enabled = Not boBlock
        cmdSearch.Enabled = boBlock
    End Sub

    Private Sub GetGedFileTags()
        boCancel = False
        ' The progress bar is shown only for files expected to have more than 50000 lines.
        prbMain.Visible = iCntGedMax > 50000
        prbMain.Maximum = iCntGedMax
        prbMain.Value = 0

        Dim k As Integer

        Dim srGe As StreamReader
        ' The encoding follows boUtf8RW: UTF-8 or Encoding.Default.
        If boUtf8RW Then
            srGe = New StreamReader(sGedFiNaO, Encoding.UTF8)
        Else
            srGe = New StreamReader(sGedFiNaO, Encoding.Default)
        End If

        ' The first record starts as type H, which the Select Case below ignores, so the header is
        ' never evaluated.
        Dim cRtyp As Char = "H"c
        sTxt = srGe.ReadLine
        sFrst = sTxt

        iCntGed = 1

        ' sBuff(0) always holds the level-0 line of the record being collected; its level 1 and 2
        ' lines follow from index 1.
        sBuff(0) = sFrst
        iBuff = 1

        Do Until sTxt Is Nothing
            iCntGed += 1
            ' Every iStep lines the status text and bar are updated and DoEvents lets a Cancel
            ' click set boCancel.
            If iCntGed Mod iStep = 0 Then
                WriteTss(lMs(149) & lMb(31) & iCntGed.ToString("#,##0") & " (=> " & iCntGedMax.ToString("#,##0") & ")")
                prbMain.Value = Math.Min(iCntGed, prbMain.Maximum)
                Application.DoEvents()
                If boCancel Then
                    prbMain.Visible = False
                    cmdSearch.Enabled = True
                    ' On cancel the reader is closed and the lists are neither sorted nor shown.
                    srGe.Close()
                    Exit Sub
                End If
            End If

            ' A level-0 line ends the buffered record, which is evaluated by its type before
            ' FindRtyp resets the buffer for the new record.
            If sTxt.StartsWith("0") Then
                sFrst = sTxt
                k = sBuff(0).IndexOf("@ ")
                If k < 2 Then
                    xRef = ""
                Else
                    xRef = sBuff(0).Substring(2, k - 1)
                End If
                Select Case cRtyp
                    Case "A"c
                        GetTagTypeFnd()
                    Case "N"c
                        boRecTag(0) = True
                    Case "S"c
                        boRecTag(1) = True
                    Case "R"c
                        boRecTag(2) = True
                    Case "L"c
                        boRecTag(3) = True
                End Select
                cRtyp = FindRtyp()
            ElseIf sTxt.Length <> 0 Then
                ' Only level 1 and 2 lines of person and family records are buffered; the
                ' character compare excludes levels 3 and higher.
                If cRtyp = "A" AndAlso sTxt(0) < "3" Then   ' INDI, FAM
                    ' The buffer grows by 30 slots when full; its upper bound is iMaxBuf, so index
                    ' iBuff stays valid.
                    If iBuff >= iMaxBuf Then
                        iMaxBuf += 30
                        ReDim Preserve sBuff(iMaxBuf)
                    End If

                    ' A TITL line is kept whole only right after a _DIVERSES line, TYPE lines and
                    ' EVEN lines with a value are always kept whole, other lines are reduced by
                    ' GetLvlTag.
                    If sBuff(iBuff - 1) = "1 _DIVERSES" AndAlso sTxt.StartsWith("2 TITL") Then
                        sBuff(iBuff) = sTxt
                    ElseIf sTxt.StartsWith("2 TYPE") Then
                        sBuff(iBuff) = sTxt
                    ElseIf sTxt.StartsWith("1 EVEN") AndAlso sTxt.Length > 7 Then
                        sBuff(iBuff) = sTxt
                    Else
                        sBuff(iBuff) = GetLvlTag(sTxt)
                    End If
                    iBuff += 1
                End If
            End If
            sTxt = srGe.ReadLine
        Loop

        prbMain.Visible = False
        srGe.Close()

        ' Sorting happens only after a full scan, so the lists appear in sorted order.
        SortArrFnd(a1Fnd)
        SortArrFnd(a2Fnd)
        SortArrFnd(aTyFnd)

        WriteTss(InsDat(lMs(150), a1Fnd.Count, a2Fnd.Count, aTyFnd.Count, ""))
    End Sub

    Private Sub SortArrFnd(ByRef aArr As ArrayList)
        Dim saTemp() As String = ConvAL2SA(aArr)
        ' SortArrFnd takes the list ByRef, so the caller's variable receives the sorted list built
        ' from the array.
        SortString_1Dbu(saTemp, 0, aArr.Count - 1)
        aArr = ConvSA2AL(saTemp)
    End Sub

    Private Sub GetTagTypeFnd()

        ' The helpers take iB ByRef and move it past the sub-lines they consume, so the loop
        ' continues after them.
        For iB = 1 To iBuff - 1
            Select Case sBuff(iB)
                Case "1 NAME"
                    Get2Type(iB)
                Case "1 EVEN", "1 FACT"
                    Get2TagType(iB)
                Case "1 _DIVERSES"
                    Get2_DivTitl(iB)
                Case "1 SEX", "1 FAMS", "1 FAMC", "1 HUSB", "1 WIFE", "1 CHIL", "1 CHAN", "1 CREA", "1 _CREAT"
                    SkipSubLvl("2"c, iB)
                Case "1 ADDR"
                    Get1Tag(iB)
                Case Else
                    If sBuff(iB).StartsWith("1 EVEN") AndAlso sBuff(iB).Length > 7 Then
                        Get2TagEven(iB)
                    Else
                        Get1_2Tag(iB)
                    End If
            End Select
        Next iB
    End Sub

    Private Sub Get2Type(ByRef iB As Integer)
        ' Consumes the following lines whose level character is 2 or higher, i.e. the level-2
        ' lines under this one, and collects each TYPE text once.
        Do While iB < iBuff - 1 AndAlso "2" <= sBuff(iB + 1)(0)
            iB += 1
            If sBuff(iB).StartsWith("2 TYPE") Then
                Dim sT As String = GetMerkmal(sBuff(iB))
                If aTyFnd.IndexOf(sT) < 0 Then aTyFnd.Add(sT)
            End If
        Loop
    End Sub

    Private Sub Get2_DivTitl(ByRef iB As Integer)
        Do While iB < iBuff - 1 AndAlso "2" <= sBuff(iB + 1)(0)
            iB += 1
            If sBuff(iB).StartsWith("2 TITL") Then
                Dim sT As String = GetMerkmal(sBuff(iB))
                If aTyFnd.IndexOf(sT) < 0 Then aTyFnd.Add(sT)
            End If
        Loop
    End Sub

    Private Sub Get2TagEven(ByRef iB As Integer)
        ' For an EVEN line carrying a value, that value is used as type text only when no TYPE
        ' sub-line gives one.
        Dim sT As String = GetMerkmal(sBuff(iB))
        Dim sT2 As String = ""
        Do While iB < iBuff - 1 AndAlso "2" <= sBuff(iB + 1)(0)
            iB += 1
            If sBuff(iB).StartsWith("2 TYPE") Then
                sT2 = GetMerkmal(sBuff(iB))
                If aTyFnd.IndexOf(sT2) < 0 Then aTyFnd.Add(sT2)
            Else
                Get2Tag(sBuff(iB))
            End If
        Loop
        If sT2 = "" AndAlso aTyFnd.IndexOf(sT) < 0 Then aTyFnd.Add(sT)
    End Sub

    Private Sub Get2TagType(ByRef iB As Integer)
        ' TYPE texts go to aTyFnd; other sub-tags are handled by Get2Tag.
        Do While iB < iBuff - 1 AndAlso "2" <= sBuff(iB + 1)(0)
            iB += 1
            If sBuff(iB).StartsWith("2 TYPE") Then
                Dim sT As String = GetMerkmal(sBuff(iB))
                If aTyFnd.IndexOf(sT) < 0 Then aTyFnd.Add(sT)
            Else
                Get2Tag(sBuff(iB))
            End If
        Loop
    End Sub

    Private Sub Get1_2Tag(ByRef iB As Integer)
        ' Reference tags set their boRecTag flag and skip their sub-lines; their sub-tags are not
        ' collected.
        Select Case sBuff(iB)
            Case "1 NOTE", "1 SNOTE"
                boRecTag(0) = True
                SkipSubLvl("2"c, iB)
            Case "1 SOUR"
                boRecTag(1) = True
                SkipSubLvl("2"c, iB)
            Case "1 REPO"
                boRecTag(2) = True
                SkipSubLvl("2"c, iB)
            Case "1 _LOC"
                boRecTag(3) = True
                SkipSubLvl("2"c, iB)
            Case "1 ASSO", "1 _ASSO"
                boRecTag(4) = True
                SkipSubLvl("2"c, iB)
            Case "1 OBJE", "1 ANCI", "1 DESI", "1 SUBM"
                SkipSubLvl("2"c, iB)
            Case Else
                ' Any other level-1 tag is collected once, and its level-2 sub-tags except TYPE go
                ' to Get2Tag.
                If sBuff(iB).StartsWith("1 ") Then
                    Dim sT As String = sBuff(iB).Substring(2)
                    If a1Fnd.IndexOf(sT) < 0 Then a1Fnd.Add(sT)
                    Do While iB < iBuff - 1 AndAlso "2" <= sBuff(iB + 1)(0)
                        iB += 1
                        If Not sBuff(iB).StartsWith("2 TYPE") Then
                            Get2Tag(sBuff(iB))
                        End If
                    Loop
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Used for ADDR: the tag is collected but its sub-lines are skipped, so address parts never
    ''' enter the level-2 list.
    ''' </summary>
    Private Sub Get1Tag(ByRef iB As Integer)
        If sBuff(iB).StartsWith("1 ") Then
            Dim sT As String = sBuff(iB).Substring(2)
            If a1Fnd.IndexOf(sT) < 0 Then a1Fnd.Add(sT)
        End If
        SkipSubLvl("2"c, iB)
    End Sub

    Private Sub Get2Tag(sTag As String)
        Select Case sTag
            Case "2 NOTE", "2 SNOTE"
                boRecTag(0) = True
            Case "2 SOUR"
                boRecTag(1) = True
            Case "2 REPO"
                boRecTag(2) = True
            Case "2 _LOC"
                boRecTag(3) = True
            Case "2 ASSO", "2 _ASSO", "2 RELA", "2 _EVN", "2 ROLE"
                boRecTag(4) = True
            ' Continuation and link sub-tags are ignored.
            Case "2 CONC", "2 CONT", "2 OBJE", "2 FAMC", "2 HUSB", "2 WIFE"
            Case Else
                If sTag.StartsWith("2 ") Then
                    sTag = sTag.Substring(2)
                    If a2Fnd.IndexOf(sTag) < 0 Then a2Fnd.Add(sTag)
                End If
        End Select
    End Sub

    Private Function FindRtyp() As Char
        ' Starts the buffer for the new record with its level-0 line.
        sBuff(0) = sFrst
        iBuff = 1
        Dim cRt As Char
        ' INDI and FAM both give A, the only type whose sub-lines are buffered; NOTE, SOUR, REPO
        ' and _LOC records only set their flag when evaluated.
        If sFrst Like "0 @*@ INDI*" Then
            cRt = "A"c
        ElseIf sFrst Like "0 @*@ FAM*" Then
            cRt = "A"c
        ElseIf sFrst Like "0 @*@ OBJE*" Then
            cRt = "O"c
        ElseIf sFrst Like "0 @*@ SOUR*" Then
            cRt = "S"c
        ElseIf sFrst Like "0 @*@ NOTE*" Then
            cRt = "N"c
        ElseIf sFrst Like "0 @*@ SNOTE*" Then
            cRt = "N"c
        ElseIf sFrst Like "0 @*@ REPO*" Then
            cRt = "R"c
        ElseIf sFrst Like "0 @*@ _LOC*" Then
            cRt = "L"c
        ElseIf sFrst.StartsWith("0 TRLR") Then
            cRt = "T"c
        ElseIf sFrst.StartsWith("0 @") Then
            cRt = "X"c
        Else
            cRt = "D"c
        End If
        Return cRt
    End Function

    Private Sub SkipSubLvl(cLvl As Char, ByRef iB As Integer)
        ' Stops at the last buffered line or at the first following line below cLvl.
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
        Loop
    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Cancel während Übersetzen und Schreiben der Daten
        WriteTss(lMb(26) & IIf(clbLvl1Tag.Items.Count = 0, " - " & lMs(152), ""))
        boCancel = True
    End Sub

    ''' <summary>
    ''' Runs for both the radio button click and the search button, each time starting a fresh scan.
    ''' </summary>
    Private Sub RdbDataSel2_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click, rdbDataSel2.Click
        boCancel = False
        InitTagTypeSel()
    End Sub

    Public Sub DevelOnOff()
        Dim boDev As Boolean
        If sAppDir.StartsWith(ProjectAppDir) Then
            boDev = Text.IndexOf("Jonas Beispiel,") > -1
        Else
            boDev = False
        End If
    End Sub

End Class
