' Builds the row data, column layout and file splits for the index lists of the HTML family book
' output. Routines append rows to the shared two-dimensional array sSortR at position iAnzR:
' zero-padded reference numbers in columns 0 and 1, a name in column 2 and a given name or place
' in column 3. The last dimension grows by a fixed step whenever fewer than 30 free slots remain.
' Prep_sSortR_456_Umlaut later derives the uppercase sort keys in columns 4 to 6 for the rows 0 to
' iAnzR-1 filled so far. VzlSpaltAnzahl picks the column count into bSpa, VzlSpaltBreite and
' VzlSpaltBreite_Add compute column widths, and SplitVzlist closes the current HTML file and opens
' the next one; the remaining helpers clean up name text.
Partial Public Class AusVl

#Region "                          --- Variablen ---"

    ' --- Privates ---

#End Region


#Region "                          --- Zeile eines Verzeichnisses ausgeben ---"


    '*************************************************************************** 
    '*  Vorbereitung Verarbeitungsarray von Namen / Orten, die div. Abschn.  *  
    '*  und Selektionskriterien durchlaufen um in einer Liste streiten zu    *
    '* Hier die Sortierung auf Familiennamen und den Vornamen in sSortR      *
    '***************************************************************************
    Private Sub Prep_sSortR_0123_Vnam(ByVal idx As Integer, ByRef iMax As Integer)

        ' Starts as a one-element array holding an empty string, so it is not Nothing when passed
        ' to ConvertVorname_Split; it is then read in parallel with bVNSpl by the same index.
        Dim bNNSpl() As String = {""}    ' Name zur Auswertung (bei Raute)
        Dim bVNSpl() As String = {""}    ' Vornamen zur Auswertung (bei Raute)
        ' Holds the value of iAnzR from before an entry is processed; if iAnzR has not moved
        ' afterwards, the entry produced no given-name row and the fallback row below is written.
        Dim idxStat As Integer
        Dim id As Integer
        ' True only when sorting with special-character removal is on and list 0 of the special
        ' characters is non-empty; it decides whether the fallback row's column 3 is cleaned
        ' through EliSpecChars.
        Dim bEliPch As Boolean


        ' Geburts-, Hochzeits-, Sterbenamen-ReferenzZeigerListe
        ' Bei || Bräutigamfamilien doppelt, also zweimal hinzufügen (Pfad 4,5) 

        bEliPch = boEliSort AndAlso iEliSpChar(0) > 0

        ' iRefVerzP(0, id) becomes the padded key in column 0, and iRefVerzP(1, id) is both the
        ' padded key in column 1 and the row index into sDaI.
        For id = 0 To iAnzRp - 1
            ' One entry can add several rows, so the array is grown while 30 slots are still free.
            ' With iAnzR = 75 and iMax = 100, 105 > 100 grows iMax by P100. ReDim Preserve can
            ' only resize the last dimension, so bIdxR must stay the same across calls.
            If iAnzR + 30 > iMax Then
                iMax = iMax + P100
                ReDim Preserve sSortR(bIdxR, iMax)
            End If

            ' Empty entries add no row at all, not even the fallback row.
            If sDaI(idx, iRefVerzP(1, id)).Length > 0 Then
                idxStat = iAnzR
                ConvertVorname_Split(sDaI(idx, iRefVerzP(1, id)), bNNSpl, bVNSpl, bEliPch)   ' sDaI(idx, iRefVerzP(1, id)) = kopierte Zeile

                ' When given names are to be separated, each non-empty given name gets its own row
                ' paired with the name at the same index in bNNSpl. bNNSpl must therefore have at
                ' least as many elements as bVNSpl.
                If My.Forms.OFB.chkSepVn.Checked Then
                    For id1 = 0 To bVNSpl.GetUpperBound(0)
                        If bVNSpl(id1).Length > 0 Then
                            ' Six-digit zero padding makes the text keys sort like numbers; for
                            ' example, 42 becomes "000042".
                            sSortR(0, iAnzR) = iRefVerzP(0, id).ToString.PadLeft(6, "0"c)
                            sSortR(1, iAnzR) = iRefVerzP(1, id).ToString.PadLeft(6, "0"c)
                            sSortR(2, iAnzR) = bNNSpl(id1).Trim   ' Name
                            sSortR(3, iAnzR) = bVNSpl(id1)        ' ein Vorname
                            If sSortR(3, iAnzR).Length > 0 Then iAnzR += 1
                        End If
                    Next

                Else
                    sSortR(0, iAnzR) = iRefVerzP(0, id).ToString.PadLeft(6, "0"c)
                    sSortR(1, iAnzR) = iRefVerzP(1, id).ToString.PadLeft(6, "0"c)
                    sSortR(2, iAnzR) = sDaI(idx, iRefVerzP(1, id)).Trim   ' Name
                    ' All given names go into one row, joined by spaces; RemMultBlank is then
                    ' applied to the joined text so that empty parts do not leave runs of blanks.
                    sSortR(3, iAnzR) = RemMultBlank(Join(bVNSpl, " ").Trim)    ' 2 Spalten (mehr Vornamen) ?
                    If sSortR(3, iAnzR).Length > 0 Then iAnzR += 1
                End If

                ' Fallback when no given-name row was written: column 3 gets the whole name, or
                ' the name with special characters removed when bEliPch is set. Because this
                ' branch always adds one row, every non-empty sDaI entry yields at least one row.
                If idxStat = iAnzR Then
                    sSortR(0, iAnzR) = iRefVerzP(0, id).ToString.PadLeft(6, "0"c)
                    sSortR(1, iAnzR) = iRefVerzP(1, id).ToString.PadLeft(6, "0"c)
                    sSortR(2, iAnzR) = sDaI(idx, iRefVerzP(1, id)).Trim   ' Name
                    If bEliPch Then       ' Sonderzeichen bei Vorn streichen (mehrspaltig)
                        sSortR(3, iAnzR) = RemMultBlank(My.Forms.OFB.EliSpecChars(sSortR(2, iAnzR), 0).Trim)
                    Else
                        sSortR(3, iAnzR) = sSortR(2, iAnzR)
                    End If
                    iAnzR += 1
                End If

            End If
        Next id

    End Sub


    '*************************************************************************** 
    '*  Verzeichnisliste. Neue HTM im Bedarfsfall,  öffnen und Kopf ausgeben   *
    '*  (Split ab mehr als 200 Namen und 3 Spalten)                            *
    '*************************************************************************** 
    Private Sub SplitVzlist(ByVal cTyp As Char)

        ' bei Detail-2-spaltig ggf. letzte Zeile in Datei linker Rand voll ausgeben, und Tabelle schließen
        Select Case cTyp
            ' The closing tags depend on the list kind. "S" and "D" close an open cell with
            ' "&nbsp;</td>", which matches the cell that the opening part below leaves open for
            ' "S".
            Case "L"
                oGesaFile.WriteLine("</table></td></tr></table></div></body></html>")
            Case "S"
                oGesaFile.WriteLine("&nbsp;</td><td colspan=2>&nbsp;</td></tr></table></div></body></html>")
            Case "D"
                ' In two-column detail mode, if the left column has not yet been filled, the
                ' pending sLast line is written first and boSpa1 is set, so it is not written
                ' twice.
                If boDeta2Spa AndAlso Not boSpa1 Then
                    oGesaFile.WriteLine(sLast)  ' letzte Zeile in linker  Spalte voll ausgeben
                    boSpa1 = True
                End If
                oGesaFile.WriteLine("&nbsp;</td></tr></table></div></body></html>")
            ' Compact year lists write no closing tags before the file is closed.
            Case "J" ' Kompakt Jahrgangsliste: nicht
        End Select

        ' The current file is closed before the next file is opened through AusO.Kopf4Zeilen with
        ' the same base name plus a letter suffix: Chr(97 + bVzSplLast) gives "a" for 0 and "b"
        ' for 1, so "orte.htm" becomes "ortea.htm". Replace acts on every ".htm" in the name.
        oGesaFile.Close()

        'Neue HTML-Datei öffnen
        AusO.Kopf4Zeilen("G", sVzOpen(0).Replace(".htm", Chr(97 + bVzSplLast) & ".htm"), sVzOpen(1), sVzOpen(2), "")
        ' The counter is raised only after the file name has been built, so the first split file
        ' gets the suffix "a" and each later split moves one letter on.
        bVzSplLast += 1
        oGesaFile.WriteLine("</head>")
        oGesaFile.WriteLine("<body><div align=""center""><a name=""top""></a>")
        oGesaFile.WriteLine("<table" & sBorder & ">" & sVzKopf(0))

        ' "L" lists start with a row made of the three link cells from sVzKopfLuT. All other kinds
        ' get the header row sVzKopf(1), and "S" also opens a new row and cell that the next split
        ' or the final close must end.
        If cTyp = "L" Then
            ' Link auf Anfang und Ende Verzeichnsdatei
            oGesaFile.WriteLine("<tr>")
            oGesaFile.WriteLine(sVzKopfLuT(0))
            oGesaFile.WriteLine(sVzKopfLuT(1))
            oGesaFile.WriteLine(sVzKopfLuT(2))
        Else
            oGesaFile.WriteLine(sVzKopf(1))

            Select Case cTyp
                Case "D"
                Case "S"
                    oGesaFile.WriteLine("<tr><td>")
            End Select
        End If

    End Sub


    '*************************************************************************** 
    '*  Event-, Residenz- und Ortsreferenzliste / Ortsliste in sSortR wandeln  *  
    '***************************************************************************
    Private Sub TransEvResiOrt2sSortR(ByVal cTyp As Char, ByRef iMax As Integer)

        ' Each case walks one reference list and passes every non-empty place text on to
        ' SplitMultEvResiOrt2Sing with the zero-padded reference number. Person lists ("I", "A")
        ' pass the sDaI row index and -1. Family lists ("F", "W") pass two iDaF values of the
        ' family, each reduced by one.
        Select Case cTyp
            Case "I"    ' Ortsverzeichnis
                '-------------------------------------------------------------------------------------
                ' Alle Orte aufbereiten und Zulaufreferenzen einsortieren: Orte, FamNr[]-Namen, LfdNr
                ' sSortR nach Name umsortieren
                '-------------------------------------------------------------------------------------
                For id = 0 To iAnzRp - 1
                    ' Same reserve of 30 free slots as in Prep_sSortR_0123_Vnam, because one place
                    ' text may split into several rows. Person lists grow by P100 and family lists
                    ' by E300.
                    If iAnzR + 30 > iMax Then
                        iMax = iMax + P100
                        ReDim Preserve sSortR(bIdxR, iMax)
                    End If

                    If sEvOrtI(0, iRefVerzP(1, id)).Length > 0 Then
                        SplitMultEvResiOrt2Sing(iRefVerzP(0, id).ToString.PadLeft(6, "0"c), sEvOrtI(0, iRefVerzP(1, id)), iRefVerzP(1, id), -1)
                    End If
                Next id


            Case "F"    ' Eventverzeichnis
                '-------------------------------------------------------------------------------------
                ' Alle Events aufbereiten und Zulaufreferenzen einsortieren: Orte, FamNr[]-Namen, LfdNr
                ' sSortR nach Ortsnamen umsortieren
                '-------------------------------------------------------------------------------------
                For id = 0 To iAnzRe - 1
                    ' Event lists are driven by iAnzRe and iRefVerzE rather than the person
                    ' counters.
                    If iAnzR + 30 > iMax Then
                        iMax = iMax + E300
                        ReDim Preserve sSortR(bIdxR, iMax)
                    End If

                    If sEvOrtF(0, iRefVerzE(1, id)).Length > 0 Then
                        SplitMultEvResiOrt2Sing(iRefVerzE(0, id).ToString.PadLeft(6, "0"c), sEvOrtF(0, iRefVerzE(1, id)), iDaF(1, iRefVerzE(1, id)) - 1, iDaF(2, iRefVerzE(1, id)) - 1)
                    End If
                Next id


            Case "A"    ' Residenzen-P-Verzeichnis   ' ausgewertet werden iRefVerzP und sResiOrtI
                '-------------------------------------------------------------------------------------
                ' Alle Wohn- und sonstige Orte aufbereiten und Zulaufreferenzen einsortieren:
                '       Orte, Namen, FamNr[] 
                ' sSortR nach Ortsname umsortieren
                '-------------------------------------------------------------------------------------
                For id = 0 To iAnzRp - 1
                    If iAnzR + 30 > iMax Then
                        iMax = iMax + P100
                        ReDim Preserve sSortR(bIdxR, iMax)
                    End If

                    If sResiOrtI(0, iRefVerzP(1, id)).Length > 0 Then
                        SplitMultEvResiOrt2Sing(iRefVerzP(0, id).ToString.PadLeft(6, "0"c), sResiOrtI(0, iRefVerzP(1, id)), iRefVerzP(1, id), -1)
                    End If
                Next id


            Case "W"    ' Residenzen-F-Verzeichnis / Wohnfamilien ' ausgewertet werden iRefVerzE und sResiOrtF
                '-------------------------------------------------------------------------------------
                ' Alle Wohn- und sonstige Orte aufbereiten und Zulaufreferenzen einsortieren:
                '       Orte, Namen, FamNr[] 
                ' sSortR nach Ortsname umsortieren
                '-------------------------------------------------------------------------------------
                For id = 0 To iAnzRe - 1
                    If iAnzR + 30 > iMax Then
                        iMax = iMax + E300
                        ReDim Preserve sSortR(bIdxR, iMax)
                    End If

                    If sResiOrtF(0, iRefVerzE(1, id)).Length > 0 Then
                        SplitMultEvResiOrt2Sing(iRefVerzE(0, id).ToString.PadLeft(6, "0"c), sResiOrtF(0, iRefVerzE(1, id)), iDaF(1, iRefVerzE(1, id)) - 1, iDaF(2, iRefVerzE(1, id)) - 1)
                    End If
                Next id

        End Select
    End Sub


    '*************************************************************************** 
    '*  Namen aus sVerzLst extrahierenm mit zu langen Namen in Kopfsätzen      *   
    '*************************************************************************** 
    Private Function NameSplit_sVerzLst(ByVal idx As Integer) As String

        Dim bIdx As Integer
        Dim bIdx1 As Integer

        ' Only list types that have header records are shortened: 0 to 2, 11 to 14 and 24. All
        ' other types return the full text unchanged.
        If bVzTyp <= 2 OrElse bVzTyp = 24 OrElse (bVzTyp > 10 AndAlso bVzTyp < 15) Then   ' Kopfsätze vorhanden
            ' Detaillierte Personenübersicht und Personenverzeichnisse
            ' Kompl. Namen für Split untersuchen, überlange Namen abschneiden
            bIdx = sVerzLst(1, idx).IndexOf(",")          ' erstes Komma suchen
            bIdx1 = sVerzLst(1, idx).IndexOf(" {")          ' geborene suchen
            ' The " {" marker only shortens the name when it comes before the first comma and is
            ' not at position 0. For "Müller {Schmidt}, Anna", the comma is at 17 and " {" at 6,
            ' so "Müller" is returned. If there is no comma at all, bIdx is -1, the test fails and
            ' the whole text is returned even when " {" is present.
            If 0 < bIdx1 AndAlso bIdx1 < bIdx Then        ' Nebenname vorhanden
                bIdx = bIdx1
            End If

            If bIdx < 0 Then
                Return sVerzLst(1, idx)                    ' war ganzzeiliger Name
            Else
                Return sVerzLst(1, idx).Substring(0, bIdx) ' Name bis zum ersten Komma
            End If

        Else
            ' Sätze, die kurz genug sein müssen
            Return sVerzLst(1, idx)
        End If

    End Function


    '************************************************************************************* 
    '*  Prüfen, ob Verzeichnisliste mehrstufig aufbereitet und Anzahl der Spalten ermitteln *    
    '*************************************************************************************
    Private Sub VzlSpaltAnzahl()

        ' Vorab Spaltenzahl = 1
        boVzSplit = My.Forms.OFB.chkVlSplit.Checked AndAlso iAnzP > iMinSplit AndAlso Not boTyp48 AndAlso boNoWord
        ' Splitting into several files needs all of these: the split checkbox, more than iMinSplit
        ' persons, not boTyp48, boNoWord, and more than iMinSplitAnz entries.
        boVzSplit = boVzSplit AndAlso iAnzV > iMinSplitAnz   ' 2 zeilige Kopfsätze unterdrücken bei kleinen Listen

        ' One column is the default; every Exit Sub below leaves it at 1.
        bSpa = 1

        ' Type 18 always stays one column, whatever the split settings are.
        If bVzTyp = 18 Then Exit Sub    ' Auswertung

        ' When files are split, only the date lists 7, 8 and 10 can get more columns. If they do,
        ' boVzSplit is switched off, so for these types multiple columns and file splitting never
        ' happen together.
        If boVzSplit Then
            Select Case bVzTyp
                Case 9  ' bleibt 1-spaltig
                Case 7, 8, 10   ' Datumsübersichten: ,
                    ' Date lists need at least 20 entries and no date-after-name layout. They get
                    ' 2 columns for bTyp 6 or 8 and 3 otherwise, and a positive bVzSpDatLi
                    ' overrides this.
                    If iAnzV >= 20 AndAlso Not boVzDatNam Then    ' Mittelgroße Listen 2-3-spaltig
                        bSpa = IIf(bTyp = 6 OrElse bTyp = 8, 2, 3)
                        If bVzSpDatLi > 0 Then bSpa = bVzSpDatLi
                    Else    ' ZU kleine Listen
                        Exit Sub  ' bleibt 1-spaltig
                    End If
                    If bSpa = 1 Then Exit Sub
                    boVzSplit = False

            End Select      ' bVzTyp 0 - 24

        Else   ' Splitbare 
            ' Without splitting, lists with fewer than 20 entries stay one column; otherwise 2 is
            ' the default, kept by types that have no case of their own, such as 11.
            If iAnzV < 20 Then bSpa = 1 : Exit Sub

            ' Normale Anzahl von Einträgen -> 2, 3 Spalten
            bSpa = 2
            Select Case bVzTyp
                Case 0, 1, 2, 14, 24 ' Detaillierte Personenübersicht und -verzeichnisse
                    If bVzSpPerLi > 0 Then bSpa = bVzSpPerLi
                    If boVzDeta Then bSpa = 1   ' 2/3-spalt. nur bei kleinen Listen, sonst 1-spaltig

                ' The order of steps matters: the user setting is applied first, detail mode then
                ' forces 1, and 3 columns are reduced to 2 unless boVzLuT is set. For example,
                ' bVzSpVnLi = 3 with boVzLuT off gives 2.
                Case 3, 22 ' Babys und Frauen
                    If bVzSpVnLi > 0 Then bSpa = bVzSpVnLi
                    If boVzDeta Then bSpa = 1   ' 3/4-spalt, sonst 1-spaltig
                    If bSpa = 3 AndAlso Not boVzLuT Then bSpa = 2

                Case 4, 16  ' Lebende und Namen der Frauen
                    If bVzSpNnLi > 0 Then bSpa = bVzSpNnLi
                    If boVzDeta Then bSpa = 1   ' 3-spalt., sonst 1-spaltig
                    If bSpa = 3 AndAlso Not boVzLuT Then bSpa = 2

                Case 5, 9, 15, 19, 20, 21 ' Geburts-, Hochzeits, Sterbeort, Verknüpfte Namen
                    If bVzSpOrtLi > 0 Then bSpa = bVzSpOrtLi
                    If boVzDeta Then bSpa = 1   ' 3-spalt., sonst 1-spaltig
                    If bSpa = 3 AndAlso Not boVzLuT Then bSpa = 2

                Case 6, 23 ' Berufsliste
                    If bVzSpOccLi > 0 Then bSpa = bVzSpOccLi
                    If boVzDeta Then bSpa = 1   ' 3-spalt., sonst 1-spaltig
                    If bSpa = 3 AndAlso Not boVzLuT Then bSpa = 2

                Case 7, 8, 10   ' Datumsübersichten (und Liste GedName1:GedName2)
                    bSpa = IIf(bTyp = 6 OrElse bTyp = 8, 2, 3)
                    If bVzSpDatLi > 0 Then bSpa = bVzSpDatLi
                    ' For printing the count is capped at 2, so with bTyp 7 the 3 columns become
                    ' 2.
                    If boPrnt Then bSpa = Math.Min(bSpa, 2)   ' Beim Druck maximal 2 Spalten
                    ' Type 10 with the date after the name is forced back to one column after all
                    ' other settings.
                    If boVzDatNam AndAlso bVzTyp = 10 Then bSpa = 1 ' 1-spaltig, wg. mehrfacnennung von Namen

                ' Types 12 and 13 are always one column.
                Case 12, 13   ' Neupaar-/dansch. Vorn.paare               
                    bSpa = 1

                Case 17 ' Ursachen
                    If bVzSpCauLi > 0 Then bSpa = bVzSpCauLi
                    If boVzDeta Then bSpa = 1   ' 3-spalt. einzeilig, 1 spaltiger nur doppelzeilig
                    If bSpa = 3 AndAlso Not boVzLuT Then bSpa = 2

            End Select      ' bVzTyp 0 - 24

        End If      ' boVzSplit

    End Sub


    '**************************************************************************
    '* Spaltenbreiten bestimmen (Name + Verwendungen)                         *
    '**************************************************************************
    Private Sub VzlSpaltBreite(ByRef w0 As String, ByRef w1 As String, ByRef w2 As String, ByVal bSpaAnz As Integer)

        ' Widths are kept as numeric strings, and the arithmetic below relies on implicit
        ' conversion between text and numbers. boTyp68 selects a wider second column.
        Dim b As Boolean = boTyp68

        ' For types that have no case here, w1 and w2 keep whatever the caller passed in; only w0
        ' is always set at the end.
        Select Case bVzTyp
            Case 0, 1, 2, 14, 24 ' Detaillierte Personenübersicht
                w1 = IIf(bSpaAnz = 1, "400", "230")
                w2 = IIf(b, "300", "100")


            Case 3, 22    ' 1Kb, 2Ehepartner, 3 Name+Beiname, Namen der Frauen
                ' The width is picked from a table by column count, so bSpaAnz must be 1 to 3: 1
                ' gives "320" and 3 gives "110". Detail mode then overrides it with "350".
                w1 = {"320", "160", "110"}(bSpaAnz - 1)    ' 3 Spalten linke Seite
                w2 = IIf(b, "300", "170")               ' Vereinfachte Version
                If boVzDeta Then w1 = "350"


            Case 4, 5, 6, 9, 15, 16, 17, 19, 20, 21, 23  ' 2 Sp.:Name / Beiname Brautv.Ehepartner 
                If boDeta2Spa Then
                    w1 = IIf(bSpaAnz = 1, "400", "230")        ' 2 Spalten linke Seite
                    w2 = IIf(b, "300", "100")
                Else
                    w1 = {"300", "150", "100"}(bSpaAnz - 1)    ' 3 Spalten
                    w2 = IIf(b, "300", "180")
                    If boVzDeta Then w1 = "350"             ' Verwendung Detailiert immer 1-zeilig
                End If


            Case 7, 8, 10   ' Datumsübersichten:  Col1 - Familiennamen, Col2 - Vornamen
                ' The first column is 100 when the font size read from sFont(0, 1) is below 15,
                ' and 125 otherwise.
                w1 = IIf(15 > ConvStr2Sin(sFont(0, 1)), "100", "125")
                If bSpaAnz = 1 Then
                    w2 = IIf(b, "400", "300")
                Else  ' 2 od. 3 Spalten
                    w2 = IIf(b, "300", IIf(bSpaAnz = 2, "200", "100"))
                End If
                ' When the date follows the name, the name column widens to 450 or 230. Type 10
                ' instead gets a fixed 550 with a narrower second column.
                If boVzDatNam Then        ' Datum hinter Name
                    If bVzTyp <> 10 Then
                        w1 = IIf(bSpaAnz = 1, "450", "230")
                    Else
                        w1 = "550"
                        w2 = IIf(b, "200", "150")
                    End If
                End If

            Case 12, 13   ' 22, Neupaar- und danschliessende Vornamenpaare              
                w1 = "550"
                w2 = IIf(b, "200", "150")

            Case 18     ' Auswertungen
                w1 = "30"
                ' Analysis lists use a fixed narrow first column; the second column is 600 when
                ' bJaTaKomma is 1, and 750 otherwise.
                w2 = IIf(bJaTaKomma = 1, "600", "750")
        End Select

        ' User percentage changes are applied to the base widths before the compact-mode and
        ' short-name changes below, so those two settings act on the already adjusted values.
        VzlSpaltBreite_Add(w1, w2)

        ' Compact lists shrink the second column to 5 after the percentage change, which discards
        ' that change.
        If boVzKomp AndAlso bVzTyp <> 18 Then w2 = "5"   ' Komp. Verz.: HG2 Sp2 Verwendungen sehr klein machen

        ' In short-name mode, w0 is at least 100, and both other widths are cut by the percentage
        ' in nudModColTxtLnk: w1 = 230 with 20 gives 230 * 80 / 100 = 184. Without short names, w0
        ' is 0.
        If boKurzVor Then
            w0 = Math.Max(100, My.Forms.OFB.nudModColNnam.Value)
            Dim ctmp As Integer = My.Forms.OFB.nudModColTxtLnk.Value
            If ctmp > 0 Then
                w1 = Math.Round(w1 * (100 - ctmp) / 100)
                w2 = Math.Round(w2 * (100 - ctmp) / 100)
            End If
        Else
            w0 = 0
        End If

    End Sub

    Private Sub VzlSpaltBreite_Add(ByRef w1 As String, ByRef w2 As String)

        ' Each list type has its own pair of percentages in iVzColWi, and 0 means the width is
        ' left unchanged. "/" is floating-point division, so w1 = 230 with iVzColWi(6) = 10 gives
        ' 253, and -20 gives 184. Types 12, 13 and 18 are never adjusted here.
        Select Case bVzTyp
            Case 0, 1, 2, 14, 24
                If iVzColWi(6) <> 0 Then w1 = Math.Round(w1 * (1 + iVzColWi(6) / 100))
                If iVzColWi(7) <> 0 Then w2 = Math.Round(w2 * (1 + iVzColWi(7) / 100))

            Case 3, 22
                If iVzColWi(8) <> 0 Then w1 = Math.Round(w1 * (1 + iVzColWi(8) / 100))
                If iVzColWi(9) <> 0 Then w2 = Math.Round(w2 * (1 + iVzColWi(9) / 100))

            Case 4, 16
                If iVzColWi(2) <> 0 Then w1 = Math.Round(w1 * (1 + iVzColWi(2) / 100))
                If iVzColWi(3) <> 0 Then w2 = Math.Round(w2 * (1 + iVzColWi(3) / 100))

            Case 5, 9, 15, 19, 20, 21
                If iVzColWi(4) <> 0 Then w1 = Math.Round(w1 * (1 + iVzColWi(4) / 100))
                If iVzColWi(5) <> 0 Then w2 = Math.Round(w2 * (1 + iVzColWi(5) / 100))

            Case 6, 23
                If iVzColWi(10) <> 0 Then w1 = Math.Round(w1 * (1 + iVzColWi(10) / 100))
                If iVzColWi(11) <> 0 Then w2 = Math.Round(w2 * (1 + iVzColWi(11) / 100))

            Case 17
                If iVzColWi(12) <> 0 Then w1 = Math.Round(w1 * (1 + iVzColWi(12) / 100))
                If iVzColWi(13) <> 0 Then w2 = Math.Round(w2 * (1 + iVzColWi(13) / 100))

            Case 7, 8, 10
                If iVzColWi(0) <> 0 Then w1 = Math.Round(w1 * (1 + iVzColWi(0) / 100))
                If iVzColWi(1) <> 0 Then w2 = Math.Round(w2 * (1 + iVzColWi(1) / 100))

        End Select
    End Sub


#End Region

#Region "                          --- Hilfsroutinen ---"

    ' -------------------------------------------------------------------------------
    '    sDaI-Vornamen-Aufbereitung
    '
    '    -   Ersetzen Vornamen mit Punkt dazw. gefolgt von Nicht-Vornamen ohne Punkt 
    '    -   beim splitten von sDaI von Name und Vornamen
    ' -------------------------------------------------------------------------------
    Private Sub ConvertVornamen_sDaI()

        Dim iid As Integer
        Dim jid As Integer

        ' In row 0, a space is added after every dot and blanks are then reduced, so "J.Peter"
        ' becomes "J. Peter". Empty and NN-style entries are skipped, and so is any text that
        ' contains "..".
        For iid = 0 To iRecId - 1
            If sDaI(0, iid).Length > 0 AndAlso sDaI(0, iid) <> "NN" AndAlso sDaI(0, iid) <> "N.N." Then
                If Not sDaI(0, iid).StartsWith("NN") AndAlso Not sDaI(0, iid).StartsWith("N.N.") Then
                    If sDaI(0, iid).IndexOf("..") <= -1 Then
                        sDaI(0, iid) = RemMultBlank(sDaI(0, iid).Replace(".", ". ")).Trim
                    End If
                End If
            End If
        Next iid

        ' uppercase-Vornamen
        For iid = 0 To iRecId - 1
            ' A given name that is a single letter matching [a-z], in row 0 or row 1, is
            ' uppercased; for example, "j" becomes "J".
            For jid = 0 To 1
                If sDaI(jid, iid).Length = 1 AndAlso sDaI(jid, iid) Like "[a-z]" Then
                    sDaI(jid, iid) = sDaI(jid, iid).ToUpper
                End If
            Next jid

        Next iid

    End Sub


    '*************************************************************************** 
    '*  Daten zum Schluss aufbereiten                                          *
    '***************************************************************************
    Private Function EliSpecChars1NN(ByVal att As String) As String

        ' Only the part before the first comma is cleaned, and the rest is appended unchanged from
        ' the comma on. If "-" is among the characters to remove, "Mü-ller, Anna" becomes "Müller,
        ' Anna". A comma at position 0 does not count, so the whole text is cleaned.
        Dim idxs1 As Integer = att.IndexOf(",")

        If idxs1 > 0 Then
            EliSpecChars1NN = RemSpecChars_NN(att.Substring(0, idxs1))
        Else
            EliSpecChars1NN = RemSpecChars_NN(att)
        End If

        If idxs1 > 0 Then
            EliSpecChars1NN &= att.Substring(idxs1)
        End If

    End Function


    ''' <summary>
    ''' Applies the cleanup only when boEliSortNN is set; otherwise it returns the input unchanged.
    ''' </summary>
    Public Shared Function EliSpecChars_NN(ByVal sNN As String) As String

        If boEliSortNN Then
            sNN = RemSpecChars_NN(sNN)
        End If

        Return sNN
    End Function


    Public Shared Function RemSpecChars_NN(ByVal sNN As String) As String

        sNN = RemMultBlank(sNN.Trim)
        ' Each of the first iEliSpChar(1) entries of sEliSpChar(1) is removed in turn. As soon as
        ' a removal leaves an empty string, "_" is returned instead and the remaining entries are
        ' skipped. Empty input with no entries to remove still returns an empty string.
        For idx As Integer = 0 To iEliSpChar(1) - 1
            sNN = sNN.Replace(sEliSpChar(1)(idx), "").Trim
            If sNN = "" Then
                sNN = "_"
                Exit For
            End If
        Next idx

        Return sNN
    End Function


    Private Function RemLifeTimeSpace(ByVal sTxt As String) As String

        ' Only text that ends in " )" is changed. "Anna ( 1900 - 1950 )" loses the space before
        ' ")" and the one after the last "(", giving "Anna (1900 - 1950)". "Anna ( 1900 - )" goes
        ' on to "Anna (1900-)" through the final " -)" step.
        If sTxt.EndsWith(" )") Then
            sTxt = RemMultBlank(sTxt)
            sTxt = sTxt.Remove(sTxt.Length - 2, 1)
            Dim st As Integer = sTxt.LastIndexOf("( ")
            If st > -1 Then sTxt = sTxt.Remove(st + 1, 1)
            If sTxt.EndsWith(" -)") Then
                sTxt = sTxt.Remove(sTxt.Length - 3, 1)
            End If
        End If

        Return sTxt
    End Function


    Public Shared Function RemLeadLCL_NN(ByVal sNN As String) As String

        ' Leading characters are dropped one at a time, with trimming after each, until the first
        ' character equals its uppercase form; "von Müller" becomes "Müller". Digits and
        ' characters without case stop the loop at once. If every character is removed, as with
        ' "von", the original untrimmed input is returned.
        If boRemLeadLCL Then
            Dim sTxt As String = sNN.Trim
            Dim Len As Integer = sTxt.Length
            While Len > 0
                If sTxt(0) = sTxt(0).ToString.ToUpper Then Exit While
                sTxt = sTxt.Remove(0, 1).Trim
                Len = sTxt.Length
            End While
            Return IIf(Len = 0, sNN, sTxt)

        Else
            Return sNN
        End If
    End Function

    Private Function GetNextIdx(ByVal alt As Integer, ByVal exp As Integer) As Integer

        ' exp is rounded to the nearest ten, and steps of 5 are then added until the value is
        ' greater than alt. With alt = 37 and exp = 33: 30, 35, 40. Math.Round rounds halves to
        ' even, so exp = 25 gives 20, not 30.
        Dim new0 As Integer = 10 * Math.Round(exp / 10)

        While new0 <= alt
            new0 += 5
        End While

        Return new0
    End Function


    Private Function IsRoemisch(ByVal sTxt As String) As Boolean

        Dim bo As Boolean = False
        ' The text must not be empty, because its first character is read directly. After trailing
        ' dots are removed, one to five characters made only of I, V and X count as roman: "XIV."
        ' gives True, while "XL" gives False because L is not in the set.
        If sTxt(0) Like "[IVX]" Then
            sTxt = sTxt.TrimEnd({"."c})
            If sTxt Like "[IVX]" OrElse
               sTxt Like "[IVX][IVX]" OrElse
               sTxt Like "[IVX][IVX][IVX]" OrElse
               sTxt Like "[IVX][IVX][IVX][IVX]" OrElse
               sTxt Like "[IVX][IVX][IVX][IVX][IVX]" Then bo = True
        End If

        Return bo
    End Function

    ''' <summary>
    ''' True only for a one-character string that is in the fixed set; longer strings always give
    ''' False.
    ''' </summary>
    Private Function Is1SpecialChar(ByVal sTxt As String) As Boolean
        Dim sSpecialChar As String = "!""§$%&/=?\*+~'#_-:.;,|(){}[]<>"
        Is1SpecialChar = False
        If sTxt.Length = 1 AndAlso sSpecialChar.IndexOf(sTxt(0)) > -1 Then Is1SpecialChar = True
    End Function

    Private Function IsAllSpecialChar_Num(ByVal sTxt As String) As Boolean
        Dim sSpecialChar As String = "!""§$%&/=?\*+~'#_-:.;,|(){}[]<>0123456789"
        Dim len As Integer = sTxt.Length
        ' An empty string returns True, because the loop never runs; otherwise every character
        ' must be a listed special character or a digit.
        IsAllSpecialChar_Num = True
        If len > 0 Then
            For idx As Integer = 0 To len - 1
                If sSpecialChar.IndexOf(sTxt(idx)) < 0 Then
                    IsAllSpecialChar_Num = False
                    Exit For
                End If
            Next idx
        End If
    End Function


    '*************************************************************************** 
    '*   Erstellung Umlautversion  
    '***************************************************************************
    Private Sub Prep_sSortR_456_Umlaut()

        ' Umlautversion erstellen, um sortierbar zu werden
        For id As Integer = 0 To iAnzR - 1
            ' Column 4 is the uppercase umlaut-converted form of column 3, using the Duden variant
            ' when boSrtUmlDud is set and the text variant otherwise. For types 12 and 13, column
            ' 6 is converted in place. When column 3 is empty, column 4 is emptied, and for these
            ' two types column 6 is also cleared even if it held text.
            If sSortR(3, id).Length > 0 Then
                If boSrtUmlDud Then
                    sSortR(4, id) = Umlaut2Duden(sSortR(3, id)).ToUpper
                    If bVzTyp = 12 OrElse bVzTyp = 13 Then sSortR(6, id) = Umlaut2Duden(sSortR(6, id)).ToUpper
                Else
                    sSortR(4, id) = Umlaut2Text(sSortR(3, id)).ToUpper
                    If bVzTyp = 12 OrElse bVzTyp = 13 Then sSortR(6, id) = Umlaut2Text(sSortR(6, id)).ToUpper
                End If
            Else
                sSortR(4, id) = ""
                If bVzTyp = 12 OrElse bVzTyp = 13 Then sSortR(6, id) = ""
            End If

            ' Person types and types 12 and 13 also get column 5, the key up to the first ", " as
            ' returned by GetUpTo1stSep; for all other types column 5 is left as it was.
            Select Case bVzTyp
                Case 0, 1, 2, 12, 13, 14, 24
                    sSortR(5, id) = GetUpTo1stSep(sSortR(4, id), ", ")
                Case Else
            End Select

        Next id

    End Sub


#End Region

End Class
