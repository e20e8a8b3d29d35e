Partial Class GedDef
    Inherits System.Windows.Forms.Form

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedDef))
        Me.tabContGed = New System.Windows.Forms.TabControl()
        Me.tabGedcom = New System.Windows.Forms.TabPage()
        Me.lblGedRmrk0 = New System.Windows.Forms.Label()
        Me.lblGedRmrk = New System.Windows.Forms.Label()
        Me.grpSpecDef = New System.Windows.Forms.GroupBox()
        Me.chkSpecKiEl = New System.Windows.Forms.CheckBox()
        Me.chkSpecDsI = New System.Windows.Forms.CheckBox()
        Me.chkSpecOccu = New System.Windows.Forms.CheckBox()
        Me.lblGedRmrk1 = New System.Windows.Forms.Label()
        Me.chkSpecRela = New System.Windows.Forms.CheckBox()
        Me.chkSpecMarNam = New System.Windows.Forms.CheckBox()
        Me.chkSpecBueOrt = New System.Windows.Forms.CheckBox()
        Me.chkSpecLivLoc = New System.Windows.Forms.CheckBox()
        Me.grpChr = New System.Windows.Forms.GroupBox()
        Me.rdbChrBapm = New System.Windows.Forms.RadioButton()
        Me.lblChrExpl = New System.Windows.Forms.Label()
        Me.rdbBapm = New System.Windows.Forms.RadioButton()
        Me.rdbChr = New System.Windows.Forms.RadioButton()
        Me.tabLiv = New System.Windows.Forms.TabPage()
        Me.grpLebOrt3 = New System.Windows.Forms.GroupBox()
        Me.txtLebOrt3 = New System.Windows.Forms.TextBox()
        Me.lblLebOrt31 = New System.Windows.Forms.Label()
        Me.lstLebOrt3 = New System.Windows.Forms.ListBox()
        Me.grpLebOrt4 = New System.Windows.Forms.GroupBox()
        Me.txtLebOrt4 = New System.Windows.Forms.TextBox()
        Me.lblLebOrt41 = New System.Windows.Forms.Label()
        Me.lstLebOrt4 = New System.Windows.Forms.ListBox()
        Me.lblLebOrtRmrk = New System.Windows.Forms.Label()
        Me.grpLebOrt5 = New System.Windows.Forms.GroupBox()
        Me.txtLebOrt5 = New System.Windows.Forms.TextBox()
        Me.lblLebOrt51 = New System.Windows.Forms.Label()
        Me.lstLebOrt5 = New System.Windows.Forms.ListBox()
        Me.grpLebOrtMeth = New System.Windows.Forms.GroupBox()
        Me.rdbLebOrt2 = New System.Windows.Forms.RadioButton()
        Me.rdbLebOrt5 = New System.Windows.Forms.RadioButton()
        Me.rdbLebOrt4 = New System.Windows.Forms.RadioButton()
        Me.rdbLebOrt6 = New System.Windows.Forms.RadioButton()
        Me.rdbLebOrt3 = New System.Windows.Forms.RadioButton()
        Me.rdbLebOrt1 = New System.Windows.Forms.RadioButton()
        Me.grpLebOrt2 = New System.Windows.Forms.GroupBox()
        Me.lblLebOrt21 = New System.Windows.Forms.Label()
        Me.txtLebOrt2 = New System.Windows.Forms.TextBox()
        Me.lstLebOrt2 = New System.Windows.Forms.ListBox()
        Me.grpLebOrt1 = New System.Windows.Forms.GroupBox()
        Me.lblLebOrt12 = New System.Windows.Forms.Label()
        Me.lblLebOrt11 = New System.Windows.Forms.Label()
        Me.txtLebOrt1 = New System.Windows.Forms.TextBox()
        Me.lstLebOrt1 = New System.Windows.Forms.ListBox()
        Me.grpLebOrt6 = New System.Windows.Forms.GroupBox()
        Me.lstLebOrt6 = New System.Windows.Forms.ListBox()
        Me.tabCit = New System.Windows.Forms.TabPage()
        Me.lblBueOrtRmrk = New System.Windows.Forms.Label()
        Me.grpBueOrtMeth = New System.Windows.Forms.GroupBox()
        Me.rdbBueOrt4 = New System.Windows.Forms.RadioButton()
        Me.rdbBueOrt5 = New System.Windows.Forms.RadioButton()
        Me.rdbBueOrt2 = New System.Windows.Forms.RadioButton()
        Me.rdbBueOrt3 = New System.Windows.Forms.RadioButton()
        Me.rdbBueOrt1 = New System.Windows.Forms.RadioButton()
        Me.grpBueOrt5 = New System.Windows.Forms.GroupBox()
        Me.txtBueOrt5 = New System.Windows.Forms.TextBox()
        Me.lblBueOrt51 = New System.Windows.Forms.Label()
        Me.lstBueOrt5 = New System.Windows.Forms.ListBox()
        Me.grpBueOrt3 = New System.Windows.Forms.GroupBox()
        Me.txtBueOrt3 = New System.Windows.Forms.TextBox()
        Me.lblBueOrt31 = New System.Windows.Forms.Label()
        Me.lstBueOrt3 = New System.Windows.Forms.ListBox()
        Me.grpBueOrt1 = New System.Windows.Forms.GroupBox()
        Me.lblBueOrt12 = New System.Windows.Forms.Label()
        Me.lblBueOrt11 = New System.Windows.Forms.Label()
        Me.txtBueOrt1 = New System.Windows.Forms.TextBox()
        Me.lstBueOrt1 = New System.Windows.Forms.ListBox()
        Me.grpBueOrt4 = New System.Windows.Forms.GroupBox()
        Me.txtBueOrt4 = New System.Windows.Forms.TextBox()
        Me.lblBueOrt41 = New System.Windows.Forms.Label()
        Me.lstBueOrt4 = New System.Windows.Forms.ListBox()
        Me.grpBueOrt2 = New System.Windows.Forms.GroupBox()
        Me.lblBueOrt21 = New System.Windows.Forms.Label()
        Me.txtBueOrt2 = New System.Windows.Forms.TextBox()
        Me.lstBueOrt2 = New System.Windows.Forms.ListBox()
        Me.tabAsso = New System.Windows.Forms.TabPage()
        Me.tabProfRela = New System.Windows.Forms.TabControl()
        Me.tabRelaAss = New System.Windows.Forms.TabPage()
        Me.pnlRel = New System.Windows.Forms.Panel()
        Me.lblRel1 = New System.Windows.Forms.Label()
        Me.grpRel5 = New System.Windows.Forms.GroupBox()
        Me.lstRel5 = New System.Windows.Forms.ListBox()
        Me.grpRel3 = New System.Windows.Forms.GroupBox()
        Me.lstRel3 = New System.Windows.Forms.ListBox()
        Me.grpRel1 = New System.Windows.Forms.GroupBox()
        Me.lstRel1 = New System.Windows.Forms.ListBox()
        Me.lblRmrkRel = New System.Windows.Forms.Label()
        Me.grpRel2 = New System.Windows.Forms.GroupBox()
        Me.lblRel22 = New System.Windows.Forms.Label()
        Me.lblRel21 = New System.Windows.Forms.Label()
        Me.txtRel2 = New System.Windows.Forms.TextBox()
        Me.lstRel2 = New System.Windows.Forms.ListBox()
        Me.grpRelTagMeth = New System.Windows.Forms.GroupBox()
        Me.chkRel5 = New System.Windows.Forms.CheckBox()
        Me.rdbRel2 = New System.Windows.Forms.RadioButton()
        Me.rdbRel3 = New System.Windows.Forms.RadioButton()
        Me.rdbRel1 = New System.Windows.Forms.RadioButton()
        Me.tabRelaKiEl2 = New System.Windows.Forms.TabPage()
        Me.pnlKiElBez = New System.Windows.Forms.Panel()
        Me.lblKiElBez1 = New System.Windows.Forms.Label()
        Me.grpKiElAdds = New System.Windows.Forms.GroupBox()
        Me.cmdElKiAdds = New System.Windows.Forms.Button()
        Me.txtKiElB = New System.Windows.Forms.TextBox()
        Me.lblKiElA2 = New System.Windows.Forms.Label()
        Me.lblKiElAdds = New System.Windows.Forms.Label()
        Me.txtKiElA = New System.Windows.Forms.TextBox()
        Me.lblKiElF2 = New System.Windows.Forms.Label()
        Me.txtKiElF = New System.Windows.Forms.TextBox()
        Me.lblKiElA1 = New System.Windows.Forms.Label()
        Me.txtKiElU = New System.Windows.Forms.TextBox()
        Me.lblKiElU1 = New System.Windows.Forms.Label()
        Me.lblKiElB2 = New System.Windows.Forms.Label()
        Me.lblKiElF1 = New System.Windows.Forms.Label()
        Me.lblKiElB1 = New System.Windows.Forms.Label()
        Me.lblKiElU2 = New System.Windows.Forms.Label()
        Me.grpKiElStrukt = New System.Windows.Forms.GroupBox()
        Me.lstKiElStrukt2 = New System.Windows.Forms.ListBox()
        Me.lstKiElStrukt1 = New System.Windows.Forms.ListBox()
        Me.grpKiElGrps = New System.Windows.Forms.GroupBox()
        Me.lblKiElBez2 = New System.Windows.Forms.Label()
        Me.tabOccu = New System.Windows.Forms.TabPage()
        Me.pnlOccu = New System.Windows.Forms.Panel()
        Me.lblOccuRmrk = New System.Windows.Forms.Label()
        Me.grpOccu2 = New System.Windows.Forms.GroupBox()
        Me.lstOccu2 = New System.Windows.Forms.ListBox()
        Me.grpOccu1 = New System.Windows.Forms.GroupBox()
        Me.txtOccu1 = New System.Windows.Forms.TextBox()
        Me.lblOccu1 = New System.Windows.Forms.Label()
        Me.lstOccu1 = New System.Windows.Forms.ListBox()
        Me.grpOccu3 = New System.Windows.Forms.GroupBox()
        Me.txtOccu3 = New System.Windows.Forms.TextBox()
        Me.lblOccu13 = New System.Windows.Forms.Label()
        Me.lstOccu3 = New System.Windows.Forms.ListBox()
        Me.grpOccuMeth = New System.Windows.Forms.GroupBox()
        Me.rdbOccu1 = New System.Windows.Forms.RadioButton()
        Me.rdbOccu3 = New System.Windows.Forms.RadioButton()
        Me.rdbOccu2 = New System.Windows.Forms.RadioButton()
        Me.tabFam = New System.Windows.Forms.TabPage()
        Me.pnlMarNam = New System.Windows.Forms.Panel()
        Me.chkHeirNamMis = New System.Windows.Forms.CheckBox()
        Me.lblFamNamRmrk = New System.Windows.Forms.Label()
        Me.grpHeirNam1 = New System.Windows.Forms.GroupBox()
        Me.lblHeirNam12 = New System.Windows.Forms.Label()
        Me.lblHeirNamTag11 = New System.Windows.Forms.Label()
        Me.txtHeirNam1 = New System.Windows.Forms.TextBox()
        Me.lstHeirNam1 = New System.Windows.Forms.ListBox()
        Me.grpHeirNam4 = New System.Windows.Forms.GroupBox()
        Me.txtHeirNam4 = New System.Windows.Forms.TextBox()
        Me.lblHeirNam14 = New System.Windows.Forms.Label()
        Me.lstHeirNam4 = New System.Windows.Forms.ListBox()
        Me.grpFamNamMeth = New System.Windows.Forms.GroupBox()
        Me.rdbHeirNam4 = New System.Windows.Forms.RadioButton()
        Me.rdbHeirNam3 = New System.Windows.Forms.RadioButton()
        Me.rdbHeirNam2 = New System.Windows.Forms.RadioButton()
        Me.rdbHeirNam1 = New System.Windows.Forms.RadioButton()
        Me.grpHeirNam2 = New System.Windows.Forms.GroupBox()
        Me.lblHeirNam22 = New System.Windows.Forms.Label()
        Me.lblHeirNam21 = New System.Windows.Forms.Label()
        Me.txtHeirNam2 = New System.Windows.Forms.TextBox()
        Me.lstHeirNam2 = New System.Windows.Forms.ListBox()
        Me.grpHeirNam3 = New System.Windows.Forms.GroupBox()
        Me.txtHeirNam3 = New System.Windows.Forms.TextBox()
        Me.lblHeirNam31 = New System.Windows.Forms.Label()
        Me.lstHeirNam3 = New System.Windows.Forms.ListBox()
        Me.tabDsI = New System.Windows.Forms.TabPage()
        Me.lblDsSpRmrk1 = New System.Windows.Forms.Label()
        Me.lblDsSpRmrk = New System.Windows.Forms.Label()
        Me.grpDsSpMeth = New System.Windows.Forms.GroupBox()
        Me.rdbDsSp4 = New System.Windows.Forms.RadioButton()
        Me.rdbDsSp3 = New System.Windows.Forms.RadioButton()
        Me.rdbDsSp2 = New System.Windows.Forms.RadioButton()
        Me.rdbDsSp1 = New System.Windows.Forms.RadioButton()
        Me.rdbDsSp5 = New System.Windows.Forms.RadioButton()
        Me.grpDsSp2 = New System.Windows.Forms.GroupBox()
        Me.txtDsSp2 = New System.Windows.Forms.TextBox()
        Me.lblDsSp2 = New System.Windows.Forms.Label()
        Me.lstDsSp2 = New System.Windows.Forms.ListBox()
        Me.grpDsSp4 = New System.Windows.Forms.GroupBox()
        Me.txtDsSp4 = New System.Windows.Forms.TextBox()
        Me.lblDsSp4 = New System.Windows.Forms.Label()
        Me.lstDsSp4 = New System.Windows.Forms.ListBox()
        Me.grpDsSp3 = New System.Windows.Forms.GroupBox()
        Me.txtDsSp3 = New System.Windows.Forms.TextBox()
        Me.lblDsS3 = New System.Windows.Forms.Label()
        Me.lstDsSp3 = New System.Windows.Forms.ListBox()
        Me.grpDsSp1 = New System.Windows.Forms.GroupBox()
        Me.lblDsSp12 = New System.Windows.Forms.Label()
        Me.lblDsSp11 = New System.Windows.Forms.Label()
        Me.txtDsSp1 = New System.Windows.Forms.TextBox()
        Me.lstDsSp1 = New System.Windows.Forms.ListBox()
        Me.grpDsSp5 = New System.Windows.Forms.GroupBox()
        Me.txtDsSp5 = New System.Windows.Forms.TextBox()
        Me.lblDsSp5 = New System.Windows.Forms.Label()
        Me.txtDsSp51 = New System.Windows.Forms.TextBox()
        Me.lstDsSp5 = New System.Windows.Forms.ListBox()
        Me.cmdDelDef = New System.Windows.Forms.Button()
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.cmdEditDef = New System.Windows.Forms.Button()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.grpGxpdDatei = New System.Windows.Forms.GroupBox()
        Me.txtGxpdDatei = New System.Windows.Forms.TextBox()
        Me.cmdGxpdSpeicher = New System.Windows.Forms.Button()
        Me.cmdGxpdLade = New System.Windows.Forms.Button()
        Me.cmdGxpdInit = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.lblMain = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabContGed.SuspendLayout()
        Me.tabGedcom.SuspendLayout()
        Me.grpSpecDef.SuspendLayout()
        Me.grpChr.SuspendLayout()
        Me.tabLiv.SuspendLayout()
        Me.grpLebOrt3.SuspendLayout()
        Me.grpLebOrt4.SuspendLayout()
        Me.grpLebOrt5.SuspendLayout()
        Me.grpLebOrtMeth.SuspendLayout()
        Me.grpLebOrt2.SuspendLayout()
        Me.grpLebOrt1.SuspendLayout()
        Me.grpLebOrt6.SuspendLayout()
        Me.tabCit.SuspendLayout()
        Me.grpBueOrtMeth.SuspendLayout()
        Me.grpBueOrt5.SuspendLayout()
        Me.grpBueOrt3.SuspendLayout()
        Me.grpBueOrt1.SuspendLayout()
        Me.grpBueOrt4.SuspendLayout()
        Me.grpBueOrt2.SuspendLayout()
        Me.tabAsso.SuspendLayout()
        Me.tabProfRela.SuspendLayout()
        Me.tabRelaAss.SuspendLayout()
        Me.pnlRel.SuspendLayout()
        Me.grpRel5.SuspendLayout()
        Me.grpRel3.SuspendLayout()
        Me.grpRel1.SuspendLayout()
        Me.grpRel2.SuspendLayout()
        Me.grpRelTagMeth.SuspendLayout()
        Me.tabRelaKiEl2.SuspendLayout()
        Me.pnlKiElBez.SuspendLayout()
        Me.grpKiElAdds.SuspendLayout()
        Me.grpKiElStrukt.SuspendLayout()
        Me.grpKiElGrps.SuspendLayout()
        Me.tabOccu.SuspendLayout()
        Me.pnlOccu.SuspendLayout()
        Me.grpOccu2.SuspendLayout()
        Me.grpOccu1.SuspendLayout()
        Me.grpOccu3.SuspendLayout()
        Me.grpOccuMeth.SuspendLayout()
        Me.tabFam.SuspendLayout()
        Me.pnlMarNam.SuspendLayout()
        Me.grpHeirNam1.SuspendLayout()
        Me.grpHeirNam4.SuspendLayout()
        Me.grpFamNamMeth.SuspendLayout()
        Me.grpHeirNam2.SuspendLayout()
        Me.grpHeirNam3.SuspendLayout()
        Me.tabDsI.SuspendLayout()
        Me.grpDsSpMeth.SuspendLayout()
        Me.grpDsSp2.SuspendLayout()
        Me.grpDsSp4.SuspendLayout()
        Me.grpDsSp3.SuspendLayout()
        Me.grpDsSp1.SuspendLayout()
        Me.grpDsSp5.SuspendLayout()
        Me.grpGxpdDatei.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabContGed
        '
        Me.tabContGed.Controls.Add(Me.tabGedcom)
        Me.tabContGed.Controls.Add(Me.tabLiv)
        Me.tabContGed.Controls.Add(Me.tabCit)
        Me.tabContGed.Controls.Add(Me.tabAsso)
        Me.tabContGed.Controls.Add(Me.tabOccu)
        Me.tabContGed.Controls.Add(Me.tabFam)
        Me.tabContGed.Controls.Add(Me.tabDsI)
        Me.tabContGed.Location = New System.Drawing.Point(9, 33)
        Me.tabContGed.Multiline = True
        Me.tabContGed.Name = "tabContGed"
        Me.tabContGed.SelectedIndex = 0
        Me.tabContGed.Size = New System.Drawing.Size(597, 346)
        Me.tabContGed.TabIndex = 1
        '
        'tabGedcom
        '
        Me.tabGedcom.BackColor = System.Drawing.SystemColors.Control
        Me.tabGedcom.Controls.Add(Me.lblGedRmrk0)
        Me.tabGedcom.Controls.Add(Me.lblGedRmrk)
        Me.tabGedcom.Controls.Add(Me.grpSpecDef)
        Me.tabGedcom.Controls.Add(Me.grpChr)
        Me.tabGedcom.Location = New System.Drawing.Point(4, 22)
        Me.tabGedcom.Name = "tabGedcom"
        Me.tabGedcom.Size = New System.Drawing.Size(589, 320)
        Me.tabGedcom.TabIndex = 4
        Me.tabGedcom.Text = "Gedcom"
        '
        'lblGedRmrk0
        '
        Me.lblGedRmrk0.AutoSize = True
        Me.lblGedRmrk0.Location = New System.Drawing.Point(12, 10)
        Me.lblGedRmrk0.Name = "lblGedRmrk0"
        Me.lblGedRmrk0.Size = New System.Drawing.Size(349, 13)
        Me.lblGedRmrk0.TabIndex = 6
        Me.lblGedRmrk0.Text = "Hier erfolgt die Auswahl der Datenfelder mit spezieller Gedcom Definition."
        '
        'lblGedRmrk
        '
        Me.lblGedRmrk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedRmrk.Location = New System.Drawing.Point(12, 30)
        Me.lblGedRmrk.Name = "lblGedRmrk"
        Me.lblGedRmrk.Size = New System.Drawing.Size(555, 56)
        Me.lblGedRmrk.TabIndex = 5
        Me.lblGedRmrk.Text = resources.GetString("lblGedRmrk.Text")
        '
        'grpSpecDef
        '
        Me.grpSpecDef.Controls.Add(Me.chkSpecKiEl)
        Me.grpSpecDef.Controls.Add(Me.chkSpecDsI)
        Me.grpSpecDef.Controls.Add(Me.chkSpecOccu)
        Me.grpSpecDef.Controls.Add(Me.lblGedRmrk1)
        Me.grpSpecDef.Controls.Add(Me.chkSpecRela)
        Me.grpSpecDef.Controls.Add(Me.chkSpecMarNam)
        Me.grpSpecDef.Controls.Add(Me.chkSpecBueOrt)
        Me.grpSpecDef.Controls.Add(Me.chkSpecLivLoc)
        Me.grpSpecDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSpecDef.Location = New System.Drawing.Point(10, 90)
        Me.grpSpecDef.Name = "grpSpecDef"
        Me.grpSpecDef.Size = New System.Drawing.Size(568, 102)
        Me.grpSpecDef.TabIndex = 0
        Me.grpSpecDef.TabStop = False
        Me.grpSpecDef.Text = "Spezielle GEDCOM Definitionen für"
        '
        'chkSpecKiEl
        '
        Me.chkSpecKiEl.AutoSize = True
        Me.chkSpecKiEl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecKiEl.Location = New System.Drawing.Point(138, 77)
        Me.chkSpecKiEl.Name = "chkSpecKiEl"
        Me.chkSpecKiEl.Size = New System.Drawing.Size(142, 17)
        Me.chkSpecKiEl.TabIndex = 27
        Me.chkSpecKiEl.Text = "Eltern-Kind Beziehungen"
        '
        'chkSpecDsI
        '
        Me.chkSpecDsI.AutoSize = True
        Me.chkSpecDsI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecDsI.Location = New System.Drawing.Point(413, 59)
        Me.chkSpecDsI.Name = "chkSpecDsI"
        Me.chkSpecDsI.Size = New System.Drawing.Size(120, 17)
        Me.chkSpecDsI.TabIndex = 5
        Me.chkSpecDsI.Text = "Datenschutz Individ"
        '
        'chkSpecOccu
        '
        Me.chkSpecOccu.AutoSize = True
        Me.chkSpecOccu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecOccu.Location = New System.Drawing.Point(301, 59)
        Me.chkSpecOccu.Name = "chkSpecOccu"
        Me.chkSpecOccu.Size = New System.Drawing.Size(51, 17)
        Me.chkSpecOccu.TabIndex = 0
        Me.chkSpecOccu.Text = "Beruf"
        '
        'lblGedRmrk1
        '
        Me.lblGedRmrk1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedRmrk1.Location = New System.Drawing.Point(8, 16)
        Me.lblGedRmrk1.Name = "lblGedRmrk1"
        Me.lblGedRmrk1.Size = New System.Drawing.Size(549, 40)
        Me.lblGedRmrk1.TabIndex = 26
        Me.lblGedRmrk1.Text = "Auswahl der Datenfelder " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mit spezieller " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "GEDCOM Definition"
        '
        'chkSpecRela
        '
        Me.chkSpecRela.AutoSize = True
        Me.chkSpecRela.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecRela.Location = New System.Drawing.Point(138, 59)
        Me.chkSpecRela.Name = "chkSpecRela"
        Me.chkSpecRela.Size = New System.Drawing.Size(88, 17)
        Me.chkSpecRela.TabIndex = 1
        Me.chkSpecRela.Text = "Beziehungen"
        '
        'chkSpecMarNam
        '
        Me.chkSpecMarNam.AutoSize = True
        Me.chkSpecMarNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecMarNam.Location = New System.Drawing.Point(301, 77)
        Me.chkSpecMarNam.Name = "chkSpecMarNam"
        Me.chkSpecMarNam.Size = New System.Drawing.Size(90, 17)
        Me.chkSpecMarNam.TabIndex = 3
        Me.chkSpecMarNam.Text = "Familienname"
        '
        'chkSpecBueOrt
        '
        Me.chkSpecBueOrt.AutoSize = True
        Me.chkSpecBueOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecBueOrt.Location = New System.Drawing.Point(8, 77)
        Me.chkSpecBueOrt.Name = "chkSpecBueOrt"
        Me.chkSpecBueOrt.Size = New System.Drawing.Size(71, 17)
        Me.chkSpecBueOrt.TabIndex = 2
        Me.chkSpecBueOrt.Text = "Heimatort"
        '
        'chkSpecLivLoc
        '
        Me.chkSpecLivLoc.AutoSize = True
        Me.chkSpecLivLoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecLivLoc.Location = New System.Drawing.Point(8, 59)
        Me.chkSpecLivLoc.Name = "chkSpecLivLoc"
        Me.chkSpecLivLoc.Size = New System.Drawing.Size(73, 17)
        Me.chkSpecLivLoc.TabIndex = 4
        Me.chkSpecLivLoc.Text = "Lebensort"
        '
        'grpChr
        '
        Me.grpChr.Controls.Add(Me.rdbChrBapm)
        Me.grpChr.Controls.Add(Me.lblChrExpl)
        Me.grpChr.Controls.Add(Me.rdbBapm)
        Me.grpChr.Controls.Add(Me.rdbChr)
        Me.grpChr.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpChr.Location = New System.Drawing.Point(10, 195)
        Me.grpChr.Name = "grpChr"
        Me.grpChr.Size = New System.Drawing.Size(250, 68)
        Me.grpChr.TabIndex = 2
        Me.grpChr.TabStop = False
        Me.grpChr.Text = "Taufe"
        '
        'rdbChrBapm
        '
        Me.rdbChrBapm.AutoSize = True
        Me.rdbChrBapm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbChrBapm.Location = New System.Drawing.Point(190, 44)
        Me.rdbChrBapm.Name = "rdbChrBapm"
        Me.rdbChrBapm.Size = New System.Drawing.Size(52, 17)
        Me.rdbChrBapm.TabIndex = 7
        Me.rdbChrBapm.TabStop = True
        Me.rdbChrBapm.Text = "Beide"
        Me.rdbChrBapm.UseVisualStyleBackColor = True
        '
        'lblChrExpl
        '
        Me.lblChrExpl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChrExpl.Location = New System.Drawing.Point(8, 16)
        Me.lblChrExpl.Name = "lblChrExpl"
        Me.lblChrExpl.Size = New System.Drawing.Size(238, 28)
        Me.lblChrExpl.TabIndex = 24
        Me.lblChrExpl.Text = "Auswahl des Tags zur Kennzeichnung der Taufe in GEDCOM Datei"
        '
        'rdbBapm
        '
        Me.rdbBapm.AutoSize = True
        Me.rdbBapm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbBapm.Location = New System.Drawing.Point(100, 44)
        Me.rdbBapm.Name = "rdbBapm"
        Me.rdbBapm.Size = New System.Drawing.Size(55, 17)
        Me.rdbBapm.TabIndex = 1
        Me.rdbBapm.Text = "BAPM"
        Me.rdbBapm.UseVisualStyleBackColor = True
        '
        'rdbChr
        '
        Me.rdbChr.AutoSize = True
        Me.rdbChr.Checked = True
        Me.rdbChr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbChr.Location = New System.Drawing.Point(16, 44)
        Me.rdbChr.Name = "rdbChr"
        Me.rdbChr.Size = New System.Drawing.Size(48, 17)
        Me.rdbChr.TabIndex = 0
        Me.rdbChr.TabStop = True
        Me.rdbChr.Text = "CHR"
        Me.rdbChr.UseVisualStyleBackColor = True
        '
        'tabLiv
        '
        Me.tabLiv.BackColor = System.Drawing.SystemColors.Control
        Me.tabLiv.Controls.Add(Me.grpLebOrt3)
        Me.tabLiv.Controls.Add(Me.grpLebOrt4)
        Me.tabLiv.Controls.Add(Me.lblLebOrtRmrk)
        Me.tabLiv.Controls.Add(Me.grpLebOrt5)
        Me.tabLiv.Controls.Add(Me.grpLebOrtMeth)
        Me.tabLiv.Controls.Add(Me.grpLebOrt2)
        Me.tabLiv.Controls.Add(Me.grpLebOrt1)
        Me.tabLiv.Controls.Add(Me.grpLebOrt6)
        Me.tabLiv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabLiv.Location = New System.Drawing.Point(4, 22)
        Me.tabLiv.Name = "tabLiv"
        Me.tabLiv.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLiv.Size = New System.Drawing.Size(589, 320)
        Me.tabLiv.TabIndex = 2
        Me.tabLiv.Text = "Lebens/Wohnort"
        '
        'grpLebOrt3
        '
        Me.grpLebOrt3.Controls.Add(Me.txtLebOrt3)
        Me.grpLebOrt3.Controls.Add(Me.lblLebOrt31)
        Me.grpLebOrt3.Controls.Add(Me.lstLebOrt3)
        Me.grpLebOrt3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLebOrt3.Location = New System.Drawing.Point(8, 92)
        Me.grpLebOrt3.Name = "grpLebOrt3"
        Me.grpLebOrt3.Size = New System.Drawing.Size(172, 80)
        Me.grpLebOrt3.TabIndex = 4
        Me.grpLebOrt3.TabStop = False
        Me.grpLebOrt3.Text = "Benutzer Merkmal 1"
        '
        'txtLebOrt3
        '
        Me.txtLebOrt3.Location = New System.Drawing.Point(53, 37)
        Me.txtLebOrt3.Name = "txtLebOrt3"
        Me.txtLebOrt3.Size = New System.Drawing.Size(92, 20)
        Me.txtLebOrt3.TabIndex = 0
        Me.txtLebOrt3.Text = "Lebensort"
        '
        'lblLebOrt31
        '
        Me.lblLebOrt31.AutoSize = True
        Me.lblLebOrt31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLebOrt31.Location = New System.Drawing.Point(8, 40)
        Me.lblLebOrt31.Name = "lblLebOrt31"
        Me.lblLebOrt31.Size = New System.Drawing.Size(45, 13)
        Me.lblLebOrt31.TabIndex = 10
        Me.lblLebOrt31.Text = "1 EVEN"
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
        Me.grpLebOrt4.Location = New System.Drawing.Point(190, 92)
        Me.grpLebOrt4.Name = "grpLebOrt4"
        Me.grpLebOrt4.Size = New System.Drawing.Size(172, 80)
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
        Me.lstLebOrt4.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN  xxx"})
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
        Me.lblLebOrtRmrk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLebOrtRmrk.Location = New System.Drawing.Point(8, 248)
        Me.lblLebOrtRmrk.Name = "lblLebOrtRmrk"
        Me.lblLebOrtRmrk.Size = New System.Drawing.Size(459, 13)
        Me.lblLebOrtRmrk.TabIndex = 31
        Me.lblLebOrtRmrk.Text = "Bei gewählter Methode Benutzer Tags + Merkmale anpassen, wie in GEDCOM Datei verwe" & _
            "ndet"
        '
        'grpLebOrt5
        '
        Me.grpLebOrt5.Controls.Add(Me.txtLebOrt5)
        Me.grpLebOrt5.Controls.Add(Me.lblLebOrt51)
        Me.grpLebOrt5.Controls.Add(Me.lstLebOrt5)
        Me.grpLebOrt5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLebOrt5.Location = New System.Drawing.Point(372, 92)
        Me.grpLebOrt5.Name = "grpLebOrt5"
        Me.grpLebOrt5.Size = New System.Drawing.Size(172, 92)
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
        Me.lstLebOrt5.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN ", "", "", "2 PLAC  xxx"})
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
        Me.grpLebOrtMeth.Location = New System.Drawing.Point(8, 188)
        Me.grpLebOrtMeth.Name = "grpLebOrtMeth"
        Me.grpLebOrtMeth.Size = New System.Drawing.Size(536, 52)
        Me.grpLebOrtMeth.TabIndex = 0
        Me.grpLebOrtMeth.TabStop = False
        Me.grpLebOrtMeth.Text = "Wahl der Methode"
        '
        'rdbLebOrt2
        '
        Me.rdbLebOrt2.AutoSize = True
        Me.rdbLebOrt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt2.Location = New System.Drawing.Point(372, 14)
        Me.rdbLebOrt2.Name = "rdbLebOrt2"
        Me.rdbLebOrt2.Size = New System.Drawing.Size(135, 17)
        Me.rdbLebOrt2.TabIndex = 2
        Me.rdbLebOrt2.Text = "Benutzer Tag mit PLAC"
        '
        'rdbLebOrt5
        '
        Me.rdbLebOrt5.AutoSize = True
        Me.rdbLebOrt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt5.Location = New System.Drawing.Point(372, 30)
        Me.rdbLebOrt5.Name = "rdbLebOrt5"
        Me.rdbLebOrt5.Size = New System.Drawing.Size(74, 17)
        Me.rdbLebOrt5.TabIndex = 5
        Me.rdbLebOrt5.Text = "Merkmal 3"
        '
        'rdbLebOrt4
        '
        Me.rdbLebOrt4.AutoSize = True
        Me.rdbLebOrt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt4.Location = New System.Drawing.Point(190, 30)
        Me.rdbLebOrt4.Name = "rdbLebOrt4"
        Me.rdbLebOrt4.Size = New System.Drawing.Size(74, 17)
        Me.rdbLebOrt4.TabIndex = 4
        Me.rdbLebOrt4.Text = "Merkmal 2"
        '
        'rdbLebOrt6
        '
        Me.rdbLebOrt6.AutoSize = True
        Me.rdbLebOrt6.Checked = True
        Me.rdbLebOrt6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt6.Location = New System.Drawing.Point(8, 14)
        Me.rdbLebOrt6.Name = "rdbLebOrt6"
        Me.rdbLebOrt6.Size = New System.Drawing.Size(90, 17)
        Me.rdbLebOrt6.TabIndex = 0
        Me.rdbLebOrt6.TabStop = True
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
        Me.rdbLebOrt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLebOrt1.Location = New System.Drawing.Point(190, 14)
        Me.rdbLebOrt1.Name = "rdbLebOrt1"
        Me.rdbLebOrt1.Size = New System.Drawing.Size(89, 17)
        Me.rdbLebOrt1.TabIndex = 1
        Me.rdbLebOrt1.Text = "Benutzer Tag"
        '
        'grpLebOrt2
        '
        Me.grpLebOrt2.Controls.Add(Me.lblLebOrt21)
        Me.grpLebOrt2.Controls.Add(Me.txtLebOrt2)
        Me.grpLebOrt2.Controls.Add(Me.lstLebOrt2)
        Me.grpLebOrt2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLebOrt2.Location = New System.Drawing.Point(372, 8)
        Me.grpLebOrt2.Name = "grpLebOrt2"
        Me.grpLebOrt2.Size = New System.Drawing.Size(172, 80)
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
        Me.txtLebOrt2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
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
        Me.grpLebOrt1.Location = New System.Drawing.Point(190, 8)
        Me.grpLebOrt1.Name = "grpLebOrt1"
        Me.grpLebOrt1.Size = New System.Drawing.Size(172, 80)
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
        Me.txtLebOrt1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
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
        Me.grpLebOrt6.Location = New System.Drawing.Point(8, 8)
        Me.grpLebOrt6.Name = "grpLebOrt6"
        Me.grpLebOrt6.Size = New System.Drawing.Size(172, 80)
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
        'tabCit
        '
        Me.tabCit.BackColor = System.Drawing.SystemColors.Control
        Me.tabCit.Controls.Add(Me.lblBueOrtRmrk)
        Me.tabCit.Controls.Add(Me.grpBueOrtMeth)
        Me.tabCit.Controls.Add(Me.grpBueOrt5)
        Me.tabCit.Controls.Add(Me.grpBueOrt3)
        Me.tabCit.Controls.Add(Me.grpBueOrt1)
        Me.tabCit.Controls.Add(Me.grpBueOrt4)
        Me.tabCit.Controls.Add(Me.grpBueOrt2)
        Me.tabCit.Location = New System.Drawing.Point(4, 22)
        Me.tabCit.Name = "tabCit"
        Me.tabCit.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCit.Size = New System.Drawing.Size(589, 320)
        Me.tabCit.TabIndex = 1
        Me.tabCit.Text = "Heimatort"
        '
        'lblBueOrtRmrk
        '
        Me.lblBueOrtRmrk.AutoSize = True
        Me.lblBueOrtRmrk.Location = New System.Drawing.Point(8, 248)
        Me.lblBueOrtRmrk.Name = "lblBueOrtRmrk"
        Me.lblBueOrtRmrk.Size = New System.Drawing.Size(459, 13)
        Me.lblBueOrtRmrk.TabIndex = 30
        Me.lblBueOrtRmrk.Text = "Bei gewählter Methode Benutzer Tags + Merkmale anpassen, wie in GEDCOM Datei verwe" & _
            "ndet"
        '
        'grpBueOrtMeth
        '
        Me.grpBueOrtMeth.Controls.Add(Me.rdbBueOrt4)
        Me.grpBueOrtMeth.Controls.Add(Me.rdbBueOrt5)
        Me.grpBueOrtMeth.Controls.Add(Me.rdbBueOrt2)
        Me.grpBueOrtMeth.Controls.Add(Me.rdbBueOrt3)
        Me.grpBueOrtMeth.Controls.Add(Me.rdbBueOrt1)
        Me.grpBueOrtMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBueOrtMeth.Location = New System.Drawing.Point(8, 188)
        Me.grpBueOrtMeth.Name = "grpBueOrtMeth"
        Me.grpBueOrtMeth.Size = New System.Drawing.Size(536, 52)
        Me.grpBueOrtMeth.TabIndex = 0
        Me.grpBueOrtMeth.TabStop = False
        Me.grpBueOrtMeth.Text = "Wahl der Methode"
        '
        'rdbBueOrt4
        '
        Me.rdbBueOrt4.AutoSize = True
        Me.rdbBueOrt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbBueOrt4.Location = New System.Drawing.Point(190, 30)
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
        Me.rdbBueOrt5.Location = New System.Drawing.Point(372, 30)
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
        Me.rdbBueOrt2.Location = New System.Drawing.Point(372, 14)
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
        Me.rdbBueOrt1.Location = New System.Drawing.Point(190, 14)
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
        Me.grpBueOrt5.Location = New System.Drawing.Point(372, 92)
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
        Me.lstBueOrt5.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN ", "", "", "2 PLAC  xxx"})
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
        Me.grpBueOrt3.Location = New System.Drawing.Point(8, 92)
        Me.grpBueOrt3.Name = "grpBueOrt3"
        Me.grpBueOrt3.Size = New System.Drawing.Size(172, 80)
        Me.grpBueOrt3.TabIndex = 3
        Me.grpBueOrt3.TabStop = False
        Me.grpBueOrt3.Text = "Benutzer Merkmal 1"
        '
        'txtBueOrt3
        '
        Me.txtBueOrt3.Location = New System.Drawing.Point(54, 37)
        Me.txtBueOrt3.Name = "txtBueOrt3"
        Me.txtBueOrt3.Size = New System.Drawing.Size(94, 20)
        Me.txtBueOrt3.TabIndex = 0
        Me.txtBueOrt3.Text = "Heimatort"
        '
        'lblBueOrt31
        '
        Me.lblBueOrt31.AutoSize = True
        Me.lblBueOrt31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBueOrt31.Location = New System.Drawing.Point(8, 40)
        Me.lblBueOrt31.Name = "lblBueOrt31"
        Me.lblBueOrt31.Size = New System.Drawing.Size(45, 13)
        Me.lblBueOrt31.TabIndex = 10
        Me.lblBueOrt31.Text = "1 EVEN"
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
        Me.grpBueOrt1.Location = New System.Drawing.Point(190, 8)
        Me.grpBueOrt1.Name = "grpBueOrt1"
        Me.grpBueOrt1.Size = New System.Drawing.Size(172, 80)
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
        Me.txtBueOrt1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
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
        Me.grpBueOrt4.Location = New System.Drawing.Point(190, 92)
        Me.grpBueOrt4.Name = "grpBueOrt4"
        Me.grpBueOrt4.Size = New System.Drawing.Size(172, 80)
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
        Me.lstBueOrt4.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN  xxx"})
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
        Me.grpBueOrt2.Location = New System.Drawing.Point(372, 8)
        Me.grpBueOrt2.Name = "grpBueOrt2"
        Me.grpBueOrt2.Size = New System.Drawing.Size(172, 80)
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
        Me.txtBueOrt2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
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
        'tabAsso
        '
        Me.tabAsso.BackColor = System.Drawing.SystemColors.Control
        Me.tabAsso.Controls.Add(Me.tabProfRela)
        Me.tabAsso.Location = New System.Drawing.Point(4, 22)
        Me.tabAsso.Name = "tabAsso"
        Me.tabAsso.Size = New System.Drawing.Size(589, 320)
        Me.tabAsso.TabIndex = 5
        Me.tabAsso.Text = "Beziehungen"
        '
        'tabProfRela
        '
        Me.tabProfRela.Controls.Add(Me.tabRelaAss)
        Me.tabProfRela.Controls.Add(Me.tabRelaKiEl2)
        Me.tabProfRela.Location = New System.Drawing.Point(1, 1)
        Me.tabProfRela.Name = "tabProfRela"
        Me.tabProfRela.SelectedIndex = 0
        Me.tabProfRela.Size = New System.Drawing.Size(587, 318)
        Me.tabProfRela.TabIndex = 0
        '
        'tabRelaAss
        '
        Me.tabRelaAss.BackColor = System.Drawing.SystemColors.Control
        Me.tabRelaAss.Controls.Add(Me.pnlRel)
        Me.tabRelaAss.Location = New System.Drawing.Point(4, 22)
        Me.tabRelaAss.Name = "tabRelaAss"
        Me.tabRelaAss.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelaAss.Size = New System.Drawing.Size(579, 292)
        Me.tabRelaAss.TabIndex = 0
        Me.tabRelaAss.Text = "Beziehungen"
        '
        'pnlRel
        '
        Me.pnlRel.Controls.Add(Me.lblRel1)
        Me.pnlRel.Controls.Add(Me.grpRel5)
        Me.pnlRel.Controls.Add(Me.grpRel3)
        Me.pnlRel.Controls.Add(Me.grpRel1)
        Me.pnlRel.Controls.Add(Me.lblRmrkRel)
        Me.pnlRel.Controls.Add(Me.grpRel2)
        Me.pnlRel.Controls.Add(Me.grpRelTagMeth)
        Me.pnlRel.Location = New System.Drawing.Point(2, 4)
        Me.pnlRel.Name = "pnlRel"
        Me.pnlRel.Size = New System.Drawing.Size(575, 286)
        Me.pnlRel.TabIndex = 62
        '
        'lblRel1
        '
        Me.lblRel1.Location = New System.Drawing.Point(352, 20)
        Me.lblRel1.Name = "lblRel1"
        Me.lblRel1.Size = New System.Drawing.Size(216, 52)
        Me.lblRel1.TabIndex = 63
        Me.lblRel1.Text = "Die ""ASSO"" Methode verarbeitet neben dem ""ASSO"" auch das ""_ASSO"" Tag"
        '
        'grpRel5
        '
        Me.grpRel5.Controls.Add(Me.lstRel5)
        Me.grpRel5.Enabled = False
        Me.grpRel5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRel5.Location = New System.Drawing.Point(187, 4)
        Me.grpRel5.Name = "grpRel5"
        Me.grpRel5.Size = New System.Drawing.Size(154, 76)
        Me.grpRel5.TabIndex = 2
        Me.grpRel5.TabStop = False
        Me.grpRel5.Text = "Tag 1 ALIA"
        '
        'lstRel5
        '
        Me.lstRel5.BackColor = System.Drawing.SystemColors.Control
        Me.lstRel5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRel5.Items.AddRange(New Object() {"0 @I12@ INDI", "1 ALIA @I89@"})
        Me.lstRel5.Location = New System.Drawing.Point(8, 18)
        Me.lstRel5.Name = "lstRel5"
        Me.lstRel5.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRel5.Size = New System.Drawing.Size(82, 26)
        Me.lstRel5.TabIndex = 0
        Me.lstRel5.TabStop = False
        '
        'grpRel3
        '
        Me.grpRel3.Controls.Add(Me.Label1)
        Me.grpRel3.Controls.Add(Me.lstRel3)
        Me.grpRel3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRel3.Location = New System.Drawing.Point(187, 84)
        Me.grpRel3.Name = "grpRel3"
        Me.grpRel3.Size = New System.Drawing.Size(154, 106)
        Me.grpRel3.TabIndex = 4
        Me.grpRel3.TabStop = False
        Me.grpRel3.Text = "Benutzer Tag mit TYPE"
        '
        'lstRel3
        '
        Me.lstRel3.BackColor = System.Drawing.SystemColors.Control
        Me.lstRel3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRel3.Items.AddRange(New Object() {"0 @I12@ INDI", "1 ASSO @I89@/@F56@", "2 RELA  xxx  _EVN nn", "...", "2 _EVN nn"})
        Me.lstRel3.Location = New System.Drawing.Point(8, 18)
        Me.lstRel3.Name = "lstRel3"
        Me.lstRel3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRel3.Size = New System.Drawing.Size(140, 65)
        Me.lstRel3.TabIndex = 0
        Me.lstRel3.TabStop = False
        '
        'grpRel1
        '
        Me.grpRel1.Controls.Add(Me.lstRel1)
        Me.grpRel1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRel1.Location = New System.Drawing.Point(6, 4)
        Me.grpRel1.Name = "grpRel1"
        Me.grpRel1.Size = New System.Drawing.Size(170, 76)
        Me.grpRel1.TabIndex = 1
        Me.grpRel1.TabStop = False
        Me.grpRel1.Text = "Tag 2 ASSO"
        '
        'lstRel1
        '
        Me.lstRel1.BackColor = System.Drawing.SystemColors.Control
        Me.lstRel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRel1.Items.AddRange(New Object() {"0 @I12@ INDI/@F12@ FAM", "...", "1/2 ASSO @I89@", "2/3 ROLE/RELA  xxx"})
        Me.lstRel1.Location = New System.Drawing.Point(8, 18)
        Me.lstRel1.Name = "lstRel1"
        Me.lstRel1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRel1.Size = New System.Drawing.Size(158, 52)
        Me.lstRel1.TabIndex = 13
        Me.lstRel1.TabStop = False
        '
        'lblRmrkRel
        '
        Me.lblRmrkRel.AutoSize = True
        Me.lblRmrkRel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRmrkRel.Location = New System.Drawing.Point(8, 261)
        Me.lblRmrkRel.Name = "lblRmrkRel"
        Me.lblRmrkRel.Size = New System.Drawing.Size(307, 13)
        Me.lblRmrkRel.TabIndex = 31
        Me.lblRmrkRel.Text = "Bei Methode Tags anpassen, wie in GEDCOM Datei verwendet"
        Me.lblRmrkRel.Visible = False
        '
        'grpRel2
        '
        Me.grpRel2.Controls.Add(Me.lblRel22)
        Me.grpRel2.Controls.Add(Me.lblRel21)
        Me.grpRel2.Controls.Add(Me.txtRel2)
        Me.grpRel2.Controls.Add(Me.lstRel2)
        Me.grpRel2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRel2.Location = New System.Drawing.Point(6, 84)
        Me.grpRel2.Name = "grpRel2"
        Me.grpRel2.Size = New System.Drawing.Size(170, 106)
        Me.grpRel2.TabIndex = 3
        Me.grpRel2.TabStop = False
        Me.grpRel2.Text = "Benutzer Tag mit TYPE"
        '
        'lblRel22
        '
        Me.lblRel22.AutoSize = True
        Me.lblRel22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRel22.Location = New System.Drawing.Point(107, 50)
        Me.lblRel22.Name = "lblRel22"
        Me.lblRel22.Size = New System.Drawing.Size(44, 13)
        Me.lblRel22.TabIndex = 0
        Me.lblRel22.Text = "@I89@"
        '
        'lblRel21
        '
        Me.lblRel21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRel21.Location = New System.Drawing.Point(7, 50)
        Me.lblRel21.Name = "lblRel21"
        Me.lblRel21.Size = New System.Drawing.Size(12, 16)
        Me.lblRel21.TabIndex = 2
        Me.lblRel21.Text = "2"
        '
        'txtRel2
        '
        Me.txtRel2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRel2.Location = New System.Drawing.Point(20, 47)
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
        Me.lstRel2.Location = New System.Drawing.Point(8, 18)
        Me.lstRel2.Name = "lstRel2"
        Me.lstRel2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRel2.Size = New System.Drawing.Size(152, 65)
        Me.lstRel2.TabIndex = 0
        Me.lstRel2.TabStop = False
        '
        'grpRelTagMeth
        '
        Me.grpRelTagMeth.Controls.Add(Me.chkRel5)
        Me.grpRelTagMeth.Controls.Add(Me.rdbRel2)
        Me.grpRelTagMeth.Controls.Add(Me.rdbRel3)
        Me.grpRelTagMeth.Controls.Add(Me.rdbRel1)
        Me.grpRelTagMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRelTagMeth.Location = New System.Drawing.Point(6, 194)
        Me.grpRelTagMeth.Name = "grpRelTagMeth"
        Me.grpRelTagMeth.Size = New System.Drawing.Size(335, 56)
        Me.grpRelTagMeth.TabIndex = 0
        Me.grpRelTagMeth.TabStop = False
        Me.grpRelTagMeth.Text = "Wahl der Methode"
        '
        'chkRel5
        '
        Me.chkRel5.AutoSize = True
        Me.chkRel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRel5.Location = New System.Drawing.Point(189, 15)
        Me.chkRel5.Name = "chkRel5"
        Me.chkRel5.Size = New System.Drawing.Size(79, 17)
        Me.chkRel5.TabIndex = 1
        Me.chkRel5.Text = "Tag 1 Alias"
        '
        'rdbRel2
        '
        Me.rdbRel2.AutoSize = True
        Me.rdbRel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbRel2.Location = New System.Drawing.Point(10, 32)
        Me.rdbRel2.Name = "rdbRel2"
        Me.rdbRel2.Size = New System.Drawing.Size(79, 17)
        Me.rdbRel2.TabIndex = 2
        Me.rdbRel2.Text = "Tag 1 Asso"
        '
        'rdbRel3
        '
        Me.rdbRel3.AutoSize = True
        Me.rdbRel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbRel3.Location = New System.Drawing.Point(189, 32)
        Me.rdbRel3.Name = "rdbRel3"
        Me.rdbRel3.Size = New System.Drawing.Size(79, 17)
        Me.rdbRel3.TabIndex = 3
        Me.rdbRel3.Text = "Tag 1 Asso"
        '
        'rdbRel1
        '
        Me.rdbRel1.AutoSize = True
        Me.rdbRel1.Checked = True
        Me.rdbRel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbRel1.Location = New System.Drawing.Point(10, 14)
        Me.rdbRel1.Name = "rdbRel1"
        Me.rdbRel1.Size = New System.Drawing.Size(79, 17)
        Me.rdbRel1.TabIndex = 0
        Me.rdbRel1.TabStop = True
        Me.rdbRel1.Text = "Tag 1 Asso"
        '
        'tabRelaKiEl2
        '
        Me.tabRelaKiEl2.BackColor = System.Drawing.SystemColors.Control
        Me.tabRelaKiEl2.Controls.Add(Me.pnlKiElBez)
        Me.tabRelaKiEl2.Location = New System.Drawing.Point(4, 22)
        Me.tabRelaKiEl2.Name = "tabRelaKiEl2"
        Me.tabRelaKiEl2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelaKiEl2.Size = New System.Drawing.Size(579, 292)
        Me.tabRelaKiEl2.TabIndex = 1
        Me.tabRelaKiEl2.Text = "Eltern-Kind Beziehungen "
        '
        'pnlKiElBez
        '
        Me.pnlKiElBez.Controls.Add(Me.lblKiElBez1)
        Me.pnlKiElBez.Controls.Add(Me.grpKiElAdds)
        Me.pnlKiElBez.Controls.Add(Me.grpKiElStrukt)
        Me.pnlKiElBez.Controls.Add(Me.grpKiElGrps)
        Me.pnlKiElBez.Location = New System.Drawing.Point(1, 1)
        Me.pnlKiElBez.Name = "pnlKiElBez"
        Me.pnlKiElBez.Size = New System.Drawing.Size(575, 286)
        Me.pnlKiElBez.TabIndex = 40
        '
        'lblKiElBez1
        '
        Me.lblKiElBez1.AutoSize = True
        Me.lblKiElBez1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElBez1.Location = New System.Drawing.Point(12, 11)
        Me.lblKiElBez1.Name = "lblKiElBez1"
        Me.lblKiElBez1.Size = New System.Drawing.Size(473, 39)
        Me.lblKiElBez1.TabIndex = 37
        Me.lblKiElBez1.Text = resources.GetString("lblKiElBez1.Text")
        '
        'grpKiElAdds
        '
        Me.grpKiElAdds.Controls.Add(Me.cmdElKiAdds)
        Me.grpKiElAdds.Controls.Add(Me.txtKiElB)
        Me.grpKiElAdds.Controls.Add(Me.lblKiElA2)
        Me.grpKiElAdds.Controls.Add(Me.lblKiElAdds)
        Me.grpKiElAdds.Controls.Add(Me.txtKiElA)
        Me.grpKiElAdds.Controls.Add(Me.lblKiElF2)
        Me.grpKiElAdds.Controls.Add(Me.txtKiElF)
        Me.grpKiElAdds.Controls.Add(Me.lblKiElA1)
        Me.grpKiElAdds.Controls.Add(Me.txtKiElU)
        Me.grpKiElAdds.Controls.Add(Me.lblKiElU1)
        Me.grpKiElAdds.Controls.Add(Me.lblKiElB2)
        Me.grpKiElAdds.Controls.Add(Me.lblKiElF1)
        Me.grpKiElAdds.Controls.Add(Me.lblKiElB1)
        Me.grpKiElAdds.Controls.Add(Me.lblKiElU2)
        Me.grpKiElAdds.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKiElAdds.Location = New System.Drawing.Point(7, 172)
        Me.grpKiElAdds.Name = "grpKiElAdds"
        Me.grpKiElAdds.Size = New System.Drawing.Size(561, 96)
        Me.grpKiElAdds.TabIndex = 80
        Me.grpKiElAdds.TabStop = False
        Me.grpKiElAdds.Text = "zusätzliche Begriffe für Gruppe ""..."" - durch "";"" getrennt - in Kleinschrift"
        '
        'cmdElKiAdds
        '
        Me.cmdElKiAdds.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdElKiAdds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdElKiAdds.ForeColor = System.Drawing.Color.Salmon
        Me.cmdElKiAdds.Location = New System.Drawing.Point(534, 12)
        Me.cmdElKiAdds.Name = "cmdElKiAdds"
        Me.cmdElKiAdds.Size = New System.Drawing.Size(21, 21)
        Me.cmdElKiAdds.TabIndex = 4
        Me.cmdElKiAdds.Text = "?"
        Me.cmdElKiAdds.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKiElB
        '
        Me.txtKiElB.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtKiElB.Location = New System.Drawing.Point(11, 32)
        Me.txtKiElB.Name = "txtKiElB"
        Me.txtKiElB.Size = New System.Drawing.Size(180, 20)
        Me.txtKiElB.TabIndex = 0
        '
        'lblKiElA2
        '
        Me.lblKiElA2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElA2.Location = New System.Drawing.Point(265, 17)
        Me.lblKiElA2.Name = "lblKiElA2"
        Me.lblKiElA2.Size = New System.Drawing.Size(114, 13)
        Me.lblKiElA2.TabIndex = 39
        Me.lblKiElA2.Text = "Nebeneltern"
        Me.lblKiElA2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKiElAdds
        '
        Me.lblKiElAdds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElAdds.Location = New System.Drawing.Point(385, 32)
        Me.lblKiElAdds.Name = "lblKiElAdds"
        Me.lblKiElAdds.Size = New System.Drawing.Size(164, 54)
        Me.lblKiElAdds.TabIndex = 31
        Me.lblKiElAdds.Text = "Alle nicht definierte Begriffe werden in ""sonstige"" zusammen gefasst und den ""Neb" & _
            "eneltern"" zugeordnet."
        '
        'txtKiElA
        '
        Me.txtKiElA.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtKiElA.Location = New System.Drawing.Point(199, 32)
        Me.txtKiElA.Name = "txtKiElA"
        Me.txtKiElA.Size = New System.Drawing.Size(180, 20)
        Me.txtKiElA.TabIndex = 2
        '
        'lblKiElF2
        '
        Me.lblKiElF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElF2.Location = New System.Drawing.Point(268, 52)
        Me.lblKiElF2.Name = "lblKiElF2"
        Me.lblKiElF2.Size = New System.Drawing.Size(111, 13)
        Me.lblKiElF2.TabIndex = 42
        Me.lblKiElF2.Text = "Nebeneltern"
        Me.lblKiElF2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtKiElF
        '
        Me.txtKiElF.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtKiElF.Location = New System.Drawing.Point(199, 67)
        Me.txtKiElF.Name = "txtKiElF"
        Me.txtKiElF.Size = New System.Drawing.Size(180, 20)
        Me.txtKiElF.TabIndex = 3
        '
        'lblKiElA1
        '
        Me.lblKiElA1.AutoSize = True
        Me.lblKiElA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElA1.Location = New System.Drawing.Point(199, 17)
        Me.lblKiElA1.Name = "lblKiElA1"
        Me.lblKiElA1.Size = New System.Drawing.Size(48, 13)
        Me.lblKiElA1.TabIndex = 38
        Me.lblKiElA1.Text = "adoption"
        '
        'txtKiElU
        '
        Me.txtKiElU.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtKiElU.Location = New System.Drawing.Point(11, 67)
        Me.txtKiElU.Name = "txtKiElU"
        Me.txtKiElU.Size = New System.Drawing.Size(180, 20)
        Me.txtKiElU.TabIndex = 1
        '
        'lblKiElU1
        '
        Me.lblKiElU1.AutoSize = True
        Me.lblKiElU1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElU1.Location = New System.Drawing.Point(11, 52)
        Me.lblKiElU1.Name = "lblKiElU1"
        Me.lblKiElU1.Size = New System.Drawing.Size(47, 13)
        Me.lblKiElU1.TabIndex = 41
        Me.lblKiElU1.Text = "unsicher"
        '
        'lblKiElB2
        '
        Me.lblKiElB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElB2.Location = New System.Drawing.Point(101, 17)
        Me.lblKiElB2.Name = "lblKiElB2"
        Me.lblKiElB2.Size = New System.Drawing.Size(90, 13)
        Me.lblKiElB2.TabIndex = 39
        Me.lblKiElB2.Text = "Haupteltern"
        Me.lblKiElB2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKiElF1
        '
        Me.lblKiElF1.AutoSize = True
        Me.lblKiElF1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElF1.Location = New System.Drawing.Point(199, 52)
        Me.lblKiElF1.Name = "lblKiElF1"
        Me.lblKiElF1.Size = New System.Drawing.Size(36, 13)
        Me.lblKiElF1.TabIndex = 41
        Me.lblKiElF1.Text = "pflege"
        '
        'lblKiElB1
        '
        Me.lblKiElB1.AutoSize = True
        Me.lblKiElB1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElB1.Location = New System.Drawing.Point(11, 17)
        Me.lblKiElB1.Name = "lblKiElB1"
        Me.lblKiElB1.Size = New System.Drawing.Size(37, 13)
        Me.lblKiElB1.TabIndex = 38
        Me.lblKiElB1.Text = "geburt"
        '
        'lblKiElU2
        '
        Me.lblKiElU2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElU2.Location = New System.Drawing.Point(101, 52)
        Me.lblKiElU2.Name = "lblKiElU2"
        Me.lblKiElU2.Size = New System.Drawing.Size(90, 13)
        Me.lblKiElU2.TabIndex = 42
        Me.lblKiElU2.Text = "Haupt/Neben"
        Me.lblKiElU2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpKiElStrukt
        '
        Me.grpKiElStrukt.Controls.Add(Me.lstKiElStrukt2)
        Me.grpKiElStrukt.Controls.Add(Me.lstKiElStrukt1)
        Me.grpKiElStrukt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKiElStrukt.Location = New System.Drawing.Point(408, 54)
        Me.grpKiElStrukt.Name = "grpKiElStrukt"
        Me.grpKiElStrukt.Size = New System.Drawing.Size(160, 115)
        Me.grpKiElStrukt.TabIndex = 55
        Me.grpKiElStrukt.TabStop = False
        Me.grpKiElStrukt.Text = "GEDCOM Strukturen"
        '
        'lstKiElStrukt2
        '
        Me.lstKiElStrukt2.BackColor = System.Drawing.SystemColors.Control
        Me.lstKiElStrukt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstKiElStrukt2.Items.AddRange(New Object() {"0 @F12@ FAM", "1 CHIL @I12@", "2 PEDI/_FREL/_MREL xxx", "2 ADOP"})
        Me.lstKiElStrukt2.Location = New System.Drawing.Point(8, 58)
        Me.lstKiElStrukt2.Name = "lstKiElStrukt2"
        Me.lstKiElStrukt2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstKiElStrukt2.Size = New System.Drawing.Size(138, 52)
        Me.lstKiElStrukt2.TabIndex = 3
        Me.lstKiElStrukt2.TabStop = False
        '
        'lstKiElStrukt1
        '
        Me.lstKiElStrukt1.BackColor = System.Drawing.SystemColors.Control
        Me.lstKiElStrukt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstKiElStrukt1.Items.AddRange(New Object() {"0 @I12@ INDI", "1 FAMC @F12@", "2 PEDI/_FREL/_MREL xxx"})
        Me.lstKiElStrukt1.Location = New System.Drawing.Point(8, 14)
        Me.lstKiElStrukt1.Name = "lstKiElStrukt1"
        Me.lstKiElStrukt1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstKiElStrukt1.Size = New System.Drawing.Size(138, 39)
        Me.lstKiElStrukt1.TabIndex = 3
        Me.lstKiElStrukt1.TabStop = False
        '
        'grpKiElGrps
        '
        Me.grpKiElGrps.Controls.Add(Me.lblKiElBez2)
        Me.grpKiElGrps.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpKiElGrps.Location = New System.Drawing.Point(7, 54)
        Me.grpKiElGrps.Name = "grpKiElGrps"
        Me.grpKiElGrps.Size = New System.Drawing.Size(392, 115)
        Me.grpKiElGrps.TabIndex = 38
        Me.grpKiElGrps.TabStop = False
        Me.grpKiElGrps.Text = "Gruppierung der Merkmaltexte - Begriffe"
        '
        'lblKiElBez2
        '
        Me.lblKiElBez2.AutoSize = True
        Me.lblKiElBez2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElBez2.Location = New System.Drawing.Point(8, 16)
        Me.lblKiElBez2.Name = "lblKiElBez2"
        Me.lblKiElBez2.Size = New System.Drawing.Size(379, 91)
        Me.lblKiElBez2.TabIndex = 32
        Me.lblKiElBez2.Text = resources.GetString("lblKiElBez2.Text")
        '
        'tabOccu
        '
        Me.tabOccu.BackColor = System.Drawing.SystemColors.Control
        Me.tabOccu.Controls.Add(Me.pnlOccu)
        Me.tabOccu.Location = New System.Drawing.Point(4, 22)
        Me.tabOccu.Name = "tabOccu"
        Me.tabOccu.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOccu.Size = New System.Drawing.Size(589, 320)
        Me.tabOccu.TabIndex = 10
        Me.tabOccu.Text = "Beruf"
        '
        'pnlOccu
        '
        Me.pnlOccu.Controls.Add(Me.lblOccuRmrk)
        Me.pnlOccu.Controls.Add(Me.grpOccu2)
        Me.pnlOccu.Controls.Add(Me.grpOccu1)
        Me.pnlOccu.Controls.Add(Me.grpOccu3)
        Me.pnlOccu.Controls.Add(Me.grpOccuMeth)
        Me.pnlOccu.Location = New System.Drawing.Point(2, 4)
        Me.pnlOccu.Name = "pnlOccu"
        Me.pnlOccu.Size = New System.Drawing.Size(579, 259)
        Me.pnlOccu.TabIndex = 61
        '
        'lblOccuRmrk
        '
        Me.lblOccuRmrk.AutoSize = True
        Me.lblOccuRmrk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccuRmrk.Location = New System.Drawing.Point(11, 146)
        Me.lblOccuRmrk.Name = "lblOccuRmrk"
        Me.lblOccuRmrk.Size = New System.Drawing.Size(246, 13)
        Me.lblOccuRmrk.TabIndex = 25
        Me.lblOccuRmrk.Text = "Eingabe Merkmal, wie in Gedcom Datei verwendet"
        '
        'grpOccu2
        '
        Me.grpOccu2.Controls.Add(Me.lstOccu2)
        Me.grpOccu2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOccu2.Location = New System.Drawing.Point(6, 4)
        Me.grpOccu2.Name = "grpOccu2"
        Me.grpOccu2.Size = New System.Drawing.Size(166, 64)
        Me.grpOccu2.TabIndex = 1
        Me.grpOccu2.TabStop = False
        Me.grpOccu2.Text = "Tag mit PLAC"
        '
        'lstOccu2
        '
        Me.lstOccu2.BackColor = System.Drawing.SystemColors.Control
        Me.lstOccu2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstOccu2.Items.AddRange(New Object() {"0 @I12@ INDI", "1 OCCU", "2 PLAC  xxx"})
        Me.lstOccu2.Location = New System.Drawing.Point(8, 19)
        Me.lstOccu2.Name = "lstOccu2"
        Me.lstOccu2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOccu2.Size = New System.Drawing.Size(141, 39)
        Me.lstOccu2.TabIndex = 0
        Me.lstOccu2.TabStop = False
        '
        'grpOccu1
        '
        Me.grpOccu1.Controls.Add(Me.txtOccu1)
        Me.grpOccu1.Controls.Add(Me.lblOccu1)
        Me.grpOccu1.Controls.Add(Me.lstOccu1)
        Me.grpOccu1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOccu1.Location = New System.Drawing.Point(182, 4)
        Me.grpOccu1.Name = "grpOccu1"
        Me.grpOccu1.Size = New System.Drawing.Size(172, 80)
        Me.grpOccu1.TabIndex = 2
        Me.grpOccu1.TabStop = False
        Me.grpOccu1.Text = "Benutzer Merkmal 1"
        '
        'txtOccu1
        '
        Me.txtOccu1.Location = New System.Drawing.Point(52, 49)
        Me.txtOccu1.Name = "txtOccu1"
        Me.txtOccu1.Size = New System.Drawing.Size(94, 20)
        Me.txtOccu1.TabIndex = 0
        Me.txtOccu1.Text = "Beruf"
        '
        'lblOccu1
        '
        Me.lblOccu1.AutoSize = True
        Me.lblOccu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccu1.Location = New System.Drawing.Point(8, 52)
        Me.lblOccu1.Name = "lblOccu1"
        Me.lblOccu1.Size = New System.Drawing.Size(44, 13)
        Me.lblOccu1.TabIndex = 5
        Me.lblOccu1.Text = "2 TYPE"
        '
        'lstOccu1
        '
        Me.lstOccu1.BackColor = System.Drawing.SystemColors.Control
        Me.lstOccu1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstOccu1.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN  xxx"})
        Me.lstOccu1.Location = New System.Drawing.Point(8, 20)
        Me.lstOccu1.Name = "lstOccu1"
        Me.lstOccu1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOccu1.Size = New System.Drawing.Size(160, 26)
        Me.lstOccu1.TabIndex = 3
        Me.lstOccu1.TabStop = False
        '
        'grpOccu3
        '
        Me.grpOccu3.Controls.Add(Me.txtOccu3)
        Me.grpOccu3.Controls.Add(Me.lblOccu13)
        Me.grpOccu3.Controls.Add(Me.lstOccu3)
        Me.grpOccu3.Enabled = False
        Me.grpOccu3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOccu3.Location = New System.Drawing.Point(364, 4)
        Me.grpOccu3.Name = "grpOccu3"
        Me.grpOccu3.Size = New System.Drawing.Size(166, 90)
        Me.grpOccu3.TabIndex = 3
        Me.grpOccu3.TabStop = False
        Me.grpOccu3.Text = "Benutzer Merkmal 2"
        '
        'txtOccu3
        '
        Me.txtOccu3.Location = New System.Drawing.Point(54, 48)
        Me.txtOccu3.Name = "txtOccu3"
        Me.txtOccu3.Size = New System.Drawing.Size(94, 20)
        Me.txtOccu3.TabIndex = 0
        Me.txtOccu3.Text = "Beruf"
        '
        'lblOccu13
        '
        Me.lblOccu13.AutoSize = True
        Me.lblOccu13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccu13.Location = New System.Drawing.Point(7, 51)
        Me.lblOccu13.Name = "lblOccu13"
        Me.lblOccu13.Size = New System.Drawing.Size(44, 13)
        Me.lblOccu13.TabIndex = 24
        Me.lblOccu13.Text = "2 TYPE"
        '
        'lstOccu3
        '
        Me.lstOccu3.BackColor = System.Drawing.SystemColors.Control
        Me.lstOccu3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstOccu3.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN ", "", "", "2 PLAC  xxx"})
        Me.lstOccu3.Location = New System.Drawing.Point(8, 19)
        Me.lstOccu3.Name = "lstOccu3"
        Me.lstOccu3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOccu3.Size = New System.Drawing.Size(154, 65)
        Me.lstOccu3.TabIndex = 23
        Me.lstOccu3.TabStop = False
        '
        'grpOccuMeth
        '
        Me.grpOccuMeth.Controls.Add(Me.rdbOccu1)
        Me.grpOccuMeth.Controls.Add(Me.rdbOccu3)
        Me.grpOccuMeth.Controls.Add(Me.rdbOccu2)
        Me.grpOccuMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOccuMeth.Location = New System.Drawing.Point(6, 98)
        Me.grpOccuMeth.Name = "grpOccuMeth"
        Me.grpOccuMeth.Size = New System.Drawing.Size(524, 40)
        Me.grpOccuMeth.TabIndex = 0
        Me.grpOccuMeth.TabStop = False
        Me.grpOccuMeth.Text = "Wahl der Methode"
        '
        'rdbOccu1
        '
        Me.rdbOccu1.AutoSize = True
        Me.rdbOccu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOccu1.Location = New System.Drawing.Point(180, 14)
        Me.rdbOccu1.Name = "rdbOccu1"
        Me.rdbOccu1.Size = New System.Drawing.Size(74, 17)
        Me.rdbOccu1.TabIndex = 1
        Me.rdbOccu1.Text = "Merkmal 1"
        '
        'rdbOccu3
        '
        Me.rdbOccu3.AutoSize = True
        Me.rdbOccu3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOccu3.Location = New System.Drawing.Point(350, 14)
        Me.rdbOccu3.Name = "rdbOccu3"
        Me.rdbOccu3.Size = New System.Drawing.Size(74, 17)
        Me.rdbOccu3.TabIndex = 2
        Me.rdbOccu3.Text = "Merkmal 2"
        '
        'rdbOccu2
        '
        Me.rdbOccu2.AutoSize = True
        Me.rdbOccu2.Checked = True
        Me.rdbOccu2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOccu2.Location = New System.Drawing.Point(8, 14)
        Me.rdbOccu2.Name = "rdbOccu2"
        Me.rdbOccu2.Size = New System.Drawing.Size(98, 17)
        Me.rdbOccu2.TabIndex = 0
        Me.rdbOccu2.TabStop = True
        Me.rdbOccu2.Text = "Benutzer Tag 1"
        '
        'tabFam
        '
        Me.tabFam.BackColor = System.Drawing.SystemColors.Control
        Me.tabFam.Controls.Add(Me.pnlMarNam)
        Me.tabFam.Location = New System.Drawing.Point(4, 22)
        Me.tabFam.Name = "tabFam"
        Me.tabFam.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFam.Size = New System.Drawing.Size(589, 320)
        Me.tabFam.TabIndex = 6
        Me.tabFam.Text = "Familien Name"
        '
        'pnlMarNam
        '
        Me.pnlMarNam.Controls.Add(Me.chkHeirNamMis)
        Me.pnlMarNam.Controls.Add(Me.lblFamNamRmrk)
        Me.pnlMarNam.Controls.Add(Me.grpHeirNam1)
        Me.pnlMarNam.Controls.Add(Me.grpHeirNam4)
        Me.pnlMarNam.Controls.Add(Me.grpFamNamMeth)
        Me.pnlMarNam.Controls.Add(Me.grpHeirNam2)
        Me.pnlMarNam.Controls.Add(Me.grpHeirNam3)
        Me.pnlMarNam.Location = New System.Drawing.Point(2, 4)
        Me.pnlMarNam.Name = "pnlMarNam"
        Me.pnlMarNam.Size = New System.Drawing.Size(579, 274)
        Me.pnlMarNam.TabIndex = 61
        '
        'chkHeirNamMis
        '
        Me.chkHeirNamMis.AutoSize = True
        Me.chkHeirNamMis.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkHeirNamMis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHeirNamMis.Location = New System.Drawing.Point(363, 11)
        Me.chkHeirNamMis.Name = "chkHeirNamMis"
        Me.chkHeirNamMis.Size = New System.Drawing.Size(161, 30)
        Me.chkHeirNamMis.TabIndex = 5
        Me.chkHeirNamMis.Text = "bei fehlendem Familiennamw" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "verwende Nachname"
        '
        'lblFamNamRmrk
        '
        Me.lblFamNamRmrk.AutoSize = True
        Me.lblFamNamRmrk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFamNamRmrk.Location = New System.Drawing.Point(6, 238)
        Me.lblFamNamRmrk.Name = "lblFamNamRmrk"
        Me.lblFamNamRmrk.Size = New System.Drawing.Size(338, 13)
        Me.lblFamNamRmrk.TabIndex = 24
        Me.lblFamNamRmrk.Text = "Eingabe Benutzer Tag bzw. Merkmal, wie in Gedcom Datei verwendet"
        '
        'grpHeirNam1
        '
        Me.grpHeirNam1.Controls.Add(Me.lblHeirNam12)
        Me.grpHeirNam1.Controls.Add(Me.lblHeirNamTag11)
        Me.grpHeirNam1.Controls.Add(Me.txtHeirNam1)
        Me.grpHeirNam1.Controls.Add(Me.lstHeirNam1)
        Me.grpHeirNam1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHeirNam1.Location = New System.Drawing.Point(6, 11)
        Me.grpHeirNam1.Name = "grpHeirNam1"
        Me.grpHeirNam1.Size = New System.Drawing.Size(166, 64)
        Me.grpHeirNam1.TabIndex = 1
        Me.grpHeirNam1.TabStop = False
        Me.grpHeirNam1.Text = "Benutzer Tag 1"
        '
        'lblHeirNam12
        '
        Me.lblHeirNam12.AutoSize = True
        Me.lblHeirNam12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNam12.Location = New System.Drawing.Point(116, 39)
        Me.lblHeirNam12.Name = "lblHeirNam12"
        Me.lblHeirNam12.Size = New System.Drawing.Size(22, 13)
        Me.lblHeirNam12.TabIndex = 6
        Me.lblHeirNam12.Text = "xxx"
        '
        'lblHeirNamTag11
        '
        Me.lblHeirNamTag11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNamTag11.Location = New System.Drawing.Point(7, 39)
        Me.lblHeirNamTag11.Name = "lblHeirNamTag11"
        Me.lblHeirNamTag11.Size = New System.Drawing.Size(8, 16)
        Me.lblHeirNamTag11.TabIndex = 5
        Me.lblHeirNamTag11.Text = "1"
        '
        'txtHeirNam1
        '
        Me.txtHeirNam1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHeirNam1.Location = New System.Drawing.Point(21, 36)
        Me.txtHeirNam1.Name = "txtHeirNam1"
        Me.txtHeirNam1.Size = New System.Drawing.Size(93, 20)
        Me.txtHeirNam1.TabIndex = 0
        Me.txtHeirNam1.Text = "_HEIRATNAME"
        '
        'lstHeirNam1
        '
        Me.lstHeirNam1.BackColor = System.Drawing.SystemColors.Control
        Me.lstHeirNam1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHeirNam1.Items.AddRange(New Object() {"0 @I12@ INDI"})
        Me.lstHeirNam1.Location = New System.Drawing.Point(8, 20)
        Me.lstHeirNam1.Name = "lstHeirNam1"
        Me.lstHeirNam1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHeirNam1.Size = New System.Drawing.Size(152, 39)
        Me.lstHeirNam1.TabIndex = 3
        Me.lstHeirNam1.TabStop = False
        '
        'grpHeirNam4
        '
        Me.grpHeirNam4.Controls.Add(Me.txtHeirNam4)
        Me.grpHeirNam4.Controls.Add(Me.lblHeirNam14)
        Me.grpHeirNam4.Controls.Add(Me.lstHeirNam4)
        Me.grpHeirNam4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHeirNam4.Location = New System.Drawing.Point(182, 80)
        Me.grpHeirNam4.Name = "grpHeirNam4"
        Me.grpHeirNam4.Size = New System.Drawing.Size(166, 90)
        Me.grpHeirNam4.TabIndex = 4
        Me.grpHeirNam4.TabStop = False
        Me.grpHeirNam4.Text = "Benutzer Merkmal 3"
        '
        'txtHeirNam4
        '
        Me.txtHeirNam4.Location = New System.Drawing.Point(52, 49)
        Me.txtHeirNam4.Name = "txtHeirNam4"
        Me.txtHeirNam4.Size = New System.Drawing.Size(94, 20)
        Me.txtHeirNam4.TabIndex = 0
        Me.txtHeirNam4.Text = "FamNam"
        '
        'lblHeirNam14
        '
        Me.lblHeirNam14.AutoSize = True
        Me.lblHeirNam14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNam14.Location = New System.Drawing.Point(8, 52)
        Me.lblHeirNam14.Name = "lblHeirNam14"
        Me.lblHeirNam14.Size = New System.Drawing.Size(44, 13)
        Me.lblHeirNam14.TabIndex = 5
        Me.lblHeirNam14.Text = "2 TYPE"
        '
        'lstHeirNam4
        '
        Me.lstHeirNam4.BackColor = System.Drawing.SystemColors.Control
        Me.lstHeirNam4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHeirNam4.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN ", "", "", "2 PLAC  xxx"})
        Me.lstHeirNam4.Location = New System.Drawing.Point(8, 19)
        Me.lstHeirNam4.Name = "lstHeirNam4"
        Me.lstHeirNam4.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHeirNam4.Size = New System.Drawing.Size(154, 65)
        Me.lstHeirNam4.TabIndex = 3
        Me.lstHeirNam4.TabStop = False
        '
        'grpFamNamMeth
        '
        Me.grpFamNamMeth.Controls.Add(Me.rdbHeirNam4)
        Me.grpFamNamMeth.Controls.Add(Me.rdbHeirNam3)
        Me.grpFamNamMeth.Controls.Add(Me.rdbHeirNam2)
        Me.grpFamNamMeth.Controls.Add(Me.rdbHeirNam1)
        Me.grpFamNamMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFamNamMeth.Location = New System.Drawing.Point(6, 175)
        Me.grpFamNamMeth.Name = "grpFamNamMeth"
        Me.grpFamNamMeth.Size = New System.Drawing.Size(338, 54)
        Me.grpFamNamMeth.TabIndex = 0
        Me.grpFamNamMeth.TabStop = False
        Me.grpFamNamMeth.Text = "Wahl der Methode"
        '
        'rdbHeirNam4
        '
        Me.rdbHeirNam4.AutoSize = True
        Me.rdbHeirNam4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHeirNam4.Location = New System.Drawing.Point(180, 32)
        Me.rdbHeirNam4.Name = "rdbHeirNam4"
        Me.rdbHeirNam4.Size = New System.Drawing.Size(74, 17)
        Me.rdbHeirNam4.TabIndex = 3
        Me.rdbHeirNam4.Text = "Merkmal 3"
        '
        'rdbHeirNam3
        '
        Me.rdbHeirNam3.AutoSize = True
        Me.rdbHeirNam3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHeirNam3.Location = New System.Drawing.Point(180, 14)
        Me.rdbHeirNam3.Name = "rdbHeirNam3"
        Me.rdbHeirNam3.Size = New System.Drawing.Size(74, 17)
        Me.rdbHeirNam3.TabIndex = 1
        Me.rdbHeirNam3.Text = "Merkmal 1"
        '
        'rdbHeirNam2
        '
        Me.rdbHeirNam2.AutoSize = True
        Me.rdbHeirNam2.Checked = True
        Me.rdbHeirNam2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHeirNam2.Location = New System.Drawing.Point(8, 32)
        Me.rdbHeirNam2.Name = "rdbHeirNam2"
        Me.rdbHeirNam2.Size = New System.Drawing.Size(98, 17)
        Me.rdbHeirNam2.TabIndex = 2
        Me.rdbHeirNam2.TabStop = True
        Me.rdbHeirNam2.Text = "Benutzer Tag 2"
        '
        'rdbHeirNam1
        '
        Me.rdbHeirNam1.AutoSize = True
        Me.rdbHeirNam1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHeirNam1.Location = New System.Drawing.Point(8, 14)
        Me.rdbHeirNam1.Name = "rdbHeirNam1"
        Me.rdbHeirNam1.Size = New System.Drawing.Size(98, 17)
        Me.rdbHeirNam1.TabIndex = 0
        Me.rdbHeirNam1.Text = "Benutzer Tag 1"
        '
        'grpHeirNam2
        '
        Me.grpHeirNam2.Controls.Add(Me.lblHeirNam22)
        Me.grpHeirNam2.Controls.Add(Me.lblHeirNam21)
        Me.grpHeirNam2.Controls.Add(Me.txtHeirNam2)
        Me.grpHeirNam2.Controls.Add(Me.lstHeirNam2)
        Me.grpHeirNam2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHeirNam2.Location = New System.Drawing.Point(6, 80)
        Me.grpHeirNam2.Name = "grpHeirNam2"
        Me.grpHeirNam2.Size = New System.Drawing.Size(166, 71)
        Me.grpHeirNam2.TabIndex = 3
        Me.grpHeirNam2.TabStop = False
        Me.grpHeirNam2.Text = "Benutzer Tag 2"
        '
        'lblHeirNam22
        '
        Me.lblHeirNam22.AutoSize = True
        Me.lblHeirNam22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNam22.Location = New System.Drawing.Point(116, 48)
        Me.lblHeirNam22.Name = "lblHeirNam22"
        Me.lblHeirNam22.Size = New System.Drawing.Size(22, 13)
        Me.lblHeirNam22.TabIndex = 6
        Me.lblHeirNam22.Text = "xxx"
        '
        'lblHeirNam21
        '
        Me.lblHeirNam21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNam21.Location = New System.Drawing.Point(6, 48)
        Me.lblHeirNam21.Name = "lblHeirNam21"
        Me.lblHeirNam21.Size = New System.Drawing.Size(12, 16)
        Me.lblHeirNam21.TabIndex = 5
        Me.lblHeirNam21.Text = "2"
        '
        'txtHeirNam2
        '
        Me.txtHeirNam2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHeirNam2.Location = New System.Drawing.Point(21, 45)
        Me.txtHeirNam2.Name = "txtHeirNam2"
        Me.txtHeirNam2.Size = New System.Drawing.Size(93, 20)
        Me.txtHeirNam2.TabIndex = 0
        Me.txtHeirNam2.Text = "_MARN"
        '
        'lstHeirNam2
        '
        Me.lstHeirNam2.BackColor = System.Drawing.SystemColors.Control
        Me.lstHeirNam2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHeirNam2.Items.AddRange(New Object() {"0 @I12@ INDI", "1 NAME N1 N2 /N3/"})
        Me.lstHeirNam2.Location = New System.Drawing.Point(8, 18)
        Me.lstHeirNam2.Name = "lstHeirNam2"
        Me.lstHeirNam2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHeirNam2.Size = New System.Drawing.Size(152, 39)
        Me.lstHeirNam2.TabIndex = 3
        Me.lstHeirNam2.TabStop = False
        '
        'grpHeirNam3
        '
        Me.grpHeirNam3.Controls.Add(Me.txtHeirNam3)
        Me.grpHeirNam3.Controls.Add(Me.lblHeirNam31)
        Me.grpHeirNam3.Controls.Add(Me.lstHeirNam3)
        Me.grpHeirNam3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHeirNam3.Location = New System.Drawing.Point(182, 4)
        Me.grpHeirNam3.Name = "grpHeirNam3"
        Me.grpHeirNam3.Size = New System.Drawing.Size(166, 71)
        Me.grpHeirNam3.TabIndex = 2
        Me.grpHeirNam3.TabStop = False
        Me.grpHeirNam3.Text = "Benutzer Merkmal 1"
        '
        'txtHeirNam3
        '
        Me.txtHeirNam3.Location = New System.Drawing.Point(54, 45)
        Me.txtHeirNam3.Name = "txtHeirNam3"
        Me.txtHeirNam3.Size = New System.Drawing.Size(94, 20)
        Me.txtHeirNam3.TabIndex = 0
        Me.txtHeirNam3.Text = "Ehename"
        '
        'lblHeirNam31
        '
        Me.lblHeirNam31.AutoSize = True
        Me.lblHeirNam31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNam31.Location = New System.Drawing.Point(7, 48)
        Me.lblHeirNam31.Name = "lblHeirNam31"
        Me.lblHeirNam31.Size = New System.Drawing.Size(44, 13)
        Me.lblHeirNam31.TabIndex = 5
        Me.lblHeirNam31.Text = "2 TYPE"
        '
        'lstHeirNam3
        '
        Me.lstHeirNam3.BackColor = System.Drawing.SystemColors.Control
        Me.lstHeirNam3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHeirNam3.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN  xxx"})
        Me.lstHeirNam3.Location = New System.Drawing.Point(8, 18)
        Me.lstHeirNam3.Name = "lstHeirNam3"
        Me.lstHeirNam3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHeirNam3.Size = New System.Drawing.Size(152, 26)
        Me.lstHeirNam3.TabIndex = 3
        Me.lstHeirNam3.TabStop = False
        '
        'tabDsI
        '
        Me.tabDsI.BackColor = System.Drawing.SystemColors.Control
        Me.tabDsI.Controls.Add(Me.lblDsSpRmrk1)
        Me.tabDsI.Controls.Add(Me.lblDsSpRmrk)
        Me.tabDsI.Controls.Add(Me.grpDsSpMeth)
        Me.tabDsI.Controls.Add(Me.grpDsSp2)
        Me.tabDsI.Controls.Add(Me.grpDsSp4)
        Me.tabDsI.Controls.Add(Me.grpDsSp3)
        Me.tabDsI.Controls.Add(Me.grpDsSp1)
        Me.tabDsI.Controls.Add(Me.grpDsSp5)
        Me.tabDsI.Location = New System.Drawing.Point(4, 22)
        Me.tabDsI.Name = "tabDsI"
        Me.tabDsI.Size = New System.Drawing.Size(589, 320)
        Me.tabDsI.TabIndex = 11
        Me.tabDsI.Text = "Datenschutz Individ"
        '
        'lblDsSpRmrk1
        '
        Me.lblDsSpRmrk1.AutoSize = True
        Me.lblDsSpRmrk1.Location = New System.Drawing.Point(8, 230)
        Me.lblDsSpRmrk1.Name = "lblDsSpRmrk1"
        Me.lblDsSpRmrk1.Size = New System.Drawing.Size(459, 13)
        Me.lblDsSpRmrk1.TabIndex = 38
        Me.lblDsSpRmrk1.Text = "Bei gewählter Methode Benutzer Tags + Merkmale anpassen, wie in GEDCOM Datei verwe" & _
            "ndet"
        '
        'lblDsSpRmrk
        '
        Me.lblDsSpRmrk.Location = New System.Drawing.Point(11, 112)
        Me.lblDsSpRmrk.Name = "lblDsSpRmrk"
        Me.lblDsSpRmrk.Size = New System.Drawing.Size(167, 43)
        Me.lblDsSpRmrk.TabIndex = 37
        Me.lblDsSpRmrk.Text = "Bei gewählter Methode Benutzer Tags + Merkmale anpassen, wie in GEDCOM Datei verwe" & _
            "ndet"
        '
        'grpDsSpMeth
        '
        Me.grpDsSpMeth.Controls.Add(Me.rdbDsSp4)
        Me.grpDsSpMeth.Controls.Add(Me.rdbDsSp3)
        Me.grpDsSpMeth.Controls.Add(Me.rdbDsSp2)
        Me.grpDsSpMeth.Controls.Add(Me.rdbDsSp1)
        Me.grpDsSpMeth.Controls.Add(Me.rdbDsSp5)
        Me.grpDsSpMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSpMeth.Location = New System.Drawing.Point(8, 174)
        Me.grpDsSpMeth.Name = "grpDsSpMeth"
        Me.grpDsSpMeth.Size = New System.Drawing.Size(524, 52)
        Me.grpDsSpMeth.TabIndex = 0
        Me.grpDsSpMeth.TabStop = False
        Me.grpDsSpMeth.Text = "Wahl der Methode"
        '
        'rdbDsSp4
        '
        Me.rdbDsSp4.AutoSize = True
        Me.rdbDsSp4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDsSp4.Location = New System.Drawing.Point(188, 30)
        Me.rdbDsSp4.Name = "rdbDsSp4"
        Me.rdbDsSp4.Size = New System.Drawing.Size(74, 17)
        Me.rdbDsSp4.TabIndex = 3
        Me.rdbDsSp4.Text = "Merkmal 3"
        '
        'rdbDsSp3
        '
        Me.rdbDsSp3.AutoSize = True
        Me.rdbDsSp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDsSp3.Location = New System.Drawing.Point(368, 14)
        Me.rdbDsSp3.Name = "rdbDsSp3"
        Me.rdbDsSp3.Size = New System.Drawing.Size(74, 17)
        Me.rdbDsSp3.TabIndex = 2
        Me.rdbDsSp3.Text = "Merkmal 2"
        '
        'rdbDsSp2
        '
        Me.rdbDsSp2.AutoSize = True
        Me.rdbDsSp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDsSp2.Location = New System.Drawing.Point(188, 14)
        Me.rdbDsSp2.Name = "rdbDsSp2"
        Me.rdbDsSp2.Size = New System.Drawing.Size(74, 17)
        Me.rdbDsSp2.TabIndex = 1
        Me.rdbDsSp2.Text = "Merkmal 1"
        '
        'rdbDsSp1
        '
        Me.rdbDsSp1.AutoSize = True
        Me.rdbDsSp1.Checked = True
        Me.rdbDsSp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDsSp1.Location = New System.Drawing.Point(8, 14)
        Me.rdbDsSp1.Name = "rdbDsSp1"
        Me.rdbDsSp1.Size = New System.Drawing.Size(89, 17)
        Me.rdbDsSp1.TabIndex = 0
        Me.rdbDsSp1.TabStop = True
        Me.rdbDsSp1.Text = "Benutzer Tag"
        '
        'rdbDsSp5
        '
        Me.rdbDsSp5.AutoSize = True
        Me.rdbDsSp5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDsSp5.Location = New System.Drawing.Point(368, 30)
        Me.rdbDsSp5.Name = "rdbDsSp5"
        Me.rdbDsSp5.Size = New System.Drawing.Size(141, 17)
        Me.rdbDsSp5.TabIndex = 4
        Me.rdbDsSp5.Text = "Benutzer Tag + Merkmal"
        '
        'grpDsSp2
        '
        Me.grpDsSp2.Controls.Add(Me.txtDsSp2)
        Me.grpDsSp2.Controls.Add(Me.lblDsSp2)
        Me.grpDsSp2.Controls.Add(Me.lstDsSp2)
        Me.grpDsSp2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSp2.Location = New System.Drawing.Point(188, 6)
        Me.grpDsSp2.Name = "grpDsSp2"
        Me.grpDsSp2.Size = New System.Drawing.Size(164, 76)
        Me.grpDsSp2.TabIndex = 2
        Me.grpDsSp2.TabStop = False
        Me.grpDsSp2.Text = "Benutzer Merkmal 1"
        '
        'txtDsSp2
        '
        Me.txtDsSp2.Location = New System.Drawing.Point(54, 34)
        Me.txtDsSp2.Name = "txtDsSp2"
        Me.txtDsSp2.Size = New System.Drawing.Size(94, 20)
        Me.txtDsSp2.TabIndex = 0
        Me.txtDsSp2.Text = "_PPROT"
        '
        'lblDsSp2
        '
        Me.lblDsSp2.AutoSize = True
        Me.lblDsSp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSp2.Location = New System.Drawing.Point(8, 37)
        Me.lblDsSp2.Name = "lblDsSp2"
        Me.lblDsSp2.Size = New System.Drawing.Size(45, 13)
        Me.lblDsSp2.TabIndex = 10
        Me.lblDsSp2.Text = "1 EVEN"
        '
        'lstDsSp2
        '
        Me.lstDsSp2.BackColor = System.Drawing.SystemColors.Control
        Me.lstDsSp2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDsSp2.Items.AddRange(New Object() {"0 @I12@ INDI", "", "", "2 PLAC  x"})
        Me.lstDsSp2.Location = New System.Drawing.Point(8, 17)
        Me.lstDsSp2.Name = "lstDsSp2"
        Me.lstDsSp2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstDsSp2.Size = New System.Drawing.Size(149, 52)
        Me.lstDsSp2.TabIndex = 8
        Me.lstDsSp2.TabStop = False
        '
        'grpDsSp4
        '
        Me.grpDsSp4.Controls.Add(Me.txtDsSp4)
        Me.grpDsSp4.Controls.Add(Me.lblDsSp4)
        Me.grpDsSp4.Controls.Add(Me.lstDsSp4)
        Me.grpDsSp4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSp4.Location = New System.Drawing.Point(188, 83)
        Me.grpDsSp4.Name = "grpDsSp4"
        Me.grpDsSp4.Size = New System.Drawing.Size(164, 90)
        Me.grpDsSp4.TabIndex = 4
        Me.grpDsSp4.TabStop = False
        Me.grpDsSp4.Text = "Benutzer Merkmal 3"
        '
        'txtDsSp4
        '
        Me.txtDsSp4.Location = New System.Drawing.Point(52, 46)
        Me.txtDsSp4.Name = "txtDsSp4"
        Me.txtDsSp4.Size = New System.Drawing.Size(94, 20)
        Me.txtDsSp4.TabIndex = 0
        Me.txtDsSp4.Text = "_PPROT"
        '
        'lblDsSp4
        '
        Me.lblDsSp4.AutoSize = True
        Me.lblDsSp4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSp4.Location = New System.Drawing.Point(8, 49)
        Me.lblDsSp4.Name = "lblDsSp4"
        Me.lblDsSp4.Size = New System.Drawing.Size(44, 13)
        Me.lblDsSp4.TabIndex = 5
        Me.lblDsSp4.Text = "2 TYPE"
        '
        'lstDsSp4
        '
        Me.lstDsSp4.BackColor = System.Drawing.SystemColors.Control
        Me.lstDsSp4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDsSp4.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN ", "", "", "2 PLAC  x"})
        Me.lstDsSp4.Location = New System.Drawing.Point(8, 17)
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
        Me.grpDsSp3.Location = New System.Drawing.Point(368, 6)
        Me.grpDsSp3.Name = "grpDsSp3"
        Me.grpDsSp3.Size = New System.Drawing.Size(164, 76)
        Me.grpDsSp3.TabIndex = 3
        Me.grpDsSp3.TabStop = False
        Me.grpDsSp3.Text = "Benutzer Merkmal 2"
        '
        'txtDsSp3
        '
        Me.txtDsSp3.Location = New System.Drawing.Point(52, 46)
        Me.txtDsSp3.Name = "txtDsSp3"
        Me.txtDsSp3.Size = New System.Drawing.Size(94, 20)
        Me.txtDsSp3.TabIndex = 0
        Me.txtDsSp3.Text = "_PPROT"
        '
        'lblDsS3
        '
        Me.lblDsS3.AutoSize = True
        Me.lblDsS3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsS3.Location = New System.Drawing.Point(8, 49)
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
        Me.lstDsSp3.Location = New System.Drawing.Point(8, 17)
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
        Me.grpDsSp1.Location = New System.Drawing.Point(8, 6)
        Me.grpDsSp1.Name = "grpDsSp1"
        Me.grpDsSp1.Size = New System.Drawing.Size(164, 78)
        Me.grpDsSp1.TabIndex = 1
        Me.grpDsSp1.TabStop = False
        Me.grpDsSp1.Text = "Benutzer Tag"
        '
        'lblDsSp12
        '
        Me.lblDsSp12.AutoSize = True
        Me.lblDsSp12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSp12.Location = New System.Drawing.Point(116, 36)
        Me.lblDsSp12.Name = "lblDsSp12"
        Me.lblDsSp12.Size = New System.Drawing.Size(12, 13)
        Me.lblDsSp12.TabIndex = 6
        Me.lblDsSp12.Text = "x"
        '
        'lblDsSp11
        '
        Me.lblDsSp11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSp11.Location = New System.Drawing.Point(7, 36)
        Me.lblDsSp11.Name = "lblDsSp11"
        Me.lblDsSp11.Size = New System.Drawing.Size(8, 16)
        Me.lblDsSp11.TabIndex = 5
        Me.lblDsSp11.Text = "1"
        '
        'txtDsSp1
        '
        Me.txtDsSp1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDsSp1.Location = New System.Drawing.Point(21, 33)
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
        Me.lstDsSp1.Location = New System.Drawing.Point(8, 17)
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
        Me.grpDsSp5.Location = New System.Drawing.Point(368, 83)
        Me.grpDsSp5.Name = "grpDsSp5"
        Me.grpDsSp5.Size = New System.Drawing.Size(164, 90)
        Me.grpDsSp5.TabIndex = 5
        Me.grpDsSp5.TabStop = False
        Me.grpDsSp5.Text = "Benutzer Tag + Merkmal"
        '
        'txtDsSp5
        '
        Me.txtDsSp5.Location = New System.Drawing.Point(54, 53)
        Me.txtDsSp5.Name = "txtDsSp5"
        Me.txtDsSp5.Size = New System.Drawing.Size(94, 20)
        Me.txtDsSp5.TabIndex = 0
        Me.txtDsSp5.Text = "_PPROT"
        '
        'lblDsSp5
        '
        Me.lblDsSp5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSp5.Location = New System.Drawing.Point(7, 36)
        Me.lblDsSp5.Name = "lblDsSp5"
        Me.lblDsSp5.Size = New System.Drawing.Size(8, 16)
        Me.lblDsSp5.TabIndex = 5
        Me.lblDsSp5.Text = "1"
        '
        'txtDsSp51
        '
        Me.txtDsSp51.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDsSp51.Location = New System.Drawing.Point(21, 33)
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
        Me.lstDsSp5.Location = New System.Drawing.Point(8, 17)
        Me.lstDsSp5.Name = "lstDsSp5"
        Me.lstDsSp5.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstDsSp5.Size = New System.Drawing.Size(152, 65)
        Me.lstDsSp5.TabIndex = 3
        Me.lstDsSp5.TabStop = False
        '
        'cmdDelDef
        '
        Me.cmdDelDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdDelDef.Location = New System.Drawing.Point(416, 436)
        Me.cmdDelDef.Name = "cmdDelDef"
        Me.cmdDelDef.Size = New System.Drawing.Size(72, 24)
        Me.cmdDelDef.TabIndex = 98
        Me.cmdDelDef.Text = "Lösch Def"
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(75, 436)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 24)
        Me.cmdHome.TabIndex = 96
        '
        'cmdEditDef
        '
        Me.cmdEditDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdEditDef.Location = New System.Drawing.Point(354, 436)
        Me.cmdEditDef.Name = "cmdEditDef"
        Me.cmdEditDef.Size = New System.Drawing.Size(56, 24)
        Me.cmdEditDef.TabIndex = 97
        Me.cmdEditDef.Text = "Edit Def"
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"), System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(31, 436)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 24)
        Me.cmdHilfe.TabIndex = 91
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(509, 436)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(79, 24)
        Me.cmdSchliessen.TabIndex = 92
        Me.cmdSchliessen.Text = "S&chließen"
        '
        'grpGxpdDatei
        '
        Me.grpGxpdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGxpdDatei.Controls.Add(Me.txtGxpdDatei)
        Me.grpGxpdDatei.Controls.Add(Me.cmdGxpdSpeicher)
        Me.grpGxpdDatei.Controls.Add(Me.cmdGxpdLade)
        Me.grpGxpdDatei.Controls.Add(Me.cmdGxpdInit)
        Me.grpGxpdDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGxpdDatei.Location = New System.Drawing.Point(10, 385)
        Me.grpGxpdDatei.Name = "grpGxpdDatei"
        Me.grpGxpdDatei.Size = New System.Drawing.Size(596, 44)
        Me.grpGxpdDatei.TabIndex = 90
        Me.grpGxpdDatei.TabStop = False
        Me.grpGxpdDatei.Text = "GEDCOM Profildatei"
        '
        'txtGxpdDatei
        '
        Me.txtGxpdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGxpdDatei.Location = New System.Drawing.Point(48, 16)
        Me.txtGxpdDatei.Name = "txtGxpdDatei"
        Me.txtGxpdDatei.ReadOnly = True
        Me.txtGxpdDatei.Size = New System.Drawing.Size(461, 20)
        Me.txtGxpdDatei.TabIndex = 3
        Me.txtGxpdDatei.TabStop = False
        Me.txtGxpdDatei.WordWrap = False
        '
        'cmdGxpdSpeicher
        '
        Me.cmdGxpdSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGxpdSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdGxpdSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGxpdSpeicher.Image = CType(resources.GetObject("cmdGxpdSpeicher.Image"), System.Drawing.Image)
        Me.cmdGxpdSpeicher.Location = New System.Drawing.Point(561, 13)
        Me.cmdGxpdSpeicher.Name = "cmdGxpdSpeicher"
        Me.cmdGxpdSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdGxpdSpeicher.TabIndex = 1
        '
        'cmdGxpdLade
        '
        Me.cmdGxpdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGxpdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdGxpdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGxpdLade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGxpdLade.Image = CType(resources.GetObject("cmdGxpdLade.Image"), System.Drawing.Image)
        Me.cmdGxpdLade.Location = New System.Drawing.Point(525, 13)
        Me.cmdGxpdLade.Name = "cmdGxpdLade"
        Me.cmdGxpdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGxpdLade.TabIndex = 0
        '
        'cmdGxpdInit
        '
        Me.cmdGxpdInit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdGxpdInit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGxpdInit.Image = CType(resources.GetObject("cmdGxpdInit.Image"), System.Drawing.Image)
        Me.cmdGxpdInit.Location = New System.Drawing.Point(12, 14)
        Me.cmdGxpdInit.Name = "cmdGxpdInit"
        Me.cmdGxpdInit.Size = New System.Drawing.Size(23, 24)
        Me.cmdGxpdInit.TabIndex = 2
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(476, 462)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(125, 16)
        Me.lblVersion.TabIndex = 93
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(7, 465)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 94
        Me.lblCopyR.Text = "©  Max Mustermann,  2005-2022"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 400
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 100
        Me.ToolTip2.ReshowDelay = 80
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'lblMain
        '
        Me.lblMain.AutoSize = True
        Me.lblMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain.Location = New System.Drawing.Point(12, 12)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(442, 13)
        Me.lblMain.TabIndex = 99
        Me.lblMain.Text = "Erstellung der Gedcom Profile für die Programme BRITETIX-Reduzier + BRITETIX-Listen"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 480)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(614, 22)
        Me.StatusStrip1.TabIndex = 100
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(0, 17)
        '
        'tssLabelB
        '
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nur für ""Brothers Keeper"""
        '
        'GedDef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSchliessen
        Me.ClientSize = New System.Drawing.Size(614, 502)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblMain)
        Me.Controls.Add(Me.cmdDelDef)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.cmdEditDef)
        Me.Controls.Add(Me.cmdHilfe)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.grpGxpdDatei)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.tabContGed)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(630, 540)
        Me.Name = "GedDef"
        Me.Text = "BRITETIX - Gedcom Profil"
        Me.tabContGed.ResumeLayout(False)
        Me.tabGedcom.ResumeLayout(False)
        Me.tabGedcom.PerformLayout()
        Me.grpSpecDef.ResumeLayout(False)
        Me.grpSpecDef.PerformLayout()
        Me.grpChr.ResumeLayout(False)
        Me.grpChr.PerformLayout()
        Me.tabLiv.ResumeLayout(False)
        Me.tabLiv.PerformLayout()
        Me.grpLebOrt3.ResumeLayout(False)
        Me.grpLebOrt3.PerformLayout()
        Me.grpLebOrt4.ResumeLayout(False)
        Me.grpLebOrt4.PerformLayout()
        Me.grpLebOrt5.ResumeLayout(False)
        Me.grpLebOrt5.PerformLayout()
        Me.grpLebOrtMeth.ResumeLayout(False)
        Me.grpLebOrtMeth.PerformLayout()
        Me.grpLebOrt2.ResumeLayout(False)
        Me.grpLebOrt2.PerformLayout()
        Me.grpLebOrt1.ResumeLayout(False)
        Me.grpLebOrt1.PerformLayout()
        Me.grpLebOrt6.ResumeLayout(False)
        Me.tabCit.ResumeLayout(False)
        Me.tabCit.PerformLayout()
        Me.grpBueOrtMeth.ResumeLayout(False)
        Me.grpBueOrtMeth.PerformLayout()
        Me.grpBueOrt5.ResumeLayout(False)
        Me.grpBueOrt5.PerformLayout()
        Me.grpBueOrt3.ResumeLayout(False)
        Me.grpBueOrt3.PerformLayout()
        Me.grpBueOrt1.ResumeLayout(False)
        Me.grpBueOrt1.PerformLayout()
        Me.grpBueOrt4.ResumeLayout(False)
        Me.grpBueOrt4.PerformLayout()
        Me.grpBueOrt2.ResumeLayout(False)
        Me.grpBueOrt2.PerformLayout()
        Me.tabAsso.ResumeLayout(False)
        Me.tabProfRela.ResumeLayout(False)
        Me.tabRelaAss.ResumeLayout(False)
        Me.pnlRel.ResumeLayout(False)
        Me.pnlRel.PerformLayout()
        Me.grpRel5.ResumeLayout(False)
        Me.grpRel3.ResumeLayout(False)
        Me.grpRel3.PerformLayout()
        Me.grpRel1.ResumeLayout(False)
        Me.grpRel2.ResumeLayout(False)
        Me.grpRel2.PerformLayout()
        Me.grpRelTagMeth.ResumeLayout(False)
        Me.grpRelTagMeth.PerformLayout()
        Me.tabRelaKiEl2.ResumeLayout(False)
        Me.pnlKiElBez.ResumeLayout(False)
        Me.pnlKiElBez.PerformLayout()
        Me.grpKiElAdds.ResumeLayout(False)
        Me.grpKiElAdds.PerformLayout()
        Me.grpKiElStrukt.ResumeLayout(False)
        Me.grpKiElGrps.ResumeLayout(False)
        Me.grpKiElGrps.PerformLayout()
        Me.tabOccu.ResumeLayout(False)
        Me.pnlOccu.ResumeLayout(False)
        Me.pnlOccu.PerformLayout()
        Me.grpOccu2.ResumeLayout(False)
        Me.grpOccu1.ResumeLayout(False)
        Me.grpOccu1.PerformLayout()
        Me.grpOccu3.ResumeLayout(False)
        Me.grpOccu3.PerformLayout()
        Me.grpOccuMeth.ResumeLayout(False)
        Me.grpOccuMeth.PerformLayout()
        Me.tabFam.ResumeLayout(False)
        Me.pnlMarNam.ResumeLayout(False)
        Me.pnlMarNam.PerformLayout()
        Me.grpHeirNam1.ResumeLayout(False)
        Me.grpHeirNam1.PerformLayout()
        Me.grpHeirNam4.ResumeLayout(False)
        Me.grpHeirNam4.PerformLayout()
        Me.grpFamNamMeth.ResumeLayout(False)
        Me.grpFamNamMeth.PerformLayout()
        Me.grpHeirNam2.ResumeLayout(False)
        Me.grpHeirNam2.PerformLayout()
        Me.grpHeirNam3.ResumeLayout(False)
        Me.grpHeirNam3.PerformLayout()
        Me.tabDsI.ResumeLayout(False)
        Me.tabDsI.PerformLayout()
        Me.grpDsSpMeth.ResumeLayout(False)
        Me.grpDsSpMeth.PerformLayout()
        Me.grpDsSp2.ResumeLayout(False)
        Me.grpDsSp2.PerformLayout()
        Me.grpDsSp4.ResumeLayout(False)
        Me.grpDsSp4.PerformLayout()
        Me.grpDsSp3.ResumeLayout(False)
        Me.grpDsSp3.PerformLayout()
        Me.grpDsSp1.ResumeLayout(False)
        Me.grpDsSp1.PerformLayout()
        Me.grpDsSp5.ResumeLayout(False)
        Me.grpDsSp5.PerformLayout()
        Me.grpGxpdDatei.ResumeLayout(False)
        Me.grpGxpdDatei.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
