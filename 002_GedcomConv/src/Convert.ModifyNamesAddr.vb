' Rewrites the lines of one GEDCOM record held in aBuff in place. Index 0 is the level-0 record
' line, the first character of each line is its level, and the tag starts at index 2. Most Modify
' routines walk the buffer, edit, insert or remove lines, and record their work in fixed slots of
' counter arrays such as bCntS, bCntA, bCntT and iName. Several routines share the CurrentIndex
' field as their cursor and set iBuff to the new buffer length after inserting or removing lines;
' GetConc bounds its scan by iBuff, so iBuff must be current when it runs. Id replacement relies
' on aIdAlt being sorted for BinarySearch and on aIdNeu holding the replacement at the same index.
Partial Public Class Convert
 
    ' Auflistungen

    ' Konvertierungen: Werte durch Prozedur /Modul ermitteln
    ' EVEN mit Merkmal -> EVEN + TYPE Merkmal
    Private Sub ModifyEven2Type()
        ' Moves an event value into a TYPE subline: "1 EVEN Taufe" with no TYPE below it becomes
        ' "1 EVEN" followed by a new "2 TYPE Taufe". Records of a single line are left alone, and
        ' an EVEN that already has a TYPE subline keeps its value.
        Dim sMer As String
        Dim cLvl As Char
        Dim IsType As Boolean = False
        CurrentIndex = 0
        If aBuff.Count > 1 Then
            Do
                ' The tag is read from index 2, so an EVEN at any single-character level is found.
                If aBuff(CurrentIndex).Substring(2).StartsWith("EVEN") Then
                    sMer = GedcomConverterForm.Base.GetMerkmal(aBuff(CurrentIndex).ToString)
                    ' Only events for which GetMerkmal returns a non-empty value are split.
                    If sMer <> "" AndAlso aBuff.Count > CurrentIndex Then
                        cLvl = aBuff(CurrentIndex).Chars(0)
                        Dim iEven As Integer = CurrentIndex
                        CurrentIndex += 1
                        Dim iLvl As Integer
                        ' vorhandenes TYPE unterhalb EVEN suchen
                        IsType = False
                        ' Level characters are compared as characters, so the scan covers the
                        ' lines deeper than the EVEN and stops at the first TYPE or at the next
                        ' line of the same or a higher level.
                        While CurrentIndex < aBuff.Count AndAlso cLvl < aBuff(CurrentIndex).Chars(0)
                            IsType = aBuff(CurrentIndex).Substring(2).StartsWith("TYPE")
                            If IsType Then
                                Exit While
                            End If
                            CurrentIndex += 1
                        End While
                        ' Stepping back one lets the outer increment land on the line that stopped
                        ' the scan, so a following EVEN sibling is still examined.
                        CurrentIndex -= 1
                        If Not IsType Then
                            ' Keeps only the first six characters (level, blank, tag) and drops
                            ' the value that moves into the TYPE line; the new level is Val of the
                            ' EVEN level plus one, e.g. "1" gives 2.
                            aBuff(iEven) = aBuff(iEven).ToString.Substring(0, 6)
                            iLvl = Val(cLvl) + 1
                            aBuff.Insert(iEven + 1, iLvl.ToString & " TYPE " & sMer)
                            GedcomConverterForm.bCntS(14) += 1
                            ' Accounts for the inserted TYPE line, which shifts every later line
                            ' down by one.
                            CurrentIndex += 1
                        End If
                    End If
                End If
                CurrentIndex += 1
            Loop While CurrentIndex < aBuff.Count
            iBuff = aBuff.Count
        End If
    End Sub

    ' LATI / LONG: Komma zu Punkt
    Private Sub ModifyLatiLong()
        Dim i As Integer
        For i = 0 To aBuff.Count - 1
            ' Matches a one-digit level followed by LATI or LONG and a value, and turns every
            ' comma into a point, e.g. "2 LATI N50,5" becomes "2 LATI N50.5". The counter rises
            ' for each matching line, whether or not it held a comma.
            If aBuff(i) Like "# LATI *" Then
                aBuff(i) = aBuff(i).Replace(",", ".")
                GedcomConverterForm.bCntS(64) += 1
            ElseIf aBuff(i) Like "# LONG *" Then
                aBuff(i) = aBuff(i).Replace(",", ".")
                GedcomConverterForm.bCntS(64) += 1
            End If
        Next
    End Sub

    ' Zeilenenden umcodieren
    Private Sub ModifyLineEnd()
        ' Swaps line endings using the table sConvLe, where row 0 holds the ending to look for and
        ' row 1 its replacement; bCntO(14) gives the number of pairs in use.
        Dim i, j As Integer
        Dim sAlt, sZeile As String
        For i = 0 To aBuff.Count - 1
            sAlt = CStr(aBuff(i))
            For j = 0 To GedcomConverterForm.bCntO(14) - 1
                sZeile = aBuff(i).ToString
                ' Only the first pair whose ending matches is applied, so a longer ending listed
                ' after a shorter one that it ends with is never reached.
                If sZeile.EndsWith(sConvLe(0, j)) Then
                    aBuff(i) = sZeile.Substring(0, sZeile.Length - sConvLe(0, j).Length) & sConvLe(1, j)
                    Exit For
                End If
            Next
            ' Counts lines that actually changed, not the pairs tried.
            If sAlt <> aBuff(i) Then
                bCntT(14) += 1
            End If
        Next
    End Sub

    ' mehrfache 1 MARR: ab der zweiten -> EVEN
    Private Sub ModifyMultiMarr2Even()
        ' Collects the indexes of all "1 MARR" lines first; the first one keeps its tag and every
        ' later one is renamed EVEN.
        Dim i, iIdx As Integer
        Dim aMarr As New ArrayList
        aMarr.Clear()
        For i = 0 To aBuff.Count - 1
            If aBuff(i).StartsWith("1 MARR") Then
                aMarr.Add(i)
            End If
        Next
        If aMarr.Count > 1 Then
            For i = 1 To aMarr.Count - 1
                iIdx = CInt(aMarr(i))
                ' Replace affects every "MARR" in the line, including any in its value.
                aBuff(iIdx) = aBuff(iIdx).ToString.Replace("MARR", "EVEN")
                GedcomConverterForm.bCntS(42) += 1
            Next
        End If
    End Sub

    ' mehrfacher Satz: loeschen oder Id's ersetzen
    Private Sub ModifyMultiRec(ByRef typ As Char)
        ' Gets the record's own id from its first line. If it is among the old ids in aIdAlt, the
        ' record is marked for deletion through typ = "D" and left unchanged; otherwise its
        ' references are rewritten.
        Dim sId As String = GedcomConverterForm.Base.GetIdNo0(aBuff(0).ToString)
        ' BinarySearch gives a negative result when the id is missing and needs aIdAlt sorted.
        If GedcomConverterForm.aIdAlt.BinarySearch(sId) > -1 Then
            typ = "D"c
            GedcomConverterForm.bCntS(17) += 1
            Exit Sub
        End If
        ReplaceRecId()
    End Sub

    ' alte Id's im Satz durch neue ersetzen
    Private Sub ReplaceRecId()
        ' Joins the record into one string with "¤" between lines, so references can be found
        ' across the whole record in a single pass.
        Dim sRec As String = GedcomConverterForm.Base.ConvAL2ST(aBuff, "¤"c)
        Dim iPos As Integer = sRec.IndexOf("¤")
        Dim iAt, iEnd As Integer
        Dim sId As String
        Dim sNeu As String = ""
        Dim IsMod As Boolean = False
        ' Text before the first separator is the level-0 line and is copied unchanged, so the
        ' record's own id is never replaced; a one-line record has no separator and is skipped.
        If iPos > 0 Then
            sNeu &= sRec.Substring(0, iPos)
            sRec = sRec.Substring(iPos)
            ' A reference is recognised by a blank followed by "@", as in "1 FAMS @F12@".
            iAt = sRec.IndexOf(" @")
            While iAt > 0
                sNeu &= sRec.Substring(0, iAt + 1)
                sRec = sRec.Substring(iAt + 2)
                iEnd = sRec.IndexOf("@")
                ' Stops when no closing "@" follows or the id between the signs is empty.
                If iEnd <= 0 Then
                    Exit While
                End If
                ' Rebuilds the full id with both signs. If aIdAlt holds it at index k, the text of
                ' aIdNeu(k) is written in its place; otherwise the id is kept.
                sId = "@" & sRec.Substring(0, iEnd + 1)
                iPos = GedcomConverterForm.aIdAlt.BinarySearch(sId)
                If iPos > -1 Then
                    sNeu = sNeu & GedcomConverterForm.aIdNeu(iPos)
                    iCntMRrep += 1
                    IsMod = True
                Else
                    sNeu &= sId
                End If
                sRec = sRec.Substring(iEnd + 1)
                iAt = sRec.IndexOf(" @")
            End While
            ' The buffer is rebuilt only if at least one id was replaced; otherwise the original
            ' lines stay untouched.
            If IsMod Then
                sNeu &= sRec
                aBuff.Clear()
                aBuff.AddRange(GedcomConverterForm.Base.ConvST2AL(sNeu, "¤"c))
            End If
        End If
    End Sub

    ' fehlende FAMC / FAMS anhaengen
    Private Sub ModifyInsMissFamc_s()
        ' Looks up the record id in aIidInsFamX by linear search. The entry at the same index of
        ' aInsFamX is a "¤"-joined block of lines that is appended to the end of the record, and
        ' the counter rises by the number of lines appended.
        Dim iPos As Integer = GedcomConverterForm.aIidInsFamX.IndexOf(GedcomConverterForm.Base.GetIdNo0(aBuff(0)))
        If iPos > -1 Then
            Dim sIns() As String = GedcomConverterForm.aInsFamX(iPos).ToString.Split("¤"c)
            aBuff.AddRange(sIns)
            iBuff = aBuff.Count
            GedcomConverterForm.bCntS(38) += sIns.Length
        End If
    End Sub

    ' Nachname: gross oder Anfangsbuchstaben gross
    Private Sub ModifyNachName()
        Dim iZ, iAnz, iW, iT, iIdx, iCnt As Integer
        Dim iStart As Integer = 0
        ' Only INDI records are touched. The chkNachnameG box on the form decides whether surnames
        ' are written fully in capitals or word by word.
        If aBuff(0) Like "0 * INDI*" Then
            Dim sZeile As String
            Dim sName(), sWort(), sTeil() As String
            Dim IsName As Boolean
            For iZ = 0 To aBuff.Count - 1
                sZeile = aBuff(iZ).ToString
                IsName = sZeile.StartsWith("1 NAME ")
                If IsName OrElse sZeile.StartsWith("2 SURN ") Then
                    If IsName Then
                        iIdx = 1
                        iCnt = 3
                    Else
                        iIdx = 0
                        iCnt = 1
                        sZeile = sZeile.Remove(0, 7)
                    End If
                    ' A "1 NAME" line must split into exactly three parts at "/", with the surname
                    ' in the middle. A "2 SURN" line, with its seven-character prefix cut off,
                    ' must contain no "/". Lines of other shapes are only counted in iName(2).
                    sName = sZeile.Split("/"c)
                    If sName.Length = iCnt Then
                        If My.Forms.GedcomConverterForm.chkNachnameG.Checked Then
                            If My.Forms.GedcomConverterForm.chkSZchange.Checked Then
                                ' ß is replaced before capitalising only when chkSZchange is
                                ' ticked.
                                sName(iIdx) = sName(iIdx).Replace("ß", "ss")
                            End If
                            sName(iIdx) = sName(iIdx).ToUpper
                        ElseIf sName(iIdx) <> "NN" Then
                            ' In word-wise mode the surname "NN" is kept as it is; any other
                            ' surname is lowercased and split at blanks.
                            sWort = sName(iIdx).ToLower.Split(" "c)
                            iAnz = sWort.Length
                            ' By default only the last word goes to Text1Ucase. With several
                            ' words, the first one that contains a hyphen or is longer than four
                            ' characters starts the capitalised part, and the words before it stay
                            ' lowercase. "VAN DE BERG" has no such word, so only "berg" is passed
                            ' on; in "von hohenzollern" the second word starts it.
                            iStart = iAnz - 1
                            If iAnz > 1 Then
                                ' erstes Wort mit Bindestrich oder laenger als 4 Zeichen
                                For iW = 0 To iAnz - 1
                                    If sWort(iW).IndexOf("-") > -1 OrElse sWort(iW).Length > 4 Then
                                        iStart = iW
                                        Exit For
                                    End If
                                Next
                            End If
                            For iT = iStart To iAnz - 1
                                ' Each hyphen-separated part is handled separately, so both halves
                                ' of a double name go through Text1Ucase.
                                sTeil = sWort(iT).Split("-"c)
                                For iW = 0 To sTeil.Length - 1
                                    sTeil(iW) = GedcomConverterForm.Base.Text1Ucase(sTeil(iW), True)
                                Next
                                sWort(iT) = Join(sTeil, "-")
                            Next
                            sName(iIdx) = Join(sWort, " ")
                        End If
                        If IsName Then
                            aBuff(iZ) = Join(sName, "/")
                        Else
                            aBuff(iZ) = "2 SURN " & sName(0)
                        End If
                    End If
                    ' The SURN prefix is restored on the working copy, so the comparison below
                    ' sees the whole original line.
                    If Not IsName Then
                        sZeile = "2 SURN " & sZeile
                    End If
                    If sZeile <> aBuff(iZ) Then
                        ' Changed lines count in bCntA(0) in capitals mode and in bCntA(1) in
                        ' word-wise mode; iName(2) counts every name line looked at.
                        bCntA(CInt(IIf(My.Forms.GedcomConverterForm.chkNachnameG.Checked, 0, 1))) += 1
                    End If
                    iName(2) += 1
                End If
            Next
        End If
    End Sub

    ' Text im Namen entfernen
    Private Sub ModifyNameText()
        Dim i, iPos1, iPos2 As Integer
        Dim sAlt, sVor, sRest, sNach As String
        For i = 0 To aBuff.Count - 1
            If aBuff(i).ToString.StartsWith("1 NAME") Then
                sAlt = CStr(aBuff(i))
                ' Removes from each NAME line the first stretch running from NameSeparators(0) to
                ' the next NameSeparators(1), markers included. With "(" and ")" as separators, "1
                ' NAME Hans (Johann) /Meier/" becomes "1 NAME Hans /Meier/".
                iPos1 = sAlt.IndexOf(NameSeparators(0))
                If iPos1 > -1 Then
                    ' Also cuts the one character before the opening marker, normally the blank in
                    ' front of it.
                    sVor = sAlt.Substring(0, iPos1 - 1)
                    sRest = sAlt.Substring(iPos1 + 1)
                    iPos2 = sRest.IndexOf(NameSeparators(1))
                    If iPos2 > -1 Then
                        sNach = sRest.Substring(iPos2 + 1)
                    Else
                        ' Without a closing marker, only the opening marker and the character
                        ' before it are removed, and the text after it stays.
                        sNach = sRest
                    End If
                    ' Blanks left where text was removed are trimmed and passed through
                    ' RemMultBlank.
                    aBuff(i) = GedcomConverterForm.Base.RemMultBlank((sVor & sNach).Trim)
                End If
                If sAlt <> aBuff(i) Then
                    GedcomConverterForm.bCntS(57) += 1
                End If
                iName(5) += 1
            End If
        Next
    End Sub

    ' 1 NAME /Nachname/ Vorname -> 1 NAME Vorname /Nachname/
    Private Sub ModifyName_NN_VN()
        Dim i, iPos As Integer
        Dim sAlt, sVorN As String
        For i = 0 To aBuff.Count - 1
            If aBuff(i).ToString.StartsWith("1 NAME /") Then
                sAlt = aBuff(i).ToString
                ' Searches from index 8, just past "1 NAME /", so iPos is the offset of the
                ' closing slash; for "1 NAME /Meier/ Hans" it is 5.
                iPos = sAlt.Substring(8).IndexOf("/")
                If iPos > -1 Then
                    ' 7 + iPos + 2 is the first index after the closing slash; here 14 gives
                    ' "Hans".
                    sVorN = sAlt.Substring(7 + iPos + 2).Trim
                    ' Puts the given name after "1 NAME ", then the iPos + 2 characters from index
                    ' 7, here "/Meier/". With no given name, no blank is inserted.
                    aBuff(i) = sAlt.Substring(0, 7) & sVorN & IIf(sVorN = "", "", " ") & sAlt.Substring(7, iPos + 2)
                End If
                If sAlt <> aBuff(i) Then
                    GedcomConverterForm.bCntS(30) += 1
                End If
                iName(1) += 1
            End If
        Next
    End Sub

    ' SPFX aus dem Nachnamen entfernen
    Private Sub ModifyName_Spfx()
        Dim i As Integer = 1
        While i <= aBuff.Count - 1
            Dim iName1, iSurn As Integer
            Dim sTeil() As String
            Dim sSpfx As String
            Dim IsMod As Boolean = False
            iSurn = -1
            sSpfx = ""
            If aBuff(i).ToString.StartsWith("1 NAME ") Then
                iName1 = i
                sTeil = aBuff(i).ToString.Split("/"c)
                ' Only names of the form text /surname/ text are checked, and only if the trimmed
                ' surname has more than two characters.
                If sTeil.Length = 3 Then
                    sTeil(1) = sTeil(1).Trim
                    If sTeil(1).Length > 2 Then
                        ' Walks the lines below the NAME line while their level character is "2"
                        ' or above, remembering the SURN line. The outer loop then continues after
                        ' the last of them.
                        While i < aBuff.Count - 1 AndAlso "2" <= aBuff(i + 1).Chars(0)
                            i += 1
                            If aBuff(i).StartsWith("2 SURN") Then
                                iSurn = i
                            ElseIf aBuff(i).StartsWith("2 SPFX") Then
                                ' The SPFX value has commas turned into blanks and its blanks
                                ' passed through RemMultBlank, so "van,der" is compared as "van
                                ' der".
                                sSpfx = GedcomConverterForm.Base.RemMultBlank(GedcomConverterForm.Base.GetMerkmal(CStr(aBuff(i))).Trim.Replace(",", " "))
                                If sTeil(1).StartsWith(sSpfx) Then
                                    ' Drops the prefix and the blank after it from the surname,
                                    ' e.g. "1 NAME Jan /van Dijk/" with "2 SPFX van" becomes "1
                                    ' NAME Jan /Dijk/".
                                    aBuff(iName1) = aBuff(iName1).ToString.Replace("/" & sSpfx & " ", "/")
                                    IsMod = True
                                    GedcomConverterForm.bCntS(45) += 1
                                End If
                            End If
                        End While
                        ' The SURN line is shortened only after the NAME line changed, using the
                        ' last SPFX value seen and the shared sTxt field. Skipping the prefix
                        ' length plus one also drops the blank, so "2 SURN van Dijk" becomes "2
                        ' SURN Dijk".
                        If IsMod AndAlso iSurn > -1 Then
                            sTxt = GedcomConverterForm.Base.GetMerkmal(CStr(aBuff(iSurn))).Trim
                            If sTxt.StartsWith(sSpfx) Then
                                aBuff(iSurn) = "2 SURN " & sTxt.Substring(sSpfx.Length + 1).Trim
                            End If
                        End If
                    End If
                End If
                iName(4) += 1
            End If
            i += 1
        End While
    End Sub

    ' kleingeschriebene Worte vor dem Nachnamen -> 2 SPFX
    Private Sub ModifyName2Spfx()
        If aBuff.Count > 1 Then
            If aBuff(0) Like "0 * INDI*" Then
                Dim i As Integer = 1
                While i <= aBuff.Count - 1
                    Dim j As Integer
                    Dim sTeil(), sWort() As String
                    Dim sSpfx As String = ""
                    If aBuff(i).ToString.StartsWith("1 NAME ") Then
                        sTeil = aBuff(i).ToString.Split("/"c)
                        If sTeil.Length = 3 Then
                            ' Split with no arguments breaks the surname at whitespace; only
                            ' surnames of two or more words are examined.
                            sWort = sTeil(1).Trim.Split()
                            If sWort.Length > 1 Then
                                ' Moves the leading words that equal their lowercase form into the
                                ' prefix, each preceded by a blank, and stops at the first word
                                ' with an uppercase letter. Words without letters also count as
                                ' lowercase.
                                For j = 0 To sWort.Length - 1
                                    If sWort(j) <> sWort(j).ToLower Then
                                        Exit For
                                    End If
                                    sSpfx = sSpfx & " " & sWort(j)
                                    sWort(j) = ""
                                Next
                                If sSpfx.Length > 0 Then
                                    ' Trim removes the separators left by the blanked words: "/van
                                    ' der Berg/" becomes "/Berg/", with sSpfx " van der".
                                    sTeil(1) = Join(sWort, " ").Trim
                                    aBuff(i) = Join(sTeil, "/")
                                    i += 1
                                    ' The new "2 SPFX van der" line goes right below the NAME
                                    ' line, and i now points at it.
                                    aBuff.Insert(i, "2 SPFX" & sSpfx)
                                    sTxt = "2 SURN" & sSpfx
                                    ' Searches the following lines of level "2" or above for a
                                    ' SURN that starts with the same prefix, and removes the
                                    ' prefix from the first one found; the shared sTxt field holds
                                    ' the search text.
                                    While i < aBuff.Count - 1 AndAlso "2" <= aBuff(i + 1).Chars(0)
                                        i += 1
                                        If aBuff(i).StartsWith(sTxt) Then
                                            aBuff(i) = aBuff(i).ToString.Replace(sTxt, "2 SURN")
                                            Exit While
                                        End If
                                    End While
                                    GedcomConverterForm.bCntS(39) += 1
                                End If
                            End If
                        End If
                        iName(3) += 1
                    End If
                    i += 1
                End While
            End If
            iBuff = aBuff.Count
        End If
    End Sub

    ' bei Tag ADDR unterhalb Level 1 -> zu 1 RESI und alle Level +1
    Private Sub ModifyAddr2Resi()
        Const cLvl As Char = "1"  ' nur vom gegebenen Tag-Level aus drehen
        ' Starts at 1, so the level-0 line is never converted. Each "1 ADDR" becomes "1 RESI" with
        ' the address moved one level down below it: "1 ADDR Hauptstr. 1" and "2 CITY Bonn" become
        ' "1 RESI", "2 ADDR Hauptstr. 1" and "3 CITY Bonn".
        CurrentIndex = 1
        Do While CurrentIndex < aBuff.Count
            If aBuff(CurrentIndex).StartsWith("1 ADDR") Then
                Dim sX As String = aBuff(CurrentIndex)                   ' "change ADDR to RESI + Level"
                aBuff(CurrentIndex) = "1 RESI"
                aBuff.Insert(CurrentIndex + 1, Add1Level(sX))            ' insert modified string
                GedcomConverterForm.bCntS(76) += 1
                ' Skips the RESI line and the inserted ADDR line before raising the levels of the
                ' old sublines.
                CurrentIndex += 2
                ' alle Level +1 blickweise "abarbeiten"
                While CurrentIndex < aBuff.Count AndAlso cLvl < aBuff(CurrentIndex).Chars(0)
                    aBuff(CurrentIndex) = Add1Level(aBuff(CurrentIndex).ToString)  ' plus 1 to level
                    CurrentIndex += 1
                End While
            Else
                CurrentIndex += 1
            End If
        Loop
        iBuff = aBuff.Count
    End Sub

    ' Add1Level: Levelnummer ist gegliedert = Dateiabhängig: Zahl versus Buchstabe
    Private Function Add1Level(ByVal sDat As String) As String
        ' Add1Level = a1T (wie z.B. 3 TITL TEXT = 4 TITL TEXT)
        Dim sRet As String = Chr(1 + Asc(sDat.Chars(0))) & sDat.Substring(1)
        ' Only the first character changes, to the next character code, so "3 TITL TEXT" becomes
        ' "4 TITL TEXT".
        Return sRet
    End Function

    ' ADDR + / NOTE zu CONT
    Private Sub ModifyAddrNote2Cont()
        ' Turns every NOTE at any depth below an ADDR line into a CONT line that keeps its level
        ' and text. The buffer must not be empty, because aBuff(0) is read before the loop
        ' condition is checked.
        Dim cLvl As Char
        Dim IsMod As Boolean = False
        CurrentIndex = 0

        ' Suche Text Tag: ADDR relativ vom Tag-Level an immer, wenn Stufe größer
        Do
            If aBuff(CurrentIndex).Substring(2).StartsWith("ADDR") Then
                cLvl = aBuff(CurrentIndex).Chars(0)
                ' Check Level
                CurrentIndex += 1
                ' The scan ends at the first line that is not deeper than the ADDR; the outer loop
                ' then examines that line without skipping it.
                While CurrentIndex < aBuff.Count AndAlso cLvl < aBuff(CurrentIndex).Chars(0)
                    If aBuff(CurrentIndex).Substring(2).StartsWith("NOTE") Then
                        ' Only the tag is replaced; the note text stays as it is.
                        aBuff(CurrentIndex) = aBuff(CurrentIndex).Substring(0, 2) & "CONT" & aBuff(CurrentIndex).Substring(6)
                        IsMod = True

                        GedcomConverterForm.bCntS(29) += 1
                    End If

                    CurrentIndex += 1
                End While
            Else
                CurrentIndex += 1
            End If
        Loop While CurrentIndex < aBuff.Count

        ' ModifyTag2Con runs once afterwards, and only when at least one NOTE was converted.
        If IsMod Then
            ModifyTag2Con()
        End If
    End Sub

    ' Note zu SOUR.WWW lessen
    Private Sub ModifyNote2Www()
        If aBuff.Count <= 1 Then
            Exit Sub
        End If

        CurrentIndex = 1 ' Erstes 0 Level SourceId darf nicht sein.
        Do
            ' Matches a NOTE whose value starts with "<" at any single-character level; e.g. "1
            ' NOTE <a href="U">text</a>" becomes "1 WWW U".
            If aBuff(CurrentIndex).ToString.IndexOf("NOTE <") = 2 Then
                Dim s As String = aBuff(CurrentIndex).ToString.Substring(7).Trim
                ' Substring(7) skipped level, blank, tag and blank; a leading "<p>" is then
                ' dropped before the link start is checked.
                If s.StartsWith("<p>") Then
                    s = s.Substring(3)
                End If
                If s.StartsWith("<a href=""") Then
                    s = s.Substring(9)
                    Dim ix As Integer = CurrentIndex
                    ' CONC continuation lines sit one level deeper, so the level character is
                    ' raised by one before they are collected.
                    Dim Lvl As Char = Chr(1 + Asc(aBuff(CurrentIndex).ToString.Chars(0)))
                    ' GetConc moves CurrentIndex to the last line it read and returns "ERR" when a
                    ' following line is not a CONC of that level; in that case the note is left as
                    ' it is.
                    Dim ss As String = GetConc(Lvl, CurrentIndex)
                    If ss <> "ERR" Then
                        s &= ss
                        ' Only if "</a>" occurs is the first ">" searched; the URL ends one
                        ' character before it, which drops the closing quote of the href value.
                        Dim i As Integer = s.IndexOf("</a>") ' char "</a>" should be at end
                        If i > -1 Then
                            i = s.IndexOf(">")
                            If i > -1 Then
                                aBuff(ix) = aBuff(ix).ToString.Chars(0) & " WWW " & s.Substring(0, i - 1)
                                GedcomConverterForm.bCntS(75) += 1
                                ' Removes the CONC lines merged into the URL, refreshes iBuff and
                                ' puts the cursor back on the new WWW line.
                                If CurrentIndex > ix Then
                                    For i = 1 To CurrentIndex - ix ' delete superflus lines
                                        aBuff.RemoveAt(ix + 1)
                                    Next i
                                    iBuff = aBuff.Count
                                    CurrentIndex = ix
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            CurrentIndex += 1
        Loop While CurrentIndex < aBuff.Count
    End Sub

    ' ADDR + CONC
    Private Function GetConc(ByVal cLvl As Char, ByRef iB As Integer) As String
        ' Collects the values of consecutive CONC lines of level cLvl after line iB, e.g. "2 CONC
        ' ab" and "2 CONC cd" give "abcd", with values as SplitTagMerkmal returns them. iB is
        ' passed by reference and ends on the last line read; with no such lines the result is
        ' empty.
        Dim sTag As String = ""
        Dim sMer As String = ""
        GetConc = ""
        ' The bound is iBuff, not aBuff.Count, so callers must keep iBuff equal to the buffer
        ' length.
        While iB < iBuff - 1 AndAlso cLvl <= aBuff(iB + 1).ToString.Chars(0)
            iB += 1
            GedcomConverterForm.Base.SplitTagMerkmal(sTag, sMer, aBuff(iB).ToString, True)
            ' Any other line at that level or deeper, including a more deeply nested one, ends the
            ' scan with "ERR" and discards what was collected.
            If sTag = cLvl & " CONC" Then
                GetConc &= sMer
            Else
                GetConc = "ERR"
                Exit While
            End If
        End While
        Return GetConc
    End Function

    ' PHOT zu OBJE + FILE
    Private Sub ModifyPhot()
        ' Turns each "x PHOT value" line into "x OBJE" followed by a new line one level deeper
        ' with FILE and the same value: "1 PHOT bild.jpg" becomes "1 OBJE" and "2 FILE bild.jpg".
        ' The buffer must hold at least one line.
        CurrentIndex = 0
        Do
            If aBuff(CurrentIndex).IndexOf("PHOT ") = 2 Then
                ' Substring(6) keeps the blank before the value, so FILE and the value stay
                ' separated.
                aBuff.Insert(CurrentIndex + 1, Chr(1 + Asc(aBuff(CurrentIndex).Chars(0))) & " FILE" & aBuff(CurrentIndex).Substring(6))
                aBuff(CurrentIndex) = aBuff(CurrentIndex).Substring(0, 2) & "OBJE"
                ' Steps over the inserted FILE line so it is not checked again.
                CurrentIndex += 1
                GedcomConverterForm.bCntS(6) += 1
            End If
            CurrentIndex += 1
        Loop While CurrentIndex < aBuff.Count
        iBuff = aBuff.Count
    End Sub

End Class
