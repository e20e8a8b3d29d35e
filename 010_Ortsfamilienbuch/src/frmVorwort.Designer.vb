<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVorwort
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVorwort))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.stsPanel = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.chkInsCss = New System.Windows.Forms.CheckBox()
        Me.lblPref1 = New System.Windows.Forms.Label()
        Me.grpPrefDatei = New System.Windows.Forms.GroupBox()
        Me.cmdNeu = New System.Windows.Forms.Button()
        Me.txtPrefDatei = New System.Windows.Forms.TextBox()
        Me.cmdPrefLade = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.stsPanel.SuspendLayout()
        Me.grpPrefDatei.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'stsPanel
        '
        Me.stsPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.stsPanel.Location = New System.Drawing.Point(0, 165)
        Me.stsPanel.Name = "stsPanel"
        Me.stsPanel.Size = New System.Drawing.Size(442, 22)
        Me.stsPanel.TabIndex = 42
        Me.stsPanel.Text = "StatusStrip1"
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
        'chkInsCss
        '
        Me.chkInsCss.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkInsCss.AutoSize = True
        Me.chkInsCss.Location = New System.Drawing.Point(16, 138)
        Me.chkInsCss.Name = "chkInsCss"
        Me.chkInsCss.Size = New System.Drawing.Size(213, 17)
        Me.chkInsCss.TabIndex = 50
        Me.chkInsCss.Text = "Einfügen OFB css-Formate in html-Datei"
        '
        'lblPref1
        '
        Me.lblPref1.Location = New System.Drawing.Point(12, 10)
        Me.lblPref1.Name = "lblPref1"
        Me.lblPref1.Size = New System.Drawing.Size(420, 69)
        Me.lblPref1.TabIndex = 49
        Me.lblPref1.Text = "Erklärung:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Test" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Zeile 3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Zeile 4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Zeile 5"
        '
        'grpPrefDatei
        '
        Me.grpPrefDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPrefDatei.Controls.Add(Me.cmdNeu)
        Me.grpPrefDatei.Controls.Add(Me.txtPrefDatei)
        Me.grpPrefDatei.Controls.Add(Me.cmdPrefLade)
        Me.grpPrefDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpPrefDatei.Location = New System.Drawing.Point(8, 82)
        Me.grpPrefDatei.Name = "grpPrefDatei"
        Me.grpPrefDatei.Size = New System.Drawing.Size(426, 44)
        Me.grpPrefDatei.TabIndex = 48
        Me.grpPrefDatei.TabStop = False
        Me.grpPrefDatei.Text = "Vorwort Datei"
        '
        'cmdNeu
        '
        Me.cmdNeu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNeu.Image = My.Resources.Resources.xk
        Me.cmdNeu.Location = New System.Drawing.Point(368, 15)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(16, 20)
        Me.cmdNeu.TabIndex = 4
        '
        'txtPrefDatei
        '
        Me.txtPrefDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrefDatei.Location = New System.Drawing.Point(8, 15)
        Me.txtPrefDatei.Name = "txtPrefDatei"
        Me.txtPrefDatei.ReadOnly = True
        Me.txtPrefDatei.Size = New System.Drawing.Size(354, 20)
        Me.txtPrefDatei.TabIndex = 3
        Me.txtPrefDatei.TabStop = False
        Me.txtPrefDatei.WordWrap = False
        '
        'cmdPrefLade
        '
        Me.cmdPrefLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrefLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdPrefLade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrefLade.Image = My.Resources.Resources.open
        Me.cmdPrefLade.Location = New System.Drawing.Point(390, 14)
        Me.cmdPrefLade.Name = "cmdPrefLade"
        Me.cmdPrefLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdPrefLade.TabIndex = 1
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(328, 135)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(80, 24)
        Me.cmdSchliessen.TabIndex = 47
        Me.cmdSchliessen.Text = "S&chließen"
        '
        'frmVorwort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 187)
        Me.Controls.Add(Me.chkInsCss)
        Me.Controls.Add(Me.lblPref1)
        Me.Controls.Add(Me.grpPrefDatei)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.stsPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(450, 216)
        Me.Name = "frmVorwort"
        Me.ShowInTaskbar = False
        Me.Text = "OFB Vorwort"
        Me.stsPanel.ResumeLayout(False)
        Me.stsPanel.PerformLayout()
        Me.grpPrefDatei.ResumeLayout(False)
        Me.grpPrefDatei.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents stsPanel As System.Windows.Forms.StatusStrip
    Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents fileLade As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkInsCss As System.Windows.Forms.CheckBox
    Friend WithEvents lblPref1 As System.Windows.Forms.Label
    Friend WithEvents grpPrefDatei As System.Windows.Forms.GroupBox
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
    Friend WithEvents txtPrefDatei As System.Windows.Forms.TextBox
    Friend WithEvents cmdPrefLade As System.Windows.Forms.Button
    Friend WithEvents cmdSchliessen As System.Windows.Forms.Button
    Friend WithEvents tssLabelB As System.Windows.Forms.ToolStripStatusLabel
End Class
