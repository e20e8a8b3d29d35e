' Duplicate search run, pair list navigation, not-a-duplicate list and HTML pair list of GedDup.
Partial Friend Class GedDup
    Inherits System.Windows.Forms.Form

    Private Sub CmdStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdStart.Click
        StartDupli()
    End Sub

    ''' <summary>
    ''' Reads one GEDCOM (or two), searches the duplicate pairs and writes the text log (and the
    ''' HTML log): the job of the Start button.
    ''' </summary>
    Public Sub StartDupli()
        Dim iCrit As Integer
        Dim sTmpS(,) As String
        Dim iTmpI(,) As Integer

        WriteTss("")
        ' The compare mode and file names are taken once, here; later changes to the form do not
        ' affect a running search.
        boComp2Ged = rdbComp2Ged.Checked
        sGedFile = txtGedDatei.Text
        sGedFile2 = txtGed2Datei.Text
        If Not File.Exists(sGedFile) OrElse (boComp2Ged AndAlso Not File.Exists(sGedFile2)) Then
            WriteTss(Base.InsDat(lMb(33), "ged"))
            Exit Sub
        End If
        boUidOnly = chkUidOnly.Checked
        ' iCrit counts the ticked criteria, from 0 to 4. For example, surname, given name and date
        ' ticked give 3, and with nudMinDat at 2, iMisMax becomes 1.
        iCrit = IIf(chkDupNnam.Checked, 1, 0) + IIf(chkDupVnam.Checked, 1, 0) + IIf(chkDupOnam.Checked, 1, 0) + IIf(chkDupDate.Checked, 1, 0)
        ' A run with no criterion is allowed only in UID-only mode.
        If iCrit = 0 AndAlso Not boUidOnly Then
            WriteTss(lMs(28))
            Exit Sub
        End If
        iMisMax = Math.Max(0, iCrit - CInt(nudMinDat.Value))
        ' The given-name mode is 1, 2 or 3 for the three radio buttons and 0 when none of them is
        ' checked.
        bDupVnTyp = IIf(rdbDupVnAllBel.Checked, 1, IIf(rdbDupVn1.Checked, 2, IIf(rdbDupVn2.Checked, 3, 0)))
        ' SelectedIndex is -1 when nothing is selected; Math.Max turns that into 0.
        bDupDateTyp = Math.Max(0, cmbDupDateTyp.SelectedIndex)
        bDupDateComp = Math.Max(0, cmbDupDateComp.SelectedIndex)
        boIdOpt = chkIdOpt.Checked AndAlso txtIdOpt.Text.Trim.Length > 0
        ' The optional tag becomes a level-1 line start in upper case, e.g. "_uid" gives "1 _UID".
        ' Without the option it is "1 ?".
        sIdOpt = IIf(boIdOpt, "1 " & txtIdOpt.Text.Trim.ToUpper, "1 ?")
        sEliVn = txtEli_Vn.Text : iEliVn = sEliVn.Length
        sEliNn = txtEli_Nn.Text : iEliNn = sEliNn.Length
        sEliOn = txtEli_On.Text : iEliOn = sEliOn.Length
        GetNameSkip()
        GetDupSkip()
        TextBox2ArrayList(txtChangeDate.Text, aChangeSkip, "C"c)
        iMaxOut = CInt(nudListOut.Value)
        boLogFileH = chkHtmlLog.Checked

        ' log files go to a daily folder beside the (first) GEDCOM file
        sDupliPath = Path.Combine(Path.GetDirectoryName(sGedFile), "GedDupli_" & Now.ToString("yyyy-MM-dd"))
        If Not Directory.Exists(sDupliPath) Then Directory.CreateDirectory(sDupliPath)
        Dim sName As String = Path.Combine(sDupliPath, Path.GetFileNameWithoutExtension(sGedFile))
        sLogFile = sName & "_dup.log"
        sLogFileH = sName & "_dup.html"
        sDupFile = sName & "_dupli.html"
        sTodoFile = sName & "_todo.txt" : aTodo.Clear()
        ' An HTML pair file still open from an earlier run (boDupFile False) gets its footer and
        ' is closed, so the next CopyDup starts a new one.
        If Not boDupFile Then DupliFuss()

        lstOut.Items.Clear()
        iAnzGd = 0
        InitTabList()
        tabBase.SelectedTab = tabResult
        iLogG = 0 : kLogG = 0 : kLogA = 0
        iMaxGd = 500
        ' Row 0 and row 1 of iGedDup hold the two record numbers of a pair. The array starts with
        ' room for 501 pairs (0 to 500).
        ReDim iGedDup(1, iMaxGd)
        boGedErr = False
        ' Nothing means no HTML log has been opened. HtmlLogKopf opens it, and the end of this
        ' method closes it only if it was opened.
        oLogFileH = Nothing
        ' Start stays disabled during the run. Every exit after this line turns it back on.
        cmdStart.Enabled = False
        Try
            oLogFile = Base.FileOpen4Write(sLogFile, True)
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "StartDupli", sLogFile) & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            cmdStart.Enabled = True
            Exit Sub
        End Try
        WriteOut(lMs(19) & " - " & Text)
        WriteOut(Base.InsDat(lMs(20), Now.ToString))
        WriteOut(Base.InsDat(lMs(21), "1", sGedFile))
        If boComp2Ged Then WriteOut(Base.InsDat(lMs(21), "2", sGedFile2))
        WriteOut("")

        ' The loop runs for index 0 only, or for 0 and 1 in two-file mode, reading header, charset
        ' and line count of each file.
        For i As Integer = 0 To IIf(boComp2Ged, 1, 0)
            Dim sSour As String = ""
            Base.GetHeadData(IIf(i = 0, sGedFile, sGedFile2), bCharSet(i), sCharSet(i), sSour)
            boGedUtf8(i) = bCharSet(i) = 0 OrElse Base.IsBom_Utf8(IIf(i = 0, sGedFile, sGedFile2))
            iCntGedMax(i) = Base.GetLinesOfFile(IIf(i = 0, sGedFile, sGedFile2))
        Next

        ' The second file is read into the same tables as the first. The first file's tables are
        ' saved beforehand, the second file's results are moved to sDaI2/iDaI2/iRecId2, and the
        ' first file's tables and iRecId are restored. bComp2Ged is 1 only while the second file
        ' is read.
        bComp2Ged = 0
        Ged.GetGedData(sGedFile)
        iRecId1 = iRecId
        If Not boGedErr AndAlso boComp2Ged Then
            sTmpS = sDaI : iTmpI = iDaI
            bComp2Ged = 1
            Ged.GetGedData(sGedFile2)
            sDaI2 = sDaI : iDaI2 = iDaI : iRecId2 = iRecId
            sDaI = sTmpS : iDaI = iTmpI : iRecId = iRecId1
            bComp2Ged = 0
        End If
        If boGedErr Then
            cmdStart.Enabled = True
            Exit Sub
        End If

        ' At least two records in total are needed, and in two-file mode the second file needs at
        ' least one. For example, one file with 1 record, or two files with 5 and 0 records, only
        ' logs lMs(27).
        If iRecId + IIf(boComp2Ged, iRecId2, 0) < 2 OrElse (boComp2Ged AndAlso iRecId2 = 0) Then
            WriteOut(Base.InsDat(lMs(27), CStr(iRecId + iRecId2)))
            WriteTss(Base.InsDat(lMs(27), CStr(iRecId + iRecId2)))
        Else
            Dupl.CheckDuplikate()
            ' In this single-line If, both assignments after the colon depend on the condition. In
            ' one-file mode the right-hand box also shows the first file.
            If iAnzGd > 0 Then txtGed1.Text = sGedFile : txtGed2.Text = IIf(boComp2Ged, sGedFile2, sGedFile)
            If boCancel Then
                WriteOut(lMs(26))
            End If
            WriteOut("")
            WriteOut(IIf(iAnzGd > 0, Base.InsDat(lMs(24), iAnzGd.ToString("#,##0")), lMs(25)))
            WriteTss(IIf(iAnzGd > 0, Base.InsDat(lMs(24), iAnzGd.ToString("#,##0")), lMs(25)))
        End If
        oLogFile.Close()
        If oLogFileH IsNot Nothing Then
            ' The HTML log needs its closing tags written here, because HtmlLogKopf left a
            ' paragraph open.
            oLogFileH.WriteLine("</p></body></html>")
            oLogFileH.Close()
        End If
        cmdCancel.Enabled = False
        prbMain.Visible = False
        cmdStart.Enabled = True
        CheckDataFile()
        VisibilityOfButtons()
        If iAnzGd > 0 Then tabBase.SelectedTab = tabDupl
    End Sub

    Public Sub HtmlLogKopf()
        ' Setting oLogFileH here is what makes StartDupli close the HTML log at the end.
        oLogFileH = Base.FileOpen4Write(sLogFileH, True)
        oLogFileH.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
        oLogFileH.WriteLine("<html><head><title>" & lMs(19) & "</title>")
        oLogFileH.WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=UTF-8"">")
        oLogFileH.WriteLine("<style type=""text/css"">")
        oLogFileH.WriteLine("body { font-size:9.75pt; font-family:Courier New, monospace; }")
        oLogFileH.WriteLine(".col { color:red; font-weight:bold; }")
        oLogFileH.WriteLine("</style></head><body>")
        oLogFileH.WriteLine("<h3>" & lMs(19) & "</h3>")
        oLogFileH.WriteLine(Base.InsDat(lMs(20), Now.ToString) & "<br>")
        oLogFileH.WriteLine(Base.InsDat(lMs(21), "1", sGedFile) & "<br>")
        If boComp2Ged Then oLogFileH.WriteLine(Base.InsDat(lMs(21), "2", sGedFile2) & "<br>")
        oLogFileH.WriteLine("<p>")
    End Sub

#Region "pair list"
    ''' <summary>
    ''' Shows pair i, or the next one in the direction of the step that is not done yet (merged,
    ''' deleted or put on the not-a-duplicate list).
    ''' </summary>
    Private Sub ShowPair(ByVal i As Integer)
        If iAnzGd = 0 Then Exit Sub
        ' The target is clamped to the valid pairs. The search goes backward when the target lies
        ' below the current pair, then tries the other direction. Example: iShow 10 and step -5
        ' check pairs 5, 4, … 0 and then 5, 6, …; if no open pair is found, iShow stays unchanged
        ' and lMs(166) is shown.
        i = Math.Max(0, Math.Min(iAnzGd - 1, i))
        Dim iStep As Integer = IIf(i < iShow, -1, 1)
        For Each iDir As Integer In {iStep, -iStep}
            Dim j As Integer = i
            Do While j >= 0 AndAlso j < iAnzGd
                If boGedDup(j) Then
                    iShow = j
                    WriteOutLst()
                    Exit Sub
                End If
                j += iDir
            Loop
        Next
        WriteTss(lMs(166))
    End Sub

    Private Sub CmdAddSub_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd1.Click, cmdAdd2.Click, cmdAdd3.Click, cmdAdd4.Click, cmdAdd5.Click,
                                 cmdSub1.Click, cmdSub2.Click, cmdSub3.Click, cmdSub4.Click, cmdSub5.Click
        ' the button text holds the step, e.g. "+20" or "-5"
        ShowPair(iShow + CInt(CType(sender, Button).Text))
    End Sub

    Private Sub CmdZielDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdZielDup.Click
        If IsNumeric(txtZielDup.Text) Then
            ' The typed number counts from 1, while pair indexes count from 0.
            ShowPair(CInt(txtZielDup.Text) - 1)
        Else
            WriteTss(lMs(35) & "<" & iAnzGd + 1)
        End If
    End Sub

    Private Sub CmdFamsFamc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFams.Click, cmdFamsB.Click, cmdFamc.Click, cmdFamcB.Click,
                                  cmdHW.Click, cmdHWB.Click, cmdChil.Click, cmdChilB.Click
        ' the first button of each pair switches the lines on, the "B" button switches them off
        boFams = (boFams OrElse sender Is cmdFams) AndAlso sender IsNot cmdFamsB
        boFamc = (boFamc OrElse sender Is cmdFamc) AndAlso sender IsNot cmdFamcB
        boHW = (boHW OrElse sender Is cmdHW) AndAlso sender IsNot cmdHWB
        boChil = (boChil OrElse sender Is cmdChil) AndAlso sender IsNot cmdChilB
        cmdFams.Visible = Not boFams : cmdFamsB.Visible = boFams
        cmdFamc.Visible = Not boFamc : cmdFamcB.Visible = boFamc
        cmdHW.Visible = Not boHW : cmdHWB.Visible = boHW
        cmdChil.Visible = Not boChil : cmdChilB.Visible = boChil
        WriteOutLst()
    End Sub
    ''' <summary>
    ''' Shows the record a line of the pair lists points to (family, source, note, ...) in the record
    ''' window; the right list of a two-file compare looks in the second file.
    ''' </summary>
    Private Sub LstGed_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstGed1.DoubleClick, lstGed2.DoubleClick
        Dim lst As ListBox = CType(sender, ListBox)
        If lst.SelectedIndex < 0 Then Exit Sub
        ' The record id is taken from the selected line after Merge.Remove_Hwc_Name has processed
        ' it.
        Dim sId As String = Base.GetIdNo(Merge.Remove_Hwc_Name(CStr(lst.SelectedItem)))
        ' Only the right-hand list in two-file mode uses the second file's lists. In one-file mode
        ' both lists look in the first file.
        Dim bo2 As Boolean = boComp2Ged AndAlso sender Is lstGed2
        Dim aIds() As ArrayList = IIf(bo2, New ArrayList() {aIndiId2, aFamId2, aNoteId2, aSourId2, aObjeId2}, New ArrayList() {aIndiId, aFamId, aNoteId, aSourId, aObjeId})
        Dim aDats() As ArrayList = IIf(bo2, New ArrayList() {aIndiDat2, aFamDat2, aNoteDat2, aSourDat2, aObjeDat2}, New ArrayList() {aIndiDat, aFamDat, aNoteDat, aSourDat, aObjeDat})
        For k As Integer = 0 To aIds.Length - 1
            ' The lists are searched in the order INDI, FAM, NOTE, SOUR, OBJE, and the first list
            ' containing the id wins.
            If aIds(k).IndexOf(sId) > -1 Then
                MshowRec.lstShow.Items.Clear()
                ' The record text holds its lines joined by "¤". The trailing separator is trimmed
                ' first, so no empty last line appears.
                MshowRec.lstShow.Items.AddRange(CStr(aDats(k)(aIds(k).IndexOf(sId))).TrimEnd("¤"c).Split("¤"c))
                MshowRec.Text = sId
                MshowRec.ShowDialog()
                Exit Sub
            End If
        Next
        WriteTss(Base.InsDat(lMs(263), sId))
    End Sub
#End Region

#Region "not-a-duplicate list"
    Public Sub InitNoduData()
        ' This resets memory only; txtNoDupDatei keeps its file name.
        arrNoDu.Clear()
        arrNoDupO.Clear()
        arrFiNaNoDup = New ArrayList
        arrVersNoDup = New ArrayList
        iNoDup = 0
        cmdNoDup.Text = "NoDup: " & iNoDup
        lblNoDupInFile.Text = iNoDup & lMs(86)
        boAddNoDup = False
    End Sub

    ''' <summary>
    ''' Reads the not-a-duplicate file named in txtNoDupDatei: "//" lines are its header, every
    ''' other line is one pair key "key1¤key2".
    ''' </summary>
    Public Sub GetNoduData()
        Dim sLine As String
        InitNoduData()
        ' The file is read as UTF-8, the same encoding PutNoduData writes.
        oFiR = New StreamReader(txtNoDupDatei.Text, Encoding.UTF8)
        sLine = oFiR.ReadLine
        Do While sLine IsNot Nothing
            ' Lines starting with "// " plus lMs(83) are kept as file-name lines, other "//" lines
            ' as version lines. A data line needs "¤" after at least one character, so a line
            ' without it or starting with it is ignored.
            If sLine.StartsWith("// " & lMs(83)) Then
                arrFiNaNoDup.Add(sLine)
            ElseIf sLine.StartsWith("//") Then
                arrVersNoDup.Add(sLine)
            ElseIf sLine.IndexOf("¤") > 0 Then
                AddNoDupKey(sLine)
            End If
            sLine = oFiR.ReadLine
        Loop
        oFiR.Close()
        boAddNoDup = False
        WriteTss(Base.InsDat(lMs(2), "nodu"))
    End Sub

    ''' <summary>
    ''' Inserts a key at its sorted place, so arrNoDu stays searchable and arrNoDupO (the key in
    ''' plain text) stays parallel to it. Returns False when the pair is already listed.
    ''' </summary>
    Private Function AddNoDupKey(ByVal sKey As String) As Boolean
        Dim s() As String = sKey.Split("¤"c)
        ' BinarySearch works only because arrNoDu is kept sorted. On a miss it returns the
        ' complement of the insertion point, and Not idx turns it back. Example: in {"A¤B","C¤D"},
        ' "B¤C" returns -2, Not -2 is 1, so it goes between them. The reversed key is checked too,
        ' so "D¤C" counts as already listed.
        Dim idx As Integer = arrNoDu.BinarySearch(sKey)
        If idx >= 0 OrElse arrNoDu.BinarySearch(s(1) & "¤" & s(0)) >= 0 Then Return False
        arrNoDu.Insert(Not idx, sKey)
        ' The plain-text form is inserted at the same index, so arrNoDupO stays parallel to the
        ' sorted keys.
        arrNoDupO.Insert(Not idx, s(0) & "  <>  " & s(1))
        iNoDup = arrNoDu.Count
        cmdNoDup.Text = "NoDup: " & iNoDup
        lblNoDupInFile.Text = iNoDup & lMs(86)
        Return True
    End Function

    ''' <summary>
    ''' Puts the shown pair on the not-a-duplicate list; later runs skip it.
    ''' </summary>
    Public Sub AddNoDup(ByVal iPair As Integer)
        Dim s1 As String = ""
        Dim s2 As String = ""
        If iPair < 0 OrElse iPair >= iAnzGd Then Exit Sub
        BuildNoDupPair(iGedDup(0, iPair), iGedDup(1, iPair), s1, s2)
        ' An empty key means BuildNoDupPair could not build one for this pair, so nothing is
        ' added.
        If s1.Length = 0 Then
            WriteTss(lMs(84))
        ElseIf AddNoDupKey(s1) Then
            boAddNoDup = True
            ' The pair is closed, so ShowPair passes over it from now on.
            boGedDup(iPair) = False
            WriteTss(Base.InsDat(lMs(107), CStr(iPair + 1)))
        Else
            WriteTss(Base.InsDat(lMs(108), CStr(iPair + 1)))
        End If
    End Sub

    Private Sub CmdNoDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNoDup.Click
        AddNoDup(iShow)
    End Sub

    Public Sub PutNoduData(ByVal sFina As String)
        Try
            ' The existing file is backed up before it is overwritten.
            FileBackup(sFina)
            Dim oFiW As New StreamWriter(sFina, False, Encoding.UTF8)
            ' A new file gets a creation line and a program line. A loaded file keeps its earlier
            ' version lines and gains one more.
            If arrVersNoDup.Count = 0 Then
                oFiW.WriteLine("// " & lMs(90) & Now)
                oFiW.WriteLine("// " & Base.InsDat(lMb(16), PgmName) & " " & PgmVer)
            Else
                For Each s As String In arrVersNoDup
                    oFiW.WriteLine(s)
                Next
                oFiW.WriteLine("// " & lMs(82) & Now & " " & PgmVer)
            End If
            For Each s As String In arrFiNaNoDup
                oFiW.WriteLine(s)
            Next
            Dim sLine As String = "// " & lMs(83) & txtGedDatei.Text & IIf(boComp2Ged, " + " & txtGed2Datei.Text, "")
            ' The line naming the current GEDCOM file (or both files) is added only if it is not
            ' already listed.
            If arrFiNaNoDup.IndexOf(sLine) < 0 Then oFiW.WriteLine(sLine)
            For Each s As String In arrNoDu
                oFiW.WriteLine(s)
            Next
            oFiW.Close()
            ' boAddNoDup is cleared only after a successful write, so a failed save is still
            ' offered on closing.
            boAddNoDup = False
            lblNoDupInFile.Text = iNoDup & lMs(86)
            WriteTss(lMb(29))
        Catch ex As Exception
            WriteTss(lMs(4))
            MessageBox.Show(Base.InsDat(lMb(6), "PutNoduData", sFina) & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Check4SaveNoDup()
        If boAddNoDup Then
            If MessageBox.Show(Base.InsDat(lMb(11), "nodu"), lMb(10) & " nodu-" & lMb(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                NoDupSpeicher()
            End If
            ' The flag is cleared even when the user answers No, so the question is not repeated.
            boAddNoDup = False
        End If
    End Sub

    Private Sub NoDupSpeicher()
        If txtNoDupDatei.Text.Length = 0 Then
            fileSave.Filter = lFd(2)
            ' sBaseDir & "\x" makes GetDirectoryName return sBaseDir itself when the GEDCOM file
            ' does not exist.
            fileSave.InitialDirectory = Path.GetDirectoryName(IIf(File.Exists(txtGedDatei.Text), txtGedDatei.Text, sBaseDir & "\x"))
            fileSave.FileName = Path.GetFileNameWithoutExtension(txtGedDatei.Text) & ".nodu"
            If fileSave.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                WriteTss(lMb(26))
                Exit Sub
            End If
            txtNoDupDatei.Text = fileSave.FileName
        End If
        PutNoduData(txtNoDupDatei.Text)
    End Sub

    Private Sub CmdNoDupSpeicher_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNoDupSpeicher.Click
        NoDupSpeicher()
    End Sub

    Private Sub CmdNoDupLade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNoDupLade.Click
        ' Unsaved entries are offered for saving before another file replaces them.
        Check4SaveNoDup()
        fileLade.Filter = lFd(2)
        fileLade.FileName = txtNoDupDatei.Text
        If fileLade.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtNoDupDatei.Text = fileLade.FileName
            GetNoduData()
            ShowNoDup()
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    Public Sub ShowNoDup()
        lstDataOut.Items.Clear()
        lstDataOut.Items.AddRange(arrNoDupO.ToArray)
        grpDataOut.Text = Base.InsDat(lMs(104), Path.GetFileName(txtNoDupDatei.Text))
    End Sub

    Private Sub CmdNoDupShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNoDupShow.Click
        ShowNoDup()
        tabBase.SelectedTab = tabFile
    End Sub

    Private Sub CmdInitNoDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdInitNoDup.Click
        InitNoduData()
        lstDataOut.Items.Clear()
    End Sub

    Private Sub CmdClearNoDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClearNoDup.Click
        Check4SaveNoDup()
        ' Unlike CmdInitNoDup, this also forgets the file name, so the next save asks for one.
        txtNoDupDatei.Text = ""
        InitNoduData()
        lstDataOut.Items.Clear()
    End Sub
#End Region

#Region "HTML pair list"
    Private Sub DupliKopf()
        oFiDup = Base.FileOpen4Write(sDupFile, True)
        ' AutoFlush puts each pair on disk at once. boDupFile False means the file is open and has
        ' no footer yet.
        oFiDup.AutoFlush = True
        boDupFile = False
        oFiDup.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
        oFiDup.WriteLine("<html><head><title>" & lMs(95) & "</title>")
        oFiDup.WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=UTF-8"">")
        oFiDup.WriteLine("<style type=""text/css"">")
        oFiDup.WriteLine("body  { font-size:9.75pt; font-family:Microsoft Sans Serif, Garamond, Serif; }")
        oFiDup.WriteLine("td    { font-size:9.75pt; font-family:Courier New; vertical-align:top; }")
        oFiDup.WriteLine("</style></head><body><div align=""center"">")
        oFiDup.WriteLine("<h1>" & lMs(95) & "</h1>")
        oFiDup.WriteLine(Base.InsDat(lMs(20), Now.ToString) & "<br>" & sGedFile & IIf(boComp2Ged, " + " & sGedFile2, "") & "</div>")
        oFiDup.WriteLine("<table style=""width:100%""><colgroup><col width=""50%""><col width=""50%""></colgroup><tbody>")
    End Sub

    Public Sub DupliFuss()
        ' Errors are ignored here, and boDupFile then keeps its old value.
        Try
            oFiDup.WriteLine("</tbody></table>")
            oFiDup.WriteLine("<hr size=""4"" width=""80%"">")
            oFiDup.WriteLine("<div align=""center""><p><span style=""font-size:smaller""><i>")
            oFiDup.WriteLine(Base.InsDat(lMs(10), Path.GetFileName(sGedFile), "<a href=""" & sHomeP & """ target=""_blank"">" & PgmName & "</a> " & PgmVer))
            oFiDup.WriteLine("</i></span></p></div></body></html>")
            oFiDup.Close()
            boDupFile = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub WriteDupPair(ByVal i As Integer, ByVal boLists As Boolean)
        oFiDup.WriteLine("<tr><td colspan=""2""><b><i>" & lMs(34) & (i + 1) & "</i></b></td></tr>")
        ' With boLists True, the lines currently shown in both lists are copied, so this fits only
        ' the displayed pair. Indented lines get two non-breaking spaces because HTML drops
        ' leading spaces. Otherwise the stored record text is used.
        If boLists Then
            oFiDup.WriteLine("<tr><td>")
            For Each s As String In lstGed1.Items
                oFiDup.WriteLine(IIf(s.StartsWith(" "), "&nbsp;&nbsp;", "") & s & "<br>")
            Next
            oFiDup.WriteLine("</td><td>")
            For Each s As String In lstGed2.Items
                oFiDup.WriteLine(IIf(s.StartsWith(" "), "&nbsp;&nbsp;", "") & s & "<br>")
            Next
            oFiDup.WriteLine("</td></tr>")
        Else
            oFiDup.WriteLine("<tr><td>" & sGedDup(0, arrGedDup.IndexOf(iGedDup(0, i))).Replace("¤", "<br>") &
                             "</td><td>" & sGedDup(0, arrGedDup.IndexOf(iGedDup(1, i))).Replace("¤", "<br>") & "</td></tr>")
        End If
    End Sub

    Public Sub CopyDup()
        If iAnzGd = 0 Then Exit Sub
        ' A closed file (boDupFile True) is opened anew with a header before the pair is appended.
        If boDupFile Then DupliKopf()
        WriteDupPair(iShow, chkOutAddData.Checked)
        cmdBrowseDup.Enabled = True
        WriteTss(Base.InsDat(lMs(105), CStr(iShow + 1), sDupFile))
    End Sub

    Public Sub CopyAllDup()
        If iAnzGd = 0 Then Exit Sub
        ' Any open file is finished first. Then all pairs are written from stored text, including
        ' those already marked done, and the file is closed again.
        If Not boDupFile Then DupliFuss()
        DupliKopf()
        For i As Integer = 0 To iAnzGd - 1
            WriteDupPair(i, False)
        Next
        DupliFuss()
        cmdBrowseDup.Enabled = True
        WriteTss(Base.InsDat(lMs(106), sDupFile))
    End Sub

    Private Sub CmdCopyDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCopyDup.Click
        CopyDup()
    End Sub

    Private Sub CmdCopyAllDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCopyAllDup.Click
        CopyAllDup()
    End Sub

    Private Sub CmdBrowseDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBrowseDup.Click
        ' The file is finished with its footer before the browser opens it, so the page is
        ' complete.
        If Not boDupFile Then DupliFuss()
        If File.Exists(sDupFile) Then
            Try
                Process.Start(sDupFile)
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sDupFile & ")") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            WriteTss(Base.InsDat(lMb(19), sDupFile))
        End If
    End Sub
#End Region

End Class
