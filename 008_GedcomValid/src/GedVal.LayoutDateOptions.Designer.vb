Partial Class GedVal
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedVal))
        Me.txtMissDatesSurn.Size = New System.Drawing.Size(642, 20)
        Me.txtMissDatesSurn.TabIndex = 0
        '
        'lblMissDatesSurn
        '
        Me.lblMissDatesSurn.AutoSize = True
        Me.lblMissDatesSurn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMissDatesSurn.Location = New System.Drawing.Point(1, 1)
        Me.lblMissDatesSurn.Name = "lblMissDatesSurn"
        Me.lblMissDatesSurn.Size = New System.Drawing.Size(421, 13)
        Me.lblMissDatesSurn.TabIndex = 8
        Me.lblMissDatesSurn.Text = "Eingabe der Nachnamen - mehrere durch "";"" trennen - Jokerzeichen ""*"" und ""?"" e" & _
    "rlaubt"
        Me.lblMissDatesSurn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkMissDatesSurn
        '
        Me.chkMissDatesSurn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMissDatesSurn.AutoSize = True
        Me.chkMissDatesSurn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissDatesSurn.Location = New System.Drawing.Point(25, 118)
        Me.chkMissDatesSurn.Name = "chkMissDatesSurn"
        Me.chkMissDatesSurn.Size = New System.Drawing.Size(201, 17)
        Me.chkMissDatesSurn.TabIndex = 0
        Me.chkMissDatesSurn.Text = "Suche nur für bestimmte Nachnamen"
        Me.chkMissDatesSurn.UseVisualStyleBackColor = True
        '
        'grpMissDatesF
        '
        Me.grpMissDatesF.Controls.Add(Me.pnlMissDatesMD)
        Me.grpMissDatesF.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMissDatesF.Location = New System.Drawing.Point(555, 32)
        Me.grpMissDatesF.Name = "grpMissDatesF"
        Me.grpMissDatesF.Size = New System.Drawing.Size(136, 60)
        Me.grpMissDatesF.TabIndex = 34
        Me.grpMissDatesF.TabStop = False
        Me.grpMissDatesF.Text = "Familiendaten"
        '
        'pnlMissDatesMD
        '
        Me.pnlMissDatesMD.Controls.Add(Me.chkMissDatesM)
        Me.pnlMissDatesMD.Controls.Add(Me.chkMissDatesD)
        Me.pnlMissDatesMD.Location = New System.Drawing.Point(7, 13)
        Me.pnlMissDatesMD.Name = "pnlMissDatesMD"
        Me.pnlMissDatesMD.Size = New System.Drawing.Size(126, 42)
        Me.pnlMissDatesMD.TabIndex = 30
        '
        'chkMissDatesM
        '
        Me.chkMissDatesM.AutoSize = True
        Me.chkMissDatesM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissDatesM.Location = New System.Drawing.Point(5, 3)
        Me.chkMissDatesM.Name = "chkMissDatesM"
        Me.chkMissDatesM.Size = New System.Drawing.Size(54, 17)
        Me.chkMissDatesM.TabIndex = 0
        Me.chkMissDatesM.Text = "Heirat"
        Me.chkMissDatesM.UseVisualStyleBackColor = True
        '
        'chkMissDatesD
        '
        Me.chkMissDatesD.AutoSize = True
        Me.chkMissDatesD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissDatesD.Location = New System.Drawing.Point(5, 23)
        Me.chkMissDatesD.Name = "chkMissDatesD"
        Me.chkMissDatesD.Size = New System.Drawing.Size(77, 17)
        Me.chkMissDatesD.TabIndex = 1
        Me.chkMissDatesD.Text = "Scheidung"
        Me.chkMissDatesD.UseVisualStyleBackColor = True
        '
        'grpMissDatesI
        '
        Me.grpMissDatesI.Controls.Add(Me.pnlMissDatesDB)
        Me.grpMissDatesI.Controls.Add(Me.chkMissDatesBCDB)
        Me.grpMissDatesI.Controls.Add(Me.pnlMissDatesBC)
        Me.grpMissDatesI.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMissDatesI.Location = New System.Drawing.Point(13, 32)
        Me.grpMissDatesI.Name = "grpMissDatesI"
        Me.grpMissDatesI.Size = New System.Drawing.Size(530, 80)
        Me.grpMissDatesI.TabIndex = 33
        Me.grpMissDatesI.TabStop = False
        Me.grpMissDatesI.Text = "Personendaten"
        '
        'pnlMissDatesDB
        '
        Me.pnlMissDatesDB.Controls.Add(Me.chkMissDatesTag)
        Me.pnlMissDatesDB.Controls.Add(Me.pnlMissDatesDB11)
        Me.pnlMissDatesDB.Controls.Add(Me.chkMissDatesDB2)
        Me.pnlMissDatesDB.Controls.Add(Me.chkMissDatesDB1)
        Me.pnlMissDatesDB.Location = New System.Drawing.Point(164, 13)
        Me.pnlMissDatesDB.Name = "pnlMissDatesDB"
        Me.pnlMissDatesDB.Size = New System.Drawing.Size(iDaysSave, 42)
        Me.pnlMissDatesDB.TabIndex = 29
        '
        'chkMissDatesTag
        '
        Me.chkMissDatesTag.AutoSize = True
        Me.chkMissDatesTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissDatesTag.Location = New System.Drawing.Point(154, 23)
        Me.chkMissDatesTag.Name = "chkMissDatesTag"
        Me.chkMissDatesTag.Size = New System.Drawing.Size(152, 17)
        Me.chkMissDatesTag.TabIndex = 37
        Me.chkMissDatesTag.Text = "Liste auch, wenn Tag fehlt"
        Me.chkMissDatesTag.UseVisualStyleBackColor = True
        '
        'pnlMissDatesDB11
        '
        Me.pnlMissDatesDB11.Controls.Add(Me.nudMissDatesDB)
        Me.pnlMissDatesDB11.Controls.Add(Me.chkMissDatesDB11)
        Me.pnlMissDatesDB11.Controls.Add(Me.lblMissDatesDB)
        Me.pnlMissDatesDB11.Enabled = False
        Me.pnlMissDatesDB11.Location = New System.Drawing.Point(151, 1)
        Me.pnlMissDatesDB11.Name = "pnlMissDatesDB11"
        Me.pnlMissDatesDB11.Size = New System.Drawing.Size(208, 22)
        Me.pnlMissDatesDB11.TabIndex = 36
        '
        'nudMissDatesDB
        '
        Me.nudMissDatesDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudMissDatesDB.Enabled = False
        Me.nudMissDatesDB.Location = New System.Drawing.Point(126, 1)
        Me.nudMissDatesDB.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudMissDatesDB.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudMissDatesDB.Name = "nudMissDatesDB"
        Me.nudMissDatesDB.Size = New System.Drawing.Size(40, 20)
        Me.nudMissDatesDB.TabIndex = 1
        Me.nudMissDatesDB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMissDatesDB.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'chkMissDatesDB11
        '
        Me.chkMissDatesDB11.AutoSize = True
        Me.chkMissDatesDB11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissDatesDB11.Location = New System.Drawing.Point(3, 2)
        Me.chkMissDatesDB11.Name = "chkMissDatesDB11"
        Me.chkMissDatesDB11.Size = New System.Drawing.Size(124, 17)
        Me.chkMissDatesDB11.TabIndex = 0
        Me.chkMissDatesDB11.Text = "... und dabei älter als"
        Me.chkMissDatesDB11.UseVisualStyleBackColor = True
        '
        'lblMissDatesDB
        '
        Me.lblMissDatesDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMissDatesDB.AutoSize = True
        Me.lblMissDatesDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMissDatesDB.Location = New System.Drawing.Point(169, 3)
        Me.lblMissDatesDB.Name = "lblMissDatesDB"
        Me.lblMissDatesDB.Size = New System.Drawing.Size(33, 13)
        Me.lblMissDatesDB.TabIndex = 27
        Me.lblMissDatesDB.Text = "Jahre"
        Me.lblMissDatesDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkMissDatesDB2
        '
        Me.chkMissDatesDB2.AutoSize = True
        Me.chkMissDatesDB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissDatesDB2.Location = New System.Drawing.Point(5, 23)
        Me.chkMissDatesDB2.Name = "chkMissDatesDB2"
        Me.chkMissDatesDB2.Size = New System.Drawing.Size(123, 17)
        Me.chkMissDatesDB2.TabIndex = 1
        Me.chkMissDatesDB2.Text = "Tod oder Bestattung"
        Me.chkMissDatesDB2.UseVisualStyleBackColor = True
        '
        'chkMissDatesDB1
        '
        Me.chkMissDatesDB1.AutoSize = True
        Me.chkMissDatesDB1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissDatesDB1.Location = New System.Drawing.Point(5, 3)
        Me.chkMissDatesDB1.Name = "chkMissDatesDB1"
        Me.chkMissDatesDB1.Size = New System.Drawing.Size(120, 17)
        Me.chkMissDatesDB1.TabIndex = 0
        Me.chkMissDatesDB1.Text = "Tod und Bestattung"
        Me.chkMissDatesDB1.UseVisualStyleBackColor = True
        '
        'chkMissDatesBCDB
        '
        Me.chkMissDatesBCDB.AutoSize = True
        Me.chkMissDatesBCDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissDatesBCDB.Location = New System.Drawing.Point(12, 56)
        Me.chkMissDatesBCDB.Name = "chkMissDatesBCDB"
        Me.chkMissDatesBCDB.Size = New System.Drawing.Size(228, 17)
        Me.chkMissDatesBCDB.TabIndex = 0
        Me.chkMissDatesBCDB.Text = "Geburt und Taufe und Tod und Bestattung"
        Me.chkMissDatesBCDB.UseVisualStyleBackColor = True
        '
        'pnlMissDatesBC
        '
        Me.pnlMissDatesBC.Controls.Add(Me.chkMissDatesBC2)
        Me.pnlMissDatesBC.Controls.Add(Me.chkMissDatesBC1)
        Me.pnlMissDatesBC.Location = New System.Drawing.Point(7, 13)
        Me.pnlMissDatesBC.Name = "pnlMissDatesBC"
        Me.pnlMissDatesBC.Size = New System.Drawing.Size(151, 42)
        Me.pnlMissDatesBC.TabIndex = 28
        '
        'chkMissDatesBC2
        '
        Me.chkMissDatesBC2.AutoSize = True
        Me.chkMissDatesBC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissDatesBC2.Location = New System.Drawing.Point(5, 23)
        Me.chkMissDatesBC2.Name = "chkMissDatesBC2"
        Me.chkMissDatesBC2.Size = New System.Drawing.Size(108, 17)
        Me.chkMissDatesBC2.TabIndex = 1
        Me.chkMissDatesBC2.Text = "geburt oderTaufe"
        Me.chkMissDatesBC2.UseVisualStyleBackColor = True
        '
        'chkMissDatesBC1
        '
        Me.chkMissDatesBC1.AutoSize = True
        Me.chkMissDatesBC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissDatesBC1.Location = New System.Drawing.Point(5, 3)
        Me.chkMissDatesBC1.Name = "chkMissDatesBC1"
        Me.chkMissDatesBC1.Size = New System.Drawing.Size(110, 17)
        Me.chkMissDatesBC1.TabIndex = 0
        Me.chkMissDatesBC1.Text = "Geburt und Taufe"
        Me.chkMissDatesBC1.UseVisualStyleBackColor = True
        '
        'lblMissDates1
        '
        Me.lblMissDates1.AutoSize = True
        Me.lblMissDates1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMissDates1.Location = New System.Drawing.Point(8, 16)
        Me.lblMissDates1.Name = "lblMissDates1"
        Me.lblMissDates1.Size = New System.Drawing.Size(680, 13)
        Me.lblMissDates1.TabIndex = 32
        Me.lblMissDates1.Text = "Für Geburt u/o Taufe, Tod u/o Bestattung sowie Heirat und Scheidung können Person" & _
    "en bzw. Familien mit fehlendem Datum gesucht werden."
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.pnlDateFT)
        Me.grpDateRange.Controls.Add(Me.pnlDateRela)
        Me.grpDateRange.Controls.Add(Me.chkDateBuriFT)
        Me.grpDateRange.Controls.Add(Me.chkDateChrFT)
        Me.grpDateRange.Controls.Add(Me.chkDateDeatFT)
        Me.grpDateRange.Controls.Add(Me.chkDateBirtFT)
        Me.grpDateRange.Enabled = False
        Me.grpDateRange.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateRange.Location = New System.Drawing.Point(12, 8)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(316, 92)
        Me.grpDateRange.TabIndex = 26
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Liste Personenereignisse im Zeitbereich"
        '
        'pnlDateFT
        '
        Me.pnlDateFT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDateFT.Controls.Add(Me.lblDateForm)
        Me.pnlDateFT.Controls.Add(Me.lblDateFrom)
        Me.pnlDateFT.Controls.Add(Me.txtDateFrom)
        Me.pnlDateFT.Controls.Add(Me.lblDateTo)
        Me.pnlDateFT.Controls.Add(Me.txtDateTo)
        Me.pnlDateFT.Enabled = False
        Me.pnlDateFT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlDateFT.Location = New System.Drawing.Point(187, 17)
        Me.pnlDateFT.Name = "pnlDateFT"
        Me.pnlDateFT.Size = New System.Drawing.Size(123, 68)
        Me.pnlDateFT.TabIndex = 22
        '
        'lblDateForm
        '
        Me.lblDateForm.AutoSize = True
        Me.lblDateForm.Location = New System.Drawing.Point(52, 3)
        Me.lblDateForm.Name = "lblDateForm"
        Me.lblDateForm.Size = New System.Drawing.Size(59, 13)
        Me.lblDateForm.TabIndex = 7
        Me.lblDateForm.Text = "JJJJMMTT"
        '
        'lblDateFrom
        '
        Me.lblDateFrom.Location = New System.Drawing.Point(2, 21)
        Me.lblDateFrom.Name = "lblDateFrom"
        Me.lblDateFrom.Size = New System.Drawing.Size(48, 16)
        Me.lblDateFrom.TabIndex = 0
        Me.lblDateFrom.Text = "von:"
        Me.lblDateFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateFrom
        '
        Me.txtDateFrom.Location = New System.Drawing.Point(52, 19)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.Size = New System.Drawing.Size(64, 20)
        Me.txtDateFrom.TabIndex = 0
        Me.txtDateFrom.Text = "00000000"
        '
        'lblDateTo
        '
        Me.lblDateTo.Location = New System.Drawing.Point(2, 46)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(48, 16)
        Me.lblDateTo.TabIndex = 6
        Me.lblDateTo.Text = "bis:"
        Me.lblDateTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(52, 44)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(64, 20)
        Me.txtDateTo.TabIndex = 1
        Me.txtDateTo.Text = "00000000"
        '
        'pnlDateRela
        '
        Me.pnlDateRela.Controls.Add(Me.lblDateRela)
        Me.pnlDateRela.Controls.Add(Me.rdbDateOr)
        Me.pnlDateRela.Controls.Add(Me.rdbDateAnd)
        Me.pnlDateRela.Enabled = False
        Me.pnlDateRela.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlDateRela.Location = New System.Drawing.Point(6, 60)
        Me.pnlDateRela.Name = "pnlDateRela"
        Me.pnlDateRela.Size = New System.Drawing.Size(180, 20)
        Me.pnlDateRela.TabIndex = 21
        '
        'lblDateRela
        '
        Me.lblDateRela.Location = New System.Drawing.Point(2, 2)
        Me.lblDateRela.Name = "lblDateRela"
        Me.lblDateRela.Size = New System.Drawing.Size(72, 14)
        Me.lblDateRela.TabIndex = 8
        Me.lblDateRela.Text = "Verknüpfung"
        Me.lblDateRela.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdbDateOr
        '
        Me.rdbDateOr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDateOr.AutoSize = True
        Me.rdbDateOr.Checked = True
        Me.rdbDateOr.Location = New System.Drawing.Point(130, 1)
        Me.rdbDateOr.Name = "rdbDateOr"
        Me.rdbDateOr.Size = New System.Drawing.Size(46, 17)
        Me.rdbDateOr.TabIndex = 1
        Me.rdbDateOr.TabStop = True
        Me.rdbDateOr.Text = "oder"
        Me.rdbDateOr.UseVisualStyleBackColor = True
        '
        'rdbDateAnd
        '
        Me.rdbDateAnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDateAnd.AutoSize = True
        Me.rdbDateAnd.Location = New System.Drawing.Point(81, 1)
        Me.rdbDateAnd.Name = "rdbDateAnd"
        Me.rdbDateAnd.Size = New System.Drawing.Size(43, 17)
        Me.rdbDateAnd.TabIndex = 0
        Me.rdbDateAnd.Text = "und"
        Me.rdbDateAnd.UseVisualStyleBackColor = True
        '
        'chkDateBuriFT
        '
        Me.chkDateBuriFT.AutoSize = True
        Me.chkDateBuriFT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBuriFT.Location = New System.Drawing.Point(78, 37)
        Me.chkDateBuriFT.Name = "chkDateBuriFT"
        Me.chkDateBuriFT.Size = New System.Drawing.Size(77, 17)
        Me.chkDateBuriFT.TabIndex = 3
        Me.chkDateBuriFT.Text = "Bestattung"
        Me.chkDateBuriFT.UseVisualStyleBackColor = True
        '
        'chkDateChrFT
        '
        Me.chkDateChrFT.AutoSize = True
        Me.chkDateChrFT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateChrFT.Location = New System.Drawing.Point(78, 16)
        Me.chkDateChrFT.Name = "chkDateChrFT"
        Me.chkDateChrFT.Size = New System.Drawing.Size(54, 17)
        Me.chkDateChrFT.TabIndex = 1
        Me.chkDateChrFT.Text = "Taufe"
        Me.chkDateChrFT.UseVisualStyleBackColor = True
        '
        'chkDateDeatFT
        '
        Me.chkDateDeatFT.AutoSize = True
        Me.chkDateDeatFT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateDeatFT.Location = New System.Drawing.Point(12, 37)
        Me.chkDateDeatFT.Name = "chkDateDeatFT"
        Me.chkDateDeatFT.Size = New System.Drawing.Size(45, 17)
        Me.chkDateDeatFT.TabIndex = 2
        Me.chkDateDeatFT.Text = "Tod"
        Me.chkDateDeatFT.UseVisualStyleBackColor = True
        '
        'chkDateBirtFT
        '
        Me.chkDateBirtFT.AutoSize = True
        Me.chkDateBirtFT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateBirtFT.Location = New System.Drawing.Point(12, 16)
        Me.chkDateBirtFT.Name = "chkDateBirtFT"
        Me.chkDateBirtFT.Size = New System.Drawing.Size(58, 17)
        Me.chkDateBirtFT.TabIndex = 0
        Me.chkDateBirtFT.Text = "Geburt"
        Me.chkDateBirtFT.UseVisualStyleBackColor = True
        '
        'tabDateTodo
        '
        Me.tabDateTodo.BackColor = System.Drawing.SystemColors.Control
        Me.tabDateTodo.Controls.Add(Me.grpDateTodo)
        Me.tabDateTodo.Location = New System.Drawing.Point(4, 22)
        Me.tabDateTodo.Name = "tabDateTodo"
        Me.tabDateTodo.Size = New System.Drawing.Size(730, 370)
        Me.tabDateTodo.TabIndex = 3
        Me.tabDateTodo.Text = "TODO Behandlung"
        '
        'grpDateTodo
        '
        Me.grpDateTodo.Controls.Add(Me.chkAddTodoStd2)
        Me.grpDateTodo.Controls.Add(Me.chkAddTodoSpec)
        Me.grpDateTodo.Controls.Add(Me.grpGedNeu)
        Me.grpDateTodo.Controls.Add(Me.chkDelTodo)
        Me.grpDateTodo.Controls.Add(Me.chkAddTodoStd1)
        Me.grpDateTodo.Controls.Add(Me.lblAddTodo)
        Me.grpDateTodo.Enabled = False
        Me.grpDateTodo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateTodo.Location = New System.Drawing.Point(12, 8)
        Me.grpDateTodo.Name = "grpDateTodo"
        Me.grpDateTodo.Size = New System.Drawing.Size(706, 230)
        Me.grpDateTodo.TabIndex = 30
        Me.grpDateTodo.TabStop = False
        Me.grpDateTodo.Text = "Behandlung von ToDo Einträgen in ged-Datei"
        '
        'chkAddTodoStd2
        '
        Me.chkAddTodoStd2.AutoSize = True
        Me.chkAddTodoStd2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddTodoStd2.Location = New System.Drawing.Point(16, 75)
        Me.chkAddTodoStd2.Name = "chkAddTodoStd2"
        Me.chkAddTodoStd2.Size = New System.Drawing.Size(381, 17)
        Me.chkAddTodoStd2.TabIndex = 1
        Me.chkAddTodoStd2.Text = "... ""Taufe nach Geburt"", ""Bestattung nach Tod"", ""Geburt vor Heirat Eltern"""
        Me.chkAddTodoStd2.UseVisualStyleBackColor = True
        '
        'chkAddTodoSpec
        '
        Me.chkAddTodoSpec.AutoSize = True
        Me.chkAddTodoSpec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddTodoSpec.Location = New System.Drawing.Point(16, 92)
        Me.chkAddTodoSpec.Name = "chkAddTodoSpec"
        Me.chkAddTodoSpec.Size = New System.Drawing.Size(284, 17)
        Me.chkAddTodoSpec.TabIndex = 2
        Me.chkAddTodoSpec.Text = """Spezielle Ereignisse"" - ... nach Tod, vor + nach Heirat"
        Me.chkAddTodoSpec.UseVisualStyleBackColor = True
        '
        'grpGedNeu
        '
        Me.grpGedNeu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpGedNeu.Controls.Add(Me.pnlTodoSave)
        Me.grpGedNeu.Controls.Add(Me.cmdSaveFile)
        Me.grpGedNeu.Controls.Add(Me.chkAutoSaveTodo)
        Me.grpGedNeu.Controls.Add(Me.cmdEditGedN)
        Me.grpGedNeu.Controls.Add(Me.lblGedNeuFile)
        Me.grpGedNeu.Enabled = False
        Me.grpGedNeu.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGedNeu.Location = New System.Drawing.Point(12, 147)
        Me.grpGedNeu.Name = "grpGedNeu"
        Me.grpGedNeu.Size = New System.Drawing.Size(684, 72)
        Me.grpGedNeu.TabIndex = 31
        Me.grpGedNeu.TabStop = False
        Me.grpGedNeu.Text = "Die geänderte Datei wird gespeichert unter:"
        '
        'pnlTodoSave
        '
        Me.pnlTodoSave.Controls.Add(Me.cmbTodoDarst)
        Me.pnlTodoSave.Controls.Add(Me.lblTodoDarst)
        Me.pnlTodoSave.Location = New System.Drawing.Point(4, 40)
        Me.pnlTodoSave.Name = "pnlTodoSave"
        Me.pnlTodoSave.Size = New System.Drawing.Size(294, 26)
        Me.pnlTodoSave.TabIndex = 119
        '
        'cmbTodoDarst
        '
        Me.cmbTodoDarst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTodoDarst.FormattingEnabled = True
        Me.cmbTodoDarst.Items.AddRange(New Object() {"kein TODO", "_TODO._DESC xxx", "_TODO xxx", "_TODO.NOTE xxx", "_TODO.CAUS xxx"})
        Me.cmbTodoDarst.Location = New System.Drawing.Point(114, 2)
        Me.cmbTodoDarst.Name = "cmbTodoDarst"
        Me.cmbTodoDarst.Size = New System.Drawing.Size(175, 21)
        Me.cmbTodoDarst.TabIndex = 0
        '
        'lblTodoDarst
        '
        Me.lblTodoDarst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTodoDarst.Location = New System.Drawing.Point(2, 5)
        Me.lblTodoDarst.Name = "lblTodoDarst"
        Me.lblTodoDarst.Size = New System.Drawing.Size(109, 17)
        Me.lblTodoDarst.TabIndex = 32
        Me.lblTodoDarst.Text = "TODO Speicherung:"
        Me.lblTodoDarst.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdSaveFile
        '
        Me.cmdSaveFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveFile.Location = New System.Drawing.Point(554, 16)
        Me.cmdSaveFile.Name = "cmdSaveFile"
        Me.cmdSaveFile.Size = New System.Drawing.Size(79, 24)
        Me.cmdSaveFile.TabIndex = 1
        Me.cmdSaveFile.Text = "Speicher ged"
        Me.cmdSaveFile.UseVisualStyleBackColor = True
        '
        'chkAutoSaveTodo
        '
        Me.chkAutoSaveTodo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAutoSaveTodo.AutoSize = True
        Me.chkAutoSaveTodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoSaveTodo.Location = New System.Drawing.Point(458, 46)
        Me.chkAutoSaveTodo.Name = "chkAutoSaveTodo"
        Me.chkAutoSaveTodo.Size = New System.Drawing.Size(220, 17)
        Me.chkAutoSaveTodo.TabIndex = 0
        Me.chkAutoSaveTodo.Text = "Automatische Speicherung der ged-Datei"
        Me.chkAutoSaveTodo.UseVisualStyleBackColor = True
        '
        'cmdEditGedN
        '
        Me.cmdEditGedN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditGedN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGedN.Location = New System.Drawing.Point(639, 16)
        Me.cmdEditGedN.Name = "cmdEditGedN"
        Me.cmdEditGedN.Size = New System.Drawing.Size(35, 24)
        Me.cmdEditGedN.TabIndex = 2
        Me.cmdEditGedN.Text = "Edit"
        Me.cmdEditGedN.UseVisualStyleBackColor = True
        '
        'lblGedNeuFile
        '
        Me.lblGedNeuFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGedNeuFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedNeuFile.Location = New System.Drawing.Point(12, 22)
        Me.lblGedNeuFile.Name = "lblGedNeuFile"
        Me.lblGedNeuFile.Size = New System.Drawing.Size(534, 13)
        Me.lblGedNeuFile.TabIndex = 113
        Me.lblGedNeuFile.Text = "..."
        '
        'chkDelTodo
        '
        Me.chkDelTodo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDelTodo.AutoSize = True
        Me.chkDelTodo.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDelTodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelTodo.Location = New System.Drawing.Point(12, 116)
        Me.chkDelTodo.Name = "chkDelTodo"
        Me.chkDelTodo.Size = New System.Drawing.Size(369, 30)
        Me.chkDelTodo.TabIndex = 3
        Me.chkDelTodo.Text = "Übergehe alle in der Original-Datei enthaltene Zeilen ""1 _TODO DATE:""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie werden ggf. durch die neuen Einträge ersetzt."
        Me.chkDelTodo.UseVisualStyleBackColor = True
        '
        'chkAddTodoStd1
        '
        Me.chkAddTodoStd1.AutoSize = True
        Me.chkAddTodoStd1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddTodoStd1.Location = New System.Drawing.Point(16, 58)
        Me.chkAddTodoStd1.Name = "chkAddTodoStd1"
        Me.chkAddTodoStd1.Size = New System.Drawing.Size(510, 17)
        Me.chkAddTodoStd1.TabIndex = 0
        Me.chkAddTodoStd1.Text = """Standard Ereignisse"" ausser ""Taufe nach Geburt"", ""Bestattung nach Tod"", ""Geburt" & _
    " vor Heirat Eltern"""
        Me.chkAddTodoStd1.UseVisualStyleBackColor = True
        '
        'lblAddTodo
        '
        Me.lblAddTodo.AutoSize = True
        Me.lblAddTodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddTodo.Location = New System.Drawing.Point(8, 16)
        Me.lblAddTodo.Name = "lblAddTodo"
        Me.lblAddTodo.Size = New System.Drawing.Size(612, 39)
        Me.lblAddTodo.TabIndex = 112
        Me.lblAddTodo.Text = resources.GetString("lblAddTodo.Text")
        '
        'tabOptSonst
        '
        Me.tabOptSonst.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptSonst.Controls.Add(Me.tabOthOpt)
        Me.tabOptSonst.Location = New System.Drawing.Point(4, 22)
        Me.tabOptSonst.Name = "tabOptSonst"
        Me.tabOptSonst.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOptSonst.Size = New System.Drawing.Size(740, 398)
        Me.tabOptSonst.TabIndex = 5
        Me.tabOptSonst.Text = "Sonst. Optionen"
        '
        'tabOthOpt
        '
        Me.tabOthOpt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tabOthOpt.Controls.Add(Me.tabOthTagCheck)
        Me.tabOthOpt.Controls.Add(Me.tabOthGeneral)
        Me.tabOthOpt.Location = New System.Drawing.Point(1, 1)
        Me.tabOthOpt.Name = "tabOthOpt"
        Me.tabOthOpt.SelectedIndex = 0
        Me.tabOthOpt.Size = New System.Drawing.Size(738, 396)
        Me.tabOthOpt.TabIndex = 3
        '
        'tabOthTagCheck
        '
        Me.tabOthTagCheck.BackColor = System.Drawing.SystemColors.Control
        Me.tabOthTagCheck.Controls.Add(Me.grpFehlRef)
        Me.tabOthTagCheck.Controls.Add(Me.grpWarnSpec)
        Me.tabOthTagCheck.Controls.Add(Me.grpWarnMiss)
        Me.tabOthTagCheck.Controls.Add(Me.grpWarnMult)
        Me.tabOthTagCheck.Location = New System.Drawing.Point(4, 22)
        Me.tabOthTagCheck.Name = "tabOthTagCheck"
        Me.tabOthTagCheck.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOthTagCheck.Size = New System.Drawing.Size(730, 370)
        Me.tabOthTagCheck.TabIndex = 1
        Me.tabOthTagCheck.Text = "Tag Prüfungen"
        '
        'grpFehlRef
        '
        Me.grpFehlRef.Controls.Add(Me.chkMissLink)
        Me.grpFehlRef.Controls.Add(Me.cmdOpt2ffOnOf)
        Me.grpFehlRef.Controls.Add(Me.chkRefError)
        Me.grpFehlRef.Controls.Add(Me.chkMissSubTag)
        Me.grpFehlRef.Controls.Add(Me.chkMissType)
        Me.grpFehlRef.Controls.Add(Me.chkMissRec)
        Me.grpFehlRef.Controls.Add(Me.chkMissCS2HWC)
        Me.grpFehlRef.Controls.Add(Me.chkMultiRec)
        Me.grpFehlRef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFehlRef.Location = New System.Drawing.Point(370, 200)
        Me.grpFehlRef.Name = "grpFehlRef"
        Me.grpFehlRef.Size = New System.Drawing.Size(346, 156)
        Me.grpFehlRef.TabIndex = 8
        Me.grpFehlRef.TabStop = False
        Me.grpFehlRef.Text = "Fehler - fehlende Referenzen"
        '
        'chkMissLink
        '
        Me.chkMissLink.AutoSize = True
        Me.chkMissLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissLink.Location = New System.Drawing.Point(178, 35)
        Me.chkMissLink.Name = "chkMissLink"
        Me.chkMissLink.Size = New System.Drawing.Size(116, 17)
        Me.chkMissLink.TabIndex = 6
        Me.chkMissLink.Text = "Datensatz verwaist"
        Me.chkMissLink.UseVisualStyleBackColor = True
        '
        'cmdOpt2ffOnOf
        '
        Me.cmdOpt2ffOnOf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpt2ffOnOf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpt2ffOnOf.Image = CType(resources.GetObject("cmdOpt2ffOnOf.Image"), System.Drawing.Image)
        Me.cmdOpt2ffOnOf.Location = New System.Drawing.Point(315, 14)
        Me.cmdOpt2ffOnOf.Name = "cmdOpt2ffOnOf"
        Me.cmdOpt2ffOnOf.Size = New System.Drawing.Size(22, 22)
        Me.cmdOpt2ffOnOf.TabIndex = 0
        '
        'chkRefError
        '
        Me.chkRefError.AutoSize = True
        Me.chkRefError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRefError.Location = New System.Drawing.Point(8, 16)
        Me.chkRefError.Name = "chkRefError"
        Me.chkRefError.Size = New System.Drawing.Size(111, 17)
        Me.chkRefError.TabIndex = 5
        Me.chkRefError.Text = "Fehlerhafte Ref Id"
        Me.chkRefError.UseVisualStyleBackColor = True
        '
        'chkMissSubTag
        '
        Me.chkMissSubTag.AutoSize = True
        Me.chkMissSubTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissSubTag.Location = New System.Drawing.Point(8, 113)
        Me.chkMissSubTag.Name = "chkMissSubTag"
        Me.chkMissSubTag.Size = New System.Drawing.Size(153, 17)
        Me.chkMissSubTag.TabIndex = 5
        Me.chkMissSubTag.Text = "Fehlende Pflicht Unter-Tag"
        Me.chkMissSubTag.UseVisualStyleBackColor = True
        '
        'chkMissType
        '
        Me.chkMissType.AutoSize = True
        Me.chkMissType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissType.Location = New System.Drawing.Point(8, 94)
        Me.chkMissType.Name = "chkMissType"
        Me.chkMissType.Size = New System.Drawing.Size(234, 17)
        Me.chkMissType.TabIndex = 5
        Me.chkMissType.Text = "Fehlende TYPE Tag für EVEN/FACT/IDNO"
        Me.chkMissType.UseVisualStyleBackColor = True
        '
        'chkMissRec
        '
        Me.chkMissRec.AutoSize = True
        Me.chkMissRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissRec.Location = New System.Drawing.Point(8, 35)
        Me.chkMissRec.Name = "chkMissRec"
        Me.chkMissRec.Size = New System.Drawing.Size(97, 17)
        Me.chkMissRec.TabIndex = 2
        Me.chkMissRec.Text = "Datensatz fehlt"
        Me.chkMissRec.UseVisualStyleBackColor = True
        '
        'chkMissCS2HWC
        '
        Me.chkMissCS2HWC.AutoSize = True
        Me.chkMissCS2HWC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissCS2HWC.Location = New System.Drawing.Point(8, 53)
        Me.chkMissCS2HWC.Name = "chkMissCS2HWC"
        Me.chkMissCS2HWC.Size = New System.Drawing.Size(300, 17)
        Me.chkMissCS2HWC.TabIndex = 3
        Me.chkMissCS2HWC.Text = "Fehlerhafte Ref: FAMS <-> HUSB/WIFE,  FAMC <-> CHIL"
        Me.chkMissCS2HWC.UseVisualStyleBackColor = True
        '
        'chkMultiRec
        '
        Me.chkMultiRec.AutoSize = True
        Me.chkMultiRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultiRec.Location = New System.Drawing.Point(8, 75)
        Me.chkMultiRec.Name = "chkMultiRec"
        Me.chkMultiRec.Size = New System.Drawing.Size(198, 17)
        Me.chkMultiRec.TabIndex = 4
        Me.chkMultiRec.Text = "Mehrfache identische Datensatz Id's"
        Me.chkMultiRec.UseVisualStyleBackColor = True
        '
        'grpWarnSpec
        '
        Me.grpWarnSpec.Controls.Add(Me.chkVoid)
        Me.grpWarnSpec.Controls.Add(Me.chkResn)
        Me.grpWarnSpec.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpWarnSpec.Location = New System.Drawing.Point(12, 282)
        Me.grpWarnSpec.Name = "grpWarnSpec"
        Me.grpWarnSpec.Size = New System.Drawing.Size(346, 74)
        Me.grpWarnSpec.TabIndex = 8
        Me.grpWarnSpec.TabStop = False
        Me.grpWarnSpec.Text = "Warnung - besondere Tags"
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVoid.Location = New System.Drawing.Point(8, 33)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(175, 17)
        Me.chkVoid.TabIndex = 7
        Me.chkVoid.Text = "Liste Tags mit Zeiger @VOID@"
        Me.chkVoid.UseVisualStyleBackColor = True
        '
        'chkResn
        '
        Me.chkResn.AutoSize = True
        Me.chkResn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResn.Location = New System.Drawing.Point(8, 16)
        Me.chkResn.Name = "chkResn"
        Me.chkResn.Size = New System.Drawing.Size(219, 17)
        Me.chkResn.TabIndex = 0
        Me.chkResn.Text = "Liste alle RESN Tags (Einschränkungen)"
        Me.chkResn.UseVisualStyleBackColor = True
        '
        'grpWarnMiss
        '
        Me.grpWarnMiss.Controls.Add(Me.chkInvTextIF)
        Me.grpWarnMiss.Controls.Add(Me.chkMissTextIF)
        Me.grpWarnMiss.Controls.Add(Me.chkHW1C)
        Me.grpWarnMiss.Controls.Add(Me.cmdOpt2ftOnOf)
        Me.grpWarnMiss.Controls.Add(Me.chkHWC1)
        Me.grpWarnMiss.Controls.Add(Me.chkMissHW)
        Me.grpWarnMiss.Controls.Add(Me.chkMissSex)
        Me.grpWarnMiss.Controls.Add(Me.chkMissHWC)
        Me.grpWarnMiss.Controls.Add(Me.chkMissFamSC)
        Me.grpWarnMiss.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpWarnMiss.Location = New System.Drawing.Point(370, 8)
        Me.grpWarnMiss.Name = "grpWarnMiss"
        Me.grpWarnMiss.Size = New System.Drawing.Size(346, 188)
        Me.grpWarnMiss.TabIndex = 7
        Me.grpWarnMiss.TabStop = False
        Me.grpWarnMiss.Text = "Warnung - fehlende Tags"
        '
        'chkInvTextIF
        '
        Me.chkInvTextIF.AutoSize = True
        Me.chkInvTextIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInvTextIF.Location = New System.Drawing.Point(8, 152)
        Me.chkInvTextIF.Name = "chkInvTextIF"
        Me.chkInvTextIF.Size = New System.Drawing.Size(196, 17)
        Me.chkInvTextIF.TabIndex = 0
        Me.chkInvTextIF.Text = "INDI/FAM Tags mit ungültigem Text"
        Me.chkInvTextIF.UseVisualStyleBackColor = True
        '
        'chkMissTextIF
        '
        Me.chkMissTextIF.AutoSize = True
        Me.chkMissTextIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissTextIF.Location = New System.Drawing.Point(8, 134)
        Me.chkMissTextIF.Name = "chkMissTextIF"
        Me.chkMissTextIF.Size = New System.Drawing.Size(194, 17)
        Me.chkMissTextIF.TabIndex = 0
        Me.chkMissTextIF.Text = "INDI/FAM Tags mit fehlendem Text"
        Me.chkMissTextIF.UseVisualStyleBackColor = True
        '
        'chkHW1C
        '
        Me.chkHW1C.AutoSize = True
        Me.chkHW1C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHW1C.Location = New System.Drawing.Point(8, 94)
        Me.chkHW1C.Name = "chkHW1C"
        Me.chkHW1C.Size = New System.Drawing.Size(191, 17)
        Me.chkHW1C.TabIndex = 3
        Me.chkHW1C.Text = "HUSB|WIFE + CHIL nur 1 Elternteil"
        Me.chkHW1C.UseVisualStyleBackColor = True
        '
        'cmdOpt2ftOnOf
        '
        Me.cmdOpt2ftOnOf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpt2ftOnOf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpt2ftOnOf.Image = CType(resources.GetObject("cmdOpt2ftOnOf.Image"), System.Drawing.Image)
        Me.cmdOpt2ftOnOf.Location = New System.Drawing.Point(315, 14)
        Me.cmdOpt2ftOnOf.Name = "cmdOpt2ftOnOf"
        Me.cmdOpt2ftOnOf.Size = New System.Drawing.Size(22, 22)
        Me.cmdOpt2ftOnOf.TabIndex = 0
        '
        'chkHWC1
        '
        Me.chkHWC1.AutoSize = True
        Me.chkHWC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHWC1.Location = New System.Drawing.Point(8, 56)
        Me.chkHWC1.Name = "chkHWC1"
        Me.chkHWC1.Size = New System.Drawing.Size(275, 17)
        Me.chkHWC1.TabIndex = 1
        Me.chkHWC1.Text = "HUSB + WIFE + CHIL nur 1x vorhanden (keine Fam)"
        Me.chkHWC1.UseVisualStyleBackColor = True
        '
        'chkMissHW
        '
        Me.chkMissHW.AutoSize = True
        Me.chkMissHW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissHW.Location = New System.Drawing.Point(8, 76)
        Me.chkMissHW.Name = "chkMissHW"
        Me.chkMissHW.Size = New System.Drawing.Size(219, 17)
        Me.chkMissHW.TabIndex = 2
        Me.chkMissHW.Text = "HUSB + WIFE (ohne Partner, nur Kinder)"
        Me.chkMissHW.UseVisualStyleBackColor = True
        '
        'chkMissSex
        '
        Me.chkMissSex.AutoSize = True
        Me.chkMissSex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissSex.Location = New System.Drawing.Point(8, 114)
        Me.chkMissSex.Name = "chkMissSex"
        Me.chkMissSex.Size = New System.Drawing.Size(92, 17)
        Me.chkMissSex.TabIndex = 0
        Me.chkMissSex.Text = "SEX Tag fehlt"
        Me.chkMissSex.UseVisualStyleBackColor = True
        '
        'chkMissHWC
        '
        Me.chkMissHWC.AutoSize = True
        Me.chkMissHWC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissHWC.Location = New System.Drawing.Point(8, 38)
        Me.chkMissHWC.Name = "chkMissHWC"
        Me.chkMissHWC.Size = New System.Drawing.Size(257, 17)
        Me.chkMissHWC.TabIndex = 0
        Me.chkMissHWC.Text = "HUSB + WIFE + CHIL (ohne Bindung an Person)"
        Me.chkMissHWC.UseVisualStyleBackColor = True
        '
        'chkMissFamSC
        '
        Me.chkMissFamSC.AutoSize = True
        Me.chkMissFamSC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMissFamSC.Location = New System.Drawing.Point(8, 16)
        Me.chkMissFamSC.Name = "chkMissFamSC"
        Me.chkMissFamSC.Size = New System.Drawing.Size(212, 17)
        Me.chkMissFamSC.TabIndex = 1
        Me.chkMissFamSC.Text = "FAMS + FAMC (ohne familiäre Bindung)"
        Me.chkMissFamSC.UseVisualStyleBackColor = True
        '
        'grpWarnMult
        '
        Me.grpWarnMult.Controls.Add(Me.txtMultTag1)
        Me.grpWarnMult.Controls.Add(Me.pnlMultEfSkip)
        Me.grpWarnMult.Controls.Add(Me.chkMultFamc)
        Me.grpWarnMult.Controls.Add(Me.chkMultEF)
        Me.grpWarnMult.Controls.Add(Me.pnlMultOthSkip)
        Me.grpWarnMult.Controls.Add(Me.cmdOpt2mtOnOf)
        Me.grpWarnMult.Controls.Add(Me.chkMultTag1)
        Me.grpWarnMult.Controls.Add(Me.chkMultOth)
        Me.grpWarnMult.Controls.Add(Me.chkMultMD)
        Me.grpWarnMult.Controls.Add(Me.chkMultBCDB)
        Me.grpWarnMult.Controls.Add(Me.chkMultName)
        Me.grpWarnMult.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpWarnMult.Location = New System.Drawing.Point(12, 8)
        Me.grpWarnMult.Name = "grpWarnMult"
        Me.grpWarnMult.Size = New System.Drawing.Size(346, 270)
        Me.grpWarnMult.TabIndex = 6
        Me.grpWarnMult.TabStop = False
        Me.grpWarnMult.Text = "Warnungen - mehrfach vorhandene Tags"
        '
        'txtMultTag1
        '
        Me.txtMultTag1.Enabled = False
        Me.txtMultTag1.Location = New System.Drawing.Point(29, 178)
        Me.txtMultTag1.Name = "txtMultTag1"
        Me.txtMultTag1.Size = New System.Drawing.Size(297, 20)
        Me.txtMultTag1.TabIndex = 0
        '
        'pnlMultEfSkip
        '
        Me.pnlMultEfSkip.Controls.Add(Me.txtMultEfSkip)
        Me.pnlMultEfSkip.Controls.Add(Me.lblMultEfSkip)
        Me.pnlMultEfSkip.Enabled = False
        Me.pnlMultEfSkip.Location = New System.Drawing.Point(27, 116)
        Me.pnlMultEfSkip.Name = "pnlMultEfSkip"
        Me.pnlMultEfSkip.Size = New System.Drawing.Size(303, 39)
        Me.pnlMultEfSkip.TabIndex = 30
        '
        'txtMultEfSkip
        '
        Me.txtMultEfSkip.Location = New System.Drawing.Point(3, 16)
        Me.txtMultEfSkip.Name = "txtMultEfSkip"
        Me.txtMultEfSkip.Size = New System.Drawing.Size(297, 20)
        Me.txtMultEfSkip.TabIndex = 0
        '
        'lblMultEfSkip
        '
        Me.lblMultEfSkip.AutoSize = True
        Me.lblMultEfSkip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMultEfSkip.Location = New System.Drawing.Point(1, 1)
        Me.lblMultEfSkip.Name = "lblMultEfSkip"
        Me.lblMultEfSkip.Size = New System.Drawing.Size(276, 13)
        Me.lblMultEfSkip.TabIndex = 8
        Me.lblMultEfSkip.Text = "TYPE Text ohne Prüfung - Typenamen durch "";"" trennen"
        Me.lblMultEfSkip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkMultFamc
        '
        Me.chkMultFamc.AutoSize = True
        Me.chkMultFamc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultFamc.Location = New System.Drawing.Point(8, 64)
        Me.chkMultFamc.Name = "chkMultFamc"
        Me.chkMultFamc.Size = New System.Drawing.Size(131, 17)
        Me.chkMultFamc.TabIndex = 3
        Me.chkMultFamc.Text = "Kind in Familie (FAMC)"
        Me.chkMultFamc.UseVisualStyleBackColor = True
        '
        'chkMultEF
        '
        Me.chkMultEF.AutoSize = True
        Me.chkMultEF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultEF.Location = New System.Drawing.Point(8, 101)
        Me.chkMultEF.Name = "chkMultEF"
        Me.chkMultEF.Size = New System.Drawing.Size(161, 17)
        Me.chkMultEF.TabIndex = 29
        Me.chkMultEF.Text = "Ereignis, Fakt (EVEN, FACT)"
        Me.chkMultEF.UseVisualStyleBackColor = True
        '
        'pnlMultOthSkip
        '
        Me.pnlMultOthSkip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlMultOthSkip.Controls.Add(Me.txtMultOthSkip)
        Me.pnlMultOthSkip.Controls.Add(Me.lblMultOthSkip)
        Me.pnlMultOthSkip.Enabled = False
        Me.pnlMultOthSkip.Location = New System.Drawing.Point(26, 219)
        Me.pnlMultOthSkip.Name = "pnlMultOthSkip"
        Me.pnlMultOthSkip.Size = New System.Drawing.Size(303, 39)
        Me.pnlMultOthSkip.TabIndex = 28
        '
        'txtMultOthSkip
        '
        Me.txtMultOthSkip.Location = New System.Drawing.Point(3, 16)
        Me.txtMultOthSkip.Name = "txtMultOthSkip"
        Me.txtMultOthSkip.Size = New System.Drawing.Size(297, 20)
        Me.txtMultOthSkip.TabIndex = 0
        '
        'lblMultOthSkip
        '
        Me.lblMultOthSkip.AutoSize = True
        Me.lblMultOthSkip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMultOthSkip.Location = New System.Drawing.Point(1, 1)
        Me.lblMultOthSkip.Name = "lblMultOthSkip"
        Me.lblMultOthSkip.Size = New System.Drawing.Size(280, 13)
        Me.lblMultOthSkip.TabIndex = 8
        Me.lblMultOthSkip.Text = "Stufe-1 Tags ohne Prüfung - Tagnamen durch "";"" trennen"
        Me.lblMultOthSkip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdOpt2mtOnOf
        '
        Me.cmdOpt2mtOnOf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpt2mtOnOf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpt2mtOnOf.Image = CType(resources.GetObject("cmdOpt2mtOnOf.Image"), System.Drawing.Image)
        Me.cmdOpt2mtOnOf.Location = New System.Drawing.Point(315, 14)
        Me.cmdOpt2mtOnOf.Name = "cmdOpt2mtOnOf"
        Me.cmdOpt2mtOnOf.Size = New System.Drawing.Size(22, 22)
        Me.cmdOpt2mtOnOf.TabIndex = 0
        '
        'chkMultTag1
        '
        Me.chkMultTag1.AutoSize = True
        Me.chkMultTag1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultTag1.Location = New System.Drawing.Point(8, 161)
        Me.chkMultTag1.Name = "chkMultTag1"
        Me.chkMultTag1.Size = New System.Drawing.Size(268, 17)
        Me.chkMultTag1.TabIndex = 5
        Me.chkMultTag1.Text = "andere Stufe-1 Tags - Tagnamen durch "";"" trennen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkMultTag1.UseVisualStyleBackColor = True
        '
        'chkMultOth
        '
        Me.chkMultOth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMultOth.AutoSize = True
        Me.chkMultOth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultOth.Location = New System.Drawing.Point(8, 204)
        Me.chkMultOth.Name = "chkMultOth"
        Me.chkMultOth.Size = New System.Drawing.Size(84, 17)
        Me.chkMultOth.TabIndex = 6
        Me.chkMultOth.Text = "alle anderen"
        Me.chkMultOth.UseVisualStyleBackColor = True
        '
        'chkMultMD
        '
        Me.chkMultMD.AutoSize = True
        Me.chkMultMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultMD.Location = New System.Drawing.Point(8, 82)
        Me.chkMultMD.Name = "chkMultMD"
        Me.chkMultMD.Size = New System.Drawing.Size(211, 17)
        Me.chkMultMD.TabIndex = 4
        Me.chkMultMD.Text = "Partnerschaft, Scheidung (MARR, DIV)"
        Me.chkMultMD.UseVisualStyleBackColor = True
        '
        'chkMultBCDB
        '
        Me.chkMultBCDB.AutoSize = True
        Me.chkMultBCDB.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMultBCDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultBCDB.Location = New System.Drawing.Point(8, 34)
        Me.chkMultBCDB.Name = "chkMultBCDB"
        Me.chkMultBCDB.Size = New System.Drawing.Size(189, 30)
        Me.chkMultBCDB.TabIndex = 2
        Me.chkMultBCDB.Text = "Geburt, Taufe, Tod, Bestattung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(BIRT, CHR, BAPM, DEAT, BURI)"
        Me.chkMultBCDB.UseVisualStyleBackColor = True
        '
        'chkMultName
        '
        Me.chkMultName.AutoSize = True
        Me.chkMultName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultName.Location = New System.Drawing.Point(8, 16)
        Me.chkMultName.Name = "chkMultName"
        Me.chkMultName.Size = New System.Drawing.Size(127, 17)
        Me.chkMultName.TabIndex = 1
        Me.chkMultName.Text = "Namen (NAME Tags)"
        Me.chkMultName.UseVisualStyleBackColor = True
        '
        'tabOthGeneral
        '
        Me.tabOthGeneral.BackColor = System.Drawing.SystemColors.Control
        Me.tabOthGeneral.Controls.Add(Me.grpWarn3)
        Me.tabOthGeneral.Controls.Add(Me.grpMultiRec)
        Me.tabOthGeneral.Controls.Add(Me.grpWarn1)
        Me.tabOthGeneral.Controls.Add(Me.grpWarn2)
        Me.tabOthGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabOthGeneral.Name = "tabOthGeneral"
        Me.tabOthGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOthGeneral.Size = New System.Drawing.Size(730, 370)
        Me.tabOthGeneral.TabIndex = 0
        Me.tabOthGeneral.Text = "Allgemeine Prüfungen"
        '
        'grpWarn3
        '
        Me.grpWarn3.Controls.Add(Me.chkFilePath)
        Me.grpWarn3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpWarn3.Location = New System.Drawing.Point(370, 92)
        Me.grpWarn3.Name = "grpWarn3"
        Me.grpWarn3.Size = New System.Drawing.Size(346, 50)
        Me.grpWarn3.TabIndex = 7
        Me.grpWarn3.TabStop = False
        Me.grpWarn3.Text = "Warnungen - Sonstige"
        '
        'chkFilePath
        '
        Me.chkFilePath.AutoSize = True
        Me.chkFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFilePath.Location = New System.Drawing.Point(8, 16)
        Me.chkFilePath.Name = "chkFilePath"
        Me.chkFilePath.Size = New System.Drawing.Size(121, 17)
        Me.chkFilePath.TabIndex = 2
        Me.chkFilePath.Text = "Pfad in FILE bei gdz"
        Me.chkFilePath.UseVisualStyleBackColor = True
        '
        'grpMultiRec
        '
        Me.grpMultiRec.Controls.Add(Me.cmdOpt2rOnOf)
        Me.grpMultiRec.Controls.Add(Me.lblMultiRec)
        Me.grpMultiRec.Controls.Add(Me.chkOthrRec)
        Me.grpMultiRec.Controls.Add(Me.chkNoteRec)
        Me.grpMultiRec.Controls.Add(Me.chkEmptyRec)
        Me.grpMultiRec.Controls.Add(Me.chkSourRec)
        Me.grpMultiRec.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMultiRec.Location = New System.Drawing.Point(370, 146)
        Me.grpMultiRec.Name = "grpMultiRec"
        Me.grpMultiRec.Size = New System.Drawing.Size(346, 98)
        Me.grpMultiRec.TabIndex = 6
        Me.grpMultiRec.TabStop = False
        Me.grpMultiRec.Text = "Prüfung - Datensätze / Zeiger"
        '
        'cmdOpt2rOnOf
        '
        Me.cmdOpt2rOnOf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpt2rOnOf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpt2rOnOf.Image = CType(resources.GetObject("cmdOpt2rOnOf.Image"), System.Drawing.Image)
        Me.cmdOpt2rOnOf.Location = New System.Drawing.Point(315, 14)
        Me.cmdOpt2rOnOf.Name = "cmdOpt2rOnOf"
        Me.cmdOpt2rOnOf.Size = New System.Drawing.Size(22, 22)
        Me.cmdOpt2rOnOf.TabIndex = 0
        '
        'lblMultiRec
        '
        Me.lblMultiRec.AutoSize = True
        Me.lblMultiRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMultiRec.Location = New System.Drawing.Point(5, 36)
        Me.lblMultiRec.Name = "lblMultiRec"
        Me.lblMultiRec.Size = New System.Drawing.Size(160, 13)
        Me.lblMultiRec.TabIndex = 3
        Me.lblMultiRec.Text = "Mehrfach identische Datensätze"
        '
        'chkOthrRec
        '
        Me.chkOthrRec.AutoSize = True
        Me.chkOthrRec.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOthrRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOthrRec.Location = New System.Drawing.Point(151, 52)
        Me.chkOthrRec.Name = "chkOthrRec"
        Me.chkOthrRec.Size = New System.Drawing.Size(137, 30)
        Me.chkOthrRec.TabIndex = 2
        Me.chkOthrRec.Text = "andere Datensätze" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OBJE, REPO, _LOC, ..."
        Me.chkOthrRec.UseVisualStyleBackColor = True
        '
        'chkNoteRec
        '
        Me.chkNoteRec.AutoSize = True
        Me.chkNoteRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteRec.Location = New System.Drawing.Point(19, 52)
        Me.chkNoteRec.Name = "chkNoteRec"
        Me.chkNoteRec.Size = New System.Drawing.Size(98, 17)
        Me.chkNoteRec.TabIndex = 0
        Me.chkNoteRec.Text = "SNOTE/NOTE"
        Me.chkNoteRec.UseVisualStyleBackColor = True
        '
        'chkEmptyRec
        '
        Me.chkEmptyRec.AutoSize = True
        Me.chkEmptyRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmptyRec.Location = New System.Drawing.Point(8, 16)
        Me.chkEmptyRec.Name = "chkEmptyRec"
        Me.chkEmptyRec.Size = New System.Drawing.Size(110, 17)
        Me.chkEmptyRec.TabIndex = 1
        Me.chkEmptyRec.Text = "Leere Datensätze"
        Me.chkEmptyRec.UseVisualStyleBackColor = True
        '
        'chkSourRec
        '
        Me.chkSourRec.AutoSize = True
        Me.chkSourRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSourRec.Location = New System.Drawing.Point(19, 70)
        Me.chkSourRec.Name = "chkSourRec"
        Me.chkSourRec.Size = New System.Drawing.Size(57, 17)
        Me.chkSourRec.TabIndex = 1
        Me.chkSourRec.Text = "SOUR"
        Me.chkSourRec.UseVisualStyleBackColor = True
        '
        'grpWarn1
        '
        Me.grpWarn1.Controls.Add(Me.chkSameSex)
        Me.grpWarn1.Controls.Add(Me.chkSexU)
        Me.grpWarn1.Controls.Add(Me.chkSex)
        Me.grpWarn1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpWarn1.Location = New System.Drawing.Point(370, 8)
        Me.grpWarn1.Name = "grpWarn1"
        Me.grpWarn1.Size = New System.Drawing.Size(346, 80)
        Me.grpWarn1.TabIndex = 1
        Me.grpWarn1.TabStop = False
        Me.grpWarn1.Text = "Warnung - Geschlecht, ..."
        '
        'chkSameSex
        '
        Me.chkSameSex.AutoSize = True
        Me.chkSameSex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSameSex.Location = New System.Drawing.Point(8, 34)
        Me.chkSameSex.Name = "chkSameSex"
        Me.chkSameSex.Size = New System.Drawing.Size(231, 17)
        Me.chkSameSex.TabIndex = 1
        Me.chkSameSex.Text = "Liste gleichgeschlechtliche Partnerschaften"
        Me.chkSameSex.UseVisualStyleBackColor = True
        '
        'chkSexU
        '
        Me.chkSexU.AutoSize = True
        Me.chkSexU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSexU.Location = New System.Drawing.Point(8, 52)
        Me.chkSexU.Name = "chkSexU"
        Me.chkSexU.Size = New System.Drawing.Size(102, 17)
        Me.chkSexU.TabIndex = 1
        Me.chkSexU.Text = "Liste alle SEX U"
        Me.chkSexU.UseVisualStyleBackColor = True
        '
        'chkSex
        '
        Me.chkSex.AutoSize = True
        Me.chkSex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSex.Location = New System.Drawing.Point(8, 16)
        Me.chkSex.Name = "chkSex"
        Me.chkSex.Size = New System.Drawing.Size(185, 17)
        Me.chkSex.TabIndex = 1
        Me.chkSex.Text = "Prüfe Geschlecht von Mann/Frau"
        Me.chkSex.UseVisualStyleBackColor = True
        '
        'grpWarn2
        '
        Me.grpWarn2.Controls.Add(Me.chkGivNamMis)
        Me.grpWarn2.Controls.Add(Me.txtNamText)
        Me.grpWarn2.Controls.Add(Me.chkGivNam1Ch)
        Me.grpWarn2.Controls.Add(Me.chkNamText)
        Me.grpWarn2.Controls.Add(Me.chkSurNamMis)
        Me.grpWarn2.Controls.Add(Me.chkNamSpecChar)
        Me.grpWarn2.Controls.Add(Me.chkSurNam1Ch)
        Me.grpWarn2.Controls.Add(Me.lblNamSpecChar)
        Me.grpWarn2.Controls.Add(Me.chkNamQm)
        Me.grpWarn2.Controls.Add(Me.cmdOpt2wOnOf)
        Me.grpWarn2.Controls.Add(Me.txtNamSpecChar)
        Me.grpWarn2.Controls.Add(Me.chkSurNamCapit)
        Me.grpWarn2.Controls.Add(Me.chkNamMisBlk)
        Me.grpWarn2.Controls.Add(Me.chkNamInit)
        Me.grpWarn2.Controls.Add(Me.chkSurNamMF)
        Me.grpWarn2.Controls.Add(Me.pnlNamSpecChar)
        Me.grpWarn2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpWarn2.Location = New System.Drawing.Point(12, 8)
        Me.grpWarn2.Name = "grpWarn2"
        Me.grpWarn2.Size = New System.Drawing.Size(346, 236)
        Me.grpWarn2.TabIndex = 2
        Me.grpWarn2.TabStop = False
        Me.grpWarn2.Text = "Warnungen - Namen"
        '
        'chkGivNamMis
        '
        Me.chkGivNamMis.AutoSize = True
        Me.chkGivNamMis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGivNamMis.Location = New System.Drawing.Point(179, 16)
        Me.chkGivNamMis.Name = "chkGivNamMis"
        Me.chkGivNamMis.Size = New System.Drawing.Size(91, 17)
        Me.chkGivNamMis.TabIndex = 5
        Me.chkGivNamMis.Text = "Vorname fehlt"
        Me.chkGivNamMis.UseVisualStyleBackColor = True
        '
        'txtNamText
        '
        Me.txtNamText.Enabled = False
        Me.txtNamText.Location = New System.Drawing.Point(27, 206)
        Me.txtNamText.Name = "txtNamText"
        Me.txtNamText.Size = New System.Drawing.Size(306, 20)
        Me.txtNamText.TabIndex = 8
        Me.txtNamText.Text = "Fr.;Frl.;Hr."
        '
        'chkGivNam1Ch
        '
        Me.chkGivNam1Ch.AutoSize = True
        Me.chkGivNam1Ch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGivNam1Ch.Location = New System.Drawing.Point(179, 34)
        Me.chkGivNam1Ch.Name = "chkGivNam1Ch"
        Me.chkGivNam1Ch.Size = New System.Drawing.Size(137, 17)
        Me.chkGivNam1Ch.TabIndex = 6
        Me.chkGivNam1Ch.Text = "Vorname nur 1 Zeichen"
        Me.chkGivNam1Ch.UseVisualStyleBackColor = True
        '
        'chkNamText
        '
        Me.chkNamText.AutoSize = True
        Me.chkNamText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNamText.Location = New System.Drawing.Point(8, 188)
        Me.chkNamText.Name = "chkNamText"
        Me.chkNamText.Size = New System.Drawing.Size(316, 17)
        Me.chkNamText.TabIndex = 7
        Me.chkNamText.Text = "Textphrase im Namensfeld - mehrere Texte durch "";"" getrennt"
        Me.chkNamText.UseVisualStyleBackColor = True
        '
        'chkSurNamMis
        '
        Me.chkSurNamMis.AutoSize = True
        Me.chkSurNamMis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSurNamMis.Location = New System.Drawing.Point(8, 16)
        Me.chkSurNamMis.Name = "chkSurNamMis"
        Me.chkSurNamMis.Size = New System.Drawing.Size(101, 17)
        Me.chkSurNamMis.TabIndex = 2
        Me.chkSurNamMis.Text = "Nachname fehlt"
        Me.chkSurNamMis.UseVisualStyleBackColor = True
        '
        'chkNamSpecChar
        '
        Me.chkNamSpecChar.AutoSize = True
        Me.chkNamSpecChar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNamSpecChar.Location = New System.Drawing.Point(8, 146)
        Me.chkNamSpecChar.Name = "chkNamSpecChar"
        Me.chkNamSpecChar.Size = New System.Drawing.Size(169, 17)
        Me.chkNamSpecChar.TabIndex = 5
        Me.chkNamSpecChar.Text = "Sonderzeichen im Namensfeld"
        Me.chkNamSpecChar.UseVisualStyleBackColor = True
        '
        'chkSurNam1Ch
        '
        Me.chkSurNam1Ch.AutoSize = True
        Me.chkSurNam1Ch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSurNam1Ch.Location = New System.Drawing.Point(8, 34)
        Me.chkSurNam1Ch.Name = "chkSurNam1Ch"
        Me.chkSurNam1Ch.Size = New System.Drawing.Size(147, 17)
        Me.chkSurNam1Ch.TabIndex = 3
        Me.chkSurNam1Ch.Text = "Nachname nur 1 Zeichen"
        Me.chkSurNam1Ch.UseVisualStyleBackColor = True
        '
        'lblNamSpecChar
        '
        Me.lblNamSpecChar.Enabled = False
        Me.lblNamSpecChar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamSpecChar.Location = New System.Drawing.Point(177, 146)
        Me.lblNamSpecChar.Name = "lblNamSpecChar"
        Me.lblNamSpecChar.Size = New System.Drawing.Size(86, 16)
        Me.lblNamSpecChar.TabIndex = 4
        Me.lblNamSpecChar.Text = "Sonderzeichen"
        Me.lblNamSpecChar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkNamQm
        '
        Me.chkNamQm.AutoSize = True
        Me.chkNamQm.ForeColor = System.Drawing.SystemColors.ControlText
    End Sub

End Class
