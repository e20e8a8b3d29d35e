' Generates the index ("Verzeichnis") output from settings held on the shared OFB form and in this
' class's fields. AusVerzeichnis builds the CSS first and saves OFB's date format, delimiter,
' month texts and the boGesDat/boEinDat flags. It then runs AusVzlInit, which copies control
' values into fields and OFB.boVzl and cleans the record arrays. After that it deletes old output
' files and writes the preface and frame/menu pages, then the list files, the
' note/repository/location/source lists and the index page. Finally it restores the saved OFB
' values, which happens only when no exception escapes on the way.
Imports System.IO
Partial Public Class AusVl
#Region "Verzeichnis-Dokumentvariablen"
	Dim bVzSpPerLi As Integer
	Dim bVzSpVnLi As Integer
	Dim bVzSpNnLi As Integer
	Dim bVzSpDatLi As Integer
	Dim bVzSpOrtLi As Integer
	Dim bVzSpOccLi As Integer
	Dim bVzSpCauLi As Integer
	Dim boVzPerNam As Boolean
	Dim boVzDatNam As Boolean
	Dim boVzOrtPart As Boolean
	Dim boVzKomp As Boolean
	Dim boVzStd2 As Boolean
	Dim boVzDeta As Boolean
	Dim boVzKmfrt As Boolean
	Dim boVzKurz As Boolean
	Dim boDeta2Spa As Boolean

	Dim boKurzVor As Boolean
	Dim boVzHori As Boolean
	Dim boVzLuT As Boolean
	Dim boVzAhnOrt As Boolean
	Dim boVzAhnNr As Boolean
	Dim boVzAhnId As Boolean
	Dim boSuprSurN As Boolean
	Dim boSuprPerN As Boolean
	Dim boNoLifeTimeSpace As Boolean ' Verzeichnis: 3. Spalte ohne " *" 
	Dim boVzSplit As Boolean

	Dim boDelBracPO As Boolean
	Dim boDelBracCD As Boolean

	Dim txtVnSep As String
	Dim txtNnSep As String
	Dim sVzOpen As String() = New String(2) {}
	Dim sVzKopf As String() = New String(1) {}
	Dim sVzKopfLuT As String() = New String(2) {}
	Dim sVzSplLast As String
	Dim sLastChar As String

	Dim bVzSplLast As Integer ' last Field with Entry con OVz_shrt()
	Dim bVzTyp As Integer  ' Sponsoren-Verzeichnis Sondertyp: 0: normal, 1: Titel-, 2: Matrikel-Verzeichnis
	Dim sKl As String() = New String(5) {}
	Dim boPhonLst As Boolean
	Dim boPhonNXa As Boolean() = New Boolean(0) {}
	Dim boDudenNoDat As Boolean
	Dim bSpa As Integer
	Dim iMinSplit As Integer = 1000
	Dim iMinSplitAnz As Integer = 500
	''' <summary>
	''' Filled in pairs (text width, link width) by AusVzlInit: 0/1 dates, 2/3 surnames, 4/5 places,
	''' 6/7 persons, 8/9 given names, 10/11 Occ, 12/13 Cau.
	''' </summary>
	Dim iVzColWi As Single() = New Single(13) {}
	Dim bOrtKomma As Byte
	Dim bJaTaKomma As Byte
#End Region

#Region "Ausschliessen von Orten"
	Dim sExclOrt As String()
	Dim iExclOrt As Integer
	Dim boExclOrt As Boolean
#End Region

#Region "ArrayList"
	Dim sVerzLst(,) As String = New String(3, 0) {}
	Dim iAnzV As Integer
	Dim bIdxR As Integer
	Dim sSortR(,) As String = New String(5, 0) {}
	Dim iAnzR As Integer
	Dim sSrtR(,) As String = New String(4, 0) {}
	Dim sPhonNAwork(,) As String = New String(0, 0) {}
	Dim iAnzT As Integer
	Dim iMaxT As Integer
	Dim iPrbCnt As Byte
	Dim boNoWord As Boolean 'ByTyp kein Latex nix Tiff
	Dim boRefDel As Boolean
	Dim sLzT As String
	Dim sLast As String
	Dim boSpa1 As Boolean
	Dim ahn(,) As Long = New Long(1, 0) {}
#End Region

#Region "Verzeichnis Variablen"

	Dim boVzSortBCDB As Boolean
	Dim boVzSortBC As Boolean
	Dim xNr As String
	Dim aHeim As New ArrayList
	Dim sHeimOrt() As String
	Dim iAnzO As Integer
	''' <summary>
	''' HTML fragment: non-breaking spaces around an escaped "-&gt;" arrow.
	''' </summary>
	Dim sAliZ As String = "&nbsp; -&gt; &nbsp;"
	Dim aRecNSRLO As New ArrayList
	Dim aSkipNN As New ArrayList
	Dim sTrColO As String = " bgcolor=""whitesmoke"""
	Dim sTrCol As String
	Dim boLinCo As Boolean() = New Boolean(0) {}

#End Region

	''' <summary>
	''' Hold OFB.bDatFrm, OFB.cDeliFrm and a copy of OFB.sMonT for the length of one run;
	''' AusVerzeichnis puts them back at its end.
	''' </summary>
	Dim bDatFrmTmp As Integer
	Dim cDeliFrmTmp As Char
	Dim sMonTtmp As String()

#Region "Routinen_Verzeichnis"

	Public Sub AusVerzeichnis()
		' Kept locally because both flags are forced True during generation, and the original
		' values are passed to AusVzlIndex and restored afterwards.
		Dim boGesDatI As Boolean = OFB.boGesDat
		Dim boEinDatI As Boolean = OFB.boEinDat
		Dim sExt As String() = {".css", "p.css"}
		' Four CSS names come from one base; with base "x" they are "x.css", "xp.css", "xv.css"
		' and "xvp.css".
		Dim sFCssVl As String = OFB.sCssPath & OFB.sOfbFNam
		Dim sFCssVl_S As String = sFCssVl & sExt(0)
		Dim sFCssVl_P As String = sFCssVl & sExt(1)
		Dim sFCssVl_S_R As String = sFCssVl & "v" & sExt(0)
		Dim sFCssVl_P_R As String = sFCssVl & "v" & sExt(1)
		OFB.iVlRedFont = Convert.ToInt32(OFB.nudVlFont.Value)
		' The reduced font counts as active only when the control value is above zero.
		OFB.boVlRedFont = OFB.iVlRedFont > 0
		OFB.AusC.BuildModCss("V"c, sFCssVl_S, sFCssVl_S_R, sFCssVl_P, sFCssVl_P_R)
		aSkipNN.Clear()
		' Semicolon-separated surname list, sorted after loading; an empty text field still yields
		' one empty entry.
		aSkipNN.AddRange(OFB.txtNachName.Text.Split(";"c))
		aSkipNN.Sort()
		' A clone is needed because AusVzlInit overwrites entries of OFB.sMonT in place, and the
		' untouched copy is restored at the end.
		sMonTtmp = CType(OFB.sMonT.Clone(), String())
		bDatFrmTmp = OFB.bDatFrm
		cDeliFrmTmp = OFB.cDeliFrm
		' Date formats above 5 are replaced by format 5 with "." as delimiter for this run only.
		If bDatFrmTmp > 5 Then
			OFB.bDatFrm = 5
			OFB.cDeliFrm = "."c
		End If
		boVzSortBCDB = OFB.grpVzSort.Enabled AndAlso Not OFB.rdbVzSortNam.Checked
		boVzSortBC = boVzSortBCDB AndAlso OFB.rdbVzSortBC.Checked
		boNoWord = Not OFB.boPrnt
		boRefDel = OFB.boRefDel
		boDelBracPO = OFB.chkEliTxtKlamPO.Checked AndAlso OFB.txtEliTxtKlamPO.Text.Length > 0
		boDelBracCD = OFB.chkEliTxtKlamCD.Checked AndAlso OFB.txtEliTxtKlamCD.Text.Length > 0
		' sLzT closes a cell after a spacer span, and sLast wraps it in a complete row spanning
		' four columns.
		sLzT = "<span class=""lzt"">&nbsp;</span></td>"
		sLast = "<td colspan=""4"">" & sLzT & "</tr>"
		OFB.StatWrite(OFB.lMs(57))
		' Maximum is 2 * iVzlMax + 7, and iPrbCnt counts up from zero; the bar is set to its
		' maximum once all lists are written.
		OFB.prbMain.Maximum = 2 * OFB.iVzlMax + 7
		iPrbCnt = 0
		OFB.prbMain.Value = iPrbCnt
		OFB.prbMain.Visible = True
		AusVzlInit()
		OFB.boGesDat = True
		OFB.boEinDat = True
		' Removes earlier output matching these patterns, where "?" matches one character and "*"
		' any run, so stale pages from a previous run do not remain.
		OFB.Base.DeleteFiles(OFB.sAusPath, "v?" & OFB.bTyp & "_*" & OFB.sFiEx)
		OFB.Base.DeleteFiles(OFB.sAusPath, "x?p_ofb" & OFB.bTyp & ".html")
		OFB.Base.DeleteFiles(OFB.sAusPath, "xo" & OFB.bTyp & "_p????.html")
		OFB.Base.DeleteFiles(OFB.sAusPath, "???_fra*.htm*")
		OFB.Base.DeleteFiles(OFB.sAusPath, "???_men*.htm*")
		' The preface is either generated as HTML or copied over any existing file; a failed copy
		' shows an error box, and generation still continues.
		If OFB.boOutVorw Then 'Vorwort
			If OFB.boCssVorw Then
				OFB.PrefFileHtml()
			Else
				Try
					File.Copy(OFB.sPrefFile, OFB.sAusPath & System.IO.Path.GetFileName(OFB.sVorwFile), True)
				Catch ex As Exception
					MessageBox.Show(OFB.Base.InsDat(OFB.lMb(6),
												"AusVerzeichnis", "Preface File.Copy", "", "") & ex.Message, OFB.lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
				End Try
			End If
			' IndexOf must exceed 1, so ".htm" has to appear after the second character of the
			' file name.
			If OFB.sPrefFile.IndexOf(".htm") > 1 AndAlso boNoWord Then AusFrame_SimpleList(OFB.sParVl(5), OFB.sVorwFile, 65)
		End If
		ConvertVornamen_sDaI()
		' Frame and menu pages are produced only for screen output, not when OFB.boPrnt is set.
		If boNoWord Then
			If OFB.boKomf2 AndAlso OFB.boVzl(2) Then
				OFB.AusO.Kopf4Zeilen("G"c, "vf" & OFB.bTyp & "_" & OFB.sParFF & OFB.sFiEx, "", "", "")
				Aus4Frame(OFB.sParFF, 2)
			End If
			Aus_Frame_Menu_EG()
		End If
		iPrbCnt += 1
		OFB.prbMain.Value = iPrbCnt
		Application.DoEvents()
		AusVzlFiles()
		Application.DoEvents()
		' SelectRecNSRL runs once, and only when at least one list is both enabled and non-empty.
		' Lists are then written in the order N, R, L, S, even though S has flag index 3 and L has
		' index 4; flag index 1 is never tested here.
		If (OFB.boNORSL_List(0) AndAlso OFB.iAnzNr > 0) OrElse
			(OFB.boNORSL_List(2) AndAlso OFB.iAnzRr > 0) OrElse
			(OFB.boNORSL_List(3) AndAlso OFB.iAnzSr > 0) OrElse
			(OFB.boNORSL_List(4) AndAlso OFB.iAnzLr > 0) Then
			aRecNSRLO = SelectRecNSRL()
			If OFB.boNORSL_List(0) AndAlso OFB.iAnzNr > 0 Then
				AusVzlNSRL(OFB.sNor, OFB.aNoteId, OFB.iAnzNr, "N"c)
			End If
			If OFB.boNORSL_List(2) AndAlso OFB.iAnzRr > 0 Then
				AusVzlNSRL(OFB.sRer, OFB.aRepoId, OFB.iAnzRr, "R"c)
			End If
			If OFB.boNORSL_List(4) AndAlso OFB.iAnzLr > 0 Then
				AusVzlNSRL(OFB.sLor, OFB.aLocId, OFB.iAnzLr, "L"c)
			End If
			If OFB.boNORSL_List(3) AndAlso OFB.iAnzSr > 0 Then
				AusVzlNSRL(OFB.sSor, OFB.aSourId, OFB.iAnzSr, "S"c)
			End If
		End If
		OFB.prbMain.Value = OFB.prbMain.Maximum
		OFB.AusI.AusVzlIndex(boGesDatI, boEinDatI)
		OFB.boGesDat = boGesDatI
		OFB.boEinDat = boEinDatI
		OFB.prbMain.Visible = False
		OFB.sMonT = sMonTtmp
		OFB.bDatFrm = bDatFrmTmp
		OFB.cDeliFrm = cDeliFrmTmp
	End Sub

	''' <summary>
	''' Reads all index settings from the form controls into fields and OFB.boVzl, then normalises
	''' the record arrays. It must run before any list is written.
	''' </summary>
	Private Sub AusVzlInit()
		Dim j As Integer
		Dim i As Integer = 0
		' For each of the 12 month entries, the text after the first ";" replaces OFB.sMonT;
		' "Januar;Jan." gives "Jan.". An entry without ";" or starting with ";" leaves sMonT
		' unchanged.
		Do
			j = OFB.sMonO(i).IndexOf(";")
			If j > 0 Then OFB.sMonT(i) = OFB.sMonO(i).Substring(j + 1)
			i += 1
		Loop While i <= 11
		' Slots 0/1, 12/13 and 19/20 each share one checkbox. Slot 11 also requires boTyp48, slot
		' 18 requires Not boTyp48, and slot 16 requires bPhonNN > 0.
		OFB.boVzl(0) = OFB.chkDokMannFrau.Checked
		OFB.boVzl(1) = OFB.chkDokMannFrau.Checked
		OFB.boVzl(2) = OFB.chkDokPerson.Checked
		OFB.boVzl(3) = OFB.chkDokVorNam.Checked
		OFB.boVzl(4) = OFB.chkDokNachNam.Checked
		OFB.boVzl(5) = OFB.chkDokBuergOrt.Checked
		OFB.boVzl(6) = OFB.chkDokBeruf.Checked
		OFB.boVzl(7) = OFB.chkDokGeburtDatum.Checked
		OFB.boVzl(8) = OFB.chkDokTodDatum.Checked
		OFB.boVzl(9) = OFB.chkDokOrtsNam.Checked
		OFB.boVzl(10) = OFB.chkDokHeiratDatum.Checked
		OFB.boVzl(11) = OFB.chkDokAhnen.Checked AndAlso OFB.boTyp48
		OFB.boVzl(12) = OFB.chkDokPart.Checked
		OFB.boVzl(13) = OFB.chkDokPart.Checked
		OFB.boVzl(14) = OFB.chkDokFamNam.Checked
		OFB.boVzl(15) = OFB.chkDokLebOrt.Checked
		OFB.boVzl(16) = OFB.chkDokNachNamPhon.Checked AndAlso OFB.bPhonNN > 0
		OFB.boVzl(17) = OFB.chkDokCoD.Checked
		OFB.boVzl(18) = OFB.chkDokJahrTag.Checked AndAlso Not OFB.boTyp48
		OFB.boVzl(19) = OFB.chkDokZuWe.Checked
		OFB.boVzl(20) = OFB.chkDokZuWe.Checked
		OFB.boVzl(21) = OFB.chkDokArbOrt.Checked
		OFB.boVzl(22) = OFB.chkDokRufNam.Checked
		OFB.boVzl(23) = OFB.chkDokHofNam.Checked
		OFB.boVzl(24) = OFB.chkDokAktual.Checked

		If OFB.boVzl(16) AndAlso OFB.aPhonNXa.Count > 0 Then
			' One flag per entry of OFB.aPhonNXa, all starting False; without entries, the
			' previous array is kept.
			boPhonNXa = New Boolean(OFB.aPhonNXa.Count - 1) {}
			For i = 0 To OFB.aPhonNXa.Count - 1 : boPhonNXa(i) = False : Next
		End If
		boPhonLst = OFB.boVzl(16) AndAlso OFB.bPhonNN > 0 AndAlso OFB.chkPhonNNList.Checked

		For i = 0 To OFB.iAnzVl.Length - 1 : OFB.iAnzVl(i) = 0 : Next

		' Home places are compared in lower case. iAnzO is the entry count, so "A;B" gives 2, and
		' an empty field gives 0 rather than 1.
		sHeimOrt = OFB.txtVzlZuWe.Text.ToLower().Split(";"c)
		i = sHeimOrt.GetUpperBound(0)
		iAnzO = IIf(OFB.txtVzlZuWe.Text.Length = 0, 0, 1 + i)

		bOrtKomma = Convert.ToByte(OFB.nudOrtPlac.Value)
		bJaTaKomma = Convert.ToByte(OFB.nudJaTaPlac.Value)
		boNoLifeTimeSpace = OFB.chkVlNameDelLz.Checked
		boVzKomp = OFB.chkNamKomp.Checked
		boVzAhnOrt = OFB.chkAhnOrt.Checked
		boVzAhnNr = OFB.chkAhnNr.Checked
		boVzAhnId = OFB.chkAhnId.Checked
		OFB.boVzAhnPart = OFB.boTyp68 AndAlso OFB.chkAhnPart.Checked
		bVzSpPerLi = Convert.ToInt32(OFB.nudPerLst.Value)
		bVzSpVnLi = Convert.ToInt32(OFB.nudVnLst.Value)
		bVzSpNnLi = Convert.ToInt32(OFB.nudNnLst.Value)
		bVzSpDatLi = Convert.ToInt32(OFB.nudDatLst.Value)
		bVzSpOrtLi = Convert.ToInt32(OFB.nudOrtLst.Value)
		bVzSpOccLi = Convert.ToInt32(OFB.nudOccLst.Value)
		bVzSpCauLi = Convert.ToInt32(OFB.nudCauLst.Value)
		boVzPerNam = OFB.chkPerNam.Checked
		' The date-name option applies only when the date list setting is 1 or 2.
		boVzDatNam = OFB.chkDatNam.Checked AndAlso (bVzSpDatLi = 1 OrElse bVzSpDatLi = 2)
		boVzOrtPart = OFB.chkOrtPart.Checked
		iVzColWi(0) = Convert.ToSingle(OFB.nudDatTxt.Value) : iVzColWi(1) = Convert.ToSingle(OFB.nudDatLnk.Value)
		iVzColWi(2) = Convert.ToSingle(OFB.nudNnTxt.Value) : iVzColWi(3) = Convert.ToSingle(OFB.nudNnLnk.Value)
		iVzColWi(4) = Convert.ToSingle(OFB.nudOrtTxt.Value) : iVzColWi(5) = Convert.ToSingle(OFB.nudOrtLnk.Value)
		iVzColWi(6) = Convert.ToSingle(OFB.nudPerTxt.Value) : iVzColWi(7) = Convert.ToSingle(OFB.nudPerLnk.Value)
		iVzColWi(8) = Convert.ToSingle(OFB.nudVnTxt.Value) : iVzColWi(9) = Convert.ToSingle(OFB.nudVnLnk.Value)
		iVzColWi(10) = Convert.ToSingle(OFB.nudOccTxt.Value) : iVzColWi(11) = Convert.ToSingle(OFB.nudOccLnk.Value)
		iVzColWi(12) = Convert.ToSingle(OFB.nudCauTxt.Value) : iVzColWi(13) = Convert.ToSingle(OFB.nudCauLnk.Value)
		' Separators are replaced only when their checkbox is both checked and enabled, with
		' spaces removed; otherwise the value from an earlier run stays.
		If OFB.chkSepVn.Checked AndAlso OFB.chkSepVn.Enabled Then txtVnSep = OFB.txtSepVn.Text.Replace(" ", "")
		If OFB.chkSepNn.Checked AndAlso OFB.chkSepNn.Enabled Then txtNnSep = OFB.txtSepNn.Text.Replace(" ", "")

		' Only the first entry is checked, so the "&nbsp;" prefix is added once even if this runs
		' again.
		If Not OFB.sSign(0).StartsWith("&nbsp;") Then
			j = OFB.sSign.Length - 1
			For i = 0 To j
				OFB.sSign(i) = "&nbsp;" & OFB.sSign(i)
			Next
		End If

		' For every record i, temporary column j of sDaItmp is written back to row idxDaItmp(j) of
		' sDaI.
		For i = 0 To OFB.iRecId - 1
			For j = 0 To OFB.iDaItmp - 1
				OFB.sDaI(OFB.idxDaItmp(j), i) = OFB.sDaItmp(j, i)
			Next
		Next
		' Special-character removal trims and collapses blanks in sDaI rows 4, 7, 10, 13, 18 and
		' 20 and in sDaF rows 1 and 4. It runs only when level 2 is set and records exist, and
		' place arrays are prepared per OFB.boOrt flags.
		If OFB.boEliSort Then
			If OFB.iEliSpChar(2) > 0 AndAlso OFB.iRecId > 0 Then
				For i = 0 To OFB.iRecId - 1
					Dim iEl As Integer() = New Integer() {4, 7, 10, 13, 18, 20}
					For j = 0 To iEl.Length - 1
						OFB.sDaI(iEl(j), i) = OFB.Base.RemMultBlank(OFB.EliSpecChars(OFB.sDaI(iEl(j), i), 2).Trim)
					Next
				Next
				If OFB.boOrt(7) Then PrepEvenResiLoc(OFB.sEvOrtI, OFB.iRecId)
				If OFB.boOrt(9) Then PrepEvenResiLoc(OFB.sResiOrtI, OFB.iRecId)
			End If

			If OFB.iEliSpChar(2) > 0 AndAlso OFB.iRecFd > 0 Then
				For i = 0 To OFB.iRecFd - 1
					Dim iEl As Integer() = New Integer() {1, 4}
					For j = 0 To iEl.Length - 1
						OFB.sDaF(iEl(j), i) = OFB.EliSpecChars(OFB.sDaF(iEl(j), i), 2)
						OFB.sDaF(iEl(j), i) = OFB.Base.RemMultBlank(OFB.sDaF(iEl(j), i).Trim)
					Next
				Next
				If OFB.boOrt(8) Then PrepEvenResiLoc(OFB.sEvOrtF, OFB.iRecFd)
				If OFB.boOrt(10) Then PrepEvenResiLoc(OFB.sResiOrtF, OFB.iRecFd)
			End If
		End If

		boSuprSurN = OFB.chkNnKurz.Checked AndAlso OFB.chkNnKurz.Enabled
		boSuprPerN = OFB.chkPerKurz.Checked AndAlso OFB.chkPerKurz.Enabled

		' iExclOrt holds the last index of sExclOrt and stays -1 when no exclusion text is given;
		' boExclOrt marks that the list is in use.
		boExclOrt = False
		iExclOrt = -1
		If OFB.txtVzlExclOrt.Text.Length > 0 Then sExclOrt = OFB.txtVzlExclOrt.Text.Split(";"c) : iExclOrt = sExclOrt.Length - 1 : boExclOrt = True

		' Name fragments around OFB.sNamLn(0) and (1): entries 0 and 1 close and reopen a link,
		' entries 2 and 3 use plain spaces, and entries 4 and 5 are not set here.
		sKl(0) = """>" & OFB.sNamLn(0)
		sKl(1) = OFB.sNamLn(1) & "</a> "
		sKl(2) = " " & OFB.sNamLn(0)
		sKl(3) = OFB.sNamLn(1) & " "
	End Sub

#End Region

End Class
