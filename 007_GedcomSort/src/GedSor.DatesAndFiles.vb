' Supports GEDCOM sorting passes. A record sits as lines in the shared buffer sBuff with count
' iBuff; FindRtyp starts it from the level-0 line sFrst, and the other helpers check or tidy those
' lines in place. Date helpers turn DATE values, or values of the sSdateTag tag, into eight-digit
' keys in sSrtI, sSrtF or sSrtXdat, and BuildName splits NAME values into name keys. A pass reads
' sGedFiNaM and writes sGedFiNaT between GedFileOpen and GedFileClose.
Partial Public Class GedSor
  Inherits System.Windows.Forms.Form

  ' sorting
  Public Shared lFd As String()
  ''' <summary>
  ''' Base INDI tag list; PrepSortLvl2 adds user tags only to a clone of it, and aTag1_2FsO plays
  ''' the same role for FAM.
  ''' </summary>
  Public Shared aTag1_2IsO As ArrayList
  Public Shared aTag1_2FsO As ArrayList

  ''' <summary>
  ''' Logs each DATE or sSdateTag value under a level-1 event that Build1DatePre rejects or whose
  ''' year exceeds thisYear; the buffer itself stays unchanged.
  ''' </summary>
  Private Sub Check1Date()
    Dim sTajT As String = ""
    Dim sTajD As String = ""
    Dim sSlvl As String = ""
    Dim boDatOk As Boolean
    Dim sSdat As String
    Dim iDdatSrtIdx As Byte = 0

    For i1 = 0 To iBuff - 1 ' mit  1er Tags
      If sBuff(i1).StartsWith("1 ") Then  ' Ereignis?
        Call Base.SplitTagMerkmal(sSlvl, sTajD, sBuff(i1), True)

        ' Advancing i1 here consumes the event's subordinate lines, so the outer For resumes after
        ' them.
        While i1 < iBuff - 1 AndAlso "2" <= sBuff(i1 + 1)
          i1 += 1
          Call Base.SplitTagMerkmal(sTajT, sTajD, sBuff(i1), True)
          If sTajT = "2 DATE" OrElse sTajT = sSdateTag Then  ' Es muss nämlich beides sein
            If sTajD.Length > 0 Then
              sSdat = Base.Build1DatePre(sTajD, boDatOk, iDdatSrtIdx, True, "")
              If Not sSdat Like "########" Then sSdat = CStr(sDat0)
              sTajD = sSdat
              If Not boDatOk Then
                ' The line number is iCntGedO minus the buffered lines after this one, e.g. 120 -
                ' (10 - 3) = 113; " ##" marks the sDat0 fallback.
                Call WriteLog(iCntGedO - (iBuff - i1), xRef, sSlvl, CStr(sBuff(i1) & " => Sort: " & sSdat.Substring(0, 4) & "." & sSdat.Substring(4, 2) & "." & sSdat.Substring(6) & IIf(sSdat = sDat0, " ##", "")))
              End If
              If sTajD.Substring(0, 4) > thisYear Then
                Call WriteLog(iCntGedO - (iBuff - i1), xRef, sSlvl, sBuff(i1) & " (>" & thisYear & ")")
              End If
            End If
          End If
        End While
      End If
    Next
  End Sub

  ''' <summary>
  ''' Returns the Build1DatePre key plus the suffix, e.g. 18500312 gives 1850031200 by default;
  ''' non-digit keys become sDat0, and empty input returns sDat0 with no suffix.
  ''' </summary>
  Private Function BuildDate(sDat As String, Optional suf As String = "00") As String
    Dim boDatOk As Boolean = True
    Dim sDat1 As String
    Dim iDdatSrtIdx As Byte = 0

    BuildDate = CStr(sDat0)
    If sDat.Length > 0 Then
      sDat1 = Base.Build1DatePre(sDat.Trim, boDatOk, iDdatSrtIdx, True, "")
      If Not sDat1 Like "########" Then sDat1 = CStr(sDat0)
      Return sDat1 & suf
    End If
  End Function

  ''' <summary>
  ''' Reads the lines under iB, preferring the first sSdateTag date over the first DATE, and stores
  ''' it by typ: 2 in sSrtXdat, 3 in sSrtI row 3+grp, 4 in sSrtF row grp-3 (grp 4 gives row 1). iB
  ''' is ByRef so the caller continues after what was read.
  ''' </summary>
  Private Sub GetDateBCM(grp As Integer, typ As Integer, ByRef iB As Integer)
    Dim sTajT As String = ""
    Dim sTajD As String = ""
    Dim sDat As String = ""
    Dim sdatx As String = ""

    ' mit  2er Tags
    While iB < iBuff - 1 AndAlso "2" <= sBuff(iB + 1)(0)
      iB += 1

      Call Base.SplitTagMerkmal(sTajT, sTajD, sBuff(iB), False)
      Select Case sTajT
        Case "2 DATE"
          If sDat = "" Then sDat = BuildDate(sTajD, "")
          If sDat.Length > 0 Then
            ' With sSdateTag "X" the first DATE ends the scan.
            If sSdateTag = "X" Then Exit While ' nur ein Datum, abbrechen
          End If

        Case sSdateTag
          If sdatx = "" Then sdatx = BuildDate(sTajD, "")
          If sdatx.Length > 0 Then Exit While
      End Select
    End While

    If sdatx.Length > 0 Then sDat = sdatx
    If sDat.Length > 0 Then
      Select Case typ
        Case 2 ' sort recs
          sSrtXdat = sDat
        Case 3 ' I
          sSrtI(3 + grp, iAnzSrtI) = sDat
        Case 4 ' F
          sSrtF(grp - 3, iAnzSrtF) = sDat
      End Select
    End If
  End Sub

  ''' <summary>
  ''' Text before the first slash becomes row 1 and text up to the next slash row 2, so "John
  ''' /Smith/ Jr" gives john and smith; without a slash everything goes to row 1. Parts are
  ''' lowercased and converted by Umlaut2Text, and empty ones become a single space.
  ''' </summary>
  Private Sub BuildName(att As String)
    Dim i As Integer = att.IndexOf("/")

    If i < 0 Then ' kein /-/
      sSrtI(1, iAnzSrtI) = att
      sSrtI(2, iAnzSrtI) = ""
    Else
      If i = 0 Then ' kein Vorname
        sSrtI(1, iAnzSrtI) = ""
      Else
        sSrtI(1, iAnzSrtI) = att.Substring(0, i)
      End If
      att = att.Substring(i + 1)
      i = att.IndexOf("/")
      If i < 0 Then ' kein /-/
        sSrtI(2, iAnzSrtI) = att
      Else
        sSrtI(2, iAnzSrtI) = att.Substring(0, i)
      End If
    End If
    If sSrtI(1, iAnzSrtI) = "" Then
      sSrtI(1, iAnzSrtI) = " " ' Leerfeld
    Else
      sSrtI(1, iAnzSrtI) = Base.Umlaut2Text(sSrtI(1, iAnzSrtI).Replace("  ", " ").Trim.ToLower)
    End If
    If sSrtI(2, iAnzSrtI) = "" Then
      sSrtI(2, iAnzSrtI) = " " ' Leerfeld
    Else
      sSrtI(2, iAnzSrtI) = Base.Umlaut2Text(sSrtI(2, iAnzSrtI).Replace("  ", " ").Trim.ToLower)
    End If
  End Sub

  Private Sub DeleteEmptyConx()
    ' korrekte Ausgabe von leeren CONX-Tags
    Dim iCont0 As Integer() = New Integer(1) {}
    Dim sTajT As String = "" ' building tag
    Dim sTajD As String = "" ' the rest of the line
    Dim iBufm As Int32 = iBuff - 1 ' max. Index
    Dim i As Int32

    If iBufm > 1 Then
      For i = 1 To iBufm - 1
        Call Base.SplitTagMerkmal(sTajT, sTajD, sBuff(i), True)
        If sTajT.EndsWith("CONC") AndAlso sTajD = "" Then
          sBuff(i) = ""
        End If
        If sTajT.EndsWith("CONT") AndAlso sTajD = "" Then
          Call Base.SplitTagMerkmal(sTajT, sTajD, sBuff(i + 1), True)
          If sTajT.EndsWith("CONC") AndAlso sTajD = "" Then
            sBuff(i) = ""
          End If
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Retries until the deletion succeeds; Cancel ends the whole program via End.
  ''' </summary>
  Private Sub DeleteFile(sFiNa As String, sMod As String)
    Dim boContinue As Boolean

    Do
      boContinue = False
      Try
        IO.File.Delete(sFiNa)
      Catch ex As Exception
        Dim res As DialogResult = MessageBox.Show(Base.InsDat(lMb(6), sMod, sFiNa, "", "") & ex.Message & lMb(7) & lMb(8), lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
        If res = Windows.Forms.DialogResult.Cancel Then
          End
        Else
          boContinue = True
        End If
      End Try
    Loop While boContinue
  End Sub

  ''' <summary>
  ''' Resets the buffer to sFrst alone and types the record from its level-0 line; the first
  ''' matching pattern wins, other "0 @" lines give X and anything else gives D.
  ''' </summary>
  Private Function FindRtyp() As Char
    Dim c As Char
    ' buff in sBuffer übertragen

    sBuff(0) = sFrst
    iBuff = 1

    ' REC-Type feststellen: XREF = Stelle 1;
    ' FAM, NOTE, OBJE, REPO, SOUR, TRLR, + sonstige an 0 sonst X
    If sFrst Like "0 @*@ INDI*" Then
      c = "I"c
    ElseIf sFrst Like "0 @*@ FAM*" Then
      c = "F"c
    ElseIf sFrst Like "0 @*@ OBJE*" Then
      c = "O"c
    ElseIf sFrst Like "0 @*@ SOUR*" Then ' kann älter als V5.5 sein
      c = "S"c
    ElseIf sFrst Like "0 @*@ NOTE*" Then
      c = "N"c
    ElseIf sFrst Like "0 @*@ REPO*" Then
      c = "R"c
    ElseIf sFrst Like "0 @*@ _LOC*" Then
      c = "L"c
    ElseIf sFrst.StartsWith("0 TRLR") Then
      c = "T"c
    ElseIf sFrst.StartsWith("0 @") Then
      c = "X"c ' unknown ID
    Else
      c = "D"c ' Müll
    End If
    Return c
  End Function

  ''' <summary>
  ''' With bo1 the first line is read at once as the header, seeding the buffer as record type H.
  ''' </summary>
  Private Sub GedFileOpen(bo1 As Boolean)
    oFiR = Base.FileOpen4Read(sGedFiNaM, boUtf8RW)
    oFiW = Base.FileOpen4Write(sGedFiNaT, boUtf8RW)

    If bo1 Then ' nur einmal Header
      cRtyp = "H"c
      sTxt = oFiR.ReadLine
      sFrst = sTxt
      iCntGed = 1 ' Hdr
      sBuff(0) = sFrst
      iBuff = 1
    End If
  End Sub

  ''' <summary>
  ''' The source is deleted before copying because File.Copy without overwrite fails on an existing
  ''' target; the next pass then reads this output.
  ''' </summary>
  Private Sub GedFileClose()
    oFiR.Close()
    oFiW.Close()
    Call DeleteFile(sGedFiNaM, "GedFileClose")
    IO.File.Copy(sGedFiNaT, sGedFiNaM)
    Call DeleteFile(sGedFiNaT, "GedFileClose")
  End Sub

  Private Function IsGedThere() As Boolean
    IsGedThere = sGedFiNaO.Length > 0 AndAlso IO.File.Exists(sGedFiNaO)

    If Not IsGedThere Then
      Call WriteTss(Base.InsDat(lMb(33), "ged", "", "", ""))
      tabBase.SelectTab(0)
    End If
  End Function

  ''' <summary>
  ''' Loads the options into the boStyp flags and succeeds when any sort is chosen; with INDI/FAM
  ''' record sorting checked it also needs boStyp(0), (1) or (2) and an existing file. Each failure
  ''' posts a status message.
  ''' </summary>
  Private Function IsReady4Sort() As Boolean
    boSrtTagS = chkSortSour.Checked
    boSrtTagL = chkSortLoc.Checked
    boSrtRecS = (cmbSortSrec.SelectedIndex > 0)
    boSrtRecL = (cmbSortLrec.SelectedIndex > 0)
    boStyp(0) = chkSortMul.Checked AndAlso chkSortIFrec.Checked
    boStyp(1) = (boSrtTagI OrElse boSrtTagF OrElse boSrtTagS OrElse boSrtTagL) ' any special selected tags
    boStyp(2) = (chkSortF.Checked OrElse chkSortC.Checked) AndAlso chkSortIFrec.Checked
    boStyp(3) = (cmbSortIrec.SelectedIndex > 0)
    boStyp(4) = (cmbSortFrec.SelectedIndex > 0)
    boStyp(5) = chkSortOrec.Checked
    boStyp(6) = boSrtRecS
    boStyp(7) = boSrtRecL

    IsReady4Sort = chkSortIFrec.Checked OrElse boStyp(3) OrElse boStyp(4) OrElse boStyp(5) OrElse boStyp(6) OrElse boStyp(7) _
                   OrElse boSrtTagS OrElse boSrtTagL

    If Not IsReady4Sort Then
      Call WriteTss(lMs(10))
    ElseIf chkSortIFrec.Checked Then
      IsReady4Sort = boStyp(0) OrElse boStyp(1) OrElse boStyp(2)
      If Not IsReady4Sort Then
        Call WriteTss(lMs(11))
      Else
        IsReady4Sort = IsGedThere()
      End If
    End If
  End Function

  ''' <summary>
  ''' Trims trailing spaces except where this line or the next contains CONC, since that space
  ''' belongs to the joined text: "2 NOTE abc " before "3 CONC def" keeps it.
  ''' </summary>
  Private Sub TrimBuffer()
    Dim i As Integer
    Dim iCont0 As Integer() = New Integer(1) {}

    Select Case iBuff - 1
      Case 0
        If sBuff(0).EndsWith(" ") Then
          sBuff(0) = sBuff(0).TrimEnd
        End If
      Case Is > 0
        iCont0(0) = sBuff(0).IndexOf("CONC")
        For i = 0 To iBuff - 2
          iCont0(1) = sBuff(i + 1).IndexOf("CONC")
          If iCont0(0) <= -1 AndAlso iCont0(1) <= -1 AndAlso sBuff(i).EndsWith(" ") Then
            sBuff(i) = sBuff(i).TrimEnd
          End If
          iCont0(0) = iCont0(1)
        Next
        ' After the loop i is iBuff-1, the last line, which has no successor.
        If iCont0(0) <= -1 AndAlso sBuff(i).EndsWith(" ") Then
          sBuff(i) = sBuff(i).TrimEnd
        End If
    End Select
  End Sub

  Public Sub WriteLog(i As Int32, sXref As String, n As String, rec As String, Optional c As String = "-")
    Dim sSep As String = " " & c & "> "
    Dim sN As String = ""

    For k = 1 To Math.Min(5, iBuff - 1)
      If sBuff(k).StartsWith("1 NAME ") Then
        sN = "  [" & sBuff(k).Substring(7) & "]"
        Exit For
      End If
    Next
    If iLogD = 0 Then
      oLogFile.WriteLine(lMb(69) & vbCrLf & "-".PadRight(70, "-"c))
    End If
    n = CStr(IIf(n.Length = 0, "", sSep & n) & IIf(i = 0 AndAlso rec.Length = 0, "", sSep))
    oLogFile.WriteLine(i & ": " & sXref & n & rec & sN)
    iLogD += 1
  End Sub

  ''' <summary>
  ''' A leading ! shows red and ? highlight on tssLabel, while | shows red and $ highlight on
  ''' tssLabelB; the marker is dropped and empty text just clears the bar.
  ''' </summary>
  Private Sub WriteTss(sTxt As String)
    tssLabel.Visible = True
    tssLabelB.Visible = False
    tssLabel.Text = ""
    tssLabel.ForeColor = SystemColors.ControlText
    tssLabelB.Text = ""
    tssLabelB.ForeColor = SystemColors.ControlText

    If sTxt.Length > 0 Then
      If sTxt.StartsWith("!") Then
        tssLabel.ForeColor = Color.Red
        tssLabel.Text = " " & sTxt.Remove(0, 1)
      ElseIf sTxt.StartsWith("?") Then
        tssLabel.ForeColor = SystemColors.Highlight
        tssLabel.Text = " " & sTxt.Remove(0, 1)
      ElseIf sTxt.StartsWith("|") Then
        tssLabel.Visible = False
        tssLabelB.Visible = True
        tssLabelB.ForeColor = Color.Red
        tssLabelB.Text = " " & sTxt.Remove(0, 1)
      ElseIf sTxt.StartsWith("$") Then
        tssLabel.Visible = False
        tssLabelB.Visible = True
        tssLabelB.ForeColor = SystemColors.Highlight
        tssLabelB.Text = " " & sTxt.Remove(0, 1)
      Else
        tssLabel.Text = " " & sTxt
      End If
    End If
  End Sub

  Private Sub CmdOptOff_Click(sender As Object, e As EventArgs) Handles cmdOptOff.Click
    Const bo As Boolean = False

    chkSortIFrec.Checked = bo
    chkSortMul.Checked = bo
    chkSortItag.Checked = bo
    chkSortFtag.Checked = bo
    chkSortF.Checked = bo
    chkSortC.Checked = bo
    chkSortTag2.Checked = bo
    chkSortOrec.Checked = bo
    chkSortSour.Checked = bo
    chkSortLoc.Checked = bo
    cmbSortIrec.SelectedIndex = 0
    cmbSortFrec.SelectedIndex = 0
    cmbSortSrec.SelectedIndex = 0
    cmbSortLrec.SelectedIndex = 0
  End Sub

  Private Sub CmdListI_Click(sender As Object, e As EventArgs) Handles cmdListI.Click
    Call Tag1Show(sShow1_2IsO, "INDI" & lFd(2))
  End Sub

  Private Sub CmdListF_Click(sender As Object, e As EventArgs) Handles cmdListF.Click
    Call Tag1Show(sShow1_2FsO, "FAM" & lFd(2))
  End Sub

  ''' <summary>
  ''' Opens the list window only when there are entries.
  ''' </summary>
  Private Sub Tag1Show(sArr As String(), sRec As String)
    If sArr.Length > 0 Then
      Dim f As New FrmShowTag1 With {.Text = sRec}

      f.lstShow.Items.Clear()
      f.lstShow.Items.AddRange(sArr)
      f.lblTagCnt.Text = CStr(sArr.Length) & " Tags"
      f.lblHead.Text = lFd(3)
      f.Show()
    End If
  End Sub

  ''' <summary>
  ''' Sets the level-2 sort flags, sizes sFix2 to aFixTag2.Count+1 slots, and builds the working tag
  ''' lists from clones plus semicolon-separated additions, re-sorted afterwards; an empty item adds
  ''' an empty entry.
  ''' </summary>
  Private Sub PrepSortLvl2()
    iLvl2Cnt = aFixTag2.Count
    boSrtTag2 = boSrtRecIF AndAlso chkSortTag2.Checked ' lvl2 sortieren
    ReDim sFix2(0 To iLvl2Cnt)
    boSrtTag2I = boSrtTag2 AndAlso chkSortItag.Checked ' lvl2-I sortieren
    boSrtTag2F = boSrtTag2 AndAlso chkSortFtag.Checked ' lvl2-F sortieren
    If boSrtTag2I Then
      aTag1_2Is = CType(aTag1_2IsO.Clone, ArrayList)
      If txtTagAdd1I.Text.Length > 0 Then
        aTag1_2Is.AddRange(txtTagAdd1I.Text.Split(";"c))
        aTag1_2Is.Sort()
      End If
    End If
    If boSrtTag2F Then
      aTag1_2Fs = CType(aTag1_2FsO.Clone, ArrayList)
      If txtTagAdd1F.Text.Length > 0 Then
        aTag1_2Fs.AddRange(txtTagAdd1F.Text.Split(";"c))
        aTag1_2Fs.Sort()
      End If
    End If
  End Sub

End Class
