Partial Class FrmStatistik
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStatistik))
        Me.nudAltPartM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltPartM2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAltPartM2.Location = New System.Drawing.Point(1, 16)
        Me.nudAltPartM2.Name = "nudAltPartM2"
        Me.nudAltPartM2.Size = New System.Drawing.Size(46, 20)
        Me.nudAltPartM2.TabIndex = 95
        Me.nudAltPartM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAltPartMausw
        '
        Me.chkAltPartMausw.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAltPartMausw.Enabled = False
        Me.chkAltPartMausw.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkAltPartMausw.Location = New System.Drawing.Point(128, 14)
        Me.chkAltPartMausw.Name = "chkAltPartMausw"
        Me.chkAltPartMausw.Size = New System.Drawing.Size(112, 43)
        Me.chkAltPartMausw.TabIndex = 111
        Me.chkAltPartMausw.Text = "Unbekannter Geburtsort = auswärtig"
        Me.chkAltPartMausw.Visible = False
        '
        'grpKiPaaM
        '
        Me.grpKiPaaM.Controls.Add(Me.lblKiPaaMs)
        Me.grpKiPaaM.Controls.Add(Me.lblKiPaaMc)
        Me.grpKiPaaM.Controls.Add(Me.pnlKiPaaM3)
        Me.grpKiPaaM.Controls.Add(Me.chkKiPaaMH)
        Me.grpKiPaaM.Controls.Add(Me.cmdKiPaaM)
        Me.grpKiPaaM.Controls.Add(Me.pnlKiPaaM2)
        Me.grpKiPaaM.Enabled = False
        Me.grpKiPaaM.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKiPaaM.Location = New System.Drawing.Point(287, 6)
        Me.grpKiPaaM.Name = "grpKiPaaM"
        Me.grpKiPaaM.Size = New System.Drawing.Size(246, 78)
        Me.grpKiPaaM.TabIndex = 129
        Me.grpKiPaaM.TabStop = False
        Me.grpKiPaaM.Text = "Kinder/Paar"
        '
        'lblKiPaaMs
        '
        Me.lblKiPaaMs.AutoSize = True
        Me.lblKiPaaMs.ForeColor = System.Drawing.Color.Green
        Me.lblKiPaaMs.Location = New System.Drawing.Point(225, 25)
        Me.lblKiPaaMs.Name = "lblKiPaaMs"
        Me.lblKiPaaMs.Size = New System.Drawing.Size(14, 13)
        Me.lblKiPaaMs.TabIndex = 137
        Me.lblKiPaaMs.Text = "Ʃ"
        '
        'lblKiPaaMc
        '
        Me.lblKiPaaMc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKiPaaMc.AutoSize = True
        Me.lblKiPaaMc.ForeColor = System.Drawing.Color.Green
        Me.lblKiPaaMc.Location = New System.Drawing.Point(213, 8)
        Me.lblKiPaaMc.Name = "lblKiPaaMc"
        Me.lblKiPaaMc.Size = New System.Drawing.Size(31, 13)
        Me.lblKiPaaMc.TabIndex = 128
        Me.lblKiPaaMc.Text = "ccou"
        '
        'pnlKiPaaM3
        '
        Me.pnlKiPaaM3.Controls.Add(Me.lblKiPaaM3)
        Me.pnlKiPaaM3.Controls.Add(Me.nudKiPaaM3)
        Me.pnlKiPaaM3.Location = New System.Drawing.Point(122, 14)
        Me.pnlKiPaaM3.Name = "pnlKiPaaM3"
        Me.pnlKiPaaM3.Size = New System.Drawing.Size(70, 39)
        Me.pnlKiPaaM3.TabIndex = 137
        '
        'lblKiPaaM3
        '
        Me.lblKiPaaM3.AutoSize = True
        Me.lblKiPaaM3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiPaaM3.Location = New System.Drawing.Point(1, 2)
        Me.lblKiPaaM3.Name = "lblKiPaaM3"
        Me.lblKiPaaM3.Size = New System.Drawing.Size(61, 13)
        Me.lblKiPaaM3.TabIndex = 96
        Me.lblKiPaaM3.Text = "max Anzahl"
        '
        'nudKiPaaM3
        '
        Me.nudKiPaaM3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudKiPaaM3.Location = New System.Drawing.Point(1, 16)
        Me.nudKiPaaM3.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.nudKiPaaM3.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudKiPaaM3.Name = "nudKiPaaM3"
        Me.nudKiPaaM3.Size = New System.Drawing.Size(46, 20)
        Me.nudKiPaaM3.TabIndex = 95
        Me.nudKiPaaM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudKiPaaM3.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'chkKiPaaMH
        '
        Me.chkKiPaaMH.AutoSize = True
        Me.chkKiPaaMH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkKiPaaMH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiPaaMH.Location = New System.Drawing.Point(10, 55)
        Me.chkKiPaaMH.Name = "chkKiPaaMH"
        Me.chkKiPaaMH.Size = New System.Drawing.Size(174, 17)
        Me.chkKiPaaMH.TabIndex = 135
        Me.chkKiPaaMH.Text = "Heiratsort muss ""heimisch"" sein"
        '
        'cmdKiPaaM
        '
        Me.cmdKiPaaM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdKiPaaM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdKiPaaM.Image = CType(resources.GetObject("cmdKiPaaM.Image"), System.Drawing.Image)
        Me.cmdKiPaaM.Location = New System.Drawing.Point(222, 52)
        Me.cmdKiPaaM.Name = "cmdKiPaaM"
        Me.cmdKiPaaM.Size = New System.Drawing.Size(17, 20)
        Me.cmdKiPaaM.TabIndex = 127
        '
        'pnlKiPaaM2
        '
        Me.pnlKiPaaM2.Controls.Add(Me.lblKiPaaM2)
        Me.pnlKiPaaM2.Controls.Add(Me.lblKiPaaM21)
        Me.pnlKiPaaM2.Controls.Add(Me.nudKiPaaM2)
        Me.pnlKiPaaM2.Location = New System.Drawing.Point(12, 14)
        Me.pnlKiPaaM2.Name = "pnlKiPaaM2"
        Me.pnlKiPaaM2.Size = New System.Drawing.Size(104, 39)
        Me.pnlKiPaaM2.TabIndex = 125
        '
        'lblKiPaaM2
        '
        Me.lblKiPaaM2.AutoSize = True
        Me.lblKiPaaM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiPaaM2.Location = New System.Drawing.Point(1, 2)
        Me.lblKiPaaM2.Name = "lblKiPaaM2"
        Me.lblKiPaaM2.Size = New System.Drawing.Size(78, 13)
        Me.lblKiPaaM2.TabIndex = 96
        Me.lblKiPaaM2.Text = "Zeitintervalle in"
        '
        'lblKiPaaM21
        '
        Me.lblKiPaaM21.AutoSize = True
        Me.lblKiPaaM21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiPaaM21.Location = New System.Drawing.Point(49, 19)
        Me.lblKiPaaM21.Name = "lblKiPaaM21"
        Me.lblKiPaaM21.Size = New System.Drawing.Size(33, 13)
        Me.lblKiPaaM21.TabIndex = 94
        Me.lblKiPaaM21.Text = "Jahre"
        '
        'nudKiPaaM2
        '
        Me.nudKiPaaM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudKiPaaM2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudKiPaaM2.Location = New System.Drawing.Point(1, 16)
        Me.nudKiPaaM2.Name = "nudKiPaaM2"
        Me.nudKiPaaM2.Size = New System.Drawing.Size(46, 20)
        Me.nudKiPaaM2.TabIndex = 95
        Me.nudKiPaaM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabMarr2
        '
        Me.tabMarr2.BackColor = System.Drawing.SystemColors.Control
        Me.tabMarr2.Controls.Add(Me.grpMarTag)
        Me.tabMarr2.Controls.Add(Me.grpMarMon)
        Me.tabMarr2.Controls.Add(Me.grpMultM)
        Me.tabMarr2.Location = New System.Drawing.Point(4, 22)
        Me.tabMarr2.Name = "tabMarr2"
        Me.tabMarr2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMarr2.Size = New System.Drawing.Size(541, 180)
        Me.tabMarr2.TabIndex = 1
        Me.tabMarr2.Text = "H-Monat/Wochentag/Mehrfachehen"
        '
        'grpMarTag
        '
        Me.grpMarTag.Controls.Add(Me.lblMarTagS)
        Me.grpMarTag.Controls.Add(Me.chkMarTagH)
        Me.grpMarTag.Controls.Add(Me.lblMarTagC)
        Me.grpMarTag.Controls.Add(Me.cmdMarTag)
        Me.grpMarTag.Controls.Add(Me.pnlMarTag2)
        Me.grpMarTag.Enabled = False
        Me.grpMarTag.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMarTag.Location = New System.Drawing.Point(289, 6)
        Me.grpMarTag.Name = "grpMarTag"
        Me.grpMarTag.Size = New System.Drawing.Size(244, 78)
        Me.grpMarTag.TabIndex = 129
        Me.grpMarTag.TabStop = False
        Me.grpMarTag.Text = "Heirat Wochentag"
        '
        'lblMarTagS
        '
        Me.lblMarTagS.AutoSize = True
        Me.lblMarTagS.ForeColor = System.Drawing.Color.Green
        Me.lblMarTagS.Location = New System.Drawing.Point(223, 25)
        Me.lblMarTagS.Name = "lblMarTagS"
        Me.lblMarTagS.Size = New System.Drawing.Size(14, 13)
        Me.lblMarTagS.TabIndex = 137
        Me.lblMarTagS.Text = "Ʃ"
        '
        'chkMarTagH
        '
        Me.chkMarTagH.AutoSize = True
        Me.chkMarTagH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMarTagH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarTagH.Location = New System.Drawing.Point(10, 55)
        Me.chkMarTagH.Name = "chkMarTagH"
        Me.chkMarTagH.Size = New System.Drawing.Size(174, 17)
        Me.chkMarTagH.TabIndex = 136
        Me.chkMarTagH.Text = "Heiratsort muss ""heimisch"" sein"
        '
        'lblMarTagC
        '
        Me.lblMarTagC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMarTagC.AutoSize = True
        Me.lblMarTagC.ForeColor = System.Drawing.Color.Green
        Me.lblMarTagC.Location = New System.Drawing.Point(206, 8)
        Me.lblMarTagC.Name = "lblMarTagC"
        Me.lblMarTagC.Size = New System.Drawing.Size(35, 13)
        Me.lblMarTagC.TabIndex = 134
        Me.lblMarTagC.Text = "mwed"
        '
        'cmdMarTag
        '
        Me.cmdMarTag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMarTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarTag.Image = CType(resources.GetObject("cmdMarTag.Image"), System.Drawing.Image)
        Me.cmdMarTag.Location = New System.Drawing.Point(220, 52)
        Me.cmdMarTag.Name = "cmdMarTag"
        Me.cmdMarTag.Size = New System.Drawing.Size(17, 20)
        Me.cmdMarTag.TabIndex = 126
        '
        'pnlMarTag2
        '
        Me.pnlMarTag2.Controls.Add(Me.lblMarTag2)
        Me.pnlMarTag2.Controls.Add(Me.lblMarTag21)
        Me.pnlMarTag2.Controls.Add(Me.nudMarTag2)
        Me.pnlMarTag2.Location = New System.Drawing.Point(8, 14)
        Me.pnlMarTag2.Name = "pnlMarTag2"
        Me.pnlMarTag2.Size = New System.Drawing.Size(104, 39)
        Me.pnlMarTag2.TabIndex = 125
        '
        'lblMarTag2
        '
        Me.lblMarTag2.AutoSize = True
        Me.lblMarTag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarTag2.Location = New System.Drawing.Point(1, 2)
        Me.lblMarTag2.Name = "lblMarTag2"
        Me.lblMarTag2.Size = New System.Drawing.Size(78, 13)
        Me.lblMarTag2.TabIndex = 96
        Me.lblMarTag2.Text = "Zeitintervalle in"
        '
        'lblMarTag21
        '
        Me.lblMarTag21.AutoSize = True
        Me.lblMarTag21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarTag21.Location = New System.Drawing.Point(49, 19)
        Me.lblMarTag21.Name = "lblMarTag21"
        Me.lblMarTag21.Size = New System.Drawing.Size(33, 13)
        Me.lblMarTag21.TabIndex = 94
        Me.lblMarTag21.Text = "Jahre"
        '
        'nudMarTag2
        '
        Me.nudMarTag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudMarTag2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudMarTag2.Location = New System.Drawing.Point(1, 16)
        Me.nudMarTag2.Name = "nudMarTag2"
        Me.nudMarTag2.Size = New System.Drawing.Size(46, 20)
        Me.nudMarTag2.TabIndex = 95
        Me.nudMarTag2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpMarMon
        '
        Me.grpMarMon.Controls.Add(Me.lblMarMon2s)
        Me.grpMarMon.Controls.Add(Me.chkMarMonH)
        Me.grpMarMon.Controls.Add(Me.lblMarMon2c)
        Me.grpMarMon.Controls.Add(Me.cmdMarMon)
        Me.grpMarMon.Controls.Add(Me.pnlMarMon2)
        Me.grpMarMon.Enabled = False
        Me.grpMarMon.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMarMon.Location = New System.Drawing.Point(8, 6)
        Me.grpMarMon.Name = "grpMarMon"
        Me.grpMarMon.Size = New System.Drawing.Size(272, 78)
        Me.grpMarMon.TabIndex = 129
        Me.grpMarMon.TabStop = False
        Me.grpMarMon.Text = "Heiratsmonat"
        '
        'lblMarMon2s
        '
        Me.lblMarMon2s.AutoSize = True
        Me.lblMarMon2s.ForeColor = System.Drawing.Color.Green
        Me.lblMarMon2s.Location = New System.Drawing.Point(251, 25)
        Me.lblMarMon2s.Name = "lblMarMon2s"
        Me.lblMarMon2s.Size = New System.Drawing.Size(14, 13)
        Me.lblMarMon2s.TabIndex = 137
        Me.lblMarMon2s.Text = "Ʃ"
        '
        'chkMarMonH
        '
        Me.chkMarMonH.AutoSize = True
        Me.chkMarMonH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMarMonH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarMonH.Location = New System.Drawing.Point(10, 55)
        Me.chkMarMonH.Name = "chkMarMonH"
        Me.chkMarMonH.Size = New System.Drawing.Size(174, 17)
        Me.chkMarMonH.TabIndex = 136
        Me.chkMarMonH.Text = "Heiratsort muss ""heimisch"" sein"
        '
        'lblMarMon2c
        '
        Me.lblMarMon2c.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMarMon2c.AutoSize = True
        Me.lblMarMon2c.ForeColor = System.Drawing.Color.Green
        Me.lblMarMon2c.Location = New System.Drawing.Point(236, 8)
        Me.lblMarMon2c.Name = "lblMarMon2c"
        Me.lblMarMon2c.Size = New System.Drawing.Size(35, 13)
        Me.lblMarMon2c.TabIndex = 134
        Me.lblMarMon2c.Text = "mmon"
        '
        'cmdMarMon
        '
        Me.cmdMarMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMarMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarMon.Image = CType(resources.GetObject("cmdMarMon.Image"), System.Drawing.Image)
        Me.cmdMarMon.Location = New System.Drawing.Point(248, 52)
        Me.cmdMarMon.Name = "cmdMarMon"
        Me.cmdMarMon.Size = New System.Drawing.Size(17, 20)
        Me.cmdMarMon.TabIndex = 126
        '
        'pnlMarMon2
        '
        Me.pnlMarMon2.Controls.Add(Me.lblMarMon2)
        Me.pnlMarMon2.Controls.Add(Me.lblMarMon21)
        Me.pnlMarMon2.Controls.Add(Me.nudMarMon2)
        Me.pnlMarMon2.Location = New System.Drawing.Point(8, 14)
        Me.pnlMarMon2.Name = "pnlMarMon2"
        Me.pnlMarMon2.Size = New System.Drawing.Size(104, 39)
        Me.pnlMarMon2.TabIndex = 125
        '
        'lblMarMon2
        '
        Me.lblMarMon2.AutoSize = True
        Me.lblMarMon2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarMon2.Location = New System.Drawing.Point(1, 2)
        Me.lblMarMon2.Name = "lblMarMon2"
        Me.lblMarMon2.Size = New System.Drawing.Size(78, 13)
        Me.lblMarMon2.TabIndex = 96
        Me.lblMarMon2.Text = "Zeitintervalle in"
        '
        'lblMarMon21
        '
        Me.lblMarMon21.AutoSize = True
        Me.lblMarMon21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarMon21.Location = New System.Drawing.Point(49, 19)
        Me.lblMarMon21.Name = "lblMarMon21"
        Me.lblMarMon21.Size = New System.Drawing.Size(33, 13)
        Me.lblMarMon21.TabIndex = 94
        Me.lblMarMon21.Text = "Jahre"
        '
        'nudMarMon2
        '
        Me.nudMarMon2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudMarMon2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudMarMon2.Location = New System.Drawing.Point(1, 16)
        Me.nudMarMon2.Name = "nudMarMon2"
        Me.nudMarMon2.Size = New System.Drawing.Size(46, 20)
        Me.nudMarMon2.TabIndex = 95
        Me.nudMarMon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpMultM
        '
        Me.grpMultM.Controls.Add(Me.Label1)
        Me.grpMultM.Controls.Add(Me.chkMultMH)
        Me.grpMultM.Controls.Add(Me.lblMultMc)
        Me.grpMultM.Controls.Add(Me.cmdMultM)
        Me.grpMultM.Controls.Add(Me.pnlMultM2)
        Me.grpMultM.Enabled = False
        Me.grpMultM.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMultM.Location = New System.Drawing.Point(289, 84)
        Me.grpMultM.Name = "grpMultM"
        Me.grpMultM.Size = New System.Drawing.Size(244, 90)
        Me.grpMultM.TabIndex = 127
        Me.grpMultM.TabStop = False
        Me.grpMultM.Text = "Mehrfachehen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(223, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = "Ʃ"
        '
        'chkMultMH
        '
        Me.chkMultMH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMultMH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultMH.Location = New System.Drawing.Point(10, 55)
        Me.chkMultMH.Name = "chkMultMH"
        Me.chkMultMH.Size = New System.Drawing.Size(156, 30)
        Me.chkMultMH.TabIndex = 135
        Me.chkMultMH.Text = "* o. + Ort muss ""heimisch"" sein"
        '
        'lblMultMc
        '
        Me.lblMultMc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMultMc.AutoSize = True
        Me.lblMultMc.ForeColor = System.Drawing.Color.Green
        Me.lblMultMc.Location = New System.Drawing.Point(211, 8)
        Me.lblMultMc.Name = "lblMultMc"
        Me.lblMultMc.Size = New System.Drawing.Size(31, 13)
        Me.lblMultMc.TabIndex = 134
        Me.lblMultMc.Text = "mmul"
        '
        'cmdMultM
        '
        Me.cmdMultM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMultM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMultM.Image = CType(resources.GetObject("cmdMultM.Image"), System.Drawing.Image)
        Me.cmdMultM.Location = New System.Drawing.Point(220, 64)
        Me.cmdMultM.Name = "cmdMultM"
        Me.cmdMultM.Size = New System.Drawing.Size(17, 20)
        Me.cmdMultM.TabIndex = 126
        '
        'pnlMultM2
        '
        Me.pnlMultM2.Controls.Add(Me.lblMultM2)
        Me.pnlMultM2.Controls.Add(Me.lblMultM21)
        Me.pnlMultM2.Controls.Add(Me.nudMultM2)
        Me.pnlMultM2.Location = New System.Drawing.Point(8, 14)
        Me.pnlMultM2.Name = "pnlMultM2"
        Me.pnlMultM2.Size = New System.Drawing.Size(104, 39)
        Me.pnlMultM2.TabIndex = 125
        '
        'lblMultM2
        '
        Me.lblMultM2.AutoSize = True
        Me.lblMultM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMultM2.Location = New System.Drawing.Point(1, 2)
        Me.lblMultM2.Name = "lblMultM2"
        Me.lblMultM2.Size = New System.Drawing.Size(78, 13)
        Me.lblMultM2.TabIndex = 96
        Me.lblMultM2.Text = "Zeitintervalle in"
        '
        'lblMultM21
        '
        Me.lblMultM21.AutoSize = True
        Me.lblMultM21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMultM21.Location = New System.Drawing.Point(49, 19)
        Me.lblMultM21.Name = "lblMultM21"
        Me.lblMultM21.Size = New System.Drawing.Size(33, 13)
        Me.lblMultM21.TabIndex = 94
        Me.lblMultM21.Text = "Jahre"
        '
        'nudMultM2
        '
        Me.nudMultM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudMultM2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudMultM2.Location = New System.Drawing.Point(1, 16)
        Me.nudMultM2.Name = "nudMultM2"
        Me.nudMultM2.Size = New System.Drawing.Size(46, 20)
        Me.nudMultM2.TabIndex = 95
        Me.nudMultM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpOrtBPart
        '
        Me.grpOrtBPart.Controls.Add(Me.chkOrtBPartPlac)
        Me.grpOrtBPart.Controls.Add(Me.lblOrtBPartC)
        Me.grpOrtBPart.Controls.Add(Me.pnlOrtBPart3)
        Me.grpOrtBPart.Controls.Add(Me.chkOrtBPartH)
        Me.grpOrtBPart.Controls.Add(Me.chkOrtBPart1H)
        Me.grpOrtBPart.Controls.Add(Me.cmdOrtBPart)
        Me.grpOrtBPart.Controls.Add(Me.pnlOrtBPart2)
        Me.grpOrtBPart.Enabled = False
        Me.grpOrtBPart.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOrtBPart.Location = New System.Drawing.Point(8, 6)
        Me.grpOrtBPart.Name = "grpOrtBPart"
        Me.grpOrtBPart.Size = New System.Drawing.Size(272, 118)
        Me.grpOrtBPart.TabIndex = 122
        Me.grpOrtBPart.TabStop = False
        Me.grpOrtBPart.Text = "Heiraten - Geburtsorte auswärtige"
        '
        'lblOrtBPartC
        '
        Me.lblOrtBPartC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOrtBPartC.AutoSize = True
        Me.lblOrtBPartC.ForeColor = System.Drawing.Color.Green
        Me.lblOrtBPartC.Location = New System.Drawing.Point(241, 8)
        Me.lblOrtBPartC.Name = "lblOrtBPartC"
        Me.lblOrtBPartC.Size = New System.Drawing.Size(28, 13)
        Me.lblOrtBPartC.TabIndex = 133
        Me.lblOrtBPartC.Text = "bout"
        '
        'pnlOrtBPart3
        '
        Me.pnlOrtBPart3.Controls.Add(Me.lblOrtBPart3)
        Me.pnlOrtBPart3.Controls.Add(Me.lblOrtBPart31)
        Me.pnlOrtBPart3.Controls.Add(Me.nudOrtBPart3)
        Me.pnlOrtBPart3.Location = New System.Drawing.Point(118, 14)
        Me.pnlOrtBPart3.Name = "pnlOrtBPart3"
        Me.pnlOrtBPart3.Size = New System.Drawing.Size(104, 39)
        Me.pnlOrtBPart3.TabIndex = 130
        '
        'lblOrtBPart3
        '
        Me.lblOrtBPart3.AutoSize = True
        Me.lblOrtBPart3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrtBPart3.Location = New System.Drawing.Point(1, 2)
        Me.lblOrtBPart3.Name = "lblOrtBPart3"
        Me.lblOrtBPart3.Size = New System.Drawing.Size(90, 13)
        Me.lblOrtBPart3.TabIndex = 96
        Me.lblOrtBPart3.Text = "Stop Liste bei < #"
        '
        'lblOrtBPart31
        '
        Me.lblOrtBPart31.AutoSize = True
        Me.lblOrtBPart31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrtBPart31.Location = New System.Drawing.Point(53, 19)
        Me.lblOrtBPart31.Name = "lblOrtBPart31"
        Me.lblOrtBPart31.Size = New System.Drawing.Size(39, 13)
        Me.lblOrtBPart31.TabIndex = 94
        Me.lblOrtBPart31.Text = "Anzahl"
        '
        'nudOrtBPart3
        '
        Me.nudOrtBPart3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOrtBPart3.Location = New System.Drawing.Point(1, 16)
        Me.nudOrtBPart3.Name = "nudOrtBPart3"
        Me.nudOrtBPart3.Size = New System.Drawing.Size(50, 20)
        Me.nudOrtBPart3.TabIndex = 95
        Me.nudOrtBPart3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkOrtBPartH
        '
        Me.chkOrtBPartH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOrtBPartH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtBPartH.Location = New System.Drawing.Point(10, 55)
        Me.chkOrtBPartH.Name = "chkOrtBPartH"
        Me.chkOrtBPartH.Size = New System.Drawing.Size(123, 30)
        Me.chkOrtBPartH.TabIndex = 128
        Me.chkOrtBPartH.Text = "Heiratsort muss ""heimisch"" sein"
        '
        'chkOrtBPart1H
        '
        Me.chkOrtBPart1H.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOrtBPart1H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtBPart1H.Location = New System.Drawing.Point(136, 55)
        Me.chkOrtBPart1H.Name = "chkOrtBPart1H"
        Me.chkOrtBPart1H.Size = New System.Drawing.Size(110, 30)
        Me.chkOrtBPart1H.TabIndex = 127
        Me.chkOrtBPart1H.Text = "1 Partner muss ""heimisch"" sein"
        '
        'cmdOrtBPart
        '
        Me.cmdOrtBPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOrtBPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOrtBPart.Image = CType(resources.GetObject("cmdOrtBPart.Image"), System.Drawing.Image)
        Me.cmdOrtBPart.Location = New System.Drawing.Point(248, 92)
        Me.cmdOrtBPart.Name = "cmdOrtBPart"
        Me.cmdOrtBPart.Size = New System.Drawing.Size(17, 20)
        Me.cmdOrtBPart.TabIndex = 126
        '
        'pnlOrtBPart2
        '
        Me.pnlOrtBPart2.Controls.Add(Me.lblOrtBPart2)
        Me.pnlOrtBPart2.Controls.Add(Me.lblOrtBPart21)
        Me.pnlOrtBPart2.Controls.Add(Me.nudOrtBPart2)
        Me.pnlOrtBPart2.Location = New System.Drawing.Point(8, 14)
        Me.pnlOrtBPart2.Name = "pnlOrtBPart2"
        Me.pnlOrtBPart2.Size = New System.Drawing.Size(104, 39)
        Me.pnlOrtBPart2.TabIndex = 125
        '
        'lblOrtBPart2
        '
        Me.lblOrtBPart2.AutoSize = True
        Me.lblOrtBPart2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrtBPart2.Location = New System.Drawing.Point(1, 2)
        Me.lblOrtBPart2.Name = "lblOrtBPart2"
        Me.lblOrtBPart2.Size = New System.Drawing.Size(78, 13)
        Me.lblOrtBPart2.TabIndex = 96
        Me.lblOrtBPart2.Text = "Zeitintervalle in"
        '
        'lblOrtBPart21
        '
        Me.lblOrtBPart21.AutoSize = True
        Me.lblOrtBPart21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrtBPart21.Location = New System.Drawing.Point(49, 19)
        Me.lblOrtBPart21.Name = "lblOrtBPart21"
        Me.lblOrtBPart21.Size = New System.Drawing.Size(33, 13)
        Me.lblOrtBPart21.TabIndex = 94
        Me.lblOrtBPart21.Text = "Jahre"
        '
        'nudOrtBPart2
        '
        Me.nudOrtBPart2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOrtBPart2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudOrtBPart2.Location = New System.Drawing.Point(1, 16)
        Me.nudOrtBPart2.Name = "nudOrtBPart2"
        Me.nudOrtBPart2.Size = New System.Drawing.Size(46, 20)
        Me.nudOrtBPart2.TabIndex = 95
        Me.nudOrtBPart2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabMarr3
        '
        Me.tabMarr3.BackColor = System.Drawing.SystemColors.Control
        Me.tabMarr3.Controls.Add(Me.grp1ChiM)
        Me.tabMarr3.Controls.Add(Me.grpAltDifPart)
        Me.tabMarr3.Location = New System.Drawing.Point(4, 22)
        Me.tabMarr3.Name = "tabMarr3"
        Me.tabMarr3.Size = New System.Drawing.Size(541, 180)
        Me.tabMarr3.TabIndex = 2
        Me.tabMarr3.Text = "Diff. Alter / Heirat-1.Kind"
        '
        'grp1ChiM
        '
        Me.grp1ChiM.Controls.Add(Me.chk1ChiMH)
        Me.grp1ChiM.Controls.Add(Me.pnl1ChiM4)
        Me.grp1ChiM.Controls.Add(Me.lbl1ChiMc)
        Me.grp1ChiM.Controls.Add(Me.cmd1ChiM)
        Me.grp1ChiM.Controls.Add(Me.pnl1ChiM3)
        Me.grp1ChiM.Controls.Add(Me.pnl1ChiM2)
        Me.grp1ChiM.Enabled = False
        Me.grp1ChiM.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grp1ChiM.Location = New System.Drawing.Point(8, 86)
        Me.grp1ChiM.Name = "grp1ChiM"
        Me.grp1ChiM.Size = New System.Drawing.Size(374, 78)
        Me.grp1ChiM.TabIndex = 124
        Me.grp1ChiM.TabStop = False
        Me.grp1ChiM.Text = "Differenz Heirat - 1. Kind"
        '
        'chk1ChiMH
        '
        Me.chk1ChiMH.AutoSize = True
        Me.chk1ChiMH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chk1ChiMH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1ChiMH.Location = New System.Drawing.Point(10, 55)
        Me.chk1ChiMH.Name = "chk1ChiMH"
        Me.chk1ChiMH.Size = New System.Drawing.Size(174, 17)
        Me.chk1ChiMH.TabIndex = 133
        Me.chk1ChiMH.Text = "Heiratsort muss ""heimisch"" sein"
        '
        'pnl1ChiM4
        '
        Me.pnl1ChiM4.Controls.Add(Me.lbl1ChiM4)
        Me.pnl1ChiM4.Controls.Add(Me.lbl1ChiM41)
        Me.pnl1ChiM4.Controls.Add(Me.nud1ChiM4)
        Me.pnl1ChiM4.Location = New System.Drawing.Point(236, 14)
        Me.pnl1ChiM4.Name = "pnl1ChiM4"
        Me.pnl1ChiM4.Size = New System.Drawing.Size(104, 39)
        Me.pnl1ChiM4.TabIndex = 131
        '
        'lbl1ChiM4
        '
        Me.lbl1ChiM4.AutoSize = True
        Me.lbl1ChiM4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1ChiM4.Location = New System.Drawing.Point(1, 2)
        Me.lbl1ChiM4.Name = "lbl1ChiM4"
        Me.lbl1ChiM4.Size = New System.Drawing.Size(65, 13)
        Me.lbl1ChiM4.TabIndex = 96
        Me.lbl1ChiM4.Text = "Zeitstufen in"
        '
        'lbl1ChiM41
        '
        Me.lbl1ChiM41.AutoSize = True
        Me.lbl1ChiM41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1ChiM41.Location = New System.Drawing.Point(49, 19)
        Me.lbl1ChiM41.Name = "lbl1ChiM41"
        Me.lbl1ChiM41.Size = New System.Drawing.Size(43, 13)
        Me.lbl1ChiM41.TabIndex = 94
        Me.lbl1ChiM41.Text = "Monate"
        '
        'nud1ChiM4
        '
        Me.nud1ChiM4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nud1ChiM4.Location = New System.Drawing.Point(1, 16)
        Me.nud1ChiM4.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nud1ChiM4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud1ChiM4.Name = "nud1ChiM4"
        Me.nud1ChiM4.Size = New System.Drawing.Size(46, 20)
        Me.nud1ChiM4.TabIndex = 95
        Me.nud1ChiM4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud1ChiM4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl1ChiMc
        '
        Me.lbl1ChiMc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl1ChiMc.AutoSize = True
        Me.lbl1ChiMc.ForeColor = System.Drawing.Color.Green
        Me.lbl1ChiMc.Location = New System.Drawing.Point(347, 8)
        Me.lbl1ChiMc.Name = "lbl1ChiMc"
        Me.lbl1ChiMc.Size = New System.Drawing.Size(24, 13)
        Me.lbl1ChiMc.TabIndex = 132
        Me.lbl1ChiMc.Text = "cdif"
        '
        'cmd1ChiM
        '
        Me.cmd1ChiM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd1ChiM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd1ChiM.Image = CType(resources.GetObject("cmd1ChiM.Image"), System.Drawing.Image)
        Me.cmd1ChiM.Location = New System.Drawing.Point(350, 52)
        Me.cmd1ChiM.Name = "cmd1ChiM"
        Me.cmd1ChiM.Size = New System.Drawing.Size(17, 20)
        Me.cmd1ChiM.TabIndex = 126
        '
        'pnl1ChiM3
        '
        Me.pnl1ChiM3.Controls.Add(Me.lbl1ChiM3)
        Me.pnl1ChiM3.Controls.Add(Me.lbl1ChiM31)
        Me.pnl1ChiM3.Controls.Add(Me.nud1ChiM3)
        Me.pnl1ChiM3.Location = New System.Drawing.Point(118, 14)
        Me.pnl1ChiM3.Name = "pnl1ChiM3"
        Me.pnl1ChiM3.Size = New System.Drawing.Size(112, 39)
        Me.pnl1ChiM3.TabIndex = 125
        '
        'lbl1ChiM3
        '
        Me.lbl1ChiM3.AutoSize = True
        Me.lbl1ChiM3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1ChiM3.Location = New System.Drawing.Point(1, 2)
        Me.lbl1ChiM3.Name = "lbl1ChiM3"
        Me.lbl1ChiM3.Size = New System.Drawing.Size(106, 13)
        Me.lbl1ChiM3.TabIndex = 96
        Me.lbl1ChiM3.Text = "Bereich der Differenz"
        '
        'lbl1ChiM31
        '
        Me.lbl1ChiM31.AutoSize = True
        Me.lbl1ChiM31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1ChiM31.Location = New System.Drawing.Point(49, 19)
        Me.lbl1ChiM31.Name = "lbl1ChiM31"
        Me.lbl1ChiM31.Size = New System.Drawing.Size(60, 13)
        Me.lbl1ChiM31.TabIndex = 94
        Me.lbl1ChiM31.Text = "+/- Monate"
        '
        'nud1ChiM3
        '
        Me.nud1ChiM3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nud1ChiM3.Location = New System.Drawing.Point(1, 16)
        Me.nud1ChiM3.Maximum = New Decimal(New Integer() {36, 0, 0, 0})
        Me.nud1ChiM3.Minimum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nud1ChiM3.Name = "nud1ChiM3"
        Me.nud1ChiM3.Size = New System.Drawing.Size(46, 20)
        Me.nud1ChiM3.TabIndex = 95
        Me.nud1ChiM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud1ChiM3.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'pnl1ChiM2
        '
        Me.pnl1ChiM2.Controls.Add(Me.lbl1ChiM2)
        Me.pnl1ChiM2.Controls.Add(Me.lbl1ChiM21)
        Me.pnl1ChiM2.Controls.Add(Me.nud1ChiM2)
        Me.pnl1ChiM2.Location = New System.Drawing.Point(8, 14)
        Me.pnl1ChiM2.Name = "pnl1ChiM2"
        Me.pnl1ChiM2.Size = New System.Drawing.Size(104, 39)
        Me.pnl1ChiM2.TabIndex = 124
        '
        'lbl1ChiM2
        '
        Me.lbl1ChiM2.AutoSize = True
        Me.lbl1ChiM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1ChiM2.Location = New System.Drawing.Point(1, 2)
        Me.lbl1ChiM2.Name = "lbl1ChiM2"
        Me.lbl1ChiM2.Size = New System.Drawing.Size(78, 13)
        Me.lbl1ChiM2.TabIndex = 96
        Me.lbl1ChiM2.Text = "Zeitintervalle in"
        '
        'lbl1ChiM21
        '
        Me.lbl1ChiM21.AutoSize = True
        Me.lbl1ChiM21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1ChiM21.Location = New System.Drawing.Point(49, 19)
        Me.lbl1ChiM21.Name = "lbl1ChiM21"
        Me.lbl1ChiM21.Size = New System.Drawing.Size(33, 13)
        Me.lbl1ChiM21.TabIndex = 94
        Me.lbl1ChiM21.Text = "Jahre"
        '
        'nud1ChiM2
        '
        Me.nud1ChiM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nud1ChiM2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud1ChiM2.Location = New System.Drawing.Point(1, 16)
        Me.nud1ChiM2.Name = "nud1ChiM2"
        Me.nud1ChiM2.Size = New System.Drawing.Size(46, 20)
        Me.nud1ChiM2.TabIndex = 95
        Me.nud1ChiM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpAltDifPart
        '
        Me.grpAltDifPart.Controls.Add(Me.chkAltDifPartH)
        Me.grpAltDifPart.Controls.Add(Me.pnlAltDifPart4)
        Me.grpAltDifPart.Controls.Add(Me.lblAltDifPartc)
        Me.grpAltDifPart.Controls.Add(Me.cmdAltDifPart)
        Me.grpAltDifPart.Controls.Add(Me.pnlAltDifPart3)
        Me.grpAltDifPart.Controls.Add(Me.pnlAltDifPart2)
        Me.grpAltDifPart.Enabled = False
        Me.grpAltDifPart.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAltDifPart.Location = New System.Drawing.Point(8, 6)
        Me.grpAltDifPart.Name = "grpAltDifPart"
        Me.grpAltDifPart.Size = New System.Drawing.Size(374, 78)
        Me.grpAltDifPart.TabIndex = 123
        Me.grpAltDifPart.TabStop = False
        Me.grpAltDifPart.Text = "Heiraten - Altersunterschied der Partner"
        '
        'chkAltDifPartH
        '
        Me.chkAltDifPartH.AutoSize = True
        Me.chkAltDifPartH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAltDifPartH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAltDifPartH.Location = New System.Drawing.Point(10, 55)
        Me.chkAltDifPartH.Name = "chkAltDifPartH"
        Me.chkAltDifPartH.Size = New System.Drawing.Size(174, 17)
        Me.chkAltDifPartH.TabIndex = 133
        Me.chkAltDifPartH.Text = "Heiratsort muss ""heimisch"" sein"
        '
        'pnlAltDifPart4
        '
        Me.pnlAltDifPart4.Controls.Add(Me.lblAltDifPart4)
        Me.pnlAltDifPart4.Controls.Add(Me.lblAltDifPart41)
        Me.pnlAltDifPart4.Controls.Add(Me.nudAltDifPart4)
        Me.pnlAltDifPart4.Location = New System.Drawing.Point(232, 14)
        Me.pnlAltDifPart4.Name = "pnlAltDifPart4"
        Me.pnlAltDifPart4.Size = New System.Drawing.Size(104, 39)
        Me.pnlAltDifPart4.TabIndex = 131
        '
        'lblAltDifPart4
        '
        Me.lblAltDifPart4.AutoSize = True
        Me.lblAltDifPart4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltDifPart4.Location = New System.Drawing.Point(1, 2)
        Me.lblAltDifPart4.Name = "lblAltDifPart4"
        Me.lblAltDifPart4.Size = New System.Drawing.Size(65, 13)
        Me.lblAltDifPart4.TabIndex = 96
        Me.lblAltDifPart4.Text = "Zeitstufen in"
        '
        'lblAltDifPart41
        '
        Me.lblAltDifPart41.AutoSize = True
        Me.lblAltDifPart41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltDifPart41.Location = New System.Drawing.Point(49, 19)
        Me.lblAltDifPart41.Name = "lblAltDifPart41"
        Me.lblAltDifPart41.Size = New System.Drawing.Size(33, 13)
        Me.lblAltDifPart41.TabIndex = 94
        Me.lblAltDifPart41.Text = "Jahre"
        '
        'nudAltDifPart4
        '
        Me.nudAltDifPart4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltDifPart4.Location = New System.Drawing.Point(1, 16)
        Me.nudAltDifPart4.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAltDifPart4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAltDifPart4.Name = "nudAltDifPart4"
        Me.nudAltDifPart4.Size = New System.Drawing.Size(46, 20)
        Me.nudAltDifPart4.TabIndex = 95
        Me.nudAltDifPart4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAltDifPart4.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lblAltDifPartc
        '
        Me.lblAltDifPartc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAltDifPartc.AutoSize = True
        Me.lblAltDifPartc.ForeColor = System.Drawing.Color.Green
        Me.lblAltDifPartc.Location = New System.Drawing.Point(347, 8)
        Me.lblAltDifPartc.Name = "lblAltDifPartc"
        Me.lblAltDifPartc.Size = New System.Drawing.Size(24, 13)
        Me.lblAltDifPartc.TabIndex = 132
        Me.lblAltDifPartc.Text = "adif"
        '
        'cmdAltDifPart
        '
        Me.cmdAltDifPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAltDifPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAltDifPart.Image = CType(resources.GetObject("cmdAltDifPart.Image"), System.Drawing.Image)
        Me.cmdAltDifPart.Location = New System.Drawing.Point(350, 52)
        Me.cmdAltDifPart.Name = "cmdAltDifPart"
        Me.cmdAltDifPart.Size = New System.Drawing.Size(17, 20)
        Me.cmdAltDifPart.TabIndex = 126
        '
        'pnlAltDifPart3
        '
        Me.pnlAltDifPart3.Controls.Add(Me.lblAltDifPart3)
        Me.pnlAltDifPart3.Controls.Add(Me.lblAltDifPart31)
        Me.pnlAltDifPart3.Controls.Add(Me.nudAltDifPart3)
        Me.pnlAltDifPart3.Location = New System.Drawing.Point(118, 14)
        Me.pnlAltDifPart3.Name = "pnlAltDifPart3"
        Me.pnlAltDifPart3.Size = New System.Drawing.Size(108, 39)
        Me.pnlAltDifPart3.TabIndex = 125
        '
        'lblAltDifPart3
        '
        Me.lblAltDifPart3.AutoSize = True
        Me.lblAltDifPart3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltDifPart3.Location = New System.Drawing.Point(1, 2)
        Me.lblAltDifPart3.Name = "lblAltDifPart3"
        Me.lblAltDifPart3.Size = New System.Drawing.Size(106, 13)
        Me.lblAltDifPart3.TabIndex = 96
        Me.lblAltDifPart3.Text = "Bereich der Differenz"
        '
        'lblAltDifPart31
        '
        Me.lblAltDifPart31.AutoSize = True
        Me.lblAltDifPart31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltDifPart31.Location = New System.Drawing.Point(49, 19)
        Me.lblAltDifPart31.Name = "lblAltDifPart31"
        Me.lblAltDifPart31.Size = New System.Drawing.Size(50, 13)
        Me.lblAltDifPart31.TabIndex = 94
        Me.lblAltDifPart31.Text = "+/- Jahre"
        '
        'nudAltDifPart3
        '
        Me.nudAltDifPart3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltDifPart3.Location = New System.Drawing.Point(1, 16)
        Me.nudAltDifPart3.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudAltDifPart3.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudAltDifPart3.Name = "nudAltDifPart3"
        Me.nudAltDifPart3.Size = New System.Drawing.Size(46, 20)
        Me.nudAltDifPart3.TabIndex = 95
        Me.nudAltDifPart3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAltDifPart3.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'pnlAltDifPart2
        '
        Me.pnlAltDifPart2.Controls.Add(Me.lblAltDifPart2)
        Me.pnlAltDifPart2.Controls.Add(Me.lblAltDifPart21)
        Me.pnlAltDifPart2.Controls.Add(Me.nudAltDifPart2)
        Me.pnlAltDifPart2.Location = New System.Drawing.Point(8, 14)
        Me.pnlAltDifPart2.Name = "pnlAltDifPart2"
        Me.pnlAltDifPart2.Size = New System.Drawing.Size(104, 39)
        Me.pnlAltDifPart2.TabIndex = 124
        '
        'lblAltDifPart2
        '
        Me.lblAltDifPart2.AutoSize = True
        Me.lblAltDifPart2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltDifPart2.Location = New System.Drawing.Point(1, 2)
        Me.lblAltDifPart2.Name = "lblAltDifPart2"
        Me.lblAltDifPart2.Size = New System.Drawing.Size(78, 13)
        Me.lblAltDifPart2.TabIndex = 96
        Me.lblAltDifPart2.Text = "Zeitintervalle in"
        '
        'lblAltDifPart21
        '
        Me.lblAltDifPart21.AutoSize = True
        Me.lblAltDifPart21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltDifPart21.Location = New System.Drawing.Point(49, 19)
        Me.lblAltDifPart21.Name = "lblAltDifPart21"
        Me.lblAltDifPart21.Size = New System.Drawing.Size(33, 13)
        Me.lblAltDifPart21.TabIndex = 94
        Me.lblAltDifPart21.Text = "Jahre"
        '
        'nudAltDifPart2
        '
        Me.nudAltDifPart2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltDifPart2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAltDifPart2.Location = New System.Drawing.Point(1, 16)
        Me.nudAltDifPart2.Name = "nudAltDifPart2"
        Me.nudAltDifPart2.Size = New System.Drawing.Size(46, 20)
        Me.nudAltDifPart2.TabIndex = 95
        Me.nudAltDifPart2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabDetD
        '
        Me.tabDetD.BackColor = System.Drawing.SystemColors.Control
        Me.tabDetD.Controls.Add(Me.tabStD)
        Me.tabDetD.Location = New System.Drawing.Point(4, 22)
        Me.tabDetD.Name = "tabDetD"
        Me.tabDetD.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDetD.Size = New System.Drawing.Size(551, 210)
        Me.tabDetD.TabIndex = 2
        Me.tabDetD.Text = "Tod"
        '
        'tabStD
        '
        Me.tabStD.Controls.Add(Me.tabDeat1)
        Me.tabStD.Controls.Add(Me.tabDeat2)
        Me.tabStD.Controls.Add(Me.tabDeat3)
        Me.tabStD.Location = New System.Drawing.Point(1, 1)
        Me.tabStD.Name = "tabStD"
        Me.tabStD.SelectedIndex = 0
        Me.tabStD.Size = New System.Drawing.Size(549, 206)
        Me.tabStD.TabIndex = 1
        '
        'tabDeat1
        '
        Me.tabDeat1.BackColor = System.Drawing.SystemColors.Control
        Me.tabDeat1.Controls.Add(Me.grpDmon)
        Me.tabDeat1.Controls.Add(Me.grpDold)
        Me.tabDeat1.Controls.Add(Me.grpDcaus)
        Me.tabDeat1.Location = New System.Drawing.Point(4, 22)
        Me.tabDeat1.Name = "tabDeat1"
        Me.tabDeat1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDeat1.Size = New System.Drawing.Size(541, 180)
        Me.tabDeat1.TabIndex = 0
        Me.tabDeat1.Text = "Todesursache/älteste Verstorbene/Sterbemonat"
        '
        'grpDmon
        '
        Me.grpDmon.Controls.Add(Me.lblDmonS)
        Me.grpDmon.Controls.Add(Me.chkDmonH)
        Me.grpDmon.Controls.Add(Me.lblDmon)
        Me.grpDmon.Controls.Add(Me.cmdDmon)
        Me.grpDmon.Controls.Add(Me.pnlDmon3)
        Me.grpDmon.Enabled = False
        Me.grpDmon.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDmon.Location = New System.Drawing.Point(277, 6)
        Me.grpDmon.Name = "grpDmon"
        Me.grpDmon.Size = New System.Drawing.Size(254, 78)
        Me.grpDmon.TabIndex = 137
        Me.grpDmon.TabStop = False
        Me.grpDmon.Text = "Sterbemonat"
        '
        'lblDmonS
        '
        Me.lblDmonS.AutoSize = True
        Me.lblDmonS.ForeColor = System.Drawing.Color.Green
        Me.lblDmonS.Location = New System.Drawing.Point(233, 25)
        Me.lblDmonS.Name = "lblDmonS"
        Me.lblDmonS.Size = New System.Drawing.Size(14, 13)
        Me.lblDmonS.TabIndex = 137
        Me.lblDmonS.Text = "Ʃ"
        '
        'chkDmonH
        '
        Me.chkDmonH.AutoSize = True
        Me.chkDmonH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDmonH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDmonH.Location = New System.Drawing.Point(10, 55)
        Me.chkDmonH.Name = "chkDmonH"
        Me.chkDmonH.Size = New System.Drawing.Size(172, 17)
        Me.chkDmonH.TabIndex = 135
        Me.chkDmonH.Text = "Sterbeort muss ""heimisch"" sein"
        '
        'lblDmon
        '
        Me.lblDmon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDmon.AutoSize = True
        Me.lblDmon.ForeColor = System.Drawing.Color.Green
        Me.lblDmon.Location = New System.Drawing.Point(218, 8)
        Me.lblDmon.Name = "lblDmon"
        Me.lblDmon.Size = New System.Drawing.Size(33, 13)
        Me.lblDmon.TabIndex = 128
        Me.lblDmon.Text = "dmon"
        '
        'cmdDmon
        '
        Me.cmdDmon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDmon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDmon.Image = CType(resources.GetObject("cmdDmon.Image"), System.Drawing.Image)
        Me.cmdDmon.Location = New System.Drawing.Point(230, 52)
        Me.cmdDmon.Name = "cmdDmon"
        Me.cmdDmon.Size = New System.Drawing.Size(17, 20)
        Me.cmdDmon.TabIndex = 127
        '
        'pnlDmon3
        '
        Me.pnlDmon3.Controls.Add(Me.lblDmon3)
        Me.pnlDmon3.Controls.Add(Me.lblDmon31)
        Me.pnlDmon3.Controls.Add(Me.nudDmon)
        Me.pnlDmon3.Location = New System.Drawing.Point(12, 14)
        Me.pnlDmon3.Name = "pnlDmon3"
        Me.pnlDmon3.Size = New System.Drawing.Size(104, 39)
        Me.pnlDmon3.TabIndex = 125
        '
        'lblDmon3
        '
        Me.lblDmon3.AutoSize = True
        Me.lblDmon3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmon3.Location = New System.Drawing.Point(1, 2)
        Me.lblDmon3.Name = "lblDmon3"
        Me.lblDmon3.Size = New System.Drawing.Size(78, 13)
        Me.lblDmon3.TabIndex = 96
        Me.lblDmon3.Text = "Zeitintervalle in"
        '
        'lblDmon31
        '
        Me.lblDmon31.AutoSize = True
        Me.lblDmon31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmon31.Location = New System.Drawing.Point(49, 19)
        Me.lblDmon31.Name = "lblDmon31"
        Me.lblDmon31.Size = New System.Drawing.Size(33, 13)
        Me.lblDmon31.TabIndex = 94
        Me.lblDmon31.Text = "Jahre"
        '
        'nudDmon
        '
        Me.nudDmon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudDmon.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudDmon.Location = New System.Drawing.Point(1, 16)
        Me.nudDmon.Name = "nudDmon"
        Me.nudDmon.Size = New System.Drawing.Size(46, 20)
        Me.nudDmon.TabIndex = 95
        Me.nudDmon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpDold
        '
        Me.grpDold.Controls.Add(Me.chkDoldH)
        Me.grpDold.Controls.Add(Me.cmdDold)
        Me.grpDold.Controls.Add(Me.chkDoldDat)
        Me.grpDold.Controls.Add(Me.pnlDold3)
        Me.grpDold.Enabled = False
        Me.grpDold.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDold.Location = New System.Drawing.Point(8, 84)
        Me.grpDold.Name = "grpDold"
        Me.grpDold.Size = New System.Drawing.Size(260, 78)
        Me.grpDold.TabIndex = 127
        Me.grpDold.TabStop = False
        Me.grpDold.Text = "Älteste Verstorbene"
        '
        'chkDoldH
        '
        Me.chkDoldH.AutoSize = True
        Me.chkDoldH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDoldH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDoldH.Location = New System.Drawing.Point(10, 55)
        Me.chkDoldH.Name = "chkDoldH"
        Me.chkDoldH.Size = New System.Drawing.Size(172, 17)
        Me.chkDoldH.TabIndex = 135
        Me.chkDoldH.Text = "Sterbeort muss ""heimisch"" sein"
        '
        'cmdDold
        '
        Me.cmdDold.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDold.Image = CType(resources.GetObject("cmdDold.Image"), System.Drawing.Image)
        Me.cmdDold.Location = New System.Drawing.Point(236, 52)
        Me.cmdDold.Name = "cmdDold"
        Me.cmdDold.Size = New System.Drawing.Size(17, 20)
        Me.cmdDold.TabIndex = 129
        '
        'chkDoldDat
        '
        Me.chkDoldDat.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDoldDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDoldDat.Location = New System.Drawing.Point(124, 14)
        Me.chkDoldDat.Name = "chkDoldDat"
        Me.chkDoldDat.Size = New System.Drawing.Size(106, 43)
        Me.chkDoldDat.TabIndex = 128
        Me.chkDoldDat.Text = "Ungenaue" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datumangaben" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "einschliessen"
        '
        'pnlDold3
        '
        Me.pnlDold3.Controls.Add(Me.lblDold3)
        Me.pnlDold3.Controls.Add(Me.lblDold31)
        Me.pnlDold3.Controls.Add(Me.nudDold3)
        Me.pnlDold3.Location = New System.Drawing.Point(12, 14)
        Me.pnlDold3.Name = "pnlDold3"
        Me.pnlDold3.Size = New System.Drawing.Size(104, 39)
        Me.pnlDold3.TabIndex = 125
        '
        'lblDold3
        '
        Me.lblDold3.AutoSize = True
        Me.lblDold3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDold3.Location = New System.Drawing.Point(1, 2)
        Me.lblDold3.Name = "lblDold3"
        Me.lblDold3.Size = New System.Drawing.Size(74, 13)
        Me.lblDold3.TabIndex = 96
        Me.lblDold3.Text = "Plätze - Top #"
        '
        'lblDold31
        '
        Me.lblDold31.AutoSize = True
        Me.lblDold31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDold31.Location = New System.Drawing.Point(53, 19)
        Me.lblDold31.Name = "lblDold31"
        Me.lblDold31.Size = New System.Drawing.Size(39, 13)
        Me.lblDold31.TabIndex = 94
        Me.lblDold31.Text = "Anzahl"
        '
        'nudDold3
        '
        Me.nudDold3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudDold3.Location = New System.Drawing.Point(1, 16)
        Me.nudDold3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudDold3.Name = "nudDold3"
        Me.nudDold3.Size = New System.Drawing.Size(50, 20)
        Me.nudDold3.TabIndex = 95
        Me.nudDold3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpDcaus
        '
        Me.grpDcaus.Controls.Add(Me.chkDcausH)
        Me.grpDcaus.Controls.Add(Me.cmdDcaus)
        Me.grpDcaus.Controls.Add(Me.pnlDcaus3)
        Me.grpDcaus.Enabled = False
        Me.grpDcaus.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDcaus.Location = New System.Drawing.Point(8, 6)
        Me.grpDcaus.Name = "grpDcaus"
        Me.grpDcaus.Size = New System.Drawing.Size(260, 78)
        Me.grpDcaus.TabIndex = 125
        Me.grpDcaus.TabStop = False
        Me.grpDcaus.Text = "Todesursachen"
        '
        'chkDcausH
        '
        Me.chkDcausH.AutoSize = True
        Me.chkDcausH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDcausH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDcausH.Location = New System.Drawing.Point(10, 55)
        Me.chkDcausH.Name = "chkDcausH"
        Me.chkDcausH.Size = New System.Drawing.Size(172, 17)
        Me.chkDcausH.TabIndex = 135
        Me.chkDcausH.Text = "Sterbeort muss ""heimisch"" sein"
        '
        'cmdDcaus
        '
        Me.cmdDcaus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDcaus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDcaus.Image = CType(resources.GetObject("cmdDcaus.Image"), System.Drawing.Image)
        Me.cmdDcaus.Location = New System.Drawing.Point(236, 52)
        Me.cmdDcaus.Name = "cmdDcaus"
        Me.cmdDcaus.Size = New System.Drawing.Size(17, 20)
        Me.cmdDcaus.TabIndex = 126
        '
        'pnlDcaus3
        '
        Me.pnlDcaus3.Controls.Add(Me.lblDcaus3)
        Me.pnlDcaus3.Controls.Add(Me.lblDcaus31)
        Me.pnlDcaus3.Controls.Add(Me.nudDcaus3)
        Me.pnlDcaus3.Location = New System.Drawing.Point(12, 14)
        Me.pnlDcaus3.Name = "pnlDcaus3"
        Me.pnlDcaus3.Size = New System.Drawing.Size(104, 39)
        Me.pnlDcaus3.TabIndex = 125
        '
        'lblDcaus3
        '
        Me.lblDcaus3.AutoSize = True
        Me.lblDcaus3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDcaus3.Location = New System.Drawing.Point(1, 2)
        Me.lblDcaus3.Name = "lblDcaus3"
        Me.lblDcaus3.Size = New System.Drawing.Size(74, 13)
        Me.lblDcaus3.TabIndex = 96
        Me.lblDcaus3.Text = "Plätze - Top #"
        '
        'lblDcaus31
        '
        Me.lblDcaus31.AutoSize = True
        Me.lblDcaus31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDcaus31.Location = New System.Drawing.Point(53, 19)
        Me.lblDcaus31.Name = "lblDcaus31"
        Me.lblDcaus31.Size = New System.Drawing.Size(39, 13)
        Me.lblDcaus31.TabIndex = 94
        Me.lblDcaus31.Text = "Anzahl"
        '
        'nudDcaus3
        '
        Me.nudDcaus3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudDcaus3.Location = New System.Drawing.Point(1, 16)
        Me.nudDcaus3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudDcaus3.Name = "nudDcaus3"
        Me.nudDcaus3.Size = New System.Drawing.Size(50, 20)
        Me.nudDcaus3.TabIndex = 95
        Me.nudDcaus3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabDeat2
        '
        Me.tabDeat2.BackColor = System.Drawing.SystemColors.Control
        Me.tabDeat2.Controls.Add(Me.grpMothD)
        Me.tabDeat2.Controls.Add(Me.grpInfaD)
        Me.tabDeat2.Location = New System.Drawing.Point(4, 22)
        Me.tabDeat2.Name = "tabDeat2"
        Me.tabDeat2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDeat2.Size = New System.Drawing.Size(541, 180)
        Me.tabDeat2.TabIndex = 1
        Me.tabDeat2.Text = "Säugling/Mütter Sterblichkeit"
        '
        'grpMothD
        '
        Me.grpMothD.Controls.Add(Me.chkMothDH)
        Me.grpMothD.Controls.Add(Me.pnlMothD4)
        Me.grpMothD.Controls.Add(Me.lblMothDc)
        Me.grpMothD.Controls.Add(Me.cmdMothD)
        Me.grpMothD.Controls.Add(Me.pnlMothD3)
        Me.grpMothD.Controls.Add(Me.pnlMothD2)
        Me.grpMothD.Enabled = False
        Me.grpMothD.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMothD.Location = New System.Drawing.Point(8, 84)
        Me.grpMothD.Name = "grpMothD"
        Me.grpMothD.Size = New System.Drawing.Size(374, 78)
        Me.grpMothD.TabIndex = 128
        Me.grpMothD.TabStop = False
        Me.grpMothD.Text = "Müttersterblichkeit"
        '
        'chkMothDH
        '
        Me.chkMothDH.AutoSize = True
        Me.chkMothDH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMothDH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMothDH.Location = New System.Drawing.Point(10, 55)
        Me.chkMothDH.Name = "chkMothDH"
        Me.chkMothDH.Size = New System.Drawing.Size(172, 17)
        Me.chkMothDH.TabIndex = 135
        Me.chkMothDH.Text = "Sterbeort muss ""heimisch"" sein"
        '
        'pnlMothD4
        '
        Me.pnlMothD4.Controls.Add(Me.lblMothD4)
        Me.pnlMothD4.Controls.Add(Me.lblMothD41)
        Me.pnlMothD4.Controls.Add(Me.nudMothD4)
        Me.pnlMothD4.Location = New System.Drawing.Point(232, 14)
        Me.pnlMothD4.Name = "pnlMothD4"
        Me.pnlMothD4.Size = New System.Drawing.Size(104, 39)
        Me.pnlMothD4.TabIndex = 126
        '
        'lblMothD4
        '
        Me.lblMothD4.AutoSize = True
        Me.lblMothD4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMothD4.Location = New System.Drawing.Point(1, 2)
        Me.lblMothD4.Name = "lblMothD4"
        Me.lblMothD4.Size = New System.Drawing.Size(65, 13)
        Me.lblMothD4.TabIndex = 96
        Me.lblMothD4.Text = "Zeitstufen in"
        '
        'lblMothD41
        '
        Me.lblMothD41.AutoSize = True
        Me.lblMothD41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMothD41.Location = New System.Drawing.Point(49, 19)
        Me.lblMothD41.Name = "lblMothD41"
        Me.lblMothD41.Size = New System.Drawing.Size(48, 13)
        Me.lblMothD41.TabIndex = 94
        Me.lblMothD41.Text = "Wochen"
        '
        'nudMothD4
        '
        Me.nudMothD4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudMothD4.Location = New System.Drawing.Point(1, 16)
        Me.nudMothD4.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudMothD4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMothD4.Name = "nudMothD4"
        Me.nudMothD4.Size = New System.Drawing.Size(46, 20)
        Me.nudMothD4.TabIndex = 95
        Me.nudMothD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMothD4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMothDc
        '
        Me.lblMothDc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMothDc.AutoSize = True
        Me.lblMothDc.ForeColor = System.Drawing.Color.Green
        Me.lblMothDc.Location = New System.Drawing.Point(342, 8)
        Me.lblMothDc.Name = "lblMothDc"
        Me.lblMothDc.Size = New System.Drawing.Size(30, 13)
        Me.lblMothDc.TabIndex = 127
        Me.lblMothDc.Text = "dmot"
        '
        'cmdMothD
        '
        Me.cmdMothD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMothD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMothD.Image = CType(resources.GetObject("cmdMothD.Image"), System.Drawing.Image)
        Me.cmdMothD.Location = New System.Drawing.Point(350, 52)
        Me.cmdMothD.Name = "cmdMothD"
        Me.cmdMothD.Size = New System.Drawing.Size(17, 20)
        Me.cmdMothD.TabIndex = 126
        '
        'pnlMothD3
        '
        Me.pnlMothD3.Controls.Add(Me.lblMothD3)
        Me.pnlMothD3.Controls.Add(Me.lblMothD31)
        Me.pnlMothD3.Controls.Add(Me.nudMothD3)
        Me.pnlMothD3.Location = New System.Drawing.Point(122, 14)
        Me.pnlMothD3.Name = "pnlMothD3"
        Me.pnlMothD3.Size = New System.Drawing.Size(104, 39)
        Me.pnlMothD3.TabIndex = 125
        '
        'lblMothD3
        '
        Me.lblMothD3.AutoSize = True
        Me.lblMothD3.ForeColor = System.Drawing.SystemColors.ControlText
    End Sub
End Class
