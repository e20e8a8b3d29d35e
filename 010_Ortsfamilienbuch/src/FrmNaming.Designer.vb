<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNaming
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNaming))
        Me.sfdNamSave = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.stsPanel = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ofdNamLade = New System.Windows.Forms.OpenFileDialog()
        Me.grpNamDatei = New System.Windows.Forms.GroupBox()
        Me.txtNamDatei = New System.Windows.Forms.TextBox()
        Me.cmdNamSpeicher = New System.Windows.Forms.Button()
        Me.cmdNamLade = New System.Windows.Forms.Button()
        Me.cmdNeu = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.grpNamRdb = New System.Windows.Forms.GroupBox()
        Me.lblDatGrpExp = New System.Windows.Forms.Label()
        Me.cmbDatGrp = New System.Windows.Forms.ComboBox()
        Me.grpDatFeld = New System.Windows.Forms.GroupBox()
        Me.cmdLoeEin = New System.Windows.Forms.Button()
        Me.lblNamExp6 = New System.Windows.Forms.Label()
        Me.lblNamExp3 = New System.Windows.Forms.Label()
        Me.lblNam3 = New System.Windows.Forms.Label()
        Me.cmdIn2Lb = New System.Windows.Forms.Button()
        Me.txtNam2 = New System.Windows.Forms.TextBox()
        Me.txtNam1 = New System.Windows.Forms.TextBox()
        Me.cmdLoeGrp = New System.Windows.Forms.Button()
        Me.lblNamExp2 = New System.Windows.Forms.Label()
        Me.lblNamExp1 = New System.Windows.Forms.Label()
        Me.lstNam = New System.Windows.Forms.ListBox()
        Me.lblNam1 = New System.Windows.Forms.Label()
        Me.lblNam2 = New System.Windows.Forms.Label()
        Me.lblNamExp5 = New System.Windows.Forms.Label()
        Me.lblNamExp4 = New System.Windows.Forms.Label()
        Me.lstNamVari = New System.Windows.Forms.ListBox()
        Me.tabNaming = New System.Windows.Forms.TabControl()
        Me.tabName = New System.Windows.Forms.TabPage()
        Me.tabCode = New System.Windows.Forms.TabPage()
        Me.lblCodeTag = New System.Windows.Forms.Label()
        Me.grpCodeTag = New System.Windows.Forms.GroupBox()
        Me.lblCodeTag2 = New System.Windows.Forms.Label()
        Me.lblCodeTag1 = New System.Windows.Forms.Label()
        Me.cmdCtIn2Lb = New System.Windows.Forms.Button()
        Me.cmdCtDel1 = New System.Windows.Forms.Button()
        Me.cmdCtDelAll = New System.Windows.Forms.Button()
        Me.txtCodeTag = New System.Windows.Forms.TextBox()
        Me.lstCodeTag = New System.Windows.Forms.ListBox()
        Me.lblCodeTag3 = New System.Windows.Forms.Label()
        Me.stsPanel.SuspendLayout()
        Me.grpNamDatei.SuspendLayout()
        Me.grpNamRdb.SuspendLayout()
        Me.grpDatFeld.SuspendLayout()
        Me.tabNaming.SuspendLayout()
        Me.tabName.SuspendLayout()
        Me.tabCode.SuspendLayout()
        Me.grpCodeTag.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 8000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'stsPanel
        '
        Me.stsPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.stsPanel.Location = New System.Drawing.Point(0, 436)
        Me.stsPanel.Name = "stsPanel"
        Me.stsPanel.Size = New System.Drawing.Size(544, 22)
        Me.stsPanel.TabIndex = 6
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
        'grpNamDatei
        '
        Me.grpNamDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNamDatei.Controls.Add(Me.txtNamDatei)
        Me.grpNamDatei.Controls.Add(Me.cmdNamSpeicher)
        Me.grpNamDatei.Controls.Add(Me.cmdNamLade)
        Me.grpNamDatei.Controls.Add(Me.cmdNeu)
        Me.grpNamDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNamDatei.Location = New System.Drawing.Point(8, 379)
        Me.grpNamDatei.Name = "grpNamDatei"
        Me.grpNamDatei.Size = New System.Drawing.Size(440, 44)
        Me.grpNamDatei.TabIndex = 10
        Me.grpNamDatei.TabStop = False
        Me.grpNamDatei.Text = "Benennungsdatei"
        '
        'txtNamDatei
        '
        Me.txtNamDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNamDatei.Location = New System.Drawing.Point(39, 15)
        Me.txtNamDatei.Name = "txtNamDatei"
        Me.txtNamDatei.ReadOnly = True
        Me.txtNamDatei.Size = New System.Drawing.Size(324, 20)
        Me.txtNamDatei.TabIndex = 3
        Me.txtNamDatei.TabStop = False
        Me.txtNamDatei.WordWrap = False
        '
        'cmdNamSpeicher
        '
        Me.cmdNamSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNamSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNamSpeicher.Image = My.Resources.Resources.save
        Me.cmdNamSpeicher.Location = New System.Drawing.Point(407, 12)
        Me.cmdNamSpeicher.Name = "cmdNamSpeicher"
        Me.cmdNamSpeicher.Size = New System.Drawing.Size(23, 25)
        Me.cmdNamSpeicher.TabIndex = 1
        '
        'cmdNamLade
        '
        Me.cmdNamLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNamLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNamLade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNamLade.Image = My.Resources.Resources.open
        Me.cmdNamLade.Location = New System.Drawing.Point(376, 12)
        Me.cmdNamLade.Name = "cmdNamLade"
        Me.cmdNamLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdNamLade.TabIndex = 0
        '
        'cmdNeu
        '
        Me.cmdNeu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNeu.Image = My.Resources.Resources.init
        Me.cmdNeu.Location = New System.Drawing.Point(8, 12)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(23, 24)
        Me.cmdNeu.TabIndex = 2
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(456, 391)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(80, 24)
        Me.cmdSchliessen.TabIndex = 9
        Me.cmdSchliessen.Text = "S&chließen"
        '
        'grpNamRdb
        '
        Me.grpNamRdb.Controls.Add(Me.lblDatGrpExp)
        Me.grpNamRdb.Controls.Add(Me.cmbDatGrp)
        Me.grpNamRdb.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNamRdb.Location = New System.Drawing.Point(8, 8)
        Me.grpNamRdb.Name = "grpNamRdb"
        Me.grpNamRdb.Size = New System.Drawing.Size(504, 56)
        Me.grpNamRdb.TabIndex = 7
        Me.grpNamRdb.TabStop = False
        Me.grpNamRdb.Text = "Datengruppe"
        '
        'lblDatGrpExp
        '
        Me.lblDatGrpExp.AutoSize = True
        Me.lblDatGrpExp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatGrpExp.Location = New System.Drawing.Point(168, 24)
        Me.lblDatGrpExp.Name = "lblDatGrpExp"
        Me.lblDatGrpExp.Size = New System.Drawing.Size(260, 13)
        Me.lblDatGrpExp.TabIndex = 258
        Me.lblDatGrpExp.Text = "Wahl der Datengruppe, danach bearbeiten der Daten"
        '
        'cmbDatGrp
        '
        Me.cmbDatGrp.ItemHeight = 13
        Me.cmbDatGrp.Location = New System.Drawing.Point(16, 20)
        Me.cmbDatGrp.MaxDropDownItems = 14
        Me.cmbDatGrp.Name = "cmbDatGrp"
        Me.cmbDatGrp.Size = New System.Drawing.Size(136, 21)
        Me.cmbDatGrp.TabIndex = 0
        Me.cmbDatGrp.Text = "ComboBox1"
        '
        'grpDatFeld
        '
        Me.grpDatFeld.Controls.Add(Me.cmdLoeEin)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp6)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp3)
        Me.grpDatFeld.Controls.Add(Me.lblNam3)
        Me.grpDatFeld.Controls.Add(Me.cmdIn2Lb)
        Me.grpDatFeld.Controls.Add(Me.txtNam2)
        Me.grpDatFeld.Controls.Add(Me.txtNam1)
        Me.grpDatFeld.Controls.Add(Me.cmdLoeGrp)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp2)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp1)
        Me.grpDatFeld.Controls.Add(Me.lstNam)
        Me.grpDatFeld.Controls.Add(Me.lblNam1)
        Me.grpDatFeld.Controls.Add(Me.lblNam2)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp5)
        Me.grpDatFeld.Controls.Add(Me.lblNamExp4)
        Me.grpDatFeld.Controls.Add(Me.lstNamVari)
        Me.grpDatFeld.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDatFeld.Location = New System.Drawing.Point(8, 65)
        Me.grpDatFeld.Name = "grpDatFeld"
        Me.grpDatFeld.Size = New System.Drawing.Size(504, 264)
        Me.grpDatFeld.TabIndex = 8
        Me.grpDatFeld.TabStop = False
        Me.grpDatFeld.Text = "Benennung für gewählte Datengruppe"
        '
        'cmdLoeEin
        '
        Me.cmdLoeEin.Image = My.Resources.Resources.xk
        Me.cmdLoeEin.Location = New System.Drawing.Point(480, 35)
        Me.cmdLoeEin.Name = "cmdLoeEin"
        Me.cmdLoeEin.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoeEin.TabIndex = 265
        '
        'lblNamExp6
        '
        Me.lblNamExp6.AutoSize = True
        Me.lblNamExp6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNamExp6.Location = New System.Drawing.Point(267, 232)
        Me.lblNamExp6.Name = "lblNamExp6"
        Me.lblNamExp6.Size = New System.Drawing.Size(154, 13)
        Me.lblNamExp6.TabIndex = 262
        Me.lblNamExp6.Text = "TYPE ohne http(s):// eingeben"
        '
        'lblNamExp3
        '
        Me.lblNamExp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamExp3.Location = New System.Drawing.Point(304, 16)
        Me.lblNamExp3.Name = "lblNamExp3"
        Me.lblNamExp3.Size = New System.Drawing.Size(192, 40)
        Me.lblNamExp3.TabIndex = 262
        Me.lblNamExp3.Text = "Ein markierter Eintrag in Listbox kann zur Änderung verschoben werden"
        '
        'lblNam3
        '
        Me.lblNam3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNam3.Location = New System.Drawing.Point(100, 208)
        Me.lblNam3.Name = "lblNam3"
        Me.lblNam3.Size = New System.Drawing.Size(35, 13)
        Me.lblNam3.TabIndex = 260
        Me.lblNam3.Text = "Name"
        '
        'cmdIn2Lb
        '
        Me.cmdIn2Lb.CausesValidation = False
        Me.cmdIn2Lb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIn2Lb.Image = My.Resources.Resources.l1
        Me.cmdIn2Lb.Location = New System.Drawing.Point(464, 208)
        Me.cmdIn2Lb.Name = "cmdIn2Lb"
        Me.cmdIn2Lb.Size = New System.Drawing.Size(20, 16)
        Me.cmdIn2Lb.TabIndex = 3
        '
        'txtNam2
        '
        Me.txtNam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNam2.Location = New System.Drawing.Point(98, 229)
        Me.txtNam2.Name = "txtNam2"
        Me.txtNam2.Size = New System.Drawing.Size(354, 20)
        Me.txtNam2.TabIndex = 2
        '
        'txtNam1
        '
        Me.txtNam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNam1.Location = New System.Drawing.Point(344, 61)
        Me.txtNam1.Name = "txtNam1"
        Me.txtNam1.Size = New System.Drawing.Size(152, 20)
        Me.txtNam1.TabIndex = 1
        '
        'cmdLoeGrp
        '
        Me.cmdLoeGrp.Image = My.Resources.Resources.xk
        Me.cmdLoeGrp.Location = New System.Drawing.Point(264, 16)
        Me.cmdLoeGrp.Name = "cmdLoeGrp"
        Me.cmdLoeGrp.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoeGrp.TabIndex = 4
        '
        'lblNamExp2
        '
        Me.lblNamExp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamExp2.Location = New System.Drawing.Point(304, 112)
        Me.lblNamExp2.Name = "lblNamExp2"
        Me.lblNamExp2.Size = New System.Drawing.Size(192, 44)
        Me.lblNamExp2.TabIndex = 257
        Me.lblNamExp2.Text = "Eingabe von Benennung bzw. Originaltext und Ersatztext, danach verschieben in Lis" & _
    "tbox"
        '
        'lblNamExp1
        '
        Me.lblNamExp1.AutoSize = True
        Me.lblNamExp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamExp1.Location = New System.Drawing.Point(16, 20)
        Me.lblNamExp1.Name = "lblNamExp1"
        Me.lblNamExp1.Size = New System.Drawing.Size(155, 13)
        Me.lblNamExp1.TabIndex = 255
        Me.lblNamExp1.Text = "Format: Originaltext = Ersatztext"
        '
        'lstNam
        '
        Me.lstNam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNam.Location = New System.Drawing.Point(16, 40)
        Me.lstNam.Name = "lstNam"
        Me.lstNam.Size = New System.Drawing.Size(472, 160)
        Me.lstNam.TabIndex = 0
        '
        'lblNam1
        '
        Me.lblNam1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNam1.Location = New System.Drawing.Point(10, 208)
        Me.lblNam1.Name = "lblNam1"
        Me.lblNam1.Size = New System.Drawing.Size(80, 16)
        Me.lblNam1.TabIndex = 221
        Me.lblNam1.Text = "Original"
        Me.lblNam1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNam2
        '
        Me.lblNam2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNam2.Location = New System.Drawing.Point(10, 232)
        Me.lblNam2.Name = "lblNam2"
        Me.lblNam2.Size = New System.Drawing.Size(80, 16)
        Me.lblNam2.TabIndex = 222
        Me.lblNam2.Text = "Ersatz"
        Me.lblNam2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNamExp5
        '
        Me.lblNamExp5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamExp5.Location = New System.Drawing.Point(304, 158)
        Me.lblNamExp5.Name = "lblNamExp5"
        Me.lblNamExp5.Size = New System.Drawing.Size(192, 101)
        Me.lblNamExp5.TabIndex = 264
        Me.lblNamExp5.Text = "Ein .." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "8"
        '
        'lblNamExp4
        '
        Me.lblNamExp4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamExp4.Location = New System.Drawing.Point(304, 160)
        Me.lblNamExp4.Name = "lblNamExp4"
        Me.lblNamExp4.Size = New System.Drawing.Size(192, 80)
        Me.lblNamExp4.TabIndex = 263
        Me.lblNamExp4.Text = "Ein .."
        '
        'lstNamVari
        '
        Me.lstNamVari.Location = New System.Drawing.Point(16, 40)
        Me.lstNamVari.Name = "lstNamVari"
        Me.lstNamVari.Size = New System.Drawing.Size(240, 212)
        Me.lstNamVari.Sorted = True
        Me.lstNamVari.TabIndex = 251
        '
        'tabNaming
        '
        Me.tabNaming.Controls.Add(Me.tabName)
        Me.tabNaming.Controls.Add(Me.tabCode)
        Me.tabNaming.Location = New System.Drawing.Point(8, 8)
        Me.tabNaming.Name = "tabNaming"
        Me.tabNaming.SelectedIndex = 0
        Me.tabNaming.Size = New System.Drawing.Size(528, 365)
        Me.tabNaming.TabIndex = 11
        '
        'tabName
        '
        Me.tabName.BackColor = System.Drawing.SystemColors.Control
        Me.tabName.Controls.Add(Me.grpNamRdb)
        Me.tabName.Controls.Add(Me.grpDatFeld)
        Me.tabName.Location = New System.Drawing.Point(4, 22)
        Me.tabName.Name = "tabName"
        Me.tabName.Padding = New System.Windows.Forms.Padding(3)
        Me.tabName.Size = New System.Drawing.Size(520, 339)
        Me.tabName.TabIndex = 0
        Me.tabName.Text = "Benennung der Parameter"
        '
        'tabCode
        '
        Me.tabCode.BackColor = System.Drawing.SystemColors.Control
        Me.tabCode.Controls.Add(Me.lblCodeTag3)
        Me.tabCode.Controls.Add(Me.lblCodeTag)
        Me.tabCode.Controls.Add(Me.grpCodeTag)
        Me.tabCode.Location = New System.Drawing.Point(4, 22)
        Me.tabCode.Name = "tabCode"
        Me.tabCode.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCode.Size = New System.Drawing.Size(520, 339)
        Me.tabCode.TabIndex = 1
        Me.tabCode.Text = "Definition Code-Tags"
        '
        'lblCodeTag
        '
        Me.lblCodeTag.AutoSize = True
        Me.lblCodeTag.Location = New System.Drawing.Point(12, 12)
        Me.lblCodeTag.Name = "lblCodeTag"
        Me.lblCodeTag.Size = New System.Drawing.Size(313, 65)
        Me.lblCodeTag.TabIndex = 5
        Me.lblCodeTag.Text = resources.GetString("lblCodeTag.Text")
        '
        'grpCodeTag
        '
        Me.grpCodeTag.Controls.Add(Me.lblCodeTag2)
        Me.grpCodeTag.Controls.Add(Me.lblCodeTag1)
        Me.grpCodeTag.Controls.Add(Me.cmdCtIn2Lb)
        Me.grpCodeTag.Controls.Add(Me.cmdCtDel1)
        Me.grpCodeTag.Controls.Add(Me.cmdCtDelAll)
        Me.grpCodeTag.Controls.Add(Me.txtCodeTag)
        Me.grpCodeTag.Controls.Add(Me.lstCodeTag)
        Me.grpCodeTag.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpCodeTag.Location = New System.Drawing.Point(12, 88)
        Me.grpCodeTag.Name = "grpCodeTag"
        Me.grpCodeTag.Size = New System.Drawing.Size(266, 144)
        Me.grpCodeTag.TabIndex = 4
        Me.grpCodeTag.TabStop = False
        Me.grpCodeTag.Text = "Tags der Datengruppe ""Code Werte Sonstige"""
        '
        'lblCodeTag2
        '
        Me.lblCodeTag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeTag2.Location = New System.Drawing.Point(136, 74)
        Me.lblCodeTag2.Name = "lblCodeTag2"
        Me.lblCodeTag2.Size = New System.Drawing.Size(128, 62)
        Me.lblCodeTag2.TabIndex = 10
        Me.lblCodeTag2.Text = "Texte der gelisteten Tags werden beim Einlesen überprüft und ggf. umbenannt"
        '
        'lblCodeTag1
        '
        Me.lblCodeTag1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeTag1.Location = New System.Drawing.Point(136, 48)
        Me.lblCodeTag1.Name = "lblCodeTag1"
        Me.lblCodeTag1.Size = New System.Drawing.Size(108, 26)
        Me.lblCodeTag1.TabIndex = 7
        Me.lblCodeTag1.Text = "Eingabe Tag Name"
        '
        'cmdCtIn2Lb
        '
        Me.cmdCtIn2Lb.Image = My.Resources.Resources.l1
        Me.cmdCtIn2Lb.Location = New System.Drawing.Point(108, 26)
        Me.cmdCtIn2Lb.Name = "cmdCtIn2Lb"
        Me.cmdCtIn2Lb.Size = New System.Drawing.Size(20, 16)
        Me.cmdCtIn2Lb.TabIndex = 6
        '
        'cmdCtDel1
        '
        Me.cmdCtDel1.Image = My.Resources.Resources.r1
        Me.cmdCtDel1.Location = New System.Drawing.Point(108, 74)
        Me.cmdCtDel1.Name = "cmdCtDel1"
        Me.cmdCtDel1.Size = New System.Drawing.Size(20, 16)
        Me.cmdCtDel1.TabIndex = 5
        '
        'cmdCtDelAll
        '
        Me.cmdCtDelAll.Image = My.Resources.Resources.r2
        Me.cmdCtDelAll.Location = New System.Drawing.Point(108, 52)
        Me.cmdCtDelAll.Name = "cmdCtDelAll"
        Me.cmdCtDelAll.Size = New System.Drawing.Size(20, 16)
        Me.cmdCtDelAll.TabIndex = 4
        '
        'txtCodeTag
        '
        Me.txtCodeTag.Location = New System.Drawing.Point(140, 24)
        Me.txtCodeTag.Name = "txtCodeTag"
        Me.txtCodeTag.Size = New System.Drawing.Size(90, 20)
        Me.txtCodeTag.TabIndex = 1
        '
        'lstCodeTag
        '
        Me.lstCodeTag.Location = New System.Drawing.Point(16, 24)
        Me.lstCodeTag.Name = "lstCodeTag"
        Me.lstCodeTag.Size = New System.Drawing.Size(80, 108)
        Me.lstCodeTag.Sorted = True
        Me.lstCodeTag.TabIndex = 0
        '
        'lblCodeTag3
        '
        Me.lblCodeTag3.AutoSize = True
        Me.lblCodeTag3.Location = New System.Drawing.Point(12, 237)
        Me.lblCodeTag3.Name = "lblCodeTag3"
        Me.lblCodeTag3.Size = New System.Drawing.Size(296, 13)
        Me.lblCodeTag3.TabIndex = 6
        Me.lblCodeTag3.Text = "Neben den Tags ... sind alle Tags, beginnend mit ""_"" erlaubt."
        '
        'FrmNaming
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 458)
        Me.Controls.Add(Me.tabNaming)
        Me.Controls.Add(Me.grpNamDatei)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.stsPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(560, 496)
        Me.Name = "FrmNaming"
        Me.ShowInTaskbar = False
        Me.Text = "Benennung der Parameter"
        Me.stsPanel.ResumeLayout(False)
        Me.stsPanel.PerformLayout()
        Me.grpNamDatei.ResumeLayout(False)
        Me.grpNamDatei.PerformLayout()
        Me.grpNamRdb.ResumeLayout(False)
        Me.grpNamRdb.PerformLayout()
        Me.grpDatFeld.ResumeLayout(False)
        Me.grpDatFeld.PerformLayout()
        Me.tabNaming.ResumeLayout(False)
        Me.tabName.ResumeLayout(False)
        Me.tabCode.ResumeLayout(False)
        Me.tabCode.PerformLayout()
        Me.grpCodeTag.ResumeLayout(False)
        Me.grpCodeTag.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sfdNamSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents stsPanel As System.Windows.Forms.StatusStrip
    Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ofdNamLade As System.Windows.Forms.OpenFileDialog
    Friend WithEvents grpNamDatei As System.Windows.Forms.GroupBox
    Friend WithEvents txtNamDatei As System.Windows.Forms.TextBox
    Friend WithEvents cmdNamSpeicher As System.Windows.Forms.Button
    Friend WithEvents cmdNamLade As System.Windows.Forms.Button
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
    Friend WithEvents cmdSchliessen As System.Windows.Forms.Button
    Friend WithEvents grpNamRdb As System.Windows.Forms.GroupBox
    Friend WithEvents lblDatGrpExp As System.Windows.Forms.Label
    Friend WithEvents cmbDatGrp As System.Windows.Forms.ComboBox
    Friend WithEvents grpDatFeld As System.Windows.Forms.GroupBox
    Friend WithEvents lblNamExp3 As System.Windows.Forms.Label
    Friend WithEvents lblNam3 As System.Windows.Forms.Label
    Friend WithEvents cmdIn2Lb As System.Windows.Forms.Button
    Friend WithEvents txtNam2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNam1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdLoeGrp As System.Windows.Forms.Button
    Friend WithEvents lblNamExp2 As System.Windows.Forms.Label
    Friend WithEvents lblNamExp1 As System.Windows.Forms.Label
    Friend WithEvents lstNam As System.Windows.Forms.ListBox
    Friend WithEvents lblNam1 As System.Windows.Forms.Label
    Friend WithEvents lstNamVari As System.Windows.Forms.ListBox
    Friend WithEvents lblNam2 As System.Windows.Forms.Label
    Friend WithEvents lblNamExp4 As System.Windows.Forms.Label
    Friend WithEvents tabNaming As System.Windows.Forms.TabControl
    Friend WithEvents tabName As System.Windows.Forms.TabPage
    Friend WithEvents tabCode As System.Windows.Forms.TabPage
    Friend WithEvents lblCodeTag As System.Windows.Forms.Label
    Friend WithEvents grpCodeTag As System.Windows.Forms.GroupBox
    Friend WithEvents lblCodeTag2 As System.Windows.Forms.Label
    Friend WithEvents lblCodeTag1 As System.Windows.Forms.Label
    Friend WithEvents cmdCtIn2Lb As System.Windows.Forms.Button
    Friend WithEvents cmdCtDel1 As System.Windows.Forms.Button
    Friend WithEvents cmdCtDelAll As System.Windows.Forms.Button
    Friend WithEvents txtCodeTag As System.Windows.Forms.TextBox
    Friend WithEvents lstCodeTag As System.Windows.Forms.ListBox
    Friend WithEvents cmdLoeEin As System.Windows.Forms.Button
    Friend WithEvents lblNamExp5 As System.Windows.Forms.Label
    Friend WithEvents tssLabelB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblNamExp6 As Label
    Friend WithEvents lblCodeTag3 As Label
End Class
