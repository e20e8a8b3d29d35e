' Turns the sub-lines of GEDCOM place structures, held in the shared line buffer sBuff, into
' display text. Each routine advances the shared index iB ByRef while the next line's level
' character is at least the level it was given, so on return iB is the last line it consumed and
' the caller resumes from there. GetSubLvlLocStd sends a place sub-tag to the map handler, to the
' type/date/source reader GetSubLvlLocTDS, or handles a single-value tag itself. Results go into
' numbered sOutL slots, each gated by a boSsT switch, or are returned through a ByRef string.
' Dates and sources are delegated to BuildDateGP, GetSubLvlDate and GetSubLvlSour, and unknown
' tags go to SkipLogFile.
Partial Public Class GedEin

    ''' <summary>
    ''' Set to True by GetSubLvlLocLoc once a place reference has been written as an sPhL-delimited
    ''' placeholder instead of resolved text; nothing in these routines resets it.
    ''' </summary>
    Private boPhL As Boolean

    '****************************************************************
    '* Subroutine GetSubLvlLocLoc(Lvl, Att, DatSub)                 *
    '*                                                              *
    '* Auswerten der Einträge zu jeweils einem Ort / Städtename     *
    '*                                                              *
    '* Typ, Orts-ID, Datum und Quellen                              *
    '*                                                              *
    '* Stand: 01.08.2017                                            *
    '* PI Mod: 08.06.2019                                           *
    '* PI Mod: 25.09.2020                                           *
    '* PI Mod: 14.01.2021                                           *
    '* PI Mod: 18.10.2022                                           *
    '* PI Mod: 06.02.2024                                           *
    '****************************************************************
    Private Sub GetSubLvlLocLoc(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer, ByRef sDat As String, Optional ByVal iRecTyp As Integer = 9)

        Dim sTag As String = ""
        Dim sMrk As String = ""
        Dim sSub() As String = {"", "", ""}
        ' Next deeper level digit, e.g. '2' gives '3'; GetSubLvlDate gets it so that the date's
        ' own sub-lines are read one level down.
        Dim c As Char = Chr(1 + Asc(cLvl))

        'att=Ort/Städtename
        If att.StartsWith("@") Then                                      '017

            ' A value starting with "@" is a cross-reference to a place record. For record type 9,
            ' the default, it is resolved at once through GetNRSLarrDat and its ids are collected
            ' by GetRecordIds. For any other type the raw reference is kept and a placeholder is
            ' written.
            If iRecTyp = 9 Then                                          '017
                ' With chkLocSup checked, the inserted place text is wrapped in the sSc(0,19) and
                ' sSc(1,19) pair; otherwise it is written bare.
                If OFB.chkLocSup.Checked Then
                    sDat = sDat & GetNRSLarrDat(att, "L"c, OFB.sSc(0, 19)) & OFB.sSc(1, 19)
                Else
                    sDat = sDat & GetNRSLarrDat(att, "L"c)
                End If
                GetRecordIds(att)
            Else
                ' Each deferred reference is appended to sRecNSRLO with a leading '¤' separator,
                ' e.g. two references give "¤@A@¤@B@".
                sRecNSRLO &= "¤" & att                                   '017
                If OFB.chkLocSup.Checked Then
                    ' The reference sits between two sPhL markers, so sDat holds the raw xref here
                    ' rather than resolved place text.
                    sDat = sDat & OFB.sSc(0, 19) & sPhL & att & sPhL & OFB.sSc(1, 19)
                Else
                    sDat = sDat & sPhL & att & sPhL
                End If
                ' Records that at least one placeholder was written, and sets column 4 of
                ' boTransRec for this record type.
                boPhL = True
                boTransRec(iRecTyp, 4) = True                           'phl n.a.
            End If
        Else
            ' A plain place name is copied as it is.
            sDat &= att
        End If

        ' Reads following lines while their level character is at least cLvl. The iB < iBuff - 1
        ' bound keeps sBuff(iB + 1) inside the filled buffer. On exit iB is the last line that
        ' belongs to this place.
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            ' sTag receives level and tag, e.g. "2 TYPE", matching the cLvl & " ..." cases below,
            ' and sMrk receives the value.
            SplitTagMerkmal(sTag, sMrk, sBuff(iB))
            Select Case sTag
                Case cLvl & " TYPE"
                    ' A repeated TYPE replaces the earlier one, so only the last one survives.
                    sSub(0) = " (" & sMrk & ")"

                Case cLvl & " SOUR"
                    ' Sources collect in sSub(2). The first is prefixed with the label sLoTgNam(8)
                    ' and later ones with ", ".
                    GetSubLvlSour("3"c, sTag, sMrk, iB, ", ", sSub(2), 4,
                       IIf(sSub(2).Length = 0, OFB.sLoTgNam(8), ", "))

                Case cLvl & " DATE"
                    ' Each date is appended with a leading space. GetSubLvlDate then reads the
                    ' date's own sub-lines one level deeper and adds them to the same slot.
                    sSub(1) &= " " & BuildDateGP(sMrk, False, sLvl, iB)
                    GetSubLvlDate(c, sTag, sSub(1), iB)

                Case Else
                    SkipLogFile(sTag, iB, sLvl)

            End Select
        Loop
        ' Appends type, then dates, then sources after the place text already in sDat; e.g. "Ulm"
        ' with TYPE City and one date gives "Ulm (City) <date>".
        If (att & sSub(0) & sSub(1) & sSub(2)).Length > 0 Then sDat &= sSub(0) & sSub(1) & sSub(2)

    End Sub

    '****************************************************************
    '* Subroutine GetSubLvlLocName(Lvl, Att, DatSub)                *
    '*                                                              *
    '* Auswerten der Einträge zu jeweils einem Ort / Städtename     *
    '*                                                              *
    '* Zum Ort gehören die Tags Datum, Quelle, Sprache und Zusatz   *
    '* Sowie beliebige nicht verarbeitete Tags                      *
    '*                                                              *
    '* Stand: 07.10.2017                                            *
    '* PI Mod: 25.09.2020                                           *
    '* PI Mod: 14.01.2021                                           *
    '* PI Mod: 31.03.2022 Außerdem AddrMan                          *
    '* PI Mod: 18.10.2022                                           *
    '* PI Mod: 06.02.2024                                           *
    '****************************************************************
    Private Sub GetSubLvlLocName(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer)

        Dim c As Char = Chr(1 + Asc(cLvl))
        Dim sTag As String = ""
        Dim sMrk As String = ""
        Dim sRet As String
        Dim sSub() As String = {"", "", "", ""}

        ' Child tags are matched against fixed "2 ..." strings rather than cLvl, so names are
        ' expected to have their sub-lines at level 2, and "3" is passed to the date and source
        ' helpers.
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(sTag, sMrk, sBuff(iB))
            Select Case sTag
                Case "2 DATE"
                    sSub(1) &= " " & BuildDateGP(sMrk, False, sLvl, iB)
                    GetSubLvlDate("3"c, sTag, sSub(1), iB)
                Case "2 SOUR"
                    GetSubLvlSour("3"c, sTag, sMrk, iB, ", ", sSub(2), 4,
                        IIf(sSub(2).Length = 0, OFB.sLoTgNam(8), ", "))
                Case "2 LANG"
                    ' The language goes in parentheses. A LANG line without a value leaves an
                    ' earlier language in place.
                    If sMrk.Length > 0 Then sSub(3) = " (" & sMrk & ")"
                Case "2 _NAMC"
                    ' sLoTgNam(9) is the label placed before the _NAMC value; a later non-empty
                    ' _NAMC replaces an earlier one.
                    If sMrk.Length > 0 Then sSub(0) = OFB.sLoTgNam(9) & sMrk
                Case "2 ABBR"
                    ' An abbreviation is dropped together with all of its level-3 sub-lines.
                    SkipSubLvl("3"c, iB)
                Case Else
                    SkipLogFile(sTag, iB, sLvl)

            End Select
        Loop
        ' Assembly order differs from slot numbering: name, _NAMC, dates, language, then sources.
        sRet = att & sSub(0) & sSub(1) & sSub(3) & sSub(2)
        ' Each non-empty result joins sOutL(10) with ", " between entries, so several names of one
        ' place form one comma list.
        If sRet.Length > 0 Then sOutL(10) &= IIf(sOutL(10).Length > 0, ", ", "") & sRet

    End Sub

    '****************************************************************
    '* Subroutine GetSubLvlLocType(Lvl, Att, DatSub)                *
    '*                                                              *
    '* Auswerten der Einträge zu jeweils einem Ort                  *
    '*                                                              *
    '* Zum Ort gehören die Tags Datum und Quelle. Außerdem werden   *
    '* Sonstige, nicht verarbeitete Tags abgeschnitten              *
    '*                                                              *
    '* Stand: 01.06.2019                                            *
    '* PI Mod: 25.09.2020                                           *
    '* PI Mod: 18.10.2022                                           *
    '* PI Mod: 06.02.2024                                           *
    '****************************************************************
    Private Sub GetSubLvlLocType(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer)

        Dim c As Char = Chr(1 + Asc(cLvl))
        Dim sTag As String = ""
        Dim sMrk As String = ""
        Dim sSub() As String = {"", ""}

        ' Same level-bounded read as the other routines, with tags again matched at fixed level 2.
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(sTag, sMrk, sBuff(iB))
            Select Case sTag
                Case "2 DATE"
                    sSub(0) &= " " & BuildDateGP(sMrk, False, sLvl, iB)
                    GetSubLvlDate("3"c, sTag, sSub(0), iB)
                Case "2 SOUR"
                    GetSubLvlSour("3"c, sTag, sMrk, iB, ", ", sSub(1), 4,
                        IIf(sSub(1).Length = 0, OFB.sLoTgNam(8), ", "))
                Case Else
                    SkipLogFile(sTag, iB, sLvl)
            End Select
        Loop
        ' Appended whatever was read, even when att is empty and there are no sub-lines, as "
        ' (att)" followed by dates and sources; e.g. att "Dorf" alone adds " (Dorf)", and a second
        ' type follows after ", ".
        sOutL(13) &= IIf(sOutL(13).Length > 0, ", ", "") & " (" & att & ")" & sSub(0) & sSub(1)

    End Sub

    '****************************************************************
    '* Subroutine GetSubLvlLocMap(Lvl, Att, DatSub)                 *
    '*                                                              *
    '* Auswerten der Einträge zu jeweils einem Ort / Städtename     *
    '*                                                              *
    '* Zum Ort gehören die Tags Laengen- und Breitengrade           *
    '* Außerdem Sonstige, nicht verarbeitete Tags                   *
    '*                                                              *
    '* Stand: 07.10.2017                                            *
    '* PI Mod: 25.09.2020                                           *
    '* PI Mod: 06.02.2024                                           *
    '****************************************************************
    Private Sub GetSubLvlLocMap(ByVal cLvl As Char, ByVal sLvl As String, ByRef iB As Integer)

        Dim sTag As String = ""
        Dim sMrk As String = ""
        Dim sRet As String = ""

        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(sTag, sMrk, sBuff(iB))
            Select Case sTag
                Case cLvl & " LATI"
                    ' Latitude and longitude are joined in the order they appear, e.g. LATI N48.4
                    ' then LONG E9.9 give "N48.4, E9.9".
                    sRet &= IIf(sRet.Length = 0, "", ", ") & sMrk
                Case cLvl & " LONG"
                    sRet &= IIf(sRet.Length = 0, "", ", ") & sMrk
                Case Else
                    SkipLogFile(sTag, iB, sLvl)
            End Select
        Loop

        ' Written only when switch 43 is on and a coordinate was found. The assignment replaces an
        ' earlier MAP result instead of adding to it.
        If boSsT(43) AndAlso sRet.Length > 0 Then sOutL(0) = OFB.sLoTgNam(0) & sRet

    End Sub

    '****************************************************************
    '* Subroutine GetSubLvlLocStd(Lvl, Att, iB)                     *
    '*                                                              *
    '* Verzweigung in die Auswertung der Zusatzangaben zum Ort      *
    '*                                                              *
    '* Stand: 07.10.2017, 04.03.2019                                *
    '* PI Mod: 08.06.2019                                           *
    '* PI Mod: 29.12.2020                                           *
    '* PI Mod: 31.03.2022                                           *
    '* PI Mod: 19.10.2022                                           *
    '* PI Mod: 06.02.2024                                           *
    '****************************************************************
    Private Sub GetSubLvlLocStd(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer)

        Dim c As Char = Chr(1 + Asc(cLvl))                  'Ebene aktualisieren
        Dim sT As String = sLvl                             'sLvl=Label kann sich innerhalb der Verzweigungen zwischen BEER und GOETO ändern. att = Add. Einzeiler
        Dim sM As String = att
        Dim sRet As String = ""

        ' sT holds a full tag such as "2 POST", so each case compares against cLvl plus the tag
        ' name.
        Select Case sT
            Case cLvl & " MAP"
                GetSubLvlLocMap(c, sT, iB)

            Case cLvl & " POST", cLvl & " _POST"
                ' The TDS reader runs even when switch 52 is off, so the POST sub-lines are
                ' consumed either way; only the output is gated.
                GetSubLvlLocTDS(c, sT, sM, iB, sRet)
                ' The first postal entry is prefixed with the label sLoTgNam(4), and later ones
                ' with ", ".
                If boSsT(52) AndAlso sRet.Length > 0 Then sOutL(4) &= IIf(sOutL(4).Length > 0, ", ", OFB.sLoTgNam(4)) & sRet

            Case cLvl & " _AIDN"
                GetSubLvlLocTDS(c, sT, sM, iB, sRet)
                If boSsT(44) AndAlso sRet.Length > 0 Then sOutL(7) &= IIf(sOutL(7).Length > 0, ", ", "") & sRet

            Case cLvl & " _DMGD"
                GetSubLvlLocTDS(c, sT, sM, iB, sRet)
                If boSsT(45) AndAlso sRet.Length > 0 Then sOutL(8) &= IIf(sOutL(8).Length > 0, ", ", "") & sRet

            Case cLvl & " _FPOST"
                GetSubLvlLocTDS(c, sT, sM, iB, sRet)
                ' Assigned, not appended, so a later _FPOST replaces an earlier one. Surrounding
                ' spaces from the TDS result are trimmed.
                If boSsT(46) AndAlso sRet.Length > 0 Then sOutL(5) = ", " & sRet.Trim

            Case cLvl & " _FSTAE"
                ' The single-value tags from here on use only the line's own value and read no
                ' sub-lines here. Each overwrites its slot, so the last occurrence wins.
                If boSsT(47) AndAlso sM.Length > 0 Then sOutL(11) = ", " & sM

            Case cLvl & " _FCTRY"
                If boSsT(48) AndAlso sM.Length > 0 Then sOutL(12) = ", " & sM

            Case cLvl & " _GOV"
                If boSsT(49) AndAlso sM.Length > 0 Then sOutL(6) = OFB.sLoTgNam(6) & sM

            Case cLvl & " _MAIDENHEAD"                                       ' '133 2 _MAIDENHEAD
                If boSsT(51) AndAlso sM.Length > 0 Then sOutL(3) = OFB.sLoTgNam(3) & sM

            Case Else
                SkipLogFile(sT, iB, sLvl)

        End Select

    End Sub

    '****************************************************************
    '* Subroutine GetSubLvlLocTDS(Lvl, Att, DatSub)                 *
    '*                                                              *
    '* Auswerten der Einträge zu jeweils einem Ort / Städtename     *
    '*                                                              *
    '* Beim Auftrag als Wohnort gehören die Tags Typ, Datum,        *
    '* Quelle und Sonstige, nicht verarbeitete Ergänzungen          *
    '*                                                              *
    '* Stand: 07.10.2017, 05.03.2019                                *
    '* PI Mod: 25.09.2020                                           *
    '* PI Mod: 31.03.2022                                           *
    '* PI Mod: 18.10.2022                                           *
    '* PI Mod: 06.02.2024                                           *
    '****************************************************************
    Private Sub GetSubLvlLocTDS(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer, ByRef sDat As String)

        Dim sTag As String = ""
        Dim sMrk As String = ""
        Dim sSub() As String = {"", "", ""}
        Dim c As Char = Chr(1 + Asc(cLvl))

        ' Level-bounded read as above, but tags are compared against cLvl, so this works at
        ' whatever level the caller passes.
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(sTag, sMrk, sBuff(iB))
            Select Case sTag
                Case cLvl & " TYPE"
                    ' The TYPE value is passed through CodeRename; an empty TYPE clears the slot.
                    sSub(0) = IIf(0 < sMrk.Length, CodeRename(sMrk, True), "")
                Case cLvl & " SOUR"
                    GetSubLvlSour("3"c, sTag, sMrk, iB, ", ", sSub(2), 4,
                        IIf(sSub(2).Length = 0, OFB.sLoTgNam(8), ", "))
                Case cLvl & " DATE"
                    sSub(1) &= " " & BuildDateGP(sMrk, False, sLvl, iB)
                    GetSubLvlDate(c, sTag, sSub(1), iB)
                Case Else
                    SkipLogFile(sTag, iB, sLvl)
            End Select
        Loop
        ' Replaces sDat instead of appending: type, then att after a space, then dates and
        ' sources; e.g. TYPE x, att 89073 and no date give the renamed x followed by " 89073".
        ' When everything is empty, sDat keeps its incoming value.
        If (att & sSub(0) & sSub(1) & sSub(2)).Length > 0 Then sDat = sSub(0) & IIf(att.Length > 0, " " & att, "") & sSub(1) & sSub(2)

    End Sub

    '****************************************************************
    '* Subroutine GetSubLvlSN(Lvl, s1, s2, iB, dat)                 *
    '*                                                              *
    '* Auswerten von Anmerkungen und Quellen                        *
    '*                                                              *
    '* Stand: 11.06.2016                                            *
    '* PI Mod: 31.07.2017 alle Daten im Anmerkungsrecord            *
    '* PI Mod: 06.02.2024                                           *
    '****************************************************************
    Private Sub GetSubLvlSN(ByVal cLvl As Char, ByVal s1 As String, ByVal s2 As String, ByRef iB As Integer, ByRef dat As String)

        Dim c As Char = Chr(1 + Asc(cLvl))
        Dim sT As String = s1

        ' s1 is the tag line label and s2 its value. Tags other than NOTE, SNOTE and SOUR match no
        ' case, so nothing happens and iB is unchanged.
        Select Case sT
            Case cLvl & " NOTE", cLvl & " SNOTE"                                         '017
                If boSsT(9) Then
                    ' The note label sNam(28) is used for levels below 3, or at any level when
                    ' boNam3N is set; deeper notes get an empty label.
                    GetSubLvlNote(c, s1, s2, iB, ", ", dat, 9,
                            IIf(cLvl < "3" OrElse OFB.boNam3N, OFB.sNam(28), ""),
                            OFB.sNamNo(4))
                Else
                    ' With switch 9 off, SkipSubLvl is given the next level so that the note's
                    ' sub-lines are passed over.
                    SkipSubLvl(c, iB)
                End If
            Case cLvl & " SOUR"
                If boSsT(10) Then
                    ' Sources are read only with switch 10 on, labelled with sNam(29), and
                    ' otherwise skipped the same way as notes.
                    GetSubLvlSour(c, s1, s2, iB, ", ", dat, 9, OFB.sNam(29), OFB.sNamSo(4))
                Else
                    SkipSubLvl(c, iB)
                End If
        End Select

    End Sub

End Class
