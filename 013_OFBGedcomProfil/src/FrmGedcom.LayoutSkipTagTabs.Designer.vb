Partial Class FrmGedcom
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'txtAdd1Name
        '
        Me.txtAdd1Name.Name = "txtAdd1Name"
        Me.txtAdd1Name.Size = New System.Drawing.Size(97, 20)
        Me.txtAdd1Name.TabIndex = 9
        '
        'txtAdd1Tag
        '
        Me.txtAdd1Tag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdd1Tag.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAdd1Tag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAdd1Tag.Location = New System.Drawing.Point(248, 280)
        Me.txtAdd1Tag.Name = "txtAdd1Tag"
        Me.txtAdd1Tag.Size = New System.Drawing.Size(48, 20)
        Me.txtAdd1Tag.TabIndex = 8
        '
        'cmdAdd1Del
        '
        Me.cmdAdd1Del.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd1Del.Image = Global.OFB_GedcomProfil.My.Resources.Resources.u1
        Me.cmdAdd1Del.Location = New System.Drawing.Point(372, 260)
        Me.cmdAdd1Del.Name = "cmdAdd1Del"
        Me.cmdAdd1Del.Size = New System.Drawing.Size(20, 16)
        Me.cmdAdd1Del.TabIndex = 6
        '
        'cmdAdd1Add
        '
        Me.cmdAdd1Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd1Add.Image = Global.OFB_GedcomProfil.My.Resources.Resources.o1
        Me.cmdAdd1Add.Location = New System.Drawing.Point(396, 260)
        Me.cmdAdd1Add.Name = "cmdAdd1Add"
        Me.cmdAdd1Add.Size = New System.Drawing.Size(20, 16)
        Me.cmdAdd1Add.TabIndex = 10
        '
        'lblAdd1TagEin
        '
        Me.lblAdd1TagEin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdd1TagEin.AutoSize = True
        Me.lblAdd1TagEin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1TagEin.Location = New System.Drawing.Point(248, 264)
        Me.lblAdd1TagEin.Name = "lblAdd1TagEin"
        Me.lblAdd1TagEin.Size = New System.Drawing.Size(41, 13)
        Me.lblAdd1TagEin.TabIndex = 55
        Me.lblAdd1TagEin.Text = "TAG_1"
        '
        'lblAdd1NamEin
        '
        Me.lblAdd1NamEin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdd1NamEin.AutoSize = True
        Me.lblAdd1NamEin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1NamEin.Location = New System.Drawing.Point(304, 264)
        Me.lblAdd1NamEin.Name = "lblAdd1NamEin"
        Me.lblAdd1NamEin.Size = New System.Drawing.Size(62, 13)
        Me.lblAdd1NamEin.TabIndex = 54
        Me.lblAdd1NamEin.Text = "Benennung"
        '
        'cmbAdd1Grp
        '
        Me.cmbAdd1Grp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbAdd1Grp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbAdd1Grp.Items.AddRange(New Object() {"INDI Merkmal", "INDI Ereignis", "FAM Gruppe", "NOTE Gruppe", "Aufbewahrungsort", "Quellen"})
        Me.cmbAdd1Grp.Location = New System.Drawing.Point(144, 280)
        Me.cmbAdd1Grp.Name = "cmbAdd1Grp"
        Me.cmbAdd1Grp.Size = New System.Drawing.Size(96, 21)
        Me.cmbAdd1Grp.TabIndex = 7
        '
        'lstAdd1N
        '
        Me.lstAdd1N.Location = New System.Drawing.Point(405, 32)
        Me.lstAdd1N.Name = "lstAdd1N"
        Me.lstAdd1N.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd1N.TabIndex = 3
        '
        'lstAdd1F
        '
        Me.lstAdd1F.Location = New System.Drawing.Point(274, 32)
        Me.lstAdd1F.Name = "lstAdd1F"
        Me.lstAdd1F.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd1F.TabIndex = 2
        '
        'lstAdd1Iat
        '
        Me.lstAdd1Iat.Location = New System.Drawing.Point(12, 32)
        Me.lstAdd1Iat.Name = "lstAdd1Iat"
        Me.lstAdd1Iat.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd1Iat.TabIndex = 0
        '
        'lstAdd1Iev
        '
        Me.lstAdd1Iev.Location = New System.Drawing.Point(143, 32)
        Me.lstAdd1Iev.Name = "lstAdd1Iev"
        Me.lstAdd1Iev.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd1Iev.TabIndex = 1
        '
        'lblAdd1
        '
        Me.lblAdd1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdd1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1.Location = New System.Drawing.Point(16, 282)
        Me.lblAdd1.Name = "lblAdd1"
        Me.lblAdd1.Size = New System.Drawing.Size(120, 16)
        Me.lblAdd1.TabIndex = 9
        Me.lblAdd1.Text = "Eingabe / Änderung:"
        Me.lblAdd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdd1GrpEin
        '
        Me.lblAdd1GrpEin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdd1GrpEin.AutoSize = True
        Me.lblAdd1GrpEin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1GrpEin.Location = New System.Drawing.Point(144, 264)
        Me.lblAdd1GrpEin.Name = "lblAdd1GrpEin"
        Me.lblAdd1GrpEin.Size = New System.Drawing.Size(42, 13)
        Me.lblAdd1GrpEin.TabIndex = 25
        Me.lblAdd1GrpEin.Text = "Gruppe"
        '
        'lblAdd1Expl
        '
        Me.lblAdd1Expl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdd1Expl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1Expl.Location = New System.Drawing.Point(440, 275)
        Me.lblAdd1Expl.Name = "lblAdd1Expl"
        Me.lblAdd1Expl.Size = New System.Drawing.Size(88, 28)
        Me.lblAdd1Expl.TabIndex = 12
        Me.lblAdd1Expl.Text = "max 6 Tags je Gruppe"
        '
        'lblAdd1Iev
        '
        Me.lblAdd1Iev.AutoSize = True
        Me.lblAdd1Iev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1Iev.Location = New System.Drawing.Point(144, 16)
        Me.lblAdd1Iev.Name = "lblAdd1Iev"
        Me.lblAdd1Iev.Size = New System.Drawing.Size(69, 13)
        Me.lblAdd1Iev.TabIndex = 9
        Me.lblAdd1Iev.Text = "INDI Ereignis"
        '
        'lblAdd1Iat
        '
        Me.lblAdd1Iat.AutoSize = True
        Me.lblAdd1Iat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1Iat.Location = New System.Drawing.Point(12, 16)
        Me.lblAdd1Iat.Name = "lblAdd1Iat"
        Me.lblAdd1Iat.Size = New System.Drawing.Size(72, 13)
        Me.lblAdd1Iat.TabIndex = 11
        Me.lblAdd1Iat.Text = "INDI Merkmal"
        '
        'lblAdd1F
        '
        Me.lblAdd1F.AutoSize = True
        Me.lblAdd1F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1F.Location = New System.Drawing.Point(276, 16)
        Me.lblAdd1F.Name = "lblAdd1F"
        Me.lblAdd1F.Size = New System.Drawing.Size(67, 13)
        Me.lblAdd1F.TabIndex = 13
        Me.lblAdd1F.Text = "FAM Gruppe"
        '
        'lblAdd1N
        '
        Me.lblAdd1N.AutoSize = True
        Me.lblAdd1N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1N.Location = New System.Drawing.Point(408, 16)
        Me.lblAdd1N.Name = "lblAdd1N"
        Me.lblAdd1N.Size = New System.Drawing.Size(75, 13)
        Me.lblAdd1N.TabIndex = 15
        Me.lblAdd1N.Text = "NOTE Gruppe"
        '
        'tabAddTag2
        '
        Me.tabAddTag2.BackColor = System.Drawing.SystemColors.Control
        Me.tabAddTag2.Controls.Add(Me.grpAdd2Tag)
        Me.tabAddTag2.Location = New System.Drawing.Point(4, 22)
        Me.tabAddTag2.Name = "tabAddTag2"
        Me.tabAddTag2.Size = New System.Drawing.Size(566, 329)
        Me.tabAddTag2.TabIndex = 14
        Me.tabAddTag2.Text = "Zusatz Tags 2"
        '
        'grpAdd2Tag
        '
        Me.grpAdd2Tag.BackColor = System.Drawing.SystemColors.Control
        Me.grpAdd2Tag.Controls.Add(Me.lblMove2)
        Me.grpAdd2Tag.Controls.Add(Me.cmdLoeAdd2Ein)
        Me.grpAdd2Tag.Controls.Add(Me.grpAdd2Expl)
        Me.grpAdd2Tag.Controls.Add(Me.lstAdd2Add1)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2Add1)
        Me.grpAdd2Tag.Controls.Add(Me.cmdSrtDwn2)
        Me.grpAdd2Tag.Controls.Add(Me.cmdSrtUp2)
        Me.grpAdd2Tag.Controls.Add(Me.cmdLoeAdd2)
        Me.grpAdd2Tag.Controls.Add(Me.txtAdd2Name)
        Me.grpAdd2Tag.Controls.Add(Me.txtAdd2Tag)
        Me.grpAdd2Tag.Controls.Add(Me.lstAdd2Spec)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2Spec)
        Me.grpAdd2Tag.Controls.Add(Me.cmdAdd2Del)
        Me.grpAdd2Tag.Controls.Add(Me.cmdAdd2Add)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2TagEin)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2NamEin)
        Me.grpAdd2Tag.Controls.Add(Me.cmbAdd2Grp)
        Me.grpAdd2Tag.Controls.Add(Me.lstAdd2MD)
        Me.grpAdd2Tag.Controls.Add(Me.lstAdd2BCDB)
        Me.grpAdd2Tag.Controls.Add(Me.lstAdd2Std)
        Me.grpAdd2Tag.Controls.Add(Me.lstAdd2Name)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2GrpEin)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2Expl)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2Name)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2Std)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2BCDB)
        Me.grpAdd2Tag.Controls.Add(Me.lblAdd2MD)
        Me.grpAdd2Tag.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAdd2Tag.Location = New System.Drawing.Point(12, 8)
        Me.grpAdd2Tag.Name = "grpAdd2Tag"
        Me.grpAdd2Tag.Size = New System.Drawing.Size(542, 311)
        Me.grpAdd2Tag.TabIndex = 13
        Me.grpAdd2Tag.TabStop = False
        Me.grpAdd2Tag.Text = "Zusätzliche Stufe-2 Tags für ..."
        '
        'lblMove2
        '
        Me.lblMove2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMove2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMove2.Location = New System.Drawing.Point(5, 260)
        Me.lblMove2.Name = "lblMove2"
        Me.lblMove2.Size = New System.Drawing.Size(66, 13)
        Me.lblMove2.TabIndex = 69
        Me.lblMove2.Text = "verschiebe:"
        Me.lblMove2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdLoeAdd2Ein
        '
        Me.cmdLoeAdd2Ein.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLoeAdd2Ein.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoeAdd2Ein.Image = Global.OFB_GedcomProfil.My.Resources.Resources.xk
        Me.cmdLoeAdd2Ein.Location = New System.Drawing.Point(410, 281)
        Me.cmdLoeAdd2Ein.Name = "cmdLoeAdd2Ein"
        Me.cmdLoeAdd2Ein.Size = New System.Drawing.Size(17, 17)
        Me.cmdLoeAdd2Ein.TabIndex = 68
        '
        'grpAdd2Expl
        '
        Me.grpAdd2Expl.Controls.Add(Me.lblAdd2Expl1)
        Me.grpAdd2Expl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAdd2Expl.Location = New System.Drawing.Point(276, 133)
        Me.grpAdd2Expl.Name = "grpAdd2Expl"
        Me.grpAdd2Expl.Size = New System.Drawing.Size(252, 120)
        Me.grpAdd2Expl.TabIndex = 67
        Me.grpAdd2Expl.TabStop = False
        Me.grpAdd2Expl.Text = "GroupBox1"
        '
        'lblAdd2Expl1
        '
        Me.lblAdd2Expl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2Expl1.Location = New System.Drawing.Point(8, 16)
        Me.lblAdd2Expl1.Name = "lblAdd2Expl1"
        Me.lblAdd2Expl1.Size = New System.Drawing.Size(238, 98)
        Me.lblAdd2Expl1.TabIndex = 63
        Me.lblAdd2Expl1.Text = "Hier können Genealogie Programm spezifische Tags den Gruppen zugefügt werden"
        '
        'lstAdd2Add1
        '
        Me.lstAdd2Add1.Location = New System.Drawing.Point(144, 154)
        Me.lstAdd2Add1.Name = "lstAdd2Add1"
        Me.lstAdd2Add1.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd2Add1.TabIndex = 4
        '
        'lblAdd2Add1
        '
        Me.lblAdd2Add1.AutoSize = True
        Me.lblAdd2Add1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2Add1.Location = New System.Drawing.Point(144, 138)
        Me.lblAdd2Add1.Name = "lblAdd2Add1"
        Me.lblAdd2Add1.Size = New System.Drawing.Size(90, 13)
        Me.lblAdd2Add1.TabIndex = 66
        Me.lblAdd2Add1.Text = "zus. Stufe-1 Tags"
        '
        'cmdSrtDwn2
        '
        Me.cmdSrtDwn2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtDwn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSrtDwn2.Image = Global.OFB_GedcomProfil.My.Resources.Resources.u1
        Me.cmdSrtDwn2.Location = New System.Drawing.Point(95, 259)
        Me.cmdSrtDwn2.Name = "cmdSrtDwn2"
        Me.cmdSrtDwn2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSrtDwn2.TabIndex = 57
        '
        'cmdSrtUp2
        '
        Me.cmdSrtUp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtUp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSrtUp2.Image = Global.OFB_GedcomProfil.My.Resources.Resources.o1
        Me.cmdSrtUp2.Location = New System.Drawing.Point(71, 259)
        Me.cmdSrtUp2.Name = "cmdSrtUp2"
        Me.cmdSrtUp2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSrtUp2.TabIndex = 56
        '
        'cmdLoeAdd2
        '
        Me.cmdLoeAdd2.Image = Global.OFB_GedcomProfil.My.Resources.Resources.xk
        Me.cmdLoeAdd2.Location = New System.Drawing.Point(521, 10)
        Me.cmdLoeAdd2.Name = "cmdLoeAdd2"
        Me.cmdLoeAdd2.Size = New System.Drawing.Size(17, 19)
        Me.cmdLoeAdd2.TabIndex = 10
        '
        'txtAdd2Name
        '
        Me.txtAdd2Name.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdd2Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAdd2Name.Location = New System.Drawing.Point(304, 280)
        Me.txtAdd2Name.Name = "txtAdd2Name"
        Me.txtAdd2Name.Size = New System.Drawing.Size(97, 20)
        Me.txtAdd2Name.TabIndex = 8
        '
        'txtAdd2Tag
        '
        Me.txtAdd2Tag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdd2Tag.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAdd2Tag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAdd2Tag.Location = New System.Drawing.Point(248, 280)
        Me.txtAdd2Tag.Name = "txtAdd2Tag"
        Me.txtAdd2Tag.Size = New System.Drawing.Size(48, 20)
        Me.txtAdd2Tag.TabIndex = 7
        '
        'lstAdd2Spec
        '
        Me.lstAdd2Spec.Location = New System.Drawing.Point(12, 154)
        Me.lstAdd2Spec.Name = "lstAdd2Spec"
        Me.lstAdd2Spec.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd2Spec.TabIndex = 1
        '
        'lblAdd2Spec
        '
        Me.lblAdd2Spec.AutoSize = True
        Me.lblAdd2Spec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2Spec.Location = New System.Drawing.Point(12, 138)
        Me.lblAdd2Spec.Name = "lblAdd2Spec"
        Me.lblAdd2Spec.Size = New System.Drawing.Size(37, 13)
        Me.lblAdd2Spec.TabIndex = 9
        Me.lblAdd2Spec.Text = "NOTE"
        '
        'cmdAdd2Del
        '
        Me.cmdAdd2Del.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd2Del.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd2Del.Image = Global.OFB_GedcomProfil.My.Resources.Resources.u1
        Me.cmdAdd2Del.Location = New System.Drawing.Point(372, 260)
        Me.cmdAdd2Del.Name = "cmdAdd2Del"
        Me.cmdAdd2Del.Size = New System.Drawing.Size(20, 16)
        Me.cmdAdd2Del.TabIndex = 5
        '
        'cmdAdd2Add
        '
        Me.cmdAdd2Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd2Add.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd2Add.Image = Global.OFB_GedcomProfil.My.Resources.Resources.o1
        Me.cmdAdd2Add.Location = New System.Drawing.Point(396, 260)
        Me.cmdAdd2Add.Name = "cmdAdd2Add"
        Me.cmdAdd2Add.Size = New System.Drawing.Size(20, 16)
        Me.cmdAdd2Add.TabIndex = 9
        '
        'lblAdd2TagEin
        '
        Me.lblAdd2TagEin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdd2TagEin.AutoSize = True
        Me.lblAdd2TagEin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2TagEin.Location = New System.Drawing.Point(248, 264)
        Me.lblAdd2TagEin.Name = "lblAdd2TagEin"
        Me.lblAdd2TagEin.Size = New System.Drawing.Size(41, 13)
        Me.lblAdd2TagEin.TabIndex = 55
        Me.lblAdd2TagEin.Text = "TAG_2"
        '
        'lblAdd2NamEin
        '
        Me.lblAdd2NamEin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdd2NamEin.AutoSize = True
        Me.lblAdd2NamEin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2NamEin.Location = New System.Drawing.Point(304, 264)
        Me.lblAdd2NamEin.Name = "lblAdd2NamEin"
        Me.lblAdd2NamEin.Size = New System.Drawing.Size(62, 13)
        Me.lblAdd2NamEin.TabIndex = 54
        Me.lblAdd2NamEin.Text = "Benennung"
        '
        'cmbAdd2Grp
        '
        Me.cmbAdd2Grp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbAdd2Grp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbAdd2Grp.Items.AddRange(New Object() {"Std Gruppe", "NAME", "BIRT/CHR/...", "MARR/DIV", "zus. Stufe-1 Tags"})
        Me.cmbAdd2Grp.Location = New System.Drawing.Point(144, 280)
        Me.cmbAdd2Grp.Name = "cmbAdd2Grp"
        Me.cmbAdd2Grp.Size = New System.Drawing.Size(96, 21)
        Me.cmbAdd2Grp.TabIndex = 6
        '
        'lstAdd2MD
        '
        Me.lstAdd2MD.Location = New System.Drawing.Point(405, 32)
        Me.lstAdd2MD.Name = "lstAdd2MD"
        Me.lstAdd2MD.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd2MD.TabIndex = 3
        '
        'lstAdd2BCDB
        '
        Me.lstAdd2BCDB.Location = New System.Drawing.Point(274, 32)
        Me.lstAdd2BCDB.Name = "lstAdd2BCDB"
        Me.lstAdd2BCDB.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd2BCDB.TabIndex = 2
        '
        'lstAdd2Std
        '
        Me.lstAdd2Std.Location = New System.Drawing.Point(12, 32)
        Me.lstAdd2Std.Name = "lstAdd2Std"
        Me.lstAdd2Std.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd2Std.TabIndex = 0
        '
        'lstAdd2Name
        '
        Me.lstAdd2Name.Location = New System.Drawing.Point(143, 32)
        Me.lstAdd2Name.Name = "lstAdd2Name"
        Me.lstAdd2Name.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd2Name.TabIndex = 1
        '
        'lblAdd2
        '
        Me.lblAdd2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdd2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2.Location = New System.Drawing.Point(16, 282)
        Me.lblAdd2.Name = "lblAdd2"
        Me.lblAdd2.Size = New System.Drawing.Size(120, 16)
        Me.lblAdd2.TabIndex = 9
        Me.lblAdd2.Text = "Eingabe / Änderung:"
        Me.lblAdd2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdd2GrpEin
        '
        Me.lblAdd2GrpEin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdd2GrpEin.AutoSize = True
        Me.lblAdd2GrpEin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2GrpEin.Location = New System.Drawing.Point(144, 264)
        Me.lblAdd2GrpEin.Name = "lblAdd2GrpEin"
        Me.lblAdd2GrpEin.Size = New System.Drawing.Size(42, 13)
        Me.lblAdd2GrpEin.TabIndex = 25
        Me.lblAdd2GrpEin.Text = "Gruppe"
        '
        'lblAdd2Expl
        '
        Me.lblAdd2Expl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdd2Expl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2Expl.Location = New System.Drawing.Point(440, 275)
        Me.lblAdd2Expl.Name = "lblAdd2Expl"
        Me.lblAdd2Expl.Size = New System.Drawing.Size(88, 28)
        Me.lblAdd2Expl.TabIndex = 12
        Me.lblAdd2Expl.Text = "max 6 Tags je Gruppe"
        '
        'lblAdd2Name
        '
        Me.lblAdd2Name.AutoSize = True
        Me.lblAdd2Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2Name.Location = New System.Drawing.Point(144, 16)
        Me.lblAdd2Name.Name = "lblAdd2Name"
        Me.lblAdd2Name.Size = New System.Drawing.Size(38, 13)
        Me.lblAdd2Name.TabIndex = 9
        Me.lblAdd2Name.Text = "NAME"
        '
        'lblAdd2Std
        '
        Me.lblAdd2Std.AutoSize = True
        Me.lblAdd2Std.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2Std.Location = New System.Drawing.Point(12, 16)
        Me.lblAdd2Std.Name = "lblAdd2Std"
        Me.lblAdd2Std.Size = New System.Drawing.Size(61, 13)
        Me.lblAdd2Std.TabIndex = 11
        Me.lblAdd2Std.Text = "Std Gruppe"
        '
        'lblAdd2BCDB
        '
        Me.lblAdd2BCDB.AutoSize = True
        Me.lblAdd2BCDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2BCDB.Location = New System.Drawing.Point(276, 16)
        Me.lblAdd2BCDB.Name = "lblAdd2BCDB"
        Me.lblAdd2BCDB.Size = New System.Drawing.Size(125, 13)
        Me.lblAdd2BCDB.TabIndex = 13
        Me.lblAdd2BCDB.Text = "BIRT/CHR/DEAT/BURI"
        '
        'lblAdd2MD
        '
        Me.lblAdd2MD.AutoSize = True
        Me.lblAdd2MD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2MD.Location = New System.Drawing.Point(408, 16)
        Me.lblAdd2MD.Name = "lblAdd2MD"
        Me.lblAdd2MD.Size = New System.Drawing.Size(62, 13)
        Me.lblAdd2MD.TabIndex = 15
        Me.lblAdd2MD.Text = "MARR/DIV"
        '
        'tabSkipTag
        '
        Me.tabSkipTag.BackColor = System.Drawing.SystemColors.Control
        Me.tabSkipTag.Controls.Add(Me.grpSkipEtype)
        Me.tabSkipTag.Controls.Add(Me.grpSkipTag)
        Me.tabSkipTag.Location = New System.Drawing.Point(4, 22)
        Me.tabSkipTag.Name = "tabSkipTag"
        Me.tabSkipTag.Size = New System.Drawing.Size(566, 329)
        Me.tabSkipTag.TabIndex = 12
        Me.tabSkipTag.Text = "Tags/Ereign übergangen"
        '
        'grpSkipEtype
        '
        Me.grpSkipEtype.Controls.Add(Me.lblSkipEtype0)
        Me.grpSkipEtype.Controls.Add(Me.lblSkipEtype2)
        Me.grpSkipEtype.Controls.Add(Me.lstSkipEtype1)
        Me.grpSkipEtype.Controls.Add(Me.lblSkipEtype1)
        Me.grpSkipEtype.Controls.Add(Me.cmdSkipEtype1)
        Me.grpSkipEtype.Controls.Add(Me.cmdSkipEtype3)
        Me.grpSkipEtype.Controls.Add(Me.cmdSkipEtype2)
        Me.grpSkipEtype.Controls.Add(Me.txtSkipEtype)
        Me.grpSkipEtype.Controls.Add(Me.lstSkipEtype)
        Me.grpSkipEtype.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSkipEtype.Location = New System.Drawing.Point(288, 8)
        Me.grpSkipEtype.Name = "grpSkipEtype"
        Me.grpSkipEtype.Size = New System.Drawing.Size(266, 308)
        Me.grpSkipEtype.TabIndex = 5
        Me.grpSkipEtype.TabStop = False
        Me.grpSkipEtype.Text = "Ereignis Typen - übergangen"
        '
        'lblSkipEtype0
        '
        Me.lblSkipEtype0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipEtype0.Location = New System.Drawing.Point(8, 16)
        Me.lblSkipEtype0.Name = "lblSkipEtype0"
        Me.lblSkipEtype0.Size = New System.Drawing.Size(250, 68)
        Me.lblSkipEtype0.TabIndex = 12
        Me.lblSkipEtype0.Text = "Standardmässig werden beim Einlesen alle Ereignisse gespeichert, die als EVEN ode" &
    "r FACT gefunden werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dies kann vermieden werden, wenn sie hier die nicht gewün" &
    "schten TYPE Texte ""xxx"" eingetragen."
        '
        'lblSkipEtype2
        '
        Me.lblSkipEtype2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipEtype2.Location = New System.Drawing.Point(122, 172)
        Me.lblSkipEtype2.Name = "lblSkipEtype2"
        Me.lblSkipEtype2.Size = New System.Drawing.Size(140, 40)
        Me.lblSkipEtype2.TabIndex = 9
        Me.lblSkipEtype2.Text = "gelistete Ereignis Typen werden nicht in die Auswertung genommen"
        '
        'lstSkipEtype1
        '
        Me.lstSkipEtype1.BackColor = System.Drawing.SystemColors.Control
        Me.lstSkipEtype1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstSkipEtype1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstSkipEtype1.Items.AddRange(New Object() {"y EVEN", "z TYPE xxx"})
        Me.lstSkipEtype1.Location = New System.Drawing.Point(174, 130)
        Me.lstSkipEtype1.Name = "lstSkipEtype1"
        Me.lstSkipEtype1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstSkipEtype1.Size = New System.Drawing.Size(76, 26)
        Me.lstSkipEtype1.TabIndex = 8
        Me.lstSkipEtype1.TabStop = False
        '
        'lblSkipEtype1
        '
        Me.lblSkipEtype1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipEtype1.Location = New System.Drawing.Point(152, 114)
        Me.lblSkipEtype1.Name = "lblSkipEtype1"
        Me.lblSkipEtype1.Size = New System.Drawing.Size(104, 24)
        Me.lblSkipEtype1.TabIndex = 7
        Me.lblSkipEtype1.Text = "Eingabe Text ""xxx"" für"
        '
        'cmdSkipEtype1
        '
        Me.cmdSkipEtype1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSkipEtype1.Image = Global.OFB_GedcomProfil.My.Resources.Resources.l1
        Me.cmdSkipEtype1.Location = New System.Drawing.Point(124, 92)
        Me.cmdSkipEtype1.Name = "cmdSkipEtype1"
        Me.cmdSkipEtype1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSkipEtype1.TabIndex = 6
        '
        'cmdSkipEtype3
        '
        Me.cmdSkipEtype3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSkipEtype3.Image = Global.OFB_GedcomProfil.My.Resources.Resources.r1
        Me.cmdSkipEtype3.Location = New System.Drawing.Point(124, 116)
        Me.cmdSkipEtype3.Name = "cmdSkipEtype3"
        Me.cmdSkipEtype3.Size = New System.Drawing.Size(20, 16)
        Me.cmdSkipEtype3.TabIndex = 5
        '
        'cmdSkipEtype2
        '
        Me.cmdSkipEtype2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSkipEtype2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSkipEtype2.Image = Global.OFB_GedcomProfil.My.Resources.Resources.xk
        Me.cmdSkipEtype2.Location = New System.Drawing.Point(124, 276)
        Me.cmdSkipEtype2.Name = "cmdSkipEtype2"
        Me.cmdSkipEtype2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSkipEtype2.TabIndex = 4
        '
        'txtSkipEtype
        '
        Me.txtSkipEtype.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSkipEtype.Location = New System.Drawing.Point(154, 90)
        Me.txtSkipEtype.Name = "txtSkipEtype"
        Me.txtSkipEtype.Size = New System.Drawing.Size(100, 20)
        Me.txtSkipEtype.TabIndex = 1
        '
        'lstSkipEtype
        '
        Me.lstSkipEtype.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstSkipEtype.Items.AddRange(New Object() {"Bearbeitet"})
        Me.lstSkipEtype.Location = New System.Drawing.Point(14, 90)
        Me.lstSkipEtype.Name = "lstSkipEtype"
        Me.lstSkipEtype.Size = New System.Drawing.Size(100, 199)
        Me.lstSkipEtype.Sorted = True
        Me.lstSkipEtype.TabIndex = 0
        '
        'grpSkipTag
        '
        Me.grpSkipTag.Controls.Add(Me.lblSkipTag0)
        Me.grpSkipTag.Controls.Add(Me.lblSkipTag2)
        Me.grpSkipTag.Controls.Add(Me.lblSkipTag1)
        Me.grpSkipTag.Controls.Add(Me.cmdSkipTag1)
        Me.grpSkipTag.Controls.Add(Me.cmdSkipTag3)
        Me.grpSkipTag.Controls.Add(Me.cmdSkipTag2)
        Me.grpSkipTag.Controls.Add(Me.txtSkipTag)
        Me.grpSkipTag.Controls.Add(Me.lstSkipTag)
        Me.grpSkipTag.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSkipTag.Location = New System.Drawing.Point(12, 8)
        Me.grpSkipTag.Name = "grpSkipTag"
        Me.grpSkipTag.Size = New System.Drawing.Size(266, 308)
        Me.grpSkipTag.TabIndex = 4
        Me.grpSkipTag.TabStop = False
        Me.grpSkipTag.Text = "Tags nicht in Logdatei aufnehmen"
        '
        'lblSkipTag0
        '
        Me.lblSkipTag0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipTag0.Location = New System.Drawing.Point(8, 16)
        Me.lblSkipTag0.Name = "lblSkipTag0"
        Me.lblSkipTag0.Size = New System.Drawing.Size(246, 68)
        Me.lblSkipTag0.TabIndex = 11
        Me.lblSkipTag0.Text = "Beim Einlesen gefundene unbekannte oder fehlerhafte Tags werden standardmässig in" &
    " die log-Datei geschrieben." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dies kann vermieden werden, wenn sie hier in der angegebenen" &
    " Form eingetragen werden."
        '
        'lblSkipTag2
        '
        Me.lblSkipTag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipTag2.Location = New System.Drawing.Point(122, 172)
        Me.lblSkipTag2.Name = "lblSkipTag2"
        Me.lblSkipTag2.Size = New System.Drawing.Size(140, 40)
        Me.lblSkipTag2.TabIndex = 10
        Me.lblSkipTag2.Text = "gelistete Tags werden nicht in die Logdatei genommen"
        '
        'lblSkipTag1
        '
        Me.lblSkipTag1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipTag1.Location = New System.Drawing.Point(152, 114)
        Me.lblSkipTag1.Name = "lblSkipTag1"
        Me.lblSkipTag1.Size = New System.Drawing.Size(108, 52)
        Me.lblSkipTag1.TabIndex = 7
        Me.lblSkipTag1.Text = "Eingabe Tag in der Form ""Nr Tag"" oder ""0 XXX"" - XXX = Datensatz Name"
        '
        'cmdSkipTag1
        '
        Me.cmdSkipTag1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSkipTag1.Image = Global.OFB_GedcomProfil.My.Resources.Resources.l1
        Me.cmdSkipTag1.Location = New System.Drawing.Point(124, 92)
        Me.cmdSkipTag1.Name = "cmdSkipTag1"
        Me.cmdSkipTag1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSkipTag1.TabIndex = 6
        '
        'cmdSkipTag3
        '
        Me.cmdSkipTag3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSkipTag3.Image = Global.OFB_GedcomProfil.My.Resources.Resources.r1
        Me.cmdSkipTag3.Location = New System.Drawing.Point(124, 116)
        Me.cmdSkipTag3.Name = "cmdSkipTag3"
        Me.cmdSkipTag3.Size = New System.Drawing.Size(20, 16)
        Me.cmdSkipTag3.TabIndex = 5
        '
        'cmdSkipTag2
        '
        Me.cmdSkipTag2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSkipTag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSkipTag2.Image = Global.OFB_GedcomProfil.My.Resources.Resources.xk
        Me.cmdSkipTag2.Location = New System.Drawing.Point(124, 276)
        Me.cmdSkipTag2.Name = "cmdSkipTag2"
        Me.cmdSkipTag2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSkipTag2.TabIndex = 4
        '
        'txtSkipTag
        '
        Me.txtSkipTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSkipTag.Location = New System.Drawing.Point(154, 90)
        Me.txtSkipTag.Name = "txtSkipTag"
        Me.txtSkipTag.Size = New System.Drawing.Size(100, 20)
        Me.txtSkipTag.TabIndex = 1
        '
        'lstSkipTag
        '
        Me.lstSkipTag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstSkipTag.Items.AddRange(New Object() {"1 _UID", "1 ABBR", "1 REPO"})
        Me.lstSkipTag.Location = New System.Drawing.Point(14, 90)
        Me.lstSkipTag.Name = "lstSkipTag"
        Me.lstSkipTag.Size = New System.Drawing.Size(100, 199)
        Me.lstSkipTag.Sorted = True
        Me.lstSkipTag.TabIndex = 0
        '
        'grpSkipSubTag
        '
        Me.grpSkipSubTag.Controls.Add(Me.clbFam)
        Me.grpSkipSubTag.Controls.Add(Me.lblFam)
        Me.grpSkipSubTag.Controls.Add(Me.cmdOff)
        Me.grpSkipSubTag.Controls.Add(Me.clbIndi)
        Me.grpSkipSubTag.Controls.Add(Me.lblIndi)
        Me.grpSkipSubTag.Controls.Add(Me.clbAsso)
        Me.grpSkipSubTag.Controls.Add(Me.lblAsso)
        Me.grpSkipSubTag.Controls.Add(Me.clbRepo)
        Me.grpSkipSubTag.Controls.Add(Me.clbStdGp)
        Me.grpSkipSubTag.Controls.Add(Me.clbBCDBMD)
        Me.grpSkipSubTag.Controls.Add(Me.lblRepo)
        Me.grpSkipSubTag.Controls.Add(Me.lblBCDBMD)
        Me.grpSkipSubTag.Controls.Add(Me.clbName)
        Me.grpSkipSubTag.Controls.Add(Me.clbIndFam)
        Me.grpSkipSubTag.Controls.Add(Me.clbPlac)
        Me.grpSkipSubTag.Controls.Add(Me.lblPlac)
        Me.grpSkipSubTag.Controls.Add(Me.lblIndFam)
        Me.grpSkipSubTag.Controls.Add(Me.lblNote)
        Me.grpSkipSubTag.Controls.Add(Me.lblObje)
        Me.grpSkipSubTag.Controls.Add(Me.clbObje)
        Me.grpSkipSubTag.Controls.Add(Me.lblSkipBul)
        Me.grpSkipSubTag.Controls.Add(Me.clbNote)
        Me.grpSkipSubTag.Controls.Add(Me.lblSkipSubTag)
        Me.grpSkipSubTag.Controls.Add(Me.lblStdGp)
        Me.grpSkipSubTag.Controls.Add(Me.lblName)
        Me.grpSkipSubTag.Controls.Add(Me.clbSour)
        Me.grpSkipSubTag.Controls.Add(Me.lblSour)
        Me.grpSkipSubTag.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSkipSubTag.Location = New System.Drawing.Point(12, 8)
        Me.grpSkipSubTag.Name = "grpSkipSubTag"
        Me.grpSkipSubTag.Size = New System.Drawing.Size(542, 313)
        Me.grpSkipSubTag.TabIndex = 6
        Me.grpSkipSubTag.TabStop = False
        Me.grpSkipSubTag.Text = "Unter-Tags ausschließen von"
        '
        'cmdOff
        '
        Me.cmdOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOff.Image = Global.OFB_GedcomProfil.My.Resources.Resources.xk
        Me.cmdOff.Location = New System.Drawing.Point(510, 216)
        Me.cmdOff.Name = "cmdOff"
        Me.cmdOff.Size = New System.Drawing.Size(20, 20)
        Me.cmdOff.TabIndex = 36
        '
        'clbIndi
        '
        Me.clbIndi.CheckOnClick = True
        Me.clbIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbIndi.Items.AddRange(New Object() {"CHR", "BURI"})
        Me.clbIndi.Location = New System.Drawing.Point(14, 117)
        Me.clbIndi.Name = "clbIndi"
        Me.clbIndi.Size = New System.Drawing.Size(56, 34)
        Me.clbIndi.TabIndex = 33
        '
        'lblIndi
        '
        Me.lblIndi.AutoSize = True
        Me.lblIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIndi.Location = New System.Drawing.Point(10, 102)
        Me.lblIndi.Name = "lblIndi"
        Me.lblIndi.Size = New System.Drawing.Size(29, 13)
        Me.lblIndi.TabIndex = 34
        Me.lblIndi.Text = "INDI"
        '
        'clbAsso
        '
        Me.clbAsso.CheckOnClick = True
        Me.clbAsso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbAsso.Items.AddRange(New Object() {"NOTE", "SOUR"})
        Me.clbAsso.Location = New System.Drawing.Point(451, 32)
        Me.clbAsso.Name = "clbAsso"
        Me.clbAsso.Size = New System.Drawing.Size(56, 34)
        Me.clbAsso.TabIndex = 33
        '
        'lblAsso
        '
        Me.lblAsso.AutoSize = True
        Me.lblAsso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAsso.Location = New System.Drawing.Point(447, 17)
        Me.lblAsso.Name = "lblAsso"
        Me.lblAsso.Size = New System.Drawing.Size(36, 13)
        Me.lblAsso.TabIndex = 34
        Me.lblAsso.Text = "ASSO"
        '
        'clbRepo
        '
        Me.clbRepo.CheckOnClick = True
        Me.clbRepo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbRepo.Items.AddRange(New Object() {"ADDR", "CALN", "NOTE", "REFN", "EXID"})
        Me.clbRepo.Location = New System.Drawing.Point(452, 87)
        Me.clbRepo.Name = "clbRepo"
        Me.clbRepo.Size = New System.Drawing.Size(56, 79)
        Me.clbRepo.TabIndex = 8
        '
        'clbStdGp
        '
        Me.clbStdGp.CheckOnClick = True
        Me.clbStdGp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbStdGp.Items.AddRange(New Object() {"ADDR", "AGNC", "AGE", "ASSO", "CAUS", "NOTE", "RELI", "SOUR"})
        Me.clbStdGp.Location = New System.Drawing.Point(86, 32)
        Me.clbStdGp.Name = "clbStdGp"
        Me.clbStdGp.Size = New System.Drawing.Size(56, 124)
        Me.clbStdGp.TabIndex = 3
        '
        'clbBCDBMD
        '
        Me.clbBCDBMD.CheckOnClick = True
        Me.clbBCDBMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbBCDBMD.Items.AddRange(New Object() {"ADDR", "AGNC", "AGE", "ASSO", "CAUS", "NOTE", "RELI", "SOUR"})
        Me.clbBCDBMD.Location = New System.Drawing.Point(86, 177)
        Me.clbBCDBMD.Name = "clbBCDBMD"
        Me.clbBCDBMD.Size = New System.Drawing.Size(56, 124)
        Me.clbBCDBMD.TabIndex = 1
        '
        'lblRepo
        '
        Me.lblRepo.AutoSize = True
        Me.lblRepo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRepo.Location = New System.Drawing.Point(448, 72)
        Me.lblRepo.Name = "lblRepo"
        Me.lblRepo.Size = New System.Drawing.Size(37, 13)
        Me.lblRepo.TabIndex = 30
        Me.lblRepo.Text = "REPO"
        '
        'clbName
        '
        Me.clbName.CheckOnClick = True
        Me.clbName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbName.Items.AddRange(New Object() {"NOTE", "SOUR", "NPFX", "SPFX", "NSFX"})
        Me.clbName.Location = New System.Drawing.Point(13, 212)
        Me.clbName.Name = "clbName"
        Me.clbName.Size = New System.Drawing.Size(56, 79)
        Me.clbName.TabIndex = 4
        '
        'clbIndFam
        '
        Me.clbIndFam.CheckOnClick = True
        Me.clbIndFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbIndFam.Items.AddRange(New Object() {"NOTE", "SOUR", "NO", "EXID"})
        Me.clbIndFam.Location = New System.Drawing.Point(14, 32)
        Me.clbIndFam.Name = "clbIndFam"
        Me.clbIndFam.Size = New System.Drawing.Size(56, 64)
        Me.clbIndFam.TabIndex = 0
        '
        'clbPlac
        '
        Me.clbPlac.CheckOnClick = True
        Me.clbPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbPlac.Items.AddRange(New Object() {"MAP", "NOTE", "SOUR", "_AIDN", "_DMGD", "_FPOST", "_FSTAE", "_FCTRY", "_GOV", "_LOC", "_MAIDENHEAD", "_POST/POST", "EXID"})
        Me.clbPlac.Location = New System.Drawing.Point(260, 32)
        Me.clbPlac.Name = "clbPlac"
        Me.clbPlac.Size = New System.Drawing.Size(103, 199)
        Me.clbPlac.TabIndex = 2
        '
        'lblPlac
        '
        Me.lblPlac.AutoSize = True
        Me.lblPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPlac.Location = New System.Drawing.Point(256, 17)
        Me.lblPlac.Name = "lblPlac"
        Me.lblPlac.Size = New System.Drawing.Size(72, 13)
        Me.lblPlac.TabIndex = 27
        Me.lblPlac.Text = "PLAC / _LOC"
        '
        'lblIndFam
        '
        Me.lblIndFam.AutoSize = True
        Me.lblIndFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIndFam.Location = New System.Drawing.Point(10, 17)
        Me.lblIndFam.Name = "lblIndFam"
        Me.lblIndFam.Size = New System.Drawing.Size(62, 13)
        Me.lblIndFam.TabIndex = 21
        Me.lblIndFam.Text = "INDI / FAM"
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNote.Location = New System.Drawing.Point(375, 17)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(37, 13)
        Me.lblNote.TabIndex = 25
        Me.lblNote.Text = "NOTE"
        '
        'lblObje
        '
        Me.lblObje.AutoSize = True
        Me.lblObje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblObje.Location = New System.Drawing.Point(375, 87)
        Me.lblObje.Name = "lblObje"
        Me.lblObje.Size = New System.Drawing.Size(34, 13)
        Me.lblObje.TabIndex = 32
        Me.lblObje.Text = "OBJE"
        '
        'lblBCDBMD
        '
        Me.lblBCDBMD.AutoSize = True
        Me.lblBCDBMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBCDBMD.Location = New System.Drawing.Point(78, 162)
        Me.lblBCDBMD.Name = "lblBCDBMD"
        Me.lblBCDBMD.Size = New System.Drawing.Size(71, 13)
        Me.lblBCDBMD.TabIndex = 16
        Me.lblBCDBMD.Text = "* ~ + = oo o|o"
        '
        'clbObje
        '
        Me.clbObje.CheckOnClick = True
        Me.clbObje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbObje.Items.AddRange(New Object() {"NOTE", "SOUR", "REFN", "EXID"})
        Me.clbObje.Location = New System.Drawing.Point(379, 102)
        Me.clbObje.Name = "clbObje"
        Me.clbObje.Size = New System.Drawing.Size(56, 64)
        Me.clbObje.TabIndex = 7
        '
        'lblSkipBul
        '
        Me.lblSkipBul.AutoSize = True
        Me.lblSkipBul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipBul.Location = New System.Drawing.Point(258, 239)
        Me.lblSkipBul.Name = "lblSkipBul"
        Me.lblSkipBul.Size = New System.Drawing.Size(274, 39)
        Me.lblSkipBul.TabIndex = 13
        Me.lblSkipBul.Text = "NOTE gilt auch für SNOTE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "AGE gilt für INDI Stufe-2 Tags " &
    "und für FAM Stufe-3 Tags" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nach ""2 HUSB"" oder ""2 WIFE"""
        '
        'clbNote
        '
        Me.clbNote.CheckOnClick = True
        Me.clbNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbNote.Items.AddRange(New Object() {"REFN", "SOUR", "EXID"})
        Me.clbNote.Location = New System.Drawing.Point(379, 32)
        Me.clbNote.Name = "clbNote"
        Me.clbNote.Size = New System.Drawing.Size(56, 49)
        Me.clbNote.TabIndex = 5
        '
        'lblSkipSubTag
        '
        Me.lblSkipSubTag.AutoSize = True
        Me.lblSkipSubTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipSubTag.Location = New System.Drawing.Point(154, 284)
        Me.lblSkipSubTag.Name = "lblSkipSubTag"
        Me.lblSkipSubTag.Size = New System.Drawing.Size(376, 13)
        Me.lblSkipSubTag.TabIndex = 13
        Me.lblSkipSubTag.Text = "markierte Unter-Tags werden in ihren Tags nicht in die Auswertung genommen"
        '
        'lblStdGp
        '
        Me.lblStdGp.AutoSize = True
        Me.lblStdGp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStdGp.Location = New System.Drawing.Point(82, 17)
        Me.lblStdGp.Name = "lblStdGp"
        Me.lblStdGp.Size = New System.Drawing.Size(61, 13)
        Me.lblStdGp.TabIndex = 2
        Me.lblStdGp.Text = "Std Gruppe"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(9, 197)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(38, 13)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "NAME"
        '
        'clbSour
        '
        Me.clbSour.CheckOnClick = True
        Me.clbSour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbSour.Items.AddRange(New Object() {"ABBR", "AUTH", "DATA", "DATE", "EVEN.ROLE", "NOTE", "PAGE", "PUBL", "QUAY", "REFN", "REPO", "TEXT", "TITL", "EXID"})
        Me.clbSour.Location = New System.Drawing.Point(158, 32)
        Me.clbSour.Name = "clbSour"
        Me.clbSour.Size = New System.Drawing.Size(86, 214)
        Me.clbSour.TabIndex = 6
        '
        'lblSour
        '
        Me.lblSour.AutoSize = True
        Me.lblSour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSour.Location = New System.Drawing.Point(154, 17)
        Me.lblSour.Name = "lblSour"
        Me.lblSour.Size = New System.Drawing.Size(38, 13)
        Me.lblSour.TabIndex = 1
        Me.lblSour.Text = "SOUR"
        '
        'tabOthOpt
        '
        Me.tabOthOpt.BackColor = System.Drawing.SystemColors.Control
        Me.tabOthOpt.Controls.Add(Me.grpOpt)
        Me.tabOthOpt.Location = New System.Drawing.Point(4, 22)
        Me.tabOthOpt.Name = "tabOthOpt"
        Me.tabOthOpt.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOthOpt.Size = New System.Drawing.Size(566, 329)
        Me.tabOthOpt.TabIndex = 17
        Me.tabOthOpt.Text = "Weitere Optionen"
        '
        'grpOpt
        '
        Me.grpOpt.Controls.Add(Me.lblTitlName)
        Me.grpOpt.Controls.Add(Me.cmbTitlName)
        Me.grpOpt.Controls.Add(Me.lblOptPlac)
        Me.grpOpt.Controls.Add(Me.nudOptPlac)
        Me.grpOpt.Controls.Add(Me.chkEliEmpCont)
        Me.grpOpt.Controls.Add(Me.chkSkipNoName)
        Me.grpOpt.Controls.Add(Me.chkOptPlac)
        Me.grpOpt.Controls.Add(Me.chkOptBapm)
        Me.grpOpt.Controls.Add(Me.chkOptBCDB)
        Me.grpOpt.Controls.Add(Me.pnlOptBCDB)
        Me.grpOpt.Controls.Add(Me.chkOptName)
        Me.grpOpt.Controls.Add(Me.chkOptMarr)
        Me.grpOpt.Controls.Add(Me.chkOptConc)
        Me.grpOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOpt.Location = New System.Drawing.Point(12, 8)
        Me.grpOpt.Name = "grpOpt"
        Me.grpOpt.Size = New System.Drawing.Size(542, 190)
        Me.grpOpt.TabIndex = 2
        Me.grpOpt.TabStop = False
        Me.grpOpt.Text = "weitere Optionen"
        '
        'lblTitlName
        '
        Me.lblTitlName.AutoSize = True
        Me.lblTitlName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitlName.Location = New System.Drawing.Point(309, 72)
        Me.lblTitlName.Name = "lblTitlName"
        Me.lblTitlName.Size = New System.Drawing.Size(132, 13)
        Me.lblTitlName.TabIndex = 13
        Me.lblTitlName.Text = "Ausgabe von TITL in INDI"
        '
        'cmbTitlName
        '
        Me.cmbTitlName.FormattingEnabled = True
        Me.cmbTitlName.Items.AddRange(New Object() {"Standard - TITL", "Präfix - NAME.NPFX", "Suffix - NAME.NSFX", "TITL NAME"})
        Me.cmbTitlName.Location = New System.Drawing.Point(330, 88)
        Me.cmbTitlName.Name = "cmbTitlName"
        Me.cmbTitlName.Size = New System.Drawing.Size(123, 21)
        Me.cmbTitlName.TabIndex = 12
        Me.cmbTitlName.Text = "Präfix - NAME.NPFX"
        '
        'lblOptPlac
        '
        Me.lblOptPlac.AutoSize = True
        Me.lblOptPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptPlac.Location = New System.Drawing.Point(344, 49)
        Me.lblOptPlac.Name = "lblOptPlac"
        Me.lblOptPlac.Size = New System.Drawing.Size(139, 13)
        Me.lblOptPlac.TabIndex = 11
        Me.lblOptPlac.Text = "PLAC Textteile übernehmen"
        '
        'nudOptPlac
        '
        Me.nudOptPlac.Location = New System.Drawing.Point(312, 47)
        Me.nudOptPlac.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudOptPlac.Name = "nudOptPlac"
        Me.nudOptPlac.Size = New System.Drawing.Size(30, 20)
        Me.nudOptPlac.TabIndex = 10
        Me.nudOptPlac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkEliEmpCont
        '
        Me.chkEliEmpCont.AutoSize = True
        Me.chkEliEmpCont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEliEmpCont.Location = New System.Drawing.Point(8, 100)
        Me.chkEliEmpCont.Name = "chkEliEmpCont"
        Me.chkEliEmpCont.Size = New System.Drawing.Size(151, 17)
        Me.chkEliEmpCont.TabIndex = 7
        Me.chkEliEmpCont.Text = "Entfern leere CONT Zeilen"
        '
        'chkSkipNoName
        '
        Me.chkSkipNoName.AutoSize = True
        Me.chkSkipNoName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSkipNoName.Location = New System.Drawing.Point(312, 116)
        Me.chkSkipNoName.Name = "chkSkipNoName"
        Me.chkSkipNoName.Size = New System.Drawing.Size(193, 17)
        Me.chkSkipNoName.TabIndex = 4
        Me.chkSkipNoName.Text = "überspringe Personen ohne Namen"
        '
        'chkOptPlac
        '
        Me.chkOptPlac.AutoSize = True
        Me.chkOptPlac.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOptPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOptPlac.Location = New System.Drawing.Point(312, 16)
        Me.chkOptPlac.Name = "chkOptPlac"
        Me.chkOptPlac.Size = New System.Drawing.Size(185, 30)
        Me.chkOptPlac.TabIndex = 6
        Me.chkOptPlac.Text = "entferne führende + anhängende " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Komma in PLAC"
        '
        'chkOptBapm
        '
        Me.chkOptBapm.AutoSize = True
        Me.chkOptBapm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOptBapm.Location = New System.Drawing.Point(312, 135)
        Me.chkOptBapm.Name = "chkOptBapm"
        Me.chkOptBapm.Size = New System.Drawing.Size(187, 17)
        Me.chkOptBapm.TabIndex = 6
        Me.chkOptBapm.Text = "BAPM als Taufe - zusätzl. zu CHR"
        '
        'chkOptBCDB
        '
        Me.chkOptBCDB.AutoSize = True
        Me.chkOptBCDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOptBCDB.Location = New System.Drawing.Point(8, 56)
        Me.chkOptBCDB.Name = "chkOptBCDB"
        Me.chkOptBCDB.Size = New System.Drawing.Size(106, 17)
        Me.chkOptBCDB.TabIndex = 2
        Me.chkOptBCDB.Text = "Mehrfach * ~ + ="
        '
        'pnlOptBCDB
        '
        Me.pnlOptBCDB.Controls.Add(Me.rdbOptFrst)
        Me.pnlOptBCDB.Controls.Add(Me.lblOptBCDB)
        Me.pnlOptBCDB.Controls.Add(Me.rdbOptLast)
        Me.pnlOptBCDB.Controls.Add(Me.rdbOptAll)
        Me.pnlOptBCDB.Enabled = False
        Me.pnlOptBCDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlOptBCDB.Location = New System.Drawing.Point(17, 70)
        Me.pnlOptBCDB.Name = "pnlOptBCDB"
        Me.pnlOptBCDB.Size = New System.Drawing.Size(234, 23)
        Me.pnlOptBCDB.TabIndex = 8
        '
        'rdbOptFrst
        '
        Me.rdbOptFrst.AutoSize = True
        Me.rdbOptFrst.Checked = True
        Me.rdbOptFrst.Location = New System.Drawing.Point(67, 2)
        Me.rdbOptFrst.Name = "rdbOptFrst"
        Me.rdbOptFrst.Size = New System.Drawing.Size(53, 17)
        Me.rdbOptFrst.TabIndex = 1
        Me.rdbOptFrst.TabStop = True
        Me.rdbOptFrst.Text = "erstes"
        '
        'lblOptBCDB
        '
        Me.lblOptBCDB.Location = New System.Drawing.Point(2, 4)
        Me.lblOptBCDB.Name = "lblOptBCDB"
        Me.lblOptBCDB.Size = New System.Drawing.Size(60, 13)
        Me.lblOptBCDB.TabIndex = 0
        Me.lblOptBCDB.Text = "verwende"
        Me.lblOptBCDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdbOptLast
        '
        Me.rdbOptLast.AutoSize = True
        Me.rdbOptLast.Location = New System.Drawing.Point(126, 3)
        Me.rdbOptLast.Name = "rdbOptLast"
        Me.rdbOptLast.Size = New System.Drawing.Size(55, 17)
        Me.rdbOptLast.TabIndex = 2
        Me.rdbOptLast.Text = "letztes"
        '
        'rdbOptAll
        '
        Me.rdbOptAll.AutoSize = True
        Me.rdbOptAll.Location = New System.Drawing.Point(187, 3)
        Me.rdbOptAll.Name = "rdbOptAll"
        Me.rdbOptAll.Size = New System.Drawing.Size(41, 17)
        Me.rdbOptAll.TabIndex = 3
        Me.rdbOptAll.Text = "alle"
        '
        'chkOptName
        '
        Me.chkOptName.AutoSize = True
        Me.chkOptName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOptName.Location = New System.Drawing.Point(8, 34)
        Me.chkOptName.Name = "chkOptName"
        Me.chkOptName.Size = New System.Drawing.Size(105, 17)
        Me.chkOptName.TabIndex = 1
        Me.chkOptName.Text = "Mehrfach NAME"
        '
        'chkOptMarr
        '
        Me.chkOptMarr.AutoSize = True
        Me.chkOptMarr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOptMarr.Location = New System.Drawing.Point(8, 16)
        Me.chkOptMarr.Name = "chkOptMarr"
        Me.chkOptMarr.Size = New System.Drawing.Size(129, 17)
        Me.chkOptMarr.TabIndex = 0
        Me.chkOptMarr.Text = "Mehrfach MARR/DIV"
        '
        'chkOptConc
        '
        Me.chkOptConc.AutoSize = True
        Me.chkOptConc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOptConc.Location = New System.Drawing.Point(8, 118)
        Me.chkOptConc.Name = "chkOptConc"
        Me.chkOptConc.Size = New System.Drawing.Size(135, 17)
        Me.chkOptConc.TabIndex = 8
        Me.chkOptConc.Text = "Leerzeichen vor CONC"
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(503, 449)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(72, 24)
        Me.cmdSchliessen.TabIndex = 3
        Me.cmdSchliessen.Text = "S&chließen"
        '
        'grpGedProDatei
        '
        Me.grpGedProDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGedProDatei.Controls.Add(Me.txtGedProDatei)
        Me.grpGedProDatei.Controls.Add(Me.cmdGedProSpeicher)
        Me.grpGedProDatei.Controls.Add(Me.cmdGedProLade)
        Me.grpGedProDatei.Controls.Add(Me.cmdNeu)
        Me.grpGedProDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGedProDatei.Location = New System.Drawing.Point(9, 398)
        Me.grpGedProDatei.Name = "grpGedProDatei"
        Me.grpGedProDatei.Size = New System.Drawing.Size(581, 44)
        Me.grpGedProDatei.TabIndex = 0
        Me.grpGedProDatei.TabStop = False
        Me.grpGedProDatei.Text = "GEDCOM Profildatei"
        '
        'txtGedProDatei
        '
        Me.txtGedProDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGedProDatei.Location = New System.Drawing.Point(48, 16)
        Me.txtGedProDatei.Name = "txtGedProDatei"
        Me.txtGedProDatei.ReadOnly = True
        Me.txtGedProDatei.Size = New System.Drawing.Size(446, 20)
        Me.txtGedProDatei.TabIndex = 3
        Me.txtGedProDatei.TabStop = False
        Me.txtGedProDatei.WordWrap = False
        '
        'cmdGedProSpeicher
        '
        Me.cmdGedProSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGedProSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdGedProSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGedProSpeicher.Image = Global.OFB_GedcomProfil.My.Resources.Resources.save
        Me.cmdGedProSpeicher.Location = New System.Drawing.Point(546, 13)
        Me.cmdGedProSpeicher.Name = "cmdGedProSpeicher"
        Me.cmdGedProSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdGedProSpeicher.TabIndex = 1
        '
        'cmdGedProLade
        '
        Me.cmdGedProLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGedProLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdGedProLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGedProLade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedProLade.Image = Global.OFB_GedcomProfil.My.Resources.Resources.open
        Me.cmdGedProLade.Location = New System.Drawing.Point(510, 13)
        Me.cmdGedProLade.Name = "cmdGedProLade"
        Me.cmdGedProLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGedProLade.TabIndex = 0
        '
        'cmdNeu
        '
        Me.cmdNeu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNeu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNeu.Image = Global.OFB_GedcomProfil.My.Resources.Resources.new1
        Me.cmdNeu.Location = New System.Drawing.Point(12, 14)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(23, 24)
        Me.cmdNeu.TabIndex = 2
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(479, 476)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(112, 16)
        Me.lblVersion.TabIndex = 45
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(8, 476)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 46
        Me.lblCopyR.Text = "©  Mitavik Obderia,  2005-2023"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 494)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(599, 22)
        Me.StatusStrip1.TabIndex = 47
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(0, 17)
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 400
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 100
        Me.ToolTip2.ReshowDelay = 80
        '
        'tabBase
        '
        Me.tabBase.Controls.Add(Me.tabMain)
        Me.tabBase.Controls.Add(Me.tabSpezDef1)
        Me.tabBase.Controls.Add(Me.tabSpezDef2)
        Me.tabBase.Controls.Add(Me.tabSpezDef3)
        Me.tabBase.Location = New System.Drawing.Point(8, 8)
    End Sub

End Class
