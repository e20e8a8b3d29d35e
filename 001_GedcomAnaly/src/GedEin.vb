' Reads a GEDCOM file line by line and collects the lines of each level-0 record in a buffer. When
' the next level-0 line arrives, the finished record goes to the analysis chosen by its type.
' ReadGedData drives the pass: FindRtyp classifies a record when it starts, and at the following
' level-0 line AnalyseHead or AnalyseData tally tag paths. The enabled checks for dates, line
' length, angle brackets, entities, URLs and long words then scan the same buffer. Tag-path counts
' live in shared working arrays that are swapped per record type through TransArr2Ori and
' GedAna.TransOri2Arr.
Imports GedcomAnaly.GedAna

Public Class GedEin
  ''' <summary>
  ''' Type of the record now in the buffer: 0–9 analysed types, 20 and 21 logged as not analysed, 22
  ''' skipped submitter, 98 header, 99 trailer.
  ''' </summary>
  Private bRtyp As Integer      'Prüf- und Ähnlichkeitsrekord inkl. ByteId
  ''' <summary>
  ''' Lines of the current record; index 0 is always its level-0 line, placed there by FindRtyp.
  ''' </summary>
  Private aBuff As New ArrayList
  Private iBuff As Integer      'Zähler Anzahl Buffer Einträge/Zeilen
  Private sFrst As String       'Zeile mit 0, die zur Rekordanalyse führt
  ''' <summary>
  ''' Stays -1 until the first analysed record; afterwards it names the type whose structures sit in
  ''' the working arrays sTagR/iTagR/sTagRs/iTagRs.
  ''' </summary>
  Private iRecAlt As Integer    'Nur an- und abgelieferten Rekordtyp speichern
  Private startTick As Long = 0
  Private iRTged As Integer
  Private iRTtime As Integer
  ''' <summary>
  ''' A buffered line is left out of date checks when its whole text occurs in this string, e.g. "1
  ''' CHAN"; its subordinate lines are left out with it.
  ''' </summary>
  Private ReadOnly sSkipDate As String = "1 CHAN;1 _CREAT;1 CREA"

  Private ReadOnly aTagY551_7 As New ArrayList From {"BIRT", "CHR", "DEAT", "MARR"}
  'Y-Felder für Gedcom-Version vor 7
  Private ReadOnly aTagY55 As New ArrayList From
             {"ADOP", "BAPM", "BARM", "BASM", "BLES", "BURI", "CENS", "CHRA", "CONF",
              "CREM", "EMIG", "FCOM", "GRAD", "IMMI", "NATU", "ORDN", "PROB", "RETI",
              "WILL", "ANUL", "DIV", "DIVF", "ENGA", "MARB", "MARC", "MARL", "MARS"}
  'Y-Felder für Gedcom-Version 7
  Private ReadOnly aTagY7 As New ArrayList From
             {"ADOP", "BAPM", "BARM", "BASM", "BLES", "BURI", "CENS", "CHRA", "CONF",
              "CREM", "EMIG", "FCOM", "GRAD", "IMMI", "NATU", "ORDN", "PROB", "RETI",
              "WILL", "ANUL", "DIV", "DIVF", "ENGA", "MARB", "MARC", "MARL", "MARS"}
  'Y-Felder mit Eigenschaften
  Private ReadOnly aTagY_ As New ArrayList From {"_PRIM"}
  '
  Private ReadOnly sHttp() As String = {"ftp:", "http:", "https:"}
  ''' <summary>
  ''' Rebuilt at each ReadGedData from the base list, the version list and, with boMarkGedL, aTagY_;
  ''' SplitGedLine keeps the value "Y" only for these tags.
  ''' </summary>
  Private aTagY As New ArrayList 'Alle TAG mit Merkmal-Y oder Text "xxx"

  ''' <summary>
  ''' Single pass over the data file; the previous record is processed when a level-0 line is met,
  ''' so each record is analysed one record late.
  ''' </summary>
  Public Sub ReadGedData()
    Dim sI As String
    Dim boNoTrlr As Boolean

    'Initialisierungen
    aHttpFtpTxt.Clear()
    aHttpFtpLin.Clear()

    ' Cloned so that adding version tags never changes the base list between runs.
    aTagY = CType(aTagY551_7.Clone, ArrayList)
    If boGedVers7 Then
      aTagY.AddRange(aTagY7)
    ElseIf bo55 Then
      aTagY.AddRange(aTagY55)
    End If
    If boMarkGedL Then
      aTagY.AddRange(aTagY_)
    End If

    GedAna.prbMain.Maximum = iCntGedO
    GedAna.prbMain.Value = 0

    sSpeChar = "" : sVoid = ""

    aBuff.Clear()
    If boUtf8RW Then
      oFiR = New IO.StreamReader(sDataFile, System.Text.Encoding.UTF8)
    Else
      oFiR = New IO.StreamReader(sDataFile, System.Text.Encoding.Default)
    End If

    bRtyp = 20 'NoAnaly
    iRecAlt = -1
    ' A remaining-time estimate is shown only after 10 % of the expected lines, and only when more
    ' than 50000 lines are expected; startTick is in milliseconds (Ticks / 10000).
    iRTged = CInt(GedAna.prbMain.Maximum / 10)
    iRTtime = 50000
    startTick = CLng(Date.Now.Ticks / 10000)

    ' The first line is taken as the header record (type 98) and is not validated like the lines
    ' that follow.
    sI = oFiR.ReadLine.Trim
    iCntGed = 1
    bRtyp = 98
    sFrst = sI
    aBuff.Add(sI)
    GedAna.prbMain.Visible = True
    sI = oFiR.ReadLine '1. Datenzeile
    Do Until sI Is Nothing
      sI = sI.Trim
      iCntGed += 1

      'Prüfung: Leerzeichen und Sonderzeichen
      If GedAna.chkSpeChar.Checked AndAlso sI.IndexOf("¤") > -1 Then
        If GedAna.chkSpeCharTxt.Checked Then
          sSpeChar &= vbCrLf & iCntGed & ": " & sI
        Else
          sSpeChar &= " " & iCntGed
        End If
      End If

      ' Only hits past index 2 are counted, so a level-0 identifier "0 @VOID@ ..." is not reported
      ' but "1 FAMC @VOID@" is.
      If GedAna.chkVoid.Checked AndAlso sI.IndexOf("@VOID@") > 2 Then
        sVoid &= " " & iCntGed
      End If

      '*** Laufbalken ***
      If iCntGed Mod 500 = 0 Then
        If iCntGed > iRTged AndAlso GedAna.prbMain.Maximum > iRTtime Then
          GedAna.WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & iCntGedO.ToString("#,##0") & ")" & "   > " &
                           Base.GetTimecode(Base.CalcRemainingTime(startTick, iCntGed, GedAna.prbMain.Maximum)))
        Else
          GedAna.WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & GedAna.prbMain.Maximum.ToString("#,##0") & ")")
        End If
        GedAna.prbMain.Value = Math.Min(iCntGed, GedAna.prbMain.Maximum)
        Application.DoEvents()
      End If

      ' Rejected lines are reported and counted but never enter the buffer. A valid line is a
      ' digit, a space, and a tag or pointer starting with "@", "_" or an upper-case letter: "1
      ' NAME x" passes, "1 name" and a lone "1" fail.
      If sI.Length = 0 Then
        WriteGedErr(iCntGed, sI & " -> " & lMb(38) & lMb(77)) 'Leerzeile
        iAnzLZ += 1
      ElseIf sI Like "#" Then
        WriteGedErr(iCntGed, sI & " -> " & lMb(38) & lMb(86)) 'Störende Zeile, Zeichen oder Zeichenabfolge gefunden
        iAnzZT += 1
      ElseIf Not sI Like "# [@_A-Z]*" Then
        WriteGedErr(iCntGed, sI & " -> " & lMb(38) & lMb(76)) 'Fehler in Gedcom-Datensatz-Struktur
        iAnzZT += 1
      ElseIf sI.StartsWith("0") Then
        'Prüfung und Ablage in Struktur
        sFrst = sI
        ' The buffered record is complete here; it is processed with the type FindRtyp set when it
        ' began, and only then is the new level-0 line classified.
        iBuff = aBuff.Count
        Select Case bRtyp
          Case 0 To 9
            iAnzN(bRtyp) += 1 'für Gesamtstatistik, Anzahl der Rekordtypen
            AnalyseData(bRtyp)
            ' Record identifiers are collected only when boRecTag is set.
            If boRecTag Then CheckRecId()

            'Checks
            If GedAna.chkDateStrukt.Checked Then CheckDate()
            If GedAna.chkLine255.Checked Then CheckLineLength()
            If GedAna.chkSpitzKlam.Checked OrElse GedAna.chkEntity.Checked OrElse GedAna.chkHttpFtp.Checked Then
              ' NOTE records (type 2) also have text on their level-0 line, which the scan must
              ' include.
              CheckSpitzKlam_Entity_Http(bRtyp = 2)
            End If
            If GedAna.chkWord60.Checked Then CheckWord60()

          Case 98
            If Not GedAna.chkSkipHead.Checked Then AnalyseHead()

          ' Type 22 has no case, so skipped submitter records produce neither analysis nor log
          ' entries.
          Case 20, 21 'Satz wird nicht analysiert, in Fehlerliste führen
            Write2LogFile(CByte(bRtyp))

        End Select
        bRtyp = FindRtyp()
      Else  'Dateninhalt aufnehmen
        aBuff.Add(sI)
        iBuff += 1
        ' Header lines are not checked against the known tag list.
        If bRtyp <> 98 Then CheckTag(Base.GetTag(sI))
      End If
      sI = oFiR.ReadLine
      ' A file without trailer still gets its last record analysed; the added line is not counted.
      If sI Is Nothing AndAlso bRtyp <> 99 Then sI = "0 TRLR" : boNoTrlr = True
    Loop
    ' Removes the supplied "0 TRLR" from the line count.
    If boNoTrlr Then iCntGed -= 1
    iBuff = aBuff.Count
    ' The structures of the last analysed type exist only in the working arrays until saved here.
    If iRecAlt > -1 Then TransArr2Ori(iRecAlt)

    oFiR.Close()
    GedAna.prbMain.Visible = False

    ' Reported when the last level-0 line was no trailer or a trailer had to be supplied.
    If bRtyp <> 99 OrElse boNoTrlr Then
      iLogG += 1
      GedAna.WriteOut(lMb(94), "¤"c) 'Datei unvollständig 
    End If

  End Sub

  ''' <summary>
  ''' Unknown tags are stored once each with a leading dot, e.g. "_FOO" becomes "._FOO".
  ''' </summary>
  Private Sub CheckTag(sTag As String)
    If Array.IndexOf(sTagAll, sTag) < 0 Then
      sTag = "." & sTag
      If aTagUnkn.IndexOf(sTag) < 0 Then aTagUnkn.Add(sTag)
    End If
  End Sub

  ''' <summary>
  ''' The heading is written only before the first error, since iLogG counts lines already written.
  ''' </summary>
  Private Sub WriteGedErr(line As Integer, sTxt As String)
    If iLogG = 0 Then GedAna.WriteOut(lMs(8) & "-".PadRight(70, "-"c), "¤"c) 'Fehler im GEDCOM-File
    GedAna.WriteOut(line.ToString.PadLeft(7, " "c) & ": " & sTxt, "¤"c)
    iLogG += 1
  End Sub

  ''' <summary>
  ''' Counts every distinct tag path of the header and keeps them as a separate snapshot in
  ''' sTagRH/iTagRH/iTagRecH.
  ''' </summary>
  Private Sub AnalyseHead()
    Dim iB, ix, i2 As Integer
    Dim lvl As Integer
    Dim sTxt As String
    Dim sTag As String = ""
    ' SplitGedLine reads the level from one character, so levels 0–9 fit these ten slots.
    Dim asTag() As String = {"", "", "", "", "", "", "", "", "", ""} 'Platz für maxLvl+1 Werte
    Dim lvlBu As Integer = 0

    ReDim sTagRH(maxTagR), iTagRH(maxTagR) 'leer. um abgezogene Privatanteile aufzunehmen

    Do While iB < iBuff
      SplitGedLine(lvl, sTag, iB)
      ' When the level drops, deeper slots are cleared so a path never carries tags from an
      ' earlier branch.
      If lvl < lvlBu Then
        For i2 = lvl To lvlBu
          asTag(i2) = ""
        Next
      End If
      lvlBu = lvl

      If iB = 0 Then
        asTag(0) = "/HEAD"
        sTagR(0) = asTag(0) : iTagR(0) += 1
        If iTagRec = 0 Then iTagRec = 1
      Else
        If lvl > 0 Then asTag(lvl) = sTag
        'Aufbauen des TagKeys
        sTxt = asTag(0)
        For ix = 1 To lvl
          sTxt &= cDotSep & asTag(ix).Replace(".", cDotTxt)
        Next
        'Aufbauen des Struktur-Stroms
        i2 = Array.IndexOf(sTagR, sTxt)
        If i2 < 0 Then
          If iTagRec >= maxTagR Then
            maxTagR += 100
            ReDim Preserve sTagR(maxTagR), iTagR(maxTagR)
          End If
          sTagR(iTagRec) = sTxt
          iTagR(iTagRec) += 1
          iTagRec += 1
        Else
          iTagR(i2) += 1
        End If
      End If
      iB += 1
    Loop

    ' Trims the arrays to the used length before copying them to the header snapshot.
    ReDim Preserve sTagR(iTagRec - 1) : ReDim Preserve iTagR(iTagRec - 1)
    sTagRH = CType(sTagR.Clone, String()) : iTagRH = CType(iTagR.Clone, Integer())
    iTagRecH = iTagRec

  End Sub

  ''' <summary>
  ''' Adds the tag paths of the buffered record to the working arrays of its type. With
  ''' chkAnalyRecord it also collects one string per level-1 branch in sTagRs/iTagRs.
  ''' </summary>
  Private Sub AnalyseData(typ As Integer)
    Dim iB, ix, i2 As Integer
    Dim lvl As Integer
    Dim sTxt As String
    Dim sTag As String = ""
    Dim asTag() As String = {"", "", "", "", "", "", "", "", "", ""}
    Dim asTag2() As String = {"", ""} 'Fürs Sammeln aller Tag-Strukturen in einem Record
    Dim lvlBu As Integer = 0
    '
    Do While iB < iBuff
      SplitGedLine(lvl, sTag, iB)
      ' Matches on the tag without its value marker, e.g. "NOTE xxx" matches "NOTE".
      If aSkipTag.Count > 0 AndAlso aSkipTag.IndexOf(sTag.Split(" "c)(0)) > -1 Then
        ' Chr(1 + Asc(digit)) gives the next digit, e.g. level 1 gives "2", so every deeper line
        ' under the skipped tag is passed over.
        SkipSubLvl(CChar(Chr(1 + Asc(lvl.ToString))), iB)
        If GedAna.chkAnalyRecord.Checked AndAlso iB = iBuff - 1 AndAlso asTag2(1).Length > 0 Then Add_sTag2(asTag2(0) & asTag2(1))
      Else

        If lvl < lvlBu Then
          For ix = lvl To lvlBu
            asTag(ix) = ""
          Next
        End If
        lvlBu = lvl
        If iB = 0 Then
          'Rekordbezeichnung in [st]
          If typ <> iRecAlt Then
            If iRecAlt > -1 Then TransArr2Ori(iRecAlt)  'Alle Strukturen des alten Typs gesichert
            GedAna.TransOri2Arr(typ, "B"c)              'Laden der neuen Rekordstrukturen
            iRecAlt = typ  'Umschalten auf akt. Typ, Reservierung der Datenansammlung
          End If
          ' Root key is the type number followed by the record tag, e.g. "0 @I1@ INDI" under type
          ' 0 gives "0INDI".
          asTag(0) = typ.ToString & sTag
          sTagR(0) = asTag(0) : iTagR(0) += 1
          If iTagRec = 0 Then iTagRec = 1
          If GedAna.chkAnalyRecord.Checked Then
            asTag2(0) = typ.ToString & sTag
            sTagRs(0) = asTag2(0) : iTagRs(0) += 1
            If iTagRecs = 0 Then iTagRecs = 1
          End If
        Else
          ' Branch string example with plain tags: "1 BIRT", "2 DATE", "1 NAME" give
          ' "0INDI.BIRT.2DATE", flushed at NAME, then "0INDI.NAME", flushed at the last line.
          If GedAna.chkAnalyRecord.Checked Then
            'sTag2aufbau
            If lvl > 0 Then
              If lvl = 1 AndAlso asTag2(1).Length > 0 Then 'Tag-Ebene 1
                Add_sTag2(asTag2(0) & asTag2(1))
                asTag2(1) = "." & sTag
              ElseIf lvl = 1 Then
                asTag2(1) &= "." & sTag
              Else
                asTag2(1) &= "." & lvl & sTag
              End If
            End If
            If iB = iBuff - 1 Then Add_sTag2(asTag2(0) & asTag2(1))
            '
          End If
          If lvl > 0 Then asTag(lvl) = sTag 'Bis aktuelle Tebene neue Struktur aufbauen
          sTxt = asTag(0)
          For ix = 1 To lvl
            sTxt &= cDotSep & asTag(ix).Replace(".", cDotTxt) 'Punkt durch anderes Zeichen ersetzen
          Next
          ' Same path key and growth logic as in AnalyseHead, but counted per record type.
          i2 = Array.IndexOf(sTagR, sTxt)
          If i2 < 0 Then
            If iTagRec >= maxTagR Then
              maxTagR += 100
              ReDim Preserve sTagR(maxTagR), iTagR(maxTagR)
            End If
            sTagR(iTagRec) = sTxt : iTagR(iTagRec) += 1
            iTagRec += 1
          Else
            iTagR(i2) += 1
          End If
        End If
      End If
      iB += 1
    Loop
  End Sub
  '  '
  Private Sub Add_sTag2(sTxt As String)
    Dim i2 As Integer = Array.IndexOf(sTagRs, sTxt)
    If i2 < 0 Then
      If iTagRecs >= maxTagRs Then
        maxTagRs += 100
        ReDim Preserve sTagRs(maxTagRs), iTagRs(maxTagRs)
      End If
      sTagRs(iTagRecs) = sTxt : iTagRs(iTagRecs) += 1
      iTagRecs += 1
    Else
      iTagRs(i2) += 1
    End If
  End Sub

  ''' <summary>
  ''' Registers the name of a user-defined level-0 record in the first free sRecN slot when absent;
  ''' a name is cut at its first space only if that space lies past index 2.
  ''' </summary>
  Private Sub CheckUserRec(rec As String)
    Dim s As String = Base.GetRecName(rec)
    Dim i = s.IndexOf(" ")
    If i > 2 Then s = s.Remove(i)

    If Array.IndexOf(sRecN, s) < 0 Then
      ' When all slots up to iRecMax are used, further names are not stored.
      If iRecBel <= iRecMax Then
        sRecN(iRecBel) = s
        iRecBel += 1
      End If
    End If
  End Sub

  ''' <summary>
  ''' Leaves iB on the last line whose level character is at least cLvl; the caller's own increment
  ''' then steps past the block. Digits compare in character order, so "3" &gt;= "2".
  ''' </summary>
  Private Sub SkipSubLvl(cLvl As Char, ByRef iB As Integer)
    Do While iB < iBuff - 1 AndAlso cLvl <= aBuff(iB + 1).ToString.Chars(0)
      iB += 1
    Loop
  End Sub

  '  '
  Private Function FindRtyp() As Integer
    Dim bRtyp As Integer
    Dim s As String

    ' GEDCOM 7 shared notes use SNOTE, so NOTE is only type 2 before version 7.
    s = CStr(IIf(boGedVers7, "0 @*@ SNOTE*", "0 @*@ NOTE*"))
    aBuff.Clear()
    aBuff.Add(sFrst)

    ' Tests run in this order: standard types first, trailer, optional SUBM skip, then user types
    ' found in sRecN slots 5–9.
    If sFrst Like "0 @*@ INDI*" Then
      bRtyp = 0
    ElseIf sFrst Like "0 @*@ FAM*" Then
      bRtyp = 1
    ElseIf sFrst Like s Then
      bRtyp = 2
    ElseIf sFrst Like "0 @*@ SOUR*" Then
      bRtyp = 3
    ElseIf sFrst Like "0 @*@ OBJE*" Then
      bRtyp = 4
    ElseIf sFrst.StartsWith("0 TRLR") Then
      bRtyp = 99 'Trailer gefunden
    ElseIf GedAna.chkSkipSubm.Checked AndAlso sFrst Like "0 @*@ SUBM*" Then
      bRtyp = 22 'Gilt nicht als Fehler, wenn GED-Ende ok. ist
      ' Slot 0 counts submitter lines ending in "SUBM", slot 1 those with more text after it.
      iAnzMN(CInt(IIf(sFrst.EndsWith("SUBM"), 0, 1))) += 1
    ElseIf sFrst.StartsWith("0 @") Then
      CheckUserRec(sFrst)
      ' Record names are registered before matching, so a new name can be typed in the same call.
      If sFrst Like "0 @*@ " & sRecN(5) & "*" Then
        bRtyp = 5
      ElseIf sFrst Like "0 @*@ " & sRecN(6) & "*" Then
        bRtyp = 6
      ElseIf sFrst Like "0 @*@ " & sRecN(7) & "*" Then
        bRtyp = 7
      ElseIf sFrst Like "0 @*@ " & sRecN(8) & "*" Then
        bRtyp = 8
      ElseIf sFrst Like "0 @*@ " & sRecN(9) & "*" Then
        bRtyp = 9
      Else
        bRtyp = 20 'NoAnaly
      End If
    Else
      ' A level-0 line without an "@" pointer is type 21 and is summarised by AddNoAnalGedErr.
      bRtyp = 21
    End If
    Return bRtyp
  End Function

  ''' <summary>
  ''' Reduces a buffered line to its level and a normalised tag for path keys: values are dropped,
  ''' masked as "xxx", or kept as codes, depending on tag and options.
  ''' </summary>
  Private Sub SplitGedLine(ByRef lvl As Integer, ByRef tag As String, iB As Integer)
    'getrennte Ausgabe von Level, TAG, Merkmal
    Dim sTxt As String = CStr(aBuff.Item(iB))
    Dim iBl As Integer  'Erstes Leerzeichen, Position
    Dim sM As String    'analysierter Merkmal-Text

    ' The level is the first character, and the text after "N " is split at its first space into
    ' tag and value.
    lvl = CInt(sTxt.Substring(0, 1))
    sTxt = sTxt.Substring(2)
    iBl = sTxt.IndexOf(" ")

    If iBl < 0 Then
      ' A level-0 line with no space after its level, e.g. "0 TRLR", yields an empty tag.
      If lvl = 0 Then tag = "" Else tag = sTxt
      Exit Sub
    End If

    sM = sTxt.Substring(iBl + 1).Trim

    ' At level 0 the first word after the pointer is the record tag; "0 @I1@ INDI" gives "INDI".
    If lvl = 0 Then
      Dim iB2 As Integer = sM.IndexOf(" ")
      If iB2 > -1 Then
        tag = sM.Substring(0, iB2)
        If boText AndAlso sM.Length > iB2 Then tag &= " xxx"
      Else
        tag = sM
        Exit Sub
      End If

    Else
      tag = sTxt.Substring(0, iBl)
      If tag = "RESN" Then iResn += 1
      ' Any pointer value is reduced to " @Xnn@", so all references give one path.
      If sM.StartsWith("@") Then tag &= " @Xnn@" : Exit Sub

      If sM.Length = 0 Then Exit Sub

      'TAG_Code
      'ADOP 1:1 & ADOP_PEDI Code - Name of adoptive parent is the responsible one
      If tag = "ADOP" AndAlso lvl = "1" Then
        If sM.ToUpper = "Y" Then
          tag &= " Y"
        ElseIf GedAna.chkAPRS_Code.Checked Then
          tag &= " " & sM
        Else
          tag &= " xxx"
        End If
        Exit Sub
      End If

      'bet. Prüfung
      If aCodeAll.Count > 0 AndAlso aCodeAll.BinarySearch(tag) > -1 Then
        tag &= " " & sM
      ElseIf boMarkCode AndAlso tag = "AGE" Then
        If GedAna.chkAgeNoCheck.Checked Then
          tag &= IIf(sM.Length = 0, "", " xxx")
        Else
          tag &= " " & PrepAgeCode(sM)
        End If
      ElseIf boMarkCode AndAlso tag = "ROLE" Then
        If GedAna.chkRoleNoCheck.Checked Then
          tag &= IIf(sM.Length = 0, "", " xxx")
        Else
          tag &= " " & sM
        End If
      ElseIf boMarkCode AndAlso (tag = "LATI" OrElse tag = "LONG") Then
        If GedAna.chkLatiLongNoCheck.Checked Then
          tag &= IIf(sM.Length = 0, "", " xxx")
        ElseIf sM Like "[ENSW]#*" Then
          tag &= " " & sM.Chars(0) & "x"
        Else
          tag &= " " & sM
        End If

      ElseIf tag = "FILE" Then
        ' FILE values are reduced to the kind of path, see GetFilePathType.
        tag &= " " & GetFilePathType(sM)
      ElseIf boText Then
        ' With text marking, a value of "Y" on a Y-capable tag is kept as " Y"; every other value
        ' becomes " xxx".
        If aTagY.IndexOf(tag) > -1 Then
          If sM.ToUpper = "Y" Then
            tag &= " Y"
          Else
            tag &= " xxx"
          End If
        Else
          tag &= " xxx"
        End If
      End If
    End If
  End Sub
  '
  Private Function PrepAgeCode(sAge As String) As String
    Dim sWork As String = ""
    Dim sage2 As String = CStr(IIf(boGedVers7, "*#[ymwd]", "*#[ymd]"))
    'Hier ausgehend von AgeCode-Liste durch Ged-Version Y entfernen
    If Array.IndexOf(sCodeAge, sAge) > -1 AndAlso Not boGedVers7 Then Return sAge
    If sAge Like "[<>]*" Then sAge = sAge.Substring(1).Trim
    Dim words() As String = sAge.Split()
    For iC As Integer = 0 To words.Length - 1
      If words(iC) Like sage2 Then
        Try
          ' Serves only to test that the part before the unit letter is an integer; if not, the
          ' stripped original is returned.
          Dim i = CInt(words(iC).Remove(words(iC).Length - 1))
          sWork &= " " & words(iC).Chars(words(iC).Length - 1)
        Catch ex As Exception
          Return sAge
        End Try
      End If
    Next
    ' Without any unit-bearing word, e.g. "CHILD", the stripped input is returned.
    Return If(sWork.Length > 0, sWork.Substring(1), sAge)
  End Function
  '
  Private Sub Write2LogFile(bRtyp As Byte)
    Dim iB As Integer = 0

    If bRtyp = 21 Then
      AddNoAnalGedErr(CStr(aBuff(0)))
      Exit Sub
    End If

    Do While iB < iBuff
      WriteGedErr(iCntGed - (iBuff - iB), aBuff(iB) & " -> " & lMs(5))
      iB += 1
    Loop
  End Sub
  '
  Private Sub AddNoAnalGedErr(sTxt As String)
    If sTxt.StartsWith("0 ") Then
      Dim s As String = sTxt.Substring(2)
      Dim i = s.IndexOf(" ")
      If i < 0 Then sTxt = "0 " & s Else sTxt = "0 " & s.Substring(0, i) & CStr(IIf(s.Length > i, " xxx", ""))
    End If

    Dim iB As Integer = aNoAnalList.IndexOf(sTxt)
    If iB > -1 Then
      aNoAnalAnz(iB) += 1
    Else
      aNoAnalList.Add(sTxt)
      aNoAnalAnz.Add(1)
    End If
  End Sub

  Private Function GetFilePathType(sTxt As String) As String
    sTxt = sTxt.Replace("\", "/")
    If sTxt.IndexOf(":/") = 1 Then Return "_:/xxx"
    If sTxt.StartsWith("//") Then Return "//xxx"
    If sTxt.StartsWith("/") Then Return "/xxx"
    If sTxt.StartsWith("./") Then Return "./xxx"
    If sTxt.StartsWith("../") Then Return "../xxx"
    If sTxt.IndexOf("://") > 1 Then Return "xxx://xxx"
    If sTxt.StartsWith("~/") Then Return "~\xxx"
    Return "xxx"
  End Function

  ''' <summary>
  ''' Saves the working arrays of one type: counts go to iRecN/iRecNs, and the arrays are trimmed to
  ''' their used length and cloned into the per-type arrays.
  ''' </summary>
  Private Sub TransArr2Ori(typ As Integer)
    iRecN(typ) = iTagRec
    iRecNs(typ) = iTagRecs

    ReDim Preserve sTagR(iTagRec - 1), iTagR(iTagRec - 1)
    ReDim Preserve sTagRs(iTagRecs - 1), iTagRs(iTagRecs - 1)
    Select Case typ
      Case 0 : sTagR0 = CType(sTagR.Clone, String()) : iTagR0 = CType(iTagR.Clone, Integer()) : sTagRs0 = CType(sTagRs.Clone, String()) : iTagRs0 = CType(iTagRs.Clone, Integer())
      Case 1 : sTagR1 = CType(sTagR.Clone, String()) : iTagR1 = CType(iTagR.Clone, Integer()) : sTagRs1 = CType(sTagRs.Clone, String()) : iTagRs1 = CType(iTagRs.Clone, Integer())
      Case 2 : sTagR2 = CType(sTagR.Clone, String()) : iTagR2 = CType(iTagR.Clone, Integer()) : sTagRs2 = CType(sTagRs.Clone, String()) : iTagRs2 = CType(iTagRs.Clone, Integer())
      Case 3 : sTagR3 = CType(sTagR.Clone, String()) : iTagR3 = CType(iTagR.Clone, Integer()) : sTagRs3 = CType(sTagRs.Clone, String()) : iTagRs3 = CType(iTagRs.Clone, Integer())
      Case 4 : sTagR4 = CType(sTagR.Clone, String()) : iTagR4 = CType(iTagR.Clone, Integer()) : sTagRs4 = CType(sTagRs.Clone, String()) : iTagRs4 = CType(iTagRs.Clone, Integer())
      Case 5 : sTagR5 = CType(sTagR.Clone, String()) : iTagR5 = CType(iTagR.Clone, Integer()) : sTagRs5 = CType(sTagRs.Clone, String()) : iTagRs5 = CType(iTagRs.Clone, Integer())
      Case 6 : sTagR6 = CType(sTagR.Clone, String()) : iTagR6 = CType(iTagR.Clone, Integer()) : sTagRs6 = CType(sTagRs.Clone, String()) : iTagRs6 = CType(iTagRs.Clone, Integer())
      Case 7 : sTagR7 = CType(sTagR.Clone, String()) : iTagR7 = CType(iTagR.Clone, Integer()) : sTagRs7 = CType(sTagRs.Clone, String()) : iTagRs7 = CType(iTagRs.Clone, Integer())
      Case 8 : sTagR8 = CType(sTagR.Clone, String()) : iTagR8 = CType(iTagR.Clone, Integer()) : sTagRs8 = CType(sTagRs.Clone, String()) : iTagRs8 = CType(iTagRs.Clone, Integer())
      Case 9 : sTagR9 = CType(sTagR.Clone, String()) : iTagR9 = CType(iTagR.Clone, Integer()) : sTagRs9 = CType(sTagRs.Clone, String()) : iTagRs9 = CType(iTagRs.Clone, Integer())
    End Select
  End Sub
  '  '
  Private Sub CheckRecId()
    Dim i = System.Array.IndexOf(sRecTag, sRecN(bRtyp))
    If i >= 0 Then sRecId(i) &= "¤" & Base.GetIdNo0(aBuff(0))
  End Sub
  '  '
  Private Sub CheckDate()
    Dim ix As Integer = 0
    Dim dNam2, dNam As String
    Dim sTag As String = ""

    iBuff = aBuff.Count

    Do
      ' A skipped line takes all following lines of level 2 and deeper with it.
      If sSkipDate.IndexOf(aBuff(ix).ToString) > -1 Then
        Do While ix < iBuff - 1 AndAlso "2" <= aBuff(ix + 1).ToString.Chars(0)
          ix += 1
        Loop
      Else
        ' Remembers the last level-1 tag, so a report names the event a date belongs to.
        If aBuff(ix).StartsWith("1 ") Then sTag = Base.GetLvlTag(CStr(aBuff(ix)))
        ' Index 2 means the tag right after "N ", e.g. "2 DATE ...".
        If aBuff(ix).IndexOf("DATE") = 2 Then
          iDate += 1
          dNam = Base.GetMerkmal(aBuff(ix).ToString).ToUpper
          dNam2 = Base.Rem1Parenthesis(dNam)
          ' With chk2Years a double year such as "1750/1751" is accepted unchecked.
          If (GedAna.chk2Years.Checked AndAlso dNam Like "####/####") Then
            'do nothing
          ElseIf dNam2 = dNam Then
            If Base.IsDateOk(dNam2, GedAna.chkGermForm.Checked, sDatVG, sMonGS, iDatVG1, iDatVG2) Then
              DateStruktur(dNam2)
            Else
              WriteDateLog(iCntGed - (iBuff - ix), CStr(aBuff(ix)), sTag)
            End If
          Else
            Dim i As Integer = aBuff(0).IndexOf("@ ")
            aDateListTxt.Add((iCntGed - (iBuff - ix)).ToString.PadLeft(7, " "c) & ": " & aBuff(0).Substring(2, i - 1) & " -> " & sTag & " => " & aBuff(ix))
          End If

        End If
      End If
      ix += 1
    Loop While ix < iBuff
  End Sub
  '  '
  Private Sub DateStruktur(sTxt As String)
    If sTxt.StartsWith("ABT ") Then iDateCnt_e(0) += 1 : Exit Sub
    If sTxt.StartsWith("AFT ") Then iDateCnt_e(1) += 1 : Exit Sub
    If sTxt.StartsWith("BEF ") Then iDateCnt_e(2) += 1 : Exit Sub
    If sTxt.StartsWith("BET ") AndAlso sTxt.IndexOf(" AND ") > 5 Then iDateCnt_e(3) += 1 : Exit Sub
    If sTxt.StartsWith("CAL ") Then iDateCnt_e(4) += 1 : Exit Sub
    If sTxt.StartsWith("EST ") Then iDateCnt_e(5) += 1 : Exit Sub
    'Choose Variante 6 bis : aus Variante 7 bis, Schluss auf 6 bis ziehen
    If sTxt.StartsWith("FROM ") Then iDateCnt_e(CInt(IIf(sTxt.IndexOf(" TO ") > 5, 7, 6))) += 1 : Exit Sub
    If sTxt.StartsWith("INT ") Then iDateCnt_e(8) += 1 : Exit Sub
    If sTxt.StartsWith("SORT ") Then iDateCnt_e(9) += 1 : Exit Sub
    If sTxt.StartsWith("TO ") Then iDateCnt_e(10) += 1 : Exit Sub

    ' With German words enabled, an unmatched date counts as German undefined (slot 16) and never
    ' reaches English slot 11.
    If GedAna.chkGermText.Checked Then
      If sTxt.StartsWith("AB ") Then iDateCnt_d(0) += 1 : Exit Sub
      If sTxt.StartsWith("VON ") Then iDateCnt_d(CInt(IIf(sTxt.IndexOf(" BIS ") > -1, 11, 10))) += 1 : Exit Sub
      If sTxt.StartsWith("BIS ") Then iDateCnt_d(1) += 1 : Exit Sub
      If sTxt.StartsWith("CA ") Then iDateCnt_d(2) += 1 : Exit Sub
      If sTxt.StartsWith("CA. ") Then iDateCnt_d(3) += 1 : Exit Sub
      If sTxt.StartsWith("ERR ") Then iDateCnt_d(4) += 1 : Exit Sub
      If sTxt.StartsWith("ERR. ") Then iDateCnt_d(5) += 1 : Exit Sub
      If sTxt.StartsWith("GESCHÄTZT") Then iDateCnt_d(6) += 1 : Exit Sub
      If sTxt.StartsWith("NACH ") Then iDateCnt_d(7) += 1 : Exit Sub
      If sTxt.StartsWith("SEIT ") Then iDateCnt_d(8) += 1 : Exit Sub
      If sTxt.StartsWith("UM ") Then iDateCnt_d(9) += 1 : Exit Sub
      If sTxt.StartsWith("VOR ") Then iDateCnt_d(12) += 1 : Exit Sub
      If sTxt.StartsWith("ZW ") AndAlso sTxt.IndexOf(" UND ") > 3 Then iDateCnt_d(13) += 1 : Exit Sub
      If sTxt.StartsWith("ZW. ") AndAlso sTxt.IndexOf(" UND ") > 3 Then iDateCnt_d(14) += 1 : Exit Sub
      If sTxt.StartsWith("ZWISCHEN ") AndAlso sTxt.IndexOf(" UND ") > 3 Then iDateCnt_d(15) += 1 : Exit Sub
      iDateCnt_d(16) += 1 : Exit Sub 'Undefined
    End If
    iDateCnt_e(11) += 1 'Undefined
  End Sub

  ''' <summary>
  ''' The report is written only with chkDateListErr, but iDateErr counts every invalid date.
  ''' </summary>
  Private Sub WriteDateLog(lin As Integer, sDat As String, sTag1 As String)
    If GedAna.chkDateListErr.Checked Then
      Dim ii = CInt(aBuff(0).IndexOf("@ "))
      Dim sName = ""

      If Not GedAna.chkAnonym.Checked Then
        ' The name is looked for in the first five lines after the level-0 line and is left out in
        ' anonymous mode.
        For i = 1 To Math.Min(5, iBuff - 1)
          If aBuff(i).ToString.StartsWith("1 NAME ") Then
            sName = "  [" & aBuff(i).ToString.Substring(7) & "]"
            Exit For
          End If
        Next
      End If

      WriteGedErr(lin, aBuff(0).Substring(2, ii - 1) & " => " & sTag1 & " => " & sDat & " -> " & lMs(13) & sName)
    End If
    iDateErr += 1
  End Sub

  ''' <summary>
  ''' Lists lines longer than 255 characters as one shortened excerpt of head, "..." and tail, with
  ''' prefix and excerpt sized around 94 characters.
  ''' </summary>
  Private Sub CheckLineLength()
    'Line-Umbruch bei 94 Zeichen inkl. "1 "  'Level1(TAG Lvl2) ID oder Lvl0-Level
    '
    Dim sTxt As String, sLvlTag As String = "", sName As String = ""
    Dim l As Integer, iLang As Integer, iB1 As Integer, iB2 As Integer
    Dim ix As Integer = CInt(aBuff(0).IndexOf("@ "))

    iBuff = aBuff.Count
    If Not GedAna.chkAnonym.Checked Then
      For i = 1 To Math.Min(5, iBuff - 1)
        If aBuff(i).ToString.StartsWith("1 NAME ") Then
          sName = "  [" & aBuff(i).ToString.Substring(7) & "]"
          Exit For
        End If
      Next
    End If

    For ii = 0 To iBuff - 1
      If aBuff(ii).StartsWith("1 ") Then sLvlTag = Base.GetLvlTag(CStr(aBuff(ii)))
      iLang = aBuff(ii).ToString.Length
      If iLang > 255 Then
        If aBuff(ii).StartsWith("1 ") Then
          sTxt = (iCntGed - (iBuff - ii)).ToString.PadLeft(7, " "c) & ": " & aBuff(0).Substring(2, ix - 1) & " => "
        Else
          sTxt = (iCntGed - (iBuff - ii)).ToString.PadLeft(7, " "c) & ": " & aBuff(0).Substring(2, ix - 1) & " -> " & sLvlTag & " => "
        End If
        ' Example: a 24-character prefix leaves l = 50, so iB1 = 25 and iB2 = 25; the excerpt is
        ' the first 32 characters (iB1 + 7) and the last 25.
        l = 94 - (sTxt.Length + 20)
        iB1 = CInt(l / 2)
        iB2 = l - iB1

        If GedAna.chkAnonym.Checked Then
          ' In anonymous mode only 12 leading and 5 trailing characters are shown.
          iB1 = 5 : iB2 = 5
        End If

        aLineListTxt.Add(sTxt & aBuff(ii).Substring(0, iB1 + 7) & "..." & aBuff(ii).Substring(iLang - iB2) & " -> L=" & iLang & sName)
      End If
    Next

  End Sub
  '
  Private Sub CheckSpitzKlam_Entity_Http(boNoteRec As Boolean)
    Dim iBB As Integer
    Dim sTag As String
    Dim sLTa As String = ""
    Dim cTyp As Char
    Dim sTxt As String = ""
    Dim ix As Integer = CInt(aBuff(0).IndexOf("@ "))

    iBuff = aBuff.Count
    For ii = CInt(IIf(boNoteRec, 0, 1)) To iBuff - 1
      If ii = 0 Then
        sTag = "NOTE"
        ' For "0 @N1@ NOTE text", ix is 5, so Substring(11) gives " text", trimmed later.
        sTxt = aBuff(0).ToString.Substring(ix + 6)
      Else
        sTag = Base.GetTag(aBuff(ii).ToString)
      End If

      If sTag = "NOTE" OrElse sTag = "TEXT" OrElse sTag = "SOUR" Then
        cTyp = sTag.Chars(0)
        ' Next-level character; only lines whose level is at least this one belong to the value.
        sLTa = Chr(1 + Asc(aBuff(ii).ToString.Chars(0)))
        If ii > 0 Then sTxt = Base.GetMerkmal(aBuff(ii).ToString) Else sTxt = sTxt.Trim

        iBB = ii
        ' Pointer values refer to another record and hold no text to scan.
        If sTxt.StartsWith("@") Then Continue For
        If GedAna.chkSpitzKlam.Checked Then GetSpitzKlam(sTxt, cTyp, ii)
        ' Each check may advance ii over CONC lines, so ii is reset to iBB first and every check
        ' starts on the same line.
        If GedAna.chkEntity.Checked Then ii = iBB : GetEntities(sTxt, cTyp, ii)
        If GedAna.chkHttpFtp.Checked Then ii = iBB : GetHttpFtp(sTxt, cTyp, ii)

        ' Walks the lines under the value and runs the checks again on each CONT line.
        Do While ii < iBuff - 1 AndAlso sLTa <= aBuff(ii + 1).ToString.Chars(0)
          ii += 1 : iBB = ii
          Base.SplitTagMerkmal(sTag, sTxt, aBuff(ii).ToString, True)
          If sTag = sLTa & " CONT" Then  'Bei NOTE | TEXT auswerten, nicht abwerten
            iBB = ii
            If GedAna.chkSpitzKlam.Checked Then GetSpitzKlam(sTxt, cTyp, ii)
            If GedAna.chkEntity.Checked Then ii = iBB : GetEntities(sTxt, cTyp, ii)
            If GedAna.chkHttpFtp.Checked Then ii = iBB : GetHttpFtp(sTxt, cTyp, ii)
          End If

        Loop
        ' Resumes the outer loop after the last line the block handled.
        ii = iBB
      End If
    Next

  End Sub
  '
  Public Sub GetHttpFtp(sTxt As String, cTyp As Char, ByRef iB As Integer)
    Dim iC As Integer, ix, inx As Integer
    Dim iLin As Integer = iCntGed - (iBuff - iB)
    Dim key1 As String
    Dim boFound As Boolean = False

    ' CONC lines are joined first, so a URL split across lines is still found; iB is left on the
    ' last joined line.
    Do While iB < iBuff - 1 AndAlso Base.GetTag(aBuff(iB + 1).ToString) = "CONC"
      iB += 1 : sTxt &= Base.GetMerkmal(aBuff(iB).ToString)
    Loop

    For iC = 0 To sHttp.Length - 1
      Dim sW = sTxt : ix = sW.IndexOf(sHttp(iC))
      Do While ix >= 0
        key1 = cTyp & sHttp(iC)
        iSumHttp += 1
        boFound = True
        inx = aHttpFtpTxt.IndexOf(key1)
        If inx > -1 Then
          ' A line number already at the end of the list is not added again.
          If Not CStr(aHttpFtpLin(inx)).EndsWith(iLin.ToString) Then aHttpFtpLin(inx) &= ", " & iLin
        Else
          aHttpFtpTxt.Add(key1) : aHttpFtpLin.Add(", " & iLin)
          iAnzHttp += 1
        End If
        ' Cuts past the hit so the next search finds a later one.
        sW = sW.Substring(ix + 4) : ix = sW.IndexOf(sHttp(iC))
      Loop
    Next
    If boFound Then iZeiHttp += 1
  End Sub

  ''' <summary>
  ''' Collects entities such as "&amp;amp;" into keys like "N&amp;amp;", with line lists and
  ''' counters as in GetHttpFtp.
  ''' </summary>
  Public Sub GetEntities(sTxt As String, cTyp As Char, ByRef iB As Integer)
    Dim iC As Integer, ix, inx As Integer
    Dim iLin As Integer = iCntGed - (iBuff - iB)
    Dim cAmp As Char = CChar("&"), cSc As Char = CChar(";")
    Dim key1, sAng As String
    Dim boFound As Boolean = False

    Do While iB < iBuff - 1 AndAlso Base.GetTag(aBuff(iB + 1).ToString) = "CONC"
      iB += 1 : sTxt &= Base.GetMerkmal(aBuff(iB).ToString)
    Loop


    iC = sTxt.IndexOf(cAmp)
    If iC > -1 Then
      Do While iC > -1
        sTxt = sTxt.Substring(iC)
        ' A "&" followed by a space is plain text and is skipped.
        If sTxt.StartsWith("& ") Then sTxt = sTxt.Substring(2) : iC = sTxt.IndexOf(cAmp) : Continue Do
        ix = sTxt.IndexOf(cSc)
        If ix > -1 Then
          sAng = sTxt.Substring(0, ix + 1)
          ' A candidate holding a space, "=" or "-" before the first ";", e.g. "&y z;", is no
          ' entity; the search continues two characters on.
          If sAng.IndexOf(" ") > -1 OrElse sAng.IndexOf("=") > -1 OrElse sAng.IndexOf("-") > -1 Then
            sTxt = sTxt.Substring(2) : iC = sTxt.IndexOf(cAmp) : Continue Do
          End If
          key1 = cTyp & sTxt.Substring(0, ix + 1)
          iSumEty += 1
          boFound = True
          inx = aEtyTxt.IndexOf(key1)
          If inx > -1 Then
            If Not CStr(aEtyLin(inx)).EndsWith(iLin.ToString) Then aEtyLin(inx) &= ", " & iLin
          Else
            aEtyTxt.Add(key1) : aEtyLin.Add(", " & iLin)
            iAnzEty += 1
          End If

          sTxt = sTxt.Substring(ix + 1)
          iC = sTxt.IndexOf(cAmp)
        Else
          Exit Do
        End If

      Loop
      If boFound Then iZeiEty += 1
    End If
  End Sub

  ''' <summary>
  ''' Collects each "&lt;...&gt;" span as a key such as "N&lt;br&gt;", with line lists and counters
  ''' as in GetHttpFtp.
  ''' </summary>
  Public Sub GetSpitzKlam(sTxt As String, cTyp As Char, ByRef iB As Integer)
    'Merkmale in INDI_OBJE etc. -> Spitze Klammer
    Dim iC As Integer, ix, inx As Integer
    Dim iLin As Integer = iCntGed - (iBuff - iB)
    Dim cLTh As Char = CChar("<"), cGTh As Char = CChar(">")
    Dim key1 As String
    Dim boFound As Boolean = False

    Do While iB < iBuff - 1 AndAlso Base.GetTag(aBuff(iB + 1).ToString) = "CONC"
      iB += 1 : sTxt &= Base.GetMerkmal(aBuff(iB).ToString)
    Loop

    iC = sTxt.IndexOf(cLTh)
    If iC > -1 Then
      Do While iC > -1
        sTxt = sTxt.Substring(iC)
        ix = sTxt.IndexOf(cGTh)
        ' A "<" without a later ">" ends the scan.
        If ix <= -1 Then
          Exit Do
        Else
          key1 = cTyp & sTxt.Substring(0, ix + 1)
          iSumSpitz += 1
          boFound = True
          inx = aSpitzTxt.IndexOf(key1)
          If inx > -1 Then
            If Not CStr(aSpitzLin(inx)).EndsWith(iLin.ToString) Then aSpitzLin(inx) &= ", " & iLin
          Else
            aSpitzTxt.Add(key1) : aSpitzLin.Add(", " & iLin)
            iAnzSpitz += 1
          End If

          sTxt = sTxt.Substring(ix + 1)
          iC = sTxt.IndexOf(cLTh)
        End If
      Loop
      If boFound Then iZeiSpitz += 1
    End If
  End Sub

  ''' <summary>
  ''' Lists every word over 60 characters in the values of lines longer than 70 characters, with the
  ''' line number and tag.
  ''' </summary>
  Public Sub CheckWord60()
    'Dauernde 60 Zeichen ohne Unterbrechung muss in Original Gedcom-Ausgabe OK sein
    Dim merk As String = "", tag As String = ""
    Dim words() As String

    For iB = 0 To iBuff - 1
      ' Shorter lines cannot hold such a word together with their level and tag, so they are
      ' passed over.
      If aBuff(iB).ToString.Length > 70 Then
        words = Base.GetMerkmal(aBuff(iB).ToString).Split()
        For iW = 0 To words.Length - 1
          If words(iW).Length > 60 Then
            Base.SplitTagMerkmal(tag, merk, aBuff(iB).ToString, True)
            aWord60Txt.Add((iCntGed - (iBuff - iB)).ToString.PadLeft(7, " "c) & ": " & tag & " ..." & words(iW) & "...")
            iAnzWord60 += 1
          End If
        Next
      End If
    Next
  End Sub

End Class
