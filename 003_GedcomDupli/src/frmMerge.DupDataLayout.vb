' Finds and shows people who are both flagged as possible duplicates and linked to the person
' currently on screen. The form also handles status-bar messages, list fonts and layout, button
' colours and the splitting of tag lines. GetDupTmp first collects the duplicate pairs whose two
' people both appear among the "I" lines of aBuffDat into GedDup.iGedDupTmp. GetDupRel then merges
' those into the lasting list GedDup.iGedDupRel. CmdShowDup_Click joins both lists, drops iShow
' and offers the rest in the MshowDup dialog so the user can jump to one. Shared state lives in
' GedDup (pair flags, pair indices, font size) and in form fields such as iShow, boSaveRec and
' boMsgClr.
Partial Public Class frmMerge
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ausgabe der ähnlichen Personen (für gView(s) (WE-Boxen).
    ''' </summary>
    Private Sub GetDupTmp()

        Dim lPos, E As Integer
        Dim sTxt, sTmp As String
        Dim aId As New ArrayList
        Dim boDupTmp As Boolean

        'ährliche Personen (Suchkriterium für familienspezifische Tags.
        GedDup.boGedDupVis = True

        ' The list is rebuilt from scratch on each call, so pairs found for an earlier person do
        ' not stay in it.
        GedDup.iGedDupTmp.Clear()
        aId.Clear()

        ' Buffers with two or fewer entries yield no candidates, and iGedDupTmp stays empty.
        If 2 < aBuffDat.Count Then
            For lPos = 0 To aBuffDat.Count - 1
                sTxt = aBuffDat(lPos).ToString
                If aBuffTyp(lPos) = "I" Then
                    ' An ID is taken only from "I" lines that contain "¤". The text before it goes
                    ' through GetIdNo, and each ID is added to aId only once.
                    E = sTxt.IndexOf("¤")
                    If -1 < E Then
                        sTmp = GedDup.Base.GetIdNo(sTxt.Substring(0, E))
                        If 0 > aId.IndexOf(sTmp) Then
                            aId.Add(sTmp)
                        End If
                    End If
                End If
            Next lPos
            For lPos = 0 To GedDup.iAnzGd - 1
                boDupTmp = False
                ' A pair counts only while its flag in boGedDup is still set and it is not the
                ' pair being shown.
                If GedDup.boGedDup(lPos) = True AndAlso iShow <> lPos Then
                    ' iGedDup(0, lPos) and iGedDup(1, lPos) hold the two people of pair lPos. Each
                    ' is turned into a column of sGedDup through arrGedDup.IndexOf, and that
                    ' column's text gives the person's ID.
                    sTxt = GedDup.sGedDup(0, GedDup.arrGedDup.IndexOf(GedDup.iGedDup(0, lPos)))
                    E = sTxt.IndexOf("¤")
                    If -1 < E Then
                        boDupTmp = -1 < aId.IndexOf(GedDup.Base.GetIdNo(sTxt.Substring(0, E)))
                    End If
                    If boDupTmp = True Then
                        sTxt = GedDup.sGedDup(0, GedDup.arrGedDup.IndexOf(GedDup.iGedDup(1, lPos)))
                        E = sTxt.IndexOf("¤")
                        If -1 < E Then
                            boDupTmp = -1 < aId.IndexOf(GedDup.Base.GetIdNo(sTxt.Substring(0, E)))
                            If boDupTmp = True Then
                                ' The pair is kept only when both people's IDs are among the IDs
                                ' collected from the buffer.
                                GedDup.iGedDupTmp.Add(lPos)
                            End If
                        End If
                    End If
                End If
            Next lPos
        End If
    End Sub

    ''' <summary>
    ''' Gültigkeit der Vergleichsergebnisse für gView(s).
    ''' </summary>
    Private Sub GetDupRel()

        Dim C As Integer = 0

        ' With an empty lasting list the new candidates are copied in as they are. Otherwise only
        ' indices not yet present are appended, so no duplicates arise.
        If GedDup.iGedDupRel.Count = 0 Then
            GedDup.iGedDupRel.AddRange(GedDup.iGedDupTmp)
        ElseIf GedDup.iGedDupTmp.Count > 0 Then
            For C = 0 To GedDup.iGedDupTmp.Count - 1
                If -1 < GedDup.iGedDupRel.IndexOf(GedDup.iGedDupTmp(C)) Then Continue For
                GedDup.iGedDupRel.Add(GedDup.iGedDupTmp(C))
            Next
        End If
        ' The candidates are used up here, and the visibility flag that GetDupTmp set is reset.
        GedDup.iGedDupTmp.Clear()
        GedDup.boGedDupVis = False

        C = 0
        ' C moves forward only past entries whose pair is still flagged. After RemoveAt the same C
        ' is checked again, so neighbouring removals are not skipped.
        Do While C < GedDup.iGedDupRel.Count
            If GedDup.boGedDup(GedDup.iGedDupRel(C)) = True Then
                C += 1
                Continue Do
            End If
            GedDup.iGedDupRel.RemoveAt(C)
        Loop

    End Sub

    ''' <summary>
    ''' Öffnen des Fensters mit nicht behandelten Daten die zur aktuell
    ''' angezeigten Person(en) dupliziert sind.
    ''' </summary>
    Private Sub CmdShowDup_Click(sender As Object, e As EventArgs) _
        Handles cmdShowDup.Click

        Dim lPos, lTmp As Integer
        Dim lMsg As DialogResult
        Dim aDup As New ArrayList

        ' Die Gesamt-Liste mit den Dublikaten.
        If 0 >= GedDup.iGedDupRel.Count + GedDup.iGedDupTmp.Count Then
            WriteTss(GedDup.lMs(213))
            Exit Sub
        End If

        ' The union is built on a clone, so iGedDupRel itself is not changed by adding candidates
        ' or by removing iShow.
        aDup = CType(GedDup.iGedDupRel.Clone, ArrayList)
        For lPos = 0 To GedDup.iGedDupTmp.Count - 1
            If 0 <= aDup.IndexOf(GedDup.iGedDupTmp(lPos)) Then Continue For
            aDup.Add(GedDup.iGedDupTmp(lPos))
        Next lPos
        For lPos = 0 To aDup.Count - 1
            ' Only the first entry equal to iShow is removed. This is enough because the loop
            ' above lets no index in twice.
            If aDup(lPos) = iShow Then
                aDup.RemoveAt(lPos)
                Exit For
            End If
        Next lPos

        ' If iShow was the only entry, the list is now empty and the same message is shown.
        If aDup.Count = 0 Then
            WriteTss(GedDup.lMs(213))
            Exit Sub
        End If
        ' iGedDupIdx is filled before the dialog opens. The row the user picks is later used as a
        ' position in this array.
        ReDim GedDup.iGedDupIdx(aDup.Count - 1)
        For lPos = 0 To aDup.Count - 1
            GedDup.iGedDupIdx(lPos) = CInt(aDup(lPos))
        Next

        lMsg = GedDup.MshowDup.ShowDialog()
        If lMsg = DialogResult.Abort Then GoTo ShowDupEx

        ' An aborted dialog, or any number of selected rows other than one, leaves the current
        ' display as it is.
        If Not GedDup.MshowDup.lsvDup.SelectedIndices.Count = 1 Then GoTo ShowDupEx
        lTmp = GedDup.MshowDup.lsvDup.SelectedIndices(0)
        ' The chosen pair index is clamped to 0..iAnzGd-1 and passed through Correct_iShow before
        ' it becomes the shown pair.
        iShow = Correct_iShow(Math.Max(0, Math.Min(GedDup.iAnzGd - 1, GedDup.iGedDupIdx(lTmp))), True)

        ShowDupData()

ShowDupEx:
    End Sub

    ''' <summary>
    ''' Collects into aMult each tag that occurs more than once among aDat's entries from index 1
    ''' on. Element 0 is skipped, and nothing is checked unless aDat has more than three entries.
    ''' </summary>
    Private Sub FindMultipleTags(ByRef aMult As ArrayList, aDat As ArrayList)
        Dim iPos As Integer
        Dim sTags(aDat.Count - 2) As String
        Dim sEmp As String = ""

        'mehrfache Tags erkennen
        If aDat.Count > 3 Then
            For iPos = 1 To aDat.Count - 1
                sTags(iPos - 1) = ""
                SplitTagMerkmal(sTags(iPos - 1), sEmp, CStr(aDat(iPos)))
            Next iPos
            ' After sorting, equal tags sit next to each other, so comparing neighbours finds
            ' repeats. Three equal tags add the tag twice.
            GedDup.Base.SortString_1Dbu(sTags, 0, aDat.Count - 2)
            For iPos = 1 To sTags.Length - 1
                If sTags(iPos - 1) = sTags(iPos) Then
                    aMult.Add(sTags(iPos))
                End If
            Next iPos
        End If
    End Sub

    Public Function Remove_Hwc_Name(sTxt As String) As String
        Dim lPos As Integer
        ' "@I12@ [Name]" finds "@ [" at 4 and returns "@I12@". A match at position 0, or no match,
        ' returns the text unchanged.
        lPos = sTxt.IndexOf("@ [")
        If 0 < lPos Then sTxt = sTxt.Substring(0, 1 + lPos)
        Return sTxt
    End Function

    Public Sub SetButtonColor()
        ' Each button is reset to the normal colour first and coloured only if one of its options
        ' is checked, so unchecking an option restores the colour.
        cmdAutoCopy.ForeColor = SystemColors.ControlText
        If GedDup.Mopt.chkMoveChilAC.Checked OrElse GedDup.Mopt.chkMoveHWAC.Checked OrElse _
                GedDup.Mopt.chkMoveFamcAC.Checked OrElse GedDup.Mopt.chkMoveFamsAC.Checked Then
            cmdAutoCopy.ForeColor = Color.DarkViolet
        End If
        cmdDelPers.ForeColor = SystemColors.ControlText
        If GedDup.Mopt.chkMoveFamc.Checked OrElse GedDup.Mopt.chkMoveFams.Checked OrElse _
                GedDup.Mopt.chkOthRef.Checked OrElse GedDup.Mopt.chkCrossRef.Checked Then
            cmdDelPers.ForeColor = Color.DarkOrange
        End If
        cmdDelFam.ForeColor = SystemColors.ControlText
        If GedDup.Mopt.chkMoveChil.Checked OrElse GedDup.Mopt.chkMoveHW.Checked OrElse _
                GedDup.Mopt.chkOthRef.Checked OrElse GedDup.Mopt.chkCrossRef.Checked Then
            cmdDelFam.ForeColor = Color.DarkOrange
        End If
        cmdMerOpt.ForeColor = SystemColors.ControlText
        If GedDup.Mopt.chkBufferSave.Checked OrElse GedDup.Mopt.chkFam1Pers.Checked Then
            cmdMerOpt.ForeColor = Color.DarkOrange
        End If
    End Sub

    Private Sub SplitTagMerkmal(ByRef s1 As String, ByRef s2 As String, ByVal r As String, Optional ByVal cAlt As Char = " "c)
        Dim boConc As Boolean, iPos As Integer

        ' Splits a line such as "1 NAME John /Doe/" into s1 "1 NAME" and s2 "John /Doe/". The
        ' level and its space are skipped before searching, and iPos + 2 adds them back.
        s1 = r.Substring(2) 'remove "n "
        boConc = s1.StartsWith("CONC  ")
        iPos = s1.IndexOf(" ")
        ' With a separator cAlt, the earlier of space and cAlt ends the tag. If there is no space,
        ' cAlt's position is used even when it is missing.
        If cAlt <> " " Then
            Dim C As Integer = s1.IndexOf(cAlt)
            If 0 < iPos Then
                If 0 < C Then iPos = Math.Min(iPos, s1.IndexOf(cAlt))
            Else
                iPos = C
            End If
        End If
        ' With no separator the whole line becomes the tag and the value is empty.
        If iPos < 0 Then
            s1 = r
            s2 = ""
        Else
            s1 = r.Substring(0, iPos + 2)
            ' "2 CONC  abc" gives s2 " abc". The untrimmed CONC value keeps its leading space, so
            ' continued text joins without losing a blank.
            If boConc Then
                s2 = r.Substring(iPos + 3)
            Else
                s2 = r.Substring(iPos + 3).Trim()
            End If
        End If
    End Sub

    Public Sub SplitTag1_2(ByRef s1 As String, ByRef s2 As String, r As String, cSep As Char)
        Dim iPos As Integer
        ' Only the first cSep splits. For "a:b:c" with ":", s1 is "a" and s2 is "b:c".
        iPos = r.IndexOf(cSep)
        If iPos < 0 Then
            s1 = r
            s2 = ""
        Else
            s1 = r.Substring(0, iPos)
            s2 = r.Substring(iPos + 1)
        End If
    End Sub

    Private Sub StateRecChange()
        cmdSaveRec.ForeColor = Color.DarkOrange
        ' boSaveRec marks unsaved record changes, and the orange save button shows the same state.
        ' StateRecInit clears both together.
        boSaveRec = True
    End Sub

    Private Sub StateRecInit()
        cmdSaveRec.ForeColor = SystemColors.ControlText
        boSaveRec = False
    End Sub

    Private Sub VisibilityOfButtons()
        ' Step buttons appear by data size: the smallest ones from 2 pairs, the largest only above
        ' 500 pairs.
        cmdAdd1.Visible = 1 < GedDup.iAnzGd
        cmdSub1.Visible = 1 < GedDup.iAnzGd
        cmdAdd2.Visible = 5 < GedDup.iAnzGd
        cmdSub2.Visible = 5 < GedDup.iAnzGd
        cmdAdd3.Visible = 20 < GedDup.iAnzGd
        cmdSub3.Visible = 20 < GedDup.iAnzGd
        cmdAdd4.Visible = 100 < GedDup.iAnzGd
        cmdSub4.Visible = 100 < GedDup.iAnzGd
        cmdAdd5.Visible = 500 < GedDup.iAnzGd
        cmdSub5.Visible = 500 < GedDup.iAnzGd
    End Sub

    Private Sub WriteTss(sTxt As String)
        tssLabel.Visible = True
        tssLabelB.Visible = False
        ' Both labels are cleared on every call, so an empty string just clears the status bar.
        tssLabel.Text = "" : tssLabel.ForeColor = SystemColors.ControlText
        tssLabelB.Text = "" : tssLabelB.ForeColor = SystemColors.ControlText

        If 0 < sTxt.Length Then
            ' A leading "!" or "?" shows the rest in the first label in red or highlight colour.
            ' "|" or "$" does the same in the second label and hides the first. Any other text is
            ' shown plainly in the first label.
            If sTxt.StartsWith("!") Then
                tssLabel.ForeColor = Color.Red
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("?") Then
                tssLabel.ForeColor = SystemColors.Highlight
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("|") Then
                tssLabel.Visible = False : tssLabelB.Visible = True
                tssLabelB.ForeColor = Color.Red
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("$") Then
                tssLabel.Visible = False : tssLabelB.Visible = True
                tssLabelB.ForeColor = SystemColors.Highlight
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            Else
                tssLabel.Text = " " & sTxt
            End If
        End If
    End Sub

    Private Sub CmdDec_Click(sender As Object, e As EventArgs) _
            Handles cmdDecDup.Click
        ' With an empty list there is nothing to resize, so the size is not changed.
        If lstIndi1.Items.Count <= 0 Then Exit Sub
        ListBoxSetup(GedDup.NewFontSize(CInt(lstIndi1.Font.Size), False))
    End Sub

    Private Sub CmdInc_Click(sender As Object, e As EventArgs) _
            Handles cmdIncDup.Click
        If lstIndi1.Items.Count <= 0 Then Exit Sub
        ListBoxSetup(GedDup.NewFontSize(CInt(lstIndi1.Font.Size), True))
    End Sub

    Private Sub ListBoxSetup(sFontSize As Integer)
        lblFontVal.Text = CStr(sFontSize)

        ' All six lists share one font size, an item height of size + 6 and one panel-derived
        ' height per group. The size is kept in GedDup.iFontSize(1).
        lstIndi1.Font = New Font("Courier New", sFontSize)
        lstIndi2.Font = New Font("Courier New", sFontSize)
        lstIndiN.Font = New Font("Courier New", sFontSize)
        lstIndi1.ItemHeight = sFontSize + 6
        lstIndi2.ItemHeight = sFontSize + 6
        lstIndiN.ItemHeight = sFontSize + 6
        lstIndi1.Height = NewLstHeight(lstIndi1.ItemHeight, pnlIndi.Height, "I"c)
        lstIndi2.Height = lstIndi1.Height
        lstIndiN.Height = lstIndi1.Height

        lstFam1.Font = New Font("Courier New", sFontSize)
        lstFam2.Font = New Font("Courier New", sFontSize)
        lstFamN.Font = New Font("Courier New", sFontSize)
        lstFam1.ItemHeight = sFontSize + 6
        lstFam2.ItemHeight = sFontSize + 6
        lstFamN.ItemHeight = sFontSize + 6
        lstFam1.Height = NewLstHeight(lstFam1.ItemHeight, pnlFam.Height, "F"c)
        lstFam2.Height = lstFam1.Height
        lstFamN.Height = lstFam1.Height

        GedDup.iFontSize(1) = sFontSize
    End Sub

    Private Sub PnlGedFam_MouseEnter(sender As Object, e As EventArgs) _
        Handles pnlIndi.MouseEnter, pnlFam.MouseEnter

        ' The first mouse entry after boMsgClr was cleared only sets it again, so a fresh message
        ' survives one pass over the panels; later entries clear the status bar.
        If boMsgClr = True Then
            WriteTss("")

        Else : boMsgClr = True

        End If
    End Sub

    Private Sub PnlGed_SizeChanged(sender As Object, e As EventArgs) _
            Handles pnlIndi.SizeChanged, pnlFam.SizeChanged
        ' The split width minus 50 is shared by three columns. A width of 650 gives 200 each, with
        ' the middle column at 225 and the right one at 437.
        Dim iTmp As Integer = CInt((SplitContainer1.Width - 50) / 3)
        lstIndi1.Width = iTmp
        lstIndiN.Width = iTmp
        lstIndi2.Width = iTmp
        lstIndi1.Height = NewLstHeight(lstIndi1.ItemHeight, pnlIndi.Height, "I"c)
        lstIndiN.Height = lstIndi1.Height
        lstIndi2.Height = lstIndi1.Height
        lstIndiN.Location = New Point(iTmp + 25, lstIndi1.Location.Y)
        lstIndi2.Location = New Point(iTmp + iTmp + 37, lstIndi1.Location.Y)
        cmdSymbols.Location = New Point(iTmp + iTmp + 37, 5)
        pnlIndi1.Location = New Point(12 + iTmp - pnlIndi1.Width, 7)
        lblIndi2.Location = New Point(iTmp + iTmp + 139, 9)
        pnlFam1.Location = New Point(12 + iTmp - pnlFam1.Width, 4)
        lblFam2.Location = New Point(iTmp + iTmp + 139, 9)
        ' The person button panel is hidden when the panel is 65 pixels high or less.
        pnlIndiButton.Visible = pnlIndi.Height > 65

        lstFam1.Width = iTmp
        lstFam2.Width = iTmp
        lstFamN.Width = iTmp
        lstFam1.Height = NewLstHeight(lstFam1.ItemHeight, pnlFam.Height, "F"c)
        lstFam2.Height = lstFam1.Height
        lstFamN.Height = lstFam1.Height
        lstFamN.Location = New Point(iTmp + 25, lstFam1.Location.Y)
        lstFam2.Location = New Point(iTmp + iTmp + 37, lstFam1.Location.Y)
    End Sub

    Private Function NewLstHeight(iItemHeight As Integer, iPanelHeight As Integer, cIF As Char) As Integer
        Dim iTmp As Integer
        Dim iSub As Integer = IIf(cIF = "I", 57, 32)
        ' The panel height minus 57 for "I" or minus 32 otherwise, rounded down to whole items. A
        ' panel of 300 and item height 16 give 240 for persons and 256 for families.
        iTmp = iItemHeight * ((iPanelHeight - iSub) \ iItemHeight)
        Return iTmp
    End Function

    Private Sub CmbFam2_TextChanged(sender As Object, e As EventArgs) _
            Handles cmbFam2.TextChanged
        ' A family label turns orange when its combo box has more than one family to choose from.
        If cmbFam1.Items.Count > 1 Then
            lblFam1Sel.ForeColor = Color.DarkOrange
        Else
            lblFam1Sel.ForeColor = SystemColors.WindowText
        End If
        If cmbFam2.Items.Count > 1 Then
            lblFam2Sel.ForeColor = Color.DarkOrange
            Return
        End If
        lblFam2Sel.ForeColor = SystemColors.WindowText
    End Sub

    Private Sub CmdSymbols_Click(sender As Object, e As EventArgs) _
            Handles cmdSymbols.Click
        frmSymbols.Show()
    End Sub
End Class
