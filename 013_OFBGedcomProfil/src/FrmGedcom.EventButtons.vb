' Event handlers and helpers for a GEDCOM profile form. Four pairs of "available" and "selected"
' list boxes, indexed 0 to 3, each have buttons to fill all, move one item either way, and reset,
' with the fill and reset going through FillArrStd. Text boxes collect GEDCOM tags and event types
' to skip, with keystroke filtering and status-strip feedback through WriteTss. GetLngData loads
' the UTF-8 language file section by section into the message, form-data and array tables.
' LngArrPrep fills the four structure arrays and their original copies.
Imports System.IO
Imports System.Text

Imports OFB_Base

Partial Public Class FrmGedcom
	Inherits System.Windows.Forms.Form

#Region " Felder "
#End Region ' Felder

#Region " Steuerelemente "
#End Region ' Steuerelemente

#Region " Reiter: Weitere GEDCOM-Strukturen "
#Region " IndivAttributes "
	''' <summary>
	''' Passes a default of twenty "1" characters to FillArrStd for the individual-attribute arrays,
	''' group index 0, then empties the available list.
	''' </summary>
	Private Sub CmdIattr1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIattr1.Click
		Dim sDefault As String
		sDefault = "11111111111111111111"
		FillArrStd(sIattr, bIattr, 0, sDefault)
		Me.lstIattrAva.Items.Clear()
	End Sub
	''' <summary>
	''' Moves only the first selected entry. It is added to the target list before it is removed,
	''' because after RemoveAt the selection no longer refers to that item.
	''' </summary>
	Private Sub CmdIattr2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIattr2.Click
		If Me.lstIattrAva.SelectedItems.Count > 0 Then
			Me.lstIattrSel.Items.Add(Me.lstIattrAva.SelectedItems(0))
			Me.lstIattrAva.Items.RemoveAt(Me.lstIattrAva.SelectedIndices(0))
		End If
	End Sub
	''' <summary>
	''' Same add-then-remove order as the forward move, in the opposite direction.
	''' </summary>
	Private Sub CmdIattr3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIattr3.Click
		If Me.lstIattrSel.SelectedItems.Count > 0 Then
			Me.lstIattrAva.Items.Add(Me.lstIattrSel.SelectedItems(0))
			Me.lstIattrSel.Items.RemoveAt(Me.lstIattrSel.SelectedIndices(0))
		End If
	End Sub
	''' <summary>
	''' Reset counterpart of CmdIattr1: passes the default "0" to FillArrStd for group 0 and empties
	''' the selected list.
	''' </summary>
	Private Sub CmdIattr4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIattr4.Click
		Dim sDefault As String
		sDefault = "0"
		FillArrStd(sIattr, bIattr, 0, sDefault)
		Me.lstIattrSel.Items.Clear()
	End Sub
#End Region ' IndivAttributes

#Region " IndivEvents "
	''' <summary>
	''' Same four-button pattern as the attributes; individual events use group index 1.
	''' </summary>
	Private Sub CmdIeven1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIeven1.Click
		Dim sDefault As String
		sDefault = "11111111111111111111"
		FillArrStd(sIeven, bIeven, 1, sDefault)
		Me.lstIevenAva.Items.Clear()
	End Sub
	Private Sub CmdIeven2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIeven2.Click
		If Me.lstIevenAva.SelectedItems.Count > 0 Then
			Me.lstIevenSel.Items.Add(Me.lstIevenAva.SelectedItems(0))
			Me.lstIevenAva.Items.RemoveAt(Me.lstIevenAva.SelectedIndices(0))
		End If
	End Sub
	Private Sub CmdIeven3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIeven3.Click
		If Me.lstIevenSel.SelectedItems.Count > 0 Then
			Me.lstIevenAva.Items.Add(Me.lstIevenSel.SelectedItems(0))
			Me.lstIevenSel.Items.RemoveAt(Me.lstIevenSel.SelectedIndices(0))
		End If
	End Sub
	Private Sub CmdIeven4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIeven4.Click
		Dim sDefault As String
		sDefault = "0"
		FillArrStd(sIeven, bIeven, 1, sDefault)
		Me.lstIevenSel.Items.Clear()
	End Sub
#End Region ' IndivEvents

#Region " FamilyEvents "
	''' <summary>
	''' Family events use group index 2.
	''' </summary>
	Private Sub CmdFeven1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFeven1.Click
		Dim sDefault As String
		sDefault = "11111111111111111111"
		FillArrStd(sFeven, bFeven, 2, sDefault)
		Me.lstFevenAva.Items.Clear()
	End Sub
	Private Sub CmdFeven2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFeven2.Click
		If Me.lstFevenAva.SelectedItems.Count > 0 Then
			Me.lstFevenSel.Items.Add(Me.lstFevenAva.SelectedItems(0))
			Me.lstFevenAva.Items.RemoveAt(Me.lstFevenAva.SelectedIndices(0))
		End If
	End Sub
	Private Sub CmdFeven3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFeven3.Click
		If Me.lstFevenSel.SelectedItems.Count > 0 Then
			Me.lstFevenAva.Items.Add(Me.lstFevenSel.SelectedItems(0))
			Me.lstFevenSel.Items.RemoveAt(Me.lstFevenSel.SelectedIndices(0))
		End If
	End Sub
	Private Sub CmdFeven4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFeven4.Click
		Dim sDefault As String
		sDefault = "0"
		FillArrStd(sFeven, bFeven, 2, sDefault)
		Me.lstFevenSel.Items.Clear()
	End Sub
#End Region ' FamilyEvents

#Region " Lebensereignisse "
	''' <summary>
	''' Life events use group index 3.
	''' </summary>
	Private Sub CmdLeven1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLeven1.Click
		Dim sDefault As String
		sDefault = "11111111111111111111"
		FillArrStd(sLeven, bLeven, 3, sDefault)
		Me.lstLevenAva.Items.Clear()
	End Sub
	Private Sub CmdLeven2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLeven2.Click
		If Me.lstLevenAva.SelectedItems.Count > 0 Then
			Me.lstLevenSel.Items.Add(Me.lstLevenAva.SelectedItems(0))
			Me.lstLevenAva.Items.RemoveAt(Me.lstLevenAva.SelectedIndices(0))
		End If
	End Sub
	Private Sub CmdLeven3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLeven3.Click
		If Me.lstLevenSel.SelectedItems.Count > 0 Then
			Me.lstLevenAva.Items.Add(Me.lstLevenSel.SelectedItems(0))
			Me.lstLevenSel.Items.RemoveAt(Me.lstLevenSel.SelectedIndices(0))
		End If
	End Sub
	Private Sub CmdLeven4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLeven4.Click
		Dim sDefault As String
		sDefault = "0"
		FillArrStd(sLeven, bLeven, 3, sDefault)
		Me.lstLevenSel.Items.Clear()
	End Sub
#End Region ' Lebensereignisse
#End Region ' Reiter: Weitere GEDCOM-Strukturen

#Region " Textboxen "
#Region " Tag "
	Private Sub TxtSkipTag_KeyPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
	  Handles txtSkipTag.KeyPress
		' Lets through only backspace, space, digits and uppercase A-Z or underscore. Every other
		' key, including lowercase letters, is marked handled, so it never reaches the text box.
		Select Case Asc(e.KeyChar)
			Case 8	' Backspace
			Case 32	' Leerzeichen
			Case 48 To 57	' 0..9
			Case 65 To 90	' A..Z
			Case 95	' _ 
			Case Else
				e.Handled = True
		End Select
	End Sub
	Private Sub TxtSkipTag_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSkipTag.TextChanged
		' Red appears only once the text is longer than two characters and fails the Like pattern:
		' one digit, a space, then an uppercase letter or underscore followed by anything. "1
		' NAME" stays normal, "NAME" turns red, and "1 " is too short to be judged.
		txtSkipTag.ForeColor = CType(IIf(txtSkipTag.Text.Length > 2,
					IIf(txtSkipTag.Text Like "[0-9] [A-Z_]*", SystemColors.ControlText, Color.Red),
					SystemColors.ControlText), Color)
	End Sub
#End Region ' Tag

	''' <summary>
	''' Each non-empty box writes a status line built from Messages(12), its text and a tab caption.
	''' WriteTss replaces the label each time, so the last non-empty box in this order is the one
	''' shown. Close is disabled while any of the four boxes holds unsubmitted text.
	''' </summary>
	Private Sub TxtBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
	  Handles txtAdd2Tag.TextChanged, txtAdd1Tag.TextChanged, txtSkipTag.TextChanged, txtSkipEtype.TextChanged
		If txtAdd1Tag.Text.Length > 0 OrElse txtAdd2Tag.Text.Length > 0 _
		OrElse txtSkipTag.Text.Length > 0 OrElse txtSkipEtype.Text.Length > 0 Then
			If txtAdd1Tag.Text.Length > 0 Then WriteTss(Base.InsDat(Messages(12), txtAdd1Tag.Text, Me.tabAddTag1.Text, "", ""))
			If txtAdd2Tag.Text.Length > 0 Then WriteTss(Base.InsDat(Messages(12), txtAdd2Tag.Text, Me.tabAddTag2.Text, "", ""))
			If txtSkipTag.Text.Length > 0 Then WriteTss(Base.InsDat(Messages(12), txtSkipTag.Text, Me.tabSkipTag.Text, "", ""))
			If txtSkipEtype.Text.Length > 0 Then WriteTss(Base.InsDat(Messages(12), txtSkipEtype.Text, Me.tabSkipTag.Text, "", ""))
			Me.cmdSchliessen.Enabled = False
		Else
			' All four boxes are empty, so the status is cleared and closing is allowed again.
			WriteTss("")
			cmdSchliessen.Enabled = True
		End If
	End Sub
#End Region	' Textboxen

#Region " Übergehen: GEDCOM-Tags "
	''' <summary>
	''' Adds a tag to the skip list after two checks. IsTagOk returns an error text, or an empty
	''' string when the tag is acceptable.
	''' </summary>
	Private Sub CmdSkipTag1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSkipTag1.Click
		Dim sTag As String = txtSkipTag.Text
		Dim s As String
		If sTag.Length = 0 Then Exit Sub
		s = IsTagOk(sTag, True)
		If s.Length > 0 Then
			txtSkipTag.ForeColor = Color.Red
			WriteTss(s)
			Exit Sub
		End If
		' FindStringExact ignores case, so "1 NAME" and "1 name" count as duplicates. A duplicate
		' is refused with Messages(11).
		If lstSkipTag.FindStringExact(sTag) = -1 Then
			txtSkipTag.ForeColor = SystemColors.ControlText
			WriteTss("")
			lstSkipTag.Items.Add(sTag)
			' Clearing the box fires TextChanged, which can re-enable the close button.
			txtSkipTag.Text = ""
		Else
			txtSkipTag.ForeColor = Color.Red
			WriteTss(Messages(11))
		End If
	End Sub
	Private Sub CmdSkipTag2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSkipTag2.Click
		lstSkipTag.Items.Clear()
	End Sub
	''' <summary>
	''' Removes only the first selected entry.
	''' </summary>
	Private Sub CmdSkipTag3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSkipTag3.Click
		If lstSkipTag.SelectedItems.Count > 0 Then
			lstSkipTag.Items.RemoveAt(Me.lstSkipTag.SelectedIndices(0))
		End If
	End Sub
#End Region ' Übergehen: GEDCOM-Tags

#Region " Übergehen: Event-Types "
	''' <summary>
	''' Unlike tags, event types get no format check and no status message. A duplicate only turns
	''' the box red.
	''' </summary>
	Private Sub CmdSkipEtype1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSkipEtype1.Click
		Dim sEtype As String = txtSkipEtype.Text
		If sEtype.Length = 0 Then Exit Sub
		If lstSkipEtype.FindStringExact(sEtype) = -1 Then
			txtSkipEtype.ForeColor = SystemColors.ControlText
			lstSkipEtype.Items.Add(sEtype)
			txtSkipEtype.Text = ""
		Else
			txtSkipEtype.ForeColor = Color.Red
		End If
	End Sub
	Private Sub CmdSkipEtype2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSkipEtype2.Click
		lstSkipEtype.Items.Clear()
	End Sub
	Private Sub CmdSkipEtype3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSkipEtype3.Click
		If lstSkipEtype.SelectedItems.Count > 0 Then
			lstSkipEtype.Items.RemoveAt(Me.lstSkipEtype.SelectedIndices(0))
		End If
	End Sub
#End Region ' Übergehen: Event-Types


#Region " Sub-Routinen "
	''' <summary>
	''' An empty string resets the label. A leading "!" marks an error: "!Tag exists" is shown in
	''' red as " Tag exists". Every non-empty text gets a leading space.
	''' </summary>
	Private Sub WriteTss(ByVal sTxt As String)
		If sTxt.Length = 0 Then
			tssLabel.Text = ""
			tssLabel.ForeColor = SystemColors.ControlText
			Exit Sub
		End If
		If sTxt.StartsWith("!") Then
			tssLabel.ForeColor = Color.Red
			tssLabel.Text = " " & sTxt.Remove(0, 1)
		Else
			tssLabel.ForeColor = SystemColors.ControlText
			tssLabel.Text = " " & sTxt
		End If
	End Sub


	''' <summary>
	''' The language file path is sLngDir plus sOfbLng(0). If the file is missing, a bilingual error
	''' box appears and End terminates the process at once.
	''' </summary>
	Private Sub GetLngData()
		Dim iniFile As StreamReader
		Dim sLine, sFilNam, sBefor, sAfter, sTemp As String
		Dim iB As Integer, iE As Integer
		Dim iSwitch As Int16 = 0	' 1=[MessagesG] 2=[FormDataG] 3=[FormTextG], 4=[FormToolTipG], 5=[ArraysG], 6=[BaseMessages]
		'----- Festlegen, welche Ini-Datei verwendet wird -------------------
		sTemp = sLngDir & sOfbLng(0)
		If File.Exists(sTemp) Then
			sFilNam = sTemp
		Else
			sTemp = "Keine Sprachdatei im Verzeichnis """ & sLngDir & """ gefunden !    " & vbNewLine _
				& "Datei """ & sOfbLng(0) _
				& """ in das Verzeichnis kopieren, danach Programm neu starten.    "
			sBefor = vbNewLine & vbNewLine & "Language file not found in folder """ & sAppDir & "\lng"" !" & vbNewLine _
				& "Copy file """ & sOfbLng(0) & """ into folder and restart program."
			MessageBox.Show(sTemp & sBefor, "Sprachdatei Fehler / Language File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End	' Application beenden
		End If
		iniFile = New StreamReader(sFilNam, System.Text.Encoding.UTF8)
		sLine = iniFile.ReadLine()
		Do While Not (sLine Is Nothing)
			' Skips lines that are empty, start with "//" or start with a space, whether they are
			' headers or content.
			If Not sLine.StartsWith("//") AndAlso Not sLine.StartsWith(" ") AndAlso sLine.Length <> 0 Then
				If sLine.StartsWith("[") Then	' Neuer Abschnitt !
					' Example: "[MessagesG](150)" gives iB=11 and iE=15-11-1=3, so sTemp="150" and
					' Messages is sized 0..150. Without parentheses iB is -1 and the size falls
					' back to 200.
					iB = sLine.IndexOf("(")
					iE = sLine.IndexOf(")") - iB - 1
					If iB > 0 AndAlso iE > 0 Then
						sTemp = sLine.Substring(iB + 1, iE)
					Else
						sTemp = "200"
					End If
					'------- Dimensionierung der Sprach-Array-Elemente -------
					If sLine.StartsWith("[MessagesG]") Then
						iSwitch = 1
						ReDim Messages(CType(sTemp, Integer))
					ElseIf sLine.StartsWith("[FormDataG]") Then
						iSwitch = 2
						ReDim lFd(CType(sTemp, Integer))
					ElseIf sLine.StartsWith("[FormTextG]") Then
						iSwitch = 3
					ElseIf sLine.StartsWith("[FormToolTipG]") Then
						iSwitch = 4
					ElseIf sLine.StartsWith("[ArraysG]") Then
						iSwitch = 5
					ElseIf sLine.StartsWith("[BaseMessages]") Then
						iSwitch = 6
						ReDim lMb(CType(sTemp, Integer))
					Else
						' Unknown sections set iSwitch to 0, so their content lines are ignored
						' until the next known header.
						iSwitch = 0
					End If
				ElseIf iSwitch > 0 Then
					' Text after "%//" is an inline comment and is cut off together with trailing
					' blanks. Then the escapes are expanded: %b to a space (lines may not start
					' with a real one), %s to an HTML non-breaking space, %n to a line break.
					iE = sLine.IndexOf("%//")
					If iE > -1 Then
						sLine = sLine.Substring(0, iE).TrimEnd()
					End If
					sLine = sLine.Replace("%b", " ")
					sLine = sLine.Replace("%s", "&nbsp;")
					sLine = sLine.Replace("%n", vbNewLine)
					Select Case iSwitch
						Case 1 : Base.LngTxtBuild(sLine, Messages)
						Case 2 : Base.LngTxtBuild(sLine, lFd)
						Case 3 : LngFrmTextBuild(sLine)
						Case 4 : LngToolTipBuild(sLine)
						Case 5 : LngArrPrep(sLine)
						Case 6 : Base.LngTxtBuild(sLine, lMb)
						Case Else
					End Select
				End If	' Inhalt...
			End If
			' Reading ends when ReadLine returns Nothing at end of file.
			sLine = iniFile.ReadLine()
		Loop
		iniFile.Close()
	End Sub	' GetLngData

	''' <summary>
	''' Splits "name=text" at "=". Each of the four known names fills its original array and then
	''' stores a clone as the working array, so changes to the working copy leave the original
	''' intact. Unknown names and empty names are ignored.
	''' </summary>
	Private Sub LngArrPrep(ByVal s As String)
		Dim sName As String = ""
		Dim sText As String = ""
		If s.Length = 0 Then Exit Sub
		Base.SplitNameText(sName, sText, s, "="c)
		If sName = "" Then Exit Sub
		Select Case sName
			Case "sIattr" : Base.String2Arr(sText, sIattrO, False) : sIattr = CType(sIattrO.Clone, String())
			Case "sIeven" : Base.String2Arr(sText, sIevenO, False) : sIeven = CType(sIevenO.Clone, String())
			Case "sFeven" : Base.String2Arr(sText, sFevenO, False) : sFeven = CType(sFevenO.Clone, String())
			Case "sLeven" : Base.String2Arr(sText, sLevenO, False) : sLeven = CType(sLevenO.Clone, String())
		End Select
	End Sub	' LngArrPrep

#End Region ' Sub-Routinen

End Class	' FrmGEDCOM
