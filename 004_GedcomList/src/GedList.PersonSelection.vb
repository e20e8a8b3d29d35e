' Turns filter settings into per-person selection flags, working on the form-level person arrays
' sDaI, iDaI and boDaI and the family arrays sDaF, iDaF and boDaF. SelectOrt fills row 0 of
' boSelOZPS, SelectPerson_Za row 1, SelectPerson_Pa row 2 and SelectPerson_Sa row 3. SelectAll
' sets boDaI(1, …) to all True and may AND in row 3. SelectPerson_VfNk and SelectPerson_VfNk_Gen
' widen boDaI(1, …) by walking the ';'-separated index links in field 44 out from the persons in
' iFndI. SelectPerson_Opt adds the partners, children, parents and associations it collects in
' boFnd. Each pass reports through WriteTss and the shared progress bar prbMain, which it updates
' every iStep records.
Partial Public Class GedList
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Column of sDaF that SelectPerson_Opt reads as the ';'-separated list of associated person
  ''' references for a family.
  ''' </summary>
  Public Const bOut3 As Integer = 12

#Region " Formular Auswahl "

#Region " Select Ort "

  ''' <summary>
  ''' Builds boSelOZPS row 0 from the place filter sOrtFilt. A person is hit when a family they
  ''' belong to, an enabled parent place column or their own event places match any pattern. Family
  ''' hits are collected first, so the person loop can skip persons who are already hit. boOrtNamInc
  ''' then decides whether row 0 keeps the hits or their complement.
  ''' </summary>
  Private Sub SelectOrt()

    Dim i As Integer
    Dim boSel() As Boolean
    Dim iIFa As Integer
    Dim iPa As Integer

    ReDim boSel(iRecId - 1)
    For i = 0 To iRecId - 1
      boSel(i) = False
    Next i

    ' The patterns are lowercased here and the places are lowercased in the check functions, so
    ' matching ignores case. sArrOrt and iAnzO are form fields because CheckOrtPa and CheckEvOrtPa
    ' read them.
    sArrOrt = sOrtFilt.ToLower.Split(";")
    iIFa = sArrOrt.GetUpperBound(0)
    ' Splitting an empty filter still yields one empty piece, so the count is forced to 0 in that
    ' case. 'a; b*' gives iAnzO = 2.
    iAnzO = IIf(sOrtFilt.Length = 0, 0, 1 + iIFa)
    If iAnzO > 0 Then
      WriteTss(lMs(63))
      For i = 0 To iIFa
        sArrOrt(i) = sArrOrt(i).Trim
      Next i
      If iRecFd > 0 Then
        If boOrt(6) OrElse boOrt(8) Then
          prbMain.Maximum = iRecFd
          prbMain.Value = 0
          For i = 0 To iRecFd - 1
            If i Mod iStep = 0 Then PrbMainOut(i)
            For iPa = 1 To 2
              ' iDaF rows 1 and 2 hold the 1-based person numbers of the family's two partners,
              ' with 0 meaning none. Subtracting 1 gives the boSel index, so 17 marks person 16.
              If iDaF(iPa, i) > 0 Then '0 abs, 1 Pa1, 2 Pa2
                iIFa = iDaF(iPa, i) - 1
                If iIFa > -1 Then
                  If boOrt(6) Then
                    ' OrElse keeps a hit that came from the other partner slot or from an earlier
                    ' family.
                    boSel(iIFa) = boSel(iIFa) OrElse CheckOrtPa(sDaF(1, i)) 'Index 1 = Ort
                  End If
                  If boOrt(8) Then
                    If sDaF(5, i).Length > 0 Then
                      boSel(iIFa) = boSel(iIFa) OrElse CheckEvOrtPa(sDaF(5, i)) 'Index 5 EvOrt
                    End If
                  End If
                End If
              End If
            Next iPa
          Next i
        End If
      End If

      prbMain.Maximum = iRecId
      prbMain.Value = 0

      For i = 0 To iRecId - 1
        If i Mod iStep = 0 Then PrbMainOut(i)
        ' Persons already hit through a family are not tested again. boOrt(0) to boOrt(5) each
        ' enable one place column reached through iParO. The first match ends the scan, which is
        ' why plain assignment is enough here.
        If Not boSel(i) Then 'Person selectiert (auch durch Familie)?
          For iIFa = 0 To 5 'Eltern (Eltern 1-2, Eltern 2-1, Eltern 2-2)
            If boOrt(iIFa) Then 'Eltern auswerten
              boSel(i) = CheckOrtPa(sDaI(iParO(iIFa), i))
              If boSel(i) Then Exit For
            End If
          Next iIFa
          'Person
          If boOrt(7) AndAlso Not boSel(i) Then 'Person auswerten
            If sDaI(25, i).Length > 0 Then
              boSel(i) = CheckEvOrtPa(sDaI(25, i)) 'Index 25 EvOrt
            End If
          End If
        End If
      Next i

    Else 'nix selectiert...
      ' With no pattern the result is all True in both modes: include gives True and exclude gives
      ' Not False.
      For i = 0 To iRecId - 1
        boSel(i) = boOrtNamInc
      Next i
    End If

    ' Include mode keeps the hits and exclude mode inverts them. With the pattern 'x*', a person
    ' placed in 'Xanten' ends False in row 0.
    If boOrtNamInc Then
      For i = 0 To iRecId - 1
        boSelOZPS(0, i) = boSel(i)
      Next i
    Else
      For i = 0 To iRecId - 1
        boSelOZPS(0, i) = Not boSel(i)
      Next i
    End If

  End Sub

  ''' <summary>
  ''' Returns True when the lowercased place matches any of the first iAnzO patterns under the VB
  ''' Like operator, so '*' and '?' act as wildcards. An empty place never matches. SelectOrt must
  ''' have filled sArrOrt and iAnzO first.
  ''' </summary>
  Private Function CheckOrtPa(ByVal sOrt As String) As Boolean
    Dim iK As Integer

    CheckOrtPa = False
    If sOrt.Length = 0 Then Exit Function
    For iK = 0 To iAnzO - 1
      If sOrt.ToLower Like sArrOrt(iK) Then
        CheckOrtPa = True
        Exit For
      End If
    Next iK

  End Function   'CheckOrtPa(string sOrt)

  ''' <summary>
  ''' Same test for a '¤'-separated list of places. It returns True as soon as any piece matches any
  ''' pattern, so 'bonn¤köln' matches 'köl*' through its second piece.
  ''' </summary>
  Private Function CheckEvOrtPa(ByVal sOrt As String) As Boolean
    Dim i, j, iK As Integer
    Dim sArr() As String

    CheckEvOrtPa = False
    If sOrt.Length = 0 Then Exit Function
    sArr = sOrt.Split("¤")
    j = sArr.Length - 1
    For i = 0 To iAnzO - 1
      For iK = 0 To j
        If sArr(iK).ToLower Like sArrOrt(i) Then
          CheckEvOrtPa = True
          Exit Function
        End If
      Next iK
    Next i
  End Function ' CheckEvOrtPa(string sOrt)

#End Region '(Formular Auswahl) "Select Ort"

#Region " SelectPerson Auswahl "

  '*********************************************************************
  '*                                                                   *
  '* Funktion  : Erzeugen von boSelOZPS[2, x]                          *
  '* --------                                                          *
  '* => iIdxFmax                                                       *
  '*    boSelOZPS[0, x], iOrtAnzFilt --> +ZusAuswertung auf Filterindex*
  '*    Filterbedienungen, sPa, bPa                                    *
  '*    ZusFilterung, sZus, bZus                                       *
  '*                                                                   * 
  '*********************************************************************

#Region "Select Person_Pa (?)"

  ''' <summary>
  ''' Builds boSelOZPS row 2 from the person filter table. Rows 0 to 4 of boSelK each hold one field
  ''' condition, and the rows from 5 to iIdxFmax each combine two earlier rows. Row iIdxFmax is the
  ''' result. If iIdxFmax is below 0, the sub leaves without touching row 2.
  ''' </summary>
  Private Sub SelectPerson_Pa()

    Dim iI, iJ As Integer
    Dim iK, iL As Integer
    Dim iDafWa As Int16
    Dim sArr() As String
    Dim sArrW() As String
    Dim iSiz, iSizW As Integer
    Dim boSelK(,) As Boolean

    ReDim boSelK(iIdxFmax, iRecId - 1)

    WriteTss(lMs(60))
    prbMain.Maximum = iRecId
    If iIdxFmax < 0 Then Exit Sub
    For iI = 0 To iIdxFmax
      prbMain.Value = 0
      If iI < 5 Then 'Person
        ' bPaA(iI, 0) is a field number that iPaDf maps to a column of sDaI. A value of 0 disables
        ' the row and leaves it False. Numbers from bIdxDat upward select the date range test.
        iDafWa = bPaA(iI, 0) 'Feldnummer
        If iDafWa > 0 Then
          If iDafWa < bIdxDat Then
            ' Only the pieces before the last one are tested. For 'a;b;' the pieces 'a' and 'b'
            ' are tried and the empty tail is skipped. A pattern with no ';' tests nothing and
            ' leaves the row False.
            sArr = sPaA(iI, 0).ToLower.Split(";")
            iSiz = sArr.GetUpperBound(0)
            For iK = 0 To iRecId - 1
              ' For column 38, persons with boDaI(4, …) set get an extra leading value 'y', so
              ' that flag can be matched like a stored value.
              Dim sDatWa As String = IIf(iPaDf(iDafWa) = 38 AndAlso boDaI(4, iK), "Y¤", "")
              If iK Mod iStep = 0 Then PrbMainOut(iK)
              sArrW = (sDatWa & sDaI(iPaDf(iDafWa), iK)).ToLower.Split("¤")
              iSizW = sArrW.GetUpperBound(0)
              For iL = 0 To iSiz - 1
                For iJ = 0 To iSizW
                  ' In mode 1 the row ends True as soon as one value/pattern pair passes
                  ' CheckPaArr. In the other mode it ends True only if no pair passes, because any
                  ' passing pair sets False and stops both loops.
                  If bPaA(iI, 1) = 1 Then 'Enthalten (ist gleich)
                    boSelK(iI, iK) = CheckPaArr(sArrW(iJ), sArr(iL))
                    If boSelK(iI, iK) Then Exit For
                  Else 'enthält nicht
                    boSelK(iI, iK) = Not CheckPaArr(sArrW(iJ), sArr(iL))
                    If Not boSelK(iI, iK) Then Exit For
                  End If
                Next iJ
                If bPaA(iI, 1) = 1 Then 'Enthalten (ist gleich)
                  If boSelK(iI, iK) Then Exit For
                Else
                  If Not boSelK(iI, iK) Then Exit For
                End If
              Next iL
            Next iK
          Else ' wenn Datumsvergleich, dann von bis verglichen ..
            For iK = 0 To iRecId - 1
              If iK Mod iStep = 0 Then PrbMainOut(iK)
              sArrW = sDaI(iPaDf(iDafWa), iK).ToLower.Split("¤")
              iSizW = sArrW.GetUpperBound(0)
              For iJ = 0 To iSizW
                ' Values are compared as strings with the inclusive bounds sPaAd(iI, 0) and
                ' sPaAd(iI, 1), so the stored text form decides the order. One value in range is
                ' enough.
                boSelK(iI, iK) = sArrW(iJ) >= sPaAd(iI, 0) AndAlso sArrW(iJ) <= sPaAd(iI, 1)
                If boSelK(iI, iK) Then Exit For
              Next iJ
            Next iK

          End If 'iDafWa < bIdxDat
        End If
      Else
        ' In a combination row, bPaB(iL, 0) and bPaB(iL, 2) are 1-based numbers of earlier rows,
        ' and bPaB(iL, 1) = 1 means AND while anything else means OR. For example, (1, 1, 2) makes
        ' row 5 = row 0 AND row 1. Because iI ascends, lower rows are already filled when they are
        ' read.
        iL = iI - 5
        iDafWa = bPaB(iL, 0)
        If iDafWa > 0 Then
          For iK = 0 To iRecId - 1
            If iK Mod iStep = 0 Then PrbMainOut(iK)
            If bPaB(iL, 1) = 1 Then
              boSelK(iI, iK) = boSelK(bPaB(iL, 0) - 1, iK) AndAlso boSelK(bPaB(iL, 2) - 1, iK)
            Else
              boSelK(iI, iK) = boSelK(bPaB(iL, 0) - 1, iK) OrElse boSelK(bPaB(iL, 2) - 1, iK)
            End If
          Next iK
        End If
      End If
    Next iI
    ' Only the last row is copied, so iIdxFmax has to be the row that holds the complete
    ' expression.
    For iK = 0 To iRecId - 1
      boSelOZPS(2, iK) = boSelK(iIdxFmax, iK)
    Next iK

  End Sub

#End Region '(Auswahl) "SelectPerson_Pa(?)"

#Region " Select Person_Sa "

  ''' <summary>
  ''' Selects every person in boDaI(1, …). When boSelSpez is set, it computes row 3 now through
  ''' SelectPerson_Sa and ANDs it in, so only persons who meet the special criteria stay selected.
  ''' </summary>
  Private Sub SelectAll()

    Dim iK As Integer

    For iK = 0 To iRecId - 1  'alles auswählen
      boDaI(1, iK) = True
    Next iK

    If boSelSpez Then 'Spezielle Angaben bei PersonenKommen, Taufe...Tod, Beerdigung
      SelectPerson_Sa()
      For iK = 0 To iRecId - 1
        boDaI(1, iK) = boDaI(1, iK) AndAlso boSelOZPS(3, iK)
      Next iK
    End If

  End Sub

  ''' <summary>
  ''' Adds to boDaI(1, …) every person reachable from the first iAnzI entries of iFndI through the
  ''' field 44 links, with no generation limit. Both passes are breadth-first walks that use alHE as
  ''' a growing queue. A cursor runs over the queue while new indices are appended to it, and the
  ''' walk ends when the cursor reaches the end.
  ''' </summary>
  Private Sub SelectPerson_VfNk()

    Dim iI, iIdxKand As Integer
    Dim iK As Integer
    Dim sArr() As String
    Dim boMerkIK() As Boolean 'Merker, ob für ik bereits schon selektiert wurde -> keine neuerliche Auswertung
    Dim boMerkV() As Boolean
    Dim boMerkNK() As Boolean
    Dim iVkI As Integer
    Dim alHE As ArrayList

    ReDim boMerkIK(iRecId - 1)
    ReDim boMerkNK(iRecId - 1)
    ReDim boMerkV(iRecId - 1)
    alHE = New ArrayList
    If boVorF Then
      WriteTss(lMs(69))
      For iK = 0 To iRecId - 1
        boMerkIK(iK) = False
        boMerkV(iK) = False
      Next iK
      ' boMerkIK is shared by all start persons, so a person reached from one start is not queued
      ' again from another. boMerkV stops a queued person from being expanded twice.
      For iI = 0 To iAnzI - 1 'alle markierten Personen auswählen
        iK = 0
        alHE.Clear()
        alHE.Add(iFndI(iI))
        Do
          If Not boMerkV(CInt(alHE(iK))) Then 'Vorfahren auswerten
            If sDaI(44, CInt(alHE(iK))) <> "" Then
              ' Field 44 holds ';'-separated 0-based person indices. '4;9' queues persons 4 and 9
              ' if they are not marked yet.
              sArr = sDaI(44, CInt(alHE(iK))).Split(";")
              For iVkI = 0 To sArr.Length - 1
                iIdxKand = CInt(sArr(iVkI))
                If Not boMerkIK(iIdxKand) Then
                  alHE.Add(iIdxKand)
                  boMerkIK(iIdxKand) = True
                End If
              Next iVkI
            End If
            boMerkV(CInt(alHE(iK))) = True
          End If

          iK += 1
        Loop Until iK = alHE.Count
        ' The start person is marked after its own walk, so it ends selected even when no link
        ' leads back to it.
        boMerkIK(CInt(alHE(0))) = True
      Next iI
    End If

    If boNachK Then
      Dim iM(,) As Integer 'Matrix: 0 iIx - Pa, 1 - iIx Kind
      Dim alVA As ArrayList 'Array Values, Fundstelle
      Dim iIxPa As Integer
      Dim iSiz As Integer
      Dim iIx, iVaO, iIxK As Integer
      Dim iPaWa As Integer
      Dim iIxM(,) As Object 'iIdxMatrix, Indexmatrix

      WriteTss(lMs(70))
      For iK = 0 To iRecId - 1
        boMerkNK(iK) = False
        boMerkV(iK) = False
      Next iK

      ' The boNachK pass follows the same links backwards. Each column of iM is one link: row 0 is
      ' the person who holds the link and row 1 is the linked index. The array holds at most 2 *
      ' iRecId links in total.
      ReDim iM(1, 2 * iRecId - 1)
      iSiz = 0
      alVA = New ArrayList

      For iK = 0 To iRecId - 1 'Suchmatrix bereitstellen
        If sDaI(44, iK) <> "" Then
          sArr = sDaI(44, iK).Split(";")
          For iIdxKand = 0 To sArr.Length - 1 'bei Kinder index
            iM(0, iSiz) = iK
            iM(1, iSiz) = CInt(sArr(iIdxKand))
            iSiz += 1
          Next iIdxKand
        End If
      Next iK

      ' Trims iM to the links that were found. With no links at all, the upper bound becomes -1
      ' and the sort is skipped.
      ReDim Preserve iM(1, iSiz - 1)
      ReDim iIxM((0), iSiz)

      ' The grouping below and alVA.BinarySearch both rely on iM being ordered by row 1 after this
      ' call.
      If iSiz > 0 Then Base.SortInt_1Z(iM, 0, iSiz - 1, 1, True)
      alVA.Clear()
      iIxPa = -1

      iIx = 0
      ' Builds one entry per distinct linked index. alVA holds the value and iIxM(0, k) holds the
      ' first iM column of that group, so a BinarySearch position in alVA is also the iIxM
      ' position. Sorted row 1 values 3, 3, 8 give alVA = {3, 8} and iIxM = {0, 2}.
      For iK = 0 To iSiz - 1
        If iIxPa <> iM(1, iK) Then '0 = Pa, 1 = Ki
          alVA.Add(iM(1, iK)) '1 = Kind
          iIxM(0, iIx) = iK
          iIxPa = iM(1, iK)
          iIx += 1
        End If
      Next iK
      ReDim Preserve iIxM((0), iIx - 1)

      For iI = 0 To iAnzI - 1 'alle markierten Personen auswählen
        iIx = 0
        alHE.Clear()
        alHE.Add(iFndI(iI))
        boMerkNK(CInt(alHE(0))) = True
        Do
          If Not boMerkV(CInt(alHE(iIx))) Then 'Nachkommen auswerten
            ' A negative result means no person links to this one, so nothing is added from it.
            iVaO = alVA.BinarySearch(alHE(iIx))
            If iVaO > -1 Then
              iPaWa = CInt(iIxM(0, iVaO))
              ' Walks the group while row 1 still equals the current person and adds each linking
              ' person once. The bound check stops the walk at the end of iM.
              Do While alHE(iIx) = iM(1, iPaWa)
                iIxK = iM(0, iPaWa)
                If Not boMerkNK(iIxK) Then
                  alHE.Add(iIxK)
                  boMerkNK(iIxK) = True
                End If
                iPaWa += 1
                If iPaWa >= iSiz Then Exit Do
              Loop
              boMerkV(CInt(alHE(iIx))) = True
            End If
          End If
          iIx += 1
        Loop Until iIx = alHE.Count
      Next iI
    End If

    ' The results are OR-ed in, so persons already selected in boDaI(1, …) stay selected.
    For iK = 0 To iRecId - 1
      boDaI(1, iK) = boDaI(1, iK) OrElse boMerkIK(iK) OrElse boMerkNK(iK)
    Next iK

  End Sub 'SelectPerson_VfNk

  ''' <summary>
  ''' Works like SelectPerson_VfNk, but each pass stops after the number of generations set in
  ''' nudGeneratVorF or nudGeneratNachK, with 0 treated as 60. The start person counts as generation
  ''' 1 and each iP step moves one link further. A limit of 2 therefore reaches only directly linked
  ''' persons.
  ''' </summary>
  Private Sub SelectPerson_VfNk_Gen()

    Dim iI, iJ, iIxKndM As Integer
    Dim iK, iP As Integer
    Dim sArr() As String
    Dim boMerkPn() As Boolean 'Merker, ob für ik bereits schon selektiert wurde -> keine neuerliche Auswertung
    Dim boMerkNK() As Boolean
    Dim iVkI As Integer
    Dim boVis() As Boolean
    Dim alId1, alId2 As ArrayList
    Dim iGenV As Integer
    Dim iGenNk As Integer

    ReDim boMerkPn(iRecId - 1)
    ReDim boMerkNK(iRecId - 1)
    alId1 = New ArrayList
    alId2 = New ArrayList
    iGenV = Convert.ToInt32(nudGeneratVorF.Value)
    iGenNk = Convert.ToInt32(nudGeneratNachK.Value)
    If iGenV = 0 Then iGenV = 60
    If iGenNk = 0 Then iGenNk = 60

    If boVorF Then 'Vorfahren auswerten
      WriteTss(lMs(69))
      For iK = 0 To iRecId - 1
        boMerkPn(iK) = False
      Next iK
      For iI = 0 To iAnzI - 1 'alle markierten Personen auswählen
        alId2.Clear()
        alId2.Add(iFndI(iI))
        boMerkPn(CInt(alId2(0))) = True
        ' boVis is recreated for each start, so a person already reached from another start can
        ' still be walked from this one within its own limit.
        ReDim boVis(iRecId - 1)
        boVis(CInt(alId2(0))) = True
        If iGenV > 1 Then
          For iP = 2 To iGenV
            ' alId1 is a copy of the current generation, and alId2 collects the next one into. An
            ' empty generation ends the walk early.
            alId1 = DirectCast(alId2.Clone(), ArrayList)
            alId2.Clear()
            If alId1.Count <= 0 Then Exit For
            For iJ = 0 To alId1.Count - 1
              If sDaI(44, CInt(alId1(iJ))) <> "" Then
                sArr = sDaI(44, CInt(alId1(iJ))).Split(";")
                For iVkI = 0 To sArr.Length - 1
                  iIxKndM = CInt(sArr(iVkI))
                  ' Result marks are shared by all start persons; boVis holds who was already
                  ' queued for the current start person.
                  If Not boVis(iIxKndM) Then
                    alId2.Add(iIxKndM)
                    boVis(iIxKndM) = True
                    boMerkPn(iIxKndM) = True
                  End If
                Next iVkI
              End If
            Next iJ
          Next iP
        End If
      Next iI
    End If

    If boNachK Then
      Dim iM(,) As Integer 'Matrix: 0 iIx - Pa, 1 - iIx Kind
      Dim alVA As ArrayList 'Array Values, Fundstelle
      Dim iIxPa As Integer
      Dim iSiz As Integer
      Dim iIx As Integer
      Dim iIxM(,) As Object 'iIdxMatrix, Indexmatrix

      WriteTss(lMs(70))
      For iK = 0 To iRecId - 1
        boMerkNK(iK) = False
      Next iK

      ' Builds the same reverse lookup as SelectPerson_VfNk: link pairs sorted by the linked
      ' index, with alVA and iIxM pointing to the first pair of each index.
      ReDim iM(1, 2 * iRecId - 1)
      iSiz = 0

      alVA = New ArrayList
      For iK = 0 To iRecId - 1 'Suchmatrix bereitstellen
        If sDaI(44, iK) <> "" Then
          sArr = sDaI(44, iK).Split(";")
          For iIxKndM = 0 To sArr.Length - 1
            iM(0, iSiz) = iK
            iM(1, iSiz) = CInt(sArr(iIxKndM))
            iSiz += 1
          Next iIxKndM
        End If
      Next iK
      ReDim Preserve iM(1, iSiz - 1)

      ReDim iIxM((0), iSiz)
      If iSiz > 0 Then Base.SortInt_1Z(iM, 0, iSiz - 1, 1, True)
      alVA.Clear()
      iIxPa = -1
      iIx = 0
      For iK = 0 To iSiz - 1
        If iIxPa <> iM(1, iK) Then '0 = Pa, 1 = Ki
          alVA.Add(iM(1, iK)) '1 = Kind
          iIxM(0, iIx) = iK
          iIxPa = iM(1, iK)
          iIx += 1
        End If
      Next iK
      ReDim Preserve iIxM((0), iIx - 1)

      For iI = 0 To iAnzI - 1 'alle markierten Personen auswählen
        alId2.Clear()
        alId2.Add(iFndI(iI))
        boMerkNK(CInt(alId2(0))) = True
        ReDim boVis(iRecId - 1)
        boVis(CInt(alId2(0))) = True
        If iGenNk > 1 Then
          For iP = 2 To iGenNk
            alId1 = DirectCast(alId2.Clone(), ArrayList)
            alId2.Clear()
            If alId1.Count <= 0 Then Exit For
            For iJ = 0 To alId1.Count - 1
              iIx = alVA.BinarySearch(alId1(iJ))
              If iIx > -1 Then
                iIxKndM = CInt(iIxM(0, iIx))
                ' Each person linking to alId1(iJ) joins the next generation unless this start has
                ' already visited them.
                Do While alId1(iJ) = iM(1, iIxKndM)
                  iK = iM(0, iIxKndM)
                  If Not boVis(iK) Then
                    alId2.Add(iK)
                    boVis(iK) = True
                    boMerkNK(iK) = True
                  End If
                  iIxKndM += 1
                  If iIxKndM >= iSiz Then Exit Do
                Loop
              End If
            Next iJ
          Next iP
        End If
      Next iI
    End If

    For iK = 0 To iRecId - 1
      boDaI(1, iK) = boDaI(1, iK) OrElse boMerkPn(iK) OrElse boMerkNK(iK)
    Next iK

  End Sub 'SelectPerson_VfNk_Gen

#Region " Select Person_Opt "

  ''' <summary>
  ''' Widens boDaI(1, …) by the relatives and associations of the current selection. boSel is a
  ''' snapshot taken first, so persons found by one option do not seed another option. All finds go
  ''' to the form-level boFnd, which SelectParents and SelectPartners also write.
  ''' </summary>
  Private Sub SelectPerson_Opt()

    Dim iK, iI, iIxKand, iIxPM As Integer
    Dim sArr() As String
    Dim biAu() As Integer = {0, 2, 1} 'Box Indizies Auswertung (Person indirekt, Familien, Person direkt), Schalter bei Auswertungsart ganz oben
    Dim boSel() As Boolean
    Dim boWkP1() As Boolean 'WorkPa Auswahl Parent
    Dim boWkP2() As Boolean 'WorkPa Auswahl Partner
    Dim boWkP3() As Boolean 'WorkPa Auswahl Kind
    Dim iIxP As Integer

    ReDim boSel(iRecId - 1)
    ReDim boFnd(iRecId - 1)
    For iK = 0 To iRecId - 1
      boFnd(iK) = False 'eigener Merker für Fund Treffer
      boSel(iK) = boDaI(1, iK)
    Next iK
    ' The per-kind marks start as all-False copies of boFnd.
    boWkP3 = DirectCast(boFnd.Clone(), Boolean())
    boWkP2 = DirectCast(boFnd.Clone(), Boolean())
    boWkP1 = DirectCast(boFnd.Clone(), Boolean())

    'Auswertung der Personen auf angegebene 'Partner'

    If boPartner Then 'Partner anzeigen
      SelectPartners(boSel, boWkP2)
    End If

    ' Associations come from two sources. One is the bOut3 list of every family that has boDaF(0,
    ' …) set and iDaF(3, …) other than 4, whatever the selection. The other is the field 32 list
    ' of each selected person. Entries are resolved with FindIndexOf, and -1 results are skipped.
    If boAsso AndAlso iAnzAr > 0 Then 'Assoziationen
      WriteTss(lMs(66))
      If iRecFd > 0 Then
        prbMain.Maximum = iRecFd
        For iK = 0 To iRecFd - 1
          If iK Mod iStep = 0 Then PrbMainOut(iK)
          If boDaF(0, iK) Then
            If iDaF(3, iK) <> 4 Then 'Keine Verweisfamilie
              If sDaF(bOut3, iK) <> "" Then
                sArr = sDaF(bOut3, iK).Split(";")
                iIxPM = sArr.GetUpperBound(0)
                If iIxPM >= 0 Then
                  For iIxP = 0 To iIxPM
                    If sArr(iIxP) <> "" Then
                      iI = FindIndexOf("I"c, sArr(iIxP))
                      If iI > -1 Then
                        boFnd(iI) = True
                      End If
                    End If
                  Next iIxP
                End If
              End If
            End If
          End If
        Next iK
      End If
      prbMain.Maximum = iRecId
      For iK = 0 To iRecId - 1
        If iK Mod iStep = 0 Then PrbMainOut(iK)
        If boSel(iK) Then
          If sDaI(32, iK) <> "" Then
            sArr = sDaI(32, iK).Split(";")
            iIxPM = sArr.GetUpperBound(0)
            If iIxPM >= 0 Then
              For iIxP = 0 To iIxPM
                If sArr(iIxP) <> "" Then
                  iI = FindIndexOf("I"c, sArr(iIxP))
                  If iI > -1 Then
                    boFnd(iI) = True
                  End If
                End If
              Next iIxP
            End If
          End If
        End If
      Next iK
    End If 'boAsso

    If boChild Then 'Kinder
      prbMain.Maximum = iRecId
      WriteTss(lMs(67))
      For iK = 0 To iRecId - 1
        If iK Mod iStep = 0 Then PrbMainOut(iK)
        If boSel(iK) Then
          ' Field 47 entries are used directly as indices, so each one has to be below iRecId.
          If sDaI(47, iK) <> "" Then
            sArr = sDaI(47, iK).Split(";")
            For iIxP = 0 To sArr.Length - 1
              iIxKand = CInt(sArr(iIxP))
              boFnd(iIxKand) = True
              boWkP3(iIxKand) = True
            Next iIxP
          End If
        End If
      Next iK
    End If

    ' Auswertung der Personen auf angegebene 'Parents'
    If boParent Then 'Eltern
      SelectParents(boSel, boWkP1)
    End If

    ' The merge only runs when at least one option is on. Otherwise boDaI(1, …) is left as it was.
    If boPartner OrElse boChild OrElse boParent OrElse boAsso Then
      For iK = 0 To iRecId - 1
        boDaI(1, iK) = boSel(iK) OrElse boFnd(iK)
      Next iK
    End If

  End Sub

  ''' <summary>
  ''' Marks every index listed in field 45 of each selected person, in both boFndP and the
  ''' form-level boFnd. SelectPerson_Opt must therefore have sized boFnd before calling it. boSelP
  ''' is only read.
  ''' </summary>
  Private Sub SelectParents(ByVal boSelP() As Boolean, ByRef boFndP() As Boolean)

    Dim i, iI As Integer
    Dim [iS]() As String

    prbMain.Maximum = iRecId
    WriteTss(lMs(71))
    For i = 0 To iRecId - 1
      If i Mod iStep = 0 Then PrbMainOut(i)
      If boSelP(i) AndAlso sDaI(45, i) <> "" Then
        [iS] = sDaI(45, i).Split(";")
        For iI = 0 To [iS].Length - 1
          Dim iK As Integer
          iK = CInt([iS](iI))
          boFndP(iK) = True
          boFnd(iK) = True
        Next iI
      End If
    Next i

  End Sub

  ''' <summary>
  ''' Does the same as SelectParents, but reads the list from field 48.
  ''' </summary>
  Private Sub SelectPartners(ByVal boSelP() As Boolean, ByRef boFndP() As Boolean)

    Dim i, iI As Integer
    Dim [iS]() As String

    WriteTss(lMs(66))
    prbMain.Maximum = iRecId
    For i = 0 To iRecId - 1
      If i Mod iStep = 0 Then PrbMainOut(i)
      If boSelP(i) AndAlso sDaI(48, i) <> "" Then
        [iS] = sDaI(48, i).Split(";")
        For iI = 0 To [iS].Length - 1
          Dim iK As Integer
          iK = CInt([iS](iI))
          boFndP(iK) = True
          boFnd(iK) = True
        Next iI
      End If
    Next i

  End Sub


#End Region '(Formular Auswahl) "SelectPerson_Opt" ..

#End Region '(Auswahl) "SelectPerson_Sa"

#Region " SelectPerson_Za (?)"

  ''' <summary>
  ''' Builds boSelOZPS row 1 the way SelectPerson_Pa builds row 2, but takes values from sZusIF
  ''' using the definition number bZaA(iI, 0) - 1. Rows 0 to 3 are conditions, and the combination
  ''' rows start at 4, with bZaB giving the 1-based row numbers and the operator.
  ''' </summary>
  Private Sub SelectPerson_Za()
    Dim iI, iJ, iK, iL As Integer
    Dim iDafWa As Int16
    Dim sArr() As String
    Dim sArrW() As String
    Dim iSiz, iSizW As Integer
    Dim boSelK(,) As Boolean

    ReDim boSelK(iZusIdxFmax, iRecId - 1)

    WriteTss(lMs(61))

    prbMain.Maximum = iRecId
    If iZusIdxFmax < 0 Then Exit Sub
    For iI = 0 To iZusIdxFmax
      prbMain.Value = 0

      If iI < 4 Then 'Person
        iDafWa = bZaA(iI, 0) 'Feldnummer
        If iDafWa > 0 Then
          ' The flag of the chosen definition chooses date mode; only rows 0 and 1 have a date range.
          If iI > 1 OrElse Not boZusDate(iDafWa - 1) Then 'Einfaches Suchen mit [=,<>,enth,enth nicht]
            ' As in SelectPerson_Pa, only the pieces before the last one are tried. Mode 1 needs
            ' any pair to pass, and the other mode needs no pair to pass.
            sArr = sZaA(iI, 0).ToLower.Split(";")
            iSiz = sArr.GetUpperBound(0)
            For iK = 0 To iRecId - 1
              If iK Mod iStep = 0 Then PrbMainOut(iK)
              sArrW = sZusIF(iDafWa - 1, iK).ToLower.Split("¤")
              iSizW = sArrW.GetUpperBound(0)
              For iL = 0 To iSiz - 1
                For iJ = 0 To iSizW
                  If bZaA(iI, 1) = 1 Then 'Enthalten (ist gleich)
                    boSelK(iI, iK) = CheckPaArr(sArrW(iJ), sArr(iL))
                    If boSelK(iI, iK) Then Exit For
                  Else 'enthält nicht
                    boSelK(iI, iK) = Not CheckPaArr(sArrW(iJ), sArr(iL))
                    If Not boSelK(iI, iK) Then Exit For
                  End If
                Next iJ
                If bZaA(iI, 1) = 1 Then 'Enthalten (ist gleich)
                  If boSelK(iI, iK) Then Exit For
                Else
                  If Not boSelK(iI, iK) Then Exit For
                End If
              Next iL
            Next iK
          Else ' wenn Datumsvergleich, dann von bis verglichen ..
            For iK = 0 To iRecId - 1
              If iK Mod iStep = 0 Then PrbMainOut(iK)
              ' Values are compared as strings with the inclusive bounds sZaAd(iI, 0) and
              ' sZaAd(iI, 1). One value in range is enough.
              sArrW = sZusIF(iDafWa - 1, iK).ToLower.Split("¤")
              iSizW = sArrW.GetUpperBound(0)
              For iJ = 0 To iSizW
                boSelK(iI, iK) = sArrW(iJ) >= sZaAd(iI, 0) AndAlso sArrW(iJ) <= sZaAd(iI, 1)
                If boSelK(iI, iK) Then Exit For
              Next iJ
            Next iK
          End If
        End If
      Else
        iL = iI - 4
        iDafWa = bZaB(iL, 0)
        If iDafWa > 0 Then
          For iK = 0 To iRecId - 1
            If iK Mod iStep = 0 Then PrbMainOut(iK)
            If bZaB(iL, 1) = 1 Then
              boSelK(iI, iK) = boSelK(bZaB(iL, 0) - 1, iK) AndAlso boSelK(bZaB(iL, 2) - 1, iK)
            Else
              boSelK(iI, iK) = boSelK(bZaB(iL, 0) - 1, iK) OrElse boSelK(bZaB(iL, 2) - 1, iK)
            End If
          Next iK
        End If
      End If
    Next iI
    ' Row iZusIdxFmax of boSelK holds the final expression.
    For iK = 0 To iRecId - 1
      boSelOZPS(1, iK) = boSelK(iZusIdxFmax, iK)
    Next iK

  End Sub

#End Region '(Auswahl) "SelectPerson_Za(?)"

#Region " Select Person_Sa "

  ''' <summary>
  ''' Fills boSelOZPS row 3, which SelectAll ANDs into the selection. Every entry starts False and
  ''' stays False unless chkUnehe is checked. Once a person is hit, the later tests are skipped.
  ''' </summary>
  Private Sub SelectPerson_Sa()
    Dim iK As Integer
    Dim iP As Integer

    For iK = 0 To iRecId - 1
      boSelOZPS(3, iK) = False
      If chkUnehe.Checked Then 'Person unehelich
        ' Xor makes the first case true when exactly one of iDaI(1, …) and iDaI(2, …) is 0. Values
        ' 12 and 0 pass, but 0 and 0 do not.
        If (chkUneheE.Checked AndAlso (iDaI(1, iK) = 0 Xor iDaI(2, iK) = 0)) OrElse 'eine Elternteil tot
           (chkUneheM.Checked AndAlso iDaI(1, iK) > 0 AndAlso iDaI(2, iK) = 0) OrElse ' Mutter tot Vater lebt oder
           (chkUneheV.Checked AndAlso iDaI(1, iK) = 0 AndAlso iDaI(2, iK) > 0) Then ' Vater tot Mutter lebt oder
          boSelOZPS(3, iK) = True
        End If
        If sDaI(15, iK).Length > 0 AndAlso Not boSelOZPS(3, iK) Then
          ' Field 15 is resolved to a family index. A result of -1 fails both family tests below.
          iP = FindIndexOf("F"c, sDaI(15, iK))
          ' Hits a person when the field 34 value and the family's sDaF(7, …) are both set (not
          ' sDat0), both partners are known, and Base.Date1gt2 holds for the family value against
          ' the field 34 value.
          If chkUneheBvM.Checked AndAlso
            sDaI(34, iK) <> sDat0 AndAlso 'Pa ist geboren und
            iP > -1 AndAlso iDaF(1, iP) > 0 AndAlso iDaF(2, iP) > 0 AndAlso 'Eltern >0
            sDaF(7, iP) <> sDat0 AndAlso 'Eltern geheiratet
            Base.Date1gt2(sDaF(7, iP), sDaI(34, iK)) Then boSelOZPS(3, iK) = True
          ' Hits a person whose family has both partners known but whose boDaF(0, …) flag is
          ' False.
          If chkUnehePnM.Checked AndAlso Not boSelOZPS(3, iK) AndAlso 'nicht bereits gefunden...
            iP > -1 AndAlso iDaF(1, iP) > 0 AndAlso iDaF(2, iP) > 0 AndAlso 'Eltern bekannt
            Not boDaF(0, iP) Then boSelOZPS(3, iK) = True 'Kinder ohne gesetzte Kinder
        End If
      End If
    Next iK
  End Sub

#End Region '"Select Person_Sa"

#End Region '(Formular Auswahl) "SelectPerson Auswahl"

#End Region '(Formular Auswahl)

End Class
