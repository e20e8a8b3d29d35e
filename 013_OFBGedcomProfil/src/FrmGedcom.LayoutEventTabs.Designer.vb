Partial Class FrmGedcom
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.lblDsSp4.Size = New System.Drawing.Size(44, 13)
        Me.lblDsSp4.TabIndex = 5
        Me.lblDsSp4.Text = "2 TYPE"
        '
        'lstDsSp4
        '
        Me.lstDsSp4.BackColor = System.Drawing.SystemColors.Control
        Me.lstDsSp4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDsSp4.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN ", "", "", "2 PLAC  x"})
        Me.lstDsSp4.Location = New System.Drawing.Point(8, 20)
        Me.lstDsSp4.Name = "lstDsSp4"
        Me.lstDsSp4.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstDsSp4.Size = New System.Drawing.Size(145, 65)
        Me.lstDsSp4.TabIndex = 3
        Me.lstDsSp4.TabStop = False
        '
        'grpDsSp3
        '
        Me.grpDsSp3.Controls.Add(Me.txtDsSp3)
        Me.grpDsSp3.Controls.Add(Me.lblDsS3)
        Me.grpDsSp3.Controls.Add(Me.lstDsSp3)
        Me.grpDsSp3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSp3.Location = New System.Drawing.Point(376, 8)
        Me.grpDsSp3.Name = "grpDsSp3"
        Me.grpDsSp3.Size = New System.Drawing.Size(164, 80)
        Me.grpDsSp3.TabIndex = 27
        Me.grpDsSp3.TabStop = False
        Me.grpDsSp3.Text = "Benutzer Merkmal 2"
        '
        'txtDsSp3
        '
        Me.txtDsSp3.Location = New System.Drawing.Point(52, 49)
        Me.txtDsSp3.Name = "txtDsSp3"
        Me.txtDsSp3.Size = New System.Drawing.Size(94, 20)
        Me.txtDsSp3.TabIndex = 0
        Me.txtDsSp3.Text = "_PPROT"
        '
        'lblDsS3
        '
        Me.lblDsS3.AutoSize = True
        Me.lblDsS3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsS3.Location = New System.Drawing.Point(8, 52)
        Me.lblDsS3.Name = "lblDsS3"
        Me.lblDsS3.Size = New System.Drawing.Size(44, 13)
        Me.lblDsS3.TabIndex = 5
        Me.lblDsS3.Text = "2 TYPE"
        '
        'lstDsSp3
        '
        Me.lstDsSp3.BackColor = System.Drawing.SystemColors.Control
        Me.lstDsSp3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDsSp3.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN  x"})
        Me.lstDsSp3.Location = New System.Drawing.Point(8, 20)
        Me.lstDsSp3.Name = "lstDsSp3"
        Me.lstDsSp3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstDsSp3.Size = New System.Drawing.Size(139, 26)
        Me.lstDsSp3.TabIndex = 3
        Me.lstDsSp3.TabStop = False
        '
        'grpDsSp1
        '
        Me.grpDsSp1.Controls.Add(Me.lblDsSp12)
        Me.grpDsSp1.Controls.Add(Me.lblDsSp11)
        Me.grpDsSp1.Controls.Add(Me.txtDsSp1)
        Me.grpDsSp1.Controls.Add(Me.lstDsSp1)
        Me.grpDsSp1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSp1.Location = New System.Drawing.Point(16, 8)
        Me.grpDsSp1.Name = "grpDsSp1"
        Me.grpDsSp1.Size = New System.Drawing.Size(164, 80)
        Me.grpDsSp1.TabIndex = 26
        Me.grpDsSp1.TabStop = False
        Me.grpDsSp1.Text = "Benutzer Tag"
        '
        'lblDsSp12
        '
        Me.lblDsSp12.AutoSize = True
        Me.lblDsSp12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSp12.Location = New System.Drawing.Point(116, 39)
        Me.lblDsSp12.Name = "lblDsSp12"
        Me.lblDsSp12.Size = New System.Drawing.Size(12, 13)
        Me.lblDsSp12.TabIndex = 6
        Me.lblDsSp12.Text = "x"
        '
        'lblDsSp11
        '
        Me.lblDsSp11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSp11.Location = New System.Drawing.Point(7, 39)
        Me.lblDsSp11.Name = "lblDsSp11"
        Me.lblDsSp11.Size = New System.Drawing.Size(8, 16)
        Me.lblDsSp11.TabIndex = 5
        Me.lblDsSp11.Text = "1"
        '
        'txtDsSp1
        '
        Me.txtDsSp1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDsSp1.Location = New System.Drawing.Point(21, 36)
        Me.txtDsSp1.Name = "txtDsSp1"
        Me.txtDsSp1.Size = New System.Drawing.Size(91, 20)
        Me.txtDsSp1.TabIndex = 0
        Me.txtDsSp1.Text = "_PPROT"
        '
        'lstDsSp1
        '
        Me.lstDsSp1.BackColor = System.Drawing.SystemColors.Control
        Me.lstDsSp1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDsSp1.Items.AddRange(New Object() {"0 @I12@ INDI"})
        Me.lstDsSp1.Location = New System.Drawing.Point(8, 20)
        Me.lstDsSp1.Name = "lstDsSp1"
        Me.lstDsSp1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstDsSp1.Size = New System.Drawing.Size(142, 39)
        Me.lstDsSp1.TabIndex = 3
        Me.lstDsSp1.TabStop = False
        '
        'grpDsSp5
        '
        Me.grpDsSp5.Controls.Add(Me.txtDsSp5)
        Me.grpDsSp5.Controls.Add(Me.lblDsSp5)
        Me.grpDsSp5.Controls.Add(Me.txtDsSp51)
        Me.grpDsSp5.Controls.Add(Me.lstDsSp5)
        Me.grpDsSp5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSp5.Location = New System.Drawing.Point(376, 90)
        Me.grpDsSp5.Name = "grpDsSp5"
        Me.grpDsSp5.Size = New System.Drawing.Size(164, 96)
        Me.grpDsSp5.TabIndex = 25
        Me.grpDsSp5.TabStop = False
        Me.grpDsSp5.Text = "Benutzer Tag + Merkmal"
        '
        'txtDsSp5
        '
        Me.txtDsSp5.Location = New System.Drawing.Point(54, 56)
        Me.txtDsSp5.Name = "txtDsSp5"
        Me.txtDsSp5.Size = New System.Drawing.Size(94, 20)
        Me.txtDsSp5.TabIndex = 6
        Me.txtDsSp5.Text = "_PPROT"
        '
        'lblDsSp5
        '
        Me.lblDsSp5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSp5.Location = New System.Drawing.Point(7, 39)
        Me.lblDsSp5.Name = "lblDsSp5"
        Me.lblDsSp5.Size = New System.Drawing.Size(8, 16)
        Me.lblDsSp5.TabIndex = 5
        Me.lblDsSp5.Text = "1"
        '
        'txtDsSp51
        '
        Me.txtDsSp51.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDsSp51.Location = New System.Drawing.Point(21, 36)
        Me.txtDsSp51.Name = "txtDsSp51"
        Me.txtDsSp51.Size = New System.Drawing.Size(93, 20)
        Me.txtDsSp51.TabIndex = 0
        Me.txtDsSp51.Text = "_DIVERSES"
        '
        'lstDsSp5
        '
        Me.lstDsSp5.BackColor = System.Drawing.SystemColors.Control
        Me.lstDsSp5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDsSp5.Items.AddRange(New Object() {"0 @I12@ INDI", "", "", "2 T I TL", "2 NOTE  x"})
        Me.lstDsSp5.Location = New System.Drawing.Point(8, 20)
        Me.lstDsSp5.Name = "lstDsSp5"
        Me.lstDsSp5.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstDsSp5.Size = New System.Drawing.Size(152, 65)
        Me.lstDsSp5.TabIndex = 3
        Me.lstDsSp5.TabStop = False
        '
        'tabSpezGrup
        '
        Me.tabSpezGrup.BackColor = System.Drawing.SystemColors.Control
        Me.tabSpezGrup.Controls.Add(Me.grpSoPer)
        Me.tabSpezGrup.Location = New System.Drawing.Point(4, 22)
        Me.tabSpezGrup.Name = "tabSpezGrup"
        Me.tabSpezGrup.Size = New System.Drawing.Size(566, 329)
        Me.tabSpezGrup.TabIndex = 8
        Me.tabSpezGrup.Text = "Spez Gruppe"
        '
        'grpSoPer
        '
        Me.grpSoPer.Controls.Add(Me.grpSoPerDesc)
        Me.grpSoPer.Controls.Add(Me.grpSoPerDat)
        Me.grpSoPer.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSoPer.Location = New System.Drawing.Point(12, 8)
        Me.grpSoPer.Name = "grpSoPer"
        Me.grpSoPer.Size = New System.Drawing.Size(542, 311)
        Me.grpSoPer.TabIndex = 0
        Me.grpSoPer.TabStop = False
        Me.grpSoPer.Text = "Personendaten + Partnerschafts-/Ehedaten"
        '
        'grpSoPerDesc
        '
        Me.grpSoPerDesc.Controls.Add(Me.lblSoPerRmrk7)
        Me.grpSoPerDesc.Controls.Add(Me.lblSoPerRmrk6)
        Me.grpSoPerDesc.Controls.Add(Me.lblSoPer21)
        Me.grpSoPerDesc.Controls.Add(Me.lstSoPer1)
        Me.grpSoPerDesc.Controls.Add(Me.lstSoPer2)
        Me.grpSoPerDesc.Controls.Add(Me.lblSoPer22)
        Me.grpSoPerDesc.Controls.Add(Me.lblSoPerRmrk1)
        Me.grpSoPerDesc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSoPerDesc.Location = New System.Drawing.Point(10, 16)
        Me.grpSoPerDesc.Name = "grpSoPerDesc"
        Me.grpSoPerDesc.Size = New System.Drawing.Size(192, 284)
        Me.grpSoPerDesc.TabIndex = 17
        Me.grpSoPerDesc.TabStop = False
        Me.grpSoPerDesc.Text = "Beschreibung"
        '
        'lblSoPerRmrk7
        '
        Me.lblSoPerRmrk7.AutoSize = True
        Me.lblSoPerRmrk7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoPerRmrk7.Location = New System.Drawing.Point(8, 252)
        Me.lblSoPerRmrk7.Name = "lblSoPerRmrk7"
        Me.lblSoPerRmrk7.Size = New System.Drawing.Size(119, 13)
        Me.lblSoPerRmrk7.TabIndex = 24
        Me.lblSoPerRmrk7.Text = "für FAM gleiche Formen"
        '
        'lblSoPerRmrk6
        '
        Me.lblSoPerRmrk6.AutoSize = True
        Me.lblSoPerRmrk6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoPerRmrk6.Location = New System.Drawing.Point(6, 168)
        Me.lblSoPerRmrk6.Name = "lblSoPerRmrk6"
        Me.lblSoPerRmrk6.Size = New System.Drawing.Size(132, 13)
        Me.lblSoPerRmrk6.TabIndex = 0
        Me.lblSoPerRmrk6.Text = "Ausgabeform = ""Titel: xxx"""
        '
        'lblSoPer21
        '
        Me.lblSoPer21.AutoSize = True
        Me.lblSoPer21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoPer21.Location = New System.Drawing.Point(8, 190)
        Me.lblSoPer21.Name = "lblSoPer21"
        Me.lblSoPer21.Size = New System.Drawing.Size(42, 13)
        Me.lblSoPer21.TabIndex = 9
        Me.lblSoPer21.Text = "Form 1:"
        '
        'lstSoPer1
        '
        Me.lstSoPer1.BackColor = System.Drawing.SystemColors.Control
        Me.lstSoPer1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstSoPer1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstSoPer1.Items.AddRange(New Object() {"0 @I12@ INDI", "1 TAG_1  xxx"})
        Me.lstSoPer1.Location = New System.Drawing.Point(8, 206)
        Me.lstSoPer1.Name = "lstSoPer1"
        Me.lstSoPer1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstSoPer1.Size = New System.Drawing.Size(80, 39)
        Me.lstSoPer1.TabIndex = 0
        Me.lstSoPer1.TabStop = False
        '
        'lstSoPer2
        '
        Me.lstSoPer2.BackColor = System.Drawing.SystemColors.Control
        Me.lstSoPer2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstSoPer2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstSoPer2.Items.AddRange(New Object() {"0 @I12@ INDI", "1 TAG_1", "2 TAG_2  xxx"})
        Me.lstSoPer2.Location = New System.Drawing.Point(104, 206)
        Me.lstSoPer2.Name = "lstSoPer2"
        Me.lstSoPer2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstSoPer2.Size = New System.Drawing.Size(80, 39)
        Me.lstSoPer2.TabIndex = 3
        Me.lstSoPer2.TabStop = False
        '
        'lblSoPer22
        '
        Me.lblSoPer22.AutoSize = True
        Me.lblSoPer22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoPer22.Location = New System.Drawing.Point(104, 190)
        Me.lblSoPer22.Name = "lblSoPer22"
        Me.lblSoPer22.Size = New System.Drawing.Size(42, 13)
        Me.lblSoPer22.TabIndex = 1
        Me.lblSoPer22.Text = "Form 2:"
        '
        'lblSoPerRmrk1
        '
        Me.lblSoPerRmrk1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoPerRmrk1.Location = New System.Drawing.Point(6, 16)
        Me.lblSoPerRmrk1.Name = "lblSoPerRmrk1"
        Me.lblSoPerRmrk1.Size = New System.Drawing.Size(184, 152)
        Me.lblSoPerRmrk1.TabIndex = 18
        Me.lblSoPerRmrk1.Text = "Wahl der Gruppe INDI u/o FAM, danach für jede gewählte Gruppe ..."
        '
        'grpSoPerDat
        '
        Me.grpSoPerDat.Controls.Add(Me.cmdLoeSg)
        Me.grpSoPerDat.Controls.Add(Me.chkEhe5)
        Me.grpSoPerDat.Controls.Add(Me.chkEhe6)
        Me.grpSoPerDat.Controls.Add(Me.chkEhe7)
        Me.grpSoPerDat.Controls.Add(Me.chkEhe8)
        Me.grpSoPerDat.Controls.Add(Me.chkPer5)
        Me.grpSoPerDat.Controls.Add(Me.chkPer8)
        Me.grpSoPerDat.Controls.Add(Me.chkPer7)
        Me.grpSoPerDat.Controls.Add(Me.chkPer6)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp53)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp52)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp51)
        Me.grpSoPerDat.Controls.Add(Me.chkEhe1)
        Me.grpSoPerDat.Controls.Add(Me.chkEhe2)
        Me.grpSoPerDat.Controls.Add(Me.chkEhe3)
        Me.grpSoPerDat.Controls.Add(Me.chkEhe4)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp63)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp61)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp62)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp73)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp71)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp72)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp83)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp81)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp82)
        Me.grpSoPerDat.Controls.Add(Me.lblSpGpF)
        Me.grpSoPerDat.Controls.Add(Me.lblSpGpI)
        Me.grpSoPerDat.Controls.Add(Me.lblSpGpT1)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp13)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp12)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp11)
        Me.grpSoPerDat.Controls.Add(Me.chkPer1)
        Me.grpSoPerDat.Controls.Add(Me.lblSpGpNam)
        Me.grpSoPerDat.Controls.Add(Me.lblSpGpT2)
        Me.grpSoPerDat.Controls.Add(Me.chkPer4)
        Me.grpSoPerDat.Controls.Add(Me.chkPer3)
        Me.grpSoPerDat.Controls.Add(Me.chkPer2)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp23)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp21)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp22)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp33)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp31)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp32)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp43)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp41)
        Me.grpSoPerDat.Controls.Add(Me.txtSpGp42)
        Me.grpSoPerDat.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSoPerDat.Location = New System.Drawing.Point(210, 16)
        Me.grpSoPerDat.Name = "grpSoPerDat"
        Me.grpSoPerDat.Size = New System.Drawing.Size(322, 232)
        Me.grpSoPerDat.TabIndex = 0
        Me.grpSoPerDat.TabStop = False
        Me.grpSoPerDat.Text = "Dateneingabe"
        '
        'cmdLoeSg
        '
        Me.cmdLoeSg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLoeSg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoeSg.Image = My.Resources.Resources.xk
        Me.cmdLoeSg.Location = New System.Drawing.Point(295, 10)
        Me.cmdLoeSg.Name = "cmdLoeSg"
        Me.cmdLoeSg.Size = New System.Drawing.Size(17, 19)
        Me.cmdLoeSg.TabIndex = 41
        '
        'chkEhe5
        '
        Me.chkEhe5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEhe5.Location = New System.Drawing.Point(40, 130)
        Me.chkEhe5.Name = "chkEhe5"
        Me.chkEhe5.Size = New System.Drawing.Size(16, 16)
        Me.chkEhe5.TabIndex = 20
        '
        'chkEhe6
        '
        Me.chkEhe6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEhe6.Location = New System.Drawing.Point(40, 154)
        Me.chkEhe6.Name = "chkEhe6"
        Me.chkEhe6.Size = New System.Drawing.Size(16, 16)
        Me.chkEhe6.TabIndex = 24
        '
        'chkEhe7
        '
        Me.chkEhe7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEhe7.Location = New System.Drawing.Point(40, 178)
        Me.chkEhe7.Name = "chkEhe7"
        Me.chkEhe7.Size = New System.Drawing.Size(16, 16)
        Me.chkEhe7.TabIndex = 29
        '
        'chkEhe8
        '
        Me.chkEhe8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEhe8.Location = New System.Drawing.Point(40, 202)
        Me.chkEhe8.Name = "chkEhe8"
        Me.chkEhe8.Size = New System.Drawing.Size(16, 16)
        Me.chkEhe8.TabIndex = 34
        '
        'chkPer5
        '
        Me.chkPer5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPer5.Location = New System.Drawing.Point(12, 130)
        Me.chkPer5.Name = "chkPer5"
        Me.chkPer5.Size = New System.Drawing.Size(16, 16)
        Me.chkPer5.TabIndex = 19
        '
        'chkPer8
        '
        Me.chkPer8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPer8.Location = New System.Drawing.Point(12, 202)
        Me.chkPer8.Name = "chkPer8"
        Me.chkPer8.Size = New System.Drawing.Size(16, 16)
        Me.chkPer8.TabIndex = 33
        '
        'chkPer7
        '
        Me.chkPer7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPer7.Location = New System.Drawing.Point(12, 178)
        Me.chkPer7.Name = "chkPer7"
        Me.chkPer7.Size = New System.Drawing.Size(16, 16)
        Me.chkPer7.TabIndex = 28
        '
        'chkPer6
        '
        Me.chkPer6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPer6.Location = New System.Drawing.Point(12, 154)
        Me.chkPer6.Name = "chkPer6"
        Me.chkPer6.Size = New System.Drawing.Size(16, 16)
        Me.chkPer6.TabIndex = 23
        '
        'txtSpGp53
        '
        Me.txtSpGp53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp53.Location = New System.Drawing.Point(184, 128)
        Me.txtSpGp53.Name = "txtSpGp53"
        Me.txtSpGp53.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSpGp53.Size = New System.Drawing.Size(126, 20)
        Me.txtSpGp53.TabIndex = 22
        '
        'txtSpGp52
        '
        Me.txtSpGp52.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp52.Location = New System.Drawing.Point(124, 128)
        Me.txtSpGp52.Name = "txtSpGp52"
        Me.txtSpGp52.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp52.TabIndex = 21
        '
        'txtSpGp51
        '
        Me.txtSpGp51.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp51.Location = New System.Drawing.Point(64, 128)
        Me.txtSpGp51.Name = "txtSpGp51"
        Me.txtSpGp51.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp51.TabIndex = 27
        '
        'chkEhe1
        '
        Me.chkEhe1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEhe1.Location = New System.Drawing.Point(40, 34)
        Me.chkEhe1.Name = "chkEhe1"
        Me.chkEhe1.Size = New System.Drawing.Size(16, 16)
        Me.chkEhe1.TabIndex = 1
        '
        'chkEhe2
        '
        Me.chkEhe2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEhe2.Location = New System.Drawing.Point(40, 58)
        Me.chkEhe2.Name = "chkEhe2"
        Me.chkEhe2.Size = New System.Drawing.Size(16, 16)
        Me.chkEhe2.TabIndex = 5
        '
        'chkEhe3
        '
        Me.chkEhe3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEhe3.Location = New System.Drawing.Point(40, 82)
        Me.chkEhe3.Name = "chkEhe3"
        Me.chkEhe3.Size = New System.Drawing.Size(16, 16)
        Me.chkEhe3.TabIndex = 10
        '
        'chkEhe4
        '
        Me.chkEhe4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEhe4.Location = New System.Drawing.Point(40, 106)
        Me.chkEhe4.Name = "chkEhe4"
        Me.chkEhe4.Size = New System.Drawing.Size(16, 16)
        Me.chkEhe4.TabIndex = 15
        '
        'txtSpGp63
        '
        Me.txtSpGp63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp63.Location = New System.Drawing.Point(184, 152)
        Me.txtSpGp63.Name = "txtSpGp63"
        Me.txtSpGp63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSpGp63.Size = New System.Drawing.Size(126, 20)
        Me.txtSpGp63.TabIndex = 27
        '
        'txtSpGp61
        '
        Me.txtSpGp61.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp61.Location = New System.Drawing.Point(64, 152)
        Me.txtSpGp61.Name = "txtSpGp61"
        Me.txtSpGp61.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp61.TabIndex = 25
        '
        'txtSpGp62
        '
        Me.txtSpGp62.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp62.Location = New System.Drawing.Point(124, 152)
        Me.txtSpGp62.Name = "txtSpGp62"
        Me.txtSpGp62.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp62.TabIndex = 26
        '
        'txtSpGp73
        '
        Me.txtSpGp73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp73.Location = New System.Drawing.Point(184, 176)
        Me.txtSpGp73.Name = "txtSpGp73"
        Me.txtSpGp73.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSpGp73.Size = New System.Drawing.Size(126, 20)
        Me.txtSpGp73.TabIndex = 32
        '
        'txtSpGp71
        '
        Me.txtSpGp71.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp71.Location = New System.Drawing.Point(64, 176)
        Me.txtSpGp71.Name = "txtSpGp71"
        Me.txtSpGp71.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp71.TabIndex = 30
        '
        'txtSpGp72
        '
        Me.txtSpGp72.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp72.Location = New System.Drawing.Point(124, 176)
        Me.txtSpGp72.Name = "txtSpGp72"
        Me.txtSpGp72.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp72.TabIndex = 31
        '
        'txtSpGp83
        '
        Me.txtSpGp83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp83.Location = New System.Drawing.Point(184, 200)
        Me.txtSpGp83.Name = "txtSpGp83"
        Me.txtSpGp83.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSpGp83.Size = New System.Drawing.Size(126, 20)
        Me.txtSpGp83.TabIndex = 37
        '
        'txtSpGp81
        '
        Me.txtSpGp81.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp81.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp81.Location = New System.Drawing.Point(64, 200)
        Me.txtSpGp81.Name = "txtSpGp81"
        Me.txtSpGp81.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp81.TabIndex = 35
        '
        'txtSpGp82
        '
        Me.txtSpGp82.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp82.Location = New System.Drawing.Point(124, 200)
        Me.txtSpGp82.Name = "txtSpGp82"
        Me.txtSpGp82.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp82.TabIndex = 36
        '
        'lblSpGpF
        '
        Me.lblSpGpF.AutoSize = True
        Me.lblSpGpF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpGpF.Location = New System.Drawing.Point(32, 16)
        Me.lblSpGpF.Name = "lblSpGpF"
        Me.lblSpGpF.Size = New System.Drawing.Size(29, 13)
        Me.lblSpGpF.TabIndex = 1
        Me.lblSpGpF.Text = "FAM"
        '
        'lblSpGpI
        '
        Me.lblSpGpI.AutoSize = True
        Me.lblSpGpI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpGpI.Location = New System.Drawing.Point(6, 16)
        Me.lblSpGpI.Name = "lblSpGpI"
        Me.lblSpGpI.Size = New System.Drawing.Size(26, 13)
        Me.lblSpGpI.TabIndex = 0
        Me.lblSpGpI.Text = "IND"
        '
        'lblSpGpT1
        '
        Me.lblSpGpT1.AutoSize = True
        Me.lblSpGpT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpGpT1.Location = New System.Drawing.Point(64, 16)
        Me.lblSpGpT1.Name = "lblSpGpT1"
        Me.lblSpGpT1.Size = New System.Drawing.Size(41, 13)
        Me.lblSpGpT1.TabIndex = 2
        Me.lblSpGpT1.Text = "TAG_1"
        '
        'txtSpGp13
        '
        Me.txtSpGp13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp13.Location = New System.Drawing.Point(184, 32)
        Me.txtSpGp13.Name = "txtSpGp13"
        Me.txtSpGp13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSpGp13.Size = New System.Drawing.Size(126, 20)
        Me.txtSpGp13.TabIndex = 3
        '
        'txtSpGp12
        '
        Me.txtSpGp12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp12.Location = New System.Drawing.Point(124, 32)
        Me.txtSpGp12.Name = "txtSpGp12"
        Me.txtSpGp12.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp12.TabIndex = 2
        '
        'txtSpGp11
        '
        Me.txtSpGp11.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp11.Location = New System.Drawing.Point(64, 32)
        Me.txtSpGp11.Name = "txtSpGp11"
        Me.txtSpGp11.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp11.TabIndex = 7
        '
        'chkPer1
        '
        Me.chkPer1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPer1.Location = New System.Drawing.Point(12, 34)
        Me.chkPer1.Name = "chkPer1"
        Me.chkPer1.Size = New System.Drawing.Size(16, 16)
        Me.chkPer1.TabIndex = 0
        '
        'lblSpGpNam
        '
        Me.lblSpGpNam.AutoSize = True
        Me.lblSpGpNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpGpNam.Location = New System.Drawing.Point(184, 16)
        Me.lblSpGpNam.Name = "lblSpGpNam"
        Me.lblSpGpNam.Size = New System.Drawing.Size(62, 13)
        Me.lblSpGpNam.TabIndex = 4
        Me.lblSpGpNam.Text = "Benennung"
        '
        'lblSpGpT2
        '
        Me.lblSpGpT2.AutoSize = True
        Me.lblSpGpT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpGpT2.Location = New System.Drawing.Point(124, 16)
        Me.lblSpGpT2.Name = "lblSpGpT2"
        Me.lblSpGpT2.Size = New System.Drawing.Size(41, 13)
        Me.lblSpGpT2.TabIndex = 3
        Me.lblSpGpT2.Text = "TAG_2"
        '
        'chkPer4
        '
        Me.chkPer4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPer4.Location = New System.Drawing.Point(12, 106)
        Me.chkPer4.Name = "chkPer4"
        Me.chkPer4.Size = New System.Drawing.Size(16, 16)
        Me.chkPer4.TabIndex = 14
        '
        'chkPer3
        '
        Me.chkPer3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPer3.Location = New System.Drawing.Point(12, 82)
        Me.chkPer3.Name = "chkPer3"
        Me.chkPer3.Size = New System.Drawing.Size(16, 16)
        Me.chkPer3.TabIndex = 9
        '
        'chkPer2
        '
        Me.chkPer2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPer2.Location = New System.Drawing.Point(12, 58)
        Me.chkPer2.Name = "chkPer2"
        Me.chkPer2.Size = New System.Drawing.Size(16, 16)
        Me.chkPer2.TabIndex = 4
        '
        'txtSpGp23
        '
        Me.txtSpGp23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp23.Location = New System.Drawing.Point(184, 56)
        Me.txtSpGp23.Name = "txtSpGp23"
        Me.txtSpGp23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSpGp23.Size = New System.Drawing.Size(126, 20)
        Me.txtSpGp23.TabIndex = 8
        '
        'txtSpGp21
        '
        Me.txtSpGp21.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp21.Location = New System.Drawing.Point(64, 56)
        Me.txtSpGp21.Name = "txtSpGp21"
        Me.txtSpGp21.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp21.TabIndex = 6
        '
        'txtSpGp22
        '
        Me.txtSpGp22.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp22.Location = New System.Drawing.Point(124, 56)
        Me.txtSpGp22.Name = "txtSpGp22"
        Me.txtSpGp22.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp22.TabIndex = 7
        '
        'txtSpGp33
        '
        Me.txtSpGp33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp33.Location = New System.Drawing.Point(184, 80)
        Me.txtSpGp33.Name = "txtSpGp33"
        Me.txtSpGp33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSpGp33.Size = New System.Drawing.Size(126, 20)
        Me.txtSpGp33.TabIndex = 13
        '
        'txtSpGp31
        '
        Me.txtSpGp31.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp31.Location = New System.Drawing.Point(64, 80)
        Me.txtSpGp31.Name = "txtSpGp31"
        Me.txtSpGp31.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp31.TabIndex = 11
        '
        'txtSpGp32
        '
        Me.txtSpGp32.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp32.Location = New System.Drawing.Point(124, 80)
        Me.txtSpGp32.Name = "txtSpGp32"
        Me.txtSpGp32.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp32.TabIndex = 12
        '
        'txtSpGp43
        '
        Me.txtSpGp43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp43.Location = New System.Drawing.Point(184, 104)
        Me.txtSpGp43.Name = "txtSpGp43"
        Me.txtSpGp43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSpGp43.Size = New System.Drawing.Size(126, 20)
        Me.txtSpGp43.TabIndex = 18
        '
        'txtSpGp41
        '
        Me.txtSpGp41.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp41.Location = New System.Drawing.Point(64, 104)
        Me.txtSpGp41.Name = "txtSpGp41"
        Me.txtSpGp41.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp41.TabIndex = 16
        '
        'txtSpGp42
        '
        Me.txtSpGp42.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpGp42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpGp42.Location = New System.Drawing.Point(124, 104)
        Me.txtSpGp42.Name = "txtSpGp42"
        Me.txtSpGp42.Size = New System.Drawing.Size(52, 20)
        Me.txtSpGp42.TabIndex = 17
        '
        'tabIndi
        '
        Me.tabIndi.BackColor = System.Drawing.SystemColors.Control
        Me.tabIndi.Controls.Add(Me.grpIexpl)
        Me.tabIndi.Controls.Add(Me.grpIeven)
        Me.tabIndi.Controls.Add(Me.grpIattr)
        Me.tabIndi.Location = New System.Drawing.Point(4, 22)
        Me.tabIndi.Name = "tabIndi"
        Me.tabIndi.Size = New System.Drawing.Size(566, 329)
        Me.tabIndi.TabIndex = 9
        Me.tabIndi.Text = "INDI Gruppen"
        '
        'grpIexpl
        '
        Me.grpIexpl.Controls.Add(Me.lstIexpl)
        Me.grpIexpl.Controls.Add(Me.lblIexpl2)
        Me.grpIexpl.Controls.Add(Me.lblIexpl1)
        Me.grpIexpl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpIexpl.Location = New System.Drawing.Point(342, 8)
        Me.grpIexpl.Name = "grpIexpl"
        Me.grpIexpl.Size = New System.Drawing.Size(212, 309)
        Me.grpIexpl.TabIndex = 20
        Me.grpIexpl.TabStop = False
        Me.grpIexpl.Text = "Erklärung"
        '
        'lstIexpl
        '
        Me.lstIexpl.BackColor = System.Drawing.SystemColors.Control
        Me.lstIexpl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstIexpl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstIexpl.Items.AddRange(New Object() {"0 @I12@ INDI", "1 tag", "2 TYPE xxx", "2 DATE xxx", "2 PLAC xxx", "2 AGNC xxx", "2 AGE xxx", "2 SOUR xxx", "2 NOTE xxx", "2 OBJE xxx"})
        Me.lstIexpl.Location = New System.Drawing.Point(8, 72)
        Me.lstIexpl.Name = "lstIexpl"
        Me.lstIexpl.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstIexpl.Size = New System.Drawing.Size(88, 130)
        Me.lstIexpl.TabIndex = 2
        Me.lstIexpl.TabStop = False
        '
        'lblIexpl2
        '
        Me.lblIexpl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIexpl2.Location = New System.Drawing.Point(8, 212)
        Me.lblIexpl2.Name = "lblIexpl2"
        Me.lblIexpl2.Size = New System.Drawing.Size(196, 36)
        Me.lblIexpl2.TabIndex = 1
        Me.lblIexpl2.Text = "Eine weitere Verarbeitung findet nicht statt"
        '
        'lblIexpl1
        '
        Me.lblIexpl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIexpl1.Location = New System.Drawing.Point(8, 16)
        Me.lblIexpl1.Name = "lblIexpl1"
        Me.lblIexpl1.Size = New System.Drawing.Size(196, 52)
        Me.lblIexpl1.TabIndex = 0
        Me.lblIexpl1.Text = "Die ausgewählten Tags werden als Stufe 1-Tags verarbeitet und folgende Unter-Tags" &
    " als Stufe 2-Tags, sofern vorhanden:"
        '
        'grpIeven
        '
        Me.grpIeven.Controls.Add(Me.lblIevenSel)
        Me.grpIeven.Controls.Add(Me.lblIevenAva)
        Me.grpIeven.Controls.Add(Me.cmdIeven4)
        Me.grpIeven.Controls.Add(Me.cmdIeven3)
        Me.grpIeven.Controls.Add(Me.cmdIeven2)
        Me.grpIeven.Controls.Add(Me.cmdIeven1)
        Me.grpIeven.Controls.Add(Me.lstIevenSel)
        Me.grpIeven.Controls.Add(Me.lstIevenAva)
        Me.grpIeven.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpIeven.Location = New System.Drawing.Point(12, 165)
        Me.grpIeven.Name = "grpIeven"
        Me.grpIeven.Size = New System.Drawing.Size(320, 152)
        Me.grpIeven.TabIndex = 19
        Me.grpIeven.TabStop = False
        Me.grpIeven.Text = "INDI - Ereignis Struktur"
        '
        'lblIevenSel
        '
        Me.lblIevenSel.AutoSize = True
        Me.lblIevenSel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIevenSel.Location = New System.Drawing.Point(176, 16)
        Me.lblIevenSel.Name = "lblIevenSel"
        Me.lblIevenSel.Size = New System.Drawing.Size(94, 13)
        Me.lblIevenSel.TabIndex = 9
        Me.lblIevenSel.Text = "ausgewählte Tags"
        '
        'lblIevenAva
        '
        Me.lblIevenAva.AutoSize = True
        Me.lblIevenAva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIevenAva.Location = New System.Drawing.Point(12, 16)
        Me.lblIevenAva.Name = "lblIevenAva"
        Me.lblIevenAva.Size = New System.Drawing.Size(85, 13)
        Me.lblIevenAva.TabIndex = 8
        Me.lblIevenAva.Text = "verfügbare Tags"
        '
        'cmdIeven4
        '
        Me.cmdIeven4.Image = My.Resources.Resources.l2
        Me.cmdIeven4.Location = New System.Drawing.Point(151, 112)
        Me.cmdIeven4.Name = "cmdIeven4"
        Me.cmdIeven4.Size = New System.Drawing.Size(20, 16)
        Me.cmdIeven4.TabIndex = 3
        '
        'cmdIeven3
        '
        Me.cmdIeven3.Image = My.Resources.Resources.l1
        Me.cmdIeven3.Location = New System.Drawing.Point(151, 88)
        Me.cmdIeven3.Name = "cmdIeven3"
        Me.cmdIeven3.Size = New System.Drawing.Size(20, 16)
        Me.cmdIeven3.TabIndex = 2
        '
        'cmdIeven2
        '
        Me.cmdIeven2.Image = My.Resources.Resources.r1
        Me.cmdIeven2.Location = New System.Drawing.Point(151, 64)
        Me.cmdIeven2.Name = "cmdIeven2"
        Me.cmdIeven2.Size = New System.Drawing.Size(20, 16)
        Me.cmdIeven2.TabIndex = 1
        '
        'cmdIeven1
        '
        Me.cmdIeven1.Image = My.Resources.Resources.r2
        Me.cmdIeven1.Location = New System.Drawing.Point(151, 40)
        Me.cmdIeven1.Name = "cmdIeven1"
        Me.cmdIeven1.Size = New System.Drawing.Size(20, 16)
        Me.cmdIeven1.TabIndex = 0
        '
        'lstIevenSel
        '
        Me.lstIevenSel.Location = New System.Drawing.Point(178, 32)
        Me.lstIevenSel.Name = "lstIevenSel"
        Me.lstIevenSel.Size = New System.Drawing.Size(130, 108)
        Me.lstIevenSel.Sorted = True
        Me.lstIevenSel.TabIndex = 1
        '
        'lstIevenAva
        '
        Me.lstIevenAva.Items.AddRange(New Object() {"ADOP", "BAPM", "BARM", "BASM", "BLES", "CENS", "CHRA", "CONF", "CREM", "EMIG", "EVEN", "FCOM", "GRAD", "IMMI", "NATU", "ORGN", "PROB", "RETI", "WILL"})
        Me.lstIevenAva.Location = New System.Drawing.Point(12, 32)
        Me.lstIevenAva.Name = "lstIevenAva"
        Me.lstIevenAva.Size = New System.Drawing.Size(130, 108)
        Me.lstIevenAva.Sorted = True
        Me.lstIevenAva.TabIndex = 0
        '
        'grpIattr
        '
        Me.grpIattr.Controls.Add(Me.lblIattrSel)
        Me.grpIattr.Controls.Add(Me.lblIattrAva)
        Me.grpIattr.Controls.Add(Me.cmdIattr4)
        Me.grpIattr.Controls.Add(Me.cmdIattr3)
        Me.grpIattr.Controls.Add(Me.cmdIattr2)
        Me.grpIattr.Controls.Add(Me.cmdIattr1)
        Me.grpIattr.Controls.Add(Me.lstIattrSel)
        Me.grpIattr.Controls.Add(Me.lstIattrAva)
        Me.grpIattr.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpIattr.Location = New System.Drawing.Point(12, 8)
        Me.grpIattr.Name = "grpIattr"
        Me.grpIattr.Size = New System.Drawing.Size(320, 152)
        Me.grpIattr.TabIndex = 18
        Me.grpIattr.TabStop = False
        Me.grpIattr.Text = "INDI - Attribut Struktur"
        '
        'lblIattrSel
        '
        Me.lblIattrSel.AutoSize = True
        Me.lblIattrSel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIattrSel.Location = New System.Drawing.Point(176, 16)
        Me.lblIattrSel.Name = "lblIattrSel"
        Me.lblIattrSel.Size = New System.Drawing.Size(94, 13)
        Me.lblIattrSel.TabIndex = 7
        Me.lblIattrSel.Text = "ausgewählte Tags"
        '
        'lblIattrAva
        '
        Me.lblIattrAva.AutoSize = True
        Me.lblIattrAva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIattrAva.Location = New System.Drawing.Point(12, 16)
        Me.lblIattrAva.Name = "lblIattrAva"
        Me.lblIattrAva.Size = New System.Drawing.Size(85, 13)
        Me.lblIattrAva.TabIndex = 6
        Me.lblIattrAva.Text = "verfügbare Tags"
        '
        'cmdIattr4
        '
        Me.cmdIattr4.Image = My.Resources.Resources.l2
        Me.cmdIattr4.Location = New System.Drawing.Point(151, 112)
        Me.cmdIattr4.Name = "cmdIattr4"
        Me.cmdIattr4.Size = New System.Drawing.Size(20, 16)
        Me.cmdIattr4.TabIndex = 3
        '
        'cmdIattr3
        '
        Me.cmdIattr3.Image = My.Resources.Resources.l1
        Me.cmdIattr3.Location = New System.Drawing.Point(151, 88)
        Me.cmdIattr3.Name = "cmdIattr3"
        Me.cmdIattr3.Size = New System.Drawing.Size(20, 16)
        Me.cmdIattr3.TabIndex = 2
        '
        'cmdIattr2
        '
        Me.cmdIattr2.Image = My.Resources.Resources.r1
        Me.cmdIattr2.Location = New System.Drawing.Point(151, 64)
        Me.cmdIattr2.Name = "cmdIattr2"
        Me.cmdIattr2.Size = New System.Drawing.Size(20, 16)
        Me.cmdIattr2.TabIndex = 1
        '
        'cmdIattr1
        '
        Me.cmdIattr1.Image = My.Resources.Resources.r2
        Me.cmdIattr1.Location = New System.Drawing.Point(151, 40)
        Me.cmdIattr1.Name = "cmdIattr1"
        Me.cmdIattr1.Size = New System.Drawing.Size(20, 16)
        Me.cmdIattr1.TabIndex = 0
        '
        'lstIattrSel
        '
        Me.lstIattrSel.Location = New System.Drawing.Point(178, 32)
        Me.lstIattrSel.Name = "lstIattrSel"
        Me.lstIattrSel.Size = New System.Drawing.Size(130, 108)
        Me.lstIattrSel.Sorted = True
        Me.lstIattrSel.TabIndex = 1
        '
        'lstIattrAva
        '
        Me.lstIattrAva.Items.AddRange(New Object() {"CAST", "DSCR", "FACT", "IDNO", "NATI", "NCHI", "NMR", "PROP", "RESI", "SSN", "TITL"})
        Me.lstIattrAva.Location = New System.Drawing.Point(12, 32)
        Me.lstIattrAva.Name = "lstIattrAva"
        Me.lstIattrAva.Size = New System.Drawing.Size(130, 108)
        Me.lstIattrAva.Sorted = True
        Me.lstIattrAva.TabIndex = 0
        '
        'tabFamLds
        '
        Me.tabFamLds.BackColor = System.Drawing.SystemColors.Control
        Me.tabFamLds.Controls.Add(Me.grpFexpl)
        Me.tabFamLds.Controls.Add(Me.grpFeven)
        Me.tabFamLds.Controls.Add(Me.grpLeven)
        Me.tabFamLds.Location = New System.Drawing.Point(4, 22)
        Me.tabFamLds.Name = "tabFamLds"
        Me.tabFamLds.Size = New System.Drawing.Size(566, 329)
        Me.tabFamLds.TabIndex = 10
        Me.tabFamLds.Text = "FAM + LDS"
        '
        'grpFexpl
        '
        Me.grpFexpl.Controls.Add(Me.lstLexpl)
        Me.grpFexpl.Controls.Add(Me.lstFexpl)
        Me.grpFexpl.Controls.Add(Me.lblFexpl2)
        Me.grpFexpl.Controls.Add(Me.lblFexpl1)
        Me.grpFexpl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFexpl.Location = New System.Drawing.Point(342, 8)
        Me.grpFexpl.Name = "grpFexpl"
        Me.grpFexpl.Size = New System.Drawing.Size(212, 309)
        Me.grpFexpl.TabIndex = 24
        Me.grpFexpl.TabStop = False
        Me.grpFexpl.Text = "Erklärung"
        '
        'lstLexpl
        '
        Me.lstLexpl.BackColor = System.Drawing.SystemColors.Control
        Me.lstLexpl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstLexpl.Items.AddRange(New Object() {"LDS:", "1 tag", "2 STAT xxx", "2 DATE xxx", "2 TEMP xxx", "2 PLAC xxx", "2 SOUR xxx", "2 NOTE xxx"})
        Me.lstLexpl.Location = New System.Drawing.Point(104, 112)
        Me.lstLexpl.Name = "lstLexpl"
        Me.lstLexpl.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstLexpl.Size = New System.Drawing.Size(80, 104)
        Me.lstLexpl.TabIndex = 3
        Me.lstLexpl.TabStop = False
        '
        'lstFexpl
        '
        Me.lstFexpl.BackColor = System.Drawing.SystemColors.Control
        Me.lstFexpl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstFexpl.Items.AddRange(New Object() {"0 @F12@ FAM", "1 tag", "2 TYPE xxx", "2 DATE xxx", "2 PLAC xxx", "2 AGNC xxx", "2 AGE xxx", "2 SOUR xxx", "2 NOTE xxx", "2 OBJE xxx", "2 ADDR | PHON ..."})
        Me.lstFexpl.Location = New System.Drawing.Point(8, 72)
        Me.lstFexpl.Name = "lstFexpl"
        Me.lstFexpl.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstFexpl.Size = New System.Drawing.Size(94, 143)
        Me.lstFexpl.TabIndex = 2
        Me.lstFexpl.TabStop = False
        '
        'lblFexpl2
        '
        Me.lblFexpl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFexpl2.Location = New System.Drawing.Point(8, 228)
        Me.lblFexpl2.Name = "lblFexpl2"
        Me.lblFexpl2.Size = New System.Drawing.Size(196, 33)
        Me.lblFexpl2.TabIndex = 1
        Me.lblFexpl2.Text = "Eine weitere Verarbeitung findet nicht statt"
        '
        'lblFexpl1
        '
        Me.lblFexpl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFexpl1.Location = New System.Drawing.Point(8, 16)
        Me.lblFexpl1.Name = "lblFexpl1"
        Me.lblFexpl1.Size = New System.Drawing.Size(196, 52)
        Me.lblFexpl1.TabIndex = 0
        Me.lblFexpl1.Text = "Die ausgewählten Tags werden als Stufe 1-Tags verarbeitet und folgende Unter-Tags" &
    " als Stufe 2-Tags, sofern vorhanden:"
        '
        'grpFeven
        '
        Me.grpFeven.Controls.Add(Me.lblFevenSel)
        Me.grpFeven.Controls.Add(Me.lblFevenAva)
        Me.grpFeven.Controls.Add(Me.cmdFeven4)
        Me.grpFeven.Controls.Add(Me.cmdFeven3)
        Me.grpFeven.Controls.Add(Me.cmdFeven2)
        Me.grpFeven.Controls.Add(Me.cmdFeven1)
        Me.grpFeven.Controls.Add(Me.lstFevenSel)
        Me.grpFeven.Controls.Add(Me.lstFevenAva)
        Me.grpFeven.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFeven.Location = New System.Drawing.Point(12, 8)
        Me.grpFeven.Name = "grpFeven"
        Me.grpFeven.Size = New System.Drawing.Size(320, 167)
        Me.grpFeven.TabIndex = 23
        Me.grpFeven.TabStop = False
        Me.grpFeven.Text = "FAM - Ereignis Struktur"
        '
        'lblFevenSel
        '
        Me.lblFevenSel.AutoSize = True
        Me.lblFevenSel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFevenSel.Location = New System.Drawing.Point(176, 16)
        Me.lblFevenSel.Name = "lblFevenSel"
        Me.lblFevenSel.Size = New System.Drawing.Size(94, 13)
        Me.lblFevenSel.TabIndex = 2
        Me.lblFevenSel.Text = "ausgewählte Tags"
        '
        'lblFevenAva
        '
        Me.lblFevenAva.AutoSize = True
        Me.lblFevenAva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFevenAva.Location = New System.Drawing.Point(12, 16)
        Me.lblFevenAva.Name = "lblFevenAva"
        Me.lblFevenAva.Size = New System.Drawing.Size(85, 13)
        Me.lblFevenAva.TabIndex = 0
        Me.lblFevenAva.Text = "verfügbare Tags"
        '
        'cmdFeven4
        '
        Me.cmdFeven4.Image = My.Resources.Resources.l2
        Me.cmdFeven4.Location = New System.Drawing.Point(151, 112)
        Me.cmdFeven4.Name = "cmdFeven4"
        Me.cmdFeven4.Size = New System.Drawing.Size(20, 16)
        Me.cmdFeven4.TabIndex = 5
        '
        'cmdFeven3
        '
        Me.cmdFeven3.Image = My.Resources.Resources.l1
        Me.cmdFeven3.Location = New System.Drawing.Point(151, 88)
        Me.cmdFeven3.Name = "cmdFeven3"
        Me.cmdFeven3.Size = New System.Drawing.Size(20, 16)
        Me.cmdFeven3.TabIndex = 4
        '
        'cmdFeven2
        '
        Me.cmdFeven2.Image = My.Resources.Resources.r1
        Me.cmdFeven2.Location = New System.Drawing.Point(151, 64)
        Me.cmdFeven2.Name = "cmdFeven2"
        Me.cmdFeven2.Size = New System.Drawing.Size(20, 16)
        Me.cmdFeven2.TabIndex = 3
        '
        'cmdFeven1
        '
        Me.cmdFeven1.Image = My.Resources.Resources.r2
        Me.cmdFeven1.Location = New System.Drawing.Point(151, 40)
        Me.cmdFeven1.Name = "cmdFeven1"
        Me.cmdFeven1.Size = New System.Drawing.Size(20, 16)
        Me.cmdFeven1.TabIndex = 1
        '
        'lstFevenSel
        '
        Me.lstFevenSel.Location = New System.Drawing.Point(178, 32)
        Me.lstFevenSel.Name = "lstFevenSel"
        Me.lstFevenSel.Size = New System.Drawing.Size(130, 121)
        Me.lstFevenSel.Sorted = True
        Me.lstFevenSel.TabIndex = 2
        '
        'lstFevenAva
        '
        Me.lstFevenAva.Items.AddRange(New Object() {"ANUL", "CENS", "DIVF", "ENGA", "EVEN", "MARB", "MARC", "MARL", "MARS"})
        Me.lstFevenAva.Location = New System.Drawing.Point(12, 32)
        Me.lstFevenAva.Name = "lstFevenAva"
        Me.lstFevenAva.Size = New System.Drawing.Size(130, 121)
        Me.lstFevenAva.Sorted = True
        Me.lstFevenAva.TabIndex = 0
        '
        'grpLeven
        '
        Me.grpLeven.Controls.Add(Me.lblLevenSel)
        Me.grpLeven.Controls.Add(Me.lblLevenAva)
        Me.grpLeven.Controls.Add(Me.cmdLeven4)
        Me.grpLeven.Controls.Add(Me.cmdLeven3)
        Me.grpLeven.Controls.Add(Me.cmdLeven2)
        Me.grpLeven.Controls.Add(Me.cmdLeven1)
        Me.grpLeven.Controls.Add(Me.lstLevenSel)
        Me.grpLeven.Controls.Add(Me.lstLevenAva)
        Me.grpLeven.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLeven.Location = New System.Drawing.Point(12, 179)
        Me.grpLeven.Name = "grpLeven"
        Me.grpLeven.Size = New System.Drawing.Size(320, 128)
        Me.grpLeven.TabIndex = 0
        Me.grpLeven.TabStop = False
        Me.grpLeven.Text = "LDS - Ereignis Struktur"
        '
        'lblLevenSel
        '
        Me.lblLevenSel.AutoSize = True
        Me.lblLevenSel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevenSel.Location = New System.Drawing.Point(176, 16)
        Me.lblLevenSel.Name = "lblLevenSel"
        Me.lblLevenSel.Size = New System.Drawing.Size(94, 13)
        Me.lblLevenSel.TabIndex = 0
        Me.lblLevenSel.Text = "ausgewählte Tags"
        '
        'lblLevenAva
        '
        Me.lblLevenAva.AutoSize = True
        Me.lblLevenAva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevenAva.Location = New System.Drawing.Point(12, 16)
        Me.lblLevenAva.Name = "lblLevenAva"
        Me.lblLevenAva.Size = New System.Drawing.Size(85, 13)
        Me.lblLevenAva.TabIndex = 8
        Me.lblLevenAva.Text = "verfügbare Tags"
        '
        'cmdLeven4
        '
        Me.cmdLeven4.Image = My.Resources.Resources.l2
        Me.cmdLeven4.Location = New System.Drawing.Point(151, 89)
        Me.cmdLeven4.Name = "cmdLeven4"
        Me.cmdLeven4.Size = New System.Drawing.Size(20, 16)
        Me.cmdLeven4.TabIndex = 5
        '
        'cmdLeven3
        '
        Me.cmdLeven3.Image = My.Resources.Resources.l1
        Me.cmdLeven3.Location = New System.Drawing.Point(151, 71)
        Me.cmdLeven3.Name = "cmdLeven3"
        Me.cmdLeven3.Size = New System.Drawing.Size(20, 16)
        Me.cmdLeven3.TabIndex = 4
        '
        'cmdLeven2
        '
        Me.cmdLeven2.Image = My.Resources.Resources.r1
        Me.cmdLeven2.Location = New System.Drawing.Point(151, 53)
        Me.cmdLeven2.Name = "cmdLeven2"
        Me.cmdLeven2.Size = New System.Drawing.Size(20, 16)
        Me.cmdLeven2.TabIndex = 3
        '
        'cmdLeven1
        '
        Me.cmdLeven1.Image = My.Resources.Resources.r2
        Me.cmdLeven1.Location = New System.Drawing.Point(151, 35)
        Me.cmdLeven1.Name = "cmdLeven1"
        Me.cmdLeven1.Size = New System.Drawing.Size(20, 16)
        Me.cmdLeven1.TabIndex = 1
        '
        'lstLevenSel
        '
        Me.lstLevenSel.Location = New System.Drawing.Point(178, 32)
        Me.lstLevenSel.Name = "lstLevenSel"
        Me.lstLevenSel.Size = New System.Drawing.Size(130, 82)
        Me.lstLevenSel.Sorted = True
        Me.lstLevenSel.TabIndex = 2
        '
        'lstLevenAva
        '
        Me.lstLevenAva.Items.AddRange(New Object() {"BAPL", "CONL", "ENDL", "SLGC", "SLGS"})
        Me.lstLevenAva.Location = New System.Drawing.Point(12, 32)
        Me.lstLevenAva.Name = "lstLevenAva"
        Me.lstLevenAva.Size = New System.Drawing.Size(130, 82)
        Me.lstLevenAva.Sorted = True
        Me.lstLevenAva.TabIndex = 0
        '
        'tabAddTag1
        '
        Me.tabAddTag1.BackColor = System.Drawing.SystemColors.Control
        Me.tabAddTag1.Controls.Add(Me.grpAdd1Tag)
        Me.tabAddTag1.Location = New System.Drawing.Point(4, 22)
        Me.tabAddTag1.Name = "tabAddTag1"
        Me.tabAddTag1.Size = New System.Drawing.Size(566, 329)
        Me.tabAddTag1.TabIndex = 15
        Me.tabAddTag1.Text = "Zusatz Tags1"
        '
        'grpAdd1Tag
        '
        Me.grpAdd1Tag.BackColor = System.Drawing.SystemColors.Control
        Me.grpAdd1Tag.Controls.Add(Me.cmdSrtDwn1)
        Me.grpAdd1Tag.Controls.Add(Me.cmdSrtUp1)
        Me.grpAdd1Tag.Controls.Add(Me.lblMove1)
        Me.grpAdd1Tag.Controls.Add(Me.cmdLoeAdd1Ein)
        Me.grpAdd1Tag.Controls.Add(Me.grpAdd1Expl)
        Me.grpAdd1Tag.Controls.Add(Me.lstAdd1S)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1S)
        Me.grpAdd1Tag.Controls.Add(Me.lstAdd1R)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1R)
        Me.grpAdd1Tag.Controls.Add(Me.cmdLoeAdd1)
        Me.grpAdd1Tag.Controls.Add(Me.txtAdd1Name)
        Me.grpAdd1Tag.Controls.Add(Me.txtAdd1Tag)
        Me.grpAdd1Tag.Controls.Add(Me.cmdAdd1Del)
        Me.grpAdd1Tag.Controls.Add(Me.cmdAdd1Add)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1TagEin)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1NamEin)
        Me.grpAdd1Tag.Controls.Add(Me.cmbAdd1Grp)
        Me.grpAdd1Tag.Controls.Add(Me.lstAdd1N)
        Me.grpAdd1Tag.Controls.Add(Me.lstAdd1F)
        Me.grpAdd1Tag.Controls.Add(Me.lstAdd1Iat)
        Me.grpAdd1Tag.Controls.Add(Me.lstAdd1Iev)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1GrpEin)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1Expl)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1Iev)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1Iat)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1F)
        Me.grpAdd1Tag.Controls.Add(Me.lblAdd1N)
        Me.grpAdd1Tag.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAdd1Tag.Location = New System.Drawing.Point(12, 8)
        Me.grpAdd1Tag.Name = "grpAdd1Tag"
        Me.grpAdd1Tag.Size = New System.Drawing.Size(542, 311)
        Me.grpAdd1Tag.TabIndex = 15
        Me.grpAdd1Tag.TabStop = False
        Me.grpAdd1Tag.Text = "Zusätzliche Stufe-1 Tags für ..."
        '
        'cmdSrtDwn1
        '
        Me.cmdSrtDwn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtDwn1.Image = My.Resources.Resources.u1
        Me.cmdSrtDwn1.Location = New System.Drawing.Point(95, 259)
        Me.cmdSrtDwn1.Name = "cmdSrtDwn1"
        Me.cmdSrtDwn1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSrtDwn1.TabIndex = 57
        '
        'cmdSrtUp1
        '
        Me.cmdSrtUp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtUp1.Image = My.Resources.Resources.o1
        Me.cmdSrtUp1.Location = New System.Drawing.Point(71, 259)
        Me.cmdSrtUp1.Name = "cmdSrtUp1"
        Me.cmdSrtUp1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSrtUp1.TabIndex = 56
        '
        'lblMove1
        '
        Me.lblMove1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMove1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMove1.Location = New System.Drawing.Point(5, 260)
        Me.lblMove1.Name = "lblMove1"
        Me.lblMove1.Size = New System.Drawing.Size(66, 13)
        Me.lblMove1.TabIndex = 65
        Me.lblMove1.Text = "verschiebe:"
        Me.lblMove1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdLoeAdd1Ein
        '
        Me.cmdLoeAdd1Ein.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLoeAdd1Ein.Image = My.Resources.Resources.xk
        Me.cmdLoeAdd1Ein.Location = New System.Drawing.Point(410, 281)
        Me.cmdLoeAdd1Ein.Name = "cmdLoeAdd1Ein"
        Me.cmdLoeAdd1Ein.Size = New System.Drawing.Size(17, 17)
        Me.cmdLoeAdd1Ein.TabIndex = 64
        '
        'grpAdd1Expl
        '
        Me.grpAdd1Expl.Controls.Add(Me.lblAdd1Expl1)
        Me.grpAdd1Expl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAdd1Expl.Location = New System.Drawing.Point(276, 133)
        Me.grpAdd1Expl.Name = "grpAdd1Expl"
        Me.grpAdd1Expl.Size = New System.Drawing.Size(254, 120)
        Me.grpAdd1Expl.TabIndex = 63
        Me.grpAdd1Expl.TabStop = False
        Me.grpAdd1Expl.Text = "GroupBox1"
        '
        'lblAdd1Expl1
        '
        Me.lblAdd1Expl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1Expl1.Location = New System.Drawing.Point(8, 16)
        Me.lblAdd1Expl1.Name = "lblAdd1Expl1"
        Me.lblAdd1Expl1.Size = New System.Drawing.Size(238, 98)
        Me.lblAdd1Expl1.TabIndex = 63
        Me.lblAdd1Expl1.Text = "Hier können Genealogie Programm spezifische Tags den Gruppen zugefügt werden"
        '
        'lstAdd1S
        '
        Me.lstAdd1S.Location = New System.Drawing.Point(143, 154)
        Me.lstAdd1S.Name = "lstAdd1S"
        Me.lstAdd1S.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd1S.TabIndex = 5
        '
        'lblAdd1S
        '
        Me.lblAdd1S.AutoSize = True
        Me.lblAdd1S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1S.Location = New System.Drawing.Point(144, 138)
        Me.lblAdd1S.Name = "lblAdd1S"
        Me.lblAdd1S.Size = New System.Drawing.Size(43, 13)
        Me.lblAdd1S.TabIndex = 61
        Me.lblAdd1S.Text = "Quellen"
        '
        'lstAdd1R
        '
        Me.lstAdd1R.Location = New System.Drawing.Point(12, 154)
        Me.lstAdd1R.Name = "lstAdd1R"
        Me.lstAdd1R.Size = New System.Drawing.Size(124, 95)
        Me.lstAdd1R.TabIndex = 4
        '
        'lblAdd1R
        '
        Me.lblAdd1R.AutoSize = True
        Me.lblAdd1R.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1R.Location = New System.Drawing.Point(12, 138)
        Me.lblAdd1R.Name = "lblAdd1R"
        Me.lblAdd1R.Size = New System.Drawing.Size(93, 13)
        Me.lblAdd1R.TabIndex = 59
        Me.lblAdd1R.Text = "Aufbewahrungsort"
        '
        'cmdLoeAdd1
        '
        Me.cmdLoeAdd1.Image = My.Resources.Resources.xk
        Me.cmdLoeAdd1.Location = New System.Drawing.Point(521, 10)
        Me.cmdLoeAdd1.Name = "cmdLoeAdd1"
        Me.cmdLoeAdd1.Size = New System.Drawing.Size(17, 19)
        Me.cmdLoeAdd1.TabIndex = 11
        '
        'txtAdd1Name
        '
        Me.txtAdd1Name.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdd1Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAdd1Name.Location = New System.Drawing.Point(304, 280)
    End Sub
End Class
