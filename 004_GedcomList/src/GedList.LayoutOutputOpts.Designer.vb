Partial Class GedList
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedList))
        Me.txtSelT52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT52.Location = New System.Drawing.Point(65, 1)
        Me.txtSelT52.Name = "txtSelT52"
        Me.txtSelT52.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT52.TabIndex = 1
        '
        'txtSelT51
        '
        Me.txtSelT51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT51.Location = New System.Drawing.Point(1, 1)
        Me.txtSelT51.Name = "txtSelT51"
        Me.txtSelT51.Size = New System.Drawing.Size(61, 20)
        Me.txtSelT51.TabIndex = 0
        '
        'pnlSel4
        '
        Me.pnlSel4.Controls.Add(Me.txtSelT43)
        Me.pnlSel4.Controls.Add(Me.txtSelT4T)
        Me.pnlSel4.Controls.Add(Me.txtSelT4B)
        Me.pnlSel4.Controls.Add(Me.txtSelT41)
        Me.pnlSel4.Controls.Add(Me.txtSelT42)
        Me.pnlSel4.Enabled = False
        Me.pnlSel4.Location = New System.Drawing.Point(178, 97)
        Me.pnlSel4.Name = "pnlSel4"
        Me.pnlSel4.Size = New System.Drawing.Size(322, 23)
        Me.pnlSel4.TabIndex = 100
        '
        'txtSelT43
        '
        Me.txtSelT43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT43.Location = New System.Drawing.Point(110, 1)
        Me.txtSelT43.Name = "txtSelT43"
        Me.txtSelT43.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT43.TabIndex = 2
        '
        'txtSelT4T
        '
        Me.txtSelT4T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT4T.Location = New System.Drawing.Point(155, 1)
        Me.txtSelT4T.Name = "txtSelT4T"
        Me.txtSelT4T.Size = New System.Drawing.Size(78, 20)
        Me.txtSelT4T.TabIndex = 3
        '
        'txtSelT4B
        '
        Me.txtSelT4B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT4B.Location = New System.Drawing.Point(236, 1)
        Me.txtSelT4B.Name = "txtSelT4B"
        Me.txtSelT4B.Size = New System.Drawing.Size(85, 20)
        Me.txtSelT4B.TabIndex = 4
        '
        'txtSelT41
        '
        Me.txtSelT41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT41.Location = New System.Drawing.Point(1, 1)
        Me.txtSelT41.Name = "txtSelT41"
        Me.txtSelT41.Size = New System.Drawing.Size(61, 20)
        Me.txtSelT41.TabIndex = 0
        '
        'txtSelT42
        '
        Me.txtSelT42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT42.Location = New System.Drawing.Point(65, 1)
        Me.txtSelT42.Name = "txtSelT42"
        Me.txtSelT42.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT42.TabIndex = 1
        '
        'pnlSel3
        '
        Me.pnlSel3.Controls.Add(Me.txtSelT33)
        Me.pnlSel3.Controls.Add(Me.txtSelT3T)
        Me.pnlSel3.Controls.Add(Me.txtSelT3B)
        Me.pnlSel3.Controls.Add(Me.txtSelT31)
        Me.pnlSel3.Controls.Add(Me.txtSelT32)
        Me.pnlSel3.Enabled = False
        Me.pnlSel3.Location = New System.Drawing.Point(178, 75)
        Me.pnlSel3.Name = "pnlSel3"
        Me.pnlSel3.Size = New System.Drawing.Size(322, 23)
        Me.pnlSel3.TabIndex = 99
        '
        'txtSelT33
        '
        Me.txtSelT33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT33.Location = New System.Drawing.Point(110, 1)
        Me.txtSelT33.Name = "txtSelT33"
        Me.txtSelT33.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT33.TabIndex = 2
        '
        'txtSelT3T
        '
        Me.txtSelT3T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT3T.Location = New System.Drawing.Point(155, 1)
        Me.txtSelT3T.Name = "txtSelT3T"
        Me.txtSelT3T.Size = New System.Drawing.Size(78, 20)
        Me.txtSelT3T.TabIndex = 3
        '
        'txtSelT3B
        '
        Me.txtSelT3B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT3B.Location = New System.Drawing.Point(236, 1)
        Me.txtSelT3B.Name = "txtSelT3B"
        Me.txtSelT3B.Size = New System.Drawing.Size(85, 20)
        Me.txtSelT3B.TabIndex = 4
        '
        'txtSelT31
        '
        Me.txtSelT31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT31.Location = New System.Drawing.Point(1, 1)
        Me.txtSelT31.Name = "txtSelT31"
        Me.txtSelT31.Size = New System.Drawing.Size(61, 20)
        Me.txtSelT31.TabIndex = 0
        '
        'txtSelT32
        '
        Me.txtSelT32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT32.Location = New System.Drawing.Point(65, 1)
        Me.txtSelT32.Name = "txtSelT32"
        Me.txtSelT32.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT32.TabIndex = 1
        '
        'pnlSel2
        '
        Me.pnlSel2.Controls.Add(Me.txtSelT23)
        Me.pnlSel2.Controls.Add(Me.txtSelT2T)
        Me.pnlSel2.Controls.Add(Me.txtSelT2B)
        Me.pnlSel2.Controls.Add(Me.txtSelT21)
        Me.pnlSel2.Controls.Add(Me.txtSelT22)
        Me.pnlSel2.Enabled = False
        Me.pnlSel2.Location = New System.Drawing.Point(178, 53)
        Me.pnlSel2.Name = "pnlSel2"
        Me.pnlSel2.Size = New System.Drawing.Size(322, 23)
        Me.pnlSel2.TabIndex = 98
        '
        'txtSelT23
        '
        Me.txtSelT23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT23.Location = New System.Drawing.Point(110, 1)
        Me.txtSelT23.Name = "txtSelT23"
        Me.txtSelT23.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT23.TabIndex = 2
        '
        'txtSelT2T
        '
        Me.txtSelT2T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT2T.Location = New System.Drawing.Point(155, 1)
        Me.txtSelT2T.Name = "txtSelT2T"
        Me.txtSelT2T.Size = New System.Drawing.Size(78, 20)
        Me.txtSelT2T.TabIndex = 3
        '
        'txtSelT2B
        '
        Me.txtSelT2B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT2B.Location = New System.Drawing.Point(236, 1)
        Me.txtSelT2B.Name = "txtSelT2B"
        Me.txtSelT2B.Size = New System.Drawing.Size(85, 20)
        Me.txtSelT2B.TabIndex = 4
        '
        'txtSelT21
        '
        Me.txtSelT21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT21.Location = New System.Drawing.Point(1, 1)
        Me.txtSelT21.Name = "txtSelT21"
        Me.txtSelT21.Size = New System.Drawing.Size(61, 20)
        Me.txtSelT21.TabIndex = 0
        '
        'txtSelT22
        '
        Me.txtSelT22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT22.Location = New System.Drawing.Point(65, 1)
        Me.txtSelT22.Name = "txtSelT22"
        Me.txtSelT22.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT22.TabIndex = 1
        '
        'pnlSel1
        '
        Me.pnlSel1.Controls.Add(Me.txtSelT1T)
        Me.pnlSel1.Controls.Add(Me.txtSelT13)
        Me.pnlSel1.Controls.Add(Me.txtSelT1B)
        Me.pnlSel1.Controls.Add(Me.txtSelT12)
        Me.pnlSel1.Controls.Add(Me.txtSelT11)
        Me.pnlSel1.Enabled = False
        Me.pnlSel1.Location = New System.Drawing.Point(178, 31)
        Me.pnlSel1.Name = "pnlSel1"
        Me.pnlSel1.Size = New System.Drawing.Size(322, 23)
        Me.pnlSel1.TabIndex = 97
        '
        'txtSelT1T
        '
        Me.txtSelT1T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT1T.Location = New System.Drawing.Point(155, 1)
        Me.txtSelT1T.Name = "txtSelT1T"
        Me.txtSelT1T.Size = New System.Drawing.Size(78, 20)
        Me.txtSelT1T.TabIndex = 3
        '
        'txtSelT13
        '
        Me.txtSelT13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT13.Location = New System.Drawing.Point(110, 1)
        Me.txtSelT13.Name = "txtSelT13"
        Me.txtSelT13.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT13.TabIndex = 2
        '
        'txtSelT1B
        '
        Me.txtSelT1B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT1B.Location = New System.Drawing.Point(236, 1)
        Me.txtSelT1B.Name = "txtSelT1B"
        Me.txtSelT1B.Size = New System.Drawing.Size(85, 20)
        Me.txtSelT1B.TabIndex = 4
        '
        'txtSelT12
        '
        Me.txtSelT12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT12.Location = New System.Drawing.Point(65, 1)
        Me.txtSelT12.Name = "txtSelT12"
        Me.txtSelT12.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT12.TabIndex = 1
        '
        'txtSelT11
        '
        Me.txtSelT11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT11.Location = New System.Drawing.Point(1, 1)
        Me.txtSelT11.Name = "txtSelT11"
        Me.txtSelT11.Size = New System.Drawing.Size(61, 20)
        Me.txtSelT11.TabIndex = 0
        '
        'cmbStd10
        '
        Me.cmbStd10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStd10.FormattingEnabled = True
        Me.cmbStd10.Items.AddRange(New Object() {"", "Test"})
        Me.cmbStd10.Location = New System.Drawing.Point(31, 230)
        Me.cmbStd10.Name = "cmbStd10"
        Me.cmbStd10.Size = New System.Drawing.Size(86, 21)
        Me.cmbStd10.TabIndex = 28
        '
        'cmbStd8
        '
        Me.cmbStd8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStd8.FormattingEnabled = True
        Me.cmbStd8.Items.AddRange(New Object() {"", "Test"})
        Me.cmbStd8.Location = New System.Drawing.Point(31, 186)
        Me.cmbStd8.Name = "cmbStd8"
        Me.cmbStd8.Size = New System.Drawing.Size(86, 21)
        Me.cmbStd8.TabIndex = 28
        '
        'cmbSel10
        '
        Me.cmbSel10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSel10.Enabled = False
        Me.cmbSel10.FormattingEnabled = True
        Me.cmbSel10.Items.AddRange(New Object() {"", "INDI", "FAMS", "FAMC"})
        Me.cmbSel10.Location = New System.Drawing.Point(121, 230)
        Me.cmbSel10.Name = "cmbSel10"
        Me.cmbSel10.Size = New System.Drawing.Size(52, 21)
        Me.cmbSel10.TabIndex = 29
        '
        'cmbSel8
        '
        Me.cmbSel8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSel8.Enabled = False
        Me.cmbSel8.FormattingEnabled = True
        Me.cmbSel8.Items.AddRange(New Object() {"", "INDI", "FAMS", "FAMC"})
        Me.cmbSel8.Location = New System.Drawing.Point(121, 186)
        Me.cmbSel8.Name = "cmbSel8"
        Me.cmbSel8.Size = New System.Drawing.Size(52, 21)
        Me.cmbSel8.TabIndex = 29
        '
        'cmbSel9
        '
        Me.cmbSel9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSel9.Enabled = False
        Me.cmbSel9.FormattingEnabled = True
        Me.cmbSel9.Items.AddRange(New Object() {"", "INDI", "FAMS", "FAMC"})
        Me.cmbSel9.Location = New System.Drawing.Point(121, 208)
        Me.cmbSel9.Name = "cmbSel9"
        Me.cmbSel9.Size = New System.Drawing.Size(52, 21)
        Me.cmbSel9.TabIndex = 25
        '
        'cmbSel7
        '
        Me.cmbSel7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSel7.Enabled = False
        Me.cmbSel7.FormattingEnabled = True
        Me.cmbSel7.Items.AddRange(New Object() {"", "INDI", "FAMS", "FAMC"})
        Me.cmbSel7.Location = New System.Drawing.Point(121, 164)
        Me.cmbSel7.Name = "cmbSel7"
        Me.cmbSel7.Size = New System.Drawing.Size(52, 21)
        Me.cmbSel7.TabIndex = 25
        '
        'cmbStd9
        '
        Me.cmbStd9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStd9.FormattingEnabled = True
        Me.cmbStd9.Items.AddRange(New Object() {"", "Test"})
        Me.cmbStd9.Location = New System.Drawing.Point(31, 208)
        Me.cmbStd9.Name = "cmbStd9"
        Me.cmbStd9.Size = New System.Drawing.Size(86, 21)
        Me.cmbStd9.TabIndex = 24
        '
        'cmbStd7
        '
        Me.cmbStd7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStd7.FormattingEnabled = True
        Me.cmbStd7.Items.AddRange(New Object() {"", "Test"})
        Me.cmbStd7.Location = New System.Drawing.Point(31, 164)
        Me.cmbStd7.Name = "cmbStd7"
        Me.cmbStd7.Size = New System.Drawing.Size(86, 21)
        Me.cmbStd7.TabIndex = 24
        '
        'nudOut3
        '
        Me.nudOut3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOut3.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOut3.Location = New System.Drawing.Point(530, 77)
        Me.nudOut3.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOut3.Name = "nudOut3"
        Me.nudOut3.Size = New System.Drawing.Size(45, 20)
        Me.nudOut3.TabIndex = 11
        Me.nudOut3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbSel6
        '
        Me.cmbSel6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSel6.Enabled = False
        Me.cmbSel6.FormattingEnabled = True
        Me.cmbSel6.Items.AddRange(New Object() {"", "INDI", "FAMS", "FAMC"})
        Me.cmbSel6.Location = New System.Drawing.Point(121, 142)
        Me.cmbSel6.Name = "cmbSel6"
        Me.cmbSel6.Size = New System.Drawing.Size(52, 21)
        Me.cmbSel6.TabIndex = 21
        '
        'nudOut2
        '
        Me.nudOut2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOut2.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOut2.Location = New System.Drawing.Point(530, 55)
        Me.nudOut2.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOut2.Name = "nudOut2"
        Me.nudOut2.Size = New System.Drawing.Size(45, 20)
        Me.nudOut2.TabIndex = 7
        Me.nudOut2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbSel5
        '
        Me.cmbSel5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSel5.Enabled = False
        Me.cmbSel5.FormattingEnabled = True
        Me.cmbSel5.Items.AddRange(New Object() {"", "INDI", "FAMS", "FAMC"})
        Me.cmbSel5.Location = New System.Drawing.Point(121, 120)
        Me.cmbSel5.Name = "cmbSel5"
        Me.cmbSel5.Size = New System.Drawing.Size(52, 21)
        Me.cmbSel5.TabIndex = 17
        '
        'nudOut1
        '
        Me.nudOut1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOut1.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOut1.Location = New System.Drawing.Point(530, 33)
        Me.nudOut1.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOut1.Name = "nudOut1"
        Me.nudOut1.Size = New System.Drawing.Size(45, 20)
        Me.nudOut1.TabIndex = 3
        Me.nudOut1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudOut1.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'cmbStd6
        '
        Me.cmbStd6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStd6.FormattingEnabled = True
        Me.cmbStd6.Items.AddRange(New Object() {"", "Test"})
        Me.cmbStd6.Location = New System.Drawing.Point(31, 142)
        Me.cmbStd6.Name = "cmbStd6"
        Me.cmbStd6.Size = New System.Drawing.Size(86, 21)
        Me.cmbStd6.TabIndex = 20
        '
        'cmbSel4
        '
        Me.cmbSel4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSel4.Enabled = False
        Me.cmbSel4.FormattingEnabled = True
        Me.cmbSel4.Items.AddRange(New Object() {"", "INDI", "FAMS", "FAMC"})
        Me.cmbSel4.Location = New System.Drawing.Point(121, 98)
        Me.cmbSel4.Name = "cmbSel4"
        Me.cmbSel4.Size = New System.Drawing.Size(52, 21)
        Me.cmbSel4.TabIndex = bsDaF
        '
        'cmbStd5
        '
        Me.cmbStd5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStd5.FormattingEnabled = True
        Me.cmbStd5.Items.AddRange(New Object() {"", "Test"})
        Me.cmbStd5.Location = New System.Drawing.Point(31, 120)
        Me.cmbStd5.Name = "cmbStd5"
        Me.cmbStd5.Size = New System.Drawing.Size(86, 21)
        Me.cmbStd5.TabIndex = 16
        '
        'cmbStd4
        '
        Me.cmbStd4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStd4.FormattingEnabled = True
        Me.cmbStd4.Items.AddRange(New Object() {"", "Test"})
        Me.cmbStd4.Location = New System.Drawing.Point(31, 98)
        Me.cmbStd4.Name = "cmbStd4"
        Me.cmbStd4.Size = New System.Drawing.Size(86, 21)
        Me.cmbStd4.TabIndex = bOut3
        '
        'cmbSel3
        '
        Me.cmbSel3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSel3.Enabled = False
        Me.cmbSel3.FormattingEnabled = True
        Me.cmbSel3.Items.AddRange(New Object() {"", "INDI", "FAMS", "FAMC"})
        Me.cmbSel3.Location = New System.Drawing.Point(121, 76)
        Me.cmbSel3.Name = "cmbSel3"
        Me.cmbSel3.Size = New System.Drawing.Size(52, 21)
        Me.cmbSel3.TabIndex = 9
        '
        'cmbStd3
        '
        Me.cmbStd3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStd3.FormattingEnabled = True
        Me.cmbStd3.Items.AddRange(New Object() {"", "Test"})
        Me.cmbStd3.Location = New System.Drawing.Point(31, 76)
        Me.cmbStd3.Name = "cmbStd3"
        Me.cmbStd3.Size = New System.Drawing.Size(86, 21)
        Me.cmbStd3.TabIndex = 8
        '
        'lblSelIF
        '
        Me.lblSelIF.AutoSize = True
        Me.lblSelIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelIF.Location = New System.Drawing.Point(130, 16)
        Me.lblSelIF.Name = "lblSelIF"
        Me.lblSelIF.Size = New System.Drawing.Size(MskMaxS, bsDaF)
        Me.lblSelIF.TabIndex = 0
        Me.lblSelIF.Text = "I / F"
        '
        'cmbStd2
        '
        Me.cmbStd2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStd2.FormattingEnabled = True
        Me.cmbStd2.Items.AddRange(New Object() {"", "Test"})
        Me.cmbStd2.Location = New System.Drawing.Point(31, 54)
        Me.cmbStd2.Name = "cmbStd2"
        Me.cmbStd2.Size = New System.Drawing.Size(86, 21)
        Me.cmbStd2.TabIndex = 4
        '
        'cmbSel2
        '
        Me.cmbSel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSel2.Enabled = False
        Me.cmbSel2.FormattingEnabled = True
        Me.cmbSel2.Items.AddRange(New Object() {"", "INDI", "FAMS", "FAMC"})
        Me.cmbSel2.Location = New System.Drawing.Point(121, 54)
        Me.cmbSel2.Name = "cmbSel2"
        Me.cmbSel2.Size = New System.Drawing.Size(52, 21)
        Me.cmbSel2.TabIndex = 5
        '
        'cmbStd1
        '
        Me.cmbStd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStd1.FormattingEnabled = True
        Me.cmbStd1.Items.AddRange(New Object() {"", "Test"})
        Me.cmbStd1.Location = New System.Drawing.Point(31, 32)
        Me.cmbStd1.Name = "cmbStd1"
        Me.cmbStd1.Size = New System.Drawing.Size(86, 21)
        Me.cmbStd1.TabIndex = 0
        '
        'cmbSel1
        '
        Me.cmbSel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSel1.Enabled = False
        Me.cmbSel1.FormattingEnabled = True
        Me.cmbSel1.Items.AddRange(New Object() {"", "INDI", "FAMS", "FAMC"})
        Me.cmbSel1.Location = New System.Drawing.Point(121, 32)
        Me.cmbSel1.Name = "cmbSel1"
        Me.cmbSel1.Size = New System.Drawing.Size(52, 21)
        Me.cmbSel1.TabIndex = 1
        '
        'cmdExplSel
        '
        Me.cmdExplSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExplSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExplSel.ForeColor = System.Drawing.Color.Salmon
        Me.cmdExplSel.Location = New System.Drawing.Point(481, 10)
        Me.cmdExplSel.Name = "cmdExplSel"
        Me.cmdExplSel.Size = New System.Drawing.Size(19, 19)
        Me.cmdExplSel.TabIndex = 70
        Me.cmdExplSel.Text = "?"
        Me.cmdExplSel.UseVisualStyleBackColor = True
        '
        'lblNo2
        '
        Me.lblNo2.AutoSize = True
        Me.lblNo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNo2.Location = New System.Drawing.Point(8, 57)
        Me.lblNo2.Name = "lblNo2"
        Me.lblNo2.Size = New System.Drawing.Size(23, bsDaF)
        Me.lblNo2.TabIndex = 71
        Me.lblNo2.Text = "X2:"
        '
        'lblNo10
        '
        Me.lblNo10.AutoSize = True
        Me.lblNo10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNo10.Location = New System.Drawing.Point(3, 233)
        Me.lblNo10.Name = "lblNo10"
        Me.lblNo10.Size = New System.Drawing.Size(29, bsDaF)
        Me.lblNo10.TabIndex = 70
        Me.lblNo10.Text = "X10:"
        '
        'lblSelStd
        '
        Me.lblSelStd.AutoSize = True
        Me.lblSelStd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelStd.Location = New System.Drawing.Point(34, 16)
        Me.lblSelStd.Name = "lblSelStd"
        Me.lblSelStd.Size = New System.Drawing.Size(76, bsDaF)
        Me.lblSelStd.TabIndex = 1
        Me.lblSelStd.Text = "Standardfelder"
        '
        'lblNo9
        '
        Me.lblNo9.AutoSize = True
        Me.lblNo9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNo9.Location = New System.Drawing.Point(8, 211)
        Me.lblNo9.Name = "lblNo9"
        Me.lblNo9.Size = New System.Drawing.Size(23, bsDaF)
        Me.lblNo9.TabIndex = 69
        Me.lblNo9.Text = "X9:"
        '
        'lblNo8
        '
        Me.lblNo8.AutoSize = True
        Me.lblNo8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNo8.Location = New System.Drawing.Point(8, 189)
        Me.lblNo8.Name = "lblNo8"
        Me.lblNo8.Size = New System.Drawing.Size(23, bsDaF)
        Me.lblNo8.TabIndex = 70
        Me.lblNo8.Text = "X8:"
        '
        'lblNo7
        '
        Me.lblNo7.AutoSize = True
        Me.lblNo7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNo7.Location = New System.Drawing.Point(8, 167)
        Me.lblNo7.Name = "lblNo7"
        Me.lblNo7.Size = New System.Drawing.Size(23, bsDaF)
        Me.lblNo7.TabIndex = 69
        Me.lblNo7.Text = "X7:"
        '
        'lblNo6
        '
        Me.lblNo6.AutoSize = True
        Me.lblNo6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNo6.Location = New System.Drawing.Point(8, 145)
        Me.lblNo6.Name = "lblNo6"
        Me.lblNo6.Size = New System.Drawing.Size(23, bsDaF)
        Me.lblNo6.TabIndex = 68
        Me.lblNo6.Text = "X6:"
        '
        'lblNo5
        '
        Me.lblNo5.AutoSize = True
        Me.lblNo5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNo5.Location = New System.Drawing.Point(8, 123)
        Me.lblNo5.Name = "lblNo5"
        Me.lblNo5.Size = New System.Drawing.Size(23, bsDaF)
        Me.lblNo5.TabIndex = 67
        Me.lblNo5.Text = "X5:"
        '
        'lblNo4
        '
        Me.lblNo4.AutoSize = True
        Me.lblNo4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNo4.Location = New System.Drawing.Point(8, 101)
        Me.lblNo4.Name = "lblNo4"
        Me.lblNo4.Size = New System.Drawing.Size(23, bsDaF)
        Me.lblNo4.TabIndex = 66
        Me.lblNo4.Text = "X4:"
        '
        'lblNo3
        '
        Me.lblNo3.AutoSize = True
        Me.lblNo3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNo3.Location = New System.Drawing.Point(8, 79)
        Me.lblNo3.Name = "lblNo3"
        Me.lblNo3.Size = New System.Drawing.Size(23, bsDaF)
        Me.lblNo3.TabIndex = 65
        Me.lblNo3.Text = "X3:"
        '
        'lblNo1
        '
        Me.lblNo1.AutoSize = True
        Me.lblNo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNo1.Location = New System.Drawing.Point(8, 35)
        Me.lblNo1.Name = "lblNo1"
        Me.lblNo1.Size = New System.Drawing.Size(23, bsDaF)
        Me.lblNo1.TabIndex = 64
        Me.lblNo1.Text = "X1:"
        '
        'lblSelCol
        '
        Me.lblSelCol.AutoSize = True
        Me.lblSelCol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelCol.Location = New System.Drawing.Point(3, 16)
        Me.lblSelCol.Name = "lblSelCol"
        Me.lblSelCol.Size = New System.Drawing.Size(26, bsDaF)
        Me.lblSelCol.TabIndex = 63
        Me.lblSelCol.Text = "Spa"
        '
        'lblSelT3
        '
        Me.lblSelT3.AutoSize = True
        Me.lblSelT3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelT3.Location = New System.Drawing.Point(286, 16)
        Me.lblSelT3.Name = "lblSelT3"
        Me.lblSelT3.Size = New System.Drawing.Size(41, bsDaF)
        Me.lblSelT3.TabIndex = 45
        Me.lblSelT3.Text = "TAG_3"
        '
        'lblSelTT
        '
        Me.lblSelTT.AutoSize = True
        Me.lblSelTT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelTT.Location = New System.Drawing.Point(331, 16)
        Me.lblSelTT.Name = "lblSelTT"
        Me.lblSelTT.Size = New System.Drawing.Size(65, bsDaF)
        Me.lblSelTT.TabIndex = 46
        Me.lblSelTT.Text = "TYPE_2 zzz"
        '
        'cmdLoeSelAll
        '
        Me.cmdLoeSelAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLoeSelAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoeSelAll.Image = CType(resources.GetObject("cmdLoeSelAll.Image"), System.Drawing.Image)
        Me.cmdLoeSelAll.Location = New System.Drawing.Point(504, 10)
        Me.cmdLoeSelAll.Name = "cmdLoeSelAll"
        Me.cmdLoeSelAll.Size = New System.Drawing.Size(17, 19)
        Me.cmdLoeSelAll.TabIndex = 41
        '
        'lblSelT1
        '
        Me.lblSelT1.AutoSize = True
        Me.lblSelT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelT1.Location = New System.Drawing.Point(177, 16)
        Me.lblSelT1.Name = "lblSelT1"
        Me.lblSelT1.Size = New System.Drawing.Size(41, bsDaF)
        Me.lblSelT1.TabIndex = 2
        Me.lblSelT1.Text = "TAG_1"
        '
        'lblSelTB
        '
        Me.lblSelTB.AutoSize = True
        Me.lblSelTB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelTB.Location = New System.Drawing.Point(414, 16)
        Me.lblSelTB.Name = "lblSelTB"
        Me.lblSelTB.Size = New System.Drawing.Size(62, bsDaF)
        Me.lblSelTB.TabIndex = 4
        Me.lblSelTB.Text = "Benennung"
        '
        'lblSelT2
        '
        Me.lblSelT2.AutoSize = True
        Me.lblSelT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelT2.Location = New System.Drawing.Point(241, 16)
        Me.lblSelT2.Name = "lblSelT2"
        Me.lblSelT2.Size = New System.Drawing.Size(41, bsDaF)
        Me.lblSelT2.TabIndex = 3
        Me.lblSelT2.Text = "TAG_2"
        '
        'lblOutX2
        '
        Me.lblOutX2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutX2.Location = New System.Drawing.Point(517, 16)
        Me.lblOutX2.Name = "lblOutX2"
        Me.lblOutX2.Size = New System.Drawing.Size(69, bsDaF)
        Me.lblOutX2.TabIndex = 6
        Me.lblOutX2.Text = "Breite in mm"
        Me.lblOutX2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabListOut
        '
        Me.tabListOut.BackColor = System.Drawing.SystemColors.Control
        Me.tabListOut.Controls.Add(Me.grpEliSoZei)
        Me.tabListOut.Controls.Add(Me.grpSortFeld)
        Me.tabListOut.Controls.Add(Me.grpDatSrt)
        Me.tabListOut.Controls.Add(Me.grpSrtIdx)
        Me.tabListOut.Controls.Add(Me.grpOutStdCol)
        Me.tabListOut.Location = New System.Drawing.Point(4, 22)
        Me.tabListOut.Name = "tabListOut"
        Me.tabListOut.Padding = New System.Windows.Forms.Padding(3)
        Me.tabListOut.Size = New System.Drawing.Size(609, 320)
        Me.tabListOut.TabIndex = 1
        Me.tabListOut.Text = "Ausgabedefinition"
        '
        'grpEliSoZei
        '
        Me.grpEliSoZei.Controls.Add(Me.lblEliSoZeiSF)
        Me.grpEliSoZei.Controls.Add(Me.txtEliSoZeiSF)
        Me.grpEliSoZei.Controls.Add(Me.lblEliSoZeiNN)
        Me.grpEliSoZei.Controls.Add(Me.txtEliSoZeiVN)
        Me.grpEliSoZei.Controls.Add(Me.txtEliSoZeiNN)
        Me.grpEliSoZei.Controls.Add(Me.lblEliSoZeiVN)
        Me.grpEliSoZei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpEliSoZei.Location = New System.Drawing.Point(168, 8)
        Me.grpEliSoZei.Name = "grpEliSoZei"
        Me.grpEliSoZei.Size = New System.Drawing.Size(161, 98)
        Me.grpEliSoZei.TabIndex = 106
        Me.grpEliSoZei.TabStop = False
        Me.grpEliSoZei.Text = "Entferne zum Sortieren Sonderzeichen für ..."
        '
        'lblEliSoZeiSF
        '
        Me.lblEliSoZeiSF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliSoZeiSF.Location = New System.Drawing.Point(6, 74)
        Me.lblEliSoZeiSF.Name = "lblEliSoZeiSF"
        Me.lblEliSoZeiSF.Size = New System.Drawing.Size(79, bsDaF)
        Me.lblEliSoZeiSF.TabIndex = 87
        Me.lblEliSoZeiSF.Text = "Sonderfeld"
        Me.lblEliSoZeiSF.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEliSoZeiSF
        '
        Me.txtEliSoZeiSF.Location = New System.Drawing.Point(91, 70)
        Me.txtEliSoZeiSF.Name = "txtEliSoZeiSF"
        Me.txtEliSoZeiSF.Size = New System.Drawing.Size(49, 20)
        Me.txtEliSoZeiSF.TabIndex = 2
        '
        'lblEliSoZeiNN
        '
        Me.lblEliSoZeiNN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliSoZeiNN.Location = New System.Drawing.Point(6, 32)
        Me.lblEliSoZeiNN.Name = "lblEliSoZeiNN"
        Me.lblEliSoZeiNN.Size = New System.Drawing.Size(79, bsDaF)
        Me.lblEliSoZeiNN.TabIndex = 83
        Me.lblEliSoZeiNN.Text = "Nachnamen"
        Me.lblEliSoZeiNN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEliSoZeiVN
        '
        Me.txtEliSoZeiVN.Location = New System.Drawing.Point(91, 49)
        Me.txtEliSoZeiVN.Name = "txtEliSoZeiVN"
        Me.txtEliSoZeiVN.Size = New System.Drawing.Size(49, 20)
        Me.txtEliSoZeiVN.TabIndex = 1
        '
        'txtEliSoZeiNN
        '
        Me.txtEliSoZeiNN.Location = New System.Drawing.Point(91, 28)
        Me.txtEliSoZeiNN.Name = "txtEliSoZeiNN"
        Me.txtEliSoZeiNN.Size = New System.Drawing.Size(49, 20)
        Me.txtEliSoZeiNN.TabIndex = 0
        '
        'lblEliSoZeiVN
        '
        Me.lblEliSoZeiVN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliSoZeiVN.Location = New System.Drawing.Point(6, 53)
        Me.lblEliSoZeiVN.Name = "lblEliSoZeiVN"
        Me.lblEliSoZeiVN.Size = New System.Drawing.Size(79, bsDaF)
        Me.lblEliSoZeiVN.TabIndex = 85
        Me.lblEliSoZeiVN.Text = "Vornamen"
        Me.lblEliSoZeiVN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpSortFeld
        '
        Me.grpSortFeld.Controls.Add(Me.pnlSortSoFe)
        Me.grpSortFeld.Controls.Add(Me.cmbSortDate)
        Me.grpSortFeld.Controls.Add(Me.lblSortDate)
        Me.grpSortFeld.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortFeld.Location = New System.Drawing.Point(8, 167)
        Me.grpSortFeld.Name = "grpSortFeld"
        Me.grpSortFeld.Size = New System.Drawing.Size(183, 75)
        Me.grpSortFeld.TabIndex = 105
        Me.grpSortFeld.TabStop = False
        Me.grpSortFeld.Text = "Sortierfelder"
        '
        'pnlSortSoFe
        '
        Me.pnlSortSoFe.Controls.Add(Me.cmbSortSoFe)
        Me.pnlSortSoFe.Controls.Add(Me.lblSortSoFe)
        Me.pnlSortSoFe.Location = New System.Drawing.Point(5, 40)
        Me.pnlSortSoFe.Name = "pnlSortSoFe"
        Me.pnlSortSoFe.Size = New System.Drawing.Size(165, 28)
        Me.pnlSortSoFe.TabIndex = 106
        '
        'cmbSortSoFe
        '
        Me.cmbSortSoFe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortSoFe.Items.AddRange(New Object() {"", "X1", "X2", "X3", "X4", "X5", "X6", "X7", "X8", "X9", "X10"})
        Me.cmbSortSoFe.Location = New System.Drawing.Point(75, 3)
        Me.cmbSortSoFe.MaxDropDownItems = 2
        Me.cmbSortSoFe.Name = "cmbSortSoFe"
        Me.cmbSortSoFe.Size = New System.Drawing.Size(86, 21)
        Me.cmbSortSoFe.TabIndex = 55
        '
        'lblSortSoFe
        '
        Me.lblSortSoFe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortSoFe.Location = New System.Drawing.Point(5, 5)
        Me.lblSortSoFe.Name = "lblSortSoFe"
        Me.lblSortSoFe.Size = New System.Drawing.Size(70, 16)
        Me.lblSortSoFe.TabIndex = 56
        Me.lblSortSoFe.Text = "Special data:"
        Me.lblSortSoFe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSortDate
        '
        Me.cmbSortDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortDate.Items.AddRange(New Object() {"Geburt", "Partnerschaft"})
        Me.cmbSortDate.Location = New System.Drawing.Point(81, 14)
        Me.cmbSortDate.MaxDropDownItems = 2
        Me.cmbSortDate.Name = "cmbSortDate"
        Me.cmbSortDate.Size = New System.Drawing.Size(86, 21)
        Me.cmbSortDate.TabIndex = 10
        '
        'lblSortDate
        '
        Me.lblSortDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortDate.Location = New System.Drawing.Point(14, 16)
        Me.lblSortDate.Name = "lblSortDate"
        Me.lblSortDate.Size = New System.Drawing.Size(67, 16)
        Me.lblSortDate.TabIndex = 54
        Me.lblSortDate.Text = "Datum:"
        Me.lblSortDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpDatSrt
        '
        Me.grpDatSrt.Controls.Add(Me.rdbDatSrt2)
        Me.grpDatSrt.Controls.Add(Me.rdbDatSrt1)
        Me.grpDatSrt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDatSrt.Location = New System.Drawing.Point(8, 247)
        Me.grpDatSrt.Name = "grpDatSrt"
        Me.grpDatSrt.Size = New System.Drawing.Size(210, 42)
        Me.grpDatSrt.TabIndex = 101
        Me.grpDatSrt.TabStop = False
        Me.grpDatSrt.Text = "Sortier fehlendes Datum an ..."
        '
        'rdbDatSrt2
        '
        Me.rdbDatSrt2.AutoSize = True
        Me.rdbDatSrt2.Checked = True
        Me.rdbDatSrt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDatSrt2.Location = New System.Drawing.Point(124, 16)
        Me.rdbDatSrt2.Name = "rdbDatSrt2"
        Me.rdbDatSrt2.Size = New System.Drawing.Size(70, 17)
        Me.rdbDatSrt2.TabIndex = 24
        Me.rdbDatSrt2.TabStop = True
        Me.rdbDatSrt2.Text = "das Ende"
        Me.rdbDatSrt2.UseVisualStyleBackColor = True
        '
        'rdbDatSrt1
        '
        Me.rdbDatSrt1.AutoSize = True
        Me.rdbDatSrt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDatSrt1.Location = New System.Drawing.Point(16, 16)
        Me.rdbDatSrt1.Name = "rdbDatSrt1"
        Me.rdbDatSrt1.Size = New System.Drawing.Size(80, 17)
        Me.rdbDatSrt1.TabIndex = 23
        Me.rdbDatSrt1.Text = "den Anfang"
        Me.rdbDatSrt1.UseVisualStyleBackColor = True
        '
        'grpSrtIdx
        '
        Me.grpSrtIdx.Controls.Add(Me.pnlSrtIdx)
        Me.grpSrtIdx.Controls.Add(Me.chkNoSort)
        Me.grpSrtIdx.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSrtIdx.Location = New System.Drawing.Point(8, 8)
        Me.grpSrtIdx.Name = "grpSrtIdx"
        Me.grpSrtIdx.Size = New System.Drawing.Size(152, 154)
        Me.grpSrtIdx.TabIndex = 100
        Me.grpSrtIdx.TabStop = False
        Me.grpSrtIdx.Text = "Personen Sortierfolge"
        '
        'pnlSrtIdx
        '
        Me.pnlSrtIdx.Controls.Add(Me.lblSrtIdx2)
        Me.pnlSrtIdx.Controls.Add(Me.lblSrtPri4)
        Me.pnlSrtIdx.Controls.Add(Me.lblSrtIdx1)
        Me.pnlSrtIdx.Controls.Add(Me.lblSrtPri3)
        Me.pnlSrtIdx.Controls.Add(Me.cmbSrt1)
        Me.pnlSrtIdx.Controls.Add(Me.lblSrtPri2)
        Me.pnlSrtIdx.Controls.Add(Me.cmbSrt2)
        Me.pnlSrtIdx.Controls.Add(Me.lblSrtPri1)
        Me.pnlSrtIdx.Controls.Add(Me.cmbSrt3)
        Me.pnlSrtIdx.Controls.Add(Me.cmbSrt4)
        Me.pnlSrtIdx.Location = New System.Drawing.Point(7, 37)
        Me.pnlSrtIdx.Name = "pnlSrtIdx"
        Me.pnlSrtIdx.Size = New System.Drawing.Size(142, 113)
        Me.pnlSrtIdx.TabIndex = 107
        '
        'lblSrtIdx2
        '
        Me.lblSrtIdx2.AutoSize = True
        Me.lblSrtIdx2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtIdx2.Location = New System.Drawing.Point(41, 1)
        Me.lblSrtIdx2.Name = "lblSrtIdx2"
        Me.lblSrtIdx2.Size = New System.Drawing.Size(53, bsDaF)
        Me.lblSrtIdx2.TabIndex = 25
        Me.lblSrtIdx2.Text = "Datenfeld"
        '
        'lblSrtPri4
        '
        Me.lblSrtPri4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtPri4.Location = New System.Drawing.Point(bsDaF, 87)
        Me.lblSrtPri4.Name = "lblSrtPri4"
        Me.lblSrtPri4.Size = New System.Drawing.Size(16, 16)
        Me.lblSrtPri4.TabIndex = 53
        Me.lblSrtPri4.Text = "4:"
        Me.lblSrtPri4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSrtIdx1
        '
        Me.lblSrtIdx1.AutoSize = True
        Me.lblSrtIdx1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtIdx1.Location = New System.Drawing.Point(1, 1)
        Me.lblSrtIdx1.Name = "lblSrtIdx1"
        Me.lblSrtIdx1.Size = New System.Drawing.Size(33, bsDaF)
        Me.lblSrtIdx1.TabIndex = 7
        Me.lblSrtIdx1.Text = "Priorit"
        '
        'lblSrtPri3
        '
        Me.lblSrtPri3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtPri3.Location = New System.Drawing.Point(bsDaF, 65)
        Me.lblSrtPri3.Name = "lblSrtPri3"
        Me.lblSrtPri3.Size = New System.Drawing.Size(16, 16)
        Me.lblSrtPri3.TabIndex = 52
        Me.lblSrtPri3.Text = "3:"
        Me.lblSrtPri3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSrt1
        '
        Me.cmbSrt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSrt1.Items.AddRange(New Object() {"", "Nachname", "Vorname", "* Datum", "Sonderfeld"})
        Me.cmbSrt1.Location = New System.Drawing.Point(37, 19)
        Me.cmbSrt1.Name = "cmbSrt1"
        Me.cmbSrt1.Size = New System.Drawing.Size(96, 21)
        Me.cmbSrt1.TabIndex = 0
        '
        'lblSrtPri2
        '
        Me.lblSrtPri2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtPri2.Location = New System.Drawing.Point(bsDaF, 43)
        Me.lblSrtPri2.Name = "lblSrtPri2"
        Me.lblSrtPri2.Size = New System.Drawing.Size(16, 16)
        Me.lblSrtPri2.TabIndex = 51
        Me.lblSrtPri2.Text = "2:"
        Me.lblSrtPri2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSrt2
        '
        Me.cmbSrt2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSrt2.Items.AddRange(New Object() {"", "Nachname", "Vorname", "* Datum", "Sonderfeld"})
        Me.cmbSrt2.Location = New System.Drawing.Point(37, 41)
        Me.cmbSrt2.Name = "cmbSrt2"
        Me.cmbSrt2.Size = New System.Drawing.Size(96, 21)
        Me.cmbSrt2.TabIndex = 1
        '
        'lblSrtPri1
        '
        Me.lblSrtPri1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtPri1.Location = New System.Drawing.Point(bsDaF, 21)
        Me.lblSrtPri1.Name = "lblSrtPri1"
        Me.lblSrtPri1.Size = New System.Drawing.Size(16, 16)
        Me.lblSrtPri1.TabIndex = bsDaI
        Me.lblSrtPri1.Text = "1:"
        Me.lblSrtPri1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSrt3
        '
        Me.cmbSrt3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSrt3.Items.AddRange(New Object() {"", "Nachname", "Vorname", "* Datum", "Sonderfeld"})
        Me.cmbSrt3.Location = New System.Drawing.Point(37, 63)
        Me.cmbSrt3.Name = "cmbSrt3"
        Me.cmbSrt3.Size = New System.Drawing.Size(96, 21)
        Me.cmbSrt3.TabIndex = 2
        '
        'cmbSrt4
        '
        Me.cmbSrt4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSrt4.Items.AddRange(New Object() {"", "Nachname", "Vorname", "* Datum", "Sonderfeld"})
        Me.cmbSrt4.Location = New System.Drawing.Point(37, 85)
        Me.cmbSrt4.Name = "cmbSrt4"
        Me.cmbSrt4.Size = New System.Drawing.Size(96, 21)
        Me.cmbSrt4.TabIndex = 3
        '
        'chkNoSort
        '
        Me.chkNoSort.AutoSize = True
        Me.chkNoSort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoSort.Location = New System.Drawing.Point(bOut3, 16)
        Me.chkNoSort.Name = "chkNoSort"
        Me.chkNoSort.Size = New System.Drawing.Size(104, 17)
        Me.chkNoSort.TabIndex = 107
        Me.chkNoSort.Text = "Keine Sortierung"
        Me.chkNoSort.UseVisualStyleBackColor = True
        '
        'grpOutStdCol
        '
        Me.grpOutStdCol.Controls.Add(Me.chkNameVN)
        Me.grpOutStdCol.Controls.Add(Me.lblOutColSum1T)
        Me.grpOutStdCol.Controls.Add(Me.lblOutColSum1N)
        Me.grpOutStdCol.Controls.Add(Me.lblColNam)
        Me.grpOutStdCol.Controls.Add(Me.lblColIdI)
        Me.grpOutStdCol.Controls.Add(Me.nudColIdI)
        Me.grpOutStdCol.Controls.Add(Me.lblColLnr)
        Me.grpOutStdCol.Controls.Add(Me.nudColLnr)
        Me.grpOutStdCol.Controls.Add(Me.nudColNam)
        Me.grpOutStdCol.Controls.Add(Me.lblOutX1)
        Me.grpOutStdCol.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOutStdCol.Location = New System.Drawing.Point(429, 8)
        Me.grpOutStdCol.Name = "grpOutStdCol"
        Me.grpOutStdCol.Size = New System.Drawing.Size(171, 175)
        Me.grpOutStdCol.TabIndex = 80
        Me.grpOutStdCol.TabStop = False
        Me.grpOutStdCol.Text = "Ausgabe Standard-spalten 1-3"
        '
        'chkNameVN
        '
        Me.chkNameVN.AutoSize = True
        Me.chkNameVN.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNameVN.Enabled = False
        Me.chkNameVN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNameVN.Location = New System.Drawing.Point(bOut3, 138)
        Me.chkNameVN.Name = "chkNameVN"
        Me.chkNameVN.Size = New System.Drawing.Size(160, 30)
        Me.chkNameVN.TabIndex = 117
        Me.chkNameVN.Text = "in csv-Datei trenne Name in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vor- und Nachname"
        Me.chkNameVN.UseVisualStyleBackColor = True
        '
        'lblOutColSum1T
        '
        Me.lblOutColSum1T.AutoSize = True
        Me.lblOutColSum1T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutColSum1T.Location = New System.Drawing.Point(43, 110)
        Me.lblOutColSum1T.Name = "lblOutColSum1T"
        Me.lblOutColSum1T.Size = New System.Drawing.Size(31, bsDaF)
        Me.lblOutColSum1T.TabIndex = 113
        Me.lblOutColSum1T.Text = "Sum:"
        '
        'lblOutColSum1N
        '
        Me.lblOutColSum1N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutColSum1N.Location = New System.Drawing.Point(69, 110)
        Me.lblOutColSum1N.Name = "lblOutColSum1N"
        Me.lblOutColSum1N.Size = New System.Drawing.Size(40, bsDaF)
        Me.lblOutColSum1N.TabIndex = 114
        Me.lblOutColSum1N.Text = "666"
        Me.lblOutColSum1N.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblColNam
        '
        Me.lblColNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColNam.Location = New System.Drawing.Point(9, 67)
        Me.lblColNam.Name = "lblColNam"
        Me.lblColNam.Size = New System.Drawing.Size(60, bsDaF)
        Me.lblColNam.TabIndex = 116
        Me.lblColNam.Text = "Name"
        Me.lblColNam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblColIdI
        '
        Me.lblColIdI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColIdI.Location = New System.Drawing.Point(9, 87)
        Me.lblColIdI.Name = "lblColIdI"
        Me.lblColIdI.Size = New System.Drawing.Size(60, bsDaF)
        Me.lblColIdI.TabIndex = 115
        Me.lblColIdI.Text = "Id-Nr. INDI"
        Me.lblColIdI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudColIdI
        '
        Me.nudColIdI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudColIdI.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudColIdI.Location = New System.Drawing.Point(79, 85)
        Me.nudColIdI.Name = "nudColIdI"
        Me.nudColIdI.Size = New System.Drawing.Size(45, 20)
        Me.nudColIdI.TabIndex = 95
        Me.nudColIdI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblColLnr
        '
        Me.lblColLnr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColLnr.Location = New System.Drawing.Point(9, 47)
        Me.lblColLnr.Name = "lblColLnr"
        Me.lblColLnr.Size = New System.Drawing.Size(60, bsDaF)
        Me.lblColLnr.TabIndex = 114
        Me.lblColLnr.Text = "Lfd Nr."
        Me.lblColLnr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudColLnr
        '
        Me.nudColLnr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudColLnr.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudColLnr.Location = New System.Drawing.Point(79, 45)
        Me.nudColLnr.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudColLnr.Name = "nudColLnr"
        Me.nudColLnr.Size = New System.Drawing.Size(45, 20)
        Me.nudColLnr.TabIndex = 97
        Me.nudColLnr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudColLnr.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nudColNam
        '
        Me.nudColNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudColNam.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudColNam.Location = New System.Drawing.Point(79, 65)
        Me.nudColNam.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudColNam.Name = "nudColNam"
        Me.nudColNam.Size = New System.Drawing.Size(45, 20)
        Me.nudColNam.TabIndex = 96
        Me.nudColNam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOutX1
        '
        Me.lblOutX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutX1.Location = New System.Drawing.Point(67, 28)
        Me.lblOutX1.Name = "lblOutX1"
        Me.lblOutX1.Size = New System.Drawing.Size(69, bsDaF)
        Me.lblOutX1.TabIndex = 6
        Me.lblOutX1.Text = "Breite in mm"
        Me.lblOutX1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabListOutOpt
        '
        Me.tabListOutOpt.BackColor = System.Drawing.SystemColors.Control
        Me.tabListOutOpt.Controls.Add(Me.grpOutFile)
        Me.tabListOutOpt.Controls.Add(Me.grpOutOpt)
        Me.tabListOutOpt.Location = New System.Drawing.Point(4, 22)
        Me.tabListOutOpt.Name = "tabListOutOpt"
        Me.tabListOutOpt.Size = New System.Drawing.Size(609, 320)
        Me.tabListOutOpt.TabIndex = 2
        Me.tabListOutOpt.Text = "Ausgabeoptionen"
        '
        'grpOutFile
        '
        Me.grpOutFile.Controls.Add(Me.lblOutCsv)
        Me.grpOutFile.Controls.Add(Me.lblOutHtml)
        Me.grpOutFile.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOutFile.Location = New System.Drawing.Point(8, 258)
        Me.grpOutFile.Name = "grpOutFile"
        Me.grpOutFile.Size = New System.Drawing.Size(590, 53)
        Me.grpOutFile.TabIndex = 100
        Me.grpOutFile.TabStop = False
        Me.grpOutFile.Text = "Ausgabedatei(en) gespeichert unter ..."
        '
        'lblOutCsv
        '
        Me.lblOutCsv.AutoSize = True
        Me.lblOutCsv.Enabled = False
        Me.lblOutCsv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutCsv.Location = New System.Drawing.Point(bOut3, 32)
        Me.lblOutCsv.Name = "lblOutCsv"
        Me.lblOutCsv.Size = New System.Drawing.Size(16, bsDaF)
        Me.lblOutCsv.TabIndex = 0
        Me.lblOutCsv.Text = "..."
        '
        'lblOutHtml
        '
        Me.lblOutHtml.AutoSize = True
        Me.lblOutHtml.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutHtml.Location = New System.Drawing.Point(bOut3, 16)
        Me.lblOutHtml.Name = "lblOutHtml"
        Me.lblOutHtml.Size = New System.Drawing.Size(16, bsDaF)
        Me.lblOutHtml.TabIndex = 0
        Me.lblOutHtml.Text = "..."
        '
        'grpOutOpt
        '
        Me.grpOutOpt.Controls.Add(Me.cmbPrepPlac)
        Me.grpOutOpt.Controls.Add(Me.chkPrepPlac)
        Me.grpOutOpt.Controls.Add(Me.chkPrepDate)
        Me.grpOutOpt.Controls.Add(Me.chkSupEmptLin)
        Me.grpOutOpt.Controls.Add(Me.chkAddId)
        Me.grpOutOpt.Controls.Add(Me.chkSetAus)
        Me.grpOutOpt.Controls.Add(Me.pnlCsvList)
        Me.grpOutOpt.Controls.Add(Me.pnlColLiRe)
        Me.grpOutOpt.Controls.Add(Me.chkCopyR)
        Me.grpOutOpt.Controls.Add(Me.chkWidth100)
        Me.grpOutOpt.Controls.Add(Me.cmbOutRedPx)
        Me.grpOutOpt.Controls.Add(Me.lblOutRedPx)
        Me.grpOutOpt.Controls.Add(Me.chkSupEmptCol)
        Me.grpOutOpt.Controls.Add(Me.chkCsvList)
        Me.grpOutOpt.Controls.Add(Me.chkLinCo)
        Me.grpOutOpt.Controls.Add(Me.chkTaufeErs)
        Me.grpOutOpt.Controls.Add(Me.lblPrepPlac)
        Me.grpOutOpt.Controls.Add(Me.lblNameTitl)
        Me.grpOutOpt.Controls.Add(Me.txtNameTitl)
        Me.grpOutOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOutOpt.Location = New System.Drawing.Point(8, 8)
        Me.grpOutOpt.Name = "grpOutOpt"
        Me.grpOutOpt.Size = New System.Drawing.Size(590, 248)
        Me.grpOutOpt.TabIndex = 99
        Me.grpOutOpt.TabStop = False
        Me.grpOutOpt.Text = "Ausgabe Optionen"
        '
        'cmbPrepPlac
        '
        Me.cmbPrepPlac.Enabled = False
        Me.cmbPrepPlac.FormattingEnabled = True
        Me.cmbPrepPlac.Items.AddRange(New Object() {"1", "2"})
        Me.cmbPrepPlac.Location = New System.Drawing.Point(328, 121)
        Me.cmbPrepPlac.Name = "cmbPrepPlac"
        Me.cmbPrepPlac.Size = New System.Drawing.Size(30, 21)
        Me.cmbPrepPlac.TabIndex = 119
        Me.cmbPrepPlac.Text = "2"
        '
        'chkPrepPlac
        '
        Me.chkPrepPlac.AutoSize = True
        Me.chkPrepPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrepPlac.Location = New System.Drawing.Point(308, 105)
        Me.chkPrepPlac.Name = "chkPrepPlac"
        Me.chkPrepPlac.Size = New System.Drawing.Size(200, 17)
        Me.chkPrepPlac.TabIndex = 118
        Me.chkPrepPlac.Text = "Aufbereiten Ortsangabe - nur bis zum"
        Me.chkPrepPlac.UseVisualStyleBackColor = True
        '
        'chkPrepDate
        '
        Me.chkPrepDate.AutoSize = True
        Me.chkPrepDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrepDate.Location = New System.Drawing.Point(308, 88)
        Me.chkPrepDate.Name = "chkPrepDate"
        Me.chkPrepDate.Size = New System.Drawing.Size(191, 17)
        Me.chkPrepDate.TabIndex = 117
        Me.chkPrepDate.Text = "Aufbereiten Datum als JJJJ.MM.TT"
        Me.chkPrepDate.UseVisualStyleBackColor = True
        '
        'chkSupEmptLin
        '
        Me.chkSupEmptLin.AutoSize = True
        Me.chkSupEmptLin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSupEmptLin.Location = New System.Drawing.Point(308, 53)
        Me.chkSupEmptLin.Name = "chkSupEmptLin"
        Me.chkSupEmptLin.Size = New System.Drawing.Size(220, 17)
        Me.chkSupEmptLin.TabIndex = 116
        Me.chkSupEmptLin.Text = "unterdrücke Personen ohne Ausgabetext"
        Me.chkSupEmptLin.UseVisualStyleBackColor = True
        '
        'chkAddId
        '
        Me.chkAddId.AutoSize = True
        Me.chkAddId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddId.Location = New System.Drawing.Point(308, 166)
        Me.chkAddId.Name = "chkAddId"
        Me.chkAddId.Size = New System.Drawing.Size(205, 17)
        Me.chkAddId.TabIndex = 115
        Me.chkAddId.Text = "Einfügen Id für Vater, Mutter + Partner"
        '
        'chkSetAus
        '
        Me.chkSetAus.AutoSize = True
        Me.chkSetAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSetAus.Location = New System.Drawing.Point(308, 204)
        Me.chkSetAus.Name = "chkSetAus"
        Me.chkSetAus.Size = New System.Drawing.Size(240, 17)
        Me.chkSetAus.TabIndex = 114
        Me.chkSetAus.Text = "Ausgabe der Einstellungen am Ende der Liste"
        '
        'pnlCsvList
        '
        Me.pnlCsvList.Controls.Add(Me.txtCsvList)
        Me.pnlCsvList.Controls.Add(Me.lblCsvList)
        Me.pnlCsvList.Enabled = False
        Me.pnlCsvList.Location = New System.Drawing.Point(29, 145)
        Me.pnlCsvList.Name = "pnlCsvList"
        Me.pnlCsvList.Size = New System.Drawing.Size(228, 28)
        Me.pnlCsvList.TabIndex = 113
        '
        'txtCsvList
        '
        Me.txtCsvList.Location = New System.Drawing.Point(1, 4)
        Me.txtCsvList.Name = "txtCsvList"
        Me.txtCsvList.Size = New System.Drawing.Size(24, 20)
        Me.txtCsvList.TabIndex = 112
        '
        'lblCsvList
        '
        Me.lblCsvList.AutoSize = True
        Me.lblCsvList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCsvList.Location = New System.Drawing.Point(26, 1)
        Me.lblCsvList.Name = "lblCsvList"
        Me.lblCsvList.Size = New System.Drawing.Size(194, 26)
        Me.lblCsvList.TabIndex = 107
        Me.lblCsvList.Text = "Trennzeichen zwischen Mehrfach-Tags" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und Ersatz für Zeilenvorschübe"
        '
        'pnlColLiRe
        '
        Me.pnlColLiRe.Controls.Add(Me.rdbColRe)
        Me.pnlColLiRe.Controls.Add(Me.rdbColLi)
        Me.pnlColLiRe.Controls.Add(Me.lblColLiRe)
        Me.pnlColLiRe.Location = New System.Drawing.Point(7, 58)
    End Sub

End Class
