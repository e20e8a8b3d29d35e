Imports System.IO
Imports OFB

Partial Public Class AusVl

#Region "Variablen Verzeichnis-Liste"
#End Region

    ' Sortierte Personen-Records, Verzeichnisse


#Region "Verzeichnisse ausgeben"

    Private Sub AusVzlFilesStdList_LuT( _
        bSpa As Integer,
        von() As Integer,
        bis() As Integer,
        iGap() As Integer)

        Dim sPt, N2 As String,
            Ext As String = sFiNaE,
            sExEr As String = sFiEx,
            iZS() As String = {"", ""},
            iSp(1) As Integer,
            j, u, v, idxP As Integer,
            boVZi As Boolean,
            boGrupGes As Boolean = (bVzTyp = 16 AndAlso bPhonNN = 3 _
                                AndAlso PhFrm.chkNameXfer.Checked _
                                AndAlso sPhonNX.Length > 0) ' ob die einzelnen Namen in Gruppe zu finden sind

        ' Volltext-Suchliste
        oGesaFile.WriteLine("<tr>")
        iSp(0) = 0  ' Gap-Summe
        For u = 0 To bSpa - 1   ' für jede Spalte
            If u > 0 Then
                oGesaFile.WriteLine("<td>&nbsp;</td>") ' leere Spalte zwischen Namens-Spalten
            End If
            oGesaFile.WriteLine(sVzKopfLuT(0))  ' <td valign="top" ... > Kontur-Tabelle
            oGesaFile.WriteLine(sVzKopfLuT(1))  ' <table border="0" cellpadding="0" cellspacing="0">
            oGesaFile.WriteLine(sVzKopfLuT(2))  ' <tr>
            ' iGap(0) is the start offset of the first column, and iGap(u + 1) is the row count of
            ' column u, so iSp(0) is always the sVerzLst index of the column's first row.
            iSp(0) += iGap(u)   ' Anzahl Personen in Spalte
            For j = 0 To iGap(u + 1) - 1 ' für jede Ausgabe-Zeile
                idxP = j + iSp(0)

                boVZi = True ' Verweiszeile ausgeben

                sPt = "<tr><td colspan=2>" ' Zeile 1
                sPt += Prep_sVerzLst_Aus(idxP, False, True)  ' 1 Person (Name, Datum, Eltern)
                If boGrupGes Then boVZi = sPt.IndexOf(sAliZ) < 0 ' kein Eintrag für Alias-Filter

                If boVZi Then
                    sPt += "</td></tr><tr><td>&nbsp;</td><td>"    ' Zeile 2
                    sPt += sSc(0, 16) ' Link-Tag

                    N2 = ""
                    For v = von(u) To bis(u)
                        If sSortR(2, v) <> "" Then ' kein Eintrag für Personen ohne Namen
                            ' sSortR must be in the same name order as sVerzLst: the first record
                            ' whose name differs, compared case-insensitively, ends this entry's
                            ' references, and von(u) is moved there so the next row continues from
                            ' that record.
                            If sVerzLst(1, idxP).ToUpper = sSortR(3, v).ToUpper Then
                                ' Consecutive records with the same number get only one reference.
                                If N2 <> sSortR(0, v) Then
                                    ' IIf evaluates both branches, so the sSortP index is computed
                                    ' even when boTyp48 is off. With non-strict conversion the
                                    ' string number plus iAdNr is added numerically: "12" with
                                    ' iAdNr 100 gives sPreNr & 112.
                                    xNr = CStr(IIf(boTyp48, sSortP(3, sSortR(0, v) - 1), sPreNr & (sSortR(0, v) + iAdNr))) ' Nr. Erstreferenz
                                    If boRefDel Then
                                        sPt &= sKl(2) & xNr & sKl(3)    ' keine Referenz
                                    Else
                                        sPt &= " <a href=""" & AusO.AddSd(sSortR(0, v), False) & Ext &
                                                sSortR(0, v) &
                                               sExEr & sKl(0) & xNr & sKl(1) ' Sucheintrag
                                    End If
                                    ' Long runs of references are flushed in parts of about 1000
                                    ' characters, so no single written line grows with the number
                                    ' of records.
                                    If sPt.Length > 1000 Then
                                        oGesaFile.WriteLine(sPt)
                                        sPt = ""
                                    End If

                                    N2 = sSortR(0, v)
                                End If
                            Else
                                von(u) = v
                                Exit For
                            End If
                        End If
                    Next 'v
                    oGesaFile.WriteLine(sPt)
                    oGesaFile.WriteLine(sSc(1, 16) & "</td></tr>")
                Else
                    oGesaFile.WriteLine(sPt & "</td></tr>")
                End If
            Next 'j
            oGesaFile.WriteLine("</table></td>")
        Next 'u
        oGesaFile.WriteLine("</tr>")
    End Sub

    Private Function PrepListAhnen(
        ByVal s As String,
        ByVal idx As Integer,
        ByVal typ As Char,
        ByVal boPart As Boolean,
        Optional ByVal idxDaI As Integer = -1
     ) As String

        ' Ahnenliste - Ort des Ahnen am Ende in runde Klammern
        ' a) oder bei Lebensdaten am Anfang des Datumteils
        Dim iPos, iPosD As Integer, u As String

        If boVzAhnOrt Then
            If typ = "A" Then
                iPosD = sSortP(0, idx)
            Else
                iPosD = idxDaI
            End If

            ' Ort kann weggelassen werden
            If (bDaI(8, iPosD) = 9 AndAlso boDs1(4)) OrElse bDaI(8, iPosD) = 3 OrElse bDaI(8, iPosD) = 2 Then
                u = s
            Else

                ' Ort an den Anfang des Datums einfügen
                iPos = s.LastIndexOf("( ")
                ' iPos ends on the " - " after the last "( ", so s must hold "( begin - end )".
                ' "Name ( 1801.03.04 - 1870.05.06 )" becomes "Name ( 1801.03.04 P1 - 1870.05.06 P2
                ' )", with P1 from sDaI(4) and P2 from sDaI(10).
                iPos += 2 + s.Substring(iPos + 2).IndexOf(" - ")  ' Beginn Datum abtrennen
                u = s.Substring(0, iPos) &
                    IIf(sDaI(4, iPosD).Length > 0, " " + sDaI(4, iPosD), "")
                s = s.Substring(iPos)

                ' Ort an das Ende des Datums einfügen
                iPos = s.Length - 2
                u &= s.Substring(0, iPos) &
                    IIf(sDaI(10, iPosD).Length > 0, " " + sDaI(10, iPosD), "") &
                    s.Substring(iPos)
            End If
        Else
            u = s
        End If

        If boVzAhnNr AndAlso typ = "A" Then
            u &= sKl(2) & sSortP(3, idx) & sNamLn(1)
        End If
        If boVzAhnId AndAlso typ = "A" Then
            u &= sKl(2) & sDaI(26, sSortP(0, idx)) & sNamLn(1)
        End If
        If boPart AndAlso typ = "A" Then
            If iSortP4(1, idx) > 0 Then
                s = u
                iPos = s.LastIndexOf("( ")
                u = s.Substring(0, iPos) &
                  InsDat(sNamLn(2), sSign(4) & iSortP4(1, idx), "", "", "") &
                  s.Substring(iPos - 1)
            End If
        End If

        Return u
    End Function
    Public Function PrepDate2Person(ByVal s As String) As String
        Dim p As Integer = s.LastIndexOf("( ")
        ' Both dates after "( " must be exactly 10 characters. "( 1801.03.04 - 1870.05.06 )"
        ' becomes "( 1801 - 1870 )", and a "0000" year is left empty, giving "(  - 1870 )".
        Dim res As String = s.Substring(0, p + 2)

        s = s.Substring(p + 2)
        res &= IIf(s.StartsWith("0000"), "", s.Substring(0, 4))
        s = s.Substring(10)
        res &= s.Substring(0, 3)
        s = s.Substring(3)
        res &= IIf(s.StartsWith("0000"), "", s.Substring(0, 4))
        res &= s.Substring(10)

        If boNoLifeTimeSpace Then res = RemLifeTimeSpace(res)

        Return res
    End Function
    Private Function PrepPerson(ByVal j As Integer) As String
        ' Person mit *- und --- Daten in Verzeichnissen und Liste
        Dim i1() As Integer = {0, 4} ' bDaI Index von Beginn und Ende
        Dim i2() As Integer = {3, 9} ' sDaI Index von Beginn und Ende
        Dim u, v As String

        ' The output has the form "Surname, Given ( begin - end )". PrepListAhnen and
        ' PrepDate2Person cut it by these markers.
        u = sDaI(1, j) & ", " & sDaI(0, j) & " ( " ' Beginn: "Name, Vorname ("

        For k = 0 To 1
            ' Ort weggelassen?
            If bDaI(i1(k), j) = 5 OrElse bDaI(i1(k) + 1, j) = 5 Then
                v = "0000.00.00"
            Else
                ' Datum wenn leer dann Ort
                v = IIf(sDaI(i2(k), j) = "0000.00.00", sDaI(i2(k) + 3, j), sDaI(i2(k), j))
            End If
            u &= v & IIf(k = 0, " - ", " )") ' Ende: "xxxx.xx.xx* - )"
        Next
        Return u
    End Function
    Private Function IsOrtHeim(ByVal sOrt As String) As Boolean
        ' Ort auf sHeimOrt (default) prüfen
        Dim bH As Boolean = False
        If sOrt.Length Then
            For j = 0 To iAnzO - 1
                ' The lowercased place is matched with Like, so sHeimOrt entries are lowercase
                ' patterns. An empty place is never a home place.
                If sOrt.ToLower Like sHeimOrt(j) Then
                    bH = True
                    Exit For
                End If
            Next
        End If
        Return bH
    End Function
    Private Function Prep_sVerzLst_Aus(ic As Integer, boDeta As Boolean, Optional boLuT As Boolean = False) As String

        ' Vorbereiten des Arrayeintrags sVerzLst für Ausgabe typgerecht (Datum und Name)

        Dim u As String = sVerzLst(3, ic)
        Dim Id As Integer = 0 ' Index für Nameneintrag
        If boDeta Then
            Id = 1  ' bei Details nur Nachname, Vorname
        Else        ' sonst nach Typ
            Select Case bVzTyp
                Case 3 To 10, 15 To 17, 19 To 23
                    Id = 1  ' Nachname, Vorname
            End Select
        End If

        Dim DatNam As String = sVerzLst(Id, ic)

        Select Case bVzTyp

            Case 0 To 2, 14, 24
                ' default, Verlobungen und Geo-Liste
                DatNam = PrepDate2Person(DatNam)

            Case 12, 13 ' Meister, Ehefrauen
                If boNoLifeTimeSpace Then DatNam = RemLifeTimeSpace(DatNam)

            Case 7, 8, 10
                ' Familien: Datum kurzen und rechtsbündig oder mit vollen Datum linksbündig
                If Not boVzDatNam Then
                    DatNam = "<div align=""right"">" & DatNam & "</div>"
                Else
                    ' Id is reused here as the position of the first hyphen. The padding depends
                    ' on that position, so the hyphens line up in the left-aligned column.
                    Id = DatNam.IndexOf("-") ' HYPHEN-MINUS (eckigen Klammer)
                    Select Case bDatFrm ' Spaces bei Datum-Names-Format

                        Case 0, 3 ' DRL / gem. Vorgabe i.d. Ini-Datei
                            If Id = 5 Then DatNam = "&nbsp;&nbsp; &nbsp; &nbsp; &nbsp; &nbsp; " & DatNam ' Unicode! 13Z * '&nbsp; ' (&nbsp;ist space)
                            If Id = 9 Then DatNam = "&nbsp; &nbsp;" & DatNam ' 2 = Spaces

                        Case 5 ' MDRZ
                            If Id = 5 Then DatNam = " &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; &nbsp; " & DatNam ' Unicode! 13Z * '&nbsp; ' (&nbsp;ist space)
                            If Id = 9 Then DatNam = " &nbsp; &nbsp; &nbsp; " & DatNam ' 2 = Spaces

                        Case 1 ' MDZ
                            If Id = 5 Then DatNam = "&nbsp; &nbsp; &nbsp; &nbsp; " & DatNam ' Unicode!
                    End Select
                End If
        End Select

        ' sVerzLst(3) is only filled on the first entry of a new letter or year, so splits and
        ' anchors happen only at group starts. Anchors are 1-based: entry 0 gets "i1".
        If sVerzLst(3, ic) <> "" Then
            If boVzSplit Then
                Select Case bVzTyp

                    Case 7, 8, 10

                        SplitVzlist("S")

                    Case 0 To 6, 9, 12 To 17, 19 To 24
                        ' A split is only made when the previous group letter lies from "A" up to
                        ' but not including "X".
                        If sVzSplLast >= "A" AndAlso sVzSplLast < "X" Then _
                            SplitVzlist(IIf(boDeta, "D", IIf(boLuT, "L", "S"))) ' split namesorted list
                        sVzSplLast = u(0)
                End Select
            End If

            DatNam = "<a name=""i" & (ic + 1) & """></a>" & DatNam
        End If

        Return DatNam

    End Function
    Private Sub Prep_sVerzLst_3()
        ' sVerzLst(3, i) neu belegen
        ' - Erster Buchstabe Nachnamen bzw. Jahr des Datums

        Dim i As Integer, z As Integer, d As Integer
        Dim u As Char, t As String

        Dim sa As Char = "x"

        If iAnzV > 0 Then
            Select Case bVzTyp
                Case 0 To 6, 9, 12 To 17, 19 To 24

                    ' Anfangsbuchstabe Nachname
                    For i = 0 To iAnzV - 1
                        sVerzLst(3, i) = ""
                        ' An empty surname counts as " ". A letter is stored only where it differs
                        ' from the previous row's letter.
                        u = Umlaut2Char(IIf(sVerzLst(1, i) = "", " ", sVerzLst(1, i).ToUpper).Chars(0))
                        If u <> sa Then
                            sa = u
                            sVerzLst(3, i) = u
                        End If
                    Next

                Case 7, 8, 10
                    For i = 0 To iAnzV - 1
                        sVerzLst(3, i) = ""
                        ' The year is taken only when the first "." is at position 4. "1801.03.04"
                        ' gives 1801. Any other form fails the conversion and inherits the
                        ' previous row's year, or "0" on the first row.
                        If sVerzLst(2, i) = "" Then t = " " Else t = sVerzLst(2, i)
                        z = t.Length : d = t.IndexOf(".") ' d = Anzahl Startziffern
                        If z >= d AndAlso d = 4 Then
                            t = t.Substring(0, d)
                        Else
                            t = " "
                        End If
                        Try
                            d = CType(t, Integer)
                        Catch ex As Exception
                            If i = 0 Then
                                t = "0"
                            Else
                                t = sVerzLst(3, i - 1)
                            End If
                        End Try
                        sVerzLst(3, i) = t
                    Next
            End Select
        End If
    End Sub
    Private Sub Prep_sVerzLst_Namen()
        ' sVerzLst neu belegen

        Dim sD As String, n1 As String = "", n2 As String = "",
            i As Integer,
            boNoLif As Boolean = False,
            boAnfBu As Boolean = (bVzTyp = 3 AndAlso OFB.chkSepVn.Checked),
            boSplit As Boolean = False ' Splitt-Kennz für Verzeichnis
        ' sD = Datumsteil von sSortR(2,i)
        ' n1 = Namensteil von sSortR(2,i) nach dem Datum
        ' n2 = sSortR(3,i)-Wert("Grosschreibung") der letzten Druck-Aus
        ' boSplit = kein Buchstabenfortschaltung für 7, 8 und 10

        If iAnzR > 0 Then
            ' iAnzV must be 0 on entry. The array is sized for every record and trimmed to the
            ' iAnzV entries used at the end.
            ReDim sVerzLst(3, iAnzR - 1)

            If bVzTyp = 16 AndAlso boPhonLst Then AusPhonNNvzl() ' Liste der phonetischen Nachnamen
            Prep_sSortR_456_Umlaut() ' Umlaute ersetzen

            Select Case bVzTyp
                Case 7, 8, 10
                    SortString_2Z(sSortR, 0, iAnzR - 1, 4, 0, True)
                    boSplit = True

                Case 3 To 6, 9, 15 To 17, 19 To 23
                    SortString_3Z(sSortR, 0, iAnzR - 1, 4, 1, 0, True)

                Case Else       ' 0 To 2, 11 To 14, 18, 24
                    SortString_3Z(sSortR, 0, iAnzR - 1, 5, 4, 0, True)
            End Select

            boAnfBu = boAnfBu AndAlso Not boSplit

            For i = 0 To iAnzR - 1
                If boSplit AndAlso sSortR(2, i) <> "" Then
                    If boVzDatNam Then
                        sD = sSortR(2, i).Substring(0, 10)
                        n1 = sSortR(2, i).Substring(10)
                    Else
                        sD = sSortR(2, i)
                    End If
                    sSortR(2, i) = Ged.AusDatForm(sD, 0, 0, False) & n1
                    ' The formatted date and name is copied into column 3, so the duplicate check
                    ' below keeps one entry per distinct date and name.
                    sSortR(3, i) = sSortR(2, i) ' Datum für splitten

                End If
                ' This is written for every record into the next free slot. A duplicate's value is
                ' overwritten by the next new entry, so each entry keeps the value of its first
                ' record.
                If boSplit Then sVerzLst(2, iAnzV) = sSortR(4, i)

                If boAnfBu Then
                    If n2 <> sSortR(3, i).ToUpper Then
                        sVerzLst(0, iAnzV) = sSortR(2, i) 'Datum + Name
                        sVerzLst(1, iAnzV) = sSortR(3, i) 'Name
                        n2 = sSortR(3, i).ToUpper
                        ' Names are merged case-insensitively. If the first spelling differs from
                        ' its Text1Ucase form, the first later spelling equal to that form
                        ' replaces it, and only once.
                        boNoLif = sSortR(3, i) <> Text1Ucase(sSortR(3, i), True)
                        iAnzV += 1
                    Else
                        If boNoLif AndAlso sSortR(3, i) = Text1Ucase(sSortR(3, i), True) Then
                            sVerzLst(1, iAnzV - 1) = sSortR(3, i)
                            boNoLif = False ' Name nur im 1. Fund
                        End If
                    End If
                Else
                    If n2 <> sSortR(3, i).ToUpper Then
                        sVerzLst(0, iAnzV) = sSortR(2, i) 'Datum + Name
                        sVerzLst(1, iAnzV) = sSortR(3, i) 'Name
                        n2 = sSortR(3, i).ToUpper
                        iAnzV += 1
                    End If
                End If
            Next i
            ReDim Preserve sVerzLst(3, iAnzV - 1)
        End If
    End Sub
    Private Sub AusPhonNNvzl()
        ' PhonNN Nachnamen/Vornamen in Datei
        ' sSortR(3, i) - Nachname
        ' sSortR(2, i) - Vorname
        Dim n2 As String = "ÄÄÄ", j As String,
            i As Integer, t() As String,
            sp As New ArrayList, fiP As StreamWriter

        Dim i2 As Integer = 20
        ' Datei kreieren
        fiP = New StreamWriter(sPhonFile, False, System.Text.Encoding.UTF8) ' Overwrite
        Dim sOWd As String
        If bPhonNN = 3 Then
            sOWd = sOpdFile ' gesamte Gedcomdatei anzeigen
        Else
            sOWd = OFB.cmbPhonNN.Text
        End If
        fiP.WriteLine(InsDat(lMs(169), sGedFile, sOWd, "", "")) ' Datei einfügen
        fiP.WriteLine("-".PadRight(50, "-"C))

        sp.Clear()
        For i = 0 To iAnzR - 1
            j = sSortR(3, i) & "¤" & sSortR(2, i) ' nur sinnvolle Einträge (Vornamen darf fehlen)
            ' This only drops adjacent duplicates. Entries containing the alias marker sAliZ are
            ' left out.
            If n2 <> j AndAlso j.IndexOf(sAliZ) < 0 Then ' Doppelte raus
                sp.Add(j) : n2 = j
            End If
        Next

        ' ArrayList.Sort uses the current culture's string order. Sorting brings the remaining
        ' duplicates together for the second check.
        sp.Sort()
        For i = 0 To sp.Count - 1
            If n2 <> sp(i) Then
                t = sp.Item(i).ToString.Split("¤"c)
                ' Lines where surname and given name are equal are not written. PadRight does not
                ' cut, so surnames longer than 20 characters push the given name right.
                If t(0) <> t(1) Then _
                    fiP.WriteLine(t(0).PadRight(i2, " "c) & t(1))
                n2 = CStr(sp(i))
            End If
        Next

        fiP.Close()
    End Sub
#End Region

    Private Sub ConvertNachname_Split(sTxt As String, ByRef arrO() As String, ByRef arrN() As String, boEli As Boolean)

        ' sTxt - Ausgangstext, arrO() - Array ohne  Verb. Sonderzeichen, arrN()- Array namens-sortiert (bei Zahlen oder Sonderzeichen ohne Namen: "")
        Dim i As Integer

        ' Spaces are protected as "¤" so that only the configured separators split the surname.
        ' With separation off, the whole text stays one element.
        sTxt = sTxt.Replace(" ", "¤")
        If OFB.chkSepNn.Checked Then
            For i = 0 To txtNnSep.Length - 1 ' Trennzeichen entfernen
                sTxt = sTxt.Replace(txtNnSep(i), " ")
            Next
        End If
        arrO = RemMultBlank(sTxt).Split(" "c) ' ungetrennt
        i = arrO.GetUpperBound(0)
        arrN = arrO.Clone() ' namens-sortiert
        For j = 0 To i
            arrO(j) = arrO(j).Replace("¤", " ")
            ' Verbotene Sonderzeichen entfernen
            If boEli Then
                arrN(j) = RemMultBlank(RemLeadLCL_NN(EliSpecChars_NN(arrO(j)).Trim)) ' ohne reservierte Zeichen
            Else
                arrN(j) = RemMultBlank(RemLeadLCL_NN(arrO(j).Trim)) ' mit reservierte Zeichen
            End If

            ' Parts that are initials, numbers, Roman numerals or only special characters are kept
            ' in arrO but blanked in arrN, so they are not sorted as names.
            If arrN(j).Length > 0 Then
                If OFB.chkSepNn.Checked Then
                    If arrN(j) Like "[A-Z]" OrElse arrN(j) Like "[A-Z]." _
                        OrElse arrN(j) Like "[a-z0-9]*" OrElse IsRoemisch(arrN(j)) _
                        OrElse Is1SpecialChar(arrN(j)) OrElse IsAllSpecialChar_Num(arrN(j)) Then _
                        arrN(j) = "" ' ohne Initial, Zahl oder römische Zahlen
                Else
                    If arrN(j) Like "[A-Z]" OrElse arrN(j) Like "[A-Z]." _
                        OrElse arrN(j) Like "[0-9]*" OrElse IsRoemisch(arrN(j)) _
                        OrElse Is1SpecialChar(arrN(j)) OrElse IsAllSpecialChar_Num(arrN(j)) Then _
                        arrN(j) = "" ' ohne Initial, Zahl oder römische Zahlen
                End If
            Else
                arrN(j) = ""
            End If
        Next

    End Sub

    Private Sub ConvertVorname_Split(sTxt As String, ByRef arrO() As String, ByRef arrN() As String, boEli As Boolean)

        ' sTxt - Ausgangstext, arrO() - Array ohne  Verb. Sonderzeichen, arrN()- Array namens-sortiert (bei Zahlen oder Sonderzeichen ohne Namen: "")
        Dim i As Integer

        ' Unlike surnames, given names are always split at spaces.
        If OFB.chkSepVn.Checked Then
            For i = 0 To txtVnSep.Length - 1 ' Trennzeichen entfernen
                sTxt = sTxt.Replace(txtVnSep(i), " ")
            Next
        End If
        arrO = RemMultBlank(sTxt).Split(" "c) ' ungetrennt
        i = arrO.GetUpperBound(0)
        arrN = arrO.Clone() ' namens-sortiert
        For j = 0 To i
            If boEli Then
                arrN(j) = RemMultBlank(OFB.EliSpecChars(arrO(j), 0).Trim) ' ohne reservierte Zeichen
            Else
                arrN(j) = RemMultBlank(arrO(j).Trim) ' mit reservierte Zeichen
            End If

            If arrN(j).Length > 0 Then
                If OFB.chkSepVn.Checked Then
                    If arrN(j) Like "[A-Z]" OrElse arrN(j) Like "[A-Z]." _
                        OrElse arrN(j) Like "[a-z0-9]*" OrElse IsRoemisch(arrN(j)) _
                        OrElse Is1SpecialChar(arrN(j)) OrElse IsAllSpecialChar_Num(arrN(j)) Then _
                        arrN(j) = "" ' ohne Initial, Zahl oder römische Zahlen
                Else
                    If arrN(j) Like "[A-Z]" OrElse arrN(j) Like "[A-Z]." _
                        OrElse arrN(j) Like "[0-9]*" OrElse IsRoemisch(arrN(j)) _
                        OrElse Is1SpecialChar(arrN(j)) OrElse IsAllSpecialChar_Num(arrN(j)) Then _
                        arrN(j) = "" ' ohne Initial, Zahl oder römische Zahlen
                End If
            Else
                arrN(j) = ""
            End If
        Next

    End Sub

    Private Sub InitColLin()

        ' Initialisierung der Farbcodierung von jeder zweiten Zeile in Spalten
        ReDim boLinCo(bSpa - 1)
        If OFB.chkLinCoV.Checked Then
            sTrCol = sTrColO
        Else
            sTrCol = ""
        End If
        ' Every column starts with flag True, so AddLinCo returns sTrCol for its first row. Types
        ' 7, 8 and 10 never get row colouring.
        For i As Byte = 0 To bSpa - 1
            boLinCo(i) = True ' jede Ausgabespalte ohne Farbcode
        Next

        If Array.IndexOf({7, 8, 10}, bVzTyp) > -1 Then sTrCol = ""

    End Sub

    Private Function AddChanDate()
        ' <b>Letzte Änderung der Daten: / Last change of the date:</b>  &nbsp;<b>date</b><br><br>
        Return "<b>" & lOu(298) & Ged.AusDatForm(sChanDate, bDatFrm, 0, False) & "</b><br><br>"
    End Function

    Private Function AddLinCo(b As Byte)
        Dim sT As Object = IIf(boLinCo(b), sTrCol, "")
        ' The flag flips on each call, so call this exactly once per written row of column b.
        boLinCo(b) = Not boLinCo(b)
        Return sT   ' Farbcodierung von jeder zweiten Zeile in Spalten
    End Function

    Private Sub SelectMedienSLrec(rec As Integer, iRecMe As Integer, iMe(,) As Integer, sMe(,) As String)


        Dim boFot As Boolean = (boFotPe OrElse boFotPa)
        Dim boMed As Boolean = (boMedPe OrElse boMedPa)

        For im = 0 To iRecMe - 1   ' Medien suchen

            If iMe(0, im) = rec Then ' auf rec

                If (iMe(1, im) = 0 AndAlso boFot) OrElse (iMe(1, im) = 1 AndAlso boMed) Then

                    ' The arrays have inclusive upper bound iMaxMed and grow in steps of 20. They
                    ' grow only once iRecMed exceeds that bound.
                    If iRecMed > iMaxMed Then
                        iMaxMed += 20
                        ReDim Preserve sMed(4, iMaxMed), iMed(3, iMaxMed)
                    End If

                    iMed(0, iRecMed) = iMe(0, im)
                    ' With boFotLnk set, photos are stored as type 1 like other media.
                    iMed(1, iRecMed) = IIf(boFotLnk, 1, iMe(1, im))
                    sMed(0, iRecMed) = sMe(0, im)
                    sMed(1, iRecMed) = sMe(1, im)
                    sMed(2, iRecMed) = sMe(2, im)
                    sMed(3, iRecMed) = sMe(3, im)
                    sMed(4, iRecMed) = sMe(4, im)
                    iRecMed += 1
                    ' Every selected file is added, so the same file can appear more than once.
                    aMedCopy.Add(sMe(0, im))
                End If
            End If
        Next

    End Sub

    Private Sub SplitMultEvResiOrt2Sing(sNr As String, sOrt As String, i1 As Integer, Optional i2 As Integer = -1)

        ' erzeugt für jeden Ort einen nicht aufgelösten Ort in einen unterschiedlichen Veranstaltungs-Record
        Dim tb() As String = sOrt.Split("¤"c)
        For n As Integer = 0 To tb.Length - 1
            Prep_sSortR_0123_SplitMult2Sing(sNr, tb(n), i1, i2)
        Next
    End Sub

End Class
