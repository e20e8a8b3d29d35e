<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmShowExpl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmShowExpl))
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblTagTypeExpl1 = New System.Windows.Forms.Label()
        Me.lblExplTitel = New System.Windows.Forms.Label()
        Me.lblTagTypeExpl2 = New System.Windows.Forms.Label()
        Me.lblTagTypeExpl3 = New System.Windows.Forms.Label()
        Me.lblTagTypeExpl4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdClose.Location = New System.Drawing.Point(218, 205)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(84, 24)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblTagTypeExpl1
        '
        Me.lblTagTypeExpl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl1.AutoSize = True
        Me.lblTagTypeExpl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl1.Location = New System.Drawing.Point(12, 34)
        Me.lblTagTypeExpl1.Name = "lblTagTypeExpl1"
        Me.lblTagTypeExpl1.Size = New System.Drawing.Size(228, 13)
        Me.lblTagTypeExpl1.TabIndex = 0
        Me.lblTagTypeExpl1.Text = "Nicht angegeben oder nicht gefunden wurden:"
        '
        'lblExplTitel
        '
        Me.lblExplTitel.AutoSize = True
        Me.lblExplTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExplTitel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblExplTitel.Location = New System.Drawing.Point(12, 12)
        Me.lblExplTitel.Name = "lblExplTitel"
        Me.lblExplTitel.Size = New System.Drawing.Size(226, 15)
        Me.lblExplTitel.TabIndex = 81
        Me.lblExplTitel.Text = "Fehler beim Laden der ""ofd""-Datei"
        '
        'lblTagTypeExpl2
        '
        Me.lblTagTypeExpl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl2.AutoSize = True
        Me.lblTagTypeExpl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl2.Location = New System.Drawing.Point(20, 53)
        Me.lblTagTypeExpl2.Name = "lblTagTypeExpl2"
        Me.lblTagTypeExpl2.Size = New System.Drawing.Size(165, 104)
        Me.lblTagTypeExpl2.TabIndex = 83
        Me.lblTagTypeExpl2.Text = resources.GetString("lblTagTypeExpl2.Text")
        '
        'lblTagTypeExpl3
        '
        Me.lblTagTypeExpl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl3.AutoSize = True
        Me.lblTagTypeExpl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl3.Location = New System.Drawing.Point(12, 164)
        Me.lblTagTypeExpl3.Name = "lblTagTypeExpl3"
        Me.lblTagTypeExpl3.Size = New System.Drawing.Size(235, 39)
        Me.lblTagTypeExpl3.TabIndex = 84
        Me.lblTagTypeExpl3.Text = "Elemente mit * müssen angegeben sein." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Elemente ohne * können gelöscht " &
    "werden, dann" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "werden die Systemwerte verwendet."
        '
        'lblTagTypeExpl4
        '
        Me.lblTagTypeExpl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTagTypeExpl4.AutoSize = True
        Me.lblTagTypeExpl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagTypeExpl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagTypeExpl4.Location = New System.Drawing.Point(12, 211)
        Me.lblTagTypeExpl4.Name = "lblTagTypeExpl4"
        Me.lblTagTypeExpl4.Size = New System.Drawing.Size(150, 13)
        Me.lblTagTypeExpl4.TabIndex = 0
        Me.lblTagTypeExpl4.Text = "Bitte korrigieren Sie dies."
        '
        'frmShowExpl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 241)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblTagTypeExpl2)
        Me.Controls.Add(Me.lblTagTypeExpl3)
        Me.Controls.Add(Me.lblExplTitel)
        Me.Controls.Add(Me.lblTagTypeExpl4)
        Me.Controls.Add(Me.lblTagTypeExpl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(332, 174)
        Me.Name = "frmShowExpl"
        Me.Text = "OFB - Fehlernachricht"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdClose As Button
    Friend WithEvents lblTagTypeExpl1 As Label
    Friend WithEvents lblExplTitel As Label
    Friend WithEvents lblTagTypeExpl2 As Label
    Friend WithEvents lblTagTypeExpl3 As Label
    Friend WithEvents lblTagTypeExpl4 As Label
End Class
