' Reads a GEDCOM-style text file, groups its lines into level-0 records, counts the records of
' each type and pulls name, date and place values of individuals into shared arrays for duplicate
' checks. GetGedData is the entry point. It resets shared state, may ask the user when two
' character sets differ, and counts INDI records in a first pass. ReadGedData then buffers lines
' in sBuff until the next level-0 line, handles the finished record by its type code bRtyp, and
' lets FindRtyp classify the new one. Helpers normalise dates, places and names and report
' problems through WriteLogR, which counts them in iLogG. The sort helpers reorder the level-1
' blocks of a record joined with GedDup.sLvCs into a fixed tag order.
Imports GedcomDupli.GedDup

Partial Public Class GedEin
  Const iCntGedVis As Int32 = 50000

  Dim sTxt As String
  Dim xRef As String '--- X-Ref
  ''' <summary>
  ''' Position of the input line last read, where the first line is 1; GetIndiFamCnt briefly sets it
  ''' to iCntGedMax(bComp2Ged) before ReadGedData resets it.
  ''' </summary>
  Dim iCntGed As Int32 '--- gültige Records gesamt
  Dim iIncI As Int32 '--- Inc für Dateigrösse
  Dim iIncDI As Int32 '--- Inc für Dateigrösse

  ''' <summary>
  ''' Type code from FindRtyp: 0 to 9 for known and user record types, 20 for an unlisted @-record,
  ''' 21 for a level-0 line without "@", 98 before the first record and 99 for the trailer.
  ''' </summary>
  Dim bRtyp As Int32 '--- Record Typ einer 0 TYP
  ''' <summary>
  ''' sBuff(0) is the level-0 line of the buffered record and sBuff(1 To iBuff-1) its sub-lines;
  ''' iMaxBuf is the array's upper bound and grows in steps of 30.
  ''' </summary>
  Dim iBuff As Int32 '--- Member size of sBuff: max iBuff-1
  Dim iMaxBuf As Int32 '--- Member size of sBuff
  Dim sBuff() As String '--- Buffer for Records
  Dim sFrst As String '--- 1st line of each record

  Const iRecMax As Int32 = 9 '--- bis 9 können in einer Ged User-Records sein 
  Dim iRecAddTyp As Int32 '--- Counter wie viele Typen momentan im Array
  ''' <summary>
  ''' Counts per type code: slots 0 to 4 are fixed types, and slots 5 to 9 belong to user record
  ''' types that CheckUserRec enters into sRecN in order of first appearance.
  ''' </summary>
  ReadOnly iAnzN(iRecMax) As Int32

  Dim sAssoDat As String
  ''' <summary>
  ''' Text lines for repeated DATE or PLAC tags of one event, plus free-text dates, collected while
  ''' reading and listed after the summary.
  ''' </summary>
  Dim aMultTagList As New ArrayList()
  Dim aDateListTxt As New ArrayList()
  Dim dDat As Date
  ''' <summary>
  ''' When set, a date that Base.Build1DatePre flags with any error is stored as 0000.00.00.
  ''' </summary>
  Dim boDatExakt As Boolean

  Public Sub GetGedData(ByVal sDatFile As String)
    ' Both counters must start at zero: GetIndiFamCnt only adds to iAnzI.
    iRecId = 0
    iAnzI = 0

    boDatExakt = False
    If GedDup.chkDupDate.Checked AndAlso GedDup.chkDupDateExakt.Checked Then boDatExakt = True

    aInR.Clear() '--- wird beim Lesen der Records aufgebaut
    aDateListTxt.Clear()
    aMultTagList.Clear()
    boInitFam = True
    ' Starts with 31 columns; the columns of sDaI, iDaI and boDaI are indexed by iRecId.
    iMaxId = 30 '--- noch nicht gelesen und ermittelt

    ReDim sDaI(bsDaI, iMaxId)
    ReDim iDaI(biDaI, iMaxId)
    ReDim boDaI(bboDaI, iMaxId)

    For i As Int32 = 0 To iRecMax
      iAnzN(i) = 0
    Next
    iRecAddTyp = 5
    ' Clears user type names from an earlier file, so FindRtyp cannot match types this file does
    ' not contain.
    For i As Integer = iRecAddTyp To iRecMax : sRecN(i) = "" : Next
    iMaxBuf = 30
    ReDim sBuff(iMaxBuf)

    '-------------------------------------------------------
    If boComp2Ged Then
      ' When the two character sets differ, answering Yes aborts the run with boGedErr set.
      If bCharSet(0) <> bCharSet(1) Then
        If sCharSet(0) IsNot Nothing AndAlso sCharSet(1) IsNot Nothing Then
          Dim antwort As DialogResult = MessageBox.Show(Base.InsDat(lMs(42), sCharSet(0), sCharSet(1), "", ""), lMs(41), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
          If antwort = DialogResult.Yes Then
            GedDup.WriteTss(lMb(26)) '--- Der Vorgang wurde abgebrochen.
            boGedErr = True : Exit Sub
          End If
        End If
      End If
    End If
    '-------------------------------------------------------

    GetIndiFamCnt(sDatFile) '--- im Kopf schon mal die Anzahl I von Ged-read bestimmen

    Dim sErg As String
    Dim iX1, iX2 As Int32
    If Not boGedErr Then
      ReadGedData(sDatFile)
      '--- alle Id's sortieren
      aRecIds.Sort()
      ' iX2 counts repeated event tags and iX1 counts free-text dates.
      iX2 = aMultTagList.Count
      iX1 = aDateListTxt.Count
      sErg = lMb(31) & iCntGed.ToString("#,##0") & vbNewLine & lMb(32) & iLogG.ToString("#,##0") & IIf(iX1 > 0, lMb(56) & iX1.ToString("#,##0"), "") & vbNewLine & lMs(7) '--- Gelesen: , Fehler: 
      ' Types 0 to 4 are always listed, even at zero; user types 5 to 9 are listed only when at
      ' least one record was counted.
      For ir As Int32 = 0 To 4
        sErg &= iAnzN(ir).ToString("#,##0") & " " & sRecN(ir) & ", "
      Next
      For ir As Int32 = 5 To iRecMax
        If iAnzN(ir) > 0 Then
          sErg &= iAnzN(ir).ToString("#,##0") & " " & sRecN(ir) & ", "
        End If
      Next
      If sErg.EndsWith(", ") Then sErg = sErg.Substring(0, sErg.Length - 2)
      GedDup.cmdEditLog.Enabled = True : GedDup.Merge.cmdEditLog.Enabled = True : GedDup.Sync.cmdEditLog.Enabled = True
      GedDup.cmdDelLog.Enabled = True
      GedDup.WriteOut(sErg)

      ' The error total adds kLogG to the errors WriteLogR counted in iLogG.
      sLog = lMs(96) & CStr(iLogG + kLogG) & IIf(iX1 > 0, lMs(101) & CStr(iX1), "") & IIf(iX2 > 0, lMs(100) & CStr(iX2), "") '--- Echte Fehler: 

      If iX1 > 0 Then
        If GedDup.chkDateListTxt.Checked Then
          GedDup.WriteOut(lMb(55) & "-".PadRight(65, "-"c))
          For i As Int32 = 0 To iX1 - 1
            GedDup.WriteOut(CStr(aDateListTxt(i)))
          Next
          GedDup.WriteOut(Base.InsDat(lMb(50), CStr(aDateListTxt.Count), "", "", "")) '--- Anzahl: 
        End If
        aDateListTxt.Clear()
      End If

      If iX2 > 0 Then
        If GedDup.chkMultTagList.Checked Then
          GedDup.WriteOut(lMs(30) & "-".PadRight(65, "-"c))
          For i As Int32 = 0 To iX2 - 1
            GedDup.WriteOut(CStr(aMultTagList(i)))
          Next
          GedDup.WriteOut(Base.InsDat(lMb(50), CStr(aMultTagList.Count), "", "", "")) '--- Anzahl: 
        End If
        aDateListTxt.Clear()
      End If

      GedDup.txtId.Text = sLog
      GedDup.Refresh()
    End If
    ' boGedErr can come from the charset prompt or from reading; the log file is closed before
    ' leaving.
    If boGedErr Then
      GedDup.WriteTss(lMs(3)) '--- Fehler
      oLogFile.Close() : Exit Sub
    End If

    GedDup.WriteTss("")
    '--- ALLE bisherigen LOG an dieser Stelle: Alle ged-Einlese-Áusgaben
    If bComp2Ged = 0 Then
      ' On the first file only, any logged error or free-text date asks the user whether to go on;
      ' No aborts and leaves boGedErr set.
      If iLogG + kLogG + iX1 > 0 Then
        sErg = IIf(iX1 > 0, Base.InsDat(lMb(53), CStr(iX1), "", "", ""), "")
        sErg = Base.InsDat(lMs(13), CStr(iLogG + kLogG), sErg, "", "") '--- Achtung: Im Log-Datei (LOG.txt: ## Fehler aufgetreten!)
        Dim antwort As DialogResult = MessageBox.Show(sErg, lMs(93), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If antwort = DialogResult.No Then
          GedDup.WriteTss(lMb(26)) '--- Der Vorgang wurde abgebrochen.
          boGedErr = True
          oLogFile.Close()
          GedDup.cmdSchliessen.Focus()
          Exit Sub
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Enters the tag name of a new @-record into the first free sRecN slot from 5 up; once slot 9 is
  ''' taken, later unknown types are not entered and FindRtyp returns 20 for them.
  ''' </summary>
  Private Sub CheckUserRec(ByVal rec As String)
    Dim sTyp As String = Base.GetRecName(rec)
    If Array.IndexOf(sRecN, sTyp) >= 0 Then Exit Sub '--- allready in list
    If iRecAddTyp > iRecMax Then Exit Sub '--- kein Platz mehr für weitere Typen
    sRecN(iRecAddTyp) = sTyp : iRecAddTyp += 1
  End Sub '--- CheckUserRec()

  Private Function FindRtyp() As Int32
    '--- Record Beginn / Ende finden
    '--- Eine Record fängt (normalweise) mit "0 @..@ ??? " an
    '--- Eine Record muß mit sFrst beginnen und von einer Lv=0 Zeile beendet werden
    '--- Eine Lv=-1 ist Fehlercode

    iMaxBuf = 30
    If sBuff.Length <> iMaxBuf Then ReDim sBuff(iMaxBuf)
    sBuff(0) = sFrst
    iBuff = 1

    Dim ret As Int32
    If sFrst Like "0 @*@ INDI*" Then
      ret = 0
    ElseIf sFrst Like "0 @*@ FAM*" Then
      ret = 1
    ElseIf sFrst Like "0 @*@ NOTE*" Then
      ret = 2
    ElseIf sFrst Like "0 @*@ SNOTE*" Then
      ret = 2
    ElseIf sFrst Like "0 @*@ SOUR*" Then
      ret = 3
    ElseIf sFrst Like "0 @*@ OBJE*" Then
      ret = 4
    ElseIf sFrst.StartsWith("0 TRLR") Then
      ret = 99
    ElseIf sFrst.StartsWith("0 @") Then
      '--- Suche ob user-typ
      CheckUserRec(sFrst)
      ' Filled user slots always come before empty ones, so an empty slot can only be tested after
      ' every filled slot has failed to match.
      If sFrst Like "0 @*@ " & sRecN(5) & "*" Then
        ret = 5
      ElseIf sFrst Like "0 @*@ " & sRecN(6) & "*" Then
        ret = 6
      ElseIf sFrst Like "0 @*@ " & sRecN(7) & "*" Then
        ret = 7
      ElseIf sFrst Like "0 @*@ " & sRecN(8) & "*" Then
        ret = 8
      ElseIf sFrst Like "0 @*@ " & sRecN(9) & "*" Then
        ret = 9
      Else
        ret = 20
      End If
    Else
      ret = 21
    End If
    Return ret

  End Function '--- FindRtyp

  ''' <summary>
  ''' Opens the file with the UTF-8 flag of the current file and reads the first line as the opening
  ''' level-0 line. It returns the second line, so the loop in ReadGedData starts with a line to
  ''' handle. bRtyp 98 matches no case in the dispatch, so this first record is not counted.
  ''' </summary>
  Private Function InitGedRead(sGedFile As String) As String

    oFiR = Base.FileOpen4Read(sGedFile, boGedUtf8(bComp2Ged))

    sTxt = oFiR.ReadLine().Trim()
    iCntGed = 1

    bRtyp = 98 '--- Start aller Records, wenn der trotzdem kommt => Fehlerauslöser
    sFrst = sTxt '--- erste Zeile der Record
    sBuff(0) = sFrst
    iBuff = 1
    Dim sLine As String = oFiR.ReadLine
    Return sLine
  End Function

  ''' <summary>
  ''' Reads all lines after the first. A level-0 line closes the buffered record: its type bRtyp
  ''' picks the handling, and then FindRtyp classifies the new line. Any other valid line is added
  ''' to sBuff.
  ''' </summary>
  Private Sub ReadGedData(ByVal sGedFile As String)

    Dim I1 As Int32
    Const Kpt As Int32 = 1000
    Dim sLine As String
    Dim Lv0Id As String = ""
    Dim i2 As Int32

    aAssoDat.Clear()
    aAssoId.Clear()

    ' The step sizes depend on the INDI count from GetIndiFamCnt; for example 8,000 individuals
    ' give 5000 and 400.
    If iAnzI > 15000 Then
      iIncI = 15000 : iIncDI = 1500
    ElseIf iAnzI > 5000 Then
      iIncI = 5000 : iIncDI = 400
    ElseIf iAnzI > 1000 Then
      iIncI = 1000 : iIncDI = 100
    Else
      iIncI = 500 : iIncDI = 50
    End If

    ' i2 keeps the value set by GetIndiFamCnt and is shown next to the running count; InitGedRead
    ' then resets iCntGed to 1.
    i2 = iCntGed
    GedDup.PrbInit(iCntGed, iCntGedVis)

    '-----------------------------------------------------------------------------------
    sLine = InitGedRead(sGedFile)
    Do
      ' At end of file only the progress is updated; the record still in the buffer, normally the
      ' trailer, is not passed through the dispatch.
      If sLine Is Nothing Then
        GedDup.WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & i2.ToString("#,##0") & ")")
        GedDup.prbMain.Value = Math.Min(iCntGed, GedDup.prbMain.Maximum) : System.Windows.Forms.Application.DoEvents()
        Exit Do
      End If
      sLine = sLine.Trim()
      ' After this, iCntGed is the position of sLine in the input, blank lines included.
      iCntGed += 1
      '--- Display progress
      If iCntGed Mod Kpt = 0 Then
        GedDup.WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & i2.ToString("#,##0") & ")") '--- Gelesen: 
        GedDup.prbMain.Value = Math.Min(iCntGed, GedDup.prbMain.Maximum) : System.Windows.Forms.Application.DoEvents()
      End If

      If sLine.Length = 0 Then
      ElseIf sLine Like "#" Then
        WriteLogR(iCntGed, sLine, lMb(38) & lMb(86), "") '--- Unerlaubtes Zeichen!
      ElseIf Not sLine Like "# [@_A-Z]*" Then
        WriteLogR(iCntGed, sLine, lMb(38) & lMb(76), "") '--- Nicht erlaubte LV/Tag Kombination
      ElseIf sLine.StartsWith("0") Then
        sFrst = sLine
        I1 = sBuff(0).IndexOf("@ ")
        ' For "0 @I12@ INDI", IndexOf("@ ") is 6 and Substring(2, 5) gives "@I12@"; lines such as
        ' "0 HEAD" give an empty xRef.
        If I1 < 2 Then xRef = "" Else xRef = sBuff(0).Substring(2, I1 - 1) '--- X-Ref
        sAssoDat = ""
        '-------------------
        '-------------------
        Select Case bRtyp
          Case 0
            ' Lv0Id keeps the level-0 line of the last accepted individual; an identical line is
            ' logged at the start of its record and that record is skipped.
            If Lv0Id = sBuff(0) Then '--- doppeltes Vorkommen, nur zweites Vorkommen löschen! Würde sonst zwei verschiedene Logs verursachen.
              WriteLogR(iCntGed - iBuff, xRef, lMs(93), lMs(22)) '--- Fehler:  Records mit der ID sind schon vorhanden.(ignoriert)
            Else
              iAnzN(bRtyp) += 1 : sAssoDat = ""
              ' iRecId is advanced only after PrepRecIndiData, so during that call it indexes the
              ' current individual's column.
              PrepRecIndiData() : iRecId += 1 : Lv0Id = sBuff(0)
            End If
          Case 1
            iAnzN(bRtyp) += 1
          Case 2
            iAnzN(bRtyp) += 1
          Case 3
            iAnzN(bRtyp) += 1
          Case 4 To 9
            iAnzN(bRtyp) += 1
          Case 99
            '--- Falls dieser Record behalten werden soll => neu generieren TRLR
        End Select

        ' Must come after the dispatch, because FindRtyp overwrites sBuff(0) with the new level-0
        ' line.
        bRtyp = FindRtyp()
        If boGedErr Then oFiR.Close() : Exit Sub
      Else
        ' Grows the buffer by 30 entries and keeps the lines already stored.
        If iBuff >= iMaxBuf Then
          iMaxBuf += 30
          ReDim Preserve sBuff(iMaxBuf)
        End If
        ' TrimEnd removes every trailing comma once a line ends with two, e.g. "2 PLAC Berlin,,,"
        ' becomes "2 PLAC Berlin"; a single trailing comma is kept.
        sBuff(iBuff) = IIf(sLine.EndsWith(",,"), sLine.TrimEnd(","c), sLine)
        iBuff += 1
      End If
      sLine = oFiR.ReadLine()
    Loop

    GedDup.prbMain.Visible = False
    oFiR.Close()

  End Sub

  ''' <summary>
  ''' First pass over the file, opened with the system default encoding: it counts only level-0 INDI
  ''' lines into iAnzI, which ReadGedData uses to choose its step sizes.
  ''' </summary>
  Private Sub GetIndiFamCnt(ByVal sGedFile As String)
    iCntGed = iCntGedMax(bComp2Ged)
    oFiR = New IO.StreamReader(sGedFile, System.Text.Encoding.Default)
    sTxt = oFiR.ReadLine
    GedDup.WriteTss(lMb(58)) '--- Bearbeitung der Sätze: 
    System.Windows.Forms.Application.DoEvents()
    '-----------------------------------------------------------------------------------
    Do While sTxt IsNot Nothing
      If sTxt.StartsWith("0") Then
        '--- Individuen zählen
        If sTxt Like "0 @*@ INDI*" Then iAnzI += 1
      End If
      sTxt = oFiR.ReadLine()
    Loop
    oFiR.Close()
  End Sub
  ''' <summary>
  ''' Walks the sub-lines of the event at sBuff(iB) while their level character is at least cLvl,
  ''' leaving iB on the last one. The first DATE and PLAC go into sDaI columns 2+typ*2 and 3+typ*2
  ''' of iRecId. A DATE is parsed only while its column still holds 0000.00.00, and a PLAC is stored
  ''' only while its column is empty.
  ''' </summary>
  Private Sub GetSubLvlBCDB(ByVal cLvl As Char, ByVal sLvl As String, ByVal typ As Int32, ByRef iB As Int32)

    '--- typ=0..3: Individual 0=Basis, 1=Birth, 2=Chris, 3=Baptism, 4=Death, 5=Burial
    '---       : Famil 0=Basis
    Dim s1 As String = ""
    Dim s2 As String = ""
    Dim i1 As Int32

    Dim W1 As Boolean = False
    ' Index 0 or 1 lists repeats for every typ, 2 only for typ 0 and 1, and 3 only for typ above
    ' 1.
    Select Case GedDup.cmbDupDateTyp.SelectedIndex
      Case Is < 2 : W1 = True
      Case 2 : If typ < 2 Then W1 = True
      Case 3 : If typ > 1 Then W1 = True
    End Select

    Dim boMultiDate As Boolean = W1
    '--- 2 DATE 27 JUL 1974     <= ein DATE pro Typ
    '--- 2 PLAC Kapstadt, Süd-Afrika
    While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
      ' Examples: typ 0 uses columns 2 and 3, typ 3 uses 8 and 9.
      iB += 1 : SplitTagMerkmal(s1, s2, sBuff(iB)) : i1 = 2 + typ * 2

      If s1 = "2 DATE" Then
        '------------------------------------------------
        If sDaI(i1, iRecId) = "0000.00.00" Then
          Get1DateEP(s2, i1, typ, sLvl, iB)
        Else
          If boMultiDate Then
            aMultTagList.Add((iCntGed - (iBuff - iB)).ToString.PadLeft(7, " "c) & ": " & sBuff(0).Substring(2, sBuff(0).IndexOf("@ ") - 1) & " -> " & sLvl & " -> " & sBuff(iB) & GetName())
          End If
        End If
        '------------------------------------------------
      ElseIf s1 = "2 PLAC" Then
        '------------------------------------------------
        If sDaI(1 + i1, iRecId) = "" Then
          ' The place is first reduced by BuildPlac and then passed through Base.Text1Ucase.
          sDaI(1 + i1, iRecId) = Base.Text1Ucase(BuildPlac(s2), False) '--- keine Filterung auf CSL-Bdtyp, weil von EingabePrgs oft falsch gehandelt/abgespeichert! kein: Base.GetCsl
        Else
          If boMultiDate Then
            aMultTagList.Add((iCntGed - (iBuff - iB)).ToString.PadLeft(7, " "c) & ": " & sBuff(0).Substring(2, sBuff(0).IndexOf("@ ") - 1) & " -> " & sLvl & " -> " & sBuff(iB) & GetName())
          End If
        End If
      End If
    End While

  End Sub

  ''' <summary>
  ''' Looks for a "1 NAME " line among sBuff(1) to sBuff(5) only and returns its value as "
  ''' [value]", or an empty string.
  ''' </summary>
  Private Function GetName() As String
    Dim s As String = ""
    For i As Int32 = 1 To Math.Min(5, iBuff - 1)
      If sBuff(i).ToString.StartsWith("1 NAME ") Then s = "  [" & sBuff(i).ToString.Substring(7) & "]" : Exit For
    Next
    Return s
  End Function

  ''' <summary>
  ''' Converts a DATE value with Base.Build1DatePre into "####.##.##" form and writes it to column j
  ''' only for typ 0 to 3. Empty, non-matching or, in exact mode, flagged dates become 0000.00.00.
  ''' Problems are logged, but the result is still stored.
  ''' </summary>
  Private Sub Get1DateEP(ByVal sDat As String, ByVal j As Int32, ByVal typ As Int32, ByVal sLvl As String, ByVal iB As Int32)
    '--- DATE 27 JUL 1974

    Dim sStrDat As String
    Dim bytErr As Byte = 0
    sDat = Base.RemMultBlank(sDat.Trim()) '--- Mehrere Blanks zu einem Blank
    If GedDup.chkEli_Date.Checked Then
      sDat = Base.RemEnclText(sDat, "(")
    End If

    If sDat.Length = 0 Then
      sStrDat = "0000.00.00"
    Else

      If Base.IsDateFreitext(sDat) Then
        aDateListTxt.Add(((iCntGed - (iBuff - iB)).ToString.PadLeft(7, " "c) & ": " & xRef & " -> " & sLvl & " => " & sBuff(iB)))
      End If

      Dim boMMDD As Boolean
      sStrDat = Base.Build1DatePre(sDat, boMMDD, bytErr, True, ".")

      ' Any result not shaped like four digits, two digits and two digits is treated as no date.
      If Not sStrDat Like "####.##.##" Then sStrDat = "0000.00.00"
      If boDatExakt Then
        If bytErr > 0 Then sStrDat = "0000.00.00"
      End If

      If boMMDD = False Then
        WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & lMs(217) & sStrDat & IIf(sStrDat = "0000.00.00", " ##", "")) '--- kein gültges Datum!
      Else
        ' Only months above 12 or days above 28 are tested; if conversion to Date throws, as for
        ' "1974.02.30", the date is logged as not a real calendar date.
        If sStrDat.Substring(5, 2) > "12" OrElse sStrDat.Substring(8, 2) > "28" Then
          '--- prüfen ob clndr-datum
          Try
            dDat = CType(sStrDat, Date)
          Catch ex As Exception
            WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & lMs(216) & sStrDat) '--- Datum kalendarisch nicht korrekt Datum: 
          End Try
        End If
      End If

      ' A year after thisYear is logged, but the date is still kept.
      If sStrDat.Substring(0, 4) > thisYear Then WriteLogR(iCntGed - (iBuff - iB), xRef, sLvl, sBuff(iB) & " (>" & thisYear & ")")

    End If

    If typ <= 3 Then sDaI(j, iRecId) = sStrDat

  End Sub

  ''' <summary>
  ''' Splits a NAME value "Given /Surname/" into sDaI column 0 for the given names and column 1 for
  ''' the surname. Text after the second slash is dropped, and a value without a slash becomes all
  ''' given names. It then removes the configured substrings, blanks values on the skip list, copies
  ''' the surname to column 13 and finally adjusts the case.
  ''' </summary>
  Private Sub BuildName(ByVal att As String)

    att = Base.RemMultBlank(att)
    Dim i1 As Int32 = att.IndexOf("/")
    If i1 < 0 Then
      sDaI(0, iRecId) = att.Trim()
      sDaI(1, iRecId) = ""
    Else
      If i1 = 0 Then sDaI(0, iRecId) = "" Else sDaI(0, iRecId) = att.Substring(0, i1).Trim()
      att = att.Substring(i1 + 1)
      Dim i2 As Int32 = att.IndexOf("/")
      If i2 < 0 Then sDaI(1, iRecId) = att.Trim() Else sDaI(1, iRecId) = att.Substring(0, i2).Trim()
    End If

    Dim i As Int32

    If GedDup.chkEli_Vn.Checked Then
      '--- für 0 Vorname
      For i = 0 To iEliVn - 1
        sDaI(0, iRecId) = sDaI(0, iRecId).Replace(CType(sEliVn(i), String), "")
      Next
      sDaI(0, iRecId) = Base.RemMultBlank(sDaI(0, iRecId)).Trim()
    End If

    If GedDup.chkEli_Nn.Checked Then
      '--- für 1 Nachname
      For i = 0 To iEliNn - 1
        sDaI(1, iRecId) = sDaI(1, iRecId).Replace(CType(sEliNn(i), String), "")
      Next
      sDaI(1, iRecId) = Base.RemMultBlank(sDaI(1, iRecId)).Trim()
    End If

    '--- Namen zu benutzen?
    If aNameSkip.BinarySearch(sDaI(0, iRecId)) > -1 Then sDaI(0, iRecId) = ""
    If aNameSkip.BinarySearch(sDaI(1, iRecId)) > -1 Then sDaI(1, iRecId) = ""

    '--- Für Suchen:
    If GedDup.chkDupNnam.Checked Then sDaI(13, iRecId) = sDaI(1, iRecId) '--- Nachname
    If GedDup.chkVnRepRom.Checked OrElse GedDup.chkVnDelNbr.Checked Then
      sDaI(0, iRecId) = ConvertVnNbr(sDaI(0, iRecId))
    End If

    '--- nur für Ausgabe in Datei!!
    sDaI(0, iRecId) = Base.Text1Ucase(sDaI(0, iRecId), False)
    sDaI(1, iRecId) = Base.Text1Ucase(sDaI(1, iRecId), False)
  End Sub '--- BuildName

  ''' <summary>
  ''' Treats each blank-separated word without dots. Roman numerals become their value with
  ''' chkVnRepRom and are removed without it. With chkVnDelNbr, words that start with a digit and
  ''' are numeric are removed. If Base.IsRoemisch accepts "XII", then "Karl XII." gives "Karl 12"
  ''' with only chkVnRepRom and "Karl" with both options, since the 12 is removed afterwards.
  ''' </summary>
  Public Function ConvertVnNbr(ByVal sName As String) As String
    Dim vParts() As String = sName.Split(" "c)
    Dim i As Int32
    For i = 0 To vParts.GetUpperBound(0)
      vParts(i) = vParts(i).Trim().Trim("."c).Trim()
      If vParts(i).Length > 0 Then
        If Base.IsRoemisch(vParts(i)) Then
          If GedDup.chkVnRepRom.Checked Then
            vParts(i) = CStr(RomanToArabic(vParts(i)))
          Else
            vParts(i) = ""
          End If
        End If
        If GedDup.chkVnDelNbr.Checked Then
          ' "3rd" starts with a digit but is not numeric, so it is kept.
          If vParts(i).Length > 0 AndAlso vParts(i) Like "[0-9]*" AndAlso IsNumeric(vParts(i)) Then
            vParts(i) = "" : Continue For
          End If
        End If
      Else
        vParts(i) = ""
      End If
    Next
    ' Emptied words leave double blanks after Join; RemMultBlank collapses them.
    Return Base.RemMultBlank(Join(vParts, " ").Trim())
  End Function

  ''' <summary>
  ''' Adds each symbol's value. When a symbol is larger than the one before, twice the earlier value
  ''' is taken off, because that value was already added. Example: "XIV" gives 10, then 11, then
  ''' 11+5-2=14.
  ''' </summary>
  Private Function RomanToArabic(ByVal roman As String) As Int64
    Dim Value As Int64
    Dim LastValue As Int64 = 1000
    Dim sPart As String
    Dim s1 As Int64
    roman = roman.ToUpper()

    For i As Int32 = 1 To roman.Length
      sPart = Mid$(roman, i, 1)
      Select Case sPart
        Case "I" : s1 = 1
        Case "V" : s1 = 5
        Case "X" : s1 = 10
        Case "L" : s1 = 50
        Case "C" : s1 = 100
        Case "D" : s1 = 500
        Case "M" : s1 = 1000
      End Select

      If s1 > LastValue Then
        Value = Value + s1 - (2 * LastValue)
      Else
        Value = Value + s1
      End If
      LastValue = s1
    Next i
    Return Value
  End Function '--- RomanToArabic

  ''' <summary>
  ''' Removes the configured substrings and extra blanks. If a comma follows text, nudOptPlac 1
  ''' keeps only the part before the first comma; otherwise the commas are tidied. Example with
  ''' nudOptPlac 0: "Kapstadt ,,Süd-Afrika," becomes "Kapstadt,,Süd-Afrika", then
  ''' "Kapstadt,Süd-Afrika", then "Kapstadt, Süd-Afrika".
  ''' </summary>
  Public Function BuildPlac(ByVal att As String) As String

    Dim i2, iPos As Int32

    '--- Im PLAC nach den zu löschenden Texten suchen
    If GedDup.chkEli_On.Checked Then
      For i2 = 0 To iEliOn - 1
        att = att.Replace(CType(sEliOn(i2), String), "")
      Next
    End If
    att = Base.RemMultBlank(att) '--- Mehrere Blanks zu einem Blank
    iPos = att.IndexOf(",")
    If iPos > 0 Then
      If GedDup.nudOptPlac.Value = 1 Then
        att = att.Substring(0, iPos)
      Else
        If GedDup.nudOptPlac.Value > 0 Then att = Base.Reduce2Limit(att, GedDup.nudOptPlac.Value, ","c)
        att = att.TrimEnd().Replace(" ,", ",")
        att = att.TrimEnd(","c)
        iPos = att.IndexOf(",,")
        While iPos > 0 '--- Doppelkommata ersetzen!
          att = att.Remove(iPos, 1)
          iPos = att.IndexOf(",,")
        End While
        If att Like "*,[! ]*" Then
          '--- Sicherstellen dass nach jedem Komma ein Blank 
          '--- außer vorher steht schon ein Blank
          Dim s As String = att : att = ""
          ' Copies the text one comma at a time; a comma already followed by a blank is copied
          ' with it, and any other comma gets one blank added.
          While s.Length > 0
            iPos = s.IndexOf(",")
            If iPos = -1 Then att &= s : Exit While
            i2 = s.IndexOf(", ")
            If iPos = i2 Then
              att &= s.Substring(0, iPos + 2)
              s = s.Remove(0, iPos + 2)
            Else
              att &= s.Substring(0, iPos + 1) & " "
              s = s.Remove(0, iPos + 1)
            End If
          End While '--- Sicherstellen dass nach jedem Komma ein Blank 
        End If
      End If
    End If

    If aNameSkip.BinarySearch(att) > -1 Then att = ""
    Return att

  End Function '--- Attribut in Primäre Werte

  ''' <summary>
  ''' Leaves iB on the last following line whose first character, the level digit, is at least cLvl;
  ''' this relies on single-digit levels.
  ''' </summary>
  Private Sub SkipSubLvl(ByVal cLvl As Char, ByRef iB As Int32)
    While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
      iB += 1
    End While

  End Sub

  '---------------------------------------------------------------------------
  '---
  Private Sub SplitTagMerkmal(ByRef s1 As String, ByRef s2 As String, ByVal r As String, Optional ByVal cAlt As Char = Chr(&H20))
    s1 = r.Substring(2)
    Dim boConc As Boolean = s1.StartsWith("CONC  ")
    Dim iPos As Int32 = s1.IndexOf(" ")
    Dim iPosA As Int32
    If Not cAlt = Chr(&H20) Then
      iPosA = s1.IndexOf(cAlt)
      If iPos > 0 Then
        If iPosA > 0 Then iPos = Math.Min(iPos, s1.IndexOf(cAlt))
      Else
        iPos = iPosA
      End If
    End If
    If iPos < 0 Then s1 = r : s2 = "" : Exit Sub '--- Keine auswertbaren Texte gefunden
    s1 = r.Substring(0, iPos + 2)
    ' For CONC values only the one separating blank is removed, so leading blanks of the continued
    ' text stay.
    If boConc Then '--- Bei den CONC Nur ein Blank Abtrennung
      s2 = r.Substring(iPos + 3)
    Else
      s2 = r.Substring(iPos + 3).Trim() '--- 2/1 Blank geht sonst verloren
    End If
    ' With charset code 2 the value is passed through Base.Ansel2Ansi.
    Select Case bCharSet(bComp2Ged)
      Case 2
        s2 = Base.Ansel2Ansi(s2, 1)
    End Select
  End Sub

#Region "Sortierung und Indi-ArrayListe füllen"
  Private Sub BuildIndiFamArr(ByVal Rtyp As Byte)
    '--- am Ende einer  Record dem Indi-Array ein Indi anfügen
    '--- Lv=0 ermitteln
    If Rtyp = 0 Then '--- "INDI" Then
      '--- aIndiDatK wird nicht sortiert => anfügen
      aIndiDatK.Add(GetIndiHWC()) : aIndiIdK.Add(sBuff(0).Substring(0, sBuff(0).LastIndexOf(" INDI")).Substring(2))
    Else
      Dim sAtt As String = ""
      For i As Int32 = 0 To iBuff - 1
        If sBuff(i).StartsWith("2 PLAC") Then sBuff(i) = Base.RemMultBlank(sBuff(i))
        sAtt &= sBuff(i) & GedDup.sLvCs
      Next
      aFamDat.Add(DeleteSubLvl(SortGedDataF(sAtt.TrimEnd(GedDup.sLvcs)))) : aFamId.Add(sBuff(0).Substring(0, sBuff(0).LastIndexOf(" FAM")).Substring(2))
    End If

  End Sub '--- BuildIndiFamArr

  ''' <summary>
  ''' Puts the first NAME value at the front and follows it with sLvCs. Then comes " * " or " ~ "
  ''' for the first of BIRT, CHR or BAPM, and " + " or " = " for the first of DEAT or BURI, each
  ''' with its date and place. The loop variable i is passed by reference, so each event's sub-lines
  ''' are skipped.
  ''' </summary>
  Private Function GetIndiHWC() As String
    Dim IndiDat As String = ""
    Dim s1 As String = "", s2 As String = ""
    Dim i As Int32
    Dim boName As Boolean = True, boBirt As Boolean = True, boDeat As Boolean = True

    For i = 1 To iBuff - 1
      SplitTagMerkmal(s1, s2, sBuff(i))
      Select Case s1
        Case "1 NAME"
          If boName Then IndiDat = s2 & GedDup.sLvCs & IndiDat : boName = False '--- Name: Nur den ersten Namen
        Case "1 BIRT"
          If GedDup.chkBirtOut.Checked AndAlso boBirt Then IndiDat &= " * " & GetSubLvlBCDB2(i) : boBirt = False '--- Geb.: Nur das erste ! Ereignis
        Case "1 CHR", "1 BAPM"
          If GedDup.chkBirtOut.Checked AndAlso boBirt Then IndiDat &= " ~ " & GetSubLvlBCDB2(i) : boBirt = False '--- Ch/Bt: Nur das erste ! Ereignis
        Case "1 DEAT"
          If GedDup.chkDeatOut.Checked AndAlso boDeat Then IndiDat &= " + " & GetSubLvlBCDB2(i) : boDeat = False '--- Gest.: Nur das erste ! Ereignis
        Case "1 BURI"
          '--- Für Beerdigung muß es kein Todestag geben:
          If GedDup.chkDeatOut.Checked Then
            If boDeat Then IndiDat &= " = " & GetSubLvlBCDB2(i) : boDeat = False
            '--- Beerdigung nur eintragen, wenn kein Sterbedatum 
          End If
      End Select
    Next
    '--- Um 1 GedDup.sLvCs kürzen
    Return Base.RemMultBlank(IndiDat.TrimEnd(GedDup.sLvCs))
  End Function

  ''' <summary>
  ''' For each aChangeSkip entry, only its first occurrence is cut. The text is kept up to the first
  ''' character of the match and resumes at the next separator followed by "1 ", one character
  ''' further, which assumes a one-character separator. If no level-1 block follows, everything
  ''' after the match is dropped.
  ''' </summary>
  Private Function DeleteSubLvl(ByVal sTxt As String) As String
    Dim s2 As String, iStart As Int32

    '--------------------------------
    '--- delete specifc sub levels
    '--------------------------------
    Dim anzChg As Int32 = aChangeSkip.Count
    If GedDup.chkChangeDate.Checked AndAlso anzChg > 0 Then
      For i As Int32 = 0 To anzChg - 1
        iStart = sTxt.IndexOf(aChangeSkip(i))
        If iStart > -1 Then
          s2 = sTxt.Substring(iStart + 1)
          sTxt = sTxt.Remove(iStart + 1)
          iStart = s2.IndexOf(GedDup.sLvCs & "1 ")
          If iStart > -1 Then
            sTxt &= s2.Substring(iStart + 1)
          End If
        End If
      Next
    End If

    Return sTxt
  End Function '--- DeleteSubLvl

  ''' <summary>
  ''' Collects the level-2-or-deeper lines after sBuff(iB) and leaves iB on the last one. Each DATE
  ''' value is put in front, so with two DATE lines the later one comes first; PLAC values are added
  ''' at the end only with chkPlacOut.
  ''' </summary>
  Private Function GetSubLvlBCDB2(ByRef iB As Int32) As String
    '--- DATE 27 JUL 1974     <= ein DATE pro Typ
    '--- PLAC Kapstadt, Süd-Afrika

    Dim IndiDat As String = ""
    Dim s1 As String = "", s2 As String = ""

    While iB < iBuff - 1 AndAlso "2" <= sBuff(iB + 1)(0)
      iB += 1
      SplitTagMerkmal(s1, s2, sBuff(iB))
      Select Case s1
        Case "2 DATE"
          IndiDat = s2 & " " & IndiDat
        Case "2 PLAC"
          If GedDup.chkPlacOut.Checked Then IndiDat &= " " & s2
      End Select
    End While

    Return IndiDat

  End Function

  ''' <summary>
  ''' Splits a family record into level-1 blocks by putting sLvCt in place of the separator before
  ''' each sLv1, so sLvCt must not occur in the text. Blocks go into buckets in a fixed tag order,
  ''' and within a known tag the original order is kept. Unknown tags and "1 _" tags are sorted
  ''' alphabetically, and CHAN or CREA blocks come last. The result always ends with sLvCs.
  ''' </summary>
  Public Function SortGedDataF(ByVal sTxt As String) As String
    '--- Sortierung: 
    Dim Merkmal() As String
    Dim Daten(16) As String
    Dim i As Int32
    If sTxt.Length > 0 Then
      Dim s1, s2 As String
      s1 = "" : s2 = ""
      For i = 0 To 16 : Daten(i) = "" : Next

      '--- DateiDaten über Merkmale trennen
      Merkmal = sTxt.Replace(GedDup.sLvCs & GedDup.sLv1, GedDup.sLvCt & GedDup.sLv1).Split(GedDup.sLvCt)
      If Merkmal.Length > 0 Then
        '--- Tag verschlüsseln => SortId 
        For i = 0 To Merkmal.Length - 1
          If i = 0 Then
            Daten(0) = Merkmal(0)
          Else
            If Merkmal(i).StartsWith("1 _") Then '--- User defined Tags als letzte Pos
              Daten(15) &= GedDup.sLvCs & Merkmal(i)
            Else
              ' Passing sLvCs as the extra separator lets a tag without a value, such as "1 MARR"
              ' followed by sLvCs and "2 DATE", give s1 = "1 MARR" and not run into the next line.
              SplitTagMerkmal(s1, s2, Merkmal(i), GedDup.sLvCs)
              Select Case s1
                Case "1 HUSB" : Daten(1) &= GedDup.sLvCs & Merkmal(i)
                Case "1 WIFE" : Daten(2) &= GedDup.sLvCs & Merkmal(i)
                Case "1 CHIL" : Daten(3) &= GedDup.sLvCs & Merkmal(i)
                Case "1 REFN" : Daten(4) &= GedDup.sLvCs & Merkmal(i)
                Case "1 MARR" : Daten(5) &= GedDup.sLvCs & Merkmal(i)
                Case "1 DIV" : Daten(6) &= GedDup.sLvCs & Merkmal(i)
                Case "1 NOTE", "1 SNOTE" : Daten(7) &= GedDup.sLvCs & Merkmal(i)
                Case "1 SOUR" : Daten(8) &= GedDup.sLvCs & Merkmal(i)
                Case "1 RESI" : Daten(9) &= GedDup.sLvCs & Merkmal(i)
                Case "1 EVEN" : Daten(10) &= GedDup.sLvCs & Merkmal(i)
                Case "1 FACT" : Daten(11) &= GedDup.sLvCs & Merkmal(i)
                Case "1 ASSO" : Daten(12) &= GedDup.sLvCs & Merkmal(i)
                Case "1 OBJE" : Daten(13) &= GedDup.sLvCs & Merkmal(i)
                Case "1 CHAN", "1 CREA" : Daten(16) &= GedDup.sLvCs & Merkmal(i)
                Case Else : Daten(14) &= GedDup.sLvCs & Merkmal(i)
              End Select
            End If
          End If
        Next

      End If
      If Daten(14).Length > 0 Then SortGedDataX(Daten(14))
      If Daten(15).Length > 0 Then SortGedDataX(Daten(15))

      sTxt = Daten(0)
      For i = 1 To 16
        If Daten(i).Length > 0 Then sTxt &= Daten(i)
      Next
    End If

    Return sTxt & IIf(sTxt.EndsWith(GedDup.sLvCs), "", GedDup.sLvCs)

  End Function '--- SortGedDataF

  ''' <summary>
  ''' Same scheme for individuals, but FAMS, FAMC and then CHAN or CREA blocks come after the
  ''' user-defined "1 _" blocks; unknown tags are sorted at position 18.
  ''' </summary>
  Public Function SortGedDataI(ByVal sTxt As String) As String
    '--- Sortierung: 
    Dim Merkmal() As String
    Dim Daten(22) As String
    Dim i As Int32
    If sTxt.Length > 0 Then
      Dim s1, s2 As String
      s1 = "" : s2 = ""
      For i = 0 To 22 : Daten(i) = "" : Next

      '--- DateiDaten über Merkmale trennen
      Merkmal = sTxt.Replace(GedDup.sLvCs & GedDup.sLv1, GedDup.sLvCt & GedDup.sLv1).Split(GedDup.sLvCt)
      If Merkmal.Length > 0 Then
        '--- Tag verschlüsseln => SortId 
        For i = 0 To Merkmal.Length - 1
          If i = 0 Then
            Daten(0) = Merkmal(0)
          Else
            If Merkmal(i).StartsWith("1 _") Then '--- User defined Tags als letzte Pos
              Daten(19) &= GedDup.sLvCs & Merkmal(i)
            Else
              SplitTagMerkmal(s1, s2, Merkmal(i), GedDup.sLvCs)
              Select Case s1
                Case "1 NAME" : Daten(1) &= GedDup.sLvCs & Merkmal(i)
                Case "1 SEX" : Daten(2) &= GedDup.sLvCs & Merkmal(i)
                Case "1 REFN" : Daten(3) &= GedDup.sLvCs & Merkmal(i)
                Case "1 BIRT" : Daten(4) &= GedDup.sLvCs & Merkmal(i)
                Case "1 CHR" : Daten(5) &= GedDup.sLvCs & Merkmal(i)
                Case "1 DEAT" : Daten(6) &= GedDup.sLvCs & Merkmal(i)
                Case "1 BURI" : Daten(7) &= GedDup.sLvCs & Merkmal(i)
                Case "1 RELI" : Daten(8) &= GedDup.sLvCs & Merkmal(i)
                Case "1 OCCU" : Daten(9) &= GedDup.sLvCs & Merkmal(i)
                Case "1 NOTE", "1 SNOTE" : Daten(10) &= GedDup.sLvCs & Merkmal(i)
                Case "1 SOUR" : Daten(11) &= GedDup.sLvCs & Merkmal(i)
                Case "1 ADDR" : Daten(12) &= GedDup.sLvCs & Merkmal(i)
                Case "1 RESI" : Daten(13) &= GedDup.sLvCs & Merkmal(i)
                Case "1 EVEN" : Daten(14) &= GedDup.sLvCs & Merkmal(i)
                Case "1 FACT" : Daten(15) &= GedDup.sLvCs & Merkmal(i)
                Case "1 ASSO" : Daten(16) &= GedDup.sLvCs & Merkmal(i)
                Case "1 OBJE" : Daten(17) &= GedDup.sLvCs & Merkmal(i)
                Case "1 FAMS" : Daten(20) &= GedDup.sLvCs & Merkmal(i)
                Case "1 FAMC" : Daten(21) &= GedDup.sLvCs & Merkmal(i)
                Case "1 CHAN", "1 CREA" : Daten(22) &= GedDup.sLvCs & Merkmal(i)
                Case Else : Daten(18) &= GedDup.sLvCs & Merkmal(i)
              End Select
            End If
          End If
        Next

      End If
      If Daten(18).Length > 0 Then SortGedDataX(Daten(18))
      If Daten(19).Length > 0 Then SortGedDataX(Daten(19))
      sTxt = Daten(0)
      For i = 1 To 22
        If Daten(i).Length > 0 Then sTxt &= Daten(i)
      Next
    End If

    Return sTxt & IIf(sTxt.EndsWith(GedDup.sLvCs), "", GedDup.sLvCs)

  End Function '--- SortGedDataI

  ''' <summary>
  ''' The bucket text starts with a separator, which Substring(1) drops. The text is then split
  ''' before each "1 " block, sorted with Base.SortString_1Dbu and joined again with a leading
  ''' separator; a single block is left as it is.
  ''' </summary>
  Public Sub SortGedDataX(ByRef sTxt As String)
    '--- für einen Text Lv=1...99
    Dim aRetStr() As String = sTxt.Substring(1).Replace(GedDup.sLvcs & "1 ", GedDup.sLvct & "1 ").Split(GedDup.sLvct)
    If aRetStr.Length > 1 Then
      Base.SortString_1Dbu(aRetStr, 0, aRetStr.Length - 1)
      sTxt = GedDup.sLvcs & Join(aRetStr, GedDup.sLvcs)
    End If

  End Sub
#End Region

  Private Sub WriteLogR(ByVal line As Int32, ByVal sXref As String, ByVal sAdd As String, ByVal rec As String, Optional ByVal sSep As String = "-")
    Dim sSepTxt As String = " " & sSep & "> "
    Dim sName As String = ""
    For i As Int32 = 1 To Math.Min(5, iBuff - 1)
      If sBuff(i).StartsWith("1 NAME ") Then sName = " [" & sBuff(i).Substring(7) & "]" : Exit For
    Next

    If iLogG = 0 Then
      GedDup.WriteOut(lMs(16))
      GedDup.WriteOut("-".PadRight(90, "-"c))
    End If
    iLogG += 1
    GedDup.txtId.Text = lMs(96) & CStr(iLogG)

    If boLic Then
      sAdd = IIf(sAdd.Length = 0, "", sSepTxt & sAdd) & IIf(rec = "", "", sSepTxt)
      GedDup.WriteOut(line.ToString().PadLeft(7, " "c) & ": " & sXref & sAdd & rec & sName)
    ElseIf iLogG < iNoLic Then
      sAdd = IIf(sAdd.Length = 0, "", sSepTxt & sAdd) & IIf(rec = "", "", sSepTxt)
      GedDup.WriteOut(line.ToString().PadLeft(7, " "c) & ": " & sXref & sAdd & rec & sName)
    ElseIf iLogG = iNoLic Then
      GedDup.WriteOut(lMb(45))
    End If
  End Sub

End Class
