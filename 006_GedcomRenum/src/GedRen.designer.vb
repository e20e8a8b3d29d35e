Partial Class GedRen
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedRen))
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.grpGedDatei = New System.Windows.Forms.GroupBox()
        Me.cmdEditHead = New System.Windows.Forms.Button()
        Me.cmdEditGedN = New System.Windows.Forms.Button()
        Me.cmdEditGed = New System.Windows.Forms.Button()
        Me.lblGedNeuFile = New System.Windows.Forms.Label()
        Me.lblGedNew = New System.Windows.Forms.Label()
        Me.txtGedDatei = New System.Windows.Forms.TextBox()
        Me.cmdGedLade = New System.Windows.Forms.Button()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.cmdEditLog = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdRenum = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.grpGnsdFile = New System.Windows.Forms.GroupBox()
        Me.cmbGnsdDatei = New System.Windows.Forms.ComboBox()
        Me.cmdGnsdSpeicher = New System.Windows.Forms.Button()
        Me.cmdInitGnsd = New System.Windows.Forms.Button()
        Me.cmdGnsdLade = New System.Windows.Forms.Button()
        Me.grpRenumIndi = New System.Windows.Forms.GroupBox()
        Me.grpIndi2 = New System.Windows.Forms.GroupBox()
        Me.chkLuecke = New System.Windows.Forms.CheckBox()
        Me.lblIndi22 = New System.Windows.Forms.Label()
        Me.lblIndi21 = New System.Windows.Forms.Label()
        Me.grpOptIndi12 = New System.Windows.Forms.GroupBox()
        Me.lblIndiMark = New System.Windows.Forms.Label()
        Me.txtIndiMark = New System.Windows.Forms.TextBox()
        Me.pnlSortIndi = New System.Windows.Forms.Panel()
        Me.lblSortIndi = New System.Windows.Forms.Label()
        Me.cmbSortIndi = New System.Windows.Forms.ComboBox()
        Me.grpIndi1 = New System.Windows.Forms.GroupBox()
        Me.pnlIndi = New System.Windows.Forms.Panel()
        Me.nudIndiStart = New System.Windows.Forms.NumericUpDown()
        Me.pnlSortSequI = New System.Windows.Forms.Panel()
        Me.lblSortSequI = New System.Windows.Forms.Label()
        Me.cmbSortSequI = New System.Windows.Forms.ComboBox()
        Me.lblIndiStart = New System.Windows.Forms.Label()
        Me.grpSelectDate = New System.Windows.Forms.GroupBox()
        Me.lblDatSort = New System.Windows.Forms.Label()
        Me.pnlDatSort = New System.Windows.Forms.Panel()
        Me.rdbDatSrt2 = New System.Windows.Forms.RadioButton()
        Me.rdbDatSrt1 = New System.Windows.Forms.RadioButton()
        Me.pnlBirtDeat = New System.Windows.Forms.Panel()
        Me.rdbDeat = New System.Windows.Forms.RadioButton()
        Me.rdbBirt = New System.Windows.Forms.RadioButton()
        Me.chkSelectDateRepl = New System.Windows.Forms.CheckBox()
        Me.pnlChrTag = New System.Windows.Forms.Panel()
        Me.rdbChrTag2 = New System.Windows.Forms.RadioButton()
        Me.lblChrTag = New System.Windows.Forms.Label()
        Me.rdbChrTag1 = New System.Windows.Forms.RadioButton()
        Me.chkIndi2 = New System.Windows.Forms.CheckBox()
        Me.chkIndi1 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabIndi = New System.Windows.Forms.TabPage()
        Me.tabFNSRLO = New System.Windows.Forms.TabPage()
        Me.grpFNSRLO = New System.Windows.Forms.GroupBox()
        Me.pnlFam = New System.Windows.Forms.Panel()
        Me.chkFam = New System.Windows.Forms.CheckBox()
        Me.pnlFamRenum = New System.Windows.Forms.Panel()
        Me.txtFamMark = New System.Windows.Forms.TextBox()
        Me.nudFamStart = New System.Windows.Forms.NumericUpDown()
        Me.cmdListenEinAus = New System.Windows.Forms.Button()
        Me.lblFNSRL = New System.Windows.Forms.Label()
        Me.lblFNSRLstart = New System.Windows.Forms.Label()
        Me.pnlRepo = New System.Windows.Forms.Panel()
        Me.pnlRepoRenum = New System.Windows.Forms.Panel()
        Me.txtRepoMark = New System.Windows.Forms.TextBox()
        Me.nudRepoStart = New System.Windows.Forms.NumericUpDown()
        Me.chkRepo = New System.Windows.Forms.CheckBox()
        Me.pnlSour = New System.Windows.Forms.Panel()
        Me.chkSour = New System.Windows.Forms.CheckBox()
        Me.pnlSourRenum = New System.Windows.Forms.Panel()
        Me.txtSourMark = New System.Windows.Forms.TextBox()
        Me.nudSourStart = New System.Windows.Forms.NumericUpDown()
        Me.pnlLoc = New System.Windows.Forms.Panel()
        Me.chkLoc = New System.Windows.Forms.CheckBox()
        Me.pnlLocRenum = New System.Windows.Forms.Panel()
        Me.txtLocMark = New System.Windows.Forms.TextBox()
        Me.nudLocStart = New System.Windows.Forms.NumericUpDown()
        Me.pnlNote = New System.Windows.Forms.Panel()
        Me.chkNote = New System.Windows.Forms.CheckBox()
        Me.pnlNoteRenum = New System.Windows.Forms.Panel()
        Me.txtNoteMark = New System.Windows.Forms.TextBox()
        Me.nudNoteStart = New System.Windows.Forms.NumericUpDown()
        Me.lblFNSRLrec = New System.Windows.Forms.Label()
        Me.lblFNSRLmark = New System.Windows.Forms.Label()
        Me.pnlObje = New System.Windows.Forms.Panel()
        Me.pnlObjeRenum = New System.Windows.Forms.Panel()
        Me.txtObjeMark = New System.Windows.Forms.TextBox()
        Me.nudObjeStart = New System.Windows.Forms.NumericUpDown()
        Me.chkObje = New System.Windows.Forms.CheckBox()
        Me.grpGedDatei.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.grpGnsdFile.SuspendLayout()
        Me.grpRenumIndi.SuspendLayout()
        Me.grpIndi2.SuspendLayout()
        Me.grpOptIndi12.SuspendLayout()
        Me.pnlSortIndi.SuspendLayout()
        Me.grpIndi1.SuspendLayout()
        Me.pnlIndi.SuspendLayout()
        CType(Me.nudIndiStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSortSequI.SuspendLayout()
        Me.grpSelectDate.SuspendLayout()
        Me.pnlDatSort.SuspendLayout()
        Me.pnlBirtDeat.SuspendLayout()
        Me.pnlChrTag.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabIndi.SuspendLayout()
        Me.tabFNSRLO.SuspendLayout()
        Me.grpFNSRLO.SuspendLayout()
        Me.pnlFam.SuspendLayout()
        Me.pnlFamRenum.SuspendLayout()
        CType(Me.nudFamStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRepo.SuspendLayout()
        Me.pnlRepoRenum.SuspendLayout()
        CType(Me.nudRepoStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSour.SuspendLayout()
        Me.pnlSourRenum.SuspendLayout()
        CType(Me.nudSourStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoc.SuspendLayout()
        Me.pnlLocRenum.SuspendLayout()
        CType(Me.nudLocStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNote.SuspendLayout()
        Me.pnlNoteRenum.SuspendLayout()
        CType(Me.nudNoteStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlObje.SuspendLayout()
        Me.pnlObjeRenum.SuspendLayout()
        CType(Me.nudObjeStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.FlatAppearance.BorderSize = 0
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInfo.Location = New System.Drawing.Point(501, 9)
        Me.cmdInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(34, 20)
        Me.cmdInfo.TabIndex = 12
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.UseVisualStyleBackColor = True
        Me.cmdInfo.Visible = False
        '
        'grpGedDatei
        '
        Me.grpGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGedDatei.Controls.Add(Me.cmdEditHead)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGedN)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGed)
        Me.grpGedDatei.Controls.Add(Me.lblGedNeuFile)
        Me.grpGedDatei.Controls.Add(Me.lblGedNew)
        Me.grpGedDatei.Controls.Add(Me.txtGedDatei)
        Me.grpGedDatei.Controls.Add(Me.cmdGedLade)
        Me.grpGedDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGedDatei.Location = New System.Drawing.Point(8, 8)
        Me.grpGedDatei.Name = "grpGedDatei"
        Me.grpGedDatei.Size = New System.Drawing.Size(567, 80)
        Me.grpGedDatei.TabIndex = 0
        Me.grpGedDatei.TabStop = False
        Me.grpGedDatei.Text = "Umnummeriere ged Datei"
        '
        'cmdEditHead
        '
        Me.cmdEditHead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditHead.Location = New System.Drawing.Point(466, 15)
        Me.cmdEditHead.Name = "cmdEditHead"
        Me.cmdEditHead.Size = New System.Drawing.Size(20, 20)
        Me.cmdEditHead.TabIndex = 25
        Me.cmdEditHead.Text = "H"
        Me.cmdEditHead.Visible = False
        '
        'cmdEditGedN
        '
        Me.cmdEditGedN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditGedN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGedN.Location = New System.Drawing.Point(523, 47)
        Me.cmdEditGedN.Name = "cmdEditGedN"
        Me.cmdEditGedN.Size = New System.Drawing.Size(35, 24)
        Me.cmdEditGedN.TabIndex = 9
        Me.cmdEditGedN.Text = "Edit"
        Me.cmdEditGedN.UseVisualStyleBackColor = True
        '
        'cmdEditGed
        '
        Me.cmdEditGed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditGed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGed.Location = New System.Drawing.Point(523, 14)
        Me.cmdEditGed.Name = "cmdEditGed"
        Me.cmdEditGed.Size = New System.Drawing.Size(35, 24)
        Me.cmdEditGed.TabIndex = 8
        Me.cmdEditGed.Text = "Edit"
        Me.cmdEditGed.UseVisualStyleBackColor = True
        '
        'lblGedNeuFile
        '
        Me.lblGedNeuFile.AutoSize = True
        Me.lblGedNeuFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedNeuFile.Location = New System.Drawing.Point(24, 56)
        Me.lblGedNeuFile.Name = "lblGedNeuFile"
        Me.lblGedNeuFile.Size = New System.Drawing.Size(16, 13)
        Me.lblGedNeuFile.TabIndex = 7
        Me.lblGedNeuFile.Text = "..."
        '
        'lblGedNew
        '
        Me.lblGedNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedNew.Location = New System.Drawing.Point(16, 40)
        Me.lblGedNew.Name = "lblGedNew"
        Me.lblGedNew.Size = New System.Drawing.Size(232, 16)
        Me.lblGedNew.TabIndex = 6
        Me.lblGedNew.Text = "Die geänderte Datei wird gespeichert unter:"
        '
        'txtGedDatei
        '
        Me.txtGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGedDatei.Location = New System.Drawing.Point(13, 15)
        Me.txtGedDatei.Name = "txtGedDatei"
        Me.txtGedDatei.ReadOnly = True
        Me.txtGedDatei.Size = New System.Drawing.Size(473, 20)
        Me.txtGedDatei.TabIndex = 3
        Me.txtGedDatei.TabStop = False
        Me.txtGedDatei.WordWrap = False
        '
        'cmdGedLade
        '
        Me.cmdGedLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGedLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGedLade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedLade.Image = CType(resources.GetObject("cmdGedLade.Image"), System.Drawing.Image)
        Me.cmdGedLade.Location = New System.Drawing.Point(494, 14)
        Me.cmdGedLade.Name = "cmdGedLade"
        Me.cmdGedLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGedLade.TabIndex = 0
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(302, 493)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(280, 16)
        Me.prbMain.TabIndex = 67
        Me.prbMain.Visible = False
        '
        'cmdEditLog
        '
        Me.cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditLog.Enabled = False
        Me.cmdEditLog.Location = New System.Drawing.Point(381, 448)
        Me.cmdEditLog.Name = "cmdEditLog"
        Me.cmdEditLog.Size = New System.Drawing.Size(63, 24)
        Me.cmdEditLog.TabIndex = 4
        Me.cmdEditLog.Text = "&Edit Log"
        Me.cmdEditLog.UseVisualStyleBackColor = True
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(451, 474)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(130, 13)
        Me.lblVersion.TabIndex = 65
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabelB, Me.tssLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 489)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(584, 22)
        Me.StatusStrip1.TabIndex = 64
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssLabelB
        '
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = False
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(119, 17)
        Me.tssLabel.Text = "ToolStripStatusLabel1"
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(2, 474)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 63
        Me.lblCopyR.Text = "©  Jan Beispiel,  2012-2023"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(22, 446)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(28, 26)
        Me.cmdHelp.TabIndex = 6
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'cmdRenum
        '
        Me.cmdRenum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRenum.Location = New System.Drawing.Point(166, 448)
        Me.cmdRenum.Name = "cmdRenum"
        Me.cmdRenum.Size = New System.Drawing.Size(107, 24)
        Me.cmdRenum.TabIndex = 3
        Me.cmdRenum.Text = "Umnummerieren"
        Me.cmdRenum.UseVisualStyleBackColor = True
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(487, 448)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(75, 24)
        Me.cmdSchliessen.TabIndex = 5
        Me.cmdSchliessen.Text = "S&chließen"
        Me.cmdSchliessen.UseVisualStyleBackColor = True
        '
        'grpGnsdFile
        '
        Me.grpGnsdFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGnsdFile.Controls.Add(Me.cmbGnsdDatei)
        Me.grpGnsdFile.Controls.Add(Me.cmdGnsdSpeicher)
        Me.grpGnsdFile.Controls.Add(Me.cmdInitGnsd)
        Me.grpGnsdFile.Controls.Add(Me.cmdGnsdLade)
        Me.grpGnsdFile.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGnsdFile.Location = New System.Drawing.Point(8, 390)
        Me.grpGnsdFile.Name = "grpGnsdFile"
        Me.grpGnsdFile.Size = New System.Drawing.Size(567, 46)
        Me.grpGnsdFile.TabIndex = 1
        Me.grpGnsdFile.TabStop = False
        Me.grpGnsdFile.Text = "Steuerdatei - *.gnsd"
        '
        'cmbGnsdDatei
        '
        Me.cmbGnsdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGnsdDatei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGnsdDatei.FormattingEnabled = True
        Me.cmbGnsdDatei.Location = New System.Drawing.Point(38, 15)
        Me.cmbGnsdDatei.Name = "cmbGnsdDatei"
        Me.cmbGnsdDatei.Size = New System.Drawing.Size(453, 21)
        Me.cmbGnsdDatei.TabIndex = 1
        '
        'cmdGnsdSpeicher
        '
        Me.cmdGnsdSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGnsdSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGnsdSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGnsdSpeicher.Image = CType(resources.GetObject("cmdGnsdSpeicher.Image"), System.Drawing.Image)
        Me.cmdGnsdSpeicher.Location = New System.Drawing.Point(532, 14)
        Me.cmdGnsdSpeicher.Name = "cmdGnsdSpeicher"
        Me.cmdGnsdSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdGnsdSpeicher.TabIndex = 3
        Me.cmdGnsdSpeicher.UseVisualStyleBackColor = True
        '
        'cmdInitGnsd
        '
        Me.cmdInitGnsd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdInitGnsd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInitGnsd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInitGnsd.Image = CType(resources.GetObject("cmdInitGnsd.Image"), System.Drawing.Image)
        Me.cmdInitGnsd.Location = New System.Drawing.Point(10, 14)
        Me.cmdInitGnsd.Name = "cmdInitGnsd"
        Me.cmdInitGnsd.Size = New System.Drawing.Size(23, 24)
        Me.cmdInitGnsd.TabIndex = 0
        Me.cmdInitGnsd.UseVisualStyleBackColor = True
        '
        'cmdGnsdLade
        '
        Me.cmdGnsdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGnsdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGnsdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGnsdLade.Image = CType(resources.GetObject("cmdGnsdLade.Image"), System.Drawing.Image)
        Me.cmdGnsdLade.Location = New System.Drawing.Point(501, 15)
        Me.cmdGnsdLade.Name = "cmdGnsdLade"
        Me.cmdGnsdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGnsdLade.TabIndex = 2
        Me.cmdGnsdLade.UseVisualStyleBackColor = True
        '
        'grpRenumIndi
        '
        Me.grpRenumIndi.Controls.Add(Me.grpIndi2)
        Me.grpRenumIndi.Controls.Add(Me.grpOptIndi12)
        Me.grpRenumIndi.Controls.Add(Me.grpIndi1)
        Me.grpRenumIndi.Controls.Add(Me.chkIndi2)
        Me.grpRenumIndi.Controls.Add(Me.chkIndi1)
        Me.grpRenumIndi.Controls.Add(Me.cmdInfo)
        Me.grpRenumIndi.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRenumIndi.Location = New System.Drawing.Point(10, 8)
        Me.grpRenumIndi.Name = "grpRenumIndi"
        Me.grpRenumIndi.Size = New System.Drawing.Size(538, 250)
        Me.grpRenumIndi.TabIndex = 291
        Me.grpRenumIndi.TabStop = False
        Me.grpRenumIndi.Text = "Umnummerierung der INDI Nummern"
        '
        'grpIndi2
        '
        Me.grpIndi2.Controls.Add(Me.chkLuecke)
        Me.grpIndi2.Controls.Add(Me.lblIndi22)
        Me.grpIndi2.Controls.Add(Me.lblIndi21)
        Me.grpIndi2.Enabled = False
        Me.grpIndi2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpIndi2.Location = New System.Drawing.Point(8, 154)
        Me.grpIndi2.Name = "grpIndi2"
        Me.grpIndi2.Size = New System.Drawing.Size(240, 88)
        Me.grpIndi2.TabIndex = 61
        Me.grpIndi2.TabStop = False
        Me.grpIndi2.Text = "Typ 2 Umnummerierung"
        '
        'chkLuecke
        '
        Me.chkLuecke.AutoSize = True
        Me.chkLuecke.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLuecke.Location = New System.Drawing.Point(11, 65)
        Me.chkLuecke.Name = "chkLuecke"
        Me.chkLuecke.Size = New System.Drawing.Size(119, 17)
        Me.chkLuecke.TabIndex = 68
        Me.chkLuecke.Text = "Prüfe Lücken in xxx"
        Me.chkLuecke.UseVisualStyleBackColor = True
        '
        'lblIndi22
        '
        Me.lblIndi22.AutoSize = True
        Me.lblIndi22.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIndi22.Location = New System.Drawing.Point(8, 47)
        Me.lblIndi22.Name = "lblIndi22"
        Me.lblIndi22.Size = New System.Drawing.Size(182, 13)
        Me.lblIndi22.TabIndex = 26
        Me.lblIndi22.Text = "Achtung: xxx darf nur 1x vorkommen!"
        '
        'lblIndi21
        '
        Me.lblIndi21.AutoSize = True
        Me.lblIndi21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIndi21.Location = New System.Drawing.Point(8, 18)
        Me.lblIndi21.Name = "lblIndi21"
        Me.lblIndi21.Size = New System.Drawing.Size(207, 26)
        Me.lblIndi21.TabIndex = 26
        Me.lblIndi21.Text = "Umwandlung des in REFN xxx enthaltene" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kennzeichen in die Datensatz Id @Xxxx@"
        '
        'grpOptIndi12
        '
        Me.grpOptIndi12.Controls.Add(Me.lblIndiMark)
        Me.grpOptIndi12.Controls.Add(Me.txtIndiMark)
        Me.grpOptIndi12.Controls.Add(Me.pnlSortIndi)
        Me.grpOptIndi12.Enabled = False
        Me.grpOptIndi12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptIndi12.Location = New System.Drawing.Point(258, 154)
        Me.grpOptIndi12.Name = "grpOptIndi12"
        Me.grpOptIndi12.Size = New System.Drawing.Size(270, 68)
        Me.grpOptIndi12.TabIndex = 62
        Me.grpOptIndi12.TabStop = False
        Me.grpOptIndi12.Text = "Optionen Typ 1 + 2"
        '
        'lblIndiMark
        '
        Me.lblIndiMark.AutoSize = True
        Me.lblIndiMark.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIndiMark.Location = New System.Drawing.Point(8, 16)
        Me.lblIndiMark.Name = "lblIndiMark"
        Me.lblIndiMark.Size = New System.Drawing.Size(69, 13)
        Me.lblIndiMark.TabIndex = 95
        Me.lblIndiMark.Text = "Kennzeichen"
        Me.lblIndiMark.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtIndiMark
        '
        Me.txtIndiMark.Location = New System.Drawing.Point(28, 33)
        Me.txtIndiMark.MaxLength = 1
        Me.txtIndiMark.Name = "txtIndiMark"
        Me.txtIndiMark.Size = New System.Drawing.Size(16, 20)
        Me.txtIndiMark.TabIndex = 0
        Me.txtIndiMark.Text = "I"
        Me.txtIndiMark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlSortIndi
        '
        Me.pnlSortIndi.Controls.Add(Me.lblSortIndi)
        Me.pnlSortIndi.Controls.Add(Me.cmbSortIndi)
        Me.pnlSortIndi.Location = New System.Drawing.Point(83, 16)
        Me.pnlSortIndi.Name = "pnlSortIndi"
        Me.pnlSortIndi.Size = New System.Drawing.Size(178, 41)
        Me.pnlSortIndi.TabIndex = 289
        '
        'lblSortIndi
        '
        Me.lblSortIndi.AutoSize = True
        Me.lblSortIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortIndi.Location = New System.Drawing.Point(1, 1)
        Me.lblSortIndi.Name = "lblSortIndi"
        Me.lblSortIndi.Size = New System.Drawing.Size(119, 13)
        Me.lblSortIndi.TabIndex = 9
        Me.lblSortIndi.Text = "Sortier INDI Datensätze"
        Me.lblSortIndi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSortIndi
        '
        Me.cmbSortIndi.DisplayMember = "0"
        Me.cmbSortIndi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortIndi.Items.AddRange(New Object() {"unsortiert - wie Original", "nach neuer INDI-Nr aufsteigend"})
        Me.cmbSortIndi.Location = New System.Drawing.Point(4, 18)
        Me.cmbSortIndi.Name = "cmbSortIndi"
        Me.cmbSortIndi.Size = New System.Drawing.Size(170, 21)
        Me.cmbSortIndi.TabIndex = 0
        '
        'grpIndi1
        '
        Me.grpIndi1.Controls.Add(Me.pnlIndi)
        Me.grpIndi1.Controls.Add(Me.grpSelectDate)
        Me.grpIndi1.Controls.Add(Me.pnlChrTag)
        Me.grpIndi1.Enabled = False
        Me.grpIndi1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpIndi1.Location = New System.Drawing.Point(8, 36)
        Me.grpIndi1.Name = "grpIndi1"
        Me.grpIndi1.Size = New System.Drawing.Size(520, 116)
        Me.grpIndi1.TabIndex = 68
        Me.grpIndi1.TabStop = False
        Me.grpIndi1.Text = "Typ 1 Umnummerierung"
        '
        'pnlIndi
        '
        Me.pnlIndi.Controls.Add(Me.nudIndiStart)
        Me.pnlIndi.Controls.Add(Me.pnlSortSequI)
        Me.pnlIndi.Controls.Add(Me.lblIndiStart)
        Me.pnlIndi.Location = New System.Drawing.Point(8, 16)
        Me.pnlIndi.Name = "pnlIndi"
        Me.pnlIndi.Size = New System.Drawing.Size(272, 44)
        Me.pnlIndi.TabIndex = 292
        '
        'nudIndiStart
        '
        Me.nudIndiStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudIndiStart.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudIndiStart.Location = New System.Drawing.Point(1, 19)
        Me.nudIndiStart.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.nudIndiStart.Name = "nudIndiStart"
        Me.nudIndiStart.Size = New System.Drawing.Size(76, 20)
        Me.nudIndiStart.TabIndex = 1
        Me.nudIndiStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudIndiStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'pnlSortSequI
        '
        Me.pnlSortSequI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSortSequI.Controls.Add(Me.lblSortSequI)
        Me.pnlSortSequI.Controls.Add(Me.cmbSortSequI)
        Me.pnlSortSequI.Location = New System.Drawing.Point(92, 1)
        Me.pnlSortSequI.Name = "pnlSortSequI"
        Me.pnlSortSequI.Size = New System.Drawing.Size(178, 41)
        Me.pnlSortSequI.TabIndex = 11
        '
        'lblSortSequI
        '
        Me.lblSortSequI.AutoSize = True
        Me.lblSortSequI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortSequI.Location = New System.Drawing.Point(1, 1)
        Me.lblSortSequI.Name = "lblSortSequI"
        Me.lblSortSequI.Size = New System.Drawing.Size(60, 13)
        Me.lblSortSequI.TabIndex = 9
        Me.lblSortSequI.Text = "Sortierfolge"
        Me.lblSortSequI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSortSequI
        '
        Me.cmbSortSequI.DisplayMember = "0"
        Me.cmbSortSequI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortSequI.Items.AddRange(New Object() {"keine Sortierung", "Nachname - Vorname - Datum", "Datum - Nachname - Vorname"})
        Me.cmbSortSequI.Location = New System.Drawing.Point(4, 18)
        Me.cmbSortSequI.Name = "cmbSortSequI"
        Me.cmbSortSequI.Size = New System.Drawing.Size(170, 21)
        Me.cmbSortSequI.TabIndex = 0
        '
        'lblIndiStart
        '
        Me.lblIndiStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIndiStart.AutoSize = True
        Me.lblIndiStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIndiStart.Location = New System.Drawing.Point(8, 2)
        Me.lblIndiStart.Name = "lblIndiStart"
        Me.lblIndiStart.Size = New System.Drawing.Size(55, 13)
        Me.lblIndiStart.TabIndex = 10
        Me.lblIndiStart.Text = "Start Wert"
        Me.lblIndiStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpSelectDate
        '
        Me.grpSelectDate.Controls.Add(Me.lblDatSort)
        Me.grpSelectDate.Controls.Add(Me.pnlDatSort)
        Me.grpSelectDate.Controls.Add(Me.pnlBirtDeat)
        Me.grpSelectDate.Controls.Add(Me.chkSelectDateRepl)
        Me.grpSelectDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSelectDate.Location = New System.Drawing.Point(292, 10)
        Me.grpSelectDate.Name = "grpSelectDate"
        Me.grpSelectDate.Size = New System.Drawing.Size(218, 98)
        Me.grpSelectDate.TabIndex = 25
        Me.grpSelectDate.TabStop = False
        Me.grpSelectDate.Text = "Datum Optionen"
        '
        'lblDatSort
        '
        Me.lblDatSort.AutoSize = True
        Me.lblDatSort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatSort.Location = New System.Drawing.Point(8, 57)
        Me.lblDatSort.Name = "lblDatSort"
        Me.lblDatSort.Size = New System.Drawing.Size(147, 13)
        Me.lblDatSort.TabIndex = 26
        Me.lblDatSort.Text = "Sortier fehlendes Datum an ..."
        '
        'pnlDatSort
        '
        Me.pnlDatSort.Controls.Add(Me.rdbDatSrt2)
        Me.pnlDatSort.Controls.Add(Me.rdbDatSrt1)
        Me.pnlDatSort.Location = New System.Drawing.Point(15, 70)
        Me.pnlDatSort.Name = "pnlDatSort"
        Me.pnlDatSort.Size = New System.Drawing.Size(166, 20)
        Me.pnlDatSort.TabIndex = 64
        '
        'rdbDatSrt2
        '
        Me.rdbDatSrt2.AutoSize = True
        Me.rdbDatSrt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDatSrt2.Location = New System.Drawing.Point(94, 2)
        Me.rdbDatSrt2.Name = "rdbDatSrt2"
        Me.rdbDatSrt2.Size = New System.Drawing.Size(70, 17)
        Me.rdbDatSrt2.TabIndex = 1
        Me.rdbDatSrt2.Text = "das Ende"
        Me.rdbDatSrt2.UseVisualStyleBackColor = True
        '
        'rdbDatSrt1
        '
        Me.rdbDatSrt1.AutoSize = True
        Me.rdbDatSrt1.Checked = True
        Me.rdbDatSrt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDatSrt1.Location = New System.Drawing.Point(1, 2)
        Me.rdbDatSrt1.Name = "rdbDatSrt1"
        Me.rdbDatSrt1.Size = New System.Drawing.Size(80, 17)
        Me.rdbDatSrt1.TabIndex = 0
        Me.rdbDatSrt1.TabStop = True
        Me.rdbDatSrt1.Text = "den Anfang"
        Me.rdbDatSrt1.UseVisualStyleBackColor = True
        '
        'pnlBirtDeat
        '
        Me.pnlBirtDeat.Controls.Add(Me.rdbDeat)
        Me.pnlBirtDeat.Controls.Add(Me.rdbBirt)
        Me.pnlBirtDeat.Location = New System.Drawing.Point(8, 16)
        Me.pnlBirtDeat.Name = "pnlBirtDeat"
        Me.pnlBirtDeat.Size = New System.Drawing.Size(138, 20)
        Me.pnlBirtDeat.TabIndex = 63
        '
        'rdbDeat
        '
        Me.rdbDeat.AutoSize = True
        Me.rdbDeat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDeat.Location = New System.Drawing.Point(74, 1)
        Me.rdbDeat.Name = "rdbDeat"
        Me.rdbDeat.Size = New System.Drawing.Size(44, 17)
        Me.rdbDeat.TabIndex = 1
        Me.rdbDeat.Text = "Tod"
        Me.rdbDeat.UseVisualStyleBackColor = True
        '
        'rdbBirt
        '
        Me.rdbBirt.AutoSize = True
        Me.rdbBirt.Checked = True
        Me.rdbBirt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbBirt.Location = New System.Drawing.Point(2, 1)
        Me.rdbBirt.Name = "rdbBirt"
        Me.rdbBirt.Size = New System.Drawing.Size(57, 17)
        Me.rdbBirt.TabIndex = 0
        Me.rdbBirt.TabStop = True
        Me.rdbBirt.Text = "Geburt"
        Me.rdbBirt.UseVisualStyleBackColor = True
        '
        'chkSelectDateRepl
        '
        Me.chkSelectDateRepl.AutoSize = True
        Me.chkSelectDateRepl.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSelectDateRepl.Checked = True
        Me.chkSelectDateRepl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectDateRepl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelectDateRepl.Location = New System.Drawing.Point(8, 36)
        Me.chkSelectDateRepl.Name = "chkSelectDateRepl"
        Me.chkSelectDateRepl.Size = New System.Drawing.Size(174, 17)
        Me.chkSelectDateRepl.TabIndex = 2
        Me.chkSelectDateRepl.Text = "Ersetze fehlende */+ durch ~/="
        Me.chkSelectDateRepl.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSelectDateRepl.UseVisualStyleBackColor = True
        '
        'pnlChrTag
        '
        Me.pnlChrTag.Controls.Add(Me.rdbChrTag2)
        Me.pnlChrTag.Controls.Add(Me.lblChrTag)
        Me.pnlChrTag.Controls.Add(Me.rdbChrTag1)
        Me.pnlChrTag.Location = New System.Drawing.Point(90, 62)
        Me.pnlChrTag.Name = "pnlChrTag"
        Me.pnlChrTag.Size = New System.Drawing.Size(136, 39)
        Me.pnlChrTag.TabIndex = 64
        '
        'rdbChrTag2
        '
        Me.rdbChrTag2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbChrTag2.AutoSize = True
        Me.rdbChrTag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbChrTag2.Location = New System.Drawing.Point(78, 20)
        Me.rdbChrTag2.Name = "rdbChrTag2"
        Me.rdbChrTag2.Size = New System.Drawing.Size(55, 17)
        Me.rdbChrTag2.TabIndex = 1
        Me.rdbChrTag2.Text = "BAPM"
        Me.rdbChrTag2.UseVisualStyleBackColor = True
        '
        'lblChrTag
        '
        Me.lblChrTag.AutoSize = True
        Me.lblChrTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChrTag.Location = New System.Drawing.Point(8, 5)
        Me.lblChrTag.Name = "lblChrTag"
        Me.lblChrTag.Size = New System.Drawing.Size(115, 13)
        Me.lblChrTag.TabIndex = 26
        Me.lblChrTag.Text = "Auswahl Tag für Taufe"
        '
        'rdbChrTag1
        '
        Me.rdbChrTag1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbChrTag1.AutoSize = True
        Me.rdbChrTag1.Checked = True
        Me.rdbChrTag1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbChrTag1.Location = New System.Drawing.Point(16, 20)
        Me.rdbChrTag1.Name = "rdbChrTag1"
        Me.rdbChrTag1.Size = New System.Drawing.Size(48, 17)
        Me.rdbChrTag1.TabIndex = 0
        Me.rdbChrTag1.TabStop = True
        Me.rdbChrTag1.Text = "CHR"
        Me.rdbChrTag1.UseVisualStyleBackColor = True
        '
        'chkIndi2
        '
        Me.chkIndi2.AutoSize = True
        Me.chkIndi2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkIndi2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIndi2.Location = New System.Drawing.Point(180, 16)
        Me.chkIndi2.Name = "chkIndi2"
        Me.chkIndi2.Size = New System.Drawing.Size(186, 17)
        Me.chkIndi2.TabIndex = 0
        Me.chkIndi2.Text = "Typ 2 - REFN xxx zu Datensatz-Id"
        Me.chkIndi2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkIndi2.UseVisualStyleBackColor = True
        '
        'chkIndi1
        '
        Me.chkIndi1.AutoSize = True
        Me.chkIndi1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkIndi1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIndi1.Location = New System.Drawing.Point(8, 16)
        Me.chkIndi1.Name = "chkIndi1"
        Me.chkIndi1.Size = New System.Drawing.Size(109, 17)
        Me.chkIndi1.TabIndex = 0
        Me.chkIndi1.Text = "Typ 1- fortlaufend"
        Me.chkIndi1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkIndi1.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 500
        Me.ToolTip2.ReshowDelay = 100
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(66, 446)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 26)
        Me.cmdHome.TabIndex = 7
        Me.cmdHome.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabIndi)
        Me.TabControl1.Controls.Add(Me.tabFNSRLO)
        Me.TabControl1.Location = New System.Drawing.Point(10, 96)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(566, 294)
        Me.TabControl1.TabIndex = 2
        '
        'tabIndi
        '
        Me.tabIndi.BackColor = System.Drawing.SystemColors.Control
        Me.tabIndi.Controls.Add(Me.grpRenumIndi)
        Me.tabIndi.Location = New System.Drawing.Point(4, 22)
        Me.tabIndi.Name = "tabIndi"
        Me.tabIndi.Padding = New System.Windows.Forms.Padding(3)
        Me.tabIndi.Size = New System.Drawing.Size(558, 268)
        Me.tabIndi.TabIndex = 0
        Me.tabIndi.Text = "Personen - Datensätze"
        '
        'tabFNSRLO
        '
        Me.tabFNSRLO.BackColor = System.Drawing.SystemColors.Control
        Me.tabFNSRLO.Controls.Add(Me.grpFNSRLO)
        Me.tabFNSRLO.Location = New System.Drawing.Point(4, 22)
        Me.tabFNSRLO.Name = "tabFNSRLO"
        Me.tabFNSRLO.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFNSRLO.Size = New System.Drawing.Size(558, 268)
        Me.tabFNSRLO.TabIndex = 1
        Me.tabFNSRLO.Text = "Familie-, Notiz-, Quell-, Ort-, Medien-, Aufbewahrung - Datensätze"
        '
        'grpFNSRLO
        '
        Me.grpFNSRLO.Controls.Add(Me.pnlFam)
        Me.grpFNSRLO.Controls.Add(Me.cmdListenEinAus)
        Me.grpFNSRLO.Controls.Add(Me.lblFNSRL)
        Me.grpFNSRLO.Controls.Add(Me.lblFNSRLstart)
        Me.grpFNSRLO.Controls.Add(Me.pnlObje)
        Me.grpFNSRLO.Controls.Add(Me.pnlRepo)
        Me.grpFNSRLO.Controls.Add(Me.pnlSour)
        Me.grpFNSRLO.Controls.Add(Me.pnlLoc)
        Me.grpFNSRLO.Controls.Add(Me.pnlNote)
        Me.grpFNSRLO.Controls.Add(Me.lblFNSRLrec)
        Me.grpFNSRLO.Controls.Add(Me.lblFNSRLmark)
        Me.grpFNSRLO.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFNSRLO.Location = New System.Drawing.Point(10, 8)
        Me.grpFNSRLO.Name = "grpFNSRLO"
        Me.grpFNSRLO.Size = New System.Drawing.Size(535, 250)
        Me.grpFNSRLO.TabIndex = 93
        Me.grpFNSRLO.TabStop = False
        Me.grpFNSRLO.Text = "Umnummerieren der FAM / NOTE / _LOC / SOUR / REPO / OBJE Datensätze"
        '
        'pnlFam
        '
        Me.pnlFam.Controls.Add(Me.chkFam)
        Me.pnlFam.Controls.Add(Me.pnlFamRenum)
        Me.pnlFam.Location = New System.Drawing.Point(13, 78)
        Me.pnlFam.Name = "pnlFam"
        Me.pnlFam.Size = New System.Drawing.Size(344, 24)
        Me.pnlFam.TabIndex = 97
        '
        'chkFam
        '
        Me.chkFam.AutoSize = True
        Me.chkFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFam.Location = New System.Drawing.Point(5, 4)
        Me.chkFam.Name = "chkFam"
        Me.chkFam.Size = New System.Drawing.Size(64, 17)
        Me.chkFam.TabIndex = 0
        Me.chkFam.Text = "Familien"
        '
        'pnlFamRenum
        '
        Me.pnlFamRenum.Controls.Add(Me.txtFamMark)
        Me.pnlFamRenum.Controls.Add(Me.nudFamStart)
        Me.pnlFamRenum.Enabled = False
        Me.pnlFamRenum.Location = New System.Drawing.Point(150, 1)
        Me.pnlFamRenum.Name = "pnlFamRenum"
        Me.pnlFamRenum.Size = New System.Drawing.Size(183, 22)
        Me.pnlFamRenum.TabIndex = 110
        '
        'txtFamMark
        '
        Me.txtFamMark.Location = New System.Drawing.Point(6, 1)
        Me.txtFamMark.MaxLength = 1
        Me.txtFamMark.Name = "txtFamMark"
        Me.txtFamMark.Size = New System.Drawing.Size(16, 20)
        Me.txtFamMark.TabIndex = 0
        Me.txtFamMark.Text = "F"
        Me.txtFamMark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudFamStart
        '
        Me.nudFamStart.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudFamStart.Location = New System.Drawing.Point(56, 1)
        Me.nudFamStart.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.nudFamStart.Name = "nudFamStart"
        Me.nudFamStart.Size = New System.Drawing.Size(83, 20)
        Me.nudFamStart.TabIndex = 1
        Me.nudFamStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFamStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmdListenEinAus
        '
        Me.cmdListenEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdListenEinAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdListenEinAus.Image = CType(resources.GetObject("cmdListenEinAus.Image"), System.Drawing.Image)
        Me.cmdListenEinAus.Location = New System.Drawing.Point(429, 215)
        Me.cmdListenEinAus.Name = "cmdListenEinAus"
        Me.cmdListenEinAus.Size = New System.Drawing.Size(22, 22)
        Me.cmdListenEinAus.TabIndex = 0
        '
        'lblFNSRL
        '
        Me.lblFNSRL.AutoSize = True
        Me.lblFNSRL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFNSRL.Location = New System.Drawing.Point(12, 16)
        Me.lblFNSRL.Name = "lblFNSRL"
        Me.lblFNSRL.Size = New System.Drawing.Size(491, 39)
        Me.lblFNSRL.TabIndex = 95
        Me.lblFNSRL.Text = resources.GetString("lblFNSRL.Text")
        '
        'lblFNSRLstart
        '
        Me.lblFNSRLstart.AutoSize = True
        Me.lblFNSRLstart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFNSRLstart.Location = New System.Drawing.Point(233, 62)
        Me.lblFNSRLstart.Name = "lblFNSRLstart"
        Me.lblFNSRLstart.Size = New System.Drawing.Size(55, 13)
        Me.lblFNSRLstart.TabIndex = 91
        Me.lblFNSRLstart.Text = "Start Wert"
        Me.lblFNSRLstart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRepo
        '
        Me.pnlRepo.Controls.Add(Me.pnlRepoRenum)
        Me.pnlRepo.Controls.Add(Me.chkRepo)
        Me.pnlRepo.Location = New System.Drawing.Point(13, 203)
        Me.pnlRepo.Name = "pnlRepo"
        Me.pnlRepo.Size = New System.Drawing.Size(344, 24)
        Me.pnlRepo.TabIndex = 90
        '
        'pnlRepoRenum
        '
        Me.pnlRepoRenum.Controls.Add(Me.txtRepoMark)
        Me.pnlRepoRenum.Controls.Add(Me.nudRepoStart)
        Me.pnlRepoRenum.Enabled = False
        Me.pnlRepoRenum.Location = New System.Drawing.Point(150, 1)
        Me.pnlRepoRenum.Name = "pnlRepoRenum"
        Me.pnlRepoRenum.Size = New System.Drawing.Size(183, 22)
        Me.pnlRepoRenum.TabIndex = 113
        '
        'txtRepoMark
        '
        Me.txtRepoMark.Location = New System.Drawing.Point(6, 1)
        Me.txtRepoMark.MaxLength = 1
        Me.txtRepoMark.Name = "txtRepoMark"
        Me.txtRepoMark.Size = New System.Drawing.Size(16, 20)
        Me.txtRepoMark.TabIndex = 0
        Me.txtRepoMark.Text = "R"
        Me.txtRepoMark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudRepoStart
        '
        Me.nudRepoStart.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudRepoStart.Location = New System.Drawing.Point(56, 1)
        Me.nudRepoStart.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.nudRepoStart.Name = "nudRepoStart"
        Me.nudRepoStart.Size = New System.Drawing.Size(83, 20)
        Me.nudRepoStart.TabIndex = 1
        Me.nudRepoStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRepoStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkRepo
        '
        Me.chkRepo.AutoSize = True
        Me.chkRepo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRepo.Location = New System.Drawing.Point(5, 4)
        Me.chkRepo.Name = "chkRepo"
        Me.chkRepo.Size = New System.Drawing.Size(118, 17)
        Me.chkRepo.TabIndex = 0
        Me.chkRepo.Text = "Aufbewahrungsorte"
        '
        'pnlSour
        '
        Me.pnlSour.Controls.Add(Me.chkSour)
        Me.pnlSour.Controls.Add(Me.pnlSourRenum)
        Me.pnlSour.Location = New System.Drawing.Point(13, 153)
        Me.pnlSour.Name = "pnlSour"
        Me.pnlSour.Size = New System.Drawing.Size(344, 24)
        Me.pnlSour.TabIndex = 90
        '
        'chkSour
        '
        Me.chkSour.AutoSize = True
        Me.chkSour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSour.Location = New System.Drawing.Point(5, 4)
        Me.chkSour.Name = "chkSour"
        Me.chkSour.Size = New System.Drawing.Size(62, 17)
        Me.chkSour.TabIndex = 0
        Me.chkSour.Text = "Quellen"
        '
        'pnlSourRenum
        '
        Me.pnlSourRenum.Controls.Add(Me.txtSourMark)
        Me.pnlSourRenum.Controls.Add(Me.nudSourStart)
        Me.pnlSourRenum.Enabled = False
        Me.pnlSourRenum.Location = New System.Drawing.Point(150, 1)
        Me.pnlSourRenum.Name = "pnlSourRenum"
        Me.pnlSourRenum.Size = New System.Drawing.Size(183, 22)
        Me.pnlSourRenum.TabIndex = 112
        '
        'txtSourMark
        '
        Me.txtSourMark.Location = New System.Drawing.Point(6, 1)
        Me.txtSourMark.MaxLength = 1
        Me.txtSourMark.Name = "txtSourMark"
        Me.txtSourMark.Size = New System.Drawing.Size(16, 20)
        Me.txtSourMark.TabIndex = 0
        Me.txtSourMark.Text = "S"
        Me.txtSourMark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudSourStart
        '
        Me.nudSourStart.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudSourStart.Location = New System.Drawing.Point(56, 1)
        Me.nudSourStart.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.nudSourStart.Name = "nudSourStart"
        Me.nudSourStart.Size = New System.Drawing.Size(83, 20)
        Me.nudSourStart.TabIndex = 1
        Me.nudSourStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSourStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'pnlLoc
        '
        Me.pnlLoc.Controls.Add(Me.chkLoc)
        Me.pnlLoc.Controls.Add(Me.pnlLocRenum)
        Me.pnlLoc.Location = New System.Drawing.Point(13, 128)
        Me.pnlLoc.Name = "pnlLoc"
        Me.pnlLoc.Size = New System.Drawing.Size(344, 24)
        Me.pnlLoc.TabIndex = 90
        '
        'chkLoc
        '
        Me.chkLoc.AutoSize = True
        Me.chkLoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLoc.Location = New System.Drawing.Point(5, 4)
        Me.chkLoc.Name = "chkLoc"
        Me.chkLoc.Size = New System.Drawing.Size(46, 17)
        Me.chkLoc.TabIndex = 0
        Me.chkLoc.Text = "Orte"
        '
        'pnlLocRenum
        '
        Me.pnlLocRenum.Controls.Add(Me.txtLocMark)
        Me.pnlLocRenum.Controls.Add(Me.nudLocStart)
        Me.pnlLocRenum.Enabled = False
        Me.pnlLocRenum.Location = New System.Drawing.Point(150, 1)
        Me.pnlLocRenum.Name = "pnlLocRenum"
        Me.pnlLocRenum.Size = New System.Drawing.Size(183, 22)
        Me.pnlLocRenum.TabIndex = 111
        '
        'txtLocMark
        '
        Me.txtLocMark.Location = New System.Drawing.Point(6, 1)
        Me.txtLocMark.MaxLength = 1
        Me.txtLocMark.Name = "txtLocMark"
        Me.txtLocMark.Size = New System.Drawing.Size(16, 20)
        Me.txtLocMark.TabIndex = 0
        Me.txtLocMark.Text = "L"
        Me.txtLocMark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudLocStart
        '
        Me.nudLocStart.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudLocStart.Location = New System.Drawing.Point(56, 1)
        Me.nudLocStart.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.nudLocStart.Name = "nudLocStart"
        Me.nudLocStart.Size = New System.Drawing.Size(83, 20)
        Me.nudLocStart.TabIndex = 1
        Me.nudLocStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLocStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'pnlNote
        '
        Me.pnlNote.Controls.Add(Me.chkNote)
        Me.pnlNote.Controls.Add(Me.pnlNoteRenum)
        Me.pnlNote.Location = New System.Drawing.Point(13, 103)
        Me.pnlNote.Name = "pnlNote"
        Me.pnlNote.Size = New System.Drawing.Size(344, 24)
        Me.pnlNote.TabIndex = 89
        '
        'chkNote
        '
        Me.chkNote.AutoSize = True
        Me.chkNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNote.Location = New System.Drawing.Point(5, 4)
        Me.chkNote.Name = "chkNote"
        Me.chkNote.Size = New System.Drawing.Size(62, 17)
        Me.chkNote.TabIndex = 0
        Me.chkNote.Text = "Notizen"
        '
        'pnlNoteRenum
        '
        Me.pnlNoteRenum.Controls.Add(Me.txtNoteMark)
        Me.pnlNoteRenum.Controls.Add(Me.nudNoteStart)
        Me.pnlNoteRenum.Enabled = False
        Me.pnlNoteRenum.Location = New System.Drawing.Point(150, 1)
        Me.pnlNoteRenum.Name = "pnlNoteRenum"
        Me.pnlNoteRenum.Size = New System.Drawing.Size(183, 22)
        Me.pnlNoteRenum.TabIndex = 110
        '
        'txtNoteMark
        '
        Me.txtNoteMark.Location = New System.Drawing.Point(6, 1)
        Me.txtNoteMark.MaxLength = 1
        Me.txtNoteMark.Name = "txtNoteMark"
        Me.txtNoteMark.Size = New System.Drawing.Size(16, 20)
        Me.txtNoteMark.TabIndex = 0
        Me.txtNoteMark.Text = "N"
        Me.txtNoteMark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudNoteStart
        '
        Me.nudNoteStart.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudNoteStart.Location = New System.Drawing.Point(56, 1)
        Me.nudNoteStart.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.nudNoteStart.Name = "nudNoteStart"
        Me.nudNoteStart.Size = New System.Drawing.Size(83, 20)
        Me.nudNoteStart.TabIndex = 1
        Me.nudNoteStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudNoteStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblFNSRLrec
        '
        Me.lblFNSRLrec.AutoSize = True
        Me.lblFNSRLrec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFNSRLrec.Location = New System.Drawing.Point(13, 62)
        Me.lblFNSRLrec.Name = "lblFNSRLrec"
        Me.lblFNSRLrec.Size = New System.Drawing.Size(55, 13)
        Me.lblFNSRLrec.TabIndex = 94
        Me.lblFNSRLrec.Text = "Datensatz"
        Me.lblFNSRLrec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFNSRLmark
        '
        Me.lblFNSRLmark.AutoSize = True
        Me.lblFNSRLmark.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFNSRLmark.Location = New System.Drawing.Point(143, 62)
        Me.lblFNSRLmark.Name = "lblFNSRLmark"
        Me.lblFNSRLmark.Size = New System.Drawing.Size(69, 13)
        Me.lblFNSRLmark.TabIndex = 94
        Me.lblFNSRLmark.Text = "Kennzeichen"
        Me.lblFNSRLmark.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlObje
        '
        Me.pnlObje.Controls.Add(Me.pnlObjeRenum)
        Me.pnlObje.Controls.Add(Me.chkObje)
        Me.pnlObje.Location = New System.Drawing.Point(13, 178)
        Me.pnlObje.Name = "pnlObje"
        Me.pnlObje.Size = New System.Drawing.Size(344, 24)
        Me.pnlObje.TabIndex = 90
        '
        'pnlObjeRenum
        '
        Me.pnlObjeRenum.Controls.Add(Me.txtObjeMark)
        Me.pnlObjeRenum.Controls.Add(Me.nudObjeStart)
        Me.pnlObjeRenum.Enabled = False
        Me.pnlObjeRenum.Location = New System.Drawing.Point(150, 1)
        Me.pnlObjeRenum.Name = "pnlObjeRenum"
        Me.pnlObjeRenum.Size = New System.Drawing.Size(183, 22)
        Me.pnlObjeRenum.TabIndex = 113
        '
        'txtObjeMark
        '
        Me.txtObjeMark.Location = New System.Drawing.Point(6, 1)
        Me.txtObjeMark.MaxLength = 1
        Me.txtObjeMark.Name = "txtObjeMark"
        Me.txtObjeMark.Size = New System.Drawing.Size(16, 20)
        Me.txtObjeMark.TabIndex = 0
        Me.txtObjeMark.Text = "O"
        Me.txtObjeMark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudObjeStart
        '
        Me.nudObjeStart.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudObjeStart.Location = New System.Drawing.Point(56, 1)
        Me.nudObjeStart.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.nudObjeStart.Name = "nudObjeStart"
        Me.nudObjeStart.Size = New System.Drawing.Size(83, 20)
        Me.nudObjeStart.TabIndex = 1
        Me.nudObjeStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudObjeStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkObje
        '
        Me.chkObje.AutoSize = True
        Me.chkObje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkObje.Location = New System.Drawing.Point(5, 4)
        Me.chkObje.Name = "chkObje"
        Me.chkObje.Size = New System.Drawing.Size(61, 17)
        Me.chkObje.TabIndex = 0
        Me.chkObje.Text = "Medien"
        '
        'GedRen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 511)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.cmdEditLog)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdRenum)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.grpGnsdFile)
        Me.Controls.Add(Me.grpGedDatei)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 550)
        Me.Name = "GedRen"
        Me.Text = "Gedcom Renum"
        Me.grpGedDatei.ResumeLayout(False)
        Me.grpGedDatei.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.grpGnsdFile.ResumeLayout(False)
        Me.grpRenumIndi.ResumeLayout(False)
        Me.grpRenumIndi.PerformLayout()
        Me.grpIndi2.ResumeLayout(False)
        Me.grpIndi2.PerformLayout()
        Me.grpOptIndi12.ResumeLayout(False)
        Me.grpOptIndi12.PerformLayout()
        Me.pnlSortIndi.ResumeLayout(False)
        Me.pnlSortIndi.PerformLayout()
        Me.grpIndi1.ResumeLayout(False)
        Me.pnlIndi.ResumeLayout(False)
        Me.pnlIndi.PerformLayout()
        CType(Me.nudIndiStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSortSequI.ResumeLayout(False)
        Me.pnlSortSequI.PerformLayout()
        Me.grpSelectDate.ResumeLayout(False)
        Me.grpSelectDate.PerformLayout()
        Me.pnlDatSort.ResumeLayout(False)
        Me.pnlDatSort.PerformLayout()
        Me.pnlBirtDeat.ResumeLayout(False)
        Me.pnlBirtDeat.PerformLayout()
        Me.pnlChrTag.ResumeLayout(False)
        Me.pnlChrTag.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabIndi.ResumeLayout(False)
        Me.tabFNSRLO.ResumeLayout(False)
        Me.grpFNSRLO.ResumeLayout(False)
        Me.grpFNSRLO.PerformLayout()
        Me.pnlFam.ResumeLayout(False)
        Me.pnlFam.PerformLayout()
        Me.pnlFamRenum.ResumeLayout(False)
        Me.pnlFamRenum.PerformLayout()
        CType(Me.nudFamStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRepo.ResumeLayout(False)
        Me.pnlRepo.PerformLayout()
        Me.pnlRepoRenum.ResumeLayout(False)
        Me.pnlRepoRenum.PerformLayout()
        CType(Me.nudRepoStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSour.ResumeLayout(False)
        Me.pnlSour.PerformLayout()
        Me.pnlSourRenum.ResumeLayout(False)
        Me.pnlSourRenum.PerformLayout()
        CType(Me.nudSourStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLoc.ResumeLayout(False)
        Me.pnlLoc.PerformLayout()
        Me.pnlLocRenum.ResumeLayout(False)
        Me.pnlLocRenum.PerformLayout()
        CType(Me.nudLocStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNote.ResumeLayout(False)
        Me.pnlNote.PerformLayout()
        Me.pnlNoteRenum.ResumeLayout(False)
        Me.pnlNoteRenum.PerformLayout()
        CType(Me.nudNoteStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlObje.ResumeLayout(False)
        Me.pnlObje.PerformLayout()
        Me.pnlObjeRenum.ResumeLayout(False)
        Me.pnlObjeRenum.PerformLayout()
        CType(Me.nudObjeStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
