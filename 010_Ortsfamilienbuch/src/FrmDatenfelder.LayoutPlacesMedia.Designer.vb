Partial Class FrmDatenfelder
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDatenfelder))
        '
        'txtChilSequCh
        '
        Me.txtChilSequCh.MaxLength = 1
        Me.txtChilSequCh.Name = "txtChilSequCh"
        Me.txtChilSequCh.Size = New System.Drawing.Size(16, 20)
        Me.txtChilSequCh.TabIndex = 19
        Me.txtChilSequCh.Text = ")"
        '
        'cmbChilSequNr
        '
        Me.cmbChilSequNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChilSequNr.FormattingEnabled = True
        Me.cmbChilSequNr.Items.AddRange(New Object() {"1..", "a..", "A..", "IX"})
        Me.cmbChilSequNr.Location = New System.Drawing.Point(12, 33)
        Me.cmbChilSequNr.MaxDropDownItems = 4
        Me.cmbChilSequNr.Name = "cmbChilSequNr"
        Me.cmbChilSequNr.Size = New System.Drawing.Size(37, 21)
        Me.cmbChilSequNr.TabIndex = 0
        '
        'lblChilSequNr
        '
        Me.lblChilSequNr.AutoSize = True
        Me.lblChilSequNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChilSequNr.Location = New System.Drawing.Point(50, 36)
        Me.lblChilSequNr.Name = "lblChilSequNr"
        Me.lblChilSequNr.Size = New System.Drawing.Size(75, 13)
        Me.lblChilSequNr.TabIndex = 52
        Me.lblChilSequNr.Text = "Nummerierung"
        '
        'lblChilSequCh
        '
        Me.lblChilSequCh.AutoSize = True
        Me.lblChilSequCh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChilSequCh.Location = New System.Drawing.Point(152, 36)
        Me.lblChilSequCh.Name = "lblChilSequCh"
        Me.lblChilSequCh.Size = New System.Drawing.Size(51, 13)
        Me.lblChilSequCh.TabIndex = 52
        Me.lblChilSequCh.Text = "Abschluß"
        '
        'grpStartZiff
        '
        Me.grpStartZiff.Controls.Add(Me.chkLfdNr)
        Me.grpStartZiff.Controls.Add(Me.cmbLfdNr)
        Me.grpStartZiff.Controls.Add(Me.lblLfdNr)
        Me.grpStartZiff.Controls.Add(Me.lblStartZiffPre)
        Me.grpStartZiff.Controls.Add(Me.lblStartZiffNr)
        Me.grpStartZiff.Controls.Add(Me.nudStartZiff)
        Me.grpStartZiff.Controls.Add(Me.txtStartZiffPre)
        Me.grpStartZiff.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpStartZiff.Location = New System.Drawing.Point(298, 114)
        Me.grpStartZiff.Name = "grpStartZiff"
        Me.grpStartZiff.Size = New System.Drawing.Size(220, 92)
        Me.grpStartZiff.TabIndex = 74
        Me.grpStartZiff.TabStop = False
        Me.grpStartZiff.Text = "Änderung ""lfdNr."" der Familien/Personen"
        '
        'chkLfdNr
        '
        Me.chkLfdNr.AutoSize = True
        Me.chkLfdNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLfdNr.Location = New System.Drawing.Point(12, 65)
        Me.chkLfdNr.Name = "chkLfdNr"
        Me.chkLfdNr.Size = New System.Drawing.Size(90, 17)
        Me.chkLfdNr.TabIndex = 70
        Me.chkLfdNr.Text = """lfdNr."" in fett"
        Me.chkLfdNr.UseVisualStyleBackColor = True
        '
        'cmbLfdNr
        '
        Me.cmbLfdNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLfdNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLfdNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbLfdNr.Items.AddRange(New Object() {"«", "<", "[", "(", "{"})
        Me.cmbLfdNr.Location = New System.Drawing.Point(180, 62)
        Me.cmbLfdNr.Name = "cmbLfdNr"
        Me.cmbLfdNr.Size = New System.Drawing.Size(30, 21)
        Me.cmbLfdNr.TabIndex = 72
        '
        'lblLfdNr
        '
        Me.lblLfdNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLfdNr.Location = New System.Drawing.Point(108, 66)
        Me.lblLfdNr.Name = "lblLfdNr"
        Me.lblLfdNr.Size = New System.Drawing.Size(73, 13)
        Me.lblLfdNr.TabIndex = 71
        Me.lblLfdNr.Text = "Klammer:"
        Me.lblLfdNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStartZiffPre
        '
        Me.lblStartZiffPre.AutoSize = True
        Me.lblStartZiffPre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStartZiffPre.Location = New System.Drawing.Point(58, 44)
        Me.lblStartZiffPre.Name = "lblStartZiffPre"
        Me.lblStartZiffPre.Size = New System.Drawing.Size(153, 13)
        Me.lblStartZiffPre.TabIndex = 69
        Me.lblStartZiffPre.Text = "fixes Kennzeichen vor Nummer"
        '
        'lblStartZiffNr
        '
        Me.lblStartZiffNr.AutoSize = True
        Me.lblStartZiffNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStartZiffNr.Location = New System.Drawing.Point(80, 19)
        Me.lblStartZiffNr.Name = "lblStartZiffNr"
        Me.lblStartZiffNr.Size = New System.Drawing.Size(71, 13)
        Me.lblStartZiffNr.TabIndex = 69
        Me.lblStartZiffNr.Text = "Start Nummer"
        '
        'nudStartZiff
        '
        Me.nudStartZiff.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudStartZiff.Location = New System.Drawing.Point(12, 16)
        Me.nudStartZiff.Maximum = New Decimal(New Integer() {900001, 0, 0, 0})
        Me.nudStartZiff.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStartZiff.Name = "nudStartZiff"
        Me.nudStartZiff.Size = New System.Drawing.Size(64, 20)
        Me.nudStartZiff.TabIndex = 11
        Me.nudStartZiff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudStartZiff.ThousandsSeparator = True
        Me.nudStartZiff.Value = New Decimal(New Integer() {900001, 0, 0, 0})
        '
        'txtStartZiffPre
        '
        Me.txtStartZiffPre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtStartZiffPre.Location = New System.Drawing.Point(12, 41)
        Me.txtStartZiffPre.MaxLength = 4
        Me.txtStartZiffPre.Name = "txtStartZiffPre"
        Me.txtStartZiffPre.Size = New System.Drawing.Size(44, 20)
        Me.txtStartZiffPre.TabIndex = 1
        '
        'tabPlaces
        '
        Me.tabPlaces.BackColor = System.Drawing.SystemColors.Control
        Me.tabPlaces.Controls.Add(Me.chkPlaces)
        Me.tabPlaces.Controls.Add(Me.pnlPlaces)
        Me.tabPlaces.Controls.Add(Me.lblPlaces)
        Me.tabPlaces.Location = New System.Drawing.Point(4, 22)
        Me.tabPlaces.Name = "tabPlaces"
        Me.tabPlaces.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPlaces.Size = New System.Drawing.Size(536, 345)
        Me.tabPlaces.TabIndex = 9
        Me.tabPlaces.Text = "Ortschaften"
        '
        'chkPlaces
        '
        Me.chkPlaces.AutoSize = True
        Me.chkPlaces.Location = New System.Drawing.Point(12, 9)
        Me.chkPlaces.Name = "chkPlaces"
        Me.chkPlaces.Size = New System.Drawing.Size(356, 17)
        Me.chkPlaces.TabIndex = 6
        Me.chkPlaces.Text = "Separate Ausgabe für Rubrik ""Ortschaften"" am Ende jeder Einzeldatei"
        Me.chkPlaces.UseVisualStyleBackColor = True
        '
        'pnlPlaces
        '
        Me.pnlPlaces.Controls.Add(Me.tabPlaces0)
        Me.pnlPlaces.Enabled = False
        Me.pnlPlaces.Location = New System.Drawing.Point(2, 27)
        Me.pnlPlaces.Name = "pnlPlaces"
        Me.pnlPlaces.Size = New System.Drawing.Size(530, 314)
        Me.pnlPlaces.TabIndex = 5
        '
        'tabPlaces0
        '
        Me.tabPlaces0.Controls.Add(Me.tabPlaces1)
        Me.tabPlaces0.Controls.Add(Me.tabPlaces2)
        Me.tabPlaces0.Location = New System.Drawing.Point(1, 4)
        Me.tabPlaces0.Name = "tabPlaces0"
        Me.tabPlaces0.SelectedIndex = 0
        Me.tabPlaces0.Size = New System.Drawing.Size(528, 309)
        Me.tabPlaces0.TabIndex = 0
        '
        'tabPlaces1
        '
        Me.tabPlaces1.BackColor = System.Drawing.SystemColors.Control
        Me.tabPlaces1.Controls.Add(Me.grpPlacesStd)
        Me.tabPlaces1.Controls.Add(Me.grpPlacesGov)
        Me.tabPlaces1.Location = New System.Drawing.Point(4, 22)
        Me.tabPlaces1.Name = "tabPlaces1"
        Me.tabPlaces1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPlaces1.Size = New System.Drawing.Size(520, 283)
        Me.tabPlaces1.TabIndex = 0
        Me.tabPlaces1.Text = " Ortschaften (1) "
        '
        'grpPlacesStd
        '
        Me.grpPlacesStd.Controls.Add(Me.pibPlacesGoMap)
        Me.grpPlacesStd.Controls.Add(Me.pibPlacesWiMap)
        Me.grpPlacesStd.Controls.Add(Me.chkPlacesGoMap)
        Me.grpPlacesStd.Controls.Add(Me.chkPlacesWiMap)
        Me.grpPlacesStd.Controls.Add(Me.chkPlacesOsm)
        Me.grpPlacesStd.Controls.Add(Me.pibPlacesOsm)
        Me.grpPlacesStd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpPlacesStd.Location = New System.Drawing.Point(8, 53)
        Me.grpPlacesStd.Name = "grpPlacesStd"
        Me.grpPlacesStd.Size = New System.Drawing.Size(502, 80)
        Me.grpPlacesStd.TabIndex = 3
        Me.grpPlacesStd.TabStop = False
        Me.grpPlacesStd.Text = "Aktiviere Links in Ausgabe für Standard Karten (LATI/LONG)"
        '
        'pibPlacesGoMap
        '
        Me.pibPlacesGoMap.Image = CType(resources.GetObject("pibPlacesGoMap.Image"), System.Drawing.Image)
        Me.pibPlacesGoMap.Location = New System.Drawing.Point(12, 15)
        Me.pibPlacesGoMap.Name = "pibPlacesGoMap"
        Me.pibPlacesGoMap.Size = New System.Drawing.Size(18, 18)
        Me.pibPlacesGoMap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pibPlacesGoMap.TabIndex = 1
        Me.pibPlacesGoMap.TabStop = False
        '
        'pibPlacesWiMap
        '
        Me.pibPlacesWiMap.Image = CType(resources.GetObject("pibPlacesWiMap.Image"), System.Drawing.Image)
        Me.pibPlacesWiMap.Location = New System.Drawing.Point(11, 55)
        Me.pibPlacesWiMap.Name = "pibPlacesWiMap"
        Me.pibPlacesWiMap.Size = New System.Drawing.Size(20, 18)
        Me.pibPlacesWiMap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pibPlacesWiMap.TabIndex = 1
        Me.pibPlacesWiMap.TabStop = False
        '
        'chkPlacesGoMap
        '
        Me.chkPlacesGoMap.AutoSize = True
        Me.chkPlacesGoMap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPlacesGoMap.Location = New System.Drawing.Point(38, 17)
        Me.chkPlacesGoMap.Name = "chkPlacesGoMap"
        Me.chkPlacesGoMap.Size = New System.Drawing.Size(356, 17)
        Me.chkPlacesGoMap.TabIndex = 0
        Me.chkPlacesGoMap.Text = "Google Map:  https://www.google.com/maps/search/?api=1&query=..."
        Me.chkPlacesGoMap.UseVisualStyleBackColor = True
        '
        'chkPlacesWiMap
        '
        Me.chkPlacesWiMap.AutoSize = True
        Me.chkPlacesWiMap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPlacesWiMap.Location = New System.Drawing.Point(38, 57)
        Me.chkPlacesWiMap.Name = "chkPlacesWiMap"
        Me.chkPlacesWiMap.Size = New System.Drawing.Size(211, 17)
        Me.chkPlacesWiMap.TabIndex = 0
        Me.chkPlacesWiMap.Text = "Wikimapia:  http://wikimapia.org/#z=..."
        Me.chkPlacesWiMap.UseVisualStyleBackColor = True
        '
        'chkPlacesOsm
        '
        Me.chkPlacesOsm.AutoSize = True
        Me.chkPlacesOsm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPlacesOsm.Location = New System.Drawing.Point(38, 37)
        Me.chkPlacesOsm.Name = "chkPlacesOsm"
        Me.chkPlacesOsm.Size = New System.Drawing.Size(287, 17)
        Me.chkPlacesOsm.TabIndex = 0
        Me.chkPlacesOsm.Text = "Open Street Map:  https://www.openstreetmap.org/?..."
        Me.chkPlacesOsm.UseVisualStyleBackColor = True
        '
        'pibPlacesOsm
        '
        Me.pibPlacesOsm.Image = CType(resources.GetObject("pibPlacesOsm.Image"), System.Drawing.Image)
        Me.pibPlacesOsm.Location = New System.Drawing.Point(12, 35)
        Me.pibPlacesOsm.Name = "pibPlacesOsm"
        Me.pibPlacesOsm.Size = New System.Drawing.Size(18, 18)
        Me.pibPlacesOsm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pibPlacesOsm.TabIndex = 1
        Me.pibPlacesOsm.TabStop = False
        '
        'grpPlacesGov
        '
        Me.grpPlacesGov.Controls.Add(Me.pibPlacesGov)
        Me.grpPlacesGov.Controls.Add(Me.chkPlacesGov)
        Me.grpPlacesGov.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpPlacesGov.Location = New System.Drawing.Point(8, 8)
        Me.grpPlacesGov.Name = "grpPlacesGov"
        Me.grpPlacesGov.Size = New System.Drawing.Size(502, 41)
        Me.grpPlacesGov.TabIndex = 1
        Me.grpPlacesGov.TabStop = False
        Me.grpPlacesGov.Text = "Aktiviere Links in Ausgabe für ..."
        '
        'pibPlacesGov
        '
        Me.pibPlacesGov.Image = CType(resources.GetObject("pibPlacesGov.Image"), System.Drawing.Image)
        Me.pibPlacesGov.Location = New System.Drawing.Point(11, 15)
        Me.pibPlacesGov.Name = "pibPlacesGov"
        Me.pibPlacesGov.Size = New System.Drawing.Size(22, 18)
        Me.pibPlacesGov.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pibPlacesGov.TabIndex = 3
        Me.pibPlacesGov.TabStop = False
        '
        'chkPlacesGov
        '
        Me.chkPlacesGov.AutoSize = True
        Me.chkPlacesGov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPlacesGov.Location = New System.Drawing.Point(38, 18)
        Me.chkPlacesGov.Name = "chkPlacesGov"
        Me.chkPlacesGov.Size = New System.Drawing.Size(359, 17)
        Me.chkPlacesGov.TabIndex = 0
        Me.chkPlacesGov.Text = "CompGen GOV System:  http://www.gov.genealogy.net/item/show/..."
        Me.chkPlacesGov.UseVisualStyleBackColor = True
        '
        'tabPlaces2
        '
        Me.tabPlaces2.BackColor = System.Drawing.SystemColors.Control
        Me.tabPlaces2.Controls.Add(Me.lblPlacesLaLo)
        Me.tabPlaces2.Controls.Add(Me.grpPlacesUmap)
        Me.tabPlaces2.Controls.Add(Me.grpPlacesSpec)
        Me.tabPlaces2.Controls.Add(Me.grpOptLaLo)
        Me.tabPlaces2.Controls.Add(Me.grpOptHistSpec)
        Me.tabPlaces2.Controls.Add(Me.grpOptHist)
        Me.tabPlaces2.Location = New System.Drawing.Point(4, 22)
        Me.tabPlaces2.Name = "tabPlaces2"
        Me.tabPlaces2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPlaces2.Size = New System.Drawing.Size(520, 283)
        Me.tabPlaces2.TabIndex = 1
        Me.tabPlaces2.Text = " Ortschaften (2) "
        '
        'lblPlacesLaLo
        '
        Me.lblPlacesLaLo.AutoSize = True
        Me.lblPlacesLaLo.Location = New System.Drawing.Point(152, 260)
        Me.lblPlacesLaLo.Name = "lblPlacesLaLo"
        Me.lblPlacesLaLo.Size = New System.Drawing.Size(356, 13)
        Me.lblPlacesLaLo.TabIndex = 28
        Me.lblPlacesLaLo.Text = "Die 8 Koordinaten ohne Kommastellen, aber ggf. mit ""-"" Zeichen eingeben"
        '
        'grpPlacesUmap
        '
        Me.grpPlacesUmap.Controls.Add(Me.cmbPlacesUmapSer)
        Me.grpPlacesUmap.Controls.Add(Me.lblPlacesUmapSer)
        Me.grpPlacesUmap.Controls.Add(Me.lblPlacesUmapZoom)
        Me.grpPlacesUmap.Controls.Add(Me.nudPlacesUmap)
        Me.grpPlacesUmap.Controls.Add(Me.pibPlacesUmap)
        Me.grpPlacesUmap.Controls.Add(Me.chkPlacesUmap)
        Me.grpPlacesUmap.Controls.Add(Me.lblPlacesUmap)
        Me.grpPlacesUmap.Controls.Add(Me.txtPlacesUmap)
        Me.grpPlacesUmap.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpPlacesUmap.Location = New System.Drawing.Point(8, 8)
        Me.grpPlacesUmap.Name = "grpPlacesUmap"
        Me.grpPlacesUmap.Size = New System.Drawing.Size(502, 70)
        Me.grpPlacesUmap.TabIndex = 1
        Me.grpPlacesUmap.TabStop = False
        Me.grpPlacesUmap.Text = "Aktiviere Links in Ausgabe für uMap"
        '
        'cmbPlacesUmapSer
        '
        Me.cmbPlacesUmapSer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlacesUmapSer.Enabled = False
        Me.cmbPlacesUmapSer.FormattingEnabled = True
        Me.cmbPlacesUmapSer.Items.AddRange(New Object() {"umap.openstreetmap.fr", "umap.openstreetmap.de", "umap.osm.ch"})
        Me.cmbPlacesUmapSer.Location = New System.Drawing.Point(298, 15)
        Me.cmbPlacesUmapSer.Name = "cmbPlacesUmapSer"
        Me.cmbPlacesUmapSer.Size = New System.Drawing.Size(140, 21)
        Me.cmbPlacesUmapSer.TabIndex = 6
        '
        'lblPlacesUmapSer
        '
        Me.lblPlacesUmapSer.AutoSize = True
        Me.lblPlacesUmapSer.Enabled = False
        Me.lblPlacesUmapSer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPlacesUmapSer.Location = New System.Drawing.Point(257, 19)
        Me.lblPlacesUmapSer.Name = "lblPlacesUmapSer"
        Me.lblPlacesUmapSer.Size = New System.Drawing.Size(41, 13)
        Me.lblPlacesUmapSer.TabIndex = 1
        Me.lblPlacesUmapSer.Text = "Server:"
        Me.lblPlacesUmapSer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPlacesUmapZoom
        '
        Me.lblPlacesUmapZoom.AutoSize = True
        Me.lblPlacesUmapZoom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPlacesUmapZoom.Location = New System.Drawing.Point(454, 21)
        Me.lblPlacesUmapZoom.Name = "lblPlacesUmapZoom"
        Me.lblPlacesUmapZoom.Size = New System.Drawing.Size(34, 13)
        Me.lblPlacesUmapZoom.TabIndex = 8
        Me.lblPlacesUmapZoom.Text = "Zoom"
        '
        'nudPlacesUmap
        '
        Me.nudPlacesUmap.Location = New System.Drawing.Point(456, 39)
        Me.nudPlacesUmap.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nudPlacesUmap.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudPlacesUmap.Name = "nudPlacesUmap"
        Me.nudPlacesUmap.Size = New System.Drawing.Size(35, 20)
        Me.nudPlacesUmap.TabIndex = 7
        Me.nudPlacesUmap.Value = New Decimal(New Integer() {13, 0, 0, 0})
        '
        'pibPlacesUmap
        '
        Me.pibPlacesUmap.Image = CType(resources.GetObject("pibPlacesUmap.Image"), System.Drawing.Image)
        Me.pibPlacesUmap.Location = New System.Drawing.Point(9, 15)
        Me.pibPlacesUmap.Name = "pibPlacesUmap"
        Me.pibPlacesUmap.Size = New System.Drawing.Size(18, 18)
        Me.pibPlacesUmap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pibPlacesUmap.TabIndex = 3
        Me.pibPlacesUmap.TabStop = False
        '
        'chkPlacesUmap
        '
        Me.chkPlacesUmap.AutoSize = True
        Me.chkPlacesUmap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPlacesUmap.Location = New System.Drawing.Point(36, 18)
        Me.chkPlacesUmap.Name = "chkPlacesUmap"
        Me.chkPlacesUmap.Size = New System.Drawing.Size(216, 17)
        Me.chkPlacesUmap.TabIndex = 0
        Me.chkPlacesUmap.Text = "https://[Server]/map/[Projekt#Zoom]/..."
        Me.chkPlacesUmap.UseVisualStyleBackColor = True
        '
        'lblPlacesUmap
        '
        Me.lblPlacesUmap.Enabled = False
        Me.lblPlacesUmap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPlacesUmap.Location = New System.Drawing.Point(20, 43)
        Me.lblPlacesUmap.Name = "lblPlacesUmap"
        Me.lblPlacesUmap.Size = New System.Drawing.Size(56, 13)
        Me.lblPlacesUmap.TabIndex = 1
        Me.lblPlacesUmap.Text = "Projekt:"
        Me.lblPlacesUmap.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPlacesUmap
        '
        Me.txtPlacesUmap.Enabled = False
        Me.txtPlacesUmap.Location = New System.Drawing.Point(77, 40)
        Me.txtPlacesUmap.Name = "txtPlacesUmap"
        Me.txtPlacesUmap.Size = New System.Drawing.Size(361, 20)
        Me.txtPlacesUmap.TabIndex = 2
        '
        'grpPlacesSpec
        '
        Me.grpPlacesSpec.Controls.Add(Me.pibPlacesHistSpec)
        Me.grpPlacesSpec.Controls.Add(Me.chkPlacesHistSpec)
        Me.grpPlacesSpec.Controls.Add(Me.chkPlacesHist)
        Me.grpPlacesSpec.Controls.Add(Me.pibPlacesHist)
        Me.grpPlacesSpec.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpPlacesSpec.Location = New System.Drawing.Point(8, 85)
        Me.grpPlacesSpec.Name = "grpPlacesSpec"
        Me.grpPlacesSpec.Size = New System.Drawing.Size(502, 60)
        Me.grpPlacesSpec.TabIndex = 4
        Me.grpPlacesSpec.TabStop = False
        Me.grpPlacesSpec.Text = "Aktiviere Links in Ausgabe für Spezialkarten (LATI/LONG)"
        '
        'pibPlacesHistSpec
        '
        Me.pibPlacesHistSpec.Image = CType(resources.GetObject("pibPlacesHistSpec.Image"), System.Drawing.Image)
        Me.pibPlacesHistSpec.Location = New System.Drawing.Point(10, 35)
        Me.pibPlacesHistSpec.Name = "pibPlacesHistSpec"
        Me.pibPlacesHistSpec.Size = New System.Drawing.Size(18, 18)
        Me.pibPlacesHistSpec.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pibPlacesHistSpec.TabIndex = 1
        Me.pibPlacesHistSpec.TabStop = False
        '
        'chkPlacesHistSpec
        '
        Me.chkPlacesHistSpec.AutoSize = True
        Me.chkPlacesHistSpec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPlacesHistSpec.Location = New System.Drawing.Point(36, 37)
        Me.chkPlacesHistSpec.Name = "chkPlacesHistSpec"
        Me.chkPlacesHistSpec.Size = New System.Drawing.Size(464, 17)
        Me.chkPlacesHistSpec.TabIndex = 0
        Me.chkPlacesHistSpec.Text = "Hist. Place - Spezialthema:  https://www.historic.place/themes/[Projekt]/index.ht" &
    "ml?zoom=..."
        Me.chkPlacesHistSpec.UseVisualStyleBackColor = True
        '
        'chkPlacesHist
        '
        Me.chkPlacesHist.AutoSize = True
        Me.chkPlacesHist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPlacesHist.Location = New System.Drawing.Point(36, 17)
        Me.chkPlacesHist.Name = "chkPlacesHist"
        Me.chkPlacesHist.Size = New System.Drawing.Size(465, 17)
        Me.chkPlacesHist.TabIndex = 0
        Me.chkPlacesHist.Text = "Historic Place:  https://gk.historic.place/historische_objekte/l/[Sprache]/index." &
    "html?zoom=..."
        Me.chkPlacesHist.UseVisualStyleBackColor = True
        '
        'pibPlacesHist
        '
        Me.pibPlacesHist.Image = CType(resources.GetObject("pibPlacesHist.Image"), System.Drawing.Image)
        Me.pibPlacesHist.Location = New System.Drawing.Point(9, 15)
        Me.pibPlacesHist.Name = "pibPlacesHist"
        Me.pibPlacesHist.Size = New System.Drawing.Size(19, 18)
        Me.pibPlacesHist.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pibPlacesHist.TabIndex = 1
        Me.pibPlacesHist.TabStop = False
        '
        'grpOptLaLo
        '
        Me.grpOptLaLo.Controls.Add(Me.lblOptLaLo)
        Me.grpOptLaLo.Controls.Add(Me.nudOptLaLo)
        Me.grpOptLaLo.Enabled = False
        Me.grpOptLaLo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptLaLo.Location = New System.Drawing.Point(7, 149)
        Me.grpOptLaLo.Name = "grpOptLaLo"
        Me.grpOptLaLo.Size = New System.Drawing.Size(132, 64)
        Me.grpOptLaLo.TabIndex = 2
        Me.grpOptLaLo.TabStop = False
        Me.grpOptLaLo.Text = "Optionen LATI/LONG"
        '
        'lblOptLaLo
        '
        Me.lblOptLaLo.AutoSize = True
        Me.lblOptLaLo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptLaLo.Location = New System.Drawing.Point(8, 16)
        Me.lblOptLaLo.Name = "lblOptLaLo"
        Me.lblOptLaLo.Size = New System.Drawing.Size(106, 13)
        Me.lblOptLaLo.TabIndex = 1
        Me.lblOptLaLo.Text = "Zoom-Faktor (11..15)"
        '
        'nudOptLaLo
        '
        Me.nudOptLaLo.Location = New System.Drawing.Point(16, 32)
        Me.nudOptLaLo.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nudOptLaLo.Minimum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.nudOptLaLo.Name = "nudOptLaLo"
        Me.nudOptLaLo.Size = New System.Drawing.Size(35, 20)
        Me.nudOptLaLo.TabIndex = 0
        Me.nudOptLaLo.Value = New Decimal(New Integer() {13, 0, 0, 0})
        '
        'grpOptHistSpec
        '
        Me.grpOptHistSpec.Controls.Add(Me.lblLoRsp)
        Me.grpOptHistSpec.Controls.Add(Me.lblLoLsp)
        Me.grpOptHistSpec.Controls.Add(Me.lblLaUsp)
        Me.grpOptHistSpec.Controls.Add(Me.lblLaOsp)
        Me.grpOptHistSpec.Controls.Add(Me.cmbOptHistSpec)
        Me.grpOptHistSpec.Controls.Add(Me.cmdOptHistSpec)
        Me.grpOptHistSpec.Controls.Add(Me.txtHistSpLoU)
        Me.grpOptHistSpec.Controls.Add(Me.lblOptHistSpecReg)
        Me.grpOptHistSpec.Controls.Add(Me.txtHistSpLaU)
        Me.grpOptHistSpec.Controls.Add(Me.txtHistSpLoO)
        Me.grpOptHistSpec.Controls.Add(Me.txtHistSpLaO)
        Me.grpOptHistSpec.Controls.Add(Me.lblOptHistSpec)
        Me.grpOptHistSpec.Controls.Add(Me.lblLongSp)
        Me.grpOptHistSpec.Controls.Add(Me.lblLatiSp)
        Me.grpOptHistSpec.Enabled = False
        Me.grpOptHistSpec.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptHistSpec.Location = New System.Drawing.Point(335, 149)
        Me.grpOptHistSpec.Name = "grpOptHistSpec"
        Me.grpOptHistSpec.Size = New System.Drawing.Size(176, 108)
        Me.grpOptHistSpec.TabIndex = 5
        Me.grpOptHistSpec.TabStop = False
        Me.grpOptHistSpec.Text = "Optionen H.P - Spezialthema"
        '
        'lblLoRsp
        '
        Me.lblLoRsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLoRsp.Location = New System.Drawing.Point(99, 79)
        Me.lblLoRsp.Name = "lblLoRsp"
        Me.lblLoRsp.Size = New System.Drawing.Size(35, 13)
        Me.lblLoRsp.TabIndex = 7
        Me.lblLoRsp.Text = "rechts"
        Me.lblLoRsp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLoLsp
        '
        Me.lblLoLsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLoLsp.Location = New System.Drawing.Point(99, 60)
        Me.lblLoLsp.Name = "lblLoLsp"
        Me.lblLoLsp.Size = New System.Drawing.Size(35, 13)
        Me.lblLoLsp.TabIndex = 7
        Me.lblLoLsp.Text = "links"
        Me.lblLoLsp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLaUsp
        '
        Me.lblLaUsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLaUsp.Location = New System.Drawing.Point(24, 79)
        Me.lblLaUsp.Name = "lblLaUsp"
        Me.lblLaUsp.Size = New System.Drawing.Size(43, 13)
        Me.lblLaUsp.TabIndex = 7
        Me.lblLaUsp.Text = "unten"
        Me.lblLaUsp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLaOsp
        '
        Me.lblLaOsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLaOsp.Location = New System.Drawing.Point(32, 60)
        Me.lblLaOsp.Name = "lblLaOsp"
        Me.lblLaOsp.Size = New System.Drawing.Size(35, 13)
        Me.lblLaOsp.TabIndex = 7
        Me.lblLaOsp.Text = "oben"
        Me.lblLaOsp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbOptHistSpec
        '
        Me.cmbOptHistSpec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptHistSpec.FormattingEnabled = True
        Me.cmbOptHistSpec.Items.AddRange(New Object() {"GRSL"})
        Me.cmbOptHistSpec.Location = New System.Drawing.Point(60, 14)
        Me.cmbOptHistSpec.Name = "cmbOptHistSpec"
        Me.cmbOptHistSpec.Size = New System.Drawing.Size(104, 21)
        Me.cmbOptHistSpec.TabIndex = 6
        '
        'cmdOptHistSpec
        '
        Me.cmdOptHistSpec.Image = My.Resources.Resources.xk
        Me.cmdOptHistSpec.Location = New System.Drawing.Point(8, 72)
        Me.cmdOptHistSpec.Name = "cmdOptHistSpec"
        Me.cmdOptHistSpec.Size = New System.Drawing.Size(16, 20)
        Me.cmdOptHistSpec.TabIndex = 5
        '
        'txtHistSpLoU
        '
        Me.txtHistSpLoU.Location = New System.Drawing.Point(134, 77)
        Me.txtHistSpLoU.Name = "txtHistSpLoU"
        Me.txtHistSpLoU.Size = New System.Drawing.Size(30, 20)
        Me.txtHistSpLoU.TabIndex = 3
        Me.txtHistSpLoU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOptHistSpecReg
        '
        Me.lblOptHistSpecReg.AutoSize = True
        Me.lblOptHistSpecReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptHistSpecReg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptHistSpecReg.Location = New System.Drawing.Point(14, 42)
        Me.lblOptHistSpecReg.Name = "lblOptHistSpecReg"
        Me.lblOptHistSpecReg.Size = New System.Drawing.Size(47, 13)
        Me.lblOptHistSpecReg.TabIndex = 1
        Me.lblOptHistSpecReg.Text = "Region"
        '
        'txtHistSpLaU
        '
        Me.txtHistSpLaU.Location = New System.Drawing.Point(67, 77)
        Me.txtHistSpLaU.Name = "txtHistSpLaU"
        Me.txtHistSpLaU.Size = New System.Drawing.Size(30, 20)
        Me.txtHistSpLaU.TabIndex = 4
        Me.txtHistSpLaU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHistSpLoO
        '
        Me.txtHistSpLoO.Location = New System.Drawing.Point(134, 57)
        Me.txtHistSpLoO.Name = "txtHistSpLoO"
        Me.txtHistSpLoO.Size = New System.Drawing.Size(30, 20)
        Me.txtHistSpLoO.TabIndex = 2
        Me.txtHistSpLoO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHistSpLaO
        '
        Me.txtHistSpLaO.Location = New System.Drawing.Point(67, 57)
        Me.txtHistSpLaO.Name = "txtHistSpLaO"
        Me.txtHistSpLaO.Size = New System.Drawing.Size(30, 20)
        Me.txtHistSpLaO.TabIndex = 2
        Me.txtHistSpLaO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOptHistSpec
        '
        Me.lblOptHistSpec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptHistSpec.Location = New System.Drawing.Point(3, 20)
        Me.lblOptHistSpec.Name = "lblOptHistSpec"
        Me.lblOptHistSpec.Size = New System.Drawing.Size(56, 13)
        Me.lblOptHistSpec.TabIndex = 1
        Me.lblOptHistSpec.Text = "Projekt:"
        Me.lblOptHistSpec.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLongSp
        '
        Me.lblLongSp.AutoSize = True
        Me.lblLongSp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLongSp.Location = New System.Drawing.Point(136, 42)
        Me.lblLongSp.Name = "lblLongSp"
        Me.lblLongSp.Size = New System.Drawing.Size(31, 13)
        Me.lblLongSp.TabIndex = 1
        Me.lblLongSp.Text = "Long"
        '
        'lblLatiSp
        '
        Me.lblLatiSp.AutoSize = True
        Me.lblLatiSp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLatiSp.Location = New System.Drawing.Point(75, 42)
        Me.lblLatiSp.Name = "lblLatiSp"
        Me.lblLatiSp.Size = New System.Drawing.Size(24, 13)
        Me.lblLatiSp.TabIndex = 1
        Me.lblLatiSp.Text = "Lati"
        '
        'grpOptHist
        '
        Me.grpOptHist.Controls.Add(Me.lblLoR)
        Me.grpOptHist.Controls.Add(Me.lblLoL)
        Me.grpOptHist.Controls.Add(Me.cmdOptHist)
        Me.grpOptHist.Controls.Add(Me.cmbOptHist)
        Me.grpOptHist.Controls.Add(Me.lblLaU)
        Me.grpOptHist.Controls.Add(Me.lblLaO)
        Me.grpOptHist.Controls.Add(Me.txtHistLoU)
        Me.grpOptHist.Controls.Add(Me.lblOptHistReg)
        Me.grpOptHist.Controls.Add(Me.txtHistLaU)
        Me.grpOptHist.Controls.Add(Me.txtHistLoO)
        Me.grpOptHist.Controls.Add(Me.txtHistLaO)
        Me.grpOptHist.Controls.Add(Me.lblOptHist)
        Me.grpOptHist.Controls.Add(Me.lblLati)
        Me.grpOptHist.Controls.Add(Me.lblLong)
        Me.grpOptHist.Enabled = False
        Me.grpOptHist.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptHist.Location = New System.Drawing.Point(149, 149)
        Me.grpOptHist.Name = "grpOptHist"
        Me.grpOptHist.Size = New System.Drawing.Size(176, 108)
        Me.grpOptHist.TabIndex = 2
        Me.grpOptHist.TabStop = False
        Me.grpOptHist.Text = "Optionen Historic Place"
        '
        'lblLoR
        '
        Me.lblLoR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLoR.Location = New System.Drawing.Point(99, 79)
        Me.lblLoR.Name = "lblLoR"
        Me.lblLoR.Size = New System.Drawing.Size(35, 13)
        Me.lblLoR.TabIndex = 7
        Me.lblLoR.Text = "rechts"
        Me.lblLoR.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLoL
        '
        Me.lblLoL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLoL.Location = New System.Drawing.Point(99, 60)
        Me.lblLoL.Name = "lblLoL"
        Me.lblLoL.Size = New System.Drawing.Size(35, 13)
        Me.lblLoL.TabIndex = 7
        Me.lblLoL.Text = "links"
        Me.lblLoL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdOptHist
        '
        Me.cmdOptHist.Image = My.Resources.Resources.xk
        Me.cmdOptHist.Location = New System.Drawing.Point(8, 72)
        Me.cmdOptHist.Name = "cmdOptHist"
        Me.cmdOptHist.Size = New System.Drawing.Size(16, 20)
        Me.cmdOptHist.TabIndex = 6
        '
        'cmbOptHist
        '
        Me.cmbOptHist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptHist.FormattingEnabled = True
        Me.cmbOptHist.Items.AddRange(New Object() {"de", "en", "fr", "pt-br"})
        Me.cmbOptHist.Location = New System.Drawing.Point(70, 16)
        Me.cmbOptHist.Name = "cmbOptHist"
        Me.cmbOptHist.Size = New System.Drawing.Size(44, 21)
        Me.cmbOptHist.TabIndex = 5
        '
        'lblLaU
        '
        Me.lblLaU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLaU.Location = New System.Drawing.Point(24, 79)
        Me.lblLaU.Name = "lblLaU"
        Me.lblLaU.Size = New System.Drawing.Size(43, 13)
        Me.lblLaU.TabIndex = 7
        Me.lblLaU.Text = "unten"
        Me.lblLaU.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLaO
        '
        Me.lblLaO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLaO.Location = New System.Drawing.Point(32, 60)
        Me.lblLaO.Name = "lblLaO"
        Me.lblLaO.Size = New System.Drawing.Size(35, 13)
        Me.lblLaO.TabIndex = 7
        Me.lblLaO.Text = "oben"
        Me.lblLaO.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtHistLoU
        '
        Me.txtHistLoU.Location = New System.Drawing.Point(134, 77)
        Me.txtHistLoU.Name = "txtHistLoU"
        Me.txtHistLoU.Size = New System.Drawing.Size(30, 20)
        Me.txtHistLoU.TabIndex = 3
        Me.txtHistLoU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOptHistReg
        '
        Me.lblOptHistReg.AutoSize = True
        Me.lblOptHistReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptHistReg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptHistReg.Location = New System.Drawing.Point(14, 42)
        Me.lblOptHistReg.Name = "lblOptHistReg"
        Me.lblOptHistReg.Size = New System.Drawing.Size(47, 13)
        Me.lblOptHistReg.TabIndex = 1
        Me.lblOptHistReg.Text = "Region"
        '
        'txtHistLaU
        '
        Me.txtHistLaU.Location = New System.Drawing.Point(67, 77)
        Me.txtHistLaU.Name = "txtHistLaU"
        Me.txtHistLaU.Size = New System.Drawing.Size(30, 20)
        Me.txtHistLaU.TabIndex = 4
        Me.txtHistLaU.Text = "-20"
        Me.txtHistLaU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHistLoO
        '
        Me.txtHistLoO.Location = New System.Drawing.Point(134, 57)
        Me.txtHistLoO.Name = "txtHistLoO"
        Me.txtHistLoO.Size = New System.Drawing.Size(30, 20)
        Me.txtHistLoO.TabIndex = 2
        Me.txtHistLoO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHistLaO
        '
        Me.txtHistLaO.Location = New System.Drawing.Point(67, 57)
        Me.txtHistLaO.Name = "txtHistLaO"
        Me.txtHistLaO.Size = New System.Drawing.Size(30, 20)
        Me.txtHistLaO.TabIndex = 2
        Me.txtHistLaO.Text = "25"
        Me.txtHistLaO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOptHist
        '
        Me.lblOptHist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptHist.Location = New System.Drawing.Point(3, 20)
        Me.lblOptHist.Name = "lblOptHist"
        Me.lblOptHist.Size = New System.Drawing.Size(66, 13)
        Me.lblOptHist.TabIndex = 1
        Me.lblOptHist.Text = "Sprache:"
        Me.lblOptHist.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLati
        '
        Me.lblLati.AutoSize = True
        Me.lblLati.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLati.Location = New System.Drawing.Point(75, 42)
        Me.lblLati.Name = "lblLati"
        Me.lblLati.Size = New System.Drawing.Size(24, 13)
        Me.lblLati.TabIndex = 1
        Me.lblLati.Text = "Lati"
        '
        'lblLong
        '
        Me.lblLong.AutoSize = True
        Me.lblLong.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLong.Location = New System.Drawing.Point(136, 42)
        Me.lblLong.Name = "lblLong"
        Me.lblLong.Size = New System.Drawing.Size(31, 13)
        Me.lblLong.TabIndex = 1
        Me.lblLong.Text = "Long"
        '
        'lblPlaces
        '
        Me.lblPlaces.Location = New System.Drawing.Point(352, 10)
        Me.lblPlaces.Name = "lblPlaces"
        Me.lblPlaces.Size = New System.Drawing.Size(178, 13)
        Me.lblPlaces.TabIndex = 0
        Me.lblPlaces.Text = "Nur für OFB Typ 3 verfügbar"
        Me.lblPlaces.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabMedia
        '
        Me.tabMedia.BackColor = System.Drawing.SystemColors.Control
        Me.tabMedia.Controls.Add(Me.pnlMedien)
        Me.tabMedia.Location = New System.Drawing.Point(4, 22)
        Me.tabMedia.Name = "tabMedia"
        Me.tabMedia.Size = New System.Drawing.Size(536, 345)
        Me.tabMedia.TabIndex = 7
        Me.tabMedia.Text = "Medien"
        '
        'pnlMedien
        '
        Me.pnlMedien.Controls.Add(Me.pnlMedienVerz)
        Me.pnlMedien.Controls.Add(Me.chkFotRestZei)
        Me.pnlMedien.Controls.Add(Me.chkFotTitSup)
        Me.pnlMedien.Controls.Add(Me.grpMedienFotoNam)
        Me.pnlMedien.Controls.Add(Me.grpMedienSel)
        Me.pnlMedien.Controls.Add(Me.grpMedienFotoDef)
        Me.pnlMedien.Controls.Add(Me.grpMedienFoto)
        Me.pnlMedien.Controls.Add(Me.grpMedienAus)
        Me.pnlMedien.Controls.Add(Me.grpMedienKopie)
        Me.pnlMedien.Location = New System.Drawing.Point(1, 1)
        Me.pnlMedien.Name = "pnlMedien"
        Me.pnlMedien.Size = New System.Drawing.Size(534, 344)
        Me.pnlMedien.TabIndex = 0
        '
        'pnlMedienVerz
        '
        Me.pnlMedienVerz.Controls.Add(Me.txtMedienVerz)
        Me.pnlMedienVerz.Controls.Add(Me.lblMedienVerz)
        Me.pnlMedienVerz.Controls.Add(Me.cmdMedienVerz)
        Me.pnlMedienVerz.Controls.Add(Me.cmdLoeMedVerz)
        Me.pnlMedienVerz.Location = New System.Drawing.Point(0, 9)
        Me.pnlMedienVerz.Name = "pnlMedienVerz"
        Me.pnlMedienVerz.Size = New System.Drawing.Size(522, 32)
        Me.pnlMedienVerz.TabIndex = 29
        '
        'txtMedienVerz
        '
        Me.txtMedienVerz.Enabled = False
        Me.txtMedienVerz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMedienVerz.Location = New System.Drawing.Point(87, 6)
        Me.txtMedienVerz.Name = "txtMedienVerz"
        Me.txtMedienVerz.ReadOnly = True
        Me.txtMedienVerz.Size = New System.Drawing.Size(372, 20)
        Me.txtMedienVerz.TabIndex = 8
        Me.txtMedienVerz.TabStop = False
        Me.txtMedienVerz.WordWrap = False
        '
        'lblMedienVerz
        '
        Me.lblMedienVerz.Enabled = False
        Me.lblMedienVerz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMedienVerz.Location = New System.Drawing.Point(5, 6)
        Me.lblMedienVerz.Name = "lblMedienVerz"
        Me.lblMedienVerz.Size = New System.Drawing.Size(80, 16)
        Me.lblMedienVerz.TabIndex = 11
        Me.lblMedienVerz.Text = "Verzeichnis:"
        Me.lblMedienVerz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdMedienVerz
        '
        Me.cmdMedienVerz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMedienVerz.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdMedienVerz.Image = My.Resources.Resources.open
        Me.cmdMedienVerz.Location = New System.Drawing.Point(469, 3)
        Me.cmdMedienVerz.Name = "cmdMedienVerz"
        Me.cmdMedienVerz.Size = New System.Drawing.Size(23, 24)
        Me.cmdMedienVerz.TabIndex = 0
        '
        'cmdLoeMedVerz
        '
        Me.cmdLoeMedVerz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLoeMedVerz.Image = My.Resources.Resources.xk
        Me.cmdLoeMedVerz.Location = New System.Drawing.Point(499, 5)
        Me.cmdLoeMedVerz.Name = "cmdLoeMedVerz"
        Me.cmdLoeMedVerz.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoeMedVerz.TabIndex = 1
        '
        'chkFotRestZei
        '
        Me.chkFotRestZei.AutoSize = True
        Me.chkFotRestZei.Location = New System.Drawing.Point(20, 321)
        Me.chkFotRestZei.Name = "chkFotRestZei"
        Me.chkFotRestZei.Size = New System.Drawing.Size(170, 17)
        Me.chkFotRestZei.TabIndex = 28
        Me.chkFotRestZei.Text = "Zeichen ""<"" + "">"" restaurieren"
        Me.chkFotRestZei.UseVisualStyleBackColor = True
        '
        'chkFotTitSup
        '
        Me.chkFotTitSup.AutoSize = True
        Me.chkFotTitSup.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkFotTitSup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFotTitSup.Location = New System.Drawing.Point(20, 304)
        Me.chkFotTitSup.Name = "chkFotTitSup"
        Me.chkFotTitSup.Size = New System.Drawing.Size(177, 17)
        Me.chkFotTitSup.TabIndex = 6
        Me.chkFotTitSup.Text = "Unterdrücke Titelzeile ""Medien"""
        '
        'grpMedienFotoNam
        '
        Me.grpMedienFotoNam.Controls.Add(Me.chkFotSouTit)
        Me.grpMedienFotoNam.Controls.Add(Me.chkFotoNaming)
        Me.grpMedienFotoNam.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMedienFotoNam.Location = New System.Drawing.Point(208, 283)
        Me.grpMedienFotoNam.Name = "grpMedienFotoNam"
        Me.grpMedienFotoNam.Size = New System.Drawing.Size(314, 54)
        Me.grpMedienFotoNam.TabIndex = 13
        Me.grpMedienFotoNam.TabStop = False
        Me.grpMedienFotoNam.Text = "Foto Benennung"
        '
        'chkFotSouTit
        '
        Me.chkFotSouTit.AutoSize = True
        Me.chkFotSouTit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFotSouTit.Location = New System.Drawing.Point(8, 32)
        Me.chkFotSouTit.Name = "chkFotSouTit"
        Me.chkFotSouTit.Size = New System.Drawing.Size(188, 17)
        Me.chkFotSouTit.TabIndex = 2
        Me.chkFotSouTit.Text = "Quellenangabe Medium nach Titel"
        Me.chkFotSouTit.UseVisualStyleBackColor = True
        '
        'chkFotoNaming
        '
        Me.chkFotoNaming.AutoSize = True
        Me.chkFotoNaming.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFotoNaming.Location = New System.Drawing.Point(8, 16)
        Me.chkFotoNaming.Name = "chkFotoNaming"
        Me.chkFotoNaming.Size = New System.Drawing.Size(218, 17)
        Me.chkFotoNaming.TabIndex = 1
        Me.chkFotoNaming.Text = "Dateiname, sofern TITL nicht vorhanden"
        '
        'grpMedienSel
        '
        Me.grpMedienSel.Controls.Add(Me.lblMed)
        Me.grpMedienSel.Controls.Add(Me.chkMedLoc)
        Me.grpMedienSel.Controls.Add(Me.lblKind4)
        Me.grpMedienSel.Controls.Add(Me.lblPartner4)
        Me.grpMedienSel.Controls.Add(Me.lblPerson4)
        Me.grpMedienSel.Controls.Add(Me.chkPeFoto)
        Me.grpMedienSel.Controls.Add(Me.chkPeMediaAndere)
        Me.grpMedienSel.Controls.Add(Me.chkChMediaAndere)
        Me.grpMedienSel.Controls.Add(Me.chkPaMediaAndere)
        Me.grpMedienSel.Controls.Add(Me.chkPaFoto)
        Me.grpMedienSel.Controls.Add(Me.chkChFoto)
        Me.grpMedienSel.Controls.Add(Me.chkMedSour)
        Me.grpMedienSel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMedienSel.Location = New System.Drawing.Point(10, 41)
        Me.grpMedienSel.Name = "grpMedienSel"
        Me.grpMedienSel.Size = New System.Drawing.Size(190, 126)
        Me.grpMedienSel.TabIndex = 0
        Me.grpMedienSel.TabStop = False
        Me.grpMedienSel.Text = "Auswahl der Medien"
        '
        'lblMed
        '
        Me.lblMed.AutoSize = True
        Me.lblMed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMed.Location = New System.Drawing.Point(6, 69)
        Me.lblMed.Name = "lblMed"
        Me.lblMed.Size = New System.Drawing.Size(131, 13)
        Me.lblMed.TabIndex = 54
        Me.lblMed.Text = "Medien einschliessen in ..."
        Me.lblMed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkMedLoc
        '
        Me.chkMedLoc.AutoSize = True
        Me.chkMedLoc.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMedLoc.Enabled = False
        Me.chkMedLoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMedLoc.Location = New System.Drawing.Point(14, 101)
        Me.chkMedLoc.Name = "chkMedLoc"
        Me.chkMedLoc.Size = New System.Drawing.Size(98, 17)
        Me.chkMedLoc.TabIndex = 53
        Me.chkMedLoc.Text = "Ortsverzeichnis"
        '
        'lblKind4
        '
        Me.lblKind4.AutoSize = True
        Me.lblKind4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKind4.Location = New System.Drawing.Point(6, 16)
        Me.lblKind4.Name = "lblKind4"
        Me.lblKind4.Size = New System.Drawing.Size(30, 13)
        Me.lblKind4.TabIndex = 52
        Me.lblKind4.Text = "Child"
        Me.lblKind4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPartner4
        '
        Me.lblPartner4.AutoSize = True
        Me.lblPartner4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPartner4.Location = New System.Drawing.Point(36, 16)
        Me.lblPartner4.Name = "lblPartner4"
        Me.lblPartner4.Size = New System.Drawing.Size(41, 13)
        Me.lblPartner4.TabIndex = 52
        Me.lblPartner4.Text = "Partner"
        Me.lblPartner4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPerson4
        '
        Me.lblPerson4.AutoSize = True
        Me.lblPerson4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPerson4.Location = New System.Drawing.Point(76, 16)
        Me.lblPerson4.Name = "lblPerson4"
        Me.lblPerson4.Size = New System.Drawing.Size(40, 13)
        Me.lblPerson4.TabIndex = 51
        Me.lblPerson4.Text = "Person"
        Me.lblPerson4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPeFoto
        '
        Me.chkPeFoto.AutoSize = True
        Me.chkPeFoto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPeFoto.Location = New System.Drawing.Point(80, 33)
        Me.chkPeFoto.Name = "chkPeFoto"
        Me.chkPeFoto.Size = New System.Drawing.Size(52, 17)
        Me.chkPeFoto.TabIndex = 2
        Me.chkPeFoto.Text = "Fotos"
        '
        'chkPeMediaAndere
        '
        Me.chkPeMediaAndere.AutoSize = True
        Me.chkPeMediaAndere.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPeMediaAndere.Location = New System.Drawing.Point(80, 49)
        Me.chkPeMediaAndere.Name = "chkPeMediaAndere"
        Me.chkPeMediaAndere.Size = New System.Drawing.Size(97, 17)
        Me.chkPeMediaAndere.TabIndex = 3
        Me.chkPeMediaAndere.Text = "andere Medien"
        '
        'chkChMediaAndere
        '
        Me.chkChMediaAndere.AutoSize = True
        Me.chkChMediaAndere.Location = New System.Drawing.Point(14, 49)
        Me.chkChMediaAndere.Name = "chkChMediaAndere"
        Me.chkChMediaAndere.Size = New System.Drawing.Size(15, 14)
        Me.chkChMediaAndere.TabIndex = 1
        '
        'chkPaMediaAndere
        '
        Me.chkPaMediaAndere.AutoSize = True
        Me.chkPaMediaAndere.Location = New System.Drawing.Point(47, 49)
        Me.chkPaMediaAndere.Name = "chkPaMediaAndere"
        Me.chkPaMediaAndere.Size = New System.Drawing.Size(15, 14)
        Me.chkPaMediaAndere.TabIndex = 1
        '
        'chkPaFoto
        '
        Me.chkPaFoto.AutoSize = True
        Me.chkPaFoto.Location = New System.Drawing.Point(47, 33)
        Me.chkPaFoto.Name = "chkPaFoto"
        Me.chkPaFoto.Size = New System.Drawing.Size(15, 14)
        Me.chkPaFoto.TabIndex = 0
        '
        'chkChFoto
        '
        Me.chkChFoto.AutoSize = True
        Me.chkChFoto.Location = New System.Drawing.Point(14, 33)
        Me.chkChFoto.Name = "chkChFoto"
        Me.chkChFoto.Size = New System.Drawing.Size(15, 14)
        Me.chkChFoto.TabIndex = 0
        '
        'chkMedSour
        '
        Me.chkMedSour.AutoSize = True
        Me.chkMedSour.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMedSour.Enabled = False
        Me.chkMedSour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMedSour.Location = New System.Drawing.Point(14, 85)
        Me.chkMedSour.Name = "chkMedSour"
        Me.chkMedSour.Size = New System.Drawing.Size(104, 17)
        Me.chkMedSour.TabIndex = 4
        Me.chkMedSour.Text = "Quellenangaben"
        '
        'grpMedienFotoDef
        '
        Me.grpMedienFotoDef.Controls.Add(Me.rdbFotoWidth)
        Me.grpMedienFotoDef.Controls.Add(Me.rdbFotoHeight)
        Me.grpMedienFotoDef.Controls.Add(Me.nudFotoPixel)
        Me.grpMedienFotoDef.Controls.Add(Me.nudFotoAnzahl)
        Me.grpMedienFotoDef.Controls.Add(Me.lblFotoPixel)
        Me.grpMedienFotoDef.Controls.Add(Me.lblSpalten)
        Me.grpMedienFotoDef.Enabled = False
        Me.grpMedienFotoDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMedienFotoDef.Location = New System.Drawing.Point(208, 223)
        Me.grpMedienFotoDef.Name = "grpMedienFotoDef"
        Me.grpMedienFotoDef.Size = New System.Drawing.Size(314, 58)
        Me.grpMedienFotoDef.TabIndex = 4
        Me.grpMedienFotoDef.TabStop = False
        Me.grpMedienFotoDef.Text = "Fotodefinitionen"
        '
        'rdbFotoWidth
        '
        Me.rdbFotoWidth.AutoSize = True
        Me.rdbFotoWidth.Checked = True
        Me.rdbFotoWidth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFotoWidth.Location = New System.Drawing.Point(8, 16)
        Me.rdbFotoWidth.Name = "rdbFotoWidth"
        Me.rdbFotoWidth.Size = New System.Drawing.Size(76, 17)
        Me.rdbFotoWidth.TabIndex = 11
        Me.rdbFotoWidth.TabStop = True
        Me.rdbFotoWidth.Text = "Foto Breite"
        Me.rdbFotoWidth.UseVisualStyleBackColor = True
        '
        'rdbFotoHeight
        '
        Me.rdbFotoHeight.AutoSize = True
        Me.rdbFotoHeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFotoHeight.Location = New System.Drawing.Point(8, 33)
        Me.rdbFotoHeight.Name = "rdbFotoHeight"
        Me.rdbFotoHeight.Size = New System.Drawing.Size(75, 17)
        Me.rdbFotoHeight.TabIndex = 10
        Me.rdbFotoHeight.Text = "Foto Höhe"
        Me.rdbFotoHeight.UseVisualStyleBackColor = True
        '
        'nudFotoPixel
        '
        Me.nudFotoPixel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudFotoPixel.Location = New System.Drawing.Point(122, 30)
        Me.nudFotoPixel.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudFotoPixel.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudFotoPixel.Name = "nudFotoPixel"
        Me.nudFotoPixel.Size = New System.Drawing.Size(45, 20)
        Me.nudFotoPixel.TabIndex = 0
        Me.nudFotoPixel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFotoPixel.Value = New Decimal(New Integer() {120, 0, 0, 0})
        '
        'nudFotoAnzahl
        '
        Me.nudFotoAnzahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudFotoAnzahl.Location = New System.Drawing.Point(205, 30)
        Me.nudFotoAnzahl.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudFotoAnzahl.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFotoAnzahl.Name = "nudFotoAnzahl"
        Me.nudFotoAnzahl.Size = New System.Drawing.Size(35, 20)
        Me.nudFotoAnzahl.TabIndex = 1
        Me.nudFotoAnzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFotoAnzahl.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'lblFotoPixel
        '
        Me.lblFotoPixel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFotoPixel.AutoSize = True
        Me.lblFotoPixel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFotoPixel.Location = New System.Drawing.Point(120, 14)
        Me.lblFotoPixel.Name = "lblFotoPixel"
        Me.lblFotoPixel.Size = New System.Drawing.Size(29, 13)
        Me.lblFotoPixel.TabIndex = 7
        Me.lblFotoPixel.Text = "Pixel"
        Me.lblFotoPixel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpalten
        '
        Me.lblSpalten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpalten.AutoSize = True
        Me.lblSpalten.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpalten.Location = New System.Drawing.Point(203, 14)
        Me.lblSpalten.Name = "lblSpalten"
        Me.lblSpalten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpalten.Size = New System.Drawing.Size(83, 13)
        Me.lblSpalten.TabIndex = 9
        Me.lblSpalten.Text = "Anzahl pro Zeile"
        Me.lblSpalten.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMedienFoto
        '
        Me.grpMedienFoto.Controls.Add(Me.lblFotoIF)
        Me.grpMedienFoto.Controls.Add(Me.pnlFotoIF)
        Me.grpMedienFoto.Controls.Add(Me.rdbFotoAndLink)
        Me.grpMedienFoto.Controls.Add(Me.rdbFotoLink)
        Me.grpMedienFoto.Controls.Add(Me.rdbFoto)
        Me.grpMedienFoto.Enabled = False
        Me.grpMedienFoto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMedienFoto.Location = New System.Drawing.Point(10, 170)
        Me.grpMedienFoto.Name = "grpMedienFoto"
        Me.grpMedienFoto.Size = New System.Drawing.Size(190, 128)
        Me.grpMedienFoto.TabIndex = 3
        Me.grpMedienFoto.TabStop = False
        Me.grpMedienFoto.Text = "Foto Darstellung"
        '
        'lblFotoIF
        '
        Me.lblFotoIF.AutoSize = True
        Me.lblFotoIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFotoIF.Location = New System.Drawing.Point(8, 70)
        Me.lblFotoIF.Name = "lblFotoIF"
        Me.lblFotoIF.Size = New System.Drawing.Size(162, 13)
        Me.lblFotoIF.TabIndex = 55
        Me.lblFotoIF.Text = "Bei Personen- und Familiendaten"
        Me.lblFotoIF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlFotoIF
        '
        Me.pnlFotoIF.Controls.Add(Me.chkFotoPrim)
        Me.pnlFotoIF.Controls.Add(Me.chkFotoErst)
        Me.pnlFotoIF.Enabled = False
        Me.pnlFotoIF.Location = New System.Drawing.Point(16, 86)
        Me.pnlFotoIF.Name = "pnlFotoIF"
        Me.pnlFotoIF.Size = New System.Drawing.Size(162, 36)
        Me.pnlFotoIF.TabIndex = 12
        '
        'chkFotoPrim
        '
        Me.chkFotoPrim.AutoSize = True
        Me.chkFotoPrim.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkFotoPrim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFotoPrim.Location = New System.Drawing.Point(1, 17)
        Me.chkFotoPrim.Name = "chkFotoPrim"
        Me.chkFotoPrim.Size = New System.Drawing.Size(139, 17)
        Me.chkFotoPrim.TabIndex = 6
        Me.chkFotoPrim.Text = "_PRIM Tag hat Vorrang"
        '
        'chkFotoErst
        '
        Me.chkFotoErst.AutoSize = True
        Me.chkFotoErst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFotoErst.Location = New System.Drawing.Point(1, 1)
        Me.chkFotoErst.Name = "chkFotoErst"
        Me.chkFotoErst.Size = New System.Drawing.Size(77, 17)
        Me.chkFotoErst.TabIndex = 0
        Me.chkFotoErst.Text = "nur 1. Foto"
        '
        'rdbFotoAndLink
        '
        Me.rdbFotoAndLink.AutoSize = True
        Me.rdbFotoAndLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFotoAndLink.Location = New System.Drawing.Point(10, 49)
        Me.rdbFotoAndLink.Name = "rdbFotoAndLink"
        Me.rdbFotoAndLink.Size = New System.Drawing.Size(160, 17)
        Me.rdbFotoAndLink.TabIndex = 3
        Me.rdbFotoAndLink.Text = "Foto zeigen mit Verknüpfung"
        Me.rdbFotoAndLink.UseVisualStyleBackColor = True
        '
        'rdbFotoLink
        '
        Me.rdbFotoLink.AutoSize = True
        Me.rdbFotoLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFotoLink.Location = New System.Drawing.Point(10, 32)
        Me.rdbFotoLink.Name = "rdbFotoLink"
        Me.rdbFotoLink.Size = New System.Drawing.Size(144, 17)
        Me.rdbFotoLink.TabIndex = 2
        Me.rdbFotoLink.Text = "Foto nur als Verknüpfung"
        Me.rdbFotoLink.UseVisualStyleBackColor = True
        '
        'rdbFoto
        '
        Me.rdbFoto.AutoSize = True
        Me.rdbFoto.Checked = True
        Me.rdbFoto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFoto.Location = New System.Drawing.Point(10, 15)
        Me.rdbFoto.Name = "rdbFoto"
        Me.rdbFoto.Size = New System.Drawing.Size(80, 17)
        Me.rdbFoto.TabIndex = 1
        Me.rdbFoto.TabStop = True
        Me.rdbFoto.Text = "Foto zeigen"
        Me.rdbFoto.UseVisualStyleBackColor = True
        '
        'grpMedienAus
        '
        Me.grpMedienAus.Controls.Add(Me.pnlMedPic)
        Me.grpMedienAus.Controls.Add(Me.pnlMedLnk)
        Me.grpMedienAus.Enabled = False
        Me.grpMedienAus.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMedienAus.Location = New System.Drawing.Point(208, 113)
        Me.grpMedienAus.Name = "grpMedienAus"
        Me.grpMedienAus.Size = New System.Drawing.Size(314, 108)
        Me.grpMedienAus.TabIndex = 2
        Me.grpMedienAus.TabStop = False
        Me.grpMedienAus.Text = "Ausgabe der Medien ..."
        '
        'pnlMedPic
        '
        Me.pnlMedPic.Controls.Add(Me.rdbMedPicEnd)
        Me.pnlMedPic.Controls.Add(Me.rdbMedPicIF)
        Me.pnlMedPic.Controls.Add(Me.lblMedPic)
        Me.pnlMedPic.Location = New System.Drawing.Point(4, 16)
        Me.pnlMedPic.Name = "pnlMedPic"
        Me.pnlMedPic.Size = New System.Drawing.Size(76, 90)
        Me.pnlMedPic.TabIndex = 15
        '
        'rdbMedPicEnd
        '
        Me.rdbMedPicEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbMedPicEnd.AutoSize = True
        Me.rdbMedPicEnd.Location = New System.Drawing.Point(55, 52)
        Me.rdbMedPicEnd.Name = "rdbMedPicEnd"
        Me.rdbMedPicEnd.Size = New System.Drawing.Size(14, 13)
        Me.rdbMedPicEnd.TabIndex = 1
        Me.rdbMedPicEnd.UseVisualStyleBackColor = True
        '
        'rdbMedPicIF
        '
        Me.rdbMedPicIF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbMedPicIF.AutoSize = True
        Me.rdbMedPicIF.Checked = True
        Me.rdbMedPicIF.Location = New System.Drawing.Point(55, 36)
        Me.rdbMedPicIF.Name = "rdbMedPicIF"
        Me.rdbMedPicIF.Size = New System.Drawing.Size(14, 13)
        Me.rdbMedPicIF.TabIndex = 0
        Me.rdbMedPicIF.TabStop = True
        Me.rdbMedPicIF.UseVisualStyleBackColor = True
        '
        'lblMedPic
        '
        Me.lblMedPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    End Sub

End Class
