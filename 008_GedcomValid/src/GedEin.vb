' Reads a GEDCOM file and checks it while building in-memory person and family tables. GetGedData
' picks the tag lists for the file's version, resets counters and arrays, lets GetAnzIF count
' lines and INDI and FAM headers, and then runs ReadGedData. ReadGedData reads the file twice: the
' lines of a record collect in the shared buffer sBuff until the next level-0 line arrives, and
' then the record is handled by its type. The first pass builds INDI rows and stores NOTE, SOUR
' and other records; the second pass builds FAM rows, which need the INDI numbers. The record
' helpers share sBuff, iBuff, xRef, iCntGed and bRtyp and move a ByRef buffer index past
' sub-levels, while findings go straight to the log through WriteLogR or into lists through
' AddLogR.
Imports System.IO

Partial Public Class GedEin
  ''' <summary>
  ''' Passed with the line total to GedVal.PrbInit before each reading pass.
  ''' </summary>
  Private Const iCntGedVis As Integer = 50000
  ''' <summary>
  ''' Holds the latest line read by InitGedRead or GetAnzIF; GetGedData declares a local of the same
  ''' name for its summary text, which hides this field there.
  ''' </summary>
  Private sTxt As String
  Private xRef As String
  ''' <summary>
  ''' Number of the line just read, counted from 1 in each pass. A record is only processed when the
  ''' next level-0 line arrives, so buffer entry k lies on line iCntGed - (iBuff - k); every log
  ''' call uses this form.
  ''' </summary>
  Private iCntGed As Integer
  ''' <summary>
  ''' Growth steps for the INDI rows, FAM rows and event-date rows, chosen in ReadGedData from the
  ''' record counts.
  ''' </summary>
  Private iIncI As Integer
  Private iIncF As Integer
  Private iIncDI As Integer
  Private iIncDF As Integer
  ''' <summary>
  ''' Counts the date errors that DateFailOut did not log because GedVal.boSkipDateErr was set; the
  ''' summary reports this count instead of the single lines.
  ''' </summary>
  Private iSkipDateErr As Integer = 0

  ''' <summary>
  ''' Result of FindRtyp for the record now in sBuff: 0 to 9 for INDI, FAM, NOTE/SNOTE, SOUR, OBJE
  ''' and the user slots, 20 and 21 for other level-0 lines, and 99 for TRLR. InitGedRead sets 98
  ''' for the first record of a pass.
  ''' </summary>
  Private bRtyp As Integer

  ''' <summary>
  ''' Next free slot of sBuff, which is also the number of lines of the current record; FindRtyp and
  ''' InitGedRead set it to 1 after storing the header line.
  ''' </summary>
  Private iBuff As Integer           ' 0 bis x Elemente -> (iBuff+1)
  ''' <summary>
  ''' Upper bound of sBuff; it starts at 30 and grows by 30 whenever a record fills the buffer.
  ''' </summary>
  Private iMaxBuf As Integer         ' Anzahl Elemente im Buffer
  ''' <summary>
  ''' Trimmed lines of the current record, with entry 0 the level-0 line. The checks and builders
  ''' read entries 0 to iBuff - 1 and pass an index ByRef to helpers that move it past sub-levels.
  ''' </summary>
  Private sBuff() As String
  ''' <summary>
  ''' Set from each new level-0 line; FindRtyp moves it into sBuff(0) once the previous record has
  ''' been handled.
  ''' </summary>
  Private sFrst As String             ' 1. Zeile eines Datensatzes

  ''' <summary>
  ''' Highest record-type slot: 0 to 4 are the fixed types from FindRtyp, and 5 to 9 take up to five
  ''' user record names that CheckUserRec adds to GedVal.sRecN.
  ''' </summary>
  Private Const iRecMax As Integer = 9
  ''' <summary>
  ''' Next free user slot in GedVal.sRecN, reset to 5 for each file; once it passes iRecMax, no more
  ''' names are recorded and such records get type 20.
  ''' </summary>
  Private iRecAddTyp As Integer
  ''' <summary>
  ''' Records counted in the first pass per type, indexed by bRtyp; a non-zero iAnzN(1) starts the
  ''' second pass for families.
  ''' </summary>
  Private iAnzN(iRecMax) As Integer

  ''' <summary>
  ''' Associations of the current INDI or FAM as "pointer;event;role;date" entries separated by "¤".
  ''' It is emptied at each level-0 line and, when not empty, stored in GedVal.aAssoDat.
  ''' </summary>
  Private sAssoDat As String

  ''' <summary>
  ''' Report lines for free-text dates, B.C. dates and dates in other calendars. The three counts
  ''' below are taken after reading, because each list is cleared once it is printed.
  ''' </summary>
  Private aDateListTxt As New ArrayList ' Anzahl Eintraege
  Private aDateListBC As New ArrayList ' Anzahl Eintraege
  Private aDateListNG As New ArrayList ' Anzahl Eintraege
  Private iDateListTxt As Integer
  Private iDateListBC As Integer
  Private iDateListNG As Integer
  ''' <summary>
  ''' Target of CDate only; the conversion serves as a validity test for dates whose month or day
  ''' looks out of range.
  ''' </summary>
  Private dDat As Date

  ''' <summary>
  ''' Upper bounds of GedVal.sIFamX and GedVal.sFhwc. Each array is enlarged by one INDI or FAM
  ''' count whenever fewer than 30 free rows remain.
  ''' </summary>
  Private iMaxIFamX As Integer
  Private iMaxFhwc As Integer

  ''' <summary>
  ''' Lower year limit from GedVal.nudDateYearYY. The padded string lets year parts be compared as
  ''' text: 800 becomes "0800", and "0750" &lt; "0800".
  ''' </summary>
  Private sMinYr As String
  Private iMinYr As Integer

  ' ===========================================================================
  '  Tag lists for the text checks (GEDCOM 7 or GEDCOM 5.5):
  '   a1Tag..att / a2Tag..att: tags of level 1 / 2 which need a value
  '   a1Tag..y               : event tags of level 1 which allow only "Y" or no value
  Private a1TagIatt As New ArrayList            ' WITHOUT DATE property:
  Private a1TagFatt As New ArrayList            '   only 1 => (MARR, DIV) and 2 levels are allowed
  Private a2TagIFatt As New ArrayList
  Private a1TagIy As New ArrayList              ' WITHOUT DATE + TEXT property:
  Private a1TagFy As New ArrayList

  ''' <summary>
  ''' These lists must stay in ascending order, because CheckMissingText and CheckInvalidText look
  ''' tags up with ArrayList.BinarySearch; a tag inserted out of order may not be found.
  ''' </summary>
  Private ReadOnly a1TagIatt7 As New ArrayList(New String() {"1 CAST", "1 DSCR", "1 EDUC",
                   "1 EVEN", "1 EXID", "1 FACT", "1 IDNO", "1 NAME", "1 NATI", "1 NO", "1 OCCU",
                   "1 PROP", "1 REFN", "1 RELI", "1 RESN", "1 SEX", "1 SSN", "1 TITL", "1 UID"})
  Private ReadOnly a1TagFatt7 As New ArrayList(New String() {"1 EVEN", "1 EXID", "1 FACT", "1 NO",
                   "1 REFN", "1 RESN", "1 UID"})
  Private ReadOnly a2TagIFatt7 As New ArrayList(New String() {"2 ADDR", "2 AGE", "2 AGNC",
                   "2 CAUS", "2 DATE", "2 PEDI", "2 PHRASE", "2 PLAC", "2 RESN", "2 ROLE",
                   "2 SDATE", "2 STAT", "2 TYPE"})
  Private ReadOnly a1TagIy7 As New ArrayList(New String() {"1 BAPM", "1 BARM", "1 BASM",
                   "1 BIRT", "1 BLES", "1 BURI", "1 CENS", "1 CHR", "1 CHRA", "1 CONF",
                   "1 CREM", "1 DEAT", "1 EMIG", "1 FCOM", "1 GRAD", "1 IMMI", "1 NATU",
                   "1 ORDN", "1 PROB", "1 RETI", "1 WILL"})
  Private ReadOnly a1TagFy7 As New ArrayList(New String() {"1 ANUL", "1 CENS", "1 DIV",
                   "1 DIVF", "1 ENGA", "1 MARB", "1 MARC", "1 MARL", "1 MARR", "1 MARS"})
  ''' <summary>
  ''' GEDCOM 5 variants, used when GedVal.sGedVers compares below "7".
  ''' </summary>
  Private ReadOnly a1TagIatt5 As New ArrayList(New String() {"1 CAST", "1 DSCR", "1 EDUC",
                   "1 FACT", "1 IDNO", "1 NAME", "1 NATI", "1 OCCU", "1 PROP", "1 REFN",
                   "1 RELI", "1 RESN", "1 SEX", "1 SSN", "1 TITL"})                          ' V5 & V5.5
  Private ReadOnly a1TagFatt5 As New ArrayList(New String() {"1 REFN", "1 RESN"})
  Private ReadOnly a2TagIFatt5 As New ArrayList(New String() {"2 ADDR", "2 AGE", "2 AGNC",
                   "2 CAUS", "2 DATE", "2 PEDI", "2 PLAC", "2 RELA", "2 RESN", "2 STAT",
                   "2 TYPE", "2 UID"})
  Private ReadOnly a1TagIy5 As New ArrayList(New String() {"1 BIRT", "1 CHR", "1 DEAT"})    ' V5 & V5.5
  Private ReadOnly a1TagFy5 As New ArrayList(New String() {"1 MARR"})                    ' V5 & V5.5
  ' ===========================================================================

  Public Sub GetGedData(ByVal sDatFile As String)

    ' The version test is a string compare, so a value such as "7.0" selects the version-7 lists
    ' and a value starting with "5" selects the others. The working lists are clones, so changes
    ' to them leave the ReadOnly templates untouched.
    If GedVal.sGedVers >= "7" Then
      a1TagIatt = CType(a1TagIatt7.Clone, ArrayList)
      a1TagFatt = CType(a1TagFatt7.Clone, ArrayList)
      a2TagIFatt = CType(a2TagIFatt7.Clone, ArrayList)
      a1TagIy = CType(a1TagIy7.Clone, ArrayList)
      a1TagFy = CType(a1TagFy7.Clone, ArrayList)
    Else
      a1TagIatt = CType(a1TagIatt5.Clone, ArrayList)
      a1TagFatt = CType(a1TagFatt5.Clone, ArrayList)
      a2TagIFatt = CType(a2TagIFatt5.Clone, ArrayList)
      a1TagIy = CType(a1TagIy5.Clone, ArrayList)
      a1TagFy = CType(a1TagFy5.Clone, ArrayList)
    End If

    ' The year is padded to four digits so it matches the year part of the "yyyy.mm.dd" dates
    ' built later.
    iMinYr = CInt(GedVal.nudDateYearYY.Value)
    sMinYr = iMinYr.ToString.PadLeft(4, "0"c)

    ' Counters and lists are reset here so that a second run on the same object starts clean.
    GedVal.iRecId = 0
    GedVal.iRecFd = 0
    GedVal.iAnzI = 0
    GedVal.iAnzF = 0
    iSkipDateErr = 0

    GedVal.aInR.Clear()
    aDateListTxt.Clear()
    aDateListBC.Clear()
    aDateListNG.Clear()

    ' Makes the first PrepRecFamData call build the INDI lookup from GedVal.aInR once, after all
    ' INDI records are known.
    GedVal.boInitFam = True
    ' Initial row bounds are 30 for INDI and 15 for FAM data; PrepRecIndiData and PrepRecFamData
    ' grow them by iIncI and iIncF. ReDim without Preserve discards the rows of an earlier file.
    GedVal.iMaxId = 30                  ' Id
    GedVal.iMaxFd = 15                  ' Fd
    ReDim GedVal.sDaI(GedVal.bsDaI, GedVal.iMaxId)
    ReDim GedVal.iDaI(GedVal.biDaI, GedVal.iMaxId)
    ReDim GedVal.boDaI(GedVal.bboDaI, GedVal.iMaxId)

    ReDim GedVal.sDaF(GedVal.bsDaF, GedVal.iMaxFd)
    ReDim GedVal.iDaF(GedVal.biDaF, GedVal.iMaxFd)
    ReDim GedVal.boDaF(GedVal.bboDaF, GedVal.iMaxFd)

    ' Per-type counters are cleared; only the user slots 5 to 9 of GedVal.sRecN are emptied, and
    ' slots 0 to 4 keep their names.
    For i As Integer = 0 To iRecMax
      iAnzN(i) = 0
    Next
    iRecAddTyp = 5
    For i As Integer = iRecAddTyp To iRecMax
      GedVal.sRecN(i) = ""
    Next

    ' The buffer starts with 31 slots, index 0 to 30.
    iMaxBuf = 30
    ReDim sBuff(iMaxBuf)

    ' Anzahl INDI + FAM ermitteln
    GetAnzIF()

    GedVal.aIIdThisYear.Clear()
    GedVal.aFIdThisYear.Clear()
    GedVal.aIDatThisYear.Clear()
    GedVal.aFDatThisYear.Clear()
    GedVal.aIIdYearYY.Clear()
    GedVal.aFIdYearYY.Clear()
    GedVal.aIDatYearYY.Clear()
    GedVal.aFDatYearYY.Clear()

    ' The link tables are sized from the counts GetAnzIF has just produced, so that call must come
    ' first. For example, 1,000 INDI give 2,000 FAMC/FAMS rows and 400 FAM give 1,600 CHIL and
    ' HUSB/WIFE rows.
    If GedVal.chkMissCS2HWC.Checked Then
      GedVal.aIFamX.Clear()
      GedVal.aFhwc.Clear()

      iMaxIFamX = 2 * GedVal.iAnzI
      iMaxFhwc = 4 * GedVal.iAnzF

      ReDim GedVal.sIFamX(1, iMaxIFamX)     ' INDI: Linking Family: FAMC (0) u. FAMS (1)
      ReDim GedVal.sFhwc(1, iMaxFhwc)       ' FAM:  CHIL (0) u. HUSB + WIFE (1)

      GedVal.iIFamx = 0                        ' INDI
      GedVal.iFhwc = 0                        ' FAM
    End If

    ' Reading is skipped when an earlier step has already set GedVal.boGedErr.
    If Not (GedVal.boGedErr) Then

      ReadGedData(sDatFile)

      ' The counts are taken now because each list is cleared after it is printed below.
      iDateListTxt = aDateListTxt.Count
      iDateListBC = aDateListBC.Count
      iDateListNG = aDateListNG.Count
      ' Summary text: lines read, errors logged, suppressed date errors and free-text dates, then
      ' the record counts. Types 0 to 4 are always listed, user types only when counted, and the
      ' final ", " is cut off.
      Dim sTxt As String = GedVal.lMb(31) & iCntGed.ToString("#,##0") & vbNewLine & GedVal.lMb(32) & GedVal.iLogG.ToString("#,##0") &
                           IIf(iSkipDateErr > 0 AndAlso GedVal.chkSkipDateErr.Checked, " + " & iSkipDateErr.ToString("#,##0") & GedVal.lMs(172), "") &
                           IIf(iDateListTxt > 0, GedVal.lMb(56) & iDateListTxt.ToString("#,##0"), "") & vbNewLine & GedVal.lMs(7)
      For i As Integer = 0 To 4
        sTxt &= iAnzN(i).ToString("#,##0") & " " & GedVal.sRecN(i) & ", "
      Next
      For i As Integer = 5 To iRecMax
        If iAnzN(i) > 0 Then sTxt &= iAnzN(i).ToString("#,##0") & " " & GedVal.sRecN(i) & ", "
      Next
      If sTxt.EndsWith(", ") Then sTxt = sTxt.Substring(0, sTxt.Length - 2)

      GedVal.cmdEditLog.Enabled = True
      GedVal.cmdDelLog.Enabled = True

      GedVal.WriteOut(sTxt, False)

      ' GedVal.sLog adds up GedVal.iLogG and GedVal.kLogG and appends each date-list count only
      ' when it is not zero; the text is shown in GedVal.txtId below.
      GedVal.sLog = GedVal.lMs(96) & (GedVal.iLogG + GedVal.kLogG).ToString("#,##0") &
                    IIf(iSkipDateErr > 0 AndAlso GedVal.chkSkipDateErr.Checked, " ( + " & iSkipDateErr.ToString("#,##0") & ")", "") &
                    IIf(iDateListTxt > 0, GedVal.lMs(145) & iDateListTxt.ToString("#,##0"), "") &
                    IIf(iDateListBC > 0, GedVal.lMs(146) & iDateListBC.ToString("#,##0"), "") &
                    IIf(iDateListNG > 0, GedVal.lMs(147) & iDateListNG.ToString("#,##0"), "")
      ' A date list is printed under its header only when its checkbox is set, but it is cleared
      ' in both cases.
      If iDateListBC > 0 Then
        If GedVal.chkDateListBC.Checked Then
          GedVal.WriteOut(GedVal.lMs(74) & "-".PadRight(65, "-"c), False)
          For i As Integer = 0 To iDateListBC - 1
            GedVal.WriteOut(CStr(aDateListBC(i)), False)
          Next
        End If
        aDateListBC.Clear()
      End If
      If iDateListNG > 0 Then
        If GedVal.chkDateListNG.Checked Then
          GedVal.WriteOut(GedVal.lMs(75) & "-".PadRight(65, "-"c), False)
          For i As Integer = 0 To iDateListNG - 1
            GedVal.WriteOut(CStr(aDateListNG(i)), False)
          Next
        End If
        aDateListNG.Clear()
      End If
      If iDateListTxt > 0 Then
        If GedVal.chkDateListTxt.Checked Then
          GedVal.WriteOut(GedVal.lMb(55) & "-".PadRight(65, "-"c), False)
          For i As Integer = 0 To iDateListTxt - 1
            GedVal.WriteOut(CStr(aDateListTxt(i)), False)
          Next
        End If
        aDateListTxt.Clear()
      End If

      GedVal.txtId.Text = GedVal.sLog
      GedVal.Refresh()
    End If

    ' After an error the log file is closed and the run ends here.
    If GedVal.boGedErr Then
      GedVal.WriteTss(GedVal.lMs(3))
      GedVal.oLogFile.Close()
      Exit Sub
    End If

    ' When any error or free-text date was found, the user decides whether to go on. Answering No
    ' sets GedVal.boGedErr, closes the log file and moves focus to GedVal.cmdSchliessen.
    If GedVal.iLogG + GedVal.kLogG + iDateListTxt > 0 Then
      Dim sTmp As String = IIf(iDateListTxt > 0, GedVal.Base.InsDat(GedVal.lMb(53), iDateListTxt.ToString("#,##0"), "", "", ""), "")
      sTmp = GedVal.Base.InsDat(GedVal.lMs(13), (GedVal.iLogG + GedVal.kLogG).ToString("#,##0"), sTmp, "", "")
      Dim iAnswer As DialogResult = MessageBox.Show(sTmp, GedVal.lMs(93), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      If iAnswer = DialogResult.No Then
        ' Programmabbruch
        GedVal.WriteTss(GedVal.lMb(26))
        GedVal.boGedErr = True
        GedVal.oLogFile.Close()
        GedVal.cmdSchliessen.Focus()
        Exit Sub
      End If
    End If

  End Sub

  ''' <summary>
  ''' Records the record name of a level-0 line in the next free user slot of GedVal.sRecN if the
  ''' name is not there yet. Names already present, the fixed ones included, are left alone. After
  ''' five new names, further names are ignored, and FindRtyp then returns 20 for those records.
  ''' </summary>
  Private Sub CheckUserRec(ByVal rec As String)

    Dim sName As String

    sName = GedVal.Base.GetRecName(rec)
    If Array.IndexOf(GedVal.sRecN, sName) < 0 Then
      If iRecAddTyp <= iRecMax Then
        GedVal.sRecN(iRecAddTyp) = sName
        iRecAddTyp += 1
      End If
    End If
  End Sub

  Private Function FindRtyp() As Integer

    iMaxBuf = 30

    ' Reallocates the buffer with iMaxBuf + 1 empty slots when its length differs, because the
    ' previous record may have enlarged it or trimmed it to its line count.
    If sBuff.Length <> iMaxBuf Then
      ReDim sBuff(iMaxBuf)
    End If

    ' The header becomes entry 0, and the next buffered line goes to entry 1.
    sBuff(0) = sFrst
    iBuff = 1

    If sFrst Like "0 @*@ INDI*" Then
      FindRtyp = 0                  ' INDI
    ElseIf sFrst Like "0 @*@ FAM*" Then
      FindRtyp = 1                  ' FAM
    ElseIf sFrst Like "0 @*@ NOTE*" Then
      FindRtyp = 2                  ' NOTE
    ElseIf sFrst Like "0 @*@ SNOTE*" Then
      FindRtyp = 2                  ' SNOTE
    ElseIf sFrst Like "0 @*@ SOUR*" Then
      FindRtyp = 3                  ' SOUR
    ElseIf sFrst Like "0 @*@ OBJE*" Then
      FindRtyp = 4                  ' OBJE
    ElseIf sFrst.StartsWith("0 TRLR") Then
      FindRtyp = 99                 ' TRLR
    ElseIf sFrst.StartsWith("0 @") Then
      CheckUserRec(sFrst)           ' add user record
      If sFrst Like "0 @*@ " & GedVal.sRecN(5) & "*" Then
        FindRtyp = 5                ' user record 5
      ElseIf sFrst Like "0 @*@ " & GedVal.sRecN(6) & "*" Then
        FindRtyp = 6                ' user record 6
      ElseIf sFrst Like "0 @*@ " & GedVal.sRecN(7) & "*" Then
        FindRtyp = 7                ' user record 7
      ElseIf sFrst Like "0 @*@ " & GedVal.sRecN(8) & "*" Then
        FindRtyp = 8                ' user record 8
      ElseIf sFrst Like "0 @*@ " & GedVal.sRecN(9) & "*" Then
        FindRtyp = 9                ' user record 9
      Else
        FindRtyp = 20               ' user record n
      End If
    Else
      FindRtyp = 21                 ' RECN without @-Zeichen
    End If

  End Function

  ''' <summary>
  ''' Opens the GEDCOM file for one pass and buffers its first line as the current record header
  ''' with bRtyp 98, so the first level-0 line read later closes that record. It returns the second
  ''' line, or Nothing at end of file, and restarts iCntGed at 1 for each pass.
  ''' </summary>
  Public Function InitGedRead(ByVal sGedFile As String) As String
    ReDim sBuff(iMaxBuf)                          ' bei MFam mit der Index verlaengert

    GedVal.oFiR = GedVal.Base.FileOpen4Read(sGedFile, GedVal.boUtf8RW)                       ' Data file to read

    GedVal.prbMain.Value = 0 ' Reset main progress bar

    sTxt = GedVal.oFiR.ReadLine().Trim()
    iCntGed = 1

    bRtyp = 98

    sFrst = sTxt
    sBuff(0) = sFrst
    iBuff = 1

    Return GedVal.oFiR.ReadLine()  ' String null is at EOF
  End Function

  ''' <summary>
  ''' Reads the file in two passes. The first pass processes every non-FAM record; the second
  ''' re-reads the file and processes only FAM records, because families look up INDI numbers
  ''' through GedVal.aInR. In both passes a record is handled only when the next level-0 line
  ''' arrives, so at that moment sBuff holds the complete previous record.
  ''' </summary>
  Private Sub ReadGedData(ByVal sGedFile As String)

    ' eine Datei (GED) in zwei Durchgaengen einlesen u. entspr. dem
    ' Objekt-Typ (bRtyp):
    ' 1. Zeilen eines Datensatzes in den Buffer einlesen
    ' 2. Informationen in den versch. Buffern u. Listen ablegen
    ' 3. Familien erst im 2. Durchgang, wenn alle INDI-Daten bekannt sind

    Dim i As Integer
    ' Progress update interval of the first pass; the second pass uses 500.
    Dim iNrGed As Integer = 1000
    Dim sMFKeyX As String = ""
    Dim jTxt As Integer
    ' The text checks run only when the general option and the matching checkbox are both set.
    Dim boMissSubI_Allowed As Boolean = (GedVal.chkOthOption.Checked AndAlso GedVal.chkMissTextIF.Checked)
    Dim boInvalDateText_Allowed As Boolean = (GedVal.chkOthOption.Checked AndAlso GedVal.chkInvTextIF.Checked)

    GedVal.aAssoDat.Clear()
    GedVal.aAssoId.Clear()

    GedVal.aOthrDatLin.Clear()
    GedVal.aOthrId.Clear()
    GedVal.aOthrDat.Clear()

    GedVal.aNoteDatLin.Clear()
    GedVal.aNoteId.Clear()
    GedVal.aNoteDat.Clear()

    GedVal.aSourDatLin.Clear()
    GedVal.aSourId.Clear()
    GedVal.aSourDat.Clear()


    ' Empty-record references are gathered per type as ";"-prefixed lists and start empty for each
    ' file.
    For i = 0 To iRecMax
      GedVal.sEmptyRec(i) = ""
    Next

    ' ==========
    ' I = Indis / F = Fams
    If GedVal.iAnzI > 15000 Then
      iIncI = 15000
      iIncDI = 1500
    ElseIf GedVal.iAnzI > 5000 Then
      iIncI = 5000
      iIncDI = 400
    ElseIf GedVal.iAnzI > 1000 Then
      iIncI = 1000
      iIncDI = 100
    Else
      iIncI = 500
      iIncDI = 50
    End If
    If GedVal.iAnzF > 8000 Then
      iIncF = 8000
      iIncDF = 800
    ElseIf GedVal.iAnzF > 2000 Then
      iIncF = 2000
      iIncDF = 200
    ElseIf GedVal.iAnzF > 500 Then
      iIncF = 500
      iIncDF = 50
    Else
      iIncF = 200
      iIncDF = 30
    End If
    ' ==========

    GedVal.PrbInit(GedVal.iCntGedMax, iCntGedVis) ' => Progress bar

    Dim sTxt0 As String = InitGedRead(sGedFile)

    Do While sTxt0 IsNot Nothing
      sTxt0 = sTxt0.Trim()
      iCntGed += 1

      ' Every iNrGed lines the status text and progress bar are updated; Application.DoEvents
      ' keeps the window responsive during long files.
      If iCntGed Mod iNrGed = 0 Then
        GedVal.WriteTss(GedVal.lMb(31) & iCntGed.ToString("#,##0") & " (=> " & GedVal.iCntGedMax.ToString("#,##0") & ")")
        GedVal.prbMain.Value = Math.Min(iCntGed, GedVal.prbMain.Maximum)      ' iCntGed;
        Application.DoEvents()
      End If

      If GedVal.boGdz Then
        ' File paths are checked only inside records typed 0 to 9.
        If GedVal.chkFilePath.Checked AndAlso bRtyp < 10 Then CheckFilePath(sTxt0)
      End If

      ' Line classification: empty lines are ignored. A lone digit, and any line not shaped as
      ' level, blank, then @, _ or an upper-case letter, is logged and not buffered, so it never
      ' reaches the record checks.
      If sTxt0.Length = 0 Then
        ' empty line: nothing to do
      ElseIf sTxt0 Like "#" Then ' only 1 digit should not happen ! aber doch:
        ' Missing "0" as level beginning or corrupt file
        WriteLogR(iCntGed, sTxt0, GedVal.lMb(38) & GedVal.lMb(86), "")
      ElseIf Not (sTxt0 Like "# [@_A-Z]*") Then
        WriteLogR(iCntGed, sTxt0, GedVal.lMb(38) & GedVal.lMb(76), "")
      ElseIf sTxt0.StartsWith("0") Then               ' Nur 0-Saetze werden hier unterschieden -> Case-Anweisung
        sFrst = sTxt0

        ' The reference comes from the buffered header, not from the new line. For "0 @I12@ INDI",
        ' IndexOf("@ ") is 6 and Substring(2, 5) yields "@I12@". A header whose "@ " is missing or
        ' starts before position 2 gets an empty reference.
        jTxt = sBuff(0).IndexOf("@ ")
        If jTxt < 2 Then
          xRef = ""
        Else
          xRef = sBuff(0).Substring(2, jTxt - 1)
          If GedVal.chkMissRec.Checked Then GedVal.aRecIds.Add(xRef)
          ' Referenz-Fehler in der Gedcomdatei
          If GedVal.chkRefError.Checked AndAlso xRef.Length < 3 Then
            GedVal.aRecIdE.Add(xRef)
            GedVal.aRecIdElin.Add(iCntGed - iBuff)
          End If
          ' Fehlende Link-Saetze
          If GedVal.chkMissLink.Checked AndAlso bRtyp > 0 Then
            GedVal.aRecIdR.Add(xRef)
            GedVal.aRecIdRlin.Add(iCntGed - iBuff)
          End If
          If GedVal.chkMultiRec.Checked Then GedVal.aRec0.Add(sBuff(0))
        End If

        sAssoDat = ""                         ' Reset Assoziation Data

        ' A record with only its header line counts as empty. For NOTE, SNOTE and user records the
        ' header must also end with the type name, so a note with its text on the header line is
        ' not empty.
        If GedVal.boEmptyRec AndAlso iBuff = 1 Then
          Select Case bRtyp
            Case 0, 1, 3, 4 ' INDI, FAM, SOURCE, OBJE
              GedVal.sEmptyRec(bRtyp) &= ";" & xRef
              GedVal.kLogO(29) += 1
            Case 2, 5 To 9  ' NOTE , SNOTE, user record
              If sBuff(0).Substring(jTxt).Trim().EndsWith(GedVal.sRecN(bRtyp)) Then
                GedVal.sEmptyRec(bRtyp) &= ";" & xRef
                GedVal.kLogO(29) += 1
              End If
          End Select
        End If

        ' Trimming sBuff to exactly iBuff entries lets the later Join calls see only this record's
        ' lines.
        If GedVal.boMultiRec OrElse GedVal.boMissSubTag Then ReDim Preserve sBuff(iBuff - 1)

        Select Case bRtyp
          Case 0 ' INDI
            ' An INDI whose header equals the previous INDI header is logged and skipped, so it
            ' gets no data row and does not advance GedVal.iRecId.
            If sMFKeyX = sBuff(0) Then
              WriteLogR(iCntGed - iBuff, xRef, GedVal.lMs(93), GedVal.lMs(22))
            Else
              iAnzN(bRtyp) += 1
              sAssoDat = "" ' Reset Assozation Data
              ' Builds the data row GedVal.iRecId before the counter is advanced below, so row
              ' numbers start at 0.
              PrepRecIndiData()
              ' [No missing sub-tag in non-common record]
              If GedVal.boMissSubTag Then CheckMissingSubTag("I"c)

              GedVal.iRecId += 1

              sMFKeyX = sBuff(0)
            End If
          ' Families are only counted here; their data are built in the second pass.
          Case 1 ' FAM
            iAnzN(bRtyp) += 1
          Case 2 ' NOTE + SNOTE
            iAnzN(bRtyp) += 1

            If GedVal.chkNoteRec.Checked OrElse GedVal.boMissSubTag Then
              ' A stored record starts with its type digit, followed by all its lines joined with
              ' "¤"; CheckMissingSubTag reads that first character back to find the record name.
              ' The parallel lists hold the header line number and the reference at the same
              ' index.
              GedVal.aNoteDat.Add(CStr(bRtyp) & Join(sBuff, "¤"))
              GedVal.aNoteDatLin.Add(iCntGed - iBuff)
              GedVal.aNoteId.Add(xRef)
            End If
          Case 3 ' SOUR
            iAnzN(bRtyp) += 1

            If GedVal.chkSourRec.Checked OrElse GedVal.boMissSubTag Then
              GedVal.aSourDat.Add(CStr(bRtyp) & Join(sBuff, "¤"))
              GedVal.aSourDatLin.Add(iCntGed - iBuff)
              GedVal.aSourId.Add(xRef)
            End If
          Case 4 To 9  ' OBJE + user record 5..9
            iAnzN(bRtyp) += 1

            If GedVal.chkOthrRec.Checked OrElse GedVal.boMissSubTag Then
              GedVal.aOthrDat.Add(CStr(bRtyp) & Join(sBuff, "¤"))
              GedVal.aOthrDatLin.Add(iCntGed - iBuff)
              GedVal.aOthrId.Add(xRef)
            End If
          ' Types 20, 21 and 98 land here; only a buffered HEAD record is checked.
          Case Else
            If GedVal.boMissSubTag AndAlso sBuff(0).StartsWith("0 HEAD") Then CheckMissingSubTag("H"c)
        End Select

        ' FindRtyp resets the buffer to the new header, so this call must follow the processing
        ' above.
        bRtyp = FindRtyp()
        If GedVal.boGedErr Then
          GedVal.oFiR.Close()
          Return
        End If
      Else
        ' A full buffer grows by 30 slots and keeps its lines.
        If iBuff >= iMaxBuf Then
          iMaxBuf += 30
          ReDim Preserve sBuff(iMaxBuf)
          ' nuscht mache, nur buffer verlaengert
        End If
        ' References are gathered for the later missing-record and missing-link checks: the first
        ' pattern matches a pointer right after the level, and the second a line that ends in a
        ' pointer.
        If GedVal.chkMissRec.Checked AndAlso sTxt0 Like "[1-9] @*" Then GedVal.aRecIds.Add(GedVal.Base.GetIdNo(sTxt0))
        If GedVal.chkMissLink.Checked AndAlso sTxt0 Like "[1-9] *@[!@]*@" Then GedVal.aRecIdP.Add(GedVal.Base.GetIdNo(sTxt0))

        ' The text checks run on INDI and FAM lines before buffering, which is why they log
        ' iCntGed itself as the line number.
        If boMissSubI_Allowed AndAlso bRtyp < 2 Then CheckMissingText(sTxt0)
        If boInvalDateText_Allowed AndAlso bRtyp < 2 Then CheckInvalidText(sTxt0)

        ' Trailing commas are stripped only when there are at least two: "2 PLAC Berlin,,,"
        ' becomes "2 PLAC Berlin", while a single trailing comma stays.
        sBuff(iBuff) = IIf(sTxt0.EndsWith(",,"), sTxt0.TrimEnd(","c), sTxt0)
        iBuff += 1
      End If
      ' At end of file a synthetic "0 TRLR" is fed once, unless the trailer was already seen. It
      ' closes the last record, FindRtyp then yields 99, and the next Nothing ends the loop.
      sTxt0 = GedVal.oFiR.ReadLine
      ' A file without trailer still closes its last record.
      If sTxt0 Is Nothing AndAlso bRtyp <> 99 Then sTxt0 = "0 TRLR"
    Loop

    ' Final progress update, so the bar shows the full count even when the line total is not a
    ' multiple of iNrGed.
    GedVal.WriteTss(GedVal.lMb(31) & iCntGed.ToString("#,##0") & " (=> " & GedVal.iCntGedMax.ToString("#,##0") & ")")
    GedVal.prbMain.Value = Math.Min(iCntGed, GedVal.prbMain.Maximum)      ' iCntGed;
    Application.DoEvents()

    ' The FAMC/FAMS table is cut to the rows in use and sorted together with its keys in
    ' GedVal.aIFamX.
    If GedVal.chkMissCS2HWC.Checked Then
      ReDim Preserve GedVal.sIFamX(1, GedVal.iIFamx - 1)   ' INDI: Linking Family: FAMC (0) u. FAMS (1)

      GedVal.WriteTss(GedVal.lMs(55) & "INDI Ref: ")
      Application.DoEvents()
      GedVal.Base.SortData_AL_SA(GedVal.aIFamX, GedVal.sIFamX)
    End If

    ' The second pass runs only when at least one FAM was counted. InitGedRead restarts the line
    ' count, so the line numbers match the file again.
    If iAnzN(1) > 0 Then ' Read Family data after reading all I(NDI) data
      GedVal.oFiR.Close()
      iNrGed = 500
      GedVal.PrbInit(GedVal.iCntGedMax, iCntGedVis) ' => Progress bar

      Dim sTxt1 As String = InitGedRead(sGedFile)

      Do While sTxt1 IsNot Nothing
        sTxt1 = sTxt1.Trim()
        iCntGed += 1

        If iCntGed Mod iNrGed = 0 Then
          GedVal.WriteTss(GedVal.lMb(31) & iCntGed.ToString("#,##0") & " (=> " & GedVal.iCntGedMax.ToString("#,##0") & ")")
          GedVal.prbMain.Value = Math.Min(iCntGed, GedVal.prbMain.Maximum)
          Application.DoEvents()
        End If
        ' Invalid lines were already logged in the first pass; here they are skipped silently and
        ' not buffered.
        If sTxt1.Length <> 0 AndAlso sTxt1 Like "# [@_A-Z]*" Then
          If sTxt1.StartsWith("0") Then               ' NUR (!) 0-Saetze werden hier unterschieden -> case statm.
            sFrst = sTxt1

            ' The reference is extracted the same way as in the first pass, from the header of the
            ' record being closed.
            jTxt = sBuff(0).IndexOf("@ ")
            If jTxt < 2 Then
              xRef = ""
            Else
              xRef = sBuff(0).Substring(2, jTxt - 1)
            End If

            ' Only FAM records are built in this pass. A buffered TRLR ends the loop, and all
            ' other types are skipped.
            Select Case bRtyp
              Case 99 ' TRLR (ged_Trlr) = 99
                Exit Do
              Case 1  ' FAM, grp = F
                sAssoDat = ""                ' Reset Association Data
                PrepRecFamData()
                ' [No missing sub-tag in non-common record]
                If GedVal.boMissSubTag Then CheckMissingSubTag("F"c)

                GedVal.iRecFd += 1
            End Select

            If GedVal.boGedErr Then
              GedVal.oFiR.Close()
              Return
            End If

            ' Resets the buffer to the new header; CheckUserRec finds the user names already
            ' recorded in the first pass.
            bRtyp = FindRtyp()
          Else
            If iBuff >= iMaxBuf Then
              iMaxBuf += 30
              ReDim Preserve sBuff(iMaxBuf)
              ' nuscht mache, nur buffer verlaengert
            End If

            sBuff(iBuff) = IIf(sTxt1.EndsWith(",,"), sTxt1.TrimEnd(","c), sTxt1)
            iBuff += 1
          End If
        End If

        sTxt1 = GedVal.oFiR.ReadLine()
        If sTxt1 Is Nothing AndAlso bRtyp <> 99 Then sTxt1 = "0 TRLR"
      Loop

      GedVal.WriteTss(GedVal.lMb(31) & iCntGed.ToString("#,##0") & " (=> " & GedVal.iCntGedMax.ToString("#,##0") & ")")
      GedVal.prbMain.Value = Math.Min(iCntGed, GedVal.prbMain.Maximum) 'iCntGed;
      Application.DoEvents()

      ' Same trimming and sorting as for the INDI table, now for the family table keyed by
      ' GedVal.aFhwc.
      If GedVal.chkMissCS2HWC.Checked Then
        ReDim Preserve GedVal.sFhwc(1, GedVal.iFhwc - 1)      ' FAM:  CHIL (0) u. HUSB + WIFE (1)

        GedVal.WriteTss(GedVal.lMs(55) & "FAM Ref: ")
        Application.DoEvents()
        GedVal.Base.SortData_AL_SA(GedVal.aFhwc, GedVal.sFhwc)
      End If
    End If

    GedVal.prbMain.Visible = False
    GedVal.oFiR.Close()

    ' The stored other records are checked after both passes, because that check reuses sBuff,
    ' iBuff and xRef for its own walk.
    If GedVal.boMissSubTag AndAlso GedVal.aOthrDat.Count > 0 Then
      ' [No missing sub-tag in non-common record]
      CheckMissingSubTag("O"c)
    End If

  End Sub

  ' Anzahl INDI und Anzahl FAM ermitteln => Einsprung
  Private Sub GetAnzIF()

    ' Counts all lines and the INDI and FAM headers in a quick pre-pass, and GedVal.iCntGedMax
    ' becomes the progress-bar total. The file is read as UTF-8 here whatever GedVal.boUtf8RW
    ' says, and the lines are not trimmed, so only headers starting in the first column are
    ' counted.
    iCntGed = 0

    GedVal.oFiR = New StreamReader(GedVal.sGedFile, System.Text.Encoding.UTF8) ' Data file to read

    sTxt = GedVal.oFiR.ReadLine()
    GedVal.WriteTss(GedVal.lMb(58))

    Application.DoEvents()

    Do While sTxt IsNot Nothing
      iCntGed += 1

      If sTxt.StartsWith("0") Then
        If sTxt Like "0 @*@ INDI*" Then
          GedVal.iAnzI += 1
        ElseIf sTxt Like "0 @*@ FAM*" Then
          GedVal.iAnzF += 1
        End If
      End If
      sTxt = GedVal.oFiR.ReadLine()
    Loop

    GedVal.oFiR.Close()
    GedVal.iCntGedMax = iCntGed   ' => iCntGedMax = iCntGed
  End Sub

  ''' <summary>
  ''' Logs a FILE value that contains a directory separator. The value comes from
  ''' GedVal.Base.GetMerkmal, backslashes become slashes, and values starting with "http" in any
  ''' case are accepted. "2 FILE C:\img\a.jpg" is logged because "C:/img/a.jpg" has a slash; "2 FILE
  ''' a.jpg" is not. The line number is iCntGed because the check runs on the line just read.
  ''' </summary>
  Private Sub CheckFilePath(ByVal sTxt As String)

    Dim iPos As Integer

    If sTxt.Length > 2 AndAlso sTxt.Substring(2).StartsWith("FILE") Then
      Dim sAtt As String = GedVal.Base.GetMerkmal(sTxt)
      Dim sTmp As String = sAtt.Replace("\", "/")
      If sTmp.ToLower.StartsWith("http") Then
        ' Weblinks are allowed
      Else
        iPos = sTmp.LastIndexOf("/")
        If iPos > -1 Then
          ' Dateipfad -> C:\Dir1\;  /Dir2/; \Dir3\; Dir4\; Dir5/
          AddLogR(iCntGed, 9, sTxt & GedVal.lMs(164))
          GedVal.kLogO(32) += 1
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Builds data row GedVal.iRecId for the INDI in sBuff. The optional checks run on the whole
  ''' buffer first; then each line fills name, sex, ids, event dates and places, links and
  ''' associations. Helpers take xLin ByRef and move it past the sub-lines they consume, so the For
  ''' loop resumes after them.
  ''' </summary>
  Private Sub PrepRecIndiData()
    Dim xLin As Integer
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim j, jFam As Integer
    Dim boFirstName, boChrOut As Boolean
    Dim sBirtDa As String

    Dim sFamC, sFamS As String

    boFirstName = True
    boChrOut = True

    sFamC = ""
    sFamS = ""

    ' Rows 0 to GedVal.iMaxId exist; when the new row would lie beyond them, all three arrays grow
    ' by iIncI rows.
    If GedVal.iRecId > GedVal.iMaxId Then
      GedVal.iMaxId = GedVal.iMaxId + iIncI
      ReDim Preserve GedVal.sDaI(GedVal.bsDaI, GedVal.iMaxId)
      ReDim Preserve GedVal.iDaI(GedVal.biDaI, GedVal.iMaxId)
      ReDim Preserve GedVal.boDaI(GedVal.bboDaI, GedVal.iMaxId)
    End If

    If GedVal.chkMissCS2HWC.Checked Then
      ' Keeps at least 30 free link rows; growth is one INDI count at a time.
      If GedVal.iIFamx + 30 > iMaxIFamX Then
        iMaxIFamX += GedVal.iAnzI
        ReDim Preserve GedVal.sIFamX(1, iMaxIFamX)   ' INDI: Linking Family: FAMC (0) u. FAMS (1)
      End If
    End If

    ' =======================
    ' Variables unused for Indis are primarily init to ""
    For j = 0 To GedVal.bsDaI
      GedVal.sDaI(j, GedVal.iRecId) = ""
    Next
    ' Initial content: dates of BIRT, CHR, DEAT, BURI
    For j = 2 To 8 Step 2
      ' Even columns 2, 4, 6 and 8 hold the BIRT, CHR, DEAT and BURI dates and start at
      ' "0000.00.00", and the odd column after each holds the place. GetSubLvlBCDB fills a date
      ' only while it still has this value, so the first date wins.
      GedVal.sDaI(j, GedVal.iRecId) = "0000.00.00"
    Next
    For j = 0 To 2
      GedVal.iDaI(j, GedVal.iRecId) = 0
    Next
    ' Only the flags from 6 up are reset; flags 8 to 11 mark BIRT, CHR/BAPM, DEAT and BURI found
    ' below.
    For j = 6 To GedVal.bboDaI
      GedVal.boDaI(j, GedVal.iRecId) = False
    Next
    ' =======================

    ' Tags in GEDCOM check 
    If GedVal.boMultTagI Then CheckMultiTagIndi()
    If GedVal.boMissTagI Then CheckMissTagIndi()
    If GedVal.boSpecTag Then CheckSpecTag()
    ' [No missing type in non-common record]
    If GedVal.boMissType Then CheckMissingType()

    ' Build:  INDI contents in Indi-Arrays
    For xLin = 0 To iBuff - 1
      If xLin = 0 Then
        ' Column 0 of iDaI holds the 1-based INDI number, and the id without @ goes to column 11.
        ' The reference with @ is added to GedVal.aInR and GedVal.aIndiId at the same time;
        ' AddName relies on an aIndiId index pointing to the matching data row.
        GedVal.iDaI(0, GedVal.iRecId) = GedVal.iRecId + 1                                  ' iNzI
        GedVal.sDaI(11, GedVal.iRecId) = xRef.Trim("@"c)
        GedVal.aInR.Add(xRef)
        GedVal.aIndiId.Add(xRef)
      Else
        SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(xLin), " "c)

        Select Case sAttExcl

          Case "1 NAME"
            ' Column 18 ends up with the last NAME value, while BuildName splits only the first
            ' NAME into given name and surname.
            GedVal.sDaI(18, GedVal.iRecId) = sAttTmp
            If boFirstName Then
              BuildName(sAttTmp)
              boFirstName = False
            End If

          Case "1 BIRT"
            GedVal.boDaI(8, GedVal.iRecId) = True
            GetSubLvlBCDB("2"c, sAttExcl, 0, "BIRT", xLin)
          ' CHR and BAPM share flag 9 and event slot 1; only the first of them is parsed.
          Case "1 CHR", "1 BAPM"
            GedVal.boDaI(9, GedVal.iRecId) = True
            If boChrOut Then
              GetSubLvlBCDB("2"c, sAttExcl, 1, "CHR", xLin)
              boChrOut = False
            End If
          Case "1 DEAT"
            GedVal.boDaI(10, GedVal.iRecId) = True
            GetSubLvlBCDB("2"c, sAttExcl, 2, "DEAT", xLin)
          Case "1 BURI"
            GedVal.boDaI(11, GedVal.iRecId) = True
            GetSubLvlBCDB("2"c, sAttExcl, 3, "BURI", xLin)

          Case "1 SEX"
            GedVal.sDaI(10, GedVal.iRecId) = sAttTmp.ToUpper()

          Case "1 _UID"  ' = User-identification-number
            GedVal.sDaI(16, GedVal.iRecId) = sAttTmp
            ' When GedVal.sIdOpt names this same tag, the value also goes to column 17. The
            ' separate Case below only catches other tags, because Select Case takes the first
            ' match.
            If sAttExcl = GedVal.sIdOpt Then GedVal.sDaI(17, GedVal.iRecId) = sAttTmp
          Case GedVal.sIdOpt
            GedVal.sDaI(17, GedVal.iRecId) = sAttTmp

          Case "1 CHAN", "1 _CREAT", "1 CREM"
            SkipSubLvl("2"c, iBuff - 1)

          Case "1 ASSO"
            If GedVal.chkAgeAsso.Checked AndAlso sAttTmp.StartsWith("@") Then
              ' The association age reference is the birth date, or the christening date when no
              ' birth date was found; without either, nothing is collected.
              sBirtDa = CStr(IIf(GedVal.sDaI(2, GedVal.iRecId) <> "0000.00.00", GedVal.sDaI(2, GedVal.iRecId), GedVal.sDaI(4, GedVal.iRecId)))
              If sBirtDa <> "0000.00.00" Then GetSubLvlAsso("2"c, sAttTmp, xLin, "BIRT", sBirtDa)        ' no Date or Text property -> only Level 1
            End If
          Case "1 FAMC"
            ' Links are collected with a leading "¤" each, which is cut off when the row is
            ' written.
            If GedVal.chkMissCS2HWC.Checked Then sFamC &= "¤" & sAttTmp

          Case "1 FAMS"
            If GedVal.chkMissCS2HWC.Checked Then sFamS &= "¤" & sAttTmp

          Case Else
            ' Any other level-1 tag is parsed for event dates unless it is listed in
            ' GedVal.aDateSkip1, which is searched with BinarySearch and so must be sorted.
            If sAttExcl.StartsWith("1 ") Then
              If GedVal.aDateSkip1.BinarySearch(sAttExcl) > -1 Then
                SkipSubLvl("2"c, iBuff - 1)
              Else
                GetSubLvlEvenDate("2"c, sAttExcl, xLin, "I"c)
              End If
            End If
        End Select
      End If
    Next

    If sFamC.Length > 0 OrElse sFamS.Length > 0 Then
      ' The link row index equals the current count of GedVal.aIFamX, which keeps the sIFamX rows
      ' and their keys parallel; GedVal.iIFamx counts the same rows.
      jFam = GedVal.aIFamX.Count
      GedVal.sIFamX(0, jFam) = ""
      GedVal.sIFamX(1, jFam) = ""
      If sFamC.Length > 0 Then GedVal.sIFamX(0, jFam) = sFamC.Substring(1)
      If sFamS.Length > 0 Then GedVal.sIFamX(1, jFam) = sFamS.Substring(1)
      GedVal.aIFamX.Add(xRef)
      GedVal.iIFamx += 1
    End If

    ' Only records with at least one collected association are stored, tagged "I;" and paired with
    ' the row in GedVal.aAssoId.
    If sAssoDat.Length > 0 Then
      GedVal.aAssoDat.Add("I;" & sAssoDat)
      GedVal.aAssoId.Add(GedVal.iRecId)
    End If

  End Sub

  ''' <summary>
  ''' Joins the record with "¤" so that a level-1 line is found as "¤1 TAG ", which requires a value
  ''' after the tag. A record with neither FAMS nor FAMC, or without SEX, is listed at its header
  ''' line iCntGed - iBuff.
  ''' </summary>
  Private Sub CheckMissTagIndi()

    ' [Missing tag in non-common record]
    ' CheckMissTagIndi():   1 FAMS + 1 FAMC; 1 SEX
    Dim sBuff2nd As String
    sBuff2nd = Join(sBuff, "¤")

    If GedVal.chkMissFamSC.Checked Then
      If sBuff2nd.IndexOf("¤1 FAMS ") < 0 AndAlso sBuff2nd.IndexOf("¤1 FAMC ") < 0 Then
        AddLogR(iCntGed - iBuff, 2, "FAMS + FAMC" & GedVal.lMs(118))
        GedVal.kLogO(12) += 1
      End If
    End If
    If GedVal.chkMissSex.Checked Then
      If sBuff2nd.IndexOf("¤1 SEX ") < 0 Then
        AddLogR(iCntGed - iBuff, 2, "SEX" & GedVal.lMs(118))
        GedVal.kLogO(23) += 1
      End If
    End If
  End Sub

  Private Sub CheckMultiTagIndi()

    Dim iCntBCDB(3) As Integer   ' Counter of Indi-Level-1-Tags: 0=BIRT; 1=CHR; 2=DEAT; 3=BURI
    Dim iCntName As Integer = 0
    Dim iCntFam As Integer = 0
    ' Entry 0 receives the message prefix built from the first FAMC line and entry 1 the ",
    ' "-separated family list; both are logged together after the loop.
    Dim boMultFamc() As String = {"", ""}
    Dim iBLin As Integer = 0
    Dim iIdx, xLin As Integer
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim iTyp As Byte
    ' Other sub-tags (CHAN, etc...)
    Dim aOthr As New ArrayList            ' e.g. "1 xxx"
    ' MultiEvenFact
    Dim aMultEF As New ArrayList             ' e.g. "1 EVEN.TYPE"  
    Dim aTag1 As New ArrayList            ' e.g. "1 xxx"
    Dim iCntOthr As New ArrayList
    Dim iCntEF As New ArrayList
    Dim iCnt1 As New ArrayList

    aOthr.Clear()
    iCntOthr.Clear()
    aMultEF.Clear()
    iCntEF.Clear()
    aTag1.Clear()
    iCnt1.Clear()

    For xLin = 0 To iBuff - 1
      If sBuff(xLin).StartsWith("1") Then

        SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(xLin), " "c)

        iTyp = 99
        Select Case sAttExcl
          Case "1 BIRT" : iTyp = 0
          Case "1 CHR", "1 BAPM" : iTyp = 1
          Case "1 DEAT" : iTyp = 2
          Case "1 BURI" : iTyp = 3

          Case "1 NAME"
            If GedVal.chkMultName.Checked Then
              iCntName += 1
              If iCntName > 1 Then
                AddLogR(iCntGed - (iBuff - xLin), 0, sBuff(xLin) & GedVal.lMs(117))
              End If
            End If

          Case "1 FAMC"
            ' Only FAMC lines without sub-lines are counted, because the next line must be level
            ' 1. Math.Min keeps the index in range, so a FAMC on the last line is compared with
            ' itself and counts.
            If GedVal.chkMultFamc.Checked AndAlso sBuff(Math.Min(xLin + 1, iBuff - 1)).StartsWith("1") Then
              iCntFam += 1
              boMultFamc(1) &= ", " & sAttTmp
              If iCntFam = 1 Then
                iBLin = iCntGed - (iBuff - xLin)
                ' Remove(7) keeps "1 FAMC " as the start of the message.
                boMultFamc(0) = sBuff(xLin).Remove(7) & GedVal.lMs(117) & ": "
              End If
            End If

          Case "1 EVEN", "1 FACT"
            If GedVal.chkMultEF.Checked Then
              ' GetTypeEF moves xLin to the TYPE line, and the key becomes e.g. "1 EVEN.TYPE
              ' Residence", so only events with equal tag and type are counted together. Events
              ' without a TYPE, and types in GedVal.aMultEfSkip (sorted for BinarySearch), are
              ' ignored.
              GetTypeEF(sAttTmp, xLin)
              If sAttTmp <> "" AndAlso GedVal.aMultEfSkip.BinarySearch(sAttTmp) < 0 Then
                sAttExcl &= ".TYPE " & sAttTmp    ' "1 EVEN.TYPE ..."  
                iIdx = aMultEF.IndexOf(sAttExcl)
                If iIdx > -1 Then
                  iCntEF(iIdx) += 1
                  If iCntEF(iIdx) > 1 Then
                    AddLogR(iCntGed - (iBuff - xLin), 0, aMultEF(iIdx) & GedVal.lMs(117))
                  End If
                Else
                  aMultEF.Add(sAttExcl)
                  iCntEF.Add(1)
                End If
              End If
            End If

          Case "1 CREA", "1 CHAN"
            ' multiple change data are allowed

          Case Else
            ' Tags in GedVal.aMultTag1 have their own counter. Other tags are counted only when
            ' the second option applies and the tag is not in GedVal.aMultOthSkip; both lists are
            ' searched with BinarySearch.
            If GedVal.chkMultTag1.Checked AndAlso GedVal.chkMultTag1.Enabled Then
              If GedVal.aMultTag1.BinarySearch(sAttExcl) > -1 Then
                iIdx = aTag1.IndexOf(sAttExcl)
                If iIdx > -1 Then
                  iCnt1(iIdx) += 1
                  If iCnt1(iIdx) > 1 Then
                    AddLogR(iCntGed - (iBuff - xLin), 0, aTag1(iIdx) & GedVal.lMs(117))
                  End If
                Else
                  aTag1.Add(sAttExcl)
                  iCnt1.Add(1)
                End If
              End If
            ElseIf GedVal.chkMultOth.Checked AndAlso GedVal.chkMultOth.Enabled AndAlso GedVal.aMultOthSkip.BinarySearch(sAttExcl) < 0 Then
              iIdx = aOthr.IndexOf(sAttExcl)
              If iIdx > -1 Then
                iCntOthr(iIdx) += 1
                If iCntOthr(iIdx) > 1 Then
                  AddLogR(iCntGed - (iBuff - xLin), 0, aOthr(iIdx) & GedVal.lMs(117))
                End If
              Else
                aOthr.Add(sAttExcl)
                iCntOthr.Add(1)
              End If
            End If
        End Select

        ' iTyp 0 to 3 was set above for the four vital events; 99 means none of them.
        If iTyp < 99 AndAlso GedVal.chkMultBCDB.Checked Then
          iCntBCDB(iTyp) += 1
          ' [Multiple tag in non-common record]
          If iCntBCDB(iTyp) > 1 Then AddLogR(iCntGed - (iBuff - xLin), 0, sBuff(xLin) & GedVal.lMs(117))
        End If
      End If
    Next

    ' ----------------------------------------------------------------------------------------------------
    If iCntFam > 1 Then
      ' Substring(2) drops the leading ", " of the family list.
      AddLogR(iBLin, 0, boMultFamc(0) & boMultFamc(1).Substring(2))
    End If
  End Sub

  ''' <summary>
  ''' Looks at the lines after index iB while their level character is "2" or higher and returns the
  ''' value of the first "2 TYPE" line, leaving iB on it. Without a TYPE, sTyp stays empty and iB
  ''' stops on the last sub-line. The level test compares characters, so any deeper level also
  ''' counts as a sub-line.
  ''' </summary>
  Private Sub GetTypeEF(ByRef sTyp As String, ByRef iB As Integer)
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""

    sTyp = ""
    Do While iB < iBuff - 1 AndAlso "2" <= CStr(sBuff(iB + 1)(0))         ' sub-level data
      iB += 1                                             ' main buffer data index
      If sBuff(iB).StartsWith("2 TYPE") Then
        SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(iB), " "c)
        sTyp = sAttTmp
        Return
      End If
    Loop

  End Sub

  ''' <summary>
  ''' Parses the sub-lines of BIRT (typ 0), CHR/BAPM (1), DEAT (2) or BURI (3). The date goes to
  ''' column 2 + 2 * typ and the place to the next column, each only once, and iB ends on the last
  ''' sub-line.
  ''' </summary>
  Private Sub GetSubLvlBCDB(ByVal cLvl As Char, ByVal sLvl As String, ByVal typ As Integer, ByVal sEven As String, ByRef iB As Integer)

    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim iBirtDa As Integer
    Dim sBirtDa As String

    Do While iB < iBuff - 1 AndAlso cLvl <= CChar(sBuff(iB + 1)(0))                          ' cLvl = '2' sub-level data
      iB += 1                                                                 ' main buffer data index
      SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(iB), " "c)
      ' For example, typ 2 gives date column 6 and place column 7.
      iBirtDa = 2 + typ * 2
      Select Case sAttExcl
        Case "2 DATE"
          If GedVal.sDaI(iBirtDa, GedVal.iRecId) = "0000.00.00" Then
            Get1DateEP(sAttTmp, iBirtDa, typ, sLvl, iB)
          End If
          Select Case typ
            Case 0            ' BIRT
              ' Column 20 holds the short birth text for logs: "*" plus the BIRT date, or "~" plus
              ' the CHR date when the column is empty. A BIRT date replaces a CHR entry; a CHR
              ' date never replaces a BIRT entry.
              If GedVal.sDaI(20, GedVal.iRecId) = "" OrElse GedVal.sDaI(20, GedVal.iRecId).StartsWith("~") Then
                GedVal.sDaI(20, GedVal.iRecId) = "*" & sAttTmp
              End If
            Case 1            ' CHR
              If GedVal.sDaI(20, GedVal.iRecId) = "" Then GedVal.sDaI(20, GedVal.iRecId) = "~" & sAttTmp
          End Select
        Case "2 PLAC"
          ' Only the first PLAC is stored, cleaned by BuildPlac and capitalised by Text1Ucase.
          If GedVal.sDaI(1 + iBirtDa, GedVal.iRecId) = "" Then GedVal.sDaI(1 + iBirtDa, GedVal.iRecId) = GedVal.Base.Text1Ucase(BuildPlac(sAttTmp), False)
        Case "2 ASSO"
          If GedVal.chkAgeAsso.Checked AndAlso sAttTmp.StartsWith("@") Then
            ' A level-2 ASSO reads its role at level 3 and uses this event's stored date.
            sBirtDa = GedVal.sDaI(2 + typ * 2, GedVal.iRecId)
            If sBirtDa <> "0000.00.00" Then GetSubLvlAsso("3"c, sAttTmp, iB, sEven, sBirtDa)   ' no Date or Text property -> only Level 1
          End If
      End Select
    Loop
  End Sub

  ''' <summary>
  ''' Builds FAM data row GedVal.iRecFd in the second pass. With GedVal.boReadFam set it links
  ''' partners and children to INDI rows and parses MARR, DIV, other event dates and associations;
  ''' otherwise it only checks the dates of the record.
  ''' </summary>
  Private Sub PrepRecFamData()

    ' Familie: FAM oder MFAM
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""

    Dim j As Integer
    Dim jFd As Integer
    Dim jFam As Integer
    ' ---------------
    Dim xLin As Integer
    Dim jDaten As Integer

    Dim boFirstMarr As Boolean = True
    Dim boFirstDiv As Boolean = True

    Dim sFamX As String = ""   ' HUSB + WIFE
    Dim sFamC As String = ""   ' CHIL

    If GedVal.boInitFam Then
      ' Done once, before the first family, when all INDI references are in GedVal.aInR;
      ' GetSubLvlHWC searches that list and reads GedVal.iIndi.
      GedVal.Base.PrepRecIdData(GedVal.aInR, GedVal.iIndi)
      GedVal.boInitFam = False
    End If

    If GedVal.boReadFam Then        ' GEDCOM: Read Fam => Indi-data are fully read
      ' ===========================
      If GedVal.iRecFd > GedVal.iMaxFd Then
        GedVal.iMaxFd += iIncF
        ReDim Preserve GedVal.sDaF(GedVal.bsDaF, GedVal.iMaxFd)
        ReDim Preserve GedVal.iDaF(GedVal.biDaF, GedVal.iMaxFd)
        ReDim Preserve GedVal.boDaF(GedVal.bboDaF, GedVal.iMaxFd)
      End If

      If GedVal.chkMissCS2HWC.Checked AndAlso GedVal.iFhwc + 30 > iMaxFhwc Then
        iMaxFhwc += GedVal.iAnzF
        ReDim Preserve GedVal.sFhwc(1, iMaxFhwc)
      End If

      ' Variables unused for Fams are primarily init to ''
      For j = 0 To GedVal.bsDaF
        GedVal.sDaF(j, GedVal.iRecFd) = ""
      Next

      ' Columns 0 and 3 hold the marriage and divorce dates, columns 1 and 4 their places, and
      ' column 2 the family id.
      GedVal.sDaF(0, GedVal.iRecFd) = "0000.00.00"                             ' marriage and divorce date
      GedVal.sDaF(3, GedVal.iRecFd) = "0000.00.00"

      For i As Integer = 0 To GedVal.biDaF
        GedVal.iDaF(i, GedVal.iRecFd) = 0
      Next

      For i As Integer = 0 To GedVal.bboDaF
        GedVal.boDaF(i, GedVal.iRecFd) = False
      Next

      If GedVal.boMultTagF Then CheckMultiTagFam()
      If GedVal.boMissTagF Then CheckMissTagFam()
      If GedVal.boSpecTag Then CheckSpecTag()
      ' [No missing type in non-common record]
      If GedVal.boMissType Then CheckMissingType()

      ' HUSB and WIFE are resolved in a first scan that stops after two hits, so their INDI
      ' numbers are in iDaF columns 1 and 2 before the CHIL lines below copy them into the
      ' children.
      xLin = 1
      jDaten = 0
      Do While xLin < iBuff                                                             ' all buffer lines
        SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(xLin), " "c)

        Select Case sAttExcl                                                            ' Indi2Fam: HUSB WIFE
          Case "1 HUSB"
            GetSubLvlHWC(sAttTmp, 1, xLin)
            jDaten += 1
          Case "1 WIFE"
            GetSubLvlHWC(sAttTmp, 2, xLin)
            jDaten += 1
        End Select

        If jDaten = 2 Then Exit Do
        xLin += 1
      Loop

      ' GEDCOM: the data start with the "0 @F1@ FAM" line.
      xLin = 0
      Do While xLin < iBuff                                ' all lines of sBuff
        If xLin = 0 Then                                                                 ' Line 0 (first line of record)
          ' 1-based family number; the id without @ goes to column 2, so "@F1@" gives "F1".
          GedVal.iDaF(0, GedVal.iRecFd) = GedVal.iRecFd + 1
          GedVal.sDaF(2, GedVal.iRecFd) = xRef.Trim("@"c)
          ' replace "@F1@" by "F1" -> family id
        Else                                                                             ' Line 1 - iBuff  (all lines)
          SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(xLin), " "c)

          ' Partners and children are collected for the link table, each prefixed with "¤".
          If GedVal.chkMissCS2HWC.Checked Then
            Select Case sAttExcl
              Case "1 HUSB", "1 WIFE"
                sFamX &= "¤" & sAttTmp                ' 1. & 2. parent -> husb, wife
              Case "1 CHIL"
                sFamC &= "¤" & sAttTmp                ' 3. child or more children
            End Select
          End If

          Select Case sAttExcl                                                        ' All Marriage data
            Case "1 CHIL"
              GetSubLvlHWC(sAttTmp, 0, xLin)
            Case "1 MARR"
              GedVal.boDaF(0, GedVal.iRecFd) = True
              ' Only the first MARR whose value is empty or "Y" is parsed, but any MARR sets flag
              ' 0.
              If boFirstMarr AndAlso (sAttTmp.Length = 0 OrElse sAttTmp = "Y") Then
                GetSubLvlMD("2"c, sAttExcl, 4, "MARR", xLin)
                boFirstMarr = False
              End If
            Case "1 DIV"
              GedVal.boDaF(1, GedVal.iRecFd) = True
              If boFirstDiv AndAlso (sAttTmp.Length = 0 OrElse sAttTmp = "Y") Then
                GetSubLvlMD("2"c, sAttExcl, 5, "DIV", xLin)
                ' iDaF holds 1-based INDI numbers, so subtracting 1 gives the partner's INDI row,
                ' whose flag 7 is set; the value 0 means no partner and is skipped.
                jFd = GedVal.iDaF(1, GedVal.iRecFd) - 1
                If jFd >= 0 Then GedVal.boDaI(7, jFd) = True
                jFd = GedVal.iDaF(2, GedVal.iRecFd) - 1
                If jFd >= 0 Then GedVal.boDaI(7, jFd) = True
                boFirstDiv = False
              End If

            Case "1 CHAN", "1 _CREAT"
              SkipSubLvl("2"c, iBuff - 1)
            Case "1 ASSO"
              ' Associations use the marriage date, which is known only if MARR came earlier in
              ' the record.
              If GedVal.chkAgeAsso.Checked AndAlso sAttTmp.StartsWith("@") AndAlso GedVal.sDaF(0, GedVal.iRecFd) <> "0000.00.00" Then
                GetSubLvlAsso("2"c, sAttTmp, xLin, "MARR", GedVal.sDaF(0, GedVal.iRecFd))
              End If

            Case Else
              If sAttExcl.StartsWith("1 ") Then
                If GedVal.aDateSkip1.BinarySearch(sAttExcl) > -1 Then
                  SkipSubLvl("2"c, iBuff - 1)
                Else
                  ' Other level-1 tags not in the sorted GedVal.aDateSkip1 have their dates stored
                  ' through GetSubLvlEvenDate for both partners.
                  GetSubLvlEvenDate("2"c, sAttExcl, xLin, "F"c)
                End If
              End If
          End Select
        End If

        xLin += 1
      Loop

      ' The row index equals the count of GedVal.aFhwc, which keeps the rows parallel to their
      ' keys.
      If sFamC.Length > 0 OrElse sFamX.Length > 0 Then
        jFam = GedVal.aFhwc.Count
        GedVal.sFhwc(0, jFam) = ""
        GedVal.sFhwc(1, jFam) = ""
        If sFamC.Length > 0 Then GedVal.sFhwc(0, jFam) = sFamC.Substring(1)
        If sFamX.Length > 0 Then GedVal.sFhwc(1, jFam) = sFamX.Substring(1)
        GedVal.aFhwc.Add(xRef)
        GedVal.iFhwc += 1
      End If

      If sAssoDat.Length > 0 Then
        GedVal.aAssoDat.Add("F;" & sAssoDat)
        GedVal.aAssoId.Add(GedVal.iRecFd)
      End If

    Else                                    ' GEDCOM: Read Fam => Indi-data are not fully read
      ' Without full INDI data, each DATE is only checked and logged: a level-2 date is labelled
      ' with the last level-1 tag, and a level-3 date with the last level-2 tag.
      Dim att4DaG As String = ""   ' 1. Level = 1 Date or Event
      Dim att4DaL As String = ""   ' 2. Level of 1. sub-lvl = Date or Role or Place
      For xLin = 0 To iBuff - 1
        SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(xLin), " "c)

        If sAttExcl.StartsWith("1") Then
          att4DaG = sAttExcl
        ElseIf sAttExcl.StartsWith("2") Then
          att4DaL = sAttExcl
        End If

        Select Case sAttExcl

          Case "1 CHAN", "1 _CREAT"
            ' xLin is the loop variable here, so the change sub-lines are skipped.
            SkipSubLvl("2"c, xLin)
            ' -----------------
          Case "2 DATE"
            CheckDateGP(sAttTmp, att4DaG, xLin)
          Case "3 DATE"
            CheckDateGP(sAttTmp, att4DaL, xLin)
        End Select
      Next
    End If

  End Sub

  ''' <summary>
  ''' Counts HUSB/WIFE and CHIL lines and lists four cases at the header line: no member at all,
  ''' exactly one member, children without any partner, and exactly one partner with children.
  ''' jSouChil keeps the last member line and jSouHuWi the last partner line for the messages.
  ''' </summary>
  Private Sub CheckMissTagFam()

    ' [Missing tag in non-common record]
    ' Fehlendes Tag in der Familie?
    ' jCnt(0) ... Parents (HUSB + WIFE)
    ' jCnt(1) ... Children (CHIL)
    Dim xLin As Integer
    Dim jCnt(1) As Integer           ' Zaehler: jCnt(0): HusbWife  jCnt(1): Child

    Dim jSouChil As String = ""                   ' last HUSB, WIFE or CHIL line
    Dim jSouHuWi As String = ""                   ' last HUSB or WIFE line

    xLin = 0
    Do While xLin < iBuff                                     ' all lines (xLin = buffer-Index)
      If sBuff(xLin).StartsWith("1 HUSB") OrElse sBuff(xLin).StartsWith("1 WIFE") Then
        jCnt(0) += 1
        jSouChil = sBuff(xLin)
        jSouHuWi = sBuff(xLin)   ' -> identify line of error

      ElseIf sBuff(xLin).StartsWith("1 CHIL") Then
        jCnt(1) += 1
        jSouChil = sBuff(xLin)                                      ' Child = 1 CHIL
      End If

      xLin += 1
    Loop
    ' ===================================================================================================================
    If GedVal.chkMissHWC.Checked AndAlso jCnt(0) + jCnt(1) = 0 Then          ' missing: HUSB +  WIFE + ALL childs
      AddLogR(iCntGed - iBuff, 3, "HUSB + WIFE + CHIL" & GedVal.lMs(118))
      GedVal.kLogO(10) += 1
    End If
    ' ===================================================================================================================
    If GedVal.chkHWC1.Checked AndAlso jCnt(0) + jCnt(1) = 1 Then      ' only 1 person in the family
      ' Substring(2) turns "1 CHIL @I7@" into "CHIL @I7@", from which AddName looks up the
      ' person's name.
      AddLogR(iCntGed - iBuff, 3, "HUSB/WIFE/CHIL" & GedVal.lMs(115) & " -> " & jSouChil.Substring(2) & AddName(jSouChil.Substring(2)))
      GedVal.kLogO(13) += 1
    End If
    ' ===================================================================================================================    
    If GedVal.chkMissHW.Checked AndAlso jCnt(0) = 0 AndAlso jCnt(1) > 0 Then ' 0 Elter, nur Kind(er) sind vorhanden
      AddLogR(iCntGed - iBuff, 3, "HUSB + WIFE" & GedVal.Base.InsDat(GedVal.lMs(116), CStr(jCnt(1)), "", "", ""))
      GedVal.kLogO(11) += 1
    End If
    ' ===================================================================================================================      
    If GedVal.chkHW1C.Checked AndAlso jCnt(0) = 1 AndAlso jCnt(1) >= 1 Then ' 1 parent + children
      AddLogR(iCntGed - iBuff, 3, "HUSB|WIFE + CHIL" & GedVal.lMs(112) & " -> " & jSouHuWi.Substring(2) & AddName(jSouHuWi.Substring(2)))
      GedVal.kLogO(14) += 1
    End If
  End Sub

  ''' <summary>
  ''' Family counterpart of CheckMultiTagIndi. MARR and DIV have their own counters, EVEN/FACT are
  ''' keyed by TYPE, and other tags go through GedVal.aMultTag1 or GedVal.aMultOthSkip; entries go
  ''' to list 1.
  ''' </summary>
  Private Sub CheckMultiTagFam()

    Dim iCntMardiv(1) As Integer   ' Counter of FAM-Level-1-Tags
    Dim xLin As Integer
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim iTyp As Byte
    Dim iIdx As Integer
    ' Other sub-tags (CHAN, etc...)
    Dim aOthr As New ArrayList            ' e.g. "1 xxx"
    ' MultiEvenFact
    Dim aMultEF As New ArrayList             ' e.g. "1 EVEN.TYPE"  
    Dim aTag1 As New ArrayList            ' e.g. "1 xxx"
    Dim iCntOthr As New ArrayList
    Dim iCntEF As New ArrayList
    Dim iCnt1 As New ArrayList

    aOthr.Clear()
    iCntOthr.Clear()
    aMultEF.Clear()
    iCntEF.Clear()
    aTag1.Clear()
    iCnt1.Clear()

    For xLin = 0 To iBuff - 1
      If sBuff(xLin).StartsWith("1") Then

        SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(xLin), " "c)

        iTyp = 99
        Select Case sAttExcl
          Case "1 MARR" : iTyp = 0
          Case "1 DIV" : iTyp = 1

          Case "1 EVEN", "1 FACT"   ' with EVEN or FACT are often Residence, Occupation, Religion, etc.
            If GedVal.chkMultEF.Checked Then
              GetTypeEF(sAttTmp, xLin)
              If sAttTmp <> "" AndAlso GedVal.aMultEfSkip.BinarySearch(sAttTmp) < 0 Then
                sAttExcl &= ".TYPE " & sAttTmp    ' "1 EVEN.TYPE ..."  
                iIdx = aMultEF.IndexOf(sAttExcl)
                If iIdx > -1 Then
                  iCntEF(iIdx) += 1
                  If iCntEF(iIdx) > 1 Then
                    AddLogR(iCntGed - (iBuff - xLin), 1, aMultEF(iIdx) & GedVal.lMs(117))
                  End If
                Else
                  aMultEF.Add(sAttExcl)
                  iCntEF.Add(1)
                End If
              End If
            End If

          Case "1 CREA", "1 CHAN"
            ' multiple change data are allowed

          Case Else
            If GedVal.chkMultTag1.Checked AndAlso GedVal.chkMultTag1.Enabled Then
              If GedVal.aMultTag1.BinarySearch(sAttExcl) > -1 Then
                iIdx = aTag1.IndexOf(sAttExcl)
                If iIdx > -1 Then
                  iCnt1(iIdx) += 1
                  If iCnt1(iIdx) > 1 Then
                    AddLogR(iCntGed - (iBuff - xLin), 1, aTag1(iIdx) & GedVal.lMs(117))
                  End If
                Else
                  aTag1.Add(sAttExcl)
                  iCnt1.Add(1)
                End If
              End If
            ElseIf GedVal.chkMultOth.Checked AndAlso GedVal.aMultOthSkip.BinarySearch(sAttExcl) < 0 Then
              iIdx = aOthr.IndexOf(sAttExcl)
              If iIdx > -1 Then
                iCntOthr(iIdx) += 1
                If iCntOthr(iIdx) > 1 Then
                  AddLogR(iCntGed - (iBuff - xLin), 1, aOthr(iIdx) & GedVal.lMs(117))
                End If
              Else
                aOthr.Add(sAttExcl)
                iCntOthr.Add(1)
              End If
            End If
        End Select

        ' [Multiple tag in non-common record]
        If iTyp < 99 AndAlso GedVal.chkMultMD.Checked Then
          iCntMardiv(iTyp) += 1
          If iCntMardiv(iTyp) > 1 Then
            AddLogR(iCntGed - (iBuff - xLin), 1, sBuff(xLin) & GedVal.lMs(117))  ' >Tag<, Zeile: ...
          End If
        End If
      End If
    Next
  End Sub

  Private Sub GetSubLvlHWC(ByVal s2 As String, ByVal idx As Integer, ByRef iB As Integer)

    Dim jIdx As Integer
    Dim jIdNo As Integer

    ' search the linked person only once
    jIdx = GedVal.aInR.BinarySearch(s2)
    ' BinarySearch returns a negative value when the pointer is not found, and it needs the list
    ' in sorted order to find present entries.
    If jIdx > -1 Then
      jIdNo = GedVal.iIndi(0, jIdx)
    Else
      jIdNo = -1
    End If

    If jIdNo > -1 Then
      If idx > 0 Then                                        ' 1 = HUSB or 2 = WIFE  
        GedVal.iDaF(idx, GedVal.iRecFd) = jIdNo + 1         ' Basic zero index of arrays / Basic one index system Indi
      Else
        GedVal.iDaI(1, jIdNo) = GedVal.iDaF(2, GedVal.iRecFd)
        GedVal.iDaI(2, jIdNo) = GedVal.iDaF(1, GedVal.iRecFd)
      End If
    Else
      If sBuff(iB).IndexOf("@VOID@") < 0 Then
        WriteLogR(iCntGed - (iBuff - iB), xRef, GedVal.lMs(19), sBuff(iB))
      End If
    End If
  End Sub

  ''' <summary>
  ''' typ 4 (MARR) gives date column 0 and typ 5 (DIV) column 3, with the place in the next column.
  ''' Only the first DATE and the first PLAC are kept, and ASSO lines use the stored date.
  ''' </summary>
  Private Sub GetSubLvlMD(ByVal cLvl As Char, ByVal sLvl As String, ByVal typ As Integer, ByVal sEven As String, ByRef iB As Integer)

    Dim iDaVer As Integer = 3 * (typ - 4)
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Do While iB < iBuff - 1 AndAlso cLvl <= CChar(sBuff(iB + 1)(0))                         ' cLvl = '2' sub-level data
      iB += 1                                                                ' main buffer data index
      SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(iB), " "c)
      Select Case sAttExcl
        Case "2 DATE"
          If GedVal.sDaF(iDaVer, GedVal.iRecFd) = "0000.00.00" Then Get1DateEP(sAttTmp, iDaVer, typ, sEven, iB)
        Case "2 PLAC"
          If GedVal.sDaF(iDaVer + 1, GedVal.iRecFd) = "" Then GedVal.sDaF(iDaVer + 1, GedVal.iRecFd) = GedVal.Base.Text1Ucase(BuildPlac(sAttTmp), False)
        Case "2 ASSO"
          If GedVal.chkAgeAsso.Checked AndAlso sAttTmp.StartsWith("@") Then
            Dim sMD_Da = GedVal.sDaF(iDaVer, GedVal.iRecFd)
            If sMD_Da <> "0000.00.00" Then
              GetSubLvlAsso("3"c, sAttTmp, iB, sEven, sMD_Da)   ' no Date or Text property -> only Level 1
            End If
          End If
      End Select
    Loop
  End Sub

  ''' <summary>
  ''' Checks a line just read, before it is buffered: a level-1 event tag from a1TagIy (INDI) or
  ''' a1TagFy (FAM) may only have no value or "Y". "1 BIRT Y" passes, "1 BIRT yes" is listed.
  ''' Level-0 lines never arrive here.
  ''' </summary>
  Private Sub CheckInvalidText(ByVal sTxt As String)
    ' [Forbidden text in non-common record]
    ' Event tags of level 1 may only contain "Y" or nothing
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim boInvalText As Boolean = False

    ' A character compare, true for level "0" or "1"; only level-1 lines pass here.
    If CStr(sTxt(0)) < "2" Then                                     ' '1 ' lines only
      GedVal.Base.SplitTagMerkmal(sAttExcl, sAttTmp, sTxt, True)
      If sAttTmp <> "" AndAlso sAttTmp <> "Y" Then
        If bRtyp = 0 Then        ' bRtyp = 0 Then INDI
          If a1TagIy.BinarySearch(sAttExcl) > -1 Then
            boInvalText = True
          End If
        Else                      ' bRtyp = 1 Then FAM
          If a1TagFy.BinarySearch(sAttExcl) > -1 Then
            boInvalText = True
          End If
        End If
      End If
    End If

    If boInvalText Then
      AddLogR(iCntGed, 8, GedVal.Base.InsDat(GedVal.lMs(162), iCntGed.ToString().PadLeft(7, " "c), GedVal.Base.GetIdNo0(sBuff(0)), "", "") & sTxt & GedVal.lMs(170))
      GedVal.kLogO(31) += 1
    End If
  End Sub

  ''' <summary>
  ''' For level-1 and level-2 lines with an empty value, looks the tag up in the INDI or FAM level-1
  ''' list or in the shared level-2 list; for example, "1 OCCU" without text is listed for an INDI.
  ''' </summary>
  Private Sub CheckMissingText(ByVal sTxt As String)
    '-------------------
    ' [Missing text in non-common record]
    ' Check if a tag of level 1 or 2, which needs a value, has no text/value
    '-------------------
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim boMissText As Boolean = False

    If CStr(sTxt(0)) < "3" Then                                     ' '1 ' and '2 ' lines only
      GedVal.Base.SplitTagMerkmal(sAttExcl, sAttTmp, sTxt, True)
      If sAttTmp = "" Then                                  ' then we have a missing value

        If sAttExcl.StartsWith("1") Then
          If bRtyp = 0 Then   ' bRtyp = 0 Then INDI
            If a1TagIatt.BinarySearch(sAttExcl) > -1 Then
              boMissText = True
            End If
          Else                  ' bRtyp = 1 Then FAM
            If a1TagFatt.BinarySearch(sAttExcl) > -1 Then
              boMissText = True
            End If
          End If
        ElseIf sAttExcl.StartsWith("2") Then
          If a2TagIFatt.BinarySearch(sAttExcl) > -1 Then
            boMissText = True
          End If
        End If

      End If
    End If

    If boMissText Then
      AddLogR(iCntGed, 7, GedVal.Base.InsDat(GedVal.lMs(162), iCntGed.ToString().PadLeft(7, " "c), GedVal.Base.GetIdNo0(sBuff(0)), "", "") & sTxt & GedVal.lMs(23))
      GedVal.kLogO(27) += 1
    End If
  End Sub

  ''' <summary>
  ''' Checks required sub-tags. For INDI ("I") and FAM ("F") it scans the buffer when a quick search
  ''' finds a relevant tag, and "H" checks the HEAD record. Any other value checks the stored OBJE,
  ''' REPO, SUBM and _LOC records and the OBJE links in all stored records after reading. Findings
  ''' go to list 6 and counter 25.
  ''' </summary>
  Private Sub CheckMissingSubTag(ByVal grp As Char)
    Dim sAlle As String = ""

    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim jLvlStrt As Char

    Dim iPos, iStrt, jCntDa As Integer
    Dim boFound As Boolean
    Dim i As Integer = 1
    Dim lstrt As Integer

    Select Case grp
      Case "I"c, "F"c
        ' Trimming lets Join cover only this record.
        ReDim Preserve sBuff(iBuff - 1)
        sAlle = Join(sBuff, "¤")
        ' A text search on the joined record spares the line scan for most records.
        If sAlle.IndexOf(" ASSO ") > -1 OrElse sAlle.IndexOf(" _ASSO ") > -1 OrElse sAlle.IndexOf(" OBJE¤") > -1 OrElse
           sAlle.IndexOf(" MAP") > -1 OrElse sAlle.IndexOf("2 HUSB") > -1 OrElse sAlle.IndexOf("2 WIFE") > -1 OrElse
           sAlle.IndexOf("1 BAPL") > -1 OrElse sAlle.IndexOf("1 CONL") > -1 OrElse sAlle.IndexOf("1 ENDL") > -1 OrElse
           sAlle.IndexOf("1 SLGC") > -1 OrElse sAlle.IndexOf("1 SLGS") > -1 Then

          Do While i < iBuff
            SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(i), " "c)

            Select Case sAttExcl

              Case "1 ASSO", "1 _ASSO", "2 ASSO", "2 _ASSO"
                ' The role lines of a level-1 ASSO are at level 2, those of a level-2 ASSO at
                ' level 3. The scan stops at the first role, so jCntDa is 0 or 1, and the ASSO is
                ' listed when no role line follows.
                jLvlStrt = CChar(IIf(sAttExcl.StartsWith("1"), "2", "3"))
                lstrt = i                                                     ' lstrt = index of the tag line
                iStrt = iCntGed - (iBuff - i)                                 ' iStrt ... aktuelle Zeile mit (1 .ASSO)
                jCntDa = 0
                Do While i < iBuff - 1 AndAlso jLvlStrt <= CChar(sBuff(i + 1)(0))       ' sub-level data
                  i += 1
                  If sBuff(i).IndexOf(GedVal.sRelaRole & " ") > -1 Then jCntDa += 1         ' INDI = Role; FAM = Role
                  If jCntDa = 1 Then Exit Do
                Loop
                If jCntDa <> 1 Then
                  ' [Missing type/subtag in non-common record]
                  AddLogR(iStrt, 6, sBuff(lstrt) & GedVal.Base.InsDat(GedVal.lMs(158), GedVal.sRelaRole, "", "", ""))
                  GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
                End If

              Case "1 OBJE", "2 OBJE"
                ' Only OBJE lines without a value, i.e. embedded objects, need a FILE below them.
                If sAttTmp = "" Then
                  jLvlStrt = CChar(IIf(sAttExcl.StartsWith("1"), "2", "3"))
                  lstrt = i
                  iStrt = iCntGed - (iBuff - i)                                 ' iStrt ... aktuelle Zeile mit (1 .OBJE)
                  jCntDa = 0
                  Do While i < iBuff - 1 AndAlso jLvlStrt <= CChar(sBuff(i + 1)(0))       ' sub-level data
                    i += 1
                    If sBuff(i).IndexOf(" FILE ") > -1 Then jCntDa += 1
                    If jCntDa = 1 Then Exit Do
                  Loop
                  If jCntDa <> 1 Then
                    ' [Missing type/subtag in non-common record]
                    AddLogR(iStrt, 6, sBuff(lstrt) & GedVal.Base.InsDat(GedVal.lMs(158), " FILE", "", "", ""))
                    GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
                  End If
                End If

              Case "2 MAP", "3 MAP"
                jLvlStrt = CChar(IIf(sAttExcl = "2 MAP", "3", "4"))
                iStrt = iCntGed - (iBuff - i)                                 ' iStrt ... aktuelle Zeile mit (2 .MAP)
                jCntDa = 0
                Do While i < iBuff - 1 AndAlso jLvlStrt <= CChar(sBuff(i + 1)(0))       ' sub-level data
                  i += 1
                  ' LATI adds 1 and LONG adds 2, so 3 means both are present. Otherwise the array
                  ' picks the missing part: 0 gives " LATI+LONG", 1 gives " LONG", 2 gives "
                  ' LATI".
                  If sBuff(i).IndexOf(" LATI") > -1 Then jCntDa += 1
                  If sBuff(i).IndexOf(" LONG") > -1 Then jCntDa += 2
                Loop
                If jCntDa <> 3 Then
                  ' [Missing type/subtag in non-common record]
                  AddLogR(iStrt, 6, sAttExcl & GedVal.Base.InsDat(GedVal.lMs(158), {" LATI+LONG", " LONG", " LATI"}(jCntDa), "", "", ""))
                  GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
                End If

              Case "2 HUSB", "2 WIFE"
                lstrt = i
                iStrt = iCntGed - (iBuff - i)
                boFound = False
                ' A level-2 HUSB or WIFE needs a level-3 AGE below it.
                Do While i < iBuff - 1 AndAlso CStr(sBuff(i + 1)(0)) >= "3"              ' sub-level data
                  i += 1
                  boFound = sBuff(i).StartsWith("3 AGE")
                  If boFound Then Exit Do
                Loop
                If Not boFound Then
                  ' [Missing type/subtag in non-common record]
                  AddLogR(iStrt, 6, sBuff(lstrt) & GedVal.Base.InsDat(GedVal.lMs(158), " AGE", "", "", ""))
                  GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
                End If

              Case "1 BAPL", "1 CONL", "1 ENDL", "1 INIL", "1 SLGC", "1 SLGS"
                lstrt = i
                iStrt = iCntGed - (iBuff - i)
                ' boFound starts True, so an ordinance without STAT passes, while a STAT needs a
                ' level-3 DATE. For SLGC a level-2 FAMC is also required.
                Dim bFAMC As Boolean = (sAttExcl <> "1 SLGC")
                boFound = True
                Do While i < iBuff - 1 AndAlso CStr(sBuff(i + 1)(0)) >= "2"              ' sub-level data
                  i += 1
                  If sBuff(i).StartsWith("2 STAT") Then
                    iStrt = iCntGed - (iBuff - i)
                    boFound = False
                    Do While i < iBuff - 1 AndAlso CStr(sBuff(i + 1)(0)) >= "3"
                      i += 1
                      boFound = sBuff(i).StartsWith("3 DATE")
                      If boFound Then Exit Do
                    Loop
                  ElseIf sAttExcl = "1 SLGC" AndAlso sBuff(i).StartsWith("2 FAMC") Then
                    bFAMC = True
                  End If
                Loop
                If Not boFound Then
                  ' [Missing type/subtag in non-common record]
                  AddLogR(iStrt, 6, sAttExcl & " -> " & "2 STAT" & GedVal.Base.InsDat(GedVal.lMs(158), " DATE", "", "", ""))
                  GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
                End If
                If Not bFAMC Then
                  ' [Missing type/subtag in non-common record]
                  AddLogR(iStrt, 6, "1 SLGC" & GedVal.Base.InsDat(GedVal.lMs(158), " FAMC", "", "", ""))
                  GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
                End If
            End Select
            i += 1
          Loop
        End If
      Case "H"c   ' HEAD
        ReDim Preserve sBuff(iBuff - 1)
        Dim jtxt1 As Integer
        ' The log entries of this check show "0 HEAD" as the reference.
        xRef = "0 HEAD"
        sAlle = Join(sBuff, "¤")
        Dim sSubHead() As String = {"1 GEDC", "1 SOUR", "1 CHAR", "1 SUBM"}

        ' Version 7 requires the first two sub-tags, GEDC and SOUR; older versions require all
        ' four.
        jtxt1 = CInt(IIf(GedVal.sGedVers >= "7", 1, 3))
        For iPos = 0 To jtxt1
          If sAlle.IndexOf(sSubHead(iPos)) < 0 Then
            ' [Missing type/subtag in non-common record]
            AddLogR(0, 6, "0 HEAD" & GedVal.Base.InsDat(GedVal.lMs(158), sSubHead(iPos).Substring(1), "", "", ""))
            GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
          End If
        Next

        Do While i < iBuff
          SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(i), " "c)
          Select Case sAttExcl
            Case "1 GEDC"
              iStrt = iCntGed - (iBuff - i)
              jCntDa = 0
              Do While i < iBuff - 1 AndAlso "2" <= CStr(sBuff(i + 1)(0))          ' sub-level data
                i += 1
                If sBuff(i).IndexOf("2 VERS") > -1 Then jCntDa += 1
                ' VERS counts 1 and, before version 7, FORM counts 2, so the expected total is 3
                ' or 1; the array names what is missing.
                If GedVal.sGedVers < "7" AndAlso sBuff(i).IndexOf("2 FORM") > -1 Then jCntDa += 2
              Loop
              If jCntDa <> IIf(GedVal.sGedVers < "7", 3, 1) Then
                ' [Missing type/subtag in non-common record]
                AddLogR(iStrt, 6, sAttExcl & GedVal.Base.InsDat(GedVal.lMs(158), {" VERS+FORM", " FORM", " VERS"}(jCntDa), "", "", ""))
                GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
              End If
            Case "1 PLAC"
              iStrt = iCntGed - (iBuff - i)
              boFound = False
              Do While i < iBuff - 1 AndAlso "2" <= CStr(sBuff(i + 1)(0))          ' sub-level data
                i += 1
                ' A level-1 PLAC in the header needs a level-2 FORM.
                boFound = sBuff(i).StartsWith("2 FORM")
                If boFound Then Exit Do
              Loop
              If Not boFound Then
                ' [Missing type/subtag in non-common record]
                AddLogR(iStrt, 6, sAttExcl & GedVal.Base.InsDat(GedVal.lMs(158), " FORM", "", "", ""))
                GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
              End If
          End Select
          i += 1
        Loop

      Case Else ' OTHER records: NOTE, SNOTE, SOUR, OBJE, _LOC, + User records
        ' ===================================================================
        Dim iLvl As Integer
        Dim sTag As String
        For iPos = 0 To GedVal.aOthrDat.Count - 1
          ' The first character is the type digit stored by ReadGedData, and it selects the record
          ' name in GedVal.sRecN.
          iLvl = CInt(GedVal.aOthrDat(iPos).ToString().Substring(0, 1))            ' record type
          xRef = CStr(GedVal.aOthrId(iPos))                                                 '   @OB70@
          sTag = GedVal.sRecN(iLvl)

          Select Case sTag
              ' ####################################################################################################
            Case "OBJE"
              If GedVal.aOthrDat(iPos).ToString().IndexOf("1 FILE ") < 0 Then
                ' With iBuff at 0, FindName (called by AddLogR) has no lines to scan, so no name
                ' from the last buffered record is appended.
                iBuff = 0
                iStrt = CInt(GedVal.aOthrDatLin(iPos).ToString())
                ' [Missing type/subtag in non-common record]
                AddLogR(iStrt, 6, GedVal.sRecN(iLvl) & GedVal.Base.InsDat(GedVal.lMs(158), " FILE", "", "", ""))
                GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
              End If
              ' ####################################################################################################
            Case "REPO", "SUBM"
              If GedVal.aOthrDat(iPos).ToString().IndexOf("1 NAME ") < 0 Then
                iBuff = 0
                iStrt = CInt(GedVal.aOthrDatLin(iPos).ToString())
                ' [Missing type/subtag in non-common record]
                AddLogR(iStrt, 6, GedVal.sRecN(iLvl) & GedVal.Base.InsDat(GedVal.lMs(158), " NAME", "", "", ""))
                GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
              End If
              ' ####################################################################################################
            Case "_LOC"     ' [Missing type/subtag in non-common record]
              sAlle = GedVal.aOthrDat(iPos).ToString()
              If sAlle.IndexOf("1 NAME ") < 0 Then
                iBuff = 0
                iStrt = CInt(GedVal.aOthrDatLin(iPos).ToString())
                ' [Missing type/subtag in non-common record]
                AddLogR(iStrt, 6, GedVal.sRecN(iLvl) & GedVal.Base.InsDat(GedVal.lMs(158), " NAME", "", "", ""))
                GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
              End If
              If sAlle.IndexOf("1 MAP") > -1 OrElse sAlle.IndexOf("1 _AIDN") > -1 OrElse sAlle.IndexOf("1 _DMGB") > -1 OrElse sAlle.IndexOf("1 _LOC") > -1 Then
                ' The stored record is split back into lines so its level-1 sub-structures can be
                ' walked; line numbers are the stored header line plus the index.
                sBuff = sAlle.Split("¤"c)
                iBuff = sBuff.Length
                i = 0
                Do While i < iBuff
                  SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(i), " "c)
                  Select Case sAttExcl
                    Case "1 MAP"
                      iStrt = CInt(GedVal.aOthrDatLin(iPos).ToString()) + i
                      jCntDa = 0
                      Do While i < iBuff - 1 AndAlso "2" <= CStr(sBuff(i + 1)(0))   ' sub-level data
                        i += 1
                        If sBuff(i).IndexOf(" LATI") > -1 Then jCntDa += 1
                        If sBuff(i).IndexOf(" LONG") > -1 Then jCntDa += 2
                      Loop
                      If jCntDa <> 3 Then
                        ' [Missing type/subtag in non-common record]
                        AddLogR(iStrt, 6, sAttExcl & GedVal.Base.InsDat(GedVal.lMs(158), {" LATI+LONG", " LONG", " LATI"}(jCntDa), "", "", ""))
                        GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
                      End If
                    Case "1 _AIDN", "1 _DMGB", "1 _LOC"
                      iStrt = CInt(GedVal.aOthrDatLin(iPos).ToString()) + i
                      boFound = False
                      Do While i < iBuff - 1 AndAlso "2" <= CStr(sBuff(i + 1)(0))   ' sub-level data
                        i += 1
                        boFound = sBuff(i).StartsWith("2 TYPE")
                        If boFound Then Exit Do
                      Loop
                      If Not boFound Then
                        ' [Missing type/subtag in non-common record]
                        AddLogR(iStrt, 6, sAttExcl & GedVal.Base.InsDat(GedVal.lMs(158), " TYPE", "", "", ""))
                        GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
                      End If
                  End Select
                  i += 1
                Loop
              End If
          End Select
        Next

        Dim AL_SGS As New ArrayList()
        Dim AL_SGS2 As New ArrayList()

        ' Other, note and source records are combined with their line numbers in parallel lists.
        ' Any OBJE line without a value must have a FILE line one level deeper.
        AL_SGS = CType(GedVal.aOthrDat.Clone(), ArrayList)
        AL_SGS2 = CType(GedVal.aOthrDatLin.Clone(), ArrayList)
        AL_SGS.AddRange(GedVal.aNoteDat)
        AL_SGS2.AddRange(GedVal.aNoteDatLin)
        AL_SGS.AddRange(GedVal.aSourDat)
        AL_SGS2.AddRange(GedVal.aSourDatLin)

        For iPos = 0 To AL_SGS.Count - 1
          sAlle = AL_SGS(iPos).ToString()
          If sAlle.IndexOf(" OBJE¤") > -1 Then
            sBuff = sAlle.Split("¤"c)
            iBuff = sBuff.Length
            i = 1
            xRef = GedVal.Base.GetIdNo0(sBuff(0))
            Do While i < iBuff
              If sBuff(i).EndsWith(" OBJE") Then
                lstrt = i
                iStrt = CInt(AL_SGS2(iPos).ToString()) + i
                boFound = False
                ' Next level character: "2 OBJE" requires "3 FILE ...".
                jLvlStrt = Chr(1 + Asc(sBuff(i)(0)))
                Do While i < iBuff - 1 AndAlso jLvlStrt <= CChar(sBuff(i + 1)(0))       ' sub-level data
                  i += 1
                  boFound = sBuff(i).StartsWith(jLvlStrt & " FILE ")
                  If boFound Then Exit Do
                Loop
                If Not boFound Then
                  ' [Missing type/subtag in non-common record]
                  AddLogR(iStrt, 6, sBuff(lstrt) & GedVal.Base.InsDat(GedVal.lMs(158), " FILE", "", "", ""))
                  GedVal.kLogO(25) += 1  ' S-sub-Tag Strukt.fehler
                End If
              End If
              i += 1
            Loop
          End If
        Next

    End Select

  End Sub

  ''' <summary>
  ''' EVEN, FACT and IDNO at level 1 need a "2 TYPE" among their sub-lines, and a missing one is
  ''' listed at the tag's line. A trimmed copy of sBuff serves the quick search, so the buffer
  ''' itself keeps its size.
  ''' </summary>
  Private Sub CheckMissingType()
    ' [Missing type/subtag in non-common record]
    Dim sMultBuff As String
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim iStrt As Integer
    Dim iTyp As Integer
    Dim xLin As Integer = 1
    Dim boTrue As Boolean

    Dim sBuffTmp() As String = CType(sBuff.Clone(), String())
    ReDim Preserve sBuffTmp(iBuff - 1)
    sMultBuff = Join(sBuffTmp, "¤")
    If sMultBuff.IndexOf("1 EVEN") > -1 OrElse sMultBuff.IndexOf("1 FACT") > -1 OrElse sMultBuff.IndexOf("1 IDNO") > -1 Then
      Do While xLin < iBuff
        SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(xLin), " "c)
        If sAttExcl = "1 EVEN" OrElse sAttExcl = "1 FACT" OrElse sAttExcl = "1 IDNO" Then
          iTyp = xLin
          iStrt = iCntGed - (iBuff - xLin)
          boTrue = False
          Do While xLin < iBuff - 1 AndAlso "2" <= CStr(sBuff(xLin + 1)(0))       ' sub-level data
            xLin += 1
            boTrue = sBuff(xLin).StartsWith("2 TYPE")
            If boTrue = True Then Exit Do
          Loop
          If boTrue = False Then
            ' [Missing type/subtag in non-common record]
            AddLogR(iStrt, 5, sBuff(iTyp) & GedVal.lMs(157))
            GedVal.kLogO(21) += 1
          End If
        End If
        xLin += 1
      Loop
    End If
  End Sub

  Private Sub CheckSpecTag()
    ' Check special tags and values in the current record: RESN, SEX, @VOID@
    Dim sBufTmp As String
    sBufTmp = Join(sBuff, " ")

    Dim sLvlTag As String = ""

    Dim LinIdx As Integer

    ' ============================================================================    
    If GedVal.chkResn.Checked AndAlso sBufTmp.IndexOf(" RESN ") > -1 Then
      ' A level-1 RESN is listed once, at its first occurrence; without one, each level-2 RESN is
      ' listed with the level-1 tag above it.
      If sBufTmp.IndexOf("1 RESN ") > -1 Then
        For LinIdx = 1 To iBuff - 1
          If sBuff(LinIdx).StartsWith("1 RESN") Then
            AddLogR(iCntGed - (iBuff - LinIdx), 4, sBuff(LinIdx))
            GedVal.kLogO(18) += 1  ' forbidden tag '1 RESN' in buffer
            Exit For
          End If
        Next
      Else
        For LinIdx = 0 To iBuff - 1
          If sBuff(LinIdx).StartsWith("1 ") Then
            sLvlTag = GedVal.Base.GetLvlTag(sBuff(LinIdx))
          ElseIf sBuff(LinIdx).StartsWith("2 RESN ") Then
            AddLogR(iCntGed - (iBuff - LinIdx), 4, sLvlTag & " -> " & sBuff(LinIdx))
            GedVal.kLogO(18) += 1   ' forbidden sub-tag '2 RESN' in buffer 
          End If
        Next
      End If
    End If
    ' =============================
    If GedVal.chkSexU.Checked AndAlso sBufTmp.IndexOf("1 SEX") > -1 AndAlso Not (sBufTmp.ToString() Like "*1 SEX [FM]*") Then ' only one of these letters please
      ' Reached when the record has SEX but no "1 SEX F" or "1 SEX M" anywhere; the first SEX
      ' line, e.g. "1 SEX U", is then listed.
      For LinIdx = 1 To iBuff - 1
        If sBuff(LinIdx).StartsWith("1 SEX") Then
          AddLogR(iCntGed - (iBuff - LinIdx), 4, sBuff(LinIdx))
          GedVal.kLogO(22) += 1
          Exit For
        End If
      Next
    End If
    ' =============================
    If GedVal.chkVoid.Checked AndAlso sBufTmp.IndexOf("@VOID@") > -1 Then
      ' Only the first line ending in @VOID@ is listed, prefixed by its level-1 tag when it is
      ' deeper.
      sLvlTag = ""
      For LinIdx = 1 To iBuff - 1
        If sBuff(LinIdx).StartsWith("1 ") Then sLvlTag = GedVal.Base.GetLvlTag(sBuff(LinIdx))
        If sBuff(LinIdx).EndsWith("@VOID@") Then
          AddLogR(iCntGed - (iBuff - LinIdx), 4, IIf(sBuff(LinIdx).StartsWith("1 "), "", sLvlTag & " -> ") & sBuff(LinIdx))
          GedVal.kLogO(30) += 1
          Exit For
        End If
      Next
    End If

  End Sub

  ''' <summary>
  ''' Walks the sub-lines of an ASSO at level cLvl and appends one entry per role line,
  ''' "pointer;event;role;date", to sAssoDat, with "¤" between entries. iB ends on the last
  ''' sub-line.
  ''' </summary>
  Private Sub GetSubLvlAsso(ByVal cLvl As Char, ByVal att As String, ByRef iB As Integer, ByVal sEven As String, ByVal sDat As String)

    If GedVal.chkAgeAsso.Checked AndAlso att.StartsWith("@") Then

      Dim sAttExcl As String = ""
      Dim sAttTmp As String = ""

      Do While iB < iBuff - 1 AndAlso cLvl <= CChar(sBuff(iB + 1)(0))                         ' cLvl = '2' sub-level data
        iB += 1                                                                ' main buffer data index
        SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(iB), " "c)

        If sAttExcl = cLvl & GedVal.sRelaRole Then
          sAssoDat &= IIf(sAssoDat = "", "", "¤") & att & ";" & sEven & ";" & sAttTmp & ";" & sDat
        End If
      Loop
    End If

  End Sub

  ''' <summary>
  ''' Parses the sub-lines of any other event or attribute. A TYPE longer than two characters
  ''' renames the event for labels, ASSO lines collect associations, and a valid DATE adds rows to
  ''' GedVal.sEda. Level-2 tags not in GedVal.aDateSkip2 recurse with level 3, so dates one level
  ''' deeper are stored with that tag as the label.
  ''' </summary>
  Private Sub GetSubLvlEvenDate(ByVal cLvl As Char, ByVal sLvl As String, ByRef iB As Integer, ByVal typ As Char)
    ' Collect the sub-level data of an event: TYPE, ASSO, DATE
    ' Dates are stored with the persons in GedVal.sEda
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim jVerLvl1 As String
    Dim sTypeOrig As String
    Dim jDatFD_Id As Integer
    Dim boDa As Boolean
    Dim sLvl1 As Char = Chr(1 + Asc(cLvl))
    Dim boFirst As Char
    Dim sTypeMerge As String = ""

    ' sDaVer is also the output of GetDateGP, so an ASSO after the DATE uses the event's own date;
    ' an ASSO before it uses the birth or marriage date as fallback.
    Dim sDaVer As String = "0000.00.00"
    ' "1 RESI" gives "RESI"; boFirst "T" means no TYPE yet, and "Y" means one was found.
    jVerLvl1 = sLvl.Substring(2)
    boFirst = "T"c
    sTypeOrig = jVerLvl1
    Do While iB < iBuff - 1 AndAlso cLvl <= CChar(sBuff(iB + 1)(0))                            ' cLvl = '2' sub-level data
      iB += 1                                                                ' main buffer data index
      SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(iB), " "c)

      Select Case sAttExcl
        Case cLvl & " TYPE"    ' adopted typ for Marriage
          If sAttTmp.Length > 2 Then
            jVerLvl1 = sAttTmp
            boFirst = "Y"c
            sTypeMerge = jVerLvl1
          End If

        Case cLvl & " ASSO" ' first associates in Buffer
          If GedVal.chkAgeAsso.Checked AndAlso sAttTmp.StartsWith("@") Then
            If sDaVer = "0000.00.00" AndAlso GedVal.chkAgeAssoDat.Checked Then
              If typ = "I"c Then
                sDaVer = CStr(IIf(GedVal.sDaI(2, GedVal.iRecId) <> "0000.00.00", GedVal.sDaI(2, GedVal.iRecId), GedVal.sDaI(4, GedVal.iRecId)))
              Else
                sDaVer = GedVal.sDaF(0, GedVal.iRecFd)
              End If
            End If
            If sDaVer <> "0000.00.00" Then
              ' The event label is the tag, followed by " - " and the TYPE when the two differ.
              GetSubLvlAsso(sLvl1, sAttTmp, iB, CStr(sLvl.Substring(2) & IIf((sLvl.Substring(2) = jVerLvl1), "", " - " & jVerLvl1)), sDaVer)
            End If
          End If

        Case cLvl & " DATE"
          GetDateGP(sAttTmp, sLvl, iB, boDa, sDaVer, typ)
          If boDa Then
            If typ = "I"c Then
              ' Rows are added at GedVal.iRecEda, and the array grows by iIncDF before it runs
              ' out.
              If GedVal.iRecEda > GedVal.iMaxEda - 1 Then
                GedVal.iMaxEda += iIncDF
                ReDim Preserve GedVal.sEda(3, GedVal.iMaxEda)
              End If
              GedVal.boDaI(6, GedVal.iRecId) = True
              GedVal.sEda(0, GedVal.iRecEda) = sDaVer
              GedVal.sEda(1, GedVal.iRecEda) = IIf(sTypeMerge = "", sTypeOrig, sTypeOrig & " - " & sTypeMerge)
              ' The person number is 1-based and zero-padded to seven digits, so row 42 gives
              ' "0000043".
              GedVal.sEda(2, GedVal.iRecEda) = (GedVal.iRecId + 1).ToString().PadLeft(7, "0"c)
              GedVal.sEda(3, GedVal.iRecEda) = ""
              GedVal.iRecEda += 1
            Else
              ' For families, GetTagTypData is called with the marriage tag lists when the event
              ' had no TYPE, or with the type lists when it had one.
              If GedVal.boMarrTagTyp AndAlso sDaVer <> "0000.00.00" Then
                If boFirst = "T"c Then       ' T = no TYPE
                  If GedVal.boMarrTag Then
                    If GedVal.boMarrTagBef Then GetTagTypData(GedVal.aMarrTagBef, 5, boFirst, sTypeOrig, sDaVer, True)
                    If GedVal.boMarrTagAft Then GetTagTypData(GedVal.aMarrTagAft, 6, boFirst, sTypeOrig, sDaVer, True)
                  End If
                Else                          ' Y = with TYPE
                  If GedVal.boMarrTyp Then
                    If GedVal.boMarrTypBef Then GetTagTypData(GedVal.aMarrTypBef, 5, boFirst, sTypeMerge, sDaVer, False)
                    If GedVal.boMarrTypAft Then GetTagTypData(GedVal.aMarrTypAft, 6, boFirst, sTypeMerge, sDaVer, False)
                  End If
                End If
              End If
              '-----------------------------------------------------------------------------------------------
              If GedVal.iRecEda > GedVal.iMaxEda - 1 Then
                GedVal.iMaxEda += iIncDF
                ReDim Preserve GedVal.sEda(3, GedVal.iMaxEda)    ' Index1 = [0]Datum [1]Typ [2]iNz,0ff [3]iNzF
              End If

              ' One row is added per known partner, with the family row in column 3; a partner
              ' number of 0 is skipped.
              For jIdx As Integer = 1 To 2                           ' both partners: HUSB, WIFE
                jDatFD_Id = GedVal.iDaF(jIdx, GedVal.iRecFd)
                If jDatFD_Id > 0 Then
                  GedVal.boDaI(6, jDatFD_Id - 1) = True
                  GedVal.sEda(0, GedVal.iRecEda) = sDaVer
                  GedVal.sEda(1, GedVal.iRecEda) = IIf(sTypeMerge = "", sTypeOrig, sTypeOrig & " - " & sTypeMerge)
                  GedVal.sEda(2, GedVal.iRecEda) = jDatFD_Id.ToString().PadLeft(7, "0"c)
                  GedVal.sEda(3, GedVal.iRecEda) = CStr(GedVal.iRecFd)
                  GedVal.iRecEda += 1
                End If
              Next
            End If
          End If

        Case Else
          If sAttExcl.StartsWith("2 ") Then
            ' 2 PLAC + 2 ROLE + 2 STAT ...
            If GedVal.aDateSkip2.BinarySearch(sAttExcl) > -1 Then
              SkipSubLvl("3"c, iBuff - 1)
            Else
              GetSubLvlEvenDate("3"c, sAttExcl, iB, typ)
            End If
          End If

      End Select
    Loop

  End Sub

  ''' <summary>
  ''' Normalises the first date of BIRT, CHR, DEAT, BURI, MARR or DIV into "yyyy.mm.dd" and stores
  ''' it in column j of the INDI row (typ 0 to 3) or FAM row (typ 4, 5). Empty dates, BEF/VOR
  ''' followed by a year, and, when that option is set, dates with a qualifier store "0000.00.00"
  ''' without further checks.
  ''' </summary>
  Private Sub Get1DateEP(ByVal sDat As String, ByVal j As Integer, ByVal typ As Integer, ByVal sLvl As String, ByVal iB As Integer)
    ' first date of an event (BIRT, CHR, DEAT, BURI, MARR, DIV)
    Dim sDaN As String       ' DatumsNeu
    Dim bvar As Boolean

    Dim Aufruf As Byte = 0
    sDat = GedVal.Base.RemMultBlank(sDat.ToUpper.Trim())
    If sDat.Length = 0 Then
      sDaN = "0000.00.00"
      GoTo L00
    End If

    If GedVal.chkSkipBefY.Checked AndAlso (sDat Like "BEF ###*" OrElse sDat Like "VOR ###*") Then
      sDaN = "0000.00.00"
      GoTo L00
    End If

    If GedVal.chkSkipVorsatz.Checked AndAlso IsDateVorsatz(sDat) Then
      sDaN = "0000.00.00"
      GoTo L00
    End If

    If GedVal.Base.IsDateFreitext(sDat) Then
      ' Free-text dates are listed but still parsed.
      aDateListTxt.Add((iCntGed - (iBuff - iB)).ToString().PadLeft(7, " "c) & ": " & xRef & " -> " & sLvl & " => " & sBuff(iB))
    End If

    ' ===========================================================================
    sDaN = GedVal.Base.Build1DatePre(sDat, bvar, Aufruf, True, ".")

    ' Anything not in the eight-digit dotted form becomes the default.
    If Not sDaN Like "####.##.##" Then
      sDaN = "0000.00.00"
    End If

    If Not bvar Then
      DateFailOut(sDat, sDaN, sLvl, iB, False)
    Else
      ' Only dates with a month above "12" or a day above "28" need a real calendar test. Those
      ' are tried with CDate and logged when the conversion fails, e.g. day "30" in month "02".
      If sDaN.Substring(5, 2) > "12" OrElse sDaN.Substring(8, 2) > "28" Then
        Try
          dDat = CDate(sDaN)
        Catch ex As Exception
          WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & GedVal.lMs(136) & sDaN)
        End Try
      End If
    End If

    ' The year compare is textual; the default date has year "0000" and never triggers it.
    If sDaN.Substring(0, 4) > GedVal.thisYear Then
      If GedVal.chkDateYear.Checked Then
        TodoThisYear(sLvl.Substring(2), sDaN, CChar(IIf(typ < 4, "I", "F")))
      Else
        WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & " (>" & GedVal.thisYear & ")")
      End If
    End If

    If GedVal.chkDateYearYY.Checked Then
      ' With sMinYr "0800", a date with year part "0750" is collected, while the default date is
      ' excluded by the second test.
      If sDaN.Substring(0, 4) < sMinYr AndAlso sDaN <> "0000.00.00" Then
        TodoYearYY(sLvl.Substring(2), sDaN, CChar(IIf(typ < 4, "I", "F")))
      End If
    End If

L00:
    If typ > 3 Then
      GedVal.sDaF(j, GedVal.iRecFd) = sDaN
    Else
      GedVal.sDaI(j, GedVal.iRecId) = sDaN
    End If
  End Sub

  ''' <summary>
  ''' True when the first word of the upper-cased date is an English or German range or
  ''' approximation keyword, as in "BET 1800 AND 1810" or "ZW 1800 UND 1810". Split without
  ''' arguments splits at white space and always yields at least one entry.
  ''' </summary>
  Private Function IsDateVorsatz(ByVal sDat As String) As Boolean
    Dim sDateVorsatz() As String = {"AFT", "BEF", "BET", "FROM", "TO", "NACH", "VOR", "ZW", "ZW.", "ZWISCHEN", "AB", "VON", "SEIT", "BIS"}
    Dim sTxt() As String = sDat.Split()

    Return (Array.IndexOf(sDateVorsatz, sTxt(0)) > -1)
  End Function

  ''' <summary>
  ''' Records a date after GedVal.thisYear. The index list and the message list grow in step, and
  ''' each message ends in "¤tag;date". Family entries are added only while bRtyp is 1.
  ''' </summary>
  Private Sub TodoThisYear(ByVal sLvl1 As String, ByVal sDa As String, ByVal typ As Char)
    ' typ: "I" f/n Indi, "F" f/n Fam
    If typ = "I"c Then
      GedVal.aIIdThisYear.Add(GedVal.iRecId)                                                ' iNzI
      GedVal.aIDatThisYear.Add(GedVal.Base.InsDat(GedVal.lMs(59), xRef.Trim("@"c), GedVal.thisYear, sLvl1, sDa) & "¤" & sLvl1 & ";" & sDa)
    Else ' typ = "F"
      If bRtyp = 1 Then
        GedVal.aFIdThisYear.Add(GedVal.iRecFd)
        GedVal.aFDatThisYear.Add(GedVal.Base.InsDat(GedVal.lMs(65), xRef.Trim("@"c), GedVal.thisYear, sLvl1, sDa) & "¤" & sLvl1 & ";" & sDa)
      End If
    End If

  End Sub

  Private Sub TodoYearYY(ByVal sLvl1 As String, ByVal sDa As String, ByVal typ As Char)
    If typ = "I"c Then
      GedVal.aIIdYearYY.Add(GedVal.iRecId)                                            ' iNzI
      GedVal.aIDatYearYY.Add(GedVal.Base.InsDat(GedVal.lMs(60), xRef.Trim("@"c), sLvl1, sDa, CStr(iMinYr)) & "¤" & sLvl1 & ";" & sDa)
    Else

      If bRtyp = 1 Then
        GedVal.aFIdYearYY.Add(GedVal.iRecFd)
        GedVal.aFDatYearYY.Add(GedVal.Base.InsDat(GedVal.lMs(64), xRef.Trim("@"c), sLvl1, sDa, CStr(iMinYr)) & "¤" & sLvl1 & ";" & sDa)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Works like Get1DateEP but returns the date instead of storing it and keeps no free-text list.
  ''' boDa is recomputed at the end and is True only for a non-default date in "yyyy.mm.dd" form; an
  ''' early exit leaves it False with the default date.
  ''' </summary>
  Private Sub GetDateGP(ByVal sDat As String, ByVal sLvl As String, ByVal iB As Integer, ByRef boDa As Boolean, ByRef sDaN As String, ByVal typ As Char)

    ' Build the first date of an attribute (used for sorting)
    ' boDa is True if a valid date was found
    Dim Aufruf As Byte

    sDaN = "0000.00.00"
    boDa = False

    sDat = GedVal.Base.RemMultBlank(sDat.ToUpper().Trim())

    If sDat.Length = 0 Then
      Exit Sub
    End If

    If GedVal.chkSkipBefY.Checked AndAlso (sDat Like "BEF ###*" OrElse sDat Like "VOR ###*") Then
      Exit Sub
    End If

    If GedVal.chkSkipVorsatz.Checked AndAlso IsDateVorsatz(sDat) Then
      Exit Sub
    End If

    ' ===========================================================================
    sDaN = GedVal.Base.Build1DatePre(sDat, boDa, Aufruf, True, ".")

    If Not sDaN Like "####.##.##" Then
      sDaN = "0000.00.00"
    End If

    If Not boDa Then
      DateFailOut(sDat, sDaN, sLvl, iB, False)
    Else
      If sDaN.Substring(5, 2) > "12" OrElse sDaN.Substring(8, 2) > "28" Then
        Try
          dDat = CDate(sDaN)
        Catch ex As Exception
          WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & GedVal.lMs(136) & sDaN)
        End Try
      End If
    End If

    If sDaN.Substring(0, 4) > GedVal.thisYear Then
      If GedVal.chkDateYear.Checked Then
        TodoThisYear(sLvl.Substring(2), sDaN, typ)
      Else
        WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & " (>" & GedVal.thisYear & ")")
      End If
    End If

    If GedVal.chkDateYearYY.Checked Then
      If sDaN.Substring(0, 4) < sMinYr AndAlso sDaN <> "0000.00.00" Then
        TodoYearYY(sLvl.Substring(2), sDaN, typ)
      End If
    End If

    boDa = sDaN <> "0000.00.00" AndAlso sDaN Like "####.##.##"
  End Sub

  ''' <summary>
  ''' Routes a date that could not be expanded. B.C. dates, and dates with a calendar escape or
  ''' calendar name, go to their lists when those are enabled. Other dates are logged with "=" when
  ''' the call comes from CheckDateGP; otherwise they are counted when GedVal.boSkipDateErr is set,
  ''' or else logged with "-". " ##" marks a result that fell back to the default.
  ''' </summary>
  Private Sub DateFailOut(ByVal sDat As String, ByVal sDa As String, ByVal sLvl As String, ByVal iB As Integer, ByVal boChk As Boolean)
    ' Date could not be expanded:
    '  B.C. dates and other calendars go into their own lists, all others are logged
    If sDat.IndexOf("B.C.") > -1 OrElse sDat.IndexOf("BCE") > -1 Then ' Before Christian Era 
      If GedVal.chkDateListBC.Checked Then aDateListBC.Add((iCntGed - (iBuff - iB)).ToString().PadLeft(7, " "c) & ": " & xRef & " -> " & sLvl & " => " & sBuff(iB))
    ElseIf sDat.IndexOf("@#D") > -1 OrElse sDat.StartsWith("JULIAN") OrElse sDat.StartsWith("FRENCH_R") OrElse sDat.StartsWith("FRENCH_R") OrElse sDat.StartsWith("HEBREW") Then
      If GedVal.chkDateListNG.Checked Then aDateListNG.Add((iCntGed - (iBuff - iB)).ToString().PadLeft(7, " "c) & ": " & xRef & " -> " & sLvl & " => " & sBuff(iB))
    Else
      If boChk Then
        WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & " => " & sDa & IIf(sDa = "0000.00.00", " ##", ""), "=")
      Else
        If GedVal.boSkipDateErr Then
          iSkipDateErr += 1
        Else
          WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & GedVal.lMs(137) & sDa & IIf(sDa = "0000.00.00", " ##", ""), "-")
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Checks a date without storing it, used when INDI data are not read. The value is not
  ''' upper-cased first, and a failure goes through DateFailOut with boChk True, so it is always
  ''' logged.
  ''' </summary>
  Private Sub CheckDateGP(ByVal sDat As String, ByVal sLvl As String, ByRef iB As Integer)
    ' only logging, no date is stored
    Dim Aufruf As Byte = 0
    Dim bDaVer As Boolean
    Dim sDate As String

    sDat = GedVal.Base.RemMultBlank(sDat)

    If sDat.Length > 0 Then
      sDate = GedVal.Base.Build1DatePre(sDat, bDaVer, Aufruf, True, ".")

      If Not sDate Like "####.##.##" Then
        sDate = "0000.00.00"
      End If

      If Not bDaVer Then
        DateFailOut(sDat, sDate, sLvl, iB, True)
      Else
        If sDate.Substring(5, 2) > "12" OrElse sDate.Substring(8, 2) > "28" Then
          Try
            dDat = CDate(sDate)
          Catch ex As Exception
            WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & GedVal.lMs(136) & sDate)
          End Try
        End If
      End If

      If sDate.Substring(0, 4) > GedVal.thisYear Then WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & " (>" & GedVal.thisYear & ")")
    End If
  End Sub

  ''' <summary>
  ''' Splits a NAME value at its slashes into given name (column 0) and surname (column 1): "John
  ''' /Smith/ Jr" gives "John" and "Smith", "/Smith/" an empty given name, and "John" no surname.
  ''' Configured parts are then removed, names in GedVal.aNameSkip blanked, and roman numerals or
  ''' numbers in the given name handled; Text1Ucase capitalises both.
  ''' </summary>
  Private Sub BuildName(ByVal att As String)

    Dim iFst As Integer = 0
    Dim iPos, iTst As Integer

    att = GedVal.Base.RemMultBlank(att)

    iPos = att.IndexOf("/")
    If iPos < 0 Then
      ' no surname
      GedVal.sDaI(0, GedVal.iRecId) = att.Trim()
      GedVal.sDaI(1, GedVal.iRecId) = ""
    Else
      ' iFst is always 0, so Substring(0, iPos) takes everything before the first slash.
      If iPos = iFst Then                ' no given name
        GedVal.sDaI(0, GedVal.iRecId) = ""
      Else
        GedVal.sDaI(0, GedVal.iRecId) = att.Substring(iFst, iPos).Trim()  ' given name before the first /
      End If
      att = att.Substring(iPos + 1)
      iPos = att.IndexOf("/")
      If iPos < 0 Then                     ' No more "/"
        GedVal.sDaI(1, GedVal.iRecId) = att.Trim()
      Else
        GedVal.sDaI(1, GedVal.iRecId) = att.Substring(0, iPos).Trim()    ' surname between the two /
      End If
    End If


    If GedVal.chkEli_Vn.Checked Then
      For iTst = 0 To GedVal.iEliVn - 1
        GedVal.sDaI(0, GedVal.iRecId) = GedVal.sDaI(0, GedVal.iRecId).Replace(CStr(GedVal.sEliVn(iTst)), "")
      Next
      GedVal.sDaI(0, GedVal.iRecId) = GedVal.Base.RemMultBlank(GedVal.sDaI(0, GedVal.iRecId)).Trim()
    End If
    If GedVal.chkEli_Nn.Checked Then
      For iTst = 0 To GedVal.iEliNn - 1
        GedVal.sDaI(1, GedVal.iRecId) = GedVal.sDaI(1, GedVal.iRecId).Replace(CStr(GedVal.sEliNn(iTst)), "")
      Next
      GedVal.sDaI(1, GedVal.iRecId) = GedVal.Base.RemMultBlank(GedVal.sDaI(1, GedVal.iRecId)).Trim()
    End If

    ' GedVal.aNameSkip is searched with BinarySearch and has to be sorted.
    If GedVal.aNameSkip.BinarySearch(GedVal.sDaI(0, GedVal.iRecId)) > -1 Then GedVal.sDaI(0, GedVal.iRecId) = ""
    If GedVal.aNameSkip.BinarySearch(GedVal.sDaI(1, GedVal.iRecId)) > -1 Then GedVal.sDaI(1, GedVal.iRecId) = ""

    If GedVal.chkVnRepRom.Checked OrElse GedVal.chkVnDelNbr.Checked Then GedVal.sDaI(0, GedVal.iRecId) = ConvertVnNbr(GedVal.sDaI(0, GedVal.iRecId))
    GedVal.sDaI(0, GedVal.iRecId) = GedVal.Base.Text1Ucase(GedVal.sDaI(0, GedVal.iRecId), False)
    GedVal.sDaI(1, GedVal.iRecId) = GedVal.Base.Text1Ucase(GedVal.sDaI(1, GedVal.iRecId), False)
  End Sub

  Private Function AddName(ByVal sId As String) As String
    ' Name (and birth info) of the person with the id in sId for the log

    Dim jTst As Integer
    Dim boBirtCopy As Boolean
    Dim s1 As String
    ' ----------------

    jTst = sId.IndexOf("@")
    s1 = ""
    boBirtCopy = GedVal.boLogBirtOut
    If jTst > 0 Then
      sId = sId.Substring(jTst)
      jTst = GedVal.aIndiId.IndexOf(sId)                   ' Suche nach der Person
      If jTst > -1 AndAlso GedVal.sDaI(18, jTst).Length > 0 Then
        s1 = "  [" & GedVal.sDaI(18, jTst)                           ' NAME
        If boBirtCopy AndAlso s1.Length > 0 AndAlso GedVal.sDaI(20, jTst).Length > 0 Then s1 &= " " & GedVal.sDaI(20, jTst) ' BIRT or CHR
        s1 &= "]"
      End If
    End If
    AddName = s1
  End Function

  ''' <summary>
  ''' Builds the name suffix for log lines from the record in sBuff: the first NAME value without "1
  ''' NAME ", and with GedVal.boLogBirtOut the first BIRT date, else the first CHR date, as "  [NAME
  ''' *date]". Only lines that are exactly "1 BIRT" or "1 CHR" count, so events with a value are not
  ''' used.
  ''' </summary>
  Private Function FindName() As String
    Dim s1 As String
    Dim s2 As String
    Dim s3 As String

    s1 = ""
    If GedVal.boLogBirtOut Then
      s2 = ""
      s3 = ""
      For xLin As Integer = 1 To iBuff - 1                        ' Skip 1. line (0. line = GED-Tag)

        If sBuff(xLin).StartsWith("1 NAME ") Then
          If s1 = "" Then s1 = "  [" & sBuff(xLin).Remove(0, 7)
        Else
          If sBuff(xLin).Trim() = "1 BIRT" Then
            If s2 = "" Then s2 = FindDate(xLin)
          ElseIf sBuff(xLin).Trim() = "1 CHR" Then
            If s3 = "" Then s3 = FindDate(xLin)
          End If
        End If

        If s2.Length > 0 AndAlso s1.Length > 0 Then Exit For
      Next

      If s1.Length > 0 Then
        If s2 = "" Then s2 = s3
        If s2 <> "" Then s1 &= " *" & s2
        s1 &= "]"
      End If

    Else
      For xLin As Integer = 1 To iBuff - 1
        If sBuff(xLin).StartsWith("1 NAME ") Then
          s1 = "  [" & sBuff(xLin).Remove(0, 7) & "]"
          Exit For
        End If
      Next
    End If
    FindName = s1
  End Function

  ''' <summary>
  ''' Returns the first non-empty DATE among the level-2-or-deeper lines after iB and moves iB
  ''' forward while scanning; the first seven characters, "2 DATE ", are removed.
  ''' </summary>
  Private Function FindDate(ByRef iB As Object) As String
    Dim s1 As String
    s1 = ""
    Do While iB < iBuff - 1 AndAlso "2" <= CStr(sBuff(iB + 1)(0))
      iB += 1
      If sBuff(CInt(iB)).StartsWith("2 DATE") Then
        If sBuff(CInt(iB)).Length > 7 Then s1 = sBuff(CInt(iB)).Remove(0, 7).Trim()
        If s1.Length > 0 Then
          Exit Do
        End If
      End If
    Loop
    FindDate = s1
  End Function

  ''' <summary>
  ''' Cleans a given name word by word. Dots around words are trimmed; roman numerals become arabic
  ''' with GedVal.chkVnRepRom or are dropped otherwise; with GedVal.chkVnDelNbr, numeric words
  ''' starting with a digit are dropped. "Ludwig II." gives "Ludwig 2" or "Ludwig".
  ''' </summary>
  Public Function ConvertVnNbr(ByVal sName As String) As String
    Dim s() As String = sName.Split(" "c)
    For xLin As Integer = 0 To s.GetUpperBound(0)
      s(xLin) = s(xLin).Trim().Trim("."c).Trim()
      If s(xLin).Length > 0 Then
        If GedVal.Base.IsRoemisch(s(xLin)) Then
          If GedVal.chkVnRepRom.Checked Then
            s(xLin) = CStr(RomanToArabic(s(xLin)))
          Else
            s(xLin) = ""
          End If
        End If
        If GedVal.chkVnDelNbr.Checked Then
          If s(xLin).Length > 0 Then
            If s(xLin) Like "[0-9]*" AndAlso IsNumeric(s(xLin)) Then s(xLin) = ""
          End If
        End If
      Else
        s(xLin) = ""
      End If
    Next
    ConvertVnNbr = GedVal.Base.RemMultBlank(Join(s, " ").Trim())
  End Function

  ''' <summary>
  ''' Adds letter values from left to right. When a letter is larger than the one before it, the
  ''' earlier letter was added but should have been subtracted, so twice its value is taken off.
  ''' "XIV" gives 10, then 11, then 11 + 5 - 2 = 14.
  ''' </summary>
  Private Function RomanToArabic(ByVal roman As String) As Long
    Dim arabic As Long
    Dim i As Integer
    Dim c As String
    Dim arabicvalue As Long
    ' prevvalue starts at 1000, so the first letter is never treated as subtractive.
    Dim prevvalue As Long = 1000L
    roman = roman.ToUpper()
    For i = 1 To roman.Length
      c = Mid(roman, i, 1)

      Select Case c
        Case "I" : arabicvalue = 1L
        Case "V" : arabicvalue = 5L
        Case "X" : arabicvalue = 10L
        Case "L" : arabicvalue = 50L
        Case "C" : arabicvalue = 100L
        Case "D" : arabicvalue = 500L
        Case "M" : arabicvalue = 1000L
      End Select
      If arabicvalue > prevvalue Then
        ' 4 is IV, not IIII: the smaller value before was added once too much
        arabic += arabicvalue - 2L * prevvalue
      Else
        arabic += arabicvalue
      End If
      prevvalue = arabicvalue
    Next
    Return arabic
  End Function

  ''' <summary>
  ''' Normalises a place: configured parts are removed and blanks collapsed. If a comma follows the
  ''' first character, GedVal.nudOptPlac 1 keeps only the first part and a larger value lets
  ''' Reduce2Limit cut the parts; then empty parts are removed and a blank is ensured after each
  ''' comma. Values in GedVal.aNameSkip become empty.
  ''' </summary>
  Public Function BuildPlac(ByVal att As String) As String
    Dim iTam, iTmp, j As Integer

    ' Replace sub-strings defined from config values, e.g. country name by null
    If GedVal.chkEli_On.Checked Then
      For j = 0 To GedVal.iEliOn - 1
        att = att.Replace(CStr(GedVal.sEliOn(j)), "")
      Next
    End If

    att = GedVal.Base.RemMultBlank(att)

    ' Remove sub-strings after n. of commas
    iTam = att.IndexOf(",")
    If iTam > 0 Then
      If GedVal.nudOptPlac.Value = 1 Then
        att = att.Substring(0, iTam)
        GoTo L00
      End If
      If GedVal.nudOptPlac.Value > 0 Then
        att = GedVal.Base.Reduce2Limit(att, CByte(GedVal.nudOptPlac.Value), ","c)    ' z.B. 2 = Stadt, Land 
      End If
      ' "Augsburg, , Preussen" becomes "Augsburg,, Preussen" here, and the ",," loop below turns
      ' it into "Augsburg, Preussen".
      att = att.TrimEnd().Replace(" ,", ",")        ' Bei Augsburg, , Preussen

      att = att.TrimEnd(","c)
      iTmp = att.IndexOf(",,")

      While iTmp > 0
        att = att.Remove(iTmp, 1)
        iTmp = att.IndexOf(",,")
      End While

      ' Rebuilds the text so that each comma is followed by one blank: "Berlin,Preussen" becomes
      ' "Berlin, Preussen", and parts already followed by ", " are copied as they are.
      If att Like "*,[! ]*" Then
        ' add a blank after each comma
        Dim suSAufl As String = att
        att = ""
        Do While suSAufl.Length() > 0
          iTam = suSAufl.IndexOf(",")
          If iTam = -1 Then
            att &= suSAufl
            Exit Do
          End If

          j = suSAufl.IndexOf(", ")
          If iTam = j Then
            att &= suSAufl.Substring(0, iTam + 2)
            suSAufl = suSAufl.Remove(0, iTam + 2)
          Else
            att = att + suSAufl.Substring(0, iTam + 1) & " "
            suSAufl = suSAufl.Remove(0, iTam + 1)
          End If
        Loop
      End If
    End If

L00:
    If GedVal.aNameSkip.BinarySearch(att) > -1 Then att = ""
    Return att

  End Function

  ''' <summary>
  ''' Moves iB to the last of the following lines whose level character is cLvl or higher, so the
  ''' caller's next step lands on the next line of a lower level.
  ''' </summary>
  Private Sub SkipSubLvl(ByVal cLvl As Char, ByRef iB As Integer)
    While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
      iB += 1
    End While
  End Sub

  ''' <summary>
  ''' Splits a line into level plus tag and value: "2 PLAC Berlin" gives "2 PLAC" and "Berlin".
  ''' Without a separator, the whole line is the tag and the value is empty. cAlt adds a second
  ''' separator; the sort functions pass "¤", so the chunk "1 MARR¤2 DATE ..." yields the tag "1
  ''' MARR". The input needs at least two characters.
  ''' </summary>
  Private Sub SplitTagMerkmal(ByRef s1 As String, ByRef s2 As String, ByVal r As String, Optional ByVal cAlt As Char = " "c)

    ' split a GEDCOM line into tag (s1, e.g. "1 NAME") and value (s2)
    s1 = r.Substring(2)
    ' A CONC line with two blanks keeps its value untrimmed, so the leading blank of continued
    ' text survives.
    Dim l1 As Boolean = s1.StartsWith("CONC  ")    ' für CONC notwendig
    Dim iTam As Integer = s1.IndexOf(" ")
    If cAlt <> " "c Then
      Dim jTst As Integer = s1.IndexOf(cAlt)
      If iTam > 0 Then
        If jTst > 0 Then iTam = Math.Min(iTam, s1.IndexOf(cAlt))
      Else
        iTam = jTst
      End If
    End If
    If iTam < 0 Then                           ' Kein Trenner gefunden
      ' Tags ohne Blank- od. Tab-Trennung
      s1 = r
      s2 = ""
      Return
    End If

    s1 = r.Substring(0, iTam + 2)              ' Tag einschl. Level
    If l1 Then
      s2 = r.Substring(iTam + 3)
    Else
      s2 = r.Substring(iTam + 3).Trim
    End If
    ' With character set 2 the value is converted from ANSEL.
    Select Case GedVal.bCharSet
      Case 2 ' ANSEL
        s2 = GedVal.Base.Ansel2Ansi(s2, 1)
    End Select

  End Sub

  Private Sub BuildIndiFamArr(ByVal Rtyp As Byte)
    If Rtyp = 0 Then
      GedVal.aIndiDatK.Add(GetIndiHWC())
      GedVal.aIndiIdK.Add(sBuff(0).Substring(0, sBuff(0).LastIndexOf(" INDI")).Substring(2))
    Else
      Dim j As Integer
      Dim sBuffPlac As String = ""

      For j = 0 To iBuff - 1
        If sBuff(j).StartsWith("2 PLAC") Then
          sBuff(j) = GedVal.Base.RemMultBlank(sBuff(j))
        End If
        sBuffPlac &= CStr(sBuff(j)) & "¤"
      Next
      GedVal.aFamDat.Add(DeleteSubLvl(SortGedDataF(sBuffPlac.TrimEnd("¤"c))))
      GedVal.aFamId.Add(sBuff(0).Substring(0, sBuff(0).LastIndexOf(" FAM")).Substring(2))
    End If
  End Sub

  ''' <summary>
  ''' Returns "NAME¤ * date place + date place": the first NAME is put in front, followed by the
  ''' first of BIRT (*) or CHR/BAPM (~) and the first of DEAT (+) or BURI (=) when their output
  ''' options are set. Extra blanks are collapsed, and a trailing "¤" is cut when no event follows.
  ''' </summary>
  Private Function GetIndiHWC() As String
    ' Name + BCDB-Infos [wenn vorhanden] of the current person
    Dim s1, s2, s2t As String
    Dim xLin As Integer
    Dim boFM, boBirt, boDeat As Boolean

    s1 = ""
    s2 = ""
    s2t = ""
    boFM = True
    boBirt = True
    boDeat = True

    For xLin = 1 To iBuff - 1
      SplitTagMerkmal(s2, s2t, sBuff(xLin), " "c)
      Select Case s2
        Case "1 NAME"
          If boFM Then
            s1 = s2t & "¤" & s1
            boFM = False
          End If

        Case "1 BIRT"
          If GedVal.chkBirtOut.Checked AndAlso boBirt Then
            s1 &= " * " & GetSubLvlBCDB2(xLin)
            boBirt = False
          End If

        Case "1 CHR", "1 BAPM"
          If GedVal.chkBirtOut.Checked AndAlso boBirt Then
            s1 &= " ~ " & GetSubLvlBCDB2(xLin)
            boBirt = False
          End If

        Case "1 DEAT"
          If GedVal.chkDeatOut.Checked AndAlso boDeat Then
            s1 &= " + " & GetSubLvlBCDB2(xLin)
            boDeat = False
          End If

        Case "1 BURI"
          If GedVal.chkDeatOut.Checked Then
            If boDeat Then
              s1 &= " = " & GetSubLvlBCDB2(xLin)
              boDeat = False
            End If
          End If

      End Select
    Next

    GetIndiHWC = GedVal.Base.RemMultBlank(s1.TrimEnd("¤"c))
  End Function


  ''' <summary>
  ''' For each entry of GedVal.aChangeSkip found in the text, keeps the text up to the first
  ''' character of its first occurrence and resumes at the next "¤1 " line, which removes that
  ''' block; when no level-1 line follows, everything after it is dropped.
  ''' </summary>
  Private Function DeleteSubLvl(ByVal sTxt As String) As String
    Dim iIdx As Integer
    Dim jTst, jDel As Integer
    Dim sDaL As String

    iIdx = GedVal.aChangeSkip.Count
    If GedVal.chkChangeDate.Checked AndAlso iIdx > 0 Then
      For jDel = 0 To iIdx - 1
        jTst = sTxt.IndexOf(GedVal.aChangeSkip(jDel))
        If jTst > -1 Then
          sDaL = sTxt.Substring(jTst + 1)
          sTxt = sTxt.Remove(jTst + 1)
          jTst = sDaL.IndexOf("¤1 ")
          If jTst > -1 Then sTxt &= sDaL.Substring(jTst + 1)
        End If
      Next
    End If
    DeleteSubLvl = sTxt
  End Function

  ''' <summary>
  ''' Collects DATE and, with GedVal.chkPlacOut, PLAC of an event. The date goes in front and the
  ''' place behind, giving "date  place" with a double blank that GetIndiHWC collapses.
  ''' </summary>
  Private Function GetSubLvlBCDB2(ByRef iB As Integer) As String
    Dim s3 As String = ""
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""

    Do While iB < iBuff - 1 AndAlso "2" <= CStr(sBuff(iB + 1)(0))                        ' '2' sub-level data
      iB += 1                                                               ' main buffer data index
      SplitTagMerkmal(sAttExcl, sAttTmp, sBuff(iB), " "c)
      Select Case sAttExcl
        Case "2 DATE"
          s3 = sAttTmp & " " & s3
        Case "2 PLAC"
          If GedVal.chkPlacOut.Checked Then s3 = s3 & " " & sAttTmp
      End Select
    Loop
    GetSubLvlBCDB2 = s3
  End Function

  ''' <summary>
  ''' Reorders a "¤"-joined FAM record by level-1 blocks; each block carries its sub-lines and the
  ''' header stays first. The bucket order is HUSB, WIFE, CHIL, REFN, MARR, DIV, NOTE, SOUR, RESI,
  ''' EVEN, ASSO, OBJE, other tags, underscore tags, CHAN. The other and underscore blocks are
  ''' sorted, and the result always ends with "¤".
  ''' </summary>
  Public Function SortGedDataF(ByVal sTxt As String) As String
    Dim x1(15) As String                                ' Sortierte GedcomWerte
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim j, jTst As Integer
    Dim sTmp() As String

    If sTxt.Length > 0 Then
      For j = 0 To 15
        x1(j) = ""
      Next

      ' "¤1 " is turned into "µ1 " so the split cuts before each level-1 line; a "µ" already in
      ' the text would split there too.
      sTmp = sTxt.Replace("¤1 ", "µ1 ").Split("µ"c)
      If sTmp.Length > 0 Then
        For jTst = 0 To sTmp.Length - 1
          If jTst = 0 Then
            x1(0) = sTmp(0)
          ElseIf sTmp(jTst).StartsWith("1 _") Then
            x1(14) &= "¤" & sTmp(jTst)
          Else

            SplitTagMerkmal(sAttExcl, sAttTmp, sTmp(jTst), "¤"c)

            Select Case sAttExcl
                ' +++++++++++++++++++
              Case "1 HUSB" : x1(1) &= "¤" & sTmp(jTst)
              Case "1 WIFE" : x1(2) &= "¤" & sTmp(jTst)
              Case "1 CHIL" : x1(3) &= "¤" & sTmp(jTst)

                ' +++++++++++++++++++
              Case "1 REFN" : x1(4) &= "¤" & sTmp(jTst)
              Case "1 MARR" : x1(5) &= "¤" & sTmp(jTst)
              Case "1 DIV" : x1(6) &= "¤" & sTmp(jTst)

                ' +++++++++++++++++++
              Case "1 NOTE" : x1(7) &= "¤" & sTmp(jTst)
              Case "1 SOUR" : x1(8) &= "¤" & sTmp(jTst)

                ' +++++++++++++++++++
              Case "1 RESI" : x1(9) &= "¤" & sTmp(jTst)

                ' +++++++++++++++++++
              Case "1 EVEN" : x1(10) &= "¤" & sTmp(jTst)
              Case "1 ASSO" : x1(11) &= "¤" & sTmp(jTst)

                ' +++++++++++++++++++
              Case "1 OBJE" : x1(12) &= "¤" & sTmp(jTst)

                ' +++++++++++++++++++
              Case "1 CHAN" : x1(15) &= "¤" & sTmp(jTst)

              Case Else : x1(13) &= "¤" & sTmp(jTst)
            End Select
          End If

        Next
      End If

      ' Only the mixed buckets are sorted; the named buckets keep the file order of their blocks.
      If x1(13).Length > 0 Then
        SortGedDataX(x1(13))
      End If
      If x1(14).Length > 0 Then
        SortGedDataX(x1(14))
      End If
      sTxt = x1(0)
      For j = 1 To 15
        If x1(j).Length > 0 Then sTxt &= x1(j)
      Next
    End If

    SortGedDataF = sTxt & IIf(sTxt.EndsWith("¤"), "", "¤")   ' Gedcom-Fam
  End Function

  ''' <summary>
  ''' INDI counterpart of SortGedDataF with the bucket order listed at x1: underscore tags go to
  ''' bucket 19 and unmatched tags to bucket 18, and both of these are sorted.
  ''' </summary>
  Public Function SortGedDataI(ByVal sTxt As String) As String
    Dim x1(22) As String         ' (0= Konstante, 1=Name, 2=Sex, 3=Refn, 4=Birt, 5=Chr, 6=Deat, 7=Buri, 8=Reli, 9=Occu, 10=Note, 11=Sour, 12=Addr, 13=Resi, 14=Even, 15=Fact, 16=Asso, 17=Obje, 18=other, 19=user tags, 20=Fams, 21=Famc, 22=Chan)
    Dim sAttExcl As String = ""
    Dim sAttTmp As String = ""
    Dim j, jTst As Integer
    Dim sTmp() As String

    If sTxt.Length > 0 Then
      For j = 0 To 22
        x1(j) = ""
      Next

      sTmp = sTxt.Replace("¤1 ", "µ1 ").Split("µ"c)
      If sTmp.Length > 0 Then
        For jTst = 0 To sTmp.Length - 1
          If jTst = 0 Then
            x1(0) = sTmp(0)
          ElseIf sTmp(jTst).StartsWith("1 _") Then
            x1(19) &= "¤" & sTmp(jTst)
          Else

            SplitTagMerkmal(sAttExcl, sAttTmp, sTmp(jTst), "¤"c)

            Select Case sAttExcl
                ' +++++++++++++++++++
              Case "1 NAME" : x1(1) &= "¤" & sTmp(jTst)
              Case "1 SEX" : x1(2) &= "¤" & sTmp(jTst)
                ' +++++++++++++++++++
              Case "1 REFN" : x1(3) &= "¤" & sTmp(jTst)
                ' +++++++++++++++++++
              Case "1 BIRT" : x1(4) &= "¤" & sTmp(jTst)
              Case "1 CHR" : x1(5) &= "¤" & sTmp(jTst)
              Case "1 DEAT" : x1(6) &= "¤" & sTmp(jTst)
              Case "1 BURI" : x1(7) &= "¤" & sTmp(jTst)
                ' +++++++++++++++++++
              Case "1 RELI" : x1(8) &= "¤" & sTmp(jTst)
                ' +++++++++++++++++++
              Case "1 OCCU" : x1(9) &= "¤" & sTmp(jTst)
                ' +++++++++++++++++++
              Case "1 NOTE" : x1(10) &= "¤" & sTmp(jTst)
              Case "1 SOUR" : x1(11) &= "¤" & sTmp(jTst)
              Case "1 ADDR" : x1(12) &= "¤" & sTmp(jTst)
              Case "1 RESI" : x1(13) &= "¤" & sTmp(jTst)
                ' +++++++++++++++++++
              Case "1 EVEN" : x1(14) &= "¤" & sTmp(jTst)
              Case "1 FACT" : x1(15) &= "¤" & sTmp(jTst)
              Case "1 ASSO" : x1(16) &= "¤" & sTmp(jTst)
              Case "1 OBJE" : x1(17) &= "¤" & sTmp(jTst)

                ' +++++++++++++++++++
              Case "1 FAMS" : x1(20) &= "¤" & sTmp(jTst)

                ' +++++++++++++++++++
              Case "1 FAMC" : x1(21) &= "¤" & sTmp(jTst)

                ' +++++++++++++++++++
              Case "1 CHAN" : x1(22) &= "¤" & sTmp(jTst)

              Case Else : x1(18) &= "¤" & sTmp(jTst)
            End Select
          End If

        Next
      End If

      If x1(18).Length > 0 Then
        SortGedDataX(x1(18))
      End If
      If x1(19).Length > 0 Then
        SortGedDataX(x1(19))
      End If
      sTxt = x1(0)
      For j = 1 To 22
        If x1(j).Length > 0 Then sTxt &= x1(j)
      Next
    End If

    SortGedDataI = sTxt & IIf(sTxt.EndsWith("¤"), "", "¤")   ' Gedcom-Indi
  End Function

  ''' <summary>
  ''' Sorts the level-1 blocks of a bucket string that starts with "¤" and rebuilds it with the
  ''' leading "¤"; a single block is left as it is.
  ''' </summary>
  Public Sub SortGedDataX(ByRef sTxt As String)
    Dim tmD() As String
    tmD = sTxt.Substring(1).Replace("¤1 ", "µ1 ").Split("µ"c)
    If tmD.Length > 1 Then
      GedVal.Base.SortString_1Dbu(tmD, 0, tmD.Length - 1)
      sTxt = "¤" & Join(tmD, "¤")
    End If
  End Sub

  ''' <summary>
  ''' Writes one error line at once: line number padded to seven, reference, " c&gt; " with the
  ''' extra text, " c&gt; " before rec when rec is given, then the FindName suffix for the record in
  ''' sBuff. The first error also writes a header and a separator, and the count in GedVal.txtId is
  ''' updated.
  ''' </summary>
  Private Sub WriteLogR(ByVal line As Integer, ByVal sRecRef As String, ByVal sAdd As String, ByVal rec As String, Optional ByVal c As String = "-")
    ' Satzweises Logging mit Add-String für individuellen Fehlertext

    Dim xrfTxt As String = " " + c + "> "
    Dim lnkxRef As String = FindName()

    If GedVal.iLogG = 0 Then
      GedVal.WriteOut(GedVal.lMs(16), False)
      GedVal.WriteOut("-".PadRight(95, "-"c), False)
    End If

    GedVal.iLogG += 1
    GedVal.txtId.Text = (GedVal.lMs(96) & GedVal.iLogG.ToString("#,##0"))
    sAdd = IIf(sAdd.Length = 0, "", xrfTxt & sAdd) & IIf(rec = "", "", xrfTxt)
    GedVal.WriteOut(line.ToString().PadLeft(7, " "c) & ": " & sRecRef & sAdd & rec & lnkxRef, False)
  End Sub

  ''' <summary>
  ''' Formats a finding and adds it to the list selected by typ for later output; GedVal.kLogA
  ''' counts all of them. Types 7 and 8 already carry their line text in rec, while the others get
  ''' "line:  xRef -&gt; rec" plus the FindName suffix. A typ outside 0 to 9 is counted but stored
  ''' nowhere.
  ''' </summary>
  Private Sub AddLogR(ByVal line As Integer, ByVal typ As Byte, ByVal rec As String)
    ' Add an entry to the error list of the given type for later output
    Dim xrfTxt As String = " -> "
    Dim lnkxRef As String = FindName()
    Dim s6 As String = ""

    GedVal.kLogA += 1

    Select Case typ
      Case 7, 8   ' missing or invalid text: line info is already in rec
        s6 = s6 & rec & lnkxRef
      Case Else
        s6 = IIf(rec = "", "", xrfTxt)
        s6 = line.ToString().PadLeft(7, " "c) & ":  " & xRef & s6 & rec & lnkxRef
    End Select

    If s6.Length > 0 Then
      Select Case typ
        Case 0 : GedVal.arrMultTagI.Add(s6)              ' Multiple tag in non-common record
        Case 1 : GedVal.arrMultTagF.Add(s6)
        Case 2 : GedVal.arrMissTagI.Add(s6)              ' Missing tag in non-common record
        Case 3 : GedVal.arrMissTagF.Add(s6)
        Case 4 : GedVal.arrSpecTag.Add(s6)               ' Forbidden special tag in buffer (e.g. tag or value)
        Case 5 : GedVal.arrMissType.Add(s6)              ' Missing type/subtag in non-common record
        Case 6 : GedVal.arrMissSubTag.Add(s6)            ' Missing sub-tag (structure error)
        Case 7 : GedVal.arrMissText.Add(s6)              ' Missing text in non-common record
        Case 8 : GedVal.arrInvText.Add(s6)              ' Invalid text in non-common record
        Case 9 : GedVal.arrFilePath.Add(s6)             ' Windows/Mac file path in Gedcom file 
      End Select
    End If
  End Sub

End Class
