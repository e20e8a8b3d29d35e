Partial Class GedDup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedDup))
        Me.tabBase = New System.Windows.Forms.TabControl()
        Me.tabOptBase = New System.Windows.Forms.TabPage()
        Me.grpOutOption = New System.Windows.Forms.GroupBox()
        Me.lblOutPlac = New System.Windows.Forms.Label()
        Me.nudOutPlac = New System.Windows.Forms.NumericUpDown()
        Me.chkHtmlLog = New System.Windows.Forms.CheckBox()
        Me.cmdEditDef = New System.Windows.Forms.Button()
        Me.chkOutAddData = New System.Windows.Forms.CheckBox()
        Me.cmdDelDef = New System.Windows.Forms.Button()
        Me.chkMultTagList = New System.Windows.Forms.CheckBox()
        Me.chkDateListTxt = New System.Windows.Forms.CheckBox()
        Me.pnlChangeDate = New System.Windows.Forms.Panel()
        Me.txtChangeDate = New System.Windows.Forms.TextBox()
        Me.lblChangeDate = New System.Windows.Forms.Label()
        Me.chkChangeDate = New System.Windows.Forms.CheckBox()
        Me.pnlOptOut = New System.Windows.Forms.Panel()
        Me.chkPlacOut = New System.Windows.Forms.CheckBox()
        Me.lblOptAus = New System.Windows.Forms.Label()
        Me.chkBirtOut = New System.Windows.Forms.CheckBox()
        Me.chkDeatOut = New System.Windows.Forms.CheckBox()
        Me.grpIdOpt = New System.Windows.Forms.GroupBox()
        Me.pnlIdOpt = New System.Windows.Forms.Panel()
        Me.lblIdOpt = New System.Windows.Forms.Label()
        Me.lblIdOpt1 = New System.Windows.Forms.Label()
        Me.lblIdOpt0 = New System.Windows.Forms.Label()
        Me.txtIdOpt = New System.Windows.Forms.TextBox()
        Me.chkIdOpt = New System.Windows.Forms.CheckBox()
        Me.grpReadOption = New System.Windows.Forms.GroupBox()
        Me.chkEli_Date = New System.Windows.Forms.CheckBox()
        Me.lblOptPlac = New System.Windows.Forms.Label()
        Me.nudOptPlac = New System.Windows.Forms.NumericUpDown()
        Me.lblOthrOpts = New System.Windows.Forms.Label()
        Me.lblVnMod = New System.Windows.Forms.Label()
        Me.chkVnDelNbr = New System.Windows.Forms.CheckBox()
        Me.chkVnRepRom = New System.Windows.Forms.CheckBox()
        Me.grpSkipName = New System.Windows.Forms.GroupBox()
        Me.lblSkipName2 = New System.Windows.Forms.Label()
        Me.lblSkipName1 = New System.Windows.Forms.Label()
        Me.cmdAddSkipName = New System.Windows.Forms.Button()
        Me.cmdDelSelSkipName = New System.Windows.Forms.Button()
        Me.cmdDelAllSkipName = New System.Windows.Forms.Button()
        Me.txtSkipName = New System.Windows.Forms.TextBox()
        Me.lstSkipName = New System.Windows.Forms.ListBox()
        Me.txtEli_On = New System.Windows.Forms.TextBox()
        Me.chkEli_On = New System.Windows.Forms.CheckBox()
        Me.txtEli_Nn = New System.Windows.Forms.TextBox()
        Me.chkEli_Nn = New System.Windows.Forms.CheckBox()
        Me.lblEliSpChar = New System.Windows.Forms.Label()
        Me.txtEli_Vn = New System.Windows.Forms.TextBox()
        Me.chkEli_Vn = New System.Windows.Forms.CheckBox()
        Me.grpCheck = New System.Windows.Forms.GroupBox()
        Me.chkUidOnly = New System.Windows.Forms.CheckBox()
        Me.rdbComp2Ged = New System.Windows.Forms.RadioButton()
        Me.rdbComp1Ged = New System.Windows.Forms.RadioButton()
        Me.tabFile = New System.Windows.Forms.TabPage()
        Me.pnlFile = New System.Windows.Forms.Panel()
        Me.grpNoDupDatei = New System.Windows.Forms.GroupBox()
        Me.cmdNoDupShow = New System.Windows.Forms.Button()
        Me.cmdClearNoDup = New System.Windows.Forms.Button()
        Me.cmdNoDupSpeicher = New System.Windows.Forms.Button()
        Me.cmdInitNoDup = New System.Windows.Forms.Button()
        Me.cmdNoDupLade = New System.Windows.Forms.Button()
        Me.txtNoDupDatei = New System.Windows.Forms.TextBox()
        Me.lblNoDupInFile = New System.Windows.Forms.Label()
        Me.grpDataOut = New System.Windows.Forms.GroupBox()
        Me.pnlDelList = New System.Windows.Forms.Panel()
        Me.cmdDelData = New System.Windows.Forms.Button()
        Me.cmdDelRec = New System.Windows.Forms.Button()
        Me.lblDelList = New System.Windows.Forms.Label()
        Me.lblDataOut = New System.Windows.Forms.Label()
        Me.lstDataOut = New System.Windows.Forms.ListBox()
        Me.grpFileKey = New System.Windows.Forms.GroupBox()
        Me.rdbFileKey2 = New System.Windows.Forms.RadioButton()
        Me.rdbFileKey1 = New System.Windows.Forms.RadioButton()
        Me.lblFileExpl = New System.Windows.Forms.Label()
        Me.tabOptDupl = New System.Windows.Forms.TabPage()
        Me.grpSkipDup = New System.Windows.Forms.GroupBox()
        Me.lblSkipDup2 = New System.Windows.Forms.Label()
        Me.lblSkipDup1 = New System.Windows.Forms.Label()
        Me.cmdAddSkipDup = New System.Windows.Forms.Button()
        Me.cmdDelSelSkipDup = New System.Windows.Forms.Button()
        Me.cmdDelAllSkipDup = New System.Windows.Forms.Button()
        Me.txtSkipDup = New System.Windows.Forms.TextBox()
        Me.lstSkipDup = New System.Windows.Forms.ListBox()
        Me.grpDupOptAus = New System.Windows.Forms.GroupBox()
        Me.lblListOut = New System.Windows.Forms.Label()
        Me.nudListOut = New System.Windows.Forms.NumericUpDown()
        Me.grpDupOptGeneral = New System.Windows.Forms.GroupBox()
        Me.lblMinDatExpl = New System.Windows.Forms.Label()
        Me.lblMinDat = New System.Windows.Forms.Label()
        Me.nudMinDat = New System.Windows.Forms.NumericUpDown()
        Me.chkDupSex = New System.Windows.Forms.CheckBox()
        Me.lblFormComp = New System.Windows.Forms.Label()
        Me.cmbFormComp = New System.Windows.Forms.ComboBox()
        Me.grpDupOption = New System.Windows.Forms.GroupBox()
        Me.pnlDupVnam = New System.Windows.Forms.Panel()
        Me.rdbDupVnAllBel = New System.Windows.Forms.RadioButton()
        Me.rdbDupVnAllEx = New System.Windows.Forms.RadioButton()
        Me.rdbDupVn1 = New System.Windows.Forms.RadioButton()
        Me.rdbDupVn2 = New System.Windows.Forms.RadioButton()
        Me.lblMultVnam = New System.Windows.Forms.Label()
        Me.pnlDupDate = New System.Windows.Forms.Panel()
        Me.lblDupDateTyp = New System.Windows.Forms.Label()
        Me.lblDupDateComp = New System.Windows.Forms.Label()
        Me.lblDupDate = New System.Windows.Forms.Label()
        Me.nudDupDate = New System.Windows.Forms.NumericUpDown()
        Me.chkDupDateExakt = New System.Windows.Forms.CheckBox()
        Me.chkDup0Date = New System.Windows.Forms.CheckBox()
        Me.lblDupDate1 = New System.Windows.Forms.Label()
        Me.cmbDupDateComp = New System.Windows.Forms.ComboBox()
        Me.cmbDupDateTyp = New System.Windows.Forms.ComboBox()
        Me.chkMul1Nnam = New System.Windows.Forms.CheckBox()
        Me.pnlDupOnam = New System.Windows.Forms.Panel()
        Me.lblDupOnamSep = New System.Windows.Forms.Label()
        Me.txtDupOnamSep = New System.Windows.Forms.TextBox()
        Me.pnlDupNnam = New System.Windows.Forms.Panel()
        Me.lblDupNnamSep = New System.Windows.Forms.Label()
        Me.txtDupNnamSep = New System.Windows.Forms.TextBox()
        Me.lblDupExpl = New System.Windows.Forms.Label()
        Me.chkDupNnam = New System.Windows.Forms.CheckBox()
        Me.chkDupDate = New System.Windows.Forms.CheckBox()
        Me.chkDupVnam = New System.Windows.Forms.CheckBox()
        Me.chkMul1Onam = New System.Windows.Forms.CheckBox()
        Me.chkDupOnam = New System.Windows.Forms.CheckBox()
        Me.tabResult = New System.Windows.Forms.TabPage()
        Me.lstOut = New System.Windows.Forms.ListBox()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.tabDupl = New System.Windows.Forms.TabPage()
        Me.cmdNoDup = New System.Windows.Forms.Button()
        Me.txtGed2 = New System.Windows.Forms.TextBox()
        Me.txtGed1 = New System.Windows.Forms.TextBox()
        Me.pnlBaseDup = New System.Windows.Forms.Panel()
        Me.lblFontVal = New System.Windows.Forms.Label()
        Me.cmdCopyDup = New System.Windows.Forms.Button()
        Me.cmdBrowseDup = New System.Windows.Forms.Button()
        Me.cmdSub2 = New System.Windows.Forms.Button()
        Me.cmdDecDup = New System.Windows.Forms.Button()
        Me.cmdIncDup = New System.Windows.Forms.Button()
        Me.cmdCopyAllDup = New System.Windows.Forms.Button()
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
        Me.lstGed2 = New System.Windows.Forms.ListBox()
        Me.pnlGed1 = New System.Windows.Forms.Panel()
        Me.cmdChilB = New System.Windows.Forms.Button()
        Me.cmdHWB = New System.Windows.Forms.Button()
        Me.cmdChil = New System.Windows.Forms.Button()
        Me.cmdFamsB = New System.Windows.Forms.Button()
        Me.cmdFamcB = New System.Windows.Forms.Button()
        Me.cmdHW = New System.Windows.Forms.Button()
        Me.cmdFams = New System.Windows.Forms.Button()
        Me.cmdFamc = New System.Windows.Forms.Button()
        Me.lstGed1 = New System.Windows.Forms.ListBox()
        Me.grpGdsdDatei = New System.Windows.Forms.GroupBox()
        Me.cmbGdsdDatei = New System.Windows.Forms.ComboBox()
        Me.cmdGdsdSpeicher = New System.Windows.Forms.Button()
        Me.cmdInitGdsd = New System.Windows.Forms.Button()
        Me.cmdGdsdLade = New System.Windows.Forms.Button()
        Me.cmdMerge = New System.Windows.Forms.Button()
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpGedDatei = New System.Windows.Forms.GroupBox()
        Me.cmdEditHead = New System.Windows.Forms.Button()
        Me.cmdFlipGed = New System.Windows.Forms.Button()
        Me.lblGed1 = New System.Windows.Forms.Label()
        Me.pnl2Ged = New System.Windows.Forms.Panel()
        Me.cmdEditHead2 = New System.Windows.Forms.Button()
        Me.lblGed2 = New System.Windows.Forms.Label()
        Me.cmdClear2Ged = New System.Windows.Forms.Button()
        Me.cmdGed2Lade = New System.Windows.Forms.Button()
        Me.txtGed2Datei = New System.Windows.Forms.TextBox()
        Me.cmdEdit2Ged = New System.Windows.Forms.Button()
        Me.cmdGedLade = New System.Windows.Forms.Button()
        Me.txtGedDatei = New System.Windows.Forms.TextBox()
        Me.cmdEditGed = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.cmdDelLog = New System.Windows.Forms.Button()
        Me.cmdEditLog = New System.Windows.Forms.Button()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.tabBase.SuspendLayout
        Me.tabOptBase.SuspendLayout
        Me.grpOutOption.SuspendLayout
        CType(Me.nudOutPlac,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlChangeDate.SuspendLayout
        Me.pnlOptOut.SuspendLayout
        Me.grpIdOpt.SuspendLayout
        Me.pnlIdOpt.SuspendLayout
        Me.grpReadOption.SuspendLayout
        CType(Me.nudOptPlac,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpSkipName.SuspendLayout
        Me.grpCheck.SuspendLayout
        Me.tabFile.SuspendLayout
        Me.pnlFile.SuspendLayout
        Me.grpNoDupDatei.SuspendLayout
        Me.grpDataOut.SuspendLayout
        Me.pnlDelList.SuspendLayout
        Me.grpFileKey.SuspendLayout
        Me.tabOptDupl.SuspendLayout
        Me.grpSkipDup.SuspendLayout
        Me.grpDupOptAus.SuspendLayout
        CType(Me.nudListOut,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpDupOptGeneral.SuspendLayout
        CType(Me.nudMinDat,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpDupOption.SuspendLayout
        Me.pnlDupVnam.SuspendLayout
        Me.pnlDupDate.SuspendLayout
        CType(Me.nudDupDate,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlDupOnam.SuspendLayout
        Me.pnlDupNnam.SuspendLayout
        Me.tabResult.SuspendLayout
        Me.tabDupl.SuspendLayout
        Me.pnlBaseDup.SuspendLayout
        Me.pnlGed1.SuspendLayout
        Me.grpGdsdDatei.SuspendLayout
        Me.StatusStrip1.SuspendLayout
        Me.grpGedDatei.SuspendLayout
        Me.pnl2Ged.SuspendLayout
        Me.SuspendLayout
        '
        'tabBase
        '
        Me.tabBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.tabBase.Controls.Add(Me.tabOptBase)
        Me.tabBase.Controls.Add(Me.tabFile)
        Me.tabBase.Controls.Add(Me.tabOptDupl)
        Me.tabBase.Controls.Add(Me.tabResult)
        Me.tabBase.Controls.Add(Me.tabDupl)
        Me.tabBase.Location = New System.Drawing.Point(13, 97)
        Me.tabBase.Name = "tabBase"
        Me.tabBase.SelectedIndex = 0
        Me.tabBase.ShowToolTips = true
        Me.tabBase.Size = New System.Drawing.Size(748, 403)
        Me.tabBase.TabIndex = 1
        '
        'tabOptBase
        '
        Me.tabOptBase.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptBase.Controls.Add(Me.grpOutOption)
        Me.tabOptBase.Controls.Add(Me.grpIdOpt)
        Me.tabOptBase.Controls.Add(Me.grpReadOption)
        Me.tabOptBase.Controls.Add(Me.grpCheck)
        Me.tabOptBase.Location = New System.Drawing.Point(4, 22)
        Me.tabOptBase.Name = "tabOptBase"
        Me.tabOptBase.Size = New System.Drawing.Size(740, 377)
        Me.tabOptBase.TabIndex = 4
        Me.tabOptBase.Text = "Basis Optionen"
        '
        'grpOutOption
        '
        Me.grpOutOption.Controls.Add(Me.lblOutPlac)
        Me.grpOutOption.Controls.Add(Me.nudOutPlac)
        Me.grpOutOption.Controls.Add(Me.chkHtmlLog)
        Me.grpOutOption.Controls.Add(Me.cmdEditDef)
        Me.grpOutOption.Controls.Add(Me.chkOutAddData)
        Me.grpOutOption.Controls.Add(Me.cmdDelDef)
        Me.grpOutOption.Controls.Add(Me.chkMultTagList)
        Me.grpOutOption.Controls.Add(Me.chkDateListTxt)
        Me.grpOutOption.Controls.Add(Me.pnlChangeDate)
        Me.grpOutOption.Controls.Add(Me.chkChangeDate)
        Me.grpOutOption.Controls.Add(Me.pnlOptOut)
        Me.grpOutOption.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOutOption.Location = New System.Drawing.Point(12, 225)
        Me.grpOutOption.Name = "grpOutOption"
        Me.grpOutOption.Size = New System.Drawing.Size(716, 142)
        Me.grpOutOption.TabIndex = 30
        Me.grpOutOption.TabStop = false
        Me.grpOutOption.Text = "Ausgabe Optionen"
        '
        'lblOutPlac
        '
        Me.lblOutPlac.AutoSize = true
        Me.lblOutPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutPlac.Location = New System.Drawing.Point(558, 84)
        Me.lblOutPlac.Name = "lblOutPlac"
        Me.lblOutPlac.Size = New System.Drawing.Size(120, 13)
        Me.lblOutPlac.TabIndex = 113
        Me.lblOutPlac.Text = "Ausgabelänge für PLAC"
        '
        'nudOutPlac
        '
        Me.nudOutPlac.Location = New System.Drawing.Point(520, 82)
        Me.nudOutPlac.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudOutPlac.Name = "nudOutPlac"
        Me.nudOutPlac.Size = New System.Drawing.Size(36, 20)
        Me.nudOutPlac.TabIndex = 112
        Me.nudOutPlac.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudOutPlac.Value = New Decimal(New Integer() {17, 0, 0, 0})
        '
        'chkHtmlLog
        '
        Me.chkHtmlLog.AutoSize = true
        Me.chkHtmlLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHtmlLog.Location = New System.Drawing.Point(6, 117)
        Me.chkHtmlLog.Name = "chkHtmlLog"
        Me.chkHtmlLog.Size = New System.Drawing.Size(143, 17)
        Me.chkHtmlLog.TabIndex = 111
        Me.chkHtmlLog.Text = "html-Liste für Dupli-Paare"
        Me.chkHtmlLog.UseVisualStyleBackColor = true
        '
        'cmdEditDef
        '
        Me.cmdEditDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdEditDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdEditDef.Location = New System.Drawing.Point(585, 112)
        Me.cmdEditDef.Name = "cmdEditDef"
        Me.cmdEditDef.Size = New System.Drawing.Size(56, 23)
        Me.cmdEditDef.TabIndex = 79
        Me.cmdEditDef.Text = "Edit Def"
        Me.cmdEditDef.UseVisualStyleBackColor = true
        '
        'chkOutAddData
        '
        Me.chkOutAddData.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOutAddData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOutAddData.Location = New System.Drawing.Point(520, 18)
        Me.chkOutAddData.Name = "chkOutAddData"
        Me.chkOutAddData.Size = New System.Drawing.Size(190, 58)
        Me.chkOutAddData.TabIndex = 110
        Me.chkOutAddData.Text = "Ausgabe der Zusatzdaten ""EG"", ""PK"", ""P"", ""K"" in ""Duplikat Liste""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- nur bei Kopieren der 2 gezeigten Datensätze"
        Me.chkOutAddData.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOutAddData.UseVisualStyleBackColor = true
        '
        'cmdDelDef
        '
        Me.cmdDelDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdDelDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdDelDef.Location = New System.Drawing.Point(645, 112)
        Me.cmdDelDef.Name = "cmdDelDef"
        Me.cmdDelDef.Size = New System.Drawing.Size(65, 23)
        Me.cmdDelDef.TabIndex = 78
        Me.cmdDelDef.Text = "Lösch Def"
        Me.cmdDelDef.UseVisualStyleBackColor = true
        '
        'chkMultTagList
        '
        Me.chkMultTagList.AutoSize = true
        Me.chkMultTagList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultTagList.Location = New System.Drawing.Point(6, 97)
        Me.chkMultTagList.Name = "chkMultTagList"
        Me.chkMultTagList.Size = New System.Drawing.Size(185, 17)
        Me.chkMultTagList.TabIndex = 109
        Me.chkMultTagList.Text = "liste übergangene Mehrfach-Tags"
        Me.chkMultTagList.UseVisualStyleBackColor = true
        '
        'chkDateListTxt
        '
        Me.chkDateListTxt.AutoSize = true
        Me.chkDateListTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateListTxt.Location = New System.Drawing.Point(6, 80)
        Me.chkDateListTxt.Name = "chkDateListTxt"
        Me.chkDateListTxt.Size = New System.Drawing.Size(113, 17)
        Me.chkDateListTxt.TabIndex = 32
        Me.chkDateListTxt.Text = "liste DATE Freitext"
        Me.chkDateListTxt.UseVisualStyleBackColor = true
        '
        'pnlChangeDate
        '
        Me.pnlChangeDate.Controls.Add(Me.txtChangeDate)
        Me.pnlChangeDate.Controls.Add(Me.lblChangeDate)
        Me.pnlChangeDate.Enabled = false
        Me.pnlChangeDate.Location = New System.Drawing.Point(26, 34)
        Me.pnlChangeDate.Name = "pnlChangeDate"
        Me.pnlChangeDate.Size = New System.Drawing.Size(200, 39)
        Me.pnlChangeDate.TabIndex = 9
        '
        'txtChangeDate
        '
        Me.txtChangeDate.Location = New System.Drawing.Point(3, 16)
        Me.txtChangeDate.Name = "txtChangeDate"
        Me.txtChangeDate.Size = New System.Drawing.Size(190, 20)
        Me.txtChangeDate.TabIndex = 7
        Me.txtChangeDate.Text = "CHAN"
        '
        'lblChangeDate
        '
        Me.lblChangeDate.AutoSize = true
        Me.lblChangeDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChangeDate.Location = New System.Drawing.Point(1, 1)
        Me.lblChangeDate.Name = "lblChangeDate"
        Me.lblChangeDate.Size = New System.Drawing.Size(190, 13)
        Me.lblChangeDate.TabIndex = 8
        Me.lblChangeDate.Text = "Tagnamen - mehrere durch "";"" trennen"
        Me.lblChangeDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkChangeDate
        '
        Me.chkChangeDate.AutoSize = true
        Me.chkChangeDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChangeDate.Location = New System.Drawing.Point(8, 18)
        Me.chkChangeDate.Name = "chkChangeDate"
        Me.chkChangeDate.Size = New System.Drawing.Size(228, 17)
        Me.chkChangeDate.TabIndex = 6
        Me.chkChangeDate.Text = "Änderungs/Erstellungsdatum unterdrücken"
        Me.chkChangeDate.UseVisualStyleBackColor = true
        '
        'pnlOptOut
        '
        Me.pnlOptOut.Controls.Add(Me.chkPlacOut)
        Me.pnlOptOut.Controls.Add(Me.lblOptAus)
        Me.pnlOptOut.Controls.Add(Me.chkBirtOut)
        Me.pnlOptOut.Controls.Add(Me.chkDeatOut)
        Me.pnlOptOut.Location = New System.Drawing.Point(246, 11)
        Me.pnlOptOut.Name = "pnlOptOut"
        Me.pnlOptOut.Size = New System.Drawing.Size(258, 108)
        Me.pnlOptOut.TabIndex = 108
        '
        'chkPlacOut
        '
        Me.chkPlacOut.AutoSize = true
        Me.chkPlacOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPlacOut.Location = New System.Drawing.Point(134, 70)
        Me.chkPlacOut.Name = "chkPlacOut"
        Me.chkPlacOut.Size = New System.Drawing.Size(87, 17)
        Me.chkPlacOut.TabIndex = 107
        Me.chkPlacOut.Text = "Ortsangaben"
        Me.chkPlacOut.UseVisualStyleBackColor = true
        '
        'lblOptAus
        '
        Me.lblOptAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptAus.Location = New System.Drawing.Point(5, 1)
        Me.lblOptAus.Name = "lblOptAus"
        Me.lblOptAus.Size = New System.Drawing.Size(249, 68)
        Me.lblOptAus.TabIndex = 106
        Me.lblOptAus.Text = "Beim Drücken der Knöpfe ""PK"" + ""EG"" in der ""Duplikat Liste"" im ""Merge Fenster"" un"& _ 
            "d im ""Sync Fenster"" sollen neben der Ausgabe des Namens für HUSB, WIFE und CHIL"& _ 
            " auch ausgegeben werden:"
        Me.lblOptAus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkBirtOut
        '
        Me.chkBirtOut.AutoSize = true
        Me.chkBirtOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBirtOut.Location = New System.Drawing.Point(18, 70)
        Me.chkBirtOut.Name = "chkBirtOut"
        Me.chkBirtOut.Size = New System.Drawing.Size(90, 17)
        Me.chkBirtOut.TabIndex = 100
        Me.chkBirtOut.Text = "Geburtsdaten"
        Me.chkBirtOut.UseVisualStyleBackColor = true
        '
        'chkDeatOut
        '
        Me.chkDeatOut.AutoSize = true
        Me.chkDeatOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDeatOut.Location = New System.Drawing.Point(18, 87)
        Me.chkDeatOut.Name = "chkDeatOut"
        Me.chkDeatOut.Size = New System.Drawing.Size(84, 17)
        Me.chkDeatOut.TabIndex = 100
        Me.chkDeatOut.Text = "Sterbedaten"
        Me.chkDeatOut.UseVisualStyleBackColor = true
        '
        'grpIdOpt
        '
        Me.grpIdOpt.Controls.Add(Me.pnlIdOpt)
        Me.grpIdOpt.Controls.Add(Me.chkIdOpt)
        Me.grpIdOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpIdOpt.Location = New System.Drawing.Point(12, 109)
        Me.grpIdOpt.Name = "grpIdOpt"
        Me.grpIdOpt.Size = New System.Drawing.Size(201, 112)
        Me.grpIdOpt.TabIndex = 5
        Me.grpIdOpt.TabStop = false
        Me.grpIdOpt.Text = "optionales Id-Feld für Validier Ergebnis Liste"
        '
        'pnlIdOpt
        '
        Me.pnlIdOpt.Controls.Add(Me.lblIdOpt)
        Me.pnlIdOpt.Controls.Add(Me.lblIdOpt1)
        Me.pnlIdOpt.Controls.Add(Me.lblIdOpt0)
        Me.pnlIdOpt.Controls.Add(Me.txtIdOpt)
        Me.pnlIdOpt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlIdOpt.Location = New System.Drawing.Point(24, 45)
        Me.pnlIdOpt.Name = "pnlIdOpt"
        Me.pnlIdOpt.Size = New System.Drawing.Size(130, 56)
        Me.pnlIdOpt.TabIndex = 30
        '
        'lblIdOpt
        '
        Me.lblIdOpt.AutoSize = true
        Me.lblIdOpt.Location = New System.Drawing.Point(1, 1)
        Me.lblIdOpt.Name = "lblIdOpt"
        Me.lblIdOpt.Size = New System.Drawing.Size(101, 13)
        Me.lblIdOpt.TabIndex = 26
        Me.lblIdOpt.Text = "Definition für Id-Feld"
        '
        'lblIdOpt1
        '
        Me.lblIdOpt1.Location = New System.Drawing.Point(7, 35)
        Me.lblIdOpt1.Name = "lblIdOpt1"
        Me.lblIdOpt1.Size = New System.Drawing.Size(8, 16)
        Me.lblIdOpt1.TabIndex = 28
        Me.lblIdOpt1.Text = "1"
        '
        'lblIdOpt0
        '
        Me.lblIdOpt0.AutoSize = true
        Me.lblIdOpt0.Location = New System.Drawing.Point(7, 18)
        Me.lblIdOpt0.Name = "lblIdOpt0"
        Me.lblIdOpt0.Size = New System.Drawing.Size(78, 13)
        Me.lblIdOpt0.TabIndex = 29
        Me.lblIdOpt0.Text = "0  @I12@INDI"
        '
        'txtIdOpt
        '
        Me.txtIdOpt.Location = New System.Drawing.Point(21, 33)
        Me.txtIdOpt.Name = "txtIdOpt"
        Me.txtIdOpt.Size = New System.Drawing.Size(93, 20)
        Me.txtIdOpt.TabIndex = 27
        Me.txtIdOpt.Text = "TAG_1 xxx"
        '
        'chkIdOpt
        '
        Me.chkIdOpt.AutoSize = true
        Me.chkIdOpt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIdOpt.Location = New System.Drawing.Point(8, 29)
        Me.chkIdOpt.Name = "chkIdOpt"
        Me.chkIdOpt.Size = New System.Drawing.Size(79, 17)
        Me.chkIdOpt.TabIndex = 6
        Me.chkIdOpt.Text = "Id einfügen"
        Me.chkIdOpt.UseVisualStyleBackColor = true
        '
        'grpReadOption
        '
        Me.grpReadOption.Controls.Add(Me.chkEli_Date)
        Me.grpReadOption.Controls.Add(Me.lblOptPlac)
        Me.grpReadOption.Controls.Add(Me.nudOptPlac)
        Me.grpReadOption.Controls.Add(Me.lblOthrOpts)
        Me.grpReadOption.Controls.Add(Me.lblVnMod)
        Me.grpReadOption.Controls.Add(Me.chkVnDelNbr)
        Me.grpReadOption.Controls.Add(Me.chkVnRepRom)
        Me.grpReadOption.Controls.Add(Me.grpSkipName)
        Me.grpReadOption.Controls.Add(Me.txtEli_On)
        Me.grpReadOption.Controls.Add(Me.chkEli_On)
        Me.grpReadOption.Controls.Add(Me.txtEli_Nn)
        Me.grpReadOption.Controls.Add(Me.chkEli_Nn)
        Me.grpReadOption.Controls.Add(Me.lblEliSpChar)
        Me.grpReadOption.Controls.Add(Me.txtEli_Vn)
        Me.grpReadOption.Controls.Add(Me.chkEli_Vn)
        Me.grpReadOption.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpReadOption.Location = New System.Drawing.Point(224, 16)
        Me.grpReadOption.Name = "grpReadOption"
        Me.grpReadOption.Size = New System.Drawing.Size(504, 205)
        Me.grpReadOption.TabIndex = 4
        Me.grpReadOption.TabStop = false
        Me.grpReadOption.Text = "Generelle Optionen"
        '
        'chkEli_Date
        '
        Me.chkEli_Date.AutoSize = true
        Me.chkEli_Date.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEli_Date.Location = New System.Drawing.Point(236, 175)
        Me.chkEli_Date.Name = "chkEli_Date"
        Me.chkEli_Date.Size = New System.Drawing.Size(209, 17)
        Me.chkEli_Date.TabIndex = 18
        Me.chkEli_Date.Text = "Eliminiere eingeklammerte DATE Texte"
        Me.chkEli_Date.UseVisualStyleBackColor = true
        '
        'lblOptPlac
        '
        Me.lblOptPlac.AutoSize = true
        Me.lblOptPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptPlac.Location = New System.Drawing.Point(60, 176)
        Me.lblOptPlac.Name = "lblOptPlac"
        Me.lblOptPlac.Size = New System.Drawing.Size(139, 13)
        Me.lblOptPlac.TabIndex = 17
        Me.lblOptPlac.Text = "PLAC Textteile übernehmen"
        '
        'nudOptPlac
        '
        Me.nudOptPlac.Location = New System.Drawing.Point(28, 174)
        Me.nudOptPlac.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudOptPlac.Name = "nudOptPlac"
        Me.nudOptPlac.Size = New System.Drawing.Size(30, 20)
        Me.nudOptPlac.TabIndex = 16
        Me.nudOptPlac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOthrOpts
        '
        Me.lblOthrOpts.AutoSize = true
        Me.lblOthrOpts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOthrOpts.Location = New System.Drawing.Point(8, 157)
        Me.lblOthrOpts.Name = "lblOthrOpts"
        Me.lblOthrOpts.Size = New System.Drawing.Size(87, 13)
        Me.lblOthrOpts.TabIndex = 15
        Me.lblOthrOpts.Text = "Andere Optionen"
        '
        'lblVnMod
        '
        Me.lblVnMod.AutoSize = true
        Me.lblVnMod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVnMod.Location = New System.Drawing.Point(8, 98)
        Me.lblVnMod.Name = "lblVnMod"
        Me.lblVnMod.Size = New System.Drawing.Size(133, 13)
        Me.lblVnMod.TabIndex = 14
        Me.lblVnMod.Text = "Behandlung der Vornamen"
        '
        'chkVnDelNbr
        '
        Me.chkVnDelNbr.AutoSize = true
        Me.chkVnDelNbr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnDelNbr.Location = New System.Drawing.Point(28, 133)
        Me.chkVnDelNbr.Name = "chkVnDelNbr"
        Me.chkVnDelNbr.Size = New System.Drawing.Size(158, 17)
        Me.chkVnDelNbr.TabIndex = 13
        Me.chkVnDelNbr.Text = "streiche röm. + arab. Zahlen"
        Me.chkVnDelNbr.UseVisualStyleBackColor = true
        '
        'chkVnRepRom
        '
        Me.chkVnRepRom.AutoSize = true
        Me.chkVnRepRom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnRepRom.Location = New System.Drawing.Point(28, 114)
        Me.chkVnRepRom.Name = "chkVnRepRom"
        Me.chkVnRepRom.Size = New System.Drawing.Size(141, 17)
        Me.chkVnRepRom.TabIndex = 12
        Me.chkVnRepRom.Text = "ersetze römische Zahlen"
        Me.chkVnRepRom.UseVisualStyleBackColor = true
        '
        'grpSkipName
        '
        Me.grpSkipName.Controls.Add(Me.lblSkipName2)
        Me.grpSkipName.Controls.Add(Me.lblSkipName1)
        Me.grpSkipName.Controls.Add(Me.cmdAddSkipName)
        Me.grpSkipName.Controls.Add(Me.cmdDelSelSkipName)
        Me.grpSkipName.Controls.Add(Me.cmdDelAllSkipName)
        Me.grpSkipName.Controls.Add(Me.txtSkipName)
        Me.grpSkipName.Controls.Add(Me.lstSkipName)
        Me.grpSkipName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSkipName.Location = New System.Drawing.Point(236, 10)
        Me.grpSkipName.Name = "grpSkipName"
        Me.grpSkipName.Size = New System.Drawing.Size(260, 144)
        Me.grpSkipName.TabIndex = 5
        Me.grpSkipName.TabStop = false
        Me.grpSkipName.Text = "Namenstexte als nicht vorhanden bewerten"
        '
        'lblSkipName2
        '
        Me.lblSkipName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipName2.Location = New System.Drawing.Point(106, 96)
        Me.lblSkipName2.Name = "lblSkipName2"
        Me.lblSkipName2.Size = New System.Drawing.Size(152, 40)
        Me.lblSkipName2.TabIndex = 10
        Me.lblSkipName2.Text = "gelistete Texte für die Namen werden gelöscht"
        '
        'lblSkipName1
        '
        Me.lblSkipName1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipName1.Location = New System.Drawing.Point(140, 48)
        Me.lblSkipName1.Name = "lblSkipName1"
        Me.lblSkipName1.Size = New System.Drawing.Size(118, 40)
        Me.lblSkipName1.TabIndex = 7
        Me.lblSkipName1.Text = "Eingabe Text, dann in Listbox verschieben"
        '
        'cmdAddSkipName
        '
        Me.cmdAddSkipName.BackgroundImage = CType(resources.GetObject("cmdAddSkipName.BackgroundImage"),System.Drawing.Image)
        Me.cmdAddSkipName.Location = New System.Drawing.Point(110, 26)
        Me.cmdAddSkipName.Name = "cmdAddSkipName"
        Me.cmdAddSkipName.Size = New System.Drawing.Size(20, 16)
        Me.cmdAddSkipName.TabIndex = 6
        '
        'cmdDelSelSkipName
        '
        Me.cmdDelSelSkipName.BackgroundImage = CType(resources.GetObject("cmdDelSelSkipName.BackgroundImage"),System.Drawing.Image)
        Me.cmdDelSelSkipName.Location = New System.Drawing.Point(110, 74)
        Me.cmdDelSelSkipName.Name = "cmdDelSelSkipName"
        Me.cmdDelSelSkipName.Size = New System.Drawing.Size(20, 16)
        Me.cmdDelSelSkipName.TabIndex = 5
        '
        'cmdDelAllSkipName
        '
        Me.cmdDelAllSkipName.BackgroundImage = CType(resources.GetObject("cmdDelAllSkipName.BackgroundImage"),System.Drawing.Image)
        Me.cmdDelAllSkipName.Location = New System.Drawing.Point(110, 52)
        Me.cmdDelAllSkipName.Name = "cmdDelAllSkipName"
        Me.cmdDelAllSkipName.Size = New System.Drawing.Size(20, 16)
        Me.cmdDelAllSkipName.TabIndex = 4
        '
        'txtSkipName
        '
        Me.txtSkipName.Location = New System.Drawing.Point(144, 24)
        Me.txtSkipName.Name = "txtSkipName"
        Me.txtSkipName.Size = New System.Drawing.Size(80, 20)
        Me.txtSkipName.TabIndex = 1
        '
        'lstSkipName
        '
        Me.lstSkipName.Items.AddRange(New Object() {"Living", "N.N", "NN"})
        Me.lstSkipName.Location = New System.Drawing.Point(16, 24)
        Me.lstSkipName.Name = "lstSkipName"
        Me.lstSkipName.Size = New System.Drawing.Size(80, 108)
        Me.lstSkipName.Sorted = true
        Me.lstSkipName.TabIndex = 0
        '
        'txtEli_On
        '
        Me.txtEli_On.Enabled = false
        Me.txtEli_On.Location = New System.Drawing.Point(142, 73)
        Me.txtEli_On.Name = "txtEli_On"
        Me.txtEli_On.Size = New System.Drawing.Size(64, 20)
        Me.txtEli_On.TabIndex = 11
        Me.txtEli_On.Text = "?"
        '
        'chkEli_On
        '
        Me.chkEli_On.AutoSize = true
        Me.chkEli_On.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEli_On.Location = New System.Drawing.Point(28, 75)
        Me.chkEli_On.Name = "chkEli_On"
        Me.chkEli_On.Size = New System.Drawing.Size(88, 17)
        Me.chkEli_On.TabIndex = 10
        Me.chkEli_On.Text = "in Ortsnamen"
        Me.chkEli_On.UseVisualStyleBackColor = true
        '
        'txtEli_Nn
        '
        Me.txtEli_Nn.Enabled = false
        Me.txtEli_Nn.Location = New System.Drawing.Point(142, 53)
        Me.txtEli_Nn.Name = "txtEli_Nn"
        Me.txtEli_Nn.Size = New System.Drawing.Size(64, 20)
        Me.txtEli_Nn.TabIndex = 9
        Me.txtEli_Nn.Text = "?"
        '
        'chkEli_Nn
        '
        Me.chkEli_Nn.AutoSize = true
        Me.chkEli_Nn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEli_Nn.Location = New System.Drawing.Point(28, 55)
        Me.chkEli_Nn.Name = "chkEli_Nn"
        Me.chkEli_Nn.Size = New System.Drawing.Size(95, 17)
        Me.chkEli_Nn.TabIndex = 8
        Me.chkEli_Nn.Text = "in Nachnamen"
        Me.chkEli_Nn.UseVisualStyleBackColor = true
        '
        'lblEliSpChar
        '
        Me.lblEliSpChar.AutoSize = true
        Me.lblEliSpChar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEliSpChar.Location = New System.Drawing.Point(8, 17)
        Me.lblEliSpChar.Name = "lblEliSpChar"
        Me.lblEliSpChar.Size = New System.Drawing.Size(213, 13)
        Me.lblEliSpChar.TabIndex = 7
        Me.lblEliSpChar.Text = "Eliminiere die eingetragenen Sonderzeichen"
        '
        'txtEli_Vn
        '
        Me.txtEli_Vn.Enabled = false
        Me.txtEli_Vn.Location = New System.Drawing.Point(142, 33)
        Me.txtEli_Vn.Name = "txtEli_Vn"
        Me.txtEli_Vn.Size = New System.Drawing.Size(64, 20)
        Me.txtEli_Vn.TabIndex = 5
        Me.txtEli_Vn.Text = "_?"
        '
        'chkEli_Vn
        '
        Me.chkEli_Vn.AutoSize = true
        Me.chkEli_Vn.Checked = true
        Me.chkEli_Vn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEli_Vn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEli_Vn.Location = New System.Drawing.Point(28, 35)
        Me.chkEli_Vn.Name = "chkEli_Vn"
        Me.chkEli_Vn.Size = New System.Drawing.Size(85, 17)
        Me.chkEli_Vn.TabIndex = 0
        Me.chkEli_Vn.Text = "in Vornamen"
        Me.chkEli_Vn.UseVisualStyleBackColor = true
        '
        'grpCheck
        '
        Me.grpCheck.Controls.Add(Me.chkUidOnly)
        Me.grpCheck.Controls.Add(Me.rdbComp2Ged)
        Me.grpCheck.Controls.Add(Me.rdbComp1Ged)
        Me.grpCheck.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpCheck.Location = New System.Drawing.Point(12, 16)
        Me.grpCheck.Name = "grpCheck"
        Me.grpCheck.Size = New System.Drawing.Size(201, 90)
        Me.grpCheck.TabIndex = 0
        Me.grpCheck.TabStop = false
        Me.grpCheck.Text = "Duplikat Prüfung"
        '
        'chkUidOnly
        '
        Me.chkUidOnly.AutoSize = true
        Me.chkUidOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUidOnly.Location = New System.Drawing.Point(8, 58)
        Me.chkUidOnly.Name = "chkUidOnly"
        Me.chkUidOnly.Size = New System.Drawing.Size(190, 17)
        Me.chkUidOnly.TabIndex = 32
        Me.chkUidOnly.Text = "Prüfe nur auf identische UID/_UID"
        Me.chkUidOnly.UseVisualStyleBackColor = true
        '
        'rdbComp2Ged
        '
        Me.rdbComp2Ged.AutoSize = true
        Me.rdbComp2Ged.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbComp2Ged.Location = New System.Drawing.Point(8, 34)
        Me.rdbComp2Ged.Name = "rdbComp2Ged"
        Me.rdbComp2Ged.Size = New System.Drawing.Size(120, 17)
        Me.rdbComp2Ged.TabIndex = 31
        Me.rdbComp2Ged.TabStop = true
        Me.rdbComp2Ged.Text = "Zwischen 2 Dateien"
        Me.rdbComp2Ged.UseVisualStyleBackColor = true
        '
        'rdbComp1Ged
        '
        Me.rdbComp1Ged.AutoSize = true
        Me.rdbComp1Ged.Checked = true
        Me.rdbComp1Ged.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbComp1Ged.Location = New System.Drawing.Point(8, 16)
        Me.rdbComp1Ged.Name = "rdbComp1Ged"
        Me.rdbComp1Ged.Size = New System.Drawing.Size(106, 17)
        Me.rdbComp1Ged.TabIndex = 31
        Me.rdbComp1Ged.TabStop = true
        Me.rdbComp1Ged.Text = "Innerhalb 1 Datei"
        Me.rdbComp1Ged.UseVisualStyleBackColor = true
        '
        'tabFile
        '
        Me.tabFile.BackColor = System.Drawing.SystemColors.Control
        Me.tabFile.Controls.Add(Me.pnlFile)
        Me.tabFile.Controls.Add(Me.grpDataOut)
        Me.tabFile.Controls.Add(Me.grpFileKey)
        Me.tabFile.Controls.Add(Me.lblFileExpl)
        Me.tabFile.Location = New System.Drawing.Point(4, 22)
        Me.tabFile.Name = "tabFile"
        Me.tabFile.Size = New System.Drawing.Size(740, 377)
        Me.tabFile.TabIndex = 6
        Me.tabFile.Text = "Datei Verwaltung"
        '
        'pnlFile
        '
        Me.pnlFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnlFile.Controls.Add(Me.grpNoDupDatei)
        Me.pnlFile.Controls.Add(Me.lblNoDupInFile)
        Me.pnlFile.Location = New System.Drawing.Point(8, 70)
        Me.pnlFile.Name = "pnlFile"
        Me.pnlFile.Size = New System.Drawing.Size(724, 54)
        Me.pnlFile.TabIndex = 14
        '
        'grpNoDupDatei
        '
        Me.grpNoDupDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpNoDupDatei.Controls.Add(Me.cmdNoDupShow)
        Me.grpNoDupDatei.Controls.Add(Me.cmdClearNoDup)
        Me.grpNoDupDatei.Controls.Add(Me.cmdNoDupSpeicher)
        Me.grpNoDupDatei.Controls.Add(Me.cmdInitNoDup)
        Me.grpNoDupDatei.Controls.Add(Me.cmdNoDupLade)
        Me.grpNoDupDatei.Controls.Add(Me.txtNoDupDatei)
        Me.grpNoDupDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNoDupDatei.Location = New System.Drawing.Point(3, 1)
        Me.grpNoDupDatei.Name = "grpNoDupDatei"
        Me.grpNoDupDatei.Size = New System.Drawing.Size(574, 46)
        Me.grpNoDupDatei.TabIndex = 3
        Me.grpNoDupDatei.TabStop = false
        Me.grpNoDupDatei.Text = "Datei ""KeineDuplikate"" - *.nodu"
        '
        'cmdNoDupShow
        '
        Me.cmdNoDupShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdNoDupShow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdNoDupShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNoDupShow.Image = CType(resources.GetObject("cmdNoDupShow.Image"),System.Drawing.Image)
        Me.cmdNoDupShow.Location = New System.Drawing.Point(542, 14)
        Me.cmdNoDupShow.Name = "cmdNoDupShow"
        Me.cmdNoDupShow.Size = New System.Drawing.Size(23, 24)
        Me.cmdNoDupShow.TabIndex = 4
        Me.cmdNoDupShow.UseVisualStyleBackColor = true
        '
        'cmdClearNoDup
        '
        Me.cmdClearNoDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdClearNoDup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdClearNoDup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdClearNoDup.Image = CType(resources.GetObject("cmdClearNoDup.Image"),System.Drawing.Image)
        Me.cmdClearNoDup.Location = New System.Drawing.Point(461, 16)
        Me.cmdClearNoDup.Name = "cmdClearNoDup"
        Me.cmdClearNoDup.Size = New System.Drawing.Size(18, 20)
        Me.cmdClearNoDup.TabIndex = 3
        Me.cmdClearNoDup.UseVisualStyleBackColor = true
        '
        'cmdNoDupSpeicher
        '
        Me.cmdNoDupSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdNoDupSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdNoDupSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNoDupSpeicher.Image = CType(resources.GetObject("cmdNoDupSpeicher.Image"),System.Drawing.Image)
        Me.cmdNoDupSpeicher.Location = New System.Drawing.Point(513, 13)
        Me.cmdNoDupSpeicher.Name = "cmdNoDupSpeicher"
        Me.cmdNoDupSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdNoDupSpeicher.TabIndex = 1
        Me.cmdNoDupSpeicher.UseVisualStyleBackColor = true
        '
        'cmdInitNoDup
        '
        Me.cmdInitNoDup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdInitNoDup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInitNoDup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdInitNoDup.Image = CType(resources.GetObject("cmdInitNoDup.Image"),System.Drawing.Image)
        Me.cmdInitNoDup.Location = New System.Drawing.Point(11, 16)
        Me.cmdInitNoDup.Name = "cmdInitNoDup"
        Me.cmdInitNoDup.Size = New System.Drawing.Size(21, 22)
        Me.cmdInitNoDup.TabIndex = 2
        Me.cmdInitNoDup.UseVisualStyleBackColor = true
        '
        'cmdNoDupLade
        '
        Me.cmdNoDupLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdNoDupLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdNoDupLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNoDupLade.Image = CType(resources.GetObject("cmdNoDupLade.Image"),System.Drawing.Image)
        Me.cmdNoDupLade.Location = New System.Drawing.Point(484, 14)
        Me.cmdNoDupLade.Name = "cmdNoDupLade"
        Me.cmdNoDupLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdNoDupLade.TabIndex = 0
        Me.cmdNoDupLade.UseVisualStyleBackColor = true
        '
        'txtNoDupDatei
        '
        Me.txtNoDupDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtNoDupDatei.Location = New System.Drawing.Point(38, 16)
        Me.txtNoDupDatei.Name = "txtNoDupDatei"
        Me.txtNoDupDatei.ReadOnly = true
        Me.txtNoDupDatei.Size = New System.Drawing.Size(419, 20)
        Me.txtNoDupDatei.TabIndex = 2
        '
        'lblNoDupInFile
        '
        Me.lblNoDupInFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblNoDupInFile.AutoSize = true
        Me.lblNoDupInFile.Location = New System.Drawing.Point(582, 20)
        Me.lblNoDupInFile.Name = "lblNoDupInFile"
        Me.lblNoDupInFile.Size = New System.Drawing.Size(28, 13)
        Me.lblNoDupInFile.TabIndex = 9
        Me.lblNoDupInFile.Text = "Text"
        '
        'grpDataOut
        '
        Me.grpDataOut.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpDataOut.Controls.Add(Me.pnlDelList)
        Me.grpDataOut.Controls.Add(Me.lblDataOut)
        Me.grpDataOut.Controls.Add(Me.lstDataOut)
        Me.grpDataOut.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDataOut.Location = New System.Drawing.Point(11, 123)
        Me.grpDataOut.Name = "grpDataOut"
        Me.grpDataOut.Size = New System.Drawing.Size(718, 244)
        Me.grpDataOut.TabIndex = 13
        Me.grpDataOut.TabStop = false
        Me.grpDataOut.Text = "Inhalt der %1 Datei"
        '
        'pnlDelList
        '
        Me.pnlDelList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnlDelList.Controls.Add(Me.cmdDelData)
        Me.pnlDelList.Controls.Add(Me.cmdDelRec)
        Me.pnlDelList.Controls.Add(Me.lblDelList)
        Me.pnlDelList.Location = New System.Drawing.Point(367, 10)
        Me.pnlDelList.Name = "pnlDelList"
        Me.pnlDelList.Size = New System.Drawing.Size(331, 26)
        Me.pnlDelList.TabIndex = 32
        '
        'cmdDelData
        '
        Me.cmdDelData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdDelData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdDelData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelData.Location = New System.Drawing.Point(99, 2)
        Me.cmdDelData.Name = "cmdDelData"
        Me.cmdDelData.Size = New System.Drawing.Size(78, 22)
        Me.cmdDelData.TabIndex = 6
        Me.cmdDelData.Text = "... alle Daten"
        Me.cmdDelData.UseVisualStyleBackColor = true
        '
        'cmdDelRec
        '
        Me.cmdDelRec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdDelRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdDelRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelRec.Location = New System.Drawing.Point(186, 2)
        Me.cmdDelRec.Name = "cmdDelRec"
        Me.cmdDelRec.Size = New System.Drawing.Size(128, 22)
        Me.cmdDelRec.TabIndex = 4
        Me.cmdDelRec.Text = "... markierten Datensatz"
        Me.cmdDelRec.UseVisualStyleBackColor = true
        '
        'lblDelList
        '
        Me.lblDelList.AutoSize = true
        Me.lblDelList.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDelList.Location = New System.Drawing.Point(2, 7)
        Me.lblDelList.Name = "lblDelList"
        Me.lblDelList.Size = New System.Drawing.Size(90, 13)
        Me.lblDelList.TabIndex = 31
        Me.lblDelList.Text = "Lösche in Liste ..."
        '
        'lblDataOut
        '
        Me.lblDataOut.AutoSize = true
        Me.lblDataOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataOut.Location = New System.Drawing.Point(14, 18)
        Me.lblDataOut.Name = "lblDataOut"
        Me.lblDataOut.Size = New System.Drawing.Size(111, 13)
        Me.lblDataOut.TabIndex = 5
        Me.lblDataOut.Text = "PrüfCode in Klarschrift"
        '
        'lstDataOut
        '
        Me.lstDataOut.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lstDataOut.FormattingEnabled = true
        Me.lstDataOut.HorizontalScrollbar = true
        Me.lstDataOut.Location = New System.Drawing.Point(16, 39)
        Me.lstDataOut.Name = "lstDataOut"
        Me.lstDataOut.Size = New System.Drawing.Size(682, 186)
        Me.lstDataOut.TabIndex = 0
        '
        'grpFileKey
        '
        Me.grpFileKey.Controls.Add(Me.rdbFileKey2)
        Me.grpFileKey.Controls.Add(Me.rdbFileKey1)
        Me.grpFileKey.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFileKey.Location = New System.Drawing.Point(551, 8)
        Me.grpFileKey.Name = "grpFileKey"
        Me.grpFileKey.Size = New System.Drawing.Size(178, 55)
        Me.grpFileKey.TabIndex = 11
        Me.grpFileKey.TabStop = false
        Me.grpFileKey.Text = "Speicherschlüssel der Dateien"
        '
        'rdbFileKey2
        '
        Me.rdbFileKey2.AutoSize = true
        Me.rdbFileKey2.Checked = true
        Me.rdbFileKey2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFileKey2.Location = New System.Drawing.Point(8, 34)
        Me.rdbFileKey2.Name = "rdbFileKey2"
        Me.rdbFileKey2.Size = New System.Drawing.Size(144, 17)
        Me.rdbFileKey2.TabIndex = 1
        Me.rdbFileKey2.TabStop = true
        Me.rdbFileKey2.Text = """Name;Datum;Ort"" String"
        Me.rdbFileKey2.UseVisualStyleBackColor = true
        '
        'rdbFileKey1
        '
        Me.rdbFileKey1.AutoSize = true
        Me.rdbFileKey1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFileKey1.Location = New System.Drawing.Point(8, 16)
        Me.rdbFileKey1.Name = "rdbFileKey1"
        Me.rdbFileKey1.Size = New System.Drawing.Size(133, 17)
        Me.rdbFileKey1.TabIndex = 0
        Me.rdbFileKey1.Text = """UID/_UID"" Datenfeld"
        Me.rdbFileKey1.UseVisualStyleBackColor = true
        '
        'lblFileExpl
        '
        Me.lblFileExpl.Location = New System.Drawing.Point(16, 6)
        Me.lblFileExpl.Name = "lblFileExpl"
        Me.lblFileExpl.Size = New System.Drawing.Size(524, 57)
        Me.lblFileExpl.TabIndex = 12
        Me.lblFileExpl.Text = resources.GetString("lblFileExpl.Text")
        '
        'tabOptDupl
        '
        Me.tabOptDupl.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptDupl.Controls.Add(Me.grpSkipDup)
        Me.tabOptDupl.Controls.Add(Me.grpDupOptAus)
        Me.tabOptDupl.Controls.Add(Me.grpDupOptGeneral)
        Me.tabOptDupl.Controls.Add(Me.grpDupOption)
        Me.tabOptDupl.Location = New System.Drawing.Point(4, 22)
        Me.tabOptDupl.Name = "tabOptDupl"
        Me.tabOptDupl.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOptDupl.Size = New System.Drawing.Size(740, 377)
        Me.tabOptDupl.TabIndex = 0
        Me.tabOptDupl.Text = "Duplikat Optionen"
        '
        'grpSkipDup
        '
        Me.grpSkipDup.Controls.Add(Me.lblSkipDup2)
        Me.grpSkipDup.Controls.Add(Me.lblSkipDup1)
        Me.grpSkipDup.Controls.Add(Me.cmdAddSkipDup)
        Me.grpSkipDup.Controls.Add(Me.cmdDelSelSkipDup)
        Me.grpSkipDup.Controls.Add(Me.cmdDelAllSkipDup)
        Me.grpSkipDup.Controls.Add(Me.txtSkipDup)
        Me.grpSkipDup.Controls.Add(Me.lstSkipDup)
        Me.grpSkipDup.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSkipDup.Location = New System.Drawing.Point(12, 246)
        Me.grpSkipDup.Name = "grpSkipDup"
        Me.grpSkipDup.Size = New System.Drawing.Size(316, 120)
        Me.grpSkipDup.TabIndex = 8
        Me.grpSkipDup.TabStop = false
        Me.grpSkipDup.Text = "Worte in Namen für Prüfung nicht verwenden"
        '
        'lblSkipDup2
        '
        Me.lblSkipDup2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipDup2.Location = New System.Drawing.Point(130, 73)
        Me.lblSkipDup2.Name = "lblSkipDup2"
        Me.lblSkipDup2.Size = New System.Drawing.Size(184, 41)
        Me.lblSkipDup2.TabIndex = 10
        Me.lblSkipDup2.Text = "gelistete Worte werden bei Prüfung von Nach- u/o Ortsnamen nicht verwendet"
        '
        'lblSkipDup1
        '
        Me.lblSkipDup1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSkipDup1.Location = New System.Drawing.Point(129, 45)
        Me.lblSkipDup1.Name = "lblSkipDup1"
        Me.lblSkipDup1.Size = New System.Drawing.Size(184, 26)
        Me.lblSkipDup1.TabIndex = 7
        Me.lblSkipDup1.Text = "Eingabe Text, dann in Listbox verschieben"
        '
        'cmdAddSkipDup
        '
        Me.cmdAddSkipDup.BackgroundImage = CType(resources.GetObject("cmdAddSkipDup.BackgroundImage"),System.Drawing.Image)
        Me.cmdAddSkipDup.Location = New System.Drawing.Point(99, 25)
        Me.cmdAddSkipDup.Name = "cmdAddSkipDup"
        Me.cmdAddSkipDup.Size = New System.Drawing.Size(20, 16)
        Me.cmdAddSkipDup.TabIndex = 6
        '
        'cmdDelSelSkipDup
        '
        Me.cmdDelSelSkipDup.BackgroundImage = CType(resources.GetObject("cmdDelSelSkipDup.BackgroundImage"),System.Drawing.Image)
        Me.cmdDelSelSkipDup.Location = New System.Drawing.Point(99, 73)
        Me.cmdDelSelSkipDup.Name = "cmdDelSelSkipDup"
        Me.cmdDelSelSkipDup.Size = New System.Drawing.Size(20, 16)
        Me.cmdDelSelSkipDup.TabIndex = 5
        '
        'cmdDelAllSkipDup
        '
        Me.cmdDelAllSkipDup.BackgroundImage = CType(resources.GetObject("cmdDelAllSkipDup.BackgroundImage"),System.Drawing.Image)
        Me.cmdDelAllSkipDup.Location = New System.Drawing.Point(99, 51)
        Me.cmdDelAllSkipDup.Name = "cmdDelAllSkipDup"
        Me.cmdDelAllSkipDup.Size = New System.Drawing.Size(20, 16)
        Me.cmdDelAllSkipDup.TabIndex = 4
        '
        'txtSkipDup
        '
        Me.txtSkipDup.Location = New System.Drawing.Point(133, 22)
        Me.txtSkipDup.Name = "txtSkipDup"
        Me.txtSkipDup.Size = New System.Drawing.Size(70, 20)
        Me.txtSkipDup.TabIndex = 1
        '
        'lstSkipDup
        '
        Me.lstSkipDup.Items.AddRange(New Object() {"de", "la", "von"})
        Me.lstSkipDup.Location = New System.Drawing.Point(16, 22)
        Me.lstSkipDup.Name = "lstSkipDup"
        Me.lstSkipDup.Size = New System.Drawing.Size(70, 82)
        Me.lstSkipDup.Sorted = true
        Me.lstSkipDup.TabIndex = 0
        '
        'grpDupOptAus
        '
        Me.grpDupOptAus.Controls.Add(Me.lblListOut)
        Me.grpDupOptAus.Controls.Add(Me.nudListOut)
        Me.grpDupOptAus.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDupOptAus.Location = New System.Drawing.Point(12, 190)
        Me.grpDupOptAus.Name = "grpDupOptAus"
        Me.grpDupOptAus.Size = New System.Drawing.Size(316, 52)
        Me.grpDupOptAus.TabIndex = 7
        Me.grpDupOptAus.TabStop = false
        Me.grpDupOptAus.Text = "Validier Ergebnis Liste"
        '
        'lblListOut
        '
        Me.lblListOut.AutoSize = true
        Me.lblListOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblListOut.Location = New System.Drawing.Point(63, 23)
        Me.lblListOut.Name = "lblListOut"
        Me.lblListOut.Size = New System.Drawing.Size(148, 13)
        Me.lblListOut.TabIndex = 17
        Me.lblListOut.Text = "Anzahl max. Duplikate in Liste"
        '
        'nudListOut
        '
        Me.nudListOut.Location = New System.Drawing.Point(12, 20)
        Me.nudListOut.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudListOut.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudListOut.Name = "nudListOut"
        Me.nudListOut.Size = New System.Drawing.Size(48, 20)
        Me.nudListOut.TabIndex = 16
        Me.nudListOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudListOut.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'grpDupOptGeneral
        '
        Me.grpDupOptGeneral.Controls.Add(Me.lblMinDatExpl)
        Me.grpDupOptGeneral.Controls.Add(Me.lblMinDat)
        Me.grpDupOptGeneral.Controls.Add(Me.nudMinDat)
        Me.grpDupOptGeneral.Controls.Add(Me.chkDupSex)
        Me.grpDupOptGeneral.Controls.Add(Me.lblFormComp)
        Me.grpDupOptGeneral.Controls.Add(Me.cmbFormComp)
        Me.grpDupOptGeneral.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDupOptGeneral.Location = New System.Drawing.Point(12, 12)
        Me.grpDupOptGeneral.Name = "grpDupOptGeneral"
        Me.grpDupOptGeneral.Size = New System.Drawing.Size(316, 174)
        Me.grpDupOptGeneral.TabIndex = 6
        Me.grpDupOptGeneral.TabStop = false
        Me.grpDupOptGeneral.Text = "Wahl der Grundeinstellungen"
        '
        'lblMinDatExpl
        '
        Me.lblMinDatExpl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMinDatExpl.Location = New System.Drawing.Point(43, 123)
        Me.lblMinDatExpl.Name = "lblMinDatExpl"
        Me.lblMinDatExpl.Size = New System.Drawing.Size(267, 48)
        Me.lblMinDatExpl.TabIndex = 109
        Me.lblMinDatExpl.Text = "gibt an, wieviel der nebenstehend gewählten Optionen auch Daten enthalten müssen"
        '
        'lblMinDat
        '
        Me.lblMinDat.AutoSize = true
        Me.lblMinDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMinDat.Location = New System.Drawing.Point(43, 106)
        Me.lblMinDat.Name = "lblMinDat"
        Me.lblMinDat.Size = New System.Drawing.Size(180, 13)
        Me.lblMinDat.TabIndex = 107
        Me.lblMinDat.Text = "notwendige Einträge in Optionsfelder"
        Me.lblMinDat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudMinDat
        '
        Me.nudMinDat.Location = New System.Drawing.Point(10, 102)
        Me.nudMinDat.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudMinDat.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMinDat.Name = "nudMinDat"
        Me.nudMinDat.Size = New System.Drawing.Size(30, 20)
        Me.nudMinDat.TabIndex = 106
        Me.nudMinDat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMinDat.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'chkDupSex
        '
        Me.chkDupSex.AutoSize = true
        Me.chkDupSex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDupSex.Location = New System.Drawing.Point(10, 22)
        Me.chkDupSex.Name = "chkDupSex"
        Me.chkDupSex.Size = New System.Drawing.Size(202, 17)
        Me.chkDupSex.TabIndex = 108
        Me.chkDupSex.Text = "Prüfung unabhängig vom Geschlecht"
        Me.chkDupSex.UseVisualStyleBackColor = true
        '
        'lblFormComp
        '
        Me.lblFormComp.AutoSize = true
        Me.lblFormComp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormComp.Location = New System.Drawing.Point(10, 49)
        Me.lblFormComp.Name = "lblFormComp"
        Me.lblFormComp.Size = New System.Drawing.Size(166, 13)
        Me.lblFormComp.TabIndex = 0
        Me.lblFormComp.Text = "Vergleichsmethode für die Namen"
        Me.lblFormComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbFormComp
        '
        Me.cmbFormComp.DisplayMember = "0"
        Me.cmbFormComp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormComp.Items.AddRange(New Object() {"Kölner Phonetik", "Soundex", "Exakt"})
        Me.cmbFormComp.Location = New System.Drawing.Point(23, 66)
        Me.cmbFormComp.MaxDropDownItems = 4
        Me.cmbFormComp.Name = "cmbFormComp"
        Me.cmbFormComp.Size = New System.Drawing.Size(126, 21)
        Me.cmbFormComp.TabIndex = 0
        '
        'grpDupOption
        '
        Me.grpDupOption.Controls.Add(Me.pnlDupVnam)
        Me.grpDupOption.Controls.Add(Me.pnlDupDate)
        Me.grpDupOption.Controls.Add(Me.chkMul1Nnam)
        Me.grpDupOption.Controls.Add(Me.pnlDupOnam)
        Me.grpDupOption.Controls.Add(Me.pnlDupNnam)
        Me.grpDupOption.Controls.Add(Me.lblDupExpl)
        Me.grpDupOption.Controls.Add(Me.chkDupNnam)
        Me.grpDupOption.Controls.Add(Me.chkDupDate)
        Me.grpDupOption.Controls.Add(Me.chkDupVnam)
        Me.grpDupOption.Controls.Add(Me.chkMul1Onam)
        Me.grpDupOption.Controls.Add(Me.chkDupOnam)
        Me.grpDupOption.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDupOption.Location = New System.Drawing.Point(338, 12)
        Me.grpDupOption.Name = "grpDupOption"
        Me.grpDupOption.Size = New System.Drawing.Size(390, 354)
        Me.grpDupOption.TabIndex = 5
        Me.grpDupOption.TabStop = false
        Me.grpDupOption.Text = "Wahl der Prüf Optionen"
        '
        'pnlDupVnam
        '
        Me.pnlDupVnam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.pnlDupVnam.Controls.Add(Me.rdbDupVnAllBel)
        Me.pnlDupVnam.Controls.Add(Me.rdbDupVnAllEx)
        Me.pnlDupVnam.Controls.Add(Me.rdbDupVn1)
        Me.pnlDupVnam.Controls.Add(Me.rdbDupVn2)
        Me.pnlDupVnam.Controls.Add(Me.lblMultVnam)
        Me.pnlDupVnam.Enabled = false
        Me.pnlDupVnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlDupVnam.Location = New System.Drawing.Point(26, 235)
        Me.pnlDupVnam.Name = "pnlDupVnam"
        Me.pnlDupVnam.Size = New System.Drawing.Size(355, 54)
        Me.pnlDupVnam.TabIndex = 98
        '
        'rdbDupVnAllBel
        '
        Me.rdbDupVnAllBel.AutoSize = true
        Me.rdbDupVnAllBel.Location = New System.Drawing.Point(13, 34)
        Me.rdbDupVnAllBel.Name = "rdbDupVnAllBel"
        Me.rdbDupVnAllBel.Size = New System.Drawing.Size(121, 17)
        Me.rdbDupVnAllBel.TabIndex = 1
        Me.rdbDupVnAllBel.Text = "alle - beliebige Folge"
        Me.rdbDupVnAllBel.UseVisualStyleBackColor = true
        '
        'rdbDupVnAllEx
        '
        Me.rdbDupVnAllEx.AutoSize = true
        Me.rdbDupVnAllEx.Checked = true
        Me.rdbDupVnAllEx.Location = New System.Drawing.Point(13, 17)
        Me.rdbDupVnAllEx.Name = "rdbDupVnAllEx"
        Me.rdbDupVnAllEx.Size = New System.Drawing.Size(111, 17)
        Me.rdbDupVnAllEx.TabIndex = 0
        Me.rdbDupVnAllEx.TabStop = true
        Me.rdbDupVnAllEx.Text = "alle - exakte Folge"
        Me.rdbDupVnAllEx.UseVisualStyleBackColor = true
        '
        'rdbDupVn1
        '
        Me.rdbDupVn1.AutoSize = true
        Me.rdbDupVn1.Location = New System.Drawing.Point(182, 17)
        Me.rdbDupVn1.Name = "rdbDupVn1"
        Me.rdbDupVn1.Size = New System.Drawing.Size(118, 17)
        Me.rdbDupVn1.TabIndex = 2
        Me.rdbDupVn1.Text = "1 von 2, 2 von 3, ..."
        Me.rdbDupVn1.UseVisualStyleBackColor = true
        '
        'rdbDupVn2
        '
        Me.rdbDupVn2.AutoSize = true
        Me.rdbDupVn2.Location = New System.Drawing.Point(182, 34)
        Me.rdbDupVn2.Name = "rdbDupVn2"
        Me.rdbDupVn2.Size = New System.Drawing.Size(118, 17)
        Me.rdbDupVn2.TabIndex = 3
        Me.rdbDupVn2.Text = "2 von 3, 3 von 4, ..."
        Me.rdbDupVn2.UseVisualStyleBackColor = true
        '
        'lblMultVnam
        '
        Me.lblMultVnam.AutoSize = true
        Me.lblMultVnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMultVnam.Location = New System.Drawing.Point(3, 2)
        Me.lblMultVnam.Name = "lblMultVnam"
        Me.lblMultVnam.Size = New System.Drawing.Size(246, 13)
        Me.lblMultVnam.TabIndex = 88
        Me.lblMultVnam.Text = "bei mehrfachen Vornamen müssen übereinstimmen"
        Me.lblMultVnam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDupDate
        '
        Me.pnlDupDate.Controls.Add(Me.lblDupDateTyp)
        Me.pnlDupDate.Controls.Add(Me.lblDupDateComp)
        Me.pnlDupDate.Controls.Add(Me.lblDupDate)
        Me.pnlDupDate.Controls.Add(Me.nudDupDate)
        Me.pnlDupDate.Controls.Add(Me.chkDupDateExakt)
        Me.pnlDupDate.Controls.Add(Me.chkDup0Date)
        Me.pnlDupDate.Controls.Add(Me.lblDupDate1)
        Me.pnlDupDate.Controls.Add(Me.cmbDupDateComp)
        Me.pnlDupDate.Controls.Add(Me.cmbDupDateTyp)
        Me.pnlDupDate.Enabled = false
        Me.pnlDupDate.Location = New System.Drawing.Point(26, 101)
        Me.pnlDupDate.Name = "pnlDupDate"
        Me.pnlDupDate.Size = New System.Drawing.Size(355, 110)
        Me.pnlDupDate.TabIndex = 110
        '
        'lblDupDateTyp
        '
        Me.lblDupDateTyp.AutoSize = true
        Me.lblDupDateTyp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDupDateTyp.Location = New System.Drawing.Point(170, 28)
        Me.lblDupDateTyp.Name = "lblDupDateTyp"
        Me.lblDupDateTyp.Size = New System.Drawing.Size(66, 13)
        Me.lblDupDateTyp.TabIndex = 107
        Me.lblDupDateTyp.Text = "Prüf-Ereignis"
        Me.lblDupDateTyp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDupDateComp
        '
        Me.lblDupDateComp.AutoSize = true
        Me.lblDupDateComp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDupDateComp.Location = New System.Drawing.Point(2, 28)
        Me.lblDupDateComp.Name = "lblDupDateComp"
        Me.lblDupDateComp.Size = New System.Drawing.Size(130, 13)
        Me.lblDupDateComp.TabIndex = 107
        Me.lblDupDateComp.Text = "Vollständigkeit von Datum"
        Me.lblDupDateComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDupDate
        '
        Me.lblDupDate.AutoSize = true
        Me.lblDupDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDupDate.Location = New System.Drawing.Point(61, 6)
        Me.lblDupDate.Name = "lblDupDate"
        Me.lblDupDate.Size = New System.Drawing.Size(76, 13)
        Me.lblDupDate.TabIndex = 15
        Me.lblDupDate.Text = "Tage Toleranz"
        '
        'nudDupDate
        '
        Me.nudDupDate.Location = New System.Drawing.Point(14, 3)
        Me.nudDupDate.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudDupDate.Name = "nudDupDate"
        Me.nudDupDate.Size = New System.Drawing.Size(44, 20)
        Me.nudDupDate.TabIndex = 1
        Me.nudDupDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDupDate.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'chkDupDateExakt
        '
        Me.chkDupDateExakt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.chkDupDateExakt.AutoSize = true
        Me.chkDupDateExakt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDupDateExakt.Location = New System.Drawing.Point(5, 72)
        Me.chkDupDateExakt.Name = "chkDupDateExakt"
        Me.chkDupDateExakt.Size = New System.Drawing.Size(205, 17)
        Me.chkDupDateExakt.TabIndex = 106
        Me.chkDupDateExakt.Text = "Nur exaktes Datum - ohne Vorsatztext"
        Me.chkDupDateExakt.UseVisualStyleBackColor = true
        '
        'chkDup0Date
        '
        Me.chkDup0Date.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.chkDup0Date.AutoSize = true
        Me.chkDup0Date.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDup0Date.Location = New System.Drawing.Point(5, 92)
        Me.chkDup0Date.Name = "chkDup0Date"
        Me.chkDup0Date.Size = New System.Drawing.Size(275, 17)
        Me.chkDup0Date.TabIndex = 106
        Me.chkDup0Date.Text = "Übereinstimmung bei 1 fehlendem Datm einer Person"
        Me.chkDup0Date.UseVisualStyleBackColor = true
        '
        'lblDupDate1
        '
        Me.lblDupDate1.AutoSize = true
        Me.lblDupDate1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDupDate1.Location = New System.Drawing.Point(1, 7)
        Me.lblDupDate1.Name = "lblDupDate1"
        Me.lblDupDate1.Size = New System.Drawing.Size(13, 13)
        Me.lblDupDate1.TabIndex = 87
        Me.lblDupDate1.Text = "±"
        Me.lblDupDate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDupDateComp
        '
        Me.cmbDupDateComp.DisplayMember = "0"
        Me.cmbDupDateComp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDupDateComp.Items.AddRange(New Object() {"Datum komplett", "fehlender Tag", "fehlende Tag + Monat"})
        Me.cmbDupDateComp.Location = New System.Drawing.Point(14, 45)
        Me.cmbDupDateComp.MaxDropDownItems = 4
        Me.cmbDupDateComp.Name = "cmbDupDateComp"
        Me.cmbDupDateComp.Size = New System.Drawing.Size(136, 21)
        Me.cmbDupDateComp.TabIndex = 0
        '
        'cmbDupDateTyp
        '
        Me.cmbDupDateTyp.DisplayMember = "0"
        Me.cmbDupDateTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDupDateTyp.Items.AddRange(New Object() {"Geburt + Tod", "Geburt, wenn fehlt dann Tod", "nur Geburt", "nur Tod"})
        Me.cmbDupDateTyp.Location = New System.Drawing.Point(182, 45)
        Me.cmbDupDateTyp.MaxDropDownItems = 4
        Me.cmbDupDateTyp.Name = "cmbDupDateTyp"
        Me.cmbDupDateTyp.Size = New System.Drawing.Size(160, 21)
        Me.cmbDupDateTyp.TabIndex = 0
        '
        'chkMul1Nnam
        '
        Me.chkMul1Nnam.AutoSize = true
        Me.chkMul1Nnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMul1Nnam.Location = New System.Drawing.Point(30, 59)
        Me.chkMul1Nnam.Name = "chkMul1Nnam"
        Me.chkMul1Nnam.Size = New System.Drawing.Size(147, 17)
        Me.chkMul1Nnam.TabIndex = 104
        Me.chkMul1Nnam.Text = "nur 1 bei Trennzeichen ..."
        Me.chkMul1Nnam.UseVisualStyleBackColor = true
        '
        'pnlDupOnam
        '
        Me.pnlDupOnam.Controls.Add(Me.lblDupOnamSep)
        Me.pnlDupOnam.Controls.Add(Me.txtDupOnamSep)
        Me.pnlDupOnam.Enabled = false
        Me.pnlDupOnam.Location = New System.Drawing.Point(146, 297)
        Me.pnlDupOnam.Name = "pnlDupOnam"
        Me.pnlDupOnam.Size = New System.Drawing.Size(222, 22)
        Me.pnlDupOnam.TabIndex = 109
        '
        'lblDupOnamSep
        '
        Me.lblDupOnamSep.AutoSize = true
        Me.lblDupOnamSep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDupOnamSep.Location = New System.Drawing.Point(41, 5)
        Me.lblDupOnamSep.Name = "lblDupOnamSep"
        Me.lblDupOnamSep.Size = New System.Drawing.Size(173, 13)
        Me.lblDupOnamSep.TabIndex = 108
        Me.lblDupOnamSep.Text = "Trennzeichen bei mehrfach - max 5"
        Me.lblDupOnamSep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDupOnamSep
        '
        Me.txtDupOnamSep.Location = New System.Drawing.Point(1, 1)
        Me.txtDupOnamSep.MaxLength = 5
        Me.txtDupOnamSep.Name = "txtDupOnamSep"
        Me.txtDupOnamSep.Size = New System.Drawing.Size(34, 20)
        Me.txtDupOnamSep.TabIndex = 107
        Me.txtDupOnamSep.Text = "-* %|"
        '
        'pnlDupNnam
        '
        Me.pnlDupNnam.Controls.Add(Me.lblDupNnamSep)
        Me.pnlDupNnam.Controls.Add(Me.txtDupNnamSep)
        Me.pnlDupNnam.Enabled = false
        Me.pnlDupNnam.Location = New System.Drawing.Point(146, 33)
        Me.pnlDupNnam.Name = "pnlDupNnam"
        Me.pnlDupNnam.Size = New System.Drawing.Size(222, 22)
        Me.pnlDupNnam.TabIndex = 109
        '
        'lblDupNnamSep
        '
        Me.lblDupNnamSep.AutoSize = true
        Me.lblDupNnamSep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDupNnamSep.Location = New System.Drawing.Point(41, 5)
        Me.lblDupNnamSep.Name = "lblDupNnamSep"
        Me.lblDupNnamSep.Size = New System.Drawing.Size(173, 13)
        Me.lblDupNnamSep.TabIndex = 108
        Me.lblDupNnamSep.Text = "Trennzeichen bei mehrfach - max 5"
        Me.lblDupNnamSep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDupNnamSep
        '
        Me.txtDupNnamSep.Location = New System.Drawing.Point(1, 1)
        Me.txtDupNnamSep.MaxLength = 5
        Me.txtDupNnamSep.Name = "txtDupNnamSep"
        Me.txtDupNnamSep.Size = New System.Drawing.Size(34, 20)
        Me.txtDupNnamSep.TabIndex = 107
        Me.txtDupNnamSep.Text = "-* %|"
        '
        'lblDupExpl
        '
        Me.lblDupExpl.AutoSize = true
        Me.lblDupExpl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDupExpl.Location = New System.Drawing.Point(8, 16)
        Me.lblDupExpl.Name = "lblDupExpl"
        Me.lblDupExpl.Size = New System.Drawing.Size(180, 13)
        Me.lblDupExpl.TabIndex = 105
        Me.lblDupExpl.Text = "Min 2 Optionen müssen gewählt sein"
        Me.lblDupExpl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDupNnam
        '
        Me.chkDupNnam.AutoSize = true
        Me.chkDupNnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDupNnam.Location = New System.Drawing.Point(10, 35)
        Me.chkDupNnam.Name = "chkDupNnam"
        Me.chkDupNnam.Size = New System.Drawing.Size(117, 17)
        Me.chkDupNnam.TabIndex = 103
        Me.chkDupNnam.Text = "Nachnamen prüfen"
        Me.chkDupNnam.UseVisualStyleBackColor = true
        '
        'chkDupDate
        '
        Me.chkDupDate.AutoSize = true
        Me.chkDupDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDupDate.Location = New System.Drawing.Point(10, 85)
        Me.chkDupDate.Name = "chkDupDate"
        Me.chkDupDate.Size = New System.Drawing.Size(135, 17)
        Me.chkDupDate.TabIndex = 99
        Me.chkDupDate.Text = "Datum berücksichtigen"
        Me.chkDupDate.UseVisualStyleBackColor = true
        '
        'chkDupVnam
        '
        Me.chkDupVnam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.chkDupVnam.AutoSize = true
        Me.chkDupVnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDupVnam.Location = New System.Drawing.Point(10, 219)
        Me.chkDupVnam.Name = "chkDupVnam"
        Me.chkDupVnam.Size = New System.Drawing.Size(122, 17)
        Me.chkDupVnam.TabIndex = 2
        Me.chkDupVnam.Text = "Duplikate Vornamen"
        Me.chkDupVnam.UseVisualStyleBackColor = true
        '
        'chkMul1Onam
        '
        Me.chkMul1Onam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.chkMul1Onam.AutoSize = true
        Me.chkMul1Onam.Enabled = false
        Me.chkMul1Onam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMul1Onam.Location = New System.Drawing.Point(30, 322)
        Me.chkMul1Onam.Name = "chkMul1Onam"
        Me.chkMul1Onam.Size = New System.Drawing.Size(147, 17)
        Me.chkMul1Onam.TabIndex = 4
        Me.chkMul1Onam.Text = "nur 1 bei Trennzeichen ..."
        Me.chkMul1Onam.UseVisualStyleBackColor = true
        '
        'chkDupOnam
        '
        Me.chkDupOnam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.chkDupOnam.AutoSize = true
        Me.chkDupOnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDupOnam.Location = New System.Drawing.Point(10, 299)
        Me.chkDupOnam.Name = "chkDupOnam"
        Me.chkDupOnam.Size = New System.Drawing.Size(125, 17)
        Me.chkDupOnam.TabIndex = 3
        Me.chkDupOnam.Text = "Duplikate Ortsnamen"
        Me.chkDupOnam.UseVisualStyleBackColor = true
        '
        'tabResult
        '
        Me.tabResult.BackColor = System.Drawing.SystemColors.Control
        Me.tabResult.Controls.Add(Me.lstOut)
        Me.tabResult.Controls.Add(Me.txtId)
        Me.tabResult.Location = New System.Drawing.Point(4, 22)
        Me.tabResult.Name = "tabResult"
        Me.tabResult.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResult.Size = New System.Drawing.Size(740, 377)
        Me.tabResult.TabIndex = 1
        Me.tabResult.Text = "Validier Erg. Liste"
        '
        'lstOut
        '
        Me.lstOut.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lstOut.BackColor = System.Drawing.SystemColors.Control
        Me.lstOut.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstOut.FormattingEnabled = true
        Me.lstOut.HorizontalScrollbar = true
        Me.lstOut.ItemHeight = 14
        Me.lstOut.Location = New System.Drawing.Point(14, 18)
        Me.lstOut.Name = "lstOut"
        Me.lstOut.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOut.Size = New System.Drawing.Size(710, 340)
        Me.lstOut.TabIndex = 41
        '
        'txtId
        '
        Me.txtId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtId.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtId.Location = New System.Drawing.Point(12, 362)
        Me.txtId.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = true
        Me.txtId.Size = New System.Drawing.Size(709, 13)
        Me.txtId.TabIndex = 40
        Me.txtId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabDupl
        '
        Me.tabDupl.BackColor = System.Drawing.SystemColors.Control
        Me.tabDupl.Controls.Add(Me.cmdNoDup)
        Me.tabDupl.Controls.Add(Me.txtGed2)
        Me.tabDupl.Controls.Add(Me.txtGed1)
        Me.tabDupl.Controls.Add(Me.pnlBaseDup)
        Me.tabDupl.Controls.Add(Me.lstGed2)
        Me.tabDupl.Controls.Add(Me.pnlGed1)
        Me.tabDupl.Controls.Add(Me.lstGed1)
        Me.tabDupl.Location = New System.Drawing.Point(4, 22)
        Me.tabDupl.Name = "tabDupl"
        Me.tabDupl.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDupl.Size = New System.Drawing.Size(740, 377)
        Me.tabDupl.TabIndex = 2
        Me.tabDupl.Text = "Ged Duplikat Liste"
        '
        'cmdNoDup
        '
        Me.cmdNoDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdNoDup.Location = New System.Drawing.Point(629, 18)
        Me.cmdNoDup.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdNoDup.Name = "cmdNoDup"
        Me.cmdNoDup.Size = New System.Drawing.Size(79, 20)
        Me.cmdNoDup.TabIndex = 43
        Me.cmdNoDup.Text = "NoDup: 9999"
        '
        'txtGed2
        '
        Me.txtGed2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtGed2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGed2.Location = New System.Drawing.Point(378, 1)
        Me.txtGed2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtGed2.Name = "txtGed2"
        Me.txtGed2.ReadOnly = true
        Me.txtGed2.Size = New System.Drawing.Size(347, 13)
        Me.txtGed2.TabIndex = 42
        '
        'txtGed1
        '
        Me.txtGed1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGed1.Location = New System.Drawing.Point(17, 1)
        Me.txtGed1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtGed1.Name = "txtGed1"
        Me.txtGed1.ReadOnly = true
        Me.txtGed1.Size = New System.Drawing.Size(347, 13)
        Me.txtGed1.TabIndex = 41
        '
        'pnlBaseDup
        '
        Me.pnlBaseDup.Controls.Add(Me.lblFontVal)
        Me.pnlBaseDup.Controls.Add(Me.cmdCopyDup)
        Me.pnlBaseDup.Controls.Add(Me.cmdBrowseDup)
        Me.pnlBaseDup.Controls.Add(Me.cmdSub2)
        Me.pnlBaseDup.Controls.Add(Me.cmdDecDup)
        Me.pnlBaseDup.Controls.Add(Me.cmdIncDup)
        Me.pnlBaseDup.Controls.Add(Me.cmdCopyAllDup)
        Me.pnlBaseDup.Controls.Add(Me.lblFontDup)
        Me.pnlBaseDup.Controls.Add(Me.cmdSub5)
        Me.pnlBaseDup.Controls.Add(Me.cmdAdd4)
        Me.pnlBaseDup.Controls.Add(Me.cmdSub4)
        Me.pnlBaseDup.Controls.Add(Me.cmdZielDup)
        Me.pnlBaseDup.Controls.Add(Me.cmdAdd5)
        Me.pnlBaseDup.Controls.Add(Me.lblZielDup)
        Me.pnlBaseDup.Controls.Add(Me.cmdSub1)
        Me.pnlBaseDup.Controls.Add(Me.txtZielDup)
        Me.pnlBaseDup.Controls.Add(Me.cmdSub3)
        Me.pnlBaseDup.Controls.Add(Me.cmdAdd1)
        Me.pnlBaseDup.Controls.Add(Me.cmdAdd3)
        Me.pnlBaseDup.Controls.Add(Me.cmdAdd2)
        Me.pnlBaseDup.Location = New System.Drawing.Point(3, 343)
        Me.pnlBaseDup.Name = "pnlBaseDup"
        Me.pnlBaseDup.Size = New System.Drawing.Size(734, 26)
        Me.pnlBaseDup.TabIndex = 38
        '
        'lblFontVal
        '
        Me.lblFontVal.AutoSize = true
        Me.lblFontVal.Location = New System.Drawing.Point(88, 7)
        Me.lblFontVal.Name = "lblFontVal"
        Me.lblFontVal.Size = New System.Drawing.Size(13, 13)
        Me.lblFontVal.TabIndex = 97
        Me.lblFontVal.Text = "8"
        '
        'cmdCopyDup
        '
        Me.cmdCopyDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdCopyDup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdCopyDup.Enabled = false
        Me.cmdCopyDup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCopyDup.Image = CType(resources.GetObject("cmdCopyDup.Image"),System.Drawing.Image)
        Me.cmdCopyDup.Location = New System.Drawing.Point(565, 1)
        Me.cmdCopyDup.Name = "cmdCopyDup"
        Me.cmdCopyDup.Size = New System.Drawing.Size(23, 24)
        Me.cmdCopyDup.TabIndex = 43
        Me.cmdCopyDup.UseVisualStyleBackColor = true
        '
        'cmdBrowseDup
        '
        Me.cmdBrowseDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdBrowseDup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdBrowseDup.Enabled = false
        Me.cmdBrowseDup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBrowseDup.Image = CType(resources.GetObject("cmdBrowseDup.Image"),System.Drawing.Image)
        Me.cmdBrowseDup.Location = New System.Drawing.Point(122, 1)
        Me.cmdBrowseDup.Name = "cmdBrowseDup"
        Me.cmdBrowseDup.Size = New System.Drawing.Size(23, 24)
        Me.cmdBrowseDup.TabIndex = 2
        Me.cmdBrowseDup.UseVisualStyleBackColor = true
        '
        'cmdSub2
        '
        Me.cmdSub2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSub2.Location = New System.Drawing.Point(301, 3)
        Me.cmdSub2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSub2.Name = "cmdSub2"
        Me.cmdSub2.Size = New System.Drawing.Size(30, 20)
        Me.cmdSub2.TabIndex = 9
        Me.cmdSub2.Text = "-5"
        '
        'cmdDecDup
        '
        Me.cmdDecDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdDecDup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdDecDup.Location = New System.Drawing.Point(44, 3)
        Me.cmdDecDup.Name = "cmdDecDup"
        Me.cmdDecDup.Size = New System.Drawing.Size(20, 20)
        Me.cmdDecDup.TabIndex = 1
        Me.cmdDecDup.Text = "-"
        '
        'cmdIncDup
        '
        Me.cmdIncDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdIncDup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdIncDup.Location = New System.Drawing.Point(66, 3)
        Me.cmdIncDup.Name = "cmdIncDup"
        Me.cmdIncDup.Size = New System.Drawing.Size(20, 20)
        Me.cmdIncDup.TabIndex = 3
        Me.cmdIncDup.Text = "+"
        '
        'cmdCopyAllDup
        '
        Me.cmdCopyAllDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdCopyAllDup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdCopyAllDup.Enabled = false
        Me.cmdCopyAllDup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCopyAllDup.Image = CType(resources.GetObject("cmdCopyAllDup.Image"),System.Drawing.Image)
        Me.cmdCopyAllDup.Location = New System.Drawing.Point(156, 1)
        Me.cmdCopyAllDup.Name = "cmdCopyAllDup"
        Me.cmdCopyAllDup.Size = New System.Drawing.Size(23, 24)
        Me.cmdCopyAllDup.TabIndex = 44
        Me.cmdCopyAllDup.UseVisualStyleBackColor = true
        '
        'lblFontDup
        '
        Me.lblFontDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblFontDup.Location = New System.Drawing.Point(4, 6)
        Me.lblFontDup.Name = "lblFontDup"
        Me.lblFontDup.Size = New System.Drawing.Size(40, 15)
        Me.lblFontDup.TabIndex = 0
        Me.lblFontDup.Text = "Index:"
        Me.lblFontDup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSub5
        '
        Me.cmdSub5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSub5.Location = New System.Drawing.Point(192, 3)
        Me.cmdSub5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSub5.Name = "cmdSub5"
        Me.cmdSub5.Size = New System.Drawing.Size(36, 20)
        Me.cmdSub5.TabIndex = 6
        Me.cmdSub5.Text = "-500"
        '
        'cmdAdd4
        '
        Me.cmdAdd4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAdd4.Location = New System.Drawing.Point(470, 3)
        Me.cmdAdd4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAdd4.Name = "cmdAdd4"
        Me.cmdAdd4.Size = New System.Drawing.Size(39, 20)
        Me.cmdAdd4.TabIndex = 13
        Me.cmdAdd4.Text = "+100"
        '
        'cmdSub4
        '
        Me.cmdSub4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSub4.Location = New System.Drawing.Point(229, 3)
        Me.cmdSub4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSub4.Name = "cmdSub4"
        Me.cmdSub4.Size = New System.Drawing.Size(36, 20)
        Me.cmdSub4.TabIndex = 7
        Me.cmdSub4.Text = "-100"
        '
        'cmdZielDup
        '
        Me.cmdZielDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdZielDup.BackgroundImage = CType(resources.GetObject("cmdZielDup.BackgroundImage"),System.Drawing.Image)
        Me.cmdZielDup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdZielDup.Location = New System.Drawing.Point(705, 3)
        Me.cmdZielDup.Name = "cmdZielDup"
        Me.cmdZielDup.Size = New System.Drawing.Size(20, 20)
        Me.cmdZielDup.TabIndex = 5
        '
        'cmdAdd5
        '
        Me.cmdAdd5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAdd5.Location = New System.Drawing.Point(510, 3)
        Me.cmdAdd5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAdd5.Name = "cmdAdd5"
        Me.cmdAdd5.Size = New System.Drawing.Size(39, 20)
        Me.cmdAdd5.TabIndex = 14
        Me.cmdAdd5.Text = "+500"
        '
        'lblZielDup
        '
        Me.lblZielDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblZielDup.Location = New System.Drawing.Point(577, 5)
        Me.lblZielDup.Name = "lblZielDup"
        Me.lblZielDup.Size = New System.Drawing.Size(88, 15)
        Me.lblZielDup.TabIndex = 21
        Me.lblZielDup.Text = "Index:"
        Me.lblZielDup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSub1
        '
        Me.cmdSub1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSub1.Location = New System.Drawing.Point(332, 3)
        Me.cmdSub1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSub1.Name = "cmdSub1"
        Me.cmdSub1.Size = New System.Drawing.Size(30, 20)
        Me.cmdSub1.TabIndex = 10
        Me.cmdSub1.Text = "-1"
        '
        'txtZielDup
        '
        Me.txtZielDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtZielDup.Location = New System.Drawing.Point(665, 3)
        Me.txtZielDup.Name = "txtZielDup"
        Me.txtZielDup.Size = New System.Drawing.Size(33, 20)
        Me.txtZielDup.TabIndex = 4
        Me.txtZielDup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdSub3
        '
        Me.cmdSub3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSub3.Location = New System.Drawing.Point(266, 3)
        Me.cmdSub3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSub3.Name = "cmdSub3"
        Me.cmdSub3.Size = New System.Drawing.Size(34, 20)
        Me.cmdSub3.TabIndex = 8
        Me.cmdSub3.Text = "-20"
        '
        'cmdAdd1
        '
        Me.cmdAdd1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAdd1.Location = New System.Drawing.Point(373, 3)
        Me.cmdAdd1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAdd1.Name = "cmdAdd1"
        Me.cmdAdd1.Size = New System.Drawing.Size(30, 20)
        Me.cmdAdd1.TabIndex = 11
        Me.cmdAdd1.Text = "+1"
        '
        'cmdAdd3
        '
        Me.cmdAdd3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAdd3.Location = New System.Drawing.Point(435, 3)
        Me.cmdAdd3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAdd3.Name = "cmdAdd3"
        Me.cmdAdd3.Size = New System.Drawing.Size(34, 20)
        Me.cmdAdd3.TabIndex = 12
        Me.cmdAdd3.Text = "+20"
        '
        'cmdAdd2
        '
        Me.cmdAdd2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAdd2.Location = New System.Drawing.Point(404, 3)
        Me.cmdAdd2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAdd2.Name = "cmdAdd2"
        Me.cmdAdd2.Size = New System.Drawing.Size(30, 20)
        Me.cmdAdd2.TabIndex = 29
        Me.cmdAdd2.Text = "+5"
        '
        'lstGed2
        '
        Me.lstGed2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lstGed2.BackColor = System.Drawing.SystemColors.Control
        Me.lstGed2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstGed2.FormattingEnabled = true
        Me.lstGed2.HorizontalScrollbar = true
        Me.lstGed2.ItemHeight = 16
        Me.lstGed2.Location = New System.Drawing.Point(376, 18)
        Me.lstGed2.Name = "lstGed2"
        Me.lstGed2.Size = New System.Drawing.Size(350, 308)
        Me.lstGed2.TabIndex = 51
        '
        'pnlGed1
        '
        Me.pnlGed1.Controls.Add(Me.cmdChilB)
        Me.pnlGed1.Controls.Add(Me.cmdHWB)
        Me.pnlGed1.Controls.Add(Me.cmdChil)
        Me.pnlGed1.Controls.Add(Me.cmdFamsB)
        Me.pnlGed1.Controls.Add(Me.cmdFamcB)
        Me.pnlGed1.Controls.Add(Me.cmdHW)
        Me.pnlGed1.Controls.Add(Me.cmdFams)
        Me.pnlGed1.Controls.Add(Me.cmdFamc)
        Me.pnlGed1.Location = New System.Drawing.Point(244, 18)
        Me.pnlGed1.Name = "pnlGed1"
        Me.pnlGed1.Size = New System.Drawing.Size(102, 20)
        Me.pnlGed1.TabIndex = 55
        '
        'cmdChilB
        '
        Me.cmdChilB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdChilB.Location = New System.Drawing.Point(82, 0)
        Me.cmdChilB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdChilB.Name = "cmdChilB"
        Me.cmdChilB.Size = New System.Drawing.Size(20, 20)
        Me.cmdChilB.TabIndex = 59
        Me.cmdChilB.Text = "K"
        Me.cmdChilB.Visible = false
        '
        'cmdHWB
        '
        Me.cmdHWB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdHWB.Location = New System.Drawing.Point(63, 0)
        Me.cmdHWB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdHWB.Name = "cmdHWB"
        Me.cmdHWB.Size = New System.Drawing.Size(20, 20)
        Me.cmdHWB.TabIndex = 58
        Me.cmdHWB.Text = "P"
        Me.cmdHWB.Visible = false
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
        'cmdFamsB
        '
        Me.cmdFamsB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdFamsB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdFamsB.Location = New System.Drawing.Point(32, 0)
        Me.cmdFamsB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFamsB.Name = "cmdFamsB"
        Me.cmdFamsB.Size = New System.Drawing.Size(32, 20)
        Me.cmdFamsB.TabIndex = 56
        Me.cmdFamsB.Text = "PC"
        Me.cmdFamsB.Visible = false
        '
        'cmdFamcB
        '
        Me.cmdFamcB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdFamcB.Location = New System.Drawing.Point(1, 0)
        Me.cmdFamcB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFamcB.Name = "cmdFamcB"
        Me.cmdFamcB.Size = New System.Drawing.Size(32, 20)
        Me.cmdFamcB.TabIndex = 57
        Me.cmdFamcB.Text = "PS"
        Me.cmdFamcB.Visible = false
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
        'cmdFams
        '
        Me.cmdFams.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdFams.Location = New System.Drawing.Point(32, 0)
        Me.cmdFams.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFams.Name = "cmdFams"
        Me.cmdFams.Size = New System.Drawing.Size(32, 20)
        Me.cmdFams.TabIndex = 52
        Me.cmdFams.Text = "FP"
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
        'lstGed1
        '
        Me.lstGed1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lstGed1.BackColor = System.Drawing.SystemColors.Control
        Me.lstGed1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstGed1.FormattingEnabled = true
        Me.lstGed1.HorizontalScrollbar = true
        Me.lstGed1.ItemHeight = 16
        Me.lstGed1.Location = New System.Drawing.Point(14, 18)
        Me.lstGed1.Name = "lstGed1"
        Me.lstGed1.Size = New System.Drawing.Size(350, 308)
        Me.lstGed1.TabIndex = 50
        '
        'grpGdsdDatei
        '
        Me.grpGdsdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpGdsdDatei.Controls.Add(Me.cmbGdsdDatei)
        Me.grpGdsdDatei.Controls.Add(Me.cmdGdsdSpeicher)
        Me.grpGdsdDatei.Controls.Add(Me.cmdInitGdsd)
        Me.grpGdsdDatei.Controls.Add(Me.cmdGdsdLade)
        Me.grpGdsdDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGdsdDatei.Location = New System.Drawing.Point(13, 506)
        Me.grpGdsdDatei.Name = "grpGdsdDatei"
        Me.grpGdsdDatei.Size = New System.Drawing.Size(747, 46)
        Me.grpGdsdDatei.TabIndex = 1
        Me.grpGdsdDatei.TabStop = false
        Me.grpGdsdDatei.Text = "Steuerdatei - *.gvsd"
        '
        'cmbGdsdDatei
        '
        Me.cmbGdsdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbGdsdDatei.DisplayMember = "0"
        Me.cmbGdsdDatei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGdsdDatei.Location = New System.Drawing.Point(44, 15)
        Me.cmbGdsdDatei.MaxDropDownItems = 4
        Me.cmbGdsdDatei.Name = "cmbGdsdDatei"
        Me.cmbGdsdDatei.Size = New System.Drawing.Size(624, 21)
        Me.cmbGdsdDatei.TabIndex = 3
        '
        'cmdGdsdSpeicher
        '
        Me.cmdGdsdSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdGdsdSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGdsdSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGdsdSpeicher.Image = CType(resources.GetObject("cmdGdsdSpeicher.Image"),System.Drawing.Image)
        Me.cmdGdsdSpeicher.Location = New System.Drawing.Point(712, 13)
        Me.cmdGdsdSpeicher.Name = "cmdGdsdSpeicher"
        Me.cmdGdsdSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdGdsdSpeicher.TabIndex = 1
        Me.cmdGdsdSpeicher.UseVisualStyleBackColor = true
        '
        'cmdInitGdsd
        '
        Me.cmdInitGdsd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdInitGdsd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInitGdsd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdInitGdsd.Image = CType(resources.GetObject("cmdInitGdsd.Image"),System.Drawing.Image)
        Me.cmdInitGdsd.Location = New System.Drawing.Point(10, 14)
        Me.cmdInitGdsd.Name = "cmdInitGdsd"
        Me.cmdInitGdsd.Size = New System.Drawing.Size(23, 24)
        Me.cmdInitGdsd.TabIndex = 2
        Me.cmdInitGdsd.UseVisualStyleBackColor = true
        '
        'cmdGdsdLade
        '
        Me.cmdGdsdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdGdsdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGdsdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGdsdLade.Image = CType(resources.GetObject("cmdGdsdLade.Image"),System.Drawing.Image)
        Me.cmdGdsdLade.Location = New System.Drawing.Point(681, 14)
        Me.cmdGdsdLade.Name = "cmdGdsdLade"
        Me.cmdGdsdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGdsdLade.TabIndex = 0
        Me.cmdGdsdLade.UseVisualStyleBackColor = true
        '
        'cmdMerge
        '
        Me.cmdMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdMerge.Enabled = false
        Me.cmdMerge.Location = New System.Drawing.Point(570, 560)
        Me.cmdMerge.Name = "cmdMerge"
        Me.cmdMerge.Size = New System.Drawing.Size(64, 24)
        Me.cmdMerge.TabIndex = 7
        Me.cmdMerge.Text = "&Merge"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 600)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(772, 22)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(59, 17)
        Me.tssLabel.Text = "Message1"
        '
        'tssLabelB
        '
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = false
        '
        'grpGedDatei
        '
        Me.grpGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpGedDatei.Controls.Add(Me.cmdEditHead)
        Me.grpGedDatei.Controls.Add(Me.cmdFlipGed)
        Me.grpGedDatei.Controls.Add(Me.lblGed1)
        Me.grpGedDatei.Controls.Add(Me.pnl2Ged)
        Me.grpGedDatei.Controls.Add(Me.cmdGedLade)
        Me.grpGedDatei.Controls.Add(Me.txtGedDatei)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGed)
        Me.grpGedDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGedDatei.Location = New System.Drawing.Point(12, 8)
        Me.grpGedDatei.Name = "grpGedDatei"
        Me.grpGedDatei.Size = New System.Drawing.Size(749, 76)
        Me.grpGedDatei.TabIndex = 0
        Me.grpGedDatei.TabStop = false
        Me.grpGedDatei.Text = "Validiere ged Datei"
        '
        'cmdEditHead
        '
        Me.cmdEditHead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdEditHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdEditHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditHead.Location = New System.Drawing.Point(586, 16)
        Me.cmdEditHead.Name = "cmdEditHead"
        Me.cmdEditHead.Size = New System.Drawing.Size(20, 20)
        Me.cmdEditHead.TabIndex = 25
        Me.cmdEditHead.Text = "H"
        Me.cmdEditHead.Visible = false
        '
        'cmdFlipGed
        '
        Me.cmdFlipGed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdFlipGed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdFlipGed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdFlipGed.Image = CType(resources.GetObject("cmdFlipGed.Image"),System.Drawing.Image)
        Me.cmdFlipGed.Location = New System.Drawing.Point(618, 17)
        Me.cmdFlipGed.Name = "cmdFlipGed"
        Me.cmdFlipGed.Size = New System.Drawing.Size(18, 20)
        Me.cmdFlipGed.TabIndex = 1
        Me.cmdFlipGed.UseVisualStyleBackColor = true
        '
        'lblGed1
        '
        Me.lblGed1.AutoSize = true
        Me.lblGed1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGed1.Location = New System.Drawing.Point(7, 19)
        Me.lblGed1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblGed1.Name = "lblGed1"
        Me.lblGed1.Size = New System.Drawing.Size(16, 13)
        Me.lblGed1.TabIndex = 7
        Me.lblGed1.Text = "1:"
        Me.lblGed1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl2Ged
        '
        Me.pnl2Ged.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnl2Ged.Controls.Add(Me.cmdEditHead2)
        Me.pnl2Ged.Controls.Add(Me.lblGed2)
        Me.pnl2Ged.Controls.Add(Me.cmdClear2Ged)
        Me.pnl2Ged.Controls.Add(Me.cmdGed2Lade)
        Me.pnl2Ged.Controls.Add(Me.txtGed2Datei)
        Me.pnl2Ged.Controls.Add(Me.cmdEdit2Ged)
        Me.pnl2Ged.Location = New System.Drawing.Point(1, 42)
        Me.pnl2Ged.Name = "pnl2Ged"
        Me.pnl2Ged.Size = New System.Drawing.Size(740, 26)
        Me.pnl2Ged.TabIndex = 2
        '
        'cmdEditHead2
        '
        Me.cmdEditHead2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdEditHead2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdEditHead2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditHead2.Location = New System.Drawing.Point(585, 3)
        Me.cmdEditHead2.Name = "cmdEditHead2"
        Me.cmdEditHead2.Size = New System.Drawing.Size(20, 20)
        Me.cmdEditHead2.TabIndex = 25
        Me.cmdEditHead2.Text = "H"
        Me.cmdEditHead2.Visible = false
        '
        'lblGed2
        '
        Me.lblGed2.AutoSize = true
        Me.lblGed2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGed2.Location = New System.Drawing.Point(5, 7)
        Me.lblGed2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblGed2.Name = "lblGed2"
        Me.lblGed2.Size = New System.Drawing.Size(16, 13)
        Me.lblGed2.TabIndex = 6
        Me.lblGed2.Text = "2:"
        Me.lblGed2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClear2Ged
        '
        Me.cmdClear2Ged.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdClear2Ged.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdClear2Ged.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdClear2Ged.Image = CType(resources.GetObject("cmdClear2Ged.Image"),System.Drawing.Image)
        Me.cmdClear2Ged.Location = New System.Drawing.Point(617, 3)
        Me.cmdClear2Ged.Name = "cmdClear2Ged"
        Me.cmdClear2Ged.Size = New System.Drawing.Size(18, 20)
        Me.cmdClear2Ged.TabIndex = 1
        Me.cmdClear2Ged.UseVisualStyleBackColor = true
        '
        'cmdGed2Lade
        '
        Me.cmdGed2Lade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdGed2Lade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGed2Lade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGed2Lade.Image = CType(resources.GetObject("cmdGed2Lade.Image"),System.Drawing.Image)
        Me.cmdGed2Lade.Location = New System.Drawing.Point(645, 1)
        Me.cmdGed2Lade.Name = "cmdGed2Lade"
        Me.cmdGed2Lade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGed2Lade.TabIndex = 0
        Me.cmdGed2Lade.UseVisualStyleBackColor = true
        '
        'txtGed2Datei
        '
        Me.txtGed2Datei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtGed2Datei.Location = New System.Drawing.Point(24, 3)
        Me.txtGed2Datei.Name = "txtGed2Datei"
        Me.txtGed2Datei.ReadOnly = true
        Me.txtGed2Datei.Size = New System.Drawing.Size(581, 20)
        Me.txtGed2Datei.TabIndex = 4
        '
        'cmdEdit2Ged
        '
        Me.cmdEdit2Ged.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdEdit2Ged.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEdit2Ged.Location = New System.Drawing.Point(681, 1)
        Me.cmdEdit2Ged.Name = "cmdEdit2Ged"
        Me.cmdEdit2Ged.Size = New System.Drawing.Size(51, 24)
        Me.cmdEdit2Ged.TabIndex = 2
        Me.cmdEdit2Ged.Text = "Edit"
        Me.cmdEdit2Ged.UseVisualStyleBackColor = true
        '
        'cmdGedLade
        '
        Me.cmdGedLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdGedLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGedLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGedLade.Image = CType(resources.GetObject("cmdGedLade.Image"),System.Drawing.Image)
        Me.cmdGedLade.Location = New System.Drawing.Point(646, 14)
        Me.cmdGedLade.Name = "cmdGedLade"
        Me.cmdGedLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGedLade.TabIndex = 0
        Me.cmdGedLade.UseVisualStyleBackColor = true
        '
        'txtGedDatei
        '
        Me.txtGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtGedDatei.Location = New System.Drawing.Point(25, 16)
        Me.txtGedDatei.Name = "txtGedDatei"
        Me.txtGedDatei.ReadOnly = true
        Me.txtGedDatei.Size = New System.Drawing.Size(581, 20)
        Me.txtGedDatei.TabIndex = 1
        '
        'cmdEditGed
        '
        Me.cmdEditGed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdEditGed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGed.Location = New System.Drawing.Point(682, 14)
        Me.cmdEditGed.Name = "cmdEditGed"
        Me.cmdEditGed.Size = New System.Drawing.Size(51, 24)
        Me.cmdEditGed.TabIndex = 2
        Me.cmdEditGed.Text = "Edit"
        Me.cmdEditGed.UseVisualStyleBackColor = true
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblVersion.Location = New System.Drawing.Point(636, 586)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(130, 12)
        Me.lblVersion.TabIndex = 16
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = true
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(9, 585)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 15
        Me.lblCopyR.Text = "©  Max Mustermann,  2008-2023"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDelLog
        '
        Me.cmdDelLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdDelLog.Enabled = false
        Me.cmdDelLog.Location = New System.Drawing.Point(452, 559)
        Me.cmdDelLog.Name = "cmdDelLog"
        Me.cmdDelLog.Size = New System.Drawing.Size(70, 24)
        Me.cmdDelLog.TabIndex = 6
        Me.cmdDelLog.Text = "&Lösche log"
        '
        'cmdEditLog
        '
        Me.cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdEditLog.Enabled = false
        Me.cmdEditLog.Location = New System.Drawing.Point(380, 559)
        Me.cmdEditLog.Name = "cmdEditLog"
        Me.cmdEditLog.Size = New System.Drawing.Size(64, 24)
        Me.cmdEditLog.TabIndex = 5
        Me.cmdEditLog.Text = "&Edit log"
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdStart.Location = New System.Drawing.Point(145, 559)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(100, 24)
        Me.cmdStart.TabIndex = 0
        Me.cmdStart.Text = "&Start Analyse"
        Me.cmdStart.UseVisualStyleBackColor = true
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(676, 560)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(75, 24)
        Me.cmdSchliessen.TabIndex = 8
        Me.cmdSchliessen.Text = "S&chließen"
        Me.cmdSchliessen.UseVisualStyleBackColor = true
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(305, 604)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(465, 16)
        Me.prbMain.TabIndex = 58
        Me.prbMain.Visible = false
        '
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.FlatAppearance.BorderSize = 0
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.Location = New System.Drawing.Point(100, 563)
        Me.cmdInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(34, 20)
        Me.cmdInfo.TabIndex = 8
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.UseVisualStyleBackColor = true
        Me.cmdInfo.Visible = false
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Enabled = false
        Me.cmdCancel.Location = New System.Drawing.Point(280, 559)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "&Abbruch"
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 500
        Me.ToolTip2.ReshowDelay = 100
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"),System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(61, 558)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 26)
        Me.cmdHome.TabIndex = 76
        Me.cmdHome.UseVisualStyleBackColor = true
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"),System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(20, 558)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 26)
        Me.cmdHilfe.TabIndex = 2
        Me.cmdHilfe.UseVisualStyleBackColor = true
        '
        'GedDup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 622)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.cmdMerge)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdInfo)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.cmdDelLog)
        Me.Controls.Add(Me.grpGdsdDatei)
        Me.Controls.Add(Me.cmdEditLog)
        Me.Controls.Add(Me.cmdHilfe)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.grpGedDatei)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tabBase)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(788, 660)
        Me.Name = "GedDup"
        Me.Text = "Gedcom Duplikate"
        Me.tabBase.ResumeLayout(false)
        Me.tabOptBase.ResumeLayout(false)
        Me.grpOutOption.ResumeLayout(false)
        Me.grpOutOption.PerformLayout
        CType(Me.nudOutPlac,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlChangeDate.ResumeLayout(false)
        Me.pnlChangeDate.PerformLayout
        Me.pnlOptOut.ResumeLayout(false)
        Me.pnlOptOut.PerformLayout
        Me.grpIdOpt.ResumeLayout(false)
        Me.grpIdOpt.PerformLayout
        Me.pnlIdOpt.ResumeLayout(false)
        Me.pnlIdOpt.PerformLayout
        Me.grpReadOption.ResumeLayout(false)
        Me.grpReadOption.PerformLayout
        CType(Me.nudOptPlac,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpSkipName.ResumeLayout(false)
        Me.grpSkipName.PerformLayout
        Me.grpCheck.ResumeLayout(false)
        Me.grpCheck.PerformLayout
        Me.tabFile.ResumeLayout(false)
        Me.pnlFile.ResumeLayout(false)
        Me.pnlFile.PerformLayout
        Me.grpNoDupDatei.ResumeLayout(false)
        Me.grpNoDupDatei.PerformLayout
        Me.grpDataOut.ResumeLayout(false)
        Me.grpDataOut.PerformLayout
        Me.pnlDelList.ResumeLayout(false)
        Me.pnlDelList.PerformLayout
        Me.grpFileKey.ResumeLayout(false)
        Me.grpFileKey.PerformLayout
        Me.tabOptDupl.ResumeLayout(false)
        Me.grpSkipDup.ResumeLayout(false)
        Me.grpSkipDup.PerformLayout
        Me.grpDupOptAus.ResumeLayout(false)
        Me.grpDupOptAus.PerformLayout
        CType(Me.nudListOut,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpDupOptGeneral.ResumeLayout(false)
        Me.grpDupOptGeneral.PerformLayout
        CType(Me.nudMinDat,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpDupOption.ResumeLayout(false)
        Me.grpDupOption.PerformLayout
        Me.pnlDupVnam.ResumeLayout(false)
        Me.pnlDupVnam.PerformLayout
        Me.pnlDupDate.ResumeLayout(false)
        Me.pnlDupDate.PerformLayout
        CType(Me.nudDupDate,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlDupOnam.ResumeLayout(false)
        Me.pnlDupOnam.PerformLayout
        Me.pnlDupNnam.ResumeLayout(false)
        Me.pnlDupNnam.PerformLayout
        Me.tabResult.ResumeLayout(false)
        Me.tabResult.PerformLayout
        Me.tabDupl.ResumeLayout(false)
        Me.tabDupl.PerformLayout
        Me.pnlBaseDup.ResumeLayout(false)
        Me.pnlBaseDup.PerformLayout
        Me.pnlGed1.ResumeLayout(false)
        Me.grpGdsdDatei.ResumeLayout(false)
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.grpGedDatei.ResumeLayout(false)
        Me.grpGedDatei.PerformLayout
        Me.pnl2Ged.ResumeLayout(false)
        Me.pnl2Ged.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

End Class
