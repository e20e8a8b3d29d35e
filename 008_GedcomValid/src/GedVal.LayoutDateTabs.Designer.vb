Partial Class GedVal
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedVal))
        Me.chkNamQm.Location = New System.Drawing.Point(8, 52)
        Me.chkNamQm.Name = "chkNamQm"
        Me.chkNamQm.Size = New System.Drawing.Size(181, 17)
        Me.chkNamQm.TabIndex = 4
        Me.chkNamQm.Text = "nur 1 ""?"" in Vor- oder Nachname"
        Me.chkNamQm.UseVisualStyleBackColor = True
        '
        'cmdOpt2wOnOf
        '
        Me.cmdOpt2wOnOf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpt2wOnOf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpt2wOnOf.Image = CType(resources.GetObject("cmdOpt2wOnOf.Image"), System.Drawing.Image)
        Me.cmdOpt2wOnOf.Location = New System.Drawing.Point(315, 14)
        Me.cmdOpt2wOnOf.Name = "cmdOpt2wOnOf"
        Me.cmdOpt2wOnOf.Size = New System.Drawing.Size(22, 22)
        Me.cmdOpt2wOnOf.TabIndex = 0
        '
        'txtNamSpecChar
        '
        Me.txtNamSpecChar.Enabled = False
        Me.txtNamSpecChar.Location = New System.Drawing.Point(265, 144)
        Me.txtNamSpecChar.Name = "txtNamSpecChar"
        Me.txtNamSpecChar.Size = New System.Drawing.Size(68, 20)
        Me.txtNamSpecChar.TabIndex = 6
        '
        'chkSurNamCapit
        '
        Me.chkSurNamCapit.AutoSize = True
        Me.chkSurNamCapit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSurNamCapit.Location = New System.Drawing.Point(8, 70)
        Me.chkSurNamCapit.Name = "chkSurNamCapit"
        Me.chkSurNamCapit.Size = New System.Drawing.Size(175, 17)
        Me.chkSurNamCapit.TabIndex = 1
        Me.chkSurNamCapit.Text = "Nachname in Grossbuchstaben"
        Me.chkSurNamCapit.UseVisualStyleBackColor = True
        '
        'chkNamMisBlk
        '
        Me.chkNamMisBlk.AutoSize = True
        Me.chkNamMisBlk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNamMisBlk.Location = New System.Drawing.Point(8, 127)
        Me.chkNamMisBlk.Name = "chkNamMisBlk"
        Me.chkNamMisBlk.Size = New System.Drawing.Size(237, 17)
        Me.chkNamMisBlk.TabIndex = 4
        Me.chkNamMisBlk.Text = "kein Leerzeichen nach Punkt im Namensfeld"
        Me.chkNamMisBlk.UseVisualStyleBackColor = True
        '
        'chkNamInit
        '
        Me.chkNamInit.AutoSize = True
        Me.chkNamInit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNamInit.Location = New System.Drawing.Point(8, 108)
        Me.chkNamInit.Name = "chkNamInit"
        Me.chkNamInit.Size = New System.Drawing.Size(203, 17)
        Me.chkNamInit.TabIndex = 3
        Me.chkNamInit.Text = "kein Punkt nach Initial im Namensfeld"
        Me.chkNamInit.UseVisualStyleBackColor = True
        '
        'chkSurNamMF
        '
        Me.chkSurNamMF.AutoSize = True
        Me.chkSurNamMF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSurNamMF.Location = New System.Drawing.Point(8, 89)
        Me.chkSurNamMF.Name = "chkSurNamMF"
        Me.chkSurNamMF.Size = New System.Drawing.Size(217, 17)
        Me.chkSurNamMF.TabIndex = 2
        Me.chkSurNamMF.Text = "Nachname für Ehemann und -frau gleich"
        Me.chkSurNamMF.UseVisualStyleBackColor = True
        '
        'pnlNamSpecChar
        '
        Me.pnlNamSpecChar.Controls.Add(Me.rdbAny)
        Me.pnlNamSpecChar.Controls.Add(Me.rdbMult)
        Me.pnlNamSpecChar.Enabled = False
        Me.pnlNamSpecChar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlNamSpecChar.Location = New System.Drawing.Point(22, 162)
        Me.pnlNamSpecChar.Name = "pnlNamSpecChar"
        Me.pnlNamSpecChar.Size = New System.Drawing.Size(237, 22)
        Me.pnlNamSpecChar.TabIndex = 23
        '
        'rdbAny
        '
        Me.rdbAny.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdbAny.AutoSize = True
        Me.rdbAny.Checked = True
        Me.rdbAny.Location = New System.Drawing.Point(99, 3)
        Me.rdbAny.Name = "rdbAny"
        Me.rdbAny.Size = New System.Drawing.Size(102, 17)
        Me.rdbAny.TabIndex = 1
        Me.rdbAny.TabStop = True
        Me.rdbAny.Text = "beliebige Anzahl"
        Me.rdbAny.UseVisualStyleBackColor = True
        '
        'rdbMult
        '
        Me.rdbMult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdbMult.AutoSize = True
        Me.rdbMult.Location = New System.Drawing.Point(8, 1)
        Me.rdbMult.Name = "rdbMult"
        Me.rdbMult.Size = New System.Drawing.Size(69, 17)
        Me.rdbMult.TabIndex = 0
        Me.rdbMult.Text = "mehrfach"
        Me.rdbMult.UseVisualStyleBackColor = True
        '
        'tabResult
        '
        Me.tabResult.BackColor = System.Drawing.SystemColors.Control
        Me.tabResult.Controls.Add(Me.lstOut)
        Me.tabResult.Controls.Add(Me.txtId)
        Me.tabResult.Location = New System.Drawing.Point(4, 22)
        Me.tabResult.Name = "tabResult"
        Me.tabResult.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResult.Size = New System.Drawing.Size(740, 398)
        Me.tabResult.TabIndex = 1
        Me.tabResult.Text = "Validier Erg. Liste"
        '
        'lstOut
        '
        Me.lstOut.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstOut.BackColor = System.Drawing.SystemColors.Control
        Me.lstOut.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOut.FormattingEnabled = True
        Me.lstOut.HorizontalScrollbar = True
        Me.lstOut.ItemHeight = 14
        Me.lstOut.Location = New System.Drawing.Point(14, 18)
        Me.lstOut.Name = "lstOut"
        Me.lstOut.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOut.Size = New System.Drawing.Size(710, 368)
        Me.lstOut.TabIndex = 41
        '
        'txtId
        '
        Me.txtId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtId.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtId.Location = New System.Drawing.Point(12, 383)
        Me.txtId.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(709, 13)
        Me.txtId.TabIndex = 40
        Me.txtId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabDate
        '
        Me.tabDate.BackColor = System.Drawing.SystemColors.Control
        Me.tabDate.Controls.Add(Me.lblDate)
        Me.tabDate.Controls.Add(Me.pnlDate1)
        Me.tabDate.Controls.Add(Me.lstDate1)
        Me.tabDate.Controls.Add(Me.cmdNoDat)
        Me.tabDate.Controls.Add(Me.pnlBaseDate)
        Me.tabDate.Controls.Add(Me.lstDate2)
        Me.tabDate.Location = New System.Drawing.Point(4, 22)
        Me.tabDate.Name = "tabDate"
        Me.tabDate.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDate.Size = New System.Drawing.Size(740, 398)
        Me.tabDate.TabIndex = 3
        Me.tabDate.Text = "Gedc Datum Liste"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.SystemColors.Window
        Me.lblDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDate.Location = New System.Drawing.Point(17, 1)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(709, 14)
        Me.lblDate.TabIndex = 57
        Me.lblDate.Text = "Label1"
        '
        'pnlDate1
        '
        Me.pnlDate1.Controls.Add(Me.cmdChilDaB)
        Me.pnlDate1.Controls.Add(Me.cmdHWDaB)
        Me.pnlDate1.Controls.Add(Me.cmdChilDa)
        Me.pnlDate1.Controls.Add(Me.cmdFamsDaB)
        Me.pnlDate1.Controls.Add(Me.cmdFamcDaB)
        Me.pnlDate1.Controls.Add(Me.cmdHWDa)
        Me.pnlDate1.Controls.Add(Me.cmdFamsDa)
        Me.pnlDate1.Controls.Add(Me.cmdFamcDa)
        Me.pnlDate1.Location = New System.Drawing.Point(244, 18)
        Me.pnlDate1.Name = "pnlDate1"
        Me.pnlDate1.Size = New System.Drawing.Size(102, 20)
        Me.pnlDate1.TabIndex = 56
        '
        'cmdChilDaB
        '
        Me.cmdChilDaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChilDaB.Location = New System.Drawing.Point(82, 0)
        Me.cmdChilDaB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdChilDaB.Name = "cmdChilDaB"
        Me.cmdChilDaB.Size = New System.Drawing.Size(20, 20)
        Me.cmdChilDaB.TabIndex = 59
        Me.cmdChilDaB.Text = "K"
        Me.cmdChilDaB.Visible = False
        '
        'cmdHWDaB
        '
        Me.cmdHWDaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHWDaB.Location = New System.Drawing.Point(63, 0)
        Me.cmdHWDaB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdHWDaB.Name = "cmdHWDaB"
        Me.cmdHWDaB.Size = New System.Drawing.Size(20, 20)
        Me.cmdHWDaB.TabIndex = 58
        Me.cmdHWDaB.Text = "P"
        Me.cmdHWDaB.Visible = False
        '
        'cmdChilDa
        '
        Me.cmdChilDa.Location = New System.Drawing.Point(82, 0)
        Me.cmdChilDa.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdChilDa.Name = "cmdChilDa"
        Me.cmdChilDa.Size = New System.Drawing.Size(20, 20)
        Me.cmdChilDa.TabIndex = 54
        Me.cmdChilDa.Text = "K"
        '
        'cmdFamsDaB
        '
        Me.cmdFamsDaB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFamsDaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFamsDaB.Location = New System.Drawing.Point(32, 0)
        Me.cmdFamsDaB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFamsDaB.Name = "cmdFamsDaB"
        Me.cmdFamsDaB.Size = New System.Drawing.Size(32, 20)
        Me.cmdFamsDaB.TabIndex = 56
        Me.cmdFamsDaB.Text = "PC"
        Me.cmdFamsDaB.Visible = False
        '
        'cmdFamcDaB
        '
        Me.cmdFamcDaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFamcDaB.Location = New System.Drawing.Point(1, 0)
        Me.cmdFamcDaB.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFamcDaB.Name = "cmdFamcDaB"
        Me.cmdFamcDaB.Size = New System.Drawing.Size(32, 20)
        Me.cmdFamcDaB.TabIndex = 57
        Me.cmdFamcDaB.Text = "PS"
        Me.cmdFamcDaB.Visible = False
        '
        'cmdHWDa
        '
        Me.cmdHWDa.Location = New System.Drawing.Point(63, 0)
        Me.cmdHWDa.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdHWDa.Name = "cmdHWDa"
        Me.cmdHWDa.Size = New System.Drawing.Size(20, 20)
        Me.cmdHWDa.TabIndex = 53
        Me.cmdHWDa.Text = "P"
        '
        'cmdFamsDa
        '
        Me.cmdFamsDa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFamsDa.Location = New System.Drawing.Point(32, 0)
        Me.cmdFamsDa.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFamsDa.Name = "cmdFamsDa"
        Me.cmdFamsDa.Size = New System.Drawing.Size(32, 20)
        Me.cmdFamsDa.TabIndex = 52
        Me.cmdFamsDa.Text = "FP"
        '
        'cmdFamcDa
        '
        Me.cmdFamcDa.Location = New System.Drawing.Point(1, 0)
        Me.cmdFamcDa.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFamcDa.Name = "cmdFamcDa"
        Me.cmdFamcDa.Size = New System.Drawing.Size(32, 20)
        Me.cmdFamcDa.TabIndex = 55
        Me.cmdFamcDa.Text = "FK"
        '
        'lstDate1
        '
        Me.lstDate1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstDate1.BackColor = System.Drawing.SystemColors.Window
        Me.lstDate1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstDate1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDate1.FormattingEnabled = True
        Me.lstDate1.HorizontalScrollbar = True
        Me.lstDate1.ItemHeight = 16
        Me.lstDate1.Location = New System.Drawing.Point(14, 18)
        Me.lstDate1.Name = "lstDate1"
        Me.lstDate1.Size = New System.Drawing.Size(350, 340)
        Me.lstDate1.TabIndex = 49
        '
        'cmdNoDat
        '
        Me.cmdNoDat.Location = New System.Drawing.Point(629, 18)
        Me.cmdNoDat.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdNoDat.Name = "cmdNoDat"
        Me.cmdNoDat.Size = New System.Drawing.Size(79, 20)
        Me.cmdNoDat.TabIndex = 48
        Me.cmdNoDat.Text = "NoDat: 9999"
        '
        'pnlBaseDate
        '
        Me.pnlBaseDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlBaseDate.Controls.Add(Me.lblFontVal)
        Me.pnlBaseDate.Controls.Add(Me.cmdCopyDat)
        Me.pnlBaseDate.Controls.Add(Me.cmdBrowseDat)
        Me.pnlBaseDate.Controls.Add(Me.cmdSubDa2)
        Me.pnlBaseDate.Controls.Add(Me.cmdDecDate)
        Me.pnlBaseDate.Controls.Add(Me.cmdIncDate)
        Me.pnlBaseDate.Controls.Add(Me.cmdCopyAllDat)
        Me.pnlBaseDate.Controls.Add(Me.lblFontDate)
        Me.pnlBaseDate.Controls.Add(Me.cmdSubDa5)
        Me.pnlBaseDate.Controls.Add(Me.cmdAddDa4)
        Me.pnlBaseDate.Controls.Add(Me.cmdSubDa4)
        Me.pnlBaseDate.Controls.Add(Me.cmdZielDate)
        Me.pnlBaseDate.Controls.Add(Me.cmdAddDa5)
        Me.pnlBaseDate.Controls.Add(Me.lblZielDate)
        Me.pnlBaseDate.Controls.Add(Me.cmdSubDa1)
        Me.pnlBaseDate.Controls.Add(Me.txtZielDat)
        Me.pnlBaseDate.Controls.Add(Me.cmdSubDa3)
        Me.pnlBaseDate.Controls.Add(Me.cmdAddDa1)
        Me.pnlBaseDate.Controls.Add(Me.cmdAddDa3)
        Me.pnlBaseDate.Controls.Add(Me.cmdAddDa2)
        Me.pnlBaseDate.Location = New System.Drawing.Point(3, 364)
        Me.pnlBaseDate.Name = "pnlBaseDate"
        Me.pnlBaseDate.Size = New System.Drawing.Size(734, 28)
        Me.pnlBaseDate.TabIndex = 45
        '
        'lblFontVal
        '
        Me.lblFontVal.AutoSize = True
        Me.lblFontVal.Location = New System.Drawing.Point(88, 8)
        Me.lblFontVal.Name = "lblFontVal"
        Me.lblFontVal.Size = New System.Drawing.Size(13, 13)
        Me.lblFontVal.TabIndex = 98
        Me.lblFontVal.Text = "8"
        '
        'cmdCopyDat
        '
        Me.cmdCopyDat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCopyDat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdCopyDat.Enabled = False
        Me.cmdCopyDat.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCopyDat.Image = CType(resources.GetObject("cmdCopyDat.Image"), System.Drawing.Image)
        Me.cmdCopyDat.Location = New System.Drawing.Point(565, 2)
        Me.cmdCopyDat.Name = "cmdCopyDat"
        Me.cmdCopyDat.Size = New System.Drawing.Size(23, 24)
        Me.cmdCopyDat.TabIndex = 43
        Me.cmdCopyDat.UseVisualStyleBackColor = True
        '
        'cmdBrowseDat
        '
        Me.cmdBrowseDat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowseDat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdBrowseDat.Enabled = False
        Me.cmdBrowseDat.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBrowseDat.Image = CType(resources.GetObject("cmdBrowseDat.Image"), System.Drawing.Image)
        Me.cmdBrowseDat.Location = New System.Drawing.Point(116, 2)
        Me.cmdBrowseDat.Name = "cmdBrowseDat"
        Me.cmdBrowseDat.Size = New System.Drawing.Size(23, 24)
        Me.cmdBrowseDat.TabIndex = 2
        Me.cmdBrowseDat.UseVisualStyleBackColor = True
        '
        'cmdSubDa2
        '
        Me.cmdSubDa2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSubDa2.Location = New System.Drawing.Point(301, 4)
        Me.cmdSubDa2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSubDa2.Name = "cmdSubDa2"
        Me.cmdSubDa2.Size = New System.Drawing.Size(30, 20)
        Me.cmdSubDa2.TabIndex = 9
        Me.cmdSubDa2.Text = "-5"
        '
        'cmdDecDate
        '
        Me.cmdDecDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDecDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDecDate.Location = New System.Drawing.Point(44, 4)
        Me.cmdDecDate.Name = "cmdDecDate"
        Me.cmdDecDate.Size = New System.Drawing.Size(20, 20)
        Me.cmdDecDate.TabIndex = 1
        Me.cmdDecDate.Text = "-"
        '
        'cmdIncDate
        '
        Me.cmdIncDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdIncDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncDate.Location = New System.Drawing.Point(66, 4)
        Me.cmdIncDate.Name = "cmdIncDate"
        Me.cmdIncDate.Size = New System.Drawing.Size(20, 20)
        Me.cmdIncDate.TabIndex = 3
        Me.cmdIncDate.Text = "+"
        '
        'cmdCopyAllDat
        '
        Me.cmdCopyAllDat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCopyAllDat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdCopyAllDat.Enabled = False
        Me.cmdCopyAllDat.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCopyAllDat.Image = CType(resources.GetObject("cmdCopyAllDat.Image"), System.Drawing.Image)
        Me.cmdCopyAllDat.Location = New System.Drawing.Point(153, 2)
        Me.cmdCopyAllDat.Name = "cmdCopyAllDat"
        Me.cmdCopyAllDat.Size = New System.Drawing.Size(23, 24)
        Me.cmdCopyAllDat.TabIndex = 44
        Me.cmdCopyAllDat.UseVisualStyleBackColor = True
        '
        'lblFontDate
        '
        Me.lblFontDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFontDate.Location = New System.Drawing.Point(4, 7)
        Me.lblFontDate.Name = "lblFontDate"
        Me.lblFontDate.Size = New System.Drawing.Size(40, 15)
        Me.lblFontDate.TabIndex = 0
        Me.lblFontDate.Text = "Schrift:"
        Me.lblFontDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSubDa5
        '
        Me.cmdSubDa5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSubDa5.Location = New System.Drawing.Point(192, 4)
        Me.cmdSubDa5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSubDa5.Name = "cmdSubDa5"
        Me.cmdSubDa5.Size = New System.Drawing.Size(36, 20)
        Me.cmdSubDa5.TabIndex = 6
        Me.cmdSubDa5.Text = "-500"
        '
        'cmdAddDa4
        '
        Me.cmdAddDa4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAddDa4.Location = New System.Drawing.Point(470, 4)
        Me.cmdAddDa4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAddDa4.Name = "cmdAddDa4"
        Me.cmdAddDa4.Size = New System.Drawing.Size(39, 20)
        Me.cmdAddDa4.TabIndex = 13
        Me.cmdAddDa4.Text = "+100"
        '
        'cmdSubDa4
        '
        Me.cmdSubDa4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSubDa4.Location = New System.Drawing.Point(229, 4)
        Me.cmdSubDa4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSubDa4.Name = "cmdSubDa4"
        Me.cmdSubDa4.Size = New System.Drawing.Size(36, 20)
        Me.cmdSubDa4.TabIndex = 7
        Me.cmdSubDa4.Text = "-100"
        '
        'cmdZielDate
        '
        Me.cmdZielDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdZielDate.BackgroundImage = CType(resources.GetObject("cmdZielDate.BackgroundImage"), System.Drawing.Image)
        Me.cmdZielDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdZielDate.Location = New System.Drawing.Point(705, 4)
        Me.cmdZielDate.Name = "cmdZielDate"
        Me.cmdZielDate.Size = New System.Drawing.Size(20, 20)
        Me.cmdZielDate.TabIndex = 5
        '
        'cmdAddDa5
        '
        Me.cmdAddDa5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAddDa5.Location = New System.Drawing.Point(510, 4)
        Me.cmdAddDa5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAddDa5.Name = "cmdAddDa5"
        Me.cmdAddDa5.Size = New System.Drawing.Size(39, 20)
        Me.cmdAddDa5.TabIndex = 14
        Me.cmdAddDa5.Text = "+500"
        '
        'lblZielDate
        '
        Me.lblZielDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZielDate.Location = New System.Drawing.Point(577, 6)
        Me.lblZielDate.Name = "lblZielDate"
        Me.lblZielDate.Size = New System.Drawing.Size(88, 15)
        Me.lblZielDate.TabIndex = 21
        Me.lblZielDate.Text = "Index:"
        Me.lblZielDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSubDa1
        '
        Me.cmdSubDa1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSubDa1.Location = New System.Drawing.Point(332, 4)
        Me.cmdSubDa1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSubDa1.Name = "cmdSubDa1"
        Me.cmdSubDa1.Size = New System.Drawing.Size(30, 20)
        Me.cmdSubDa1.TabIndex = 10
        Me.cmdSubDa1.Text = "-1"
        '
        'txtZielDat
        '
        Me.txtZielDat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZielDat.Location = New System.Drawing.Point(665, 4)
        Me.txtZielDat.Name = "txtZielDat"
        Me.txtZielDat.Size = New System.Drawing.Size(33, 20)
        Me.txtZielDat.TabIndex = 4
        Me.txtZielDat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdSubDa3
        '
        Me.cmdSubDa3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSubDa3.Location = New System.Drawing.Point(266, 4)
        Me.cmdSubDa3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdSubDa3.Name = "cmdSubDa3"
        Me.cmdSubDa3.Size = New System.Drawing.Size(34, 20)
        Me.cmdSubDa3.TabIndex = 8
        Me.cmdSubDa3.Text = "-20"
        '
        'cmdAddDa1
        '
        Me.cmdAddDa1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAddDa1.Location = New System.Drawing.Point(373, 4)
        Me.cmdAddDa1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAddDa1.Name = "cmdAddDa1"
        Me.cmdAddDa1.Size = New System.Drawing.Size(30, 20)
        Me.cmdAddDa1.TabIndex = 11
        Me.cmdAddDa1.Text = "+1"
        '
        'cmdAddDa3
        '
        Me.cmdAddDa3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAddDa3.Location = New System.Drawing.Point(435, 4)
        Me.cmdAddDa3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAddDa3.Name = "cmdAddDa3"
        Me.cmdAddDa3.Size = New System.Drawing.Size(34, 20)
        Me.cmdAddDa3.TabIndex = 12
        Me.cmdAddDa3.Text = "+20"
        '
        'cmdAddDa2
        '
        Me.cmdAddDa2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAddDa2.Location = New System.Drawing.Point(404, 4)
        Me.cmdAddDa2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdAddDa2.Name = "cmdAddDa2"
        Me.cmdAddDa2.Size = New System.Drawing.Size(30, 20)
        Me.cmdAddDa2.TabIndex = 29
        Me.cmdAddDa2.Text = "+5"
        '
        'lstDate2
        '
        Me.lstDate2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstDate2.BackColor = System.Drawing.SystemColors.Window
        Me.lstDate2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstDate2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDate2.FormattingEnabled = True
        Me.lstDate2.HorizontalScrollbar = True
        Me.lstDate2.ItemHeight = 16
        Me.lstDate2.Location = New System.Drawing.Point(376, 18)
        Me.lstDate2.Name = "lstDate2"
        Me.lstDate2.Size = New System.Drawing.Size(350, 340)
        Me.lstDate2.TabIndex = 50
        '
        'cmdEditDef
        '
        Me.cmdEditDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEditDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdEditDef.Location = New System.Drawing.Point(539, 551)
        Me.cmdEditDef.Name = "cmdEditDef"
        Me.cmdEditDef.Size = New System.Drawing.Size(54, 23)
        Me.cmdEditDef.TabIndex = 7
        Me.cmdEditDef.Text = "Edit Def"
        Me.cmdEditDef.UseVisualStyleBackColor = True
        '
        'cmdDelDef
        '
        Me.cmdDelDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdDelDef.Location = New System.Drawing.Point(597, 551)
        Me.cmdDelDef.Name = "cmdDelDef"
        Me.cmdDelDef.Size = New System.Drawing.Size(65, 23)
        Me.cmdDelDef.TabIndex = 8
        Me.cmdDelDef.Text = "Lösch Def"
        Me.cmdDelDef.UseVisualStyleBackColor = True
        '
        'grpGvsdDatei
        '
        Me.grpGvsdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGvsdDatei.Controls.Add(Me.cmbGvsdDatei)
        Me.grpGvsdDatei.Controls.Add(Me.cmdGvsdSpeicher)
        Me.grpGvsdDatei.Controls.Add(Me.cmdInitGvsd)
        Me.grpGvsdDatei.Controls.Add(Me.cmdGvsdLade)
        Me.grpGvsdDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGvsdDatei.Location = New System.Drawing.Point(13, 497)
        Me.grpGvsdDatei.Name = "grpGvsdDatei"
        Me.grpGvsdDatei.Size = New System.Drawing.Size(747, 46)
        Me.grpGvsdDatei.TabIndex = 1
        Me.grpGvsdDatei.TabStop = False
        Me.grpGvsdDatei.Text = "Steuerdatei - *.gvsd"
        '
        'cmbGvsdDatei
        '
        Me.cmbGvsdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGvsdDatei.DisplayMember = "0"
        Me.cmbGvsdDatei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGvsdDatei.Location = New System.Drawing.Point(44, 15)
        Me.cmbGvsdDatei.MaxDropDownItems = 4
        Me.cmbGvsdDatei.Name = "cmbGvsdDatei"
        Me.cmbGvsdDatei.Size = New System.Drawing.Size(624, 21)
        Me.cmbGvsdDatei.TabIndex = 3
        '
        'cmdGvsdSpeicher
        '
        Me.cmdGvsdSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGvsdSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGvsdSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGvsdSpeicher.Image = CType(resources.GetObject("cmdGvsdSpeicher.Image"), System.Drawing.Image)
        Me.cmdGvsdSpeicher.Location = New System.Drawing.Point(712, 13)
        Me.cmdGvsdSpeicher.Name = "cmdGvsdSpeicher"
        Me.cmdGvsdSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdGvsdSpeicher.TabIndex = 1
        Me.cmdGvsdSpeicher.UseVisualStyleBackColor = True
        '
        'cmdInitGvsd
        '
        Me.cmdInitGvsd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdInitGvsd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInitGvsd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInitGvsd.Image = CType(resources.GetObject("cmdInitGvsd.Image"), System.Drawing.Image)
        Me.cmdInitGvsd.Location = New System.Drawing.Point(10, 14)
        Me.cmdInitGvsd.Name = "cmdInitGvsd"
        Me.cmdInitGvsd.Size = New System.Drawing.Size(23, 24)
        Me.cmdInitGvsd.TabIndex = 2
        Me.cmdInitGvsd.UseVisualStyleBackColor = True
        '
        'cmdGvsdLade
        '
        Me.cmdGvsdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGvsdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGvsdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGvsdLade.Image = CType(resources.GetObject("cmdGvsdLade.Image"), System.Drawing.Image)
        Me.cmdGvsdLade.Location = New System.Drawing.Point(681, 14)
        Me.cmdGvsdLade.Name = "cmdGvsdLade"
        Me.cmdGvsdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGvsdLade.TabIndex = 0
        Me.cmdGvsdLade.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 591)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(772, 22)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(59, 17)
        Me.tssLabel.Text = "Message1"
        '
        'tssLabelB
        '
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = False
        '
        'grpGedDatei
        '
        Me.grpGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGedDatei.Controls.Add(Me.cmdEditHead)
        Me.grpGedDatei.Controls.Add(Me.cmdGedLade)
        Me.grpGedDatei.Controls.Add(Me.txtGedDatei)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGed)
        Me.grpGedDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGedDatei.Location = New System.Drawing.Point(12, 8)
        Me.grpGedDatei.Name = "grpGedDatei"
        Me.grpGedDatei.Size = New System.Drawing.Size(749, 47)
        Me.grpGedDatei.TabIndex = 0
        Me.grpGedDatei.TabStop = False
        Me.grpGedDatei.Text = "Validiere ged Datei"
        '
        'cmdEditHead
        '
        Me.cmdEditHead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditHead.Location = New System.Drawing.Point(632, 16)
        Me.cmdEditHead.Name = "cmdEditHead"
        Me.cmdEditHead.Size = New System.Drawing.Size(20, 20)
        Me.cmdEditHead.TabIndex = 25
        Me.cmdEditHead.Text = "H"
        Me.cmdEditHead.Visible = False
        '
        'cmdGedLade
        '
        Me.cmdGedLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGedLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGedLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGedLade.Image = CType(resources.GetObject("cmdGedLade.Image"), System.Drawing.Image)
        Me.cmdGedLade.Location = New System.Drawing.Point(658, 14)
        Me.cmdGedLade.Name = "cmdGedLade"
        Me.cmdGedLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGedLade.TabIndex = 0
        Me.cmdGedLade.UseVisualStyleBackColor = True
        '
        'txtGedDatei
        '
        Me.txtGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGedDatei.Location = New System.Drawing.Point(11, 16)
        Me.txtGedDatei.Name = "txtGedDatei"
        Me.txtGedDatei.ReadOnly = True
        Me.txtGedDatei.Size = New System.Drawing.Size(639, 20)
        Me.txtGedDatei.TabIndex = 1
        '
        'cmdEditGed
        '
        Me.cmdEditGed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditGed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGed.Location = New System.Drawing.Point(687, 14)
        Me.cmdEditGed.Name = "cmdEditGed"
        Me.cmdEditGed.Size = New System.Drawing.Size(51, 24)
        Me.cmdEditGed.TabIndex = 2
        Me.cmdEditGed.Text = "Edit"
        Me.cmdEditGed.UseVisualStyleBackColor = True
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(636, 577)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(130, 12)
        Me.lblVersion.TabIndex = 16
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(9, 576)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 15
        Me.lblCopyR.Text = "©  Max Mustermann,  2008-2024"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDelLog
        '
        Me.cmdDelLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelLog.Enabled = False
        Me.cmdDelLog.Location = New System.Drawing.Point(450, 551)
        Me.cmdDelLog.Name = "cmdDelLog"
        Me.cmdDelLog.Size = New System.Drawing.Size(70, 23)
        Me.cmdDelLog.TabIndex = 6
        Me.cmdDelLog.Text = "&Lösche log"
        '
        'cmdEditLog
        '
        Me.cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEditLog.Enabled = False
        Me.cmdEditLog.Location = New System.Drawing.Point(390, 551)
        Me.cmdEditLog.Name = "cmdEditLog"
        Me.cmdEditLog.Size = New System.Drawing.Size(56, 23)
        Me.cmdEditLog.TabIndex = 5
        Me.cmdEditLog.Text = "Edit log"
        '
        'cmdValid
        '
        Me.cmdValid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdValid.Location = New System.Drawing.Point(151, 550)
        Me.cmdValid.Name = "cmdValid"
        Me.cmdValid.Size = New System.Drawing.Size(127, 24)
        Me.cmdValid.TabIndex = 3
        Me.cmdValid.Text = "&Validiere"
        Me.cmdValid.UseVisualStyleBackColor = True
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(676, 551)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(75, 24)
        Me.cmdSchliessen.TabIndex = 4
        Me.cmdSchliessen.Text = "S&chließen"
        Me.cmdSchliessen.UseVisualStyleBackColor = True
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(414, 595)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(355, 16)
        Me.prbMain.TabIndex = 58
        Me.prbMain.Visible = False
        '
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.FlatAppearance.BorderSize = 0
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.Location = New System.Drawing.Point(100, 554)
        Me.cmdInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(34, 20)
        Me.cmdInfo.TabIndex = 8
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.UseVisualStyleBackColor = True
        Me.cmdInfo.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Enabled = False
        Me.cmdCancel.Location = New System.Drawing.Point(302, 550)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Abbruch"
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 12000
        Me.ToolTip2.InitialDelay = 500
        Me.ToolTip2.ReshowDelay = 100
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(61, 549)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 26)
        Me.cmdHome.TabIndex = 10
        Me.cmdHome.UseVisualStyleBackColor = True
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"), System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(20, 549)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 26)
        Me.cmdHilfe.TabIndex = 9
        Me.cmdHilfe.UseVisualStyleBackColor = True
        '
        'GedVal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 613)
        Me.Controls.Add(Me.cmdEditDef)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdInfo)
        Me.Controls.Add(Me.cmdDelDef)
        Me.Controls.Add(Me.cmdDelLog)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.grpGvsdDatei)
        Me.Controls.Add(Me.cmdEditLog)
        Me.Controls.Add(Me.cmdHilfe)
        Me.Controls.Add(Me.cmdValid)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.grpGedDatei)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tabBase)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(788, 652)
        Me.Name = "GedVal"
        Me.Text = "OFB Gedcom Validierung"
        Me.tabBase.ResumeLayout(False)
        Me.tabOptBase.ResumeLayout(False)
        Me.grpOutOption.ResumeLayout(False)
        Me.grpOutOption.PerformLayout()
        CType(Me.nudListOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlChangeDate.ResumeLayout(False)
        Me.pnlChangeDate.PerformLayout()
        Me.pnlOptOut.ResumeLayout(False)
        Me.pnlOptOut.PerformLayout()
        Me.grpIdOpt.ResumeLayout(False)
        Me.grpIdOpt.PerformLayout()
        Me.pnlIdOpt.ResumeLayout(False)
        Me.pnlIdOpt.PerformLayout()
        Me.grpReadOption.ResumeLayout(False)
        Me.grpReadOption.PerformLayout()
        CType(Me.nudOptPlac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSkipName.ResumeLayout(False)
        Me.grpSkipName.PerformLayout()
        Me.grpCheck.ResumeLayout(False)
        Me.grpCheck.PerformLayout()
        Me.tabFile.ResumeLayout(False)
        Me.pnlFile.ResumeLayout(False)
        Me.pnlFile.PerformLayout()
        Me.grpNoDatDatei.ResumeLayout(False)
        Me.grpNoDatDatei.PerformLayout()
        Me.grpDataOut.ResumeLayout(False)
        Me.grpDataOut.PerformLayout()
        Me.pnlDelList.ResumeLayout(False)
        Me.pnlDelList.PerformLayout()
        Me.pnlDelFC.ResumeLayout(False)
        CType(Me.nudDelFC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFileKey.ResumeLayout(False)
        Me.grpFileKey.PerformLayout()
        Me.tabOptDate.ResumeLayout(False)
        Me.tabDateOpt.ResumeLayout(False)
        Me.tabDateStd.ResumeLayout(False)
        Me.tabDateStd.PerformLayout()
        Me.grpDateDef.ResumeLayout(False)
        Me.grpDateDef.PerformLayout()
        CType(Me.nudDateYearYY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateBiCh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateBiMaP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateBiBiSJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateBiBiS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateBiDeF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateBiBiF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateMaBi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateDeBu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateBiBiM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateDeBi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDateBiBiM1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDateSpec.ResumeLayout(False)
        Me.grpTagNameExp.ResumeLayout(False)
        Me.grpTagNameExp.PerformLayout()
        Me.grpDateDeat.ResumeLayout(False)
        Me.grpDateDeat.PerformLayout()
        Me.grpRelaSkip.ResumeLayout(False)
        Me.grpRelaSkip.PerformLayout()
        CType(Me.nudAgeAsso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAgeAsso.ResumeLayout(False)
        Me.pnlAgeAsso.PerformLayout()
        CType(Me.nudAgeAssoLiv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDateSkip.ResumeLayout(False)
        Me.grpDateSkip.PerformLayout()
        Me.grpDateMarr.ResumeLayout(False)
        Me.grpDateMarr.PerformLayout()
        Me.grpTypDateMarr.ResumeLayout(False)
        Me.grpTypDateMarr.PerformLayout()
        Me.grpTagDateMarr.ResumeLayout(False)
        Me.grpTagDateMarr.PerformLayout()
        Me.tabDateRange.ResumeLayout(False)
        Me.grpMissDates.ResumeLayout(False)
        Me.grpMissDates.PerformLayout()
        Me.pnlMissDatesSurn.ResumeLayout(False)
        Me.pnlMissDatesSurn.PerformLayout()
        Me.grpMissDatesF.ResumeLayout(False)
        Me.pnlMissDatesMD.ResumeLayout(False)
        Me.pnlMissDatesMD.PerformLayout()
        Me.grpMissDatesI.ResumeLayout(False)
        Me.grpMissDatesI.PerformLayout()
        Me.pnlMissDatesDB.ResumeLayout(False)
        Me.pnlMissDatesDB.PerformLayout()
        Me.pnlMissDatesDB11.ResumeLayout(False)
        Me.pnlMissDatesDB11.PerformLayout()
        CType(Me.nudMissDatesDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMissDatesBC.ResumeLayout(False)
        Me.pnlMissDatesBC.PerformLayout()
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        Me.pnlDateFT.ResumeLayout(False)
        Me.pnlDateFT.PerformLayout()
        Me.pnlDateRela.ResumeLayout(False)
        Me.pnlDateRela.PerformLayout()
        Me.tabDateTodo.ResumeLayout(False)
        Me.grpDateTodo.ResumeLayout(False)
        Me.grpDateTodo.PerformLayout()
        Me.grpGedNeu.ResumeLayout(False)
        Me.grpGedNeu.PerformLayout()
        Me.pnlTodoSave.ResumeLayout(False)
        Me.tabOptSonst.ResumeLayout(False)
        Me.tabOthOpt.ResumeLayout(False)
        Me.tabOthTagCheck.ResumeLayout(False)
        Me.grpFehlRef.ResumeLayout(False)
        Me.grpFehlRef.PerformLayout()
        Me.grpWarnSpec.ResumeLayout(False)
        Me.grpWarnSpec.PerformLayout()
        Me.grpWarnMiss.ResumeLayout(False)
        Me.grpWarnMiss.PerformLayout()
        Me.grpWarnMult.ResumeLayout(False)
        Me.grpWarnMult.PerformLayout()
        Me.pnlMultEfSkip.ResumeLayout(False)
        Me.pnlMultEfSkip.PerformLayout()
        Me.pnlMultOthSkip.ResumeLayout(False)
        Me.pnlMultOthSkip.PerformLayout()
        Me.tabOthGeneral.ResumeLayout(False)
        Me.grpWarn3.ResumeLayout(False)
        Me.grpWarn3.PerformLayout()
        Me.grpMultiRec.ResumeLayout(False)
        Me.grpMultiRec.PerformLayout()
        Me.grpWarn1.ResumeLayout(False)
        Me.grpWarn1.PerformLayout()
        Me.grpWarn2.ResumeLayout(False)
        Me.grpWarn2.PerformLayout()
        Me.pnlNamSpecChar.ResumeLayout(False)
        Me.pnlNamSpecChar.PerformLayout()
        Me.tabResult.ResumeLayout(False)
        Me.tabResult.PerformLayout()
        Me.tabDate.ResumeLayout(False)
        Me.pnlDate1.ResumeLayout(False)
        Me.pnlBaseDate.ResumeLayout(False)
        Me.pnlBaseDate.PerformLayout()
        Me.grpGvsdDatei.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.grpGedDatei.ResumeLayout(False)
        Me.grpGedDatei.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
