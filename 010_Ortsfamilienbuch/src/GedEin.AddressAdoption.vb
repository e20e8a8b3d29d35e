' Reads the address and adoption substructures of GEDCOM records from the line buffer sBuff and
' turns them into output text and table rows for the family book. Both readers advance the shared
' cursor iB while the next line's level digit is at least cLvl, so iB ends on the last line they
' consumed and the caller resumes from there. GetSubLvlAddr collects the address parts and passes
' phone, mail, fax and web tags to GetSubLvlAddrPEFW, which builds labelled HTML snippets and
' checks web addresses. GetSubLvlAdop fills one row of OFB.sAdo/OFB.iAdo per adoption event,
' reusing an existing "I" row for the same family found by CheckAdoI, and records adopting
' families in sFamC.
Imports System.IO
Imports System.Windows.Forms

Partial Public Class GedEin

#Region "Block 0 "

    ''' <summary>
    ''' Message that is written to the log when a web address fails CheckURL; GetSubLvlAddrPEFW
    ''' clears it after logging, so a later failure starts empty.
    ''' </summary>
    Private sInetExMsg As String

#End Region

#Region "Block 4 Einzelereignisse, Hilfsfelder"

    ''' <summary>
    ''' Number of sOut2T slots that GetSubLvlAdop clears before reading an event.
    ''' </summary>
    Private bOut2T As Integer

    ''' <summary>
    ''' First row of OFB.sAdo that CheckAdoI searches; rows below it are never reused.
    ''' </summary>
    Private iCntAdo As Integer '(gesamt)

#End Region

#Region "Block 7 ADRESSE"

    ''' <summary>
    ''' Enables phone output in GetSubLvlAddrPEFW.
    ''' </summary>
    Private boAddrP As Boolean
    ''' <summary>
    ''' Enables e-mail and fax output in GetSubLvlAddrPEFW.
    ''' </summary>
    Private boAddrEF As Boolean
    ''' <summary>
    ''' Enables web-address output in GetSubLvlAddrPEFW.
    ''' </summary>
    Private boAddrWU As Boolean
    ''' <summary>
    ''' When False, _NAME lines under an address are consumed but not shown.
    ''' </summary>
    Private boAddrN As Boolean

    ''' <summary>
    ''' Builds one address string from att and the ADR1..CTRY, _NAME, CONT and contact sublines,
    ''' then appends it to adr. Slots 1-7 of sAdrP hold the structured parts, slot 8 the name and
    ''' slot 9 the contact snippets, each already prefixed with ", ".
    ''' </summary>
    Private Sub GetSubLvlAddr(cLvl As Char, sLvl As String, att As String, ByRef iB As Integer, ByRef adr As String)

        Dim sTag As String = ""
        Dim sDat As String = ""
        Dim sAdr As String
        Dim sAdrP(9) As String
        Dim sCONT As String = ""
        Dim sAdrX As String
        ' Level digit of continuation lines, one deeper than the address parts, passed to
        ' GetConcCont.
        Dim cTrans As Char = Chr(Asc(cLvl) + 1)
        Dim boAdrs As Boolean = False

        Dim i As Integer
        For i = 0 To 9
            sAdrP(i) = ""
        Next
        ' Slot 0 is the text given on the ADDR line itself; the structured parts are later
        ' compared against it.
        sAdrP(0) = att

        ' Character comparison of level digits; stops at the first line that is on a shallower
        ' level or at the end of the buffer.
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(sTag, sDat, sBuff(iB))
            Select Case sTag
                Case cLvl & " CONT"
                    ' CONT lines directly under the address are only used when no structured part
                    ' is present.
                    If sDat.Length > 0 Then sCONT &= IIf(sCONT.Length = 0, "", ", ") & sDat
                Case cLvl & " ADR1"
                    sAdrP(1) = sDat
                    sAdrP(1) &= GetConcCont(cTrans, sTag, iB, ", ")
                    ' An ADR1 that repeats the ADDR text is dropped, so "Hauptstr. 5" with ADR1
                    ' "Hauptstr. 5" and CITY "Berlin" gives "Hauptstr. 5, Berlin".
                    If sAdrP(1) = sAdrP(0) Then sAdrP(1) = ""
                    If sAdrP(1).Length > 0 Then boAdrs = True
                Case cLvl & " ADR2"
                    sAdrP(2) = sDat
                    sAdrP(2) &= GetConcCont(cTrans, sTag, iB, ", ")
                    If sAdrP(2).Length > 0 Then boAdrs = True
                Case cLvl & " ADR3"
                    sAdrP(3) = sDat
                    sAdrP(3) &= GetConcCont(cTrans, sTag, iB, ", ")
                    If sAdrP(3).Length > 0 Then boAdrs = True
                Case cLvl & " POST"
                    sAdrP(4) = sDat
                    sAdrP(4) &= GetConcCont(cTrans, sTag, iB, ", ")
                    If sAdrP(4).Length > 0 Then boAdrs = True
                Case cLvl & " CITY"
                    sAdrP(5) = sDat
                    sAdrP(5) &= GetConcCont(cTrans, sTag, iB, ", ")
                    If sAdrP(5).Length > 0 Then boAdrs = True
                Case cLvl & " STAE"
                    sAdrP(6) = sDat
                    sAdrP(6) &= GetConcCont(cTrans, sTag, iB, ", ")
                    If sAdrP(6).Length > 0 Then boAdrs = True
                Case cLvl & " CTRY"
                    sAdrP(7) = sDat
                    sAdrP(7) &= GetConcCont(cTrans, sTag, iB, ", ")
                    If sAdrP(7).Length > 0 Then boAdrs = True
                Case cLvl & " _NAME"
                    ' Only a non-empty _NAME sets boAdrs, which switches the output to the
                    ' structured form.
                    If boAddrN Then
                        sAdrP(8) = sDat
                        sAdrP(8) &= GetConcCont(cTrans, sTag, iB, ", ")
                        If sAdrP(8).Length > 0 Then boAdrs = True
                    End If
                Case cLvl & " PHON", cLvl & " EMAIL", cLvl & " FAX", cLvl & " WWW", cLvl & " URL"
                    sAdrX = ""
                    GetSubLvlAddrPEFW(cLvl, sTag, sDat, iB, sAdrX)
                    ' Contact snippets are kept only when option 36 is set.
                    If boSsT(36) AndAlso sAdrX.Length > 0 Then
                        sAdrP(9) &= ", " & sAdrX
                    End If
                Case Else
                    SkipLogFile(sTag, iB, sLvl, "")
            End Select
        Loop
        ' Separator between the ADDR text and the CONT text; empty when the ADDR text is empty.
        sAdrX = IIf(sAdrP(0).Length = 0, "", ", ")
        If boAdrs Then
            sAdr = sAdrP(0)
            For i = 1 To 7 Step 1
                ' A part that already occurs as a substring of the ADDR text is skipped to avoid
                ' repeating it.
                If sAdrP(i).Length > 0 AndAlso sAdrP(0).IndexOf(sAdrP(i)) < 0 Then
                    sAdr &= IIf(sAdr.Length = 0, "", ", ") & HtmlText(sAdrP(i))
                End If
            Next
        Else
            ' Without structured parts, the ADDR text is followed by the joined CONT lines.
            If sCONT.Length > 0 Then
                sAdr = sAdrP(0) & IIf(sCONT.Length = 0, "", sAdrX) & HtmlText(sCONT)
            Else
                sAdr = sAdrP(0)
            End If
        End If
        ' The name goes in front, joined with ", " unless nothing else was built.
        If sAdrP(8).Length > 0 Then sAdr = HtmlText(sAdrP(8)) & IIf(sAdr.Length = 0, "", ", ") & sAdr
        If sAdrP(9).Length > 0 Then sAdr &= sAdrP(9)

        ' A single Replace pass halves runs of spaces, so three spaces become two rather than one.
        adr &= sAdr.Replace("  ", " ")

    End Sub

    ''' <summary>
    ''' The &amp;quot; replacement also lets the result sit inside the double-quoted href attribute
    ''' built for web links.
    ''' </summary>
    Private Shared Function HtmlText(s As String) As String
        ' The ampersand must be replaced first; otherwise the entities added afterwards would be
        ' escaped again, e.g. "<" would end up as "&amp;lt;" instead of "&lt;".
        Return s.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;")
    End Function

    ''' <summary>
    ''' Reads one PHON, EMAIL, FAX, WWW or URL entry together with its continuation lines, and
    ''' appends a labelled HTML snippet to dat when the matching flag allows it. Nothing is added
    ''' between snippets; GetSubLvlAddr supplies the ", " separator.
    ''' </summary>
    Private Sub GetSubLvlAddrPEFW(cLvl As Char, s1 As String, s2 As String, ByRef iB As Integer, ByRef dat As String)

        Dim cTrans As Char = Chr(Asc(cLvl) + 1)
        Dim boHTTP As Boolean = False
        Dim sT As String
        Dim iP As Integer

        Select Case s1
            Case cLvl & " PHON"
                sT = s2 & GetConcCont(cTrans, s1, iB, ", ")
                If boAddrP AndAlso sT.Length > 0 Then
                    dat &= IIf(boAddrP, "<span class=""fn"">Tel" & OFB.sNamAb & "</span>", "") & HtmlText(sT)
                End If
            Case cLvl & " EMAIL"
                sT = s2 & GetConcCont(cTrans, s1, iB, ", ")
                If boAddrEF AndAlso sT.Length > 0 Then
                    ' GEDCOM writes a literal @ as @@, so it is collapsed before output.
                    dat &= "<span class=""fn"">Email" & OFB.sNamAb & "</span>" & HtmlText(sT.Replace("@@", "@"))
                End If
            Case cLvl & " FAX"
                sT = s2 & GetConcCont(cTrans, s1, iB, ", ")
                If boAddrEF AndAlso sT.Length > 0 Then
                    dat &= "<span class=""fn"">Fax" & OFB.sNamAb & "</span>" & HtmlText(sT)
                End If
            Case cLvl & " WWW", cLvl & " URL" 'Web
                sT = s2 & GetConcCont(cTrans, s1, iB, ", ")
                If boAddrWU AndAlso sT.Length > 0 Then
                    ' The colon position is taken before backslashes are turned into slashes;
                    ' neither change moves it.
                    iP = sT.IndexOf(":")
                    sT = sT.Replace("\", "/")
                    If sT.Length > 2 AndAlso iP > 0 Then
                        boHTTP = (OFB.sUrl.IndexOf(":" & sT.Substring(0, iP + 1)) > -1)
                    End If
                    If boHTTP = False Then sT = "http://" & sT
                    If CheckURL(sT) Then
                        dat &= "<span class=""fn"">Web" & OFB.sNamAb.Replace(" ", "&nbsp;") & "</span><a href=""" & HtmlText(sT) & """ target=""_blank"">" & HtmlText(sT) & "</a>"
                    Else
                        ' A failed check is retried once with a trailing slash; if that also
                        ' fails, or the slash was already present, the source line and the check
                        ' message are logged.
                        If sT.EndsWith("/") Then
                            LogWrite(nBuff + iB, xRef, "", sBuff(iB), "-", True, False)
                            LogWrite(0, s1.Substring(2), OFB.Base.InsDat(OFB.lMb(25), sT, "", "", ""), sInetExMsg, "-", False, False)
                            sInetExMsg = ""
                        Else
                            sT &= "/"
                            If CheckURL(sT) Then
                                dat &= "<span class=""fn"">Web" & OFB.sNamAb.Replace(" ", "&nbsp;") & "</span><a href=""" & HtmlText(sT) & """ target=""_blank"">" & HtmlText(sT) & "</a>"
                            Else
                                LogWrite(nBuff + iB, xRef, "", sBuff(iB), "-", True, False)
                                LogWrite(0, s1.Substring(2), OFB.Base.InsDat(OFB.lMb(25), sT, "", "", ""), sInetExMsg, "-", False, False)
                                sInetExMsg = ""
                            End If
                        End If
                    End If
                End If
            Case Else
                ' Only reached for tags other than the five handled above; they are logged as
                ' skipped.
                SkipLogFile(s1, iB, s1, "")
        End Select

    End Sub

#End Region

#Region "Block 10 ADOPTION + Rest"

    ''' <summary>
    ''' Highest column index currently allocated in OFB.sAdo and OFB.iAdo; grows in steps of
    ''' OFB.P50.
    ''' </summary>
    Private iMaxAdo As Integer

    Private Sub GetSubLvlAdop(cLvl As Char, sLvl As String, ByRef iB As Integer)

        Dim sTag As String = ""
        Dim sDat As String = ""
        Dim sUTyp As String
        Dim cTrans As Char
        Dim cTran2 As Char
        Dim iO As Integer
        Dim i As Integer
        Dim sT As String = ""
        Dim iT As Integer = 0
        Dim sAge As String
        Dim sOBJE As String = ""
        Dim sTyp As String = ""
        Dim sPAre As String = ""
        Dim sRufNam As String = ""
        Dim sPhra As String = ""

        cTrans = Chr(Asc(cLvl) + 1)
        cTran2 = Chr(Asc(cLvl) + 2)
        For iO = 0 To bOut2T - 1 Step 1
            sOut2T(iO) = ""
        Next
        ' The row index may equal iMaxAdo, which is still inside the array; only when it goes past
        ' it are both tables enlarged, keeping their contents.
        If OFB.iRecAdo > iMaxAdo Then
            iMaxAdo += OFB.P50
            ReDim Preserve OFB.sAdo(4, iMaxAdo)
            ReDim Preserve OFB.iAdo(4, iMaxAdo)
        End If
        ' Columns 0-3 start at -1 and "" as empty markers; column 4 holds the numeric date, which
        ' defaults to 0.
        For i = 0 To 3
            OFB.iAdo(i, OFB.iRecAdo) = -1
            OFB.sAdo(i, OFB.iRecAdo) = ""
        Next
        OFB.iAdo(4, OFB.iRecAdo) = 0
        OFB.sAdo(4, OFB.iRecAdo) = ""
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(sTag, sDat, sBuff(iB))
            ' Default separator; a non-empty value is prefixed with ", ", and the first AGNC, AGE,
            ' CAUS or RELI entry gets a label instead.
            sUTyp = IIf(sDat.Length = 0, "", ", ")

            Select Case sTag
                Case cLvl & " FAMC"                 'Adoptions-Fam-Nr, die zum phrase = "ADOPTED" des Hauptseite zugehörigen Vaters/Mutter gehören
                    ' A FAMC counts only when the very next line is its ADOP subline; other FAMC
                    ' lines are ignored and leave sT unchanged.
                    If iB < iBuff - 1 AndAlso sBuff(iB + 1).StartsWith(cTrans & " ADOP") Then 'nur adoptierte Eltern aufnehmen
                        sT = sDat                    'sFamC() = enthält je FamN in s0 und den "phrase" der Kinder in s1 und s2
                        sFamC(0, iFamC) = iFamC.ToString   'laufende Nr. für die Gruppierung der asozZ 'Verheiratete Eltern'
                        sFamC(1, iFamC) = sDat       '@..@ oder AngabeUnbekannt
                        sFamC(2, iFamC) = ""         'phrase mußgleich Vater =>
                        sFamC(3, iFamC) = ""         '                       Mutter    sonst alles i.O.
                        sFamC(4, iFamC) = "00"       'FU-Typ 2-stellig hex zur Identifikation R. 'ggfs. Ehepartner'
                        sFamC(5, iFamC) = "9"        'Rolle des Dummy-Partners im Dummy-Fam-Typ (1 ANA, 2 FoKi ...), 9 für VOV
                        sFamC(6, iFamC) = "9"        'Rolle des Haupt-Vaters im DFT
                        ' Consumes the ADOP line so the loop does not process it again; its value
                        ' (HUSB, WIFE or anything else) decides which parent is marked as
                        ' adopting.
                        iB += 1
                        SplitTagMerkmal(sTag, sDat, sBuff(iB))
                        sPhra = sDat
                        ' HUSB marks only the father and WIFE only the mother; any other value,
                        ' for example BOTH, marks both with role 2.
                        Select Case sDat
                            Case "HUSB"
                                sFamC(2, iFamC) = "adopted"
                                sFamC(5, iFamC) = "2"   'DFT = VOF!
                            Case "WIFE"
                                sFamC(3, iFamC) = "adopted"
                                sFamC(6, iFamC) = "2"   'DFT = VOM!
                            Case Else
                                sFamC(2, iFamC) = "adopted"
                                sFamC(5, iFamC) = "2"   'DFT = Ehepartner!
                                sFamC(3, iFamC) = "adopted"
                                sFamC(6, iFamC) = "2"   'DFT = Ehepartner!
                        End Select
                        sFamC(4, iFamC) = BuildRelaTypeLH(sFamC(5, iFamC), sFamC(6, iFamC)) 'sFtyp
                        ' A @VOID@ family is not counted, so the next adoption overwrites that
                        ' sFamC slot.
                        If sT <> "@VOID@" Then iFamC += 1
                    End If
                Case cLvl & " TYPE"
                    If 0 < sDat.Length Then sTyp &= " (" & sDat & ") "
                Case cLvl & " DATE"                 'Sub2, wg. Geburtsdaten
                    sOut2T(0) &= BuildDateGP(sDat, OFB.boDaI(0, OFB.iRecId), sLvl, iB, sUTyp)
                    GetSubLvlDate(cTrans, sTag, sOut2T(0), iB)
                Case cLvl & " PLAC"                 '= sub2  (Felder für 2nd "PLAC", z.B. f. Buchtitel u.ä. s.u.)
                    ' With import method 10 set to 1 and the event at level 2, places are
                    ' collected as plain text into sPAre instead of going through the place
                    ' handling.
                    If OFB.bGedMeth(10) = 1 AndAlso cLvl = "2" Then 'BEAO Event
                        sPAre &= IIf(sPAre.Length > 0, sUTyp, "") & sDat
                    Else
                        If OFB.boPlaces(0) Then Prep_sPlacesI(sDat, sLvl, 26)
                        sOut2T(1) &= sUTyp & BuildPlac(sDat, "I"c)
                        GetSubLvlPlac(cTrans, sTag, iB, sOut2T(1), 9)
                    End If
                Case cLvl & " SOUR"                 'Sub2, als zu Familieneinträgen gehörige "Quelle" Anzeige in Doku-Memo
                    GetSubLvlSN(cLvl, sTag, sDat, iB, sOut2T(2))
                Case cLvl & " NOTE", cLvl & " SNOTE" 'Sub2, Bemerkungen zur Ehe werden zur Doku. gemeldet
                    GetSubLvlSN(cLvl, sTag, sDat, iB, sOut2T(3))
                Case cLvl & " AGNC"                 'Sub2, als Einzeltext speichern für spätere Anzeige im Memo-Modus (Ggs. 2 Table)
                    If sOut2T(4).Length = 0 Then sUTyp = OFB.s2TgNam(2)
                    If boSsT(7) Then sOut2T(4) &= sUTyp & sDat
                Case cLvl & " AGE"  'nur f. HUSB, WIFE
                    sAge = GetPhrase(cTrans, sLvl, iB)
                    If sAge.Length > 0 Then sAge = " (" & sAge & ")"
                    If sOut2T(5).Length = 0 Then sUTyp = OFB.s2TgNam(1)

                    If boSsT(8) Then sOut2T(5) &= sUTyp & sDat & sAge
                ' CAUS and RELI are matched only at level 2, whatever cLvl is.
                Case "2 CAUS"
                    If sOut2T(7).Length = 0 Then sUTyp = OFB.s2TgNam(3)
                    If boSsT(39) Then sOut2T(7) &= sUTyp & sDat
                Case "2 RELI"
                    If sOut2T(8).Length = 0 Then sUTyp = OFB.s2TgNam(4)
                    If boSsT(40) Then sOut2T(8) &= sUTyp & sDat

                Case cLvl & " OBJE"                 'Sub2, Mehrfach-Parameter, Cap=''s= Link.to ext.Dokument/Media File
                    GetSubLvlO_IF(cLvl, sTag, sDat, iB, sOBJE, "I"c)
                Case sTagDef(8, 0)                  'gemeinsame Texte und Bilder für IF, EV, EF evt. + Quelle + Kommentar
                    GetSubLvlAssoI("3"c, sTag, sDat, iB, 8, boSsT(21), sLvl, 8)

                Case OFB.sAdd2(0, 0, 0), OFB.sAdd2(0, 1, 0), OFB.sAdd2(0, 2, 0), OFB.sAdd2(0, 3, 0), OFB.sAdd2(0, 4, 0), OFB.sAdd2(0, 5, 0), OFB.sAdd2(0, 6, 0), OFB.sAdd2(0, 7, 0)
                    GetSubLvlAdd2(sTag, sDat, 0, iB, OFB.boDaI(0, OFB.iRecId))
                Case cTran2 & " PHRASE"             'Sub3, nicht für Evid-Memo nutzen!
                    ' A PHRASE two levels deeper is used only after an ADOP line has been read.
                    If sPhra.Length > 0 Then sRufNam = " (" & sDat & ")" 'nur für Adoptionen
                Case Else
                    SkipLogFile(sTag, iB, sLvl, "")

            End Select
        Loop
        'hier Daten - Verarbeitung zur Datei
        If sT <> "@VOID@" Then
            ' Reached for every family id except @VOID@, including an empty one when no adopting
            ' FAMC was found.
            Trans2Tag2Dat(sTyp)
            If sOBJE.Length > 0 Then sTyp &= If(DfOpt.chkNewLineMed.Checked, "", ", ") & sOBJE
            If sPAre.Length > 0 Then sTyp = OFB.lOu(71) & sPAre & sTyp
            ' A 12-character date string is read as day.month.year after its first two characters;
            ' for example "05.03.1850" gives 18500305, and any non-numeric part gives 0.
            If sOut2T(0).Length = 12 Then
                Dim s3() As String = sOut2T(0).Substring(2).Split(CType(".", Char))
                If s3.Length = 3 Then
                    Try
                        iT = CInt(s3(2) & s3(1).PadLeft(2, "0"c) & s3(0).PadLeft(2, "0"c))
                    Catch ex As Exception
                        iT = 0
                    End Try
                End If
            End If
            iO = OFB.iRecAdo
            ' Looks for an earlier "I" row for the same family only when rows from iCntAdo onward
            ' exist.
            If iCntAdo < OFB.iRecAdo Then iO = CheckAdoI(sT)

            ' No match, so a new row is written and the counter advances; a match overwrites that
            ' row and marks it "A" instead.
            If iO = OFB.iRecAdo Then
                OFB.sAdo(0, OFB.iRecAdo) = sTyp
                OFB.sAdo(1, OFB.iRecAdo) = sT
                OFB.sAdo(2, OFB.iRecAdo) = sPhra
                OFB.sAdo(3, OFB.iRecAdo) = sRufNam
                OFB.sAdo(4, OFB.iRecAdo) = "A"
                OFB.iAdo(0, OFB.iRecAdo) = OFB.iRecId
                OFB.iAdo(3, OFB.iRecAdo) = OFB.iRecAdo
                OFB.iAdo(4, OFB.iRecAdo) = iT
                OFB.iRecAdo += 1
            Else
                ' Columns 1 and 2 of the reused iAdo row keep their earlier values.
                OFB.sAdo(0, iO) = sTyp
                OFB.sAdo(1, iO) = sT
                OFB.sAdo(2, iO) = sPhra
                OFB.sAdo(3, iO) = sRufNam
                OFB.sAdo(4, iO) = "A"
                OFB.iAdo(0, iO) = OFB.iRecId
                OFB.iAdo(3, iO) = iO
                OFB.iAdo(4, iO) = iT
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the first row from iCntAdo onward whose family id equals sFid and whose marker is
    ''' "I".
    ''' </summary>
    Private Function CheckAdoI(sFid As String) As Integer

        Dim i As Integer = iCntAdo

        For i = iCntAdo To OFB.iRecAdo - 1 Step 1
            If sFid = OFB.sAdo(1, i) AndAlso OFB.sAdo(4, i) = "I" Then
                Return i
            End If
        Next
        ' When nothing matches, the finished loop leaves i at OFB.iRecAdo, which the caller reads
        ' as "append a new row".
        CheckAdoI = i

    End Function

#End Region

End Class
