' Writes the HTML table rows for a family's children, and supplies helpers that format a person's
' name with its sex marker and that write a partnership's event block. AusKindDaten walks
' OFB.sSortK and opens each row with a numbered name cell through OfbAusImg. It then appends
' dates, options, references and partners through AusKindOption, AusDatumBCDB and
' AusPartnerVonKind, and closes the row with "</td></tr>". AusNameSex builds a name string in one
' of nine layouts. BuildSexValue supplies the sex marker for both the child rows and AusNameSex.
' All four routines read the shared OFB arrays, and FillRefPall(j) runs before a child's or a
' named person's data is read.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.convert
Imports System.math

Partial Public Class AusOfb


  ''' <summary>
  ''' Each of the OFB.iAnzK slots yields one row, and every row is closed at 207 or 213. A slot
  ''' whose index is -1 gets a placeholder row only when bTyp = 1, yet it still uses up its child
  ''' number. sSortE4 and iAnzE4 are read only to find which family number to print.
  ''' </summary>
  Private Sub AusKindDaten(ByVal sSortE4(,) As String, ByVal iAnzE4 As Integer)

    Dim j, i, n6, m6, tc7 As Integer
    Dim boNamePrt, boBez As Boolean, sGivn, sLabel As String
    Dim sNas As String = ""
    Dim sSvA As String = ""
    Dim sSex As String

    Dim sTkL As String = ""
    Dim sNx As String
    Dim sNy As String
    Dim sTx As String
    Dim sTy As String = ""

    ' Four rows by one column, handed to SelectPartner; i is set to 0 before the call and read
    ' afterwards as the number of partners found.
    Dim sPartner(,) As String = New String(3, 0) {}

    ' Prefix, suffix and title are shown only with child surnames on and a name format other than 0, 3 or 6.
    boNamePrt = OFB.boNnamKind AndAlso OFB.bNamFrm <> 0 AndAlso OFB.bNamFrm <> 3 AndAlso OFB.bNamFrm <> 6
    ' Child rows open with the indent cell unless "Entferne Einzug vor Liste der Kinder"; then the name spans its columns.
    Dim sKi0 As String = If(OFB.DfOpt.chkDelChilInd.Checked, "<tr><td>", "<tr><td colspan=2>" & OFB.sSc(0, 43) & "&nbsp;" & OFB.sSc(1, 43) & "</td><td>")
    Dim sKi1 As String = If(OFB.DfOpt.chkDelChilInd.Checked, "</td><td colspan=3>", "</td><td>")

    ' A heading row: an empty indent cell followed by the label lOu(77) spanning the three
    ' remaining columns.
    OfbAus("<tr><td>&nbsp;</td><td colspan=3><span class=""gpn"">" & OFB.lOu(77) & "</span></td></tr>")

    For tc7 = 0 To OFB.iAnzK - 1

      ' Reset for each child before any called routine runs; the bTyp >= 7 partner block at 192
      ' runs only if the flag is still True by then.
      boPart7Aus = True
      ' The sort table holds strings, and Option Strict Off converts them to the integer index; -1
      ' marks a slot with no person entry.
      j = OFB.sSortK(0, tc7)

      If j > -1 Then

        FillRefPall(j)

        ' bSexFrm values of 2 and above suppress the sex marker in child rows.
        If OFB.bSexFrm < 2 Then
          sSex = BuildSexValue(j)
        Else
          sSex = ""
        End If

        sNx = ""
        sNy = ""
        sTx = ""
        ' Prefix (column 27), suffix (column 28) and title (column 56) each get the sSc 39 tags;
        ' the suffix puts its space before the value, while prefix and title put it after.
        If boNamePrt Then
          If OFB.sDaI(27, j).Length > 0 Then sNx = OFB.sSc(0, 39) & OFB.sDaI(27, j) & " " & OFB.sSc(1, 39)
          If OFB.sDaI(28, j).Length > 0 Then sNy = OFB.sSc(0, 39) & " " & OFB.sDaI(28, j) & OFB.sSc(1, 39)
          If OFB.sDaI(56, j).Length > 0 Then sTx = OFB.sSc(0, 39) & OFB.sDaI(56, j) & " " & OFB.sSc(1, 39)
        End If

        sLabel = ""
        sSvA = ""

        sGivn = OFB.sDaI(0, j)

        ' With no given name and bDaI(8, j) = 3, the row shows only the surname in the sSc 7 tags
        ' plus the sex marker; such entries also skip every detail at 132.
        If sGivn = "" AndAlso OFB.bDaI(8, j) = 3 Then
          OfbAusImg(sKi0 & OFB.sSc(0, 43) & AusKindNr(tc7 + 1) & OFB.sSc(1, 43) &
                                    sKi1 & OFB.sSc(0, 43) & OFB.sSc(0, 7) & OFB.sDaI(1, j) & OFB.sSc(1, 7) & sSex)
        Else

          If OFB.sDaI(55, j).Length > 0 Then
            If OFB.boRufInNam Then
              ' Replace marks every occurrence of the call name. For example, given names "Anna
              ' Maria" with call name "Maria" become sSc(0,8) & "Anna " & sSc(0,9) & "Maria" &
              ' sSc(1,9) & sSc(1,8).
              sGivn = OFB.sSc(0, 8) & sGivn.Replace(OFB.sDaI(55, j), OFB.sSc(0, 9) & OFB.sDaI(55, j) & OFB.sSc(1, 9)) & OFB.sSc(1, 8)
            End If
          End If

          If OFB.boAltNamInKlam AndAlso OFB.sDaI(58, j).Length > 0 Then
            sGivn = sGivn & OFB.sDaI(58, j)
          End If

          ' iDaI(2, j) and iDaI(1, j) hold 1-based entry numbers, and 0 means none; the second is
          ' tried only when the first yields no surname. The child's surname is shown only if it
          ' differs: if the looked-up surname is "Huber", a child "Huber" gets no label and a
          ' child "Maier" gets one.
          If OFB.boNnamKindElt Then

            If OFB.iDaI(2, j) > 0 Then sSvA = OFB.sDaI(1, OFB.iDaI(2, j) - 1)

            If sSvA = "" AndAlso OFB.iDaI(1, j) > 0 Then sSvA = OFB.sDaI(1, OFB.iDaI(1, j) - 1)

            If sSvA <> "" AndAlso sSvA <> OFB.sDaI(1, j) Then

              sLabel = OFB.sSc(0, 7) & OFB.sDaI(1, j) & OFB.sSc(1, 7)

            End If

          ElseIf OFB.boNnamKind Then

            ' In this branch the surname is always shown, with the title placed in front of it.
            sLabel = sTx & OFB.sSc(0, 7) & OFB.sDaI(1, j) & OFB.sSc(1, 7)
            If OFB.boAltNamInKlam AndAlso OFB.sDaI(59, j).Length > 0 Then sLabel = sLabel & OFB.sDaI(59, j)

          End If

          If sLabel = "" Then
            sNas = sGivn
          Else
            ' Layouts 0 to 2 give "Given Surname"; all others give "Surname, Given".
            If OFB.bNamFrm1Z < 3 Then
              sNas = sGivn & " " & sLabel
            Else
              sNas = sLabel & ", " & sGivn
            End If
          End If

          OfbAusImg(sKi0 & OFB.sSc(0, 43) & AusKindNr(tc7 + 1) & OFB.sSc(1, 43) &
                                    sKi1 & OFB.sSc(0, 43) & sNx & sNas & sNy & sSex)
        End If

        ' Only the first family of the entry whose CHIL lines hold the child (sDaI 54) gets its 1-based number written,
        ' and that number is stored for the child's partner entry.
        If OFB.boTyp48 AndAlso iAnzE4 > 1 Then
          For i = 0 To iAnzE4 - 1
            ' Column 54 is a "¤"-separated list compared by exact match, and only the first hit
            ' counts. A match at i = 1 writes sSign(4) & "2" and stores 2 in iSortP4(1, …) for the
            ' partner entry whose column 2 is j.
            If Array.IndexOf(OFB.sDaI(54, j).Split("¤"c), sSortE4(0, i)) > -1 Then
              OfbAus(", " & OFB.Base.InsDat(OFB.sNamLn(2), OFB.sSign(4) & (i + 1), "", "", ""))
              If OFB.boVzAhnPart Then
                For n6 = 0 To OFB.iAnzP - 1
                  If OFB.iSortP4(2, n6) = j Then
                    OFB.iSortP4(1, n6) = i + 1
                    Exit For
                  End If
                Next
              End If
              Exit For
            End If
          Next
        End If

        ' Entries with bDaI(8, j) = 3 receive no details; at most their database id is added.
        If OFB.bDaI(8, j) <> 3 Then

          If OFB.boOutCh Then SelectMedienI(OFB.iDaI(0, j), 2)

          ' Further descriptions are selected only when iRecBeI > 0, whatever boBezKind says.
          boBez = OFB.boBezKind AndAlso OFB.iRecBeI > 0

          If boBez Then SelectWeiBez(j, OFB.iRecBeI, OFB.iBeI, OFB.bBeI)

          If OFB.bTyp = 1 Then

            If OFB.boKindKomp Then
              ' Test, ob KindverweisId angeschlossen
              GetRefIdPK1(j, Not OFB.boPartLnr, sTkL, sTy)

              ' When GetRefIdPK1 returns both strings empty, the full detail set is written
              ' inline. The Not boBez test keeps the descriptions from being selected a second
              ' time after 138. Otherwise the compact set is written, followed by the "G" and "E"
              ' references.
              If sTkL.Length = 0 AndAlso sTy.Length = 0 Then
                If OFB.boWeiBez AndAlso Not boBez AndAlso OFB.iRecBeI > 0 Then SelectWeiBez(j, OFB.iRecBeI, OFB.iBeI, OFB.bBeI)
                AusKindOption(j, OFB.boDf(0, 24), 39)
                AusDatumBCDB(j, True, False, True, ", ", False, True)
                AusKindOption(j, OFB.boDf(0, 15), 24)
                AusPersonDaten(j, 3)
                FillRefVerzP(j, 2)
              Else
                AusDatumBCDB(j, OFB.boZdKind, False, boBez, ", ", False, False)
                AusKindOption(j, OFB.boCausKind, 24)
                AusKindOption(j, OFB.boReliKind, 21)
                AusKindOption(j, OFB.boOccuKind, 16)
                AusKindOption(j, OFB.boNoteKind, 17)
                If OFB.iRecSi > 0 AndAlso OFB.boSpGpKind Then AusSpGroupI(OFB.iDaI(0, j), ", ", True, True, False)
                If OFB.boAdoKind Then AusAdop(j, True, ", ")
                If sTy.Length > 0 Then Ofb1AusB("G"c, sTy)
                If sTkL.Length > 0 Then Ofb1AusB("E"c, sTkL)
              End If
            Else
              ' The same compact sequence as 154–160, but the reference to the child's own entry
              ' comes from AusRefIdP instead of Ofb1AusB.
              AusDatumBCDB(j, OFB.boZdKind, False, boBez, ", ", False, False)
              AusKindOption(j, OFB.boCausKind, 24)
              AusKindOption(j, OFB.boReliKind, 21)
              AusKindOption(j, OFB.boOccuKind, 16)
              AusKindOption(j, OFB.boNoteKind, 17)
              If OFB.iRecSi > 0 AndAlso OFB.boSpGpKind Then AusSpGroupI(OFB.iDaI(0, j), ", ", True, True, False)
              If OFB.boAdoKind Then AusAdop(j, True, ", ")
              AusRefIdP(j, ", ", Not OFB.boPartLnr, False)
            End If

            If OFB.boEheKind Then

              i = 0
              SelectPartner(j, sPartner, i, True)
              If i > 0 Then

                AusPartnerVonKind(j, sPartner, i)
              End If

            End If

          Else ' Typ 2

            ' Every bTyp other than 1 takes this branch.
            AusAddPersGrp24(j, 2, "", IsAllKomp4(j), boBez, False)

          End If

          ' A second partner pass with its own array and counter; whether anything is written
          ' depends on OFB.iAnzF > 0, not on m6.
          If OFB.bTyp >= 7 AndAlso OFB.boEheKind AndAlso boPart7Aus Then
            m6 = 0
            Dim sPartner7(3, 0) As String
            SelectPartner(j, sPartner7, m6, False)
            If OFB.iAnzF > 0 Then
              AusPartnerVonKind(j, sPartner7, m6)
            End If
          End If

        ElseIf boOutDbId Then

          AusDbId(j, "I"c, True, ", ")

        End If

        OfbAus(OFB.sSc(1, 43) & "</td></tr>")

      ElseIf OFB.bTyp = 1 Then

        ' The placeholder row for a missing entry shows the child number and the text lOu(300).
        OfbAusImg(sKi0 & OFB.sSc(0, 43) & AusKindNr(tc7 + 1) & OFB.sSc(1, 43) &
                                    sKi1 & OFB.sSc(0, 43) & OFB.lOu(300))
        OfbAus(OFB.sSc(1, 43) & "</td></tr>")

      End If
    Next

    ' Media gathered while the children were written are output once, after the last row.
    If OFB.iRecMed > 0 Then
      AusMedien("O"c, False)
    End If

  End Sub

  ''' <summary>
  ''' iDf is the sDaI column to print. The label index n7 maps 17→16, 39→17, 16→2 and 21→6, and
  ''' anything else, which means 24 here, maps to 7. A leading "&lt;br&gt;" is cut from the label
  ''' because each branch supplies its own separator. Nothing is written unless NoDsChild allows it.
  ''' </summary>
  Private Sub AusKindOption(ByVal idx As Integer, ByVal boSelected As Boolean,
                            ByVal iDf As Integer)

    If NoDsChild(idx, boSelected, iDf) Then

      Dim n7 As Integer = IIf(iDf = 17, 16, IIf(iDf = 39, 17, IIf(iDf = 16, 2, IIf(iDf = 21, 6, 7))))
      Dim sT As String = OFB.sNam(n7)
      If sT.StartsWith("<br>") Then sT = sT.Substring(4)
      Dim sU As String
      Select Case OFB.bTyp
        Case 3
          ' Type 3 uses one generic format for every column, starting with a line break or a comma
          ' depending on chkNewLineK.
          OfbAus(IIf(OFB.DfOpt.chkNewLineK.Checked, "<br>", ", ") & sT & OFB.sSc(0, iDf) & OFB.sDaI(iDf, idx) & OFB.sSc(1, iDf))
        Case Else
          Select Case iDf
            Case 24
              sU = OFB.sDaI(24, idx)
              ' The diagnosis key is removed before the empty test, so a value that held only the
              ' key produces no output.
              If OFB.boDelDiaKey Then sU = sU.Replace(OFB.sDiaKey, "").Trim
              If sU.Length > 0 Then
                sU = ", " & sT & OFB.sSc(0, 24) & sU & OFB.sSc(1, 24)
                If OFB.boFontDf Then sU = OFB.sSc(0, 17) & sU & OFB.sSc(1, 17)
                OfbAus(sU)
              End If
            Case 21
              If OFB.sDaI(21, idx).Length > 0 Then
                If OFB.boFontDf Then
                  ' Religion uses the sSc 30 tags and occupation (column 16) uses sSc 31, not the
                  ' tags of their own column numbers. With boFontDf the comma moves inside the
                  ' tags.
                  OfbAusRef(OFB.sSc(0, 30) & ", " & sT & OFB.sDaI(21, idx) & OFB.sSc(1, 30))
                Else
                  OfbAusRef(", " & sT & OFB.sSc(0, 30) & OFB.sDaI(21, idx) & OFB.sSc(1, 30))
                End If
              End If
            Case 39
              If OFB.sDaI(39, idx).Length > 0 Then
                ' Column 39 is joined with a space rather than a comma, and its value uses the sSc
                ' 40 tags.
                sU = " " & sT & OFB.sSc(0, 40) & OFB.sDaI(39, idx) & OFB.sSc(1, 40)
                If OFB.boFontDf Then sU = OFB.sSc(0, 17) & sU & OFB.sSc(1, 17)
                OfbAus(sU)
              End If
            Case 17
              If OFB.sDaI(17, idx).Length > 0 Then
                If OFB.boFontDf Then
                  OfbAusRef(OFB.sSc(0, 17) & ", " & sT & OFB.sDaI(17, idx) & OFB.sSc(1, 17))
                Else
                  OfbAusRef(", " & sT & OFB.sSc(0, 17) & OFB.sDaI(17, idx) & OFB.sSc(1, 17))
                End If
              End If
            Case 16
              If OFB.sDaI(16, idx).Length > 0 Then
                If OFB.boFontDf Then
                  OfbAusRef(OFB.sSc(0, 31) & ", " & sT & OFB.sDaI(16, idx) & OFB.sSc(1, 31))
                Else
                  OfbAusRef(", " & sT & OFB.sSc(0, 31) & OFB.sDaI(16, idx) & OFB.sSc(1, 31))
                End If
              End If
          End Select
      End Select

    End If

  End Sub

  ''' <summary>
  ''' Returns the formatted name instead of writing it. gp chooses the tag slots: gp = 3 uses 7 and
  ''' 8 like the child rows, and other values use 1+gp for the surname and 4+gp for the given name,
  ''' so gp = 0 gives slots 1 and 4. The flags turn on the sex marker (boG), call name (boR), column
  ''' 39 (boK, with boDf), source (boS) and alternative names (boA).
  ''' </summary>
  Private Function AusNameSex(ByVal j As Integer, ByVal gp As Integer, ByVal frm As Integer,
                              ByVal boDf As Boolean, ByVal boNl As Boolean, ByVal boG As Boolean, ByVal boK As Boolean,
                              ByVal boR As Boolean, ByVal boS As Boolean, ByVal boA As Boolean) As String

    FillRefPall(j)

    ' Entry kinds 2 and 3 keep only the sex marker. The parameters are ByVal, so the caller's
    ' flags are not changed.
    If OFB.bDaI(8, j) = 2 OrElse OFB.bDaI(8, j) = 3 Then
      boA = False
      boDf = False
      boK = False
      boR = False
      boS = False
      boG = True
    End If

    Dim sNl As String = IIf(boNl AndAlso (boG OrElse boK), "<br>", "")
    Dim sGiLfd As String
    Dim sGi As String
    Dim sGiK As String
    If gp = 3 Then
      sGiLfd = IIf(OFB.sDaI(56, j).Length > 0, OFB.sSc(0, 39) & OFB.sDaI(56, j) & OFB.sSc(1, 39), "") & OFB.sSc(0, 7) & OFB.sDaI(1, j) & OFB.sSc(1, 7)
      sGi = IIf(OFB.sDaI(0, j).Length > 0, OFB.sSc(0, 8) & OFB.sDaI(0, j) & OFB.sSc(1, 8), "")
    Else
      sGiLfd = IIf(OFB.sDaI(56, j).Length > 0, OFB.sSc(0, 39) & OFB.sDaI(56, j) & OFB.sSc(1, 39), "") & OFB.sSc(0, 1 + gp) & OFB.sDaI(1, j) & OFB.sSc(1, 1 + gp)
      sGi = IIf(OFB.sDaI(0, j).Length > 0, OFB.sSc(0, 4 + gp) & OFB.sDaI(0, j) & OFB.sSc(1, 4 + gp), "")
    End If
    sGiK = IIf(OFB.sDaI(27, j).Length > 0, OFB.sSc(0, 39) & OFB.sDaI(27, j) & OFB.sSc(1, 39), "")
    Dim sNaK As String = IIf(OFB.sDaI(28, j).Length > 0, OFB.sSc(0, 39) & OFB.sDaI(28, j) & OFB.sSc(1, 39), "")

    Dim sNa As String = ""
    Dim sLabel As String = ""
    If boG AndAlso OFB.bSexFrm < 2 Then sNa = BuildSexValue(j)
    ' A call name found inside the given names is marked there. Otherwise it is appended after
    ' sNam(31), but only for gp 0 or 1, and only with boRufSep or without boRufInNam.
    If boR AndAlso OFB.sDaI(55, j).Length > 0 Then
      If OFB.boRufInNam AndAlso sGi.IndexOf(OFB.sDaI(55, j)) > -1 Then
        sGi = sGi.Replace(OFB.sDaI(55, j), OFB.sSc(0, 9) & OFB.sDaI(55, j) & OFB.sSc(1, 9))
      ElseIf OFB.boRufSep OrElse Not OFB.boRufInNam Then
        If gp < 2 Then sNa &= " " & OFB.sNam(31) & OFB.sDaI(55, j)
      End If
    End If
    If boK Then
      If boDf AndAlso 0 < OFB.sDaI(39, j).Length Then
        sLabel = " " & OFB.sNam(17) & OFB.sSc(0, 40) & OFB.sDaI(39, j) & OFB.sSc(1, 40)
        If OFB.boFontDf Then
          sLabel = OFB.sSc(0, 17) & sLabel & OFB.sSc(1, 17)
        End If
        ' sLabel stays set after this block; layouts 3 to 5 use it to decide on the comma when boG
        ' is off.
        sNa &= sLabel
      End If
    End If
    If sNa.Length > 0 Then
      If boNl Then sNa = "<br>" & sNa
    End If
    If boA Then
      If OFB.sDaI(58, j).Length > 0 Then sGi = sGi & OFB.sDaI(58, j)
      If OFB.sDaI(59, j).Length > 0 Then sGiLfd = sGiLfd & OFB.sDaI(59, j)
    End If

    Dim sT As String
    ' Layouts 0–2 put the given name first, 3–5 put the surname first and add a comma, and 6–8
    ' split the name over two lines; any other frm yields an empty string. For frm 3, "Huber" and
    ' "Anna" give the tagged "Huber" & ", " & the tagged "Anna".
    Select Case frm
      Case 0 : sT = sGi & " " & sGiLfd & sNa
      Case 1 : sT = IIf(sGiK.Length > 0, sGiK, "") & sGi & " " & sGiLfd & sNaK & sNa
      Case 2 : sT = sGi & " " & sGiK & sGiLfd & sNaK & sNa
      Case 3 : sT = sGiLfd & IIf(sGi.Length > 0 OrElse (sLabel.Length > 0 AndAlso Not boG), ", ", "") & sGi & sNa
      Case 4 : sT = sGiLfd & sNaK & IIf((sGiK & sGi).Length > 0 OrElse (sLabel.Length > 0 AndAlso Not boG), ", ", "") & sGiK & sGi & sNa
      Case 5 : sT = IIf(sGiK.Length > 0, sGiK, "") & sGiLfd & sNaK & IIf(sGi.Length > 0 OrElse (sLabel.Length > 0 AndAlso Not boG), ", ", "") & sGi & sNa
      Case 6 : sT = sGiLfd & "<br>" & sGi & sNa
      Case 7 : sT = sGiLfd & sNaK & "<br>" & IIf(sGiK.Length > 0, sGiK, "") & sGi & sNa
      Case 8 : sT = IIf(sGiK.Length > 0, sGiK, "") & sGiLfd & sNaK & "<br>" & sGi & sNa
      Case Else : sT = ""
    End Select

    If boS AndAlso OFB.sDaI(23, j).Length > 0 Then

      ' A comma goes before the source only when sNam(10) is empty, NoKomma returns False and the
      ' name does not end with ")".
      Dim sU As String = IIf(OFB.sNam(10).Length = 0 AndAlso Not OFB.Ged.NoKomma(OFB.sDaI(23, j), 2), ", ", "")
      If sU = ", " AndAlso sT.EndsWith(")") Then sU = ""
      Dim sV As String = OFB.sDaI(23, j).Replace("<br>", "")
      Dim sFmt5 As String = "  <span class=""sup""> <a "
      ' After an image marker, the two leading spaces of the source superscript are dropped.
      If sNa.StartsWith(" <img ") AndAlso sV.StartsWith(sFmt5) Then sV = "<span class=""sup""><a " & sV.Substring(sFmt5.Length)
      ' Cutting the last 8 characters removes " </span>", so "…</a> </span>" becomes
      ' "…</a></span>&nbsp;".
      If sV.EndsWith("</a> </span>") Then sV = sV.Substring(0, sV.Length - 8) & "</span>&nbsp;"

      sT &= sU & OFB.sNam(10).Replace("<br>", "") & sV & OFB.sNamSo(0)

    End If

    ' Entry kind 3 may get sSign(2) and the database id. The id is column 26 without its first
    ' bNam2(0) characters, and the id alone is also added for bTyp 9.
    If OFB.bDaI(8, j) = 3 Then
      If OFB.boDaI(4, j) Then sT &= ", " & OFB.sSign(2)
      If boOutDbId Then sT &= ", " & OFB.sNam(3).Replace("<br>", "") & OFB.sSc(0, 13) & OFB.sDaI(26, j).Substring(OFB.bNam2(0)) & OFB.sSc(1, 13) & OFB.sNam2(0)
    ElseIf OFB.bTyp = 9 AndAlso boOutDbId Then
      sT &= ", " & OFB.sNam(3).Replace("<br>", "") & OFB.sSc(0, 13) & OFB.sDaI(26, j).Substring(OFB.bNam2(0)) & OFB.sSc(1, 13) & OFB.sNam2(0)
    End If

    ' With bTitl = 3 the title in column 72 is placed before the whole name, ahead of any prefix.
    If OFB.bTitl = 3 AndAlso OFB.sDaI(72, j).Length > 0 Then
      sT = OFB.sDaI(72, j) & " " & sT
    End If

    Return sT

  End Function

  ''' <summary>
  ''' "M" and "F" map to sSex(0) and sSex(1), and any other non-empty code is inserted into the
  ''' sSex(2) template with sFill after it; an empty code gives "". boPrntFont forces this mapping,
  ''' while bSexFrm = 0 otherwise gives " (code)" in the sSc 10 tags with sFill inside, so "M"
  ''' becomes " " &amp; sSc(0,10) &amp; "(M)" &amp; sSc(1,10).
  ''' </summary>
  Function BuildSexValue(ByVal idx As Integer, Optional ByVal sFill As String = "") As String

    Dim sNx As String = ""

    If OFB.boPrntFont Then
      Select Case OFB.sDaI(63, idx)
        Case "M" : sNx = OFB.sSex(0)
        Case "F" : sNx = OFB.sSex(1)
        Case Else : If OFB.sDaI(63, idx) <> "" Then sNx = OFB.Base.InsDat(OFB.sSex(2), OFB.sDaI(63, idx), "", "", "") & sFill
      End Select
    Else
      If OFB.bSexFrm = 0 Then
        If OFB.sDaI(63, idx) <> "" Then sNx = " " & OFB.sSc(0, 10) & "(" & OFB.sDaI(63, idx) & ")" & sFill & OFB.sSc(1, 10)
      Else
        Select Case OFB.sDaI(63, idx)
          Case "M" : sNx = OFB.sSex(0)
          Case "F" : sNx = OFB.sSex(1)
          Case Else : If OFB.sDaI(63, idx) <> "" Then sNx = OFB.Base.InsDat(OFB.sSex(2), OFB.sDaI(63, idx), "", "", "") & sFill
        End Select
      End If
    End If

    Return sNx

  End Function

  ''' <summary>
  ''' bCatO = 2 reads row 1 of boDf and bOutF and turns off further descriptions. The date is
  ''' written first; the optional fields follow only when boDaF(5, j) is set, in the order given by
  ''' bOutF(ix, …).
  ''' </summary>
  Private Sub AusPartnerschaftDaten(ByVal j As Integer, ByVal sT As String, Optional ByVal bCatO As Integer = 0)

    Dim boSvL As Boolean = False
    Dim boWb As Boolean = OFB.boWeiBez AndAlso OFB.iRecBeF > 0 AndAlso bCatO < 2
    Dim ix As Integer = IIf(bCatO = 2, 1, bCatO)
    If boWb Then SelectWeiBez(j, OFB.iRecBeF, OFB.iBeF, OFB.bBeF)

    AusDatumMD(j, OFB.boDf(ix, 12), boWb, sT, "", "<br>")

    If OFB.boDaF(5, j) Then

      ' The separator starts as "<br>" unless sVoD already begins with one, and for type 4/8 it
      ' starts empty when boPrt is False; boPrt is cleared afterwards.
      sT = IIf(OFB.sVoD.StartsWith("<br>"), "", "<br>")
      If OFB.boTyp48 AndAlso Not OFB.boPrt Then sT = ""

      If OFB.boFontDf Then OfbAus(OFB.sSc(0, 17))
      OFB.boPrt = False
      For jx = 0 To OFB.bAnzOutF - 1
        ' After a description item (cases 2 and 3) the next separator is sTrS; otherwise
        ' Adjust_sTCm prepares sT. Cases 4 to 6 set the flag back to False.
        If boSvL Then
          sT = OFB.sTrS
        Else
          Adjust_sTCm(sT)
        End If
        Select Case OFB.bOutF(ix, jx)
          Case 0
          Case 1
            If OFB.iRecSf > 0 Then
              AusSpGroupF(OFB.iDaF(0, j), sT, boSvL, False)
            End If
          Case 2
            If OFB.sDaF(8, j).Length > 0 Then
              Adjust_sTrS(sT)
              AusWeiBezStd(sT & OFB.sNam(23), 32, OFB.sDaF(8, j), 7, "")
              boSvL = True
            End If
          Case 3
            If OFB.sDaF(9, j).Length > 0 Then
              Adjust_sTrS(sT)
              AusWeiBezStd(sT & OFB.sNam(15), 32, OFB.sDaF(9, j), 7, "")
              boSvL = True
            End If
          Case 4
            If OFB.sDaF(12, j).Length > 0 AndAlso Not boSouFam Then
              OfbAusRef(sT & OFB.sNam(26) & OFB.sDaF(12, j) & OFB.sNamSo(3))
              boSvL = False
            End If
          Case 5
            If OFB.sDaF(6, j).Length > 0 Then
              ' Notes use sTrN as their separator whenever it is non-empty.
              sT = IIf(OFB.sTrN.Length = 0, sT, OFB.sTrN)
              OfbAusRef(sT & OFB.sNam(24) & OFB.sDaF(6, j) & OFB.sNamNo(1))
              boSvL = False
            End If
          Case 6
            If 0 < OFB.sDaF(18, j).Length Then
              ' The separator is left out when the sNam(0) label already begins with a line break.
              OfbAus(IIf(OFB.sNam(0).StartsWith("<br>"), "", sT) & OFB.sNam(0) & OFB.sSc(0, 20) & OFB.sDaF(18, j) & OFB.sSc(1, 20))
              boSvL = False
            End If
        End Select
      Next
      If boWb Then AusWeiBezF(9, "")
      If OFB.boMedAus Then
        If OFB.iRecMeImbF > 0 Then SelectMedienImbF(OFB.iDaF(0, j))
        If OFB.iRecMeF > 0 Then
          If OFB.bTyp = 4 Then
            ' In type 4 the family media are selected only when sSortP(3, iLfdNr - 1) is even, and
            ' in type 2 only for bCatO = 0.
            If OFB.sSortP(3, OFB.iLfdNr - 1) Mod 2 = 0 Then SelectMedienF(OFB.iDaF(0, j))
          ElseIf OFB.bTyp <> 2 OrElse (OFB.bTyp = 2 AndAlso bCatO = 0) Then
            SelectMedienF(OFB.iDaF(0, j)) ' written by AusPartner4 after the partner row
          End If
        End If
      End If
      If OFB.boFontDf Then OfbAus(OFB.sSc(1, 17))
    End If
  End Sub

End Class
