Partial Class FrmPrintOpt
    Inherits System.Windows.Forms.Form
    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintOpt))
        Me.lblWordExpl0 = New System.Windows.Forms.Label()
        Me.stsPanel = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabWordOpt = New System.Windows.Forms.TabPage()
        Me.grpSplitPrint = New System.Windows.Forms.GroupBox()
        Me.lblExplSplitWord1 = New System.Windows.Forms.Label()
        Me.pnlSplitPrint = New System.Windows.Forms.Panel()
        Me.nudSplitPrint = New System.Windows.Forms.NumericUpDown()
        Me.pnlSplit7 = New System.Windows.Forms.Panel()
        Me.txtSplit7 = New System.Windows.Forms.TextBox()
        Me.lblSplit7 = New System.Windows.Forms.Label()
        Me.lblSplit9 = New System.Windows.Forms.Label()
        Me.pnlSplit8 = New System.Windows.Forms.Panel()
        Me.txtSplit8 = New System.Windows.Forms.TextBox()
        Me.lblSplit8 = New System.Windows.Forms.Label()
        Me.pnlSplit3 = New System.Windows.Forms.Panel()
        Me.txtSplit3 = New System.Windows.Forms.TextBox()
        Me.lblSplit3 = New System.Windows.Forms.Label()
        Me.pnlSplit6 = New System.Windows.Forms.Panel()
        Me.txtSplit6 = New System.Windows.Forms.TextBox()
        Me.lblSplit6 = New System.Windows.Forms.Label()
        Me.pnlSplit5 = New System.Windows.Forms.Panel()
        Me.txtSplit5 = New System.Windows.Forms.TextBox()
        Me.lblSplit5 = New System.Windows.Forms.Label()
        Me.pnlSplit4 = New System.Windows.Forms.Panel()
        Me.txtSplit4 = New System.Windows.Forms.TextBox()
        Me.lblSplit4 = New System.Windows.Forms.Label()
        Me.pnlSplit2 = New System.Windows.Forms.Panel()
        Me.txtSplit2 = New System.Windows.Forms.TextBox()
        Me.lblSplit2 = New System.Windows.Forms.Label()
        Me.pnlSplit1 = New System.Windows.Forms.Panel()
        Me.txtSplit1 = New System.Windows.Forms.TextBox()
        Me.lblSplit1 = New System.Windows.Forms.Label()
        Me.lblExplSplitWord = New System.Windows.Forms.Label()
        Me.lblSplitWord = New System.Windows.Forms.Label()
        Me.grpPrintOpt = New System.Windows.Forms.GroupBox()
        Me.chkPrntTabSplit = New System.Windows.Forms.CheckBox()
        Me.pnlPrintLink = New System.Windows.Forms.Panel()
        Me.chkPrintLfdNr = New System.Windows.Forms.CheckBox()
        Me.lblPrintLink = New System.Windows.Forms.Label()
        Me.cmbPrintLink = New System.Windows.Forms.ComboBox()
        Me.chkHrDel = New System.Windows.Forms.CheckBox()
        Me.chkPrintDelCss = New System.Windows.Forms.CheckBox()
        Me.chkPrintLinkDel = New System.Windows.Forms.CheckBox()
        Me.chkPrtKopfFuss = New System.Windows.Forms.CheckBox()
        Me.chkPrntSplit = New System.Windows.Forms.CheckBox()
        Me.tabWordFnt = New System.Windows.Forms.TabPage()
        Me.grpFontSel = New System.Windows.Forms.GroupBox()
        Me.cmdNeuFont = New System.Windows.Forms.Button()
        Me.chkFont = New System.Windows.Forms.CheckBox()
        Me.lblFontSel = New System.Windows.Forms.Label()
        Me.cmdFont = New System.Windows.Forms.Button()
        Me.grpFontEvent = New System.Windows.Forms.GroupBox()
        Me.lblFontExpl2 = New System.Windows.Forms.Label()
        Me.lblFontZei = New System.Windows.Forms.Label()
        Me.txtFontZei = New System.Windows.Forms.TextBox()
        Me.lblFontEvent1 = New System.Windows.Forms.Label()
        Me.pnlFontEvent = New System.Windows.Forms.Panel()
        Me.lblFontSize = New System.Windows.Forms.Label()
        Me.lblFontEvent2 = New System.Windows.Forms.Label()
        Me.pnlMale = New System.Windows.Forms.Panel()
        Me.picMale = New System.Windows.Forms.PictureBox()
        Me.rdbMalGf = New System.Windows.Forms.RadioButton()
        Me.rdbMalGr = New System.Windows.Forms.RadioButton()
        Me.rdbMalSf = New System.Windows.Forms.RadioButton()
        Me.txtMale = New System.Windows.Forms.TextBox()
        Me.pnlDia = New System.Windows.Forms.Panel()
        Me.picDia = New System.Windows.Forms.PictureBox()
        Me.rdbDaGf = New System.Windows.Forms.RadioButton()
        Me.rdbDaGr = New System.Windows.Forms.RadioButton()
        Me.rdbDaSf = New System.Windows.Forms.RadioButton()
        Me.txtDia = New System.Windows.Forms.TextBox()
        Me.pnlFema = New System.Windows.Forms.Panel()
        Me.picFema = New System.Windows.Forms.PictureBox()
        Me.rdbFemGf = New System.Windows.Forms.RadioButton()
        Me.rdbFemGr = New System.Windows.Forms.RadioButton()
        Me.rdbFemSf = New System.Windows.Forms.RadioButton()
        Me.txtFema = New System.Windows.Forms.TextBox()
        Me.pnlSepa = New System.Windows.Forms.Panel()
        Me.picSepa = New System.Windows.Forms.PictureBox()
        Me.rdbPdGf = New System.Windows.Forms.RadioButton()
        Me.rdbPdGr = New System.Windows.Forms.RadioButton()
        Me.rdbPdSf = New System.Windows.Forms.RadioButton()
        Me.txtSepa = New System.Windows.Forms.TextBox()
        Me.pnlUnkn = New System.Windows.Forms.Panel()
        Me.rdbUnkGf = New System.Windows.Forms.RadioButton()
        Me.rdbUnkGr = New System.Windows.Forms.RadioButton()
        Me.rdbUnkSf = New System.Windows.Forms.RadioButton()
        Me.txtUnkn = New System.Windows.Forms.TextBox()
        Me.lblGenzS = New System.Windows.Forms.Label()
        Me.pnlChr = New System.Windows.Forms.Panel()
        Me.picChr = New System.Windows.Forms.PictureBox()
        Me.rdbChGf = New System.Windows.Forms.RadioButton()
        Me.rdbChGr = New System.Windows.Forms.RadioButton()
        Me.rdbChSf = New System.Windows.Forms.RadioButton()
        Me.txtChr = New System.Windows.Forms.TextBox()
        Me.pnlBuri = New System.Windows.Forms.Panel()
        Me.picBuri = New System.Windows.Forms.PictureBox()
        Me.rdbBuGf = New System.Windows.Forms.RadioButton()
        Me.rdbBuGr = New System.Windows.Forms.RadioButton()
        Me.rdbBuSf = New System.Windows.Forms.RadioButton()
        Me.txtBuri = New System.Windows.Forms.TextBox()
        Me.pnlPart = New System.Windows.Forms.Panel()
        Me.picPart = New System.Windows.Forms.PictureBox()
        Me.rdbPmGf = New System.Windows.Forms.RadioButton()
        Me.rdbPmGr = New System.Windows.Forms.RadioButton()
        Me.rdbPmSf = New System.Windows.Forms.RadioButton()
        Me.txtPart = New System.Windows.Forms.TextBox()
        Me.pnlDiv = New System.Windows.Forms.Panel()
        Me.picDiv = New System.Windows.Forms.PictureBox()
        Me.rdbDiGr = New System.Windows.Forms.RadioButton()
        Me.rdbDiGf = New System.Windows.Forms.RadioButton()
        Me.rdbDiSf = New System.Windows.Forms.RadioButton()
        Me.txtDiv = New System.Windows.Forms.TextBox()
        Me.pnlBirt = New System.Windows.Forms.Panel()
        Me.picBirt = New System.Windows.Forms.PictureBox()
        Me.rdbBiGf = New System.Windows.Forms.RadioButton()
        Me.rdbBiGr = New System.Windows.Forms.RadioButton()
        Me.rdbBiSf = New System.Windows.Forms.RadioButton()
        Me.txtBirt = New System.Windows.Forms.TextBox()
        Me.pnlMarr = New System.Windows.Forms.Panel()
        Me.picMarr = New System.Windows.Forms.PictureBox()
        Me.rdbMaGr = New System.Windows.Forms.RadioButton()
        Me.rdbMaGf = New System.Windows.Forms.RadioButton()
        Me.rdbMaSf = New System.Windows.Forms.RadioButton()
        Me.txtMarr = New System.Windows.Forms.TextBox()
        Me.pnlDeat = New System.Windows.Forms.Panel()
        Me.picDeat = New System.Windows.Forms.PictureBox()
        Me.rdbDeGf = New System.Windows.Forms.RadioButton()
        Me.rdbDeGr = New System.Windows.Forms.RadioButton()
        Me.rdbDeSf = New System.Windows.Forms.RadioButton()
        Me.txtDeat = New System.Windows.Forms.TextBox()
        Me.lblGenzF = New System.Windows.Forms.Label()
        Me.lblGenzP = New System.Windows.Forms.Label()
        Me.tabWordGen = New System.Windows.Forms.TabPage()
        Me.grpWordExpl = New System.Windows.Forms.GroupBox()
        Me.lblWordExpl3 = New System.Windows.Forms.Label()
        Me.lblWordExpl1 = New System.Windows.Forms.Label()
        Me.lblWordExpl2 = New System.Windows.Forms.Label()
        Me.cmdNeuOpt = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgFont = New System.Windows.Forms.FontDialog()
        Me.lblFontExpl = New System.Windows.Forms.Label()
        Me.chkPaddg = New System.Windows.Forms.CheckBox()
        Me.stsPanel.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabWordOpt.SuspendLayout()
        Me.grpSplitPrint.SuspendLayout()
        Me.pnlSplitPrint.SuspendLayout()
        CType(Me.nudSplitPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSplit7.SuspendLayout()
        Me.pnlSplit8.SuspendLayout()
        Me.pnlSplit3.SuspendLayout()
        Me.pnlSplit6.SuspendLayout()
        Me.pnlSplit5.SuspendLayout()
        Me.pnlSplit4.SuspendLayout()
        Me.pnlSplit2.SuspendLayout()
        Me.pnlSplit1.SuspendLayout()
        Me.grpPrintOpt.SuspendLayout()
        Me.pnlPrintLink.SuspendLayout()
        Me.tabWordFnt.SuspendLayout()
        Me.grpFontSel.SuspendLayout()
        Me.grpFontEvent.SuspendLayout()
        Me.pnlFontEvent.SuspendLayout()
        Me.pnlMale.SuspendLayout()
        CType(Me.picMale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDia.SuspendLayout()
        CType(Me.picDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFema.SuspendLayout()
        CType(Me.picFema, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSepa.SuspendLayout()
        CType(Me.picSepa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUnkn.SuspendLayout()
        Me.pnlChr.SuspendLayout()
        CType(Me.picChr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBuri.SuspendLayout()
        CType(Me.picBuri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPart.SuspendLayout()
        CType(Me.picPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDiv.SuspendLayout()
        CType(Me.picDiv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBirt.SuspendLayout()
        CType(Me.picBirt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMarr.SuspendLayout()
        CType(Me.picMarr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDeat.SuspendLayout()
        CType(Me.picDeat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabWordGen.SuspendLayout()
        Me.grpWordExpl.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWordExpl0
        '
        Me.lblWordExpl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWordExpl0.Location = New System.Drawing.Point(8, 16)
        Me.lblWordExpl0.Name = "lblWordExpl0"
        Me.lblWordExpl0.Size = New System.Drawing.Size(492, 26)
        Me.lblWordExpl0.TabIndex = 1
        Me.lblWordExpl0.Text = "Dies dient zur Optimierung der Ausgaben für Drucker und ""MS Word"". Für ""Open Off" & _
    "ice"" und ""Libre Office"" funktioniert es leider nicht korrekt."
        '
        'stsPanel
        '
        Me.stsPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.stsPanel.Location = New System.Drawing.Point(0, 408)
        Me.stsPanel.Name = "stsPanel"
        Me.stsPanel.Size = New System.Drawing.Size(544, 22)
        Me.stsPanel.TabIndex = 12
        Me.stsPanel.Text = "StatusStrip1"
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
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(449, 375)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(80, 24)
        Me.cmdSchliessen.TabIndex = 9
        Me.cmdSchliessen.Text = "S&chließen"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabWordOpt)
        Me.TabControl1.Controls.Add(Me.tabWordFnt)
        Me.TabControl1.Controls.Add(Me.tabWordGen)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(529, 360)
        Me.TabControl1.TabIndex = 0
        '
        'tabWordOpt
        '
        Me.tabWordOpt.BackColor = System.Drawing.SystemColors.Control
        Me.tabWordOpt.Controls.Add(Me.grpSplitPrint)
        Me.tabWordOpt.Controls.Add(Me.grpPrintOpt)
        Me.tabWordOpt.Location = New System.Drawing.Point(4, 22)
        Me.tabWordOpt.Name = "tabWordOpt"
        Me.tabWordOpt.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWordOpt.Size = New System.Drawing.Size(521, 334)
        Me.tabWordOpt.TabIndex = 3
        Me.tabWordOpt.Text = "Weitere Optionen"
        '
        'grpSplitPrint
        '
        Me.grpSplitPrint.Controls.Add(Me.lblExplSplitWord1)
        Me.grpSplitPrint.Controls.Add(Me.pnlSplitPrint)
        Me.grpSplitPrint.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSplitPrint.Location = New System.Drawing.Point(8, 130)
        Me.grpSplitPrint.Name = "grpSplitPrint"
        Me.grpSplitPrint.Size = New System.Drawing.Size(505, 144)
        Me.grpSplitPrint.TabIndex = 1
        Me.grpSplitPrint.TabStop = False
        Me.grpSplitPrint.Text = "Aufteilung der Gesamtdatei"
        '
        'lblExplSplitWord1
        '
        Me.lblExplSplitWord1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblExplSplitWord1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExplSplitWord1.Location = New System.Drawing.Point(14, 107)
        Me.lblExplSplitWord1.Name = "lblExplSplitWord1"
        Me.lblExplSplitWord1.Size = New System.Drawing.Size(481, 26)
        Me.lblExplSplitWord1.TabIndex = 4
        Me.lblExplSplitWord1.Text = "Label1"
        '
        'pnlSplitPrint
        '
        Me.pnlSplitPrint.Controls.Add(Me.nudSplitPrint)
        Me.pnlSplitPrint.Controls.Add(Me.pnlSplit7)
        Me.pnlSplitPrint.Controls.Add(Me.lblSplit9)
        Me.pnlSplitPrint.Controls.Add(Me.pnlSplit8)
        Me.pnlSplitPrint.Controls.Add(Me.pnlSplit3)
        Me.pnlSplitPrint.Controls.Add(Me.pnlSplit6)
        Me.pnlSplitPrint.Controls.Add(Me.pnlSplit5)
        Me.pnlSplitPrint.Controls.Add(Me.pnlSplit4)
        Me.pnlSplitPrint.Controls.Add(Me.pnlSplit2)
        Me.pnlSplitPrint.Controls.Add(Me.pnlSplit1)
        Me.pnlSplitPrint.Controls.Add(Me.lblExplSplitWord)
        Me.pnlSplitPrint.Controls.Add(Me.lblSplitWord)
        Me.pnlSplitPrint.Enabled = False
        Me.pnlSplitPrint.Location = New System.Drawing.Point(1, 16)
        Me.pnlSplitPrint.Name = "pnlSplitPrint"
        Me.pnlSplitPrint.Size = New System.Drawing.Size(376, 89)
        Me.pnlSplitPrint.TabIndex = 1
        '
        'nudSplitPrint
        '
        Me.nudSplitPrint.Location = New System.Drawing.Point(56, 1)
        Me.nudSplitPrint.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudSplitPrint.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudSplitPrint.Name = "nudSplitPrint"
        Me.nudSplitPrint.Size = New System.Drawing.Size(30, 20)
        Me.nudSplitPrint.TabIndex = 0
        Me.nudSplitPrint.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'pnlSplit7
        '
        Me.pnlSplit7.Controls.Add(Me.txtSplit7)
        Me.pnlSplit7.Controls.Add(Me.lblSplit7)
        Me.pnlSplit7.Location = New System.Drawing.Point(187, 46)
        Me.pnlSplit7.Name = "pnlSplit7"
        Me.pnlSplit7.Size = New System.Drawing.Size(90, 21)
        Me.pnlSplit7.TabIndex = 7
        '
        'txtSplit7
        '
        Me.txtSplit7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSplit7.Location = New System.Drawing.Point(69, 0)
        Me.txtSplit7.MaxLength = 1
        Me.txtSplit7.Name = "txtSplit7"
        Me.txtSplit7.Size = New System.Drawing.Size(20, 20)
        Me.txtSplit7.TabIndex = 0
        Me.txtSplit7.Text = "X"
        Me.txtSplit7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSplit7
        '
        Me.lblSplit7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplit7.Location = New System.Drawing.Point(1, 3)
        Me.lblSplit7.Name = "lblSplit7"
        Me.lblSplit7.Size = New System.Drawing.Size(70, 13)
        Me.lblSplit7.TabIndex = 0
        Me.lblSplit7.Text = "3. Teil bis:"
        Me.lblSplit7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSplit9
        '
        Me.lblSplit9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSplit9.AutoSize = True
        Me.lblSplit9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplit9.Location = New System.Drawing.Point(14, 70)
        Me.lblSplit9.Name = "lblSplit9"
        Me.lblSplit9.Size = New System.Drawing.Size(86, 13)
        Me.lblSplit9.TabIndex = 9
        Me.lblSplit9.Text = "letzter Teil:  Rest"
        '
        'pnlSplit8
        '
        Me.pnlSplit8.Controls.Add(Me.txtSplit8)
        Me.pnlSplit8.Controls.Add(Me.lblSplit8)
        Me.pnlSplit8.Location = New System.Drawing.Point(279, 46)
        Me.pnlSplit8.Name = "pnlSplit8"
        Me.pnlSplit8.Size = New System.Drawing.Size(90, 21)
        Me.pnlSplit8.TabIndex = 8
        '
        'txtSplit8
        '
        Me.txtSplit8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSplit8.Location = New System.Drawing.Point(69, 0)
        Me.txtSplit8.MaxLength = 1
        Me.txtSplit8.Name = "txtSplit8"
        Me.txtSplit8.Size = New System.Drawing.Size(20, 20)
        Me.txtSplit8.TabIndex = 0
        Me.txtSplit8.Text = "Y"
        Me.txtSplit8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSplit8
        '
        Me.lblSplit8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplit8.Location = New System.Drawing.Point(1, 3)
        Me.lblSplit8.Name = "lblSplit8"
        Me.lblSplit8.Size = New System.Drawing.Size(70, 13)
        Me.lblSplit8.TabIndex = 0
        Me.lblSplit8.Text = "4. part up to:"
        Me.lblSplit8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlSplit3
        '
        Me.pnlSplit3.Controls.Add(Me.txtSplit3)
        Me.pnlSplit3.Controls.Add(Me.lblSplit3)
        Me.pnlSplit3.Location = New System.Drawing.Point(187, 24)
        Me.pnlSplit3.Name = "pnlSplit3"
        Me.pnlSplit3.Size = New System.Drawing.Size(90, 21)
        Me.pnlSplit3.TabIndex = 3
        '
        'txtSplit3
        '
        Me.txtSplit3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSplit3.Location = New System.Drawing.Point(69, 0)
        Me.txtSplit3.MaxLength = 1
        Me.txtSplit3.Name = "txtSplit3"
        Me.txtSplit3.Size = New System.Drawing.Size(20, 20)
        Me.txtSplit3.TabIndex = 1
        Me.txtSplit3.Text = "R"
        Me.txtSplit3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSplit3
        '
        Me.lblSplit3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplit3.Location = New System.Drawing.Point(1, 3)
        Me.lblSplit3.Name = "lblSplit3"
        Me.lblSplit3.Size = New System.Drawing.Size(70, 13)
        Me.lblSplit3.TabIndex = 0
        Me.lblSplit3.Text = "3. Teil bis:"
        Me.lblSplit3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlSplit6
        '
        Me.pnlSplit6.Controls.Add(Me.txtSplit6)
        Me.pnlSplit6.Controls.Add(Me.lblSplit6)
        Me.pnlSplit6.Location = New System.Drawing.Point(95, 46)
        Me.pnlSplit6.Name = "pnlSplit6"
        Me.pnlSplit6.Size = New System.Drawing.Size(90, 21)
        Me.pnlSplit6.TabIndex = 6
        '
        'txtSplit6
        '
        Me.txtSplit6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSplit6.Location = New System.Drawing.Point(69, 0)
        Me.txtSplit6.MaxLength = 1
        Me.txtSplit6.Name = "txtSplit6"
        Me.txtSplit6.Size = New System.Drawing.Size(20, 20)
        Me.txtSplit6.TabIndex = 0
        Me.txtSplit6.Text = "W"
        Me.txtSplit6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSplit6
        '
        Me.lblSplit6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplit6.Location = New System.Drawing.Point(1, 3)
        Me.lblSplit6.Name = "lblSplit6"
        Me.lblSplit6.Size = New System.Drawing.Size(70, 13)
        Me.lblSplit6.TabIndex = 0
        Me.lblSplit6.Text = "2. Teil bis:"
        Me.lblSplit6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlSplit5
        '
        Me.pnlSplit5.Controls.Add(Me.txtSplit5)
        Me.pnlSplit5.Controls.Add(Me.lblSplit5)
        Me.pnlSplit5.Location = New System.Drawing.Point(2, 46)
        Me.pnlSplit5.Name = "pnlSplit5"
        Me.pnlSplit5.Size = New System.Drawing.Size(90, 21)
        Me.pnlSplit5.TabIndex = 5
        '
        'txtSplit5
        '
        Me.txtSplit5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSplit5.Location = New System.Drawing.Point(69, 0)
        Me.txtSplit5.MaxLength = 1
        Me.txtSplit5.Name = "txtSplit5"
        Me.txtSplit5.Size = New System.Drawing.Size(20, 20)
        Me.txtSplit5.TabIndex = 0
        Me.txtSplit5.Text = "V"
        Me.txtSplit5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSplit5
        '
        Me.lblSplit5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplit5.Location = New System.Drawing.Point(1, 3)
        Me.lblSplit5.Name = "lblSplit5"
        Me.lblSplit5.Size = New System.Drawing.Size(70, 13)
        Me.lblSplit5.TabIndex = 0
        Me.lblSplit5.Text = "1. Teil bis:"
        Me.lblSplit5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlSplit4
        '
        Me.pnlSplit4.Controls.Add(Me.txtSplit4)
        Me.pnlSplit4.Controls.Add(Me.lblSplit4)
        Me.pnlSplit4.Location = New System.Drawing.Point(279, 24)
        Me.pnlSplit4.Name = "pnlSplit4"
        Me.pnlSplit4.Size = New System.Drawing.Size(90, 21)
        Me.pnlSplit4.TabIndex = 4
        '
        'txtSplit4
        '
        Me.txtSplit4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSplit4.Location = New System.Drawing.Point(69, 0)
        Me.txtSplit4.MaxLength = 1
        Me.txtSplit4.Name = "txtSplit4"
        Me.txtSplit4.Size = New System.Drawing.Size(20, 20)
        Me.txtSplit4.TabIndex = 0
        Me.txtSplit4.Text = "T"
        Me.txtSplit4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSplit4
        '
        Me.lblSplit4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplit4.Location = New System.Drawing.Point(1, 3)
        Me.lblSplit4.Name = "lblSplit4"
        Me.lblSplit4.Size = New System.Drawing.Size(70, 13)
        Me.lblSplit4.TabIndex = 0
        Me.lblSplit4.Text = "4. part up to:"
        Me.lblSplit4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlSplit2
        '
        Me.pnlSplit2.Controls.Add(Me.txtSplit2)
        Me.pnlSplit2.Controls.Add(Me.lblSplit2)
        Me.pnlSplit2.Location = New System.Drawing.Point(95, 24)
        Me.pnlSplit2.Name = "pnlSplit2"
        Me.pnlSplit2.Size = New System.Drawing.Size(90, 21)
        Me.pnlSplit2.TabIndex = 2
        '
        'txtSplit2
        '
        Me.txtSplit2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSplit2.Location = New System.Drawing.Point(69, 0)
        Me.txtSplit2.MaxLength = 1
        Me.txtSplit2.Name = "txtSplit2"
        Me.txtSplit2.Size = New System.Drawing.Size(20, 20)
        Me.txtSplit2.TabIndex = 0
        Me.txtSplit2.Text = "M"
        Me.txtSplit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSplit2
        '
        Me.lblSplit2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplit2.Location = New System.Drawing.Point(1, 3)
        Me.lblSplit2.Name = "lblSplit2"
        Me.lblSplit2.Size = New System.Drawing.Size(70, 13)
        Me.lblSplit2.TabIndex = 0
        Me.lblSplit2.Text = "2. Teil bis:"
        Me.lblSplit2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlSplit1
        '
        Me.pnlSplit1.Controls.Add(Me.txtSplit1)
        Me.pnlSplit1.Controls.Add(Me.lblSplit1)
        Me.pnlSplit1.Location = New System.Drawing.Point(2, 24)
        Me.pnlSplit1.Name = "pnlSplit1"
        Me.pnlSplit1.Size = New System.Drawing.Size(90, 21)
        Me.pnlSplit1.TabIndex = 1
        '
        'txtSplit1
        '
        Me.txtSplit1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSplit1.Location = New System.Drawing.Point(69, 0)
        Me.txtSplit1.MaxLength = 1
        Me.txtSplit1.Name = "txtSplit1"
        Me.txtSplit1.Size = New System.Drawing.Size(20, 20)
        Me.txtSplit1.TabIndex = 0
        Me.txtSplit1.Text = "H"
        Me.txtSplit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSplit1
        '
        Me.lblSplit1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplit1.Location = New System.Drawing.Point(1, 3)
        Me.lblSplit1.Name = "lblSplit1"
        Me.lblSplit1.Size = New System.Drawing.Size(70, 13)
        Me.lblSplit1.TabIndex = 0
        Me.lblSplit1.Text = "1. Teil bis:"
        Me.lblSplit1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExplSplitWord
        '
        Me.lblExplSplitWord.AutoSize = True
        Me.lblExplSplitWord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExplSplitWord.Location = New System.Drawing.Point(96, 3)
        Me.lblExplSplitWord.Name = "lblExplSplitWord"
        Me.lblExplSplitWord.Size = New System.Drawing.Size(144, 13)
        Me.lblExplSplitWord.TabIndex = 2
        Me.lblExplSplitWord.Text = "Eingabe der ""bis Buchstabe"""
        '
        'lblSplitWord
        '
        Me.lblSplitWord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSplitWord.Location = New System.Drawing.Point(3, 3)
        Me.lblSplitWord.Name = "lblSplitWord"
        Me.lblSplitWord.Size = New System.Drawing.Size(52, 16)
        Me.lblSplitWord.TabIndex = 0
        Me.lblSplitWord.Text = "Anzahl:"
        Me.lblSplitWord.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpPrintOpt
        '
        Me.grpPrintOpt.Controls.Add(Me.chkPaddg)
        Me.grpPrintOpt.Controls.Add(Me.chkPrntTabSplit)
        Me.grpPrintOpt.Controls.Add(Me.pnlPrintLink)
        Me.grpPrintOpt.Controls.Add(Me.chkPrintDelCss)
        Me.grpPrintOpt.Controls.Add(Me.chkPrintLinkDel)
        Me.grpPrintOpt.Controls.Add(Me.chkPrtKopfFuss)
        Me.grpPrintOpt.Controls.Add(Me.chkPrntSplit)
        Me.grpPrintOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpPrintOpt.Location = New System.Drawing.Point(8, 8)
        Me.grpPrintOpt.Name = "grpPrintOpt"
        Me.grpPrintOpt.Size = New System.Drawing.Size(504, 120)
        Me.grpPrintOpt.TabIndex = 0
        Me.grpPrintOpt.TabStop = False
        Me.grpPrintOpt.Text = "Optionen"
        '
        'chkPrntTabSplit
        '
        Me.chkPrntTabSplit.AutoSize = True
        Me.chkPrntTabSplit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrntTabSplit.Location = New System.Drawing.Point(12, 70)
        Me.chkPrntTabSplit.Name = "chkPrntTabSplit"
        Me.chkPrntTabSplit.Size = New System.Drawing.Size(186, 17)
        Me.chkPrntTabSplit.TabIndex = 6
        Me.chkPrntTabSplit.Text = "Trenne Tabelle nach je 1500 Nrn."
        Me.chkPrntTabSplit.UseVisualStyleBackColor = True
        '
        'pnlPrintLink
        '
        Me.pnlPrintLink.Controls.Add(Me.chkPrintLfdNr)
        Me.pnlPrintLink.Controls.Add(Me.lblPrintLink)
        Me.pnlPrintLink.Controls.Add(Me.cmbPrintLink)
        Me.pnlPrintLink.Controls.Add(Me.chkHrDel)
        Me.pnlPrintLink.Location = New System.Drawing.Point(257, 34)
        Me.pnlPrintLink.Name = "pnlPrintLink"
        Me.pnlPrintLink.Size = New System.Drawing.Size(245, 46)
        Me.pnlPrintLink.TabIndex = 5
        '
        'chkPrintLfdNr
        '
        Me.chkPrintLfdNr.AutoSize = True
        Me.chkPrintLfdNr.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkPrintLfdNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintLfdNr.Location = New System.Drawing.Point(154, 4)
        Me.chkPrintLfdNr.Name = "chkPrintLfdNr"
        Me.chkPrintLfdNr.Size = New System.Drawing.Size(77, 30)
        Me.chkPrintLfdNr.TabIndex = 5
        Me.chkPrintLfdNr.Text = "... auch für" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lfd. Nr."
        Me.chkPrintLfdNr.UseVisualStyleBackColor = True
        '
        'lblPrintLink
        '
        Me.lblPrintLink.AutoSize = True
        Me.lblPrintLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrintLink.Location = New System.Drawing.Point(4, 4)
        Me.lblPrintLink.Name = "lblPrintLink"
        Me.lblPrintLink.Size = New System.Drawing.Size(42, 13)
        Me.lblPrintLink.TabIndex = 3
        Me.lblPrintLink.Text = "Format:"
        '
        'cmbPrintLink
        '
        Me.cmbPrintLink.DisplayMember = "0"
        Me.cmbPrintLink.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrintLink.Items.AddRange(New Object() {"Standard", "Schräg", "Fett", "Fett + Schräg"})
        Me.cmbPrintLink.Location = New System.Drawing.Point(50, 1)
        Me.cmbPrintLink.Name = "cmbPrintLink"
        Me.cmbPrintLink.Size = New System.Drawing.Size(90, 21)
        Me.cmbPrintLink.TabIndex = 4
        '
        'chkHrDel
        '
        Me.chkHrDel.AutoSize = True
        Me.chkHrDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHrDel.Location = New System.Drawing.Point(7, 28)
        Me.chkHrDel.Name = "chkHrDel"
        Me.chkHrDel.Size = New System.Drawing.Size(122, 17)
        Me.chkHrDel.TabIndex = 2
        Me.chkHrDel.Text = "Entferne Trennstrich"
        Me.chkHrDel.UseVisualStyleBackColor = True
        '
        'chkPrintDelCss
        '
        Me.chkPrintDelCss.AutoSize = True
        Me.chkPrintDelCss.Checked = True
        Me.chkPrintDelCss.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrintDelCss.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintDelCss.Location = New System.Drawing.Point(12, 16)
        Me.chkPrintDelCss.Name = "chkPrintDelCss"
        Me.chkPrintDelCss.Size = New System.Drawing.Size(174, 17)
        Me.chkPrintDelCss.TabIndex = 0
        Me.chkPrintDelCss.Text = "entferne alle leeren css-Befehle"
        Me.chkPrintDelCss.UseVisualStyleBackColor = True
        '
        'chkPrintLinkDel
        '
        Me.chkPrintLinkDel.AutoSize = True
        Me.chkPrintLinkDel.Checked = True
        Me.chkPrintLinkDel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrintLinkDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintLinkDel.Location = New System.Drawing.Point(245, 16)
        Me.chkPrintLinkDel.Name = "chkPrintLinkDel"
        Me.chkPrintLinkDel.Size = New System.Drawing.Size(149, 17)
        Me.chkPrintLinkDel.TabIndex = 2
        Me.chkPrintLinkDel.Text = "Linkangaben deaktivieren"
        Me.chkPrintLinkDel.UseVisualStyleBackColor = True
        '
        'chkPrtKopfFuss
        '
        Me.chkPrtKopfFuss.AutoSize = True
        Me.chkPrtKopfFuss.Enabled = False
        Me.chkPrtKopfFuss.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrtKopfFuss.Location = New System.Drawing.Point(31, 52)
        Me.chkPrtKopfFuss.Name = "chkPrtKopfFuss"
        Me.chkPrtKopfFuss.Size = New System.Drawing.Size(155, 17)
        Me.chkPrtKopfFuss.TabIndex = 1
        Me.chkPrtKopfFuss.Text = "Ausgabe Kopf + Fuß nur 1x"
        Me.chkPrtKopfFuss.UseVisualStyleBackColor = True
        '
        'chkPrntSplit
        '
        Me.chkPrntSplit.AutoSize = True
        Me.chkPrntSplit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrntSplit.Location = New System.Drawing.Point(12, 34)
        Me.chkPrntSplit.Name = "chkPrntSplit"
        Me.chkPrntSplit.Size = New System.Drawing.Size(104, 17)
        Me.chkPrntSplit.TabIndex = 1
        Me.chkPrntSplit.Text = "Aufteilen in Teile"
        Me.chkPrntSplit.UseVisualStyleBackColor = True
        '
        'tabWordFnt
        '
        Me.tabWordFnt.BackColor = System.Drawing.SystemColors.Control
        Me.tabWordFnt.Controls.Add(Me.grpFontSel)
        Me.tabWordFnt.Controls.Add(Me.grpFontEvent)
        Me.tabWordFnt.Location = New System.Drawing.Point(4, 22)
        Me.tabWordFnt.Name = "tabWordFnt"
        Me.tabWordFnt.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWordFnt.Size = New System.Drawing.Size(521, 334)
        Me.tabWordFnt.TabIndex = 2
        Me.tabWordFnt.Text = "Schriftzeichen"
        '
        'grpFontSel
        '
        Me.grpFontSel.Controls.Add(Me.cmdNeuFont)
        Me.grpFontSel.Controls.Add(Me.chkFont)
        Me.grpFontSel.Controls.Add(Me.lblFontSel)
        Me.grpFontSel.Controls.Add(Me.cmdFont)
        Me.grpFontSel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFontSel.Location = New System.Drawing.Point(8, 6)
        Me.grpFontSel.Name = "grpFontSel"
        Me.grpFontSel.Size = New System.Drawing.Size(503, 116)
        Me.grpFontSel.TabIndex = 21
        Me.grpFontSel.TabStop = False
        Me.grpFontSel.Text = "Wahl des Genealogie Fonts"
        '
        'cmdNeuFont
        '
        Me.cmdNeuFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNeuFont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNeuFont.Location = New System.Drawing.Point(429, 86)
        Me.cmdNeuFont.Name = "cmdNeuFont"
        Me.cmdNeuFont.Size = New System.Drawing.Size(40, 22)
        Me.cmdNeuFont.TabIndex = 16
        Me.cmdNeuFont.Text = "&Neu"
        '
        'chkFont
        '
        Me.chkFont.AutoSize = True
        Me.chkFont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFont.Location = New System.Drawing.Point(11, 86)
        Me.chkFont.Name = "chkFont"
        Me.chkFont.Size = New System.Drawing.Size(138, 17)
        Me.chkFont.TabIndex = 19
        Me.chkFont.Text = "Wähle Genealogie-Font"
        Me.chkFont.UseVisualStyleBackColor = True
        '
        'lblFontSel
        '
        Me.lblFontSel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontSel.Location = New System.Drawing.Point(8, 16)
        Me.lblFontSel.Name = "lblFontSel"
        Me.lblFontSel.Size = New System.Drawing.Size(489, 65)
        Me.lblFontSel.TabIndex = 0
        Me.lblFontSel.Text = resources.GetString("lblFontSel.Text")
        '
        'cmdFont
        '
        Me.cmdFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFont.Enabled = False
        Me.cmdFont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFont.Location = New System.Drawing.Point(171, 86)
        Me.cmdFont.Name = "cmdFont"
        Me.cmdFont.Size = New System.Drawing.Size(153, 22)
        Me.cmdFont.TabIndex = 11
        Me.cmdFont.Text = "font"
        '
        'grpFontEvent
        '
        Me.grpFontEvent.Controls.Add(Me.lblFontExpl2)
        Me.grpFontEvent.Controls.Add(Me.lblFontZei)
        Me.grpFontEvent.Controls.Add(Me.txtFontZei)
        Me.grpFontEvent.Controls.Add(Me.lblFontEvent1)
        Me.grpFontEvent.Controls.Add(Me.pnlFontEvent)
        Me.grpFontEvent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFontEvent.Location = New System.Drawing.Point(8, 123)
        Me.grpFontEvent.Name = "grpFontEvent"
        Me.grpFontEvent.Size = New System.Drawing.Size(503, 205)
        Me.grpFontEvent.TabIndex = 20
        Me.grpFontEvent.TabStop = False
        Me.grpFontEvent.Text = "Definition von Font und Zeichen für die Ereignisse"
        '
        'lblFontExpl2
        '
        Me.lblFontExpl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontExpl2.Location = New System.Drawing.Point(8, 170)
        Me.lblFontExpl2.Name = "lblFontExpl2"
        Me.lblFontExpl2.Size = New System.Drawing.Size(492, 28)
        Me.lblFontExpl2.TabIndex = 32
        Me.lblFontExpl2.Text = resources.GetString("lblFontExpl2.Text")
        '
        'lblFontZei
        '
        Me.lblFontZei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontZei.Location = New System.Drawing.Point(2, 175)
        Me.lblFontZei.Name = "lblFontZei"
        Me.lblFontZei.Size = New System.Drawing.Size(106, 16)
        Me.lblFontZei.TabIndex = 31
        Me.lblFontZei.Text = "Alternative Zeichen:"
        Me.lblFontZei.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFontZei
        '
        Me.txtFontZei.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFontZei.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFontZei.Location = New System.Drawing.Point(110, 175)
        Me.txtFontZei.MaxLength = 15
        Me.txtFontZei.Name = "txtFontZei"
        Me.txtFontZei.ReadOnly = True
        Me.txtFontZei.Size = New System.Drawing.Size(389, 15)
        Me.txtFontZei.TabIndex = 30
        '
        'lblFontEvent1
        '
        Me.lblFontEvent1.AutoSize = True
        Me.lblFontEvent1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontEvent1.Location = New System.Drawing.Point(8, 16)
        Me.lblFontEvent1.Name = "lblFontEvent1"
        Me.lblFontEvent1.Size = New System.Drawing.Size(465, 26)
        Me.lblFontEvent1.TabIndex = 29
        Me.lblFontEvent1.Text = "Wählen Sie für jedes Ereignis den SF, GF oder GR Knopf und geben danach für SF + " & _
    "GF " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die entsprechenden Zeichen ein. Ggf. über Zwischenablage Sonderzeichen kopie" & _
    "ren + einfügen."
        '
        'pnlFontEvent
        '
        Me.pnlFontEvent.Controls.Add(Me.lblFontSize)
        Me.pnlFontEvent.Controls.Add(Me.lblFontEvent2)
        Me.pnlFontEvent.Controls.Add(Me.pnlMale)
        Me.pnlFontEvent.Controls.Add(Me.pnlDia)
        Me.pnlFontEvent.Controls.Add(Me.pnlFema)
        Me.pnlFontEvent.Controls.Add(Me.pnlSepa)
        Me.pnlFontEvent.Controls.Add(Me.pnlUnkn)
        Me.pnlFontEvent.Controls.Add(Me.lblGenzS)
        Me.pnlFontEvent.Controls.Add(Me.pnlChr)
        Me.pnlFontEvent.Controls.Add(Me.pnlBuri)
        Me.pnlFontEvent.Controls.Add(Me.pnlPart)
        Me.pnlFontEvent.Controls.Add(Me.pnlDiv)
        Me.pnlFontEvent.Controls.Add(Me.pnlBirt)
        Me.pnlFontEvent.Controls.Add(Me.pnlMarr)
        Me.pnlFontEvent.Controls.Add(Me.pnlDeat)
        Me.pnlFontEvent.Controls.Add(Me.lblGenzF)
        Me.pnlFontEvent.Controls.Add(Me.lblGenzP)
        Me.pnlFontEvent.Location = New System.Drawing.Point(2, 45)
        Me.pnlFontEvent.Name = "pnlFontEvent"
        Me.pnlFontEvent.Size = New System.Drawing.Size(499, 122)
        Me.pnlFontEvent.TabIndex = 19
        '
        'lblFontSize
        '
        Me.lblFontSize.AutoSize = True
        Me.lblFontSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontSize.Location = New System.Drawing.Point(2, 2)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.Size = New System.Drawing.Size(23, 16)
        Me.lblFontSize.TabIndex = 16
        Me.lblFontSize.Text = "Fs"
        Me.lblFontSize.Visible = False
        '
        'lblFontEvent2
        '
        Me.lblFontEvent2.AutoSize = True
        Me.lblFontEvent2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontEvent2.Location = New System.Drawing.Point(183, 102)
        Me.lblFontEvent2.Name = "lblFontEvent2"
        Me.lblFontEvent2.Size = New System.Drawing.Size(300, 13)
        Me.lblFontEvent2.TabIndex = 29
        Me.lblFontEvent2.Text = "SF = Standard Font  GF = Genealog Font  GR = Grafikzeichen"
        '
        'pnlMale
        '
        Me.pnlMale.Controls.Add(Me.picMale)
        Me.pnlMale.Controls.Add(Me.rdbMalGf)
        Me.pnlMale.Controls.Add(Me.rdbMalGr)
        Me.pnlMale.Controls.Add(Me.rdbMalSf)
        Me.pnlMale.Controls.Add(Me.txtMale)
        Me.pnlMale.Location = New System.Drawing.Point(338, 20)
        Me.pnlMale.Name = "pnlMale"
        Me.pnlMale.Size = New System.Drawing.Size(160, 21)
        Me.pnlMale.TabIndex = 23
        '
        'picMale
        '
        Me.picMale.BackColor = System.Drawing.SystemColors.Window
        Me.picMale.Image = CType(resources.GetObject("picMale.Image"), System.Drawing.Image)
        Me.picMale.Location = New System.Drawing.Point(125, 2)
        Me.picMale.Name = "picMale"
        Me.picMale.Size = New System.Drawing.Size(32, 16)
        Me.picMale.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMale.TabIndex = 27
        Me.picMale.TabStop = False
        '
        'rdbMalGf
        '
        Me.rdbMalGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbMalGf.AutoSize = True
        Me.rdbMalGf.Location = New System.Drawing.Point(87, 4)
        Me.rdbMalGf.Name = "rdbMalGf"
        Me.rdbMalGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbMalGf.TabIndex = 21
        Me.rdbMalGf.UseVisualStyleBackColor = True
        '
        'rdbMalGr
        '
        Me.rdbMalGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbMalGr.AutoSize = True
        Me.rdbMalGr.Location = New System.Drawing.Point(105, 4)
        Me.rdbMalGr.Name = "rdbMalGr"
        Me.rdbMalGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbMalGr.TabIndex = 21
        Me.rdbMalGr.UseVisualStyleBackColor = True
        '
        'rdbMalSf
        '
        Me.rdbMalSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbMalSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbMalSf.Checked = True
        Me.rdbMalSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMalSf.Location = New System.Drawing.Point(3, 2)
        Me.rdbMalSf.Name = "rdbMalSf"
        Me.rdbMalSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbMalSf.TabIndex = 19
        Me.rdbMalSf.TabStop = True
        Me.rdbMalSf.Text = "männlich"
        Me.rdbMalSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbMalSf.UseVisualStyleBackColor = True
        '
        'txtMale
        '
        Me.txtMale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMale.Location = New System.Drawing.Point(123, 0)
        Me.txtMale.MaxLength = 6
        Me.txtMale.Name = "txtMale"
        Me.txtMale.Size = New System.Drawing.Size(36, 20)
        Me.txtMale.TabIndex = 25
        Me.txtMale.Text = "(M)"
        Me.txtMale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlDia
        '
        Me.pnlDia.Controls.Add(Me.picDia)
        Me.pnlDia.Controls.Add(Me.rdbDaGf)
        Me.pnlDia.Controls.Add(Me.rdbDaGr)
        Me.pnlDia.Controls.Add(Me.rdbDaSf)
        Me.pnlDia.Controls.Add(Me.txtDia)
        Me.pnlDia.Location = New System.Drawing.Point(3, 96)
        Me.pnlDia.Name = "pnlDia"
        Me.pnlDia.Size = New System.Drawing.Size(160, 21)
        Me.pnlDia.TabIndex = 20
        '
        'picDia
        '
        Me.picDia.BackColor = System.Drawing.SystemColors.Window
        Me.picDia.Image = CType(resources.GetObject("picDia.Image"), System.Drawing.Image)
        Me.picDia.Location = New System.Drawing.Point(125, 2)
        Me.picDia.Name = "picDia"
        Me.picDia.Size = New System.Drawing.Size(32, 16)
        Me.picDia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picDia.TabIndex = 16
        Me.picDia.TabStop = False
        '
        'rdbDaGf
        '
        Me.rdbDaGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDaGf.AutoSize = True
        Me.rdbDaGf.Location = New System.Drawing.Point(87, 4)
        Me.rdbDaGf.Name = "rdbDaGf"
        Me.rdbDaGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbDaGf.TabIndex = 21
        Me.rdbDaGf.UseVisualStyleBackColor = True
        '
        'rdbDaGr
        '
        Me.rdbDaGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDaGr.AutoSize = True
        Me.rdbDaGr.Location = New System.Drawing.Point(105, 4)
        Me.rdbDaGr.Name = "rdbDaGr"
        Me.rdbDaGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbDaGr.TabIndex = 21
        Me.rdbDaGr.UseVisualStyleBackColor = True
        '
        'rdbDaSf
        '
        Me.rdbDaSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDaSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbDaSf.Checked = True
        Me.rdbDaSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDaSf.Location = New System.Drawing.Point(3, 2)
        Me.rdbDaSf.Name = "rdbDaSf"
        Me.rdbDaSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbDaSf.TabIndex = 19
        Me.rdbDaSf.TabStop = True
        Me.rdbDaSf.Text = "gefallen"
        Me.rdbDaSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbDaSf.UseVisualStyleBackColor = True
        '
        'txtDia
        '
        Me.txtDia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDia.Location = New System.Drawing.Point(123, 0)
        Me.txtDia.MaxLength = 6
        Me.txtDia.Name = "txtDia"
        Me.txtDia.Size = New System.Drawing.Size(36, 20)
        Me.txtDia.TabIndex = 13
        Me.txtDia.Text = "+X"
        Me.txtDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlFema
        '
        Me.pnlFema.Controls.Add(Me.picFema)
        Me.pnlFema.Controls.Add(Me.rdbFemGf)
        Me.pnlFema.Controls.Add(Me.rdbFemGr)
        Me.pnlFema.Controls.Add(Me.rdbFemSf)
        Me.pnlFema.Controls.Add(Me.txtFema)
        Me.pnlFema.Location = New System.Drawing.Point(338, 38)
        Me.pnlFema.Name = "pnlFema"
        Me.pnlFema.Size = New System.Drawing.Size(160, 21)
        Me.pnlFema.TabIndex = 23
        '
        'picFema
        '
        Me.picFema.BackColor = System.Drawing.SystemColors.Window
        Me.picFema.Image = CType(resources.GetObject("picFema.Image"), System.Drawing.Image)
        Me.picFema.Location = New System.Drawing.Point(125, 2)
        Me.picFema.Name = "picFema"
        Me.picFema.Size = New System.Drawing.Size(32, 16)
        Me.picFema.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFema.TabIndex = 26
        Me.picFema.TabStop = False
        '
        'rdbFemGf
        '
        Me.rdbFemGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbFemGf.AutoSize = True
        Me.rdbFemGf.Location = New System.Drawing.Point(87, 4)
        Me.rdbFemGf.Name = "rdbFemGf"
        Me.rdbFemGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbFemGf.TabIndex = 21
        Me.rdbFemGf.UseVisualStyleBackColor = True
        '
        'rdbFemGr
        '
        Me.rdbFemGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbFemGr.AutoSize = True
        Me.rdbFemGr.Location = New System.Drawing.Point(105, 4)
        Me.rdbFemGr.Name = "rdbFemGr"
        Me.rdbFemGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbFemGr.TabIndex = 21
        Me.rdbFemGr.UseVisualStyleBackColor = True
        '
        'rdbFemSf
        '
        Me.rdbFemSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbFemSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbFemSf.Checked = True
        Me.rdbFemSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFemSf.Location = New System.Drawing.Point(3, 2)
        Me.rdbFemSf.Name = "rdbFemSf"
        Me.rdbFemSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbFemSf.TabIndex = 19
        Me.rdbFemSf.TabStop = True
        Me.rdbFemSf.Text = "weiblich"
        Me.rdbFemSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbFemSf.UseVisualStyleBackColor = True
        '
        'txtFema
        '
        Me.txtFema.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFema.Location = New System.Drawing.Point(123, 0)
        Me.txtFema.MaxLength = 6
        Me.txtFema.Name = "txtFema"
        Me.txtFema.Size = New System.Drawing.Size(36, 20)
        Me.txtFema.TabIndex = 27
        Me.txtFema.Text = "(W)"
        Me.txtFema.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlSepa
        '
        Me.pnlSepa.Controls.Add(Me.picSepa)
        Me.pnlSepa.Controls.Add(Me.rdbPdGf)
        Me.pnlSepa.Controls.Add(Me.rdbPdGr)
        Me.pnlSepa.Controls.Add(Me.rdbPdSf)
        Me.pnlSepa.Controls.Add(Me.txtSepa)
        Me.pnlSepa.Location = New System.Drawing.Point(166, 76)
        Me.pnlSepa.Name = "pnlSepa"
        Me.pnlSepa.Size = New System.Drawing.Size(169, 21)
        Me.pnlSepa.TabIndex = 23
        '
        'picSepa
        '
        Me.picSepa.BackColor = System.Drawing.SystemColors.Window
        Me.picSepa.Image = CType(resources.GetObject("picSepa.Image"), System.Drawing.Image)
        Me.picSepa.Location = New System.Drawing.Point(134, 2)
        Me.picSepa.Name = "picSepa"
        Me.picSepa.Size = New System.Drawing.Size(32, 16)
        Me.picSepa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSepa.TabIndex = 25
        Me.picSepa.TabStop = False
        '
        'rdbPdGf
        '
        Me.rdbPdGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbPdGf.AutoSize = True
        Me.rdbPdGf.Location = New System.Drawing.Point(96, 4)
        Me.rdbPdGf.Name = "rdbPdGf"
        Me.rdbPdGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbPdGf.TabIndex = 21
        Me.rdbPdGf.UseVisualStyleBackColor = True
        '
        'rdbPdGr
        '
        Me.rdbPdGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbPdGr.AutoSize = True
        Me.rdbPdGr.Location = New System.Drawing.Point(114, 4)
        Me.rdbPdGr.Name = "rdbPdGr"
        Me.rdbPdGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbPdGr.TabIndex = 21
        Me.rdbPdGr.UseVisualStyleBackColor = True
        '
        'rdbPdSf
        '
        Me.rdbPdSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbPdSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbPdSf.Checked = True
        Me.rdbPdSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbPdSf.Location = New System.Drawing.Point(12, 2)
        Me.rdbPdSf.Name = "rdbPdSf"
        Me.rdbPdSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbPdSf.TabIndex = 19
        Me.rdbPdSf.TabStop = True
        Me.rdbPdSf.Text = "Trennung"
        Me.rdbPdSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbPdSf.UseVisualStyleBackColor = True
        '
        'txtSepa
        '
        Me.txtSepa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSepa.Location = New System.Drawing.Point(132, 0)
        Me.txtSepa.MaxLength = 6
        Me.txtSepa.Name = "txtSepa"
        Me.txtSepa.Size = New System.Drawing.Size(36, 20)
        Me.txtSepa.TabIndex = 10
        Me.txtSepa.Text = "o+o"
        Me.txtSepa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlUnkn
        '
        Me.pnlUnkn.Controls.Add(Me.rdbUnkGf)
        Me.pnlUnkn.Controls.Add(Me.rdbUnkGr)
        Me.pnlUnkn.Controls.Add(Me.rdbUnkSf)
        Me.pnlUnkn.Controls.Add(Me.txtUnkn)
        Me.pnlUnkn.Location = New System.Drawing.Point(338, 57)
        Me.pnlUnkn.Name = "pnlUnkn"
        Me.pnlUnkn.Size = New System.Drawing.Size(160, 21)
        Me.pnlUnkn.TabIndex = 23
        '
        'rdbUnkGf
        '
        Me.rdbUnkGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbUnkGf.AutoSize = True
        Me.rdbUnkGf.Enabled = False
        Me.rdbUnkGf.Location = New System.Drawing.Point(87, 4)
        Me.rdbUnkGf.Name = "rdbUnkGf"
        Me.rdbUnkGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbUnkGf.TabIndex = 21
        Me.rdbUnkGf.UseVisualStyleBackColor = True
        '
        'rdbUnkGr
        '
        Me.rdbUnkGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbUnkGr.AutoSize = True
        Me.rdbUnkGr.Enabled = False
        Me.rdbUnkGr.Location = New System.Drawing.Point(105, 4)
        Me.rdbUnkGr.Name = "rdbUnkGr"
        Me.rdbUnkGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbUnkGr.TabIndex = 21
        Me.rdbUnkGr.UseVisualStyleBackColor = True
        '
        'rdbUnkSf
        '
        Me.rdbUnkSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbUnkSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbUnkSf.Checked = True
        Me.rdbUnkSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbUnkSf.Location = New System.Drawing.Point(3, 2)
        Me.rdbUnkSf.Name = "rdbUnkSf"
        Me.rdbUnkSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbUnkSf.TabIndex = 19
        Me.rdbUnkSf.TabStop = True
        Me.rdbUnkSf.Text = "andere"
        Me.rdbUnkSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbUnkSf.UseVisualStyleBackColor = True
        '
        'txtUnkn
        '
        Me.txtUnkn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUnkn.Location = New System.Drawing.Point(123, 0)
        Me.txtUnkn.MaxLength = 6
        Me.txtUnkn.Name = "txtUnkn"
        Me.txtUnkn.ReadOnly = True
        Me.txtUnkn.Size = New System.Drawing.Size(36, 20)
        Me.txtUnkn.TabIndex = 26
        Me.txtUnkn.Text = "(..)"
        Me.txtUnkn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblGenzS
        '
        Me.lblGenzS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGenzS.AutoSize = True
        Me.lblGenzS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGenzS.Location = New System.Drawing.Point(402, 4)
        Me.lblGenzS.Name = "lblGenzS"
        Me.lblGenzS.Size = New System.Drawing.Size(62, 13)
        Me.lblGenzS.TabIndex = 28
        Me.lblGenzS.Text = "SF  GF  GR"
        Me.lblGenzS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlChr
        '
        Me.pnlChr.Controls.Add(Me.picChr)
        Me.pnlChr.Controls.Add(Me.rdbChGf)
        Me.pnlChr.Controls.Add(Me.rdbChGr)
        Me.pnlChr.Controls.Add(Me.rdbChSf)
        Me.pnlChr.Controls.Add(Me.txtChr)
        Me.pnlChr.Location = New System.Drawing.Point(3, 39)
        Me.pnlChr.Name = "pnlChr"
        Me.pnlChr.Size = New System.Drawing.Size(160, 21)
        Me.pnlChr.TabIndex = 23
        '
        'picChr
        '
        Me.picChr.BackColor = System.Drawing.SystemColors.Window
        Me.picChr.Image = CType(resources.GetObject("picChr.Image"), System.Drawing.Image)
        Me.picChr.Location = New System.Drawing.Point(125, 2)
        Me.picChr.Name = "picChr"
        Me.picChr.Size = New System.Drawing.Size(32, 16)
        Me.picChr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picChr.TabIndex = 22
        Me.picChr.TabStop = False
        '
        'rdbChGf
        '
        Me.rdbChGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbChGf.AutoSize = True
        Me.rdbChGf.Location = New System.Drawing.Point(87, 4)
        Me.rdbChGf.Name = "rdbChGf"
        Me.rdbChGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbChGf.TabIndex = 21
        Me.rdbChGf.UseVisualStyleBackColor = True
        '
        'rdbChGr
        '
        Me.rdbChGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbChGr.AutoSize = True
        Me.rdbChGr.Location = New System.Drawing.Point(105, 4)
        Me.rdbChGr.Name = "rdbChGr"
        Me.rdbChGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbChGr.TabIndex = 21
        Me.rdbChGr.UseVisualStyleBackColor = True
        '
        'rdbChSf
        '
        Me.rdbChSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbChSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbChSf.Checked = True
        Me.rdbChSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbChSf.Location = New System.Drawing.Point(3, 2)
        Me.rdbChSf.Name = "rdbChSf"
        Me.rdbChSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbChSf.TabIndex = 19
        Me.rdbChSf.TabStop = True
        Me.rdbChSf.Text = "Taufe"
        Me.rdbChSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbChSf.UseVisualStyleBackColor = True
        '
        'txtChr
        '
        Me.txtChr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChr.Location = New System.Drawing.Point(123, 0)
        Me.txtChr.MaxLength = 6
        Me.txtChr.Name = "txtChr"
        Me.txtChr.Size = New System.Drawing.Size(36, 20)
        Me.txtChr.TabIndex = 16
        Me.txtChr.Text = "~"
        Me.txtChr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlBuri
        '
        Me.pnlBuri.Controls.Add(Me.picBuri)
        Me.pnlBuri.Controls.Add(Me.rdbBuGf)
        Me.pnlBuri.Controls.Add(Me.rdbBuGr)
        Me.pnlBuri.Controls.Add(Me.rdbBuSf)
        Me.pnlBuri.Controls.Add(Me.txtBuri)
        Me.pnlBuri.Location = New System.Drawing.Point(3, 77)
        Me.pnlBuri.Name = "pnlBuri"
        Me.pnlBuri.Size = New System.Drawing.Size(160, 21)
        Me.pnlBuri.TabIndex = 23
        '
        'picBuri
        '
        Me.picBuri.BackColor = System.Drawing.SystemColors.Window
        Me.picBuri.Image = CType(resources.GetObject("picBuri.Image"), System.Drawing.Image)
        Me.picBuri.Location = New System.Drawing.Point(125, 2)
        Me.picBuri.Name = "picBuri"
        Me.picBuri.Size = New System.Drawing.Size(32, 16)
        Me.picBuri.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picBuri.TabIndex = 24
        Me.picBuri.TabStop = False
        '
        'rdbBuGf
        '
        Me.rdbBuGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbBuGf.AutoSize = True
        Me.rdbBuGf.Location = New System.Drawing.Point(87, 4)
        Me.rdbBuGf.Name = "rdbBuGf"
        Me.rdbBuGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbBuGf.TabIndex = 21
        Me.rdbBuGf.UseVisualStyleBackColor = True
        '
        'rdbBuGr
        '
        Me.rdbBuGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbBuGr.AutoSize = True
        Me.rdbBuGr.Location = New System.Drawing.Point(105, 4)
        Me.rdbBuGr.Name = "rdbBuGr"
        Me.rdbBuGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbBuGr.TabIndex = 21
        Me.rdbBuGr.UseVisualStyleBackColor = True
        '
        'rdbBuSf
        '
        Me.rdbBuSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbBuSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbBuSf.Checked = True
        Me.rdbBuSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbBuSf.Location = New System.Drawing.Point(3, 2)
        Me.rdbBuSf.Name = "rdbBuSf"
        Me.rdbBuSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbBuSf.TabIndex = 19
        Me.rdbBuSf.TabStop = True
        Me.rdbBuSf.Text = "Beerdigung"
        Me.rdbBuSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbBuSf.UseVisualStyleBackColor = True
        '
        'txtBuri
        '
        Me.txtBuri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuri.Location = New System.Drawing.Point(123, 0)
        Me.txtBuri.MaxLength = 6
        Me.txtBuri.Name = "txtBuri"
        Me.txtBuri.Size = New System.Drawing.Size(36, 20)
        Me.txtBuri.TabIndex = 14
        Me.txtBuri.Text = "="
        Me.txtBuri.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlPart
        '
        Me.pnlPart.Controls.Add(Me.picPart)
        Me.pnlPart.Controls.Add(Me.rdbPmGf)
        Me.pnlPart.Controls.Add(Me.rdbPmGr)
        Me.pnlPart.Controls.Add(Me.rdbPmSf)
        Me.pnlPart.Controls.Add(Me.txtPart)
        Me.pnlPart.Location = New System.Drawing.Point(166, 57)
        Me.pnlPart.Name = "pnlPart"
        Me.pnlPart.Size = New System.Drawing.Size(169, 21)
        Me.pnlPart.TabIndex = 23
        '
        'picPart
        '
        Me.picPart.BackColor = System.Drawing.SystemColors.Window
        Me.picPart.Image = CType(resources.GetObject("picPart.Image"), System.Drawing.Image)
        Me.picPart.Location = New System.Drawing.Point(134, 2)
        Me.picPart.Name = "picPart"
        Me.picPart.Size = New System.Drawing.Size(32, 16)
        Me.picPart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPart.TabIndex = 26
        Me.picPart.TabStop = False
        '
        'rdbPmGf
        '
        Me.rdbPmGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbPmGf.AutoSize = True
        Me.rdbPmGf.Location = New System.Drawing.Point(96, 4)
        Me.rdbPmGf.Name = "rdbPmGf"
        Me.rdbPmGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbPmGf.TabIndex = 21
        Me.rdbPmGf.UseVisualStyleBackColor = True
        '
        'rdbPmGr
        '
        Me.rdbPmGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbPmGr.AutoSize = True
        Me.rdbPmGr.Location = New System.Drawing.Point(114, 4)
        Me.rdbPmGr.Name = "rdbPmGr"
        Me.rdbPmGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbPmGr.TabIndex = 21
        Me.rdbPmGr.UseVisualStyleBackColor = True
        '
        'rdbPmSf
        '
        Me.rdbPmSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbPmSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbPmSf.Checked = True
        Me.rdbPmSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbPmSf.Location = New System.Drawing.Point(2, 2)
        Me.rdbPmSf.Name = "rdbPmSf"
        Me.rdbPmSf.Size = New System.Drawing.Size(90, 17)
        Me.rdbPmSf.TabIndex = 19
        Me.rdbPmSf.TabStop = True
        Me.rdbPmSf.Text = "Partnerschaft"
        Me.rdbPmSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbPmSf.UseVisualStyleBackColor = True
        '
        'txtPart
        '
        Me.txtPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPart.Location = New System.Drawing.Point(132, 0)
        Me.txtPart.MaxLength = 6
        Me.txtPart.Name = "txtPart"
        Me.txtPart.Size = New System.Drawing.Size(36, 20)
        Me.txtPart.TabIndex = 11
        Me.txtPart.Text = "o-o"
        Me.txtPart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlDiv
        '
        Me.pnlDiv.Controls.Add(Me.picDiv)
        Me.pnlDiv.Controls.Add(Me.rdbDiGr)
        Me.pnlDiv.Controls.Add(Me.rdbDiGf)
        Me.pnlDiv.Controls.Add(Me.rdbDiSf)
        Me.pnlDiv.Controls.Add(Me.txtDiv)
        Me.pnlDiv.Location = New System.Drawing.Point(166, 39)
        Me.pnlDiv.Name = "pnlDiv"
        Me.pnlDiv.Size = New System.Drawing.Size(169, 21)
        Me.pnlDiv.TabIndex = 22
        '
        'picDiv
        '
        Me.picDiv.BackColor = System.Drawing.SystemColors.Window
        Me.picDiv.Image = CType(resources.GetObject("picDiv.Image"), System.Drawing.Image)
        Me.picDiv.Location = New System.Drawing.Point(134, 2)
        Me.picDiv.Name = "picDiv"
        Me.picDiv.Size = New System.Drawing.Size(32, 16)
        Me.picDiv.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picDiv.TabIndex = 24
        Me.picDiv.TabStop = False
        '
        'rdbDiGr
        '
        Me.rdbDiGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDiGr.AutoSize = True
        Me.rdbDiGr.Location = New System.Drawing.Point(114, 4)
        Me.rdbDiGr.Name = "rdbDiGr"
        Me.rdbDiGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbDiGr.TabIndex = 21
        Me.rdbDiGr.UseVisualStyleBackColor = True
        '
        'rdbDiGf
        '
        Me.rdbDiGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDiGf.AutoSize = True
        Me.rdbDiGf.Location = New System.Drawing.Point(96, 4)
        Me.rdbDiGf.Name = "rdbDiGf"
        Me.rdbDiGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbDiGf.TabIndex = 21
        Me.rdbDiGf.UseVisualStyleBackColor = True
        '
        'rdbDiSf
        '
        Me.rdbDiSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDiSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbDiSf.Checked = True
        Me.rdbDiSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDiSf.Location = New System.Drawing.Point(12, 2)
        Me.rdbDiSf.Name = "rdbDiSf"
        Me.rdbDiSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbDiSf.TabIndex = 19
        Me.rdbDiSf.TabStop = True
        Me.rdbDiSf.Text = "Scheidung"
        Me.rdbDiSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbDiSf.UseVisualStyleBackColor = True
        '
        'txtDiv
        '
        Me.txtDiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiv.Location = New System.Drawing.Point(132, 0)
        Me.txtDiv.MaxLength = 6
        Me.txtDiv.Name = "txtDiv"
        Me.txtDiv.Size = New System.Drawing.Size(36, 20)
        Me.txtDiv.TabIndex = 12
        Me.txtDiv.Text = "o|o"
        Me.txtDiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlBirt
        '
        Me.pnlBirt.Controls.Add(Me.picBirt)
        Me.pnlBirt.Controls.Add(Me.rdbBiGf)
        Me.pnlBirt.Controls.Add(Me.rdbBiGr)
        Me.pnlBirt.Controls.Add(Me.rdbBiSf)
        Me.pnlBirt.Controls.Add(Me.txtBirt)
        Me.pnlBirt.Location = New System.Drawing.Point(3, 20)
        Me.pnlBirt.Name = "pnlBirt"
        Me.pnlBirt.Size = New System.Drawing.Size(160, 21)
        Me.pnlBirt.TabIndex = 23
        '
        'picBirt
        '
        Me.picBirt.BackColor = System.Drawing.SystemColors.Window
        Me.picBirt.Image = CType(resources.GetObject("picBirt.Image"), System.Drawing.Image)
        Me.picBirt.Location = New System.Drawing.Point(125, 2)
        Me.picBirt.Name = "picBirt"
        Me.picBirt.Size = New System.Drawing.Size(32, 16)
        Me.picBirt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picBirt.TabIndex = 23
        Me.picBirt.TabStop = False
        '
        'rdbBiGf
        '
        Me.rdbBiGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbBiGf.AutoSize = True
        Me.rdbBiGf.Location = New System.Drawing.Point(87, 4)
        Me.rdbBiGf.Name = "rdbBiGf"
        Me.rdbBiGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbBiGf.TabIndex = 21
        Me.rdbBiGf.UseVisualStyleBackColor = True
        '
        'rdbBiGr
        '
        Me.rdbBiGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbBiGr.AutoSize = True
        Me.rdbBiGr.Location = New System.Drawing.Point(105, 4)
        Me.rdbBiGr.Name = "rdbBiGr"
        Me.rdbBiGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbBiGr.TabIndex = 21
        Me.rdbBiGr.UseVisualStyleBackColor = True
        '
        'rdbBiSf
        '
        Me.rdbBiSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbBiSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbBiSf.Checked = True
        Me.rdbBiSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbBiSf.Location = New System.Drawing.Point(3, 2)
        Me.rdbBiSf.Name = "rdbBiSf"
        Me.rdbBiSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbBiSf.TabIndex = 19
        Me.rdbBiSf.TabStop = True
        Me.rdbBiSf.Text = "Geburt"
        Me.rdbBiSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbBiSf.UseVisualStyleBackColor = True
        '
        'txtBirt
        '
        Me.txtBirt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBirt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirt.Location = New System.Drawing.Point(123, 0)
        Me.txtBirt.MaxLength = 6
        Me.txtBirt.Name = "txtBirt"
        Me.txtBirt.Size = New System.Drawing.Size(36, 20)
        Me.txtBirt.TabIndex = 17
        Me.txtBirt.Text = "*"
        Me.txtBirt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlMarr
        '
        Me.pnlMarr.Controls.Add(Me.picMarr)
        Me.pnlMarr.Controls.Add(Me.rdbMaGr)
        Me.pnlMarr.Controls.Add(Me.rdbMaGf)
        Me.pnlMarr.Controls.Add(Me.rdbMaSf)
        Me.pnlMarr.Controls.Add(Me.txtMarr)
        Me.pnlMarr.Location = New System.Drawing.Point(166, 20)
        Me.pnlMarr.Name = "pnlMarr"
        Me.pnlMarr.Size = New System.Drawing.Size(169, 21)
        Me.pnlMarr.TabIndex = 23
        '
        'picMarr
        '
        Me.picMarr.BackColor = System.Drawing.SystemColors.Window
        Me.picMarr.Image = CType(resources.GetObject("picMarr.Image"), System.Drawing.Image)
        Me.picMarr.Location = New System.Drawing.Point(134, 2)
        Me.picMarr.Name = "picMarr"
        Me.picMarr.Size = New System.Drawing.Size(32, 16)
        Me.picMarr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMarr.TabIndex = 25
        Me.picMarr.TabStop = False
        '
        'rdbMaGr
        '
        Me.rdbMaGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbMaGr.AutoSize = True
        Me.rdbMaGr.Location = New System.Drawing.Point(114, 4)
        Me.rdbMaGr.Name = "rdbMaGr"
        Me.rdbMaGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbMaGr.TabIndex = 21
        Me.rdbMaGr.UseVisualStyleBackColor = True
        '
        'rdbMaGf
        '
        Me.rdbMaGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbMaGf.AutoSize = True
        Me.rdbMaGf.Location = New System.Drawing.Point(96, 4)
        Me.rdbMaGf.Name = "rdbMaGf"
        Me.rdbMaGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbMaGf.TabIndex = 21
        Me.rdbMaGf.UseVisualStyleBackColor = True
        '
        'rdbMaSf
        '
        Me.rdbMaSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbMaSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbMaSf.Checked = True
        Me.rdbMaSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMaSf.Location = New System.Drawing.Point(12, 2)
        Me.rdbMaSf.Name = "rdbMaSf"
        Me.rdbMaSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbMaSf.TabIndex = 19
        Me.rdbMaSf.TabStop = True
        Me.rdbMaSf.Text = "Heirat"
        Me.rdbMaSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbMaSf.UseVisualStyleBackColor = True
        '
        'txtMarr
        '
        Me.txtMarr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMarr.Location = New System.Drawing.Point(132, 0)
        Me.txtMarr.MaxLength = 6
        Me.txtMarr.Name = "txtMarr"
        Me.txtMarr.Size = New System.Drawing.Size(36, 20)
        Me.txtMarr.TabIndex = 9
        Me.txtMarr.Text = "oo"
        Me.txtMarr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlDeat
        '
        Me.pnlDeat.Controls.Add(Me.picDeat)
        Me.pnlDeat.Controls.Add(Me.rdbDeGf)
        Me.pnlDeat.Controls.Add(Me.rdbDeGr)
        Me.pnlDeat.Controls.Add(Me.rdbDeSf)
        Me.pnlDeat.Controls.Add(Me.txtDeat)
        Me.pnlDeat.Location = New System.Drawing.Point(3, 58)
        Me.pnlDeat.Name = "pnlDeat"
        Me.pnlDeat.Size = New System.Drawing.Size(160, 21)
        Me.pnlDeat.TabIndex = 23
        '
        'picDeat
        '
        Me.picDeat.BackColor = System.Drawing.SystemColors.Window
        Me.picDeat.Image = CType(resources.GetObject("picDeat.Image"), System.Drawing.Image)
        Me.picDeat.Location = New System.Drawing.Point(125, 2)
        Me.picDeat.Name = "picDeat"
        Me.picDeat.Size = New System.Drawing.Size(32, 16)
        Me.picDeat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picDeat.TabIndex = 23
        Me.picDeat.TabStop = False
        '
        'rdbDeGf
        '
        Me.rdbDeGf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDeGf.AutoSize = True
        Me.rdbDeGf.Location = New System.Drawing.Point(87, 4)
        Me.rdbDeGf.Name = "rdbDeGf"
        Me.rdbDeGf.Size = New System.Drawing.Size(14, 13)
        Me.rdbDeGf.TabIndex = 21
        Me.rdbDeGf.UseVisualStyleBackColor = True
        '
        'rdbDeGr
        '
        Me.rdbDeGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDeGr.AutoSize = True
        Me.rdbDeGr.Location = New System.Drawing.Point(105, 4)
        Me.rdbDeGr.Name = "rdbDeGr"
        Me.rdbDeGr.Size = New System.Drawing.Size(14, 13)
        Me.rdbDeGr.TabIndex = 21
        Me.rdbDeGr.UseVisualStyleBackColor = True
        '
        'rdbDeSf
        '
        Me.rdbDeSf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDeSf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbDeSf.Checked = True
        Me.rdbDeSf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDeSf.Location = New System.Drawing.Point(3, 2)
        Me.rdbDeSf.Name = "rdbDeSf"
        Me.rdbDeSf.Size = New System.Drawing.Size(80, 17)
        Me.rdbDeSf.TabIndex = 19
        Me.rdbDeSf.TabStop = True
        Me.rdbDeSf.Text = "Tod"
        Me.rdbDeSf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdbDeSf.UseVisualStyleBackColor = True
        '
        'txtDeat
        '
        Me.txtDeat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeat.Location = New System.Drawing.Point(123, 0)
        Me.txtDeat.MaxLength = 6
        Me.txtDeat.Name = "txtDeat"
        Me.txtDeat.Size = New System.Drawing.Size(36, 20)
        Me.txtDeat.TabIndex = 15
        Me.txtDeat.Text = "+"
        Me.txtDeat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblGenzF
        '
        Me.lblGenzF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGenzF.AutoSize = True
        Me.lblGenzF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGenzF.Location = New System.Drawing.Point(240, 4)
        Me.lblGenzF.Name = "lblGenzF"
        Me.lblGenzF.Size = New System.Drawing.Size(62, 13)
        Me.lblGenzF.TabIndex = 21
        Me.lblGenzF.Text = "SF  GF  GR"
        Me.lblGenzF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGenzP
        '
        Me.lblGenzP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGenzP.AutoSize = True
        Me.lblGenzP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGenzP.Location = New System.Drawing.Point(68, 4)
        Me.lblGenzP.Name = "lblGenzP"
        Me.lblGenzP.Size = New System.Drawing.Size(62, 13)
        Me.lblGenzP.TabIndex = 18
        Me.lblGenzP.Text = "SF  GF  GR"
        Me.lblGenzP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabWordGen
        '
        Me.tabWordGen.BackColor = System.Drawing.SystemColors.Control
        Me.tabWordGen.Controls.Add(Me.grpWordExpl)
        Me.tabWordGen.Location = New System.Drawing.Point(4, 22)
        Me.tabWordGen.Name = "tabWordGen"
        Me.tabWordGen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWordGen.Size = New System.Drawing.Size(521, 334)
        Me.tabWordGen.TabIndex = 0
        Me.tabWordGen.Text = "Generell"
        '
        'grpWordExpl
        '
        Me.grpWordExpl.Controls.Add(Me.lblWordExpl3)
        Me.grpWordExpl.Controls.Add(Me.lblWordExpl0)
        Me.grpWordExpl.Controls.Add(Me.lblWordExpl1)
        Me.grpWordExpl.Controls.Add(Me.lblWordExpl2)
        Me.grpWordExpl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpWordExpl.Location = New System.Drawing.Point(8, 8)
        Me.grpWordExpl.Name = "grpWordExpl"
        Me.grpWordExpl.Size = New System.Drawing.Size(504, 318)
        Me.grpWordExpl.TabIndex = 20
        Me.grpWordExpl.TabStop = False
        Me.grpWordExpl.Text = "Erklärungen"
        '
        'lblWordExpl3
        '
        Me.lblWordExpl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWordExpl3.Location = New System.Drawing.Point(8, 166)
        Me.lblWordExpl3.Name = "lblWordExpl3"
        Me.lblWordExpl3.Size = New System.Drawing.Size(490, 144)
        Me.lblWordExpl3.TabIndex = 20
        Me.lblWordExpl3.Text = resources.GetString("lblWordExpl3.Text")
        '
        'lblWordExpl1
        '
        Me.lblWordExpl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWordExpl1.Location = New System.Drawing.Point(8, 44)
        Me.lblWordExpl1.Name = "lblWordExpl1"
        Me.lblWordExpl1.Size = New System.Drawing.Size(492, 105)
        Me.lblWordExpl1.TabIndex = 16
        Me.lblWordExpl1.Text = resources.GetString("lblWordExpl1.Text")
        '
        'lblWordExpl2
        '
        Me.lblWordExpl2.AutoSize = True
        Me.lblWordExpl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWordExpl2.Location = New System.Drawing.Point(8, 150)
        Me.lblWordExpl2.Name = "lblWordExpl2"
        Me.lblWordExpl2.Size = New System.Drawing.Size(417, 13)
        Me.lblWordExpl2.TabIndex = 17
        Me.lblWordExpl2.Text = "Verwenden Sie die korrekte Farben/Schriften Datei (*.ocf) für Druck/Word Optimier" & _
    "ung"
        '
        'cmdNeuOpt
        '
        Me.cmdNeuOpt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNeuOpt.Location = New System.Drawing.Point(22, 376)
        Me.cmdNeuOpt.Name = "cmdNeuOpt"
        Me.cmdNeuOpt.Size = New System.Drawing.Size(40, 22)
        Me.cmdNeuOpt.TabIndex = 2
        Me.cmdNeuOpt.Text = "&Neu"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 8000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'dlgFont
        '
        Me.dlgFont.AllowVerticalFonts = False
        Me.dlgFont.FontMustExist = True
        '
        'lblFontExpl
        '
        Me.lblFontExpl.AutoSize = True
        Me.lblFontExpl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFontExpl.Location = New System.Drawing.Point(90, 374)
        Me.lblFontExpl.Name = "lblFontExpl"
        Me.lblFontExpl.Size = New System.Drawing.Size(309, 26)
        Me.lblFontExpl.TabIndex = 13
        Me.lblFontExpl.Text = "Der gewählte Genealogie-Font muss auf jedem PCinstalliert sein," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "auf dem die html-Dateien geladen wer" &
    "den."
        Me.lblFontExpl.Visible = False
        '
        'chkPaddg
        '
        Me.chkPaddg.AutoSize = True
        Me.chkPaddg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaddg.Location = New System.Drawing.Point(12, 88)
        Me.chkPaddg.Name = "chkPaddg"
        Me.chkPaddg.Size = New System.Drawing.Size(134, 17)
        Me.chkPaddg.TabIndex = 94
        Me.chkPaddg.Text = "Tabellenhöhe reduziert"
        Me.chkPaddg.UseVisualStyleBackColor = True
        '
        'FrmPrintOpt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 430)
        Me.Controls.Add(Me.cmdNeuOpt)
        Me.Controls.Add(Me.lblFontExpl)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.stsPanel)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(560, 468)
        Me.Name = "frmPrintOpt"
        Me.Text = "Print Optionen"
        Me.stsPanel.ResumeLayout(False)
        Me.stsPanel.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabWordOpt.ResumeLayout(False)
        Me.grpSplitPrint.ResumeLayout(False)
        Me.pnlSplitPrint.ResumeLayout(False)
        Me.pnlSplitPrint.PerformLayout()
        CType(Me.nudSplitPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSplit7.ResumeLayout(False)
        Me.pnlSplit7.PerformLayout()
        Me.pnlSplit8.ResumeLayout(False)
        Me.pnlSplit8.PerformLayout()
        Me.pnlSplit3.ResumeLayout(False)
        Me.pnlSplit3.PerformLayout()
        Me.pnlSplit6.ResumeLayout(False)
        Me.pnlSplit6.PerformLayout()
        Me.pnlSplit5.ResumeLayout(False)
        Me.pnlSplit5.PerformLayout()
        Me.pnlSplit4.ResumeLayout(False)
        Me.pnlSplit4.PerformLayout()
        Me.pnlSplit2.ResumeLayout(False)
        Me.pnlSplit2.PerformLayout()
        Me.pnlSplit1.ResumeLayout(False)
        Me.pnlSplit1.PerformLayout()
        Me.grpPrintOpt.ResumeLayout(False)
        Me.grpPrintOpt.PerformLayout()
        Me.pnlPrintLink.ResumeLayout(False)
        Me.pnlPrintLink.PerformLayout()
        Me.tabWordFnt.ResumeLayout(False)
        Me.grpFontSel.ResumeLayout(False)
        Me.grpFontSel.PerformLayout()
        Me.grpFontEvent.ResumeLayout(False)
        Me.grpFontEvent.PerformLayout()
        Me.pnlFontEvent.ResumeLayout(False)
        Me.pnlFontEvent.PerformLayout()
        Me.pnlMale.ResumeLayout(False)
        Me.pnlMale.PerformLayout()
        CType(Me.picMale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDia.ResumeLayout(False)
        Me.pnlDia.PerformLayout()
        CType(Me.picDia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFema.ResumeLayout(False)
        Me.pnlFema.PerformLayout()
        CType(Me.picFema, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSepa.ResumeLayout(False)
        Me.pnlSepa.PerformLayout()
        CType(Me.picSepa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUnkn.ResumeLayout(False)
        Me.pnlUnkn.PerformLayout()
        Me.pnlChr.ResumeLayout(False)
        Me.pnlChr.PerformLayout()
        CType(Me.picChr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBuri.ResumeLayout(False)
        Me.pnlBuri.PerformLayout()
        CType(Me.picBuri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPart.ResumeLayout(False)
        Me.pnlPart.PerformLayout()
        CType(Me.picPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDiv.ResumeLayout(False)
        Me.pnlDiv.PerformLayout()
        CType(Me.picDiv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBirt.ResumeLayout(False)
        Me.pnlBirt.PerformLayout()
        CType(Me.picBirt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMarr.ResumeLayout(False)
        Me.pnlMarr.PerformLayout()
        CType(Me.picMarr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDeat.ResumeLayout(False)
        Me.pnlDeat.PerformLayout()
        CType(Me.picDeat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabWordGen.ResumeLayout(False)
        Me.grpWordExpl.ResumeLayout(False)
        Me.grpWordExpl.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
