' Person data of one INDI record for the duplicate search, and the second reading of the GEDCOM
' file(s) that keeps the records needed to show, copy, merge and synchronise the pairs.
Partial Public Class GedEin

  Private Sub PrepRecIndiData()
    Dim s1 As String = "", s2 As String = ""
    Dim j As Int32
    Dim boFirstName As Boolean = True

    If iRecId > iMaxId Then
      iMaxId += iIncI
      ReDim Preserve sDaI(bsDaI, iMaxId)
      ReDim Preserve iDaI(biDaI, iMaxId)
      ReDim Preserve boDaI(bboDaI, iMaxId)
    End If
    For j = 0 To bsDaI : sDaI(j, iRecId) = "" : Next
    ' columns 2, 4, 6 and 8 take the first date of BIRT, CHR/BAPM, DEAT and BURI
    For j = 2 To 8 Step 2 : sDaI(j, iRecId) = "0000.00.00" : Next
    For j = 0 To biDaI : iDaI(j, iRecId) = 0 : Next
    For j = 0 To bboDaI : boDaI(j, iRecId) = False : Next
    sDaI(11, iRecId) = xRef
    aInR.Add(xRef) : aRecIds.Add(xRef)

    Dim xLin As Int32 = 1
    Do While xLin < iBuff
      SplitTagMerkmal(s1, s2, sBuff(xLin))
      Select Case s1
        Case "1 NAME"
          If boFirstName Then BuildName(s2) : boFirstName = False
        Case "1 BIRT"
          GetSubLvlBCDB("2"c, s1, 0, xLin)
        Case "1 CHR", "1 BAPM"
          If sDaI(4, iRecId) = "0000.00.00" Then GetSubLvlBCDB("2"c, s1, 1, xLin)
        Case "1 DEAT"
          GetSubLvlBCDB("2"c, s1, 2, xLin)
        Case "1 BURI"
          If sDaI(8, iRecId) = "0000.00.00" Then GetSubLvlBCDB("2"c, s1, 3, xLin)
        Case "1 SEX"
          sDaI(10, iRecId) = s2.ToUpper()
        Case "1 _UID", "1 UID"
          sDaI(16, iRecId) = s2
        Case "1 FAMC"
          sDaI(19, iRecId) &= ";" & s2
        Case "1 FAMS"
          sDaI(20, iRecId) &= ";" & s2
        Case sIdOpt
          ' the optional id tag is shown after the record id in the lists
          If sDaI(17, iRecId) = "" Then sDaI(17, iRecId) = s2 : sDaI(11, iRecId) = xRef & " " & s2
      End Select
      xLin += 1
    Loop
  End Sub

  ''' <summary>
  ''' Reads the file(s) once more, now that the pairs are known: the records of the persons in
  ''' arrGedDup go to sGedDup, all INDI/FAM/NOTE/SOUR/OBJE records to aIndiDat, aFamDat, ... (second
  ''' file: the "2" lists), short person texts to aIndiDatK for the family lines.
  ''' </summary>
  Public Sub ReadGedDataDup()
    aIndiDatK.Clear() : aIndiIdK.Clear()
    aFamDat.Clear() : aFamId.Clear()
    aAllId.Clear() : aAllId2.Clear()
    ReadGedDup(sGedFile, 0)
    If boComp2Ged Then
      ' the second file is read into the "2" lists by swapping them in for the time of reading
      SwapLists()
      bComp2Ged = 1
      ReadGedDup(sGedFile2, iRecId1)
      bComp2Ged = 0
      SwapLists()
      For i As Int32 = 0 To aIndiDatK2.Count - 1
        aIndiDatK2(i) = CStr(aIndiDatK2(i)).Replace(GedDup.sLvCs, " ")
      Next
    End If
    aAllId.Sort()
    aAllId2.Sort()
  End Sub

  Private Sub SwapLists()
    Dim a As ArrayList
    a = aIndiDat : aIndiDat = aIndiDat2 : aIndiDat2 = a
    a = aIndiId : aIndiId = aIndiId2 : aIndiId2 = a
    a = aIndiDatK : aIndiDatK = aIndiDatK2 : aIndiDatK2 = a
    a = aIndiIdK : aIndiIdK = aIndiIdK2 : aIndiIdK2 = a
    a = aFamDat : aFamDat = aFamDat2 : aFamDat2 = a
    a = aFamId : aFamId = aFamId2 : aFamId2 = a
    a = aNoteDat : aNoteDat = aNoteDat2 : aNoteDat2 = a
    a = aNoteId : aNoteId = aNoteId2 : aNoteId2 = a
    a = aSourDat : aSourDat = aSourDat2 : aSourDat2 = a
    a = aSourId : aSourId = aSourId2 : aSourId2 = a
    a = aObjeDat : aObjeDat = aObjeDat2 : aObjeDat2 = a
    a = aObjeId : aObjeId = aObjeId2 : aObjeId2 = a
    a = aAllId : aAllId = aAllId2 : aAllId2 = a
  End Sub

  Private Sub ReadGedDup(ByVal sGedFile As String, ByVal iOffset As Int32)
    Dim sLine As String
    Dim sRec As String
    Dim Lv0Id As String = ""
    Dim iRec As Int32 = 0
    Dim iPos, I1 As Int32

    iMaxBuf = 30
    ReDim sBuff(iMaxBuf)
    sLine = InitGedRead(sGedFile)
    Do
      If sLine IsNot Nothing Then sLine = sLine.Trim()
      If sLine Is Nothing OrElse sLine.StartsWith("0") Then
        I1 = sBuff(0).IndexOf("@ ")
        If I1 < 2 Then xRef = "" Else xRef = sBuff(0).Substring(2, I1 - 1)
        If xRef <> "" Then aAllId.Add(xRef)
        sRec = ""
        If bRtyp <> 1 AndAlso bRtyp <= 9 Then sRec = String.Join(CStr(GedDup.sLvCs), sBuff, 0, iBuff) & GedDup.sLvCs
        Select Case bRtyp
          Case 0
            If Lv0Id <> sBuff(0) Then
              sRec = DeleteSubLvl(SortGedDataI(sRec.TrimEnd(GedDup.sLvCs)))
              aIndiDat.Add(sRec) : aIndiId.Add(xRef)
              BuildIndiFamArr(0)
              iPos = arrGedDup.BinarySearch(iRec + iOffset)
              If iPos >= 0 Then
                sGedDup(0, iPos) = sRec
                sGedDupId(0, iPos) = xRef
              End If
              iRec += 1 : Lv0Id = sBuff(0)
            End If
          Case 1
            BuildIndiFamArr(1)
          Case 2
            aNoteDat.Add(sRec) : aNoteId.Add(xRef)
          Case 3
            aSourDat.Add(sRec) : aSourId.Add(xRef)
          Case 4
            aObjeDat.Add(sRec) : aObjeId.Add(xRef)
        End Select
        If sLine Is Nothing Then Exit Do
        sFrst = sLine
        bRtyp = FindRtyp()
      ElseIf sLine Like "# [@_A-Z]*" Then
        If iBuff >= iMaxBuf Then
          iMaxBuf += 30
          ReDim Preserve sBuff(iMaxBuf)
        End If
        sBuff(iBuff) = IIf(sLine.EndsWith(",,"), sLine.TrimEnd(","c), sLine)
        iBuff += 1
      End If
      sLine = oFiR.ReadLine()
    Loop
    oFiR.Close()
  End Sub

End Class
