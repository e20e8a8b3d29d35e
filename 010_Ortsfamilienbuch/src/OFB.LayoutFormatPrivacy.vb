Partial Public Class OFB

    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.nudLutNachNm.Maximum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.nudLutNachNm.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLutNachNm.Name = "nudLutNachNm"
        Me.nudLutNachNm.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudLutNachNm.TabIndex = 136
        Me.nudLutNachNm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLutNachNm.Value = New Decimal(New Integer() {33, 0, 0, 0})
        '
        'nudLutOccm
        '
        Me.nudLutOccm.Enabled = False
        Me.nudLutOccm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLutOccm.Location = New System.Drawing.Point(80, 105)
        Me.nudLutOccm.Maximum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.nudLutOccm.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLutOccm.Name = "nudLutOccm"
        Me.nudLutOccm.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudLutOccm.TabIndex = 138
        Me.nudLutOccm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLutOccm.Value = New Decimal(New Integer() {33, 0, 0, 0})
        '
        'nudLutOrtNm
        '
        Me.nudLutOrtNm.Enabled = False
        Me.nudLutOrtNm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLutOrtNm.Location = New System.Drawing.Point(80, 85)
        Me.nudLutOrtNm.Maximum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.nudLutOrtNm.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLutOrtNm.Name = "nudLutOrtNm"
        Me.nudLutOrtNm.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudLutOrtNm.TabIndex = 137
        Me.nudLutOrtNm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLutOrtNm.Value = New Decimal(New Integer() {33, 0, 0, 0})
        '
        'nudLutCaum
        '
        Me.nudLutCaum.Enabled = False
        Me.nudLutCaum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLutCaum.Location = New System.Drawing.Point(80, 125)
        Me.nudLutCaum.Maximum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.nudLutCaum.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLutCaum.Name = "nudLutCaum"
        Me.nudLutCaum.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudLutCaum.TabIndex = 139
        Me.nudLutCaum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLutCaum.Value = New Decimal(New Integer() {33, 0, 0, 0})
        '
        'chkCauLut
        '
        Me.chkCauLut.AutoSize = True
        Me.chkCauLut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCauLut.Location = New System.Drawing.Point(1, 129)
        Me.chkCauLut.Name = "chkCauLut"
        Me.chkCauLut.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkCauLut.TabIndex = 129
        '
        'nudLutVorN
        '
        Me.nudLutVorN.Enabled = False
        Me.nudLutVorN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLutVorN.Location = New System.Drawing.Point(35, 5)
        Me.nudLutVorN.Maximum = New Decimal(New Integer() {65, 0, 0, 0})
        Me.nudLutVorN.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLutVorN.Name = "nudLutVorN"
        Me.nudLutVorN.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudLutVorN.TabIndex = 101
        Me.nudLutVorN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLutVorN.Value = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        '
        'chkOccLut
        '
        Me.chkOccLut.AutoSize = True
        Me.chkOccLut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOccLut.Location = New System.Drawing.Point(1, 109)
        Me.chkOccLut.Name = "chkOccLut"
        Me.chkOccLut.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkOccLut.TabIndex = 128
        '
        'chkNnLut
        '
        Me.chkNnLut.AutoSize = True
        Me.chkNnLut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNnLut.Location = New System.Drawing.Point(1, 29)
        Me.chkNnLut.Name = "chkNnLut"
        Me.chkNnLut.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkNnLut.TabIndex = 126
        '
        'nudLutNachN
        '
        Me.nudLutNachN.Enabled = False
        Me.nudLutNachN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLutNachN.Location = New System.Drawing.Point(35, 25)
        Me.nudLutNachN.Maximum = New Decimal(New Integer() {65, 0, 0, 0})
        Me.nudLutNachN.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLutNachN.Name = "nudLutNachN"
        Me.nudLutNachN.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudLutNachN.TabIndex = 102
        Me.nudLutNachN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLutNachN.Value = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        '
        'chkVnLut
        '
        Me.chkVnLut.AutoSize = True
        Me.chkVnLut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnLut.Location = New System.Drawing.Point(1, 9)
        Me.chkVnLut.Name = "chkVnLut"
        Me.chkVnLut.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkVnLut.TabIndex = 123
        '
        'nudLutOcc
        '
        Me.nudLutOcc.Enabled = False
        Me.nudLutOcc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLutOcc.Location = New System.Drawing.Point(35, 105)
        Me.nudLutOcc.Maximum = New Decimal(New Integer() {65, 0, 0, 0})
        Me.nudLutOcc.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLutOcc.Name = "nudLutOcc"
        Me.nudLutOcc.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudLutOcc.TabIndex = 104
        Me.nudLutOcc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLutOcc.Value = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        '
        'chkOnLut
        '
        Me.chkOnLut.AutoSize = True
        Me.chkOnLut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOnLut.Location = New System.Drawing.Point(1, 89)
        Me.chkOnLut.Name = "chkOnLut"
        Me.chkOnLut.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkOnLut.TabIndex = 127
        '
        'nudLutOrtN
        '
        Me.nudLutOrtN.Enabled = False
        Me.nudLutOrtN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLutOrtN.Location = New System.Drawing.Point(35, 85)
        Me.nudLutOrtN.Maximum = New Decimal(New Integer() {65, 0, 0, 0})
        Me.nudLutOrtN.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLutOrtN.Name = "nudLutOrtN"
        Me.nudLutOrtN.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudLutOrtN.TabIndex = 103
        Me.nudLutOrtN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLutOrtN.Value = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        '
        'nudLutCau
        '
        Me.nudLutCau.Enabled = False
        Me.nudLutCau.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLutCau.Location = New System.Drawing.Point(35, 125)
        Me.nudLutCau.Maximum = New Decimal(New Integer() {65, 0, 0, 0})
        Me.nudLutCau.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLutCau.Name = "nudLutCau"
        Me.nudLutCau.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudLutCau.TabIndex = 108
        Me.nudLutCau.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLutCau.Value = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        '
        'pnlHori
        '
        Me.pnlHori.Controls.Add(Me.chkCauHori)
        Me.pnlHori.Controls.Add(Me.chkOccHori)
        Me.pnlHori.Controls.Add(Me.chkNnHori)
        Me.pnlHori.Controls.Add(Me.chkDatHori)
        Me.pnlHori.Controls.Add(Me.chkVnHori)
        Me.pnlHori.Controls.Add(Me.chkPerHori)
        Me.pnlHori.Controls.Add(Me.chkOnHori)
        Me.pnlHori.Location = New System.Drawing.Point(100, 32)
        Me.pnlHori.Name = "pnlHori"
        Me.pnlHori.Size = New System.Drawing.Size(21, 139)
        Me.pnlHori.TabIndex = 130
        '
        'chkCauHori
        '
        Me.chkCauHori.AutoSize = True
        Me.chkCauHori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCauHori.Location = New System.Drawing.Point(3, 124)
        Me.chkCauHori.Name = "chkCauHori"
        Me.chkCauHori.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkCauHori.TabIndex = 122
        '
        'chkOccHori
        '
        Me.chkOccHori.AutoSize = True
        Me.chkOccHori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOccHori.Location = New System.Drawing.Point(3, 104)
        Me.chkOccHori.Name = "chkOccHori"
        Me.chkOccHori.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkOccHori.TabIndex = 121
        '
        'chkNnHori
        '
        Me.chkNnHori.AutoSize = True
        Me.chkNnHori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNnHori.Location = New System.Drawing.Point(3, 24)
        Me.chkNnHori.Name = "chkNnHori"
        Me.chkNnHori.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkNnHori.TabIndex = 119
        '
        'chkDatHori
        '
        Me.chkDatHori.AutoSize = True
        Me.chkDatHori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDatHori.Location = New System.Drawing.Point(3, 64)
        Me.chkDatHori.Name = "chkDatHori"
        Me.chkDatHori.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkDatHori.TabIndex = 118
        '
        'chkVnHori
        '
        Me.chkVnHori.AutoSize = True
        Me.chkVnHori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnHori.Location = New System.Drawing.Point(3, 4)
        Me.chkVnHori.Name = "chkVnHori"
        Me.chkVnHori.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkVnHori.TabIndex = 116
        '
        'chkPerHori
        '
        Me.chkPerHori.AutoSize = True
        Me.chkPerHori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPerHori.Location = New System.Drawing.Point(3, 44)
        Me.chkPerHori.Name = "chkPerHori"
        Me.chkPerHori.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkPerHori.TabIndex = 117
        '
        'chkOnHori
        '
        Me.chkOnHori.AutoSize = True
        Me.chkOnHori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOnHori.Location = New System.Drawing.Point(3, 84)
        Me.chkOnHori.Name = "chkOnHori"
        Me.chkOnHori.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkOnHori.TabIndex = 120
        '
        'lblVlLutW
        '
        Me.lblVlLutW.AutoSize = True
        Me.lblVlLutW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVlLutW.Location = New System.Drawing.Point(130, MinLenNam)
        Me.lblVlLutW.Name = "lblVlLutW"
        Me.lblVlLutW.Size = New System.Drawing.Size(133, 13)
        Me.lblVlLutW.TabIndex = 105
        Me.lblVlLutW.Text = "unter Text   links  (%)  mitte"
        '
        'lblVlLut
        '
        Me.lblVlLut.AutoSize = True
        Me.lblVlLut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVlLut.Location = New System.Drawing.Point(141, 2)
        Me.lblVlLut.Name = "lblVlLut"
        Me.lblVlLut.Size = New System.Drawing.Size(127, 13)
        Me.lblVlLut.TabIndex = 99
        Me.lblVlLut.Text = "Link      Spaltenaufteilung"
        Me.lblVlLut.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVlHori
        '
        Me.lblVlHori.AutoSize = True
        Me.lblVlHori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVlHori.Location = New System.Drawing.Point(90, 2)
        Me.lblVlHori.Name = "lblVlHori"
        Me.lblVlHori.Size = New System.Drawing.Size(41, 26)
        Me.lblVlHori.TabIndex = 100
        Me.lblVlHori.Text = "x-spalt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "horizon"
        Me.lblVlHori.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVlKomf
        '
        Me.lblVlKomf.AutoSize = True
        Me.lblVlKomf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVlKomf.Location = New System.Drawing.Point(24, 2)
        Me.lblVlKomf.Name = "lblVlKomf"
        Me.lblVlKomf.Size = New System.Drawing.Size(43, 13)
        Me.lblVlKomf.TabIndex = 101
        Me.lblVlKomf.Text = "Komfort"
        Me.lblVlKomf.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVlDeta
        '
        Me.lblVlDeta.AutoSize = True
        Me.lblVlDeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVlDeta.Location = New System.Drawing.Point(1, MinLenNam)
        Me.lblVlDeta.Name = "lblVlDeta"
        Me.lblVlDeta.Size = New System.Drawing.Size(34, 13)
        Me.lblVlDeta.TabIndex = 102
        Me.lblVlDeta.Text = "Detail"
        '
        'cmdVzSpalt
        '
        Me.cmdVzSpalt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVzSpalt.Image = My.Resources.Resources.xk
        Me.cmdVzSpalt.Location = New System.Drawing.Point(202, 12)
        Me.cmdVzSpalt.Name = "cmdVzSpalt"
        Me.cmdVzSpalt.Size = New System.Drawing.Size(16, 16)
        Me.cmdVzSpalt.TabIndex = 101
        '
        'lblWidthPrc
        '
        Me.lblWidthPrc.AutoSize = True
        Me.lblWidthPrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWidthPrc.Location = New System.Drawing.Point(141, 28)
        Me.lblWidthPrc.Name = "lblWidthPrc"
        Me.lblWidthPrc.Size = New System.Drawing.Size(38, 13)
        Me.lblWidthPrc.TabIndex = 100
        Me.lblWidthPrc.Text = "( in % )"
        '
        'lblWidthLnk
        '
        Me.lblWidthLnk.AutoSize = True
        Me.lblWidthLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWidthLnk.Location = New System.Drawing.Point(97, 28)
        Me.lblWidthLnk.Name = "lblWidthLnk"
        Me.lblWidthLnk.Size = New System.Drawing.Size(27, 13)
        Me.lblWidthLnk.TabIndex = 99
        Me.lblWidthLnk.Text = "Link"
        '
        'lblWidthTxt
        '
        Me.lblWidthTxt.AutoSize = True
        Me.lblWidthTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWidthTxt.Location = New System.Drawing.Point(55, 28)
        Me.lblWidthTxt.Name = "lblWidthTxt"
        Me.lblWidthTxt.Size = New System.Drawing.Size(28, 13)
        Me.lblWidthTxt.TabIndex = 98
        Me.lblWidthTxt.Text = "Text"
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWidth.Location = New System.Drawing.Point(55, MinLenNam)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(143, 13)
        Me.lblWidth.TabIndex = 97
        Me.lblWidth.Text = "Änderung der Standardbreite"
        '
        'nudPerLnk
        '
        Me.nudPerLnk.Enabled = False
        Me.nudPerLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudPerLnk.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudPerLnk.Location = New System.Drawing.Point(100, 85)
        Me.nudPerLnk.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudPerLnk.Name = "nudPerLnk"
        Me.nudPerLnk.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudPerLnk.TabIndex = 93
        Me.nudPerLnk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudVnLnk
        '
        Me.nudVnLnk.Enabled = False
        Me.nudVnLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudVnLnk.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudVnLnk.Location = New System.Drawing.Point(100, 45)
        Me.nudVnLnk.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudVnLnk.Name = "nudVnLnk"
        Me.nudVnLnk.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudVnLnk.TabIndex = 94
        Me.nudVnLnk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVnLst
        '
        Me.lblVnLst.AutoSize = True
        Me.lblVnLst.Enabled = False
        Me.lblVnLst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnLst.Location = New System.Drawing.Point(150, 48)
        Me.lblVnLst.Name = "lblVnLst"
        Me.lblVnLst.Size = New System.Drawing.Size(87, 13)
        Me.lblVnLst.TabIndex = 98
        Me.lblVnLst.Text = "Vor- + Rufnamen"
        '
        'nudNnLnk
        '
        Me.nudNnLnk.Enabled = False
        Me.nudNnLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudNnLnk.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudNnLnk.Location = New System.Drawing.Point(100, 65)
        Me.nudNnLnk.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudNnLnk.Name = "nudNnLnk"
        Me.nudNnLnk.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudNnLnk.TabIndex = 94
        Me.nudNnLnk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudCauLnk
        '
        Me.nudCauLnk.Enabled = False
        Me.nudCauLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudCauLnk.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudCauLnk.Location = New System.Drawing.Point(100, 165)
        Me.nudCauLnk.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudCauLnk.Name = "nudCauLnk"
        Me.nudCauLnk.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudCauLnk.TabIndex = 96
        Me.nudCauLnk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudOrtLnk
        '
        Me.nudOrtLnk.Enabled = False
        Me.nudOrtLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOrtLnk.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudOrtLnk.Location = New System.Drawing.Point(100, 125)
        Me.nudOrtLnk.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudOrtLnk.Name = "nudOrtLnk"
        Me.nudOrtLnk.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudOrtLnk.TabIndex = 96
        Me.nudOrtLnk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudOccLnk
        '
        Me.nudOccLnk.Enabled = False
        Me.nudOccLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOccLnk.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudOccLnk.Location = New System.Drawing.Point(100, 145)
        Me.nudOccLnk.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudOccLnk.Name = "nudOccLnk"
        Me.nudOccLnk.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudOccLnk.TabIndex = 95
        Me.nudOccLnk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudDatLnk
        '
        Me.nudDatLnk.Enabled = False
        Me.nudDatLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudDatLnk.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudDatLnk.Location = New System.Drawing.Point(100, 105)
        Me.nudDatLnk.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudDatLnk.Name = "nudDatLnk"
        Me.nudDatLnk.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudDatLnk.TabIndex = 95
        Me.nudDatLnk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudPerTxt
        '
        Me.nudPerTxt.Enabled = False
        Me.nudPerTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudPerTxt.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudPerTxt.Location = New System.Drawing.Point(57, 85)
        Me.nudPerTxt.Maximum = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        Me.nudPerTxt.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudPerTxt.Name = "nudPerTxt"
        Me.nudPerTxt.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudPerTxt.TabIndex = 89
        Me.nudPerTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudVnTxt
        '
        Me.nudVnTxt.Enabled = False
        Me.nudVnTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudVnTxt.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudVnTxt.Location = New System.Drawing.Point(57, 45)
        Me.nudVnTxt.Maximum = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        Me.nudVnTxt.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudVnTxt.Name = "nudVnTxt"
        Me.nudVnTxt.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudVnTxt.TabIndex = 90
        Me.nudVnTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudNnTxt
        '
        Me.nudNnTxt.Enabled = False
        Me.nudNnTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudNnTxt.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudNnTxt.Location = New System.Drawing.Point(57, 65)
        Me.nudNnTxt.Maximum = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        Me.nudNnTxt.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudNnTxt.Name = "nudNnTxt"
        Me.nudNnTxt.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudNnTxt.TabIndex = 90
        Me.nudNnTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudCauTxt
        '
        Me.nudCauTxt.Enabled = False
        Me.nudCauTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudCauTxt.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudCauTxt.Location = New System.Drawing.Point(57, 165)
        Me.nudCauTxt.Maximum = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        Me.nudCauTxt.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudCauTxt.Name = "nudCauTxt"
        Me.nudCauTxt.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudCauTxt.TabIndex = 92
        Me.nudCauTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudOrtTxt
        '
        Me.nudOrtTxt.Enabled = False
        Me.nudOrtTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOrtTxt.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudOrtTxt.Location = New System.Drawing.Point(57, 125)
        Me.nudOrtTxt.Maximum = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        Me.nudOrtTxt.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudOrtTxt.Name = "nudOrtTxt"
        Me.nudOrtTxt.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudOrtTxt.TabIndex = 92
        Me.nudOrtTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudOccTxt
        '
        Me.nudOccTxt.Enabled = False
        Me.nudOccTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOccTxt.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudOccTxt.Location = New System.Drawing.Point(57, 145)
        Me.nudOccTxt.Maximum = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        Me.nudOccTxt.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudOccTxt.Name = "nudOccTxt"
        Me.nudOccTxt.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudOccTxt.TabIndex = 91
        Me.nudOccTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudDatTxt
        '
        Me.nudDatTxt.Enabled = False
        Me.nudDatTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudDatTxt.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudDatTxt.Location = New System.Drawing.Point(57, 105)
        Me.nudDatTxt.Maximum = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        Me.nudDatTxt.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudDatTxt.Name = "nudDatTxt"
        Me.nudDatTxt.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudDatTxt.TabIndex = 91
        Me.nudDatTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOccLst
        '
        Me.lblOccLst.AutoSize = True
        Me.lblOccLst.Enabled = False
        Me.lblOccLst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccLst.Location = New System.Drawing.Point(150, 148)
        Me.lblOccLst.Name = "lblOccLst"
        Me.lblOccLst.Size = New System.Drawing.Size(99, 13)
        Me.lblOccLst.TabIndex = 17
        Me.lblOccLst.Text = "Berufe + Hofnamen"
        '
        'lblCols
        '
        Me.lblCols.AutoSize = True
        Me.lblCols.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCols.Location = New System.Drawing.Point(6, MinLenNam)
        Me.lblCols.Name = "lblCols"
        Me.lblCols.Size = New System.Drawing.Size(43, 26)
        Me.lblCols.TabIndex = 88
        Me.lblCols.Text = "Anzahl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Spalten"
        '
        'lblCauLst
        '
        Me.lblCauLst.AutoSize = True
        Me.lblCauLst.Enabled = False
        Me.lblCauLst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCauLst.Location = New System.Drawing.Point(150, 168)
        Me.lblCauLst.Name = "lblCauLst"
        Me.lblCauLst.Size = New System.Drawing.Size(75, 13)
        Me.lblCauLst.TabIndex = 16
        Me.lblCauLst.Text = "Todesursache"
        '
        'nudVnLst
        '
        Me.nudVnLst.Enabled = False
        Me.nudVnLst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudVnLst.Location = New System.Drawing.Point(9, 45)
        Me.nudVnLst.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudVnLst.Name = "nudVnLst"
        Me.nudVnLst.Size = New System.Drawing.Size(30, NoLic4)
        Me.nudVnLst.TabIndex = 1
        Me.nudVnLst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudCauLst
        '
        Me.nudCauLst.Enabled = False
        Me.nudCauLst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudCauLst.Location = New System.Drawing.Point(9, 165)
        Me.nudCauLst.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudCauLst.Name = "nudCauLst"
        Me.nudCauLst.Size = New System.Drawing.Size(30, NoLic4)
        Me.nudCauLst.TabIndex = 3
        Me.nudCauLst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudOccLst
        '
        Me.nudOccLst.Enabled = False
        Me.nudOccLst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOccLst.Location = New System.Drawing.Point(9, 145)
        Me.nudOccLst.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudOccLst.Name = "nudOccLst"
        Me.nudOccLst.Size = New System.Drawing.Size(30, NoLic4)
        Me.nudOccLst.TabIndex = 2
        Me.nudOccLst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tabVzlList5
        '
        Me.tabVzlList5.BackColor = System.Drawing.SystemColors.Control
        Me.tabVzlList5.Controls.Add(Me.grpVzFormGrp)
        Me.tabVzlList5.Controls.Add(Me.grpVzBrakPO)
        Me.tabVzlList5.Controls.Add(Me.grpVzForm)
        Me.tabVzlList5.Location = New System.Drawing.Point(4, 22)
        Me.tabVzlList5.Name = "tabVzlList5"
        Me.tabVzlList5.Size = New System.Drawing.Size(551, 236)
        Me.tabVzlList5.TabIndex = 4
        Me.tabVzlList5.Text = "Darstellung (2)"
        '
        'grpVzFormGrp
        '
        Me.grpVzFormGrp.Controls.Add(Me.pnlModDetaPrt)
        Me.grpVzFormGrp.Controls.Add(Me.chkModDetaPrt)
        Me.grpVzFormGrp.Controls.Add(Me.chkLinCoV)
        Me.grpVzFormGrp.Controls.Add(Me.chkSortVert2Deta)
        Me.grpVzFormGrp.Controls.Add(Me.pnlPersAll)
        Me.grpVzFormGrp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzFormGrp.Location = New System.Drawing.Point(232, 8)
        Me.grpVzFormGrp.Name = "grpVzFormGrp"
        Me.grpVzFormGrp.Size = New System.Drawing.Size(310, 144)
        Me.grpVzFormGrp.TabIndex = 145
        Me.grpVzFormGrp.TabStop = False
        Me.grpVzFormGrp.Text = "Darstellung einzelner Listen + Listengruppen"
        '
        'pnlModDetaPrt
        '
        Me.pnlModDetaPrt.Controls.Add(Me.lblModColTxtLnk)
        Me.pnlModDetaPrt.Controls.Add(Me.lblModColNnam)
        Me.pnlModDetaPrt.Controls.Add(Me.nudModColTxtLnk)
        Me.pnlModDetaPrt.Controls.Add(Me.nudModColNnam)
        Me.pnlModDetaPrt.Enabled = False
        Me.pnlModDetaPrt.Location = New System.Drawing.Point(27, 75)
        Me.pnlModDetaPrt.Name = "pnlModDetaPrt"
        Me.pnlModDetaPrt.Size = New System.Drawing.Size(252, 42)
        Me.pnlModDetaPrt.TabIndex = 148
        '
        'lblModColTxtLnk
        '
        Me.lblModColTxtLnk.AutoSize = True
        Me.lblModColTxtLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModColTxtLnk.Location = New System.Drawing.Point(43, 24)
        Me.lblModColTxtLnk.Name = "lblModColTxtLnk"
        Me.lblModColTxtLnk.Size = New System.Drawing.Size(199, 13)
        Me.lblModColTxtLnk.TabIndex = 4
        Me.lblModColTxtLnk.Text = "% Reduzierung Spaltenbreite Text + Link"
        '
        'lblModColNnam
        '
        Me.lblModColNnam.AutoSize = True
        Me.lblModColNnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModColNnam.Location = New System.Drawing.Point(43, 4)
        Me.lblModColNnam.Name = "lblModColNnam"
        Me.lblModColNnam.Size = New System.Drawing.Size(149, 13)
        Me.lblModColNnam.TabIndex = 4
        Me.lblModColNnam.Text = "Pixel Spaltenbreite Nachname"
        '
        'nudModColTxtLnk
        '
        Me.nudModColTxtLnk.Location = New System.Drawing.Point(1, 21)
        Me.nudModColTxtLnk.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudModColTxtLnk.Name = "nudModColTxtLnk"
        Me.nudModColTxtLnk.Size = New System.Drawing.Size(39, NoLic4)
        Me.nudModColTxtLnk.TabIndex = 3
        Me.nudModColTxtLnk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudModColTxtLnk.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nudModColNnam
        '
        Me.nudModColNnam.Location = New System.Drawing.Point(1, 1)
        Me.nudModColNnam.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nudModColNnam.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudModColNnam.Name = "nudModColNnam"
        Me.nudModColNnam.Size = New System.Drawing.Size(39, NoLic4)
        Me.nudModColNnam.TabIndex = 3
        Me.nudModColNnam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudModColNnam.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'chkModDetaPrt
        '
        Me.chkModDetaPrt.AutoSize = True
        Me.chkModDetaPrt.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkModDetaPrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkModDetaPrt.Location = New System.Drawing.Point(8, 58)
        Me.chkModDetaPrt.Name = "chkModDetaPrt"
        Me.chkModDetaPrt.Size = New System.Drawing.Size(273, 17)
        Me.chkModDetaPrt.TabIndex = 147
        Me.chkModDetaPrt.Text = "Modifizierte Verzeichnisliste ""Kurz 0/2-spaltig Druck"""
        Me.chkModDetaPrt.UseVisualStyleBackColor = True
        '
        'chkLinCoV
        '
        Me.chkLinCoV.AutoSize = True
        Me.chkLinCoV.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkLinCoV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLinCoV.Location = New System.Drawing.Point(8, 120)
        Me.chkLinCoV.Name = "chkLinCoV"
        Me.chkLinCoV.Size = New System.Drawing.Size(228, 17)
        Me.chkLinCoV.TabIndex = 146
        Me.chkLinCoV.Text = "Standardlisten weiss/grauer Zeilenwechsel"
        '
        'chkSortVert2Deta
        '
        Me.chkSortVert2Deta.AutoSize = True
        Me.chkSortVert2Deta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSortVert2Deta.Location = New System.Drawing.Point(8, 40)
        Me.chkSortVert2Deta.Name = "chkSortVert2Deta"
        Me.chkSortVert2Deta.Size = New System.Drawing.Size(268, 17)
        Me.chkSortVert2Deta.TabIndex = 145
        Me.chkSortVert2Deta.Text = "senkrechte sortierung für 2-spaltige Deatailliste kurz"
        '
        'pnlPersAll
        '
        Me.pnlPersAll.Controls.Add(Me.cmbPersAll)
        Me.pnlPersAll.Controls.Add(Me.lblPersAll)
        Me.pnlPersAll.Location = New System.Drawing.Point(1, 14)
        Me.pnlPersAll.Name = "pnlPersAll"
        Me.pnlPersAll.Size = New System.Drawing.Size(214, 24)
        Me.pnlPersAll.TabIndex = 144
        '
        'cmbPersAll
        '
        Me.cmbPersAll.DisplayMember = "0"
        Me.cmbPersAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPersAll.Items.AddRange(New Object() {"Std. + Komfort", "nur Standard", "nur Komfort"})
        Me.cmbPersAll.Location = New System.Drawing.Point(113, 1)
        Me.cmbPersAll.Name = "cmbPersAll"
        Me.cmbPersAll.Size = New System.Drawing.Size(100, 21)
        Me.cmbPersAll.TabIndex = 143
        '
        'lblPersAll
        '
        Me.lblPersAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPersAll.Location = New System.Drawing.Point(7, 5)
        Me.lblPersAll.Name = "lblPersAll"
        Me.lblPersAll.Size = New System.Drawing.Size(104, 13)
        Me.lblPersAll.TabIndex = 142
        Me.lblPersAll.Text = "für ""alle Personen"":"
        Me.lblPersAll.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpVzBrakPO
        '
        Me.grpVzBrakPO.Controls.Add(Me.pnlEliTxtKlamCD)
        Me.grpVzBrakPO.Controls.Add(Me.chkEliTxtKlamCD)
        Me.grpVzBrakPO.Controls.Add(Me.pnlEliTxtKlamPO)
        Me.grpVzBrakPO.Controls.Add(Me.chkEliTxtKlamPO)
        Me.grpVzBrakPO.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzBrakPO.Location = New System.Drawing.Point(8, 153)
        Me.grpVzBrakPO.Name = "grpVzBrakPO"
        Me.grpVzBrakPO.Size = New System.Drawing.Size(534, 48)
        Me.grpVzBrakPO.TabIndex = 7
        Me.grpVzBrakPO.TabStop = False
        Me.grpVzBrakPO.Text = "Entferne Klammerausdrücke bei ..."
        '
        'pnlEliTxtKlamCD
        '
        Me.pnlEliTxtKlamCD.Controls.Add(Me.txtEliTxtKlamCD)
        Me.pnlEliTxtKlamCD.Controls.Add(Me.lblEliTxtKlamCD)
        Me.pnlEliTxtKlamCD.Enabled = False
        Me.pnlEliTxtKlamCD.Location = New System.Drawing.Point(398, 12)
        Me.pnlEliTxtKlamCD.Name = "pnlEliTxtKlamCD"
        Me.pnlEliTxtKlamCD.Size = New System.Drawing.Size(130, 31)
        Me.pnlEliTxtKlamCD.TabIndex = 88
        '
        'txtEliTxtKlamCD
        '
        Me.txtEliTxtKlamCD.Location = New System.Drawing.Point(3, 6)
        Me.txtEliTxtKlamCD.Name = "txtEliTxtKlamCD"
        Me.txtEliTxtKlamCD.Size = New System.Drawing.Size(28, NoLic4)
        Me.txtEliTxtKlamCD.TabIndex = 86
        Me.txtEliTxtKlamCD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEliTxtKlamCD
        '
        Me.lblEliTxtKlamCD.AutoSize = True
        Me.lblEliTxtKlamCD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliTxtKlamCD.Location = New System.Drawing.Point(33, 3)
        Me.lblEliTxtKlamCD.Name = "lblEliTxtKlamCD"
        Me.lblEliTxtKlamCD.Size = New System.Drawing.Size(94, 26)
        Me.lblEliTxtKlamCD.TabIndex = 87
        Me.lblEliTxtKlamCD.Text = "Öffnende Klammer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "([{< erlaubt"
        '
        'chkEliTxtKlamCD
        '
        Me.chkEliTxtKlamCD.AutoSize = True
        Me.chkEliTxtKlamCD.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkEliTxtKlamCD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEliTxtKlamCD.Location = New System.Drawing.Point(294, MinLenNam)
        Me.chkEliTxtKlamCD.Name = "chkEliTxtKlamCD"
        Me.chkEliTxtKlamCD.Size = New System.Drawing.Size(100, 17)
        Me.chkEliTxtKlamCD.TabIndex = 7
        Me.chkEliTxtKlamCD.Text = "Todesursachen"
        '
        'pnlEliTxtKlamPO
        '
        Me.pnlEliTxtKlamPO.Controls.Add(Me.txtEliTxtKlamPO)
        Me.pnlEliTxtKlamPO.Controls.Add(Me.lblEliTxtKlamPO)
        Me.pnlEliTxtKlamPO.Enabled = False
        Me.pnlEliTxtKlamPO.Location = New System.Drawing.Point(130, 12)
        Me.pnlEliTxtKlamPO.Name = "pnlEliTxtKlamPO"
        Me.pnlEliTxtKlamPO.Size = New System.Drawing.Size(130, 31)
        Me.pnlEliTxtKlamPO.TabIndex = 88
        '
        'txtEliTxtKlamPO
        '
        Me.txtEliTxtKlamPO.Location = New System.Drawing.Point(3, 6)
        Me.txtEliTxtKlamPO.Name = "txtEliTxtKlamPO"
        Me.txtEliTxtKlamPO.Size = New System.Drawing.Size(28, NoLic4)
        Me.txtEliTxtKlamPO.TabIndex = 86
        Me.txtEliTxtKlamPO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEliTxtKlamPO
        '
        Me.lblEliTxtKlamPO.AutoSize = True
        Me.lblEliTxtKlamPO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliTxtKlamPO.Location = New System.Drawing.Point(33, 3)
        Me.lblEliTxtKlamPO.Name = "lblEliTxtKlamPO"
        Me.lblEliTxtKlamPO.Size = New System.Drawing.Size(94, 26)
        Me.lblEliTxtKlamPO.TabIndex = 87
        Me.lblEliTxtKlamPO.Text = "Öffnende Klammer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "([{< erlaubt"
        '
        'chkEliTxtKlamPO
        '
        Me.chkEliTxtKlamPO.AutoSize = True
        Me.chkEliTxtKlamPO.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkEliTxtKlamPO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEliTxtKlamPO.Location = New System.Drawing.Point(8, MinLenNam)
        Me.chkEliTxtKlamPO.Name = "chkEliTxtKlamPO"
        Me.chkEliTxtKlamPO.Size = New System.Drawing.Size(101, 17)
        Me.chkEliTxtKlamPO.TabIndex = 7
        Me.chkEliTxtKlamPO.Text = "Orten + Berufen"
        '
        'grpVzForm
        '
        Me.grpVzForm.Controls.Add(Me.nudVlFont)
        Me.grpVzForm.Controls.Add(Me.lblVlFont2)
        Me.grpVzForm.Controls.Add(Me.chkVlNameDelLz)
        Me.grpVzForm.Controls.Add(Me.lblVlFont1)
        Me.grpVzForm.Controls.Add(Me.chkNamKomp)
        Me.grpVzForm.Controls.Add(Me.chkVlSplit)
        Me.grpVzForm.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzForm.Location = New System.Drawing.Point(8, 8)
        Me.grpVzForm.Name = "grpVzForm"
        Me.grpVzForm.Size = New System.Drawing.Size(216, 100)
        Me.grpVzForm.TabIndex = 80
        Me.grpVzForm.TabStop = False
        Me.grpVzForm.Text = "Darstellung alle Listen"
        '
        'nudVlFont
        '
        Me.nudVlFont.Location = New System.Drawing.Point(152, bsDaI)
        Me.nudVlFont.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudVlFont.Name = "nudVlFont"
        Me.nudVlFont.Size = New System.Drawing.Size(28, NoLic4)
        Me.nudVlFont.TabIndex = 146
        '
        'lblVlFont2
        '
        Me.lblVlFont2.AutoSize = True
        Me.lblVlFont2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVlFont2.Location = New System.Drawing.Point(183, 74)
        Me.lblVlFont2.Name = "lblVlFont2"
        Me.lblVlFont2.Size = New System.Drawing.Size(16, 13)
        Me.lblVlFont2.TabIndex = 146
        Me.lblVlFont2.Text = "pt"
        '
        'chkVlNameDelLz
        '
        Me.chkVlNameDelLz.AutoSize = True
        Me.chkVlNameDelLz.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkVlNameDelLz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVlNameDelLz.Location = New System.Drawing.Point(8, 52)
        Me.chkVlNameDelLz.Name = "chkVlNameDelLz"
        Me.chkVlNameDelLz.Size = New System.Drawing.Size(185, 17)
        Me.chkVlNameDelLz.TabIndex = 2
        Me.chkVlNameDelLz.Text = "Kurze von-bis Jahre (1800 - 1850)"
        '
        'lblVlFont1
        '
        Me.lblVlFont1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVlFont1.Location = New System.Drawing.Point(3, 74)
        Me.lblVlFont1.Name = "lblVlFont1"
        Me.lblVlFont1.Size = New System.Drawing.Size(148, 13)
        Me.lblVlFont1.TabIndex = 146
        Me.lblVlFont1.Text = "Reduziere Font der Listen um"
        Me.lblVlFont1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkNamKomp
        '
        Me.chkNamKomp.AutoSize = True
        Me.chkNamKomp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNamKomp.Location = New System.Drawing.Point(8, 16)
        Me.chkNamKomp.Name = "chkNamKomp"
        Me.chkNamKomp.Size = New System.Drawing.Size(68, 17)
        Me.chkNamKomp.TabIndex = 0
        Me.chkNamKomp.Text = "Kompakt"
        '
        'chkVlSplit
        '
        Me.chkVlSplit.AutoSize = True
        Me.chkVlSplit.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkVlSplit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVlSplit.Location = New System.Drawing.Point(8, 34)
        Me.chkVlSplit.Name = "chkVlSplit"
        Me.chkVlSplit.Size = New System.Drawing.Size(112, 17)
        Me.chkVlSplit.TabIndex = 1
        Me.chkVlSplit.Text = "große Listen teilen"
        '
        'tabSpChar
        '
        Me.tabSpChar.BackColor = System.Drawing.SystemColors.Control
        Me.tabSpChar.Controls.Add(Me.grpUnknParShip)
        Me.tabSpChar.Controls.Add(Me.grpDiaDef)
        Me.tabSpChar.Controls.Add(Me.grpEliSoZei)
        Me.tabSpChar.Location = New System.Drawing.Point(4, 22)
        Me.tabSpChar.Name = "tabSpChar"
        Me.tabSpChar.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpChar.Size = New System.Drawing.Size(561, 264)
        Me.tabSpChar.TabIndex = 4
        Me.tabSpChar.Text = "Sonderzeichen"
        '
        'grpUnknParShip
        '
        Me.grpUnknParShip.Controls.Add(Me.pnlUnknParShip)
        Me.grpUnknParShip.Controls.Add(Me.chkUnknParShip)
        Me.grpUnknParShip.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpUnknParShip.Location = New System.Drawing.Point(8, 165)
        Me.grpUnknParShip.Name = "grpUnknParShip"
        Me.grpUnknParShip.Size = New System.Drawing.Size(543, 65)
        Me.grpUnknParShip.TabIndex = 95
        Me.grpUnknParShip.TabStop = False
        Me.grpUnknParShip.Text = "Definition Sonderzeichen für Partnerschaft ""unbekannte Status"""
        '
        'pnlUnknParShip
        '
        Me.pnlUnknParShip.Controls.Add(Me.txtUnknParShip)
        Me.pnlUnknParShip.Controls.Add(Me.lblUnknParShipNr)
        Me.pnlUnknParShip.Controls.Add(Me.lblUnknParShip)
        Me.pnlUnknParShip.Enabled = False
        Me.pnlUnknParShip.Location = New System.Drawing.Point(3, 33)
        Me.pnlUnknParShip.Name = "pnlUnknParShip"
        Me.pnlUnknParShip.Size = New System.Drawing.Size(376, 27)
        Me.pnlUnknParShip.TabIndex = 94
        '
        'txtUnknParShip
        '
        Me.txtUnknParShip.Location = New System.Drawing.Point(206, 3)
        Me.txtUnknParShip.Name = "txtUnknParShip"
        Me.txtUnknParShip.Size = New System.Drawing.Size(164, NoLic4)
        Me.txtUnknParShip.TabIndex = 0
        Me.txtUnknParShip.Text = "_MSTAT nicht bekannt"
        '
        'lblUnknParShipNr
        '
        Me.lblUnknParShipNr.AutoSize = True
        Me.lblUnknParShipNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnknParShipNr.Location = New System.Drawing.Point(193, 6)
        Me.lblUnknParShipNr.Name = "lblUnknParShipNr"
        Me.lblUnknParShipNr.Size = New System.Drawing.Size(13, 13)
        Me.lblUnknParShipNr.TabIndex = 95
        Me.lblUnknParShipNr.Text = "1"
        '
        'lblUnknParShip
        '
        Me.lblUnknParShip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnknParShip.Location = New System.Drawing.Point(5, 3)
        Me.lblUnknParShip.Name = "lblUnknParShip"
        Me.lblUnknParShip.Size = New System.Drawing.Size(180, 17)
        Me.lblUnknParShip.TabIndex = 84
        Me.lblUnknParShip.Text = """Tag Merkmal"" in FAM Datensatz:"
        Me.lblUnknParShip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkUnknParShip
        '
        Me.chkUnknParShip.AutoSize = True
        Me.chkUnknParShip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnknParShip.Location = New System.Drawing.Point(8, 16)
        Me.chkUnknParShip.Name = "chkUnknParShip"
        Me.chkUnknParShip.Size = New System.Drawing.Size(379, 17)
        Me.chkUnknParShip.TabIndex = 0
        Me.chkUnknParShip.Text = "Austausch des Partnerschaftzeichens ""verheiratet"" gegen ""unbek. Status"""
        '
        'grpDiaDef
        '
        Me.grpDiaDef.Controls.Add(Me.pnlDiaDef1)
        Me.grpDiaDef.Controls.Add(Me.pnlDiaDef2)
        Me.grpDiaDef.Controls.Add(Me.chkDiaDef)
        Me.grpDiaDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDiaDef.Location = New System.Drawing.Point(8, 99)
        Me.grpDiaDef.Name = "grpDiaDef"
        Me.grpDiaDef.Size = New System.Drawing.Size(543, 65)
        Me.grpDiaDef.TabIndex = 92
        Me.grpDiaDef.TabStop = False
        Me.grpDiaDef.Text = "Definition Sonderzeichen für ""gefallen"""
        '
        'pnlDiaDef1
        '
        Me.pnlDiaDef1.Controls.Add(Me.txtDiaKey)
        Me.pnlDiaDef1.Controls.Add(Me.lblDiaKey)
        Me.pnlDiaDef1.Enabled = False
        Me.pnlDiaDef1.Location = New System.Drawing.Point(3, 33)
        Me.pnlDiaDef1.Name = "pnlDiaDef1"
        Me.pnlDiaDef1.Size = New System.Drawing.Size(376, 27)
        Me.pnlDiaDef1.TabIndex = 94
        '
        'txtDiaKey
        '
        Me.txtDiaKey.Location = New System.Drawing.Point(240, 3)
        Me.txtDiaKey.Name = "txtDiaKey"
        Me.txtDiaKey.Size = New System.Drawing.Size(130, NoLic4)
        Me.txtDiaKey.TabIndex = 0
        '
        'lblDiaKey
        '
        Me.lblDiaKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaKey.Location = New System.Drawing.Point(5, 3)
        Me.lblDiaKey.Name = "lblDiaKey"
        Me.lblDiaKey.Size = New System.Drawing.Size(232, 17)
        Me.lblDiaKey.TabIndex = 84
        Me.lblDiaKey.Text = "Schlüsselwort in Datenfeld ""Todesursache"":"
        Me.lblDiaKey.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlDiaDef2
        '
        Me.pnlDiaDef2.Controls.Add(Me.lblDiaDf)
        Me.pnlDiaDef2.Controls.Add(Me.chkDiaDf2)
        Me.pnlDiaDef2.Controls.Add(Me.chkDiaDf1)
        Me.pnlDiaDef2.Enabled = False
        Me.pnlDiaDef2.Location = New System.Drawing.Point(382, 7)
        Me.pnlDiaDef2.Name = "pnlDiaDef2"
        Me.pnlDiaDef2.Size = New System.Drawing.Size(158, 55)
        Me.pnlDiaDef2.TabIndex = 93
        '
        'lblDiaDf
        '
        Me.lblDiaDf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaDf.Location = New System.Drawing.Point(8, 4)
        Me.lblDiaDf.Name = "lblDiaDf"
        Me.lblDiaDf.Size = New System.Drawing.Size(144, 26)
        Me.lblDiaDf.TabIndex = 92
        Me.lblDiaDf.Text = "zusätzlich suchen in Datenfeld ""Notiz"" für ..."
        '
        'chkDiaDf2
        '
        Me.chkDiaDf2.AutoSize = True
        Me.chkDiaDf2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDiaDf2.Location = New System.Drawing.Point(84, 35)
        Me.chkDiaDf2.Name = "chkDiaDf2"
        Me.chkDiaDf2.Size = New System.Drawing.Size(59, 17)
        Me.chkDiaDf2.TabIndex = 1
        Me.chkDiaDf2.Text = "Person"
        Me.chkDiaDf2.UseVisualStyleBackColor = True
        '
        'chkDiaDf1
        '
        Me.chkDiaDf1.AutoSize = True
        Me.chkDiaDf1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDiaDf1.Location = New System.Drawing.Point(16, 35)
        Me.chkDiaDf1.Name = "chkDiaDf1"
        Me.chkDiaDf1.Size = New System.Drawing.Size(45, 17)
        Me.chkDiaDf1.TabIndex = 0
        Me.chkDiaDf1.Text = "Tod"
        Me.chkDiaDf1.UseVisualStyleBackColor = True
        '
        'chkDiaDef
        '
        Me.chkDiaDef.AutoSize = True
        Me.chkDiaDef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDiaDef.Location = New System.Drawing.Point(8, 16)
        Me.chkDiaDef.Name = "chkDiaDef"
        Me.chkDiaDef.Size = New System.Drawing.Size(312, 17)
        Me.chkDiaDef.TabIndex = 0
        Me.chkDiaDef.Text = "Austausch des Grafikzeichens ""gestorben"" gegen ""gefallen"""
        '
        'grpEliSoZei
        '
        Me.grpEliSoZei.Controls.Add(Me.pnlEli2)
        Me.grpEliSoZei.Controls.Add(Me.pnlEli1)
        Me.grpEliSoZei.Controls.Add(Me.chkEliSoZei)
        Me.grpEliSoZei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpEliSoZei.Location = New System.Drawing.Point(8, 8)
        Me.grpEliSoZei.Name = "grpEliSoZei"
        Me.grpEliSoZei.Size = New System.Drawing.Size(444, 90)
        Me.grpEliSoZei.TabIndex = 0
        Me.grpEliSoZei.TabStop = False
        Me.grpEliSoZei.Text = "Behandlung der Sonderzeichen in Namen"
        '
        'pnlEli2
        '
        Me.pnlEli2.Controls.Add(Me.chkRemNNlsl)
        Me.pnlEli2.Controls.Add(Me.rdbEliSort)
        Me.pnlEli2.Controls.Add(Me.rdbEliRead)
        Me.pnlEli2.Enabled = False
        Me.pnlEli2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlEli2.Location = New System.Drawing.Point(3, 31)
        Me.pnlEli2.Name = "pnlEli2"
        Me.pnlEli2.Size = New System.Drawing.Size(312, 55)
        Me.pnlEli2.TabIndex = 93
        '
        'chkRemNNlsl
        '
        Me.chkRemNNlsl.AutoSize = True
        Me.chkRemNNlsl.Enabled = False
        Me.chkRemNNlsl.Location = New System.Drawing.Point(44, 36)
        Me.chkRemNNlsl.Name = "chkRemNNlsl"
        Me.chkRemNNlsl.Size = New System.Drawing.Size(264, 17)
        Me.chkRemNNlsl.TabIndex = 2
        Me.chkRemNNlsl.Text = "entferne führende Kleinbuchstaben in Nachnamen"
        '
        'rdbEliSort
        '
        Me.rdbEliSort.AutoSize = True
        Me.rdbEliSort.Location = New System.Drawing.Point(25, 19)
        Me.rdbEliSort.Name = "rdbEliSort"
        Me.rdbEliSort.Size = New System.Drawing.Size(107, 17)
        Me.rdbEliSort.TabIndex = 1
        Me.rdbEliSort.Text = "nur zum Sortieren"
        Me.rdbEliSort.UseVisualStyleBackColor = True
        '
        'rdbEliRead
        '
        Me.rdbEliRead.AutoSize = True
        Me.rdbEliRead.Checked = True
        Me.rdbEliRead.Location = New System.Drawing.Point(25, 2)
        Me.rdbEliRead.Name = "rdbEliRead"
        Me.rdbEliRead.Size = New System.Drawing.Size(65, 17)
        Me.rdbEliRead.TabIndex = 0
        Me.rdbEliRead.TabStop = True
        Me.rdbEliRead.Text = "Einlesen"
        Me.rdbEliRead.UseVisualStyleBackColor = True
        '
        'pnlEli1
        '
        Me.pnlEli1.Controls.Add(Me.lblEliSoZei)
        Me.pnlEli1.Controls.Add(Me.txtEliSoZeiON)
        Me.pnlEli1.Controls.Add(Me.lblEliSoZeiON)
        Me.pnlEli1.Controls.Add(Me.txtEliSoZeiVN)
        Me.pnlEli1.Controls.Add(Me.lblEliSoZeiNN)
        Me.pnlEli1.Controls.Add(Me.lblEliSoZeiVN)
        Me.pnlEli1.Controls.Add(Me.txtEliSoZeiNN)
        Me.pnlEli1.Enabled = False
        Me.pnlEli1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlEli1.Location = New System.Drawing.Point(279, 11)
        Me.pnlEli1.Name = "pnlEli1"
        Me.pnlEli1.Size = New System.Drawing.Size(158, 69)
        Me.pnlEli1.TabIndex = 92
        '
        'lblEliSoZei
        '
        Me.lblEliSoZei.AutoSize = True
        Me.lblEliSoZei.Location = New System.Drawing.Point(3, 7)
        Me.lblEliSoZei.Name = "lblEliSoZei"
        Me.lblEliSoZei.Size = New System.Drawing.Size(34, 13)
        Me.lblEliSoZei.TabIndex = 91
        Me.lblEliSoZei.Text = "... für:"
        Me.lblEliSoZei.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEliSoZeiON
        '
        Me.txtEliSoZeiON.Location = New System.Drawing.Point(105, 45)
        Me.txtEliSoZeiON.Name = "txtEliSoZeiON"
        Me.txtEliSoZeiON.Size = New System.Drawing.Size(49, NoLic4)
        Me.txtEliSoZeiON.TabIndex = 2
        '
        'lblEliSoZeiON
        '
        Me.lblEliSoZeiON.Location = New System.Drawing.Point(13, 49)
        Me.lblEliSoZeiON.Name = "lblEliSoZeiON"
        Me.lblEliSoZeiON.Size = New System.Drawing.Size(90, 13)
        Me.lblEliSoZeiON.TabIndex = 87
        Me.lblEliSoZeiON.Text = "Ortsnamen"
        Me.lblEliSoZeiON.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEliSoZeiVN
        '
        Me.txtEliSoZeiVN.Location = New System.Drawing.Point(105, 24)
        Me.txtEliSoZeiVN.Name = "txtEliSoZeiVN"
        Me.txtEliSoZeiVN.Size = New System.Drawing.Size(49, NoLic4)
        Me.txtEliSoZeiVN.TabIndex = 1
        '
        'lblEliSoZeiNN
        '
        Me.lblEliSoZeiNN.Location = New System.Drawing.Point(16, 7)
        Me.lblEliSoZeiNN.Name = "lblEliSoZeiNN"
        Me.lblEliSoZeiNN.Size = New System.Drawing.Size(87, 13)
        Me.lblEliSoZeiNN.TabIndex = 83
        Me.lblEliSoZeiNN.Text = "Nachnamen"
        Me.lblEliSoZeiNN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEliSoZeiVN
        '
        Me.lblEliSoZeiVN.Location = New System.Drawing.Point(13, 28)
        Me.lblEliSoZeiVN.Name = "lblEliSoZeiVN"
        Me.lblEliSoZeiVN.Size = New System.Drawing.Size(90, 13)
        Me.lblEliSoZeiVN.TabIndex = 85
        Me.lblEliSoZeiVN.Text = "Vornamen"
        Me.lblEliSoZeiVN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEliSoZeiNN
        '
        Me.txtEliSoZeiNN.Location = New System.Drawing.Point(105, 3)
        Me.txtEliSoZeiNN.Name = "txtEliSoZeiNN"
        Me.txtEliSoZeiNN.Size = New System.Drawing.Size(49, NoLic4)
        Me.txtEliSoZeiNN.TabIndex = 0
        '
        'chkEliSoZei
        '
        Me.chkEliSoZei.AutoSize = True
        Me.chkEliSoZei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEliSoZei.Location = New System.Drawing.Point(8, 16)
        Me.chkEliSoZei.Name = "chkEliSoZei"
        Me.chkEliSoZei.Size = New System.Drawing.Size(239, 17)
        Me.chkEliSoZei.TabIndex = 0
        Me.chkEliSoZei.Text = "entferne angegebene Sonderzeichen beim ..."
        '
        'tabDs
        '
        Me.tabDs.BackColor = System.Drawing.SystemColors.Control
        Me.tabDs.Controls.Add(Me.tabDatenschutz)
        Me.tabDs.Location = New System.Drawing.Point(4, 22)
        Me.tabDs.Name = "tabDs"
        Me.tabDs.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDs.Size = New System.Drawing.Size(561, 264)
        Me.tabDs.TabIndex = 5
        Me.tabDs.Text = "Datenschutz"
        '
        'tabDatenschutz
        '
        Me.tabDatenschutz.Controls.Add(Me.tabDs1)
        Me.tabDatenschutz.Controls.Add(Me.tabDs1Sf)
        Me.tabDatenschutz.Controls.Add(Me.tabDs2Sf)
        Me.tabDatenschutz.Controls.Add(Me.tabDs2)
        Me.tabDatenschutz.Location = New System.Drawing.Point(1, 1)
        Me.tabDatenschutz.Name = "tabDatenschutz"
        Me.tabDatenschutz.SelectedIndex = 0
        Me.tabDatenschutz.Size = New System.Drawing.Size(559, 262)
        Me.tabDatenschutz.TabIndex = 0
        '
        'tabDs1
        '
        Me.tabDs1.BackColor = System.Drawing.SystemColors.Control
        Me.tabDs1.Controls.Add(Me.lblDsSpImpos)
        Me.tabDs1.Controls.Add(Me.pnlDprList)
        Me.tabDs1.Controls.Add(Me.grpDsOption)
        Me.tabDs1.Controls.Add(Me.grpDsMethode)
        Me.tabDs1.Controls.Add(Me.lblDprSfNoSelect)
        Me.tabDs1.Controls.Add(Me.lblDprSfSelect)
        Me.tabDs1.Controls.Add(Me.grpDsJahre)
        Me.tabDs1.Controls.Add(Me.lblDsSpSelect)
        Me.tabDs1.Controls.Add(Me.lblDsSpNoProf)
        Me.tabDs1.Controls.Add(Me.lblDsSpNotSel)
        Me.tabDs1.Location = New System.Drawing.Point(4, 22)
        Me.tabDs1.Name = "tabDs1"
        Me.tabDs1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDs1.Size = New System.Drawing.Size(551, 236)
        Me.tabDs1.TabIndex = 0
        Me.tabDs1.Text = "DS Standard"
        '
        'lblDsSpImpos
        '
        Me.lblDsSpImpos.AutoSize = True
        Me.lblDsSpImpos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpImpos.Location = New System.Drawing.Point(13, 201)
        Me.lblDsSpImpos.Name = "lblDsSpImpos"
        Me.lblDsSpImpos.Size = New System.Drawing.Size(121, 13)
        Me.lblDsSpImpos.TabIndex = 98
        Me.lblDsSpImpos.Text = "kein DS Spezial möglich"
        Me.lblDsSpImpos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDsSpImpos.Visible = False
        '
        'pnlDprList
        '
        Me.pnlDprList.Controls.Add(Me.lblNameSrt)
        Me.pnlDprList.Controls.Add(Me.cmbNameSrt)
        Me.pnlDprList.Controls.Add(Me.chkDprRule)
        Me.pnlDprList.Controls.Add(Me.cmdDprList)
        Me.pnlDprList.Controls.Add(Me.chkDprList)
        Me.pnlDprList.Location = New System.Drawing.Point(264, 177)
        Me.pnlDprList.Name = "pnlDprList"
        Me.pnlDprList.Size = New System.Drawing.Size(280, 40)
        Me.pnlDprList.TabIndex = 103
        '
        'lblNameSrt
        '
        Me.lblNameSrt.AllowDrop = True
        Me.lblNameSrt.AutoSize = True
        Me.lblNameSrt.Location = New System.Drawing.Point(214, 3)
        Me.lblNameSrt.Name = "lblNameSrt"
        Me.lblNameSrt.Size = New System.Drawing.Size(58, 13)
        Me.lblNameSrt.TabIndex = 101
        Me.lblNameSrt.Text = "Sortierung:"
        Me.lblNameSrt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbNameSrt
        '
        Me.cmbNameSrt.FormattingEnabled = True
        Me.cmbNameSrt.Items.AddRange(New Object() {"Name", "@Id@"})
        Me.cmbNameSrt.Location = New System.Drawing.Point(217, 18)
        Me.cmbNameSrt.Name = "cmbNameSrt"
        Me.cmbNameSrt.Size = New System.Drawing.Size(54, 21)
        Me.cmbNameSrt.TabIndex = 102
        Me.cmbNameSrt.Text = "@Id@"
        '
        'chkDprRule
        '
        Me.chkDprRule.AutoSize = True
        Me.chkDprRule.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprRule.Location = New System.Drawing.Point(9, 1)
        Me.chkDprRule.Name = "chkDprRule"
        Me.chkDprRule.Size = New System.Drawing.Size(85, 17)
        Me.chkDprRule.TabIndex = 100
        Me.chkDprRule.Text = "Liste Regeln"
        '
        'cmdDprList
        '
        Me.cmdDprList.Enabled = False
        Me.cmdDprList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDprList.Location = New System.Drawing.Point(150, 19)
        Me.cmdDprList.Name = "cmdDprList"
        Me.cmdDprList.Size = New System.Drawing.Size(36, NoLic4)
        Me.cmdDprList.TabIndex = 99
        Me.cmdDprList.Text = "Edit"
        '
        'chkDprList
        '
        Me.chkDprList.AutoSize = True
        Me.chkDprList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprList.Location = New System.Drawing.Point(132, 2)
        Me.chkDprList.Name = "chkDprList"
        Me.chkDprList.Size = New System.Drawing.Size(83, 17)
        Me.chkDprList.TabIndex = 94
        Me.chkDprList.Text = "Namensliste"
        '
        'grpDsOption
        '
        Me.grpDsOption.Controls.Add(Me.lblDprRepText)
        Me.grpDsOption.Controls.Add(Me.chkDprAnoIndi)
        Me.grpDsOption.Controls.Add(Me.chkDprSupIndi)
        Me.grpDsOption.Controls.Add(Me.chkDprDateYr)
        Me.grpDsOption.Controls.Add(Me.chkDprSupOption)
        Me.grpDsOption.Controls.Add(Me.chkDprLoc)
        Me.grpDsOption.Controls.Add(Me.chkDprRepDate)
        Me.grpDsOption.Controls.Add(Me.chkDpr1Vnam)
        Me.grpDsOption.Controls.Add(Me.chkDprRepVnam)
        Me.grpDsOption.Controls.Add(Me.chkDprSupDate)
        Me.grpDsOption.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsOption.Location = New System.Drawing.Point(6, 3)
        Me.grpDsOption.Name = "grpDsOption"
        Me.grpDsOption.Size = New System.Drawing.Size(398, 86)
        Me.grpDsOption.TabIndex = 91
        Me.grpDsOption.TabStop = False
        Me.grpDsOption.Text = "Optionen - Standard"
        '
        'lblDprRepText
        '
        Me.lblDprRepText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDprRepText.Location = New System.Drawing.Point(110, 65)
        Me.lblDprRepText.Name = "lblDprRepText"
        Me.lblDprRepText.Size = New System.Drawing.Size(286, 16)
        Me.lblDprRepText.TabIndex = 101
        Me.lblDprRepText.Text = "Ersatztext in ""Benennung > Ausgabetexte"" änderbar"
        Me.lblDprRepText.TextAlign = System.Drawing.ContentAlignment.TopRight
    End Sub

End Class
