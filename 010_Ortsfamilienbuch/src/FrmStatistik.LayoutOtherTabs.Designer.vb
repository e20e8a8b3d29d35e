Partial Class FrmStatistik
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStatistik))
        '
        'lblMothD3
        '
        Me.lblMothD3.Location = New System.Drawing.Point(1, 2)
        Me.lblMothD3.Name = "lblMothD3"
        Me.lblMothD3.Size = New System.Drawing.Size(52, 13)
        Me.lblMothD3.TabIndex = 96
        Me.lblMothD3.Text = "Dauer bis"
        '
        'lblMothD31
        '
        Me.lblMothD31.AutoSize = True
        Me.lblMothD31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMothD31.Location = New System.Drawing.Point(49, 19)
        Me.lblMothD31.Name = "lblMothD31"
        Me.lblMothD31.Size = New System.Drawing.Size(48, 13)
        Me.lblMothD31.TabIndex = 94
        Me.lblMothD31.Text = "Wochen"
        '
        'nudMothD3
        '
        Me.nudMothD3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudMothD3.Location = New System.Drawing.Point(1, 16)
        Me.nudMothD3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudMothD3.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudMothD3.Name = "nudMothD3"
        Me.nudMothD3.Size = New System.Drawing.Size(46, 20)
        Me.nudMothD3.TabIndex = 95
        Me.nudMothD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMothD3.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'pnlMothD2
        '
        Me.pnlMothD2.Controls.Add(Me.lblMothD2)
        Me.pnlMothD2.Controls.Add(Me.lblMothD21)
        Me.pnlMothD2.Controls.Add(Me.nudMothD2)
        Me.pnlMothD2.Location = New System.Drawing.Point(12, 14)
        Me.pnlMothD2.Name = "pnlMothD2"
        Me.pnlMothD2.Size = New System.Drawing.Size(104, 39)
        Me.pnlMothD2.TabIndex = 124
        '
        'lblMothD2
        '
        Me.lblMothD2.AutoSize = True
        Me.lblMothD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMothD2.Location = New System.Drawing.Point(1, 2)
        Me.lblMothD2.Name = "lblMothD2"
        Me.lblMothD2.Size = New System.Drawing.Size(78, 13)
        Me.lblMothD2.TabIndex = 96
        Me.lblMothD2.Text = "Zeitintervalle in"
        '
        'lblMothD21
        '
        Me.lblMothD21.AutoSize = True
        Me.lblMothD21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMothD21.Location = New System.Drawing.Point(49, 19)
        Me.lblMothD21.Name = "lblMothD21"
        Me.lblMothD21.Size = New System.Drawing.Size(33, 13)
        Me.lblMothD21.TabIndex = 94
        Me.lblMothD21.Text = "Jahre"
        '
        'nudMothD2
        '
        Me.nudMothD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudMothD2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudMothD2.Location = New System.Drawing.Point(1, 16)
        Me.nudMothD2.Name = "nudMothD2"
        Me.nudMothD2.Size = New System.Drawing.Size(46, 20)
        Me.nudMothD2.TabIndex = 95
        Me.nudMothD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpInfaD
        '
        Me.grpInfaD.Controls.Add(Me.chkInfaDH)
        Me.grpInfaD.Controls.Add(Me.pnlInfaD4)
        Me.grpInfaD.Controls.Add(Me.lblInfaDc)
        Me.grpInfaD.Controls.Add(Me.cmdInfaD)
        Me.grpInfaD.Controls.Add(Me.pnlInfaD3)
        Me.grpInfaD.Controls.Add(Me.pnlInfaD2)
        Me.grpInfaD.Enabled = False
        Me.grpInfaD.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpInfaD.Location = New System.Drawing.Point(8, 6)
        Me.grpInfaD.Name = "grpInfaD"
        Me.grpInfaD.Size = New System.Drawing.Size(374, 78)
        Me.grpInfaD.TabIndex = 126
        Me.grpInfaD.TabStop = False
        Me.grpInfaD.Text = "Säuglingssterblichkeit"
        '
        'chkInfaDH
        '
        Me.chkInfaDH.AutoSize = True
        Me.chkInfaDH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkInfaDH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInfaDH.Location = New System.Drawing.Point(10, 55)
        Me.chkInfaDH.Name = "chkInfaDH"
        Me.chkInfaDH.Size = New System.Drawing.Size(172, 17)
        Me.chkInfaDH.TabIndex = 135
        Me.chkInfaDH.Text = "Sterbeort muss ""heimisch"" sein"
        '
        'pnlInfaD4
        '
        Me.pnlInfaD4.Controls.Add(Me.lblInfaD4)
        Me.pnlInfaD4.Controls.Add(Me.lblInfaD41)
        Me.pnlInfaD4.Controls.Add(Me.nudInfaD4)
        Me.pnlInfaD4.Location = New System.Drawing.Point(232, 14)
        Me.pnlInfaD4.Name = "pnlInfaD4"
        Me.pnlInfaD4.Size = New System.Drawing.Size(104, 39)
        Me.pnlInfaD4.TabIndex = 126
        '
        'lblInfaD4
        '
        Me.lblInfaD4.AutoSize = True
        Me.lblInfaD4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfaD4.Location = New System.Drawing.Point(1, 2)
        Me.lblInfaD4.Name = "lblInfaD4"
        Me.lblInfaD4.Size = New System.Drawing.Size(65, 13)
        Me.lblInfaD4.TabIndex = 96
        Me.lblInfaD4.Text = "Zeitstufen in"
        '
        'lblInfaD41
        '
        Me.lblInfaD41.AutoSize = True
        Me.lblInfaD41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfaD41.Location = New System.Drawing.Point(49, 19)
        Me.lblInfaD41.Name = "lblInfaD41"
        Me.lblInfaD41.Size = New System.Drawing.Size(43, 13)
        Me.lblInfaD41.TabIndex = 94
        Me.lblInfaD41.Text = "Monate"
        '
        'nudInfaD4
        '
        Me.nudInfaD4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudInfaD4.Location = New System.Drawing.Point(1, 16)
        Me.nudInfaD4.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudInfaD4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudInfaD4.Name = "nudInfaD4"
        Me.nudInfaD4.Size = New System.Drawing.Size(46, 20)
        Me.nudInfaD4.TabIndex = 95
        Me.nudInfaD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInfaD4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblInfaDc
        '
        Me.lblInfaDc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfaDc.AutoSize = True
        Me.lblInfaDc.ForeColor = System.Drawing.Color.Green
        Me.lblInfaDc.Location = New System.Drawing.Point(348, 8)
        Me.lblInfaDc.Name = "lblInfaDc"
        Me.lblInfaDc.Size = New System.Drawing.Size(24, 13)
        Me.lblInfaDc.TabIndex = 127
        Me.lblInfaDc.Text = "dinf"
        '
        'cmdInfaD
        '
        Me.cmdInfaD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdInfaD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInfaD.Image = CType(resources.GetObject("cmdInfaD.Image"), System.Drawing.Image)
        Me.cmdInfaD.Location = New System.Drawing.Point(350, 52)
        Me.cmdInfaD.Name = "cmdInfaD"
        Me.cmdInfaD.Size = New System.Drawing.Size(17, 20)
        Me.cmdInfaD.TabIndex = 126
        '
        'pnlInfaD3
        '
        Me.pnlInfaD3.Controls.Add(Me.lblInfaD3)
        Me.pnlInfaD3.Controls.Add(Me.lblInfaD31)
        Me.pnlInfaD3.Controls.Add(Me.nudInfaD3)
        Me.pnlInfaD3.Location = New System.Drawing.Point(122, 14)
        Me.pnlInfaD3.Name = "pnlInfaD3"
        Me.pnlInfaD3.Size = New System.Drawing.Size(104, 39)
        Me.pnlInfaD3.TabIndex = 125
        '
        'lblInfaD3
        '
        Me.lblInfaD3.AutoSize = True
        Me.lblInfaD3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfaD3.Location = New System.Drawing.Point(1, 2)
        Me.lblInfaD3.Name = "lblInfaD3"
        Me.lblInfaD3.Size = New System.Drawing.Size(44, 13)
        Me.lblInfaD3.TabIndex = 96
        Me.lblInfaD3.Text = "Alter bis"
        '
        'lblInfaD31
        '
        Me.lblInfaD31.AutoSize = True
        Me.lblInfaD31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfaD31.Location = New System.Drawing.Point(49, 19)
        Me.lblInfaD31.Name = "lblInfaD31"
        Me.lblInfaD31.Size = New System.Drawing.Size(43, 13)
        Me.lblInfaD31.TabIndex = 94
        Me.lblInfaD31.Text = "Monate"
        '
        'nudInfaD3
        '
        Me.nudInfaD3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudInfaD3.Location = New System.Drawing.Point(1, 16)
        Me.nudInfaD3.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.nudInfaD3.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudInfaD3.Name = "nudInfaD3"
        Me.nudInfaD3.Size = New System.Drawing.Size(46, 20)
        Me.nudInfaD3.TabIndex = 95
        Me.nudInfaD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInfaD3.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'pnlInfaD2
        '
        Me.pnlInfaD2.Controls.Add(Me.lblInfaD2)
        Me.pnlInfaD2.Controls.Add(Me.lblInfaD21)
        Me.pnlInfaD2.Controls.Add(Me.nudInfaD2)
        Me.pnlInfaD2.Location = New System.Drawing.Point(12, 14)
        Me.pnlInfaD2.Name = "pnlInfaD2"
        Me.pnlInfaD2.Size = New System.Drawing.Size(104, 39)
        Me.pnlInfaD2.TabIndex = 124
        '
        'lblInfaD2
        '
        Me.lblInfaD2.AutoSize = True
        Me.lblInfaD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfaD2.Location = New System.Drawing.Point(1, 2)
        Me.lblInfaD2.Name = "lblInfaD2"
        Me.lblInfaD2.Size = New System.Drawing.Size(78, 13)
        Me.lblInfaD2.TabIndex = 96
        Me.lblInfaD2.Text = "Zeitintervalle in"
        '
        'lblInfaD21
        '
        Me.lblInfaD21.AutoSize = True
        Me.lblInfaD21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfaD21.Location = New System.Drawing.Point(49, 19)
        Me.lblInfaD21.Name = "lblInfaD21"
        Me.lblInfaD21.Size = New System.Drawing.Size(33, 13)
        Me.lblInfaD21.TabIndex = 94
        Me.lblInfaD21.Text = "Jahre"
        '
        'nudInfaD2
        '
        Me.nudInfaD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudInfaD2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudInfaD2.Location = New System.Drawing.Point(1, 16)
        Me.nudInfaD2.Name = "nudInfaD2"
        Me.nudInfaD2.Size = New System.Drawing.Size(46, 20)
        Me.nudInfaD2.TabIndex = 95
        Me.nudInfaD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabDeat3
        '
        Me.tabDeat3.BackColor = System.Drawing.SystemColors.Control
        Me.tabDeat3.Controls.Add(Me.grpAltD)
        Me.tabDeat3.Controls.Add(Me.grpChilD)
        Me.tabDeat3.Location = New System.Drawing.Point(4, 22)
        Me.tabDeat3.Name = "tabDeat3"
        Me.tabDeat3.Size = New System.Drawing.Size(541, 180)
        Me.tabDeat3.TabIndex = 2
        Me.tabDeat3.Text = "Kinder/allgem. Sterblichkeit"
        '
        'grpAltD
        '
        Me.grpAltD.Controls.Add(Me.chkAltDH)
        Me.grpAltD.Controls.Add(Me.pnlAltD4)
        Me.grpAltD.Controls.Add(Me.lblAltDc)
        Me.grpAltD.Controls.Add(Me.cmdAltD)
        Me.grpAltD.Controls.Add(Me.pnlAltD3)
        Me.grpAltD.Controls.Add(Me.pnlAltD2)
        Me.grpAltD.Enabled = False
        Me.grpAltD.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAltD.Location = New System.Drawing.Point(8, 84)
        Me.grpAltD.Name = "grpAltD"
        Me.grpAltD.Size = New System.Drawing.Size(374, 78)
        Me.grpAltD.TabIndex = 125
        Me.grpAltD.TabStop = False
        Me.grpAltD.Text = "allgemeine Sterblichkeit"
        '
        'chkAltDH
        '
        Me.chkAltDH.AutoSize = True
        Me.chkAltDH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAltDH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAltDH.Location = New System.Drawing.Point(10, 55)
        Me.chkAltDH.Name = "chkAltDH"
        Me.chkAltDH.Size = New System.Drawing.Size(172, 17)
        Me.chkAltDH.TabIndex = 134
        Me.chkAltDH.Text = "Sterbeort muss ""heimisch"" sein"
        '
        'pnlAltD4
        '
        Me.pnlAltD4.Controls.Add(Me.lblAltD4)
        Me.pnlAltD4.Controls.Add(Me.lblAltD41)
        Me.pnlAltD4.Controls.Add(Me.nudAltD4)
        Me.pnlAltD4.Location = New System.Drawing.Point(232, 14)
        Me.pnlAltD4.Name = "pnlAltD4"
        Me.pnlAltD4.Size = New System.Drawing.Size(104, 39)
        Me.pnlAltD4.TabIndex = 130
        '
        'lblAltD4
        '
        Me.lblAltD4.AutoSize = True
        Me.lblAltD4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltD4.Location = New System.Drawing.Point(1, 2)
        Me.lblAltD4.Name = "lblAltD4"
        Me.lblAltD4.Size = New System.Drawing.Size(65, 13)
        Me.lblAltD4.TabIndex = 96
        Me.lblAltD4.Text = "Zeitstufen in"
        '
        'lblAltD41
        '
        Me.lblAltD41.AutoSize = True
        Me.lblAltD41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltD41.Location = New System.Drawing.Point(49, 19)
        Me.lblAltD41.Name = "lblAltD41"
        Me.lblAltD41.Size = New System.Drawing.Size(33, 13)
        Me.lblAltD41.TabIndex = 94
        Me.lblAltD41.Text = "Jahre"
        '
        'nudAltD4
        '
        Me.nudAltD4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltD4.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAltD4.Location = New System.Drawing.Point(1, 16)
        Me.nudAltD4.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudAltD4.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAltD4.Name = "nudAltD4"
        Me.nudAltD4.Size = New System.Drawing.Size(46, 20)
        Me.nudAltD4.TabIndex = 95
        Me.nudAltD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAltD4.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblAltDc
        '
        Me.lblAltDc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAltDc.AutoSize = True
        Me.lblAltDc.ForeColor = System.Drawing.Color.Green
        Me.lblAltDc.Location = New System.Drawing.Point(341, 8)
        Me.lblAltDc.Name = "lblAltDc"
        Me.lblAltDc.Size = New System.Drawing.Size(31, 13)
        Me.lblAltDc.TabIndex = 127
        Me.lblAltDc.Text = "dage"
        '
        'cmdAltD
        '
        Me.cmdAltD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAltD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAltD.Image = CType(resources.GetObject("cmdAltD.Image"), System.Drawing.Image)
        Me.cmdAltD.Location = New System.Drawing.Point(350, 52)
        Me.cmdAltD.Name = "cmdAltD"
        Me.cmdAltD.Size = New System.Drawing.Size(17, 20)
        Me.cmdAltD.TabIndex = 128
        '
        'pnlAltD3
        '
        Me.pnlAltD3.Controls.Add(Me.lblAltD3)
        Me.pnlAltD3.Controls.Add(Me.lblAltD31)
        Me.pnlAltD3.Controls.Add(Me.nudAltD3)
        Me.pnlAltD3.Location = New System.Drawing.Point(122, 14)
        Me.pnlAltD3.Name = "pnlAltD3"
        Me.pnlAltD3.Size = New System.Drawing.Size(104, 39)
        Me.pnlAltD3.TabIndex = 126
        '
        'lblAltD3
        '
        Me.lblAltD3.AutoSize = True
        Me.lblAltD3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltD3.Location = New System.Drawing.Point(1, 2)
        Me.lblAltD3.Name = "lblAltD3"
        Me.lblAltD3.Size = New System.Drawing.Size(44, 13)
        Me.lblAltD3.TabIndex = 96
        Me.lblAltD3.Text = "Alter bis"
        '
        'lblAltD31
        '
        Me.lblAltD31.AutoSize = True
        Me.lblAltD31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltD31.Location = New System.Drawing.Point(49, 19)
        Me.lblAltD31.Name = "lblAltD31"
        Me.lblAltD31.Size = New System.Drawing.Size(33, 13)
        Me.lblAltD31.TabIndex = 94
        Me.lblAltD31.Text = "Jahre"
        '
        'nudAltD3
        '
        Me.nudAltD3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltD3.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudAltD3.Location = New System.Drawing.Point(1, 16)
        Me.nudAltD3.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudAltD3.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudAltD3.Name = "nudAltD3"
        Me.nudAltD3.Size = New System.Drawing.Size(46, 20)
        Me.nudAltD3.TabIndex = 95
        Me.nudAltD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAltD3.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'pnlAltD2
        '
        Me.pnlAltD2.Controls.Add(Me.lblAltD2)
        Me.pnlAltD2.Controls.Add(Me.lblAltD21)
        Me.pnlAltD2.Controls.Add(Me.nudAltD2)
        Me.pnlAltD2.Location = New System.Drawing.Point(12, 14)
        Me.pnlAltD2.Name = "pnlAltD2"
        Me.pnlAltD2.Size = New System.Drawing.Size(104, 39)
        Me.pnlAltD2.TabIndex = 125
        '
        'lblAltD2
        '
        Me.lblAltD2.AutoSize = True
        Me.lblAltD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltD2.Location = New System.Drawing.Point(1, 2)
        Me.lblAltD2.Name = "lblAltD2"
        Me.lblAltD2.Size = New System.Drawing.Size(78, 13)
        Me.lblAltD2.TabIndex = 96
        Me.lblAltD2.Text = "Zeitintervalle in"
        '
        'lblAltD21
        '
        Me.lblAltD21.AutoSize = True
        Me.lblAltD21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltD21.Location = New System.Drawing.Point(49, 19)
        Me.lblAltD21.Name = "lblAltD21"
        Me.lblAltD21.Size = New System.Drawing.Size(33, 13)
        Me.lblAltD21.TabIndex = 94
        Me.lblAltD21.Text = "Jahre"
        '
        'nudAltD2
        '
        Me.nudAltD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltD2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAltD2.Location = New System.Drawing.Point(1, 16)
        Me.nudAltD2.Name = "nudAltD2"
        Me.nudAltD2.Size = New System.Drawing.Size(46, 20)
        Me.nudAltD2.TabIndex = 95
        Me.nudAltD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpChilD
        '
        Me.grpChilD.Controls.Add(Me.chkChilDH)
        Me.grpChilD.Controls.Add(Me.pnlChilD4)
        Me.grpChilD.Controls.Add(Me.lblChilDc)
        Me.grpChilD.Controls.Add(Me.cmdChildD)
        Me.grpChilD.Controls.Add(Me.pnlChilD3)
        Me.grpChilD.Controls.Add(Me.pnlChilD2)
        Me.grpChilD.Enabled = False
        Me.grpChilD.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpChilD.Location = New System.Drawing.Point(8, 6)
        Me.grpChilD.Name = "grpChilD"
        Me.grpChilD.Size = New System.Drawing.Size(374, 78)
        Me.grpChilD.TabIndex = 127
        Me.grpChilD.TabStop = False
        Me.grpChilD.Text = "Kindersterblichkeit"
        '
        'chkChilDH
        '
        Me.chkChilDH.AutoSize = True
        Me.chkChilDH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkChilDH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChilDH.Location = New System.Drawing.Point(10, 55)
        Me.chkChilDH.Name = "chkChilDH"
        Me.chkChilDH.Size = New System.Drawing.Size(172, 17)
        Me.chkChilDH.TabIndex = 135
        Me.chkChilDH.Text = "Sterbeort muss ""heimisch"" sein"
        '
        'pnlChilD4
        '
        Me.pnlChilD4.Controls.Add(Me.lblChilD4)
        Me.pnlChilD4.Controls.Add(Me.lblChilD41)
        Me.pnlChilD4.Controls.Add(Me.nudChilD4)
        Me.pnlChilD4.Location = New System.Drawing.Point(232, 14)
        Me.pnlChilD4.Name = "pnlChilD4"
        Me.pnlChilD4.Size = New System.Drawing.Size(104, 39)
        Me.pnlChilD4.TabIndex = 129
        '
        'lblChilD4
        '
        Me.lblChilD4.AutoSize = True
        Me.lblChilD4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChilD4.Location = New System.Drawing.Point(1, 2)
        Me.lblChilD4.Name = "lblChilD4"
        Me.lblChilD4.Size = New System.Drawing.Size(65, 13)
        Me.lblChilD4.TabIndex = 96
        Me.lblChilD4.Text = "Zeitstufen in"
        '
        'lblChilD41
        '
        Me.lblChilD41.AutoSize = True
        Me.lblChilD41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChilD41.Location = New System.Drawing.Point(49, 19)
        Me.lblChilD41.Name = "lblChilD41"
        Me.lblChilD41.Size = New System.Drawing.Size(33, 13)
        Me.lblChilD41.TabIndex = 94
        Me.lblChilD41.Text = "Jahre"
        '
        'nudChilD4
        '
        Me.nudChilD4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudChilD4.Location = New System.Drawing.Point(1, 16)
        Me.nudChilD4.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudChilD4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudChilD4.Name = "nudChilD4"
        Me.nudChilD4.Size = New System.Drawing.Size(46, 20)
        Me.nudChilD4.TabIndex = 95
        Me.nudChilD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudChilD4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblChilDc
        '
        Me.lblChilDc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChilDc.AutoSize = True
        Me.lblChilDc.ForeColor = System.Drawing.Color.Green
        Me.lblChilDc.Location = New System.Drawing.Point(345, 8)
        Me.lblChilDc.Name = "lblChilDc"
        Me.lblChilDc.Size = New System.Drawing.Size(27, 13)
        Me.lblChilDc.TabIndex = 128
        Me.lblChilDc.Text = "dchi"
        '
        'cmdChildD
        '
        Me.cmdChildD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdChildD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChildD.Image = CType(resources.GetObject("cmdChildD.Image"), System.Drawing.Image)
        Me.cmdChildD.Location = New System.Drawing.Point(350, 52)
        Me.cmdChildD.Name = "cmdChildD"
        Me.cmdChildD.Size = New System.Drawing.Size(17, 20)
        Me.cmdChildD.TabIndex = 127
        '
        'pnlChilD3
        '
        Me.pnlChilD3.Controls.Add(Me.lblChilD3)
        Me.pnlChilD3.Controls.Add(Me.lblChilD31)
        Me.pnlChilD3.Controls.Add(Me.nudChilD3)
        Me.pnlChilD3.Location = New System.Drawing.Point(122, 14)
        Me.pnlChilD3.Name = "pnlChilD3"
        Me.pnlChilD3.Size = New System.Drawing.Size(104, 39)
        Me.pnlChilD3.TabIndex = 126
        '
        'lblChilD3
        '
        Me.lblChilD3.AutoSize = True
        Me.lblChilD3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChilD3.Location = New System.Drawing.Point(1, 2)
        Me.lblChilD3.Name = "lblChilD3"
        Me.lblChilD3.Size = New System.Drawing.Size(44, 13)
        Me.lblChilD3.TabIndex = 96
        Me.lblChilD3.Text = "Alter bis"
        '
        'lblChilD31
        '
        Me.lblChilD31.AutoSize = True
        Me.lblChilD31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChilD31.Location = New System.Drawing.Point(49, 19)
        Me.lblChilD31.Name = "lblChilD31"
        Me.lblChilD31.Size = New System.Drawing.Size(33, 13)
        Me.lblChilD31.TabIndex = 94
        Me.lblChilD31.Text = "Jahre"
        '
        'nudChilD3
        '
        Me.nudChilD3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudChilD3.Location = New System.Drawing.Point(1, 16)
        Me.nudChilD3.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudChilD3.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudChilD3.Name = "nudChilD3"
        Me.nudChilD3.Size = New System.Drawing.Size(46, 20)
        Me.nudChilD3.TabIndex = 95
        Me.nudChilD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudChilD3.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'pnlChilD2
        '
        Me.pnlChilD2.Controls.Add(Me.lblChilD2)
        Me.pnlChilD2.Controls.Add(Me.lblChilD21)
        Me.pnlChilD2.Controls.Add(Me.nudChilD2)
        Me.pnlChilD2.Location = New System.Drawing.Point(12, 14)
        Me.pnlChilD2.Name = "pnlChilD2"
        Me.pnlChilD2.Size = New System.Drawing.Size(104, 39)
        Me.pnlChilD2.TabIndex = 125
        '
        'lblChilD2
        '
        Me.lblChilD2.AutoSize = True
        Me.lblChilD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChilD2.Location = New System.Drawing.Point(1, 2)
        Me.lblChilD2.Name = "lblChilD2"
        Me.lblChilD2.Size = New System.Drawing.Size(78, 13)
        Me.lblChilD2.TabIndex = 96
        Me.lblChilD2.Text = "Zeitintervalle in"
        '
        'lblChilD21
        '
        Me.lblChilD21.AutoSize = True
        Me.lblChilD21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChilD21.Location = New System.Drawing.Point(49, 19)
        Me.lblChilD21.Name = "lblChilD21"
        Me.lblChilD21.Size = New System.Drawing.Size(33, 13)
        Me.lblChilD21.TabIndex = 94
        Me.lblChilD21.Text = "Jahre"
        '
        'nudChilD2
        '
        Me.nudChilD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudChilD2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudChilD2.Location = New System.Drawing.Point(1, 16)
        Me.nudChilD2.Name = "nudChilD2"
        Me.nudChilD2.Size = New System.Drawing.Size(46, 20)
        Me.nudChilD2.TabIndex = 95
        Me.nudChilD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabDetOth
        '
        Me.tabDetOth.BackColor = System.Drawing.SystemColors.Control
        Me.tabDetOth.Controls.Add(Me.tabStOthr)
        Me.tabDetOth.Location = New System.Drawing.Point(4, 22)
        Me.tabDetOth.Name = "tabDetOth"
        Me.tabDetOth.Size = New System.Drawing.Size(551, 210)
        Me.tabDetOth.TabIndex = 9
        Me.tabDetOth.Text = "Sonstige"
        '
        'tabStOthr
        '
        Me.tabStOthr.Controls.Add(Me.tabOthr1)
        Me.tabStOthr.Controls.Add(Me.tabOthr2)
        Me.tabStOthr.Location = New System.Drawing.Point(1, 1)
        Me.tabStOthr.Name = "tabStOthr"
        Me.tabStOthr.SelectedIndex = 0
        Me.tabStOthr.Size = New System.Drawing.Size(549, 206)
        Me.tabStOthr.TabIndex = 0
        '
        'tabOthr1
        '
        Me.tabOthr1.BackColor = System.Drawing.SystemColors.Control
        Me.tabOthr1.Controls.Add(Me.grpBMD)
        Me.tabOthr1.Controls.Add(Me.grpEmig)
        Me.tabOthr1.Controls.Add(Me.grpOccu)
        Me.tabOthr1.Location = New System.Drawing.Point(4, 22)
        Me.tabOthr1.Name = "tabOthr1"
        Me.tabOthr1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOthr1.Size = New System.Drawing.Size(541, 180)
        Me.tabOthr1.TabIndex = 0
        Me.tabOthr1.Text = "Sonstige 1"
        '
        'grpBMD
        '
        Me.grpBMD.Controls.Add(Me.lblBmdOs)
        Me.grpBMD.Controls.Add(Me.pnlBMDunehe)
        Me.grpBMD.Controls.Add(Me.chkBMDH)
        Me.grpBMD.Controls.Add(Me.lblBmdOc)
        Me.grpBMD.Controls.Add(Me.cmdBMD)
        Me.grpBMD.Controls.Add(Me.chkBMDunehe)
        Me.grpBMD.Controls.Add(Me.pnlBMD2)
        Me.grpBMD.Enabled = False
        Me.grpBMD.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBMD.Location = New System.Drawing.Point(290, 8)
        Me.grpBMD.Name = "grpBMD"
        Me.grpBMD.Size = New System.Drawing.Size(242, 156)
        Me.grpBMD.TabIndex = 129
        Me.grpBMD.TabStop = False
        Me.grpBMD.Text = "Geburten/Heiraten/Todesfälle"
        '
        'lblBmdOs
        '
        Me.lblBmdOs.AutoSize = True
        Me.lblBmdOs.ForeColor = System.Drawing.Color.Green
        Me.lblBmdOs.Location = New System.Drawing.Point(222, 25)
        Me.lblBmdOs.Name = "lblBmdOs"
        Me.lblBmdOs.Size = New System.Drawing.Size(14, 13)
        Me.lblBmdOs.TabIndex = 137
        Me.lblBmdOs.Text = "Ʃ"
        '
        'pnlBMDunehe
        '
        Me.pnlBMDunehe.Controls.Add(Me.chkBMDuneheBvM)
        Me.pnlBMDunehe.Controls.Add(Me.chkBMDuneheE)
        Me.pnlBMDunehe.Controls.Add(Me.chkBMDuneheM)
        Me.pnlBMDunehe.Location = New System.Drawing.Point(28, 86)
        Me.pnlBMDunehe.Name = "pnlBMDunehe"
        Me.pnlBMDunehe.Size = New System.Drawing.Size(180, 67)
        Me.pnlBMDunehe.TabIndex = 130
        '
        'chkBMDuneheBvM
        '
        Me.chkBMDuneheBvM.AutoSize = True
        Me.chkBMDuneheBvM.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkBMDuneheBvM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBMDuneheBvM.Location = New System.Drawing.Point(1, 36)
        Me.chkBMDuneheBvM.Name = "chkBMDuneheBvM"
        Me.chkBMDuneheBvM.Size = New System.Drawing.Size(128, 30)
        Me.chkBMDuneheBvM.TabIndex = 139
        Me.chkBMDuneheBvM.Text = "Geburt vor Ehe Eltern" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eltern unverheiratet"
        Me.chkBMDuneheBvM.UseVisualStyleBackColor = True
        '
        'chkBMDuneheE
        '
        Me.chkBMDuneheE.AutoSize = True
        Me.chkBMDuneheE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBMDuneheE.Location = New System.Drawing.Point(1, 2)
        Me.chkBMDuneheE.Name = "chkBMDuneheE"
        Me.chkBMDuneheE.Size = New System.Drawing.Size(135, 17)
        Me.chkBMDuneheE.TabIndex = 138
        Me.chkBMDuneheE.Text = "nur 1 Elternteil bekannt"
        Me.chkBMDuneheE.UseVisualStyleBackColor = True
        '
        'chkBMDuneheM
        '
        Me.chkBMDuneheM.AutoSize = True
        Me.chkBMDuneheM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBMDuneheM.Location = New System.Drawing.Point(1, 18)
        Me.chkBMDuneheM.Name = "chkBMDuneheM"
        Me.chkBMDuneheM.Size = New System.Drawing.Size(116, 17)
        Me.chkBMDuneheM.TabIndex = 137
        Me.chkBMDuneheM.Text = "nur Mutter bekannt"
        Me.chkBMDuneheM.UseVisualStyleBackColor = True
        '
        'chkBMDH
        '
        Me.chkBMDH.AutoSize = True
        Me.chkBMDH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkBMDH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBMDH.Location = New System.Drawing.Point(10, 55)
        Me.chkBMDH.Name = "chkBMDH"
        Me.chkBMDH.Size = New System.Drawing.Size(161, 17)
        Me.chkBMDH.TabIndex = 135
        Me.chkBMDH.Text = "Orte müssen ""heimisch"" sein"
        '
        'lblBmdOc
        '
        Me.lblBmdOc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBmdOc.AutoSize = True
        Me.lblBmdOc.ForeColor = System.Drawing.Color.Green
        Me.lblBmdOc.Location = New System.Drawing.Point(207, 11)
        Me.lblBmdOc.Name = "lblBmdOc"
        Me.lblBmdOc.Size = New System.Drawing.Size(33, 13)
        Me.lblBmdOc.TabIndex = 130
        Me.lblBmdOc.Text = "bmdq"
        '
        'cmdBMD
        '
        Me.cmdBMD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBMD.Image = CType(resources.GetObject("cmdBMD.Image"), System.Drawing.Image)
        Me.cmdBMD.Location = New System.Drawing.Point(218, 130)
        Me.cmdBMD.Name = "cmdBMD"
        Me.cmdBMD.Size = New System.Drawing.Size(17, 20)
        Me.cmdBMD.TabIndex = 126
        '
        'chkBMDunehe
        '
        Me.chkBMDunehe.AutoSize = True
        Me.chkBMDunehe.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkBMDunehe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBMDunehe.Location = New System.Drawing.Point(10, 72)
        Me.chkBMDunehe.Name = "chkBMDunehe"
        Me.chkBMDunehe.Size = New System.Drawing.Size(161, 17)
        Me.chkBMDunehe.TabIndex = 129
        Me.chkBMDunehe.Text = "Uneheliche Geburten zeigen"
        '
        'pnlBMD2
        '
        Me.pnlBMD2.Controls.Add(Me.lblBMD2)
        Me.pnlBMD2.Controls.Add(Me.lblBMD21)
        Me.pnlBMD2.Controls.Add(Me.nudBMD2)
        Me.pnlBMD2.Location = New System.Drawing.Point(8, 14)
        Me.pnlBMD2.Name = "pnlBMD2"
        Me.pnlBMD2.Size = New System.Drawing.Size(104, 39)
        Me.pnlBMD2.TabIndex = 125
        '
        'lblBMD2
        '
        Me.lblBMD2.AutoSize = True
        Me.lblBMD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBMD2.Location = New System.Drawing.Point(1, 2)
        Me.lblBMD2.Name = "lblBMD2"
        Me.lblBMD2.Size = New System.Drawing.Size(78, 13)
        Me.lblBMD2.TabIndex = 96
        Me.lblBMD2.Text = "Zeitintervalle in"
        '
        'lblBMD21
        '
        Me.lblBMD21.AutoSize = True
        Me.lblBMD21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBMD21.Location = New System.Drawing.Point(49, 19)
        Me.lblBMD21.Name = "lblBMD21"
        Me.lblBMD21.Size = New System.Drawing.Size(33, 13)
        Me.lblBMD21.TabIndex = 94
        Me.lblBMD21.Text = "Jahre"
        '
        'nudBMD2
        '
        Me.nudBMD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudBMD2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudBMD2.Location = New System.Drawing.Point(1, 16)
        Me.nudBMD2.Name = "nudBMD2"
        Me.nudBMD2.Size = New System.Drawing.Size(46, 20)
        Me.nudBMD2.TabIndex = 95
        Me.nudBMD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpEmig
        '
        Me.grpEmig.Controls.Add(Me.chkEmigH)
        Me.grpEmig.Controls.Add(Me.cmdEmig)
        Me.grpEmig.Controls.Add(Me.pnlEmig3)
        Me.grpEmig.Controls.Add(Me.pnlEmig2)
        Me.grpEmig.Enabled = False
        Me.grpEmig.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpEmig.Location = New System.Drawing.Point(8, 86)
        Me.grpEmig.Name = "grpEmig"
        Me.grpEmig.Size = New System.Drawing.Size(274, 78)
        Me.grpEmig.TabIndex = 128
        Me.grpEmig.TabStop = False
        Me.grpEmig.Text = "Auswanderungen"
        '
        'chkEmigH
        '
        Me.chkEmigH.AutoSize = True
        Me.chkEmigH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkEmigH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmigH.Location = New System.Drawing.Point(10, 55)
        Me.chkEmigH.Name = "chkEmigH"
        Me.chkEmigH.Size = New System.Drawing.Size(178, 17)
        Me.chkEmigH.TabIndex = 135
        Me.chkEmigH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'cmdEmig
        '
        Me.cmdEmig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEmig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEmig.Image = CType(resources.GetObject("cmdEmig.Image"), System.Drawing.Image)
        Me.cmdEmig.Location = New System.Drawing.Point(250, 52)
        Me.cmdEmig.Name = "cmdEmig"
        Me.cmdEmig.Size = New System.Drawing.Size(17, 20)
        Me.cmdEmig.TabIndex = 126
        '
        'pnlEmig3
        '
        Me.pnlEmig3.Controls.Add(Me.lblEmig3)
        Me.pnlEmig3.Controls.Add(Me.lblEmig31)
        Me.pnlEmig3.Controls.Add(Me.nudEmig3)
        Me.pnlEmig3.Location = New System.Drawing.Point(118, 14)
        Me.pnlEmig3.Name = "pnlEmig3"
        Me.pnlEmig3.Size = New System.Drawing.Size(104, 39)
        Me.pnlEmig3.TabIndex = 125
        '
        'lblEmig3
        '
        Me.lblEmig3.AutoSize = True
        Me.lblEmig3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmig3.Location = New System.Drawing.Point(1, 2)
        Me.lblEmig3.Name = "lblEmig3"
        Me.lblEmig3.Size = New System.Drawing.Size(74, 13)
        Me.lblEmig3.TabIndex = 96
        Me.lblEmig3.Text = "Plätze - Top #"
        '
        'lblEmig31
        '
        Me.lblEmig31.AutoSize = True
        Me.lblEmig31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmig31.Location = New System.Drawing.Point(53, 19)
        Me.lblEmig31.Name = "lblEmig31"
        Me.lblEmig31.Size = New System.Drawing.Size(39, 13)
        Me.lblEmig31.TabIndex = 94
        Me.lblEmig31.Text = "Anzahl"
        '
        'nudEmig3
        '
        Me.nudEmig3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudEmig3.Location = New System.Drawing.Point(1, 16)
        Me.nudEmig3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudEmig3.Name = "nudEmig3"
        Me.nudEmig3.Size = New System.Drawing.Size(50, 20)
        Me.nudEmig3.TabIndex = 95
        Me.nudEmig3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlEmig2
        '
        Me.pnlEmig2.Controls.Add(Me.lblEmig2)
        Me.pnlEmig2.Controls.Add(Me.lblEmig21)
        Me.pnlEmig2.Controls.Add(Me.nudEmig2)
        Me.pnlEmig2.Location = New System.Drawing.Point(8, 14)
        Me.pnlEmig2.Name = "pnlEmig2"
        Me.pnlEmig2.Size = New System.Drawing.Size(104, 39)
        Me.pnlEmig2.TabIndex = 124
        '
        'lblEmig2
        '
        Me.lblEmig2.AutoSize = True
        Me.lblEmig2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmig2.Location = New System.Drawing.Point(1, 2)
        Me.lblEmig2.Name = "lblEmig2"
        Me.lblEmig2.Size = New System.Drawing.Size(78, 13)
        Me.lblEmig2.TabIndex = 96
        Me.lblEmig2.Text = "Zeitintervalle in"
        '
        'lblEmig21
        '
        Me.lblEmig21.AutoSize = True
        Me.lblEmig21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmig21.Location = New System.Drawing.Point(49, 19)
        Me.lblEmig21.Name = "lblEmig21"
        Me.lblEmig21.Size = New System.Drawing.Size(33, 13)
        Me.lblEmig21.TabIndex = 94
        Me.lblEmig21.Text = "Jahre"
        '
        'nudEmig2
        '
        Me.nudEmig2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudEmig2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudEmig2.Location = New System.Drawing.Point(1, 16)
        Me.nudEmig2.Name = "nudEmig2"
        Me.nudEmig2.Size = New System.Drawing.Size(46, 20)
        Me.nudEmig2.TabIndex = 95
        Me.nudEmig2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpOccu
        '
        Me.grpOccu.Controls.Add(Me.chkOccuH)
        Me.grpOccu.Controls.Add(Me.cmdOccu)
        Me.grpOccu.Controls.Add(Me.pnlOccu3)
        Me.grpOccu.Controls.Add(Me.pnlOccu2)
        Me.grpOccu.Enabled = False
        Me.grpOccu.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOccu.Location = New System.Drawing.Point(8, 8)
        Me.grpOccu.Name = "grpOccu"
        Me.grpOccu.Size = New System.Drawing.Size(274, 78)
        Me.grpOccu.TabIndex = 127
        Me.grpOccu.TabStop = False
        Me.grpOccu.Text = "Berufe"
        '
        'chkOccuH
        '
        Me.chkOccuH.AutoSize = True
        Me.chkOccuH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOccuH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOccuH.Location = New System.Drawing.Point(10, 55)
        Me.chkOccuH.Name = "chkOccuH"
        Me.chkOccuH.Size = New System.Drawing.Size(178, 17)
        Me.chkOccuH.TabIndex = 136
        Me.chkOccuH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'cmdOccu
        '
        Me.cmdOccu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOccu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOccu.Image = CType(resources.GetObject("cmdOccu.Image"), System.Drawing.Image)
        Me.cmdOccu.Location = New System.Drawing.Point(250, 52)
        Me.cmdOccu.Name = "cmdOccu"
        Me.cmdOccu.Size = New System.Drawing.Size(17, 20)
        Me.cmdOccu.TabIndex = 126
        '
        'pnlOccu3
        '
        Me.pnlOccu3.Controls.Add(Me.lblOccu3)
        Me.pnlOccu3.Controls.Add(Me.lblOccu31)
        Me.pnlOccu3.Controls.Add(Me.nudOccu3)
        Me.pnlOccu3.Location = New System.Drawing.Point(118, 14)
        Me.pnlOccu3.Name = "pnlOccu3"
        Me.pnlOccu3.Size = New System.Drawing.Size(104, 39)
        Me.pnlOccu3.TabIndex = 125
        '
        'lblOccu3
        '
        Me.lblOccu3.AutoSize = True
        Me.lblOccu3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccu3.Location = New System.Drawing.Point(1, 2)
        Me.lblOccu3.Name = "lblOccu3"
        Me.lblOccu3.Size = New System.Drawing.Size(74, 13)
        Me.lblOccu3.TabIndex = 96
        Me.lblOccu3.Text = "Plätze - Top #"
        '
        'lblOccu31
        '
        Me.lblOccu31.AutoSize = True
        Me.lblOccu31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccu31.Location = New System.Drawing.Point(53, 19)
        Me.lblOccu31.Name = "lblOccu31"
        Me.lblOccu31.Size = New System.Drawing.Size(39, 13)
        Me.lblOccu31.TabIndex = 94
        Me.lblOccu31.Text = "Anzahl"
        '
        'nudOccu3
        '
        Me.nudOccu3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOccu3.Location = New System.Drawing.Point(1, 16)
        Me.nudOccu3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudOccu3.Name = "nudOccu3"
        Me.nudOccu3.Size = New System.Drawing.Size(50, 20)
        Me.nudOccu3.TabIndex = 95
        Me.nudOccu3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlOccu2
        '
        Me.pnlOccu2.Controls.Add(Me.lblOccu2)
        Me.pnlOccu2.Controls.Add(Me.lblOccu21)
        Me.pnlOccu2.Controls.Add(Me.nudOccu2)
        Me.pnlOccu2.Location = New System.Drawing.Point(8, 14)
        Me.pnlOccu2.Name = "pnlOccu2"
        Me.pnlOccu2.Size = New System.Drawing.Size(104, 39)
        Me.pnlOccu2.TabIndex = 124
        '
        'lblOccu2
        '
        Me.lblOccu2.AutoSize = True
        Me.lblOccu2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccu2.Location = New System.Drawing.Point(1, 2)
        Me.lblOccu2.Name = "lblOccu2"
        Me.lblOccu2.Size = New System.Drawing.Size(78, 13)
        Me.lblOccu2.TabIndex = 96
        Me.lblOccu2.Text = "Zeitintervalle in"
        '
        'lblOccu21
        '
        Me.lblOccu21.AutoSize = True
        Me.lblOccu21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccu21.Location = New System.Drawing.Point(49, 19)
        Me.lblOccu21.Name = "lblOccu21"
        Me.lblOccu21.Size = New System.Drawing.Size(33, 13)
        Me.lblOccu21.TabIndex = 94
        Me.lblOccu21.Text = "Jahre"
        '
        'nudOccu2
        '
        Me.nudOccu2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOccu2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudOccu2.Location = New System.Drawing.Point(1, 16)
        Me.nudOccu2.Name = "nudOccu2"
        Me.nudOccu2.Size = New System.Drawing.Size(46, 20)
        Me.nudOccu2.TabIndex = 95
        Me.nudOccu2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabOthr2
        '
        Me.tabOthr2.BackColor = System.Drawing.SystemColors.Control
        Me.tabOthr2.Controls.Add(Me.grpAhnGen)
        Me.tabOthr2.Location = New System.Drawing.Point(4, 22)
        Me.tabOthr2.Name = "tabOthr2"
        Me.tabOthr2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOthr2.Size = New System.Drawing.Size(541, 180)
        Me.tabOthr2.TabIndex = 1
        Me.tabOthr2.Text = "Sonstige 2"
        '
        'grpAhnGen
        '
        Me.grpAhnGen.Controls.Add(Me.cmdAhnGen)
        Me.grpAhnGen.Controls.Add(Me.pnlAhnGen3)
        Me.grpAhnGen.Controls.Add(Me.pnlAhnGen2)
        Me.grpAhnGen.Enabled = False
        Me.grpAhnGen.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAhnGen.Location = New System.Drawing.Point(8, 8)
        Me.grpAhnGen.Name = "grpAhnGen"
        Me.grpAhnGen.Size = New System.Drawing.Size(274, 78)
        Me.grpAhnGen.TabIndex = 128
        Me.grpAhnGen.TabStop = False
        Me.grpAhnGen.Text = "Personen/Generation"
        '
        'cmdAhnGen
        '
        Me.cmdAhnGen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAhnGen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAhnGen.Image = CType(resources.GetObject("cmdAhnGen.Image"), System.Drawing.Image)
        Me.cmdAhnGen.Location = New System.Drawing.Point(250, 52)
        Me.cmdAhnGen.Name = "cmdAhnGen"
        Me.cmdAhnGen.Size = New System.Drawing.Size(17, 20)
        Me.cmdAhnGen.TabIndex = 126
        '
        'pnlAhnGen3
        '
        Me.pnlAhnGen3.Controls.Add(Me.lblAhnGen3)
        Me.pnlAhnGen3.Controls.Add(Me.lblAhnGen31)
        Me.pnlAhnGen3.Controls.Add(Me.nudAhnGen3)
        Me.pnlAhnGen3.Location = New System.Drawing.Point(118, 14)
        Me.pnlAhnGen3.Name = "pnlAhnGen3"
        Me.pnlAhnGen3.Size = New System.Drawing.Size(104, 39)
        Me.pnlAhnGen3.TabIndex = 125
        '
        'lblAhnGen3
        '
        Me.lblAhnGen3.AutoSize = True
        Me.lblAhnGen3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAhnGen3.Location = New System.Drawing.Point(1, 2)
        Me.lblAhnGen3.Name = "lblAhnGen3"
        Me.lblAhnGen3.Size = New System.Drawing.Size(43, 13)
        Me.lblAhnGen3.TabIndex = 96
        Me.lblAhnGen3.Text = "Spalten"
        '
        'lblAhnGen31
        '
        Me.lblAhnGen31.AutoSize = True
        Me.lblAhnGen31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAhnGen31.Location = New System.Drawing.Point(53, 19)
        Me.lblAhnGen31.Name = "lblAhnGen31"
        Me.lblAhnGen31.Size = New System.Drawing.Size(39, 13)
        Me.lblAhnGen31.TabIndex = 94
        Me.lblAhnGen31.Text = "Anzahl"
        '
        'nudAhnGen3
        '
        Me.nudAhnGen3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAhnGen3.Location = New System.Drawing.Point(1, 16)
        Me.nudAhnGen3.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudAhnGen3.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAhnGen3.Name = "nudAhnGen3"
        Me.nudAhnGen3.Size = New System.Drawing.Size(50, 20)
        Me.nudAhnGen3.TabIndex = 95
        Me.nudAhnGen3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAhnGen3.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'pnlAhnGen2
        '
        Me.pnlAhnGen2.Controls.Add(Me.lblAhnGen2)
        Me.pnlAhnGen2.Controls.Add(Me.lblAhnGen21)
        Me.pnlAhnGen2.Controls.Add(Me.nudAhnGen2)
        Me.pnlAhnGen2.Location = New System.Drawing.Point(8, 14)
        Me.pnlAhnGen2.Name = "pnlAhnGen2"
        Me.pnlAhnGen2.Size = New System.Drawing.Size(104, 39)
        Me.pnlAhnGen2.TabIndex = 124
        '
        'lblAhnGen2
        '
        Me.lblAhnGen2.AutoSize = True
        Me.lblAhnGen2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAhnGen2.Location = New System.Drawing.Point(1, 2)
        Me.lblAhnGen2.Name = "lblAhnGen2"
        Me.lblAhnGen2.Size = New System.Drawing.Size(71, 13)
        Me.lblAhnGen2.TabIndex = 96
        Me.lblAhnGen2.Text = "Generationen"
        '
        'lblAhnGen21
        '
        Me.lblAhnGen21.AutoSize = True
        Me.lblAhnGen21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAhnGen21.Location = New System.Drawing.Point(49, 19)
        Me.lblAhnGen21.Name = "lblAhnGen21"
        Me.lblAhnGen21.Size = New System.Drawing.Size(39, 13)
        Me.lblAhnGen21.TabIndex = 94
        Me.lblAhnGen21.Text = "Anzahl"
        '
        'nudAhnGen2
        '
        Me.nudAhnGen2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAhnGen2.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudAhnGen2.Location = New System.Drawing.Point(1, 16)
        Me.nudAhnGen2.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nudAhnGen2.Name = "nudAhnGen2"
        Me.nudAhnGen2.Size = New System.Drawing.Size(46, 20)
        Me.nudAhnGen2.TabIndex = 95
        Me.nudAhnGen2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabStatExpl
        '
        Me.tabStatExpl.BackColor = System.Drawing.SystemColors.Control
        Me.tabStatExpl.Controls.Add(Me.tabStatStdExpl)
        Me.tabStatExpl.Location = New System.Drawing.Point(4, 22)
        Me.tabStatExpl.Name = "tabStatExpl"
        Me.tabStatExpl.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStatExpl.Size = New System.Drawing.Size(551, 210)
        Me.tabStatExpl.TabIndex = 0
        Me.tabStatExpl.Text = "Erklärungen"
        '
        'tabStatStdExpl
        '
        Me.tabStatStdExpl.Controls.Add(Me.tabStatExpl1)
        Me.tabStatStdExpl.Controls.Add(Me.tabStatExpl2)
        Me.tabStatStdExpl.Location = New System.Drawing.Point(1, 1)
        Me.tabStatStdExpl.Name = "tabStatStdExpl"
        Me.tabStatStdExpl.SelectedIndex = 0
        Me.tabStatStdExpl.Size = New System.Drawing.Size(549, 206)
        Me.tabStatStdExpl.TabIndex = 0
        '
        'tabStatExpl1
        '
        Me.tabStatExpl1.BackColor = System.Drawing.SystemColors.Control
        Me.tabStatExpl1.Controls.Add(Me.lblStatExpDet1)
        Me.tabStatExpl1.Controls.Add(Me.lblStatExpBase1)
        Me.tabStatExpl1.Controls.Add(Me.lblStatExpl0)
        Me.tabStatExpl1.Location = New System.Drawing.Point(4, 22)
        Me.tabStatExpl1.Name = "tabStatExpl1"
        Me.tabStatExpl1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStatExpl1.Size = New System.Drawing.Size(541, 180)
        Me.tabStatExpl1.TabIndex = 0
        Me.tabStatExpl1.Text = "Erklärungen (1)"
        '
        'lblStatExpDet1
        '
        Me.lblStatExpDet1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatExpDet1.Location = New System.Drawing.Point(8, 51)
        Me.lblStatExpDet1.Name = "lblStatExpDet1"
        Me.lblStatExpDet1.Size = New System.Drawing.Size(530, 118)
        Me.lblStatExpDet1.TabIndex = 98
        Me.lblStatExpDet1.Text = resources.GetString("lblStatExpDet1.Text")
        '
        'lblStatExpBase1
        '
        Me.lblStatExpBase1.AutoSize = True
        Me.lblStatExpBase1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatExpBase1.Location = New System.Drawing.Point(8, 22)
        Me.lblStatExpBase1.Name = "lblStatExpBase1"
        Me.lblStatExpBase1.Size = New System.Drawing.Size(456, 26)
        Me.lblStatExpBase1.TabIndex = 97
        Me.lblStatExpBase1.Text = "Im Reiter ""Basis"" können Statistikdaten ausgewählt werden, für die jeweils 1 Wert ermittelt wird." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Diese werden in 1 gemeinsamen Statistikbl" &
    "att ausgegeben."
        '
        'lblStatExpl0
        '
        Me.lblStatExpl0.AutoSize = True
        Me.lblStatExpl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatExpl0.Location = New System.Drawing.Point(8, 6)
        Me.lblStatExpl0.Name = "lblStatExpl0"
        Me.lblStatExpl0.Size = New System.Drawing.Size(337, 13)
        Me.lblStatExpl0.TabIndex = 96
        Me.lblStatExpl0.Text = "Für die Statistiken verfügbar sind alle Personen und Familien des OFB."
        '
        'tabStatExpl2
        '
        Me.tabStatExpl2.BackColor = System.Drawing.SystemColors.Control
        Me.tabStatExpl2.Controls.Add(Me.lblStatExpl2)
        Me.tabStatExpl2.Controls.Add(Me.lblStatExpl1)
        Me.tabStatExpl2.Location = New System.Drawing.Point(4, 22)
        Me.tabStatExpl2.Name = "tabStatExpl2"
        Me.tabStatExpl2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStatExpl2.Size = New System.Drawing.Size(541, 180)
        Me.tabStatExpl2.TabIndex = 1
        Me.tabStatExpl2.Text = "Erklärungen (2)"
        '
        'lblStatExpl2
        '
        Me.lblStatExpl2.AutoSize = True
        Me.lblStatExpl2.Location = New System.Drawing.Point(8, 126)
        Me.lblStatExpl2.Name = "lblStatExpl2"
        Me.lblStatExpl2.Size = New System.Drawing.Size(491, 26)
        Me.lblStatExpl2.TabIndex = 96
        Me.lblStatExpl2.Text = "Werden für die Verzeichnislisten Trennzeichen bzw. Separ-Zeichen angegeben, so we" &
    "rden diese auch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "für die Statistiken übernommen"
        '
        'lblStatExpl1
        '
        Me.lblStatExpl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatExpl1.Location = New System.Drawing.Point(8, 8)
        Me.lblStatExpl1.Name = "lblStatExpl1"
        Me.lblStatExpl1.Size = New System.Drawing.Size(526, 116)
        Me.lblStatExpl1.TabIndex = 95
        Me.lblStatExpl1.Text = resources.GetString("lblStatExpl1.Text")
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(492, 258)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(80, 24)
        Me.cmdSchliessen.TabIndex = 14
        Me.cmdSchliessen.Text = "S&chließen"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 400
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 100
        Me.ToolTip2.ReshowDelay = 80
        '
        'tabMarr4
        '
        Me.tabMarr4.BackColor = System.Drawing.SystemColors.Control
        Me.tabMarr4.Controls.Add(Me.grpOrtBPart)
        Me.tabMarr4.Location = New System.Drawing.Point(4, 22)
        Me.tabMarr4.Name = "tabMarr4"
        Me.tabMarr4.Size = New System.Drawing.Size(541, 180)
        Me.tabMarr4.TabIndex = 3
        Me.tabMarr4.Text = "GebOrt Auswärtige"
        '
        'chkOrtBPartPlac
        '
        Me.chkOrtBPartPlac.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOrtBPartPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtBPartPlac.Location = New System.Drawing.Point(10, 85)
        Me.chkOrtBPartPlac.Name = "chkOrtBPartPlac"
        Me.chkOrtBPartPlac.Size = New System.Drawing.Size(220, 30)
        Me.chkOrtBPartPlac.TabIndex = 134
        Me.chkOrtBPartPlac.Text = "Unbekannter Geburtsort als ""Auswärtig"" einschließen"
        Me.chkOrtBPartPlac.UseVisualStyleBackColor = True
        '
        'FrmStatistik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(582, 291)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.tabStatAll)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(598, 330)
        Me.Name = "FrmStatistik"
        Me.Text = "Statistik"
        Me.tabStatAll.ResumeLayout(False)
        Me.tabStatDet.ResumeLayout(False)
        Me.grpStatDet.ResumeLayout(False)
        Me.grpStatDet.PerformLayout()
        Me.tabStatBase.ResumeLayout(False)
        Me.grpStatBase.ResumeLayout(False)
        Me.grpStatBase.PerformLayout()
        Me.tabDetStd.ResumeLayout(False)
        Me.tabStandard.ResumeLayout(False)
        Me.tabStd1.ResumeLayout(False)
        Me.grpStatOut.ResumeLayout(False)
        Me.grpStatOut.PerformLayout()
        CType(Me.nudStatFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLinCo.ResumeLayout(False)
        Me.pnlLinCo.PerformLayout()
        CType(Me.nudLinCo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStatFilesDelCsv.ResumeLayout(False)
        Me.pnlStatFilesDelCsv.PerformLayout()

    End Sub

End Class
