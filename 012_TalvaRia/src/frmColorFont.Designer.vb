Partial Class frmColorFont
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColorFont))
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.grpOfbBericht = New System.Windows.Forms.GroupBox()
        Me.chkButCol = New System.Windows.Forms.CheckBox()
        Me.cmdFontGrpL = New System.Windows.Forms.Button()
        Me.cmdFontVzlGp = New System.Windows.Forms.Button()
        Me.cmdGrpLBg = New System.Windows.Forms.Button()
        Me.cmdFontNam = New System.Windows.Forms.Button()
        Me.cmdFontGrpN = New System.Windows.Forms.Button()
        Me.cmdFontNavi = New System.Windows.Forms.Button()
        Me.cmdFontMenLi = New System.Windows.Forms.Button()
        Me.cmdFontH2 = New System.Windows.Forms.Button()
        Me.cmdFontH1 = New System.Windows.Forms.Button()
        Me.lblOfbBericht = New System.Windows.Forms.Label()
        Me.cmdMenuBg = New System.Windows.Forms.Button()
        Me.chkScrBar = New System.Windows.Forms.CheckBox()
        Me.cmdBaseBg = New System.Windows.Forms.Button()
        Me.cmdLinkOfb = New System.Windows.Forms.Button()
        Me.cmdLinkMenu = New System.Windows.Forms.Button()
        Me.cmdFontSepa = New System.Windows.Forms.Button()
        Me.cmdSepaBg = New System.Windows.Forms.Button()
        Me.cmdFontOFB = New System.Windows.Forms.Button()
        Me.cmdFontMenu = New System.Windows.Forms.Button()
        Me.grpGenSymb = New System.Windows.Forms.GroupBox()
        Me.lblGenSymb = New System.Windows.Forms.Label()
        Me.grpGroup = New System.Windows.Forms.GroupBox()
        Me.lblFamCol = New System.Windows.Forms.Label()
        Me.lblIndCol = New System.Windows.Forms.Label()
        Me.lblFemCol = New System.Windows.Forms.Label()
        Me.lblMalCol = New System.Windows.Forms.Label()
        Me.rdbFam = New System.Windows.Forms.RadioButton()
        Me.rdbFem = New System.Windows.Forms.RadioButton()
        Me.rdbInd = New System.Windows.Forms.RadioButton()
        Me.rdbMal = New System.Windows.Forms.RadioButton()
        Me.grpCol = New System.Windows.Forms.GroupBox()
        Me.cmdCol9 = New System.Windows.Forms.Button()
        Me.cmdCol1 = New System.Windows.Forms.Button()
        Me.cmdCol10 = New System.Windows.Forms.Button()
        Me.cmdCol12 = New System.Windows.Forms.Button()
        Me.cmdCol5 = New System.Windows.Forms.Button()
        Me.cmdCol11 = New System.Windows.Forms.Button()
        Me.cmdCol6 = New System.Windows.Forms.Button()
        Me.cmdCol8 = New System.Windows.Forms.Button()
        Me.cmdCol3 = New System.Windows.Forms.Button()
        Me.cmdCol2 = New System.Windows.Forms.Button()
        Me.cmdCol4 = New System.Windows.Forms.Button()
        Me.cmdCol7 = New System.Windows.Forms.Button()
        Me.grpLayout = New System.Windows.Forms.GroupBox()
        Me.lblVzlGp = New System.Windows.Forms.Label()
        Me.lblGrpL = New System.Windows.Forms.Label()
        Me.lblNam = New System.Windows.Forms.Label()
        Me.lblNamTxt = New System.Windows.Forms.Label()
        Me.lblSepL = New System.Windows.Forms.Label()
        Me.lblGrpN = New System.Windows.Forms.Label()
        Me.lblOfbTxt3 = New System.Windows.Forms.Label()
        Me.lblOfbTxt = New System.Windows.Forms.Label()
        Me.lblMenuB2 = New System.Windows.Forms.Label()
        Me.lblMenuNam1 = New System.Windows.Forms.Label()
        Me.lblMenuC = New System.Windows.Forms.Label()
        Me.lblMenuB3 = New System.Windows.Forms.Label()
        Me.lblMenuB1 = New System.Windows.Forms.Label()
        Me.lblMenuA3 = New System.Windows.Forms.Label()
        Me.lblMenuA2 = New System.Windows.Forms.Label()
        Me.lstNam1 = New System.Windows.Forms.ListBox()
        Me.lstLink1 = New System.Windows.Forms.ListBox()
        Me.lblLink3 = New System.Windows.Forms.Label()
        Me.lstOfbTxt = New System.Windows.Forms.ListBox()
        Me.lblLink2 = New System.Windows.Forms.Label()
        Me.lblLink1 = New System.Windows.Forms.Label()
        Me.lblOfbUtit = New System.Windows.Forms.Label()
        Me.lblMenuA1 = New System.Windows.Forms.Label()
        Me.lblMenu = New System.Windows.Forms.Label()
        Me.lblMenuNam0 = New System.Windows.Forms.Label()
        Me.lblMenuPers = New System.Windows.Forms.Label()
        Me.lblOfbTit = New System.Windows.Forms.Label()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.grpColFontDatei = New System.Windows.Forms.GroupBox()
        Me.txtColoFontDatei = New System.Windows.Forms.TextBox()
        Me.cmdColFontSpeicher = New System.Windows.Forms.Button()
        Me.cmdNeu = New System.Windows.Forms.Button()
        Me.cmdColFontLade = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.lblColFont = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.dlgColFont = New System.Windows.Forms.ColorDialog()
        Me.dlgFont = New System.Windows.Forms.FontDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.lblKomfMenu = New System.Windows.Forms.Label()
        Me.cmbKomfMenu = New System.Windows.Forms.ComboBox()
        Me.grpOfbBericht.SuspendLayout()
        Me.grpGenSymb.SuspendLayout()
        Me.grpGroup.SuspendLayout()
        Me.grpCol.SuspendLayout()
        Me.grpLayout.SuspendLayout()
        Me.grpColFontDatei.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(32, 513)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(28, 24)
        Me.cmdHelp.TabIndex = 4
        '
        'grpOfbBericht
        '
        Me.grpOfbBericht.Controls.Add(Me.chkButCol)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontGrpL)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontVzlGp)
        Me.grpOfbBericht.Controls.Add(Me.cmdGrpLBg)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontNam)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontGrpN)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontNavi)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontMenLi)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontH2)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontH1)
        Me.grpOfbBericht.Controls.Add(Me.lblOfbBericht)
        Me.grpOfbBericht.Controls.Add(Me.cmdMenuBg)
        Me.grpOfbBericht.Controls.Add(Me.chkScrBar)
        Me.grpOfbBericht.Controls.Add(Me.cmdBaseBg)
        Me.grpOfbBericht.Controls.Add(Me.cmdLinkOfb)
        Me.grpOfbBericht.Controls.Add(Me.cmdLinkMenu)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontSepa)
        Me.grpOfbBericht.Controls.Add(Me.cmdSepaBg)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontOFB)
        Me.grpOfbBericht.Controls.Add(Me.cmdFontMenu)
        Me.grpOfbBericht.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOfbBericht.Location = New System.Drawing.Point(8, 332)
        Me.grpOfbBericht.Name = "grpOfbBericht"
        Me.grpOfbBericht.Size = New System.Drawing.Size(384, 164)
        Me.grpOfbBericht.TabIndex = 1
        Me.grpOfbBericht.TabStop = False
        Me.grpOfbBericht.Text = "OFB Bericht"
        '
        'chkButCol
        '
        Me.chkButCol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkButCol.AutoSize = True
        Me.chkButCol.Checked = True
        Me.chkButCol.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkButCol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkButCol.Location = New System.Drawing.Point(9, 141)
        Me.chkButCol.Name = "chkButCol"
        Me.chkButCol.Size = New System.Drawing.Size(118, 17)
        Me.chkButCol.TabIndex = 16
        Me.chkButCol.Text = "Schaltknöpfe farbig"
        '
        'cmdFontGrpL
        '
        Me.cmdFontGrpL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontGrpL.Location = New System.Drawing.Point(101, 92)
        Me.cmdFontGrpL.Name = "cmdFontGrpL"
        Me.cmdFontGrpL.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontGrpL.TabIndex = 6
        Me.cmdFontGrpL.Text = "TextGrpL"
        '
        'cmdFontVzlGp
        '
        Me.cmdFontVzlGp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontVzlGp.Location = New System.Drawing.Point(194, 70)
        Me.cmdFontVzlGp.Name = "cmdFontVzlGp"
        Me.cmdFontVzlGp.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontVzlGp.TabIndex = 9
        Me.cmdFontVzlGp.Text = "Text VzlGp"
        '
        'cmdGrpLBg
        '
        Me.cmdGrpLBg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGrpLBg.Location = New System.Drawing.Point(8, 92)
        Me.cmdGrpLBg.Name = "cmdGrpLBg"
        Me.cmdGrpLBg.Size = New System.Drawing.Size(88, 21)
        Me.cmdGrpLBg.TabIndex = 2
        Me.cmdGrpLBg.Text = "HG GrpL"
        '
        'cmdFontNam
        '
        Me.cmdFontNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontNam.Location = New System.Drawing.Point(194, 114)
        Me.cmdFontNam.Name = "cmdFontNam"
        Me.cmdFontNam.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontNam.TabIndex = 11
        Me.cmdFontNam.Text = "Benennung"
        '
        'cmdFontGrpN
        '
        Me.cmdFontGrpN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontGrpN.Location = New System.Drawing.Point(194, 92)
        Me.cmdFontGrpN.Name = "cmdFontGrpN"
        Me.cmdFontGrpN.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontGrpN.TabIndex = 10
        Me.cmdFontGrpN.Text = "Text Gruppe"
        '
        'cmdFontNavi
        '
        Me.cmdFontNavi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontNavi.Location = New System.Drawing.Point(287, 136)
        Me.cmdFontNavi.Name = "cmdFontNavi"
        Me.cmdFontNavi.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontNavi.TabIndex = 15
        Me.cmdFontNavi.Text = "Text Navi"
        '
        'cmdFontMenLi
        '
        Me.cmdFontMenLi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontMenLi.Location = New System.Drawing.Point(287, 114)
        Me.cmdFontMenLi.Name = "cmdFontMenLi"
        Me.cmdFontMenLi.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontMenLi.TabIndex = 15
        Me.cmdFontMenLi.Text = "Text Men Li"
        '
        'cmdFontH2
        '
        Me.cmdFontH2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontH2.Location = New System.Drawing.Point(101, 70)
        Me.cmdFontH2.Name = "cmdFontH2"
        Me.cmdFontH2.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontH2.TabIndex = 5
        Me.cmdFontH2.Text = "U-Titel"
        '
        'cmdFontH1
        '
        Me.cmdFontH1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontH1.Location = New System.Drawing.Point(101, 48)
        Me.cmdFontH1.Name = "cmdFontH1"
        Me.cmdFontH1.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontH1.TabIndex = 4
        Me.cmdFontH1.Text = "Titel"
        '
        'lblOfbBericht
        '
        Me.lblOfbBericht.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOfbBericht.Location = New System.Drawing.Point(8, 16)
        Me.lblOfbBericht.Name = "lblOfbBericht"
        Me.lblOfbBericht.Size = New System.Drawing.Size(368, 28)
        Me.lblOfbBericht.TabIndex = 13
        Me.lblOfbBericht.Text = "Wahl der Farben für die Ausgabe der Berichte" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "über die Schaltknöpfe"
        '
        'cmdMenuBg
        '
        Me.cmdMenuBg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMenuBg.Location = New System.Drawing.Point(8, 70)
        Me.cmdMenuBg.Name = "cmdMenuBg"
        Me.cmdMenuBg.Size = New System.Drawing.Size(88, 21)
        Me.cmdMenuBg.TabIndex = 1
        Me.cmdMenuBg.Text = "HG Menü"
        '
        'chkScrBar
        '
        Me.chkScrBar.AutoSize = True
        Me.chkScrBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkScrBar.Location = New System.Drawing.Point(148, 141)
        Me.chkScrBar.Name = "chkScrBar"
        Me.chkScrBar.Size = New System.Drawing.Size(118, 17)
        Me.chkScrBar.TabIndex = 3
        Me.chkScrBar.Text = "Laufleiste einfärben"
        '
        'cmdBaseBg
        '
        Me.cmdBaseBg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBaseBg.Location = New System.Drawing.Point(8, 48)
        Me.cmdBaseBg.Name = "cmdBaseBg"
        Me.cmdBaseBg.Size = New System.Drawing.Size(88, 21)
        Me.cmdBaseBg.TabIndex = 0
        Me.cmdBaseBg.Text = "HG Basis"
        '
        'cmdLinkOfb
        '
        Me.cmdLinkOfb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLinkOfb.Location = New System.Drawing.Point(287, 48)
        Me.cmdLinkOfb.Name = "cmdLinkOfb"
        Me.cmdLinkOfb.Size = New System.Drawing.Size(88, 21)
        Me.cmdLinkOfb.TabIndex = 12
        Me.cmdLinkOfb.Text = "Link OFB"
        '
        'cmdLinkMenu
        '
        Me.cmdLinkMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLinkMenu.Location = New System.Drawing.Point(287, 70)
        Me.cmdLinkMenu.Name = "cmdLinkMenu"
        Me.cmdLinkMenu.Size = New System.Drawing.Size(88, 21)
        Me.cmdLinkMenu.TabIndex = 13
        Me.cmdLinkMenu.Text = "Link Menü"
        '
        'cmdFontSepa
        '
        Me.cmdFontSepa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontSepa.Location = New System.Drawing.Point(101, 114)
        Me.cmdFontSepa.Name = "cmdFontSepa"
        Me.cmdFontSepa.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontSepa.TabIndex = 7
        Me.cmdFontSepa.Text = "Text Trenn"
        '
        'cmdSepaBg
        '
        Me.cmdSepaBg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSepaBg.Location = New System.Drawing.Point(8, 114)
        Me.cmdSepaBg.Name = "cmdSepaBg"
        Me.cmdSepaBg.Size = New System.Drawing.Size(88, 21)
        Me.cmdSepaBg.TabIndex = 3
        Me.cmdSepaBg.Text = "HG TrennL"
        '
        'cmdFontOFB
        '
        Me.cmdFontOFB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontOFB.Location = New System.Drawing.Point(194, 48)
        Me.cmdFontOFB.Name = "cmdFontOFB"
        Me.cmdFontOFB.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontOFB.TabIndex = 8
        Me.cmdFontOFB.Text = "Schrift OFB"
        '
        'cmdFontMenu
        '
        Me.cmdFontMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontMenu.Location = New System.Drawing.Point(287, 92)
        Me.cmdFontMenu.Name = "cmdFontMenu"
        Me.cmdFontMenu.Size = New System.Drawing.Size(88, 21)
        Me.cmdFontMenu.TabIndex = 14
        Me.cmdFontMenu.Text = "Schrift Menü"
        '
        'grpGenSymb
        '
        Me.grpGenSymb.Controls.Add(Me.lblGenSymb)
        Me.grpGenSymb.Controls.Add(Me.grpGroup)
        Me.grpGenSymb.Controls.Add(Me.grpCol)
        Me.grpGenSymb.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGenSymb.Location = New System.Drawing.Point(400, 332)
        Me.grpGenSymb.Name = "grpGenSymb"
        Me.grpGenSymb.Size = New System.Drawing.Size(328, 120)
        Me.grpGenSymb.TabIndex = 2
        Me.grpGenSymb.TabStop = False
        Me.grpGenSymb.Text = "Genealogie Symbole"
        '
        'lblGenSymb
        '
        Me.lblGenSymb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGenSymb.Location = New System.Drawing.Point(8, 94)
        Me.lblGenSymb.Name = "lblGenSymb"
        Me.lblGenSymb.Size = New System.Drawing.Size(312, 16)
        Me.lblGenSymb.TabIndex = 2
        Me.lblGenSymb.Text = "Erst Wahl der Gruppe, dann Farbwahl für gewählte Gruppe"
        '
        'grpGroup
        '
        Me.grpGroup.Controls.Add(Me.lblFamCol)
        Me.grpGroup.Controls.Add(Me.lblIndCol)
        Me.grpGroup.Controls.Add(Me.lblFemCol)
        Me.grpGroup.Controls.Add(Me.lblMalCol)
        Me.grpGroup.Controls.Add(Me.rdbFam)
        Me.grpGroup.Controls.Add(Me.rdbFem)
        Me.grpGroup.Controls.Add(Me.rdbInd)
        Me.grpGroup.Controls.Add(Me.rdbMal)
        Me.grpGroup.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGroup.Location = New System.Drawing.Point(8, 16)
        Me.grpGroup.Name = "grpGroup"
        Me.grpGroup.Size = New System.Drawing.Size(226, 70)
        Me.grpGroup.TabIndex = 0
        Me.grpGroup.TabStop = False
        Me.grpGroup.Text = "Gruppenwahl"
        '
        'lblFamCol
        '
        Me.lblFamCol.BackColor = System.Drawing.Color.Black
        Me.lblFamCol.Location = New System.Drawing.Point(206, 41)
        Me.lblFamCol.Name = "lblFamCol"
        Me.lblFamCol.Size = New System.Drawing.Size(12, 12)
        Me.lblFamCol.TabIndex = 19
        '
        'lblIndCol
        '
        Me.lblIndCol.BackColor = System.Drawing.Color.Black
        Me.lblIndCol.Location = New System.Drawing.Point(206, 21)
        Me.lblIndCol.Name = "lblIndCol"
        Me.lblIndCol.Size = New System.Drawing.Size(12, 12)
        Me.lblIndCol.TabIndex = 18
        '
        'lblFemCol
        '
        Me.lblFemCol.BackColor = System.Drawing.Color.Black
        Me.lblFemCol.Location = New System.Drawing.Point(82, 41)
        Me.lblFemCol.Name = "lblFemCol"
        Me.lblFemCol.Size = New System.Drawing.Size(12, 12)
        Me.lblFemCol.TabIndex = 7
        '
        'lblMalCol
        '
        Me.lblMalCol.BackColor = System.Drawing.Color.Black
        Me.lblMalCol.Location = New System.Drawing.Point(82, 21)
        Me.lblMalCol.Name = "lblMalCol"
        Me.lblMalCol.Size = New System.Drawing.Size(12, 12)
        Me.lblMalCol.TabIndex = 6
        '
        'rdbFam
        '
        Me.rdbFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFam.Location = New System.Drawing.Point(104, 38)
        Me.rdbFam.Name = "rdbFam"
        Me.rdbFam.Size = New System.Drawing.Size(112, 17)
        Me.rdbFam.TabIndex = 3
        Me.rdbFam.Text = "Familienereignis"
        '
        'rdbFem
        '
        Me.rdbFem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFem.Location = New System.Drawing.Point(8, 38)
        Me.rdbFem.Name = "rdbFem"
        Me.rdbFem.Size = New System.Drawing.Size(88, 17)
        Me.rdbFem.TabIndex = 1
        Me.rdbFem.Text = "weiblich"
        '
        'rdbInd
        '
        Me.rdbInd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbInd.Location = New System.Drawing.Point(104, 18)
        Me.rdbInd.Name = "rdbInd"
        Me.rdbInd.Size = New System.Drawing.Size(112, 17)
        Me.rdbInd.TabIndex = 2
        Me.rdbInd.Text = "Personenereignis"
        '
        'rdbMal
        '
        Me.rdbMal.Checked = True
        Me.rdbMal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMal.Location = New System.Drawing.Point(8, 18)
        Me.rdbMal.Name = "rdbMal"
        Me.rdbMal.Size = New System.Drawing.Size(88, 17)
        Me.rdbMal.TabIndex = 0
        Me.rdbMal.TabStop = True
        Me.rdbMal.Text = "männlich"
        '
        'grpCol
        '
        Me.grpCol.Controls.Add(Me.cmdCol9)
        Me.grpCol.Controls.Add(Me.cmdCol1)
        Me.grpCol.Controls.Add(Me.cmdCol10)
        Me.grpCol.Controls.Add(Me.cmdCol12)
        Me.grpCol.Controls.Add(Me.cmdCol5)
        Me.grpCol.Controls.Add(Me.cmdCol11)
        Me.grpCol.Controls.Add(Me.cmdCol6)
        Me.grpCol.Controls.Add(Me.cmdCol8)
        Me.grpCol.Controls.Add(Me.cmdCol3)
        Me.grpCol.Controls.Add(Me.cmdCol2)
        Me.grpCol.Controls.Add(Me.cmdCol4)
        Me.grpCol.Controls.Add(Me.cmdCol7)
        Me.grpCol.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpCol.Location = New System.Drawing.Point(242, 16)
        Me.grpCol.Name = "grpCol"
        Me.grpCol.Size = New System.Drawing.Size(78, 70)
        Me.grpCol.TabIndex = 1
        Me.grpCol.TabStop = False
        Me.grpCol.Text = "Farbwahl"
        '
        'cmdCol9
        '
        Me.cmdCol9.BackColor = System.Drawing.Color.Red
        Me.cmdCol9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol9.Location = New System.Drawing.Point(8, 48)
        Me.cmdCol9.Name = "cmdCol9"
        Me.cmdCol9.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol9.TabIndex = 8
        Me.cmdCol9.UseVisualStyleBackColor = False
        '
        'cmdCol1
        '
        Me.cmdCol1.BackColor = System.Drawing.Color.Black
        Me.cmdCol1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol1.Location = New System.Drawing.Point(8, 16)
        Me.cmdCol1.Name = "cmdCol1"
        Me.cmdCol1.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol1.TabIndex = 0
        Me.cmdCol1.UseVisualStyleBackColor = False
        '
        'cmdCol10
        '
        Me.cmdCol10.BackColor = System.Drawing.Color.DarkOrange
        Me.cmdCol10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol10.Location = New System.Drawing.Point(24, 48)
        Me.cmdCol10.Name = "cmdCol10"
        Me.cmdCol10.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol10.TabIndex = 9
        Me.cmdCol10.UseVisualStyleBackColor = False
        '
        'cmdCol12
        '
        Me.cmdCol12.BackColor = System.Drawing.Color.DarkMagenta
        Me.cmdCol12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol12.Location = New System.Drawing.Point(56, 48)
        Me.cmdCol12.Name = "cmdCol12"
        Me.cmdCol12.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol12.TabIndex = 11
        Me.cmdCol12.UseVisualStyleBackColor = False
        '
        'cmdCol5
        '
        Me.cmdCol5.BackColor = System.Drawing.Color.Olive
        Me.cmdCol5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol5.Location = New System.Drawing.Point(8, 32)
        Me.cmdCol5.Name = "cmdCol5"
        Me.cmdCol5.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol5.TabIndex = 4
        Me.cmdCol5.UseVisualStyleBackColor = False
        '
        'cmdCol11
        '
        Me.cmdCol11.BackColor = System.Drawing.Color.Magenta
        Me.cmdCol11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol11.Location = New System.Drawing.Point(40, 48)
        Me.cmdCol11.Name = "cmdCol11"
        Me.cmdCol11.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol11.TabIndex = 10
        Me.cmdCol11.UseVisualStyleBackColor = False
        '
        'cmdCol6
        '
        Me.cmdCol6.BackColor = System.Drawing.Color.Green
        Me.cmdCol6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol6.Location = New System.Drawing.Point(24, 32)
        Me.cmdCol6.Name = "cmdCol6"
        Me.cmdCol6.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol6.TabIndex = 5
        Me.cmdCol6.UseVisualStyleBackColor = False
        '
        'cmdCol8
        '
        Me.cmdCol8.BackColor = System.Drawing.Color.Turquoise
        Me.cmdCol8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol8.Location = New System.Drawing.Point(56, 32)
        Me.cmdCol8.Name = "cmdCol8"
        Me.cmdCol8.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol8.TabIndex = 7
        Me.cmdCol8.UseVisualStyleBackColor = False
        '
        'cmdCol3
        '
        Me.cmdCol3.BackColor = System.Drawing.Color.Blue
        Me.cmdCol3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol3.Location = New System.Drawing.Point(40, 16)
        Me.cmdCol3.Name = "cmdCol3"
        Me.cmdCol3.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol3.TabIndex = 2
        Me.cmdCol3.UseVisualStyleBackColor = False
        '
        'cmdCol2
        '
        Me.cmdCol2.BackColor = System.Drawing.Color.Gray
        Me.cmdCol2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol2.Location = New System.Drawing.Point(24, 16)
        Me.cmdCol2.Name = "cmdCol2"
        Me.cmdCol2.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol2.TabIndex = 1
        Me.cmdCol2.UseVisualStyleBackColor = False
        '
        'cmdCol4
        '
        Me.cmdCol4.BackColor = System.Drawing.Color.Maroon
        Me.cmdCol4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol4.Location = New System.Drawing.Point(56, 16)
        Me.cmdCol4.Name = "cmdCol4"
        Me.cmdCol4.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol4.TabIndex = 3
        Me.cmdCol4.UseVisualStyleBackColor = False
        '
        'cmdCol7
        '
        Me.cmdCol7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCol7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCol7.Location = New System.Drawing.Point(40, 32)
        Me.cmdCol7.Name = "cmdCol7"
        Me.cmdCol7.Size = New System.Drawing.Size(12, 12)
        Me.cmdCol7.TabIndex = 6
        Me.cmdCol7.UseVisualStyleBackColor = False
        '
        'grpLayout
        '
        Me.grpLayout.Controls.Add(Me.lblVzlGp)
        Me.grpLayout.Controls.Add(Me.lblGrpL)
        Me.grpLayout.Controls.Add(Me.lblNam)
        Me.grpLayout.Controls.Add(Me.lblNamTxt)
        Me.grpLayout.Controls.Add(Me.lblSepL)
        Me.grpLayout.Controls.Add(Me.lblGrpN)
        Me.grpLayout.Controls.Add(Me.lblOfbTxt3)
        Me.grpLayout.Controls.Add(Me.lblOfbTxt)
        Me.grpLayout.Controls.Add(Me.lblMenuB2)
        Me.grpLayout.Controls.Add(Me.lblMenuNam1)
        Me.grpLayout.Controls.Add(Me.lblMenuC)
        Me.grpLayout.Controls.Add(Me.lblMenuB3)
        Me.grpLayout.Controls.Add(Me.lblMenuB1)
        Me.grpLayout.Controls.Add(Me.lblMenuA3)
        Me.grpLayout.Controls.Add(Me.lblMenuA2)
        Me.grpLayout.Controls.Add(Me.lstNam1)
        Me.grpLayout.Controls.Add(Me.lstLink1)
        Me.grpLayout.Controls.Add(Me.lblLink3)
        Me.grpLayout.Controls.Add(Me.lstOfbTxt)
        Me.grpLayout.Controls.Add(Me.lblLink2)
        Me.grpLayout.Controls.Add(Me.lblLink1)
        Me.grpLayout.Controls.Add(Me.lblOfbUtit)
        Me.grpLayout.Controls.Add(Me.lblMenuA1)
        Me.grpLayout.Controls.Add(Me.lblMenu)
        Me.grpLayout.Controls.Add(Me.lblMenuNam0)
        Me.grpLayout.Controls.Add(Me.lblMenuPers)
        Me.grpLayout.Controls.Add(Me.lblOfbTit)
        Me.grpLayout.Location = New System.Drawing.Point(8, 8)
        Me.grpLayout.Name = "grpLayout"
        Me.grpLayout.Size = New System.Drawing.Size(720, 322)
        Me.grpLayout.TabIndex = 53
        Me.grpLayout.TabStop = False
        '
        'lblVzlGp
        '
        Me.lblVzlGp.AutoSize = True
        Me.lblVzlGp.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblVzlGp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVzlGp.Location = New System.Drawing.Point(297, 62)
        Me.lblVzlGp.Name = "lblVzlGp"
        Me.lblVzlGp.Size = New System.Drawing.Size(56, 16)
        Me.lblVzlGp.TabIndex = 39
        Me.lblVzlGp.Text = "Hamann"
        '
        'lblGrpL
        '
        Me.lblGrpL.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblGrpL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrpL.Location = New System.Drawing.Point(206, 267)
        Me.lblGrpL.Name = "lblGrpL"
        Me.lblGrpL.Size = New System.Drawing.Size(277, 24)
        Me.lblGrpL.TabIndex = 38
        Me.lblGrpL.Text = "Ehegatten / Partner , Kinder , ..."
        Me.lblGrpL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNam
        '
        Me.lblNam.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNam.BackColor = System.Drawing.Color.White
        Me.lblNam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNam.Location = New System.Drawing.Point(492, 198)
        Me.lblNam.Name = "lblNam"
        Me.lblNam.Size = New System.Drawing.Size(136, 24)
        Me.lblNam.TabIndex = 37
        Me.lblNam.Text = "Benennung:"
        Me.lblNam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNamTxt
        '
        Me.lblNamTxt.BackColor = System.Drawing.Color.White
        Me.lblNamTxt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNamTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamTxt.Location = New System.Drawing.Point(624, 198)
        Me.lblNamTxt.Name = "lblNamTxt"
        Me.lblNamTxt.Size = New System.Drawing.Size(79, 24)
        Me.lblNamTxt.TabIndex = 36
        Me.lblNamTxt.Text = "Text"
        Me.lblNamTxt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSepL
        '
        Me.lblSepL.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblSepL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSepL.Location = New System.Drawing.Point(485, 267)
        Me.lblSepL.Name = "lblSepL"
        Me.lblSepL.Size = New System.Drawing.Size(217, 24)
        Me.lblSepL.TabIndex = 14
        Me.lblSepL.Text = " Trennline"
        Me.lblSepL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGrpN
        '
        Me.lblGrpN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGrpN.BackColor = System.Drawing.Color.White
        Me.lblGrpN.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrpN.Location = New System.Drawing.Point(206, 246)
        Me.lblGrpN.Name = "lblGrpN"
        Me.lblGrpN.Size = New System.Drawing.Size(412, 20)
        Me.lblGrpN.TabIndex = 34
        Me.lblGrpN.Text = "Kinder, Ehen / Partnerschaften:"
        Me.lblGrpN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOfbTxt3
        '
        Me.lblOfbTxt3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOfbTxt3.BackColor = System.Drawing.Color.White
        Me.lblOfbTxt3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOfbTxt3.Location = New System.Drawing.Point(487, 222)
        Me.lblOfbTxt3.Name = "lblOfbTxt3"
        Me.lblOfbTxt3.Size = New System.Drawing.Size(136, 24)
        Me.lblOfbTxt3.TabIndex = 35
        Me.lblOfbTxt3.Text = "Link zu ..."
        Me.lblOfbTxt3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOfbTxt
        '
        Me.lblOfbTxt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOfbTxt.BackColor = System.Drawing.Color.White
        Me.lblOfbTxt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOfbTxt.Location = New System.Drawing.Point(206, 289)
        Me.lblOfbTxt.Name = "lblOfbTxt"
        Me.lblOfbTxt.Size = New System.Drawing.Size(320, 24)
        Me.lblOfbTxt.TabIndex = 33
        Me.lblOfbTxt.Text = "... und die weiteren Daten"
        Me.lblOfbTxt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMenuB2
        '
        Me.lblMenuB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMenuB2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenuB2.ForeColor = System.Drawing.Color.Black
        Me.lblMenuB2.Location = New System.Drawing.Point(356, 26)
        Me.lblMenuB2.Name = "lblMenuB2"
        Me.lblMenuB2.Size = New System.Drawing.Size(22, 20)
        Me.lblMenuB2.TabIndex = 32
        Me.lblMenuB2.Text = "I J"
        Me.lblMenuB2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMenuNam1
        '
        Me.lblMenuNam1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMenuNam1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblMenuNam1.ForeColor = System.Drawing.Color.Maroon
        Me.lblMenuNam1.Location = New System.Drawing.Point(27, 64)
        Me.lblMenuNam1.Name = "lblMenuNam1"
        Me.lblMenuNam1.Size = New System.Drawing.Size(100, 192)
        Me.lblMenuNam1.TabIndex = 31
        Me.lblMenuNam1.Text = "Hamann Kamann Lofrau  Losinger Mayer Schmidt Schulze Zimmerer"
        Me.lblMenuNam1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMenuC
        '
        Me.lblMenuC.BackColor = System.Drawing.Color.Gray
        Me.lblMenuC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenuC.ForeColor = System.Drawing.Color.White
        Me.lblMenuC.Location = New System.Drawing.Point(339, 29)
        Me.lblMenuC.Name = "lblMenuC"
        Me.lblMenuC.Size = New System.Drawing.Size(13, 16)
        Me.lblMenuC.TabIndex = 30
        Me.lblMenuC.Text = "H"
        Me.lblMenuC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMenuB3
        '
        Me.lblMenuB3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMenuB3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenuB3.ForeColor = System.Drawing.Color.Black
        Me.lblMenuB3.Location = New System.Drawing.Point(423, 26)
        Me.lblMenuB3.Name = "lblMenuB3"
        Me.lblMenuB3.Size = New System.Drawing.Size(60, 20)
        Me.lblMenuB3.TabIndex = 29
        Me.lblMenuB3.Text = "...  X Y Z"
        Me.lblMenuB3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMenuB1
        '
        Me.lblMenuB1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMenuB1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenuB1.ForeColor = System.Drawing.Color.Black
        Me.lblMenuB1.Location = New System.Drawing.Point(269, 26)
        Me.lblMenuB1.Name = "lblMenuB1"
        Me.lblMenuB1.Size = New System.Drawing.Size(70, 20)
        Me.lblMenuB1.TabIndex = 28
        Me.lblMenuB1.Text = "C D E F G"
        Me.lblMenuB1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMenuA3
        '
        Me.lblMenuA3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMenuA3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenuA3.ForeColor = System.Drawing.Color.Maroon
        Me.lblMenuA3.Location = New System.Drawing.Point(204, 26)
        Me.lblMenuA3.Name = "lblMenuA3"
        Me.lblMenuA3.Size = New System.Drawing.Size(326, 20)
        Me.lblMenuA3.TabIndex = 27
        Me.lblMenuA3.Text = "<   A B                            K L M                   >  "
        Me.lblMenuA3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMenuA2
        '
        Me.lblMenuA2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMenuA2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMenuA2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenuA2.ForeColor = System.Drawing.Color.Maroon
        Me.lblMenuA2.Location = New System.Drawing.Point(537, 26)
        Me.lblMenuA2.Name = "lblMenuA2"
        Me.lblMenuA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMenuA2.Size = New System.Drawing.Size(165, 21)
        Me.lblMenuA2.TabIndex = 26
        Me.lblMenuA2.Text = " [Übersicht]"
        Me.lblMenuA2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstNam1
        '
        Me.lstNam1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lstNam1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstNam1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNam1.ItemHeight = 16
        Me.lstNam1.Items.AddRange(New Object() {"Hamann, Bernhard", "Hamann, Daniel Oskar"})
        Me.lstNam1.Location = New System.Drawing.Point(318, 81)
        Me.lstNam1.Name = "lstNam1"
        Me.lstNam1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstNam1.Size = New System.Drawing.Size(184, 32)
        Me.lstNam1.TabIndex = 25
        Me.lstNam1.TabStop = False
        '
        'lstLink1
        '
        Me.lstLink1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lstLink1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstLink1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLink1.ForeColor = System.Drawing.Color.Maroon
        Me.lstLink1.ItemHeight = 16
        Me.lstLink1.Items.AddRange(New Object() {" «6» ", " «9» "})
        Me.lstLink1.Location = New System.Drawing.Point(506, 81)
        Me.lstLink1.Name = "lstLink1"
        Me.lstLink1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstLink1.Size = New System.Drawing.Size(32, 32)
        Me.lstLink1.TabIndex = 22
        Me.lstLink1.TabStop = False
        '
        'lblLink3
        '
        Me.lblLink3.BackColor = System.Drawing.Color.White
        Me.lblLink3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink3.ForeColor = System.Drawing.Color.Blue
        Me.lblLink3.Location = New System.Drawing.Point(624, 222)
        Me.lblLink3.Name = "lblLink3"
        Me.lblLink3.Size = New System.Drawing.Size(79, 24)
        Me.lblLink3.TabIndex = 19
        Me.lblLink3.Text = "«234»"
        Me.lblLink3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstOfbTxt
        '
        Me.lstOfbTxt.BackColor = System.Drawing.Color.White
        Me.lstOfbTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstOfbTxt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOfbTxt.ItemHeight = 16
        Me.lstOfbTxt.Items.AddRange(New Object() {"Nachname, Vorname", "Datenfelder der Person und Familie"})
        Me.lstOfbTxt.Location = New System.Drawing.Point(206, 200)
        Me.lstOfbTxt.Name = "lstOfbTxt"
        Me.lstOfbTxt.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOfbTxt.Size = New System.Drawing.Size(506, 48)
        Me.lstOfbTxt.TabIndex = 20
        Me.lstOfbTxt.TabStop = False
        '
        'lblLink2
        '
        Me.lblLink2.BackColor = System.Drawing.Color.White
        Me.lblLink2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink2.ForeColor = System.Drawing.Color.Blue
        Me.lblLink2.Location = New System.Drawing.Point(160, 200)
        Me.lblLink2.Name = "lblLink2"
        Me.lblLink2.Size = New System.Drawing.Size(40, 24)
        Me.lblLink2.TabIndex = 18
        Me.lblLink2.Text = "123"
        Me.lblLink2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLink1
        '
        Me.lblLink1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLink1.BackColor = System.Drawing.Color.White
        Me.lblLink1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink1.ForeColor = System.Drawing.Color.Blue
        Me.lblLink1.Location = New System.Drawing.Point(300, 179)
        Me.lblLink1.Name = "lblLink1"
        Me.lblLink1.Size = New System.Drawing.Size(256, 24)
        Me.lblLink1.TabIndex = 16
        Me.lblLink1.Text = " «    +    <   Übersicht   >    +    » "
        Me.lblLink1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOfbUtit
        '
        Me.lblOfbUtit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOfbUtit.BackColor = System.Drawing.Color.White
        Me.lblOfbUtit.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOfbUtit.Location = New System.Drawing.Point(318, 155)
        Me.lblOfbUtit.Name = "lblOfbUtit"
        Me.lblOfbUtit.Size = New System.Drawing.Size(220, 24)
        Me.lblOfbUtit.TabIndex = 15
        Me.lblOfbUtit.Text = "Detailliste"
        Me.lblOfbUtit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMenuA1
        '
        Me.lblMenuA1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMenuA1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMenuA1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenuA1.ForeColor = System.Drawing.Color.Maroon
        Me.lblMenuA1.Location = New System.Drawing.Point(18, 26)
        Me.lblMenuA1.Name = "lblMenuA1"
        Me.lblMenuA1.Size = New System.Drawing.Size(686, 22)
        Me.lblMenuA1.TabIndex = 13
        Me.lblMenuA1.Text = " [Übersicht]"
        Me.lblMenuA1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMenu
        '
        Me.lblMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMenu.BackColor = System.Drawing.Color.White
        Me.lblMenu.Location = New System.Drawing.Point(8, 16)
        Me.lblMenu.Name = "lblMenu"
        Me.lblMenu.Size = New System.Drawing.Size(704, 40)
        Me.lblMenu.TabIndex = 9
        '
        'lblMenuNam0
        '
        Me.lblMenuNam0.BackColor = System.Drawing.SystemColors.Control
        Me.lblMenuNam0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenuNam0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMenuNam0.Location = New System.Drawing.Point(8, 56)
        Me.lblMenuNam0.Name = "lblMenuNam0"
        Me.lblMenuNam0.Size = New System.Drawing.Size(144, 260)
        Me.lblMenuNam0.TabIndex = 10
        '
        'lblMenuPers
        '
        Me.lblMenuPers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMenuPers.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMenuPers.Location = New System.Drawing.Point(152, 56)
        Me.lblMenuPers.Name = "lblMenuPers"
        Me.lblMenuPers.Size = New System.Drawing.Size(560, 64)
        Me.lblMenuPers.TabIndex = 11
        '
        'lblOfbTit
        '
        Me.lblOfbTit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOfbTit.BackColor = System.Drawing.Color.White
        Me.lblOfbTit.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOfbTit.Location = New System.Drawing.Point(152, 120)
        Me.lblOfbTit.Name = "lblOfbTit"
        Me.lblOfbTit.Size = New System.Drawing.Size(560, 196)
        Me.lblOfbTit.TabIndex = 12
        Me.lblOfbTit.Text = "Familienbuch ""Demo"""
        Me.lblOfbTit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(640, 513)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(72, 24)
        Me.cmdSchliessen.TabIndex = 5
        Me.cmdSchliessen.Text = "S&chließen"
        '
        'grpColFontDatei
        '
        Me.grpColFontDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpColFontDatei.Controls.Add(Me.txtColoFontDatei)
        Me.grpColFontDatei.Controls.Add(Me.cmdColFontSpeicher)
        Me.grpColFontDatei.Controls.Add(Me.cmdNeu)
        Me.grpColFontDatei.Controls.Add(Me.cmdColFontLade)
        Me.grpColFontDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpColFontDatei.Location = New System.Drawing.Point(136, 500)
        Me.grpColFontDatei.Name = "grpColFontDatei"
        Me.grpColFontDatei.Size = New System.Drawing.Size(472, 44)
        Me.grpColFontDatei.TabIndex = 0
        Me.grpColFontDatei.TabStop = False
        Me.grpColFontDatei.Text = "Farbpaletten Datei"
        '
        'txtColoFontDatei
        '
        Me.txtColoFontDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtColoFontDatei.Location = New System.Drawing.Point(39, 15)
        Me.txtColoFontDatei.Name = "txtColoFontDatei"
        Me.txtColoFontDatei.ReadOnly = True
        Me.txtColoFontDatei.Size = New System.Drawing.Size(361, 20)
        Me.txtColoFontDatei.TabIndex = 3
        Me.txtColoFontDatei.TabStop = False
        Me.txtColoFontDatei.WordWrap = False
        '
        'cmdColFontSpeicher
        '
        Me.cmdColFontSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdColFontSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdColFontSpeicher.Image = CType(resources.GetObject("cmdColFontSpeicher.Image"), System.Drawing.Image)
        Me.cmdColFontSpeicher.Location = New System.Drawing.Point(439, 12)
        Me.cmdColFontSpeicher.Name = "cmdColFontSpeicher"
        Me.cmdColFontSpeicher.Size = New System.Drawing.Size(23, 25)
        Me.cmdColFontSpeicher.TabIndex = 1
        '
        'cmdNeu
        '
        Me.cmdNeu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNeu.Image = CType(resources.GetObject("cmdNeu.Image"), System.Drawing.Image)
        Me.cmdNeu.Location = New System.Drawing.Point(8, 13)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(23, 24)
        Me.cmdNeu.TabIndex = 2
        '
        'cmdColFontLade
        '
        Me.cmdColFontLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdColFontLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdColFontLade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdColFontLade.Image = CType(resources.GetObject("cmdColFontLade.Image"), System.Drawing.Image)
        Me.cmdColFontLade.Location = New System.Drawing.Point(409, 13)
        Me.cmdColFontLade.Name = "cmdColFontLade"
        Me.cmdColFontLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdColFontLade.TabIndex = 0
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(621, 541)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(112, 16)
        Me.lblVersion.TabIndex = 54
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(2, 541)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 55
        Me.lblCopyR.Text = "©  Karl Beispiel,  2007-2023"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblColFont
        '
        Me.lblColFont.Location = New System.Drawing.Point(8, 8)
        Me.lblColFont.Name = "lblColFont"
        Me.lblColFont.Size = New System.Drawing.Size(16, 16)
        Me.lblColFont.TabIndex = 57
        Me.lblColFont.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'dlgColFont
        '
        Me.dlgColFont.FullOpen = True
        '
        'dlgFont
        '
        Me.dlgFont.AllowVerticalFonts = False
        Me.dlgFont.FontMustExist = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 556)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(736, 22)
        Me.StatusStrip1.TabIndex = 58
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(0, 17)
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.Maroon
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(76, 513)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 24)
        Me.cmdHome.TabIndex = 76
        Me.cmdHome.UseVisualStyleBackColor = True
        '
        'lblKomfMenu
        '
        Me.lblKomfMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKomfMenu.Location = New System.Drawing.Point(398, 466)
        Me.lblKomfMenu.Name = "lblKomfMenu"
        Me.lblKomfMenu.Size = New System.Drawing.Size(231, 16)
        Me.lblKomfMenu.TabIndex = 2
        Me.lblKomfMenu.Text = "Ausrichtung Komfort Darstellung Menü links"
        Me.lblKomfMenu.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbKomfMenu
        '
        Me.cmbKomfMenu.DisplayMember = "0"
        Me.cmbKomfMenu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKomfMenu.FormattingEnabled = True
        Me.cmbKomfMenu.Items.AddRange(New Object() {"zentriert", "links", "rechts"})
        Me.cmbKomfMenu.Location = New System.Drawing.Point(631, 463)
        Me.cmbKomfMenu.Name = "cmbKomfMenu"
        Me.cmbKomfMenu.Size = New System.Drawing.Size(60, 21)
        Me.cmbKomfMenu.TabIndex = 77
        '
        'frmColorFont
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSchliessen
        Me.ClientSize = New System.Drawing.Size(736, 578)
        Me.Controls.Add(Me.cmbKomfMenu)
        Me.Controls.Add(Me.lblKomfMenu)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.grpOfbBericht)
        Me.Controls.Add(Me.grpGenSymb)
        Me.Controls.Add(Me.grpLayout)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.grpColFontDatei)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.lblColFont)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(752, 616)
        Me.Name = "frmColorFont"
        Me.Text = "Form1"
        Me.grpOfbBericht.ResumeLayout(False)
        Me.grpOfbBericht.PerformLayout()
        Me.grpGenSymb.ResumeLayout(False)
        Me.grpGroup.ResumeLayout(False)
        Me.grpCol.ResumeLayout(False)
        Me.grpLayout.ResumeLayout(False)
        Me.grpLayout.PerformLayout()
        Me.grpColFontDatei.ResumeLayout(False)
        Me.grpColFontDatei.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
