' Shared data of OFB.exe that the other classes read: the data tables the GEDCOM reader fills,
' the language arrays, the option windows and the writer objects.
Partial Public Class OFB
    Inherits System.Windows.Forms.Form

    ' Language arrays (SpracheEin): form data, messages, base messages; lOu is in OFB.vb
    Public Shared lFd() As String
    Public Shared sOfbLng() As String = {"ofb-de.lng", "ofbout-de.lng"}
    Public Shared sOfbIniDir As String = ""
    Public Shared sBaseDir As String = ""
    Public Shared sDefDir As String = ""
    Public Shared sLic() As String = {""}
    Public Shared PgmName As String = "Ortsfamilienbuch"
    Public Shared sHomeP As String = ""
    Public Shared iDaysSave As Integer = 30
    Public Shared iFootMin As Integer = 10
    Public Shared iHrHi As Integer = 1
    Public Shared LngR As SpracheEin

    ' Option windows reached through OFB
    Public Shared StFrm As FrmStatistik
    Public Shared PaFrm As FrmPersAusw
    Public Shared OaFrm As FrmOrtswahl
    Public Shared PhFrm As FrmPhonetik
    Public Shared NaFrm As FrmNaming
    Public Shared UtFrm As FrmUsbTrans
    Public Shared FoFrm As FrmFooter
    Public Shared PsFrm As FrmProbSuch
    Public Shared PfFrm As FrmVorwort
    Public Shared cDeliFrm As Char = "."c

    ' Worker objects
    Public Shared Ged As GedEin
    Public Shared AusO As AusOfb
    Public Shared AusC As AusCss
    Public Shared AusI As AusIndex

    ' Files of the project definition
    Public Shared sDatFile As String = ""
    Public Shared sOgpFile As String = ""
    Public Shared sOcfFile As String = ""
    Public Shared sOndFile As String = ""
    Public Shared sPrefFile As String = ""
    Public Shared sOpdFile As String = ""
    Public Shared sTmpGedFile As String = ""
    Public Shared sAusVerzTmp As String = ""

    ' Person table (sDaI text, iDaI ids, bDaI codes, boDaI flags), family table (sDaF ...)
    Public Shared sDaI(,) As String
    Public Shared bDaI(,) As Integer
    Public Shared boDaI(,) As Boolean
    Public Shared sDaF(,) As String
    Public Shared iDaF(,) As Integer
    Public Shared bDaF(,) As Integer
    Public Shared boDaF(,) As Boolean
    Public Shared sDaF1(,) As String
    Public Shared iDaF1(,) As Integer
    Public Shared bDaF1(,) As Integer
    Public Shared boDaF1(,) As Boolean
    Public Shared sDaItmp(,) As String
    Public Shared idxDaItmp() As Integer
    Public Shared iDaItmp As Integer
    ' Records of sources, locations, notes, repositories, objects
    Public Shared sSor(,), sLor(,), sNor(,), sRer(,), sObr(,) As String
    Public Shared sPlI(,), sPlF(,) As String
    Public Shared aSourId As New ArrayList, aRepoId As New ArrayList, aNoteId As New ArrayList
    Public Shared aLocId As New ArrayList, aObjeId As New ArrayList
    Public Shared aSourIdNewEd As New ArrayList, aSourIdOutEd As New ArrayList, aSourIdOut As New ArrayList
    Public Shared aIndiEli As New ArrayList, aIndiSkip As New ArrayList, aFamSkip As New ArrayList, aSkipRec As New ArrayList
    Public Shared aRecIds As New ArrayList, aPlaces As New ArrayList, aMedCopy As New ArrayList
    Public Shared aRefAllDatP As New ArrayList, aRefAllDatF As New ArrayList
    Public Shared aSoCoTag As New ArrayList, aSoCoTagOk As New ArrayList, aSoCoAlt As New ArrayList, aSoCoNeu As New ArrayList
    Public Shared aRelaAlt As New ArrayList, aRelaNeu As New ArrayList
    Public Shared aIattrS As New ArrayList, aIevenS As New ArrayList, aFevenS As New ArrayList, aLevenS As New ArrayList
    Public Shared aIdxF1 As New ArrayList
    ' Relations, adoption, children-parents, media, special groups, godparents
    Public Shared sBeI(,), sBeF(,) As String
    Public Shared iBeI(,), iBeF(,), bBeI(,), bBeF(,) As Integer
    Public Shared sAdo(,), sKiEl(,) As String
    Public Shared iAdo(,), iKiEl(,) As Integer
    Public Shared sMeI(,), sMeF(,), sMeS(,), sMeL(,), sMed(,) As String
    Public Shared iMeI(,), iMeF(,), iMeS(,), iMeL(,), iMed(,) As Integer
    Public Shared iMeImbI(), iMeImbF() As Integer
    Public Shared sSgI(,), sSgF(,), sDgI(,) As String
    Public Shared iSgI(), iSgF(), iDgI() As Integer
    Public Shared sEvOrtI(,), sEvOrtF(,), sResiOrtI(,), sResiOrtF(,) As String

    ' Sorting and reference lists of the output
    Public Shared sSortP(,), sSortF(,), sSortK(,), sSortP_N(,), sSortP_4tmp(,), sLi2Nr(,) As String
    Public Shared iSortP4(,), iSortP29_0(,), iD2RsP(,), iD2RsP_K9(,) As Integer
    Public Shared iRefVerzP(,), iRefVerzE(,), iVerzA(,) As Integer
    Public Shared iRefPall() As Integer
    Public Shared bSoI() As Integer = {0, 1, 2, 3}
    ' Person selection fields (FrmPersAusw, FormData 41-48 in this order) and the sDaI column each reads:
    ' given name, surname, place of birth, occupation, religion; from bIdxDat on the dates of birth, death, marriage (66).
    Public Shared iPaDf() As Integer = {10, 0, 1, 4, 16, 21, 3, 9, 66}
    Public Shared bIdxDat As Integer = 6
    ' sDaI columns of the places of birth, baptism, death, burial, residence (Lebensort) and home town (Heimatort).
    Public Shared iParO() As Integer = {4, 7, 10, 13, 37, 38}

    ' Styles (open/close tag per data field), link labels, names of the indexes
    Public Shared sSc(,) As String
    Public Shared sNamLn() As String = {"", "", "%1"}
    ' Label of a record id: a citation with its own details (GedEin's "@SU_X<n>_S1@") shows its source's id "S1".
    Public Shared Function IdLbl(id As String) As String
        id = id.Trim("@"c) : Return If(id.StartsWith("SU_X"), id.Substring(id.IndexOf("_"c, 4) + 1), id)
    End Function
    Public Shared sNamSr() As String = {"", ""}, sNamRr() As String = {"", ""}, sNamNr() As String = {"", ""}, sNamLr() As String = {"", ""}
    Public Shared sParT() As String, sParTO2() As String, sParF() As String, sParTS() As String, sParTSB() As String, sParVl() As String
    Public Shared sParFF As String = "ff"
    Public Shared sMonat() As String, sJaTaEven() As String, sSignC() As String, sWoTag() As String
    Public Shared sSexC() As String = {"", ""}
    Public Shared sMon() As String, sMonO() As String, sMonT() As String, sDatVO() As String, sDatVT() As String
    Public Shared sBaseNamO(), sBase2NamO(), sIattrO(), sIevenO(), sFevenO(), sLevenO() As String
    Public Shared sRelaNamO(), sExidTypeNamO(), sSourNamO(), sLocNamO(), sRepoNamO(), sObjeNamO() As String
    Public Shared sCodeTypeNamO(), sSoCoNamO() As String
    Public Shared sOutTextO() As String
    Public Shared idxOutText() As Integer
    Public Shared bOutText, bBaseNam, bRelaNam, bExidTypeNam, bCodeTypeNam, bSoCoNam, bSoCoTag, bDatV As Integer
    Public Shared bIattr, bIeven, bFeven, bLeven, b2Tag, bSrtSo, bAnzOutI, bAnzOutF As Integer
    Public Shared sStdTagSel() As String = {"", "", "", ""}
    Public Shared boStdDef(3) As Boolean
    Public Shared sTrT As String = " = "
    Public Shared sSrtDef() As String = {"", "", ""}
    Public Shared sFontName() As String = {}
    Public Shared sGenGrS() As String   ' symbol graphic names (copy of sGenGr for the option windows)
    Public Shared sGenFontDef(,), sGenFontMult(,), sSexFontDef(,), sSexFontMult(,), sFontGz(,), sFont(,) As String
    Public Shared sPrntSplit() As String = {"F", "K", "O", "U", "V", "W", "X", "Y", "ZZZZ"}
    Public Shared sEliSpChar() As String = {"", ""}
    Public Shared iEliSpChar() As Integer = {0, 0}
    Public Shared sUrl As String = ":http:https:ftp:www.:"
    Public Shared sCrErs As String = ""
    Public Shared sZusEliPers() As String = {"", ""}
    Public Shared bZusEliPers() As Integer = {0, 0}

    ' GEDCOM profile (.ogp) and data protection
    Public Shared bGedMeth(20) As Integer
    Public Shared boGedDef(20) As Boolean
    Public Shared boAdopDef(3) As Boolean
    Public Shared sAdd1X(5, 7, 2), sAdd2(5, 7, 2) As String
    Public Shared sSpGpNam(7) As String
    Public Shared sSpGpI(7, 1), sSpGpF(7, 1) As String
    Public Shared bSgI(7, 1), bSgF(7, 1) As Integer
    Public Shared boOrt(10) As Boolean
    Public Shared bDs1(4) As Integer
    Public Shared boDsSf(6) As Boolean
    Public Shared boSta(60) As Boolean
    Public Shared boVzl(30) As Boolean
    Public Shared iAnzVl(30) As Integer
    Public Shared iVzlMax As Integer = 24
    Public Shared iStaMax As Integer = 40
    Public Shared iStaBmax As Integer = 17
    Public Shared cSstr As String = "¤"
    Public Shared cSstc As Char = "¤"c

    ' Person selection (PaFrm)
    Public Shared sPaA(4, 0), sPaAd(4, 1) As String
    Public Shared bPaA(4, 1), bPaB(3, 2) As Integer
    Public Shared boPaA(4, 0) As Boolean

    ' Phonetic surname lists (PhFrm, .opd)
    Public Shared sPhonNA(,) As String = New String(0, -1) {}
    Public Shared sPhonNX() As String = {}
    Public Shared aPhonLN As New ArrayList, aPhonLE As New ArrayList, aPhonLA As New ArrayList
    Public Shared aPhonCAo As New ArrayList, aPhonCAe As New ArrayList, aPhonCDo As New ArrayList, aPhonCDe As New ArrayList
    Public Shared aPhonCEo As New ArrayList, aPhonCEe As New ArrayList, aPhonCMo As New ArrayList, aPhonCMe As New ArrayList
    Public Shared aPhonNXa As New ArrayList, aPhonNXb As New ArrayList, aPhonNAlist As New ArrayList, aPhonNAref As New ArrayList

    ' Writes the text to the status line (both parts when the second one is visible).
    ' Status line: "!" red, "?" blue, "|" red and "$" blue in the second (bold) label, else plain.
    ' The window being built or shown; My.Forms.OFB cannot be used while the constructor runs.
    Public Shared Inst As OFB

    ' The program's window (default instance), for callers outside this assembly such as tests.
    Public Shared Function DefaultForm() As OFB
        Return My.Forms.OFB
    End Function

    Public Shared Sub WriteTss(ByVal sTxt As String)
        Dim f As OFB = Inst
        ' Handlers that the designer code fires while the window is being built have no status line yet.
        If f Is Nothing OrElse f.tssLabel Is Nothing OrElse f.stsPanel Is Nothing Then Exit Sub
        f.tssLabel.Visible = True : f.tssLabelB.Visible = False
        f.tssLabel.ForeColor = SystemColors.ControlText : f.tssLabelB.ForeColor = SystemColors.ControlText
        f.tssLabel.Text = "" : f.tssLabelB.Text = ""
        If sTxt Is Nothing Then sTxt = ""
        If sTxt.Length > 0 Then
            Dim c As Char = sTxt(0)
            Dim rest As String = " " & sTxt.Substring(1)
            Select Case c
                Case "!"c : f.tssLabel.ForeColor = Color.Red : f.tssLabel.Text = rest
                Case "?"c : f.tssLabel.ForeColor = SystemColors.Highlight : f.tssLabel.Text = rest
                Case "|"c, "$"c
                    f.tssLabel.Visible = False : f.tssLabelB.Visible = True
                    f.tssLabelB.ForeColor = If(c = "|"c, Color.Red, SystemColors.Highlight) : f.tssLabelB.Text = rest
                Case Else : f.tssLabel.Text = " " & sTxt
            End Select
        End If
        f.stsPanel.Refresh()
    End Sub

    ' Text of the status line as shown (for tests and callers that check the outcome).
    Public Shared Function TssText() As String
        Dim f As OFB = Inst
        Return (f.tssLabel.Text & f.tssLabelB.Text).Trim ' WriteTss fills only one of them
    End Function

End Class
