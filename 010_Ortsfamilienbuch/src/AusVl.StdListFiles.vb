' Writes the HTML frame pages, the navigation bars and the main page of an index list for the
' generated family book. Aus_Frame_Menu_EG builds the framesets and one jump bar each for the
' combined output (oGesaFile) and the per-person files (oEinzFile). Aus_Menu_Std_O writes the jump
' bar for one index list. AusFrame_SimpleList writes a frameset whose menu shows only a title.
' AusVzlFilesStd works out column breaks, column widths and a print mode, writes the list head,
' sorts sSortR and passes the body to one of several list writers. The first three close the
' writers they fill, and all four share class-level state such as sVerzLst, sSortR, sSortP and the
' split counters.
Imports System.IO

Partial Public Class AusVl
    '----------------------------------------------------------------------------------------
    ' Aufgebaute Seite schreiben
    '----------------------------------------------------------------------------------------
    Private Sub Aus_Frame_Menu_EG()
        ' Writes the framesets for the combined and the single-file variants, then one jump bar
        ' per variant. oGesaFile links to #i<n> anchors inside sOfbFiNa, while oEinzFile links to
        ' separate numbered files whose folder prefix is inserted through InsDat. Each bar gets a
        ' '<' link to the start, alphabetical or evenly spaced links in between, and a '>' link to
        ' person iAnzP.
        Dim i1, j, k, l2 As Integer
        Dim s1, s2, s3, sLink As String
        Dim sfm As String

        sLink = """ target=""main"">"
        s2 = "xme_" & sOfbFiNa
        s3 = "xmg_" & sOfbFiNa

        s1 = bTyp & "_" & sParFF & sFiEx
        AusO.Kopf4Zeilen("G", "xfg_" & sOfbFiNa)
        AusO.Kopf4Zeilen("V", "xfe_" & sOfbFiNa)
        Aus2Frame("G", s3, sOfbFiNa)
        ' With boTypSdEd the single files sit in numbered subfolders, so the first one is
        ' addressed as 01/…; otherwise no prefix is added.
        Dim sOfbPri As String = IIf(boTypSdEd, "01/", "")
        Aus2Frame("E", s2, sOfbPri & sFiNaE & "1" & sFiEx)

        AusO.Kopf4Zeilen("G", s3, "", "co")
        AusO.Kopf4Zeilen("V", s2, "", "co")
        AusO.Ofb1Aus("B", "</head>")
        AusO.Ofb1Aus("B", "<body>")

        ' s3 becomes the link prefix ending in '#i', and s1 drops that trailing 'i' so that
        ' appending 'top' gives the '#top' anchor.
        sFiNaI = sOfbFiNa & "#i"
        s3 = "<a href=""" & sFiNaI
        s1 = s3.Substring(0, s3.Length - 1)
        ' Back link to the index page; it goes into both outer cells, so it appears at the left
        ' and right of the bar.
        sfm = "&nbsp;<a href=""" & sIdxFiNa & """ target=""" & sFrameTgt & """><span class=""ruec"">[" & lOu(37) & "]</span></a>"

        AusS.OfbAus("<table " & sBorder & " width=""100%""><colgroup><col width=""90""><col width=""*""><col width=""90""></colgroup>")
        AusS.OfbAus("<tr><td style=""text-align:left"">" & sfm & "</td><td style=""text-align:center"">")

        oGesaFile.WriteLine(s1 & "top" & sLink & "&lt;</a>&nbsp;&nbsp;")
        ' s2 keeps the %1 placeholder, and each InsDat call below fills it with the folder prefix
        ' for the target file.
        s2 = "<a href=""%1" & sFiNaE
        oEinzFile.WriteLine(InsDat(s2, sOfbPri) & "1" & sFiEx & sLink & "&lt;</a>&nbsp;&nbsp;")
        ' Alphabetical marks are used only outside boTyp48 and when bSoI(0) is 1. Their keys come
        ' from row 8 of sSortP with boSrtLedMut, otherwise from row 1.
        If Not boTyp48 AndAlso bSoI(0) = 1 Then
            Dim sSortPIdx(iAnzP - 1) As String
            l2 = IIf(boSrtLedMut, 8, 1)
            For k = 0 To iAnzP - 1
                sSortPIdx(k) = sSortP(l2, k)
            Next
            Aus_Menu_Alpha(sSortPIdx, iAnzP, s3, sLink, s2, False)
        Else
            ' Below 50 persons only '<' and '>' are written. Otherwise up to 9 links are written
            ' with step max(5, 0.1·n−1); for n=200 the step is 19, giving targets 20, 39, …, 172
            ' labelled 1–9. From about n=1015 the step exceeds 100 and becomes 0.05·n−1 with up to
            ' 19 links; n=3000 gives step 149, and labels after 9 restart at 0.
            If iAnzP >= 50 Then
                i1 = 9
                l2 = Math.Max(5, CInt(0.1 * iAnzP - 1))
                If l2 > 100 Then
                    l2 = CInt(0.05 * iAnzP - 1)
                    i1 = 19
                End If
                For j = 1 To i1
                    k = Math.Min(iAnzP, 1 + j * l2)
                    ' Math.Min clamps k to iAnzP. Reaching it means the closing "&gt;" link
                    ' already covers that target.
                    If iAnzP = k Then
                        Exit For
                    End If
                    s1 = sLink & IIf(j > 9, j - 10, j) & "</a>&nbsp;"
                    oGesaFile.WriteLine(s3 & k & s1)
                    ' AddSd supplies the subfolder part for person k, which replaces the %1 in s2.
                    oEinzFile.WriteLine(InsDat(s2, AusO.AddSd(k, False)) & k & sFiEx & s1)
                Next
            End If
        End If
        ' The closing '>' link targets the last person in both variants.
        oGesaFile.WriteLine("&nbsp;&nbsp;" & s3 & iAnzP & sLink & "&gt;</a>")
        oEinzFile.WriteLine("&nbsp;&nbsp;" & InsDat(s2, AusO.AddSd(iAnzP, False)) & iAnzP & sFiEx & sLink & "&gt;</a>")

        AusS.OfbAus("</td><td style=""text-align:right"">" & sfm & "&nbsp;</td></tr></table>")
        AusS.OfbAus("</body></html>")
        ' Both writers are closed once the bar is complete, so later output needs them opened
        ' again.
        oGesaFile.Close()
        oEinzFile.Close()
    End Sub

    ''' <summary>
    ''' Writes the jump bar for one index list into oGesaFile. fm names the menu file, and fo is the
    ''' list file whose anchors the links target. The kind of marks depends on bVzTyp: alphabetical,
    ''' value ranges found with GetNextIdx, evenly spaced person numbers, or the twelve months.
    ''' </summary>
    Private Sub Aus_Menu_Std_O(ByVal fm As String, ByVal fo As String)
        Dim br As Char
        Dim c, i, i1, i2, i3 As Integer
        Dim v1, v2, s1, s2, sLink As String

        sLink = """ target=""main"">"
        ' Resets the split state that Aus_Menu_Alpha and the code below advance. bVzSplLast counts
        ' split files already linked, and sLastChar holds the letter of the last one.
        bVzSplLast = 0
        sVzSplLast = ""
        sLastChar = ""
        AusO.Kopf4Zeilen("G", fm, "", "co")
        AusO.Ofb1Aus("G", "</head>")
        AusO.Ofb1Aus("G", "<body>")

        ' s2 ends in '#' for the top/bot anchors, and fo is rebuilt to end in '#i' for the
        ' numbered entry anchors.
        s2 = "<a href=""" & fo & "#"
        fo = s2 & "i"
        Dim s3 As String
        s1 = "&nbsp;<a href=""" & sIdxFiNa & """ target=""" & sFrameTgt & """><span class=""ruec"">[" & lOu(37) & "]</span></a>"

        oGesaFile.WriteLine("<table width=""100%""><colgroup><col width=""90""><col width=""*""><col width=""90""></colgroup>")
        oGesaFile.WriteLine("<tr><td style=""text-align:left"">" & s1 & "</td><td style=""text-align:center"">")

        oGesaFile.WriteLine(s2 & "top" & sLink & "&lt;</a>&nbsp;&nbsp;")
        Select Case bVzTyp
            Case 0, 1, 2, 3, 4, 5, 6, 9, 12, 13, 14, 15, 16, 17, 19, 20, 21, 22, 23, 24
                Dim sVerzLstIdx(iAnzV - 1) As String
                For i = 0 To iAnzV - 1
                    sVerzLstIdx(i) = sVerzLst(3, i)
                Next
                Aus_Menu_Alpha(sVerzLstIdx, iAnzV, fo, sLink, "", boVzSplit)
                ' When the list is split into lettered files, the '>' link must point into the
                ' last one, so its letter is inserted before '.htm'.
                If boVzSplit AndAlso bVzSplLast > 0 Then
                    oGesaFile.WriteLine("&nbsp;&nbsp;" & s2.Replace(".htm", sLastChar & ".htm") & "bot" & sLink & "&gt;</a>")
                Else
                    oGesaFile.WriteLine("&nbsp;&nbsp;" & s2 & "bot" & sLink & "&gt;</a>")
                End If

            Case 7, 8, 10
                ' Row 3 of sVerzLst is reused in place: every entry is blanked except those where
                ' a mark starts, which receive the mark value. Lists with fewer than 50 entries
                ' get no marks at all.
                If iAnzV >= 50 Then
                    ' The step aims at about 16 marks spaced at least 5 entries apart; for
                    ' example, 400 entries give i2 = 25.
                    i2 = Math.Max(5, CInt(iAnzV / 16))
                    v1 = sVerzLst(3, 0)
                    ' GetNextIdx derives the next mark from the current one and the value one step
                    ' ahead.
                    v2 = GetNextIdx(v1, sVerzLst(3, i2 - 1))
                    i = 0
                    While i <= iAnzV - 1
                        ' If the next mark equals the current one, the whole run of equal values
                        ' is skipped. Otherwise entries sorting below v2 (string comparison) are
                        ' skipped.
                        If v1 = v2 Then
                            While v1 = sVerzLst(3, i)
                                sVerzLst(3, i) = "" : i += 1
                                If i > iAnzV - 1 Then
                                    Exit While
                                End If
                            End While
                        Else
                            While i <= iAnzV - 1
                                If sVerzLst(3, i) >= v2 Then
                                    Exit While
                                End If
                                sVerzLst(3, i) = "" : i += 1
                            End While
                        End If
                        If i > iAnzV - 1 Then
                            Exit While
                        End If
                        ' i now points at the first entry reaching v2, and that entry carries the
                        ' mark.
                        v1 = v2
                        sVerzLst(3, i) = v2
                        ' Once i + 15 + i2 reaches iAnzV, no further mark is placed and every
                        ' later entry is blanked.
                        If i + 15 + i2 < iAnzV Then
                            v2 = GetNextIdx(v1, sVerzLst(3, i + i2))
                            i += 1
                        Else
                            v2 = "9999" : i += 1
                            While i <= iAnzV - 1
                                sVerzLst(3, i) = "" : i += 1
                            End While
                        End If
                    End While
                    ' Each remaining mark links to anchor i<index+1>. With split output, each mark
                    ' goes to the next split file, lettered a, b, c … by bVzSplLast.
                    For i3 = 0 To iAnzV - 1
                        If sVerzLst(3, i3).Length > 0 Then
                            s3 = sLink & sVerzLst(3, i3) & "</a>&nbsp;"
                            If boVzSplit Then
                                sLastChar = Chr(97 + bVzSplLast)
                                oGesaFile.WriteLine(fo.Replace(".htm", sLastChar & ".htm") & i3 + 1 & s3)
                                bVzSplLast += 1
                            Else
                                oGesaFile.WriteLine(fo & i3 + 1 & s3)
                            End If
                        End If
                    Next
                Else
                    For i3 = 0 To iAnzV - 1
                        sVerzLst(3, i3) = ""
                    Next
                End If
                If boVzSplit AndAlso bVzSplLast > 0 Then
                    oGesaFile.WriteLine("&nbsp;&nbsp;" & s2.Replace(".htm", sLastChar & ".htm") & "bot" & sLink & "&gt;</a>")
                Else
                    oGesaFile.WriteLine("&nbsp;&nbsp;" & s2 & "bot" & sLink & "&gt;</a>")
                End If

            Case 11
                ' Evenly spaced marks as in Aus_Frame_Menu_EG, but starting at 40 persons and
                ' capped at iAnzP−1. For example, 100 persons give step 9 and anchors 11, 20, …,
                ' 83. Row 5 of sSortP is cleared and then set to '1' at each marked position.
                If iAnzP >= 40 Then
                    For i2 = 0 To iAnzP - 1
                        sSortP(5, i2) = ""
                    Next
                    i1 = 9
                    i2 = Math.Max(5, CInt(0.1 * iAnzP - 1))
                    If i2 > 100 Then
                        i2 = CInt(0.05 * iAnzP - 1)
                        i1 = 19
                    End If
                    For i = 1 To i1
                        i3 = Math.Min(iAnzP - 1, 1 + i * i2)
                        If iAnzP - 1 = i3 Then
                            Exit For
                        End If
                        s3 = sLink & IIf(i > 9, i - 10, i) & "</a>&nbsp;"
                        oGesaFile.WriteLine(fo & i3 + 1 & s3)
                        sSortP(5, i3) = "1"
                    Next
                End If
                oGesaFile.WriteLine("&nbsp;&nbsp;" & s2 & "bot" & sLink & "&gt;</a>")

            Case 18
                ' fl flags which of the twelve months occur. Here row 3 of sVerzLst holds month
                ' numbers 1–12, and entries of 0 or less are ignored.
                Dim fl(11) As Boolean
                For i2 = 0 To 11
                    fl(i2) = False
                Next
                For i3 = 0 To iAnzV - 1
                    If sVerzLst(3, i3) > 0 Then
                        fl(sVerzLst(3, i3) - 1) = True
                    End If
                Next
                ' Months that occur become links to anchor i<month>, and the others are plain
                ' text. With split output every month except the first entry's links to a file
                ' suffixed with its letter, so March goes to …c.htm. br keeps the last such letter
                ' for the '>' link and stays Chr(0) if none was used.
                For i3 = 0 To 11
                    If fl(i3) Then
                        s3 = sLink & sMonat(i3) & "</a>&nbsp;"
                        If boVzSplit AndAlso i3 <> sVerzLst(3, 0) - 1 Then
                            br = Chr(97 + i3)
                            oGesaFile.WriteLine(fo.Replace(".htm", br & ".htm") & i3 + 1 & s3)
                        Else
                            oGesaFile.WriteLine(fo & i3 + 1 & s3)
                        End If
                    Else
                        oGesaFile.WriteLine(sMonat(i3) & "&nbsp;")
                    End If
                Next
                If boVzSplit AndAlso br <> Chr(0) Then
                    oGesaFile.WriteLine("&nbsp;&nbsp;" & s2.Replace(".htm", br & ".htm") & "bot" & sLink & "&gt;</a>")
                Else
                    oGesaFile.WriteLine("&nbsp;&nbsp;" & s2 & "bot" & sLink & "&gt;</a>")
                End If
        End Select
        oGesaFile.WriteLine("</td><td style=""text-align:right"">" & s1 & "&nbsp;</td></tr></table>")
        oGesaFile.WriteLine("</body></html>")
        oGesaFile.Close()
    End Sub

    ''' <summary>
    ''' Writes a frameset named vf&lt;bTyp&gt;_&lt;suffix&gt; that pairs the menu page
    ''' vm&lt;bTyp&gt;_&lt;suffix&gt; with the file name part of sTgtFn. The menu shows only back
    ''' links and the title lOu(idx) between angle brackets, and its body goes to oEinzFile, which
    ''' is closed at the end.
    ''' </summary>
    Private Sub AusFrame_SimpleList(ByVal sSuffix As String, ByVal sTgtFn As String, ByVal idx As Integer)
        Dim s2 As String
        s2 = "vm" & bTyp & "_" & sSuffix & sFiEx
        AusO.Kopf4Zeilen("G", "vf" & bTyp & "_" & sSuffix & sFiEx)
        Aus2Frame("G", s2, System.IO.Path.GetFileName(sTgtFn))
        AusO.Kopf4Zeilen("V", s2, "", "co")
        AusO.Ofb1Aus("E", "</head>")
        AusO.Ofb1Aus("E", "<body>")

        Dim sWww = "&nbsp;<a href=""" & sIdxFiNa & """ target=""" & sFrameTgt & """><span class=""ruec"">[" & lOu(37) & "]</span></a>"

        oEinzFile.WriteLine("<table width=""100%""><colgroup><col width=""90""><col width=""*""><col width=""90""></colgroup>")
        oEinzFile.WriteLine("<tr><td style=""text-align:left"">" & sWww & "</td><td style=""text-align:center"">" & "<div style=""font-weight:bold; font-variant:small-caps;"">&lt; " & lOu(idx) & " &gt;</div>")
        oEinzFile.WriteLine("</td><td style=""text-align:right"">" & sWww & "&nbsp;</td></tr></table>")

        oEinzFile.WriteLine("</body></html>")
        oEinzFile.Close()
    End Sub
    '---------------------------------------------------------------------------------------------------------------------------------
    Private Sub AusVzlFilesStd()
        ' Writes the main page of the current index list (bVzTyp) to oGesaFile, and only when the
        ' list has entries. It decides where columns break, builds the colgroup and width row,
        ' chooses a print mode letter, writes the titles and entry count, sorts sSortR and hands
        ' the body to the matching list writer.
        Dim sSpa1 As String = "", sSpa2 As String = "", sSpa3 As String = ""
        Dim sPreL As String
        Dim sTagL, sCOLL, sCOLV As String
        Dim c, i, iAnzSR, sp As Integer
        Dim bVzDeta As Boolean
        Dim sValuePrt As String = ""
        Dim sVtit As String = sParT(bVzTyp)
        Dim iaSR(2), ibSR(2) As Integer

        If iAnzV > 0 Then
            ' boDudenNoDat follows boSrtUmlDud for every list type except 7, 8 and 10, where it is
            ' False.
            boDudenNoDat = boSrtUmlDud AndAlso CInt(bVzTyp) <> 7 _
                AndAlso CInt(bVzTyp) <> 8 AndAlso CInt(bVzTyp) <> 10

            bVzSplLast = 0
            sVzSplLast = ""
            sLastChar = ""
            ' The detailed or short layout applies only to list types up to 6, type 9 and types 14
            ' and above.
            bVzDeta = (boVzDeta OrElse boVzKurz) AndAlso ((bVzTyp <= 6) OrElse (bVzTyp = 9) _
                OrElse bVzTyp >= 14)
            sVzOpen(0) = "vo" & bTyp & "_" & sParF(bVzTyp) & sFiEx
            sVzOpen(1) = sVtit
            sVzOpen(2) = "cu"
            ' iaSR/ibSR hold the start and end rows in sSortR for up to three columns. Every
            ' column ends at the last row until a break is found, and iaSR(1) and iaSR(2) stay 0
            ' until then.
            iaSR(0) = 0
            ibSR(0) = iAnzR - 1
            ibSR(1) = ibSR(0)
            ibSR(2) = ibSR(0)
            ' Entries per column when columns are filled evenly; for example, 101 entries in 3
            ' columns give 34.
            iAnzSR = IIf(bSpa > 1, CInt(Math.Ceiling(iAnzV / bSpa)), iAnzV)

            Dim sww(3), wwn, wwn_r As Integer
            ' With boVzLuT the column sizes come from per-type percentages on the form, and sww
            ' holds per-column counts. In the other branch sww holds cumulative boundaries
            ' sp·iAnzSR.
            If bSpa > 1 Then
                If boVzLuT AndAlso bSpa >= 2 Then
                    Select Case bVzTyp ' check against Form_Read!
                        Case 3, 22
                            wwn = OFB.nudLutVorN.Value : wwn_r = OFB.nudLutVorNm.Value
                        Case 4, 16
                            wwn = OFB.nudLutNachN.Value : wwn_r = OFB.nudLutNachNm.Value
                        Case 5, 9, 15, 19, 20, 21
                            wwn = OFB.nudLutOrtN.Value : wwn_r = OFB.nudLutOrtNm.Value
                        Case 6, 23
                            wwn = OFB.nudLutOcc.Value : wwn_r = OFB.nudLutOccm.Value
                        Case 17
                            wwn = OFB.nudLutCau.Value : wwn_r = OFB.nudLutCaum.Value
                    End Select
                    ' For example, 200 entries with 40 % give sww(1) = 80 and sww(2) = 120 for two
                    ' columns. With three columns and 35 % for the second, the counts become 80,
                    ' 70 and 50.
                    sww(1) = CInt(Math.Ceiling(iAnzV * wwn / 100))
                    sww(2) = iAnzV - sww(1)
                    sww(3) = iAnzV - sww(1)
                    If bSpa = 3 Then
                        sww(2) = CInt(Math.Ceiling(iAnzV * wwn_r / 100))
                        sww(3) -= sww(2)
                    End If
                    ' wwn is reused as the running index of each column's first entry. The first
                    ' sSortR row at or after the previous start that has column 2 set and the same
                    ' column-3 text (ignoring case) starts the new column and ends the previous
                    ' one.
                    wwn = 0
                    For sp = 1 To bSpa - 1
                        wwn += sww(sp)
                        For i = iaSR(sp - 1) To iAnzR - 1
                            If sSortR(2, i) <> "" AndAlso sVerzLst(1, wwn).ToUpper = sSortR(3, i).ToUpper Then
                                iaSR(sp) = i : ibSR(sp - 1) = i : Exit For
                            End If
                        Next
                    Next
                Else
                    ' Breaks fall after every iAnzSR entries, and the sSortR row matching entry
                    ' sp·iAnzSR (ignoring case) starts column sp.
                    For sp = 1 To bSpa - 1 ' set Start and End (iaSR(sp), ibSR(sp-1))
                        sww(sp) = sp * iAnzSR
                        For i = iaSR(sp - 1) To iAnzR - 1
                            ' Besides rows with a reference, rows holding a "-&gt;"
                            ' cross-reference count as break candidates here.
                            If sSortR(2, i) <> "" OrElse sSortR(3, i).IndexOf("-&gt;") > -1 Then
                                If sVerzLst(1, sww(sp)).ToUpper = sSortR(3, i).ToUpper Then
                                    iaSR(sp) = i : ibSR(sp - 1) = i : Exit For
                                End If
                            End If
                        Next
                    Next
                End If
            End If
            ' The two-part detail layout is used for person lists (0, 1, 2, 14, 24) and surnames
            ' (4), and only under the form settings below. boKurzVor additionally needs printing
            ' and chkModDetaPrt, and it switches the LuT layout off.
            boDeta2Spa = bVzDeta AndAlso ((Array.IndexOf(New Integer() {0, 1, 2, 14, 24}, bVzTyp) > -1 AndAlso
                OFB.nudPerLst.Value <> 1 AndAlso OFB.chkPerKurz.Checked AndAlso Not OFB.chkPerNam.Checked) _
                OrElse (bVzTyp = 4 AndAlso OFB.nudNnLst.Value <> 1 AndAlso
                OFB.chkNnKurz.Checked AndAlso OFB.chkNnKurz.Enabled))
            boKurzVor = boPrt AndAlso boDeta2Spa AndAlso OFB.chkModDetaPrt.Checked
            If boKurzVor Then
                boVzLuT = False
            End If

            ' Widths are computed for 2 columns in the two-part layout and for bSpa columns
            ' otherwise.
            VzlSpaltBreite(sSpa1, sSpa2, sSpa3, IIf(boDeta2Spa, 2, bSpa))

            ' Each LuT column is one cell of width sSpa2 + sSpa3; 200 + 150 gives 350 px, with an
            ' inner table of a 15 px indent and 335 px of text. Columns are separated by 15 px
            ' cells.
            If boVzLuT Then
                sp = CInt(sSpa2) + CInt(sSpa3)
                sVzKopfLuT(0) = "<td><table" & sBorder & ">"
                sVzKopfLuT(1) = "<colgroup><col width=""15px""><col width=""" & sp - 15 & "px""></colgroup>"
                sVzKopfLuT(2) = "<tr><td style=""width:15px"">" & sLzT & "<td style=""width:" & sp - 15 & "px"">" & sLzT & "</tr>"
                sTagL = "<td style=""width:" & CStr(sp) & "px"">" & sLzT
                sCOLL = "<col width=""" & CStr(sp) & "px"">"
                sPreL = sTagL : sCOLV = sCOLL
                If bSpa > 1 Then
                    For c = 2 To bSpa
                        sPreL &= "<td style=""width:15px"">" & sLzT & sTagL
                        sCOLV &= "<col width=""15px"">" & sCOLL
                    Next
                End If

            ElseIf boKurzVor Then
                ' Nine cells: sSpa1, then sSpa2 / 5 px / sSpa3 twice, with 5 px cells between the
                ' groups.
                sPreL = "<td style=""width:" & sSpa2 & "px"">" & sLzT &
                    "<td style=""width:5px"">" & sLzT & "<td style=""width:" & sSpa3 & "px"">" & sLzT
                sPreL = "<td style=""width:" & sSpa1 & "px"">" & sLzT &
                    "<td style=""width:5px"">" & sLzT & sPreL &
                    "<td style=""width:5px"">" & sLzT & sPreL

                sCOLV = "<col width=""" & sSpa2 & "px""><col width=""5px""><col width=""" & sSpa3 & "px"">"
                sCOLV = "<col width=""" & sSpa1 & "px""><col width=""5px"">" & sCOLV &
                        "<col width=""5px"">" & sCOLV

            ElseIf boDeta2Spa Then
                ' A 20 px lead cell, then sSpa2 / 10 px / sSpa3 twice, with a 10 px gap between
                ' the two groups.
                sPreL = "<td style=""width:" & sSpa2 & "px"">" & sLzT &
                    "<td style=""width:10px"">" & sLzT & "<td style=""width:" & sSpa3 & "px"">" & sLzT
                sPreL = "<td style=""width:20px"">" & sLzT & sPreL & _
                    "<td style=""width:10px"">" & sLzT & sPreL

                sCOLV = "<col width=""" & sSpa2 & "px""><col width=""10px""><col width=""" & sSpa3 & "px"">"
                sCOLV = "<col width=""20px"">" & sCOLV & _
                        "<col width=""10px"">" & sCOLV

            Else
                ' Each column has sSpa2 / 10 px / sSpa3, plus a 20 px lead in detail mode, and
                ' columns are joined by 15 px cells. Three plain columns therefore give 11 cells.
                sTagL = "<td style=""width:" & sSpa2 & "px"">" & sLzT &
                    "<td style=""width:10px"">" & sLzT & "<td style=""width:" & sSpa3 & "px"">" & sLzT
                sCOLL = "<col width=""" & sSpa2 & "px""><col width=""10px""><col width=""" & sSpa3 & "px"">"
                If bVzDeta Then
                    sTagL = "<td style=""width:20px"">" & sLzT & sTagL
                    sCOLL = "<col width=""20px"">" & sCOLL
                End If

                sPreL = sTagL : sCOLV = sCOLL
                If bSpa > 1 Then
                    For c = 2 To bSpa
                        sPreL &= "<td style=""width:15px"">" & sLzT & sTagL
                        sCOLV &= "<col width=""15px"">" & sCOLL
                    Next
                End If
            End If
            ' sVzKopf(1) is a row of cells holding only sLzT that fixes the column widths, and it
            ' is written only outside the LuT layout.
            sVzKopf(0) = "<colgroup>" & sCOLV & "</colgroup>"
            sVzKopf(1) = "<tr>" & sPreL & "</tr>"
            ' The print mode letter is chosen by precedence: K, D, H, L, X (LuT with several
            ' columns), A (type 18), else S. Without chkPrintLinkDel it is X, and outside printing
            ' or in a DebugX build it stays empty.
            If boPrnt Then
#If Not DebugX Then
                If PrFrm.chkPrintLinkDel.Checked Then
                    If boKurzVor Then
                        sValuePrt = "K"
                    Else
                        If bVzDeta Then
                            sValuePrt = "D"
                        Else
                            If boVzHori AndAlso bSpa > 1 Then
                                sValuePrt = "H"
                            Else
                                If boVzLuT AndAlso bSpa = 1 Then
                                    sValuePrt = "L"
                                Else
                                    If boVzLuT AndAlso bSpa <> 1 Then
                                        sValuePrt = "X"
                                    Else
                                        If bVzTyp = 18 Then
                                            sValuePrt = "A"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If sValuePrt = "" Then
                        sValuePrt = "S"
                    End If
                Else
                    sValuePrt = "X"
                End If
#End If
            End If

            AusO.Kopf4Zeilen("G", sVzOpen(0), sVzOpen(1), sVzOpen(2), sValuePrt)
            oGesaFile.WriteLine("</head>")
            oGesaFile.WriteLine("<body><div align=""center""><a name=""top""></a>")
            oGesaFile.WriteLine("<h1>" & sOutTit & "</h1>")
            If boTyp48 Then
                oGesaFile.WriteLine("<h2>" & sSubTit & "</h2>")
            End If
            oGesaFile.WriteLine("<h2>" & sParT(bVzTyp) & "</h2>")
            If CInt(bVzTyp) = 24 Then
                oGesaFile.WriteLine(AddChanDate())
            End If
            ' The count is formatted with the current culture's thousands grouping, so 12345
            ' becomes 12,345, and is inserted into text lOu(101) by InsDat.
            oGesaFile.WriteLine(InsDat(lOu(101), iAnzV.ToString("#,##0")) & "</div>")
            oGesaFile.WriteLine("<div align=""center"">")

            oGesaFile.WriteLine("<table" & sBorder & ">")
            oGesaFile.WriteLine(sVzKopf(0))
            If Not boVzLuT Then
                oGesaFile.WriteLine(sVzKopf(1))
            End If

            ' Non-detail lists are first sorted on type-specific key columns, while detail lists
            ' keep their row order. Column 0 is then replaced by its leading numeric value through
            ' Val, so "12a" becomes 12.
            If iAnzR > 1 Then
                If bVzDeta Then
                    For i = 0 To iAnzR - 1 ' set subcode for sort
                        sSortR(0, i) = Val(sSortR(0, i))
                    Next
                Else
                    Select Case CInt(bVzTyp)
                        Case 0, 1, 2, 14, 24
                            SortString_3Z(sSortR, 0, iAnzR - 1, 5, 4, 0, True)
                        Case 3, 4, 5, 6, 9, 15, 16, 17, 19, 20, 21, 22, 23
                            SortString_3Z(sSortR, 0, iAnzR - 1, 4, 0, 1, True)
                    End Select
                    For i = 0 To iAnzR - 1 ' set subcode for sort
                        sSortR(0, i) = Val(sSortR(0, i))
                    Next
                End If

            ElseIf iAnzR = 1 Then
                sSortR(0, 0) = Val(sSortR(0, 0))
            End If
            ' Exactly one writer fills the table body, chosen in this order. In the print short
            ' layout, list types other than 0, 1, 2, 14, 24 and 4 get no body.
            If boKurzVor Then
                Select Case CInt(bVzTyp)
                    Case 0, 1, 2, 14, 24 : AusVzlFilesDetaList_Vor()
                    Case 4 : AusVzlFilesDetaList_VorAll()
                End Select
            ElseIf bVzDeta Then
                Select Case CInt(bVzTyp)
                    Case 0, 1, 2, 14, 24 : AusVzlFilesDetaList_Per()
                    Case Else : AusVzlFilesDetaList(False)
                End Select
            ElseIf bSpa > 1 AndAlso boVzHori Then
                AusVzlFilesStdList_Hor(iAnzSR, bSpa)
            ElseIf boVzLuT Then
                If bSpa = 1 Then
                    ' A single LuT column takes all entries.
                    sww(1) = iAnzV
                End If
                AusVzlFilesStdList_LuT(bSpa, iaSR, ibSR, sww)
            ElseIf CInt(bVzTyp) = 18 Then
                AusVzlFilesJahrTag()
            Else
                AusVzlFilesStdList(iAnzSR, bSpa, iaSR, ibSR, sww)
            End If
            oGesaFile.WriteLine("</table></div>")
            AusO.FusszeilenText("G", False)
            AusO.Fusszeilen("G")
        End If
    End Sub

End Class
