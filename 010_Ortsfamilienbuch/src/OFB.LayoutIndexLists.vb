Partial Public Class OFB
    Inherits System.Windows.Forms.Form

#Region "Control Declarations"

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'lblNameFont
        '
        Me.lblNameFont.Size = New System.Drawing.Size(140, 13)
        Me.lblNameFont.TabIndex = 83
        Me.lblNameFont.Text = "Name veränderte Fontgröße"
        Me.lblNameFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbNameFont
        '
        Me.cmbNameFont.DisplayMember = "0"
        Me.cmbNameFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameFont.Items.AddRange(New Object() {"keiner", "Person", "Partner", "beide", "Kind/Elt/..", "alle"})
        Me.cmbNameFont.Location = New System.Drawing.Point(4, 17)
        Me.cmbNameFont.Name = "cmbNameFont"
        Me.cmbNameFont.Size = New System.Drawing.Size(96, 21)
        Me.cmbNameFont.TabIndex = 82
        '
        'pnlSupEinDatTF
        '
        Me.pnlSupEinDatTF.Controls.Add(Me.chkSupEinDatAut)
        Me.pnlSupEinDatTF.Controls.Add(Me.lblSupEinDatTF)
        Me.pnlSupEinDatTF.Controls.Add(Me.chkSupEinDatTit)
        Me.pnlSupEinDatTF.Location = New System.Drawing.Point(384, 102)
        Me.pnlSupEinDatTF.Name = "pnlSupEinDatTF"
        Me.pnlSupEinDatTF.Size = New System.Drawing.Size(174, 39)
        Me.pnlSupEinDatTF.TabIndex = 88
        Me.pnlSupEinDatTF.Visible = False
        '
        'chkSupEinDatAut
        '
        Me.chkSupEinDatAut.AutoSize = True
        Me.chkSupEinDatAut.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSupEinDatAut.Enabled = False
        Me.chkSupEinDatAut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSupEinDatAut.Location = New System.Drawing.Point(86, NoLic4)
        Me.chkSupEinDatAut.Name = "chkSupEinDatAut"
        Me.chkSupEinDatAut.Size = New System.Drawing.Size(86, 17)
        Me.chkSupEinDatAut.TabIndex = 87
        Me.chkSupEinDatAut.Text = "und Fußzeile"
        '
        'lblSupEinDatTF
        '
        Me.lblSupEinDatTF.AutoSize = True
        Me.lblSupEinDatTF.Location = New System.Drawing.Point(3, 5)
        Me.lblSupEinDatTF.Name = "lblSupEinDatTF"
        Me.lblSupEinDatTF.Size = New System.Drawing.Size(148, 13)
        Me.lblSupEinDatTF.TabIndex = 92
        Me.lblSupEinDatTF.Text = "Bei Einzeldatei unterdrücke ..."
        '
        'chkSupEinDatTit
        '
        Me.chkSupEinDatTit.AutoSize = True
        Me.chkSupEinDatTit.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSupEinDatTit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSupEinDatTit.Location = New System.Drawing.Point(MinLenNam, NoLic4)
        Me.chkSupEinDatTit.Name = "chkSupEinDatTit"
        Me.chkSupEinDatTit.Size = New System.Drawing.Size(67, 17)
        Me.chkSupEinDatTit.TabIndex = 86
        Me.chkSupEinDatTit.Text = "Titelzeile"
        '
        'chkNamFrmOth
        '
        Me.chkNamFrmOth.AutoSize = True
        Me.chkNamFrmOth.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNamFrmOth.Location = New System.Drawing.Point(16, 97)
        Me.chkNamFrmOth.Name = "chkNamFrmOth"
        Me.chkNamFrmOth.Size = New System.Drawing.Size(113, 30)
        Me.chkNamFrmOth.TabIndex = 85
        Me.chkNamFrmOth.Text = "Form Name " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "für alle verwenden"
        '
        'chkDelLead0
        '
        Me.chkDelLead0.AutoSize = True
        Me.chkDelLead0.Location = New System.Drawing.Point(339, 29)
        Me.chkDelLead0.Name = "chkDelLead0"
        Me.chkDelLead0.Size = New System.Drawing.Size(126, 17)
        Me.chkDelLead0.TabIndex = 85
        Me.chkDelLead0.Text = "... ohne führende ""0"""
        '
        'cmbNameCapi
        '
        Me.cmbNameCapi.DisplayMember = "0"
        Me.cmbNameCapi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameCapi.Items.AddRange(New Object() {"keiner", "Person", "Partner", "beide", "Kind/Elt/..", "alle"})
        Me.cmbNameCapi.Location = New System.Drawing.Point(453, 71)
        Me.cmbNameCapi.Name = "cmbNameCapi"
        Me.cmbNameCapi.Size = New System.Drawing.Size(96, 21)
        Me.cmbNameCapi.TabIndex = 82
        '
        'lblItaName
        '
        Me.lblItaName.AutoSize = True
        Me.lblItaName.Location = New System.Drawing.Point(182, 55)
        Me.lblItaName.Name = "lblItaName"
        Me.lblItaName.Size = New System.Drawing.Size(81, 13)
        Me.lblItaName.TabIndex = 81
        Me.lblItaName.Text = "Name in schräg"
        Me.lblItaName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbItaName
        '
        Me.cmbItaName.DisplayMember = "0"
        Me.cmbItaName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItaName.Items.AddRange(New Object() {"Nachname", "Vorname", "beide", "keiner"})
        Me.cmbItaName.Location = New System.Drawing.Point(185, 71)
        Me.cmbItaName.Name = "cmbItaName"
        Me.cmbItaName.Size = New System.Drawing.Size(86, 21)
        Me.cmbItaName.TabIndex = 4
        '
        'tabVzList
        '
        Me.tabVzList.BackColor = System.Drawing.SystemColors.Control
        Me.tabVzList.Controls.Add(Me.tabVzl)
        Me.tabVzList.Location = New System.Drawing.Point(4, 22)
        Me.tabVzList.Name = "tabVzList"
        Me.tabVzList.Padding = New System.Windows.Forms.Padding(3)
        Me.tabVzList.Size = New System.Drawing.Size(561, 264)
        Me.tabVzList.TabIndex = 0
        Me.tabVzList.Text = "Verzeichnislisten"
        '
        'tabVzl
        '
        Me.tabVzl.Controls.Add(Me.tabVzlList1)
        Me.tabVzl.Controls.Add(Me.tabVzlList2)
        Me.tabVzl.Controls.Add(Me.tabVzlList23)
        Me.tabVzl.Controls.Add(Me.tabVzlList3)
        Me.tabVzl.Controls.Add(Me.tabVzlList4)
        Me.tabVzl.Controls.Add(Me.tabVzlList5)
        Me.tabVzl.Location = New System.Drawing.Point(1, 1)
        Me.tabVzl.Name = "tabVzl"
        Me.tabVzl.SelectedIndex = 0
        Me.tabVzl.Size = New System.Drawing.Size(559, 262)
        Me.tabVzl.TabIndex = 0
        '
        'tabVzlList1
        '
        Me.tabVzlList1.BackColor = System.Drawing.SystemColors.Control
        Me.tabVzlList1.Controls.Add(Me.grpDokumente)
        Me.tabVzlList1.Location = New System.Drawing.Point(4, 22)
        Me.tabVzlList1.Name = "tabVzlList1"
        Me.tabVzlList1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabVzlList1.Size = New System.Drawing.Size(551, 236)
        Me.tabVzlList1.TabIndex = 0
        Me.tabVzlList1.Text = "Listen"
        '
        'tabVzlList2
        '
        Me.tabVzlList2.BackColor = System.Drawing.SystemColors.Control
        Me.tabVzlList2.Controls.Add(Me.grpVzlExclOrt)
        Me.tabVzlList2.Controls.Add(Me.grpVzlZuWe)
        Me.tabVzlList2.Controls.Add(Me.grpVzAddInfo)
        Me.tabVzlList2.Location = New System.Drawing.Point(4, 22)
        Me.tabVzlList2.Name = "tabVzlList2"
        Me.tabVzlList2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabVzlList2.Size = New System.Drawing.Size(551, 236)
        Me.tabVzlList2.TabIndex = 1
        Me.tabVzlList2.Text = "Zusatz Info"
        '
        'grpVzlExclOrt
        '
        Me.grpVzlExclOrt.Controls.Add(Me.txtVzlExclOrt)
        Me.grpVzlExclOrt.Controls.Add(Me.lblVzlExclOrt)
        Me.grpVzlExclOrt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzlExclOrt.Location = New System.Drawing.Point(8, 163)
        Me.grpVzlExclOrt.Name = "grpVzlExclOrt"
        Me.grpVzlExclOrt.Size = New System.Drawing.Size(534, 64)
        Me.grpVzlExclOrt.TabIndex = 134
        Me.grpVzlExclOrt.TabStop = False
        Me.grpVzlExclOrt.Text = "Angabe der auszuschließende Orte in den 4 Ortslisten"
        '
        'txtVzlExclOrt
        '
        Me.txtVzlExclOrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                                        Or System.Windows.Forms.AnchorStyles.Right, 
                                        System.Windows.Forms.AnchorStyles)
        Me.txtVzlExclOrt.Location = New System.Drawing.Point(10, 32)
        Me.txtVzlExclOrt.Name = "txtVzlExclOrt"
        Me.txtVzlExclOrt.Size = New System.Drawing.Size(514, NoLic4)
        Me.txtVzlExclOrt.TabIndex = 70
        Me.txtVzlExclOrt.Text = "Hbg"
        '
        'lblVzlExclOrt
        '
        Me.lblVzlExclOrt.AutoSize = True
        Me.lblVzlExclOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVzlExclOrt.Location = New System.Drawing.Point(8, 16)
        Me.lblVzlExclOrt.Name = "lblVzlExclOrt"
        Me.lblVzlExclOrt.Size = New System.Drawing.Size(314, 13)
        Me.lblVzlExclOrt.TabIndex = 69
        Me.lblVzlExclOrt.Text = "Suchtext - Aufzählungen durch "";"" trennen - Joker ""* ? #"" erlaubt"
        '
        'grpVzlZuWe
        '
        Me.grpVzlZuWe.Controls.Add(Me.chkVzlZuWe1Plac)
        Me.grpVzlZuWe.Controls.Add(Me.lblVzlZuWe)
        Me.grpVzlZuWe.Controls.Add(Me.txtVzlZuWe)
        Me.grpVzlZuWe.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzlZuWe.Location = New System.Drawing.Point(302, 8)
        Me.grpVzlZuWe.Name = "grpVzlZuWe"
        Me.grpVzlZuWe.Size = New System.Drawing.Size(240, 117)
        Me.grpVzlZuWe.TabIndex = 133
        Me.grpVzlZuWe.TabStop = False
        Me.grpVzlZuWe.Text = "Angabe ""heimischer"" Orte - Zu-/Wegzüge"
        '
        'chkVzlZuWe1Plac
        '
        Me.chkVzlZuWe1Plac.AutoSize = True
        Me.chkVzlZuWe1Plac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVzlZuWe1Plac.Location = New System.Drawing.Point(12, 94)
        Me.chkVzlZuWe1Plac.Name = "chkVzlZuWe1Plac"
        Me.chkVzlZuWe1Plac.Size = New System.Drawing.Size(219, 17)
        Me.chkVzlZuWe1Plac.TabIndex = 135
        Me.chkVzlZuWe1Plac.Text = "Streiche Text in Ortsnamen ab 1. Komma"
        '
        'lblVzlZuWe
        '
        Me.lblVzlZuWe.AutoSize = True
        Me.lblVzlZuWe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVzlZuWe.Location = New System.Drawing.Point(8, 14)
        Me.lblVzlZuWe.Name = "lblVzlZuWe"
        Me.lblVzlZuWe.Size = New System.Drawing.Size(227, 52)
        Me.lblVzlZuWe.TabIndex = 1
        Me.lblVzlZuWe.Text = "Gezählt werden Personen mit Ortsangaben für:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Zuzüge = Geb/T" &
                             "auf-Orte <> ""heimisch"" " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wegzüge = Sterbe/Best-Or" &
                             "te <> ""heimisch""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Suchtext - Aufzählungen durch "";"" trennen"
        '
        'txtVzlZuWe
        '
        Me.txtVzlZuWe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                                     Or System.Windows.Forms.AnchorStyles.Right, 
                                     System.Windows.Forms.AnchorStyles)
        Me.txtVzlZuWe.Location = New System.Drawing.Point(10, 69)
        Me.txtVzlZuWe.Name = "txtVzlZuWe"
        Me.txtVzlZuWe.Size = New System.Drawing.Size(221, NoLic4)
        Me.txtVzlZuWe.TabIndex = 2
        '
        'grpVzAddInfo
        '
        Me.grpVzAddInfo.Controls.Add(Me.chkJaTaForm)
        Me.grpVzAddInfo.Controls.Add(Me.lblAhn)
        Me.grpVzAddInfo.Controls.Add(Me.nudJaTaPlac)
        Me.grpVzAddInfo.Controls.Add(Me.lblOrtPlac)
        Me.grpVzAddInfo.Controls.Add(Me.nudOrtPlac)
        Me.grpVzAddInfo.Controls.Add(Me.chkOrtPart)
        Me.grpVzAddInfo.Controls.Add(Me.chkDatNam)
        Me.grpVzAddInfo.Controls.Add(Me.chkAhnId)
        Me.grpVzAddInfo.Controls.Add(Me.chkAhnNr)
        Me.grpVzAddInfo.Controls.Add(Me.chkAhnOrt)
        Me.grpVzAddInfo.Controls.Add(Me.chkAktDate)
        Me.grpVzAddInfo.Controls.Add(Me.chkPerNam)
        Me.grpVzAddInfo.Controls.Add(Me.chkAhnPart)
        Me.grpVzAddInfo.Controls.Add(Me.lblJaTaPlac)
        Me.grpVzAddInfo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzAddInfo.Location = New System.Drawing.Point(8, 8)
        Me.grpVzAddInfo.Name = "grpVzAddInfo"
        Me.grpVzAddInfo.Size = New System.Drawing.Size(286, 154)
        Me.grpVzAddInfo.TabIndex = 0
        Me.grpVzAddInfo.TabStop = False
        Me.grpVzAddInfo.Text = "Zusatz Informationen"
        '
        'chkJaTaForm
        '
        Me.chkJaTaForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), 
                                      System.Windows.Forms.AnchorStyles)
        Me.chkJaTaForm.AutoSize = True
        Me.chkJaTaForm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkJaTaForm.Location = New System.Drawing.Point(8, 126)
        Me.chkJaTaForm.Name = "chkJaTaForm"
        Me.chkJaTaForm.Size = New System.Drawing.Size(153, 17)
        Me.chkJaTaForm.TabIndex = 16
        Me.chkJaTaForm.Text = "Jahrestage in Form TT.MM"
        '
        'lblAhn
        '
        Me.lblAhn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), 
                                 System.Windows.Forms.AnchorStyles)
        Me.lblAhn.AutoSize = True
        Me.lblAhn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAhn.Location = New System.Drawing.Point(8, 104)
        Me.lblAhn.Name = "lblAhn"
        Me.lblAhn.Size = New System.Drawing.Size(84, 13)
        Me.lblAhn.TabIndex = 71
        Me.lblAhn.Text = "Ahnenliste mit ..."
        '
        'nudJaTaPlac
        '
        Me.nudJaTaPlac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), 
                                      System.Windows.Forms.AnchorStyles)
        Me.nudJaTaPlac.Enabled = False
        Me.nudJaTaPlac.Location = New System.Drawing.Point(7, 104)
        Me.nudJaTaPlac.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudJaTaPlac.Name = "nudJaTaPlac"
        Me.nudJaTaPlac.Size = New System.Drawing.Size(30, NoLic4)
        Me.nudJaTaPlac.TabIndex = 14
        Me.nudJaTaPlac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOrtPlac
        '
        Me.lblOrtPlac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), 
                                     System.Windows.Forms.AnchorStyles)
        Me.lblOrtPlac.AutoSize = True
        Me.lblOrtPlac.Enabled = False
        Me.lblOrtPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrtPlac.Location = New System.Drawing.Point(39, 83)
        Me.lblOrtPlac.Name = "lblOrtPlac"
        Me.lblOrtPlac.Size = New System.Drawing.Size(217, 13)
        Me.lblOrtPlac.TabIndex = 13
        Me.lblOrtPlac.Text = "PLAC Textteile übernehmen - Ortsnamenliste"
        '
        'nudOrtPlac
        '
        Me.nudOrtPlac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), 
                                     System.Windows.Forms.AnchorStyles)
        Me.nudOrtPlac.Enabled = False
        Me.nudOrtPlac.Location = New System.Drawing.Point(7, 81)
        Me.nudOrtPlac.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudOrtPlac.Name = "nudOrtPlac"
        Me.nudOrtPlac.Size = New System.Drawing.Size(30, NoLic4)
        Me.nudOrtPlac.TabIndex = 12
        Me.nudOrtPlac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkOrtPart
        '
        Me.chkOrtPart.AutoSize = True
        Me.chkOrtPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtPart.Location = New System.Drawing.Point(8, 48)
        Me.chkOrtPart.Name = "chkOrtPart"
        Me.chkOrtPart.Size = New System.Drawing.Size(177, 17)
        Me.chkOrtPart.TabIndex = 2
        Me.chkOrtPart.Text = "Partnerschaftlisten mit Heiratsort"
        '
        'chkAhnId
        '
        Me.chkAhnId.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), 
                                   System.Windows.Forms.AnchorStyles)
        Me.chkAhnId.AutoSize = True
        Me.chkAhnId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAhnId.Location = New System.Drawing.Point(159, 121)
        Me.chkAhnId.Name = "chkAhnId"
        Me.chkAhnId.Size = New System.Drawing.Size(53, 17)
        Me.chkAhnId.TabIndex = 4
        Me.chkAhnId.Text = "DB-Id"
        '
        'chkAktDate
        '
        Me.chkAktDate.AutoSize = True
        Me.chkAktDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAktDate.Location = New System.Drawing.Point(8, 64)
        Me.chkAktDate.Name = "chkAktDate"
        Me.chkAktDate.Size = New System.Drawing.Size(171, 17)
        Me.chkAktDate.TabIndex = 1
        Me.chkAktDate.Text = "Aktualisierungslisten mit Datum"
        '
        'lblJaTaPlac
        '
        Me.lblJaTaPlac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), 
                                      System.Windows.Forms.AnchorStyles)
        Me.lblJaTaPlac.AutoSize = True
        Me.lblJaTaPlac.Enabled = False
        Me.lblJaTaPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJaTaPlac.Location = New System.Drawing.Point(39, 106)
        Me.lblJaTaPlac.Name = "lblJaTaPlac"
        Me.lblJaTaPlac.Size = New System.Drawing.Size(194, 13)
        Me.lblJaTaPlac.TabIndex = MinLenNam
        Me.lblJaTaPlac.Text = "PLAC Textteile übernehmen- jahrestage"
        '
        'tabVzlList23
        '
        Me.tabVzlList23.BackColor = System.Drawing.SystemColors.Control
        Me.tabVzlList23.Controls.Add(Me.grpAddSelect)
        Me.tabVzlList23.Controls.Add(Me.grpAktual)
        Me.tabVzlList23.Controls.Add(Me.grpNachName)
        Me.tabVzlList23.Controls.Add(Me.grpJaTaEvent)
        Me.tabVzlList23.Controls.Add(Me.grpVzTzMult)
        Me.tabVzlList23.Controls.Add(Me.grpVzSepName)
        Me.tabVzlList23.Location = New System.Drawing.Point(4, 22)
        Me.tabVzlList23.Name = "tabVzlList23"
        Me.tabVzlList23.Size = New System.Drawing.Size(551, 236)
        Me.tabVzlList23.TabIndex = 5
        Me.tabVzlList23.Text = "Trennung + Auswahl"
        '
        'grpAddSelect
        '
        Me.grpAddSelect.Controls.Add(Me.chkVzPart)
        Me.grpAddSelect.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAddSelect.Location = New System.Drawing.Point(226, 160)
        Me.grpAddSelect.Name = "grpAddSelect"
        Me.grpAddSelect.Size = New System.Drawing.Size(314, MaxGen)
        Me.grpAddSelect.TabIndex = 91
        Me.grpAddSelect.TabStop = False
        Me.grpAddSelect.Text = "Zusatzauswahl"
        '
        'chkVzPart
        '
        Me.chkVzPart.AutoSize = True
        Me.chkVzPart.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkVzPart.Enabled = False
        Me.chkVzPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVzPart.Location = New System.Drawing.Point(8, 16)
        Me.chkVzPart.Name = "chkVzPart"
        Me.chkVzPart.Size = New System.Drawing.Size(283, 30)
        Me.chkVzPart.TabIndex = 89
        Me.chkVzPart.Text = "Aufnahme nicht selektierter Partner in Verzeichnislisten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(nur bei Pers" &
                            "onenauswahl Typ 1)"
        Me.chkVzPart.UseVisualStyleBackColor = True
        '
        'grpAktual
        '
        Me.grpAktual.Controls.Add(Me.txtDokAktual2)
        Me.grpAktual.Controls.Add(Me.rdbAktual2)
        Me.grpAktual.Controls.Add(Me.rdbAktual1)
        Me.grpAktual.Controls.Add(Me.pnlDokAktual)
        Me.grpAktual.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAktual.Location = New System.Drawing.Point(226, 86)
        Me.grpAktual.Name = "grpAktual"
        Me.grpAktual.Size = New System.Drawing.Size(315, 72)
        Me.grpAktual.TabIndex = 90
        Me.grpAktual.TabStop = False
        Me.grpAktual.Text = "Aktualisierung seit ..."
        '
        'txtDokAktual2
        '
        Me.txtDokAktual2.Enabled = False
        Me.txtDokAktual2.Location = New System.Drawing.Point(64, 39)
        Me.txtDokAktual2.Name = "txtDokAktual2"
        Me.txtDokAktual2.Size = New System.Drawing.Size(28, NoLic4)
        Me.txtDokAktual2.TabIndex = 122
        Me.txtDokAktual2.Text = "333"
        '
        'rdbAktual2
        '
        Me.rdbAktual2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbAktual2.Location = New System.Drawing.Point(8, 40)
        Me.rdbAktual2.Name = "rdbAktual2"
        Me.rdbAktual2.Size = New System.Drawing.Size(56, 17)
        Me.rdbAktual2.TabIndex = 0
        Me.rdbAktual2.Text = "Tage"
        Me.rdbAktual2.UseVisualStyleBackColor = True
        '
        'rdbAktual1
        '
        Me.rdbAktual1.AutoSize = True
        Me.rdbAktual1.Checked = True
        Me.rdbAktual1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbAktual1.Location = New System.Drawing.Point(8, 16)
        Me.rdbAktual1.Name = "rdbAktual1"
        Me.rdbAktual1.Size = New System.Drawing.Size(56, 17)
        Me.rdbAktual1.TabIndex = 0
        Me.rdbAktual1.TabStop = True
        Me.rdbAktual1.Text = "Datum"
        Me.rdbAktual1.UseVisualStyleBackColor = True
        '
        'grpNachName
        '
        Me.grpNachName.Controls.Add(Me.lblNachName)
        Me.grpNachName.Controls.Add(Me.txtNachName)
        Me.grpNachName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNachName.Location = New System.Drawing.Point(226, 8)
        Me.grpNachName.Name = "grpNachName"
        Me.grpNachName.Size = New System.Drawing.Size(316, 76)
        Me.grpNachName.TabIndex = 88
        Me.grpNachName.TabStop = False
        Me.grpNachName.Text = "Unterdrücke in Nachnamen Liste ..."
        '
        'lblNachName
        '
        Me.lblNachName.AutoSize = True
        Me.lblNachName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNachName.Location = New System.Drawing.Point(10, 16)
        Me.lblNachName.Name = "lblNachName"
        Me.lblNachName.Size = New System.Drawing.Size(266, 26)
        Me.lblNachName.TabIndex = 2
        Me.lblNachName.Text = "Namenliste Bsp: ""NN;N.N"" - mehrere durch "";"" trennen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "für fe" &
                              "hlenden Nachnamen ""_"" verwenden"
        '
        'txtNachName
        '
        Me.txtNachName.Location = New System.Drawing.Point(10, 45)
        Me.txtNachName.Name = "txtNachName"
        Me.txtNachName.Size = New System.Drawing.Size(296, NoLic4)
        Me.txtNachName.TabIndex = 1
        '
        'grpJaTaEvent
        '
        Me.grpJaTaEvent.Controls.Add(Me.chkJaTaBirt)
        Me.grpJaTaEvent.Controls.Add(Me.chkJaTaMarr)
        Me.grpJaTaEvent.Controls.Add(Me.chkJaTaDeat)
        Me.grpJaTaEvent.Enabled = False
        Me.grpJaTaEvent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpJaTaEvent.Location = New System.Drawing.Point(8, 160)
        Me.grpJaTaEvent.Name = "grpJaTaEvent"
        Me.grpJaTaEvent.Size = New System.Drawing.Size(210, MaxGen)
        Me.grpJaTaEvent.TabIndex = 87
        Me.grpJaTaEvent.TabStop = False
        Me.grpJaTaEvent.Text = "Jahrestage - Ereignisauswahl"
        '
        'chkJaTaBirt
        '
        Me.chkJaTaBirt.AutoSize = True
        Me.chkJaTaBirt.Checked = True
        Me.chkJaTaBirt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkJaTaBirt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkJaTaBirt.Location = New System.Drawing.Point(8, 17)
        Me.chkJaTaBirt.Name = "chkJaTaBirt"
        Me.chkJaTaBirt.Size = New System.Drawing.Size(58, 17)
        Me.chkJaTaBirt.TabIndex = 85
        Me.chkJaTaBirt.Text = "Geburt"
        Me.chkJaTaBirt.UseVisualStyleBackColor = True
        '
        'chkJaTaMarr
        '
        Me.chkJaTaMarr.AutoSize = True
        Me.chkJaTaMarr.Checked = True
        Me.chkJaTaMarr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkJaTaMarr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkJaTaMarr.Location = New System.Drawing.Point(97, 17)
        Me.chkJaTaMarr.Name = "chkJaTaMarr"
        Me.chkJaTaMarr.Size = New System.Drawing.Size(54, 17)
        Me.chkJaTaMarr.TabIndex = 84
        Me.chkJaTaMarr.Text = "Heirat"
        Me.chkJaTaMarr.UseVisualStyleBackColor = True
        '
        'chkJaTaDeat
        '
        Me.chkJaTaDeat.AutoSize = True
        Me.chkJaTaDeat.Checked = True
        Me.chkJaTaDeat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkJaTaDeat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkJaTaDeat.Location = New System.Drawing.Point(8, 35)
        Me.chkJaTaDeat.Name = "chkJaTaDeat"
        Me.chkJaTaDeat.Size = New System.Drawing.Size(45, 17)
        Me.chkJaTaDeat.TabIndex = 86
        Me.chkJaTaDeat.Text = "Tod"
        Me.chkJaTaDeat.UseVisualStyleBackColor = True
        '
        'grpVzTzMult
        '
        Me.grpVzTzMult.Controls.Add(Me.pnlVzTzOcc)
        Me.grpVzTzMult.Controls.Add(Me.pnlVzTzOrt)
        Me.grpVzTzMult.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzTzMult.Location = New System.Drawing.Point(8, 8)
        Me.grpVzTzMult.Name = "grpVzTzMult"
        Me.grpVzTzMult.Size = New System.Drawing.Size(210, 76)
        Me.grpVzTzMult.TabIndex = 83
        Me.grpVzTzMult.TabStop = False
        Me.grpVzTzMult.Text = "Trennzeichen bei Mehrfacheinträgen"
        '
        'pnlVzTzOcc
        '
        Me.pnlVzTzOcc.Controls.Add(Me.txtVzTzOcc)
        Me.pnlVzTzOcc.Controls.Add(Me.lblVzTzOcc)
        Me.pnlVzTzOcc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlVzTzOcc.Location = New System.Drawing.Point(8, 42)
        Me.pnlVzTzOcc.Name = "pnlVzTzOcc"
        Me.pnlVzTzOcc.Size = New System.Drawing.Size(165, 22)
        Me.pnlVzTzOcc.TabIndex = 76
        '
        'txtVzTzOcc
        '
        Me.txtVzTzOcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,
                                                                                                                                                           Byte))
        Me.txtVzTzOcc.Location = New System.Drawing.Point(3, 1)
        Me.txtVzTzOcc.MaxLength = 1
        Me.txtVzTzOcc.Name = "txtVzTzOcc"
        Me.txtVzTzOcc.Size = New System.Drawing.Size(14, NoLic4)
        Me.txtVzTzOcc.TabIndex = 3
        '
        'lblVzTzOcc
        '
        Me.lblVzTzOcc.AutoSize = True
        Me.lblVzTzOcc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVzTzOcc.Location = New System.Drawing.Point(NoLic4, 4)
        Me.lblVzTzOcc.Name = "lblVzTzOcc"
        Me.lblVzTzOcc.Size = New System.Drawing.Size(118, 13)
        Me.lblVzTzOcc.TabIndex = 74
        Me.lblVzTzOcc.Text = "Berufe, Todesursachen"
        '
        'pnlVzTzOrt
        '
        Me.pnlVzTzOrt.Controls.Add(Me.txtVzTzOrt)
        Me.pnlVzTzOrt.Controls.Add(Me.lblVzTzOrt)
        Me.pnlVzTzOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlVzTzOrt.Location = New System.Drawing.Point(8, 16)
        Me.pnlVzTzOrt.Name = "pnlVzTzOrt"
        Me.pnlVzTzOrt.Size = New System.Drawing.Size(110, 22)
        Me.pnlVzTzOrt.TabIndex = 75
        '
        'txtVzTzOrt
        '
        Me.txtVzTzOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,
                                                                                                                                                           Byte))
        Me.txtVzTzOrt.Location = New System.Drawing.Point(3, 2)
        Me.txtVzTzOrt.MaxLength = 1
        Me.txtVzTzOrt.Name = "txtVzTzOrt"
        Me.txtVzTzOrt.Size = New System.Drawing.Size(14, NoLic4)
        Me.txtVzTzOrt.TabIndex = 3
        '
        'lblVzTzOrt
        '
        Me.lblVzTzOrt.AutoSize = True
        Me.lblVzTzOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVzTzOrt.Location = New System.Drawing.Point(NoLic4, 4)
        Me.lblVzTzOrt.Name = "lblVzTzOrt"
        Me.lblVzTzOrt.Size = New System.Drawing.Size(58, 13)
        Me.lblVzTzOrt.TabIndex = 74
        Me.lblVzTzOrt.Text = "Ortsnamen"
        '
        'grpVzSepName
        '
        Me.grpVzSepName.Controls.Add(Me.pnlSepNn)
        Me.grpVzSepName.Controls.Add(Me.pnlSepVn)
        Me.grpVzSepName.Controls.Add(Me.chkSepNn)
        Me.grpVzSepName.Controls.Add(Me.chkSepVn)
        Me.grpVzSepName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzSepName.Location = New System.Drawing.Point(8, 86)
        Me.grpVzSepName.Name = "grpVzSepName"
        Me.grpVzSepName.Size = New System.Drawing.Size(210, 72)
        Me.grpVzSepName.TabIndex = 82
        Me.grpVzSepName.TabStop = False
        Me.grpVzSepName.Text = "Separiere mehrfache Namen"
        '
        'pnlSepNn
        '
        Me.pnlSepNn.Controls.Add(Me.txtSepNn)
        Me.pnlSepNn.Controls.Add(Me.lblSepNn)
        Me.pnlSepNn.Enabled = False
        Me.pnlSepNn.Location = New System.Drawing.Point(94, 40)
        Me.pnlSepNn.Name = "pnlSepNn"
        Me.pnlSepNn.Size = New System.Drawing.Size(110, 22)
        Me.pnlSepNn.TabIndex = 78
        '
        'txtSepNn
        '
        Me.txtSepNn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,
                                                                                                                                                           Byte))
        Me.txtSepNn.Location = New System.Drawing.Point(3, 1)
        Me.txtSepNn.MaxLength = NoLic4
        Me.txtSepNn.Name = "txtSepNn"
        Me.txtSepNn.Size = New System.Drawing.Size(24, NoLic4)
        Me.txtSepNn.TabIndex = 3
        '
        'lblSepNn
        '
        Me.lblSepNn.AutoSize = True
        Me.lblSepNn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSepNn.Location = New System.Drawing.Point(29, 4)
        Me.lblSepNn.Name = "lblSepNn"
        Me.lblSepNn.Size = New System.Drawing.Size(77, 13)
        Me.lblSepNn.TabIndex = 74
        Me.lblSepNn.Text = "Separ-Zeichen"
        '
        'pnlSepVn
        '
        Me.pnlSepVn.Controls.Add(Me.txtSepVn)
        Me.pnlSepVn.Controls.Add(Me.lblSepVn)
        Me.pnlSepVn.Enabled = False
        Me.pnlSepVn.Location = New System.Drawing.Point(94, 14)
        Me.pnlSepVn.Name = "pnlSepVn"
        Me.pnlSepVn.Size = New System.Drawing.Size(110, 22)
        Me.pnlSepVn.TabIndex = 78
        '
        'txtSepVn
        '
        Me.txtSepVn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,
                                                                                                                                                           Byte))
        Me.txtSepVn.Location = New System.Drawing.Point(3, 1)
        Me.txtSepVn.MaxLength = NoLic4
        Me.txtSepVn.Name = "txtSepVn"
        Me.txtSepVn.Size = New System.Drawing.Size(24, NoLic4)
        Me.txtSepVn.TabIndex = 3
        '
        'lblSepVn
        '
        Me.lblSepVn.AutoSize = True
        Me.lblSepVn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSepVn.Location = New System.Drawing.Point(29, 4)
        Me.lblSepVn.Name = "lblSepVn"
        Me.lblSepVn.Size = New System.Drawing.Size(77, 13)
        Me.lblSepVn.TabIndex = 74
        Me.lblSepVn.Text = "Separ-Zeichen"
        '
        'chkSepNn
        '
        Me.chkSepNn.AutoSize = True
        Me.chkSepNn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSepNn.Location = New System.Drawing.Point(8, 43)
        Me.chkSepNn.Name = "chkSepNn"
        Me.chkSepNn.Size = New System.Drawing.Size(84, 17)
        Me.chkSepNn.TabIndex = 77
        Me.chkSepNn.Text = "Nachnamen"
        '
        'chkSepVn
        '
        Me.chkSepVn.AutoSize = True
        Me.chkSepVn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSepVn.Location = New System.Drawing.Point(8, 17)
        Me.chkSepVn.Name = "chkSepVn"
        Me.chkSepVn.Size = New System.Drawing.Size(74, 17)
        Me.chkSepVn.TabIndex = 76
        Me.chkSepVn.Text = "Vornamen"
        '
        'tabVzlList3
        '
        Me.tabVzlList3.BackColor = System.Drawing.SystemColors.Control
        Me.tabVzlList3.Controls.Add(Me.grpJaTaSort)
        Me.tabVzlList3.Controls.Add(Me.grpVzSortNRSL)
        Me.tabVzlList3.Controls.Add(Me.grpPhonNN)
        Me.tabVzlList3.Controls.Add(Me.grpVzSort)
        Me.tabVzlList3.Location = New System.Drawing.Point(4, 22)
        Me.tabVzlList3.Name = "tabVzlList3"
        Me.tabVzlList3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabVzlList3.Size = New System.Drawing.Size(551, 236)
        Me.tabVzlList3.TabIndex = 2
        Me.tabVzlList3.Text = "Sortierung"
        '
        'grpJaTaSort
        '
        Me.grpJaTaSort.Controls.Add(Me.cmbJaTaSort)
        Me.grpJaTaSort.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpJaTaSort.Location = New System.Drawing.Point(302, 99)
        Me.grpJaTaSort.Name = "grpJaTaSort"
        Me.grpJaTaSort.Size = New System.Drawing.Size(169, 72)
        Me.grpJaTaSort.TabIndex = 82
        Me.grpJaTaSort.TabStop = False
        Me.grpJaTaSort.Text = "Sortiere Jahrestage innerhalb eines Tages nach ..."
        '
        'cmbJaTaSort
        '
        Me.cmbJaTaSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJaTaSort.FormattingEnabled = True
        Me.cmbJaTaSort.Items.AddRange(New Object() {"Jahrgang", "Ereignis + Jahr", "Nachname"})
        Me.cmbJaTaSort.Location = New System.Drawing.Point(12, 32)
        Me.cmbJaTaSort.Name = "cmbJaTaSort"
        Me.cmbJaTaSort.Size = New System.Drawing.Size(144, 21)
        Me.cmbJaTaSort.TabIndex = 83
        '
        'grpVzSortNRSL
        '
        Me.grpVzSortNRSL.Controls.Add(Me.pnlVzSortS)
        Me.grpVzSortNRSL.Controls.Add(Me.pnlVzSortR)
        Me.grpVzSortNRSL.Controls.Add(Me.pnlVzSortL)
        Me.grpVzSortNRSL.Controls.Add(Me.pnlVzSortN)
        Me.grpVzSortNRSL.Controls.Add(Me.lblVzSortId)
        Me.grpVzSortNRSL.Controls.Add(Me.lblVzSortTxt)
        Me.grpVzSortNRSL.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzSortNRSL.Location = New System.Drawing.Point(8, 99)
        Me.grpVzSortNRSL.Name = "grpVzSortNRSL"
        Me.grpVzSortNRSL.Size = New System.Drawing.Size(286, 72)
        Me.grpVzSortNRSL.TabIndex = 81
        Me.grpVzSortNRSL.TabStop = False
        Me.grpVzSortNRSL.Text = "Sortiere Listen für NOTE/SOUR/REPO/_LOC nach ..."
        '
        'pnlVzSortS
        '
        Me.pnlVzSortS.Controls.Add(Me.rdbVzSortTxtS)
        Me.pnlVzSortS.Controls.Add(Me.rdbVzSortIdS)
        Me.pnlVzSortS.Controls.Add(Me.lblVzSortS)
        Me.pnlVzSortS.Enabled = False
        Me.pnlVzSortS.Location = New System.Drawing.Point(154, 14)
        Me.pnlVzSortS.Name = "pnlVzSortS"
        Me.pnlVzSortS.Size = New System.Drawing.Size(39, 53)
        Me.pnlVzSortS.TabIndex = 102
        '
        'rdbVzSortTxtS
        '
        Me.rdbVzSortTxtS.AutoSize = True
        Me.rdbVzSortTxtS.Location = New System.Drawing.Point(13, 35)
        Me.rdbVzSortTxtS.Name = "rdbVzSortTxtS"
        Me.rdbVzSortTxtS.Size = New System.Drawing.Size(14, 13)
        Me.rdbVzSortTxtS.TabIndex = 97
        Me.rdbVzSortTxtS.UseVisualStyleBackColor = True
        '
        'rdbVzSortIdS
        '
        Me.rdbVzSortIdS.AutoSize = True
        Me.rdbVzSortIdS.Checked = True
        Me.rdbVzSortIdS.Location = New System.Drawing.Point(13, 18)
        Me.rdbVzSortIdS.Name = "rdbVzSortIdS"
        Me.rdbVzSortIdS.Size = New System.Drawing.Size(14, 13)
        Me.rdbVzSortIdS.TabIndex = 97
        Me.rdbVzSortIdS.TabStop = True
        Me.rdbVzSortIdS.UseVisualStyleBackColor = True
        '
        'lblVzSortS
        '
        Me.lblVzSortS.AutoSize = True
        Me.lblVzSortS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVzSortS.Location = New System.Drawing.Point(1, 1)
        Me.lblVzSortS.Name = "lblVzSortS"
        Me.lblVzSortS.Size = New System.Drawing.Size(38, 13)
        Me.lblVzSortS.TabIndex = 96
        Me.lblVzSortS.Text = "SOUR"
        Me.lblVzSortS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlVzSortR
        '
        Me.pnlVzSortR.Controls.Add(Me.rdbVzSortTxtR)
        Me.pnlVzSortR.Controls.Add(Me.rdbVzSortIdR)
        Me.pnlVzSortR.Controls.Add(Me.lblVzSortR)
        Me.pnlVzSortR.Enabled = False
        Me.pnlVzSortR.Location = New System.Drawing.Point(197, 14)
        Me.pnlVzSortR.Name = "pnlVzSortR"
        Me.pnlVzSortR.Size = New System.Drawing.Size(39, 53)
        Me.pnlVzSortR.TabIndex = 102
        '
        'rdbVzSortTxtR
        '
        Me.rdbVzSortTxtR.AutoSize = True
        Me.rdbVzSortTxtR.Location = New System.Drawing.Point(13, 35)
        Me.rdbVzSortTxtR.Name = "rdbVzSortTxtR"
        Me.rdbVzSortTxtR.Size = New System.Drawing.Size(14, 13)
        Me.rdbVzSortTxtR.TabIndex = 97
        Me.rdbVzSortTxtR.UseVisualStyleBackColor = True
        '
        'rdbVzSortIdR
        '
        Me.rdbVzSortIdR.AutoSize = True
        Me.rdbVzSortIdR.Checked = True
        Me.rdbVzSortIdR.Location = New System.Drawing.Point(13, 18)
        Me.rdbVzSortIdR.Name = "rdbVzSortIdR"
        Me.rdbVzSortIdR.Size = New System.Drawing.Size(14, 13)
        Me.rdbVzSortIdR.TabIndex = 97
        Me.rdbVzSortIdR.TabStop = True
        Me.rdbVzSortIdR.UseVisualStyleBackColor = True
        '
        'lblVzSortR
        '
        Me.lblVzSortR.AutoSize = True
        Me.lblVzSortR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVzSortR.Location = New System.Drawing.Point(1, 1)
        Me.lblVzSortR.Name = "lblVzSortR"
        Me.lblVzSortR.Size = New System.Drawing.Size(37, 13)
        Me.lblVzSortR.TabIndex = 96
        Me.lblVzSortR.Text = "REPO"
        Me.lblVzSortR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlVzSortL
        '
        Me.pnlVzSortL.Controls.Add(Me.rdbVzSortTxtL)
        Me.pnlVzSortL.Controls.Add(Me.rdbVzSortIdL)
        Me.pnlVzSortL.Controls.Add(Me.lblVzSortL)
        Me.pnlVzSortL.Enabled = False
        Me.pnlVzSortL.Location = New System.Drawing.Point(240, 14)
        Me.pnlVzSortL.Name = "pnlVzSortL"
        Me.pnlVzSortL.Size = New System.Drawing.Size(39, 53)
        Me.pnlVzSortL.TabIndex = 102
        '
        'rdbVzSortTxtL
        '
        Me.rdbVzSortTxtL.AutoSize = True
        Me.rdbVzSortTxtL.Location = New System.Drawing.Point(13, 35)
        Me.rdbVzSortTxtL.Name = "rdbVzSortTxtL"
        Me.rdbVzSortTxtL.Size = New System.Drawing.Size(14, 13)
        Me.rdbVzSortTxtL.TabIndex = 97
        Me.rdbVzSortTxtL.UseVisualStyleBackColor = True
        '
        'rdbVzSortIdL
        '
        Me.rdbVzSortIdL.AutoSize = True
        Me.rdbVzSortIdL.Checked = True
        Me.rdbVzSortIdL.Location = New System.Drawing.Point(13, 18)
        Me.rdbVzSortIdL.Name = "rdbVzSortIdL"
        Me.rdbVzSortIdL.Size = New System.Drawing.Size(14, 13)
        Me.rdbVzSortIdL.TabIndex = 97
        Me.rdbVzSortIdL.TabStop = True
        Me.rdbVzSortIdL.UseVisualStyleBackColor = True
        '
        'lblVzSortL
        '
        Me.lblVzSortL.AutoSize = True
        Me.lblVzSortL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVzSortL.Location = New System.Drawing.Point(1, 1)
        Me.lblVzSortL.Name = "lblVzSortL"
        Me.lblVzSortL.Size = New System.Drawing.Size(34, 13)
        Me.lblVzSortL.TabIndex = 96
        Me.lblVzSortL.Text = "_LOC"
        Me.lblVzSortL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlVzSortN
        '
        Me.pnlVzSortN.Controls.Add(Me.rdbVzSortTxtN)
        Me.pnlVzSortN.Controls.Add(Me.rdbVzSortIdN)
        Me.pnlVzSortN.Controls.Add(Me.lblVzSortN)
        Me.pnlVzSortN.Enabled = False
        Me.pnlVzSortN.Location = New System.Drawing.Point(111, 14)
        Me.pnlVzSortN.Name = "pnlVzSortN"
        Me.pnlVzSortN.Size = New System.Drawing.Size(39, 53)
        Me.pnlVzSortN.TabIndex = 101
        '
        'rdbVzSortTxtN
        '
        Me.rdbVzSortTxtN.AutoSize = True
        Me.rdbVzSortTxtN.Location = New System.Drawing.Point(13, 35)
        Me.rdbVzSortTxtN.Name = "rdbVzSortTxtN"
        Me.rdbVzSortTxtN.Size = New System.Drawing.Size(14, 13)
        Me.rdbVzSortTxtN.TabIndex = 97
        Me.rdbVzSortTxtN.UseVisualStyleBackColor = True
        '
        'rdbVzSortIdN
        '
        Me.rdbVzSortIdN.AutoSize = True
        Me.rdbVzSortIdN.Checked = True
        Me.rdbVzSortIdN.Location = New System.Drawing.Point(13, 18)
        Me.rdbVzSortIdN.Name = "rdbVzSortIdN"
        Me.rdbVzSortIdN.Size = New System.Drawing.Size(14, 13)
        Me.rdbVzSortIdN.TabIndex = 97
        Me.rdbVzSortIdN.TabStop = True
        Me.rdbVzSortIdN.UseVisualStyleBackColor = True
        '
        'lblVzSortN
        '
        Me.lblVzSortN.AutoSize = True
        Me.lblVzSortN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVzSortN.Location = New System.Drawing.Point(1, 1)
        Me.lblVzSortN.Name = "lblVzSortN"
        Me.lblVzSortN.Size = New System.Drawing.Size(37, 13)
        Me.lblVzSortN.TabIndex = 96
        Me.lblVzSortN.Text = "NOTE"
        Me.lblVzSortN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVzSortId
        '
        Me.lblVzSortId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVzSortId.Location = New System.Drawing.Point(8, 32)
        Me.lblVzSortId.Name = "lblVzSortId"
        Me.lblVzSortId.Size = New System.Drawing.Size(97, 13)
        Me.lblVzSortId.TabIndex = 99
        Me.lblVzSortId.Text = "Id-Nr. (Standard)"
        Me.lblVzSortId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVzSortTxt
        '
        Me.lblVzSortTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVzSortTxt.Location = New System.Drawing.Point(54, 49)
        Me.lblVzSortTxt.Name = "lblVzSortTxt"
        Me.lblVzSortTxt.Size = New System.Drawing.Size(51, 13)
        Me.lblVzSortTxt.TabIndex = 100
        Me.lblVzSortTxt.Text = "Text"
        Me.lblVzSortTxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPhonNN
        '
        Me.grpPhonNN.Controls.Add(Me.cmdEditPhList)
        Me.grpPhonNN.Controls.Add(Me.chkPhonNNList)
        Me.grpPhonNN.Controls.Add(Me.lblPhonNN)
        Me.grpPhonNN.Controls.Add(Me.cmdPhonNNDef)
        Me.grpPhonNN.Controls.Add(Me.cmbPhonNN)
        Me.grpPhonNN.Enabled = False
        Me.grpPhonNN.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpPhonNN.Location = New System.Drawing.Point(8, 8)
        Me.grpPhonNN.Name = "grpPhonNN"
        Me.grpPhonNN.Size = New System.Drawing.Size(534, 46)
        Me.grpPhonNN.TabIndex = 59
        Me.grpPhonNN.TabStop = False
        Me.grpPhonNN.Text = "Phonetische Sortierung "
        '
        'cmdEditPhList
        '
        Me.cmdEditPhList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditPhList.Location = New System.Drawing.Point(475, 16)
        Me.cmdEditPhList.Name = "cmdEditPhList"
        Me.cmdEditPhList.Size = New System.Drawing.Size(NoLic1, 21)
        Me.cmdEditPhList.TabIndex = 91
        Me.cmdEditPhList.Text = "Edit"
        '
        'chkPhonNNList
        '
        Me.chkPhonNNList.AutoSize = True
        Me.chkPhonNNList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPhonNNList.Location = New System.Drawing.Point(381, 19)
        Me.chkPhonNNList.Name = "chkPhonNNList"
        Me.chkPhonNNList.Size = New System.Drawing.Size(83, 17)
        Me.chkPhonNNList.TabIndex = 90
        Me.chkPhonNNList.Text = "Namensliste"
        '
        'lblPhonNN
        '
        Me.lblPhonNN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPhonNN.Location = New System.Drawing.Point(1, NoLic4)
        Me.lblPhonNN.Name = "lblPhonNN"
        Me.lblPhonNN.Size = New System.Drawing.Size(61, 13)
        Me.lblPhonNN.TabIndex = 88
        Me.lblPhonNN.Text = "Methode:"
        Me.lblPhonNN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdPhonNNDef
        '
        Me.cmdPhonNNDef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPhonNNDef.Location = New System.Drawing.Point(221, 16)
        Me.cmdPhonNNDef.Name = "cmdPhonNNDef"
        Me.cmdPhonNNDef.Size = New System.Drawing.Size(127, 22)
        Me.cmdPhonNNDef.TabIndex = 87
        Me.cmdPhonNNDef.Text = "Phonetische Definition"
        '
        'cmbPhonNN
        '
        Me.cmbPhonNN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPhonNN.Items.AddRange(New Object() {"keine Sortierung", "Wiki - Phonetische Ordnung", "K. Muster - Phonetische Sortierung", "Benutzer defin" &
                                                                                                      "iert"})
        Me.cmbPhonNN.Location = New System.Drawing.Point(63, 16)
        Me.cmbPhonNN.Name = "cmbPhonNN"
        Me.cmbPhonNN.Size = New System.Drawing.Size(148, 21)
        Me.cmbPhonNN.TabIndex = 54
        '
        'grpVzSort
        '
        Me.grpVzSort.Controls.Add(Me.rdbVzSortDB)
        Me.grpVzSort.Controls.Add(Me.rdbVzSortBC)
        Me.grpVzSort.Controls.Add(Me.rdbVzSortNam)
        Me.grpVzSort.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzSort.Location = New System.Drawing.Point(8, 55)
        Me.grpVzSort.Name = "grpVzSort"
        Me.grpVzSort.Size = New System.Drawing.Size(534, 43)
        Me.grpVzSort.TabIndex = 79
        Me.grpVzSort.TabStop = False
        Me.grpVzSort.Text = "Sortiere Detaillisten für Namen, Ortsnamen, Berufe nach ..."
        '
        'rdbVzSortDB
        '
        Me.rdbVzSortDB.AutoSize = True
        Me.rdbVzSortDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbVzSortDB.Location = New System.Drawing.Point(288, MinLenNam)
        Me.rdbVzSortDB.Name = "rdbVzSortDB"
        Me.rdbVzSortDB.Size = New System.Drawing.Size(139, 17)
        Me.rdbVzSortDB.TabIndex = 80
        Me.rdbVzSortDB.Text = "Todes/Bestattungs Jahr"
        Me.rdbVzSortDB.UseVisualStyleBackColor = True
        '
        'rdbVzSortBC
        '
        Me.rdbVzSortBC.AutoSize = True
        Me.rdbVzSortBC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbVzSortBC.Location = New System.Drawing.Point(146, MinLenNam)
        Me.rdbVzSortBC.Name = "rdbVzSortBC"
        Me.rdbVzSortBC.Size = New System.Drawing.Size(112, 17)
        Me.rdbVzSortBC.TabIndex = 79
        Me.rdbVzSortBC.Text = "Geburts/Tauf Jahr"
        Me.rdbVzSortBC.UseVisualStyleBackColor = True
        '
        'rdbVzSortNam
        '
        Me.rdbVzSortNam.AutoSize = True
        Me.rdbVzSortNam.Checked = True
        Me.rdbVzSortNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbVzSortNam.Location = New System.Drawing.Point(8, MinLenNam)
        Me.rdbVzSortNam.Name = "rdbVzSortNam"
        Me.rdbVzSortNam.Size = New System.Drawing.Size(111, 17)
        Me.rdbVzSortNam.TabIndex = 78
        Me.rdbVzSortNam.TabStop = True
        Me.rdbVzSortNam.Text = "Namen (Standard)"
        Me.rdbVzSortNam.UseVisualStyleBackColor = True
        '
        'tabVzlList4
        '
        Me.tabVzlList4.BackColor = System.Drawing.SystemColors.Control
        Me.tabVzlList4.Controls.Add(Me.grpVzCols)
        Me.tabVzlList4.Location = New System.Drawing.Point(4, 22)
        Me.tabVzlList4.Name = "tabVzlList4"
        Me.tabVzlList4.Size = New System.Drawing.Size(551, 236)
        Me.tabVzlList4.TabIndex = 3
        Me.tabVzlList4.Text = "Spaltendefinition + Darstellung"
        '
        'grpVzCols
        '
        Me.grpVzCols.Controls.Add(Me.pnlDarst)
        Me.grpVzCols.Controls.Add(Me.cmdVzSpalt)
        Me.grpVzCols.Controls.Add(Me.lblWidthPrc)
        Me.grpVzCols.Controls.Add(Me.lblWidthLnk)
        Me.grpVzCols.Controls.Add(Me.lblWidthTxt)
        Me.grpVzCols.Controls.Add(Me.lblWidth)
        Me.grpVzCols.Controls.Add(Me.nudPerLnk)
        Me.grpVzCols.Controls.Add(Me.nudVnLnk)
        Me.grpVzCols.Controls.Add(Me.lblVnLst)
        Me.grpVzCols.Controls.Add(Me.nudNnLnk)
        Me.grpVzCols.Controls.Add(Me.nudCauLnk)
        Me.grpVzCols.Controls.Add(Me.nudOrtLnk)
        Me.grpVzCols.Controls.Add(Me.nudOccLnk)
        Me.grpVzCols.Controls.Add(Me.nudDatLnk)
        Me.grpVzCols.Controls.Add(Me.nudPerTxt)
        Me.grpVzCols.Controls.Add(Me.nudVnTxt)
        Me.grpVzCols.Controls.Add(Me.nudNnTxt)
        Me.grpVzCols.Controls.Add(Me.nudCauTxt)
        Me.grpVzCols.Controls.Add(Me.nudOrtTxt)
        Me.grpVzCols.Controls.Add(Me.nudOccTxt)
        Me.grpVzCols.Controls.Add(Me.nudDatTxt)
        Me.grpVzCols.Controls.Add(Me.lblOccLst)
        Me.grpVzCols.Controls.Add(Me.lblCols)
        Me.grpVzCols.Controls.Add(Me.lblDatLst)
        Me.grpVzCols.Controls.Add(Me.lblPersLst)
        Me.grpVzCols.Controls.Add(Me.lblCauLst)
        Me.grpVzCols.Controls.Add(Me.lblNnLst)
        Me.grpVzCols.Controls.Add(Me.lblOrtLst)
        Me.grpVzCols.Controls.Add(Me.nudVnLst)
        Me.grpVzCols.Controls.Add(Me.nudPerLst)
        Me.grpVzCols.Controls.Add(Me.nudCauLst)
        Me.grpVzCols.Controls.Add(Me.nudNnLst)
        Me.grpVzCols.Controls.Add(Me.nudOccLst)
        Me.grpVzCols.Controls.Add(Me.nudOrtLst)
        Me.grpVzCols.Controls.Add(Me.nudDatLst)
        Me.grpVzCols.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVzCols.Location = New System.Drawing.Point(8, 8)
        Me.grpVzCols.Name = "grpVzCols"
        Me.grpVzCols.Size = New System.Drawing.Size(534, 194)
        Me.grpVzCols.TabIndex = 2
        Me.grpVzCols.TabStop = False
        Me.grpVzCols.Text = "Spalten Definition"
        '
        'pnlDarst
        '
        Me.pnlDarst.Controls.Add(Me.cmdExplSel)
        Me.pnlDarst.Controls.Add(Me.lblVlSpec)
        Me.pnlDarst.Controls.Add(Me.pnlDarstDk)
        Me.pnlDarst.Controls.Add(Me.pnlDarstLut)
        Me.pnlDarst.Controls.Add(Me.pnlHori)
        Me.pnlDarst.Controls.Add(Me.lblVlLutW)
        Me.pnlDarst.Controls.Add(Me.lblVlLut)
        Me.pnlDarst.Controls.Add(Me.lblVlHori)
        Me.pnlDarst.Controls.Add(Me.lblVlKomf)
        Me.pnlDarst.Controls.Add(Me.lblVlDeta)
        Me.pnlDarst.Location = New System.Drawing.Point(260, 13)
        Me.pnlDarst.Name = "pnlDarst"
        Me.pnlDarst.Size = New System.Drawing.Size(270, 176)
        Me.pnlDarst.TabIndex = 107
        '
        'cmdExplSel
        '
        Me.cmdExplSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), 
                                     System.Windows.Forms.AnchorStyles)
        Me.cmdExplSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,
                                                                                                                                                           Byte))
        Me.cmdExplSel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdExplSel.Location = New System.Drawing.Point(124, bsDaI)
        Me.cmdExplSel.Name = "cmdExplSel"
        Me.cmdExplSel.Size = New System.Drawing.Size(19, 19)
        Me.cmdExplSel.TabIndex = 108
        Me.cmdExplSel.Text = "?"
        Me.cmdExplSel.UseVisualStyleBackColor = True
        '
        'lblVlSpec
        '
        Me.lblVlSpec.AutoSize = True
        Me.lblVlSpec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVlSpec.Location = New System.Drawing.Point(61, MinLenNam)
        Me.lblVlSpec.Name = "lblVlSpec"
        Me.lblVlSpec.Size = New System.Drawing.Size(27, 13)
        Me.lblVlSpec.TabIndex = 128
        Me.lblVlSpec.Text = "kurz"
        Me.lblVlSpec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDarstDk
        '
        Me.pnlDarstDk.Controls.Add(Me.chkPerKurz)
        Me.pnlDarstDk.Controls.Add(Me.chkPerDeta)
        Me.pnlDarstDk.Controls.Add(Me.chkOnDeta)
        Me.pnlDarstDk.Controls.Add(Me.chkNnKurz)
        Me.pnlDarstDk.Controls.Add(Me.chkVnDeta)
        Me.pnlDarstDk.Controls.Add(Me.chkNnDeta)
        Me.pnlDarstDk.Controls.Add(Me.chkCauKomf)
        Me.pnlDarstDk.Controls.Add(Me.chkOccDeta)
        Me.pnlDarstDk.Controls.Add(Me.chkOccKomf)
        Me.pnlDarstDk.Controls.Add(Me.chkNnKomf)
        Me.pnlDarstDk.Controls.Add(Me.chkVnKomf)
        Me.pnlDarstDk.Controls.Add(Me.chkCauDeta)
        Me.pnlDarstDk.Controls.Add(Me.chkPerKomf)
        Me.pnlDarstDk.Controls.Add(Me.chkOnKomf)
        Me.pnlDarstDk.Location = New System.Drawing.Point(1, 32)
        Me.pnlDarstDk.Name = "pnlDarstDk"
        Me.pnlDarstDk.Size = New System.Drawing.Size(84, 142)
        Me.pnlDarstDk.TabIndex = 132
        '
        'chkPerKurz
        '
        Me.chkPerKurz.AutoSize = True
        Me.chkPerKurz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPerKurz.Location = New System.Drawing.Point(66, 44)
        Me.chkPerKurz.Name = "chkPerKurz"
        Me.chkPerKurz.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkPerKurz.TabIndex = 129
        '
        'chkPerDeta
        '
        Me.chkPerDeta.AutoSize = True
        Me.chkPerDeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPerDeta.Location = New System.Drawing.Point(9, 44)
        Me.chkPerDeta.Name = "chkPerDeta"
        Me.chkPerDeta.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkPerDeta.TabIndex = 128
        '
        'chkOnDeta
        '
        Me.chkOnDeta.AutoSize = True
        Me.chkOnDeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOnDeta.Location = New System.Drawing.Point(9, 84)
        Me.chkOnDeta.Name = "chkOnDeta"
        Me.chkOnDeta.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkOnDeta.TabIndex = 4
        '
        'chkNnKurz
        '
        Me.chkNnKurz.AutoSize = True
        Me.chkNnKurz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNnKurz.Location = New System.Drawing.Point(66, 24)
        Me.chkNnKurz.Name = "chkNnKurz"
        Me.chkNnKurz.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkNnKurz.TabIndex = 127
        '
        'chkVnDeta
        '
        Me.chkVnDeta.AutoSize = True
        Me.chkVnDeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnDeta.Location = New System.Drawing.Point(9, 4)
        Me.chkVnDeta.Name = "chkVnDeta"
        Me.chkVnDeta.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkVnDeta.TabIndex = 1
        '
        'chkNnDeta
        '
        Me.chkNnDeta.AutoSize = True
        Me.chkNnDeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNnDeta.Location = New System.Drawing.Point(9, 24)
        Me.chkNnDeta.Name = "chkNnDeta"
        Me.chkNnDeta.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkNnDeta.TabIndex = 2
        '
        'chkCauKomf
        '
        Me.chkCauKomf.AutoSize = True
        Me.chkCauKomf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCauKomf.Location = New System.Drawing.Point(37, 124)
        Me.chkCauKomf.Name = "chkCauKomf"
        Me.chkCauKomf.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkCauKomf.TabIndex = 115
        '
        'chkOccDeta
        '
        Me.chkOccDeta.AutoSize = True
        Me.chkOccDeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOccDeta.Location = New System.Drawing.Point(9, 104)
        Me.chkOccDeta.Name = "chkOccDeta"
        Me.chkOccDeta.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkOccDeta.TabIndex = 5
        '
        'chkOccKomf
        '
        Me.chkOccKomf.AutoSize = True
        Me.chkOccKomf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOccKomf.Location = New System.Drawing.Point(37, 104)
        Me.chkOccKomf.Name = "chkOccKomf"
        Me.chkOccKomf.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkOccKomf.TabIndex = 114
        '
        'chkNnKomf
        '
        Me.chkNnKomf.AutoSize = True
        Me.chkNnKomf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNnKomf.Location = New System.Drawing.Point(37, 24)
        Me.chkNnKomf.Name = "chkNnKomf"
        Me.chkNnKomf.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkNnKomf.TabIndex = 112
        '
        'chkVnKomf
        '
        Me.chkVnKomf.AutoSize = True
        Me.chkVnKomf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnKomf.Location = New System.Drawing.Point(37, 4)
        Me.chkVnKomf.Name = "chkVnKomf"
        Me.chkVnKomf.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkVnKomf.TabIndex = 109
        '
        'chkCauDeta
        '
        Me.chkCauDeta.AutoSize = True
        Me.chkCauDeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCauDeta.Location = New System.Drawing.Point(9, 124)
        Me.chkCauDeta.Name = "chkCauDeta"
        Me.chkCauDeta.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkCauDeta.TabIndex = 6
        '
        'chkPerKomf
        '
        Me.chkPerKomf.AutoSize = True
        Me.chkPerKomf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPerKomf.Location = New System.Drawing.Point(37, 44)
        Me.chkPerKomf.Name = "chkPerKomf"
        Me.chkPerKomf.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkPerKomf.TabIndex = 110
        '
        'chkOnKomf
        '
        Me.chkOnKomf.AutoSize = True
        Me.chkOnKomf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOnKomf.Location = New System.Drawing.Point(37, 84)
        Me.chkOnKomf.Name = "chkOnKomf"
        Me.chkOnKomf.Size = New System.Drawing.Size(MinLenNam, 14)
        Me.chkOnKomf.TabIndex = 113
        '
        'pnlDarstLut
        '
        Me.pnlDarstLut.Controls.Add(Me.nudLutVorNm)
        Me.pnlDarstLut.Controls.Add(Me.nudLutNachNm)
        Me.pnlDarstLut.Controls.Add(Me.nudLutOccm)
        Me.pnlDarstLut.Controls.Add(Me.nudLutOrtNm)
        Me.pnlDarstLut.Controls.Add(Me.nudLutCaum)
        Me.pnlDarstLut.Controls.Add(Me.chkCauLut)
        Me.pnlDarstLut.Controls.Add(Me.nudLutVorN)
        Me.pnlDarstLut.Controls.Add(Me.chkOccLut)
        Me.pnlDarstLut.Controls.Add(Me.chkNnLut)
        Me.pnlDarstLut.Controls.Add(Me.nudLutNachN)
        Me.pnlDarstLut.Controls.Add(Me.chkVnLut)
        Me.pnlDarstLut.Controls.Add(Me.nudLutOcc)
        Me.pnlDarstLut.Controls.Add(Me.chkOnLut)
        Me.pnlDarstLut.Controls.Add(Me.nudLutOrtN)
        Me.pnlDarstLut.Controls.Add(Me.nudLutCau)
        Me.pnlDarstLut.Location = New System.Drawing.Point(145, 27)
        Me.pnlDarstLut.Name = "pnlDarstLut"
        Me.pnlDarstLut.Size = New System.Drawing.Size(121, 148)
        Me.pnlDarstLut.TabIndex = 131
        '
        'nudLutVorNm
        '
        Me.nudLutVorNm.Enabled = False
        Me.nudLutVorNm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLutVorNm.Location = New System.Drawing.Point(80, 5)
        Me.nudLutVorNm.Maximum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.nudLutVorNm.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudLutVorNm.Name = "nudLutVorNm"
        Me.nudLutVorNm.Size = New System.Drawing.Size(38, NoLic4)
        Me.nudLutVorNm.TabIndex = 135
        Me.nudLutVorNm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLutVorNm.Value = New Decimal(New Integer() {33, 0, 0, 0})
        '
        'nudLutNachNm
        '
        Me.nudLutNachNm.Enabled = False
        Me.nudLutNachNm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLutNachNm.Location = New System.Drawing.Point(80, 25)
    End Sub

#End Region

End Class
