Partial Class FrmStatistik
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.

    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStatistik))
        Me.cmdBirMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBirMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBirMon.Image = CType(resources.GetObject("cmdBirMon.Image"), System.Drawing.Image)
        Me.cmdBirMon.Location = New System.Drawing.Point(222, 52)
        Me.cmdBirMon.Name = "cmdBirMon"
        Me.cmdBirMon.Size = New System.Drawing.Size(17, 20)
        Me.cmdBirMon.TabIndex = 127
        '
        'pnlBirMon2
        '
        Me.pnlBirMon2.Controls.Add(Me.lblBirMon2)
        Me.pnlBirMon2.Controls.Add(Me.lblBirMon21)
        Me.pnlBirMon2.Controls.Add(Me.nudBirMon2)
        Me.pnlBirMon2.Location = New System.Drawing.Point(12, 14)
        Me.pnlBirMon2.Name = "pnlBirMon2"
        Me.pnlBirMon2.Size = New System.Drawing.Size(104, 39)
        Me.pnlBirMon2.TabIndex = 125
        '
        'lblBirMon2
        '
        Me.lblBirMon2.AutoSize = True
        Me.lblBirMon2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBirMon2.Location = New System.Drawing.Point(1, 2)
        Me.lblBirMon2.Name = "lblBirMon2"
        Me.lblBirMon2.Size = New System.Drawing.Size(78, 13)
        Me.lblBirMon2.TabIndex = 96
        Me.lblBirMon2.Text = "Zeitintervalle in"
        '
        'lblBirMon21
        '
        Me.lblBirMon21.AutoSize = True
        Me.lblBirMon21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBirMon21.Location = New System.Drawing.Point(49, 19)
        Me.lblBirMon21.Name = "lblBirMon21"
        Me.lblBirMon21.Size = New System.Drawing.Size(33, 13)
        Me.lblBirMon21.TabIndex = 94
        Me.lblBirMon21.Text = "Jahre"
        '
        'nudBirMon2
        '
        Me.nudBirMon2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudBirMon2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudBirMon2.Location = New System.Drawing.Point(1, 16)
        Me.nudBirMon2.Name = "nudBirMon2"
        Me.nudBirMon2.Size = New System.Drawing.Size(46, 20)
        Me.nudBirMon2.TabIndex = 95
        Me.nudBirMon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpKiPerB
        '
        Me.grpKiPerB.Controls.Add(Me.lblKiPerBs)
        Me.grpKiPerB.Controls.Add(Me.lblKiPerBc)
        Me.grpKiPerB.Controls.Add(Me.pnlKiPerB3)
        Me.grpKiPerB.Controls.Add(Me.chkKiPerBH)
        Me.grpKiPerB.Controls.Add(Me.cmdKiPerB)
        Me.grpKiPerB.Controls.Add(Me.pnlKiPerB2)
        Me.grpKiPerB.Enabled = False
        Me.grpKiPerB.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKiPerB.Location = New System.Drawing.Point(287, 6)
        Me.grpKiPerB.Name = "grpKiPerB"
        Me.grpKiPerB.Size = New System.Drawing.Size(246, 78)
        Me.grpKiPerB.TabIndex = 129
        Me.grpKiPerB.TabStop = False
        Me.grpKiPerB.Text = "Kinder/Person"
        '
        'lblKiPerBs
        '
        Me.lblKiPerBs.AutoSize = True
        Me.lblKiPerBs.ForeColor = System.Drawing.Color.Green
        Me.lblKiPerBs.Location = New System.Drawing.Point(225, 25)
        Me.lblKiPerBs.Name = "lblKiPerBs"
        Me.lblKiPerBs.Size = New System.Drawing.Size(14, 13)
        Me.lblKiPerBs.TabIndex = 137
        Me.lblKiPerBs.Text = "Ʃ"
        '
        'lblKiPerBc
        '
        Me.lblKiPerBc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKiPerBc.AutoSize = True
        Me.lblKiPerBc.ForeColor = System.Drawing.Color.Green
        Me.lblKiPerBc.Location = New System.Drawing.Point(215, 8)
        Me.lblKiPerBc.Name = "lblKiPerBc"
        Me.lblKiPerBc.Size = New System.Drawing.Size(28, 13)
        Me.lblKiPerBc.TabIndex = 128
        Me.lblKiPerBc.Text = "cper"
        '
        'pnlKiPerB3
        '
        Me.pnlKiPerB3.Controls.Add(Me.lblKiPerB3)
        Me.pnlKiPerB3.Controls.Add(Me.nudKiPerB3)
        Me.pnlKiPerB3.Location = New System.Drawing.Point(122, 14)
        Me.pnlKiPerB3.Name = "pnlKiPerB3"
        Me.pnlKiPerB3.Size = New System.Drawing.Size(70, 39)
        Me.pnlKiPerB3.TabIndex = 136
        '
        'lblKiPerB3
        '
        Me.lblKiPerB3.AutoSize = True
        Me.lblKiPerB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiPerB3.Location = New System.Drawing.Point(1, 2)
        Me.lblKiPerB3.Name = "lblKiPerB3"
        Me.lblKiPerB3.Size = New System.Drawing.Size(61, 13)
        Me.lblKiPerB3.TabIndex = 96
        Me.lblKiPerB3.Text = "max Anzahl"
        '
        'nudKiPerB3
        '
        Me.nudKiPerB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudKiPerB3.Location = New System.Drawing.Point(1, 16)
        Me.nudKiPerB3.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.nudKiPerB3.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudKiPerB3.Name = "nudKiPerB3"
        Me.nudKiPerB3.Size = New System.Drawing.Size(46, 20)
        Me.nudKiPerB3.TabIndex = 95
        Me.nudKiPerB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudKiPerB3.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'chkKiPerBH
        '
        Me.chkKiPerBH.AutoSize = True
        Me.chkKiPerBH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkKiPerBH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiPerBH.Location = New System.Drawing.Point(10, 55)
        Me.chkKiPerBH.Name = "chkKiPerBH"
        Me.chkKiPerBH.Size = New System.Drawing.Size(178, 17)
        Me.chkKiPerBH.TabIndex = 135
        Me.chkKiPerBH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'cmdKiPerB
        '
        Me.cmdKiPerB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdKiPerB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdKiPerB.Image = CType(resources.GetObject("cmdKiPerB.Image"), System.Drawing.Image)
        Me.cmdKiPerB.Location = New System.Drawing.Point(222, 52)
        Me.cmdKiPerB.Name = "cmdKiPerB"
        Me.cmdKiPerB.Size = New System.Drawing.Size(17, 20)
        Me.cmdKiPerB.TabIndex = 127
        '
        'pnlKiPerB2
        '
        Me.pnlKiPerB2.Controls.Add(Me.lblKiPerB2)
        Me.pnlKiPerB2.Controls.Add(Me.lblKiPerB21)
        Me.pnlKiPerB2.Controls.Add(Me.nudKiPerB2)
        Me.pnlKiPerB2.Location = New System.Drawing.Point(12, 14)
        Me.pnlKiPerB2.Name = "pnlKiPerB2"
        Me.pnlKiPerB2.Size = New System.Drawing.Size(104, 39)
        Me.pnlKiPerB2.TabIndex = 125
        '
        'lblKiPerB2
        '
        Me.lblKiPerB2.AutoSize = True
        Me.lblKiPerB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiPerB2.Location = New System.Drawing.Point(1, 2)
        Me.lblKiPerB2.Name = "lblKiPerB2"
        Me.lblKiPerB2.Size = New System.Drawing.Size(78, 13)
        Me.lblKiPerB2.TabIndex = 96
        Me.lblKiPerB2.Text = "Zeitintervalle in"
        '
        'lblKiPerB21
        '
        Me.lblKiPerB21.AutoSize = True
        Me.lblKiPerB21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiPerB21.Location = New System.Drawing.Point(49, 19)
        Me.lblKiPerB21.Name = "lblKiPerB21"
        Me.lblKiPerB21.Size = New System.Drawing.Size(33, 13)
        Me.lblKiPerB21.TabIndex = 94
        Me.lblKiPerB21.Text = "Jahre"
        '
        'nudKiPerB2
        '
        Me.nudKiPerB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudKiPerB2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudKiPerB2.Location = New System.Drawing.Point(1, 16)
        Me.nudKiPerB2.Name = "nudKiPerB2"
        Me.nudKiPerB2.Size = New System.Drawing.Size(46, 20)
        Me.nudKiPerB2.TabIndex = 95
        Me.nudKiPerB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grp1ChiB
        '
        Me.grp1ChiB.Controls.Add(Me.lbl1ChiS)
        Me.grp1ChiB.Controls.Add(Me.chk1ChiBH)
        Me.grp1ChiB.Controls.Add(Me.pnl1ChiB2)
        Me.grp1ChiB.Controls.Add(Me.lbl1ChiBc)
        Me.grp1ChiB.Controls.Add(Me.cmd1ChiB)
        Me.grp1ChiB.Controls.Add(Me.pnl1ChiB1)
        Me.grp1ChiB.Enabled = False
        Me.grp1ChiB.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grp1ChiB.Location = New System.Drawing.Point(8, 86)
        Me.grp1ChiB.Name = "grp1ChiB"
        Me.grp1ChiB.Size = New System.Drawing.Size(270, 78)
        Me.grp1ChiB.TabIndex = 127
        Me.grp1ChiB.TabStop = False
        Me.grp1ChiB.Text = "Alter bei Geburt 1. Kind"
        '
        'lbl1ChiS
        '
        Me.lbl1ChiS.AutoSize = True
        Me.lbl1ChiS.ForeColor = System.Drawing.Color.Green
        Me.lbl1ChiS.Location = New System.Drawing.Point(250, 25)
        Me.lbl1ChiS.Name = "lbl1ChiS"
        Me.lbl1ChiS.Size = New System.Drawing.Size(14, 13)
        Me.lbl1ChiS.TabIndex = 137
        Me.lbl1ChiS.Text = "Ʃ"
        '
        'chk1ChiBH
        '
        Me.chk1ChiBH.AutoSize = True
        Me.chk1ChiBH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chk1ChiBH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1ChiBH.Location = New System.Drawing.Point(10, 55)
        Me.chk1ChiBH.Name = "chk1ChiBH"
        Me.chk1ChiBH.Size = New System.Drawing.Size(178, 17)
        Me.chk1ChiBH.TabIndex = 132
        Me.chk1ChiBH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'pnl1ChiB2
        '
        Me.pnl1ChiB2.Controls.Add(Me.lbl1ChiB2)
        Me.pnl1ChiB2.Controls.Add(Me.lbl1ChiB11)
        Me.pnl1ChiB2.Controls.Add(Me.nud1ChiB2)
        Me.pnl1ChiB2.Location = New System.Drawing.Point(135, 14)
        Me.pnl1ChiB2.Name = "pnl1ChiB2"
        Me.pnl1ChiB2.Size = New System.Drawing.Size(104, 39)
        Me.pnl1ChiB2.TabIndex = 131
        '
        'lbl1ChiB2
        '
        Me.lbl1ChiB2.AutoSize = True
        Me.lbl1ChiB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1ChiB2.Location = New System.Drawing.Point(1, 2)
        Me.lbl1ChiB2.Name = "lbl1ChiB2"
        Me.lbl1ChiB2.Size = New System.Drawing.Size(65, 13)
        Me.lbl1ChiB2.TabIndex = 96
        Me.lbl1ChiB2.Text = "Zeitstufen in"
        '
        'lbl1ChiB11
        '
        Me.lbl1ChiB11.AutoSize = True
        Me.lbl1ChiB11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1ChiB11.Location = New System.Drawing.Point(49, 19)
        Me.lbl1ChiB11.Name = "lbl1ChiB11"
        Me.lbl1ChiB11.Size = New System.Drawing.Size(33, 13)
        Me.lbl1ChiB11.TabIndex = 94
        Me.lbl1ChiB11.Text = "Jahre"
        '
        'nud1ChiB2
        '
        Me.nud1ChiB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nud1ChiB2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud1ChiB2.Location = New System.Drawing.Point(1, 16)
        Me.nud1ChiB2.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nud1ChiB2.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud1ChiB2.Name = "nud1ChiB2"
        Me.nud1ChiB2.Size = New System.Drawing.Size(46, 20)
        Me.nud1ChiB2.TabIndex = 95
        Me.nud1ChiB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud1ChiB2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbl1ChiBc
        '
        Me.lbl1ChiBc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl1ChiBc.AutoSize = True
        Me.lbl1ChiBc.ForeColor = System.Drawing.Color.Green
        Me.lbl1ChiBc.Location = New System.Drawing.Point(241, 8)
        Me.lbl1ChiBc.Name = "lbl1ChiBc"
        Me.lbl1ChiBc.Size = New System.Drawing.Size(27, 13)
        Me.lbl1ChiBc.TabIndex = 130
        Me.lbl1ChiBc.Text = "achi"
        '
        'cmd1ChiB
        '
        Me.cmd1ChiB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd1ChiB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd1ChiB.Image = CType(resources.GetObject("cmd1ChiB.Image"), System.Drawing.Image)
        Me.cmd1ChiB.Location = New System.Drawing.Point(246, 52)
        Me.cmd1ChiB.Name = "cmd1ChiB"
        Me.cmd1ChiB.Size = New System.Drawing.Size(17, 20)
        Me.cmd1ChiB.TabIndex = 129
        '
        'pnl1ChiB1
        '
        Me.pnl1ChiB1.Controls.Add(Me.nud1ChiBV)
        Me.pnl1ChiB1.Controls.Add(Me.nud1ChiBB)
        Me.pnl1ChiB1.Controls.Add(Me.lbl1ChiB1)
        Me.pnl1ChiB1.Location = New System.Drawing.Point(7, 14)
        Me.pnl1ChiB1.Name = "pnl1ChiB1"
        Me.pnl1ChiB1.Size = New System.Drawing.Size(122, 39)
        Me.pnl1ChiB1.TabIndex = 117
        '
        'nud1ChiBV
        '
        Me.nud1ChiBV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nud1ChiBV.Location = New System.Drawing.Point(14, 16)
        Me.nud1ChiBV.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.nud1ChiBV.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud1ChiBV.Name = "nud1ChiBV"
        Me.nud1ChiBV.Size = New System.Drawing.Size(46, 20)
        Me.nud1ChiBV.TabIndex = 121
        Me.nud1ChiBV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud1ChiBV.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'nud1ChiBB
        '
        Me.nud1ChiBB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nud1ChiBB.Location = New System.Drawing.Point(70, 16)
        Me.nud1ChiBB.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.nud1ChiBB.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.nud1ChiBB.Name = "nud1ChiBB"
        Me.nud1ChiBB.Size = New System.Drawing.Size(46, 20)
        Me.nud1ChiBB.TabIndex = 122
        Me.nud1ChiBB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud1ChiBB.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lbl1ChiB1
        '
        Me.lbl1ChiB1.AutoSize = True
        Me.lbl1ChiB1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1ChiB1.Location = New System.Drawing.Point(1, 2)
        Me.lbl1ChiB1.Name = "lbl1ChiB1"
        Me.lbl1ChiB1.Size = New System.Drawing.Size(103, 13)
        Me.lbl1ChiB1.TabIndex = 112
        Me.lbl1ChiB1.Text = "Alter - von  bis Jahre"
        '
        'grpTwinB
        '
        Me.grpTwinB.Controls.Add(Me.chkTwinBH)
        Me.grpTwinB.Controls.Add(Me.cmdTwinB)
        Me.grpTwinB.Controls.Add(Me.chkTwinBDdat)
        Me.grpTwinB.Controls.Add(Me.chkTwinBdat)
        Me.grpTwinB.Enabled = False
        Me.grpTwinB.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpTwinB.Location = New System.Drawing.Point(8, 6)
        Me.grpTwinB.Name = "grpTwinB"
        Me.grpTwinB.Size = New System.Drawing.Size(270, 78)
        Me.grpTwinB.TabIndex = 117
        Me.grpTwinB.TabStop = False
        Me.grpTwinB.Text = "Mehrlingsgeburten"
        '
        'chkTwinBH
        '
        Me.chkTwinBH.AutoSize = True
        Me.chkTwinBH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkTwinBH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTwinBH.Location = New System.Drawing.Point(8, 16)
        Me.chkTwinBH.Name = "chkTwinBH"
        Me.chkTwinBH.Size = New System.Drawing.Size(189, 17)
        Me.chkTwinBH.TabIndex = 119
        Me.chkTwinBH.Text = "nur ""heimische"" Geburts-/Tauforte"
        '
        'cmdTwinB
        '
        Me.cmdTwinB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTwinB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTwinB.Image = CType(resources.GetObject("cmdTwinB.Image"), System.Drawing.Image)
        Me.cmdTwinB.Location = New System.Drawing.Point(246, 52)
        Me.cmdTwinB.Name = "cmdTwinB"
        Me.cmdTwinB.Size = New System.Drawing.Size(17, 20)
        Me.cmdTwinB.TabIndex = 118
        '
        'chkTwinBDdat
        '
        Me.chkTwinBDdat.AutoSize = True
        Me.chkTwinBDdat.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkTwinBDdat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTwinBDdat.Location = New System.Drawing.Point(8, 52)
        Me.chkTwinBDdat.Name = "chkTwinBDdat"
        Me.chkTwinBDdat.Size = New System.Drawing.Size(130, 17)
        Me.chkTwinBDdat.TabIndex = 111
        Me.chkTwinBDdat.Text = "Ausgabe Todesdatum"
        '
        'chkTwinBdat
        '
        Me.chkTwinBdat.AutoSize = True
        Me.chkTwinBdat.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkTwinBdat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTwinBdat.Location = New System.Drawing.Point(8, 34)
        Me.chkTwinBdat.Name = "chkTwinBdat"
        Me.chkTwinBdat.Size = New System.Drawing.Size(218, 17)
        Me.chkTwinBdat.TabIndex = 109
        Me.chkTwinBdat.Text = "Ungenaue Datumangaben einschliessen"
        '
        'tabBirt2
        '
        Me.tabBirt2.BackColor = System.Drawing.SystemColors.Control
        Me.tabBirt2.Controls.Add(Me.grpVnC)
        Me.tabBirt2.Controls.Add(Me.grpVnBint)
        Me.tabBirt2.Controls.Add(Me.grpVnB)
        Me.tabBirt2.Location = New System.Drawing.Point(4, 22)
        Me.tabBirt2.Name = "tabBirt2"
        Me.tabBirt2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBirt2.Size = New System.Drawing.Size(541, 180)
        Me.tabBirt2.TabIndex = 1
        Me.tabBirt2.Text = "Vornamen"
        '
        'grpVnC
        '
        Me.grpVnC.Controls.Add(Me.chkVnCH)
        Me.grpVnC.Controls.Add(Me.lblVnCc)
        Me.grpVnC.Controls.Add(Me.cmdVnC)
        Me.grpVnC.Controls.Add(Me.pnlVnC2)
        Me.grpVnC.Enabled = False
        Me.grpVnC.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVnC.Location = New System.Drawing.Point(8, 86)
        Me.grpVnC.Name = "grpVnC"
        Me.grpVnC.Size = New System.Drawing.Size(258, 78)
        Me.grpVnC.TabIndex = 128
        Me.grpVnC.TabStop = False
        Me.grpVnC.Text = "Anzahl Vornamen/Kind"
        '
        'chkVnCH
        '
        Me.chkVnCH.AutoSize = True
        Me.chkVnCH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkVnCH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnCH.Location = New System.Drawing.Point(10, 55)
        Me.chkVnCH.Name = "chkVnCH"
        Me.chkVnCH.Size = New System.Drawing.Size(178, 17)
        Me.chkVnCH.TabIndex = 135
        Me.chkVnCH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'lblVnCc
        '
        Me.lblVnCc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVnCc.AutoSize = True
        Me.lblVnCc.ForeColor = System.Drawing.Color.Green
        Me.lblVnCc.Location = New System.Drawing.Point(225, 8)
        Me.lblVnCc.Name = "lblVnCc"
        Me.lblVnCc.Size = New System.Drawing.Size(31, 13)
        Me.lblVnCc.TabIndex = 128
        Me.lblVnCc.Text = "gnch"
        '
        'cmdVnC
        '
        Me.cmdVnC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVnC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVnC.Image = CType(resources.GetObject("cmdVnC.Image"), System.Drawing.Image)
        Me.cmdVnC.Location = New System.Drawing.Point(234, 52)
        Me.cmdVnC.Name = "cmdVnC"
        Me.cmdVnC.Size = New System.Drawing.Size(17, 20)
        Me.cmdVnC.TabIndex = 127
        '
        'pnlVnC2
        '
        Me.pnlVnC2.Controls.Add(Me.lblVnC2)
        Me.pnlVnC2.Controls.Add(Me.lblVnC21)
        Me.pnlVnC2.Controls.Add(Me.nudVnC2)
        Me.pnlVnC2.Location = New System.Drawing.Point(12, 14)
        Me.pnlVnC2.Name = "pnlVnC2"
        Me.pnlVnC2.Size = New System.Drawing.Size(104, 39)
        Me.pnlVnC2.TabIndex = 125
        '
        'lblVnC2
        '
        Me.lblVnC2.AutoSize = True
        Me.lblVnC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnC2.Location = New System.Drawing.Point(1, 2)
        Me.lblVnC2.Name = "lblVnC2"
        Me.lblVnC2.Size = New System.Drawing.Size(78, 13)
        Me.lblVnC2.TabIndex = 96
        Me.lblVnC2.Text = "Zeitintervalle in"
        '
        'lblVnC21
        '
        Me.lblVnC21.AutoSize = True
        Me.lblVnC21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnC21.Location = New System.Drawing.Point(49, 19)
        Me.lblVnC21.Name = "lblVnC21"
        Me.lblVnC21.Size = New System.Drawing.Size(33, 13)
        Me.lblVnC21.TabIndex = 94
        Me.lblVnC21.Text = "Jahre"
        '
        'nudVnC2
        '
        Me.nudVnC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudVnC2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudVnC2.Location = New System.Drawing.Point(1, 16)
        Me.nudVnC2.Name = "nudVnC2"
        Me.nudVnC2.Size = New System.Drawing.Size(46, 20)
        Me.nudVnC2.TabIndex = 95
        Me.nudVnC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpVnBint
        '
        Me.grpVnBint.Controls.Add(Me.lblVnBintC)
        Me.grpVnBint.Controls.Add(Me.chkVnBintH)
        Me.grpVnBint.Controls.Add(Me.pnlVnBint3)
        Me.grpVnBint.Controls.Add(Me.cmdVnBint)
        Me.grpVnBint.Controls.Add(Me.pnlVnBint2)
        Me.grpVnBint.Enabled = False
        Me.grpVnBint.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVnBint.Location = New System.Drawing.Point(275, 6)
        Me.grpVnBint.Name = "grpVnBint"
        Me.grpVnBint.Size = New System.Drawing.Size(258, 78)
        Me.grpVnBint.TabIndex = 123
        Me.grpVnBint.TabStop = False
        Me.grpVnBint.Text = "Vornamen Verteilung"
        '
        'lblVnBintC
        '
        Me.lblVnBintC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVnBintC.AutoSize = True
        Me.lblVnBintC.ForeColor = System.Drawing.Color.Green
        Me.lblVnBintC.Location = New System.Drawing.Point(229, 8)
        Me.lblVnBintC.Name = "lblVnBintC"
        Me.lblVnBintC.Size = New System.Drawing.Size(27, 13)
        Me.lblVnBintC.TabIndex = 131
        Me.lblVnBintC.Text = "givq"
        '
        'chkVnBintH
        '
        Me.chkVnBintH.AutoSize = True
        Me.chkVnBintH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkVnBintH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnBintH.Location = New System.Drawing.Point(10, 55)
        Me.chkVnBintH.Name = "chkVnBintH"
        Me.chkVnBintH.Size = New System.Drawing.Size(178, 17)
        Me.chkVnBintH.TabIndex = 128
        Me.chkVnBintH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'pnlVnBint3
        '
        Me.pnlVnBint3.Controls.Add(Me.lblVnBint3)
        Me.pnlVnBint3.Controls.Add(Me.lblVnBint31)
        Me.pnlVnBint3.Controls.Add(Me.nudVnBint3)
        Me.pnlVnBint3.Location = New System.Drawing.Point(118, 14)
        Me.pnlVnBint3.Name = "pnlVnBint3"
        Me.pnlVnBint3.Size = New System.Drawing.Size(104, 39)
        Me.pnlVnBint3.TabIndex = 129
        '
        'lblVnBint3
        '
        Me.lblVnBint3.AutoSize = True
        Me.lblVnBint3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnBint3.Location = New System.Drawing.Point(1, 2)
        Me.lblVnBint3.Name = "lblVnBint3"
        Me.lblVnBint3.Size = New System.Drawing.Size(90, 13)
        Me.lblVnBint3.TabIndex = 96
        Me.lblVnBint3.Text = "Stop Liste bei < #"
        '
        'lblVnBint31
        '
        Me.lblVnBint31.AutoSize = True
        Me.lblVnBint31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnBint31.Location = New System.Drawing.Point(53, 19)
        Me.lblVnBint31.Name = "lblVnBint31"
        Me.lblVnBint31.Size = New System.Drawing.Size(39, 13)
        Me.lblVnBint31.TabIndex = 94
        Me.lblVnBint31.Text = "Anzahl"
        '
        'nudVnBint3
        '
        Me.nudVnBint3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudVnBint3.Location = New System.Drawing.Point(1, 16)
        Me.nudVnBint3.Name = "nudVnBint3"
        Me.nudVnBint3.Size = New System.Drawing.Size(50, 20)
        Me.nudVnBint3.TabIndex = 95
        Me.nudVnBint3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdVnBint
        '
        Me.cmdVnBint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVnBint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVnBint.Image = CType(resources.GetObject("cmdVnBint.Image"), System.Drawing.Image)
        Me.cmdVnBint.Location = New System.Drawing.Point(234, 52)
        Me.cmdVnBint.Name = "cmdVnBint"
        Me.cmdVnBint.Size = New System.Drawing.Size(17, 20)
        Me.cmdVnBint.TabIndex = 126
        '
        'pnlVnBint2
        '
        Me.pnlVnBint2.Controls.Add(Me.lblVnBint2)
        Me.pnlVnBint2.Controls.Add(Me.lblVnBint21)
        Me.pnlVnBint2.Controls.Add(Me.nudVnBint2)
        Me.pnlVnBint2.Location = New System.Drawing.Point(8, 14)
        Me.pnlVnBint2.Name = "pnlVnBint2"
        Me.pnlVnBint2.Size = New System.Drawing.Size(104, 39)
        Me.pnlVnBint2.TabIndex = 125
        '
        'lblVnBint2
        '
        Me.lblVnBint2.AutoSize = True
        Me.lblVnBint2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnBint2.Location = New System.Drawing.Point(1, 2)
        Me.lblVnBint2.Name = "lblVnBint2"
        Me.lblVnBint2.Size = New System.Drawing.Size(78, 13)
        Me.lblVnBint2.TabIndex = 96
        Me.lblVnBint2.Text = "Zeitintervalle in"
        '
        'lblVnBint21
        '
        Me.lblVnBint21.AutoSize = True
        Me.lblVnBint21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnBint21.Location = New System.Drawing.Point(49, 19)
        Me.lblVnBint21.Name = "lblVnBint21"
        Me.lblVnBint21.Size = New System.Drawing.Size(33, 13)
        Me.lblVnBint21.TabIndex = 94
        Me.lblVnBint21.Text = "Jahre"
        '
        'nudVnBint2
        '
        Me.nudVnBint2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudVnBint2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudVnBint2.Location = New System.Drawing.Point(1, 16)
        Me.nudVnBint2.Name = "nudVnBint2"
        Me.nudVnBint2.Size = New System.Drawing.Size(46, 20)
        Me.nudVnBint2.TabIndex = 95
        Me.nudVnBint2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpVnB
        '
        Me.grpVnB.Controls.Add(Me.chkVnBH)
        Me.grpVnB.Controls.Add(Me.cmdVnB)
        Me.grpVnB.Controls.Add(Me.pnlVnB3)
        Me.grpVnB.Controls.Add(Me.pnlVnB2)
        Me.grpVnB.Enabled = False
        Me.grpVnB.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVnB.Location = New System.Drawing.Point(8, 6)
        Me.grpVnB.Name = "grpVnB"
        Me.grpVnB.Size = New System.Drawing.Size(258, 78)
        Me.grpVnB.TabIndex = 124
        Me.grpVnB.TabStop = False
        Me.grpVnB.Text = "Vornamen Verteilung"
        '
        'chkVnBH
        '
        Me.chkVnBH.AutoSize = True
        Me.chkVnBH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkVnBH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnBH.Location = New System.Drawing.Point(10, 55)
        Me.chkVnBH.Name = "chkVnBH"
        Me.chkVnBH.Size = New System.Drawing.Size(178, 17)
        Me.chkVnBH.TabIndex = 134
        Me.chkVnBH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'cmdVnB
        '
        Me.cmdVnB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVnB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVnB.Image = CType(resources.GetObject("cmdVnB.Image"), System.Drawing.Image)
        Me.cmdVnB.Location = New System.Drawing.Point(234, 52)
        Me.cmdVnB.Name = "cmdVnB"
        Me.cmdVnB.Size = New System.Drawing.Size(17, 20)
        Me.cmdVnB.TabIndex = 126
        '
        'pnlVnB3
        '
        Me.pnlVnB3.Controls.Add(Me.lblVnB3)
        Me.pnlVnB3.Controls.Add(Me.lblVnB31)
        Me.pnlVnB3.Controls.Add(Me.nudVnB3)
        Me.pnlVnB3.Location = New System.Drawing.Point(118, 14)
        Me.pnlVnB3.Name = "pnlVnB3"
        Me.pnlVnB3.Size = New System.Drawing.Size(104, 39)
        Me.pnlVnB3.TabIndex = 125
        '
        'lblVnB3
        '
        Me.lblVnB3.AutoSize = True
        Me.lblVnB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnB3.Location = New System.Drawing.Point(1, 2)
        Me.lblVnB3.Name = "lblVnB3"
        Me.lblVnB3.Size = New System.Drawing.Size(74, 13)
        Me.lblVnB3.TabIndex = 96
        Me.lblVnB3.Text = "Plätze - Top #"
        '
        'lblVnB31
        '
        Me.lblVnB31.AutoSize = True
        Me.lblVnB31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnB31.Location = New System.Drawing.Point(53, 19)
        Me.lblVnB31.Name = "lblVnB31"
        Me.lblVnB31.Size = New System.Drawing.Size(39, 13)
        Me.lblVnB31.TabIndex = 94
        Me.lblVnB31.Text = "Anzahl"
        '
        'nudVnB3
        '
        Me.nudVnB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudVnB3.Location = New System.Drawing.Point(1, 16)
        Me.nudVnB3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudVnB3.Name = "nudVnB3"
        Me.nudVnB3.Size = New System.Drawing.Size(50, 20)
        Me.nudVnB3.TabIndex = 95
        Me.nudVnB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlVnB2
        '
        Me.pnlVnB2.Controls.Add(Me.lblVnB2)
        Me.pnlVnB2.Controls.Add(Me.lblVnB21)
        Me.pnlVnB2.Controls.Add(Me.nudVnB2)
        Me.pnlVnB2.Location = New System.Drawing.Point(8, 14)
        Me.pnlVnB2.Name = "pnlVnB2"
        Me.pnlVnB2.Size = New System.Drawing.Size(104, 39)
        Me.pnlVnB2.TabIndex = 124
        '
        'lblVnB2
        '
        Me.lblVnB2.AutoSize = True
        Me.lblVnB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnB2.Location = New System.Drawing.Point(1, 2)
        Me.lblVnB2.Name = "lblVnB2"
        Me.lblVnB2.Size = New System.Drawing.Size(78, 13)
        Me.lblVnB2.TabIndex = 96
        Me.lblVnB2.Text = "Zeitintervalle in"
        '
        'lblVnB21
        '
        Me.lblVnB21.AutoSize = True
        Me.lblVnB21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnB21.Location = New System.Drawing.Point(49, 19)
        Me.lblVnB21.Name = "lblVnB21"
        Me.lblVnB21.Size = New System.Drawing.Size(33, 13)
        Me.lblVnB21.TabIndex = 94
        Me.lblVnB21.Text = "Jahre"
        '
        'nudVnB2
        '
        Me.nudVnB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudVnB2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudVnB2.Location = New System.Drawing.Point(1, 16)
        Me.nudVnB2.Name = "nudVnB2"
        Me.nudVnB2.Size = New System.Drawing.Size(46, 20)
        Me.nudVnB2.TabIndex = 95
        Me.nudVnB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabBirt3
        '
        Me.tabBirt3.BackColor = System.Drawing.SystemColors.Control
        Me.tabBirt3.Controls.Add(Me.grpReliB)
        Me.tabBirt3.Controls.Add(Me.grpNnBint)
        Me.tabBirt3.Controls.Add(Me.grpNnB)
        Me.tabBirt3.Location = New System.Drawing.Point(4, 22)
        Me.tabBirt3.Name = "tabBirt3"
        Me.tabBirt3.Size = New System.Drawing.Size(541, 180)
        Me.tabBirt3.TabIndex = 2
        Me.tabBirt3.Text = "Nachnamen / Reli"
        '
        'grpReliB
        '
        Me.grpReliB.Controls.Add(Me.lblReliBC)
        Me.grpReliB.Controls.Add(Me.chkReliBH)
        Me.grpReliB.Controls.Add(Me.pnlReliB3)
        Me.grpReliB.Controls.Add(Me.cmdReliB)
        Me.grpReliB.Controls.Add(Me.pnlReliB2)
        Me.grpReliB.Enabled = False
        Me.grpReliB.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpReliB.Location = New System.Drawing.Point(275, 86)
        Me.grpReliB.Name = "grpReliB"
        Me.grpReliB.Size = New System.Drawing.Size(258, 78)
        Me.grpReliB.TabIndex = 132
        Me.grpReliB.TabStop = False
        Me.grpReliB.Text = "Geburt - Religion Anzahl"
        '
        'lblReliBC
        '
        Me.lblReliBC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblReliBC.AutoSize = True
        Me.lblReliBC.ForeColor = System.Drawing.Color.Green
        Me.lblReliBC.Location = New System.Drawing.Point(229, 8)
        Me.lblReliBC.Name = "lblReliBC"
        Me.lblReliBC.Size = New System.Drawing.Size(24, 13)
        Me.lblReliBC.TabIndex = 131
        Me.lblReliBC.Text = "relq"
        '
        'chkReliBH
        '
        Me.chkReliBH.AutoSize = True
        Me.chkReliBH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkReliBH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReliBH.Location = New System.Drawing.Point(10, 55)
        Me.chkReliBH.Name = "chkReliBH"
        Me.chkReliBH.Size = New System.Drawing.Size(178, 17)
        Me.chkReliBH.TabIndex = 128
        Me.chkReliBH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'pnlReliB3
        '
        Me.pnlReliB3.Controls.Add(Me.lblReliB3)
        Me.pnlReliB3.Controls.Add(Me.lblReliB31)
        Me.pnlReliB3.Controls.Add(Me.nudReliB3)
        Me.pnlReliB3.Location = New System.Drawing.Point(118, 14)
        Me.pnlReliB3.Name = "pnlReliB3"
        Me.pnlReliB3.Size = New System.Drawing.Size(104, 39)
        Me.pnlReliB3.TabIndex = 129
        '
        'lblReliB3
        '
        Me.lblReliB3.AutoSize = True
        Me.lblReliB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReliB3.Location = New System.Drawing.Point(1, 2)
        Me.lblReliB3.Name = "lblReliB3"
        Me.lblReliB3.Size = New System.Drawing.Size(90, 13)
        Me.lblReliB3.TabIndex = 96
        Me.lblReliB3.Text = "Stop Liste bei < #"
        '
        'lblReliB31
        '
        Me.lblReliB31.AutoSize = True
        Me.lblReliB31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReliB31.Location = New System.Drawing.Point(53, 19)
        Me.lblReliB31.Name = "lblReliB31"
        Me.lblReliB31.Size = New System.Drawing.Size(39, 13)
        Me.lblReliB31.TabIndex = 94
        Me.lblReliB31.Text = "Anzahl"
        '
        'nudReliB3
        '
        Me.nudReliB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudReliB3.Location = New System.Drawing.Point(1, 16)
        Me.nudReliB3.Name = "nudReliB3"
        Me.nudReliB3.Size = New System.Drawing.Size(50, 20)
        Me.nudReliB3.TabIndex = 95
        Me.nudReliB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdReliB
        '
        Me.cmdReliB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReliB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReliB.Image = CType(resources.GetObject("cmdReliB.Image"), System.Drawing.Image)
        Me.cmdReliB.Location = New System.Drawing.Point(234, 52)
        Me.cmdReliB.Name = "cmdReliB"
        Me.cmdReliB.Size = New System.Drawing.Size(17, 20)
        Me.cmdReliB.TabIndex = 126
        '
        'pnlReliB2
        '
        Me.pnlReliB2.Controls.Add(Me.lblReliB2)
        Me.pnlReliB2.Controls.Add(Me.lblReliB21)
        Me.pnlReliB2.Controls.Add(Me.nudReliB2)
        Me.pnlReliB2.Location = New System.Drawing.Point(8, 14)
        Me.pnlReliB2.Name = "pnlReliB2"
        Me.pnlReliB2.Size = New System.Drawing.Size(104, 39)
        Me.pnlReliB2.TabIndex = 125
        '
        'lblReliB2
        '
        Me.lblReliB2.AutoSize = True
        Me.lblReliB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReliB2.Location = New System.Drawing.Point(1, 2)
        Me.lblReliB2.Name = "lblReliB2"
        Me.lblReliB2.Size = New System.Drawing.Size(78, 13)
        Me.lblReliB2.TabIndex = 96
        Me.lblReliB2.Text = "Zeitintervalle in"
        '
        'lblReliB21
        '
        Me.lblReliB21.AutoSize = True
        Me.lblReliB21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReliB21.Location = New System.Drawing.Point(49, 19)
        Me.lblReliB21.Name = "lblReliB21"
        Me.lblReliB21.Size = New System.Drawing.Size(33, 13)
        Me.lblReliB21.TabIndex = 94
        Me.lblReliB21.Text = "Jahre"
        '
        'nudReliB2
        '
        Me.nudReliB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudReliB2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudReliB2.Location = New System.Drawing.Point(1, 16)
        Me.nudReliB2.Name = "nudReliB2"
        Me.nudReliB2.Size = New System.Drawing.Size(46, 20)
        Me.nudReliB2.TabIndex = 95
        Me.nudReliB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpNnBint
        '
        Me.grpNnBint.Controls.Add(Me.lblNnBintC)
        Me.grpNnBint.Controls.Add(Me.chkNnBintH)
        Me.grpNnBint.Controls.Add(Me.pnlNnBint3)
        Me.grpNnBint.Controls.Add(Me.cmdNnBint)
        Me.grpNnBint.Controls.Add(Me.pnlNnBint2)
        Me.grpNnBint.Enabled = False
        Me.grpNnBint.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNnBint.Location = New System.Drawing.Point(275, 6)
        Me.grpNnBint.Name = "grpNnBint"
        Me.grpNnBint.Size = New System.Drawing.Size(258, 78)
        Me.grpNnBint.TabIndex = 132
        Me.grpNnBint.TabStop = False
        Me.grpNnBint.Text = "Nachnamen Verteilung"
        '
        'lblNnBintC
        '
        Me.lblNnBintC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNnBintC.AutoSize = True
        Me.lblNnBintC.ForeColor = System.Drawing.Color.Green
        Me.lblNnBintC.Location = New System.Drawing.Point(229, 8)
        Me.lblNnBintC.Name = "lblNnBintC"
        Me.lblNnBintC.Size = New System.Drawing.Size(27, 13)
        Me.lblNnBintC.TabIndex = 131
        Me.lblNnBintC.Text = "surq"
        '
        'chkNnBintH
        '
        Me.chkNnBintH.AutoSize = True
        Me.chkNnBintH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNnBintH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNnBintH.Location = New System.Drawing.Point(10, 55)
        Me.chkNnBintH.Name = "chkNnBintH"
        Me.chkNnBintH.Size = New System.Drawing.Size(178, 17)
        Me.chkNnBintH.TabIndex = 128
        Me.chkNnBintH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'pnlNnBint3
        '
        Me.pnlNnBint3.Controls.Add(Me.lblNnBint3)
        Me.pnlNnBint3.Controls.Add(Me.lblNnBint31)
        Me.pnlNnBint3.Controls.Add(Me.nudNnBint3)
        Me.pnlNnBint3.Location = New System.Drawing.Point(118, 14)
        Me.pnlNnBint3.Name = "pnlNnBint3"
        Me.pnlNnBint3.Size = New System.Drawing.Size(104, 39)
        Me.pnlNnBint3.TabIndex = 129
        '
        'lblNnBint3
        '
        Me.lblNnBint3.AutoSize = True
        Me.lblNnBint3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNnBint3.Location = New System.Drawing.Point(1, 2)
        Me.lblNnBint3.Name = "lblNnBint3"
        Me.lblNnBint3.Size = New System.Drawing.Size(90, 13)
        Me.lblNnBint3.TabIndex = 96
        Me.lblNnBint3.Text = "Stop Liste bei < #"
        '
        'lblNnBint31
        '
        Me.lblNnBint31.AutoSize = True
        Me.lblNnBint31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNnBint31.Location = New System.Drawing.Point(53, 19)
        Me.lblNnBint31.Name = "lblNnBint31"
        Me.lblNnBint31.Size = New System.Drawing.Size(39, 13)
        Me.lblNnBint31.TabIndex = 94
        Me.lblNnBint31.Text = "Anzahl"
        '
        'nudNnBint3
        '
        Me.nudNnBint3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudNnBint3.Location = New System.Drawing.Point(1, 16)
        Me.nudNnBint3.Name = "nudNnBint3"
        Me.nudNnBint3.Size = New System.Drawing.Size(50, 20)
        Me.nudNnBint3.TabIndex = 95
        Me.nudNnBint3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdNnBint
        '
        Me.cmdNnBint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNnBint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNnBint.Image = CType(resources.GetObject("cmdNnBint.Image"), System.Drawing.Image)
        Me.cmdNnBint.Location = New System.Drawing.Point(234, 52)
        Me.cmdNnBint.Name = "cmdNnBint"
        Me.cmdNnBint.Size = New System.Drawing.Size(17, 20)
        Me.cmdNnBint.TabIndex = 126
        '
        'pnlNnBint2
        '
        Me.pnlNnBint2.Controls.Add(Me.lblNnBint2)
        Me.pnlNnBint2.Controls.Add(Me.lblNnBint21)
        Me.pnlNnBint2.Controls.Add(Me.nudNnBint2)
        Me.pnlNnBint2.Location = New System.Drawing.Point(8, 14)
        Me.pnlNnBint2.Name = "pnlNnBint2"
        Me.pnlNnBint2.Size = New System.Drawing.Size(104, 39)
        Me.pnlNnBint2.TabIndex = 125
        '
        'lblNnBint2
        '
        Me.lblNnBint2.AutoSize = True
        Me.lblNnBint2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNnBint2.Location = New System.Drawing.Point(1, 2)
        Me.lblNnBint2.Name = "lblNnBint2"
        Me.lblNnBint2.Size = New System.Drawing.Size(78, 13)
        Me.lblNnBint2.TabIndex = 96
        Me.lblNnBint2.Text = "Zeitintervalle in"
        '
        'lblNnBint21
        '
        Me.lblNnBint21.AutoSize = True
        Me.lblNnBint21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNnBint21.Location = New System.Drawing.Point(49, 19)
        Me.lblNnBint21.Name = "lblNnBint21"
        Me.lblNnBint21.Size = New System.Drawing.Size(33, 13)
        Me.lblNnBint21.TabIndex = 94
        Me.lblNnBint21.Text = "Jahre"
        '
        'nudNnBint2
        '
        Me.nudNnBint2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudNnBint2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudNnBint2.Location = New System.Drawing.Point(1, 16)
        Me.nudNnBint2.Name = "nudNnBint2"
        Me.nudNnBint2.Size = New System.Drawing.Size(46, 20)
        Me.nudNnBint2.TabIndex = 95
        Me.nudNnBint2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpNnB
        '
        Me.grpNnB.Controls.Add(Me.chkNnBH)
        Me.grpNnB.Controls.Add(Me.cmdNnB)
        Me.grpNnB.Controls.Add(Me.pnlNnB3)
        Me.grpNnB.Controls.Add(Me.pnlNnB2)
        Me.grpNnB.Enabled = False
        Me.grpNnB.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNnB.Location = New System.Drawing.Point(8, 6)
        Me.grpNnB.Name = "grpNnB"
        Me.grpNnB.Size = New System.Drawing.Size(258, 78)
        Me.grpNnB.TabIndex = 125
        Me.grpNnB.TabStop = False
        Me.grpNnB.Text = "Nachnamen Verteilung"
        '
        'chkNnBH
        '
        Me.chkNnBH.AutoSize = True
        Me.chkNnBH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNnBH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNnBH.Location = New System.Drawing.Point(10, 55)
        Me.chkNnBH.Name = "chkNnBH"
        Me.chkNnBH.Size = New System.Drawing.Size(178, 17)
        Me.chkNnBH.TabIndex = 134
        Me.chkNnBH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'cmdNnB
        '
        Me.cmdNnB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNnB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNnB.Image = CType(resources.GetObject("cmdNnB.Image"), System.Drawing.Image)
        Me.cmdNnB.Location = New System.Drawing.Point(234, 52)
        Me.cmdNnB.Name = "cmdNnB"
        Me.cmdNnB.Size = New System.Drawing.Size(17, 20)
        Me.cmdNnB.TabIndex = 126
        '
        'pnlNnB3
        '
        Me.pnlNnB3.Controls.Add(Me.lblNnB3)
        Me.pnlNnB3.Controls.Add(Me.lblNnB31)
        Me.pnlNnB3.Controls.Add(Me.nudNnB3)
        Me.pnlNnB3.Location = New System.Drawing.Point(118, 14)
        Me.pnlNnB3.Name = "pnlNnB3"
        Me.pnlNnB3.Size = New System.Drawing.Size(104, 39)
        Me.pnlNnB3.TabIndex = 125
        '
        'lblNnB3
        '
        Me.lblNnB3.AutoSize = True
        Me.lblNnB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNnB3.Location = New System.Drawing.Point(1, 2)
        Me.lblNnB3.Name = "lblNnB3"
        Me.lblNnB3.Size = New System.Drawing.Size(74, 13)
        Me.lblNnB3.TabIndex = 96
        Me.lblNnB3.Text = "Plätze - Top #"
        '
        'lblNnB31
        '
        Me.lblNnB31.AutoSize = True
        Me.lblNnB31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNnB31.Location = New System.Drawing.Point(53, 19)
        Me.lblNnB31.Name = "lblNnB31"
        Me.lblNnB31.Size = New System.Drawing.Size(39, 13)
        Me.lblNnB31.TabIndex = 94
        Me.lblNnB31.Text = "Anzahl"
        '
        'nudNnB3
        '
        Me.nudNnB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudNnB3.Location = New System.Drawing.Point(1, 16)
        Me.nudNnB3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudNnB3.Name = "nudNnB3"
        Me.nudNnB3.Size = New System.Drawing.Size(50, 20)
        Me.nudNnB3.TabIndex = 95
        Me.nudNnB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlNnB2
        '
        Me.pnlNnB2.Controls.Add(Me.lblNnB2)
        Me.pnlNnB2.Controls.Add(Me.lblNnB21)
        Me.pnlNnB2.Controls.Add(Me.nudNnB2)
        Me.pnlNnB2.Location = New System.Drawing.Point(8, 14)
        Me.pnlNnB2.Name = "pnlNnB2"
        Me.pnlNnB2.Size = New System.Drawing.Size(104, 39)
        Me.pnlNnB2.TabIndex = 124
        '
        'lblNnB2
        '
        Me.lblNnB2.AutoSize = True
        Me.lblNnB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNnB2.Location = New System.Drawing.Point(1, 2)
        Me.lblNnB2.Name = "lblNnB2"
        Me.lblNnB2.Size = New System.Drawing.Size(78, 13)
        Me.lblNnB2.TabIndex = 96
        Me.lblNnB2.Text = "Zeitintervalle in"
        '
        'lblNnB21
        '
        Me.lblNnB21.AutoSize = True
        Me.lblNnB21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNnB21.Location = New System.Drawing.Point(49, 19)
        Me.lblNnB21.Name = "lblNnB21"
        Me.lblNnB21.Size = New System.Drawing.Size(33, 13)
        Me.lblNnB21.TabIndex = 94
        Me.lblNnB21.Text = "Jahre"
        '
        'nudNnB2
        '
        Me.nudNnB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudNnB2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudNnB2.Location = New System.Drawing.Point(1, 16)
        Me.nudNnB2.Name = "nudNnB2"
        Me.nudNnB2.Size = New System.Drawing.Size(46, 20)
        Me.nudNnB2.TabIndex = 95
        Me.nudNnB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabDetM
        '
        Me.tabDetM.BackColor = System.Drawing.SystemColors.Control
        Me.tabDetM.Controls.Add(Me.tabStM)
        Me.tabDetM.Location = New System.Drawing.Point(4, 22)
        Me.tabDetM.Name = "tabDetM"
        Me.tabDetM.Size = New System.Drawing.Size(551, 210)
        Me.tabDetM.TabIndex = 5
        Me.tabDetM.Text = "Heirat"
        '
        'tabStM
        '
        Me.tabStM.Controls.Add(Me.tabMarr1)
        Me.tabStM.Controls.Add(Me.tabMarr2)
        Me.tabStM.Controls.Add(Me.tabMarr3)
        Me.tabStM.Controls.Add(Me.tabMarr4)
        Me.tabStM.Location = New System.Drawing.Point(1, 1)
        Me.tabStM.Name = "tabStM"
        Me.tabStM.SelectedIndex = 0
        Me.tabStM.Size = New System.Drawing.Size(549, 206)
        Me.tabStM.TabIndex = 1
        '
        'tabMarr1
        '
        Me.tabMarr1.BackColor = System.Drawing.SystemColors.Control
        Me.tabMarr1.Controls.Add(Me.grpAltM)
        Me.tabMarr1.Controls.Add(Me.grpAltPartM)
        Me.tabMarr1.Controls.Add(Me.grpKiPaaM)
        Me.tabMarr1.Location = New System.Drawing.Point(4, 22)
        Me.tabMarr1.Name = "tabMarr1"
        Me.tabMarr1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMarr1.Size = New System.Drawing.Size(541, 180)
        Me.tabMarr1.TabIndex = 0
        Me.tabMarr1.Text = "Alter / Kinder/Paar"
        '
        'grpAltM
        '
        Me.grpAltM.Controls.Add(Me.chkAltMH)
        Me.grpAltM.Controls.Add(Me.lblAltMc)
        Me.grpAltM.Controls.Add(Me.pnlAltM2)
        Me.grpAltM.Controls.Add(Me.pnlAltM3)
        Me.grpAltM.Controls.Add(Me.cmdAltM)
        Me.grpAltM.Controls.Add(Me.pnlAltM1)
        Me.grpAltM.Enabled = False
        Me.grpAltM.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAltM.Location = New System.Drawing.Point(8, 84)
        Me.grpAltM.Name = "grpAltM"
        Me.grpAltM.Size = New System.Drawing.Size(374, 78)
        Me.grpAltM.TabIndex = 128
        Me.grpAltM.TabStop = False
        Me.grpAltM.Text = "Alter bei Heirat"
        '
        'chkAltMH
        '
        Me.chkAltMH.AutoSize = True
        Me.chkAltMH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAltMH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAltMH.Location = New System.Drawing.Point(10, 55)
        Me.chkAltMH.Name = "chkAltMH"
        Me.chkAltMH.Size = New System.Drawing.Size(174, 17)
        Me.chkAltMH.TabIndex = 134
        Me.chkAltMH.Text = "Heiratsort muss ""heimisch"" sein"
        '
        'lblAltMc
        '
        Me.lblAltMc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAltMc.AutoSize = True
        Me.lblAltMc.ForeColor = System.Drawing.Color.Green
        Me.lblAltMc.Location = New System.Drawing.Point(341, 8)
        Me.lblAltMc.Name = "lblAltMc"
        Me.lblAltMc.Size = New System.Drawing.Size(30, 13)
        Me.lblAltMc.TabIndex = 130
        Me.lblAltMc.Text = "amar"
        '
        'pnlAltM2
        '
        Me.pnlAltM2.Controls.Add(Me.lblAltM2)
        Me.pnlAltM2.Controls.Add(Me.lblAltM21)
        Me.pnlAltM2.Controls.Add(Me.nudAltM2)
        Me.pnlAltM2.Location = New System.Drawing.Point(8, 14)
        Me.pnlAltM2.Name = "pnlAltM2"
        Me.pnlAltM2.Size = New System.Drawing.Size(104, 39)
        Me.pnlAltM2.TabIndex = 132
        '
        'lblAltM2
        '
        Me.lblAltM2.AutoSize = True
        Me.lblAltM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltM2.Location = New System.Drawing.Point(1, 2)
        Me.lblAltM2.Name = "lblAltM2"
        Me.lblAltM2.Size = New System.Drawing.Size(78, 13)
        Me.lblAltM2.TabIndex = 96
        Me.lblAltM2.Text = "Zeitintervalle in"
        '
        'lblAltM21
        '
        Me.lblAltM21.AutoSize = True
        Me.lblAltM21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltM21.Location = New System.Drawing.Point(49, 19)
        Me.lblAltM21.Name = "lblAltM21"
        Me.lblAltM21.Size = New System.Drawing.Size(33, 13)
        Me.lblAltM21.TabIndex = 94
        Me.lblAltM21.Text = "Jahre"
        '
        'nudAltM2
        '
        Me.nudAltM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltM2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAltM2.Location = New System.Drawing.Point(1, 16)
        Me.nudAltM2.Name = "nudAltM2"
        Me.nudAltM2.Size = New System.Drawing.Size(46, 20)
        Me.nudAltM2.TabIndex = 95
        Me.nudAltM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlAltM3
        '
        Me.pnlAltM3.Controls.Add(Me.lblAltM3)
        Me.pnlAltM3.Controls.Add(Me.lblAltM31)
        Me.pnlAltM3.Controls.Add(Me.nudAltM3)
        Me.pnlAltM3.Location = New System.Drawing.Point(246, 14)
        Me.pnlAltM3.Name = "pnlAltM3"
        Me.pnlAltM3.Size = New System.Drawing.Size(90, 39)
        Me.pnlAltM3.TabIndex = 131
        '
        'lblAltM3
        '
        Me.lblAltM3.AutoSize = True
        Me.lblAltM3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltM3.Location = New System.Drawing.Point(1, 2)
        Me.lblAltM3.Name = "lblAltM3"
        Me.lblAltM3.Size = New System.Drawing.Size(65, 13)
        Me.lblAltM3.TabIndex = 96
        Me.lblAltM3.Text = "Zeitstufen in"
        '
        'lblAltM31
        '
        Me.lblAltM31.AutoSize = True
        Me.lblAltM31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltM31.Location = New System.Drawing.Point(49, 19)
        Me.lblAltM31.Name = "lblAltM31"
        Me.lblAltM31.Size = New System.Drawing.Size(33, 13)
        Me.lblAltM31.TabIndex = 94
        Me.lblAltM31.Text = "Jahre"
        '
        'nudAltM3
        '
        Me.nudAltM3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltM3.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAltM3.Location = New System.Drawing.Point(1, 16)
        Me.nudAltM3.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudAltM3.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudAltM3.Name = "nudAltM3"
        Me.nudAltM3.Size = New System.Drawing.Size(46, 20)
        Me.nudAltM3.TabIndex = 95
        Me.nudAltM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAltM3.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cmdAltM
        '
        Me.cmdAltM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAltM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAltM.Image = CType(resources.GetObject("cmdAltM.Image"), System.Drawing.Image)
        Me.cmdAltM.Location = New System.Drawing.Point(350, 52)
        Me.cmdAltM.Name = "cmdAltM"
        Me.cmdAltM.Size = New System.Drawing.Size(17, 20)
        Me.cmdAltM.TabIndex = 129
        '
        'pnlAltM1
        '
        Me.pnlAltM1.Controls.Add(Me.nudAltMV)
        Me.pnlAltM1.Controls.Add(Me.nudAltMB)
        Me.pnlAltM1.Controls.Add(Me.lblAltM1)
        Me.pnlAltM1.Location = New System.Drawing.Point(118, 14)
        Me.pnlAltM1.Name = "pnlAltM1"
        Me.pnlAltM1.Size = New System.Drawing.Size(122, 39)
        Me.pnlAltM1.TabIndex = 117
        '
        'nudAltMV
        '
        Me.nudAltMV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltMV.Location = New System.Drawing.Point(14, 16)
        Me.nudAltMV.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.nudAltMV.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudAltMV.Name = "nudAltMV"
        Me.nudAltMV.Size = New System.Drawing.Size(46, 20)
        Me.nudAltMV.TabIndex = 121
        Me.nudAltMV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAltMV.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'nudAltMB
        '
        Me.nudAltMB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAltMB.Location = New System.Drawing.Point(70, 16)
        Me.nudAltMB.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.nudAltMB.Name = "nudAltMB"
        Me.nudAltMB.Size = New System.Drawing.Size(46, 20)
        Me.nudAltMB.TabIndex = 122
        Me.nudAltMB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAltMB.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lblAltM1
        '
        Me.lblAltM1.AutoSize = True
        Me.lblAltM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltM1.Location = New System.Drawing.Point(1, 2)
        Me.lblAltM1.Name = "lblAltM1"
        Me.lblAltM1.Size = New System.Drawing.Size(103, 13)
        Me.lblAltM1.TabIndex = 112
        Me.lblAltM1.Text = "Alter - von  bis Jahre"
        '
        'grpAltPartM
        '
        Me.grpAltPartM.Controls.Add(Me.chkAltPartMH)
        Me.grpAltPartM.Controls.Add(Me.lblAltPartMc)
        Me.grpAltPartM.Controls.Add(Me.cmdAltPartM)
        Me.grpAltPartM.Controls.Add(Me.grpAltPartM2)
        Me.grpAltPartM.Controls.Add(Me.chkAltPartMausw)
        Me.grpAltPartM.Enabled = False
        Me.grpAltPartM.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAltPartM.Location = New System.Drawing.Point(8, 6)
        Me.grpAltPartM.Name = "grpAltPartM"
        Me.grpAltPartM.Size = New System.Drawing.Size(270, 78)
        Me.grpAltPartM.TabIndex = 118
        Me.grpAltPartM.TabStop = False
        Me.grpAltPartM.Text = "Heiraten / Partnerschaften - Alter der Partner"
        '
        'chkAltPartMH
        '
        Me.chkAltPartMH.AutoSize = True
        Me.chkAltPartMH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAltPartMH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAltPartMH.Location = New System.Drawing.Point(10, 55)
        Me.chkAltPartMH.Name = "chkAltPartMH"
        Me.chkAltPartMH.Size = New System.Drawing.Size(174, 17)
        Me.chkAltPartMH.TabIndex = 134
        Me.chkAltPartMH.Text = "Heiratsort muss ""heimisch"" sein"
        '
        'lblAltPartMc
        '
        Me.lblAltPartMc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAltPartMc.AutoSize = True
        Me.lblAltPartMc.ForeColor = System.Drawing.Color.Green
        Me.lblAltPartMc.Location = New System.Drawing.Point(239, 8)
        Me.lblAltPartMc.Name = "lblAltPartMc"
        Me.lblAltPartMc.Size = New System.Drawing.Size(28, 13)
        Me.lblAltPartMc.TabIndex = 131
        Me.lblAltPartMc.Text = "apar"
        '
        'cmdAltPartM
        '
        Me.cmdAltPartM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAltPartM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAltPartM.Image = CType(resources.GetObject("cmdAltPartM.Image"), System.Drawing.Image)
        Me.cmdAltPartM.Location = New System.Drawing.Point(246, 52)
        Me.cmdAltPartM.Name = "cmdAltPartM"
        Me.cmdAltPartM.Size = New System.Drawing.Size(17, 20)
        Me.cmdAltPartM.TabIndex = 126
        '
        'grpAltPartM2
        '
        Me.grpAltPartM2.Controls.Add(Me.lblAltPartM2)
        Me.grpAltPartM2.Controls.Add(Me.lblAltPartM21)
        Me.grpAltPartM2.Controls.Add(Me.nudAltPartM2)
        Me.grpAltPartM2.Location = New System.Drawing.Point(8, 14)
        Me.grpAltPartM2.Name = "grpAltPartM2"
        Me.grpAltPartM2.Size = New System.Drawing.Size(104, 39)
        Me.grpAltPartM2.TabIndex = 125
        '
        'lblAltPartM2
        '
        Me.lblAltPartM2.AutoSize = True
        Me.lblAltPartM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltPartM2.Location = New System.Drawing.Point(1, 2)
        Me.lblAltPartM2.Name = "lblAltPartM2"
        Me.lblAltPartM2.Size = New System.Drawing.Size(78, 13)
        Me.lblAltPartM2.TabIndex = 96
        Me.lblAltPartM2.Text = "Zeitintervalle in"
        '
        'lblAltPartM21
        '
        Me.lblAltPartM21.AutoSize = True
        Me.lblAltPartM21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltPartM21.Location = New System.Drawing.Point(49, 19)
        Me.lblAltPartM21.Name = "lblAltPartM21"
        Me.lblAltPartM21.Size = New System.Drawing.Size(33, 13)
        Me.lblAltPartM21.TabIndex = 94
        Me.lblAltPartM21.Text = "Jahre"
    End Sub
End Class
