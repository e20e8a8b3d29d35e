Partial Class GedList
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedList))
        Me.cmdExplAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExplAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExplAdd.Location = New System.Drawing.Point(362, 11)
        Me.cmdExplAdd.Name = "cmdExplAdd"
        Me.cmdExplAdd.Size = New System.Drawing.Size(19, 19)
        Me.cmdExplAdd.TabIndex = 70
        Me.cmdExplAdd.Text = "?"
        Me.cmdExplAdd.UseVisualStyleBackColor = True
        '
        'lblAdd2N
        '
        Me.lblAdd2N.AutoSize = True
        Me.lblAdd2N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd2N.Location = New System.Drawing.Point(4, 56)
        Me.lblAdd2N.Name = "lblAdd2N"
        Me.lblAdd2N.Size = New System.Drawing.Size(23, 13)
        Me.lblAdd2N.TabIndex = 71
        Me.lblAdd2N.Text = "S2:"
        '
        'lblAdd3N
        '
        Me.lblAdd3N.AutoSize = True
        Me.lblAdd3N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd3N.Location = New System.Drawing.Point(4, 78)
        Me.lblAdd3N.Name = "lblAdd3N"
        Me.lblAdd3N.Size = New System.Drawing.Size(23, 13)
        Me.lblAdd3N.TabIndex = 65
        Me.lblAdd3N.Text = "S3:"
        '
        'lblAdd1N
        '
        Me.lblAdd1N.AutoSize = True
        Me.lblAdd1N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdd1N.Location = New System.Drawing.Point(4, 34)
        Me.lblAdd1N.Name = "lblAdd1N"
        Me.lblAdd1N.Size = New System.Drawing.Size(23, 13)
        Me.lblAdd1N.TabIndex = 64
        Me.lblAdd1N.Text = "S1:"
        '
        'lblAddSel
        '
        Me.lblAddSel.AutoSize = True
        Me.lblAddSel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddSel.Location = New System.Drawing.Point(5, 16)
        Me.lblAddSel.Name = "lblAddSel"
        Me.lblAddSel.Size = New System.Drawing.Size(21, 13)
        Me.lblAddSel.TabIndex = 63
        Me.lblAddSel.Text = "Nr."
        '
        'lblAddT3
        '
        Me.lblAddT3.AutoSize = True
        Me.lblAddT3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddT3.Location = New System.Drawing.Point(211, 16)
        Me.lblAddT3.Name = "lblAddT3"
        Me.lblAddT3.Size = New System.Drawing.Size(41, 13)
        Me.lblAddT3.TabIndex = 45
        Me.lblAddT3.Text = "TAG_3"
        '
        'lblAddTT
        '
        Me.lblAddTT.AutoSize = True
        Me.lblAddTT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddTT.Location = New System.Drawing.Point(257, 16)
        Me.lblAddTT.Name = "lblAddTT"
        Me.lblAddTT.Size = New System.Drawing.Size(65, 13)
        Me.lblAddTT.TabIndex = 46
        Me.lblAddTT.Text = "TYPE_2 zzz"
        '
        'lblAddT1
        '
        Me.lblAddT1.AutoSize = True
        Me.lblAddT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddT1.Location = New System.Drawing.Point(77, 16)
        Me.lblAddT1.Name = "lblAddT1"
        Me.lblAddT1.Size = New System.Drawing.Size(41, 13)
        Me.lblAddT1.TabIndex = 2
        Me.lblAddT1.Text = "TAG_1"
        '
        'lblAddT2
        '
        Me.lblAddT2.AutoSize = True
        Me.lblAddT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddT2.Location = New System.Drawing.Point(165, 16)
        Me.lblAddT2.Name = "lblAddT2"
        Me.lblAddT2.Size = New System.Drawing.Size(41, 13)
        Me.lblAddT2.TabIndex = 3
        Me.lblAddT2.Text = "TAG_2"
        '
        'grpVergleich
        '
        Me.grpVergleich.Controls.Add(Me.cmdLoe1)
        Me.grpVergleich.Controls.Add(Me.cmdLoe2)
        Me.grpVergleich.Controls.Add(Me.cmdLoe3)
        Me.grpVergleich.Controls.Add(Me.cmdLoe0)
        Me.grpVergleich.Controls.Add(Me.cmbDf1)
        Me.grpVergleich.Controls.Add(Me.cmbDf0)
        Me.grpVergleich.Controls.Add(Me.lblDate1)
        Me.grpVergleich.Controls.Add(Me.lblDate0)
        Me.grpVergleich.Controls.Add(Me.lblBd1)
        Me.grpVergleich.Controls.Add(Me.lblVd1)
        Me.grpVergleich.Controls.Add(Me.txtVd1)
        Me.grpVergleich.Controls.Add(Me.txtBd1)
        Me.grpVergleich.Controls.Add(Me.txtDf3)
        Me.grpVergleich.Controls.Add(Me.cmbDf3)
        Me.grpVergleich.Controls.Add(Me.lblBd0)
        Me.grpVergleich.Controls.Add(Me.lblVd0)
        Me.grpVergleich.Controls.Add(Me.lblDf3)
        Me.grpVergleich.Controls.Add(Me.lblDf2)
        Me.grpVergleich.Controls.Add(Me.lblDf1)
        Me.grpVergleich.Controls.Add(Me.lblDf0)
        Me.grpVergleich.Controls.Add(Me.lblDv)
        Me.grpVergleich.Controls.Add(Me.lblSt)
        Me.grpVergleich.Controls.Add(Me.lblDf)
        Me.grpVergleich.Controls.Add(Me.txtVd0)
        Me.grpVergleich.Controls.Add(Me.txtBd0)
        Me.grpVergleich.Controls.Add(Me.txtDf2)
        Me.grpVergleich.Controls.Add(Me.cmbDf2)
        Me.grpVergleich.Controls.Add(Me.txtDf1)
        Me.grpVergleich.Controls.Add(Me.txtDf0)
        Me.grpVergleich.Controls.Add(Me.lblF1)
        Me.grpVergleich.Controls.Add(Me.lblF2)
        Me.grpVergleich.Controls.Add(Me.lblF3)
        Me.grpVergleich.Controls.Add(Me.lblF0)
        Me.grpVergleich.Controls.Add(Me.cmbDv3)
        Me.grpVergleich.Controls.Add(Me.cmbDv2)
        Me.grpVergleich.Controls.Add(Me.cmbDv1)
        Me.grpVergleich.Controls.Add(Me.cmbDv0)
        Me.grpVergleich.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVergleich.Location = New System.Drawing.Point(10, 143)
        Me.grpVergleich.Name = "grpVergleich"
        Me.grpVergleich.Size = New System.Drawing.Size(388, 134)
        Me.grpVergleich.TabIndex = 3
        Me.grpVergleich.TabStop = False
        Me.grpVergleich.Text = "Vergleichsoperationen"
        '
        'cmdLoe1
        '
        Me.cmdLoe1.Image = CType(resources.GetObject("cmdLoe1.Image"), System.Drawing.Image)
        Me.cmdLoe1.Location = New System.Drawing.Point(366, 56)
        Me.cmdLoe1.Name = "cmdLoe1"
        Me.cmdLoe1.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoe1.TabIndex = 22
        '
        'cmdLoe2
        '
        Me.cmdLoe2.Image = CType(resources.GetObject("cmdLoe2.Image"), System.Drawing.Image)
        Me.cmdLoe2.Location = New System.Drawing.Point(366, 80)
        Me.cmdLoe2.Name = "cmdLoe2"
        Me.cmdLoe2.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoe2.TabIndex = 23
        '
        'cmdLoe3
        '
        Me.cmdLoe3.Image = CType(resources.GetObject("cmdLoe3.Image"), System.Drawing.Image)
        Me.cmdLoe3.Location = New System.Drawing.Point(366, 104)
        Me.cmdLoe3.Name = "cmdLoe3"
        Me.cmdLoe3.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoe3.TabIndex = 24
        '
        'cmdLoe0
        '
        Me.cmdLoe0.Image = CType(resources.GetObject("cmdLoe0.Image"), System.Drawing.Image)
        Me.cmdLoe0.Location = New System.Drawing.Point(366, 32)
        Me.cmdLoe0.Name = "cmdLoe0"
        Me.cmdLoe0.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoe0.TabIndex = 21
        '
        'cmbDf1
        '
        Me.cmbDf1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDf1.ItemHeight = 13
        Me.cmbDf1.Items.AddRange(New Object() {"", "S1", "S2", "S3", "S4"})
        Me.cmbDf1.Location = New System.Drawing.Point(28, 56)
        Me.cmbDf1.MaxDropDownItems = 21
        Me.cmbDf1.Name = "cmbDf1"
        Me.cmbDf1.Size = New System.Drawing.Size(37, 21)
        Me.cmbDf1.TabIndex = 9
        '
        'cmbDf0
        '
        Me.cmbDf0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDf0.ItemHeight = 13
        Me.cmbDf0.Items.AddRange(New Object() {"", "S1", "S2", "S3", "S4"})
        Me.cmbDf0.Location = New System.Drawing.Point(28, 32)
        Me.cmbDf0.MaxDropDownItems = 21
        Me.cmbDf0.Name = "cmbDf0"
        Me.cmbDf0.Size = New System.Drawing.Size(37, 21)
        Me.cmbDf0.TabIndex = 1
        '
        'lblDate1
        '
        Me.lblDate1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate1.Location = New System.Drawing.Point(276, 59)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(78, 16)
        Me.lblDate1.TabIndex = 14
        Me.lblDate1.Text = "JJJ.MMM.TT"
        Me.lblDate1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDate1.Visible = False
        '
        'lblDate0
        '
        Me.lblDate0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate0.Location = New System.Drawing.Point(276, 35)
        Me.lblDate0.Name = "lblDate0"
        Me.lblDate0.Size = New System.Drawing.Size(78, 16)
        Me.lblDate0.TabIndex = 7
        Me.lblDate0.Text = "YYYY.MM.DD"
        Me.lblDate0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDate0.Visible = False
        '
        'lblBd1
        '
        Me.lblBd1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBd1.Location = New System.Drawing.Point(173, 59)
        Me.lblBd1.Name = "lblBd1"
        Me.lblBd1.Size = New System.Drawing.Size(30, 16)
        Me.lblBd1.TabIndex = 16
        Me.lblBd1.Text = "to:"
        Me.lblBd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBd1.Visible = False
        '
        'lblVd1
        '
        Me.lblVd1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVd1.Location = New System.Drawing.Point(67, 59)
        Me.lblVd1.Name = "lblVd1"
        Me.lblVd1.Size = New System.Drawing.Size(32, 16)
        Me.lblVd1.TabIndex = 10
        Me.lblVd1.Text = "von:"
        Me.lblVd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVd1.Visible = False
        '
        'txtVd1
        '
        Me.txtVd1.Location = New System.Drawing.Point(100, 57)
        Me.txtVd1.Name = "txtVd1"
        Me.txtVd1.Size = New System.Drawing.Size(72, 20)
        Me.txtVd1.TabIndex = 11
        Me.txtVd1.Text = "0000.00.00"
        Me.txtVd1.Visible = False
        '
        'txtBd1
        '
        Me.txtBd1.Location = New System.Drawing.Point(204, 57)
        Me.txtBd1.Name = "txtBd1"
        Me.txtBd1.Size = New System.Drawing.Size(72, 20)
        Me.txtBd1.TabIndex = 13
        Me.txtBd1.Text = "9999.12.31"
        Me.txtBd1.Visible = False
        '
        'txtDf3
        '
        Me.txtDf3.Location = New System.Drawing.Point(120, 104)
        Me.txtDf3.Name = "txtDf3"
        Me.txtDf3.Size = New System.Drawing.Size(236, 20)
        Me.txtDf3.TabIndex = 21
        '
        'cmbDf3
        '
        Me.cmbDf3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDf3.Items.AddRange(New Object() {"", "S1", "S2", "S3", "S4"})
        Me.cmbDf3.Location = New System.Drawing.Point(28, 104)
        Me.cmbDf3.MaxDropDownItems = 18
        Me.cmbDf3.Name = "cmbDf3"
        Me.cmbDf3.Size = New System.Drawing.Size(37, 21)
        Me.cmbDf3.TabIndex = 19
        '
        'lblBd0
        '
        Me.lblBd0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBd0.Location = New System.Drawing.Point(173, 35)
        Me.lblBd0.Name = "lblBd0"
        Me.lblBd0.Size = New System.Drawing.Size(30, 16)
        Me.lblBd0.TabIndex = 5
        Me.lblBd0.Text = "bis:"
        Me.lblBd0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBd0.Visible = False
        '
        'lblVd0
        '
        Me.lblVd0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVd0.Location = New System.Drawing.Point(67, 35)
        Me.lblVd0.Name = "lblVd0"
        Me.lblVd0.Size = New System.Drawing.Size(32, 16)
        Me.lblVd0.TabIndex = 2
        Me.lblVd0.Text = "from:"
        Me.lblVd0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVd0.Visible = False
        '
        'lblDf3
        '
        Me.lblDf3.AutoSize = True
        Me.lblDf3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDf3.Location = New System.Drawing.Point(4, 108)
        Me.lblDf3.Name = "lblDf3"
        Me.lblDf3.Size = New System.Drawing.Size(23, 13)
        Me.lblDf3.TabIndex = 23
        Me.lblDf3.Text = "A3:"
        '
        'lblDf2
        '
        Me.lblDf2.AutoSize = True
        Me.lblDf2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDf2.Location = New System.Drawing.Point(4, 84)
        Me.lblDf2.Name = "lblDf2"
        Me.lblDf2.Size = New System.Drawing.Size(23, 13)
        Me.lblDf2.TabIndex = 22
        Me.lblDf2.Text = "A2:"
        '
        'lblDf1
        '
        Me.lblDf1.AutoSize = True
        Me.lblDf1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDf1.Location = New System.Drawing.Point(4, 60)
        Me.lblDf1.Name = "lblDf1"
        Me.lblDf1.Size = New System.Drawing.Size(23, 13)
        Me.lblDf1.TabIndex = 21
        Me.lblDf1.Text = "A1:"
        '
        'lblDf0
        '
        Me.lblDf0.AutoSize = True
        Me.lblDf0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDf0.Location = New System.Drawing.Point(4, 36)
        Me.lblDf0.Name = "lblDf0"
        Me.lblDf0.Size = New System.Drawing.Size(23, 13)
        Me.lblDf0.TabIndex = 20
        Me.lblDf0.Text = "A0:"
        '
        'lblDv
        '
        Me.lblDv.AutoSize = True
        Me.lblDv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDv.Location = New System.Drawing.Point(67, 16)
        Me.lblDv.Name = "lblDv"
        Me.lblDv.Size = New System.Drawing.Size(51, 13)
        Me.lblDv.TabIndex = 16
        Me.lblDv.Text = "Vergleich"
        Me.lblDv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSt
        '
        Me.lblSt.AutoSize = True
        Me.lblSt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSt.Location = New System.Drawing.Point(119, 16)
        Me.lblSt.Name = "lblSt"
        Me.lblSt.Size = New System.Drawing.Size(198, 13)
        Me.lblSt.TabIndex = 15
        Me.lblSt.Text = "Suchtext - Aufzählungen durch ; trennen"
        '
        'lblDf
        '
        Me.lblDf.AutoSize = True
        Me.lblDf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDf.Location = New System.Drawing.Point(28, 16)
        Me.lblDf.Name = "lblDf"
        Me.lblDf.Size = New System.Drawing.Size(27, 13)
        Me.lblDf.TabIndex = 14
        Me.lblDf.Text = "Feld"
        '
        'txtVd0
        '
        Me.txtVd0.Location = New System.Drawing.Point(100, 33)
        Me.txtVd0.Name = "txtVd0"
        Me.txtVd0.Size = New System.Drawing.Size(72, 20)
        Me.txtVd0.TabIndex = 3
        Me.txtVd0.Text = "0000.00.00"
        Me.txtVd0.Visible = False
        '
        'txtBd0
        '
        Me.txtBd0.Location = New System.Drawing.Point(204, 33)
        Me.txtBd0.Name = "txtBd0"
        Me.txtBd0.Size = New System.Drawing.Size(72, 20)
        Me.txtBd0.TabIndex = 6
        Me.txtBd0.Text = "9999.12.31"
        Me.txtBd0.Visible = False
        '
        'txtDf2
        '
        Me.txtDf2.Location = New System.Drawing.Point(120, 80)
        Me.txtDf2.Name = "txtDf2"
        Me.txtDf2.Size = New System.Drawing.Size(236, 20)
        Me.txtDf2.TabIndex = 17
        '
        'cmbDf2
        '
        Me.cmbDf2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDf2.Items.AddRange(New Object() {"", "S1", "S2", "S3", "S4"})
        Me.cmbDf2.Location = New System.Drawing.Point(28, 80)
        Me.cmbDf2.MaxDropDownItems = 18
        Me.cmbDf2.Name = "cmbDf2"
        Me.cmbDf2.Size = New System.Drawing.Size(37, 21)
        Me.cmbDf2.TabIndex = 16
        '
        'txtDf1
        '
        Me.txtDf1.Location = New System.Drawing.Point(120, 56)
        Me.txtDf1.Name = "txtDf1"
        Me.txtDf1.Size = New System.Drawing.Size(236, 20)
        Me.txtDf1.TabIndex = 8
        '
        'txtDf0
        '
        Me.txtDf0.Location = New System.Drawing.Point(120, 32)
        Me.txtDf0.Name = "txtDf0"
        Me.txtDf0.Size = New System.Drawing.Size(236, 20)
        Me.txtDf0.TabIndex = 4
        '
        'lblF1
        '
        Me.lblF1.AutoSize = True
        Me.lblF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1.ForeColor = System.Drawing.Color.Red
        Me.lblF1.Location = New System.Drawing.Point(353, 57)
        Me.lblF1.Name = "lblF1"
        Me.lblF1.Size = New System.Drawing.Size(17, 16)
        Me.lblF1.TabIndex = 8
        Me.lblF1.Text = "F"
        Me.lblF1.Visible = False
        '
        'lblF2
        '
        Me.lblF2.AutoSize = True
        Me.lblF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF2.ForeColor = System.Drawing.Color.Red
        Me.lblF2.Location = New System.Drawing.Point(353, 81)
        Me.lblF2.Name = "lblF2"
        Me.lblF2.Size = New System.Drawing.Size(17, 16)
        Me.lblF2.TabIndex = 15
        Me.lblF2.Text = "F"
        Me.lblF2.Visible = False
        '
        'lblF3
        '
        Me.lblF3.AutoSize = True
        Me.lblF3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF3.ForeColor = System.Drawing.Color.Red
        Me.lblF3.Location = New System.Drawing.Point(353, 105)
        Me.lblF3.Name = "lblF3"
        Me.lblF3.Size = New System.Drawing.Size(17, 16)
        Me.lblF3.TabIndex = 18
        Me.lblF3.Text = "F"
        Me.lblF3.Visible = False
        '
        'lblF0
        '
        Me.lblF0.AutoSize = True
        Me.lblF0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF0.ForeColor = System.Drawing.Color.Red
        Me.lblF0.Location = New System.Drawing.Point(353, 33)
        Me.lblF0.Name = "lblF0"
        Me.lblF0.Size = New System.Drawing.Size(17, 16)
        Me.lblF0.TabIndex = 0
        Me.lblF0.Text = "F"
        Me.lblF0.Visible = False
        '
        'cmbDv3
        '
        Me.cmbDv3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv3.Items.AddRange(New Object() {"", " =", "<> "})
        Me.cmbDv3.Location = New System.Drawing.Point(72, 104)
        Me.cmbDv3.Name = "cmbDv3"
        Me.cmbDv3.Size = New System.Drawing.Size(40, 21)
        Me.cmbDv3.TabIndex = 20
        '
        'cmbDv2
        '
        Me.cmbDv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv2.Items.AddRange(New Object() {"", " =", "<> "})
        Me.cmbDv2.Location = New System.Drawing.Point(72, 80)
        Me.cmbDv2.Name = "cmbDv2"
        Me.cmbDv2.Size = New System.Drawing.Size(40, 21)
        Me.cmbDv2.TabIndex = 16
        '
        'cmbDv1
        '
        Me.cmbDv1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv1.Items.AddRange(New Object() {"", " =", "<> "})
        Me.cmbDv1.Location = New System.Drawing.Point(72, 56)
        Me.cmbDv1.Name = "cmbDv1"
        Me.cmbDv1.Size = New System.Drawing.Size(40, 21)
        Me.cmbDv1.TabIndex = 7
        '
        'cmbDv0
        '
        Me.cmbDv0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv0.Items.AddRange(New Object() {"", " =", "<>"})
        Me.cmbDv0.Location = New System.Drawing.Point(72, 32)
        Me.cmbDv0.MaxDropDownItems = 6
        Me.cmbDv0.Name = "cmbDv0"
        Me.cmbDv0.Size = New System.Drawing.Size(40, 21)
        Me.cmbDv0.TabIndex = 1
        '
        'tabAddSpec
        '
        Me.tabAddSpec.BackColor = System.Drawing.SystemColors.Control
        Me.tabAddSpec.Controls.Add(Me.lblAddSel4)
        Me.tabAddSpec.Controls.Add(Me.lblLoc4)
        Me.tabAddSpec.Controls.Add(Me.lblPaRmk4)
        Me.tabAddSpec.Controls.Add(Me.lblAddSpec)
        Me.tabAddSpec.Controls.Add(Me.grpUnehe)
        Me.tabAddSpec.Location = New System.Drawing.Point(4, 22)
        Me.tabAddSpec.Name = "tabAddSpec"
        Me.tabAddSpec.Size = New System.Drawing.Size(609, 320)
        Me.tabAddSpec.TabIndex = 6
        Me.tabAddSpec.Text = "Spezielle Auswahl"
        '
        'lblAddSel4
        '
        Me.lblAddSel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAddSel4.AutoSize = True
        Me.lblAddSel4.ForeColor = System.Drawing.Color.Green
        Me.lblAddSel4.Location = New System.Drawing.Point(318, 298)
        Me.lblAddSel4.Name = "lblAddSel4"
        Me.lblAddSel4.Size = New System.Drawing.Size(118, 13)
        Me.lblAddSel4.TabIndex = 86
        Me.lblAddSel4.Text = "Zusatzauswahl aktiviert"
        Me.lblAddSel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddSel4.Visible = False
        '
        'lblLoc4
        '
        Me.lblLoc4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLoc4.AutoSize = True
        Me.lblLoc4.ForeColor = System.Drawing.Color.Green
        Me.lblLoc4.Location = New System.Drawing.Point(180, 298)
        Me.lblLoc4.Name = "lblLoc4"
        Me.lblLoc4.Size = New System.Drawing.Size(105, 13)
        Me.lblLoc4.TabIndex = 85
        Me.lblLoc4.Text = "Ortsauswahl aktiviert"
        Me.lblLoc4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLoc4.Visible = False
        '
        'lblPaRmk4
        '
        Me.lblPaRmk4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPaRmk4.AutoSize = True
        Me.lblPaRmk4.ForeColor = System.Drawing.Color.Green
        Me.lblPaRmk4.Location = New System.Drawing.Point(20, 298)
        Me.lblPaRmk4.Name = "lblPaRmk4"
        Me.lblPaRmk4.Size = New System.Drawing.Size(131, 13)
        Me.lblPaRmk4.TabIndex = 84
        Me.lblPaRmk4.Text = "Personenauswahl aktiviert"
        Me.lblPaRmk4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPaRmk4.Visible = False
        '
        'lblAddSpec
        '
        Me.lblAddSpec.AutoSize = True
        Me.lblAddSpec.Location = New System.Drawing.Point(16, 16)
        Me.lblAddSpec.Name = "lblAddSpec"
        Me.lblAddSpec.Size = New System.Drawing.Size(403, 26)
        Me.lblAddSpec.TabIndex = 83
        Me.lblAddSpec.Text = "Hier kann eine zusätzliche Auswahl spezieller Fälle erfolgen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die gewählten Options" & _
    "en werden mit allen anderen mittels ""und"" Vergleich verknüpft."
        '
        'grpUnehe
        '
        Me.grpUnehe.Controls.Add(Me.pnlUnehe)
        Me.grpUnehe.Controls.Add(Me.chkUnehe)
        Me.grpUnehe.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpUnehe.Location = New System.Drawing.Point(16, 48)
        Me.grpUnehe.Name = "grpUnehe"
        Me.grpUnehe.Size = New System.Drawing.Size(230, 139)
        Me.grpUnehe.TabIndex = 0
        Me.grpUnehe.TabStop = False
        Me.grpUnehe.Text = "Uneheliche Geburten"
        '
        'pnlUnehe
        '
        Me.pnlUnehe.Controls.Add(Me.chkUnehePnM)
        Me.pnlUnehe.Controls.Add(Me.chkUneheE)
        Me.pnlUnehe.Controls.Add(Me.chkUneheV)
        Me.pnlUnehe.Controls.Add(Me.chkUneheBvM)
        Me.pnlUnehe.Controls.Add(Me.chkUneheM)
        Me.pnlUnehe.Enabled = False
        Me.pnlUnehe.Location = New System.Drawing.Point(30, 32)
        Me.pnlUnehe.Name = "pnlUnehe"
        Me.pnlUnehe.Size = New System.Drawing.Size(194, 101)
        Me.pnlUnehe.TabIndex = 1
        '
        'chkUnehePnM
        '
        Me.chkUnehePnM.AutoSize = True
        Me.chkUnehePnM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnehePnM.Location = New System.Drawing.Point(1, 73)
        Me.chkUnehePnM.Name = "chkUnehePnM"
        Me.chkUnehePnM.Size = New System.Drawing.Size(163, 17)
        Me.chkUnehePnM.TabIndex = 4
        Me.chkUnehePnM.Text = "Eltern bekannt, unverheiratet"
        Me.chkUnehePnM.UseVisualStyleBackColor = True
        '
        'chkUneheE
        '
        Me.chkUneheE.AutoSize = True
        Me.chkUneheE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUneheE.Location = New System.Drawing.Point(1, 1)
        Me.chkUneheE.Name = "chkUneheE"
        Me.chkUneheE.Size = New System.Drawing.Size(135, 17)
        Me.chkUneheE.TabIndex = 0
        Me.chkUneheE.Text = "nur 1 Elternteil bekannt"
        Me.chkUneheE.UseVisualStyleBackColor = True
        '
        'chkUneheV
        '
        Me.chkUneheV.AutoSize = True
        Me.chkUneheV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUneheV.Location = New System.Drawing.Point(1, 35)
        Me.chkUneheV.Name = "chkUneheV"
        Me.chkUneheV.Size = New System.Drawing.Size(111, 17)
        Me.chkUneheV.TabIndex = 2
        Me.chkUneheV.Text = "nur Vater bekannt"
        Me.chkUneheV.UseVisualStyleBackColor = True
        '
        'chkUneheBvM
        '
        Me.chkUneheBvM.AutoSize = True
        Me.chkUneheBvM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUneheBvM.Location = New System.Drawing.Point(1, 56)
        Me.chkUneheBvM.Name = "chkUneheBvM"
        Me.chkUneheBvM.Size = New System.Drawing.Size(128, 17)
        Me.chkUneheBvM.TabIndex = 3
        Me.chkUneheBvM.Text = "Geburt vor Ehe Eltern"
        Me.chkUneheBvM.UseVisualStyleBackColor = True
        '
        'chkUneheM
        '
        Me.chkUneheM.AutoSize = True
        Me.chkUneheM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUneheM.Location = New System.Drawing.Point(1, 18)
        Me.chkUneheM.Name = "chkUneheM"
        Me.chkUneheM.Size = New System.Drawing.Size(116, 17)
        Me.chkUneheM.TabIndex = 1
        Me.chkUneheM.Text = "nur Mutter bekannt"
        Me.chkUneheM.UseVisualStyleBackColor = True
        '
        'chkUnehe
        '
        Me.chkUnehe.AutoSize = True
        Me.chkUnehe.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkUnehe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnehe.Location = New System.Drawing.Point(16, 16)
        Me.chkUnehe.Name = "chkUnehe"
        Me.chkUnehe.Size = New System.Drawing.Size(154, 17)
        Me.chkUnehe.TabIndex = 0
        Me.chkUnehe.Text = "Uneheliche Geburten listen"
        '
        'tabOpt
        '
        Me.tabOpt.BackColor = System.Drawing.SystemColors.Control
        Me.tabOpt.Controls.Add(Me.grpOutRed)
        Me.tabOpt.Controls.Add(Me.grpOut)
        Me.tabOpt.Controls.Add(Me.grpNoSo)
        Me.tabOpt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabOpt.Location = New System.Drawing.Point(4, 22)
        Me.tabOpt.Name = "tabOpt"
        Me.tabOpt.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOpt.Size = New System.Drawing.Size(609, 320)
        Me.tabOpt.TabIndex = 2
        Me.tabOpt.Text = "Optionen"
        '
        'grpOutRed
        '
        Me.grpOutRed.Controls.Add(Me.chkResnNote)
        Me.grpOutRed.Controls.Add(Me.chkResnLock)
        Me.grpOutRed.Controls.Add(Me.lblResn)
        Me.grpOutRed.Controls.Add(Me.chkResnPriv)
        Me.grpOutRed.Controls.Add(Me.chkResnConf)
        Me.grpOutRed.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOutRed.Location = New System.Drawing.Point(311, 8)
        Me.grpOutRed.Name = "grpOutRed"
        Me.grpOutRed.Size = New System.Drawing.Size(269, 160)
        Me.grpOutRed.TabIndex = 1
        Me.grpOutRed.TabStop = False
        Me.grpOutRed.Text = "Ausgabe Steuerung"
        '
        'chkResnNote
        '
        Me.chkResnNote.AutoSize = True
        Me.chkResnNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnNote.Location = New System.Drawing.Point(16, 93)
        Me.chkResnNote.Name = "chkResnNote"
        Me.chkResnNote.Size = New System.Drawing.Size(91, 17)
        Me.chkResnNote.TabIndex = 105
        Me.chkResnNote.Text = """NOTE ~xxx"""
        Me.chkResnNote.UseVisualStyleBackColor = True
        '
        'chkResnLock
        '
        Me.chkResnLock.AutoSize = True
        Me.chkResnLock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnLock.Location = New System.Drawing.Point(16, 52)
        Me.chkResnLock.Name = "chkResnLock"
        Me.chkResnLock.Size = New System.Drawing.Size(107, 17)
        Me.chkResnLock.TabIndex = 1
        Me.chkResnLock.Text = "gesperrt / locked"
        Me.chkResnLock.UseVisualStyleBackColor = True
        '
        'lblResn
        '
        Me.lblResn.AutoSize = True
        Me.lblResn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResn.Location = New System.Drawing.Point(8, 16)
        Me.lblResn.Name = "lblResn"
        Me.lblResn.Size = New System.Drawing.Size(232, 13)
        Me.lblResn.TabIndex = 104
        Me.lblResn.Text = "Unterdrücke mit RESN gekennzeichnete Daten"
        '
        'chkResnPriv
        '
        Me.chkResnPriv.AutoSize = True
        Me.chkResnPriv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnPriv.Location = New System.Drawing.Point(16, 70)
        Me.chkResnPriv.Name = "chkResnPriv"
        Me.chkResnPriv.Size = New System.Drawing.Size(97, 17)
        Me.chkResnPriv.TabIndex = 2
        Me.chkResnPriv.Text = "privat / privacy"
        Me.chkResnPriv.UseVisualStyleBackColor = True
        '
        'chkResnConf
        '
        Me.chkResnConf.AutoSize = True
        Me.chkResnConf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnConf.Location = New System.Drawing.Point(16, 34)
        Me.chkResnConf.Name = "chkResnConf"
        Me.chkResnConf.Size = New System.Drawing.Size(140, 17)
        Me.chkResnConf.TabIndex = 0
        Me.chkResnConf.Text = "vertraulich / confidential"
        Me.chkResnConf.UseVisualStyleBackColor = True
        '
        'tabMainList
        '
        Me.tabMainList.BackColor = System.Drawing.SystemColors.Control
        Me.tabMainList.Controls.Add(Me.tabContList)
        Me.tabMainList.Location = New System.Drawing.Point(4, 22)
        Me.tabMainList.Name = "tabMainList"
        Me.tabMainList.Size = New System.Drawing.Size(619, 347)
        Me.tabMainList.TabIndex = 2
        Me.tabMainList.Text = "Listen"
        '
        'tabContList
        '
        Me.tabContList.Controls.Add(Me.tabListOutDef)
        Me.tabContList.Controls.Add(Me.tabListOut)
        Me.tabContList.Controls.Add(Me.tabListOutOpt)
        Me.tabContList.Location = New System.Drawing.Point(1, 1)
        Me.tabContList.Name = "tabContList"
        Me.tabContList.SelectedIndex = 0
        Me.tabContList.Size = New System.Drawing.Size(617, 346)
        Me.tabContList.TabIndex = 0
        '
        'tabListOutDef
        '
        Me.tabListOutDef.BackColor = System.Drawing.SystemColors.Control
        Me.tabListOutDef.Controls.Add(Me.lblOutColSum2T)
        Me.tabListOutDef.Controls.Add(Me.lblOutColSum2N)
        Me.tabListOutDef.Controls.Add(Me.grpMoveLin)
        Me.tabListOutDef.Controls.Add(Me.grpSelDat)
        Me.tabListOutDef.Location = New System.Drawing.Point(4, 22)
        Me.tabListOutDef.Name = "tabListOutDef"
        Me.tabListOutDef.Padding = New System.Windows.Forms.Padding(3)
        Me.tabListOutDef.Size = New System.Drawing.Size(609, 320)
        Me.tabListOutDef.TabIndex = 0
        Me.tabListOutDef.Text = "Ausgabedatenfelder"
        '
        'lblOutColSum2T
        '
        Me.lblOutColSum2T.AutoSize = True
        Me.lblOutColSum2T.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutColSum2T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutColSum2T.Location = New System.Drawing.Point(501, 275)
        Me.lblOutColSum2T.Name = "lblOutColSum2T"
        Me.lblOutColSum2T.Size = New System.Drawing.Size(31, 13)
        Me.lblOutColSum2T.TabIndex = 115
        Me.lblOutColSum2T.Text = "Sum:"
        '
        'lblOutColSum2N
        '
        Me.lblOutColSum2N.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutColSum2N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutColSum2N.Location = New System.Drawing.Point(529, 275)
        Me.lblOutColSum2N.Name = "lblOutColSum2N"
        Me.lblOutColSum2N.Size = New System.Drawing.Size(40, 13)
        Me.lblOutColSum2N.TabIndex = 116
        Me.lblOutColSum2N.Text = "666"
        Me.lblOutColSum2N.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMoveLin
        '
        Me.grpMoveLin.Controls.Add(Me.cmdSortColDwn)
        Me.grpMoveLin.Controls.Add(Me.lblMoveLin)
        Me.grpMoveLin.Controls.Add(Me.cmdSortColUp)
        Me.grpMoveLin.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMoveLin.Location = New System.Drawing.Point(8, 270)
        Me.grpMoveLin.Name = "grpMoveLin"
        Me.grpMoveLin.Size = New System.Drawing.Size(320, 38)
        Me.grpMoveLin.TabIndex = 69
        Me.grpMoveLin.TabStop = False
        Me.grpMoveLin.Text = "Zeilen verschieben"
        '
        'cmdSortColDwn
        '
        Me.cmdSortColDwn.Image = CType(resources.GetObject("cmdSortColDwn.Image"), System.Drawing.Image)
        Me.cmdSortColDwn.Location = New System.Drawing.Point(34, 14)
        Me.cmdSortColDwn.Name = "cmdSortColDwn"
        Me.cmdSortColDwn.Size = New System.Drawing.Size(20, 16)
        Me.cmdSortColDwn.TabIndex = 67
        '
        'lblMoveLin
        '
        Me.lblMoveLin.AutoSize = True
        Me.lblMoveLin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMoveLin.Location = New System.Drawing.Point(60, 16)
        Me.lblMoveLin.Name = "lblMoveLin"
        Me.lblMoveLin.Size = New System.Drawing.Size(243, 13)
        Me.lblMoveLin.TabIndex = 68
        Me.lblMoveLin.Text = "Setze Cursor in Standardfeld und verschiebe Zeile"
        '
        'cmdSortColUp
        '
        Me.cmdSortColUp.Image = CType(resources.GetObject("cmdSortColUp.Image"), System.Drawing.Image)
        Me.cmdSortColUp.Location = New System.Drawing.Point(8, 14)
        Me.cmdSortColUp.Name = "cmdSortColUp"
        Me.cmdSortColUp.Size = New System.Drawing.Size(20, 16)
        Me.cmdSortColUp.TabIndex = 66
        '
        'grpSelDat
        '
        Me.grpSelDat.Controls.Add(Me.cmdSel10)
        Me.grpSelDat.Controls.Add(Me.cmdSel9)
        Me.grpSelDat.Controls.Add(Me.cmdSel8)
        Me.grpSelDat.Controls.Add(Me.nudOut9)
        Me.grpSelDat.Controls.Add(Me.cmdSel7)
        Me.grpSelDat.Controls.Add(Me.nudOut7)
        Me.grpSelDat.Controls.Add(Me.cmdSel6)
        Me.grpSelDat.Controls.Add(Me.nudOut10)
        Me.grpSelDat.Controls.Add(Me.cmdSel5)
        Me.grpSelDat.Controls.Add(Me.nudOut8)
        Me.grpSelDat.Controls.Add(Me.cmdSel4)
        Me.grpSelDat.Controls.Add(Me.cmdSel3)
        Me.grpSelDat.Controls.Add(Me.nudOut6)
        Me.grpSelDat.Controls.Add(Me.cmdSel2)
        Me.grpSelDat.Controls.Add(Me.cmdSel1)
        Me.grpSelDat.Controls.Add(Me.pnlSel10)
        Me.grpSelDat.Controls.Add(Me.nudOut4)
        Me.grpSelDat.Controls.Add(Me.pnlSel8)
        Me.grpSelDat.Controls.Add(Me.pnlSel9)
        Me.grpSelDat.Controls.Add(Me.nudOut5)
        Me.grpSelDat.Controls.Add(Me.pnlSel7)
        Me.grpSelDat.Controls.Add(Me.pnlSel6)
        Me.grpSelDat.Controls.Add(Me.pnlSel5)
        Me.grpSelDat.Controls.Add(Me.pnlSel4)
        Me.grpSelDat.Controls.Add(Me.pnlSel3)
        Me.grpSelDat.Controls.Add(Me.pnlSel2)
        Me.grpSelDat.Controls.Add(Me.pnlSel1)
        Me.grpSelDat.Controls.Add(Me.cmbStd10)
        Me.grpSelDat.Controls.Add(Me.cmbStd8)
        Me.grpSelDat.Controls.Add(Me.cmbSel10)
        Me.grpSelDat.Controls.Add(Me.cmbSel8)
        Me.grpSelDat.Controls.Add(Me.cmbSel9)
        Me.grpSelDat.Controls.Add(Me.cmbSel7)
        Me.grpSelDat.Controls.Add(Me.cmbStd9)
        Me.grpSelDat.Controls.Add(Me.cmbStd7)
        Me.grpSelDat.Controls.Add(Me.nudOut3)
        Me.grpSelDat.Controls.Add(Me.cmbSel6)
        Me.grpSelDat.Controls.Add(Me.nudOut2)
        Me.grpSelDat.Controls.Add(Me.cmbSel5)
        Me.grpSelDat.Controls.Add(Me.nudOut1)
        Me.grpSelDat.Controls.Add(Me.cmbStd6)
        Me.grpSelDat.Controls.Add(Me.cmbSel4)
        Me.grpSelDat.Controls.Add(Me.cmbStd5)
        Me.grpSelDat.Controls.Add(Me.cmbStd4)
        Me.grpSelDat.Controls.Add(Me.cmbSel3)
        Me.grpSelDat.Controls.Add(Me.cmbStd3)
        Me.grpSelDat.Controls.Add(Me.lblSelIF)
        Me.grpSelDat.Controls.Add(Me.cmbStd2)
        Me.grpSelDat.Controls.Add(Me.cmbSel2)
        Me.grpSelDat.Controls.Add(Me.cmbStd1)
        Me.grpSelDat.Controls.Add(Me.cmbSel1)
        Me.grpSelDat.Controls.Add(Me.cmdExplSel)
        Me.grpSelDat.Controls.Add(Me.lblNo2)
        Me.grpSelDat.Controls.Add(Me.lblNo10)
        Me.grpSelDat.Controls.Add(Me.lblSelStd)
        Me.grpSelDat.Controls.Add(Me.lblNo9)
        Me.grpSelDat.Controls.Add(Me.lblNo8)
        Me.grpSelDat.Controls.Add(Me.lblNo7)
        Me.grpSelDat.Controls.Add(Me.lblNo6)
        Me.grpSelDat.Controls.Add(Me.lblNo5)
        Me.grpSelDat.Controls.Add(Me.lblNo4)
        Me.grpSelDat.Controls.Add(Me.lblNo3)
        Me.grpSelDat.Controls.Add(Me.lblNo1)
        Me.grpSelDat.Controls.Add(Me.lblSelCol)
        Me.grpSelDat.Controls.Add(Me.lblSelT3)
        Me.grpSelDat.Controls.Add(Me.lblSelTT)
        Me.grpSelDat.Controls.Add(Me.cmdLoeSelAll)
        Me.grpSelDat.Controls.Add(Me.lblSelT1)
        Me.grpSelDat.Controls.Add(Me.lblSelTB)
        Me.grpSelDat.Controls.Add(Me.lblSelT2)
        Me.grpSelDat.Controls.Add(Me.lblOutX2)
        Me.grpSelDat.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSelDat.Location = New System.Drawing.Point(8, 8)
        Me.grpSelDat.Name = "grpSelDat"
        Me.grpSelDat.Size = New System.Drawing.Size(590, 260)
        Me.grpSelDat.TabIndex = 0
        Me.grpSelDat.TabStop = False
        Me.grpSelDat.Text = "Definition der Daten - spaltenweise"
        '
        'cmdSel10
        '
        Me.cmdSel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSel10.Image = CType(resources.GetObject("cmdSel10.Image"), System.Drawing.Image)
        Me.cmdSel10.Location = New System.Drawing.Point(505, 232)
        Me.cmdSel10.Name = "cmdSel10"
        Me.cmdSel10.Size = New System.Drawing.Size(15, 17)
        Me.cmdSel10.TabIndex = 30
        '
        'cmdSel9
        '
        Me.cmdSel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSel9.Image = CType(resources.GetObject("cmdSel9.Image"), System.Drawing.Image)
        Me.cmdSel9.Location = New System.Drawing.Point(505, 210)
        Me.cmdSel9.Name = "cmdSel9"
        Me.cmdSel9.Size = New System.Drawing.Size(15, 17)
        Me.cmdSel9.TabIndex = 26
        '
        'cmdSel8
        '
        Me.cmdSel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSel8.Image = CType(resources.GetObject("cmdSel8.Image"), System.Drawing.Image)
        Me.cmdSel8.Location = New System.Drawing.Point(505, 188)
        Me.cmdSel8.Name = "cmdSel8"
        Me.cmdSel8.Size = New System.Drawing.Size(15, 17)
        Me.cmdSel8.TabIndex = 30
        '
        'nudOut9
        '
        Me.nudOut9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOut9.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOut9.Location = New System.Drawing.Point(530, 209)
        Me.nudOut9.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOut9.Name = "nudOut9"
        Me.nudOut9.Size = New System.Drawing.Size(45, 20)
        Me.nudOut9.TabIndex = 27
        Me.nudOut9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdSel7
        '
        Me.cmdSel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSel7.Image = CType(resources.GetObject("cmdSel7.Image"), System.Drawing.Image)
        Me.cmdSel7.Location = New System.Drawing.Point(505, 166)
        Me.cmdSel7.Name = "cmdSel7"
        Me.cmdSel7.Size = New System.Drawing.Size(15, 17)
        Me.cmdSel7.TabIndex = 26
        '
        'nudOut7
        '
        Me.nudOut7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOut7.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOut7.Location = New System.Drawing.Point(530, 165)
        Me.nudOut7.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOut7.Name = "nudOut7"
        Me.nudOut7.Size = New System.Drawing.Size(45, 20)
        Me.nudOut7.TabIndex = 27
        Me.nudOut7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdSel6
        '
        Me.cmdSel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSel6.Image = CType(resources.GetObject("cmdSel6.Image"), System.Drawing.Image)
        Me.cmdSel6.Location = New System.Drawing.Point(505, 144)
        Me.cmdSel6.Name = "cmdSel6"
        Me.cmdSel6.Size = New System.Drawing.Size(15, 17)
        Me.cmdSel6.TabIndex = 22
        '
        'nudOut10
        '
        Me.nudOut10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOut10.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOut10.Location = New System.Drawing.Point(530, 231)
        Me.nudOut10.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOut10.Name = "nudOut10"
        Me.nudOut10.Size = New System.Drawing.Size(45, 20)
        Me.nudOut10.TabIndex = 31
        Me.nudOut10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdSel5
        '
        Me.cmdSel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSel5.Image = CType(resources.GetObject("cmdSel5.Image"), System.Drawing.Image)
        Me.cmdSel5.Location = New System.Drawing.Point(505, 122)
        Me.cmdSel5.Name = "cmdSel5"
        Me.cmdSel5.Size = New System.Drawing.Size(15, 17)
        Me.cmdSel5.TabIndex = 18
        '
        'nudOut8
        '
        Me.nudOut8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOut8.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOut8.Location = New System.Drawing.Point(530, 187)
        Me.nudOut8.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOut8.Name = "nudOut8"
        Me.nudOut8.Size = New System.Drawing.Size(45, 20)
        Me.nudOut8.TabIndex = 31
        Me.nudOut8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdSel4
        '
        Me.cmdSel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSel4.Image = CType(resources.GetObject("cmdSel4.Image"), System.Drawing.Image)
        Me.cmdSel4.Location = New System.Drawing.Point(505, 100)
        Me.cmdSel4.Name = "cmdSel4"
        Me.cmdSel4.Size = New System.Drawing.Size(15, 17)
        Me.cmdSel4.TabIndex = 14
        '
        'cmdSel3
        '
        Me.cmdSel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSel3.Image = CType(resources.GetObject("cmdSel3.Image"), System.Drawing.Image)
        Me.cmdSel3.Location = New System.Drawing.Point(505, 78)
        Me.cmdSel3.Name = "cmdSel3"
        Me.cmdSel3.Size = New System.Drawing.Size(15, 17)
        Me.cmdSel3.TabIndex = 10
        '
        'nudOut6
        '
        Me.nudOut6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOut6.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOut6.Location = New System.Drawing.Point(530, 143)
        Me.nudOut6.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOut6.Name = "nudOut6"
        Me.nudOut6.Size = New System.Drawing.Size(45, 20)
        Me.nudOut6.TabIndex = 23
        Me.nudOut6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdSel2
        '
        Me.cmdSel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSel2.Image = CType(resources.GetObject("cmdSel2.Image"), System.Drawing.Image)
        Me.cmdSel2.Location = New System.Drawing.Point(505, 56)
        Me.cmdSel2.Name = "cmdSel2"
        Me.cmdSel2.Size = New System.Drawing.Size(15, 17)
        Me.cmdSel2.TabIndex = 6
        '
        'cmdSel1
        '
        Me.cmdSel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSel1.Image = CType(resources.GetObject("cmdSel1.Image"), System.Drawing.Image)
        Me.cmdSel1.Location = New System.Drawing.Point(505, 34)
        Me.cmdSel1.Name = "cmdSel1"
        Me.cmdSel1.Size = New System.Drawing.Size(15, 17)
        Me.cmdSel1.TabIndex = 2
        '
        'pnlSel10
        '
        Me.pnlSel10.Controls.Add(Me.txtSelT103)
        Me.pnlSel10.Controls.Add(Me.txtSelT10T)
        Me.pnlSel10.Controls.Add(Me.txtSelT10B)
        Me.pnlSel10.Controls.Add(Me.txtSelT101)
        Me.pnlSel10.Controls.Add(Me.txtSelT102)
        Me.pnlSel10.Enabled = False
        Me.pnlSel10.Location = New System.Drawing.Point(178, 229)
        Me.pnlSel10.Name = "pnlSel10"
        Me.pnlSel10.Size = New System.Drawing.Size(322, 23)
        Me.pnlSel10.TabIndex = 104
        '
        'txtSelT103
        '
        Me.txtSelT103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT103.Location = New System.Drawing.Point(110, 1)
        Me.txtSelT103.Name = "txtSelT103"
        Me.txtSelT103.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT103.TabIndex = 2
        '
        'txtSelT10T
        '
        Me.txtSelT10T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT10T.Location = New System.Drawing.Point(155, 1)
        Me.txtSelT10T.Name = "txtSelT10T"
        Me.txtSelT10T.Size = New System.Drawing.Size(78, 20)
        Me.txtSelT10T.TabIndex = 3
        '
        'txtSelT10B
        '
        Me.txtSelT10B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT10B.Location = New System.Drawing.Point(236, 1)
        Me.txtSelT10B.Name = "txtSelT10B"
        Me.txtSelT10B.Size = New System.Drawing.Size(85, 20)
        Me.txtSelT10B.TabIndex = 4
        '
        'txtSelT101
        '
        Me.txtSelT101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT101.Location = New System.Drawing.Point(1, 1)
        Me.txtSelT101.Name = "txtSelT101"
        Me.txtSelT101.Size = New System.Drawing.Size(61, 20)
        Me.txtSelT101.TabIndex = 0
        '
        'txtSelT102
        '
        Me.txtSelT102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT102.Location = New System.Drawing.Point(65, 1)
        Me.txtSelT102.Name = "txtSelT102"
        Me.txtSelT102.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT102.TabIndex = 1
        '
        'nudOut4
        '
        Me.nudOut4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOut4.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOut4.Location = New System.Drawing.Point(530, 99)
        Me.nudOut4.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOut4.Name = "nudOut4"
        Me.nudOut4.Size = New System.Drawing.Size(45, 20)
        Me.nudOut4.TabIndex = 15
        Me.nudOut4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlSel8
        '
        Me.pnlSel8.Controls.Add(Me.txtSelT83)
        Me.pnlSel8.Controls.Add(Me.txtSelT8T)
        Me.pnlSel8.Controls.Add(Me.txtSelT8B)
        Me.pnlSel8.Controls.Add(Me.txtSelT81)
        Me.pnlSel8.Controls.Add(Me.txtSelT82)
        Me.pnlSel8.Enabled = False
        Me.pnlSel8.Location = New System.Drawing.Point(178, 185)
        Me.pnlSel8.Name = "pnlSel8"
        Me.pnlSel8.Size = New System.Drawing.Size(322, 23)
        Me.pnlSel8.TabIndex = 104
        '
        'txtSelT83
        '
        Me.txtSelT83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT83.Location = New System.Drawing.Point(110, 1)
        Me.txtSelT83.Name = "txtSelT83"
        Me.txtSelT83.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT83.TabIndex = 2
        '
        'txtSelT8T
        '
        Me.txtSelT8T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT8T.Location = New System.Drawing.Point(155, 1)
        Me.txtSelT8T.Name = "txtSelT8T"
        Me.txtSelT8T.Size = New System.Drawing.Size(78, 20)
        Me.txtSelT8T.TabIndex = 3
        '
        'txtSelT8B
        '
        Me.txtSelT8B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT8B.Location = New System.Drawing.Point(236, 1)
        Me.txtSelT8B.Name = "txtSelT8B"
        Me.txtSelT8B.Size = New System.Drawing.Size(85, 20)
        Me.txtSelT8B.TabIndex = 4
        '
        'txtSelT81
        '
        Me.txtSelT81.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT81.Location = New System.Drawing.Point(1, 1)
        Me.txtSelT81.Name = "txtSelT81"
        Me.txtSelT81.Size = New System.Drawing.Size(61, 20)
        Me.txtSelT81.TabIndex = 0
        '
        'txtSelT82
        '
        Me.txtSelT82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT82.Location = New System.Drawing.Point(65, 1)
        Me.txtSelT82.Name = "txtSelT82"
        Me.txtSelT82.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT82.TabIndex = 1
        '
        'pnlSel9
        '
        Me.pnlSel9.Controls.Add(Me.txtSelT93)
        Me.pnlSel9.Controls.Add(Me.txtSelT9T)
        Me.pnlSel9.Controls.Add(Me.txtSelT9B)
        Me.pnlSel9.Controls.Add(Me.txtSelT91)
        Me.pnlSel9.Controls.Add(Me.txtSelT92)
        Me.pnlSel9.Enabled = False
        Me.pnlSel9.Location = New System.Drawing.Point(178, 207)
        Me.pnlSel9.Name = "pnlSel9"
        Me.pnlSel9.Size = New System.Drawing.Size(322, 23)
        Me.pnlSel9.TabIndex = 103
        '
        'txtSelT93
        '
        Me.txtSelT93.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT93.Location = New System.Drawing.Point(110, 1)
        Me.txtSelT93.Name = "txtSelT93"
        Me.txtSelT93.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT93.TabIndex = 2
        '
        'txtSelT9T
        '
        Me.txtSelT9T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT9T.Location = New System.Drawing.Point(155, 1)
        Me.txtSelT9T.Name = "txtSelT9T"
        Me.txtSelT9T.Size = New System.Drawing.Size(78, 20)
        Me.txtSelT9T.TabIndex = 3
        '
        'txtSelT9B
        '
        Me.txtSelT9B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT9B.Location = New System.Drawing.Point(236, 1)
        Me.txtSelT9B.Name = "txtSelT9B"
        Me.txtSelT9B.Size = New System.Drawing.Size(85, 20)
        Me.txtSelT9B.TabIndex = 4
        '
        'txtSelT91
        '
        Me.txtSelT91.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT91.Location = New System.Drawing.Point(1, 1)
        Me.txtSelT91.Name = "txtSelT91"
        Me.txtSelT91.Size = New System.Drawing.Size(61, 20)
        Me.txtSelT91.TabIndex = 0
        '
        'txtSelT92
        '
        Me.txtSelT92.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT92.Location = New System.Drawing.Point(65, 1)
        Me.txtSelT92.Name = "txtSelT92"
        Me.txtSelT92.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT92.TabIndex = 1
        '
        'nudOut5
        '
        Me.nudOut5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudOut5.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOut5.Location = New System.Drawing.Point(530, 121)
        Me.nudOut5.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOut5.Name = "nudOut5"
        Me.nudOut5.Size = New System.Drawing.Size(45, 20)
        Me.nudOut5.TabIndex = 19
        Me.nudOut5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlSel7
        '
        Me.pnlSel7.Controls.Add(Me.txtSelT73)
        Me.pnlSel7.Controls.Add(Me.txtSelT7T)
        Me.pnlSel7.Controls.Add(Me.txtSelT7B)
        Me.pnlSel7.Controls.Add(Me.txtSelT71)
        Me.pnlSel7.Controls.Add(Me.txtSelT72)
        Me.pnlSel7.Enabled = False
        Me.pnlSel7.Location = New System.Drawing.Point(178, 163)
        Me.pnlSel7.Name = "pnlSel7"
        Me.pnlSel7.Size = New System.Drawing.Size(322, 23)
        Me.pnlSel7.TabIndex = 103
        '
        'txtSelT73
        '
        Me.txtSelT73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT73.Location = New System.Drawing.Point(110, 1)
        Me.txtSelT73.Name = "txtSelT73"
        Me.txtSelT73.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT73.TabIndex = 2
        '
        'txtSelT7T
        '
        Me.txtSelT7T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT7T.Location = New System.Drawing.Point(155, 1)
        Me.txtSelT7T.Name = "txtSelT7T"
        Me.txtSelT7T.Size = New System.Drawing.Size(78, 20)
        Me.txtSelT7T.TabIndex = 3
        '
        'txtSelT7B
        '
        Me.txtSelT7B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT7B.Location = New System.Drawing.Point(236, 1)
        Me.txtSelT7B.Name = "txtSelT7B"
        Me.txtSelT7B.Size = New System.Drawing.Size(85, 20)
        Me.txtSelT7B.TabIndex = 4
        '
        'txtSelT71
        '
        Me.txtSelT71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT71.Location = New System.Drawing.Point(1, 1)
        Me.txtSelT71.Name = "txtSelT71"
        Me.txtSelT71.Size = New System.Drawing.Size(61, 20)
        Me.txtSelT71.TabIndex = 0
        '
        'txtSelT72
        '
        Me.txtSelT72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT72.Location = New System.Drawing.Point(65, 1)
        Me.txtSelT72.Name = "txtSelT72"
        Me.txtSelT72.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT72.TabIndex = 1
        '
        'pnlSel6
        '
        Me.pnlSel6.Controls.Add(Me.txtSelT63)
        Me.pnlSel6.Controls.Add(Me.txtSelT6T)
        Me.pnlSel6.Controls.Add(Me.txtSelT6B)
        Me.pnlSel6.Controls.Add(Me.txtSelT61)
        Me.pnlSel6.Controls.Add(Me.txtSelT62)
        Me.pnlSel6.Enabled = False
        Me.pnlSel6.Location = New System.Drawing.Point(178, 141)
        Me.pnlSel6.Name = "pnlSel6"
        Me.pnlSel6.Size = New System.Drawing.Size(322, 23)
        Me.pnlSel6.TabIndex = 102
        '
        'txtSelT63
        '
        Me.txtSelT63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT63.Location = New System.Drawing.Point(110, 1)
        Me.txtSelT63.Name = "txtSelT63"
        Me.txtSelT63.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT63.TabIndex = 2
        '
        'txtSelT6T
        '
        Me.txtSelT6T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT6T.Location = New System.Drawing.Point(155, 1)
        Me.txtSelT6T.Name = "txtSelT6T"
        Me.txtSelT6T.Size = New System.Drawing.Size(78, 20)
        Me.txtSelT6T.TabIndex = 3
        '
        'txtSelT6B
        '
        Me.txtSelT6B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT6B.Location = New System.Drawing.Point(236, 1)
        Me.txtSelT6B.Name = "txtSelT6B"
        Me.txtSelT6B.Size = New System.Drawing.Size(85, 20)
        Me.txtSelT6B.TabIndex = 4
        '
        'txtSelT61
        '
        Me.txtSelT61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT61.Location = New System.Drawing.Point(1, 1)
        Me.txtSelT61.Name = "txtSelT61"
        Me.txtSelT61.Size = New System.Drawing.Size(61, 20)
        Me.txtSelT61.TabIndex = 0
        '
        'txtSelT62
        '
        Me.txtSelT62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT62.Location = New System.Drawing.Point(65, 1)
        Me.txtSelT62.Name = "txtSelT62"
        Me.txtSelT62.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT62.TabIndex = 1
        '
        'pnlSel5
        '
        Me.pnlSel5.Controls.Add(Me.txtSelT5T)
        Me.pnlSel5.Controls.Add(Me.txtSelT53)
        Me.pnlSel5.Controls.Add(Me.txtSelT5B)
        Me.pnlSel5.Controls.Add(Me.txtSelT52)
        Me.pnlSel5.Controls.Add(Me.txtSelT51)
        Me.pnlSel5.Enabled = False
        Me.pnlSel5.Location = New System.Drawing.Point(178, 119)
        Me.pnlSel5.Name = "pnlSel5"
        Me.pnlSel5.Size = New System.Drawing.Size(322, 23)
        Me.pnlSel5.TabIndex = 101
        '
        'txtSelT5T
        '
        Me.txtSelT5T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT5T.Location = New System.Drawing.Point(155, 1)
        Me.txtSelT5T.Name = "txtSelT5T"
        Me.txtSelT5T.Size = New System.Drawing.Size(78, 20)
        Me.txtSelT5T.TabIndex = 3
        '
        'txtSelT53
        '
        Me.txtSelT53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT53.Location = New System.Drawing.Point(110, 1)
        Me.txtSelT53.Name = "txtSelT53"
        Me.txtSelT53.Size = New System.Drawing.Size(42, 20)
        Me.txtSelT53.TabIndex = 2
        '
        'txtSelT5B
        '
        Me.txtSelT5B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSelT5B.Location = New System.Drawing.Point(236, 1)
        Me.txtSelT5B.Name = "txtSelT5B"
        Me.txtSelT5B.Size = New System.Drawing.Size(85, 20)
        Me.txtSelT5B.TabIndex = 4
    End Sub

End Class
