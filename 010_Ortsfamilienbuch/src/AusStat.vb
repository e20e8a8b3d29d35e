' Prepares the genealogical statistics run and builds one of its tables. AusStatistik swaps in a
' temporary date format and month texts, lets AusStaInit normalize the shared person table
' OFB.sDaI and family table OFB.sDaF in place, and then calls AusStaFiles and the index output.
' Afterwards it restores the date format, the month texts and the two date flags it changed.
' CheckAusStat copies the statistics checkboxes of OFB.StFrm into OFB.boSta and reports whether
' any statistic is wanted. PrepStat resets the shared result list aDat and dispatches on bStTyp to
' a Prep_ routine; Prep_Ahnen counts ancestors per generation, using GetIdxVf and FindLowest_Ahn
' on the ahn table. The fields carry state between these calls: separators, name entries to skip,
' home places, distinct person and family IDs, and the progress counter.
Partial Public Class AusStat
    '*************************************************************************************************
    '
    ' Statistiken
    '
    '*************************************************************************************************
    Private boNoWord As Boolean
    ''' <summary>
    ''' Separators for given names and surnames, plus a third taken from txtVzTzOcc with its spaces
    ''' removed; AusStaInit sets defaults and may override them.
    ''' </summary>
    Private txtVnSep, txtNnSep, txtAnSep As String
    ''' <summary>
    ''' Single-character entries from the skip lists, joined into one string by AusStaInit; the
    ''' initial value stays when the list is empty.
    ''' </summary>
    Private sDelVn1C As String = ""
    Private sDelNn1C As String = ""
    ''' <summary>
    ''' Multi-character entries from the skip lists; the value is {""} when the list has none.
    ''' </summary>
    Private sDelVnWrd() As String = {""}
    Private sDelNnWrd() As String = {""}
    ''' <summary>
    ''' Lowercase home-place entries of at least two characters; aHeim and sHeimOut are passed to
    ''' GetTexte_IF_1x together with them.
    ''' </summary>
    Private sHeim() As String = {""}
    Private aHeim As New ArrayList
    Private sHeimOut, sKbHeimOut As String
    ''' <summary>
    ''' Statistic type that PrepStat dispatches on; it uses the same numbering as OFB.boSta, e.g. 29
    ''' is the ancestor generation count.
    ''' </summary>
    Private bStTyp As Integer
    Private iSpa, iZei As Byte
    Private iAnzB As Integer
    ''' <summary>
    ''' Result list of the current statistic, cleared by PrepStat; Prep_Ahnen stores a count first
    ''' and then "key¤value" strings.
    ''' </summary>
    Private aDat As New ArrayList

    Private iDatSum() As Integer
    Private boSum As Boolean
    Private sTit1() As String
    Private sDatB() As String

    Private boAusFrame As Boolean

    ''' <summary>
    ''' bo0 is reset by PrepStat; boNoSkip0Int is True when chkDetStd0Int is unchecked.
    ''' </summary>
    Private bo0, boNoSkip0Int As Boolean

    Private Const cSep As Char = ";"c ' Separator for CSV-Format
    Private sLzT As String = "<span class=""lzt"">&nbsp;</span></td>"
    Private sLsp As String = "<td>&nbsp;</td>"
    Private sDat9 As String = "9999.99.99"
    Private sTrColO As String = "<tr bgcolor=""whitesmoke"">"  'ImportView... Farben in CSS-Datei ändern!
    Private sTrCol As String
    Private boLinCo, boHeimO As Boolean
    Private iDiffY As Integer
    Private sAddInfo As String ' für Namensstatistiken: Listenausgabe zu Bin, Namen-ID's

    ''' <summary>
    ''' Distinct family IDs from OFB.iRefVerzE and distinct person IDs from OFB.iRefPall; only
    ''' entries 0 to idxFamMax and idxIndiMax are valid, and the IDs are used as row indices into
    ''' sDaF and sDaI.
    ''' </summary>
    Private idxFam() As Integer
    Private idxFamMax As Integer
    Private idxIndi() As Integer
    Private idxIndiMax As Integer
    Private iPer() As Integer
    ''' <summary>
    ''' Progress-bar step counter; it is a Byte, so the number of steps must stay below 256.
    ''' </summary>
    Private iPrbCnt As Byte
    ''' <summary>
    ''' Holds every number from 0 to 31 exactly once, so it is an ordering of all 32 statistic
    ''' types.
    ''' </summary>
    Private bSt() As Integer = {0, 1, 2, 19, 23, 25, 26, 3, 7, 6, 8, 28, 27, 21, 10, 9, 12, 30, 13, 14, 15, 16, 24, 20, 22, 31, 4, 5, 11, 17, 18, 29}
    ''' <summary>
    ''' Row 0 holds ancestor numbers and row 1 holds the person index for each slot of the tree
    ''' walk; Prep_Ahnen rebuilds it.
    ''' </summary>
    Private ahn(1, 0) As Long
    ''' <summary>
    ''' The user's date format and delimiter are saved here while AusStatistik forces its own
    ''' values.
    ''' </summary>
    Private bDatFrmTmp As Integer
    Private cDeliFrmTmp As Char
    ''' <summary>
    ''' Copy of OFB.sMonT taken before AusStaInit overwrites the month texts.
    ''' </summary>
    Private sMonTtmp() As String
    Private boNbr As Boolean

    '++++++++++++++++++
    Public Sub AusStatistik()

        ' The user's flags are saved so the values forced below can be put back after the index
        ' output.
        Dim boGesDatTmp As Boolean = OFB.boGesDat
        Dim boEinDatTmp As Boolean = OFB.boEinDat

        ' Four CSS names are formed from path plus file name: with base x they are x.css, xp.css,
        ' xs.css and xsp.css.
        Dim sHtmCss() As String = {".css", "p.css"}
        Dim sCssF As String = OFB.sCssPath & OFB.sOfbFNam
        Dim sCssFb As String = sCssF & sHtmCss(0)
        Dim sCssFc As String = sCssF & sHtmCss(1)
        Dim sCssFs As String = sCssF & "s" & sHtmCss(0)
        Dim sCssFd As String = sCssF & "s" & sHtmCss(1)

        OFB.iStatRedFont = CInt(OFB.StFrm.nudStatFont.Value)
        ' A font value of 0 switches the reduced statistics font off.
        OFB.boStatRedFont = OFB.iStatRedFont > 0

        Call OFB.AusC.BuildModCss("S"c, sCssFb, sCssFs, sCssFc, sCssFd)

        sMonTtmp = CType(OFB.sMonT.Clone(), String())    'Behelfsbemaßnahme...
        bDatFrmTmp = OFB.bDatFrm
        cDeliFrmTmp = OFB.cDeliFrm
        ' Date formats above 5 are replaced by format 5 with "." as delimiter for the whole run;
        ' the saved user values are restored at the end.
        If bDatFrmTmp > 5 Then
            OFB.bDatFrm = 5
            OFB.cDeliFrm = "."c
        End If

        ' Three fixed steps plus one per statistic; the assignment below clamps the value to the
        ' maximum.
        OFB.prbMain.Maximum = 3 + OFB.iStaMax
        iPrbCnt = 0
        OFB.prbMain.Value = iPrbCnt
        OFB.prbMain.Visible = True

        boNoWord = Not OFB.boPrnt

        boAusFrame = True

        boSum = OFB.StFrm.chkSumZei.Checked
        boNbr = OFB.StFrm.chkAnzHaeuf.Checked

        '+++ Korrekturarbeiten in Datumsfeldern, Datums- und Separatorarbeiten
        OFB.StatWrite(OFB.lMs(223) & OFB.lMs(230))
        Application.DoEvents()
        Call AusStaInit()
        iPrbCnt += 1 : OFB.prbMain.Value = Math.Min(iPrbCnt, OFB.prbMain.Maximum)
        Application.DoEvents()

        ' AusStaInit must already have normalized dates and places, because the statistics read
        ' the derived columns.
        OFB.boEinDat = True
        OFB.boGesDat = OFB.StFrm.chkStatGesa.Checked
        Call AusStaFiles()

        ' The index output runs with boGesDat forced True and receives the saved user values; only
        ' after that are the fields restored.
        OFB.boGesDat = True
        Call OFB.AusI.AusVzlIndex(boGesDatTmp, boEinDatTmp)
        OFB.boGesDat = boGesDatTmp
        OFB.boEinDat = boEinDatTmp

        OFB.prbMain.Visible = False
        OFB.sMonT = sMonTtmp
        OFB.bDatFrm = bDatFrmTmp
        OFB.cDeliFrm = cDeliFrmTmp

    End Sub

    '++++++++++++++++++++++++++++
    Public Function CheckAusStat() As Boolean

        ' boSta(0) is one combined flag for the basic statistics and is True if any of these
        ' checkboxes is set.
        OFB.boSta(0) = OFB.StFrm.chkStatNn.Checked OrElse OFB.StFrm.chkStatVn.Checked OrElse OFB.StFrm.chkStatEmig.Checked OrElse
        OFB.StFrm.chkStatCaus.Checked OrElse OFB.StFrm.chkStatAeltD.Checked OrElse OFB.StFrm.chkStatJuePart.Checked OrElse
        OFB.StFrm.chkStatDifM.Checked OrElse OFB.StFrm.chkStatKiPaar.Checked OrElse OFB.StFrm.chkStatKiPers.Checked OrElse
        OFB.StFrm.chkStatBirt.Checked OrElse OFB.StFrm.chkStatDeat.Checked OrElse OFB.StFrm.chkStatPers.Checked OrElse
        OFB.StFrm.chkStatMale.Checked OrElse OFB.StFrm.chkStatFemale.Checked OrElse OFB.StFrm.chkStatUnbek.Checked OrElse
        OFB.StFrm.chkStatLebend.Checked OrElse OFB.StFrm.chkStatFam.Checked

        OFB.boSta(1) = OFB.StFrm.chkKiBuLueck.Checked
        OFB.boSta(2) = OFB.StFrm.chkTwinB.Checked
        OFB.boSta(3) = OFB.StFrm.chk1ChiB.Checked
        OFB.boSta(4) = OFB.StFrm.chkVnB.Checked
        OFB.boSta(5) = OFB.StFrm.chkNnB.Checked
        OFB.boSta(6) = OFB.StFrm.chkAltPartM.Checked
        OFB.boSta(7) = OFB.StFrm.chkAltM.Checked
        OFB.boSta(8) = OFB.StFrm.chkAltDifPart.Checked
        OFB.boSta(9) = OFB.StFrm.chkOrtBPart.Checked
        OFB.boSta(10) = OFB.StFrm.chkMultM.Checked
        OFB.boSta(11) = OFB.StFrm.chkDcaus.Checked
        OFB.boSta(12) = OFB.StFrm.chkDold.Checked
        OFB.boSta(13) = OFB.StFrm.chkInfaD.Checked
        OFB.boSta(14) = OFB.StFrm.chkMothD.Checked
        OFB.boSta(15) = OFB.StFrm.chkChilD.Checked
        OFB.boSta(16) = OFB.StFrm.chkAltD.Checked
        OFB.boSta(17) = OFB.StFrm.chkOccu.Checked
        OFB.boSta(18) = OFB.StFrm.chkEmig.Checked
        OFB.boSta(19) = OFB.StFrm.chkBMD.Checked
        OFB.boSta(20) = OFB.StFrm.chkVnBint.Checked
        OFB.boSta(21) = OFB.StFrm.chkMarMon.Checked
        OFB.boSta(22) = OFB.StFrm.chkNnBint.Checked
        OFB.boSta(23) = OFB.StFrm.chkBirMon.Checked
        OFB.boSta(24) = OFB.StFrm.chkVnC.Checked
        OFB.boSta(25) = OFB.StFrm.chkKiPer.Checked
        OFB.boSta(26) = OFB.StFrm.chkKiPaa.Checked
        OFB.boSta(27) = OFB.StFrm.chkMarTag.Checked
        OFB.boSta(28) = OFB.StFrm.chk1ChiM.Checked
        ' The ancestor generation statistic is allowed only for bTyp 4 to 8, the types Prep_Ahnen
        ' handles.
        OFB.boSta(29) = OFB.StFrm.chkAhnGen.Checked AndAlso (OFB.bTyp > 3 AndAlso OFB.bTyp < 9)
        OFB.boSta(30) = OFB.StFrm.chkDmon.Checked
        OFB.boSta(31) = OFB.StFrm.chkReliB.Checked

        ' The result is True if at least one boSta entry, including index 0, is set.
        Dim bo As Boolean = False
        For i As Integer = 0 To OFB.boSta.Length - 1
            bo = bo OrElse OFB.boSta(i)
        Next
        Return bo
    End Function

    ''' <summary>
    ''' Changes OFB's tables in place, so it must run before any Prep_ routine reads them; it also
    ''' loads the separators, skip lists and home places from the forms.
    ''' </summary>
    Private Sub AusStaInit()

        '+++ Datenbasis sichern: Ergänzen der indirekten Ortsangaben, ... +++++++++++++++++++++

        Dim s1 As String
        Dim i3, ip, iv, inw, ix, ifm As Integer
        Dim sa() As String

        OFB.boDelLead0 = False
        boNoSkip0Int = Not OFB.StFrm.chkDetStd0Int.Checked
        txtVnSep = " "
        txtNnSep = ""
        txtAnSep = ""

        'Zustandshinweisausgabe monatsweise (ogs. standardmäßig "l","m","a") ->normale Monatsangaben für interne Ausgabe
        For i3 = 0 To 11 ' monatsweise standardmäßig: 000;ledig 001;verh. 009;geschied. 
            ' For an sMonO entry such as "001;text", sMonT gets the part after the ";". Entries
            ' without ";", or starting with it, leave sMonT unchanged.
            ip = OFB.sMonO(i3).IndexOf(";")
            If ip > 0 Then OFB.sMonT(i3) = OFB.sMonO(i3).Substring(ip + 1)
        Next i3

        'alle "xxxx.00.00" bei allen Kategorien löschen
        For iv = 0 To OFB.iRecId - 1
            ' In date columns 3, 6, 9 and 12, and in family columns 0 and 3 below, "xxxx.00.00"
            ' becomes the unknown marker "0000.00.00".
            For inw = 3 To 12 Step 3
                If OFB.sDaI(inw, iv) = "xxxx.00.00" Then OFB.sDaI(inw, iv) = "0000.00.00"
            Next inw
        Next iv

        For ifm = 0 To OFB.iRecFd - 1 'Fußnoten
            For ix = 0 To 3 Step 3
                If OFB.sDaF(ix, ifm) = "xxxx.00.00" Then OFB.sDaF(ix, ifm) = "0000.00.00"
            Next ix
        Next ifm

        ' With boTauErs only missing places are taken from the civil-registry columns. Otherwise a
        ' missing birth or death date also takes the baptism or burial date, together with its two
        ' bDaI entries.
        If OFB.boTauErs Then
            'Ergänzungen bei fehlender Pfarre bzw. mit Standesamtsort
            For iv = 0 To OFB.iRecId - 1
                'Geburtspfarrort ersetzen durch Geburtstandesamtsort
                If OFB.sDaI(4, iv) = "" Then OFB.sDaI(4, iv) = OFB.sDaI(7, iv)
                'Sterbepfarrort ersetzen durch Sterbestandesamtsort
                If OFB.sDaI(10, iv) = "" Then OFB.sDaI(10, iv) = OFB.sDaI(13, iv)
            Next iv
        Else

            'Ergänzungen bei fehlender Pfarre bzw. mit Standesamtsort
            For iv = 0 To OFB.iRecId - 1
                'Geburtsdatum ersetzen durch Taufdatum
                If OFB.sDaI(3, iv) = "0000.00.00" Then
                    OFB.sDaI(3, iv) = OFB.sDaI(6, iv)
                    OFB.bDaI(0, iv) = OFB.bDaI(2, iv)
                    OFB.bDaI(1, iv) = OFB.bDaI(3, iv)
                End If
                'Geburtspfarrort ersetzen durch Geburtstandesamtsort
                If OFB.sDaI(4, iv) = "" Then OFB.sDaI(4, iv) = OFB.sDaI(7, iv)
                'Sterbedatum ersetzen durch Beerdigungsdatum
                If OFB.sDaI(9, iv) = "0000.00.00" Then
                    OFB.sDaI(9, iv) = OFB.sDaI(12, iv)
                    OFB.bDaI(4, iv) = OFB.bDaI(6, iv)
                    OFB.bDaI(5, iv) = OFB.bDaI(7, iv)
                End If
                'Sterbepfarrort ersetzen durch Sterbestandesamtsort
                If OFB.sDaI(10, iv) = "" Then OFB.sDaI(10, iv) = OFB.sDaI(13, iv)
            Next iv
        End If

        Dim i1 As Integer
        ' bz and bd are parallel: source column 6 goes to 34, 12 to 36, 3 to 33 and 9 to 35.
        Dim bz() As Byte = {6, 12, 3, 9}
        Dim bd() As Byte = {34, 36, 33, 35}
        For iv = 0 To OFB.iRecId - 1
            ' boDaI(2) and boDaI(3) are False when column 6 or column 12 is unknown or holds only
            ' a year.
            For ip = 0 To 1
                i1 = ip + 2
                OFB.boDaI(i1, iv) = True
                If OFB.sDaI(bz(ip), iv) = "0000.00.00" Then
                    OFB.boDaI(i1, iv) = False
                Else
                    If OFB.sDaI(bz(ip), iv).EndsWith(".00.00") Then OFB.boDaI(i1, iv) = False
                End If
            Next ip

            ' relig. Ereignis -> kalendarischer abs./vit. Beginn
            For ip = 0 To 3
                inw = bd(ip)
                If OFB.sDaI(bz(ip), iv) = "0000.00.00" Then
                    OFB.sDaI(inw, iv) = OFB.sDaI(bz(ip), iv)            '("0000.00.00")
                Else
                    If OFB.sDaI(bz(ip), iv).EndsWith(".00.00") Then
                        OFB.sDaI(inw, iv) = OFB.sDaI(bz(ip), iv).Replace(".00.00", ".07.01")
                    ElseIf OFB.sDaI(bz(ip), iv).EndsWith(".00") Then
                        OFB.sDaI(inw, iv) = OFB.sDaI(bz(ip), iv).Replace(".00", ".15")
                    ElseIf OFB.sDaI(bz(ip), iv).IndexOf(".00.") > -1 Then
                        OFB.sDaI(inw, iv) = OFB.sDaI(bz(ip), iv).Replace(".00.", ".07.")
                    Else
                        OFB.sDaI(inw, iv) = OFB.sDaI(bz(ip), iv)
                    End If
                End If
            Next ip
        Next iv

        ' The same derivation runs for family date column 0 into column 10; boDaF(4) is False when
        ' that date is unknown or a year only.
        For ifm = 0 To OFB.iRecFd - 1
            OFB.boDaF(4, ifm) = True
            If OFB.sDaF(0, ifm) = "0000.00.00" Then
                OFB.boDaF(4, ifm) = False
                OFB.sDaF(10, ifm) = OFB.sDaF(0, ifm)
            Else
                If OFB.sDaF(0, ifm).EndsWith(".00.00") Then
                    OFB.boDaF(4, ifm) = False
                    OFB.sDaF(10, ifm) = OFB.sDaF(0, ifm).Replace(".00.00", ".07.01")
                ElseIf OFB.sDaF(0, ifm).EndsWith(".00") Then
                    OFB.sDaF(10, ifm) = OFB.sDaF(0, ifm).Replace(".00", ".15")
                ElseIf OFB.sDaF(0, ifm).IndexOf(".00.") > -1 Then
                    OFB.sDaF(10, ifm) = OFB.sDaF(0, ifm).Replace(".00.", ".07.")
                Else
                    OFB.sDaF(10, ifm) = OFB.sDaF(0, ifm)
                End If
            End If
        Next ifm

        For iv = 0 To OFB.iRecId - 1

            'Ortstexte zu Geburt und Tod
            OFB.sDaI(41, iv) = BuildPlacText(OFB.sDaI(4, iv))
            OFB.sDaI(42, iv) = BuildPlacText(OFB.sDaI(7, iv))
            OFB.sDaI(43, iv) = BuildPlacText(OFB.sDaI(10, iv))
            OFB.sDaI(44, iv) = BuildPlacText(OFB.sDaI(13, iv))

        Next iv

        For ifm = 0 To OFB.iRecFd - 1

            'Ortsangaben in Fußnoten 
            OFB.sDaF(13, ifm) = BuildPlacText(OFB.sDaF(1, ifm))

        Next ifm

        'Erwachsenenzahlen
        If OFB.iAnzRe > 1 Then Call OFB.Base.SortInt_1Z(OFB.iRefVerzE, 0, OFB.iAnzRe - 1, 1, True)

        '*** Indexderzeichnis der erstvorkommenden Fam.-Eltern-ID aus ref.-Verz.
        Dim i As Integer

        ' Keeps a row-1 value of iRefVerzE only when it differs from the previous one, so each ID
        ' appears once only if equal IDs are adjacent after the sort. With no entries the array is
        ' empty and idxFamMax stays -1.
        ReDim idxFam(OFB.iAnzRe - 1)
        idxFamMax = -1
        i = -1
        For iv = 0 To OFB.iAnzRe - 1
            If OFB.iRefVerzE(1, iv) <> i Then  'Index der erstvorkommenden Indi-ID aus ref.-Verz.
                idxFamMax += 1
                idxFam(idxFamMax) = OFB.iRefVerzE(1, iv)
                i = idxFam(idxFamMax)
            End If
        Next iv
        ReDim Preserve idxFam(idxFamMax)

        'Personenzahlen
        ReDim Preserve OFB.iRefPall(OFB.iAnzPall - 1)
        If OFB.iAnzPall > 1 Then
            Array.Sort(OFB.iRefPall, 0, OFB.iAnzPall)
        End If

        '*** Indexderzeichnis der erstvorkommenden Indi-ID aus ref.-Verz.
        ReDim idxIndi(OFB.iAnzPall - 1)
        idxIndiMax = -1
        i = -1

        For iv = 0 To OFB.iAnzPall - 1
            If OFB.iRefPall(iv) <> i Then  'Index der erstvorkommenden Indi-ID aus ref.-Verz.
                idxIndiMax += 1
                idxIndi(idxIndiMax) = OFB.iRefPall(iv)
                i = idxIndi(idxIndiMax)
            End If
        Next

        For ip = 0 To idxIndiMax ' Personen
            iv = idxIndi(ip)
            ' Only a month above "12" or a day above "28" can make a date invalid, so only those
            ' dates are parsed. The fixed two-digit fields make the string comparison work. A
            ' failed CDate, e.g. for "1850.02.30" or "1850.13.05", resets the date to unknown.
            For ix = 33 To 36 ' relig. Ereignis -> kalendarischer abs./vit. Beginn
                If OFB.sDaI(ix, iv).Substring(5, 2) > "12" OrElse
                   OFB.sDaI(ix, iv).Substring(8, 2) > "28" Then
                    Try
                        Dim d As Date = CDate(OFB.sDaI(ix, iv))
                    Catch ex As Exception
                        OFB.sDaI(ix, iv) = "0000.00.00"
                    End Try
                End If
            Next
        Next
        For ifm = 0 To idxFamMax
            iv = idxFam(ifm)
            ' Same check for the derived family dates, addressed through the family IDs in idxFam.
            If OFB.sDaF(10, iv).Substring(5, 2) > "12" OrElse
                   OFB.sDaF(10, iv).Substring(8, 2) > "28" Then
                Try
                    Dim d As Date = CDate(OFB.sDaF(10, iv))
                Catch ex As Exception
                    OFB.sDaF(10, iv) = "0000.00.00"
                End Try
            End If
        Next

        ' Each separator changes only if its checkbox is checked and enabled and its text is not
        ' empty.
        If OFB.chkSepVn.Checked AndAlso OFB.chkSepVn.Enabled AndAlso OFB.txtSepVn.Text.Length > 0 Then txtVnSep = OFB.txtSepVn.Text
        If OFB.chkSepNn.Checked AndAlso OFB.chkSepNn.Enabled AndAlso OFB.txtSepNn.Text.Length > 0 Then txtNnSep = OFB.txtSepNn.Text
        If OFB.txtVzTzOcc.Enabled Then txtAnSep = OFB.txtVzTzOcc.Text.Replace(" ", "")

        '+++ StatSkipNameTextVN +++++++++++++++++++++++++++++++++++++++++++++++++
        s1 = OFB.StFrm.txtSkipNameTextVN.Text.TrimEnd(cSep)
        If s1.Length > 0 Then
            s1 = s1.Replace(" ", "")
            sa = s1.TrimEnd(cSep).Split(cSep)
            sDelVn1C = ""
            s1 = ""
            For iv = 0 To sa.Length - 1
                If sa(iv).Length = 1 Then
                    sDelVn1C &= sa(iv)
                Else
                    s1 &= sa(iv) & cSep
                End If
            Next iv
            sDelVnWrd = s1.TrimEnd(cSep).Split(cSep)
        End If

        '+++ StatSkipNameTextNN +++++++++++++++++++++++++++++++++++++++++++++++++
        s1 = OFB.StFrm.txtSkipNameTextNN.Text.TrimEnd(cSep)
        If s1.Length > 0 Then
            s1 = s1.Replace(" ", "")
            sa = s1.TrimEnd(cSep).Split(cSep)
            sDelNn1C = ""
            s1 = ""
            For iv = 0 To sa.Length - 1
                If sa(iv).Length = 1 Then
                    sDelNn1C &= sa(iv)
                Else
                    s1 &= sa(iv) & cSep
                End If
            Next iv
            sDelNnWrd = s1.TrimEnd(cSep).Split(cSep)
        End If

        '+++ HeimatOrte ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        aHeim.Clear()
        ' The list is used only when it has more than one character; entries shorter than two
        ' characters are dropped and the rest are lowercased.
        s1 = OFB.StFrm.txtOrtHeim.Text.TrimEnd(cSep)
        If s1.Length > 1 Then
            s1 = s1.Replace(" ", "")
            sa = s1.TrimEnd(cSep).Split(cSep)
            s1 = ""
            For i = 0 To sa.Length - 1
                If sa(i).Length > 1 Then s1 &= sa(i) & cSep
            Next
            sHeim = s1.ToLower.TrimEnd(cSep).Split(cSep)

            '**** Textbausteine neu zusammenstellen
            If sHeim(0) <> "" AndAlso OFB.boHeim Then
                '*** Heimatsatztexte neu zusammenstellen: Papier und bei CSV auch Namensausgabe
                Call GetTexte_IF_1x(sHeim, {41, 43}, {13}, aHeim, sHeimOut)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Resets the per-statistic results and then calls the Prep_ routine for bStTyp; any other
    ''' bStTyp value clears its own boSta flag instead.
    ''' </summary>
    Private Sub PrepStat()

        aDat.Clear()

        sAddInfo = ""
        iAnzB = 0
        bo0 = False

        Select Case bStTyp
            Case 0
                Call Prep_Basis()
            Case 1
                Call Prep_KiBuLueck()
            Case 2
                Call Prep_Twin()
            Case 3
                Call Prep_Alt1Kind()
            Case 4, 5
                Call Prep_Namen()
            Case 6
                Call Prep_MarrAlterP()
            Case 7
                Call Prep_AltMarr()
            Case 8
                Call Prep_AltMarrDiff()
            Case 9
                Call Prep_PartnerAusw()
            Case 10
                Call Prep_MultiMarr()
            Case 11, 17, 18 ' Heirat, Beruf, Emigr.
                Call Prep_Cau_Occ_Emi()
            Case 12
                Call Prep_AltVerstorb()
            Case 13 To 16
                ' Todesursachen 1.Kind, 1.Verheir., alle Kd., alle Heir.
                Call Prep_Mortal()
            Case 19
                Call Prep_Bir_Dea_Mar()
            Case 20, 22
                Call Prep_NamenAnz()
            Case 21, 23, 30
                Call Prep_Bir_Marr_DeatMon()
            Case 24
                Call Prep_AnzVornKind()
            Case 25, 26
                Call Prep_AnzKindPers_Paar()
            Case 27
                Call Prep_MarrWoTa()
            Case 28
                Call Prep_Marr1Kind()
            Case 29
                Call Prep_Ahnen()
            Case 31
                Call Prep_ReliAnz()
            Case Else
                OFB.boSta(bStTyp) = False
        End Select

    End Sub

    ''' <summary>
    ''' Counts persons per ancestor generation into aDat and sets boSta(29) from the result.
    ''' </summary>
    Private Sub Prep_Ahnen()

        Dim i, i2, i3 As Integer
        Dim ax(OFB.iAnzP - 1) As Integer
        Dim iid As Int64 = 1
        Dim igen As Integer = 0
        Dim igenmax As Integer = 1
        Dim igen12 As Integer = CInt(OFB.StFrm.nudAhnGen2.Value)
        Dim iend As Integer = 0
        Dim boMark As Boolean = (OFB.bTyp = 4 OrElse OFB.bTyp = 7)
        Dim sSortP_tmp(,) As String = {{""}}

        ' The sort table is swapped for sSortP_4tmp during this statistic and restored before
        ' leaving.
        If OFB.boSrt4Nam Then
            sSortP_tmp = OFB.sSortP.Clone
            OFB.sSortP = OFB.sSortP_4tmp.Clone
        End If

        aDat.Clear()
        If OFB.iAnzP > 0 Then

            ReDim ax(OFB.iAnzP - 1)
            For i3 = 0 To OFB.iAnzP - 1

                Select Case OFB.bTyp
                    Case 4, 5, 7
                        ' iid and igen carry over from the previous person, so this gives
                        ' floor(log2 n)+1 only for ascending numbers: 1 → 1, 2 and 3 → 2, 4 to 7 →
                        ' 3.
                        Do Until CLng(OFB.sSortP(3, i3)) < iid
                            iid *= 2
                            igen += 1
                        Loop
                    Case 6, 8
                        ' Uses the position of the first ".00" in column 2, or the length plus 1,
                        ' then (p+2)/3 rounded: "01.02.00" gives 7/3 → 2 and "01.02" gives 8/3 →
                        ' 3.
                        igen = OFB.sSortP(2, i3).IndexOf(".00")
                        If igen = -1 Then igen = 1 + OFB.sSortP(2, i3).Length
                        igen = CInt((igen + 2) / 3)
                End Select
                ax(i3) = igen
                igenmax = Math.Max(igenmax, igen)
            Next i3

            If boMark Then
                ' Row 1 starts at -1 for unfilled slots; slot 0 is fixed to person index 0, where
                ' the walk from number 1 starts.
                ReDim ahn(1, OFB.iAnzP - 1)
                For i3 = 0 To OFB.iAnzP - 1
                    ahn(0, i3) = CLng(OFB.sSortP(3, i3))
                    ahn(1, i3) = -1
                Next i3
                ahn(1, 0) = 0

                ' Fills slots 1 onward in depth-first order of the parent numbers reached from
                ' number 1.
                iid = 1
                i = 1
                Call GetIdxVf(iid, i)

                i = ax(OFB.iAnzP - 1)
                ' Slot i3 takes the generation of the person stored in ahn(1, i3); slots left at
                ' -1 keep their own value, so the histogram still has iAnzP entries.
                Dim ax2() As Integer = ax.Clone
                For i3 = 0 To OFB.iAnzP - 1

                    ' Index der Personenreihe
                    i2 = ahn(1, i3)

                    ' Generation indirekt
                    If i2 > -1 Then ax(i3) = ax2(i2)

                Next
            Else
                i = 0
                For i3 = 0 To OFB.iAnzP - 1
                    i = Math.Max(i, ax(i3))
                Next i3
            End If

            ' ia(g) counts the persons in generation g; generation 0 is counted but never written
            ' out.
            Dim ia(igenmax) As Integer

            For i3 = 0 To igenmax
                ia(i3) = 0
            Next i3
            For i3 = 0 To OFB.iAnzP - 1
                ia(ax(i3)) += 1
            Next i3

            ' A value of 0 in nudAhnGen2 lists every generation.
            If igen12 = 0 Then igen12 = igenmax
            ' aDat holds igenmax first, then "g¤count" up to igen12, then ">igen12¤rest". Example:
            ' igenmax 5, igen12 3, five persons in generation 4 and two in generation 5 give an
            ' extra entry ">3¤7".
            aDat.Add(igenmax)

            For i3 = 1 To igenmax
                If i3 > igen12 Then
                    iend += ia(i3)
                Else
                    aDat.Add(i3 & "¤" & ia(i3))
                End If
            Next i3
            If iend > 0 Then
                aDat.Add(">" & igen12 & "¤" & iend)
            End If

            iPrbCnt += 1 : OFB.prbMain.Value = iPrbCnt
            Application.DoEvents()
        End If

        If OFB.boSrt4Nam Then OFB.sSortP = sSortP_tmp.Clone

        ' This is True whenever there was at least one person, because igenmax is always added in
        ' that case.
        OFB.boSta(29) = (aDat.Count > 0)
    End Sub

    ''' <summary>
    ''' For ancestor number gen, looks up 2·gen and then 2·gen+1 in row 0 of ahn. Each hit goes into
    ''' the next free slot idx, and the walk then recurses into that ancestor's parents first. It
    ''' stops once idx reaches iAnzP, and the recursion depth equals the generation depth.
    ''' </summary>
    Private Sub GetIdxVf(gen As Int64, ByRef idx As Int32)

        If idx <> OFB.iAnzP Then
            Dim i, n As Int32
            For n = 0 To 1
                i = FindLowest_Ahn(0, OFB.iAnzP - 1, n + 2 * gen, 0)
                If i > -1 Then
                    ahn(1, idx) = i
                    idx += 1
                    Call GetIdxVf(n + 2 * gen, idx)
                End If
            Next n
        End If
    End Sub

    ''' <summary>
    ''' Binary search of ahn(Zei, von..bis) for Id, which requires that row to be ascending. It
    ''' returns -1 when Id is absent. CInt rounds .5 to even, but the midpoint still stays between
    ''' von and bis.
    ''' </summary>
    Private Function FindLowest_Ahn(von As Integer, bis As Integer, Id As Int64, Zei As Integer) As Integer
        Dim mitte As Integer
        Dim index As Integer = -1
        While (von <= bis) AndAlso (index = -1)
            mitte = CInt((von + bis) / 2)
            If Id = ahn(Zei, mitte) Then
                index = mitte
            ElseIf Id > ahn(Zei, mitte) Then
                von = mitte + 1
            Else
                bis = mitte - 1
            End If
        End While

        ' After a hit, the search walks back to the first of several equal values, so duplicate
        ' numbers yield the lowest index; index 0 cannot step further back.
        If index > 0 Then
            Do Until ahn(Zei, index) <> ahn(Zei, index - 1)
                index -= 1
                If index = 0 Then Exit Do
            Loop
        End If

        Return index

    End Function

End Class
