Partial Class FrmStatistik
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStatistik))
        Me.chkVnC.Location = New System.Drawing.Point(12, 144)
        Me.chkVnC.Name = "chkVnC"
        Me.chkVnC.Size = New System.Drawing.Size(135, 17)
        Me.chkVnC.TabIndex = 110
        Me.chkVnC.Text = "Anzahl Vornamen/Kind"
        '
        'tabStatBase
        '
        Me.tabStatBase.BackColor = System.Drawing.SystemColors.Control
        Me.tabStatBase.Controls.Add(Me.grpStatBase)
        Me.tabStatBase.Location = New System.Drawing.Point(4, 22)
        Me.tabStatBase.Name = "tabStatBase"
        Me.tabStatBase.Size = New System.Drawing.Size(551, 210)
        Me.tabStatBase.TabIndex = 3
        Me.tabStatBase.Text = "Basis"
        '
        'grpStatBase
        '
        Me.grpStatBase.Controls.Add(Me.cmdBaseEinAus)
        Me.grpStatBase.Controls.Add(Me.lblStatAnzHau)
        Me.grpStatBase.Controls.Add(Me.lblStatAnzFiLa)
        Me.grpStatBase.Controls.Add(Me.chkStatMarr)
        Me.grpStatBase.Controls.Add(Me.chkStatBirt)
        Me.grpStatBase.Controls.Add(Me.chkStatDeat)
        Me.grpStatBase.Controls.Add(Me.chkStatLebend)
        Me.grpStatBase.Controls.Add(Me.chkStatMale)
        Me.grpStatBase.Controls.Add(Me.chkStatPers)
        Me.grpStatBase.Controls.Add(Me.chkStatFemale)
        Me.grpStatBase.Controls.Add(Me.chkStatUnbek)
        Me.grpStatBase.Controls.Add(Me.chkStatEmig)
        Me.grpStatBase.Controls.Add(Me.chkStatFam)
        Me.grpStatBase.Controls.Add(Me.chkStatAeltD)
        Me.grpStatBase.Controls.Add(Me.chkStatVn)
        Me.grpStatBase.Controls.Add(Me.chkStatNn)
        Me.grpStatBase.Controls.Add(Me.chkStatCaus)
        Me.grpStatBase.Controls.Add(Me.chkStatJuePart)
        Me.grpStatBase.Controls.Add(Me.chkStatKiPers)
        Me.grpStatBase.Controls.Add(Me.chkStatDifM)
        Me.grpStatBase.Controls.Add(Me.chkStatKiPaar)
        Me.grpStatBase.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpStatBase.Location = New System.Drawing.Point(8, 8)
        Me.grpStatBase.Name = "grpStatBase"
        Me.grpStatBase.Size = New System.Drawing.Size(534, 194)
        Me.grpStatBase.TabIndex = 16
        Me.grpStatBase.TabStop = False
        Me.grpStatBase.Text = "Statistiken - alle Daten des OFB ohne Unterteilung in Zeitintervalle"
        '
        'cmdBaseEinAus
        '
        Me.cmdBaseEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBaseEinAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBaseEinAus.Image = My.Resources.Resources.chk_unchk
        Me.cmdBaseEinAus.Location = New System.Drawing.Point(505, 164)
        Me.cmdBaseEinAus.Name = "cmdBaseEinAus"
        Me.cmdBaseEinAus.Size = New System.Drawing.Size(22, 22)
        Me.cmdBaseEinAus.TabIndex = 20
        '
        'lblStatAnzHau
        '
        Me.lblStatAnzHau.AutoSize = True
        Me.lblStatAnzHau.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatAnzHau.Location = New System.Drawing.Point(184, 16)
        Me.lblStatAnzHau.Name = "lblStatAnzHau"
        Me.lblStatAnzHau.Size = New System.Drawing.Size(111, 13)
        Me.lblStatAnzHau.TabIndex = 122
        Me.lblStatAnzHau.Text = "Anzahl + Häüfigkeiten"
        Me.lblStatAnzHau.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatAnzFiLa
        '
        Me.lblStatAnzFiLa.AutoSize = True
        Me.lblStatAnzFiLa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatAnzFiLa.Location = New System.Drawing.Point(184, 86)
        Me.lblStatAnzFiLa.Name = "lblStatAnzFiLa"
        Me.lblStatAnzFiLa.Size = New System.Drawing.Size(99, 13)
        Me.lblStatAnzFiLa.TabIndex = 121
        Me.lblStatAnzFiLa.Text = "Anzahl, erste, letzte"
        Me.lblStatAnzFiLa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkStatMarr
        '
        Me.chkStatMarr.AutoSize = True
        Me.chkStatMarr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatMarr.Location = New System.Drawing.Point(361, 32)
        Me.chkStatMarr.Name = "chkStatMarr"
        Me.chkStatMarr.Size = New System.Drawing.Size(147, 17)
        Me.chkStatMarr.TabIndex = 120
        Me.chkStatMarr.Text = "Heiraten Anz, erste, letzte"
        '
        'chkStatBirt
        '
        Me.chkStatBirt.AutoSize = True
        Me.chkStatBirt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatBirt.Location = New System.Drawing.Point(193, 102)
        Me.chkStatBirt.Name = "chkStatBirt"
        Me.chkStatBirt.Size = New System.Drawing.Size(70, 17)
        Me.chkStatBirt.TabIndex = 120
        Me.chkStatBirt.Text = "Geburten"
        '
        'chkStatDeat
        '
        Me.chkStatDeat.AutoSize = True
        Me.chkStatDeat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatDeat.Location = New System.Drawing.Point(193, 118)
        Me.chkStatDeat.Name = "chkStatDeat"
        Me.chkStatDeat.Size = New System.Drawing.Size(75, 17)
        Me.chkStatDeat.TabIndex = 119
        Me.chkStatDeat.Text = "Todesfälle"
        '
        'chkStatLebend
        '
        Me.chkStatLebend.AutoSize = True
        Me.chkStatLebend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatLebend.Location = New System.Drawing.Point(12, 80)
        Me.chkStatLebend.Name = "chkStatLebend"
        Me.chkStatLebend.Size = New System.Drawing.Size(62, 17)
        Me.chkStatLebend.TabIndex = 117
        Me.chkStatLebend.Text = "Lebend"
        '
        'chkStatMale
        '
        Me.chkStatMale.AutoSize = True
        Me.chkStatMale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatMale.Location = New System.Drawing.Point(12, 32)
        Me.chkStatMale.Name = "chkStatMale"
        Me.chkStatMale.Size = New System.Drawing.Size(69, 17)
        Me.chkStatMale.TabIndex = 114
        Me.chkStatMale.Text = "Männlich"
        '
        'chkStatPers
        '
        Me.chkStatPers.AutoSize = True
        Me.chkStatPers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatPers.Location = New System.Drawing.Point(12, 16)
        Me.chkStatPers.Name = "chkStatPers"
        Me.chkStatPers.Size = New System.Drawing.Size(71, 17)
        Me.chkStatPers.TabIndex = 113
        Me.chkStatPers.Text = "Personen"
        '
        'chkStatFemale
        '
        Me.chkStatFemale.AutoSize = True
        Me.chkStatFemale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatFemale.Location = New System.Drawing.Point(12, 48)
        Me.chkStatFemale.Name = "chkStatFemale"
        Me.chkStatFemale.Size = New System.Drawing.Size(67, 17)
        Me.chkStatFemale.TabIndex = 112
        Me.chkStatFemale.Text = "Weiblich"
        '
        'chkStatUnbek
        '
        Me.chkStatUnbek.AutoSize = True
        Me.chkStatUnbek.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatUnbek.Location = New System.Drawing.Point(12, 64)
        Me.chkStatUnbek.Name = "chkStatUnbek"
        Me.chkStatUnbek.Size = New System.Drawing.Size(118, 17)
        Me.chkStatUnbek.TabIndex = 111
        Me.chkStatUnbek.Text = "Unbek. Geschlecht"
        '
        'chkStatEmig
        '
        Me.chkStatEmig.AutoSize = True
        Me.chkStatEmig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatEmig.Location = New System.Drawing.Point(193, 134)
        Me.chkStatEmig.Name = "chkStatEmig"
        Me.chkStatEmig.Size = New System.Drawing.Size(66, 17)
        Me.chkStatEmig.TabIndex = 101
        Me.chkStatEmig.Text = "Emigriert"
        '
        'chkStatFam
        '
        Me.chkStatFam.AutoSize = True
        Me.chkStatFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatFam.Location = New System.Drawing.Point(361, 16)
        Me.chkStatFam.Name = "chkStatFam"
        Me.chkStatFam.Size = New System.Drawing.Size(64, 17)
        Me.chkStatFam.TabIndex = 110
        Me.chkStatFam.Text = "Familien"
        '
        'chkStatAeltD
        '
        Me.chkStatAeltD.AutoSize = True
        Me.chkStatAeltD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatAeltD.Location = New System.Drawing.Point(12, 96)
        Me.chkStatAeltD.Name = "chkStatAeltD"
        Me.chkStatAeltD.Size = New System.Drawing.Size(124, 17)
        Me.chkStatAeltD.TabIndex = 104
        Me.chkStatAeltD.Text = "Ältester Verstorbener"
        '
        'chkStatVn
        '
        Me.chkStatVn.AutoSize = True
        Me.chkStatVn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatVn.Location = New System.Drawing.Point(192, 32)
        Me.chkStatVn.Name = "chkStatVn"
        Me.chkStatVn.Size = New System.Drawing.Size(74, 17)
        Me.chkStatVn.TabIndex = 109
        Me.chkStatVn.Text = "Vornamen"
        '
        'chkStatNn
        '
        Me.chkStatNn.AutoSize = True
        Me.chkStatNn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatNn.Location = New System.Drawing.Point(192, 48)
        Me.chkStatNn.Name = "chkStatNn"
        Me.chkStatNn.Size = New System.Drawing.Size(84, 17)
        Me.chkStatNn.TabIndex = 108
        Me.chkStatNn.Text = "Nachnamen"
        '
        'chkStatCaus
        '
        Me.chkStatCaus.AutoSize = True
        Me.chkStatCaus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatCaus.Location = New System.Drawing.Point(192, 64)
        Me.chkStatCaus.Name = "chkStatCaus"
        Me.chkStatCaus.Size = New System.Drawing.Size(100, 17)
        Me.chkStatCaus.TabIndex = 102
        Me.chkStatCaus.Text = "Todesursachen"
        '
        'chkStatJuePart
        '
        Me.chkStatJuePart.AutoSize = True
        Me.chkStatJuePart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatJuePart.Location = New System.Drawing.Point(361, 48)
        Me.chkStatJuePart.Name = "chkStatJuePart"
        Me.chkStatJuePart.Size = New System.Drawing.Size(100, 17)
        Me.chkStatJuePart.TabIndex = 103
        Me.chkStatJuePart.Text = "Jüngste Partner"
        '
        'chkStatKiPers
        '
        Me.chkStatKiPers.AutoSize = True
        Me.chkStatKiPers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatKiPers.Location = New System.Drawing.Point(12, 112)
        Me.chkStatKiPers.Name = "chkStatKiPers"
        Me.chkStatKiPers.Size = New System.Drawing.Size(100, 17)
        Me.chkStatKiPers.TabIndex = 107
        Me.chkStatKiPers.Text = "Kinder / Person"
        '
        'chkStatDifM
        '
        Me.chkStatDifM.AutoSize = True
        Me.chkStatDifM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatDifM.Location = New System.Drawing.Point(361, 64)
        Me.chkStatDifM.Name = "chkStatDifM"
        Me.chkStatDifM.Size = New System.Drawing.Size(164, 17)
        Me.chkStatDifM.TabIndex = 105
        Me.chkStatDifM.Text = "Abstand zwischen 2 Heiraten"
        '
        'chkStatKiPaar
        '
        Me.chkStatKiPaar.AutoSize = True
        Me.chkStatKiPaar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatKiPaar.Location = New System.Drawing.Point(361, 80)
        Me.chkStatKiPaar.Name = "chkStatKiPaar"
        Me.chkStatKiPaar.Size = New System.Drawing.Size(89, 17)
        Me.chkStatKiPaar.TabIndex = 106
        Me.chkStatKiPaar.Text = "Kinder / Paar"
        '
        'tabDetStd
        '
        Me.tabDetStd.BackColor = System.Drawing.SystemColors.Control
        Me.tabDetStd.Controls.Add(Me.tabStandard)
        Me.tabDetStd.Location = New System.Drawing.Point(4, 22)
        Me.tabDetStd.Name = "tabDetStd"
        Me.tabDetStd.Size = New System.Drawing.Size(551, 210)
        Me.tabDetStd.TabIndex = 6
        Me.tabDetStd.Text = "Standards"
        '
        'tabStandard
        '
        Me.tabStandard.Controls.Add(Me.tabStd1)
        Me.tabStandard.Controls.Add(Me.tabStd2)
        Me.tabStandard.Controls.Add(Me.tabStd3)
        Me.tabStandard.Location = New System.Drawing.Point(1, 1)
        Me.tabStandard.Name = "tabStandard"
        Me.tabStandard.SelectedIndex = 0
        Me.tabStandard.Size = New System.Drawing.Size(549, 206)
        Me.tabStandard.TabIndex = 133
        '
        'tabStd1
        '
        Me.tabStd1.BackColor = System.Drawing.SystemColors.Control
        Me.tabStd1.Controls.Add(Me.grpStatOut)
        Me.tabStd1.Location = New System.Drawing.Point(4, 22)
        Me.tabStd1.Name = "tabStd1"
        Me.tabStd1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStd1.Size = New System.Drawing.Size(541, 180)
        Me.tabStd1.TabIndex = 0
        Me.tabStd1.Text = "Ausgabe"
        '
        'grpStatOut
        '
        Me.grpStatOut.Controls.Add(Me.chkAnzHaeuf)
        Me.grpStatOut.Controls.Add(Me.nudStatFont)
        Me.grpStatOut.Controls.Add(Me.lblStatFont2)
        Me.grpStatOut.Controls.Add(Me.lblStatFont1)
        Me.grpStatOut.Controls.Add(Me.chkSumZei)
        Me.grpStatOut.Controls.Add(Me.pnlLinCo)
        Me.grpStatOut.Controls.Add(Me.chkLinCo)
        Me.grpStatOut.Controls.Add(Me.chkStatGesa)
        Me.grpStatOut.Controls.Add(Me.pnlStatFilesDelCsv)
        Me.grpStatOut.Controls.Add(Me.pnlStatFilesDelHtm)
        Me.grpStatOut.Controls.Add(Me.chkCsv)
        Me.grpStatOut.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpStatOut.Location = New System.Drawing.Point(8, 8)
        Me.grpStatOut.Name = "grpStatOut"
        Me.grpStatOut.Size = New System.Drawing.Size(524, 164)
        Me.grpStatOut.TabIndex = 6
        Me.grpStatOut.TabStop = False
        Me.grpStatOut.Text = "Ausgabe Steuerung"
        '
        'chkAnzHaeuf
        '
        Me.chkAnzHaeuf.AutoSize = True
        Me.chkAnzHaeuf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAnzHaeuf.Location = New System.Drawing.Point(12, 81)
        Me.chkAnzHaeuf.Name = "chkAnzHaeuf"
        Me.chkAnzHaeuf.Size = New System.Drawing.Size(251, 17)
        Me.chkAnzHaeuf.TabIndex = 150
        Me.chkAnzHaeuf.Text = "Angabe ""Anzahl"" an Stelle ""%"" für Häufigkeiten"
        Me.chkAnzHaeuf.UseVisualStyleBackColor = True
        '
        'nudStatFont
        '
        Me.nudStatFont.Location = New System.Drawing.Point(155, 54)
        Me.nudStatFont.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudStatFont.Name = "nudStatFont"
        Me.nudStatFont.Size = New System.Drawing.Size(28, 20)
        Me.nudStatFont.TabIndex = 147
        '
        'lblStatFont2
        '
        Me.lblStatFont2.AutoSize = True
        Me.lblStatFont2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatFont2.Location = New System.Drawing.Point(186, 55)
        Me.lblStatFont2.Name = "lblStatFont2"
        Me.lblStatFont2.Size = New System.Drawing.Size(16, 13)
        Me.lblStatFont2.TabIndex = 148
        Me.lblStatFont2.Text = "pt"
        '
        'lblStatFont1
        '
        Me.lblStatFont1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatFont1.Location = New System.Drawing.Point(6, 55)
        Me.lblStatFont1.Name = "lblStatFont1"
        Me.lblStatFont1.Size = New System.Drawing.Size(148, 13)
        Me.lblStatFont1.TabIndex = 149
        Me.lblStatFont1.Text = "Reduziere Font der Listen um"
        Me.lblStatFont1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkSumZei
        '
        Me.chkSumZei.AutoSize = True
        Me.chkSumZei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSumZei.Location = New System.Drawing.Point(215, 16)
        Me.chkSumZei.Name = "chkSumZei"
        Me.chkSumZei.Size = New System.Drawing.Size(172, 17)
        Me.chkSumZei.TabIndex = 137
        Me.chkSumZei.Text = "Summenzeile für Tabellen (= Ʃ)"
        Me.chkSumZei.UseVisualStyleBackColor = True
        '
        'pnlLinCo
        '
        Me.pnlLinCo.Controls.Add(Me.lblLinCo1)
        Me.pnlLinCo.Controls.Add(Me.lblLinCo2)
        Me.pnlLinCo.Controls.Add(Me.nudLinCo)
        Me.pnlLinCo.Enabled = False
        Me.pnlLinCo.Location = New System.Drawing.Point(233, 52)
        Me.pnlLinCo.Name = "pnlLinCo"
        Me.pnlLinCo.Size = New System.Drawing.Size(128, 22)
        Me.pnlLinCo.TabIndex = 126
        '
        'lblLinCo1
        '
        Me.lblLinCo1.AutoSize = True
        Me.lblLinCo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLinCo1.Location = New System.Drawing.Point(1, 3)
        Me.lblLinCo1.Name = "lblLinCo1"
        Me.lblLinCo1.Size = New System.Drawing.Size(30, 13)
        Me.lblLinCo1.TabIndex = 96
        Me.lblLinCo1.Text = "bei >"
        '
        'lblLinCo2
        '
        Me.lblLinCo2.AutoSize = True
        Me.lblLinCo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLinCo2.Location = New System.Drawing.Point(69, 3)
        Me.lblLinCo2.Name = "lblLinCo2"
        Me.lblLinCo2.Size = New System.Drawing.Size(43, 13)
        Me.lblLinCo2.TabIndex = 94
        Me.lblLinCo2.Text = "Spalten"
        '
        'nudLinCo
        '
        Me.nudLinCo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLinCo.Location = New System.Drawing.Point(32, 1)
        Me.nudLinCo.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLinCo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLinCo.Name = "nudLinCo"
        Me.nudLinCo.Size = New System.Drawing.Size(35, 20)
        Me.nudLinCo.TabIndex = 95
        Me.nudLinCo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLinCo.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'chkLinCo
        '
        Me.chkLinCo.AutoSize = True
        Me.chkLinCo.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkLinCo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLinCo.Location = New System.Drawing.Point(215, 37)
        Me.chkLinCo.Name = "chkLinCo"
        Me.chkLinCo.Size = New System.Drawing.Size(202, 17)
        Me.chkLinCo.TabIndex = 102
        Me.chkLinCo.Text = "Tabellen weiss/grauer Zeilenwechsel"
        '
        'chkStatGesa
        '
        Me.chkStatGesa.AutoSize = True
        Me.chkStatGesa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatGesa.Location = New System.Drawing.Point(12, 32)
        Me.chkStatGesa.Name = "chkStatGesa"
        Me.chkStatGesa.Size = New System.Drawing.Size(125, 17)
        Me.chkStatGesa.TabIndex = 101
        Me.chkStatGesa.Text = "Statistik-Gesamtdatei"
        '
        'pnlStatFilesDelCsv
        '
        Me.pnlStatFilesDelCsv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlStatFilesDelCsv.Controls.Add(Me.cmdStatFilesDelCsv)
        Me.pnlStatFilesDelCsv.Controls.Add(Me.lblStatFilesDelCsv)
        Me.pnlStatFilesDelCsv.Location = New System.Drawing.Point(474, 11)
        Me.pnlStatFilesDelCsv.Name = "pnlStatFilesDelCsv"
        Me.pnlStatFilesDelCsv.Size = New System.Drawing.Size(44, 22)
        Me.pnlStatFilesDelCsv.TabIndex = 100
        '
        'cmdStatFilesDelCsv
        '
        Me.cmdStatFilesDelCsv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStatFilesDelCsv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatFilesDelCsv.Image = My.Resources.Resources.delete
        Me.cmdStatFilesDelCsv.Location = New System.Drawing.Point(25, 1)
        Me.cmdStatFilesDelCsv.Name = "cmdStatFilesDelCsv"
        Me.cmdStatFilesDelCsv.Size = New System.Drawing.Size(17, 20)
        Me.cmdStatFilesDelCsv.TabIndex = 20
        '
        'lblStatFilesDelCsv
        '
        Me.lblStatFilesDelCsv.AutoSize = True
        Me.lblStatFilesDelCsv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatFilesDelCsv.Location = New System.Drawing.Point(1, 4)
        Me.lblStatFilesDelCsv.Name = "lblStatFilesDelCsv"
        Me.lblStatFilesDelCsv.Size = New System.Drawing.Size(24, 13)
        Me.lblStatFilesDelCsv.TabIndex = 98
        Me.lblStatFilesDelCsv.Text = "csv"
        Me.lblStatFilesDelCsv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlStatFilesDelHtm
        '
        Me.pnlStatFilesDelHtm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlStatFilesDelHtm.Controls.Add(Me.cmdStatFilesDelHtm)
        Me.pnlStatFilesDelHtm.Controls.Add(Me.lblStatFilesDelHtm)
        Me.pnlStatFilesDelHtm.Location = New System.Drawing.Point(472, 37)
        Me.pnlStatFilesDelHtm.Name = "pnlStatFilesDelHtm"
        Me.pnlStatFilesDelHtm.Size = New System.Drawing.Size(46, 22)
        Me.pnlStatFilesDelHtm.TabIndex = 99
        '
        'cmdStatFilesDelHtm
        '
        Me.cmdStatFilesDelHtm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStatFilesDelHtm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatFilesDelHtm.Image = My.Resources.Resources.delete
        Me.cmdStatFilesDelHtm.Location = New System.Drawing.Point(26, 2)
        Me.cmdStatFilesDelHtm.Name = "cmdStatFilesDelHtm"
        Me.cmdStatFilesDelHtm.Size = New System.Drawing.Size(17, 20)
        Me.cmdStatFilesDelHtm.TabIndex = 20
        '
        'lblStatFilesDelHtm
        '
        Me.lblStatFilesDelHtm.AutoSize = True
        Me.lblStatFilesDelHtm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatFilesDelHtm.Location = New System.Drawing.Point(1, 4)
        Me.lblStatFilesDelHtm.Name = "lblStatFilesDelHtm"
        Me.lblStatFilesDelHtm.Size = New System.Drawing.Size(26, 13)
        Me.lblStatFilesDelHtm.TabIndex = 98
        Me.lblStatFilesDelHtm.Text = "html"
        Me.lblStatFilesDelHtm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCsv
        '
        Me.chkCsv.AutoSize = True
        Me.chkCsv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCsv.Location = New System.Drawing.Point(12, 16)
        Me.chkCsv.Name = "chkCsv"
        Me.chkCsv.Size = New System.Drawing.Size(138, 17)
        Me.chkCsv.TabIndex = 5
        Me.chkCsv.Text = "zusätzliche csv-Dateien"
        '
        'tabStd2
        '
        Me.tabStd2.BackColor = System.Drawing.SystemColors.Control
        Me.tabStd2.Controls.Add(Me.grpBaseStd)
        Me.tabStd2.Controls.Add(Me.grpDetStd)
        Me.tabStd2.Location = New System.Drawing.Point(4, 22)
        Me.tabStd2.Name = "tabStd2"
        Me.tabStd2.Size = New System.Drawing.Size(541, 180)
        Me.tabStd2.TabIndex = 2
        Me.tabStd2.Text = "Standards Basis + Details"
        '
        'grpBaseStd
        '
        Me.grpBaseStd.Controls.Add(Me.cmdBaseStd)
        Me.grpBaseStd.Controls.Add(Me.pnlBaseStdTop)
        Me.grpBaseStd.Controls.Add(Me.pnlBaseStdYrs)
        Me.grpBaseStd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBaseStd.Location = New System.Drawing.Point(8, 8)
        Me.grpBaseStd.Name = "grpBaseStd"
        Me.grpBaseStd.Size = New System.Drawing.Size(280, 60)
        Me.grpBaseStd.TabIndex = 126
        Me.grpBaseStd.TabStop = False
        Me.grpBaseStd.Text = "Basis - Standardwerte"
        '
        'cmdBaseStd
        '
        Me.cmdBaseStd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBaseStd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBaseStd.Image = CType(resources.GetObject("cmdBaseStd.Image"), System.Drawing.Image)
        Me.cmdBaseStd.Location = New System.Drawing.Point(256, 34)
        Me.cmdBaseStd.Name = "cmdBaseStd"
        Me.cmdBaseStd.Size = New System.Drawing.Size(17, 20)
        Me.cmdBaseStd.TabIndex = 126
        '
        'pnlBaseStdTop
        '
        Me.pnlBaseStdTop.Controls.Add(Me.lblBaseStdTop1)
        Me.pnlBaseStdTop.Controls.Add(Me.lblBaseStdTop2)
        Me.pnlBaseStdTop.Controls.Add(Me.nudBaseStdTop2)
        Me.pnlBaseStdTop.Location = New System.Drawing.Point(124, 14)
        Me.pnlBaseStdTop.Name = "pnlBaseStdTop"
        Me.pnlBaseStdTop.Size = New System.Drawing.Size(104, 39)
        Me.pnlBaseStdTop.TabIndex = 125
        '
        'lblBaseStdTop1
        '
        Me.lblBaseStdTop1.AutoSize = True
        Me.lblBaseStdTop1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseStdTop1.Location = New System.Drawing.Point(1, 2)
        Me.lblBaseStdTop1.Name = "lblBaseStdTop1"
        Me.lblBaseStdTop1.Size = New System.Drawing.Size(74, 13)
        Me.lblBaseStdTop1.TabIndex = 96
        Me.lblBaseStdTop1.Text = "Plätze - Top #"
        '
        'lblBaseStdTop2
        '
        Me.lblBaseStdTop2.AutoSize = True
        Me.lblBaseStdTop2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseStdTop2.Location = New System.Drawing.Point(43, 19)
        Me.lblBaseStdTop2.Name = "lblBaseStdTop2"
        Me.lblBaseStdTop2.Size = New System.Drawing.Size(39, 13)
        Me.lblBaseStdTop2.TabIndex = 94
        Me.lblBaseStdTop2.Text = "Anzahl"
        '
        'nudBaseStdTop2
        '
        Me.nudBaseStdTop2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudBaseStdTop2.Location = New System.Drawing.Point(1, 16)
        Me.nudBaseStdTop2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudBaseStdTop2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudBaseStdTop2.Name = "nudBaseStdTop2"
        Me.nudBaseStdTop2.Size = New System.Drawing.Size(40, 20)
        Me.nudBaseStdTop2.TabIndex = 95
        Me.nudBaseStdTop2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBaseStdTop2.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'pnlBaseStdYrs
        '
        Me.pnlBaseStdYrs.Controls.Add(Me.lblBaseStdYrs1)
        Me.pnlBaseStdYrs.Controls.Add(Me.lblBaseStdYrs2)
        Me.pnlBaseStdYrs.Controls.Add(Me.nudBaseStdYrs)
        Me.pnlBaseStdYrs.Location = New System.Drawing.Point(8, 14)
        Me.pnlBaseStdYrs.Name = "pnlBaseStdYrs"
        Me.pnlBaseStdYrs.Size = New System.Drawing.Size(110, 39)
        Me.pnlBaseStdYrs.TabIndex = 124
        '
        'lblBaseStdYrs1
        '
        Me.lblBaseStdYrs1.AutoSize = True
        Me.lblBaseStdYrs1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseStdYrs1.Location = New System.Drawing.Point(1, 2)
        Me.lblBaseStdYrs1.Name = "lblBaseStdYrs1"
        Me.lblBaseStdYrs1.Size = New System.Drawing.Size(102, 13)
        Me.lblBaseStdYrs1.TabIndex = 96
        Me.lblBaseStdYrs1.Text = "Ersatzwert Alter Tod"
        '
        'lblBaseStdYrs2
        '
        Me.lblBaseStdYrs2.AutoSize = True
        Me.lblBaseStdYrs2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseStdYrs2.Location = New System.Drawing.Point(43, 19)
        Me.lblBaseStdYrs2.Name = "lblBaseStdYrs2"
        Me.lblBaseStdYrs2.Size = New System.Drawing.Size(33, 13)
        Me.lblBaseStdYrs2.TabIndex = 94
        Me.lblBaseStdYrs2.Text = "Jahre"
        '
        'nudBaseStdYrs
        '
        Me.nudBaseStdYrs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudBaseStdYrs.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudBaseStdYrs.Location = New System.Drawing.Point(1, 16)
        Me.nudBaseStdYrs.Name = "nudBaseStdYrs"
        Me.nudBaseStdYrs.Size = New System.Drawing.Size(40, 20)
        Me.nudBaseStdYrs.TabIndex = 95
        Me.nudBaseStdYrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBaseStdYrs.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'grpDetStd
        '
        Me.grpDetStd.Controls.Add(Me.chkDetStd0Int)
        Me.grpDetStd.Controls.Add(Me.cmdDetStd)
        Me.grpDetStd.Controls.Add(Me.pnlDetStdTop)
        Me.grpDetStd.Controls.Add(Me.pnlDetStdInt)
        Me.grpDetStd.Controls.Add(Me.pnlDetStdVB)
        Me.grpDetStd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDetStd.Location = New System.Drawing.Point(8, 71)
        Me.grpDetStd.Name = "grpDetStd"
        Me.grpDetStd.Size = New System.Drawing.Size(524, 60)
        Me.grpDetStd.TabIndex = 125
        Me.grpDetStd.TabStop = False
        Me.grpDetStd.Text = "Detail - Standardwerte - verwendet wenn nicht anders definiert"
        '
        'chkDetStd0Int
        '
        Me.chkDetStd0Int.AutoSize = True
        Me.chkDetStd0Int.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDetStd0Int.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDetStd0Int.Location = New System.Drawing.Point(370, 16)
        Me.chkDetStd0Int.Name = "chkDetStd0Int"
        Me.chkDetStd0Int.Size = New System.Drawing.Size(95, 30)
        Me.chkDetStd0Int.TabIndex = 128
        Me.chkDetStd0Int.Text = "Überspringe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "leere Intervalle"
        '
        'cmdDetStd
        '
        Me.cmdDetStd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDetStd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDetStd.Image = CType(resources.GetObject("cmdDetStd.Image"), System.Drawing.Image)
        Me.cmdDetStd.Location = New System.Drawing.Point(500, 34)
        Me.cmdDetStd.Name = "cmdDetStd"
        Me.cmdDetStd.Size = New System.Drawing.Size(17, 20)
        Me.cmdDetStd.TabIndex = 127
        '
        'pnlDetStdTop
        '
        Me.pnlDetStdTop.Controls.Add(Me.lblDetStdTop1)
        Me.pnlDetStdTop.Controls.Add(Me.lblDetStdTop2)
        Me.pnlDetStdTop.Controls.Add(Me.nudDetStdTop2)
        Me.pnlDetStdTop.Location = New System.Drawing.Point(260, 14)
        Me.pnlDetStdTop.Name = "pnlDetStdTop"
        Me.pnlDetStdTop.Size = New System.Drawing.Size(104, 39)
        Me.pnlDetStdTop.TabIndex = 125
        '
        'lblDetStdTop1
        '
        Me.lblDetStdTop1.AutoSize = True
        Me.lblDetStdTop1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetStdTop1.Location = New System.Drawing.Point(1, 2)
        Me.lblDetStdTop1.Name = "lblDetStdTop1"
        Me.lblDetStdTop1.Size = New System.Drawing.Size(74, 13)
        Me.lblDetStdTop1.TabIndex = 96
        Me.lblDetStdTop1.Text = "Plätze - Top #"
        '
        'lblDetStdTop2
        '
        Me.lblDetStdTop2.AutoSize = True
        Me.lblDetStdTop2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetStdTop2.Location = New System.Drawing.Point(49, 19)
        Me.lblDetStdTop2.Name = "lblDetStdTop2"
        Me.lblDetStdTop2.Size = New System.Drawing.Size(39, 13)
        Me.lblDetStdTop2.TabIndex = 94
        Me.lblDetStdTop2.Text = "Anzahl"
        '
        'nudDetStdTop2
        '
        Me.nudDetStdTop2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudDetStdTop2.Location = New System.Drawing.Point(1, 16)
        Me.nudDetStdTop2.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudDetStdTop2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDetStdTop2.Name = "nudDetStdTop2"
        Me.nudDetStdTop2.Size = New System.Drawing.Size(46, 20)
        Me.nudDetStdTop2.TabIndex = 95
        Me.nudDetStdTop2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDetStdTop2.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'pnlDetStdInt
        '
        Me.pnlDetStdInt.Controls.Add(Me.lblDetStdInt1)
        Me.pnlDetStdInt.Controls.Add(Me.lblDetStdInt2)
        Me.pnlDetStdInt.Controls.Add(Me.nudDetStdInt)
        Me.pnlDetStdInt.Location = New System.Drawing.Point(150, 14)
        Me.pnlDetStdInt.Name = "pnlDetStdInt"
        Me.pnlDetStdInt.Size = New System.Drawing.Size(104, 39)
        Me.pnlDetStdInt.TabIndex = 124
        '
        'lblDetStdInt1
        '
        Me.lblDetStdInt1.AutoSize = True
        Me.lblDetStdInt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetStdInt1.Location = New System.Drawing.Point(1, 2)
        Me.lblDetStdInt1.Name = "lblDetStdInt1"
        Me.lblDetStdInt1.Size = New System.Drawing.Size(78, 13)
        Me.lblDetStdInt1.TabIndex = 96
        Me.lblDetStdInt1.Text = "Zeitintervalle in"
        '
        'lblDetStdInt2
        '
        Me.lblDetStdInt2.AutoSize = True
        Me.lblDetStdInt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetStdInt2.Location = New System.Drawing.Point(49, 19)
        Me.lblDetStdInt2.Name = "lblDetStdInt2"
        Me.lblDetStdInt2.Size = New System.Drawing.Size(33, 13)
        Me.lblDetStdInt2.TabIndex = 94
        Me.lblDetStdInt2.Text = "Jahre"
        '
        'nudDetStdInt
        '
        Me.nudDetStdInt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudDetStdInt.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudDetStdInt.Location = New System.Drawing.Point(1, 16)
        Me.nudDetStdInt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDetStdInt.Name = "nudDetStdInt"
        Me.nudDetStdInt.Size = New System.Drawing.Size(46, 20)
        Me.nudDetStdInt.TabIndex = 95
        Me.nudDetStdInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDetStdInt.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'pnlDetStdVB
        '
        Me.pnlDetStdVB.Controls.Add(Me.nudDetStdV)
        Me.pnlDetStdVB.Controls.Add(Me.nudDetStdB)
        Me.pnlDetStdVB.Controls.Add(Me.lblDetStdVB)
        Me.pnlDetStdVB.Controls.Add(Me.lblDetStdLess)
        Me.pnlDetStdVB.Location = New System.Drawing.Point(7, 14)
        Me.pnlDetStdVB.Name = "pnlDetStdVB"
        Me.pnlDetStdVB.Size = New System.Drawing.Size(122, 39)
        Me.pnlDetStdVB.TabIndex = 117
        '
        'nudDetStdV
        '
        Me.nudDetStdV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudDetStdV.Location = New System.Drawing.Point(4, 16)
        Me.nudDetStdV.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.nudDetStdV.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDetStdV.Name = "nudDetStdV"
        Me.nudDetStdV.Size = New System.Drawing.Size(50, 20)
        Me.nudDetStdV.TabIndex = 119
        Me.nudDetStdV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDetStdV.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudDetStdB
        '
        Me.nudDetStdB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudDetStdB.Location = New System.Drawing.Point(68, 16)
        Me.nudDetStdB.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.nudDetStdB.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudDetStdB.Name = "nudDetStdB"
        Me.nudDetStdB.Size = New System.Drawing.Size(50, 20)
        Me.nudDetStdB.TabIndex = 120
        Me.nudDetStdB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDetStdB.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblDetStdVB
        '
        Me.lblDetStdVB.AutoSize = True
        Me.lblDetStdVB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetStdVB.Location = New System.Drawing.Point(1, 2)
        Me.lblDetStdVB.Name = "lblDetStdVB"
        Me.lblDetStdVB.Size = New System.Drawing.Size(117, 13)
        Me.lblDetStdVB.TabIndex = 112
        Me.lblDetStdVB.Text = "Zeitraum - von  bis Jahr"
        '
        'lblDetStdLess
        '
        Me.lblDetStdLess.AutoSize = True
        Me.lblDetStdLess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetStdLess.Location = New System.Drawing.Point(57, 18)
        Me.lblDetStdLess.Name = "lblDetStdLess"
        Me.lblDetStdLess.Size = New System.Drawing.Size(13, 13)
        Me.lblDetStdLess.TabIndex = 101
        Me.lblDetStdLess.Text = "<"
        '
        'tabStd3
        '
        Me.tabStd3.BackColor = System.Drawing.SystemColors.Control
        Me.tabStd3.Controls.Add(Me.chkDelNn2C)
        Me.tabStd3.Controls.Add(Me.chkDelVn2C)
        Me.tabStd3.Controls.Add(Me.grpSkipNameText)
        Me.tabStd3.Controls.Add(Me.grpOrtAuswaert)
        Me.tabStd3.Controls.Add(Me.cmdDetStd2)
        Me.tabStd3.Location = New System.Drawing.Point(4, 22)
        Me.tabStd3.Name = "tabStd3"
        Me.tabStd3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStd3.Size = New System.Drawing.Size(541, 180)
        Me.tabStd3.TabIndex = 1
        Me.tabStd3.Text = "Vornamen / Nachnamen / Ortsnamen"
        '
        'chkDelNn2C
        '
        Me.chkDelNn2C.AutoSize = True
        Me.chkDelNn2C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelNn2C.Location = New System.Drawing.Point(284, 148)
        Me.chkDelNn2C.Name = "chkDelNn2C"
        Me.chkDelNn2C.Size = New System.Drawing.Size(199, 17)
        Me.chkDelNn2C.TabIndex = 136
        Me.chkDelNn2C.Text = "entferne Nachnamen mit <3 Zeichen"
        '
        'chkDelVn2C
        '
        Me.chkDelVn2C.AutoSize = True
        Me.chkDelVn2C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelVn2C.Location = New System.Drawing.Point(284, 131)
        Me.chkDelVn2C.Name = "chkDelVn2C"
        Me.chkDelVn2C.Size = New System.Drawing.Size(189, 17)
        Me.chkDelVn2C.TabIndex = 134
        Me.chkDelVn2C.Text = "entferne Vornamen mit <3 Zeichen"
        '
        'grpSkipNameText
        '
        Me.grpSkipNameText.Controls.Add(Me.lblSkipNameText1)
        Me.grpSkipNameText.Controls.Add(Me.txtSkipNameTextVN)
        Me.grpSkipNameText.Controls.Add(Me.lblSkipNameText)
        Me.grpSkipNameText.Controls.Add(Me.txtSkipNameTextNN)
        Me.grpSkipNameText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSkipNameText.Location = New System.Drawing.Point(8, 8)
        Me.grpSkipNameText.Name = "grpSkipNameText"
        Me.grpSkipNameText.Size = New System.Drawing.Size(268, 164)
        Me.grpSkipNameText.TabIndex = 133
        Me.grpSkipNameText.TabStop = False
        Me.grpSkipNameText.Text = "Worte + Zeichen in Vor- / Nachnamen streichen"
        '
        'lblSkipNameText1
        '
        Me.lblSkipNameText1.AutoSize = True
        Me.lblSkipNameText1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipNameText1.Location = New System.Drawing.Point(8, 107)
        Me.lblSkipNameText1.Name = "lblSkipNameText1"
        Me.lblSkipNameText1.Size = New System.Drawing.Size(128, 13)
        Me.lblSkipNameText1.TabIndex = 4
        Me.lblSkipNameText1.Text = "Suchtext für Nachnamen:"
        Me.lblSkipNameText1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSkipNameTextVN
        '
        Me.txtSkipNameTextVN.Location = New System.Drawing.Point(10, 82)
        Me.txtSkipNameTextVN.Name = "txtSkipNameTextVN"
        Me.txtSkipNameTextVN.Size = New System.Drawing.Size(249, 20)
        Me.txtSkipNameTextVN.TabIndex = 3
        '
        'lblSkipNameText
        '
        Me.lblSkipNameText.AutoSize = True
        Me.lblSkipNameText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipNameText.Location = New System.Drawing.Point(8, 14)
        Me.lblSkipNameText.Name = "lblSkipNameText"
        Me.lblSkipNameText.Size = New System.Drawing.Size(257, 65)
        Me.lblSkipNameText.TabIndex = 1
        Me.lblSkipNameText.Text = resources.GetString("lblSkipNameText.Text")
        Me.lblSkipNameText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSkipNameTextNN
        '
        Me.txtSkipNameTextNN.Location = New System.Drawing.Point(10, 123)
        Me.txtSkipNameTextNN.Name = "txtSkipNameTextNN"
        Me.txtSkipNameTextNN.Size = New System.Drawing.Size(249, 20)
        Me.txtSkipNameTextNN.TabIndex = 2
        '
        'grpOrtAuswaert
        '
        Me.grpOrtAuswaert.Controls.Add(Me.chkPlac1Komma)
        Me.grpOrtAuswaert.Controls.Add(Me.lblOrtAuswaert)
        Me.grpOrtAuswaert.Controls.Add(Me.txtOrtHeim)
        Me.grpOrtAuswaert.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOrtAuswaert.Location = New System.Drawing.Point(284, 8)
        Me.grpOrtAuswaert.Name = "grpOrtAuswaert"
        Me.grpOrtAuswaert.Size = New System.Drawing.Size(249, 116)
        Me.grpOrtAuswaert.TabIndex = 132
        Me.grpOrtAuswaert.TabStop = False
        Me.grpOrtAuswaert.Text = "Angabe ""heimischer"" Orte"
        '
        'chkPlac1Komma
        '
        Me.chkPlac1Komma.AutoSize = True
        Me.chkPlac1Komma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPlac1Komma.Location = New System.Drawing.Point(12, 94)
        Me.chkPlac1Komma.Name = "chkPlac1Komma"
        Me.chkPlac1Komma.Size = New System.Drawing.Size(219, 17)
        Me.chkPlac1Komma.TabIndex = 135
        Me.chkPlac1Komma.Text = "Streiche Text in Ortsnamen ab 1. Komma"
        '
        'lblOrtAuswaert
        '
        Me.lblOrtAuswaert.AutoSize = True
        Me.lblOrtAuswaert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrtAuswaert.Location = New System.Drawing.Point(8, 14)
        Me.lblOrtAuswaert.Name = "lblOrtAuswaert"
        Me.lblOrtAuswaert.Size = New System.Drawing.Size(224, 52)
        Me.lblOrtAuswaert.TabIndex = 1
        Me.lblOrtAuswaert.Text = "Alle Ortsangaben, die den ""heimischen"" Orten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nicht entspre" & _
    "chen, werden als ""auswärtige"" " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gezählt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "Suchtext - Aufzählungen durch "";"" trennen"
        Me.lblOrtAuswaert.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOrtHeim
        '
        Me.txtOrtHeim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrtHeim.Location = New System.Drawing.Point(10, 69)
        Me.txtOrtHeim.Name = "txtOrtHeim"
        Me.txtOrtHeim.Size = New System.Drawing.Size(230, 20)
        Me.txtOrtHeim.TabIndex = 2
        '
        'cmdDetStd2
        '
        Me.cmdDetStd2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDetStd2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDetStd2.Image = CType(resources.GetObject("cmdDetStd2.Image"), System.Drawing.Image)
        Me.cmdDetStd2.Location = New System.Drawing.Point(511, 150)
        Me.cmdDetStd2.Name = "cmdDetStd2"
        Me.cmdDetStd2.Size = New System.Drawing.Size(17, 20)
        Me.cmdDetStd2.TabIndex = 135
        '
        'tabDetKB
        '
        Me.tabDetKB.BackColor = System.Drawing.SystemColors.Control
        Me.tabDetKB.Controls.Add(Me.grpKiBuLueck)
        Me.tabDetKB.Location = New System.Drawing.Point(4, 22)
        Me.tabDetKB.Name = "tabDetKB"
        Me.tabDetKB.Size = New System.Drawing.Size(551, 210)
        Me.tabDetKB.TabIndex = 4
        Me.tabDetKB.Text = "KB Lücken"
        '
        'grpKiBuLueck
        '
        Me.grpKiBuLueck.Controls.Add(Me.grpKiBuLueckOrt)
        Me.grpKiBuLueck.Controls.Add(Me.pnlKiBuLueck3)
        Me.grpKiBuLueck.Controls.Add(Me.cmdKBneu)
        Me.grpKiBuLueck.Controls.Add(Me.grpKiBuLueckEve)
        Me.grpKiBuLueck.Controls.Add(Me.grpKiBuLueckRel)
        Me.grpKiBuLueck.Controls.Add(Me.pnlKiBuLueck2)
        Me.grpKiBuLueck.Controls.Add(Me.pnlKiBuLueck1)
        Me.grpKiBuLueck.Enabled = False
        Me.grpKiBuLueck.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKiBuLueck.Location = New System.Drawing.Point(8, 8)
        Me.grpKiBuLueck.Name = "grpKiBuLueck"
        Me.grpKiBuLueck.Size = New System.Drawing.Size(534, 192)
        Me.grpKiBuLueck.TabIndex = 0
        Me.grpKiBuLueck.TabStop = False
        Me.grpKiBuLueck.Text = "Kirchenbuch Lücken"
        '
        'grpKiBuLueckOrt
        '
        Me.grpKiBuLueckOrt.Controls.Add(Me.lblKiBuLueckOrt)
        Me.grpKiBuLueckOrt.Controls.Add(Me.txtKiBuLueckOrt)
        Me.grpKiBuLueckOrt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKiBuLueckOrt.Location = New System.Drawing.Point(279, 101)
        Me.grpKiBuLueckOrt.Name = "grpKiBuLueckOrt"
        Me.grpKiBuLueckOrt.Size = New System.Drawing.Size(245, 76)
        Me.grpKiBuLueckOrt.TabIndex = 131
        Me.grpKiBuLueckOrt.TabStop = False
        Me.grpKiBuLueckOrt.Text = "Ortswahl"
        '
        'lblKiBuLueckOrt
        '
        Me.lblKiBuLueckOrt.AutoSize = True
        Me.lblKiBuLueckOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiBuLueckOrt.Location = New System.Drawing.Point(8, 14)
        Me.lblKiBuLueckOrt.Name = "lblKiBuLueckOrt"
        Me.lblKiBuLueckOrt.Size = New System.Drawing.Size(208, 26)
        Me.lblKiBuLueckOrt.TabIndex = 1
        Me.lblKiBuLueckOrt.Text = "Ortsangabe für die gewählten Ereignisse" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Suchtext - Aufzähl" & _
    "ungen durch "";"" trennen"
        Me.lblKiBuLueckOrt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKiBuLueckOrt
        '
        Me.txtKiBuLueckOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKiBuLueckOrt.Location = New System.Drawing.Point(10, 45)
        Me.txtKiBuLueckOrt.Name = "txtKiBuLueckOrt"
        Me.txtKiBuLueckOrt.Size = New System.Drawing.Size(226, 20)
        Me.txtKiBuLueckOrt.TabIndex = 2
        '
        'pnlKiBuLueck3
        '
        Me.pnlKiBuLueck3.Controls.Add(Me.lblKiBuLueck3)
        Me.pnlKiBuLueck3.Controls.Add(Me.lblKiBuLueck31)
        Me.pnlKiBuLueck3.Controls.Add(Me.nudKiBuLueck3)
        Me.pnlKiBuLueck3.Location = New System.Drawing.Point(150, 64)
        Me.pnlKiBuLueck3.Name = "pnlKiBuLueck3"
        Me.pnlKiBuLueck3.Size = New System.Drawing.Size(104, 39)
        Me.pnlKiBuLueck3.TabIndex = 130
        '
        'lblKiBuLueck3
        '
        Me.lblKiBuLueck3.AutoSize = True
        Me.lblKiBuLueck3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiBuLueck3.Location = New System.Drawing.Point(1, 2)
        Me.lblKiBuLueck3.Name = "lblKiBuLueck3"
        Me.lblKiBuLueck3.Size = New System.Drawing.Size(72, 13)
        Me.lblKiBuLueck3.TabIndex = 96
        Me.lblKiBuLueck3.Text = "min # in Buch"
        '
        'lblKiBuLueck31
        '
        Me.lblKiBuLueck31.AutoSize = True
        Me.lblKiBuLueck31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiBuLueck31.Location = New System.Drawing.Point(49, 19)
        Me.lblKiBuLueck31.Name = "lblKiBuLueck31"
        Me.lblKiBuLueck31.Size = New System.Drawing.Size(46, 13)
        Me.lblKiBuLueck31.TabIndex = 94
        Me.lblKiBuLueck31.Text = "Einträge"
        '
        'nudKiBuLueck3
        '
        Me.nudKiBuLueck3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudKiBuLueck3.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudKiBuLueck3.Location = New System.Drawing.Point(1, 16)
        Me.nudKiBuLueck3.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nudKiBuLueck3.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudKiBuLueck3.Name = "nudKiBuLueck3"
        Me.nudKiBuLueck3.Size = New System.Drawing.Size(46, 20)
        Me.nudKiBuLueck3.TabIndex = 95
        Me.nudKiBuLueck3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudKiBuLueck3.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'cmdKBneu
        '
        Me.cmdKBneu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdKBneu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdKBneu.Image = My.Resources.Resources.xk
        Me.cmdKBneu.Location = New System.Drawing.Point(256, 164)
        Me.cmdKBneu.Name = "cmdKBneu"
        Me.cmdKBneu.Size = New System.Drawing.Size(17, 20)
        Me.cmdKBneu.TabIndex = 129
        '
        'grpKiBuLueckEve
        '
        Me.grpKiBuLueckEve.Controls.Add(Me.chkKiBuLueckBC)
        Me.grpKiBuLueckEve.Controls.Add(Me.chkKiBuLueckDB)
        Me.grpKiBuLueckEve.Controls.Add(Me.chkKiBuLueckKomb)
        Me.grpKiBuLueckEve.Controls.Add(Me.chkKiBuLueckM)
        Me.grpKiBuLueckEve.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKiBuLueckEve.Location = New System.Drawing.Point(8, 59)
        Me.grpKiBuLueckEve.Name = "grpKiBuLueckEve"
        Me.grpKiBuLueckEve.Size = New System.Drawing.Size(130, 110)
        Me.grpKiBuLueckEve.TabIndex = 128
        Me.grpKiBuLueckEve.TabStop = False
        Me.grpKiBuLueckEve.Text = "Ereignisse"
        '
        'chkKiBuLueckBC
        '
        Me.chkKiBuLueckBC.AutoSize = True
        Me.chkKiBuLueckBC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiBuLueckBC.Location = New System.Drawing.Point(8, 16)
        Me.chkKiBuLueckBC.Name = "chkKiBuLueckBC"
        Me.chkKiBuLueckBC.Size = New System.Drawing.Size(54, 17)
        Me.chkKiBuLueckBC.TabIndex = 111
        Me.chkKiBuLueckBC.Text = "Taufe"
        '
        'chkKiBuLueckDB
        '
        Me.chkKiBuLueckDB.AutoSize = True
        Me.chkKiBuLueckDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiBuLueckDB.Location = New System.Drawing.Point(8, 34)
        Me.chkKiBuLueckDB.Name = "chkKiBuLueckDB"
        Me.chkKiBuLueckDB.Size = New System.Drawing.Size(84, 17)
        Me.chkKiBuLueckDB.TabIndex = 109
        Me.chkKiBuLueckDB.Text = "Begräbnisse"
        '
        'chkKiBuLueckKomb
        '
        Me.chkKiBuLueckKomb.AutoSize = True
        Me.chkKiBuLueckKomb.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkKiBuLueckKomb.Enabled = False
        Me.chkKiBuLueckKomb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiBuLueckKomb.Location = New System.Drawing.Point(8, 74)
        Me.chkKiBuLueckKomb.Name = "chkKiBuLueckKomb"
        Me.chkKiBuLueckKomb.Size = New System.Drawing.Size(107, 30)
        Me.chkKiBuLueckKomb.TabIndex = 110
        Me.chkKiBuLueckKomb.Text = "markierte" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "zusammenfassen"
        '
        'chkKiBuLueckM
        '
        Me.chkKiBuLueckM.AutoSize = True
        Me.chkKiBuLueckM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiBuLueckM.Location = New System.Drawing.Point(8, 52)
        Me.chkKiBuLueckM.Name = "chkKiBuLueckM"
        Me.chkKiBuLueckM.Size = New System.Drawing.Size(66, 17)
        Me.chkKiBuLueckM.TabIndex = 110
        Me.chkKiBuLueckM.Text = "Heiraten"
        '
        'grpKiBuLueckRel
        '
        Me.grpKiBuLueckRel.Controls.Add(Me.lblKiBuLueckRel)
        Me.grpKiBuLueckRel.Controls.Add(Me.txtKiBuLueckRel)
        Me.grpKiBuLueckRel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKiBuLueckRel.Location = New System.Drawing.Point(279, 10)
        Me.grpKiBuLueckRel.Name = "grpKiBuLueckRel"
        Me.grpKiBuLueckRel.Size = New System.Drawing.Size(245, 88)
        Me.grpKiBuLueckRel.TabIndex = 127
        Me.grpKiBuLueckRel.TabStop = False
        Me.grpKiBuLueckRel.Text = "Konfessionen"
        '
        'lblKiBuLueckRel
        '
        Me.lblKiBuLueckRel.AutoSize = True
        Me.lblKiBuLueckRel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiBuLueckRel.Location = New System.Drawing.Point(8, 14)
        Me.lblKiBuLueckRel.Name = "lblKiBuLueckRel"
        Me.lblKiBuLueckRel.Size = New System.Drawing.Size(208, 39)
        Me.lblKiBuLueckRel.TabIndex = 1
        Me.lblKiBuLueckRel.Text = "Für jede angegebene Konfession wird eine" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "separate Statistik erstel" & _
    "lt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Suchtext - Aufzählungen durch "";"" trennen"
        Me.lblKiBuLueckRel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKiBuLueckRel
        '
        Me.txtKiBuLueckRel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKiBuLueckRel.Location = New System.Drawing.Point(10, 57)
        Me.txtKiBuLueckRel.Name = "txtKiBuLueckRel"
        Me.txtKiBuLueckRel.Size = New System.Drawing.Size(226, 20)
        Me.txtKiBuLueckRel.TabIndex = 2
        '
        'pnlKiBuLueck2
        '
        Me.pnlKiBuLueck2.Controls.Add(Me.lblKiBuLueck2)
        Me.pnlKiBuLueck2.Controls.Add(Me.lblKiBuLueck21)
        Me.pnlKiBuLueck2.Controls.Add(Me.nudKiBuLueck2)
        Me.pnlKiBuLueck2.Location = New System.Drawing.Point(150, 14)
        Me.pnlKiBuLueck2.Name = "pnlKiBuLueck2"
        Me.pnlKiBuLueck2.Size = New System.Drawing.Size(104, 39)
        Me.pnlKiBuLueck2.TabIndex = 125
        '
        'lblKiBuLueck2
        '
        Me.lblKiBuLueck2.AutoSize = True
        Me.lblKiBuLueck2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiBuLueck2.Location = New System.Drawing.Point(1, 2)
        Me.lblKiBuLueck2.Name = "lblKiBuLueck2"
        Me.lblKiBuLueck2.Size = New System.Drawing.Size(82, 13)
        Me.lblKiBuLueck2.TabIndex = 96
        Me.lblKiBuLueck2.Text = "Mindestgröße in"
        '
        'lblKiBuLueck21
        '
        Me.lblKiBuLueck21.AutoSize = True
        Me.lblKiBuLueck21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiBuLueck21.Location = New System.Drawing.Point(49, 19)
        Me.lblKiBuLueck21.Name = "lblKiBuLueck21"
        Me.lblKiBuLueck21.Size = New System.Drawing.Size(32, 13)
        Me.lblKiBuLueck21.TabIndex = 94
        Me.lblKiBuLueck21.Text = "Tage"
        '
        'nudKiBuLueck2
        '
        Me.nudKiBuLueck2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudKiBuLueck2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudKiBuLueck2.Location = New System.Drawing.Point(1, 16)
        Me.nudKiBuLueck2.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudKiBuLueck2.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudKiBuLueck2.Name = "nudKiBuLueck2"
        Me.nudKiBuLueck2.Size = New System.Drawing.Size(46, 20)
        Me.nudKiBuLueck2.TabIndex = 95
        Me.nudKiBuLueck2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudKiBuLueck2.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'pnlKiBuLueck1
        '
        Me.pnlKiBuLueck1.Controls.Add(Me.nudKiBuLueckV)
        Me.pnlKiBuLueck1.Controls.Add(Me.nudKiBuLueckB)
        Me.pnlKiBuLueck1.Controls.Add(Me.lblKiBuLueck1)
        Me.pnlKiBuLueck1.Location = New System.Drawing.Point(7, 14)
        Me.pnlKiBuLueck1.Name = "pnlKiBuLueck1"
        Me.pnlKiBuLueck1.Size = New System.Drawing.Size(122, 39)
        Me.pnlKiBuLueck1.TabIndex = 118
        '
        'nudKiBuLueckV
        '
        Me.nudKiBuLueckV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudKiBuLueckV.Location = New System.Drawing.Point(6, 16)
        Me.nudKiBuLueckV.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.nudKiBuLueckV.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudKiBuLueckV.Name = "nudKiBuLueckV"
        Me.nudKiBuLueckV.Size = New System.Drawing.Size(50, 20)
        Me.nudKiBuLueckV.TabIndex = 117
        Me.nudKiBuLueckV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudKiBuLueckV.Value = New Decimal(New Integer() {1600, 0, 0, 0})
        '
        'nudKiBuLueckB
        '
        Me.nudKiBuLueckB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudKiBuLueckB.Location = New System.Drawing.Point(66, 16)
        Me.nudKiBuLueckB.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.nudKiBuLueckB.Name = "nudKiBuLueckB"
        Me.nudKiBuLueckB.Size = New System.Drawing.Size(50, 20)
        Me.nudKiBuLueckB.TabIndex = 118
        Me.nudKiBuLueckB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudKiBuLueckB.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'lblKiBuLueck1
        '
        Me.lblKiBuLueck1.AutoSize = True
        Me.lblKiBuLueck1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiBuLueck1.Location = New System.Drawing.Point(1, 2)
        Me.lblKiBuLueck1.Name = "lblKiBuLueck1"
        Me.lblKiBuLueck1.Size = New System.Drawing.Size(117, 13)
        Me.lblKiBuLueck1.TabIndex = 112
        Me.lblKiBuLueck1.Text = "Zeitraum - von  bis Jahr"
        '
        'tabDetB
        '
        Me.tabDetB.BackColor = System.Drawing.SystemColors.Control
        Me.tabDetB.Controls.Add(Me.tabStB)
        Me.tabDetB.Location = New System.Drawing.Point(4, 22)
        Me.tabDetB.Name = "tabDetB"
        Me.tabDetB.Size = New System.Drawing.Size(551, 210)
        Me.tabDetB.TabIndex = 7
        Me.tabDetB.Text = "Geburten"
        '
        'tabStB
        '
        Me.tabStB.Controls.Add(Me.tabBirt1)
        Me.tabStB.Controls.Add(Me.tabBirt2)
        Me.tabStB.Controls.Add(Me.tabBirt3)
        Me.tabStB.Location = New System.Drawing.Point(1, 1)
        Me.tabStB.Name = "tabStB"
        Me.tabStB.SelectedIndex = 0
        Me.tabStB.Size = New System.Drawing.Size(549, 206)
        Me.tabStB.TabIndex = 1
        '
        'tabBirt1
        '
        Me.tabBirt1.BackColor = System.Drawing.SystemColors.Control
        Me.tabBirt1.Controls.Add(Me.grpBirMon)
        Me.tabBirt1.Controls.Add(Me.grpKiPerB)
        Me.tabBirt1.Controls.Add(Me.grp1ChiB)
        Me.tabBirt1.Controls.Add(Me.grpTwinB)
        Me.tabBirt1.Location = New System.Drawing.Point(4, 22)
        Me.tabBirt1.Name = "tabBirt1"
        Me.tabBirt1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBirt1.Size = New System.Drawing.Size(541, 180)
        Me.tabBirt1.TabIndex = 0
        Me.tabBirt1.Text = "Mehrlingsgeburten / Alter bei 1. Kind / Kinder/Person / Geburten/Monat"
        '
        'grpBirMon
        '
        Me.grpBirMon.Controls.Add(Me.lblBirMonS)
        Me.grpBirMon.Controls.Add(Me.chkBirMonH)
        Me.grpBirMon.Controls.Add(Me.lblBirMonC)
        Me.grpBirMon.Controls.Add(Me.cmdBirMon)
        Me.grpBirMon.Controls.Add(Me.pnlBirMon2)
        Me.grpBirMon.Enabled = False
        Me.grpBirMon.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBirMon.Location = New System.Drawing.Point(287, 86)
        Me.grpBirMon.Name = "grpBirMon"
        Me.grpBirMon.Size = New System.Drawing.Size(246, 78)
        Me.grpBirMon.TabIndex = 136
        Me.grpBirMon.TabStop = False
        Me.grpBirMon.Text = "Geburten/Monat"
        '
        'lblBirMonS
        '
        Me.lblBirMonS.AutoSize = True
        Me.lblBirMonS.ForeColor = System.Drawing.Color.Green
        Me.lblBirMonS.Location = New System.Drawing.Point(225, 25)
        Me.lblBirMonS.Name = "lblBirMonS"
        Me.lblBirMonS.Size = New System.Drawing.Size(14, 13)
        Me.lblBirMonS.TabIndex = 136
        Me.lblBirMonS.Text = "Ʃ"
        '
        'chkBirMonH
        '
        Me.chkBirMonH.AutoSize = True
        Me.chkBirMonH.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkBirMonH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBirMonH.Location = New System.Drawing.Point(10, 55)
        Me.chkBirMonH.Name = "chkBirMonH"
        Me.chkBirMonH.Size = New System.Drawing.Size(178, 17)
        Me.chkBirMonH.TabIndex = 135
        Me.chkBirMonH.Text = "Geburtsort muss ""heimisch"" sein"
        '
        'lblBirMonC
        '
        Me.lblBirMonC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBirMonC.AutoSize = True
        Me.lblBirMonC.ForeColor = System.Drawing.Color.Green
        Me.lblBirMonC.Location = New System.Drawing.Point(210, 8)
        Me.lblBirMonC.Name = "lblBirMonC"
        Me.lblBirMonC.Size = New System.Drawing.Size(33, 13)
        Me.lblBirMonC.TabIndex = 128
        Me.lblBirMonC.Text = "bmon"
    End Sub
End Class
