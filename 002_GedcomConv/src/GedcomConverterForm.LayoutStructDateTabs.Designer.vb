Partial Class GedcomConverterForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedcomConverterForm))
        Me.grpSopt24.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt24.Location = New System.Drawing.Point(10, 210)
        Me.grpSopt24.Name = "grpSopt24"
        Me.grpSopt24.Size = New System.Drawing.Size(508, 82)
        Me.grpSopt24.TabIndex = 3
        Me.grpSopt24.TabStop = False
        Me.grpSopt24.Text = "Gruppe 2.4"
        '
        'pnlEliNameText
        '
        Me.pnlEliNameText.Controls.Add(Me.lblEliNameTextE)
        Me.pnlEliNameText.Controls.Add(Me.lblEliNameTextA)
        Me.pnlEliNameText.Controls.Add(Me.txtEliNameTextE)
        Me.pnlEliNameText.Controls.Add(Me.txtEliNameTextA)
        Me.pnlEliNameText.Enabled = False
        Me.pnlEliNameText.Location = New System.Drawing.Point(293, 32)
        Me.pnlEliNameText.Name = "pnlEliNameText"
        Me.pnlEliNameText.Size = New System.Drawing.Size(169, 22)
        Me.pnlEliNameText.TabIndex = 4
        '
        'lblEliNameTextE
        '
        Me.lblEliNameTextE.AutoSize = True
        Me.lblEliNameTextE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliNameTextE.Location = New System.Drawing.Point(86, 4)
        Me.lblEliNameTextE.Name = "lblEliNameTextE"
        Me.lblEliNameTextE.Size = New System.Drawing.Size(32, 13)
        Me.lblEliNameTextE.TabIndex = 3
        Me.lblEliNameTextE.Text = "Ende"
        '
        'lblEliNameTextA
        '
        Me.lblEliNameTextA.AutoSize = True
        Me.lblEliNameTextA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliNameTextA.Location = New System.Drawing.Point(18, 4)
        Me.lblEliNameTextA.Name = "lblEliNameTextA"
        Me.lblEliNameTextA.Size = New System.Drawing.Size(29, 13)
        Me.lblEliNameTextA.TabIndex = 3
        Me.lblEliNameTextA.Text = "Start"
        '
        'txtEliNameTextE
        '
        Me.txtEliNameTextE.Location = New System.Drawing.Point(69, 1)
        Me.txtEliNameTextE.MaxLength = 1
        Me.txtEliNameTextE.Name = "txtEliNameTextE"
        Me.txtEliNameTextE.Size = New System.Drawing.Size(15, iCntTxt)
        Me.txtEliNameTextE.TabIndex = 2
        Me.txtEliNameTextE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEliNameTextA
        '
        Me.txtEliNameTextA.Location = New System.Drawing.Point(1, 1)
        Me.txtEliNameTextA.MaxLength = 1
        Me.txtEliNameTextA.Name = "txtEliNameTextA"
        Me.txtEliNameTextA.Size = New System.Drawing.Size(15, iCntTxt)
        Me.txtEliNameTextA.TabIndex = 2
        Me.txtEliNameTextA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkEliNameText
        '
        Me.chkEliNameText.AutoSize = True
        Me.chkEliNameText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEliNameText.Location = New System.Drawing.Point(275, 16)
        Me.chkEliNameText.Name = "chkEliNameText"
        Me.chkEliNameText.Size = New System.Drawing.Size(224, 17)
        Me.chkEliNameText.TabIndex = 1
        Me.chkEliNameText.Text = "Streiche NAME Text zwischen Zeichen ..."
        Me.chkEliNameText.UseVisualStyleBackColor = True
        '
        'pnlEliTxtKlam
        '
        Me.pnlEliTxtKlam.Controls.Add(Me.lblEliTxtKlam)
        Me.pnlEliTxtKlam.Controls.Add(Me.txtEliTxtKlam)
        Me.pnlEliTxtKlam.Controls.Add(Me.chkEliTxtKlam)
        Me.pnlEliTxtKlam.Location = New System.Drawing.Point(2, 33)
        Me.pnlEliTxtKlam.Name = "pnlEliTxtKlam"
        Me.pnlEliTxtKlam.Size = New System.Drawing.Size(272, 46)
        Me.pnlEliTxtKlam.TabIndex = 0
        '
        'lblEliTxtKlam
        '
        Me.lblEliTxtKlam.AutoSize = True
        Me.lblEliTxtKlam.Enabled = False
        Me.lblEliTxtKlam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliTxtKlam.Location = New System.Drawing.Point(55, 24)
        Me.lblEliTxtKlam.Name = "lblEliTxtKlam"
        Me.lblEliTxtKlam.Size = New System.Drawing.Size(152, 13)
        Me.lblEliTxtKlam.TabIndex = 85
        Me.lblEliTxtKlam.Text = "Öffnende Klammer - ([{< eraubt"
        '
        'txtEliTxtKlam
        '
        Me.txtEliTxtKlam.Enabled = False
        Me.txtEliTxtKlam.Location = New System.Drawing.Point(24, 21)
        Me.txtEliTxtKlam.Name = "txtEliTxtKlam"
        Me.txtEliTxtKlam.Size = New System.Drawing.Size(28, iCntTxt)
        Me.txtEliTxtKlam.TabIndex = 1
        Me.txtEliTxtKlam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkEliTxtKlam
        '
        Me.chkEliTxtKlam.AutoSize = True
        Me.chkEliTxtKlam.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkEliTxtKlam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEliTxtKlam.Location = New System.Drawing.Point(6, 3)
        Me.chkEliTxtKlam.Name = "chkEliTxtKlam"
        Me.chkEliTxtKlam.Size = New System.Drawing.Size(261, 17)
        Me.chkEliTxtKlam.TabIndex = 0
        Me.chkEliTxtKlam.Text = "streiche PLAC Text in einschliessenden Klammern"
        '
        'chkMulMarr2Even
        '
        Me.chkMulMarr2Even.AutoSize = True
        Me.chkMulMarr2Even.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMulMarr2Even.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMulMarr2Even.Location = New System.Drawing.Point(8, 16)
        Me.chkMulMarr2Even.Name = "chkMulMarr2Even"
        Me.chkMulMarr2Even.Size = New System.Drawing.Size(160, 17)
        Me.chkMulMarr2Even.TabIndex = 0
        Me.chkMulMarr2Even.Text = "Ändere multi MARR > EVEN"
        Me.chkMulMarr2Even.UseVisualStyleBackColor = True
        '
        'grpSopt22
        '
        Me.grpSopt22.Controls.Add(Me.nudDelPlac)
        Me.grpSopt22.Controls.Add(Me.lblDelPlac)
        Me.grpSopt22.Controls.Add(Me.chkPathFileInet)
        Me.grpSopt22.Controls.Add(Me.chkDelSpiKlaSour)
        Me.grpSopt22.Controls.Add(Me.chkDelSpiKlaText)
        Me.grpSopt22.Controls.Add(Me.chkDelSpiKlaNote)
        Me.grpSopt22.Controls.Add(Me.chkEmptEvFa)
        Me.grpSopt22.Controls.Add(Me.chkEmptEvents)
        Me.grpSopt22.Controls.Add(Me.chkMulLineBlocks)
        Me.grpSopt22.Controls.Add(Me.chkMulLines)
        Me.grpSopt22.Controls.Add(Me.chkDelPlacTrailCom)
        Me.grpSopt22.Controls.Add(Me.chkDelPlac1)
        Me.grpSopt22.Controls.Add(Me.chkDate1Parenth)
        Me.grpSopt22.Controls.Add(Me.chkDateQmDel)
        Me.grpSopt22.Controls.Add(Me.chkEmptDate)
        Me.grpSopt22.Controls.Add(Me.chkMulFams)
        Me.grpSopt22.Controls.Add(Me.chkTrimEnd)
        Me.grpSopt22.Controls.Add(Me.chkEmptConx)
        Me.grpSopt22.Controls.Add(Me.chkMulSpace)
        Me.grpSopt22.Controls.Add(Me.chkPathFile)
        Me.grpSopt22.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt22.Location = New System.Drawing.Point(10, 32)
        Me.grpSopt22.Name = "grpSopt22"
        Me.grpSopt22.Size = New System.Drawing.Size(508, 176)
        Me.grpSopt22.TabIndex = 2
        Me.grpSopt22.TabStop = False
        Me.grpSopt22.Text = "Gruppe 2.2"
        '
        'nudDelPlac
        '
        Me.nudDelPlac.Enabled = False
        Me.nudDelPlac.Location = New System.Drawing.Point(412, 15)
        Me.nudDelPlac.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudDelPlac.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDelPlac.Name = "nudDelPlac"
        Me.nudDelPlac.Size = New System.Drawing.Size(29, iCntTxt)
        Me.nudDelPlac.TabIndex = 5
        Me.nudDelPlac.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDelPlac
        '
        Me.lblDelPlac.AutoSize = True
        Me.lblDelPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDelPlac.Location = New System.Drawing.Point(442, 17)
        Me.lblDelPlac.Name = "lblDelPlac"
        Me.lblDelPlac.Size = New System.Drawing.Size(48, 13)
        Me.lblDelPlac.TabIndex = 3
        Me.lblDelPlac.Text = ". Komma"
        '
        'chkPathFileInet
        '
        Me.chkPathFileInet.AutoSize = True
        Me.chkPathFileInet.Enabled = False
        Me.chkPathFileInet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPathFileInet.Location = New System.Drawing.Point(150, 84)
        Me.chkPathFileInet.Name = "chkPathFileInet"
        Me.chkPathFileInet.Size = New System.Drawing.Size(114, 17)
        Me.chkPathFileInet.TabIndex = 8
        Me.chkPathFileInet.Text = "nicht für http[s], ftp"
        Me.chkPathFileInet.UseVisualStyleBackColor = True
        '
        'chkDelSpiKlaSour
        '
        Me.chkDelSpiKlaSour.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDelSpiKlaSour.AutoSize = True
        Me.chkDelSpiKlaSour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelSpiKlaSour.Location = New System.Drawing.Point(280, 136)
        Me.chkDelSpiKlaSour.Name = "chkDelSpiKlaSour"
        Me.chkDelSpiKlaSour.Size = New System.Drawing.Size(213, 17)
        Me.chkDelSpiKlaSour.TabIndex = 0
        Me.chkDelSpiKlaSour.Text = "Entferne <xxx> Ausdrücke in SOUR xxx"
        Me.chkDelSpiKlaSour.UseVisualStyleBackColor = True
        '
        'chkDelSpiKlaText
        '
        Me.chkDelSpiKlaText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDelSpiKlaText.AutoSize = True
        Me.chkDelSpiKlaText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelSpiKlaText.Location = New System.Drawing.Point(280, 153)
        Me.chkDelSpiKlaText.Name = "chkDelSpiKlaText"
        Me.chkDelSpiKlaText.Size = New System.Drawing.Size(192, 17)
        Me.chkDelSpiKlaText.TabIndex = 0
        Me.chkDelSpiKlaText.Text = "Entferne <xxx> Ausdrücke in TEXT"
        Me.chkDelSpiKlaText.UseVisualStyleBackColor = True
        '
        'chkDelSpiKlaNote
        '
        Me.chkDelSpiKlaNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDelSpiKlaNote.AutoSize = True
        Me.chkDelSpiKlaNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelSpiKlaNote.Location = New System.Drawing.Point(280, 119)
        Me.chkDelSpiKlaNote.Name = "chkDelSpiKlaNote"
        Me.chkDelSpiKlaNote.Size = New System.Drawing.Size(194, 17)
        Me.chkDelSpiKlaNote.TabIndex = 0
        Me.chkDelSpiKlaNote.Text = "Entferne <xxx> Ausdrücke in NOTE"
        Me.chkDelSpiKlaNote.UseVisualStyleBackColor = True
        '
        'chkEmptEvFa
        '
        Me.chkEmptEvFa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkEmptEvFa.AutoSize = True
        Me.chkEmptEvFa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmptEvFa.Location = New System.Drawing.Point(280, 85)
        Me.chkEmptEvFa.Name = "chkEmptEvFa"
        Me.chkEmptEvFa.Size = New System.Drawing.Size(188, 17)
        Me.chkEmptEvFa.TabIndex = 7
        Me.chkEmptEvFa.Text = "Entferne leere EVEN/FACT Zeilen"
        Me.chkEmptEvFa.UseVisualStyleBackColor = True
        '
        'chkEmptEvents
        '
        Me.chkEmptEvents.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkEmptEvents.AutoSize = True
        Me.chkEmptEvents.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmptEvents.Location = New System.Drawing.Point(280, 102)
        Me.chkEmptEvents.Name = "chkEmptEvents"
        Me.chkEmptEvents.Size = New System.Drawing.Size(202, 17)
        Me.chkEmptEvents.TabIndex = 7
        Me.chkEmptEvents.Text = "Entferne leere Ereignis/Fakten Zeilen"
        Me.chkEmptEvents.UseVisualStyleBackColor = True
        '
        'chkMulLineBlocks
        '
        Me.chkMulLineBlocks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMulLineBlocks.AutoSize = True
        Me.chkMulLineBlocks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMulLineBlocks.Location = New System.Drawing.Point(280, 68)
        Me.chkMulLineBlocks.Name = "chkMulLineBlocks"
        Me.chkMulLineBlocks.Size = New System.Drawing.Size(213, 17)
        Me.chkMulLineBlocks.TabIndex = 7
        Me.chkMulLineBlocks.Text = "Entferne mehrf. identische Zeilenblöcke"
        Me.chkMulLineBlocks.UseVisualStyleBackColor = True
        '
        'chkMulLines
        '
        Me.chkMulLines.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMulLines.AutoSize = True
        Me.chkMulLines.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMulLines.Location = New System.Drawing.Point(280, 51)
        Me.chkMulLines.Name = "chkMulLines"
        Me.chkMulLines.Size = New System.Drawing.Size(202, 17)
        Me.chkMulLines.TabIndex = 7
        Me.chkMulLines.Text = "Entferne mehrfache identische Zeilen"
        Me.chkMulLines.UseVisualStyleBackColor = True
        '
        'chkDelPlacTrailCom
        '
        Me.chkDelPlacTrailCom.AutoSize = True
        Me.chkDelPlacTrailCom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelPlacTrailCom.Location = New System.Drawing.Point(280, 34)
        Me.chkDelPlacTrailCom.Name = "chkDelPlacTrailCom"
        Me.chkDelPlacTrailCom.Size = New System.Drawing.Size(221, 17)
        Me.chkDelPlacTrailCom.TabIndex = 7
        Me.chkDelPlacTrailCom.Text = "Entferne PLAC Text anhängende Komma"
        Me.chkDelPlacTrailCom.UseVisualStyleBackColor = True
        '
        'chkDelPlac1
        '
        Me.chkDelPlac1.AutoSize = True
        Me.chkDelPlac1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelPlac1.Location = New System.Drawing.Point(280, 16)
        Me.chkDelPlac1.Name = "chkDelPlac1"
        Me.chkDelPlac1.Size = New System.Drawing.Size(135, 17)
        Me.chkDelPlac1.TabIndex = 7
        Me.chkDelPlac1.Text = "Entferne PLAC Text ab"
        Me.chkDelPlac1.UseVisualStyleBackColor = True
        '
        'chkDate1Parenth
        '
        Me.chkDate1Parenth.AutoSize = True
        Me.chkDate1Parenth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDate1Parenth.Location = New System.Drawing.Point(8, 101)
        Me.chkDate1Parenth.Name = "chkDate1Parenth"
        Me.chkDate1Parenth.Size = New System.Drawing.Size(167, 17)
        Me.chkDate1Parenth.TabIndex = 6
        Me.chkDate1Parenth.Text = "Entferne Klammern bei DATE "
        Me.chkDate1Parenth.UseVisualStyleBackColor = True
        '
        'chkDateQmDel
        '
        Me.chkDateQmDel.AutoSize = True
        Me.chkDateQmDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateQmDel.Location = New System.Drawing.Point(8, 118)
        Me.chkDateQmDel.Name = "chkDateQmDel"
        Me.chkDateQmDel.Size = New System.Drawing.Size(234, 17)
        Me.chkDateQmDel.TabIndex = 5
        Me.chkDateQmDel.Text = "Entferne ""? ""/"" ?"" bei DATE Text Anf/Ende"
        Me.chkDateQmDel.UseVisualStyleBackColor = True
        '
        'chkEmptDate
        '
        Me.chkEmptDate.AutoSize = True
        Me.chkEmptDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmptDate.Location = New System.Drawing.Point(8, 135)
        Me.chkEmptDate.Name = "chkEmptDate"
        Me.chkEmptDate.Size = New System.Drawing.Size(206, 17)
        Me.chkEmptDate.TabIndex = 5
        Me.chkEmptDate.Text = "Entferne leere DATE + DATE ? Zeilen"
        Me.chkEmptDate.UseVisualStyleBackColor = True
        '
        'chkMulFams
        '
        Me.chkMulFams.AutoSize = True
        Me.chkMulFams.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMulFams.Location = New System.Drawing.Point(8, 16)
        Me.chkMulFams.Name = "chkMulFams"
        Me.chkMulFams.Size = New System.Drawing.Size(185, 17)
        Me.chkMulFams.TabIndex = 0
        Me.chkMulFams.Text = "Enzferne mehrfache FAMS Zeilen"
        Me.chkMulFams.UseVisualStyleBackColor = True
        '
        'chkTrimEnd
        '
        Me.chkTrimEnd.AutoSize = True
        Me.chkTrimEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTrimEnd.Location = New System.Drawing.Point(8, 50)
        Me.chkTrimEnd.Name = "chkTrimEnd"
        Me.chkTrimEnd.Size = New System.Drawing.Size(200, 17)
        Me.chkTrimEnd.TabIndex = 2
        Me.chkTrimEnd.Text = "Entferne Leerzeichen am Zeilenende"
        Me.chkTrimEnd.UseVisualStyleBackColor = True
        '
        'chkEmptConx
        '
        Me.chkEmptConx.AutoSize = True
        Me.chkEmptConx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmptConx.Location = New System.Drawing.Point(8, 33)
        Me.chkEmptConx.Name = "chkEmptConx"
        Me.chkEmptConx.Size = New System.Drawing.Size(192, 17)
        Me.chkEmptConx.TabIndex = 1
        Me.chkEmptConx.Text = "Entferne leere CONT/CONC Zeilen"
        Me.chkEmptConx.UseVisualStyleBackColor = True
        '
        'chkMulSpace
        '
        Me.chkMulSpace.AutoSize = True
        Me.chkMulSpace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMulSpace.Location = New System.Drawing.Point(8, 67)
        Me.chkMulSpace.Name = "chkMulSpace"
        Me.chkMulSpace.Size = New System.Drawing.Size(180, 17)
        Me.chkMulSpace.TabIndex = 3
        Me.chkMulSpace.Text = "Entferne mehrfache Leerzeichen"
        Me.chkMulSpace.UseVisualStyleBackColor = True
        '
        'chkPathFile
        '
        Me.chkPathFile.AutoSize = True
        Me.chkPathFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPathFile.Location = New System.Drawing.Point(8, 84)
        Me.chkPathFile.Name = "chkPathFile"
        Me.chkPathFile.Size = New System.Drawing.Size(127, 17)
        Me.chkPathFile.TabIndex = 4
        Me.chkPathFile.Text = "Entferne Pfad in FILE"
        Me.chkPathFile.UseVisualStyleBackColor = True
        '
        'tabStrukOpt4
        '
        Me.tabStrukOpt4.BackColor = System.Drawing.SystemColors.Control
        Me.tabStrukOpt4.Controls.Add(Me.grpOptStrukt4)
        Me.tabStrukOpt4.Location = New System.Drawing.Point(4, 40)
        Me.tabStrukOpt4.Name = "tabStrukOpt4"
        Me.tabStrukOpt4.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStrukOpt4.Size = New System.Drawing.Size(550, 318)
        Me.tabStrukOpt4.TabIndex = 7
        Me.tabStrukOpt4.Text = "Strukturn (4)"
        '
        'grpOptStrukt4
        '
        Me.grpOptStrukt4.Controls.Add(Me.grpSopt42)
        Me.grpOptStrukt4.Controls.Add(Me.cmdStrOptAus4)
        Me.grpOptStrukt4.Controls.Add(Me.lblStrukExp4)
        Me.grpOptStrukt4.Controls.Add(Me.grpSopt41)
        Me.grpOptStrukt4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptStrukt4.Location = New System.Drawing.Point(10, 8)
        Me.grpOptStrukt4.Name = "grpOptStrukt4"
        Me.grpOptStrukt4.Size = New System.Drawing.Size(528, 302)
        Me.grpOptStrukt4.TabIndex = 0
        Me.grpOptStrukt4.TabStop = False
        Me.grpOptStrukt4.Text = "Strukturänderungen - Gruppe 4"
        '
        'grpSopt42
        '
        Me.grpSopt42.Controls.Add(Me.chkBuri2DeatDate)
        Me.grpSopt42.Controls.Add(Me.chkChr2BirtDate)
        Me.grpSopt42.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt42.Location = New System.Drawing.Point(10, 232)
        Me.grpSopt42.Name = "grpSopt42"
        Me.grpSopt42.Size = New System.Drawing.Size(508, 60)
        Me.grpSopt42.TabIndex = 2
        Me.grpSopt42.TabStop = False
        Me.grpSopt42.Text = "Gruppe 4.2"
        '
        'chkChr2BirtDate
        '
        Me.chkChr2BirtDate.AutoSize = True
        Me.chkChr2BirtDate.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkChr2BirtDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChr2BirtDate.Location = New System.Drawing.Point(8, 16)
        Me.chkChr2BirtDate.Name = "chkChr2BirtDate"
        Me.chkChr2BirtDate.Size = New System.Drawing.Size(249, 17)
        Me.chkChr2BirtDate.TabIndex = 0
        Me.chkChr2BirtDate.Text = "Bei fehlendem BIRT.DATE kopiere CHR.DATE"
        Me.chkChr2BirtDate.UseVisualStyleBackColor = True
        '
        'cmdStrOptAus4
        '
        Me.cmdStrOptAus4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStrOptAus4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrOptAus4.Image = CType(resources.GetObject("cmdStrOptAus4.Image"), System.Drawing.Image)
        Me.cmdStrOptAus4.Location = New System.Drawing.Point(501, 12)
        Me.cmdStrOptAus4.Name = "cmdStrOptAus4"
        Me.cmdStrOptAus4.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdStrOptAus4.TabIndex = 0
        '
        'lblStrukExp4
        '
        Me.lblStrukExp4.AutoSize = True
        Me.lblStrukExp4.ForeColor = System.Drawing.Color.Red
        Me.lblStrukExp4.Location = New System.Drawing.Point(8, 16)
        Me.lblStrukExp4.Name = "lblStrukExp4"
        Me.lblStrukExp4.Size = New System.Drawing.Size(185, 13)
        Me.lblStrukExp4.TabIndex = 33
        Me.lblStrukExp4.Text = "Auswahl der zu ändernden Strukturen"
        '
        'grpSopt41
        '
        Me.grpSopt41.Controls.Add(Me.chkNote2Www)
        Me.grpSopt41.Controls.Add(Me.chkAddrResi)
        Me.grpSopt41.Controls.Add(Me.chkLatiLong)
        Me.grpSopt41.Controls.Add(Me.chkEven2Type)
        Me.grpSopt41.Controls.Add(Me.chkConc2Even)
        Me.grpSopt41.Controls.Add(Me.chkName_Spfx)
        Me.grpSopt41.Controls.Add(Me.chkName2Spfx)
        Me.grpSopt41.Controls.Add(Me.chkTag2TagY)
        Me.grpSopt41.Controls.Add(Me.chkAttr2Note)
        Me.grpSopt41.Controls.Add(Me.chkNameNnVn)
        Me.grpSopt41.Controls.Add(Me.chkAddrNote2Cont)
        Me.grpSopt41.Controls.Add(Me.chkCaus)
        Me.grpSopt41.Controls.Add(Me.chkBapm)
        Me.grpSopt41.Controls.Add(Me.chkPict)
        Me.grpSopt41.Controls.Add(Me.chkGodp)
        Me.grpSopt41.Controls.Add(Me.chkSite2Page)
        Me.grpSopt41.Controls.Add(Me.chkPhot)
        Me.grpSopt41.Controls.Add(Me.chkEven2Note)
        Me.grpSopt41.Controls.Add(Me.chkConx2Cont)
        Me.grpSopt41.Controls.Add(Me.chkConc2Note)
        Me.grpSopt41.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt41.Location = New System.Drawing.Point(10, 32)
        Me.grpSopt41.Name = "grpSopt41"
        Me.grpSopt41.Size = New System.Drawing.Size(508, 198)
        Me.grpSopt41.TabIndex = 0
        Me.grpSopt41.TabStop = False
        Me.grpSopt41.Text = "Gruppe 4.1"
        '
        'chkNote2Www
        '
        Me.chkNote2Www.AutoSize = True
        Me.chkNote2Www.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNote2Www.Location = New System.Drawing.Point(232, 160)
        Me.chkNote2Www.Name = "chkNote2Www"
        Me.chkNote2Www.Size = New System.Drawing.Size(232, 17)
        Me.chkNote2Www.TabIndex = 6
        Me.chkNote2Www.Text = """n NOTE <a href=xxx> ..."" > ""n WWW xxx"""
        Me.chkNote2Www.UseVisualStyleBackColor = True
        '
        'chkAddrResi
        '
        Me.chkAddrResi.AutoSize = True
        Me.chkAddrResi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddrResi.Location = New System.Drawing.Point(8, 160)
        Me.chkAddrResi.Name = "chkAddrResi"
        Me.chkAddrResi.Size = New System.Drawing.Size(181, 17)
        Me.chkAddrResi.TabIndex = 6
        Me.chkAddrResi.Text = """1 ADDR."" > ""1 RESI.2 ADDR."""
        Me.chkAddrResi.UseVisualStyleBackColor = True
        '
        'chkLatiLong
        '
        Me.chkLatiLong.AutoSize = True
        Me.chkLatiLong.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLatiLong.Location = New System.Drawing.Point(8, 144)
        Me.chkLatiLong.Name = "chkLatiLong"
        Me.chkLatiLong.Size = New System.Drawing.Size(216, 17)
        Me.chkLatiLong.TabIndex = 6
        Me.chkLatiLong.Text = """LATI/LONG x,xx"" > ""LATI/LONG x.xx"""
        Me.chkLatiLong.UseVisualStyleBackColor = True
        '
        'chkEven2Type
        '
        Me.chkEven2Type.AutoSize = True
        Me.chkEven2Type.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEven2Type.Location = New System.Drawing.Point(8, 128)
        Me.chkEven2Type.Name = "chkEven2Type"
        Me.chkEven2Type.Size = New System.Drawing.Size(183, 17)
        Me.chkEven2Type.TabIndex = 6
        Me.chkEven2Type.Text = """EVEN xxx"" > ""EVEN.TYPE xxx"""
        Me.chkEven2Type.UseVisualStyleBackColor = True
        '
        'chkConc2Even
        '
        Me.chkConc2Even.AutoSize = True
        Me.chkConc2Even.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkConc2Even.Location = New System.Drawing.Point(8, 112)
        Me.chkConc2Even.Name = "chkConc2Even"
        Me.chkConc2Even.Size = New System.Drawing.Size(149, 17)
        Me.chkConc2Even.TabIndex = 6
        Me.chkConc2Even.Text = """EVEN.CONC"" > ""EVEN"""
        Me.chkConc2Even.UseVisualStyleBackColor = True
        '
        'chkName_Spfx
        '
        Me.chkName_Spfx.AutoSize = True
        Me.chkName_Spfx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkName_Spfx.Location = New System.Drawing.Point(232, 32)
        Me.chkName_Spfx.Name = "chkName_Spfx"
        Me.chkName_Spfx.Size = New System.Drawing.Size(258, 17)
        Me.chkName_Spfx.TabIndex = 8
        Me.chkName_Spfx.Text = """NAME /xx N1/"" + ""2 SPFX xx"" > ""NAME /N1/"""
        Me.chkName_Spfx.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkName_Spfx.UseVisualStyleBackColor = True
        '
        'chkName2Spfx
        '
        Me.chkName2Spfx.AutoSize = True
        Me.chkName2Spfx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkName2Spfx.Location = New System.Drawing.Point(232, 48)
        Me.chkName2Spfx.Name = "chkName2Spfx"
        Me.chkName2Spfx.Size = New System.Drawing.Size(258, 17)
        Me.chkName2Spfx.TabIndex = 8
        Me.chkName2Spfx.Text = """NAME /xx N1/"" > ""NAME /N1/"" + ""2 SPFX xx"""
        Me.chkName2Spfx.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkName2Spfx.UseVisualStyleBackColor = True
        '
        'chkTag2TagY
        '
        Me.chkTag2TagY.AutoSize = True
        Me.chkTag2TagY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTag2TagY.Location = New System.Drawing.Point(232, 144)
        Me.chkTag2TagY.Name = "chkTag2TagY"
        Me.chkTag2TagY.Size = New System.Drawing.Size(228, 17)
        Me.chkTag2TagY.TabIndex = 13
        Me.chkTag2TagY.Text = """1 INDI/FAM Tag"" > ""1 INDI/FAM Tag Y"""
        Me.chkTag2TagY.UseVisualStyleBackColor = True
        '
        'chkAttr2Note
        '
        Me.chkAttr2Note.AutoSize = True
        Me.chkAttr2Note.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAttr2Note.Location = New System.Drawing.Point(232, 128)
        Me.chkAttr2Note.Name = "chkAttr2Note"
        Me.chkAttr2Note.Size = New System.Drawing.Size(244, 17)
        Me.chkAttr2Note.TabIndex = 13
        Me.chkAttr2Note.Text = """1 INDI/FAM Tag xxx"" > ""1 Tag.2 NOTE xxx"""
        Me.chkAttr2Note.UseVisualStyleBackColor = True
        '
        'chkNameNnVn
        '
        Me.chkNameNnVn.AutoSize = True
        Me.chkNameNnVn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNameNnVn.Location = New System.Drawing.Point(232, 16)
        Me.chkNameNnVn.Name = "chkNameNnVn"
        Me.chkNameNnVn.Size = New System.Drawing.Size(205, 17)
        Me.chkNameNnVn.TabIndex = 7
        Me.chkNameNnVn.Text = """NAME /N1/N2"" > ""NAME N2 /N1/"""
        Me.chkNameNnVn.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNameNnVn.UseVisualStyleBackColor = True
        '
        'chkAddrNote2Cont
        '
        Me.chkAddrNote2Cont.AutoSize = True
        Me.chkAddrNote2Cont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddrNote2Cont.Location = New System.Drawing.Point(232, 112)
        Me.chkAddrNote2Cont.Name = "chkAddrNote2Cont"
        Me.chkAddrNote2Cont.Size = New System.Drawing.Size(186, 17)
        Me.chkAddrNote2Cont.TabIndex = 12
        Me.chkAddrNote2Cont.Text = """ADDR.NOTE"" > ""ADDR.CONT"""
        Me.chkAddrNote2Cont.UseVisualStyleBackColor = True
        '
        'chkCaus
        '
        Me.chkCaus.AutoSize = True
        Me.chkCaus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCaus.Location = New System.Drawing.Point(8, 80)
        Me.chkCaus.Name = "chkCaus"
        Me.chkCaus.Size = New System.Drawing.Size(194, 17)
        Me.chkCaus.TabIndex = 4
        Me.chkCaus.Text = """1 CAUS"" > ""1 DEAT"" + ""2 CAUS"""
        Me.chkCaus.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkCaus.UseVisualStyleBackColor = True
        '
        'tabStrukOpt5
        '
        Me.tabStrukOpt5.BackColor = System.Drawing.SystemColors.Control
        Me.tabStrukOpt5.Controls.Add(Me.grpOptStrukt5)
        Me.tabStrukOpt5.Location = New System.Drawing.Point(4, 40)
        Me.tabStrukOpt5.Name = "tabStrukOpt5"
        Me.tabStrukOpt5.Size = New System.Drawing.Size(550, 318)
        Me.tabStrukOpt5.TabIndex = 9
        Me.tabStrukOpt5.Text = "Strukturen (5)"
        '
        'grpOptStrukt5
        '
        Me.grpOptStrukt5.Controls.Add(Me.cmdStrOptAus5)
        Me.grpOptStrukt5.Controls.Add(Me.lblStrukExp5)
        Me.grpOptStrukt5.Controls.Add(Me.grpSopt61)
        Me.grpOptStrukt5.Controls.Add(Me.grpSopt62)
        Me.grpOptStrukt5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptStrukt5.Location = New System.Drawing.Point(10, 8)
        Me.grpOptStrukt5.Name = "grpOptStrukt5"
        Me.grpOptStrukt5.Size = New System.Drawing.Size(528, 302)
        Me.grpOptStrukt5.TabIndex = 0
        Me.grpOptStrukt5.TabStop = False
        Me.grpOptStrukt5.Text = "Strukturänderungen - Gruppe 6"
        '
        'cmdStrOptAus5
        '
        Me.cmdStrOptAus5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStrOptAus5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrOptAus5.Image = CType(resources.GetObject("cmdStrOptAus5.Image"), System.Drawing.Image)
        Me.cmdStrOptAus5.Location = New System.Drawing.Point(501, 12)
        Me.cmdStrOptAus5.Name = "cmdStrOptAus5"
        Me.cmdStrOptAus5.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdStrOptAus5.TabIndex = 34
        '
        'lblStrukExp5
        '
        Me.lblStrukExp5.AutoSize = True
        Me.lblStrukExp5.ForeColor = System.Drawing.Color.Red
        Me.lblStrukExp5.Location = New System.Drawing.Point(8, 16)
        Me.lblStrukExp5.Name = "lblStrukExp5"
        Me.lblStrukExp5.Size = New System.Drawing.Size(179, 13)
        Me.lblStrukExp5.TabIndex = 33
        Me.lblStrukExp5.Text = "Auswahl der zu ändernden Optionen"
        '
        'grpSopt61
        '
        Me.grpSopt61.Controls.Add(Me.chkLines255)
        Me.grpSopt61.Controls.Add(Me.chkTag2Con)
        Me.grpSopt61.Controls.Add(Me.chkEntity2Char)
        Me.grpSopt61.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt61.Location = New System.Drawing.Point(10, 32)
        Me.grpSopt61.Name = "grpSopt61"
        Me.grpSopt61.Size = New System.Drawing.Size(236, 158)
        Me.grpSopt61.TabIndex = 1
        Me.grpSopt61.TabStop = False
        Me.grpSopt61.Text = "Gruppe 6.1"
        '
        'chkLines255
        '
        Me.chkLines255.AutoSize = True
        Me.chkLines255.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLines255.Location = New System.Drawing.Point(8, 61)
        Me.chkLines255.Name = "chkLines255"
        Me.chkLines255.Size = New System.Drawing.Size(146, 17)
        Me.chkLines255.TabIndex = 1
        Me.chkLines255.Text = "teile Zeilen >255 Zeichen"
        Me.chkLines255.UseVisualStyleBackColor = True
        '
        'chkEntity2Char
        '
        Me.chkEntity2Char.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkEntity2Char.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEntity2Char.Location = New System.Drawing.Point(8, 32)
        Me.chkEntity2Char.Name = "chkEntity2Char"
        Me.chkEntity2Char.Size = New System.Drawing.Size(227, 32)
        Me.chkEntity2Char.TabIndex = 0
        Me.chkEntity2Char.Text = "Ändere HTML Entitäten > Unicodezeichen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und verknüpfe CONC m" &
    "it Vorzeile"
        Me.chkEntity2Char.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkEntity2Char.UseVisualStyleBackColor = True
        '
        'grpSopt62
        '
        Me.grpSopt62.Controls.Add(Me.chkSZchange)
        Me.grpSopt62.Controls.Add(Me.chkNachnameN)
        Me.grpSopt62.Controls.Add(Me.chkNachnameG)
        Me.grpSopt62.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt62.Location = New System.Drawing.Point(254, 32)
        Me.grpSopt62.Name = "grpSopt62"
        Me.grpSopt62.Size = New System.Drawing.Size(264, 158)
        Me.grpSopt62.TabIndex = 0
        Me.grpSopt62.TabStop = False
        Me.grpSopt62.Text = "Gruppe 6.2"
        '
        'chkSZchange
        '
        Me.chkSZchange.AutoSize = True
        Me.chkSZchange.Enabled = False
        Me.chkSZchange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSZchange.Location = New System.Drawing.Point(30, 33)
        Me.chkSZchange.Name = "chkSZchange"
        Me.chkSZchange.Size = New System.Drawing.Size(137, 17)
        Me.chkSZchange.TabIndex = 1
        Me.chkSZchange.Text = """ß"" in ""SS"" umwandeln"
        Me.chkSZchange.UseVisualStyleBackColor = True
        '
        'chkNachnameN
        '
        Me.chkNachnameN.AutoSize = True
        Me.chkNachnameN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNachnameN.Location = New System.Drawing.Point(8, 52)
        Me.chkNachnameN.Name = "chkNachnameN"
        Me.chkNachnameN.Size = New System.Drawing.Size(145, 17)
        Me.chkNachnameN.TabIndex = 2
        Me.chkNachnameN.Text = "Nachname in Normalform"
        Me.chkNachnameN.UseVisualStyleBackColor = True
        '
        'chkNachnameG
        '
        Me.chkNachnameG.AutoSize = True
        Me.chkNachnameG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNachnameG.Location = New System.Drawing.Point(8, 16)
        Me.chkNachnameG.Name = "chkNachnameG"
        Me.chkNachnameG.Size = New System.Drawing.Size(176, 17)
        Me.chkNachnameG.TabIndex = 0
        Me.chkNachnameG.Text = "Nachname in GROSSSCHRIFT"
        Me.chkNachnameG.UseVisualStyleBackColor = True
        '
        'tabStrukOpt6
        '
        Me.tabStrukOpt6.BackColor = System.Drawing.SystemColors.Control
        Me.tabStrukOpt6.Controls.Add(Me.grpOptStrukt6)
        Me.tabStrukOpt6.Location = New System.Drawing.Point(4, 40)
        Me.tabStrukOpt6.Name = "tabStrukOpt6"
        Me.tabStrukOpt6.Size = New System.Drawing.Size(550, 318)
        Me.tabStrukOpt6.TabIndex = 12
        Me.tabStrukOpt6.Text = " Strukturen (6)  "
        '
        'grpOptStrukt6
        '
        Me.grpOptStrukt6.Controls.Add(Me.grpSopt81)
        Me.grpOptStrukt6.Controls.Add(Me.cmdStrOptAus6)
        Me.grpOptStrukt6.Controls.Add(Me.lblStrukExp6)
        Me.grpOptStrukt6.Controls.Add(Me.grpSopt71)
        Me.grpOptStrukt6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptStrukt6.Location = New System.Drawing.Point(10, 8)
        Me.grpOptStrukt6.Name = "grpOptStrukt6"
        Me.grpOptStrukt6.Size = New System.Drawing.Size(528, 302)
        Me.grpOptStrukt6.TabIndex = 0
        Me.grpOptStrukt6.TabStop = False
        Me.grpOptStrukt6.Text = "Strukturänderungen - Gruppe 7 + 8"
        '
        'grpSopt81
        '
        Me.grpSopt81.Controls.Add(Me.chkEmptyRec)
        Me.grpSopt81.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt81.Location = New System.Drawing.Point(282, 32)
        Me.grpSopt81.Name = "grpSopt81"
        Me.grpSopt81.Size = New System.Drawing.Size(236, iMaxAdd)
        Me.grpSopt81.TabIndex = 35
        Me.grpSopt81.TabStop = False
        Me.grpSopt81.Text = "Gruppe 8.1"
        '
        'chkEmptyRec
        '
        Me.chkEmptyRec.AutoSize = True
        Me.chkEmptyRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmptyRec.Location = New System.Drawing.Point(8, 16)
        Me.chkEmptyRec.Name = "chkEmptyRec"
        Me.chkEmptyRec.Size = New System.Drawing.Size(149, 17)
        Me.chkEmptyRec.TabIndex = 0
        Me.chkEmptyRec.Text = "Entferne leere Datensätze"
        Me.chkEmptyRec.UseVisualStyleBackColor = True
        '
        'cmdStrOptAus6
        '
        Me.cmdStrOptAus6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStrOptAus6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrOptAus6.Image = CType(resources.GetObject("cmdStrOptAus6.Image"), System.Drawing.Image)
        Me.cmdStrOptAus6.Location = New System.Drawing.Point(501, 12)
        Me.cmdStrOptAus6.Name = "cmdStrOptAus6"
        Me.cmdStrOptAus6.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdStrOptAus6.TabIndex = 36
        '
        'lblStrukExp6
        '
        Me.lblStrukExp6.AutoSize = True
        Me.lblStrukExp6.ForeColor = System.Drawing.Color.Red
        Me.lblStrukExp6.Location = New System.Drawing.Point(8, 16)
        Me.lblStrukExp6.Name = "lblStrukExp6"
        Me.lblStrukExp6.Size = New System.Drawing.Size(179, 13)
        Me.lblStrukExp6.TabIndex = 35
        Me.lblStrukExp6.Text = "Auswahl der zu ändernden Optionen"
        '
        'grpSopt71
        '
        Me.grpSopt71.Controls.Add(Me.pnlRefnDel)
        Me.grpSopt71.Controls.Add(Me.lblSopt62)
        Me.grpSopt71.Controls.Add(Me.chkObjeId2Refn)
        Me.grpSopt71.Controls.Add(Me.chkRepoId2Refn)
        Me.grpSopt71.Controls.Add(Me.chkSourId2Refn)
        Me.grpSopt71.Controls.Add(Me.chkNoteId2Refn)
        Me.grpSopt71.Controls.Add(Me.chkFamId2Refn)
        Me.grpSopt71.Controls.Add(Me.chkIndiId2Refn)
        Me.grpSopt71.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt71.Location = New System.Drawing.Point(10, 32)
        Me.grpSopt71.Name = "grpSopt71"
        Me.grpSopt71.Size = New System.Drawing.Size(264, 158)
        Me.grpSopt71.TabIndex = 2
        Me.grpSopt71.TabStop = False
        Me.grpSopt71.Text = "Gruppe 7.1"
        '
        'pnlRefnDel
        '
        Me.pnlRefnDel.Controls.Add(Me.cmbRefnCreat)
        Me.pnlRefnDel.Controls.Add(Me.lblRefnCreat)
        Me.pnlRefnDel.Controls.Add(Me.chkRefnDelId)
        Me.pnlRefnDel.Controls.Add(Me.chkRefnCreat)
        Me.pnlRefnDel.Controls.Add(Me.chkRefnDelAll)
        Me.pnlRefnDel.Enabled = False
        Me.pnlRefnDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlRefnDel.Location = New System.Drawing.Point(10, 69)
        Me.pnlRefnDel.Name = "pnlRefnDel"
        Me.pnlRefnDel.Size = New System.Drawing.Size(252, 81)
        Me.pnlRefnDel.TabIndex = 8
        '
        'cmbRefnCreat
        '
        Me.cmbRefnCreat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRefnCreat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRefnCreat.Items.AddRange(New Object() {"1 REFN Xnn", "1 IDNO Xnn"})
        Me.cmbRefnCreat.Location = New System.Drawing.Point(60, 1)
        Me.cmbRefnCreat.Name = "cmbRefnCreat"
        Me.cmbRefnCreat.Size = New System.Drawing.Size(86, 21)
        Me.cmbRefnCreat.TabIndex = 9
        '
        'lblRefnCreat
        '
        Me.lblRefnCreat.AutoSize = True
        Me.lblRefnCreat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRefnCreat.Location = New System.Drawing.Point(17, 24)
        Me.lblRefnCreat.Name = "lblRefnCreat"
        Me.lblRefnCreat.Size = New System.Drawing.Size(220, 13)
        Me.lblRefnCreat.TabIndex = 10
        Me.lblRefnCreat.Text = "aus ""0 @Xnn@ XXX""  -> Xxx = Datensatz-Nr"
        '
        'chkRefnDelId
        '
        Me.chkRefnDelId.AutoSize = True
        Me.chkRefnDelId.Checked = True
        Me.chkRefnDelId.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRefnDelId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRefnDelId.Location = New System.Drawing.Point(1, 63)
        Me.chkRefnDelId.Name = "chkRefnDelId"
        Me.chkRefnDelId.Size = New System.Drawing.Size(245, 17)
        Me.chkRefnDelId.TabIndex = 8
        Me.chkRefnDelId.Text = "Lösche ""1 REFN/IDNO Xnn"" mit Datensatz-Id"
        Me.chkRefnDelId.UseVisualStyleBackColor = True
        '
        'chkRefnCreat
        '
        Me.chkRefnCreat.AutoSize = True
        Me.chkRefnCreat.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkRefnCreat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRefnCreat.Location = New System.Drawing.Point(1, 3)
        Me.chkRefnCreat.Name = "chkRefnCreat"
        Me.chkRefnCreat.Size = New System.Drawing.Size(60, 17)
        Me.chkRefnCreat.TabIndex = 7
        Me.chkRefnCreat.Text = "Erstelle"
        Me.chkRefnCreat.UseVisualStyleBackColor = True
        '
        'chkRefnDelAll
        '
        Me.chkRefnDelAll.AutoSize = True
        Me.chkRefnDelAll.Enabled = False
        Me.chkRefnDelAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRefnDelAll.Location = New System.Drawing.Point(9, 42)
        Me.chkRefnDelAll.Name = "chkRefnDelAll"
        Me.chkRefnDelAll.Size = New System.Drawing.Size(242, 17)
        Me.chkRefnDelAll.TabIndex = 7
        Me.chkRefnDelAll.Text = "Lösche erst alle bestehende ""1 REFN/IDNO"""
        Me.chkRefnDelAll.UseVisualStyleBackColor = True
        '
        'lblSopt62
        '
        Me.lblSopt62.AutoSize = True
        Me.lblSopt62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSopt62.Location = New System.Drawing.Point(6, 16)
        Me.lblSopt62.Name = "lblSopt62"
        Me.lblSopt62.Size = New System.Drawing.Size(231, 13)
        Me.lblSopt62.TabIndex = 6
        Me.lblSopt62.Text = "Für nachfolgend selektierte Datensatz Typen ..."
        '
        'chkObjeId2Refn
        '
        Me.chkObjeId2Refn.AutoSize = True
        Me.chkObjeId2Refn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkObjeId2Refn.Location = New System.Drawing.Point(86, 49)
        Me.chkObjeId2Refn.Name = "chkObjeId2Refn"
        Me.chkObjeId2Refn.Size = New System.Drawing.Size(53, 17)
        Me.chkObjeId2Refn.TabIndex = 1
        Me.chkObjeId2Refn.Text = "OBJE"
        Me.chkObjeId2Refn.UseVisualStyleBackColor = True
        '
        'chkRepoId2Refn
        '
        Me.chkRepoId2Refn.AutoSize = True
        Me.chkRepoId2Refn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRepoId2Refn.Location = New System.Drawing.Point(164, 49)
        Me.chkRepoId2Refn.Name = "chkRepoId2Refn"
        Me.chkRepoId2Refn.Size = New System.Drawing.Size(56, 17)
        Me.chkRepoId2Refn.TabIndex = 0
        Me.chkRepoId2Refn.Text = "REPO"
        Me.chkRepoId2Refn.UseVisualStyleBackColor = True
        '
        'chkSourId2Refn
        '
        Me.chkSourId2Refn.AutoSize = True
        Me.chkSourId2Refn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSourId2Refn.Location = New System.Drawing.Point(86, 32)
        Me.chkSourId2Refn.Name = "chkSourId2Refn"
        Me.chkSourId2Refn.Size = New System.Drawing.Size(57, 17)
        Me.chkSourId2Refn.TabIndex = 1
        Me.chkSourId2Refn.Text = "SOUR"
        Me.chkSourId2Refn.UseVisualStyleBackColor = True
        '
        'chkNoteId2Refn
        '
        Me.chkNoteId2Refn.AutoSize = True
        Me.chkNoteId2Refn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteId2Refn.Location = New System.Drawing.Point(164, 32)
        Me.chkNoteId2Refn.Name = "chkNoteId2Refn"
        Me.chkNoteId2Refn.Size = New System.Drawing.Size(98, 17)
        Me.chkNoteId2Refn.TabIndex = 0
        Me.chkNoteId2Refn.Text = "SNOTE/NOTE"
        Me.chkNoteId2Refn.UseVisualStyleBackColor = True
        '
        'chkFamId2Refn
        '
        Me.chkFamId2Refn.AutoSize = True
        Me.chkFamId2Refn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFamId2Refn.Location = New System.Drawing.Point(18, 49)
        Me.chkFamId2Refn.Name = "chkFamId2Refn"
        Me.chkFamId2Refn.Size = New System.Drawing.Size(48, 17)
        Me.chkFamId2Refn.TabIndex = 1
        Me.chkFamId2Refn.Text = "FAM"
        Me.chkFamId2Refn.UseVisualStyleBackColor = True
        '
        'chkIndiId2Refn
        '
        Me.chkIndiId2Refn.AutoSize = True
        Me.chkIndiId2Refn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIndiId2Refn.Location = New System.Drawing.Point(18, 32)
        Me.chkIndiId2Refn.Name = "chkIndiId2Refn"
        Me.chkIndiId2Refn.Size = New System.Drawing.Size(48, 17)
        Me.chkIndiId2Refn.TabIndex = 0
        Me.chkIndiId2Refn.Text = "INDI"
        Me.chkIndiId2Refn.UseVisualStyleBackColor = True
        '
        'tabStrukDat
        '
        Me.tabStrukDat.BackColor = System.Drawing.SystemColors.Control
        Me.tabStrukDat.Controls.Add(Me.grpSopt31)
        Me.tabStrukDat.Controls.Add(Me.cmdStrOptAusD)
        Me.tabStrukDat.Controls.Add(Me.lblStrukExpD)
        Me.tabStrukDat.Controls.Add(Me.grpSopt33)
        Me.tabStrukDat.Location = New System.Drawing.Point(4, 40)
        Me.tabStrukDat.Name = "tabStrukDat"
        Me.tabStrukDat.Size = New System.Drawing.Size(550, 318)
        Me.tabStrukDat.TabIndex = 10
        Me.tabStrukDat.Text = "Datum Struktur"
        '
        'grpSopt31
        '
        Me.grpSopt31.Controls.Add(Me.chkDatMonD)
        Me.grpSopt31.Controls.Add(Me.chkDateVorD)
        Me.grpSopt31.Controls.Add(Me.lblDateMon)
        Me.grpSopt31.Controls.Add(Me.chkDateMonE)
        Me.grpSopt31.Controls.Add(Me.chkDateMonD)
        Me.grpSopt31.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt31.Location = New System.Drawing.Point(10, 24)
        Me.grpSopt31.Name = "grpSopt31"
        Me.grpSopt31.Size = New System.Drawing.Size(528, 56)
        Me.grpSopt31.TabIndex = 78
        Me.grpSopt31.TabStop = False
        Me.grpSopt31.Text = "Gruppe 3.1"
        '
        'chkDatMonD
        '
        Me.chkDatMonD.AutoSize = True
        Me.chkDatMonD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDatMonD.Location = New System.Drawing.Point(265, 32)
        Me.chkDatMonD.Name = "chkDatMonD"
        Me.chkDatMonD.Size = New System.Drawing.Size(216, 17)
        Me.chkDatMonD.TabIndex = 18
        Me.chkDatMonD.Text = "Deutsche Monatskürzel > Gedcom Form"
        Me.chkDatMonD.UseVisualStyleBackColor = True
        '
        'cmdStrOptAusD
        '
        Me.cmdStrOptAusD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrOptAusD.Image = CType(resources.GetObject("cmdStrOptAusD.Image"), System.Drawing.Image)
        Me.cmdStrOptAusD.Location = New System.Drawing.Point(520, 5)
        Me.cmdStrOptAusD.Name = "cmdStrOptAusD"
        Me.cmdStrOptAusD.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdStrOptAusD.TabIndex = 0
        '
        'lblStrukExpD
        '
        Me.lblStrukExpD.AutoSize = True
        Me.lblStrukExpD.ForeColor = System.Drawing.Color.Red
        Me.lblStrukExpD.Location = New System.Drawing.Point(12, 8)
        Me.lblStrukExpD.Name = "lblStrukExpD"
        Me.lblStrukExpD.Size = New System.Drawing.Size(185, 13)
        Me.lblStrukExpD.TabIndex = 77
        Me.lblStrukExpD.Text = "Auswahl der zu ändernden Strukturen"
        '
        'tabTextOpt
        '
        Me.tabTextOpt.BackColor = System.Drawing.SystemColors.Control
        Me.tabTextOpt.Controls.Add(Me.grpOptText)
        Me.tabTextOpt.Location = New System.Drawing.Point(4, 40)
        Me.tabTextOpt.Name = "tabTextOpt"
        Me.tabTextOpt.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTextOpt.Size = New System.Drawing.Size(550, 318)
        Me.tabTextOpt.TabIndex = 2
        Me.tabTextOpt.Text = "Text Optionen"
        '
        'tabTextDef
        '
        Me.tabTextDef.BackColor = System.Drawing.SystemColors.Control
        Me.tabTextDef.Controls.Add(Me.grpDatFeld)
        Me.tabTextDef.Controls.Add(Me.grpText)
        Me.tabTextDef.Location = New System.Drawing.Point(4, 40)
        Me.tabTextDef.Name = "tabTextDef"
        Me.tabTextDef.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTextDef.Size = New System.Drawing.Size(550, 318)
        Me.tabTextDef.TabIndex = 1
        Me.tabTextDef.Text = "Text Definitionen"
        '
        'grpDatFeld
        '
        Me.grpDatFeld.Controls.Add(Me.lblNamExp6)
        Me.grpDatFeld.Controls.Add(Me.lblSplitLine1)
        Me.grpDatFeld.Controls.Add(Me.lblSplitLine2)
        Me.grpDatFeld.Controls.Add(Me.txtNam3)
        Me.grpDatFeld.Controls.Add(Me.txtNam2)
        Me.grpDatFeld.Controls.Add(Me.lblNamBlockText1)
        Me.grpDatFeld.Controls.Add(Me.lblNamBlockText2)
        Me.grpDatFeld.Controls.Add(Me.cmdLoeText)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp5)
        Me.grpDatFeld.Controls.Add(Me.SortFirstButton)
        Me.grpDatFeld.Controls.Add(Me.SortUpButton)
        Me.grpDatFeld.Controls.Add(Me.SortDownButton)
        Me.grpDatFeld.Controls.Add(Me.cmdSrtLst)
        Me.grpDatFeld.Controls.Add(Me.cmdLstLoe)
        Me.grpDatFeld.Controls.Add(Me.cmdLb2In)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp3)
        Me.grpDatFeld.Controls.Add(Me.NameLabel2)
        Me.grpDatFeld.Controls.Add(Me.cmdIn2Lb)
        Me.grpDatFeld.Controls.Add(Me.txtNam1)
        Me.grpDatFeld.Controls.Add(Me.cmdLoeGrp)
        Me.grpDatFeld.Controls.Add(Me.cmdDatFeldEinAus)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp2)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp1)
        Me.grpDatFeld.Controls.Add(Me.NameLabel1)
        Me.grpDatFeld.Controls.Add(Me.EliminateLabel)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp4)
        Me.grpDatFeld.Controls.Add(Me.lstTextDef)
        Me.grpDatFeld.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDatFeld.Location = New System.Drawing.Point(10, 54)
        Me.grpDatFeld.Name = "grpDatFeld"
        Me.grpDatFeld.Size = New System.Drawing.Size(528, 256)
        Me.grpDatFeld.TabIndex = 1
        Me.grpDatFeld.TabStop = False
        Me.grpDatFeld.Text = "Textdefinitionen für gewählte Textgruppe"
        '
        'lblNamExp6
        '
        Me.lblNamExp6.Location = New System.Drawing.Point(320, 42)
        Me.lblNamExp6.Name = "lblNamExp6"
        Me.lblNamExp6.Size = New System.Drawing.Size(204, 146)
        Me.lblNamExp6.TabIndex = 284
        Me.lblNamExp6.Text = resources.GetString("lblNamExp6.Text")
        '
        'lblSplitLine1
        '
        Me.lblSplitLine1.AutoSize = True
        Me.lblSplitLine1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplitLine1.Location = New System.Drawing.Point(296, 208)
        Me.lblSplitLine1.Name = "lblSplitLine1"
        Me.lblSplitLine1.Size = New System.Drawing.Size(16, 13)
        Me.lblSplitLine1.TabIndex = 283
        Me.lblSplitLine1.Text = "1:"
        Me.lblSplitLine1.Visible = False
        '
        'lblSplitLine2
        '
        Me.lblSplitLine2.AutoSize = True
        Me.lblSplitLine2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplitLine2.Location = New System.Drawing.Point(296, 227)
        Me.lblSplitLine2.Name = "lblSplitLine2"
        Me.lblSplitLine2.Size = New System.Drawing.Size(16, 13)
        Me.lblSplitLine2.TabIndex = 283
        Me.lblSplitLine2.Text = "2:"
        Me.lblSplitLine2.Visible = False
        '
        'txtNam3
        '
        Me.txtNam3.Location = New System.Drawing.Point(312, 224)
        Me.txtNam3.Name = "txtNam3"
        Me.txtNam3.Size = New System.Drawing.Size(204, iCntTxt)
        Me.txtNam3.TabIndex = 282
        Me.txtNam3.Visible = False
        '
        'txtNam2
        '
        Me.txtNam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNam2.Location = New System.Drawing.Point(354, 74)
        Me.txtNam2.Name = "txtNam2"
        Me.txtNam2.Size = New System.Drawing.Size(154, iCntTxt)
        Me.txtNam2.TabIndex = 1
        '
        'lblNamBlockText1
        '
        Me.lblNamBlockText1.AutoSize = True
        Me.lblNamBlockText1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamBlockText1.Location = New System.Drawing.Point(6, 208)
        Me.lblNamBlockText1.Name = "lblNamBlockText1"
        Me.lblNamBlockText1.Size = New System.Drawing.Size(93, 13)
        Me.lblNamBlockText1.TabIndex = 281
        Me.lblNamBlockText1.Text = "Stufe-Nr Start-Tag"
        '
        'lblNamBlockText2
        '
        Me.lblNamBlockText2.AutoSize = True
        Me.lblNamBlockText2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamBlockText2.Location = New System.Drawing.Point(170, 208)
        Me.lblNamBlockText2.Name = "lblNamBlockText2"
        Me.lblNamBlockText2.Size = New System.Drawing.Size(202, 13)
        Me.lblNamBlockText2.TabIndex = 281
        Me.lblNamBlockText2.Text = "Stufe-Nr Prüf-Tag Text [mit Jokerzeichen]"
        '
        'cmdLoeText
        '
        Me.cmdLoeText.CausesValidation = False
        Me.cmdLoeText.Image = CType(resources.GetObject("cmdLoeText.Image"), System.Drawing.Image)
        Me.cmdLoeText.Location = New System.Drawing.Point(490, 31)
        Me.cmdLoeText.Name = "cmdLoeText"
        Me.cmdLoeText.Size = New System.Drawing.Size(17, 17)
        Me.cmdLoeText.TabIndex = 280
        '
        'lblNamExp5
        '
        Me.lblNamExp5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamExp5.Location = New System.Drawing.Point(296, 204)
        Me.lblNamExp5.Name = "lblNamExp5"
        Me.lblNamExp5.Size = New System.Drawing.Size(228, 42)
        Me.lblNamExp5.TabIndex = 264
        Me.lblNamExp5.Text = """%"" an 1. Stelle von ""Alter_Text"" prüft nur Text-Anfang" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tes" &
    "t"
        '
        'SortFirstButton
        '
        Me.SortFirstButton.CausesValidation = False
        Me.SortFirstButton.Image = CType(resources.GetObject("cmdSrtFst.Image"), System.Drawing.Image)
        Me.SortFirstButton.Location = New System.Drawing.Point(260, 159)
        Me.SortFirstButton.Name = "cmdSrtFst"
        Me.SortFirstButton.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.SortFirstButton.TabIndex = 5
        '
        'SortUpButton
        '
        Me.SortUpButton.CausesValidation = False
        Me.SortUpButton.Image = CType(resources.GetObject("cmdSrtUp.Image"), System.Drawing.Image)
        Me.SortUpButton.Location = New System.Drawing.Point(260, 176)
        Me.SortUpButton.Name = "cmdSrtUp"
        Me.SortUpButton.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.SortUpButton.TabIndex = 6
        '
        'SortDownButton
        '
        Me.SortDownButton.CausesValidation = False
        Me.SortDownButton.Image = CType(resources.GetObject("cmdSrtDwn.Image"), System.Drawing.Image)
        Me.SortDownButton.Location = New System.Drawing.Point(260, 193)
        Me.SortDownButton.Name = "cmdSrtDwn"
        Me.SortDownButton.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.SortDownButton.TabIndex = 7
        '
        'cmdSrtLst
        '
        Me.cmdSrtLst.CausesValidation = False
        Me.cmdSrtLst.Image = CType(resources.GetObject("cmdSrtLst.Image"), System.Drawing.Image)
        Me.cmdSrtLst.Location = New System.Drawing.Point(260, 210)
        Me.cmdSrtLst.Name = "cmdSrtLst"
        Me.cmdSrtLst.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdSrtLst.TabIndex = 8
        Me.cmdSrtLst.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cmdLstLoe
        '
        Me.cmdLstLoe.CausesValidation = False
        Me.cmdLstLoe.Image = CType(resources.GetObject("cmdLstLoe.Image"), System.Drawing.Image)
        Me.cmdLstLoe.Location = New System.Drawing.Point(260, 138)
        Me.cmdLstLoe.Name = "cmdLstLoe"
        Me.cmdLstLoe.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdLstLoe.TabIndex = 4
        '
        'cmdLb2In
        '
        Me.cmdLb2In.CausesValidation = False
        Me.cmdLb2In.Image = CType(resources.GetObject("cmdLb2In.Image"), System.Drawing.Image)
        Me.cmdLb2In.Location = New System.Drawing.Point(260, 120)
        Me.cmdLb2In.Name = "cmdLb2In"
        Me.cmdLb2In.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdLb2In.TabIndex = 3
        '
        'lblNamExp3
        '
        Me.lblNamExp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamExp3.Location = New System.Drawing.Point(296, 14)
        Me.lblNamExp3.Name = "lblNamExp3"
        Me.lblNamExp3.Size = New System.Drawing.Size(228, 28)
        Me.lblNamExp3.TabIndex = 262
        Me.lblNamExp3.Text = "Ein markierter Eintrag in Listbox kann zur Änderung verschoben werden"
        '
        'NameLabel2
        '
        Me.NameLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NameLabel2.Location = New System.Drawing.Point(261, 77)
        Me.NameLabel2.Name = "lblNam2"
        Me.NameLabel2.Size = New System.Drawing.Size(90, 16)
        Me.NameLabel2.TabIndex = 260
        Me.NameLabel2.Text = "Neuer_Text:"
        Me.NameLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdIn2Lb
        '
        Me.cmdIn2Lb.CausesValidation = False
        Me.cmdIn2Lb.Image = CType(resources.GetObject("cmdIn2Lb.Image"), System.Drawing.Image)
        Me.cmdIn2Lb.Location = New System.Drawing.Point(260, 102)
        Me.cmdIn2Lb.Name = "cmdIn2Lb"
        Me.cmdIn2Lb.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdIn2Lb.TabIndex = 2
        '
        'txtNam1
        '
        Me.txtNam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNam1.Location = New System.Drawing.Point(354, 51)
        Me.txtNam1.Name = "txtNam1"
        Me.txtNam1.Size = New System.Drawing.Size(154, iCntTxt)
        Me.txtNam1.TabIndex = 0
        '
        'cmdLoeGrp
        '
        Me.cmdLoeGrp.Image = CType(resources.GetObject("cmdLoeGrp.Image"), System.Drawing.Image)
        Me.cmdLoeGrp.Location = New System.Drawing.Point(231, 13)
        Me.cmdLoeGrp.Name = "cmdLoeGrp"
        Me.cmdLoeGrp.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdLoeGrp.TabIndex = 4
        '
        'cmdDatFeldEinAus
        '
        Me.cmdDatFeldEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDatFeldEinAus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDatFeldEinAus.Location = New System.Drawing.Point(486, 259)
        Me.cmdDatFeldEinAus.Name = "cmdDatFeldEinAus"
        Me.cmdDatFeldEinAus.Size = New System.Drawing.Size(56, iCntTxt)
        Me.cmdDatFeldEinAus.TabIndex = 18
        Me.cmdDatFeldEinAus.Text = "&ein/aus"
        '
        'lblNamExp2
        '
        Me.lblNamExp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamExp2.Location = New System.Drawing.Point(296, 104)
        Me.lblNamExp2.Name = "lblNamExp2"
        Me.lblNamExp2.Size = New System.Drawing.Size(228, 40)
        Me.lblNamExp2.TabIndex = 257
    End Sub

End Class
