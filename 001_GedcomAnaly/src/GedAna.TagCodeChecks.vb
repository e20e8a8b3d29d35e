' Validates one parsed GEDCOM record and flags problems by passing codes to Mark_sOut. The record
' is held in sTag_Att as rows of tag (column 0) and value (column 1). CheckTag_GedL is the entry
' point: it skips text that matches sTagNoCheck, parses sTxt into sTag_Att, then sends the level-0
' tag to a version 7 or a version 5.5 record handler. Handlers such as MarkHead walk the rows by
' level, treating iTag > k as meaning that rows follow row k. They call CheckTagCode when
' boMarkCode is set, to test coded values against the code lists.
Imports System.IO
Imports OFBx.GedcomData
Partial Public Class GedAna
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Checks the value of row lvl against the allowed list for its tag. For EVEN, STAT and TYPE
	''' the list is chosen by the parent tag in row lvl-1. Plain lists mark 16 only when the value
	''' is missing from them.
	''' </summary>
	Private Sub CheckTagCode(ByVal lvl As Integer)
		Dim i_pa As Integer
		Dim iMax As Integer
		Dim sC() As String
		Dim sTagI As String = sTag_Att(lvl, 0)
		Select Case sTagI
			Case "ADOP"
				If Array.IndexOf(sCodeFamcAdopBy, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
			Case "AGE"
				If Array.IndexOf(sCodeAgeAll, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
			Case "CHAR"
				i_pa = Array.IndexOf(sCodeChar, sTag_Att(lvl, 1))
				If i_pa < 0 Then
					' A value outside sCodeChar is marked iGedL if it equals sCodeCharG and 16
					' otherwise; values inside sCodeChar are not marked.
					Mark_sOut(IIf(sCodeCharG = sTag_Att(lvl, 1), iGedL, 16))
				End If
			Case "EVEN" ' specifies a type of EVENT being classified or described.
				' Under any parent other than SOUR or DATA, EVEN is not checked.
				Select Case sTag_Att(lvl - 1, 0)
					Case "SOUR" ' A text string related to the event categorized such as I, BAPM, MARR, etc...
						If Array.IndexOf(sCodeEvenAttrType, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
					Case "DATA"
						Dim boTestCode_0 As Boolean = True
						' Spaces are removed before splitting, so "BIRT, DEAT" becomes
						' {"BIRT","DEAT"}. Every piece must be in sCodeEvenAttrType, and any miss
						' marks the line once with 16.
						sC = sTag_Att(lvl, 1).Replace(" ", "").Split(",")
						iMax = sC.Length
						If iMax > 0 Then
							For i_pa = 0 To iMax - 1
								boTestCode_0 = boTestCode_0 AndAlso Array.IndexOf(sCodeEvenAttrType, sC(i_pa)) >= 0
							Next
							If Not boTestCode_0 Then Mark_sOut(16)
						End If
				End Select
			Case "LATI"
				' LATI and LONG are compared against fixed two-element literal lists rather than a
				' shared code array.
				If Array.IndexOf(New String() {"Nx", "Sx"}, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
			Case "LONG"
				If Array.IndexOf(New String() {"Ex", "Wx"}, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
			Case "PEDI"
				If Array.IndexOf(sCodeFamcPedi, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
			Case "QUAY"
				If Array.IndexOf(sCodeQuay, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
			Case "RELA"
				' The literal "xxx" skips the check. Any other value is always marked: iGedL when
				' it is listed in sCodeAssoRelaG, and 16 otherwise.
				If sTag_Att(lvl, 1) <> "xxx" Then
					Mark_sOut(IIf(Array.IndexOf(sCodeAssoRelaG, sTag_Att(lvl, 1)) > -1, iGedL, 16))
				End If
			Case "RESN"
				' RESN goes through CheckMultiCode with sCodeResn instead of a single IndexOf
				' lookup.
				CheckMultiCode(sCodeResn, sTag_Att(lvl, 1))
			Case "ROLE"
				' Ticking chkRoleNoCheck turns off ROLE validation entirely.
				If Not chkRoleNoCheck.Checked AndAlso Array.IndexOf(sCodeEvAsRole, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
			Case "SEX"
				If Array.IndexOf(sCodeSex, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
			Case "STAT"
				Select Case sTag_Att(lvl - 1, 0)
					Case "FAMC"
						If Array.IndexOf(sCodeFamcStat, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
					' These six parents share sCodeLdsStat; STAT under any other parent is not
					' checked.
					Case "BAPL", "CONL", "ENDL", "INIL", "SLGC", "SLGS"
						If Array.IndexOf(sCodeLdsStat, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
				End Select
			Case "TYPE"
				Select Case sTag_Att(lvl - 1, 0)
					' _LOC and MARR types are always marked, iGedL for a listed value and 16
					' otherwise. FORM reuses the MEDI list.
					Case "_LOC"
						Mark_sOut(IIf(Array.IndexOf(sCode_LocTypeG, sTag_Att(lvl, 1)) > -1, iGedL, 16))
					Case "NAME"
						If Array.IndexOf(sCodeNameType, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
					Case "MARR"
						Mark_sOut(IIf(Array.IndexOf(sCodeMarrTypeG, sTag_Att(lvl, 1)) > -1, iGedL, 16))
					Case "FORM"
						If Array.IndexOf(sCodeMedi, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
				End Select
			Case "MEDI"
				If Array.IndexOf(sCodeMedi, sTag_Att(lvl, 1)) < 0 Then Mark_sOut(16)
			Case "_STAT"
				' _STAT is always marked as well, with iGedL when the value is in sCodeFam_StatG.
				Mark_sOut(IIf(Array.IndexOf(sCodeFam_StatG, sTag_Att(lvl, 1)) > -1, iGedL, 16))
		End Select
	End Sub
	Private Sub CheckTag_GedL()
		' Text containing any sTagNoCheck entry is marked by MarkUntested and is never parsed.
		If MarkUntested() Then
			sTag_Att = GetTag_Text(sTxt)
			sTag0 = sTag_Att(0, 0)
			' When iTag is 0 the record is a lone level-0 line, and most branches jump to ende
			' without marking; _LOC calls CheckGedL_Code_12_0 instead. Unknown level-0 tags are
			' marked 0.
			If boGedVers7 Then
				Select Case sTag0
					Case "INDI" : If iTag > 0 Then Call MarkIndi7() Else GoTo ende
					Case "FAM" : If iTag > 0 Then Call MarkFam7() Else GoTo ende
					Case "SNOTE" : If iTag > 0 Then Call MarkSnote() Else GoTo ende
					Case "SOUR" : If iTag > 0 Then Call MarkSour7() Else GoTo ende
					Case "OBJE" : If iTag > 0 Then Call MarkObje7() Else GoTo ende
					Case "REPO" : If iTag > 0 Then Call MarkRepo7() Else GoTo ende
					Case "_LOC"
						If iTag > 0 Then
							MarkLoc()
						Else
							CheckGedL_Code_12_0()
						End If
					Case "SUBM" : If iTag > 0 Then Call MarkSubm7() Else GoTo ende
					Case "HEAD" : If iTag > 0 Then Call MarkHead7() Else GoTo ende
					Case Else : Mark_sOut(0)
				End Select
			Else ' 5.5 / 5.5.1
				Select Case sTag0
					Case "INDI" : If iTag > 0 Then Call MarkIndi() Else GoTo ende
					Case "FAM" : If iTag > 0 Then Call MarkFam() Else GoTo ende
					Case "NOTE" : If iTag > 0 Then Call MarkNote() Else GoTo ende
					Case "SOUR" : If iTag > 0 Then Call MarkSour() Else GoTo ende
					Case "OBJE" : If iTag > 0 Then Call MarkObje() Else GoTo ende
					Case "REPO" : If iTag > 0 Then Call MarkRepo() Else GoTo ende
					Case "_LOC"
						If iTag > 0 Then
							MarkLoc()
						Else
							CheckGedL_Code_12_0()
						End If
					Case "SUBM" : If iTag > 0 Then Call MarkSubm() Else GoTo ende
					' SUBN is marked 13 whatever its content and is not handled further.
					Case "SUBN" : Mark_sOut(13)
					Case "HEAD" : If iTag > 0 Then Call MarkHead() Else GoTo ende
					Case Else : Mark_sOut(0)
				End Select
			End If
		End If
ende:
	End Sub
	''' <summary>
	''' Returns False after marking 13 for the first sTagNoCheck entry found anywhere in sTxt as a
	''' plain substring. An empty sTagNoCheck yields True.
	''' </summary>
	Private Function MarkUntested() As Boolean
		Dim boOK As Boolean = True
		For i As Integer = 0 To sTagNoCheck.Length - 1
			If sTxt.IndexOf(sTagNoCheck(i)) > -1 Then
				Mark_sOut(13)
				boOK = False : Exit For
			End If
		Next
		Return boOK
	End Function

	' Structure
	' HEADER: 1
	'        +1 SOUR <SOURCE_DESCRIPTION> {1:M}
	'        +2 VERS <VERSION_NUMBER> {0:1}
	'        +2 NAME <NAME_OF_PRODUCT> {0:1}
	'        +2 CORP <NAME_OF_BUSINESS> {0:1}
	'        +3 <<ADDRESS_STRUCTURE>> {0:1}
	'        +2 DATA <NAME_OF_SOURCE_DATA> {0:1}
	'        +3 DATE <PUBLICATION_DATE> {0:1}
	'        +3 COPR <COPYRIGHT_SOURCE_DATA> {0:1}
	'        +1 DEST <RECEIVING_SYSTEM_NAME> {0:1}
	'
	'        +1 DATE <TRANSMISSION_DATE> {0:1}
	'        +2 TIME <TIME_VALUE> {0:1}
	'
	'        +1 SUBM @XREF:SUBM@ {1:1}
	'
	'        +1 [SUBN @XREF:SUBN@|<NULL>] {0:M}
	'
	'        +1 FILE <FILE_NAME> {0:1}
	'        +1 COPR <COPYRIGHT_GEDCOM_FILE> {0:1}
	'        +1 GEDC {1:1}
	'        +2 VERS <VERSION_NUMBER> {1:1}
	'        +2 FORM LINEAGE-LINKED {1:1}
	'
	'        +1 CHAR <CHARACTER_SET> {1:1}
	'        +2 VERS <VERSION_NUMBER> {0:1}
	'
	'        +1 LANG <LANGUAGE_OF_TEXT> {0:M}
	'        +1 PLAC {0:1}
	'        +2 FORM <PLACE_HIERARCHY> {1:1}
	'        +1 NOTE <GEDCOM_CONTENT_DESCRIPTION> {0:1}
	'        +2 [CONT|CONC] <GEDCOM_CONTENT_DESCRIPTION> {0:M}

	Private Sub MarkHead()
		' k starts at 1, the level-1 row under HEAD, and nested blocks raise it to 2 to read the
		' child row. A row below a tag that allows no children is marked 8, and an unexpected
		' child tag goes to CheckTagU_Code_8_0.
		Dim k As Integer = 1
		Select Case sTag_Att(k, 0)
			Case "SUBM", "SUBN" : CheckAttr_At(k) : If iTag > k Then Mark_sOut(8)
			Case "COPR", "DEST", "FILE", "LANG" : CheckMissAttr(k) : If iTag > k Then CheckConXG(k)
			Case "CHAR"
				CheckMissAttr(k)
				' The CHAR value is checked against the code lists only when boMarkCode is set.
				If boMarkCode Then CheckTagCode(k)
				If iTag > k Then
					k = k + 1
					Select Case sTag_Att(k, 0)
						Case "VERS" : CheckMissAttr(k) : If iTag > k Then Mark_sOut(8)
						Case Else : CheckTagU_Code_8_0(k)
					End Select
				End If
			Case "DATE" : CheckMissAttr(k)
				If iTag > k Then
					k = k + 1
					Select Case sTag_Att(k, 0)
						Case "TIME" : CheckMissAttr(k) : If iTag > k Then Mark_sOut(8)
						Case Else : CheckTagU_Code_8_0(k)
					End Select
				End If
			Case "GEDC" : CheckNoAttr(k)
				If iTag > k Then
					k = k + 1
					Select Case sTag_Att(k, 0)
						Case "FORM", "VERS" : CheckMissAttr(k) : If iTag > k Then Mark_sOut(8)
						Case Else : CheckTagU_Code_8_0(k)
					End Select
				End If
			' NOTE passes the next row to CheckConX, while the COPR group and PLAC FORM pass their
			' own row to CheckConXG.
			Case "NOTE" : CheckMissAttr(k) : If iTag > k Then CheckConX(k + 1)
			Case "PLAC" : CheckNoAttr(k)
				If iTag > k Then
					k = k + 1
					Select Case sTag_Att(k, 0)
						Case "FORM" : CheckMissAttr(k) : If iTag > k Then CheckConXG(k)
						Case Else : CheckTagU_Code_8_0(k)
					End Select
				End If
			' The SOUR value itself is not checked here; its sub-rows, starting at k+1, go to
			' CheckHead_Sour.
			Case "SOUR" : If iTag > k Then CheckHead_Sour(k + 1)
			' _SCHEMA is marked 13 and its children are not examined.
			Case "_SCHEMA" : Mark_sOut(13)
			Case Else : Mark_sOut(0)
		End Select
	End Sub
End Class
