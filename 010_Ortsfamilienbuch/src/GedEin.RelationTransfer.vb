' Copies genealogy records held in this class into the shared OFB tables and formats level-2 and
' level-3 tag lines into text slots. The Trans routines turn the association and event rows stored
' here into the relation tables OFB.sBeI/iBeI/bBeI and OFB.sBeF/iBeF/bBeF. TransRecCode2Dat uses
' InsRecDat to replace framed record references inside a string column. GetRecDataIF walks every
' individual, then every family, loading the shared line buffer sBuff, iBuff, nBuff, xRef and the
' record type cRtyp before each Prep call, and then trims the family date arrays. GetSubLvl2Base
' and GetSubLvlAdd2 read sub-lines from that buffer, advance the caller's index iB, and append to
' sOut2T, whose slots must already hold strings.
Partial Public Class GedEin
   Private Const sPhN As String = "€~N€"
   Private Const sPhR As String = "€~R€"
   Private Const sPhS As String = "€~S€"
   Private Const sPhL As String = "€~L€"

   ''' <summary>
   ''' Output text slots: 0 date, 2 sources, 3 notes, 4 agency, 5 age, 7 cause, 8 religion, and 9 +
   ''' y for the eight configured extra tags of GetSubLvlAdd2.
   ''' </summary>
   Private sOut2T() As String
   ''' <summary>
   ''' Output switches indexed by setting number; a tag is only written when its switch is True.
   ''' </summary>
   Private boSsT() As Boolean
   ''' <summary>
   ''' When False, GetRecDataIF also turns OFB.boTypMarr off before families are read.
   ''' </summary>
   Private boMultMarr As Boolean


   ''' <summary>
   ''' Row tables with the column as first index and the row as second: individual events, family
   ''' events, event-type definitions and associations; column 1 of the event and type tables holds
   ''' the type code used for matching.
   ''' </summary>
   Private iEvnI(,) As Integer
   Private iEvnF(,) As Integer
   Private iBezE(,) As Integer
   Private sEvnI(,) As String
   Private sEvnF(,) As String
   Private sBezE(,) As String
   Private iAssI(,) As Integer
   Private sAssI(,) As String

   ''' <summary>
   ''' Number of used rows in each table above; the arrays can be larger, which is why
   ''' TransAss2BeziehungI trims the association tables.
   ''' </summary>
   Private iRecEvnI As Integer
   Private iRecEvnF As Integer
   Private iRecBezE As Integer
   Private iRecAssI As Integer

   Private Sub TransAss2BeziehungI()
      Dim i As Integer
      Dim j As Integer
      Dim iM As Integer

      ' iM is the last used row; with no associations it is -1 and the loop below does not run.
      iM = iRecAssI - 1
      OFB.prbMain.Visible = OFB.iAnzP > 1000

      OFB.iRecBeI = 0
      ' Fresh arrays sized to the association count, so every cell starts at zero and an
      ' unresolved person keeps 0 in iBeI(1).
      ReDim OFB.sBeI(2, iM), OFB.iBeI(2, iM), OFB.bBeI(1, iM)
      ReDim Preserve iAssI(2, iM), sAssI(4, iM)
      OFB.prbMain.Maximum = iRecAssI
      For j = 0 To iRecAssI - 1
         ' Status text and progress every ten rows; DoEvents keeps the window responsive during
         ' long imports.
         If j Mod 10 = 0 Then
            OFB.WriteTss(OFB.lMs(176) & " ASSO INDI (=> " & iRecAssI.ToString("#,##0") & " )")
            OFB.prbMain.Value = Math.Min(j, OFB.prbMain.Maximum)
            Application.DoEvents()
         End If
         OFB.iBeI(0, OFB.iRecBeI) = iAssI(0, j)
         ' The position of the referenced id in aIndiId is also the person's row in OFB.iDaI.
         i = aIndiId.IndexOf(sAssI(2, j))
         If i > -1 Then
            OFB.iBeI(1, OFB.iRecBeI) = OFB.iDaI(0, i)
         End If
         OFB.bBeI(0, OFB.iRecBeI) = iAssI(2, j)
         OFB.bBeI(1, OFB.iRecBeI) = IIf(sAssI(2, j) = "@VOID@", 1, 0)
         ' Datum
         OFB.sBeI(0, OFB.iRecBeI) = sAssI(0, j) & sAssI(1, j)
         ' Inhalt (Text, zB Ehemann Familienname)
         OFB.sBeI(1, OFB.iRecBeI) = sAssI(3, j)
         ' Beziehungs-Typ
         OFB.sBeI(2, OFB.iRecBeI) = sAssI(4, j)

         OFB.iRecBeI += 1
      Next

      OFB.prbMain.Visible = False
   End Sub
   ''' <summary>
   ''' Adds one relation row for each pair of family event and type row with equal type code, so two
   ''' type rows sharing a code give an event two rows. Column 2 stores the event index j to trace
   ''' the row back to iEvnF/sEvnF.
   ''' </summary>
   Private Sub TransEvn2BeziehungF()  ' übernehme alle Ereignisse in die Beziehungstabelle

      Dim j As Integer
      Dim m As Integer

      ' Restarts the table; rows beyond the new count are not cleared.
      OFB.iRecBeF = 0
      ' alle Ereignisse durchgehen
      For j = 0 To iRecEvnF - 1
         ' alle Ereignis-Typen
         For m = 0 To iRecBezE - 1                         ' jetzt gleiche Daten finden
            If iEvnF(1, j) = iBezE(1, m) Then              ' gleicher Typ
               ' iMaxBeF is the highest usable index; only one row is added per check, so a single
               ' growth step of OFB.E100 is enough.
               If OFB.iRecBeF > OFB.iMaxBeF Then
                  OFB.iMaxBeF += OFB.E100
                  ReDim Preserve OFB.sBeF(2, OFB.iMaxBeF), OFB.iBeF(2, OFB.iMaxBeF), OFB.bBeF(1, OFB.iMaxBeF)
               End If
               OFB.iBeF(0, OFB.iRecBeF) = iEvnF(0, j)
               OFB.iBeF(1, OFB.iRecBeF) = iBezE(0, m)
               OFB.iBeF(2, OFB.iRecBeF) = j
               OFB.bBeF(0, OFB.iRecBeF) = iEvnF(2, j)
               OFB.bBeF(1, OFB.iRecBeF) = 0
               ' Column 0 joins the type row's text with the event's own text.
               OFB.sBeF(0, OFB.iRecBeF) = sBezE(0, m) & sEvnF(0, j)
               OFB.sBeF(1, OFB.iRecBeF) = sBezE(1, m)

               OFB.iRecBeF += 1
            End If
         Next
      Next

   End Sub
   ''' <summary>
   ''' Same pairing as TransEvn2BeziehungF, for individual events, growing by OFB.P100.
   ''' </summary>
   Private Sub TransEvn2BeziehungI()  ' übernehme alle Ereignisse in die Beziehungstabelle

      Dim j As Integer
      Dim m As Integer

      OFB.iRecBeI = 0
      ' alle Ereignisse durchgehen
      For j = 0 To iRecEvnI - 1
         ' alle Ereignis-Typen
         For m = 0 To iRecBezE - 1                         ' jetzt gleiche Daten finden
            If iEvnI(1, j) = iBezE(1, m) Then              ' gleicher Typ
               If OFB.iRecBeI > OFB.iMaxBeI Then            ' Platz reservieren
                  OFB.iMaxBeI += OFB.P100
                  ReDim Preserve OFB.sBeI(2, OFB.iMaxBeI), OFB.iBeI(2, OFB.iMaxBeI), OFB.bBeI(1, OFB.iMaxBeI)
               End If
               OFB.iBeI(0, OFB.iRecBeI) = iEvnI(0, j)
               OFB.iBeI(1, OFB.iRecBeI) = iBezE(0, m)
               OFB.iBeI(2, OFB.iRecBeI) = j
               OFB.bBeI(0, OFB.iRecBeI) = iEvnI(2, j)
               OFB.bBeI(1, OFB.iRecBeI) = 0
               OFB.sBeI(0, OFB.iRecBeI) = sBezE(0, m) & sEvnI(0, j) ' Datum
               OFB.sBeI(1, OFB.iRecBeI) = sBezE(1, m)               ' Ereignis-Typ

               OFB.iRecBeI += 1
            End If
         Next
      Next

   End Sub
   ''' <summary>
   ''' Replaces framed references in column idx of sArrTo for rows 0 to anz - 1, picking the marker
   ''' by cFrom; any other character leaves the frames as "#@" and "@#". With OFB.boFotSouTit set
   ''' and sTo ending in "OBJE" a second column is also processed: 5 for idx 0, 4 for idx 1 or 2.
   ''' </summary>
   Private Sub TransRecCode2Dat(ByVal cFrom As Char, ByVal sTo As String, ByRef sArrTo As String(,), ByVal anz As Integer, Optional ByVal idx As Integer = 0)
      Const E100 As Integer = 100
      Dim sT1 As String
      Dim sT2 As String
      Dim s1 As String
      Dim j As Integer
      Dim jx As Integer

      s1 = "#"
      ' Progress bar only for more than 500 rows; it is updated every 100 rows.
      OFB.prbMain.Visible = anz > 500
      OFB.prbMain.Maximum = anz
      OFB.prbMain.Value = 0
      Select Case cFrom
         Case "N"c
            s1 = sPhN
            OFB.WriteTss(OFB.Base.InsDat(OFB.lMb(42), "NOTE", sTo, "", ""))
         Case "R"c
            s1 = sPhR
            OFB.WriteTss(OFB.Base.InsDat(OFB.lMb(42), "REPO", sTo, "", ""))
         Case "S"c
            s1 = sPhS
            OFB.WriteTss(OFB.Base.InsDat(OFB.lMb(42), "SOUR", sTo, "", ""))
         Case "L"c
            s1 = sPhL
            OFB.WriteTss(OFB.Base.InsDat(OFB.lMb(42), "_LOC", sTo, "", ""))
      End Select
      Application.DoEvents()
      ' Opening and closing frames, e.g. "€~S€@" and "@€~S€" for cFrom "S".
      sT1 = s1 & "@"
      sT2 = "@" & s1
      For j = 0 To anz - 1
         If j Mod E100 = 0 Then
            OFB.prbMain.Value = Math.Min(j, OFB.prbMain.Maximum)
            Application.DoEvents()
         End If
         s1 = sArrTo(idx, j)
         sArrTo(idx, j) = InsRecDat(s1, sT1, sT2, cFrom)
         If OFB.boFotSouTit AndAlso sTo.EndsWith("OBJE") Then
            Select Case idx
               Case 0
                  jx = 5
               Case 1, 2
                  jx = 4
            End Select
            s1 = sArrTo(jx, j)
            sArrTo(jx, j) = InsRecDat(s1, sT1, sT2, cFrom)
         End If
      Next
   End Sub
   Private Function InsRecDat(ByVal dat As String, ByVal t1 As String, ByVal t2 As String, ByVal cfrom As Char)
      Dim i As Integer
      Dim j As Integer
      Dim s1 As String

      If dat.IndexOf(t1) > -1 Then
         i = dat.IndexOf(t1)
         j = dat.IndexOf(t2)
         s1 = dat.Substring(i + 4, j - i - 3)

         InsRecDat = dat.Substring(0, i) & GetNRSLarrDat(s1, cfrom, "")
         dat = dat.Remove(0, j + 5)
         If dat.Length > 0 Then
            InsRecDat &= InsRecDat(dat, t1, t2, cfrom)
         End If
      Else
         InsRecDat = dat
      End If

   End Function
   ''' <summary>
   ''' Logs the line at iB and every following line whose first character is at least cLvl, leaving
   ''' iB on the last logged line. Example with cLvl "3" and lines "2 X", "3 Y", "4 Z", "2 W"
   ''' starting at iB: the first three are logged and iB stops on "4 Z".
   ''' </summary>
   Private Sub WriteSubLvl(ByVal cLvl As Char, ByRef iB As Integer)

      Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
         LogWrite(nBuff + iB, xRef, "", sBuff(iB), "-", True, False)
         iB += 1
      Loop
      LogWrite(nBuff + iB, xRef, "", sBuff(iB), "-", True, False)

   End Sub
   ''' <summary>
   ''' cRtyp and the record counters are set before each Prep call because GetSubLvlAdd2 reads them
   ''' to choose the place type and the date flag.
   ''' </summary>
   Private Sub GetRecDataIF()
      Dim j As Integer
      Dim m As Integer
      Dim i As Integer

      If OFB.iAnzP > 0 Then
         cRtyp = "I"c
         OFB.prbMain.Visible = OFB.iAnzP > 1000
         OFB.prbMain.Maximum = OFB.iAnzP
         For OFB.iRecId = 0 To OFB.iAnzP - 1
            If OFB.iRecId Mod 100 = 0 Then
               OFB.WriteTss(OFB.lMs(176) & " INDI (=> " & OFB.iAnzP.ToString("#,##0") & " )")
               OFB.prbMain.Value = OFB.iRecId
               Application.DoEvents()
            End If

            ' A record is one string with its lines joined by "¤"; nBuff from aIndiLn is added to
            ' the buffer index when lines are logged.
            sBuff = Split(CStr(aIndiRec(OFB.iRecId)), "¤")
            iBuff = sBuff.Length
            nBuff = CInt(aIndiLn(OFB.iRecId))
            xRef = aIndiId(OFB.iRecId)
            PrepRecIndiData()
         Next
         OFB.prbMain.Visible = False
      End If

      If OFB.iAnzF > 0 Then
         cRtyp = "F"c
         OFB.prbMain.Visible = OFB.iAnzF > 500
         OFB.prbMain.Maximum = OFB.iAnzF
         ' Multiple-marriage typing stays on only when boMultMarr is also set.
         OFB.boTypMarr = OFB.boTypMarr AndAlso boMultMarr
         OFB.iRecFd = 0
         OFB.iRecFd1 = 0
         For j = 0 To OFB.iAnzF - 1
            If j Mod 100 = 0 Then
               OFB.WriteTss(OFB.lMs(176) & " FAM (=> " & OFB.iAnzF.ToString("#,##0") & " )")
               OFB.prbMain.Value = Math.Min(j, OFB.prbMain.Maximum)
               Application.DoEvents()
            End If
            sBuff = Split(CStr(aFamRec(j)), "¤")
            iBuff = sBuff.Length
            nBuff = CInt(aFamLn(j))
            xRef = aFamId(j)
            PrepRecFamData(j)
            ' On a parse error the whole method returns at once, so the trimming below is skipped
            ' and the progress bar stays visible.
            If OFB.boGedErr Then
               Exit Sub
            End If
         Next
         OFB.prbMain.Visible = False
      End If

      ' Last used row of the family date tables, never below 0: 25 rows give i = 24, none give i =
      ' 0, so one row is always kept.
      i = Math.Max(0, OFB.iRecFd1 - 1)

      ' Datum-Vergleichsdatenfeld korrigieren
      If OFB.bDs1Typ = 0 Then
         ' With bDs1Typ 0 the flags are rebuilt instead of kept.
         ReDim OFB.boDaF1(8, i)
         For j = 0 To i
            For m = 2 To 4
               OFB.boDaF1(m, j) = False
            Next
         Next
      Else
         ReDim Preserve OFB.boDaF1(8, i)
      End If
      ' Trims the remaining family date tables to the same i + 1 rows, keeping their contents.
      ReDim Preserve OFB.sDaF1(23, i), OFB.iDaF1(2, i), OFB.iDaF1(2, i), OFB.bDaF1(5, i)

   End Sub

   ''' <summary>
   ''' Empties all 70 cells and sets iFamC back to 0.
   ''' </summary>
   Private Sub Init_sFamC()
      ' Init Konfliktfelder Familie
      Dim j As Integer
      Dim m As Integer

      For j = 0 To 6
         For m = 0 To 9
            sFamC(j, m) = ""
         Next
      Next
      iFamC = 0
   End Sub
   ''' <summary>
   ''' Column 64 holds a candidate last date of the person, and "0000.00.00" marks an empty date; it
   ''' is cleared when column 9 or 12 holds a date or when it equals column 3 or 6.
   ''' </summary>
   Private Sub GetLastDateI(ByVal idx As Integer)
      If OFB.sDaI(9, idx) <> "0000.00.00" OrElse OFB.sDaI(12, idx) <> "0000.00.00" Then
         ' falls Abgang oder Begräbnis, kein Lebensdatum
         OFB.sDaI(64, idx) = "0000.00.00"
      Else
         If OFB.sDaI(3, idx) = OFB.sDaI(64, idx) OrElse OFB.sDaI(6, idx) = OFB.sDaI(64, idx) Then
            OFB.sDaI(64, idx) = "0000.00.00"   ' potentiell aktuelle Daten löschen (Geburt, Taufe)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Raises the person's column-64 date to the family's column-21 date when that is later;
   ''' zero-padded "yyyy.mm.dd" strings compare in date order, e.g. "1890.05.01" &gt; "1889.12.31".
   ''' The person number in iDaF(iMF, idx) is one above its row in sDaI. typ "O" uses sDaF/iDaF, any
   ''' other value sDaF1/iDaF1.
   ''' </summary>
   Private Sub GetLastDateF2I(ByVal idx As Integer, ByVal iMF As Byte, Optional typ As Char = "O"c)
      If typ = "O"c Then
         If OFB.sDaF(21, idx) <> "0000.00.00" AndAlso OFB.sDaF(21, idx) > OFB.sDaI(64, OFB.iDaF(iMF, idx) - 1) Then
            OFB.sDaI(64, OFB.iDaF(iMF, idx) - 1) = OFB.sDaF(21, idx)
         End If
      Else
         If OFB.sDaF1(21, idx) <> "0000.00.00" AndAlso OFB.sDaF1(21, idx) > OFB.sDaI(64, OFB.iDaF1(iMF, idx) - 1) Then
            OFB.sDaI(64, OFB.iDaF1(iMF, idx) - 1) = OFB.sDaF1(21, idx)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Dispatches one level-2 line, tag s1 with value s2, to its formatter; the helpers advance iB
   ''' over consumed sub-lines. The first entry of a slot gets a label from OFB.s2TgNam, later ones
   ''' ", ", or nothing when s2 is empty.
   ''' </summary>
   Private Sub GetSubLvl2Base(ByVal sLvl As String, ByVal s1 As String, ByVal s2 As String, ByRef iB As Integer,
                              ByVal typ As Char, ByVal grp As Char, ByVal add2 As Byte, ByVal boDs As Boolean)
      Dim sT As String
      Dim sP As String
      Dim n(4) As Integer

      ' n() maps agency, age, association, cause and religion to boSsT switches: group "G" uses 7,
      ' 8, 21, 39, 40, all others 13, 14, 22, 41, 42.
      If grp = "G"c Then
         n(0) = 7
         n(1) = 8
         n(2) = 21
         n(3) = 39
         n(4) = 40
      Else
         n(0) = 13
         n(1) = 14
         n(2) = 22
         n(3) = 41
         n(4) = 42
      End If

      sP = IIf(s2.Length = 0, "", ", ")
      ' detect substructure first
      Select Case s1
         ' Select Case tests cases in order, so a fixed tag like "2 DATE" wins over an equal entry
         ' in sTagDef or OFB.sAdd2.
         Case "2 DATE"
            sOut2T(0) &= BuildDateGP(s2, boDs, sLvl, iB, sP)
            GetSubLvlDate("3"c, s1, sOut2T(0), iB)
         Case "2 NOTE", "2 SNOTE"
            sT = ""
            GetSubLvlNote("3"c, s1, s2, iB, ", ", sT, 9, "", "")
            If boSsT(9) Then
               sOut2T(3) &= sT
            End If
         Case "2 SOUR"
            sT = ""
            GetSubLvlSour("3"c, s1, s2, iB, ", ", sT, 9, "", "")
            If boSsT(10) Then
               sOut2T(2) &= AddSourSep(sT, sOut2T(2) <> "")
            End If
         ' A level-3 phrase follows the age in parentheses: s2 "45y" with GetPhrase returning
         ' "est." gives "45y (est.)".
         Case "2 AGE"
            sT = GetPhrase("3"c, sLvl, iB)
            If sT.Length > 0 Then
               sT = " (" & sT & ")"
            End If
            If sOut2T(5).Length = 0 Then
               sP = OFB.s2TgNam(1)
            End If
            If boSsT(n(1)) Then
               sOut2T(5) &= sP & s2 & sT
            End If
         Case "2 AGNC"
            If sOut2T(4).Length = 0 Then
               sP = OFB.s2TgNam(2)
            End If
            If boSsT(n(0)) Then
               sOut2T(4) &= sP & s2
            End If
         Case "2 CAUS"
            If sOut2T(7).Length = 0 Then
               sP = OFB.s2TgNam(3)
            End If
            If boSsT(n(3)) Then
               sOut2T(7) &= sP & s2
            End If
         Case "2 RELI"
            If sOut2T(8).Length = 0 Then
               sP = OFB.s2TgNam(4)
            End If
            If boSsT(n(4)) Then
               sOut2T(8) &= sP & s2
            End If
         ' typ "I" goes to GetSubLvlAssoI, any other value to GetSubLvlAssoF, both gated by switch
         ' n(2).
         Case sTagDef(8, 0)   ' "ASSO"
            If typ = "I"c Then
               GetSubLvlAssoI("3"c, s1, s2, iB, 8, boSsT(n(2)), sLvl, 6)
            Else
               GetSubLvlAssoF("3"c, s1, s2, iB, 8, boSsT(n(2)), sLvl, 7)
            End If
         ' Any of the eight extra tags configured in row add2 of OFB.sAdd2.
         Case OFB.sAdd2(add2, 0, 0), OFB.sAdd2(add2, 1, 0), OFB.sAdd2(add2, 2, 0), OFB.sAdd2(add2, 3, 0),
              OFB.sAdd2(add2, 4, 0), OFB.sAdd2(add2, 5, 0), OFB.sAdd2(add2, 6, 0), OFB.sAdd2(add2, 7, 0)
            GetSubLvlAdd2(s1, s2, add2, iB, boDs)
      End Select
   End Sub
   ''' <summary>
   ''' Formats one configured extra tag: y is its position 0 to 7 in row grp of OFB.sAdd2, and 9
   ''' means not configured, in which case no lines are read. All following lines of level 3 or
   ''' deeper are consumed, iB ending on the last one.
   ''' </summary>
   Private Sub GetSubLvlAdd2(ByVal sLvl As String, ByVal att As String, ByVal grp As Integer, ByRef iB As Integer,
                             Optional ByVal boDs As Boolean = False)
      ' ByVal grp: 1=shichtspezifisch; 0: ereignisspezifisch
      Dim y As Integer = 9
      Dim s1 As String
      Dim s2 As String = ""
      Dim s3 As String = ""
      Dim s4 As String = ""
      Dim k As Byte

      Select Case sLvl
         Case OFB.sAdd2(grp, 0, 0)
            y = 0
         Case OFB.sAdd2(grp, 1, 0)
            y = 1
         Case OFB.sAdd2(grp, 2, 0)
            y = 2
         Case OFB.sAdd2(grp, 3, 0)
            y = 3
         Case OFB.sAdd2(grp, 4, 0)
            y = 4
         Case OFB.sAdd2(grp, 5, 0)
            y = 5
         Case OFB.sAdd2(grp, 6, 0)
            y = 6
         Case OFB.sAdd2(grp, 7, 0)
            y = 7
      End Select
      If y = 9 Then
         Exit Sub
      End If

      ' Level-4 lines are read inside the place and date helpers; unknown tags go to SkipLogFile.
      Do While iB < iBuff - 1 AndAlso "3" <= sBuff(iB + 1)(0)
         iB += 1
         SplitTagMerkmal(s2, s3, sBuff(iB))
         ' Separator placed before a non-empty value.
         s1 = IIf(s3.Length = 0, "", ", ")

         Select Case s2
            Case "3 CONT"
               att &= IIf(s3.Length = 0, "", ", ") & s3
            Case "3 PLAC"
               ' Place type: grp 1 or 4 use "I", grp 0 follows cRtyp, all others use "N".
               Select Case grp
                  Case 1, 4
                     s3 = BuildPlac(s3, "I"c)
                  Case 0
                     Select Case cRtyp
                        Case "F"c
                           s3 = BuildPlac(s3, "F"c)
                        Case "I"c
                           s3 = BuildPlac(s3, "I"c)
                        Case Else
                           s3 = BuildPlac(s3, "N"c)
                     End Select
                  Case Else
                     s3 = BuildPlac(s3, "N"c)
               End Select
               s4 &= s1 & s3
               GetSubLvlPlac("4"c, s2, iB, s4, 9)
            Case "3 DATE"
               ' Datum
               If grp <> 2 Then
                  ' Outside grp 2 the date flag comes from the current record: OFB.boDaF(2,
                  ' OFB.iRecFd) for families, OFB.boDaI(0, OFB.iRecId) for individuals, otherwise
                  ' False; grp 2 keeps the caller's boDs.
                  Select Case cRtyp
                     Case "F"c
                        boDs = OFB.boDaF(2, OFB.iRecFd)
                     Case "I"c
                        boDs = OFB.boDaI(0, OFB.iRecId)
                     Case Else
                        boDs = False
                  End Select
               End If
               s4 &= BuildDateGP(s3, boDs, sLvl, iB, s1)
               GetSubLvlDate("4"c, s2, s4, iB)
            Case "3 SOUR"
               GetSubLvlSN("3"c, s2, s3, iB, s4)
            Case "3 NOTE", "3 SNOTE"
               GetSubLvlSN("3"c, s2, s3, iB, s4)
            Case Else
               SkipLogFile(s2, iB, sLvl, "")
         End Select
      Loop

      ' Target slot, e.g. y = 2 writes to sOut2T(11).
      k = CByte(9 + y)
      ' A "2 _DATE" value is itself formatted as a date and goes into date slot 0 if no date has
      ' been written there yet.
      If sLvl = "2 _DATE" AndAlso att.Length > 0 Then
         att = BuildDateGP(att, boDs, sLvl, iB, "")
         If sOut2T(0) = "" Then
            k = 0
         End If
      End If
      ' Every entry starts with ", ", even in an empty slot, and nothing is added when both parts
      ' are empty. Example: att "x" and s4 ", Berlin" append ", " & prefix & "x, Berlin" & suffix.
      If s4.Length > 0 AndAlso att.Length > 0 Then
         sOut2T(k) &= ", " & OFB.sAdd2(grp, y, 1) & att & s4 & OFB.sAdd2(grp, y, 2)
      ElseIf att.Length > 0 Then
         sOut2T(k) &= ", " & OFB.sAdd2(grp, y, 1) & att & OFB.sAdd2(grp, y, 2)
      ElseIf s4.Length > 0 Then
         sOut2T(k) &= ", " & OFB.sAdd2(grp, y, 1) & s4 & OFB.sAdd2(grp, y, 2)
      End If
   End Sub
End Class
