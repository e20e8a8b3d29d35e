' Applies language-file lines of the form key=text to this form. LngFrmTextBuild routes each key
' to control captions; some keys set two controls, and two keys refill combo box item lists.
' LngToolTipBuild routes keys to tooltip texts in the same way. Both methods ignore empty lines
' and empty keys, and an unknown key shows a warning only when boDevEnv is true. The Dispose
' override releases the components container before the base form is disposed.
Option Strict On

Partial Public Class GedRen
  Inherits System.Windows.Forms.Form

  'Wird vom Windows Form Designer benötigt.

  Private Sub LngFrmTextBuild(s As String)
    Dim part1 As String = ""
    Dim part2 As String = ""

    ' Empty lines are skipped before splitting, so blank lines in the language file have no
    ' effect.
    If s.Length > 0 Then
      ' Base.SplitNameText is given '=' as the separator and fills part1 and part2; if part1 comes
      ' back empty, the next check drops the line.
      Base.SplitNameText(part1, part2, s, "="C)
      If part1 <> "" Then
        Select Case part1

          Case "frmName"
            ' frmName sets both the window caption and PgmName, so PgmName holds the last frmName
            ' text applied.
            Me.Text = part2
            PgmName = part2
            Exit Sub
          Case "lblGedNew"
            lblGedNew.Text = part2
            Exit Sub
          Case "tabIndi"
            tabIndi.Text = part2
            Exit Sub
          Case "tabFNSRL"
            ' The key tabFNSRL sets tabFNSRLO because key names and control names differ here, so
            ' renaming either one means updating this case too.
            tabFNSRLO.Text = part2
            Exit Sub
          Case "grpRenumIndi"
            grpRenumIndi.Text = part2
            Exit Sub
          Case "chkIndi1"
            ' One key feeds two controls: the checkbox text is reused as the caption of its
            ' matching group box.
            chkIndi1.Text = part2
            grpIndi1.Text = part2
            Exit Sub
          Case "chkIndi2"
            chkIndi2.Text = part2
            grpIndi2.Text = part2
            Exit Sub
          Case "lblSortSequI"
            lblSortSequI.Text = part2
            Exit Sub
          Case "arrSortSequI"
            ' The text is converted into the shared arrFrm array, and the list is cleared before
            ' AddRange, so a second language load replaces the items instead of appending them;
            ' clearing also drops any current selection.
            Base.String2Arr(part2, arrFrm, True)
            cmbSortSequI.Items.Clear()
            cmbSortSequI.Items.AddRange(arrFrm)
            Exit Sub
          Case "lblSortIndi"
            lblSortIndi.Text = part2
            Exit Sub
          Case "arrSortIndi"
            ' This reuses the same arrFrm buffer as arrSortSequI, so its contents after this line
            ' belong to cmbSortIndi's list.
            Base.String2Arr(part2, arrFrm, True)
            cmbSortIndi.Items.Clear()
            cmbSortIndi.Items.AddRange(arrFrm)
            Exit Sub
          Case "grpSelectDate"
            grpSelectDate.Text = part2
            Exit Sub
          Case "rdbBirt"
            rdbBirt.Text = part2
            Exit Sub
          Case "rdbDeat"
            rdbDeat.Text = part2
            Exit Sub
          Case "chkSelectDateRepl"
            chkSelectDateRepl.Text = part2
            Exit Sub
          Case "lblChrTag"
            lblChrTag.Text = part2
            Exit Sub
          Case "lblDatSort"
            lblDatSort.Text = part2
            Exit Sub
          Case "rdbDatSrt1"
            rdbDatSrt1.Text = part2
            Exit Sub
          Case "rdbDatSrt2"
            rdbDatSrt2.Text = part2
            Exit Sub
          Case "grpOptIndi12"
            grpOptIndi12.Text = part2
            Exit Sub
          Case "lblIndi21"
            lblIndi21.Text = part2
            Exit Sub
          Case "lblIndi22"
            lblIndi22.Text = part2
            Exit Sub
          Case "chkLuecke"
            chkLuecke.Text = part2
            Exit Sub
          Case "grpFNSRL"
            grpFNSRLO.Text = part2
            Exit Sub
          Case "lblFNSRL"
            lblFNSRL.Text = part2
            Exit Sub
          Case "chkFam"
            chkFam.Text = part2
            Exit Sub
          Case "chkNote"
            chkNote.Text = part2
            Exit Sub
          Case "chkSour"
            chkSour.Text = part2
            Exit Sub
          Case "chkRepo"
            chkRepo.Text = part2
            Exit Sub
          Case "chkLoc"
            chkLoc.Text = part2
            Exit Sub
          Case "chkObje"
            chkObje.Text = part2
            Exit Sub
          Case "lblFNSRLrec"
            lblFNSRLrec.Text = part2
            Exit Sub
          Case "lblFNSRLmark"
            ' The mark label text is shared by the FNSRL tab and the individuals tab.
            lblFNSRLmark.Text = part2
            lblIndiMark.Text = part2
            Exit Sub
          Case "lblFNSRLstart"
            ' The start label text is likewise applied to both tabs from one key.
            lblFNSRLstart.Text = part2
            lblIndiStart.Text = part2
            Exit Sub
          Case "grpGedFile"
            grpGedDatei.Text = part2
            Exit Sub
          Case "grpGnsdFile"
            grpGnsdFile.Text = part2
            Exit Sub
          Case "butRenum"
            ' The butRenum and butClose keys map to cmdRenum and cmdSchliessen; LngToolTipBuild
            ' uses the same keys for their tooltips.
            cmdRenum.Text = part2
            Exit Sub
          Case "butClose"
            cmdSchliessen.Text = part2
            Exit Sub

          Case Else
                    ' Unknown keys are silently ignored in normal runs; only when boDevEnv is set
                    ' does a warning name the key that was not found.
                    If boDevEnv Then MessageBox.Show("Forms-Wert / Value """ & part1 & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
      End If
    End If
  End Sub

  Private Sub LngToolTipBuild(s As String)

    Dim part1 As String = ""
    Dim part2 As String = ""

    If s.Length > 0 Then
      Base.SplitNameText(part1, part2, s, "="C)
      If part1 <> "" Then
        Select Case part1
          ' One tooltip text covers both edit buttons.
          Case "butGedEdit"
            ToolTip1.SetToolTip(cmdEditGed, part2)
            ToolTip1.SetToolTip(cmdEditGedN, part2)
            Exit Sub
          Case "cmdEditHead"
            ToolTip1.SetToolTip(cmdEditHead, part2)
            Exit Sub
          Case "cmdHelp"
            ToolTip1.SetToolTip(cmdHelp, part2)
            Exit Sub
          Case "cmdHome"
            ToolTip1.SetToolTip(cmdHome, part2)
            Exit Sub
          Case "butClose"
            ToolTip1.SetToolTip(cmdSchliessen, part2)
            Exit Sub
          Case "butRenum"
            ToolTip1.SetToolTip(cmdRenum, part2)
            Exit Sub
          Case "grpGedFile"
            ToolTip1.SetToolTip(grpGedDatei, part2)
            Exit Sub
          Case "cmdGedLade"
            ToolTip1.SetToolTip(cmdGedLade, part2)
            Exit Sub

          Case "lblIndiStart"
            ' lblIndiStart is the only control that uses ToolTip2, so its tooltip follows
            ' ToolTip2's settings rather than ToolTip1's.
            ToolTip2.SetToolTip(lblIndiStart, part2)
            Exit Sub

          Case "cmdInitGnsd"
            ToolTip1.SetToolTip(cmdInitGnsd, part2)
            Exit Sub
          Case "cmdGnsdSpeicher"
            ToolTip1.SetToolTip(cmdGnsdSpeicher, part2)
            Exit Sub
          Case "cmdGnsdLade"
            ToolTip1.SetToolTip(cmdGnsdLade, part2)
            Exit Sub

          Case "pnlSortSequI"
            ToolTip1.SetToolTip(pnlSortSequI, part2)
            Exit Sub
          Case "lblFNSRLstart"
            ToolTip1.SetToolTip(lblFNSRLstart, part2)
            Exit Sub
          Case "lblFNSRLmark"
            ' The mark tooltip is shared by both mark labels, just as their captions are.
            ToolTip1.SetToolTip(lblFNSRLmark, part2)
            ToolTip1.SetToolTip(lblIndiMark, part2)
            Exit Sub
          Case "cmdListenEinAus"
            ToolTip1.SetToolTip(cmdListenEinAus, part2)
            Exit Sub
          Case "chkSelectDateRepl"
            ToolTip1.SetToolTip(chkSelectDateRepl, part2)
            Exit Sub
          Case "chkLuecke"
            ToolTip1.SetToolTip(chkLuecke, part2)
            Exit Sub

          Case Else
                    ' As with form texts, a missing tooltip key only warns when boDevEnv is true.
                    If boDevEnv Then MessageBox.Show("ToolTip-Wert / Value """ & part1 & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
      End If
    End If
  End Sub

  'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
  <System.Diagnostics.DebuggerNonUserCode()>
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      ' components can be Nothing, and it is only released on an explicit dispose, not from
      ' finalization.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      ' The Finally block makes sure the base form is disposed even if releasing the components
      ' throws.
      MyBase.Dispose(disposing)
    End Try
  End Sub

End Class
