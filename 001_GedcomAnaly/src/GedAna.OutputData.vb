' Writes the final report of the analysis into the log file: tag-path counts with classification
' marks, optional per-record tag statistics, date-modifier counts and the finding lists gathered
' in earlier passes, then closes the log. OutData drives everything. It copies counts into the
' two-column array sOut, sorts it, and lets AddMark2sOut decorate each row. AddMark2sOut,
' CheckTag_Ofb and Mark_sOut pass data through the form fields sTxt and sMark rather than
' parameters, and Mark_sOut also tallies each code in iCode for the legend. Since oLogFile is
' closed at the end, OutData must be the last writer.
Option Strict Off
Option Explicit On

Imports System.IO
Imports OFB_Base
Imports OFB_Base.OFB_Base

Partial Public Class GedAna
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Row 0 of sOut holds the tag path (with one leading character that is stripped on output), row
  ''' 1 holds its count as text.
  ''' </summary>
  Private Sub OutData()
    Dim h As Integer, i As Integer, j As Integer, k As Integer, m As Integer, iOutMax As Integer
    iOut = 0
    ' Width of the mark column; OFB checks can add more code characters, so it is wider when boOfb
    ' is set.
    iMarkWi = IIf(boOfb, 5, 3)
    For k = 0 To CInt(iRecMax) ' Anzahl der Zeilen bestimmen
      iOutMax += iRecN(k)
    Next
    iOutMax += iTagRecH
    ' Sized for header rows plus every record's rows; the fill loops below must produce exactly
    ' this many entries.
    ReDim sOut(1, iOutMax - 1)                             ' nötige Anzahl Zeiln in sOut schaffen
    For k = 0 To iTagRecH - 1                              ' Copy der Header-Zeilen nach sOut
      sOut(0, iOut) = sTagRH(k)                            ' Typ
      sOut(1, iOut) = iTagRH(k).ToString()                 ' Anzahl
      iOut += 1                                            ' Anzahl der Zeilen
    Next
    For k = 0 To CInt(iRecMax)
      ' Refills sTagR/iTagR for record k, so each record's rows must be copied before the next
      ' call overwrites them.
      TransOri2Arr(k, "S"c)                                        ' Info stehen in sTagR und iTagR
      For i = 0 To iRecN(k) - 1
        sOut(0, iOut) = sTagR(i)
        sOut(1, iOut) = iTagR(i).ToString()
        iOut += 1
      Next
    Next
    If rdbTag.Checked Then
      Base.SortString_1Z(sOut, 0, iOutMax - 1, 0, True)
    Else
      ' Counts are zero-padded to six digits so the string sort orders them numerically, e.g.
      ' "000042" after "000009"; the padding is removed again after sorting.
      For j = 0 To iOutMax - 1
        sOut(1, j) = sOut(1, j).PadLeft(6, "0"c)
      Next
      Base.SortString_2Z(sOut, 0, iOutMax - 1, 1, 0, False)         ' first the counter, after this tag-name
      For j = 0 To iOutMax - 1
        sOut(1, j) = sOut(1, j).TrimStart(New Char() {"0"c})
      Next
    End If
    ' Names are captured before AddMark2sOut inserts marks, so sTagName holds unmarked paths for
    ' PrepOutTagName.
    If chkOutTag.Checked Then
      ReDim sTagName(iOutMax - 1)
      For j = 0 To iOutMax - 1
        sTagName(j) = sOut(0, j)
      Next
    End If
    ' Needs iOut to equal the number of filled rows, which holds here because the fill loops ended
    ' at iOutMax.
    AddMark2sOut()
    If rdbTag.Checked AndAlso chkNoCnt.Checked Then
      ' With tag sorting and no counts wanted, the header and rows omit the count column.
      WriteOut(Base.InsDat(lMs(4), "  M".PadRight(iMarkWi), "", "", "") + vbCrLf + "-".PadRight(60, "-"c), "¤"c)
      For j = 0 To iOut - 1
        WriteOut("  " + sOut(0, j).Remove(0, 1), "¤"c)
      Next
    Else
      WriteOut(Base.InsDat(lMs(4), lMs(7) + "  M".PadRight(iMarkWi), "", "", "") + vbCrLf + "-".PadRight(60, "-"c), "¤"c)
      For j = 0 To iOut - 1
        WriteOut(sOut(1, j).PadLeft(6, " "c) + "  " + sOut(0, j).Remove(0, 1), "¤"c)
      Next
    End If
    WriteOut(iOut & lMs(6), "¤"c)
    'list Codes
    For j = 0 To iCode.Length - 1
      ' Legend lists only codes that were actually assigned, in iCodeOut order, with how often
      ' each occurred.
      If iCode(iCodeOut(j)) > 0 Then WriteOut(iCode(iCodeOut(j)).ToString.PadLeft(3) + Base.InsDat(lMs(26), cCode(iCodeOut(j)), "", "", "") + " -> " + sCodeNam(iCodeOut(j)), "¤"c)
    Next
    FillShowMark()

    ' Same build-and-sort steps as above, but from the per-record arrays iRecNs/sTagRs/iTagRs, and
    ' with no marks added.
    If chkAnalyRecord.Checked Then
      iOutMax = 0 : k = 0
      For i = 0 To CInt(iRecMax)                           ' Anzahl der Zeilen bestimmen
        iOutMax += iRecNs(i)
      Next
      ReDim sOut(1, iOutMax - 1)                           ' nötige Anzahl Zeiln in sOut schaffen
      For i = 0 To CInt(iRecMax)
        TransOri2Arr(i, "1"c)                                        ' Info stehen in sTagRs und iTagRs
        For h = 0 To iRecNs(i) - 1
          sOut(0, k) = sTagRs(h)
          sOut(1, k) = iTagRs(h).ToString()
          k += 1
        Next
      Next
      If rdbTag.Checked Then
        Base.SortString_1Z(sOut, 0, iOutMax - 1, 0, True)
      Else
        For j = 0 To iOutMax - 1
          sOut(1, j) = sOut(1, j).PadLeft(6, "0"c)
        Next
        Base.SortString_2Z(sOut, 0, iOutMax - 1, 1, 0, False)
        For j = 0 To iOutMax - 1
          sOut(1, j) = sOut(1, j).TrimStart(New Char() {"0"c})
        Next
      End If

      ' Collapses runs of identical CONC/CONT steps so long continuation chains print as one row.
      For j = 0 To iOutMax - 1
        sOut(0, j) = ReduceConX(sOut(0, j))
      Next

      If rdbTag.Checked AndAlso chkNoCnt.Checked Then
        WriteOut(Base.InsDat(lMs(4), "", "", "", "") + vbCrLf + "-".PadRight(57, "-"c), "¤"c)
        For j = 0 To k - 1
          WriteOut("  " + sOut(0, j).Remove(0, 1), "¤"c)
        Next
      Else
        WriteOut(Base.InsDat(lMs(10), lMs(7), "", "", "") + vbCrLf + "-".PadRight(57, "-"c), "¤"c)
        For j = 0 To k - 1
          WriteOut(sOut(1, j).PadLeft(6, " "c) + "  " + sOut(0, j).Remove(0, 1), "¤"c)
        Next
      End If
      WriteOut(k & lMs(11), "¤"c)
    End If

    If chkDateStrukt.Checked Then ' Datum-Struktur-Analyse
      k = 0
      Dim EngDate() As String = {"ABT", "AFT", "BEF", "BET xxx AND", "CAL", "EST", "FROM", "FROM xxx TO", "INT", "SORT", "TO", lMs(18)}
      WriteOut(Base.InsDat(lMs(16), lMs(7), "", "", "") + vbCrLf + "-".PadRight(57, "-"c), "¤"c)
      ' Index 11 (lMs(18)) is skipped when German text is on, because the German list ends with
      ' the same label and is counted there instead.
      For h = 0 To CInt(IIf(chkGermText.Checked, 10, 11))
        If iDateCnt_e(h) > 0 Then WriteOut(iDateCnt_e(h).ToString.PadLeft(6) + "  " + EngDate(h) + " xxx", "¤"c) : k += iDateCnt_e(h)
      Next
      If chkGermText.Checked Then
        Dim GerDate() As String = {"AB", "BIS", "CA", "CA.", "ERR", "ERR.", "GESCHÄTZT", "NACH", "SEIT", "UM", "VON", "VON xxx BIS", "VOR", "ZW xxx UND", "ZW. xxx UND", "ZWISCHEN xxx UND", lMs(18)}
        For h = 0 To 16
          If iDateCnt_d(h) > 0 Then WriteOut(iDateCnt_d(h).ToString.PadLeft(6) + "  " + GerDate(h) + " xxx", "¤"c) : k += iDateCnt_d(h)
        Next
      End If
      ' k sums all printed date counts and is reported together with iDateErr.
      WriteOut(k & Base.InsDat(lMs(17), iDateErr, "", "", ""), "¤"c)

      If aDateListTxt.Count > 0 Then
        If chkDateListTxt.Checked Then
          WriteOut(lMb(55) + "-".PadRight(57, "-"c), "¤"c)
          For k = 0 To aDateListTxt.Count - 1 : WriteOut(aDateListTxt.Item(k), "¤"c) : Next
        End If
        ' The list is cleared after reporting, so a later run starts empty.
        WriteOut(aDateListTxt.Count & lMb(54), "¤"c) : aDateListTxt.Clear()
      End If
    End If
    If chkOutTag.Checked Then PrepOutTagName()

    If chkLine255.Checked AndAlso aLineListTxt.Count > 0 Then
      WriteOut(lMs(19) + "-".PadRight(93, "-"c), "¤"c)
      For k = 0 To aLineListTxt.Count - 1 : WriteOut(aLineListTxt.Item(k), "¤"c) : Next
      WriteOut(aLineListTxt.Count & lMs(20), "¤"c) : aLineListTxt.Clear()
    End If

    If chkSpitzKlam.Checked AndAlso aSpitzTxt.Count > 0 Then
      Dim cOld1 As Char = " "c, cOld2 As Char
      For k = 0 To aSpitzTxt.Count - 1
        ' Closing tags like "</B>" are rewritten to "<B>/" so that after sorting they sit next to
        ' their opening tags; the loop below restores them.
        If aSpitzTxt.Item(k).ToString.Substring(1).StartsWith("</") Then
          aSpitzTxt.Item(k) = aSpitzTxt.Item(k).ToString.Replace("</", "<").Replace(">", ">/")
        End If
      Next
      ' Sorts the text list and keeps the parallel line list aligned with it, so index k of both
      ' still belongs together.
      Base.SortData_AL_AL(aSpitzTxt, aSpitzLin)
      WriteOut(lMs(66) + "-".PadRight(93, "-"c), "¤"c)
      For k = 0 To aSpitzTxt.Count - 1
        If aSpitzTxt.Item(k).ToString.EndsWith(">/") Then
          aSpitzTxt.Item(k) = aSpitzTxt.Item(k).ToString.Replace("<", "</").Replace(">/", ">")
        End If
        ' The first character of each entry names its source record (N, T or S); a group heading
        ' is printed whenever it changes, which works because sorting keeps groups contiguous.
        cOld2 = CType(aSpitzTxt.Item(k).Chars(0), Char)
        sTxt = aSpitzTxt.Item(k).ToString.Substring(1)
        ' "NTS".IndexOf picks NOTE, TEXT or SOUR from the tab-split list.
        If cOld2 <> cOld1 Then WriteOut("--> In " + CType(("NOTE" + vbTab + "TEXT" + vbTab + "SOUR").Split(vbTab), String())("NTS".IndexOf(cOld2)) + ":", "¤"c) : cOld1 = cOld2
        ' Short texts are right-aligned to nine characters so the colons line up; line entries
        ' lose their first two characters.
        If sTxt.Length < 9 Then sTxt = sTxt.PadLeft(9)
        WriteOut(sTxt + ": " + aSpitzLin.Item(k).ToString.Substring(2), "¤"c)
      Next
      WriteOut(Base.InsDat(lMs(67), iAnzSpitz.ToString("#,##0"), iSumSpitz.ToString("#,##0"), iZeiSpitz.ToString("#,##0"), ""), "¤"c)
    End If

    If chkEntity.Checked AndAlso aEtyTxt.Count > 0 Then
      Dim cOld1 As Char = " "c, cOld2 As Char
      Base.SortData_AL_AL(aEtyTxt, aEtyLin)
      WriteOut(lMs(58) + "-".PadRight(93, "-"c), "¤"c)
      For k = 0 To aEtyTxt.Count - 1
        cOld2 = CType(aEtyTxt.Item(k).Chars(0), Char)
        sTxt = aEtyTxt.Item(k).ToString.Substring(1)
        If cOld2 <> cOld1 Then WriteOut("--> In " + CType(("NOTE" + vbTab + "TEXT" + vbTab + "SOUR").Split(vbTab), String())("NTS".IndexOf(cOld2)) + ":", "¤"c) : cOld1 = cOld2
        If sTxt.Length < 9 Then sTxt = sTxt.PadLeft(9)
        WriteOut(sTxt + ": " + aEtyLin.Item(k).ToString.Substring(2), "¤"c)
      Next
      WriteOut(Base.InsDat(lMs(59), iAnzEty.ToString("#,##0"), iSumEty.ToString("#,##0"), iZeiEty.ToString("#,##0"), ""), "¤"c)
    End If

    If chkHttpFtp.Checked AndAlso aHttpFtpTxt.Count > 0 Then
      Dim cOld1 As Char = " "c, cOld2 As Char
      Base.SortData_AL_AL(aHttpFtpTxt, aHttpFtpLin)
      WriteOut(lMs(68) + "-".PadRight(93, "-"c), "¤"c)
      For k = 0 To aHttpFtpTxt.Count - 1
        cOld2 = CType(aHttpFtpTxt.Item(k).Chars(0), Char)
        sTxt = aHttpFtpTxt.Item(k).ToString.Substring(1)
        If cOld2 <> cOld1 Then WriteOut("--> In " + CType(("NOTE" + vbTab + "TEXT" + vbTab + "SOUR").Split(vbTab), String())("NTS".IndexOf(cOld2)) + ":", "¤"c) : cOld1 = cOld2
        ' Unlike the lists above, colons are stripped from short texts before padding.
        If sTxt.Length < 9 Then sTxt = sTxt.Replace(":", "").PadLeft(9)
        WriteOut(sTxt + ": " + aHttpFtpLin.Item(k).ToString.Substring(2), "¤"c)
      Next
      WriteOut(Base.InsDat(lMs(69), iAnzHttp.ToString("#,##0"), iSumHttp.ToString("#,##0"), iZeiHttp.ToString("#,##0"), ""), "¤"c)
    End If

    If chkWord60.Checked AndAlso aWord60Txt.Count > 0 Then
      WriteOut(lMs(70) + "-".PadRight(80, "-"c), "¤"c)
      For k = 0 To aWord60Txt.Count - 1
        WriteOut(aWord60Txt.Item(k).ToString, "¤"c)
      Next
      WriteOut(Base.InsDat(lMs(71), iAnzWord60.ToString("#,##0"), "", "", ""), "¤"c)
    End If
    If sSpeChar.Length > 0 Then WriteOut(Base.InsDat(lMs(23), sSpeChar, "", "", ""), "µ"c)
    If sVoid.Length > 0 Then WriteOut(Base.InsDat(lMs(24), sVoid, "", "", ""), "µ"c)
    If iResn > 0 Then WriteOut(Base.InsDat(lMs(22), iResn.ToString("#,##0"), "", "", ""), "¤"c)

    ' The heading is written at most once, and only if some record tag has collected ids.
    If boRecTag Then
      For h = 0 To sRecTag.Length - 1
        If sRecId(h).Length > 0 Then
          WriteOut(lMs(25) + "-".PadRight(75, "-"c), "¤"c) : Exit For
        End If
      Next
      For h = 0 To sRecTag.Length - 1
        If sRecId(h).Length > 0 Then WriteRecIds(sRecTag(h) + ": ", SortRecId(sRecId(h)))
      Next
    End If
    ' Closing the log here means no WriteOut may follow this method.
    WriteOut(vbCrLf + lMb(40) & Now(), "¤"c)
    oLogFile.Close()
  End Sub

  ''' <summary>
  ''' Ids are stored as one "¤"-delimited string; outer delimiters are trimmed so Split yields no
  ''' empty first or last item.
  ''' </summary>
  Private Function SortRecId(sTxt As String) As ArrayList
    Dim a As String() = sTxt.Trim("¤"c).Split("¤"c)
    Base.SortString_1Dbu(a, 0, a.Length - 1)
    SortRecId = Base.ConvSA2AL(a)
  End Function

  ''' <summary>
  ''' Prints ids 15 per line, with the title only on the first line and blanks in its place later.
  ''' After the For loop h equals the number of ids taken, e.g. 20 ids give lines of 15 and 5.
  ''' </summary>
  Private Sub WriteRecIds(sTit As String, aRec As ArrayList)
    Dim h As Integer, s As String
    Do While aRec.Count > 0
      s = ""
      For h = 0 To Math.Min(14, aRec.Count - 1) : s += " " + CStr(aRec.Item(h)) : Next
      WriteOut(" " + sTit.ToString.PadRight(7, " "c) + s.Substring(1), "¤"c)
      sTit = ""
      aRec.RemoveRange(0, h)
    Loop
  End Sub

  ''' <summary>
  ''' For each row, sTxt and sMark are set, the check methods append code characters via Mark_sOut,
  ''' and the result is inserted after the row's first character.
  ''' </summary>
  Private Sub AddMark2sOut()
    Dim h As Integer, i As Integer, j As Integer, k As Integer, s As String

    For j = 0 To iOut - 1
      sTxt = sOut(0, j)                                     ' besserer Zugriff
      sMark = ""
      If chkMarkTag.Checked Then
        CheckTag_GedL()
        If boOfb Then CheckTag_Ofb()

        ' Optional-tag mark 9 is added only if the GEDCOM check has not already set "F".
        If sMark.IndexOf("F") < 0 Then
          For h = 0 To sStdOptF.Length - 1
            i = sTxt.IndexOf(sStdOptF(h))
            If i > -1 Then Mark_sOut(9) : Exit For
          Next
        End If
        If aTagUnkn.Count > 0 AndAlso sMark.IndexOf("?") < 0 Then
          For h = 0 To aTagUnkn.Count - 1
            i = sTxt.IndexOf(aTagUnkn(h))
            If i > -1 Then
              s = sTxt.Substring(i + aTagUnkn(h).ToString.Length)
              ' The text after the match must be empty or start with a space or dot, so an unknown
              ' tag matches only as a whole path element, e.g. "_X" matches "_X.DATE" but not
              ' "_XY".
              If s.Length = 0 OrElse s Like "[ .]*" Then Mark_sOut(0) : Exit For
            End If
          Next
        End If
        If sTxt.EndsWith("FILE ~\xxx") AndAlso sMark.IndexOf("#") < 0 Then Mark_sOut(1)
      End If


      k = sMark.Length
      ' Multiple marks are reordered into iCodeOut order so rows with the same codes print
      ' identically; a single mark needs no reordering.
      If k > 1 Then
        Dim sa As String = sMark
        sMark = ""
        For h = 0 To iCodeOut.Length - 1 ' Zeichenfolge in iCodeOut-Folge neu aufstellen
          If sa.IndexOf(cCode(iCodeOut(h))) > -1 Then sMark += cCode(iCodeOut(h))
        Next
      End If
      ' Pads to at least iMarkWi, or to one more than the mark count, so a separating space always
      ' remains.
      sOut(0, j) = sOut(0, j).Insert(1, sMark.PadRight(Math.Max(iMarkWi, k + 1)))
      sOut(0, j) = sOut(0, j).Replace(CStr(cDotTxt), ".")
    Next
  End Sub

  ''' <summary>
  ''' Assigns OFB classification codes to sTxt; several branches exit early, so order matters:
  ''' forbidden (4), type (3/4), accepted (7), then others that may combine.
  ''' </summary>
  Private Sub CheckTag_Ofb()
    Dim h As Integer, j As Integer, i As Integer, s As String, s1 As String, bo As Boolean
    Dim sT As String = sTxt.Substring(1).Replace(" xxx", "")
    ' HEAD, SUBM and SUBN paths receive no OFB marks.
    If sT.StartsWith("HEAD") OrElse sT.StartsWith("SUBM") OrElse sT.StartsWith("SUBN") Then
    Else
      ' A forbidden fragment gives mark 4 and ends the checks unless an exception fragment from
      ' sOfbOptNoNo is also present.
      For h = 0 To sOfbOptNo.Length - 1
        If sT.IndexOf(sOfbOptNo(h)) > -1 Then
          bo = False
          For j = 0 To sOfbOptNoNo.Length - 1
            bo = (sT.IndexOf(sOfbOptNoNo(j)) > -1) : If bo Then Exit For
          Next
          If Not bo Then Mark_sOut(4) : Exit Sub
        End If
      Next
      ' A type path is marked 4 and ends if an exception from sOfbOptNoTy matches; otherwise it
      ' gets 3 and checking continues.
      If sT.IndexOf(sOfbOptType) > -1 Then
        bo = False
        For h = 0 To sOfbOptNoTy.Length - 1
          bo = (sT.IndexOf(sOfbOptNoTy(h)) > -1) : If bo Then Exit For
        Next
        If bo Then
          Mark_sOut(4) : Exit Sub
        Else
          Mark_sOut(3)
        End If
      End If
      For h = 0 To sOfbOptOk.Length - 1
        If sT.IndexOf(sOfbOptOk(h)) > -1 Then Mark_sOut(7) : Exit Sub
      Next
      For h = 0 To sOfbOptSg.Length - 1
        If sT.IndexOf(sOfbOptSg(h)) > -1 Then Mark_sOut(5) : Exit For
      Next
      If aTagUnkn.Count > 0 Then
        ' Unknown tags are searched only in the first three path levels, using the same
        ' whole-element test as AddMark2sOut.
        s1 = GetToLvl2Part(sT)
        For h = 0 To aTagUnkn.Count - 1
          i = s1.IndexOf(aTagUnkn(h))
          If i > -1 Then
            s = s1.Substring(i + aTagUnkn(h).ToString.Length)
            If s.Length = 0 OrElse s Like "[ .]*" Then Mark_sOut(6) : Exit For
          End If
        Next
      End If
      For h = 0 To sOfbOptAd.Length - 1
        ' Mark 6 may already be set above; Mark_sOut ignores the duplicate.
        If sT.IndexOf(sOfbOptAd(h)) > -1 AndAlso IsAddCode_a(sT) Then Mark_sOut(6) : Exit For
      Next
      ' For ADDR paths, a path ending in ".ADDR" is marked 2 only when sOfbOptAddrP has at least
      ' one entry, since the test sits inside that loop.
      If sT.IndexOf("ADDR") > -1 Then
        For h = 0 To sOfbOptAddrP.Length - 1
          If sT.IndexOf(sOfbOptAddrP(h)) > -1 OrElse sT.EndsWith(".ADDR") Then Mark_sOut(2) : Exit For
        Next
      Else
        For h = 0 To sOfbOptP.Length - 1
          If sT.IndexOf(sOfbOptP(h)) > -1 Then Mark_sOut(2) : Exit For
        Next
      End If
      For h = 0 To sOfbOptRole.Length - 1
        If sT.IndexOf(sOfbOptRole(h)) > -1 Then Mark_sOut(19) : Exit For
      Next
      For h = 0 To sOfbOptSoCo.Length - 1
        If sT.IndexOf(sOfbOptSoCo(h)) > -1 Then Mark_sOut(18) : Exit Sub
      Next
    End If
  End Sub

  ''' <summary>
  ''' Returns at most the first three dot-separated parts, e.g. "INDI.BIRT.DATE.X" gives
  ''' "INDI.BIRT.DATE".
  ''' </summary>
  Private Function GetToLvl2Part(sTxtO As String) As String
    Dim a As String() = sTxtO.Split("."c)         ' mit Punkt getrennter Text
    GetToLvl2Part = ""
    For h As Integer = 0 To Math.Min(2, a.Length - 1)
      GetToLvl2Part += a(h) + "."
    Next
    GetToLvl2Part = GetToLvl2Part.TrimEnd("."c)
  End Function

  Private Function IsAddCode_a(sTxtO As String) As Boolean
    Dim h As Integer
    IsAddCode_a = True
    For h = 0 To sOfbOptNoAd.Length - 1
      If sTxtO.IndexOf(sOfbOptNoAd(h)) > -1 Then IsAddCode_a = False : Exit For
    Next
  End Function

  ''' <summary>
  ''' Adds each code character once per row, and counts it in iCode only on first addition.
  ''' </summary>
  Private Sub Mark_sOut(grp As Integer)
    If sMark.IndexOf(cCode(grp)) < 0 Then sMark += cCode(grp) : iCode(grp) += 1
  End Sub

  ''' <summary>
  ''' For each of CONC and CONT, keeps the first occurrence and replaces directly repeated
  ''' 10-character units (two leading characters plus the pattern) with a count. Each match needs at
  ''' least two characters before it. Example: "X.2CONC xxx.2CONC xxx.2CONC xxx" becomes "X.2CONC
  ''' xxx(3x)".
  ''' </summary>
  Private Function ReduceConX(sTxt As String)
    Dim h As Integer, j As Integer, i As Integer, s As String, sR As String, sCurr As String
    Dim sPattern() As String = {"CONC xxx", "CONT xxx"}
    Dim sRes As String = sTxt

    For h = 0 To 1
      sR = ""
      i = sRes.IndexOf(sPattern(h))
      Do While i > -1
        ' Keeps everything up to and including the 8-character pattern.
        sR += sRes.Substring(0, i + 8)
        sCurr = sRes.Substring(i - 2, 10)
        sRes = sRes.Substring(i + 8)
        j = 1
        ' j counts the first occurrence plus each directly following copy; a remainder shorter
        ' than 10 characters ends the scan.
        Do While sRes.StartsWith(sCurr)
          j += 1 : If sRes.Length < 10 Then Exit Do
          sRes = sRes.Substring(10)
        Loop
        If j > 1 Then sR &= "(" & j & "x)"
        i = sRes.IndexOf(sPattern(h))
      Loop
      ' Unprocessed text after the last match is appended before the second pattern is processed.
      sRes = sR + sRes
    Next
    ReduceConX = sRes
  End Function

End Class
