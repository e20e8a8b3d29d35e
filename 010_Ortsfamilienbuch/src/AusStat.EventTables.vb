' Builds the period tables for several statistics: births, deaths and marriages per period,
' monthly distributions, frequency lists, church-book date lists per entry, and the interval from
' marriage to first child. Most routines work the same way. BuildPeriode fills the boundary array
' iPer, records are read through idxIndi/idxFam from sDaI/sDaF, and IsPlaceHeim can restrict them
' by place. Each record is placed in one period and the rows are written to aDat as "¤"-separated
' text. bo0 and boNoSkip0Int decide whether empty periods are written, and boSta(bStTyp) records
' whether any row was produced.
Imports System.Math
Imports OFB.Globals
Imports OFB.Base

Partial Public Class AusStat

#Region "Private Variables"

#End Region   ' Private Variables

  ''' <summary>
  ''' Counts births (row 0), deaths (row 1), marriages (row 2) and, optionally, births meeting the
  ''' unmarried-birth options (row 3) per period, then writes one row per period into aDat and the
  ''' column totals into iDatSum.
  ''' </summary>
  Private Sub Prep_Bir_Dea_Mar()
    Dim sDat, sj As String
    Dim sAr1() As String
    Dim i, j, iGd, iNr, iIFR, iFact, iPerMax, iPer1 As Integer
    Dim anz(,) As Integer
    Dim cAnz As Integer = 0
    Dim iDatNr() As Integer = {3, 9}
    Dim iBoFld() As Integer = {0, 4}
    Dim iOrt() As Integer = {41, 43}
    Dim boPOK As Boolean


    ' Period k covers years from iPer(k) up to but not including iPer(k+1), so n boundaries give
    ' n-1 periods. For example, boundaries {1800, 1825, 1850} give iPerMax = 1 and two periods.
    iPer = BuildPeriode(0, 0, StFrm.nudBMD2.Value)
    iPerMax = iPer.Length - 2
    aDat.Clear()
    ReDim anz(3, iPerMax)
    For i = 0 To iPerMax
      anz(0, i) = 0
      anz(1, i) = 0
      anz(2, i) = 0
      anz(3, i) = 0
    Next

    For i = 0 To idxIndiMax
      iIFR = idxIndi(i)
      ' iFact 0 reads birth data and iFact 1 reads death data, through the paired arrays iDatNr
      ' (date field), iBoFld (flag for the year) and iOrt (place field).
      For iFact = 0 To 1
        ' An empty result means the year cannot be used, so the record is not counted in any row.
        sj = GetYearValue_Int(sDaI(iDatNr(iFact), iIFR).Substring(0, 4), bDaI(iBoFld(iFact), iIFR), True)
        If sj <> "" Then
          sDat = sDaI(iOrt(iFact), iIFR)
          ' sj is text compared with integer bounds through VB conversion. When no period matches,
          ' the loop ends with iPer1 = iPerMax + 1, which the following check rejects.
          For iPer1 = 0 To iPerMax
            If sj >= iPer(iPer1) AndAlso sj < iPer(iPer1 + 1) Then
              Exit For
            End If
          Next iPer1
          If iPer1 <= iPerMax Then
            If StFrm.chkBMDH.Checked Then
              boPOK = IsPlaceHeim(sDat)
            Else
              boPOK = True
            End If
            If boPOK Then
              anz(iFact, iPer1) += 1
              cAnz += 1
              ' Row 3 is only filled for births. Because this is an ElseIf chain, only the first
              ' checked option is tested, and each individual adds at most one to row 3.
              If iFact = 0 AndAlso StFrm.chkBMDunehe.Checked Then
                If StFrm.chkBMDuneheE.Checked AndAlso ((iDaI(1, iIFR) = 0) Xor (iDaI(2, iIFR) = 0)) Then
                  anz(3, iPer1) += 1
                ElseIf StFrm.chkBMDuneheM.Checked AndAlso iDaI(1, iIFR) > 0 AndAlso iDaI(2, iIFR) = 0 Then
                  anz(3, iPer1) += 1
                ElseIf StFrm.chkBMDuneheBvM.Checked AndAlso sDaI(54, iIFR).Length > 0 Then
                  sAr1 = sDaI(54, iIFR).Split("¤"c)
                  For iGd = 0 To sAr1.Length - 1
                    iNr = CInt(sAr1(iGd))
                    If sDaF(0, iNr) <> "0000.00.00" AndAlso sDaI(3, iIFR) <> "0000.00.00" Then    ' verh und geboren exact?
                      If Date1gt2(sDaF(0, iNr), sDaI(3, iIFR)) Then
                        anz(3, iPer1) += 1
                        Exit For
                      End If
                    Else
                      If iDaF(1, iNr) > 0 AndAlso iDaF(2, iNr) > 0 Then   ' Vater und Mutter
                        If Not boDaF(0, iNr) Then   ' Trauung != Bann
                          anz(3, iPer1) += 1
                          Exit For
                        End If
                      End If
                    End If
                  Next
                End If
              End If
            End If
          End If
        End If
      Next

    Next i

    ' Marriages come from the family index, using date sDaF(0), flag bDaF(0) and place sDaF(13).
    ' They go into row 2 and also count toward cAnz.
    For i = 0 To idxFamMax
      iIFR = idxFam(i)
      sj = GetYearValue_Int(sDaF(0, iIFR).Substring(0, 4), bDaF(0, iIFR), True)
      If sj <> "" Then
        sDat = sDaF(13, iIFR)
        For iPer1 = 0 To iPerMax
          If sj >= iPer(iPer1) AndAlso sj < iPer(iPer1 + 1) Then
            Exit For
          End If
        Next iPer1
        If iPer1 <= iPerMax Then
          If StFrm.chkBMDH.Checked Then
            boPOK = IsPlaceHeim(sDat)
          Else
            boPOK = True
          End If
          If boPOK Then
            anz(2, iPer1) += 1
            cAnz += 1
          End If
        End If
      End If
    Next i

    ' At least two counted events are needed. With zero or one event, aDat stays empty and boSta
    ' becomes False.
    If cAnz > 1 Then
      j = IIf(StFrm.chkBMDunehe.Checked, 3, 2)
      Prep_SumZei(j)
      For i = 0 To iPerMax
        ' A period is skipped when births, deaths and marriages are all zero (row 3 is not
        ' tested), unless bo0 is set. After the first written row, bo0 takes the value of
        ' boNoSkip0Int.
        If bo0 OrElse anz(0, i) + anz(1, i) + anz(2, i) > 0 Then
          sDat = anz(0, i) & "¤" & anz(1, i) & "¤" & anz(2, i) & "¤" & anz(3, i)
          aDat.Add(AddPeriode(i, True) & "¤" & sDat)
          bo0 = boNoSkip0Int
        End If
        ' Totals include every period, including those not written to aDat.
        For iGd = 0 To j
          iDatSum(iGd) += anz(iGd, i)
        Next iGd
      Next i
      ' Reorders the totals from {births, deaths, marriages, unmarried} to {births, unmarried,
      ' deaths, marriages}. j serves only as a temporary here.
      If StFrm.chkBMDunehe.Checked Then
        j = iDatSum(3)
        iDatSum(3) = iDatSum(2)
        iDatSum(2) = iDatSum(1)
        iDatSum(1) = j
      End If
    End If

    boSta(bStTyp) = (aDat.Count > 0)

  End Sub

  ''' <summary>
  ''' Collects the month of each qualifying event per period and turns it into twelve monthly counts
  ''' per row.
  ''' </summary>
  Private Sub Prep_Bir_Marr_DeatMon()
    ' ------------------------------------------------------
    ' Statistik über einen Zeitraum - Geburten, Hochzeiten oder Todesfälle nach Monaten
    ' ----------------------------------------------------
    Dim sMon, sj As String
    Dim sAr1(), TmpAr1() As String
    Dim i, j, iPer1, iPerMax, iIdxMax As Integer
    Dim anz() As Integer
    Dim cAnz As Integer = 0

    ' 21 reads family marriage dates, 23 reads birth dates and 30 reads death dates. Any other
    ' type ends with boSta False.
    If bStTyp = 21 Then
      iPer = BuildPeriode(0, 0, StFrm.nudMarMon2.Value)
      iIdxMax = idxFamMax
    ElseIf bStTyp = 23 Then
      iPer = BuildPeriode(0, 0, StFrm.nudBirMon2.Value)
      iIdxMax = idxIndiMax
    ElseIf bStTyp = 30 Then
      iPer = BuildPeriode(0, 0, StFrm.nudDmon.Value)
      iIdxMax = idxIndiMax
    Else
      boSta(bStTyp) = False
      Exit Sub
    End If
    iPerMax = iPer.Length - 2
    aDat.Clear()
    ' sAr1(k) collects month codes as "MM¤" text for period k, and anz(k) counts them.
    ReDim sAr1(iPerMax), anz(iPerMax)
    Dim boPOK As Boolean
    For i = 0 To iPerMax
      sAr1(i) = ""
      anz(i) = 0
    Next i

    For i = 0 To iIdxMax
      If bStTyp = 21 Then
        j = idxFam(i)
        ' Dates have the form "YYYY.MM.DD", so Substring(5, 2) is the month. Month "00" means
        ' unknown and the record is skipped.
        sMon = sDaF(0, j).Substring(5, 2)
      Else
        j = idxIndi(i)
        If bStTyp = 23 Then
          sMon = sDaI(3, j).Substring(5, 2)
        Else
          sMon = sDaI(9, j).Substring(5, 2)
        End If
      End If
      If sMon <> "00" Then
        If bStTyp = 21 Then
          sj = GetYearValue_Int(sDaF(0, j).Substring(0, 4), bDaF(0, j), True)
        ElseIf bStTyp = 23 Then
          sj = GetYearValue_Int(sDaI(3, j).Substring(0, 4), bDaI(0, j), True)
        Else
          sj = GetYearValue_Int(sDaI(9, j).Substring(0, 4), bDaI(4, j), True)
        End If
        If sj <> "" Then
          If bStTyp = 21 Then
            If StFrm.chkMarMonH.Checked Then
              boPOK = IsPlaceHeim(sDaF(13, j))
            Else
              boPOK = True
            End If
          ElseIf bStTyp = 23 Then
            If StFrm.chkBirMonH.Checked Then
              boPOK = IsPlaceHeim(sDaI(41, j))
            Else
              boPOK = True
            End If
          Else    ' death
            If StFrm.chkDmonH.Checked Then
              boPOK = IsPlaceHeim(sDaI(43, j))
            Else
              boPOK = True
            End If
          End If
          If boPOK Then
            For iPer1 = 0 To iPerMax
              If sj >= iPer(iPer1) AndAlso sj < iPer(iPer1 + 1) Then
                Exit For
              End If
            Next iPer1
            If iPer1 <= iPerMax Then
              sAr1(iPer1) &= sMon & "¤"
              cAnz += 1
              anz(iPer1) += 1
            End If
          End If
        End If
      End If
    Next i

    ' TmpSum has indexes 0 to 12, so CInt of a month code indexes it directly. For example,
    ' "03¤03¤11¤" gives TmpSum(3) = 2 and TmpSum(11) = 1.
    If cAnz > 1 Then
      Dim TmpSum() As Integer = New Integer(12) {}
      Prep_SumZei(12)
      For iPer1 = 0 To iPerMax
        For i = 0 To 12
          TmpSum(i) = 0
        Next i
        If sAr1(iPer1).Length > 0 Then
          TmpAr1 = sAr1(iPer1).TrimEnd("¤"c).Split("¤"c)
          For j = 0 To TmpAr1.Length - 1
            TmpSum(CInt(TmpAr1(j))) += 1
          Next j
        End If
        sAr1(iPer1) = ""
        ' Each row is the twelve month counts. iDatSum(1..12) total each month over all periods,
        ' and iDatSum(0) totals everything.
        For i = 1 To 12
          sAr1(iPer1) &= TmpSum(i) & "¤"
          iDatSum(i) += TmpSum(i)
          iDatSum(0) += TmpSum(i)
        Next i
        sAr1(iPer1) = sAr1(iPer1).TrimEnd("¤"c)
      Next iPer1
      For iPer1 = 0 To iPerMax
        ' Row layout: period label, number of events, then months 1 to 12.
        If bo0 OrElse anz(iPer1) > 0 Then
          aDat.Add(AddPeriode(iPer1, True) & "¤" & anz(iPer1) & "¤" & sAr1(iPer1))
          bo0 = boNoSkip0Int
        End If
      Next iPer1
    End If

    boSta(bStTyp) = (aDat.Count > 0)

  End Sub


  ''' <summary>
  ''' Builds frequency rows per period for causes of death (11), occupations (17) or the text part
  ''' of emigration entries (18).
  ''' </summary>
  Private Sub Prep_Cau_Occ_Emi()
    Dim x, sd, sExtraInfo, sCau As String
    Dim i, j, iperMax, iOrt, iDFld, iCau, topCau, topYear, iRFld, iW, iPer1 As Integer
    Dim iIFR As Byte
    Dim cAnz As Integer = 0
    Dim sWor As String = txtAnSep
    Dim sAr1() As String = New String(1) {}

    ' Each type sets its text field (iCau), date field, flag field and place field. j becomes the
    ' period step, which is fixed at 0 for causes of death.
    If bStTyp = 11 Then                     ' Todesursachen
      iDFld = 9                   ' Death
      iRFld = 4
      iOrt = 43
      iCau = 24
      j = 0
      topYear = CInt(StFrm.nudDcaus3.Value)
      boHeimO = StFrm.chkDcausH.Checked
    ElseIf bStTyp = 17 Then              ' Berufe
      iDFld = 3
      iRFld = 0
      iOrt = 41
      iCau = 16
      j = CInt(StFrm.nudOccu2.Value)
      topYear = CInt(StFrm.nudOccu3.Value)
      boHeimO = StFrm.chkOccuH.Checked
    ElseIf bStTyp = 18 Then            ' Auswanderer
      iCau = 57
      iOrt = 41
      j = CInt(StFrm.nudEmig2.Value)
      topYear = CInt(StFrm.nudEmig3.Value)
      boHeimO = StFrm.chkEmigH.Checked
    Else
      boSta(bStTyp) = False
      Exit Sub
    End If
    iPer = BuildPeriode(0, 0, j)
    iperMax = iPer.Length - 2
    ' topYear wins when it is positive; otherwise nudDetStdTop2 is used. The limit is at least 1,
    ' so topYear 0 with nudDetStdTop2 5 gives 5.
    topCau = Max(1, IIf(topYear > 0, topYear, StFrm.nudDetStdTop2.Value))
    Dim boPOK As Boolean
    aDat.Clear()
    Dim Anz(iperMax) As String
    For i = 0 To iperMax
      Anz(i) = ""
    Next

    For i = 0 To idxIndiMax
      j = idxIndi(i)
      sCau = sDaI(iOrt, j)
      ' Field 57 holds "year¤text". An empty text part is replaced by lOu(216), and iIFR 0 passes
      ' the year on without a flag.
      If bStTyp = 18 Then       ' Auswanderer
        If sDaI(iCau, j).Length = 0 Then
          sd = "0000"
        Else
          sAr1 = sDaI(iCau, j).Split("¤"c)
          sd = sAr1(0)                                        ' Jahr
          If sAr1(1).Length = 0 Then
            sAr1(1) = lOu(216)     ' "unbekannt"
          End If
        End If
        iIFR = 0
      Else
        sd = sDaI(iDFld, j).Substring(0, 4)
        iIFR = bDaI(iRFld, j)
      End If
      sd = GetYearValue_Int(sd, iIFR, True)
      If sd <> "" Then
        For iPer1 = 0 To iperMax
          If sd >= iPer(iPer1) AndAlso sd < iPer(iPer1 + 1) Then
            Exit For
          End If
        Next iPer1
        If iPer1 <= iperMax Then
          If boHeimO Then
            boPOK = IsPlaceHeim(sCau)
          Else
            boPOK = True
          End If
          If boPOK Then
            If bStTyp = 18 Then
              sExtraInfo = sAr1(1)
              Anz(iPer1) &= sExtraInfo & "¤"
              cAnz += 1
            Else

              ' Entries shorter than two characters are ignored. Each separator character in
              ' txtAnSep becomes "¤", so one field can add several items; with a comma in
              ' txtAnSep, "Bauer,Weber" adds two.
              sExtraInfo = sDaI(iCau, j).Trim
              If sExtraInfo.Length > 1 Then              ' 1 wegen Kommazahl?
                For iW = 0 To sWor.Length - 1
                  sExtraInfo = sExtraInfo.Replace(sWor(iW), "¤")
                Next
                Anz(iPer1) &= sExtraInfo & "¤"
                cAnz += 1
              End If
            End If

          End If
        End If
      End If
    Next i

    ' GetHaeufigkeit receives all items of one period together with the topCau limit. A result
    ' ending in "¤0" is treated as an empty period and skipped unless bo0 is set.
    If cAnz > 1 Then
      For i = 0 To iperMax
        x = GetHaeufigkeit(Anz(i), topCau, False)
        If bo0 OrElse Not x.EndsWith("¤0") Then
          aDat.Add(AddPeriode(i, True) & "¤" & x)
          bo0 = boNoSkip0Int
        End If
      Next
    End If

    boSta(bStTyp) = (aDat.Count > 0)
  End Sub

  ''' <summary>
  ''' Gathers, for each entry in RelListe, the dates of chosen events in chosen places and year
  ''' range, then hands them to Convert2KiBuLueck.
  ''' </summary>
  Private Sub Prep_KiBuLueck()
    Dim KiBuG() As String = New String(0) {}
    Dim KiBuB() As String = New String(0) {}
    Dim KiBuV() As String = New String(0) {}
    Dim sGoF, sd, s1 As String
    Dim sAr1() As String
    Dim i, k, bn, GoFi, kom As Integer
    Dim Ortsliste As New ArrayList
    Dim RelListe As New ArrayList

    ' Filter terms are lowercased and split on ";", and "*" is used when the box is empty.
    ' RelListe comes from field 21. Ortsliste comes from individual fields 42 and 44 and family
    ' field 13. sKbHeimOut is cleared between the two calls.
    If StFrm.txtKiBuLueckRel.Text.Length > 0 Then
      GetTexte_IF_1x(StFrm.txtKiBuLueckRel.Text.ToLower.Split(";"c), {21}, {}, RelListe, sKbHeimOut)
    Else
      GetTexte_IF_1x({"*"}, {21}, {}, RelListe, sKbHeimOut)
    End If
    sKbHeimOut = ""
    If StFrm.txtKiBuLueckOrt.Text.Length > 0 Then
      GetTexte_IF_1x(StFrm.txtKiBuLueckOrt.Text.ToLower.Split(";"c), {42, 44}, {13}, Ortsliste, sKbHeimOut)
    Else
      GetTexte_IF_1x({"*"}, {42, 44}, {13}, Ortsliste, sKbHeimOut)
    End If
    bn = RelListe.Count - 1
    ReDim KiBuG(bn), KiBuB(bn), KiBuV(bn)
    For i = 0 To bn
      KiBuG(i) = ""
      KiBuB(i) = ""
      KiBuV(i) = ""
    Next

    For i = 0 To idxIndiMax
      GoFi = idxIndi(i)
      s1 = sDaI(21, GoFi).ToLower
      If s1.Length > 0 Then
        ' ArrayList.BinarySearch only gives correct results on a list sorted in its default order.
        ' k then selects the matching slot in KiBuG, KiBuB and KiBuV, which run parallel to
        ' RelListe.
        k = RelListe.BinarySearch(s1)
        If k >= 0 Then
          ' Each event kind needs its place in Ortsliste, its flag True, its quality byte 0 and
          ' its year between nudKiBuLueckV and nudKiBuLueckB inclusive.
          If StFrm.chkKiBuLueckBC.Checked Then
            sGoF = sDaI(42, GoFi).ToLower
            sd = sDaI(34, GoFi).Substring(0, 4)
            If sGoF.Length > 0 AndAlso Ortsliste.BinarySearch(sGoF) >= 0 _
               AndAlso boDaI(2, GoFi) AndAlso bDaI(2, GoFi) = 0 _
               AndAlso sd <= StFrm.nudKiBuLueckB.Value AndAlso sd >= StFrm.nudKiBuLueckV.Value Then
              KiBuB(k) &= sDaI(34, GoFi) & "¤"
            End If
          End If
          If StFrm.chkKiBuLueckDB.Checked Then
            sGoF = sDaI(44, GoFi).ToLower
            sd = sDaI(36, GoFi).Substring(0, 4)
            If sGoF.Length > 0 AndAlso Ortsliste.BinarySearch(sGoF) >= 0 _
               AndAlso boDaI(3, GoFi) AndAlso bDaI(6, GoFi) = 0 _
               AndAlso sd <= StFrm.nudKiBuLueckB.Value AndAlso sd >= StFrm.nudKiBuLueckV.Value Then
              KiBuV(k) &= sDaI(36, GoFi) & "¤"
            End If
          End If
          ' GoFi is overwritten with family numbers here. This block must stay last in the
          ' iteration; the next iteration resets GoFi from idxIndi.
          If StFrm.chkKiBuLueckM.Checked AndAlso sDaI(49, GoFi).Length > 0 Then
            sAr1 = sDaI(49, GoFi).Split("¤"c)
            For kom = 0 To sAr1.GetUpperBound(0)
              GoFi = CInt(sAr1(kom))
              sGoF = sDaF(13, GoFi).ToLower
              sd = sDaF(10, GoFi).Substring(0, 4)
              If sGoF.Length > 0 AndAlso Ortsliste.BinarySearch(sGoF) >= 0 _
                 AndAlso boDaF(4, GoFi) AndAlso bDaF(0, GoFi) = 0 _
                 AndAlso sd <= StFrm.nudKiBuLueckB.Value AndAlso sd >= StFrm.nudKiBuLueckV.Value Then
                KiBuG(k) &= sDaF(10, GoFi) & "¤"
              End If
            Next
          End If
        End If
      End If
    Next i

    ' In combined mode, all selected event kinds are merged per entry and passed once with "X".
    ' Otherwise each checked kind is passed on its own with "0", "1" or "2".
    If StFrm.chkKiBuLueckKomb.Checked AndAlso StFrm.chkKiBuLueckKomb.Enabled Then
      Dim s3(bn) As String
      For i = 0 To bn
        If StFrm.chkKiBuLueckBC.Checked Then s3(i) &= KiBuB(i)
        If StFrm.chkKiBuLueckDB.Checked Then s3(i) &= KiBuV(i)
        If StFrm.chkKiBuLueckM.Checked Then s3(i) &= KiBuG(i)
        s3(i) = s3(i).TrimEnd("¤"c)
      Next i
      Convert2KiBuLueck("X"c, s3)
    Else
      For i = 0 To bn
        KiBuB(i) = KiBuB(i).TrimEnd("¤"c)
        KiBuV(i) = KiBuV(i).TrimEnd("¤"c)
        KiBuG(i) = KiBuG(i).TrimEnd("¤"c)
      Next i
      If StFrm.chkKiBuLueckBC.Checked Then Convert2KiBuLueck("0"c, KiBuB)
      If StFrm.chkKiBuLueckDB.Checked Then Convert2KiBuLueck("1"c, KiBuV)
      If StFrm.chkKiBuLueckM.Checked Then Convert2KiBuLueck("2"c, KiBuG)
    End If
    ' Column titles come from RelListe, and the info line shows the chosen year range.
    sTit1 = ConvAL2SA(RelListe)
    sAddInfo = lOu(197) & StFrm.nudKiBuLueckV.Value & lOu(196) & StFrm.nudKiBuLueckB.Value

    boSta(bStTyp) = (aDat.Count > 0)
  End Sub

  ''' <summary>
  ''' Measures the months from a marriage to its earliest qualifying child date and counts them per
  ''' period and per step. Values at or above zero are counted apart from negative values.
  ''' </summary>
  Private Sub Prep_Marr1Kind()
    Dim sElternM, sd, s1, sMonVerh As String
    Dim TmpAr1() As String = New String(1) {}
    Dim i, iPerMax, iFami, iNr, iM, iMonDif, iPerI, iPer1 As Integer
    Dim iAnzD() As Integer
    Dim anz(,) As Integer
    Dim cAnz As Integer = 0
    Dim iAgeSteps() As Integer
    Dim iAgeStep1, iAgeMax As Integer
    Dim iAGS_i() As Integer = {0}
    Dim boPOK As Boolean

    iPer = BuildPeriode(0, 0, StFrm.nud1ChiM2.Value)
    iPerMax = iPer.Length - 2
    ' iAGS_i is later read as a map from a month difference to a step index, and iAgeMax is the
    ' last step value.
    iAgeSteps = BuildAgeSteps_Dif(StFrm.nud1ChiM3.Value, StFrm.nud1ChiM4.Value, iAGS_i)
    iAgeStep1 = iAgeSteps.Length - 1
    iAgeMax = iAgeSteps(iAgeStep1)
    aDat.Clear()
    Dim sAr1() As String
    Dim sAr2() As String
    ReDim sAr1(iPerMax), iAnzD(iPerMax), anz(1, iAgeStep1)
    For i = 0 To iPerMax
      sAr1(i) = ""
      iAnzD(i) = 0
    Next
    iMonDif = 0

    For i = 0 To idxFamMax
      iFami = idxFam(i)
      ' Substring(4, 4) is ".MM.", so the marriage month in sDaF(0) must be known, and the family
      ' must have a child list in sDaF(17).
      If sDaF(17, iFami).Length > 0 AndAlso sDaF(0, iFami).Substring(4, 4) <> ".00." Then
        sMonVerh = CheckDate(sDaF(10, iFami))
        If sMonVerh <> "" Then
          sd = GetYearValue_Int(sMonVerh.Substring(0, 4), bDaF(0, iFami), True)
          If sd <> "" Then
            If StFrm.chk1ChiMH.Checked Then
              boPOK = IsPlaceHeim(sDaF(13, iFami))
            Else
              boPOK = True
            End If
            If boPOK Then
              For iPer1 = 0 To iPerMax
                If sd >= iPer(iPer1) AndAlso sd < iPer(iPer1 + 1) Then
                  Exit For
                End If
              Next iPer1
              If iPer1 <= iPerMax Then
                sAr2 = sDaF(17, iFami).Split("¤"c)
                ' sDat9 is the start value for a minimum search. If no child date qualifies,
                ' sElternM keeps it and the family is skipped.
                sElternM = sDat9
                For iM = 0 To sAr2.Length - 1
                  iNr = CInt(sAr2(iM))
                  If sAr2(iM) > -1 AndAlso sDaI(3, iNr).Substring(4, 4) <> ".00." Then
                    s1 = CheckDate(sDaI(33, iNr))
                    If s1 <> "" AndAlso s1 < sElternM AndAlso _
                       IsDateOk2Use(s1, bDaI(0, iNr), True) Then
                      sElternM = s1
                    End If
                  End If
                Next iM
                ' Equal dates give 0; otherwise the result is 1 plus CalcAge_Mi. With iAgeMax 24,
                ' a value of 30 becomes 24 and -30 becomes -24, which keeps the iAGS_i index at or
                ' below iAgeMax.
                If sElternM <> sDat9 AndAlso sElternM <> "0000.00.00" Then
                  If sElternM = sMonVerh Then
                    iMonDif = 0
                  Else
                    iMonDif = 1 + CalcAge_Mi(sMonVerh, sElternM)
                  End If
                  If iMonDif > iAgeMax Then iMonDif = iAgeMax Else If iMonDif < -iAgeMax Then iMonDif = -iAgeMax
                  sAr1(iPer1) &= iMonDif & "¤"
                  cAnz += 1
                End If
              End If
            End If
          End If
        End If
      End If
    Next i

    If cAnz > 1 Then
      For iPer1 = 0 To iPerMax
        For iM = 0 To iAgeStep1
          anz(0, iM) = 0
          anz(1, iM) = 0
        Next iM
        If sAr1(iPer1).Length > 0 Then
          TmpAr1 = sAr1(iPer1).TrimEnd("¤"c).Split("¤"c)
          For iMonDif = 0 To TmpAr1.Length - 1
            ' The sign chooses the row (negative values go to row 1) and the absolute value
            ' chooses the step. For example, "3¤-2¤3" adds two to row 0 and one to row 1.
            iPerI = CInt(IIf(TmpAr1(iMonDif) < 0, 1, 0))
            iNr = CInt(iAGS_i(Abs(CInt(TmpAr1(iMonDif)))))
            anz(iPerI, iNr) += 1
            iAnzD(iPer1) += 1
          Next
        End If

        ' For step 0 only anz(0, 0) is written. Every later step is written as
        ' "positive<br>negative".
        sAr1(iPer1) = anz(0, 0) & "¤"
        For iM = 1 To iAgeStep1
          sAr1(iPer1) &= anz(0, iM) & "<br>" & anz(1, iM) & "¤"
        Next
        sAr1(iPer1) = sAr1(iPer1).TrimEnd("¤"c)
      Next

      ' The header row is added before any period row, so once cAnz > 1, aDat is never empty.
      sd = iAgeSteps(0) & lOu(258) & "¤"
      For i = 1 To iAgeStep1 - 1
        sd &= iAgeSteps(i) & lOu(258) & "<br>-" & iAgeSteps(i) & lOu(258) & "¤"
      Next
      sd &= "&gt;" & iAgeSteps(iAgeStep1 - 1) & lOu(258) & "<br>&lt;-" & iAgeSteps(iAgeStep1 - 1) & lOu(258)
      aDat.Add(sd)

      For iPer1 = 0 To iPerMax
        If bo0 OrElse iAnzD(iPer1) > 0 Then
          aDat.Add(AddPeriode(iPer1, True) & "¤" & sAr1(iPer1))
          bo0 = boNoSkip0Int
        End If
      Next iPer1
    End If

    boSta(bStTyp) = (aDat.Count > 0)
  End Sub

End Class
