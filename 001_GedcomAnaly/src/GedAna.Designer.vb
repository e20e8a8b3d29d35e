Partial Class GedAna
    Inherits System.Windows.Forms.Form

    'NOTE: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedAna))
        Me.grpGedDatei = New System.Windows.Forms.GroupBox()
        Me.cmdEditHead = New System.Windows.Forms.Button()
        Me.cmdGedLade = New System.Windows.Forms.Button()
        Me.txtGedDatei = New System.Windows.Forms.TextBox()
        Me.cmdEditGed = New System.Windows.Forms.Button()
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.cmdAnal = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.cmdEditLog = New System.Windows.Forms.Button()
        Me.grpAnalyOpt = New System.Windows.Forms.GroupBox()
        Me.txtSkipTag = New System.Windows.Forms.TextBox()
        Me.chkSkipTag = New System.Windows.Forms.CheckBox()
        Me.chkSkipChan = New System.Windows.Forms.CheckBox()
        Me.chkDateStrukt = New System.Windows.Forms.CheckBox()
        Me.chkSkipHead = New System.Windows.Forms.CheckBox()
        Me.chkSkipSubm = New System.Windows.Forms.CheckBox()
        Me.chkAnalyRecord = New System.Windows.Forms.CheckBox()
        Me.chkType = New System.Windows.Forms.CheckBox()
        Me.chkText = New System.Windows.Forms.CheckBox()
        Me.grpSortOpt = New System.Windows.Forms.GroupBox()
        Me.chkNoCnt = New System.Windows.Forms.CheckBox()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.rdbAnz = New System.Windows.Forms.RadioButton()
        Me.rdbTag = New System.Windows.Forms.RadioButton()
        Me.cmdDelLog = New System.Windows.Forms.Button()
        Me.lstOut = New System.Windows.Forms.ListBox()
        Me.grpOutOpt = New System.Windows.Forms.GroupBox()
        Me.chkRelaRole = New System.Windows.Forms.CheckBox()
        Me.txtRecId = New System.Windows.Forms.TextBox()
        Me.chkRecId = New System.Windows.Forms.CheckBox()
        Me.txtOtherCode = New System.Windows.Forms.TextBox()
        Me.chkOtherCode = New System.Windows.Forms.CheckBox()
        Me.chkReli = New System.Windows.Forms.CheckBox()
        Me.chkAPRS_Code = New System.Windows.Forms.CheckBox()
        Me.chkDateListTxt = New System.Windows.Forms.CheckBox()
        Me.chkLine255 = New System.Windows.Forms.CheckBox()
        Me.chkDateListErr = New System.Windows.Forms.CheckBox()
        Me.chkSpeCharTxt = New System.Windows.Forms.CheckBox()
        Me.chkSpitzKlam = New System.Windows.Forms.CheckBox()
        Me.chkSpeChar = New System.Windows.Forms.CheckBox()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.grpDateOpt = New System.Windows.Forms.GroupBox()
        Me.chkGermForm = New System.Windows.Forms.CheckBox()
        Me.chk2Years = New System.Windows.Forms.CheckBox()
        Me.chkGermText = New System.Windows.Forms.CheckBox()
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabBase = New System.Windows.Forms.TabControl()
        Me.tabOptionen = New System.Windows.Forms.TabPage()
        Me.grpSpecAnaly = New System.Windows.Forms.GroupBox()
        Me.chkOutTag = New System.Windows.Forms.CheckBox()
        Me.chkWord60 = New System.Windows.Forms.CheckBox()
        Me.chkHttpFtp = New System.Windows.Forms.CheckBox()
        Me.chkEntity = New System.Windows.Forms.CheckBox()
        Me.chkVoid = New System.Windows.Forms.CheckBox()
        Me.grpOthOpt = New System.Windows.Forms.GroupBox()
        Me.chkAnonym = New System.Windows.Forms.CheckBox()
        Me.tabMark = New System.Windows.Forms.TabPage()
        Me.grpMarkScrnOpt = New System.Windows.Forms.GroupBox()
        Me.cmdMark1 = New System.Windows.Forms.Button()
        Me.pnlMarkScrnOpt = New System.Windows.Forms.Panel()
        Me.rdbMarkUsed = New System.Windows.Forms.RadioButton()
        Me.rdbMarkAll = New System.Windows.Forms.RadioButton()
        Me.grpMarkTag = New System.Windows.Forms.GroupBox()
        Me.lblGedVers1 = New System.Windows.Forms.Label()
        Me.lblGedVers = New System.Windows.Forms.Label()
        Me.pnlMarkCode = New System.Windows.Forms.Panel()
        Me.chkCodeCase = New System.Windows.Forms.CheckBox()
        Me.chkRoleNoCheck = New System.Windows.Forms.CheckBox()
        Me.chkAgeNoCheck = New System.Windows.Forms.CheckBox()
        Me.lblMarkCode1 = New System.Windows.Forms.Label()
        Me.chkMarkCode = New System.Windows.Forms.CheckBox()
        Me.pnlMarkGedL = New System.Windows.Forms.Panel()
        Me.lblMarkGedL2 = New System.Windows.Forms.Label()
        Me.lblMarkGedL1 = New System.Windows.Forms.Label()
        Me.chkMarkGedL = New System.Windows.Forms.CheckBox()
        Me.chkMarkTag = New System.Windows.Forms.CheckBox()
        Me.pnlOfbOpt = New System.Windows.Forms.Panel()
        Me.lblOfbOpt1 = New System.Windows.Forms.Label()
        Me.lblOfbOpt0 = New System.Windows.Forms.Label()
        Me.chkOfbOpt = New System.Windows.Forms.CheckBox()
        Me.lblOfbOpt2 = New System.Windows.Forms.Label()
        Me.pnlMarkTag = New System.Windows.Forms.Panel()
        Me.chk55 = New System.Windows.Forms.CheckBox()
        Me.lblMarkTag3 = New System.Windows.Forms.Label()
        Me.lblMarkTag1 = New System.Windows.Forms.Label()
        Me.lblMarkTag2 = New System.Windows.Forms.Label()
        Me.tabOutput = New System.Windows.Forms.TabPage()
        Me.cmdMark = New System.Windows.Forms.Button()
        Me.grpGasdFile = New System.Windows.Forms.GroupBox()
        Me.cmbGasdDatei = New System.Windows.Forms.ComboBox()
        Me.cmdGasdSpeicher = New System.Windows.Forms.Button()
        Me.cmdInitGasd = New System.Windows.Forms.Button()
        Me.cmdGasdLade = New System.Windows.Forms.Button()
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.chkLatiLongNoCheck = New System.Windows.Forms.CheckBox()
        Me.lblNoCheck = New System.Windows.Forms.Label()
        Me.grpGedDatei.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.grpAnalyOpt.SuspendLayout()
        Me.grpSortOpt.SuspendLayout()
        Me.grpOutOpt.SuspendLayout()
        Me.grpDateOpt.SuspendLayout()
        Me.tabBase.SuspendLayout()
        Me.tabOptionen.SuspendLayout()
        Me.grpSpecAnaly.SuspendLayout()
        Me.grpOthOpt.SuspendLayout()
        Me.tabMark.SuspendLayout()
        Me.grpMarkScrnOpt.SuspendLayout()
        Me.pnlMarkScrnOpt.SuspendLayout()
        Me.grpMarkTag.SuspendLayout()
        Me.pnlMarkCode.SuspendLayout()
        Me.pnlMarkGedL.SuspendLayout()
        Me.pnlOfbOpt.SuspendLayout()
        Me.pnlMarkTag.SuspendLayout()
        Me.tabOutput.SuspendLayout()
        Me.grpGasdFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpGedDatei
        '
        Me.grpGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGedDatei.Controls.Add(Me.cmdEditHead)
        Me.grpGedDatei.Controls.Add(Me.cmdGedLade)
        Me.grpGedDatei.Controls.Add(Me.txtGedDatei)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGed)
        Me.grpGedDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGedDatei.Location = New System.Drawing.Point(12, 8)
        Me.grpGedDatei.Name = "grpGedDatei"
        Me.grpGedDatei.Size = New System.Drawing.Size(576, 47)
        Me.grpGedDatei.TabIndex = 0
        Me.grpGedDatei.TabStop = False
        Me.grpGedDatei.Text = "Analysiere ged Datei"
        '
        'cmdEditHead
        '
        Me.cmdEditHead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditHead.Location = New System.Drawing.Point(470, 16)
        Me.cmdEditHead.Name = "cmdEditHead"
        Me.cmdEditHead.Size = New System.Drawing.Size(20, 20)
        Me.cmdEditHead.TabIndex = 25
        Me.cmdEditHead.Text = "H"
        Me.cmdEditHead.Visible = False
        '
        'cmdGedLade
        '
        Me.cmdGedLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGedLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGedLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGedLade.Image = CType(resources.GetObject("cmdGedLade.Image"), System.Drawing.Image)
        Me.cmdGedLade.Location = New System.Drawing.Point(500, 14)
        Me.cmdGedLade.Name = "cmdGedLade"
        Me.cmdGedLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGedLade.TabIndex = 0
        Me.cmdGedLade.UseVisualStyleBackColor = True
        '
        'txtGedDatei
        '
        Me.txtGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGedDatei.Location = New System.Drawing.Point(16, 16)
        Me.txtGedDatei.Name = "txtGedDatei"
        Me.txtGedDatei.ReadOnly = True
        Me.txtGedDatei.Size = New System.Drawing.Size(474, 20)
        Me.txtGedDatei.TabIndex = 2
        '
        'cmdEditGed
        '
        Me.cmdEditGed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditGed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGed.Location = New System.Drawing.Point(532, 14)
        Me.cmdEditGed.Name = "cmdEditGed"
        Me.cmdEditGed.Size = New System.Drawing.Size(35, 24)
        Me.cmdEditGed.TabIndex = 1
        Me.cmdEditGed.Text = "Edit"
        Me.cmdEditGed.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 559)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(600, 22)
        Me.StatusStrip1.TabIndex = 9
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
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(466, 545)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(130, 13)
        Me.lblVersion.TabIndex = 14
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(2, 545)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 13
        Me.lblCopyR.Text = "©  Max Mustermann,  2008-2024"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"), System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(24, 516)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 26)
        Me.cmdHilfe.TabIndex = 6
        Me.cmdHilfe.UseVisualStyleBackColor = True
        '
        'cmdAnal
        '
        Me.cmdAnal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAnal.Location = New System.Drawing.Point(128, 518)
        Me.cmdAnal.Name = "cmdAnal"
        Me.cmdAnal.Size = New System.Drawing.Size(108, 24)
        Me.cmdAnal.TabIndex = 2
        Me.cmdAnal.Text = "&Analysiere"
        Me.cmdAnal.UseVisualStyleBackColor = True
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(502, 518)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(75, 24)
        Me.cmdSchliessen.TabIndex = 5
        Me.cmdSchliessen.Text = "S&chließen"
        Me.cmdSchliessen.UseVisualStyleBackColor = True
        '
        'cmdEditLog
        '
        Me.cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditLog.Enabled = False
        Me.cmdEditLog.Location = New System.Drawing.Point(312, 518)
        Me.cmdEditLog.Name = "cmdEditLog"
        Me.cmdEditLog.Size = New System.Drawing.Size(64, 24)
        Me.cmdEditLog.TabIndex = 3
        Me.cmdEditLog.Text = "Edit log"
        '
        'grpAnalyOpt
        '
        Me.grpAnalyOpt.Controls.Add(Me.txtSkipTag)
        Me.grpAnalyOpt.Controls.Add(Me.chkSkipTag)
        Me.grpAnalyOpt.Controls.Add(Me.chkSkipChan)
        Me.grpAnalyOpt.Controls.Add(Me.chkDateStrukt)
        Me.grpAnalyOpt.Controls.Add(Me.chkSkipHead)
        Me.grpAnalyOpt.Controls.Add(Me.chkSkipSubm)
        Me.grpAnalyOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAnalyOpt.Location = New System.Drawing.Point(12, 8)
        Me.grpAnalyOpt.Name = "grpAnalyOpt"
        Me.grpAnalyOpt.Size = New System.Drawing.Size(310, 119)
        Me.grpAnalyOpt.TabIndex = 0
        Me.grpAnalyOpt.TabStop = False
        Me.grpAnalyOpt.Text = "Analyse Details"
        '
        'txtSkipTag
        '
        Me.txtSkipTag.Enabled = False
        Me.txtSkipTag.Location = New System.Drawing.Point(31, 87)
        Me.txtSkipTag.Name = "txtSkipTag"
        Me.txtSkipTag.Size = New System.Drawing.Size(270, 20)
        Me.txtSkipTag.TabIndex = 7
        '
        'chkSkipTag
        '
        Me.chkSkipTag.AutoSize = True
        Me.chkSkipTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSkipTag.Location = New System.Drawing.Point(12, 70)
        Me.chkSkipTag.Name = "chkSkipTag"
        Me.chkSkipTag.Size = New System.Drawing.Size(238, 17)
        Me.chkSkipTag.TabIndex = 6
        Me.chkSkipTag.Text = "Übergehe folgende Tags - durch "";"" getrennt"
        Me.chkSkipTag.UseVisualStyleBackColor = True
        '
        'chkSkipChan
        '
        Me.chkSkipChan.AutoSize = True
        Me.chkSkipChan.Checked = True
        Me.chkSkipChan.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSkipChan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSkipChan.Location = New System.Drawing.Point(12, 52)
        Me.chkSkipChan.Name = "chkSkipChan"
        Me.chkSkipChan.Size = New System.Drawing.Size(214, 17)
        Me.chkSkipChan.TabIndex = 1
        Me.chkSkipChan.Text = "übergehe CHAN, CREA, _CREAT Tags"
        Me.chkSkipChan.UseVisualStyleBackColor = True
        '
        'chkDateStrukt
        '
        Me.chkDateStrukt.AutoSize = True
        Me.chkDateStrukt.Checked = True
        Me.chkDateStrukt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDateStrukt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateStrukt.Location = New System.Drawing.Point(206, 16)
        Me.chkDateStrukt.Name = "chkDateStrukt"
        Me.chkDateStrukt.Size = New System.Drawing.Size(95, 17)
        Me.chkDateStrukt.TabIndex = 0
        Me.chkDateStrukt.Text = "DATE Struktur"
        Me.chkDateStrukt.UseVisualStyleBackColor = True
        '
        'chkSkipHead
        '
        Me.chkSkipHead.AutoSize = True
        Me.chkSkipHead.Checked = True
        Me.chkSkipHead.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSkipHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSkipHead.Location = New System.Drawing.Point(12, 16)
        Me.chkSkipHead.Name = "chkSkipHead"
        Me.chkSkipHead.Size = New System.Drawing.Size(155, 17)
        Me.chkSkipHead.TabIndex = 2
        Me.chkSkipHead.Text = "übergehe HEAD Datensatz"
        Me.chkSkipHead.UseVisualStyleBackColor = True
        '
        'chkSkipSubm
        '
        Me.chkSkipSubm.AutoSize = True
        Me.chkSkipSubm.Checked = True
        Me.chkSkipSubm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSkipSubm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSkipSubm.Location = New System.Drawing.Point(12, 34)
        Me.chkSkipSubm.Name = "chkSkipSubm"
        Me.chkSkipSubm.Size = New System.Drawing.Size(156, 17)
        Me.chkSkipSubm.TabIndex = 2
        Me.chkSkipSubm.Text = "übergehe SUBM Datensatz"
        Me.chkSkipSubm.UseVisualStyleBackColor = True
        '
        'chkAnalyRecord
        '
        Me.chkAnalyRecord.AutoSize = True
        Me.chkAnalyRecord.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAnalyRecord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAnalyRecord.Location = New System.Drawing.Point(12, 16)
        Me.chkAnalyRecord.Name = "chkAnalyRecord"
        Me.chkAnalyRecord.Size = New System.Drawing.Size(181, 17)
        Me.chkAnalyRecord.TabIndex = 0
        Me.chkAnalyRecord.Text = "Datensatz Aufbau je Stufe-1 Tag"
        Me.chkAnalyRecord.UseVisualStyleBackColor = True
        '
        'chkType
        '
        Me.chkType.AutoSize = True
        Me.chkType.Checked = True
        Me.chkType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkType.Location = New System.Drawing.Point(12, 52)
        Me.chkType.Name = "chkType"
        Me.chkType.Size = New System.Drawing.Size(97, 17)
        Me.chkType.TabIndex = 2
        Me.chkType.Text = "Liste TYPE xxx"
        Me.chkType.UseVisualStyleBackColor = True
        '
        'chkText
        '
        Me.chkText.AutoSize = True
        Me.chkText.Checked = True
        Me.chkText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkText.Location = New System.Drawing.Point(12, 16)
        Me.chkText.Name = "chkText"
        Me.chkText.Size = New System.Drawing.Size(90, 17)
        Me.chkText.TabIndex = 0
        Me.chkText.Text = "Liste Text xxx"
        Me.chkText.UseVisualStyleBackColor = True
        '
        'grpSortOpt
        '
        Me.grpSortOpt.Controls.Add(Me.chkNoCnt)
        Me.grpSortOpt.Controls.Add(Me.cmdInfo)
        Me.grpSortOpt.Controls.Add(Me.rdbAnz)
        Me.grpSortOpt.Controls.Add(Me.rdbTag)
        Me.grpSortOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortOpt.Location = New System.Drawing.Point(333, 69)
        Me.grpSortOpt.Name = "grpSortOpt"
        Me.grpSortOpt.Size = New System.Drawing.Size(222, 58)
        Me.grpSortOpt.TabIndex = 3
        Me.grpSortOpt.TabStop = False
        Me.grpSortOpt.Text = "Sortierung"
        '
        'chkNoCnt
        '
        Me.chkNoCnt.AutoSize = True
        Me.chkNoCnt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoCnt.Location = New System.Drawing.Point(12, 34)
        Me.chkNoCnt.Name = "chkNoCnt"
        Me.chkNoCnt.Size = New System.Drawing.Size(85, 17)
        Me.chkNoCnt.TabIndex = 2
        Me.chkNoCnt.Text = "ohne Anzahl"
        Me.chkNoCnt.UseVisualStyleBackColor = True
        '
        'cmdInfo
        '
        Me.cmdInfo.FlatAppearance.BorderSize = 0
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInfo.Location = New System.Drawing.Point(183, 13)
        Me.cmdInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(34, 20)
        Me.cmdInfo.TabIndex = 3
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdInfo.UseVisualStyleBackColor = True
        Me.cmdInfo.Visible = False
        '
        'rdbAnz
        '
        Me.rdbAnz.AutoSize = True
        Me.rdbAnz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbAnz.Location = New System.Drawing.Point(99, 16)
        Me.rdbAnz.Name = "rdbAnz"
        Me.rdbAnz.Size = New System.Drawing.Size(57, 17)
        Me.rdbAnz.TabIndex = 1
        Me.rdbAnz.Text = "Anzahl"
        Me.rdbAnz.UseVisualStyleBackColor = True
        '
        'rdbTag
        '
        Me.rdbTag.AutoSize = True
        Me.rdbTag.Checked = True
        Me.rdbTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbTag.Location = New System.Drawing.Point(12, 16)
        Me.rdbTag.Name = "rdbTag"
        Me.rdbTag.Size = New System.Drawing.Size(49, 17)
        Me.rdbTag.TabIndex = 0
        Me.rdbTag.TabStop = True
        Me.rdbTag.Text = "Tags"
        Me.rdbTag.UseVisualStyleBackColor = True
        '
        'cmdDelLog
        '
        Me.cmdDelLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelLog.Enabled = False
        Me.cmdDelLog.Location = New System.Drawing.Point(386, 518)
        Me.cmdDelLog.Name = "cmdDelLog"
        Me.cmdDelLog.Size = New System.Drawing.Size(70, 24)
        Me.cmdDelLog.TabIndex = 4
        Me.cmdDelLog.Text = "Lösche log"
        '
        'lstOut
        '
        Me.lstOut.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstOut.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOut.FormattingEnabled = True
        Me.lstOut.HorizontalScrollbar = True
        Me.lstOut.ItemHeight = 14
        Me.lstOut.Location = New System.Drawing.Point(12, 12)
        Me.lstOut.Name = "lstOut"
        Me.lstOut.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOut.Size = New System.Drawing.Size(544, 340)
        Me.lstOut.TabIndex = 17
        '
        'grpOutOpt
        '
        Me.grpOutOpt.Controls.Add(Me.chkRelaRole)
        Me.grpOutOpt.Controls.Add(Me.txtRecId)
        Me.grpOutOpt.Controls.Add(Me.chkRecId)
        Me.grpOutOpt.Controls.Add(Me.txtOtherCode)
        Me.grpOutOpt.Controls.Add(Me.chkOtherCode)
        Me.grpOutOpt.Controls.Add(Me.chkReli)
        Me.grpOutOpt.Controls.Add(Me.chkAPRS_Code)
        Me.grpOutOpt.Controls.Add(Me.chkDateListTxt)
        Me.grpOutOpt.Controls.Add(Me.chkLine255)
        Me.grpOutOpt.Controls.Add(Me.chkType)
        Me.grpOutOpt.Controls.Add(Me.chkDateListErr)
        Me.grpOutOpt.Controls.Add(Me.chkText)
        Me.grpOutOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOutOpt.Location = New System.Drawing.Point(12, 130)
        Me.grpOutOpt.Name = "grpOutOpt"
        Me.grpOutOpt.Size = New System.Drawing.Size(310, 228)
        Me.grpOutOpt.TabIndex = 1
        Me.grpOutOpt.TabStop = False
        Me.grpOutOpt.Text = "Ausgabe Optionen"
        '
        'chkRelaRole
        '
        Me.chkRelaRole.AutoSize = True
        Me.chkRelaRole.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRelaRole.Location = New System.Drawing.Point(12, 70)
        Me.chkRelaRole.Name = "chkRelaRole"
        Me.chkRelaRole.Size = New System.Drawing.Size(131, 17)
        Me.chkRelaRole.TabIndex = 11
        Me.chkRelaRole.Text = "Liste RELA/ROLE xxx"
        Me.chkRelaRole.UseVisualStyleBackColor = True
        '
        'txtRecId
        '
        Me.txtRecId.Enabled = False
        Me.txtRecId.Location = New System.Drawing.Point(31, 169)
        Me.txtRecId.Name = "txtRecId"
        Me.txtRecId.Size = New System.Drawing.Size(270, 20)
        Me.txtRecId.TabIndex = 7
        Me.txtRecId.Text = "NOTE;SOUR;REPO;_LOC;OBJE"
        '
        'chkRecId
        '
        Me.chkRecId.AutoSize = True
        Me.chkRecId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRecId.Location = New System.Drawing.Point(12, 152)
        Me.chkRecId.Name = "chkRecId"
        Me.chkRecId.Size = New System.Drawing.Size(104, 17)
        Me.chkRecId.TabIndex = 6
        Me.chkRecId.Text = "Liste Id-Nrn von:"
        Me.chkRecId.UseVisualStyleBackColor = True
        '
        'txtOtherCode
        '
        Me.txtOtherCode.Enabled = False
        Me.txtOtherCode.Location = New System.Drawing.Point(31, 126)
        Me.txtOtherCode.Name = "txtOtherCode"
        Me.txtOtherCode.Size = New System.Drawing.Size(270, 20)
        Me.txtOtherCode.TabIndex = 5
        '
        'chkOtherCode
        '
        Me.chkOtherCode.AutoSize = True
        Me.chkOtherCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOtherCode.Location = New System.Drawing.Point(12, 109)
        Me.chkOtherCode.Name = "chkOtherCode"
        Me.chkOtherCode.Size = New System.Drawing.Size(270, 17)
        Me.chkOtherCode.TabIndex = 4
        Me.chkOtherCode.Text = "Liste Text xxx für folgende Tags - durch "";"" getrennt"
        Me.chkOtherCode.UseVisualStyleBackColor = True
        '
        'chkReli
        '
        Me.chkReli.AutoSize = True
        Me.chkReli.Checked = True
        Me.chkReli.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReli.Location = New System.Drawing.Point(12, 34)
        Me.chkReli.Name = "chkReli"
        Me.chkReli.Size = New System.Drawing.Size(93, 17)
        Me.chkReli.TabIndex = 1
        Me.chkReli.Text = "Liste RELI xxx"
        Me.chkReli.UseVisualStyleBackColor = True
        '
        'chkAPRS_Code
        '
        Me.chkAPRS_Code.AutoSize = True
        Me.chkAPRS_Code.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAPRS_Code.Location = New System.Drawing.Point(12, 90)
        Me.chkAPRS_Code.Name = "chkAPRS_Code"
        Me.chkAPRS_Code.Size = New System.Drawing.Size(270, 17)
        Me.chkAPRS_Code.TabIndex = 3
        Me.chkAPRS_Code.Text = "Liste Code xxx für Tags ADOP, PEDI, RESN, STAT"
        Me.chkAPRS_Code.UseVisualStyleBackColor = True
        '
        'chkDateListTxt
        '
        Me.chkDateListTxt.AutoSize = True
        Me.chkDateListTxt.Checked = True
        Me.chkDateListTxt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDateListTxt.Enabled = False
        Me.chkDateListTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateListTxt.Location = New System.Drawing.Point(160, 16)
        Me.chkDateListTxt.Name = "chkDateListTxt"
        Me.chkDateListTxt.Size = New System.Drawing.Size(113, 17)
        Me.chkDateListTxt.TabIndex = 8
        Me.chkDateListTxt.Text = "liste DATE Freitext"
        Me.chkDateListTxt.UseVisualStyleBackColor = True
        '
        'chkLine255
        '
        Me.chkLine255.AutoSize = True
        Me.chkLine255.Checked = True
        Me.chkLine255.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLine255.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLine255.Location = New System.Drawing.Point(160, 52)
        Me.chkLine255.Name = "chkLine255"
        Me.chkLine255.Size = New System.Drawing.Size(135, 17)
        Me.chkLine255.TabIndex = 10
        Me.chkLine255.Text = "Liste Zei >255 Zeichen"
        Me.chkLine255.UseVisualStyleBackColor = True
        '
        'chkDateListErr
        '
        Me.chkDateListErr.AutoSize = True
        Me.chkDateListErr.Checked = True
        Me.chkDateListErr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDateListErr.Enabled = False
        Me.chkDateListErr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateListErr.Location = New System.Drawing.Point(160, 34)
        Me.chkDateListErr.Name = "chkDateListErr"
        Me.chkDateListErr.Size = New System.Drawing.Size(108, 17)
        Me.chkDateListErr.TabIndex = 9
        Me.chkDateListErr.Text = "liste DATE Fehler"
        Me.chkDateListErr.UseVisualStyleBackColor = True
        '
        'chkSpeCharTxt
        '
        Me.chkSpeCharTxt.AutoSize = True
        Me.chkSpeCharTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeCharTxt.Location = New System.Drawing.Point(32, 69)
        Me.chkSpeCharTxt.Name = "chkSpeCharTxt"
        Me.chkSpeCharTxt.Size = New System.Drawing.Size(94, 17)
        Me.chkSpeCharTxt.TabIndex = 2
        Me.chkSpeCharTxt.Text = "und den Inhalt"
        Me.chkSpeCharTxt.UseVisualStyleBackColor = True
        '
        'chkSpitzKlam
        '
        Me.chkSpitzKlam.AutoSize = True
        Me.chkSpitzKlam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpitzKlam.Location = New System.Drawing.Point(12, 87)
        Me.chkSpitzKlam.Name = "chkSpitzKlam"
        Me.chkSpitzKlam.Size = New System.Drawing.Size(185, 17)
        Me.chkSpitzKlam.TabIndex = 3
        Me.chkSpitzKlam.Text = "Liste ZeilNrn. mit <..> Ausdrücken"
        Me.chkSpitzKlam.UseVisualStyleBackColor = True
        '
        'chkSpeChar
        '
        Me.chkSpeChar.AutoSize = True
        Me.chkSpeChar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeChar.Location = New System.Drawing.Point(12, 52)
        Me.chkSpeChar.Name = "chkSpeChar"
        Me.chkSpeChar.Size = New System.Drawing.Size(177, 17)
        Me.chkSpeChar.TabIndex = 1
        Me.chkSpeChar.Text = "Liste ZeilenNrn. mit Zeichen ""¤"""
        Me.chkSpeChar.UseVisualStyleBackColor = True
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(312, 563)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(286, 16)
        Me.prbMain.TabIndex = 59
        Me.prbMain.Visible = False
        '
        'grpDateOpt
        '
        Me.grpDateOpt.Controls.Add(Me.chkGermForm)
        Me.grpDateOpt.Controls.Add(Me.chk2Years)
        Me.grpDateOpt.Controls.Add(Me.chkGermText)
        Me.grpDateOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateOpt.Location = New System.Drawing.Point(333, 8)
        Me.grpDateOpt.Name = "grpDateOpt"
        Me.grpDateOpt.Size = New System.Drawing.Size(222, 58)
        Me.grpDateOpt.TabIndex = 2
        Me.grpDateOpt.TabStop = False
        Me.grpDateOpt.Text = "Datum Optionen - akzeptiere ..."
        '
        'chkGermForm
        '
        Me.chkGermForm.AutoSize = True
        Me.chkGermForm.Checked = True
        Me.chkGermForm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGermForm.Enabled = False
        Me.chkGermForm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGermForm.Location = New System.Drawing.Point(12, 34)
        Me.chkGermForm.Name = "chkGermForm"
        Me.chkGermForm.Size = New System.Drawing.Size(116, 17)
        Me.chkGermForm.TabIndex = 1
        Me.chkGermForm.Text = "Format ##.##.###"
        Me.chkGermForm.UseVisualStyleBackColor = True
        '
        'chk2Years
        '
        Me.chk2Years.AutoSize = True
        Me.chk2Years.Checked = True
        Me.chk2Years.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk2Years.Enabled = False
        Me.chk2Years.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk2Years.Location = New System.Drawing.Point(117, 16)
        Me.chk2Years.Name = "chk2Years"
        Me.chk2Years.Size = New System.Drawing.Size(103, 17)
        Me.chk2Years.TabIndex = 0
        Me.chk2Years.Text = "DATE xxxx/xxxx"
        Me.chk2Years.UseVisualStyleBackColor = True
        '
        'chkGermText
        '
        Me.chkGermText.AutoSize = True
        Me.chkGermText.Checked = True
        Me.chkGermText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGermText.Enabled = False
        Me.chkGermText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGermText.Location = New System.Drawing.Point(12, 16)
        Me.chkGermText.Name = "chkGermText"
        Me.chkGermText.Size = New System.Drawing.Size(100, 17)
        Me.chkGermText.TabIndex = 0
        Me.chkGermText.Text = "deutsche Texte"
        Me.chkGermText.UseVisualStyleBackColor = True
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(68, 516)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 26)
        Me.cmdHome.TabIndex = 7
        Me.cmdHome.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 20000
        Me.ToolTip2.InitialDelay = 500
        Me.ToolTip2.ReshowDelay = 100
        '
        'tabBase
        '
        Me.tabBase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabBase.Controls.Add(Me.tabOptionen)
        Me.tabBase.Controls.Add(Me.tabMark)
        Me.tabBase.Controls.Add(Me.tabOutput)
        Me.tabBase.Location = New System.Drawing.Point(12, 64)
        Me.tabBase.Name = "tabBase"
        Me.tabBase.SelectedIndex = 0
        Me.tabBase.Size = New System.Drawing.Size(576, 394)
        Me.tabBase.TabIndex = 8
        '
        'tabOptionen
        '
        Me.tabOptionen.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptionen.Controls.Add(Me.grpSpecAnaly)
        Me.tabOptionen.Controls.Add(Me.grpAnalyOpt)
        Me.tabOptionen.Controls.Add(Me.grpSortOpt)
        Me.tabOptionen.Controls.Add(Me.grpOthOpt)
        Me.tabOptionen.Controls.Add(Me.grpDateOpt)
        Me.tabOptionen.Controls.Add(Me.grpOutOpt)
        Me.tabOptionen.Location = New System.Drawing.Point(4, 22)
        Me.tabOptionen.Name = "tabOptionen"
        Me.tabOptionen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOptionen.Size = New System.Drawing.Size(568, 368)
        Me.tabOptionen.TabIndex = 0
        Me.tabOptionen.Text = "Optionen"
        '
        'grpSpecAnaly
        '
        Me.grpSpecAnaly.Controls.Add(Me.chkSpeCharTxt)
        Me.grpSpecAnaly.Controls.Add(Me.chkOutTag)
        Me.grpSpecAnaly.Controls.Add(Me.chkAnalyRecord)
        Me.grpSpecAnaly.Controls.Add(Me.chkWord60)
        Me.grpSpecAnaly.Controls.Add(Me.chkHttpFtp)
        Me.grpSpecAnaly.Controls.Add(Me.chkEntity)
        Me.grpSpecAnaly.Controls.Add(Me.chkSpitzKlam)
        Me.grpSpecAnaly.Controls.Add(Me.chkVoid)
        Me.grpSpecAnaly.Controls.Add(Me.chkSpeChar)
        Me.grpSpecAnaly.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSpecAnaly.Location = New System.Drawing.Point(333, 130)
        Me.grpSpecAnaly.Name = "grpSpecAnaly"
        Me.grpSpecAnaly.Size = New System.Drawing.Size(222, 185)
        Me.grpSpecAnaly.TabIndex = 4
        Me.grpSpecAnaly.TabStop = False
        Me.grpSpecAnaly.Text = "Spezielle Analyse"
        '
        'chkOutTag
        '
        Me.chkOutTag.AutoSize = True
        Me.chkOutTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOutTag.Location = New System.Drawing.Point(12, 161)
        Me.chkOutTag.Name = "chkOutTag"
        Me.chkOutTag.Size = New System.Drawing.Size(102, 17)
        Me.chkOutTag.TabIndex = 6
        Me.chkOutTag.Text = "Liste Tagnamen"
        Me.chkOutTag.UseVisualStyleBackColor = True
        '
        'chkWord60
        '
        Me.chkWord60.AutoSize = True
        Me.chkWord60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWord60.Location = New System.Drawing.Point(12, 141)
        Me.chkWord60.Name = "chkWord60"
        Me.chkWord60.Size = New System.Drawing.Size(186, 17)
        Me.chkWord60.TabIndex = 3
        Me.chkWord60.Text = "Liste ZeilNrn. mit Wortlängen > 60"
        Me.chkWord60.UseVisualStyleBackColor = True
        '
        'chkHttpFtp
        '
        Me.chkHttpFtp.AutoSize = True
        Me.chkHttpFtp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHttpFtp.Location = New System.Drawing.Point(12, 123)
        Me.chkHttpFtp.Name = "chkHttpFtp"
        Me.chkHttpFtp.Size = New System.Drawing.Size(160, 17)
        Me.chkHttpFtp.TabIndex = 3
        Me.chkHttpFtp.Text = "Liste ZeilNrn. mit http[s]:, ftp:"
        Me.chkHttpFtp.UseVisualStyleBackColor = True
        '
        'chkEntity
        '
        Me.chkEntity.AutoSize = True
        Me.chkEntity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEntity.Location = New System.Drawing.Point(12, 105)
        Me.chkEntity.Name = "chkEntity"
        Me.chkEntity.Size = New System.Drawing.Size(200, 17)
        Me.chkEntity.TabIndex = 3
        Me.chkEntity.Text = "Liste ZeilNrn. mit Text Entitäten &&xxx;"
        Me.chkEntity.UseVisualStyleBackColor = True
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVoid.Location = New System.Drawing.Point(12, 34)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(188, 17)
        Me.chkVoid.TabIndex = 3
        Me.chkVoid.Text = "Liste ZeilNrn. mit @VOID@ Zeiger"
        Me.chkVoid.UseVisualStyleBackColor = True
        '
        'grpOthOpt
        '
        Me.grpOthOpt.Controls.Add(Me.chkAnonym)
        Me.grpOthOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOthOpt.Location = New System.Drawing.Point(333, 318)
        Me.grpOthOpt.Name = "grpOthOpt"
        Me.grpOthOpt.Size = New System.Drawing.Size(222, 40)
        Me.grpOthOpt.TabIndex = 2
        Me.grpOthOpt.TabStop = False
        Me.grpOthOpt.Text = "Sonstige Optionen"
        '
        'chkAnonym
        '
        Me.chkAnonym.AutoSize = True
        Me.chkAnonym.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAnonym.Location = New System.Drawing.Point(12, 16)
        Me.chkAnonym.Name = "chkAnonym"
        Me.chkAnonym.Size = New System.Drawing.Size(133, 17)
        Me.chkAnonym.TabIndex = 0
        Me.chkAnonym.Text = "Anonymisiere Ausgabe"
        Me.chkAnonym.UseVisualStyleBackColor = True
        '
        'tabMark
        '
        Me.tabMark.BackColor = System.Drawing.SystemColors.Control
        Me.tabMark.Controls.Add(Me.grpMarkScrnOpt)
        Me.tabMark.Controls.Add(Me.grpMarkTag)
        Me.tabMark.Location = New System.Drawing.Point(4, 22)
        Me.tabMark.Name = "tabMark"
        Me.tabMark.Size = New System.Drawing.Size(568, 368)
        Me.tabMark.TabIndex = 2
        Me.tabMark.Text = "Markierungen"
        '
        'grpMarkScrnOpt
        '
        Me.grpMarkScrnOpt.Controls.Add(Me.cmdMark1)
        Me.grpMarkScrnOpt.Controls.Add(Me.pnlMarkScrnOpt)
        Me.grpMarkScrnOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMarkScrnOpt.Location = New System.Drawing.Point(12, 318)
        Me.grpMarkScrnOpt.Name = "grpMarkScrnOpt"
        Me.grpMarkScrnOpt.Size = New System.Drawing.Size(543, 40)
        Me.grpMarkScrnOpt.TabIndex = 6
        Me.grpMarkScrnOpt.TabStop = False
        Me.grpMarkScrnOpt.Text = "Liste Markierungen im Fenster"
        '
        'cmdMark1
        '
        Me.cmdMark1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMark1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMark1.Location = New System.Drawing.Point(291, 11)
        Me.cmdMark1.Name = "cmdMark1"
        Me.cmdMark1.Size = New System.Drawing.Size(64, 24)
        Me.cmdMark1.TabIndex = 4
        Me.cmdMark1.Text = "Edit Mark"
        '
        'pnlMarkScrnOpt
        '
        Me.pnlMarkScrnOpt.Controls.Add(Me.rdbMarkUsed)
        Me.pnlMarkScrnOpt.Controls.Add(Me.rdbMarkAll)
        Me.pnlMarkScrnOpt.Location = New System.Drawing.Point(4, 14)
        Me.pnlMarkScrnOpt.Name = "pnlMarkScrnOpt"
        Me.pnlMarkScrnOpt.Size = New System.Drawing.Size(281, 20)
        Me.pnlMarkScrnOpt.TabIndex = 0
        '
        'rdbMarkUsed
        '
        Me.rdbMarkUsed.AutoSize = True
        Me.rdbMarkUsed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMarkUsed.Location = New System.Drawing.Point(144, 1)
        Me.rdbMarkUsed.Name = "rdbMarkUsed"
        Me.rdbMarkUsed.Size = New System.Drawing.Size(94, 17)
        Me.rdbMarkUsed.TabIndex = 1
        Me.rdbMarkUsed.Text = "nur gefundene"
        Me.rdbMarkUsed.UseVisualStyleBackColor = True
        '
        'rdbMarkAll
        '
        Me.rdbMarkAll.AutoSize = True
        Me.rdbMarkAll.Checked = True
        Me.rdbMarkAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMarkAll.Location = New System.Drawing.Point(8, 1)
        Me.rdbMarkAll.Name = "rdbMarkAll"
        Me.rdbMarkAll.Size = New System.Drawing.Size(92, 17)
        Me.rdbMarkAll.TabIndex = 1
        Me.rdbMarkAll.TabStop = True
        Me.rdbMarkAll.Text = "alle möglichen"
        Me.rdbMarkAll.UseVisualStyleBackColor = True
        '
        'grpMarkTag
        '
        Me.grpMarkTag.Controls.Add(Me.lblGedVers1)
        Me.grpMarkTag.Controls.Add(Me.lblGedVers)
        Me.grpMarkTag.Controls.Add(Me.pnlMarkCode)
        Me.grpMarkTag.Controls.Add(Me.pnlMarkGedL)
        Me.grpMarkTag.Controls.Add(Me.chkMarkTag)
        Me.grpMarkTag.Controls.Add(Me.pnlOfbOpt)
        Me.grpMarkTag.Controls.Add(Me.pnlMarkTag)
        Me.grpMarkTag.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMarkTag.Location = New System.Drawing.Point(12, 8)
        Me.grpMarkTag.Name = "grpMarkTag"
        Me.grpMarkTag.Size = New System.Drawing.Size(543, 308)
        Me.grpMarkTag.TabIndex = 5
        Me.grpMarkTag.TabStop = False
        Me.grpMarkTag.Text = "Markierung von Zeilen mit Tags ..."
        '
        'lblGedVers1
        '
        Me.lblGedVers1.AutoSize = True
        Me.lblGedVers1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGedVers1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedVers1.Location = New System.Drawing.Point(186, 19)
        Me.lblGedVers1.Name = "lblGedVers1"
        Me.lblGedVers1.Size = New System.Drawing.Size(28, 13)
        Me.lblGedVers1.TabIndex = 12
        Me.lblGedVers1.Text = "???"
        '
        'lblGedVers
        '
        Me.lblGedVers.AutoSize = True
        Me.lblGedVers.Location = New System.Drawing.Point(9, 19)
        Me.lblGedVers.Name = "lblGedVers"
        Me.lblGedVers.Size = New System.Drawing.Size(162, 13)
        Me.lblGedVers.TabIndex = 11
        Me.lblGedVers.Text = "Prüfung entsprechend GEDCOM"
        '
        'pnlMarkCode
        '
        Me.pnlMarkCode.Controls.Add(Me.lblNoCheck)
        Me.pnlMarkCode.Controls.Add(Me.chkCodeCase)
        Me.pnlMarkCode.Controls.Add(Me.chkRoleNoCheck)
        Me.pnlMarkCode.Controls.Add(Me.chkAgeNoCheck)
        Me.pnlMarkCode.Controls.Add(Me.lblMarkCode1)
        Me.pnlMarkCode.Controls.Add(Me.chkMarkCode)
        Me.pnlMarkCode.Controls.Add(Me.chkLatiLongNoCheck)
        Me.pnlMarkCode.Enabled = False
        Me.pnlMarkCode.Location = New System.Drawing.Point(6, 120)
        Me.pnlMarkCode.Name = "pnlMarkCode"
        Me.pnlMarkCode.Size = New System.Drawing.Size(531, 56)
        Me.pnlMarkCode.TabIndex = 10
        '
        'chkCodeCase
        '
        Me.chkCodeCase.AutoSize = True
        Me.chkCodeCase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCodeCase.Location = New System.Drawing.Point(218, 17)
        Me.chkCodeCase.Name = "chkCodeCase"
        Me.chkCodeCase.Size = New System.Drawing.Size(291, 17)
        Me.chkCodeCase.TabIndex = 13
        Me.chkCodeCase.Text = "Codeprüfung für 5.5.1 unabhangig von Groß/Kleinschrift"
        Me.chkCodeCase.UseVisualStyleBackColor = True
        '
        'chkRoleNoCheck
        '
        Me.chkRoleNoCheck.AutoSize = True
        Me.chkRoleNoCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRoleNoCheck.Location = New System.Drawing.Point(218, 35)
        Me.chkRoleNoCheck.Name = "chkRoleNoCheck"
        Me.chkRoleNoCheck.Size = New System.Drawing.Size(55, 17)
        Me.chkRoleNoCheck.TabIndex = 8
        Me.chkRoleNoCheck.Text = "ROLE"
        Me.chkRoleNoCheck.UseVisualStyleBackColor = True
        '
        'chkAgeNoCheck
        '
        Me.chkAgeNoCheck.AutoSize = True
        Me.chkAgeNoCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAgeNoCheck.Location = New System.Drawing.Point(148, 35)
        Me.chkAgeNoCheck.Name = "chkAgeNoCheck"
        Me.chkAgeNoCheck.Size = New System.Drawing.Size(48, 17)
        Me.chkAgeNoCheck.TabIndex = 8
        Me.chkAgeNoCheck.Text = "AGE"
        Me.chkAgeNoCheck.UseVisualStyleBackColor = True
        '
        'lblMarkCode1
        '
        Me.lblMarkCode1.AutoSize = True
        Me.lblMarkCode1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarkCode1.Location = New System.Drawing.Point(22, 18)
        Me.lblMarkCode1.Name = "lblMarkCode1"
        Me.lblMarkCode1.Size = New System.Drawing.Size(145, 13)
        Me.lblMarkCode1.TabIndex = 7
        Me.lblMarkCode1.Text = "U = Unbekannter Code/Wert"
        '
        'chkMarkCode
        '
        Me.chkMarkCode.AutoSize = True
        Me.chkMarkCode.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMarkCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarkCode.Location = New System.Drawing.Point(6, 1)
        Me.chkMarkCode.Name = "chkMarkCode"
        Me.chkMarkCode.Size = New System.Drawing.Size(330, 17)
        Me.chkMarkCode.TabIndex = 0
        Me.chkMarkCode.Text = "Kennzeichnung Code Einträge entsprechend gewählter Gedcom"
        Me.chkMarkCode.UseVisualStyleBackColor = True
        '
        'pnlMarkGedL
        '
        Me.pnlMarkGedL.Controls.Add(Me.lblMarkGedL2)
        Me.pnlMarkGedL.Controls.Add(Me.lblMarkGedL1)
        Me.pnlMarkGedL.Controls.Add(Me.chkMarkGedL)
        Me.pnlMarkGedL.Enabled = False
        Me.pnlMarkGedL.Location = New System.Drawing.Point(6, 180)
        Me.pnlMarkGedL.Name = "pnlMarkGedL"
        Me.pnlMarkGedL.Size = New System.Drawing.Size(531, 36)
        Me.pnlMarkGedL.TabIndex = 10
        '
        'lblMarkGedL2
        '
        Me.lblMarkGedL2.AutoSize = True
        Me.lblMarkGedL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarkGedL2.Location = New System.Drawing.Point(215, 18)
        Me.lblMarkGedL2.Name = "lblMarkGedL2"
        Me.lblMarkGedL2.Size = New System.Drawing.Size(181, 13)
        Me.lblMarkGedL2.TabIndex = 7
        Me.lblMarkGedL2.Text = "C = Gedcom-L konformer Code/Wert"
        '
        'lblMarkGedL1
        '
        Me.lblMarkGedL1.AutoSize = True
        Me.lblMarkGedL1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarkGedL1.Location = New System.Drawing.Point(22, 18)
        Me.lblMarkGedL1.Name = "lblMarkGedL1"
        Me.lblMarkGedL1.Size = New System.Drawing.Size(163, 13)
        Me.lblMarkGedL1.TabIndex = 7
        Me.lblMarkGedL1.Text = "G = Gedcom-L konforme Struktur"
        '
        'chkMarkGedL
        '
        Me.chkMarkGedL.AutoSize = True
        Me.chkMarkGedL.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMarkGedL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarkGedL.Location = New System.Drawing.Point(6, 1)
        Me.chkMarkGedL.Name = "chkMarkGedL"
        Me.chkMarkGedL.Size = New System.Drawing.Size(300, 17)
        Me.chkMarkGedL.TabIndex = 0
        Me.chkMarkGedL.Text = "Kennzeichnung der Gedcom-L Strukturen / Code Einträge"
        Me.chkMarkGedL.UseVisualStyleBackColor = True
        '
        'chkMarkTag
        '
        Me.chkMarkTag.AutoSize = True
        Me.chkMarkTag.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMarkTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarkTag.Location = New System.Drawing.Point(12, 36)
        Me.chkMarkTag.Name = "chkMarkTag"
        Me.chkMarkTag.Size = New System.Drawing.Size(358, 17)
        Me.chkMarkTag.TabIndex = 0
        Me.chkMarkTag.Text = "Kennzeichnung spezieller Strukturen entsprechend gewählter Gedcom"
        Me.chkMarkTag.UseVisualStyleBackColor = True
        '
        'pnlOfbOpt
        '
        Me.pnlOfbOpt.Controls.Add(Me.lblOfbOpt1)
        Me.pnlOfbOpt.Controls.Add(Me.lblOfbOpt0)
        Me.pnlOfbOpt.Controls.Add(Me.chkOfbOpt)
        Me.pnlOfbOpt.Controls.Add(Me.lblOfbOpt2)
        Me.pnlOfbOpt.Enabled = False
        Me.pnlOfbOpt.Location = New System.Drawing.Point(6, 220)
        Me.pnlOfbOpt.Name = "pnlOfbOpt"
        Me.pnlOfbOpt.Size = New System.Drawing.Size(531, 74)
        Me.pnlOfbOpt.TabIndex = 9
        '
        'lblOfbOpt1
        '
        Me.lblOfbOpt1.AutoSize = True
        Me.lblOfbOpt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOfbOpt1.Location = New System.Drawing.Point(215, 18)
        Me.lblOfbOpt1.Name = "lblOfbOpt1"
        Me.lblOfbOpt1.Size = New System.Drawing.Size(146, 39)
        Me.lblOfbOpt1.TabIndex = 8
        Me.lblOfbOpt1.Text = "a = zus. Tag in OFB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "s = Spez. Gruppe in OFB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o = akzept. in OFB, n" & _
    "icht Std."
        '
        'lblOfbOpt0
        '
        Me.lblOfbOpt0.AutoSize = True
        Me.lblOfbOpt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOfbOpt0.Location = New System.Drawing.Point(22, 18)
        Me.lblOfbOpt0.Name = "lblOfbOpt0"
        Me.lblOfbOpt0.Size = New System.Drawing.Size(185, 52)
        Me.lblOfbOpt0.TabIndex = 7
        Me.lblOfbOpt0.Text = "p = Profil-Datei" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "t = Benennung - TYPE bzw Profildatei" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "c = Benennung" & _
    " - Sonst Codewerte" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "r = Benennung - Beziehung/Rollen"
        '
        'chkOfbOpt
        '
        Me.chkOfbOpt.AutoSize = True
        Me.chkOfbOpt.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOfbOpt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOfbOpt.Location = New System.Drawing.Point(6, 1)
        Me.chkOfbOpt.Name = "chkOfbOpt"
        Me.chkOfbOpt.Size = New System.Drawing.Size(251, 17)
        Me.chkOfbOpt.TabIndex = 0
        Me.chkOfbOpt.Text = "Kennzeichnung der potentiellen OFB Strukturen"
        Me.chkOfbOpt.UseVisualStyleBackColor = True
        '
        'lblOfbOpt2
        '
        Me.lblOfbOpt2.AutoSize = True
        Me.lblOfbOpt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOfbOpt2.Location = New System.Drawing.Point(384, 18)
        Me.lblOfbOpt2.Name = "lblOfbOpt2"
        Me.lblOfbOpt2.Size = New System.Drawing.Size(83, 13)
        Me.lblOfbOpt2.TabIndex = 7
        Me.lblOfbOpt2.Text = "n = nicht in OFB"
        '
        'pnlMarkTag
        '
        Me.pnlMarkTag.Controls.Add(Me.chk55)
        Me.pnlMarkTag.Controls.Add(Me.lblMarkTag3)
        Me.pnlMarkTag.Controls.Add(Me.lblMarkTag1)
        Me.pnlMarkTag.Controls.Add(Me.lblMarkTag2)
        Me.pnlMarkTag.Enabled = False
        Me.pnlMarkTag.Location = New System.Drawing.Point(6, 55)
        Me.pnlMarkTag.Name = "pnlMarkTag"
        Me.pnlMarkTag.Size = New System.Drawing.Size(531, 61)
        Me.pnlMarkTag.TabIndex = 10
        '
        'chk55
        '
        Me.chk55.AutoSize = True
        Me.chk55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk55.Location = New System.Drawing.Point(25, 42)
        Me.chk55.Name = "chk55"
        Me.chk55.Size = New System.Drawing.Size(146, 17)
        Me.chk55.TabIndex = 3
        Me.chk55.Text = "Gedcom 5.5 einschließen"
        Me.chk55.UseVisualStyleBackColor = True
        '
        'lblMarkTag3
        '
        Me.lblMarkTag3.AutoSize = True
        Me.lblMarkTag3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarkTag3.Location = New System.Drawing.Point(384, 1)
        Me.lblMarkTag3.Name = "lblMarkTag3"
        Me.lblMarkTag3.Size = New System.Drawing.Size(144, 26)
        Me.lblMarkTag3.TabIndex = 7
        Me.lblMarkTag3.Text = "- = Nicht getestet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "# = Mac spezifische Zeichen"
        '
        'lblMarkTag1
        '
        Me.lblMarkTag1.AutoSize = True
        Me.lblMarkTag1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarkTag1.Location = New System.Drawing.Point(22, 1)
        Me.lblMarkTag1.Name = "lblMarkTag1"
        Me.lblMarkTag1.Size = New System.Drawing.Size(156, 39)
        Me.lblMarkTag1.TabIndex = 6
        Me.lblMarkTag1.Text = "? = Unbekanntes Tag" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "X = Kombination nicht Standard" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F = Fehler - Stufe " & _
    "fehlt"
        '
        'lblMarkTag2
        '
        Me.lblMarkTag2.AutoSize = True
        Me.lblMarkTag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarkTag2.Location = New System.Drawing.Point(215, 1)
        Me.lblMarkTag2.Name = "lblMarkTag2"
        Me.lblMarkTag2.Size = New System.Drawing.Size(138, 52)
        Me.lblMarkTag2.TabIndex = 7
        Me.lblMarkTag2.Text = "T = Text fehlt nach Tag" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "@ = Datensatz-Ref. fehlt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Y = Nu" & _
    "r ""Y"" als Text erlaubt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "N = Text hier nicht erlaubt"
        '
        'tabOutput
        '
        Me.tabOutput.BackColor = System.Drawing.SystemColors.Control
        Me.tabOutput.Controls.Add(Me.cmdMark)
        Me.tabOutput.Controls.Add(Me.lstOut)
        Me.tabOutput.Location = New System.Drawing.Point(4, 22)
        Me.tabOutput.Name = "tabOutput"
        Me.tabOutput.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOutput.Size = New System.Drawing.Size(568, 368)
        Me.tabOutput.TabIndex = 1
        Me.tabOutput.Text = "Ausgabe"
        '
        'cmdMark
        '
        Me.cmdMark.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMark.Location = New System.Drawing.Point(474, 12)
        Me.cmdMark.Name = "cmdMark"
        Me.cmdMark.Size = New System.Drawing.Size(64, 24)
        Me.cmdMark.TabIndex = 3
        Me.cmdMark.Text = "Edit Mark"
        '
        'grpGasdFile
        '
        Me.grpGasdFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGasdFile.Controls.Add(Me.cmbGasdDatei)
        Me.grpGasdFile.Controls.Add(Me.cmdGasdSpeicher)
        Me.grpGasdFile.Controls.Add(Me.cmdInitGasd)
        Me.grpGasdFile.Controls.Add(Me.cmdGasdLade)
        Me.grpGasdFile.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGasdFile.Location = New System.Drawing.Point(12, 460)
        Me.grpGasdFile.Name = "grpGasdFile"
        Me.grpGasdFile.Size = New System.Drawing.Size(576, 46)
        Me.grpGasdFile.TabIndex = 1
        Me.grpGasdFile.TabStop = False
        Me.grpGasdFile.Text = "Steuerdatei - *gasd"
        '
        'cmbGasdDatei
        '
        Me.cmbGasdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGasdDatei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGasdDatei.FormattingEnabled = True
        Me.cmbGasdDatei.Location = New System.Drawing.Point(38, 15)
        Me.cmbGasdDatei.Name = "cmbGasdDatei"
        Me.cmbGasdDatei.Size = New System.Drawing.Size(462, 21)
        Me.cmbGasdDatei.TabIndex = 0
        '
        'cmdGasdSpeicher
        '
        Me.cmdGasdSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGasdSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGasdSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGasdSpeicher.Image = CType(resources.GetObject("cmdGasdSpeicher.Image"), System.Drawing.Image)
        Me.cmdGasdSpeicher.Location = New System.Drawing.Point(541, 14)
        Me.cmdGasdSpeicher.Name = "cmdGasdSpeicher"
        Me.cmdGasdSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdGasdSpeicher.TabIndex = 2
        Me.cmdGasdSpeicher.UseVisualStyleBackColor = True
        '
        'cmdInitGasd
        '
        Me.cmdInitGasd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdInitGasd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInitGasd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInitGasd.Image = CType(resources.GetObject("cmdInitGasd.Image"), System.Drawing.Image)
        Me.cmdInitGasd.Location = New System.Drawing.Point(10, 14)
        Me.cmdInitGasd.Name = "cmdInitGasd"
        Me.cmdInitGasd.Size = New System.Drawing.Size(23, 24)
        Me.cmdInitGasd.TabIndex = 2
        Me.cmdInitGasd.UseVisualStyleBackColor = True
        '
        'cmdGasdLade
        '
        Me.cmdGasdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGasdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGasdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGasdLade.Image = CType(resources.GetObject("cmdGasdLade.Image"), System.Drawing.Image)
        Me.cmdGasdLade.Location = New System.Drawing.Point(510, 15)
        Me.cmdGasdLade.Name = "cmdGasdLade"
        Me.cmdGasdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGasdLade.TabIndex = 1
        Me.cmdGasdLade.UseVisualStyleBackColor = True
        '
        'chkLatiLongNoCheck
        '
        Me.chkLatiLongNoCheck.AutoSize = True
        Me.chkLatiLongNoCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLatiLongNoCheck.Location = New System.Drawing.Point(300, 35)
        Me.chkLatiLongNoCheck.Name = "chkLatiLongNoCheck"
        Me.chkLatiLongNoCheck.Size = New System.Drawing.Size(84, 17)
        Me.chkLatiLongNoCheck.TabIndex = 10
        Me.chkLatiLongNoCheck.Text = "LATI/LONG"
        Me.chkLatiLongNoCheck.UseVisualStyleBackColor = True
        '
        'lblNoCheck
        '
        Me.lblNoCheck.AutoSize = True
        Me.lblNoCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNoCheck.Location = New System.Drawing.Point(23, 36)
        Me.lblNoCheck.Name = "lblNoCheck"
        Me.lblNoCheck.Size = New System.Drawing.Size(119, 13)
        Me.lblNoCheck.TabIndex = 14
        Me.lblNoCheck.Text = "Tags ohne Prüfung:"
        '
        'GedAna
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 581)
        Me.Controls.Add(Me.grpGasdFile)
        Me.Controls.Add(Me.tabBase)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.cmdDelLog)
        Me.Controls.Add(Me.cmdEditLog)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.cmdHilfe)
        Me.Controls.Add(Me.cmdAnal)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.grpGedDatei)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(616, 620)
        Me.Name = "GedAna"
        Me.Text = "Gedcom Struktur Analyse"
        Me.grpGedDatei.ResumeLayout(False)
        Me.grpGedDatei.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.grpAnalyOpt.ResumeLayout(False)
        Me.grpAnalyOpt.PerformLayout()
        Me.grpSortOpt.ResumeLayout(False)
        Me.grpSortOpt.PerformLayout()
        Me.grpOutOpt.ResumeLayout(False)
        Me.grpOutOpt.PerformLayout()
        Me.grpDateOpt.ResumeLayout(False)
        Me.grpDateOpt.PerformLayout()
        Me.tabBase.ResumeLayout(False)
        Me.tabOptionen.ResumeLayout(False)
        Me.grpSpecAnaly.ResumeLayout(False)
        Me.grpSpecAnaly.PerformLayout()
        Me.grpOthOpt.ResumeLayout(False)
        Me.grpOthOpt.PerformLayout()
        Me.tabMark.ResumeLayout(False)
        Me.grpMarkScrnOpt.ResumeLayout(False)
        Me.pnlMarkScrnOpt.ResumeLayout(False)
        Me.pnlMarkScrnOpt.PerformLayout()
        Me.grpMarkTag.ResumeLayout(False)
        Me.grpMarkTag.PerformLayout()
        Me.pnlMarkCode.ResumeLayout(False)
        Me.pnlMarkCode.PerformLayout()
        Me.pnlMarkGedL.ResumeLayout(False)
        Me.pnlMarkGedL.PerformLayout()
        Me.pnlOfbOpt.ResumeLayout(False)
        Me.pnlOfbOpt.PerformLayout()
        Me.pnlMarkTag.ResumeLayout(False)
        Me.pnlMarkTag.PerformLayout()
        Me.tabOutput.ResumeLayout(False)
        Me.grpGasdFile.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
