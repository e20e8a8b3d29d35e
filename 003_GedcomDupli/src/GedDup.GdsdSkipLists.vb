' Event handlers and helpers of the GedDup form: they pick and load .gdlt files through a combo
' box that lists the most recent file first, maintain two sorted skip lists and the
' duplicate-criteria controls, and show two GEDCOM INDI records of a duplicate pair side by side.
' PrepGedListe gathers the record numbers of all pairs without repeats, Ged.ReadGedDataDup fills
' sGedDup, and WriteOutLst then renders the pair at iShow, expanding family links through
' WriteOutFams and GetOutHwc. Form fields such as boLoad, sGdsdFileLoaded and the parallel id/data
' ArrayLists carry state between the handlers. WriteTss, WriteOut, PrbInit/PrbStep and DeleteFile
' are shared status, log, progress and file utilities.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.Windows.Forms.Form
Imports System.IO
Imports System.Drawing.Printing


Partial Friend Class GedDup
	Inherits System.Windows.Forms.Form



	''' <summary>
	''' Wired to both the close and the start button; each of the three ...Fuss routines runs only
	''' when its matching flag is False.
	''' </summary>
	Private Sub SchliessenDupFile(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSchliessen.Click, cmdStart.Click
		If Not boDupFile Then
			DupliFuss()
		End If
		If Not boMergeFile Then
			Merge.MergeLiFuss()
		End If
		If Not boSyncFile Then
			Sync.SyncLiFuss()
		End If
	End Sub

	''' <summary>
	''' Pending data is checked before the dialog opens. When a file is already chosen, the dialog
	''' starts in that file's folder; otherwise it starts in sBaseDir with an empty name.
	''' </summary>
	Private Sub CmdGdsdLade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGdsdLade.Click
		Check4SaveNoDup()
		If cmbGdsdDatei.Text.Length > 0 Then
			Gdsd.Check4SaveValid()
			fileLade.FileName = cmbGdsdDatei.Text
			fileLade.InitialDirectory = Path.GetDirectoryName(cmbGdsdDatei.Text)
		Else
			fileLade.FileName = ""
			fileLade.InitialDirectory = sBaseDir
		End If
		fileLade.Filter = lFd(1) '.gdlt
		If fileLade.ShowDialog() = Windows.Forms.DialogResult.OK Then
			Gdsd.InitGdsdForm()
			' Add1CmbGdsdDatei sets SelectedIndex, which raises CmbGdsdDatei_SelectedIndexChanged;
			' with boLoad False that handler skips the save check, the form reset and the load, so
			' the file is loaded only once, by GdsdLade("B") below.
			boLoad = False  'somehow changes selection but must call only if from button pushed
			Add1CmbGdsdDatei(fileLade.FileName)
			boLoad = True
			GdsdLade("B"c)
		Else
			WriteTss(lMb(26))
		End If
	End Sub

	''' <summary>
	''' Reloads only when the combo text names a file other than sGdsdFileLoaded, so repeated calls
	''' for the same file do nothing. With cTyp "C", data of a file loaded earlier is checked for
	''' saving first; with "B" the caller has already done that.
	''' </summary>
	Private Sub GdsdLade(ByVal cTyp As Char)
		If cmbGdsdDatei.Text.Length > 0 AndAlso sGdsdFileLoaded <> cmbGdsdDatei.Text Then
			WriteTss("")
			If cTyp = "C" AndAlso sGdsdFileLoaded.Length > 0 Then
				Gdsd.Check4SaveValid()
			End If
			' The name is recorded before reading, so a nested call for the same file is already
			' treated as loaded.
			sGdsdFileLoaded = cmbGdsdDatei.Text
			Gdsd.ReadGdsdData(sGdsdFileLoaded)
			Gdsd.TransMaskGdsdData(MskOld)
			CheckDataFile()
		End If
	End Sub

	''' <summary>
	''' Index 0 is always the newest entry. Picking a later entry (boNew) moves it to the top
	''' through Add1CmbGdsdDatei. That raises this handler again with index 0, and the second
	''' GdsdLade call then finds the file already loaded.
	''' </summary>
	Private Sub CmbGdsdDatei_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbGdsdDatei.SelectedIndexChanged
		Dim sFile As String = cmbGdsdDatei.SelectedItem
		Dim boNew As Boolean = (cmbGdsdDatei.SelectedIndex > 0)
		If boLoad Then
			Gdsd.Check4SaveValid()
		End If
		If boNew Then
			Add1CmbGdsdDatei(sFile)
		End If
		If boLoad Then
			Gdsd.InitGdsdForm()
		End If
		If boLoad Then
			GdsdLade("C"c)
		End If
	End Sub

	Private Sub CmbGdsdDatei_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbGdsdDatei.TextChanged
		' The list file name is the full combo text plus ".txt", e.g. "C:\g\a.gdlt" gives
		' "C:\g\a.gdlt.txt".
		sListFile = cmbGdsdDatei.Text & ".txt"
	End Sub

	''' <summary>
	''' Paths that do not exist are ignored. Every copy of the path is removed first, walking
	''' backwards so that RemoveAt does not shift indices still to be visited, and the path is then
	''' inserted at the top. The result is a most-recent-first list with no duplicates, and the new
	''' entry is selected.
	''' </summary>
	Private Sub Add1CmbGdsdDatei(ByVal sTxt As String)
		If File.Exists(sTxt) Then
			If cmbGdsdDatei.Items.Count = 0 Then
				cmbGdsdDatei.Items.Add(sTxt)
			Else
				For i As Int32 = cmbGdsdDatei.Items.Count - 1 To 0 Step -1
					If cmbGdsdDatei.Items(i) = sTxt Then
						cmbGdsdDatei.Items.RemoveAt(i)
					End If
				Next
				cmbGdsdDatei.Items.Insert(0, sTxt)
			End If
			cmbGdsdDatei.SelectedIndex = 0
		End If
	End Sub

	Private Sub CmdGdsdSpeicher_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGdsdSpeicher.Click
		GdsdSpeicher()
	End Sub

	Private Sub CmdInitGdsd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdInitGdsd.Click
		Gdsd.InitGdsdForm()
	End Sub

	''' <summary>
	''' GetNameSkip rebuilds the sorted aNameSkip from the list box, because BinarySearch is only
	''' valid on a sorted list; a negative result means the name is not yet listed.
	''' </summary>
	Private Sub CmdAddNameSkip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAddSkipName.Click
		Dim sTst As String
		sTst = txtSkipName.Text
		If sTst.Length <> 0 Then
			GetNameSkip()
			If aNameSkip.BinarySearch(sTst) <= -1 Then
				lstSkipName.Items.Add(sTst)
				txtSkipName.Text = ""
			Else
				WriteTss(lMs(17))
			End If
		End If
	End Sub

	Private Sub CmdDelAllNameSkip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelAllSkipName.Click
		lstSkipName.Items.Clear()
	End Sub

	Private Sub CmdDelSelNameSkip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelSelSkipName.Click
		' Only the first selected row is removed.
		If lstSkipName.SelectedItems.Count > 0 Then
			lstSkipName.Items.RemoveAt(lstSkipName.SelectedIndices(0))
		End If
	End Sub


	''' <summary>
	''' Same check as for the name list: aDupSkip is rebuilt and sorted before BinarySearch is used.
	''' </summary>
	Private Sub CmdAddDupSkip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAddSkipDup.Click
		Dim sTst As String
		sTst = txtSkipDup.Text
		If sTst.Length <> 0 Then
			GetDupSkip()
			If aDupSkip.BinarySearch(sTst) <= -1 Then
				lstSkipDup.Items.Add(sTst)
				txtSkipDup.Text = ""
			Else
				WriteTss(lMs(17))
			End If
		End If
	End Sub

	Private Sub CmdDelAllDupSkip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelAllSkipDup.Click
		lstSkipDup.Items.Clear()
	End Sub

	Private Sub CmdDelSelDupSkip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelSelSkipDup.Click
		If lstSkipDup.SelectedItems.Count > 0 Then
			lstSkipDup.Items.RemoveAt(lstSkipDup.SelectedIndices(0))
		End If
	End Sub

	''' <summary>
	''' Each criterion enables its own panel, and the minimum number of matching data is set to the
	''' count of checked criteria, at least 1. E.g. with surname and date checked it is 2, and with
	''' none checked it is 1.
	''' </summary>
	Private Sub ChkDupParameter(ByVal sender As Object, ByVal e As EventArgs) Handles chkDupNnam.CheckedChanged, chkDupDate.CheckedChanged, chkDupVnam.CheckedChanged, chkDupOnam.CheckedChanged
		Dim iDupPara As Int32 = 0
		pnlDupNnam.Enabled = chkDupNnam.Checked
		chkMul1Nnam.Enabled = chkDupNnam.Checked
		pnlDupDate.Enabled = chkDupDate.Checked
		pnlDupVnam.Enabled = chkDupVnam.Checked
		pnlDupOnam.Enabled = chkDupOnam.Checked
		chkMul1Onam.Enabled = chkDupOnam.Checked
		If chkDupNnam.Checked Then
			iDupPara += 1
		End If
		If chkDupDate.Checked Then
			iDupPara += 1
		End If
		If chkDupVnam.Checked Then
			iDupPara += 1
		End If
		If chkDupOnam.Checked Then
			iDupPara += 1
		End If
		nudMinDat.Value = Math.Max(1, iDupPara)
    End Sub

	Private Sub ChkChangeDate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkChangeDate.CheckedChanged
		pnlChangeDate.Enabled = chkChangeDate.Checked
	End Sub

	Private Sub TxtChangeDate_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtChangeDate.TextChanged
		' The label turns red whenever PrepTagName would alter the text. "chan" becomes "CHAN" and
		' is flagged; "CHAN;_UID" stays unchanged and is shown normally.
		lblChangeDate.ForeColor = IIf(txtChangeDate.Text = PrepTagName(txtChangeDate.Text), SystemColors.ControlText, Color.Red)
	End Sub

	Private Sub TxtSkipName_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtSkipName.GotFocus
		WriteTss("")
	End Sub

	Private Sub TxtSkipName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSkipName.TextChanged
		WriteTss(IIf(txtSkipName.Text = "", "", lMb(79)))
	End Sub

	Private Sub TxtSkipDup_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSkipDup.TextChanged
		WriteTss(IIf(txtSkipDup.Text = "", "", lMb(79)))
	End Sub
	''' <summary>
	''' Backspace (8) and the ASCII punctuation ranges space to "/", ":" to "@", "[" to "`" and "{"
	''' to "~" pass. Digits, letters, other control keys and characters above "~" are swallowed.
	''' </summary>
	Private Sub TxtDupNnamSep_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtDupNnamSep.KeyPress
		Dim i As Int32 = Asc(e.KeyChar)
		If i <> 8 Then
			If i < Asc(" ") OrElse i > Asc("/") Then
				If i < Asc(":") OrElse i > Asc("@") Then
					If i < Asc("[") OrElse i > Asc("`") Then
						If i < Asc("{") OrElse i > Asc("~") Then
							e.Handled = True
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Removes repeated characters and keeps each first occurrence in its order, e.g. "--/-"
	''' becomes "-/". An empty field falls back to "-". The status message appears only when the
	''' text was changed.
	''' </summary>
	Private Sub TxtDupNnamSep_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtDupNnamSep.LostFocus
		Dim i As Integer
		Dim sDelim As String = txtDupNnamSep.Text
		Dim sDelimClean As String
		If sDelim.Length > 1 Then
			sDelimClean = sDelim.Substring(0, 1)
			For i = 1 To txtDupNnamSep.Text.Length - 1
				If sDelimClean.IndexOf(sDelim.Substring(i, 1)) < 0 Then
					sDelimClean &= sDelim.Substring(i, 1)
				End If
			Next i
		Else
			If sDelim.Length = 1 Then
				sDelimClean = sDelim
			Else
				sDelimClean = "-"
			End If
		End If
		txtDupNnamSep.Text = sDelimClean
		If sDelim <> sDelimClean Then
			WriteTss(lMs(225))
		End If
	End Sub

	''' <summary>
	''' Same cleanup as for the surname separator: duplicates are dropped, empty becomes "-".
	''' </summary>
	Private Sub TxtDupOnamSep_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtDupOnamSep.LostFocus
		Dim i As Integer
		Dim sDelim As String = txtDupOnamSep.Text
		Dim sDelimClean As String
		If sDelim.Length > 1 Then
			sDelimClean = sDelim.Substring(0, 1)
			For i = 1 To txtDupOnamSep.Text.Length - 1
				If sDelimClean.IndexOf(sDelim.Substring(i, 1)) < 0 Then
					sDelimClean &= sDelim.Substring(i, 1)
				End If
			Next i
		Else
			If sDelim.Length = 1 Then
				sDelimClean = sDelim
			Else
				sDelimClean = "-"
			End If
		End If
		txtDupOnamSep.Text = sDelimClean
		If sDelim <> sDelimClean Then
			WriteTss(lMs(225))
		End If
	End Sub

	''' <summary>
	''' Blocks control codes 0-7 and 9-32, which include tab, CR and space, so skip entries cannot
	''' hold whitespace. Backspace (8) still passes.
	''' </summary>
	Private Sub TxtSkipDup_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtSkipDup.KeyPress
		Dim i As Int32 = Asc(e.KeyChar)
		If (i >= 0 AndAlso i <= 7) OrElse (i >= 9 AndAlso i <= 32) Then
			e.Handled = True
		End If
	End Sub


	''' <summary>
	''' Upper-cases the text and keeps only A-Z, "_" and ";", e.g. "Chan; _uid1" gives "CHAN;_UID".
	''' An empty string is returned unchanged.
	''' </summary>
	Public Function PrepTagName(ByVal sTxt As String) As String
		Dim i As Int32
		Dim iLen As Int32 = sTxt.Length
		If iLen > 0 Then
			Dim sTxtL As String = sTxt.ToUpper()
			sTxt = ""
			For i = 0 To iLen - 1
				If sTxtL(i) Like "[A-Z_;]" Then
					sTxt &= sTxtL(i)
				End If
			Next
        End If
        PrepTagName = sTxt
    End Function

	''' <summary>
	''' Clears and refills aNameSkip from the list box, skipping empty entries, then sorts it so
	''' that BinarySearch can be used on it.
	''' </summary>
	Private Sub GetNameSkip()
		Dim iSkipName As Int32 = lstSkipName.Items.Count
		aNameSkip.Clear()
		If iSkipName > 0 Then
			For i As Int32 = 0 To iSkipName - 1
				If lstSkipName.Items(i).length > 0 Then
					aNameSkip.Add(lstSkipName.Items(i))
				End If
			Next
			aNameSkip.Sort()
		End If
	End Sub

	''' <summary>
	''' Same rebuild for aDupSkip: empty entries are skipped and the result is sorted.
	''' </summary>
	Private Sub GetDupSkip()
		Dim iSkipDup As Int32 = lstSkipDup.Items.Count
		aDupSkip.Clear()
		If iSkipDup > 0 Then
			For i As Int32 = 0 To iSkipDup - 1
				If lstSkipDup.Items(i).length > 0 Then
					aDupSkip.Add(lstSkipDup.Items(i))
				End If
			Next
			aDupSkip.Sort()
		End If
	End Sub

	''' <summary>
	''' Splits the ";"-separated text, drops empty parts and stores the parts, sorted, into arr,
	''' which is cleared in place first. Split always returns at least one element. A typ other than
	''' C, M, S, T or Y leaves arr empty.
	''' </summary>
	Private Sub TextBox2ArrayList(ByVal sTxt As String, ByRef arr As ArrayList, ByVal typ As Char)
		Dim sNew As String
        Dim sArrNew() As String = sTxt.Split(";")
        Dim iArrNew As Int32 = sArrNew.Length
        arr.Clear()
        If iArrNew > 0 Then
            Select Case typ
                Case "C"c	'Chg-Date
                    For i As Int32 = 0 To iArrNew - 1
                        If sArrNew(i).Length > 0 Then
                            ' Change-date entries get the prefix "¤1 ", e.g. "CHAN" gives "¤1
                            ' CHAN".
                            sNew = "¤1 " & sArrNew(i)
                            arr.Add(sNew)
                        End If
                    Next
                Case "M"c 	'Edl-Mi-Tag
                    For i As Int32 = 0 To iArrNew - 1
                        ' With "M", "CHAN;NOTE;FAMS" gives only "1 NOTE", because CHAN, FAMS and
                        ' CHIL are excluded.
                        If sArrNew(i).Length > 0 _
                        AndAlso sArrNew(i) <> "CHAN" _
                        AndAlso sArrNew(i) <> "FAMS" _
                        AndAlso sArrNew(i) <> "CHIL" Then
                            sNew = "1 " & sArrNew(i)
                            arr.Add(sNew)
                        End If
                    Next
                Case "S"c	'Edl-Sour-Tag
                    For i As Int32 = 0 To iArrNew - 1
                        If sArrNew(i).Length > 0 _
                        AndAlso sArrNew(i) <> "CHAN" _
                        AndAlso sArrNew(i) <> "CREM" _
                        AndAlso sArrNew(i) <> "_CREAT" Then
                            sNew = "1 " & sArrNew(i)
                            arr.Add(sNew)
                        End If
                    Next
                Case "T"c	'Skip-DatSecTag
                    For i As Int32 = 0 To iArrNew - 1
                        If sArrNew(i).Length > 0 Then
                            sNew = sArrNew(i)
                            arr.Add(sNew)
                        End If
                    Next
                Case "Y"c
                    For i As Int32 = 0 To iArrNew - 1
                        If sArrNew(i).Length > 0 Then
                            sNew = sArrNew(i)
                            arr.Add(sNew)
                        End If
                    Next
            End Select
            arr.Sort()
        End If
	End Sub

	Private Sub CmdInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdInfo.Click
        ' Base.InsDat inserts the program folder and the ini folder into the message text.
        MessageBox.Show(Base.InsDat(lMb(47), sAppDir, sGedIniDir, "", ""), lMb(46) & lMs(91), MessageBoxButtons.OK, MessageBoxIcon.Information)
	End Sub

	''' <summary>
	''' lstDataOut, arrNoDupO and arrNoDu are parallel, so the same index is removed from all three.
	''' The counters are refreshed from arrNoDupO, and boAddNoDup marks the data as changed.
	''' </summary>
	Private Sub CmdDelRec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelRec.Click
		Dim iSel As Int32
		If lstDataOut.SelectedItems.Count > 0 Then
			iSel = lstDataOut.SelectedIndices(0)
			lstDataOut.Items.RemoveAt(iSel)
			arrNoDupO.RemoveAt(iSel)
			arrNoDu.RemoveAt(iSel)
			iNoDup = arrNoDupO.Count
			cmdNoDup.Text = "NoDup: " & iNoDup
			lblNoDupInFile.Text = iNoDup & lMs(86)
			boAddNoDup = True
		End If
	End Sub

	Private Sub CmdDelData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelData.Click
		lstDataOut.Items.Clear()
		InitNoduData()
	End Sub

    ''' <summary>
    ''' Shows the pair at iShow: its two record numbers are looked up in arrGedDup, and the record
    ''' text at that same index in sGedDup is split on "¤" into one list row per GEDCOM line.
    ''' </summary>
    Private Sub WriteOutLst()
        Dim iDupLine, iPoint As Int32
        Dim sArrDup() As String
        Dim sLit As String

        If arrGedDup.Count > 0 Then
            lstGed1.BeginUpdate()
            lstGed2.BeginUpdate()
            lstGed1.Items.Clear()
            lstGed2.Items.Clear()
            iDupLine = arrGedDup.IndexOf(iGedDup(0, iShow))
            sArrDup = sGedDup(0, iDupLine).Split("¤")
            ' The first line looks like "0 @I12@ INDI". Cutting before " INDI" and dropping the
            ' first two characters leaves "@I12@". GetOutHwc uses this id to leave out the shown
            ' person.
            sLit = sArrDup(0).Substring(0, sArrDup(0).LastIndexOf(" INDI")).Substring(2)
            ' The loop stops one element short, so the last piece after the final "¤" is not
            ' listed.
            For iPoint = 0 To sArrDup.Length - 2
                lstGed1.Items.Add(sArrDup(iPoint))
                If (boFams AndAlso sArrDup(iPoint).StartsWith("1 FAMS ")) _
                OrElse (boFamc AndAlso sArrDup(iPoint).StartsWith("1 FAMC ")) Then
                    ' For "1 FAMS @F3@", Substring(7) gives "@F3@", whose family lines are then
                    ' listed under the person.
                    WriteOutFams(sArrDup(iPoint).Substring(7).Trim, sLit, 0, boHW, boChil)
                End If
            Next
            iDupLine = arrGedDup.IndexOf(iGedDup(1, iShow))
            sArrDup = sGedDup(0, iDupLine).Split("¤")
            sLit = sArrDup(0).Substring(0, sArrDup(0).LastIndexOf(" INDI")).Substring(2)
            For iPoint = 0 To sArrDup.Length - 2
                lstGed2.Items.Add(sArrDup(iPoint))
                If (boFams AndAlso sArrDup(iPoint).StartsWith("1 FAMS ")) _
                OrElse (boFamc AndAlso sArrDup(iPoint).StartsWith("1 FAMC ")) Then
                    WriteOutFams(sArrDup(iPoint).Substring(7).Trim, sLit, 1, boHW, boChil)
                End If
            Next
            ' The shown pair number is 1-based.
            txtZielDup.Text = (iShow + 1)
            lstGed1.EndUpdate()
            lstGed2.EndUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Lists the lines of family sFams, indented, under list 1 (grp 0) or list 2. Element 0, the
    ''' family's own header line, is skipped, and a family with two or fewer pieces adds nothing.
    ''' For grp 1 the second file's families are used when boComp2Ged is set, otherwise the first
    ''' file's.
    ''' </summary>
    Private Sub WriteOutFams(ByVal sFams As String, ByVal sIdx As String, ByVal grp As Byte, ByVal boHW As Boolean, boChil As Boolean)
        Dim sHWC As String
        Dim sArrFams() As String = {""}
        Dim aHWC() As String = {"1 HUSB", "1 WIFE"}
        Dim iFamLine, iPoint As Int32
        Dim iHWC As Byte

        If grp = 0 Then
            iFamLine = aFamId.IndexOf(sFams)
            If iFamLine > -1 Then
                sArrFams = aFamDat(iFamLine).Split("¤")
                If sArrFams.Length > 2 Then
                    For iPoint = 1 To sArrFams.Length - 2
                        sHWC = ""
                        ' AndAlso makes the " @" test run first; a position above 4 guarantees at
                        ' least 6 characters before Substring(0, 6) is called. "1 HUSB @I5@"
                        ' qualifies with " @" at 6, and Substring(7) passes "@I5@" on.
                        If ((sArrFams(iPoint).IndexOf(" @") > 4) AndAlso boHW AndAlso (-1 < Array.IndexOf(aHWC, sArrFams(iPoint).Substring(0, 6)))) _
                        OrElse (boChil AndAlso sArrFams(iPoint).StartsWith("1 CHIL")) Then
                            sHWC = GetOutHwc(sArrFams(iPoint).Substring(7).Trim, sIdx, 0)
                        End If
                        lstGed1.Items.Add("  " & sArrFams(iPoint) & sHWC)
                    Next
                End If
            End If
        Else
            If boComp2Ged Then
                iHWC = 1
                iFamLine = aFamId2.IndexOf(sFams)
                If iFamLine > -1 Then
                    sArrFams = aFamDat2(iFamLine).Split("¤")
                End If
            Else
                iHWC = 0
                iFamLine = aFamId.IndexOf(sFams)
                If iFamLine > -1 Then
                    sArrFams = aFamDat(iFamLine).Split("¤")
                End If
            End If
            If iFamLine > -1 AndAlso sArrFams.Length > 2 Then
                For iPoint = 1 To sArrFams.Length - 2
                    If ((sArrFams(iPoint).IndexOf(" @") > 4) AndAlso boHW AndAlso (-1 < Array.IndexOf(aHWC, sArrFams(iPoint).Substring(0, 6)))) _
                    OrElse (boChil AndAlso sArrFams(iPoint).StartsWith("1 CHIL")) Then
                        ' iHWC tells GetOutHwc which person table to use: 1 for the second file, 0
                        ' for the first.
                        sHWC = GetOutHwc(sArrFams(iPoint).Substring(7).Trim, sIdx, iHWC)
                    Else
                        sHWC = ""
                    End If
                    lstGed2.Items.Add("  " & sArrFams(iPoint) & sHWC)
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns " [short data]" for the linked person, or " []" when the id is unknown. When the
    ''' linked person is the one being shown (sIdx), it returns an empty string, so that person's
    ''' own spouse line gets no bracket.
    ''' </summary>
    Private Function GetOutHwc(ByVal sIndi As String, ByVal sIdx As String, ByVal grp As Byte) As String
        Dim sHWC As String
        Dim sHWCZ As String = ""
        Dim iDatSatz As Int32

        If sIndi <> sIdx Then
            If grp = 0 Then
                iDatSatz = aIndiIdK.IndexOf(sIndi)
                If iDatSatz > -1 Then
                    sHWCZ = aIndiDatK(iDatSatz).Replace("¤", " ")
                End If
            Else
                If boComp2Ged Then
                    iDatSatz = aIndiIdK2.IndexOf(sIndi)
                    If iDatSatz > -1 Then
                        ' Second-file short data is used as stored, without replacing "¤" with
                        ' spaces.
                        sHWCZ = aIndiDatK2(iDatSatz)
                    End If
                Else
                    iDatSatz = aIndiIdK.IndexOf(sIndi)
                    If iDatSatz > -1 Then
                        sHWCZ = aIndiDatK(iDatSatz).Replace("¤", " ")
                    End If
                End If
            End If
            sHWC = " [" & sHWCZ & "]"
        Else
            sHWC = ""
        End If
        GetOutHwc = sHWC
    End Function

    ''' <summary>
    ''' Builds the key in both orders, "a¤b" and "b¤a", so a pair matches whichever record comes
    ''' first. On failure both outputs stay empty.
    ''' </summary>
    Public Sub BuildNoDupPair(ByVal i1 As Int32, ByVal i2 As Int32, ByRef sN1 As String, ByRef sN2 As String)
        Dim s1, s2 As String
        sN1 = ""
        sN2 = ""
        If rdbFileKey1.Checked Then
            s1 = sDaI(16, i1)
            s2 = sDaI(16, i2)
            If s1.Length = 0 OrElse s2.Length = 0 Then
                MessageBox.Show(lMs(84), lMs(85), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            s1 = GetNameData(i1)
            ' GetNameData always contains five ";" separators, so a length below 6 means all six
            ' fields are empty.
            If s1.Length < 6 Then
                Exit Sub
            End If
            s2 = GetNameData(i2)
            If s2.Length < 6 Then
                Exit Sub
            End If
        End If
        sN1 = s1 & "¤" & s2
        sN2 = s2 & "¤" & s1
    End Sub

    ''' <summary>
    ''' Joins fields 1, 0, 2, 3, 6 and 7 of record i with ";", e.g. "A;B;;;C;D".
    ''' </summary>
    Public Function GetNameData(i As Int32) As String
        Dim sKey As String
        sKey = sDaI(1, i) & ";" & sDaI(0, i) & ";" & sDaI(2, i) & ";" & sDaI(3, i) & ";" & sDaI(6, i) & ";" & sDaI(7, i)
        GetNameData = sKey
    End Function

    Public Sub PrepGedListe()
        Dim iGedGrp As Int32
        Dim iPoint As Int32
        Dim iLastLine As Int32

        WriteTss(lMs(73))
        Application.DoEvents()
        VisibilityOfButtons()
        ' The label uses the pair count before any cap below is applied.
        lblZielDup.Text = lMs(35) & "<" & iAnzGd + 1
        If Not boLic Then
            iAnzGd = Math.Min(iAnzGd, iNoLicDl)
        End If
        aFamDat2.Clear()
        aFamId2.Clear()
        aIndiDat.Clear()
        aIndiId.Clear()
        aIndiDat2.Clear()
        aIndiId2.Clear()
        aIndiDatK2.Clear()
        aIndiIdK2.Clear()
        aNoteDat.Clear()
        aNoteId.Clear()
        aNoteDat2.Clear()
        aNoteId2.Clear()
        aSourDat.Clear()
        aSourId.Clear()
        aSourDat2.Clear()
        aSourId2.Clear()
        aObjeDat.Clear()
        aObjeId.Clear()
        aObjeDat2.Clear()
        aObjeId2.Clear()
        'dupset einzeln
        arrGedDup.Clear()
        ' Both record numbers of every pair are collected, and each pair is marked in boGedDup.
        For iGedGrp = 0 To iAnzGd - 1
            arrGedDup.Add(iGedDup(0, iGedGrp))
            arrGedDup.Add(iGedDup(1, iGedGrp))
            boGedDup(iGedGrp) = True
        Next
        If arrGedDup.Count > 1 Then
            prbMain.Maximum = arrGedDup.Count
            ' Sorting places equal numbers next to each other, so removing each value equal to its
            ' predecessor leaves every record once; e.g. pairs (5,9) and (9,12) give 5,9,12.
            ' RemoveAt does not advance iPoint, because the next item slides into place.
            arrGedDup.Sort()
            iLastLine = arrGedDup(0)
            iPoint = 1
            Do While iPoint < arrGedDup.Count
                If iLastLine = arrGedDup(iPoint) Then
                    arrGedDup.RemoveAt(iPoint)
                Else
                    iLastLine = arrGedDup(iPoint)
                    iPoint += 1
                End If
            Loop
        End If
        ' sGedDup gets one slot per distinct record, matching arrGedDup's indices, which
        ' WriteOutLst relies on.
        ReDim sGedDup(0, arrGedDup.Count - 1)
        ReDim sGedDupId(0, arrGedDup.Count - 1)

        Ged.ReadGedDataDup()

        iShow = 0
        WriteOutLst()
    End Sub

	''' <summary>
	''' Works on 100 times the size and steps it one point. Increasing turns 8 into 9, 9 into 10, 10
	''' into 11 and 11 into 12; decreasing turns 9 into 8, 10 into 9, 11 into 10 and 12 into 11.
	''' </summary>
	Public Function NewFontSize(ByVal iOldSize As Int32, ByVal boInc As Boolean) As Int32
		If boInc Then
			Select Case 100 * iOldSize
                Case Is < 850
                    NewFontSize = 9
                Case 850 To 949
                    NewFontSize = 10
                Case 950 To 1049
                    NewFontSize = 11
                Case Is > 1050
                    NewFontSize = 12
            End Select
		Else
			Select Case 100 * iOldSize
                Case Is < 950
                    NewFontSize = 8
                Case 950 To 1049
                    NewFontSize = 9
                Case 1050 To 1150
                    NewFontSize = 10
                Case Is > 1150
                    NewFontSize = 11
            End Select
		End If
	End Function

	''' <summary>
	''' An existing .bak is removed first, because File.Copy without overwrite fails when the target
	''' exists. After the call only the .bak copy remains, and fina no longer exists.
	''' </summary>
	Public Sub FileBackup(ByVal fina As String)
		Dim finaBak As String = fina & ".bak"
		If File.Exists(fina) Then
			If File.Exists(finaBak) Then
				DeleteFile(finaBak, "FileBackup")
			End If
			File.Copy(fina, finaBak)
			DeleteFile(fina, "FileBackup")
		End If
	End Sub

	''' <summary>
	''' The lists and text boxes are cleared only when no pairs are left; the label is always
	''' updated.
	''' </summary>
	Public Sub InitTabList()
		If iAnzGd = 0 Then
			lstGed1.Items.Clear()
			lstGed2.Items.Clear()
			txtGed1.Text = ""
			txtGed2.Text = ""
			txtZielDup.Text = ""
			VisibilityOfButtons()
		End If
		lblZielDup.Text = lMs(35) & "<" & iAnzGd + 1
	End Sub


	Public Function Is_NotConxLine(ByVal sTxt As String) As Boolean
		Dim sTst() As String = {"CONC", "CONT"}
		' Reads the four characters after the level digit and space, e.g. "2 CONT text" gives
		' "CONT", so the result is False.
		Dim boConc As Boolean = (-1 < Array.IndexOf(sTst, sTxt.Substring(2, 4)))
		Is_NotConxLine = Not boConc
	End Function

	Public Function Is_PointerLine(ByVal sTxt As String) As Boolean
		Dim iPoint1, iPoint2 As Int32
		Dim boIsType As Boolean = False
		iPoint1 = sTxt.IndexOf("@")
		If iPoint1 > -1 Then
			iPoint2 = sTxt.LastIndexOf("@")
			If iPoint2 > iPoint1 Then
				boIsType = (sTxt.LastIndexOf("@") > iPoint1)
			End If
		End If
		Is_PointerLine = boIsType
	End Function

	''' <summary>
	''' Splits each entry at cSep into parallel lists: part 0 goes to aArr1 and part 1 to aArr2.
	''' Each entry must contain cSep, because part 1 is always read.
	''' </summary>
	Public Sub Arr2ArrList(ByVal sArrO() As String, ByRef aArr1 As ArrayList, ByRef aArr2 As ArrayList, ByVal cSep As Char)
        Dim iPoint As Int32
        Dim sArrTemp() As String

        aArr1.Clear()
        aArr2.Clear()
        For iPoint = 0 To sArrO.GetUpperBound(0)
            sArrTemp = sArrO(iPoint).Split(cSep)
            aArr1.Add(sArrTemp(0))
            aArr2.Add(sArrTemp(1))
        Next
    End Sub

	''' <summary>
	''' Retries the delete until it succeeds. Choosing Cancel in the error box ends the whole
	''' application through End; Retry loops again.
	''' </summary>
	Public Sub DeleteFile(ByVal sFiNa As String, ByVal sMod As String)
		Dim boStay As Boolean
		Do
			boStay = False
			Try
				File.Delete(sFiNa)
			Catch ex As Exception
				If MessageBox.Show(Base.InsDat(lMb(6), sMod, sFiNa, "", "") & ex.Message & lMb(7) & lMb(8), lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Cancel Then
					End
				Else
					boStay = True
				End If
			End Try
		Loop While boStay
	End Sub

	''' <summary>
	''' With a positive limit, the bar is shown only when max exceeds it; a limit of 0 or less
	''' leaves the visibility unchanged.
	''' </summary>
	Public Sub PrbInit(ByVal max As Int32, ByVal limit As Int32)
		prbMain.Value = 0
		If limit > 0 Then
			prbMain.Visible = (max > limit)
		End If
		prbMain.Maximum = max
	End Sub

	''' <summary>
	''' Message indices below 99 also write a status line, with the counter and iRecId grouped, e.g.
	''' 12345 as "12,345" in an English culture. DoEvents lets the form repaint during long loops.
	''' </summary>
	Public Sub PrbStep(ByVal idx As Int32, ByVal i As Int32)
        If idx < 99 Then
            WriteTss(lMs(idx) & i.ToString("#,##0") & " (=> " & iRecId.ToString("#,##0") & ")")
        End If
        prbMain.Value = i
        Application.DoEvents()
    End Sub

	''' <summary>
	''' Every text goes to the log file. The list shows it only while iAnzGd &lt; iMaxOut, one row
	''' per CRLF-separated line.
	''' </summary>
	Public Sub WriteOut(ByVal sTxt As String)
        Dim iPoint As Integer
        Dim sArrTxt() As String

        Try
            oLogFile.WriteLine(sTxt)
            If iAnzGd < iMaxOut Then
                sArrTxt = sTxt.Replace(vbCrLf, "¤").Split("¤")
                For iPoint = 0 To sArrTxt.Length - 1
                    lstOut.Items.Add(sArrTxt(iPoint))
                Next
            Else
                ' Once iAnzGd reaches iMaxOut, the lMs(103) lines are added and iMaxOut is lowered
                ' by one. Later calls then find iAnzGd above iMaxOut and add nothing more, e.g.
                ' with iMaxOut 500 the notice appears once at 500.
                If iAnzGd = iMaxOut Then
                    sArrTxt = lMs(103).Replace(vbCrLf, "¤").Split("¤")
                    For iPoint = 0 To sArrTxt.Length - 1
                        lstOut.Items.Add(sArrTxt(iPoint))
                    Next
                    iMaxOut -= 1
                End If
            End If
        Catch ex As Exception
            ' Errors go to the status bar in red through the "!" prefix.
            WriteTss("!" & ex.Message)
        End Try
    End Sub

	''' <summary>
	''' Both labels are reset first, so an empty text clears the status bar. A leading "!" shows the
	''' rest in red and "?" in highlight color on the first label; "|" shows it in red and "$" in
	''' highlight color on the second label, which then replaces the first. The prefix is dropped
	''' and a space is put in front.
	''' </summary>
	Public Sub WriteTss(ByVal sTxt As String)
		tssLabel.Visible = True
		tssLabelB.Visible = False
		tssLabel.Text = ""
		tssLabel.ForeColor = SystemColors.ControlText
		tssLabelB.Text = ""
		tssLabelB.ForeColor = SystemColors.ControlText
		If sTxt.Length > 0 Then
			If sTxt.StartsWith("!") Then
				tssLabel.ForeColor = Color.Red
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("?") Then
                tssLabel.ForeColor = SystemColors.Highlight
                tssLabel.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("|") Then
				tssLabel.Visible = False
				tssLabelB.Visible = True
				tssLabelB.ForeColor = Color.Red
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("$") Then
                tssLabel.Visible = False
                tssLabelB.Visible = True
                tssLabelB.ForeColor = SystemColors.Highlight
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            Else
                tssLabel.Text = " " & sTxt
            End If
        End If
	End Sub
End Class
