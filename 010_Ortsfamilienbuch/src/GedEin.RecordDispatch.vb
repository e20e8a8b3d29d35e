' GEDCOM reader of OFB.exe: the entry used by the data file button, the record dispatchers of
' both passes (data protection pre-pass and main pass) and the small helpers they share.
Partial Public Class GedEin

    Private sGed As String = ""
    Private boDateY(3) As Boolean
    Private iMaxDg, iMaxBezE, iMaxAssI, iMaxAc As Integer
    Private bo1TagsIn As Boolean
    Private a1TagsIn As New ArrayList
    Private ReadOnly a1TagsInStd() As String = {"OCCU", "EDUC", "RELI", "RESI", "TITL", "NATI", "CAST", "DSCR", "PROP", "SSN", "IDNO", "FACT", "EVEN"}
    Private aTag_Skip As New ArrayList
    Private nTag_Skip As Integer
    Private sAdd2Nam(5, 7) As String
    Private bMultBCDB As Byte
    Private boMultBCDB As Boolean
    Private Const bGedDef As Integer = 14
    Private sUnknParShip As String = ""
    Private Const sAdoptedO As String = "adopted;adoptiert;"
    Private Const sBirthO As String = "birth;leiblich;"
    Private Const sUncertainO As String = "uncertain;unsicher;"
    Private Const sFosterO As String = "foster;pflege;"
    Private sAdopted, sBirth, sUncertain, sFoster As String
    Private lCont2 As Integer
    Private Const iSsT As Integer = 69
    Private iNoPar As Integer
    Private boOccuIn, boMultName, boMarNam As Boolean
    Private bMarNam As Byte
    Private bDatFrmO As Integer
    Private bCharset1 As Byte = 9
    Private aNoParI As New ArrayList, aNoParF As New ArrayList, aFam1E As New ArrayList
    Private sGedVers As String = ""
    Private sOutT1TgIa(7), sOutT1TgIe(7), sOutT1TgN(7), sOutT1TgR(7), sOutT1TgS(7) As String
    Private sRecFams As String

    Public Sub New()
        thisYear = Date.Today.Year.ToString
        thisDay = Date.Today.ToString("yyyy.MM.dd")
        iAktJahr = Date.Today.Year
        sFiExtPic = ".jpg.jpeg.png.gif.bmp.tif.tiff"
        aLogDate = New ArrayList : aTagI = New ArrayList : aNamI = New ArrayList : aTagF = New ArrayList : aNamF = New ArrayList
        aTagAsso = New ArrayList : aNamAsso = New ArrayList : aAsso = New ArrayList
        aFam2E = New ArrayList : aFam2Eso = New ArrayList : aTagAllEve = New ArrayList : aNamAllEve = New ArrayList
        aSourRec = New ArrayList : aIndiId = New ArrayList : aIndiIdSo = New ArrayList : aCrop = New ArrayList : aCropCnt = New ArrayList
        aSourU = New ArrayList : aSourUId = New ArrayList : aSourE = New ArrayList : aSourEId = New ArrayList
        aList2Fam = New ArrayList : aTagSkip = New ArrayList : aNoteRec = New ArrayList : aObjeRec = New ArrayList
        aRepoRec = New ArrayList : aLocRec = New ArrayList : aNoteLn = New ArrayList : aObjeLn = New ArrayList
        aRepoLn = New ArrayList : aSourLn = New ArrayList : aLocLn = New ArrayList : aIndiRec = New ArrayList
        aFamRec = New ArrayList : aFamId = New ArrayList : aIndiLn = New ArrayList : aFamLn = New ArrayList
        a1ResnEli = New ArrayList : a1ResnEliLst = New ArrayList : a2ResnEli = New ArrayList
        aNoAnalList = New ArrayList : aNoAnalAnz = New ArrayList : aFamIdSo = New ArrayList
        aEtypeSkip = New ArrayList : aSuppType = New ArrayList
        ReDim sBuff(30) : iMaxBuf = 30
        ReDim sTagDef(14, 2)
        For i As Integer = 0 To 14 : For k As Integer = 0 To 2 : sTagDef(i, k) = "" : Next : Next
        ReDim sAdd1Nam(5, 7)
        For m As Integer = 0 To 5
            For n As Integer = 0 To 7
                sAdd1Nam(m, n) = "" : sAdd2Nam(m, n) = ""
                For k As Integer = 0 To 2 : OFB.sAdd1X(m, n, k) = "" : OFB.sAdd2(m, n, k) = "" : Next
            Next
        Next
        For n As Integer = 0 To 7
            sOutT1TgIa(n) = "" : sOutT1TgIe(n) = "" : sOutT1TgN(n) = "" : sOutT1TgR(n) = "" : sOutT1TgS(n) = ""
            OFB.sSpGpNam(n) = "" : OFB.sSpGpI(n, 0) = "" : OFB.sSpGpI(n, 1) = "" : OFB.sSpGpF(n, 0) = "" : OFB.sSpGpF(n, 1) = ""
        Next
        ReDim sOutT1TgF(7), sOutT1X(7)
        For n As Integer = 0 To 7 : sOutT1TgF(n) = "" : sOutT1X(n) = "" : Next
        ReDim boSsT(iSsT)
        For i As Integer = 0 To iSsT : boSsT(i) = True : Next
        bOut2T = 17 : ReDim sOut2T(bOut2T)
        ReDim boTransRec(4, 4), sOutL(13), sFpMed(14), sFamC(6, 9), idxFamDat(1), iAdoIdHW(1)
        bOutSD = 9 : bOutSU = 6 : bOutSE = 5
        iScSour = 15    ' source texts in the style of chkSourIta (sSc 15, as the source titles)
        ReDim sOutSD(bOutSD + 1), sOutSU(bOutSU + 1), sOutSE(bOutSE + 2), bOutSoD(bOutSD), bOutSoU(bOutSU), bOutSoE(bOutSE)
        ReDim sOutEv(15), sOutEvTg(15), sOutFa(15), sOutFaTg(15)
        ReDim sMedX(4, 10), iMedX(4, 10) : iRecMedXmax = 10
        ReDim sMedBuf(1, 20) : iMaxMedBuf = 20
        ReDim sPlacesName(10)
        sLz = "" : sBezStd = "" : sInetExMsg = "" : sCont2 = "<br>" : sBapm = "CCCC"
        sAdopted = sAdoptedO : sBirth = sBirthO : sUncertain = sUncertainO : sFoster = sFosterO
        sMonG = {} : sDatVG = {} : bMonG = {0} : bDatVG = {0} : iDatV2And = {0} : iDatV2To = {0}
        sPhonInit()
    End Sub

    Private Sub sPhonInit()
        iCrop = {0, 0, 0, 0} : sCropTit = "" : sExid = "" : sRecNSRLO = ""
    End Sub

    ' Reads the GEDCOM file sGedFile with the profile sOgpFile: the job of the data file button.
    ' Opens the log (file name with ".log"), writes the tables of OFB and returns False on error.
    Public Function ReadGedFile() As Boolean
        Dim sLogFile As String = Path.ChangeExtension(sGedFile, ".log")
        OFB.boGedErr = False
        If sGedFile.Length = 0 OrElse Not File.Exists(sGedFile) Then
            OFB.boGedErr = True
            MessageBox.Show(InsDat(lMs(64), 0, "", "", "") & vbCrLf & sGedFile, InsDat(lMb(21), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ReadOgpFile(OFB.sOgpFile)
        oLogFile = New StreamWriter(sLogFile, False, System.Text.Encoding.UTF8)
        oLogFile.WriteLine("OFB, Version " & OFB.PgmVers & " - " & Now)
        oLogFile.WriteLine(InsDat(lMb(37), sGedFile, File.GetLastWriteTime(sGedFile), "", ""))
        If OFB.sOgpFile.Length > 0 Then oLogFile.WriteLine(InsDat(lMb(37), OFB.sOgpFile, If(File.Exists(OFB.sOgpFile), CStr(File.GetLastWriteTime(OFB.sOgpFile)), ""), "", ""))
        oLogFile.WriteLine("")
        boDsListPending = False
        Try
            InitGedProfData2()
            ReadGedData()
            If Not OFB.boGedErr Then
                If OFB.bDs1Typ > 0 Then ModDsDaten()
                If boDsListPending Then WriteDsList()
            End If
        Finally
            oLogFile.WriteLine("") : oLogFile.WriteLine(Now & ": " & lMs(23) & " INDI: " & OFB.iAnzP.ToString("#,##0") & ", FAM: " & OFB.iAnzF.ToString("#,##0"))
            oLogFile.Close()
            OFB.prbMain.Visible = False
            OFB.ButtonEnabled(True)
        End Try
        Return Not OFB.boGedErr
    End Function

    ' The .ogp profile: "Name=value" lines in the order the profile program writes them.
    Private Sub ReadOgpFile(ByVal sFile As String)
        For i As Integer = 0 To 20 : OFB.bGedMeth(i) = 0 : OFB.boGedDef(i) = False : Next
        For i As Integer = 0 To 3 : OFB.boAdopDef(i) = False : OFB.boStdDef(i) = True : OFB.sStdTagSel(i) = "".PadRight(Choose(i + 1, OFB.bIattr, OFB.bIeven, OFB.bFeven, OFB.bLeven), "1"c) : Next
        aTagSkip.Clear()
        For i As Integer = 0 To 14 : sTagDef(i, 0) = "" : sTagDef(i, 1) = "" : sTagDef(i, 2) = "" : Next
        For i As Integer = 0 To 7 : OFB.sSpGpNam(i) = "" : OFB.sSpGpI(i, 0) = "" : OFB.sSpGpI(i, 1) = "" : OFB.sSpGpF(i, 0) = "" : OFB.sSpGpF(i, 1) = "" : OFB.bSgI(i, 0) = 0 : OFB.bSgF(i, 0) = 0 : Next
        If sFile.Length = 0 OrElse Not File.Exists(sFile) Then Exit Sub
        Dim s As String = "", u As String = ""
        For Each line As String In File.ReadAllLines(sFile, System.Text.Encoding.UTF8)
            If line.StartsWith("//") OrElse line.StartsWith(" ") OrElse line.Length = 0 Then Continue For
            SplitNameText(s, u, line, "="c)
            TransOgpData(s, u)
        Next
        OFB.iOgpFileTime = File.GetLastWriteTime(sFile)
        OFB.boOgpOk = True
    End Sub

    ' Record type of the level-0 line in sFrst; starts the buffer with that line.
    Private Function FindRtyp() As Char
        iMaxBuf = 30
        If sBuff.Length <> iMaxBuf Then ReDim sBuff(iMaxBuf)
        sBuff(0) = sFrst : iBuff = 1 : nBuff = iCntGed
        If sFrst Like "0 @*@ INDI*" Then Return "I"c
        If sFrst Like "0 @*@ FAM*" Then Return "F"c
        If sFrst Like "0 @*@ NOTE*" OrElse sFrst Like "0 @*@ SNOTE*" Then Return "N"c
        If sFrst Like "0 @*@ OBJE*" Then Return "O"c
        If sFrst Like "0 @*@ REPO*" Then Return "R"c
        If sFrst Like "0 @*@ SOUR*" Then Return "S"c
        If sFrst Like "0 @*@ _LOC*" Then Return "L"c
        If sFrst.StartsWith("0 TRLR") Then Return "T"c
        If sFrst.StartsWith("0 HEAD") Then Return "H"c
        If sFrst Like "0 @*@ SUBM*" OrElse sFrst Like "0 @*@ SUBN*" Then Return "X"c
        Return "D"c
    End Function

    ' Moves iB past every following line of level cLvl or deeper.
    Private Sub SkipSubLvl(ByVal cLvl As Char, ByRef iB As Integer)
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
        Loop
    End Sub

    ' A tag the reader does not use: counted in the "not analysed" list (unless the profile lists
    ' it to skip) and dropped with its sub-lines. With sAdd the line is logged with that remark.
    Private Sub SkipLogFile(ByVal sTag As String, ByRef iB As Integer, ByVal sLvl As String, Optional ByVal sAdd As String = "")
        If sAdd.Length > 0 Then
            LogWrite(nBuff + iB, xRef, sLvl, sBuff(Math.Min(iB, iBuff - 1)) & sAdd, "-", True, False)
            Exit Sub
        End If
        Dim sRec As String = If(cRtyp = "I"c, "INDI", If(cRtyp = "F"c, "FAM", If(cRtyp = "N"c, "NOTE", If(cRtyp = "S"c, "SOUR", If(cRtyp = "R"c, "REPO", If(cRtyp = "O"c, "OBJE", If(cRtyp = "L"c, "_LOC", "")))))))
        If sTag.StartsWith("0") Then
            AddNoAnalGedErr(sTag)
        Else
            AddNoAnalGedErr("0 " & sRec & "." & If(sLvl.Length > 0 AndAlso sLvl <> sTag, sLvl & ".", "") & sTag)
            If sTag.Length > 0 AndAlso Char.IsDigit(sTag(0)) Then SkipSubLvl(Chr(1 + Asc(sTag(0))), iB)
        End If
    End Sub

    Private Sub SkipLogFileStd(ByVal sLvl As String, ByRef iB As Integer)
        SkipLogFile(sLvl, iB, "", "")
    End Sub

    ' An EVEN/FACT that is not selected (boNoSel) or whose TYPE was dropped: only counted.
    Private Sub SkipLogFileEF(ByVal sLvl As String, ByVal boNoSel As Boolean, ByVal iRec As Integer)
        If boNoSel Then AddNoAnalGedErr("0 FAM." & sLvl)
    End Sub

    ' One log line: "line: xref level -> text". boErr counts it as error, boDate keeps it for the
    ' closing list of dates later than this year.
    Private Sub LogWrite(ByVal iLine As Integer, ByVal sRef As String, ByVal sLvl As String, ByVal sTxt As String,
                         ByVal sMark As String, ByVal boErr As Boolean, ByVal boDate As Boolean)
        Dim s As String = If(iLine > 0, iLine.ToString.PadLeft(7) & ": ", "") & If(sRef.Length > 0, sRef & " ", "") &
                          If(sLvl.Length > 0, sLvl & " " & sMark & "> ", "") & sTxt
        If boDate Then aLogDate.Add(s) : Exit Sub
        If oLogFile Is Nothing Then Exit Sub
        If OFB.iLogG + OFB.kLogG = 0 Then oLogFile.WriteLine(vbCrLf & lMs(28) & "-".PadRight(90, "-"c))
        oLogFile.WriteLine(s)
        If boErr Then OFB.iLogG += 1 Else OFB.kLogG += 1
    End Sub

    ' Skip tags of the profile that end in "*" match every tag starting with the part before it.
    Private Function Tag_Skip(ByVal sTag As String) As Boolean
        For i As Integer = 0 To aTag_Skip.Count - 1
            If sTag.StartsWith(CStr(aTag_Skip(i)).TrimEnd("*"c)) Then Return True
        Next
        Return False
    End Function

    ' Keeps the referenced NOTE/SOUR/REPO/_LOC/OBJE id for the record's index lists.
    Private Sub GetRecordIds(ByVal att As String)
        If att.StartsWith("@") AndAlso sRecNSRLO.IndexOf("¤" & att) < 0 Then sRecNSRLO &= "¤" & att
    End Sub

    ' Special group i: "level-1 tag;level-2 tag;name"; grpSpGp (sGed) says person (0-7) or family (8-15).
    Private Sub TransSpGrp(ByVal u As String, ByVal i As Integer)
        Dim f() As String = (u & ";;").Split(";"c)
        OFB.sSpGpNam(i) = f(2)
        Dim s0 As String = If(f(0).Length > 0, "1 " & f(0), ""), s1 As String = If(f(1).Length > 0, "2 " & f(1), "")
        If sGed.Length > i AndAlso sGed(i) = "1"c Then OFB.sSpGpI(i, 0) = s0 : OFB.sSpGpI(i, 1) = s1
        If sGed.Length > 8 + i AndAlso sGed(8 + i) = "1"c Then OFB.sSpGpF(i, 0) = s0 : OFB.sSpGpF(i, 1) = s1
    End Sub

    ' Additional level-1 tags of group grp: "tag;name;tag;name;..." (8 pairs).
    Private Sub TransAdd1Tags(ByVal u As String, ByRef sTg() As String, ByVal grp As Integer)
        Dim f() As String = (u & ";;;;;;;;;;;;;;;;").Split(";"c)
        For n As Integer = 0 To 7
            sTg(n) = f(2 * n).Trim
            OFB.sAdd1X(grp, n, 0) = If(sTg(n).Length > 0, "1 " & sTg(n), "")
            OFB.sAdd1X(grp, n, 1) = ""
            OFB.sAdd1X(grp, n, 2) = If(sTg(n).Length > 0, sTg(n).Substring(0, 1), "")
            sAdd1Nam(grp, n) = f(2 * n + 1).Trim
        Next
    End Sub

    ' Additional level-2 tags of group grp: "tag;name;..." (8 pairs).
    Private Sub TransAdd2Tags(ByVal u As String, ByVal grp As Integer)
        Dim f() As String = (u & ";;;;;;;;;;;;;;;;").Split(";"c)
        For n As Integer = 0 To 7
            OFB.sAdd2(grp, n, 0) = If(f(2 * n).Trim.Length > 0, "2 " & f(2 * n).Trim, "")
            OFB.sAdd2(grp, n, 1) = "" : OFB.sAdd2(grp, n, 2) = ""
            sAdd2Nam(grp, n) = f(2 * n + 1).Trim
        Next
    End Sub

    ' Puts the label in front of collected source (2) or note (3) texts of a sub-level and the
    ' closing mark behind them.
    Private Sub Complete_sOut2T(ByVal k As Integer, ByVal sNamX As String, ByVal sEnd As String)
        Dim s As String = sOut2T(k)
        If s.StartsWith(", ") Then s = s.Substring(2)
        sOut2T(k) = ", " & sNamX & s & sEnd
    End Sub

    ' Places of events (cTyp I/F) and residences (A/W) for the place selection and index.
    Private Sub GetEvenResiLoc(ByVal att As String, ByVal cTyp As Char)
        If att.Length = 0 Then Exit Sub
        Select Case cTyp
            Case "I"c : AddOrt(OFB.sEvOrtI, OFB.iRecId, att)
            Case "F"c : AddOrt(OFB.sEvOrtF, OFB.iRecFd, att)
            Case "A"c : AddOrt(OFB.sResiOrtI, OFB.iRecId, att)
            Case "W"c : AddOrt(OFB.sResiOrtF, OFB.iRecFd, att)
        End Select
    End Sub

    Private Shared Sub AddOrt(ByVal s(,) As String, ByVal idx As Integer, ByVal att As String)
        If s Is Nothing OrElse idx > s.GetUpperBound(1) Then Exit Sub
        If s(0, idx) Is Nothing Then s(0, idx) = ""
        If ("¤" & s(0, idx) & "¤").IndexOf("¤" & att & "¤") < 0 Then s(0, idx) &= If(s(0, idx).Length > 0, "¤", "") & att
    End Sub

    ' Places of a person (I) or family (F), "¤a¤b¤", kept for the map links of the places section.
    Private Sub Prep_sPlacesI(ByVal att As String, ByVal sLvl As String, ByVal iCol As Integer)
        If OFB.sPlI Is Nothing OrElse OFB.iRecId > OFB.sPlI.GetUpperBound(1) Then Exit Sub
        If att <> "" AndAlso ("¤" & OFB.sPlI(0, OFB.iRecId)).IndexOf("¤" & att & "¤") < 0 Then OFB.sPlI(0, OFB.iRecId) = If(OFB.sPlI(0, OFB.iRecId), "¤") & att & "¤"
    End Sub

    Private Sub Prep_sPlacesF(ByVal att As String, ByVal sLvl As String, ByVal iCol As Integer)
        If OFB.sPlF Is Nothing OrElse OFB.iRecFd > OFB.sPlF.GetUpperBound(1) Then Exit Sub
        If att <> "" AndAlso ("¤" & OFB.sPlF(0, OFB.iRecFd)).IndexOf("¤" & att & "¤") < 0 Then OFB.sPlF(0, OFB.iRecFd) = If(OFB.sPlF(0, OFB.iRecFd), "¤") & att & "¤"
    End Sub

    ' Codes of the naming definition (aSoCoAlt -> aSoCoNeu) replaced by their texts; with boTr the
    ' tags of events are translated as well.
    Private Function CodeRename(ByVal sTxt As String, ByVal boTr As Boolean) As String
        Dim i As Integer = OFB.aSoCoAlt.IndexOf(sTxt)
        If i > -1 Then Return CStr(OFB.aSoCoNeu(i))
        If boTr Then
            i = aTagAllEve.BinarySearch(sTxt)
            If i >= 0 AndAlso CStr(aNamAllEve(i)).Length > 0 Then Return CStr(aNamAllEve(i))
        End If
        Return sTxt
    End Function

    ' Name of an EXID type from the naming list sExidTypeNam ("type;name"); dMatch tells a hit.
    Private Function ExidTypeRename(ByVal sId As String, ByVal boTr As Boolean, ByRef dMatch As Boolean) As String
        dMatch = False
        If OFB.sExidTypeNam Is Nothing Then Return ""
        For Each s As String In OFB.sExidTypeNam
            Dim p As Integer = If(s, "").IndexOf(";")
            If p > 0 AndAlso sId.StartsWith(s.Substring(0, p)) Then dMatch = True : Return s.Substring(p + 1)
        Next
        Return ""
    End Function

    ' Two one-digit relation codes (father, mother) to the two-character family type.
    Private Shared Function BuildRelaTypeLH(ByVal sH As String, ByVal sW As String) As String
        Return If(sH.Length > 0, sH.Substring(0, 1), "9") & If(sW.Length > 0, sW.Substring(0, 1), "9")
    End Function

    ' Relation of a child to a parent from the pedigree text: 1 birth, 2 adopted, 3 uncertain,
    ' 4 foster, 0 unknown text.
    Private Function GetRelChil2HusbWife(ByVal sPed As String) As Char
        If sPed.Length = 0 Then Return "9"c
        If (";" & sBirth).IndexOf(";" & sPed & ";") > -1 Then Return "1"c
        If (";" & sAdopted).IndexOf(";" & sPed & ";") > -1 Then Return "2"c
        If (";" & sUncertain).IndexOf(";" & sPed & ";") > -1 Then Return "3"c
        If (";" & sFoster).IndexOf(";" & sPed & ";") > -1 Then Return "4"c
        Return "0"c
    End Function

    ' OBJE reference of a source citation: the title or file of the object record.
    Private Sub GetSubLvlO_S(ByVal cLvl As Char, ByVal s1 As String, ByVal s2 As String, ByRef iB As Integer, ByRef dat As String)
        If s2.StartsWith("@") Then
            GetSubLvlObjeLink(Chr(1 + Asc(cLvl)), s1, iB, False, "S"c)
            Dim iObj As Integer = OFB.aObjeId.IndexOf(s2)
            If iObj > -1 Then dat &= If(OFB.sObr(1, iObj).Length > 0, OFB.sObr(1, iObj), Path.GetFileName(OFB.sObr(2, iObj)))
            GetRecordIds(s2)
        Else
            GetSubLvlObje(Chr(1 + Asc(cLvl)), s1, iB, dat, "X"c)
        End If
    End Sub

    ' Embedded (inline) note: the text branch of GetSubLvlNote.
    Private Sub GetSubLvlNoteEmb(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer,
                                 ByVal sT As String, ByRef dat As String, Optional ByVal iRecTyp As Integer = 9,
                                 Optional ByVal nam As String = "", Optional ByVal nam2 As String = "")
        GetSubLvlNote(cLvl, sLvl, att, iB, sT, dat, iRecTyp, nam, nam2)
    End Sub

    ' ASSO of a person: the associated person with role, note and source, kept in sAssI/iAssI
    ' for the relation table (TransAss2BeziehungI).
    Private Sub GetSubLvlAssoI(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer, ByVal idx As Integer,
                               Optional ByVal boSel As Boolean = True, Optional ByVal sEve As String = "", Optional ByVal typ As Integer = 9)
        Dim sTg As String = "", sAt As String = "", sRole As String = "", sNote As String = "", s As String
        Dim boVoid As Boolean = (att = "@VOID@")
        If Not (boVoid OrElse OFB.aRecIds.BinarySearch(att) >= 0) Then
            SkipLogFile(sLvl, iB, sEve, InsDat(lMs(71), att, "", "", ""))
            SkipSubLvl(cLvl, iB) : Exit Sub
        End If
        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(sTg, sAt, sBuff(iB))
            If sTg.EndsWith(" RELA") Then sTg = sTg.Replace("RELA", "ROLE")
            Select Case sTg
                Case sTagDef(idx, 1), cLvl & " ROLE" : sRole = sAt
                Case cLvl & " NOTE", cLvl & " SNOTE"
                    s = "" : GetSubLvlNote(Chr(1 + Asc(cLvl)), sTg, sAt, iB, ", ", s, 9, OFB.sNam(28), OFB.sNamNo(4)) : sNote &= s
                Case cLvl & " SOUR"
                    s = "" : GetSubLvlSour(Chr(1 + Asc(cLvl)), sTg, sAt, iB, ", ", s, 9, OFB.sNam(29), OFB.sNamSo(4)) : sNote &= s
                Case Else : SkipLogFile(sTg, iB, sLvl, "")
            End Select
        End While
        If Not (OFB.boWeiBez AndAlso boSel) OrElse boVoid Then Exit Sub
        If iRecAssI > iMaxAssI Then iMaxAssI += OFB.E100 : ReDim Preserve sAssI(4, iMaxAssI), iAssI(2, iMaxAssI)
        iAssI(0, iRecAssI) = OFB.iRecId + 1 : iAssI(1, iRecAssI) = 0 : iAssI(2, iRecAssI) = typ
        sAssI(0, iRecAssI) = If(sRole.Length > 0, sRole, sLvl.Substring(2))
        sAssI(1, iRecAssI) = If(sEve.Length > 0, OFB.lOu(70) & TagNameTrans(sEve.Substring(2)), "")
        sAssI(2, iRecAssI) = att : sAssI(3, iRecAssI) = sNote : sAssI(4, iRecAssI) = ""
        iRecAssI += 1
    End Sub

    ' Marriage (typ 4) or divorce (typ 5): date, place and the further level-2 data.
    Private Sub GetSubLvlMD(ByVal cLvl As Char, ByVal sLvl As String, ByVal typ As Integer, ByRef iB As Integer)
        Dim s1 As String = "", s2 As String = "", sX As String = "", m As String = ""
        Dim i2 As Integer = If(typ = 4, 0, 3)
        For k As Integer = 0 To bOut2T - 1 : sOut2T(k) = "" : Next
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            Select Case s1
                Case cLvl & " DATE"
                    If OFB.sDaF(i2, OFB.iRecFd) = "0000.00.00" OrElse OFB.sDaF(i2, OFB.iRecFd) = "" Then BuildDateEP(s2, typ, sLvl, iB)
                Case cLvl & " PLAC"
                    If OFB.sDaF(i2 + 1, OFB.iRecFd) = "" Then
                        If OFB.boPlaces(0) Then Prep_sPlacesF(s2, sLvl, 19)
                        OFB.sDaF(i2 + 1, OFB.iRecFd) = BuildPlac(s2, "F"c)
                        GetSubLvlPlac(Chr(1 + Asc(cLvl)), s1, iB, sX, 9)
                    Else
                        SkipSubLvl(Chr(1 + Asc(cLvl)), iB)
                    End If
                Case cLvl & " HUSB", cLvl & " WIFE"
                    If boSsT(8) Then BuildAge(iB, sLvl, s1) Else SkipSubLvl(Chr(1 + Asc(cLvl)), iB)
                Case cLvl & " OBJE"
                    GetSubLvlO_IF(cLvl, s1, s2, iB, m, "F"c)
                Case cLvl & " ASSO", sTagDef(8, 0) : GetSubLvlAssoF("3"c, s1, s2, iB, 8, boSsT(21), sLvl, typ)
                Case Else
                    ' Profile definition 5, method 3: MARR with the TYPE line marks a non-marital union.
                    If sBuff(iB) = sTagDef(5, 1) Then bFstat = 2
                    GetSubLvl2Base(sLvl, s1, s2, iB, "F"c, "G"c, 3, OFB.boDaF(2, OFB.iRecFd))
            End Select
        Loop
        Dim sRest As String = sX
        If sOut2T(2).Length > 2 Then Complete_sOut2T(2, OFB.sNam(29), OFB.sNamSo(4))
        If sOut2T(3).Length > 2 Then Complete_sOut2T(3, OFB.sNam(28), OFB.sNamNo(4))
        Trans2Tag2Dat(sRest)
        If m.Length > 0 Then sRest &= If(DfOpt.chkNewLineMed.Checked, "", ", ") & m
        ' Further data of marriage (10) or divorce (11) follow its date and place.
        If sRest.StartsWith(", ") Then sRest = sRest.Substring(2)
        If sRest.Length > 0 Then OFB.sDaF(10 + i2 \ 3, OFB.iRecFd) &= sRest
    End Sub

    ' Further marriages of the same family (multiple MARR): date and place become extra text.
    Private Sub GetSubLvlMD2(ByVal cLvl As Char, ByVal sLvl As String, ByVal typ As Integer, ByRef iB As Integer)
        Dim s1 As String = "", s2 As String = "", sT As String = ""
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            Select Case s1
                Case cLvl & " DATE" : sT &= BuildDateGP(s2, OFB.boDaF(2, OFB.iRecFd), sLvl, iB, " ")
                Case cLvl & " PLAC" : sT &= " " & BuildPlac(s2, "F"c)
                Case Else : SkipLogFile(s1, iB, sLvl, "")
            End Select
        Loop
        If sT.Trim.Length > 0 Then OFB.sDaF(10, OFB.iRecFd) &= If(OFB.sDaF(10, OFB.iRecFd).Length > 0, OFB.sTrE, "") & sT.Trim
    End Sub

    ' Data protection pass, CHIL of a family: marks the child of a protected family.
    Private Sub GetSubLvlChilDs(ByVal cLvl As Char, ByVal s1 As String, ByVal s2 As String, ByRef iB As Integer)
        SkipSubLvl(cLvl, iB)
    End Sub

    ' Linked object record iObj for the person (I) or family (F), or as link text (X).
    Private Sub GetObjeRecDatFIX(ByVal cLvl As Char, ByVal cTyp As Char, ByVal iObj As Integer, ByRef medi As String, ByVal boPrim As Boolean)
        If Not OFB.boMedAus Then Exit Sub
        Dim fn As String = OFB.sObr(2, iObj)
        If fn.Length = 0 Then Exit Sub
        boFot = IsObjeFoto(fn, OFB.sObr(3, iObj) = "URL")
        boInet = IsObjeInet(fn, OFB.sObr(3, iObj) = "URL")
        If cLvl > "1"c Then CheckMedLinkTyp(cTyp)
        Dim tit As String = If(sCropTit.Length > 0, sCropTit, OFB.sObr(1, iObj))
        Select Case cTyp
            Case "I"c : TransObje2MedX(cLvl, boPrim, OFB.iRecId + 1, fn, tit, OFB.sObr(0, iObj), OFB.sObr(3, iObj), OFB.sObr(5, iObj))
            Case "F"c : TransObje2MedX(cLvl, boPrim, OFB.iRecFd + 1, fn, tit, OFB.sObr(0, iObj), OFB.sObr(3, iObj), OFB.sObr(5, iObj))
            Case Else : medi &= If(DfOpt.chkNewLineMed.Checked, "<br>", If(medi.Length > 0, ", ", "")) & AusO.BuildObjeLink(fn, tit, OFB.sObr(0, iObj), OFB.sObr(3, iObj), boInet)
        End Select
    End Sub

    ' "  [given /surname/ *date]" of the current INDI buffer for log lines; the date only with boLogBirtOut.
    Private Function FindName() As String
        Dim s1 As String = "", s2 As String = ""
        For x As Integer = 1 To iBuff - 1
            If s1 = "" AndAlso sBuff(x).StartsWith("1 NAME ") Then s1 = sBuff(x).Substring(7)
            If s2 = "" AndAlso OFB.boLogBirtOut AndAlso (sBuff(x).StartsWith("1 BIRT") OrElse sBuff(x).StartsWith("1 CHR")) AndAlso x + 1 < iBuff AndAlso sBuff(x + 1).StartsWith("2 DATE ") Then s2 = " *" & sBuff(x + 1).Substring(7)
        Next
        Return If(s1 & s2 = "", "", "  [" & s1 & s2 & "]")
    End Function

    ' Ids that stand twice stop the reading (the tables are addressed by id).
    Private Sub CheckDuplicateId()
        Dim lst() As ArrayList = {aIndiId, aFamId, OFB.aNoteId, OFB.aSourId, OFB.aRepoId, OFB.aObjeId, OFB.aLocId}
        Dim sDup As String = ""
        For Each a As ArrayList In lst
            Dim b As ArrayList = CType(a.Clone, ArrayList) : b.Sort()
            For i As Integer = 1 To b.Count - 1
                If CStr(b(i)) = CStr(b(i - 1)) Then sDup &= If(sDup.Length > 0, ", ", "") & CStr(b(i))
            Next
        Next
        If sDup.Length > 0 Then
            OFB.boGedErr = True
            oLogFile.WriteLine(vbCrLf & lMs(28) & "-".PadRight(90, "-"c))
            oLogFile.WriteLine(InsDat(lMs(303), sDup, "", "", ""))
            OFB.WriteTss(InsDat(lMs(303), sDup, "", "", ""))
            MessageBox.Show(InsDat(lMs(303), sDup, "", "", ""), InsDat(lMb(21), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ' Persons without SEX (or U) are listed in the log; the reading goes on.
    Private Sub CheckSex()
        Dim sLst As String = "", n As Integer = 0
        For i As Integer = 0 To OFB.iAnzP - 1
            If OFB.sDaI(19, i) <> "M" AndAlso OFB.sDaI(19, i) <> "F" Then
                n += 1 : sLst &= vbCrLf & "   @" & OFB.sDaI(26, i) & "@ " & OFB.sDaI(0, i) & " " & OFB.sDaI(1, i)
            End If
        Next
        If n > 0 Then oLogFile.WriteLine(vbCrLf & InsDat(lMs(304), n, "", "", "") & sLst)
    End Sub

    ' Cross references after both passes: families of a person (49), children (53), parents'
    ' families (54), marriage dates of a person (66, for the person selection), children of a family (F17),
    ' relation tables and last living dates.
    Private Sub CompleteRecs()
        Dim i, j, c As Integer
        For i = 0 To OFB.iAnzP - 1
            OFB.sDaI(49, i) = "" : OFB.sDaI(53, i) = "" : OFB.sDaI(54, i) = "" : OFB.sDaI(66, i) = ""
        Next
        For j = 0 To OFB.iRecFd - 1
            For m As Integer = 1 To 2
                If OFB.iDaF(m, j) > 0 Then AddIdx(OFB.sDaI(49, OFB.iDaF(m, j) - 1), j) : OFB.sDaI(66, OFB.iDaF(m, j) - 1) &= "¤" & OFB.sDaF(0, j)
            Next
            If OFB.sDaF(17, j).Length > 0 Then
                For Each s As String In OFB.sDaF(17, j).Split("¤"c)
                    c = CInt(s)
                    AddIdx(OFB.sDaI(54, c), j)
                    For m As Integer = 1 To 2
                        If OFB.iDaF(m, j) > 0 Then AddIdx(OFB.sDaI(53, OFB.iDaF(m, j) - 1), c)
                    Next
                Next
            End If
            ' Latest living date of the family to both partners.
            If OFB.iDaF(1, j) > 0 Then GetLastDateF2I(j, 1)
            If OFB.iDaF(2, j) > 0 Then GetLastDateF2I(j, 2)
        Next
        For i = 0 To OFB.iAnzP - 1 : GetLastDateI(i) : Next
        ' Profile "Nachname des Partners": a wife without a married name takes the surname of the
        ' husband of her first or (bMarNam 1) last family by date of marriage (none: last), as SelectPartner orders them.
        For i = 0 To If(boMarNam, OFB.iAnzP - 1, -1)
            c = -1
            Dim d As String = ""
            For Each s As String In If(OFB.sDaI(2, i).Length > 0, "", OFB.sDaI(49, i)).Split("¤"c)
                Dim k As String = If(s.Length = 0 OrElse OFB.sDaF(0, CInt(s)) = "0000.00.00", "9999.99.99", OFB.sDaF(0, CInt(s)))
                If s.Length > 0 AndAlso OFB.iDaF(2, CInt(s)) = i + 1 AndAlso OFB.iDaF(1, CInt(s)) > 0 AndAlso (c < 0 OrElse If(bMarNam = 1, k >= d, k < d)) Then c = OFB.iDaF(1, CInt(s)) - 1 : d = k
            Next
            If c >= 0 Then OFB.sDaI(2, i) = OFB.sDaI(1, c)
        Next
        If iRecAssI > 0 Then TransAss2BeziehungI()
        If iRecAssF > 0 Then TransAss2BeziehungF()
        If iRecEvnI > 0 AndAlso iRecBezE > 0 Then TransEvn2BeziehungI()
        If iRecEvnF > 0 AndAlso iRecBezE > 0 Then TransEvn2BeziehungF()
        ' The writer looks up adoptions and child-parent relations by person (column 0); column 3 keeps the text row.
        If OFB.iRecAdo > 1 Then Base.SortInt_2Z(OFB.iAdo, 0, OFB.iRecAdo - 1, 0, 3, True)
        If OFB.iRecKiEl > 1 Then Base.SortInt_2Z(OFB.iKiEl, 0, OFB.iRecKiEl - 1, 0, 3, True)
        OFB.StatWrite(InsDat(lMs(305), OFB.iAnzP.ToString("#,##0"), OFB.iAnzF.ToString("#,##0"), "", ""))
    End Sub

    ' Family ASSO (sAssF/iAssF) into the family relation table, laid out as TransAss2BeziehungI does.
    Private Sub TransAss2BeziehungF()
        Dim n As Integer = iRecAssF - 1
        ReDim OFB.sBeF(2, n), OFB.iBeF(2, n), OFB.bBeF(1, n)
        For j As Integer = 0 To n
            Dim i As Integer = aIndiId.IndexOf(sAssF(2, j))
            OFB.iBeF(0, j) = iAssF(0, j) : OFB.iBeF(1, j) = If(i > -1, OFB.iDaI(0, i), 0)
            OFB.bBeF(0, j) = iAssF(2, j) : OFB.bBeF(1, j) = If(sAssF(2, j) = "@VOID@", 1, 0)
            OFB.sBeF(0, j) = sAssF(0, j) & sAssF(1, j) : OFB.sBeF(1, j) = sAssF(3, j) : OFB.sBeF(2, j) = sAssF(4, j)
        Next
        OFB.iRecBeF = iRecAssF
    End Sub

    Private Shared Sub AddIdx(ByRef s As String, ByVal idx As Integer)
        If ("¤" & s & "¤").IndexOf("¤" & idx & "¤") < 0 Then s &= If(s.Length > 0, "¤", "") & idx
    End Sub

    ' Data protection pass: spouse numbers of the families to their children.
    Private Sub CompleteRecsDs()
        For j As Integer = 0 To OFB.iRecFd - 1
            If OFB.iDaF(1, j) > 0 AndAlso OFB.iDaF(2, j) > 0 Then AddIdx(OFB.sDaI(68, OFB.iDaF(1, j) - 1), j) : AddIdx(OFB.sDaI(68, OFB.iDaF(2, j) - 1), j)
        Next
    End Sub

    ' Data protection: dates against the limits per person and family, then the marks of the
    ' records and removal of the persons and families with mark 4.
    Private Sub CheckDatenschutzIF()
        For i As Integer = 0 To OFB.iRecId - 1
            CheckDatenschutzI(i)
            OFB.boDaI(0, i) = OFB.boDaI(2, i) OrElse OFB.boDaI(3, i) OrElse OFB.bDaI(8, i) > 0
        Next
        For j As Integer = 0 To OFB.iRecFd - 1
            CheckDatenschutzF(j)
            Dim bo As Boolean = OFB.boDaF(4, j) OrElse OFB.boDaF(3, j)
            For m As Integer = 1 To 2
                If OFB.iDaF(m, j) > 0 Then bo = bo OrElse OFB.boDaI(0, OFB.iDaF(m, j) - 1)
            Next
            OFB.boDaF(2, j) = bo
        Next
        CheckDatenschutzIF_PrepRec()
    End Sub

    ' Data protection pass over one INDI: names, the four life dates, the protection mark of the
    ' profile and the FAMC details (sDaI 62).
    Private Sub PrepRecIndiDsData()
        Dim sTag As String = "", att As String = ""
        Dim boName As Boolean = True
        For k As Integer = 0 To 73 : OFB.sDaI(k, OFB.iRecId) = "" : Next
        For Each k As Integer In {3, 6, 9, 12} : OFB.sDaI(k, OFB.iRecId) = "0000.00.00" : Next
        For k As Integer = 0 To 9 : OFB.bDaI(k, OFB.iRecId) = 0 : Next
        OFB.iDaI(0, OFB.iRecId) = OFB.iRecId + 1 : OFB.iDaI(1, OFB.iRecId) = 0 : OFB.iDaI(2, OFB.iRecId) = 0
        Init_sFamC()
        Dim i As Integer = 1
        While i < iBuff
            SplitTagMerkmal(sTag, att, sBuff(i))
            Select Case sTag
                Case "1 NAME" : If boName Then BuildNameDs(att) : boName = False
                    SkipSubLvl("2"c, i)
                Case "1 BIRT" : GetSubLvlBCDBMds("2"c, 0, i)
                Case "1 CHR", sBapm : GetSubLvlBCDBMds("2"c, 1, i)
                Case "1 DEAT" : GetSubLvlBCDBMds("2"c, 2, i)
                Case "1 BURI" : GetSubLvlBCDBMds("2"c, 3, i)
                Case "1 FAMC" : GetSubLvlFamCds("2"c, att, i)
                Case "1 EVEN" : If OFB.bGedMeth(12) >= 2 AndAlso OFB.bGedMeth(12) <= 4 Then GetSubLvlEvenIds("2"c, att, i) Else SkipSubLvl("2"c, i)
                Case Else
                    If OFB.bGedMeth(12) = 1 AndAlso sTag = sTagDef(12, 0) AndAlso att >= "1" AndAlso att <= "4" AndAlso att.Length = 1 Then
                        OFB.bDaI(8, OFB.iRecId) = CInt(att)
                    ElseIf OFB.bGedMeth(12) = 5 AndAlso sTag = sTagDef(12, 0) Then
                        GetSubLvlDiversDs("2"c, i)
                    End If
                    SkipSubLvl("2"c, i)
            End Select
            i += 1
        End While
        For c As Integer = 0 To iFamC - 1
            OFB.sDaI(62, OFB.iRecId) &= "¤" & sFamC(0, c) & ";" & sFamC(1, c) & ";" & sFamC(2, c) & ";" & sFamC(3, c) & ";" & sFamC(4, c) & ";" & sFamC(5, c) & ";" & sFamC(6, c)
        Next
    End Sub

    ' Data protection pass over one FAM: partners, children and the marriage date.
    Private Sub PrepRecFamDsData()
        Dim sTag As String = "", att As String = ""
        For k As Integer = 0 To 23 : OFB.sDaF(k, OFB.iRecFd) = "" : Next
        OFB.sDaF(0, OFB.iRecFd) = "0000.00.00" : OFB.sDaF(3, OFB.iRecFd) = "0000.00.00"
        OFB.iDaF(0, OFB.iRecFd) = OFB.iRecFd + 1 : OFB.iDaF(1, OFB.iRecFd) = 0 : OFB.iDaF(2, OFB.iRecFd) = 0
        For k As Integer = 0 To 5 : OFB.bDaF(k, OFB.iRecFd) = 0 : Next
        OFB.sDaF(7, OFB.iRecFd) = xRef.Trim("@"c)
        Dim i As Integer = 1
        While i < iBuff
            SplitTagMerkmal(sTag, att, sBuff(i))
            Select Case sTag
                Case "1 HUSB" : GetSubLvlHWCds("2"c, sTag, att, 1, i)
                Case "1 WIFE" : GetSubLvlHWCds("2"c, sTag, att, 2, i)
                Case "1 CHIL" : GetSubLvlHWCds("2"c, sTag, att, 0, i)
                Case "1 MARR" : GetSubLvlBCDBMds("2"c, 4, i)
                Case "1 DIV" : GetSubLvlBCDBMds("2"c, 5, i)
                Case Else : SkipSubLvl("2"c, i)
            End Select
            i += 1
        End While
    End Sub

    ' Main pass over one INDI: names, life dates and places, the data fields of the entry and
    ' the events, into row iRecId of sDaI/iDaI/bDaI/boDaI.
    Private Sub PrepRecIndiData()
        Dim r As Integer = OFB.iRecId
        Dim sTag As String = "", att As String = "", s As String
        Dim boName As Boolean = True
        Dim boDead As Boolean = False
        For k As Integer = 0 To 73
            If k <> 62 OrElse OFB.bDs1Typ = 0 Then OFB.sDaI(k, r) = ""
        Next
        For Each k As Integer In {3, 6, 9, 12, 64} : OFB.sDaI(k, r) = "0000.00.00" : Next
        For k As Integer = 0 To 7 : OFB.bDaI(k, r) = 0 : Next
        If OFB.bDs1Typ = 0 Then OFB.bDaI(8, r) = 0 : OFB.boDaI(0, r) = False
        OFB.iDaI(0, r) = r + 1
        OFB.sDaI(26, r) = xRef.Trim("@"c)
        sRecNSRLO = "" : iRecMedX = 0
        Dim sEve(2) As String : sEve(0) = "" : sEve(1) = "" : sEve(2) = ""
        ' sFamC takes this pass's FAMC rows (with data protection they are in sDaI 62 already) and the ADOP rows (GetSubLvlAdop).
        Init_sFamC()
        Dim i As Integer = 1
        While i < iBuff
            SplitTagMerkmal(sTag, att, sBuff(i))
            If OFB.bAnzSoTag > 0 AndAlso (sTag = OFB.sSrtDef(0) OrElse sBuff(i).ToUpper = OFB.sSrtDef(0)) Then GetSubLvlSrtDat("2"c, att, i)
            If IsMarrName(sTag, i) Then OFB.sDaI(2, r) = CStr(BuildMarrName(If(att.Contains("/"), att.Split("/"c)(1), att))) : SkipSubLvl("2"c, i) : i += 1 : Continue While
            If AddDefTyp(sTag, att, i) Then i += 1 : Continue While
            ' A standard tag deselected in the profile (aTagSkip, Fill_aTagSkip) and not chosen for persons is not read.
            If aTagSkip.IndexOf(sTag) >= 0 AndAlso aTagI.BinarySearch(sTag.Substring(2)) < 0 Then SkipSubLvl("2"c, i) : i += 1 : Continue While
            Select Case sTag
                Case "1 NAME"
                    If boName Then
                        BuildName(att) : boName = False
                        GetSubLvlName("2"c, sTag, i)
                    Else
                        s = CStr(BuildMarrName(att.Replace("/", "").Trim))
                        If s.Length > 0 AndAlso boMultName Then OFB.sDaI(58, r) &= " (" & s & ")"
                        SkipSubLvl("2"c, i)
                    End If
                Case "1 SEX" : OFB.sDaI(19, r) = If(att.Length > 0, att.Substring(0, 1).ToUpper, "U")
                Case "1 BIRT" : GetSubLvlEventBCDB(0, sTag, i)
                Case "1 CHR", sBapm : If OFB.sDaI(6, r) = "0000.00.00" AndAlso OFB.sDaI(7, r) = "" Then GetSubLvlEventBCDB(1, sTag, i) Else SkipSubLvl("2"c, i)
                Case "1 DEAT" : boDead = True : GetSubLvlEventBCDB(2, sTag, i)
                Case "1 BURI" : boDead = True : GetSubLvlEventBCDB(3, sTag, i)
                Case "1 CREM" : If OFB.sDaI(12, r) = "0000.00.00" AndAlso OFB.sDaI(13, r) = "" Then GetSubLvlEventBCDB(3, sTag, i) Else SkipSubLvl("2"c, i)
                Case "1 OCCU" : AddNo(16, sTag, att, i) : OFB.sDaI(32, r) = If(OFB.sDaI(32, r) = "", att, OFB.sDaI(32, r))
                Case "1 RELI" : AddNo(21, sTag, att, i)
                Case "1 EDUC" : AddNo(22, sTag, att, i)
                Case "1 RESI" : AddResi(18, sTag, att, i, OFB.bGedMeth(7) = 2)
                Case "1 NOTE", "1 SNOTE"
                    s = "" : GetSubLvlNote("2"c, sTag, att, i, ", ", s, 9, "", "")
                    If s.StartsWith(", ") Then s = s.Substring(2)
                    If s.Length > 0 Then OFB.sDaI(17, r) &= If(OFB.sDaI(17, r).Length > 0, "<br>", "") & s
                Case "1 SOUR"
                    s = "" : GetSubLvlSour("2"c, sTag, att, i, ", ", s, 9, "", "")
                    If s.Length > 0 Then OFB.sDaI(23, r) = AddSourSep(s.Substring(If(s.StartsWith(", "), 2, 0)), OFB.sDaI(23, r).Length > 0).Insert(0, OFB.sDaI(23, r))
                Case "1 ADDR"
                    s = "" : GetSubLvlAddr("2"c, sTag, att, i, s)
                    If s.Length > 0 Then OFB.sDaI(25, r) &= If(OFB.sDaI(25, r).Length > 0, ", ", "") & s
                Case "1 PHON", "1 EMAIL", "1 FAX", "1 WWW", "1 URL"
                    s = "" : GetSubLvlAddrPEFW("1"c, sTag, att, i, s)
                    If s.Length > 0 Then OFB.sDaI(25, r) &= If(OFB.sDaI(25, r).Length > 0, ", ", "") & s
                Case "1 REFN" : If OFB.sDaI(15, r) = "" Then OFB.sDaI(15, r) = att
                    SkipSubLvl("2"c, i)
                Case "1 TITL" : OFB.sDaI(72, r) = att : SkipSubLvl("2"c, i)
                Case "1 FAMC" : If OFB.bDs1Typ = 0 Then GetSubLvlFamCds("2"c, att, i) Else SkipSubLvl("2"c, i)
                Case "1 FAMS" : SkipSubLvl("2"c, i)
                Case "1 OBJE" : s = "" : GetSubLvlO_IF("1"c, sTag, att, i, s, "I"c)
                Case "1 ADOP" : GetSubLvlAdop("2"c, sTag, i)
                Case "1 ASSO", "1 _ASSO" : GetSubLvlAssoI("2"c, sTag, att, i, 1, boSsT(21), "", 9)
                Case "1 EXID" : s = "" : GetSubLvlExid("2"c, sTag, att, i, s, "I"c) : OFB.sDaI(15, r) &= If(OFB.sDaI(15, r).Length > 0 AndAlso s.Length > 0, ", ", "") & s
                Case sTagDef(6, 0) : GetSubLvlDivers(sTag, i)
                Case "1 CHAN", "1 _CREAT", "1 CREA", "1 _UID", "1 RIN", "1 UID" : SkipSubLvl("2"c, i)
                Case Else
                    Dim t As String = sTag.Substring(2)
                    Dim g As Integer = TagGroupI(t)
                    If g >= 0 Then
                        s = "" : GetSubLvlStdI("2"c, sTag, att, i, s)
                        If s.Length > 0 Then sEve(g) &= If(sEve(g).Length > 0 AndAlso Not s.StartsWith(OFB.sMuE), OFB.sMuE, "") & s
                    ElseIf sTag = sTagDef(2, 0) AndAlso sTag.Length > 0 Then
                        AddDef(20, 2, sTag, att, i)
                    ElseIf sTag = sTagDef(14, 0) AndAlso sTag.Length > 0 Then
                        AddDef(70, 14, sTag, att, i)
                    ElseIf sTag = sTagDef(3, 0) AndAlso sTag.Length > 0 Then
                        AddResi(18, sTag, att, i)
                    ElseIf sTag = sTagDef(0, 0) AndAlso sTag.Length > 0 Then
                        OFB.sDaI(15, r) = att : SkipSubLvl("2"c, i)
                    ElseIf IsSpGrp(sTag, OFB.bSgI, OFB.sSpGpI, 1) Then
                        GetSubLvlSpGrpI("2"c, sTag, att, 1, i, OFB.bSgI, OFB.sSpGpI, OFB.sSpGpNam, r)
                    Else
                        SkipLogFile(sTag, i, "", "")
                    End If
            End Select
            i += 1
        End While
        ' Events (29), attributes (30) and LDS ordinances (31) of the person
        OFB.sDaI(29, r) = sEve(0) : OFB.sDaI(30, r) = sEve(1) : OFB.sDaI(31, r) = sEve(2)
        If OFB.bSrtStdIdx > 0 Then OFB.sDaI(32, r) = OFB.sDaI(OFB.bSrtStdIdx, r) ' standard field as special sort field
        If OFB.sDaI(1, r).Length = 0 AndAlso OFB.sDaI(0, r).Length = 0 Then OFB.sDaI(0, r) = ""
        If OFB.sDaI(19, r) = "" Then OFB.sDaI(19, r) = "U"
        OFB.sDaI(63, r) = OFB.sDaI(19, r)
        ' boDaI(4): the person is dead (DEAT or BURI present), also without a date
        OFB.boDaI(4, r) = boDead
        For c As Integer = 0 To iFamC - 1
            OFB.sDaI(62, r) &= "¤" & sFamC(0, c) & ";" & sFamC(1, c) & ";" & sFamC(2, c) & ";" & sFamC(3, c) & ";" & sFamC(4, c) & ";" & sFamC(5, c) & ";" & sFamC(6, c)
        Next
        OFB.sDaI(61, r) = sRecNSRLO.TrimStart("¤"c)
        If iRecMedX > 0 Then TransObjeMedX2IF("I"c)
    End Sub

    ' True when sTag is the level-1 tag of a special group of kind grp (bSgI/bSgF, GedEin.TagProfileInit.vb).
    Private Function IsSpGrp(ByVal sTag As String, ByVal bSg(,) As Integer, ByVal sTdef(,) As String, ByVal grp As Integer) As Boolean
        For j As Integer = 0 To 7
            If bSg(j, 0) = grp AndAlso sTdef(j, 0) = sTag Then Return True
        Next
        Return False
    End Function

    ' 0 events, 1 attributes, 2 LDS ordinances of the selected person tags; -1 not selected.
    Private Function TagGroupI(ByVal t As String) As Integer
        If aTagI.BinarySearch(t) < 0 AndAlso CheckAdd1Tag("1 " & t, 0) < 0 AndAlso CheckAdd1Tag("1 " & t, 1) < 0 Then Return -1
        If InList(OFB.sIattr, t) Then Return 1
        If InList(OFB.sLeven, t) Then Return 2
        Return 0
    End Function

    Private Shared Function InList(ByVal arr() As String, ByVal t As String) As Boolean
        If arr Is Nothing Then Return False
        For Each s As String In arr
            If s IsNot Nothing AndAlso (s = t OrElse s.StartsWith(t & ";")) Then Return True
        Next
        Return False
    End Function

    ' A data field with date, note and source (GetSubLvlNo) into column k (AddCol).
    Private Sub AddNo(ByVal k As Integer, ByVal sTag As String, ByVal att As String, ByRef i As Integer)
        Dim s As String = "", v As String = ""
        GetSubLvlNo("2"c, sTag, att, i, s, v, DateY(k))
        AddCol(k, v, s)
    End Sub

    ' A place with address and date (GetSubLvlResi) into column k (AddCol).
    Private Sub AddResi(ByVal k As Integer, ByVal sTag As String, ByVal att As String, ByRef i As Integer, Optional ByVal boAdr As Boolean = False)
        Dim s As String = "", v As String = ""
        GetSubLvlResi("2"c, sTag, att, i, s, boAdr, v, DateY(k))
        AddCol(k, v, s)
    End Sub

    ' The bare value v to column k; the text s with date, notes and sources to the column of the data fields
    ' "Zusatz Beruf/Bürg+Lebensort/Hofname" (16: 40, 18: 37, 20: 38, 70: 71). Religion 21 and education 22 hold s.
    Private Sub AddCol(ByVal k As Integer, ByVal v As String, ByVal s As String)
        Dim r As Integer = OFB.iRecId, z As Integer = Array.IndexOf({16, 18, 20, 70}, k)
        If z >= 0 AndAlso v.Length > 0 Then OFB.sDaI(k, r) &= If(OFB.sDaI(k, r).Length > 0, ", ", "") & v
        If z >= 0 Then k = {40, 37, 38, 71}(z)
        If s.Length > 0 Then OFB.sDaI(k, r) &= If(OFB.sDaI(k, r).Length > 0, OFB.sMuD, "") & s
    End Sub

    ' "Datumformat - nur Jahreszahl" of column k: boDateY 0 education 22, 1 occupation 16, 2 religion 21, 3 living place 18.
    Private Function DateY(ByVal k As Integer) As Boolean
        Dim y As Integer = Array.IndexOf({22, 16, 21, 18}, k)
        Return y >= 0 AndAlso boDateY(y)
    End Function

    ' A profile-defined tag sTagDef(d) into column k: with method 2 (tag and 2 PLAC) its place, else as AddNo.
    Private Sub AddDef(ByVal k As Integer, ByVal d As Integer, ByVal sTag As String, ByVal att As String, ByRef i As Integer)
        If sTagDef(d, 1) <> "2 PLAC" Then AddNo(k, sTag, att, i) Else AddResi(k, sTag, att, i)
    End Sub

    ' An EVEN/FACT (call name: its profile tag) that a profile definition marks by its value and 2 PLAC
    ' (method 3) or by its 2 TYPE (methods 4 and 5, occupation, call name method 3) goes to the column of
    ' the definition's tag method: home place 20, living place 18, farm name 70, occupation 16, call name 55.
    Private Function AddDefTyp(ByVal sTag As String, ByVal att As String, ByRef i As Integer) As Boolean
        Dim typ As String = "", j As Integer = i + 1
        Do While j < iBuff AndAlso sBuff(j)(0) > "1"c AndAlso Not sBuff(j).StartsWith("2 TYPE ") : j += 1 : Loop
        If j < iBuff AndAlso sBuff(j).StartsWith("2 TYPE ") Then typ = sBuff(j).Substring(7).Trim
        Dim d() As Integer = {2, 3, 14, 9, 11}, k() As Integer = {20, 18, 70, 16, 55}
        For n As Integer = 0 To 4
            If sTagDef(d(n), 2).Length > 0 AndAlso If(sTagDef(d(n), 1) = "2 PLAC", att, typ) = sTagDef(d(n), 2) AndAlso
               If(n = 4, sTag = sTagDef(11, 0), sTag = "1 EVEN" OrElse sTag = "1 FACT") Then
                If n = 4 Then OFB.sDaI(55, OFB.iRecId) = att.Replace("/", "").Trim : SkipSubLvl("2"c, i) : Return True
                AddResi(k(n), sTag, If(sTagDef(d(n), 1) = "2 PLAC", "", att), i)
                Return True
            End If
        Next
        Return False
    End Function

    ' Sub-lines of the first NAME: call name, name prefix, nickname, married name, name source,
    ' the profile's additional NAME tags (name addition, column 39).
    Private Sub GetSubLvlName(ByVal cLvl As Char, ByVal sLvl As String, ByRef iB As Integer)
        Dim s1 As String = "", s2 As String = "", s As String
        Dim r As Integer = OFB.iRecId
        For k As Integer = 0 To bOut2T - 1 : sOut2T(k) = "" : Next
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            Select Case s1
                ' Profile name method 2: the prefix texts leave given name and surname for columns 27 and 56.
                Case "2 NPFX" : OFB.sDaI(27, r) = s2 : If OFB.bGedMeth(13) = 2 Then OFB.sDaI(0, r) = CutPfx(OFB.sDaI(0, r), s2)
                Case "2 SPFX" : If OFB.bGedMeth(13) = 2 Then OFB.sDaI(56, r) = s2 : OFB.sDaI(1, r) = CutPfx(OFB.sDaI(1, r), s2)
                Case "2 NICK" : If s2.Length > 0 Then OFB.sDaI(59, r) = " (" & s2 & ")"
                Case "2 _MARNM", "2 _MARN", sTagDef(4, 0) : OFB.sDaI(2, r) = CStr(BuildMarrName(s2.Replace("/", "")))
                Case "2 _RUFNAME", "2 _RUFN" : OFB.sDaI(55, r) = s2
                Case "2 GIVN", "2 SURN", "2 NSFX", "2 TYPE" : SkipSubLvl("3"c, iB)
                Case OFB.sAdd2(1, 0, 0), OFB.sAdd2(1, 1, 0), OFB.sAdd2(1, 2, 0), OFB.sAdd2(1, 3, 0), OFB.sAdd2(1, 4, 0), OFB.sAdd2(1, 5, 0), OFB.sAdd2(1, 6, 0), OFB.sAdd2(1, 7, 0)
                    GetSubLvlAdd2(s1, s2, 1, iB)
                Case "2 SOUR"
                    s = "" : GetSubLvlSour("3"c, s1, s2, iB, ", ", s, 9, "", "")
                    If s.Length > 0 Then OFB.sDaI(23, r) &= s
                Case "2 NOTE", "2 SNOTE"
                    s = "" : GetSubLvlNote("3"c, s1, s2, iB, ", ", s, 9, "", "")
                    If s.StartsWith(", ") Then s = s.Substring(2)
                    If s.Length > 0 Then OFB.sDaI(17, r) &= If(OFB.sDaI(17, r).Length > 0, "<br>", "") & s
                Case Else
                    If s1 = sTagDef(11, 0) AndAlso OFB.bGedMeth(11) = 1 Then
                        OFB.sDaI(55, r) = s2
                    Else
                        SkipLogFile(s1, iB, sLvl, "")
                    End If
            End Select
        Loop
        s = "" : Trans2Tag2Dat(s)
        If s.Length > 0 Then OFB.sDaI(39, r) &= If(OFB.sDaI(39, r).Length > 0, ", ", "") & s.Substring(If(s.StartsWith(", "), 2, 0))
    End Sub

    ' The name without its leading prefix text.
    Private Shared Function CutPfx(ByVal sNam As String, ByVal sPfx As String) As String
        Return If(sPfx.Length > 0 AndAlso sNam.StartsWith(sPfx), sNam.Substring(sPfx.Length).Trim, sNam)
    End Function

    ' Married name of the profile (definition 4) on a level-1 line: method 1 its tag, method 3
    ' EVEN/FACT and method 4 a NAME, each with the profile's TYPE line below.
    Private Function IsMarrName(ByVal sTag As String, ByVal iB As Integer) As Boolean
        If OFB.bGedMeth(4) = 1 Then Return sTag = sTagDef(4, 0)
        If Not If(OFB.bGedMeth(4) = 3, sTag = "1 EVEN" OrElse sTag = "1 FACT", OFB.bGedMeth(4) = 4 AndAlso sTag = "1 NAME") Then Return False
        Return HasSubLine(iB, sTagDef(4, 1))
    End Function

    ' Whether the line s stands among the level-2 lines below line iB.
    Private Function HasSubLine(ByVal iB As Integer, ByVal s As String) As Boolean
        Do While iB < iBuff - 1 AndAlso "2"c <= sBuff(iB + 1)(0)
            iB += 1
            If sBuff(iB) = s Then Return True
        Loop
        Return False
    End Function

    ' Diverse group of the profile (definition 6): "1 <tag>" with "2 TITL" label and "2 NOTE" text
    ' for AusDiverse (sDgI/iDgI).
    Private Sub GetSubLvlDivers(ByVal sLvl As String, ByRef iB As Integer)
        Dim s1 As String = "", s2 As String = "", sT As String = "", sN As String = ""
        Do While iB < iBuff - 1 AndAlso "2"c <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            Select Case s1
                Case "2 TITL" : sT = s2
                Case "2 NOTE", "2 SNOTE" : GetSubLvlNote("3"c, s1, s2, iB, ", ", sN, 9, "", "")
                Case Else : SkipLogFile(s1, iB, sLvl, "")
            End Select
        Loop
        If sT & sN = "" Then Exit Sub
        If OFB.iRecDg > iMaxDg Then iMaxDg += OFB.E100 : ReDim Preserve OFB.sDgI(1, iMaxDg), OFB.iDgI(iMaxDg)
        OFB.iDgI(OFB.iRecDg) = OFB.iRecId + 1 : OFB.sDgI(0, OFB.iRecDg) = sT : OFB.sDgI(1, OFB.iRecDg) = sN.Substring(If(sN.StartsWith(", "), 2, 0))
        OFB.iRecDg += 1
    End Sub

    ' BIRT (0), CHR (1), DEAT (2), BURI (3): date, place, cause and age of death and the further
    ' level-2 data (column 33, 34, 35 or 36).
    Private Sub GetSubLvlEventBCDB(ByVal typ As Integer, ByVal sLvl As String, ByRef iB As Integer)
        Dim r As Integer = OFB.iRecId
        Dim i2 As Integer = 3 + 3 * typ
        Dim s1 As String = "", s2 As String = "", sX As String = "", m As String = ""
        For k As Integer = 0 To bOut2T - 1 : sOut2T(k) = "" : Next
        Do While iB < iBuff - 1 AndAlso "2"c <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            Select Case s1
                Case "2 DATE" : If OFB.sDaI(i2, r) = "0000.00.00" Then BuildDateEP(s2, typ, sLvl, iB) Else SkipSubLvl("3"c, iB)
                Case "2 PLAC"
                    If OFB.sDaI(i2 + 1, r) = "" Then
                        If OFB.boPlaces(0) Then Prep_sPlacesI(s2, sLvl, 26)
                        OFB.sDaI(i2 + 1, r) = BuildPlac(s2, "I"c)
                        GetSubLvlPlac("3"c, s1, iB, sX, 9)
                    Else
                        SkipSubLvl("3"c, iB)
                    End If
                Case "2 CAUS" : If typ = 2 Then OFB.sDaI(24, r) &= If(OFB.sDaI(24, r).Length > 0, ", ", "") & s2
                    SkipSubLvl("3"c, iB)
                Case "2 AGE" : If typ = 2 Then OFB.sDaI(39, r) &= If(OFB.sDaI(39, r).Length > 0, ", ", "") & "(" & s2 & ")"
                    SkipSubLvl("3"c, iB)
                Case "2 OBJE" : GetSubLvlO_IF("2"c, s1, s2, iB, m, "I"c)
                Case "2 ADDR"
                    Dim a As String = "" : GetSubLvlAddr("3"c, s1, s2, iB, a)
                    If a.Length > 0 Then sX &= ", " & a
                Case "2 ASSO", sTagDef(8, 0) : GetSubLvlAssoI("3"c, s1, s2, iB, 8, boSsT(22), sLvl, typ)
                Case Else
                    GetSubLvl2Base(sLvl, s1, s2, iB, "I"c, "B"c, 2, OFB.boDaI(0, r))
            End Select
        Loop
        If sOut2T(2).Length > 2 Then Complete_sOut2T(2, OFB.sNam(29), OFB.sNamSo(4))
        If sOut2T(3).Length > 2 Then Complete_sOut2T(3, OFB.sNam(28), OFB.sNamNo(4))
        sOut2T(0) = "" : sOut2T(7) = ""
        Trans2Tag2Dat(sX)
        If m.Length > 0 Then sX &= If(DfOpt.chkNewLineMed.Checked, "", ", ") & m
        ' Further data of the event (sources, notes, address) follow the date and place (33-36).
        If sX.StartsWith(", ") Then sX = sX.Substring(2)
        OFB.sDaI(33 + typ, r) &= sX
    End Sub

    ' A residence: place, address, date, notes and sources as one text, sVal without date, notes and sources (boY: the
    ' year of the date only); with boAdr (address method 2) the address goes to column 25 (its date and notes stay only with a place).
    Private Sub GetSubLvlResi(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer, ByRef dat As String, Optional ByVal boAdr As Boolean = False, Optional ByRef sVal As String = "", Optional ByVal boY As Boolean = False)
        Dim s1 As String = "", s2 As String = "", sD As String = "", sP As String = att, sA As String = "", sN As String = ""
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            Select Case s1
                Case cLvl & " PLAC"
                    Dim p As String = BuildPlac(s2, "A"c)
                    sP &= If(sP.Length > 0, ", ", "") & p
                    SkipSubLvl(Chr(1 + Asc(cLvl)), iB)
                Case cLvl & " ADDR" : GetSubLvlAddr(Chr(1 + Asc(cLvl)), s1, s2, iB, sA)
                Case cLvl & " PHON", cLvl & " EMAIL", cLvl & " FAX", cLvl & " WWW", cLvl & " URL"
                    Dim x As String = "" : GetSubLvlAddrPEFW(cLvl, s1, s2, iB, x)
                    If x.Length > 0 Then sA &= If(sA.Length > 0, ", ", "") & x
                Case cLvl & " DATE" : sD = BuildDateGP(s2, OFB.boDaI(0, OFB.iRecId), sLvl, iB, " ", boY)
                Case cLvl & " TYPE" : If sLvl <> "1 EVEN" AndAlso sLvl <> "1 FACT" Then SkipLogFile(s1, iB, sLvl, "")
                Case cLvl & " NOTE", cLvl & " SNOTE" ' notes and sources as GetSubLvlNo reads them
                    Dim x As String = "" : GetSubLvlNote(Chr(1 + Asc(cLvl)), s1, s2, iB, ", ", x, 9, OFB.sNam(28), OFB.sNamNo(4)) : If boSsT(9) Then sN &= x
                Case cLvl & " SOUR"
                    Dim x As String = "" : GetSubLvlSour(Chr(1 + Asc(cLvl)), s1, s2, iB, ", ", x, 9, OFB.sNam(29), OFB.sNamSo(4)) : If boSsT(10) Then sN &= x
                Case Else : SkipLogFile(s1, iB, sLvl, "")
            End Select
        Loop
        sD &= sN
        If boAdr AndAlso sA.Length > 0 Then OFB.sDaI(25, OFB.iRecId) &= If(OFB.sDaI(25, OFB.iRecId).Length > 0, ", ", "") & sA : sA = "" : sD = If(sP.Length > 0, sD, "")
        sVal = sP & If(sA.Length > 0, If(sP.Length > 0, ", ", "") & sA, "")
        dat = sVal & sD
    End Sub

    ' A selected person event or attribute: label, value, type, date, place, notes, sources.
    Private Sub GetSubLvlStdI(ByVal cLvl As Char, ByVal sLvl As String, ByVal att As String, ByRef iB As Integer, ByRef dat As String)
        Dim s1 As String = "", s2 As String = "", sTyp As String = "", m As String = ""
        Dim t As String = sLvl.Substring(2)
        Dim j As Integer = aTagI.BinarySearch(t)
        Dim sNm As String = ""
        If j >= 0 Then
            sNm = CStr(aNamI(j))
        Else
            Dim a As Integer = CheckAdd1Tag(sLvl, 1)
            If a < 0 Then a = CheckAdd1Tag(sLvl, 0)
            If a >= 0 Then sNm = OFB.sAdd1X(If(CheckAdd1Tag(sLvl, 1) >= 0, 1, 0), a, 1)
        End If
        For k As Integer = 0 To bOut2T - 1 : sOut2T(k) = "" : Next
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            Select Case s1
                Case "2 TYPE"
                    If aEtypeSkip.IndexOf(s2) > -1 Then SkipSubLvl("2"c, iB) : dat = "" : Exit Sub
                    If s2.Length > 0 Then sTyp = " (" & CodeRename(s2, True) & ")"
                Case "2 PLAC"
                    sOut2T(1) &= If(sOut2T(1).Length > 0, ", ", " ") & BuildPlac(s2, "I"c)
                    GetSubLvlPlac("3"c, s1, iB, sOut2T(1), 9)
                Case "2 CONT", "2 CONC" : att &= If(s2.Length > 0, sCont2 & s2, "")
                Case "2 ADDR"
                    Dim a As String = "" : GetSubLvlAddr("3"c, s1, s2, iB, a)
                    If a.Length > 0 Then sOut2T(6) &= ", " & a
                Case "2 OBJE" : GetSubLvlO_IF("2"c, s1, s2, iB, m, "I"c)
                Case Else
                    GetSubLvl2Base(sLvl, s1, s2, iB, "I"c, "G"c, 0, OFB.boDaI(0, OFB.iRecId))
            End Select
        Loop
        If sOut2T(2).Length > 2 Then Complete_sOut2T(2, OFB.sNam(29), OFB.sNamSo(4))
        If sOut2T(3).Length > 2 Then Complete_sOut2T(3, OFB.sNam(28), OFB.sNamNo(4))
        Dim sRest As String = ""
        Trans2Tag2Dat(sRest)
        If m.Length > 0 Then sRest &= If(DfOpt.chkNewLineMed.Checked, "", ", ") & m
        If sRest.StartsWith(", ") AndAlso att.Length = 0 Then sRest = sRest.Substring(2)
        dat = sNm & att & sTyp & sRest
        If att.Length = 0 AndAlso sTyp.Length = 0 AndAlso sRest.Length = 0 Then dat = ""
    End Sub

    ' Main pass over one FAM: partners and children, marriage and divorce, the data fields and
    ' events of the family, into row iRecFd of sDaF/iDaF/bDaF/boDaF.
    Private Sub PrepRecFamData(ByVal idx As Integer)
        Dim r As Integer = OFB.iRecFd
        Dim sTag As String = "", att As String = "", s As String
        Dim iHW(2) As Integer
        Dim sChil As String = ""
        For k As Integer = 0 To 23 : OFB.sDaF(k, r) = "" : Next
        OFB.sDaF(0, r) = "0000.00.00" : OFB.sDaF(3, r) = "0000.00.00" : OFB.sDaF(21, r) = "0000.00.00"
        For k As Integer = 0 To 3 : OFB.bDaF(k, r) = 0 : Next
        If OFB.bDs1Typ = 0 Then OFB.bDaF(4, r) = 0 : OFB.boDaF(2, r) = False
        OFB.boDaF(0, r) = False : OFB.boDaF(6, r) = False : bFstat = 0
        OFB.iDaF(0, r) = r + 1 : OFB.iDaF(1, r) = 0 : OFB.iDaF(2, r) = 0
        OFB.sDaF(7, r) = xRef.Trim("@"c)
        sRecNSRLO = "" : iRecMedX = 0 : bo1Mar = False : sBezStd = ""
        If OFB.sTagFe IsNot Nothing Then
            ReDim sOutFe(OFB.sTagFe.Length) : For k As Integer = 0 To sOutFe.Length - 1 : sOutFe(k) = "" : Next
        End If
        boTagFe = False
        ' Typed family events (TransDat2OutEv) collect in sOutEv per family.
        shOutEv = -1 : For k As Integer = 0 To 15 : sOutEv(k) = "" : sOutEvTg(k) = "" : Next
        Dim i As Integer = 1
        While i < iBuff
            SplitTagMerkmal(sTag, att, sBuff(i))
            Select Case sTag
                Case "1 HUSB", "1 WIFE", "1 CHIL"
                    Dim x As Integer = aIndiIdSo.BinarySearch(att), p As Integer = -1
                    If x > -1 Then p = iIndi(0, x)
                    If p < 0 Then
                        If att <> "@VOID@" Then LogWrite(nBuff + i, xRef, "", sBuff(i) & InsDat(lMs(71), att, "", "", ""), "-", True, False)
                    ElseIf sTag = "1 CHIL" Then
                        sChil &= If(sChil.Length > 0, "¤", "") & p
                        If OFB.boAdopDef(2) OrElse OFB.boAdopDef(3) Then GetSubLvlChilRel(p, i)
                    Else
                        OFB.iDaF(If(sTag = "1 HUSB", 1, 2), r) = p + 1
                    End If
                    SkipSubLvl("2"c, i)
                Case "1 MARR"
                    OFB.boDaF(0, r) = True
                    If bo1Mar Then
                        If boMultMarr Then GetSubLvlMD2("2"c, sTag, 4, i) Else SkipLogFile(sTag, i, "", "")
                    Else
                        GetSubLvlMD("2"c, sTag, 4, i) : bo1Mar = True
                    End If
                Case "1 DIV" : GetSubLvlMD("2"c, sTag, 5, i)
                Case "1 EVEN", "1 FACT"
                    ' Profile definition 5, method 4: the EVEN + TYPE of its end is the union's end (divorce columns).
                    If sBuff(i) = sTagDef(5, 0) AndAlso HasSubLine(i, sTagDef(5, 2)) Then GetSubLvlMD("2"c, sTag, 5, i) Else GetSubLvlEvenFactF("2"c, sTag, att, i)
                Case "1 NOTE", "1 SNOTE"
                    s = "" : GetSubLvlNote("2"c, sTag, att, i, ", ", s, 9, "", "")
                    If s.StartsWith(", ") Then s = s.Substring(2)
                    If s.Length > 0 Then OFB.sDaF(6, r) &= If(OFB.sDaF(6, r).Length > 0, "<br>", "") & s
                Case "1 SOUR"
                    s = "" : GetSubLvlSour("2"c, sTag, att, i, ", ", s, 9, "", "")
                    If s.Length > 0 Then OFB.sDaF(12, r) = AddSourSep(s.Substring(If(s.StartsWith(", "), 2, 0)), OFB.sDaF(12, r).Length > 0).Insert(0, OFB.sDaF(12, r))
                Case "1 ADDR"
                    s = "" : GetSubLvlAddr("2"c, sTag, att, i, s)
                    If s.Length > 0 Then OFB.sDaF(18, r) &= If(OFB.sDaF(18, r).Length > 0, ", ", "") & s
                Case "1 OBJE" : s = "" : GetSubLvlO_IF("1"c, sTag, att, i, s, "F"c)
                Case "1 ASSO", "1 _ASSO" : GetSubLvlAssoF("2"c, sTag, att, i, 1, boSsT(22), "", 9)
                Case "1 CHAN", "1 _CREAT", "1 CREA", "1 _UID", "1 RIN", "1 REFN", "1 NCHI", "1 UID" : SkipSubLvl("2"c, i)
                Case Else
                    If sBuff(i) = sUnknParShip Then
                        OFB.boDaF(6, r) = True : SkipSubLvl("2"c, i)
                    ElseIf sBuff(i) = sTagDef(5, 0) OrElse (OFB.bGedMeth(5) = 4 AndAlso sBuff(i) = "1 NO MARR") Then
                        ' Profile definition 5: methods 1 and 4 mark a non-marital union (bFstat 2), method 2 a marriage (1).
                        bFstat = If(OFB.bGedMeth(5) = 2, 1, 2) : SkipSubLvl("2"c, i)
                    ElseIf aTagF.BinarySearch(sTag.Substring(2)) >= 0 OrElse CheckAdd1Tag(sTag, 2) >= 0 Then
                        GetSubLvlStdF("2"c, sTag, att, i)
                    ElseIf IsSpGrp(sTag, OFB.bSgF, OFB.sSpGpF, 4) Then
                        GetSubLvlSpGrpF("2"c, sTag, att, 4, i, OFB.bSgF, OFB.sSpGpF, OFB.sSpGpNam, r)
                    Else
                        SkipLogFile(sTag, i, "", "")
                    End If
            End Select
            i += 1
        End While
        ' Standard method: an INDI ADOP naming this family (GetSubLvlAdop: sAdo 1) is by its ADOP value (sAdo 2:
        ' HUSB, WIFE, else both) an adoption by these parents, set as in BuildAdop.
        SetAdoIdHW()
        For k As Integer = 0 To OFB.iRecAdo - 1
            If OFB.sAdo(1, k) = xRef AndAlso OFB.sAdo(4, k) = "A" Then
                If OFB.sAdo(2, k) <> "WIFE" Then OFB.iAdo(2, k) = iAdoIdHW(0)
                If OFB.sAdo(2, k) <> "HUSB" Then OFB.iAdo(1, k) = iAdoIdHW(1)
            End If
        Next
        ' A non-marital union (definition 5; method 2: every family not marked as marriage) shows sign o-o, a marked one oo.
        If bFstat = 2 OrElse (bFstat = 0 AndAlso OFB.bGedMeth(5) = 2) Then OFB.boDaF(0, r) = False Else If bFstat = 1 Then OFB.boDaF(0, r) = True
        OFB.sDaF(17, r) = sChil
        ' Children know their parents: iDaI(1) mother, iDaI(2) father (1-based, 0 none).
        If sChil.Length > 0 Then
            For Each c As String In sChil.Split("¤"c)
                Dim p As Integer = CInt(c)
                If (OFB.iDaI(1, p) = 0 AndAlso OFB.iDaI(2, p) = 0) OrElse OFB.sDaI(62, p).StartsWith("¤0;" & xRef & ";") Then
                    OFB.iDaI(1, p) = OFB.iDaF(2, r) : OFB.iDaI(2, p) = OFB.iDaF(1, r)
                End If
                ' Profile method 1: the child's FAMC relations of this family (sDaI 62) to the child-parent table.
                If OFB.boAdopDef(1) Then
                    For Each e As String In OFB.sDaI(62, p).Split("¤"c)
                        Dim a() As String = e.Split(";"c)
                        If a.Length > 3 AndAlso a(1) = xRef AndAlso (a(2) & a(3)).Length > 0 Then SetAdoIdHW() : TransKiElRel(a(2), a(3), p)
                    Next
                End If
            Next
        End If
        If shOutEv >= 0 Then TransOutEv2Dat("F"c)
        ' Family events in the order of bOutFe into column 9
        If boTagFe AndAlso sOutFe IsNot Nothing Then
            s = ""
            For k As Integer = 0 To OFB.bFeven - 1
                If k < OFB.bOutFe.Length AndAlso OFB.bOutFe(k) > 0 AndAlso OFB.bOutFe(k) - 1 < sOutFe.Length AndAlso sOutFe(OFB.bOutFe(k) - 1).Length > 0 Then
                    s &= If(s.Length > 0, OFB.sTrE, "") & sOutFe(OFB.bOutFe(k) - 1)
                End If
            Next
            For k As Integer = 0 To 7
                If sOutT1X(k).Length > 0 Then s &= If(s.Length > 0, OFB.sTrE, "") & sOutT1X(k) : sOutT1X(k) = ""
            Next
            OFB.sDaF(9, r) = s
        End If
        OFB.sDaF(20, r) = sRecNSRLO.TrimStart("¤"c)
        If iRecMedX > 0 Then TransObjeMedX2IF("F"c)
        If OFB.DfOpt.chkList2Fam.Checked AndAlso (OFB.iDaF(1, r) = 0 OrElse OFB.iDaF(2, r) = 0) Then
            Dim p As Integer = OFB.iDaF(1, r) + OFB.iDaF(2, r) - 1
            aList2Fam.Add("   " & xRef & If(p >= 0, " " & OFB.sDaI(0, p) & " " & OFB.sDaI(1, p), ""))
        End If
        OFB.iRecFd += 1
    End Sub

    ' Father and mother of the current family (1-based, -1 none) for BuildAdop and Trans2xKiEl.
    Private Sub SetAdoIdHW()
        iAdoIdHW(0) = If(OFB.iDaF(1, OFB.iRecFd) > 0, OFB.iDaF(1, OFB.iRecFd), -1)
        iAdoIdHW(1) = If(OFB.iDaF(2, OFB.iRecFd) > 0, OFB.iDaF(2, OFB.iRecFd), -1)
    End Sub

    ' Relations that differ per parent go in one row per parent: AusKiElBez names both parents of a row only for one text.
    ' A parent the child already has a row with in this family (the other profile method; the family's rows are the
    ' last ones) is not indexed again, as CheckAdoA keeps an adoption from being indexed twice.
    Private Sub TransKiElRel(ByVal sV As String, ByVal sM As String, ByVal p As Integer)
        ' A family with one parent gives no text for the missing one: AusKiElBez names the parent of each text.
        If iAdoIdHW(0) < 0 Xor iAdoIdHW(1) < 0 Then If iAdoIdHW(0) < 0 Then sV = "" Else sM = ""
        For k As Integer = OFB.iRecKiEl - 1 To 0 Step -1
            If OFB.sKiEl(1, k) <> xRef Then Exit For
            If OFB.iKiEl(0, k) = p AndAlso OFB.sKiEl(3, k) <> "" Then sV = ""
            If OFB.iKiEl(0, k) = p AndAlso OFB.sKiEl(2, k) <> "" Then sM = ""
        Next
        If sV & sM = "" Then Exit Sub
        If sV = "" OrElse sM = "" OrElse sV = sM Then Trans2xKiEl(sV, sM, xRef, p) Else Trans2xKiEl(sV, "", xRef, p) : Trans2xKiEl("", sM, xRef, p)
    End Sub

    ' Lines below a family's CHIL (child p): _FREL/_MREL/PEDI (profile method 2) to the child-parent
    ' table, ADOP (method 3) to the adoption table. iB stays on the CHIL line.
    Private Sub GetSubLvlChilRel(ByVal p As Integer, ByVal iB As Integer)
        Dim sTg As String = "", sAt As String = "", sV As String = "", sM As String = ""
        SetAdoIdHW()
        Do While iB < iBuff - 1 AndAlso "2"c <= sBuff(iB + 1)(0)
            iB += 1 : SplitTagMerkmal(sTg, sAt, sBuff(iB))
            ' As in GetSubLvlFamCds, a text is kept only for a known relation or none.
            If GetRelChil2HusbWife(sAt.ToLower) = "0"c Then sAt = ""
            Select Case sTg
                Case "2 _FREL" : sV = sAt
                Case "2 _MREL" : sM = sAt
                Case "2 PEDI" : sV = sAt : sM = sAt
                Case "2 ADOP" : If OFB.boAdopDef(3) Then BuildAdop(p)
            End Select
        Loop
        If OFB.boAdopDef(2) AndAlso (sV & sM).Length > 0 Then TransKiElRel(sV, sM, p)
    End Sub

    ' NOTE record idx: the text into sNor(0), the referenced ids into sNor(1).
    Private Sub PrepRecNoteData(ByVal idx As Integer)
        Dim s As String = ""
        Dim att As String = sBuff(0)
        Dim p As Integer = att.IndexOf(" NOTE")
        If p < 0 Then p = att.IndexOf(" SNOTE") : att = If(p > -1, att.Substring(p + 6), "") Else att = att.Substring(p + 5)
        att = att.TrimStart
        sRecNSRLO = ""
        Dim iB As Integer = 0
        GetSubLvlNote("1"c, "0 NOTE", att, iB, "<br>", s, 0, "", "")
        If OFB.sSc(0, 14).Length > 0 Then s = s.Replace(OFB.sSc(0, 14), "")
        If OFB.sSc(1, 14).Length > 0 Then s = s.Replace(OFB.sSc(1, 14), "")
        OFB.sNor(0, idx) = s.TrimStart
        If OFB.sNor(0, idx).StartsWith("<br>") Then OFB.sNor(0, idx) = OFB.sNor(0, idx).Substring(4)
        OFB.sNor(1, idx) = sRecNSRLO.TrimStart("¤"c)
    End Sub

    ' OBJE record: text, title, file, form, references, source into sObr(0..5).
    Private Sub PrepRecObjeData()
        Dim s1 As String = "", s2 As String = "", s As String
        Dim r As Integer = OFB.iAnzOr
        For k As Integer = 0 To 5 : OFB.sObr(k, r) = "" : Next
        sRecNSRLO = ""
        Dim i As Integer = 1
        While i < iBuff
            SplitTagMerkmal(s1, s2, sBuff(i))
            Select Case s1
                Case "1 FILE"
                    OFB.sObr(2, r) = BuildFileName(s2)
                    Do While i < iBuff - 1 AndAlso "2"c <= sBuff(i + 1)(0)
                        i += 1 : SplitTagMerkmal(s1, s2, sBuff(i))
                        If s1 = "2 FORM" Then OFB.sObr(3, r) = s2 Else If s1 = "2 TITL" Then OFB.sObr(1, r) = s2
                    Loop
                Case "1 FORM" : OFB.sObr(3, r) = s2
                Case "1 TITL" : OFB.sObr(1, r) = s2
                Case "1 NOTE", "1 SNOTE"
                    s = "" : GetSubLvlNote("2"c, s1, s2, i, ", ", s, 1, sObTgNam(2), "")
                    OFB.sObr(0, r) &= s
                Case "1 SOUR"
                    s = "" : GetSubLvlSour("2"c, s1, s2, i, ", ", s, 1, "", "")
                    OFB.sObr(5, r) &= s
                Case "1 CHAN", "1 _CREAT", "1 CREA", "1 REFN", "1 RIN", "1 _UID" : SkipSubLvl("2"c, i)
                Case Else : SkipLogFile(s1, i, "", "")
            End Select
            i += 1
        End While
        OFB.sObr(4, r) = sRecNSRLO.TrimStart("¤"c)
        OFB.aObjeId.Add(xRef)
        OFB.iAnzOr += 1
    End Sub

    ' SOUR record iAnzSr: the fields in the order of bOutSoD into sSor(0), references into sSor(1).
    ' The temporary records of citations (_SOUR_U, _SOUR_E) become one citation text.
    Private Sub PrepRecSourData()
        Dim s1 As String = "", s2 As String = "", s As String
        Dim r As Integer = OFB.iAnzSr
        For k As Integer = 0 To bOutSD + 1 : sOutSD(k) = "" : Next
        OFB.sSor(0, r) = "" : OFB.sSor(1, r) = "" : sRecNSRLO = ""
        Dim i As Integer = 1
        While i < iBuff
            SplitTagMerkmal(s1, s2, sBuff(i))
            Select Case s1
                Case "1 _SOUR_U" : OFB.sSor(0, r) = GetSubLvlSour_U("2"c, s1, i)
                Case "1 _SOUR_E" : OFB.sSor(0, r) = GetSubLvlSour_E("2"c, s1, s2, i)
                Case "1 TITL" : sOutSD(0) &= OFB.sSoTgNam(0) & s2 & GetConcCont("2"c, s1, i, " ")
                Case "1 AUTH" : sOutSD(1) &= OFB.sSoTgNam(1) & s2 & GetConcCont("2"c, s1, i, " ")
                Case "1 NOTE", "1 SNOTE"
                    s = "" : GetSubLvlNote("2"c, s1, s2, i, ", ", s, 3, OFB.sSoTgNam(2), "")
                    If boSsT(3) Then sOutSD(2) &= s
                Case "1 PUBL" : sOutSD(3) &= OFB.sSoTgNam(3) & s2 & GetConcCont("2"c, s1, i, " ")
                Case "1 ABBR" : sOutSD(4) &= OFB.sSoTgNam(4) & s2 : SkipSubLvl("2"c, i)
                Case "1 TEXT"
                    s = s2 & GetConcCont("2"c, s1, i, If(boMultSouTxt, "<br>", " "))
                    If boQtxtRestZei Then s = s.Replace("&lt;", "<").Replace("&gt;", ">")
                    If boSsT(6) Then sOutSD(5) &= OFB.sSoTgNam(5) & s
                Case "1 REPO"
                    s = "" : GetSubLvlRepo("2"c, s1, s2, i, ", ", s, 3, OFB.sSoTgNam(6))
                    sOutSD(6) &= s
                Case "1 REFN" : sOutSD(7) &= OFB.sSoTgNam(7) & s2 : SkipSubLvl("2"c, i)
                Case "1 DATA" : s = "" : GetSubLvlDataRec("2"c, s1, s, i) : sOutSD(8) &= s
                Case "1 OBJE" : GetSubLvlO_LS("1"c, s1, s2, i, "S"c, r)
                Case "1 CHAN", "1 _CREAT", "1 CREA", "1 RIN", "1 _UID" : SkipSubLvl("2"c, i)
                Case Else : SkipLogFile(s1, i, "", "")
            End Select
            i += 1
        End While
        s = If(OFB.sSor(0, r).Length = 0, TransSour2Dat("D"c), OFB.sSor(0, r))
        s = s.Substring(If(s.StartsWith(", "), 2, 0))
        OFB.sSor(0, r) = s.Substring(If(s.StartsWith("<br>"), 4, 0))
        OFB.sSor(1, r) = sRecNSRLO.TrimStart("¤"c)
    End Sub
End Class
