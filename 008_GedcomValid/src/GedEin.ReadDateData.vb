Partial Public Class GedEin

  ''' <summary>
  ''' Third pass for the date conflict view: keeps name and birth/death of every person (aIndiIdK,
  ''' aIndiDatK) and every family record (aFamId, aFamDat), and stores the sorted record text of each
  ''' record number in arrDate into sDate (persons 0.., families from iRecId on).
  ''' </summary>
  Public Sub ReadGedDataDate()
    Dim iI As Integer = -1
    Dim iFa As Integer = -1
    Dim k As Integer
    Dim sMFKeyX As String = ""
    GedVal.aIndiDatK.Clear()
    GedVal.aIndiIdK.Clear()
    GedVal.aFamDat.Clear()
    GedVal.aFamId.Clear()
    Dim sTxt0 As String = InitGedRead(GedVal.sGedFile)
    Do
      If sTxt0 IsNot Nothing Then sTxt0 = sTxt0.Trim()
      If sTxt0 Is Nothing OrElse sTxt0.StartsWith("0") Then
        Select Case bRtyp
          Case 0
            If sMFKeyX <> sBuff(0) Then
              iI += 1
              sMFKeyX = sBuff(0)
              BuildIndiFamArr(0)
              k = GedVal.arrDate.IndexOf(iI)
              If k > -1 Then GedVal.sDate(0, k) = DeleteSubLvl(SortGedDataI(String.Join("¤", sBuff, 0, iBuff)))
            End If
          Case 1
            iFa += 1
            BuildIndiFamArr(1)
            k = GedVal.arrDate.IndexOf(GedVal.iRecId + iFa)
            If k > -1 Then GedVal.sDate(0, k) = CStr(GedVal.aFamDat(GedVal.aFamDat.Count - 1))
        End Select
        If sTxt0 Is Nothing Then Exit Do
        sFrst = sTxt0
        bRtyp = FindRtyp()
      ElseIf sTxt0.Length > 0 Then
        If iBuff >= iMaxBuf Then
          iMaxBuf += 30
          ReDim Preserve sBuff(iMaxBuf)
        End If
        sBuff(iBuff) = sTxt0
        iBuff += 1
      End If
      sTxt0 = GedVal.oFiR.ReadLine()
    Loop
    GedVal.oFiR.Close()
  End Sub

  ''' <summary>
  ''' A family event whose tag (boTag) or TYPE is in the list arr is kept in sDaF(idx) as
  ''' "T|Y;tag;date;text" for the check against the marriage date (5 before, 6 after).
  ''' </summary>
  Private Sub GetTagTypData(ByVal arr As ArrayList, ByVal idx As Integer, ByVal cTyp As Char, ByVal sTag As String, ByVal sDat As String, ByVal boTag As Boolean)
    If arr.BinarySearch(sTag) > -1 Then
      GedVal.sDaF(idx, GedVal.iRecFd) &= CStr(IIf(GedVal.sDaF(idx, GedVal.iRecFd) = "", "", "¤")) & cTyp & ";" & sTag & ";" & sDat & ";" & CStr(IIf(boTag, sTag, "TYPE " & sTag))
      GedVal.boMarrFound = True
    End If
  End Sub

End Class
