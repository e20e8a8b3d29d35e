' Writes the text for dates with places, their additions and signs, plus relation-to-parents,
' miscellaneous, database-ID and last-mention entries, as HTML fragments. The date writers take a
' row index into the OFB tables (sDaI for individuals, sDaF or sDaF1 for families). They join date
' and place, add age, notes and additions, wrap the result in an OFB.sSc opening/closing pair and
' pass it to OfbAus, OfbAusImg, OfbAusImgRef or an AusWeiBez writer. All three date writers read
' boOvD to order place and date, and use ModPlace and BuildKiElNam to prepare their text.
Imports System.Math

Partial Public Class AusOfb

#Region "Deklarationen"


  ''' <summary>
  ''' Read by all three date writers; when True the place comes before the date and is passed
  ''' through ModPlace first, otherwise the date comes first.
  ''' </summary>
  Private boOvD As Boolean

#End Region ' Deklarationen

#Region "public Sub AusDatumZfI(ByVal j As Integer, ByVal bErT As Integer, ByVal bCol As Integer, ByVal boZf As Boolean, ByVal boBe As Boolean, ByVal trz As String)"
  ''' <summary>
  ''' Writes one individual event from row j; bErT chooses the date column (45+bErT), the sign and
  ''' the sSc wrapper (22+bErT), and bCol is the place column. boRt appends sDaI(21,j) after the
  ''' text, and boSign writes the sign even when there is no text.
  ''' </summary>
  Private Sub AusDatumZfI(ByVal j As Integer, ByVal bErT As Integer, ByVal bCol As Integer, ByVal boZf As Boolean, ByVal boBe As Boolean, ByVal trz As String,
                          Optional ByVal boRt As Boolean = False, Optional ByVal boSign As Boolean = False)
    ' Ausgabe Tag, Monat, Jahr mit Zusätzen
    Dim wtx, btx, stx As String, iBldNr As Integer
    Dim boBildDat As Boolean = False

    ' Chooses which boDaI flag decides the month-and-year-only case: column 2 for bErT 0 or 1,
    ' column 3 for bErT 2 and above.
    Dim k As Integer = IIf(bErT <= 1, 2, 3)
    Dim boNurMonJahr = OFB.bDaI(8, j) = 9 AndAlso OFB.boDaI(k, j) AndAlso OFB.boDs1(4)

    ' Event kind 3 writes nothing at all for individuals.
    If OFB.bDaI(8, j) = 3 Then
      Exit Sub
    Else
      wtx = OFB.sDaI(45 + bErT, j)
      ' Kind 2, or month-and-year-only with boDs1(3) set, drops the place completely.
      If OFB.bDaI(8, j) = 2 OrElse (boNurMonJahr AndAlso OFB.boDs1(3)) Then
        stx = ""
      Else
        stx = OFB.sDaI(bCol + 1, j)
        If 0 < stx.Length Then
          ' In month-and-year-only mode the place is replaced by the text lOu(114), unless the
          ' date text already is that text, so it never appears twice.
          If boNurMonJahr Then
            If wtx = OFB.lOu(114) Then
              stx = ""
            Else
              stx = OFB.lOu(114)
            End If
          Else
            ' The addition column comes from the place column, e.g. bCol 6 gives 40 + 6\3 = 42.
            iBldNr = 40 + bCol \ 3
            If boZf AndAlso OFB.sDaI(iBldNr, j).Length > 0 Then
              If OFB.boFontDf Then
                stx = stx & OFB.sSc(0, 17) & OFB.sDaI(iBldNr, j) & OFB.sSc(1, 17)
              Else
                stx += OFB.sDaI(iBldNr, j)
              End If
            End If
          End If
        End If
      End If
      If boOvD Then ' Ort vor Datum
        ' The separating space is added only when both date and place are non-empty, so a missing
        ' part leaves no stray blank.
        btx = ModPlace(stx) & IIf(0 < wtx.Length AndAlso 0 < stx.Length, " ", "") & wtx
      Else
        btx = wtx & IIf(0 < wtx.Length AndAlso 0 < stx.Length, " ", "") & stx
      End If
      ' Age text is added only for bErT 2.
      If bErT = 2 Then btx &= AgeTxt(OFB.sDaI(bCol, j), OFB.boDaI(3, j), j)
      If boRt AndAlso (Not OFB.bDaI(8, j) = 2 AndAlso Not OFB.bDaI(8, j) = 3) Then
        ' Even with boRt, sDaI(21,j) is left out for kind 9 when boDs1(1) and boDaI(2,j) are both
        ' set.
        If Not (OFB.bDaI(8, j) = 9 AndAlso OFB.boDs1(1) AndAlso OFB.boDaI(2, j)) Then
          btx &= IIf(btx.Length > 0, ", ", "") & OFB.sDaI(21, j)
        End If
      End If
      If OFB.boDaI(5, j) Then
        boBildDat = True
        ' A second addition, at column 32 + bCol\3, is written only when boDaI(5,j) is set; that
        ' flag also allows the AusWeiBezI call at the end.
        iBldNr = 32 + bCol \ 3
        If boZf AndAlso OFB.sDaI(iBldNr, j).Length <> 0 Then
          If OFB.boFontDf Then
            btx &= OFB.sSc(0, 17) & IIf(btx.Length > 0, ", ", "") & OFB.sDaI(iBldNr, j) & OFB.sSc(1, 17)
          Else
            btx &= IIf(btx.Length > 0 AndAlso Not OFB.Ged.NoKomma(OFB.sDaI(iBldNr, j), 2), ", ", "") & OFB.sDaI(iBldNr, j)
          End If
        End If
      End If

      If bErT = 2 AndAlso OFB.chkDiaDef.Checked Then
        ' When the marker OFB.sDiaKey is found in the joined note columns (24, and 35 or 17 when
        ' their boxes are checked), bErT 2 becomes 8. The sign and wrapper then come from index 8
        ' and 30 instead of 2 and 24.
        If -1 < (OFB.sDaI(24, j) & IIf(OFB.chkDiaDf1.Checked, OFB.sDaI(35, j), "") & IIf(OFB.chkDiaDf2.Checked, OFB.sDaI(17, j), "")).IndexOf(OFB.sDiaKey) Then
          bErT = 8
        End If
      End If

      wtx = trz & OFB.sSign(bErT)
      If 0 < btx.Length Then
        OfbAusImgRef(wtx & OFB.sSc(0, 22 + bErT) & btx & OFB.sSc(1, 22 + bErT))
        wtx = ""
      Else
        ' AndAlso binds tighter than OrElse, so this means (bErT 2 with boDaI(4,j)) or boSign; in
        ' those cases the sign alone is written with &nbsp;.
        If bErT = 2 AndAlso OFB.boDaI(4, j) OrElse boSign Then
          OfbAusImgRef(wtx & "&nbsp;")
          wtx = ""
        End If
      End If

      If boBildDat Then
        If boBe AndAlso OFB.boWeiBez Then
          If 0 < OFB.iRecBeI Then
            ' wtx is empty here if the sign was already written; otherwise the sign prefix is
            ' passed on so AusWeiBezI can write it.
            AusWeiBezI(bErT, wtx)
          End If
        End If
      End If

    End If

  End Sub ' AusDatumZfI
#End Region ' public Sub AusDatumZfI(ByVal j As Integer, ByVal bErT As Integer, ByVal bCol As Integer, ByVal boZf As Boolean, ByVal trz As String)

#Region "public Sub AusDatumZfF(ByVal j As Integer, ByVal bErT As Integer, ByVal bCol As Integer, ByVal boZf As Boolean, ByVal boBe As Boolean,"
  ''' <summary>
  ''' Family version of AusDatumZfI for row j of sDaF; sTd is appended after the sign. With boZf2
  ''' the date and place are skipped, and only the addition and its follow-up output are written.
  ''' </summary>
  Private Sub AusDatumZfF(ByVal j As Integer, ByVal bErT As Integer, ByVal bCol As Integer, ByVal boZf As Boolean, ByVal boBe As Boolean,
                          ByVal trz As String, Optional ByVal sTd As String = "", Optional ByVal boZf2 As Boolean = False)
    ' Ausgabe Tag, Monat, Jahr mit Zusätzen
    Dim wtx, btx, SrcBez As String
    Dim ztx As String = ""
    Dim iBldNr, iBez As Integer
    Dim boBildDat As Boolean = False
    Dim boNurMonJahr = OFB.bDaF(4, j) = 9 AndAlso OFB.boDaF(2, j) AndAlso OFB.boDs1(4)

    ' Sign index: 9 for bErT 4 with boDaF(6,j); otherwise bErT, plus 2 when boDaF(0,j) is False
    ' (e.g. bErT 5 gives 7).
    Dim iSignNr As Integer = IIf(bErT = 4 AndAlso OFB.boDaF(6, j), 9, bErT + IIf(OFB.boDaF(0, j), 0, 2))
    ' The PrepSourFam text is added only when sDaF(12,j) has text, boSouFam is set, the event is
    ' not kind 3 and boPrt is off.
    Dim sFNam As String = IIf(0 < OFB.sDaF(12, j).Length AndAlso boSouFam AndAlso Not OFB.bDaF(4, j) = 3 AndAlso Not OFB.boPrt, PrepSourFam(j), "")
    Dim fnTx = OFB.sDaF(23, j)

    ' Kind 3 writes only the sign (6 or 4), the fnTx text, the family text and sTd, and only when
    ' bErT is 4.
    If OFB.bDaF(4, j) = 3 Then ' Veranstaltung
      If bErT = 4 Then OfbAusImgRef(trz & OFB.sSign(IIf(OFB.boDaF(6, j), 6, 4)) & fnTx & sFNam & "&nbsp;" & sTd)
    Else
      If boZf2 Then
        wtx = ""
      Else
        btx = OFB.sDaF(11 + bErT, j)
        If OFB.bDaF(4, j) = 2 OrElse (boNurMonJahr AndAlso OFB.boDs1(3)) Then
          SrcBez = ""
        Else
          SrcBez = OFB.sDaF(bCol + 1, j)
          If 0 < SrcBez.Length Then
            If boNurMonJahr Then
              If btx = OFB.lOu(114) Then
                SrcBez = ""
              Else
                SrcBez = OFB.lOu(114)
              End If
            Else
              ' The addition column here is 13 + bCol\3, and the date column is 11 + bErT.
              iBldNr = 13 + bCol \ 3
              If boZf AndAlso OFB.sDaF(iBldNr, j).Length > 0 Then
                If OFB.boFontDf Then
                  SrcBez = SrcBez & OFB.sSc(0, 17) & OFB.sDaF(iBldNr, j) & OFB.sSc(1, 17)
                Else
                  SrcBez += OFB.sDaF(iBldNr, j)
                End If
              End If
            End If
          End If
        End If
        If boOvD Then ' Ort vor Datum
          wtx = ModPlace(SrcBez) & IIf(0 < btx.Length AndAlso 0 < SrcBez.Length, " ", "") & btx
        Else
          wtx = btx & IIf(0 < btx.Length AndAlso 0 < SrcBez.Length, " ", "") & SrcBez
        End If
        If bErT = 4 Then wtx &= AgeTxt(OFB.sDaF(bCol, j), OFB.boDaF(4, j), OFB.iDaF(1, j) - 1, OFB.iDaF(2, j) - 1)

        ztx = trz & OFB.sSign(iSignNr) & fnTx & sFNam & sTd
        If boGf9 Then
          ' Replace changes every "gf" in the prefix, both in the sign and in the added texts.
          ztx = ztx.Replace("gf", "gf9")
        End If
      End If

      Dim boAddWeiBez = False
      ' The bracket addition at 10 + bCol\3 is handled when boZf2 or boZf is set, or when bTyp is
      ' below 9. For boZf2 the prefix is still empty here, so it falls back to trz.
      If boZf2 OrElse boZf OrElse OFB.bTyp < 9 Then
        If OFB.boDaF(5, j) Then
          boBildDat = True
          iBldNr = 10 + bCol \ 3
          If boZf AndAlso OFB.sDaF(iBldNr, j).Length > 0 Then
            ' Only the separator goes into wtx now. The addition itself is passed to AusWeiBezStd
            ' below, using the iBldNr set here.
            wtx &= IIf(wtx.Length > 0 AndAlso Not OFB.Ged.NoKomma(OFB.sDaF(iBldNr, j), 2), ", ", "")
            boAddWeiBez = True
          End If
          If ztx = "" Then
            ztx = trz
          End If
        End If
      End If

      If wtx.Length = 0 Then
        If (bErT = 4 AndAlso OFB.boDaF(0, j)) OrElse
           (bErT = 5 AndAlso OFB.boDaF(1, j)) OrElse
           boAddWeiBez Then
          ' A single space stands in for missing text, so that the entry is still written when the
          ' flags call for it.
          wtx = " "
        End If
      End If
      If 0 < wtx.Length Then
        ' sTr1 goes in front only when fnTx has text and wtx is more than the one-space
        ' placeholder.
        If Not wtx.StartsWith("<br>") AndAlso 0 < fnTx.Length AndAlso 1 < wtx.Length Then wtx = OFB.sTr1 & wtx
        If boAddWeiBez OrElse boBe Then
          btx = ""
          If boAddWeiBez Then
            If OFB.boFontDf Then
              btx = OFB.sSc(0, 17) & OFB.sDaF(iBldNr, j) & OFB.sSc(1, 17)
            Else
              btx = OFB.sDaF(iBldNr, j)
            End If
            iBez = btx.IndexOf("€µ€")
            ' Removes the "€µ€" marker together with the four characters after it, seven
            ' characters in all.
            If -1 < iBez Then btx = btx.Remove(iBez, 7)
          End If
          AusWeiBezStd(ztx, 31 + bErT, btx, 8, OFB.sDaF(IIf(bErT = 4, 19, 22), j) & wtx)
        Else
          ' For bTyp 9, a placeholder-only entry is not written when the prefix is longer than 60
          ' characters or exactly 2.
          If Not (wtx = " " AndAlso OFB.bTyp = 9 AndAlso (60 < ztx.Length OrElse 2 = ztx.Length)) Then OfbAusImg(ztx & OFB.sSc(0, 31 + bErT) & wtx & OFB.sSc(1, 31 + bErT))
        End If
        ztx = ""
      Else
        If bErT = 4 AndAlso Not boZf2 Then
          ' With no text at all, bErT 4 writes the sign, the text lOu(80) and then fnTx, unless
          ' boZf2 is set.
          OfbAusImgRef(trz & OFB.sSc(0, 35) & OFB.sSign(iSignNr) & sFNam & sTd & OFB.lOu(80) & OFB.sSc(1, 35) & fnTx)
          ztx = ""
        End If
      End If


      If OFB.bTyp < 9 Then
        If boBildDat Then
          If boBe AndAlso OFB.boWeiBez Then
            If 0 < OFB.iRecBeF Then
              ' ztx was cleared if something was written, so AusWeiBezF gets the prefix only when
              ' the entry itself produced no output.
              AusWeiBezF(bErT, ztx)
            End If
          End If
        End If
      End If

    End If

  End Sub ' AusDatumZfF
#End Region ' public Sub AusDatumZfF(ByVal j As Integer, ByVal bErT As Integer, ByVal bCol As Integer, ByVal boZf As Boolean, ByVal boBe As Boolean,

#Region "public Sub AusDatumZfF1(ByVal j As Integer, ByVal boZf As Boolean)"
  ''' <summary>
  ''' Writes a family date from row j of sDaF1 with the sign family 4/6, or 9 when boDaF1(6,j) is
  ''' set. It has no bErT, no boBe and no AusWeiBezF call; the place is column 1, the addition
  ''' column 13 and the date column 15.
  ''' </summary>
  Private Sub AusDatumZfF1(ByVal j As Integer, ByVal boZf As Boolean)
    ' Ausgabe Tag, Monat, Jahr mit Zusätzen
    Dim wtx, btx, srcTx As String
    Dim iBez As Integer
    Dim boNurMonJahr = OFB.bDaF1(4, j) = 9 AndAlso OFB.boDaF1(2, j) AndAlso OFB.boDs1(4)
    Dim ztx As String = ""

    Dim iSignNr As Integer = IIf(OFB.boDaF1(6, j), 9, 4 + IIf(OFB.boDaF1(0, j), 0, 2))
    Dim sFNam As String = IIf(0 < OFB.sDaF(12, j).Length AndAlso boSouFam AndAlso Not OFB.boPrt, PrepSourFam(j), "")
    ' With boOutDbId, ztx holds the database-ID suffix taken from sDaF1(7,j). It is appended after
    ' the text, or inside the wrapper when there is no text.
    If boOutDbId Then ztx = " " & OFB.sNam(3).Replace("<br>", "") & OFB.sSc(0, 13) & OFB.sDaF1(7, j).Substring(OFB.bNam2(0)) & OFB.sSc(1, 13) & OFB.sNam2(0)

    If OFB.bDaF1(4, j) = 3 Then ' Veranstaltung
      OfbAusImgRef(OFB.sSign(6) & sFNam & "&nbsp;")
      ' For kind 3 the ID is written through AusDbId instead, which reads sDaF(7,j).
      If boOutDbId Then AusDbId(j, "F"c, True, ", ")
    Else
      srcTx = OFB.sDaF1(15, j)
      If OFB.bDaF1(4, j) = 2 OrElse (boNurMonJahr AndAlso OFB.boDs1(3)) Then
        btx = ""
      Else
        btx = OFB.sDaF1(1, j)
        If 0 < btx.Length Then
          If boNurMonJahr Then
            If srcTx = OFB.lOu(114) Then
              btx = ""
            Else
              btx = OFB.lOu(114)
            End If
          Else
            If boZf AndAlso 0 < OFB.sDaF1(13, j).Length Then
              If OFB.boFontDf Then
                btx = btx & OFB.sSc(0, 17) & OFB.sDaF1(13, j) & OFB.sSc(1, 17)
              Else
                btx += OFB.sDaF1(13, j)
              End If
            End If
          End If
        End If
      End If

      If boOvD Then ' Ort vor Datum
        wtx = ModPlace(btx) & IIf(0 < srcTx.Length AndAlso 0 < btx.Length, " ", "") & srcTx
      Else
        wtx = srcTx & IIf(0 < srcTx.Length AndAlso 0 < btx.Length, " ", "") & btx
      End If

      ' srcTx now holds the sign prefix; the date text was already used in wtx.
      srcTx = OFB.sSign(iSignNr) & sFNam
      If boGf9 Then srcTx = srcTx.Replace("gf", "gf9")

      Dim boAddWeiBez = False
      If boZf OrElse OFB.bTyp < 9 Then
        If OFB.boDaF1(5, j) Then
          If boZf AndAlso 0 < OFB.sDaF1(10, j).Length Then
            ' The separator is added without the NoKomma check used in AusDatumZfF.
            wtx &= IIf(0 < wtx.Length, ", ", "")
            boAddWeiBez = True
          End If
        End If
      End If

      If wtx.Length = 0 Then
        If OFB.boDaF1(0, j) OrElse boAddWeiBez Then
          wtx = " "
        End If
      End If
      If 0 < wtx.Length Then
        wtx &= ztx
        If boAddWeiBez Then
          btx = OFB.sDaF1(10, j)
          If OFB.boFontDf Then btx = OFB.sSc(0, 17) & btx & OFB.sSc(1, 17)
          iBez = btx.IndexOf("€µ€")
          If -1 < iBez Then btx = btx.Remove(iBez, 7)
          AusWeiBezStd(srcTx, 35, btx, 8, wtx)
        Else
          If Not (wtx = " " AndAlso OFB.bTyp = 9 AndAlso (60 < srcTx.Length OrElse 2 = srcTx.Length)) Then OfbAusImg(srcTx & OFB.sSc(0, 35) & wtx & OFB.sSc(1, 35))
        End If
      Else
        OfbAusImgRef(OFB.sSc(0, 35) & OFB.sSign(iSignNr) & sFNam & OFB.lOu(80) & ztx & OFB.sSc(1, 35))
      End If

    End If

  End Sub ' AusDatumZfF1
#End Region ' public Sub AusDatumZfF1(ByVal j As Integer, ByVal boZf As Boolean)

#Region "Private Function ModPlace(ByVal sDat As String) As String"
  ''' <summary>
  ''' Makes a trailing space in place text survive in HTML by turning it into &amp;nbsp;. Text with
  ''' any other ending is returned unchanged.
  ''' </summary>
  Private Function ModPlace(ByVal sDat As String) As String
    ' Zeichenkette aufbereiten für Ausgabe
    If sDat.EndsWith("> </span>") Then
      ' " </span>" is 8 characters, so the ">" stays. For example "x> </span>" becomes
      ' "x></span>&nbsp;", which keeps the space from being collapsed in HTML.
      sDat = sDat.Substring(0, sDat.Length - 8) & "</span>&nbsp;"
    ElseIf sDat.EndsWith("</a> ") OrElse sDat.EndsWith("</span> ") Then
      ' TrimEnd removes every trailing space, so a run of spaces becomes a single &nbsp;.
      sDat = sDat.TrimEnd(" "c) & "&nbsp;"
    End If
    Return sDat
  End Function ' ModPlace
#End Region ' Private Function ModPlace(ByVal sDat As String) As String


#Region "Private Sub AusDbId(ByVal idx As Integer, ByVal cTyp As Char, boEliBr As Boolean, ByVal sVor As String)"
  ''' <summary>
  ''' cTyp "I" reads sDaI(26,idx) and cuts bDelI characters; any other value reads sDaF(7,idx), or
  ''' nothing when boSupFamId is set. Empty text writes nothing, and otherwise bNam2(0) more
  ''' characters are cut.
  ''' </summary>
  Private Sub AusDbId(ByVal idx As Integer, ByVal cTyp As Char, boEliBr As Boolean, ByVal sVor As String)
    ' Datenbank-Identifikationsnr. ausgeben
    Dim btx As String = OFB.sNam(3)
    If boEliBr Then btx = btx.Replace("<br>", "")
    Dim srcTx As String
    If cTyp = "I" Then
      srcTx = OFB.sDaI(26, idx).Substring(OFB.bDelI)
    Else
      srcTx = IIf(OFB.boSupFamId, "", OFB.sDaF(7, idx))
    End If
    If srcTx <> "" Then OfbAus(sVor & btx & OFB.sSc(0, 13) & srcTx.Substring(OFB.bNam2(0)) & OFB.sSc(1, 13) & OFB.sNam2(0))
  End Sub ' AusDbId
#End Region ' Private Sub AusDbId(ByVal idx As Integer, ByVal cTyp As Char, boEliBr As Boolean, ByVal sVor As String)

#Region "Private Sub AusDiverse(ByVal idP As Integer, ByVal tr As String, ByRef boOut As Boolean, Optional ByVal boAddGp4 As Boolean = False)"
  ''' <summary>
  ''' Collects every miscellaneous row whose iDgI equals idP into one wrapped entry. boOut is set to
  ''' False only when at least one row was written.
  ''' </summary>
  Private Sub AusDiverse(ByVal idP As Integer, ByVal tr As String, ByRef boOut As Boolean, Optional ByVal boAddGp4 As Boolean = False)
    Dim btx As String = ""
    If boAddGp4 Then
      tr &= OFB.sNam(20).Replace("<br>", "") & OFB.sSc(0, 34)
    Else
      tr &= OFB.sNam(20) & OFB.sSc(0, 34)
    End If
    For iRe = 0 To OFB.iRecDg - 1
      If OFB.iDgI(iRe) = idP Then
        btx &= tr & "<span class=""fn"">" & OFB.sDgI(0, iRe) & OFB.sNamAb & "</span>" & OFB.sDgI(1, iRe)
        ' The heading in tr comes only before the first match; later matches are separated by ",
        ' ".
        tr = ", "
      End If
    Next
    If 0 < btx.Length Then
      OfbAus(btx & OFB.sSc(1, 34))
      boOut = False
    End If
  End Sub
#End Region ' Private Sub AusDiverse(ByVal idP As Integer, ByVal tr As String, ByRef boOut As Boolean)

#Region "Private Sub AusKiElBez(ByVal idP As Integer, ByVal boEltSuppr As Boolean, ByVal tr As String, ByVal sCon As String)"
  ''' <summary>
  ''' Writes the child-to-parent relation words for person idP from the consecutive iKiEl rows whose
  ''' column 0 equals idP. Columns 1 and 2 hold 1-based person numbers, negative meaning none, and
  ''' column 3 points to a row in sKiEl.
  ''' </summary>
  Private Sub AusKiElBez(ByVal idP As Integer, ByVal boEltSuppr As Boolean, ByVal tr As String, ByVal sCon As String)
    Dim iLfdKE, iRec As Integer
    Dim sBez0, sBez As String
    Dim KeKo As Boolean

    ' The start value "##" makes sure the first relation word is always written; after that a
    ' repeat of the same word is left out.
    sBez0 = "##"
    If tr = "" Then tr = IIf(OFB.DfOpt.chkNewLineDf.Checked, OFB.sVoD, ", ")
    If OFB.boDaI(5, idP) Then
      iLfdKE = OFB.Base.FindLowest(OFB.iKiEl, 0, OFB.iRecKiEl - 1, idP, 0)
      If iLfdKE > -1 Then
        iRec = OFB.iKiEl(0, iLfdKE)
        ' The loop runs while the key stays the same; the bounds check at its end stops it at the
        ' end of the table.
        Do While iRec = OFB.iKiEl(0, iLfdKE)
          ' KeKo is True when boEltSuppr is set, both people match the person's own parents
          ' iDaI(1) and iDaI(2), and both relation words are equal. In that case the word is
          ' written without names.
          KeKo = OFB.iKiEl(1, iLfdKE) >= 0 AndAlso OFB.iKiEl(2, iLfdKE) >= 0 AndAlso
                 OFB.iKiEl(1, iLfdKE) = OFB.iDaI(1, idP) AndAlso boEltSuppr AndAlso
                 OFB.iKiEl(2, iLfdKE) = OFB.iDaI(2, idP) AndAlso
                 OFB.sKiEl(2, OFB.iKiEl(3, iLfdKE)) = OFB.sKiEl(3, OFB.iKiEl(3, iLfdKE))
          If KeKo OrElse (OFB.iKiEl(1, iLfdKE) < 0 AndAlso OFB.iKiEl(2, iLfdKE) < 0) Then
            ' The word alone; a note follows after ", " (a leading ", " in the note is cut by OFB.lTc characters).
            ' After a row with names it follows after ", ", not after sCon (no name follows the word).
            Dim sNo As String = OFB.sKiEl(0, OFB.iKiEl(3, iLfdKE))
            OfbAus(If(tr = sCon, ", ", tr) & BuildKiElNam(OFB.sKiEl(2, OFB.iKiEl(3, iLfdKE))).TrimEnd & If(sNo.Length > 0, ", " & sNo.Substring(If(sNo.StartsWith(", "), OFB.lTc, 0)), ""))
          Else
            ' Equal, non-empty words for both people: the word is written once, then the column 2
            ' person, then sCon and the column 1 person, each followed by a reference chosen by
            ' bTyp.
            If OFB.sKiEl(2, OFB.iKiEl(3, iLfdKE)) = OFB.sKiEl(3, OFB.iKiEl(3, iLfdKE)) AndAlso
               OFB.sKiEl(2, OFB.iKiEl(3, iLfdKE)) <> "" Then
              OfbAus(tr & BuildKiElNam(OFB.sKiEl(2, OFB.iKiEl(3, iLfdKE))) & OFB.sDaI(0, OFB.iKiEl(2, iLfdKE) - 1) & " " & OFB.sDaI(1, OFB.iKiEl(2, iLfdKE) - 1))
              Select Case OFB.bTyp
                Case 4 To 8
                  AusRefIdP4(OFB.iKiEl(2, iLfdKE) - 1, 1, "")
                Case 9
                  AusRefIdP9(OFB.iKiEl(2, iLfdKE) - 1, False)
                Case Else
                  AusRefIdP(OFB.iKiEl(2, iLfdKE) - 1, " ", False, False)
              End Select
              tr = sCon
              OfbAus(tr & OFB.sDaI(0, OFB.iKiEl(1, iLfdKE) - 1) & " " & OFB.sDaI(1, OFB.iKiEl(1, iLfdKE) - 1))
              Select Case OFB.bTyp
                Case 4 To 8
                  AusRefIdP4(OFB.iKiEl(1, iLfdKE) - 1, 1, "")
                Case 9
                  AusRefIdP9(OFB.iKiEl(1, iLfdKE) - 1, False)
                Case Else
                  AusRefIdP(OFB.iKiEl(1, iLfdKE) - 1, " ", True, False)
              End Select
              tr = sCon
            ElseIf OFB.sKiEl(3, OFB.iKiEl(3, iLfdKE)) <> "" Then
              If sBez0 = OFB.sKiEl(3, OFB.iKiEl(3, iLfdKE)) Then
                sBez = ""
              Else
                sBez = BuildKiElNam(OFB.sKiEl(3, OFB.iKiEl(3, iLfdKE)))
                sBez0 = OFB.sKiEl(3, OFB.iKiEl(3, iLfdKE))
              End If
              ' When the column 2 person is the person now being written (sSortP(0) + 1), lOu(284)
              ' is written instead of the name and reference.
              If OFB.iKiEl(2, iLfdKE) = OFB.sSortP(0, OFB.iLfdNr - 1) + 1 Then
                OfbAus(tr & sBez & " " & OFB.lOu(284))
              Else
                OfbAus(tr & sBez & OFB.sDaI(0, OFB.iKiEl(2, iLfdKE) - 1) & " " & OFB.sDaI(1, OFB.iKiEl(2, iLfdKE) - 1))
                Select Case OFB.bTyp
                  Case 4 To 8
                    AusRefIdP4(OFB.iKiEl(2, iLfdKE) - 1, 1, "")
                  Case 9
                    AusRefIdP9(OFB.iKiEl(2, iLfdKE) - 1, False)
                  Case Else
                    AusRefIdP(OFB.iKiEl(2, iLfdKE) - 1, " ", False, False)
                End Select
              End If
              tr = sCon
            ElseIf OFB.sKiEl(2, OFB.iKiEl(3, iLfdKE)) <> "" Then
              If sBez0 = OFB.sKiEl(2, OFB.iKiEl(3, iLfdKE)) Then
                sBez = ""
              Else
                sBez = BuildKiElNam(OFB.sKiEl(2, OFB.iKiEl(3, iLfdKE)))
                sBez0 = OFB.sKiEl(2, OFB.iKiEl(3, iLfdKE))
              End If
              ' As for the father: the mother who is the person being written is lOu(284) (type 2 "U" row: she is sSortP(6)).
              If OFB.iKiEl(1, iLfdKE) = CInt(If(OFB.bTyp = 2 AndAlso OFB.sSortP(0, OFB.iLfdNr - 1) = "-1", OFB.sSortP(6, OFB.iLfdNr - 1), OFB.sSortP(0, OFB.iLfdNr - 1))) + 1 Then
                OfbAus(tr & sBez & " " & OFB.lOu(284))
              Else
                OfbAus(tr & sBez & OFB.sDaI(0, OFB.iKiEl(1, iLfdKE) - 1) & " " & OFB.sDaI(1, OFB.iKiEl(1, iLfdKE) - 1))
                Select Case OFB.bTyp
                  Case 4 To 8
                    AusRefIdP4(OFB.iKiEl(1, iLfdKE) - 1, 1, "")
                  Case 9
                    AusRefIdP9(OFB.iKiEl(1, iLfdKE) - 1, False)
                  Case Else
                    AusRefIdP(OFB.iKiEl(1, iLfdKE) - 1, " ", True, False)
                End Select
              End If
              tr = sCon
            End If
            If OFB.sKiEl(0, OFB.iKiEl(3, iLfdKE)).Length > 0 Then OfbAus(OFB.sKiEl(0, OFB.iKiEl(3, iLfdKE)))
          End If
          ' After a row that left tr unchanged the separator becomes ", ", so the next row is
          ' joined with a comma.
          If Not tr = sCon Then tr = ", "
          iLfdKE += 1
          If iLfdKE >= OFB.iRecKiEl Then Exit Do
        Loop
        ' The closing wrapper is written once after all rows, and only when at least one row was
        ' found.
        OfbAus(OFB.sSc(1, 26))
      End If
    End If
  End Sub ' AusKiElBez
#End Region ' Private Sub AusKiElBez(ByVal idP As Integer, ByVal boEltSuppr As Boolean, ByVal tr As String, ByVal sCon As String)

#Region "Private Function AusKindNr(iLfd As Integer) As String"
  ''' <summary>
  ''' Builds a child number with the suffix cChiNr. bChiNr 1 gives lowercase letters (3 → "c"), 2
  ''' gives uppercase (3 → "C"), 3 gives Roman numerals, and any other value gives decimals; the
  ''' letter styles cover 1 to 26.
  ''' </summary>
  Private Function AusKindNr(ByVal iLfd As Integer) As String
    ' Kind 1m, 2w usw. ausgeben.
    Dim btx As String
    Select Case OFB.bChiNr
      Case 1
        btx = Chr(96 + iLfd) & OFB.cChiNr
      Case 2
        btx = Chr(64 + iLfd) & OFB.cChiNr
      Case 3
        btx = OFB.Base.Conv2Roman(iLfd) & OFB.cChiNr
      Case Else
        btx = iLfd & OFB.cChiNr
    End Select
    Return btx
  End Function 'AusKindNr
#End Region

#Region "Private Sub AusLastDate(idx As Integer)  ' letztmals gehört wg. Ehestatus_familie.xml, iLastD"
  ''' <summary>
  ''' Writes the date from sDaI(64,idx) after the label sNam(32), with its line break removed,
  ''' wrapped in sSc pair 18.
  ''' </summary>
  Private Sub AusLastDate(ByVal idx As Integer)
    ' letzte erwähnung des Ehemannes ausgeben
    OfbAus(", " & OFB.sNam(32).Replace("<br>", "") & OFB.sSc(0, 18) &
    OFB.Ged.AusDatForm(OFB.sDaI(64, idx), 0, 0, False) & OFB.sSc(1, 18))
  End Sub ' AusLastDate
#End Region

#Region "Private Function BuildKiElNam(ByVal sTxt As String) As String"
  ''' <summary>
  ''' Replaces an old relation word with its new form when aRelaAlt has it, then wraps the first
  ''' word in an fn span. For example "step father" becomes &lt;span class="fn"&gt;step&lt;/span&gt;
  ''' father followed by a space; callers rely on that trailing space, or trim it.
  ''' </summary>
  Private Function BuildKiElNam(ByVal sTxt As String) As String
    Dim btx As String
    Dim iRec = OFB.aRelaAlt.IndexOf(sTxt)
    If 0 <= iRec Then btx = OFB.aRelaNeu(iRec) Else btx = sTxt
    Dim iIdx = btx.IndexOf(" ")
    If -1 < iIdx Then btx = "<span class=""fn"">" & btx.Substring(0, iIdx) & "</span>" & btx.Substring(iIdx) & " " _
    Else btx = "<span class=""fn"">" & btx & "</span>" & " "
    Return btx
  End Function ' BuildKiElNam
#End Region

End Class
