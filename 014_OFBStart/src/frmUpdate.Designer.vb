<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdate))
        Me.lblExpl1 = New System.Windows.Forms.Label()
        Me.cmdCheck = New System.Windows.Forms.Button()
        Me.lstVers = New System.Windows.Forms.ListBox()
        Me.lblPgm = New System.Windows.Forms.Label()
        Me.lblServer = New System.Windows.Forms.Label()
        Me.lblInst = New System.Windows.Forms.Label()
        Me.cmdEnde = New System.Windows.Forms.Button()
        Me.stsPanel = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDownload = New System.Windows.Forms.Button()
        Me.pnlVers = New System.Windows.Forms.Panel()
        Me.lblNoNew = New System.Windows.Forms.Label()
        Me.pnlUguide = New System.Windows.Forms.Panel()
        Me.chkUg12 = New System.Windows.Forms.CheckBox()
        Me.chkUg11 = New System.Windows.Forms.CheckBox()
        Me.chkUg10 = New System.Windows.Forms.CheckBox()
        Me.chkUg9 = New System.Windows.Forms.CheckBox()
        Me.chkUg8 = New System.Windows.Forms.CheckBox()
        Me.chkUg7 = New System.Windows.Forms.CheckBox()
        Me.chkUg6 = New System.Windows.Forms.CheckBox()
        Me.chkUg5 = New System.Windows.Forms.CheckBox()
        Me.chkUg4 = New System.Windows.Forms.CheckBox()
        Me.chkUg3 = New System.Windows.Forms.CheckBox()
        Me.chkUg2 = New System.Windows.Forms.CheckBox()
        Me.chkUg1 = New System.Windows.Forms.CheckBox()
        Me.lblUguide = New System.Windows.Forms.Label()
        Me.cmdInstall = New System.Windows.Forms.Button()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.chkUg13 = New System.Windows.Forms.CheckBox()
        Me.stsPanel.SuspendLayout()
        Me.pnlVers.SuspendLayout()
        Me.pnlUguide.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblExpl1
        '
        Me.lblExpl1.AutoSize = True
        Me.lblExpl1.Location = New System.Drawing.Point(16, 11)
        Me.lblExpl1.Name = "lblExpl1"
        Me.lblExpl1.Size = New System.Drawing.Size(285, 26)
        Me.lblExpl1.TabIndex = 0
        Me.lblExpl1.Text = "Stellen Sie sicher, dass Sie mit dem Intenet verbunden sind" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und Ihre Firewal" & _
    "l diesem Programm den Zugriff erlaubt."
        '
        'cmdCheck
        '
        Me.cmdCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCheck.Location = New System.Drawing.Point(376, 15)
        Me.cmdCheck.Name = "cmdCheck"
        Me.cmdCheck.Size = New System.Drawing.Size(80, 22)
        Me.cmdCheck.TabIndex = 0
        Me.cmdCheck.Text = "&Start"
        Me.cmdCheck.UseVisualStyleBackColor = True
        '
        'lstVers
        '
        Me.lstVers.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstVers.FormattingEnabled = True
        Me.lstVers.ItemHeight = 14
        Me.lstVers.Location = New System.Drawing.Point(3, 21)
        Me.lstVers.Name = "lstVers"
        Me.lstVers.Size = New System.Drawing.Size(335, 130)
        Me.lstVers.TabIndex = 2
        '
        'lblPgm
        '
        Me.lblPgm.AutoSize = True
        Me.lblPgm.Location = New System.Drawing.Point(3, 3)
        Me.lblPgm.Name = "lblPgm"
        Me.lblPgm.Size = New System.Drawing.Size(54, 13)
        Me.lblPgm.TabIndex = 3
        Me.lblPgm.Text = "Programm"
        '
        'lblServer
        '
        Me.lblServer.AutoSize = True
        Me.lblServer.Location = New System.Drawing.Point(249, 3)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(56, 13)
        Me.lblServer.TabIndex = 4
        Me.lblServer.Text = "auf Server"
        '
        'lblInst
        '
        Me.lblInst.AutoSize = True
        Me.lblInst.Location = New System.Drawing.Point(127, 3)
        Me.lblInst.Name = "lblInst"
        Me.lblInst.Size = New System.Drawing.Size(91, 13)
        Me.lblInst.TabIndex = 5
        Me.lblInst.Text = "installiert:   auf PC"
        '
        'cmdEnde
        '
        Me.cmdEnde.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEnde.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnde.Location = New System.Drawing.Point(376, 174)
        Me.cmdEnde.Name = "cmdEnde"
        Me.cmdEnde.Size = New System.Drawing.Size(80, 22)
        Me.cmdEnde.TabIndex = 4
        Me.cmdEnde.Text = "S&chließen"
        '
        'stsPanel
        '
        Me.stsPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel})
        Me.stsPanel.Location = New System.Drawing.Point(0, 346)
        Me.stsPanel.Name = "stsPanel"
        Me.stsPanel.Size = New System.Drawing.Size(472, 22)
        Me.stsPanel.TabIndex = 61
        Me.stsPanel.Text = "StatusStrip1"
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(67, 17)
        Me.tssLabel.Text = "aaaaaaaaaa"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'cmdDownload
        '
        Me.cmdDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDownload.Location = New System.Drawing.Point(376, 110)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(80, 22)
        Me.cmdDownload.TabIndex = 2
        Me.cmdDownload.Text = "&Download"
        Me.cmdDownload.UseVisualStyleBackColor = True
        '
        'pnlVers
        '
        Me.pnlVers.Controls.Add(Me.lstVers)
        Me.pnlVers.Controls.Add(Me.lblPgm)
        Me.pnlVers.Controls.Add(Me.lblServer)
        Me.pnlVers.Controls.Add(Me.lblInst)
        Me.pnlVers.Location = New System.Drawing.Point(16, 43)
        Me.pnlVers.Name = "pnlVers"
        Me.pnlVers.Size = New System.Drawing.Size(344, 156)
        Me.pnlVers.TabIndex = 63
        '
        'lblNoNew
        '
        Me.lblNoNew.AutoSize = True
        Me.lblNoNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoNew.Location = New System.Drawing.Point(16, 66)
        Me.lblNoNew.Name = "lblNoNew"
        Me.lblNoNew.Size = New System.Drawing.Size(233, 15)
        Me.lblNoNew.TabIndex = 64
        Me.lblNoNew.Text = "Keine neue Version auf dem Server"
        '
        'pnlUguide
        '
        Me.pnlUguide.Controls.Add(Me.chkUg13)
        Me.pnlUguide.Controls.Add(Me.chkUg12)
        Me.pnlUguide.Controls.Add(Me.chkUg11)
        Me.pnlUguide.Controls.Add(Me.chkUg10)
        Me.pnlUguide.Controls.Add(Me.chkUg9)
        Me.pnlUguide.Controls.Add(Me.chkUg8)
        Me.pnlUguide.Controls.Add(Me.chkUg7)
        Me.pnlUguide.Controls.Add(Me.chkUg6)
        Me.pnlUguide.Controls.Add(Me.chkUg5)
        Me.pnlUguide.Controls.Add(Me.chkUg4)
        Me.pnlUguide.Controls.Add(Me.chkUg3)
        Me.pnlUguide.Controls.Add(Me.chkUg2)
        Me.pnlUguide.Controls.Add(Me.chkUg1)
        Me.pnlUguide.Controls.Add(Me.lblUguide)
        Me.pnlUguide.Location = New System.Drawing.Point(13, 201)
        Me.pnlUguide.Name = "pnlUguide"
        Me.pnlUguide.Size = New System.Drawing.Size(457, 142)
        Me.pnlUguide.TabIndex = 1
        '
        'chkUg12
        '
        Me.chkUg12.AutoSize = True
        Me.chkUg12.Checked = True
        Me.chkUg12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg12.Location = New System.Drawing.Point(230, 88)
        Me.chkUg12.Name = "chkUg12"
        Me.chkUg12.Size = New System.Drawing.Size(81, 17)
        Me.chkUg12.TabIndex = 10
        Me.chkUg12.Text = "CheckBox1"
        Me.chkUg12.UseVisualStyleBackColor = True
        '
        'chkUg11
        '
        Me.chkUg11.AutoSize = True
        Me.chkUg11.Checked = True
        Me.chkUg11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg11.Location = New System.Drawing.Point(230, 72)
        Me.chkUg11.Name = "chkUg11"
        Me.chkUg11.Size = New System.Drawing.Size(87, 17)
        Me.chkUg11.TabIndex = 9
        Me.chkUg11.Text = "CheckBox10"
        Me.chkUg11.UseVisualStyleBackColor = True
        '
        'chkUg10
        '
        Me.chkUg10.AutoSize = True
        Me.chkUg10.Checked = True
        Me.chkUg10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg10.Location = New System.Drawing.Point(230, 56)
        Me.chkUg10.Name = "chkUg10"
        Me.chkUg10.Size = New System.Drawing.Size(87, 17)
        Me.chkUg10.TabIndex = 9
        Me.chkUg10.Text = "CheckBox10"
        Me.chkUg10.UseVisualStyleBackColor = True
        '
        'chkUg9
        '
        Me.chkUg9.AutoSize = True
        Me.chkUg9.Checked = True
        Me.chkUg9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg9.Location = New System.Drawing.Point(230, 40)
        Me.chkUg9.Name = "chkUg9"
        Me.chkUg9.Size = New System.Drawing.Size(81, 17)
        Me.chkUg9.TabIndex = 8
        Me.chkUg9.Text = "CheckBox9"
        Me.chkUg9.UseVisualStyleBackColor = True
        '
        'chkUg8
        '
        Me.chkUg8.AutoSize = True
        Me.chkUg8.Checked = True
        Me.chkUg8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg8.Location = New System.Drawing.Point(230, 24)
        Me.chkUg8.Name = "chkUg8"
        Me.chkUg8.Size = New System.Drawing.Size(81, 17)
        Me.chkUg8.TabIndex = 7
        Me.chkUg8.Text = "CheckBox8"
        Me.chkUg8.UseVisualStyleBackColor = True
        '
        'chkUg7
        '
        Me.chkUg7.AutoSize = True
        Me.chkUg7.Checked = True
        Me.chkUg7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg7.Location = New System.Drawing.Point(12, 120)
        Me.chkUg7.Name = "chkUg7"
        Me.chkUg7.Size = New System.Drawing.Size(81, 17)
        Me.chkUg7.TabIndex = 6
        Me.chkUg7.Text = "CheckBox7"
        Me.chkUg7.UseVisualStyleBackColor = True
        '
        'chkUg6
        '
        Me.chkUg6.AutoSize = True
        Me.chkUg6.Checked = True
        Me.chkUg6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg6.Location = New System.Drawing.Point(12, 104)
        Me.chkUg6.Name = "chkUg6"
        Me.chkUg6.Size = New System.Drawing.Size(81, 17)
        Me.chkUg6.TabIndex = 5
        Me.chkUg6.Text = "CheckBox6"
        Me.chkUg6.UseVisualStyleBackColor = True
        '
        'chkUg5
        '
        Me.chkUg5.AutoSize = True
        Me.chkUg5.Checked = True
        Me.chkUg5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg5.Location = New System.Drawing.Point(12, 88)
        Me.chkUg5.Name = "chkUg5"
        Me.chkUg5.Size = New System.Drawing.Size(81, 17)
        Me.chkUg5.TabIndex = 4
        Me.chkUg5.Text = "CheckBox5"
        Me.chkUg5.UseVisualStyleBackColor = True
        '
        'chkUg4
        '
        Me.chkUg4.AutoSize = True
        Me.chkUg4.Checked = True
        Me.chkUg4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg4.Location = New System.Drawing.Point(12, 72)
        Me.chkUg4.Name = "chkUg4"
        Me.chkUg4.Size = New System.Drawing.Size(50, 17)
        Me.chkUg4.TabIndex = 3
        Me.chkUg4.Text = "chk4"
        Me.chkUg4.UseVisualStyleBackColor = True
        '
        'chkUg3
        '
        Me.chkUg3.AutoSize = True
        Me.chkUg3.Checked = True
        Me.chkUg3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg3.Location = New System.Drawing.Point(12, 56)
        Me.chkUg3.Name = "chkUg3"
        Me.chkUg3.Size = New System.Drawing.Size(81, 17)
        Me.chkUg3.TabIndex = 2
        Me.chkUg3.Text = "CheckBox3"
        Me.chkUg3.UseVisualStyleBackColor = True
        '
        'chkUg2
        '
        Me.chkUg2.AutoSize = True
        Me.chkUg2.Checked = True
        Me.chkUg2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg2.Location = New System.Drawing.Point(12, 40)
        Me.chkUg2.Name = "chkUg2"
        Me.chkUg2.Size = New System.Drawing.Size(81, 17)
        Me.chkUg2.TabIndex = 1
        Me.chkUg2.Text = "CheckBox2"
        Me.chkUg2.UseVisualStyleBackColor = True
        '
        'chkUg1
        '
        Me.chkUg1.AutoSize = True
        Me.chkUg1.Checked = True
        Me.chkUg1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg1.Location = New System.Drawing.Point(12, 24)
        Me.chkUg1.Name = "chkUg1"
        Me.chkUg1.Size = New System.Drawing.Size(81, 17)
        Me.chkUg1.TabIndex = 0
        Me.chkUg1.Text = "CheckBox1"
        Me.chkUg1.UseVisualStyleBackColor = True
        '
        'lblUguide
        '
        Me.lblUguide.AutoSize = True
        Me.lblUguide.Location = New System.Drawing.Point(3, 8)
        Me.lblUguide.Name = "lblUguide"
        Me.lblUguide.Size = New System.Drawing.Size(132, 13)
        Me.lblUguide.TabIndex = 0
        Me.lblUguide.Text = "Handbücher einschliessen"
        '
        'cmdInstall
        '
        Me.cmdInstall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdInstall.Location = New System.Drawing.Point(376, 142)
        Me.cmdInstall.Name = "cmdInstall"
        Me.cmdInstall.Size = New System.Drawing.Size(80, 22)
        Me.cmdInstall.TabIndex = 3
        Me.cmdInstall.Text = "&Installation"
        Me.cmdInstall.UseVisualStyleBackColor = True
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(294, 351)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(176, 12)
        Me.prbMain.Step = 1
        Me.prbMain.TabIndex = 65
        Me.prbMain.Visible = False
        '
        'chkUg13
        '
        Me.chkUg13.AutoSize = True
        Me.chkUg13.Checked = True
        Me.chkUg13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg13.Location = New System.Drawing.Point(230, 104)
        Me.chkUg13.Name = "chkUg13"
        Me.chkUg13.Size = New System.Drawing.Size(81, 17)
        Me.chkUg13.TabIndex = 10
        Me.chkUg13.Text = "CheckBox1"
        Me.chkUg13.UseVisualStyleBackColor = True
        '
        'frmUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 368)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.cmdInstall)
        Me.Controls.Add(Me.pnlUguide)
        Me.Controls.Add(Me.lblNoNew)
        Me.Controls.Add(Me.pnlVers)
        Me.Controls.Add(Me.cmdDownload)
        Me.Controls.Add(Me.stsPanel)
        Me.Controls.Add(Me.cmdEnde)
        Me.Controls.Add(Me.cmdCheck)
        Me.Controls.Add(Me.lblExpl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(488, 407)
        Me.Name = "frmUpdate"
        Me.Text = "Internet Update"
        Me.stsPanel.ResumeLayout(False)
        Me.stsPanel.PerformLayout()
        Me.pnlVers.ResumeLayout(False)
        Me.pnlVers.PerformLayout()
        Me.pnlUguide.ResumeLayout(False)
        Me.pnlUguide.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblExpl1 As System.Windows.Forms.Label
    Friend WithEvents cmdCheck As System.Windows.Forms.Button
    Friend WithEvents lstVers As System.Windows.Forms.ListBox
    Friend WithEvents lblPgm As System.Windows.Forms.Label
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents lblInst As System.Windows.Forms.Label
    Friend WithEvents cmdEnde As System.Windows.Forms.Button
    Friend WithEvents stsPanel As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdDownload As System.Windows.Forms.Button
    Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlVers As System.Windows.Forms.Panel
    Friend WithEvents lblNoNew As System.Windows.Forms.Label
    Friend WithEvents pnlUguide As System.Windows.Forms.Panel
    Friend WithEvents chkUg3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUg2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUg1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblUguide As System.Windows.Forms.Label
    Friend WithEvents cmdInstall As System.Windows.Forms.Button
    Friend WithEvents chkUg7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUg6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUg5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUg4 As System.Windows.Forms.CheckBox
    Friend WithEvents prbMain As System.Windows.Forms.ProgressBar
    Friend WithEvents chkUg8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUg10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUg9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUg11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUg12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUg13 As System.Windows.Forms.CheckBox
End Class
