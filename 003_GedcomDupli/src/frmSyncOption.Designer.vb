<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSyncOption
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSyncOption))
        Me.chkBufferSave = New System.Windows.Forms.CheckBox()
        Me.grpAbfrage = New System.Windows.Forms.GroupBox()
        Me.chkNoDelMsg = New System.Windows.Forms.CheckBox()
        Me.chkActionMsg = New System.Windows.Forms.CheckBox()
        Me.chkCopyLvl1 = New System.Windows.Forms.CheckBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.nudTempGed = New System.Windows.Forms.NumericUpDown()
        Me.lblTempGed = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grpAutoCopy = New System.Windows.Forms.GroupBox()
        Me.chkAutoCopyLines = New System.Windows.Forms.CheckBox()
        Me.chkSyncLiOut = New System.Windows.Forms.CheckBox()
        Me.cmdSyncEgPk = New System.Windows.Forms.Button()
        Me.grpSyncOption = New System.Windows.Forms.GroupBox()
        Me.txtSync2SortFile = New System.Windows.Forms.TextBox()
        Me.txtSyncSortFile = New System.Windows.Forms.TextBox()
        Me.chkSyncSortFile = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkEditPtrAll = New System.Windows.Forms.CheckBox()
        Me.grpAktion = New System.Windows.Forms.GroupBox()
        Me.chkDelHWC = New System.Windows.Forms.CheckBox()
        Me.grpAbfrage.SuspendLayout()
        CType(Me.nudTempGed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpAutoCopy.SuspendLayout()
        Me.grpSyncOption.SuspendLayout()
        Me.grpAktion.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkBufferSave
        '
        Me.chkBufferSave.AutoSize = True
        Me.chkBufferSave.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkBufferSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBufferSave.Location = New System.Drawing.Point(12, 16)
        Me.chkBufferSave.Name = "chkBufferSave"
        Me.chkBufferSave.Size = New System.Drawing.Size(384, 17)
        Me.chkBufferSave.TabIndex = 6
        Me.chkBufferSave.Text = "Zwischenspeicher automatisch speichern und Speicherdaten überschreiben"
        Me.chkBufferSave.UseVisualStyleBackColor = True
        '
        'grpAbfrage
        '
        Me.grpAbfrage.Controls.Add(Me.chkNoDelMsg)
        Me.grpAbfrage.Controls.Add(Me.chkActionMsg)
        Me.grpAbfrage.Controls.Add(Me.chkBufferSave)
        Me.grpAbfrage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAbfrage.Location = New System.Drawing.Point(12, 12)
        Me.grpAbfrage.Name = "grpAbfrage"
        Me.grpAbfrage.Size = New System.Drawing.Size(558, 78)
        Me.grpAbfrage.TabIndex = 7
        Me.grpAbfrage.TabStop = False
        Me.grpAbfrage.Text = "Abfragen unterdrücken und ..."
        '
        'chkNoDelMsg
        '
        Me.chkNoDelMsg.AutoSize = True
        Me.chkNoDelMsg.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNoDelMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoDelMsg.Location = New System.Drawing.Point(12, 52)
        Me.chkNoDelMsg.Name = "chkNoDelMsg"
        Me.chkNoDelMsg.Size = New System.Drawing.Size(189, 17)
        Me.chkNoDelMsg.TabIndex = 8
        Me.chkNoDelMsg.Text = "Löschen ohne Sicherheits Abfrage"
        Me.chkNoDelMsg.UseVisualStyleBackColor = True
        '
        'chkActionMsg
        '
        Me.chkActionMsg.AutoSize = True
        Me.chkActionMsg.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkActionMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkActionMsg.Location = New System.Drawing.Point(12, 34)
        Me.chkActionMsg.Name = "chkActionMsg"
        Me.chkActionMsg.Size = New System.Drawing.Size(340, 17)
        Me.chkActionMsg.TabIndex = 7
        Me.chkActionMsg.Text = "Ausgabe Fehlernachricht für Aktion zusätzlich über Pop-up Fenster"
        Me.chkActionMsg.UseVisualStyleBackColor = True
        '
        'chkCopyLvl1
        '
        Me.chkCopyLvl1.AutoSize = True
        Me.chkCopyLvl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCopyLvl1.Location = New System.Drawing.Point(12, 16)
        Me.chkCopyLvl1.Name = "chkCopyLvl1"
        Me.chkCopyLvl1.Size = New System.Drawing.Size(350, 17)
        Me.chkCopyLvl1.TabIndex = 7
        Me.chkCopyLvl1.Text = "Kopieren von Stufe-1 Tags erlauben ohne Markieren einer ""zu"" Zeile"
        Me.chkCopyLvl1.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdClose.Location = New System.Drawing.Point(486, 363)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(84, 24)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'nudTempGed
        '
        Me.nudTempGed.Location = New System.Drawing.Point(1, 3)
        Me.nudTempGed.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudTempGed.Name = "nudTempGed"
        Me.nudTempGed.Size = New System.Drawing.Size(32, 20)
        Me.nudTempGed.TabIndex = 9
        Me.nudTempGed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudTempGed.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblTempGed
        '
        Me.lblTempGed.AutoSize = True
        Me.lblTempGed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTempGed.Location = New System.Drawing.Point(37, 6)
        Me.lblTempGed.Name = "lblTempGed"
        Me.lblTempGed.Size = New System.Drawing.Size(263, 13)
        Me.lblTempGed.TabIndex = 10
        Me.lblTempGed.Text = "Anzahl Änderungsstände von temp. ged-Dateien (0..9)"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTempGed)
        Me.Panel1.Controls.Add(Me.nudTempGed)
        Me.Panel1.Location = New System.Drawing.Point(11, 89)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(425, 26)
        Me.Panel1.TabIndex = 18
        '
        'grpAutoCopy
        '
        Me.grpAutoCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpAutoCopy.Controls.Add(Me.chkAutoCopyLines)
        Me.grpAutoCopy.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAutoCopy.Location = New System.Drawing.Point(12, 180)
        Me.grpAutoCopy.Name = "grpAutoCopy"
        Me.grpAutoCopy.Size = New System.Drawing.Size(558, 42)
        Me.grpAutoCopy.TabIndex = 19
        Me.grpAutoCopy.TabStop = False
        Me.grpAutoCopy.Text = "AutoKopie"
        '
        'chkAutoCopyLines
        '
        Me.chkAutoCopyLines.AutoSize = True
        Me.chkAutoCopyLines.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAutoCopyLines.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoCopyLines.Location = New System.Drawing.Point(12, 16)
        Me.chkAutoCopyLines.Name = "chkAutoCopyLines"
        Me.chkAutoCopyLines.Size = New System.Drawing.Size(285, 17)
        Me.chkAutoCopyLines.TabIndex = 22
        Me.chkAutoCopyLines.Text = "Keine violette Markierung der Zeilen zum AutoKopieren"
        Me.chkAutoCopyLines.UseVisualStyleBackColor = True
        '
        'chkSyncLiOut
        '
        Me.chkSyncLiOut.AutoSize = True
        Me.chkSyncLiOut.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSyncLiOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSyncLiOut.Location = New System.Drawing.Point(12, 66)
        Me.chkSyncLiOut.Name = "chkSyncLiOut"
        Me.chkSyncLiOut.Size = New System.Drawing.Size(353, 17)
        Me.chkSyncLiOut.TabIndex = 23
        Me.chkSyncLiOut.Text = "Ausgabe der Sync-Logdatei als 1 Zeile je Stufe-1 Tag, sonst kompakt"
        Me.chkSyncLiOut.UseVisualStyleBackColor = True
        '
        'cmdSyncEgPk
        '
        Me.cmdSyncEgPk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSyncEgPk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSyncEgPk.Location = New System.Drawing.Point(23, 367)
        Me.cmdSyncEgPk.Name = "cmdSyncEgPk"
        Me.cmdSyncEgPk.Size = New System.Drawing.Size(360, 22)
        Me.cmdSyncEgPk.TabIndex = 24
        Me.cmdSyncEgPk.Text = "Speicher Einstellungen von ""EG"", ""PK"", ""P"", ""K"" als Standard"
        Me.cmdSyncEgPk.UseVisualStyleBackColor = True
        '
        'grpSyncOption
        '
        Me.grpSyncOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpSyncOption.Controls.Add(Me.txtSync2SortFile)
        Me.grpSyncOption.Controls.Add(Me.txtSyncSortFile)
        Me.grpSyncOption.Controls.Add(Me.chkSyncSortFile)
        Me.grpSyncOption.Controls.Add(Me.chkSyncLiOut)
        Me.grpSyncOption.Controls.Add(Me.Panel1)
        Me.grpSyncOption.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSyncOption.Location = New System.Drawing.Point(12, 227)
        Me.grpSyncOption.Name = "grpSyncOption"
        Me.grpSyncOption.Size = New System.Drawing.Size(558, 122)
        Me.grpSyncOption.TabIndex = 33
        Me.grpSyncOption.TabStop = False
        Me.grpSyncOption.Text = "Datei Option"
        '
        'txtSync2SortFile
        '
        Me.txtSync2SortFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSync2SortFile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSync2SortFile.Enabled = False
        Me.txtSync2SortFile.Location = New System.Drawing.Point(30, 48)
        Me.txtSync2SortFile.Name = "txtSync2SortFile"
        Me.txtSync2SortFile.ReadOnly = True
        Me.txtSync2SortFile.Size = New System.Drawing.Size(522, 13)
        Me.txtSync2SortFile.TabIndex = 24
        Me.txtSync2SortFile.Text = "FiNa2"
        '
        'txtSyncSortFile
        '
        Me.txtSyncSortFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSyncSortFile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSyncSortFile.Enabled = False
        Me.txtSyncSortFile.Location = New System.Drawing.Point(30, 34)
        Me.txtSyncSortFile.Name = "txtSyncSortFile"
        Me.txtSyncSortFile.ReadOnly = True
        Me.txtSyncSortFile.Size = New System.Drawing.Size(523, 13)
        Me.txtSyncSortFile.TabIndex = 8
        Me.txtSyncSortFile.Text = "FiNa"
        '
        'chkSyncSortFile
        '
        Me.chkSyncSortFile.AutoSize = True
        Me.chkSyncSortFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSyncSortFile.Location = New System.Drawing.Point(12, 15)
        Me.chkSyncSortFile.Name = "chkSyncSortFile"
        Me.chkSyncSortFile.Size = New System.Drawing.Size(216, 17)
        Me.chkSyncSortFile.TabIndex = 7
        Me.chkSyncSortFile.Text = "speicher sortierte Basis ged-Datei unter: "
        Me.chkSyncSortFile.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 500
        Me.ToolTip2.ReshowDelay = 100
        '
        'ToolTip3
        '
        Me.ToolTip3.AutoPopDelay = 15000
        Me.ToolTip3.InitialDelay = 500
        Me.ToolTip3.ReshowDelay = 100
        '
        'chkEditPtrAll
        '
        Me.chkEditPtrAll.AutoSize = True
        Me.chkEditPtrAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEditPtrAll.Location = New System.Drawing.Point(12, 34)
        Me.chkEditPtrAll.Name = "chkEditPtrAll"
        Me.chkEditPtrAll.Size = New System.Drawing.Size(324, 17)
        Me.chkEditPtrAll.TabIndex = 9
        Me.chkEditPtrAll.Text = "Im Datensatz Edit Fenster alle Zeiger der ged-Datei akzeptieren"
        Me.chkEditPtrAll.UseVisualStyleBackColor = True
        '
        'grpAktion
        '
        Me.grpAktion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpAktion.Controls.Add(Me.chkDelHWC)
        Me.grpAktion.Controls.Add(Me.chkEditPtrAll)
        Me.grpAktion.Controls.Add(Me.chkCopyLvl1)
        Me.grpAktion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAktion.Location = New System.Drawing.Point(12, 96)
        Me.grpAktion.Name = "grpAktion"
        Me.grpAktion.Size = New System.Drawing.Size(558, 78)
        Me.grpAktion.TabIndex = 34
        Me.grpAktion.TabStop = False
        Me.grpAktion.Text = "Aktionen Option"
        '
        'chkDelHWC
        '
        Me.chkDelHWC.AutoSize = True
        Me.chkDelHWC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelHWC.Location = New System.Drawing.Point(12, 52)
        Me.chkDelHWC.Name = "chkDelHWC"
        Me.chkDelHWC.Size = New System.Drawing.Size(222, 17)
        Me.chkDelHWC.TabIndex = 10
        Me.chkDelHWC.Text = "Löschen von HUSB WIFE CHIL erlauben"
        Me.chkDelHWC.UseVisualStyleBackColor = True
        '
        'frmSyncOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 399)
        Me.Controls.Add(Me.grpAktion)
        Me.Controls.Add(Me.grpSyncOption)
        Me.Controls.Add(Me.cmdSyncEgPk)
        Me.Controls.Add(Me.grpAutoCopy)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.grpAbfrage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 419)
        Me.Name = "frmSyncOption"
        Me.Text = "Sync Optionen"
        Me.grpAbfrage.ResumeLayout(False)
        Me.grpAbfrage.PerformLayout()
        CType(Me.nudTempGed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpAutoCopy.ResumeLayout(False)
        Me.grpAutoCopy.PerformLayout()
        Me.grpSyncOption.ResumeLayout(False)
        Me.grpSyncOption.PerformLayout()
        Me.grpAktion.ResumeLayout(False)
        Me.grpAktion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkBufferSave As System.Windows.Forms.CheckBox
    Friend WithEvents grpAbfrage As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents nudTempGed As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTempGed As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpAutoCopy As System.Windows.Forms.GroupBox
    Friend WithEvents chkSyncLiOut As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSyncEgPk As System.Windows.Forms.Button
    Friend WithEvents grpSyncOption As System.Windows.Forms.GroupBox
    Friend WithEvents txtSyncSortFile As System.Windows.Forms.TextBox
    Friend WithEvents chkSyncSortFile As System.Windows.Forms.CheckBox
    Friend WithEvents txtSync2SortFile As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoCopyLines As System.Windows.Forms.CheckBox
    Friend WithEvents chkCopyLvl1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
    Friend WithEvents chkEditPtrAll As System.Windows.Forms.CheckBox
    Friend WithEvents grpAktion As System.Windows.Forms.GroupBox
    Friend WithEvents chkDelHWC As System.Windows.Forms.CheckBox
    Friend WithEvents chkActionMsg As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoDelMsg As System.Windows.Forms.CheckBox
End Class
