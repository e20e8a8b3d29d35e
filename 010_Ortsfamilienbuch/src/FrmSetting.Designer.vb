<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSetting
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSetting))
		Me.grpOptNoSave = New System.Windows.Forms.GroupBox()
		Me.chkEinDatOut = New System.Windows.Forms.CheckBox()
		Me.grpSetting = New System.Windows.Forms.GroupBox()
		Me.chkNoIndex = New System.Windows.Forms.CheckBox()
		Me.chkInetCheck = New System.Windows.Forms.CheckBox()
		Me.chkOut1Elt = New System.Windows.Forms.CheckBox()
		Me.lblWarn = New System.Windows.Forms.Label()
		Me.nudWarn = New System.Windows.Forms.NumericUpDown()
		Me.lblHomepage = New System.Windows.Forms.Label()
		Me.cmdOutLng = New System.Windows.Forms.Button()
		Me.lblOutLng = New System.Windows.Forms.Label()
		Me.txtOutLng = New System.Windows.Forms.TextBox()
		Me.lblIdxFnam = New System.Windows.Forms.Label()
		Me.txtIdxFnam = New System.Windows.Forms.TextBox()
		Me.chkLogFile = New System.Windows.Forms.CheckBox()
		Me.chkVersion = New System.Windows.Forms.CheckBox()
		Me.chkLogBirtOut = New System.Windows.Forms.CheckBox()
		Me.chkGedEdit = New System.Windows.Forms.CheckBox()
		Me.chkOgpEdit = New System.Windows.Forms.CheckBox()
		Me.chkIdxFnam = New System.Windows.Forms.CheckBox()
		Me.cmdLogTextEditNeu = New System.Windows.Forms.Button()
		Me.cmdLogTextEdit = New System.Windows.Forms.Button()
		Me.lblLogTextEdit = New System.Windows.Forms.Label()
		Me.txtLogTextEdit = New System.Windows.Forms.TextBox()
		Me.cmdBaseFolder = New System.Windows.Forms.Button()
		Me.lblBaseFolder = New System.Windows.Forms.Label()
		Me.txtBaseFolder = New System.Windows.Forms.TextBox()
		Me.cmdBaseFolderNeu = New System.Windows.Forms.Button()
		Me.cmdGedTextEditNeu = New System.Windows.Forms.Button()
		Me.cmdGedTextEdit = New System.Windows.Forms.Button()
		Me.lblGedTextEdit = New System.Windows.Forms.Label()
		Me.txtGedTextEdit = New System.Windows.Forms.TextBox()
		Me.cmdSaveSetting = New System.Windows.Forms.Button()
		Me.cmdLoadSetting = New System.Windows.Forms.Button()
		Me.cmdSchliessen = New System.Windows.Forms.Button()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
		Me.stsPanel = New System.Windows.Forms.StatusStrip()
		Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
		Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
		Me.fileLade = New System.Windows.Forms.OpenFileDialog()
		Me.fbdBaseFolder = New System.Windows.Forms.FolderBrowserDialog()
		Me.grpOfbBritetix = New System.Windows.Forms.GroupBox()
		Me.lblDefFiles = New System.Windows.Forms.Label()
		Me.nudDefFiles = New System.Windows.Forms.NumericUpDown()
		Me.chkHeadEdit = New System.Windows.Forms.CheckBox()
		Me.grpOptNoSave.SuspendLayout()
		Me.grpSetting.SuspendLayout()
		CType(Me.nudWarn, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.stsPanel.SuspendLayout()
		Me.grpOfbBritetix.SuspendLayout()
		CType(Me.nudDefFiles, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'grpOptNoSave
		'
		Me.grpOptNoSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.grpOptNoSave.Controls.Add(Me.chkEinDatOut)
		Me.grpOptNoSave.ForeColor = System.Drawing.SystemColors.Highlight
		Me.grpOptNoSave.Location = New System.Drawing.Point(12, 358)
		Me.grpOptNoSave.Name = "grpOptNoSave"
		Me.grpOptNoSave.Size = New System.Drawing.Size(520, 40)
		Me.grpOptNoSave.TabIndex = 3
		Me.grpOptNoSave.TabStop = False
		Me.grpOptNoSave.Text = "Spezialoptionen - nicht gespeichert"
		'
		'chkEinDatOut
		'
		Me.chkEinDatOut.AutoSize = True
		Me.chkEinDatOut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEinDatOut.Location = New System.Drawing.Point(16, 16)
		Me.chkEinDatOut.Name = "chkEinDatOut"
		Me.chkEinDatOut.Size = New System.Drawing.Size(149, 17)
		Me.chkEinDatOut.TabIndex = 0
		Me.chkEinDatOut.Text = "unterdrücke Einzeldateien"
		Me.chkEinDatOut.UseVisualStyleBackColor = True
		'
		'grpSetting
		'
		Me.grpSetting.Controls.Add(Me.chkIdxFnam)
		Me.grpSetting.Controls.Add(Me.chkNoIndex)
		Me.grpSetting.Controls.Add(Me.chkInetCheck)
		Me.grpSetting.Controls.Add(Me.chkOut1Elt)
		Me.grpSetting.Controls.Add(Me.lblWarn)
		Me.grpSetting.Controls.Add(Me.nudWarn)
		Me.grpSetting.Controls.Add(Me.lblHomepage)
		Me.grpSetting.Controls.Add(Me.cmdOutLng)
		Me.grpSetting.Controls.Add(Me.lblOutLng)
		Me.grpSetting.Controls.Add(Me.txtOutLng)
		Me.grpSetting.Controls.Add(Me.lblIdxFnam)
		Me.grpSetting.Controls.Add(Me.txtIdxFnam)
		Me.grpSetting.Controls.Add(Me.chkLogFile)
		Me.grpSetting.Controls.Add(Me.chkVersion)
		Me.grpSetting.Controls.Add(Me.chkHeadEdit)
		Me.grpSetting.Controls.Add(Me.chkGedEdit)
		Me.grpSetting.Controls.Add(Me.chkOgpEdit)
		Me.grpSetting.Controls.Add(Me.chkLogBirtOut)
		Me.grpSetting.ForeColor = System.Drawing.SystemColors.Highlight
		Me.grpSetting.Location = New System.Drawing.Point(12, 6)
		Me.grpSetting.Name = "grpSetting"
		Me.grpSetting.Size = New System.Drawing.Size(520, 180)
		Me.grpSetting.TabIndex = 2
		Me.grpSetting.TabStop = False
		Me.grpSetting.Text = "Spezial Optionen"
		'
		'chkNoIndex
		'
		Me.chkNoIndex.AutoSize = True
		Me.chkNoIndex.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkNoIndex.Location = New System.Drawing.Point(270, 75)
		Me.chkNoIndex.Name = "chkNoIndex"
		Me.chkNoIndex.Size = New System.Drawing.Size(176, 17)
		Me.chkNoIndex.TabIndex = 115
		Me.chkNoIndex.Text = "Einfügen ""noindex"" in html-Kopf"
		Me.chkNoIndex.UseVisualStyleBackColor = True
		'
		'chkInetCheck
		'
		Me.chkInetCheck.AutoSize = True
		Me.chkInetCheck.CheckAlign = System.Drawing.ContentAlignment.TopLeft
		Me.chkInetCheck.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkInetCheck.Location = New System.Drawing.Point(270, 91)
		Me.chkInetCheck.Name = "chkInetCheck"
		Me.chkInetCheck.Size = New System.Drawing.Size(211, 30)
		Me.chkInetCheck.TabIndex = 99
		Me.chkInetCheck.Text = "Keine Internet Prüfung für WWW, URL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und OBJE.FILE"
		Me.chkInetCheck.UseVisualStyleBackColor = True
		'
		'chkOut1Elt
		'
		Me.chkOut1Elt.AutoSize = True
		Me.chkOut1Elt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkOut1Elt.Location = New System.Drawing.Point(270, 57)
		Me.chkOut1Elt.Name = "chkOut1Elt"
		Me.chkOut1Elt.Size = New System.Drawing.Size(203, 17)
		Me.chkOut1Elt.TabIndex = 98
		Me.chkOut1Elt.Text = "Schreibe Datei mit Fam mit 1 Elternteil"
		Me.chkOut1Elt.UseVisualStyleBackColor = True
		'
		'lblWarn
		'
		Me.lblWarn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWarn.Location = New System.Drawing.Point(75, 129)
		Me.lblWarn.Name = "lblWarn"
		Me.lblWarn.Size = New System.Drawing.Size(287, 43)
		Me.lblWarn.TabIndex = 89
		Me.lblWarn.Text = "Warnhinweis bei mehr Personen in Liste für ""Gesamtdatei"", ""geteilte Verzeichnislis" & _
	"ten"" und ""aufteilen Einzeldateien in .. Unterverzeichnisse"""
		Me.lblWarn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'nudWarn
		'
		Me.nudWarn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.nudWarn.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
		Me.nudWarn.Location = New System.Drawing.Point(16, 131)
		Me.nudWarn.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
		Me.nudWarn.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
		Me.nudWarn.Name = "nudWarn"
		Me.nudWarn.Size = New System.Drawing.Size(54, 20)
		Me.nudWarn.TabIndex = 88
		Me.nudWarn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudWarn.Value = New Decimal(New Integer() {5000, 0, 0, 0})
		'
		'lblHomepage
		'
		Me.lblHomepage.AutoSize = True
		Me.lblHomepage.Enabled = False
		Me.lblHomepage.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblHomepage.Location = New System.Drawing.Point(32, 106)
		Me.lblHomepage.Name = "lblHomepage"
		Me.lblHomepage.Size = New System.Drawing.Size(0, 13)
		Me.lblHomepage.TabIndex = 25
		Me.lblHomepage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cmdOutLng
		'
		Me.cmdOutLng.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOutLng.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOutLng.Image = My.Resources.Resources.open
		Me.cmdOutLng.Location = New System.Drawing.Point(482, 143)
		Me.cmdOutLng.Name = "cmdOutLng"
		Me.cmdOutLng.Size = New System.Drawing.Size(23, 24)
		Me.cmdOutLng.TabIndex = 16
		'
		'lblOutLng
		'
		Me.lblOutLng.AutoSize = True
		Me.lblOutLng.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblOutLng.Location = New System.Drawing.Point(385, 130)
		Me.lblOutLng.Name = "lblOutLng"
		Me.lblOutLng.Size = New System.Drawing.Size(87, 13)
		Me.lblOutLng.TabIndex = 19
		Me.lblOutLng.Text = "Ausgabesprache"
		Me.lblOutLng.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtOutLng
		'
		Me.txtOutLng.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtOutLng.Location = New System.Drawing.Point(388, 146)
		Me.txtOutLng.Name = "txtOutLng"
		Me.txtOutLng.ReadOnly = True
		Me.txtOutLng.Size = New System.Drawing.Size(87, 20)
		Me.txtOutLng.TabIndex = 18
		Me.txtOutLng.TabStop = False
		Me.txtOutLng.WordWrap = False
		'
		'lblIdxFnam
		'
		Me.lblIdxFnam.Enabled = False
		Me.lblIdxFnam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIdxFnam.Location = New System.Drawing.Point(206, 16)
		Me.lblIdxFnam.Name = "lblIdxFnam"
		Me.lblIdxFnam.Size = New System.Drawing.Size(76, 16)
		Me.lblIdxFnam.TabIndex = 13
		Me.lblIdxFnam.Text = "Dateiname:"
		Me.lblIdxFnam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtIdxFnam
		'
		Me.txtIdxFnam.Enabled = False
		Me.txtIdxFnam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtIdxFnam.Location = New System.Drawing.Point(284, 14)
		Me.txtIdxFnam.Name = "txtIdxFnam"
		Me.txtIdxFnam.Size = New System.Drawing.Size(222, 20)
		Me.txtIdxFnam.TabIndex = 1
		'
		'chkLogFile
		'
		Me.chkLogFile.AutoSize = True
		Me.chkLogFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkLogFile.Location = New System.Drawing.Point(16, 105)
		Me.chkLogFile.Name = "chkLogFile"
		Me.chkLogFile.Size = New System.Drawing.Size(188, 17)
		Me.chkLogFile.TabIndex = 8
		Me.chkLogFile.Text = "Öffne Log-Datei in Standard Editor"
		Me.chkLogFile.UseVisualStyleBackColor = True
		'
		'chkVersion
		'
		Me.chkVersion.AutoSize = True
		Me.chkVersion.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVersion.Location = New System.Drawing.Point(270, 41)
		Me.chkVersion.Name = "chkVersion"
		Me.chkVersion.Size = New System.Drawing.Size(176, 17)
		Me.chkVersion.TabIndex = 10
		Me.chkVersion.Text = "Schreibe Version-Nr. in Fußnote"
		Me.chkVersion.UseVisualStyleBackColor = True
		'
		'chkLogBirtOut
		'
		Me.chkLogBirtOut.AutoSize = True
		Me.chkLogBirtOut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkLogBirtOut.Location = New System.Drawing.Point(16, 89)
		Me.chkLogBirtOut.Name = "chkLogBirtOut"
		Me.chkLogBirtOut.Size = New System.Drawing.Size(217, 17)
		Me.chkLogBirtOut.TabIndex = 9
		Me.chkLogBirtOut.Text = "Zufügen *-Datum zu [NAME] in log-Datei"
		Me.chkLogBirtOut.UseVisualStyleBackColor = True
		'
		'chkGedEdit
		'
		Me.chkGedEdit.AutoSize = True
		Me.chkGedEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGedEdit.Location = New System.Drawing.Point(16, 37)
		Me.chkGedEdit.Name = "chkGedEdit"
		Me.chkGedEdit.Size = New System.Drawing.Size(165, 17)
		Me.chkGedEdit.TabIndex = 2
		Me.chkGedEdit.Text = "Zeige Schaltfäche ""ged""-Edit"
		Me.chkGedEdit.UseVisualStyleBackColor = True
		'
		'chkOgpEdit
		'
		Me.chkOgpEdit.AutoSize = True
		Me.chkOgpEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkOgpEdit.Location = New System.Drawing.Point(16, 53)
		Me.chkOgpEdit.Name = "chkOgpEdit"
		Me.chkOgpEdit.Size = New System.Drawing.Size(165, 17)
		Me.chkOgpEdit.TabIndex = 3
		Me.chkOgpEdit.Text = "Zeige Schaltfäche ""ogp""-Edit"
		Me.chkOgpEdit.UseVisualStyleBackColor = True
		'
		'chkIdxFnam
		'
		Me.chkIdxFnam.AutoSize = True
		Me.chkIdxFnam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIdxFnam.Location = New System.Drawing.Point(16, 16)
		Me.chkIdxFnam.Name = "chkIdxFnam"
		Me.chkIdxFnam.Size = New System.Drawing.Size(195, 17)
		Me.chkIdxFnam.TabIndex = 0
		Me.chkIdxFnam.Text = "Ändere Dateiname für Übersichtliste"
		Me.chkIdxFnam.UseVisualStyleBackColor = True
		'
		'cmdLogTextEditNeu
		'
		Me.cmdLogTextEditNeu.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLogTextEditNeu.Image = My.Resources.Resources.xk
		Me.cmdLogTextEditNeu.Location = New System.Drawing.Point(462, 110)
		Me.cmdLogTextEditNeu.Name = "cmdLogTextEditNeu"
		Me.cmdLogTextEditNeu.Size = New System.Drawing.Size(16, 20)
		Me.cmdLogTextEditNeu.TabIndex = 95
		'
		'cmdLogTextEdit
		'
		Me.cmdLogTextEdit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdLogTextEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLogTextEdit.Image = My.Resources.Resources.open
		Me.cmdLogTextEdit.Location = New System.Drawing.Point(482, 107)
		Me.cmdLogTextEdit.Name = "cmdLogTextEdit"
		Me.cmdLogTextEdit.Size = New System.Drawing.Size(23, 24)
		Me.cmdLogTextEdit.TabIndex = 96
		'
		'lblLogTextEdit
		'
		Me.lblLogTextEdit.AutoSize = True
		Me.lblLogTextEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLogTextEdit.Location = New System.Drawing.Point(11, 94)
		Me.lblLogTextEdit.Name = "lblLogTextEdit"
		Me.lblLogTextEdit.Size = New System.Drawing.Size(57, 13)
		Me.lblLogTextEdit.TabIndex = 97
		Me.lblLogTextEdit.Text = "Texteditor:"
		Me.lblLogTextEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtLogTextEdit
		'
		Me.txtLogTextEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtLogTextEdit.Location = New System.Drawing.Point(15, 110)
		Me.txtLogTextEdit.Name = "txtLogTextEdit"
		Me.txtLogTextEdit.ReadOnly = True
		Me.txtLogTextEdit.Size = New System.Drawing.Size(441, 20)
		Me.txtLogTextEdit.TabIndex = 94
		Me.txtLogTextEdit.TabStop = False
		Me.txtLogTextEdit.WordWrap = False
		'
		'cmdBaseFolder
		'
		Me.cmdBaseFolder.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdBaseFolder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBaseFolder.Image = My.Resources.Resources.open
		Me.cmdBaseFolder.Location = New System.Drawing.Point(329, 29)
		Me.cmdBaseFolder.Name = "cmdBaseFolder"
		Me.cmdBaseFolder.Size = New System.Drawing.Size(23, 24)
		Me.cmdBaseFolder.TabIndex = 92
		'
		'lblBaseFolder
		'
		Me.lblBaseFolder.AutoSize = True
		Me.lblBaseFolder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBaseFolder.Location = New System.Drawing.Point(11, 15)
		Me.lblBaseFolder.Name = "lblBaseFolder"
		Me.lblBaseFolder.Size = New System.Drawing.Size(169, 13)
		Me.lblBaseFolder.TabIndex = 91
		Me.lblBaseFolder.Text = "Basisverzeichnis für Steuerdateien"
		Me.lblBaseFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtBaseFolder
		'
		Me.txtBaseFolder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtBaseFolder.Location = New System.Drawing.Point(15, 31)
		Me.txtBaseFolder.Name = "txtBaseFolder"
		Me.txtBaseFolder.ReadOnly = True
		Me.txtBaseFolder.Size = New System.Drawing.Size(287, 20)
		Me.txtBaseFolder.TabIndex = 90
		Me.txtBaseFolder.TabStop = False
		Me.txtBaseFolder.WordWrap = False
		'
		'cmdBaseFolderNeu
		'
		Me.cmdBaseFolderNeu.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBaseFolderNeu.Image = My.Resources.Resources.xk
		Me.cmdBaseFolderNeu.Location = New System.Drawing.Point(308, 32)
		Me.cmdBaseFolderNeu.Name = "cmdBaseFolderNeu"
		Me.cmdBaseFolderNeu.Size = New System.Drawing.Size(16, 20)
		Me.cmdBaseFolderNeu.TabIndex = 14
		'
		'cmdGedTextEditNeu
		'
		Me.cmdGedTextEditNeu.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGedTextEditNeu.Image = My.Resources.Resources.xk
		Me.cmdGedTextEditNeu.Location = New System.Drawing.Point(462, 71)
		Me.cmdGedTextEditNeu.Name = "cmdGedTextEditNeu"
		Me.cmdGedTextEditNeu.Size = New System.Drawing.Size(16, 20)
		Me.cmdGedTextEditNeu.TabIndex = 14
		'
		'cmdGedTextEdit
		'
		Me.cmdGedTextEdit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdGedTextEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGedTextEdit.Image = My.Resources.Resources.open
		Me.cmdGedTextEdit.Location = New System.Drawing.Point(482, 68)
		Me.cmdGedTextEdit.Name = "cmdGedTextEdit"
		Me.cmdGedTextEdit.Size = New System.Drawing.Size(23, 24)
		Me.cmdGedTextEdit.TabIndex = 15
		'
		'lblGedTextEdit
		'
		Me.lblGedTextEdit.AutoSize = True
		Me.lblGedTextEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGedTextEdit.Location = New System.Drawing.Point(11, 55)
		Me.lblGedTextEdit.Name = "lblGedTextEdit"
		Me.lblGedTextEdit.Size = New System.Drawing.Size(57, 13)
		Me.lblGedTextEdit.TabIndex = 16
		Me.lblGedTextEdit.Text = "Texteditor:"
		Me.lblGedTextEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtGedTextEdit
		'
		Me.txtGedTextEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtGedTextEdit.Location = New System.Drawing.Point(15, 71)
		Me.txtGedTextEdit.Name = "txtGedTextEdit"
		Me.txtGedTextEdit.ReadOnly = True
		Me.txtGedTextEdit.Size = New System.Drawing.Size(441, 20)
		Me.txtGedTextEdit.TabIndex = 14
		Me.txtGedTextEdit.TabStop = False
		Me.txtGedTextEdit.WordWrap = False
		'
		'cmdSaveSetting
		'
		Me.cmdSaveSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdSaveSetting.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveSetting.Location = New System.Drawing.Point(169, 412)
		Me.cmdSaveSetting.Name = "cmdSaveSetting"
		Me.cmdSaveSetting.Size = New System.Drawing.Size(221, 24)
		Me.cmdSaveSetting.TabIndex = 18
		Me.cmdSaveSetting.Text = "Speichern als Grundeinstellungen"
		'
		'cmdLoadSetting
		'
		Me.cmdLoadSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdLoadSetting.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLoadSetting.Location = New System.Drawing.Point(22, 412)
		Me.cmdLoadSetting.Name = "cmdLoadSetting"
		Me.cmdLoadSetting.Size = New System.Drawing.Size(78, 24)
		Me.cmdLoadSetting.TabIndex = 17
		Me.cmdLoadSetting.Text = "Neu"
		'
		'cmdSchliessen
		'
		Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdSchliessen.Location = New System.Drawing.Point(443, 412)
		Me.cmdSchliessen.Name = "cmdSchliessen"
		Me.cmdSchliessen.Size = New System.Drawing.Size(80, 24)
		Me.cmdSchliessen.TabIndex = 23
		Me.cmdSchliessen.Text = "S&chließen"
		'
		'ToolTip1
		'
		Me.ToolTip1.AutomaticDelay = 400
		Me.ToolTip1.AutoPopDelay = 8000
		Me.ToolTip1.InitialDelay = 100
		Me.ToolTip1.ReshowDelay = 80
		'
		'ToolTip2
		'
		Me.ToolTip2.AutomaticDelay = 400
		Me.ToolTip2.AutoPopDelay = 10000
		Me.ToolTip2.InitialDelay = 100
		Me.ToolTip2.ReshowDelay = 80
		'
		'ToolTip3
		'
		Me.ToolTip3.AutomaticDelay = 400
		Me.ToolTip3.AutoPopDelay = 15000
		Me.ToolTip3.InitialDelay = 100
		Me.ToolTip3.ReshowDelay = 80
		'
		'stsPanel
		'
		Me.stsPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
		Me.stsPanel.Location = New System.Drawing.Point(0, 449)
		Me.stsPanel.Name = "stsPanel"
		Me.stsPanel.Size = New System.Drawing.Size(544, 22)
		Me.stsPanel.TabIndex = 24
		Me.stsPanel.Text = "StatusStrip1"
		'
		'tssLabel
		'
		Me.tssLabel.Name = "tssLabel"
		Me.tssLabel.Size = New System.Drawing.Size(43, 17)
		Me.tssLabel.Text = "aaaaaa"
		'
		'tssLabelB
		'
		Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
		Me.tssLabelB.Name = "tssLabelB"
		Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
		Me.tssLabelB.Text = "Message1"
		Me.tssLabelB.Visible = False
		'
		'grpOfbBritetix
		'
		Me.grpOfbBritetix.Controls.Add(Me.lblDefFiles)
		Me.grpOfbBritetix.Controls.Add(Me.nudDefFiles)
		Me.grpOfbBritetix.Controls.Add(Me.lblBaseFolder)
		Me.grpOfbBritetix.Controls.Add(Me.cmdLogTextEditNeu)
		Me.grpOfbBritetix.Controls.Add(Me.txtGedTextEdit)
		Me.grpOfbBritetix.Controls.Add(Me.cmdLogTextEdit)
		Me.grpOfbBritetix.Controls.Add(Me.lblGedTextEdit)
		Me.grpOfbBritetix.Controls.Add(Me.lblLogTextEdit)
		Me.grpOfbBritetix.Controls.Add(Me.cmdGedTextEdit)
		Me.grpOfbBritetix.Controls.Add(Me.txtLogTextEdit)
		Me.grpOfbBritetix.Controls.Add(Me.cmdGedTextEditNeu)
		Me.grpOfbBritetix.Controls.Add(Me.cmdBaseFolderNeu)
		Me.grpOfbBritetix.Controls.Add(Me.cmdBaseFolder)
		Me.grpOfbBritetix.Controls.Add(Me.txtBaseFolder)
		Me.grpOfbBritetix.ForeColor = System.Drawing.SystemColors.Highlight
		Me.grpOfbBritetix.Location = New System.Drawing.Point(12, 188)
		Me.grpOfbBritetix.Name = "grpOfbBritetix"
		Me.grpOfbBritetix.Size = New System.Drawing.Size(520, 168)
		Me.grpOfbBritetix.TabIndex = 25
		Me.grpOfbBritetix.TabStop = False
		Me.grpOfbBritetix.Text = "Einstellungen für OFB + BRITETIX"
		'
		'lblDefFiles
		'
		Me.lblDefFiles.AutoSize = True
		Me.lblDefFiles.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDefFiles.Location = New System.Drawing.Point(51, 140)
		Me.lblDefFiles.Name = "lblDefFiles"
		Me.lblDefFiles.Size = New System.Drawing.Size(181, 13)
		Me.lblDefFiles.TabIndex = 99
		Me.lblDefFiles.Text = "Definitionsdateien in DropDown Liste"
		'
		'nudDefFiles
		'
		Me.nudDefFiles.ForeColor = System.Drawing.SystemColors.ControlText
		Me.nudDefFiles.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.nudDefFiles.Location = New System.Drawing.Point(15, 138)
		Me.nudDefFiles.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
		Me.nudDefFiles.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
		Me.nudDefFiles.Name = "nudDefFiles"
		Me.nudDefFiles.Size = New System.Drawing.Size(36, 20)
		Me.nudDefFiles.TabIndex = 98
		Me.nudDefFiles.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudDefFiles.Value = New Decimal(New Integer() {10, 0, 0, 0})
		'
		'chkHeadEdit
		'
		Me.chkHeadEdit.AutoSize = True
		Me.chkHeadEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkHeadEdit.Location = New System.Drawing.Point(16, 69)
		Me.chkHeadEdit.Name = "chkHeadEdit"
		Me.chkHeadEdit.Size = New System.Drawing.Size(177, 17)
		Me.chkHeadEdit.TabIndex = 2
		Me.chkHeadEdit.Text = "Zeige Schaltfäche ""HEAD""-Edit"
		Me.chkHeadEdit.UseVisualStyleBackColor = True
		'
		'FrmSetting
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(544, 471)
		Me.Controls.Add(Me.grpOfbBritetix)
		Me.Controls.Add(Me.stsPanel)
		Me.Controls.Add(Me.cmdSchliessen)
		Me.Controls.Add(Me.grpOptNoSave)
		Me.Controls.Add(Me.grpSetting)
		Me.Controls.Add(Me.cmdSaveSetting)
		Me.Controls.Add(Me.cmdLoadSetting)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MinimumSize = New System.Drawing.Size(560, 484)
		Me.Name = "FrmSetting"
		Me.Text = "OFB - Einstellungen"
		Me.grpOptNoSave.ResumeLayout(False)
		Me.grpOptNoSave.PerformLayout()
		Me.grpSetting.ResumeLayout(False)
		Me.grpSetting.PerformLayout()
		CType(Me.nudWarn, System.ComponentModel.ISupportInitialize).EndInit()
		Me.stsPanel.ResumeLayout(False)
		Me.stsPanel.PerformLayout()
		Me.grpOfbBritetix.ResumeLayout(False)
		Me.grpOfbBritetix.PerformLayout()
		CType(Me.nudDefFiles, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents grpOptNoSave As System.Windows.Forms.GroupBox
	Friend WithEvents chkEinDatOut As System.Windows.Forms.CheckBox
	Friend WithEvents grpSetting As System.Windows.Forms.GroupBox
	Friend WithEvents cmdBaseFolder As System.Windows.Forms.Button
	Friend WithEvents lblBaseFolder As System.Windows.Forms.Label
	Friend WithEvents txtBaseFolder As System.Windows.Forms.TextBox
	Friend WithEvents lblWarn As System.Windows.Forms.Label
	Friend WithEvents nudWarn As System.Windows.Forms.NumericUpDown
	Friend WithEvents lblHomepage As System.Windows.Forms.Label
	Friend WithEvents cmdOutLng As System.Windows.Forms.Button
	Friend WithEvents lblOutLng As System.Windows.Forms.Label
	Friend WithEvents txtOutLng As System.Windows.Forms.TextBox
	Friend WithEvents cmdBaseFolderNeu As System.Windows.Forms.Button
	Friend WithEvents cmdGedTextEditNeu As System.Windows.Forms.Button
	Friend WithEvents cmdSaveSetting As System.Windows.Forms.Button
	Friend WithEvents cmdGedTextEdit As System.Windows.Forms.Button
	Friend WithEvents cmdLoadSetting As System.Windows.Forms.Button
	Friend WithEvents lblGedTextEdit As System.Windows.Forms.Label
	Friend WithEvents txtGedTextEdit As System.Windows.Forms.TextBox
	Friend WithEvents lblIdxFnam As System.Windows.Forms.Label
	Friend WithEvents txtIdxFnam As System.Windows.Forms.TextBox
	Friend WithEvents chkLogFile As System.Windows.Forms.CheckBox
	Friend WithEvents chkVersion As System.Windows.Forms.CheckBox
	Friend WithEvents chkLogBirtOut As System.Windows.Forms.CheckBox
	Friend WithEvents chkGedEdit As System.Windows.Forms.CheckBox
	Friend WithEvents chkOgpEdit As System.Windows.Forms.CheckBox
	Friend WithEvents chkIdxFnam As System.Windows.Forms.CheckBox
	Friend WithEvents cmdSchliessen As System.Windows.Forms.Button
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
	Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
	Friend WithEvents stsPanel As System.Windows.Forms.StatusStrip
	Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents fileLade As System.Windows.Forms.OpenFileDialog
	Friend WithEvents fbdBaseFolder As System.Windows.Forms.FolderBrowserDialog
	Friend WithEvents cmdLogTextEditNeu As System.Windows.Forms.Button
	Friend WithEvents cmdLogTextEdit As System.Windows.Forms.Button
	Friend WithEvents lblLogTextEdit As System.Windows.Forms.Label
	Friend WithEvents txtLogTextEdit As System.Windows.Forms.TextBox
	Friend WithEvents tssLabelB As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents chkOut1Elt As System.Windows.Forms.CheckBox
	Friend WithEvents grpOfbBritetix As System.Windows.Forms.GroupBox
	Friend WithEvents lblDefFiles As System.Windows.Forms.Label
	Friend WithEvents nudDefFiles As System.Windows.Forms.NumericUpDown
	Friend WithEvents chkInetCheck As System.Windows.Forms.CheckBox
	Friend WithEvents chkNoIndex As System.Windows.Forms.CheckBox
	Friend WithEvents chkHeadEdit As System.Windows.Forms.CheckBox
End Class
