' Writes the HTML table rows of one family entry, either in a print layout (boPrnt, built from the
' ReadOnly fragments below and using more columns) or in a screen layout built from literal tags.
' AusPerson9 writes the couple's rows: names, an optional row via AusEltern9, a date row via
' AusPerson9BCDB, and a data row. AusPartnerschaft9 and AusPartnerschaft9Daten write the
' partnership cell and the family's data row, and AusKind9 writes each child with its partner and
' date sub-rows. All output goes through OfbAus, OfbAusImg and OfbAusImgRef. The shared boPrt flag
' is reset before a helper call and read afterwards; True is treated as meaning the helper wrote
' output, including any prefix it was handed, while False means the prefix is still pending and
' must be carried forward.
Partial Public Class AusOfb
	''' <summary>
	''' Set True just before the AusDatumMD call in AusPartnerschaft9 and reset right after it, so
	''' it is True only while that call runs.
	''' </summary>
	Private boGf9 As Boolean

	''' <summary>
	''' Print-mode HTML fragments that open a row and/or cell; each print branch uses one where the
	''' screen branch writes a literal tag such as "&lt;tr&gt;&lt;td colspan=""2""&gt;".
	''' </summary>
	Private ReadOnly sTr1Td7, sTr1Td3, sTr1Td1 As String
	Private ReadOnly sTr2Td2 As String
	Private ReadOnly sTd4, sTd3, sTd2, s1Td As String

	''' <summary>
	''' One of three conditions, with boDf(0,14) and a non-empty sDaI(21,j), that
	''' AusPerson9BCDBDetail combines into boRT for the second date group and for
	''' GetPerson9BCDB_ZfRel.
	''' </summary>
	Private boRelTau As Boolean
	' ------------
	' Kapitel 9
	' ------------
	Private Sub AusEltern9(j As Integer, p As Integer)
        '  boPers*()/iDaI*() Personendaten; Rnr-Kennzeichnung
        '  Entfernung (Repro-Abstand:
        ' 		Spalten-Breite 20%)  <td>*                         </td>  *
        '                     ####Name
        '                     ####     ####
        ' 							 ####
        '  "     *                         * "   (siehe oben)
        Dim boEltern1, boEltern2 As Boolean
		' j and p are person indices, with -1 meaning absent. A side counts only if iDaI(1,·) or
		' iDaI(2,·) holds a positive reference; when neither side does, no row is written at all.
		boEltern1 = False
		boEltern2 = False
        ' The -1 test comes first so that iDaI is never indexed with a negative column.
        If (j > -1) Then boEltern1 = (iDaI(1, j) > 0 OrElse iDaI(2, j) > 0)
        If (p > -1) Then boEltern2 = (iDaI(1, p) > 0 OrElse iDaI(2, p) > 0)
        If boEltern1 OrElse boEltern2 Then
            If boEltern1 Then
                If (boPrnt) Then
                    ' The first cell holds the label lOu(133) & sNamAb. The second lists the
                    ' column-2 reference before the column-1 one, and AusEltern9Daten puts " / "
                    ' in front of column 1, so both give "name2 / name1".
                    OfbAus(sTr1Td1 & lOu(133) & sNamAb & "</td>" & sTd2)
                Else
                    OfbAus("<tr><td>" & lOu(133) & sNamAb & "</td><td>")
                End If
                If iDaI(2, j) > 0 Then AusEltern9Daten(j, 2)
                If iDaI(1, j) > 0 Then AusEltern9Daten(j, 1)
                ' The stored 1-based references go to AusRefIdF9 unchanged, column 2 first; a
                ' missing one is passed as 0.
                AusRefIdF9(iDaI(2, j), iDaI(1, j))
                OfbAus("</td>")
            Else
                ' An absent left side still gets a placeholder over its two columns so the right
                ' side keeps its position.
                If boPrnt Then OfbAus(sTr1Td3 & "&nbsp;</td>") Else OfbAus("<tr><td colspan=""2"">&nbsp;</td>")
            End If
            If boEltern2 Then
                If boPrnt Then
                    OfbAus("<td>" & lOu(133) & sNamAb & "</td>" & sTd3)
                Else
                    OfbAus("<td>" & lOu(133) & sNamAb & "</td><td>")
                End If
                If iDaI(2, p) > 0 Then AusEltern9Daten(p, 2)
                If iDaI(1, p) > 0 Then AusEltern9Daten(p, 1)
                AusRefIdF9(iDaI(2, p), iDaI(1, p))
                OfbAus("</td></tr>")
            Else
                If boPrnt Then OfbAus(sTd4 & "&nbsp;</td></tr>") Else OfbAus("<td colspan=""2"">&nbsp;</td></tr>")
            End If
        End If
	End Sub

	''' <summary>
	''' iDaI holds references as row index plus 1, with 0 for none, so subtracting 1 gives the row.
	''' A 0 entry becomes -1 and prints nothing.
	''' </summary>
	Private Sub AusEltern9Daten(k As Integer, spa As Integer)
		Dim j As Integer
		j = iDaI(spa, k) - 1
		If j > -1 Then OfbAusImgRef(IIf(spa = 1, " / ", "") & AusNameSex(j, 2, bNamFrm, boDf(0, 24), False, False, True, True, False, False))
	End Sub

	''' <summary>
	''' Writes one row block per child, iAnzK entries in sSortK order. An index of -1 produces a
	''' placeholder row instead. Otherwise anzZf counts the sub-rows that follow: partners, the
	''' group-0 date row and the group-2 date row. The number and name cells get rowspan=anzZf so
	''' they stand beside all of them.
	''' </summary>
	Private Sub AusKind9()
		Dim j, p, anzZf As Integer
		Dim edZ As String
        Dim sZf(1) As String
        Dim boF(2) As Boolean
        Dim boDinB As Boolean
        Dim boKindPate As Boolean
		'  boPers*()/iDaI*()  Personendaten; Rnr-Kennzeichnung
		' Pages.9:
		' | Nr  |#Kind  |            |          |                   |
		'     --        #Heirat rel   Beruf           Notizen       #Gedächtnis
		'                              ++KindDetail
		If boPrnt Then
			' Print mode writes sHr9 also when boHrNoDel is set; screen mode writes it only for
			' boNoKomp.
			If boNoKomp OrElse boHrNoDel Then OfbAusImg(sHr9)
		Else
			If boNoKomp Then OfbAusImg(sHr9)
			' Screen mode nests the children in an inner table inside this outer row (without the indent cell with
			' "Entferne Einzug vor Liste der Kinder"). It is closed after the loop.
			OfbAus(If(DfOpt.chkDelChilInd.Checked, "<tr><td colspan=2>", "<tr><td>" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</td><td>") & sSc(0, 43))
			' The inner screen table has five columns. Print rows use eight, as the gap row's
			' colspan shows, which is why the empty-cell colspans below differ by mode.
			OfbAus("<table style=""width:100%""" & sBorder & ">")
			OfbAus("<colgroup><col width=""20px""><col width=""30%""><col width=""25%""><col width=""8px""><col></colgroup>")
		End If
		For p = 0 To iAnzK - 1
			j = CInt(sSortK(0, p))
			anzZf = 0
			If j > -1 Then
				' A gap row goes only between children, never before the first one.
				If p > 0 AndAlso DfOpt.chkAddGap.Checked Then
					If boPrnt Then
                        OfbAus("<tr><td colspan=""8""><span class=""lzk"">" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</span></td></tr>")
                    Else
						OfbAus("<tr><td colspan=""5""><span class=""lzk"">" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</span></td></tr>")
					End If
				End If
                boDinB = False
                boF(0) = False
                boF(1) = False
                boF(2) = False
                ' iAnzF is shared and reset for each child. A child with bDaI(8,j)=3, or processed
                ' while boEheKind is off, keeps zero partners, so AusKind9Partner is skipped.
                iAnzF = 0
				If (bDaI(8, j) <> 3) Then
                    If (boEheKind) Then SelectPartner(j, sSortF, iAnzF, False)
                    boF(1) = (iAnzF > 0)
                    If boF(1) Then anzZf = anzZf + iAnzF
                    boF(0) = (sDaI(3, j) <> "0000.00.00" OrElse "" <> sDaI(4, j) & sDaI(33, j) & sDaI(41, j) & sDaI(45, j))
                    If boF(0) Then anzZf = anzZf + 1
                    boF(2) = (sDaI(9, j) <> "0000.00.00" OrElse "" <> sDaI(10, j) & sDaI(35, j) & sDaI(43, j) & sDaI(47, j))
                    GetKind9BCDB_ZfBez(j, boF, sZf, boKindPate)
                    ' One-line mode folds group 2 into the group-0 row when there are no extra
                    ' texts and no Pate relation. Example: both groups and one partner give
                    ' anzZf=2 instead of 3. If group 0 is absent, the folded group still needs its
                    ' own row, hence the +1.
                    If bo1LineBD AndAlso sZf(0) = "" AndAlso sZf(1) = "" AndAlso Not boKindPate Then
                        boDinB = boF(2)
                        If Not boF(0) AndAlso boF(2) Then anzZf = anzZf + 1
                        boF(2) = False
                    Else
                        If boF(2) Then
                            anzZf = anzZf + 1
                            boDinB = False
                        End If
                    End If
                End If
                ' Example: anzZf=3 gives "<td rowspan=""3""", while 0 or 1 gives a plain "<td".
                ' The tag is left without ">" so a style or ">" can be appended.
                If anzZf > 1 Then edZ = "<td rowspan=""" & anzZf & """" Else edZ = "<td"
				If boPrnt Then
					OfbAus("<tr>" & edZ & ">" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</td>" & edZ & " style=""text-align:center"">" & sSc(0, 43) & AusKindNr(p + 1) & sSc(1, 43) & "</td>")
				Else
					OfbAus("<tr>" & edZ & " style=""text-align:center"">" & sSc(0, 43) & AusKindNr(p + 1) & sSc(1, 43) & "</td>")
				End If
				' The name cell is left open, and AusKindOption, AusRefIdP9 or FillRefPall append
				' to it. A child with bDaI(8,j)=3 gets only the name and FillRefPall.
				OfbAusImgRef(edZ & ">" & sSc(0, 43) & AusNameSex(j, 2, bNamFrm, boNamZdKind, False, True, True, True, False, False))
                If (bDaI(8, j) <> 3) Then
                    If boOutCh Then SelectMedienI(iDaI(0, j), 2)
                    AusKindOption(j, boReliKind, 21)
                    AusKindOption(j, boOccuKind, 16)
                    AusKindOption(j, boNoteKind, 17)
                    AusRefIdP9(j, True)
                Else
                    FillRefPall(j)
                End If
                ' edZ now closes the name cell and opens the next one. It is handed to the first
                ' sub-row writer; after each writer it becomes a fresh row opening if boPrt shows
                ' output, otherwise "".
                If boPrnt Then
                    edZ = sSc(1, 43) & "</td>" & sTd3 & sSc(0, 43)
                Else
                    edZ = sSc(1, 43) & "</td><td>" & sSc(0, 43)
                End If
                ' Without sub-rows, the rest of the same row becomes one spanning empty cell: 5
                ' columns in print mode, 3 on screen.
                If anzZf = 0 Then
                    If boPrnt Then
                        OfbAus("</td><td colspan=""5"">" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</td></tr>")
                    Else
                        OfbAus("</td><td colspan=""3"">" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</td></tr>")
                    End If
                Else
                    ' boPrt is reset before each sub-row writer so the check after it reflects
                    ' that writer alone.
                    boPrt = False
                    If boF(0) Then
                        AusKind9BCDB(j, 0, sZf, boDinB, edZ)
                        If (boPrnt) Then
                            If boPrt Then edZ = "<tr>" & sTd3 & sSc(0, 43) Else edZ = ""
                        Else
                            If boPrt Then edZ = "<tr><td>" & sSc(0, 43) Else edZ = ""
                        End If
                        boPrt = False
                    End If
                    If iAnzF > 0 Then
                        AusKind9Partner(j, edZ)
                        If (boPrnt) Then
                            If boPrt Then edZ = "<tr>" & sTd3 & sSc(0, 43) Else edZ = ""
                        Else
                            If boPrt Then edZ = "<tr><td>" & sSc(0, 43) Else edZ = ""
                        End If
                        boPrt = False
                    End If
                    If boF(2) OrElse (Not boF(0) AndAlso boDinB) Then AusKind9BCDB(j, 1, sZf, boDinB, edZ)
                End If

            Else                                                      ' Blind
                If p > 0 AndAlso DfOpt.chkAddGap.Checked Then
                    If boPrnt Then
                        OfbAus("<tr><td colspan=""8""><span class=""lzk"">&nbsp;</span></td></tr>")
                    Else
                        OfbAus("<tr><td colspan=""5""><span class=""lzk"">&nbsp;</span></td></tr>")
                    End If
                End If
                ' Placeholder rows keep anzZf at 0, so this always yields a plain "<td".
                If anzZf > 1 Then edZ = "<td rowspan=""" & anzZf & """" Else edZ = "<td"
                If boPrnt Then
                    OfbAus("<tr>" & edZ & ">&nbsp;</td>" & edZ & " style=""text-align:center"">" & AusKindNr(p + 1) & "</td>")
                Else
                    OfbAus("<tr>" & edZ & " style=""text-align:center"">" & AusKindNr(p + 1) & "</td>")
                End If
                OfbAusImgRef(edZ & ">" & lOu(300))
                If boPrnt Then
                    OfbAus("</td><td colspan=""5"">&nbsp;</td></tr>")
                Else
                    OfbAus("</td><td colspan=""3"">&nbsp;</td></tr>")
                End If
            End If
		Next

        ' Print mode closes the outer cell and row; screen mode also closes the inner table and its font span.
        If boPrnt Then
            OfbAus("</td></tr>")
        Else
            OfbAus("</table>" & sSc(1, 43) & "</td></tr>")
        End If
	End Sub

    ''' <summary>
    ''' grp 0 writes the prefix, then the group-0 dates, an empty middle cell, and a third cell
    ''' holding relations (AusBezBCM9(1)), sZf(0), or the folded group-2 dates. grp 1 passes the
    ''' prefix to the date helper itself and follows with sZf(1). sT is ByVal, so rebuilding it
    ''' leaves the caller's copy unchanged.
    ''' </summary>
    Private Sub AusKind9BCDB(j As Integer, grp As Byte, sZf() As String, boDinB As Boolean, sT As String)
        Dim boBez As Boolean

        boBez = False
        boPrt = False
        If grp = 0 Then
            OfbAus(sT)
            boPrt = False
            AusDatumZfI(j, 0, 3, False, False, "", False, True)
            If boPrt Then
                sT = sSc(1, 43) & "</td><td>" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</td><td>" & sSc(0, 43)
            Else
                ' If no date was written, "&nbsp;" fills the date cell so it is not left empty.
                sT = "&nbsp;" & sSc(1, 43) & "</td><td>" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</td><td>" & sSc(0, 43)
            End If
            OfbAus(sT)
            ' boBez records whether relations were written. Only then is sZf(0) preceded by
            ' "<br>", and the folded group-2 dates are placed here only when no relations and no
            ' sZf text compete for the cell.
            If boPate AndAlso iRecBeI > 0 Then boBez = AusBezBCM9(1)
            If sZf(0).Length > 0 Then
                OfbAus(IIf(boBez, "<br>", "") & sZf(0))
                sT = sSc(1, 43) & "</td></tr>"
            Else
                If boDinB AndAlso Not boBez AndAlso sZf(1) = "" Then
                    AusDatumZfI(j, 2, 9, False, False, "", False, True)
                    sT = sSc(1, 43) & "</td></tr>"
                Else
                    sT = "&nbsp;" & sSc(1, 43) & "</td></tr>"
                End If
            End If
            If boPrt Then OfbAus(sT)
        Else    ' 1
            ' Here the prefix goes into the helper. If the helper writes nothing, the prefix stays
            ' in sT and is emitted later together with the remaining cells.
            AusDatumZfI(j, 2, 9, False, False, sT, False, True)
            If boPrt Then
                sT = sSc(1, 43) & "</td><td>" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</td><td>" & sSc(0, 43)
            Else
                sT = sT & sSc(1, 43) & "</td><td>" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</td><td>" & sSc(0, 43)
            End If
            If sZf(1).Length > 0 Then
                OfbAus(sT & sZf(1))
                sT = sSc(1, 43) & "</td></tr>"
            Else
                sT = sT & "&nbsp;" & sSc(1, 43) & "</td></tr>"
            End If
            If boPrt Then OfbAus(sT)
        End If
    End Sub

    ''' <summary>
    ''' boIstPate becomes True as soon as one relation entry loaded by SelectWeiBez for j has
    ''' bBeI(0, iBez(1,i)) ≤ 1. The scan runs only when boPate is set, iRecBeI &gt; 0, and iRecBez
    ''' shows entries.
    ''' </summary>
    Private Sub GetKind9BCDB_ZfBez(j As Integer, boOut() As Boolean, ByRef sZf() As String, ByRef boIstPate As Boolean)
        boIstPate = False
        If boPate AndAlso iRecBeI > 0 Then
            SelectWeiBez(j, iRecBeI, iBeI, bBeI)
            If iRecBez(0) > 0 OrElse iRecBez(1) > 0 Then
                For i = 0 To iAnzBez - 1
                    boIstPate = (bBeI(0, iBez(1, i)) <= 1)
                    If boIstPate Then Exit For
                Next
            End If
        End If

        ' Both texts are cleared first. AusKind9 allows the one-line fold only when both stay "".
        sZf(0) = "" : sZf(1) = ""
        If boOut(0) Then
            ' Example with boZdKind set: sDaI(41,j)="A" and sDaI(33,j)="B" give "A, B"; with only
            ' column 33 filled the result is "B".
            If boZdKind AndAlso sDaI(41, j).Length > 0 Then sZf(0) = sDaI(41, j)
            If boZdKind AndAlso sDaI(33, j).Length Then
                sZf(0) &= IIf(sZf(0).Length > 0, ", ", "") & sDaI(33, j)
            End If
            If sZf(0).Length > 0 AndAlso boFontDf Then sZf(0) = sSc(0, 17) & sZf(0) & sSc(1, 17)
        End If

        If boOut(2) Then
            If NoDsChild(j, boCausKind, 24) Then
                ' Column 24 is included, with the sNam(7) label and its own sSc(·,24) wrapping,
                ' only when NoDsChild allows it.
                sZf(1) = sNam(7) & sSc(0, 24) & sDaI(24, j) & sSc(1, 24)
            End If
            If boZdKind AndAlso sDaI(35, j).Length Then
                sZf(1) &= IIf(sZf(1).Length > 0, ", ", "") & sDaI(35, j)
            End If
            ' The font wrapping is applied after joining, so the whole text sits inside one
            ' sSc(·,17) span.
            If sZf(1).Length > 0 AndAlso boFontDf Then sZf(1) = sSc(0, 17) & sZf(1) & sSc(1, 17)
        End If
    End Sub

    ''' <summary>
    ''' Writes one sub-row per entry in sSortF: column 0 holds the family index and column 3 the
    ''' partner index, and entries with partner -1 are skipped. Each row gets the prefix sT, family
    ''' date 4, the optional debug id, the partner's name in the third cell, and then the
    ''' references.
    ''' </summary>
    Private Sub AusKind9Partner(RnrP As Integer, sT As String)
        '  boPers*()/iDaI*()  Personendaten; Rnr-Kennzeichnung
        Dim p, RnrC, RnrPa As Integer
        Dim edZ As String
        For p = 0 To iAnzF - 1
            RnrC = CInt(sSortF(0, p))
            RnrPa = CInt(sSortF(3, p))
            If RnrPa > -1 Then
                OfbAus(sT)
                AusDatumZfF(RnrC, 4, 0, False, False, "", "", False)          ' F 4
                If (boOutDbId) Then AusDbId(RnrC, "F"c, True, ", ")              ' Debug ausgabe D/InDbase
                edZ = sSc(1, 43) & "</td><td>" & sSc(0, 43) & "&nbsp;" & sSc(1, 43) & "</td><td>" & sSc(0, 43)
                OfbAusImgRef(edZ & AusNameSex(RnrPa, 2, bNamFrm, boDf(0, 24), False, True, True, True, False, False))
                ' A partner with bDaI(8,·)=3 still shows the name, but no references are written.
                If (bDaI(8, RnrPa) <> 3) Then
                    ' AusRefIdF9 receives 1-based indices, matching the stored references used in
                    ' AusEltern9. The person whose sDaI(19,·) is "M" goes first.
                    If sDaI(19, RnrP) = "M" Then
                        AusRefIdF9(1 + RnrP, 1 + RnrPa)
                    Else
                        AusRefIdF9(1 + RnrPa, 1 + RnrP)
                    End If
                End If
                OfbAus(sSc(1, 43) & "</td></tr>")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the partnership cell, spanning 7 columns in print mode. idx -1 shows the family date
    ''' from sSortP(9, iLfdNr-1), so iLfdNr must be at least 1. idx -2 writes an empty cell. Any
    ''' other idx is used as a family index.
    ''' </summary>
    Private Sub AusPartnerschaft9(idx As Integer, sDat As String)
        ' idx = 0: Partnerschaft OHNE Kinder, -1, wenn PartnerschaftsKind                   -2, bei WeiBez
        If boPrnt Then
            OfbAus("<td colspan=""7"" class=""gps"">")
        Else
            OfbAus("<td class=""gps"">")
        End If
        If idx = -1 Then
            ' An all-zero date or an empty family reference shows the sSign(6) & lOu(80)
            ' placeholder instead, and that placeholder closes the row.
            If sDat = "0000.00.00" OrElse sSortP(9, iLfdNr - 1).Length = 0 Then
                OfbAusImg(sSc(0, 35) & sSign(6) & lOu(80) & sSc(1, 35) & "</td></tr>")
            Else
                AusDatumZfF1(CInt(sSortP(9, iLfdNr - 1)), boDf(0, 12) AndAlso Not boZuDatEin)
            End If

        ElseIf idx = -2 Then
            OfbAusImg(sSc(0, 35) & "&nbsp;" & sSc(1, 35) & "</td></tr>")
        Else
            FillRefVerzE(idx)
            boGf9 = True
            AusDatumMD(idx, boDf(0, 12) AndAlso Not boZuDatEin, False, "", "", "<br>")
            ' The row is closed before the relations, so AusBezBCM9(4) output follows it rather
            ' than sitting inside the cell.
            OfbAus("</td></tr>")
            boGf9 = False
            If boTrauz AndAlso iRecBeF > 0 Then
                SelectWeiBez(idx, iRecBeF, iBeF, bBeF)
                AusBezBCM9(4)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the family's data row only when boDaF(5,j) is set. sTr holds the pending row opening,
    ''' handed to whichever writer outputs first. The row is closed only if boPrt shows that
    ''' something was written.
    ''' </summary>
    Private Sub AusPartnerschaft9Daten(j As Integer)
        ' boDaF*(), boPers*(), iDaI*(), iDaF(), sDaF() eingelesen

        Dim boMZ As Boolean
        Dim sTr As String
        boMZ = False
        If boPrnt Then
            sTr = IIf(boNoKomp OrElse boHrNoDel, sHr9, "") & sTr1Td7
        Else
            sTr = IIf(boNoKomp, sHr9, "") & "<tr><td>&nbsp;</td><td>"
        End If
        If boWeiBez AndAlso iRecBeF > 0 Then SelectWeiBez(j, iRecBeF, iBeF, bBeF)
        If boDaF(5, j) Then
            If boFontDf Then sTr = sTr & sSc(0, 17)
            boPrt = False
            ' Dates 4 and 5 appear here only under boDf(0,12) AndAlso boZuDatEin.
            ' AusPartnerschaft9 passes the complementary condition boDf(0,12) AndAlso Not
            ' boZuDatEin.
            If boDf(0, 12) AndAlso boZuDatEin Then                              ' F4/5 im 1. Teil
                If boPrt Then sTr = sTCm
                AusDatumZfF(j, 4, 0, True, False, sTr, "", True) ' Eintr/Hochz. nicht kombiniert ausgeben
                ' Once date 4 is written, date 5 is preceded by the separator sTCm instead of the
                ' row opening.
                If (boPrt) Then sTr = sTCm
                AusDatumZfF(j, 5, 3, True, False, sTr, "", True)
            End If
            ' Items are written in the order configured in bOutF(0,·); code 0 writes nothing.
            For ip As Integer = 0 To bAnzOutF - 1                                       ' F wird im 1. Teil nicht ausgegeben
                ' boMZ is True after an AusWeiBezStd item (codes 2 and 3), so the next item uses
                ' sTrS. Otherwise sTr is passed through Adjust_sTCm.
                If boMZ Then sTr = sTrS Else Adjust_sTCm(sTr)
                Select Case bOutF(0, ip)
                    Case 0  ' nicht ausgeben
                    Case 1
                        If iRecSf > 0 Then AusSpGroupF(iDaF(0, j), sTr, boMZ, False)
                    Case 2
                        If sDaF(8, j).Length > 0 Then Adjust_sTrS(sTr) : AusWeiBezStd(sTr & sNam(23), 32, sDaF(8, j), 9, "") : boMZ = True
                    Case 3
                        If sDaF(9, j).Length > 0 Then Adjust_sTrS(sTr) : AusWeiBezStd(sTr & sNam(15), 32, sDaF(9, j), 9, "") : boMZ = True
                    Case 4 ' Namenssortierung
                        If sDaF(12, j).Length > 0 AndAlso Not (boSouFam) Then OfbAusImgRef(sTr & sNam(26) & sDaF(12, j) & sNamSo(3)) : boMZ = False
                    Case 5
                        ' Code 5 uses sTrN as its prefix whenever sTrN is non-empty.
                        If sDaF(6, j).Length > 0 Then sTr = IIf(sTrN.Length = 0, sTr, sTrN) : OfbAusImgRef(sTr & sNam(24) & sDaF(6, j) & sNamNo(1)) : boMZ = False
                    Case 6
                        ' An empty sDaF(18,j) writes nothing. If sNam(0) already begins with
                        ' "<br>", that break separates the text and sTr is left out.
                        If Not 0 < sDaF(18, j).Length Then
                        ElseIf sNam(0).StartsWith("<br>") Then
                            OfbAus(sNam(0) & sSc(0, 20) & sDaF(18, j) & sSc(1, 20)) : boMZ = False
                        Else
                            OfbAus(sTr & sNam(0) & sSc(0, 20) & sDaF(18, j) & sSc(1, 20)) : boMZ = False
                        End If
                End Select
            Next
            If boWeiBez AndAlso iRecBeF > 0 Then AusWeiBezF(9, sTr)                   ' F8/9
            If boMedAus Then
                If iRecMeImbF > 0 Then SelectMedienImbF(iDaF(0, j))                  ' F14
                If iRecMeF > 0 Then
                    SelectMedienF(iDaF(0, j))
                End If
            End If
            ' The font span is closed only when it was opened, that is when boFontDf is set.
            If boPrt Then
                If boFontDf Then
                    OfbAus(sSc(1, 17) & "</td></tr>")
                Else
                    OfbAus("</td></tr>")
                End If
            End If
            If boMedAus Then AusMedien("O"c, False) ' after the closed row, also the persons' media
        End If
    End Sub

    Private Sub AusPerson9(i As Integer)
        '  boPers*()/iDaI*()  Personendaten; Rnr-Kennzeichnung
        Dim rnr As Integer
        Dim aus As Boolean
        Dim rrPer1 As Integer
        ' sSortP row i names the row's person in column 0 and the second person in column 6; -1
        ' marks an absent one.
        rnr = CInt(sSortP(0, i))
        rrPer1 = CInt(sSortP(6, i))
        aus = False
        If boPrnt Then
            AusPerson9Name(sTr1Td3, rnr, "", 0)                                ' Col. Perso1 ++ 10 (Name, ID) linker Elter
            AusPerson9Name(sTd4, rrPer1, "</tr>", 1)                           ' Col. Perso2 ++ 10 (Name, ID) m.Elter
        Else
            AusPerson9Name("<tr><td colspan=""2"">", rnr, "", 0)                                ' Col. Perso1 ++ 10 (Name, ID) linker Elter
            AusPerson9Name("<td colspan=""2"">", rrPer1, "</tr>", 1)                           ' Col. Perso2 ++ 10 (Name, ID) m.Elter
        End If
        ' Names are still written above, but a person with bDaI(8,·)=3 is treated as absent for
        ' the date and data rows.
        If rnr > -1 AndAlso bDaI(8, rnr) = 3 Then rnr = -1
        If rrPer1 > -1 AndAlso bDaI(8, rrPer1) = 3 Then rrPer1 = -1

        ' The AusEltern9 row is written only when boEltern is off.
        If Not (boEltern) Then AusEltern9(rnr, rrPer1)               ' Datei Eltern(    -  ), Col. Perso1 ++ 10 (Name, ID), Col. Perso2 ++ 10 (Name,ID)
        If (rnr > -1 OrElse rrPer1 > -1) Then
            AusPerson9BCDB(rnr, rrPer1)
            Dim sT As String                              ' Col. Perso1 ++ 10 (Name, ID), Col. Perso2 ++ 10 (Name,ID)
            ' sT carries the pending row text. Once AusPerson9Daten reports output, only the
            ' closing tags remain to be written, and aus records that something was written.
            If rnr < 0 Then
                If boPrnt Then sT = sTr2Td2 & "&nbsp;</td>" Else sT = "<tr><td>&nbsp;</td><td>&nbsp;</td>"        ' Col. Perso1  ++ 3 BCDB, -: Daten, n.anhGr, -: Eltern
            Else
                If boPrnt Then sT = sTr2Td2 Else sT = "<tr><td>&nbsp;</td><td>"        ' Col. Perso1  ++ 3 BCDB, -: Daten, n.anhGr, -: Eltern
                AusPerson9Daten(rnr, i, sT)                            ' Col. Perso1: Daten, n.anhGr
                If boPrt Then
                    sT = "</td>"
                    aus = True
                Else
                    sT = sT & "</td>"                           ' Col. Perso2  ++ 3 BCDB, -: Daten, n.anhGr, -: Eltern
                End If
            End If
            If rrPer1 < 0 Then
                If boPrnt Then
                    sT = sT & s1Td & sTd3 & "&nbsp;</td></tr>"
                Else
                    sT = sT & "<td>&nbsp;</td><td>&nbsp;</td></tr>"
                End If
            Else
                If boPrnt Then
                    sT = sT & s1Td & sTd3
                Else
                    sT = sT & "<td>&nbsp;</td><td>"
                End If
                AusPerson9Daten(rrPer1, i, sT)      ' Col. Perso2: Daten, n.anhGr
                If boPrt Then
                    sT = "</td></tr>"
                    aus = True
                Else
                    sT = sT & "</td></tr>"
                End If
            End If
            ' If neither data call wrote anything, aus stays False and the pending text is
            ' dropped, so no empty row appears.
            If aus Then OfbAus(sT)
        End If
    End Sub

    ''' <summary>
    ''' Builds the date row for two persons. Each side's text is handed on to AusPerson9BCDBDetail
    ''' until some side writes it.
    ''' </summary>
    Private Sub AusPerson9BCDB(j As Integer, p As Integer)
        Dim sT As String
        If j < 0 Then
            If boPrnt Then
                sT = sTr1Td3 & "&nbsp;</td>"
            Else
                sT = "<tr><td colspan=""2"">&nbsp;</td>"
            End If
        Else
            If boPrnt Then
                sT = sTr1Td3
            Else
                sT = "<tr><td colspan=""2"">"
            End If
            AusPerson9BCDBDetail(j, sT)
            If (boPrt) Then
                sT = "</td>"
            Else
                sT = sT & "&nbsp;</td>"
            End If
        End If
        If p < 0 Then
            If boPrnt Then
                sT = sT & sTd4 & "&nbsp;</td></tr>"
            Else
                sT = sT & "<td colspan=""2"">&nbsp;</td></tr>"
            End If
        Else
            If boPrnt Then
                sT = sT & sTd4
            Else
                sT = sT & "<td colspan=""2"">"
            End If
            AusPerson9BCDBDetail(p, sT)
            If (boPrt) Then
                sT = "</td></tr>"
            Else
                sT = sT & "&nbsp;</td></tr>"
            End If
        End If

        ' sT still starting with "<tr" means neither detail call wrote anything, so the empty row
        ' is skipped. Example: in screen mode with both persons absent, sT begins "<tr><td
        ' colspan=""2"">&nbsp;" and is dropped.
        If Not (sT.StartsWith("<tr")) Then OfbAus(sT)
    End Sub

    ''' <summary>
    ''' Writes date groups 0 to 3 (types 3, 6, 9, 12), with groups 1 and 3 only when boTauBe. The
    ''' caller's prefix sT is passed to each group until one writes output; after that sT becomes
    ''' the separator edZ.
    ''' </summary>
    Private Sub AusPerson9BCDBDetail(j As Integer, sT As String)        ' Rnr-Kennzeichnung
        Dim boDFam As Boolean = boDf(0, 13)
        Dim edZ As String = "<br>"
        Dim boRT As Boolean
        boRT = (boRelTau AndAlso boDf(0, 14) AndAlso sDaI(21, j).Length > 0)
        ' In one-line mode, when GetPerson9BCDB_ZfRel finds no extra text, the groups are
        ' separated by four spaces instead of "<br>".
        If bo1LineBD AndAlso Not (GetPerson9BCDB_ZfRel(j, boRT)) Then edZ = "&nbsp;&nbsp;&nbsp;&nbsp;"
        boPrt = False
        AusDatumZfI(j, 0, 3, boDFam, False, sT, False, False)
        If boPrt Then sT = edZ

        ' Only group 1 receives boRT.
        If (boTauBe) Then AusDatumZfI(j, 1, 6, boDFam, False, sT, boRT, False) ' Person9: DatumI.  BCDB. Beide, T alle mit BCDB, M nur wenn CDB ,D ohne
        If boPrt Then sT = edZ

        AusDatumZfI(j, 2, 9, boDFam, False, sT, False, False)
        If boPrt Then sT = edZ

        If (boTauBe) Then AusDatumZfI(j, 3, 12, boDFam, False, sT, False, False)
        ' After the dates, AusKindOption adds column 24 under the boDf(0,15) switch.
        AusKindOption(j, boDf(0, 15), 24)
    End Sub

    ''' <summary>
    ''' Returns True when a group has extra text, meaning the dates should stay on separate lines in
    ''' one-line mode.
    ''' </summary>
    Private Function GetPerson9BCDB_ZfRel(j As Integer, boRT As Boolean) As Boolean
        ' zusätzliche Daten bei Einzel- und bei  StartsWith BCDB, alle ausgeben     in Dbase-Reader     analog
        Dim boFflTauBe As Boolean
        Dim boZf(3) As Boolean
        boFflTauBe = False
        ' boFflTauBe needs boRT and bDaI(8,j) other than 2 or 3. For the value 9 it also needs
        ' boDs1(1) or boDaI(2,j) to be False.
        If boRT AndAlso bDaI(8, j) <> 2 AndAlso bDaI(8, j) <> 3 Then _
            If bDaI(8, j) <> 9 OrElse (Not boDs1(1) OrElse Not boDaI(2, j)) Then boFflTauBe = True
        For i = 0 To 3
            boZf(i) = False
        Next
        If (boDf(0, 13)) Then
            For i = 0 To 3
                ' Extra texts sit in sDaI columns 33 to 36, one per group, and count only when
                ' boDaI(5,j) is set.
                If boDaI(5, j) Then boZf(i) = boDf(0, 13) AndAlso sDaI(33 + i, j).Length <> 0
            Next
            If Not (boTauBe) Then
                ' Without boTauBe, groups 1 and 3 are not printed, so their texts are ignored.
                boZf(1) = False : boZf(3) = False : boFflTauBe = False
            End If
        End If
        ' Example: boDf(0,13) and boDaI(5,j) set, only sDaI(34,j) filled, boTauBe off. boZf(1) is
        ' cleared, so the function returns False and the separator becomes four spaces.
        If boZf(0) OrElse boZf(1) OrElse boZf(2) OrElse boZf(3) Then
            Return True
        ElseIf boTauBe Then
            Return boFflTauBe
        Else : Return False
        End If
    End Function
End Class
