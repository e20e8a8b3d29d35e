<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOrtswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOrtswahl))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdNeu = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.grpOrte = New System.Windows.Forms.GroupBox()
        Me.grpLocIncPerson = New System.Windows.Forms.GroupBox()
        Me.chkLocIncEltern = New System.Windows.Forms.CheckBox()
        Me.chkLocIncPartner = New System.Windows.Forms.CheckBox()
        Me.grpOrtFilt = New System.Windows.Forms.GroupBox()
        Me.rdbOrtNamExc = New System.Windows.Forms.RadioButton()
        Me.rdbOrtNamInc = New System.Windows.Forms.RadioButton()
        Me.lblOrtFilt = New System.Windows.Forms.Label()
        Me.txtOrtFilt = New System.Windows.Forms.TextBox()
        Me.chkSelOrt = New System.Windows.Forms.CheckBox()
        Me.grpOrtFeld = New System.Windows.Forms.GroupBox()
        Me.chkOrtResiI = New System.Windows.Forms.CheckBox()
        Me.chkOrtResiF = New System.Windows.Forms.CheckBox()
        Me.chkOrtEvenI = New System.Windows.Forms.CheckBox()
        Me.chkOrtEvenF = New System.Windows.Forms.CheckBox()
        Me.cmdOrtNameEinAus = New System.Windows.Forms.Button()
        Me.chkOrtHeirat = New System.Windows.Forms.CheckBox()
        Me.chkOrtBuerger = New System.Windows.Forms.CheckBox()
        Me.chkOrtLeben = New System.Windows.Forms.CheckBox()
        Me.chkOrtBestatt = New System.Windows.Forms.CheckBox()
        Me.chkOrtSterbe = New System.Windows.Forms.CheckBox()
        Me.chkOrtTauf = New System.Windows.Forms.CheckBox()
        Me.chkOrtGeburt = New System.Windows.Forms.CheckBox()
        Me.grpOrte.SuspendLayout()
        Me.grpLocIncPerson.SuspendLayout()
        Me.grpOrtFilt.SuspendLayout()
        Me.grpOrtFeld.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'cmdNeu
        '
        Me.cmdNeu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNeu.Location = New System.Drawing.Point(16, 311)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(80, 24)
        Me.cmdNeu.TabIndex = 14
        Me.cmdNeu.Text = "&Neu"
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(432, 311)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(80, 24)
        Me.cmdSchliessen.TabIndex = 13
        Me.cmdSchliessen.Text = "S&chließen"
        '
        'grpOrte
        '
        Me.grpOrte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpOrte.Controls.Add(Me.grpLocIncPerson)
        Me.grpOrte.Controls.Add(Me.grpOrtFilt)
        Me.grpOrte.Controls.Add(Me.chkSelOrt)
        Me.grpOrte.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOrte.Location = New System.Drawing.Point(8, 117)
        Me.grpOrte.Name = "grpOrte"
        Me.grpOrte.Size = New System.Drawing.Size(514, 184)
        Me.grpOrte.TabIndex = 12
        Me.grpOrte.TabStop = False
        Me.grpOrte.Text = "Ortswahl"
        '
        'grpLocIncPerson
        '
        Me.grpLocIncPerson.Controls.Add(Me.chkLocIncEltern)
        Me.grpLocIncPerson.Controls.Add(Me.chkLocIncPartner)
        Me.grpLocIncPerson.Enabled = False
        Me.grpLocIncPerson.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLocIncPerson.Location = New System.Drawing.Point(8, 117)
        Me.grpLocIncPerson.Name = "grpLocIncPerson"
        Me.grpLocIncPerson.Size = New System.Drawing.Size(498, 58)
        Me.grpLocIncPerson.TabIndex = 4
        Me.grpLocIncPerson.TabStop = False
        Me.grpLocIncPerson.Text = "In Auswahl einschliessen - die nicht-selektierten ..."
        '
        'chkLocIncEltern
        '
        Me.chkLocIncEltern.AutoSize = True
        Me.chkLocIncEltern.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkLocIncEltern.Checked = True
        Me.chkLocIncEltern.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLocIncEltern.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLocIncEltern.Location = New System.Drawing.Point(16, 32)
        Me.chkLocIncEltern.Name = "chkLocIncEltern"
        Me.chkLocIncEltern.Size = New System.Drawing.Size(210, 17)
        Me.chkLocIncEltern.TabIndex = 15
        Me.chkLocIncEltern.Text = "... Eltern von selektierten Geschwistern"
        '
        'chkLocIncPartner
        '
        Me.chkLocIncPartner.AutoSize = True
        Me.chkLocIncPartner.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkLocIncPartner.Checked = True
        Me.chkLocIncPartner.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLocIncPartner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLocIncPartner.Location = New System.Drawing.Point(16, 16)
        Me.chkLocIncPartner.Name = "chkLocIncPartner"
        Me.chkLocIncPartner.Size = New System.Drawing.Size(213, 17)
        Me.chkLocIncPartner.TabIndex = 4
        Me.chkLocIncPartner.Text = "... Partner von selektierten Partnerinnen"
        '
        'grpOrtFilt
        '
        Me.grpOrtFilt.Controls.Add(Me.rdbOrtNamExc)
        Me.grpOrtFilt.Controls.Add(Me.rdbOrtNamInc)
        Me.grpOrtFilt.Controls.Add(Me.lblOrtFilt)
        Me.grpOrtFilt.Controls.Add(Me.txtOrtFilt)
        Me.grpOrtFilt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOrtFilt.Location = New System.Drawing.Point(8, 36)
        Me.grpOrtFilt.Name = "grpOrtFilt"
        Me.grpOrtFilt.Size = New System.Drawing.Size(498, 78)
        Me.grpOrtFilt.TabIndex = 1
        Me.grpOrtFilt.TabStop = False
        Me.grpOrtFilt.Text = "Ortsnamen"
        '
        'rdbOrtNamExc
        '
        Me.rdbOrtNamExc.AutoSize = True
        Me.rdbOrtNamExc.Checked = True
        Me.rdbOrtNamExc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOrtNamExc.Location = New System.Drawing.Point(152, 12)
        Me.rdbOrtNamExc.Name = "rdbOrtNamExc"
        Me.rdbOrtNamExc.Size = New System.Drawing.Size(91, 17)
        Me.rdbOrtNamExc.TabIndex = 1
        Me.rdbOrtNamExc.TabStop = True
        Me.rdbOrtNamExc.Text = "ausschliessen"
        '
        'rdbOrtNamInc
        '
        Me.rdbOrtNamInc.AutoSize = True
        Me.rdbOrtNamInc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOrtNamInc.Location = New System.Drawing.Point(12, 12)
        Me.rdbOrtNamInc.Name = "rdbOrtNamInc"
        Me.rdbOrtNamInc.Size = New System.Drawing.Size(88, 17)
        Me.rdbOrtNamInc.TabIndex = 0
        Me.rdbOrtNamInc.Text = "einschliessen"
        '
        'lblOrtFilt
        '
        Me.lblOrtFilt.AutoSize = True
        Me.lblOrtFilt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrtFilt.Location = New System.Drawing.Point(9, 33)
        Me.lblOrtFilt.Name = "lblOrtFilt"
        Me.lblOrtFilt.Size = New System.Drawing.Size(208, 13)
        Me.lblOrtFilt.TabIndex = 1
        Me.lblOrtFilt.Text = "Suchtext - Aufzählungen durch "";"" trennen"
        Me.lblOrtFilt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOrtFilt
        '
        Me.txtOrtFilt.Location = New System.Drawing.Point(10, 50)
        Me.txtOrtFilt.Name = "txtOrtFilt"
        Me.txtOrtFilt.Size = New System.Drawing.Size(478, 20)
        Me.txtOrtFilt.TabIndex = 2
        '
        'chkSelOrt
        '
        Me.chkSelOrt.AutoSize = True
        Me.chkSelOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelOrt.Location = New System.Drawing.Point(16, 16)
        Me.chkSelOrt.Name = "chkSelOrt"
        Me.chkSelOrt.Size = New System.Drawing.Size(123, 17)
        Me.chkSelOrt.TabIndex = 3
        Me.chkSelOrt.Text = "Ortsauswahl für OFB"
        '
        'grpOrtFeld
        '
        Me.grpOrtFeld.Controls.Add(Me.chkOrtResiI)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtResiF)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtEvenI)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtEvenF)
        Me.grpOrtFeld.Controls.Add(Me.cmdOrtNameEinAus)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtHeirat)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtBuerger)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtLeben)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtBestatt)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtSterbe)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtTauf)
        Me.grpOrtFeld.Controls.Add(Me.chkOrtGeburt)
        Me.grpOrtFeld.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOrtFeld.Location = New System.Drawing.Point(8, 8)
        Me.grpOrtFeld.Name = "grpOrtFeld"
        Me.grpOrtFeld.Size = New System.Drawing.Size(514, 105)
        Me.grpOrtFeld.TabIndex = 11
        Me.grpOrtFeld.TabStop = False
        Me.grpOrtFeld.Text = "Datenfelder"
        '
        'chkOrtResiI
        '
        Me.chkOrtResiI.AutoSize = True
        Me.chkOrtResiI.Checked = True
        Me.chkOrtResiI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtResiI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtResiI.Location = New System.Drawing.Point(152, 48)
        Me.chkOrtResiI.Name = "chkOrtResiI"
        Me.chkOrtResiI.Size = New System.Drawing.Size(127, 17)
        Me.chkOrtResiI.TabIndex = 11
        Me.chkOrtResiI.Text = "Aufenthaltsort Person"
        '
        'chkOrtResiF
        '
        Me.chkOrtResiF.AutoSize = True
        Me.chkOrtResiF.Checked = True
        Me.chkOrtResiF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtResiF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtResiF.Location = New System.Drawing.Point(328, 32)
        Me.chkOrtResiF.Name = "chkOrtResiF"
        Me.chkOrtResiF.Size = New System.Drawing.Size(90, 17)
        Me.chkOrtResiF.TabIndex = 10
        Me.chkOrtResiF.Text = "Fam-Wohnort"
        '
        'chkOrtEvenI
        '
        Me.chkOrtEvenI.AutoSize = True
        Me.chkOrtEvenI.Checked = True
        Me.chkOrtEvenI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtEvenI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtEvenI.Location = New System.Drawing.Point(152, 64)
        Me.chkOrtEvenI.Name = "chkOrtEvenI"
        Me.chkOrtEvenI.Size = New System.Drawing.Size(140, 17)
        Me.chkOrtEvenI.TabIndex = 9
        Me.chkOrtEvenI.Text = "Ereignis-/Faktort Person"
        '
        'chkOrtEvenF
        '
        Me.chkOrtEvenF.AutoSize = True
        Me.chkOrtEvenF.Checked = True
        Me.chkOrtEvenF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtEvenF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtEvenF.Location = New System.Drawing.Point(328, 48)
        Me.chkOrtEvenF.Name = "chkOrtEvenF"
        Me.chkOrtEvenF.Size = New System.Drawing.Size(139, 17)
        Me.chkOrtEvenF.TabIndex = 8
        Me.chkOrtEvenF.Text = "Ereignis-/Faktort Familie"
        '
        'cmdOrtNameEinAus
        '
        Me.cmdOrtNameEinAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOrtNameEinAus.Image = CType(resources.GetObject("cmdOrtNameEinAus.Image"), System.Drawing.Image)
        Me.cmdOrtNameEinAus.Location = New System.Drawing.Point(481, 73)
        Me.cmdOrtNameEinAus.Name = "cmdOrtNameEinAus"
        Me.cmdOrtNameEinAus.Size = New System.Drawing.Size(22, 22)
        Me.cmdOrtNameEinAus.TabIndex = 7
        '
        'chkOrtHeirat
        '
        Me.chkOrtHeirat.AutoSize = True
        Me.chkOrtHeirat.Checked = True
        Me.chkOrtHeirat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtHeirat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtHeirat.Location = New System.Drawing.Point(328, 16)
        Me.chkOrtHeirat.Name = "chkOrtHeirat"
        Me.chkOrtHeirat.Size = New System.Drawing.Size(170, 17)
        Me.chkOrtHeirat.TabIndex = 3
        Me.chkOrtHeirat.Text = "Heirats- bzw. Partnerschaftsort"
        '
        'chkOrtBuerger
        '
        Me.chkOrtBuerger.AutoSize = True
        Me.chkOrtBuerger.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtBuerger.Location = New System.Drawing.Point(152, 32)
        Me.chkOrtBuerger.Name = "chkOrtBuerger"
        Me.chkOrtBuerger.Size = New System.Drawing.Size(69, 17)
        Me.chkOrtBuerger.TabIndex = 6
        Me.chkOrtBuerger.Text = "Heimatort"
        '
        'chkOrtLeben
        '
        Me.chkOrtLeben.AutoSize = True
        Me.chkOrtLeben.Checked = True
        Me.chkOrtLeben.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtLeben.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtLeben.Location = New System.Drawing.Point(152, 16)
        Me.chkOrtLeben.Name = "chkOrtLeben"
        Me.chkOrtLeben.Size = New System.Drawing.Size(73, 17)
        Me.chkOrtLeben.TabIndex = 2
        Me.chkOrtLeben.Text = "Lebensort"
        '
        'chkOrtBestatt
        '
        Me.chkOrtBestatt.AutoSize = True
        Me.chkOrtBestatt.Checked = True
        Me.chkOrtBestatt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtBestatt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtBestatt.Location = New System.Drawing.Point(16, 64)
        Me.chkOrtBestatt.Name = "chkOrtBestatt"
        Me.chkOrtBestatt.Size = New System.Drawing.Size(94, 17)
        Me.chkOrtBestatt.TabIndex = 5
        Me.chkOrtBestatt.Text = "Bestattungsort"
        '
        'chkOrtSterbe
        '
        Me.chkOrtSterbe.AutoSize = True
        Me.chkOrtSterbe.Checked = True
        Me.chkOrtSterbe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtSterbe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtSterbe.Location = New System.Drawing.Point(16, 48)
        Me.chkOrtSterbe.Name = "chkOrtSterbe"
        Me.chkOrtSterbe.Size = New System.Drawing.Size(69, 17)
        Me.chkOrtSterbe.TabIndex = 4
        Me.chkOrtSterbe.Text = "Sterbeort"
        '
        'chkOrtTauf
        '
        Me.chkOrtTauf.AutoSize = True
        Me.chkOrtTauf.Checked = True
        Me.chkOrtTauf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtTauf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtTauf.Location = New System.Drawing.Point(16, 32)
        Me.chkOrtTauf.Name = "chkOrtTauf"
        Me.chkOrtTauf.Size = New System.Drawing.Size(60, 17)
        Me.chkOrtTauf.TabIndex = 1
        Me.chkOrtTauf.Text = "Taufort"
        '
        'chkOrtGeburt
        '
        Me.chkOrtGeburt.AutoSize = True
        Me.chkOrtGeburt.Checked = True
        Me.chkOrtGeburt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrtGeburt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtGeburt.Location = New System.Drawing.Point(16, 16)
        Me.chkOrtGeburt.Name = "chkOrtGeburt"
        Me.chkOrtGeburt.Size = New System.Drawing.Size(75, 17)
        Me.chkOrtGeburt.TabIndex = 0
        Me.chkOrtGeburt.Text = "Geburtsort"
        '
        'FrmOrtswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 346)
        Me.Controls.Add(Me.cmdNeu)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.grpOrte)
        Me.Controls.Add(Me.grpOrtFeld)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(546, 324)
        Me.Name = "frmOrtswahl"
        Me.ShowInTaskbar = False
        Me.Text = "Ortswahl"
        Me.grpOrte.ResumeLayout(False)
        Me.grpOrte.PerformLayout()
        Me.grpLocIncPerson.ResumeLayout(False)
        Me.grpLocIncPerson.PerformLayout()
        Me.grpOrtFilt.ResumeLayout(False)
        Me.grpOrtFilt.PerformLayout()
        Me.grpOrtFeld.ResumeLayout(False)
        Me.grpOrtFeld.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
    Friend WithEvents cmdSchliessen As System.Windows.Forms.Button
    Friend WithEvents grpOrte As System.Windows.Forms.GroupBox
    Friend WithEvents grpOrtFilt As System.Windows.Forms.GroupBox
    Friend WithEvents rdbOrtNamExc As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOrtNamInc As System.Windows.Forms.RadioButton
    Friend WithEvents lblOrtFilt As System.Windows.Forms.Label
    Friend WithEvents txtOrtFilt As System.Windows.Forms.TextBox
    Friend WithEvents chkSelOrt As System.Windows.Forms.CheckBox
    Friend WithEvents grpOrtFeld As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOrtNameEinAus As System.Windows.Forms.Button
    Friend WithEvents chkOrtHeirat As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtBuerger As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtLeben As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtBestatt As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtSterbe As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtTauf As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtGeburt As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtEvenI As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtEvenF As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtResiI As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtResiF As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocIncPartner As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocIncEltern As System.Windows.Forms.CheckBox
    Friend WithEvents grpLocIncPerson As System.Windows.Forms.GroupBox
End Class
