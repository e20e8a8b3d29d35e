''' <summary>
''' Settings dialog where the user picks a base folder, text-editor executables and an output
''' language file, then saves the collected settings to OfbSetting.ini. WriteBaseSetting writes the
''' string returned by OFB.Ofd.PrepSettings and keeps a copy in OFB.sBaseSetOld. Before the dialog
''' closes, Check4Save compares a fresh PrepSettings string with that copy and offers to save if
''' they differ. Status messages go through WriteTss, where a leading marker character picks the
''' label and the colour.
''' </summary>
Public Class FrmSetting

	Private Sub FrmSetting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		' The output-language box is filled only while it is empty, so a value already there is
		' kept.
		If txtOutLng.Text.Length = 0 Then
			txtOutLng.Text = OFB.sOfbLng(1)
		End If
		WriteTss("")
	End Sub

	Private Sub ChkIdxFnam_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkIdxFnam.CheckedChanged
		' The label and text box follow the checkbox, so the file name can only be edited while
		' the checkbox is ticked.
		lblIdxFnam.Enabled = chkIdxFnam.Checked
		txtIdxFnam.Enabled = chkIdxFnam.Checked
	End Sub

	Private Sub CmdGedTextEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGedTextEdit.Click
		GetTextEditor(txtGedTextEdit.Text)
	End Sub

	Private Sub CmdLogTextEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLogTextEdit.Click
		GetTextEditor(txtLogTextEdit.Text)
	End Sub

	''' <summary>
	''' fina is ByRef and callers pass a TextBox's Text property, so VB copies the chosen path back
	''' into that box after the call; on Cancel the box keeps its old value.
	''' </summary>
	Private Sub GetTextEditor(ByRef fina As String)
		If fina.Length > 0 Then
			fileLade.FileName = fina
			fileLade.InitialDirectory = IO.Path.GetDirectoryName(fina)
		Else
			fileLade.InitialDirectory = OFB.sBaseDir
			fileLade.FileName = ""
		End If
		' Only executables can be picked as editors.
		fileLade.Filter = "Text-Editor (*.exe)|*.exe"

		If fileLade.ShowDialog = Windows.Forms.DialogResult.OK Then
			fina = fileLade.FileName
		End If
	End Sub

	Private Sub CmdGedTextEditNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGedTextEditNeu.Click
		txtGedTextEdit.Text = ""
	End Sub

	Private Sub CmdLogTextEditNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLogTextEditNeu.Click
		txtLogTextEdit.Text = ""
	End Sub

	Private Sub CmdBaseFolderNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBaseFolderNeu.Click
		txtBaseFolder.Text = OFB.sBaseDir
	End Sub

	Private Sub CmdBaseFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBaseFolder.Click
		WriteTss("")
		If txtBaseFolder.Text.Length > 0 Then
			fbdBaseFolder.SelectedPath = OFB.Base.BuildPath(txtBaseFolder.Text)
		End If
		If fbdBaseFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
			' A trailing backslash is appended so the folder can be joined directly with file
			' names.
			txtBaseFolder.Text = fbdBaseFolder.SelectedPath & "\"
			lblBaseFolder.ForeColor = SystemColors.Highlight
		Else
			WriteTss(OFB.lMb(26))
		End If
	End Sub

	Private Sub CmdLoadSetting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLoadSetting.Click
		OFB.GetBaseSetting()
	End Sub

	Private Sub CmdSaveSetting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSaveSetting.Click
		WriteBaseSetting(True)
	End Sub

	Public Sub WriteBaseSetting(ByVal boClick As Boolean)
		Try
			' False overwrites the whole file, and Encoding.Default writes in the system's ANSI
			' code page.
			Dim filOfb As New IO.StreamWriter(OFB.sOfbIniDir & "\OfbSetting.ini", False, System.Text.Encoding.Default)
			filOfb.WriteLine(OFB.Ofd.PrepSettings())
			' The saved string becomes the baseline for Check4Save, so settings that were just
			' saved don't trigger the save prompt.
			filOfb.Close() : OFB.sBaseSetOld = OFB.Ofd.PrepSettings()
			OFB.sLogTxtEdit = txtLogTextEdit.Text
			' Only a button click reports success; the save from Check4Save stays silent because
			' the dialog is closing.
			If boClick Then
				WriteTss(OFB.Base.InsDat(OFB.lMs(111), "OfbSetting.ini", "", "", ""))
			End If
		Catch ex As Exception
			MessageBox.Show(OFB.Base.InsDat(OFB.lMb(6), "WriteBaseSetting", "New Streamwriter", "", "") & ex.Message & OFB.lMb(7), OFB.lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub CmdOutLng_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOutLng.Click
		fileLade.InitialDirectory = OFB.sLngDir

		If txtOutLng.Text.Length > 0 Then
			fileLade.FileName = OFB.sLngDir & txtOutLng.Text
		Else
			' With no name yet, a default is built by inserting "out" after the third character of
			' the first language name, e.g. "ABC.txt" becomes "ABCout.txt".
			fileLade.FileName = OFB.sLngDir & OFB.sOfbLng(0).Insert(3, "out")
		End If

		fileLade.Filter = OFB.lFd(19)

		If fileLade.ShowDialog = Windows.Forms.DialogResult.OK Then
			txtOutLng.Text = IO.Path.GetFileName(fileLade.FileName)
			' A file picked from another folder is copied into sLngDir, where GetLngData reads it.
			If Not IO.File.Exists(OFB.sLngDir & txtOutLng.Text) Then IO.File.Copy(fileLade.FileName, OFB.sLngDir & txtOutLng.Text)
			' Slot 1 holds the output language. A same-named file already in sLngDir is not
			' overwritten, so that file is the one reloaded before AfterLngLoad runs.
			OFB.sOfbLng(1) = txtOutLng.Text : OFB.LngR.GetLngData(1) : OFB.AfterLngLoad()
		Else
			WriteTss(OFB.lMb(26))
		End If
	End Sub

	Private Sub CmdSchliessen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSchliessen.Click
		Check4Save()

		Me.Close()
	End Sub

	Private Sub Check4Save()
		Dim altStr As String = OFB.Ofd.PrepSettings()
		' cmp only what's behind time-stamp
		Dim i1 As Integer = OFB.sBaseSetOld.IndexOf(";")
		Dim i2 As Integer = altStr.IndexOf(";")
		' Both strings are cut at their first semicolon, so only the text after it decides whether
		' the settings changed.
		If altStr.Substring(i2) <> OFB.sBaseSetOld.Substring(i1) Then
			Dim antw As DialogResult = MessageBox.Show(OFB.Base.InsDat(OFB.lMb(11), OFB.lMs(148), "", "", ""),
										  OFB.lMb(10) & " ini-" & OFB.lMb(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
			If antw = Windows.Forms.DialogResult.Yes Then
				WriteBaseSetting(False)
			End If
		End If
	End Sub

	''' <summary>
	''' Each call first resets both labels, so an empty string just clears the status strip. A
	''' leading "!" or "?" shows the rest in red or highlight colour on tssLabel, while "|" or "$"
	''' does the same on tssLabelB and hides tssLabel; e.g. "!Stop" shows " Stop" in red. Any other
	''' text goes to tssLabel unchanged, after a leading space.
	''' </summary>
	Private Sub WriteTss(ByVal sTxt As String)
		tssLabel.Visible = True
		tssLabelB.Visible = False
		tssLabel.Text = ""
		tssLabel.ForeColor = SystemColors.ControlText
		tssLabelB.Text = ""
		tssLabelB.ForeColor = SystemColors.ControlText
		If sTxt.Length > 0 Then
			If sTxt.StartsWith("!") Then
				tssLabel.ForeColor = Color.Red ' halt
				tssLabel.Text = " " & sTxt.Remove(0, 1)
			ElseIf sTxt.StartsWith("?") Then
				tssLabel.ForeColor = SystemColors.Highlight ' blau
				tssLabel.Text = " " & sTxt.Remove(0, 1)
			ElseIf sTxt.StartsWith("|") Then
				tssLabel.Visible = False
				tssLabelB.Visible = True
				tssLabelB.ForeColor = Color.Red ' halt
				tssLabelB.Text = " " & sTxt.Remove(0, 1)
			ElseIf sTxt.StartsWith("$") Then
				tssLabel.Visible = False
				tssLabelB.Visible = True
				tssLabelB.ForeColor = SystemColors.Highlight ' blau
				tssLabelB.Text = " " & sTxt.Remove(0, 1)
			Else
				tssLabel.Text = " " & sTxt
			End If
		End If
	End Sub

	''' <summary>
	''' The three edit checkboxes share one handler, so a change to any of them makes
	''' OFB.CheckSpecialButton run again.
	''' </summary>
	Private Sub ChkEdit_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
		Handles chkGedEdit.CheckedChanged, chkOgpEdit.CheckedChanged, chkHeadEdit.CheckedChanged
		OFB.CheckSpecialButton()
	End Sub

End Class
