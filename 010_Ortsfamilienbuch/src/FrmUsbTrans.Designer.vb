<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUsbTrans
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
    private sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUsbTrans))
        Me.fbdUsb = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblUsbFold = New System.Windows.Forms.Label()
        Me.txtUsbFold = New System.Windows.Forms.TextBox()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.cmdEnde = New System.Windows.Forms.Button()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.lblPrbMain1 = New System.Windows.Forms.Label()
        Me.lblPrbMain = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdUsbFold = New System.Windows.Forms.Button()
        Me.chkAuto = New System.Windows.Forms.CheckBox()
        Me.cmdDelUsbFold = New System.Windows.Forms.Button()
        Me.stsPanel = New System.Windows.Forms.StatusStrip()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtStartFile = New System.Windows.Forms.TextBox()
        Me.lblStartFile = New System.Windows.Forms.Label()
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.chkStartRename = New System.Windows.Forms.CheckBox()
        Me.pnlStartRename = New System.Windows.Forms.Panel()
        Me.lblStartFileNew = New System.Windows.Forms.Label()
        Me.txtStartFileNew = New System.Windows.Forms.TextBox()
        Me.txtRenameTitEig = New System.Windows.Forms.TextBox()
        Me.rdbRenameTitEig = New System.Windows.Forms.RadioButton()
        Me.txtRenameTitOfb = New System.Windows.Forms.TextBox()
        Me.rdbRenameTitOfb = New System.Windows.Forms.RadioButton()
        Me.chkDelUsbFold = New System.Windows.Forms.CheckBox()
        Me.chkLicDat = New System.Windows.Forms.CheckBox()
        Me.lblLicDat = New System.Windows.Forms.Label()
        Me.stsPanel.SuspendLayout()
        Me.pnlStartRename.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblUsbFold
        '
        Me.lblUsbFold.AutoSize = True
        Me.lblUsbFold.Location = New System.Drawing.Point(16, 16)
        Me.lblUsbFold.Name = "lblUsbFold"
        Me.lblUsbFold.Size = New System.Drawing.Size(347, 13)
        Me.lblUsbFold.TabIndex = 15
        Me.lblUsbFold.Text = "Kopiere Ausgabeverzeichnis in das Transferverzeichnis: Laufwerk:\Pfad"
        Me.lblUsbFold.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUsbFold
        '
        Me.txtUsbFold.Location = New System.Drawing.Point(16, 36)
        Me.txtUsbFold.Name = "txtUsbFold"
        Me.txtUsbFold.ReadOnly = True
        Me.txtUsbFold.Size = New System.Drawing.Size(395, 20)
        Me.txtUsbFold.TabIndex = 14
        Me.txtUsbFold.TabStop = False
        Me.txtUsbFold.WordWrap = False
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(49, 17)
        Me.tssLabel.Text = "aaaaaaa"
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(49, 238)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(381, 16)
        Me.prbMain.TabIndex = 58
        '
        'cmdEnde
        '
        Me.cmdEnde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEnde.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnde.Location = New System.Drawing.Point(383, 266)
        Me.cmdEnde.Name = "cmdEnde"
        Me.cmdEnde.Size = New System.Drawing.Size(80, 24)
        Me.cmdEnde.TabIndex = 3
        Me.cmdEnde.Text = "S&chließen"
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdStart.Location = New System.Drawing.Point(49, 266)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(80, 24)
        Me.cmdStart.TabIndex = 2
        Me.cmdStart.Text = "&Start"
        '
        'lblPrbMain1
        '
        Me.lblPrbMain1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPrbMain1.AutoSize = True
        Me.lblPrbMain1.Location = New System.Drawing.Point(16, 219)
        Me.lblPrbMain1.Name = "lblPrbMain1"
        Me.lblPrbMain1.Size = New System.Drawing.Size(73, 13)
        Me.lblPrbMain1.TabIndex = 61
        Me.lblPrbMain1.Text = "Kopieren von:"
        Me.lblPrbMain1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrbMain
        '
        Me.lblPrbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPrbMain.AutoSize = True
        Me.lblPrbMain.Location = New System.Drawing.Point(95, 219)
        Me.lblPrbMain.Name = "lblPrbMain"
        Me.lblPrbMain.Size = New System.Drawing.Size(61, 13)
        Me.lblPrbMain.TabIndex = 62
        Me.lblPrbMain.Text = "Verzeichnis"
        Me.lblPrbMain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'cmdUsbFold
        '
        Me.cmdUsbFold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdUsbFold.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdUsbFold.Image = CType(resources.GetObject("cmdUsbFold.Image"), System.Drawing.Image)
        Me.cmdUsbFold.Location = New System.Drawing.Point(440, 34)
        Me.cmdUsbFold.Name = "cmdUsbFold"
        Me.cmdUsbFold.Size = New System.Drawing.Size(23, 24)
        Me.cmdUsbFold.TabIndex = 0
        '
        'chkAuto
        '
        Me.chkAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAuto.AutoSize = True
        Me.chkAuto.Location = New System.Drawing.Point(18, 110)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(236, 17)
        Me.chkAuto.TabIndex = 66
        Me.chkAuto.Text = "Erstelle ""autostart.inf"" im Transferverzeichnis"
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'cmdDelUsbFold
        '
        Me.cmdDelUsbFold.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelUsbFold.Image = My.Resources.Resources.delete
        Me.cmdDelUsbFold.Location = New System.Drawing.Point(418, 36)
        Me.cmdDelUsbFold.Name = "cmdDelUsbFold"
        Me.cmdDelUsbFold.Size = New System.Drawing.Size(17, 20)
        Me.cmdDelUsbFold.TabIndex = 68
        '
        'stsPanel
        '
        Me.stsPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabelB, Me.tssLabel})
        Me.stsPanel.Location = New System.Drawing.Point(0, 300)
        Me.stsPanel.Name = "stsPanel"
        Me.stsPanel.Size = New System.Drawing.Size(484, 22)
        Me.stsPanel.TabIndex = 69
        '
        'tssLabelB
        '
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(23, 23)
        '
        'txtStartFile
        '
        Me.txtStartFile.Location = New System.Drawing.Point(97, 62)
        Me.txtStartFile.Name = "txtStartFile"
        Me.txtStartFile.ReadOnly = True
        Me.txtStartFile.Size = New System.Drawing.Size(238, 20)
        Me.txtStartFile.TabIndex = 70
        Me.txtStartFile.TabStop = False
        Me.txtStartFile.WordWrap = False
        '
        'lblStartFile
        '
        Me.lblStartFile.Location = New System.Drawing.Point(15, 66)
        Me.lblStartFile.Name = "lblStartFile"
        Me.lblStartFile.Size = New System.Drawing.Size(81, 13)
        Me.lblStartFile.TabIndex = 71
        Me.lblStartFile.Text = "OFB Startdatei:"
        Me.lblStartFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkStartRename
        '
        Me.chkStartRename.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkStartRename.AutoSize = True
        Me.chkStartRename.Location = New System.Drawing.Point(18, 130)
        Me.chkStartRename.Name = "chkStartRename"
        Me.chkStartRename.Size = New System.Drawing.Size(287, 17)
        Me.chkStartRename.TabIndex = 73
        Me.chkStartRename.Text = "Umbenennen der Startdatei im Transferverzeichnis in ..."
        Me.chkStartRename.UseVisualStyleBackColor = True
        '
        'pnlStartRename
        '
        Me.pnlStartRename.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlStartRename.Controls.Add(Me.lblStartFileNew)
        Me.pnlStartRename.Controls.Add(Me.txtStartFileNew)
        Me.pnlStartRename.Controls.Add(Me.txtRenameTitEig)
        Me.pnlStartRename.Controls.Add(Me.rdbRenameTitEig)
        Me.pnlStartRename.Controls.Add(Me.txtRenameTitOfb)
        Me.pnlStartRename.Controls.Add(Me.rdbRenameTitOfb)
        Me.pnlStartRename.Enabled = False
        Me.pnlStartRename.Location = New System.Drawing.Point(30, 148)
        Me.pnlStartRename.Name = "pnlStartRename"
        Me.pnlStartRename.Size = New System.Drawing.Size(440, 67)
        Me.pnlStartRename.TabIndex = 74
        '
        'lblStartFileNew
        '
        Me.lblStartFileNew.Location = New System.Drawing.Point(3, 48)
        Me.lblStartFileNew.Name = "lblStartFileNew"
        Me.lblStartFileNew.Size = New System.Drawing.Size(88, 13)
        Me.lblStartFileNew.TabIndex = 76
        Me.lblStartFileNew.Text = "Startdatei neu:"
        Me.lblStartFileNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStartFileNew
        '
        Me.txtStartFileNew.Location = New System.Drawing.Point(92, 44)
        Me.txtStartFileNew.Name = "txtStartFileNew"
        Me.txtStartFileNew.ReadOnly = True
        Me.txtStartFileNew.Size = New System.Drawing.Size(343, 20)
        Me.txtStartFileNew.TabIndex = 75
        Me.txtStartFileNew.TabStop = False
        Me.txtStartFileNew.WordWrap = False
        '
        'txtRenameTitEig
        '
        Me.txtRenameTitEig.Enabled = False
        Me.txtRenameTitEig.Location = New System.Drawing.Point(92, 22)
        Me.txtRenameTitEig.Name = "txtRenameTitEig"
        Me.txtRenameTitEig.Size = New System.Drawing.Size(343, 20)
        Me.txtRenameTitEig.TabIndex = 74
        '
        'rdbRenameTitEig
        '
        Me.rdbRenameTitEig.AutoSize = True
        Me.rdbRenameTitEig.Location = New System.Drawing.Point(6, 23)
        Me.rdbRenameTitEig.Name = "rdbRenameTitEig"
        Me.rdbRenameTitEig.Size = New System.Drawing.Size(84, 17)
        Me.rdbRenameTitEig.TabIndex = 73
        Me.rdbRenameTitEig.Text = "Eigener Titel"
        Me.rdbRenameTitEig.UseVisualStyleBackColor = True
        '
        'txtRenameTitOfb
        '
        Me.txtRenameTitOfb.Location = New System.Drawing.Point(92, 1)
        Me.txtRenameTitOfb.Name = "txtRenameTitOfb"
        Me.txtRenameTitOfb.ReadOnly = True
        Me.txtRenameTitOfb.Size = New System.Drawing.Size(343, 20)
        Me.txtRenameTitOfb.TabIndex = 72
        Me.txtRenameTitOfb.TabStop = False
        Me.txtRenameTitOfb.Text = "Xxx"
        Me.txtRenameTitOfb.WordWrap = False
        '
        'rdbRenameTitOfb
        '
        Me.rdbRenameTitOfb.AutoSize = True
        Me.rdbRenameTitOfb.Checked = True
        Me.rdbRenameTitOfb.Location = New System.Drawing.Point(6, 2)
        Me.rdbRenameTitOfb.Name = "rdbRenameTitOfb"
        Me.rdbRenameTitOfb.Size = New System.Drawing.Size(69, 17)
        Me.rdbRenameTitOfb.TabIndex = 0
        Me.rdbRenameTitOfb.TabStop = True
        Me.rdbRenameTitOfb.Text = "OFB Titel"
        Me.rdbRenameTitOfb.UseVisualStyleBackColor = True
        '
        'chkDelUsbFold
        '
        Me.chkDelUsbFold.AutoSize = True
        Me.chkDelUsbFold.Location = New System.Drawing.Point(19, 90)
        Me.chkDelUsbFold.Name = "chkDelUsbFold"
        Me.chkDelUsbFold.Size = New System.Drawing.Size(323, 17)
        Me.chkDelUsbFold.TabIndex = 75
        Me.chkDelUsbFold.Text = "Lösche nach ""Start"" vorhandene Daten im Transferverzeichnis"
        Me.chkDelUsbFold.UseVisualStyleBackColor = True
        '
        'chkLicDat
        '
        Me.chkLicDat.AutoSize = True
        Me.chkLicDat.Location = New System.Drawing.Point(350, 90)
        Me.chkLicDat.Name = "chkLicDat"
        Me.chkLicDat.TabIndex = 76
        Me.chkLicDat.UseVisualStyleBackColor = True
        '
        'lblLicDat
        '
        Me.lblLicDat.AutoSize = True
        Me.lblLicDat.Location = New System.Drawing.Point(350, 110)
        Me.lblLicDat.Name = "lblLicDat"
        '
        'frmUsbTrans
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 322)
        Me.Controls.Add(Me.lblStartFile)
        Me.Controls.Add(Me.chkDelUsbFold)
        Me.Controls.Add(Me.chkLicDat)
        Me.Controls.Add(Me.lblLicDat)
        Me.Controls.Add(Me.txtStartFile)
        Me.Controls.Add(Me.pnlStartRename)
        Me.Controls.Add(Me.chkStartRename)
        Me.Controls.Add(Me.stsPanel)
        Me.Controls.Add(Me.cmdDelUsbFold)
        Me.Controls.Add(Me.chkAuto)
        Me.Controls.Add(Me.lblPrbMain)
        Me.Controls.Add(Me.lblPrbMain1)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdEnde)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.lblUsbFold)
        Me.Controls.Add(Me.txtUsbFold)
        Me.Controls.Add(Me.cmdUsbFold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 340)
        Me.Name = "frmUsbTrans"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "USB/CD/DVD Transfer"
        Me.stsPanel.ResumeLayout(false)
        Me.stsPanel.PerformLayout
        Me.pnlStartRename.ResumeLayout(false)
        Me.pnlStartRename.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents fbdUsb As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblUsbFold As System.Windows.Forms.Label
    Friend WithEvents txtUsbFold As System.Windows.Forms.TextBox
    Friend WithEvents cmdUsbFold As System.Windows.Forms.Button
    Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents prbMain As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdEnde As System.Windows.Forms.Button
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents lblPrbMain1 As System.Windows.Forms.Label
    Friend WithEvents lblPrbMain As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDelUsbFold As System.Windows.Forms.Button
    Friend WithEvents stsPanel As System.Windows.Forms.StatusStrip
    Friend WithEvents tssLabelB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtStartFile As System.Windows.Forms.TextBox
    Friend WithEvents lblStartFile As System.Windows.Forms.Label
    Friend WithEvents fileLade As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkStartRename As System.Windows.Forms.CheckBox
    Friend WithEvents pnlStartRename As System.Windows.Forms.Panel
    Friend WithEvents txtRenameTitEig As System.Windows.Forms.TextBox
    Friend WithEvents rdbRenameTitEig As System.Windows.Forms.RadioButton
    Friend WithEvents txtRenameTitOfb As System.Windows.Forms.TextBox
    Friend WithEvents rdbRenameTitOfb As System.Windows.Forms.RadioButton
    Friend WithEvents lblStartFileNew As System.Windows.Forms.Label
    Friend WithEvents txtStartFileNew As System.Windows.Forms.TextBox
    Friend WithEvents chkDelUsbFold As CheckBox
    Friend WithEvents chkLicDat As CheckBox
    Friend WithEvents lblLicDat As Label
End Class
