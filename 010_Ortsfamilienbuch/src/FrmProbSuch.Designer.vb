Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProbSuch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProbSuch))
        Me.cmdAbbruch = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.grpInfo = New System.Windows.Forms.GroupBox()
        Me.lstProband = New System.Windows.Forms.ListBox()
        Me.cmdSuch = New System.Windows.Forms.Button()
        Me.txtNachName = New System.Windows.Forms.TextBox()
        Me.lblNachName = New System.Windows.Forms.Label()
        Me.lblVorName = New System.Windows.Forms.Label()
        Me.txtVorName = New System.Windows.Forms.TextBox()
        Me.cmdNeu = New System.Windows.Forms.Button()
        Me.stsPanel = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.grpInfo.SuspendLayout()
        Me.stsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAbbruch
        '
        Me.cmdAbbruch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAbbruch.Location = New System.Drawing.Point(167, 240)
        Me.cmdAbbruch.Name = "cmdAbbruch"
        Me.cmdAbbruch.Size = New System.Drawing.Size(80, 24)
        Me.cmdAbbruch.TabIndex = 6
        Me.cmdAbbruch.Text = "&Abbruch"
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(302, 240)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(80, 24)
        Me.cmdSchliessen.TabIndex = 5
        Me.cmdSchliessen.Text = "S&chließen"
        '
        'grpInfo
        '
        Me.grpInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpInfo.Controls.Add(Me.lstProband)
        Me.grpInfo.Controls.Add(Me.cmdSuch)
        Me.grpInfo.Controls.Add(Me.txtNachName)
        Me.grpInfo.Controls.Add(Me.lblNachName)
        Me.grpInfo.Controls.Add(Me.lblVorName)
        Me.grpInfo.Controls.Add(Me.txtVorName)
        Me.grpInfo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpInfo.Location = New System.Drawing.Point(8, 8)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(400, 224)
        Me.grpInfo.TabIndex = 4
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Wahl des Probanden"
        '
        'lstProband
        '
        Me.lstProband.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstProband.Location = New System.Drawing.Point(12, 56)
        Me.lstProband.Name = "lstProband"
        Me.lstProband.Size = New System.Drawing.Size(380, 160)
        Me.lstProband.TabIndex = 18
        '
        'cmdSuch
        '
        Me.cmdSuch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSuch.Location = New System.Drawing.Point(325, 29)
        Me.cmdSuch.Name = "cmdSuch"
        Me.cmdSuch.Size = New System.Drawing.Size(64, 22)
        Me.cmdSuch.TabIndex = 2
        Me.cmdSuch.Text = "&Suchen"
        '
        'txtNachName
        '
        Me.txtNachName.Location = New System.Drawing.Point(12, 30)
        Me.txtNachName.Name = "txtNachName"
        Me.txtNachName.Size = New System.Drawing.Size(148, 20)
        Me.txtNachName.TabIndex = 0
        '
        'lblNachName
        '
        Me.lblNachName.AutoSize = True
        Me.lblNachName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNachName.Location = New System.Drawing.Point(12, 14)
        Me.lblNachName.Name = "lblNachName"
        Me.lblNachName.Size = New System.Drawing.Size(59, 13)
        Me.lblNachName.TabIndex = 5
        Me.lblNachName.Text = "Nachname"
        Me.lblNachName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVorName
        '
        Me.lblVorName.AutoSize = True
        Me.lblVorName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVorName.Location = New System.Drawing.Point(168, 14)
        Me.lblVorName.Name = "lblVorName"
        Me.lblVorName.Size = New System.Drawing.Size(49, 13)
        Me.lblVorName.TabIndex = 3
        Me.lblVorName.Text = "Vorname"
        Me.lblVorName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVorName
        '
        Me.txtVorName.Location = New System.Drawing.Point(168, 30)
        Me.txtVorName.Name = "txtVorName"
        Me.txtVorName.Size = New System.Drawing.Size(146, 20)
        Me.txtVorName.TabIndex = 1
        '
        'cmdNeu
        '
        Me.cmdNeu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNeu.Location = New System.Drawing.Point(32, 240)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(80, 24)
        Me.cmdNeu.TabIndex = 7
        Me.cmdNeu.Text = "&Neu"
        '
        'stsPanel
        '
        Me.stsPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.stsPanel.Location = New System.Drawing.Point(0, 272)
        Me.stsPanel.Name = "stsPanel"
        Me.stsPanel.Size = New System.Drawing.Size(416, 22)
        Me.stsPanel.TabIndex = 8
        Me.stsPanel.Text = "StatusStrip1"
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(0, 17)
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'tssLabelB
        '
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = False
        '
        'FrmProbSuch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 294)
        Me.Controls.Add(Me.stsPanel)
        Me.Controls.Add(Me.cmdAbbruch)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.grpInfo)
        Me.Controls.Add(Me.cmdNeu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(424, 323)
        Me.Name = "frmProbSuch"
        Me.ShowInTaskbar = False
        Me.Text = "Ahnenliste Probandensuche"
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        Me.stsPanel.ResumeLayout(False)
        Me.stsPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAbbruch As System.Windows.Forms.Button
    Friend WithEvents cmdSchliessen As System.Windows.Forms.Button
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lstProband As System.Windows.Forms.ListBox
    Friend WithEvents cmdSuch As System.Windows.Forms.Button
    Friend WithEvents txtNachName As System.Windows.Forms.TextBox
    Friend WithEvents lblNachName As System.Windows.Forms.Label
    Friend WithEvents lblVorName As System.Windows.Forms.Label
    Friend WithEvents txtVorName As System.Windows.Forms.TextBox
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
    Friend WithEvents stsPanel As System.Windows.Forms.StatusStrip
    Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tssLabelB As System.Windows.Forms.ToolStripStatusLabel
End Class
