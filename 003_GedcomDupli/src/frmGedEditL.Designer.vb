<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGedEditL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGedEditL))
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.lblEdit1 = New System.Windows.Forms.Label()
        Me.lblEdit3 = New System.Windows.Forms.Label()
        Me.lblEditId = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtEditAlt = New System.Windows.Forms.TextBox()
        Me.lblEdit4 = New System.Windows.Forms.Label()
        Me.lblEditTag = New System.Windows.Forms.Label()
        Me.lblEditNeu = New System.Windows.Forms.Label()
        Me.lblEditAlt = New System.Windows.Forms.Label()
        Me.txtEditNeu = New System.Windows.Forms.TextBox()
        Me.lblEdit2 = New System.Windows.Forms.Label()
        Me.cmdClearNeu = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(385, 231)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(84, 24)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Übernehme"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(278, 231)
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
        Me.lblEdit.Size = New System.Drawing.Size(334, 13)
        Me.lblEdit.TabIndex = 4
        Me.lblEdit.Text = "Hier kann der Text der Zeile manuell geändert und angepasst werden"
        '
        'lblEdit1
        '
        Me.lblEdit1.AutoSize = True
        Me.lblEdit1.Location = New System.Drawing.Point(20, 28)
        Me.lblEdit1.Name = "lblEdit1"
        Me.lblEdit1.Size = New System.Drawing.Size(365, 13)
        Me.lblEdit1.TabIndex = 6
        Me.lblEdit1.Text = "Lassen Sie bei Zeigern zu anderen Datensätzen besondere Vorsicht walten."
        '
        'lblEdit3
        '
        Me.lblEdit3.Location = New System.Drawing.Point(12, 51)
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
        Me.lblEditId.Location = New System.Drawing.Point(78, 52)
        Me.lblEditId.Name = "lblEditId"
        Me.lblEditId.Size = New System.Drawing.Size(47, 13)
        Me.lblEditId.TabIndex = 4
        Me.lblEditId.Text = "@Ixx@"
        Me.lblEditId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEditAlt
        '
        Me.txtEditAlt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEditAlt.HideSelection = False
        Me.txtEditAlt.Location = New System.Drawing.Point(81, 93)
        Me.txtEditAlt.Multiline = True
        Me.txtEditAlt.Name = "txtEditAlt"
        Me.txtEditAlt.ReadOnly = True
        Me.txtEditAlt.Size = New System.Drawing.Size(388, 59)
        Me.txtEditAlt.TabIndex = 9
        '
        'lblEdit4
        '
        Me.lblEdit4.Location = New System.Drawing.Point(12, 70)
        Me.lblEdit4.Name = "lblEdit4"
        Me.lblEdit4.Size = New System.Drawing.Size(69, 15)
        Me.lblEdit4.TabIndex = 11
        Me.lblEdit4.Text = "# Tag:"
        Me.lblEdit4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEditTag
        '
        Me.lblEditTag.AutoSize = True
        Me.lblEditTag.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEditTag.Location = New System.Drawing.Point(78, 72)
        Me.lblEditTag.Name = "lblEditTag"
        Me.lblEditTag.Size = New System.Drawing.Size(46, 13)
        Me.lblEditTag.TabIndex = 12
        Me.lblEditTag.Text = "1 NOTE"
        '
        'lblEditNeu
        '
        Me.lblEditNeu.Location = New System.Drawing.Point(12, 158)
        Me.lblEditNeu.Name = "lblEditNeu"
        Me.lblEditNeu.Size = New System.Drawing.Size(69, 15)
        Me.lblEditNeu.TabIndex = 13
        Me.lblEditNeu.Text = "neu:"
        Me.lblEditNeu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEditAlt
        '
        Me.lblEditAlt.Location = New System.Drawing.Point(12, 95)
        Me.lblEditAlt.Name = "lblEditAlt"
        Me.lblEditAlt.Size = New System.Drawing.Size(69, 15)
        Me.lblEditAlt.TabIndex = 14
        Me.lblEditAlt.Text = "alt:"
        Me.lblEditAlt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEditNeu
        '
        Me.txtEditNeu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEditNeu.Location = New System.Drawing.Point(81, 156)
        Me.txtEditNeu.Multiline = True
        Me.txtEditNeu.Name = "txtEditNeu"
        Me.txtEditNeu.Size = New System.Drawing.Size(388, 59)
        Me.txtEditNeu.TabIndex = 15
        '
        'lblEdit2
        '
        Me.lblEdit2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEdit2.AutoSize = True
        Me.lblEdit2.Location = New System.Drawing.Point(240, 47)
        Me.lblEdit2.Name = "lblEdit2"
        Me.lblEdit2.Size = New System.Drawing.Size(230, 39)
        Me.lblEdit2.TabIndex = 16
        Me.lblEdit2.Text = "Niemals einen Zeilenvorschub (Enter) einfügen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Am Ende der Zeile weiter schreiben." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ggf. das Fenster " & _
    "durch Ziehen vergrößern."
        '
        'cmdClearNeu
        '
        Me.cmdClearNeu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdClearNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearNeu.Image = CType(resources.GetObject("cmdClearNeu.Image"), System.Drawing.Image)
        Me.cmdClearNeu.Location = New System.Drawing.Point(57, 195)
        Me.cmdClearNeu.Name = "cmdClearNeu"
        Me.cmdClearNeu.Size = New System.Drawing.Size(18, 20)
        Me.cmdClearNeu.TabIndex = 17
        Me.cmdClearNeu.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(20, 237)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(46, 13)
        Me.lblMsg.TabIndex = 18
        Me.lblMsg.Text = "1 NOTE"
        '
        'frmGedEditL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 268)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.cmdClearNeu)
        Me.Controls.Add(Me.lblEdit2)
        Me.Controls.Add(Me.txtEditNeu)
        Me.Controls.Add(Me.lblEditAlt)
        Me.Controls.Add(Me.lblEditNeu)
        Me.Controls.Add(Me.lblEditTag)
        Me.Controls.Add(Me.lblEdit4)
        Me.Controls.Add(Me.txtEditAlt)
        Me.Controls.Add(Me.lblEdit1)
        Me.Controls.Add(Me.lblEditId)
        Me.Controls.Add(Me.lblEdit3)
        Me.Controls.Add(Me.lblEdit)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 306)
        Me.Name = "frmGedEditL"
        Me.ShowInTaskbar = False
        Me.Text = "Edit - Gedcom Zeile"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdClose As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents lblEdit As Label
    Friend WithEvents lblEdit1 As Label
    Friend WithEvents lblEdit3 As Label
    Friend WithEvents lblEditId As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents txtEditAlt As TextBox
    Friend WithEvents lblEdit4 As Label
    Friend WithEvents lblEditTag As Label
    Friend WithEvents lblEditNeu As Label
    Friend WithEvents lblEditAlt As Label
    Friend WithEvents txtEditNeu As TextBox
    Friend WithEvents lblEdit2 As Label
    Friend WithEvents cmdClearNeu As Button
    Friend WithEvents lblMsg As Label
End Class
