Partial Class frmSync
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSync))
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.pnlIndiButton = New System.Windows.Forms.Panel()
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
        Me.cmdSaveRec = New System.Windows.Forms.Button()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.cmdTodo = New System.Windows.Forms.Button()
        Me.cmdMark = New System.Windows.Forms.Button()
        Me.grpShow = New System.Windows.Forms.GroupBox()
        Me.cmdShowGed2 = New System.Windows.Forms.Button()
        Me.cmdShowGed1 = New System.Windows.Forms.Button()
        Me.cmdShowRec = New System.Windows.Forms.Button()
        Me.cmdGedTmp = New System.Windows.Forms.Button()
        Me.cmdSyncOpt = New System.Windows.Forms.Button()
        Me.grpEdit = New System.Windows.Forms.GroupBox()
        Me.cmdEditTodo = New System.Windows.Forms.Button()
        Me.cmdEditGedN2 = New System.Windows.Forms.Button()
        Me.cmdEditGedN = New System.Windows.Forms.Button()
        Me.cmdEditGedO2 = New System.Windows.Forms.Button()
        Me.cmdEditGedO = New System.Windows.Forms.Button()
        Me.cmdEditLog = New System.Windows.Forms.Button()
        Me.cmdSyncLog = New System.Windows.Forms.Button()
        Me.cmdSaveFile = New System.Windows.Forms.Button()
        Me.lblGedNew = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpChain = New System.Windows.Forms.GroupBox()
        Me.rdbChainAfter = New System.Windows.Forms.RadioButton()
        Me.rdbChainBefor = New System.Windows.Forms.RadioButton()
        Me.lblChain = New System.Windows.Forms.Label()
        Me.txtChain = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLab2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabIF = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pnlIndi = New System.Windows.Forms.Panel()
        Me.lblF2 = New System.Windows.Forms.Label()
        Me.lblF1 = New System.Windows.Forms.Label()
        Me.lblI1 = New System.Windows.Forms.Label()
        Me.lblI2 = New System.Windows.Forms.Label()
        Me.lstIndi1 = New System.Windows.Forms.ListBox()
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
        Me.cmdNoDup = New System.Windows.Forms.Button()
        Me.lstIndi2 = New System.Windows.Forms.ListBox()
        Me.pnlFam = New System.Windows.Forms.Panel()
        Me.lblFam2 = New System.Windows.Forms.Label()
        Me.pnlFam2 = New System.Windows.Forms.Panel()
        Me.cmbFam2 = New System.Windows.Forms.ComboBox()
        Me.lblFam2Sel = New System.Windows.Forms.Label()
        Me.lblFam1 = New System.Windows.Forms.Label()
        Me.pnlFam1 = New System.Windows.Forms.Panel()
        Me.cmbFam1 = New System.Windows.Forms.ComboBox()
        Me.lblFam1Sel = New System.Windows.Forms.Label()
        Me.lblFam = New System.Windows.Forms.Label()
        Me.lstFam1 = New System.Windows.Forms.ListBox()
        Me.lstFam2 = New System.Windows.Forms.ListBox()
        Me.rdbBaseFam = New System.Windows.Forms.RadioButton()
        Me.rdbBasePers = New System.Windows.Forms.RadioButton()
        Me.pnlSyncAct = New System.Windows.Forms.Panel()
        Me.grpSyncEdi = New System.Windows.Forms.GroupBox()
        Me.cmdSyncEdi_2 = New System.Windows.Forms.Button()
        Me.cmdSyncEdi_1 = New System.Windows.Forms.Button()
        Me.grpSyncErs = New System.Windows.Forms.GroupBox()
        Me.cmdSyncErs1_2 = New System.Windows.Forms.Button()
        Me.cmdSyncErs2_1 = New System.Windows.Forms.Button()
        Me.grpSyncEdiRec = New System.Windows.Forms.GroupBox()
        Me.cmdSyncEdiRec_2 = New System.Windows.Forms.Button()
        Me.cmdSyncEdiRec_1 = New System.Windows.Forms.Button()
        Me.grpSyncACo = New System.Windows.Forms.GroupBox()
        Me.cmdSyncACo1_2 = New System.Windows.Forms.Button()
        Me.lblSyncActCol7 = New System.Windows.Forms.Label()
        Me.cmdSyncACo2_1 = New System.Windows.Forms.Button()
        Me.grpSyncKet = New System.Windows.Forms.GroupBox()
        Me.lblSyncKetExp = New System.Windows.Forms.Label()
        Me.cmdSyncKet2_1 = New System.Windows.Forms.Button()
        Me.cmdSyncKet1_2 = New System.Windows.Forms.Button()
        Me.grpSyncLoe = New System.Windows.Forms.GroupBox()
        Me.cmdSyncLoe2 = New System.Windows.Forms.Button()
        Me.cmdSyncLoe1 = New System.Windows.Forms.Button()
        Me.grpBase = New System.Windows.Forms.GroupBox()
        Me.grpSyncCop = New System.Windows.Forms.GroupBox()
        Me.cmdSyncCop1_2 = New System.Windows.Forms.Button()
        Me.cmdSyncCop2_1 = New System.Windows.Forms.Button()
        Me.lblSyncActSym = New System.Windows.Forms.Label()
        Me.lblSyncActCol1 = New System.Windows.Forms.Label()
        Me.lblSyncActCol2 = New System.Windows.Forms.Label()
        Me.lblSyncActCol4 = New System.Windows.Forms.Label()
        Me.lblSyncActCol = New System.Windows.Forms.Label()
        Me.lblSyncActExp = New System.Windows.Forms.Label()
        Me.lblSyncAct = New System.Windows.Forms.Label()
        Me.lblSyncActCol6 = New System.Windows.Forms.Label()
        Me.lblSyncActCol0 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip0 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblFontVal = New System.Windows.Forms.Label()
        Me.pnlIndiButton.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.grpShow.SuspendLayout()
        Me.grpEdit.SuspendLayout()
        Me.grpChain.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlIndi.SuspendLayout()
        Me.pnlIndi1.SuspendLayout()
        Me.pnlFam.SuspendLayout()
        Me.pnlFam2.SuspendLayout()
        Me.pnlFam1.SuspendLayout()
        Me.pnlSyncAct.SuspendLayout()
        Me.grpSyncEdi.SuspendLayout()
        Me.grpSyncErs.SuspendLayout()
        Me.grpSyncEdiRec.SuspendLayout()
        Me.grpSyncACo.SuspendLayout()
        Me.grpSyncKet.SuspendLayout()
        Me.grpSyncLoe.SuspendLayout()
        Me.grpBase.SuspendLayout()
        Me.grpSyncCop.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReturn.Location = New System.Drawing.Point(944, 60)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(81, 21)
        Me.cmdReturn.TabIndex = 56
        Me.cmdReturn.Text = "Übernehmen"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'pnlIndiButton
        '
        Me.pnlIndiButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlIndiButton.Controls.Add(Me.lblFontVal)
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
        Me.pnlIndiButton.Location = New System.Drawing.Point(149, 298)
        Me.pnlIndiButton.Name = "pnlIndiButton"
        Me.pnlIndiButton.Size = New System.Drawing.Size(666, 22)
        Me.pnlIndiButton.TabIndex = 58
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
        'cmdSaveRec
        '
        Me.cmdSaveRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveRec.Location = New System.Drawing.Point(944, 7)
        Me.cmdSaveRec.Name = "cmdSaveRec"
        Me.cmdSaveRec.Size = New System.Drawing.Size(81, 21)
        Me.cmdSaveRec.TabIndex = 71
        Me.cmdSaveRec.Text = "Speicher 1/2"
        Me.cmdSaveRec.UseVisualStyleBackColor = True
        '
        'pnlButtons
        '
        Me.pnlButtons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlButtons.Controls.Add(Me.cmdTodo)
        Me.pnlButtons.Controls.Add(Me.cmdMark)
        Me.pnlButtons.Controls.Add(Me.grpShow)
        Me.pnlButtons.Controls.Add(Me.cmdGedTmp)
        Me.pnlButtons.Controls.Add(Me.cmdSyncOpt)
        Me.pnlButtons.Controls.Add(Me.grpEdit)
        Me.pnlButtons.Controls.Add(Me.cmdSaveFile)
        Me.pnlButtons.Controls.Add(Me.lblGedNew)
        Me.pnlButtons.Controls.Add(Me.cmdCancel)
        Me.pnlButtons.Controls.Add(Me.grpChain)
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
        'cmdTodo
        '
        Me.cmdTodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTodo.Location = New System.Drawing.Point(82, 22)
        Me.cmdTodo.Name = "cmdTodo"
        Me.cmdTodo.Size = New System.Drawing.Size(60, 21)
        Me.cmdTodo.TabIndex = 98
        Me.cmdTodo.Text = "Todo"
        Me.cmdTodo.UseVisualStyleBackColor = True
        '
        'cmdMark
        '
        Me.cmdMark.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMark.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMark.Location = New System.Drawing.Point(877, 7)
        Me.cmdMark.Name = "cmdMark"
        Me.cmdMark.Size = New System.Drawing.Size(60, 21)
        Me.cmdMark.TabIndex = 97
        Me.cmdMark.Text = "Markier"
        Me.cmdMark.UseVisualStyleBackColor = True
        '
        'grpShow
        '
        Me.grpShow.Controls.Add(Me.cmdShowGed2)
        Me.grpShow.Controls.Add(Me.cmdShowGed1)
        Me.grpShow.Controls.Add(Me.cmdShowRec)
        Me.grpShow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpShow.Location = New System.Drawing.Point(538, 4)
        Me.grpShow.Name = "grpShow"
        Me.grpShow.Size = New System.Drawing.Size(146, 52)
        Me.grpShow.TabIndex = 96
        Me.grpShow.TabStop = False
        Me.grpShow.Text = "Anzeigen Datensatz"
        '
        'cmdShowGed2
        '
        Me.cmdShowGed2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowGed2.Location = New System.Drawing.Point(59, 18)
        Me.cmdShowGed2.Name = "cmdShowGed2"
        Me.cmdShowGed2.Size = New System.Drawing.Size(43, 21)
        Me.cmdShowGed2.TabIndex = 92
        Me.cmdShowGed2.Text = "Orig2"
        Me.cmdShowGed2.UseVisualStyleBackColor = True
        '
        'cmdShowGed1
        '
        Me.cmdShowGed1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowGed1.Location = New System.Drawing.Point(9, 18)
        Me.cmdShowGed1.Name = "cmdShowGed1"
        Me.cmdShowGed1.Size = New System.Drawing.Size(43, 21)
        Me.cmdShowGed1.TabIndex = 88
        Me.cmdShowGed1.Text = "Orig1"
        Me.cmdShowGed1.UseVisualStyleBackColor = True
        '
        'cmdShowRec
        '
        Me.cmdShowRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowRec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdShowRec.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShowRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowRec.Image = CType(resources.GetObject("cmdShowRec.Image"), System.Drawing.Image)
        Me.cmdShowRec.Location = New System.Drawing.Point(113, 16)
        Me.cmdShowRec.Name = "cmdShowRec"
        Me.cmdShowRec.Size = New System.Drawing.Size(23, 24)
        Me.cmdShowRec.TabIndex = 91
        Me.cmdShowRec.UseVisualStyleBackColor = True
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
        'cmdSyncOpt
        '
        Me.cmdSyncOpt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSyncOpt.Location = New System.Drawing.Point(13, 22)
        Me.cmdSyncOpt.Name = "cmdSyncOpt"
        Me.cmdSyncOpt.Size = New System.Drawing.Size(60, 21)
        Me.cmdSyncOpt.TabIndex = 94
        Me.cmdSyncOpt.Text = "Optionen"
        Me.cmdSyncOpt.UseVisualStyleBackColor = True
        '
        'grpEdit
        '
        Me.grpEdit.Controls.Add(Me.cmdEditTodo)
        Me.grpEdit.Controls.Add(Me.cmdEditGedN2)
        Me.grpEdit.Controls.Add(Me.cmdEditGedN)
        Me.grpEdit.Controls.Add(Me.cmdEditGedO2)
        Me.grpEdit.Controls.Add(Me.cmdEditGedO)
        Me.grpEdit.Controls.Add(Me.cmdEditLog)
        Me.grpEdit.Controls.Add(Me.cmdSyncLog)
        Me.grpEdit.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpEdit.Location = New System.Drawing.Point(174, 4)
        Me.grpEdit.Name = "grpEdit"
        Me.grpEdit.Size = New System.Drawing.Size(353, 52)
        Me.grpEdit.TabIndex = 93
        Me.grpEdit.TabStop = False
        Me.grpEdit.Text = "Edit Datei in Texteditor"
        '
        'cmdEditTodo
        '
        Me.cmdEditTodo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditTodo.Enabled = False
        Me.cmdEditTodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditTodo.Location = New System.Drawing.Point(209, 18)
        Me.cmdEditTodo.Name = "cmdEditTodo"
        Me.cmdEditTodo.Size = New System.Drawing.Size(40, 21)
        Me.cmdEditTodo.TabIndex = 95
        Me.cmdEditTodo.Text = "Todo"
        '
        'cmdEditGedN2
        '
        Me.cmdEditGedN2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGedN2.Location = New System.Drawing.Point(159, 18)
        Me.cmdEditGedN2.Name = "cmdEditGedN2"
        Me.cmdEditGedN2.Size = New System.Drawing.Size(43, 21)
        Me.cmdEditGedN2.TabIndex = 94
        Me.cmdEditGedN2.Text = "Neu2"
        Me.cmdEditGedN2.UseVisualStyleBackColor = True
        '
        'cmdEditGedN
        '
        Me.cmdEditGedN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGedN.Location = New System.Drawing.Point(109, 18)
        Me.cmdEditGedN.Name = "cmdEditGedN"
        Me.cmdEditGedN.Size = New System.Drawing.Size(43, 21)
        Me.cmdEditGedN.TabIndex = 93
        Me.cmdEditGedN.Text = "Neu1"
        Me.cmdEditGedN.UseVisualStyleBackColor = True
        '
        'cmdEditGedO2
        '
        Me.cmdEditGedO2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGedO2.Location = New System.Drawing.Point(59, 18)
        Me.cmdEditGedO2.Name = "cmdEditGedO2"
        Me.cmdEditGedO2.Size = New System.Drawing.Size(43, 21)
        Me.cmdEditGedO2.TabIndex = 92
        Me.cmdEditGedO2.Text = "Orig2"
        Me.cmdEditGedO2.UseVisualStyleBackColor = True
        '
        'cmdEditGedO
        '
        Me.cmdEditGedO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGedO.Location = New System.Drawing.Point(9, 18)
        Me.cmdEditGedO.Name = "cmdEditGedO"
        Me.cmdEditGedO.Size = New System.Drawing.Size(43, 21)
        Me.cmdEditGedO.TabIndex = 88
        Me.cmdEditGedO.Text = "Orig1"
        Me.cmdEditGedO.UseVisualStyleBackColor = True
        '
        'cmdEditLog
        '
        Me.cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditLog.Enabled = False
        Me.cmdEditLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditLog.Location = New System.Drawing.Point(256, 18)
        Me.cmdEditLog.Name = "cmdEditLog"
        Me.cmdEditLog.Size = New System.Drawing.Size(40, 21)
        Me.cmdEditLog.TabIndex = 89
        Me.cmdEditLog.Text = "Vlog"
        '
        'cmdSyncLog
        '
        Me.cmdSyncLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSyncLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSyncLog.Location = New System.Drawing.Point(303, 18)
        Me.cmdSyncLog.Name = "cmdSyncLog"
        Me.cmdSyncLog.Size = New System.Drawing.Size(40, 21)
        Me.cmdSyncLog.TabIndex = 90
        Me.cmdSyncLog.Text = "Slog"
        Me.cmdSyncLog.UseVisualStyleBackColor = True
        '
        'cmdSaveFile
        '
        Me.cmdSaveFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.lblGedNew.Location = New System.Drawing.Point(58, 64)
        Me.lblGedNew.Name = "lblGedNew"
        Me.lblGedNew.Size = New System.Drawing.Size(762, 16)
        Me.lblGedNew.TabIndex = 86
        Me.lblGedNew.Text = "Label1"
        Me.lblGedNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.grpChain.Location = New System.Drawing.Point(695, 4)
        Me.grpChain.Name = "grpChain"
        Me.grpChain.Size = New System.Drawing.Size(175, 52)
        Me.grpChain.TabIndex = 79
        Me.grpChain.TabStop = False
        Me.grpChain.Text = "verkette Texte"
        '
        'rdbChainAfter
        '
        Me.rdbChainAfter.AutoSize = True
        Me.rdbChainAfter.Checked = True
        Me.rdbChainAfter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbChainAfter.Location = New System.Drawing.Point(10, 14)
        Me.rdbChainAfter.Name = "rdbChainAfter"
        Me.rdbChainAfter.Size = New System.Drawing.Size(97, 17)
        Me.rdbChainAfter.TabIndex = 77
        Me.rdbChainAfter.TabStop = True
        Me.rdbChainAfter.Text = "nach ""zu"" Text"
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
        Me.lblChain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChain.Location = New System.Drawing.Point(93, 23)
        Me.lblChain.Name = "lblChain"
        Me.lblChain.Size = New System.Drawing.Size(40, 15)
        Me.lblChain.TabIndex = 75
        Me.lblChain.Text = "... mit"
        Me.lblChain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChain
        '
        Me.txtChain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChain.Location = New System.Drawing.Point(134, 21)
        Me.txtChain.Name = "txtChain"
        Me.txtChain.Size = New System.Drawing.Size(32, 20)
        Me.txtChain.TabIndex = 74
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
        Me.tssLabel.Size = New System.Drawing.Size(620, 17)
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
        Me.tssLabelB.Size = New System.Drawing.Size(620, 17)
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
        Me.tssLabIF.Size = New System.Drawing.Size(350, 17)
        Me.tssLabIF.Text = "in Datei - Anzahl Personen: xxx      Familien: yyy"
        Me.tssLabIF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdHilfe
        '
        Me.cmdHilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"), System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(13, 52)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 26)
        Me.cmdHilfe.TabIndex = 57
        Me.cmdHilfe.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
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
        Me.SplitContainer1.Size = New System.Drawing.Size(944, 567)
        Me.SplitContainer1.SplitterDistance = 327
        Me.SplitContainer1.TabIndex = 74
        '
        'pnlIndi
        '
        Me.pnlIndi.Controls.Add(Me.lblF2)
        Me.pnlIndi.Controls.Add(Me.lblF1)
        Me.pnlIndi.Controls.Add(Me.lblI1)
        Me.pnlIndi.Controls.Add(Me.lblI2)
        Me.pnlIndi.Controls.Add(Me.pnlIndiButton)
        Me.pnlIndi.Controls.Add(Me.lstIndi1)
        Me.pnlIndi.Controls.Add(Me.pnlIndi1)
        Me.pnlIndi.Controls.Add(Me.lblIndi2)
        Me.pnlIndi.Controls.Add(Me.lblIndi1)
        Me.pnlIndi.Controls.Add(Me.lblIndi)
        Me.pnlIndi.Controls.Add(Me.cmdNoDup)
        Me.pnlIndi.Controls.Add(Me.lstIndi2)
        Me.pnlIndi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlIndi.Location = New System.Drawing.Point(0, 0)
        Me.pnlIndi.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlIndi.Name = "pnlIndi"
        Me.pnlIndi.Size = New System.Drawing.Size(940, 323)
        Me.pnlIndi.TabIndex = 79
        '
        'lblF2
        '
        Me.lblF2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblF2.Location = New System.Drawing.Point(877, 309)
        Me.lblF2.Name = "lblF2"
        Me.lblF2.Size = New System.Drawing.Size(55, 13)
        Me.lblF2.TabIndex = 95
        Me.lblF2.Text = "Label4"
        Me.lblF2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblF1
        '
        Me.lblF1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblF1.AutoSize = True
        Me.lblF1.Location = New System.Drawing.Point(20, 309)
        Me.lblF1.Name = "lblF1"
        Me.lblF1.Size = New System.Drawing.Size(39, 13)
        Me.lblF1.TabIndex = 94
        Me.lblF1.Text = "Label3"
        '
        'lblI1
        '
        Me.lblI1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI1.AutoSize = True
        Me.lblI1.Location = New System.Drawing.Point(20, 296)
        Me.lblI1.Name = "lblI1"
        Me.lblI1.Size = New System.Drawing.Size(39, 13)
        Me.lblI1.TabIndex = 93
        Me.lblI1.Text = "Label2"
        '
        'lblI2
        '
        Me.lblI2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblI2.Location = New System.Drawing.Point(877, 296)
        Me.lblI2.Name = "lblI2"
        Me.lblI2.Size = New System.Drawing.Size(55, 15)
        Me.lblI2.TabIndex = 92
        Me.lblI2.Text = "Label1"
        Me.lblI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstIndi1
        '
        Me.lstIndi1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstIndi1.BackColor = System.Drawing.SystemColors.Window
        Me.lstIndi1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstIndi1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstIndi1.FormattingEnabled = True
        Me.lstIndi1.HorizontalScrollbar = True
        Me.lstIndi1.ItemHeight = 14
        Me.lstIndi1.Location = New System.Drawing.Point(13, 30)
        Me.lstIndi1.Margin = New System.Windows.Forms.Padding(1)
        Me.lstIndi1.Name = "lstIndi1"
        Me.lstIndi1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstIndi1.Size = New System.Drawing.Size(450, 256)
        Me.lstIndi1.TabIndex = 63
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
        Me.pnlIndi1.Location = New System.Drawing.Point(360, 7)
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
        Me.lblIndi2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndi2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIndi2.Location = New System.Drawing.Point(620, 9)
        Me.lblIndi2.Name = "lblIndi2"
        Me.lblIndi2.Size = New System.Drawing.Size(39, 13)
        Me.lblIndi2.TabIndex = 87
        Me.lblIndi2.Text = "ged-2"
        '
        'lblIndi1
        '
        Me.lblIndi1.AutoSize = True
        Me.lblIndi1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndi1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIndi1.Location = New System.Drawing.Point(180, 9)
        Me.lblIndi1.Name = "lblIndi1"
        Me.lblIndi1.Size = New System.Drawing.Size(39, 13)
        Me.lblIndi1.TabIndex = 83
        Me.lblIndi1.Text = "ged-1"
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
        'cmdNoDup
        '
        Me.cmdNoDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNoDup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNoDup.Location = New System.Drawing.Point(847, 7)
        Me.cmdNoDup.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdNoDup.Name = "cmdNoDup"
        Me.cmdNoDup.Size = New System.Drawing.Size(79, 20)
        Me.cmdNoDup.TabIndex = 59
        Me.cmdNoDup.Text = "NoDup: 9999"
        '
        'lstIndi2
        '
        Me.lstIndi2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstIndi2.BackColor = System.Drawing.SystemColors.Window
        Me.lstIndi2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstIndi2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstIndi2.FormattingEnabled = True
        Me.lstIndi2.HorizontalScrollbar = True
        Me.lstIndi2.ItemHeight = 14
        Me.lstIndi2.Location = New System.Drawing.Point(478, 30)
        Me.lstIndi2.Margin = New System.Windows.Forms.Padding(1)
        Me.lstIndi2.Name = "lstIndi2"
        Me.lstIndi2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstIndi2.Size = New System.Drawing.Size(450, 256)
        Me.lstIndi2.TabIndex = 61
        '
        'pnlFam
        '
        Me.pnlFam.Controls.Add(Me.lblFam2)
        Me.pnlFam.Controls.Add(Me.pnlFam2)
        Me.pnlFam.Controls.Add(Me.lblFam1)
        Me.pnlFam.Controls.Add(Me.pnlFam1)
        Me.pnlFam.Controls.Add(Me.lblFam)
        Me.pnlFam.Controls.Add(Me.lstFam1)
        Me.pnlFam.Controls.Add(Me.lstFam2)
        Me.pnlFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFam.Location = New System.Drawing.Point(0, 0)
        Me.pnlFam.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlFam.Name = "pnlFam"
        Me.pnlFam.Size = New System.Drawing.Size(940, 232)
        Me.pnlFam.TabIndex = 0
        '
        'lblFam2
        '
        Me.lblFam2.AutoSize = True
        Me.lblFam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFam2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFam2.Location = New System.Drawing.Point(620, 9)
        Me.lblFam2.Name = "lblFam2"
        Me.lblFam2.Size = New System.Drawing.Size(39, 13)
        Me.lblFam2.TabIndex = 88
        Me.lblFam2.Text = "ged-2"
        '
        'pnlFam2
        '
        Me.pnlFam2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFam2.Controls.Add(Me.cmbFam2)
        Me.pnlFam2.Controls.Add(Me.lblFam2Sel)
        Me.pnlFam2.Location = New System.Drawing.Point(774, 3)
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
        Me.lblFam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFam1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFam1.Location = New System.Drawing.Point(180, 9)
        Me.lblFam1.Name = "lblFam1"
        Me.lblFam1.Size = New System.Drawing.Size(39, 13)
        Me.lblFam1.TabIndex = 84
        Me.lblFam1.Text = "ged-1"
        '
        'pnlFam1
        '
        Me.pnlFam1.Controls.Add(Me.cmbFam1)
        Me.pnlFam1.Controls.Add(Me.lblFam1Sel)
        Me.pnlFam1.Location = New System.Drawing.Point(314, 4)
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
        'lstFam1
        '
        Me.lstFam1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFam1.BackColor = System.Drawing.SystemColors.Window
        Me.lstFam1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstFam1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFam1.FormattingEnabled = True
        Me.lstFam1.HorizontalScrollbar = True
        Me.lstFam1.ItemHeight = 14
        Me.lstFam1.Location = New System.Drawing.Point(13, 30)
        Me.lstFam1.Margin = New System.Windows.Forms.Padding(1)
        Me.lstFam1.Name = "lstFam1"
        Me.lstFam1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFam1.Size = New System.Drawing.Size(450, 200)
        Me.lstFam1.TabIndex = 79
        '
        'lstFam2
        '
        Me.lstFam2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFam2.BackColor = System.Drawing.SystemColors.Window
        Me.lstFam2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstFam2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFam2.FormattingEnabled = True
        Me.lstFam2.HorizontalScrollbar = True
        Me.lstFam2.ItemHeight = 14
        Me.lstFam2.Location = New System.Drawing.Point(478, 30)
        Me.lstFam2.Margin = New System.Windows.Forms.Padding(1)
        Me.lstFam2.Name = "lstFam2"
        Me.lstFam2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFam2.Size = New System.Drawing.Size(450, 200)
        Me.lstFam2.TabIndex = 78
        '
        'rdbBaseFam
        '
        Me.rdbBaseFam.AutoSize = True
        Me.rdbBaseFam.Location = New System.Drawing.Point(12, 34)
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
        Me.rdbBasePers.Location = New System.Drawing.Point(12, 16)
        Me.rdbBasePers.Name = "rdbBasePers"
        Me.rdbBasePers.Size = New System.Drawing.Size(58, 17)
        Me.rdbBasePers.TabIndex = 77
        Me.rdbBasePers.TabStop = True
        Me.rdbBasePers.Text = "Person"
        Me.rdbBasePers.UseVisualStyleBackColor = True
        '
        'pnlSyncAct
        '
        Me.pnlSyncAct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSyncAct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSyncAct.Controls.Add(Me.grpSyncEdi)
        Me.pnlSyncAct.Controls.Add(Me.grpSyncErs)
        Me.pnlSyncAct.Controls.Add(Me.grpSyncEdiRec)
        Me.pnlSyncAct.Controls.Add(Me.grpSyncACo)
        Me.pnlSyncAct.Controls.Add(Me.grpSyncKet)
        Me.pnlSyncAct.Controls.Add(Me.grpSyncLoe)
        Me.pnlSyncAct.Controls.Add(Me.grpBase)
        Me.pnlSyncAct.Controls.Add(Me.grpSyncCop)
        Me.pnlSyncAct.Controls.Add(Me.lblSyncActSym)
        Me.pnlSyncAct.Controls.Add(Me.lblSyncActCol1)
        Me.pnlSyncAct.Controls.Add(Me.lblSyncActCol2)
        Me.pnlSyncAct.Controls.Add(Me.lblSyncActCol4)
        Me.pnlSyncAct.Controls.Add(Me.lblSyncActCol)
        Me.pnlSyncAct.Controls.Add(Me.lblSyncActExp)
        Me.pnlSyncAct.Controls.Add(Me.lblSyncAct)
        Me.pnlSyncAct.Controls.Add(Me.lblSyncActCol6)
        Me.pnlSyncAct.Controls.Add(Me.lblSyncActCol0)
        Me.pnlSyncAct.Location = New System.Drawing.Point(942, 0)
        Me.pnlSyncAct.Name = "pnlSyncAct"
        Me.pnlSyncAct.Size = New System.Drawing.Size(102, 567)
        Me.pnlSyncAct.TabIndex = 94
        '
        'grpSyncEdi
        '
        Me.grpSyncEdi.Controls.Add(Me.cmdSyncEdi_2)
        Me.grpSyncEdi.Controls.Add(Me.cmdSyncEdi_1)
        Me.grpSyncEdi.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSyncEdi.Location = New System.Drawing.Point(6, 383)
        Me.grpSyncEdi.Name = "grpSyncEdi"
        Me.grpSyncEdi.Size = New System.Drawing.Size(86, 39)
        Me.grpSyncEdi.TabIndex = 94
        Me.grpSyncEdi.TabStop = False
        Me.grpSyncEdi.Text = "Edit Zeile"
        '
        'cmdSyncEdi_2
        '
        Me.cmdSyncEdi_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSyncEdi_2.BackgroundImage = CType(resources.GetObject("cmdSyncEdi_2.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncEdi_2.Location = New System.Drawing.Point(54, 16)
        Me.cmdSyncEdi_2.Name = "cmdSyncEdi_2"
        Me.cmdSyncEdi_2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncEdi_2.TabIndex = 7
        '
        'cmdSyncEdi_1
        '
        Me.cmdSyncEdi_1.BackgroundImage = CType(resources.GetObject("cmdSyncEdi_1.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncEdi_1.Location = New System.Drawing.Point(11, 16)
        Me.cmdSyncEdi_1.Name = "cmdSyncEdi_1"
        Me.cmdSyncEdi_1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncEdi_1.TabIndex = 8
        '
        'grpSyncErs
        '
        Me.grpSyncErs.Controls.Add(Me.cmdSyncErs1_2)
        Me.grpSyncErs.Controls.Add(Me.cmdSyncErs2_1)
        Me.grpSyncErs.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSyncErs.Location = New System.Drawing.Point(6, 272)
        Me.grpSyncErs.Name = "grpSyncErs"
        Me.grpSyncErs.Size = New System.Drawing.Size(86, 39)
        Me.grpSyncErs.TabIndex = 94
        Me.grpSyncErs.TabStop = False
        Me.grpSyncErs.Text = "Ersetze"
        '
        'cmdSyncErs1_2
        '
        Me.cmdSyncErs1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSyncErs1_2.BackgroundImage = CType(resources.GetObject("cmdSyncErs1_2.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncErs1_2.Location = New System.Drawing.Point(54, 16)
        Me.cmdSyncErs1_2.Name = "cmdSyncErs1_2"
        Me.cmdSyncErs1_2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncErs1_2.TabIndex = 7
        '
        'cmdSyncErs2_1
        '
        Me.cmdSyncErs2_1.BackgroundImage = CType(resources.GetObject("cmdSyncErs2_1.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncErs2_1.Location = New System.Drawing.Point(11, 16)
        Me.cmdSyncErs2_1.Name = "cmdSyncErs2_1"
        Me.cmdSyncErs2_1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncErs2_1.TabIndex = 8
        '
        'grpSyncEdiRec
        '
        Me.grpSyncEdiRec.Controls.Add(Me.cmdSyncEdiRec_2)
        Me.grpSyncEdiRec.Controls.Add(Me.cmdSyncEdiRec_1)
        Me.grpSyncEdiRec.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSyncEdiRec.Location = New System.Drawing.Point(6, 425)
        Me.grpSyncEdiRec.Name = "grpSyncEdiRec"
        Me.grpSyncEdiRec.Size = New System.Drawing.Size(86, 39)
        Me.grpSyncEdiRec.TabIndex = 93
        Me.grpSyncEdiRec.TabStop = False
        Me.grpSyncEdiRec.Text = "Edit Feld"
        '
        'cmdSyncEdiRec_2
        '
        Me.cmdSyncEdiRec_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSyncEdiRec_2.BackgroundImage = CType(resources.GetObject("cmdSyncEdiRec_2.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncEdiRec_2.Location = New System.Drawing.Point(54, 16)
        Me.cmdSyncEdiRec_2.Name = "cmdSyncEdiRec_2"
        Me.cmdSyncEdiRec_2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncEdiRec_2.TabIndex = 7
        '
        'cmdSyncEdiRec_1
        '
        Me.cmdSyncEdiRec_1.BackgroundImage = CType(resources.GetObject("cmdSyncEdiRec_1.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncEdiRec_1.Location = New System.Drawing.Point(11, 16)
        Me.cmdSyncEdiRec_1.Name = "cmdSyncEdiRec_1"
        Me.cmdSyncEdiRec_1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncEdiRec_1.TabIndex = 8
        '
        'grpSyncACo
        '
        Me.grpSyncACo.Controls.Add(Me.cmdSyncACo1_2)
        Me.grpSyncACo.Controls.Add(Me.lblSyncActCol7)
        Me.grpSyncACo.Controls.Add(Me.cmdSyncACo2_1)
        Me.grpSyncACo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSyncACo.Location = New System.Drawing.Point(6, 146)
        Me.grpSyncACo.Name = "grpSyncACo"
        Me.grpSyncACo.Size = New System.Drawing.Size(86, 39)
        Me.grpSyncACo.TabIndex = 94
        Me.grpSyncACo.TabStop = False
        Me.grpSyncACo.Text = "AutoCopy"
        '
        'cmdSyncACo1_2
        '
        Me.cmdSyncACo1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSyncACo1_2.BackgroundImage = CType(resources.GetObject("cmdSyncACo1_2.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncACo1_2.Location = New System.Drawing.Point(54, 16)
        Me.cmdSyncACo1_2.Name = "cmdSyncACo1_2"
        Me.cmdSyncACo1_2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncACo1_2.TabIndex = 7
        '
        'lblSyncActCol7
        '
        Me.lblSyncActCol7.BackColor = System.Drawing.Color.DarkViolet
        Me.lblSyncActCol7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol7.ForeColor = System.Drawing.Color.DarkRed
        Me.lblSyncActCol7.Location = New System.Drawing.Point(36, 19)
        Me.lblSyncActCol7.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol7.Name = "lblSyncActCol7"
        Me.lblSyncActCol7.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol7.TabIndex = 0
        '
        'cmdSyncACo2_1
        '
        Me.cmdSyncACo2_1.BackgroundImage = CType(resources.GetObject("cmdSyncACo2_1.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncACo2_1.Location = New System.Drawing.Point(11, 16)
        Me.cmdSyncACo2_1.Name = "cmdSyncACo2_1"
        Me.cmdSyncACo2_1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncACo2_1.TabIndex = 8
        '
        'grpSyncKet
        '
        Me.grpSyncKet.Controls.Add(Me.lblSyncKetExp)
        Me.grpSyncKet.Controls.Add(Me.cmdSyncKet2_1)
        Me.grpSyncKet.Controls.Add(Me.cmdSyncKet1_2)
        Me.grpSyncKet.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSyncKet.Location = New System.Drawing.Point(6, 314)
        Me.grpSyncKet.Name = "grpSyncKet"
        Me.grpSyncKet.Size = New System.Drawing.Size(86, 66)
        Me.grpSyncKet.TabIndex = 94
        Me.grpSyncKet.TabStop = False
        Me.grpSyncKet.Text = "Verkette"
        '
        'lblSyncKetExp
        '
        Me.lblSyncKetExp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSyncKetExp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSyncKetExp.Location = New System.Drawing.Point(1, 34)
        Me.lblSyncKetExp.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncKetExp.Name = "lblSyncKetExp"
        Me.lblSyncKetExp.Size = New System.Drawing.Size(84, 27)
        Me.lblSyncKetExp.TabIndex = 9
        Me.lblSyncKetExp.Text = "entspr Definition" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unten"
        Me.lblSyncKetExp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdSyncKet2_1
        '
        Me.cmdSyncKet2_1.BackgroundImage = CType(resources.GetObject("cmdSyncKet2_1.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncKet2_1.Location = New System.Drawing.Point(11, 16)
        Me.cmdSyncKet2_1.Name = "cmdSyncKet2_1"
        Me.cmdSyncKet2_1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncKet2_1.TabIndex = 8
        '
        'cmdSyncKet1_2
        '
        Me.cmdSyncKet1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSyncKet1_2.BackgroundImage = CType(resources.GetObject("cmdSyncKet1_2.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncKet1_2.Location = New System.Drawing.Point(54, 16)
        Me.cmdSyncKet1_2.Name = "cmdSyncKet1_2"
        Me.cmdSyncKet1_2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncKet1_2.TabIndex = 7
        '
        'grpSyncLoe
        '
        Me.grpSyncLoe.Controls.Add(Me.cmdSyncLoe2)
        Me.grpSyncLoe.Controls.Add(Me.cmdSyncLoe1)
        Me.grpSyncLoe.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSyncLoe.Location = New System.Drawing.Point(6, 230)
        Me.grpSyncLoe.Name = "grpSyncLoe"
        Me.grpSyncLoe.Size = New System.Drawing.Size(86, 39)
        Me.grpSyncLoe.TabIndex = 94
        Me.grpSyncLoe.TabStop = False
        Me.grpSyncLoe.Text = "Lösche"
        '
        'cmdSyncLoe2
        '
        Me.cmdSyncLoe2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSyncLoe2.BackgroundImage = CType(resources.GetObject("cmdSyncLoe2.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncLoe2.Location = New System.Drawing.Point(54, 16)
        Me.cmdSyncLoe2.Name = "cmdSyncLoe2"
        Me.cmdSyncLoe2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncLoe2.TabIndex = 7
        '
        'cmdSyncLoe1
        '
        Me.cmdSyncLoe1.BackgroundImage = CType(resources.GetObject("cmdSyncLoe1.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncLoe1.Location = New System.Drawing.Point(11, 16)
        Me.cmdSyncLoe1.Name = "cmdSyncLoe1"
        Me.cmdSyncLoe1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncLoe1.TabIndex = 8
        '
        'grpBase
        '
        Me.grpBase.Controls.Add(Me.rdbBaseFam)
        Me.grpBase.Controls.Add(Me.rdbBasePers)
        Me.grpBase.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBase.Location = New System.Drawing.Point(6, 28)
        Me.grpBase.Name = "grpBase"
        Me.grpBase.Size = New System.Drawing.Size(86, 58)
        Me.grpBase.TabIndex = 96
        Me.grpBase.TabStop = False
        Me.grpBase.Text = "Verarbeite"
        '
        'grpSyncCop
        '
        Me.grpSyncCop.Controls.Add(Me.cmdSyncCop1_2)
        Me.grpSyncCop.Controls.Add(Me.cmdSyncCop2_1)
        Me.grpSyncCop.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSyncCop.Location = New System.Drawing.Point(6, 188)
        Me.grpSyncCop.Name = "grpSyncCop"
        Me.grpSyncCop.Size = New System.Drawing.Size(86, 39)
        Me.grpSyncCop.TabIndex = 92
        Me.grpSyncCop.TabStop = False
        Me.grpSyncCop.Text = "Kopier"
        '
        'cmdSyncCop1_2
        '
        Me.cmdSyncCop1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSyncCop1_2.BackgroundImage = CType(resources.GetObject("cmdSyncCop1_2.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncCop1_2.Location = New System.Drawing.Point(54, 16)
        Me.cmdSyncCop1_2.Name = "cmdSyncCop1_2"
        Me.cmdSyncCop1_2.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncCop1_2.TabIndex = 7
        '
        'cmdSyncCop2_1
        '
        Me.cmdSyncCop2_1.BackgroundImage = CType(resources.GetObject("cmdSyncCop2_1.BackgroundImage"), System.Drawing.Image)
        Me.cmdSyncCop2_1.Location = New System.Drawing.Point(11, 16)
        Me.cmdSyncCop2_1.Name = "cmdSyncCop2_1"
        Me.cmdSyncCop2_1.Size = New System.Drawing.Size(20, 16)
        Me.cmdSyncCop2_1.TabIndex = 8
        '
        'lblSyncActSym
        '
        Me.lblSyncActSym.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActSym.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSyncActSym.Location = New System.Drawing.Point(4, 473)
        Me.lblSyncActSym.Name = "lblSyncActSym"
        Me.lblSyncActSym.Size = New System.Drawing.Size(80, 16)
        Me.lblSyncActSym.TabIndex = 9
        Me.lblSyncActSym.Text = "Farben"
        Me.lblSyncActSym.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSyncActCol1
        '
        Me.lblSyncActCol1.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.lblSyncActCol1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol1.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblSyncActCol1.Location = New System.Drawing.Point(6, 491)
        Me.lblSyncActCol1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol1.Name = "lblSyncActCol1"
        Me.lblSyncActCol1.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol1.TabIndex = 98
        '
        'lblSyncActCol2
        '
        Me.lblSyncActCol2.BackColor = System.Drawing.Color.Salmon
        Me.lblSyncActCol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol2.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblSyncActCol2.Location = New System.Drawing.Point(6, 504)
        Me.lblSyncActCol2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol2.Name = "lblSyncActCol2"
        Me.lblSyncActCol2.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol2.TabIndex = 99
        '
        'lblSyncActCol4
        '
        Me.lblSyncActCol4.BackColor = System.Drawing.Color.Magenta
        Me.lblSyncActCol4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol4.ForeColor = System.Drawing.Color.Magenta
        Me.lblSyncActCol4.Location = New System.Drawing.Point(6, 517)
        Me.lblSyncActCol4.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol4.Name = "lblSyncActCol4"
        Me.lblSyncActCol4.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol4.TabIndex = 100
        '
        'lblSyncActCol
        '
        Me.lblSyncActCol.AutoSize = True
        Me.lblSyncActCol.Location = New System.Drawing.Point(22, 490)
        Me.lblSyncActCol.Name = "lblSyncActCol"
        Me.lblSyncActCol.Size = New System.Drawing.Size(73, 65)
        Me.lblSyncActCol.TabIndex = 97
        Me.lblSyncActCol.Text = "Zeile gleich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tag gleich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Zeile fehlt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Zeile blockiert" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nicht getestet"
        '
        'lblSyncActExp
        '
        Me.lblSyncActExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActExp.Location = New System.Drawing.Point(1, 103)
        Me.lblSyncActExp.Name = "lblSyncActExp"
        Me.lblSyncActExp.Size = New System.Drawing.Size(96, 42)
        Me.lblSyncActExp.TabIndex = 96
        Me.lblSyncActExp.Text = "Die markierten Zeilen in ged1/2 ..."
        Me.lblSyncActExp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSyncAct
        '
        Me.lblSyncAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncAct.Location = New System.Drawing.Point(1, 8)
        Me.lblSyncAct.Name = "lblSyncAct"
        Me.lblSyncAct.Size = New System.Drawing.Size(90, 16)
        Me.lblSyncAct.TabIndex = 81
        Me.lblSyncAct.Text = "Aktionen"
        Me.lblSyncAct.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSyncActCol6
        '
        Me.lblSyncActCol6.BackColor = System.Drawing.Color.Gray
        Me.lblSyncActCol6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol6.ForeColor = System.Drawing.Color.Silver
        Me.lblSyncActCol6.Location = New System.Drawing.Point(6, 530)
        Me.lblSyncActCol6.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol6.Name = "lblSyncActCol6"
        Me.lblSyncActCol6.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol6.TabIndex = 101
        '
        'lblSyncActCol0
        '
        Me.lblSyncActCol0.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.lblSyncActCol0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSyncActCol0.Location = New System.Drawing.Point(6, 543)
        Me.lblSyncActCol0.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol0.Name = "lblSyncActCol0"
        Me.lblSyncActCol0.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol0.TabIndex = 102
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
        Me.lblFontVal.TabIndex = 96
        Me.lblFontVal.Text = "8"
        '
        'frmSync
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1044, 680)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.pnlSyncAct)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1060, 690)
        Me.Name = "frmSync"
        Me.ShowInTaskbar = False
        Me.Text = "Gedcom Sync"
        Me.pnlIndiButton.ResumeLayout(False)
        Me.pnlIndiButton.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        Me.grpShow.ResumeLayout(False)
        Me.grpEdit.ResumeLayout(False)
        Me.grpChain.ResumeLayout(False)
        Me.grpChain.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlIndi.ResumeLayout(False)
        Me.pnlIndi.PerformLayout()
        Me.pnlIndi1.ResumeLayout(False)
        Me.pnlFam.ResumeLayout(False)
        Me.pnlFam.PerformLayout()
        Me.pnlFam2.ResumeLayout(False)
        Me.pnlFam1.ResumeLayout(False)
        Me.pnlSyncAct.ResumeLayout(False)
        Me.pnlSyncAct.PerformLayout()
        Me.grpSyncEdi.ResumeLayout(False)
        Me.grpSyncErs.ResumeLayout(False)
        Me.grpSyncEdiRec.ResumeLayout(False)
        Me.grpSyncACo.ResumeLayout(False)
        Me.grpSyncKet.ResumeLayout(False)
        Me.grpSyncLoe.ResumeLayout(False)
        Me.grpBase.ResumeLayout(False)
        Me.grpBase.PerformLayout()
        Me.grpSyncCop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
