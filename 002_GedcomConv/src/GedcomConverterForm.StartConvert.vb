' Handles the buttons that show the source file's HEAD record as a temporary HTML page, open the
' source and converted GEDCOM files in a compare tool, and open the log. It also runs the first
' conversion pass. GetFiNaM must have set sGedFiNaM, sGedFiNaT and sLogFile before StartConvert
' runs. StartConvert checks the form, deletes earlier outputs and calls IsGedOkForMod. That method
' reads the source line by line, repairs or rejects bad lines and collects each level-0 record in
' aBuff. When the next record starts, it passes the collected one on, mostly to GedAusBuffMod,
' which changes the lines and appends them to the temp file that GetGedData then processes.
Imports System.Text
Imports System.IO

Partial Public Class GedcomConverterForm
  Inherits System.Windows.Forms.Form

#Region "CmdEditHead_Click,CmdWinMerge_Click,CmdDiffMerge_Click,CmdEditLog_Click"

  ''' <summary>
  ''' Builds a page from the source file's first line plus every following line up to the next line
  ''' starting with "0", so only the HEAD record is shown. It then opens the page with the default
  ''' handler and deletes it afterwards.
  ''' </summary>
  Private Sub CmdEditHead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditHead.Click

    Const cIndent As String = "&nbsp; &nbsp; "
    Dim oFiRh As StreamReader
    Dim oFiWh As StreamWriter = Nothing
    Dim sHtmFiNa, sTxtB, sTxtA, sHrefTxt, sTxtR As String

    If File.Exists(sGedFiNaO) Then

      ' The page always goes next to the source file under the same name, so each click overwrites
      ' the previous one.
      sHtmFiNa = Path.GetDirectoryName(sGedFiNaO) & "\HeadTmp.html"
      oFiRh = FileOpen4Read(sGedFiNaO, True)
      Try
      ' The Try starts after the reader is open, so Finally can always close it; the writer is
      ' closed only if it was opened.
      oFiWh = FileOpen4Write(sHtmFiNa, True)

      oFiWh.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
      oFiWh.WriteLine("<html><head><title>HEAD</title>")
      oFiWh.WriteLine("<style type=""text/css"" >")
      oFiWh.WriteLine("body { font-size:9.75pt; font-family:monospace, Serif; }")
      oFiWh.WriteLine("h3   { font-size:10.25pt; font-family:Tahoma, Microsoft Sans Serif, Garamond, Serif; }")
      oFiWh.WriteLine("</style>")
      oFiWh.WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=UTF-8"">")
      oFiWh.WriteLine("</head><body>")
      oFiWh.WriteLine("<h3>" & cIndent & "HEAD - " & System.Net.WebUtility.HtmlEncode(sGedFiNaO) & "</h3>")

      sTxtR = oFiRh.ReadLine ' get the first line
      oFiWh.WriteLine(cIndent & System.Net.WebUtility.HtmlEncode(sTxtR) & "<br>")

      sTxtR = oFiRh.ReadLine ' get the second line

      ' Stops at end of file or at the next level-0 line, which ends the HEAD record.
      While sTxtR IsNot Nothing AndAlso Not sTxtR.StartsWith("0")
        Dim nHref As Integer = sTxtR.IndexOf("http")
        If nHref > -1 Then ' modify Href
          sTxtB = System.Net.WebUtility.HtmlEncode(sTxtR.Substring(0, nHref))
          sHrefTxt = System.Net.WebUtility.HtmlEncode(sTxtR.Substring(nHref))
          sTxtA = sTxtB & "<a href=""" & sHrefTxt & """ target=""_blank"">" & sHrefTxt & "</a>"
        Else
          sTxtA = System.Net.WebUtility.HtmlEncode(sTxtR)
        End If
        oFiWh.WriteLine(cIndent & sTxtA & "<br>")
        sTxtR = oFiRh.ReadLine ' get the rest lines
      End While

      oFiWh.WriteLine("</table></body></html>")

      Finally
      oFiRh.Close()
      If oFiWh IsNot Nothing Then oFiWh.Close()
      End Try

      If File.Exists(sHtmFiNa) Then
        Try
          Process.Start(sHtmFiNa)
        Catch ex As Exception
          MessageBox.Show(InsDat(lMb(6), "HEAD", "Process.Start(" & sHtmFiNa & ")", "", "") & ex.Message,
                          lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
      Else
        WriteTss(InsDat(lMb(19), sHtmFiNa, "", "", ""))
      End If
      ' The page is deleted only after Delay(10000) returns, which gives the launched viewer time
      ' to read it first.
      Delay(10000)
      File.Delete(sHtmFiNa)
    End If

  End Sub

  ''' <summary>
  ''' Needs both the source and the converted file to exist; otherwise lMb(80) is passed to
  ''' WriteTss.
  ''' </summary>
  Private Sub CmdWinMerge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdWinMerge.Click

    If File.Exists(sGedFiNaO) AndAlso
        File.Exists(sGedFiNaM) Then

      ' Each path is wrapped in quotes so paths with spaces stay single arguments, source first.
      ' For C:\g\a.ged and C:\g\a_u.ged this gives "C:\g\a.ged" "C:\g\a_u.ged".
      Dim sArg As String = """" & sGedFiNaO & """ """ & sGedFiNaM & """"
      If sWinMergePath.Length > 0 Then
        Dim ProcStartInfo As System.Diagnostics.ProcessStartInfo
        Dim Proc As System.Diagnostics.Process
        ProcStartInfo = New System.Diagnostics.ProcessStartInfo
        ProcStartInfo.FileName = sWinMergePath
        ProcStartInfo.Arguments = sArg
        Proc = New System.Diagnostics.Process
        Proc.StartInfo = ProcStartInfo
        ' This start is outside any Try, so a failure here is not caught in this method.
        Proc.Start()
      Else
        Try
          ' With no configured program path, the quoted pair itself is handed to Process.Start as
          ' the file to open, and any failure is shown in a message box.
          Process.Start(sArg)
        Catch ex As Exception
          MessageBox.Show(InsDat(lMb(6), "WinMerge", "Process.Start(" & sArg & ")", "", "") & ex.Message,
                          lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
      End If

    Else
      WriteTss(lMb(80))
    End If

  End Sub

  ''' <summary>
  ''' Same flow as CmdWinMerge_Click, using sDiffMergePath as the program.
  ''' </summary>
  Private Sub CmdDiffMerge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDiffMerge.Click
    If File.Exists(sGedFiNaO) AndAlso
        File.Exists(sGedFiNaM) Then

      Dim sArg As String = """" & sGedFiNaO & """ """ & sGedFiNaM & """"
      If sDiffMergePath.Length > 0 Then
        Dim ProcStartInfo As System.Diagnostics.ProcessStartInfo
        Dim Proc As System.Diagnostics.Process
        ProcStartInfo = New System.Diagnostics.ProcessStartInfo
        ProcStartInfo.FileName = sDiffMergePath
        ProcStartInfo.Arguments = sArg
        Proc = New System.Diagnostics.Process
        Proc.StartInfo = ProcStartInfo
        Proc.Start()
      Else
        Try
          Process.Start(sArg)
        Catch ex As Exception
          MessageBox.Show(InsDat(lMb(5), "DiffMerge", "Process.Start(" & sArg & ")", "", "") & ex.Message,
                            lMb(6), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
      End If

    Else
      WriteTss(lMb(80))
    End If
  End Sub

  Private Sub CmdEditLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditLog.Click

    EditFile(sLogFile, sLogTxtEdit, lMb(5), lMb(6))

  End Sub

#End Region

#Region "GetFiNaM,ChkInsGcsd_CheckedChanged,CmdConv_Click,StartConvert"

  ''' <summary>
  ''' Derives all output names from sDatFile. For C:\g\fam.ged with the checked GCSD file
  ''' C:\x\set1.gcsd and UTF-8 selected, it returns C:\g\fam_set1_u.ged, and it sets sLogFile to
  ''' C:\g\fam_con.log and sGedFiNaT to C:\g\fam_tmp.ged. An empty sDatFile clears all three.
  ''' </summary>
  Public Function GetFiNaM() As String

    Dim sGcsdNa As String = ""

    If sDatFile.Length > 0 Then
      If chkInsGcsd.Checked Then
        ' The GCSD suffix is added only when the box is checked and the combo text names an
        ' existing file.
        If File.Exists(cmbGcsdDatei.Text) Then
          sGcsdNa = "_" & Path.GetFileNameWithoutExtension(cmbGcsdDatei.Text)
        End If
      End If

      GetFiNaM = Path.GetDirectoryName(sDatFile) &
           "\" & Path.GetFileNameWithoutExtension(sDatFile) &
           sGcsdNa &
           IIf(rdbCharsUtf8.Checked, "_u.ged", "_a.ged")

      ' Writes the shown name as a side effect, so every call refreshes the label.
      lblGedNeuFile.Text = BuildShortPath(GetFiNaM, txtGedDatei.Width + 24, txtGedDatei.Font)

      sLogFile = Path.GetDirectoryName(sDatFile) &
           "\" & Path.GetFileNameWithoutExtension(sDatFile) & "_con.log"

      sGedFiNaT = Path.GetDirectoryName(sDatFile) &
           "\" & Path.GetFileNameWithoutExtension(sDatFile) & "_tmp.ged"
    Else
      GetFiNaM = ""
      sGedFiNaT = ""
      sLogFile = ""
    End If

  End Function

  Private Sub ChkInsGcsd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInsGcsd.CheckedChanged

    ' The output name depends on this checkbox, so it is rebuilt on every toggle.
    sGedFiNaM = GetFiNaM()

  End Sub

  Private Sub CmdConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConv.Click

    StartConvert()

  End Sub

  Private Sub StartConvert()

    txtGedDatei.Text = sDatFile

    Prepare_Ged_Gdz()

    WriteTss("")
    ' Lets the form repaint the cleared status before the long-running work below.
    Application.DoEvents()

    CloseData()

    ' The whole conversion runs only when CheckUtf8Aus returns False; otherwise this method does
    ' nothing further.
    If Not CheckUtf8Aus() Then

      ' Disabled while converting because the DoEvents calls during reading would otherwise let a
      ' second click start a nested run.
      cmdConv.Enabled = False

      ' Resets the statistics counters from 0 through iCntStr inclusive before each run.
      For j As Integer = 0 To iCntStr ' clear all sum counts
        bCntS(j) = 0
      Next

      If IsColorOk() Then
        ' This early exit re-enables the button itself because it skips the re-enable at the end.
        If Not boCodingOk Then
          WriteTss(lMb(42))
          cmdConv.Enabled = True
          Exit Sub
        End If
        If IsReady4Conv() Then

          ' Old outputs are removed first. DeleteFile either succeeds or ends the application, so
          ' later steps never see stale files.
          If File.Exists(sGedFiNaM) Then
            DeleteFile(sGedFiNaM, "StartConvert")
          End If

          If File.Exists(sGedFiNaT) Then
            DeleteFile(sGedFiNaT, "StartConvert")
          End If

          If File.Exists(sLogFile) Then
            DeleteFile(sLogFile, "StartConvert")
          End If

          If IsGedOkForMod() Then

            If chkInsMissFamX.Checked AndAlso chkInsMissFamX.Enabled Then
              boMissFamX = True
            Else
              boMissFamX = False
            End If

            ' Carries the count of lines written to the temp file into iCntGedT before GetGedData
            ' runs.
            iCntGedT = iCntGedN

            GetGedData()

            If File.Exists(sGedFiNaT) Then
              File.Delete(sGedFiNaT)
            End If

          Else
            ' Any of these may be unopened or already closed when reading was rejected; errors are
            ' ignored so the form is still reset.
            Try
              _inputFileReader.Close()
              OutputFileWriter.Close()
              oLogFile.Close()
            Catch ex As Exception
            End Try

            prbMain.Visible = False

            WriteTss(lMb(26))

            cmdEditLog.Enabled = True

          End If

          ' Outside the development environment the temp file is removed again after either
          ' outcome.
          If Not boDevEnv Then
            If File.Exists(sGedFiNaT) Then
              DeleteFile(sGedFiNaT, "StartConvert")
            End If

          End If

        End If

      Else
        WriteTss(Messages(150))
      End If

      cmdConv.Enabled = True

    End If

  End Sub

  ''' <summary>
  ''' Retries the delete until it succeeds. Choosing Cancel runs End, which terminates the whole
  ''' application at once.
  ''' </summary>
  Private Sub DeleteFile(sFiNa As String, sMod As String)
    ' delete file from shell or trouble ?
    Dim boRetry As Boolean
    Dim oDialogResult As DialogResult

    Do

      boRetry = False

      Try
        File.Delete(sFiNa)
      Catch ex As Exception
        oDialogResult = MessageBox.Show(InsDat(lMb(6), sMod, sFiNa, "", "") &
                                          ex.Message & lMb(7) & lMb(8), lMb(5),
                                          MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)

        If oDialogResult = Windows.Forms.DialogResult.Cancel Then
          End
        Else
          boRetry = True
        End If
      End Try

    Loop While boRetry

  End Sub

  ''' <summary>
  ''' Compares Color.ToString texts, so a field marked with another color fails. IsGedThere, for
  ''' example, sets Pink, and "Color [Pink]" differs from "Color [Control]".
  ''' </summary>
  Private Function IsColorOk() As Boolean

    Dim boTmp As Boolean = True

    boTmp = boTmp AndAlso txtGedDatei.BackColor.ToString = "Color [Control]"

    If chkEliNameText.Checked Then
      ' When name-text elimination is on, both of its labels must still show the normal
      ' ControlText color.
      If boTmp AndAlso lblEliNameTextA.ForeColor.ToString = "Color [ControlText]" Then
        boTmp = lblEliNameTextE.ForeColor.ToString = "Color [ControlText]"
      Else
        boTmp = False
      End If
    End If

    If chkModTextVon.Checked Then
      boTmp = boTmp AndAlso txtModTextVon.BackColor.ToString = "Color [Window]"
    End If

    Return boTmp

  End Function

  ''' <summary>
  ''' Each checked option needs a non-empty table, counted in bCntO at that option's index, or
  ''' bCntMO, _moveTagCount or _exchangeTextCount. One missing table makes the whole check fail with
  ''' a single message, and the source file must exist as well.
  ''' </summary>
  Private Function IsReady4Conv() As Boolean

    Dim boTmp As Boolean

    If Not AreTextBoxEmpty() Then
      Return False
    End If

    boTmp = True

    If chkMoveTagBlock.Checked Then
      If bCntO(9) > 0 Then
        For j As Integer = 0 To bCntO(9) - 1
          Dim sTxt As String = sConvTbO(1, j)
          ' Each move-tag-block row must start with a digit in column 0, and column 1 must start
          ' with a digit after an optional leading minus. "-2" is checked at its '2', and "x2"
          ' fails.
          If Not IsNumeric(sConvTbO(0, j)(0)) OrElse
             Not IsNumeric(sTxt(IIf(sTxt.StartsWith("-"), 1, 0))) Then
            WriteTss(Messages(107))
            Return False
          End If
        Next
      Else
        boTmp = False
      End If
    End If

    If chkDateText.Checked Then
      boTmp = boTmp AndAlso bCntO(0) > 0
    End If

    If chkDateQuay.Checked Then
      boTmp = boTmp AndAlso bCntO(1) > 0
    End If

    If chkPlac.Checked Then
      boTmp = boTmp AndAlso bCntO(2) > 0
    End If

    If chkModLine.Checked Then
      boTmp = boTmp AndAlso bCntO(3) > 0
    End If

    If chkDelLine.Checked Then
      boTmp = boTmp AndAlso bCntO(4) > 0
    End If

    If chkModText.Checked Then
      boTmp = boTmp AndAlso bCntO(5) > 0
    End If

    If chkDelBlock.Checked Then
      boTmp = boTmp AndAlso bCntO(6) > 0
    End If

    If chkName.Checked Then
      boTmp = boTmp AndAlso bCntO(7) > 0
    End If

    If chkDelMulTag.Checked Then
      boTmp = boTmp AndAlso bCntO(8) > 0
    End If

    If chkMoveTagBlock.Checked Then
      boTmp = boTmp AndAlso bCntO(9) > 0
    End If

    If chkNote.Checked Then
      boTmp = boTmp AndAlso bCntO(10) > 0
    End If

    If chkDelSubTags.Checked Then
      boTmp = boTmp AndAlso bCntO(11) > 0
    End If

    If chkDelLineEnd.Checked Then
      boTmp = boTmp AndAlso bCntO(12) > 0
    End If

    If chkDelBlockEnd.Checked Then
      boTmp = boTmp AndAlso bCntO(13) > 0
    End If

    If chkModEndLine.Checked Then
      boTmp = boTmp AndAlso bCntO(14) > 0
    End If

    If chkDelEvenType.Checked Then
      boTmp = boTmp AndAlso bCntO(15) > 0
    End If

    If chkDelBlockText.Checked Then
      boTmp = boTmp AndAlso bCntO(16) > 0
    End If

    If chkDelTagBlock.Checked Then
      boTmp = boTmp AndAlso bCntO(17) > 0
    End If

    If chkMoveTagText.Checked Then
      boTmp = boTmp AndAlso bCntO(18) > 0
    End If

    If chkModTextVon.Checked Then
      boTmp = boTmp AndAlso bCntO(19) > 0
    End If

    If chkSplitLine.Checked Then
      ' The split-line option's count is kept at index iCntTxt, not at the next free index.
      boTmp = boTmp AndAlso bCntO(iCntTxt) > 0
    End If

    If chkMoveText.Checked Then
      boTmp = boTmp AndAlso bCntMO > 0
    End If

    If chkMoveTag.Checked Then
      boTmp = boTmp AndAlso _moveTagCount > 0
    End If

    If chkXchText.Checked Then
      boTmp = boTmp AndAlso _exchangeTextCount > 0
    End If

    If chkEliTxtKlam.Checked Then
      boTmp = boTmp AndAlso txtEliTxtKlam.Text.Length > 0
    End If

    If boTmp Then
      Return IsGedThere()
    Else
      WriteTss(Messages(62))
      Return False
    End If

  End Function

  ''' <summary>
  ''' Checks the four boxes in order and selects the tab of only the first non-empty one (tabs 8 to
  ''' 11), because the branches are ElseIf.
  ''' </summary>
  Private Function AreTextBoxEmpty() As Boolean

    Dim bTmp As Boolean = True

    If txtNam1.Text.Length > 0 Then
      tabBase.SelectTab(8)
      bTmp = False
    ElseIf txtAlt1.Text.Length > 0 Then
      tabBase.SelectTab(9)
      bTmp = False
    ElseIf txtAltTg0.Text.Length > 0 Then
      tabBase.SelectTab(10)
      bTmp = False
    ElseIf txtI1.Text.Length > 0 Then
      tabBase.SelectTab(11)
      bTmp = False
    End If

    If bTmp Then
      WriteTss("")
    Else
      WriteTss(Messages(128))
    End If

    Return bTmp

  End Function

  ''' <summary>
  ''' Returns True only for a non-empty name of an existing file. Otherwise the field turns pink,
  ''' which also makes IsColorOk fail on later runs until the color is reset.
  ''' </summary>
  Private Function IsGedThere() As Boolean
    IsGedThere = sGedFiNaO.Length > 0 AndAlso File.Exists(sGedFiNaO)
    If Not IsGedThere Then
      txtGedDatei.BackColor = Color.Pink
      WriteTss(InsDat(lMb(33), "ged", "", "", ""))
    End If

  End Function

  ''' <summary>
  ''' Returns False when opening the log is cancelled or when a line is rejected; on success the
  ''' temp file holds every record passed to GedAusBuffMod.
  ''' </summary>
  Private Function IsGedOkForMod() As Boolean
    ' prepare input file
    Dim cRtyp As Char
    Dim boTestWrite As Boolean
    Dim answer As DialogResult

    iNrTagTyp = 0

    ' Place collections are emptied only when the place transfer is active, so Get_PlacData starts
    ' each run from nothing.
    If chkTrans2Plac.Checked Then
      iRecP = 0
      a_Plac.Clear()
      a_PlacDat.Clear()
    End If

    If chkModNrTag.Checked Then
      If rdbModNrTag1.Checked Then
        iNrTagTyp = 1
      ElseIf rdbModNrTag2.Checked Then
        iNrTagTyp = 2
      ElseIf rdbModNrTag3.Checked Then
        iNrTagTyp = 3
      End If
    End If

    cmdEditLog.Enabled = False

    ' Repeats opening the log until it succeeds or the user cancels, which returns False.
    Do
      boTestWrite = False
      Try
        oLogFile = New StreamWriter(sLogFile, False, Encoding.UTF8)
      Catch ex As Exception
        answer = MessageBox.Show(InsDat(lMb(6), lMb(93), sLogFile, "", "") &
                                          ex.Message & lMb(92) & lMb(8), lMb(5),
                                          MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
        If answer = Windows.Forms.DialogResult.Cancel Then
          Return False
        Else
          boTestWrite = True
        End If
      End Try
    Loop While boTestWrite

    oLogFile.WriteLine(InsDat(lMb(36), Now, "", "", "") & "  -  GedcomConv: " &
                       PgmVer)

    oLogFile.WriteLine(InsDat(lMb(37), sGedFiNaO, File.GetLastWriteTime(sGedFiNaO), sCharSet, "") &
                       IIf(boGdz,
                       InsDat(lMb(106), sDatFile, File.GetLastWriteTime(sDatFile), "", ""), ""))

    WriteTss(lMb(64))
    Application.DoEvents()

    ' The source's line count sets the progress bar range; during reading it shows lines read
    ' against this count.
    iCntGedO = GetLinesOfFile(sGedFiNaO)

    prbMain.Maximum = iCntGedO
    prbMain.Value = 0
    prbMain.Visible = True

    OutputFileWriter = FileOpen4Write(sGedFiNaT, boGedAusUtf8)
    _inputFileReader = FileOpen4Read(sGedFiNaO, boGedEinUtf8)

    aBuff.Clear()
    iCntGed = 0 : iCntGedN = 0

    ' The first line is taken as the HEAD record, so its type is set to "H" without checking.
    sTxt = GedEinInit() ' get the first line = Record 0 HEAD

    cRtyp = "H"c ' Record Typ HEAD
    _firstLine = sTxt
    aBuff.Add(sTxt)

    sTxt = GedEinInit() ' get the second line

    While Not sTxt Is Nothing

      ' Refreshes status and progress only every iStep lines, to limit UI cost.
      If (iCntGed Mod iStep) = 0 Then

        WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & prbMain.Maximum.ToString("#,##0") & ")")

        prbMain.Value = Math.Min(iCntGed, prbMain.Maximum)

        Application.DoEvents()

      End If

      ' Empty lines are skipped entirely and never reach the buffer.
      If sTxt.Length > 0 Then

        ' bad line with blank ?
        If sTxt.Trim Like "#" Then

          If chkInsDummy.Checked Then
            sTxt = sTxt(0) & " _DUMMY"
            bCntS(52) += 1
            aBuff.Add(sTxt)
          Else
            Dim sErrTxt As String = sTxt
            If sErrTxt.Length > 5 Then
              sErrTxt = sTxt.Substring(0, 5)
            End If
            MessageBox.Show(InsDat(lMb(89), iCntGed, sErrTxt, "", "") & lMb(86) &
                            Messages(114) & InsDat(Messages(115), chkInsDummy.Text.Replace(vbCrLf, " "), "", "", ""),
                            InsDat(lMb(17), sGedFiNaO, "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
          End If

        ElseIf sTxt.Trim Like "#  ?*" Then

          If chkInsDummy.Checked Then
            sTxt = sTxt.Insert(2, "_DUMMY")
            bCntS(52) += 1
            aBuff.Add(sTxt)
          Else
            Dim sErrTxt As String = sTxt
            If sErrTxt.Length > iCntTxt Then
              sErrTxt = sTxt.Substring(0, iCntTxt)
            End If
            MessageBox.Show(InsDat(lMb(89), iCntGed, sErrTxt, "", "") & lMb(86) &
                            Messages(114) & InsDat(Messages(115), chkInsDummy.Text.Replace(vbCrLf, " "), "", "", ""),
                            InsDat(lMb(17), sGedFiNaO, "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
          End If

        ElseIf Not sTxt Like "# [@_A-Z]*" Then
          ' bad line start with not tag ?
          If chkModNrTag.Checked Then
            aBuff.Add(sTxt)
          Else
            Dim sErrTxt As String = sTxt
            If sErrTxt.Length > 5 Then
              sErrTxt = sTxt.Substring(0, 5)
            End If
            MessageBox.Show(InsDat(lMb(89), iCntGed, sErrTxt, "", "") & lMb(76) &
                            Messages(114) & InsDat(Messages(115), chkModNrTag.Text, "", "", ""),
                            InsDat(lMb(17), sGedFiNaO, "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
          End If

        ElseIf cRtyp <> "H" AndAlso IsTagBad(sTxt) Then
          ' bad tag ?
          MessageBox.Show(InsDat(lMb(89), iCntGed, sTxt, "", "") & lMb(91) & Messages(114),
                          InsDat(lMb(17), sGedFiNaO, "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
          oLogFile.WriteLine(InsDat(lMb(89), iCntGed, sTxt, "", "") & lMb(91) & Messages(114))
          Return False

        Else ' end error messages

          ' A level-0 line ends the previous record, which is handled by its type before the new
          ' record's type is taken from this line.
          If sTxt.StartsWith("0") Then

            _firstLine = sTxt : iBuff = aBuff.Count  ' for the next buffer line

            Select Case cRtyp

              Case "T" ' Record Typ TRLR
                ' At the trailer the loop ends, and the lines still in aBuff are flushed after the
                ' loop.
                Exit While

              Case "H" ' Record Typ HEAD

                ConvOutHeader() ' end modify head, insert record (para)

              Case "P" ' Record Typ PLAC

                Get_PlacData()

                aBuff.Clear()
              Case Else
                GedAusBuffMod()
            End Select

            cRtyp = FindRtypInit(sTxt)

          Else ' fill sTxt into Buffer
            ' change all date values to capitals
            If chkDate2Uc.Checked AndAlso sTxt.Substring(2).StartsWith("DATE ") Then
              sTxt = ModifyDate2Upper(sTxt)
            End If

            ' Lines of two characters or fewer are dropped.
            If sTxt.Length > 2 Then ' blank or garbage line ?
              aBuff.Add(sTxt)
            End If

          End If

        End If

      End If

      sTxt = GedEinInit() ' get next line

    End While

    ' Flushes the last buffered record, because no following level-0 line triggered it.
    iBuff = aBuff.Count

    If iBuff > 0 Then
      GedAusBuffMod()
    End If

    _inputFileReader.Close()
    OutputFileWriter.Close()

    ' The next stage reads the temp file with the encoding it was written in.
    boGedEinUtf8Tmp = boGedAusUtf8

    prbMain.Maximum = iCntGedN

    Return True

  End Function

  ''' <summary>
  ''' Returns True when the second whitespace-separated word contains anything other than letters,
  ''' digits or underscore, as in "1 NA-ME". Level-0 lines are never flagged. Callers pass only
  ''' lines with a non-space character after "# ", so that word exists.
  ''' </summary>
  Private Function IsTagBad(sTxt As String) As Boolean
    Dim sTemp As String = sTxt.Trim.Split()(1)
    Dim bTmp As Boolean = True

    If Not sTxt.StartsWith("0 ") AndAlso sTemp.Length > 0 Then
      For nt As Integer = 0 To sTemp.Length - 1
        bTmp = sTemp(nt) Like "[_A-Za-z0-9]"
        If Not bTmp Then Exit For
      Next
    End If

    Return Not bTmp

  End Function

  Private Function ModifyDate2Upper(sDat As String) As String
    ' change all date values to capitals
    Dim sKonv, sKla As String
    sKla = ""
    ' Only lines containing two adjacent digits are changed: "2 DATE 3 mar 1890" becomes "2 DATE 3
    ' MAR 1890". sKla is appended after upper-casing, so its case is kept.
    If sDat Like "*##*" Then
      SplitTextKlammer(sDat, sKla)
      sKonv = sDat.ToUpper & sKla
      If sDat.ToUpper <> sDat Then
        bCntS(79) += 1 ' count modified dates
      End If
    Else
      sKonv = sDat
    End If

    Return sKonv

  End Function

  ''' <summary>
  ''' The order matters: level and tag repair runs first, so the lines it creates also go through
  ''' CONC joining and upper-casing before every buffered line is written and counted in iCntGedN.
  ''' </summary>
  Private Sub GedAusBuffMod()
    ' write GED file out & change NrTag (neu/all)

    If chkModNrTag.Checked Then
      ModifyNrTagLine()
    End If

    If chkConc2Vorz.Checked OrElse chkLines255.Checked Then
      ModifyConc2Vorzeile()
    End If

    If chkTag2Uc.Checked Then
      ModifyTag2Upper()
    End If
    If chkId2Uc.Checked Then
      ModifyId2Upper()
    End If

    For n As Integer = 0 To aBuff.Count - 1 ' write all modified lines out
      OutputFileWriter.WriteLine(aBuff(n))
      iCntGedN += 1
    Next

  End Sub

  Private Sub ModifyNrTagLine()
    ' change Nr Tag
    If aBuff.Count > 1 Then
      _bufferIndex = 0
      Do
        If Not aBuff(_bufferIndex + 1) Like "# [_A-Za-z][A-Za-z#][A-Za-z#]*" Then
          Select Case iNrTagTyp
            Case 1 ' move gar/blank line to privious line
              ' Type 1 joins the line to its predecessor with one space: "1 NOTE abc" and "def"
              ' become "1 NOTE abc def". The index steps back so the merged line is compared with
              ' its new successor.
              aBuff(_bufferIndex) = aBuff(_bufferIndex) & IIf(aBuff(_bufferIndex).ToString.EndsWith(" "), "", " ") & aBuff(_bufferIndex + 1)
              aBuff.RemoveAt(_bufferIndex + 1)
              _bufferIndex -= 1
            Case 2, 3 ' no move of gar/blank lines
              ' Types 2 and 3 keep the line and prefix it with a level and tag built from the line
              ' before it.
              aBuff(_bufferIndex + 1) = GetNewLvlTag(aBuff(_bufferIndex)) & aBuff(_bufferIndex + 1)
          End Select
          ' Counted even when iNrTagTyp is 0, in which case neither branch changes the line.
          bCntS(22) += 1 ' Nr Tag modified = 022,0
        End If
        _bufferIndex += 1
      Loop While _bufferIndex < aBuff.Count - 1
    End If

  End Sub

  Private Sub ModifyTag2Upper()
    Dim sTagRaw, sTagKonv, sTagMerkm As String
    sTagRaw = ""
    sTagMerkm = ""
    If aBuff.Count > 1 Then
      For zChk As Integer = 1 To aBuff.Count - 1
        SplitTagMerkmal(sTagRaw, sTagMerkm, aBuff(zChk).ToString, True)
        sTagKonv = sTagRaw.ToUpper ' change all small to big letter 
        If sTagRaw <> sTagKonv Then
          aBuff(zChk) = sTagKonv & IIf(sTagMerkm = "", "", " " & sTagMerkm)
          bCntS(54) += 1
        End If
      Next
    End If

  End Sub

  Private Sub ModifyId2Upper()
    ' change all IDs to capitals
    Dim sTagRaw, sTagKonv, sTagMerkm As String
    sTagRaw = ""
    sTagMerkm = ""
    SplitTagMerkmal(sTagRaw, sTagMerkm, aBuff(0).ToString, True)
    sTagKonv = sTagRaw.ToUpper ' change all small to big letter 
    If sTagRaw <> sTagKonv Then
      aBuff(0) = sTagKonv & IIf(sTagMerkm = "", "", " " & sTagMerkm)
      bCntS(54) += 1
    End If
    If aBuff.Count > 1 Then
      For zChk As Integer = 1 To aBuff.Count - 1
        If aBuff(zChk).ToString.EndsWith("@") Then
          SplitTagMerkmal(sTagRaw, sTagMerkm, aBuff(zChk).ToString, True)
          sTagKonv = sTagMerkm.ToUpper ' change all small to big letter 
          If sTagMerkm <> sTagKonv Then
            aBuff(zChk) = sTagRaw & " " & sTagKonv
            bCntS(77) += 1
          End If
        End If
      Next
    End If

  End Sub

  ''' <summary>
  ''' After a CONT or CONC line, its own level and tag are reused: "2 CONT x" gives "2 CONT ".
  ''' Otherwise the level rises by one, so "1 NOTE text" gives "2 CONT " for type 2 and "2 CONC "
  ''' for type 3.
  ''' </summary>
  Private Function GetNewLvlTag(ByVal sTxt As String) As String
    ' get new level and tag for a line without tag
    Dim cRtypO, cRtypN As Char
    Dim sTagKonv As String
    cRtypO = sTxt(0)
    cRtypN = Chr(1 + Asc(cRtypO))
    sTagKonv = sTxt.Substring(2)
    ' With no space after the tag, the whole rest of the line is taken as the tag.
    Dim I As Integer = sTagKonv.IndexOf(" ")
    If I > 0 Then
      sTagKonv = sTagKonv.Substring(0, I)
    End If

    If sTagKonv = "CONT" OrElse sTagKonv = "CONC" Then
      GetNewLvlTag = cRtypO & " " & sTagKonv & " "
    ElseIf iNrTagTyp = 2 Then
      GetNewLvlTag = cRtypN & " CONT "
    Else
      GetNewLvlTag = cRtypN & " CONC "
    End If

  End Function

#End Region

End Class
