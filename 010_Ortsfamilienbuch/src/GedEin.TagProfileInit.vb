' Prepares per-run state for reading a GEDCOM file. InitGedProfData2 reads the option dialog into
' flags, resets counters and record lists, sizes the working arrays, normalizes the special-group
' definitions, and derives media search paths and cutoff dates. Along the way it calls
' TagArrListBuild. That method uses FillArrStd and Fill_aTagSkip to turn each selection string of
' '1'/'0' characters into a list of selected tags and a sorted skip list. It then splits the
' chosen entries into parallel tag and label lists for individuals and families, which
' InitGedProfData2 later wraps in HTML spans.
Option Explicit On

Partial Public Class GedEin

#Region "Init files1"

    ''' <summary>
    ''' Must run before each import, because every list, counter and array the reader fills is
    ''' cleared or re-dimensioned here.
    ''' </summary>
    Private Sub InitGedProfData2()
        sInetExMsg = ""
        aList2Fam.Clear()
        aNoAnalList.Clear()
        aNoAnalAnz.Clear()
        a1ResnEli.Clear() 'remove unneeded RESN
        a2ResnEli.Clear() 'remove unneeded RESN
        a1ResnEliLst.Clear() 'remove unneeded RESN
        ' Each enabled RESN option adds four spellings at level 1 and level 2 (English and German,
        ' lower and upper case); with no option checked the lists stay empty and boResnEli is
        ' False.
        If OFB.DfOpt.chkResnConf.Checked Then
            'remove RESN CONFIDENTIAL, ->Add
            a1ResnEli.Add("1 RESN confidential") : a2ResnEli.Add("2 RESN confidential")
            a1ResnEli.Add("1 RESN vertraulich") : a2ResnEli.Add("2 RESN vertraulich")
            a1ResnEli.Add("1 RESN CONFIDENTIAL") : a2ResnEli.Add("2 RESN CONFIDENTIAL")
            a1ResnEli.Add("1 RESN VERTRAULICH") : a2ResnEli.Add("2 RESN VERTRAULICH")
        End If
        If OFB.DfOpt.chkResnLock.Checked Then
            'remove RESN LOCKED, ->Add
            a1ResnEli.Add("1 RESN locked") : a2ResnEli.Add("2 RESN locked")
            a1ResnEli.Add("1 RESN gesperrt") : a2ResnEli.Add("2 RESN gesperrt")
            a1ResnEli.Add("1 RESN LOCKED") : a2ResnEli.Add("2 RESN LOCKED")
            a1ResnEli.Add("1 RESN GESPERRT") : a2ResnEli.Add("2 RESN GESPERRT")
        End If
        If OFB.DfOpt.chkResnPriv.Checked Then
            'remove RESN PRIVATE, ->Add
            a1ResnEli.Add("1 RESN privacy") : a2ResnEli.Add("2 RESN privacy")
            a1ResnEli.Add("1 RESN privat") : a2ResnEli.Add("2 RESN privat")
            a1ResnEli.Add("1 RESN PRIVACY") : a2ResnEli.Add("2 RESN PRIVACY")
            a1ResnEli.Add("1 RESN PRIVAT") : a2ResnEli.Add("2 RESN PRIVAT")
        End If
        i1ResnEliI = 0 : i1ResnEliF = 0 : i1ResnEliO = 0 : i1ResnEliN = 0 : i1ResnEliS = 0 : i1ResnEliR = 0 : i2ResnEli = 0 : iResnEliN = 0
        a1ResnEli.Sort() : a2ResnEli.Sort()
        boResnEli = a1ResnEli.Count > 0
        boResnNote = OFB.DfOpt.chkResnNote.Checked
        ' Deleting RESN notes is only enabled when keeping them (chkResnNote) is off, so the two
        ' options cannot both take effect.
        boDelResnNote = OFB.DfOpt.chkDelResnNote.Checked AndAlso Not boResnNote

        bDatFrmO = OFB.bDatFrm
        boDateY(0) = OFB.DfOpt.chkDateEduc.Checked
        boDateY(1) = OFB.DfOpt.chkDateOccu.Checked
        boDateY(2) = OFB.DfOpt.chkDateReli.Checked
        boDateY(3) = OFB.DfOpt.chkDateResi.Checked

        ' Both call-name flags need boGedDef(11); boRufL and boRufG are only set when method 11 is
        ' 2, depending on whether either half of sTagDef(11, ·) is the marker "<" or ">".
        OFB.boRufSep = OFB.boGedDef(11) AndAlso OFB.DfOpt.chkRufSep.Checked
        OFB.boRufInNam = OFB.boGedDef(11) AndAlso OFB.DfOpt.chkRufNam.Checked AndAlso OFB.DfOpt.cmbRufNam.SelectedIndex > 0
        If OFB.bGedMeth(11) = 2 AndAlso (OFB.boRufSep OrElse OFB.boRufInNam) Then
            boRufL = (sTagDef(11, 0) = "<" OrElse sTagDef(11, 1) = "<")
            boRufG = (sTagDef(11, 0) = ">" OrElse sTagDef(11, 1) = ">")
        Else
            boRufG = False : boRufL = False
        End If
        OFB.boAltNamInKlam = OFB.DfOpt.chkAltName.Checked

        boOccuIn = OFB.DfOpt.chkOccuIn.Checked AndAlso OFB.DfOpt.chkOccuIn.Enabled
        ' Only tokens found in the standard list or in a non-empty sOutT1TgIa entry are kept,
        ' prefixed "1 ". For example, text "A;B" with only A known gives {"1 A"}. If no token
        ' survives, the option is switched off.
        bo1TagsIn = OFB.DfOpt.chk1TagsIn.Checked AndAlso OFB.DfOpt.txt1TagsIn.Text.Length > 0
        a1TagsIn.Clear()
        If bo1TagsIn Then
            Dim a1TagIStd As New ArrayList : a1TagIStd.AddRange(a1TagsInStd)
            For n As Integer = 0 To sOutT1TgIa.Length - 1
                If sOutT1TgIa(n).Length > 0 Then a1TagIStd.Add(sOutT1TgIa(n))
            Next
            Dim sTgPa() As String = OFB.DfOpt.txt1TagsIn.Text.Split(";")
            Dim nFx As Integer
            For n As Integer = 0 To sTgPa.Length - 1
                nFx = a1TagIStd.IndexOf(sTgPa(n))
                If nFx > -1 Then a1TagsIn.Add("1 " & sTgPa(n))
            Next
            bo1TagsIn = a1TagsIn.Count > 0
        End If

        OFB.iLogG = 0 : OFB.kLogG = 0 : iCntGed = 0
        OFB.iRecId = 0 : OFB.iRecFd = 0 : OFB.iRecFd1 = 0 : OFB.iRecBeI = 0 : OFB.iRecBeF = 0 : iRecBezE = 0 : iRecEvnI = 0 : iRecEvnF = 0
        iRecAssI = 0 : iRecAssF = 0 : OFB.iRecMeI = 0 : OFB.iRecMeF = 0 : OFB.iRecMeS = 0 : OFB.iRecMeL = 0 : iRecMedBuf = 0 : OFB.iRecMeImbI = 0 : OFB.iRecMeImbF = 0 : OFB.iRecDg = 0 : OFB.iRecAdo = 0 : OFB.iRecKiEl = 0 : OFB.iRecSi = 0 : OFB.iRecSf = 0
        ' Starting capacities: 8 for most tables, 5 for iMaxF1 and iMaxDg, 3 for the special-group
        ' tables; ReDim bounds are upper indexes, so 8 yields slots 0..8.
        Dim i As Integer = 8, j As Integer = 5, k As Integer = 3
        OFB.iMaxBeI = i : OFB.iMaxBeF = i : iMaxBezE = i : iMaxAdo = i : iMaxKiEl = i : iMaxEvnI = i : iMaxEvnF = i : iMaxAssI = i : iMaxAssF = i : iMaxF1 = j : iMaxMeI = i : iMaxMeF = i : iMaxMeS = i : iMaxMeL = i : iMaxDg = j : iMaxMedBuf = i : iMaxMeImbI = i : iMaxMeImbF = i : iMaxSi = k : iMaxSf = k : iMaxAc = i
        aIndiId.Clear() : aIndiIdSo.Clear() : aIndiRec.Clear() : aIndiLn.Clear()
        aFamId.Clear() : aFamIdSo.Clear() : aFamRec.Clear() : aFamLn.Clear()
        OFB.aObjeId.Clear() : aObjeRec.Clear() : aObjeLn.Clear()
        OFB.aNoteId.Clear() : aNoteRec.Clear() : aNoteLn.Clear()
        OFB.aRepoId.Clear() : aRepoRec.Clear() : aRepoLn.Clear()
        OFB.aSourId.Clear() : aSourRec.Clear() : aSourLn.Clear()
        OFB.aLocId.Clear() : aLocRec.Clear() : aLocLn.Clear()
        OFB.aIndiEli.Clear() : OFB.aIndiSkip.Clear() : OFB.aFamSkip.Clear() : OFB.aSkipRec.Clear()
        aFam1E.Clear() : aFam2E.Clear() : aFam2Eso.Clear()
        boPhN = False : boPhR = False : boPhS = False : boPhL = False
        boObjeErr = False
        For i = 0 To 4
            For j = 0 To 4
                boTransRec(i, j) = False
            Next j
        Next i
        iCntSkipMax = 100
        ReDim OFB.sBeI(2, OFB.iMaxBeI), OFB.iBeI(2, OFB.iMaxBeI)
        ReDim OFB.sBeF(2, OFB.iMaxBeF), OFB.iBeF(2, OFB.iMaxBeF)
        ReDim OFB.bBeI(1, OFB.iMaxBeI), OFB.bBeF(1, OFB.iMaxBeF)
        ReDim sBezE(1, iMaxBezE), iBezE(1, iMaxBezE)
        ReDim sEvnI(0, iMaxEvnI), iEvnI(2, iMaxEvnI), sEvnF(0, iMaxEvnF), iEvnF(2, iMaxEvnF)
        ReDim sAssI(4, iMaxAssI), iAssI(2, iMaxAssI), sAssF(4, iMaxAssF), iAssF(2, iMaxAssF)
        ReDim OFB.sMeI(4, iMaxMeI), OFB.iMeI(3, iMaxMeI), OFB.sMeF(4, iMaxMeF), OFB.iMeF(3, iMaxMeF), OFB.sMeS(4, iMaxMeS), OFB.iMeS(3, iMaxMeS), OFB.sMeL(4, iMaxMeL), OFB.iMeL(3, iMaxMeL)
        ReDim OFB.sMeImbI(iMaxMeImbI), OFB.iMeImbI(iMaxMeImbI), OFB.sMeImbF(iMaxMeImbF), OFB.iMeImbF(iMaxMeImbF)
        ReDim OFB.sMed(4, OFB.iMaxMed), OFB.iMed(3, OFB.iMaxMed) : OFB.iRecMed = 0 ' the entry's media, grown by SelectMedien*
        ReDim sMedBuf(1, iMaxMedBuf)
        ReDim OFB.sDgI(1, iMaxDg), OFB.iDgI(iMaxDg)
        ReDim OFB.sAdo(4, iMaxAdo), OFB.iAdo(4, iMaxAdo), OFB.sKiEl(3, iMaxKiEl), OFB.iKiEl(3, iMaxKiEl)
        ReDim OFB.sSgI(1, iMaxSi), OFB.iSgI(iMaxSi), OFB.sSgF(1, iMaxSf), OFB.iSgF(iMaxSf)
        OFB.boAusCanc = False
        ' Normalizes the eight special groups. A bare "1 " or "2 " counts as no tag. Column 1 of
        ' bSgI/bSgF becomes 1 without a subtag and 2 with one. Column 0 classifies the tag, and
        ' classes above 1 (individual) or above 4 (family) need a subtag; otherwise the group is
        ' disabled. Example: "1 BIRT" with no subtag gives class 2 and column 1 = 1, so everything
        ' is reset to 0 and the tag cleared.
        For i = 0 To 7
            ' Trailing blanks are trimmed before the colon, so "Name: " becomes "Name", while
            ' "Name :" keeps its inner blank.
            sSpGpNam(i) = sSpGpNam(i).TrimEnd.TrimEnd(":"c)
            If sSpGpI(i, 0) = "1 " Then sSpGpI(i, 0) = ""
            If sSpGpI(i, 1) = "2 " Then sSpGpI(i, 1) = ""
            If sSpGpI(i, 0) <> "" Then
                bSgI(i, 1) = CInt(IIf(sSpGpI(i, 1) = "", 1, 2))
                Select Case sSpGpI(i, 0)
                    Case "1 NAME" : bSgI(i, 0) = 3
                    Case "1 BIRT", "1 CHR", "1 DEAT", "1 BURI", sBapm : bSgI(i, 0) = 2
                    Case Else : bSgI(i, 0) = 1
                End Select
                If bSgI(i, 0) > 1 AndAlso bSgI(i, 1) <> 2 Then bSgI(i, 0) = 0 : bSgI(i, 1) = 0 : sSpGpI(i, 0) = ""
            End If
            If sSpGpF(i, 0) = "1 " Then sSpGpF(i, 0) = ""
            If sSpGpF(i, 1) = "2 " Then sSpGpF(i, 1) = ""
            If sSpGpF(i, 0) <> "" Then
                bSgF(i, 1) = CInt(IIf(sSpGpF(i, 1) = "", 1, 2))
                Select Case sSpGpF(i, 0)
                    Case "1 HUSB", "1 WIFE", "1 CHIL" : bSgF(i, 0) = 6
                    Case "1 MARR", "1 DIV" : bSgF(i, 0) = 5
                    Case Else : bSgF(i, 0) = 4
                End Select
                If bSgF(i, 0) > 4 AndAlso bSgF(i, 1) <> 2 Then bSgF(i, 0) = 0 : bSgF(i, 1) = 0 : sSpGpF(i, 0) = ""
            End If
        Next
        For i = 0 To 14 : sFpMed(i) = Nothing : Next
        ' Fills sFpMed with the media path and each parent directory, each ending in "\", for at
        ' most 15 entries. Example: "C:\a\b\" gives "C:\a\b\", "C:\a\", "C:\".
        If OFB.sMedPath.Length > 0 Then
            Dim mPath As String = OFB.sMedPath, m As Integer = mPath.LastIndexOf("\")
            i = -1           'i=-1 necessary to not disregard the last directory entry !
            Do
                i += 1 : mPath = mPath.Substring(0, m + 1) : sFpMed(i) = mPath
                mPath = mPath.Substring(0, m) : m = mPath.LastIndexOf("\")
            Loop While m >= 0 AndAlso i < 14
        End If
        bCharset = bCharset1
        ' TagArrListBuild must come before the loops below: it pads the selection strings and
        ' fills aNamI/aNamF.
        TagArrListBuild()
        TagNameAssoBuild()
        i = aNamI.Count
        If i > 0 Then
            For n As Integer = 0 To i - 1
                ' Empty labels are left empty, so an unlabelled tag gets no span.
                If aNamI(n).length > 0 Then aNamI(n) = "<span class=""fn"">" & aNamI(n) & OFB.sNamAb & "</span>"
            Next
        End If
        ' Removes the ": &nbsp;" label suffix for adoption output.
        OFB.sNamAdo = OFB.sNam(30).Replace(": &nbsp;", "")
        i = aNamF.Count
        If i > 0 Then
            For n As Integer = 0 To i - 1
                If aNamF(n).length > 0 Then aNamF(n) = "<span class=""fn"">" & aNamF(n) & OFB.sNamAb & "</span>"
            Next
        End If
        For n As Integer = 0 To 7
            For m As Integer = 0 To 5
                ' Only non-empty names overwrite slot 1 of sAdd1X; other slots keep their previous
                ' content. sAdd1X gets the sVoE prefix, while sAdd2 below has none.
                If sAdd1Nam(m, n).Length > 0 Then
                    OFB.sAdd1X(m, n, 1) = OFB.sVoE & "<span class=""fn"">" & sAdd1Nam(m, n) & OFB.sNamAb & "</span>"
                End If
            Next
        Next
        For n As Integer = 0 To 7
            For m As Integer = 0 To 5
                If sAdd2Nam(m, n).Length > 0 Then
                    OFB.sAdd2(m, n, 1) = "<span class=""fn"">" & sAdd2Nam(m, n) & OFB.sNamAb & "</span>"
                End If
            Next
        Next
        ' A tag's output setting is taken from the stored default only when its selection
        ' character is "1", otherwise 0. Indexing up to bIattr-1 relies on the padding done in
        ' FillArrStd.
        For i = 0 To OFB.bIattr - 1
            OFB.bOutIa(i) = CInt(IIf("1" = OFB.sStdTagSel(0)(i), OFB.bOutIao(i), 0))
        Next
        For i = 0 To OFB.bIeven - 1
            OFB.bOutIe(i) = CInt(IIf("1" = OFB.sStdTagSel(1)(i), OFB.bOutIeo(i), 0))
        Next
        For i = 0 To OFB.bFeven - 1
            OFB.bOutFe(i) = CInt(IIf("1" = OFB.sStdTagSel(2)(i), OFB.bOutFeo(i), 0))
        Next
        sUnknParShip = CStr(IIf(OFB.chkUnknParShip.Checked, "1 " & OFB.Base.RemMultBlank(OFB.txtUnknParShip.Text.Trim), ""))
        ' bOutSo holds one 1-based order over three consecutive segments of lengths bOutSD, bOutSU
        ' and bOutSE; each segment is rebased to 0. Example: with bOutSD=3, bOutSo(3)=5 gives
        ' bOutSoU(0)=5-3-1=1. Values below their segment start would make CByte throw.
        For i = 0 To bOutSD - 1
            bOutSoD(i) = CByte(OFB.bOutSo(i) - 1)
        Next
        j = bOutSD
        For i = 0 To bOutSU - 1
            bOutSoU(i) = CByte(OFB.bOutSo(i + j) - j - 1)
        Next
        j = bOutSD + bOutSU
        For i = 0 To bOutSE - 1
            bOutSoE(i) = CByte(OFB.bOutSo(i + j) - j - 1)
        Next

        ' Continuation lines are joined with the user's separator, or "<br>" when that option is
        ' off.
        sCont2 = CStr(IIf(OFB.DfOpt.chkCont2.Checked, OFB.DfOpt.txtCont2.Text, "<br>"))
        lCont2 = sCont2.Length
        ' Both cutoffs are "yyyy.MM.dd" strings with today's month and day. The first subtracts
        ' bDs1(3) years; the second also subtracts nudTod, or 30 when that is 0. Example:
        ' bDs1(3)=100 and nudTod=0 go back 130 years.
        OFB.sDatAftKiEl = CStr(Date.Today.Year - OFB.bDs1(3)) & "." & Date.Today.Month.ToString.PadLeft(2, "0"c) & "." & Date.Today.Day.ToString.PadLeft(2, "0"c)
        OFB.sDatAftElKi = Date.Today.Year - (OFB.bDs1(3) + IIf(OFB.nudTod.Value = 0, 30, OFB.nudTod.Value)) & "." & Date.Today.Month.ToString.PadLeft(2, "0"c) & "." & Date.Today.Day.ToString.PadLeft(2, "0"c)
        boDsAft = OFB.boDsSf(1) OrElse OFB.boDsSf(3)

        aSuppType.Clear()
        ' An empty text leaves aSuppType empty rather than holding one blank entry.
        If OFB.DfOpt.txtSuppType.Text.Length > 0 Then aSuppType.AddRange(OFB.DfOpt.txtSuppType.Text.Split(";"c))
        aNoParF.Clear() : aNoParI.Clear() : iNoPar = 0

    End Sub
    ''' <summary>
    ''' Changes the caller's array in place, replacing ";" with OFB.sTrT. The selection string is
    ''' padded with "0" to len and stored back in sStdTagSel(typ). Each entry whose character is "1"
    ''' is copied to the list for typ 0 to 3. Any other typ only stores the selection.
    ''' </summary>
    Public Shared Sub FillArrStd(ByVal arr() As String, ByVal len As Integer, ByVal typ As Integer, ByVal sel As String)
        For i As Integer = 0 To len - 1
            arr(i) = arr(i).Replace(";", OFB.sTrT)
        Next
        sel = sel.PadRight(len, "0"c) 'set all values not selected to "0"
        OFB.sStdTagSel(typ) = sel
        Select Case typ
            Case 0 : OFB.aIattrS.Clear()
                For i As Integer = 0 To len - 1
                    If "1" = sel(i) Then OFB.aIattrS.Add(arr(i))
                Next
            Case 1 : OFB.aIevenS.Clear()
                For i As Integer = 0 To len - 1
                    If "1" = sel(i) Then OFB.aIevenS.Add(arr(i))
                Next
            Case 2 : OFB.aFevenS.Clear()
                For i As Integer = 0 To len - 1
                    If "1" = sel(i) Then OFB.aFevenS.Add(arr(i))
                Next
            Case 3 : OFB.aLevenS.Clear()
                For i As Integer = 0 To len - 1
                    If "1" = sel(i) Then OFB.aLevenS.Add(arr(i))
                Next
        End Select
    End Sub
    ''' <summary>
    ''' Collects the unselected entries of one type into aTagSkip. Blanks are removed and the text
    ''' before the first "=" gets the prefix "1 ", so "X = Y" becomes "1 X"; entries without "=" are
    ''' used whole. Duplicates are ignored, and the list is only added to here, never cleared.
    ''' </summary>
    Private Sub Fill_aTagSkip(ByVal arr() As String, ByVal len As Integer, ByVal typ As Integer, ByVal sel As String)
        For i As Integer = 0 To len - 1
            arr(i) = arr(i).Replace(";", OFB.sTrT)
        Next
        sel = sel.PadRight(len, "0"c) 'set all values not selected to "0"
        OFB.sStdTagSel(typ) = sel
        For i As Integer = 0 To len - 1
            If "0" = sel(i) Then
                Dim sArrn() As String = arr(i).ToString.Replace(" ", "").Split("=")
                sArrn(0) = "1 " & sArrn(0)
                If aTagSkip.IndexOf(sArrn(0)) < 0 Then aTagSkip.Add(sArrn(0))
            End If
        Next
    End Sub
    Private Sub TagArrListBuild()
        Dim aTag As New ArrayList : Dim aTagL As New ArrayList
        TagNameAllEvenBuild()
        ' Passing the stored selection back in makes FillArrStd rewrite it padded, so later code
        ' can index any tag position.
        FillArrStd(OFB.sIattr, OFB.bIattr, 0, OFB.sStdTagSel(0))
        FillArrStd(OFB.sIeven, OFB.bIeven, 1, OFB.sStdTagSel(1))
        FillArrStd(OFB.sFeven, OFB.bFeven, 2, OFB.sStdTagSel(2))
        FillArrStd(OFB.sLeven, OFB.bLeven, 3, OFB.sStdTagSel(3))
        Fill_aTagSkip(OFB.sIattr, OFB.bIattr, 0, OFB.sStdTagSel(0))
        Fill_aTagSkip(OFB.sIeven, OFB.bIeven, 1, OFB.sStdTagSel(1))
        Fill_aTagSkip(OFB.sFeven, OFB.bFeven, 2, OFB.sStdTagSel(2))
        Fill_aTagSkip(OFB.sLeven, OFB.bLeven, 3, OFB.sStdTagSel(3))
        ' aTagSkip is sorted once after all four types have added to it.
        aTagSkip.Sort()
        Dim i As Integer = OFB.aIattrS.Count
        ' A list is only used when its boStdDef flag is set. Entries of type 3 go to the family
        ' list when they start with "SLGS" and to the individual list otherwise.
        If i > 0 AndAlso OFB.boStdDef(0) Then
            For i2 As Integer = 0 To i - 1
                aTag.Add(OFB.aIattrS(i2))
            Next
        End If
        i = OFB.aIevenS.Count
        If i > 0 AndAlso OFB.boStdDef(1) Then
            For i2 As Integer = 0 To i - 1
                aTag.Add(OFB.aIevenS(i2))
            Next
        End If
        i = OFB.aFevenS.Count
        If i > 0 AndAlso OFB.boStdDef(2) Then
            For i2 As Integer = 0 To i - 1
                aTagL.Add(OFB.aFevenS(i2))
            Next
        End If
        i = OFB.aLevenS.Count
        If i > 0 AndAlso OFB.boStdDef(3) Then
            For i2 As Integer = 0 To i - 1
                Dim s1 As String = OFB.aLevenS(i2)
                If s1.StartsWith("SLGS") Then aTagL.Add(s1) Else aTag.Add(s1)
            Next
        End If
        aTagI.Clear() : aNamI.Clear() : aTagF.Clear() : aNamF.Clear()
        Dim j As Integer, s As String
        ' bTagI and bTagF count the entries before splitting. An entry with no ";" after restoring
        ' sTrT, or with ";" first, is dropped, so aTagI/aNamI can end up shorter than bTagI. The
        ' two lists stay index-aligned because both are added to together.
        bTagI = aTag.Count
        If bTagI > 0 Then
            ' Sorting happens before the sTrT marker is turned back into ";", so the order follows
            ' the encoded text.
            aTag.Sort()
            For i = 0 To bTagI - 1
                s = aTag(i).Replace(OFB.sTrT, ";")
                j = s.IndexOf(";")
                If j > 0 Then
                    aTagI.Add(s.Substring(0, j)) : aNamI.Add(s.Substring(j + 1))
                End If
            Next
        End If
        bTagF = aTagL.Count
        If bTagF > 0 Then
            aTagL.Sort()
            For i = 0 To bTagF - 1
                s = aTagL(i).Replace(OFB.sTrT, ";")
                j = s.IndexOf(";")
                If j > 0 Then
                    aTagF.Add(s.Substring(0, j)) : aNamF.Add(s.Substring(j + 1))
                End If
            Next
        End If
    End Sub

#End Region

End Class
