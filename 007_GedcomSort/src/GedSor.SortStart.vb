' Prepares and starts the GEDCOM sort from the form. A first pass (Find_1_Tags, then
' GetGedFileTags) reads the source file, collects the level-1 tags used in INDI and FAM records
' and counts records by type, and PrepGedTags merges those tags into the file-derived tag lists.
' The working lists a1TagI and a1TagF shown in the list box are cloned to and from per-group
' copies when the tag group changes or a sort starts. StartSort checks readiness, and
' ReadGedDataInitial copies the source, opens the log and streams the file record by record to the
' output writer. ReadGedData runs only after that.
Partial Public Class GedSor
    Inherits System.Windows.Forms.Form

    ''' <summary>Name und Directory des laufenden Programmes</summary>
    Public Shared sAppDir As String
    ''' <summary>Lib</summary>
    Public Shared Base As OFB_Base.OFB_Base


    'Logdatei
    Public Shared lMs() As String
    ''' <summary>
    ''' Both arrays are used here only by index, as text pieces for status, message box and log
    ''' output, often passed with values to Base.InsDat.
    ''' </summary>
    Public Shared lMb() As String


    ''' <summary>
    ''' Saves the working lists into the current group's copies: group 1 into the ...Sg lists, group
    ''' 2 into the ...Gg lists. The clones keep later edits to the working lists from changing the
    ''' saved copies. Any other bTagGrp value saves nothing.
    ''' </summary>
    Private Sub GetLstBoxData()
        Select Case bTagGrp
            Case 1
                a1TagISg = CType(a1TagI.Clone(), ArrayList)
                a1TagFSg = CType(a1TagF.Clone(), ArrayList)
            Case 2
                a1TagIGg = CType(a1TagI.Clone(), ArrayList)
                a1TagFGg = CType(a1TagF.Clone(), ArrayList)
        End Select
    End Sub


    ''' <summary>
    ''' Does the reverse of GetLstBoxData. It reloads the working lists from the current group's
    ''' saved copies, again as clones.
    ''' </summary>
    Private Sub InitLstBoxData()
        Select Case bTagGrp
            Case 1
                a1TagI = CType(a1TagISg.Clone(), ArrayList)
                a1TagF = CType(a1TagFSg.Clone(), ArrayList)
            Case 2
                a1TagI = CType(a1TagIGg.Clone(), ArrayList)
                a1TagF = CType(a1TagFGg.Clone(), ArrayList)
        End Select
    End Sub


    ''' <summary>
    ''' Sets bDatTyp to 1 to match the first selector entry, so FillLstBox and MoveBout work on
    ''' a1TagI.
    ''' </summary>
    Private Sub InitSrtForm()
        cmbDatGrp.SelectedIndex = 0
        bDatTyp = 1
        Call FillLstBox()
    End Sub

    ''' <summary>
    ''' Swaps entries i and j in the list box and in the same positions of the list chosen by
    ''' bDatTyp (1 a1TagI, 2 a1TagF). It then selects j so the moved entry stays highlighted. Both
    ''' indexes must be valid in both the box and that list.
    ''' </summary>
    Private Sub MoveBout(i As Int32, j As Int32)
        'bx Einen Eintrag verschieben
        Dim s As String

        s = CType(lstDatGrp.Items(i), String)
        lstDatGrp.Items(i) = lstDatGrp.Items(j)
        lstDatGrp.Items(j) = s
        lstDatGrp.SelectedIndex = j
        Select Case bDatTyp
            Case 1
                s = CType(a1TagI.Item(i), String)
                a1TagI.Item(i) = a1TagI.Item(j)
                a1TagI.Item(j) = s
            Case 2
                s = CType(a1TagF.Item(i), String)
                a1TagF.Item(i) = a1TagF.Item(j)
                a1TagF.Item(j) = s
        End Select
    End Sub

    ''' <summary>
    ''' Exits quietly on an empty or missing path. The line count is only the progress total shown
    ''' during the scans.
    ''' </summary>
    Private Sub Find_1_Tags()
        ' Einlesen mit Erfassung von allen Tags

        If sGedFiNaO.Length <= 0 Then Exit Sub
        If Not IO.File.Exists(sGedFiNaO) Then Exit Sub

        iCntGedMax = Base.GetLinesOfFile(sGedFiNaO)
        ' While the form is still loading, the scan is only flagged in boReadGed; otherwise it
        ' runs at once.
        If boLoadFrm Then
            boReadGed = True
        Else
            Build_a1TagsXGn()
        End If
    End Sub

    ''' <summary>
    ''' The argument is negated first, so True disables these controls and False enables them.
    ''' </summary>
    Private Sub BlockButtons(boBlock As Boolean)
        boBlock = Not boBlock
        cmdGedLade.Enabled = boBlock
        cmbTagGrp.Enabled = boBlock
        cmbGssdDatei.Enabled = boBlock
        cmdGssdLade.Enabled = boBlock
        cmdSort.Enabled = boBlock
    End Sub

    ''' <summary>
    ''' GetGedFileTags calls Application.DoEvents, so the controls are blocked to keep a second load
    ''' or sort from starting mid-read.
    ''' </summary>
    Private Sub Build_a1TagsXGn()
        BlockButtons(True)
        Call GetGedFileTags()
        Call CheckSortRecEnable()
        Call BlockButtons(False)
        ' The output-folder check then decides the sort button, overriding the enable from
        ' BlockButtons(False).
        cmdSort.Enabled = Base.CheckOutFolder_Ok(sGedFiNaO, sAppDir, lMb(14), lMb(5))

    End Sub

    Private Sub GetGedFileTags()
        ''' <summary>Read the whole source file once, collect the tags of INDI and FAM and count the records</summary>
        Dim i As Integer

        ' The buffer starts with 51 slots (0 to 50) and grows by 30 whenever it is full.
        iMaxBuf = 50
        ReDim sBuff(iMaxBuf)
        a1TagFGn.Clear()
        a1TagIGn.Clear()
        For i = 0 To iAnzX.Length - 1
            iAnzX(i) = 0
        Next
        'Teilefile einlesen
        oFiR = New IO.StreamReader(sGedFiNaO, System.Text.Encoding.Default)
        ' Reading starts in header state: the first line sits in sBuff(0), and tags are appended
        ' from index 1.
        cRtyp = "H"c
        sTxt = oFiR.ReadLine
        sFrst = sTxt
        iCntGed = 1
        sBuff(0) = sFrst
        iBuff = 1

        While Not (sTxt Is Nothing)
            iCntGed += 1
            ' Status is shown every iStep lines, and DoEvents keeps the form responsive.
            If iCntGed Mod iStep = 0 Then
                WriteTss(lMs(13) & lMb(31) & iCntGed.ToString("#,##0") & " (=> " & iCntGedMax.ToString("#,##0") & ")")
                Application.DoEvents()
            End If
            ' A level-0 line closes the buffered record, which is handled by the type found when
            ' it began. FindRtyp is called only afterwards, so cRtyp describes the record whose
            ' lines follow.
            If sTxt.StartsWith("0") Then
                sFrst = sTxt
                ' For "0 @I12@ INDI", "@ " is at index 6, so Substring(2, 5) gives "@I12@". A line
                ' without "@ " at index 2 or later gives an empty reference.
                i = sBuff(0).IndexOf("@ ")
                If i < 2 Then
                    xRef = ""
                Else
                    xRef = sBuff(0).Substring(2, i - 1)
                End If
                ' Only INDI and FAM contribute tags. The other types are just counted into the
                ' iAnzX slots that ReadGedDataInitial logs, and J, K, M, P and Q change nothing.
                Select Case cRtyp
                    Case "I"c  'Indi
                        Call GetTagList(a1TagIGn)
                        iAnzX(3) += 1
                    Case "F"c   'Fam
                        Call GetTagList(a1TagFGn)
                        iAnzX(4) += 1
                    Case "S"c   'Source
                        iAnzX(6) += 1
                    Case "L"c   '_LOC
                        iAnzX(7) += 1
                    Case "N"c   'Note
                        iAnzX(0) += 1
                    Case "O"c   'Obje
                        iAnzX(1) += 1
                    Case "R"c   'Repo
                        iAnzX(2) += 1
                    Case "J"c   'Subn
                    Case "K"c   'Subn
                    Case "M"c   'MultMedia
                    Case "P"c
                        ' Aktuell keine weitere Tätigkeit
                    Case "Q"c
                End Select
                cRtyp = FindRtyp()
            ElseIf cRtyp = "I"c OrElse cRtyp = "F"c Then
                ' Only level-1 lines are kept, reduced to their tag. Every tag listed in sAddrTags
                ' is stored as ADDR, so they share one list entry.
                If sTxt.StartsWith("1 ") Then
                    If iBuff >= iMaxBuf Then
                        iMaxBuf += CType(30, Short)
                        ReDim Preserve sBuff(iMaxBuf)
                    End If
                    sBuff(iBuff) = Base.GetTag(sTxt)
                    If Array.IndexOf(sAddrTags, sBuff(iBuff)) > -1 Then sBuff(iBuff) = "ADDR"
                    iBuff += CType(1, Short)
                End If
            End If
            sTxt = oFiR.ReadLine()
        End While
        '        Fertig
        oFiR.Close()
        ' Each merge keeps fixed tags out and the saved order in, as described at PrepGedTags.
        Call PrepGedTags(a1TagIGg, a1TagIGn, sFixTagI)
        Call PrepGedTags(a1TagFGg, a1TagFGn, sFixTagF)
        ' With group 2 active, the working lists show the file-derived tags at once.
        If bTagGrp = 2 Then
            a1TagI = CType(a1TagIGg.Clone(), ArrayList)
            a1TagF = CType(a1TagFGg.Clone(), ArrayList)
            Call FillLstBox()
        End If
        ' anz NICHT erkannte Tags
        WriteTss(Base.InsDat(lMs(14), CStr(a1TagIGn.Count), CStr(a1TagFGn.Count), "", ""))
    End Sub
    ''' <summary>
    ''' Adds each buffered tag from index 1 once. Index 0 holds the record's level-0 line and is
    ''' skipped.
    ''' </summary>
    Private Sub GetTagList(ByRef a1Tag As ArrayList)
        Dim l As Integer
        For l = 1 To iBuff - 1
            If a1Tag.IndexOf(sBuff(l)) < 0 Then
                a1Tag.Add(sBuff(l))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sorts the tags found in the file, drops the fixed tags, and makes aGedTagG hold exactly the
    ''' remaining tags. If nothing was found, aGedTagG is left unchanged.
    ''' </summary>
    Private Sub PrepGedTags(ByRef aGedTagG As ArrayList, ByRef aGedTagN As ArrayList, sFixTag() As String)

        Dim i As Integer

        aGedTagN.Sort()
        If aGedTagN.Count <= 0 Then Exit Sub
        ' When sorting puts underscore tags first, they are rotated to the end:
        ' ["_UID","BIRT","NAME"] becomes ["BIRT","NAME","_UID"]. The check on the last entry stops
        ' the loop from spinning when every tag starts with "_".
        If aGedTagN(0).ToString.StartsWith("_") AndAlso Not aGedTagN(aGedTagN.Count - 1).ToString.StartsWith("_") Then
            While aGedTagN(0).ToString.StartsWith("_")
                aGedTagN.Add(aGedTagN(0))
                aGedTagN.RemoveAt(0)
            End While
        End If
        ' Removes from the end so RemoveAt does not shift an unchecked entry into the current
        ' index.
        For i = aGedTagN.Count - 1 To 0 Step -1
            If -1 < Array.IndexOf(sFixTag, aGedTagN(i)) Then aGedTagN.RemoveAt(i)
        Next
        ' GedTagG aufbauen
        For i = 0 To aGedTagN.Count - 1
            ' New tags are appended after the existing ones, so an order already set in aGedTagG
            ' is kept.
            If 0 > aGedTagG.IndexOf(aGedTagN(i)) Then aGedTagG.Add(aGedTagN(i))
        Next
        ' Drops tags the file no longer uses. For example, G ["NAME","OCCU"] with N
        ' ["BIRT","NAME"] ends as ["NAME","BIRT"].
        For i = aGedTagG.Count - 1 To 0 Step -1
            If 0 > aGedTagN.IndexOf(aGedTagG(i)) Then aGedTagG.RemoveAt(i)
        Next
    End Sub

    Private Sub CmbTagGrp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTagGrp.SelectedIndexChanged

        Dim i As Integer
        ' Converts the index to the 1-based group number used by bTagGrp.
        i = cmbTagGrp.SelectedIndex + 1
        If Not boInit Then
            If bTagGrp <> i Then
                ' bTagGrp still holds the old group here, so the lists are saved under it before
                ' it changes.
                Call GetLstBoxData()

                ' With two groups, leaving group 1 loads group 2's copies and the other way round.
                If bTagGrp = 1 Then
                    a1TagI = CType(a1TagIGg.Clone(), ArrayList)
                    a1TagF = CType(a1TagFGg.Clone(), ArrayList)
                Else
                    a1TagI = CType(a1TagISg.Clone(), ArrayList)
                    a1TagF = CType(a1TagFSg.Clone(), ArrayList)
                End If
                Call FillLstBox()
            End If
            bTagGrp = i
        End If
        lblSortGedTag1.Visible = (bTagGrp = 2)
    End Sub

    Private Sub CmdSort_Click(sender As Object, e As EventArgs) Handles cmdSort.Click
        StartSort()
    End Sub

    Private Sub StartSort()
        WriteTss("")
        boCancel = False
        ' Stores the list order the user arranged before the output arrays are sized from it.
        Call GetLstBoxData()
        If Not IsReady4Sort() Then Exit Sub
        Call BlockButtons(True)
        ' Uses the SDATE level-2 line when the box is checked, otherwise the placeholder "X".
        sSdateTag = CType(IIf(chkSdate.Checked, "2 SDATE", "X"), String)
        ' For example, "Tree.ged" gives "Tree.tmp".
        sGedFiNaT = sGedFiNaM.Replace(".ged", ".tmp")
        Call PrepSortLvl2()

        iAnzIndi = 0
        aDateListTxt.Clear()

        ' One output slot per entry of each tag list, in list order.
        ReDim sOutI(a1TagI.Count - 1)
        ReDim sOutF(a1TagF.Count - 1)
        ReDim sOutS(aFixSourTag1.Count - 1)
        ReDim sOutL(aFixLocTag1.Count - 1)

        If boGedErr Then
            Call BlockButtons(False)
            Exit Sub
        End If
        Call ReadGedDataInitial()
        If boCancel Then
            Call BlockButtons(False)
            Exit Sub
        End If
        ' Fewer than two individuals stops the sort, and the log is closed here.
        If iAnzIndi < 2 Then
            WriteTss(lMs(16))
            oLogFile.Close()
            boGedErr = True
        End If
        iAnzIndi = 0
        ' If any problems were logged, the user chooses whether to go on; No closes the files and
        ' writes the counts to the log.
        If Not boGedErr AndAlso iLogD > 0 Then
            Dim eMsgB As DialogResult = MessageBox.Show(Base.InsDat(lMs(17), CStr(iLogD), "", "", ""), lMs(3), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If eMsgB = DialogResult.No Then
                WriteTss(lMb(26))
                boCancel = True
                oFiR.Close()
                oLogFile.WriteLine(lMb(31) & iCntGed.ToString("#,##0"))
                oLogFile.WriteLine(lMb(32) & CStr(iLogD))
                oLogFile.Close()
                cmdSchliessen.Focus()
            End If
        End If
        If Not boGedErr AndAlso Not boCancel Then
            idxAddrI = a1TagI.IndexOf("ADDR")
            idxAddrF = a1TagF.IndexOf("ADDR")
            prbMain.Value = 0
            ' Adds headroom of 1% of the lines, at least 10: 50,000 lines give 50,500, and 300
            ' lines give 310.
            prbMain.Maximum = iCntGedO + Math.Max(10, CInt(iCntGedO / 100))
            prbMain.Visible = True
            Call ReadGedData()
            prbMain.Visible = False
        End If
        cmdEditLog.Enabled = True
        Call BlockButtons(False)

    End Sub

    Private Sub ReadGedDataInitial()
        Dim i As Integer
        Dim b As Boolean

        ' The old temp file and working copy are deleted first, since File.Copy fails when the
        ' target exists.
        If IO.File.Exists(sGedFiNaT) Then Call DeleteFile(sGedFiNaT, "ReadGedDataInitial")
        If IO.File.Exists(sGedFiNaM) Then Call DeleteFile(sGedFiNaM, "ReadGedDataInitial")

        IO.File.Copy(sGedFiNaO, sGedFiNaM)
        WriteTss("")
        iLogD = 0
        cmdEditLog.Enabled = False

        ' The log sits beside sDatFile: "C:\x\Tree.gdz" gives "C:\x\Tree_sor.log".
        sLogFile = IO.Path.GetDirectoryName(sDatFile) & "\" & IO.Path.GetFileNameWithoutExtension(sDatFile) & "_sor.log"
        If IO.File.Exists(sLogFile) Then Call DeleteFile(sLogFile, "ReadGedDataInitial")
        ' Retries opening the log until it succeeds or the user cancels, which sets boCancel for
        ' StartSort.
        Do
            b = False
            Try
                oLogFile = New IO.StreamWriter(sLogFile, False, System.Text.Encoding.UTF8)
            Catch ex As Exception
                Dim eMsgB As DialogResult = MessageBox.Show(Base.InsDat(lMb(6), lMb(93), sLogFile, "", "") & ex.Message & lMb(92) & lMb(8), lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                If eMsgB = DialogResult.Cancel Then
                    boCancel = True
                    Exit Sub
                End If
                b = True
            End Try
        Loop While b

        oLogFile.WriteLine(Base.InsDat(lMb(36), CStr(Now()), "", "", "") & "  -  GedcomSort: 4.1.6")
        oLogFile.WriteLine(Base.InsDat(lMb(37), sGedFiNaO, CStr(IO.File.GetLastWriteTime(sGedFiNaO)), sCharSet, "") &
        IIf(boGdz, Base.InsDat(lMb(106), sDatFile, CStr(IO.File.GetLastWriteTime(sDatFile)), "", ""), ""))
        oLogFile.WriteLine(CStr(Now()) & ": " & lMb(65))
        Call GedFileOpen(False)
        iMaxBuf = 50
        ReDim sBuff(iMaxBuf)
        sTxt = oFiR.ReadLine()
        ' An empty source file, or one whose first line is not "0 HEAD", sets boGedErr and closes
        ' both files.
        If sTxt Is Nothing Then
            MessageBox.Show(Base.InsDat(lMb(20), "ged", "", "", ""), Base.InsDat(lMb(17), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            oFiR.Close()
            oLogFile.Close()
            boGedErr = True
            Exit Sub
        End If
        sTxt = sTxt.TrimStart
        iCntGedO = 1
        If sTxt.StartsWith("0 HEAD") Then
            cRtyp = "H"c
            sFrst = sTxt
            sBuff(0) = sFrst
            iBuff = 1
        Else
            MessageBox.Show(lMb(39), Base.InsDat(lMb(17), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            oFiR.Close()
            oLogFile.Close()
            boGedErr = True
            Exit Sub
        End If
        sTxt = oFiR.ReadLine
        While Not (sTxt Is Nothing)
            sTxt = sTxt.TrimStart
            iCntGedO += 1
            If iCntGedO Mod iStep = 0 Then
                WriteTss(lMb(31) & iCntGedO.ToString("#,##0") & " (=> " & iCntGedMax.ToString("#,##0") & ") - Init/Option")
                Application.DoEvents()
            End If
            ' Unlike the tag scan, every non-blank line is buffered, so each record is written
            ' whole after the optional trim and empty-structure cleanup.
            If sTxt.StartsWith("0") Then
                sFrst = sTxt
                i = sBuff(0).IndexOf("@ ")
                If i < 2 Then
                    xRef = ""
                Else
                    xRef = sBuff(0).Substring(2, i - 1)
                End If
                If chkTrim.Checked Then TrimBuffer()
                If chkEmpty.Checked Then DeleteEmptyConx()
                ' Only the header gets the extra info lines; HeaderAddInfoS's return value is
                ' added to iBuff so those lines are written too.
                If cRtyp = "H"c Then
                    i = Me.Text.IndexOf("  - ")
                    If i > -1 Then
                        iBuff += Base.HeaderAddInfoS(sBuff, iBuff, Base.InsDat(lMb(51), Me.Text.Insert(i, " V 4.1.6"), "", "", ""), Base.InsDat(lMb(52), sGedFiNaO, cmbGssdDatei.Text, "", ""))
                    Else
                        iBuff += Base.HeaderAddInfoS(sBuff, iBuff, Base.InsDat(lMb(51), Me.Text & "  - V 4.1.6", "", "", ""), Base.InsDat(lMb(52), sGedFiNaO, cmbGssdDatei.Text, "", ""))
                    End If
                End If
                For i = 0 To iBuff - 1
                    ' Entries left empty are not written.
                    If sBuff(i) <> "" Then oFiW.WriteLine(sBuff(i))
                Next
                Select Case cRtyp
                    Case "F"c  'Fam
                        Call Check1Date()
                    Case "I"c  'Indi
                        Call Check1Date()
                        iAnzIndi += 1
                End Select
                cRtyp = FindRtyp()
            Else
                If iBuff >= iMaxBuf Then
                    iMaxBuf += CType(30, Short)
                    ReDim Preserve sBuff(iMaxBuf)
                End If
                If sTxt <> "" Then
                    sBuff(iBuff) = sTxt
                    iBuff += CType(1, Short)
                End If
            End If
            sTxt = oFiR.ReadLine
        End While
        'LAst Line processing
        If iBuff > 0 Then
            ' Writes the last record, which no following level-0 line flushed.
            For i = 0 To iBuff - 1
                oFiW.WriteLine(sBuff(i))
            Next
        End If
        'Fertig
        GedFileClose()
        ' These counts come from the earlier GetGedFileTags scan, not from this read.
        oLogFile.WriteLine(lMs(6) & " " & CStr(iAnzX(3)) & " INDI, " & CStr(iAnzX(4)) & " FAM, " &
                 CStr(iAnzX(0)) & " NOTE, " & CStr(iAnzX(1)) & " OBJE, " & CStr(iAnzX(2)) & " REPO, " & CStr(iAnzX(6)) & " SOUR, " & CStr(iAnzX(7)) & " _LOC ")
        ' NOTE, OBJE and REPO are summed for the pass that sorts them; their counts stay for the next run's log.
        iAnzX(5) = iAnzX(0) + iAnzX(1) + iAnzX(2)
    End Sub
End Class
