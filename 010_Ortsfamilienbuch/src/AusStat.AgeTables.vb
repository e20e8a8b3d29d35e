' Builds four age tables: a parent's age at the earliest qualifying child, each partner's age at
' the family date in field 10, the age gap between partners, and the age between person fields 33
' and 35 listed per period. Each method walks the records chosen through idxIndi or idxFam and
' files each record by year into a period from iPer. It turns two dates into whole years with
' CalcAge_Yi, gathers raw entries per period in sFeld as ¤-separated text, then counts or lists
' them into rows for aDat. iPer, iDiffY, aDat, bo0 and iDatSum are shared class state, so each
' method sets iPer and clears aDat before filling it.
Partial Public Class AusStat

   '###############################################################################################
   '###############################################################################################
   '###############################################################################################

   Private Sub Prep_Alt1Kind()

      ' Aufbereiten Alter beim ersten Kind
      ' ----------------------------------

      Dim j, i, iKIdxAltP As Integer
      Dim sSrcP As String
      Dim Found, boGo As Boolean

      Dim sFld As String
      Dim sPart1(), sPart2() As String
      Dim iPos, iAnz, iTmp As Integer

      Dim sOut As String
      Dim sDatK, sOrtK, sDatMin, sOrt, sJahr As String
      Dim i0, i1, iAnz0, iAnz1 As Integer
      Dim iAnzOk As Integer = 0
      Dim ia2DArr(,) As Integer
      Dim ia1DArr() As Integer
      Dim iaSort() As Integer = New Integer(0) {}
      Dim iAnz2, iThis, iOld As Integer
      Dim sFeld(), sElt() As String


      ' One entry per person, indexed by record position; each collects that person's child record
      ' indices as a ¤-terminated list, filled from two sources below.
      Dim aWrkDat(OFB.iRecId - 1) As String        ' temporäres Array mit den Kinder-IDs je Person
      Dim boPrep, boUse As Boolean                 ' ob etwas vorbereitet werden muss

      ' ------
      ' Vorbereitung:
      ' Personen-Index auf Eltern-Liste aufbauen
      ' ------

      boPrep = False

      For j = 0 To OFB.iRecId - 1
         aWrkDat(j) = ""
      Next

      ' (1)  die Familien, also das Eltern-Paar abarbeiten

      For j = 0 To OFB.iRecFd - 1

         ' Field 17 of a family holds a ¤-separated child list; each child is appended to both
         ' parents' lists, and since iDaF(1, j) and iDaF(2, j) are 1-based, 0 means no parent and
         ' the stored index is shifted down by one.
         If OFB.sDaF(17, j).Length > 0 Then
            boPrep = True
            sPart1 = OFB.sDaF(17, j).Split("¤")

            For i = 0 To sPart1.Length - 1
               '
               ' Väter    idx=1
               ' Mütter   idx=2
               '
               For i0 = 1 To 2

                  If OFB.iDaF(i0, j) > 0 Then

                     aWrkDat(OFB.iDaF(i0, j) - 1) &= sPart1(i) & "¤"

                  End If

               Next
            Next
         End If
      Next

      ' (2)  eine Bestandsliste abarbeiten
      For j = 0 To OFB.iRecId - 1
         ' Field 53 of a person adds more child indices straight to that person's own list; a
         ' child named by both sources appears twice, which is harmless because only the earliest
         ' date is kept.
         If OFB.sDaI(53, j).Length > 0 Then
            boPrep = True
            sPart1 = OFB.sDaI(53, j).Split("¤")

            For i = 0 To sPart1.Length - 1
               aWrkDat(j) &= sPart1(i) & "¤"
            Next
         End If
      Next

      ' The table is built only when some child list exists.
      If boPrep Then

         ' Personen-Index auf Eltern-Liste aufgebaut
         ' von nun an also anders vorgehen

         ' =========================================

         iPer = BuildPeriode(0, 0, 0)   ' Altersgrenzen
         ' iAnz is the last period index: iPer holds iAnz + 2 boundaries, and period k covers
         ' years from iPer(k) up to but excluding iPer(k + 1).
         iAnz = iPer.Length - 2

         Dim iWerte() As Integer
         ' iWerte holds the age steps for the columns, iAnz2 is its last index and its last value
         ' caps the ages; the same call fills iaSort, used below to turn a capped age into its
         ' column index.
         iWerte = BuildAgeSteps_Age(OFB.StFrm.nud1ChiBV.Value, OFB.StFrm.nud1ChiBB.Value,
                                    OFB.StFrm.nud1ChiB2.Value, iaSort)

         iAnz2 = iWerte.Length - 1
         iTmp = iWerte(iAnz2)

         aDat.Clear()

         ' sFeld(k) gathers raw age;sex entries for period k, ia1DArr(k) counts them, and ia2DArr
         ' has one row per sex letter with one cell per age column.
         ReDim sFeld(iAnz), ia1DArr(iAnz)   ' dim
         ReDim ia2DArr(1, iAnz2)
         For i0 = 0 To iAnz
            sFeld(i0) = "" : ia1DArr(i0) = 0
         Next


         iDiffY = 0

         ' Wertschichtenvergleich
         ' ---------------------
         For i0 = 0 To idxIndiMax    ' record

            ' idxIndi maps selection order to record positions, so i1 indexes every OFB array; the
            ' parent's own field 33 date must be usable before any age is computed.
            i1 = idxIndi(i0)
            sSrcP = OFB.sDaI(33, i1)
            boUse = IsDateOk2Use(sSrcP, OFB.bDaI(0, i1), True)

            If boUse Then
               If aWrkDat(i1).Length > 0 Then

                  ' sDatMin starts at the sentinel sDat9, so if no child qualifies it stays
                  ' unchanged and the check after the loop leaves this parent out.
                  sDatMin = sDat9
                  sOrt = ""

                  ' ------------------------------------
                  ' Pfad zu den Personen aufbrechen
                  ' -------------------------------

                  sElt = aWrkDat(i1).TrimEnd("¤").Split("¤")

                  ' ------------------------------------
                  ' E-Datum für jede Lebenssituation
                  ' checken

                  For iKIdxAltP = 0 To sElt.Length - 1     ' Datums-E

                     ' Negative entries are skipped; the rest are used directly as record indices
                     ' into sDaI, unlike the 1-based parent indices above.
                     If CDbl(sElt(iKIdxAltP)) > -1 Then

                        sDatK = OFB.sDaI(33, CInt(sElt(iKIdxAltP)))
                        sOrtK = OFB.sDaI(41, CInt(sElt(iKIdxAltP)))

                        ' A child with the all-zero date has no usable date and is ignored.
                        If sDatK <> "0000.00.00" Then

                           Dim iBestTyp As Integer

                           iBestTyp = OFB.bDaI(0, CInt(sElt(iKIdxAltP)))
                           ' Only codes 0, 3, 4, 6 and 11 go on: an empty Case does nothing, so
                           ' they fall through to the date comparison, while 1, 2, 5 and every
                           ' other code move to the next child.
                           Select Case iBestTyp
                              Case 0
                              Case 1
                                 Continue For
                              Case 2
                                 Continue For
                              Case 3
                              Case 4
                              Case 5
                                 Continue For
                              Case 6
                              Case 11
                              Case Else
                                 Continue For

                           End Select

                           ' ---------------------------------------------------

                           If sDatMin > sDatK Then    ' Datum checken (frühstes)

                              ' Dates compare as text, which orders them by time while they share
                              ' the fixed year.month.day layout; the earliest child's place is
                              ' kept for the place filter below.
                              sDatMin = sDatK
                              sOrt = sOrtK

                           End If

                        End If
                     End If
                  Next

                  ' -------------------------------------------------
                  ' nun: das früheste (ausgewählte) Datum ist bekannt
                  ' --------------------------------------------
                  If sDatMin <> sDat9 Then

                     ' The first four characters give the earliest child's year, which must lie
                     ' from nudDetStdV up to but excluding nudDetStdB.
                     sJahr = sDatMin.Substring(0, 4)

                     If CDbl(sJahr) < CDbl(OFB.StFrm.nudDetStdB.Value) AndAlso CDbl(sJahr) >= CDbl(OFB.StFrm.nudDetStdV.Value) Then

                        ' Example: with iPer = {1700, 1750, 1800} and iAnz = 1, year 1760 stops at
                        ' iTmp = 1; year 1800 matches nothing, the loop ends with iTmp = 2 and the
                        ' check below drops it.
                        For iTmp = 0 To iAnz
                           If CDbl(sJahr) >= iPer(iTmp) AndAlso CDbl(sJahr) < iPer(iTmp + 1) Then Exit For
                        Next

                        ' Alterswert in den Grenzen
                        ' -------------------------
                        If iTmp <= iAnz Then

                           ' With chk1ChiBH set, only a parent whose earliest child's place passes
                           ' IsPlaceHeim is counted.
                           If OFB.StFrm.chk1ChiBH.Checked Then
                              boUse = IsPlaceHeim(sOrt)
                           Else
                              boUse = True
                           End If

                           If boUse Then

                              ' Ages above the top step are capped to it so they land in the last
                              ' column; ages below 8 are dropped.
                              iDiffY = CalcAge_Yi(sSrcP, sDatMin)
                              iDiffY = Math.Min(iDiffY, iWerte(iAnz2))

                              If iDiffY >= 8 Then
                                 ' The parent's field 19 supplies the letter that later chooses
                                 ' the row.
                                 sFeld(iTmp) &= CStr(iDiffY) & ";" & OFB.sDaI(19, i1) & "¤"
                                 iAnzOk += 1
                              End If
                           End If
                        End If
                     End If

                  End If
               End If
            End If
         Next   ' record

         ' -------------------------------------
         ' fertig aufbauen --> PrepSumZeilen
         ' ---------------------------------

         If iAnzOk > 1 Then

            ' Prep_SumZei gets 2 * iAnz2 + 1, the last index of the 2 * (iAnz2 + 1) cells per row
            ' summed into iDatSum below; CByte throws if that value exceeds 255.
            Prep_SumZei(CByte(iAnz2 + iAnz2 + 1))

            For i1 = 0 To iAnz

               ' The per-letter counts restart at zero for each period.
               For iOld = 0 To iAnz2          ' Jahre
                  ia2DArr(0, iOld) = 0
                  ia2DArr(1, iOld) = 0
               Next

               If sFeld(i1).Length > 0 Then

                  ' aWrkDat is no longer needed as the per-person list and is reused for the split
                  ' entries.
                  aWrkDat = sFeld(i1).TrimEnd("¤").Split("¤")

                  For iOld = 0 To aWrkDat.Length - 1

                     sPart2 = aWrkDat(iOld).Split(";"c)

                     ' An F entry counts in row 0 and any other letter in row 1; iaSort must cover
                     ' every age up to iWerte(iAnz2), since capped ages index it directly.
                     ia2DArr(CInt(IIf(sPart2(1) = "F", 0, 1)), iaSort(CInt(sPart2(0)))) += 1
                     ia1DArr(i1) += 1

                  Next
               End If

               sFeld(i1) = "" : iAnz0 = 0

               ' The row becomes all row-0 cells followed by all row-1 cells, and iAnz0 walks the
               ' same positions in iDatSum to keep running column totals across periods.
               For iThis = 0 To 1             ' Geschlecht
                  For iOld = 0 To iAnz2
                     sFeld(i1) &= ia2DArr(iThis, iOld) & "¤"
                     iDatSum(iAnz0) += ia2DArr(iThis, iOld)
                     iAnz0 += 1
                  Next
               Next

               sFeld(i1) = sFeld(i1).TrimEnd("¤")

            Next

            sOut = ""

            ' Each age step in the header carries the unit text from OFB.lOu(259).
            For iOld = 0 To iAnz2 - 1
               sOut &= iWerte(iOld) & OFB.lOu(259) & "¤"
            Next

            ' The last column is labelled "&gt;" (an HTML-escaped >) with the second-to-last step,
            ' so iWerte needs at least two entries or the index becomes -1.
            sOut &= "&gt;" & iWerte(iAnz2 - 1) & OFB.lOu(259)
            aDat.Add(sOut)

            ' ---------------------------------------------------------------------------------

            For i = 0 To iAnz
               ' A period row is written when bo0 is set or it has entries; after any written row
               ' bo0 takes boNoSkip0Int, so later empty periods appear only if that flag is set,
               ' and bo0 is not reset in these methods.
               If bo0 OrElse ia1DArr(i) > 0 Then
                  aDat.Add(AddPeriode(i, True) & "¤" & sFeld(i))
                  bo0 = boNoSkip0Int
               End If
            Next
         End If
      End If

      ' The statistic counts as available only when aDat holds at least one row.
      OFB.boSta(bStTyp) = aDat.Count > 0

   End Sub

   '###############################################################################################
   '###############################################################################################
   '###############################################################################################

   Private Sub Prep_AltMarr()

      ' Aufbereiten Alter bei Eheschließung
      ' -----------------------------------

      Dim iFIdxAltP As Integer
      Dim sSrcP, sDatTr, sJahr As String
      Dim Found, boGo As Boolean

      Dim i, j, k, iKIdxAltP, iKIdxDetS As Integer
      Dim sFld As String
      Dim sPart1(), sPart2() As String
      Dim iPos, iAnz, iTmp As Integer

      Dim sOut As String
      Dim i0, i1, iAnz0, iAnz1 As Integer
      Dim iAnzOk As Integer = 0
      Dim ia2DArr(,) As Integer
      Dim ia1DArr() As Integer
      Dim iaSort() As Integer = New Integer(0) {}
      Dim iAnz2, iThis, iOld As Integer
      Dim sFeld(), sElt() As String

      ' The period grid here takes its third argument from nudAltM2, and the age steps come from
      ' nudAltMV, nudAltMB and nudAltM3.
      iPer = BuildPeriode(0, 0, OFB.StFrm.nudAltM2.Value)
      iAnz = iPer.Length - 2

      Dim iWerte() As Integer
      iWerte = BuildAgeSteps_Age(OFB.StFrm.nudAltMV.Value, OFB.StFrm.nudAltMB.Value, OFB.StFrm.nudAltM3.Value, iaSort)
      iAnz2 = iWerte.Length - 1
      iTmp = iWerte(iAnz2)

      aDat.Clear()
      ReDim sFeld(iAnz), ia1DArr(iAnz)
      ReDim ia2DArr(1, iAnz2)
      For i0 = 0 To iAnz : sFeld(i0) = "" : ia1DArr(i0) = 0 : Next

      iDiffY = 0

      For i0 = 0 To idxFamMax
         ' Each selected family is used once; an empty year from GetYearValue_Int drops the family
         ' before any partner is looked at.
         i1 = idxFam(i0)
         sDatTr = OFB.sDaF(10, i1)
         sJahr = GetYearValue_Int(sDatTr.Substring(0, 4), OFB.bDaF(0, i1), True)      ' Trauung

         If sJahr <> "" Then

            ' With chkAltMH set, the family's place in field 13 must pass IsPlaceHeim.
            If OFB.StFrm.chkAltMH.Checked Then
               Found = IsPlaceHeim(OFB.sDaF(13, i1))
            Else
               Found = True
            End If

            If Found Then

               For iTmp = 0 To iAnz
                  If CDbl(sJahr) >= iPer(iTmp) AndAlso CDbl(sJahr) < iPer(iTmp + 1) Then Exit For
               Next

               If iTmp <= iAnz Then

                  For j = 0 To 1

                     ' A missing partner gives -1 and is skipped without affecting the other
                     ' partner, who is still counted.
                     iKIdxAltP = OFB.iDaF(j + 1, i1) - 1

                     If iKIdxAltP >= 0 Then

                        sSrcP = OFB.sDaI(33, iKIdxAltP)
                        Found = IsDateOk2Use(sSrcP, OFB.bDaI(0, iKIdxAltP), True)

                        If Found Then

                           ' Each partner's age at the family date goes into the family's period,
                           ' capped to the top step and dropped below 8.
                           iDiffY = CalcAge_Yi(sSrcP, sDatTr)
                           iDiffY = Math.Min(iDiffY, iWerte(iAnz2))

                           If iDiffY >= 8 Then
                              ' j = 0 is labelled M and j = 1 F, so after the F test the second
                              ' partner fills row 0 and the first fills row 1.
                              sFeld(iTmp) &= CStr(iDiffY) & ";" & (New String() {"M", "F"})(j) & "¤"
                              iAnzOk += 1
                           End If
                        End If
                     End If
                  Next
               End If     ' Found
            End If
         End If
      Next

      ' -------------------------------------
      ' fertig aufbauen --> PrepSumZeilen
      ' ---------------------------------

      If iAnzOk > 1 Then

         ' Counting, row layout, iDatSum totals and the CByte limit work as in the parent-age
         ' table above.
         Prep_SumZei(CByte(iAnz2 + iAnz2 + 1))

         For i1 = 0 To iAnz

            For iOld = 0 To iAnz2
               ia2DArr(0, iOld) = 0
               ia2DArr(1, iOld) = 0
            Next

            If sFeld(i1).Length > 0 Then

               sPart1 = sFeld(i1).TrimEnd("¤").Split("¤")

               For iOld = 0 To sPart1.Length - 1

                  sPart2 = sPart1(iOld).Split(";"c)

                  ia2DArr(CInt(IIf(sPart2(1) = "F", 0, 1)), iaSort(CInt(sPart2(0)))) += 1
                  ia1DArr(i1) += 1

               Next
            End If

            sFeld(i1) = "" : iAnz0 = 0

            For iThis = 0 To 1
               For iOld = 0 To iAnz2
                  sFeld(i1) &= ia2DArr(iThis, iOld) & "¤"
                  iDatSum(iAnz0) += ia2DArr(iThis, iOld)
                  iAnz0 += 1
               Next
            Next

            sFeld(i1) = sFeld(i1).TrimEnd("¤")

         Next

         sOut = ""

         For iOld = 0 To iAnz2 - 1
            sOut &= iWerte(iOld) & OFB.lOu(259) & "¤"
         Next

         sOut &= "&gt;" & iWerte(iAnz2 - 1) & OFB.lOu(259)
         aDat.Add(sOut)

         ' ---------------------------------------------------------------------------------

         For i = 0 To iAnz
            If bo0 OrElse ia1DArr(i) > 0 Then
               aDat.Add(AddPeriode(i, True) & "¤" & sFeld(i))
               bo0 = boNoSkip0Int
            End If
         Next
      End If

      OFB.boSta(bStTyp) = aDat.Count > 0

   End Sub

   '###############################################################################################
   '###############################################################################################
   '###############################################################################################

   Private Sub Prep_AltMarrDiff()

      ' Aufbereiten Altersdifferenz bei Eheschließung
      ' ---------------------------------------------

      Dim sSrcP, sDatTr, sJahr As String
      Dim Found, boGo As Boolean

      Dim i, j, k, iKIdxAltP, iKIdxDetS As Integer
      Dim sFld As String
      Dim iaEhe(1) As String
      Dim iPos, iAnz, iTmp As Integer

      Dim sOut As String
      Dim i0, i1, iAnz0, iAnz1 As Integer
      Dim iAnzOk As Integer = 0
      Dim ia2DArr(,) As Integer
      Dim ia1DArr() As Integer
      Dim iaSort() As Integer = New Integer(0) {}
      Dim iAnz2, iOld As Integer
      Dim sFeld(), sElt() As String

      ' The period grid takes its third argument from nudAltDifPart2; BuildAgeSteps_Dif sets the
      ' difference steps and fills iaSort.
      iPer = BuildPeriode(0, 0, OFB.StFrm.nudAltDifPart2.Value)
      iAnz = iPer.Length - 2

      Dim iWerte() As Integer
      iWerte = BuildAgeSteps_Dif(OFB.StFrm.nudAltDifPart3.Value, OFB.StFrm.nudAltDifPart4.Value, iaSort)
      iAnz2 = iWerte.Length - 1
      iTmp = iWerte(iAnz2)

      aDat.Clear()
      ReDim sFeld(iAnz), ia1DArr(iAnz)
      ReDim ia2DArr(1, iAnz2)
      For i0 = 0 To iAnz : sFeld(i0) = "" : ia1DArr(i0) = 0 : Next

      iDiffY = 0

      For i0 = 0 To idxFamMax
         i1 = idxFam(i0)
         sDatTr = OFB.sDaF(10, i1)
         sJahr = GetYearValue_Int(sDatTr.Substring(0, 4), OFB.bDaF(0, i1), True)      ' Trauung

         If sJahr <> "" Then

            If OFB.StFrm.chkAltDifPartH.Checked Then
               Found = IsPlaceHeim(OFB.sDaF(13, i1))
            Else
               Found = True
            End If

            If Found Then

               For iTmp = 0 To iAnz
                  If CDbl(sJahr) >= iPer(iTmp) AndAlso CDbl(sJahr) < iPer(iTmp + 1) Then Exit For
               Next

               If iTmp <= iAnz Then

                  For j = 0 To 1

                     ' Found is reset for each partner, so if either partner is absent or lacks a
                     ' usable date the loop exits with Found false and the family is skipped;
                     ' iaEhe keeps both dates only when both pass.
                     Found = False
                     k = OFB.iDaF(j + 1, i1) - 1

                     If k >= 0 Then

                        sSrcP = OFB.sDaI(33, k)
                        Found = IsDateOk2Use(sSrcP, OFB.bDaI(0, k), True)

                        If Found Then
                           iaEhe(j) = sSrcP
                        Else
                           Exit For
                        End If

                     Else
                        Exit For
                     End If
                  Next

                  If Found Then

                     ' The signed year difference between the first and second partner's dates is
                     ' clamped to plus or minus the top step; with a top step of 20, -27 becomes
                     ' -20. The 80 limit only removes values when the top step is 80 or more.
                     iDiffY = CalcAge_Yi(iaEhe(0), iaEhe(1))

                     If iDiffY > iWerte(iAnz2) Then
                        iDiffY = iWerte(iAnz2)
                     ElseIf iDiffY < -iWerte(iAnz2) Then
                        iDiffY = -iWerte(iAnz2)
                     End If

                     If Math.Abs(iDiffY) < 80 Then

                        sFeld(iTmp) &= iDiffY & "¤"
                        iAnzOk += 1

                     End If
                  End If

               End If     ' Found
            End If
         End If
      Next

      ' -------------------------------------
      ' fertig aufbauen --> PrepSumZeilen
      ' ---------------------------------

      If iAnzOk > 1 Then

         ' No Prep_SumZei call and no iDatSum totals here; non-negative differences count in row 0
         ' and negative ones in row 1, both under the column iaSort gives for the absolute value.
         For i1 = 0 To iAnz

            For iOld = 0 To iAnz2
               ia2DArr(0, iOld) = 0
               ia2DArr(1, iOld) = 0
            Next

            If sFeld(i1).Length > 0 Then
               sElt = sFeld(i1).TrimEnd("¤").Split("¤")

               For iOld = 0 To sElt.Length - 1

                  ia2DArr(CInt(IIf(CDbl(sElt(iOld)) < 0, 1, 0)), iaSort(Math.Abs(CInt(sElt(iOld))))) += 1
                  ia1DArr(i1) += 1

               Next
            End If

            ' Column 0 shows only the row-0 count; every later cell stacks the row-0 count over
            ' the row-1 count with <br>.
            sFeld(i1) = ia2DArr(0, 0) & "¤"

            For iOld = 1 To iAnz2
               sFeld(i1) &= ia2DArr(0, iOld) & "<br>" & ia2DArr(1, iOld) & "¤"
            Next

            sFeld(i1) = sFeld(i1).TrimEnd("¤"c)

         Next

         sOut = iWerte(0) & OFB.lOu(259) & "¤"

         For iOld = 1 To iAnz2 - 1
            sOut &= iWerte(iOld) & OFB.lOu(259) & "<br>-" & iWerte(iOld) & OFB.lOu(259) & "¤"
         Next

         ' The header follows the same stacked layout, with &lt; as the HTML-escaped < for the
         ' open-ended negative side.
         sOut &= "&gt;" & iWerte(iAnz2 - 1) & OFB.lOu(259) & "<br>&lt;-" & iWerte(iAnz2 - 1) & OFB.lOu(259)
         aDat.Add(sOut)

         ' ---------------------------------------------------------------------------------

         For i = 0 To iAnz
            If bo0 OrElse ia1DArr(i) > 0 Then
               aDat.Add(AddPeriode(i, True) & "¤" & sFeld(i))
               bo0 = boNoSkip0Int
            End If
         Next
      End If

      OFB.boSta(bStTyp) = aDat.Count > 0

   End Sub


   '###############################################################################################
   '###############################################################################################
   '###############################################################################################


   Private Sub Prep_AltVerstorb()

      ' Aufbereiten Sterbealter
      ' -----------------------

      Dim i, j, iAnz As Integer
      Dim sSrcE, sSrcP, sOrt, sJahr As String
      Dim Found, boGo As Boolean
      Dim iAnzT, i0, i1, iAnzSum As Integer
      Dim iSrcIdxE, iSrcIdxP, iBestE, iBestB, iTopJahre As Integer
      Dim sFeld(), sElt() As String

      iAnzSum = 0                      ' Summe der versterbenden Personen
      ' Field 33 is the start and field 35 the end of the measured age; bDaI codes 0 and 4 are
      ' checked for them.
      iSrcIdxE = 33
      iBestE = 0
      iSrcIdxP = 35
      iBestB = 4
      iTopJahre = OFB.StFrm.nudDold3.Value     ' Grenzwert, wenn nur "Alte" gelistet werden sollen

      iPer = BuildPeriode(0, 0, 0)              ' Generation 0

      iAnz = iPer.Length - 2
      ' When nudDold3 is above 0 it sets how many entries per period are listed; otherwise
      ' nudDetStdTop2 does, never fewer than 1.
      iAnzT = Math.Max(1, IIf(iTopJahre > 0, iTopJahre, OFB.StFrm.nudDetStdTop2.Value))

      aDat.Clear()
      ReDim sFeld(iAnz)
      Dim iPerSum(iAnz) As Integer
      For i0 = 0 To iAnz : sFeld(i0) = "" : iPerSum(i0) = 0 : Next

      For i0 = 0 To idxIndiMax

         i1 = idxIndi(i0)

         sSrcE = OFB.sDaI(iSrcIdxE, i1)
         sSrcP = OFB.sDaI(iSrcIdxP, i1)
         ' The period is chosen by the year of the end date, and chkDoldDat is passed to both date
         ' checks.
         sJahr = GetYearValue_Int(sSrcP.Substring(0, 4), OFB.bDaI(iBestB, i1), OFB.StFrm.chkDoldDat.Checked)

         If sJahr <> "" Then

            If OFB.StFrm.chkDoldH.Checked Then
               ' With chkDoldH set, the place in field 43 must pass IsPlaceHeim; the same field,
               ' cut to 30 characters, is shown in the entry.
               Found = IsPlaceHeim(OFB.sDaI(43, i1))
            Else
               Found = True
            End If

            If Found Then

               For i = 0 To iAnz
                  If CDbl(sJahr) >= iPer(i) AndAlso CDbl(sJahr) < iPer(i + 1) Then Exit For
               Next

               If i <= iAnz Then

                  Found = IsDateOk2Use(sSrcE, OFB.bDaI(iBestE, i1), OFB.StFrm.chkDoldDat.Checked)

                  If Found Then

                     iDiffY = CalcAge_Yi(sSrcE, sSrcP)

                     ' Negative ages are skipped.
                     If iDiffY >= 0 Then

                        sOrt = OFB.sDaI(43, i1)
                        If sOrt.Length > 30 Then sOrt = sOrt.Substring(0, 30)

                        ' Entry layout is sort key µ fields 0 and 1 with the age µ place; the key
                        ' 1000 - age padded to four digits orders oldest first as text, so age 87
                        ' gives 0913 and age 5 gives 0995.
                        sFeld(i) &= (1000 - iDiffY).ToString.PadLeft(4, "0"c) & "µ" &
                                    OFB.sDaI(0, i1) & " " & OFB.sDaI(1, i1) &
                                    " - ( " & iDiffY & " )µ" & sOrt & "¤"

                        ' iPerSum counts entries per period for the row, and iAnzSum across all
                        ' periods decides whether any table is built, so a single entry yields
                        ' none.
                        iPerSum(i) += 1
                        iAnzSum += 1
                     End If

                  End If
               End If     ' Found

            End If
         End If
      Next i0

      ' -------------------------------------
      ' fertig aufbauen --> PrepSumZeilen
      ' ---------------------------------

      If iAnzSum > 1 Then
         For i = 0 To iAnz
            If bo0 OrElse iPerSum(i) > 0 Then
               ' GetTopWerte gets the period's entries and the limit iAnzT; each row holds the
               ' period label, the count and that result.
               sOrt = GetTopWerte(sFeld(i), iAnzT)
               aDat.Add(AddPeriode(i, True) & "¤" & iPerSum(i) & "¤" & sOrt)
               bo0 = boNoSkip0Int
            End If
         Next
      End If

      OFB.boSta(bStTyp) = aDat.Count > 0

   End Sub


End Class
