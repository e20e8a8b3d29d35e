Partial Class GedRed
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedRed))
        '
        'lblDf1
        '
        Me.lblDf1.Name = "lblDf1"
        Me.lblDf1.Size = New System.Drawing.Size(23, 13)
        Me.lblDf1.TabIndex = MskMaxS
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
        Me.lblDf.TabIndex = bsDaF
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
        Me.cmbDf2.Size = New System.Drawing.Size(37, MskMaxS)
        Me.cmbDf2.TabIndex = 12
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
        Me.cmbDv3.Size = New System.Drawing.Size(40, MskMaxS)
        Me.cmbDv3.TabIndex = 20
        '
        'cmbDv2
        '
        Me.cmbDv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv2.Items.AddRange(New Object() {"", " =", "<> "})
        Me.cmbDv2.Location = New System.Drawing.Point(72, 80)
        Me.cmbDv2.Name = "cmbDv2"
        Me.cmbDv2.Size = New System.Drawing.Size(40, MskMaxS)
        Me.cmbDv2.TabIndex = 16
        '
        'cmbDv1
        '
        Me.cmbDv1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv1.Items.AddRange(New Object() {"", " =", "<> "})
        Me.cmbDv1.Location = New System.Drawing.Point(72, 56)
        Me.cmbDv1.Name = "cmbDv1"
        Me.cmbDv1.Size = New System.Drawing.Size(40, MskMaxS)
        Me.cmbDv1.TabIndex = 7
        '
        'cmbDv0
        '
        Me.cmbDv0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDv0.Items.AddRange(New Object() {"", " =", "<>"})
        Me.cmbDv0.Location = New System.Drawing.Point(72, 32)
        Me.cmbDv0.MaxDropDownItems = 6
        Me.cmbDv0.Name = "cmbDv0"
        Me.cmbDv0.Size = New System.Drawing.Size(40, MskMaxS)
        Me.cmbDv0.TabIndex = 1
        '
        'tabEli
        '
        Me.tabEli.BackColor = System.Drawing.SystemColors.Control
        Me.tabEli.Controls.Add(Me.lblAddSel4)
        Me.tabEli.Controls.Add(Me.lblPaRmk4)
        Me.tabEli.Controls.Add(Me.lblLoc4)
        Me.tabEli.Controls.Add(Me.lblEliExpl1)
        Me.tabEli.Controls.Add(Me.grpEliSel)
        Me.tabEli.Location = New System.Drawing.Point(4, 22)
        Me.tabEli.Name = "tabEli"
        Me.tabEli.Size = New System.Drawing.Size(602, 329)
        Me.tabEli.TabIndex = 7
        Me.tabEli.Text = "Abwahl"
        '
        'lblAddSel4
        '
        Me.lblAddSel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAddSel4.AutoSize = True
        Me.lblAddSel4.ForeColor = System.Drawing.Color.Green
        Me.lblAddSel4.Location = New System.Drawing.Point(315, 298)
        Me.lblAddSel4.Name = "lblAddSel4"
        Me.lblAddSel4.Size = New System.Drawing.Size(118, 13)
        Me.lblAddSel4.TabIndex = 112
        Me.lblAddSel4.Text = "Zusatzauswahl aktiviert"
        Me.lblAddSel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddSel4.Visible = False
        '
        'lblPaRmk4
        '
        Me.lblPaRmk4.AutoSize = True
        Me.lblPaRmk4.ForeColor = System.Drawing.Color.Green
        Me.lblPaRmk4.Location = New System.Drawing.Point(20, 298)
        Me.lblPaRmk4.Name = "lblPaRmk4"
        Me.lblPaRmk4.Size = New System.Drawing.Size(131, 13)
        Me.lblPaRmk4.TabIndex = 111
        Me.lblPaRmk4.Text = "Personenauswahl aktiviert"
        Me.lblPaRmk4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLoc4
        '
        Me.lblLoc4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLoc4.AutoSize = True
        Me.lblLoc4.ForeColor = System.Drawing.Color.Green
        Me.lblLoc4.Location = New System.Drawing.Point(180, 298)
        Me.lblLoc4.Name = "lblLoc4"
        Me.lblLoc4.Size = New System.Drawing.Size(105, 13)
        Me.lblLoc4.TabIndex = 110
        Me.lblLoc4.Text = "Ortsauswahl aktiviert"
        Me.lblLoc4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLoc4.Visible = False
        '
        'lblEliExpl1
        '
        Me.lblEliExpl1.AutoSize = True
        Me.lblEliExpl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliExpl1.Location = New System.Drawing.Point(12, 12)
        Me.lblEliExpl1.Name = "lblEliExpl1"
        Me.lblEliExpl1.Size = New System.Drawing.Size(535, 26)
        Me.lblEliExpl1.TabIndex = 109
        Me.lblEliExpl1.Text = "Hiermit können Personen, die durch die vorhergehenden Auswahlen selektiert wurden," & _
    " ausgeschlossen werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dazu ist eine ein" & _
    "deutige Kennzeichnung im INDI Datensatz erforderlich."
        '
        'grpEliSel
        '
        Me.grpEliSel.Controls.Add(Me.lblEliExpl4)
        Me.grpEliSel.Controls.Add(Me.lblEliExpl3)
        Me.grpEliSel.Controls.Add(Me.lblEliExpl2)
        Me.grpEliSel.Controls.Add(Me.cmdEli1)
        Me.grpEliSel.Controls.Add(Me.pnlEli1)
        Me.grpEliSel.Controls.Add(Me.lblEliT1)
        Me.grpEliSel.Controls.Add(Me.lblEliT2)
        Me.grpEliSel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpEliSel.Location = New System.Drawing.Point(12, 44)
        Me.grpEliSel.Name = "grpEliSel"
        Me.grpEliSel.Size = New System.Drawing.Size(580, 152)
        Me.grpEliSel.TabIndex = 94
        Me.grpEliSel.TabStop = False
        Me.grpEliSel.Text = "Eliminierung Personen mit folgenden Tags"
        '
        'lblEliExpl4
        '
        Me.lblEliExpl4.AutoSize = True
        Me.lblEliExpl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliExpl4.Location = New System.Drawing.Point(12, 74)
        Me.lblEliExpl4.Name = "lblEliExpl4"
        Me.lblEliExpl4.Size = New System.Drawing.Size(519, 26)
        Me.lblEliExpl4.TabIndex = 112
        Me.lblEliExpl4.Text = "In beiden Fällen darf der Suchtext mit * enden. In diesem Fall wir nur geprüft, ob" & _
    " der Text in der ged-Datei mit " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "diese" & _
    "m angegebenen Text beginnt, unabhängig vom Inhalt des weiteren Textes."
        '
        'lblEliExpl3
        '
        Me.lblEliExpl3.AutoSize = True
        Me.lblEliExpl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliExpl3.Location = New System.Drawing.Point(12, 45)
        Me.lblEliExpl3.Name = "lblEliExpl3"
        Me.lblEliExpl3.Size = New System.Drawing.Size(536, 26)
        Me.lblEliExpl3.TabIndex = 111
        Me.lblEliExpl3.Text = resources.GetString("lblEliExpl3.Text")
        '
        'lblEliExpl2
        '
        Me.lblEliExpl2.AutoSize = True
        Me.lblEliExpl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliExpl2.Location = New System.Drawing.Point(12, 16)
        Me.lblEliExpl2.Name = "lblEliExpl2"
        Me.lblEliExpl2.Size = New System.Drawing.Size(543, 26)
        Me.lblEliExpl2.TabIndex = 109
        Me.lblEliExpl2.Text = resources.GetString("lblEliExpl2.Text")
        '
        'cmdEli1
        '
        Me.cmdEli1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEli1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEli1.Image = CType(resources.GetObject("cmdEli1.Image"), System.Drawing.Image)
        Me.cmdEli1.Location = New System.Drawing.Point(iMaxProb, 124)
        Me.cmdEli1.Name = "cmdEli1"
        Me.cmdEli1.Size = New System.Drawing.Size(15, 17)
        Me.cmdEli1.TabIndex = 98
        '
        'pnlEli1
        '
        Me.pnlEli1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlEli1.Controls.Add(Me.txtEliT12)
        Me.pnlEli1.Controls.Add(Me.txtEliT11)
        Me.pnlEli1.Location = New System.Drawing.Point(26, 121)
        Me.pnlEli1.Name = "pnlEli1"
        Me.pnlEli1.Size = New System.Drawing.Size(470, 23)
        Me.pnlEli1.TabIndex = 108
        '
        'txtEliT12
        '
        Me.txtEliT12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEliT12.Location = New System.Drawing.Point(215, 1)
        Me.txtEliT12.Name = "txtEliT12"
        Me.txtEliT12.Size = New System.Drawing.Size(250, 20)
        Me.txtEliT12.TabIndex = 1
        '
        'txtEliT11
        '
        Me.txtEliT11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEliT11.Location = New System.Drawing.Point(1, 1)
        Me.txtEliT11.Name = "txtEliT11"
        Me.txtEliT11.Size = New System.Drawing.Size(210, 20)
        Me.txtEliT11.TabIndex = 0
        '
        'lblEliT1
        '
        Me.lblEliT1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEliT1.AutoSize = True
        Me.lblEliT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliT1.Location = New System.Drawing.Point(27, 106)
        Me.lblEliT1.Name = "lblEliT1"
        Me.lblEliT1.Size = New System.Drawing.Size(75, 13)
        Me.lblEliT1.TabIndex = 101
        Me.lblEliT1.Text = "TAG_1 [xxx][*]"
        '
        'lblEliT2
        '
        Me.lblEliT2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEliT2.AutoSize = True
        Me.lblEliT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliT2.Location = New System.Drawing.Point(242, 106)
        Me.lblEliT2.Name = "lblEliT2"
        Me.lblEliT2.Size = New System.Drawing.Size(75, 13)
        Me.lblEliT2.TabIndex = 102
        Me.lblEliT2.Text = "TAG_2 [xxx][*]"
        '
        'tabDatSel
        '
        Me.tabDatSel.BackColor = System.Drawing.SystemColors.Control
        Me.tabDatSel.Controls.Add(Me.cmdCancel)
        Me.tabDatSel.Controls.Add(Me.grpDatSel)
        Me.tabDatSel.Controls.Add(Me.grpDataSel)
        Me.tabDatSel.Controls.Add(Me.cmdShowExpl)
        Me.tabDatSel.Controls.Add(Me.grpFamAsso)
        Me.tabDatSel.Location = New System.Drawing.Point(4, 22)
        Me.tabDatSel.Name = "tabDatSel"
        Me.tabDatSel.Size = New System.Drawing.Size(602, 329)
        Me.tabDatSel.TabIndex = 4
        Me.tabDatSel.Text = "Datenauswahl"
        '
        'cmdCancel
        '
        Me.cmdCancel.Enabled = False
        Me.cmdCancel.Location = New System.Drawing.Point(506, 44)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(56, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Abbruch"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'grpDatSel
        '
        Me.grpDatSel.Controls.Add(Me.lblTagRexExpl)
        Me.grpDatSel.Controls.Add(Me.cmdSearch)
        Me.grpDatSel.Controls.Add(Me.lblTagRec)
        Me.grpDatSel.Controls.Add(Me.pnlTagRec)
        Me.grpDatSel.Controls.Add(Me.cmdTypeTxt)
        Me.grpDatSel.Controls.Add(Me.cmdLvl2Tag)
        Me.grpDatSel.Controls.Add(Me.cmdLvl1Tag)
        Me.grpDatSel.Controls.Add(Me.cmdTagRec)
        Me.grpDatSel.Controls.Add(Me.clbTypeTxt)
        Me.grpDatSel.Controls.Add(Me.clbLvl2Tag)
        Me.grpDatSel.Controls.Add(Me.lblTypeTxt)
        Me.grpDatSel.Controls.Add(Me.clbLvl1Tag)
        Me.grpDatSel.Controls.Add(Me.lblLvl2Tag)
        Me.grpDatSel.Controls.Add(Me.lblLvl1Tag)
        Me.grpDatSel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDatSel.Location = New System.Drawing.Point(12, 68)
        Me.grpDatSel.Name = "grpDatSel"
        Me.grpDatSel.Size = New System.Drawing.Size(578, 248)
        Me.grpDatSel.TabIndex = 2
        Me.grpDatSel.TabStop = False
        Me.grpDatSel.Text = "Übertrage die nachfolgend markierten Tags, Datensätze und TYPE-Arten"
        '
        'lblTagRexExpl
        '
        Me.lblTagRexExpl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagRexExpl.Location = New System.Drawing.Point(9, 143)
        Me.lblTagRexExpl.Name = "lblTagRexExpl"
        Me.lblTagRexExpl.Size = New System.Drawing.Size(136, 67)
        Me.lblTagRexExpl.TabIndex = 81
        Me.lblTagRexExpl.Text = "OBJE + ASSO im 1. Reiter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selektierbar"
        '
        'cmdSearch
        '
        Me.cmdSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSearch.Location = New System.Drawing.Point(40, 213)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(56, 23)
        Me.cmdSearch.TabIndex = 5
        Me.cmdSearch.Text = "Suchen"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'lblTagRec
        '
        Me.lblTagRec.AutoSize = True
        Me.lblTagRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagRec.Location = New System.Drawing.Point(10, 19)
        Me.lblTagRec.Name = "lblTagRec"
        Me.lblTagRec.Size = New System.Drawing.Size(93, 26)
        Me.lblTagRec.TabIndex = 11
        Me.lblTagRec.Text = "Datensätze" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+ Tags alle Stufen"
        '
        'pnlTagRec
        '
        Me.pnlTagRec.BackColor = System.Drawing.SystemColors.Window
        Me.pnlTagRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTagRec.Controls.Add(Me.chkRecAsso)
        Me.pnlTagRec.Controls.Add(Me.chkRecLoc)
        Me.pnlTagRec.Controls.Add(Me.chkRecRepo)
        Me.pnlTagRec.Controls.Add(Me.chkRecSour)
        Me.pnlTagRec.Controls.Add(Me.chkRecNote)
        Me.pnlTagRec.Location = New System.Drawing.Point(10, 53)
        Me.pnlTagRec.Name = "pnlTagRec"
        Me.pnlTagRec.Size = New System.Drawing.Size(130, 82)
        Me.pnlTagRec.TabIndex = 4
        '
        'chkRecAsso
        '
        Me.chkRecAsso.AutoSize = True
        Me.chkRecAsso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRecAsso.Location = New System.Drawing.Point(2, 64)
        Me.chkRecAsso.Name = "chkRecAsso"
        Me.chkRecAsso.Size = New System.Drawing.Size(120, 17)
        Me.chkRecAsso.TabIndex = 4
        Me.chkRecAsso.Text = "ASSO Beziehungen"
        Me.chkRecAsso.UseVisualStyleBackColor = True
        '
        'chkRecLoc
        '
        Me.chkRecLoc.AutoSize = True
        Me.chkRecLoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRecLoc.Location = New System.Drawing.Point(2, 46)
        Me.chkRecLoc.Name = "chkRecLoc"
        Me.chkRecLoc.Size = New System.Drawing.Size(127, 17)
        Me.chkRecLoc.TabIndex = 3
        Me.chkRecLoc.Text = "_LOC Ortsverwaltung"
        Me.chkRecLoc.UseVisualStyleBackColor = True
        '
        'chkRecRepo
        '
        Me.chkRecRepo.AutoSize = True
        Me.chkRecRepo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRecRepo.Location = New System.Drawing.Point(2, 31)
        Me.chkRecRepo.Name = "chkRecRepo"
        Me.chkRecRepo.Size = New System.Drawing.Size(133, 17)
        Me.chkRecRepo.TabIndex = 2
        Me.chkRecRepo.Text = "REPO Aufbewahr-Orte"
        Me.chkRecRepo.UseVisualStyleBackColor = True
        '
        'chkRecSour
        '
        Me.chkRecSour.AutoSize = True
        Me.chkRecSour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRecSour.Location = New System.Drawing.Point(2, 16)
        Me.chkRecSour.Name = "chkRecSour"
        Me.chkRecSour.Size = New System.Drawing.Size(96, 17)
        Me.chkRecSour.TabIndex = 1
        Me.chkRecSour.Text = "SOUR Quellen"
        Me.chkRecSour.UseVisualStyleBackColor = True
        '
        'chkRecNote
        '
        Me.chkRecNote.AutoSize = True
        Me.chkRecNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRecNote.Location = New System.Drawing.Point(2, 1)
        Me.chkRecNote.Name = "chkRecNote"
        Me.chkRecNote.Size = New System.Drawing.Size(108, 17)
        Me.chkRecNote.TabIndex = 0
        Me.chkRecNote.Text = "[S]NOTE Notizen"
        Me.chkRecNote.UseVisualStyleBackColor = True
        '
        'cmdTypeTxt
        '
        Me.cmdTypeTxt.Image = CType(resources.GetObject("cmdTypeTxt.Image"), System.Drawing.Image)
        Me.cmdTypeTxt.Location = New System.Drawing.Point(544, 15)
        Me.cmdTypeTxt.Name = "cmdTypeTxt"
        Me.cmdTypeTxt.Size = New System.Drawing.Size(20, 20)
        Me.cmdTypeTxt.TabIndex = 3
        '
        'cmdLvl2Tag
        '
        Me.cmdLvl2Tag.Image = CType(resources.GetObject("cmdLvl2Tag.Image"), System.Drawing.Image)
        Me.cmdLvl2Tag.Location = New System.Drawing.Point(402, 15)
        Me.cmdLvl2Tag.Name = "cmdLvl2Tag"
        Me.cmdLvl2Tag.Size = New System.Drawing.Size(20, 20)
        Me.cmdLvl2Tag.TabIndex = 2
        '
        'cmdLvl1Tag
        '
        Me.cmdLvl1Tag.Image = CType(resources.GetObject("cmdLvl1Tag.Image"), System.Drawing.Image)
        Me.cmdLvl1Tag.Location = New System.Drawing.Point(260, 15)
        Me.cmdLvl1Tag.Name = "cmdLvl1Tag"
        Me.cmdLvl1Tag.Size = New System.Drawing.Size(20, 20)
        Me.cmdLvl1Tag.TabIndex = 1
        '
        'cmdTagRec
        '
        Me.cmdTagRec.Image = CType(resources.GetObject("cmdTagRec.Image"), System.Drawing.Image)
        Me.cmdTagRec.Location = New System.Drawing.Point(118, 29)
        Me.cmdTagRec.Name = "cmdTagRec"
        Me.cmdTagRec.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagRec.TabIndex = 0
        '
        'clbTypeTxt
        '
        Me.clbTypeTxt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.clbTypeTxt.CheckOnClick = True
        Me.clbTypeTxt.FormattingEnabled = True
        Me.clbTypeTxt.Items.AddRange(New Object() {"RELI", "CIVIL"})
        Me.clbTypeTxt.Location = New System.Drawing.Point(436, 38)
        Me.clbTypeTxt.Name = "clbTypeTxt"
        Me.clbTypeTxt.Size = New System.Drawing.Size(130, 199)
        Me.clbTypeTxt.TabIndex = 8
        '
        'clbLvl2Tag
        '
        Me.clbLvl2Tag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.clbLvl2Tag.CheckOnClick = True
        Me.clbLvl2Tag.FormattingEnabled = True
        Me.clbLvl2Tag.Items.AddRange(New Object() {"DATE", "PLAC"})
        Me.clbLvl2Tag.Location = New System.Drawing.Point(294, 38)
        Me.clbLvl2Tag.Name = "clbLvl2Tag"
        Me.clbLvl2Tag.Size = New System.Drawing.Size(130, 199)
        Me.clbLvl2Tag.TabIndex = 8
        '
        'lblTypeTxt
        '
        Me.lblTypeTxt.AutoSize = True
        Me.lblTypeTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTypeTxt.Location = New System.Drawing.Point(436, MskMaxS)
        Me.lblTypeTxt.Name = "lblTypeTxt"
        Me.lblTypeTxt.Size = New System.Drawing.Size(65, 13)
        Me.lblTypeTxt.TabIndex = 7
        Me.lblTypeTxt.Text = "TYPE Texte"
        '
        'clbLvl1Tag
        '
        Me.clbLvl1Tag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.clbLvl1Tag.CheckOnClick = True
        Me.clbLvl1Tag.FormattingEnabled = True
        Me.clbLvl1Tag.Items.AddRange(New Object() {"CAST", "DSCR", "FACT", "IDNO", "NATI", "NCHI", "NMR", "PROP", "RESI", "SSN", "TITL", "BIRT", "CHR"})
        Me.clbLvl1Tag.Location = New System.Drawing.Point(152, 38)
        Me.clbLvl1Tag.Name = "clbLvl1Tag"
        Me.clbLvl1Tag.Size = New System.Drawing.Size(130, 199)
        Me.clbLvl1Tag.TabIndex = 8
        '
        'lblLvl2Tag
        '
        Me.lblLvl2Tag.AutoSize = True
        Me.lblLvl2Tag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLvl2Tag.Location = New System.Drawing.Point(294, MskMaxS)
        Me.lblLvl2Tag.Name = "lblLvl2Tag"
        Me.lblLvl2Tag.Size = New System.Drawing.Size(68, 13)
        Me.lblLvl2Tag.TabIndex = 7
        Me.lblLvl2Tag.Text = "Stufe-2 Tags"
        '
        'lblLvl1Tag
        '
        Me.lblLvl1Tag.AutoSize = True
        Me.lblLvl1Tag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLvl1Tag.Location = New System.Drawing.Point(152, MskMaxS)
        Me.lblLvl1Tag.Name = "lblLvl1Tag"
        Me.lblLvl1Tag.Size = New System.Drawing.Size(68, 13)
        Me.lblLvl1Tag.TabIndex = 6
        Me.lblLvl1Tag.Text = "Stufe-1 Tags"
        '
        'grpDataSel
        '
        Me.grpDataSel.Controls.Add(Me.rdbDataSel2)
        Me.grpDataSel.Controls.Add(Me.rdbDataSel1)
        Me.grpDataSel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDataSel.Location = New System.Drawing.Point(12, 8)
        Me.grpDataSel.Name = "grpDataSel"
        Me.grpDataSel.Size = New System.Drawing.Size(164, 59)
        Me.grpDataSel.TabIndex = 0
        Me.grpDataSel.TabStop = False
        Me.grpDataSel.Text = "Auswahl der Datengruppen"
        '
        'rdbDataSel2
        '
        Me.rdbDataSel2.AutoSize = True
        Me.rdbDataSel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDataSel2.Location = New System.Drawing.Point(12, 35)
        Me.rdbDataSel2.Name = "rdbDataSel2"
        Me.rdbDataSel2.Size = New System.Drawing.Size(120, 17)
        Me.rdbDataSel2.TabIndex = 1
        Me.rdbDataSel2.Text = "TYPE/Tag Auswahl"
        Me.rdbDataSel2.UseVisualStyleBackColor = True
        '
        'rdbDataSel1
        '
        Me.rdbDataSel1.AutoSize = True
        Me.rdbDataSel1.Checked = True
        Me.rdbDataSel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDataSel1.Location = New System.Drawing.Point(12, 16)
        Me.rdbDataSel1.Name = "rdbDataSel1"
        Me.rdbDataSel1.Size = New System.Drawing.Size(111, 17)
        Me.rdbDataSel1.TabIndex = 0
        Me.rdbDataSel1.TabStop = True
        Me.rdbDataSel1.Text = "Standard Auswahl"
        Me.rdbDataSel1.UseVisualStyleBackColor = True
        '
        'cmdShowExpl
        '
        Me.cmdShowExpl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowExpl.ForeColor = System.Drawing.Color.Salmon
        Me.cmdShowExpl.Location = New System.Drawing.Point(521, 11)
        Me.cmdShowExpl.Name = "cmdShowExpl"
        Me.cmdShowExpl.Size = New System.Drawing.Size(28, 26)
        Me.cmdShowExpl.TabIndex = 4
        Me.cmdShowExpl.Text = "?"
        Me.cmdShowExpl.UseVisualStyleBackColor = True
        '
        'tabOpt
        '
        Me.tabOpt.BackColor = System.Drawing.SystemColors.Control
        Me.tabOpt.Controls.Add(Me.tabOptions)
        Me.tabOpt.Location = New System.Drawing.Point(4, 22)
        Me.tabOpt.Name = "tabOpt"
        Me.tabOpt.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOpt.Size = New System.Drawing.Size(602, 329)
        Me.tabOpt.TabIndex = 2
        Me.tabOpt.Text = "Optionen"
        '
        'tabOptions
        '
        Me.tabOptions.Controls.Add(Me.tabOptEin)
        Me.tabOptions.Controls.Add(Me.tabOptAus)
        Me.tabOptions.Location = New System.Drawing.Point(1, 1)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(600, 326)
        Me.tabOptions.TabIndex = 0
        '
        'tabOptEin
        '
        Me.tabOptEin.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptEin.Controls.Add(Me.grpLog)
        Me.tabOptEin.Controls.Add(Me.grpDateIn)
        Me.tabOptEin.Controls.Add(Me.grpNoSo)
        Me.tabOptEin.Location = New System.Drawing.Point(4, 22)
        Me.tabOptEin.Name = "tabOptEin"
        Me.tabOptEin.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOptEin.Size = New System.Drawing.Size(592, 300)
        Me.tabOptEin.TabIndex = 0
        Me.tabOptEin.Text = " Eingaben "
        '
        'grpLog
        '
        Me.grpLog.Controls.Add(Me.chkSuppDateInLog)
        Me.grpLog.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLog.Location = New System.Drawing.Point(322, 6)
        Me.grpLog.Name = "grpLog"
        Me.grpLog.Size = New System.Drawing.Size(258, 88)
        Me.grpLog.TabIndex = 60
        Me.grpLog.TabStop = False
        Me.grpLog.Text = "Log-Datei"
        '
        'chkSuppDateInLog
        '
        Me.chkSuppDateInLog.AutoSize = True
        Me.chkSuppDateInLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSuppDateInLog.Location = New System.Drawing.Point(16, 16)
        Me.chkSuppDateInLog.Name = "chkSuppDateInLog"
        Me.chkSuppDateInLog.Size = New System.Drawing.Size(188, 17)
        Me.chkSuppDateInLog.TabIndex = 0
        Me.chkSuppDateInLog.Text = "Unterdrücke DATE Fehler in Datei"
        Me.chkSuppDateInLog.UseVisualStyleBackColor = True
        '
        'grpDateIn
        '
        Me.grpDateIn.Controls.Add(Me.chkDateInY)
        Me.grpDateIn.Controls.Add(Me.chkDateInM)
        Me.grpDateIn.Controls.Add(Me.chkDateInD)
        Me.grpDateIn.Controls.Add(Me.lblDateIn)
        Me.grpDateIn.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateIn.Location = New System.Drawing.Point(12, 98)
        Me.grpDateIn.Name = "grpDateIn"
        Me.grpDateIn.Size = New System.Drawing.Size(420, 90)
        Me.grpDateIn.TabIndex = 59
        Me.grpDateIn.TabStop = False
        Me.grpDateIn.Text = "Datum Verarbeitung beim Einlesen"
        '
        'chkDateInY
        '
        Me.chkDateInY.AutoSize = True
        Me.chkDateInY.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDateInY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateInY.Location = New System.Drawing.Point(16, 66)
        Me.chkDateInY.Name = "chkDateInY"
        Me.chkDateInY.Size = New System.Drawing.Size(241, 17)
        Me.chkDateInY.TabIndex = 2
        Me.chkDateInY.Text = "Für Jahresangabe 186x ersetze ""x"" durch ""5"""
        Me.chkDateInY.UseVisualStyleBackColor = True
        '
        'chkDateInM
        '
        Me.chkDateInM.AutoSize = True
        Me.chkDateInM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateInM.Location = New System.Drawing.Point(16, bsDaI)
        Me.chkDateInM.Name = "chkDateInM"
        Me.chkDateInM.Size = New System.Drawing.Size(256, 17)
        Me.chkDateInM.TabIndex = 1
        Me.chkDateInM.Text = "Für Datum ohne Tag + Monat verwende ""01.07"""
        Me.chkDateInM.UseVisualStyleBackColor = True
        '
        'chkDateInD
        '
        Me.chkDateInD.AutoSize = True
        Me.chkDateInD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateInD.Location = New System.Drawing.Point(16, 32)
        Me.chkDateInD.Name = "chkDateInD"
        Me.chkDateInD.Size = New System.Drawing.Size(199, 17)
        Me.chkDateInD.TabIndex = 0
        Me.chkDateInD.Text = "Für Datum ohne Tag verwende ""15"""
        Me.chkDateInD.UseVisualStyleBackColor = True
        '
        'lblDateIn
        '
        Me.lblDateIn.AutoSize = True
        Me.lblDateIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateIn.Location = New System.Drawing.Point(8, 16)
        Me.lblDateIn.Name = "lblDateIn"
        Me.lblDateIn.Size = New System.Drawing.Size(400, 13)
        Me.lblDateIn.TabIndex = 6
        Me.lblDateIn.Text = "Um bei fehlenden Tagen/Monaten eine Selektion + Berechnung zu ermöglichen  ..."
        '
        'tabOptAus
        '
        Me.tabOptAus.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptAus.Controls.Add(Me.grpOut)
        Me.tabOptAus.Controls.Add(Me.grpOutRed)
        Me.tabOptAus.Controls.Add(Me.grpDiffMerge)
        Me.tabOptAus.Location = New System.Drawing.Point(4, 22)
        Me.tabOptAus.Name = "tabOptAus"
        Me.tabOptAus.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOptAus.Size = New System.Drawing.Size(592, 300)
        Me.tabOptAus.TabIndex = 1
        Me.tabOptAus.Text = " Ausgaben "
        '
        'grpOutRed
        '
        Me.grpOutRed.Controls.Add(Me.chkOutChan)
        Me.grpOutRed.Controls.Add(Me.lblAusPlac)
        Me.grpOutRed.Controls.Add(Me.nudAusPlac)
        Me.grpOutRed.Controls.Add(Me.chkSupVoidHWC)
        Me.grpOutRed.Controls.Add(Me.chkListYYYY)
        Me.grpOutRed.Controls.Add(Me.chkOutYYYY)
        Me.grpOutRed.Controls.Add(Me.chkOutUnkown)
        Me.grpOutRed.Controls.Add(Me.chkResnNote)
        Me.grpOutRed.Controls.Add(Me.chkResnLock)
        Me.grpOutRed.Controls.Add(Me.lblResn)
        Me.grpOutRed.Controls.Add(Me.chkResnPriv)
        Me.grpOutRed.Controls.Add(Me.chkResnConf)
        Me.grpOutRed.Controls.Add(Me.chk1PersFam)
        Me.grpOutRed.Controls.Add(Me.chkTransCode)
        Me.grpOutRed.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOutRed.Location = New System.Drawing.Point(317, 6)
        Me.grpOutRed.Name = "grpOutRed"
        Me.grpOutRed.Size = New System.Drawing.Size(263, 284)
        Me.grpOutRed.TabIndex = 1
        Me.grpOutRed.TabStop = False
        Me.grpOutRed.Text = "Ausgabe Steuerung"
        '
        'chkOutChan
        '
        Me.chkOutChan.AutoSize = True
        Me.chkOutChan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOutChan.Location = New System.Drawing.Point(12, 52)
        Me.chkOutChan.Name = "chkOutChan"
        Me.chkOutChan.Size = New System.Drawing.Size(189, 17)
        Me.chkOutChan.TabIndex = 108
        Me.chkOutChan.Text = "Übertrage CHAN, CREA, _CREAT"
        Me.chkOutChan.UseVisualStyleBackColor = True
        '
        'lblAusPlac
        '
        Me.lblAusPlac.AutoSize = True
        Me.lblAusPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAusPlac.Location = New System.Drawing.Point(44, 129)
        Me.lblAusPlac.Name = "lblAusPlac"
        Me.lblAusPlac.Size = New System.Drawing.Size(199, 13)
        Me.lblAusPlac.TabIndex = 107
        Me.lblAusPlac.Text = "PLAC Textteile für Ausgabe übernehmen"
        '
        'nudAusPlac
        '
        Me.nudAusPlac.Location = New System.Drawing.Point(12, 127)
        Me.nudAusPlac.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudAusPlac.Name = "nudAusPlac"
        Me.nudAusPlac.Size = New System.Drawing.Size(30, 20)
        Me.nudAusPlac.TabIndex = 106
        Me.nudAusPlac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkSupVoidHWC
        '
        Me.chkSupVoidHWC.AutoSize = True
        Me.chkSupVoidHWC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSupVoidHWC.Location = New System.Drawing.Point(12, 164)
        Me.chkSupVoidHWC.Name = "chkSupVoidHWC"
        Me.chkSupVoidHWC.Size = New System.Drawing.Size(225, 17)
        Me.chkSupVoidHWC.TabIndex = 105
        Me.chkSupVoidHWC.Text = "Unterdrücke @VOID@ Ausgabe für HWC"
        Me.chkSupVoidHWC.UseVisualStyleBackColor = True
        '
        'chkListYYYY
        '
        Me.chkListYYYY.AutoSize = True
        Me.chkListYYYY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkListYYYY.Location = New System.Drawing.Point(33, 105)
        Me.chkListYYYY.Name = "chkListYYYY"
        Me.chkListYYYY.Size = New System.Drawing.Size(144, 17)
        Me.chkListYYYY.TabIndex = 105
        Me.chkListYYYY.Text = "Liste Alt/Neu in log-Datei"
        Me.chkListYYYY.UseVisualStyleBackColor = True
        '
        'chkOutYYYY
        '
        Me.chkOutYYYY.AutoSize = True
        Me.chkOutYYYY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOutYYYY.Location = New System.Drawing.Point(12, 88)
        Me.chkOutYYYY.Name = "chkOutYYYY"
        Me.chkOutYYYY.Size = New System.Drawing.Size(178, 17)
        Me.chkOutYYYY.TabIndex = 105
        Me.chkOutYYYY.Text = "Übertrage Datum nur Jahreszahl"
        Me.chkOutYYYY.UseVisualStyleBackColor = True
        '
        'chkOutUnkown
        '
        Me.chkOutUnkown.AutoSize = True
        Me.chkOutUnkown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOutUnkown.Location = New System.Drawing.Point(12, 70)
        Me.chkOutUnkown.Name = "chkOutUnkown"
        Me.chkOutUnkown.Size = New System.Drawing.Size(209, 17)
        Me.chkOutUnkown.TabIndex = 105
        Me.chkOutUnkown.Text = "Übertrage unbekannte Stufe-0 Tags ..."
        Me.chkOutUnkown.UseVisualStyleBackColor = True
        '
        'chkResnNote
        '
        Me.chkResnNote.AutoSize = True
        Me.chkResnNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnNote.Location = New System.Drawing.Point(160, 238)
        Me.chkResnNote.Name = "chkResnNote"
        Me.chkResnNote.Size = New System.Drawing.Size(91, 17)
        Me.chkResnNote.TabIndex = 5
        Me.chkResnNote.Text = """NOTE ~xxx"""
        Me.chkResnNote.UseVisualStyleBackColor = True
        '
        'chkResnLock
        '
        Me.chkResnLock.AutoSize = True
        Me.chkResnLock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnLock.Location = New System.Drawing.Point(16, 220)
        Me.chkResnLock.Name = "chkResnLock"
        Me.chkResnLock.Size = New System.Drawing.Size(107, 17)
        Me.chkResnLock.TabIndex = 3
        Me.chkResnLock.Text = "gesperrt / locked"
        Me.chkResnLock.UseVisualStyleBackColor = True
        '
        'lblResn
        '
        Me.lblResn.AutoSize = True
        Me.lblResn.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblResn.Location = New System.Drawing.Point(8, 184)
        Me.lblResn.Name = "lblResn"
        Me.lblResn.Size = New System.Drawing.Size(232, 13)
        Me.lblResn.TabIndex = 104
        Me.lblResn.Text = "Unterdrücke mit RESN gekennzeichnete Daten"
        '
        'chkResnPriv
        '
        Me.chkResnPriv.AutoSize = True
        Me.chkResnPriv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnPriv.Location = New System.Drawing.Point(16, 238)
        Me.chkResnPriv.Name = "chkResnPriv"
        Me.chkResnPriv.Size = New System.Drawing.Size(97, 17)
        Me.chkResnPriv.TabIndex = 4
        Me.chkResnPriv.Text = "privat / privacy"
        Me.chkResnPriv.UseVisualStyleBackColor = True
        '
        'chkResnConf
        '
        Me.chkResnConf.AutoSize = True
        Me.chkResnConf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnConf.Location = New System.Drawing.Point(16, 202)
        Me.chkResnConf.Name = "chkResnConf"
        Me.chkResnConf.Size = New System.Drawing.Size(140, 17)
        Me.chkResnConf.TabIndex = 2
        Me.chkResnConf.Text = "vertraulich / confidential"
        Me.chkResnConf.UseVisualStyleBackColor = True
        '
        'chk1PersFam
        '
        Me.chk1PersFam.AutoSize = True
        Me.chk1PersFam.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chk1PersFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1PersFam.Location = New System.Drawing.Point(12, 34)
        Me.chk1PersFam.Name = "chk1PersFam"
        Me.chk1PersFam.Size = New System.Drawing.Size(159, 17)
        Me.chk1PersFam.TabIndex = 1
        Me.chk1PersFam.Text = "Übertrage FAM mit 1 Person"
        Me.chk1PersFam.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'chkTransCode
        '
        Me.chkTransCode.AutoSize = True
        Me.chkTransCode.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkTransCode.Enabled = False
        Me.chkTransCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTransCode.Location = New System.Drawing.Point(12, 16)
        Me.chkTransCode.Name = "chkTransCode"
        Me.chkTransCode.Size = New System.Drawing.Size(227, 17)
        Me.chkTransCode.TabIndex = 0
        Me.chkTransCode.Text = "Weitergabe der DS Individuell Code Werte"
        Me.chkTransCode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'grpDiffMerge
        '
        Me.grpDiffMerge.Controls.Add(Me.pnlDiffMerge)
        Me.grpDiffMerge.Controls.Add(Me.lblDiffMerge)
        Me.grpDiffMerge.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDiffMerge.Location = New System.Drawing.Point(12, 210)
        Me.grpDiffMerge.Name = "grpDiffMerge"
        Me.grpDiffMerge.Size = New System.Drawing.Size(293, 80)
        Me.grpDiffMerge.TabIndex = 3
        Me.grpDiffMerge.TabStop = False
        Me.grpDiffMerge.Text = """DiffMerge"" Vergleich"
        Me.grpDiffMerge.Visible = False
        '
        'pnlDiffMerge
        '
        Me.pnlDiffMerge.Controls.Add(Me.rdbDiffMerge2)
        Me.pnlDiffMerge.Controls.Add(Me.rdbDiffMerge1)
        Me.pnlDiffMerge.Location = New System.Drawing.Point(4, 30)
        Me.pnlDiffMerge.Name = "pnlDiffMerge"
        Me.pnlDiffMerge.Size = New System.Drawing.Size(250, 44)
        Me.pnlDiffMerge.TabIndex = 0
        '
        'rdbDiffMerge2
        '
        Me.rdbDiffMerge2.AutoSize = True
        Me.rdbDiffMerge2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDiffMerge2.Location = New System.Drawing.Point(16, 20)
        Me.rdbDiffMerge2.Name = "rdbDiffMerge2"
        Me.rdbDiffMerge2.Size = New System.Drawing.Size(124, 17)
        Me.rdbDiffMerge2.TabIndex = 1
        Me.rdbDiffMerge2.Text = "Teil-Datei  ...ged.part"
        Me.rdbDiffMerge2.UseVisualStyleBackColor = True
        '
        'rdbDiffMerge1
        '
        Me.rdbDiffMerge1.AutoSize = True
        Me.rdbDiffMerge1.Checked = True
        Me.rdbDiffMerge1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDiffMerge1.Location = New System.Drawing.Point(16, 3)
        Me.rdbDiffMerge1.Name = "rdbDiffMerge1"
        Me.rdbDiffMerge1.Size = New System.Drawing.Size(83, 17)
        Me.rdbDiffMerge1.TabIndex = 0
        Me.rdbDiffMerge1.TabStop = True
        Me.rdbDiffMerge1.Text = "Originaldatei"
        Me.rdbDiffMerge1.UseVisualStyleBackColor = True
        '
        'lblDiffMerge
        '
        Me.lblDiffMerge.AutoSize = True
        Me.lblDiffMerge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiffMerge.Location = New System.Drawing.Point(8, 16)
        Me.lblDiffMerge.Name = "lblDiffMerge"
        Me.lblDiffMerge.Size = New System.Drawing.Size(150, 13)
        Me.lblDiffMerge.TabIndex = 104
        Me.lblDiffMerge.Text = "Vergleiche reduzierte Datei mit"
        '
        'tabDs
        '
        Me.tabDs.BackColor = System.Drawing.SystemColors.Control
        Me.tabDs.Controls.Add(Me.TabContDs)
        Me.tabDs.Location = New System.Drawing.Point(4, 22)
        Me.tabDs.Name = "tabDs"
        Me.tabDs.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDs.Size = New System.Drawing.Size(602, 329)
        Me.tabDs.TabIndex = 3
        Me.tabDs.Text = "Datenschutz"
        '
        'TabContDs
        '
        Me.TabContDs.Controls.Add(Me.tabDs1)
        Me.TabContDs.Controls.Add(Me.tabDs1Sf)
        Me.TabContDs.Controls.Add(Me.tabDs1Sf2)
        Me.TabContDs.Controls.Add(Me.tabDs2)
        Me.TabContDs.Location = New System.Drawing.Point(1, 1)
        Me.TabContDs.Name = "TabContDs"
        Me.TabContDs.SelectedIndex = 0
        Me.TabContDs.Size = New System.Drawing.Size(600, 321)
        Me.TabContDs.TabIndex = 0
        '
        'tabDs1
        '
        Me.tabDs1.BackColor = System.Drawing.SystemColors.Control
        Me.tabDs1.Controls.Add(Me.lblDprSfNoSelect)
        Me.tabDs1.Controls.Add(Me.lblDprSfSelect)
        Me.tabDs1.Controls.Add(Me.lblDsSpNoProf)
        Me.tabDs1.Controls.Add(Me.pnlDprList)
        Me.tabDs1.Controls.Add(Me.grpDsOption)
        Me.tabDs1.Controls.Add(Me.lblDsMethRmrk)
        Me.tabDs1.Controls.Add(Me.grpRepTxt)
        Me.tabDs1.Controls.Add(Me.lblDsSpSelect)
        Me.tabDs1.Controls.Add(Me.lblDsSpNotSel)
        Me.tabDs1.Controls.Add(Me.grpDsMethode)
        Me.tabDs1.Controls.Add(Me.lblDsSpImpos)
        Me.tabDs1.Controls.Add(Me.grpDsJahre)
        Me.tabDs1.Location = New System.Drawing.Point(4, 22)
        Me.tabDs1.Name = "tabDs1"
        Me.tabDs1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDs1.Size = New System.Drawing.Size(592, 295)
        Me.tabDs1.TabIndex = 1
        Me.tabDs1.Text = "DS Standard"
        '
        'lblDprSfNoSelect
        '
        Me.lblDprSfNoSelect.AutoSize = True
        Me.lblDprSfNoSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDprSfNoSelect.Location = New System.Drawing.Point(19, 259)
        Me.lblDprSfNoSelect.Name = "lblDprSfNoSelect"
        Me.lblDprSfNoSelect.Size = New System.Drawing.Size(129, 13)
        Me.lblDprSfNoSelect.TabIndex = 127
        Me.lblDprSfNoSelect.Text = "keine Sonderfälle gewählt"
        Me.lblDprSfNoSelect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDprSfSelect
        '
        Me.lblDprSfSelect.AutoSize = True
        Me.lblDprSfSelect.ForeColor = System.Drawing.Color.Green
        Me.lblDprSfSelect.Location = New System.Drawing.Point(19, 259)
        Me.lblDprSfSelect.Name = "lblDprSfSelect"
        Me.lblDprSfSelect.Size = New System.Drawing.Size(138, 13)
        Me.lblDprSfSelect.TabIndex = 126
        Me.lblDprSfSelect.Text = "Sonderfälle wurden gewählt"
        Me.lblDprSfSelect.Visible = False
        '
        'pnlDprList
        '
        Me.pnlDprList.Controls.Add(Me.cmbNameSrt)
        Me.pnlDprList.Controls.Add(Me.lblNameSrt)
        Me.pnlDprList.Controls.Add(Me.chkDprRule)
        Me.pnlDprList.Controls.Add(Me.cmdDprRule)
        Me.pnlDprList.Controls.Add(Me.chkDprPers)
        Me.pnlDprList.Controls.Add(Me.cmdDprPers)
        Me.pnlDprList.Location = New System.Drawing.Point(433, 194)
        Me.pnlDprList.Name = "pnlDprList"
        Me.pnlDprList.Size = New System.Drawing.Size(147, 74)
        Me.pnlDprList.TabIndex = 4
        '
        'cmbNameSrt
        '
        Me.cmbNameSrt.FormattingEnabled = True
        Me.cmbNameSrt.Items.AddRange(New Object() {"Name", "@Id@"})
        Me.cmbNameSrt.Location = New System.Drawing.Point(74, 48)
        Me.cmbNameSrt.Name = "cmbNameSrt"
        Me.cmbNameSrt.Size = New System.Drawing.Size(54, MskMaxS)
        Me.cmbNameSrt.TabIndex = 5
        Me.cmbNameSrt.Text = "@Id@"
        '
        'lblNameSrt
        '
        Me.lblNameSrt.AllowDrop = True
        Me.lblNameSrt.Location = New System.Drawing.Point(5, 50)
        Me.lblNameSrt.Name = "lblNameSrt"
        Me.lblNameSrt.Size = New System.Drawing.Size(67, bsDaF)
        Me.lblNameSrt.TabIndex = 4
        Me.lblNameSrt.Text = "Sortierung:"
        Me.lblNameSrt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdDprRule
        '
        Me.cmdDprRule.Enabled = False
        Me.cmdDprRule.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDprRule.Location = New System.Drawing.Point(92, 1)
        Me.cmdDprRule.Name = "cmdDprRule"
        Me.cmdDprRule.Size = New System.Drawing.Size(36, 20)
        Me.cmdDprRule.TabIndex = 2
        Me.cmdDprRule.Text = "Edit"
        '
        'lblDsMethRmrk
        '
        Me.lblDsMethRmrk.AutoSize = True
        Me.lblDsMethRmrk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDsMethRmrk.Location = New System.Drawing.Point(194, 192)
        Me.lblDsMethRmrk.Name = "lblDsMethRmrk"
        Me.lblDsMethRmrk.Size = New System.Drawing.Size(152, 65)
        Me.lblDsMethRmrk.TabIndex = 125
        Me.lblDsMethRmrk.Text = "Achtung:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bei den gewählten Optionen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "w" & _
    "ird an Stelle" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """jedes Ereignis für sich"" das" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """zeitlic" & _
    "h kritischste"" verwendet"
        '
        'tabDs1Sf
        '
        Me.tabDs1Sf.BackColor = System.Drawing.SystemColors.Control
        Me.tabDs1Sf.Controls.Add(Me.grpDprSf1)
        Me.tabDs1Sf.Controls.Add(Me.lblDprSfExpl)
        Me.tabDs1Sf.Location = New System.Drawing.Point(4, 22)
        Me.tabDs1Sf.Name = "tabDs1Sf"
        Me.tabDs1Sf.Size = New System.Drawing.Size(592, 295)
        Me.tabDs1Sf.TabIndex = 2
        Me.tabDs1Sf.Text = "DS Standard - Sonderfälle (1)"
        '
        'grpDprSf1
        '
        Me.grpDprSf1.Controls.Add(Me.grpDprSfEven)
        Me.grpDprSf1.Controls.Add(Me.grpDprSfAft)
        Me.grpDprSf1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDprSf1.Location = New System.Drawing.Point(12, 54)
        Me.grpDprSf1.Name = "grpDprSf1"
        Me.grpDprSf1.Size = New System.Drawing.Size(568, 226)
        Me.grpDprSf1.TabIndex = 34
        Me.grpDprSf1.TabStop = False
        Me.grpDprSf1.Text = "Diese werden VOR Anwendung der gewählten Methode getestet"
        '
        'grpDprSfEven
        '
        Me.grpDprSfEven.Controls.Add(Me.lblDprSfDeat)
        Me.grpDprSfEven.Controls.Add(Me.chkDprSfDeat)
        Me.grpDprSfEven.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDprSfEven.Location = New System.Drawing.Point(10, 16)
        Me.grpDprSfEven.Name = "grpDprSfEven"
        Me.grpDprSfEven.Size = New System.Drawing.Size(548, 60)
        Me.grpDprSfEven.TabIndex = 28
        Me.grpDprSfEven.TabStop = False
        Me.grpDprSfEven.Text = "Setze Datenschutz für Ereignis bei ..."
        '
        'chkDprSfDeat
        '
        Me.chkDprSfDeat.AutoSize = True
        Me.chkDprSfDeat.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfDeat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfDeat.Location = New System.Drawing.Point(10, 16)
        Me.chkDprSfDeat.Name = "chkDprSfDeat"
        Me.chkDprSfDeat.Size = New System.Drawing.Size(477, 17)
        Me.chkDprSfDeat.TabIndex = 0
        Me.chkDprSfDeat.Text = "Tod bei fehlendem Todes- und Bestattungsdatum (Besser: Option unten mit Geburt, To" & _
    "d, Heirat)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkDprSfDeat.UseVisualStyleBackColor = True
        '
        'grpDprSfAft
        '
        Me.grpDprSfAft.Controls.Add(Me.chkDprSfAftDateB)
        Me.grpDprSfAft.Controls.Add(Me.chkDprSfAftAll)
        Me.grpDprSfAft.Controls.Add(Me.chkDprSfAftDate)
        Me.grpDprSfAft.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDprSfAft.Location = New System.Drawing.Point(10, 80)
        Me.grpDprSfAft.Name = "grpDprSfAft"
        Me.grpDprSfAft.Size = New System.Drawing.Size(548, 88)
        Me.grpDprSfAft.TabIndex = 29
        Me.grpDprSfAft.TabStop = False
        Me.grpDprSfAft.Text = "Setze Datenschutz für Datum mit AFT/NACH"
        '
        'chkDprSfAftDateB
        '
        Me.chkDprSfAftDateB.AutoSize = True
        Me.chkDprSfAftDateB.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfAftDateB.Enabled = False
        Me.chkDprSfAftDateB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfAftDateB.Location = New System.Drawing.Point(30, 52)
        Me.chkDprSfAftDateB.Name = "chkDprSfAftDateB"
        Me.chkDprSfAftDateB.Size = New System.Drawing.Size(459, 30)
        Me.chkDprSfAftDateB.TabIndex = 29
        Me.chkDprSfAftDateB.Text = "existiert aber ein Geburtsdatum ohne AFT/NACH wird das Ergebnis der Datenschutzpr" & _
    "üfung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "auf Tod und Heirat übernommen"
        Me.chkDprSfAftDateB.UseVisualStyleBackColor = True
        '
        'chkDprSfAftAll
        '
        Me.chkDprSfAftAll.AutoSize = True
        Me.chkDprSfAftAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfAftAll.Location = New System.Drawing.Point(10, 16)
        Me.chkDprSfAftAll.Name = "chkDprSfAftAll"
        Me.chkDprSfAftAll.Size = New System.Drawing.Size(254, 17)
        Me.chkDprSfAftAll.TabIndex = 27
        Me.chkDprSfAftAll.Text = "jedes Ereignis mit AFT/NACH - auch AFT 1680 !"
        Me.chkDprSfAftAll.UseVisualStyleBackColor = True
        '
        'chkDprSfAftDate
        '
        Me.chkDprSfAftDate.AutoSize = True
        Me.chkDprSfAftDate.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfAftDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfAftDate.Location = New System.Drawing.Point(10, 34)
        Me.chkDprSfAftDate.Name = "chkDprSfAftDate"
        Me.chkDprSfAftDate.Size = New System.Drawing.Size(316, 17)
        Me.chkDprSfAftDate.TabIndex = 25
        Me.chkDprSfAftDate.Text = "die Ereignisse mit AFT/NACH <xx Jahre vom aktuellen Datum"
        Me.chkDprSfAftDate.UseVisualStyleBackColor = True
        '
        'lblDprSfExpl
        '
        Me.lblDprSfExpl.AutoSize = True
        Me.lblDprSfExpl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDprSfExpl.Location = New System.Drawing.Point(16, 10)
        Me.lblDprSfExpl.Name = "lblDprSfExpl"
        Me.lblDprSfExpl.Size = New System.Drawing.Size(536, 39)
        Me.lblDprSfExpl.TabIndex = 30
        Me.lblDprSfExpl.Text = resources.GetString("lblDprSfExpl.Text")
        '
        'tabDs1Sf2
        '
        Me.tabDs1Sf2.BackColor = System.Drawing.SystemColors.Control
        Me.tabDs1Sf2.Controls.Add(Me.grpDprSf2)
        Me.tabDs1Sf2.Location = New System.Drawing.Point(4, 22)
        Me.tabDs1Sf2.Name = "tabDs1Sf2"
        Me.tabDs1Sf2.Size = New System.Drawing.Size(592, 295)
        Me.tabDs1Sf2.TabIndex = 3
        Me.tabDs1Sf2.Text = "DS Standard - Sonderfälle (2)"
        '
        'grpDprSf2
        '
        Me.grpDprSf2.Controls.Add(Me.grpDprSfPersElt)
        Me.grpDprSf2.Controls.Add(Me.grpDprSfKind)
        Me.grpDprSf2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDprSf2.Location = New System.Drawing.Point(12, 12)
        Me.grpDprSf2.Name = "grpDprSf2"
        Me.grpDprSf2.Size = New System.Drawing.Size(568, 245)
        Me.grpDprSf2.TabIndex = 35
        Me.grpDprSf2.TabStop = False
        Me.grpDprSf2.Text = "Diese werden NACH Anwendung der gewählten Methode getestet"
        '
        'grpDprSfPersElt
        '
        Me.grpDprSfPersElt.Controls.Add(Me.chkDprSfPaddP)
        Me.grpDprSfPersElt.Controls.Add(Me.chkDprSfAddEltKi)
    End Sub
End Class
