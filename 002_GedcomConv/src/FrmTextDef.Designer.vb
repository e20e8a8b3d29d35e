<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTextDef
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTextDef))
        Me.lblEdit1 = New System.Windows.Forms.Label()
        Me.lblTag1 = New System.Windows.Forms.Label()
        Me.txtTag1 = New System.Windows.Forms.TextBox()
        Me.lblTag0 = New System.Windows.Forms.Label()
        Me.lblTag3 = New System.Windows.Forms.Label()
        Me.lblTag2 = New System.Windows.Forms.Label()
        Me.lblTag4 = New System.Windows.Forms.Label()
        Me.lblTagNam1 = New System.Windows.Forms.Label()
        Me.lblTagNam2 = New System.Windows.Forms.Label()
        Me.lblTagNam3 = New System.Windows.Forms.Label()
        Me.lblTagNam4 = New System.Windows.Forms.Label()
        Me.txtTag2 = New System.Windows.Forms.TextBox()
        Me.txtTag3 = New System.Windows.Forms.TextBox()
        Me.txtTag4 = New System.Windows.Forms.TextBox()
        Me.lblTagNeu0 = New System.Windows.Forms.Label()
        Me.lblTagNam0 = New System.Windows.Forms.Label()
        Me.lblEdit2 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdClearNeu = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblEdit1
        '
        Me.lblEdit1.AutoSize = True
        Me.lblEdit1.Location = New System.Drawing.Point(12, 12)
        Me.lblEdit1.Name = "lblEdit1"
        Me.lblEdit1.Size = New System.Drawing.Size(259, 39)
        Me.lblEdit1.TabIndex = 5
        Me.lblEdit1.Text = "Hier können für die SOUR Datensätze die Texte der" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 SOUR Unter-Tags für die " & _
            "Übernahme der Daten als" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eingebettete Daten geändert werden."
        '
        'lblTag1
        '
        Me.lblTag1.AutoSize = True
        Me.lblTag1.Location = New System.Drawing.Point(16, 113)
        Me.lblTag1.Name = "lblTag1"
        Me.lblTag1.Size = New System.Drawing.Size(37, 13)
        Me.lblTag1.TabIndex = 6
        Me.lblTag1.Text = "AUTH"
        '
        'txtTag1
        '
        Me.txtTag1.Location = New System.Drawing.Point(169, 110)
        Me.txtTag1.Name = "txtTag1"
        Me.txtTag1.Size = New System.Drawing.Size(120, 20)
        Me.txtTag1.TabIndex = 7
        '
        'lblTag0
        '
        Me.lblTag0.AutoSize = True
        Me.lblTag0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTag0.Location = New System.Drawing.Point(16, 93)
        Me.lblTag0.Name = "lblTag0"
        Me.lblTag0.Size = New System.Drawing.Size(29, 13)
        Me.lblTag0.TabIndex = 8
        Me.lblTag0.Text = "Tag"
        '
        'lblTag3
        '
        Me.lblTag3.AutoSize = True
        Me.lblTag3.Location = New System.Drawing.Point(16, 165)
        Me.lblTag3.Name = "lblTag3"
        Me.lblTag3.Size = New System.Drawing.Size(37, 13)
        Me.lblTag3.TabIndex = 9
        Me.lblTag3.Text = "REPO"
        '
        'lblTag2
        '
        Me.lblTag2.AutoSize = True
        Me.lblTag2.Location = New System.Drawing.Point(16, 139)
        Me.lblTag2.Name = "lblTag2"
        Me.lblTag2.Size = New System.Drawing.Size(35, 13)
        Me.lblTag2.TabIndex = 10
        Me.lblTag2.Text = "PUBL"
        '
        'lblTag4
        '
        Me.lblTag4.AutoSize = True
        Me.lblTag4.Location = New System.Drawing.Point(16, 191)
        Me.lblTag4.Name = "lblTag4"
        Me.lblTag4.Size = New System.Drawing.Size(35, 13)
        Me.lblTag4.TabIndex = 11
        Me.lblTag4.Text = "TEXT"
        '
        'lblTagNam1
        '
        Me.lblTagNam1.AutoSize = True
        Me.lblTagNam1.Location = New System.Drawing.Point(72, 113)
        Me.lblTagNam1.Name = "lblTagNam1"
        Me.lblTagNam1.Size = New System.Drawing.Size(32, 13)
        Me.lblTagNam1.TabIndex = 12
        Me.lblTagNam1.Text = "Autor"
        '
        'lblTagNam2
        '
        Me.lblTagNam2.AutoSize = True
        Me.lblTagNam2.Location = New System.Drawing.Point(72, 139)
        Me.lblTagNam2.Name = "lblTagNam2"
        Me.lblTagNam2.Size = New System.Drawing.Size(59, 13)
        Me.lblTagNam2.TabIndex = 13
        Me.lblTagNam2.Text = "Publikation"
        '
        'lblTagNam3
        '
        Me.lblTagNam3.AutoSize = True
        Me.lblTagNam3.Location = New System.Drawing.Point(72, 165)
        Me.lblTagNam3.Name = "lblTagNam3"
        Me.lblTagNam3.Size = New System.Drawing.Size(47, 13)
        Me.lblTagNam3.TabIndex = 14
        Me.lblTagNam3.Text = "Standort"
        '
        'lblTagNam4
        '
        Me.lblTagNam4.AutoSize = True
        Me.lblTagNam4.Location = New System.Drawing.Point(72, 191)
        Me.lblTagNam4.Name = "lblTagNam4"
        Me.lblTagNam4.Size = New System.Drawing.Size(28, 13)
        Me.lblTagNam4.TabIndex = 15
        Me.lblTagNam4.Text = "Text"
        '
        'txtTag2
        '
        Me.txtTag2.Location = New System.Drawing.Point(169, 136)
        Me.txtTag2.Name = "txtTag2"
        Me.txtTag2.Size = New System.Drawing.Size(120, 20)
        Me.txtTag2.TabIndex = 16
        '
        'txtTag3
        '
        Me.txtTag3.Location = New System.Drawing.Point(169, 162)
        Me.txtTag3.Name = "txtTag3"
        Me.txtTag3.Size = New System.Drawing.Size(120, 20)
        Me.txtTag3.TabIndex = 17
        '
        'txtTag4
        '
        Me.txtTag4.Location = New System.Drawing.Point(168, 188)
        Me.txtTag4.Name = "txtTag4"
        Me.txtTag4.Size = New System.Drawing.Size(120, 20)
        Me.txtTag4.TabIndex = 18
        '
        'lblTagNeu0
        '
        Me.lblTagNeu0.AutoSize = True
        Me.lblTagNeu0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagNeu0.Location = New System.Drawing.Point(165, 93)
        Me.lblTagNeu0.Name = "lblTagNeu0"
        Me.lblTagNeu0.Size = New System.Drawing.Size(96, 13)
        Me.lblTagNeu0.TabIndex = 19
        Me.lblTagNeu0.Text = "Benennung neu"
        '
        'lblTagNam0
        '
        Me.lblTagNam0.AutoSize = True
        Me.lblTagNam0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagNam0.Location = New System.Drawing.Point(72, 93)
        Me.lblTagNam0.Name = "lblTagNam0"
        Me.lblTagNam0.Size = New System.Drawing.Size(58, 13)
        Me.lblTagNam0.TabIndex = 20
        Me.lblTagNam0.Text = "Standard"
        '
        'lblEdit2
        '
        Me.lblEdit2.AutoSize = True
        Me.lblEdit2.Location = New System.Drawing.Point(20, 56)
        Me.lblEdit2.Name = "lblEdit2"
        Me.lblEdit2.Size = New System.Drawing.Size(187, 26)
        Me.lblEdit2.TabIndex = 21
        Me.lblEdit2.Text = "Standard = Systemwerte" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benennung neu = neue Ausgabetexte"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(216, 226)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(84, 24)
        Me.cmdClose.TabIndex = 22
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdClearNeu
        '
        Me.cmdClearNeu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdClearNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearNeu.Image = CType(resources.GetObject("cmdClearNeu.Image"), System.Drawing.Image)
        Me.cmdClearNeu.Location = New System.Drawing.Point(270, 86)
        Me.cmdClearNeu.Name = "cmdClearNeu"
        Me.cmdClearNeu.Size = New System.Drawing.Size(18, 20)
        Me.cmdClearNeu.TabIndex = 23
        Me.cmdClearNeu.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 500
        Me.ToolTip2.ReshowDelay = 100
        '
        'frmTextDef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(315, 262)
        Me.Controls.Add(Me.cmdClearNeu)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblEdit2)
        Me.Controls.Add(Me.lblTagNam0)
        Me.Controls.Add(Me.lblTagNeu0)
        Me.Controls.Add(Me.txtTag4)
        Me.Controls.Add(Me.txtTag3)
        Me.Controls.Add(Me.txtTag2)
        Me.Controls.Add(Me.lblTagNam4)
        Me.Controls.Add(Me.lblTagNam3)
        Me.Controls.Add(Me.lblTagNam2)
        Me.Controls.Add(Me.lblTagNam1)
        Me.Controls.Add(Me.lblTag4)
        Me.Controls.Add(Me.lblTag2)
        Me.Controls.Add(Me.lblTag3)
        Me.Controls.Add(Me.lblTag0)
        Me.Controls.Add(Me.txtTag1)
        Me.Controls.Add(Me.lblTag1)
        Me.Controls.Add(Me.lblEdit1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmTextDef"
        Me.ShowInTaskbar = False
        Me.Text = "Edit SOUR Texte"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEdit1 As System.Windows.Forms.Label
    Friend WithEvents lblTag1 As System.Windows.Forms.Label
    Friend WithEvents txtTag1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTag0 As System.Windows.Forms.Label
    Friend WithEvents lblTag3 As System.Windows.Forms.Label
    Friend WithEvents lblTag2 As System.Windows.Forms.Label
    Friend WithEvents lblTag4 As System.Windows.Forms.Label
    Friend WithEvents lblTagNam1 As System.Windows.Forms.Label
    Friend WithEvents lblTagNam2 As System.Windows.Forms.Label
    Friend WithEvents lblTagNam3 As System.Windows.Forms.Label
    Friend WithEvents lblTagNam4 As System.Windows.Forms.Label
    Friend WithEvents txtTag2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTag3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTag4 As System.Windows.Forms.TextBox
    Friend WithEvents lblTagNeu0 As System.Windows.Forms.Label
    Friend WithEvents lblTagNam0 As System.Windows.Forms.Label
    Friend WithEvents lblEdit2 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdClearNeu As System.Windows.Forms.Button
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
End Class
