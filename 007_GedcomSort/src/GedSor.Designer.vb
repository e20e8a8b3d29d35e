Partial Class GedSor
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedSor))
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdSort = New System.Windows.Forms.Button()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.grpGedDatei = New System.Windows.Forms.GroupBox()
        Me.cmdEditHead = New System.Windows.Forms.Button()
        Me.cmdEditGedN = New System.Windows.Forms.Button()
        Me.cmdEditGed = New System.Windows.Forms.Button()
        Me.lblGedNeuFile = New System.Windows.Forms.Label()
        Me.lblGedNeu = New System.Windows.Forms.Label()
        Me.txtGedDatei = New System.Windows.Forms.TextBox()
        Me.cmdGedLade = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.chkSortC = New System.Windows.Forms.CheckBox()
        Me.chkSortF = New System.Windows.Forms.CheckBox()
        Me.grpOption = New System.Windows.Forms.GroupBox()
        Me.chkEmpty = New System.Windows.Forms.CheckBox()
        Me.chkTrim = New System.Windows.Forms.CheckBox()
        Me.chkSdate = New System.Windows.Forms.CheckBox()
        Me.chkDateEnd = New System.Windows.Forms.CheckBox()
        Me.chkChr = New System.Windows.Forms.CheckBox()
        Me.cmdEditLog = New System.Windows.Forms.Button()
        Me.tabBase = New System.Windows.Forms.TabControl()
        Me.tabMeth = New System.Windows.Forms.TabPage()
        Me.grpSort = New System.Windows.Forms.GroupBox()
        Me.lblSortFrec = New System.Windows.Forms.Label()
        Me.lblSortSLrecTag = New System.Windows.Forms.Label()
        Me.lblSortIrec = New System.Windows.Forms.Label()
        Me.lblSortSrecTag = New System.Windows.Forms.Label()
        Me.lblSortIFrec = New System.Windows.Forms.Label()
        Me.chkSortOrec = New System.Windows.Forms.CheckBox()
        Me.cmdOptOff = New System.Windows.Forms.Button()
        Me.cmbSortFrec = New System.Windows.Forms.ComboBox()
        Me.cmbSortIrec = New System.Windows.Forms.ComboBox()
        Me.lblSort2rec1 = New System.Windows.Forms.Label()
        Me.lblSort2rec0 = New System.Windows.Forms.Label()
        Me.chkSortIFrec = New System.Windows.Forms.CheckBox()
        Me.pnlFC = New System.Windows.Forms.Panel()
        Me.chkSortFtag = New System.Windows.Forms.CheckBox()
        Me.chkSortItag = New System.Windows.Forms.CheckBox()
        Me.chkSortMul = New System.Windows.Forms.CheckBox()
        Me.lblSortLrecTag = New System.Windows.Forms.Label()
        Me.tabSequ1 = New System.Windows.Forms.TabPage()
        Me.grpSortTag1 = New System.Windows.Forms.GroupBox()
        Me.lblSortGedTag1 = New System.Windows.Forms.Label()
        Me.lblTagGrp = New System.Windows.Forms.Label()
        Me.cmbTagGrp = New System.Windows.Forms.ComboBox()
        Me.grpSortExp = New System.Windows.Forms.GroupBox()
        Me.lblSortExp14 = New System.Windows.Forms.Label()
        Me.lblSortExp13 = New System.Windows.Forms.Label()
        Me.lblSortExp12 = New System.Windows.Forms.Label()
        Me.lblDatGrpExp = New System.Windows.Forms.Label()
        Me.lblSortExp11 = New System.Windows.Forms.Label()
        Me.lblDatGrp = New System.Windows.Forms.Label()
        Me.cmbDatGrp = New System.Windows.Forms.ComboBox()
        Me.grpDatGrp = New System.Windows.Forms.GroupBox()
        Me.cmdSrtNew = New System.Windows.Forms.Button()
        Me.lstDatGrp = New System.Windows.Forms.ListBox()
        Me.cmdSrtFst = New System.Windows.Forms.Button()
        Me.cmdSrtLst = New System.Windows.Forms.Button()
        Me.cmdSrtDwn = New System.Windows.Forms.Button()
        Me.cmdSrtUp = New System.Windows.Forms.Button()
        Me.tabSequ2 = New System.Windows.Forms.TabPage()
        Me.grpSortTag2 = New System.Windows.Forms.GroupBox()
        Me.grpSortTag1_2 = New System.Windows.Forms.GroupBox()
        Me.cmdListI = New System.Windows.Forms.Button()
        Me.cmdListF = New System.Windows.Forms.Button()
        Me.pnlTagAdd1I = New System.Windows.Forms.Panel()
        Me.txtTagAdd1I = New System.Windows.Forms.TextBox()
        Me.lblTagAdd1I = New System.Windows.Forms.Label()
        Me.pnlTagAdd1F = New System.Windows.Forms.Panel()
        Me.txtTagAdd1F = New System.Windows.Forms.TextBox()
        Me.lblTagAdd1F = New System.Windows.Forms.Label()
        Me.lblSortExp21 = New System.Windows.Forms.Label()
        Me.lblSortExp23 = New System.Windows.Forms.Label()
        Me.chkSortTag2 = New System.Windows.Forms.CheckBox()
        Me.grpSortExp2 = New System.Windows.Forms.GroupBox()
        Me.lblSortTag2Name = New System.Windows.Forms.Label()
        Me.lblSortExp25 = New System.Windows.Forms.Label()
        Me.lblSortTag2 = New System.Windows.Forms.Label()
        Me.tabSourLoc = New System.Windows.Forms.TabPage()
        Me.grpSourLoc = New System.Windows.Forms.GroupBox()
        Me.lblSortLrec = New System.Windows.Forms.Label()
        Me.lblSortSrec = New System.Windows.Forms.Label()
        Me.cmbSortSrec = New System.Windows.Forms.ComboBox()
        Me.cmbSortLrec = New System.Windows.Forms.ComboBox()
        Me.grpSortLoc = New System.Windows.Forms.GroupBox()
        Me.lstSortLoc = New System.Windows.Forms.ListBox()
        Me.lblSourLoc2 = New System.Windows.Forms.Label()
        Me.lblSourLoc1 = New System.Windows.Forms.Label()
        Me.chkSortLoc = New System.Windows.Forms.CheckBox()
        Me.chkSortSour = New System.Windows.Forms.CheckBox()
        Me.grpSortSour = New System.Windows.Forms.GroupBox()
        Me.lstSortSour = New System.Windows.Forms.ListBox()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.grpGssdDatei = New System.Windows.Forms.GroupBox()
        Me.cmbGssdDatei = New System.Windows.Forms.ComboBox()
        Me.cmdGssdSpeicher = New System.Windows.Forms.Button()
        Me.cmdInitGssd = New System.Windows.Forms.Button()
        Me.cmdGssdLade = New System.Windows.Forms.Button()
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.grpSortSLrec = New System.Windows.Forms.GroupBox()
        Me.grpGedDatei.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.grpOption.SuspendLayout()
        Me.tabBase.SuspendLayout()
        Me.tabMeth.SuspendLayout()
        Me.grpSort.SuspendLayout()
        Me.pnlFC.SuspendLayout()
        Me.tabSequ1.SuspendLayout()
        Me.grpSortTag1.SuspendLayout()
        Me.grpSortExp.SuspendLayout()
        Me.grpDatGrp.SuspendLayout()
        Me.tabSequ2.SuspendLayout()
        Me.grpSortTag2.SuspendLayout()
        Me.grpSortTag1_2.SuspendLayout()
        Me.pnlTagAdd1I.SuspendLayout()
        Me.pnlTagAdd1F.SuspendLayout()
        Me.grpSortExp2.SuspendLayout()
        Me.tabSourLoc.SuspendLayout()
        Me.grpSourLoc.SuspendLayout()
        Me.grpSortLoc.SuspendLayout()
        Me.grpSortSour.SuspendLayout()
        Me.grpGssdDatei.SuspendLayout()
        Me.grpSortSLrec.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(23, 524)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(28, 26)
        Me.cmdHelp.TabIndex = 5
        '
        'cmdSort
        '
        Me.cmdSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSort.Location = New System.Drawing.Point(157, 525)
        Me.cmdSort.Name = "cmdSort"
        Me.cmdSort.Size = New System.Drawing.Size(120, 24)
        Me.cmdSort.TabIndex = 2
        Me.cmdSort.Text = "&Sortieren"
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(4, 554)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 52
        Me.lblCopyR.Text = "©  Max Mustermann,  2007-2024"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpGedDatei
        '
        Me.grpGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGedDatei.Controls.Add(Me.cmdEditHead)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGedN)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGed)
        Me.grpGedDatei.Controls.Add(Me.lblGedNeuFile)
        Me.grpGedDatei.Controls.Add(Me.lblGedNeu)
        Me.grpGedDatei.Controls.Add(Me.txtGedDatei)
        Me.grpGedDatei.Controls.Add(Me.cmdGedLade)
        Me.grpGedDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGedDatei.Location = New System.Drawing.Point(10, 8)
        Me.grpGedDatei.Name = "grpGedDatei"
        Me.grpGedDatei.Size = New System.Drawing.Size(559, 80)
        Me.grpGedDatei.TabIndex = 0
        Me.grpGedDatei.TabStop = False
        Me.grpGedDatei.Text = "Sortiere ged/gdz Datei"
        '
        'cmdEditHead
        '
        Me.cmdEditHead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditHead.Location = New System.Drawing.Point(454, 15)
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
        Me.cmdEditGedN.Location = New System.Drawing.Point(515, 47)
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
        Me.cmdEditGed.Location = New System.Drawing.Point(515, 14)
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
        'lblGedNeu
        '
        Me.lblGedNeu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedNeu.Location = New System.Drawing.Point(16, 40)
        Me.lblGedNeu.Name = "lblGedNeu"
        Me.lblGedNeu.Size = New System.Drawing.Size(232, 16)
        Me.lblGedNeu.TabIndex = 6
        Me.lblGedNeu.Text = "Die geänderte Datei wird gespeichert unter:"
        '
        'txtGedDatei
        '
        Me.txtGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGedDatei.BackColor = System.Drawing.SystemColors.Control
        Me.txtGedDatei.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGedDatei.Location = New System.Drawing.Point(13, 15)
        Me.txtGedDatei.Name = "txtGedDatei"
        Me.txtGedDatei.ReadOnly = True
        Me.txtGedDatei.Size = New System.Drawing.Size(461, 20)
        Me.txtGedDatei.TabIndex = 3
        Me.txtGedDatei.TabStop = False
        Me.txtGedDatei.Text = "xxxx"
        Me.txtGedDatei.WordWrap = False
        '
        'cmdGedLade
        '
        Me.cmdGedLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGedLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGedLade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedLade.Image = CType(resources.GetObject("cmdGedLade.Image"), System.Drawing.Image)
        Me.cmdGedLade.Location = New System.Drawing.Point(483, 14)
        Me.cmdGedLade.Name = "cmdGedLade"
        Me.cmdGedLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGedLade.TabIndex = 0
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(481, 525)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(76, 24)
        Me.cmdSchliessen.TabIndex = 4
        Me.cmdSchliessen.Text = "S&chließen"
        Me.cmdSchliessen.UseVisualStyleBackColor = True
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(440, 554)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(136, 16)
        Me.lblVersion.TabIndex = 51
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 573)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(580, 22)
        Me.StatusStrip1.TabIndex = 54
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
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.FlatAppearance.BorderSize = 0
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.Location = New System.Drawing.Point(535, 90)
        Me.cmdInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(34, 20)
        Me.cmdInfo.TabIndex = 10
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.UseVisualStyleBackColor = True
        Me.cmdInfo.Visible = False
        '
        'chkSortC
        '
        Me.chkSortC.AutoSize = True
        Me.chkSortC.Location = New System.Drawing.Point(8, 97)
        Me.chkSortC.Name = "chkSortC"
        Me.chkSortC.Size = New System.Drawing.Size(118, 17)
        Me.chkSortC.TabIndex = 4
        Me.chkSortC.Text = "CHIL - nach Geburt"
        Me.chkSortC.UseVisualStyleBackColor = True
        '
        'chkSortF
        '
        Me.chkSortF.AutoSize = True
        Me.chkSortF.Location = New System.Drawing.Point(8, 80)
        Me.chkSortF.Name = "chkSortF"
        Me.chkSortF.Size = New System.Drawing.Size(159, 17)
        Me.chkSortF.TabIndex = 3
        Me.chkSortF.Text = "FAMS - nach Partnesrschaft"
        Me.chkSortF.UseVisualStyleBackColor = True
        '
        'grpOption
        '
        Me.grpOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpOption.Controls.Add(Me.chkEmpty)
        Me.grpOption.Controls.Add(Me.chkTrim)
        Me.grpOption.Controls.Add(Me.chkSdate)
        Me.grpOption.Controls.Add(Me.chkDateEnd)
        Me.grpOption.Controls.Add(Me.chkChr)
        Me.grpOption.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOption.Location = New System.Drawing.Point(10, 246)
        Me.grpOption.Name = "grpOption"
        Me.grpOption.Size = New System.Drawing.Size(530, 74)
        Me.grpOption.TabIndex = 2
        Me.grpOption.TabStop = False
        Me.grpOption.Text = "Optionen"
        '
        'chkEmpty
        '
        Me.chkEmpty.AutoSize = True
        Me.chkEmpty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmpty.Location = New System.Drawing.Point(300, 33)
        Me.chkEmpty.Name = "chkEmpty"
        Me.chkEmpty.Size = New System.Drawing.Size(208, 17)
        Me.chkEmpty.TabIndex = 2
        Me.chkEmpty.Text = "Leere CONC + CONT Zeilen entfernen"
        Me.chkEmpty.UseVisualStyleBackColor = True
        '
        'chkTrim
        '
        Me.chkTrim.AutoSize = True
        Me.chkTrim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTrim.Location = New System.Drawing.Point(300, 16)
        Me.chkTrim.Name = "chkTrim"
        Me.chkTrim.Size = New System.Drawing.Size(205, 17)
        Me.chkTrim.TabIndex = 1
        Me.chkTrim.Text = "Leerzeichen am Zeilenende entfernen"
        Me.chkTrim.UseVisualStyleBackColor = True
        '
        'chkSdate
        '
        Me.chkSdate.AutoSize = True
        Me.chkSdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSdate.Location = New System.Drawing.Point(16, 50)
        Me.chkSdate.Name = "chkSdate"
        Me.chkSdate.Size = New System.Drawing.Size(199, 17)
        Me.chkSdate.TabIndex = 0
        Me.chkSdate.Text = "Verwende SDATE, wenn vorhanden"
        Me.chkSdate.UseVisualStyleBackColor = True
        '
        'chkDateEnd
        '
        Me.chkDateEnd.AutoSize = True
        Me.chkDateEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateEnd.Location = New System.Drawing.Point(16, 33)
        Me.chkDateEnd.Name = "chkDateEnd"
        Me.chkDateEnd.Size = New System.Drawing.Size(187, 17)
        Me.chkDateEnd.TabIndex = 0
        Me.chkDateEnd.Text = "Sortier fehlendes Datum ans Ende"
        Me.chkDateEnd.UseVisualStyleBackColor = True
        '
        'chkChr
        '
        Me.chkChr.AutoSize = True
        Me.chkChr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChr.Location = New System.Drawing.Point(16, 16)
        Me.chkChr.Name = "chkChr"
        Me.chkChr.Size = New System.Drawing.Size(268, 17)
        Me.chkChr.TabIndex = 0
        Me.chkChr.Text = "fehlendes Geburtsdatum durch Taufdatum ersetzen"
        Me.chkChr.UseVisualStyleBackColor = True
        '
        'cmdEditLog
        '
        Me.cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditLog.Enabled = False
        Me.cmdEditLog.Location = New System.Drawing.Point(401, 525)
        Me.cmdEditLog.Name = "cmdEditLog"
        Me.cmdEditLog.Size = New System.Drawing.Size(63, 24)
        Me.cmdEditLog.TabIndex = 3
        Me.cmdEditLog.Text = "&Edit Log"
        Me.cmdEditLog.UseVisualStyleBackColor = True
        '
        'tabBase
        '
        Me.tabBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabBase.Controls.Add(Me.tabMeth)
        Me.tabBase.Controls.Add(Me.tabSequ1)
        Me.tabBase.Controls.Add(Me.tabSequ2)
        Me.tabBase.Controls.Add(Me.tabSourLoc)
        Me.tabBase.Location = New System.Drawing.Point(10, 96)
        Me.tabBase.Name = "tabBase"
        Me.tabBase.SelectedIndex = 0
        Me.tabBase.Size = New System.Drawing.Size(559, 361)
        Me.tabBase.TabIndex = 7
        '
        'tabMeth
        '
        Me.tabMeth.BackColor = System.Drawing.SystemColors.Control
        Me.tabMeth.Controls.Add(Me.grpSort)
        Me.tabMeth.Controls.Add(Me.grpOption)
        Me.tabMeth.Location = New System.Drawing.Point(4, 22)
        Me.tabMeth.Name = "tabMeth"
        Me.tabMeth.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMeth.Size = New System.Drawing.Size(551, 335)
        Me.tabMeth.TabIndex = 0
        Me.tabMeth.Text = "Sortiermethode + Optionen"
        '
        'grpSort
        '
        Me.grpSort.Controls.Add(Me.lblSortFrec)
        Me.grpSort.Controls.Add(Me.lblSortSLrecTag)
        Me.grpSort.Controls.Add(Me.lblSortIrec)
        Me.grpSort.Controls.Add(Me.lblSortSrecTag)
        Me.grpSort.Controls.Add(Me.lblSortIFrec)
        Me.grpSort.Controls.Add(Me.chkSortOrec)
        Me.grpSort.Controls.Add(Me.cmdOptOff)
        Me.grpSort.Controls.Add(Me.cmbSortFrec)
        Me.grpSort.Controls.Add(Me.cmbSortIrec)
        Me.grpSort.Controls.Add(Me.lblSort2rec1)
        Me.grpSort.Controls.Add(Me.lblSort2rec0)
        Me.grpSort.Controls.Add(Me.chkSortIFrec)
        Me.grpSort.Controls.Add(Me.pnlFC)
        Me.grpSort.Controls.Add(Me.lblSortLrecTag)
        Me.grpSort.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSort.Location = New System.Drawing.Point(10, 8)
        Me.grpSort.Name = "grpSort"
        Me.grpSort.Size = New System.Drawing.Size(530, 234)
        Me.grpSort.TabIndex = 1
        Me.grpSort.TabStop = False
        Me.grpSort.Text = "Wahl der Sortiermethode"
        '
        'lblSortFrec
        '
        Me.lblSortFrec.AutoSize = True
        Me.lblSortFrec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortFrec.Location = New System.Drawing.Point(313, 173)
        Me.lblSortFrec.Name = "lblSortFrec"
        Me.lblSortFrec.Size = New System.Drawing.Size(32, 13)
        Me.lblSortFrec.TabIndex = 276
        Me.lblSortFrec.Text = "FAM:"
        '
        'lblSortSLrecTag
        '
        Me.lblSortSLrecTag.ForeColor = System.Drawing.Color.Green
        Me.lblSortSLrecTag.Location = New System.Drawing.Point(5, 214)
        Me.lblSortSLrecTag.Name = "lblSortSLrecTag"
        Me.lblSortSLrecTag.Size = New System.Drawing.Size(136, 13)
        Me.lblSortSLrecTag.TabIndex = 274
        Me.lblSortSLrecTag.Text = "Gewählte Sortierung für ..."
        Me.lblSortSLrecTag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSortIrec
        '
        Me.lblSortIrec.AutoSize = True
        Me.lblSortIrec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortIrec.Location = New System.Drawing.Point(12, 173)
        Me.lblSortIrec.Name = "lblSortIrec"
        Me.lblSortIrec.Size = New System.Drawing.Size(32, 13)
        Me.lblSortIrec.TabIndex = 275
        Me.lblSortIrec.Text = "INDI:"
        '
        'lblSortSrecTag
        '
        Me.lblSortSrecTag.AutoSize = True
        Me.lblSortSrecTag.ForeColor = System.Drawing.Color.Green
        Me.lblSortSrecTag.Location = New System.Drawing.Point(144, 214)
        Me.lblSortSrecTag.Name = "lblSortSrecTag"
        Me.lblSortSrecTag.Size = New System.Drawing.Size(169, 13)
        Me.lblSortSrecTag.TabIndex = 271
        Me.lblSortSrecTag.Text = "SOUR:  TITL - SOUR Nr.  +  Tags"
        '
        'lblSortIFrec
        '
        Me.lblSortIFrec.AutoSize = True
        Me.lblSortIFrec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortIFrec.Location = New System.Drawing.Point(12, 152)
        Me.lblSortIFrec.Name = "lblSortIFrec"
        Me.lblSortIFrec.Size = New System.Drawing.Size(273, 13)
        Me.lblSortIFrec.TabIndex = 269
        Me.lblSortIFrec.Text = "Sortiere die nachfolgende Datensätze aufsteigend nach:"
        '
        'chkSortOrec
        '
        Me.chkSortOrec.AutoSize = True
        Me.chkSortOrec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSortOrec.Location = New System.Drawing.Point(12, 196)
        Me.chkSortOrec.Name = "chkSortOrec"
        Me.chkSortOrec.Size = New System.Drawing.Size(314, 17)
        Me.chkSortOrec.TabIndex = 4
        Me.chkSortOrec.Text = "Sortiere NOTE, REPO, OBJE Datensätz nach ID aufsteigend"
        Me.chkSortOrec.UseVisualStyleBackColor = True
        '
        'cmdOptOff
        '
        Me.cmdOptOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOptOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOptOff.Image = CType(resources.GetObject("cmdOptOff.Image"), System.Drawing.Image)
        Me.cmdOptOff.Location = New System.Drawing.Point(498, 169)
        Me.cmdOptOff.Name = "cmdOptOff"
        Me.cmdOptOff.Size = New System.Drawing.Size(22, 22)
        Me.cmdOptOff.TabIndex = 5
        '
        'cmbSortFrec
        '
        Me.cmbSortFrec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortFrec.FormattingEnabled = True
        Me.cmbSortFrec.Items.AddRange(New Object() {"oo Datum - FAM Nr.", "FAM Nr."})
        Me.cmbSortFrec.Location = New System.Drawing.Point(345, 169)
        Me.cmbSortFrec.Name = "cmbSortFrec"
        Me.cmbSortFrec.Size = New System.Drawing.Size(131, 21)
        Me.cmbSortFrec.TabIndex = 4
        '
        'cmbSortIrec
        '
        Me.cmbSortIrec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortIrec.FormattingEnabled = True
        Me.cmbSortIrec.Items.AddRange(New Object() {"Nachname - Vorname - * Datum - INDI Nr.", "Nachname - Geburtsdatum - Vorname", "Geburtsdatum - Nachname - Vorname"})
        Me.cmbSortIrec.Location = New System.Drawing.Point(45, 169)
        Me.cmbSortIrec.Name = "cmbSortIrec"
        Me.cmbSortIrec.Size = New System.Drawing.Size(220, 21)
        Me.cmbSortIrec.TabIndex = 2
        '
        'lblSort2rec1
        '
        Me.lblSort2rec1.AutoSize = True
        Me.lblSort2rec1.ForeColor = System.Drawing.Color.Green
        Me.lblSort2rec1.Location = New System.Drawing.Point(440, 198)
        Me.lblSort2rec1.Name = "lblSort2rec1"
        Me.lblSort2rec1.Size = New System.Drawing.Size(58, 13)
        Me.lblSort2rec1.TabIndex = 270
        Me.lblSort2rec1.Text = "Stufe-2:  ja"
        Me.lblSort2rec1.Visible = False
        '
        'lblSort2rec0
        '
        Me.lblSort2rec0.AutoSize = True
        Me.lblSort2rec0.ForeColor = System.Drawing.Color.Green
        Me.lblSort2rec0.Location = New System.Drawing.Point(440, 198)
        Me.lblSort2rec0.Name = "lblSort2rec0"
        Me.lblSort2rec0.Size = New System.Drawing.Size(70, 13)
        Me.lblSort2rec0.TabIndex = 272
        Me.lblSort2rec0.Text = "Stufe-2:  nein"
        '
        'chkSortIFrec
        '
        Me.chkSortIFrec.AutoSize = True
        Me.chkSortIFrec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSortIFrec.Location = New System.Drawing.Point(12, 16)
        Me.chkSortIFrec.Name = "chkSortIFrec"
        Me.chkSortIFrec.Size = New System.Drawing.Size(508, 17)
        Me.chkSortIFrec.TabIndex = 0
        Me.chkSortIFrec.Text = "Sortieren innerhalb der INDI und FAM Datensätze. Die Reihenfolge der Datensätze b" & _
    "leibt unverändert."
        Me.chkSortIFrec.UseVisualStyleBackColor = True
        '
        'pnlFC
        '
        Me.pnlFC.Controls.Add(Me.chkSortC)
        Me.pnlFC.Controls.Add(Me.chkSortF)
        Me.pnlFC.Controls.Add(Me.chkSortFtag)
        Me.pnlFC.Controls.Add(Me.chkSortItag)
        Me.pnlFC.Controls.Add(Me.chkSortMul)
        Me.pnlFC.Enabled = False
        Me.pnlFC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlFC.Location = New System.Drawing.Point(29, 33)
        Me.pnlFC.Name = "pnlFC"
        Me.pnlFC.Size = New System.Drawing.Size(498, 116)
        Me.pnlFC.TabIndex = 9
        '
        'chkSortFtag
        '
        Me.chkSortFtag.AutoSize = True
        Me.chkSortFtag.Location = New System.Drawing.Point(8, 63)
        Me.chkSortFtag.Name = "chkSortFtag"
        Me.chkSortFtag.Size = New System.Drawing.Size(336, 17)
        Me.chkSortFtag.TabIndex = 2
        Me.chkSortFtag.Text = "FAM Tag Reihenfolge entsprechend Definition im nächsten Reiter"
        Me.chkSortFtag.UseVisualStyleBackColor = True
        '
        'chkSortItag
        '
        Me.chkSortItag.AutoSize = True
        Me.chkSortItag.Location = New System.Drawing.Point(8, 46)
        Me.chkSortItag.Name = "chkSortItag"
        Me.chkSortItag.Size = New System.Drawing.Size(336, 17)
        Me.chkSortItag.TabIndex = 1
        Me.chkSortItag.Text = "INDI Tag Reihenfolge entsprechend Definition im nächsten Reiter"
        Me.chkSortItag.UseVisualStyleBackColor = True
        '
        'chkSortMul
        '
        Me.chkSortMul.AutoSize = True
        Me.chkSortMul.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSortMul.Location = New System.Drawing.Point(8, 3)
        Me.chkSortMul.Name = "chkSortMul"
        Me.chkSortMul.Size = New System.Drawing.Size(414, 43)
        Me.chkSortMul.TabIndex = 0
        Me.chkSortMul.Text = resources.GetString("chkSortMul.Text")
        Me.chkSortMul.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSortMul.UseVisualStyleBackColor = True
        '
        'lblSortLrecTag
        '
        Me.lblSortLrecTag.AutoSize = True
        Me.lblSortLrecTag.ForeColor = System.Drawing.Color.Green
        Me.lblSortLrecTag.Location = New System.Drawing.Point(342, 214)
        Me.lblSortLrecTag.Name = "lblSortLrecTag"
        Me.lblSortLrecTag.Size = New System.Drawing.Size(169, 13)
        Me.lblSortLrecTag.TabIndex = 273
        Me.lblSortLrecTag.Text = "_LOC:  NAME - _LOC Nr.  +  Tags"
        '
        'tabSequ1
        '
        Me.tabSequ1.BackColor = System.Drawing.SystemColors.Control
        Me.tabSequ1.Controls.Add(Me.grpSortTag1)
        Me.tabSequ1.Location = New System.Drawing.Point(4, 22)
        Me.tabSequ1.Name = "tabSequ1"
        Me.tabSequ1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSequ1.Size = New System.Drawing.Size(551, 335)
        Me.tabSequ1.TabIndex = 2
        Me.tabSequ1.Text = "Sortierfolge"
        '
        'grpSortTag1
        '
        Me.grpSortTag1.Controls.Add(Me.lblSortGedTag1)
        Me.grpSortTag1.Controls.Add(Me.lblTagGrp)
        Me.grpSortTag1.Controls.Add(Me.cmbTagGrp)
        Me.grpSortTag1.Controls.Add(Me.grpSortExp)
        Me.grpSortTag1.Controls.Add(Me.lblDatGrpExp)
        Me.grpSortTag1.Controls.Add(Me.lblSortExp11)
        Me.grpSortTag1.Controls.Add(Me.lblDatGrp)
        Me.grpSortTag1.Controls.Add(Me.cmbDatGrp)
        Me.grpSortTag1.Controls.Add(Me.grpDatGrp)
        Me.grpSortTag1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortTag1.Location = New System.Drawing.Point(10, 8)
        Me.grpSortTag1.Name = "grpSortTag1"
        Me.grpSortTag1.Size = New System.Drawing.Size(530, 316)
        Me.grpSortTag1.TabIndex = 267
        Me.grpSortTag1.TabStop = False
        Me.grpSortTag1.Text = "GroupBox1"
        '
        'lblSortGedTag1
        '
        Me.lblSortGedTag1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortGedTag1.Location = New System.Drawing.Point(2, 111)
        Me.lblSortGedTag1.Name = "lblSortGedTag1"
        Me.lblSortGedTag1.Size = New System.Drawing.Size(318, 17)
        Me.lblSortGedTag1.TabIndex = 269
        Me.lblSortGedTag1.Text = "Tags neu gesucht bei Laden neue ged-Datei + Init ListBox"
        Me.lblSortGedTag1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTagGrp
        '
        Me.lblTagGrp.AutoSize = True
        Me.lblTagGrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagGrp.Location = New System.Drawing.Point(172, 65)
        Me.lblTagGrp.Name = "lblTagGrp"
        Me.lblTagGrp.Size = New System.Drawing.Size(107, 13)
        Me.lblTagGrp.TabIndex = 268
        Me.lblTagGrp.Text = "Gedcom Tag Gruppe"
        '
        'cmbTagGrp
        '
        Me.cmbTagGrp.DisplayMember = "0"
        Me.cmbTagGrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTagGrp.Items.AddRange(New Object() {"alle Standard Tags", "nur Tags der ged-Datei"})
        Me.cmbTagGrp.Location = New System.Drawing.Point(172, 81)
        Me.cmbTagGrp.MaxDropDownItems = 6
        Me.cmbTagGrp.Name = "cmbTagGrp"
        Me.cmbTagGrp.Size = New System.Drawing.Size(148, 21)
        Me.cmbTagGrp.TabIndex = 1
        '
        'grpSortExp
        '
        Me.grpSortExp.Controls.Add(Me.lblSortExp14)
        Me.grpSortExp.Controls.Add(Me.lblSortExp13)
        Me.grpSortExp.Controls.Add(Me.lblSortExp12)
        Me.grpSortExp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortExp.Location = New System.Drawing.Point(10, 131)
        Me.grpSortExp.Name = "grpSortExp"
        Me.grpSortExp.Size = New System.Drawing.Size(308, 175)
        Me.grpSortExp.TabIndex = 266
        Me.grpSortExp.TabStop = False
        Me.grpSortExp.Text = "Sortierung"
        '
        'lblSortExp14
        '
        Me.lblSortExp14.AutoSize = True
        Me.lblSortExp14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortExp14.Location = New System.Drawing.Point(6, 135)
        Me.lblSortExp14.Name = "lblSortExp14"
        Me.lblSortExp14.Size = New System.Drawing.Size(238, 26)
        Me.lblSortExp14.TabIndex = 267
        Me.lblSortExp14.Text = "dazwischen die rechts sortierten Standard Tags" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dann nicht auf" & _
    "geführte Tags alphabetisch sortiert"
        '
        'lblSortExp13
        '
        Me.lblSortExp13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortExp13.Location = New System.Drawing.Point(158, 16)
        Me.lblSortExp13.Name = "lblSortExp13"
        Me.lblSortExp13.Size = New System.Drawing.Size(146, 119)
        Me.lblSortExp13.TabIndex = 266
        Me.lblSortExp13.Text = "Familiendaten:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kopf - fix" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 RESN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 " & _
    "HUSB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 WIFE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 CHIL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fuß " & _
    "- fix" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 CHAN"
        '
        'lblSortExp12
        '
        Me.lblSortExp12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortExp12.Location = New System.Drawing.Point(6, 16)
        Me.lblSortExp12.Name = "lblSortExp12"
        Me.lblSortExp12.Size = New System.Drawing.Size(146, 119)
        Me.lblSortExp12.TabIndex = 265
        Me.lblSortExp12.Text = "Personendaten:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kopf - fix" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 RESN" & _
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 NAME" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fuß - fix" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 FAMC" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 FA" & _
    "MS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 CHAN"
        '
        'lblDatGrpExp
        '
        Me.lblDatGrpExp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatGrpExp.Location = New System.Drawing.Point(8, 19)
        Me.lblDatGrpExp.Name = "lblDatGrpExp"
        Me.lblDatGrpExp.Size = New System.Drawing.Size(152, 40)
        Me.lblDatGrpExp.TabIndex = 264
        Me.lblDatGrpExp.Text = "Wahl der Datengruppe und" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "der Gedcom Tag Gruppe," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dan" & _
    "ach bearbeiten der Daten"
        '
        'lblSortExp11
        '
        Me.lblSortExp11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortExp11.Location = New System.Drawing.Point(8, 66)
        Me.lblSortExp11.Name = "lblSortExp11"
        Me.lblSortExp11.Size = New System.Drawing.Size(152, 26)
        Me.lblSortExp11.TabIndex = 263
        Me.lblSortExp11.Text = "Selektiere Element und verschiebe"
        '
        'lblDatGrp
        '
        Me.lblDatGrp.AutoSize = True
        Me.lblDatGrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatGrp.Location = New System.Drawing.Point(172, 16)
        Me.lblDatGrp.Name = "lblDatGrp"
        Me.lblDatGrp.Size = New System.Drawing.Size(69, 13)
        Me.lblDatGrp.TabIndex = 8
        Me.lblDatGrp.Text = "Datengruppe"
        '
        'cmbDatGrp
        '
        Me.cmbDatGrp.DisplayMember = "0"
        Me.cmbDatGrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDatGrp.Items.AddRange(New Object() {"Personendaten", "Familiendaten"})
        Me.cmbDatGrp.Location = New System.Drawing.Point(172, 32)
        Me.cmbDatGrp.MaxDropDownItems = 6
        Me.cmbDatGrp.Name = "cmbDatGrp"
        Me.cmbDatGrp.Size = New System.Drawing.Size(148, 21)
        Me.cmbDatGrp.TabIndex = 0
        '
        'grpDatGrp
        '
        Me.grpDatGrp.Controls.Add(Me.cmdSrtNew)
        Me.grpDatGrp.Controls.Add(Me.lstDatGrp)
        Me.grpDatGrp.Controls.Add(Me.cmdSrtFst)
        Me.grpDatGrp.Controls.Add(Me.cmdSrtLst)
        Me.grpDatGrp.Controls.Add(Me.cmdSrtDwn)
        Me.grpDatGrp.Controls.Add(Me.cmdSrtUp)
        Me.grpDatGrp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDatGrp.Location = New System.Drawing.Point(330, 12)
        Me.grpDatGrp.Name = "grpDatGrp"
        Me.grpDatGrp.Size = New System.Drawing.Size(188, 294)
        Me.grpDatGrp.TabIndex = 9
        Me.grpDatGrp.TabStop = False
        Me.grpDatGrp.Text = "Personendaten"
        '
        'cmdSrtNew
        '
        Me.cmdSrtNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSrtNew.Image = CType(resources.GetObject("cmdSrtNew.Image"), System.Drawing.Image)
        Me.cmdSrtNew.Location = New System.Drawing.Point(144, 264)
        Me.cmdSrtNew.Name = "cmdSrtNew"
        Me.cmdSrtNew.Size = New System.Drawing.Size(23, 24)
        Me.cmdSrtNew.TabIndex = 2
        '
        'lstDatGrp
        '
        Me.lstDatGrp.Location = New System.Drawing.Point(8, 18)
        Me.lstDatGrp.Name = "lstDatGrp"
        Me.lstDatGrp.Size = New System.Drawing.Size(170, 238)
        Me.lstDatGrp.TabIndex = 0
        '
        'cmdSrtFst
        '
        Me.cmdSrtFst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtFst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSrtFst.Image = CType(resources.GetObject("cmdSrtFst.Image"), System.Drawing.Image)
        Me.cmdSrtFst.Location = New System.Drawing.Point(32, 267)
        Me.cmdSrtFst.Name = "cmdSrtFst"
        Me.cmdSrtFst.Size = New System.Drawing.Size(20, 18)
        Me.cmdSrtFst.TabIndex = 0
        '
        'cmdSrtLst
        '
        Me.cmdSrtLst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtLst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSrtLst.Image = CType(resources.GetObject("cmdSrtLst.Image"), System.Drawing.Image)
        Me.cmdSrtLst.Location = New System.Drawing.Point(104, 267)
        Me.cmdSrtLst.Name = "cmdSrtLst"
        Me.cmdSrtLst.Size = New System.Drawing.Size(20, 18)
        Me.cmdSrtLst.TabIndex = 1
        '
        'cmdSrtDwn
        '
        Me.cmdSrtDwn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtDwn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSrtDwn.Image = CType(resources.GetObject("cmdSrtDwn.Image"), System.Drawing.Image)
        Me.cmdSrtDwn.Location = New System.Drawing.Point(80, 267)
        Me.cmdSrtDwn.Name = "cmdSrtDwn"
        Me.cmdSrtDwn.Size = New System.Drawing.Size(20, 18)
        Me.cmdSrtDwn.TabIndex = 2
        '
        'cmdSrtUp
        '
        Me.cmdSrtUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSrtUp.Image = CType(resources.GetObject("cmdSrtUp.Image"), System.Drawing.Image)
        Me.cmdSrtUp.Location = New System.Drawing.Point(56, 267)
        Me.cmdSrtUp.Name = "cmdSrtUp"
        Me.cmdSrtUp.Size = New System.Drawing.Size(20, 18)
        Me.cmdSrtUp.TabIndex = 1
        '
        'tabSequ2
        '
        Me.tabSequ2.BackColor = System.Drawing.SystemColors.Control
        Me.tabSequ2.Controls.Add(Me.grpSortTag2)
        Me.tabSequ2.Location = New System.Drawing.Point(4, 22)
        Me.tabSequ2.Name = "tabSequ2"
        Me.tabSequ2.Size = New System.Drawing.Size(551, 335)
        Me.tabSequ2.TabIndex = 3
        Me.tabSequ2.Text = "Sortierung - Stufe 2"
        '
        'grpSortTag2
        '
        Me.grpSortTag2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSortTag2.Controls.Add(Me.grpSortTag1_2)
        Me.grpSortTag2.Controls.Add(Me.chkSortTag2)
        Me.grpSortTag2.Controls.Add(Me.grpSortExp2)
        Me.grpSortTag2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortTag2.Location = New System.Drawing.Point(10, 8)
        Me.grpSortTag2.Name = "grpSortTag2"
        Me.grpSortTag2.Size = New System.Drawing.Size(530, 316)
        Me.grpSortTag2.TabIndex = 0
        Me.grpSortTag2.TabStop = False
        Me.grpSortTag2.Text = "Ausgabe Sortierung für Personen- und Familiendaten - Stufe-2 Tags"
        '
        'grpSortTag1_2
        '
        Me.grpSortTag1_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSortTag1_2.Controls.Add(Me.cmdListI)
        Me.grpSortTag1_2.Controls.Add(Me.cmdListF)
        Me.grpSortTag1_2.Controls.Add(Me.pnlTagAdd1I)
        Me.grpSortTag1_2.Controls.Add(Me.pnlTagAdd1F)
        Me.grpSortTag1_2.Controls.Add(Me.lblSortExp21)
        Me.grpSortTag1_2.Controls.Add(Me.lblSortExp23)
        Me.grpSortTag1_2.Enabled = False
        Me.grpSortTag1_2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortTag1_2.Location = New System.Drawing.Point(8, 176)
        Me.grpSortTag1_2.Name = "grpSortTag1_2"
        Me.grpSortTag1_2.Size = New System.Drawing.Size(512, 130)
        Me.grpSortTag1_2.TabIndex = 271
        Me.grpSortTag1_2.TabStop = False
        Me.grpSortTag1_2.Text = "Definition der Stufe-1 Tags, deren Stufe-2 Tags zu sortieren sind"
        '
        'cmdListI
        '
        Me.cmdListI.Enabled = False
        Me.cmdListI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdListI.Location = New System.Drawing.Point(463, 15)
        Me.cmdListI.Name = "cmdListI"
        Me.cmdListI.Size = New System.Drawing.Size(39, 20)
        Me.cmdListI.TabIndex = 269
        Me.cmdListI.Text = "INDI"
        Me.cmdListI.UseVisualStyleBackColor = True
        '
        'cmdListF
        '
        Me.cmdListF.Enabled = False
        Me.cmdListF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdListF.Location = New System.Drawing.Point(463, 35)
        Me.cmdListF.Name = "cmdListF"
        Me.cmdListF.Size = New System.Drawing.Size(39, 20)
        Me.cmdListF.TabIndex = 269
        Me.cmdListF.Text = "FAM"
        Me.cmdListF.UseVisualStyleBackColor = True
        '
        'pnlTagAdd1I
        '
        Me.pnlTagAdd1I.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTagAdd1I.Controls.Add(Me.txtTagAdd1I)
        Me.pnlTagAdd1I.Controls.Add(Me.lblTagAdd1I)
        Me.pnlTagAdd1I.Enabled = False
        Me.pnlTagAdd1I.Location = New System.Drawing.Point(5, 70)
        Me.pnlTagAdd1I.Name = "pnlTagAdd1I"
        Me.pnlTagAdd1I.Size = New System.Drawing.Size(495, 22)
        Me.pnlTagAdd1I.TabIndex = 271
        '
        'txtTagAdd1I
        '
        Me.txtTagAdd1I.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTagAdd1I.Location = New System.Drawing.Point(53, 1)
        Me.txtTagAdd1I.Name = "txtTagAdd1I"
        Me.txtTagAdd1I.Size = New System.Drawing.Size(440, 20)
        Me.txtTagAdd1I.TabIndex = 268
        '
        'lblTagAdd1I
        '
        Me.lblTagAdd1I.AutoSize = True
        Me.lblTagAdd1I.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagAdd1I.Location = New System.Drawing.Point(21, 4)
        Me.lblTagAdd1I.Name = "lblTagAdd1I"
        Me.lblTagAdd1I.Size = New System.Drawing.Size(32, 13)
        Me.lblTagAdd1I.TabIndex = 267
        Me.lblTagAdd1I.Text = "INDI:"
        Me.lblTagAdd1I.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlTagAdd1F
        '
        Me.pnlTagAdd1F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTagAdd1F.Controls.Add(Me.txtTagAdd1F)
        Me.pnlTagAdd1F.Controls.Add(Me.lblTagAdd1F)
        Me.pnlTagAdd1F.Enabled = False
        Me.pnlTagAdd1F.Location = New System.Drawing.Point(5, 96)
        Me.pnlTagAdd1F.Name = "pnlTagAdd1F"
        Me.pnlTagAdd1F.Size = New System.Drawing.Size(495, 22)
        Me.pnlTagAdd1F.TabIndex = 270
        '
        'txtTagAdd1F
        '
        Me.txtTagAdd1F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTagAdd1F.Location = New System.Drawing.Point(53, 1)
        Me.txtTagAdd1F.Name = "txtTagAdd1F"
        Me.txtTagAdd1F.Size = New System.Drawing.Size(440, 20)
        Me.txtTagAdd1F.TabIndex = 268
        '
        'lblTagAdd1F
        '
        Me.lblTagAdd1F.AutoSize = True
        Me.lblTagAdd1F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagAdd1F.Location = New System.Drawing.Point(21, 4)
        Me.lblTagAdd1F.Name = "lblTagAdd1F"
        Me.lblTagAdd1F.Size = New System.Drawing.Size(32, 13)
        Me.lblTagAdd1F.TabIndex = 267
        Me.lblTagAdd1F.Text = "FAM:"
        Me.lblTagAdd1F.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSortExp21
        '
        Me.lblSortExp21.AutoSize = True
        Me.lblSortExp21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortExp21.Location = New System.Drawing.Point(8, 19)
        Me.lblSortExp21.Name = "lblSortExp21"
        Me.lblSortExp21.Size = New System.Drawing.Size(444, 26)
        Me.lblSortExp21.TabIndex = 268
        Me.lblSortExp21.Text = "Sortiert werden die Stufe-2 Tags aller Standard Stufe-1 Tags für Ereignisse + Att" & _
    "ribute für" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Personen (INDI) und Familien (FAM) - können über die rechten Schaltknö" & _
    "pfe gelistet werden."
        '
        'lblSortExp23
        '
        Me.lblSortExp23.AutoSize = True
        Me.lblSortExp23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortExp23.Location = New System.Drawing.Point(8, 54)
        Me.lblSortExp23.Name = "lblSortExp23"
        Me.lblSortExp23.Size = New System.Drawing.Size(425, 13)
        Me.lblSortExp23.TabIndex = 268
        Me.lblSortExp23.Text = "Zusätzlich zu sortierende Stufe-1 Tags nachfolgend eingeben - mehrere durch ; get" & _
    "rennt:"
        '
        'chkSortTag2
        '
        Me.chkSortTag2.AutoSize = True
        Me.chkSortTag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSortTag2.Location = New System.Drawing.Point(12, 16)
        Me.chkSortTag2.Name = "chkSortTag2"
        Me.chkSortTag2.Size = New System.Drawing.Size(126, 17)
        Me.chkSortTag2.TabIndex = 4
        Me.chkSortTag2.Text = "Sortiere Stufe-2 Tags"
        Me.chkSortTag2.UseVisualStyleBackColor = True
        '
        'grpSortExp2
        '
        Me.grpSortExp2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSortExp2.Controls.Add(Me.lblSortTag2Name)
        Me.grpSortExp2.Controls.Add(Me.lblSortExp25)
        Me.grpSortExp2.Controls.Add(Me.lblSortTag2)
        Me.grpSortExp2.Enabled = False
        Me.grpSortExp2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortExp2.Location = New System.Drawing.Point(8, 36)
        Me.grpSortExp2.Name = "grpSortExp2"
        Me.grpSortExp2.Size = New System.Drawing.Size(512, 136)
        Me.grpSortExp2.TabIndex = 267
        Me.grpSortExp2.TabStop = False
        Me.grpSortExp2.Text = "Sortierung der Stufe-2 Tags"
        '
        'lblSortTag2Name
        '
        Me.lblSortTag2Name.AutoSize = True
        Me.lblSortTag2Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortTag2Name.Location = New System.Drawing.Point(383, 13)
        Me.lblSortTag2Name.Name = "lblSortTag2Name"
        Me.lblSortTag2Name.Size = New System.Drawing.Size(89, 117)
        Me.lblSortTag2Name.TabIndex = 267
        Me.lblSortTag2Name.Text = "NAME Sortierung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TYPE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "GIVN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SURN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NICK" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NPFX" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SPFX" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NSFX" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "andere"
        '
        'lblSortExp25
        '
        Me.lblSortExp25.AutoSize = True
        Me.lblSortExp25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortExp25.Location = New System.Drawing.Point(8, 16)
        Me.lblSortExp25.Name = "lblSortExp25"
        Me.lblSortExp25.Size = New System.Drawing.Size(246, 78)
        Me.lblSortExp25.TabIndex = 266
        Me.lblSortExp25.Text = resources.GetString("lblSortExp25.Text")
        '
        'lblSortTag2
        '
        Me.lblSortTag2.AutoSize = True
        Me.lblSortTag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortTag2.Location = New System.Drawing.Point(265, 13)
        Me.lblSortTag2.Name = "lblSortTag2"
        Me.lblSortTag2.Size = New System.Drawing.Size(44, 104)
        Me.lblSortTag2.TabIndex = 265
        Me.lblSortTag2.Text = "TYPE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DATE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PLAC" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "_LOC" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CAUS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NOTE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SNOTE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SOUR"
        '
        'tabSourLoc
        '
        Me.tabSourLoc.BackColor = System.Drawing.SystemColors.Control
        Me.tabSourLoc.Controls.Add(Me.grpSourLoc)
        Me.tabSourLoc.Location = New System.Drawing.Point(4, 22)
        Me.tabSourLoc.Name = "tabSourLoc"
        Me.tabSourLoc.Size = New System.Drawing.Size(551, 335)
        Me.tabSourLoc.TabIndex = 4
        Me.tabSourLoc.Text = "Sortierung SOUR + _LOC"
        '
        'grpSourLoc
        '
        Me.grpSourLoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSourLoc.Controls.Add(Me.grpSortSLrec)
        Me.grpSourLoc.Controls.Add(Me.grpSortLoc)
        Me.grpSourLoc.Controls.Add(Me.lblSourLoc2)
        Me.grpSourLoc.Controls.Add(Me.lblSourLoc1)
        Me.grpSourLoc.Controls.Add(Me.chkSortLoc)
        Me.grpSourLoc.Controls.Add(Me.chkSortSour)
        Me.grpSourLoc.Controls.Add(Me.grpSortSour)
        Me.grpSourLoc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSourLoc.Location = New System.Drawing.Point(10, 8)
        Me.grpSourLoc.Name = "grpSourLoc"
        Me.grpSourLoc.Size = New System.Drawing.Size(530, 319)
        Me.grpSourLoc.TabIndex = 1
        Me.grpSourLoc.TabStop = False
        Me.grpSourLoc.Text = "Ausgabe Sortierung für SOUR und _LOC Daten - Stufe-1 Tags"
        '
        'lblSortLrec
        '
        Me.lblSortLrec.AutoSize = True
        Me.lblSortLrec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortLrec.Location = New System.Drawing.Point(213, 23)
        Me.lblSortLrec.Name = "lblSortLrec"
        Me.lblSortLrec.Size = New System.Drawing.Size(37, 13)
        Me.lblSortLrec.TabIndex = 275
        Me.lblSortLrec.Text = "_LOC:"
        '
        'lblSortSrec
        '
        Me.lblSortSrec.AutoSize = True
        Me.lblSortSrec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortSrec.Location = New System.Drawing.Point(9, 23)
        Me.lblSortSrec.Name = "lblSortSrec"
        Me.lblSortSrec.Size = New System.Drawing.Size(41, 13)
        Me.lblSortSrec.TabIndex = 274
        Me.lblSortSrec.Text = "SOUR:"
        '
        'cmbSortSrec
        '
        Me.cmbSortSrec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortSrec.FormattingEnabled = True
        Me.cmbSortSrec.Items.AddRange(New Object() {"TITL", "SOUR Nr."})
        Me.cmbSortSrec.Location = New System.Drawing.Point(50, 19)
        Me.cmbSortSrec.Name = "cmbSortSrec"
        Me.cmbSortSrec.Size = New System.Drawing.Size(131, 21)
        Me.cmbSortSrec.TabIndex = 272
        '
        'cmbSortLrec
        '
        Me.cmbSortLrec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortLrec.FormattingEnabled = True
        Me.cmbSortLrec.Items.AddRange(New Object() {"NAME", "_LOC Nr."})
        Me.cmbSortLrec.Location = New System.Drawing.Point(250, 19)
        Me.cmbSortLrec.Name = "cmbSortLrec"
        Me.cmbSortLrec.Size = New System.Drawing.Size(131, 21)
        Me.cmbSortLrec.TabIndex = 270
        '
        'grpSortLoc
        '
        Me.grpSortLoc.Controls.Add(Me.lstSortLoc)
        Me.grpSortLoc.Enabled = False
        Me.grpSortLoc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortLoc.Location = New System.Drawing.Point(213, 82)
        Me.grpSortLoc.Name = "grpSortLoc"
        Me.grpSortLoc.Size = New System.Drawing.Size(195, 174)
        Me.grpSortLoc.TabIndex = 268
        Me.grpSortLoc.TabStop = False
        Me.grpSortLoc.Text = "_LOC - Sortierung der Stufe-1 Tags"
        '
        'lstSortLoc
        '
        Me.lstSortLoc.BackColor = System.Drawing.SystemColors.Control
        Me.lstSortLoc.FormattingEnabled = True
        Me.lstSortLoc.Items.AddRange(New Object() {"NAME = Ortsname", "TYPE = Zuordnung", "_LOC = ", "_FSTAE = FOKO Territor", "_FCTRY = FOKO Staat", "_FPOST = FOKO Postcode", "_POST = Postleitzahl", "_GOV = GOV Identifik", "MAP = Ortskoordinaten", "_MAIDENHEAD = ", "_DMGD = DemographDaten", "_AIDN = AdminIdentifik", "NOTE = Notiz", "SOUR = Quelle", "OBJE = Media", "EVEN = ", "CHAN = Änderung"})
        Me.lstSortLoc.Location = New System.Drawing.Point(12, 16)
        Me.lstSortLoc.Name = "lstSortLoc"
        Me.lstSortLoc.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstSortLoc.Size = New System.Drawing.Size(166, 147)
        Me.lstSortLoc.TabIndex = 267
        '
        'lblSourLoc2
        '
        Me.lblSourLoc2.AutoSize = True
        Me.lblSourLoc2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSourLoc2.Location = New System.Drawing.Point(8, 44)
        Me.lblSourLoc2.Name = "lblSourLoc2"
        Me.lblSourLoc2.Size = New System.Drawing.Size(401, 13)
        Me.lblSourLoc2.TabIndex = 266
        Me.lblSourLoc2.Text = "Die Stufe-2 , 3, ... Tags werden unsortiert in bestehender Reihenfolge übernommen."
        '
        'lblSourLoc1
        '
        Me.lblSourLoc1.AutoSize = True
        Me.lblSourLoc1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSourLoc1.Location = New System.Drawing.Point(8, 16)
        Me.lblSourLoc1.Name = "lblSourLoc1"
        Me.lblSourLoc1.Size = New System.Drawing.Size(363, 26)
        Me.lblSourLoc1.TabIndex = 266
        Me.lblSourLoc1.Text = "Die Stufe-1 Tags werden fix in der unten angegebenen Reihenfolge sortiert," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "danach folgen alle re" & _
    "stlichen Stufe-1 Tags alphabetisch sortiert."
        '
        'chkSortLoc
        '
        Me.chkSortLoc.AutoSize = True
        Me.chkSortLoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSortLoc.Location = New System.Drawing.Point(216, 62)
        Me.chkSortLoc.Name = "chkSortLoc"
        Me.chkSortLoc.Size = New System.Drawing.Size(119, 17)
        Me.chkSortLoc.TabIndex = 4
        Me.chkSortLoc.Text = "Sortiere _LOC Tags"
        Me.chkSortLoc.UseVisualStyleBackColor = True
        '
        'chkSortSour
        '
        Me.chkSortSour.AutoSize = True
        Me.chkSortSour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSortSour.Location = New System.Drawing.Point(12, 62)
        Me.chkSortSour.Name = "chkSortSour"
        Me.chkSortSour.Size = New System.Drawing.Size(123, 17)
        Me.chkSortSour.TabIndex = 4
        Me.chkSortSour.Text = "Sortiere SOUR Tags"
        Me.chkSortSour.UseVisualStyleBackColor = True
        '
        'grpSortSour
        '
        Me.grpSortSour.Controls.Add(Me.lstSortSour)
        Me.grpSortSour.Enabled = False
        Me.grpSortSour.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortSour.Location = New System.Drawing.Point(8, 82)
        Me.grpSortSour.Name = "grpSortSour"
        Me.grpSortSour.Size = New System.Drawing.Size(195, 174)
        Me.grpSortSour.TabIndex = 267
        Me.grpSortSour.TabStop = False
        Me.grpSortSour.Text = "SOUR - Sortierung der Stufe-1 Tags"
        '
        'lstSortSour
        '
        Me.lstSortSour.BackColor = System.Drawing.SystemColors.Control
        Me.lstSortSour.FormattingEnabled = True
        Me.lstSortSour.Items.AddRange(New Object() {"TITL = Titel", "ABBR = Abkürzung", "AUTH = Autor", "PUBL = Publikation ", "TEXT = Zitat", "DATA = Daten", "REPO = Quellarchiv", "NOTE = Notiz", "OBJE = Medium", "REFN = Referenz", "RIN = Datensatz-Id", "CHAN = Änderung"})
        Me.lstSortSour.Location = New System.Drawing.Point(12, 16)
        Me.lstSortSour.Name = "lstSortSour"
        Me.lstSortSour.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstSortSour.Size = New System.Drawing.Size(166, 147)
        Me.lstSortSour.TabIndex = 267
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(324, 577)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(254, 16)
        Me.prbMain.TabIndex = 58
        Me.prbMain.Visible = False
        '
        'grpGssdDatei
        '
        Me.grpGssdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGssdDatei.Controls.Add(Me.cmbGssdDatei)
        Me.grpGssdDatei.Controls.Add(Me.cmdGssdSpeicher)
        Me.grpGssdDatei.Controls.Add(Me.cmdInitGssd)
        Me.grpGssdDatei.Controls.Add(Me.cmdGssdLade)
        Me.grpGssdDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGssdDatei.Location = New System.Drawing.Point(10, 463)
        Me.grpGssdDatei.Name = "grpGssdDatei"
        Me.grpGssdDatei.Size = New System.Drawing.Size(559, 46)
        Me.grpGssdDatei.TabIndex = 1
        Me.grpGssdDatei.TabStop = False
        Me.grpGssdDatei.Text = "Steuerdatei - *.gssd"
        '
        'cmbGssdDatei
        '
        Me.cmbGssdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGssdDatei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGssdDatei.FormattingEnabled = True
        Me.cmbGssdDatei.Location = New System.Drawing.Point(38, 16)
        Me.cmbGssdDatei.Name = "cmbGssdDatei"
        Me.cmbGssdDatei.Size = New System.Drawing.Size(445, 21)
        Me.cmbGssdDatei.TabIndex = 0
        '
        'cmdGssdSpeicher
        '
        Me.cmdGssdSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGssdSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGssdSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGssdSpeicher.Image = CType(resources.GetObject("cmdGssdSpeicher.Image"), System.Drawing.Image)
        Me.cmdGssdSpeicher.Location = New System.Drawing.Point(524, 14)
        Me.cmdGssdSpeicher.Name = "cmdGssdSpeicher"
        Me.cmdGssdSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdGssdSpeicher.TabIndex = 2
        Me.cmdGssdSpeicher.UseVisualStyleBackColor = True
        '
        'cmdInitGssd
        '
        Me.cmdInitGssd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdInitGssd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInitGssd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInitGssd.Image = CType(resources.GetObject("cmdInitGssd.Image"), System.Drawing.Image)
        Me.cmdInitGssd.Location = New System.Drawing.Point(10, 14)
        Me.cmdInitGssd.Name = "cmdInitGssd"
        Me.cmdInitGssd.Size = New System.Drawing.Size(23, 24)
        Me.cmdInitGssd.TabIndex = 2
        Me.cmdInitGssd.UseVisualStyleBackColor = True
        '
        'cmdGssdLade
        '
        Me.cmdGssdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGssdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGssdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGssdLade.Image = CType(resources.GetObject("cmdGssdLade.Image"), System.Drawing.Image)
        Me.cmdGssdLade.Location = New System.Drawing.Point(493, 15)
        Me.cmdGssdLade.Name = "cmdGssdLade"
        Me.cmdGssdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGssdLade.TabIndex = 1
        Me.cmdGssdLade.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = iStep
        Me.ToolTip2.ReshowDelay = 100
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(67, 524)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 26)
        Me.cmdHome.TabIndex = 6
        Me.cmdHome.UseVisualStyleBackColor = True
        '
        'grpSortSLrec
        '
        Me.grpSortSLrec.Controls.Add(Me.cmbSortLrec)
        Me.grpSortSLrec.Controls.Add(Me.lblSortLrec)
        Me.grpSortSLrec.Controls.Add(Me.cmbSortSrec)
        Me.grpSortSLrec.Controls.Add(Me.lblSortSrec)
        Me.grpSortSLrec.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortSLrec.Location = New System.Drawing.Point(8, 260)
        Me.grpSortSLrec.Name = "grpSortSLrec"
        Me.grpSortSLrec.Size = New System.Drawing.Size(400, 50)
        Me.grpSortSLrec.TabIndex = 276
        Me.grpSortSLrec.TabStop = False
        Me.grpSortSLrec.Text = "Sortiere die nachfolgende Datensätze aufsteigend nach ..."
        '
        'GedSor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSchliessen
        Me.ClientSize = New System.Drawing.Size(580, 595)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.grpGssdDatei)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.cmdInfo)
        Me.Controls.Add(Me.tabBase)
        Me.Controls.Add(Me.cmdEditLog)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdSort)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.grpGedDatei)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.lblVersion)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(596, 634)
        Me.Name = "GedSor"
        Me.Text = "if "
        Me.grpGedDatei.ResumeLayout(False)
        Me.grpGedDatei.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.grpOption.ResumeLayout(False)
        Me.grpOption.PerformLayout()
        Me.tabBase.ResumeLayout(False)
        Me.tabMeth.ResumeLayout(False)
        Me.grpSort.ResumeLayout(False)
        Me.grpSort.PerformLayout()
        Me.pnlFC.ResumeLayout(False)
        Me.pnlFC.PerformLayout()
        Me.tabSequ1.ResumeLayout(False)
        Me.grpSortTag1.ResumeLayout(False)
        Me.grpSortTag1.PerformLayout()
        Me.grpSortExp.ResumeLayout(False)
        Me.grpSortExp.PerformLayout()
        Me.grpDatGrp.ResumeLayout(False)
        Me.tabSequ2.ResumeLayout(False)
        Me.grpSortTag2.ResumeLayout(False)
        Me.grpSortTag2.PerformLayout()
        Me.grpSortTag1_2.ResumeLayout(False)
        Me.grpSortTag1_2.PerformLayout()
        Me.pnlTagAdd1I.ResumeLayout(False)
        Me.pnlTagAdd1I.PerformLayout()
        Me.pnlTagAdd1F.ResumeLayout(False)
        Me.pnlTagAdd1F.PerformLayout()
        Me.grpSortExp2.ResumeLayout(False)
        Me.grpSortExp2.PerformLayout()
        Me.tabSourLoc.ResumeLayout(False)
        Me.grpSourLoc.ResumeLayout(False)
        Me.grpSourLoc.PerformLayout()
        Me.grpSortLoc.ResumeLayout(False)
        Me.grpSortSour.ResumeLayout(False)
        Me.grpGssdDatei.ResumeLayout(False)
        Me.grpSortSLrec.ResumeLayout(False)
        Me.grpSortSLrec.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
