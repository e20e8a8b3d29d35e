' Rewrites a GEDCOM file in up to eight passes, each reading the input through GedFileOpen and
' writing through oFiW, with a status line and progress bar refreshed every iStep lines. Lines
' collect in sBuff until the next level-0 line arrives; the buffered record is then handled by the
' current pass, and FindRtyp sets cRtyp for the record that the new line begins. Pass 2 first runs
' a preparatory read in ReadGedDataPrepType that gathers DATE data for FAMS and CHIL sorting.
' Passes 3 to 7 route records through a temporary file and copy it back after their Sort routine.
' AusTag and FindDuplicates work on the same sBuff record.
Imports System.Math
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Text

Partial Public Class GedSor
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Marker that AusTag writes into sBuff in place of lines it has handled when deletion is
  ''' requested.
  ''' </summary>
  Private Const sRep As String = "00"

  Private Sub ReadGedData()
    'Datensaetze uebertragen, Tags entfernen
    Dim i, k As Integer, sTmp As String = sGedFiNaM.Replace(".ged", "_.tmp")
    ' Each flag turns true at the first record of its pass type and stays true for the rest of
    ' that pass, so later records of other types go to the temporary writer oFiWt instead of oFiW.
    Dim boReadNextINDIData As Boolean = False, boReadNextFAMData As Boolean = False,
      boReadNextOTHRData As Boolean = False, boReadNextSOURData As Boolean = False, boReadNextLOCData As Boolean = False
    For i = 0 To 7
      ' Passes 0 to 2 (MULTI, TAGS, FAMS/CHIL) run whenever chosen; 3 to 7 only for records of their type.
      If boStyp(i) AndAlso (i < 3 OrElse iAnzX(i) > 0) Then
        ' Passes from 2 on need data gathered or initialised before the main read, including the
        ' temporary file for passes 3 to 7.
        If i >= 2 Then ReadGedDataPrepType(i, sTmp)
        GedFileOpen(True)
        sTxt = oFiR.ReadLine()
        While Not sTxt Is Nothing
          iCntGed += 1
          ' Every iStep lines the status text and progress bar are refreshed; Min keeps the bar
          ' within its Maximum, and DoEvents lets the form repaint during the long read.
          If (iCntGed Mod iStep) = 0 Then
            WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & iCntGedMax.ToString("#,##0") & ") - " & sSrtGrp(i))
            prbMain.Value = Min(iCntGed, prbMain.Maximum)
            Application.DoEvents()
          End If
          ' A level-0 line closes the record buffered so far, so that record is processed now,
          ' with cRtyp still describing it.
          If sTxt.StartsWith("0") Then
            sFrst = sTxt
            k = sBuff(0).IndexOf("@ ")
            ' The cross-reference is cut from the record's first line, e.g. "0 @I12@ INDI" has "@
            ' " at 6, giving Substring(2, 5) = "@I12@"; a line without "@ ", such as "0 HEAD",
            ' gives k = -1 and an empty xRef.
            If k >= 2 Then xRef = sBuff(0).Substring(2, k - 1) Else xRef = ""
            Select Case i
              Case 0 'Header
                Select Case cRtyp
                  Case "F", "I"
                    SortRec()
                  Case Else
                    For k = 0 To iBuff - 1
                      oFiW.WriteLine(sBuff(k))
                    Next
                End Select
              Case 1
                Dim sTyp As String
                ' A record is tag-sorted only when the option for its own type is set; every other
                ' record falls to "Y" and is written unchanged.
                If boSrtTagI AndAlso cRtyp = "I" Then
                  sTyp = cRtyp
                ElseIf boSrtTagF AndAlso cRtyp = "F" Then
                  sTyp = cRtyp
                ElseIf boSrtTagS AndAlso cRtyp = "S" Then
                  sTyp = cRtyp
                ElseIf boSrtTagL AndAlso cRtyp = "L" Then
                  sTyp = cRtyp
                Else
                  sTyp = "Y"
                End If
                Select Case sTyp
                  Case "I" : GetIndiRec()
                  Case "F" : GetFamRec()
                  Case "S" : GetSourRec()
                  Case "L" : GetLocRec()
                  Case Else
                    For k = 0 To iBuff - 1
                      oFiW.WriteLine(sBuff(k))
                    Next
                End Select
              Case 2
                Select Case cRtyp
                  ' Individuals get their FAMS lines sorted when chkSortF is checked, families
                  ' their CHIL lines when chkSortC is checked; either way the buffer is then
                  ' written out.
                  Case "I" : If chkSortF.Checked Then SortIndiFams()
                  Case "F" : If chkSortC.Checked Then SortFamChil()
                End Select
                For k = 0 To iBuff - 1
                  oFiW.WriteLine(sBuff(k))
                Next
              Case 3
                Select Case cRtyp
                  Case "I"
                    GetIndiData()
                    boReadNextINDIData = True
                  Case Else
                    ' Records met before the first record of the pass type stay in place in oFiW;
                    ' those after it go to oFiWt and are copied back once the type has been
                    ' sorted.
                    If boReadNextINDIData Then
                      For k = 0 To iBuff - 1
                        oFiWt.WriteLine(sBuff(k))
                      Next
                    Else
                      For k = 0 To iBuff - 1
                        oFiW.WriteLine(sBuff(k))
                      Next
                    End If
                End Select
              Case 4
                Select Case cRtyp
                  Case "F"
                    GetFamData()
                    boReadNextFAMData = True
                  Case Else
                    If boReadNextFAMData Then
                      For k = 0 To iBuff - 1
                        oFiWt.WriteLine(sBuff(k))
                      Next
                    Else
                      For k = 0 To iBuff - 1
                        oFiW.WriteLine(sBuff(k))
                      Next
                    End If
                End Select
              Case 5
                Select Case cRtyp
                  Case "N", "O", "R"
                    GetOthrData()
                    boReadNextOTHRData = True
                  Case Else
                    If boReadNextOTHRData Then
                      For k = 0 To iBuff - 1
                        oFiWt.WriteLine(sBuff(k))
                      Next
                    Else
                      For k = 0 To iBuff - 1
                        oFiW.WriteLine(sBuff(k))
                      Next
                    End If
                End Select
              Case 6
                Select Case cRtyp
                  Case "S"
                    GetSourData()
                    boReadNextSOURData = True
                  Case Else
                    If boReadNextSOURData Then
                      For k = 0 To iBuff - 1
                        oFiWt.WriteLine(sBuff(k))
                      Next
                    Else
                      For k = 0 To iBuff - 1
                        oFiW.WriteLine(sBuff(k))
                      Next
                    End If
                End Select
              Case 7
                Select Case cRtyp
                  Case "L"
                    GetLocData()
                    boReadNextLOCData = True
                  Case Else
                    If boReadNextLOCData Then
                      For k = 0 To iBuff - 1
                        oFiWt.WriteLine(sBuff(k))
                      Next
                    Else
                      For k = 0 To iBuff - 1
                        oFiW.WriteLine(sBuff(k))
                      Next
                    End If
                End Select
            End Select
            ' The level-0 line is kept in sFrst rather than appended here, and the jump skips the
            ' append below.
            cRtyp = FindRtyp()
            GoTo Read
          End If
          sBuff(iBuff) = sTxt
          iBuff += 1S
Read:
          sTxt = oFiR.ReadLine()
        End While
        ' The last record never meets a following level-0 line, so it is flushed here without
        ' per-record handling.
        If iBuff > 0 Then
          Select Case i
            Case 2
              ' Pass 2 empties the DATE lists built by ReadGedDataPrepType once its records have
              ' been written.
              aSrtIdat.Clear() : aSrtIid.Clear() : aSrtIidSo.Clear()
              aSrtFdat.Clear() : aSrtFid.Clear() : aSrtFidSo.Clear()
              For k = 0 To iBuff - 1 : oFiW.WriteLine(sBuff(k)) : Next
            Case 3
              For k = 0 To iBuff - 1 : oFiWt.WriteLine(sBuff(k)) : Next
              ' The temporary writer must be closed before the temporary file is reopened for
              ' reading. Anything SortIndiData writes to oFiW lands between the records written
              ' before the first INDI and the copied-back rest.
              oFiWt.Close() : SortIndiData()
              oFiRt = Base.FileOpen4Read(sTmp, boUtf8RW) : sTxt = oFiRt.ReadLine()
              While sTxt IsNot Nothing
                oFiW.WriteLine(sTxt) : sTxt = oFiRt.ReadLine()
              End While
              ' After the copy the temporary file is deleted and the sorting arrays are shrunk to
              ' one element, freeing them before the next pass.
              oFiRt.Close() : File.Delete(sTmp) : ReDim iSrtI(2, 0), sSrtI(5, 0), sIndi(0)
              oLogFile.WriteLine(Now & ": " & lMb(66) & " -> INDI")
            Case 4
              For k = 0 To iBuff - 1 : oFiWt.WriteLine(sBuff(k)) : Next
              oFiWt.Close() : SortFamData()
              oFiRt = Base.FileOpen4Read(sTmp, boUtf8RW) : sTxt = oFiRt.ReadLine()
              While sTxt IsNot Nothing
                oFiW.WriteLine(sTxt) : sTxt = oFiRt.ReadLine()
              End While
              oFiRt.Close() : File.Delete(sTmp) : ReDim iSrtF(2, 0), sSrtF(2, 0), sFam(0)
              oLogFile.WriteLine(Now & ": " & lMb(66) & " -> FAM")
            Case 5
              For k = 0 To iBuff - 1 : oFiWt.WriteLine(sBuff(k)) : Next
              oFiWt.Close() : SortOthrData()
              oFiRt = Base.FileOpen4Read(sTmp, boUtf8RW) : sTxt = oFiRt.ReadLine()
              While sTxt IsNot Nothing
                oFiW.WriteLine(sTxt) : sTxt = oFiRt.ReadLine()
              End While
              oFiRt.Close() : File.Delete(sTmp) : ReDim iSrtO(2, 0), sSrtO(2, 0), sFam(0)
              oLogFile.WriteLine(Now & ": " & lMb(66) & " -> NOTE/OBJE/REPO")
            Case 6
              For k = 0 To iBuff - 1 : oFiWt.WriteLine(sBuff(k)) : Next
              oFiWt.Close() : SortSourData()
              oFiRt = Base.FileOpen4Read(sTmp, boUtf8RW) : sTxt = oFiRt.ReadLine()
              While sTxt IsNot Nothing
                oFiW.WriteLine(sTxt) : sTxt = oFiRt.ReadLine()
              End While
              oFiRt.Close() : File.Delete(sTmp) : ReDim iSrtS(2, 0), sSrtS(2, 0), sSour(0)
              oLogFile.WriteLine(Now & ": " & lMb(66) & " -> SOUR")
            Case 7
              For k = 0 To iBuff - 1 : oFiWt.WriteLine(sBuff(k)) : Next
              oFiWt.Close() : SortLocData()
              oFiRt = Base.FileOpen4Read(sTmp, boUtf8RW) : sTxt = oFiRt.ReadLine()
              While sTxt IsNot Nothing
                oFiW.WriteLine(sTxt) : sTxt = oFiRt.ReadLine()
              End While
              oFiRt.Close() : File.Delete(sTmp) : ReDim iSrtL(2, 0), sSrtL(2, 0), sLoc(0)
              oLogFile.WriteLine(Now & ": " & lMb(66) & " -> _LOC")
            Case Else
              For k = 0 To iBuff - 1 : oFiW.WriteLine(sBuff(k)) : Next
              If i = 0 Then oLogFile.WriteLine(Now & ": " & lMb(66) & " - DATE -> MULTI")
          End Select
        End If
        GedFileClose()
      End If
    Next
    ' The finished output file is reopened only to count its lines for the log.
    oFiR = Base.FileOpen4Read(sGedFiNaO, boUtf8RW) : i = Base.GetLinesOfFile(sGedFiNaO) : oFiR.Close()
    oLogFile.WriteLine(lMb(31) & i.ToString("#,##0"))
    oLogFile.WriteLine(lMb(32) & iLogD)
    oLogFile.WriteLine("-".PadRight(70, "-"c))
    oLogFile.WriteLine(Now & ": " & lMb(68))
    oLogFile.WriteLine(lMb(98) & iCntGed.ToString("#,##0"))
    If boGdz Then
      oLogFile.WriteLine(vbNewLine & Now & ": " & lMb(114))
      Dim sGdzTxt() As String = {lMb(109), lMb(111), lMb(112), lMb(110)}
      Dim s As String = Base.CreateGedGdz(sDatFile, sGedFiNaO, sGedFiNaM, "_sor", sGdzTxt)
      oLogFile.WriteLine(s)
      ' In this one-line If, both statements after Else belong to the failure branch; a result
      ' starting with "gdz" counts as success.
      If s.StartsWith("gdz") Then WriteTss(lMb(113)) Else oLogFile.WriteLine(Now & ": " & lMb(108)) : WriteTss(lMs(21))
    Else
      WriteTss(lMs(21))
    End If
    ' The log file is closed here, so nothing may write to oLogFile after this method returns.
    oLogFile.Close() : WriteTss(iCntGed.ToString("#,##0") & lMb(30))
  End Sub
  Private Sub ReadGedDataPrepType(typ As Byte, sTmp As String)
    ' Capacity counters restart at their initial sizes for each pass.
    iAnzIndiMax = 200 : iAnzFamMax = 200 : iAnzOthrMax = 200 : iAnzSourMax = 200 : iAnzLocMax = 200
    iAnzSrtIMax = 50 : iAnzSrtFMax = 50 : iAnzSrtOMax = 50 : iAnzSrtSMax = 50 : iAnzSrtLMax = 50
    prbMain.Value = 0
    Select Case typ
      Case 2  'Type='INDI/FAM' aktivieren und in Array uebertragen
        ' This read opens sGedFiNaM directly with Encoding.Default rather than through
        ' GedFileOpen. cRtyp starts as "H" so the first record collects nothing.
        oFiR = New StreamReader(sGedFiNaM, Encoding.Default) : cRtyp = "H"c
        sTxt = oFiR.ReadLine() : sFrst = sTxt : iCntGed = 1 : sBuff(0) = sFrst : iBuff = 1S
        While Not sTxt Is Nothing
          iCntGed += 1
          If (iCntGed Mod iStep) = 0 Then
            WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " & iCntGedMax.ToString("#,##0") & ") - prep " & sSrtGrp(typ))
            prbMain.Value = Min(iCntGed, prbMain.Maximum)
            Application.DoEvents()
          End If
          If sTxt.StartsWith("0") Then
            sFrst = sTxt : Dim k As Int32 = sBuff(0).IndexOf("@ ")
            If k >= 2 Then xRef = sBuff(0).Substring(2, k - 1) Else xRef = ""
            ' The previous record's data is kept only when its type and the matching checkbox call
            ' for it.
            Select Case cRtyp
              Case "I"  'Daten merken
                If chkSortC.Checked Then GetIndiChilData()
              Case "F"  'Daten merken
                If chkSortF.Checked Then GetFamFamsData()
            End Select
            cRtyp = FindRtyp()
            GoTo Read
          ElseIf cRtyp = "I" OrElse cRtyp = "F" Then
            ' Only level-1 lines, "2 DATE" lines and sSdateTag lines of INDI and FAM records are
            ' buffered, as the DATE gathering needs no other lines.
            If sTxt.StartsWith("1") OrElse sTxt.StartsWith("2 DATE") OrElse sTxt.StartsWith(sSdateTag) Then
              sBuff(iBuff) = sTxt : iBuff += 1S
            End If
          End If
Read:
          sTxt = oFiR.ReadLine()
        End While
        ' The ID lists are cloned before Base.PrepRecIdData works on them, so aSrtIid and aSrtFid
        ' keep their own content.
        aSrtIidSo = CType(aSrtIid.Clone, System.Collections.ArrayList) : Base.PrepRecIdData(aSrtIidSo, iIndi)
        aSrtFidSo = CType(aSrtFid.Clone, System.Collections.ArrayList) : Base.PrepRecIdData(aSrtFidSo, iFam)
        oLogFile.WriteLine(Now & ": " & lMb(66) & " - DATE -> FAMS + CHIL") : oFiR.Close()
      Case 3  'Ini Indi-Data
        ' Passes 3 to 7 only initialise their data, and only when records of that type exist.
        If iAnzX(3) > 0 Then InitIndiData(sTmp)
      Case 4  'Ini Fam-Data
        If iAnzX(4) > 0 Then InitFamData(sTmp)
      Case 5  'Ini Othr-Data
        If iAnzX(5) > 0 Then InitOthrData(sTmp)
      Case 6  'Ini Sour-Data
        If iAnzX(6) > 0 Then InitSourData(sTmp)
      Case 7  'Ini Loc-Data
        If iAnzX(7) > 0 Then InitLocData(sTmp)
    End Select
  End Sub
  ''' <summary>
  ''' Writes the line at i and follows it through the next lines whose first character sorts at or
  ''' above "2"; i is ByRef, so the caller resumes after the last line handled. With boLoe the
  ''' handled lines are also overwritten with sRep.
  ''' </summary>
  Private Sub AusTag(ByRef i As Integer, boLoe As Boolean)
    'Untergeordnete Tag löschen
    oFiW.WriteLine(sBuff(i))      'XREF wegschreiben
    If boLoe Then sBuff(i) = sRep : GoTo Loe  ' Main-Tag loeschen             'H+F+S
    While i < iBuff - 1 AndAlso "2" <= sBuff(i + 1)(0)    'Untertag
      i += 1 : oFiW.WriteLine(sBuff(i)) : If boLoe Then sBuff(i) = sRep       'H+F
Loe: End While
  End Sub
  Private Sub FindDuplicates()
    ' Builds sSort as rows of tag key (column 0), line index (column 1) and sort value (column 2),
    ' then keeps only keys that occur more than once.
    Dim i, j As Integer, s As String = "", sMk As String = ""
    iDmax = 10 : ReDim sSort(2, iDmax) : i = 0S : nS = 0S
    While i < iBuff
      If i > 0 Then
        Base.SplitTagMerkmal(s, sMk, sBuff(i), False)
        If s.StartsWith("1") Then  'Tag exkl. Doppelte_Tags bilden
          'xxx NICHT erfassen: FAM: HUSB,WIFE,CHIL INDI: FAMS,FAMC,CHAN,ASSO,ALIA,ANCI,DESI,RFN,AFN,REFN,RIN,RESN
          '                           xxx NICHT NAME bds.Male vorhanden,SEX bds.Male vorhanden,ADDR,OBJE,SOUR,NOTE
          Select Case s
            Case "1 HUSB", "1 WIFE", "1 CHIL", "1 FAMS", "1 FAMC", "1 CHAN",
                 "1 ASSO", "1 ALIA", "1 ANCI", "1 DESI", "1 RFN", "1 AFN", "1 REFN", "1 RIN", "1 RESN", "1 SEX", "1 NAME", "1 NCHI",
                 "1 ADDR", "1 OBJE", "1 NOTE", "1 SOUR", "1 REPO"
              'Ignore
            Case Else
              ' sSort holds rows 0 to iDmax, so it grows by ten rows once nS passes iDmax, e.g. nS
              ' = 11 with iDmax = 10.
              If nS > iDmax Then iDmax += 10S : ReDim Preserve sSort(2, iDmax)
              sSort(0, nS) = s : sSort(2, nS) = i : sSort(1, nS) = i
              Dim st1 As String = "", st2 As String = ""
              While i < iBuff - 1 AndAlso "2" <= sBuff(i + 1)(0)    'Untertag
                i += 1 : Base.SplitTagMerkmal(s, sMk, sBuff(i), False)
                Select Case True
                  ' EVEN and FACT tags are keyed by their TYPE value, so that different event
                  ' types are not treated as duplicates.
                  Case s = "2 TYPE" AndAlso sSort(0, nS) = "1 EVEN" : sSort(0, nS) = "E." & sMk
                  Case s = "2 TYPE" AndAlso sSort(0, nS) = "1 FACT" : sSort(0, nS) = "F." & sMk
                  Case s = "2 DATE" : If st1 = "" Then st1 = BuildDate(sMk, "")
                  Case s = sSdateTag AndAlso st2 = "" : st2 = BuildDate(sMk, "")
                End Select
              End While
              ' The first sSdateTag date outranks the first "2 DATE"; the sort value is the line
              ' index plus that date, e.g. index 5 and date value D give D + 5.
              If st2.Length > 0 Then st1 = st2
              If st1.Length > 0 Then sSort(2, nS) = CInt(sSort(1, nS)) + CType(st1, Long)
              nS += 1S
          End Select
        End If
      End If
      i += 1
    End While
    'doppelte Tags loeschen
    Dim k As Int32 = 0, nC As Int32 = 1
    If nS > 1 Then
      ' The compaction below needs equal column-0 keys to sit next to each other after this sort.
      Base.SortString_2Z(sSort, 0, nS - 1, 0, 2, True)
      ' j marks the last kept row and nC the length of its run; a differing key overwrites a
      ' single row and moves past a run of two or more. For sorted keys A, B, B, C: B overwrites A
      ' at 0, the second B goes to 1, and C goes to 2.
      For k = 1 To nS - 1
        If sSort(0, k) = sSort(0, j) Then
          j += 1 : For i = 0 To 2 : sSort(i, j) = sSort(i, k) : Next : nC += 1
        Else
          If nC > 1 Then j += 1 : nC = 1
          For i = 0 To 2 : sSort(i, j) = sSort(i, k) : Next
        End If
      Next
      ' A single row left at the end is blanked, as C at row 2 in that example.
      If nC = 1 Then
        For i = 0 To 2 : sSort(i, j) = "" : Next
      End If
    End If
    ' nS becomes j, the last row index used, and sSort is trimmed to rows 0 to nS.
    nS = CShort(j) : ReDim Preserve sSort(2, nS)
  End Sub
End Class
