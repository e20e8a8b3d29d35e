' Turns the buffered GEDCOM NOTE, REPO, SOUR, _LOC and OBJE records into the row tables sNor,
' sRer, sSor, sLor and sObr, one record kind after another. Each buffered record is one string of
' lines joined by "¤". GetRecDataNORSL splits it into sBuff, sets the shared fields iBuff, nBuff,
' xRef and cRtyp, and calls the matching PrepRec*Data method. It then narrows the list switches,
' checks the placeholder combinations, replaces placeholder codes through TransRecCode2Dat and
' attaches buffered media links. PrepRecLocData builds one _LOC row from the record's subordinate
' lines.
Imports Microsoft.VisualBasic.FileIO
Imports Ortsfamilienbuch.OFB

Partial Public Class GedEin


    Private Sub GetRecDataNORSL()

        Dim i As Integer, j As Integer, boPnrTf As Boolean
        Dim aObjeIdCopy As ArrayList

        ' With no records of any of the five kinds, the label jumps past all loops, so the list
        ' switches below are still narrowed.
        If (iAnzNr + iAnzOr + iAnzRr + iAnzSr + iAnzLr) <= 0 Then GoTo 41

        OFB.prbMain.Visible = iAnzP > 1000

        If iAnzOr > 0 Then
            cRtyp = "O"c
            OFB.prbMain.Maximum = iAnzOr
            ' The original count is kept in j and iAnzOr starts again at zero. The closing ReDim
            ' trims sObr to whatever iAnzOr holds after the loop.
            j = iAnzOr : iAnzOr = 0
            ' The ids are read from the copy because aObjeId is emptied before the loop.
            aObjeIdCopy = New ArrayList : aObjeIdCopy = CType(aObjeId.Clone, ArrayList) : aObjeId.Clear()


            For i = 0 To j - 1
                If i Mod 100 = 0 Then
                    OFB.WriteTss(lMs(176) & " OBJE (=> " & j.ToString("#,##0") & " )")
                    ' Progress is refreshed every 100 records, and DoEvents keeps the form
                    ' responsive during long imports.
                    OFB.prbMain.Value = Math.Min(i, OFB.prbMain.Maximum) : System.Windows.Forms.Application.DoEvents()
                End If

                sBuff = Split(CStr(aObjeRec(i)), "¤") : iBuff = sBuff.Length
                nBuff = CInt(aObjeLn(i)) : xRef = CStr(aObjeIdCopy(i))

                'GedEin.vb <PrepRecObjeData> dient auch als Prüfung der Konsistenz
                PrepRecObjeData()

            Next i
            ReDim Preserve sObr(5, iAnzOr - 1)
        End If

        If iAnzLr > 0 Then
            cRtyp = "L"c
            OFB.prbMain.Maximum = iAnzLr
            j = iAnzLr
            For i = 0 To j - 1
                If i Mod 100 = 0 Then
                    OFB.WriteTss(lMs(176) & " _LOC (=> " & j.ToString("#,##0") & " )")
                    OFB.prbMain.Value = Math.Min(i, OFB.prbMain.Maximum) : System.Windows.Forms.Application.DoEvents()
                End If

                sBuff = Split(CStr(aLocRec(i)), "¤") : iBuff = sBuff.Length
                nBuff = CInt(aLocLn(i)) : xRef = CType(aLocId(i), String)

                'GedEin.vb <PrepRecLocData> dient auch als Prüfung der Konsistenz
                iAnzLr = i
                PrepRecLocData()
            Next i
            iAnzLr = j
            ReDim Preserve sLor(4, iAnzLr - 1)
        End If

        If iAnzSr > 0 Then
            cRtyp = "S"c
            OFB.prbMain.Maximum = iAnzSr
            j = iAnzSr
            For i = 0 To j - 1

                If i Mod 100 = 0 Then
                    OFB.WriteTss(lMs(176) & " SOUR (=> " & j.ToString("#,##0") & " )")
                    OFB.prbMain.Value = Math.Min(i, OFB.prbMain.Maximum) : System.Windows.Forms.Application.DoEvents()
                End If

                sBuff = Split(CStr(aSourRec(i)), "¤") : iBuff = sBuff.Length
                nBuff = CInt(aSourLn(i)) : xRef = CType(aSourId(i), String)

                'GedEin.vb <PrepRecSourData> dient auch als Prüfung der Konsistenz
                iAnzSr = i
                PrepRecSourData()
            Next i
            iAnzSr = j
            ReDim Preserve sSor(1, iAnzSr - 1)
        End If

        If iAnzNr > 0 Then
            cRtyp = "N"c
            OFB.prbMain.Maximum = iAnzNr
            For i = 0 To iAnzNr - 1

                If i Mod 100 = 0 Then
                    OFB.WriteTss(lMs(176) & " NOTE (=> " & iAnzNr.ToString("#,##0") & " )")
                    OFB.prbMain.Value = Math.Min(i, OFB.prbMain.Maximum) : System.Windows.Forms.Application.DoEvents()
                End If

                sBuff = Split(CStr(aNoteRec(i)), "¤") : iBuff = sBuff.Length
                nBuff = CInt(aNoteLn(i)) : xRef = CType(aNoteId(i), String)

                'GedEin.vb <PrepRecNoteData> dient auch als Prüfung der Konsistenz
                PrepRecNoteData(i)
            Next i
            ReDim Preserve sNor(1, iAnzNr - 1)
        End If

        If iAnzRr > 0 Then
            cRtyp = "R"c
            OFB.prbMain.Maximum = iAnzRr
            For i = 0 To iAnzRr - 1

                If i Mod 100 = 0 Then
                    OFB.WriteTss(lMs(176) & " REPO (=> " & iAnzRr.ToString("#,##0") & " )")
                    OFB.prbMain.Value = Math.Min(i, OFB.prbMain.Maximum) : System.Windows.Forms.Application.DoEvents()
                End If

                sBuff = Split(CStr(aRepoRec(i)), "¤") : iBuff = sBuff.Length
                nBuff = CInt(aRepoLn(i)) : xRef = CType(aRepoId(i), String)

                'GedEin.vb <PrepRecRepoData> dient auch als Prüfung der Konsistenz
                PrepRecRepoData(i)
            Next i
            ReDim Preserve sRer(1, iAnzRr - 1)
        End If

        OFB.prbMain.Visible = False


41:
        ' A list switch stays on only if records of that kind exist. For example, an import with
        ' no NOTE records turns off list 0 even if the user enabled it.
        boNORSL_List(0) = boNORSL_List(0) AndAlso iAnzNr > 0
        boNORSL_List(2) = boNORSL_List(2) AndAlso iAnzRr > 0
        boNORSL_List(3) = boNORSL_List(3) AndAlso iAnzSr > 0
        boFuNoList = boFuNoList AndAlso iAnzSr > 0
        boNORSL_List(4) = boNORSL_List(4) AndAlso iAnzLr > 0

        boPnrTf = False


        ' In PrepRecLocData, row 4 of boTransRec is set when a location's note, source or _LOC
        ' text holds sPhN, sPhS or sPhL (columns 0, 3 and 4). Each combination checked here
        ' involves row or column 3 and sets boPnrTf.
        If boTransRec(2, 0) AndAlso boTransRec(3, 2) AndAlso boTransRec(0, 3) Then
            boNORSL_List(0) = True : boNORSL_List(2) = True : boPnrTf = True
        End If

        If boTransRec(3, 0) AndAlso boTransRec(0, 3) Then boNORSL_List(0) = True : boPnrTf = True
        If boTransRec(1, 0) AndAlso boTransRec(3, 1) AndAlso boTransRec(0, 3) Then boNORSL_List(0) = True : boPnrTf = True
        If boTransRec(3, 1) AndAlso boTransRec(1, 3) Then boPnrTf = True

        ' Any combination that sets boPnrTf needs the source list (boNORSL_List(3)). Without it,
        ' the import is stopped: boGedErr is set and the buttons are re-enabled.
        If boPnrTf AndAlso Not boNORSL_List(3) Then
            MessageBox.Show(lMs(262), lMs(261), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            boGedErr = True : OFB.WriteTss(lMb(26)) : OFB.ButtonEnabled(True) : Exit Sub
        End If

        ' Placeholder codes are replaced only for the placeholder kinds switched on (boPhR, boPhN,
        ' boPhS, boPhL), and within them only where a matching boTransRec entry was set.
        If boPhR Then
            If boTransRec(2, 0) Then TransRecCode2Dat("N"c, "REPO", sRer, iAnzRr, 0)
            TransRecCode2Dat("R"c, "SOUR", sSor, iAnzSr, 0)
        End If
        If boPhN Then
            If boTransRec(3, 0) Then TransRecCode2Dat("N"c, "SOUR", sSor, iAnzSr, 0)
            If boTransRec(4, 0) Then TransRecCode2Dat("N"c, "LOC", sLor, iAnzLr, 0)
        End If
        If boPhS Then
            If boTransRec(3, 0) Then TransRecCode2Dat("S"c, "SOUR", sSor, iAnzSr, 0)
            If boTransRec(2, 0) Then TransRecCode2Dat("S"c, "REPO", sRer, iAnzRr, 0)
            If boTransRec(0, 3) Then TransRecCode2Dat("S"c, "NOTE", sNor, iAnzNr, 0)
            If boTransRec(4, 3) Then TransRecCode2Dat("S"c, "LOC", sLor, iAnzLr, 0)
        End If
        If boPhL AndAlso boTransRec(4, 4) Then TransRecCode2Dat("L"c, "LOC", sLor, iAnzLr, 0)

        If boTransRec(1, 0) Then TransRecCode2Dat("N"c, "OBJE", sObr, iAnzOr, 0)
        If boTransRec(1, 3) Then TransRecCode2Dat("S"c, "OBJE", sObr, iAnzOr, 0)


        ' The media rows attached to sources (sMeS) and locations (sMeL) are processed for both
        ' the "S" and "N" codes, with mode 2 instead of 0.
        TransRecCode2Dat("S"c, "SOUR.OBJE", sMeS, iRecMeS, 2) : TransRecCode2Dat("N"c, "SOUR.OBJE", sMeS, iRecMeS, 2)
        TransRecCode2Dat("S"c, "_LOC.OBJE", sMeL, iRecMeL, 2) : TransRecCode2Dat("N"c, "_LOC.OBJE", sMeL, iRecMeL, 2)


        'wird ebenfalls am Ende von <WriteObjeList> bzw. <Note2Dat> aufgerufen
        If iRecMedBuf > 0 Then

            ' Each sMedBuf entry holds a row number in column 0 and an OBJE id in column 1.
            ' Entries whose id is not in aObjeId are skipped.
            For i = 0 To iRecMedBuf - 1

                j = aObjeId.IndexOf(sMedBuf(1, i))
                If j > -1 Then
                    ' The second argument is True when sObr column 3 holds "URL".
                    boFot = IsObjeFoto(sObr(2, j), sObr(3, j) = "URL")
                    TransObjeIFSL("S"c, CInt(sMedBuf(0, i)), sObr(2, j), sObr(1, j), sObr(0, j), sObr(3, j), sObr(5, j), 9)
                End If

            Next i
        End If

    End Sub


    Private Sub PrepRecLocData()

        Dim i As Integer = 0, j As Integer, sTag As String = "", sMerkmal As String = "", sOut As String = ""

        ' The 14 output segments and the five sLor cells of the current row are cleared, so
        ' nothing carries over from the previous location.
        cRtyp = "L"c : For j = 0 To 13 : sOutL(j) = "" : Next : For j = 0 To 4 : sLor(j, iAnzLr) = "" : Next
        sRecNSRLO = "" : sExid = ""

        While i < iBuff
            ' Index 0 is the record's level-0 line, so only the subordinate lines are parsed.
            If i > 0 Then

                SplitTagMerkmal(sTag, sMerkmal, sBuff(i))
                Select Case sTag

                    Case "1 NAME" : GetSubLvlLocName("2"c, sTag, sMerkmal, i)
                    Case "1 TYPE" : GetSubLvlLocType("2"c, sTag, sMerkmal, i)
                    Case "1 OBJE" : GetSubLvlO_LS("1"c, sTag, sMerkmal, i, "L"c, iAnzLr)

                    Case "1 NOTE", "1 SNOTE"
                        sOut = ""
                        If sTag = "1 NOTE" AndAlso Not sMerkmal.StartsWith("@") Then
                            ' A "1 NOTE" whose value does not start with "@" is embedded text.
                            ' Pointers and SNOTE go through GetSubLvlNote. The prefix is the label
                            ' sLoTgNam(1) for the first note and ", " for later ones.
                            GetSubLvlNoteEmb("2"c, sTag, sMerkmal, i, ", ", sOut, 4, CStr(IIf(sOutL(1).Length = 0, sLoTgNam(1), ", ")), "")
                        Else
                            GetSubLvlNote("2"c, sTag, sMerkmal, i, ", ", sOut, 4, CStr(IIf(sOutL(1).Length = 0, sLoTgNam(1), ", ")), "")
                        End If
                        'SsT-Button-Einstellung '23'
                        If boSsT(23) Then sOutL(1) &= sOut.Replace(", ,", ",")
                        ' Marks that this location text contains a note placeholder, which
                        ' triggers the later "N"/"LOC" substitution.
                        If sOutL(1).IndexOf(sPhN) > -1 Then boTransRec(4, 0) = True

                    Case "1 SOUR"
                        sOut = ""
                        GetSubLvlSour("2"c, sTag, sMerkmal, i, ", ", sOut, 4, CStr(IIf(sOutL(2).Length = 0, sLoTgNam(2), ", ")), "")
                        'SsT-Button-Einstellung '24'
                        If boSsT(24) Then sOutL(2) &= AddSourSep(sOut, sOutL(2) <> "")
                        If sOutL(2).IndexOf(sPhS) > -1 Then boTransRec(4, 3) = True

                    Case "1 _LOC"
                        sOut = ""
                        ' The _LOC text is accumulated in segment 9, joined by a space when
                        ' NoKomma accepts sOut and by ", " otherwise. For example, "A" plus "B"
                        ' gives "A B" or "A, B".
                        GetSubLvlLocLoc("2"c, sTag, sMerkmal, i, sOut, 4)
                        'SsT-Button-Einstellung '50'
                        If boSsT(50) AndAlso sMerkmal.Length > 0 Then
                            '!!! Anlage Chr(0) in Level2 aktivieren !!!
                            If NoKomma(sOut, 0) Then sOutL(9) &= IIf(sOutL(9).Length > 0, " ", "") & sOut Else sOutL(9) &= IIf(sOutL(9).Length > 0, ", ", "") & sOut
                        End If
                        If sOutL(9).IndexOf(sPhL) > -1 Then boTransRec(4, 4) = True

                    Case "1 MAP", "1 _GOV"
                        If sTag = "1 _GOV" Then
                            sLor(2, iAnzLr) = sMerkmal
                        Else
                            ' Looks at most two lines ahead for LATI and LONG, so it never reads
                            ' past the end of sBuff. With iBuff = 10 and i = 8, only j = 1 is
                            ' checked.
                            For j = 1 To Math.Min(2, iBuff - 1 - i)
                                If sBuff(i + j).StartsWith("2 LATI") Then
                                    sLor(3, iAnzLr) = OFB.Base.GetMerkmal(sBuff(i + j))
                                ElseIf sBuff(i + j).StartsWith("2 LONG") Then
                                    sLor(4, iAnzLr) = OFB.Base.GetMerkmal(sBuff(i + j))
                                End If
                            Next j
                        End If
                        GetSubLvlLocStd("1"c, sTag, sMerkmal, i)

                    Case "1 POST", "1 _POST", "1 _AIDN", "1 _DMGD", "1 _FPOST", "1 _FSTAE", "1 _FCTRY", "1 _MAIDENHEAD" ' nur L (temp für Migrationswork)
                        GetSubLvlLocStd("1"c, sTag, sMerkmal, i)

                    Case "1 EXID"
                        GetSubLvlExid("2"c, sTag, sMerkmal, i, sExid, "L"c)

                    Case "1 CHAN", "1 _CREAT", "1 CREA" : SkipSubLvl("2"c, i) '!!! Anlage Chr(0) in GetSub<Typ>Level2 aktivieren, wenn Deaktivierung wieder umgekehrt !!!

                    Case "1 EVEN"
                        ' The skip level is one above the tag's own level: "1" becomes "2". The
                        ' error is logged under "0 _LOC.1 EVEN".
                        AddNoAnalGedErr("0 _LOC." & sTag) : SkipSubLvl(Chr(1 + Asc(sTag(0))), i)

                    Case Else : SkipLogFile(sTag, i, "", "")

                End Select
            End If
            i += 1
        End While

        ' An EXID value is appended to the note segment after the label sNam(36), only when
        ' setting 65 is on.
        If sExid.Length > 0 AndAlso boSsT(65) Then sOutL(1) &= (IIf(sOutL(1).Length > 0, ", ", "") & sNam(36)) & sExid

        ' sRecNSRLO collects the location's linked record references with a leading "¤", which is
        ' stripped here.
        sLor(1, iAnzLr) = sRecNSRLO.TrimStart("¤"c)

        ' Segments 11 and 12 are folded into 5. The joined text is expected to start with ", ",
        ' which is dropped behind the label. For example, "" & ", X" gives sLoTgNam(5) & "X".
        sOut = sOutL(5) & sOutL(11) & sOutL(12) : If sOut.Length > 0 Then sOutL(5) = sLoTgNam(5) & sOut.Substring(", ".Length)

        If sOutL(9).Length > 0 Then
            '!!! Anlage Chr(0) in GetSub<Typ>Level2 aktivieren, wenn Deaktivierung wieder umgekehrt !!!
            If NoKomma(sOutL(9), 0) AndAlso sLoTgNam(7) = ", " Then
                sOutL(9) = " " & sOutL(9)
            Else
                sOutL(9) = sLoTgNam(7) & sOutL(9)
            End If
        End If

        ' The output order is segments 10 and 13 first, then 0 to 9. Segments 11 and 12 are
        ' already inside segment 5.
        sOut = sOutL(10) & sOutL(13) : For j = 0 To 9 : sOut &= sOutL(j) : Next 'dies hier ist ein bisschen tricky....
        ' A leading sCrErs is stripped, then a leading ", ", then sCrErs again. For example,
        ' sCrErs & ", Ort" ends as "Ort". If nothing is left, sLor(0) stays empty.
        sOut = sOut.Substring(CInt(IIf(sOut.StartsWith(sCrErs), lCrErs, 0)))
        sOut = sOut.Substring(CInt(IIf(sOut.StartsWith(", "), 2, 0)))
        If 0 < sOut.Length Then sLor(0, iAnzLr) = sOut.Substring(CInt(IIf(sOut.StartsWith(sCrErs), lCrErs, 0)))

    End Sub

End Class
