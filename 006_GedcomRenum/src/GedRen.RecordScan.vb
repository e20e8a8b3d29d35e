' Loads and saves the renumbering settings for a GEDCOM file, and scans the file's level-0 records
' to count them and collect their IDs by record type. Settings travel as "key=value" strings.
' TransData parses a saved value into the form controls, TransMaskGnsdData writes the controls
' back into a three-element array, and Check4SaveGnsd compares that array with MskOldN to decide
' whether to ask about saving. Applying a GedFile entry leads to FindNSRL_Recs, which counts the
' lines and then either sets boReadGed during form loading or calls Get_Recs at once. Get_Recs
' classifies each record through FindRtyp, fills the ID lists and enables the panels for record
' types that are present. WriteTss shows status text styled by a prefix character, and GetLngData
' fills lMs, lFd and lMb from a sectioned language file.
Imports System.IO

Partial Public Class GedRen
  Inherits Form

#Region " privat"

#Region " Init, Start, Close"

#Region " Check4SaveGnsd"
   ''' <summary>
   ''' Rebuilds the current settings into MskNewN and compares them with MskOldN element by element;
   ''' a length difference counts as a change. Answering No copies MskNewN into MskOldN, so the same
   ''' differences are not asked about again.
   ''' </summary>
   Private Sub Check4SaveGnsd()
    Dim jj As Byte, bChange As Boolean = False
    ' TransMaskGnsdData writes indexes 0 to 2, so MskNewN must already hold at least three
    ' elements.
    TransMaskGnsdData(MskNewN)
    If MskOldN.Length = MskNewN.Length Then
      For jj = 0 To MskOldN.Length - 1
        If MskOldN(jj) <> MskNewN(jj) Then bChange = True : Exit For
      Next
    Else
      bChange = True
    End If
    If bChange Then
      Dim Result = MessageBox.Show(Base.InsDat(lMb(11), "gnsd", "", "", ""), lMb(10) + " gnsd-" + lMb(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      If Result = System.Windows.Forms.DialogResult.Yes Then
        GnsdSpeicher()
      Else
        ' Clone gives MskOldN its own array, so later writes into MskNewN do not change it.
        MskOldN = CType(MskNewN.Clone, String())
      End If
    End If
  End Sub
#End Region

#End Region

  ''' <summary>
  ''' Each block pads or extends the stored text before indexing it, so short or partial values
  ''' still give every index a default instead of failing.
  ''' </summary>
  Private Sub TransData(ByVal saFld As String, ByVal saVal As String)
    ' Values aus der gnsd-Datei in die Form-Objecte übertragen
    Dim sStr() As String, sPrt() As String
    Select Case saFld
      Case "RenumI"
        ' einzelne Block - Ident compress
        saVal = IIf(saVal.IndexOf("¤") < 0, "1¤" + saVal, saVal)
        ' Appending "¤¤¤" guarantees at least four parts, so sStr(3) always exists.
        sStr = (saVal + "¤¤¤").Split(CChar("¤"))
        saVal = sStr(0).PadRight(2, CChar("0"))
        chkIndi1.Checked = "1" = saVal.Chars(0)
        chkIndi2.Checked = "1" = saVal.Chars(1)

        ' Missing sort fields default to "1". Example: sStr(1) = "2" gives parts
        ' "2","1","1","1","1". The second part pads to "1000", so rdbBirt is checked and the three
        ' following flags are off.
        sPrt = (sStr(1) + ";1;1;1;1").Split(CChar(";"))
        cmbSortSequI.SelectedIndex = Base.ChkRange(0, 2, sPrt(0), "gnsd - " + sPrt(0), lMs(20), lMs(19))
        saVal = sPrt(1).PadRight(4, CChar("0"))
        rdbBirt.Checked = "1" = saVal.Chars(0)
        rdbDeat.Checked = Not rdbBirt.Checked
        chkSelectDateRepl.Checked = "1" = saVal.Chars(1)
        rdbChrTag1.Checked = "1" = saVal.Chars(2)
        rdbChrTag2.Checked = Not rdbChrTag1.Checked
        rdbDatSrt1.Checked = "1" = saVal.Chars(3)
        rdbDatSrt2.Checked = Not rdbDatSrt1.Checked
        cmbSortIndi.SelectedIndex = Base.ChkRange(0, 1, sPrt(2), "gnsd - " + sPrt(2), lMs(20), lMs(19))
        ' The saved start number is clamped into the control's Minimum..Maximum so that assigning
        ' Value stays within the allowed range.
        nudIndiStart.Value = Math.Min(Math.Max(CType(sPrt(3), Int32), nudIndiStart.Minimum), nudIndiStart.Maximum)
        ' A marker is accepted only if it is exactly one character; otherwise "I" is used.
        txtIndiMark.Text = IIf(sStr(2).Length <> 1, "I", sStr(2))
        saVal = sStr(3).PadRight(1, CChar("0"))
        chkLuecke.Checked = "1" = saVal.Chars(0)
      ' Both keys are parsed the same way, but TransMaskGnsdData writes only RenumFNSRL. The
      ' layout is six flag digits ¤ six start values ¤ six marker letters.
      Case "RenumFNSRL", "RenumNSRL"
        sStr = (saVal + "¤¤").Split(CChar("¤"))
        saVal = sStr(0).PadRight(6, CChar("0"))
        ' einzelne Block - Ident compress: "000000¤1;1;1;1;1;1" - last Renumber values
        chkNote.Checked = "1" = saVal.Chars(0)
        chkSour.Checked = "1" = saVal.Chars(1)
        chkRepo.Checked = "1" = saVal.Chars(2)
        chkLoc.Checked = "1" = saVal.Chars(3)
        chkFam.Checked = "1" = saVal.Chars(4)
        chkObje.Checked = "1" = saVal.Chars(5)

        ' An empty start block becomes "1", and the appended ";1" values supply defaults. Example:
        ' "5;10" gives Note 5, Sour 10 and 1 for the other four.
        sPrt = (If(sStr(1).Length = 0, "1", sStr(1)) + ";1;1;1;1;1;1").Split(CChar(";"))
        nudNoteStart.Value = Math.Min(Math.Max(CType(sPrt(0), Int32), nudNoteStart.Minimum), nudNoteStart.Maximum)
        nudSourStart.Value = Math.Min(Math.Max(CType(sPrt(1), Int32), nudSourStart.Minimum), nudSourStart.Maximum)
        nudRepoStart.Value = Math.Min(Math.Max(CType(sPrt(2), Int32), nudRepoStart.Minimum), nudRepoStart.Maximum)
        nudLocStart.Value = Math.Min(Math.Max(CType(sPrt(3), Int32), nudLocStart.Minimum), nudLocStart.Maximum)
        nudFamStart.Value = Math.Min(Math.Max(CType(sPrt(4), Int32), nudFamStart.Minimum), nudFamStart.Maximum)
        nudObjeStart.Value = Math.Min(Math.Max(CType(sPrt(5), Int32), nudObjeStart.Minimum), nudObjeStart.Maximum)

        ' Five extra ";" ensure six parts; empty parts fail the one-character test and fall back
        ' to the default letter.
        sPrt = (sStr(2) + ";;;;;").Split(CChar(";"))
        txtNoteMark.Text = IIf(sPrt(0).Length <> 1, "N", sPrt(0))
        txtSourMark.Text = IIf(sPrt(1).Length <> 1, "S", sPrt(1))
        txtRepoMark.Text = IIf(sPrt(2).Length <> 1, "R", sPrt(2))
        txtLocMark.Text = IIf(sPrt(3).Length <> 1, "L", sPrt(3))
        txtFamMark.Text = IIf(sPrt(4).Length <> 1, "F", sPrt(4))
        txtObjeMark.Text = IIf(sPrt(5).Length <> 1, "O", sPrt(5))

      ' The path is stored in sDatFile and shown first. FindNSRL_Recs reads sGedFiNaO rather than
      ' sDatFile, so it scans whatever path that field holds after the preceding calls.
      Case "GedFile"
        sDatFile = saVal
        txtGedDatei.Text = sDatFile
        ' Gedcom + gdz file
        Prepare_Ged_Gdz()
        sGedFiNaM = GetFiNaM()
        SetGedFileColor(saVal, "T"c)
        FindNSRL_Recs()
    End Select
  End Sub

  ''' <summary>
  ''' Produces exactly the layout TransData parses. Example: Arr(0) = "RenumI=10¤0;1010;1;1¤I¤0".
  ''' Math.Max(0, …) turns a missing combo selection (-1) into 0.
  ''' </summary>
  Private Sub TransMaskGnsdData(ByRef Arr() As String)
    ' transfer Data from Form to Array 
    Arr(0) = "RenumI=" & IIf(chkIndi1.Checked, "1", "0") & IIf(chkIndi2.Checked, "1", "0") & "¤" & Math.Max(0, cmbSortSequI.SelectedIndex) &
      ";" & IIf(rdbBirt.Checked, "1", "0") & IIf(chkSelectDateRepl.Checked, "1", "0") & IIf(rdbChrTag1.Checked, "1", "0") & IIf(rdbDatSrt1.Checked, "1", "0") &
      ";" & Math.Max(0, cmbSortIndi.SelectedIndex) & ";" & Math.Max(0, nudIndiStart.Value) &
      "¤" & txtIndiMark.Text & "¤" & IIf(chkLuecke.Checked, "1", "0")

    Arr(1) = "GedFile=" + sDatFile
    Arr(2) = "RenumFNSRL=" & IIf(chkNote.Checked, "1", "0") & IIf(chkSour.Checked, "1", "0") & IIf(chkRepo.Checked, "1", "0") & IIf(chkLoc.Checked, "1", "0") &
      IIf(chkFam.Checked, "1", "0") & IIf(chkObje.Checked, "1", "0") & "¤" & nudNoteStart.Value & ";" & nudSourStart.Value & ";" & nudRepoStart.Value &
      ";" & nudLocStart.Value & ";" & nudFamStart.Value & ";" & nudObjeStart.Value & "¤" & txtNoteMark.Text & ";" & txtSourMark.Text & ";" &
      txtRepoMark.Text & ";" & txtLocMark.Text & ";" & txtFamMark.Text & ";" & txtObjeMark.Text
  End Sub

  ''' <summary>
  ''' Scans only when sGedFiNaO is non-empty and exists. iCntGedO becomes the total shown in
  ''' Get_Recs' progress text, and boReadGed marks the read as pending while the form is loading.
  ''' </summary>
  Private Sub FindNSRL_Recs()
    ' read records and set Checkboxes
    If sGedFiNaO.Length > 0 AndAlso File.Exists(sGedFiNaO) Then
      iCntGedO = Base.GetLinesOfFile(sGedFiNaO)
      If boLoadFrm Then
        boReadGed = True
      Else
        Get_Recs()
      End If
    End If
  End Sub

  ''' <summary>
  ''' The flag is inverted, so passing True disables the buttons.
  ''' </summary>
  Private Sub BlockButtons(boBlock As Boolean)
    ' true => disabled
    boBlock = Not boBlock
    cmdGedLade.Enabled = boBlock

    cmbGnsdDatei.Enabled = boBlock
    cmdGnsdLade.Enabled = boBlock
    cmdRenum.Enabled = boBlock
  End Sub

  ''' <summary>
  ''' Returns True when no character set was found. RT selects the message shown when boGedErr is
  ''' set. When CheckPgmFolder reports an error, the header is not read and RT 8 is used. A missing
  ''' file gives RT 9 and only a status line. RT values without a Case produce no message.
  ''' </summary>
  Private Function CheckHeaderData(ByVal sFina As String) As Boolean
    ' check Header rectype and zChar => charsetname
    Dim RT As Byte
    Dim sVersion As String = ""
    Dim boNoCharSet As Boolean
    If File.Exists(sFina) Then
      boGedErr = Base.CheckPgmFolder(sFina, sAppDir, "", "")
      If boGedErr Then
        boNoCharSet = True
        RT = 8
      Else
        boGedErr = Base.GetHeadData_G7(sFina, True, bCharset, sCharSet, sVersion, RT, lMs(11), lMb(13), "")
        ' A zero bCharset from the header read means no character set.
        boNoCharSet = bCharset = 0
      End If
    Else
      boGedErr = True
      boNoCharSet = True
      RT = 9
    End If
    If boGedErr Then
      Select Case RT
        Case 1
          WriteTss(lMb(82))
          MessageBox.Show(Base.InsDat(lMb(20), "ged", "", "", ""), Base.InsDat(lMb(17), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Case 2
          WriteTss(lMb(82))
          MessageBox.Show(lMb(39) + Base.InsDat(lMb(81), 1, "", "", ""), Base.InsDat(lMb(17), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Case 3
          WriteTss(lMb(82))
          Refresh()
        Case 4
          WriteTss(lMb(82))
          MessageBox.Show(lMb(70), Base.InsDat(lMb(17), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Case 8
          WriteTss(lMb(82))
          MessageBox.Show(Base.InsDat(lMb(75), sFina, "", "", ""), Base.InsDat(lMb(17), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Case 9
          WriteTss(Base.InsDat(lMb(33), "ged", "", "", ""))
      End Select
    End If
    Return boNoCharSet
  End Function

  ''' <summary>
  ''' Does nothing if the last header check failed. Otherwise it resets all counters and ID lists so
  ''' that a rescan starts fresh, and re-enables the buttons only at the end.
  ''' </summary>
  Private Sub Get_Recs()
    ' read the file -> set "frmRenumTreeSet" and fill Arrays
    Dim iLnCnt As Integer
    Dim iModu As Integer = 500
    If boGedErr Then Exit Sub
    BlockButtons(True)
    iAnzI = 0 : iAnzF = 0 : iAnzN = 0 : iAnzS = 0 : iAnzR = 0 : iAnzL = 0 : iAnzO = 0 : iAnzU = 0 : iAnzB = 0
    aOldIdI.Clear() : aNoteId.Clear() : aSourId.Clear() : aRepoId.Clear() : aLocId.Clear() : aObjeId.Clear() : aOthrId.Clear()
    aOldIdF.Clear()
    Dim FirstChar As Char
    Dim DatLn As String
    Dim DatZei As StreamReader

    ' get first char from record
    If boUtf8RW Then
      DatZei = New StreamReader(sGedFiNaO, System.Text.Encoding.UTF8)
    Else
      DatZei = New StreamReader(sGedFiNaO, System.Text.Encoding.Default)
    End If
    FirstChar = "H"c
    DatLn = DatZei.ReadLine()
    iLnCnt = 1
    Do Until DatLn Is Nothing
      iLnCnt += 1
      ' Every 500 lines it posts progress and lets the UI process events, so the window stays
      ' responsive on large files.
      If iLnCnt Mod iModu = 0 Then
        WriteTss(lMs(5) + lMb(31) + iLnCnt.ToString("#,##0") + " (=> " + iCntGedO.ToString("#,##0") + ")")
        Application.DoEvents()
      End If
      ' Only level-0 lines open records. The type is taken from the raw line before DatLn is
      ' replaced by Base.GetIdNo0's result, which is the value stored in the lists.
      If DatLn.StartsWith("0") Then
        FirstChar = FindRtyp(DatLn)
        DatLn = Base.GetIdNo0(DatLn)
        ' FindRtyp returns only I, F, S, N, R, L, O, B, U or X, so the empty J–T cases never run
        ' and X (e.g. "0 HEAD") falls to Case Else. aOthrId gathers every collected ID except
        ' INDI.
        Select Case FirstChar
          Case "J"c  ' submitter ID for Ancestry.com project
          Case "K"c  ' Source ID for Ancestry.com project
          Case "M"c  ' Media ID for Ancestry.com project
          Case "P"c  ' postal address
          Case "Q"c  ' reverse name of surname followed by first name listing
          Case "T"c  ' heading
          Case "I"c
            aOldIdI.Add(DatLn) : iAnzI += 1
          Case "F"c
            aOldIdF.Add(DatLn) : aOthrId.Add(DatLn) : iAnzF += 1
          Case "N"c
            aNoteId.Add(DatLn) : aOthrId.Add(DatLn)
            iAnzN += 1
          Case "S"c
            aSourId.Add(DatLn) : aOthrId.Add(DatLn)
            iAnzS += 1
          Case "R"c
            aRepoId.Add(DatLn) : aOthrId.Add(DatLn)
            iAnzR += 1
          Case "L"c
            aLocId.Add(DatLn) : aOthrId.Add(DatLn)
            iAnzL += 1
          Case "O"c
            aObjeId.Add(DatLn) : aOthrId.Add(DatLn)
            iAnzO += 1
          Case "U"c
            aOthrId.Add(DatLn)
            iAnzU += 1
          Case "B"c
            aOthrId.Add(DatLn)
            iAnzB += 1
          Case Else
        End Select
      End If
      DatLn = DatZei.ReadLine
    Loop
    DatZei.Close()
    ' INDI and FAM counts always appear, the others only when nonzero. Example: "1,234 INDI,  56
    ' FAM,  " is trimmed of spaces and then the comma to give "1,234 INDI,  56 FAM".
    DatLn = iAnzI.ToString("#,##0") + " INDI,  " + iAnzF.ToString("#,##0") + " FAM,  "
    If iAnzN > 0 Then DatLn += iAnzN.ToString("#,##0") + " NOTE,  "
    If iAnzS > 0 Then DatLn += iAnzS.ToString("#,##0") + " SOUR,  "
    If iAnzR > 0 Then DatLn += iAnzR.ToString("#,##0") + " REPO,  "
    If iAnzL > 0 Then DatLn += iAnzL.ToString("#,##0") + " _LOC,  "
    If iAnzO > 0 Then DatLn += iAnzO.ToString("#,##0") + " OBJE,  "
    If iAnzB > 0 Then DatLn += iAnzB.ToString("#,##0") + " SUBM,  "
    If iAnzU > 0 Then DatLn += iAnzU.ToString("#,##0") + lMs(7)
    sMsg = lMs(6) + DatLn.TrimEnd.TrimEnd(CChar(","))
    WriteTss(sMsg.Replace(vbCrLf, ""))
    ' Panels are enabled only for record types found; pnlFam is not changed here.
    pnlNote.Enabled = (iAnzN > 0)
    pnlSour.Enabled = (iAnzS > 0)
    pnlRepo.Enabled = (iAnzR > 0)
    pnlLoc.Enabled = (iAnzL > 0)
    pnlObje.Enabled = (iAnzO > 0)
    BlockButtons(False)
    ' This overrides the cmdRenum state set by BlockButtons(False) with the result of the
    ' output-folder check.
    cmdRenum.Enabled = Base.CheckOutFolder_Ok(sGedFiNaO, sAppDir, lMb(14), lMb(5))
  End Sub

#Region " read next Tag - command: Rüpel-Proof"
  ''' <summary>
  ''' Patterns are tried in order and the first match wins; NOTE and SNOTE both map to N. Any other
  ''' "0 @" line is U, and everything else is X.
  ''' </summary>
  Private Function FindRtyp(sFrst As String) As Char
    Select Case True
      Case sFrst Like "0 @*@ INDI*" : Return "I"c
      Case sFrst Like "0 @*@ FAM*" : Return "F"c
      Case sFrst Like "0 @*@ SOUR*" : Return "S"c
      Case sFrst Like "0 @*@ NOTE*" : Return "N"c
      Case sFrst Like "0 @*@ SNOTE*" : Return "N"c    ' Develop: SHARED_NOTE
      Case sFrst Like "0 @*@ REPO*" : Return "R"c
      Case sFrst Like "0 @*@ _LOC*" : Return "L"c
      Case sFrst Like "0 @*@ OBJE*" : Return "O"c
      Case sFrst Like "0 @*@ SUBM*" : Return "B"c
      Case sFrst.StartsWith("0 @") : Return "U"c
      Case Else : Return "X"c
    End Select
  End Function
#End Region

#Region " Checkboxes, Date -  and Namerow  events"
  Private Sub ChkFNSRL_CheckedChanged(sender As Object, e As EventArgs) _
 Handles chkNote.CheckedChanged, chkSour.CheckedChanged, chkRepo.CheckedChanged, chkLoc.CheckedChanged, chkFam.CheckedChanged, chkObje.CheckedChanged
    ' A single handler resyncs all six renumber panels with their checkboxes, whichever one
    ' changed.
    pnlNoteRenum.Enabled = chkNote.Checked : pnlLocRenum.Enabled = chkLoc.Checked : pnlSourRenum.Enabled = chkSour.Checked
    pnlRepoRenum.Enabled = chkRepo.Checked : pnlFamRenum.Enabled = chkFam.Checked : pnlObjeRenum.Enabled = chkObje.Checked
  End Sub

  Private Sub CmdListenEinAus_Click(sender As Object, e As EventArgs) Handles cmdListenEinAus.Click
    ' chkFam acts as the on/off indicator. If it was unchecked, all boxes are cleared and then
    ' those whose panel is enabled are checked; if it was checked, the click only clears all
    ' boxes.
    Dim boStart As Boolean = Not chkFam.Checked
    chkNote.Checked = False : chkSour.Checked = False : chkObje.Checked = False : chkRepo.Checked = False : chkLoc.Checked = False : chkFam.Checked = False
    If boStart Then
      chkNote.Checked = pnlNote.Enabled : chkSour.Checked = pnlSour.Enabled : chkRepo.Checked = pnlRepo.Enabled
      chkLoc.Checked = pnlLoc.Enabled : chkFam.Checked = pnlFam.Enabled : chkObje.Checked = pnlObje.Enabled
    End If
  End Sub
#End Region

#Region " WriteTss"
  Public Sub WriteTss(sTxt As String)
    ' Satusbar
    ' sTxt beginnt mit "|" rot fett  -  "$" blau fett  -  "!" rot - "?" bblau  Default ohne
    tssLabel.Visible = True : tssLabelB.Visible = False : tssLabel.Text = "" : tssLabel.ForeColor = SystemColors.ControlText
    tssLabelB.Text = "" : tssLabelB.ForeColor = SystemColors.ControlText
    If sTxt.Length > 0 Then
      If sTxt.StartsWith("!") Then
        tssLabel.ForeColor = Color.Red : tssLabel.Text = " " + sTxt.Remove(0, 1)
      ElseIf sTxt.StartsWith("?") Then
        tssLabel.ForeColor = SystemColors.Highlight : tssLabel.Text = " " + sTxt.Remove(0, 1)
      ElseIf sTxt.StartsWith("|") Then
        tssLabel.Visible = False : tssLabelB.Visible = True : tssLabelB.ForeColor = Color.Red : tssLabelB.Text = " " + sTxt.Remove(0, 1)
      ElseIf sTxt.StartsWith("$") Then
        tssLabel.Visible = False : tssLabelB.Visible = True : tssLabelB.ForeColor = SystemColors.Highlight : tssLabelB.Text = " " + sTxt.Remove(0, 1)
      Else
        tssLabel.Text = " " + sTxt
      End If
    End If
  End Sub
#End Region

#Region " DevelOnOff und Sprache"
  Public Sub DevelOnOff()
    ' übergeben ob vom Entwickler oder vom EXE ausgeführt
    Dim boOn As Boolean
    ' # Develop # start
    If sAppDir.StartsWith(ProjectAppDir) Then
      boOn = Text.IndexOf("Mitavik Obderia,") > -1
    Else
      boOn = False
    End If
    ' # Develop # end
  End Sub

  Private Sub GetLngData()
    ' liest die Sprachdaten in das Array
    Dim sStr As String, sLineIn As String
    Dim p As Integer, Siz As Integer, iWart As Short = 0
    Dim LngRead As StreamReader, sLngNam As String

    ' The file is sLngDir plus sGedLng(0). If it is missing, a bilingual message is shown and End
    ' terminates the program.
    sStr = sLngDir + sGedLng(0)
    If File.Exists(sStr) Then
      sLngNam = sStr
    Else
      ' Keine Sprachdatei gefunden
      sStr = "Keine Sprachdatei im Verzeichnis """ + sLngDir + """ gefunden !    " + vbNewLine +
        "Datei """ + sGedLng(0) + """ in das Verzeichnis kopieren, danach Programm neu starten.    "
      sLineIn = vbNewLine + vbNewLine + "Language file not found in folder """ + sAppDir + "\lng"" !" + vbNewLine + "Copy file """ +
        sGedLng(0) + """ into folder and restart program."
      MessageBox.Show(sStr + sLineIn, "Sprachdatei Fehler / Language File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End
    End If

    ' The language file is always read in the default code page, independent of boUtf8RW.
    LngRead = New StreamReader(sLngNam, System.Text.Encoding.Default)
    sLineIn = LngRead.ReadLine
    Do Until sLineIn Is Nothing
      ' Lines that are empty, indented, or start with "//" are skipped.
      If Not sLineIn.StartsWith("//") AndAlso Not sLineIn.StartsWith(" ") AndAlso sLineIn.Length <> 0 Then
        If sLineIn.StartsWith("[") Then ' neuer Block
          ' The array size comes from the parentheses in the header. Example: "[MessagesN](150)"
          ' gives p = 11 and Siz = 3, so "150" is used and lMs gets indexes 0..150. Without
          ' parentheses the size is 200.
          p = sLineIn.IndexOf("(") : Siz = sLineIn.IndexOf(")") - p - 1
          If p > 0 AndAlso Siz > 0 Then
            sStr = sLineIn.Substring(p + 1, Siz)
          Else
            sStr = "200"
          End If
          ' Only three sections resize an array. An unknown header sets iWart to 0, so its lines
          ' are ignored until the next known header.
          Select Case True
            Case sLineIn.StartsWith("[MessagesN]")
              iWart = 1 : ReDim lMs(CType(sStr, Integer))
            Case sLineIn.StartsWith("[FormDataN]")
              iWart = 2 : ReDim lFd(CType(sStr, Integer))
            Case sLineIn.StartsWith("[FormTextN]")
              iWart = 3
            Case sLineIn.StartsWith("[FormToolTipN]")
              iWart = 4
            Case sLineIn.StartsWith("[BaseMessages]")
              iWart = 5 : ReDim lMb(CType(sStr, Integer))
            Case Else
              iWart = 0
          End Select
        ElseIf iWart > 0 Then
          ' A trailing "%//" comment is cut off before the escape codes are replaced.
          p = sLineIn.IndexOf("%//")
          If p > -1 Then sLineIn = sLineIn.Substring(0, p).TrimEnd()
          sLineIn = sLineIn.Replace("%b", " ") : sLineIn = sLineIn.Replace("%s", "&nbsp;")
          sLineIn = sLineIn.Replace("%n", vbNewLine) : sLineIn = sLineIn.Replace("%r", "<br>")
          Select Case iWart
            Case 1 : Base.LngTxtBuild(sLineIn, lMs)
            Case 2 : Base.LngTxtBuild(sLineIn, lFd)
            Case 3 : LngFrmTextBuild(sLineIn)
            Case 4 : LngToolTipBuild(sLineIn)
            Case 5 : Base.LngTxtBuild(sLineIn, lMb)
          End Select
        End If
      End If
      sLineIn = LngRead.ReadLine
    Loop
    LngRead.Close()
  End Sub

#End Region

#End Region

End Class
