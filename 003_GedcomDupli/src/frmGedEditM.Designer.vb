<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGedEditM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGedEditM))
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.rtfEdit = New System.Windows.Forms.RichTextBox()
        Me.lblEdit1 = New System.Windows.Forms.Label()
        Me.lblEdit2 = New System.Windows.Forms.Label()
        Me.lblEdit3 = New System.Windows.Forms.Label()
        Me.lblEditId = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblEdit4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdClose.Location = New System.Drawing.Point(385, 325)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(84, 24)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Übernehme"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(278, 325)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 24)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Abbruch"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblEdit
        '
        Me.lblEdit.AutoSize = True
        Me.lblEdit.Location = New System.Drawing.Point(12, 12)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(317, 13)
        Me.lblEdit.TabIndex = 4
        Me.lblEdit.Text = "Hier kann der Datensatz manuell geändert und angepasst werden"
        '
        'rtfEdit
        '
        Me.rtfEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtfEdit.DetectUrls = False
        Me.rtfEdit.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfEdit.Location = New System.Drawing.Point(12, 100)
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Size = New System.Drawing.Size(460, 210)
        Me.rtfEdit.TabIndex = 5
        Me.rtfEdit.Text = ""
        Me.rtfEdit.WordWrap = False
        '
        'lblEdit1
        '
        Me.lblEdit1.AutoSize = True
        Me.lblEdit1.Location = New System.Drawing.Point(20, 28)
        Me.lblEdit1.Name = "lblEdit1"
        Me.lblEdit1.Size = New System.Drawing.Size(197, 39)
        Me.lblEdit1.TabIndex = 6
        Me.lblEdit1.Text = "Lassen Sie besondere Vorsicht walten." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eine Veränderung an der fa" &
    "lschen Stelle" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kann die ged-Datei zerstören."
        '
        'lblEdit2
        '
        Me.lblEdit2.Location = New System.Drawing.Point(248, 28)
        Me.lblEdit2.Name = "lblEdit2"
        Me.lblEdit2.Size = New System.Drawing.Size(224, 65)
        Me.lblEdit2.TabIndex = 7
        Me.lblEdit2.Text = "Beachten Sie hierbei die Forderungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und die Regeln der Gedcom" &
    " Spezifikation," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "insbesondere bei Veränderungen der" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sta" &
    "ufen-Nr und/oder der ""Tags"" am" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Zeilenanfang"
        '
        'lblEdit3
        '
        Me.lblEdit3.Location = New System.Drawing.Point(12, 80)
        Me.lblEdit3.Name = "lblEdit3"
        Me.lblEdit3.Size = New System.Drawing.Size(69, 15)
        Me.lblEdit3.TabIndex = 4
        Me.lblEdit3.Text = "Datensatz:"
        Me.lblEdit3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEditId
        '
        Me.lblEditId.AutoSize = True
        Me.lblEditId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEditId.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEditId.Location = New System.Drawing.Point(78, 81)
        Me.lblEditId.Name = "lblEditId"
        Me.lblEditId.Size = New System.Drawing.Size(47, 13)
        Me.lblEditId.TabIndex = 4
        Me.lblEditId.Text = "@Ixx@"
        Me.lblEditId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEdit4
        '
        Me.lblEdit4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEdit4.AutoSize = True
        Me.lblEdit4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEdit4.Location = New System.Drawing.Point(20, 324)
        Me.lblEdit4.Name = "lblEdit4"
        Me.lblEdit4.Size = New System.Drawing.Size(207, 26)
        Me.lblEdit4.TabIndex = 8
        Me.lblEdit4.Text = "Achtung: Es erfolgt keine Prüfung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "auf korrekte Gedcom Formatierung."
        '
        'frmGedEditM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 362)
        Me.Controls.Add(Me.lblEdit4)
        Me.Controls.Add(Me.lblEdit2)
        Me.Controls.Add(Me.lblEdit1)
        Me.Controls.Add(Me.rtfEdit)
        Me.Controls.Add(Me.lblEditId)
        Me.Controls.Add(Me.lblEdit3)
        Me.Controls.Add(Me.lblEdit)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "frmGedEditM"
        Me.ShowInTaskbar = False
        Me.Text = "Edit - Gedcom"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents lblEdit As Label
    Friend WithEvents rtfEdit As RichTextBox
    Friend WithEvents lblEdit1 As Label
    Friend WithEvents lblEdit2 As Label
    Friend WithEvents lblEdit3 As Label
    Friend WithEvents lblEditId As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblEdit4 As Label
End Class
