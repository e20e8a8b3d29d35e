<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmShowTag1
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmShowTag1))
    Me.cmdClose = New System.Windows.Forms.Button()
    Me.lstShow = New System.Windows.Forms.ListBox()
    Me.lblHead = New System.Windows.Forms.Label()
    Me.lblTagCnt = New System.Windows.Forms.Label()
    Me.SuspendLayout
    '
    'cmdClose
    '
    Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdClose.Location = New System.Drawing.Point(138, 268)
    Me.cmdClose.Name = "cmdClose"
    Me.cmdClose.Size = New System.Drawing.Size(84, 24)
    Me.cmdClose.TabIndex = 2
    Me.cmdClose.Text = "Schließen"
    Me.cmdClose.UseVisualStyleBackColor = true
    '
    'lstShow
    '
    Me.lstShow.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lstShow.BackColor = System.Drawing.SystemColors.Control
    Me.lstShow.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lstShow.FormattingEnabled = true
    Me.lstShow.HorizontalScrollbar = true
    Me.lstShow.ItemHeight = 14
    Me.lstShow.Location = New System.Drawing.Point(12, 30)
    Me.lstShow.Name = "lstShow"
    Me.lstShow.Size = New System.Drawing.Size(210, 228)
    Me.lstShow.TabIndex = 8
    '
    'lblHead
    '
    Me.lblHead.AutoSize = true
    Me.lblHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblHead.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblHead.Location = New System.Drawing.Point(13, 11)
    Me.lblHead.Name = "lblHead"
    Me.lblHead.Size = New System.Drawing.Size(179, 13)
    Me.lblHead.TabIndex = 268
    Me.lblHead.Text = "Stufe-1 Ereignisse + Merkmale"
    '
    'lblTagCnt
    '
    Me.lblTagCnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
    Me.lblTagCnt.AutoSize = true
    Me.lblTagCnt.Location = New System.Drawing.Point(12, 272)
    Me.lblTagCnt.Name = "lblTagCnt"
    Me.lblTagCnt.Size = New System.Drawing.Size(39, 13)
    Me.lblTagCnt.TabIndex = 269
    Me.lblTagCnt.Text = "Label1"
    '
    'FrmShowTag1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.cmdClose
    Me.ClientSize = New System.Drawing.Size(234, 300)
    Me.Controls.Add(Me.lblTagCnt)
    Me.Controls.Add(Me.lblHead)
    Me.Controls.Add(Me.lstShow)
    Me.Controls.Add(Me.cmdClose)
    Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    Me.MinimizeBox = false
    Me.MinimumSize = New System.Drawing.Size(200, 200)
    Me.Name = "frmShowTag1"
    Me.Text = "INDI Standard Tags"
    Me.TopMost = true
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub
  Friend WithEvents cmdClose As System.Windows.Forms.Button
  Friend WithEvents lstShow As ListBox
  Friend WithEvents lblHead As Label
  Friend WithEvents lblTagCnt As Label
End Class
