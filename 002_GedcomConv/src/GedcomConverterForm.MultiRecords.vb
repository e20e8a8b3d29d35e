' Splits a GEDCOM file into records at each level-0 line in order to find notes, sources, objects
' and user-defined records that repeat, to drop records whose ID repeats, and to cross-check links
' between individuals and families. It also tests whether a mask survives the default text
' encoding and drives the text-group lists of the form. Lines collect in the shared aBuff, and
' bRtyp holds the type of the record being buffered. FindRtypI or FindRtypC reset aBuff to the new
' record's first line. ReadMultiRecData gathers candidates and calls CheckMultiRecs, which uses
' PrepMultiRecs to fill the aligned lists aIdAlt and aIdNeu, pairing each duplicate's ID with the
' ID of the copy that is kept.
#Region "Imports"

Imports System.IO
Imports System.Text

#End Region ' Imports

Partial Public Class GedcomConverterForm
  Inherits Form

#Region "Mehrfachdatensätze bearbeiten"

  ''' <summary>
  ''' Reads the file once and buffers each record until the next level-0 line, then files it under
  ''' the type FindRtypI gave its first line. Notes, sources, objects and user types 5 to 9 are
  ''' always counted in iAnzN but are stored only when their checkbox is set. Each stored entry is
  ''' prefixed with the type digit, which PrepMultiRecs reads back as the first character.
  ''' </summary>
  Private Sub ReadMultiRecData()

    Dim sBuff As String
    Dim i As Integer

    prbMain.Value = 0

    _inputFileReader = New StreamReader(sGedFiNaT, Encoding.UTF8)

    bRtyp = iCntTxt

    ' Per-type record counts, indexed by the type codes 0 to 9 used as bRtyp.
    For i = 0 To 9
      iAnzN(i) = 0
    Next i

    aNoteDat.Clear()
    aSourDat.Clear()
    aObjeDat.Clear()
    aOthrDat.Clear()
    aBuff.Clear()

    sBuff = _inputFileReader.ReadLine.Trim
    iCntGed = 1
    ' 98 marks the header, so the first record matches none of the Select cases and is neither
    ' counted nor stored.
    bRtyp = 98
    _firstLine = sBuff
    aBuff.Add(sBuff)

    prbMain.Visible = True
    prbMain.Value = 0

    sBuff = _inputFileReader.ReadLine

    Do While Not sBuff Is Nothing

      sBuff = sBuff.Trim

      iCntGed += 1
      ' Progress is refreshed only every iStep lines; DoEvents keeps the form responsive on long
      ' files.
      If iCntGed Mod iStep = 0 Then
        WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & prbMain.Maximum.ToString("#,##0") & ")")
        prbMain.Value = Math.Min(iCntGed, prbMain.Maximum)
        Application.DoEvents()
      End If

      ' A level-0 line ends the buffered record, which is filed under the type found when that
      ' record began.
      If sBuff.StartsWith("0") Then
        _firstLine = sBuff
        iBuff = aBuff.Count
        Select Case bRtyp

          Case 2
            iAnzN(bRtyp) += 1
            If chkMulNote.Checked Then
              aNoteDat.Add(bRtyp & ConvAL2ST(aBuff, "¤"c))
            End If

          Case 3
            iAnzN(bRtyp) += 1
            If chkMulSour.Checked Then
              aSourDat.Add(bRtyp & ConvAL2ST(aBuff, "¤"c))
            End If

          Case 4
            iAnzN(bRtyp) += 1
            If chkMulObje.Checked Then
              aObjeDat.Add(bRtyp & ConvAL2ST(aBuff, "¤"c))
            End If

          Case 5 To 9
            iAnzN(bRtyp) += 1
            If chkMulOthr.Checked Then
              aOthrDat.Add(bRtyp & ConvAL2ST(aBuff, "¤"c))
            End If
        End Select

        ' FindRtypI also resets aBuff to just the new level-0 line, so the next record starts with
        ' its own first line.
        bRtyp = FindRtypI()

      Else
        aBuff.Add(sBuff)
        iBuff += 1
      End If

      sBuff = _inputFileReader.ReadLine

    Loop

    iBuff = aBuff.Count
    _inputFileReader.Close()

    CheckMultiRecs()

    prbMain.Visible = False

  End Sub '  ReadMultiRecData

  ''' <summary>
  ''' Passes each selected, non-empty category to PrepMultiRecs, which appends to the same two
  ''' temporary lists, so an old ID and its new ID share one index. It then rebuilds aIdAlt in
  ''' sorted order and appends to aIdNeu in that same order, keeping the pairs aligned: old [B, A]
  ''' with new [Y, X] gives aIdAlt [A, B] and aIdNeu [X, Y].
  ''' </summary>
  Private Sub CheckMultiRecs()

    Dim aIdAltTmp As New ArrayList
    Dim aIdNeuTmp As New ArrayList
    Dim iSta As Integer
    Dim iEnd As Integer

    aIdAltTmp.Clear()
    aIdNeuTmp.Clear()

    If chkMulNote.Checked AndAlso iAnzN(2) > 0 Then
      PrepMultiRecs(aNoteDat, aIdAltTmp, aIdNeuTmp)
    End If

    If chkMulSour.Checked AndAlso iAnzN(3) > 0 Then
      PrepMultiRecs(aSourDat, aIdAltTmp, aIdNeuTmp)
    End If

    If chkMulObje.Checked AndAlso iAnzN(4) > 0 Then
      PrepMultiRecs(aObjeDat, aIdAltTmp, aIdNeuTmp)
    End If

    If chkMulOthr.Checked AndAlso aOthrDat.Count > 0 Then
      PrepMultiRecs(aOthrDat, aIdAltTmp, aIdNeuTmp)
    End If

    ' The candidate records are not needed once the ID pairs exist.
    aNoteDat.Clear()
    aSourDat.Clear()
    aObjeDat.Clear()
    aOthrDat.Clear()

    If aIdAltTmp.Count > 0 Then

      iEnd = aIdAltTmp.Count - 1

      aIdAlt = CType(aIdAltTmp.Clone, ArrayList)
      aIdAlt.Sort()

      For iSta = 0 To iEnd
        ' IndexOf returns the first match, so if one old ID is listed twice, both sorted entries
        ' receive the first entry's new ID.
        Dim idx As Integer = aIdAltTmp.IndexOf(aIdAlt(iSta))

        If idx > -1 Then
          aIdNeu.Add(aIdNeuTmp(idx))
        End If

      Next iSta

    End If

  End Sub '  CheckMultiRecs

  ''' <summary>
  ''' Rewrites the file through a temporary copy. For types 0 to 9, only the first record with each
  ''' ID is written and each skipped repeat is counted in bCntS(78). Records of any other type go to
  ''' GedAusBuffMod unchecked. The copy then replaces the original.
  ''' </summary>
  Private Sub DeleteMultiRecId()

    Dim sBuff As String
    Dim sTmpFi As String
    Dim sSatz As String
    Dim iRec As Integer

    Dim aRef As New ArrayList

    sTmpFi = sGedFiNaT & ".tmp"

    prbMain.Value = 0

    ' A leftover temp file from an earlier run is removed before the writer opens that name.
    If File.Exists(sTmpFi) Then
      File.Delete(sTmpFi)
    End If

    _inputFileReader = FileOpen4Read(sGedFiNaT, boGedAusUtf8)
    OutputFileWriter = FileOpen4Write(sTmpFi, boGedAusUtf8)

    aRef.Clear()
    aBuff.Clear()

    sBuff = _inputFileReader.ReadLine

    iCntGed = 1
    ' As in ReadMultiRecData, 98 marks the header, which the Case Else branch writes out
    ' unchanged.
    bRtyp = 98
    _firstLine = sBuff
    aBuff.Add(sBuff)

    prbMain.Visible = True
    prbMain.Value = 0

    sBuff = _inputFileReader.ReadLine

    Do While Not sBuff Is Nothing

      iCntGed += 1
      If iCntGed Mod iStep = 0 Then
        WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & prbMain.Maximum.ToString("#,##0") & ")")
        prbMain.Value = Math.Min(iCntGed, prbMain.Maximum)
        Application.DoEvents()
      End If

      If sBuff.StartsWith("0") Then
        _firstLine = sBuff
        iBuff = aBuff.Count

        Select Case bRtyp
          Case 0 To 9
            sSatz = GetIdNo0(aBuff(0).ToString)
            ' aRef holds each ID already written; the lookup is a linear search.
            iRec = aRef.IndexOf(sSatz)

            If iRec < 0 Then
              GedAusBuffMod()

              aRef.Add(sSatz)
            Else
              ' The repeat is dropped simply by not writing its buffer; FindRtypI clears that
              ' buffer next.
              bCntS(78) += 1
            End If

          Case Else
            GedAusBuffMod()
        End Select

        bRtyp = FindRtypI()
      Else
        aBuff.Add(sBuff)
        iBuff += 1
      End If

      sBuff = _inputFileReader.ReadLine
      ' A file without trailer still gets its last record checked.
      If sBuff Is Nothing AndAlso bRtyp <> 99 Then sBuff = "0 TRLR"
    Loop

    ' Writes the buffer left after the loop, the trailer record, which no later level-0 line
    ' flushes.
    GedAusBuffMod()

    _inputFileReader.Close()
    OutputFileWriter.Close()

    ' If the delete or move fails, the rewritten data stays in the .tmp file, whose name the
    ' message shows.
    Try
      File.Delete(sGedFiNaT)
      File.Move(sTmpFi, sGedFiNaT)

    Catch ex As Exception
      MessageBox.Show(InsDat(lMb(6), "DeleteMultiRecId", sTmpFi, "", "") &
                      ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

    prbMain.Visible = False

  End Sub '  DeleteMultiRecId

  Private Function FindRtypI() As Integer

    Dim iAct As Integer

    aBuff.Clear()
    aBuff.Add(_firstLine)

    If _firstLine Like "0 @*@ INDI*" Then
      iAct = 0
    ElseIf _firstLine Like "0 @*@ FAM*" Then
      iAct = 1
    ElseIf _firstLine Like "0 @*@ SNOTE*" Then
      iAct = 2
    ElseIf _firstLine Like "0 @*@ NOTE*" Then
      iAct = 2
    ElseIf _firstLine Like "0 @*@ SOUR*" Then
      iAct = 3
    ElseIf _firstLine Like "0 @*@ OBJE*" Then
      iAct = 4
    ElseIf _firstLine.StartsWith("0 TRLR") Then
      iAct = 99
    ElseIf _firstLine Like "0 @*@ SUBM*" Then
      iAct = 22
    ElseIf _firstLine.StartsWith("0 @") Then
      ' An unknown name is registered first, so it can already match on this call if it landed in
      ' a slot from 5 to 9.
      CheckUserRec(_firstLine)
      If _firstLine Like "0 @*@ " & sRecN(5) & "*" Then
        iAct = 5

      ElseIf _firstLine Like "0 @*@ " & sRecN(6) & "*" Then
        iAct = 6

      ElseIf _firstLine Like "0 @*@ " & sRecN(7) & "*" Then
        iAct = 7

      ElseIf _firstLine Like "0 @*@ " & sRecN(8) & "*" Then
        iAct = 8

      ElseIf _firstLine Like "0 @*@ " & sRecN(9) & "*" Then
        iAct = 9

      Else
        ' Also reached when sRecN had no free slot left to register the name.
        iAct = iCntTxt
      End If

    Else
      ' Covers level-0 lines that carry no ID, such as the header line.
      iAct = 21
    End If

    Return iAct

  End Function '  FindRtypI

  ''' <summary>
  ''' Stores the record's name at index iRecBel of sRecN unless the name is already present; once
  ''' iRecBel passes 9, new names are ignored.
  ''' </summary>
  Private Sub CheckUserRec(rec As String)

    Dim recNam As String
    Dim i As Integer

    recNam = GetRecName(rec)
    i = Array.IndexOf(sRecN, recNam)

    If i < 0 Then
      If iRecBel <= 9 Then
        sRecN(iRecBel) = recNam
        iRecBel += 1
      End If
    End If

  End Sub '  CheckUserRec

  ''' <summary>
  ''' Each entry is split into three columns: the ID taken from the text up to and including the
  ''' first "@ ", the record content after it, and a key made of the type digit plus the zero-padded
  ''' list position. Records with exactly equal content form a group. Each record after the first in
  ''' a group adds its ID to aIdAlt and the group's first ID to aIdNeu. Both lists are only appended
  ''' to, so several categories can accumulate in one pair.
  ''' </summary>
  Private Sub PrepMultiRecs(ByVal aDat As ArrayList, ByRef aIdAlt As ArrayList, ByRef aIdNeu As ArrayList)

    Dim iSta As Integer
    Dim iEnd As Integer
    Dim iMp1 As Integer
    Dim sId As String
    Dim aTmp(,) As String

    '  Fct. 98: set new IDs for all first occurances in a list of identical multi-records
    '  and add a reference list for all following identical records

    iEnd = aDat.Count - 1

    ReDim aTmp(2, iEnd)

    For iSta = 0 To iEnd
      ' The first "@" followed by a space closes the ID, so the content column starts after it and
      ' two records differing only in their ID compare equal.
      iMp1 = aDat(iSta).ToString.IndexOf("@ ")
      aTmp(0, iSta) = GetIdNo0((aDat(iSta).ToString.Substring(0, iMp1 + 2))).Trim
      aTmp(1, iSta) = aDat(iSta).ToString.Substring(iMp1 + 2)
      ' Padding to five digits makes string order match numeric order up to 99999 entries, e.g.
      ' "00009" sorts before "00010".
      aTmp(2, iSta) = aDat(iSta).ToString.Chars(0) & iSta.ToString.PadLeft(5, "0"c)
    Next iSta

    '  Sort all records from all selected sets of multi-records
    If iEnd > 1 Then
      ' The grouping loop merges only adjacent equal contents, so it relies on this sort bringing
      ' them together; with two or fewer entries any equal pair is already adjacent.
      SortString_2Z(aTmp, 0, iEnd, 1, 2, True)
    End If

    iSta = 0

    Do While iSta <= iEnd

      '  sId  = first Id of a list of identical records
      sId = aTmp(0, iSta)
      ' sTxt is a form-level field also used by ReadIcsFhwcData, so this overwrites its value.
      sTxt = aTmp(1, iSta)

      iSta += 1

      ' Example: contents sorted as A "x", B "x", C "y" give one pair (B's ID to A's ID) and
      ' nothing for C.
      Do While iSta <= iEnd AndAlso sTxt = aTmp(1, iSta)

        '  add all following identical records to the ID reference list
        aIdAlt.Add(aTmp(0, iSta))
        aIdNeu.Add(sId)

        iSta += 1
      Loop

    Loop

  End Sub '  PrepMultiRecs

  ''' <summary>
  ''' Reads the file once to list each INDI record's FAMC and FAMS IDs, and each linked FAM record's
  ''' CHIL and HUSB/WIFE IDs. It then compares the two sides. When chkInsMissFamX is set, missing
  ''' back-links are queued in aIidInsFamX and aInsFamX. When chkEliFamX is set, individuals
  ''' pointing at families absent from the family list are listed in aIidEliFamx, and those family
  ''' IDs in aFamx2Rem.
  ''' </summary>
  Private Sub ReadIcsFhwcData()

    Dim sTmp As String = ""
    Dim sBuff As String = ""
    Dim cRtyp As Char = "U"c
    Dim sMask As String = ""
    Dim sFami As String = ""
    Dim sFhwi As String = ""
    Dim a() As String
    Dim i As Integer
    Dim j As Integer
    Dim id As Integer
    Dim idx As Integer
    Dim iPos As Integer

    Dim aIidIcsX As New ArrayList
    Dim aIidFhwC As New ArrayList
    ' Column 0 holds FAMC or CHIL IDs and column 1 holds FAMS or HUSB/WIFE IDs, each as a
    ' "¤"-separated string; the record index is the second dimension because ReDim Preserve can
    ' resize only the last one.
    Dim aIdxIcsX(,) As String
    Dim aIdxFhwC(,) As String

    Dim iMaxIcs As Integer
    Dim iMaxFhw As Integer
    Dim boFamxMiss As Boolean

    Dim rTyp() As String = {"FAMC", "FAMS"}

    aIidIcsX.Clear()
    aIidFhwC.Clear()

    '  initial size of arrays for Ics, Fwh data - enlarge in steps of 10'000
    iMaxIcs = 10000
    iMaxFhw = 10000
    ReDim aIdxIcsX(1, iMaxIcs)
    ReDim aIdxFhwC(1, iMaxFhw)

    prbMain.Visible = True
    prbMain.Value = 0

    _inputFileReader = New StreamReader(sGedFiNaT, Encoding.UTF8)

    ' The first line is skipped, and cRtyp "U" makes the loop ignore lines until the first INDI or
    ' FAM record.
    sTxt = _inputFileReader.ReadLine
    iCntGed = 1

    sTxt = _inputFileReader.ReadLine

    Do While Not sTxt Is Nothing

      sTxt = sTxt.Trim

      iCntGed += 1
      If iCntGed Mod iStep = 0 Then
        WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & prbMain.Maximum.ToString("#,##0") & ")")
        prbMain.Value = Math.Min(iCntGed, prbMain.Maximum)
        Application.DoEvents()
      End If

      ' At a level-0 line, the links of the finished record are stored before the new record is
      ' classified.
      If sTxt.StartsWith("0") Then
        If cRtyp <> "F"c Then
          ' Individuals are stored even without links, so every INDI ID reaches aIidIcsX.
          If cRtyp = "I"c Then

            If aIidIcsX.Count >= iMaxIcs Then
              iMaxIcs += 10000
              ReDim Preserve aIdxIcsX(1, iMaxIcs)
            End If

            idx = aIidIcsX.Count
            aIdxIcsX(0, idx) = ""
            aIdxIcsX(1, idx) = ""

            If sFami.Length > 0 Then
              ' Substring(1) drops the leading "¤" that every append adds, e.g. "¤A¤B" becomes
              ' "A¤B".
              aIdxIcsX(0, idx) = sFami.Substring(1)
            End If

            If sFhwi.Length > 0 Then
              aIdxIcsX(1, idx) = sFhwi.Substring(1)
            End If

            aIidIcsX.Add(sBuff)

            sFami = ""
            sFhwi = ""

          End If

        Else
          ' A FAM record without CHIL, HUSB or WIFE lines is not stored, so the checks below treat
          ' it as missing.
          If sFami.Length > 0 OrElse sFhwi.Length > 0 Then

            If aIidFhwC.Count >= iMaxFhw Then
              iMaxFhw += 10000
              ReDim Preserve aIdxFhwC(1, iMaxFhw)
            End If

            idx = aIidFhwC.Count
            aIdxFhwC(0, idx) = ""
            aIdxFhwC(1, idx) = ""

            If sFami.Length > 0 Then
              aIdxFhwC(0, idx) = sFami.Substring(1)
            End If

            If sFhwi.Length > 0 Then
              aIdxFhwC(1, idx) = sFhwi.Substring(1)
            End If

            aIidFhwC.Add(sBuff)

            sFami = ""
            sFhwi = ""

          End If
        End If

        cRtyp = FindRtypC(sTxt)
        sBuff = GetIdNo(sTxt)

      ElseIf cRtyp <> "U" Then

        ' Only level-1 lines carry these links; each value is appended with a leading "¤".
        If sTxt.StartsWith("1 ") Then

          SplitTagMerkmal(sMask, sTmp, sTxt, True)

          Select Case sMask

            Case "1 FAMC"
              sFami &= "¤" & sTmp

            Case "1 FAMS"
              sFhwi &= "¤" & sTmp

            ' CHIL pairs with FAMC and HUSB/WIFE with FAMS, so column j means the same relation on
            ' both sides.
            Case "1 CHIL"
              sFami &= "¤" & sTmp

            Case "1 HUSB", "1 WIFE"
              sFhwi &= "¤" & sTmp

          End Select

        End If

      End If

      sTxt = _inputFileReader.ReadLine

    Loop

    _inputFileReader.Close()

    ' Trims the arrays to their used size; a count of zero gives an upper bound of -1, an empty
    ' dimension.
    ReDim Preserve aIdxIcsX(1, aIidIcsX.Count - 1)
    ReDim Preserve aIdxFhwC(1, aIidFhwC.Count - 1)

    ' For each family and each side j, every linked individual that exists but whose column j
    ' lacks this family's ID gets "1 FAMC id" (j = 0) or "1 FAMS id" (j = 1). For example, if
    ' family F lists child C but C has no FAMC F, then "1 FAMC F" is queued for C.
    If aIidFhwC.Count > 0 AndAlso chkInsMissFamX.Checked Then

      prbMain.Maximum = aIidFhwC.Count - 1
      prbMain.Value = 0

      For i = 0 To aIidFhwC.Count - 1
        If i Mod iStepR = 0 Then
          WriteTss(chkInsMissFamX.Text)
          prbMain.Value = Math.Min(i, prbMain.Maximum)
          Application.DoEvents()
        End If

        For j = 0 To 1
          If aIdxFhwC(j, i) <> "" Then
            a = aIdxFhwC(j, i).Split("¤"c)
            For id = 0 To a.Length - 1
              idx = aIidIcsX.IndexOf(a(id))
              If idx >= 0 Then
                ' A substring search in the joined ID string, not a comparison of whole entries.
                iPos = aIdxIcsX(j, idx).IndexOf(aIidFhwC(i))
                If iPos < 0 Then

                  sTxt = "¤1 " & rTyp(j) & " " & aIidFhwC(i)

                  iPos = aIidInsFamX.IndexOf(a(id))
                  ' aIidInsFamX and aInsFamX are parallel; further lines for the same individual
                  ' are appended with a "¤" separator, the first without one.
                  If iPos < 0 Then
                    ' neue satz-liste - erzeugen
                    aIidInsFamX.Add(a(id))
                    aInsFamX.Add(sTxt.Substring(1))
                  Else
                    ' an liste anhängen
                    aInsFamX(iPos) &= sTxt
                  End If

                End If
              End If
            Next
          End If
        Next
      Next

    End If

    ' An individual is listed once in aIidEliFamx if any FAMC or FAMS target is absent from
    ' aIidFhwC; every absent target goes to aFamx2Rem, so one family ID can appear there several
    ' times.
    If aIidIcsX.Count > 0 AndAlso chkEliFamX.Checked Then

      prbMain.Maximum = aIidIcsX.Count - 1
      prbMain.Value = 0

      For i = 0 To aIidIcsX.Count - 1
        If i Mod iStepR = 0 Then
          WriteTss(chkEliFamX.Text)
          prbMain.Value = Math.Min(i, prbMain.Maximum)
          Application.DoEvents()
        End If

        boFamxMiss = False

        For j = 0 To 1
          If aIdxIcsX(j, i) <> "" Then
            a = aIdxIcsX(j, i).Split("¤"c)
            For id = 0 To a.Length - 1
              idx = aIidFhwC.IndexOf(a(id))
              If idx < 0 Then
                ' referenz auf familien-satz aufnehmen
                aFamx2Rem.Add(a(id))
                boFamxMiss = True
              End If
            Next
          End If
        Next

        If boFamxMiss Then
          aIidEliFamx.Add(aIidIcsX(i))
        End If

      Next

      aIidEliFamx.Sort()

    End If

    prbMain.Visible = False

  End Sub '  ReadIcsFhwcData

  ''' <summary>
  ''' Returns "I" for lines matching the INDI pattern, "F" for the FAM pattern and "U" otherwise;
  ''' like FindRtypI, it also resets aBuff to _firstLine.
  ''' </summary>
  Private Function FindRtypC(sTxt As String) As Char

    Dim iAct As Char

    aBuff.Clear()
    aBuff.Add(_firstLine)

    If sTxt Like "0 @*@ INDI*" Then
      iAct = "I"c
    ElseIf sTxt Like "0 @*@ FAM*" Then
      iAct = "F"c
    Else
      iAct = "U"c
    End If

    Return iAct

  End Function '  FindRtypC

  ''' <summary>
  ''' Writes the lines of MskTmp, after Gcxd.TransMaskGcsdData, to a temporary file in the default
  ''' encoding and reads them back. b turns False at the first line that comes back different, e.g.
  ''' a character that encoding cannot hold. After an exception, b keeps its value from before the
  ''' failure. The file is deleted either way.
  ''' </summary>
  Private Function CheckGcsdCharSet() As Boolean

    Dim i As Integer

    Dim b As Boolean = True
    Dim f As String = cmbGcsdDatei.Text & ".tmp"
    Dim s As StreamWriter
    Dim LesTmp As StreamReader

    ' -1 lets the error message show that no line had been reached yet.
    i = -1

    ' Leerzeichen für Vergleich nach codes umsetzen
    Gcxd.TransMaskGcsdData(MskTmp)

    Try
      s = New StreamWriter(f, False, Encoding.Default)
      For i = 0 To MskTmp.Length - 1
        s.WriteLine(MskTmp(i))
      Next
      s.Close()

      LesTmp = New StreamReader(f, Encoding.Default)
      For i = 0 To MskTmp.Length - 1
        b = b AndAlso (MskTmp(i) = LesTmp.ReadLine)
      Next
      LesTmp.Close()

    Catch ex As Exception
      MessageBox.Show(InsDat(lMb(6), "ChkGcsdCharSet", "MskTmp(" & i & ")", "", "") &
                      ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

    If File.Exists(f) Then
      DeleteFile(f, "ChkGcsdCharSet")
    End If

    Return b

  End Function '  CheckGcsdCharSet

#End Region ' Mehrfachdatensätze bearbeiten

  ''' <summary>
  ''' Delegates entirely to Gcxd.InitFormGcsd.
  ''' </summary>
  Private Sub CmdInitGcsd_Click(sender As Object, e As EventArgs) Handles cmdInitGcsd.Click

    Gcxd.InitFormGcsd()

  End Sub  'cmdInitGcsd_Click

  ''' <summary>
  ''' Resets the text-group page to group 0. It clears the name boxes and the move-text, move-tag
  ''' and exchange-text lists, loads group 0's list, refills those lists and sets every option color
  ''' to "O".
  ''' </summary>
  Private Sub InitForm()

    ' Set before SelectedIndex changes, because that can raise CmbTextGrp_SelectedIndexChanged,
    ' which saves the form into the group held here.
    _currentDataType = 0

    cmbTextGrp.SelectedIndex = 0

    txtNam1.Text = ""
    NameLabel2.Text = ""

    ClearLiBoMt()
    ClearLiBoMtag()
    ClearLiBoXt()

    TransArr2Frm(0)

    FillLstBoxMoveText()
    FillLstBoxMoveTag()
    FillLstBoxXchText()

    SetTextOptColor("O"c)
    SetMoveTextColor("O"c)
    SetMoveTagColor("O"c)
    SetXchTextColor("O"c)

  End Sub  'InitForm

  ''' <summary>
  ''' Saves the group being left with TransFrm2Arr, but only when the group actually changes, then
  ''' loads the new group. It also gives lstTextDef the tooltip of the checkbox with the same group
  ''' number; for example, group 2 copies chkPlac's tooltip.
  ''' </summary>
  Private Sub CmbTextGrp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTextGrp.SelectedIndexChanged

    Dim bGrp As Integer

    bGrp = idx2grp(cmbTextGrp.SelectedIndex)

    WriteTss("")

    If _currentDataType <> bGrp Then
      TransFrm2Arr(_currentDataType)
    End If

    ' CByte throws for group numbers outside 0 to 255.
    _currentDataType = CByte(bGrp)

    TransArr2Frm(CByte(bGrp))

    ' Cleared for every group; only group 0 sets it again below.
    ToolTip4.SetToolTip(lblNamExp5, "")

    Select Case _currentDataType
      Case 0
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDateText))
        ToolTip4.SetToolTip(lblNamExp5, FieldLabels(19))
      Case 1
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDateQuay))
      Case 2
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkPlac))
      Case 3
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkModLine))
      Case 4
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDelLine))
      Case 5
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkModText))
      Case 6
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDelBlock))
      Case 7
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkName))
      Case 8
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDelMulTag))
      Case 9
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkMoveTagBlock))
      Case 10
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkNote))
      Case 11
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDelSubTags))
      Case 12
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDelLineEnd))
      Case 13
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDelBlockEnd))
      Case 14
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkModEndLine))
      Case 15
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDelEvenType))
      Case 16
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDelBlockText))
      Case 17
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkDelTagBlock))
      Case 18
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkMoveTagText))
      Case 19
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkModTextVon))
      Case 20
        ToolTip4.SetToolTip(lstTextDef, ToolTip4.GetToolTip(chkSplitLine))

    End Select

    txtNam1.Text = ""
    txtNam2.Text = ""

  End Sub  'CmbTextGrp_SelectedIndexChanged

  ''' <summary>
  ''' Maps a group number to its option array and fills the list box from it; a number matching no
  ''' TypNames member leaves the list untouched.
  ''' </summary>
  Private Sub TransArr2Frm(bD As Byte)

    Dim iPrj As Byte

    iPrj = bD

    Select Case iPrj

      Case TypNames.Date
        FillLstBox(sConvDO, bD)

      Case TypNames.Qvon
        FillLstBox(sConvQO, bD)

      Case TypNames.Plac
        FillLstBox(sConvPO, bD)

      Case TypNames.MLin
        FillLstBox(sConvLO, bD)

      Case TypNames.DLin
        FillLstBox(sConvEO, bD)

      Case TypNames.MTxt
        FillLstBox(sConvTO, bD)

      Case TypNames.DBlo
        FillLstBox(sConvBO, bD)

      Case TypNames.CNam
        FillLstBox(sConvNO, bD)

      Case TypNames.DMTg
        FillLstBox(sConvMtO, bD)

      Case TypNames.MTbl
        FillLstBox(sConvTbO, bD)

      Case TypNames.Note
        FillLstBox(sConvOO, bD)

      Case TypNames.DStT
        FillLstBox(sConvStO, bD)

      Case TypNames.DLEn
        FillLstBox(sConvZeO, bD)

      Case TypNames.DBlE
        FillLstBox(sConvBeO, bD)

      Case TypNames.MLEn
        FillLstBox(sConvLeO, bD)

      Case TypNames.DEvT
        FillLstBox(sConvEtO, bD)

      Case TypNames.DBlT
        FillLstBox(sConvBtO, bD)

      Case TypNames.DTgB
        FillLstBox(sConvTgO, bD)

      Case TypNames.MTgT
        FillLstBox(sConvTmO, bD)

      Case TypNames.MTxV
        FillLstBox(sConvTvO, bD)

      Case TypNames.SLin
        FillLstBox(sConvSlO, bD)

    End Select

  End Sub  'TransArr2Frm

End Class  'GedcomConverterForm
