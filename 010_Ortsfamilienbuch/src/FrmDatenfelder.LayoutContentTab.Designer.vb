Partial Class FrmDatenfelder
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDatenfelder))
        Me.chkPaKommLBo.TabIndex = 32
        Me.chkPaKommBer.Enabled = False
        Me.chkPaKommBer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaKommBer.Location = New System.Drawing.Point(168, 160)
        Me.chkPaKommBer.Name = "chkPaKommBer"
        Me.chkPaKommBer.Size = New System.Drawing.Size(16, 16)
        Me.chkPaKommBer.TabIndex = 31
        Me.chkPaKommFnam.Enabled = False
        Me.chkPaKommFnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaKommFnam.Location = New System.Drawing.Point(168, 144)
        Me.chkPaKommFnam.Name = "chkPaKommFnam"
        Me.chkPaKommFnam.Size = New System.Drawing.Size(16, 16)
        Me.chkPaKommFnam.TabIndex = 30
        Me.chkPaKommName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaKommName.Location = New System.Drawing.Point(168, 128)
        Me.chkPaKommName.Name = "chkPaKommName"
        Me.chkPaKommName.Size = New System.Drawing.Size(16, 16)
        Me.chkPaKommName.TabIndex = 30
        Me.lblPartner3.AutoSize = True
        Me.lblPartner3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPartner3.Location = New System.Drawing.Point(336, 14)
        Me.lblPartner3.Name = "lblPartner3"
        Me.lblPartner3.Size = New System.Drawing.Size(41, 13)
        Me.lblPartner3.TabIndex = 84
        Me.lblPartner3.Text = "Partner"
        Me.lblPartner3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkPaStdLds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaStdLds.Location = New System.Drawing.Point(168, 80)
        Me.chkPaStdLds.Name = "chkPaStdLds"
        Me.chkPaStdLds.Size = New System.Drawing.Size(16, 16)
        Me.chkPaStdLds.TabIndex = 27
        Me.chkPaStdAtt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaStdAtt.Location = New System.Drawing.Point(168, 48)
        Me.chkPaStdAtt.Name = "chkPaStdAtt"
        Me.chkPaStdAtt.Size = New System.Drawing.Size(16, 16)
        Me.chkPaStdAtt.TabIndex = 25
        Me.chkPaStdEvePers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaStdEvePers.Location = New System.Drawing.Point(168, 64)
        Me.chkPaStdEvePers.Name = "chkPaStdEvePers"
        Me.chkPaStdEvePers.Size = New System.Drawing.Size(16, 16)
        Me.chkPaStdEvePers.TabIndex = 26
        Me.chkPaSpGrpPers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaSpGrpPers.Location = New System.Drawing.Point(168, 32)
        Me.chkPaSpGrpPers.Name = "chkPaSpGrpPers"
        Me.chkPaSpGrpPers.Size = New System.Drawing.Size(16, 16)
        Me.chkPaSpGrpPers.TabIndex = 24
        Me.chkPaLebensOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaLebensOrt.Location = New System.Drawing.Point(16, 176)
        Me.chkPaLebensOrt.Name = "chkPaLebensOrt"
        Me.chkPaLebensOrt.Size = New System.Drawing.Size(16, 16)
        Me.chkPaLebensOrt.TabIndex = 10
        Me.chkPaQuelleP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaQuelleP.Location = New System.Drawing.Point(168, 208)
        Me.chkPaQuelleP.Name = "chkPaQuelleP"
        Me.chkPaQuelleP.Size = New System.Drawing.Size(16, 16)
        Me.chkPaQuelleP.TabIndex = 33
        Me.chkPaReligion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaReligion.Location = New System.Drawing.Point(16, 128)
        Me.chkPaReligion.Name = "chkPaReligion"
        Me.chkPaReligion.Size = New System.Drawing.Size(16, 16)
        Me.chkPaReligion.TabIndex = 7
        Me.chkPaTodUrsache.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaTodUrsache.Location = New System.Drawing.Point(16, 144)
        Me.chkPaTodUrsache.Name = "chkPaTodUrsache"
        Me.chkPaTodUrsache.Size = New System.Drawing.Size(16, 16)
        Me.chkPaTodUrsache.TabIndex = 8
        Me.chkPaKommPers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaKommPers.Location = New System.Drawing.Point(168, 96)
        Me.chkPaKommPers.Name = "chkPaKommPers"
        Me.chkPaKommPers.Size = New System.Drawing.Size(16, 16)
        Me.chkPaKommPers.TabIndex = 28
        Me.lblPartner2.AutoSize = True
        Me.lblPartner2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPartner2.Location = New System.Drawing.Point(158, 14)
        Me.lblPartner2.Name = "lblPartner2"
        Me.lblPartner2.Size = New System.Drawing.Size(41, 13)
        Me.lblPartner2.TabIndex = 52
        Me.lblPartner2.Text = "Partner"
        Me.lblPartner2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPartner1.AutoSize = True
        Me.lblPartner1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPartner1.Location = New System.Drawing.Point(8, 14)
        Me.lblPartner1.Name = "lblPartner1"
        Me.lblPartner1.Size = New System.Drawing.Size(41, 13)
        Me.lblPartner1.TabIndex = 50
        Me.lblPartner1.Text = "Partner"
        Me.lblPartner1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkPaBeruf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaBeruf.Location = New System.Drawing.Point(16, 80)
        Me.chkPaBeruf.Name = "chkPaBeruf"
        Me.chkPaBeruf.Size = New System.Drawing.Size(16, 16)
        Me.chkPaBeruf.TabIndex = 3
        Me.chkPaBuergOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaBuergOrt.Location = New System.Drawing.Point(16, 160)
        Me.chkPaBuergOrt.Name = "chkPaBuergOrt"
        Me.chkPaBuergOrt.Size = New System.Drawing.Size(16, 16)
        Me.chkPaBuergOrt.TabIndex = 9
        Me.chkPaDivers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaDivers.Location = New System.Drawing.Point(16, 208)
        Me.chkPaDivers.Name = "chkPaDivers"
        Me.chkPaDivers.Size = New System.Drawing.Size(16, 16)
        Me.chkPaDivers.TabIndex = 11
        Me.chkPaFamName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaFamName.Location = New System.Drawing.Point(16, 96)
        Me.chkPaFamName.Name = "chkPaFamName"
        Me.chkPaFamName.Size = New System.Drawing.Size(16, 16)
        Me.chkPaFamName.TabIndex = 5
        Me.chkPaKarteiNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaKarteiNr.Location = New System.Drawing.Point(16, 112)
        Me.chkPaKarteiNr.Name = "chkPaKarteiNr"
        Me.chkPaKarteiNr.Size = New System.Drawing.Size(16, 16)
        Me.chkPaKarteiNr.TabIndex = 6
        Me.chkPaAusbild.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaAusbild.Location = New System.Drawing.Point(16, 64)
        Me.chkPaAusbild.Name = "chkPaAusbild"
        Me.chkPaAusbild.Size = New System.Drawing.Size(16, 16)
        Me.chkPaAusbild.TabIndex = 2
        Me.chkPaAdresse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaAdresse.Location = New System.Drawing.Point(16, 48)
        Me.chkPaAdresse.Name = "chkPaAdresse"
        Me.chkPaAdresse.Size = New System.Drawing.Size(16, 16)
        Me.chkPaAdresse.TabIndex = 1
        Me.cmdDatFeldEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDatFeldEinAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDatFeldEinAus.Location = New System.Drawing.Point(250, 261)
        Me.cmdDatFeldEinAus.Name = "cmdDatFeldEinAus"
        Me.cmdDatFeldEinAus.Size = New System.Drawing.Size(66, 22)
        Me.cmdDatFeldEinAus.TabIndex = 60
        Me.cmdDatFeldEinAus.Text = "&Person"
        Me.lblEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEinAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEinAus.Location = New System.Drawing.Point(216, 245)
        Me.lblEinAus.Name = "lblEinAus"
        Me.lblEinAus.Size = New System.Drawing.Size(60, 16)
        Me.lblEinAus.TabIndex = 61
        Me.lblEinAus.Text = "Ein/Aus"
        Me.lblEinAus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkPaKomPEven.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaKomPEven.Location = New System.Drawing.Point(168, 112)
        Me.chkPaKomPEven.Name = "chkPaKomPEven"
        Me.chkPaKomPEven.Size = New System.Drawing.Size(16, 16)
        Me.chkPaKomPEven.TabIndex = 29
        Me.chkTodesUrsache.AutoSize = True
        Me.chkTodesUrsache.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTodesUrsache.Location = New System.Drawing.Point(48, 144)
        Me.chkTodesUrsache.Name = "chkTodesUrsache"
        Me.chkTodesUrsache.Size = New System.Drawing.Size(94, 17)
        Me.chkTodesUrsache.TabIndex = 20
        Me.chkTodesUrsache.Text = "Todesursache"
        Me.chkReligion.AutoSize = True
        Me.chkReligion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReligion.Location = New System.Drawing.Point(48, 128)
        Me.chkReligion.Name = "chkReligion"
        Me.chkReligion.Size = New System.Drawing.Size(64, 17)
        Me.chkReligion.TabIndex = 19
        Me.chkReligion.Text = "Religion"
        Me.chkFamName.AutoSize = True
        Me.chkFamName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFamName.Location = New System.Drawing.Point(48, 96)
        Me.chkFamName.Name = "chkFamName"
        Me.chkFamName.Size = New System.Drawing.Size(90, 17)
        Me.chkFamName.TabIndex = 17
        Me.chkFamName.Text = "Familienname"
        Me.chkLebensOrt.AutoSize = True
        Me.chkLebensOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLebensOrt.Location = New System.Drawing.Point(48, 176)
        Me.chkLebensOrt.Name = "chkLebensOrt"
        Me.chkLebensOrt.Size = New System.Drawing.Size(73, 17)
        Me.chkLebensOrt.TabIndex = 22
        Me.chkLebensOrt.Text = "Lebensort"
        Me.chkKarteiNr.AutoSize = True
        Me.chkKarteiNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKarteiNr.Location = New System.Drawing.Point(48, 112)
        Me.chkKarteiNr.Name = "chkKarteiNr"
        Me.chkKarteiNr.Size = New System.Drawing.Size(67, 17)
        Me.chkKarteiNr.TabIndex = 18
        Me.chkKarteiNr.Text = "Kartei-Nr"
        Me.chkDbId.AutoSize = True
        Me.chkDbId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDbId.Location = New System.Drawing.Point(46, 252)
        Me.chkDbId.Name = "chkDbId"
        Me.chkDbId.Size = New System.Drawing.Size(53, 17)
        Me.chkDbId.TabIndex = 16
        Me.chkDbId.Text = "DB-Id"
        Me.chkBuergOrt.AutoSize = True
        Me.chkBuergOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBuergOrt.Location = New System.Drawing.Point(48, 160)
        Me.chkBuergOrt.Name = "chkBuergOrt"
        Me.chkBuergOrt.Size = New System.Drawing.Size(71, 17)
        Me.chkBuergOrt.TabIndex = 21
        Me.chkBuergOrt.Text = "Heimatort"
        Me.chkBeruf.AutoSize = True
        Me.chkBeruf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBeruf.Location = New System.Drawing.Point(48, 80)
        Me.chkBeruf.Name = "chkBeruf"
        Me.chkBeruf.Size = New System.Drawing.Size(51, 17)
        Me.chkBeruf.TabIndex = 15
        Me.chkBeruf.Text = "Beruf"
        Me.chkAusbild.AutoSize = True
        Me.chkAusbild.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAusbild.Location = New System.Drawing.Point(48, 64)
        Me.chkAusbild.Name = "chkAusbild"
        Me.chkAusbild.Size = New System.Drawing.Size(78, 17)
        Me.chkAusbild.TabIndex = 14
        Me.chkAusbild.Text = "Ausbildung"
        Me.chkAdresse.AutoSize = True
        Me.chkAdresse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdresse.Location = New System.Drawing.Point(48, 48)
        Me.chkAdresse.Name = "chkAdresse"
        Me.chkAdresse.Size = New System.Drawing.Size(64, 17)
        Me.chkAdresse.TabIndex = 13
        Me.chkAdresse.Text = "Adresse"
        Me.chkKommBer.AutoSize = True
        Me.chkKommBer.Enabled = False
        Me.chkKommBer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKommBer.Location = New System.Drawing.Point(200, 160)
        Me.chkKommBer.Name = "chkKommBer"
        Me.chkKommBer.Size = New System.Drawing.Size(86, 17)
        Me.chkKommBer.TabIndex = 41
        Me.chkKommBer.Text = "Zusatz Beruf"
        Me.chkKommFnam.AutoSize = True
        Me.chkKommFnam.Enabled = False
        Me.chkKommFnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKommFnam.Location = New System.Drawing.Point(200, 144)
        Me.chkKommFnam.Name = "chkKommFnam"
        Me.chkKommFnam.Size = New System.Drawing.Size(125, 17)
        Me.chkKommFnam.TabIndex = 40
        Me.chkKommFnam.Text = "Zusatz Familienname"
        Me.chkKommName.AutoSize = True
        Me.chkKommName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKommName.Location = New System.Drawing.Point(200, 128)
        Me.chkKommName.Name = "chkKommName"
        Me.chkKommName.Size = New System.Drawing.Size(89, 17)
        Me.chkKommName.TabIndex = 40
        Me.chkKommName.Text = "Zusatz Name"
        Me.chkStdLds.AutoSize = True
        Me.chkStdLds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStdLds.Location = New System.Drawing.Point(200, 80)
        Me.chkStdLds.Name = "chkStdLds"
        Me.chkStdLds.Size = New System.Drawing.Size(47, 17)
        Me.chkStdLds.TabIndex = 37
        Me.chkStdLds.Text = "LDS"
        Me.chkStdEvePers.AutoSize = True
        Me.chkStdEvePers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStdEvePers.Location = New System.Drawing.Point(200, 64)
        Me.chkStdEvePers.Name = "chkStdEvePers"
        Me.chkStdEvePers.Size = New System.Drawing.Size(107, 17)
        Me.chkStdEvePers.TabIndex = 36
        Me.chkStdEvePers.Text = "Std Ereignis INDI"
        Me.chkStdAtt.AutoSize = True
        Me.chkStdAtt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStdAtt.Location = New System.Drawing.Point(200, 48)
        Me.chkStdAtt.Name = "chkStdAtt"
        Me.chkStdAtt.Size = New System.Drawing.Size(102, 17)
        Me.chkStdAtt.TabIndex = 35
        Me.chkStdAtt.Text = "Sts Attribut INDI"
        Me.chkSpGrpPers.AutoSize = True
        Me.chkSpGrpPers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpGrpPers.Location = New System.Drawing.Point(200, 32)
        Me.chkSpGrpPers.Name = "chkSpGrpPers"
        Me.chkSpGrpPers.Size = New System.Drawing.Size(124, 17)
        Me.chkSpGrpPers.TabIndex = 34
        Me.chkSpGrpPers.Text = "Spez Gruppe Person"
        Me.chkKommPers.AutoSize = True
        Me.chkKommPers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKommPers.Location = New System.Drawing.Point(200, 96)
        Me.chkKommPers.Name = "chkKommPers"
        Me.chkKommPers.Size = New System.Drawing.Size(115, 17)
        Me.chkKommPers.TabIndex = 38
        Me.chkKommPers.Text = "Kommentar Person"
        Me.chkDivers.AutoSize = True
        Me.chkDivers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDivers.Location = New System.Drawing.Point(48, 208)
        Me.chkDivers.Name = "chkDivers"
        Me.chkDivers.Size = New System.Drawing.Size(104, 17)
        Me.chkDivers.TabIndex = 23
        Me.chkDivers.Text = "Diverse Einträge"
        Me.chkKomPEven.AutoSize = True
        Me.chkKomPEven.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKomPEven.Location = New System.Drawing.Point(200, 112)
        Me.chkKomPEven.Name = "chkKomPEven"
        Me.chkKomPEven.Size = New System.Drawing.Size(93, 17)
        Me.chkKomPEven.TabIndex = 39
        Me.chkKomPEven.Text = "Zusatz * ~ + ="
        Me.chkQuelleP.AutoSize = True
        Me.chkQuelleP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuelleP.Location = New System.Drawing.Point(200, 208)
        Me.chkQuelleP.Name = "chkQuelleP"
        Me.chkQuelleP.Size = New System.Drawing.Size(92, 17)
        Me.chkQuelleP.TabIndex = 43
        Me.chkQuelleP.Text = "Quelle Person"
        Me.chkKommLBo.AutoSize = True
        Me.chkKommLBo.Enabled = False
        Me.chkKommLBo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKommLBo.Location = New System.Drawing.Point(200, 176)
        Me.chkKommLBo.Name = "chkKommLBo"
        Me.chkKommLBo.Size = New System.Drawing.Size(136, 17)
        Me.chkKommLBo.TabIndex = 42
        Me.chkKommLBo.Text = "Zusatz Bürg+Lebensort"
        Me.chkKiZn.AutoSize = True
        Me.chkKiZn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiZn.Location = New System.Drawing.Point(378, 156)
        Me.chkKiZn.Name = "chkKiZn"
        Me.chkKiZn.Size = New System.Drawing.Size(89, 17)
        Me.chkKiZn.TabIndex = 85
        Me.chkKiZn.Text = "Zusatz Name"
        Me.tabOptContent.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptContent.Controls.Add(Me.tabContent)
        Me.tabOptContent.Location = New System.Drawing.Point(4, 22)
        Me.tabOptContent.Name = "tabOptContent"
        Me.tabOptContent.Size = New System.Drawing.Size(536, 345)
        Me.tabOptContent.TabIndex = 1
        Me.tabOptContent.Text = "Inhalt"
        Me.tabContent.Controls.Add(Me.TabContent1)
        Me.tabContent.Controls.Add(Me.TabContent2)
        Me.tabContent.Location = New System.Drawing.Point(1, 1)
        Me.tabContent.Name = "tabContent"
        Me.tabContent.SelectedIndex = 0
        Me.tabContent.Size = New System.Drawing.Size(534, 343)
        Me.tabContent.TabIndex = 19
        Me.TabContent1.BackColor = System.Drawing.SystemColors.Control
        Me.TabContent1.Controls.Add(Me.chkList2Fam)
        Me.TabContent1.Controls.Add(Me.grpOptCont)
        Me.TabContent1.Controls.Add(Me.grpOptContRela)
        Me.TabContent1.Location = New System.Drawing.Point(4, 22)
        Me.TabContent1.Name = "TabContent1"
        Me.TabContent1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabContent1.Size = New System.Drawing.Size(526, 317)
        Me.TabContent1.TabIndex = 0
        Me.TabContent1.Text = " Inhalt (1) "
        Me.chkList2Fam.AutoSize = True
        Me.chkList2Fam.Location = New System.Drawing.Point(20, 281)
        Me.chkList2Fam.Name = "chkList2Fam"
        Me.chkList2Fam.Size = New System.Drawing.Size(261, 17)
        Me.chkList2Fam.TabIndex = 0
        Me.chkList2Fam.Text = "Erstelle Liste für Familien mit < 2 Eltern in log-Datei"
        Me.chkList2Fam.UseVisualStyleBackColor = True
        Me.grpOptCont.Controls.Add(Me.chkCalcAgeDM)
        Me.grpOptCont.Controls.Add(Me.chkNoChild)
        Me.grpOptCont.Controls.Add(Me.chkAusKindAll)
        Me.grpOptCont.Controls.Add(Me.pnlStamm)
        Me.grpOptCont.Controls.Add(Me.chkOldDate)
        Me.grpOptCont.Controls.Add(Me.chkAllKomp4F)
        Me.grpOptCont.Controls.Add(Me.chkElternPartn4)
        Me.grpOptCont.Controls.Add(Me.chkPartPart)
        Me.grpOptCont.Controls.Add(Me.cmdSoOptEinAus)
        Me.grpOptCont.Controls.Add(Me.chkPartPartKind)
        Me.grpOptCont.Controls.Add(Me.chkPartChilPlac)
        Me.grpOptCont.Controls.Add(Me.chkTaufeErs)
        Me.grpOptCont.Controls.Add(Me.chkKindKomp)
        Me.grpOptCont.Controls.Add(Me.chkTaufe)
        Me.grpOptCont.Controls.Add(Me.chkEltern)
        Me.grpOptCont.Controls.Add(Me.chkPartnership)
        Me.grpOptCont.Controls.Add(Me.chkGeschw)
        Me.grpOptCont.Controls.Add(Me.chkKind)
        Me.grpOptCont.Controls.Add(Me.chkUnverh)
        Me.grpOptCont.Controls.Add(Me.chkPartnerNr)
        Me.grpOptCont.Controls.Add(Me.chkPartChil)
        Me.grpOptCont.Controls.Add(Me.chk1List)
        Me.grpOptCont.Controls.Add(Me.chk1Link)
        Me.grpOptCont.Controls.Add(Me.chk1Elt)
        Me.grpOptCont.Controls.Add(Me.chkEinPers)
        Me.grpOptCont.Controls.Add(Me.chkEltPartKind)
        Me.grpOptCont.Controls.Add(Me.chkElternElim)
        Me.grpOptCont.Controls.Add(Me.chkWeitPart)
        Me.grpOptCont.Controls.Add(Me.chkPartChil7)
        Me.grpOptCont.Controls.Add(Me.chkElternPartn)
        Me.grpOptCont.Controls.Add(Me.chkNoUnknParent)
        Me.grpOptCont.Controls.Add(Me.chkAllKomp4)
        Me.grpOptCont.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptCont.Location = New System.Drawing.Point(8, 8)
        Me.grpOptCont.Name = "grpOptCont"
        Me.grpOptCont.Size = New System.Drawing.Size(510, 170)
        Me.grpOptCont.TabIndex = 0
        Me.grpOptCont.TabStop = False
        Me.grpOptCont.Text = "Optionen - Inhalt"
        Me.chkCalcAgeDM.AutoSize = True
        Me.chkCalcAgeDM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCalcAgeDM.Location = New System.Drawing.Point(292, 90)
        Me.chkCalcAgeDM.Name = "chkCalcAgeDM"
        Me.chkCalcAgeDM.Size = New System.Drawing.Size(175, 17)
        Me.chkCalcAgeDM.TabIndex = 35
        Me.chkCalcAgeDM.Text = "Berechne Alter bei Tod + Heirat"
        Me.chkCalcAgeDM.UseVisualStyleBackColor = True
        Me.chkNoChild.AutoSize = True
        Me.chkNoChild.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoChild.Location = New System.Drawing.Point(292, 70)
        Me.chkNoChild.Name = "chkNoChild"
        Me.chkNoChild.Size = New System.Drawing.Size(137, 17)
        Me.chkNoChild.TabIndex = 34
        Me.chkNoChild.Text = "Unterdrücke alle Kinder"
        Me.chkAusKindAll.AutoSize = True
        Me.chkAusKindAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAusKindAll.Location = New System.Drawing.Point(292, 52)
        Me.chkAusKindAll.Name = "chkAusKindAll"
        Me.chkAusKindAll.Size = New System.Drawing.Size(100, 17)
        Me.chkAusKindAll.TabIndex = 34
        Me.chkAusKindAll.Text = "Liste alle Kinder"
        Me.pnlStamm.Controls.Add(Me.lblStamm)
        Me.pnlStamm.Controls.Add(Me.rdbStammMut)
        Me.pnlStamm.Controls.Add(Me.rdbStammVat)
        Me.pnlStamm.Controls.Add(Me.chkStammPartChil)
        Me.pnlStamm.Location = New System.Drawing.Point(37, 128)
        Me.pnlStamm.Name = "pnlStamm"
        Me.pnlStamm.Size = New System.Drawing.Size(470, 36)
        Me.pnlStamm.TabIndex = 32
        Me.lblStamm.AutoSize = True
        Me.lblStamm.Location = New System.Drawing.Point(8, 1)
        Me.lblStamm.Name = "lblStamm"
        Me.lblStamm.Size = New System.Drawing.Size(123, 13)
        Me.lblStamm.TabIndex = 30
        Me.lblStamm.Text = "Vater/Mutter Stammliste:"
        Me.rdbStammMut.AutoSize = True
        Me.rdbStammMut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbStammMut.Location = New System.Drawing.Point(140, 15)
        Me.rdbStammMut.Name = "rdbStammMut"
        Me.rdbStammMut.Size = New System.Drawing.Size(110, 17)
        Me.rdbStammMut.TabIndex = 13
        Me.rdbStammMut.Text = "Mutter Stammtafel"
        Me.rdbStammVat.AutoSize = True
        Me.rdbStammVat.Checked = True
        Me.rdbStammVat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbStammVat.Location = New System.Drawing.Point(20, 15)
        Me.rdbStammVat.Name = "rdbStammVat"
        Me.rdbStammVat.Size = New System.Drawing.Size(105, 17)
        Me.rdbStammVat.TabIndex = 8
        Me.rdbStammVat.TabStop = True
        Me.rdbStammVat.Text = "Vater Stammtafel"
        Me.chkStammPartChil.AutoSize = True
        Me.chkStammPartChil.Enabled = False
        Me.chkStammPartChil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStammPartChil.Location = New System.Drawing.Point(275, 15)
        Me.chkStammPartChil.Name = "chkStammPartChil"
        Me.chkStammPartChil.Size = New System.Drawing.Size(176, 17)
        Me.chkStammPartChil.TabIndex = 29
        Me.chkStammPartChil.Text = "keine Partner von Kinder mit Nr."
        Me.chkOldDate.AutoSize = True
        Me.chkOldDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOldDate.Location = New System.Drawing.Point(410, 110)
        Me.chkOldDate.Name = "chkOldDate"
        Me.chkOldDate.Size = New System.Drawing.Size(96, 17)
        Me.chkOldDate.TabIndex = 33
        Me.chkOldDate.Text = "ältestes Datum"
        Me.chkOldDate.UseVisualStyleBackColor = True
        Me.chkAllKomp4F.AutoSize = True
        Me.chkAllKomp4F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAllKomp4F.Location = New System.Drawing.Point(326, 70)
        Me.chkAllKomp4F.Name = "chkAllKomp4F"
        Me.chkAllKomp4F.Size = New System.Drawing.Size(134, 17)
        Me.chkAllKomp4F.TabIndex = 31
        Me.chkAllKomp4F.Text = "... auch für FAM Daten"
        Me.chkElternPartn4.AutoSize = True
        Me.chkElternPartn4.Enabled = False
        Me.chkElternPartn4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElternPartn4.Location = New System.Drawing.Point(126, 16)
        Me.chkElternPartn4.Name = "chkElternPartn4"
        Me.chkElternPartn4.Size = New System.Drawing.Size(108, 17)
        Me.chkElternPartn4.TabIndex = 30
        Me.chkElternPartn4.Text = "Eltern der Partner"
        Me.chkPartPart.AutoSize = True
        Me.chkPartPart.Enabled = False
        Me.chkPartPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartPart.Location = New System.Drawing.Point(292, 16)
        Me.chkPartPart.Name = "chkPartPart"
        Me.chkPartPart.Size = New System.Drawing.Size(118, 17)
        Me.chkPartPart.TabIndex = 29
        Me.chkPartPart.Text = "Partner von Partner"
        Me.cmdSoOptEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSoOptEinAus.Image = My.Resources.Resources.xk
        Me.cmdSoOptEinAus.Location = New System.Drawing.Point(485, 13)
        Me.cmdSoOptEinAus.Name = "cmdSoOptEinAus"
        Me.cmdSoOptEinAus.Size = New System.Drawing.Size(18, 20)
        Me.cmdSoOptEinAus.TabIndex = 17
        Me.chkPartPartKind.AutoSize = True
        Me.chkPartPartKind.Enabled = False
        Me.chkPartPartKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartPartKind.Location = New System.Drawing.Point(292, 52)
        Me.chkPartPartKind.Name = "chkPartPartKind"
        Me.chkPartPartKind.Size = New System.Drawing.Size(203, 17)
        Me.chkPartPartKind.TabIndex = 28
        Me.chkPartPartKind.Text = "weitere Partner der Partner der Kinder"
        Me.chkPartPartKind.Visible = False
        Me.chkPartChilPlac.AutoSize = True
        Me.chkPartChilPlac.Enabled = False
        Me.chkPartChilPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartChilPlac.Location = New System.Drawing.Point(292, 16)
        Me.chkPartChilPlac.Name = "chkPartChilPlac"
        Me.chkPartChilPlac.Size = New System.Drawing.Size(131, 17)
        Me.chkPartChilPlac.TabIndex = 23
        Me.chkPartChilPlac.Text = "Lebensort von Partner"
        Me.chkTaufeErs.AutoSize = True
        Me.chkTaufeErs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTaufeErs.Location = New System.Drawing.Point(173, 110)
        Me.chkTaufeErs.Name = "chkTaufeErs"
        Me.chkTaufeErs.Size = New System.Drawing.Size(211, 17)
        Me.chkTaufeErs.TabIndex = 14
        Me.chkTaufeErs.Text = "ersetze fehlende * und + durch ~ und ="
        Me.chkKindKomp.AutoSize = True
        Me.chkKindKomp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKindKomp.Location = New System.Drawing.Point(12, 90)
        Me.chkKindKomp.Name = "chkKindKomp"
        Me.chkKindKomp.Size = New System.Drawing.Size(137, 17)
        Me.chkKindKomp.TabIndex = 12
        Me.chkKindKomp.Text = "Kinder ohne Link kompl"
        Me.chkTaufe.AutoSize = True
        Me.chkTaufe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTaufe.Location = New System.Drawing.Point(12, 110)
        Me.chkTaufe.Name = "chkTaufe"
        Me.chkTaufe.Size = New System.Drawing.Size(117, 17)
        Me.chkTaufe.TabIndex = 6
        Me.chkTaufe.Text = "Taufe + Bestattung"
        Me.chkEltern.AutoSize = True
        Me.chkEltern.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEltern.Location = New System.Drawing.Point(12, 34)
        Me.chkEltern.Name = "chkEltern"
        Me.chkEltern.Size = New System.Drawing.Size(53, 17)
        Me.chkEltern.TabIndex = 2
        Me.chkEltern.Text = "Eltern"
        Me.chkPartnership.AutoSize = True
        Me.chkPartnership.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartnership.Location = New System.Drawing.Point(12, 16)
        Me.chkPartnership.Name = "chkPartnership"
        Me.chkPartnership.Size = New System.Drawing.Size(101, 17)
        Me.chkPartnership.TabIndex = 0
        Me.chkPartnership.Text = "Partnerschaften"
        Me.chkGeschw.AutoSize = True
        Me.chkGeschw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGeschw.Location = New System.Drawing.Point(12, 90)
        Me.chkGeschw.Name = "chkGeschw"
        Me.chkGeschw.Size = New System.Drawing.Size(159, 17)
        Me.chkGeschw.TabIndex = 15
        Me.chkGeschw.Text = "Geschwister des Probanden"
        Me.chkGeschw.Visible = False
        Me.chkKind.AutoSize = True
        Me.chkKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKind.Location = New System.Drawing.Point(12, 52)
        Me.chkKind.Name = "chkKind"
        Me.chkKind.Size = New System.Drawing.Size(56, 17)
        Me.chkKind.TabIndex = 4
        Me.chkKind.Text = "Kinder"
        Me.chkUnverh.AutoSize = True
        Me.chkUnverh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnverh.Location = New System.Drawing.Point(12, 34)
        Me.chkUnverh.Name = "chkUnverh"
        Me.chkUnverh.Size = New System.Drawing.Size(202, 17)
        Me.chkUnverh.TabIndex = 4
        Me.chkUnverh.Text = "unverheiratete Personen ohne Kinder"
        Me.chkPartnerNr.AutoSize = True
        Me.chkPartnerNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartnerNr.Location = New System.Drawing.Point(12, 16)
        Me.chkPartnerNr.Name = "chkPartnerNr"
        Me.chkPartnerNr.Size = New System.Drawing.Size(148, 17)
        Me.chkPartnerNr.TabIndex = 1
        Me.chkPartnerNr.Text = "Partner mit eigener lfd. Nr."
        Me.chkPartChil.AutoSize = True
        Me.chkPartChil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartChil.Location = New System.Drawing.Point(126, 16)
        Me.chkPartChil.Name = "chkPartChil"
        Me.chkPartChil.Size = New System.Drawing.Size(152, 17)
        Me.chkPartChil.TabIndex = 3
        Me.chkPartChil.Text = "Partnerschaften der Kinder"
        Me.chk1List.AutoSize = True
        Me.chk1List.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1List.Location = New System.Drawing.Point(12, 130)
        Me.chk1List.Name = "chk1List"
        Me.chk1List.Size = New System.Drawing.Size(235, 17)
        Me.chk1List.TabIndex = 9
        Me.chk1List.Text = "bei Ahnenschwund jede Person nur 1x listen"
        Me.chk1Link.AutoSize = True
        Me.chk1Link.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1Link.Location = New System.Drawing.Point(12, 148)
        Me.chk1Link.Name = "chk1Link"
        Me.chk1Link.Size = New System.Drawing.Size(85, 17)
        Me.chk1Link.TabIndex = 22
        Me.chk1Link.Text = "... nur 1 Link"
        Me.chk1Elt.AutoSize = True
        Me.chk1Elt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1Elt.Location = New System.Drawing.Point(292, 34)
        Me.chk1Elt.Name = "chk1Elt"
        Me.chk1Elt.Size = New System.Drawing.Size(124, 17)
        Me.chk1Elt.TabIndex = 20
        Me.chk1Elt.Text = "1 fehlendes Elternteil"
        Me.chk1Elt.Visible = False
        Me.chkEinPers.AutoSize = True
        Me.chkEinPers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEinPers.Location = New System.Drawing.Point(292, 34)
        Me.chkEinPers.Name = "chkEinPers"
        Me.chkEinPers.Size = New System.Drawing.Size(86, 17)
        Me.chkEinPers.TabIndex = 11
        Me.chkEinPers.Text = "Einzelperson"
        Me.chkEinPers.Visible = False
        Me.chkEltPartKind.AutoSize = True
        Me.chkEltPartKind.Enabled = False
        Me.chkEltPartKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEltPartKind.Location = New System.Drawing.Point(292, 34)
        Me.chkEltPartKind.Name = "chkEltPartKind"
        Me.chkEltPartKind.Size = New System.Drawing.Size(159, 17)
        Me.chkEltPartKind.TabIndex = 27
        Me.chkEltPartKind.Text = "Eltern der Partner der Kinder"
        Me.chkEltPartKind.Visible = False
        Me.chkElternElim.AutoSize = True
        Me.chkElternElim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElternElim.Location = New System.Drawing.Point(12, 52)
        Me.chkElternElim.Name = "chkElternElim"
        Me.chkElternElim.Size = New System.Drawing.Size(119, 17)
        Me.chkElternElim.TabIndex = 3
        Me.chkElternElim.Text = "Eltern unterdrücken"
        Me.chkWeitPart.AutoSize = True
        Me.chkWeitPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeitPart.Location = New System.Drawing.Point(12, 52)
        Me.chkWeitPart.Name = "chkWeitPart"
        Me.chkWeitPart.Size = New System.Drawing.Size(200, 17)
        Me.chkWeitPart.TabIndex = 7
        Me.chkWeitPart.Text = "weitere Partnerschaften des Partners"
        Me.chkPartChil7.AutoSize = True
        Me.chkPartChil7.Enabled = False
        Me.chkPartChil7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartChil7.Location = New System.Drawing.Point(126, 52)
        Me.chkPartChil7.Name = "chkPartChil7"
        Me.chkPartChil7.Size = New System.Drawing.Size(152, 17)
        Me.chkPartChil7.TabIndex = 5
        Me.chkPartChil7.Text = "Partnerschaften der Kinder"
        Me.chkElternPartn.AutoSize = True
        Me.chkElternPartn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElternPartn.Location = New System.Drawing.Point(12, 70)
        Me.chkElternPartn.Name = "chkElternPartn"
        Me.chkElternPartn.Size = New System.Drawing.Size(123, 17)
        Me.chkElternPartn.TabIndex = 26
        Me.chkElternPartn.Text = "Eltern v Pers + Partn"
        Me.chkNoUnknParent.AutoSize = True
        Me.chkNoUnknParent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoUnknParent.Location = New System.Drawing.Point(12, 70)
        Me.chkNoUnknParent.Name = "chkNoUnknParent"
        Me.chkNoUnknParent.Size = New System.Drawing.Size(179, 17)
        Me.chkNoUnknParent.TabIndex = 25
        Me.chkNoUnknParent.Text = "unbekannte Eltern unterdrücken"
        Me.chkAllKomp4.AutoSize = True
        Me.chkAllKomp4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAllKomp4.Location = New System.Drawing.Point(32, 70)
        Me.chkAllKomp4.Name = "chkAllKomp4"
        Me.chkAllKomp4.Size = New System.Drawing.Size(249, 17)
        Me.chkAllKomp4.TabIndex = 12
        Me.chkAllKomp4.Text = "Personen obiger 8 Gruppen ohne Link komplett"
        Me.grpOptContRela.Controls.Add(Me.pnlOptContRela)
        Me.grpOptContRela.Controls.Add(Me.chkKiElBez)
        Me.grpOptContRela.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptContRela.Location = New System.Drawing.Point(8, 182)
        Me.grpOptContRela.Name = "grpOptContRela"
        Me.grpOptContRela.Size = New System.Drawing.Size(510, 94)
        Me.grpOptContRela.TabIndex = 1
        Me.grpOptContRela.TabStop = False
        Me.grpOptContRela.Text = "Beziehungen"
        Me.pnlOptContRela.Controls.Add(Me.chkRelaElim)
        Me.pnlOptContRela.Controls.Add(Me.chkTrauzZusatz)
        Me.pnlOptContRela.Controls.Add(Me.chkRelaEvent)
        Me.pnlOptContRela.Controls.Add(Me.chkPateZusatz)
        Me.pnlOptContRela.Controls.Add(Me.chkWeiBez)
        Me.pnlOptContRela.Controls.Add(Me.chkTrauz)
        Me.pnlOptContRela.Controls.Add(Me.chkRelaDate)
        Me.pnlOptContRela.Controls.Add(Me.chkPate)
        Me.pnlOptContRela.Controls.Add(Me.chkRelaOrt)
        Me.pnlOptContRela.Controls.Add(Me.chkBezKind)
        Me.pnlOptContRela.Location = New System.Drawing.Point(10, 14)
        Me.pnlOptContRela.Name = "pnlOptContRela"
        Me.pnlOptContRela.Size = New System.Drawing.Size(492, 56)
        Me.pnlOptContRela.TabIndex = 26
        Me.chkRelaElim.AutoSize = True
        Me.chkRelaElim.Enabled = False
        Me.chkRelaElim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRelaElim.Location = New System.Drawing.Point(154, 20)
        Me.chkRelaElim.Name = "chkRelaElim"
        Me.chkRelaElim.Size = New System.Drawing.Size(191, 17)
        Me.chkRelaElim.TabIndex = 24
        Me.chkRelaElim.Text = "unterdrücke Paten ... bei Personen"
        Me.chkTrauzZusatz.AutoSize = True
        Me.chkTrauzZusatz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTrauzZusatz.Location = New System.Drawing.Point(354, 38)
        Me.chkTrauzZusatz.Name = "chkTrauzZusatz"
        Me.chkTrauzZusatz.Size = New System.Drawing.Size(113, 17)
        Me.chkTrauzZusatz.TabIndex = 16
        Me.chkTrauzZusatz.Text = "... mit Zusatzdaten"
        Me.chkRelaEvent.AutoSize = True
        Me.chkRelaEvent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRelaEvent.Location = New System.Drawing.Point(114, 2)
        Me.chkRelaEvent.Name = "chkRelaEvent"
        Me.chkRelaEvent.Size = New System.Drawing.Size(84, 17)
        Me.chkRelaEvent.TabIndex = 23
        Me.chkRelaEvent.Text = "nur Paten ..."
        Me.chkPateZusatz.AutoSize = True
        Me.chkPateZusatz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPateZusatz.Location = New System.Drawing.Point(90, 38)
        Me.chkPateZusatz.Name = "chkPateZusatz"
        Me.chkPateZusatz.Size = New System.Drawing.Size(113, 17)
        Me.chkPateZusatz.TabIndex = 8
        Me.chkPateZusatz.Text = "... mit Zusatzdaten"
        Me.chkWeiBez.AutoSize = True
        Me.chkWeiBez.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeiBez.Location = New System.Drawing.Point(2, 2)
        Me.chkWeiBez.Name = "chkWeiBez"
        Me.chkWeiBez.Size = New System.Drawing.Size(88, 17)
        Me.chkWeiBez.TabIndex = 4
        Me.chkWeiBez.Text = "Beziehungen"
        Me.chkTrauz.AutoSize = True
        Me.chkTrauz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTrauz.Location = New System.Drawing.Point(238, 38)
        Me.chkTrauz.Name = "chkTrauz"
        Me.chkTrauz.Size = New System.Drawing.Size(83, 17)
        Me.chkTrauz.TabIndex = 15
        Me.chkTrauz.Text = "Trauzeugen"
        Me.chkRelaDate.AutoSize = True
        Me.chkRelaDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRelaDate.Location = New System.Drawing.Point(238, 2)
        Me.chkRelaDate.Name = "chkRelaDate"
        Me.chkRelaDate.Size = New System.Drawing.Size(90, 17)
        Me.chkRelaDate.TabIndex = 9
        Me.chkRelaDate.Text = "Datum und ..."
        Me.chkRelaDate.Visible = False
        Me.chkPate.AutoSize = True
        Me.chkPate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPate.Location = New System.Drawing.Point(2, 38)
        Me.chkPate.Name = "chkPate"
        Me.chkPate.Size = New System.Drawing.Size(54, 17)
        Me.chkPate.TabIndex = 7
        Me.chkPate.Text = "Paten"
        Me.chkRelaOrt.AutoSize = True
        Me.chkRelaOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRelaOrt.Location = New System.Drawing.Point(330, 2)
        Me.chkRelaOrt.Name = "chkRelaOrt"
        Me.chkRelaOrt.Size = New System.Drawing.Size(143, 17)
        Me.chkRelaOrt.TabIndex = 10
        Me.chkRelaOrt.Text = "Ort bei Beziehungen von"
        Me.chkRelaOrt.Visible = False
        Me.chkBezKind.AutoSize = True
        Me.chkBezKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBezKind.Location = New System.Drawing.Point(2, 20)
        Me.chkBezKind.Name = "chkBezKind"
        Me.chkBezKind.Size = New System.Drawing.Size(115, 17)
        Me.chkBezKind.TabIndex = 13
        Me.chkBezKind.Text = "Kinder mit Paten ..."
        Me.chkBezKind.Visible = False
        Me.chkKiElBez.AutoSize = True
        Me.chkKiElBez.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiElBez.Location = New System.Drawing.Point(12, 70)
        Me.chkKiElBez.Name = "chkKiElBez"
        Me.chkKiElBez.Size = New System.Drawing.Size(179, 17)
        Me.chkKiElBez.TabIndex = 25
        Me.chkKiElBez.Text = "weitere Eltern-Kind Beziehungen"
        Me.TabContent2.BackColor = System.Drawing.SystemColors.Control
        Me.TabContent2.Controls.Add(Me.grpSuppPerson)
        Me.TabContent2.Controls.Add(Me.grpSuppType)
        Me.TabContent2.Controls.Add(Me.grpResn)
        Me.TabContent2.Controls.Add(Me.grpDateY)
        Me.TabContent2.Location = New System.Drawing.Point(4, 22)
        Me.TabContent2.Name = "TabContent2"
        Me.TabContent2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabContent2.Size = New System.Drawing.Size(526, 317)
        Me.TabContent2.TabIndex = 1
        Me.TabContent2.Text = " Inhalt (2) "
        Me.grpSuppPerson.Controls.Add(Me.lblEliExpl4)
        Me.grpSuppPerson.Controls.Add(Me.lblEliExpl3)
        Me.grpSuppPerson.Controls.Add(Me.lblEliExpl2)
        Me.grpSuppPerson.Controls.Add(Me.cmdEli1)
        Me.grpSuppPerson.Controls.Add(Me.pnlEli1)
        Me.grpSuppPerson.Controls.Add(Me.lblEliT1)
        Me.grpSuppPerson.Controls.Add(Me.lblEliT2)
        Me.grpSuppPerson.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSuppPerson.Location = New System.Drawing.Point(8, 170)
        Me.grpSuppPerson.Name = "grpSuppPerson"
        Me.grpSuppPerson.Size = New System.Drawing.Size(509, 139)
        Me.grpSuppPerson.TabIndex = 19
        Me.grpSuppPerson.TabStop = False
        Me.grpSuppPerson.Text = "Unterdrücke Personen mit folgenden Tags"
        Me.lblEliExpl4.AutoSize = True
        Me.lblEliExpl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliExpl4.Location = New System.Drawing.Point(9, 74)
        Me.lblEliExpl4.Name = "lblEliExpl4"
        Me.lblEliExpl4.Size = New System.Drawing.Size(455, 13)
        Me.lblEliExpl4.TabIndex = 115
        Me.lblEliExpl4.Text = "Endet der Suchtext mit *. wird nur geprüft, ob der Text in der ged-Datei mit dies" & _
    "em Text beginnt."
        Me.lblEliExpl3.AutoSize = True
        Me.lblEliExpl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliExpl3.Location = New System.Drawing.Point(9, 45)
        Me.lblEliExpl3.Name = "lblEliExpl3"
        Me.lblEliExpl3.Size = New System.Drawing.Size(485, 26)
        Me.lblEliExpl3.TabIndex = 114
        Me.lblEliExpl3.Text = "Einzugeben sind Tagname (ohne Stufen-Nr) und ein optionaler Suchtext. Es wird exa" & _
    "kt nach den " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eingegebenen Texten gesucht. Trifft dies" & _
    " zu, wird die Person aus den selektierten Personen eliminiert."
        Me.lblEliExpl2.AutoSize = True
        Me.lblEliExpl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliExpl2.Location = New System.Drawing.Point(9, 16)
        Me.lblEliExpl2.Name = "lblEliExpl2"
        Me.lblEliExpl2.Size = New System.Drawing.Size(458, 26)
        Me.lblEliExpl2.TabIndex = 113
        Me.lblEliExpl2.Text = "Die Kennzeichnung der Personen erfolgt mittel Stufe-1 Tags, optional mit anschließ" & _
    "endem Text, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und ggf. mittels eines zusätzlichen Stufe-2 Tags, ebenfall mit optionalem" & _
    " anschließendem Text."
        Me.cmdEli1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEli1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEli1.Image = CType(resources.GetObject("cmdEli1.Image"), System.Drawing.Image)
        Me.cmdEli1.Location = New System.Drawing.Point(487, 109)
        Me.cmdEli1.Name = "cmdEli1"
        Me.cmdEli1.Size = New System.Drawing.Size(15, 17)
        Me.cmdEli1.TabIndex = 109
        Me.pnlEli1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlEli1.Controls.Add(Me.txtEliT12)
        Me.pnlEli1.Controls.Add(Me.txtEliT11)
        Me.pnlEli1.Location = New System.Drawing.Point(13, 106)
        Me.pnlEli1.Name = "pnlEli1"
        Me.pnlEli1.Size = New System.Drawing.Size(470, 23)
        Me.pnlEli1.TabIndex = 112
        Me.txtEliT12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEliT12.Location = New System.Drawing.Point(215, 1)
        Me.txtEliT12.Name = "txtEliT12"
        Me.txtEliT12.Size = New System.Drawing.Size(250, 20)
        Me.txtEliT12.TabIndex = 1
        Me.txtEliT11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEliT11.Location = New System.Drawing.Point(1, 1)
        Me.txtEliT11.Name = "txtEliT11"
        Me.txtEliT11.Size = New System.Drawing.Size(210, 20)
        Me.txtEliT11.TabIndex = 0
        Me.lblEliT1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEliT1.AutoSize = True
        Me.lblEliT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliT1.Location = New System.Drawing.Point(14, 91)
        Me.lblEliT1.Name = "lblEliT1"
        Me.lblEliT1.Size = New System.Drawing.Size(75, 13)
        Me.lblEliT1.TabIndex = 110
        Me.lblEliT1.Text = "TAG_1 [xxx][*]"
        Me.lblEliT2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEliT2.AutoSize = True
        Me.lblEliT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliT2.Location = New System.Drawing.Point(229, 91)
        Me.lblEliT2.Name = "lblEliT2"
        Me.lblEliT2.Size = New System.Drawing.Size(75, 13)
        Me.lblEliT2.TabIndex = 111
        Me.lblEliT2.Text = "TAG_2 [xxx][*]"
        Me.grpSuppType.Controls.Add(Me.lblSuppType1)
        Me.grpSuppType.Controls.Add(Me.lblSuppType)
        Me.grpSuppType.Controls.Add(Me.txtSuppType)
        Me.grpSuppType.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSuppType.Location = New System.Drawing.Point(8, 87)
        Me.grpSuppType.Name = "grpSuppType"
        Me.grpSuppType.Size = New System.Drawing.Size(509, 80)
        Me.grpSuppType.TabIndex = 19
        Me.grpSuppType.TabStop = False
        Me.grpSuppType.Text = "Unterdrücke definierte EVEN.TYPE Daten bei der Ausgabe"
        Me.lblSuppType1.AutoSize = True
        Me.lblSuppType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSuppType1.Location = New System.Drawing.Point(10, 32)
        Me.lblSuppType1.Name = "lblSuppType1"
        Me.lblSuppType1.Size = New System.Drawing.Size(421, 13)
        Me.lblSuppType1.TabIndex = 5
        Me.lblSuppType1.Text = "Suchtext in Originalschrift - Aufzählungen durch "";"" trennen - keine Jokerzeiche" & _
    "n erlaubt"
        Me.lblSuppType.AutoSize = True
        Me.lblSuppType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSuppType.Location = New System.Drawing.Point(10, 16)
        Me.lblSuppType.Name = "lblSuppType"
        Me.lblSuppType.Size = New System.Drawing.Size(403, 13)
        Me.lblSuppType.TabIndex = 5
        Me.lblSuppType.Text = "Eingabe EVEN.TYPE Texte, deren Daten in der Ausgabe unterdrückt werden sollen"
        Me.txtSuppType.Location = New System.Drawing.Point(12, 48)
        Me.txtSuppType.Name = "txtSuppType"
        Me.txtSuppType.Size = New System.Drawing.Size(486, 20)
        Me.txtSuppType.TabIndex = 4
        Me.grpResn.Controls.Add(Me.chkDelResnNote)
        Me.grpResn.Controls.Add(Me.chkResnNote)
        Me.grpResn.Controls.Add(Me.chkResnLock)
        Me.grpResn.Controls.Add(Me.chkResnPriv)
        Me.grpResn.Controls.Add(Me.chkResnConf)
        Me.grpResn.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpResn.Location = New System.Drawing.Point(8, 8)
        Me.grpResn.Name = "grpResn"
        Me.grpResn.Size = New System.Drawing.Size(270, 76)
        Me.grpResn.TabIndex = 18
        Me.grpResn.TabStop = False
        Me.grpResn.Text = "Unterdrücke mit RESN gekennzeichnete Daten"
        Me.chkDelResnNote.AutoSize = True
        Me.chkDelResnNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelResnNote.Location = New System.Drawing.Point(168, 52)
        Me.chkDelResnNote.Name = "chkDelResnNote"
        Me.chkDelResnNote.Size = New System.Drawing.Size(85, 17)
        Me.chkDelResnNote.TabIndex = 3
        Me.chkDelResnNote.Text = "entferne ""~"""
        Me.chkDelResnNote.UseVisualStyleBackColor = True
        Me.chkResnNote.AutoSize = True
        Me.chkResnNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnNote.Location = New System.Drawing.Point(168, 34)
        Me.chkResnNote.Name = "chkResnNote"
        Me.chkResnNote.Size = New System.Drawing.Size(91, 17)
        Me.chkResnNote.TabIndex = 3
        Me.chkResnNote.Text = """NOTE ~xxx"""
        Me.chkResnNote.UseVisualStyleBackColor = True
        Me.chkResnLock.AutoSize = True
        Me.chkResnLock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnLock.Location = New System.Drawing.Point(12, 34)
        Me.chkResnLock.Name = "chkResnLock"
        Me.chkResnLock.Size = New System.Drawing.Size(107, 17)
        Me.chkResnLock.TabIndex = 2
        Me.chkResnLock.Text = "gesperrt / locked"
        Me.chkResnLock.UseVisualStyleBackColor = True
        Me.chkResnPriv.AutoSize = True
        Me.chkResnPriv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnPriv.Location = New System.Drawing.Point(12, 52)
        Me.chkResnPriv.Name = "chkResnPriv"
        Me.chkResnPriv.Size = New System.Drawing.Size(97, 17)
        Me.chkResnPriv.TabIndex = 1
        Me.chkResnPriv.Text = "privat / privacy"
        Me.chkResnPriv.UseVisualStyleBackColor = True
        Me.chkResnConf.AutoSize = True
        Me.chkResnConf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResnConf.Location = New System.Drawing.Point(12, 16)
        Me.chkResnConf.Name = "chkResnConf"
        Me.chkResnConf.Size = New System.Drawing.Size(140, 17)
        Me.chkResnConf.TabIndex = 0
        Me.chkResnConf.Text = "vertraulich / confidential"
        Me.chkResnConf.UseVisualStyleBackColor = True
        Me.grpDateY.Controls.Add(Me.chkDateReli)
        Me.grpDateY.Controls.Add(Me.chkDateResi)
        Me.grpDateY.Controls.Add(Me.chkDateOccu)
        Me.grpDateY.Controls.Add(Me.chkDateEduc)
        Me.grpDateY.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateY.Location = New System.Drawing.Point(289, 8)
        Me.grpDateY.Name = "grpDateY"
        Me.grpDateY.Size = New System.Drawing.Size(228, 76)
        Me.grpDateY.TabIndex = 18
        Me.grpDateY.TabStop = False
        Me.grpDateY.Text = "Datumformat - nur Jahreszahl"
        Me.chkDateReli.AutoSize = True
        Me.chkDateReli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateReli.Location = New System.Drawing.Point(116, 16)
        Me.chkDateReli.Name = "chkDateReli"
        Me.chkDateReli.Size = New System.Drawing.Size(64, 17)
        Me.chkDateReli.TabIndex = 3
        Me.chkDateReli.Text = "Religion"
        Me.chkDateReli.UseVisualStyleBackColor = True
        Me.chkDateResi.AutoSize = True
        Me.chkDateResi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateResi.Location = New System.Drawing.Point(116, 34)
        Me.chkDateResi.Name = "chkDateResi"
        Me.chkDateResi.Size = New System.Drawing.Size(110, 17)
        Me.chkDateResi.TabIndex = 2
        Me.chkDateResi.Text = "Lebens-/Wohnort"
        Me.chkDateResi.UseVisualStyleBackColor = True
        Me.chkDateOccu.AutoSize = True
        Me.chkDateOccu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateOccu.Location = New System.Drawing.Point(12, 34)
        Me.chkDateOccu.Name = "chkDateOccu"
        Me.chkDateOccu.Size = New System.Drawing.Size(51, 17)
        Me.chkDateOccu.TabIndex = 1
        Me.chkDateOccu.Text = "Beruf"
        Me.chkDateOccu.UseVisualStyleBackColor = True
        Me.chkDateEduc.AutoSize = True
        Me.chkDateEduc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateEduc.Location = New System.Drawing.Point(12, 16)
        Me.chkDateEduc.Name = "chkDateEduc"
        Me.chkDateEduc.Size = New System.Drawing.Size(78, 17)
        Me.chkDateEduc.TabIndex = 0
        Me.chkDateEduc.Text = "Ausbildung"
        Me.chkDateEduc.UseVisualStyleBackColor = True
        Me.tabOptLayout.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptLayout.Controls.Add(Me.tabLayout)
        Me.tabOptLayout.Location = New System.Drawing.Point(4, 22)
        Me.tabOptLayout.Name = "tabOptLayout"
        Me.tabOptLayout.Size = New System.Drawing.Size(536, 345)
        Me.tabOptLayout.TabIndex = 8
        Me.tabOptLayout.Text = "Aufbau"
        Me.tabLayout.Controls.Add(Me.tabLayout1)
        Me.tabLayout.Controls.Add(Me.tabLayout2)
        Me.tabLayout.Controls.Add(Me.tabLayout3)
        Me.tabLayout.Controls.Add(Me.tabLayout4)
        Me.tabLayout.Location = New System.Drawing.Point(1, 1)
        Me.tabLayout.Name = "tabLayout"
        Me.tabLayout.SelectedIndex = 0
        Me.tabLayout.Size = New System.Drawing.Size(534, 343)
        Me.tabLayout.TabIndex = 28
        Me.tabLayout1.BackColor = System.Drawing.SystemColors.Control
        Me.tabLayout1.Controls.Add(Me.grpFontDfNo)
        Me.tabLayout1.Controls.Add(Me.grpOptLayout1)
        Me.tabLayout1.Controls.Add(Me.grpLayoutNote)
        Me.tabLayout1.Location = New System.Drawing.Point(4, 22)
        Me.tabLayout1.Name = "tabLayout1"
        Me.tabLayout1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLayout1.Size = New System.Drawing.Size(526, 317)
        Me.tabLayout1.TabIndex = 0
        Me.tabLayout1.Text = " Aufbau (1) "
        Me.grpFontDfNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpFontDfNo.Controls.Add(Me.chkRedFuss)
        Me.grpFontDfNo.Controls.Add(Me.nudFontDfNo)
        Me.grpFontDfNo.Controls.Add(Me.lblFontDf)
        Me.grpFontDfNo.Controls.Add(Me.pnlFontDfNo)
        Me.grpFontDfNo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFontDfNo.Location = New System.Drawing.Point(338, 179)
        Me.grpFontDfNo.Name = "grpFontDfNo"
        Me.grpFontDfNo.Size = New System.Drawing.Size(180, 132)
        Me.grpFontDfNo.TabIndex = 73
        Me.grpFontDfNo.TabStop = False
        Me.grpFontDfNo.Text = "Fontgröße verändern für ..."
        Me.chkRedFuss.AutoSize = True
        Me.chkRedFuss.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRedFuss.Location = New System.Drawing.Point(12, 106)
        Me.chkRedFuss.Name = "chkRedFuss"
        Me.chkRedFuss.Size = New System.Drawing.Size(88, 17)
        Me.chkRedFuss.TabIndex = 93
        Me.chkRedFuss.Text = "Fußzeile 90%"
        Me.chkRedFuss.UseVisualStyleBackColor = True
        Me.nudFontDfNo.Location = New System.Drawing.Point(12, 17)
        Me.nudFontDfNo.Minimum = New Decimal(New Integer() {70, 0, 0, 0})
        Me.nudFontDfNo.Name = "nudFontDfNo"
        Me.nudFontDfNo.Size = New System.Drawing.Size(42, 20)
        Me.nudFontDfNo.TabIndex = 11
        Me.nudFontDfNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFontDfNo.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.lblFontDf.AutoSize = True
        Me.lblFontDf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontDf.Location = New System.Drawing.Point(54, 20)
        Me.lblFontDf.Name = "lblFontDf"
        Me.lblFontDf.Size = New System.Drawing.Size(15, 13)
        Me.lblFontDf.TabIndex = 68
        Me.lblFontDf.Text = "%"
        Me.pnlFontDfNo.Controls.Add(Me.chkFontSo)
        Me.pnlFontDfNo.Controls.Add(Me.chkFontNo)
    End Sub

End Class
