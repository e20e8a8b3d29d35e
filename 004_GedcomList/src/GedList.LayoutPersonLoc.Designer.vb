Imports System.ComponentModel
Partial Public Class GedList
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()

        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(GedList))
        Me.lblVerknOZ.Size = New System.Drawing.Size(77, 13)
        Me.lblVerknOZ.TabIndex = 59
        Me.lblVerknOZ.Text = "Ort und Zusatz"
        '
        'rdbOrtZus2
        '
        Me.rdbOrtZus2.AutoSize = True
        Me.rdbOrtZus2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbOrtZus2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOrtZus2.Location = New System.Drawing.Point(16, 33)
        Me.rdbOrtZus2.Name = "rdbOrtZus2"
        Me.rdbOrtZus2.Size = New System.Drawing.Size(114, 17)
        Me.rdbOrtZus2.TabIndex = 1
        Me.rdbOrtZus2.Text = "ODER Verküpfung"
        '
        'rdbOrtZus1
        '
        Me.rdbOrtZus1.AutoSize = True
        Me.rdbOrtZus1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbOrtZus1.Checked = True
        Me.rdbOrtZus1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOrtZus1.Location = New System.Drawing.Point(16, 16)
        Me.rdbOrtZus1.Name = "rdbOrtZus1"
        Me.rdbOrtZus1.Size = New System.Drawing.Size(107, 17)
        Me.rdbOrtZus1.TabIndex = 0
        Me.rdbOrtZus1.TabStop = True
        Me.rdbOrtZus1.Text = "UND Verküpfung"
        '
        'lblVerknuepf
        '
        Me.lblVerknuepf.AutoSize = True
        Me.lblVerknuepf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVerknuepf.Location = New System.Drawing.Point(1, 52)
        Me.lblVerknuepf.Name = "lblVerknuepf"
        Me.lblVerknuepf.Size = New System.Drawing.Size(99, 26)
        Me.lblVerknuepf.TabIndex = 2
        Me.lblVerknuepf.Text = "Ergebnis mit Zusatz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "verknüpfen:"
        '
        'cmdNeu
        '
        Me.cmdNeu.Location = New System.Drawing.Point(516, 16)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(56, 22)
        Me.cmdNeu.TabIndex = 0
        Me.cmdNeu.Text = "&Neu"
        '
        'grpOptOth
        '
        Me.grpOptOth.Controls.Add(Me.lblOptPlac)
        Me.grpOptOth.Controls.Add(Me.nudOptPlac)
        Me.grpOptOth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptOth.Location = New System.Drawing.Point(383, 150)
        Me.grpOptOth.Name = "grpOptOth"
        Me.grpOptOth.Size = New System.Drawing.Size(196, 60)
        Me.grpOptOth.TabIndex = 4
        Me.grpOptOth.TabStop = False
        Me.grpOptOth.Text = "weitere Optionen"
        '
        'lblOptPlac
        '
        Me.lblOptPlac.AutoSize = True
        Me.lblOptPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptPlac.Location = New System.Drawing.Point(48, 20)
        Me.lblOptPlac.Name = "lblOptPlac"
        Me.lblOptPlac.Size = New System.Drawing.Size(139, 13)
        Me.lblOptPlac.TabIndex = 13
        Me.lblOptPlac.Text = "PLAC Textteile übernehmen"
        '
        'nudOptPlac
        '
        Me.nudOptPlac.Location = New System.Drawing.Point(16, 18)
        Me.nudOptPlac.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudOptPlac.Name = "nudOptPlac"
        Me.nudOptPlac.Size = New System.Drawing.Size(30, 20)
        Me.nudOptPlac.TabIndex = 8
        Me.nudOptPlac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblExplLoc1
        '
        Me.lblExplLoc1.AutoSize = True
        Me.lblExplLoc1.Location = New System.Drawing.Point(20, 240)
        Me.lblExplLoc1.Name = "lblExplLoc1"
        Me.lblExplLoc1.Size = New System.Drawing.Size(248, 13)
        Me.lblExplLoc1.TabIndex = 25
        Me.lblExplLoc1.Text = "Definition für Heimatort und Lebens- bzw. Wohnort."
        '
        'lblExplLoc
        '
        Me.lblExplLoc.AutoSize = True
        Me.lblExplLoc.Location = New System.Drawing.Point(8, 8)
        Me.lblExplLoc.Name = "lblExplLoc"
        Me.lblExplLoc.Size = New System.Drawing.Size(185, 26)
        Me.lblExplLoc.TabIndex = 8
        Me.lblExplLoc.Text = "Auswahl der Ortsfelder und" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eingabe der gew" & _
            "ünschten Ortsnamen"
        '
        'grpOrtFeld
        '
        Me.grpOrtFeld.Controls.Add(Me.chkOrtResiF)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtEvenI)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtResiI)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtEvenF)
        Me.grpOrtFeld.Controls.Add(Me.cmdOrtNameEinAus)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtHeirat)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtBuerger)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtLeben)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtBestatt)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtSterbe)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtTauf)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtGeburt)
        Me.grpOrtFeld.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.grpOrtFeld.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOrtFeld.Location = New System.Drawing.Point(8, 48)
        Me.grpOrtFeld.Name = "grpOrtFeld"
        Me.grpOrtFeld.Size = New System.Drawing.Size(567, 98)
        Me.grpOrtFeld.TabIndex = 2
        Me.grpOrtFeld.TabStop = False
        Me.grpOrtFeld.Text = "Datenfelder für Ortsauswahl"
        '
        'chkOrtResiF
        '
        Me.chkOrtResiF.AutoSize = True
        Me.chkOrtResiF.Checked = True
        Me.chkOrtResiF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtResiF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtResiF.Location = New System.Drawing.Point(343, 33)
        Me.chkOrtResiF.Name = "chkOrtResiF"
        Me.chkOrtResiF.Size = New System.Drawing.Size(163, 17)
        Me.chkOrtResiF.TabIndex = 10
        Me.chkOrtResiF.Text = "Aufenthalts-/Wohnort Familie"
        '
        'chkOrtEvenI
        '
        Me.chkOrtEvenI.AutoSize = True
        Me.chkOrtEvenI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtEvenI.Location = New System.Drawing.Point(141, 67)
        Me.chkOrtEvenI.Name = "chkOrtEvenI"
        Me.chkOrtEvenI.Size = New System.Drawing.Size(140, 17)
        Me.chkOrtEvenI.TabIndex = 8
        Me.chkOrtEvenI.Text = "Ereignis-/Faktort Person"
        '
        'chkOrtResiI
        '
        Me.chkOrtResiI.AutoSize = True
        Me.chkOrtResiI.Checked = True
        Me.chkOrtResiI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtResiI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtResiI.Location = New System.Drawing.Point(141, 50)
        Me.chkOrtResiI.Name = "chkOrtResiI"
        Me.chkOrtResiI.Size = New System.Drawing.Size(164, 17)
        Me.chkOrtResiI.TabIndex = 7
        Me.chkOrtResiI.Text = "Aufenthalts-/Wohnort Person"
        '
        'chkOrtEvenF
        '
        Me.chkOrtEvenF.AutoSize = True
        Me.chkOrtEvenF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtEvenF.Location = New System.Drawing.Point(343, 50)
        Me.chkOrtEvenF.Name = "chkOrtEvenF"
        Me.chkOrtEvenF.Size = New System.Drawing.Size(169, 17)
        Me.chkOrtEvenF.TabIndex = 11
        Me.chkOrtEvenF.Text = "Ereignis-/Tatsachenort Familie"
        '
        'cmdOrtNameEinAus
        '
        Me.cmdOrtNameEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOrtNameEinAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOrtNameEinAus.Image = CType(resources.GetObject("cmdOrtNameEinAus.Image"), System.Drawing.Image)
        Me.cmdOrtNameEinAus.Location = New System.Drawing.Point(534, 67)
        Me.cmdOrtNameEinAus.Name = "cmdOrtNameEinAus"
        Me.cmdOrtNameEinAus.Size = New System.Drawing.Size(22, 22)
        Me.cmdOrtNameEinAus.TabIndex = 0
        '
        'chkOrtHeirat
        '
        Me.chkOrtHeirat.AutoSize = True
        Me.chkOrtHeirat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtHeirat.Location = New System.Drawing.Point(343, 16)
        Me.chkOrtHeirat.Name = "chkOrtHeirat"
        Me.chkOrtHeirat.Size = New System.Drawing.Size(147, 17)
        Me.chkOrtHeirat.TabIndex = 9
        Me.chkOrtHeirat.Text = "Heirats-/Partnerschaftsort"
        '
        'chkOrtBuerger
        '
        Me.chkOrtBuerger.AutoSize = True
        Me.chkOrtBuerger.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtBuerger.Location = New System.Drawing.Point(141, 33)
        Me.chkOrtBuerger.Name = "chkOrtBuerger"
        Me.chkOrtBuerger.Size = New System.Drawing.Size(71, 17)
        Me.chkOrtBuerger.TabIndex = 6
        Me.chkOrtBuerger.Text = "Heimatort"
        '
        'chkOrtLeben
        '
        Me.chkOrtLeben.AutoSize = True
        Me.chkOrtLeben.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtLeben.Location = New System.Drawing.Point(141, 16)
        Me.chkOrtLeben.Name = "chkOrtLeben"
        Me.chkOrtLeben.Size = New System.Drawing.Size(73, 17)
        Me.chkOrtLeben.TabIndex = 5
        Me.chkOrtLeben.Text = "Lebensort"
        '
        'chkOrtBestatt
        '
        Me.chkOrtBestatt.AutoSize = True
        Me.chkOrtBestatt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtBestatt.Location = New System.Drawing.Point(16, 67)
        Me.chkOrtBestatt.Name = "chkOrtBestatt"
        Me.chkOrtBestatt.Size = New System.Drawing.Size(94, 17)
        Me.chkOrtBestatt.TabIndex = 4
        Me.chkOrtBestatt.Text = "Bestattungsort"
        '
        'chkOrtSterbe
        '
        Me.chkOrtSterbe.AutoSize = True
        Me.chkOrtSterbe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtSterbe.Location = New System.Drawing.Point(16, 50)
        Me.chkOrtSterbe.Name = "chkOrtSterbe"
        Me.chkOrtSterbe.Size = New System.Drawing.Size(69, 17)
        Me.chkOrtSterbe.TabIndex = 3
        Me.chkOrtSterbe.Text = "Sterbeort"
        '
        'chkOrtTauf
        '
        Me.chkOrtTauf.AutoSize = True
        Me.chkOrtTauf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtTauf.Location = New System.Drawing.Point(16, 33)
        Me.chkOrtTauf.Name = "chkOrtTauf"
        Me.chkOrtTauf.Size = New System.Drawing.Size(60, 17)
        Me.chkOrtTauf.TabIndex = 2
        Me.chkOrtTauf.Text = "Taufort"
        '
        'chkOrtGeburt
        '
        Me.chkOrtGeburt.AutoSize = True
        Me.chkOrtGeburt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtGeburt.Location = New System.Drawing.Point(16, 16)
        Me.chkOrtGeburt.Name = "chkOrtGeburt"
        Me.chkOrtGeburt.Size = New System.Drawing.Size(75, 17)
        Me.chkOrtGeburt.TabIndex = 1
        Me.chkOrtGeburt.Text = "Geburtsort"
        '
        'grpOrtFilt
        '
        Me.grpOrtFilt.Controls.Add(Me.lblOrtFilt)
        Me.grpOrtFilt.Controls.Add(Me.txtOrtFilt)
        Me.grpOrtFilt.Controls.Add(Me.rdbOrtNamInc)
        Me.grpOrtFilt.Controls.Add(Me.rdbOrtNamExc)
        Me.grpOrtFilt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOrtFilt.Location = New System.Drawing.Point(8, 150)
        Me.grpOrtFilt.Name = "grpOrtFilt"
        Me.grpOrtFilt.Size = New System.Drawing.Size(368, 82)
        Me.grpOrtFilt.TabIndex = 3
        Me.grpOrtFilt.TabStop = False
        Me.grpOrtFilt.Text = "Ortsnamen"
        '
        'lblOrtFilt
        '
        Me.lblOrtFilt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOrtFilt.AutoSize = True
        Me.lblOrtFilt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrtFilt.Location = New System.Drawing.Point(9, 37)
        Me.lblOrtFilt.Name = "lblOrtFilt"
        Me.lblOrtFilt.Size = New System.Drawing.Size(208, 13)
        Me.lblOrtFilt.TabIndex = 1
        Me.lblOrtFilt.Text = "Suchtext - Aufzählungen durch "";"" trennen"
        Me.lblOrtFilt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOrtFilt
        '
        Me.txtOrtFilt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtOrtFilt.Location = New System.Drawing.Point(10, 54)
        Me.txtOrtFilt.Name = "txtOrtFilt"
        Me.txtOrtFilt.Size = New System.Drawing.Size(338, 20)
        Me.txtOrtFilt.TabIndex = 2
        '
        'rdbOrtNamInc
        '
        Me.rdbOrtNamInc.AutoSize = True
        Me.rdbOrtNamInc.Checked = True
        Me.rdbOrtNamInc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOrtNamInc.Location = New System.Drawing.Point(8, 17)
        Me.rdbOrtNamInc.Name = "rdbOrtNamInc"
        Me.rdbOrtNamInc.Size = New System.Drawing.Size(88, 17)
        Me.rdbOrtNamInc.TabIndex = 0
        Me.rdbOrtNamInc.TabStop = True
        Me.rdbOrtNamInc.Text = "einschliessen"
        '
        'rdbOrtNamExc
        '
        Me.rdbOrtNamExc.AutoSize = True
        Me.rdbOrtNamExc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOrtNamExc.Location = New System.Drawing.Point(164, 17)
        Me.rdbOrtNamExc.Name = "rdbOrtNamExc"
        Me.rdbOrtNamExc.Size = New System.Drawing.Size(91, 17)
        Me.rdbOrtNamExc.TabIndex = 1
        Me.rdbOrtNamExc.Text = "ausschliessen"
        '
        'grpOut
        '
        Me.grpOut.Controls.Add(Me.cmbSrt)
        Me.grpOut.Controls.Add(Me.lblSrt)
        Me.grpOut.Controls.Add(Me.chkDateListTxt)
        Me.grpOut.Controls.Add(Me.chkOutLen)
        Me.grpOut.Controls.Add(Me.chkOut)
        Me.grpOut.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOut.Location = New System.Drawing.Point(8, 8)
        Me.grpOut.Name = "grpOut"
        Me.grpOut.Size = New System.Drawing.Size(293, 160)
        Me.grpOut.TabIndex = 0
        Me.grpOut.TabStop = False
        Me.grpOut.Text = "Ausgaben"
        '
        'cmbSrt
        '
        Me.cmbSrt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSrt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSrt.Items.AddRange(New Object() {"Nachname, Vorname, * Datum", "Nachname, * Datum, Vorname", "Vorname, Nachname, * Datum", "* Datum, Nachname, Vorname", "+ Datum, Nachname, Vorname"})
        Me.cmbSrt.Location = New System.Drawing.Point(110, 47)
        Me.cmbSrt.Name = "cmbSrt"
        Me.cmbSrt.Size = New System.Drawing.Size(172, 21)
        Me.cmbSrt.TabIndex = 1
        '
        'lblSrt
        '
        Me.lblSrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrt.Location = New System.Drawing.Point(52, 50)
        Me.lblSrt.Name = "lblSrt"
        Me.lblSrt.Size = New System.Drawing.Size(58, 13)
        Me.lblSrt.TabIndex = 106
        Me.lblSrt.Text = "Sortierung:"
        Me.lblSrt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDateListTxt
        '
        Me.chkDateListTxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDateListTxt.AutoSize = True
        Me.chkDateListTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateListTxt.Location = New System.Drawing.Point(16, 93)
        Me.chkDateListTxt.Name = "chkDateListTxt"
        Me.chkDateListTxt.Size = New System.Drawing.Size(113, 17)
        Me.chkDateListTxt.TabIndex = 3
        Me.chkDateListTxt.Text = "liste DATE Freitext"
        Me.chkDateListTxt.UseVisualStyleBackColor = True
        '
        'chkOutLen
        '
        Me.chkOutLen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkOutLen.AutoSize = True
        Me.chkOutLen.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOutLen.Enabled = False
        Me.chkOutLen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOutLen.Location = New System.Drawing.Point(36, 71)
        Me.chkOutLen.Name = "chkOutLen"
        Me.chkOutLen.Size = New System.Drawing.Size(104, 17)
        Me.chkOutLen.TabIndex = 2
        Me.chkOutLen.Text = "Datum fluchtend"
        Me.chkOutLen.UseVisualStyleBackColor = True
        '
        'chkOut
        '
        Me.chkOut.AutoSize = True
        Me.chkOut.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOut.Location = New System.Drawing.Point(16, 16)
        Me.chkOut.Name = "chkOut"
        Me.chkOut.Size = New System.Drawing.Size(255, 30)
        Me.chkOut.TabIndex = 0
        Me.chkOut.Text = "Liste aller selektierten Personen der Datei in eine" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Textdatei"
        Me.chkOut.UseVisualStyleBackColor = True
        '
        'lblWarn
        '
        Me.lblWarn.AutoSize = True
        Me.lblWarn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWarn.Location = New System.Drawing.Point(51, 2)
        Me.lblWarn.Name = "lblWarn"
        Me.lblWarn.Size = New System.Drawing.Size(270, 26)
        Me.lblWarn.TabIndex = 91
        Me.lblWarn.Text = "Warnhinweis wenn mehr als ... Personen als Probanden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ausgewählt " & _
            "wurden -> 0 = keine Warnung"
        Me.lblWarn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudWarn
        '
        Me.nudWarn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudWarn.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudWarn.Location = New System.Drawing.Point(3, 3)
        Me.nudWarn.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudWarn.Name = "nudWarn"
        Me.nudWarn.Size = New System.Drawing.Size(46, 20)
        Me.nudWarn.TabIndex = 0
        Me.nudWarn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudWarn.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'grpNoSo
        '
        Me.grpNoSo.Controls.Add(Me.lblNoSoExpl)
        Me.grpNoSo.Controls.Add(Me.chkSourSel)
        Me.grpNoSo.Controls.Add(Me.chkNoteSel)
        Me.grpNoSo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNoSo.Location = New System.Drawing.Point(8, 171)
        Me.grpNoSo.Name = "grpNoSo"
        Me.grpNoSo.Size = New System.Drawing.Size(293, 90)
        Me.grpNoSo.TabIndex = 2
        Me.grpNoSo.TabStop = False
        Me.grpNoSo.Text = "SNOTE / NOTE / SOUR"
        '
        'lblNoSoExpl
        '
        Me.lblNoSoExpl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNoSoExpl.Location = New System.Drawing.Point(8, 16)
        Me.lblNoSoExpl.Name = "lblNoSoExpl"
        Me.lblNoSoExpl.Size = New System.Drawing.Size(279, 28)
        Me.lblNoSoExpl.TabIndex = 23
        Me.lblNoSoExpl.Text = "Für die Selektion durchsuche alle ... Felder einer Person / Familie - (bei SOUR " & _
            "Datensätze nur TITL verwendet)"
        '
        'chkSourSel
        '
        Me.chkSourSel.AutoSize = True
        Me.chkSourSel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSourSel.Location = New System.Drawing.Point(16, 66)
        Me.chkSourSel.Name = "chkSourSel"
        Me.chkSourSel.Size = New System.Drawing.Size(208, 17)
        Me.chkSourSel.TabIndex = 1
        Me.chkSourSel.Text = "Durchsuche alle Quellenfelder (SOUR)"
        Me.chkSourSel.UseVisualStyleBackColor = True
        '
        'chkNoteSel
        '
        Me.chkNoteSel.AutoSize = True
        Me.chkNoteSel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteSel.Location = New System.Drawing.Point(16, 48)
        Me.chkNoteSel.Name = "chkNoteSel"
        Me.chkNoteSel.Size = New System.Drawing.Size(224, 17)
        Me.chkNoteSel.TabIndex = 0
        Me.chkNoteSel.Text = "Durchsuche alle Kommentarfelder (NOTE)"
        Me.chkNoteSel.UseVisualStyleBackColor = True
        '
        'cmdEditLog
        '
        Me.cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditLog.Enabled = False
        Me.cmdEditLog.Location = New System.Drawing.Point(348, 528)
        Me.cmdEditLog.Name = "cmdEditLog"
        Me.cmdEditLog.Size = New System.Drawing.Size(63, 24)
        Me.cmdEditLog.TabIndex = 5
        Me.cmdEditLog.Text = "&Edit Log"
        Me.cmdEditLog.UseVisualStyleBackColor = True
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(303, 572)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(341, 16)
        Me.prbMain.TabIndex = 58
        Me.prbMain.Visible = False
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 1000
        Me.ToolTip2.ReshowDelay = 100
        '
        'cmdEditList
        '
        Me.cmdEditList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditList.Enabled = False
        Me.cmdEditList.Location = New System.Drawing.Point(271, 528)
        Me.cmdEditList.Name = "cmdEditList"
        Me.cmdEditList.Size = New System.Drawing.Size(63, 24)
        Me.cmdEditList.TabIndex = 4
        Me.cmdEditList.Text = "Edit &Liste"
        Me.cmdEditList.UseVisualStyleBackColor = True
        '
        'tabContMain
        '
        Me.tabContMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tabContMain.Controls.Add(Me.tabMainLst)
        Me.tabContMain.Controls.Add(Me.tabMainList)
        Me.tabContMain.Location = New System.Drawing.Point(8, 97)
        Me.tabContMain.Name = "tabContMain"
        Me.tabContMain.SelectedIndex = 0
        Me.tabContMain.Size = New System.Drawing.Size(627, 373)
        Me.tabContMain.TabIndex = 2
        '
        'tabMainLst
        '
        Me.tabMainLst.BackColor = System.Drawing.SystemColors.Control
        Me.tabMainLst.Controls.Add(Me.tabContBasis)
        Me.tabMainLst.Location = New System.Drawing.Point(4, 22)
        Me.tabMainLst.Name = "tabMainLst"
        Me.tabMainLst.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMainLst.Size = New System.Drawing.Size(619, 347)
        Me.tabMainLst.TabIndex = 0
        Me.tabMainLst.Text = "Basis Definitionen"
        '
        'tabContBasis
        '
        Me.tabContBasis.Controls.Add(Me.tabPers)
        Me.tabContBasis.Controls.Add(Me.tabLoc)
        Me.tabContBasis.Controls.Add(Me.tabAddSel)
        Me.tabContBasis.Controls.Add(Me.tabAddSpec)
        Me.tabContBasis.Controls.Add(Me.tabOpt)
        Me.tabContBasis.Location = New System.Drawing.Point(1, 1)
        Me.tabContBasis.Multiline = True
        Me.tabContBasis.Name = "tabContBasis"
        Me.tabContBasis.SelectedIndex = 0
        Me.tabContBasis.Size = New System.Drawing.Size(617, 346)
        Me.tabContBasis.TabIndex = 0
        '
        'tabPers
        '
        Me.tabPers.BackColor = System.Drawing.SystemColors.Control
        Me.tabPers.Controls.Add(Me.grpAuswahl)
        Me.tabPers.Controls.Add(Me.grpDateIn)
        Me.tabPers.Controls.Add(Me.cmdOptOff)
        Me.tabPers.Controls.Add(Me.grpAnceDesc)
        Me.tabPers.Controls.Add(Me.cmdPersAusw)
        Me.tabPers.Controls.Add(Me.lblExplGen)
        Me.tabPers.Controls.Add(Me.cmdInfo)
        Me.tabPers.Controls.Add(Me.grpOptSel)
        Me.tabPers.Controls.Add(Me.grpVerknuepf)
        Me.tabPers.Controls.Add(Me.cmdEditDef)
        Me.tabPers.Controls.Add(Me.cmdDelDef)
        Me.tabPers.Location = New System.Drawing.Point(4, 22)
        Me.tabPers.Name = "tabPers"
        Me.tabPers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPers.Size = New System.Drawing.Size(609, 320)
        Me.tabPers.TabIndex = 0
        Me.tabPers.Text = "Personen- & Datengruppen"
        '
        'grpAuswahl
        '
        Me.grpAuswahl.Controls.Add(Me.lblAuswZusatz)
        Me.grpAuswahl.Controls.Add(Me.lblAuswSpec)
        Me.grpAuswahl.Controls.Add(Me.lblAuswOrt)
        Me.grpAuswahl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAuswahl.Location = New System.Drawing.Point(439, 59)
        Me.grpAuswahl.Name = "grpAuswahl"
        Me.grpAuswahl.Size = New System.Drawing.Size(160, 68)
        Me.grpAuswahl.TabIndex = 83
        Me.grpAuswahl.TabStop = False
        Me.grpAuswahl.Text = "Definiert sind ..."
        '
        'lblAuswZusatz
        '
        Me.lblAuswZusatz.AutoSize = True
        Me.lblAuswZusatz.ForeColor = System.Drawing.Color.Green
        Me.lblAuswZusatz.Location = New System.Drawing.Point(16, 32)
        Me.lblAuswZusatz.Name = "lblAuswZusatz"
        Me.lblAuswZusatz.Size = New System.Drawing.Size(78, 13)
        Me.lblAuswZusatz.TabIndex = 0
        Me.lblAuswZusatz.Text = "Zusatzauswahl"
        '
        'lblAuswSpec
        '
        Me.lblAuswSpec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAuswSpec.AutoSize = True
        Me.lblAuswSpec.ForeColor = System.Drawing.Color.Green
        Me.lblAuswSpec.Location = New System.Drawing.Point(16, 48)
        Me.lblAuswSpec.Name = "lblAuswSpec"
        Me.lblAuswSpec.Size = New System.Drawing.Size(80, 13)
        Me.lblAuswSpec.TabIndex = 81
        Me.lblAuswSpec.Text = "Spezialauswahl"
        Me.lblAuswSpec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAuswOrt
        '
        Me.lblAuswOrt.AutoSize = True
        Me.lblAuswOrt.ForeColor = System.Drawing.Color.Green
        Me.lblAuswOrt.Location = New System.Drawing.Point(16, 16)
        Me.lblAuswOrt.Name = "lblAuswOrt"
        Me.lblAuswOrt.Size = New System.Drawing.Size(65, 13)
        Me.lblAuswOrt.TabIndex = 0
        Me.lblAuswOrt.Text = "Ortsauswahl"
        '
        'grpDateIn
        '
        Me.grpDateIn.Controls.Add(Me.chkDateInY)
        Me.grpDateIn.Controls.Add(Me.chkDateInM)
        Me.grpDateIn.Controls.Add(Me.chkDateInD)
        Me.grpDateIn.Controls.Add(Me.lblDateIn)
        Me.grpDateIn.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateIn.Location = New System.Drawing.Point(8, 199)
        Me.grpDateIn.Name = "grpDateIn"
        Me.grpDateIn.Size = New System.Drawing.Size(420, 90)
        Me.grpDateIn.TabIndex = 5
        Me.grpDateIn.TabStop = False
        Me.grpDateIn.Text = "Datum Verarbeitung beim Einlesen"
        '
        'chkDateInY
        '
        Me.chkDateInY.AutoSize = True
        Me.chkDateInY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateInY.Location = New System.Drawing.Point(16, 66)
        Me.chkDateInY.Name = "chkDateInY"
        Me.chkDateInY.Size = New System.Drawing.Size(241, 17)
        Me.chkDateInY.TabIndex = 2
        Me.chkDateInY.Text = "Für Jahresangabe 186x ersetze ""x"" durch ""5"""
        Me.chkDateInY.UseVisualStyleBackColor = True
        '
        'chkDateInM
        '
        Me.chkDateInM.AutoSize = True
        Me.chkDateInM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateInM.Location = New System.Drawing.Point(16, 49)
        Me.chkDateInM.Name = "chkDateInM"
        Me.chkDateInM.Size = New System.Drawing.Size(256, 17)
        Me.chkDateInM.TabIndex = 1
        Me.chkDateInM.Text = "Für Datum ohne Tag + Monat verwende ""01.07"""
        Me.chkDateInM.UseVisualStyleBackColor = True
        '
        'chkDateInD
        '
        Me.chkDateInD.AutoSize = True
        Me.chkDateInD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateInD.Location = New System.Drawing.Point(16, 32)
        Me.chkDateInD.Name = "chkDateInD"
        Me.chkDateInD.Size = New System.Drawing.Size(199, 17)
        Me.chkDateInD.TabIndex = 0
        Me.chkDateInD.Text = "Für Datum ohne Tag verwende ""15"""
        Me.chkDateInD.UseVisualStyleBackColor = True
        '
        'lblDateIn
        '
        Me.lblDateIn.AutoSize = True
        Me.lblDateIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateIn.Location = New System.Drawing.Point(8, 16)
        Me.lblDateIn.Name = "lblDateIn"
        Me.lblDateIn.Size = New System.Drawing.Size(400, 13)
        Me.lblDateIn.TabIndex = 6
        Me.lblDateIn.Text = "Um bei fehlenden Tagen/Monaten eine Selektion + Berechnung zu ermöglichen  ..."
        '
        'grpAnceDesc
        '
        Me.grpAnceDesc.Controls.Add(Me.pnlWarn)
        Me.grpAnceDesc.Controls.Add(Me.chkNachK)
        Me.grpAnceDesc.Controls.Add(Me.pnlGeneratNachK)
        Me.grpAnceDesc.Controls.Add(Me.chkVorF)
        Me.grpAnceDesc.Controls.Add(Me.pnlGeneratVorF)
        Me.grpAnceDesc.Enabled = False
        Me.grpAnceDesc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAnceDesc.Location = New System.Drawing.Point(8, 45)
        Me.grpAnceDesc.Name = "grpAnceDesc"
        Me.grpAnceDesc.Size = New System.Drawing.Size(420, 72)
        Me.grpAnceDesc.TabIndex = 3
        Me.grpAnceDesc.TabStop = False
        Me.grpAnceDesc.Text = "Zu diesen Personen füge deren ... hinzu + wähle die jeweilige Anzahl Generationen"
        '
        'pnlWarn
        '
        Me.pnlWarn.Controls.Add(Me.lblWarn)
        Me.pnlWarn.Controls.Add(Me.nudWarn)
        Me.pnlWarn.Enabled = False
        Me.pnlWarn.Location = New System.Drawing.Point(10, 37)
        Me.pnlWarn.Name = "pnlWarn"
        Me.pnlWarn.Size = New System.Drawing.Size(405, 30)
        Me.pnlWarn.TabIndex = 2
        '
        'pnlGeneratNachK
        '
        Me.pnlGeneratNachK.Controls.Add(Me.nudGeneratNachK)
        Me.pnlGeneratNachK.Controls.Add(Me.lblGeneratNachK)
        Me.pnlGeneratNachK.Enabled = False
        Me.pnlGeneratNachK.Location = New System.Drawing.Point(314, 15)
        Me.pnlGeneratNachK.Name = "pnlGeneratNachK"
        Me.pnlGeneratNachK.Size = New System.Drawing.Size(101, 22)
        Me.pnlGeneratNachK.TabIndex = 28
        '
        'nudGeneratNachK
        '
        Me.nudGeneratNachK.Location = New System.Drawing.Point(59, 1)
        Me.nudGeneratNachK.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudGeneratNachK.Name = "nudGeneratNachK"
        Me.nudGeneratNachK.Size = New System.Drawing.Size(36, 20)
        Me.nudGeneratNachK.TabIndex = 0
        Me.nudGeneratNachK.Tag = ""
        Me.nudGeneratNachK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGeneratNachK
        '
        Me.lblGeneratNachK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGeneratNachK.Location = New System.Drawing.Point(4, 2)
        Me.lblGeneratNachK.Name = "lblGeneratNachK"
        Me.lblGeneratNachK.Size = New System.Drawing.Size(54, 16)
        Me.lblGeneratNachK.TabIndex = 26
        Me.lblGeneratNachK.Text = "Generat:"
        Me.lblGeneratNachK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdEditDef
        '
        Me.cmdEditDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdEditDef.Location = New System.Drawing.Point(435, 293)
        Me.cmdEditDef.Name = "cmdEditDef"
        Me.cmdEditDef.Size = New System.Drawing.Size(54, 23)
        Me.cmdEditDef.TabIndex = 6
        Me.cmdEditDef.Text = "Edit Def"
        Me.cmdEditDef.UseVisualStyleBackColor = True
        '
        'cmdDelDef
        '
        Me.cmdDelDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdDelDef.Location = New System.Drawing.Point(493, 293)
        Me.cmdDelDef.Name = "cmdDelDef"
        Me.cmdDelDef.Size = New System.Drawing.Size(65, 23)
        Me.cmdDelDef.TabIndex = 7
        Me.cmdDelDef.Text = "Lösch Def"
        Me.cmdDelDef.UseVisualStyleBackColor = True
        '
        'tabLoc
        '
        Me.tabLoc.BackColor = System.Drawing.SystemColors.Control
        Me.tabLoc.Controls.Add(Me.lblPaRmk2)
        Me.tabLoc.Controls.Add(Me.lblAddSel2)
        Me.tabLoc.Controls.Add(Me.lblAddSpec2)
        Me.tabLoc.Controls.Add(Me.cmdNeu)
        Me.tabLoc.Controls.Add(Me.grpOrtFilt)
        Me.tabLoc.Controls.Add(Me.grpOptOth)
        Me.tabLoc.Controls.Add(Me.lblExplLoc1)
        Me.tabLoc.Controls.Add(Me.grpOrtFeld)
        Me.tabLoc.Controls.Add(Me.lblExplLoc)
        Me.tabLoc.Location = New System.Drawing.Point(4, 22)
        Me.tabLoc.Name = "tabLoc"
        Me.tabLoc.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLoc.Size = New System.Drawing.Size(609, 320)
        Me.tabLoc.TabIndex = 1
        Me.tabLoc.Text = "Ortsauswahl"
        '
        'lblPaRmk2
        '
        Me.lblPaRmk2.AutoSize = True
        Me.lblPaRmk2.ForeColor = System.Drawing.Color.Green
        Me.lblPaRmk2.Location = New System.Drawing.Point(20, 298)
        Me.lblPaRmk2.Name = "lblPaRmk2"
        Me.lblPaRmk2.Size = New System.Drawing.Size(131, 13)
        Me.lblPaRmk2.TabIndex = 84
        Me.lblPaRmk2.Text = "Personenauswahl aktiviert"
        Me.lblPaRmk2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddSel2
        '
        Me.lblAddSel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAddSel2.AutoSize = True
        Me.lblAddSel2.ForeColor = System.Drawing.Color.Green
        Me.lblAddSel2.Location = New System.Drawing.Point(176, 298)
        Me.lblAddSel2.Name = "lblAddSel2"
        Me.lblAddSel2.Size = New System.Drawing.Size(118, 13)
        Me.lblAddSel2.TabIndex = 83
        Me.lblAddSel2.Text = "Zusatzauswahl aktiviert"
        Me.lblAddSel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddSel2.Visible = False
        '
        'lblAddSpec2
        '
        Me.lblAddSpec2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAddSpec2.AutoSize = True
        Me.lblAddSpec2.ForeColor = System.Drawing.Color.Green
        Me.lblAddSpec2.Location = New System.Drawing.Point(318, 298)
        Me.lblAddSpec2.Name = "lblAddSpec2"
        Me.lblAddSpec2.Size = New System.Drawing.Size(120, 13)
        Me.lblAddSpec2.TabIndex = 82
        Me.lblAddSpec2.Text = "Spezialauswahl aktiviert"
        Me.lblAddSpec2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddSpec2.Visible = False
        '
        'tabAddSel
        '
        Me.tabAddSel.BackColor = System.Drawing.SystemColors.Control
        Me.tabAddSel.Controls.Add(Me.lblPaRmk3)
        Me.tabAddSel.Controls.Add(Me.lblLoc3)
        Me.tabAddSel.Controls.Add(Me.lblAddSpec3)
        Me.tabAddSel.Controls.Add(Me.cmdAddNeu)
        Me.tabAddSel.Controls.Add(Me.cmdPrüf)
        Me.tabAddSel.Controls.Add(Me.grpLogik)
        Me.tabAddSel.Controls.Add(Me.grpAddSel)
        Me.tabAddSel.Controls.Add(Me.grpVergleich)
        Me.tabAddSel.Location = New System.Drawing.Point(4, 22)
        Me.tabAddSel.Name = "tabAddSel"
        Me.tabAddSel.Size = New System.Drawing.Size(609, 320)
        Me.tabAddSel.TabIndex = 5
        Me.tabAddSel.Text = "Zusatzauswahl"
        '
        'lblPaRmk3
        '
        Me.lblPaRmk3.AutoSize = True
        Me.lblPaRmk3.ForeColor = System.Drawing.Color.Green
        Me.lblPaRmk3.Location = New System.Drawing.Point(20, 298)
        Me.lblPaRmk3.Name = "lblPaRmk3"
        Me.lblPaRmk3.Size = New System.Drawing.Size(131, 13)
        Me.lblPaRmk3.TabIndex = 94
        Me.lblPaRmk3.Text = "Personenauswahl aktiviert"
        Me.lblPaRmk3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLoc3
        '
        Me.lblLoc3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLoc3.AutoSize = True
        Me.lblLoc3.ForeColor = System.Drawing.Color.Green
        Me.lblLoc3.Location = New System.Drawing.Point(180, 298)
        Me.lblLoc3.Name = "lblLoc3"
        Me.lblLoc3.Size = New System.Drawing.Size(105, 13)
        Me.lblLoc3.TabIndex = 83
        Me.lblLoc3.Text = "Ortsauswahl aktiviert"
        Me.lblLoc3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLoc3.Visible = False
        '
        'lblAddSpec3
        '
        Me.lblAddSpec3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAddSpec3.AutoSize = True
        Me.lblAddSpec3.ForeColor = System.Drawing.Color.Green
        Me.lblAddSpec3.Location = New System.Drawing.Point(318, 298)
        Me.lblAddSpec3.Name = "lblAddSpec3"
        Me.lblAddSpec3.Size = New System.Drawing.Size(120, 13)
        Me.lblAddSpec3.TabIndex = 82
        Me.lblAddSpec3.Text = "Spezialauswahl aktiviert"
        Me.lblAddSpec3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddSpec3.Visible = False
        '
        'cmdAddNeu
        '
        Me.cmdAddNeu.Location = New System.Drawing.Point(427, 264)
        Me.cmdAddNeu.Name = "cmdAddNeu"
        Me.cmdAddNeu.Size = New System.Drawing.Size(42, 24)
        Me.cmdAddNeu.TabIndex = 0
        Me.cmdAddNeu.Text = "&Neu"
        '
        'cmdPrüf
        '
        Me.cmdPrüf.Location = New System.Drawing.Point(506, 264)
        Me.cmdPrüf.Name = "cmdPrüf"
        Me.cmdPrüf.Size = New System.Drawing.Size(88, 24)
        Me.cmdPrüf.TabIndex = 5
        Me.cmdPrüf.Text = "&Prüfen"
        '
        'grpLogik
        '
        Me.grpLogik.Controls.Add(Me.cmdLoeB1)
        Me.grpLogik.Controls.Add(Me.cmdLoeB2)
        Me.grpLogik.Controls.Add(Me.cmdLoeB0)
        Me.grpLogik.Controls.Add(Me.cmbW22)
        Me.grpLogik.Controls.Add(Me.cmbW21)
        Me.grpLogik.Controls.Add(Me.cmbW20)
        Me.grpLogik.Controls.Add(Me.cmbWv2)
        Me.grpLogik.Controls.Add(Me.cmbWv1)
        Me.grpLogik.Controls.Add(Me.cmbWv0)
        Me.grpLogik.Controls.Add(Me.cmbW12)
        Me.grpLogik.Controls.Add(Me.cmbW11)
        Me.grpLogik.Controls.Add(Me.cmbW10)
        Me.grpLogik.Controls.Add(Me.lblF4)
        Me.grpLogik.Controls.Add(Me.lblF5)
        Me.grpLogik.Controls.Add(Me.lblF6)
        Me.grpLogik.Controls.Add(Me.lblWv)
        Me.grpLogik.Controls.Add(Me.lblW2)
        Me.grpLogik.Controls.Add(Me.lblW1)
        Me.grpLogik.Controls.Add(Me.lblWe2)
        Me.grpLogik.Controls.Add(Me.lblWe1)
        Me.grpLogik.Controls.Add(Me.lblWe0)
        Me.grpLogik.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLogik.Location = New System.Drawing.Point(405, 143)
        Me.grpLogik.Name = "grpLogik"
        Me.grpLogik.Size = New System.Drawing.Size(195, 110)
        Me.grpLogik.TabIndex = 4
        Me.grpLogik.TabStop = False
        Me.grpLogik.Text = "Logische Verknüpfung"
        '
        'cmdLoeB1
        '
        Me.cmdLoeB1.Image = CType(resources.GetObject("cmdLoeB1.Image"), System.Drawing.Image)
        Me.cmdLoeB1.Location = New System.Drawing.Point(173, 56)
        Me.cmdLoeB1.Name = "cmdLoeB1"
        Me.cmdLoeB1.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoeB1.TabIndex = 4
        '
        'cmdLoeB2
        '
        Me.cmdLoeB2.Image = CType(resources.GetObject("cmdLoeB2.Image"), System.Drawing.Image)
        Me.cmdLoeB2.Location = New System.Drawing.Point(173, 80)
        Me.cmdLoeB2.Name = "cmdLoeB2"
        Me.cmdLoeB2.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoeB2.TabIndex = 8
        '
        'cmdLoeB0
        '
        Me.cmdLoeB0.Image = CType(resources.GetObject("cmdLoeB0.Image"), System.Drawing.Image)
        Me.cmdLoeB0.Location = New System.Drawing.Point(173, 32)
        Me.cmdLoeB0.Name = "cmdLoeB0"
        Me.cmdLoeB0.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoeB0.TabIndex = 0
        '
        'cmbW22
        '
        Me.cmbW22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW22.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "B0", "B1"})
        Me.cmbW22.Location = New System.Drawing.Point(124, 80)
        Me.cmbW22.Name = "cmbW22"
        Me.cmbW22.Size = New System.Drawing.Size(38, 21)
        Me.cmbW22.TabIndex = 11
        '
        'cmbW21
        '
        Me.cmbW21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW21.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "B0"})
        Me.cmbW21.Location = New System.Drawing.Point(124, 56)
        Me.cmbW21.Name = "cmbW21"
        Me.cmbW21.Size = New System.Drawing.Size(38, 21)
        Me.cmbW21.TabIndex = 7
        '
        'cmbW20
        '
        Me.cmbW20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW20.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3"})
        Me.cmbW20.Location = New System.Drawing.Point(124, 32)
        Me.cmbW20.Name = "cmbW20"
        Me.cmbW20.Size = New System.Drawing.Size(38, 21)
        Me.cmbW20.TabIndex = 3
        '
        'cmbWv2
        '
        Me.cmbWv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWv2.Items.AddRange(New Object() {"", " und", "oder"})
        Me.cmbWv2.Location = New System.Drawing.Point(73, 80)
        Me.cmbWv2.Name = "cmbWv2"
        Me.cmbWv2.Size = New System.Drawing.Size(44, 21)
        Me.cmbWv2.TabIndex = 10
        '
        'cmbWv1
        '
        Me.cmbWv1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWv1.Items.AddRange(New Object() {"", " und", "oder"})
        Me.cmbWv1.Location = New System.Drawing.Point(73, 56)
        Me.cmbWv1.Name = "cmbWv1"
        Me.cmbWv1.Size = New System.Drawing.Size(44, 21)
        Me.cmbWv1.TabIndex = 6
        '
        'cmbWv0
        '
        Me.cmbWv0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWv0.Items.AddRange(New Object() {"", " und", "oder"})
        Me.cmbWv0.Location = New System.Drawing.Point(73, 32)
        Me.cmbWv0.Name = "cmbWv0"
        Me.cmbWv0.Size = New System.Drawing.Size(44, 21)
        Me.cmbWv0.TabIndex = 2
        '
        'cmbW12
        '
        Me.cmbW12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW12.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "B0", "B1"})
        Me.cmbW12.Location = New System.Drawing.Point(28, 80)
        Me.cmbW12.Name = "cmbW12"
        Me.cmbW12.Size = New System.Drawing.Size(38, 21)
        Me.cmbW12.TabIndex = 9
        '
        'cmbW11
        '
        Me.cmbW11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW11.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "B0"})
        Me.cmbW11.Location = New System.Drawing.Point(28, 56)
        Me.cmbW11.Name = "cmbW11"
        Me.cmbW11.Size = New System.Drawing.Size(38, 21)
        Me.cmbW11.TabIndex = 5
        '
        'cmbW10
        '
        Me.cmbW10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbW10.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3"})
        Me.cmbW10.Location = New System.Drawing.Point(28, 32)
        Me.cmbW10.Name = "cmbW10"
        Me.cmbW10.Size = New System.Drawing.Size(38, 21)
        Me.cmbW10.TabIndex = 1
        '
        'lblF4
        '
        Me.lblF4.AutoSize = True
        Me.lblF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF4.ForeColor = System.Drawing.Color.Red
        Me.lblF4.Location = New System.Drawing.Point(160, 33)
        Me.lblF4.Name = "lblF4"
        Me.lblF4.Size = New System.Drawing.Size(17, 16)
        Me.lblF4.TabIndex = 69
        Me.lblF4.Text = "F"
        Me.lblF4.Visible = False
        '
        'lblF5
        '
        Me.lblF5.AutoSize = True
        Me.lblF5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF5.ForeColor = System.Drawing.Color.Red
        Me.lblF5.Location = New System.Drawing.Point(160, 57)
        Me.lblF5.Name = "lblF5"
        Me.lblF5.Size = New System.Drawing.Size(17, 16)
        Me.lblF5.TabIndex = 68
        Me.lblF5.Text = "F"
        Me.lblF5.Visible = False
        '
        'lblF6
        '
        Me.lblF6.AutoSize = True
        Me.lblF6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF6.ForeColor = System.Drawing.Color.Red
        Me.lblF6.Location = New System.Drawing.Point(160, 81)
        Me.lblF6.Name = "lblF6"
        Me.lblF6.Size = New System.Drawing.Size(17, 16)
        Me.lblF6.TabIndex = 67
        Me.lblF6.Text = "F"
        Me.lblF6.Visible = False
        '
        'lblWv
        '
        Me.lblWv.AutoSize = True
        Me.lblWv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWv.Location = New System.Drawing.Point(69, 16)
        Me.lblWv.Name = "lblWv"
        Me.lblWv.Size = New System.Drawing.Size(51, 13)
        Me.lblWv.TabIndex = 33
        Me.lblWv.Text = "Vergleich"
        Me.lblWv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblW2
        '
        Me.lblW2.AutoSize = True
        Me.lblW2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblW2.Location = New System.Drawing.Point(123, 16)
        Me.lblW2.Name = "lblW2"
        Me.lblW2.Size = New System.Drawing.Size(39, 13)
        Me.lblW2.TabIndex = 32
        Me.lblW2.Text = "Wert 2"
        '
        'lblW1
        '
        Me.lblW1.AutoSize = True
        Me.lblW1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblW1.Location = New System.Drawing.Point(26, 16)
        Me.lblW1.Name = "lblW1"
        Me.lblW1.Size = New System.Drawing.Size(39, 13)
        Me.lblW1.TabIndex = 31
        Me.lblW1.Text = "Wert 1"
        '
        'lblWe2
        '
        Me.lblWe2.AutoSize = True
        Me.lblWe2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWe2.Location = New System.Drawing.Point(4, 84)
        Me.lblWe2.Name = "lblWe2"
        Me.lblWe2.Size = New System.Drawing.Size(23, 13)
        Me.lblWe2.TabIndex = 9
        Me.lblWe2.Text = "B2:"
        '
        'lblWe1
        '
        Me.lblWe1.AutoSize = True
        Me.lblWe1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWe1.Location = New System.Drawing.Point(4, 60)
        Me.lblWe1.Name = "lblWe1"
        Me.lblWe1.Size = New System.Drawing.Size(23, 13)
        Me.lblWe1.TabIndex = 5
        Me.lblWe1.Text = "B1:"
        '
        'lblWe0
        '
        Me.lblWe0.AutoSize = True
        Me.lblWe0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWe0.Location = New System.Drawing.Point(4, 36)
        Me.lblWe0.Name = "lblWe0"
        Me.lblWe0.Size = New System.Drawing.Size(23, 13)
        Me.lblWe0.TabIndex = 1
        Me.lblWe0.Text = "B0:"
        '
        'grpAddSel
        '
        Me.grpAddSel.Controls.Add(Me.lblAdd4N)
        Me.grpAddSel.Controls.Add(Me.cmdAdd4)
        Me.grpAddSel.Controls.Add(Me.cmdAdd3)
        Me.grpAddSel.Controls.Add(Me.cmdAdd2)
        Me.grpAddSel.Controls.Add(Me.pnlAdd4)
        Me.grpAddSel.Controls.Add(Me.cmbAdd4)
        Me.grpAddSel.Controls.Add(Me.cmdAdd1)
        Me.grpAddSel.Controls.Add(Me.pnlAdd3)
        Me.grpAddSel.Controls.Add(Me.pnlAdd2)
        Me.grpAddSel.Controls.Add(Me.pnlAdd1)
        Me.grpAddSel.Controls.Add(Me.cmbAdd3)
        Me.grpAddSel.Controls.Add(Me.lblAddIF)
        Me.grpAddSel.Controls.Add(Me.cmbAdd2)
        Me.grpAddSel.Controls.Add(Me.cmbAdd1)
        Me.grpAddSel.Controls.Add(Me.cmdExplAdd)
        Me.grpAddSel.Controls.Add(Me.lblAdd2N)
        Me.grpAddSel.Controls.Add(Me.lblAdd3N)
        Me.grpAddSel.Controls.Add(Me.lblAdd1N)
        Me.grpAddSel.Controls.Add(Me.lblAddSel)
        Me.grpAddSel.Controls.Add(Me.lblAddT3)
        Me.grpAddSel.Controls.Add(Me.lblAddTT)
        Me.grpAddSel.Controls.Add(Me.lblAddT1)
        Me.grpAddSel.Controls.Add(Me.lblAddT2)
        Me.grpAddSel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAddSel.Location = New System.Drawing.Point(10, 8)
        Me.grpAddSel.Name = "grpAddSel"
        Me.grpAddSel.Size = New System.Drawing.Size(388, 129)
        Me.grpAddSel.TabIndex = 2
        Me.grpAddSel.TabStop = False
        Me.grpAddSel.Text = "Definition zusätzlicher Selektionsfelder"
        '
        'lblAdd4N
        '
        Me.lblAdd4N.AutoSize = True
        Me.lblAdd4N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd4N.Location = New System.Drawing.Point(4, 100)
        Me.lblAdd4N.Name = "lblAdd4N"
        Me.lblAdd4N.Size = New System.Drawing.Size(23, 13)
        Me.lblAdd4N.TabIndex = 6
        Me.lblAdd4N.Text = "S4:"
        '
        'cmdAdd4
        '
        Me.cmdAdd4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd4.Image = CType(resources.GetObject("cmdAdd4.Image"), System.Drawing.Image)
        Me.cmdAdd4.Location = New System.Drawing.Point(365, 100)
        Me.cmdAdd4.Name = "cmdAdd4"
        Me.cmdAdd4.Size = New System.Drawing.Size(15, 17)
        Me.cmdAdd4.TabIndex = 6
        '
        'cmdAdd3
        '
        Me.cmdAdd3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd3.Image = CType(resources.GetObject("cmdAdd3.Image"), System.Drawing.Image)
        Me.cmdAdd3.Location = New System.Drawing.Point(365, 78)
        Me.cmdAdd3.Name = "cmdAdd3"
        Me.cmdAdd3.Size = New System.Drawing.Size(15, 17)
        Me.cmdAdd3.TabIndex = 4
        '
        'cmdAdd2
        '
        Me.cmdAdd2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd2.Image = CType(resources.GetObject("cmdAdd2.Image"), System.Drawing.Image)
        Me.cmdAdd2.Location = New System.Drawing.Point(365, 56)
        Me.cmdAdd2.Name = "cmdAdd2"
        Me.cmdAdd2.Size = New System.Drawing.Size(15, 17)
        Me.cmdAdd2.TabIndex = 2
        '
        'pnlAdd4
        '
        Me.pnlAdd4.Controls.Add(Me.txtAddT43)
        Me.pnlAdd4.Controls.Add(Me.txtAddT4T)
        Me.pnlAdd4.Controls.Add(Me.txtAddT41)
        Me.pnlAdd4.Controls.Add(Me.txtAddT42)
        Me.pnlAdd4.Enabled = False
        Me.pnlAdd4.Location = New System.Drawing.Point(76, 97)
        Me.pnlAdd4.Name = "pnlAdd4"
        Me.pnlAdd4.Size = New System.Drawing.Size(280, 23)
        Me.pnlAdd4.TabIndex = 109
        '
        'txtAddT43
        '
        Me.txtAddT43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT43.Location = New System.Drawing.Point(135, 1)
        Me.txtAddT43.Name = "txtAddT43"
        Me.txtAddT43.Size = New System.Drawing.Size(42, 20)
        Me.txtAddT43.TabIndex = 2
        '
        'txtAddT4T
        '
        Me.txtAddT4T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT4T.Location = New System.Drawing.Point(181, 1)
        Me.txtAddT4T.Name = "txtAddT4T"
        Me.txtAddT4T.Size = New System.Drawing.Size(98, 20)
        Me.txtAddT4T.TabIndex = 3
        '
        'txtAddT41
        '
        Me.txtAddT41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT41.Location = New System.Drawing.Point(1, 1)
        Me.txtAddT41.Name = "txtAddT41"
        Me.txtAddT41.Size = New System.Drawing.Size(84, 20)
        Me.txtAddT41.TabIndex = 0
        '
        'txtAddT42
        '
        Me.txtAddT42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT42.Location = New System.Drawing.Point(89, 1)
        Me.txtAddT42.Name = "txtAddT42"
        Me.txtAddT42.Size = New System.Drawing.Size(42, 20)
        Me.txtAddT42.TabIndex = 1
        '
        'cmbAdd4
        '
        Me.cmbAdd4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdd4.FormattingEnabled = True
        Me.cmbAdd4.Items.AddRange(New Object() {"", "INDI", "FAM"})
        Me.cmbAdd4.Location = New System.Drawing.Point(26, 98)
        Me.cmbAdd4.Name = "cmbAdd4"
        Me.cmbAdd4.Size = New System.Drawing.Size(46, 21)
        Me.cmbAdd4.TabIndex = 7
        '
        'cmdAdd1
        '
        Me.cmdAdd1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd1.Image = CType(resources.GetObject("cmdAdd1.Image"), System.Drawing.Image)
        Me.cmdAdd1.Location = New System.Drawing.Point(365, 34)
        Me.cmdAdd1.Name = "cmdAdd1"
        Me.cmdAdd1.Size = New System.Drawing.Size(15, 17)
        Me.cmdAdd1.TabIndex = 0
        '
        'pnlAdd3
        '
        Me.pnlAdd3.Controls.Add(Me.txtAddT33)
        Me.pnlAdd3.Controls.Add(Me.txtAddT3T)
        Me.pnlAdd3.Controls.Add(Me.txtAddT31)
        Me.pnlAdd3.Controls.Add(Me.txtAddT32)
        Me.pnlAdd3.Enabled = False
        Me.pnlAdd3.Location = New System.Drawing.Point(76, 75)
        Me.pnlAdd3.Name = "pnlAdd3"
        Me.pnlAdd3.Size = New System.Drawing.Size(280, 23)
        Me.pnlAdd3.TabIndex = 99
        '
        'txtAddT33
        '
        Me.txtAddT33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT33.Location = New System.Drawing.Point(135, 1)
        Me.txtAddT33.Name = "txtAddT33"
        Me.txtAddT33.Size = New System.Drawing.Size(42, 20)
        Me.txtAddT33.TabIndex = 2
        '
        'txtAddT3T
        '
        Me.txtAddT3T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT3T.Location = New System.Drawing.Point(181, 1)
        Me.txtAddT3T.Name = "txtAddT3T"
        Me.txtAddT3T.Size = New System.Drawing.Size(98, 20)
        Me.txtAddT3T.TabIndex = 3
        '
        'txtAddT31
        '
        Me.txtAddT31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT31.Location = New System.Drawing.Point(1, 1)
        Me.txtAddT31.Name = "txtAddT31"
        Me.txtAddT31.Size = New System.Drawing.Size(84, 20)
        Me.txtAddT31.TabIndex = 0
        '
        'txtAddT32
        '
        Me.txtAddT32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT32.Location = New System.Drawing.Point(89, 1)
        Me.txtAddT32.Name = "txtAddT32"
        Me.txtAddT32.Size = New System.Drawing.Size(42, 20)
        Me.txtAddT32.TabIndex = 1
        '
        'pnlAdd2
        '
        Me.pnlAdd2.Controls.Add(Me.txtAddT23)
        Me.pnlAdd2.Controls.Add(Me.txtAddT2T)
        Me.pnlAdd2.Controls.Add(Me.txtAddT21)
        Me.pnlAdd2.Controls.Add(Me.txtAddT22)
        Me.pnlAdd2.Enabled = False
        Me.pnlAdd2.Location = New System.Drawing.Point(76, 53)
        Me.pnlAdd2.Name = "pnlAdd2"
        Me.pnlAdd2.Size = New System.Drawing.Size(280, 23)
        Me.pnlAdd2.TabIndex = 98
        '
        'txtAddT23
        '
        Me.txtAddT23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT23.Location = New System.Drawing.Point(135, 1)
        Me.txtAddT23.Name = "txtAddT23"
        Me.txtAddT23.Size = New System.Drawing.Size(42, 20)
        Me.txtAddT23.TabIndex = 2
        '
        'txtAddT2T
        '
        Me.txtAddT2T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT2T.Location = New System.Drawing.Point(181, 1)
        Me.txtAddT2T.Name = "txtAddT2T"
        Me.txtAddT2T.Size = New System.Drawing.Size(98, 20)
        Me.txtAddT2T.TabIndex = 3
        '
        'txtAddT21
        '
        Me.txtAddT21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT21.Location = New System.Drawing.Point(1, 1)
        Me.txtAddT21.Name = "txtAddT21"
        Me.txtAddT21.Size = New System.Drawing.Size(84, 20)
        Me.txtAddT21.TabIndex = 0
        '
        'txtAddT22
        '
        Me.txtAddT22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT22.Location = New System.Drawing.Point(89, 1)
        Me.txtAddT22.Name = "txtAddT22"
        Me.txtAddT22.Size = New System.Drawing.Size(42, 20)
        Me.txtAddT22.TabIndex = 1
        '
        'pnlAdd1
        '
        Me.pnlAdd1.Controls.Add(Me.txtAddT13)
        Me.pnlAdd1.Controls.Add(Me.txtAddT1T)
        Me.pnlAdd1.Controls.Add(Me.txtAddT12)
        Me.pnlAdd1.Controls.Add(Me.txtAddT11)
        Me.pnlAdd1.Enabled = False
        Me.pnlAdd1.Location = New System.Drawing.Point(76, 31)
        Me.pnlAdd1.Name = "pnlAdd1"
        Me.pnlAdd1.Size = New System.Drawing.Size(280, 23)
        Me.pnlAdd1.TabIndex = 97
        '
        'txtAddT13
        '
        Me.txtAddT13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT13.Location = New System.Drawing.Point(135, 1)
        Me.txtAddT13.Name = "txtAddT13"
        Me.txtAddT13.Size = New System.Drawing.Size(42, 20)
        Me.txtAddT13.TabIndex = 2
        '
        'txtAddT1T
        '
        Me.txtAddT1T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT1T.Location = New System.Drawing.Point(181, 1)
        Me.txtAddT1T.Name = "txtAddT1T"
        Me.txtAddT1T.Size = New System.Drawing.Size(98, 20)
        Me.txtAddT1T.TabIndex = 3
        '
        'txtAddT12
        '
        Me.txtAddT12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT12.Location = New System.Drawing.Point(89, 1)
        Me.txtAddT12.Name = "txtAddT12"
        Me.txtAddT12.Size = New System.Drawing.Size(42, 20)
        Me.txtAddT12.TabIndex = 1
        '
        'txtAddT11
        '
        Me.txtAddT11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddT11.Location = New System.Drawing.Point(1, 1)
        Me.txtAddT11.Name = "txtAddT11"
        Me.txtAddT11.Size = New System.Drawing.Size(84, 20)
        Me.txtAddT11.TabIndex = 0
        '
        'cmbAdd3
        '
        Me.cmbAdd3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdd3.FormattingEnabled = True
        Me.cmbAdd3.Items.AddRange(New Object() {"", "INDI", "FAM"})
        Me.cmbAdd3.Location = New System.Drawing.Point(26, 76)
        Me.cmbAdd3.Name = "cmbAdd3"
        Me.cmbAdd3.Size = New System.Drawing.Size(46, 21)
        Me.cmbAdd3.TabIndex = 5
        '
        'lblAddIF
        '
        Me.lblAddIF.AutoSize = True
        Me.lblAddIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddIF.Location = New System.Drawing.Point(36, 16)
        Me.lblAddIF.Name = "lblAddIF"
        Me.lblAddIF.Size = New System.Drawing.Size(26, 13)
        Me.lblAddIF.TabIndex = 0
        Me.lblAddIF.Text = "I / F"
        '
        'cmbAdd2
        '
        Me.cmbAdd2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdd2.FormattingEnabled = True
        Me.cmbAdd2.Items.AddRange(New Object() {"", "INDI", "FAM"})
        Me.cmbAdd2.Location = New System.Drawing.Point(26, 54)
        Me.cmbAdd2.Name = "cmbAdd2"
        Me.cmbAdd2.Size = New System.Drawing.Size(46, 21)
        Me.cmbAdd2.TabIndex = 3
        '
        'cmbAdd1
        '
        Me.cmbAdd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdd1.FormattingEnabled = True
        Me.cmbAdd1.Items.AddRange(New Object() {"", "INDI", "FAM"})
        Me.cmbAdd1.Location = New System.Drawing.Point(26, 32)
        Me.cmbAdd1.Name = "cmbAdd1"
        Me.cmbAdd1.Size = New System.Drawing.Size(46, 21)
        Me.cmbAdd1.TabIndex = 1
        '
    End Sub
End Class
