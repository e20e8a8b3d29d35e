Partial Class FrmGedcom
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.chkSpezRel.TabIndex = 2
        Me.chkSpezRel.Text = "Beziehungen"
        '
        'chkSpezNonMar
        '
        Me.chkSpezNonMar.AutoSize = True
        Me.chkSpezNonMar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezNonMar.Location = New System.Drawing.Point(126, 52)
        Me.chkSpezNonMar.Name = "chkSpezNonMar"
        Me.chkSpezNonMar.Size = New System.Drawing.Size(132, 17)
        Me.chkSpezNonMar.TabIndex = 4
        Me.chkSpezNonMar.Text = "nicht-ehel. Verbindung"
        '
        'chkSpezSpGp
        '
        Me.chkSpezSpGp.AutoSize = True
        Me.chkSpezSpGp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezSpGp.Location = New System.Drawing.Point(290, 148)
        Me.chkSpezSpGp.Name = "chkSpezSpGp"
        Me.chkSpezSpGp.Size = New System.Drawing.Size(106, 17)
        Me.chkSpezSpGp.TabIndex = 0
        Me.chkSpezSpGp.Text = "Spezielle Gruppe"
        '
        'lblGeneRmrk1
        '
        Me.lblGeneRmrk1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGeneRmrk1.Location = New System.Drawing.Point(8, 16)
        Me.lblGeneRmrk1.Name = "lblGeneRmrk1"
        Me.lblGeneRmrk1.Size = New System.Drawing.Size(529, 28)
        Me.lblGeneRmrk1.TabIndex = 26
        Me.lblGeneRmrk1.Text = "Auswahl der Datenfelder mit spezieller Gedcom Definition. Anschließend für die ge" & _
    "wählten Datenfelder in den nächsten Reitern die jeweilige Methode wählen und di" & _
    "e Tags + Merkmale anpassen"
        '
        'tabRela
        '
        Me.tabRela.BackColor = System.Drawing.SystemColors.Control
        Me.tabRela.Controls.Add(Me.pnlRel)
        Me.tabRela.Location = New System.Drawing.Point(4, 22)
        Me.tabRela.Name = "tabRela"
        Me.tabRela.Size = New System.Drawing.Size(566, 329)
        Me.tabRela.TabIndex = 11
        Me.tabRela.Text = "Beziehungen"
        '
        'pnlRel
        '
        Me.pnlRel.Controls.Add(Me.lblRmrkRelAss)
        Me.pnlRel.Controls.Add(Me.grpRel5)
        Me.pnlRel.Controls.Add(Me.grpRel1)
        Me.pnlRel.Controls.Add(Me.grpRel4)
        Me.pnlRel.Controls.Add(Me.grpRel2)
        Me.pnlRel.Controls.Add(Me.grpRelTagMeth)
        Me.pnlRel.Controls.Add(Me.lblRmrkRel)
        Me.pnlRel.Controls.Add(Me.grpRel3)
        Me.pnlRel.Location = New System.Drawing.Point(5, 5)
        Me.pnlRel.Name = "pnlRel"
        Me.pnlRel.Size = New System.Drawing.Size(555, 321)
        Me.pnlRel.TabIndex = 49
        '
        'lblRmrkRelAss
        '
        Me.lblRmrkRelAss.AutoSize = True
        Me.lblRmrkRelAss.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRmrkRelAss.Location = New System.Drawing.Point(3, 261)
        Me.lblRmrkRelAss.Name = "lblRmrkRelAss"
        Me.lblRmrkRelAss.Size = New System.Drawing.Size(366, 13)
        Me.lblRmrkRelAss.TabIndex = 33
        Me.lblRmrkRelAss.Text = "Die ""ASSO"" Methoden decken neben dem ""ASSO"" auch das ""_ASSO"" ab."
        '
        'grpRel5
        '
        Me.grpRel5.Controls.Add(Me.lstRel5)
        Me.grpRel5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRel5.Location = New System.Drawing.Point(373, 3)
        Me.grpRel5.Name = "grpRel5"
        Me.grpRel5.Size = New System.Drawing.Size(173, 84)
        Me.grpRel5.TabIndex = 32
        Me.grpRel5.TabStop = False
        Me.grpRel5.Text = "Tag 1 ALIA"
        '
        'lstRel5
        '
        Me.lstRel5.BackColor = System.Drawing.SystemColors.Control
        Me.lstRel5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRel5.Items.AddRange(New Object() {"0 @I12@ INDI", "1 ALIA @I89@"})
        Me.lstRel5.Location = New System.Drawing.Point(8, 24)
        Me.lstRel5.Name = "lstRel5"
        Me.lstRel5.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRel5.Size = New System.Drawing.Size(158, 39)
        Me.lstRel5.TabIndex = 0
        Me.lstRel5.TabStop = False
        '
        'grpRel1
        '
        Me.grpRel1.Controls.Add(Me.lstRel1)
        Me.grpRel1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRel1.Location = New System.Drawing.Point(7, 3)
        Me.grpRel1.Name = "grpRel1"
        Me.grpRel1.Size = New System.Drawing.Size(173, 84)
        Me.grpRel1.TabIndex = 0
        Me.grpRel1.TabStop = False
        Me.grpRel1.Text = "Tag 1 ASSO"
        '
        'lstRel1
        '
        Me.lstRel1.BackColor = System.Drawing.SystemColors.Control
        Me.lstRel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRel1.Items.AddRange(New Object() {"0 @I12@ INDI/@F12@ FAM", "1 ASSO @I89@", "2 ROLE/RELA  xxx"})
        Me.lstRel1.Location = New System.Drawing.Point(8, 24)
        Me.lstRel1.Name = "lstRel1"
        Me.lstRel1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRel1.Size = New System.Drawing.Size(158, 39)
        Me.lstRel1.TabIndex = 0
        Me.lstRel1.TabStop = False
        '
        'grpRel4
        '
        Me.grpRel4.Controls.Add(Me.lblRelBk)
        Me.grpRel4.Controls.Add(Me.lstRel4)
        Me.grpRel4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRel4.Location = New System.Drawing.Point(190, 89)
        Me.grpRel4.Name = "grpRel4"
        Me.grpRel4.Size = New System.Drawing.Size(173, 112)
        Me.grpRel4.TabIndex = 3
        Me.grpRel4.TabStop = False
        Me.grpRel4.Text = "Benutzer Tag mit TYPE"
        '
        'lblRelBk
        '
        Me.lblRelBk.AutoSize = True
        Me.lblRelBk.Location = New System.Drawing.Point(7, 92)
        Me.lblRelBk.Name = "lblRelBk"
        Me.lblRelBk.Size = New System.Drawing.Size(128, 13)
        Me.lblRelBk.TabIndex = 24
        Me.lblRelBk.Text = "Nur für ""Brothers Keeper"""
        '
        'lstRel4
        '
        Me.lstRel4.BackColor = System.Drawing.SystemColors.Control
        Me.lstRel4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRel4.Items.AddRange(New Object() {"0 @I12@ INDI", "1 ASSO @I89@/@F56@", "2 RELA  xxx  _EVN nn", "...", "2 _EVN nn"})
        Me.lstRel4.Location = New System.Drawing.Point(8, 24)
        Me.lstRel4.Name = "lstRel4"
        Me.lstRel4.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRel4.Size = New System.Drawing.Size(161, 65)
        Me.lstRel4.TabIndex = 0
        Me.lstRel4.TabStop = False
        '
        'grpRel2
        '
        Me.grpRel2.Controls.Add(Me.lblRel22)
        Me.grpRel2.Controls.Add(Me.lblRel21)
        Me.grpRel2.Controls.Add(Me.txtRel2)
        Me.grpRel2.Controls.Add(Me.lstRel2)
        Me.grpRel2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRel2.Location = New System.Drawing.Point(7, 89)
        Me.grpRel2.Name = "grpRel2"
        Me.grpRel2.Size = New System.Drawing.Size(173, 112)
        Me.grpRel2.TabIndex = 2
        Me.grpRel2.TabStop = False
        Me.grpRel2.Text = "Benutzer Tag mit TYPE"
        '
        'lblRel22
        '
        Me.lblRel22.AutoSize = True
        Me.lblRel22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRel22.Location = New System.Drawing.Point(107, 56)
        Me.lblRel22.Name = "lblRel22"
        Me.lblRel22.Size = New System.Drawing.Size(44, 13)
        Me.lblRel22.TabIndex = 7
        Me.lblRel22.Text = "@I89@"
        '
        'lblRel21
        '
        Me.lblRel21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRel21.Location = New System.Drawing.Point(7, 56)
        Me.lblRel21.Name = "lblRel21"
        Me.lblRel21.Size = New System.Drawing.Size(12, 16)
        Me.lblRel21.TabIndex = 2
        Me.lblRel21.Text = "2"
        '
        'txtRel2
        '
        Me.txtRel2.Location = New System.Drawing.Point(20, 53)
        Me.txtRel2.Name = "txtRel2"
        Me.txtRel2.Size = New System.Drawing.Size(85, 20)
        Me.txtRel2.TabIndex = 0
        Me.txtRel2.Text = "_WTN"
        '
        'lstRel2
        '
        Me.lstRel2.BackColor = System.Drawing.SystemColors.Control
        Me.lstRel2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRel2.Items.AddRange(New Object() {"0 @I12@ INDI/@F12@FAM", "1 BIRT/CHR/.../MARR/DIV", "", "", "3 TYPE  xxx"})
        Me.lstRel2.Location = New System.Drawing.Point(8, 24)
        Me.lstRel2.Name = "lstRel2"
        Me.lstRel2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRel2.Size = New System.Drawing.Size(152, 65)
        Me.lstRel2.TabIndex = 0
        Me.lstRel2.TabStop = False
        '
        'grpRelTagMeth
        '
        Me.grpRelTagMeth.Controls.Add(Me.chkRel5)
        Me.grpRelTagMeth.Controls.Add(Me.chkRel4)
        Me.grpRelTagMeth.Controls.Add(Me.chkRel2)
        Me.grpRelTagMeth.Controls.Add(Me.chkRel3)
        Me.grpRelTagMeth.Controls.Add(Me.chkRel1)
        Me.grpRelTagMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRelTagMeth.Location = New System.Drawing.Point(7, 203)
        Me.grpRelTagMeth.Name = "grpRelTagMeth"
        Me.grpRelTagMeth.Size = New System.Drawing.Size(539, 52)
        Me.grpRelTagMeth.TabIndex = 0
        Me.grpRelTagMeth.TabStop = False
        Me.grpRelTagMeth.Text = "Wahl der Methode"
        '
        'chkRel5
        '
        Me.chkRel5.AutoSize = True
        Me.chkRel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRel5.Location = New System.Drawing.Point(376, 16)
        Me.chkRel5.Name = "chkRel5"
        Me.chkRel5.Size = New System.Drawing.Size(80, 17)
        Me.chkRel5.TabIndex = 4
        Me.chkRel5.Text = "Tag 1 Asso"
        '
        'chkRel4
        '
        Me.chkRel4.AutoSize = True
        Me.chkRel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRel4.Location = New System.Drawing.Point(192, 32)
        Me.chkRel4.Name = "chkRel4"
        Me.chkRel4.Size = New System.Drawing.Size(80, 17)
        Me.chkRel4.TabIndex = 3
        Me.chkRel4.Text = "Tag 1 Asso"
        '
        'chkRel2
        '
        Me.chkRel2.AutoSize = True
        Me.chkRel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRel2.Location = New System.Drawing.Point(8, 32)
        Me.chkRel2.Name = "chkRel2"
        Me.chkRel2.Size = New System.Drawing.Size(80, 17)
        Me.chkRel2.TabIndex = 1
        Me.chkRel2.Text = "Tag 1 Asso"
        '
        'chkRel3
        '
        Me.chkRel3.AutoSize = True
        Me.chkRel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRel3.Location = New System.Drawing.Point(192, 16)
        Me.chkRel3.Name = "chkRel3"
        Me.chkRel3.Size = New System.Drawing.Size(80, 17)
        Me.chkRel3.TabIndex = 2
        Me.chkRel3.Text = "Tag 1 Asso"
        '
        'chkRel1
        '
        Me.chkRel1.AutoSize = True
        Me.chkRel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRel1.Location = New System.Drawing.Point(8, 16)
        Me.chkRel1.Name = "chkRel1"
        Me.chkRel1.Size = New System.Drawing.Size(80, 17)
        Me.chkRel1.TabIndex = 0
        Me.chkRel1.Text = "Tag 1 Asso"
        '
        'lblRmrkRel
        '
        Me.lblRmrkRel.AutoSize = True
        Me.lblRmrkRel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRmrkRel.Location = New System.Drawing.Point(3, 277)
        Me.lblRmrkRel.Name = "lblRmrkRel"
        Me.lblRmrkRel.Size = New System.Drawing.Size(356, 13)
        Me.lblRmrkRel.TabIndex = 31
        Me.lblRmrkRel.Text = "Bei gewählter Methode Tags anpassen, wie in GEDCOM Datei verwendet"
        '
        'grpRel3
        '
        Me.grpRel3.Controls.Add(Me.lstRel3)
        Me.grpRel3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRel3.Location = New System.Drawing.Point(190, 3)
        Me.grpRel3.Name = "grpRel3"
        Me.grpRel3.Size = New System.Drawing.Size(173, 84)
        Me.grpRel3.TabIndex = 1
        Me.grpRel3.TabStop = False
        Me.grpRel3.Text = "Tag 2 ASSO"
        '
        'lstRel3
        '
        Me.lstRel3.BackColor = System.Drawing.SystemColors.Control
        Me.lstRel3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRel3.Items.AddRange(New Object() {"0 @I12@ INDI/@F12@ FAM", "1 TAG ...", "2 ASSO @I89@", "3 ROLE/RELA  xxx"})
        Me.lstRel3.Location = New System.Drawing.Point(8, 24)
        Me.lstRel3.Name = "lstRel3"
        Me.lstRel3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRel3.Size = New System.Drawing.Size(158, 52)
        Me.lstRel3.TabIndex = 13
        Me.lstRel3.TabStop = False
        '
        'grpAdop4
        '
        Me.grpAdop4.Controls.Add(Me.lstAdop4)
        Me.grpAdop4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAdop4.Location = New System.Drawing.Point(184, 72)
        Me.grpAdop4.Name = "grpAdop4"
        Me.grpAdop4.Size = New System.Drawing.Size(172, 64)
        Me.grpAdop4.TabIndex = 55
        Me.grpAdop4.TabStop = False
        Me.grpAdop4.Text = "CHIL + ADOP Tag"
        '
        'lstAdop4
        '
        Me.lstAdop4.BackColor = System.Drawing.SystemColors.Control
        Me.lstAdop4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAdop4.Items.AddRange(New Object() {"0 @F12@ FAM", "1 CHIL @I12@", "2 ADOP"})
        Me.lstAdop4.Location = New System.Drawing.Point(6, 17)
        Me.lstAdop4.Name = "lstAdop4"
        Me.lstAdop4.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstAdop4.Size = New System.Drawing.Size(146, 39)
        Me.lstAdop4.TabIndex = 23
        Me.lstAdop4.TabStop = False
        '
        'grpAdop3
        '
        Me.grpAdop3.Controls.Add(Me.lstAdop3)
        Me.grpAdop3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAdop3.Location = New System.Drawing.Point(11, 72)
        Me.grpAdop3.Name = "grpAdop3"
        Me.grpAdop3.Size = New System.Drawing.Size(164, 64)
        Me.grpAdop3.TabIndex = 57
        Me.grpAdop3.TabStop = False
        Me.grpAdop3.Text = "Benutzer Merkmal 1"
        '
        'lstAdop3
        '
        Me.lstAdop3.BackColor = System.Drawing.SystemColors.Control
        Me.lstAdop3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAdop3.Items.AddRange(New Object() {"0 @F12@ FAM", "1 CHIL @I12@", "2 PEDI/_FREL_/MREL xxx"})
        Me.lstAdop3.Location = New System.Drawing.Point(8, 18)
        Me.lstAdop3.Name = "lstAdop3"
        Me.lstAdop3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstAdop3.Size = New System.Drawing.Size(150, 39)
        Me.lstAdop3.TabIndex = 3
        Me.lstAdop3.TabStop = False
        '
        'grpAdop1
        '
        Me.grpAdop1.Controls.Add(Me.lblAdop1)
        Me.grpAdop1.Controls.Add(Me.lstAdop1)
        Me.grpAdop1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAdop1.Location = New System.Drawing.Point(184, 5)
        Me.grpAdop1.Name = "grpAdop1"
        Me.grpAdop1.Size = New System.Drawing.Size(172, 64)
        Me.grpAdop1.TabIndex = 54
        Me.grpAdop1.TabStop = False
        Me.grpAdop1.Text = "ADOP + PLAC Tag"
        '
        'lblAdop1
        '
        Me.lblAdop1.AutoSize = True
        Me.lblAdop1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdop1.Location = New System.Drawing.Point(71, 44)
        Me.lblAdop1.Name = "lblAdop1"
        Me.lblAdop1.Size = New System.Drawing.Size(99, 13)
        Me.lblAdop1.TabIndex = 26
        Me.lblAdop1.Text = "-> adoptiert von xxx"
        '
        'lstAdop1
        '
        Me.lstAdop1.BackColor = System.Drawing.SystemColors.Control
        Me.lstAdop1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAdop1.Items.AddRange(New Object() {"0 @I12@ INDI", "1 ADOP", "2 PLAC  xxx"})
        Me.lstAdop1.Location = New System.Drawing.Point(6, 17)
        Me.lstAdop1.Name = "lstAdop1"
        Me.lstAdop1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstAdop1.Size = New System.Drawing.Size(146, 39)
        Me.lstAdop1.TabIndex = 23
        Me.lstAdop1.TabStop = False
        '
        'grpAdopMeth
        '
        Me.grpAdopMeth.Controls.Add(Me.lblAdopRmrk1)
        Me.grpAdopMeth.Controls.Add(Me.chkAdop3)
        Me.grpAdopMeth.Controls.Add(Me.chkAdop4)
        Me.grpAdopMeth.Controls.Add(Me.chkAdop1)
        Me.grpAdopMeth.Controls.Add(Me.chkAdop2)
        Me.grpAdopMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAdopMeth.Location = New System.Drawing.Point(11, 139)
        Me.grpAdopMeth.Name = "grpAdopMeth"
        Me.grpAdopMeth.Size = New System.Drawing.Size(345, 68)
        Me.grpAdopMeth.TabIndex = 53
        Me.grpAdopMeth.TabStop = False
        Me.grpAdopMeth.Text = "Wahl der Methode"
        '
        'lblAdopRmrk1
        '
        Me.lblAdopRmrk1.AutoSize = True
        Me.lblAdopRmrk1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdopRmrk1.Location = New System.Drawing.Point(6, 49)
        Me.lblAdopRmrk1.Name = "lblAdopRmrk1"
        Me.lblAdopRmrk1.Size = New System.Drawing.Size(200, 13)
        Me.lblAdopRmrk1.TabIndex = 25
        Me.lblAdopRmrk1.Text = "Standard Methode wird immer verwendet"
        Me.lblAdopRmrk1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAdop3
        '
        Me.chkAdop3.AutoSize = True
        Me.chkAdop3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAdop3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdop3.Location = New System.Drawing.Point(12, 32)
        Me.chkAdop3.Name = "chkAdop3"
        Me.chkAdop3.Size = New System.Drawing.Size(72, 17)
        Me.chkAdop3.TabIndex = 4
        Me.chkAdop3.Text = "Merkmal3"
        '
        'chkAdop4
        '
        Me.chkAdop4.AutoSize = True
        Me.chkAdop4.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAdop4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdop4.Location = New System.Drawing.Point(183, 32)
        Me.chkAdop4.Name = "chkAdop4"
        Me.chkAdop4.Size = New System.Drawing.Size(114, 17)
        Me.chkAdop4.TabIndex = 0
        Me.chkAdop4.Text = "CHIL + ADOP Tag"
        '
        'chkAdop1
        '
        Me.chkAdop1.AutoSize = True
        Me.chkAdop1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAdop1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdop1.Location = New System.Drawing.Point(183, 16)
        Me.chkAdop1.Name = "chkAdop1"
        Me.chkAdop1.Size = New System.Drawing.Size(117, 17)
        Me.chkAdop1.TabIndex = 0
        Me.chkAdop1.Text = "ADOP + PLAC Tag"
        '
        'chkAdop2
        '
        Me.chkAdop2.AutoSize = True
        Me.chkAdop2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAdop2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdop2.Location = New System.Drawing.Point(12, 16)
        Me.chkAdop2.Name = "chkAdop2"
        Me.chkAdop2.Size = New System.Drawing.Size(75, 17)
        Me.chkAdop2.TabIndex = 6
        Me.chkAdop2.Text = "Merkmal 1"
        '
        'grpKartNr
        '
        Me.grpKartNr.Controls.Add(Me.lblRefNoRmrk)
        Me.grpKartNr.Controls.Add(Me.grpKartNr1)
        Me.grpKartNr.Controls.Add(Me.grpKartNr2)
        Me.grpKartNr.Controls.Add(Me.grpKartNrMeth)
        Me.grpKartNr.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKartNr.Location = New System.Drawing.Point(12, 175)
        Me.grpKartNr.Name = "grpKartNr"
        Me.grpKartNr.Size = New System.Drawing.Size(544, 144)
        Me.grpKartNr.TabIndex = 0
        Me.grpKartNr.TabStop = False
        Me.grpKartNr.Text = "Kartei Nr."
        '
        'lblRefNoRmrk
        '
        Me.lblRefNoRmrk.AutoSize = True
        Me.lblRefNoRmrk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRefNoRmrk.Location = New System.Drawing.Point(9, 125)
        Me.lblRefNoRmrk.Name = "lblRefNoRmrk"
        Me.lblRefNoRmrk.Size = New System.Drawing.Size(370, 13)
        Me.lblRefNoRmrk.TabIndex = 23
        Me.lblRefNoRmrk.Text = "Bei gewählter Methode Textfeld anpassen, wie in GEDCOM Datei verwendet"
        '
        'grpKartNr1
        '
        Me.grpKartNr1.Controls.Add(Me.lblKartNr12)
        Me.grpKartNr1.Controls.Add(Me.lblKartNr11)
        Me.grpKartNr1.Controls.Add(Me.txtKartNr1)
        Me.grpKartNr1.Controls.Add(Me.lstKartNr1)
        Me.grpKartNr1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKartNr1.Location = New System.Drawing.Point(12, 16)
        Me.grpKartNr1.Name = "grpKartNr1"
        Me.grpKartNr1.Size = New System.Drawing.Size(166, 70)
        Me.grpKartNr1.TabIndex = 4
        Me.grpKartNr1.TabStop = False
        Me.grpKartNr1.Text = "Benutzer Tag"
        '
        'lblKartNr12
        '
        Me.lblKartNr12.AutoSize = True
        Me.lblKartNr12.BackColor = System.Drawing.SystemColors.Control
        Me.lblKartNr12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKartNr12.Location = New System.Drawing.Point(116, 46)
        Me.lblKartNr12.Name = "lblKartNr12"
        Me.lblKartNr12.Size = New System.Drawing.Size(22, 13)
        Me.lblKartNr12.TabIndex = 6
        Me.lblKartNr12.Text = "xxx"
        '
        'lblKartNr11
        '
        Me.lblKartNr11.BackColor = System.Drawing.SystemColors.Control
        Me.lblKartNr11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKartNr11.Location = New System.Drawing.Point(7, 46)
        Me.lblKartNr11.Name = "lblKartNr11"
        Me.lblKartNr11.Size = New System.Drawing.Size(12, 16)
        Me.lblKartNr11.TabIndex = 5
        Me.lblKartNr11.Text = "1"
        '
        'txtKartNr1
        '
        Me.txtKartNr1.Location = New System.Drawing.Point(21, 43)
        Me.txtKartNr1.Name = "txtKartNr1"
        Me.txtKartNr1.Size = New System.Drawing.Size(93, 20)
        Me.txtKartNr1.TabIndex = 0
        Me.txtKartNr1.Text = "REFN"
        '
        'lstKartNr1
        '
        Me.lstKartNr1.BackColor = System.Drawing.SystemColors.Control
        Me.lstKartNr1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstKartNr1.Items.AddRange(New Object() {"0 @I12@ INDI", "1 NAME N1 N2 /N3/"})
        Me.lstKartNr1.Location = New System.Drawing.Point(8, 17)
        Me.lstKartNr1.Name = "lstKartNr1"
        Me.lstKartNr1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstKartNr1.Size = New System.Drawing.Size(152, 26)
        Me.lstKartNr1.TabIndex = 3
        Me.lstKartNr1.TabStop = False
        '
        'grpKartNr2
        '
        Me.grpKartNr2.Controls.Add(Me.lstKartNr2)
        Me.grpKartNr2.Controls.Add(Me.txtKartNr2)
        Me.grpKartNr2.Controls.Add(Me.lblKartNr2)
        Me.grpKartNr2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKartNr2.Location = New System.Drawing.Point(187, 16)
        Me.grpKartNr2.Name = "grpKartNr2"
        Me.grpKartNr2.Size = New System.Drawing.Size(192, 70)
        Me.grpKartNr2.TabIndex = 3
        Me.grpKartNr2.TabStop = False
        Me.grpKartNr2.Text = "EXID mit TYPE"
        '
        'lstKartNr2
        '
        Me.lstKartNr2.BackColor = System.Drawing.SystemColors.Control
        Me.lstKartNr2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstKartNr2.Items.AddRange(New Object() {"0  @I12@ INDI/@F1@ FAM", "1 EXID  xxx"})
        Me.lstKartNr2.Location = New System.Drawing.Point(8, 17)
        Me.lstKartNr2.Name = "lstKartNr2"
        Me.lstKartNr2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstKartNr2.Size = New System.Drawing.Size(150, 26)
        Me.lstKartNr2.TabIndex = 6
        Me.lstKartNr2.TabStop = False
        '
        'txtKartNr2
        '
        Me.txtKartNr2.Location = New System.Drawing.Point(52, 43)
        Me.txtKartNr2.Name = "txtKartNr2"
        Me.txtKartNr2.Size = New System.Drawing.Size(132, 20)
        Me.txtKartNr2.TabIndex = 0
        Me.txtKartNr2.Text = "Externe Id"
        '
        'lblKartNr2
        '
        Me.lblKartNr2.AutoSize = True
        Me.lblKartNr2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKartNr2.Location = New System.Drawing.Point(7, 46)
        Me.lblKartNr2.Name = "lblKartNr2"
        Me.lblKartNr2.Size = New System.Drawing.Size(44, 13)
        Me.lblKartNr2.TabIndex = 5
        Me.lblKartNr2.Text = "2 TYPE"
        '
        'grpKartNrMeth
        '
        Me.grpKartNrMeth.Controls.Add(Me.rdbKartNr2)
        Me.grpKartNrMeth.Controls.Add(Me.rdbKartNr1)
        Me.grpKartNrMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKartNrMeth.Location = New System.Drawing.Point(10, 87)
        Me.grpKartNrMeth.Name = "grpKartNrMeth"
        Me.grpKartNrMeth.Size = New System.Drawing.Size(369, 34)
        Me.grpKartNrMeth.TabIndex = 0
        Me.grpKartNrMeth.TabStop = False
        Me.grpKartNrMeth.Text = "Wahl der Methode"
        '
        'rdbKartNr2
        '
        Me.rdbKartNr2.AutoSize = True
        Me.rdbKartNr2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbKartNr2.Location = New System.Drawing.Point(180, 12)
        Me.rdbKartNr2.Name = "rdbKartNr2"
        Me.rdbKartNr2.Size = New System.Drawing.Size(97, 17)
        Me.rdbKartNr2.TabIndex = 2
        Me.rdbKartNr2.Text = "EXID mit TYPE"
        '
        'rdbKartNr1
        '
        Me.rdbKartNr1.AutoSize = True
        Me.rdbKartNr1.Checked = True
        Me.rdbKartNr1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbKartNr1.Location = New System.Drawing.Point(8, 12)
        Me.rdbKartNr1.Name = "rdbKartNr1"
        Me.rdbKartNr1.Size = New System.Drawing.Size(89, 17)
        Me.rdbKartNr1.TabIndex = 0
        Me.rdbKartNr1.TabStop = True
        Me.rdbKartNr1.Text = "Benutzer Tag"
        '
        'tabBueOrt
        '
        Me.tabBueOrt.BackColor = System.Drawing.SystemColors.Control
        Me.tabBueOrt.Controls.Add(Me.lblBueOrtRmrk)
        Me.tabBueOrt.Controls.Add(Me.grpBueOrtMeth)
        Me.tabBueOrt.Controls.Add(Me.grpBueOrt5)
        Me.tabBueOrt.Controls.Add(Me.grpBueOrt3)
        Me.tabBueOrt.Controls.Add(Me.grpBueOrt1)
        Me.tabBueOrt.Controls.Add(Me.grpBueOrt4)
        Me.tabBueOrt.Controls.Add(Me.grpBueOrt2)
        Me.tabBueOrt.Location = New System.Drawing.Point(4, 22)
        Me.tabBueOrt.Name = "tabBueOrt"
        Me.tabBueOrt.Size = New System.Drawing.Size(566, 329)
        Me.tabBueOrt.TabIndex = 0
        Me.tabBueOrt.Text = "Heimatort"
        '
        'lblBueOrtRmrk
        '
        Me.lblBueOrtRmrk.AutoSize = True
        Me.lblBueOrtRmrk.Location = New System.Drawing.Point(12, 242)
        Me.lblBueOrtRmrk.Name = "lblBueOrtRmrk"
        Me.lblBueOrtRmrk.Size = New System.Drawing.Size(459, 13)
        Me.lblBueOrtRmrk.TabIndex = 23
        Me.lblBueOrtRmrk.Text = "Bei gewählter Methode Benutzer Tags + Merkmale anpassen, wie in GEDCOM Datei ver" & _
    "wendet"
        '
        'grpBueOrtMeth
        '
        Me.grpBueOrtMeth.Controls.Add(Me.rdbBueOrt4)
        Me.grpBueOrtMeth.Controls.Add(Me.rdbBueOrt5)
        Me.grpBueOrtMeth.Controls.Add(Me.rdbBueOrt2)
        Me.grpBueOrtMeth.Controls.Add(Me.rdbBueOrt3)
        Me.grpBueOrtMeth.Controls.Add(Me.rdbBueOrt1)
        Me.grpBueOrtMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBueOrtMeth.Location = New System.Drawing.Point(12, 184)
        Me.grpBueOrtMeth.Name = "grpBueOrtMeth"
        Me.grpBueOrtMeth.Size = New System.Drawing.Size(541, 52)
        Me.grpBueOrtMeth.TabIndex = 0
        Me.grpBueOrtMeth.TabStop = False
        Me.grpBueOrtMeth.Text = "Wahl der Methode"
        '
        'rdbBueOrt4
        '
        Me.rdbBueOrt4.AutoSize = True
        Me.rdbBueOrt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbBueOrt4.Location = New System.Drawing.Point(192, 30)
        Me.rdbBueOrt4.Name = "rdbBueOrt4"
        Me.rdbBueOrt4.Size = New System.Drawing.Size(74, 17)
        Me.rdbBueOrt4.TabIndex = 3
        Me.rdbBueOrt4.TabStop = True
        Me.rdbBueOrt4.Text = "Merkmal 2"
        '
        'rdbBueOrt5
        '
        Me.rdbBueOrt5.AutoSize = True
        Me.rdbBueOrt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbBueOrt5.Location = New System.Drawing.Point(376, 30)
        Me.rdbBueOrt5.Name = "rdbBueOrt5"
        Me.rdbBueOrt5.Size = New System.Drawing.Size(74, 17)
        Me.rdbBueOrt5.TabIndex = 4
        Me.rdbBueOrt5.TabStop = True
        Me.rdbBueOrt5.Text = "Merkmal 3"
        '
        'rdbBueOrt2
        '
        Me.rdbBueOrt2.AutoSize = True
        Me.rdbBueOrt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbBueOrt2.Location = New System.Drawing.Point(376, 14)
        Me.rdbBueOrt2.Name = "rdbBueOrt2"
        Me.rdbBueOrt2.Size = New System.Drawing.Size(135, 17)
        Me.rdbBueOrt2.TabIndex = 1
        Me.rdbBueOrt2.TabStop = True
        Me.rdbBueOrt2.Text = "Benutzer Tag mit PLAC"
        '
        'rdbBueOrt3
        '
        Me.rdbBueOrt3.AutoSize = True
        Me.rdbBueOrt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbBueOrt3.Location = New System.Drawing.Point(8, 30)
        Me.rdbBueOrt3.Name = "rdbBueOrt3"
        Me.rdbBueOrt3.Size = New System.Drawing.Size(74, 17)
        Me.rdbBueOrt3.TabIndex = 2
        Me.rdbBueOrt3.TabStop = True
        Me.rdbBueOrt3.Text = "Merkmal 1"
        '
        'rdbBueOrt1
        '
        Me.rdbBueOrt1.AutoSize = True
        Me.rdbBueOrt1.Checked = True
        Me.rdbBueOrt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbBueOrt1.Location = New System.Drawing.Point(192, 14)
        Me.rdbBueOrt1.Name = "rdbBueOrt1"
        Me.rdbBueOrt1.Size = New System.Drawing.Size(89, 17)
        Me.rdbBueOrt1.TabIndex = 0
        Me.rdbBueOrt1.TabStop = True
        Me.rdbBueOrt1.Text = "Benutzer Tag"
        '
        'grpBueOrt5
        '
        Me.grpBueOrt5.Controls.Add(Me.txtBueOrt5)
        Me.grpBueOrt5.Controls.Add(Me.lblBueOrt51)
        Me.grpBueOrt5.Controls.Add(Me.lstBueOrt5)
        Me.grpBueOrt5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBueOrt5.Location = New System.Drawing.Point(380, 90)
        Me.grpBueOrt5.Name = "grpBueOrt5"
        Me.grpBueOrt5.Size = New System.Drawing.Size(172, 92)
        Me.grpBueOrt5.TabIndex = 5
        Me.grpBueOrt5.TabStop = False
        Me.grpBueOrt5.Text = "Benutzer Merkmal 3"
        '
        'txtBueOrt5
        '
        Me.txtBueOrt5.Location = New System.Drawing.Point(52, 49)
        Me.txtBueOrt5.Name = "txtBueOrt5"
        Me.txtBueOrt5.Size = New System.Drawing.Size(94, 20)
        Me.txtBueOrt5.TabIndex = 0
        Me.txtBueOrt5.Text = "Heimatort"
        '
        'lblBueOrt51
        '
        Me.lblBueOrt51.AutoSize = True
        Me.lblBueOrt51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBueOrt51.Location = New System.Drawing.Point(8, 52)
        Me.lblBueOrt51.Name = "lblBueOrt51"
        Me.lblBueOrt51.Size = New System.Drawing.Size(44, 13)
        Me.lblBueOrt51.TabIndex = 5
        Me.lblBueOrt51.Text = "2 TYPE"
        '
        'lstBueOrt5
        '
        Me.lstBueOrt5.BackColor = System.Drawing.SystemColors.Control
        Me.lstBueOrt5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstBueOrt5.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN/FACT ", "", "", "2 PLAC  xxx"})
        Me.lstBueOrt5.Location = New System.Drawing.Point(8, 20)
        Me.lstBueOrt5.Name = "lstBueOrt5"
        Me.lstBueOrt5.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstBueOrt5.Size = New System.Drawing.Size(160, 65)
        Me.lstBueOrt5.TabIndex = 3
        Me.lstBueOrt5.TabStop = False
        '
        'grpBueOrt3
        '
        Me.grpBueOrt3.Controls.Add(Me.txtBueOrt3)
        Me.grpBueOrt3.Controls.Add(Me.lblBueOrt31)
        Me.grpBueOrt3.Controls.Add(Me.lstBueOrt3)
        Me.grpBueOrt3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBueOrt3.Location = New System.Drawing.Point(12, 90)
        Me.grpBueOrt3.Name = "grpBueOrt3"
        Me.grpBueOrt3.Size = New System.Drawing.Size(173, 80)
        Me.grpBueOrt3.TabIndex = 3
        Me.grpBueOrt3.TabStop = False
        Me.grpBueOrt3.Text = "Benutzer Merkmal 1"
        '
        'txtBueOrt3
        '
        Me.txtBueOrt3.Location = New System.Drawing.Point(83, 37)
        Me.txtBueOrt3.Name = "txtBueOrt3"
        Me.txtBueOrt3.Size = New System.Drawing.Size(84, 20)
        Me.txtBueOrt3.TabIndex = 0
        Me.txtBueOrt3.Text = "Heimatort"
        '
        'lblBueOrt31
        '
        Me.lblBueOrt31.AutoSize = True
        Me.lblBueOrt31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBueOrt31.Location = New System.Drawing.Point(7, 40)
        Me.lblBueOrt31.Name = "lblBueOrt31"
        Me.lblBueOrt31.Size = New System.Drawing.Size(77, 13)
        Me.lblBueOrt31.TabIndex = 10
        Me.lblBueOrt31.Text = "1 EVEN/FACT"
        '
        'lstBueOrt3
        '
        Me.lstBueOrt3.BackColor = System.Drawing.SystemColors.Control
        Me.lstBueOrt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstBueOrt3.Items.AddRange(New Object() {"0 @I12@ INDI", "", "", "2 PLAC  xxx"})
        Me.lstBueOrt3.Location = New System.Drawing.Point(8, 20)
        Me.lstBueOrt3.Name = "lstBueOrt3"
        Me.lstBueOrt3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstBueOrt3.Size = New System.Drawing.Size(160, 52)
        Me.lstBueOrt3.TabIndex = 8
        Me.lstBueOrt3.TabStop = False
        '
        'grpBueOrt1
        '
        Me.grpBueOrt1.Controls.Add(Me.lblBueOrt12)
        Me.grpBueOrt1.Controls.Add(Me.lblBueOrt11)
        Me.grpBueOrt1.Controls.Add(Me.txtBueOrt1)
        Me.grpBueOrt1.Controls.Add(Me.lstBueOrt1)
        Me.grpBueOrt1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBueOrt1.Location = New System.Drawing.Point(196, 8)
        Me.grpBueOrt1.Name = "grpBueOrt1"
        Me.grpBueOrt1.Size = New System.Drawing.Size(173, 80)
        Me.grpBueOrt1.TabIndex = 1
        Me.grpBueOrt1.TabStop = False
        Me.grpBueOrt1.Text = "Benutzer Tag"
        '
        'lblBueOrt12
        '
        Me.lblBueOrt12.AutoSize = True
        Me.lblBueOrt12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBueOrt12.Location = New System.Drawing.Point(116, 39)
        Me.lblBueOrt12.Name = "lblBueOrt12"
        Me.lblBueOrt12.Size = New System.Drawing.Size(22, 13)
        Me.lblBueOrt12.TabIndex = 6
        Me.lblBueOrt12.Text = "xxx"
        '
        'lblBueOrt11
        '
        Me.lblBueOrt11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBueOrt11.Location = New System.Drawing.Point(7, 39)
        Me.lblBueOrt11.Name = "lblBueOrt11"
        Me.lblBueOrt11.Size = New System.Drawing.Size(8, 16)
        Me.lblBueOrt11.TabIndex = 5
        Me.lblBueOrt11.Text = "1"
        '
        'txtBueOrt1
        '
        Me.txtBueOrt1.Location = New System.Drawing.Point(21, 36)
        Me.txtBueOrt1.Name = "txtBueOrt1"
        Me.txtBueOrt1.Size = New System.Drawing.Size(93, 20)
        Me.txtBueOrt1.TabIndex = 0
        Me.txtBueOrt1.Text = "_BUERGERORT"
        '
        'lstBueOrt1
        '
        Me.lstBueOrt1.BackColor = System.Drawing.SystemColors.Control
        Me.lstBueOrt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstBueOrt1.Items.AddRange(New Object() {"0 @I12@ INDI"})
        Me.lstBueOrt1.Location = New System.Drawing.Point(8, 20)
        Me.lstBueOrt1.Name = "lstBueOrt1"
        Me.lstBueOrt1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstBueOrt1.Size = New System.Drawing.Size(160, 39)
        Me.lstBueOrt1.TabIndex = 3
        Me.lstBueOrt1.TabStop = False
        '
        'grpBueOrt4
        '
        Me.grpBueOrt4.Controls.Add(Me.txtBueOrt4)
        Me.grpBueOrt4.Controls.Add(Me.lblBueOrt41)
        Me.grpBueOrt4.Controls.Add(Me.lstBueOrt4)
        Me.grpBueOrt4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBueOrt4.Location = New System.Drawing.Point(196, 90)
        Me.grpBueOrt4.Name = "grpBueOrt4"
        Me.grpBueOrt4.Size = New System.Drawing.Size(173, 80)
        Me.grpBueOrt4.TabIndex = 4
        Me.grpBueOrt4.TabStop = False
        Me.grpBueOrt4.Text = "Benutzer Merkmal 2"
        '
        'txtBueOrt4
        '
        Me.txtBueOrt4.Location = New System.Drawing.Point(52, 49)
        Me.txtBueOrt4.Name = "txtBueOrt4"
        Me.txtBueOrt4.Size = New System.Drawing.Size(94, 20)
        Me.txtBueOrt4.TabIndex = 0
        Me.txtBueOrt4.Text = "Heimatort"
        '
        'lblBueOrt41
        '
        Me.lblBueOrt41.AutoSize = True
        Me.lblBueOrt41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBueOrt41.Location = New System.Drawing.Point(8, 52)
        Me.lblBueOrt41.Name = "lblBueOrt41"
        Me.lblBueOrt41.Size = New System.Drawing.Size(44, 13)
        Me.lblBueOrt41.TabIndex = 5
        Me.lblBueOrt41.Text = "2 TYPE"
        '
        'lstBueOrt4
        '
        Me.lstBueOrt4.BackColor = System.Drawing.SystemColors.Control
        Me.lstBueOrt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstBueOrt4.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN/FACT  xxx"})
        Me.lstBueOrt4.Location = New System.Drawing.Point(8, 20)
        Me.lstBueOrt4.Name = "lstBueOrt4"
        Me.lstBueOrt4.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstBueOrt4.Size = New System.Drawing.Size(160, 26)
        Me.lstBueOrt4.TabIndex = 3
        Me.lstBueOrt4.TabStop = False
        '
        'grpBueOrt2
        '
        Me.grpBueOrt2.Controls.Add(Me.lblBueOrt21)
        Me.grpBueOrt2.Controls.Add(Me.txtBueOrt2)
        Me.grpBueOrt2.Controls.Add(Me.lstBueOrt2)
        Me.grpBueOrt2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBueOrt2.Location = New System.Drawing.Point(380, 8)
        Me.grpBueOrt2.Name = "grpBueOrt2"
        Me.grpBueOrt2.Size = New System.Drawing.Size(173, 80)
        Me.grpBueOrt2.TabIndex = 2
        Me.grpBueOrt2.TabStop = False
        Me.grpBueOrt2.Text = "Benutzer Tag mit PLAC"
        '
        'lblBueOrt21
        '
        Me.lblBueOrt21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBueOrt21.Location = New System.Drawing.Point(7, 39)
        Me.lblBueOrt21.Name = "lblBueOrt21"
        Me.lblBueOrt21.Size = New System.Drawing.Size(8, 16)
        Me.lblBueOrt21.TabIndex = 2
        Me.lblBueOrt21.Text = "1"
        '
        'txtBueOrt2
        '
        Me.txtBueOrt2.Location = New System.Drawing.Point(21, 36)
        Me.txtBueOrt2.Name = "txtBueOrt2"
        Me.txtBueOrt2.Size = New System.Drawing.Size(94, 20)
        Me.txtBueOrt2.TabIndex = 0
        Me.txtBueOrt2.Text = "_BUERGERORT"
        '
        'lstBueOrt2
        '
        Me.lstBueOrt2.BackColor = System.Drawing.SystemColors.Control
        Me.lstBueOrt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstBueOrt2.Items.AddRange(New Object() {"0 @I12@ INDI", "", "", "2 PLAC  xxx"})
        Me.lstBueOrt2.Location = New System.Drawing.Point(8, 20)
        Me.lstBueOrt2.Name = "lstBueOrt2"
        Me.lstBueOrt2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstBueOrt2.Size = New System.Drawing.Size(160, 52)
        Me.lstBueOrt2.TabIndex = 0
        Me.lstBueOrt2.TabStop = False
        '
        'tabLebOrt
        '
        Me.tabLebOrt.BackColor = System.Drawing.SystemColors.Control
        Me.tabLebOrt.Controls.Add(Me.grpLebOrt3)
        Me.tabLebOrt.Controls.Add(Me.grpLebOrt4)
        Me.tabLebOrt.Controls.Add(Me.lblLebOrtRmrk)
        Me.tabLebOrt.Controls.Add(Me.grpLebOrt5)
        Me.tabLebOrt.Controls.Add(Me.grpLebOrtMeth)
        Me.tabLebOrt.Controls.Add(Me.grpLebOrt2)
        Me.tabLebOrt.Controls.Add(Me.grpLebOrt1)
        Me.tabLebOrt.Controls.Add(Me.grpLebOrt6)
        Me.tabLebOrt.Location = New System.Drawing.Point(4, 22)
        Me.tabLebOrt.Name = "tabLebOrt"
        Me.tabLebOrt.Size = New System.Drawing.Size(566, 329)
        Me.tabLebOrt.TabIndex = 1
        Me.tabLebOrt.Text = "Lebensort"
        '
        'grpLebOrt3
        '
        Me.grpLebOrt3.Controls.Add(Me.txtLebOrt3)
        Me.grpLebOrt3.Controls.Add(Me.lblLebOrt31)
        Me.grpLebOrt3.Controls.Add(Me.lstLebOrt3)
        Me.grpLebOrt3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLebOrt3.Location = New System.Drawing.Point(12, 90)
        Me.grpLebOrt3.Name = "grpLebOrt3"
        Me.grpLebOrt3.Size = New System.Drawing.Size(173, 80)
        Me.grpLebOrt3.TabIndex = 4
        Me.grpLebOrt3.TabStop = False
        Me.grpLebOrt3.Text = "Benutzer Merkmal 1"
        '
        'txtLebOrt3
        '
        Me.txtLebOrt3.Location = New System.Drawing.Point(83, 37)
        Me.txtLebOrt3.Name = "txtLebOrt3"
        Me.txtLebOrt3.Size = New System.Drawing.Size(84, 20)
        Me.txtLebOrt3.TabIndex = 0
        Me.txtLebOrt3.Text = "Lebensort"
        '
        'lblLebOrt31
        '
        Me.lblLebOrt31.AutoSize = True
        Me.lblLebOrt31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLebOrt31.Location = New System.Drawing.Point(7, 40)
        Me.lblLebOrt31.Name = "lblLebOrt31"
        Me.lblLebOrt31.Size = New System.Drawing.Size(77, 13)
        Me.lblLebOrt31.TabIndex = 10
        Me.lblLebOrt31.Text = "1 EVEN/FACT"
        '
        'lstLebOrt3
        '
        Me.lstLebOrt3.BackColor = System.Drawing.SystemColors.Control
        Me.lstLebOrt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstLebOrt3.Items.AddRange(New Object() {"0 @I12@ INDI", "", "", "2 PLAC  xxx"})
        Me.lstLebOrt3.Location = New System.Drawing.Point(8, 20)
        Me.lstLebOrt3.Name = "lstLebOrt3"
        Me.lstLebOrt3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstLebOrt3.Size = New System.Drawing.Size(160, 52)
        Me.lstLebOrt3.TabIndex = 8
        Me.lstLebOrt3.TabStop = False
        '
        'grpLebOrt4
        '
        Me.grpLebOrt4.Controls.Add(Me.txtLebOrt4)
        Me.grpLebOrt4.Controls.Add(Me.lblLebOrt41)
        Me.grpLebOrt4.Controls.Add(Me.lstLebOrt4)
        Me.grpLebOrt4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLebOrt4.Location = New System.Drawing.Point(196, 90)
        Me.grpLebOrt4.Name = "grpLebOrt4"
        Me.grpLebOrt4.Size = New System.Drawing.Size(173, 80)
        Me.grpLebOrt4.TabIndex = 5
        Me.grpLebOrt4.TabStop = False
        Me.grpLebOrt4.Text = "Benutzer Merkmal 2"
        '
        'txtLebOrt4
        '
        Me.txtLebOrt4.Location = New System.Drawing.Point(52, 49)
        Me.txtLebOrt4.Name = "txtLebOrt4"
        Me.txtLebOrt4.Size = New System.Drawing.Size(94, 20)
        Me.txtLebOrt4.TabIndex = 0
        Me.txtLebOrt4.Text = "Lebensort"
        '
        'lblLebOrt41
        '
        Me.lblLebOrt41.AutoSize = True
        Me.lblLebOrt41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLebOrt41.Location = New System.Drawing.Point(8, 52)
        Me.lblLebOrt41.Name = "lblLebOrt41"
        Me.lblLebOrt41.Size = New System.Drawing.Size(44, 13)
        Me.lblLebOrt41.TabIndex = 5
        Me.lblLebOrt41.Text = "2 TYPE"
        '
        'lstLebOrt4
        '
        Me.lstLebOrt4.BackColor = System.Drawing.SystemColors.Control
        Me.lstLebOrt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstLebOrt4.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN/FACT  xxx"})
        Me.lstLebOrt4.Location = New System.Drawing.Point(8, 20)
        Me.lstLebOrt4.Name = "lstLebOrt4"
        Me.lstLebOrt4.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstLebOrt4.Size = New System.Drawing.Size(160, 26)
        Me.lstLebOrt4.TabIndex = 3
        Me.lstLebOrt4.TabStop = False
        '
        'lblLebOrtRmrk
        '
        Me.lblLebOrtRmrk.AutoSize = True
        Me.lblLebOrtRmrk.Location = New System.Drawing.Point(12, 242)
        Me.lblLebOrtRmrk.Name = "lblLebOrtRmrk"
        Me.lblLebOrtRmrk.Size = New System.Drawing.Size(459, 13)
        Me.lblLebOrtRmrk.TabIndex = 23
        Me.lblLebOrtRmrk.Text = "Bei gewählter Methode Benutzer Tags + Merkmale anpassen, wie in GEDCOM Datei ver" & _
    "wendet"
        '
        'grpLebOrt5
        '
        Me.grpLebOrt5.Controls.Add(Me.txtLebOrt5)
        Me.grpLebOrt5.Controls.Add(Me.lblLebOrt51)
        Me.grpLebOrt5.Controls.Add(Me.lstLebOrt5)
        Me.grpLebOrt5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLebOrt5.Location = New System.Drawing.Point(380, 90)
        Me.grpLebOrt5.Name = "grpLebOrt5"
        Me.grpLebOrt5.Size = New System.Drawing.Size(173, 92)
        Me.grpLebOrt5.TabIndex = 6
        Me.grpLebOrt5.TabStop = False
        Me.grpLebOrt5.Text = "Benutzer Merkmal 3"
        '
        'txtLebOrt5
        '
        Me.txtLebOrt5.Location = New System.Drawing.Point(52, 49)
        Me.txtLebOrt5.Name = "txtLebOrt5"
        Me.txtLebOrt5.Size = New System.Drawing.Size(94, 20)
        Me.txtLebOrt5.TabIndex = 0
        Me.txtLebOrt5.Text = "Lebensort"
        '
        'lblLebOrt51
        '
        Me.lblLebOrt51.AutoSize = True
        Me.lblLebOrt51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLebOrt51.Location = New System.Drawing.Point(8, 52)
        Me.lblLebOrt51.Name = "lblLebOrt51"
        Me.lblLebOrt51.Size = New System.Drawing.Size(44, 13)
        Me.lblLebOrt51.TabIndex = 5
        Me.lblLebOrt51.Text = "2 TYPE"
        '
        'lstLebOrt5
        '
        Me.lstLebOrt5.BackColor = System.Drawing.SystemColors.Control
        Me.lstLebOrt5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstLebOrt5.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN/FACT", "", "", "2 PLAC  xxx"})
        Me.lstLebOrt5.Location = New System.Drawing.Point(8, 20)
        Me.lstLebOrt5.Name = "lstLebOrt5"
        Me.lstLebOrt5.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstLebOrt5.Size = New System.Drawing.Size(160, 65)
        Me.lstLebOrt5.TabIndex = 3
        Me.lstLebOrt5.TabStop = False
        '
        'grpLebOrtMeth
        '
        Me.grpLebOrtMeth.Controls.Add(Me.rdbLebOrt2)
        Me.grpLebOrtMeth.Controls.Add(Me.rdbLebOrt5)
        Me.grpLebOrtMeth.Controls.Add(Me.rdbLebOrt4)
        Me.grpLebOrtMeth.Controls.Add(Me.rdbLebOrt6)
        Me.grpLebOrtMeth.Controls.Add(Me.rdbLebOrt3)
        Me.grpLebOrtMeth.Controls.Add(Me.rdbLebOrt1)
        Me.grpLebOrtMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLebOrtMeth.Location = New System.Drawing.Point(12, 184)
        Me.grpLebOrtMeth.Name = "grpLebOrtMeth"
        Me.grpLebOrtMeth.Size = New System.Drawing.Size(541, 52)
        Me.grpLebOrtMeth.TabIndex = 0
        Me.grpLebOrtMeth.TabStop = False
        Me.grpLebOrtMeth.Text = "Wahl der Methode"
        '
        'rdbLebOrt2
        '
        Me.rdbLebOrt2.AutoSize = True
        Me.rdbLebOrt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt2.Location = New System.Drawing.Point(376, 14)
        Me.rdbLebOrt2.Name = "rdbLebOrt2"
        Me.rdbLebOrt2.Size = New System.Drawing.Size(135, 17)
        Me.rdbLebOrt2.TabIndex = 2
        Me.rdbLebOrt2.Text = "Benutzer Tag mit PLAC"
        '
        'rdbLebOrt5
        '
        Me.rdbLebOrt5.AutoSize = True
        Me.rdbLebOrt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt5.Location = New System.Drawing.Point(376, 30)
        Me.rdbLebOrt5.Name = "rdbLebOrt5"
        Me.rdbLebOrt5.Size = New System.Drawing.Size(74, 17)
        Me.rdbLebOrt5.TabIndex = 5
        Me.rdbLebOrt5.Text = "Merkmal 3"
        '
        'rdbLebOrt4
        '
        Me.rdbLebOrt4.AutoSize = True
        Me.rdbLebOrt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt4.Location = New System.Drawing.Point(192, 30)
        Me.rdbLebOrt4.Name = "rdbLebOrt4"
        Me.rdbLebOrt4.Size = New System.Drawing.Size(74, 17)
        Me.rdbLebOrt4.TabIndex = 4
        Me.rdbLebOrt4.Text = "Merkmal 2"
        '
        'rdbLebOrt6
        '
        Me.rdbLebOrt6.AutoSize = True
        Me.rdbLebOrt6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt6.Location = New System.Drawing.Point(8, 14)
        Me.rdbLebOrt6.Name = "rdbLebOrt6"
        Me.rdbLebOrt6.Size = New System.Drawing.Size(90, 17)
        Me.rdbLebOrt6.TabIndex = 0
        Me.rdbLebOrt6.Text = "Tag mit PLAC"
        '
        'rdbLebOrt3
        '
        Me.rdbLebOrt3.AutoSize = True
        Me.rdbLebOrt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt3.Location = New System.Drawing.Point(8, 30)
        Me.rdbLebOrt3.Name = "rdbLebOrt3"
        Me.rdbLebOrt3.Size = New System.Drawing.Size(74, 17)
        Me.rdbLebOrt3.TabIndex = 3
        Me.rdbLebOrt3.Text = "Merkmal 1"
        '
        'rdbLebOrt1
        '
        Me.rdbLebOrt1.AutoSize = True
        Me.rdbLebOrt1.Checked = True
        Me.rdbLebOrt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt1.Location = New System.Drawing.Point(192, 14)
        Me.rdbLebOrt1.Name = "rdbLebOrt1"
        Me.rdbLebOrt1.Size = New System.Drawing.Size(89, 17)
        Me.rdbLebOrt1.TabIndex = 1
        Me.rdbLebOrt1.TabStop = True
        Me.rdbLebOrt1.Text = "Benutzer Tag"
        '
        'grpLebOrt2
        '
        Me.grpLebOrt2.Controls.Add(Me.lblLebOrt21)
        Me.grpLebOrt2.Controls.Add(Me.txtLebOrt2)
        Me.grpLebOrt2.Controls.Add(Me.lstLebOrt2)
        Me.grpLebOrt2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLebOrt2.Location = New System.Drawing.Point(380, 8)
        Me.grpLebOrt2.Name = "grpLebOrt2"
        Me.grpLebOrt2.Size = New System.Drawing.Size(173, 80)
        Me.grpLebOrt2.TabIndex = 3
        Me.grpLebOrt2.TabStop = False
        Me.grpLebOrt2.Text = "Benutzer Tag mit PLAC"
        '
        'lblLebOrt21
        '
        Me.lblLebOrt21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLebOrt21.Location = New System.Drawing.Point(7, 40)
        Me.lblLebOrt21.Name = "lblLebOrt21"
        Me.lblLebOrt21.Size = New System.Drawing.Size(8, 16)
        Me.lblLebOrt21.TabIndex = 5
        Me.lblLebOrt21.Text = "1"
        '
        'txtLebOrt2
        '
        Me.txtLebOrt2.Location = New System.Drawing.Point(21, 36)
        Me.txtLebOrt2.Name = "txtLebOrt2"
        Me.txtLebOrt2.Size = New System.Drawing.Size(94, 20)
        Me.txtLebOrt2.TabIndex = 0
        Me.txtLebOrt2.Text = "_LEBENSORT"
        '
        'lstLebOrt2
        '
        Me.lstLebOrt2.BackColor = System.Drawing.SystemColors.Control
        Me.lstLebOrt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstLebOrt2.Items.AddRange(New Object() {"0 @I12@ INDI", "", "", "2 PLAC  xxx"})
        Me.lstLebOrt2.Location = New System.Drawing.Point(8, 20)
        Me.lstLebOrt2.Name = "lstLebOrt2"
        Me.lstLebOrt2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstLebOrt2.Size = New System.Drawing.Size(160, 52)
        Me.lstLebOrt2.TabIndex = 3
        Me.lstLebOrt2.TabStop = False
        '
        'grpLebOrt1
        '
        Me.grpLebOrt1.Controls.Add(Me.lblLebOrt12)
        Me.grpLebOrt1.Controls.Add(Me.lblLebOrt11)
        Me.grpLebOrt1.Controls.Add(Me.txtLebOrt1)
        Me.grpLebOrt1.Controls.Add(Me.lstLebOrt1)
        Me.grpLebOrt1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLebOrt1.Location = New System.Drawing.Point(196, 8)
        Me.grpLebOrt1.Name = "grpLebOrt1"
        Me.grpLebOrt1.Size = New System.Drawing.Size(173, 80)
        Me.grpLebOrt1.TabIndex = 2
        Me.grpLebOrt1.TabStop = False
        Me.grpLebOrt1.Text = "Benutzer Tag"
        '
        'lblLebOrt12
        '
        Me.lblLebOrt12.AutoSize = True
        Me.lblLebOrt12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLebOrt12.Location = New System.Drawing.Point(116, 39)
        Me.lblLebOrt12.Name = "lblLebOrt12"
        Me.lblLebOrt12.Size = New System.Drawing.Size(22, 13)
        Me.lblLebOrt12.TabIndex = 6
        Me.lblLebOrt12.Text = "xxx"
        '
        'lblLebOrt11
        '
        Me.lblLebOrt11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLebOrt11.Location = New System.Drawing.Point(7, 39)
        Me.lblLebOrt11.Name = "lblLebOrt11"
        Me.lblLebOrt11.Size = New System.Drawing.Size(8, 16)
        Me.lblLebOrt11.TabIndex = 5
        Me.lblLebOrt11.Text = "1"
        '
        'txtLebOrt1
        '
        Me.txtLebOrt1.Location = New System.Drawing.Point(21, 36)
        Me.txtLebOrt1.Name = "txtLebOrt1"
        Me.txtLebOrt1.Size = New System.Drawing.Size(93, 20)
        Me.txtLebOrt1.TabIndex = 0
        Me.txtLebOrt1.Text = "_LEBENSORT"
        '
        'lstLebOrt1
        '
        Me.lstLebOrt1.BackColor = System.Drawing.SystemColors.Control
        Me.lstLebOrt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstLebOrt1.Items.AddRange(New Object() {"0 @I12@ INDI"})
        Me.lstLebOrt1.Location = New System.Drawing.Point(8, 20)
        Me.lstLebOrt1.Name = "lstLebOrt1"
        Me.lstLebOrt1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstLebOrt1.Size = New System.Drawing.Size(160, 39)
        Me.lstLebOrt1.TabIndex = 3
        Me.lstLebOrt1.TabStop = False
        '
        'grpLebOrt6
        '
        Me.grpLebOrt6.Controls.Add(Me.lstLebOrt6)
        Me.grpLebOrt6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLebOrt6.Location = New System.Drawing.Point(12, 8)
        Me.grpLebOrt6.Name = "grpLebOrt6"
        Me.grpLebOrt6.Size = New System.Drawing.Size(173, 80)
        Me.grpLebOrt6.TabIndex = 1
        Me.grpLebOrt6.TabStop = False
        Me.grpLebOrt6.Text = "Tag mit PLAC"
        '
        'lstLebOrt6
        '
        Me.lstLebOrt6.BackColor = System.Drawing.SystemColors.Control
        Me.lstLebOrt6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstLebOrt6.Items.AddRange(New Object() {"0 @I12@ INDI", "1 RESI", "2 PLAC  xxx"})
        Me.lstLebOrt6.Location = New System.Drawing.Point(8, 24)
        Me.lstLebOrt6.Name = "lstLebOrt6"
        Me.lstLebOrt6.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstLebOrt6.Size = New System.Drawing.Size(160, 39)
        Me.lstLebOrt6.TabIndex = 0
        Me.lstLebOrt6.TabStop = False
        '
        'tabMarNam
        '
        Me.tabMarNam.BackColor = System.Drawing.SystemColors.Control
        Me.tabMarNam.Controls.Add(Me.grpMarNam)
        Me.tabMarNam.Location = New System.Drawing.Point(4, 22)
        Me.tabMarNam.Name = "tabMarNam"
        Me.tabMarNam.Size = New System.Drawing.Size(566, 329)
        Me.tabMarNam.TabIndex = 2
        Me.tabMarNam.Text = " Familienname"
        '
        'grpMarNam
        '
        Me.grpMarNam.Controls.Add(Me.grpHeirNam4)
        Me.grpMarNam.Controls.Add(Me.pnlMarNam)
        Me.grpMarNam.Controls.Add(Me.chkMarNam)
        Me.grpMarNam.Controls.Add(Me.grpHeirNam2)
        Me.grpMarNam.Controls.Add(Me.grpHeirNam1)
        Me.grpMarNam.Controls.Add(Me.grpHeirNam3)
        Me.grpMarNam.Controls.Add(Me.grpHeirNamMeth)
        Me.grpMarNam.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMarNam.Location = New System.Drawing.Point(12, 8)
        Me.grpMarNam.Name = "grpMarNam"
        Me.grpMarNam.Size = New System.Drawing.Size(544, 274)
        Me.grpMarNam.TabIndex = 0
        Me.grpMarNam.TabStop = False
        Me.grpMarNam.Text = "Familienname durch Heirat"
        '
        'grpHeirNam4
        '
        Me.grpHeirNam4.Controls.Add(Me.txtHeirNam4)
        Me.grpHeirNam4.Controls.Add(Me.lblHeirNam41)
        Me.grpHeirNam4.Controls.Add(Me.lstHeirNam4)
        Me.grpHeirNam4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHeirNam4.Location = New System.Drawing.Point(187, 82)
        Me.grpHeirNam4.Name = "grpHeirNam4"
        Me.grpHeirNam4.Size = New System.Drawing.Size(168, 71)
        Me.grpHeirNam4.TabIndex = 6
        Me.grpHeirNam4.TabStop = False
        Me.grpHeirNam4.Text = "Benutzer Merkmal 2"
        '
        'txtHeirNam4
        '
        Me.txtHeirNam4.Location = New System.Drawing.Point(54, 45)
        Me.txtHeirNam4.Name = "txtHeirNam4"
        Me.txtHeirNam4.Size = New System.Drawing.Size(102, 20)
        Me.txtHeirNam4.TabIndex = 0
        Me.txtHeirNam4.Text = "married"
        '
        'lblHeirNam41
        '
        Me.lblHeirNam41.AutoSize = True
        Me.lblHeirNam41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNam41.Location = New System.Drawing.Point(7, 48)
        Me.lblHeirNam41.Name = "lblHeirNam41"
        Me.lblHeirNam41.Size = New System.Drawing.Size(44, 13)
        Me.lblHeirNam41.TabIndex = 5
        Me.lblHeirNam41.Text = "2 TYPE"
        '
        'lstHeirNam4
        '
        Me.lstHeirNam4.BackColor = System.Drawing.SystemColors.Control
        Me.lstHeirNam4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHeirNam4.Items.AddRange(New Object() {"0 @I12@ INDI", "1 NAME N1 N2 /N3/"})
        Me.lstHeirNam4.Location = New System.Drawing.Point(8, 18)
        Me.lstHeirNam4.Name = "lstHeirNam4"
        Me.lstHeirNam4.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHeirNam4.Size = New System.Drawing.Size(152, 26)
        Me.lstHeirNam4.TabIndex = 3
        Me.lstHeirNam4.TabStop = False
        '
        'pnlMarNam
        '
        Me.pnlMarNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlMarNam.Controls.Add(Me.rdbMarNamLast)
        Me.pnlMarNam.Controls.Add(Me.rdbMarNamFrst)
        Me.pnlMarNam.Enabled = False
        Me.pnlMarNam.Location = New System.Drawing.Point(28, 245)
        Me.pnlMarNam.Name = "pnlMarNam"
        Me.pnlMarNam.Size = New System.Drawing.Size(177, 20)
        Me.pnlMarNam.TabIndex = 5
        '
        'rdbMarNamLast
        '
        Me.rdbMarNamLast.AutoSize = True
        Me.rdbMarNamLast.Checked = True
        Me.rdbMarNamLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMarNamLast.Location = New System.Drawing.Point(55, 1)
        Me.rdbMarNamLast.Name = "rdbMarNamLast"
        Me.rdbMarNamLast.Size = New System.Drawing.Size(50, 17)
        Me.rdbMarNamLast.TabIndex = 9
        Me.rdbMarNamLast.TabStop = True
        Me.rdbMarNamLast.Text = "letzte"
        Me.rdbMarNamLast.UseVisualStyleBackColor = True
        '
        'rdbMarNamFrst
        '
        Me.rdbMarNamFrst.AutoSize = True
        Me.rdbMarNamFrst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMarNamFrst.Location = New System.Drawing.Point(1, 1)
        Me.rdbMarNamFrst.Name = "rdbMarNamFrst"
        Me.rdbMarNamFrst.Size = New System.Drawing.Size(48, 17)
        Me.rdbMarNamFrst.TabIndex = 8
        Me.rdbMarNamFrst.Text = "erste"
        Me.rdbMarNamFrst.UseVisualStyleBackColor = True
        '
        'chkMarNam
        '
        Me.chkMarNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMarNam.AutoSize = True
    End Sub
End Class
