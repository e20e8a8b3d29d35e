Option Explicit On

Partial Public Class GedEin
    Private sOutT1X() As String       ' Ausgabetexte für TagFormat 1 nach end2beg für sTagF2B
    Private sOutT1TgF() As String     ' Tags (without level) of TagFormat 1 to build for subordinates
    Private iMaxSf As Integer         ' maximum index sgf-Array

    Private Function Build_sFamC_Idx(idx As Integer) As Integer
        ' build array of marriages (sFamC) for date idx and set index (index to name)
        ' Return index of xRef in the list of marriages

        Dim iFamB As Integer
        Dim aFamC As New ArrayList
        Dim aF0B() As String ' A: Aktueller String
        Dim aF0C() As String
        Dim i, j As Integer

        Init_sFamC()

        ' Each "¤"-separated entry must split on ";" into at least 7 fields. An empty field still
        ' yields one entry with no index 1, so sDaI(62, idx) must hold at least one family here.
        aF0B = sDaI(62, idx).Trim("¤"c).Split("¤"c)
        iFamC = aF0B.Length

        aFamC.Clear()
        For i = 0 To iFamC - 1                   ' Felder auftrennen - reine Umkopiererei
            aF0C = aF0B(i).Split(";"c)
            ' aFamC keeps field 1 in the same order as the sFamC columns, so its IndexOf result is
            ' a column index into sFamC.
            aFamC.Add(aF0C(1))
            For j = 0 To 6         ' 4 Variab + 3 Daten
                sFamC(j, i) = aF0C(j)
            Next
        Next
        ' Example: "¤a;@F1@;b;c;d;e;f¤a;@F2@;b;c;d;e;f¤" gives iFamC = 2, and xRef "@F2@" returns
        ' 1, the column of that family in sFamC; a missing xRef returns -1.
        iFamB = aFamC.IndexOf(xRef)

        Return iFamB
    End Function

    Private Sub FindIdFatherMother(idx As Integer, sBez As String)
        ' find Father and Mother, if no Marriage could be determined
        ' return in iDaI(1 Husband and 2 Wife)
        ' find Husbandsname in sFamC and check for 'Ehelos'
        ' no FAMC:  Get IDs from last FAM record

        If sDaI(62, idx).Length = 0 AndAlso sBez = "00" Then   ' Section Ehelose
            iDaI(1, idx) = iDaF(2, iRecFd)
            iDaI(2, idx) = iDaF(1, iRecFd)
            Exit Sub
        End If

        ' Only the first family in sFamC is compared; if it does not match, iDaI is left
        ' unchanged.
        If sFamC(1, 0) = xRef Then
            iDaI(1, idx) = iDaF(2, iRecFd)
            iDaI(2, idx) = iDaF(1, iRecFd)
        End If
    End Sub

    Private Sub GetSubLvlSpGrpF(cLvl As Char, sLvl As String, att As String, grp As Integer,
                        ByRef iB As Integer, bSg(,) As Integer, sTdef(,) As String, sNamT() As String, RecId As Integer)
        ' grp: Gruppe specials: 4 = NAME, 5 = EVEn, 6 = ASSO

        Dim s1 As String = ""
        Dim s3 As String = ""
        Dim sOut As String
        Dim asT2(7) As String
        Dim j As Integer
        Dim boOut As Boolean

        If iRecSf >= iMaxSf - 4 Then            ' Felder sgf prüfen und falls notwendig vergrößern
            iMaxSf += E50
            ' ReDim Preserve can only grow the last dimension, which is why sSgF keeps its record
            ' index second; growth starts while 4 slots are still free.
            ReDim Preserve sSgF(1, iMaxSf)
            ReDim Preserve iSgF(iMaxSf)
        End If

        If grp = 4 Then            ' Gruppe Name
            For j = 0 To 7
                If bSg(j, 0) = grp AndAlso bSg(j, 1) = 1 AndAlso sTdef(j, 0) = sLvl Then      ' first section
                    sOut = att & GetConcCont("2"c, sLvl, iB, ", ")
                    If 0 < sOut.Length AndAlso boSgfAus Then
                        iSgF(iRecSf) = RecId + 1
                        sSgF(0, iRecSf) = sNamT(j)
                        sSgF(1, iRecSf) = sOut
                        iRecSf += 1
                    End If
                    Exit For
                End If

            Next
        End If
        For j = 0 To 7
            ' Slots not of status 2 in this group get "SGX" so that no tag line compares equal to
            ' them.
            asT2(j) = CStr(IIf(bSg(j, 1) = 2 AndAlso bSg(j, 0) = grp, sTdef(j, 1), "SGX"))
        Next

        If grp = 5 Then
            ' For EVEN the current line is re-read once: the loop steps back one, handles that
            ' line, and leaves after a single pass.
            iB -= 1
        End If
        ' Runs while the next line's level digit is at least cLvl, so it stops at the first line
        ' of a higher level.
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(s1, s3, sBuff(iB))
            boOut = True
            For j = 0 To 7
                If s1 = asT2(j) AndAlso sTdef(j, 0) = sLvl Then
                    boOut = False

                    att = s3  ' buffer
                    att &= GetConcCont("3"c, sLvl, iB, ", ")
                    If s1.EndsWith("DATE") Then
                        att = BuildDateGP(s3, boDaF(2, iRecFd), sLvl, iB, "")
                    End If

                    If 0 < att.Length AndAlso boSgfAus Then
                        If iRecSf >= iMaxSf - 4 Then
                            iMaxSf += E50
                            ReDim Preserve sSgF(1, iMaxSf)
                            ReDim Preserve iSgF(iMaxSf)
                        End If
                        iSgF(iRecSf) = RecId + 1
                        sSgF(0, iRecSf) = sNamT(j)
                        sSgF(1, iRecSf) = att
                        iRecSf += 1
                    End If
                End If
            Next
            If grp = 5 Then
                Exit Do
            End If
            If boOut Then
                SkipLogFile(s1, iB, sLvl, "")
            End If
        Loop
    End Sub
    '-----------------------------------------------------------------------------------------
    Private Sub GetSubLvlStdF(cLvl As Char, sLvl As String, att As String, ByRef iB As Integer)           ' Familien letzte Ebene 2
        ' used for 2 tags (ReadFam1F)       - second German output directly to output sOutFe
        ' Output to sOutFe

        Dim i3, i1 As Integer
        Dim i2 As Integer = -1
        Dim s1 As String = ""
        Dim s3 As String = ""
        Dim s4 As String = ""
        Dim sSlash As String
        Dim sOut As String = ""
        Dim sOut2 As String = ""

        Dim stmp As String = ""
        Dim stmp3, tagn As String
        Dim boOut As Boolean = True
        Dim boAttEmp As Boolean = (att.Length = 0)
        Dim boAtt2 As Boolean = True    ' att for con add
        Dim boX As Boolean = att.StartsWith("@")
        Dim t3Evn As String = CStr(IIf(bGedMeth(1) = 4, "2 _EVN", "X"))
        Dim t3Type As String = ""           ' Name vor Namenerweiterung
        For i1 = 0 To bOut2T - 1         ' sOut2T clear
            sOut2T(i1) = ""
        Next

        ' BinarySearch needs aTagF sorted; aNamF is indexed with the same i1, so both lists must
        ' stay in the same order.
        i1 = aTagF.BinarySearch(sLvl.Substring(2))       ' tag in Liste enthalten?
        If i1 < 0 Then
            ' A tag that is neither listed nor an extended tag drops its whole sub-level with a
            ' log entry.
            i2 = CheckAdd1Tag(sLvl, 2)      ' no: check for extended level
            If i2 < 0 Then
                SkipLogFileStd(sLvl, iB)
                Return        ' Tag irrelevant, return
            End If
        End If
        If i2 >= 0 Then     ' additional tag
            ' A value beginning with "@" is a reference and is resolved first; if that gives no
            ' text, the extended label plus the raw value is used.
            If boX Then
                sOut = GetNRSLarrDat(att, "N"c, sAdd1X(2, i2, 1))
            End If
            If sOut.Length = 0 Then
                sOut = sAdd1X(2, i2, 1) & att
                boAtt2 = False
            End If
        Else
            If aNamF(i1).length > 0 Then
                sOut = sVoE & aNamF(i1) & att
            Else
                sOut = att
            End If
            boAtt2 = False
        End If

        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(s1, s3, sBuff(iB))
            sSlash = CStr(IIf(s3.Length = 0, "", ", "))
            Select Case s1
                Case "2 CONT" '  Next FAM CONT
                    t3Type &= IIf(s3.Length = 0, "", sCont2) & s3
                Case "2 TYPE"
                    ' A TYPE listed in aEtypeSkip suppresses all output of this tag, not just the
                    ' TYPE line.
                    If aEtypeSkip.IndexOf(s3) > -1 Then
                        SkipSubLvl("2"c, iB)
                        boOut = False
                    Else
                        If 0 < s3.Length Then
                            s4 = "(" & s3 & ") "
                            sOut &= " (" & s3 & ") "
                        End If
                        If boAtt2 Then
                            sOut2 &= att
                        End If
                    End If
                ' Unless bGedMeth(1) = 4, this case compares against "X" instead of "2 _EVN".
                Case t3Evn
                    BuildEvnAsso(s3, sLvl, "F"c)
                Case "2 PLAC"
                    If boPlaces(0) Then
                        Prep_sPlacesF(s3, sLvl, 19)
                    End If
                    sOut2T(1) &= sSlash & BuildPlac(s3, CChar(IIf(sLvl = "1 RESI", "W", "F")))
                    GetSubLvlPlac("3"c, s1, iB, sOut2T(1), 9)
                Case "2 OBJE"
                    GetSubLvlO_IF("2"c, s1, s3, iB, stmp, "F"c)
                ' Select Case takes the first matching Case, so a configured tag equal to one
                ' handled above, such as "2 PLAC", gets that earlier handling and never reaches
                ' here.
                Case "2 DATE", "2 SOUR", "2 NOTE", "2 SNOTE", "2 AGNC", "2 AGE", "2 CAUS", "2 RELI", sTagDef(8, 0), sAdd2(0, 0, 0), sAdd2(0, 1, 0), sAdd2(0, 2, 0), sAdd2(0, 3, 0), sAdd2(0, 4, 0), sAdd2(0, 5, 0), sAdd2(0, 6, 0), sAdd2(0, 7, 0)
                    GetSubLvl2Base(sLvl, s1, s3, iB, "F"c, "G"c, 0, boDaF(2, iRecFd))
                Case "2 ADDR"
                    stmp3 = s2TgNam(0)
                    GetSubLvlAddr("3"c, s1, s3, iB, stmp3)
                    ' The address is added only if GetSubLvlAddr changed stmp3 from its starting
                    ' value.
                    If boSsT(37) AndAlso stmp3 <> s2TgNam(0) Then                         ' Adresse ausgeben
                        sOut2T(6) &= stmp3
                    End If
                Case "2 PHON", "2 EMAIL", "2 FAX", "2 WWW", "2 URL"           ' Phone 2 d - email 2 e - fax 2 f - www 2 y url 2 w
                    stmp3 = ""   ' no address output
                    GetSubLvlAddrPEFW("2"c, s1, s3, iB, stmp3)
                    If boSsT(37) AndAlso sSlash.Length > 0 Then                         ' Adresse zusammenfügen
                        sOut2T(6) &= ", " & stmp3
                    End If
                Case "2 HUSB", "2 WIFE"
                    If boSsT(8) Then      ' output age
                        BuildAge(iB, sLvl, s1)
                    End If
                Case Else
                    SkipLogFile(s1, iB, sLvl, "")
            End Select
        Loop
        ' converting sOut2T from 0-3 into clickable links and comments in 3
        If sOut2T(2).Length > 2 Then
            Complete_sOut2T(2, sNam(29), sNamSo(4))      ' oSo : insert child-Src-Sign where necessary
        End If
        If sOut2T(3).Length > 2 Then
            Complete_sOut2T(3, sNam(28), sNamNo(4))      ' oNo: insert child-Note-comment symbol
        End If
        If Not boX Then     ' Goto-link missing
            sOut &= t3Type
        End If
        If boOut Then
            Trans2Tag2Dat(sOut2)      ' Output of 2 of the last sublevel is not shown, but used for redundancy
            If stmp.Length > 0 Then
                sOut2 &= If(DfOpt.chkNewLineMed.Checked, "", ", ") & stmp
            End If
            If sBezStd.Length > 0 Then
                sOut2 &= sBezStd
                ' sBezStd is cleared after use so it is attached to one tag only.
                sBezStd = ""
            End If
            If boAttEmp Then
                sOut2 = sOut2.Substring(CInt(IIf(sOut2.StartsWith(", "), lTc, 0)))
            End If
            ' Leaves without writing anything when there is no sub-level text and the output ends
            ' with the sNamAb span.
            If sOut2.Length = 0 AndAlso sOut.EndsWith(sNamAb & "</span>") Then      ' Deep level of # exit
                Return
            End If
            If Not boAttEmp Then
                i2 = sOut.IndexOf(att)
                If i2 > -1 Then
                    ' From here on, att is the tail of sOut starting at the value, so repeated
                    ' entries can reuse it without the label.
                    att = sOut.Substring(i2)           'constant name
                End If
            End If
            ' sTagFe is checked first; a tag in both lists is written only to sOutFe.
            i3 = Array.IndexOf(sTagFe, sLvl.Substring(2))     ' switch to writing into sOutFe
            If i3 > -1 Then                    'write to sOutFe
                If sOutFe(i3).Length = 0 Then
                    tagn = sOut & sOut2
                Else
                    ' Later entries for the same tag get the separator sTrE instead of the label.
                    ' The TYPE prefix s4 is added only if att does not already contain "(".
                    tagn = sMuE & IIf(s4.Length > 0 AndAlso att.IndexOf("(") < 0, s4, "") & att & sOut2
                End If
                sOutFe(i3) &= tagn
                boTagFe = True                 'global output activated
            Else
                i3 = Array.IndexOf(sOutT1TgF, sLvl.Substring(2))
                If i3 > -1 Then                     ' tag 1 format
                    sOutT1X(i3) &= IIf(sOutT1X(i3).Length = 0, sOut, sMuE & att) & sOut2
                    boTagFe = True                 'global output activated
                End If
            End If
        End If
    End Sub

    Private Sub GetSubLvl_Stat(cLvl As Char, sLvl As String, att As String,
                               ByRef iB As Integer, ByRef dat As String)
        ' Output tag for Statistic if chosen

        Dim i3, i1 As Integer
        Dim s1 As String = ""
        Dim s3 As String = ""
        Dim sSlash As String

        Dim sBef As String = " " & IIf(lOu(299) = "", "", "<span class=""fn"">" & lOu(299) & "</span>")
        For i1 = 0 To bOut2T - 1         ' sOut2T clear
            sOut2T(i1) = ""
        Next
        dat = ""

        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(s1, s3, sBuff(iB))
            sSlash = CStr(IIf(s3.Length = 0, "", ", "))
            Select Case s1
                Case "2 PLAC"
                    If boPlaces(0) Then
                        Prep_sPlacesF(s3, sLvl, 19)
                    End If
                    sOut2T(1) &= sSlash & BuildPlac(s3, CChar(IIf(sLvl = "1 RESI", "W", "F")))
                    GetSubLvlPlac("3"c, s1, iB, sOut2T(1), 9)
                Case "2 DATE", "2 SOUR", "2 NOTE", "2 SNOTE"
                    GetSubLvl2Base(sLvl, s1, s3, iB, "F"c, "G"c, 0, boDaF(2, iRecFd))
                Case "2 PHRASE"
                    ' The PHRASE text replaces the value only when that value is "OTHER".
                    If att = "OTHER" AndAlso s3.Length > 0 Then
                        att = s3
                    End If
                Case Else
                    SkipLogFile(s1, iB, sLvl, "")
            End Select
        Loop
        ' converting sOut2T from 0-3 into clickable links and comments in 3
        If sOut2T(2).Length > 2 Then
            Complete_sOut2T(2, sNam(29), sNamSo(4))      ' oSo : insert child-Src-Sign where necessary
        End If
        If sOut2T(3).Length > 2 Then
            Complete_sOut2T(3, sNam(28), sNamNo(4))      ' oNo: insert child-Note-comment symbol
        End If
        Trans2Tag2Dat(dat)

        ' aSoCoTag must be sorted for BinarySearch; aSoCoAlt and aSoCoNeu are parallel lists that
        ' map an old value to its replacement.
        If aSoCoTag.BinarySearch(sLvl.Substring(2)) > -1 Then
            i3 = aSoCoAlt.IndexOf(att)
            If i3 > -1 Then
                att = CStr(aSoCoNeu(i3))
            End If
        End If
        ' The result is the prefix, then the value, then the sub-level text built by
        ' Trans2Tag2Dat.
        dat = sBef & att & dat
    End Sub

End Class
