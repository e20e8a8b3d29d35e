<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmShowExpl
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShowExpl))
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblTagTypeExpl3 = New System.Windows.Forms.Label()
        Me.lblTagTypeExpl1 = New System.Windows.Forms.Label()
        Me.lblExplTitel = New System.Windows.Forms.Label()
        Me.lblTagTypeExpl2 = New System.Windows.Forms.Label()
        Me.lblTagTypeExpl4 = New System.Windows.Forms.Label()
        Me.lblTagTypeExpl5 = New System.Windows.Forms.Label()
        Me.lblTagTypeExpl6 = New System.Windows.Forms.Label()
        Me.lblTagTypeExpl7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdClose.Location = New System.Drawing.Point(344, 304)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(84, 24)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblTagTypeExpl3
        '
        Me.lblTagTypeExpl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl3.Location = New System.Drawing.Point(28, 139)
        Me.lblTagTypeExpl3.Name = "lblTagTypeExpl3"
        Me.lblTagTypeExpl3.Size = New System.Drawing.Size(405, 97)
        Me.lblTagTypeExpl3.TabIndex = 80
        Me.lblTagTypeExpl3.Text = resources.GetString("lblTagTypeExpl3.Text")
        '
        'lblTagTypeExpl1
        '
        Me.lblTagTypeExpl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl1.Location = New System.Drawing.Point(12, 32)
        Me.lblTagTypeExpl1.Name = "lblTagTypeExpl1"
        Me.lblTagTypeExpl1.Size = New System.Drawing.Size(421, 29)
        Me.lblTagTypeExpl1.TabIndex = 0
        Me.lblTagTypeExpl1.Text = "Die Auswahl steuert die zu übertragende Daten für die ausgewählten Personen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Übernommen werden:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblExplTitel
        '
        Me.lblExplTitel.AutoSize = True
        Me.lblExplTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExplTitel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblExplTitel.Location = New System.Drawing.Point(12, 12)
        Me.lblExplTitel.Name = "lblExplTitel"
        Me.lblExplTitel.Size = New System.Drawing.Size(283, 15)
        Me.lblExplTitel.TabIndex = 81
        Me.lblExplTitel.Text = "Erklärung zur Auswahl der Tags und TYPEs"
        '
        'lblTagTypeExpl2
        '
        Me.lblTagTypeExpl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl2.Location = New System.Drawing.Point(20, 59)
        Me.lblTagTypeExpl2.Name = "lblTagTypeExpl2"
        Me.lblTagTypeExpl2.Size = New System.Drawing.Size(413, 81)
        Me.lblTagTypeExpl2.TabIndex = 83
        Me.lblTagTypeExpl2.Text = resources.GetString("lblTagTypeExpl2.Text")
        '
        'lblTagTypeExpl4
        '
        Me.lblTagTypeExpl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl4.Location = New System.Drawing.Point(20, 232)
        Me.lblTagTypeExpl4.Name = "lblTagTypeExpl4"
        Me.lblTagTypeExpl4.Size = New System.Drawing.Size(413, 30)
        Me.lblTagTypeExpl4.TabIndex = 84
        Me.lblTagTypeExpl4.Text = "Der Kopf- (HEAD), Fuß- (TRLR) und Einreicher- (SUBM) Datensatz mit den ANCI und D" &
    "ESI Zeilen."
        '
        'lblTagTypeExpl5
        '
        Me.lblTagTypeExpl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagTypeExpl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl5.Location = New System.Drawing.Point(12, 261)
        Me.lblTagTypeExpl5.Name = "lblTagTypeExpl5"
        Me.lblTagTypeExpl5.Size = New System.Drawing.Size(421, 16)
        Me.lblTagTypeExpl5.TabIndex = 85
        Me.lblTagTypeExpl5.Text = "Gestrichen werden immer:"
        '
        'lblTagTypeExpl6
        '
        Me.lblTagTypeExpl6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl6.Location = New System.Drawing.Point(20, 276)
        Me.lblTagTypeExpl6.Name = "lblTagTypeExpl6"
        Me.lblTagTypeExpl6.Size = New System.Drawing.Size(413, 30)
        Me.lblTagTypeExpl6.TabIndex = 86
        Me.lblTagTypeExpl6.Text = "Der optionale Übertrager- (SUBN) Datensatz und der SUBN Tag im HEAD." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Alle Stufe-0 Strukturen ohne @Xn" &
    "n@."
        '
        'lblTagTypeExpl7
        '
        Me.lblTagTypeExpl7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl7.Location = New System.Drawing.Point(12, 305)
        Me.lblTagTypeExpl7.Name = "lblTagTypeExpl7"
        Me.lblTagTypeExpl7.Size = New System.Drawing.Size(318, 16)
        Me.lblTagTypeExpl7.TabIndex = 87
        Me.lblTagTypeExpl7.Text = "Weitere Details im Handbuch"
        '
        'frmShowExpl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 340)
        Me.Controls.Add(Me.lblTagTypeExpl7)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblTagTypeExpl6)
        Me.Controls.Add(Me.lblTagTypeExpl2)
        Me.Controls.Add(Me.lblTagTypeExpl5)
        Me.Controls.Add(Me.lblTagTypeExpl4)
        Me.Controls.Add(Me.lblTagTypeExpl3)
        Me.Controls.Add(Me.lblExplTitel)
        Me.Controls.Add(Me.lblTagTypeExpl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(458, 378)
        Me.Name = "frmShowExpl"
        Me.Text = "Datenauswahl Erklärungen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblTagTypeExpl3 As System.Windows.Forms.Label
    Friend WithEvents lblTagTypeExpl1 As System.Windows.Forms.Label
    Friend WithEvents lblExplTitel As System.Windows.Forms.Label
    Friend WithEvents lblTagTypeExpl2 As System.Windows.Forms.Label
    Friend WithEvents lblTagTypeExpl4 As System.Windows.Forms.Label
    Friend WithEvents lblTagTypeExpl5 As System.Windows.Forms.Label
    Friend WithEvents lblTagTypeExpl6 As System.Windows.Forms.Label
    Friend WithEvents lblTagTypeExpl7 As System.Windows.Forms.Label
End Class
