Partial Class GedVal
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedVal))
        Me.grpDataOut.Controls.Add(Me.pnlDelList)
        Me.grpDataOut.Controls.Add(Me.lblDataOut)
        Me.grpDataOut.Controls.Add(Me.lstDataOut)
        Me.grpDataOut.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDataOut.Location = New System.Drawing.Point(11, 123)
        Me.grpDataOut.Name = "grpDataOut"
        Me.grpDataOut.Size = New System.Drawing.Size(718, 265)
        Me.grpDataOut.TabIndex = 13
        Me.grpDataOut.TabStop = False
        Me.grpDataOut.Text = "Inhalt der %1 Datei"
        '
        'cmdExplFc
        '
        Me.cmdExplFc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExplFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExplFc.ForeColor = System.Drawing.Color.Salmon
        Me.cmdExplFc.Location = New System.Drawing.Point(698, 38)
        Me.cmdExplFc.Name = "cmdExplFc"
        Me.cmdExplFc.Size = New System.Drawing.Size(19, 19)
        Me.cmdExplFc.TabIndex = 71
        Me.cmdExplFc.Text = "?"
        Me.cmdExplFc.UseVisualStyleBackColor = True
        '
        'pnlDelList
        '
        Me.pnlDelList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDelList.Controls.Add(Me.pnlDelFC)
        Me.pnlDelList.Controls.Add(Me.cmdDelData)
        Me.pnlDelList.Controls.Add(Me.cmdDelRec)
        Me.pnlDelList.Controls.Add(Me.lblDelList)
        Me.pnlDelList.Location = New System.Drawing.Point(200, 10)
        Me.pnlDelList.Name = "pnlDelList"
        Me.pnlDelList.Size = New System.Drawing.Size(505, 26)
        Me.pnlDelList.TabIndex = 32
        '
        'pnlDelFC
        '
        Me.pnlDelFC.Controls.Add(Me.nudDelFC)
        Me.pnlDelFC.Controls.Add(Me.cmdDelFc)
        Me.pnlDelFC.Enabled = False
        Me.pnlDelFC.Location = New System.Drawing.Point(321, 1)
        Me.pnlDelFC.Name = "pnlDelFC"
        Me.pnlDelFC.Size = New System.Drawing.Size(184, 24)
        Me.pnlDelFC.TabIndex = 30
        '
        'nudDelFC
        '
        Me.nudDelFC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudDelFC.Location = New System.Drawing.Point(142, 2)
        Me.nudDelFC.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudDelFC.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudDelFC.Name = "nudDelFC"
        Me.nudDelFC.Size = New System.Drawing.Size(34, 20)
        Me.nudDelFC.TabIndex = 1
        Me.nudDelFC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudDelFC.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'cmdDelFc
        '
        Me.cmdDelFc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdDelFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelFc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelFc.Location = New System.Drawing.Point(2, 1)
        Me.cmdDelFc.Name = "cmdDelFc"
        Me.cmdDelFc.Size = New System.Drawing.Size(136, 22)
        Me.cmdDelFc.TabIndex = 0
        Me.cmdDelFc.Text = "... gewählten Fehlercode"
        Me.cmdDelFc.UseVisualStyleBackColor = True
        '
        'cmdDelData
        '
        Me.cmdDelData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdDelData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelData.Location = New System.Drawing.Point(99, 2)
        Me.cmdDelData.Name = "cmdDelData"
        Me.cmdDelData.Size = New System.Drawing.Size(78, 22)
        Me.cmdDelData.TabIndex = 0
        Me.cmdDelData.Text = "... alle Daten"
        Me.cmdDelData.UseVisualStyleBackColor = True
        '
        'cmdDelRec
        '
        Me.cmdDelRec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdDelRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelRec.Location = New System.Drawing.Point(186, 2)
        Me.cmdDelRec.Name = "cmdDelRec"
        Me.cmdDelRec.Size = New System.Drawing.Size(128, 22)
        Me.cmdDelRec.TabIndex = 1
        Me.cmdDelRec.Text = "... markierten Datensatz"
        Me.cmdDelRec.UseVisualStyleBackColor = True
        '
        'lblDelList
        '
        Me.lblDelList.AutoSize = True
        Me.lblDelList.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDelList.Location = New System.Drawing.Point(2, 7)
        Me.lblDelList.Name = "lblDelList"
        Me.lblDelList.Size = New System.Drawing.Size(90, 13)
        Me.lblDelList.TabIndex = 31
        Me.lblDelList.Text = "Lösche in Liste ..."
        '
        'lblDataOut
        '
        Me.lblDataOut.AutoSize = True
        Me.lblDataOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataOut.Location = New System.Drawing.Point(14, 18)
        Me.lblDataOut.Name = "lblDataOut"
        Me.lblDataOut.Size = New System.Drawing.Size(111, 13)
        Me.lblDataOut.TabIndex = 5
        Me.lblDataOut.Text = "PrüfCode in Klarschrift"
        '
        'lstDataOut
        '
        Me.lstDataOut.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDataOut.FormattingEnabled = True
        Me.lstDataOut.HorizontalScrollbar = True
        Me.lstDataOut.Location = New System.Drawing.Point(16, 39)
        Me.lstDataOut.Name = "lstDataOut"
        Me.lstDataOut.Size = New System.Drawing.Size(682, 212)
        Me.lstDataOut.TabIndex = 0
        '
        'grpFileKey
        '
        Me.grpFileKey.Controls.Add(Me.rdbFileKey2)
        Me.grpFileKey.Controls.Add(Me.rdbFileKey1)
        Me.grpFileKey.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFileKey.Location = New System.Drawing.Point(551, 8)
        Me.grpFileKey.Name = "grpFileKey"
        Me.grpFileKey.Size = New System.Drawing.Size(178, 55)
        Me.grpFileKey.TabIndex = 11
        Me.grpFileKey.TabStop = False
        Me.grpFileKey.Text = "Speicherschlüssel der Dateien"
        '
        'rdbFileKey2
        '
        Me.rdbFileKey2.AutoSize = True
        Me.rdbFileKey2.Checked = True
        Me.rdbFileKey2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFileKey2.Location = New System.Drawing.Point(8, 34)
        Me.rdbFileKey2.Name = "rdbFileKey2"
        Me.rdbFileKey2.Size = New System.Drawing.Size(144, 17)
        Me.rdbFileKey2.TabIndex = 1
        Me.rdbFileKey2.TabStop = True
        Me.rdbFileKey2.Text = """Name;Datum;Ort"" String"
        Me.rdbFileKey2.UseVisualStyleBackColor = True
        '
        'rdbFileKey1
        '
        Me.rdbFileKey1.AutoSize = True
        Me.rdbFileKey1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFileKey1.Location = New System.Drawing.Point(8, 16)
        Me.rdbFileKey1.Name = "rdbFileKey1"
        Me.rdbFileKey1.Size = New System.Drawing.Size(109, 17)
        Me.rdbFileKey1.TabIndex = 0
        Me.rdbFileKey1.Text = """_UID"" Datenfeld"
        Me.rdbFileKey1.UseVisualStyleBackColor = True
        '
        'lblFileExpl
        '
        Me.lblFileExpl.Location = New System.Drawing.Point(16, 6)
        Me.lblFileExpl.Name = "lblFileExpl"
        Me.lblFileExpl.Size = New System.Drawing.Size(524, 57)
        Me.lblFileExpl.TabIndex = 12
        Me.lblFileExpl.Text = resources.GetString("lblFileExpl.Text")
        '
        'tabOptDate
        '
        Me.tabOptDate.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptDate.Controls.Add(Me.tabDateOpt)
        Me.tabOptDate.Location = New System.Drawing.Point(4, 22)
        Me.tabOptDate.Name = "tabOptDate"
        Me.tabOptDate.Size = New System.Drawing.Size(740, 398)
        Me.tabOptDate.TabIndex = 7
        Me.tabOptDate.Text = "Datum Optionen"
        '
        'tabDateOpt
        '
        Me.tabDateOpt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tabDateOpt.Controls.Add(Me.tabDateStd)
        Me.tabDateOpt.Controls.Add(Me.tabDateSpec)
        Me.tabDateOpt.Controls.Add(Me.tabDateRange)
        Me.tabDateOpt.Controls.Add(Me.tabDateTodo)
        Me.tabDateOpt.Location = New System.Drawing.Point(1, 1)
        Me.tabDateOpt.Name = "tabDateOpt"
        Me.tabDateOpt.SelectedIndex = 0
        Me.tabDateOpt.ShowToolTips = True
        Me.tabDateOpt.Size = New System.Drawing.Size(738, 396)
        Me.tabDateOpt.TabIndex = 3
        '
        'tabDateStd
        '
        Me.tabDateStd.BackColor = System.Drawing.SystemColors.Control
        Me.tabDateStd.Controls.Add(Me.grpDateDef)
        Me.tabDateStd.Controls.Add(Me.lblGenRmrk13)
        Me.tabDateStd.Location = New System.Drawing.Point(4, 22)
        Me.tabDateStd.Name = "tabDateStd"
        Me.tabDateStd.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDateStd.Size = New System.Drawing.Size(730, 370)
        Me.tabDateStd.TabIndex = 0
        Me.tabDateStd.Text = "Standard Optionen"
        '
        'grpDateDef
        '
        Me.grpDateDef.Controls.Add(Me.nudDateBiBiSJ)
        Me.grpDateDef.Controls.Add(Me.chkSkipMoTa)
        Me.grpDateDef.Controls.Add(Me.lblSkipMoTa)
        Me.grpDateDef.Controls.Add(Me.nudDateYearYY)
        Me.grpDateDef.Controls.Add(Me.lblDateBiBiSJ)
        Me.grpDateDef.Controls.Add(Me.chkDateBiBiSJ)
        Me.grpDateDef.Controls.Add(Me.chkSkipVorsatz)
        Me.grpDateDef.Controls.Add(Me.chkSkipBefY)
        Me.grpDateDef.Controls.Add(Me.chkDateYearYY)
        Me.grpDateDef.Controls.Add(Me.chkDateYear)
        Me.grpDateDef.Controls.Add(Me.nudDateBiCh)
        Me.grpDateDef.Controls.Add(Me.nudDateBiMaP)
        Me.grpDateDef.Controls.Add(Me.nudDateBiBiS)
        Me.grpDateDef.Controls.Add(Me.nudDateBiDeF)
        Me.grpDateDef.Controls.Add(Me.nudDateBiBiF)
        Me.grpDateDef.Controls.Add(Me.nudDateMaBi)
        Me.grpDateDef.Controls.Add(Me.nudDateDeBu)
        Me.grpDateDef.Controls.Add(Me.nudDateBiBiM2)
        Me.grpDateDef.Controls.Add(Me.nudDateDeBi)
        Me.grpDateDef.Controls.Add(Me.nudDateBiBiM1)
        Me.grpDateDef.Controls.Add(Me.chkDateDiMa)
        Me.grpDateDef.Controls.Add(Me.chkDateBiDeM)
        Me.grpDateDef.Controls.Add(Me.lblDateRmrk)
        Me.grpDateDef.Controls.Add(Me.chkDateMaDe)
        Me.grpDateDef.Controls.Add(Me.chkDateDeBi)
        Me.grpDateDef.Controls.Add(Me.chkDateChDe)
        Me.grpDateDef.Controls.Add(Me.chkDateBiDe)
        Me.grpDateDef.Controls.Add(Me.lblDateDeBi)
        Me.grpDateDef.Controls.Add(Me.chkDateBiMa)
        Me.grpDateDef.Controls.Add(Me.chkDateMaBi)
        Me.grpDateDef.Controls.Add(Me.chkDateChBi)
        Me.grpDateDef.Controls.Add(Me.lblDateBiCh)
        Me.grpDateDef.Controls.Add(Me.chkDateBuDe)
        Me.grpDateDef.Controls.Add(Me.chkDateBiBiM1)
        Me.grpDateDef.Controls.Add(Me.cmdDatDefOnOf)
        Me.grpDateDef.Controls.Add(Me.lblDateBiDeF)
        Me.grpDateDef.Controls.Add(Me.lblDateMaBi)
        Me.grpDateDef.Controls.Add(Me.lblDateBiBiM2)
        Me.grpDateDef.Controls.Add(Me.chkDateBiCh)
        Me.grpDateDef.Controls.Add(Me.lblDateBiBiF)
        Me.grpDateDef.Controls.Add(Me.chkDateBiBiF)
        Me.grpDateDef.Controls.Add(Me.lblDateBiBiM1)
        Me.grpDateDef.Controls.Add(Me.chkDateBiBiM2)
        Me.grpDateDef.Controls.Add(Me.lblDateBiMaP)
        Me.grpDateDef.Controls.Add(Me.chkDateDeBu)
        Me.grpDateDef.Controls.Add(Me.chkDateBiDeF)
        Me.grpDateDef.Controls.Add(Me.lblDateBiBiS)
        Me.grpDateDef.Controls.Add(Me.chkDateBiBiS)
        Me.grpDateDef.Controls.Add(Me.lblDateDeBu)
        Me.grpDateDef.Controls.Add(Me.chkDateBiMaP)
        Me.grpDateDef.Enabled = False
        Me.grpDateDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateDef.Location = New System.Drawing.Point(12, 30)
        Me.grpDateDef.Name = "grpDateDef"
        Me.grpDateDef.Size = New System.Drawing.Size(706, 330)
        Me.grpDateDef.TabIndex = 1
        Me.grpDateDef.TabStop = False
        Me.grpDateDef.Text = "Datum Definitionen"
        '
        'chkSkipMoTa
        '
        Me.chkSkipMoTa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSkipMoTa.AutoSize = True
        Me.chkSkipMoTa.Enabled = False
        Me.chkSkipMoTa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSkipMoTa.Location = New System.Drawing.Point(107, 304)
        Me.chkSkipMoTa.Name = "chkSkipMoTa"
        Me.chkSkipMoTa.Size = New System.Drawing.Size(203, 17)
        Me.chkSkipMoTa.TabIndex = 33
        Me.chkSkipMoTa.Text = """Monate/Tage ..."" wenn Wert = ""00"""
        Me.chkSkipMoTa.UseVisualStyleBackColor = True
        '
        'lblSkipMoTa
        '
        Me.lblSkipMoTa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSkipMoTa.Location = New System.Drawing.Point(6, 303)
        Me.lblSkipMoTa.Name = "lblSkipMoTa"
        Me.lblSkipMoTa.Size = New System.Drawing.Size(100, 14)
        Me.lblSkipMoTa.TabIndex = 35
        Me.lblSkipMoTa.Text = "Keine Prüfung von:"
        Me.lblSkipMoTa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudDateYearYY
        '
        Me.nudDateYearYY.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudDateYearYY.Location = New System.Drawing.Point(516, 254)
        Me.nudDateYearYY.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudDateYearYY.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudDateYearYY.Name = "nudDateYearYY"
        Me.nudDateYearYY.Size = New System.Drawing.Size(46, 20)
        Me.nudDateYearYY.TabIndex = 34
        Me.nudDateYearYY.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'chkSkipVorsatz
        '
        Me.chkSkipVorsatz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSkipVorsatz.AutoSize = True
        Me.chkSkipVorsatz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSkipVorsatz.Location = New System.Drawing.Point(462, 304)
        Me.chkSkipVorsatz.Name = "chkSkipVorsatz"
        Me.chkSkipVorsatz.Size = New System.Drawing.Size(205, 17)
        Me.chkSkipVorsatz.TabIndex = 33
        Me.chkSkipVorsatz.Text = "DATE mit AFT BEF BET FROM TO ..."
        Me.chkSkipVorsatz.UseVisualStyleBackColor = True
        '
        'chkSkipBefY
        '
        Me.chkSkipBefY.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSkipBefY.AutoSize = True
        Me.chkSkipBefY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSkipBefY.Location = New System.Drawing.Point(335, 304)
        Me.chkSkipBefY.Name = "chkSkipBefY"
        Me.chkSkipBefY.Size = New System.Drawing.Size(101, 17)
        Me.chkSkipBefY.TabIndex = 33
        Me.chkSkipBefY.Text = "DATE BEF JJJJ"
        Me.chkSkipBefY.UseVisualStyleBackColor = True
        '
        'chkDateYearYY
        '
        Me.chkDateYearYY.AutoSize = True
        Me.chkDateYearYY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateYearYY.Location = New System.Drawing.Point(418, 255)
        Me.chkDateYearYY.Name = "chkDateYearYY"
        Me.chkDateYearYY.Size = New System.Drawing.Size(102, 17)
        Me.chkDateYearYY.TabIndex = 32
        Me.chkDateYearYY.Text = "Jahresangabe <"
        Me.chkDateYearYY.UseVisualStyleBackColor = True
        '
        'chkDateYear
        '
        Me.chkDateYear.AutoSize = True
        Me.chkDateYear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateYear.Location = New System.Drawing.Point(418, 235)
        Me.chkDateYear.Name = "chkDateYear"
        Me.chkDateYear.Size = New System.Drawing.Size(111, 17)
        Me.chkDateYear.TabIndex = 28
        Me.chkDateYear.Text = "Jahr > dieses Jahr"
        Me.chkDateYear.UseVisualStyleBackColor = True
        '
        'nudDateBiCh
        '
        Me.nudDateBiCh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudDateBiCh.Location = New System.Drawing.Point(41, 254)
        Me.nudDateBiCh.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudDateBiCh.Name = "nudDateBiCh"
        Me.nudDateBiCh.Size = New System.Drawing.Size(44, 20)
        Me.nudDateBiCh.TabIndex = 17
        Me.nudDateBiCh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDateBiCh.Value = New Decimal(New Integer() {31, 0, 0, 0})
        '
        'nudDateBiMaP
        '
        Me.nudDateBiMaP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudDateBiMaP.Location = New System.Drawing.Point(41, 122)
        Me.nudDateBiMaP.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudDateBiMaP.Name = "nudDateBiMaP"
        Me.nudDateBiMaP.Size = New System.Drawing.Size(44, 20)
        Me.nudDateBiMaP.TabIndex = 5
        Me.nudDateBiMaP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudDateBiBiSJ
        '
        Me.nudDateBiBiSJ.Location = New System.Drawing.Point(41, 100)
        Me.nudDateBiBiSJ.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudDateBiBiSJ.Name = "nudDateBiBiSJ"
        Me.nudDateBiBiSJ.Size = New System.Drawing.Size(44, 20)
        Me.nudDateBiBiSJ.TabIndex = 15
        Me.nudDateBiBiSJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDateBiBiSJ.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'nudDateBiBiS
        '
        Me.nudDateBiBiS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudDateBiBiS.Location = New System.Drawing.Point(41, 232)
        Me.nudDateBiBiS.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudDateBiBiS.Name = "nudDateBiBiS"
        Me.nudDateBiBiS.Size = New System.Drawing.Size(44, 20)
        Me.nudDateBiBiS.TabIndex = 15
        Me.nudDateBiBiS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDateBiBiS.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'nudDateBiDeF
        '
        Me.nudDateBiDeF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudDateBiDeF.Location = New System.Drawing.Point(41, 210)
        Me.nudDateBiDeF.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudDateBiDeF.Name = "nudDateBiDeF"
        Me.nudDateBiDeF.Size = New System.Drawing.Size(44, 20)
        Me.nudDateBiDeF.TabIndex = 13
        Me.nudDateBiDeF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDateBiDeF.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'nudDateBiBiF
        '
        Me.nudDateBiBiF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudDateBiBiF.Location = New System.Drawing.Point(41, 188)
        Me.nudDateBiBiF.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudDateBiBiF.Name = "nudDateBiBiF"
        Me.nudDateBiBiF.Size = New System.Drawing.Size(44, 20)
        Me.nudDateBiBiF.TabIndex = 11
        Me.nudDateBiBiF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDateBiBiF.Value = New Decimal(New Integer() {14, 0, 0, 0})
        '
        'nudDateMaBi
        '
        Me.nudDateMaBi.Location = New System.Drawing.Point(41, 56)
        Me.nudDateMaBi.Name = "nudDateMaBi"
        Me.nudDateMaBi.Size = New System.Drawing.Size(44, 20)
        Me.nudDateMaBi.TabIndex = 1
        Me.nudDateMaBi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDateMaBi.Value = New Decimal(New Integer() {18, 0, 0, 0})
        '
        'nudDateDeBu
        '
        Me.nudDateDeBu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudDateDeBu.Location = New System.Drawing.Point(41, 276)
        Me.nudDateDeBu.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudDateDeBu.Name = "nudDateDeBu"
        Me.nudDateDeBu.Size = New System.Drawing.Size(44, 20)
        Me.nudDateDeBu.TabIndex = 19
        Me.nudDateDeBu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDateDeBu.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'nudDateBiBiM2
        '
        Me.nudDateBiBiM2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudDateBiBiM2.Location = New System.Drawing.Point(41, 166)
        Me.nudDateBiBiM2.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.nudDateBiBiM2.Name = "nudDateBiBiM2"
        Me.nudDateBiBiM2.Size = New System.Drawing.Size(44, 20)
        Me.nudDateBiBiM2.TabIndex = 9
        Me.nudDateBiBiM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDateBiBiM2.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'nudDateDeBi
        '
        Me.nudDateDeBi.Location = New System.Drawing.Point(41, 78)
        Me.nudDateDeBi.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudDateDeBi.Name = "nudDateDeBi"
        Me.nudDateDeBi.Size = New System.Drawing.Size(44, 20)
        Me.nudDateDeBi.TabIndex = 3
        Me.nudDateDeBi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDateDeBi.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'nudDateBiBiM1
        '
        Me.nudDateBiBiM1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudDateBiBiM1.Location = New System.Drawing.Point(41, 144)
        Me.nudDateBiBiM1.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudDateBiBiM1.Name = "nudDateBiBiM1"
        Me.nudDateBiBiM1.Size = New System.Drawing.Size(44, 20)
        Me.nudDateBiBiM1.TabIndex = 7
        Me.nudDateBiBiM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDateBiBiM1.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'chkDateDiMa
        '
        Me.chkDateDiMa.AutoSize = True
        Me.chkDateDiMa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateDiMa.Location = New System.Drawing.Point(418, 209)
        Me.chkDateDiMa.Name = "chkDateDiMa"
        Me.chkDateDiMa.Size = New System.Drawing.Size(126, 17)
        Me.chkDateDiMa.TabIndex = 27
        Me.chkDateDiMa.Text = "Scheidung vor Heirat"
        Me.chkDateDiMa.UseVisualStyleBackColor = True
        '
        'chkDateBiDeM
        '
        Me.chkDateBiDeM.AutoSize = True
        Me.chkDateBiDeM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiDeM.Location = New System.Drawing.Point(418, 63)
        Me.chkDateBiDeM.Name = "chkDateBiDeM"
        Me.chkDateBiDeM.Size = New System.Drawing.Size(164, 17)
        Me.chkDateBiDeM.TabIndex = 20
        Me.chkDateBiDeM.Text = "Geburt Kind nach Tod Mutter"
        Me.chkDateBiDeM.UseVisualStyleBackColor = True
        '
        'lblDateRmrk
        '
        Me.lblDateRmrk.AutoSize = True
        Me.lblDateRmrk.ForeColor = System.Drawing.Color.Black
        Me.lblDateRmrk.Location = New System.Drawing.Point(12, 20)
        Me.lblDateRmrk.Name = "lblDateRmrk"
        Me.lblDateRmrk.Size = New System.Drawing.Size(378, 26)
        Me.lblDateRmrk.TabIndex = 6
        Me.lblDateRmrk.Text = "Auswahl der zu prüfenden Zeitdifferenzen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bei fehlenden Geburts/Sterbedaten werden Tauf/Bestattungsdaten ve" & _
    "rwendet"
        '
        'chkDateMaDe
        '
        Me.chkDateMaDe.AutoSize = True
        Me.chkDateMaDe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateMaDe.Location = New System.Drawing.Point(418, 189)
        Me.chkDateMaDe.Name = "chkDateMaDe"
        Me.chkDateMaDe.Size = New System.Drawing.Size(103, 17)
        Me.chkDateMaDe.TabIndex = 26
        Me.chkDateMaDe.Text = "Heirat nach Tod"
        Me.chkDateMaDe.UseVisualStyleBackColor = True
        '
        'chkDateDeBi
        '
        Me.chkDateDeBi.AutoSize = True
        Me.chkDateDeBi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateDeBi.Location = New System.Drawing.Point(12, 79)
        Me.chkDateDeBi.Name = "chkDateDeBi"
        Me.chkDateDeBi.Size = New System.Drawing.Size(32, 17)
        Me.chkDateDeBi.TabIndex = 2
        Me.chkDateDeBi.Text = ">"
        Me.chkDateDeBi.UseVisualStyleBackColor = True
        '
        'chkDateChDe
        '
        Me.chkDateChDe.AutoSize = True
        Me.chkDateChDe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateChDe.Location = New System.Drawing.Point(418, 103)
        Me.chkDateChDe.Name = "chkDateChDe"
        Me.chkDateChDe.Size = New System.Drawing.Size(103, 17)
        Me.chkDateChDe.TabIndex = 22
        Me.chkDateChDe.Text = "Taufe nach Tod"
        Me.chkDateChDe.UseVisualStyleBackColor = True
        '
        'chkDateBiDe
        '
        Me.chkDateBiDe.AutoSize = True
        Me.chkDateBiDe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiDe.Location = New System.Drawing.Point(418, 83)
        Me.chkDateBiDe.Name = "chkDateBiDe"
        Me.chkDateBiDe.Size = New System.Drawing.Size(107, 17)
        Me.chkDateBiDe.TabIndex = 21
        Me.chkDateBiDe.Text = "Geburt nach Tod"
        Me.chkDateBiDe.UseVisualStyleBackColor = True
        '
        'lblDateDeBi
        '
        Me.lblDateDeBi.AutoSize = True
        Me.lblDateDeBi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateDeBi.Location = New System.Drawing.Point(88, 81)
        Me.lblDateDeBi.Name = "lblDateDeBi"
        Me.lblDateDeBi.Size = New System.Drawing.Size(123, 13)
        Me.lblDateDeBi.TabIndex = 14
        Me.lblDateDeBi.Text = "Jahre - Tod nach Geburt"
        '
        'chkDateBiMa
        '
        Me.chkDateBiMa.AutoSize = True
        Me.chkDateBiMa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiMa.Location = New System.Drawing.Point(418, 169)
        Me.chkDateBiMa.Name = "chkDateBiMa"
        Me.chkDateBiMa.Size = New System.Drawing.Size(107, 17)
        Me.chkDateBiMa.TabIndex = 25
        Me.chkDateBiMa.Text = "Heirat vor Geburt"
        Me.chkDateBiMa.UseVisualStyleBackColor = True
        '
        'chkDateMaBi
        '
        Me.chkDateMaBi.AutoSize = True
        Me.chkDateMaBi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateMaBi.Location = New System.Drawing.Point(12, 57)
        Me.chkDateMaBi.Name = "chkDateMaBi"
        Me.chkDateMaBi.Size = New System.Drawing.Size(32, 17)
        Me.chkDateMaBi.TabIndex = 0
        Me.chkDateMaBi.Text = "<"
        Me.chkDateMaBi.UseVisualStyleBackColor = True
        '
        'chkDateChBi
        '
        Me.chkDateChBi.AutoSize = True
        Me.chkDateChBi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateChBi.Location = New System.Drawing.Point(418, 123)
        Me.chkDateChBi.Name = "chkDateChBi"
        Me.chkDateChBi.Size = New System.Drawing.Size(107, 17)
        Me.chkDateChBi.TabIndex = 23
        Me.chkDateChBi.Text = "Taufe vor Geburt"
        Me.chkDateChBi.UseVisualStyleBackColor = True
        '
        'lblDateBiCh
        '
        Me.lblDateBiCh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateBiCh.AutoSize = True
        Me.lblDateBiCh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateBiCh.Location = New System.Drawing.Point(88, 257)
        Me.lblDateBiCh.Name = "lblDateBiCh"
        Me.lblDateBiCh.Size = New System.Drawing.Size(131, 13)
        Me.lblDateBiCh.TabIndex = 31
        Me.lblDateBiCh.Text = "Tage - Taufe nach Geburt"
        '
        'chkDateBuDe
        '
        Me.chkDateBuDe.AutoSize = True
        Me.chkDateBuDe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBuDe.Location = New System.Drawing.Point(418, 143)
        Me.chkDateBuDe.Name = "chkDateBuDe"
        Me.chkDateBuDe.Size = New System.Drawing.Size(117, 17)
        Me.chkDateBuDe.TabIndex = 24
        Me.chkDateBuDe.Text = "Bestattung vor Tod"
        Me.chkDateBuDe.UseVisualStyleBackColor = True
        '
        'chkDateBiBiM1
        '
        Me.chkDateBiBiM1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDateBiBiM1.AutoSize = True
        Me.chkDateBiBiM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiBiM1.Location = New System.Drawing.Point(12, 145)
        Me.chkDateBiBiM1.Name = "chkDateBiBiM1"
        Me.chkDateBiBiM1.Size = New System.Drawing.Size(32, 17)
        Me.chkDateBiBiM1.TabIndex = 6
        Me.chkDateBiBiM1.Text = "<"
        Me.chkDateBiBiM1.UseVisualStyleBackColor = True
        '
        'cmdDatDefOnOf
        '
        Me.cmdDatDefOnOf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDatDefOnOf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDatDefOnOf.Image = CType(resources.GetObject("cmdDatDefOnOf.Image"), System.Drawing.Image)
        Me.cmdDatDefOnOf.Location = New System.Drawing.Point(665, 272)
        Me.cmdDatDefOnOf.Name = "cmdDatDefOnOf"
        Me.cmdDatDefOnOf.Size = New System.Drawing.Size(22, 22)
        Me.cmdDatDefOnOf.TabIndex = 29
        '
        'lblDateBiDeF
        '
        Me.lblDateBiDeF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateBiDeF.AutoSize = True
        Me.lblDateBiDeF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateBiDeF.Location = New System.Drawing.Point(88, 213)
        Me.lblDateBiDeF.Name = "lblDateBiDeF"
        Me.lblDateBiDeF.Size = New System.Drawing.Size(185, 13)
        Me.lblDateBiDeF.TabIndex = 17
        Me.lblDateBiDeF.Text = "Monate - Geburt Kind nach Tod Vater"
        '
        'lblDateMaBi
        '
        Me.lblDateMaBi.AutoSize = True
        Me.lblDateMaBi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateMaBi.Location = New System.Drawing.Point(88, 59)
        Me.lblDateMaBi.Name = "lblDateMaBi"
        Me.lblDateMaBi.Size = New System.Drawing.Size(132, 13)
        Me.lblDateMaBi.TabIndex = 15
        Me.lblDateMaBi.Text = "Jahre - Heirat nach Geburt"
        '
        'lblDateBiBiM2
        '
        Me.lblDateBiBiM2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateBiBiM2.AutoSize = True
        Me.lblDateBiBiM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateBiBiM2.Location = New System.Drawing.Point(88, 169)
        Me.lblDateBiBiM2.Name = "lblDateBiBiM2"
        Me.lblDateBiBiM2.Size = New System.Drawing.Size(193, 13)
        Me.lblDateBiBiM2.TabIndex = 17
        Me.lblDateBiBiM2.Text = "Jahre - Geburt Kind nach Geburt Mutter"
        '
        'chkDateBiCh
        '
        Me.chkDateBiCh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDateBiCh.AutoSize = True
        Me.chkDateBiCh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiCh.Location = New System.Drawing.Point(12, 255)
        Me.chkDateBiCh.Name = "chkDateBiCh"
        Me.chkDateBiCh.Size = New System.Drawing.Size(32, 17)
        Me.chkDateBiCh.TabIndex = 16
        Me.chkDateBiCh.Text = ">"
        Me.chkDateBiCh.UseVisualStyleBackColor = True
        '
        'lblDateBiBiF
        '
        Me.lblDateBiBiF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateBiBiF.AutoSize = True
        Me.lblDateBiBiF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateBiBiF.Location = New System.Drawing.Point(88, 191)
        Me.lblDateBiBiF.Name = "lblDateBiBiF"
        Me.lblDateBiBiF.Size = New System.Drawing.Size(188, 13)
        Me.lblDateBiBiF.TabIndex = 17
        Me.lblDateBiBiF.Text = "Jahre - Geburt Kind nach Geburt Vater"
        '
        'chkDateBiBiF
        '
        Me.chkDateBiBiF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDateBiBiF.AutoSize = True
        Me.chkDateBiBiF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiBiF.Location = New System.Drawing.Point(12, 189)
        Me.chkDateBiBiF.Name = "chkDateBiBiF"
        Me.chkDateBiBiF.Size = New System.Drawing.Size(32, 17)
        Me.chkDateBiBiF.TabIndex = 10
        Me.chkDateBiBiF.Text = "<"
        Me.chkDateBiBiF.UseVisualStyleBackColor = True
        '
        'lblDateBiBiM1
        '
        Me.lblDateBiBiM1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateBiBiM1.AutoSize = True
        Me.lblDateBiBiM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateBiBiM1.Location = New System.Drawing.Point(88, 147)
        Me.lblDateBiBiM1.Name = "lblDateBiBiM1"
        Me.lblDateBiBiM1.Size = New System.Drawing.Size(193, 13)
        Me.lblDateBiBiM1.TabIndex = 17
        Me.lblDateBiBiM1.Text = "Jahre - Geburt Kind nach Geburt Mutter"
        '
        'chkDateBiBiM2
        '
        Me.chkDateBiBiM2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDateBiBiM2.AutoSize = True
        Me.chkDateBiBiM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiBiM2.Location = New System.Drawing.Point(12, 167)
        Me.chkDateBiBiM2.Name = "chkDateBiBiM2"
        Me.chkDateBiBiM2.Size = New System.Drawing.Size(32, 17)
        Me.chkDateBiBiM2.TabIndex = 8
        Me.chkDateBiBiM2.Text = ">"
        Me.chkDateBiBiM2.UseVisualStyleBackColor = True
        '
        'lblDateBiMaP
        '
        Me.lblDateBiMaP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateBiMaP.AutoSize = True
        Me.lblDateBiMaP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateBiMaP.Location = New System.Drawing.Point(88, 125)
        Me.lblDateBiMaP.Name = "lblDateBiMaP"
        Me.lblDateBiMaP.Size = New System.Drawing.Size(177, 13)
        Me.lblDateBiMaP.TabIndex = 28
        Me.lblDateBiMaP.Text = "Jahre - Geburt Kind vor Heirat Eltern"
        '
        'chkDateDeBu
        '
        Me.chkDateDeBu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDateDeBu.AutoSize = True
        Me.chkDateDeBu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateDeBu.Location = New System.Drawing.Point(12, 277)
        Me.chkDateDeBu.Name = "chkDateDeBu"
        Me.chkDateDeBu.Size = New System.Drawing.Size(32, 17)
        Me.chkDateDeBu.TabIndex = 18
        Me.chkDateDeBu.Text = ">"
        Me.chkDateDeBu.UseVisualStyleBackColor = True
        '
        'chkDateBiDeF
        '
        Me.chkDateBiDeF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDateBiDeF.AutoSize = True
        Me.chkDateBiDeF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiDeF.Location = New System.Drawing.Point(12, 211)
        Me.chkDateBiDeF.Name = "chkDateBiDeF"
        Me.chkDateBiDeF.Size = New System.Drawing.Size(32, 17)
        Me.chkDateBiDeF.TabIndex = 12
        Me.chkDateBiDeF.Text = ">"
        Me.chkDateBiDeF.UseVisualStyleBackColor = True
        '
        'lblDateBiBiSJ
        '
        Me.lblDateBiBiSJ.AutoSize = True
        Me.lblDateBiBiSJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateBiBiSJ.Location = New System.Drawing.Point(88, 103)
        Me.lblDateBiBiSJ.Name = "lblDateBiBiSJ"
        Me.lblDateBiBiSJ.Size = New System.Drawing.Size(188, 13)
        Me.lblDateBiBiSJ.TabIndex = 17
        Me.lblDateBiBiSJ.Text = "Jahre - Geburt zwischen Geschwistern"
        '
        'chkDateBiBiSJ
        '
        Me.chkDateBiBiSJ.AutoSize = True
        Me.chkDateBiBiSJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiBiSJ.Location = New System.Drawing.Point(12, 101)
        Me.chkDateBiBiSJ.Name = "chkDateBiBiSJ"
        Me.chkDateBiBiSJ.Size = New System.Drawing.Size(32, 17)
        Me.chkDateBiBiSJ.TabIndex = 14
        Me.chkDateBiBiSJ.Text = ">"
        Me.chkDateBiBiSJ.UseVisualStyleBackColor = True
        '
        'lblDateBiBiS
        '
        Me.lblDateBiBiS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateBiBiS.AutoSize = True
        Me.lblDateBiBiS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateBiBiS.Location = New System.Drawing.Point(88, 235)
        Me.lblDateBiBiS.Name = "lblDateBiBiS"
        Me.lblDateBiBiS.Size = New System.Drawing.Size(231, 13)
        Me.lblDateBiBiS.TabIndex = 17
        Me.lblDateBiBiS.Text = "Monate - Geburt Kind nach Geburt Geschwister"
        '
        'chkDateBiBiS
        '
        Me.chkDateBiBiS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDateBiBiS.AutoSize = True
        Me.chkDateBiBiS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiBiS.Location = New System.Drawing.Point(12, 233)
        Me.chkDateBiBiS.Name = "chkDateBiBiS"
        Me.chkDateBiBiS.Size = New System.Drawing.Size(32, 17)
        Me.chkDateBiBiS.TabIndex = 14
        Me.chkDateBiBiS.Text = "<"
        Me.chkDateBiBiS.UseVisualStyleBackColor = True
        '
        'lblDateDeBu
        '
        Me.lblDateDeBu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateDeBu.AutoSize = True
        Me.lblDateDeBu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateDeBu.Location = New System.Drawing.Point(88, 279)
        Me.lblDateDeBu.Name = "lblDateDeBu"
        Me.lblDateDeBu.Size = New System.Drawing.Size(141, 13)
        Me.lblDateDeBu.TabIndex = 23
        Me.lblDateDeBu.Text = "Tage - Bestattung nach Tod"
        '
        'chkDateBiMaP
        '
        Me.chkDateBiMaP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDateBiMaP.AutoSize = True
        Me.chkDateBiMaP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBiMaP.Location = New System.Drawing.Point(12, 123)
        Me.chkDateBiMaP.Name = "chkDateBiMaP"
        Me.chkDateBiMaP.Size = New System.Drawing.Size(32, 17)
        Me.chkDateBiMaP.TabIndex = 4
        Me.chkDateBiMaP.Text = ">"
        Me.chkDateBiMaP.UseVisualStyleBackColor = True
        '
        'lblGenRmrk13
        '
        Me.lblGenRmrk13.AutoSize = True
        Me.lblGenRmrk13.Location = New System.Drawing.Point(8, 12)
        Me.lblGenRmrk13.Name = "lblGenRmrk13"
        Me.lblGenRmrk13.Size = New System.Drawing.Size(339, 13)
        Me.lblGenRmrk13.TabIndex = 2
        Me.lblGenRmrk13.Text = "Nur die gewählten Optionen werden bei der Validierung berücksichtigt."
        '
        'tabDateSpec
        '
        Me.tabDateSpec.BackColor = System.Drawing.SystemColors.Control
        Me.tabDateSpec.Controls.Add(Me.grpTagNameExp)
        Me.tabDateSpec.Controls.Add(Me.grpDateDeat)
        Me.tabDateSpec.Controls.Add(Me.grpDateMarr)
        Me.tabDateSpec.Location = New System.Drawing.Point(4, 22)
        Me.tabDateSpec.Name = "tabDateSpec"
        Me.tabDateSpec.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDateSpec.Size = New System.Drawing.Size(730, 370)
        Me.tabDateSpec.TabIndex = 1
        Me.tabDateSpec.Text = "Spezielle Ereignisse"
        '
        'grpTagNameExp
        '
        Me.grpTagNameExp.Controls.Add(Me.lblDateTags)
        Me.grpTagNameExp.Controls.Add(Me.lblDateTagsExp)
        Me.grpTagNameExp.Enabled = False
        Me.grpTagNameExp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpTagNameExp.Location = New System.Drawing.Point(10, 8)
        Me.grpTagNameExp.Name = "grpTagNameExp"
        Me.grpTagNameExp.Size = New System.Drawing.Size(710, 40)
        Me.grpTagNameExp.TabIndex = 47
        Me.grpTagNameExp.TabStop = False
        Me.grpTagNameExp.Text = "Bei der Eingabe von Tagnamen zu beachten"
        '
        'lblDateTags
        '
        Me.lblDateTags.AutoSize = True
        Me.lblDateTags.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblDateTags.Location = New System.Drawing.Point(12, 16)
        Me.lblDateTags.Name = "lblDateTags"
        Me.lblDateTags.Size = New System.Drawing.Size(232, 13)
        Me.lblDateTags.TabIndex = 42
        Me.lblDateTags.Text = "Mehrere Tags / TYPE Werte durch "";"" getrennt"
        '
        'lblDateTagsExp
        '
        Me.lblDateTagsExp.AutoSize = True
        Me.lblDateTagsExp.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblDateTagsExp.Location = New System.Drawing.Point(340, 16)
        Me.lblDateTagsExp.Name = "lblDateTagsExp"
        Me.lblDateTagsExp.Size = New System.Drawing.Size(314, 13)
        Me.lblDateTagsExp.TabIndex = 44
        Me.lblDateTagsExp.Text = "Für Tags nur die Buchstaben ""A"" bis ""X"", das ""_"" und "";"" erlaubt"
        '
        'grpDateDeat
        '
        Me.grpDateDeat.Controls.Add(Me.grpRelaSkip)
        Me.grpDateDeat.Controls.Add(Me.chkDateEvBi)
        Me.grpDateDeat.Controls.Add(Me.nudAgeAsso)
        Me.grpDateDeat.Controls.Add(Me.pnlAgeAsso)
        Me.grpDateDeat.Controls.Add(Me.lblAgeAsso)
        Me.grpDateDeat.Controls.Add(Me.grpDateSkip)
        Me.grpDateDeat.Controls.Add(Me.chkDateEvDe)
        Me.grpDateDeat.Controls.Add(Me.chkAgeAsso)
        Me.grpDateDeat.Enabled = False
        Me.grpDateDeat.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateDeat.Location = New System.Drawing.Point(10, 54)
        Me.grpDateDeat.Name = "grpDateDeat"
        Me.grpDateDeat.Size = New System.Drawing.Size(710, 150)
        Me.grpDateDeat.TabIndex = 46
        Me.grpDateDeat.TabStop = False
        Me.grpDateDeat.Text = "Ereignisse bezüglich Tod"
        '
        'grpRelaSkip
        '
        Me.grpRelaSkip.Controls.Add(Me.txtRelaSkip)
        Me.grpRelaSkip.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRelaSkip.Location = New System.Drawing.Point(370, 92)
        Me.grpRelaSkip.Name = "grpRelaSkip"
        Me.grpRelaSkip.Size = New System.Drawing.Size(329, 48)
        Me.grpRelaSkip.TabIndex = 41
        Me.grpRelaSkip.TabStop = False
        Me.grpRelaSkip.Text = "RELA Werte für ASSO one Prüfung"
        '
        'txtRelaSkip
        '
        Me.txtRelaSkip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRelaSkip.Location = New System.Drawing.Point(10, 18)
        Me.txtRelaSkip.Name = "txtRelaSkip"
        Me.txtRelaSkip.Size = New System.Drawing.Size(308, 20)
        Me.txtRelaSkip.TabIndex = 1
        '
        'chkDateEvBi
        '
        Me.chkDateEvBi.AutoSize = True
        Me.chkDateEvBi.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDateEvBi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateEvBi.Location = New System.Drawing.Point(180, 18)
        Me.chkDateEvBi.Name = "chkDateEvBi"
        Me.chkDateEvBi.Size = New System.Drawing.Size(116, 17)
        Me.chkDateEvBi.TabIndex = 1
        Me.chkDateEvBi.Text = "Ereignis vor Geburt"
        Me.chkDateEvBi.UseVisualStyleBackColor = True
        '
        'nudAgeAsso
        '
        Me.nudAgeAsso.Location = New System.Drawing.Point(41, 41)
        Me.nudAgeAsso.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudAgeAsso.Name = "nudAgeAsso"
        Me.nudAgeAsso.Size = New System.Drawing.Size(38, 20)
        Me.nudAgeAsso.TabIndex = 3
        Me.nudAgeAsso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAgeAsso.Value = New Decimal(New Integer() {18, 0, 0, 0})
        '
        'pnlAgeAsso
        '
        Me.pnlAgeAsso.Controls.Add(Me.chkAgeAssoDat)
        Me.pnlAgeAsso.Controls.Add(Me.nudAgeAssoLiv)
        Me.pnlAgeAsso.Controls.Add(Me.lblAgeAssoLiv)
        Me.pnlAgeAsso.Enabled = False
        Me.pnlAgeAsso.Location = New System.Drawing.Point(84, 59)
        Me.pnlAgeAsso.Name = "pnlAgeAsso"
        Me.pnlAgeAsso.Size = New System.Drawing.Size(274, 43)
        Me.pnlAgeAsso.TabIndex = 39
        '
        'chkAgeAssoDat
        '
        Me.chkAgeAssoDat.AutoSize = True
        Me.chkAgeAssoDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAgeAssoDat.Location = New System.Drawing.Point(3, 24)
        Me.chkAgeAssoDat.Name = "chkAgeAssoDat"
        Me.chkAgeAssoDat.Size = New System.Drawing.Size(267, 17)
        Me.chkAgeAssoDat.TabIndex = 1
        Me.chkAgeAssoDat.Text = "fehlt Ereignis-Datum nehme Geburts/Heirats-Datum"
        Me.chkAgeAssoDat.UseVisualStyleBackColor = True
        '
        'nudAgeAssoLiv
        '
        Me.nudAgeAssoLiv.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAgeAssoLiv.Location = New System.Drawing.Point(2, 1)
        Me.nudAgeAssoLiv.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudAgeAssoLiv.Name = "nudAgeAssoLiv"
        Me.nudAgeAssoLiv.Size = New System.Drawing.Size(38, 20)
        Me.nudAgeAssoLiv.TabIndex = 0
        Me.nudAgeAssoLiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAgeAssoLiv.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'lblAgeAssoLiv
        '
        Me.lblAgeAssoLiv.AutoSize = True
        Me.lblAgeAssoLiv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAgeAssoLiv.Location = New System.Drawing.Point(43, 4)
        Me.lblAgeAssoLiv.Name = "lblAgeAssoLiv"
        Me.lblAgeAssoLiv.Size = New System.Drawing.Size(210, 13)
        Me.lblAgeAssoLiv.TabIndex = 37
        Me.lblAgeAssoLiv.Text = "Jahre Lebensdauer bei 1 fehlendem Datum"
        '
        'lblAgeAsso
        '
        Me.lblAgeAsso.AutoSize = True
        Me.lblAgeAsso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAgeAsso.Location = New System.Drawing.Point(82, 44)
        Me.lblAgeAsso.Name = "lblAgeAsso"
        Me.lblAgeAsso.Size = New System.Drawing.Size(192, 13)
        Me.lblAgeAsso.TabIndex = 35
        Me.lblAgeAsso.Text = "Jahre bis Tod - Zeuge/Pate zu Ereignis"
        '
        'grpDateSkip
        '
        Me.grpDateSkip.Controls.Add(Me.lblDateSkip2)
        Me.grpDateSkip.Controls.Add(Me.lblDateSkip1)
        Me.grpDateSkip.Controls.Add(Me.txtDateSkip2)
        Me.grpDateSkip.Controls.Add(Me.txtDateSkip1)
        Me.grpDateSkip.Enabled = False
        Me.grpDateSkip.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateSkip.Location = New System.Drawing.Point(370, 12)
        Me.grpDateSkip.Name = "grpDateSkip"
        Me.grpDateSkip.Size = New System.Drawing.Size(329, 74)
        Me.grpDateSkip.TabIndex = 32
        Me.grpDateSkip.TabStop = False
        Me.grpDateSkip.Text = "Tags, deren Datum nicht geprüft wird"
        '
        'lblDateSkip2
        '
        Me.lblDateSkip2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateSkip2.Location = New System.Drawing.Point(6, 47)
        Me.lblDateSkip2.Name = "lblDateSkip2"
        Me.lblDateSkip2.Size = New System.Drawing.Size(53, 13)
        Me.lblDateSkip2.TabIndex = 15
        Me.lblDateSkip2.Text = "Level-2:"
        Me.lblDateSkip2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateSkip1
        '
        Me.lblDateSkip1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateSkip1.Location = New System.Drawing.Point(6, 21)
        Me.lblDateSkip1.Name = "lblDateSkip1"
        Me.lblDateSkip1.Size = New System.Drawing.Size(53, 13)
        Me.lblDateSkip1.TabIndex = 14
        Me.lblDateSkip1.Text = "Stufe-1:"
        Me.lblDateSkip1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateSkip2
        '
        Me.txtDateSkip2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateSkip2.Location = New System.Drawing.Point(60, 43)
        Me.txtDateSkip2.Name = "txtDateSkip2"
        Me.txtDateSkip2.Size = New System.Drawing.Size(258, 20)
        Me.txtDateSkip2.TabIndex = 1
        '
        'txtDateSkip1
        '
        Me.txtDateSkip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateSkip1.Location = New System.Drawing.Point(60, 18)
        Me.txtDateSkip1.Name = "txtDateSkip1"
        Me.txtDateSkip1.Size = New System.Drawing.Size(258, 20)
        Me.txtDateSkip1.TabIndex = 0
        '
        'chkDateEvDe
        '
        Me.chkDateEvDe.AutoSize = True
        Me.chkDateEvDe.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDateEvDe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateEvDe.Location = New System.Drawing.Point(12, 18)
        Me.chkDateEvDe.Name = "chkDateEvDe"
        Me.chkDateEvDe.Size = New System.Drawing.Size(112, 17)
        Me.chkDateEvDe.TabIndex = 0
        Me.chkDateEvDe.Text = "Ereignis nach Tod"
        Me.chkDateEvDe.UseVisualStyleBackColor = True
        '
        'chkAgeAsso
        '
        Me.chkAgeAsso.AutoSize = True
        Me.chkAgeAsso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAgeAsso.Location = New System.Drawing.Point(12, 42)
        Me.chkAgeAsso.Name = "chkAgeAsso"
        Me.chkAgeAsso.Size = New System.Drawing.Size(32, 17)
        Me.chkAgeAsso.TabIndex = 2
        Me.chkAgeAsso.Text = ">"
        Me.chkAgeAsso.UseVisualStyleBackColor = True
        '
        'grpDateMarr
        '
        Me.grpDateMarr.Controls.Add(Me.grpTypDateMarr)
        Me.grpDateMarr.Controls.Add(Me.cmdDateMarr)
        Me.grpDateMarr.Controls.Add(Me.grpTagDateMarr)
        Me.grpDateMarr.Controls.Add(Me.chkDateMarr)
        Me.grpDateMarr.Enabled = False
        Me.grpDateMarr.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateMarr.Location = New System.Drawing.Point(10, 210)
        Me.grpDateMarr.Name = "grpDateMarr"
        Me.grpDateMarr.Size = New System.Drawing.Size(710, 124)
        Me.grpDateMarr.TabIndex = 45
        Me.grpDateMarr.TabStop = False
        Me.grpDateMarr.Text = "Ereignisse bezüglich Heirat"
        '
        'grpTypDateMarr
        '
        Me.grpTypDateMarr.Controls.Add(Me.txtTypDateMarrAft)
        Me.grpTypDateMarr.Controls.Add(Me.lblTypDateMarr2)
        Me.grpTypDateMarr.Controls.Add(Me.lblTypDateMarr1)
        Me.grpTypDateMarr.Controls.Add(Me.txtTypDateMarrBef)
        Me.grpTypDateMarr.Enabled = False
        Me.grpTypDateMarr.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpTypDateMarr.Location = New System.Drawing.Point(371, 37)
        Me.grpTypDateMarr.Name = "grpTypDateMarr"
        Me.grpTypDateMarr.Size = New System.Drawing.Size(328, 76)
        Me.grpTypDateMarr.TabIndex = 45
        Me.grpTypDateMarr.TabStop = False
        Me.grpTypDateMarr.Text = "Eingabe der Type Namen für Familien-Ereignisse vor/nach Heirat"
        '
        'txtTypDateMarrAft
        '
        Me.txtTypDateMarrAft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTypDateMarrAft.Location = New System.Drawing.Point(52, 45)
        Me.txtTypDateMarrAft.Name = "txtTypDateMarrAft"
        Me.txtTypDateMarrAft.Size = New System.Drawing.Size(265, 20)
        Me.txtTypDateMarrAft.TabIndex = 1
        '
        'lblTypDateMarr2
        '
        Me.lblTypDateMarr2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTypDateMarr2.Location = New System.Drawing.Point(6, 49)
        Me.lblTypDateMarr2.Name = "lblTypDateMarr2"
        Me.lblTypDateMarr2.Size = New System.Drawing.Size(45, 13)
        Me.lblTypDateMarr2.TabIndex = 13
        Me.lblTypDateMarr2.Text = "nach:"
        Me.lblTypDateMarr2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTypDateMarr1
        '
        Me.lblTypDateMarr1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTypDateMarr1.Location = New System.Drawing.Point(6, 24)
        Me.lblTypDateMarr1.Name = "lblTypDateMarr1"
        Me.lblTypDateMarr1.Size = New System.Drawing.Size(45, 13)
        Me.lblTypDateMarr1.TabIndex = 11
        Me.lblTypDateMarr1.Text = "vor:"
        Me.lblTypDateMarr1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTypDateMarrBef
        '
        Me.txtTypDateMarrBef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTypDateMarrBef.Location = New System.Drawing.Point(52, 20)
        Me.txtTypDateMarrBef.Name = "txtTypDateMarrBef"
        Me.txtTypDateMarrBef.Size = New System.Drawing.Size(265, 20)
        Me.txtTypDateMarrBef.TabIndex = 0
        '
        'cmdDateMarr
        '
        Me.cmdDateMarr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDateMarr.Enabled = False
        Me.cmdDateMarr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDateMarr.Location = New System.Drawing.Point(667, 14)
        Me.cmdDateMarr.Name = "cmdDateMarr"
        Me.cmdDateMarr.Size = New System.Drawing.Size(33, 20)
        Me.cmdDateMarr.TabIndex = 44
        Me.cmdDateMarr.Text = "Init"
        '
        'grpTagDateMarr
        '
        Me.grpTagDateMarr.Controls.Add(Me.txtTagDateMarrAft)
        Me.grpTagDateMarr.Controls.Add(Me.lblTagDateMarr2)
        Me.grpTagDateMarr.Controls.Add(Me.lblTagDateMarr1)
        Me.grpTagDateMarr.Controls.Add(Me.txtTagDateMarrBef)
        Me.grpTagDateMarr.Enabled = False
        Me.grpTagDateMarr.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpTagDateMarr.Location = New System.Drawing.Point(30, 37)
        Me.grpTagDateMarr.Name = "grpTagDateMarr"
        Me.grpTagDateMarr.Size = New System.Drawing.Size(328, 76)
        Me.grpTagDateMarr.TabIndex = 43
        Me.grpTagDateMarr.TabStop = False
        Me.grpTagDateMarr.Text = "Eingabe der Tags für Familien-Ereignisse vor/nach Heirat"
        '
        'txtTagDateMarrAft
        '
        Me.txtTagDateMarrAft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTagDateMarrAft.Location = New System.Drawing.Point(52, 45)
        Me.txtTagDateMarrAft.Name = "txtTagDateMarrAft"
        Me.txtTagDateMarrAft.Size = New System.Drawing.Size(265, 20)
        Me.txtTagDateMarrAft.TabIndex = 1
        Me.txtTagDateMarrAft.Text = "ENGA;MARB;MARC;MARL;MARS"
        '
        'lblTagDateMarr2
        '
        Me.lblTagDateMarr2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagDateMarr2.Location = New System.Drawing.Point(6, 49)
        Me.lblTagDateMarr2.Name = "lblTagDateMarr2"
        Me.lblTagDateMarr2.Size = New System.Drawing.Size(45, 13)
        Me.lblTagDateMarr2.TabIndex = 13
        Me.lblTagDateMarr2.Text = "nach:"
        Me.lblTagDateMarr2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTagDateMarr1
        '
        Me.lblTagDateMarr1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagDateMarr1.Location = New System.Drawing.Point(6, 24)
        Me.lblTagDateMarr1.Name = "lblTagDateMarr1"
        Me.lblTagDateMarr1.Size = New System.Drawing.Size(45, 13)
        Me.lblTagDateMarr1.TabIndex = 11
        Me.lblTagDateMarr1.Text = "vor:"
        Me.lblTagDateMarr1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTagDateMarrBef
        '
        Me.txtTagDateMarrBef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTagDateMarrBef.Location = New System.Drawing.Point(52, 20)
        Me.txtTagDateMarrBef.Name = "txtTagDateMarrBef"
        Me.txtTagDateMarrBef.Size = New System.Drawing.Size(265, 20)
        Me.txtTagDateMarrBef.TabIndex = 0
        Me.txtTagDateMarrBef.Text = "ANUL;DIVF"
        '
        'chkDateMarr
        '
        Me.chkDateMarr.AutoSize = True
        Me.chkDateMarr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateMarr.Location = New System.Drawing.Point(12, 18)
        Me.chkDateMarr.Name = "chkDateMarr"
        Me.chkDateMarr.Size = New System.Drawing.Size(164, 17)
        Me.chkDateMarr.TabIndex = 0
        Me.chkDateMarr.Text = "Fam-Ereignis vor/nach Heirat"
        Me.chkDateMarr.UseVisualStyleBackColor = True
        '
        'tabDateRange
        '
        Me.tabDateRange.BackColor = System.Drawing.SystemColors.Control
        Me.tabDateRange.Controls.Add(Me.grpMissDates)
        Me.tabDateRange.Controls.Add(Me.grpDateRange)
        Me.tabDateRange.Location = New System.Drawing.Point(4, 22)
        Me.tabDateRange.Name = "tabDateRange"
        Me.tabDateRange.Size = New System.Drawing.Size(730, 370)
        Me.tabDateRange.TabIndex = 2
        Me.tabDateRange.Text = "Zeitbereiche / Fehlendes Datum"
        '
        'grpMissDates
        '
        Me.grpMissDates.Controls.Add(Me.pnlMissDatesSurn)
        Me.grpMissDates.Controls.Add(Me.chkMissDatesSurn)
        Me.grpMissDates.Controls.Add(Me.grpMissDatesF)
        Me.grpMissDates.Controls.Add(Me.grpMissDatesI)
        Me.grpMissDates.Controls.Add(Me.lblMissDates1)
        Me.grpMissDates.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMissDates.Location = New System.Drawing.Point(12, 104)
        Me.grpMissDates.Name = "grpMissDates"
        Me.grpMissDates.Size = New System.Drawing.Size(706, 182)
        Me.grpMissDates.TabIndex = 27
        Me.grpMissDates.TabStop = False
        Me.grpMissDates.Text = "Fehlende Datumangaben"
        '
        'pnlMissDatesSurn
        '
        Me.pnlMissDatesSurn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlMissDatesSurn.Controls.Add(Me.txtMissDatesSurn)
        Me.pnlMissDatesSurn.Controls.Add(Me.lblMissDatesSurn)
        Me.pnlMissDatesSurn.Enabled = False
        Me.pnlMissDatesSurn.Location = New System.Drawing.Point(43, 134)
        Me.pnlMissDatesSurn.Name = "pnlMissDatesSurn"
        Me.pnlMissDatesSurn.Size = New System.Drawing.Size(648, 39)
        Me.pnlMissDatesSurn.TabIndex = 29
        '
        'txtMissDatesSurn
        '
        Me.txtMissDatesSurn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMissDatesSurn.Location = New System.Drawing.Point(3, 16)
        Me.txtMissDatesSurn.Name = "txtMissDatesSurn"
    End Sub
End Class
