Partial Class GedRed
    Inherits System.Windows.Forms.Form 'Diese Klassendeklaration darf nicht manuell verändert werden.

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart3()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedRed))
		Me.rdbOzPers2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
		Me.rdbOzPers2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rdbOzPers2.Location = New System.Drawing.Point(16, 34)
		Me.rdbOzPers2.Name = "rdbOzPers2"
		Me.rdbOzPers2.Size = New System.Drawing.Size(114, 17)
		Me.rdbOzPers2.TabIndex = 1
		Me.rdbOzPers2.Text = "ODER Verküpfung"
		'
		'rdbOzPers1
		'
		Me.rdbOzPers1.AutoSize = True
		Me.rdbOzPers1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
		Me.rdbOzPers1.Checked = True
		Me.rdbOzPers1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rdbOzPers1.Location = New System.Drawing.Point(16, 16)
		Me.rdbOzPers1.Name = "rdbOzPers1"
		Me.rdbOzPers1.Size = New System.Drawing.Size(107, 17)
		Me.rdbOzPers1.TabIndex = 0
		Me.rdbOzPers1.TabStop = True
		Me.rdbOzPers1.Text = "UND Verküpfung"
		'
		'pnlOrtZus
		'
		Me.pnlOrtZus.Controls.Add(Me.lblVerknOZ)
		Me.pnlOrtZus.Controls.Add(Me.rdbOrtZus2)
		Me.pnlOrtZus.Controls.Add(Me.rdbOrtZus1)
		Me.pnlOrtZus.Controls.Add(Me.lblVerknuepf)
		Me.pnlOrtZus.Location = New System.Drawing.Point(10, 16)
		Me.pnlOrtZus.Name = "pnlOrtZus"
		Me.pnlOrtZus.Size = New System.Drawing.Size(140, 83)
		Me.pnlOrtZus.TabIndex = 0
		'
		'lblVerknOZ
		'
		Me.lblVerknOZ.AutoSize = True
		Me.lblVerknOZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVerknOZ.Location = New System.Drawing.Point(2, 1)
		Me.lblVerknOZ.Name = "lblVerknOZ"
		Me.lblVerknOZ.Size = New System.Drawing.Size(77, 13)
		Me.lblVerknOZ.TabIndex = 59
		Me.lblVerknOZ.Text = "Ort und Zusatz"
		'
		'rdbOrtZus2
		'
		Me.rdbOrtZus2.AutoSize = True
		Me.rdbOrtZus2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
		Me.rdbOrtZus2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rdbOrtZus2.Location = New System.Drawing.Point(16, 34)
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
		Me.lblVerknuepf.Location = New System.Drawing.Point(1, 55)
		Me.lblVerknuepf.Name = "lblVerknuepf"
		Me.lblVerknuepf.Size = New System.Drawing.Size(99, 26)
		Me.lblVerknuepf.TabIndex = 2
		Me.lblVerknuepf.Text = "Ergebnis mit Zusatz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "verknüpfen:"
		'
		'grpAnceDesc
		'
		Me.grpAnceDesc.Controls.Add(Me.grpStamm)
		Me.grpAnceDesc.Controls.Add(Me.chkNachK)
		Me.grpAnceDesc.Controls.Add(Me.pnlGeneratNachK)
		Me.grpAnceDesc.Controls.Add(Me.chkVorF)
		Me.grpAnceDesc.Controls.Add(Me.pnlGeneratVorF)
		Me.grpAnceDesc.Enabled = False
		Me.grpAnceDesc.ForeColor = System.Drawing.SystemColors.Highlight
		Me.grpAnceDesc.Location = New System.Drawing.Point(10, 45)
		Me.grpAnceDesc.Name = "grpAnceDesc"
		Me.grpAnceDesc.Size = New System.Drawing.Size(420, 90)
		Me.grpAnceDesc.TabIndex = 4
		Me.grpAnceDesc.TabStop = False
		Me.grpAnceDesc.Text = "Zu diesen Personen füge deren ... hinzu + wähle die jeweilige Anzahl Generationen"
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
		'lblDaDef1
		'
		Me.lblDaDef1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.lblDaDef1.AutoSize = True
		Me.lblDaDef1.ForeColor = System.Drawing.Color.Tomato
		Me.lblDaDef1.Location = New System.Drawing.Point(20, 292)
		Me.lblDaDef1.Name = "lblDaDef1"
		Me.lblDaDef1.Size = New System.Drawing.Size(169, 13)
		Me.lblDaDef1.TabIndex = 81
		Me.lblDaDef1.Text = "Überprüfen Sie die Datenauswahl."
		Me.lblDaDef1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tabMed
		'
		Me.tabMed.BackColor = System.Drawing.SystemColors.Control
		Me.tabMed.Controls.Add(Me.grpMedia)
		Me.tabMed.Location = New System.Drawing.Point(4, 22)
		Me.tabMed.Name = "tabMed"
		Me.tabMed.Size = New System.Drawing.Size(602, 329)
		Me.tabMed.TabIndex = 5
		Me.tabMed.Text = "Medien"
		'
		'grpMedia
		'
		Me.grpMedia.Controls.Add(Me.chkObjeDel)
		Me.grpMedia.Controls.Add(Me.chkObjeCopy)
		Me.grpMedia.Controls.Add(Me.pnlObje)
		Me.grpMedia.ForeColor = System.Drawing.SystemColors.Highlight
		Me.grpMedia.Location = New System.Drawing.Point(12, 12)
		Me.grpMedia.Name = "grpMedia"
		Me.grpMedia.Size = New System.Drawing.Size(578, 154)
		Me.grpMedia.TabIndex = 0
		Me.grpMedia.TabStop = False
		Me.grpMedia.Text = "Medien"
		'
		'chkObjeDel
		'
		Me.chkObjeDel.AutoSize = True
		Me.chkObjeDel.Enabled = False
		Me.chkObjeDel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkObjeDel.Location = New System.Drawing.Point(300, 16)
		Me.chkObjeDel.Name = "chkObjeDel"
		Me.chkObjeDel.Size = New System.Drawing.Size(206, 17)
		Me.chkObjeDel.TabIndex = 0
		Me.chkObjeDel.Text = "Lösche Medien im ""nach"" Verzeichnis"
		Me.chkObjeDel.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.chkObjeDel.UseVisualStyleBackColor = True
		'
		'chkObjeCopy
		'
		Me.chkObjeCopy.AutoSize = True
		Me.chkObjeCopy.Enabled = False
		Me.chkObjeCopy.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkObjeCopy.Location = New System.Drawing.Point(12, 16)
		Me.chkObjeCopy.Name = "chkObjeCopy"
		Me.chkObjeCopy.Size = New System.Drawing.Size(229, 17)
		Me.chkObjeCopy.TabIndex = 0
		Me.chkObjeCopy.Text = "Kopiere Medien ""von/nach"" Verzeichnis ..."
		Me.chkObjeCopy.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.chkObjeCopy.UseVisualStyleBackColor = True
		'
		'pnlObje
		'
		Me.pnlObje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlObje.Controls.Add(Me.pnlObjeFile)
		Me.pnlObje.Controls.Add(Me.pnlObjeT)
		Me.pnlObje.Controls.Add(Me.lblObjePathT)
		Me.pnlObje.Controls.Add(Me.cmdLoeObjePathF)
		Me.pnlObje.Controls.Add(Me.lblObjePathF)
		Me.pnlObje.Controls.Add(Me.cmdObjePathF)
		Me.pnlObje.Controls.Add(Me.txtObjePathF)
		Me.pnlObje.Enabled = False
		Me.pnlObje.ForeColor = System.Drawing.SystemColors.ControlText
		Me.pnlObje.Location = New System.Drawing.Point(6, 38)
		Me.pnlObje.Name = "pnlObje"
		Me.pnlObje.Size = New System.Drawing.Size(566, 112)
		Me.pnlObje.TabIndex = 1
		'
		'pnlObjeFile
		'
		Me.pnlObjeFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlObjeFile.Controls.Add(Me.lblObjeTag1)
		Me.pnlObjeFile.Controls.Add(Me.lblObjeTag)
		Me.pnlObjeFile.Controls.Add(Me.rdbObjeTag4)
		Me.pnlObjeFile.Controls.Add(Me.rdbObjeTag3)
		Me.pnlObjeFile.Controls.Add(Me.rdbObjeTag1)
		Me.pnlObjeFile.Controls.Add(Me.rdbObjeTag2)
		Me.pnlObjeFile.Location = New System.Drawing.Point(1, 71)
		Me.pnlObjeFile.Name = "pnlObjeFile"
		Me.pnlObjeFile.Size = New System.Drawing.Size(532, 38)
		Me.pnlObjeFile.TabIndex = 24
		'
		'lblObjeTag1
		'
		Me.lblObjeTag1.AutoSize = True
		Me.lblObjeTag1.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblObjeTag1.Location = New System.Drawing.Point(74, MskMaxS)
		Me.lblObjeTag1.Name = "lblObjeTag1"
		Me.lblObjeTag1.Size = New System.Drawing.Size(423, 13)
		Me.lblObjeTag1.TabIndex = 28
		Me.lblObjeTag1.Text = "Beachte: FILE Angaben mit ""http[s]:"" und ""ftp:"" werden immer unverändert übernomme" &
			"n"
		'
		'lblObjeTag
		'
		Me.lblObjeTag.AutoSize = True
		Me.lblObjeTag.Location = New System.Drawing.Point(1, 2)
		Me.lblObjeTag.Name = "lblObjeTag"
		Me.lblObjeTag.Size = New System.Drawing.Size(125, 13)
		Me.lblObjeTag.TabIndex = 27
		Me.lblObjeTag.Text = "Pfadangabe im FILE Tag"
		'
		'rdbObjeTag4
		'
		Me.rdbObjeTag4.AutoSize = True
		Me.rdbObjeTag4.Location = new System.Drawing.Point(350, 1)
		Me.rdbObjeTag4.Name = "rdbObjeTag4"
		Me.rdbObjeTag4.Size = New System.Drawing.Size(82, 17)
		Me.rdbObjeTag4.TabIndex = 3
		Me.rdbObjeTag4.Text = "unverändert"
		Me.rdbObjeTag4.UseVisualStyleBackColor = True
		'
		'rdbObjeTag3
		'
		Me.rdbObjeTag3.AutoSize = true
		Me.rdbObjeTag3.Location = new System.Drawing.Point(280, 1)
		Me.rdbObjeTag3.Name = "rdbObjeTag3"
		Me.rdbObjeTag3.Size = New System.Drawing.Size(bsDaI, 17)
		Me.rdbObjeTag3.TabIndex = 2
		Me.rdbObjeTag3.Text = "nach"
		Me.rdbObjeTag3.UseVisualStyleBackColor = True
		'
		'rdbObjeTag1
		'
		Me.rdbObjeTag1.AutoSize = True
		Me.rdbObjeTag1.Location = new System.Drawing.Point(140, 1)
		Me.rdbObjeTag1.Name = "rdbObjeTag1"
		Me.rdbObjeTag1.Size = New System.Drawing.Size(51, 17)
		Me.rdbObjeTag1.TabIndex = 0
		Me.rdbObjeTag1.Text = "keine"
		Me.rdbObjeTag1.UseVisualStyleBackColor = True
		'
		'rdbObjeTag2
		'
		Me.rdbObjeTag2.AutoSize = True
		Me.rdbObjeTag2.Checked = True
		Me.rdbObjeTag2.Location = new System.Drawing.Point(210, 1)
		Me.rdbObjeTag2.Name = "rdbObjeTag2"
		Me.rdbObjeTag2.Size = New System.Drawing.Size(45, 17)
		Me.rdbObjeTag2.TabIndex = 1
		Me.rdbObjeTag2.TabStop = True
		Me.rdbObjeTag2.Text = "from"
		Me.rdbObjeTag2.UseVisualStyleBackColor = True
		'
		'pnlObjeT
		'
		Me.pnlObjeT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlObjeT.Controls.Add(Me.cmdDelGdzFold)
		Me.pnlObjeT.Controls.Add(Me.cmdLoeObjePathT)
		Me.pnlObjeT.Controls.Add(Me.cmdObjePathT)
		Me.pnlObjeT.Controls.Add(Me.txtObjePathT)
		Me.pnlObjeT.Controls.Add(Me.rdbObjeT3)
		Me.pnlObjeT.Controls.Add(Me.rdbObjeT0)
		Me.pnlObjeT.Controls.Add(Me.rdbObjeT1)
		Me.pnlObjeT.Controls.Add(Me.rdbObjeT2)
		Me.pnlObjeT.Location = New System.Drawing.Point(44, 24)
		Me.pnlObjeT.Name = "pnlObjeT"
		Me.pnlObjeT.Size = New System.Drawing.Size(522, 46)
		Me.pnlObjeT.TabIndex = 20
		'
		'cmdDelGdzFold
		'
		Me.cmdDelGdzFold.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdDelGdzFold.Image = CType(resources.GetObject("cmdDelGdzFold.Image"),System.Drawing.Image)
		Me.cmdDelGdzFold.Location = New System.Drawing.Point(51, 3)
		Me.cmdDelGdzFold.Name = "cmdDelGdzFold"
		Me.cmdDelGdzFold.Size = New System.Drawing.Size(17, 20)
		Me.cmdDelGdzFold.TabIndex = 20
		'
		'cmdLoeObjePathT
		'
		Me.cmdLoeObjePathT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLoeObjePathT.Enabled = False
		Me.cmdLoeObjePathT.Image = CType(resources.GetObject("cmdLoeObjePathT.Image"),System.Drawing.Image)
		Me.cmdLoeObjePathT.Location = New System.Drawing.Point(iMaxProb, 24)
		Me.cmdLoeObjePathT.Name = "cmdLoeObjePathT"
		Me.cmdLoeObjePathT.Size = New System.Drawing.Size(16, 20)
		Me.cmdLoeObjePathT.TabIndex = 4
		'
		'cmdObjePathT
		'
		Me.cmdObjePathT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdObjePathT.Enabled = False
		Me.cmdObjePathT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdObjePathT.Image = CType(resources.GetObject("cmdObjePathT.Image"),System.Drawing.Image)
		Me.cmdObjePathT.Location = New System.Drawing.Point(472, 22)
		Me.cmdObjePathT.Name = "cmdObjePathT"
		Me.cmdObjePathT.Size = New System.Drawing.Size(23, 24)
		Me.cmdObjePathT.TabIndex = 3
		'
		'txtObjePathT
		'
		Me.txtObjePathT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtObjePathT.Enabled = False
		Me.txtObjePathT.Location = New System.Drawing.Point(22, 24)
		Me.txtObjePathT.Name = "txtObjePathT"
		Me.txtObjePathT.ReadOnly = True
		Me.txtObjePathT.Size = New System.Drawing.Size(440, 20)
		Me.txtObjePathT.TabIndex = 19
		Me.txtObjePathT.TabStop = False
		Me.txtObjePathT.WordWrap = False
		'
		'rdbObjeT3
		'
		Me.rdbObjeT3.AutoSize = true
		Me.rdbObjeT3.Location = new System.Drawing.Point(2, 27)
		Me.rdbObjeT3.Name = "rdbObjeT3"
		Me.rdbObjeT3.Size = New System.Drawing.Size(bsDaF, 13)
		Me.rdbObjeT3.TabIndex = 2
		Me.rdbObjeT3.UseVisualStyleBackColor = True
		'
		'rdbObjeT0
		'
		Me.rdbObjeT0.AutoSize = True
		Me.rdbObjeT0.Location = new System.Drawing.Point(2, 4)
		Me.rdbObjeT0.Name = "rdbObjeT0"
		Me.rdbObjeT0.Size = New System.Drawing.Size(47, 17)
		Me.rdbObjeT0.TabIndex = 0
		Me.rdbObjeT0.Text = "\gdz"
		Me.rdbObjeT0.UseVisualStyleBackColor = True
		'
		'rdbObjeT1
		'
		Me.rdbObjeT1.AutoSize = True
		Me.rdbObjeT1.Location = new System.Drawing.Point(83, 4)
		Me.rdbObjeT1.Name = "rdbObjeT1"
		Me.rdbObjeT1.Size = New System.Drawing.Size(58, 17)
		Me.rdbObjeT1.TabIndex = 0
		Me.rdbObjeT1.Text = "\media"
		Me.rdbObjeT1.UseVisualStyleBackColor = True
		'
		'rdbObjeT2
		'
		Me.rdbObjeT2.AutoSize = True
		Me.rdbObjeT2.Checked = True
		Me.rdbObjeT2.Location = new System.Drawing.Point(155, 4)
		Me.rdbObjeT2.Name = "rdbObjeT2"
		Me.rdbObjeT2.Size = New System.Drawing.Size(69, 17)
		Me.rdbObjeT2.TabIndex = 1
		Me.rdbObjeT2.TabStop = True
		Me.rdbObjeT2.Text = "\filename"
		Me.rdbObjeT2.UseVisualStyleBackColor = True
		'
		'lblObjePathT
		'
		Me.lblObjePathT.Location = New System.Drawing.Point(3, 27)
		Me.lblObjePathT.Name = "lblObjePathT"
		Me.lblObjePathT.Size = New System.Drawing.Size(40, 13)
		Me.lblObjePathT.TabIndex = 2
		Me.lblObjePathT.Text = "nach:"
		Me.lblObjePathT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cmdLoeObjePathF
		'
		Me.cmdLoeObjePathF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLoeObjePathF.Image = CType(resources.GetObject("cmdLoeObjePathF.Image"),System.Drawing.Image)
		Me.cmdLoeObjePathF.Location = New System.Drawing.Point(544, 2)
		Me.cmdLoeObjePathF.Name = "cmdLoeObjePathF"
		Me.cmdLoeObjePathF.Size = New System.Drawing.Size(16, 20)
		Me.cmdLoeObjePathF.TabIndex = 1
		'
		'lblObjePathF
		'
		Me.lblObjePathF.Location = New System.Drawing.Point(3, 5)
		Me.lblObjePathF.Name = "lblObjePathF"
		Me.lblObjePathF.Size = New System.Drawing.Size(40, 13)
		Me.lblObjePathF.TabIndex = 13
		Me.lblObjePathF.Text = "from:"
		Me.lblObjePathF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cmdObjePathF
		'
		Me.cmdObjePathF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdObjePathF.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdObjePathF.Image = CType(resources.GetObject("cmdObjePathF.Image"),System.Drawing.Image)
		Me.cmdObjePathF.Location = New System.Drawing.Point(516, 0)
		Me.cmdObjePathF.Name = "cmdObjePathF"
		Me.cmdObjePathF.Size = New System.Drawing.Size(23, 24)
		Me.cmdObjePathF.TabIndex = 0
		'
		'txtObjePathF
		'
		Me.txtObjePathF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtObjePathF.Location = New System.Drawing.Point(44, 2)
		Me.txtObjePathF.Name = "txtObjePathF"
		Me.txtObjePathF.ReadOnly = True
		Me.txtObjePathF.Size = New System.Drawing.Size(462, 20)
		Me.txtObjePathF.TabIndex = 12
		Me.txtObjePathF.TabStop = False
		Me.txtObjePathF.WordWrap = False
		'
		'tabLoc
		'
		Me.tabLoc.BackColor = System.Drawing.SystemColors.Control
		Me.tabLoc.Controls.Add(Me.lblEliRmk2)
		Me.tabLoc.Controls.Add(Me.lblAddSel2)
		Me.tabLoc.Controls.Add(Me.cmdNeu)
		Me.tabLoc.Controls.Add(Me.grpOrtFilt)
		Me.tabLoc.Controls.Add(Me.grpOptOth)
		Me.tabLoc.Controls.Add(Me.lblPaRmk2)
		Me.tabLoc.Controls.Add(Me.lblExplLoc1)
		Me.tabLoc.Controls.Add(Me.grpOrtFeld)
		Me.tabLoc.Controls.Add(Me.lblExplLoc)
		Me.tabLoc.Location = New System.Drawing.Point(4, 22)
		Me.tabLoc.Name = "tabLoc"
		Me.tabLoc.Padding = New System.Windows.Forms.Padding(3)
		Me.tabLoc.Size = New System.Drawing.Size(602, 329)
		Me.tabLoc.TabIndex = 1
		Me.tabLoc.Text = "Ortsauswahl"
		'
		'lblEliRmk2
		'
		Me.lblEliRmk2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.lblEliRmk2.AutoSize = True
		Me.lblEliRmk2.ForeColor = System.Drawing.Color.Green
		Me.lblEliRmk2.Location = New System.Drawing.Point(330, 298)
		Me.lblEliRmk2.Name = "lblEliRmk2"
		Me.lblEliRmk2.Size = New System.Drawing.Size(82, 13)
		Me.lblEliRmk2.TabIndex = 86
		Me.lblEliRmk2.Text = "Abwahl aktiviert"
		Me.lblEliRmk2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblEliRmk2.Visible = False
		'
		'lblAddSel2
		'
		Me.lblAddSel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.lblAddSel2.AutoSize = True
		Me.lblAddSel2.ForeColor = System.Drawing.Color.Green
		Me.lblAddSel2.Location = New System.Drawing.Point(180, 298)
		Me.lblAddSel2.Name = "lblAddSel2"
		Me.lblAddSel2.Size = New System.Drawing.Size(118, 13)
		Me.lblAddSel2.TabIndex = 85
		Me.lblAddSel2.Text = "Zusatzauswahl aktiviert"
		Me.lblAddSel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblAddSel2.Visible = False
		'
		'tabAddSel
		'
		Me.tabAddSel.BackColor = System.Drawing.SystemColors.Control
		Me.tabAddSel.Controls.Add(Me.lblEliRmk3)
		Me.tabAddSel.Controls.Add(Me.lblPaRmk3)
		Me.tabAddSel.Controls.Add(Me.lblLoc3)
		Me.tabAddSel.Controls.Add(Me.cmdAddNeu)
		Me.tabAddSel.Controls.Add(Me.cmdPrüf)
		Me.tabAddSel.Controls.Add(Me.grpLogik)
		Me.tabAddSel.Controls.Add(Me.grpAddSel)
		Me.tabAddSel.Controls.Add(Me.grpVergleich)
		Me.tabAddSel.Location = New System.Drawing.Point(4, 22)
		Me.tabAddSel.Name = "tabAddSel"
		Me.tabAddSel.Size = New System.Drawing.Size(602, 329)
		Me.tabAddSel.TabIndex = 6
		Me.tabAddSel.Text = "Zusatzauswahl"
		'
		'lblEliRmk3
		'
		Me.lblEliRmk3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.lblEliRmk3.AutoSize = True
		Me.lblEliRmk3.ForeColor = System.Drawing.Color.Green
		Me.lblEliRmk3.Location = New System.Drawing.Point(310, 298)
		Me.lblEliRmk3.Name = "lblEliRmk3"
		Me.lblEliRmk3.Size = New System.Drawing.Size(82, 13)
		Me.lblEliRmk3.TabIndex = 93
		Me.lblEliRmk3.Text = "Abwahl aktiviert"
		Me.lblEliRmk3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblEliRmk3.Visible = False
		'
		'lblPaRmk3
		'
		Me.lblPaRmk3.AutoSize = True
		Me.lblPaRmk3.ForeColor = System.Drawing.Color.Green
		Me.lblPaRmk3.Location = New System.Drawing.Point(20, 298)
		Me.lblPaRmk3.Name = "lblPaRmk3"
		Me.lblPaRmk3.Size = New System.Drawing.Size(131, 13)
		Me.lblPaRmk3.TabIndex = 92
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
		Me.lblLoc3.TabIndex = 91
		Me.lblLoc3.Text = "Ortsauswahl aktiviert"
		Me.lblLoc3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblLoc3.Visible = False
		'
		'cmdAddNeu
		'
		Me.cmdAddNeu.Location = New System.Drawing.Point(421, 277)
		Me.cmdAddNeu.Name = "cmdAddNeu"
		Me.cmdAddNeu.Size = New System.Drawing.Size(42, 24)
		Me.cmdAddNeu.TabIndex = 84
		Me.cmdAddNeu.Text = "&Neu"
		'
		'cmdPrüf
		'
		Me.cmdPrüf.Location = New System.Drawing.Point(iMaxProb, 277)
		Me.cmdPrüf.Name = "cmdPrüf"
		Me.cmdPrüf.Size = New System.Drawing.Size(88, 24)
		Me.cmdPrüf.TabIndex = 89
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
		Me.grpLogik.Location = new System.Drawing.Point(401, 146)
		Me.grpLogik.Name = "grpLogik"
		Me.grpLogik.Size = new System.Drawing.Size(195, 110)
		Me.grpLogik.TabIndex = 88
		Me.grpLogik.TabStop = false
		Me.grpLogik.Text = "Logische Verknüpfung"
		'
		'cmdLoeB1
		'
		Me.cmdLoeB1.Image = CType(resources.GetObject("cmdLoeB1.Image"),System.Drawing.Image)
		Me.cmdLoeB1.Location = new System.Drawing.Point(173, 56)
		Me.cmdLoeB1.Name = "cmdLoeB1"
		Me.cmdLoeB1.Size = new System.Drawing.Size(16, 20)
		Me.cmdLoeB1.TabIndex = 4
		'
		'cmdLoeB2
		'
		Me.cmdLoeB2.Image = CType(resources.GetObject("cmdLoeB2.Image"),System.Drawing.Image)
		Me.cmdLoeB2.Location = new System.Drawing.Point(173, 80)
		Me.cmdLoeB2.Name = "cmdLoeB2"
		Me.cmdLoeB2.Size = new System.Drawing.Size(16, 20)
		Me.cmdLoeB2.TabIndex = 8
		'
		'cmdLoeB0
		'
		Me.cmdLoeB0.Image = CType(resources.GetObject("cmdLoeB0.Image"),System.Drawing.Image)
		Me.cmdLoeB0.Location = new System.Drawing.Point(173, 32)
		Me.cmdLoeB0.Name = "cmdLoeB0"
		Me.cmdLoeB0.Size = new System.Drawing.Size(16, 20)
		Me.cmdLoeB0.TabIndex = 0
		'
		'cmbW22
		'
		Me.cmbW22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbW22.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "B0", "B1"})
		Me.cmbW22.Location = new System.Drawing.Point(124, 80)
		Me.cmbW22.Name = "cmbW22"
		Me.cmbW22.Size = new System.Drawing.Size(38, MskMaxS)
		Me.cmbW22.TabIndex = 11
		'
		'cmbW21
		'
		Me.cmbW21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbW21.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "B0"})
		Me.cmbW21.Location = new System.Drawing.Point(124, 56)
		Me.cmbW21.Name = "cmbW21"
		Me.cmbW21.Size = new System.Drawing.Size(38, MskMaxS)
		Me.cmbW21.TabIndex = 7
		'
		'cmbW20
		'
		Me.cmbW20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbW20.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3"})
		Me.cmbW20.Location = new System.Drawing.Point(124, 32)
		Me.cmbW20.Name = "cmbW20"
		Me.cmbW20.Size = new System.Drawing.Size(38, MskMaxS)
		Me.cmbW20.TabIndex = 3
		'
		'cmbWv2
		'
		Me.cmbWv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbWv2.Items.AddRange(New Object() {"", " und", "oder"})
		Me.cmbWv2.Location = new System.Drawing.Point(73, 80)
		Me.cmbWv2.Name = "cmbWv2"
		Me.cmbWv2.Size = new System.Drawing.Size(44, MskMaxS)
		Me.cmbWv2.TabIndex = 10
		'
		'cmbWv1
		'
		Me.cmbWv1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbWv1.Items.AddRange(New Object() {"", " und", "oder"})
		Me.cmbWv1.Location = new System.Drawing.Point(73, 56)
		Me.cmbWv1.Name = "cmbWv1"
		Me.cmbWv1.Size = new System.Drawing.Size(44, MskMaxS)
		Me.cmbWv1.TabIndex = 6
		'
		'cmbWv0
		'
		Me.cmbWv0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbWv0.Items.AddRange(New Object() {"", " und", "oder"})
		Me.cmbWv0.Location = new System.Drawing.Point(73, 32)
		Me.cmbWv0.Name = "cmbWv0"
		Me.cmbWv0.Size = new System.Drawing.Size(44, MskMaxS)
		Me.cmbWv0.TabIndex = 2
		'
		'cmbW12
		'
		Me.cmbW12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbW12.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "B0", "B1"})
		Me.cmbW12.Location = new System.Drawing.Point(28, 80)
		Me.cmbW12.Name = "cmbW12"
		Me.cmbW12.Size = new System.Drawing.Size(38, MskMaxS)
		Me.cmbW12.TabIndex = 9
		'
		'cmbW11
		'
		Me.cmbW11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbW11.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3", "B0"})
		Me.cmbW11.Location = new System.Drawing.Point(28, 56)
		Me.cmbW11.Name = "cmbW11"
		Me.cmbW11.Size = new System.Drawing.Size(38, MskMaxS)
		Me.cmbW11.TabIndex = 5
		'
		'cmbW10
		'
		Me.cmbW10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbW10.Items.AddRange(New Object() {"", "A0", "A1", "A2", "A3"})
		Me.cmbW10.Location = new System.Drawing.Point(28, 32)
		Me.cmbW10.Name = "cmbW10"
		Me.cmbW10.Size = new System.Drawing.Size(38, MskMaxS)
		Me.cmbW10.TabIndex = 1
		'
		'lblF4
		'
		Me.lblF4.AutoSize = True
		Me.lblF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
		Me.lblF4.ForeColor = System.Drawing.Color.Red
		Me.lblF4.Location = new System.Drawing.Point(160, 33)
		Me.lblF4.Name = "lblF4"
		Me.lblF4.Size = new System.Drawing.Size(17, 16)
		Me.lblF4.TabIndex = 69
		Me.lblF4.Text = "F"
		Me.lblF4.Visible = false
		'
		'lblF5
		'
		Me.lblF5.AutoSize = True
		Me.lblF5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
		Me.lblF5.ForeColor = System.Drawing.Color.Red
		Me.lblF5.Location = new System.Drawing.Point(160, 57)
		Me.lblF5.Name = "lblF5"
		Me.lblF5.Size = new System.Drawing.Size(17, 16)
		Me.lblF5.TabIndex = 68
		Me.lblF5.Text = "F"
		Me.lblF5.Visible = false
		'
		'lblF6
		'
		Me.lblF6.AutoSize = True
		Me.lblF6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
		Me.lblF6.ForeColor = System.Drawing.Color.Red
		Me.lblF6.Location = new System.Drawing.Point(160, 81)
		Me.lblF6.Name = "lblF6"
		Me.lblF6.Size = new System.Drawing.Size(17, 16)
		Me.lblF6.TabIndex = 67
		Me.lblF6.Text = "F"
		Me.lblF6.Visible = false
		'
		'lblWv
		'
		Me.lblWv.AutoSize = True
		Me.lblWv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWv.Location = new System.Drawing.Point(69, 16)
		Me.lblWv.Name = "lblWv"
		Me.lblWv.Size = new System.Drawing.Size(51, 13)
		Me.lblWv.TabIndex = 33
		Me.lblWv.Text = "Vergleich"
		Me.lblWv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblW2
		'
		Me.lblW2.AutoSize = True
		Me.lblW2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblW2.Location = new System.Drawing.Point(123, 16)
		Me.lblW2.Name = "lblW2"
		Me.lblW2.Size = new System.Drawing.Size(39, 13)
		Me.lblW2.TabIndex = 32
		Me.lblW2.Text = "Wert 2"
		'
		'lblW1
		'
		Me.lblW1.AutoSize = True
		Me.lblW1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblW1.Location = new System.Drawing.Point(26, 16)
		Me.lblW1.Name = "lblW1"
		Me.lblW1.Size = new System.Drawing.Size(39, 13)
		Me.lblW1.TabIndex = 31
		Me.lblW1.Text = "Wert 1"
		'
		'lblWe2
		'
		Me.lblWe2.AutoSize = True
		Me.lblWe2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWe2.Location = new System.Drawing.Point(4, 84)
		Me.lblWe2.Name = "lblWe2"
		Me.lblWe2.Size = new System.Drawing.Size(23, 13)
		Me.lblWe2.TabIndex = 9
		Me.lblWe2.Text = "B2:"
		'
		'lblWe1
		'
		Me.lblWe1.AutoSize = True
		Me.lblWe1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWe1.Location = new System.Drawing.Point(4, 60)
		Me.lblWe1.Name = "lblWe1"
		Me.lblWe1.Size = new System.Drawing.Size(23, 13)
		Me.lblWe1.TabIndex = 5
		Me.lblWe1.Text = "B1:"
		'
		'lblWe0
		'
		Me.lblWe0.AutoSize = True
		Me.lblWe0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWe0.Location = new System.Drawing.Point(4, 36)
		Me.lblWe0.Name = "lblWe0"
		Me.lblWe0.Size = new System.Drawing.Size(23, 13)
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
		Me.grpAddSel.Location = new System.Drawing.Point(6, 11)
		Me.grpAddSel.Name = "grpAddSel"
		Me.grpAddSel.Size = new System.Drawing.Size(388, 129)
		Me.grpAddSel.TabIndex = 86
		Me.grpAddSel.TabStop = false
		Me.grpAddSel.Text = "Definition zusätzlicher Selektionsfelder"
		'
		'lblAdd4N
		'
		Me.lblAdd4N.AutoSize = True
		Me.lblAdd4N.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAdd4N.Location = new System.Drawing.Point(4, 100)
		Me.lblAdd4N.Name = "lblAdd4N"
		Me.lblAdd4N.Size = new System.Drawing.Size(23, 13)
		Me.lblAdd4N.TabIndex = 6
		Me.lblAdd4N.Text = "S4:"
		'
		'cmdAdd4
		'
		Me.cmdAdd4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdAdd4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd4.Image = CType(resources.GetObject("cmdAdd4.Image"),System.Drawing.Image)
		Me.cmdAdd4.Location = new System.Drawing.Point(365, 100)
		Me.cmdAdd4.Name = "cmdAdd4"
		Me.cmdAdd4.Size = new System.Drawing.Size(15, 17)
		Me.cmdAdd4.TabIndex = 6
		'
		'cmdAdd3
		'
		Me.cmdAdd3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdAdd3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd3.Image = CType(resources.GetObject("cmdAdd3.Image"),System.Drawing.Image)
		Me.cmdAdd3.Location = new System.Drawing.Point(365, 78)
		Me.cmdAdd3.Name = "cmdAdd3"
		Me.cmdAdd3.Size = new System.Drawing.Size(15, 17)
		Me.cmdAdd3.TabIndex = 4
		'
		'cmdAdd2
		'
		Me.cmdAdd2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdAdd2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd2.Image = CType(resources.GetObject("cmdAdd2.Image"),System.Drawing.Image)
		Me.cmdAdd2.Location = new System.Drawing.Point(365, 56)
		Me.cmdAdd2.Name = "cmdAdd2"
		Me.cmdAdd2.Size = new System.Drawing.Size(15, 17)
		Me.cmdAdd2.TabIndex = 2
		'
		'pnlAdd4
		'
		Me.pnlAdd4.Controls.Add(Me.txtAddT43)
		Me.pnlAdd4.Controls.Add(Me.txtAddT4T)
		Me.pnlAdd4.Controls.Add(Me.txtAddT41)
		Me.pnlAdd4.Controls.Add(Me.txtAddT42)
		Me.pnlAdd4.Enabled = false
		Me.pnlAdd4.Location = new System.Drawing.Point(76, 97)
		Me.pnlAdd4.Name = "pnlAdd4"
		Me.pnlAdd4.Size = new System.Drawing.Size(280, 23)
		Me.pnlAdd4.TabIndex = 109
		'
		'txtAddT43
		'
		Me.txtAddT43.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT43.Location = new System.Drawing.Point(135, 1)
		Me.txtAddT43.Name = "txtAddT43"
		Me.txtAddT43.Size = new System.Drawing.Size(42, 20)
		Me.txtAddT43.TabIndex = 2
		'
		'txtAddT4T
		'
		Me.txtAddT4T.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT4T.Location = new System.Drawing.Point(181, 1)
		Me.txtAddT4T.Name = "txtAddT4T"
		Me.txtAddT4T.Size = new System.Drawing.Size(98, 20)
		Me.txtAddT4T.TabIndex = 3
		'
		'txtAddT41
		'
		Me.txtAddT41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT41.Location = new System.Drawing.Point(1, 1)
		Me.txtAddT41.Name = "txtAddT41"
		Me.txtAddT41.Size = new System.Drawing.Size(84, 20)
		Me.txtAddT41.TabIndex = 0
		'
		'txtAddT42
		'
		Me.txtAddT42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT42.Location = new System.Drawing.Point(89, 1)
		Me.txtAddT42.Name = "txtAddT42"
		Me.txtAddT42.Size = new System.Drawing.Size(42, 20)
		Me.txtAddT42.TabIndex = 1
		'
		'cmbAdd4
		'
		Me.cmbAdd4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbAdd4.FormattingEnabled = true
		Me.cmbAdd4.Items.AddRange(New Object() {"", "INDI", "FAM"})
		Me.cmbAdd4.Location = new System.Drawing.Point(27, 98)
		Me.cmbAdd4.Name = "cmbAdd4"
		Me.cmbAdd4.Size = new System.Drawing.Size(46, MskMaxS)
		Me.cmbAdd4.TabIndex = 7
		'
		'cmdAdd1
		'
		Me.cmdAdd1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdAdd1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd1.Image = CType(resources.GetObject("cmdAdd1.Image"),System.Drawing.Image)
		Me.cmdAdd1.Location = new System.Drawing.Point(365, 34)
		Me.cmdAdd1.Name = "cmdAdd1"
		Me.cmdAdd1.Size = new System.Drawing.Size(15, 17)
		Me.cmdAdd1.TabIndex = 0
		'
		'pnlAdd3
		'
		Me.pnlAdd3.Controls.Add(Me.txtAddT33)
		Me.pnlAdd3.Controls.Add(Me.txtAddT3T)
		Me.pnlAdd3.Controls.Add(Me.txtAddT31)
		Me.pnlAdd3.Controls.Add(Me.txtAddT32)
		Me.pnlAdd3.Enabled = false
		Me.pnlAdd3.Location = new System.Drawing.Point(76, 75)
		Me.pnlAdd3.Name = "pnlAdd3"
		Me.pnlAdd3.Size = new System.Drawing.Size(280, 23)
		Me.pnlAdd3.TabIndex = 99
		'
		'txtAddT33
		'
		Me.txtAddT33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT33.Location = new System.Drawing.Point(135, 1)
		Me.txtAddT33.Name = "txtAddT33"
		Me.txtAddT33.Size = new System.Drawing.Size(42, 20)
		Me.txtAddT33.TabIndex = 2
		'
		'txtAddT3T
		'
		Me.txtAddT3T.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT3T.Location = new System.Drawing.Point(181, 1)
		Me.txtAddT3T.Name = "txtAddT3T"
		Me.txtAddT3T.Size = new System.Drawing.Size(98, 20)
		Me.txtAddT3T.TabIndex = 3
		'
		'txtAddT31
		'
		Me.txtAddT31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT31.Location = new System.Drawing.Point(1, 1)
		Me.txtAddT31.Name = "txtAddT31"
		Me.txtAddT31.Size = new System.Drawing.Size(84, 20)
		Me.txtAddT31.TabIndex = 0
		'
		'txtAddT32
		'
		Me.txtAddT32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT32.Location = new System.Drawing.Point(89, 1)
		Me.txtAddT32.Name = "txtAddT32"
		Me.txtAddT32.Size = new System.Drawing.Size(42, 20)
		Me.txtAddT32.TabIndex = 1
		'
		'pnlAdd2
		'
		Me.pnlAdd2.Controls.Add(Me.txtAddT23)
		Me.pnlAdd2.Controls.Add(Me.txtAddT2T)
		Me.pnlAdd2.Controls.Add(Me.txtAddT21)
		Me.pnlAdd2.Controls.Add(Me.txtAddT22)
		Me.pnlAdd2.Enabled = false
		Me.pnlAdd2.Location = new System.Drawing.Point(76, 53)
		Me.pnlAdd2.Name = "pnlAdd2"
		Me.pnlAdd2.Size = new System.Drawing.Size(280, 23)
		Me.pnlAdd2.TabIndex = 98
		'
		'txtAddT23
		'
		Me.txtAddT23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT23.Location = new System.Drawing.Point(135, 1)
		Me.txtAddT23.Name = "txtAddT23"
		Me.txtAddT23.Size = new System.Drawing.Size(42, 20)
		Me.txtAddT23.TabIndex = 2
		'
		'txtAddT2T
		'
		Me.txtAddT2T.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT2T.Location = new System.Drawing.Point(181, 1)
		Me.txtAddT2T.Name = "txtAddT2T"
		Me.txtAddT2T.Size = new System.Drawing.Size(98, 20)
		Me.txtAddT2T.TabIndex = 3
		'
		'txtAddT21
		'
		Me.txtAddT21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT21.Location = new System.Drawing.Point(1, 1)
		Me.txtAddT21.Name = "txtAddT21"
		Me.txtAddT21.Size = new System.Drawing.Size(84, 20)
		Me.txtAddT21.TabIndex = 0
		'
		'txtAddT22
		'
		Me.txtAddT22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT22.Location = new System.Drawing.Point(89, 1)
		Me.txtAddT22.Name = "txtAddT22"
		Me.txtAddT22.Size = new System.Drawing.Size(42, 20)
		Me.txtAddT22.TabIndex = 1
		'
		'pnlAdd1
		'
		Me.pnlAdd1.Controls.Add(Me.txtAddT13)
		Me.pnlAdd1.Controls.Add(Me.txtAddT1T)
		Me.pnlAdd1.Controls.Add(Me.txtAddT12)
		Me.pnlAdd1.Controls.Add(Me.txtAddT11)
		Me.pnlAdd1.Enabled = false
		Me.pnlAdd1.Location = new System.Drawing.Point(76, 31)
		Me.pnlAdd1.Name = "pnlAdd1"
		Me.pnlAdd1.Size = new System.Drawing.Size(280, 23)
		Me.pnlAdd1.TabIndex = 97
		'
		'txtAddT13
		'
		Me.txtAddT13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT13.Location = new System.Drawing.Point(135, 1)
		Me.txtAddT13.Name = "txtAddT13"
		Me.txtAddT13.Size = new System.Drawing.Size(42, 20)
		Me.txtAddT13.TabIndex = 2
		'
		'txtAddT1T
		'
		Me.txtAddT1T.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT1T.Location = new System.Drawing.Point(181, 1)
		Me.txtAddT1T.Name = "txtAddT1T"
		Me.txtAddT1T.Size = new System.Drawing.Size(98, 20)
		Me.txtAddT1T.TabIndex = 3
		'
		'txtAddT12
		'
		Me.txtAddT12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT12.Location = new System.Drawing.Point(89, 1)
		Me.txtAddT12.Name = "txtAddT12"
		Me.txtAddT12.Size = new System.Drawing.Size(42, 20)
		Me.txtAddT12.TabIndex = 1
		'
		'txtAddT11
		'
		Me.txtAddT11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtAddT11.Location = new System.Drawing.Point(1, 1)
		Me.txtAddT11.Name = "txtAddT11"
		Me.txtAddT11.Size = new System.Drawing.Size(84, 20)
		Me.txtAddT11.TabIndex = 0
		'
		'cmbAdd3
		'
		Me.cmbAdd3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbAdd3.FormattingEnabled = true
		Me.cmbAdd3.Items.AddRange(New Object() {"", "INDI", "FAM"})
		Me.cmbAdd3.Location = new System.Drawing.Point(27, 76)
		Me.cmbAdd3.Name = "cmbAdd3"
		Me.cmbAdd3.Size = new System.Drawing.Size(46, MskMaxS)
		Me.cmbAdd3.TabIndex = 5
		'
		'lblAddIF
		'
		Me.lblAddIF.AutoSize = True
		Me.lblAddIF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddIF.Location = new System.Drawing.Point(36, 16)
		Me.lblAddIF.Name = "lblAddIF"
		Me.lblAddIF.Size = new System.Drawing.Size(27, 13)
		Me.lblAddIF.TabIndex = 0
		Me.lblAddIF.Text = "I / F"
		'
		'cmbAdd2
		'
		Me.cmbAdd2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbAdd2.FormattingEnabled = true
		Me.cmbAdd2.Items.AddRange(New Object() {"", "INDI", "FAM"})
		Me.cmbAdd2.Location = new System.Drawing.Point(27, 54)
		Me.cmbAdd2.Name = "cmbAdd2"
		Me.cmbAdd2.Size = new System.Drawing.Size(46, MskMaxS)
		Me.cmbAdd2.TabIndex = 3
		'
		'cmbAdd1
		'
		Me.cmbAdd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbAdd1.FormattingEnabled = true
		Me.cmbAdd1.Items.AddRange(New Object() {"", "INDI", "FAM"})
		Me.cmbAdd1.Location = new System.Drawing.Point(27, 32)
		Me.cmbAdd1.Name = "cmbAdd1"
		Me.cmbAdd1.Size = new System.Drawing.Size(46, MskMaxS)
		Me.cmbAdd1.TabIndex = 1
		'
		'cmdExplAdd
		'
		Me.cmdExplAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdExplAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
		Me.cmdExplAdd.Location = new System.Drawing.Point(362, 11)
		Me.cmdExplAdd.Name = "cmdExplAdd"
		Me.cmdExplAdd.Size = new System.Drawing.Size(19, 19)
		Me.cmdExplAdd.TabIndex = 70
		Me.cmdExplAdd.Text = "?"
		Me.cmdExplAdd.UseVisualStyleBackColor = True
		'
		'lblAdd2N
		'
		Me.lblAdd2N.AutoSize = True
		Me.lblAdd2N.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAdd2N.Location = new System.Drawing.Point(4, 56)
		Me.lblAdd2N.Name = "lblAdd2N"
		Me.lblAdd2N.Size = new System.Drawing.Size(23, 13)
		Me.lblAdd2N.TabIndex = 71
		Me.lblAdd2N.Text = "S2:"
		'
		'lblAdd3N
		'
		Me.lblAdd3N.AutoSize = True
		Me.lblAdd3N.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAdd3N.Location = new System.Drawing.Point(4, 78)
		Me.lblAdd3N.Name = "lblAdd3N"
		Me.lblAdd3N.Size = new System.Drawing.Size(23, 13)
		Me.lblAdd3N.TabIndex = 65
		Me.lblAdd3N.Text = "S3:"
		'
		'lblAdd1N
		'
		Me.lblAdd1N.AutoSize = True
		Me.lblAdd1N.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAdd1N.Location = new System.Drawing.Point(4, 34)
		Me.lblAdd1N.Name = "lblAdd1N"
		Me.lblAdd1N.Size = new System.Drawing.Size(23, 13)
		Me.lblAdd1N.TabIndex = 64
		Me.lblAdd1N.Text = "S1:"
		'
		'lblAddSel
		'
		Me.lblAddSel.AutoSize = True
		Me.lblAddSel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddSel.Location = new System.Drawing.Point(5, 16)
		Me.lblAddSel.Name = "lblAddSel"
		Me.lblAddSel.Size = new System.Drawing.Size(MskMaxS, 13)
		Me.lblAddSel.TabIndex = 63
		Me.lblAddSel.Text = "Nr."
		'
		'lblAddT3
		'
		Me.lblAddT3.AutoSize = True
		Me.lblAddT3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddT3.Location = new System.Drawing.Point(211, 16)
		Me.lblAddT3.Name = "lblAddT3"
		Me.lblAddT3.Size = new System.Drawing.Size(41, 13)
		Me.lblAddT3.TabIndex = 45
		Me.lblAddT3.Text = "TAG_3"
		'
		'lblAddTT
		'
		Me.lblAddTT.AutoSize = True
		Me.lblAddTT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddTT.Location = new System.Drawing.Point(257, 16)
		Me.lblAddTT.Name = "lblAddTT"
		Me.lblAddTT.Size = new System.Drawing.Size(65, 13)
		Me.lblAddTT.TabIndex = 46
		Me.lblAddTT.Text = "TYPE_2 zzz"
		'
		'lblAddT1
		'
		Me.lblAddT1.AutoSize = True
		Me.lblAddT1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddT1.Location = new System.Drawing.Point(77, 16)
		Me.lblAddT1.Name = "lblAddT1"
		Me.lblAddT1.Size = new System.Drawing.Size(41, 13)
		Me.lblAddT1.TabIndex = 2
		Me.lblAddT1.Text = "TAG_1"
		'
		'lblAddT2
		'
		Me.lblAddT2.AutoSize = True
		Me.lblAddT2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddT2.Location = new System.Drawing.Point(165, 16)
		Me.lblAddT2.Name = "lblAddT2"
		Me.lblAddT2.Size = new System.Drawing.Size(41, 13)
		Me.lblAddT2.TabIndex = 3
		Me.lblAddT2.Text = "TAG_2"
		'
		'grpVergleich
		'
		Me.grpVergleich.Controls.Add(Me.cmdLoe1)
		Me.grpVergleich.Controls.Add(Me.cmdLoe2)
		Me.grpVergleich.Controls.Add(Me.cmdLoe3)
		Me.grpVergleich.Controls.Add(Me.cmdLoe0)
		Me.grpVergleich.Controls.Add(Me.cmbDf1)
		Me.grpVergleich.Controls.Add(Me.cmbDf0)
		Me.grpVergleich.Controls.Add(Me.lblDate1)
		Me.grpVergleich.Controls.Add(Me.lblDate0)
		Me.grpVergleich.Controls.Add(Me.lblBd1)
		Me.grpVergleich.Controls.Add(Me.lblVd1)
		Me.grpVergleich.Controls.Add(Me.txtVd1)
		Me.grpVergleich.Controls.Add(Me.txtBd1)
		Me.grpVergleich.Controls.Add(Me.txtDf3)
		Me.grpVergleich.Controls.Add(Me.cmbDf3)
		Me.grpVergleich.Controls.Add(Me.lblBd0)
		Me.grpVergleich.Controls.Add(Me.lblVd0)
		Me.grpVergleich.Controls.Add(Me.lblDf3)
		Me.grpVergleich.Controls.Add(Me.lblDf2)
		Me.grpVergleich.Controls.Add(Me.lblDf1)
		Me.grpVergleich.Controls.Add(Me.lblDf0)
		Me.grpVergleich.Controls.Add(Me.lblDv)
		Me.grpVergleich.Controls.Add(Me.lblSt)
		Me.grpVergleich.Controls.Add(Me.lblDf)
		Me.grpVergleich.Controls.Add(Me.txtVd0)
		Me.grpVergleich.Controls.Add(Me.txtBd0)
		Me.grpVergleich.Controls.Add(Me.txtDf2)
		Me.grpVergleich.Controls.Add(Me.cmbDf2)
		Me.grpVergleich.Controls.Add(Me.txtDf1)
		Me.grpVergleich.Controls.Add(Me.txtDf0)
		Me.grpVergleich.Controls.Add(Me.lblF1)
		Me.grpVergleich.Controls.Add(Me.lblF2)
		Me.grpVergleich.Controls.Add(Me.lblF3)
		Me.grpVergleich.Controls.Add(Me.lblF0)
		Me.grpVergleich.Controls.Add(Me.cmbDv3)
		Me.grpVergleich.Controls.Add(Me.cmbDv2)
		Me.grpVergleich.Controls.Add(Me.cmbDv1)
		Me.grpVergleich.Controls.Add(Me.cmbDv0)
		Me.grpVergleich.ForeColor = System.Drawing.SystemColors.Highlight
		Me.grpVergleich.Location = new System.Drawing.Point(6, 146)
		Me.grpVergleich.Name = "grpVergleich"
		Me.grpVergleich.Size = new System.Drawing.Size(388, 134)
		Me.grpVergleich.TabIndex = 87
		Me.grpVergleich.TabStop = false
		Me.grpVergleich.Text = "Vergleichsoperationen"
		'
		'cmdLoe1
		'
		Me.cmdLoe1.Image = CType(resources.GetObject("cmdLoe1.Image"),System.Drawing.Image)
		Me.cmdLoe1.Location = new System.Drawing.Point(366, 56)
		Me.cmdLoe1.Name = "cmdLoe1"
		Me.cmdLoe1.Size = new System.Drawing.Size(16, 20)
		Me.cmdLoe1.TabIndex = 22
		'
		'cmdLoe2
		'
		Me.cmdLoe2.Image = CType(resources.GetObject("cmdLoe2.Image"),System.Drawing.Image)
		Me.cmdLoe2.Location = new System.Drawing.Point(366, 80)
		Me.cmdLoe2.Name = "cmdLoe2"
		Me.cmdLoe2.Size = new System.Drawing.Size(16, 20)
		Me.cmdLoe2.TabIndex = 23
		'
		'cmdLoe3
		'
		Me.cmdLoe3.Image = CType(resources.GetObject("cmdLoe3.Image"),System.Drawing.Image)
		Me.cmdLoe3.Location = new System.Drawing.Point(366, 104)
		Me.cmdLoe3.Name = "cmdLoe3"
		Me.cmdLoe3.Size = new System.Drawing.Size(16, 20)
		Me.cmdLoe3.TabIndex = 24
		'
		'cmdLoe0
		'
		Me.cmdLoe0.Image = CType(resources.GetObject("cmdLoe0.Image"),System.Drawing.Image)
		Me.cmdLoe0.Location = new System.Drawing.Point(366, 32)
		Me.cmdLoe0.Name = "cmdLoe0"
		Me.cmdLoe0.Size = new System.Drawing.Size(16, 20)
		Me.cmdLoe0.TabIndex = MskMaxS
		'
		'cmbDf1
		'
		Me.cmbDf1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbDf1.ItemHeight = 13
		Me.cmbDf1.Items.AddRange(New Object() {"", "S1", "S2", "S3", "S4"})
		Me.cmbDf1.Location = new System.Drawing.Point(28, 56)
		Me.cmbDf1.MaxDropDownItems = MskMaxS
		Me.cmbDf1.Name = "cmbDf1"
		Me.cmbDf1.Size = new System.Drawing.Size(37, MskMaxS)
		Me.cmbDf1.TabIndex = 9
		'
		'cmbDf0
		'
		Me.cmbDf0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbDf0.ItemHeight = 13
		Me.cmbDf0.Items.AddRange(New Object() {"", "S1", "S2", "S3", "S4"})
		Me.cmbDf0.Location = new System.Drawing.Point(28, 32)
		Me.cmbDf0.MaxDropDownItems = MskMaxS
		Me.cmbDf0.Name = "cmbDf0"
		Me.cmbDf0.Size = new System.Drawing.Size(37, MskMaxS)
		Me.cmbDf0.TabIndex = 1
		'
		'lblDate1
		'
		Me.lblDate1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDate1.Location = new System.Drawing.Point(276, 59)
		Me.lblDate1.Name = "lblDate1"
		Me.lblDate1.Size = new System.Drawing.Size(78, 12)
		Me.lblDate1.TabIndex = bsDaF
		Me.lblDate1.Text = "JJJ.MMM.TT"
		Me.lblDate1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblDate1.Visible = false
		'
		'lblDate0
		'
		Me.lblDate0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDate0.Location = new System.Drawing.Point(276, 35)
		Me.lblDate0.Name = "lblDate0"
		Me.lblDate0.Size = new System.Drawing.Size(78, 12)
		Me.lblDate0.TabIndex = 7
		Me.lblDate0.Text = "YYYY.MM.DD"
		Me.lblDate0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblDate0.Visible = false
		'
		'lblBd1
		'
		Me.lblBd1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBd1.Location = new System.Drawing.Point(173, 59)
		Me.lblBd1.Name = "lblBd1"
		Me.lblBd1.Size = new System.Drawing.Size(30, 12)
		Me.lblBd1.TabIndex = 12
		Me.lblBd1.Text = "to:"
		Me.lblBd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblBd1.Visible = false
		'
		'lblVd1
		'
		Me.lblVd1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVd1.Location = new System.Drawing.Point(67, 59)
		Me.lblVd1.Name = "lblVd1"
		Me.lblVd1.Size = new System.Drawing.Size(32, 12)
		Me.lblVd1.TabIndex = 10
		Me.lblVd1.Text = "von:"
		Me.lblVd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblVd1.Visible = false
		'
		'txtVd1
		'
		Me.txtVd1.Location = new System.Drawing.Point(100, 57)
		Me.txtVd1.Name = "txtVd1"
		Me.txtVd1.Size = new System.Drawing.Size(72, 20)
		Me.txtVd1.TabIndex = 11
		Me.txtVd1.Text = "0000.00.00"
		Me.txtVd1.Visible = false
		'
		'txtBd1
		'
		Me.txtBd1.Location = new System.Drawing.Point(204, 57)
		Me.txtBd1.Name = "txtBd1"
		Me.txtBd1.Size = new System.Drawing.Size(72, 20)
		Me.txtBd1.TabIndex = 13
		Me.txtBd1.Text = "9999.12.31"
		Me.txtBd1.Visible = false
		'
		'txtDf3
		'
		Me.txtDf3.Location = new System.Drawing.Point(120, 104)
		Me.txtDf3.Name = "txtDf3"
		Me.txtDf3.Size = new System.Drawing.Size(236, 20)
		Me.txtDf3.TabIndex = MskMaxS
		'
		'cmbDf3
		'
		Me.cmbDf3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbDf3.Items.AddRange(New Object() {"", "S1", "S2", "S3", "S4"})
		Me.cmbDf3.Location = new System.Drawing.Point(28, 104)
		Me.cmbDf3.MaxDropDownItems = 18
		Me.cmbDf3.Name = "cmbDf3"
		Me.cmbDf3.Size = new System.Drawing.Size(37, MskMaxS)
		Me.cmbDf3.TabIndex = 19
		'
		'lblBd0
		'
		Me.lblBd0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBd0.Location = new System.Drawing.Point(173, 35)
		Me.lblBd0.Name = "lblBd0"
		Me.lblBd0.Size = new System.Drawing.Size(30, 12)
		Me.lblBd0.TabIndex = 5
		Me.lblBd0.Text = "bis:"
		Me.lblBd0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblBd0.Visible = false
		'
		'lblVd0
		'
		Me.lblVd0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVd0.Location = new System.Drawing.Point(67, 35)
		Me.lblVd0.Name = "lblVd0"
		Me.lblVd0.Size = new System.Drawing.Size(32, 12)
		Me.lblVd0.TabIndex = 2
		Me.lblVd0.Text = "from:"
		Me.lblVd0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblVd0.Visible = false
		'
		'lblDf3
		'
		Me.lblDf3.AutoSize = True
		Me.lblDf3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDf3.Location = new System.Drawing.Point(4, 108)
		Me.lblDf3.Name = "lblDf3"
		Me.lblDf3.Size = new System.Drawing.Size(23, 13)
		Me.lblDf3.TabIndex = 23
		Me.lblDf3.Text = "A3:"
		'
		'lblDf2
		'
		Me.lblDf2.AutoSize = True
		Me.lblDf2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDf2.Location = new System.Drawing.Point(4, 84)
		Me.lblDf2.Name = "lblDf2"
		Me.lblDf2.Size = new System.Drawing.Size(23, 13)
		Me.lblDf2.TabIndex = 22
		Me.lblDf2.Text = "A2:"
		'
		'lblDf1
		'
		Me.lblDf1.AutoSize = True
		Me.lblDf1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDf1.Location = new System.Drawing.Point(4, 60)
	End Sub
End Class
