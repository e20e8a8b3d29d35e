Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey

Partial Public Class OFB
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OFB))
        Me.lblDprRepText.Visible = False
        '
        'chkDprAnoIndi
        '
        Me.chkDprAnoIndi.AutoSize = True
        Me.chkDprAnoIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprAnoIndi.Location = New System.Drawing.Point(288, 32)
        Me.chkDprAnoIndi.Name = "chkDprAnoIndi"
        Me.chkDprAnoIndi.Size = New System.Drawing.Size(99, 17)
        Me.chkDprAnoIndi.TabIndex = 9
        Me.chkDprAnoIndi.Text = "anonym Person"
        Me.chkDprAnoIndi.UseVisualStyleBackColor = True
        '
        'chkDprSupIndi
        '
        Me.chkDprSupIndi.AutoSize = True
        Me.chkDprSupIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSupIndi.Location = New System.Drawing.Point(288, 16)
        Me.chkDprSupIndi.Name = "chkDprSupIndi"
        Me.chkDprSupIndi.Size = New System.Drawing.Size(98, 17)
        Me.chkDprSupIndi.TabIndex = 8
        Me.chkDprSupIndi.Text = "unterdr. Person"
        '
        'chkDprDateYr
        '
        Me.chkDprDateYr.AutoSize = True
        Me.chkDprDateYr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprDateYr.Location = New System.Drawing.Point(12, 64)
        Me.chkDprDateYr.Name = "chkDprDateYr"
        Me.chkDprDateYr.Size = New System.Drawing.Size(92, 17)
        Me.chkDprDateYr.TabIndex = 3
        Me.chkDprDateYr.Text = "zeige nur Jahr"
        '
        'chkDprSupOption
        '
        Me.chkDprSupOption.AutoSize = True
        Me.chkDprSupOption.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSupOption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSupOption.Location = New System.Drawing.Point(158, 48)
        Me.chkDprSupOption.Name = "chkDprSupOption"
        Me.chkDprSupOption.Size = New System.Drawing.Size(187, 17)
        Me.chkDprSupOption.TabIndex = 6
        Me.chkDprSupOption.Text = "unterdrücke optionale Datenfelder"
        '
        'chkDprLoc
        '
        Me.chkDprLoc.AutoSize = True
        Me.chkDprLoc.Enabled = False
        Me.chkDprLoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprLoc.Location = New System.Drawing.Point(12, 48)
        Me.chkDprLoc.Name = "chkDprLoc"
        Me.chkDprLoc.Size = New System.Drawing.Size(bsDaI, 17)
        Me.chkDprLoc.TabIndex = 2
        Me.chkDprLoc.Text = "... und Ort"
        '
        'chkDprRepDate
        '
        Me.chkDprRepDate.AutoSize = True
        Me.chkDprRepDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprRepDate.Location = New System.Drawing.Point(12, 16)
        Me.chkDprRepDate.Name = "chkDprRepDate"
        Me.chkDprRepDate.Size = New System.Drawing.Size(94, 17)
        Me.chkDprRepDate.TabIndex = 0
        Me.chkDprRepDate.Text = "ersetze Datum"
        '
        'chkDpr1Vnam
        '
        Me.chkDpr1Vnam.AutoSize = True
        Me.chkDpr1Vnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDpr1Vnam.Location = New System.Drawing.Point(158, 32)
        Me.chkDpr1Vnam.Name = "chkDpr1Vnam"
        Me.chkDpr1Vnam.Size = New System.Drawing.Size(119, 17)
        Me.chkDpr1Vnam.TabIndex = 5
        Me.chkDpr1Vnam.Text = "1.Buchst Vornamen"
        '
        'chkDprRepVnam
        '
        Me.chkDprRepVnam.AutoSize = True
        Me.chkDprRepVnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprRepVnam.Location = New System.Drawing.Point(158, 16)
        Me.chkDprRepVnam.Name = "chkDprRepVnam"
        Me.chkDprRepVnam.Size = New System.Drawing.Size(111, 17)
        Me.chkDprRepVnam.TabIndex = 4
        Me.chkDprRepVnam.Text = "ersetze Vornamen"
        '
        'chkDprSupDate
        '
        Me.chkDprSupDate.AutoSize = True
        Me.chkDprSupDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSupDate.Location = New System.Drawing.Point(12, 32)
        Me.chkDprSupDate.Name = "chkDprSupDate"
        Me.chkDprSupDate.Size = New System.Drawing.Size(117, 17)
        Me.chkDprSupDate.TabIndex = 1
        Me.chkDprSupDate.Text = "unterdrücke Datum"
        '
        'grpDsMethode
        '
        Me.grpDsMethode.Controls.Add(Me.rdbDs4)
        Me.grpDsMethode.Controls.Add(Me.rdbDs3)
        Me.grpDsMethode.Controls.Add(Me.rdbDs2)
        Me.grpDsMethode.Controls.Add(Me.rdbDs1)
        Me.grpDsMethode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsMethode.Location = New System.Drawing.Point(6, 91)
        Me.grpDsMethode.Name = "grpDsMethode"
        Me.grpDsMethode.Size = New System.Drawing.Size(538, 84)
        Me.grpDsMethode.TabIndex = 93
        Me.grpDsMethode.TabStop = False
        Me.grpDsMethode.Text = "Methode - ausblenden der oben definierten Daten wenn ..."
        '
        'rdbDs4
        '
        Me.rdbDs4.AutoSize = True
        Me.rdbDs4.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDs4.Location = New System.Drawing.Point(8, 30)
        Me.rdbDs4.Name = "rdbDs4"
        Me.rdbDs4.Size = New System.Drawing.Size(505, 17)
        Me.rdbDs4.TabIndex = 3
        Me.rdbDs4.Text = "Tod vor < x Jahren, bei unbek wenn Geburt vor < z Jahren, bei unbekannt wenn Heir" & _
            "at vor < y Jahren"
        Me.rdbDs4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs4.UseVisualStyleBackColor = True
        '
        'rdbDs3
        '
        Me.rdbDs3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdbDs3.AutoSize = True
        Me.rdbDs3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDs3.Location = New System.Drawing.Point(8, 62)
        Me.rdbDs3.Name = "rdbDs3"
        Me.rdbDs3.Size = New System.Drawing.Size(415, 17)
        Me.rdbDs3.TabIndex = 2
        Me.rdbDs3.Text = "das späteste Ereignis, bei Voornamen und Optionen, wenn bereits 1 Ereignis zutrif" & _
            "ft"
        Me.rdbDs3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs3.UseVisualStyleBackColor = True
        '
        'rdbDs2
        '
        Me.rdbDs2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdbDs2.AutoSize = True
        Me.rdbDs2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDs2.Location = New System.Drawing.Point(8, 46)
        Me.rdbDs2.Name = "rdbDs2"
        Me.rdbDs2.Size = New System.Drawing.Size(456, 17)
        Me.rdbDs2.TabIndex = 1
        Me.rdbDs2.Text = "jedes Ereignis für sich, bei Voornamen und unterdr. Optionen, wenn bereits 1 Erei" & _
            "gnis zutrifft"
        Me.rdbDs2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs2.UseVisualStyleBackColor = True
        '
        'rdbDs1
        '
        Me.rdbDs1.AutoSize = True
        Me.rdbDs1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs1.Checked = True
        Me.rdbDs1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDs1.Location = New System.Drawing.Point(8, 14)
        Me.rdbDs1.Name = "rdbDs1"
        Me.rdbDs1.Size = New System.Drawing.Size(505, 17)
        Me.rdbDs1.TabIndex = 0
        Me.rdbDs1.TabStop = True
        Me.rdbDs1.Text = "Tod vor < x Jahren, bei unbekannt wenn Heirat vor < y Jahren, bei unbek wenn Geb" & _
            "urt vor < z Jahren"
        Me.rdbDs1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbDs1.UseVisualStyleBackColor = True
        '
        'lblDprSfNoSelect
        '
        Me.lblDprSfNoSelect.AutoSize = True
        Me.lblDprSfNoSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDprSfNoSelect.Location = New System.Drawing.Point(13, 185)
        Me.lblDprSfNoSelect.Name = "lblDprSfNoSelect"
        Me.lblDprSfNoSelect.Size = New System.Drawing.Size(129, 13)
        Me.lblDprSfNoSelect.TabIndex = 98
        Me.lblDprSfNoSelect.Text = "keine Sonderfälle gewählt"
        Me.lblDprSfNoSelect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDprSfSelect
        '
        Me.lblDprSfSelect.AutoSize = True
        Me.lblDprSfSelect.ForeColor = System.Drawing.Color.Green
        Me.lblDprSfSelect.Location = New System.Drawing.Point(13, 185)
        Me.lblDprSfSelect.Name = "lblDprSfSelect"
        Me.lblDprSfSelect.Size = New System.Drawing.Size(138, 13)
        Me.lblDprSfSelect.TabIndex = 95
        Me.lblDprSfSelect.Text = "Sonderfälle wurden gewählt"
        Me.lblDprSfSelect.Visible = False
        '
        'grpDsJahre
        '
        Me.grpDsJahre.Controls.Add(Me.lblJahrHeirat)
        Me.grpDsJahre.Controls.Add(Me.nudHeirat)
        Me.grpDsJahre.Controls.Add(Me.lblJahrGeburt)
        Me.grpDsJahre.Controls.Add(Me.lblJahrTod)
        Me.grpDsJahre.Controls.Add(Me.lblGeburt)
        Me.grpDsJahre.Controls.Add(Me.lblTod)
        Me.grpDsJahre.Controls.Add(Me.lblHeirat)
        Me.grpDsJahre.Controls.Add(Me.nudTod)
        Me.grpDsJahre.Controls.Add(Me.nudGeburt)
        Me.grpDsJahre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsJahre.Location = New System.Drawing.Point(414, 3)
        Me.grpDsJahre.Name = "grpDsJahre"
        Me.grpDsJahre.Size = New System.Drawing.Size(130, 86)
        Me.grpDsJahre.TabIndex = 92
        Me.grpDsJahre.TabStop = False
        Me.grpDsJahre.Text = "Wahl Anzahl Jahre"
        '
        'lblJahrHeirat
        '
        Me.lblJahrHeirat.AutoSize = True
        Me.lblJahrHeirat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJahrHeirat.Location = New System.Drawing.Point(70, 39)
        Me.lblJahrHeirat.Name = "lblJahrHeirat"
        Me.lblJahrHeirat.Size = New System.Drawing.Size(47, 13)
        Me.lblJahrHeirat.TabIndex = 22
        Me.lblJahrHeirat.Text = "... Heirat"
        '
        'nudHeirat
        '
        Me.nudHeirat.Location = New System.Drawing.Point(26, 38)
        Me.nudHeirat.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudHeirat.Name = "nudHeirat"
        Me.nudHeirat.Size = New System.Drawing.Size(42, NoLic4)
        Me.nudHeirat.TabIndex = 1
        Me.nudHeirat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudHeirat.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'lblJahrGeburt
        '
        Me.lblJahrGeburt.AutoSize = True
        Me.lblJahrGeburt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJahrGeburt.Location = New System.Drawing.Point(70, 61)
        Me.lblJahrGeburt.Name = "lblJahrGeburt"
        Me.lblJahrGeburt.Size = New System.Drawing.Size(51, 13)
        Me.lblJahrGeburt.TabIndex = 19
        Me.lblJahrGeburt.Text = "... Geburt"
        '
        'lblJahrTod
        '
        Me.lblJahrTod.AutoSize = True
        Me.lblJahrTod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJahrTod.Location = New System.Drawing.Point(70, 17)
        Me.lblJahrTod.Name = "lblJahrTod"
        Me.lblJahrTod.Size = New System.Drawing.Size(38, 13)
        Me.lblJahrTod.TabIndex = NoLic4
        Me.lblJahrTod.Text = "... Tod"
        '
        'lblGeburt
        '
        Me.lblGeburt.AutoSize = True
        Me.lblGeburt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGeburt.Location = New System.Drawing.Point(9, 61)
        Me.lblGeburt.Name = "lblGeburt"
        Me.lblGeburt.Size = New System.Drawing.Size(13, 13)
        Me.lblGeburt.TabIndex = 17
        Me.lblGeburt.Text = "<"
        Me.lblGeburt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTod
        '
        Me.lblTod.AutoSize = True
        Me.lblTod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTod.Location = New System.Drawing.Point(9, 17)
        Me.lblTod.Name = "lblTod"
        Me.lblTod.Size = New System.Drawing.Size(13, 13)
        Me.lblTod.TabIndex = 16
        Me.lblTod.Text = "<"
        Me.lblTod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHeirat
        '
        Me.lblHeirat.AutoSize = True
        Me.lblHeirat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirat.Location = New System.Drawing.Point(9, 39)
        Me.lblHeirat.Name = "lblHeirat"
        Me.lblHeirat.Size = New System.Drawing.Size(13, 13)
        Me.lblHeirat.TabIndex = 18
        Me.lblHeirat.Text = "<"
        Me.lblHeirat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudTod
        '
        Me.nudTod.Location = New System.Drawing.Point(26, 16)
        Me.nudTod.Name = "nudTod"
        Me.nudTod.Size = New System.Drawing.Size(42, NoLic4)
        Me.nudTod.TabIndex = 0
        Me.nudTod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudTod.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'nudGeburt
        '
        Me.nudGeburt.Location = New System.Drawing.Point(26, MaxGen)
        Me.nudGeburt.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudGeburt.Name = "nudGeburt"
        Me.nudGeburt.Size = New System.Drawing.Size(42, NoLic4)
        Me.nudGeburt.TabIndex = 2
        Me.nudGeburt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudGeburt.Value = New Decimal(New Integer() {110, 0, 0, 0})
        '
        'lblDsSpSelect
        '
        Me.lblDsSpSelect.AutoSize = True
        Me.lblDsSpSelect.ForeColor = System.Drawing.Color.Green
        Me.lblDsSpSelect.Location = New System.Drawing.Point(13, 201)
        Me.lblDsSpSelect.Name = "lblDsSpSelect"
        Me.lblDsSpSelect.Size = New System.Drawing.Size(131, 13)
        Me.lblDsSpSelect.TabIndex = 95
        Me.lblDsSpSelect.Text = "DS Spezial wurde gewählt"
        Me.lblDsSpSelect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDsSpSelect.Visible = False
        '
        'lblDsSpNoProf
        '
        Me.lblDsSpNoProf.AutoSize = True
        Me.lblDsSpNoProf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpNoProf.Location = New System.Drawing.Point(13, 201)
        Me.lblDsSpNoProf.Name = "lblDsSpNoProf"
        Me.lblDsSpNoProf.Size = New System.Drawing.Size(183, 13)
        Me.lblDsSpNoProf.TabIndex = 96
        Me.lblDsSpNoProf.Text = "die Profildatei enthält kein DS Spezial"
        Me.lblDsSpNoProf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDsSpNoProf.Visible = False
        '
        'lblDsSpNotSel
        '
        Me.lblDsSpNotSel.AutoSize = True
        Me.lblDsSpNotSel.ForeColor = System.Drawing.Color.Green
        Me.lblDsSpNotSel.Location = New System.Drawing.Point(13, 199)
        Me.lblDsSpNotSel.Name = "lblDsSpNotSel"
        Me.lblDsSpNotSel.Size = New System.Drawing.Size(168, 13)
        Me.lblDsSpNotSel.TabIndex = 97
        Me.lblDsSpNotSel.Text = "es wurde kein DS Spezial gewählt"
        Me.lblDsSpNotSel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDsSpNotSel.Visible = False
        '
        'tabDs1Sf
        '
        Me.tabDs1Sf.BackColor = System.Drawing.SystemColors.Control
        Me.tabDs1Sf.Controls.Add(Me.grpDprSf1)
        Me.tabDs1Sf.Controls.Add(Me.lblDprSfExpl)
        Me.tabDs1Sf.Location = New System.Drawing.Point(4, 22)
        Me.tabDs1Sf.Name = "tabDs1Sf"
        Me.tabDs1Sf.Size = New System.Drawing.Size(551, 236)
        Me.tabDs1Sf.TabIndex = 2
        Me.tabDs1Sf.Text = "DS Standard - Sonderfälle (1)"
        '
        'grpDprSf1
        '
        Me.grpDprSf1.Controls.Add(Me.grpDprSfEven)
        Me.grpDprSf1.Controls.Add(Me.grpDprSfAft)
        Me.grpDprSf1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDprSf1.Location = New System.Drawing.Point(12, 40)
        Me.grpDprSf1.Name = "grpDprSf1"
        Me.grpDprSf1.Size = New System.Drawing.Size(528, 184)
        Me.grpDprSf1.TabIndex = 27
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
        Me.grpDprSfEven.Size = New System.Drawing.Size(508, MaxGen)
        Me.grpDprSfEven.TabIndex = 0
        Me.grpDprSfEven.TabStop = False
        Me.grpDprSfEven.Text = "Setze Datenschutz für Ereignis bei ..."
        '
        'chkDprSfDeat
        '
        Me.chkDprSfDeat.AutoSize = True
        Me.chkDprSfDeat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfDeat.Location = New System.Drawing.Point(12, 16)
        Me.chkDprSfDeat.Name = "chkDprSfDeat"
        Me.chkDprSfDeat.Size = New System.Drawing.Size(492, 17)
        Me.chkDprSfDeat.TabIndex = 0
        Me.chkDprSfDeat.Text = "Tod bei fehlendem Todes- und Bestattungsdatum (Besser: Option Reiter (2) mit Gebu" & _
            "rt, Tod, Heirst)"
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
        Me.grpDprSfAft.Size = New System.Drawing.Size(508, 88)
        Me.grpDprSfAft.TabIndex = 1
        Me.grpDprSfAft.TabStop = False
        Me.grpDprSfAft.Text = "Setze Datenschutz bei Datum mit AFT/NACH für"
        '
        'chkDprSfAftDateB
        '
        Me.chkDprSfAftDateB.AutoSize = True
        Me.chkDprSfAftDateB.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfAftDateB.Enabled = False
        Me.chkDprSfAftDateB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfAftDateB.Location = New System.Drawing.Point(31, 52)
        Me.chkDprSfAftDateB.Name = "chkDprSfAftDateB"
        Me.chkDprSfAftDateB.Size = New System.Drawing.Size(459, 30)
        Me.chkDprSfAftDateB.TabIndex = 28
        Me.chkDprSfAftDateB.Text = "existiert aber ein Geburtsdatum ohne AFT/NACH wird das Ergebnis der Datenschutzpr" & _
            "üfung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "auf Tod und" & _
            " Heirat übernommen"
        Me.chkDprSfAftDateB.UseVisualStyleBackColor = True
        '
        'chkDprSfAftAll
        '
        Me.chkDprSfAftAll.AutoSize = True
        Me.chkDprSfAftAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfAftAll.Location = New System.Drawing.Point(12, 16)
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
        Me.chkDprSfAftDate.Location = New System.Drawing.Point(12, 34)
        Me.chkDprSfAftDate.Name = "chkDprSfAftDate"
        Me.chkDprSfAftDate.Size = New System.Drawing.Size(324, 17)
        Me.chkDprSfAftDate.TabIndex = 25
        Me.chkDprSfAftDate.Text = "die Ereignisse mit AFT/NACH <100 Jahre vom aktuellen Datum"
        Me.chkDprSfAftDate.UseVisualStyleBackColor = True
        '
        'lblDprSfExpl
        '
        Me.lblDprSfExpl.AutoSize = True
        Me.lblDprSfExpl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDprSfExpl.Location = New System.Drawing.Point(10, 8)
        Me.lblDprSfExpl.Name = "lblDprSfExpl"
        Me.lblDprSfExpl.Size = New System.Drawing.Size(531, 26)
        Me.lblDprSfExpl.TabIndex = 26
        Me.lblDprSfExpl.Text = resources.GetString("lblDprSfExpl.Text")
        '
        'tabDs2Sf
        '
        Me.tabDs2Sf.BackColor = System.Drawing.SystemColors.Control
        Me.tabDs2Sf.Controls.Add(Me.grpDprSf2)
        Me.tabDs2Sf.Location = New System.Drawing.Point(4, 22)
        Me.tabDs2Sf.Name = "tabDs2Sf"
        Me.tabDs2Sf.Size = New System.Drawing.Size(551, 236)
        Me.tabDs2Sf.TabIndex = 3
        Me.tabDs2Sf.Text = "DS Sandard - Sonderfälle (2)"
        '
        'grpDprSf2
        '
        Me.grpDprSf2.Controls.Add(Me.chkDprSfEltKiUns)
        Me.grpDprSf2.Controls.Add(Me.grpDprSfKind)
        Me.grpDprSf2.Controls.Add(Me.grpDprSfPers)
        Me.grpDprSf2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDprSf2.Location = New System.Drawing.Point(8, 8)
        Me.grpDprSf2.Name = "grpDprSf2"
        Me.grpDprSf2.Size = New System.Drawing.Size(532, 218)
        Me.grpDprSf2.TabIndex = 0
        Me.grpDprSf2.TabStop = False
        Me.grpDprSf2.Text = "Diese werden NACH Anwendung der gewählten Methode getestet"
        '
        'chkDprSfEltKiUns
        '
        Me.chkDprSfEltKiUns.AutoSize = True
        Me.chkDprSfEltKiUns.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfEltKiUns.Enabled = False
        Me.chkDprSfEltKiUns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfEltKiUns.Location = New System.Drawing.Point(22, 154)
        Me.chkDprSfEltKiUns.Name = "chkDprSfEltKiUns"
        Me.chkDprSfEltKiUns.Size = New System.Drawing.Size(417, 17)
        Me.chkDprSfEltKiUns.TabIndex = 29
        Me.chkDprSfEltKiUns.Text = "für Eltern/Kind Beziehung neben leiblicher auch unsichere Verbindung einbeziehen"
        Me.chkDprSfEltKiUns.UseVisualStyleBackColor = True
        '
        'grpDprSfKind
        '
        Me.grpDprSfKind.Controls.Add(Me.chkDprSfRemNoDE)
        Me.grpDprSfKind.Controls.Add(Me.chkDprSfRemPP)
        Me.grpDprSfKind.Controls.Add(Me.chkDprSfRemEltKi)
        Me.grpDprSfKind.Controls.Add(Me.chkDprSfRemKiElt)
        Me.grpDprSfKind.Enabled = False
        Me.grpDprSfKind.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDprSfKind.Location = New System.Drawing.Point(274, 16)
        Me.grpDprSfKind.Name = "grpDprSfKind"
        Me.grpDprSfKind.Size = New System.Drawing.Size(247, 130)
        Me.grpDprSfKind.TabIndex = 34
        Me.grpDprSfKind.TabStop = False
        Me.grpDprSfKind.Text = "Entferne Datenschutz für Person wenn ..."
        '
        'chkDprSfRemNoDE
        '
        Me.chkDprSfRemNoDE.AutoSize = True
        Me.chkDprSfRemNoDE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfRemNoDE.Location = New System.Drawing.Point(10, 105)
        Me.chkDprSfRemNoDE.Name = "chkDprSfRemNoDE"
        Me.chkDprSfRemNoDE.Size = New System.Drawing.Size(204, 17)
        Me.chkDprSfRemNoDE.TabIndex = 37
        Me.chkDprSfRemNoDE.Text = "Persohn ohne Datum und ohne Eltern"
        Me.chkDprSfRemNoDE.UseVisualStyleBackColor = True
        '
        'chkDprSfRemPP
        '
        Me.chkDprSfRemPP.AutoSize = True
        Me.chkDprSfRemPP.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfRemPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfRemPP.Location = New System.Drawing.Point(10, 45)
        Me.chkDprSfRemPP.Name = "chkDprSfRemPP"
        Me.chkDprSfRemPP.Size = New System.Drawing.Size(174, 30)
        Me.chkDprSfRemPP.TabIndex = 36
        Me.chkDprSfRemPP.Text = "Person ohne Datum, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aber P" & _
            "artner unter Datenschutz"
        Me.chkDprSfRemPP.UseVisualStyleBackColor = True
        '
        'chkDprSfRemEltKi
        '
        Me.chkDprSfRemEltKi.AutoSize = True
        Me.chkDprSfRemEltKi.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfRemEltKi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfRemEltKi.Location = New System.Drawing.Point(10, 75)
        Me.chkDprSfRemEltKi.Name = "chkDprSfRemEltKi"
        Me.chkDprSfRemEltKi.Size = New System.Drawing.Size(209, 30)
        Me.chkDprSfRemEltKi.TabIndex = 31
        Me.chkDprSfRemEltKi.Text = "Eltern mit Datum vor JJJJ.MM.TT ohne" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datenschu" & _
            "tz und Kind ohne Datum"
        Me.chkDprSfRemEltKi.UseVisualStyleBackColor = True
        '
        'chkDprSfRemKiElt
        '
        Me.chkDprSfRemKiElt.AutoSize = True
        Me.chkDprSfRemKiElt.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfRemKiElt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfRemKiElt.Location = New System.Drawing.Point(10, 16)
        Me.chkDprSfRemKiElt.Name = "chkDprSfRemKiElt"
        Me.chkDprSfRemKiElt.Size = New System.Drawing.Size(203, 30)
        Me.chkDprSfRemKiElt.TabIndex = 31
        Me.chkDprSfRemKiElt.Text = "Kind mit Datum vor JJJJ.MM.TT ohne" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datenschutz und" & _
            " Elter ohne Datum"
        Me.chkDprSfRemKiElt.UseVisualStyleBackColor = True
        '
        'grpDprSfPers
        '
        Me.grpDprSfPers.Controls.Add(Me.chkDprSfPaddP)
        Me.grpDprSfPers.Controls.Add(Me.chkDprSfAddEltKi)
        Me.grpDprSfPers.Controls.Add(Me.chkDprSfAddNoDate)
        Me.grpDprSfPers.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDprSfPers.Location = New System.Drawing.Point(10, 16)
        Me.grpDprSfPers.Name = "grpDprSfPers"
        Me.grpDprSfPers.Size = New System.Drawing.Size(254, 130)
        Me.grpDprSfPers.TabIndex = 0
        Me.grpDprSfPers.TabStop = False
        Me.grpDprSfPers.Text = "Setze Datenschutz für Person wenn ..."
        '
        'chkDprSfPaddP
        '
        Me.chkDprSfPaddP.AutoSize = True
        Me.chkDprSfPaddP.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfPaddP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfPaddP.Location = New System.Drawing.Point(12, 45)
        Me.chkDprSfPaddP.Name = "chkDprSfPaddP"
        Me.chkDprSfPaddP.Size = New System.Drawing.Size(174, 30)
        Me.chkDprSfPaddP.TabIndex = 35
        Me.chkDprSfPaddP.Text = "Person ohne Datum, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aber P" & _
            "artner unter Datenschutz"
        Me.chkDprSfPaddP.UseVisualStyleBackColor = True
        '
        'chkDprSfAddEltKi
        '
        Me.chkDprSfAddEltKi.AutoSize = True
        Me.chkDprSfAddEltKi.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfAddEltKi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfAddEltKi.Location = New System.Drawing.Point(12, 16)
        Me.chkDprSfAddEltKi.Name = "chkDprSfAddEltKi"
        Me.chkDprSfAddEltKi.Size = New System.Drawing.Size(167, 30)
        Me.chkDprSfAddEltKi.TabIndex = 25
        Me.chkDprSfAddEltKi.Text = "Kind ohne Datum, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aber Elte" & _
            "rn unter Datenschutz"
        Me.chkDprSfAddEltKi.UseVisualStyleBackColor = True
        '
        'chkDprSfAddNoDate
        '
        Me.chkDprSfAddNoDate.AutoSize = True
        Me.chkDprSfAddNoDate.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDprSfAddNoDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDprSfAddNoDate.Location = New System.Drawing.Point(12, 75)
        Me.chkDprSfAddNoDate.Name = "chkDprSfAddNoDate"
        Me.chkDprSfAddNoDate.Size = New System.Drawing.Size(231, 17)
        Me.chkDprSfAddNoDate.TabIndex = 24
        Me.chkDprSfAddNoDate.Text = "kein Datum bekannt für Geburt, Tod, Heirat"
        Me.chkDprSfAddNoDate.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'tabDs2
        '
        Me.tabDs2.BackColor = System.Drawing.SystemColors.Control
        Me.tabDs2.Controls.Add(Me.pnlDsSp)
        Me.tabDs2.Controls.Add(Me.chkDsIndi)
        Me.tabDs2.Location = New System.Drawing.Point(4, 22)
        Me.tabDs2.Name = "tabDs2"
        Me.tabDs2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDs2.Size = New System.Drawing.Size(551, 236)
        Me.tabDs2.TabIndex = 1
        Me.tabDs2.Text = "DS Spezial"
        '
        'pnlDsSp
        '
        Me.pnlDsSp.Controls.Add(Me.grpDsSpCod)
        Me.pnlDsSp.Controls.Add(Me.grpDsSp)
        Me.pnlDsSp.Enabled = False
        Me.pnlDsSp.Location = New System.Drawing.Point(2, 22)
        Me.pnlDsSp.Name = "pnlDsSp"
        Me.pnlDsSp.Size = New System.Drawing.Size(548, 180)
        Me.pnlDsSp.TabIndex = 93
        '
        'grpDsSpCod
        '
        Me.grpDsSpCod.Controls.Add(Me.lblDsSpCod4)
        Me.grpDsSpCod.Controls.Add(Me.lblDsSpCod)
        Me.grpDsSpCod.Controls.Add(Me.lblDsSpCod3)
        Me.grpDsSpCod.Controls.Add(Me.lblDsSpCod1)
        Me.grpDsSpCod.Controls.Add(Me.lblDsSpCod2)
        Me.grpDsSpCod.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSpCod.Location = New System.Drawing.Point(4, 98)
        Me.grpDsSpCod.Name = "grpDsSpCod"
        Me.grpDsSpCod.Size = New System.Drawing.Size(538, 74)
        Me.grpDsSpCod.TabIndex = 2
        Me.grpDsSpCod.TabStop = False
        Me.grpDsSpCod.Text = "Codewert ""x"" zur Ausgabe Steuerung"
        '
        'lblDsSpCod4
        '
        Me.lblDsSpCod4.AutoSize = True
        Me.lblDsSpCod4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpCod4.Location = New System.Drawing.Point(24, 55)
        Me.lblDsSpCod4.Name = "lblDsSpCod4"
        Me.lblDsSpCod4.Size = New System.Drawing.Size(132, 13)
        Me.lblDsSpCod4.TabIndex = 61
        Me.lblDsSpCod4.Text = "Unterdrückung der Person"
        '
        'lblDsSpCod
        '
        Me.lblDsSpCod.AutoSize = True
        Me.lblDsSpCod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpCod.Location = New System.Drawing.Point(8, 16)
        Me.lblDsSpCod.Name = "lblDsSpCod"
        Me.lblDsSpCod.Size = New System.Drawing.Size(16, 52)
        Me.lblDsSpCod.TabIndex = 5
        Me.lblDsSpCod.Text = "1:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4:"
        '
        'lblDsSpCod3
        '
        Me.lblDsSpCod3.AutoSize = True
        Me.lblDsSpCod3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpCod3.Location = New System.Drawing.Point(24, 42)
        Me.lblDsSpCod3.Name = "lblDsSpCod3"
        Me.lblDsSpCod3.Size = New System.Drawing.Size(292, 13)
        Me.lblDsSpCod3.TabIndex = MaxGen
        Me.lblDsSpCod3.Text = "Anonym - nur Name ""bekannt"" + Geschlecht + ob gestorben"
        '
        'lblDsSpCod1
        '
        Me.lblDsSpCod1.AutoSize = True
        Me.lblDsSpCod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpCod1.Location = New System.Drawing.Point(24, 16)
        Me.lblDsSpCod1.Name = "lblDsSpCod1"
        Me.lblDsSpCod1.Size = New System.Drawing.Size(209, 13)
        Me.lblDsSpCod1.TabIndex = 58
        Me.lblDsSpCod1.Text = "ohne Einschränkung - Freigabe aller Daten"
        '
        'lblDsSpCod2
        '
        Me.lblDsSpCod2.AutoSize = True
        Me.lblDsSpCod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpCod2.Location = New System.Drawing.Point(24, 29)
        Me.lblDsSpCod2.Name = "lblDsSpCod2"
        Me.lblDsSpCod2.Size = New System.Drawing.Size(369, 13)
        Me.lblDsSpCod2.TabIndex = 59
        Me.lblDsSpCod2.Text = "Reduziert - Vorname 1. Buchst., Nachname, Geschlecht, Jahreszahl für *~+="
        '
        'grpDsSp
        '
        Me.grpDsSp.Controls.Add(Me.lblDsSpec1)
        Me.grpDsSp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSp.Location = New System.Drawing.Point(4, 4)
        Me.grpDsSp.Name = "grpDsSp"
        Me.grpDsSp.Size = New System.Drawing.Size(538, 90)
        Me.grpDsSp.TabIndex = 58
        Me.grpDsSp.TabStop = False
        Me.grpDsSp.Text = "Datenschutz Spezial"
        '
        'lblDsSpec1
        '
        Me.lblDsSpec1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSpec1.Location = New System.Drawing.Point(6, 16)
        Me.lblDsSpec1.Name = "lblDsSpec1"
        Me.lblDsSpec1.Size = New System.Drawing.Size(530, 68)
        Me.lblDsSpec1.TabIndex = 68
        Me.lblDsSpec1.Text = resources.GetString("lblDsSpec1.Text")
        '
        'chkDsIndi
        '
        Me.chkDsIndi.AutoSize = True
        Me.chkDsIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDsIndi.Location = New System.Drawing.Point(10, 6)
        Me.chkDsIndi.Name = "chkDsIndi"
        Me.chkDsIndi.Size = New System.Drawing.Size(295, 17)
        Me.chkDsIndi.TabIndex = 92
        Me.chkDsIndi.Text = "Datenschutz Spezial (nur in Verbindung mit Standard DS)"
        '
        'cmdFooter
        '
        Me.cmdFooter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFooter.Location = New System.Drawing.Point(0, 235)
        Me.cmdFooter.Name = "cmdFooter"
        Me.cmdFooter.Size = New System.Drawing.Size(92, 24)
        Me.cmdFooter.TabIndex = 84
        Me.cmdFooter.Text = "&Fusszeile"
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 400
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 100
        Me.ToolTip2.ReshowDelay = 80
        '
        'cmdSet
        '
        Me.cmdSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSet.Location = New System.Drawing.Point(176, 531)
        Me.cmdSet.Name = "cmdSet"
        Me.cmdSet.Size = New System.Drawing.Size(79, 22)
        Me.cmdSet.TabIndex = 86
        Me.cmdSet.Text = "&Einstellungen"
        '
        'cmdIdxList
        '
        Me.cmdIdxList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdIdxList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIdxList.Location = New System.Drawing.Point(0, 179)
        Me.cmdIdxList.Name = "cmdIdxList"
        Me.cmdIdxList.Size = New System.Drawing.Size(92, 24)
        Me.cmdIdxList.TabIndex = NoLic4
        Me.cmdIdxList.Text = "Deckblatt"
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.cmdIdxList)
        Me.pnlRight.Controls.Add(Me.cmdFooter)
        Me.pnlRight.Controls.Add(Me.cmdOrtAusw)
        Me.pnlRight.Controls.Add(Me.cmdStat)
        Me.pnlRight.Controls.Add(Me.cmdNam)
        Me.pnlRight.Controls.Add(Me.cmdPreface)
        Me.pnlRight.Controls.Add(Me.cmdPersAusw)
        Me.pnlRight.Controls.Add(Me.cmdDatenfelder)
        Me.pnlRight.Location = New System.Drawing.Point(586, 208)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(93, 260)
        Me.pnlRight.TabIndex = 88
        '
        'cmdStat
        '
        Me.cmdStat.Location = New System.Drawing.Point(0, 116)
        Me.cmdStat.Name = "cmdStat"
        Me.cmdStat.Size = New System.Drawing.Size(92, 24)
        Me.cmdStat.TabIndex = 8
        Me.cmdStat.Text = "Statistiken"
        '
        'pnlBottom
        '
        Me.pnlBottom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBottom.Controls.Add(Me.cmdBrowser)
        Me.pnlBottom.Controls.Add(Me.cmdAusgabeErstell)
        Me.pnlBottom.Location = New System.Drawing.Point(319, 529)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(249, 26)
        Me.pnlBottom.TabIndex = 0
        '
        'ToolTip3
        '
        Me.ToolTip3.AutomaticDelay = 400
        Me.ToolTip3.AutoPopDelay = 20000
        Me.ToolTip3.InitialDelay = 100
        Me.ToolTip3.ReshowDelay = 80
        '
        'cmdHilfe2
        '
        Me.cmdHilfe2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe2.Image = My.Resources.Resources.qm_help_bl
        Me.cmdHilfe2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHilfe2.Location = New System.Drawing.Point(70, 530)
        Me.cmdHilfe2.Name = "cmdHilfe2"
        Me.cmdHilfe2.Size = New System.Drawing.Size(44, 24)
        Me.cmdHilfe2.TabIndex = 87
        Me.cmdHilfe2.Text = "Det"
        Me.cmdHilfe2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.Image = My.Resources.Resources.home_16
        Me.cmdHome.Location = New System.Drawing.Point(128, 530)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 24)
        Me.cmdHome.TabIndex = 85
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe.Image = My.Resources.Resources.qm_help_gy
        Me.cmdHilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHilfe.Location = New System.Drawing.Point(19, 530)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(44, 24)
        Me.cmdHilfe.TabIndex = 13
        Me.cmdHilfe.Text = "Bas"
        Me.cmdHilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDprSfDeat
        '
        Me.lblDprSfDeat.AutoSize = True
        Me.lblDprSfDeat.Enabled = False
        Me.lblDprSfDeat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDprSfDeat.Location = New System.Drawing.Point(28, 36)
        Me.lblDprSfDeat.Name = "lblDprSfDeat"
        Me.lblDprSfDeat.Size = New System.Drawing.Size(469, 13)
        Me.lblDprSfDeat.TabIndex = 1
        Me.lblDprSfDeat.Text = "Hierzu stehen im nächsten Reiter weitere Optionen unter ""Entferne Datenschutz für" & _
            " Person wenn"""
        '
        'OFB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdEnde
        Me.ClientSize = New System.Drawing.Size(694, 591)
        Me.Controls.Add(Me.cmdSet)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.cmdHilfe2)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.cmdEnde)
        Me.Controls.Add(Me.grpAusgabe)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.grpDataDatei)
        Me.Controls.Add(Me.grpOfdDatei)
        Me.Controls.Add(Me.cmdHilfe)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.stsPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(710, 630)
        Me.Name = sApp
        Me.Text = "Ortsfamilienbuch"
        Me.stsPanel.ResumeLayout(False)
        Me.stsPanel.PerformLayout()
        Me.grpAusgabe.ResumeLayout(False)
        Me.grpAusgabe.PerformLayout()
        Me.pnlEdInSd.ResumeLayout(False)
        Me.pnlEdInSd.PerformLayout()
        Me.pnlEdInSdDat.ResumeLayout(False)
        Me.pnlEdInSdDat.PerformLayout()
        CType(Me.nudEdInSd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSdEd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWord.ResumeLayout(False)
        Me.pnlWord.PerformLayout()
        Me.grpDokumente.ResumeLayout(False)
        Me.grpDokumente.PerformLayout()
        Me.grpFontHochFuss.ResumeLayout(False)
        Me.pnlDokAktual.ResumeLayout(False)
        Me.pnlDokAktual.PerformLayout()
        CType(Me.nudOrtLst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDatLst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNnLst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPerLst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDataDatei.ResumeLayout(False)
        Me.grpDataDatei.PerformLayout()
        Me.grpOfdDatei.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tabGenDef.ResumeLayout(False)
        Me.tabGenDef.PerformLayout()
        Me.pnlNameFont.ResumeLayout(False)
        Me.pnlNameFont.PerformLayout()
        CType(Me.nudNameFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSupEinDatTF.ResumeLayout(False)
        Me.pnlSupEinDatTF.PerformLayout()
        Me.tabVzList.ResumeLayout(False)
        Me.tabVzl.ResumeLayout(False)
        Me.tabVzlList1.ResumeLayout(False)
        Me.tabVzlList2.ResumeLayout(False)
        Me.grpVzlExclOrt.ResumeLayout(False)
        Me.grpVzlExclOrt.PerformLayout()
        Me.grpVzlZuWe.ResumeLayout(False)
        Me.grpVzlZuWe.PerformLayout()
        Me.grpVzAddInfo.ResumeLayout(False)
        Me.grpVzAddInfo.PerformLayout()
        CType(Me.nudJaTaPlac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOrtPlac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVzlList23.ResumeLayout(False)
        Me.grpAddSelect.ResumeLayout(False)
        Me.grpAddSelect.PerformLayout()
        Me.grpAktual.ResumeLayout(False)
        Me.grpAktual.PerformLayout()
        Me.grpNachName.ResumeLayout(False)
        Me.grpNachName.PerformLayout()
        Me.grpJaTaEvent.ResumeLayout(False)
        Me.grpJaTaEvent.PerformLayout()
        Me.grpVzTzMult.ResumeLayout(False)
        Me.pnlVzTzOcc.ResumeLayout(False)
        Me.pnlVzTzOcc.PerformLayout()
        Me.pnlVzTzOrt.ResumeLayout(False)
        Me.pnlVzTzOrt.PerformLayout()
        Me.grpVzSepName.ResumeLayout(False)
        Me.grpVzSepName.PerformLayout()
        Me.pnlSepNn.ResumeLayout(False)
        Me.pnlSepNn.PerformLayout()
        Me.pnlSepVn.ResumeLayout(False)
        Me.pnlSepVn.PerformLayout()
        Me.tabVzlList3.ResumeLayout(False)
        Me.grpJaTaSort.ResumeLayout(False)
        Me.grpVzSortNRSL.ResumeLayout(False)
        Me.pnlVzSortS.ResumeLayout(False)
        Me.pnlVzSortS.PerformLayout()
        Me.pnlVzSortR.ResumeLayout(False)
        Me.pnlVzSortR.PerformLayout()
        Me.pnlVzSortL.ResumeLayout(False)
        Me.pnlVzSortL.PerformLayout()
        Me.pnlVzSortN.ResumeLayout(False)
        Me.pnlVzSortN.PerformLayout()
        Me.grpPhonNN.ResumeLayout(False)
        Me.grpPhonNN.PerformLayout()
        Me.grpVzSort.ResumeLayout(False)
        Me.grpVzSort.PerformLayout()
        Me.tabVzlList4.ResumeLayout(False)
        Me.grpVzCols.ResumeLayout(False)
        Me.grpVzCols.PerformLayout()
        Me.pnlDarst.ResumeLayout(False)
        Me.pnlDarst.PerformLayout()
        Me.pnlDarstDk.ResumeLayout(False)
        Me.pnlDarstDk.PerformLayout()
        Me.pnlDarstLut.ResumeLayout(False)
        Me.pnlDarstLut.PerformLayout()
        CType(Me.nudLutVorNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLutNachNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLutOccm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLutOrtNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLutCaum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLutVorN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLutNachN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLutOcc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLutOrtN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLutCau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHori.ResumeLayout(False)
        Me.pnlHori.PerformLayout()
        CType(Me.nudPerLnk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVnLnk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNnLnk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCauLnk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOrtLnk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOccLnk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDatLnk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPerTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVnTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNnTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCauTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOrtTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOccTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDatTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVnLst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCauLst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOccLst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVzlList5.ResumeLayout(False)
        Me.grpVzFormGrp.ResumeLayout(False)
        Me.grpVzFormGrp.PerformLayout()
        Me.pnlModDetaPrt.ResumeLayout(False)
        Me.pnlModDetaPrt.PerformLayout()
        CType(Me.nudModColTxtLnk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudModColNnam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPersAll.ResumeLayout(False)
        Me.grpVzBrakPO.ResumeLayout(False)
        Me.grpVzBrakPO.PerformLayout()
        Me.pnlEliTxtKlamCD.ResumeLayout(False)
        Me.pnlEliTxtKlamCD.PerformLayout()
        Me.pnlEliTxtKlamPO.ResumeLayout(False)
        Me.pnlEliTxtKlamPO.PerformLayout()
        Me.grpVzForm.ResumeLayout(False)
        Me.grpVzForm.PerformLayout()
        CType(Me.nudVlFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSpChar.ResumeLayout(False)
        Me.grpUnknParShip.ResumeLayout(False)
        Me.grpUnknParShip.PerformLayout()
        Me.pnlUnknParShip.ResumeLayout(False)
        Me.pnlUnknParShip.PerformLayout()
        Me.grpDiaDef.ResumeLayout(False)
        Me.grpDiaDef.PerformLayout()
        Me.pnlDiaDef1.ResumeLayout(False)
        Me.pnlDiaDef1.PerformLayout()
        Me.pnlDiaDef2.ResumeLayout(False)
        Me.pnlDiaDef2.PerformLayout()
        Me.grpEliSoZei.ResumeLayout(False)
        Me.grpEliSoZei.PerformLayout()
        Me.pnlEli2.ResumeLayout(False)
        Me.pnlEli2.PerformLayout()
        Me.pnlEli1.ResumeLayout(False)
        Me.pnlEli1.PerformLayout()
        Me.tabDs.ResumeLayout(False)
        Me.tabDatenschutz.ResumeLayout(False)
        Me.tabDs1.ResumeLayout(False)
        Me.tabDs1.PerformLayout()
        Me.pnlDprList.ResumeLayout(False)
        Me.pnlDprList.PerformLayout()
        Me.grpDsOption.ResumeLayout(False)
        Me.grpDsOption.PerformLayout()
        Me.grpDsMethode.ResumeLayout(False)
        Me.grpDsMethode.PerformLayout()
        Me.grpDsJahre.ResumeLayout(False)
        Me.grpDsJahre.PerformLayout()
        CType(Me.nudHeirat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGeburt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDs1Sf.ResumeLayout(False)
        Me.tabDs1Sf.PerformLayout()
        Me.grpDprSf1.ResumeLayout(False)
        Me.grpDprSfEven.ResumeLayout(False)
        Me.grpDprSfEven.PerformLayout()
        Me.grpDprSfAft.ResumeLayout(False)
        Me.grpDprSfAft.PerformLayout()
        Me.tabDs2Sf.ResumeLayout(False)
        Me.grpDprSf2.ResumeLayout(False)
        Me.grpDprSf2.PerformLayout()
        Me.grpDprSfKind.ResumeLayout(False)
        Me.grpDprSfKind.PerformLayout()
        Me.grpDprSfPers.ResumeLayout(False)
        Me.grpDprSfPers.PerformLayout()
        Me.tabDs2.ResumeLayout(False)
        Me.tabDs2.PerformLayout()
        Me.pnlDsSp.ResumeLayout(False)
        Me.grpDsSpCod.ResumeLayout(False)
        Me.grpDsSpCod.PerformLayout()
        Me.grpDsSp.ResumeLayout(False)
        Me.pnlRight.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
