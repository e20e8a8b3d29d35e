' Writes the table rows of HTML index pages to OFB.oGesaFile from the sorted index array sVerzLst
' and the reference array sSortR. The two detail-list builders group consecutive entries by the
' key from NameSplit_sVerzLst. They collect each group's persons and reference links in two
' parallel ArrayLists and flush them through a layout routine that fills one or two columns,
' optionally top to bottom. The shared field boSpa1 records whether the next entry opens a new
' table row, and every writer flips it, so a half-filled row is closed with sLast. A year/day
' writer buffers one day's entries for optional sorting, and two standard-list writers spread
' entries over several columns. Every reference scan resumes where the previous entry's scan met a
' different name, so sSortR must follow the same name order as sVerzLst.
Partial Public Class AusVl

    ''' <summary>
    ''' The group key comes from NameSplit_sVerzLst(i); a change of key flushes the gathered block
    ''' and writes a header row. References match when sVerzLst(1, i) equals sSortR(3, k) ignoring
    ''' case. The scan starts at bStart, the first reference with a different name found for an
    ''' earlier entry.
    ''' </summary>
    Private Sub AusVzlFilesDetaList_Per()
        '== Detaillisten Aufstellung Name, Vorname, Datum (Heiratsliste)

        Dim sTxt As String, sTmp As String, sErg As String, sPer As String
        Dim i As Integer, k As Integer  ' Schleifenzeiger

        Dim sFiNa As String, sFiExt As String
        sFiNa = OFB.sFiNaE
        ' The extension gets a "#mid" anchor, the closing quote of href and an opening target
        ' attribute, so the link text added below follows straight after it.
        sFiExt = OFB.sFiEx & "#mid"" target=""main"

        Dim bStart As Integer

        Dim sNamAkt As String
        Dim aNam As New ArrayList
        Dim aRef As New ArrayList

        If iAnzV > 0 Then
            ' True means the next entry starts a new row (its left half when two columns are
            ' used).
            boSpa1 = True

            bStart = 0
            sNamAkt = ""
            aNam.Clear()
            aRef.Clear()

            For i = 0 To iAnzV - 1
                sTmp = NameSplit_sVerzLst(i)

                ' Name in Verzeichnisliste in Spaltenform unzbrechen
                If sVerzLst(3, i) <> "" AndAlso boVzSplit Then
                    ' bisherigen Buchstabenblock ausgeben
                    If aNam.Count > 0 Then
                        ' Pending entries are written before SplitVzlist, so no entry of the
                        ' earlier block appears after the divider.
                        AusDetaList_NamRef(aNam, aRef)
                    End If
                    ' Aufteilungsname nicht ausgeben wenn erster Buchstabe noch einmal vorkommt
                    If sVzSplLast >= "A" AndAlso sVzSplLast < "X" Then SplitVzlist("D"c)

                    ' The first character of the split key is kept for the next marker. The string
                    ' comparison above calls SplitVzlist only when the remembered letter lies from
                    ' "A" up to, but not including, "X".
                    sVzSplLast = sVerzLst(3, i)(0)
                End If

                ' Veranstaltungs-Name
                If sTmp <> sNamAkt Then
                    ' bisherigen Namen ausgeben
                    If aNam.Count > 0 Then
                        ' The previous group's entries are flushed before the new header, so they
                        ' stay under their own header.
                        AusDetaList_NamRef(aNam, aRef)
                    End If

                    ' neuer Person
                    If boRefDel = True Then
                        sTxt = sTmp
                    Else
                        ' Anchors are named "i" plus the 1-based entry index, e.g. entry i = 0
                        ' gets name="i1"; list formats with boRefDel get no anchor.
                        sTxt = "<a name=""i" & i + 1 & """></a>" & sTmp
                    End If
                    AusDetaList_Grp(sTxt)
                    ' Consecutive entries with the same key share one header; only a change to a
                    ' different key writes another.
                    sNamAkt = sTmp ' Namenswechsel-Identifizierer sichern
                End If ' (derselbe Name)

                ' Referenz-Kennzeichen
                sErg = ""
                ' sTxt is reused here to collect this entry's reference links, after its header
                ' role above.
                sTxt = ""

                ' References with an empty column 2 are skipped without ending the scan. The first
                ' matching-column reference with a different name stops it and becomes the next
                ' entry's start. If none differs, bStart stays put and the next entry rescans from
                ' the same place.
                For k = bStart To iAnzR - 1
                    ' Referenz-Position übernehmen
                    If sSortR(2, k) <> "" Then ' Position in Referenz-Datei aufgenommen ?
                        ' muss sowohl in sVerzLst --> NameSplit() als auch
                        ' In Referenz-Positionsliste mit dem Namen übereinstimmen
                        If sVerzLst(1, i).ToUpper() = sSortR(3, k).ToUpper() Then

                            ' sErg holds the last number written, so adjacent duplicates of one
                            ' position produce one link only.
                            If sErg <> sSortR(0, k) Then ' gleiche Posi. ausgewertet ?
                                If boRefDel Then
                                    ' kein Ref-Link in Listenformaten (Typ 3+4) 
                                    sTxt += sKl(2) & OFB.sPreNr & sSortR(0, k) & sKl(3)
                                Else
                                    ' The visible label is sPreNr followed by either row 3 of
                                    ' OFB.sSortP at position number minus 1 (boTyp48) or the
                                    ' number plus iAdNr. String plus Integer adds numerically in
                                    ' VB, e.g. "12" with iAdNr 100 shows 112.
                                    sTxt &= " <a href=""" & OFB.AusO.AddSd(CInt(sSortR(0, k)), False) & sFiNa & sSortR(0, k) & sFiExt & sKl(0) & OFB.sPreNr &
                                        IIf(OFB.boTyp48, OFB.sSortP(3, CDbl(sSortR(0, k)) - 1), sSortR(0, k) + OFB.iAdNr) & sKl(1)
                                End If
                                ' Remembering the number written makes the duplicate check above
                                ' compare against it.
                                sErg = sSortR(0, k)
                            End If
                        Else
                            ' neue Person in der Liste
                            bStart = k
                            Exit For
                        End If ' (gleicher Name)
                    End If ' (Referenz vorhanden)
                Next k

                ' alle Personen eintragen
                sPer = PrepDate2Person(sVerzLst(0, i))
                ' With boSuprPerN only the text after the first ", " is kept.
                If boSuprPerN Then
                    sPer = RemoveSurnam(sPer)
                End If

                ' aNam and aRef are filled together, so the same index in both belongs to one
                ' entry; AusDetaList_NamRef relies on that.
                aNam.Add(sPer)
                aRef.Add(sTxt)

            Next i

            ' Restdaten ausgeben
            If aNam.Count > 0 Then
                ' A flush otherwise happens only on a key change, so the last group is written
                ' here.
                AusDetaList_NamRef(aNam, aRef)
            End If

            ' leere Zeile wenn zweispaltig bei ungerader Datensatzzahl
            If boDeta2Spa AndAlso boSpa1 = False Then
                ' In two-column mode, False means a left cell opened a row that no right cell
                ' closed; sLast finishes it.
                OFB.oGesaFile.WriteLine(sLast)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Header rows span all cells, 8 in two-column mode (two halves of four) and 4 otherwise. A
    ''' half-open row is closed first, so a header never lands inside a row.
    ''' </summary>
    Private Sub AusDetaList_Grp(sNam As String)
        ' Sichern in Detaillisten
        If boDeta2Spa Then
            If boSpa1 = False Then
                OFB.oGesaFile.WriteLine(sLast)
                boSpa1 = True
            End If
            OFB.oGesaFile.WriteLine("<tr><td colspan=""8"" class=""gpl"">")
        Else
            OFB.oGesaFile.WriteLine("<tr><td colspan=""4"" class=""gpl"">")
        End If

        OFB.oGesaFile.WriteLine(sNam & "</td></tr>")

    End Sub

    ''' <summary>
    ''' Writes one entry as blank cell, name, blank cell, references wrapped in OFB.sSc(0, 16) and
    ''' OFB.sSc(1, 16). In compact mode (boVzKomp) the name spans three cells and references are
    ''' left out. In two-column mode boSpa1 makes calls alternate between opening a row and closing
    ''' it.
    ''' </summary>
    Private Sub AusDetaList_Nam(sNam As String, sRef As String)

        If boDeta2Spa Then
            If boSpa1 = True Then
                If boVzKomp Then
                    OFB.oGesaFile.WriteLine("<tr><td>&nbsp;</td><td colspan=""3"">" & sNam & "</td>")
                Else
                    OFB.oGesaFile.WriteLine("<tr><td>&nbsp;</td><td>" & sNam & "</td><td>&nbsp;</td><td>" & OFB.sSc(0, 16) & sRef & OFB.sSc(1, 16) & "</td>")
                End If
                boSpa1 = False
            Else
                If boVzKomp Then
                    OFB.oGesaFile.WriteLine("<td>&nbsp;</td><td colspan=""3"">" & sNam & "</td></tr>")
                Else
                    OFB.oGesaFile.WriteLine("<td>&nbsp;</td><td>" & sNam & "</td><td>&nbsp;</td><td>" & OFB.sSc(0, 16) & sRef & OFB.sSc(1, 16) & "</td></tr>")
                End If
                boSpa1 = True
            End If
        Else
            If boVzKomp Then
                OFB.oGesaFile.WriteLine("<tr><td>&nbsp;</td><td colspan=""3"">" & sNam & "</td></tr>")
            Else
                OFB.oGesaFile.WriteLine("<tr><td>&nbsp;</td><td>" & sNam & "</td><td>&nbsp;</td><td>" & OFB.sSc(0, 16) & sRef & OFB.sSc(1, 16) & "</td></tr>")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one gathered block and empties both lists for the next block.
    ''' </summary>
    Private Sub AusDetaList_NamRef(ByRef aNam As ArrayList, ByRef aRef As ArrayList)
        Dim i As Integer, j As Integer, k As Integer

        j = aNam.Count

        ' eine Spalte links untereinander, eine Spalte von oben nach unten, am Ende letzten rechten Eintrag noch ausgeben
        If boDeta2Spa AndAlso OFB.chkSortVert2Deta.Checked Then
            Dim bRest As Integer = j Mod 2
            Dim from2 As Boolean = bRest = 1
            ' Example j = 5: bRest = 1 and imax = 2, so rows pair entries 0 with 3 and 1 with 4.
            ' For j = 4 the pairs are 0 with 2 and 1 with 3.
            Dim imax As Integer = CInt(Int(j / 2))

            For i = 0 To imax - 1
                AusDetaList_Nam(aNam(i), aRef(i))
                ' The right cell skips the extra middle entry of an odd count, which is written
                ' last.
                k = i + imax + bRest
                AusDetaList_Nam(aNam(k), aRef(k))
            Next

            ' After the loop i equals imax, e.g. 2 for j = 5, so entry 2 ends the left column and
            ' leaves its row half open. For j = 1 the loop never runs and entry 0 is written.
            If from2 Then AusDetaList_Nam(aNam(i), aRef(i))
        Else
            ' bisherigen Buchstabenblock ausgeben
            For i = 0 To j - 1
                ' Entries fill cells in list order, left then right when two columns are used.
                AusDetaList_Nam(aNam(i), aRef(i))
            Next
        End If

        ' Vorbereitung naechster Buchstabenblock
        aNam.Clear()
        aRef.Clear()
    End Sub

    ''' <summary>
    ''' Finds " ( " (boVzSortBC) or else the last " - ". It returns the text after that marker up to
    ''' the next space, padded with leading zeros to four characters, e.g. "x - 7 y" gives "0007".
    ''' Longer text is not cut. If no space follows, or one comes right after the marker, it returns
    ''' "0000"; with no marker it returns four spaces.
    ''' </summary>
    Private Function GetDateFromNamelist(sTxt As String) As String
        '== Datum aus Namensliste in DetaList

        ' aus: Meyer, Hansfried ( 00.01.1850 - 12.10.1903 )
        ' -->: 1850

        Dim sReturn As String = "    "
        Dim iPos As Integer

        If boVzSortBC Then
            iPos = sTxt.LastIndexOf(" ( ")
        Else
            iPos = sTxt.LastIndexOf(" - ")
        End If

        If iPos > -1 Then

            sTxt = sTxt.Substring(iPos + 3)
            iPos = sTxt.IndexOf(" ")

            If iPos <= 0 Then
                sReturn = "0000"
            Else
                sReturn = sTxt.Remove(iPos).PadLeft(4, "0"c)
            End If
        End If

        Return sReturn
    End Function

    ''' <summary>
    ''' Keeps the text after the first ", ", e.g. "Meyer, Hans" becomes "Hans"; text without ", "
    ''' comes back unchanged.
    ''' </summary>
    Private Function RemoveSurnam(ByVal sTxt As String) As String
        Dim i As Integer = sTxt.IndexOf(", ")
        If i > -1 Then sTxt = sTxt.Substring(i + 2)
        Return sTxt
    End Function

    ''' <summary>
    ''' Uses the same grouping and reference scan as AusVzlFilesDetaList_Per, but writes no header
    ''' row. The group name waits in sNachNam and AusDetaList_Vor2 puts it into the leading cell of
    ''' the group's first row. Entries always alternate between left and right halves, whatever
    ''' boDeta2Spa says.
    ''' </summary>
    Private Sub AusVzlFilesDetaList_Vor()
        '== Detaillisten Aufstellung Datum, Name (Sterbeliste)

        Dim sTmp As String, sErg As String, sTxt As String, sPer As String
        Dim i As Integer, k As Integer  ' Schleifenzeiger
        Dim sFiNa As String, sFiExt As String
        sFiNa = OFB.sFiNaE
        sFiExt = OFB.sFiEx & "#mid"" target=""main"

        Dim bStart As Integer

        Dim sNamAkt As String
        Dim sNachNam As String
        Dim aNam As New ArrayList
        Dim aRef As New ArrayList

        If iAnzV > 0 Then
            boSpa1 = True

            bStart = 0
            sNamAkt = ""
            sNachNam = ""
            aNam.Clear()
            aRef.Clear()

            For i = 0 To iAnzV - 1

                ' alle Personen eintragen
                sTmp = NameSplit_sVerzLst(i)
                If sTmp <> sNamAkt Then
                    ' bisherigen Buchstabenblock ausgeben
                    If aNam.Count > 0 Then
                        ' The previous group is flushed with its own name before sNachNam is
                        ' overwritten below.
                        AusDetaList_Vor2(sNachNam, aNam, aRef)
                    End If

                    ' neuer Person speichern
                    If boRefDel = True Then
                        sNachNam = sTmp
                    Else
                        sNachNam = "<a name=""i" & i + 1 & """></a>" & sTmp
                    End If

                    ' vorherigen Namen sichern
                    sNamAkt = sTmp

                End If

                ' Referenz-Kennzeichen
                sErg = ""
                sTxt = ""
                ' Same resumable scan as in AusVzlFilesDetaList_Per: it stops at the first
                ' reference with another name and keeps that position in bStart.
                For k = bStart To iAnzR - 1
                    ' Referenz-Position übernehmen
                    If sSortR(2, k) <> "" Then ' Position in Referenz-Datei aufgenommen ?
                        ' muss sowohl in sVerzLst --> NameSplit() als auch
                        ' In Referenz-Positionsliste mit dem Namen übereinstimmen
                        If sVerzLst(1, i).ToUpper() = sSortR(3, k).ToUpper() Then

                            If sErg <> sSortR(0, k) Then ' gleiche Posi. ausgewertet ?

                                If boRefDel Then
                                    ' kein Ref-Link in Listenformaten (Typ 3 - 4) 
                                    sTxt += sKl(2) & OFB.sPreNr & sSortR(0, k) & sKl(3)
                                Else
                                    sTxt &= " <a href=""" & OFB.AusO.AddSd(CInt(sSortR(0, k)), False) & sFiNa & sSortR(0, k) & sFiExt & sKl(0) & OFB.sPreNr &
                                        IIf(OFB.boTyp48, OFB.sSortP(3, CDbl(sSortR(0, k)) - 1), sSortR(0, k) + OFB.iAdNr) & sKl(1)
                                End If

                                sErg = sSortR(0, k)

                            End If
                        Else
                            bStart = k
                            Exit For

                        End If ' (gleicher Name)
                    End If ' (Referenz vorhanden)
                Next k

                ' Each entry is gathered whatever its group; the group's name cell comes from
                ' sNachNam only.
                sPer = PrepDate2Person(sVerzLst(0, i))
                If boSuprPerN Then
                    sPer = RemoveSurnam(sPer)
                End If

                aNam.Add(sPer)
                aRef.Add(sTxt)

            Next i

            'Name ausgeben
            If aNam.Count > 0 Then AusDetaList_Vor2(sNachNam, aNam, aRef)

            If boSpa1 = False Then OFB.oGesaFile.WriteLine(sLast)

        End If
    End Sub

    ''' <summary>
    ''' Lays out a group much like AusDetaList_NamRef, but the column-fill option alone picks
    ''' top-to-bottom order, with no boDeta2Spa check. The group's last row is closed at the end, so
    ''' every group starts on a fresh row.
    ''' </summary>
    Private Sub AusDetaList_Vor2(ByRef sNachNam As String, ByRef aNam As ArrayList, ByRef aRef As ArrayList)
        Dim i As Integer, k As Integer
        Dim j As Integer

        j = aNam.Count

        ' eine Spalte links untereinander, eine Spalte von oben nach unten, am Ende letzten rechten Eintrag noch ausgeben
        If OFB.chkSortVert2Deta.Checked Then
            Dim bRest As Integer = j Mod 2
            Dim from2 As Boolean = bRest = 1
            Dim imax As Integer = CInt(Int(j / 2))

            For i = 0 To imax - 1
                AusDetaList_NamVor2(sNachNam, aNam(i), aRef(i))
                ' Because sNachNam is ByRef, clearing it after the first entry empties the
                ' caller's copy too. Only the group's first row shows the name; the caller sets a
                ' new one at the next key change.
                If i = 0 Then sNachNam = ""
                k = i + imax + bRest
                AusDetaList_NamVor2(sNachNam, aNam(k), aRef(k))
            Next

            ' As in AusDetaList_NamRef, i equals imax here, so the odd middle entry ends the left
            ' column.
            If from2 Then AusDetaList_NamVor2(sNachNam, aNam(i), aRef(i))
        Else
            ' bisherigen Buchstabenblock ausgeben
            For i = 0 To j - 1
                AusDetaList_NamVor2(sNachNam, aNam(i), aRef(i))
                If i = 0 Then sNachNam = ""
            Next
        End If

        ' Vorbereitung naechster Buchstabenblock
        aNam.Clear()
        aRef.Clear()

        ' An odd count leaves the last row open; sLast closes it before the next group.
        If boSpa1 = False Then
            OFB.oGesaFile.WriteLine(sLast)
            boSpa1 = True
        End If

    End Sub

    ''' <summary>
    ''' A left half has five cells: name cell, blank, entry, blank and references. A right half has
    ''' four cells and never uses sNachNam.
    ''' </summary>
    Private Sub AusDetaList_NamVor2(ByVal sNachNam As String, sNam As String, sRef As String)

        If boSpa1 = True Then
            If boVzKomp Then
                OFB.oGesaFile.WriteLine("<tr><td>" & sNachNam & "</td><td>&nbsp;</td><td colspan=""3"">" & sNam & "</td>")
            Else
                OFB.oGesaFile.WriteLine("<tr><td>" & sNachNam & "</td><td>&nbsp;</td><td>" & sNam & "</td><td>&nbsp;</td><td>" & OFB.sSc(0, 16) & sRef & OFB.sSc(1, 16) & "</td>")
            End If
            boSpa1 = False
        Else
            If boVzKomp Then
                OFB.oGesaFile.WriteLine("<td>&nbsp;</td><td colspan=""3"">" & sNam & "</td></tr>")
            Else
                OFB.oGesaFile.WriteLine("<td>&nbsp;</td><td>" & sNam & "</td><td>&nbsp;</td><td>" & OFB.sSc(0, 16) & sRef & OFB.sSc(1, 16) & "</td></tr>")
            End If
            boSpa1 = True
        End If
    End Sub

    ''' <summary>
    ''' Walks sVerzLst in order, comparing each entry only with the one before, so entries must be
    ''' sorted by column 3 and then column 0. A change in column 3 writes a month header and a new
    ''' day row; a change in column 0 writes only a new day row. Entries of one day gather in sSP
    ''' and are written as one cell joined by "&lt;br&gt;". When cmbJaTaSort has an index above 0
    ''' and the day has at least two entries, they are first sorted by rows 1 and 2.
    ''' </summary>
    Private Sub AusVzlFilesJahrTag()
        ' WICHTIG: für das Konzept "Liste der Jahre und Monate" in Indexorder mit Nennung der Personen
        ' aus OfbAus, Kopiervorlage: AusVzlFilesJahrTag() aus 2.1.8.r

        Dim sTxt As String
        Dim sSpR As String = "</td><td>&nbsp;</td><td>"
        Dim sFiNam As String = OFB.sFiNaE : Dim sFiExt As String = OFB.sFiEx

        Dim i As Integer

        Dim sSave2 As String = "0"
        ' Both markers start at "0", so the first entry opens a month unless its column 3 is
        ' itself "0".
        Dim sSave1 As String = "0"
        Dim iDat As Integer = 0
        ' Spacer row written around each month header.
        Dim sSave As String = "<tr><td colspan=3><span class=""lzt"">&nbsp;</span></td></tr>"

        ' One day's entries are collected here, starting with room for 501 entries (indices 0 to 500)
        ' and grown when a day has more. Only
        ' row 0 is written; rows 1 and 2 hold the sort keys taken from sVerzLst columns 2 and 4.
        Dim sSP(,) As String = New String(2, 500) {}
        Dim oldSorIdx As Integer = 0
        Dim idx As Integer

        While iDat <> iAnzV

            If sSave2 <> sVerzLst(3, iDat) Then
                sSave2 = sVerzLst(3, iDat)
                sSave1 = sVerzLst(0, iDat)
                ' With chkJaTaForm the day cell shows column 0, a dot and column 3, e.g. "7" and
                ' "3" give "7.3".
                If OFB.chkJaTaForm.Checked Then
                    sTxt = "<tr><td align=""right"">" & sVerzLst(0, iDat) & "." & sSave2 & sSpR
                Else
                    sTxt = "<tr><td align=""right"">" & sVerzLst(0, iDat) & sSpR
                End If

                ' Before anything new is written, the buffered day is flushed so its entries end
                ' up in the row opened for that day.
                If oldSorIdx > 0 Then
                    If OFB.cmbJaTaSort.SelectedIndex > 0 AndAlso oldSorIdx > 1 Then
                        OFB.Base.SortString_2Z(sSP, 0, oldSorIdx - 1, 1, 2, True)
                    End If
                    OFB.oGesaFile.WriteLine(sSP(0, 0))
                    For idx = 1 To oldSorIdx - 1
                        OFB.oGesaFile.WriteLine("<br>" & sSP(0, idx))
                    Next
                    OFB.oGesaFile.WriteLine("</td></tr>")
                    oldSorIdx = 0
                End If

                If iDat > 0 Then
                    ' For the first entry no divider or spacer comes before its header. CInt
                    ' requires column 3 to be numeric.
                    bVzSplLast = CInt(sVerzLst(3, iDat)) - 1
                    If boVzSplit Then SplitVzlist("J"c)

                    OFB.oGesaFile.WriteLine(sSave)
                End If

                ' The anchor name is "i" plus column 3, and the header text is OFB.sMonat at that
                ' number minus 1, e.g. "3" gives name="i3" and sMonat(2).
                OFB.oGesaFile.WriteLine("<tr><td colspan=4 class=""gps""><a name=""i" & sVerzLst(3, iDat) & """></a>" & OFB.sMonat(CInt(sVerzLst(3, iDat)) - 1) & "</td></tr>")

                OFB.oGesaFile.WriteLine(sSave)
                OFB.oGesaFile.WriteLine(sTxt)
                ' The new day's first entry goes to index 0, and oldSorIdx counts the buffered
                ' entries.
                sSP(0, 0) = sVerzLst(1, iDat)
                sSP(1, 0) = sVerzLst(2, iDat)
                sSP(2, 0) = sVerzLst(4, iDat)
                oldSorIdx = 1

            ElseIf sSave1 <> sVerzLst(0, iDat) Then
                sSave1 = sVerzLst(0, iDat)
                If OFB.chkJaTaForm.Checked Then
                    sTxt = "<tr><td align=""right"">" & sVerzLst(0, iDat) & "." & sSave2 & sSpR
                Else
                    sTxt = "<tr><td align=""right"">" & sVerzLst(0, iDat) & sSpR
                End If

                If oldSorIdx > 0 Then
                    If OFB.cmbJaTaSort.SelectedIndex > 0 AndAlso oldSorIdx > 1 Then
                        OFB.Base.SortString_2Z(sSP, 0, oldSorIdx - 1, 1, 2, True)
                    End If
                    OFB.oGesaFile.WriteLine(sSP(0, 0))
                    For idx = 1 To oldSorIdx - 1
                        OFB.oGesaFile.WriteLine("<br>" & sSP(0, idx))
                    Next
                    OFB.oGesaFile.WriteLine("</td></tr>")
                    oldSorIdx = 0
                End If

                OFB.oGesaFile.WriteLine(sTxt)
                sSP(0, 0) = sVerzLst(1, iDat)
                sSP(1, 0) = sVerzLst(2, iDat)
                sSP(2, 0) = sVerzLst(4, iDat)
                oldSorIdx = 1
            Else
                ' The upper bound grows from 500 to 1001, then 2003; ReDim Preserve may change
                ' only the last dimension, which is the one grown.
                If oldSorIdx > sSP.GetUpperBound(1) Then ReDim Preserve sSP(2, sSP.GetUpperBound(1) * 2 + 1)
                sSP(0, oldSorIdx) = sVerzLst(1, iDat)
                sSP(1, oldSorIdx) = sVerzLst(2, iDat)
                sSP(2, oldSorIdx) = sVerzLst(4, iDat)
                oldSorIdx += 1
            End If

            iDat += 1

        End While

        ' The last day is flushed here, since a flush otherwise happens only when the next entry
        ' differs.
        If oldSorIdx > 0 Then
            If OFB.cmbJaTaSort.SelectedIndex > 0 AndAlso oldSorIdx > 1 Then
                OFB.Base.SortString_2Z(sSP, 0, oldSorIdx - 1, 1, 2, True)
            End If
            OFB.oGesaFile.WriteLine(sSP(0, 0))
            For idx = 1 To oldSorIdx - 1
                OFB.oGesaFile.WriteLine("<br>" & sSP(0, idx))
            Next
            OFB.oGesaFile.WriteLine("</td></tr>")
        End If
    End Sub

    ''' <summary>
    ''' Fills iZei rows and bSpa columns down the columns: the cell at (lin, col) shows entry lin +
    ''' iGap(col). von(col) to bis(col) bounds each column's reference scan. von is an array, so the
    ''' changed start positions are seen by the caller.
    ''' </summary>
    Private Sub AusVzlFilesStdList(iZei As Integer, bSpa As Integer, von() As Integer, bis() As Integer, iGap() As Integer)
        '== Standardliste drucken in mehreren Spalten
        ' Kopiert nach AusVzlFilesDetaListOfb() - Aenderungen dort analog uebernehmen

        Dim sTxt As String
        Dim sFiNam As String = OFB.sFiNaE : Dim sFiExt As String = OFB.sFiEx

        Dim sVorher() As String = {"", ""}   ' Merker bei Typ 31 mit Namens- und Datumssortierung
        Dim iValue(1) As Integer

        InitColLin()

        Dim idx As Integer, idy As Integer
        Dim bv As Integer
        Dim sRef As String
        For lin As Integer = 0 To iZei - 1
            OFB.oGesaFile.WriteLine("<tr>")

            For col As Integer = 0 To bSpa - 1
                idx = lin + iGap(col)
                ' The first column has no spacer before it; later columns get a blank cell first,
                ' and AddLinCo's text goes into the opening tag.
                OFB.oGesaFile.WriteLine(IIf(col = 0, "<td", "<td>&nbsp;</td><td") & AddLinCo(CByte(col)) & ">")
                ' The blank test uses lin + col * iZei, not idx. Example iZei = 10, iAnzV = 25:
                ' col 2, lin 5 gives 25, so the cell is blank and the table stays rectangular.
                If lin + col * iZei >= iAnzV Then
                    OFB.oGesaFile.WriteLine("&nbsp;</td><td colspan=2>&nbsp;</td>")
                Else

                    ' Indexzeile aufbereiten
                    sTxt = Prep_sVerzLst_Aus(idx, False, False)

                    sTxt += "</td><td>&nbsp;</td><td>"
                    If boVzKomp Then
                        sTxt += "&nbsp;"
                    Else
                        sTxt += OFB.sSc(0, 16)

                        ' Referenzzeile aufbereiten 
                        sRef = ""
                        ' von(col) is moved to the first reference with another name, so the next
                        ' row in this column resumes there.
                        For idy = von(col) To bis(col)
                            ' Referenz-Position übernehmen
                            If sSortR(2, idy) <> "" Then ' Position in Referenz-Datei aufgenommen ?
                                ' muss sowohl in sVerzLst --> NameSplit() als auch
                                ' In Referenz-Positionsliste mit dem Namen übereinstimmen
                                If sVerzLst(1, idx).ToUpper() = sSortR(3, idy).ToUpper() Then

                                    If sRef <> sSortR(0, idy) Then ' gleiche Posi. ausgewertet ?
                                        ' Example without boTyp48: number "12" with iAdNr 100
                                        ' gives sPreNr followed by 112. With boTyp48 the label
                                        ' comes from OFB.sSortP row 3 at position number minus 1.
                                        xNr = IIf(OFB.boTyp48, OFB.sSortP(3, CDbl(sSortR(0, idy)) - 1), OFB.sPreNr & (CDbl(sSortR(0, idy)) + OFB.iAdNr))
                                        If bVzTyp = 10 AndAlso boVzDatNam Then
                                            ' For bVzTyp 10 with boVzDatNam, links are held back
                                            ' instead of appended. The first one found fills slot
                                            ' 0; each later one overwrites slot 1, so at most two
                                            ' are shown.
                                            bv = IIf(sVorher(0).Length = 0, 0, 1)
                                            If OFB.bTyp = 4 OrElse OFB.bTyp = 5 OrElse OFB.bTyp = 7 Then
                                                iValue(bv) = CInt(xNr)
                                            End If
                                            If boRefDel Then
                                                sVorher(bv) = sKl(2) & xNr & sKl(3)
                                            Else
                                                sVorher(bv) = " <a href=""" & OFB.AusO.AddSd(CInt(sSortR(0, idy)), False) & sFiNam & sSortR(0, idy) & sFiExt & sKl(0) & xNr & sKl(1)
                                            End If
                                        Else
                                            If boRefDel Then
                                                sTxt += sKl(2) & xNr & sKl(3)
                                            Else
                                                sTxt += " <a href=""" & OFB.AusO.AddSd(CInt(sSortR(0, idy)), False) & sFiNam & sSortR(0, idy) & sFiExt & sKl(0) & xNr & sKl(1)
                                            End If
                                            ' Text longer than 1000 characters is written out and
                                            ' sTxt restarts empty; further links continue on new
                                            ' output lines.
                                            If sTxt.Length > 1000 Then
                                                OFB.oGesaFile.WriteLine(sTxt)
                                                sTxt = ""
                                            End If
                                        End If

                                        ' Remembering the number written stops adjacent duplicates
                                        ' of one position from producing another link.
                                        sRef = sSortR(0, idy)

                                    End If
                                Else
                                    ' neue Person in der Liste
                                    von(col) = idy
                                    Exit For
                                End If ' (gleicher Name)
                            End If ' (Referenz vorhanden)
                        Next
                    End If

                    Dim ini As Boolean
                    If bVzTyp = 10 AndAlso boVzDatNam Then
                        If (OFB.bTyp = 4 OrElse OFB.bTyp = 5 OrElse OFB.bTyp = 7) Then
                            ' With bTyp 4, 5 or 7 the held numbers are compared; if the first is
                            ' greater they are swapped, e.g. 30 and 12 come out as 12 then 30.
                            ini = iValue(0) > iValue(1)
                        Else
                            ' Otherwise the text after the first "-" (skipping two characters) is
                            ' compared as a string with the text after the first "mp;" (skipping
                            ' four). If the first is greater, the held links are swapped.
                            ini = sTxt.Substring(sTxt.IndexOf("-") + 2) > sTxt.Substring(sTxt.IndexOf("mp;") + 4)
                        End If
                        If ini Then
                            sTxt += sVorher(1) & sVorher(0)
                        Else
                            sTxt += sVorher(0) & sVorher(1)
                        End If

                        ' The holders are cleared so the next cell starts with empty slots.
                        sVorher(0) = ""
                        sVorher(1) = ""
                        iValue(0) = 0 : iValue(1) = 0
                    End If

                    OFB.oGesaFile.WriteLine(sTxt)
                    ' Closes the wrapper opened with OFB.sSc(0, 16) and ends the cell.
                    OFB.oGesaFile.WriteLine(OFB.sSc(1, 16) & "</td>")

                End If
            Next

            OFB.oGesaFile.WriteLine("</tr>")
        Next
    End Sub

    ''' <summary>
    ''' Fills rows across: idx grows by one per cell, e.g. with bSpa = 3, row 0 holds entries 0 to 2
    ''' and row 1 holds 3 to 5. Entries come in index order, so one shared position start_iAnzR is
    ''' enough for the reference scan. Cells get no AddLinCo attributes.
    ''' </summary>
    Private Sub AusVzlFilesStdList_Hor(iZei As Integer, bSpa As Integer)
        '== Standardliste drucken in mehreren Spalten untereinander
        ' Optimiert aus Kopiervorlage AusVzlFilesStdList()

        Dim sTxt As String
        Dim sFiNam As String = OFB.sFiNaE : Dim sFiExt As String = OFB.sFiEx

        Dim sVorher() As String = {"", ""}   ' Merker bei Typ 31 mit Namens- und Datumssortierung
        Dim iValue(1) As Integer

        ' Starting at -1 makes the first increment give entry 0.
        Dim idx As Integer = -1, idy As Integer
        Dim bv As Integer

        Dim start_iAnzR As Integer = 0
        Dim sRef As String

        For lin As Integer = 0 To iZei - 1
            OFB.oGesaFile.WriteLine("<tr>")

            For col As Integer = 0 To bSpa - 1
                idx += 1
                ' Datensatz ausgeben
                OFB.oGesaFile.WriteLine(IIf(col = 0, "<td>", "<td>&nbsp;</td><td>"))

                ' Once idx reaches iAnzV, every remaining cell of the last row is blank.
                If idx >= iAnzV Then
                    OFB.oGesaFile.WriteLine("&nbsp;</td><td colspan=2>&nbsp;</td>")
                Else

                    sTxt = Prep_sVerzLst_Aus(idx, False, False)

                    ' Referenz-Positionen suchen
                    sTxt += "</td><td>&nbsp;</td><td>"
                    If boVzKomp Then
                        sTxt += "&nbsp;"
                    Else
                        sTxt += OFB.sSc(0, 16)

                        ' Referenz-Kennzeichen
                        sRef = ""
                        ' The scan resumes at start_iAnzR, moved forward below to the first
                        ' reference with another name.
                        For idy = start_iAnzR To iAnzR - 1
                            ' Referenz-Position übernehmen
                            If sSortR(2, idy) <> "" Then ' Position in Referenz-Datei aufgenommen ?
                                ' muss sowohl in sVerzLst --> NameSplit() als auch
                                ' In Referenz-Positionsliste mit dem Namen übereinstimmen
                                If sVerzLst(1, idx).ToUpper() = sSortR(3, idy).ToUpper() Then

                                    If sRef <> sSortR(0, idy) Then ' gleiche Posi. ausgewertet ?
                                        xNr = IIf(OFB.boTyp48, OFB.sSortP(3, CDbl(sSortR(0, idy)) - 1), OFB.sPreNr & (CDbl(sSortR(0, idy)) + OFB.iAdNr))
                                        If bVzTyp = 10 AndAlso boVzDatNam Then
                                            bv = IIf(sVorher(0).Length = 0, 0, 1)
                                            If OFB.bTyp = 4 OrElse OFB.bTyp = 5 OrElse OFB.bTyp = 7 Then
                                                iValue(bv) = CInt(xNr)
                                            End If
                                            If boRefDel Then
                                                sVorher(bv) = sKl(2) & xNr & sKl(3)
                                            Else
                                                sVorher(bv) = " <a href=""" & OFB.AusO.AddSd(CInt(sSortR(0, idy)), False) & sFiNam & sSortR(0, idy) & sFiExt & sKl(0) & xNr & sKl(1)
                                            End If
                                        Else
                                            If boRefDel Then
                                                sTxt += sKl(2) & xNr & sKl(3)
                                            Else
                                                sTxt += " <a href=""" & OFB.AusO.AddSd(CInt(sSortR(0, idy)), False) & sFiNam & sSortR(0, idy) & sFiExt & sKl(0) & xNr & sKl(1)
                                            End If
                                            If sTxt.Length > 1000 Then
                                                OFB.oGesaFile.WriteLine(sTxt)
                                                sTxt = ""
                                            End If
                                        End If

                                        sRef = sSortR(0, idy)
                                    End If
                                Else
                                    ' neue Person in der Liste
                                    start_iAnzR = idy
                                    Exit For
                                End If ' (gleicher Name)
                            End If ' (Referenz vorhanden)
                        Next
                    End If

                    ' The held links are ordered the same way as in AusVzlFilesStdList.
                    Dim ini As Boolean
                    If bVzTyp = 10 AndAlso boVzDatNam Then
                        If (OFB.bTyp = 4 OrElse OFB.bTyp = 5 OrElse OFB.bTyp = 7) Then
                            ' in der Liste sind immer 2 Spalten definiert obwohl auch mit Vorder und Mittelfeld
                            ini = iValue(0) > iValue(1)
                        Else
                            ' in der Liste sind max 4 Spalten definiert wovon die Sortierdaten nur mit "-" separiert im letzten Feld stehen
                            ini = sTxt.Substring(sTxt.IndexOf("-") + 2) > sTxt.Substring(sTxt.IndexOf("mp;") + 4)
                        End If
                        If ini Then
                            sTxt += sVorher(1) & sVorher(0)
                        Else
                            sTxt += sVorher(0) & sVorher(1)
                        End If
                        ' The holders are cleared so the next cell starts with empty slots.
                        sVorher(0) = ""
                        sVorher(1) = ""
                        iValue(0) = 0 : iValue(1) = 0
                    End If

                    OFB.oGesaFile.WriteLine(sTxt)
                    OFB.oGesaFile.WriteLine(OFB.sSc(1, 16) & "</td>")
                End If
            Next

            OFB.oGesaFile.WriteLine("</tr>")
        Next

    End Sub

End Class
