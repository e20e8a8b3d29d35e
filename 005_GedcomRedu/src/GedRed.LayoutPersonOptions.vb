Imports System.ComponentModel

Partial Public Class GedRed
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()

        ' Objekt Instanziierung siehe Part 1
        ' ----------------------------------

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedRed))

        Me.grpStamm.Name = "grpStamm"
        Me.grpStamm.Size = New System.Drawing.Size(400, 40)
        Me.grpStamm.TabIndex = 2
        Me.grpStamm.TabStop = False
        Me.grpStamm.Text = "Stammliste nur möglich wenn als Proband nur 1 Person gewählt ist"
        '
        'chkStammMut
        '
        Me.chkStammMut.AutoSize = True
        Me.chkStammMut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStammMut.Location = New System.Drawing.Point(163, 17)
        Me.chkStammMut.Name = "chkStammMut"
        Me.chkStammMut.Size = New System.Drawing.Size(109, 17)
        Me.chkStammMut.TabIndex = 1
        Me.chkStammMut.Text = "Mutter Stammliste"
        Me.chkStammMut.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkStammMut.UseVisualStyleBackColor = True
        '
        'chkStammVat
        '
        Me.chkStammVat.AutoSize = True
        Me.chkStammVat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStammVat.Location = New System.Drawing.Point(10, 17)
        Me.chkStammVat.Name = "chkStammVat"
        Me.chkStammVat.Size = New System.Drawing.Size(104, 17)
        Me.chkStammVat.TabIndex = 0
        Me.chkStammVat.Text = "Vater Stammliste"
        Me.chkStammVat.UseVisualStyleBackColor = True
        '
        'cmdOptOff
        '
        Me.cmdOptOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOptOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOptOff.Image = CType(resources.GetObject("cmdOptOff.Image"), System.Drawing.Image)
        Me.cmdOptOff.Location = New System.Drawing.Point(398, 297)
        Me.cmdOptOff.Name = "cmdOptOff"
        Me.cmdOptOff.Size = New System.Drawing.Size(22, 22)
        Me.cmdOptOff.TabIndex = 7
        '
        'chkVorF
        '
        Me.chkVorF.AutoSize = True
        Me.chkVorF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVorF.Location = New System.Drawing.Point(10, 17)
        Me.chkVorF.Name = "chkVorF"
        Me.chkVorF.Size = New System.Drawing.Size(72, 17)
        Me.chkVorF.TabIndex = 0
        Me.chkVorF.Text = "Vorfahren"
        Me.chkVorF.UseVisualStyleBackColor = True
        '
        'chkNachK
        '
        Me.chkNachK.AutoSize = True
        Me.chkNachK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNachK.Location = New System.Drawing.Point(221, 17)
        Me.chkNachK.Name = "chkNachK"
        Me.chkNachK.Size = New System.Drawing.Size(92, 17)
        Me.chkNachK.TabIndex = 1
        Me.chkNachK.Text = "Nachkommen"
        Me.chkNachK.UseVisualStyleBackColor = True
        '
        'pnlGeneratVorF
        '
        Me.pnlGeneratVorF.Controls.Add(Me.nudGeneratVorF)
        Me.pnlGeneratVorF.Controls.Add(Me.lblGeneratVorF)
        Me.pnlGeneratVorF.Enabled = False
        Me.pnlGeneratVorF.Location = New System.Drawing.Point(85, 15)
        Me.pnlGeneratVorF.Name = "pnlGeneratVorF"
        Me.pnlGeneratVorF.Size = New System.Drawing.Size(101, 22)
        Me.pnlGeneratVorF.TabIndex = 27
        '
        'nudGeneratVorF
        '
        Me.nudGeneratVorF.Location = New System.Drawing.Point(59, 1)
        Me.nudGeneratVorF.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudGeneratVorF.Name = "nudGeneratVorF"
        Me.nudGeneratVorF.Size = New System.Drawing.Size(36, 20)
        Me.nudGeneratVorF.TabIndex = 0
        Me.nudGeneratVorF.Tag = ""
        Me.nudGeneratVorF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGeneratVorF
        '
        Me.lblGeneratVorF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGeneratVorF.Location = New System.Drawing.Point(4, 2)
        Me.lblGeneratVorF.Name = "lblGeneratVorF"
        Me.lblGeneratVorF.Size = New System.Drawing.Size(54, 16)
        Me.lblGeneratVorF.TabIndex = 26
        Me.lblGeneratVorF.Text = "Generat:"
        Me.lblGeneratVorF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkFamDatAll
        '
        Me.chkFamDatAll.AutoSize = True
        Me.chkFamDatAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFamDatAll.Location = New System.Drawing.Point(8, 16)
        Me.chkFamDatAll.Name = "chkFamDatAll"
        Me.chkFamDatAll.Size = New System.Drawing.Size(123, 17)
        Me.chkFamDatAll.TabIndex = 0
        Me.chkFamDatAll.Text = "FAM Daten komplett"
        Me.chkFamDatAll.UseVisualStyleBackColor = True
        '
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.FlatAppearance.BorderSize = 0
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.Location = New System.Drawing.Point(342, 299)
        Me.cmdInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(34, 20)
        Me.cmdInfo.TabIndex = 6
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.UseVisualStyleBackColor = True
        Me.cmdInfo.Visible = False
        '
        'cmdPersAusw
        '
        Me.cmdPersAusw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPersAusw.Location = New System.Drawing.Point(456, 52)
        Me.cmdPersAusw.Name = "cmdPersAusw"
        Me.cmdPersAusw.Size = New System.Drawing.Size(124, 23)
        Me.cmdPersAusw.TabIndex = 0
        Me.cmdPersAusw.Text = "&Personenauswahl..."
        '
        'lblDsAkt2
        '
        Me.lblDsAkt2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDsAkt2.AutoSize = True
        Me.lblDsAkt2.ForeColor = System.Drawing.Color.Green
        Me.lblDsAkt2.Location = New System.Drawing.Point(20, 307)
        Me.lblDsAkt2.Name = "lblDsAkt2"
        Me.lblDsAkt2.Size = New System.Drawing.Size(107, 13)
        Me.lblDsAkt2.TabIndex = 33
        Me.lblDsAkt2.Text = "Datenschutz aktiviert"
        Me.lblDsAkt2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDsAkt2.Visible = False
        '
        'lblDsAkt1
        '
        Me.lblDsAkt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDsAkt1.AutoSize = True
        Me.lblDsAkt1.Location = New System.Drawing.Point(20, 307)
        Me.lblDsAkt1.Name = "lblDsAkt1"
        Me.lblDsAkt1.Size = New System.Drawing.Size(137, 13)
        Me.lblDsAkt1.TabIndex = 32
        Me.lblDsAkt1.Text = "Es erfolgt kein Datenschutz"
        Me.lblDsAkt1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpFamAsso
        '
        Me.grpFamAsso.Controls.Add(Me.chkFamDatMin)
        Me.grpFamAsso.Controls.Add(Me.chkAssoDat)
        Me.grpFamAsso.Controls.Add(Me.chkFamDatAll)
        Me.grpFamAsso.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFamAsso.Location = New System.Drawing.Point(184, 8)
        Me.grpFamAsso.Name = "grpFamAsso"
        Me.grpFamAsso.Size = New System.Drawing.Size(301, 59)
        Me.grpFamAsso.TabIndex = 1
        Me.grpFamAsso.TabStop = False
        Me.grpFamAsso.Text = "Übertrage auch ... , wenn beide Personen selektiert"
        '
        'chkFamDatMin
        '
        Me.chkFamDatMin.AutoSize = True
        Me.chkFamDatMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFamDatMin.Location = New System.Drawing.Point(8, 35)
        Me.chkFamDatMin.Name = "chkFamDatMin"
        Me.chkFamDatMin.Size = New System.Drawing.Size(115, 17)
        Me.chkFamDatMin.TabIndex = 1
        Me.chkFamDatMin.Text = "Fam Daten minimal"
        Me.chkFamDatMin.UseVisualStyleBackColor = True
        '
        'chkAssoDat
        '
        Me.chkAssoDat.AutoSize = True
        Me.chkAssoDat.Enabled = False
        Me.chkAssoDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAssoDat.Location = New System.Drawing.Point(157, 16)
        Me.chkAssoDat.Name = "chkAssoDat"
        Me.chkAssoDat.Size = New System.Drawing.Size(121, 17)
        Me.chkAssoDat.TabIndex = 2
        Me.chkAssoDat.Text = "ASSO / ALIA Daten"
        Me.chkAssoDat.UseVisualStyleBackColor = True
        '
        'lblExplGen
        '
        Me.lblExplGen.Location = New System.Drawing.Point(8, 12)
        Me.lblExplGen.Name = "lblExplGen"
        Me.lblExplGen.Size = New System.Drawing.Size(575, 30)
        Me.lblExplGen.TabIndex = 28
        Me.lblExplGen.Text = resources.GetString("lblExplGen.Text")
        '
        'cmdNeu
        '
        Me.cmdNeu.Location = New System.Drawing.Point(515, 16)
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
        Me.grpOptOth.Location = New System.Drawing.Point(390, 150)
        Me.grpOptOth.Name = "grpOptOth"
        Me.grpOptOth.Size = New System.Drawing.Size(200, 82)
        Me.grpOptOth.TabIndex = 3
        Me.grpOptOth.TabStop = False
        Me.grpOptOth.Text = "weitere Optionen"
        '
        'lblOptPlac
        '
        Me.lblOptPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptPlac.Location = New System.Drawing.Point(48, 20)
        Me.lblOptPlac.Name = "lblOptPlac"
        Me.lblOptPlac.Size = New System.Drawing.Size(146, 26)
        Me.lblOptPlac.TabIndex = 15
        Me.lblOptPlac.Text = "PLAC Textteile für Auswahl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "übernehmen"
        '
        'nudOptPlac
        '
        Me.nudOptPlac.Location = New System.Drawing.Point(16, 18)
        Me.nudOptPlac.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudOptPlac.Name = "nudOptPlac"
        Me.nudOptPlac.Size = New System.Drawing.Size(30, 20)
        Me.nudOptPlac.TabIndex = bsDaF
        Me.nudOptPlac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblExplLoc1
        '
        Me.lblExplLoc1.AutoSize = True
        Me.lblExplLoc1.Location = New System.Drawing.Point(MskMaxS, 240)
        Me.lblExplLoc1.Name = "lblExplLoc1"
        Me.lblExplLoc1.Size = New System.Drawing.Size(248, 13)
        Me.lblExplLoc1.TabIndex = 25
        Me.lblExplLoc1.Text = "Definition für Heimatort und Lebens- bzw. Wohnort."
        '
        'lblExplLoc
        '
        Me.lblExplLoc.AutoSize = True
        Me.lblExplLoc.Location = New System.Drawing.Point(12, 12)
        Me.lblExplLoc.Name = "lblExplLoc"
        Me.lblExplLoc.Size = New System.Drawing.Size(185, 26)
        Me.lblExplLoc.TabIndex = 12
        Me.lblExplLoc.Text = "Auswahl der Ortsfelder und" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eingabe der gewünschten Ortsnamen"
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
        Me.grpOrtFeld.Location = New System.Drawing.Point(12, 48)
        Me.grpOrtFeld.Name = "grpOrtFeld"
        Me.grpOrtFeld.Size = New System.Drawing.Size(578, 98)
        Me.grpOrtFeld.TabIndex = 1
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
        Me.cmdOrtNameEinAus.Location = New System.Drawing.Point(545, 67)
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
        Me.grpOrtFilt.Location = New System.Drawing.Point(12, 150)
        Me.grpOrtFilt.Name = "grpOrtFilt"
        Me.grpOrtFilt.Size = New System.Drawing.Size(368, 82)
        Me.grpOrtFilt.TabIndex = 2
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
        Me.txtOrtFilt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrtFilt.Location = New System.Drawing.Point(10, 54)
        Me.txtOrtFilt.Name = "txtOrtFilt"
        Me.txtOrtFilt.Size = New System.Drawing.Size(346, 20)
        Me.txtOrtFilt.TabIndex = 2
        '
        'rdbOrtNamInc
        '
        Me.rdbOrtNamInc.AutoSize = True
        Me.rdbOrtNamInc.Checked = True
        Me.rdbOrtNamInc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOrtNamInc.Location = New System.Drawing.Point(12, 17)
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
        'lblPaRmk2
        '
        Me.lblPaRmk2.AutoSize = True
        Me.lblPaRmk2.ForeColor = System.Drawing.Color.Green
        Me.lblPaRmk2.Location = New System.Drawing.Point(20, 298)
        Me.lblPaRmk2.Name = "lblPaRmk2"
        Me.lblPaRmk2.Size = New System.Drawing.Size(131, 13)
        Me.lblPaRmk2.TabIndex = bsDaF
        Me.lblPaRmk2.Text = "Personenauswahl aktiviert"
        Me.lblPaRmk2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpOut
        '
        Me.grpOut.Controls.Add(Me.chkDateListTxt)
        Me.grpOut.Controls.Add(Me.lblWarn)
        Me.grpOut.Controls.Add(Me.nudWarn)
        Me.grpOut.Controls.Add(Me.lblSortOut)
        Me.grpOut.Controls.Add(Me.rdbSortOut2)
        Me.grpOut.Controls.Add(Me.rdbSortOut1)
        Me.grpOut.Controls.Add(Me.chkOutLen)
        Me.grpOut.Controls.Add(Me.chkOut)
        Me.grpOut.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOut.Location = New System.Drawing.Point(12, 6)
        Me.grpOut.Name = "grpOut"
        Me.grpOut.Size = New System.Drawing.Size(293, 200)
        Me.grpOut.TabIndex = 0
        Me.grpOut.TabStop = False
        Me.grpOut.Text = "Ausgaben"
        '
        'chkDateListTxt
        '
        Me.chkDateListTxt.AutoSize = True
        Me.chkDateListTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateListTxt.Location = New System.Drawing.Point(16, 100)
        Me.chkDateListTxt.Name = "chkDateListTxt"
        Me.chkDateListTxt.Size = New System.Drawing.Size(113, 17)
        Me.chkDateListTxt.TabIndex = 4
        Me.chkDateListTxt.Text = "liste DATE Freitext"
        Me.chkDateListTxt.UseVisualStyleBackColor = True
        '
        'lblWarn
        '
        Me.lblWarn.AutoSize = True
        Me.lblWarn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWarn.Location = New System.Drawing.Point(73, 119)
        Me.lblWarn.Name = "lblWarn"
        Me.lblWarn.Size = New System.Drawing.Size(199, 39)
        Me.lblWarn.TabIndex = 91
        Me.lblWarn.Text = "Warnhinweis wenn mehr als ... Personen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "als Probanden ausgewählt wurden" &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 = keine"
        Me.lblWarn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudWarn
        '
        Me.nudWarn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudWarn.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudWarn.Location = New System.Drawing.Point(12, 120)
        Me.nudWarn.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudWarn.Name = "nudWarn"
        Me.nudWarn.Size = New System.Drawing.Size(56, 20)
        Me.nudWarn.TabIndex = 5
        Me.nudWarn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudWarn.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'lblSortOut
        '
        Me.lblSortOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortOut.Location = New System.Drawing.Point(27, 46)
        Me.lblSortOut.Name = "lblSortOut"
        Me.lblSortOut.Size = New System.Drawing.Size(63, 13)
        Me.lblSortOut.TabIndex = 6
        Me.lblSortOut.Text = "Sortierung:"
        Me.lblSortOut.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rdbSortOut2
        '
        Me.rdbSortOut2.AutoSize = True
        Me.rdbSortOut2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbSortOut2.Location = New System.Drawing.Point(94, 61)
        Me.rdbSortOut2.Name = "rdbSortOut2"
        Me.rdbSortOut2.Size = New System.Drawing.Size(123, 17)
        Me.rdbSortOut2.TabIndex = 2
        Me.rdbSortOut2.Text = "nachname, Vorname"
        Me.rdbSortOut2.UseVisualStyleBackColor = True
        '
        'rdbSortOut1
        '
        Me.rdbSortOut1.AutoSize = True
        Me.rdbSortOut1.Checked = True
        Me.rdbSortOut1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbSortOut1.Location = New System.Drawing.Point(94, 44)
        Me.rdbSortOut1.Name = "rdbSortOut1"
        Me.rdbSortOut1.Size = New System.Drawing.Size(181, 17)
        Me.rdbSortOut1.TabIndex = 1
        Me.rdbSortOut1.TabStop = True
        Me.rdbSortOut1.Text = "entsprechend der Probandenliste"
        Me.rdbSortOut1.UseVisualStyleBackColor = True
        '
        'chkOutLen
        '
        Me.chkOutLen.AutoSize = True
        Me.chkOutLen.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOutLen.Enabled = False
        Me.chkOutLen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOutLen.Location = New System.Drawing.Point(36, 80)
        Me.chkOutLen.Name = "chkOutLen"
        Me.chkOutLen.Size = New System.Drawing.Size(104, 17)
        Me.chkOutLen.TabIndex = 3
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
        Me.chkOut.Size = New System.Drawing.Size(263, 30)
        Me.chkOut.TabIndex = 0
        Me.chkOut.Text = "Liste aller Personen der reduzierten Datei in eine" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Textdatei - sortiert ent" &
    "sprechen der Probandenliste"
        Me.chkOut.UseVisualStyleBackColor = True
        '
        'grpNoSo
        '
        Me.grpNoSo.Controls.Add(Me.lblNoSoExpl)
        Me.grpNoSo.Controls.Add(Me.chkSourSel)
        Me.grpNoSo.Controls.Add(Me.chkNoteSel)
        Me.grpNoSo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNoSo.Location = New System.Drawing.Point(12, 6)
        Me.grpNoSo.Name = "grpNoSo"
        Me.grpNoSo.Size = New System.Drawing.Size(299, 88)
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
        Me.lblNoSoExpl.Text = "Für die Selektion durchsuche alle ... Felder aller Tags einer Person / Familie"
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
        'grpRepTxt
        '
        Me.grpRepTxt.Controls.Add(Me.txtRepVn)
        Me.grpRepTxt.Controls.Add(Me.txtRepLoc)
        Me.grpRepTxt.Controls.Add(Me.lblRepVn)
        Me.grpRepTxt.Controls.Add(Me.lblRepLoc)
        Me.grpRepTxt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRepTxt.Location = New System.Drawing.Point(12, 188)
        Me.grpRepTxt.Name = "grpRepTxt"
        Me.grpRepTxt.Size = New System.Drawing.Size(170, 67)
        Me.grpRepTxt.TabIndex = 3
        Me.grpRepTxt.TabStop = False
        Me.grpRepTxt.Text = "Ersatztexte"
        '
        'txtRepVn
        '
        Me.txtRepVn.Location = New System.Drawing.Point(71, 38)
        Me.txtRepVn.Name = "txtRepVn"
        Me.txtRepVn.Size = New System.Drawing.Size(90, 20)
        Me.txtRepVn.TabIndex = 1
        '
        'txtRepLoc
        '
        Me.txtRepLoc.Location = New System.Drawing.Point(71, 16)
        Me.txtRepLoc.Name = "txtRepLoc"
        Me.txtRepLoc.Size = New System.Drawing.Size(90, 20)
        Me.txtRepLoc.TabIndex = 0
        '
        'lblRepVn
        '
        Me.lblRepVn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRepVn.Location = New System.Drawing.Point(1, 41)
        Me.lblRepVn.Name = "lblRepVn"
        Me.lblRepVn.Size = New System.Drawing.Size(68, 13)
        Me.lblRepVn.TabIndex = 110
        Me.lblRepVn.Text = "Vorname:"
        Me.lblRepVn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRepLoc
        '
        Me.lblRepLoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRepLoc.Location = New System.Drawing.Point(1, 19)
        Me.lblRepLoc.Name = "lblRepLoc"
        Me.lblRepLoc.Size = New System.Drawing.Size(68, 13)
        Me.lblRepLoc.TabIndex = 109
        Me.lblRepLoc.Text = "Ort:"
        Me.lblRepLoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDprRule
        '
        Me.chkDprRule.AutoSize = True
        Me.chkDprRule.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprRule.Location = New System.Drawing.Point(3, 4)
        Me.chkDprRule.Name = "chkDprRule"
        Me.chkDprRule.Size = New System.Drawing.Size(85, 17)
        Me.chkDprRule.TabIndex = 0
        Me.chkDprRule.Text = "Liste Regeln"
        '
        'cmdDprPers
        '
        Me.cmdDprPers.Enabled = False
        Me.cmdDprPers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDprPers.Location = New System.Drawing.Point(92, 24)
        Me.cmdDprPers.Name = "cmdDprPers"
        Me.cmdDprPers.Size = New System.Drawing.Size(36, 20)
        Me.cmdDprPers.TabIndex = 3
        Me.cmdDprPers.Text = "Edit"
        '
        'lblDsSpImpos
        '
        Me.lblDsSpImpos.AutoSize = True
        Me.lblDsSpImpos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpImpos.Location = New System.Drawing.Point(27, 276)
        Me.lblDsSpImpos.Name = "lblDsSpImpos"
        Me.lblDsSpImpos.Size = New System.Drawing.Size(121, 13)
        Me.lblDsSpImpos.TabIndex = 119
        Me.lblDsSpImpos.Text = "kein DS Spezial möglich"
        Me.lblDsSpImpos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDsSpImpos.Visible = False
        '
        'lblDsSpNotSel
        '
        Me.lblDsSpNotSel.AutoSize = True
        Me.lblDsSpNotSel.ForeColor = System.Drawing.Color.Green
        Me.lblDsSpNotSel.Location = New System.Drawing.Point(27, 275)
        Me.lblDsSpNotSel.Name = "lblDsSpNotSel"
        Me.lblDsSpNotSel.Size = New System.Drawing.Size(168, 13)
        Me.lblDsSpNotSel.TabIndex = 118
        Me.lblDsSpNotSel.Text = "es wurde kein DS Spezial gewählt"
        Me.lblDsSpNotSel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDsSpNotSel.Visible = False
        '
        'lblDsSpNoProf
        '
        Me.lblDsSpNoProf.AutoSize = True
        Me.lblDsSpNoProf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpNoProf.Location = New System.Drawing.Point(19, 276)
        Me.lblDsSpNoProf.Name = "lblDsSpNoProf"
        Me.lblDsSpNoProf.Size = New System.Drawing.Size(186, 13)
        Me.lblDsSpNoProf.TabIndex = 117
        Me.lblDsSpNoProf.Text = "Gedcom Profil enthält kein DS Spezial"
        Me.lblDsSpNoProf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDsSpNoProf.Visible = False
        '
        'lblDsSpSelect
        '
        Me.lblDsSpSelect.AutoSize = True
        Me.lblDsSpSelect.ForeColor = System.Drawing.Color.Green
        Me.lblDsSpSelect.Location = New System.Drawing.Point(27, 276)
        Me.lblDsSpSelect.Name = "lblDsSpSelect"
        Me.lblDsSpSelect.Size = New System.Drawing.Size(131, 13)
        Me.lblDsSpSelect.TabIndex = 116
        Me.lblDsSpSelect.Text = "DS Spezial wurde gewählt"
        Me.lblDsSpSelect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDsSpSelect.Visible = False
        '
        'chkDprPers
        '
        Me.chkDprPers.AutoSize = True
        Me.chkDprPers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprPers.Location = New System.Drawing.Point(3, 27)
        Me.chkDprPers.Name = "chkDprPers"
        Me.chkDprPers.Size = New System.Drawing.Size(83, 17)
        Me.chkDprPers.TabIndex = 1
        Me.chkDprPers.Text = "Namensliste"
        '
        'grpDsJahre
        '
        Me.grpDsJahre.Controls.Add(Me.nudGeburt)
        Me.grpDsJahre.Controls.Add(Me.nudHeirat)
        Me.grpDsJahre.Controls.Add(Me.nudTod)
        Me.grpDsJahre.Controls.Add(Me.lblJahrHeirat)
        Me.grpDsJahre.Controls.Add(Me.lblJahrGeburt)
        Me.grpDsJahre.Controls.Add(Me.lblJahrTod)
        Me.grpDsJahre.Controls.Add(Me.lblGeburt)
        Me.grpDsJahre.Controls.Add(Me.lblTod)
        Me.grpDsJahre.Controls.Add(Me.lblHeirat)
        Me.grpDsJahre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsJahre.Location = New System.Drawing.Point(403, 8)
        Me.grpDsJahre.Name = "grpDsJahre"
        Me.grpDsJahre.Size = New System.Drawing.Size(177, 90)
        Me.grpDsJahre.TabIndex = 1
        Me.grpDsJahre.TabStop = False
        Me.grpDsJahre.Text = "Wahl Anzahl Jahre"
        '
        'nudGeburt
        '
        Me.nudGeburt.Location = New System.Drawing.Point(28, 61)
        Me.nudGeburt.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudGeburt.Name = "nudGeburt"
        Me.nudGeburt.Size = New System.Drawing.Size(42, 20)
        Me.nudGeburt.TabIndex = 2
        Me.nudGeburt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudGeburt.Value = New Decimal(New Integer() {110, 0, 0, 0})
        '
        'nudHeirat
        '
        Me.nudHeirat.Location = New System.Drawing.Point(28, 39)
        Me.nudHeirat.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudHeirat.Name = "nudHeirat"
        Me.nudHeirat.Size = New System.Drawing.Size(42, 20)
        Me.nudHeirat.TabIndex = 1
        Me.nudHeirat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudHeirat.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'nudTod
        '
        Me.nudTod.Location = New System.Drawing.Point(28, 17)
        Me.nudTod.Name = "nudTod"
        Me.nudTod.Size = New System.Drawing.Size(42, 20)
        Me.nudTod.TabIndex = 0
        Me.nudTod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudTod.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lblJahrHeirat
        '
        Me.lblJahrHeirat.AutoSize = True
        Me.lblJahrHeirat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJahrHeirat.Location = New System.Drawing.Point(72, 40)
        Me.lblJahrHeirat.Name = "lblJahrHeirat"
        Me.lblJahrHeirat.Size = New System.Drawing.Size(47, 13)
        Me.lblJahrHeirat.TabIndex = 22
        Me.lblJahrHeirat.Text = "... Heirat"
        '
        'lblJahrGeburt
        '
        Me.lblJahrGeburt.AutoSize = True
        Me.lblJahrGeburt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJahrGeburt.Location = New System.Drawing.Point(72, 62)
        Me.lblJahrGeburt.Name = "lblJahrGeburt"
        Me.lblJahrGeburt.Size = New System.Drawing.Size(51, 13)
        Me.lblJahrGeburt.TabIndex = 19
        Me.lblJahrGeburt.Text = "... Geburt"
        '
        'lblJahrTod
        '
        Me.lblJahrTod.AutoSize = True
        Me.lblJahrTod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJahrTod.Location = New System.Drawing.Point(72, 18)
        Me.lblJahrTod.Name = "lblJahrTod"
        Me.lblJahrTod.Size = New System.Drawing.Size(38, 13)
        Me.lblJahrTod.TabIndex = 0
        Me.lblJahrTod.Text = "... Tod"
        '
        'lblGeburt
        '
        Me.lblGeburt.AutoSize = True
        Me.lblGeburt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGeburt.Location = New System.Drawing.Point(11, 62)
        Me.lblGeburt.Name = "lblGeburt"
        Me.lblGeburt.Size = New System.Drawing.Size(13, 13)
        Me.lblGeburt.TabIndex = 2
        Me.lblGeburt.Text = "<"
        Me.lblGeburt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTod
        '
        Me.lblTod.AutoSize = True
        Me.lblTod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTod.Location = New System.Drawing.Point(11, 18)
        Me.lblTod.Name = "lblTod"
        Me.lblTod.Size = New System.Drawing.Size(13, 13)
        Me.lblTod.TabIndex = 16
        Me.lblTod.Text = "<"
        Me.lblTod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHeirat
        '
        Me.lblHeirat.AutoSize = True
        Me.lblHeirat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirat.Location = New System.Drawing.Point(11, 40)
        Me.lblHeirat.Name = "lblHeirat"
        Me.lblHeirat.Size = New System.Drawing.Size(13, 13)
        Me.lblHeirat.TabIndex = 18
        Me.lblHeirat.Text = "<"
        Me.lblHeirat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpDsOption
        '
        Me.grpDsOption.Controls.Add(Me.chkDprSupIndi)
        Me.grpDsOption.Controls.Add(Me.chkDprDateYr)
        Me.grpDsOption.Controls.Add(Me.chkDprBaseDat)
        Me.grpDsOption.Controls.Add(Me.chkDprSuprLoc)
        Me.grpDsOption.Controls.Add(Me.chkDprReplLoc)
        Me.grpDsOption.Controls.Add(Me.chkDpr1Vnam)
        Me.grpDsOption.Controls.Add(Me.chkDprRepVnam)
        Me.grpDsOption.Controls.Add(Me.chkDprSupDate)
        Me.grpDsOption.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsOption.Location = New System.Drawing.Point(12, 8)
        Me.grpDsOption.Name = "grpDsOption"
        Me.grpDsOption.Size = New System.Drawing.Size(380, 90)
        Me.grpDsOption.TabIndex = 0
        Me.grpDsOption.TabStop = False
        Me.grpDsOption.Text = "Optionen - Standard"
        '
        'chkDprSupIndi
        '
        Me.chkDprSupIndi.AutoSize = True
        Me.chkDprSupIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSupIndi.Location = New System.Drawing.Point(194, 67)
        Me.chkDprSupIndi.Name = "chkDprSupIndi"
        Me.chkDprSupIndi.Size = New System.Drawing.Size(110, 17)
        Me.chkDprSupIndi.TabIndex = 7
        Me.chkDprSupIndi.Text = "unterdr. Personen"
        '
        'chkDprDateYr
        '
        Me.chkDprDateYr.AutoSize = True
        Me.chkDprDateYr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprDateYr.Location = New System.Drawing.Point(10, 67)
        Me.chkDprDateYr.Name = "chkDprDateYr"
        Me.chkDprDateYr.Size = New System.Drawing.Size(92, 17)
        Me.chkDprDateYr.TabIndex = 3
        Me.chkDprDateYr.Text = "zeige nur Jahr"
        '
        'chkDprBaseDat
        '
        Me.chkDprBaseDat.AutoSize = True
        Me.chkDprBaseDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprBaseDat.Location = New System.Drawing.Point(194, 50)
        Me.chkDprBaseDat.Name = "chkDprBaseDat"
        Me.chkDprBaseDat.Size = New System.Drawing.Size(96, 17)
        Me.chkDprBaseDat.TabIndex = 6
        Me.chkDprBaseDat.Text = "nur Basisdaten"
        '
        'chkDprSuprLoc
        '
        Me.chkDprSuprLoc.AutoSize = True
        Me.chkDprSuprLoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSuprLoc.Location = New System.Drawing.Point(10, 33)
        Me.chkDprSuprLoc.Name = "chkDprSuprLoc"
        Me.chkDprSuprLoc.Size = New System.Drawing.Size(94, 17)
        Me.chkDprSuprLoc.TabIndex = 1
        Me.chkDprSuprLoc.Text = "untrdrücke Ort"
        '
        'chkDprReplLoc
        '
        Me.chkDprReplLoc.AutoSize = True
        Me.chkDprReplLoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprReplLoc.Location = New System.Drawing.Point(10, 16)
        Me.chkDprReplLoc.Name = "chkDprReplLoc"
        Me.chkDprReplLoc.Size = New System.Drawing.Size(77, 17)
        Me.chkDprReplLoc.TabIndex = 0
        Me.chkDprReplLoc.Text = "ersetze Ort"
        '
        'chkDpr1Vnam
        '
        Me.chkDpr1Vnam.AutoSize = True
        Me.chkDpr1Vnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDpr1Vnam.Location = New System.Drawing.Point(194, 33)
        Me.chkDpr1Vnam.Name = "chkDpr1Vnam"
        Me.chkDpr1Vnam.Size = New System.Drawing.Size(119, 17)
        Me.chkDpr1Vnam.TabIndex = 5
        Me.chkDpr1Vnam.Text = "1.Buchst Vornamen"
        '
        'chkDprRepVnam
        '
        Me.chkDprRepVnam.AutoSize = True
        Me.chkDprRepVnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprRepVnam.Location = New System.Drawing.Point(194, 16)
        Me.chkDprRepVnam.Name = "chkDprRepVnam"
        Me.chkDprRepVnam.Size = New System.Drawing.Size(111, 17)
        Me.chkDprRepVnam.TabIndex = 4
        Me.chkDprRepVnam.Text = "ersetze Vornamen"
        '
        'chkDprSupDate
        '
        Me.chkDprSupDate.AutoSize = True
        Me.chkDprSupDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSupDate.Location = New System.Drawing.Point(10, 50)
        Me.chkDprSupDate.Name = "chkDprSupDate"
        Me.chkDprSupDate.Size = New System.Drawing.Size(117, 17)
        Me.chkDprSupDate.TabIndex = 2
        Me.chkDprSupDate.Text = "unterdrücke Datum"
        '
        'grpDsMethode
        '
        Me.grpDsMethode.Controls.Add(Me.rdbDs4)
        Me.grpDsMethode.Controls.Add(Me.rdbDs3)
        Me.grpDsMethode.Controls.Add(Me.rdbDs2)
        Me.grpDsMethode.Controls.Add(Me.rdbDs1)
        Me.grpDsMethode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsMethode.Location = New System.Drawing.Point(12, 101)
        Me.grpDsMethode.Name = "grpDsMethode"
        Me.grpDsMethode.Size = New System.Drawing.Size(568, 84)
        Me.grpDsMethode.TabIndex = 2
        Me.grpDsMethode.TabStop = False
        Me.grpDsMethode.Text = "Methode - Datum, Vornamen u/o Optionen ausblenden ..."
        '
        'rdbDs4
        '
        Me.rdbDs4.AutoSize = True
        Me.rdbDs4.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDs4.Location = New System.Drawing.Point(8, 30)
        Me.rdbDs4.Name = "rdbDs4"
        Me.rdbDs4.Size = New System.Drawing.Size(505, 17)
        Me.rdbDs4.TabIndex = 4
        Me.rdbDs4.Text = "Tod vor < x Jahren, bei unbek wenn Geburt vor < z Jahren, bei unbekannt wenn Heir" &
    "at vor < y Jahren"
        Me.rdbDs4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs4.UseVisualStyleBackColor = True
        '
        'rdbDs3
        '
        Me.rdbDs3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdbDs3.AutoSize = True
        Me.rdbDs3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDs3.Location = New System.Drawing.Point(8, 62)
        Me.rdbDs3.Name = "rdbDs3"
        Me.rdbDs3.Size = New System.Drawing.Size(415, 17)
        Me.rdbDs3.TabIndex = 2
        Me.rdbDs3.Text = "das späteste Ereignis, bei Voornamen und Optionen, wenn bereits 1 Ereignis zutri" &
    "fft"
        Me.rdbDs3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs3.UseVisualStyleBackColor = True
        '
        'rdbDs2
        '
        Me.rdbDs2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdbDs2.AutoSize = True
        Me.rdbDs2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDs2.Location = New System.Drawing.Point(8, 46)
        Me.rdbDs2.Name = "rdbDs2"
        Me.rdbDs2.Size = New System.Drawing.Size(456, 17)
        Me.rdbDs2.TabIndex = 1
        Me.rdbDs2.Text = "jedes Ereignis für sich, bei Voornamen und unterdr. Optionen, wenn bereits 1 Ereig" &
    "nis zutrifft"
        Me.rdbDs2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs2.UseVisualStyleBackColor = True
        '
        'rdbDs1
        '
        Me.rdbDs1.AutoSize = True
        Me.rdbDs1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs1.Checked = True
        Me.rdbDs1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDs1.Location = New System.Drawing.Point(8, bsDaF)
        Me.rdbDs1.Name = "rdbDs1"
        Me.rdbDs1.Size = New System.Drawing.Size(534, 17)
        Me.rdbDs1.TabIndex = 0
        Me.rdbDs1.TabStop = True
        Me.rdbDs1.Text = "wenn Tod vor < x Jahren, bei unbekannt wenn Heirat vor < y Jahren, bei unbek wenn" &
    " Geburt vor < z Jahren"
        Me.rdbDs1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs1.UseVisualStyleBackColor = True
        '
        'chkDprSfAddNoDate
        '
        Me.chkDprSfAddNoDate.AutoSize = True
        Me.chkDprSfAddNoDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfAddNoDate.Location = New System.Drawing.Point(10, 52)
        Me.chkDprSfAddNoDate.Name = "chkDprSfAddNoDate"
        Me.chkDprSfAddNoDate.Size = New System.Drawing.Size(231, 17)
        Me.chkDprSfAddNoDate.TabIndex = 3
        Me.chkDprSfAddNoDate.Text = "kein Datum bekannt für Geburt, Tod, Heirat"
        Me.chkDprSfAddNoDate.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'pnlDsSp
        '
        Me.pnlDsSp.Controls.Add(Me.grpRepTxtI)
        Me.pnlDsSp.Controls.Add(Me.lblDsSpCode)
        Me.pnlDsSp.Controls.Add(Me.grpDsSpCod)
        Me.pnlDsSp.Controls.Add(Me.grpDsSp)
        Me.pnlDsSp.Enabled = False
        Me.pnlDsSp.Location = New System.Drawing.Point(5, 24)
        Me.pnlDsSp.Name = "pnlDsSp"
        Me.pnlDsSp.Size = New System.Drawing.Size(582, 266)
        Me.pnlDsSp.TabIndex = 97
        '
        'grpRepTxtI
        '
        Me.grpRepTxtI.Controls.Add(Me.txtRepNam)
        Me.grpRepTxtI.Controls.Add(Me.lblRepNam)
        Me.grpRepTxtI.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRepTxtI.Location = New System.Drawing.Point(7, 194)
        Me.grpRepTxtI.Name = "grpRepTxtI"
        Me.grpRepTxtI.Size = New System.Drawing.Size(183, 45)
        Me.grpRepTxtI.TabIndex = 123
        Me.grpRepTxtI.TabStop = False
        Me.grpRepTxtI.Text = "Ersatztexte"
        '
        'txtRepNam
        '
        Me.txtRepNam.Location = New System.Drawing.Point(71, 16)
        Me.txtRepNam.Name = "txtRepNam"
        Me.txtRepNam.Size = New System.Drawing.Size(102, 20)
        Me.txtRepNam.TabIndex = 0
        '
        'lblRepNam
        '
        Me.lblRepNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRepNam.Location = New System.Drawing.Point(1, 19)
        Me.lblRepNam.Name = "lblRepNam"
        Me.lblRepNam.Size = New System.Drawing.Size(68, 13)
        Me.lblRepNam.TabIndex = 109
        Me.lblRepNam.Text = "Name:"
        Me.lblRepNam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDsSpCode
        '
        Me.lblDsSpCode.AutoSize = True
        Me.lblDsSpCode.ForeColor = System.Drawing.Color.Red
        Me.lblDsSpCode.Location = New System.Drawing.Point(321, 219)
        Me.lblDsSpCode.Name = "lblDsSpCode"
        Me.lblDsSpCode.Size = New System.Drawing.Size(224, 13)
        Me.lblDsSpCode.TabIndex = 96
        Me.lblDsSpCode.Text = "Es wurden noch keine Codewerte ausgewählt"
        Me.lblDsSpCode.Visible = False
        '
        'grpDsSpCod
        '
        Me.grpDsSpCod.Controls.Add(Me.lblDsSpCod4)
        Me.grpDsSpCod.Controls.Add(Me.lblDsSpCod3)
        Me.grpDsSpCod.Controls.Add(Me.lblDsSpCod2)
        Me.grpDsSpCod.Controls.Add(Me.chkDsSpCod4)
        Me.grpDsSpCod.Controls.Add(Me.chkDsSpCod2)
        Me.grpDsSpCod.Controls.Add(Me.chkDsSpCod3)
        Me.grpDsSpCod.Controls.Add(Me.chkDsSpCod1)
        Me.grpDsSpCod.Controls.Add(Me.lblDsSpCod1)
        Me.grpDsSpCod.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSpCod.Location = New System.Drawing.Point(7, 97)
        Me.grpDsSpCod.Name = "grpDsSpCod"
        Me.grpDsSpCod.Size = New System.Drawing.Size(568, 92)
        Me.grpDsSpCod.TabIndex = 2
        Me.grpDsSpCod.TabStop = False
        Me.grpDsSpCod.Text = "Codewert ""x"" zur Ausgabe Steuerung"
        '
        'lblDsSpCod4
        '
        Me.lblDsSpCod4.AutoSize = True
        Me.lblDsSpCod4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpCod4.Location = New System.Drawing.Point(8, 70)
        Me.lblDsSpCod4.Name = "lblDsSpCod4"
        Me.lblDsSpCod4.Size = New System.Drawing.Size(16, 13)
        Me.lblDsSpCod4.TabIndex = 101
        Me.lblDsSpCod4.Text = "4:"
        '
        'lblDsSpCod3
        '
        Me.lblDsSpCod3.AutoSize = True
        Me.lblDsSpCod3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpCod3.Location = New System.Drawing.Point(8, 52)
        Me.lblDsSpCod3.Name = "lblDsSpCod3"
        Me.lblDsSpCod3.Size = New System.Drawing.Size(16, 13)
        Me.lblDsSpCod3.TabIndex = 100
        Me.lblDsSpCod3.Text = "3:"
        '
        'lblDsSpCod2
        '
        Me.lblDsSpCod2.AutoSize = True
        Me.lblDsSpCod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpCod2.Location = New System.Drawing.Point(8, 34)
        Me.lblDsSpCod2.Name = "lblDsSpCod2"
        Me.lblDsSpCod2.Size = New System.Drawing.Size(16, 13)
        Me.lblDsSpCod2.TabIndex = 99
        Me.lblDsSpCod2.Text = "2:"
        '
        'chkDsSpCod4
        '
        Me.chkDsSpCod4.AutoSize = True
        Me.chkDsSpCod4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDsSpCod4.Location = New System.Drawing.Point(27, 70)
        Me.chkDsSpCod4.Name = "chkDsSpCod4"
        Me.chkDsSpCod4.Size = New System.Drawing.Size(151, 17)
        Me.chkDsSpCod4.TabIndex = 3
        Me.chkDsSpCod4.Text = "Unterdrückung der Person"
        '
        'chkDsSpCod2
        '
        Me.chkDsSpCod2.AutoSize = True
        Me.chkDsSpCod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDsSpCod2.Location = New System.Drawing.Point(27, 34)
        Me.chkDsSpCod2.Name = "chkDsSpCod2"
        Me.chkDsSpCod2.Size = New System.Drawing.Size(388, 17)
        Me.chkDsSpCod2.TabIndex = 1
        Me.chkDsSpCod2.Text = "Reduziert - Vorname 1. Buchst., Nachname, Geschlecht, Jahreszahl für *~+="
        '
        'chkDsSpCod3
        '
        Me.chkDsSpCod3.AutoSize = True
        Me.chkDsSpCod3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDsSpCod3.Location = New System.Drawing.Point(27, 52)
        Me.chkDsSpCod3.Name = "chkDsSpCod3"
        Me.chkDsSpCod3.Size = New System.Drawing.Size(311, 17)
        Me.chkDsSpCod3.TabIndex = 2
        Me.chkDsSpCod3.Text = "Anonym - nur Name ""bekannt"" + Geschlecht + ob gestorben"
        '
        'chkDsSpCod1
        '
        Me.chkDsSpCod1.AutoSize = True
        Me.chkDsSpCod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDsSpCod1.Location = New System.Drawing.Point(27, 16)
        Me.chkDsSpCod1.Name = "chkDsSpCod1"
        Me.chkDsSpCod1.Size = New System.Drawing.Size(228, 17)
        Me.chkDsSpCod1.TabIndex = 0
        Me.chkDsSpCod1.Text = "ohne Einschränkung - Freigabe aller Daten"
        '
        'lblDsSpCod1
        '
        Me.lblDsSpCod1.AutoSize = True
        Me.lblDsSpCod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpCod1.Location = New System.Drawing.Point(8, 17)
        Me.lblDsSpCod1.Name = "lblDsSpCod1"
        Me.lblDsSpCod1.Size = New System.Drawing.Size(16, 13)
        Me.lblDsSpCod1.TabIndex = 5
        Me.lblDsSpCod1.Text = "1:"
        '
        'grpDsSp
        '
        Me.grpDsSp.Controls.Add(Me.lblDsSpec1)
        Me.grpDsSp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSp.Location = New System.Drawing.Point(7, 4)
        Me.grpDsSp.Name = "grpDsSp"
        Me.grpDsSp.Size = New System.Drawing.Size(568, 88)
        Me.grpDsSp.TabIndex = 58
        Me.grpDsSp.TabStop = False
        Me.grpDsSp.Text = "Datenschutz Spezial"
        '
        'lblDsSpec1
        '
        Me.lblDsSpec1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpec1.Location = New System.Drawing.Point(6, 16)
        Me.lblDsSpec1.Name = "lblDsSpec1"
        Me.lblDsSpec1.Size = New System.Drawing.Size(560, 68)
        Me.lblDsSpec1.TabIndex = 68
        Me.lblDsSpec1.Text = resources.GetString("lblDsSpec1.Text")
        '
        'chkDsIndi
        '
        Me.chkDsIndi.AutoSize = True
        Me.chkDsIndi.Enabled = False
        Me.chkDsIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDsIndi.Location = New System.Drawing.Point(12, 8)
        Me.chkDsIndi.Name = "chkDsIndi"
        Me.chkDsIndi.Size = New System.Drawing.Size(295, 17)
        Me.chkDsIndi.TabIndex = 96
        Me.chkDsIndi.Text = "Datenschutz Spezial (nur in Verbindung mit Standard DS)"
        '
        'cmdEditLog
        '
        Me.cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditLog.Enabled = False
        Me.cmdEditLog.Location = New System.Drawing.Point(330, 548)
        Me.cmdEditLog.Name = "cmdEditLog"
        Me.cmdEditLog.Size = New System.Drawing.Size(56, 23)
        Me.cmdEditLog.TabIndex = 5
        Me.cmdEditLog.Text = "&Edit Log"
        Me.cmdEditLog.UseVisualStyleBackColor = True
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(319, 592)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(305, 16)
        Me.prbMain.TabIndex = 58
        Me.prbMain.Visible = False
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 500
        Me.ToolTip2.ReshowDelay = 100
        '
        'cmdEditList
        '
        Me.cmdEditList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditList.Enabled = False
        Me.cmdEditList.Location = New System.Drawing.Point(264, 548)
        Me.cmdEditList.Name = "cmdEditList"
        Me.cmdEditList.Size = New System.Drawing.Size(58, 23)
        Me.cmdEditList.TabIndex = 4
        Me.cmdEditList.Text = "Edit &Liste"
        Me.cmdEditList.UseVisualStyleBackColor = True
        '
        'tabContRed
        '
        Me.tabContRed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tabContRed.Controls.Add(Me.tabPers)
        Me.tabContRed.Controls.Add(Me.tabMed)
        Me.tabContRed.Controls.Add(Me.tabLoc)
        Me.tabContRed.Controls.Add(Me.tabAddSel)
        Me.tabContRed.Controls.Add(Me.tabEli)
        Me.tabContRed.Controls.Add(Me.tabDatSel)
        Me.tabContRed.Controls.Add(Me.tabOpt)
        Me.tabContRed.Controls.Add(Me.tabDs)
        Me.tabContRed.Location = New System.Drawing.Point(8, 130)
        Me.tabContRed.Name = "tabContRed"
        Me.tabContRed.SelectedIndex = 0
        Me.tabContRed.Size = New System.Drawing.Size(610, 355)
        Me.tabContRed.TabIndex = 0
        '
        'tabPers
        '
        Me.tabPers.BackColor = System.Drawing.SystemColors.Control
        Me.tabPers.Controls.Add(Me.grpAuswahl)
        Me.tabPers.Controls.Add(Me.grpVerknuepf)
        Me.tabPers.Controls.Add(Me.cmdOptOff)
        Me.tabPers.Controls.Add(Me.lblDsAkt2)
        Me.tabPers.Controls.Add(Me.grpAnceDesc)
        Me.tabPers.Controls.Add(Me.cmdPersAusw)
        Me.tabPers.Controls.Add(Me.lblExplGen)
        Me.tabPers.Controls.Add(Me.cmdInfo)
        Me.tabPers.Controls.Add(Me.lblDsAkt1)
        Me.tabPers.Controls.Add(Me.grpOptSel)
        Me.tabPers.Controls.Add(Me.lblDaDef1)
        Me.tabPers.Location = New System.Drawing.Point(4, 22)
        Me.tabPers.Name = "tabPers"
        Me.tabPers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPers.Size = New System.Drawing.Size(602, 329)
        Me.tabPers.TabIndex = 0
        Me.tabPers.Text = "Personen- & Datengruppen"
        '
        'grpAuswahl
        '
        Me.grpAuswahl.Controls.Add(Me.lblAuswEli)
        Me.grpAuswahl.Controls.Add(Me.lblAuswDaten)
        Me.grpAuswahl.Controls.Add(Me.lblAuswZusatz)
        Me.grpAuswahl.Controls.Add(Me.lblAuswOrt)
        Me.grpAuswahl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAuswahl.Location = New System.Drawing.Point(440, 86)
        Me.grpAuswahl.Name = "grpAuswahl"
        Me.grpAuswahl.Size = New System.Drawing.Size(153, 72)
        Me.grpAuswahl.TabIndex = 82
        Me.grpAuswahl.TabStop = False
        Me.grpAuswahl.Text = "Definiert sind ..."
        '
        'lblAuswEli
        '
        Me.lblAuswEli.AutoSize = True
        Me.lblAuswEli.ForeColor = System.Drawing.Color.Green
        Me.lblAuswEli.Location = New System.Drawing.Point(100, 16)
        Me.lblAuswEli.Name = "lblAuswEli"
        Me.lblAuswEli.Size = New System.Drawing.Size(42, 13)
        Me.lblAuswEli.TabIndex = 1
        Me.lblAuswEli.Text = "Abwahl"
        '
        'lblAuswDaten
        '
        Me.lblAuswDaten.AutoSize = True
        Me.lblAuswDaten.ForeColor = System.Drawing.Color.Green
        Me.lblAuswDaten.Location = New System.Drawing.Point(12, 50)
        Me.lblAuswDaten.Name = "lblAuswDaten"
        Me.lblAuswDaten.Size = New System.Drawing.Size(75, 13)
        Me.lblAuswDaten.TabIndex = 0
        Me.lblAuswDaten.Text = "Datenauswahl"
        '
        'lblAuswZusatz
        '
        Me.lblAuswZusatz.AutoSize = True
        Me.lblAuswZusatz.ForeColor = System.Drawing.Color.Green
        Me.lblAuswZusatz.Location = New System.Drawing.Point(12, 33)
        Me.lblAuswZusatz.Name = "lblAuswZusatz"
        Me.lblAuswZusatz.Size = New System.Drawing.Size(78, 13)
        Me.lblAuswZusatz.TabIndex = 0
        Me.lblAuswZusatz.Text = "Zusatzauswahl"
        '
        'lblAuswOrt
        '
        Me.lblAuswOrt.AutoSize = True
        Me.lblAuswOrt.ForeColor = System.Drawing.Color.Green
        Me.lblAuswOrt.Location = New System.Drawing.Point(12, 16)
        Me.lblAuswOrt.Name = "lblAuswOrt"
        Me.lblAuswOrt.Size = New System.Drawing.Size(65, 13)
        Me.lblAuswOrt.TabIndex = 0
        Me.lblAuswOrt.Text = "Ortsauswahl"
        '
        'grpVerknuepf
        '
        Me.grpVerknuepf.Controls.Add(Me.pnlOzPers)
        Me.grpVerknuepf.Controls.Add(Me.pnlOrtZus)
        Me.grpVerknuepf.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVerknuepf.Location = New System.Drawing.Point(440, 162)
        Me.grpVerknuepf.Name = "grpVerknuepf"
        Me.grpVerknuepf.Size = New System.Drawing.Size(154, 160)
        Me.grpVerknuepf.TabIndex = 59
        Me.grpVerknuepf.TabStop = False
        Me.grpVerknuepf.Text = "Verknüpfung von Auswahl"
        '
        'pnlOzPers
        '
        Me.pnlOzPers.Controls.Add(Me.lblVerknOZP)
        Me.pnlOzPers.Controls.Add(Me.rdbOzPers2)
        Me.pnlOzPers.Controls.Add(Me.rdbOzPers1)
        Me.pnlOzPers.Location = New System.Drawing.Point(10, 101)
        Me.pnlOzPers.Name = "pnlOzPers"
        Me.pnlOzPers.Size = New System.Drawing.Size(140, 54)
        Me.pnlOzPers.TabIndex = 1
        '
        'lblVerknOZP
        '
        Me.lblVerknOZP.AutoSize = True
        Me.lblVerknOZP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVerknOZP.Location = New System.Drawing.Point(2, 1)
        Me.lblVerknOZP.Name = "lblVerknOZP"
        Me.lblVerknOZP.Size = New System.Drawing.Size(115, 13)
        Me.lblVerknOZP.TabIndex = 59
        Me.lblVerknOZP.Text = "Ort/Zusatz und Person"
        '
        'rdbOzPers2
        '
        Me.rdbOzPers2.AutoSize = True

    End Sub

End Class
