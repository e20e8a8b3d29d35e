' Turns buffered GEDCOM lines (sBuff, iBuff entries) into display text and normalized dates.
' PrepRecRepoData walks a repository record one line at a time and passes each level-1 tag to a
' GetSubLvl* helper. Each helper consumes the deeper lines by advancing the shared line index
' passed ByRef, and appends its text through a ByRef string; boSsT switches decide which parts
' reach the output. Results land in shared arrays such as OFB.sRer, sOut2T, sDaI/sDaF and the flag
' arrays, indexed by idx, iRecId or iRecFd, which must be set before the call. The date routines
' reduce GEDCOM date phrases to "yyyy.mm.dd" strings, where "0000.00.00" means no date; Build2Date
' also returns qualifiers and remark text.
Partial Public Class GedEin

    ''' <summary>
    ''' Gates the "after" qualifier flag in BuildDateEP_Ds; nothing in this part of the class sets
    ''' it.
    ''' </summary>
    Private boDsAft As Boolean
    ''' <summary>
    ''' Separator placed before each non-empty "2 CONT" line joined in GetSubLvlAdd1.
    ''' </summary>
    Private sCont2 As String
    ''' <summary>
    ''' Set to True once GetSubLvlRepo has written a sPhR-wrapped record placeholder into its
    ''' output.
    ''' </summary>
    Private boPhR As Boolean

    ''' <summary>
    ''' Builds the display text of the repository record held in sBuff and stores it in OFB.sRer(0,
    ''' idx), with linked record ids in OFB.sRer(1, idx). Sub-handlers move iC to the last line they
    ''' consumed, so the iC += 1 at the end of the loop lands on the next level-1 tag.
    ''' </summary>
    Private Sub PrepRecRepoData(ByVal idx As Integer)
        '<RecP5'> 1.RecType 2.Name 3.Note(Text)(8) 4.Addr 5.Refn 6.Repo 7.SourL
        Dim iB, iC As Integer
        Dim sLvl As String = ""
        Dim sAttL As String = ""
        Dim sDat1 As String = ""
        Dim sDatx As String = ""

        cRtyp = "R"c
        sRecNSRLO = ""

        sExid = ""

        ' Cleared first so a record that yields no text leaves an empty entry rather than stale
        ' data.
        OFB.sRer(0, idx) = ""
        ' When bGedMeth(7) is not positive, s becomes "X", and the ADDR/PHON/EMAIL/FAX/WWW/URL
        ' case labels turn into "X1 ..." strings that a "1 ..." tag cannot equal, so those tags
        ' fall through to the later cases.
        Dim s As String = CStr(IIf(OFB.bGedMeth(7) > 0, "", "X"))
        iC = 0
        Do While iC < iBuff
            If iC = 0 Then
                If sBuff(iC).EndsWith(" REPO") Then
                    sDat1 = ""
                Else
                    ' IndexOf finds the blank before "REPO"; adding 6 skips " REPO " including the
                    ' trailing blank, so "0 @R1@ REPO Archiv" gives "Archiv".
                    iB = sBuff(iC).IndexOf(" REPO")
                    sDat1 = sBuff(iC).Substring(iB + 6)
                End If
            Else
                SplitTagMerkmal(sLvl, sAttL, sBuff(iC))
                Select Case sLvl
                    Case "1 NAME"
                        sDat1 &= OFB.sReTgNam(1) & sAttL
                        sDat1 &= GetConcCont("2"c, sLvl, iC, OFB.sReTgTz(1))

                    Case "1 NOTE", "1 SNOTE"
                        sDatx = ""
                        If sLvl = "1 NOTE" AndAlso Not sAttL.StartsWith("@") Then
                            GetSubLvlNoteEmb("2"c, sLvl, sAttL, iC, OFB.sReTgTz(2), sDatx, 2, OFB.sReTgNam(2), "")
                        Else
                            GetSubLvlNote("2"c, sLvl, sAttL, iC, OFB.sReTgTz(2), sDatx, 2, OFB.sReTgNam(2), "")
                        End If
                        ' Note text is always gathered so its sub-lines are consumed, but it is
                        ' only kept when switch 31 is on; ", ," left by empty parts is collapsed.
                        If boSsT(31) Then
                            sDat1 &= sDatx.Replace(", ,", ",")
                        End If

                    Case s & "1 ADDR"
                        sDatx = OFB.sReTgNam(0)
                        GetSubLvlAddr("2"c, sLvl, sAttL, iC, sDatx)
                        ' Address text is only added when GetSubLvlAddr changed it from the preset
                        ' label, i.e. found some content.
                        If boSsT(29) AndAlso sDatx <> OFB.sReTgNam(0) Then
                            sDat1 &= sDatx
                        End If

                    Case s & "1 PHON", s & "1 EMAIL", s & "1 FAX", s & "1 WWW", s & "1 URL"
                        sDatx = ""
                        GetSubLvlAddrPEFW("1"c, sLvl, sAttL, iC, sDatx)
                        If boSsT(29) AndAlso sDatx.Length > 0 Then 'EMAIL,PHON,FAX,WWW
                            sDat1 &= ", " & sDatx
                        End If

                    Case "1 REFN"
                        sDatx = ""
                        GetSubLvlRefn("2"c, sLvl, sAttL, iC, ", ", sDatx)
                        ' A REFN only contributes when it has a TYPE sub-line, because
                        ' GetSubLvlRefn leaves sDatx empty otherwise.
                        If boSsT(32) Then
                            sDat1 &= sDatx
                        End If
                    Case "1 EXID"
                        GetSubLvlExid("2"c, sLvl, sAttL, iC, sExid, "R"c)

                    Case sAdd1X(4, 0, 0), sAdd1X(4, 1, 0), sAdd1X(4, 2, 0), sAdd1X(4, 3, 0), sAdd1X(4, 4, 0),
                     sAdd1X(4, 5, 0), sAdd1X(4, 6, 0), sAdd1X(4, 7, 0)
                        sDatx = ""
                        GetSubLvlAdd1("2"c, sLvl, sAttL, iC, sDatx, 4)
                        sDat1 &= sDatx

                    ' Change and creation stamps are consumed without output; every other unknown
                    ' tag goes to SkipLogFile.
                    Case "1 CHAN", "1 _CREAT", "1 CREA"
                        SkipSubLvl("2"c, iC) 'ignorieren

                    Case Else
                        SkipLogFile(sLvl, iC, "", "")


                End Select
            End If
            iC += 1
        Loop
        ' sRecNSRLO collects linked ids, each prefixed with "¤", so the leading separator is
        ' trimmed here.
        OFB.sRer(1, idx) = sRecNSRLO.TrimStart("¤"c)
        ' Helpers prepend separators (sCrErs, "<br>", ", "), so one leading separator of each kind
        ' is removed in this order to leave text that starts with content.
        sDat1 = sDat1.Substring(If(sDat1.StartsWith(sCrErs), lCrErs, 0))

        sDat1 = sDat1.Substring(If(sDat1.StartsWith("<br>"), 4, 0))
        sDat1 = sDat1.Substring(If(sDat1.StartsWith(", "), 2, 0))

        ' The external id is only shown with switch 66, joined with ", " unless it is the only
        ' text.
        If sExid.Length > 0 AndAlso boSsT(66) Then
            sDat1 &= (If(sDat1.Length > 0, ", ", "") & OFB.sNam(36) & sExid)
        End If

        If 0 < sDat1.Length Then
            OFB.sRer(0, idx) = sDat1
        End If
    End Sub


    ''' <summary>
    ''' Appends one contact entry of group grp as ", " &amp; type label &amp; value. CheckAdd1Tag
    ''' maps the tag to its row iT; an unknown tag (-1) returns before any line is consumed.
    ''' </summary>
    Private Sub GetSubLvlAdd1(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer, ByRef dat As String, ByVal grp As Integer)
        'sAdd1X(4,x,0) Kontakdaten ,x,1 anzuzeigender Typ,x,2 1.Char des Tags  d.h.O=2 PHON;   1=2 EMAIL  etc. siehe oben

        Dim iT As Integer  'Lokale Indices in Merkmal und TextStrings
        Dim sLvl1, sDat1, sAttL As String

        sLvl1 = ""
        sDat1 = ""

        ' sOut2T is a shared scratch buffer that GetSubLvlAdd2 may fill, so it is cleared before
        ' the sub-lines are read.
        For iT = 0 To bOut2T - 1 : sOut2T(iT) = "" : Next
        iT = CheckAdd1Tag(sLvl, grp)
        If iT = -1 Then Exit Sub

        sAttL = att
        Do While iB < iBuff - 1
            ' Compares the level digits as characters: with cLvl "2", a following "1 NAME" ends
            ' the loop ('2' > '1') while "2 CONT" or "3 ..." is consumed. The bound iB < iBuff - 1
            ' keeps iB + 1 inside the buffer.
            If cLvl > sBuff(iB + 1)(0) Then Exit Do 'iB Zeiger auf Letzte Zeile
            iB += 1
            SplitTagMerkmal(sLvl1, sDat1, sBuff(iB))
            Select Case sLvl1
                Case "2 CONT"
                    ' Empty CONT lines add nothing, not even the separator.
                    sAttL &= If(sDat1.Length = 0, "", sCont2) & sDat1

                Case sAdd2(4, 0, 0), sAdd2(4, 1, 0), sAdd2(4, 2, 0), sAdd2(4, 3, 0), sAdd2(4, 4, 0), sAdd2(4, 5, 0), sAdd2(4, 6, 0), sAdd2(4, 7, 0)
                    GetSubLvlAdd2(sLvl1, sDat1, 4, iB, False)
                Case Else
                    SkipLogFile(sLvl1, iB, sLvl, "")
            End Select
        Loop

        Trans2Tag2Dat(sAttL)
        ' Trans2Tag2Dat may leave a leading sCrErs, which is stripped so an empty value is
        ' recognised and skipped below.
        sAttL = sAttL.Substring(If(sAttL.StartsWith(sCrErs), lCrErs, 0))
        If sAttL.Length > 0 Then dat &= ", " & sAdd1X(grp, iT, 1) & sAttL
    End Sub
    ''' <summary>
    ''' Writes sT &amp; renamed TYPE &amp; REFN value into dat, but only when both are non-empty.
    ''' Each TYPE overwrites dat, so the last one wins; a REFN without TYPE leaves dat as the caller
    ''' set it.
    ''' </summary>
    Private Sub GetSubLvlRefn(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer, ByVal sT As String, ByRef dat As String)
        Dim sDx As String = ""
        Dim sDat As String = ""

        Do While iB < iBuff - 1
            If cLvl > sBuff(iB + 1)(0) Then Exit Do 'iB Zeiger auf Letzte Zeile
            iB += 1
            SplitTagMerkmal(sDx, sDat, sBuff(iB))
            If sDx = (cLvl & " TYPE") Then
                If 0 < sDat.Length AndAlso 0 < att.Length Then
                    dat = sT & CodeRename(sDat, True) & att
                End If
            Else
                SkipLogFile(sDx, iB, sLvl, "")
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Formats a repository citation below cLvl: the referenced or inline name, then CALN, MEDI and
    ''' NOTE parts, all prefixed with nam and sT. Text is appended to dat, so earlier content in dat
    ''' is kept.
    ''' </summary>
    Private Sub GetSubLvlRepo(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer, ByVal sT As String, ByRef dat As String, Optional ByVal iRecTyp As Integer = 9, Optional ByVal nam As String = "")
        '<note><note /><caln>EZ</caln><medi>OTHER</medi><medi>Original document with family certificate in German and Polish</medi></note>

        '    > 6 = Repo L5 für Personen, Place, Source
        '   6.1 NAME = Repository Name
        'Out1: '   6.2 CALN = Location, Signature, Call Number, Catalog number, Inventory number
        'Out2: '   6.3 MEDI  Type des Mediums oder 7.3 MEDI

        Dim cLv1, cLv2 As Char
        Dim sLvl1, sAttL, sAttUe As String

        ' cLv1 and cLv2 are the next two level digits, e.g. "2" gives "3" and "4".
        cLv1 = Chr(1 + Asc(cLvl))
        cLv2 = Chr(2 + Asc(cLvl))
        sLvl1 = "" : sAttL = ""

        If att.StartsWith("@") Then
            ' For sources (iRecTyp 9) the reference is resolved at once; for other record types
            ' only a sPhR-delimited placeholder is written and the id is queued in sRecNSRLO, with
            ' boTransRec marking that type for later replacement.
            If iRecTyp = 9 Then ' Quelle
                dat &= GetNRSLarrDat(att, "R"c, "")
                GetRecordIds(att)
            Else
                sRecNSRLO &= ("¤" & att)
                dat &= (sPhR & att & sPhR)
                boPhR = True
                boTransRec(iRecTyp, 2) = True
            End If
        Else
            dat &= att
        End If

        Do While iB < iBuff - 1
            If cLvl > sBuff(iB + 1)(0) Then Exit Do 'iB Zeiger auf Letzte Zeile
            iB += 1
            SplitTagMerkmal(sLvl1, sAttL, sBuff(iB))


            Select Case sLvl1

                Case cLvl & " CALN"
                    If boSsT(30) AndAlso 0 < sAttL.Length Then
                        dat &= (OFB.sReTgNam(3) & sAttL)
                    End If

                ' MEDI is accepted at cLvl and one level deeper, because it can sit directly below
                ' the repository or below CALN.
                Case cLv1 & " MEDI", cLvl & " MEDI"  'Media Type

                    ' A MEDI of "OTHER" is replaced by its PHRASE sub-line, which is read at cLv2,
                    ' when that phrase is non-empty.
                    If sAttL = "OTHER" Then 'udt nach cLvl Ebene
                        sAttUe = GetPhrase(cLv2, sLvl, iB)
                        If sAttUe.Length > 0 Then
                            sAttL = sAttUe
                        End If
                    End If
                    If boSsT(30) Then dat &= (OFB.sReTgNam(4) & sAttL)


                Case cLvl & " NOTE", cLvl & " SNOTE"
                    sAttUe = ""
                    GetSubLvlNote(cLv1, sLvl1, sAttL, iB, ", ", sAttUe, iRecTyp, OFB.sReTgNam(5), "")
                    If boSsT(31) Then dat &= (sAttUe.Replace(", ,", ","))

                Case Else
                    SkipLogFile(sLvl1, iB, sLvl, "")

            End Select
        Loop
        ' Removes a leading ", " left by the first appended part, dropping lTc characters.
        dat = dat.Substring(If(dat.StartsWith(", "), lTc, 0))

        If dat.Length > 0 Then
            ' sT is only prefixed when nam does not already begin with it, so the separator never
            ' doubles. Empty results stay empty, without a label.
            dat = (If(nam.StartsWith(sT), "", sT) & nam & dat)
        End If
    End Sub

    ''' <summary>
    ''' With boAdd, prefixes sTrMS, drops one leading comma, trims, and removes the blank between
    ''' adjacent anchor tags. Without it, only trailing blanks go. Trailing commas are removed in
    ''' both cases, e.g. ", &lt;a&gt;x&lt;/a&gt;," becomes sTrMS &amp; "&lt;a&gt;x&lt;/a&gt;".
    ''' </summary>
    Private Function AddSourSep(ByVal sTxt As String, ByVal boAdd As Boolean) As String
        If boAdd Then
            AddSourSep = sTrMS & sTxt.Substring(If(sTxt.StartsWith(","), 1, 0)).Trim.Replace("""> <a ", """><a ")
        Else
            AddSourSep = sTxt.TrimEnd(" "c)
        End If
        AddSourSep = AddSourSep.TrimEnd(","c)
    End Function

    ''' <summary>
    ''' Consumes an optional "3 AGE" line after a HUSB/WIFE entry and adds the age to sOut2T(5) with
    ''' label lOu(98) for husband and lOu(99) otherwise. It also sets family flag 7 or 8. Any other
    ''' sub-line is logged as unanalysed, and its subtree one level below s1 is skipped.
    ''' </summary>
    Private Sub BuildAge(ByRef iB As Integer, ByVal sLvl As String, ByVal s1 As String)
        If sBuff(iB + 1).StartsWith("3 AGE") Then
            iB += 1
            sOut2T(5) &= (", <span class=""fn"">" & lOu(If(s1 = "2 HUSB", 98, 99)) & "</span>" & OFB.Base.GetMerkmal(sBuff(iB)))
            ' An AGE PHRASE on level 4 is shown in parentheses after the age value.
            Dim sAge As String = GetPhrase("4"c, sLvl, iB)
            If sAge.Length > 0 Then sOut2T(5) &= " (" & sAge & ")"
            boDaF(If(s1 = "2 HUSB", 7, 8), iRecFd) = True
        Else
            AddNoAnalGedErr(sLvl & "." & s1)
            SkipSubLvl(Chr(1 + Asc(s1(0))), iB)
        End If
    End Sub

    ''' <summary>
    ''' Stores one event date for typ 0-5: typ &gt; 3 writes the family array sDaF (iRecFd), other
    ''' values the individual array sDaI (iRecId). The slot comes from Choose: 0→3, 1→6, 2→9, 3→12,
    ''' 4→0, 5→3.
    ''' </summary>
    Private Sub BuildDateEP_Ds(ByVal sDat As String, ByVal typ As Integer)
        Dim bDa(0 To 3) As Integer
        Dim sDat0 As String
        Dim sDaJMT() As String = {"", "", ""}
        Dim boDa As Boolean
        Dim iAft As Integer
        Dim iDx As Integer = CInt(Choose(typ + 1, 3, 6, 9, 12, 0, 3))
        ' Empty input resets the slot to "no date" instead of leaving an earlier value.
        If sDat.Length = 0 Then
            If typ > 3 Then
                sDaF(iDx, iRecFd) = "0000.00.00"
            Else
                sDaI(iDx, iRecId) = "0000.00.00"
            End If
            Exit Sub
        End If
        sDat = OFB.Base.Rem1Parenthesis(OFB.Base.BuildDate_Corr(sDat))
        Build2Date(bDa, sDaJMT, boDa, sDat, "E"c)
        ' When Build2Date returns a second date (a range end), that date is stored; otherwise the
        ' first one is.
        sDat0 = sDaJMT(If(sDaJMT(1) = "0000.00.00", 0, 1))
        iAft = If(bDa(0) = 2 OrElse bDa(1) = 2, 2, 0)
        If sDat0 <> "0000.00.00" Then
            If typ > 3 Then
                ' Only an unset slot is written, so the first valid date for an event wins. The
                ' "after" flag goes to index 2*(typ-4) or 2*typ, e.g. typ 5 sets bDaF(2) and typ 1
                ' sets bDaI(2).
                If sDaF(iDx, iRecFd) = "0000.00.00" Then
                    sDaF(iDx, iRecFd) = sDat0
                    If iAft = 2 AndAlso boDsAft Then bDaF(2 * (typ - 4), iRecFd) = iAft
                End If
            Else
                If sDaI(iDx, iRecId) = "0000.00.00" Then
                    sDaI(iDx, iRecId) = sDat0
                    If iAft = 2 AndAlso boDsAft Then bDaI(2 * typ, iRecId) = iAft
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns only the first date of a GEDCOM date phrase as year, month and day joined by
    ''' sDatSep. The default "0000.00.00" (with the given separator) is returned whenever the input
    ''' is empty or rejected.
    ''' </summary>
    Private Function Build1Date(ByVal sDatG As String, Optional ByVal sDatSep As String = ".") As String
        Dim sT As String
        Dim iX As Integer
        Dim sDatA() As String
        Dim sDat1(,) As String = {{"0000", "00", "00", ""}}
        Dim iBd(0 To 1) As Integer

        Build1Date = sDat1(0, 0) & sDatSep & sDat1(0, 1) & sDatSep & sDat1(0, 2)

        If sDatG.Length = 0 Then Exit Function
        sDatG = (OFB.Base.RemMultBlank(sDatG)).Trim.ToUpper
        sDatG = OFB.Base.RemParenthesis(sDatG)
        If sDatG.StartsWith("INT ") Then sDatG = sDatG.Substring(4)
        ' Rejected: text IsDateAccetable refuses, text ending in ".", or text without two adjacent
        ' digits.
        If IsDateAccetable(sDatG) = False OrElse sDatG.EndsWith(".") OrElse Not sDatG Like "*##*" Then Exit Function
        sDatA = sDatG.Replace("-", "/").Split("/"c)
        If sDatA.Length > 2 Then Exit Function

        If sDatA.Length = 2 Then
            sDatA(0) = sDatA(0).Trim : sDatA(1) = sDatA(1).Trim

            ' In a slash form such as "12/1850", a first part shorter than 3 characters or ending
            ' in "." is replaced by the second part, so "1850" is parsed. The function gives up if
            ' that part fails the same test.
            If sDatA(0).Length < 3 OrElse sDatA(0).EndsWith(".") Then
                sDatA(0) = sDatA(1)
                If sDatA(0).Length < 3 OrElse sDatA(0).EndsWith(".") Then
                    Exit Function
                Else
                    GoTo L0
                End If
            Else
L0:             If sDatA(0).Length > 0 Then Build2_1Date(iBd, sDat1, True, sDatA(0), 0)

            End If
        Else
            ' For ranges only the left side is parsed, e.g. "BET 1850 AND 1855" uses "BET 1850".
            ' English and German connectors are searched in this order.
            iX = sDatG.IndexOf(" AND ")
            If iX < 0 Then
                iX = sDatG.IndexOf(" TO ")
                If iX < 0 Then
                    iX = sDatG.IndexOf(" UND ")
                    If iX < 0 Then iX = sDatG.IndexOf(" BIS ")
                End If
            End If
            If iX > -1 Then
                sDatA(0) = sDatG.Substring(0, iX)
            Else
                sDatA(0) = sDatG
            End If
            If sDatA(0).Length > 0 Then Build2_1Date(iBd, sDat1, True, sDatA(0), 0)
        End If
        ' Without a year, month and day are discarded as well.
        If sDat1(0, 0) = "0000" Then sDat1(0, 1) = "00" : sDat1(0, 2) = "00"
        sT = sDat1(0, 0) & sDatSep & sDat1(0, 1) & sDatSep & sDat1(0, 2)
L1:     Return sT
    End Function

    ''' <summary>
    ''' Parses an SDATE (sort date) the same way as Build1Date and always overwrites slot iAt of
    ''' sDaI or sDaF; BuildDateEP_Ds, by contrast, only fills an empty slot. Unlike Build1Date, a
    ''' leading "INT " is not removed here.
    ''' </summary>
    Private Sub GetSubLvlSdate(ByVal cLvl As Char, ByVal sLvl As String, ByVal sDatG As String, ByVal typ As Integer, ByRef iB As Integer)
        Dim iX, iAt As Integer
        Dim sDatA() As String
        Dim sDat1(,) As String = {{"0000", "00", "00", ""}}  'korrigiert danach in 1 Dim: Datum(0)      0=Datum
        Dim sT1, sL1 As String
        Dim iBd(0 To 1) As Integer

        If sDatG.Length = 0 Then Exit Sub
        iAt = CInt(Choose(typ + 1, 3, 6, 9, 12, 0, 3))
        sDatG = (OFB.Base.RemMultBlank(sDatG)).Trim.ToUpper
        sDatG = OFB.Base.RemParenthesis(sDatG)
        If IsDateAccetable(sDatG) = False OrElse sDatG.EndsWith(".") OrElse Not sDatG Like "*##*" Then
            Exit Sub
        End If
        sDatA = sDatG.Replace("-", "/").Split("/"c)

        If sDatA.Length > 2 Then Exit Sub

        If sDatA.Length = 2 Then
            sDatA(0) = sDatA(0).Trim : sDatA(1) = sDatA(1).Trim

            If sDatA(0).Length < 3 OrElse sDatA(0).EndsWith(".") Then
                sDatA(0) = sDatA(1)
                If sDatA(0).Length < 3 Then
                    Exit Sub
                ElseIf sDatA(0).EndsWith(".") Then
                    Exit Sub
                Else
                    GoTo L0
                End If
            Else
L0:             If sDatA(0).Length > 0 Then Build2_1Date(iBd, sDat1, True, sDatA(0), 0)

            End If
        Else
            iX = sDatG.IndexOf(" AND ")
            If iX < 0 Then
                iX = sDatG.IndexOf(" TO ")
                If iX < 0 Then
                    iX = sDatG.IndexOf(" UND ")
                    If iX < 0 Then iX = sDatG.IndexOf(" BIS ")
                End If
            End If
            If iX > -1 Then
                sDatA(0) = sDatG.Substring(0, iX)
            Else
                sDatA(0) = sDatG
            End If
            If sDatA(0).Length > 0 Then Build2_1Date(iBd, sDat1, True, sDatA(0), 0)
        End If
        If sDat1(0, 0) = "0000" Then sDat1(0, 1) = "00" : sDat1(0, 2) = "00"
        sT1 = sDat1(0, 0) & "." & sDat1(0, 1) & "." & sDat1(0, 2)

        ' A year after thisYear is logged but still stored.
        If sDat1(0, 0).Substring(0, 4) > thisYear Then LogWrite(nBuff + iB, xRef, sLvl, sBuff(iB) & " (>" & thisYear & ")", "-", True, True)

        If typ > 3 Then
            sDaF(iAt, iRecFd) = sT1
        Else
            sDaI(iAt, iRecId) = sT1
        End If
        sL1 = ""
        ' Any PHRASE below the SDATE is read and reported as unanalysed, not stored.
        GetSubLvlDate(cLvl, sLvl, sL1, iB)
        If sL1.Length > 0 Then
            AddNoAnalGedErr(sLvl & ".2 SDATE.3 PHRASE" & sL1)
        End If
    End Sub

    ''' <summary>
    ''' Normalises a full date phrase into sDaJMT(0) and sDaJMT(1) ("yyyy.mm.dd", "0000.00.00" when
    ''' absent), with remarks in sDaJMT(2). bDa receives the qualifier codes listed below, and boDa
    ''' turns False when the text is not a usable date; typ "E" chooses BEF/AFT/BET wording, any
    ''' other value FROM/TO.
    ''' </summary>
    Private Sub Build2Date(ByRef bDa() As Integer, ByRef sDaJMT() As String, ByRef boDa As Boolean, ByVal sDatG As String, ByVal typ As Char)
        'So wie bei GrampsAmfi Modul
        '     bDa(0)       0=Nodate1 1=Exact, 2=aft, 3=circa 4=Before 5=About 
        '     bDa(1)       0=NoDate2 1=Exact, 2=aft, 3=circa 4=Before 5=About 
        'sDaJMT(0)        sDat1 Norm
        'sDajMT(1)        sDat2 Norm
        'sDaJMT(2)        Anmerkungen(Klammern) 
        Dim iX As Integer
        Dim sDatA() As String
        Dim sDat1() As String = {"", ""}  'korrigiert danach in 1 Dim: Datum(0)      0=Datum
        Dim sDat2(,) As String = {{"0000", "00", "00", ""}, {"0000", "00", "00", ""}} 'korrigiert danach in 2 Dim: Datum(0)      0=Datum  :  Datum(1) 1 = Monat (2 = tag) 
        Dim sDx1 As String = ""
        Dim sDx2 As String = ""
        Dim sDxD As String = sDatG
        For iX = 0 To 3 : bDa(iX) = 0 : Next

        sDatG = OFB.Base.RemMultBlank(sDatG).Trim

        sDaJMT(0) = "0000.00.00" : sDaJMT(1) = "0000.00.00" : sDaJMT(2) = "" : boDa = True
        If sDatG.Length = 0 Then Exit Sub
        ' Text in parentheses is split off into sDx1 and added back to the remarks at the end.
        OFB.Base.SplitTextKlammer(sDatG, sDx1)
        sDatG = sDatG.ToUpper
        ' An "INT " prefix is kept in sDx2 and put back in front of the first part before parsing.
        If sDatG.StartsWith("INT ") Then sDx2 = "INT " : sDatG = sDatG.Substring(4)
        If IsDateAccetable(sDatG) = False Then boDa = False : Exit Sub
        ' OrElse binds looser than AndAlso: text ending in "." fails, and so does text with
        ' neither two adjacent digits nor a lone single digit (e.g. "ABT 5" passes).
        If sDatG.EndsWith(".") OrElse Not sDatG Like "*##*" AndAlso Not sDatG Like "* #" AndAlso
                Not sDatG Like "#" Then
            boDa = False
            Exit Sub
        End If
        sDatA = sDatG.Replace("-", "/").Split("/"c)

        If sDatA.Length > 2 Then boDa = False : Exit Sub

        If sDatA.Length = 2 Then
            sDat1(0) = sDatA(0).Trim : sDat1(1) = sDatA(1).Trim

            ' In slash form, a part shorter than 3 characters or ending in "." is dropped. With
            ' typ "E", "/1855" becomes "BEF 1855", "1850/" "AFT 1850" and "1850/1855" "BET 1850" /
            ' "AND 1855".
            If sDat1(0).Length < 3 OrElse sDat1(0).EndsWith(".") Then
                sDat1(0) = ""
            End If
            If sDat1(1).Length < 3 OrElse sDat1(1).EndsWith(".") Then
                sDat1(1) = ""
            End If
            If sDat1(0).Length = 0 AndAlso sDat1(1).Length = 0 Then boDa = False : Exit Sub
            If sDat1(0).Length = 0 Then
                sDat1(0) = (If(typ = "E", "BEF ", "TO ") & sDat1(1))
                sDat1(1) = ""

            ElseIf sDat1(1).Length = 0 Then
                sDat1(0) = (If(typ = "E", "AFT ", "FROM ") & sDat1(0))

            ElseIf typ = "E" Then
                sDat1(0) = "BET " & sDat1(0)
                sDat1(1) = "AND " & sDat1(1)

            Else
                sDat1(0) = "FROM " & sDat1(0)
                sDat1(1) = "TO " & sDat1(1)
            End If

        Else
            iX = sDatG.IndexOf(" AND ")
            If iX < 0 Then
                iX = sDatG.IndexOf(" TO ")
                If iX < 0 Then
                    iX = sDatG.IndexOf(" UND ")
                    If iX < 0 Then iX = sDatG.IndexOf(" BIS ")
                End If
            End If
            If iX > -1 Then
                ' The second part starts after the blank, so it keeps its connector, e.g. "AND
                ' 1855".
                sDat1(0) = sDatG.Substring(0, iX) : sDat1(1) = sDatG.Substring(iX + 1)
                sDat1 = OFB.Base.CheckAndModDate(sDat1)
            Else
                sDat1(0) = sDatG
            End If
        End If
        sDat1(0) = sDx2 & sDat1(0)

        For iX = 0 To 1
            If sDat1(iX).Length > 0 Then Build2_1Date(bDa, sDat2, boDa, sDat1(iX), CByte(iX))
            ' A missing year clears month and day, and a missing month clears the day, so no date
            ' ever has a day without a month.
            If sDat2(iX, 0) = "0000" Then sDat2(iX, 1) = "00" : sDat2(iX, 2) = "00"
            If sDat2(iX, 1) = "00" Then sDat2(iX, 2) = "00" 'immer tag zusammen mit monat
            sDaJMT(iX) = sDat2(iX, 0) & "." & sDat2(iX, 1) & "." & sDat2(iX, 2)
            If sDat2(iX, 3).Length > 0 Then 'Bemerkung
                sDaJMT(2) &= sDat2(iX, 3)
            End If
        Next
        ' The remark was built from the upper-cased text, so its original spelling is looked up in
        ' the untouched input sDxD and used when it is found.
        If sDaJMT(2).Length > 0 Then
            iX = sDxD.ToUpper.IndexOf(sDaJMT(2))
            If iX > -1 Then
                Dim sDxDa As String = sDxD.Substring(iX, sDaJMT(2).Length)
                sDaJMT(2) = sDxDa
            End If
        End If
        sDaJMT(2) &= sDx1

    End Sub

End Class
