<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSymbols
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSymbols))
        Me.lblSyncActCol1 = New System.Windows.Forms.Label()
        Me.lblSyncActCol2 = New System.Windows.Forms.Label()
        Me.lblSyncActCol4 = New System.Windows.Forms.Label()
        Me.lblMergeSymbols = New System.Windows.Forms.Label()
        Me.lblSyncActCol0 = New System.Windows.Forms.Label()
        Me.lblSyncActCol7 = New System.Windows.Forms.Label()
        Me.lblSymbols = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblSyncActCol1
        '
        Me.lblSyncActCol1.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.lblSyncActCol1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol1.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblSyncActCol1.Location = New System.Drawing.Point(16, 30)
        Me.lblSyncActCol1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol1.Name = "lblSyncActCol1"
        Me.lblSyncActCol1.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol1.TabIndex = 104
        '
        'lblSyncActCol2
        '
        Me.lblSyncActCol2.BackColor = System.Drawing.Color.Salmon
        Me.lblSyncActCol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol2.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblSyncActCol2.Location = New System.Drawing.Point(16, 43)
        Me.lblSyncActCol2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol2.Name = "lblSyncActCol2"
        Me.lblSyncActCol2.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol2.TabIndex = 105
        '
        'lblSyncActCol4
        '
        Me.lblSyncActCol4.BackColor = System.Drawing.Color.Magenta
        Me.lblSyncActCol4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol4.ForeColor = System.Drawing.Color.Magenta
        Me.lblSyncActCol4.Location = New System.Drawing.Point(16, 56)
        Me.lblSyncActCol4.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol4.Name = "lblSyncActCol4"
        Me.lblSyncActCol4.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol4.TabIndex = 106
        '
        'lblMergeSymbols
        '
        Me.lblMergeSymbols.AutoSize = True
        Me.lblMergeSymbols.Location = New System.Drawing.Point(37, 29)
        Me.lblMergeSymbols.Name = "lblMergeSymbols"
        Me.lblMergeSymbols.Size = New System.Drawing.Size(132, 65)
        Me.lblMergeSymbols.TabIndex = 103
        Me.lblMergeSymbols.Text = "Zeilen gleich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tag gleich, Inhalt ungleich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Zeilen zusätzl" &
    "ich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Zeilen auto kopierbar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nicht getestet"
        '
        'lblSyncActCol0
        '
        Me.lblSyncActCol0.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.lblSyncActCol0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSyncActCol0.Location = New System.Drawing.Point(16, 82)
        Me.lblSyncActCol0.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol0.Name = "lblSyncActCol0"
        Me.lblSyncActCol0.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol0.TabIndex = 108
        '
        'lblSyncActCol7
        '
        Me.lblSyncActCol7.BackColor = System.Drawing.Color.DarkViolet
        Me.lblSyncActCol7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncActCol7.ForeColor = System.Drawing.Color.DarkViolet
        Me.lblSyncActCol7.Location = New System.Drawing.Point(16, 69)
        Me.lblSyncActCol7.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSyncActCol7.Name = "lblSyncActCol7"
        Me.lblSyncActCol7.Size = New System.Drawing.Size(13, 11)
        Me.lblSyncActCol7.TabIndex = 109
        '
        'lblSymbols
        '
        Me.lblSymbols.AutoSize = True
        Me.lblSymbols.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSymbols.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSymbols.Location = New System.Drawing.Point(12, 12)
        Me.lblSymbols.Name = "lblSymbols"
        Me.lblSymbols.Size = New System.Drawing.Size(141, 13)
        Me.lblSymbols.TabIndex = 110
        Me.lblSymbols.Text = "Bedeutung der Symbole"
        '
        'frmSymbols
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(182, 106)
        Me.Controls.Add(Me.lblSymbols)
        Me.Controls.Add(Me.lblSyncActCol1)
        Me.Controls.Add(Me.lblSyncActCol2)
        Me.Controls.Add(Me.lblSyncActCol4)
        Me.Controls.Add(Me.lblMergeSymbols)
        Me.Controls.Add(Me.lblSyncActCol7)
        Me.Controls.Add(Me.lblSyncActCol0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSymbols"
        Me.Text = "Symbole"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblSyncActCol1 As Label
    Friend WithEvents lblSyncActCol2 As Label
    Friend WithEvents lblSyncActCol4 As Label
    Friend WithEvents lblMergeSymbols As Label
    Friend WithEvents lblSyncActCol0 As Label
    Friend WithEvents lblSyncActCol7 As Label
    Friend WithEvents lblSymbols As Label
End Class
