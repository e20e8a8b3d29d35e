Partial Class frmMerge
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMerge))
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.pnlIndiButton = New System.Windows.Forms.Panel()
        Me.cmdShowDup = New System.Windows.Forms.Button()
        Me.cmdSub2 = New System.Windows.Forms.Button()
        Me.cmdDecDup = New System.Windows.Forms.Button()
        Me.cmdIncDup = New System.Windows.Forms.Button()
        Me.lblFontDup = New System.Windows.Forms.Label()
        Me.cmdSub5 = New System.Windows.Forms.Button()
        Me.cmdAdd4 = New System.Windows.Forms.Button()
        Me.cmdSub4 = New System.Windows.Forms.Button()
        Me.cmdZielDup = New System.Windows.Forms.Button()
        Me.cmdAdd5 = New System.Windows.Forms.Button()
        Me.lblZielDup = New System.Windows.Forms.Label()
        Me.cmdSub1 = New System.Windows.Forms.Button()
        Me.txtZielDup = New System.Windows.Forms.TextBox()
        Me.cmdSub3 = New System.Windows.Forms.Button()
        Me.cmdAdd1 = New System.Windows.Forms.Button()
        Me.cmdAdd3 = New System.Windows.Forms.Button()
        Me.cmdAdd2 = New System.Windows.Forms.Button()
        Me.cmdCopy = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdChain = New System.Windows.Forms.Button()
        Me.cmdSaveRec = New System.Windows.Forms.Button()
        Me.cmdSwitch = New System.Windows.Forms.Button()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.cmdGedTmp = New System.Windows.Forms.Button()
        Me.cmdMerOpt = New System.Windows.Forms.Button()
        Me.grpEdit = New System.Windows.Forms.GroupBox()
        Me.cmdShowRec = New System.Windows.Forms.Button()
        Me.cmdEditGed = New System.Windows.Forms.Button()
        Me.cmdEditLog = New System.Windows.Forms.Button()
        Me.cmdMergeLog = New System.Windows.Forms.Button()
        Me.cmdSaveFile = New System.Windows.Forms.Button()
        Me.lblGedNew = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpChain = New System.Windows.Forms.GroupBox()
        Me.rdbChainAfter = New System.Windows.Forms.RadioButton()
        Me.rdbChainBefor = New System.Windows.Forms.RadioButton()
        Me.lblChain = New System.Windows.Forms.Label()
        Me.txtChain = New System.Windows.Forms.TextBox()
        Me.grpProcess = New System.Windows.Forms.GroupBox()
        Me.cmdEditNeu = New System.Windows.Forms.Button()
        Me.cmdReplace = New System.Windows.Forms.Button()
        Me.cmdAutoCopy = New System.Windows.Forms.Button()
        Me.grpSwitch = New System.Windows.Forms.GroupBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLab2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabIF = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdSymbols = New System.Windows.Forms.Button()
        Me.rdbBaseFam = New System.Windows.Forms.RadioButton()
        Me.rdbBasePers = New System.Windows.Forms.RadioButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pnlIndi = New System.Windows.Forms.Panel()
        Me.lstIndiN = New System.Windows.Forms.ListBox()
        Me.pnlDelRec = New System.Windows.Forms.Panel()
        Me.cmdDelFam = New System.Windows.Forms.Button()
        Me.cmdDelPers = New System.Windows.Forms.Button()
        Me.lblDelRec = New System.Windows.Forms.Label()
        Me.pnlBase = New System.Windows.Forms.Panel()
        Me.lblBase = New System.Windows.Forms.Label()
        Me.pnlIndiN = New System.Windows.Forms.Panel()
        Me.lblIndiN1 = New System.Windows.Forms.Label()
        Me.lblIndiN = New System.Windows.Forms.Label()
        Me.pnlIndi1 = New System.Windows.Forms.Panel()
        Me.cmdChilB = New System.Windows.Forms.Button()
        Me.cmdHWB = New System.Windows.Forms.Button()
        Me.cmdFamcB = New System.Windows.Forms.Button()
        Me.cmdFamsB = New System.Windows.Forms.Button()
        Me.cmdFamc = New System.Windows.Forms.Button()
        Me.cmdHW = New System.Windows.Forms.Button()
        Me.cmdChil = New System.Windows.Forms.Button()
        Me.cmdFams = New System.Windows.Forms.Button()
        Me.lblIndi2 = New System.Windows.Forms.Label()
        Me.lblIndi1 = New System.Windows.Forms.Label()
        Me.lblIndi = New System.Windows.Forms.Label()
        Me.lstIndi1 = New System.Windows.Forms.ListBox()
        Me.cmdNoDup = New System.Windows.Forms.Button()
        Me.lstIndi2 = New System.Windows.Forms.ListBox()
        Me.pnlFam = New System.Windows.Forms.Panel()
        Me.pnlFamN = New System.Windows.Forms.Panel()
        Me.lblFamN1 = New System.Windows.Forms.Label()
        Me.lblFamN = New System.Windows.Forms.Label()
        Me.lblFam2 = New System.Windows.Forms.Label()
        Me.pnlFam2 = New System.Windows.Forms.Panel()
        Me.cmbFam2 = New System.Windows.Forms.ComboBox()
        Me.lblFam2Sel = New System.Windows.Forms.Label()
        Me.lblFam1 = New System.Windows.Forms.Label()
        Me.pnlFam1 = New System.Windows.Forms.Panel()
        Me.cmbFam1 = New System.Windows.Forms.ComboBox()
        Me.lblFam1Sel = New System.Windows.Forms.Label()
        Me.lblFam = New System.Windows.Forms.Label()
        Me.lstFamN = New System.Windows.Forms.ListBox()
        Me.lstFam2 = New System.Windows.Forms.ListBox()
        Me.lstFam1 = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip0 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblFontVal = New System.Windows.Forms.Label()
        Me.pnlIndiButton.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.grpEdit.SuspendLayout()
        Me.grpChain.SuspendLayout()
        Me.grpProcess.SuspendLayout()
        Me.grpSwitch.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlIndi.SuspendLayout()
        Me.pnlDelRec.SuspendLayout()
        Me.pnlBase.SuspendLayout()
        Me.pnlIndiN.SuspendLayout()
        Me.pnlIndi1.SuspendLayout()
        Me.pnlFam.SuspendLayout()
        Me.pnlFamN.SuspendLayout()
        Me.pnlFam2.SuspendLayout()
        Me.pnlFam1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdReturn
        '
        Me.cmdReturn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReturn.Location = New System.Drawing.Point(944, 60)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(81, 21)
        Me.cmdReturn.TabIndex = 56
        Me.cmdReturn.Text = "Übernehmen"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'cmdHilfe
        '
        Me.cmdHilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"), System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(13, 54)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 26)
        Me.cmdHilfe.TabIndex = 57
        Me.cmdHilfe.UseVisualStyleBackColor = True
        '
        'pnlIndiButton
        '
        Me.pnlIndiButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlIndiButton.Controls.Add(Me.lblFontVal)
        Me.pnlIndiButton.Controls.Add(Me.cmdShowDup)
        Me.pnlIndiButton.Controls.Add(Me.cmdSub2)
        Me.pnlIndiButton.Controls.Add(Me.cmdDecDup)
        Me.pnlIndiButton.Controls.Add(Me.cmdIncDup)
        Me.pnlIndiButton.Controls.Add(Me.lblFontDup)
        Me.pnlIndiButton.Controls.Add(Me.cmdSub5)
        Me.pnlIndiButton.Controls.Add(Me.cmdAdd4)
        Me.pnlIndiButton.Controls.Add(Me.cmdSub4)
        Me.pnlIndiButton.Controls.Add(Me.cmdZielDup)
        Me.pnlIndiButton.Controls.Add(Me.cmdAdd5)
        Me.pnlIndiButton.Controls.Add(Me.lblZielDup)
        Me.pnlIndiButton.Controls.Add(Me.cmdSub1)
        Me.pnlIndiButton.Controls.Add(Me.txtZielDup)
        Me.pnlIndiButton.Controls.Add(Me.cmdSub3)
        Me.pnlIndiButton.Controls.Add(Me.cmdAdd1)
        Me.pnlIndiButton.Controls.Add(Me.cmdAdd3)
        Me.pnlIndiButton.Controls.Add(Me.cmdAdd2)
        Me.pnlIndiButton.Location = New System.Drawing.Point(195, 298)
        Me.pnlIndiButton.Name = "pnlIndiButton"
        Me.pnlIndiButton.Size = New System.Drawing.Size(666, 22)
        Me.pnlIndiButton.TabIndex = 58
        '
        'cmdShowDup
        '
        Me.cmdShowDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowDup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdShowDup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShowDup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowDup.Image = CType(resources.GetObject("cmdShowDup.Image"), System.Drawing.Image)
        Me.cmdShowDup.Location = New System.Drawing.Point(644, 0)
        Me.cmdShowDup.Name = "cmdShowDup"
        Me.cmdShowDup.Size = New System.Drawing.Size(21, 21)
        Me.cmdShowDup.TabIndex = 93
        Me.cmdShowDup.UseVisualStyleBackColor = True
        '
        'cmdSub2
        '
        Me.cmdSub2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSub2.Location = New System.Drawing.Point(254, 1)
        Me.cmdSub2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSub2.Name = "cmdSub2"
        Me.cmdSub2.Size = New System.Drawing.Size(30, 20)
        Me.cmdSub2.TabIndex = 9
        Me.cmdSub2.Text = "-5"
        '
        'cmdDecDup
        '
        Me.cmdDecDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDecDup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDecDup.Location = New System.Drawing.Point(59, 1)
        Me.cmdDecDup.Name = "cmdDecDup"
        Me.cmdDecDup.Size = New System.Drawing.Size(20, 20)
        Me.cmdDecDup.TabIndex = 1
        Me.cmdDecDup.Text = "-"
        '
        'cmdIncDup
        '
        Me.cmdIncDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdIncDup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncDup.Location = New System.Drawing.Point(81, 1)
        Me.cmdIncDup.Name = "cmdIncDup"
        Me.cmdIncDup.Size = New System.Drawing.Size(20, 20)
        Me.cmdIncDup.TabIndex = 3
        Me.cmdIncDup.Text = "+"
        '
        'lblFontDup
        '
        Me.lblFontDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFontDup.Location = New System.Drawing.Point(8, 4)
        Me.lblFontDup.Name = "lblFontDup"
        Me.lblFontDup.Size = New System.Drawing.Size(51, 15)
        Me.lblFontDup.TabIndex = 0
        Me.lblFontDup.Text = "Font:"
        Me.lblFontDup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSub5
        '
        Me.cmdSub5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSub5.Location = New System.Drawing.Point(145, 1)
        Me.cmdSub5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSub5.Name = "cmdSub5"
        Me.cmdSub5.Size = New System.Drawing.Size(36, 20)
        Me.cmdSub5.TabIndex = 6
        Me.cmdSub5.Text = "-500"
        '
        'cmdAdd4
        '
        Me.cmdAdd4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd4.Location = New System.Drawing.Point(423, 1)
        Me.cmdAdd4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAdd4.Name = "cmdAdd4"
        Me.cmdAdd4.Size = New System.Drawing.Size(39, 20)
        Me.cmdAdd4.TabIndex = 13
        Me.cmdAdd4.Text = "+100"
        '
        'cmdSub4
        '
        Me.cmdSub4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSub4.Location = New System.Drawing.Point(182, 1)
        Me.cmdSub4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSub4.Name = "cmdSub4"
        Me.cmdSub4.Size = New System.Drawing.Size(36, 20)
        Me.cmdSub4.TabIndex = 7
        Me.cmdSub4.Text = "-100"
        '
        'cmdZielDup
        '
        Me.cmdZielDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdZielDup.BackgroundImage = CType(resources.GetObject("cmdZielDup.BackgroundImage"), System.Drawing.Image)
        Me.cmdZielDup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdZielDup.Location = New System.Drawing.Point(615, 1)
        Me.cmdZielDup.Name = "cmdZielDup"
        Me.cmdZielDup.Size = New System.Drawing.Size(20, 20)
        Me.cmdZielDup.TabIndex = 5
        '
        'cmdAdd5
        '
        Me.cmdAdd5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd5.Location = New System.Drawing.Point(463, 1)
        Me.cmdAdd5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAdd5.Name = "cmdAdd5"
        Me.cmdAdd5.Size = New System.Drawing.Size(39, 20)
        Me.cmdAdd5.TabIndex = 14
        Me.cmdAdd5.Text = "+500"
        '
        'lblZielDup
        '
        Me.lblZielDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZielDup.Location = New System.Drawing.Point(504, 3)
        Me.lblZielDup.Name = "lblZielDup"
        Me.lblZielDup.Size = New System.Drawing.Size(71, 15)
        Me.lblZielDup.TabIndex = 21
        Me.lblZielDup.Text = "Index:"
        Me.lblZielDup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSub1
        '
        Me.cmdSub1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSub1.Location = New System.Drawing.Point(285, 1)
        Me.cmdSub1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSub1.Name = "cmdSub1"
        Me.cmdSub1.Size = New System.Drawing.Size(30, 20)
        Me.cmdSub1.TabIndex = 10
        Me.cmdSub1.Text = "-1"
        '
        'txtZielDup
        '
        Me.txtZielDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZielDup.Location = New System.Drawing.Point(575, 1)
        Me.txtZielDup.Name = "txtZielDup"
        Me.txtZielDup.Size = New System.Drawing.Size(33, 20)
        Me.txtZielDup.TabIndex = 4
        Me.txtZielDup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdSub3
        '
        Me.cmdSub3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSub3.Location = New System.Drawing.Point(219, 1)
        Me.cmdSub3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSub3.Name = "cmdSub3"
        Me.cmdSub3.Size = New System.Drawing.Size(34, 20)
        Me.cmdSub3.TabIndex = 8
        Me.cmdSub3.Text = "-20"
        '
        'cmdAdd1
        '
        Me.cmdAdd1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd1.Location = New System.Drawing.Point(326, 1)
        Me.cmdAdd1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAdd1.Name = "cmdAdd1"
        Me.cmdAdd1.Size = New System.Drawing.Size(30, 20)
        Me.cmdAdd1.TabIndex = 11
        Me.cmdAdd1.Text = "+1"
        '
        'cmdAdd3
        '
        Me.cmdAdd3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd3.Location = New System.Drawing.Point(388, 1)
        Me.cmdAdd3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAdd3.Name = "cmdAdd3"
        Me.cmdAdd3.Size = New System.Drawing.Size(34, 20)
        Me.cmdAdd3.TabIndex = 12
        Me.cmdAdd3.Text = "+20"
        '
        'cmdAdd2
        '
        Me.cmdAdd2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd2.Location = New System.Drawing.Point(357, 1)
        Me.cmdAdd2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAdd2.Name = "cmdAdd2"
        Me.cmdAdd2.Size = New System.Drawing.Size(30, 20)
        Me.cmdAdd2.TabIndex = 29
        Me.cmdAdd2.Text = "+5"
        '
        'cmdCopy
        '
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Location = New System.Drawing.Point(10, 18)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(56, 21)
        Me.cmdCopy.TabIndex = 64
        Me.cmdCopy.Text = "Kopiere"
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Location = New System.Drawing.Point(72, 18)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(56, 21)
        Me.cmdDelete.TabIndex = 65
        Me.cmdDelete.Text = "Lösche"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdChain
        '
        Me.cmdChain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChain.Location = New System.Drawing.Point(196, 18)
        Me.cmdChain.Name = "cmdChain"
        Me.cmdChain.Size = New System.Drawing.Size(56, 21)
        Me.cmdChain.TabIndex = 66
        Me.cmdChain.Text = "Verkette"
        Me.cmdChain.UseVisualStyleBackColor = True
        '
        'cmdSaveRec
        '
        Me.cmdSaveRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveRec.Location = New System.Drawing.Point(944, 7)
        Me.cmdSaveRec.Name = "cmdSaveRec"
        Me.cmdSaveRec.Size = New System.Drawing.Size(81, 21)
        Me.cmdSaveRec.TabIndex = 71
        Me.cmdSaveRec.Text = "Zwischenspeicher"
        Me.cmdSaveRec.UseVisualStyleBackColor = True
        '
        'cmdSwitch
        '
        Me.cmdSwitch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSwitch.Location = New System.Drawing.Point(10, 20)
        Me.cmdSwitch.Name = "cmdSwitch"
        Me.cmdSwitch.Size = New System.Drawing.Size(48, 20)
        Me.cmdSwitch.TabIndex = 72
        Me.cmdSwitch.Text = "L <> R"
        Me.cmdSwitch.UseVisualStyleBackColor = True
        '
        'pnlButtons
        '
        Me.pnlButtons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlButtons.Controls.Add(Me.cmdGedTmp)
        Me.pnlButtons.Controls.Add(Me.cmdMerOpt)
        Me.pnlButtons.Controls.Add(Me.grpEdit)
        Me.pnlButtons.Controls.Add(Me.cmdSaveFile)
        Me.pnlButtons.Controls.Add(Me.lblGedNew)
        Me.pnlButtons.Controls.Add(Me.cmdCancel)
        Me.pnlButtons.Controls.Add(Me.grpChain)
        Me.pnlButtons.Controls.Add(Me.grpProcess)
        Me.pnlButtons.Controls.Add(Me.cmdAutoCopy)
        Me.pnlButtons.Controls.Add(Me.grpSwitch)
        Me.pnlButtons.Controls.Add(Me.StatusStrip1)
        Me.pnlButtons.Controls.Add(Me.cmdHilfe)
        Me.pnlButtons.Controls.Add(Me.cmdReturn)
        Me.pnlButtons.Controls.Add(Me.cmdSaveRec)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 567)
        Me.pnlButtons.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(1044, 113)
        Me.pnlButtons.TabIndex = 73
        '
        'cmdGedTmp
        '
        Me.cmdGedTmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedTmp.Location = New System.Drawing.Point(826, 61)
        Me.cmdGedTmp.Name = "cmdGedTmp"
        Me.cmdGedTmp.Size = New System.Drawing.Size(20, 20)
        Me.cmdGedTmp.TabIndex = 95
        Me.cmdGedTmp.Text = "0"
        '
        'cmdMerOpt
        '
        Me.cmdMerOpt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMerOpt.Location = New System.Drawing.Point(13, 24)
        Me.cmdMerOpt.Name = "cmdMerOpt"
        Me.cmdMerOpt.Size = New System.Drawing.Size(60, 21)
        Me.cmdMerOpt.TabIndex = 94
        Me.cmdMerOpt.Text = "Optionen"
        Me.cmdMerOpt.UseVisualStyleBackColor = True
        '
        'grpEdit
        '
        Me.grpEdit.Controls.Add(Me.cmdShowRec)
        Me.grpEdit.Controls.Add(Me.cmdEditGed)
        Me.grpEdit.Controls.Add(Me.cmdEditLog)
        Me.grpEdit.Controls.Add(Me.cmdMergeLog)
        Me.grpEdit.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpEdit.Location = New System.Drawing.Point(672, 4)
        Me.grpEdit.Name = "grpEdit"
        Me.grpEdit.Size = New System.Drawing.Size(184, 52)
        Me.grpEdit.TabIndex = 93
        Me.grpEdit.TabStop = False
        Me.grpEdit.Text = "Edit / Anzeigen"
        '
        'cmdShowRec
        '
        Me.cmdShowRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowRec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdShowRec.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShowRec.Image = CType(resources.GetObject("cmdShowRec.Image"), System.Drawing.Image)
        Me.cmdShowRec.Location = New System.Drawing.Point(152, 16)
        Me.cmdShowRec.Name = "cmdShowRec"
        Me.cmdShowRec.Size = New System.Drawing.Size(23, 24)
        Me.cmdShowRec.TabIndex = 91
        Me.cmdShowRec.UseVisualStyleBackColor = True
        '
        'cmdEditGed
        '
        Me.cmdEditGed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditGed.Enabled = False
        Me.cmdEditGed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGed.Location = New System.Drawing.Point(10, 18)
        Me.cmdEditGed.Name = "cmdEditGed"
        Me.cmdEditGed.Size = New System.Drawing.Size(40, 21)
        Me.cmdEditGed.TabIndex = 88
        Me.cmdEditGed.Text = "Ged"
        Me.cmdEditGed.UseVisualStyleBackColor = True
        '
        'cmdEditLog
        '
        Me.cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditLog.Enabled = False
        Me.cmdEditLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditLog.Location = New System.Drawing.Point(57, 18)
        Me.cmdEditLog.Name = "cmdEditLog"
        Me.cmdEditLog.Size = New System.Drawing.Size(40, 21)
        Me.cmdEditLog.TabIndex = 89
        Me.cmdEditLog.Text = "Vlog"
        '
        'cmdMergeLog
        '
        Me.cmdMergeLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMergeLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMergeLog.Location = New System.Drawing.Point(104, 18)
        Me.cmdMergeLog.Name = "cmdMergeLog"
        Me.cmdMergeLog.Size = New System.Drawing.Size(40, 21)
        Me.cmdMergeLog.TabIndex = 90
        Me.cmdMergeLog.Text = "Mlog"
        Me.cmdMergeLog.UseVisualStyleBackColor = True
        '
        'cmdSaveFile
        '
        Me.cmdSaveFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveFile.Location = New System.Drawing.Point(944, 33)
        Me.cmdSaveFile.Name = "cmdSaveFile"
        Me.cmdSaveFile.Size = New System.Drawing.Size(81, 21)
        Me.cmdSaveFile.TabIndex = 87
        Me.cmdSaveFile.Text = "Speicher Ged"
        Me.cmdSaveFile.UseVisualStyleBackColor = True
        '
        'lblGedNew
        '
        Me.lblGedNew.Location = New System.Drawing.Point(47, 64)
        Me.lblGedNew.Name = "lblGedNew"
        Me.lblGedNew.Size = New System.Drawing.Size(773, 16)
        Me.lblGedNew.TabIndex = 86
        Me.lblGedNew.Text = "Label1"
        Me.lblGedNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCancel
        '
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(877, 60)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(60, 21)
        Me.cmdCancel.TabIndex = 84
        Me.cmdCancel.Text = "Abbruch"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'grpChain
        '
        Me.grpChain.Controls.Add(Me.rdbChainAfter)
        Me.grpChain.Controls.Add(Me.rdbChainBefor)
        Me.grpChain.Controls.Add(Me.lblChain)
        Me.grpChain.Controls.Add(Me.txtChain)
        Me.grpChain.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpChain.Location = New System.Drawing.Point(494, 4)
        Me.grpChain.Name = "grpChain"
        Me.grpChain.Size = New System.Drawing.Size(170, 52)
        Me.grpChain.TabIndex = 79
        Me.grpChain.TabStop = False
        Me.grpChain.Text = "verkette mit Neu"
        '
        'rdbChainAfter
        '
        Me.rdbChainAfter.AutoSize = True
        Me.rdbChainAfter.Checked = True
        Me.rdbChainAfter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbChainAfter.Location = New System.Drawing.Point(10, 14)
        Me.rdbChainAfter.Name = "rdbChainAfter"
        Me.rdbChainAfter.Size = New System.Drawing.Size(73, 17)
        Me.rdbChainAfter.TabIndex = 77
        Me.rdbChainAfter.TabStop = True
        Me.rdbChainAfter.Text = "nach Text"
        Me.rdbChainAfter.UseVisualStyleBackColor = True
        '
        'rdbChainBefor
        '
        Me.rdbChainBefor.AutoSize = True
        Me.rdbChainBefor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbChainBefor.Location = New System.Drawing.Point(10, 30)
        Me.rdbChainBefor.Name = "rdbChainBefor"
        Me.rdbChainBefor.Size = New System.Drawing.Size(64, 17)
        Me.rdbChainBefor.TabIndex = 78
        Me.rdbChainBefor.Text = "vor Text"
        Me.rdbChainBefor.UseVisualStyleBackColor = True
        '
        'lblChain
        '
        Me.lblChain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChain.Location = New System.Drawing.Point(78, 23)
        Me.lblChain.Name = "lblChain"
        Me.lblChain.Size = New System.Drawing.Size(40, 15)
        Me.lblChain.TabIndex = 75
        Me.lblChain.Text = "... mit"
        Me.lblChain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChain
        '
        Me.txtChain.Location = New System.Drawing.Point(119, 21)
        Me.txtChain.Name = "txtChain"
        Me.txtChain.Size = New System.Drawing.Size(40, 20)
        Me.txtChain.TabIndex = 74
        '
        'grpProcess
        '
        Me.grpProcess.Controls.Add(Me.cmdEditNeu)
        Me.grpProcess.Controls.Add(Me.cmdReplace)
        Me.grpProcess.Controls.Add(Me.cmdCopy)
        Me.grpProcess.Controls.Add(Me.cmdDelete)
        Me.grpProcess.Controls.Add(Me.cmdChain)
        Me.grpProcess.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpProcess.Location = New System.Drawing.Point(162, 4)
        Me.grpProcess.Name = "grpProcess"
        Me.grpProcess.Size = New System.Drawing.Size(324, 52)
        Me.grpProcess.TabIndex = 80
        Me.grpProcess.TabStop = False
        Me.grpProcess.Text = "Verarbeitung der markierten Zeilen Duplikat > Neu"
        '
        'cmdEditNeu
        '
        Me.cmdEditNeu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditNeu.Location = New System.Drawing.Point(258, 18)
        Me.cmdEditNeu.Name = "cmdEditNeu"
        Me.cmdEditNeu.Size = New System.Drawing.Size(56, 21)
        Me.cmdEditNeu.TabIndex = 82
        Me.cmdEditNeu.Text = "Edit"
        Me.cmdEditNeu.UseVisualStyleBackColor = True
        '
        'cmdReplace
        '
        Me.cmdReplace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReplace.Location = New System.Drawing.Point(134, 18)
        Me.cmdReplace.Name = "cmdReplace"
        Me.cmdReplace.Size = New System.Drawing.Size(56, 21)
        Me.cmdReplace.TabIndex = 89
        Me.cmdReplace.Text = "Ersetze"
        Me.cmdReplace.UseVisualStyleBackColor = True
        '
        'cmdAutoCopy
        '
        Me.cmdAutoCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAutoCopy.Location = New System.Drawing.Point(866, 7)
        Me.cmdAutoCopy.Name = "cmdAutoCopy"
        Me.cmdAutoCopy.Size = New System.Drawing.Size(71, 21)
        Me.cmdAutoCopy.TabIndex = 83
        Me.cmdAutoCopy.Text = "AutoCopy"
        Me.cmdAutoCopy.UseVisualStyleBackColor = True
        '
        'grpSwitch
        '
        Me.grpSwitch.Controls.Add(Me.cmdSwitch)
        Me.grpSwitch.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSwitch.Location = New System.Drawing.Point(86, 4)
        Me.grpSwitch.Name = "grpSwitch"
        Me.grpSwitch.Size = New System.Drawing.Size(68, 52)
        Me.grpSwitch.TabIndex = 79
        Me.grpSwitch.TabStop = False
        Me.grpSwitch.Text = "Tausche"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB, Me.tssLab2, Me.tssLabIF})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 87)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1040, 22)
        Me.StatusStrip1.TabIndex = 73
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssLabel
        '
        Me.tssLabel.AutoSize = False
        Me.tssLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tssLabel.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(670, 17)
        Me.tssLabel.Text = "Message"
        Me.tssLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tssLabelB
        '
        Me.tssLabelB.AutoSize = False
        Me.tssLabelB.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tssLabelB.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(670, 17)
        Me.tssLabelB.Text = "MessageB"
        Me.tssLabelB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssLabelB.Visible = False
        '
        'tssLab2
        '
        Me.tssLab2.AutoSize = False
        Me.tssLab2.Name = "tssLab2"
        Me.tssLab2.Size = New System.Drawing.Size(30, 17)
        '
        'tssLabIF
        '
        Me.tssLabIF.AutoSize = False
        Me.tssLabIF.Name = "tssLabIF"
        Me.tssLabIF.Size = New System.Drawing.Size(320, 17)
        Me.tssLabIF.Text = "in Datei - Anzahl Personen: xxxxx      Familien: yyyyy"
        Me.tssLabIF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSymbols
        '
        Me.cmdSymbols.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSymbols.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSymbols.Image = CType(resources.GetObject("cmdSymbols.Image"), System.Drawing.Image)
        Me.cmdSymbols.Location = New System.Drawing.Point(698, 5)
        Me.cmdSymbols.Name = "cmdSymbols"
        Me.cmdSymbols.Size = New System.Drawing.Size(24, 20)
        Me.cmdSymbols.TabIndex = 96
        Me.cmdSymbols.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdSymbols.UseVisualStyleBackColor = True
        '
        'rdbBaseFam
        '
        Me.rdbBaseFam.AutoSize = True
        Me.rdbBaseFam.Location = New System.Drawing.Point(123, 4)
        Me.rdbBaseFam.Name = "rdbBaseFam"
        Me.rdbBaseFam.Size = New System.Drawing.Size(57, 17)
        Me.rdbBaseFam.TabIndex = 78
        Me.rdbBaseFam.Text = "Familie"
        Me.rdbBaseFam.UseVisualStyleBackColor = True
        '
        'rdbBasePers
        '
        Me.rdbBasePers.AutoSize = True
        Me.rdbBasePers.Checked = True
        Me.rdbBasePers.Location = New System.Drawing.Point(62, 4)
        Me.rdbBasePers.Name = "rdbBasePers"
        Me.rdbBasePers.Size = New System.Drawing.Size(58, 17)
        Me.rdbBasePers.TabIndex = 77
        Me.rdbBasePers.TabStop = True
        Me.rdbBasePers.Text = "Person"
        Me.rdbBasePers.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(1)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlIndi)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlFam)
        Me.SplitContainer1.Size = New System.Drawing.Size(1044, 567)
        Me.SplitContainer1.SplitterDistance = 327
        Me.SplitContainer1.TabIndex = 74
        '
        'pnlIndi
        '
        Me.pnlIndi.Controls.Add(Me.cmdSymbols)
        Me.pnlIndi.Controls.Add(Me.pnlIndiButton)
        Me.pnlIndi.Controls.Add(Me.lstIndiN)
        Me.pnlIndi.Controls.Add(Me.pnlDelRec)
        Me.pnlIndi.Controls.Add(Me.pnlBase)
        Me.pnlIndi.Controls.Add(Me.pnlIndiN)
        Me.pnlIndi.Controls.Add(Me.pnlIndi1)
        Me.pnlIndi.Controls.Add(Me.lblIndi2)
        Me.pnlIndi.Controls.Add(Me.lblIndi1)
        Me.pnlIndi.Controls.Add(Me.lblIndi)
        Me.pnlIndi.Controls.Add(Me.lstIndi1)
        Me.pnlIndi.Controls.Add(Me.cmdNoDup)
        Me.pnlIndi.Controls.Add(Me.lstIndi2)
        Me.pnlIndi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlIndi.Location = New System.Drawing.Point(0, 0)
        Me.pnlIndi.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlIndi.Name = "pnlIndi"
        Me.pnlIndi.Size = New System.Drawing.Size(1040, 323)
        Me.pnlIndi.TabIndex = 79
        '
        'lstIndiN
        '
        Me.lstIndiN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstIndiN.BackColor = System.Drawing.SystemColors.Window
        Me.lstIndiN.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstIndiN.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstIndiN.FormattingEnabled = True
        Me.lstIndiN.HorizontalScrollbar = True
        Me.lstIndiN.ItemHeight = 14
        Me.lstIndiN.Location = New System.Drawing.Point(355, 30)
        Me.lstIndiN.Margin = New System.Windows.Forms.Padding(1)
        Me.lstIndiN.Name = "lstIndiN"
        Me.lstIndiN.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstIndiN.Size = New System.Drawing.Size(330, 256)
        Me.lstIndiN.TabIndex = 63
        '
        'pnlDelRec
        '
        Me.pnlDelRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDelRec.Controls.Add(Me.cmdDelFam)
        Me.pnlDelRec.Controls.Add(Me.cmdDelPers)
        Me.pnlDelRec.Controls.Add(Me.lblDelRec)
        Me.pnlDelRec.Location = New System.Drawing.Point(866, 296)
        Me.pnlDelRec.Name = "pnlDelRec"
        Me.pnlDelRec.Size = New System.Drawing.Size(162, 24)
        Me.pnlDelRec.TabIndex = 93
        '
        'cmdDelFam
        '
        Me.cmdDelFam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelFam.Location = New System.Drawing.Point(114, 2)
        Me.cmdDelFam.Name = "cmdDelFam"
        Me.cmdDelFam.Size = New System.Drawing.Size(48, 21)
        Me.cmdDelFam.TabIndex = 74
        Me.cmdDelFam.Text = "Familie"
        Me.cmdDelFam.UseVisualStyleBackColor = True
        '
        'cmdDelPers
        '
        Me.cmdDelPers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelPers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelPers.Location = New System.Drawing.Point(61, 2)
        Me.cmdDelPers.Name = "cmdDelPers"
        Me.cmdDelPers.Size = New System.Drawing.Size(48, 21)
        Me.cmdDelPers.TabIndex = 73
        Me.cmdDelPers.Text = "Person"
        Me.cmdDelPers.UseVisualStyleBackColor = True
        '
        'lblDelRec
        '
        Me.lblDelRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDelRec.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDelRec.Location = New System.Drawing.Point(1, 5)
        Me.lblDelRec.Name = "lblDelRec"
        Me.lblDelRec.Size = New System.Drawing.Size(60, 15)
        Me.lblDelRec.TabIndex = 1
        Me.lblDelRec.Text = "Lösche:"
        Me.lblDelRec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlBase
        '
        Me.pnlBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlBase.Controls.Add(Me.rdbBaseFam)
        Me.pnlBase.Controls.Add(Me.lblBase)
        Me.pnlBase.Controls.Add(Me.rdbBasePers)
        Me.pnlBase.Location = New System.Drawing.Point(5, 296)
        Me.pnlBase.Name = "pnlBase"
        Me.pnlBase.Size = New System.Drawing.Size(188, 24)
        Me.pnlBase.TabIndex = 92
        '
        'lblBase
        '
        Me.lblBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBase.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblBase.Location = New System.Drawing.Point(1, 5)
        Me.lblBase.Name = "lblBase"
        Me.lblBase.Size = New System.Drawing.Size(60, 15)
        Me.lblBase.TabIndex = 1
        Me.lblBase.Text = "Verarbeite:"
        Me.lblBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlIndiN
        '
        Me.pnlIndiN.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlIndiN.BackColor = System.Drawing.SystemColors.Control
        Me.pnlIndiN.Controls.Add(Me.lblIndiN1)
        Me.pnlIndiN.Controls.Add(Me.lblIndiN)
        Me.pnlIndiN.Location = New System.Drawing.Point(426, 7)
        Me.pnlIndiN.Name = "pnlIndiN"
        Me.pnlIndiN.Size = New System.Drawing.Size(188, 19)
        Me.pnlIndiN.TabIndex = 88
        '
        'lblIndiN1
        '
        Me.lblIndiN1.AutoSize = True
        Me.lblIndiN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndiN1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIndiN1.Location = New System.Drawing.Point(88, 2)
        Me.lblIndiN1.Name = "lblIndiN1"
        Me.lblIndiN1.Size = New System.Drawing.Size(47, 13)
        Me.lblIndiN1.TabIndex = 83
        Me.lblIndiN1.Text = "@Ixx@"
        '
        'lblIndiN
        '
        Me.lblIndiN.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIndiN.Location = New System.Drawing.Point(3, 1)
        Me.lblIndiN.Name = "lblIndiN"
        Me.lblIndiN.Size = New System.Drawing.Size(87, 15)
        Me.lblIndiN.TabIndex = 82
        Me.lblIndiN.Text = "neue Daten:"
        Me.lblIndiN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlIndi1
        '
        Me.pnlIndi1.Controls.Add(Me.cmdChilB)
        Me.pnlIndi1.Controls.Add(Me.cmdHWB)
        Me.pnlIndi1.Controls.Add(Me.cmdFamcB)
        Me.pnlIndi1.Controls.Add(Me.cmdFamsB)
        Me.pnlIndi1.Controls.Add(Me.cmdFamc)
        Me.pnlIndi1.Controls.Add(Me.cmdHW)
        Me.pnlIndi1.Controls.Add(Me.cmdChil)
        Me.pnlIndi1.Controls.Add(Me.cmdFams)
        Me.pnlIndi1.Location = New System.Drawing.Point(242, 7)
        Me.pnlIndi1.Name = "pnlIndi1"
        Me.pnlIndi1.Size = New System.Drawing.Size(103, 20)
        Me.pnlIndi1.TabIndex = 62
        '
        'cmdChilB
        '
        Me.cmdChilB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChilB.Location = New System.Drawing.Point(82, 0)
        Me.cmdChilB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdChilB.Name = "cmdChilB"
        Me.cmdChilB.Size = New System.Drawing.Size(20, 20)
        Me.cmdChilB.TabIndex = 59
        Me.cmdChilB.Text = "K"
        Me.cmdChilB.Visible = False
        '
        'cmdHWB
        '
        Me.cmdHWB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHWB.Location = New System.Drawing.Point(63, 0)
        Me.cmdHWB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdHWB.Name = "cmdHWB"
        Me.cmdHWB.Size = New System.Drawing.Size(20, 20)
        Me.cmdHWB.TabIndex = 58
        Me.cmdHWB.Text = "P"
        Me.cmdHWB.Visible = False
        '
        'cmdFamcB
        '
        Me.cmdFamcB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFamcB.Location = New System.Drawing.Point(1, 0)
        Me.cmdFamcB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFamcB.Name = "cmdFamcB"
        Me.cmdFamcB.Size = New System.Drawing.Size(32, 20)
        Me.cmdFamcB.TabIndex = 57
        Me.cmdFamcB.Text = "FK"
        Me.cmdFamcB.Visible = False
        '
        'cmdFamsB
        '
        Me.cmdFamsB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFamsB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFamsB.Location = New System.Drawing.Point(32, 0)
        Me.cmdFamsB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFamsB.Name = "cmdFamsB"
        Me.cmdFamsB.Size = New System.Drawing.Size(32, 20)
        Me.cmdFamsB.TabIndex = 56
        Me.cmdFamsB.Text = "FP"
        Me.cmdFamsB.Visible = False
        '
        'cmdFamc
        '
        Me.cmdFamc.Location = New System.Drawing.Point(1, 0)
        Me.cmdFamc.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFamc.Name = "cmdFamc"
        Me.cmdFamc.Size = New System.Drawing.Size(32, 20)
        Me.cmdFamc.TabIndex = 55
        Me.cmdFamc.Text = "FK"
        '
        'cmdHW
        '
        Me.cmdHW.Location = New System.Drawing.Point(63, 0)
        Me.cmdHW.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdHW.Name = "cmdHW"
        Me.cmdHW.Size = New System.Drawing.Size(20, 20)
        Me.cmdHW.TabIndex = 53
        Me.cmdHW.Text = "P"
        '
        'cmdChil
        '
        Me.cmdChil.Location = New System.Drawing.Point(82, 0)
        Me.cmdChil.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdChil.Name = "cmdChil"
        Me.cmdChil.Size = New System.Drawing.Size(20, 20)
        Me.cmdChil.TabIndex = 54
        Me.cmdChil.Text = "K"
        '
        'cmdFams
        '
        Me.cmdFams.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFams.Location = New System.Drawing.Point(32, 0)
        Me.cmdFams.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFams.Name = "cmdFams"
        Me.cmdFams.Size = New System.Drawing.Size(32, 20)
        Me.cmdFams.TabIndex = 52
        Me.cmdFams.Text = "FP"
        '
        'lblIndi2
        '
        Me.lblIndi2.AutoSize = True
        Me.lblIndi2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIndi2.Location = New System.Drawing.Point(800, 9)
        Me.lblIndi2.Name = "lblIndi2"
        Me.lblIndi2.Size = New System.Drawing.Size(46, 13)
        Me.lblIndi2.TabIndex = 87
        Me.lblIndi2.Text = "Duplikat"
        '
        'lblIndi1
        '
        Me.lblIndi1.AutoSize = True
        Me.lblIndi1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIndi1.Location = New System.Drawing.Point(172, 10)
        Me.lblIndi1.Name = "lblIndi1"
        Me.lblIndi1.Size = New System.Drawing.Size(32, 13)
        Me.lblIndi1.TabIndex = 83
        Me.lblIndi1.Text = "Basis"
        '
        'lblIndi
        '
        Me.lblIndi.AutoSize = True
        Me.lblIndi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndi.Location = New System.Drawing.Point(12, 8)
        Me.lblIndi.Name = "lblIndi"
        Me.lblIndi.Size = New System.Drawing.Size(113, 16)
        Me.lblIndi.TabIndex = 81
        Me.lblIndi.Text = "Personendaten"
        '
        'lstIndi1
        '
        Me.lstIndi1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstIndi1.BackColor = System.Drawing.SystemColors.Window
        Me.lstIndi1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstIndi1.FormattingEnabled = True
        Me.lstIndi1.HorizontalScrollbar = True
        Me.lstIndi1.ItemHeight = 14
        Me.lstIndi1.Location = New System.Drawing.Point(12, 30)
        Me.lstIndi1.Margin = New System.Windows.Forms.Padding(1)
        Me.lstIndi1.Name = "lstIndi1"
        Me.lstIndi1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstIndi1.Size = New System.Drawing.Size(330, 256)
        Me.lstIndi1.TabIndex = 60
        '
        'cmdNoDup
        '
        Me.cmdNoDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNoDup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNoDup.Location = New System.Drawing.Point(947, 7)
        Me.cmdNoDup.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdNoDup.Name = "cmdNoDup"
        Me.cmdNoDup.Size = New System.Drawing.Size(79, 20)
        Me.cmdNoDup.TabIndex = 59
        Me.cmdNoDup.Text = "NoDup: 9999"
        '
        'lstIndi2
        '
        Me.lstIndi2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstIndi2.BackColor = System.Drawing.SystemColors.Window
        Me.lstIndi2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstIndi2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstIndi2.FormattingEnabled = True
        Me.lstIndi2.HorizontalScrollbar = True
        Me.lstIndi2.ItemHeight = 14
        Me.lstIndi2.Location = New System.Drawing.Point(698, 30)
        Me.lstIndi2.Margin = New System.Windows.Forms.Padding(1)
        Me.lstIndi2.Name = "lstIndi2"
        Me.lstIndi2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstIndi2.Size = New System.Drawing.Size(330, 256)
        Me.lstIndi2.TabIndex = 61
        '
        'pnlFam
        '
        Me.pnlFam.Controls.Add(Me.pnlFamN)
        Me.pnlFam.Controls.Add(Me.lblFam2)
        Me.pnlFam.Controls.Add(Me.pnlFam2)
        Me.pnlFam.Controls.Add(Me.lblFam1)
        Me.pnlFam.Controls.Add(Me.pnlFam1)
        Me.pnlFam.Controls.Add(Me.lblFam)
        Me.pnlFam.Controls.Add(Me.lstFamN)
        Me.pnlFam.Controls.Add(Me.lstFam2)
        Me.pnlFam.Controls.Add(Me.lstFam1)
        Me.pnlFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFam.Location = New System.Drawing.Point(0, 0)
        Me.pnlFam.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlFam.Name = "pnlFam"
        Me.pnlFam.Size = New System.Drawing.Size(1040, 232)
        Me.pnlFam.TabIndex = 0
        '
        'pnlFamN
        '
        Me.pnlFamN.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlFamN.Controls.Add(Me.lblFamN1)
        Me.pnlFamN.Controls.Add(Me.lblFamN)
        Me.pnlFamN.Location = New System.Drawing.Point(426, 7)
        Me.pnlFamN.Name = "pnlFamN"
        Me.pnlFamN.Size = New System.Drawing.Size(188, 19)
        Me.pnlFamN.TabIndex = 89
        '
        'lblFamN1
        '
        Me.lblFamN1.AutoSize = True
        Me.lblFamN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFamN1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFamN1.Location = New System.Drawing.Point(88, 2)
        Me.lblFamN1.Name = "lblFamN1"
        Me.lblFamN1.Size = New System.Drawing.Size(50, 13)
        Me.lblFamN1.TabIndex = 83
        Me.lblFamN1.Text = "@Fxx@"
        '
        'lblFamN
        '
        Me.lblFamN.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFamN.Location = New System.Drawing.Point(3, 1)
        Me.lblFamN.Name = "lblFamN"
        Me.lblFamN.Size = New System.Drawing.Size(87, 15)
        Me.lblFamN.TabIndex = 82
        Me.lblFamN.Text = "neue Daten:"
        Me.lblFamN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFam2
        '
        Me.lblFam2.AutoSize = True
        Me.lblFam2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFam2.Location = New System.Drawing.Point(800, 9)
        Me.lblFam2.Name = "lblFam2"
        Me.lblFam2.Size = New System.Drawing.Size(46, 13)
        Me.lblFam2.TabIndex = 88
        Me.lblFam2.Text = "Duplikat"
        '
        'pnlFam2
        '
        Me.pnlFam2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFam2.Controls.Add(Me.cmbFam2)
        Me.pnlFam2.Controls.Add(Me.lblFam2Sel)
        Me.pnlFam2.Location = New System.Drawing.Point(879, 3)
        Me.pnlFam2.Name = "pnlFam2"
        Me.pnlFam2.Size = New System.Drawing.Size(149, 23)
        Me.pnlFam2.TabIndex = 86
        '
        'cmbFam2
        '
        Me.cmbFam2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFam2.FormattingEnabled = True
        Me.cmbFam2.Location = New System.Drawing.Point(58, 1)
        Me.cmbFam2.Name = "cmbFam2"
        Me.cmbFam2.Size = New System.Drawing.Size(92, 21)
        Me.cmbFam2.TabIndex = 82
        '
        'lblFam2Sel
        '
        Me.lblFam2Sel.Location = New System.Drawing.Point(0, 4)
        Me.lblFam2Sel.Name = "lblFam2Sel"
        Me.lblFam2Sel.Size = New System.Drawing.Size(58, 15)
        Me.lblFam2Sel.TabIndex = 75
        Me.lblFam2Sel.Text = "Auswahl"
        Me.lblFam2Sel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFam1
        '
        Me.lblFam1.AutoSize = True
        Me.lblFam1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFam1.Location = New System.Drawing.Point(148, 9)
        Me.lblFam1.Name = "lblFam1"
        Me.lblFam1.Size = New System.Drawing.Size(32, 13)
        Me.lblFam1.TabIndex = 84
        Me.lblFam1.Text = "Basis"
        '
        'pnlFam1
        '
        Me.pnlFam1.Controls.Add(Me.cmbFam1)
        Me.pnlFam1.Controls.Add(Me.lblFam1Sel)
        Me.pnlFam1.Location = New System.Drawing.Point(194, 4)
        Me.pnlFam1.Name = "pnlFam1"
        Me.pnlFam1.Size = New System.Drawing.Size(149, 23)
        Me.pnlFam1.TabIndex = 85
        '
        'cmbFam1
        '
        Me.cmbFam1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFam1.FormattingEnabled = True
        Me.cmbFam1.Location = New System.Drawing.Point(57, 1)
        Me.cmbFam1.Name = "cmbFam1"
        Me.cmbFam1.Size = New System.Drawing.Size(92, 21)
        Me.cmbFam1.TabIndex = 82
        '
        'lblFam1Sel
        '
        Me.lblFam1Sel.Location = New System.Drawing.Point(0, 4)
        Me.lblFam1Sel.Name = "lblFam1Sel"
        Me.lblFam1Sel.Size = New System.Drawing.Size(58, 15)
        Me.lblFam1Sel.TabIndex = 75
        Me.lblFam1Sel.Text = "Auswahl"
        Me.lblFam1Sel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFam
        '
        Me.lblFam.AutoSize = True
        Me.lblFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFam.Location = New System.Drawing.Point(12, 8)
        Me.lblFam.Name = "lblFam"
        Me.lblFam.Size = New System.Drawing.Size(106, 16)
        Me.lblFam.TabIndex = 80
        Me.lblFam.Text = "Familiendaten"
        '
        'lstFamN
        '
        Me.lstFamN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstFamN.BackColor = System.Drawing.SystemColors.Window
        Me.lstFamN.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstFamN.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFamN.FormattingEnabled = True
        Me.lstFamN.HorizontalScrollbar = True
        Me.lstFamN.ItemHeight = 14
        Me.lstFamN.Location = New System.Drawing.Point(355, 30)
        Me.lstFamN.Margin = New System.Windows.Forms.Padding(1)
        Me.lstFamN.Name = "lstFamN"
        Me.lstFamN.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFamN.Size = New System.Drawing.Size(330, 200)
        Me.lstFamN.TabIndex = 79
        '
        'lstFam2
        '
        Me.lstFam2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstFam2.BackColor = System.Drawing.SystemColors.Window
        Me.lstFam2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstFam2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFam2.FormattingEnabled = True
        Me.lstFam2.HorizontalScrollbar = True
        Me.lstFam2.ItemHeight = 14
        Me.lstFam2.Location = New System.Drawing.Point(698, 30)
        Me.lstFam2.Margin = New System.Windows.Forms.Padding(1)
        Me.lstFam2.Name = "lstFam2"
        Me.lstFam2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFam2.Size = New System.Drawing.Size(330, 200)
        Me.lstFam2.TabIndex = 78
        '
        'lstFam1
        '
        Me.lstFam1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstFam1.BackColor = System.Drawing.SystemColors.Window
        Me.lstFam1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFam1.FormattingEnabled = True
        Me.lstFam1.HorizontalScrollbar = True
        Me.lstFam1.ItemHeight = 14
        Me.lstFam1.Location = New System.Drawing.Point(12, 30)
        Me.lstFam1.Margin = New System.Windows.Forms.Padding(1)
        Me.lstFam1.Name = "lstFam1"
        Me.lstFam1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstFam1.Size = New System.Drawing.Size(330, 200)
        Me.lstFam1.TabIndex = 77
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 500
        Me.ToolTip2.ReshowDelay = 100
        '
        'ToolTip0
        '
        Me.ToolTip0.AutoPopDelay = 2500
        Me.ToolTip0.InitialDelay = 500
        Me.ToolTip0.ReshowDelay = 100
        '
        'ToolTip3
        '
        Me.ToolTip3.AutoPopDelay = 15000
        Me.ToolTip3.InitialDelay = 500
        Me.ToolTip3.ReshowDelay = 100
        '
        'lblFontVal
        '
        Me.lblFontVal.AutoSize = True
        Me.lblFontVal.Location = New System.Drawing.Point(103, 5)
        Me.lblFontVal.Name = "lblFontVal"
        Me.lblFontVal.Size = New System.Drawing.Size(13, 13)
        Me.lblFontVal.TabIndex = 97
        Me.lblFontVal.Text = "8"
        '
        'frmMerge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1044, 680)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlButtons)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1060, 690)
        Me.Name = "frmMerge"
        Me.ShowInTaskbar = False
        Me.Text = "Gedcom Merge"
        Me.pnlIndiButton.ResumeLayout(False)
        Me.pnlIndiButton.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        Me.grpEdit.ResumeLayout(False)
        Me.grpChain.ResumeLayout(False)
        Me.grpChain.PerformLayout()
        Me.grpProcess.ResumeLayout(False)
        Me.grpSwitch.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlIndi.ResumeLayout(False)
        Me.pnlIndi.PerformLayout()
        Me.pnlDelRec.ResumeLayout(False)
        Me.pnlBase.ResumeLayout(False)
        Me.pnlBase.PerformLayout()
        Me.pnlIndiN.ResumeLayout(False)
        Me.pnlIndiN.PerformLayout()
        Me.pnlIndi1.ResumeLayout(False)
        Me.pnlFam.ResumeLayout(False)
        Me.pnlFam.PerformLayout()
        Me.pnlFamN.ResumeLayout(False)
        Me.pnlFamN.PerformLayout()
        Me.pnlFam2.ResumeLayout(False)
        Me.pnlFam1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
