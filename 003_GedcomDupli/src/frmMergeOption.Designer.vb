<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMergeOption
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMergeOption))
      Me.chkFam1Pers = New System.Windows.Forms.CheckBox()
      Me.chkCrossRef = New System.Windows.Forms.CheckBox()
      Me.chkOthRef = New System.Windows.Forms.CheckBox()
      Me.chkBufferSave = New System.Windows.Forms.CheckBox()
      Me.grpAbfrage = New System.Windows.Forms.GroupBox()
      Me.chkMoveFams = New System.Windows.Forms.CheckBox()
      Me.chkMoveFamc = New System.Windows.Forms.CheckBox()
      Me.chkMoveHW = New System.Windows.Forms.CheckBox()
      Me.chkMoveChil = New System.Windows.Forms.CheckBox()
      Me.cmdClose = New System.Windows.Forms.Button()
      Me.nudTempGed = New System.Windows.Forms.NumericUpDown()
      Me.lblTempGed = New System.Windows.Forms.Label()
      Me.Panel1 = New System.Windows.Forms.Panel()
      Me.grpAutoCopy = New System.Windows.Forms.GroupBox()
      Me.chkAutoCopyLines = New System.Windows.Forms.CheckBox()
      Me.chkMoveFamsAC = New System.Windows.Forms.CheckBox()
      Me.lblAutoCopy = New System.Windows.Forms.Label()
      Me.chkMoveHWAC = New System.Windows.Forms.CheckBox()
      Me.chkMoveChilAC = New System.Windows.Forms.CheckBox()
      Me.chkMoveFamcAC = New System.Windows.Forms.CheckBox()
      Me.chkMergeLiOut = New System.Windows.Forms.CheckBox()
      Me.cmdMergeEgPk = New System.Windows.Forms.Button()
      Me.grpMergeOption = New System.Windows.Forms.GroupBox()
      Me.txtMergeSortFile = New System.Windows.Forms.TextBox()
      Me.chkMergeSortFile = New System.Windows.Forms.CheckBox()
      Me.grpAbfrage.SuspendLayout()
      CType(Me.nudTempGed, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.Panel1.SuspendLayout()
      Me.grpAutoCopy.SuspendLayout()
      Me.grpMergeOption.SuspendLayout()
      Me.SuspendLayout()
      '
      'chkFam1Pers
      '
      Me.chkFam1Pers.AutoSize = True
      Me.chkFam1Pers.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkFam1Pers.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkFam1Pers.Location = New System.Drawing.Point(12, 153)
      Me.chkFam1Pers.Name = "chkFam1Pers"
      Me.chkFam1Pers.Size = New System.Drawing.Size(398, 30)
      Me.chkFam1Pers.TabIndex = 3
      Me.chkFam1Pers.Text = "Beim Schreiben des Zwischenspeichers in den Speicher die Familien streichen," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bei denen nur noc" &
    "h 1 Person unter HUSB, WIFE und CHIL verblieben ist"
      Me.chkFam1Pers.UseVisualStyleBackColor = True
      '
      'chkCrossRef
      '
      Me.chkCrossRef.AutoSize = True
      Me.chkCrossRef.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkCrossRef.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkCrossRef.Location = New System.Drawing.Point(12, 95)
      Me.chkCrossRef.Name = "chkCrossRef"
      Me.chkCrossRef.Size = New System.Drawing.Size(338, 17)
      Me.chkCrossRef.TabIndex = 4
      Me.chkCrossRef.Text = "Beim Löschen von Datensätzen gegenseitige Referenzen löschen"
      Me.chkCrossRef.UseVisualStyleBackColor = True
      '
      'chkOthRef
      '
      Me.chkOthRef.AutoSize = True
      Me.chkOthRef.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkOthRef.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkOthRef.Location = New System.Drawing.Point(12, 113)
      Me.chkOthRef.Name = "chkOthRef"
      Me.chkOthRef.Size = New System.Drawing.Size(396, 17)
      Me.chkOthRef.TabIndex = 5
      Me.chkOthRef.Text = "Beim Löschen von Datensätzen weitere Referenzen mit xxx ""Neu"" verknüpfen"
      Me.chkOthRef.UseVisualStyleBackColor = True
      '
      'chkBufferSave
      '
      Me.chkBufferSave.AutoSize = True
      Me.chkBufferSave.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkBufferSave.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkBufferSave.Location = New System.Drawing.Point(12, 135)
      Me.chkBufferSave.Name = "chkBufferSave"
      Me.chkBufferSave.Size = New System.Drawing.Size(384, 17)
      Me.chkBufferSave.TabIndex = 6
      Me.chkBufferSave.Text = "Zwischenspeicher automatisch speichern und Speicherdaten überschreiben"
      Me.chkBufferSave.UseVisualStyleBackColor = True
      '
      'grpAbfrage
      '
      Me.grpAbfrage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.grpAbfrage.Controls.Add(Me.chkMoveFams)
      Me.grpAbfrage.Controls.Add(Me.chkBufferSave)
      Me.grpAbfrage.Controls.Add(Me.chkMoveFamc)
      Me.grpAbfrage.Controls.Add(Me.chkFam1Pers)
      Me.grpAbfrage.Controls.Add(Me.chkMoveHW)
      Me.grpAbfrage.Controls.Add(Me.chkMoveChil)
      Me.grpAbfrage.Controls.Add(Me.chkOthRef)
      Me.grpAbfrage.Controls.Add(Me.chkCrossRef)
      Me.grpAbfrage.ForeColor = System.Drawing.SystemColors.Highlight
      Me.grpAbfrage.Location = New System.Drawing.Point(12, 12)
      Me.grpAbfrage.Name = "grpAbfrage"
      Me.grpAbfrage.Size = New System.Drawing.Size(558, 192)
      Me.grpAbfrage.TabIndex = 7
      Me.grpAbfrage.TabStop = False
      Me.grpAbfrage.Text = "Abfragen unterdrücken und ..."
      '
      'chkMoveFams
      '
      Me.chkMoveFams.AutoSize = True
      Me.chkMoveFams.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkMoveFams.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkMoveFams.Location = New System.Drawing.Point(12, 72)
      Me.chkMoveFams.Name = "chkMoveFams"
      Me.chkMoveFams.Size = New System.Drawing.Size(554, 17)
      Me.chkMoveFams.TabIndex = 18
      Me.chkMoveFams.Text = "Beim Löschen von INDI Datensätzen das FAMS Tag nach ""Neu"" verschieben wenn dort n" &
    "och nicht vorhanden"
      Me.chkMoveFams.UseVisualStyleBackColor = True
      '
      'chkMoveFamc
      '
      Me.chkMoveFamc.AutoSize = True
      Me.chkMoveFamc.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkMoveFamc.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkMoveFamc.Location = New System.Drawing.Point(12, 54)
      Me.chkMoveFamc.Name = "chkMoveFamc"
      Me.chkMoveFamc.Size = New System.Drawing.Size(554, 17)
      Me.chkMoveFamc.TabIndex = 17
      Me.chkMoveFamc.Text = "Beim Löschen von INDI Datensätzen das FAMC Tag nach ""Neu"" verschieben wenn dort n" &
    "och nicht vorhanden"
      Me.chkMoveFamc.UseVisualStyleBackColor = True
      '
      'chkMoveHW
      '
      Me.chkMoveHW.AutoSize = True
      Me.chkMoveHW.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkMoveHW.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkMoveHW.Location = New System.Drawing.Point(12, 36)
      Me.chkMoveHW.Name = "chkMoveHW"
      Me.chkMoveHW.Size = New System.Drawing.Size(532, 17)
      Me.chkMoveHW.TabIndex = 16
      Me.chkMoveHW.Text = "Beim Löschen von Familien HUSB + WIFE Tags nach ""Neu"" verschieben wenn dort noch " &
    "nicht vorhanden"
      Me.chkMoveHW.UseVisualStyleBackColor = True
      '
      'chkMoveChil
      '
      Me.chkMoveChil.AutoSize = True
      Me.chkMoveChil.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkMoveChil.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkMoveChil.Location = New System.Drawing.Point(12, 18)
      Me.chkMoveChil.Name = "chkMoveChil"
      Me.chkMoveChil.Size = New System.Drawing.Size(396, 17)
      Me.chkMoveChil.TabIndex = 15
      Me.chkMoveChil.Text = "Beim Löschen von FAM Datensätzen alle CHIL Tags nach ""Neu"" verschieben"
      Me.chkMoveChil.UseVisualStyleBackColor = True
      '
      'cmdClose
      '
      Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.cmdClose.Location = New System.Drawing.Point(486, 469)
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
      Me.Panel1.Location = New System.Drawing.Point(11, 75)
      Me.Panel1.Name = "Panel1"
      Me.Panel1.Size = New System.Drawing.Size(425, 26)
      Me.Panel1.TabIndex = 18
      '
      'grpAutoCopy
      '
      Me.grpAutoCopy.Controls.Add(Me.chkAutoCopyLines)
      Me.grpAutoCopy.Controls.Add(Me.chkMoveFamsAC)
      Me.grpAutoCopy.Controls.Add(Me.lblAutoCopy)
      Me.grpAutoCopy.Controls.Add(Me.chkMoveHWAC)
      Me.grpAutoCopy.Controls.Add(Me.chkMoveChilAC)
      Me.grpAutoCopy.Controls.Add(Me.chkMoveFamcAC)
      Me.grpAutoCopy.ForeColor = System.Drawing.SystemColors.Highlight
      Me.grpAutoCopy.Location = New System.Drawing.Point(12, 208)
      Me.grpAutoCopy.Name = "grpAutoCopy"
      Me.grpAutoCopy.Size = New System.Drawing.Size(558, 138)
      Me.grpAutoCopy.TabIndex = 19
      Me.grpAutoCopy.TabStop = False
      Me.grpAutoCopy.Text = "AutoKopie folgender Daten"
      '
      'chkAutoCopyLines
      '
      Me.chkAutoCopyLines.AutoSize = True
      Me.chkAutoCopyLines.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkAutoCopyLines.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkAutoCopyLines.Location = New System.Drawing.Point(12, 16)
      Me.chkAutoCopyLines.Name = "chkAutoCopyLines"
      Me.chkAutoCopyLines.Size = New System.Drawing.Size(285, 17)
      Me.chkAutoCopyLines.TabIndex = 23
      Me.chkAutoCopyLines.Text = "Keine violette Markierung der Zeilen zum AutoKopieren"
      Me.chkAutoCopyLines.UseVisualStyleBackColor = True
      '
      'chkMoveFamsAC
      '
      Me.chkMoveFamsAC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.chkMoveFamsAC.AutoSize = True
      Me.chkMoveFamsAC.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkMoveFamsAC.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkMoveFamsAC.Location = New System.Drawing.Point(11, 113)
      Me.chkMoveFamsAC.Name = "chkMoveFamsAC"
      Me.chkMoveFamsAC.Size = New System.Drawing.Size(481, 17)
      Me.chkMoveFamsAC.TabIndex = 22
      Me.chkMoveFamsAC.Text = "Bei INDI Datensätzen das FAMS Tag nach ""Neu"" verschieben wenn dort noch nicht vo" &
    "rhanden"
      Me.chkMoveFamsAC.UseVisualStyleBackColor = True
      '
      'lblAutoCopy
      '
      Me.lblAutoCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.lblAutoCopy.AutoSize = True
      Me.lblAutoCopy.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblAutoCopy.Location = New System.Drawing.Point(8, 36)
      Me.lblAutoCopy.Name = "lblAutoCopy"
      Me.lblAutoCopy.Size = New System.Drawing.Size(318, 13)
      Me.lblAutoCopy.TabIndex = 21
      Me.lblAutoCopy.Text = "Neben den Standard Aktionen sollen kopiert/verschoben werden:"
      '
      'chkMoveHWAC
      '
      Me.chkMoveHWAC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.chkMoveHWAC.AutoSize = True
      Me.chkMoveHWAC.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkMoveHWAC.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkMoveHWAC.Location = New System.Drawing.Point(12, 72)
      Me.chkMoveHWAC.Name = "chkMoveHWAC"
      Me.chkMoveHWAC.Size = New System.Drawing.Size(521, 17)
      Me.chkMoveHWAC.TabIndex = 20
      Me.chkMoveHWAC.Text = "Bei FAM Datensätzen das HUSB + WIFE Tag nach ""Neu"" verschieben wenn dort noch ni" &
    "cht vorhanden"
      Me.chkMoveHWAC.UseVisualStyleBackColor = True
      '
      'chkMoveChilAC
      '
      Me.chkMoveChilAC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.chkMoveChilAC.AutoSize = True
      Me.chkMoveChilAC.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkMoveChilAC.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkMoveChilAC.Location = New System.Drawing.Point(12, 54)
      Me.chkMoveChilAC.Name = "chkMoveChilAC"
      Me.chkMoveChilAC.Size = New System.Drawing.Size(323, 17)
      Me.chkMoveChilAC.TabIndex = 19
      Me.chkMoveChilAC.Text = "Bei FAM Datensätzen alle CHIL Tags nach ""Neu"" verschieben"
      Me.chkMoveChilAC.UseVisualStyleBackColor = True
      '
      'chkMoveFamcAC
      '
      Me.chkMoveFamcAC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.chkMoveFamcAC.AutoSize = True
      Me.chkMoveFamcAC.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkMoveFamcAC.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkMoveFamcAC.Location = New System.Drawing.Point(11, 95)
      Me.chkMoveFamcAC.Name = "chkMoveFamcAC"
      Me.chkMoveFamcAC.Size = New System.Drawing.Size(481, 17)
      Me.chkMoveFamcAC.TabIndex = 18
      Me.chkMoveFamcAC.Text = "Bei INDI Datensätzen das FAMC Tag nach ""Neu"" verschieben wenn dort noch nicht vo" &
    "rhanden"
      Me.chkMoveFamcAC.UseVisualStyleBackColor = True
      '
      'chkMergeLiOut
      '
      Me.chkMergeLiOut.AutoSize = True
      Me.chkMergeLiOut.CheckAlign = System.Drawing.ContentAlignment.TopLeft
      Me.chkMergeLiOut.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkMergeLiOut.Location = New System.Drawing.Point(12, 52)
      Me.chkMergeLiOut.Name = "chkMergeLiOut"
      Me.chkMergeLiOut.Size = New System.Drawing.Size(359, 17)
      Me.chkMergeLiOut.TabIndex = 23
      Me.chkMergeLiOut.Text = "Ausgabe der Merge-Logdatei als 1 Zeile je Stufe-1 Tag, sonst kompakt"
      Me.chkMergeLiOut.UseVisualStyleBackColor = True
      '
      'cmdMergeEgPk
      '
      Me.cmdMergeEgPk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cmdMergeEgPk.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.cmdMergeEgPk.Location = New System.Drawing.Point(23, 469)
      Me.cmdMergeEgPk.Name = "cmdMergeEgPk"
      Me.cmdMergeEgPk.Size = New System.Drawing.Size(360, 22)
      Me.cmdMergeEgPk.TabIndex = 24
      Me.cmdMergeEgPk.Text = "Speicher Einstellungen von ""EG"", ""PK"", ""P"", ""K"" als Standard"
      Me.cmdMergeEgPk.UseVisualStyleBackColor = True
      '
      'grpMergeOption
      '
      Me.grpMergeOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.grpMergeOption.Controls.Add(Me.txtMergeSortFile)
      Me.grpMergeOption.Controls.Add(Me.chkMergeSortFile)
      Me.grpMergeOption.Controls.Add(Me.chkMergeLiOut)
      Me.grpMergeOption.Controls.Add(Me.Panel1)
      Me.grpMergeOption.ForeColor = System.Drawing.SystemColors.Highlight
      Me.grpMergeOption.Location = New System.Drawing.Point(12, 350)
      Me.grpMergeOption.Name = "grpMergeOption"
      Me.grpMergeOption.Size = New System.Drawing.Size(558, 107)
      Me.grpMergeOption.TabIndex = 32
      Me.grpMergeOption.TabStop = False
      Me.grpMergeOption.Text = "Datei Option"
      '
      'txtMergeSortFile
      '
      Me.txtMergeSortFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txtMergeSortFile.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.txtMergeSortFile.Location = New System.Drawing.Point(30, 34)
      Me.txtMergeSortFile.Name = "txtMergeSortFile"
      Me.txtMergeSortFile.ReadOnly = True
      Me.txtMergeSortFile.Size = New System.Drawing.Size(523, 13)
      Me.txtMergeSortFile.TabIndex = 8
      Me.txtMergeSortFile.Text = "FiNa"
      '
      'chkMergeSortFile
      '
      Me.chkMergeSortFile.AutoSize = True
      Me.chkMergeSortFile.ForeColor = System.Drawing.SystemColors.ControlText
      Me.chkMergeSortFile.Location = New System.Drawing.Point(11, 15)
      Me.chkMergeSortFile.Name = "chkMergeSortFile"
      Me.chkMergeSortFile.Size = New System.Drawing.Size(216, 17)
      Me.chkMergeSortFile.TabIndex = 7
      Me.chkMergeSortFile.Text = "speicher sortierte Basis ged-Datei unter: "
      Me.chkMergeSortFile.UseVisualStyleBackColor = True
      '
      'frmMergeOption
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(584, 505)
      Me.Controls.Add(Me.grpMergeOption)
      Me.Controls.Add(Me.cmdMergeEgPk)
      Me.Controls.Add(Me.grpAutoCopy)
      Me.Controls.Add(Me.cmdClose)
      Me.Controls.Add(Me.grpAbfrage)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MaximizeBox = False
      Me.MinimumSize = New System.Drawing.Size(600, 543)
      Me.Name = "frmMergeOption"
      Me.Text = "Merge Optionen"
      Me.grpAbfrage.ResumeLayout(False)
      Me.grpAbfrage.PerformLayout()
      CType(Me.nudTempGed, System.ComponentModel.ISupportInitialize).EndInit()
      Me.Panel1.ResumeLayout(False)
      Me.Panel1.PerformLayout()
      Me.grpAutoCopy.ResumeLayout(False)
      Me.grpAutoCopy.PerformLayout()
      Me.grpMergeOption.ResumeLayout(False)
      Me.grpMergeOption.PerformLayout()
      Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkFam1Pers As CheckBox
    Friend WithEvents chkCrossRef As CheckBox
    Friend WithEvents chkOthRef As CheckBox
    Friend WithEvents chkBufferSave As CheckBox
    Friend WithEvents grpAbfrage As GroupBox
    Friend WithEvents cmdClose As Button
    Friend WithEvents nudTempGed As NumericUpDown
    Friend WithEvents lblTempGed As Label
    Friend WithEvents chkMoveChil As CheckBox
    Friend WithEvents chkMoveHW As CheckBox
    Friend WithEvents chkMoveFamc As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents grpAutoCopy As GroupBox
    Friend WithEvents chkMoveChilAC As CheckBox
    Friend WithEvents chkMoveFamcAC As CheckBox
    Friend WithEvents chkMoveHWAC As CheckBox
    Friend WithEvents lblAutoCopy As Label
    Friend WithEvents chkMergeLiOut As CheckBox
    Friend WithEvents chkMoveFams As CheckBox
    Friend WithEvents chkMoveFamsAC As CheckBox
    Friend WithEvents cmdMergeEgPk As Button
    Friend WithEvents grpMergeOption As GroupBox
    Friend WithEvents txtMergeSortFile As TextBox
    Friend WithEvents chkMergeSortFile As CheckBox
    Friend WithEvents chkAutoCopyLines As CheckBox
End Class
