Partial Class GedcomConverterForm
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedcomConverterForm))
        Me.chkHWC1.Text = "Entferne Fam Datensätze mit 1 Person"
        Me.chkHWC1.UseVisualStyleBackColor = True
        '
        'chkName0
        '
        Me.chkName0.AutoSize = True
        Me.chkName0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkName0.Location = New System.Drawing.Point(8, 110)
        Me.chkName0.Name = "chkName0"
        Me.chkName0.Size = New System.Drawing.Size(174, 17)
        Me.chkName0.TabIndex = 0
        Me.chkName0.Text = "Entferne leere INDI Datensätze"
        Me.chkName0.UseVisualStyleBackColor = True
        '
        'chkHWC0
        '
        Me.chkHWC0.AutoSize = True
        Me.chkHWC0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHWC0.Location = New System.Drawing.Point(8, 36)
        Me.chkHWC0.Name = "chkHWC0"
        Me.chkHWC0.Size = New System.Drawing.Size(174, 17)
        Me.chkHWC0.TabIndex = 0
        Me.chkHWC0.Text = "Entferne leere FAM Datensätze"
        Me.chkHWC0.UseVisualStyleBackColor = True
        '
        'grpSopt14
        '
        Me.grpSopt14.Controls.Add(Me.chk_Evn2Asso)
        Me.grpSopt14.Controls.Add(Me.pnlSourRec)
        Me.grpSopt14.Controls.Add(Me.chkNoteRec)
        Me.grpSopt14.Controls.Add(Me.chkSourRec)
        Me.grpSopt14.Controls.Add(Me.chkTrans2Plac)
        Me.grpSopt14.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt14.Location = New System.Drawing.Point(268, 32)
        Me.grpSopt14.Name = "grpSopt14"
        Me.grpSopt14.Size = New System.Drawing.Size(250, 260)
        Me.grpSopt14.TabIndex = 3
        Me.grpSopt14.TabStop = False
        Me.grpSopt14.Text = "Gruppe 1.4"
        '
        'chk_Evn2Asso
        '
        Me.chk_Evn2Asso.AutoSize = True
        Me.chk_Evn2Asso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Evn2Asso.Location = New System.Drawing.Point(8, 45)
        Me.chk_Evn2Asso.Name = "chk_Evn2Asso"
        Me.chk_Evn2Asso.Size = New System.Drawing.Size(177, 17)
        Me.chk_Evn2Asso.TabIndex = 0
        Me.chk_Evn2Asso.Text = "Beziehungen BK _EVN > ASSO"
        Me.chk_Evn2Asso.UseVisualStyleBackColor = True
        '
        'pnlSourRec
        '
        Me.pnlSourRec.Controls.Add(Me.cmdSourText)
        Me.pnlSourRec.Controls.Add(Me.lblSourExpl)
        Me.pnlSourRec.Controls.Add(Me.lblSourRec)
        Me.pnlSourRec.Controls.Add(Me.chkSourRec1)
        Me.pnlSourRec.Controls.Add(Me.chkSourRecNO)
        Me.pnlSourRec.Controls.Add(Me.chkSourRec2)
        Me.pnlSourRec.Enabled = False
        Me.pnlSourRec.Location = New System.Drawing.Point(24, 95)
        Me.pnlSourRec.Name = "pnlSourRec"
        Me.pnlSourRec.Size = New System.Drawing.Size(218, 144)
        Me.pnlSourRec.TabIndex = 3
        '
        'cmdSourText
        '
        Me.cmdSourText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSourText.Enabled = False
        Me.cmdSourText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSourText.Location = New System.Drawing.Point(173, 55)
        Me.cmdSourText.Name = "cmdSourText"
        Me.cmdSourText.Size = New System.Drawing.Size(40, 24)
        Me.cmdSourText.TabIndex = 2
        Me.cmdSourText.Text = "Text"
        Me.cmdSourText.UseVisualStyleBackColor = True
        '
        'lblSourExpl
        '
        Me.lblSourExpl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSourExpl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSourExpl.Location = New System.Drawing.Point(3, 113)
        Me.lblSourExpl.Name = "lblSourExpl"
        Me.lblSourExpl.Size = New System.Drawing.Size(212, 27)
        Me.lblSourExpl.TabIndex = 21
        Me.lblSourExpl.Text = "Beachten Sie für die Unter-Tags von SOUR die Hinweise im Handbuch"
        '
        'lblSourRec
        '
        Me.lblSourRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSourRec.Location = New System.Drawing.Point(3, 0)
        Me.lblSourRec.Name = "lblSourRec"
        Me.lblSourRec.Size = New System.Drawing.Size(212, 40)
        Me.lblSourRec.TabIndex = iCntTxt
        Me.lblSourRec.Text = "neben dem Quell-Text werden auch die Texte von TITL, AUTH, PUBL und REPO übernamm" & _
    "en im Format:"
        '
        'chkSourRec1
        '
        Me.chkSourRec1.AutoSize = True
        Me.chkSourRec1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSourRec1.Location = New System.Drawing.Point(16, 42)
        Me.chkSourRec1.Name = "chkSourRec1"
        Me.chkSourRec1.Size = New System.Drawing.Size(160, 17)
        Me.chkSourRec1.TabIndex = 0
        Me.chkSourRec1.Text = "TITL xxx ... als Gedcom Tag"
        Me.chkSourRec1.UseVisualStyleBackColor = True
        '
        'chkSourRecNO
        '
        Me.chkSourRecNO.AutoSize = True
        Me.chkSourRecNO.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSourRecNO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSourRecNO.Location = New System.Drawing.Point(6, 81)
        Me.chkSourRecNO.Name = "chkSourRecNO"
        Me.chkSourRecNO.Size = New System.Drawing.Size(153, 30)
        Me.chkSourRecNO.TabIndex = 1
        Me.chkSourRecNO.Text = "Übernehme NOTE + OBJE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "wenn als Datensatz"
        Me.chkSourRecNO.UseVisualStyleBackColor = True
        '
        'chkSourRec2
        '
        Me.chkSourRec2.AutoSize = True
        Me.chkSourRec2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSourRec2.Location = New System.Drawing.Point(16, 59)
        Me.chkSourRec2.Name = "chkSourRec2"
        Me.chkSourRec2.Size = New System.Drawing.Size(133, 17)
        Me.chkSourRec2.TabIndex = 1
        Me.chkSourRec2.Text = "Titel: xxx ... als Klartext"
        Me.chkSourRec2.UseVisualStyleBackColor = True
        '
        'chkNoteRec
        '
        Me.chkNoteRec.AutoSize = True
        Me.chkNoteRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteRec.Location = New System.Drawing.Point(8, 62)
        Me.chkNoteRec.Name = "chkNoteRec"
        Me.chkNoteRec.Size = New System.Drawing.Size(215, 17)
        Me.chkNoteRec.TabIndex = 1
        Me.chkNoteRec.Text = "SNOTE/NOTE Datensatz > NOTE Text"
        Me.chkNoteRec.UseVisualStyleBackColor = True
        '
        'chkSourRec
        '
        Me.chkSourRec.AutoSize = True
        Me.chkSourRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSourRec.Location = New System.Drawing.Point(8, 79)
        Me.chkSourRec.Name = "chkSourRec"
        Me.chkSourRec.Size = New System.Drawing.Size(175, 17)
        Me.chkSourRec.TabIndex = 2
        Me.chkSourRec.Text = "SOUR Datensatz > SOUR Text"
        Me.chkSourRec.UseVisualStyleBackColor = True
        '
        'chkTrans2Plac
        '
        Me.chkTrans2Plac.AutoSize = True
        Me.chkTrans2Plac.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkTrans2Plac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTrans2Plac.Location = New System.Drawing.Point(8, 16)
        Me.chkTrans2Plac.Name = "chkTrans2Plac"
        Me.chkTrans2Plac.Size = New System.Drawing.Size(201, 30)
        Me.chkTrans2Plac.TabIndex = 0
        Me.chkTrans2Plac.Text = "Transfer ""_PLAC"" + ""_PLAC_DEFN""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Daten nach PLAC"
        Me.chkTrans2Plac.UseVisualStyleBackColor = True
        '
        'grpSopt33
        '
        Me.grpSopt33.Controls.Add(Me.chkDateAddYr)
        Me.grpSopt33.Controls.Add(Me.chkDateStruk)
        Me.grpSopt33.Controls.Add(Me.nudDateYear_YY)
        Me.grpSopt33.Controls.Add(Me.chkDateYear_YY)
        Me.grpSopt33.Controls.Add(Me.chkDateEliList)
        Me.grpSopt33.Controls.Add(Me.chkDateAllBC)
        Me.grpSopt33.Controls.Add(Me.chkDateExpa)
        Me.grpSopt33.Controls.Add(Me.chkDateTextList33)
        Me.grpSopt33.Controls.Add(Me.grpDateCheck)
        Me.grpSopt33.Controls.Add(Me.chkDateList)
        Me.grpSopt33.Controls.Add(Me.pnlDateFill)
        Me.grpSopt33.Controls.Add(Me.chkDateFill)
        Me.grpSopt33.Controls.Add(Me.pnlDateSepa)
        Me.grpSopt33.Controls.Add(Me.chkDateEliFill)
        Me.grpSopt33.Controls.Add(Me.pnlDateForm)
        Me.grpSopt33.Controls.Add(Me.chkDate999BC)
        Me.grpSopt33.Controls.Add(Me.chkDateRem2)
        Me.grpSopt33.Controls.Add(Me.chkDateSepa)
        Me.grpSopt33.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt33.Location = New System.Drawing.Point(10, 82)
        Me.grpSopt33.Name = "grpSopt33"
        Me.grpSopt33.Size = New System.Drawing.Size(528, 228)
        Me.grpSopt33.TabIndex = 1
        Me.grpSopt33.TabStop = False
        Me.grpSopt33.Text = "Gruppe 3.3"
        '
        'chkDateAddYr
        '
        Me.chkDateAddYr.AutoSize = True
        Me.chkDateAddYr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateAddYr.Location = New System.Drawing.Point(8, 162)
        Me.chkDateAddYr.Name = "chkDateAddYr"
        Me.chkDateAddYr.Size = New System.Drawing.Size(194, 17)
        Me.chkDateAddYr.TabIndex = 16
        Me.chkDateAddYr.Text = "Korrigiere im Bereich fehlendes Jahr"
        Me.chkDateAddYr.UseVisualStyleBackColor = True
        '
        'chkDateStruk
        '
        Me.chkDateStruk.AutoSize = True
        Me.chkDateStruk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateStruk.Location = New System.Drawing.Point(8, 179)
        Me.chkDateStruk.Name = "chkDateStruk"
        Me.chkDateStruk.Size = New System.Drawing.Size(97, 17)
        Me.chkDateStruk.TabIndex = 8
        Me.chkDateStruk.Text = "Datum-Struktur"
        Me.chkDateStruk.UseVisualStyleBackColor = True
        '
        'nudDateYear_YY
        '
        Me.nudDateYear_YY.Enabled = False
        Me.nudDateYear_YY.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudDateYear_YY.Location = New System.Drawing.Point(481, 170)
        Me.nudDateYear_YY.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudDateYear_YY.Minimum = New Decimal(New Integer() {iCntTxt, 0, 0, 0})
        Me.nudDateYear_YY.Name = "nudDateYear_YY"
        Me.nudDateYear_YY.Size = New System.Drawing.Size(36, iCntTxt)
        Me.nudDateYear_YY.TabIndex = 15
        Me.nudDateYear_YY.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'chkDateYear_YY
        '
        Me.chkDateYear_YY.AutoSize = True
        Me.chkDateYear_YY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateYear_YY.Location = New System.Drawing.Point(276, 171)
        Me.chkDateYear_YY.Name = "chkDateYear_YY"
        Me.chkDateYear_YY.Size = New System.Drawing.Size(206, 17)
        Me.chkDateYear_YY.TabIndex = 14
        Me.chkDateYear_YY.Text = "2-stellige Jahreszahlen + 1900 ab Jahr"
        Me.chkDateYear_YY.UseVisualStyleBackColor = True
        '
        'chkDateEliList
        '
        Me.chkDateEliList.AutoSize = True
        Me.chkDateEliList.Enabled = False
        Me.chkDateEliList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateEliList.Location = New System.Drawing.Point(iCntTxt, 64)
        Me.chkDateEliList.Name = "chkDateEliList"
        Me.chkDateEliList.Size = New System.Drawing.Size(184, 17)
        Me.chkDateEliList.TabIndex = 3
        Me.chkDateEliList.Text = "Liste gelöschte Zeilen in Logdatei"
        Me.chkDateEliList.UseVisualStyleBackColor = True
        '
        'chkDateAllBC
        '
        Me.chkDateAllBC.AutoSize = True
        Me.chkDateAllBC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateAllBC.Location = New System.Drawing.Point(8, 16)
        Me.chkDateAllBC.Name = "chkDateAllBC"
        Me.chkDateAllBC.Size = New System.Drawing.Size(161, 17)
        Me.chkDateAllBC.TabIndex = 0
        Me.chkDateAllBC.Text = "Alle Datum - JJJJ > JJJJ B.C."
        Me.chkDateAllBC.UseVisualStyleBackColor = True
        '
        'chkDateExpa
        '
        Me.chkDateExpa.AutoSize = True
        Me.chkDateExpa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateExpa.Location = New System.Drawing.Point(8, 81)
        Me.chkDateExpa.Name = "chkDateExpa"
        Me.chkDateExpa.Size = New System.Drawing.Size(243, 17)
        Me.chkDateExpa.TabIndex = 4
        Me.chkDateExpa.Text = "Datum BET JJJJ AND J > BET JJJJ AND JJJJ"
        Me.chkDateExpa.UseVisualStyleBackColor = True
        '
        'chkDateTextList33
        '
        Me.chkDateTextList33.AutoSize = True
        Me.chkDateTextList33.Enabled = False
        Me.chkDateTextList33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateTextList33.Location = New System.Drawing.Point(276, 189)
        Me.chkDateTextList33.Name = "chkDateTextList33"
        Me.chkDateTextList33.Size = New System.Drawing.Size(109, 17)
        Me.chkDateTextList33.TabIndex = 10
        Me.chkDateTextList33.Text = "Liste Änderungen"
        Me.chkDateTextList33.UseVisualStyleBackColor = True
        '
        'grpDateCheck
        '
        Me.grpDateCheck.Controls.Add(Me.chkNoErrList)
        Me.grpDateCheck.Controls.Add(Me.chkGermDate)
        Me.grpDateCheck.Controls.Add(Me.chkGermText)
        Me.grpDateCheck.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDateCheck.Location = New System.Drawing.Point(296, 11)
        Me.grpDateCheck.Name = "grpDateCheck"
        Me.grpDateCheck.Size = New System.Drawing.Size(220, 90)
        Me.grpDateCheck.TabIndex = 11
        Me.grpDateCheck.TabStop = False
        Me.grpDateCheck.Text = "Bei der Datumprüfung ..."
        '
        'chkNoErrList
        '
        Me.chkNoErrList.AutoSize = True
        Me.chkNoErrList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoErrList.Location = New System.Drawing.Point(8, 50)
        Me.chkNoErrList.Name = "chkNoErrList"
        Me.chkNoErrList.Size = New System.Drawing.Size(167, 17)
        Me.chkNoErrList.TabIndex = 2
        Me.chkNoErrList.Text = "unterdrücke Datum Fehlerliste"
        Me.chkNoErrList.UseVisualStyleBackColor = True
        '
        'chkGermDate
        '
        Me.chkGermDate.AutoSize = True
        Me.chkGermDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGermDate.Location = New System.Drawing.Point(8, 33)
        Me.chkGermDate.Name = "chkGermDate"
        Me.chkGermDate.Size = New System.Drawing.Size(177, 17)
        Me.chkGermDate.TabIndex = 1
        Me.chkGermDate.Text = "akzeptiere Formate TT.MM.JJJJ"
        Me.chkGermDate.UseVisualStyleBackColor = True
        '
        'chkGermText
        '
        Me.chkGermText.AutoSize = True
        Me.chkGermText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGermText.Location = New System.Drawing.Point(8, 16)
        Me.chkGermText.Name = "chkGermText"
        Me.chkGermText.Size = New System.Drawing.Size(152, 17)
        Me.chkGermText.TabIndex = 0
        Me.chkGermText.Text = "akzeptiere deutsche Texte"
        Me.chkGermText.UseVisualStyleBackColor = True
        '
        'chkDateList
        '
        Me.chkDateList.AutoSize = True
        Me.chkDateList.Enabled = False
        Me.chkDateList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateList.Location = New System.Drawing.Point(iCntTxt, 145)
        Me.chkDateList.Name = "chkDateList"
        Me.chkDateList.Size = New System.Drawing.Size(222, 17)
        Me.chkDateList.TabIndex = 7
        Me.chkDateList.Text = "Liste gestrichene Vorsatztexte in Logdatei"
        Me.chkDateList.UseVisualStyleBackColor = True
        '
        'pnlDateFill
        '
        Me.pnlDateFill.Controls.Add(Me.lblDateFill)
        Me.pnlDateFill.Controls.Add(Me.txtDateFill)
        Me.pnlDateFill.Enabled = False
        Me.pnlDateFill.Location = New System.Drawing.Point(266, 131)
        Me.pnlDateFill.Name = "pnlDateFill"
        Me.pnlDateFill.Size = New System.Drawing.Size(233, 22)
        Me.pnlDateFill.TabIndex = 12
        '
        'lblDateFill
        '
        Me.lblDateFill.AutoSize = True
        Me.lblDateFill.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateFill.Location = New System.Drawing.Point(19, 4)
        Me.lblDateFill.Name = "lblDateFill"
        Me.lblDateFill.Size = New System.Drawing.Size(181, 13)
        Me.lblDateFill.TabIndex = 14
        Me.lblDateFill.Text = "Füllzeichen ""_"" für unbekannte Ziffer"
        Me.lblDateFill.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDateFill
        '
        Me.txtDateFill.Location = New System.Drawing.Point(1, 1)
        Me.txtDateFill.Name = "txtDateFill"
        Me.txtDateFill.Size = New System.Drawing.Size(15, iCntTxt)
        Me.txtDateFill.TabIndex = 0
        Me.txtDateFill.Text = "_"
        Me.txtDateFill.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkDateFill
        '
        Me.chkDateFill.AutoSize = True
        Me.chkDateFill.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateFill.Location = New System.Drawing.Point(8, 129)
        Me.chkDateFill.Name = "chkDateFill"
        Me.chkDateFill.Size = New System.Drawing.Size(188, 17)
        Me.chkDateFill.TabIndex = 6
        Me.chkDateFill.Text = "Datum JJJ_ > BET JJJ0 AND JJJ9"
        Me.chkDateFill.UseVisualStyleBackColor = True
        '
        'pnlDateSepa
        '
        Me.pnlDateSepa.Controls.Add(Me.lblDateSepa)
        Me.pnlDateSepa.Controls.Add(Me.txtDateSepa)
        Me.pnlDateSepa.Enabled = False
        Me.pnlDateSepa.Location = New System.Drawing.Point(266, 106)
        Me.pnlDateSepa.Name = "pnlDateSepa"
        Me.pnlDateSepa.Size = New System.Drawing.Size(233, 22)
        Me.pnlDateSepa.TabIndex = 13
        '
        'lblDateSepa
        '
        Me.lblDateSepa.AutoSize = True
        Me.lblDateSepa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateSepa.Location = New System.Drawing.Point(19, 4)
        Me.lblDateSepa.Name = "lblDateSepa"
        Me.lblDateSepa.Size = New System.Drawing.Size(202, 13)
        Me.lblDateSepa.TabIndex = 16
        Me.lblDateSepa.Text = "Trennzeichen ""/"" zwischen Jahreszahlen"
        Me.lblDateSepa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDateSepa
        '
        Me.txtDateSepa.Location = New System.Drawing.Point(1, 1)
        Me.txtDateSepa.Name = "txtDateSepa"
        Me.txtDateSepa.Size = New System.Drawing.Size(15, iCntTxt)
        Me.txtDateSepa.TabIndex = 0
        Me.txtDateSepa.Text = "/"
        Me.txtDateSepa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkDateEliFill
        '
        Me.chkDateEliFill.AutoSize = True
        Me.chkDateEliFill.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateEliFill.Location = New System.Drawing.Point(8, 48)
        Me.chkDateEliFill.Name = "chkDateEliFill"
        Me.chkDateEliFill.Size = New System.Drawing.Size(244, 17)
        Me.chkDateEliFill.TabIndex = 2
        Me.chkDateEliFill.Text = "Streiche Füllzeichen Werte für T, T.M. + Jahre"
        Me.chkDateEliFill.UseVisualStyleBackColor = True
        '
        'pnlDateForm
        '
        Me.pnlDateForm.Controls.Add(Me.lblDateForm)
        Me.pnlDateForm.Controls.Add(Me.lblDateForm1)
        Me.pnlDateForm.Controls.Add(Me.cmbFormDelim)
        Me.pnlDateForm.Controls.Add(Me.cmbDateForm)
        Me.pnlDateForm.Enabled = False
        Me.pnlDateForm.Location = New System.Drawing.Point(32, 180)
        Me.pnlDateForm.Name = "pnlDateForm"
        Me.pnlDateForm.Size = New System.Drawing.Size(193, 39)
        Me.pnlDateForm.TabIndex = 9
        '
        'lblDateForm
        '
        Me.lblDateForm.AutoSize = True
        Me.lblDateForm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateForm.Location = New System.Drawing.Point(114, 1)
        Me.lblDateForm.Name = "lblDateForm"
        Me.lblDateForm.Size = New System.Drawing.Size(72, 13)
        Me.lblDateForm.TabIndex = 0
        Me.lblDateForm.Text = "Trennzeichen"
        Me.lblDateForm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateForm1
        '
        Me.lblDateForm1.AutoSize = True
        Me.lblDateForm1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateForm1.Location = New System.Drawing.Point(76, 1)
        Me.lblDateForm1.Name = "lblDateForm1"
        Me.lblDateForm1.Size = New System.Drawing.Size(30, 13)
        Me.lblDateForm1.TabIndex = 0
        Me.lblDateForm1.Text = "Form"
        Me.lblDateForm1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFormDelim
        '
        Me.cmbFormDelim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormDelim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormDelim.Items.AddRange(New Object() {".", "/", "-", " "})
        Me.cmbFormDelim.Location = New System.Drawing.Point(117, 16)
        Me.cmbFormDelim.Name = "cmbFormDelim"
        Me.cmbFormDelim.Size = New System.Drawing.Size(34, 21)
        Me.cmbFormDelim.TabIndex = 1
        '
        'cmbDateForm
        '
        Me.cmbDateForm.DisplayMember = "0"
        Me.cmbDateForm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDateForm.Items.AddRange(New Object() {"TT_MM_JJJJ", "MM_TT_JJJJ", "JJJJ_MM_TT"})
        Me.cmbDateForm.Location = New System.Drawing.Point(1, 16)
        Me.cmbDateForm.Name = "cmbDateForm"
        Me.cmbDateForm.Size = New System.Drawing.Size(iMaxAdd, 21)
        Me.cmbDateForm.TabIndex = 0
        '
        'chkDate999BC
        '
        Me.chkDate999BC.AutoSize = True
        Me.chkDate999BC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDate999BC.Location = New System.Drawing.Point(8, 32)
        Me.chkDate999BC.Name = "chkDate999BC"
        Me.chkDate999BC.Size = New System.Drawing.Size(175, 17)
        Me.chkDate999BC.TabIndex = 1
        Me.chkDate999BC.Text = "nur Datum -1 .. -999 > JJJJ B.C."
        Me.chkDate999BC.UseVisualStyleBackColor = True
        '
        'chkDateRem2
        '
        Me.chkDateRem2.AutoSize = True
        Me.chkDateRem2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateRem2.Location = New System.Drawing.Point(8, 97)
        Me.chkDateRem2.Name = "chkDateRem2"
        Me.chkDateRem2.Size = New System.Drawing.Size(161, 17)
        Me.chkDateRem2.TabIndex = 5
        Me.chkDateRem2.Text = "Datum JJJJ/JJ > Datum JJJJ"
        Me.chkDateRem2.UseVisualStyleBackColor = True
        '
        'chkDateSepa
        '
        Me.chkDateSepa.AutoSize = True
        Me.chkDateSepa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateSepa.Location = New System.Drawing.Point(8, 113)
        Me.chkDateSepa.Name = "chkDateSepa"
        Me.chkDateSepa.Size = New System.Drawing.Size(200, 17)
        Me.chkDateSepa.TabIndex = 5
        Me.chkDateSepa.Text = "Datum JJJJ/JJ > BET JJJJ AND JJJJ"
        Me.chkDateSepa.UseVisualStyleBackColor = True
        '
        'chkDateVorD
        '
        Me.chkDateVorD.AutoSize = True
        Me.chkDateVorD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateVorD.Location = New System.Drawing.Point(265, 16)
        Me.chkDateVorD.Name = "chkDateVorD"
        Me.chkDateVorD.Size = New System.Drawing.Size(234, 17)
        Me.chkDateVorD.TabIndex = 18
        Me.chkDateVorD.Text = "Deutsche Ungenauigkeiten > Gedcom Form"
        Me.chkDateVorD.UseVisualStyleBackColor = True
        '
        'lblDateMon
        '
        Me.lblDateMon.AutoSize = True
        Me.lblDateMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateMon.Location = New System.Drawing.Point(8, 16)
        Me.lblDateMon.Name = "lblDateMon"
        Me.lblDateMon.Size = New System.Drawing.Size(204, 13)
        Me.lblDateMon.TabIndex = 17
        Me.lblDateMon.Text = "Kürze Monat Langtexte in Standard MMM"
        '
        'chkDateMonD
        '
        Me.chkDateMonD.AutoSize = True
        Me.chkDateMonD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateMonD.Location = New System.Drawing.Point(22, 32)
        Me.chkDateMonD.Name = "chkDateMonD"
        Me.chkDateMonD.Size = New System.Drawing.Size(64, 17)
        Me.chkDateMonD.TabIndex = 16
        Me.chkDateMonD.Text = "deutsch"
        Me.chkDateMonD.UseVisualStyleBackColor = True
        '
        'chkDateMonE
        '
        Me.chkDateMonE.AutoSize = True
        Me.chkDateMonE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateMonE.Location = New System.Drawing.Point(104, 32)
        Me.chkDateMonE.Name = "chkDateMonE"
        Me.chkDateMonE.Size = New System.Drawing.Size(65, 17)
        Me.chkDateMonE.TabIndex = 16
        Me.chkDateMonE.Text = "englisch"
        Me.chkDateMonE.UseVisualStyleBackColor = True
        '
        'chkConc2Note
        '
        Me.chkConc2Note.AutoSize = True
        Me.chkConc2Note.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkConc2Note.Location = New System.Drawing.Point(8, 96)
        Me.chkConc2Note.Name = "chkConc2Note"
        Me.chkConc2Note.Size = New System.Drawing.Size(151, 17)
        Me.chkConc2Note.TabIndex = 5
        Me.chkConc2Note.Text = """NOTE.CONC"" > ""NOTE"""
        Me.chkConc2Note.UseVisualStyleBackColor = True
        '
        'chkSite2Page
        '
        Me.chkSite2Page.AutoSize = True
        Me.chkSite2Page.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSite2Page.Location = New System.Drawing.Point(232, 64)
        Me.chkSite2Page.Name = "chkSite2Page"
        Me.chkSite2Page.Size = New System.Drawing.Size(207, 17)
        Me.chkSite2Page.TabIndex = 9
        Me.chkSite2Page.Text = """SOUR @.SITE"" > ""SOUR @.PAGE"""
        Me.chkSite2Page.UseVisualStyleBackColor = True
        '
        'chkPict
        '
        Me.chkPict.AutoSize = True
        Me.chkPict.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPict.Location = New System.Drawing.Point(8, 48)
        Me.chkPict.Name = "chkPict"
        Me.chkPict.Size = New System.Drawing.Size(127, 17)
        Me.chkPict.TabIndex = 2
        Me.chkPict.Text = """n PICT"" > ""n OBJE"""
        Me.chkPict.UseVisualStyleBackColor = True
        '
        'chkGodp
        '
        Me.chkGodp.AutoSize = True
        Me.chkGodp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGodp.Location = New System.Drawing.Point(8, 64)
        Me.chkGodp.Name = "chkGodp"
        Me.chkGodp.Size = New System.Drawing.Size(204, 17)
        Me.chkGodp.TabIndex = 3
        Me.chkGodp.Text = """1 _GODP"" > ""1 CHR"" + ""2 _GODP"""
        Me.chkGodp.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkGodp.UseVisualStyleBackColor = True
        '
        'chkPhot
        '
        Me.chkPhot.AutoSize = True
        Me.chkPhot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPhot.Location = New System.Drawing.Point(8, 32)
        Me.chkPhot.Name = "chkPhot"
        Me.chkPhot.Size = New System.Drawing.Size(133, 17)
        Me.chkPhot.TabIndex = 1
        Me.chkPhot.Text = """n PHOT"" > ""n OBJE"""
        Me.chkPhot.UseVisualStyleBackColor = True
        '
        'chkTag2Con
        '
        Me.chkTag2Con.AutoSize = True
        Me.chkTag2Con.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTag2Con.Location = New System.Drawing.Point(8, 16)
        Me.chkTag2Con.Name = "chkTag2Con"
        Me.chkTag2Con.Size = New System.Drawing.Size(224, 17)
        Me.chkTag2Con.TabIndex = 0
        Me.chkTag2Con.Text = "Korrigiere Stufennr. von ""n CONC/CONT"""
        Me.chkTag2Con.UseVisualStyleBackColor = True
        '
        'chkConx2Cont
        '
        Me.chkConx2Cont.AutoSize = True
        Me.chkConx2Cont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkConx2Cont.Location = New System.Drawing.Point(232, 96)
        Me.chkConx2Cont.Name = "chkConx2Cont"
        Me.chkConx2Cont.Size = New System.Drawing.Size(244, 17)
        Me.chkConx2Cont.TabIndex = 11
        Me.chkConx2Cont.Text = """1 CONC/T.2 CONT"" > ""1 CONC/T.1 CONT"""
        Me.chkConx2Cont.UseVisualStyleBackColor = True
        '
        'chkEven2Note
        '
        Me.chkEven2Note.AutoSize = True
        Me.chkEven2Note.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEven2Note.Location = New System.Drawing.Point(232, 80)
        Me.chkEven2Note.Name = "chkEven2Note"
        Me.chkEven2Note.Size = New System.Drawing.Size(218, 17)
        Me.chkEven2Note.TabIndex = 10
        Me.chkEven2Note.Text = """1 EVEN.2 CONT"" > ""1 EVEN.2 NOTE"""
        Me.chkEven2Note.UseVisualStyleBackColor = True
        '
        'chkBapm
        '
        Me.chkBapm.AutoSize = True
        Me.chkBapm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBapm.Location = New System.Drawing.Point(8, 16)
        Me.chkBapm.Name = "chkBapm"
        Me.chkBapm.Size = New System.Drawing.Size(129, 17)
        Me.chkBapm.TabIndex = 0
        Me.chkBapm.Text = """1 BAPM"" > ""1 CHR"""
        Me.chkBapm.UseVisualStyleBackColor = True
        '
        'grpOptText
        '
        Me.grpOptText.Controls.Add(Me.grpTopt32)
        Me.grpOptText.Controls.Add(Me.grpTopt23)
        Me.grpOptText.Controls.Add(Me.grpTopt25)
        Me.grpOptText.Controls.Add(Me.grpTopt21)
        Me.grpOptText.Controls.Add(Me.cmdTxtOptAus)
        Me.grpOptText.Controls.Add(Me.lblTextExp)
        Me.grpOptText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptText.Location = New System.Drawing.Point(10, 8)
        Me.grpOptText.Name = "grpOptText"
        Me.grpOptText.Size = New System.Drawing.Size(528, 302)
        Me.grpOptText.TabIndex = 1
        Me.grpOptText.TabStop = False
        Me.grpOptText.Text = "Textänderungen  entsprechend Definitionen"
        '
        'grpTopt32
        '
        Me.grpTopt32.Controls.Add(Me.chkDateText)
        Me.grpTopt32.Controls.Add(Me.chkDateTextList32)
        Me.grpTopt32.Controls.Add(Me.chkDateQuay)
        Me.grpTopt32.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpTopt32.Location = New System.Drawing.Point(280, 220)
        Me.grpTopt32.Name = "grpTopt32"
        Me.grpTopt32.Size = New System.Drawing.Size(238, 72)
        Me.grpTopt32.TabIndex = 8
        Me.grpTopt32.TabStop = False
        Me.grpTopt32.Text = "Gruppe 3.2"
        '
        'chkDateText
        '
        Me.chkDateText.AutoSize = True
        Me.chkDateText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateText.Location = New System.Drawing.Point(8, 16)
        Me.chkDateText.Name = "chkDateText"
        Me.chkDateText.Size = New System.Drawing.Size(106, 17)
        Me.chkDateText.TabIndex = 6
        Me.chkDateText.Text = "Konvertier DATE"
        Me.chkDateText.UseVisualStyleBackColor = True
        '
        'chkDateTextList32
        '
        Me.chkDateTextList32.AutoSize = True
        Me.chkDateTextList32.Enabled = False
        Me.chkDateTextList32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateTextList32.Location = New System.Drawing.Point(28, 33)
        Me.chkDateTextList32.Name = "chkDateTextList32"
        Me.chkDateTextList32.Size = New System.Drawing.Size(109, 17)
        Me.chkDateTextList32.TabIndex = 7
        Me.chkDateTextList32.Text = "Liste Änderungen"
        Me.chkDateTextList32.UseVisualStyleBackColor = True
        '
        'chkDateQuay
        '
        Me.chkDateQuay.AutoSize = True
        Me.chkDateQuay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDateQuay.Location = New System.Drawing.Point(8, 50)
        Me.chkDateQuay.Name = "chkDateQuay"
        Me.chkDateQuay.Size = New System.Drawing.Size(161, 17)
        Me.chkDateQuay.TabIndex = 8
        Me.chkDateQuay.Text = "Ändere ""DATE"" mit ""QUAY"""
        Me.chkDateQuay.UseVisualStyleBackColor = True
        '
        'grpTopt23
        '
        Me.grpTopt23.Controls.Add(Me.chkDelTagBlock)
        Me.grpTopt23.Controls.Add(Me.chkSplitLine)
        Me.grpTopt23.Controls.Add(Me.chkMoveTagText)
        Me.grpTopt23.Controls.Add(Me.chkMoveTagBlock)
        Me.grpTopt23.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpTopt23.Location = New System.Drawing.Point(10, 204)
        Me.grpTopt23.Name = "grpTopt23"
        Me.grpTopt23.Size = New System.Drawing.Size(258, 88)
        Me.grpTopt23.TabIndex = 2
        Me.grpTopt23.TabStop = False
        Me.grpTopt23.Text = "Gruppe 2.3"
        '
        'chkDelTagBlock
        '
        Me.chkDelTagBlock.AutoSize = True
        Me.chkDelTagBlock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelTagBlock.Location = New System.Drawing.Point(8, 16)
        Me.chkDelTagBlock.Name = "chkDelTagBlock"
        Me.chkDelTagBlock.Size = New System.Drawing.Size(117, 17)
        Me.chkDelTagBlock.TabIndex = 6
        Me.chkDelTagBlock.Text = "Streiche Tag Block"
        Me.chkDelTagBlock.UseVisualStyleBackColor = True
        '
        'chkSplitLine
        '
        Me.chkSplitLine.AutoSize = True
        Me.chkSplitLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSplitLine.Location = New System.Drawing.Point(8, 67)
        Me.chkSplitLine.Name = "chkSplitLine"
        Me.chkSplitLine.Size = New System.Drawing.Size(102, 17)
        Me.chkSplitLine.TabIndex = 0
        Me.chkSplitLine.Text = "Split Zeilen Text"
        Me.chkSplitLine.UseVisualStyleBackColor = True
        '
        'chkMoveTagText
        '
        Me.chkMoveTagText.AutoSize = True
        Me.chkMoveTagText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMoveTagText.Location = New System.Drawing.Point(8, 50)
        Me.chkMoveTagText.Name = "chkMoveTagText"
        Me.chkMoveTagText.Size = New System.Drawing.Size(125, 17)
        Me.chkMoveTagText.TabIndex = 0
        Me.chkMoveTagText.Text = "Verschiebe Tag Text"
        Me.chkMoveTagText.UseVisualStyleBackColor = True
        '
        'chkMoveTagBlock
        '
        Me.chkMoveTagBlock.AutoSize = True
        Me.chkMoveTagBlock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMoveTagBlock.Location = New System.Drawing.Point(8, 33)
        Me.chkMoveTagBlock.Name = "chkMoveTagBlock"
        Me.chkMoveTagBlock.Size = New System.Drawing.Size(171, 17)
        Me.chkMoveTagBlock.TabIndex = 0
        Me.chkMoveTagBlock.Text = "Verschiebe/Lösche Tag Block"
        Me.chkMoveTagBlock.UseVisualStyleBackColor = True
        '
        'grpTopt25
        '
        Me.grpTopt25.Controls.Add(Me.txtModTextVon)
        Me.grpTopt25.Controls.Add(Me.chkNote)
        Me.grpTopt25.Controls.Add(Me.chkName)
        Me.grpTopt25.Controls.Add(Me.chkPlac)
        Me.grpTopt25.Controls.Add(Me.chkModEndLine)
        Me.grpTopt25.Controls.Add(Me.chkModLine)
        Me.grpTopt25.Controls.Add(Me.chkModTextVon)
        Me.grpTopt25.Controls.Add(Me.chkModText)
        Me.grpTopt25.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpTopt25.Location = New System.Drawing.Point(280, 46)
        Me.grpTopt25.Name = "grpTopt25"
        Me.grpTopt25.Size = New System.Drawing.Size(238, 172)
        Me.grpTopt25.TabIndex = 3
        Me.grpTopt25.TabStop = False
        Me.grpTopt25.Text = "Gruppe 2.5"
        '
        'txtModTextVon
        '
        Me.txtModTextVon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModTextVon.Location = New System.Drawing.Point(28, iCntStr)
        Me.txtModTextVon.Name = "txtModTextVon"
        Me.txtModTextVon.Size = New System.Drawing.Size(201, iCntTxt)
        Me.txtModTextVon.TabIndex = 6
        '
        'chkNote
        '
        Me.chkNote.AutoSize = True
        Me.chkNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNote.Location = New System.Drawing.Point(8, 138)
        Me.chkNote.Name = "chkNote"
        Me.chkNote.Size = New System.Drawing.Size(107, 17)
        Me.chkNote.TabIndex = 5
        Me.chkNote.Text = "Konvertier NOTE"
        Me.chkNote.UseVisualStyleBackColor = True
        '
        'chkName
        '
        Me.chkName.AutoSize = True
        Me.chkName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkName.Location = New System.Drawing.Point(8, 121)
        Me.chkName.Name = "chkName"
        Me.chkName.Size = New System.Drawing.Size(108, 17)
        Me.chkName.TabIndex = 4
        Me.chkName.Text = "Konvertier NAME"
        Me.chkName.UseVisualStyleBackColor = True
        '
        'chkPlac
        '
        Me.chkPlac.AutoSize = True
        Me.chkPlac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPlac.Location = New System.Drawing.Point(8, 16)
        Me.chkPlac.Name = "chkPlac"
        Me.chkPlac.Size = New System.Drawing.Size(104, 17)
        Me.chkPlac.TabIndex = 0
        Me.chkPlac.Text = "Konvertier PLAC"
        Me.chkPlac.UseVisualStyleBackColor = True
        '
        'chkModEndLine
        '
        Me.chkModEndLine.AutoSize = True
        Me.chkModEndLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkModEndLine.Location = New System.Drawing.Point(8, 50)
        Me.chkModEndLine.Name = "chkModEndLine"
        Me.chkModEndLine.Size = New System.Drawing.Size(116, 17)
        Me.chkModEndLine.TabIndex = 2
        Me.chkModEndLine.Text = "Ändere Zeilenende"
        Me.chkModEndLine.UseVisualStyleBackColor = True
        '
        'chkModLine
        '
        Me.chkModLine.AutoSize = True
        Me.chkModLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkModLine.Location = New System.Drawing.Point(8, 33)
        Me.chkModLine.Name = "chkModLine"
        Me.chkModLine.Size = New System.Drawing.Size(125, 17)
        Me.chkModLine.TabIndex = 1
        Me.chkModLine.Text = "Ändere Zeilenanfang"
        Me.chkModLine.UseVisualStyleBackColor = True
        '
        'chkModTextVon
        '
        Me.chkModTextVon.AutoSize = True
        Me.chkModTextVon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkModTextVon.Location = New System.Drawing.Point(8, 67)
        Me.chkModTextVon.Name = "chkModTextVon"
        Me.chkModTextVon.Size = New System.Drawing.Size(206, 17)
        Me.chkModTextVon.TabIndex = 3
        Me.chkModTextVon.Text = "Ändere Text von Tags ..., "";"" separiert"
        Me.chkModTextVon.UseVisualStyleBackColor = True
        '
        'chkModText
        '
        Me.chkModText.AutoSize = True
        Me.chkModText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkModText.Location = New System.Drawing.Point(8, 104)
        Me.chkModText.Name = "chkModText"
        Me.chkModText.Size = New System.Drawing.Size(84, 17)
        Me.chkModText.TabIndex = 3
        Me.chkModText.Text = "Ändere Text"
        Me.chkModText.UseVisualStyleBackColor = True
        '
        'grpTopt21
        '
        Me.grpTopt21.Controls.Add(Me.chkDelBlockText)
        Me.grpTopt21.Controls.Add(Me.chkDelEvenType)
        Me.grpTopt21.Controls.Add(Me.chkDelBlockEnd)
        Me.grpTopt21.Controls.Add(Me.chkDelLineEnd)
        Me.grpTopt21.Controls.Add(Me.chkDelSubTags)
        Me.grpTopt21.Controls.Add(Me.chkDelMulTag)
        Me.grpTopt21.Controls.Add(Me.chkDelLine)
        Me.grpTopt21.Controls.Add(Me.chkDelBlock)
        Me.grpTopt21.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpTopt21.Location = New System.Drawing.Point(10, 46)
        Me.grpTopt21.Name = "grpTopt21"
        Me.grpTopt21.Size = New System.Drawing.Size(258, 156)
        Me.grpTopt21.TabIndex = 1
        Me.grpTopt21.TabStop = False
        Me.grpTopt21.Text = "Gruppe 2.1"
        '
        'chkDelBlockText
        '
        Me.chkDelBlockText.AutoSize = True
        Me.chkDelBlockText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelBlockText.Location = New System.Drawing.Point(8, 67)
        Me.chkDelBlockText.Name = "chkDelBlockText"
        Me.chkDelBlockText.Size = New System.Drawing.Size(203, 17)
        Me.chkDelBlockText.TabIndex = 6
        Me.chkDelBlockText.Text = "Streiche Zeilen Block mit Textprüfung"
        Me.chkDelBlockText.UseVisualStyleBackColor = True
        '
        'chkDelEvenType
        '
        Me.chkDelEvenType.AutoSize = True
        Me.chkDelEvenType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelEvenType.Location = New System.Drawing.Point(8, iCntStr)
        Me.chkDelEvenType.Name = "chkDelEvenType"
        Me.chkDelEvenType.Size = New System.Drawing.Size(218, 17)
        Me.chkDelEvenType.TabIndex = 6
        Me.chkDelEvenType.Text = "Streiche EVEN/FACT Block mit TYPE ..."
        Me.chkDelEvenType.UseVisualStyleBackColor = True
        '
        'chkDelBlockEnd
        '
        Me.chkDelBlockEnd.AutoSize = True
        Me.chkDelBlockEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelBlockEnd.Location = New System.Drawing.Point(8, 50)
        Me.chkDelBlockEnd.Name = "chkDelBlockEnd"
        Me.chkDelBlockEnd.Size = New System.Drawing.Size(194, 17)
        Me.chkDelBlockEnd.TabIndex = 2
        Me.chkDelBlockEnd.Text = "Streiche Zeilen Block endend mit ..."
        Me.chkDelBlockEnd.UseVisualStyleBackColor = True
        '
        'chkDelLineEnd
        '
        Me.chkDelLineEnd.AutoSize = True
        Me.chkDelLineEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelLineEnd.Location = New System.Drawing.Point(8, 134)
        Me.chkDelLineEnd.Name = "chkDelLineEnd"
        Me.chkDelLineEnd.Size = New System.Drawing.Size(164, 17)
        Me.chkDelLineEnd.TabIndex = 5
        Me.chkDelLineEnd.Text = "Streiche Zeilen endend mit ..."
        Me.chkDelLineEnd.UseVisualStyleBackColor = True
        '
        'chkDelSubTags
        '
        Me.chkDelSubTags.AutoSize = True
        Me.chkDelSubTags.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelSubTags.Location = New System.Drawing.Point(8, iMaxAdd)
        Me.chkDelSubTags.Name = "chkDelSubTags"
        Me.chkDelSubTags.Size = New System.Drawing.Size(239, 17)
        Me.chkDelSubTags.TabIndex = 3
        Me.chkDelSubTags.Text = "Streiche SubTags von Zeile beginnend mit ..."
        Me.chkDelSubTags.UseVisualStyleBackColor = True
        '
        'chkDelMulTag
        '
        Me.chkDelMulTag.AutoSize = True
        Me.chkDelMulTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelMulTag.Location = New System.Drawing.Point(8, 16)
        Me.chkDelMulTag.Name = "chkDelMulTag"
        Me.chkDelMulTag.Size = New System.Drawing.Size(182, 17)
        Me.chkDelMulTag.TabIndex = 0
        Me.chkDelMulTag.Text = "Streiche Mehrfach Tag Blocks ..."
        Me.chkDelMulTag.UseVisualStyleBackColor = True
        '
        'chkDelLine
        '
        Me.chkDelLine.AutoSize = True
        Me.chkDelLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelLine.Location = New System.Drawing.Point(8, 117)
        Me.chkDelLine.Name = "chkDelLine"
        Me.chkDelLine.Size = New System.Drawing.Size(178, 17)
        Me.chkDelLine.TabIndex = 4
        Me.chkDelLine.Text = "Streiche Zeilen beginnend mit ..."
        Me.chkDelLine.UseVisualStyleBackColor = True
        '
        'chkDelBlock
        '
        Me.chkDelBlock.AutoSize = True
        Me.chkDelBlock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelBlock.Location = New System.Drawing.Point(8, 33)
        Me.chkDelBlock.Name = "chkDelBlock"
        Me.chkDelBlock.Size = New System.Drawing.Size(208, 17)
        Me.chkDelBlock.TabIndex = 1
        Me.chkDelBlock.Text = "Streiche Zeilen Block beginnend mit ..."
        Me.chkDelBlock.UseVisualStyleBackColor = True
        '
        'cmdTxtOptAus
        '
        Me.cmdTxtOptAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTxtOptAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTxtOptAus.Image = CType(resources.GetObject("cmdTxtOptAus.Image"), System.Drawing.Image)
        Me.cmdTxtOptAus.Location = New System.Drawing.Point(501, 12)
        Me.cmdTxtOptAus.Name = "cmdTxtOptAus"
        Me.cmdTxtOptAus.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdTxtOptAus.TabIndex = 0
        '
        'lblTextExp
        '
        Me.lblTextExp.AutoSize = True
        Me.lblTextExp.ForeColor = System.Drawing.Color.Red
        Me.lblTextExp.Location = New System.Drawing.Point(8, 16)
        Me.lblTextExp.MaximumSize = New System.Drawing.Size(472, 0)
        Me.lblTextExp.Name = "lblTextExp"
        Me.lblTextExp.Size = New System.Drawing.Size(425, 26)
        Me.lblTextExp.TabIndex = 7
        Me.lblTextExp.Text = "Auswahl der gewünschten Textänderungen:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Für jede gewählte Optio" & _
    "n sind die entsprechenden Definitionen im 2. Reitern festzulegen."
        '
        'chkMoveText
        '
        Me.chkMoveText.AutoSize = True
        Me.chkMoveText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMoveText.Location = New System.Drawing.Point(84, 7)
        Me.chkMoveText.Name = "chkMoveText"
        Me.chkMoveText.Size = New System.Drawing.Size(152, 17)
        Me.chkMoveText.TabIndex = 0
        Me.chkMoveText.Text = "Verschiebe Text aktivieren"
        Me.chkMoveText.UseVisualStyleBackColor = True
        '
        'grpGcsdDatei
        '
        Me.grpGcsdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGcsdDatei.Controls.Add(Me.cmbGcsdDatei)
        Me.grpGcsdDatei.Controls.Add(Me.cmdGcsdSpeicher)
        Me.grpGcsdDatei.Controls.Add(Me.cmdInitGcsd)
        Me.grpGcsdDatei.Controls.Add(Me.cmdGcsdLade)
        Me.grpGcsdDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGcsdDatei.Location = New System.Drawing.Point(8, 478)
        Me.grpGcsdDatei.Name = "grpGcsdDatei"
        Me.grpGcsdDatei.Size = New System.Drawing.Size(558, 46)
        Me.grpGcsdDatei.TabIndex = 1
        Me.grpGcsdDatei.TabStop = False
        Me.grpGcsdDatei.Text = "Steuerdatei - *.gcsd"
        '
        'cmbGcsdDatei
        '
        Me.cmbGcsdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGcsdDatei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGcsdDatei.FormattingEnabled = True
        Me.cmbGcsdDatei.Location = New System.Drawing.Point(38, 15)
        Me.cmbGcsdDatei.Name = "cmbGcsdDatei"
        Me.cmbGcsdDatei.Size = New System.Drawing.Size(444, 21)
        Me.cmbGcsdDatei.TabIndex = 3
        '
        'cmdGcsdSpeicher
        '
        Me.cmdGcsdSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGcsdSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGcsdSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGcsdSpeicher.Image = CType(resources.GetObject("cmdGcsdSpeicher.Image"), System.Drawing.Image)
        Me.cmdGcsdSpeicher.Location = New System.Drawing.Point(523, 14)
        Me.cmdGcsdSpeicher.Name = "cmdGcsdSpeicher"
        Me.cmdGcsdSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdGcsdSpeicher.TabIndex = 2
        Me.cmdGcsdSpeicher.UseVisualStyleBackColor = True
        '
        'cmdInitGcsd
        '
        Me.cmdInitGcsd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdInitGcsd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInitGcsd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInitGcsd.Image = CType(resources.GetObject("cmdInitGcsd.Image"), System.Drawing.Image)
        Me.cmdInitGcsd.Location = New System.Drawing.Point(10, 14)
        Me.cmdInitGcsd.Name = "cmdInitGcsd"
        Me.cmdInitGcsd.Size = New System.Drawing.Size(23, 24)
        Me.cmdInitGcsd.TabIndex = 0
        Me.cmdInitGcsd.UseVisualStyleBackColor = True
        '
        'cmdGcsdLade
        '
        Me.cmdGcsdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGcsdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGcsdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGcsdLade.Image = CType(resources.GetObject("cmdGcsdLade.Image"), System.Drawing.Image)
        Me.cmdGcsdLade.Location = New System.Drawing.Point(492, 15)
        Me.cmdGcsdLade.Name = "cmdGcsdLade"
        Me.cmdGcsdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGcsdLade.TabIndex = 1
        Me.cmdGcsdLade.UseVisualStyleBackColor = True
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(485, 531)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(75, 24)
        Me.cmdSchliessen.TabIndex = 7
        Me.cmdSchliessen.Text = "S&chließen"
        Me.cmdSchliessen.UseVisualStyleBackColor = True
        '
        'cmdConv
        '
        Me.cmdConv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdConv.Enabled = False
        Me.cmdConv.Location = New System.Drawing.Point(108, 531)
        Me.cmdConv.Name = "cmdConv"
        Me.cmdConv.Size = New System.Drawing.Size(107, 24)
        Me.cmdConv.TabIndex = 3
        Me.cmdConv.Text = "&Konvertiere"
        Me.cmdConv.UseVisualStyleBackColor = True
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"), System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(14, 531)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 24)
        Me.cmdHilfe.TabIndex = 8
        Me.cmdHilfe.UseVisualStyleBackColor = True
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(2, 559)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 7
        Me.lblCopyR.Text = "©  Jonas Feldberg,  2007-2024"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabelB, Me.tssLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 574)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(574, 22)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssLabelB
        '
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = False
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(119, 17)
        Me.tssLabel.Text = "ToolStripStatusLabel1"
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(441, 559)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(130, 13)
        Me.lblVersion.TabIndex = 9
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabBase
        '
        Me.tabBase.Controls.Add(Me.tabStrukOpt1)
        Me.tabBase.Controls.Add(Me.tabStrukOpt2)
        Me.tabBase.Controls.Add(Me.tabStrukOpt3)
        Me.tabBase.Controls.Add(Me.tabStrukOpt4)
        Me.tabBase.Controls.Add(Me.tabStrukOpt5)
        Me.tabBase.Controls.Add(Me.tabStrukOpt6)
        Me.tabBase.Controls.Add(Me.tabStrukDat)
        Me.tabBase.Controls.Add(Me.tabTextOpt)
        Me.tabBase.Controls.Add(Me.tabTextDef)
        Me.tabBase.Controls.Add(Me.tabMovText)
        Me.tabBase.Controls.Add(Me.tabMovTag)
        Me.tabBase.Controls.Add(Me.tabXchText)
        Me.tabBase.Location = New System.Drawing.Point(8, 112)
        Me.tabBase.Multiline = True
        Me.tabBase.Name = "tabBase"
        Me.tabBase.SelectedIndex = 0
        Me.tabBase.Size = New System.Drawing.Size(558, 362)
        Me.tabBase.TabIndex = 2
        '
        'tabStrukOpt1
        '
        Me.tabStrukOpt1.BackColor = System.Drawing.SystemColors.Control
        Me.tabStrukOpt1.Controls.Add(Me.cmdInfo)
        Me.tabStrukOpt1.Controls.Add(Me.lblGenRmrk2)
        Me.tabStrukOpt1.Controls.Add(Me.lblGenRmrk1)
        Me.tabStrukOpt1.Controls.Add(Me.grpOptStrukt1)
        Me.tabStrukOpt1.Location = New System.Drawing.Point(4, 40)
        Me.tabStrukOpt1.Name = "tabStrukOpt1"
        Me.tabStrukOpt1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStrukOpt1.Size = New System.Drawing.Size(550, 318)
        Me.tabStrukOpt1.TabIndex = 0
        Me.tabStrukOpt1.Text = "Struktur Optionen (1)"
        '
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.FlatAppearance.BorderSize = 0
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.Location = New System.Drawing.Point(508, 7)
        Me.cmdInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(34, iCntTxt)
        Me.cmdInfo.TabIndex = 9
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.UseVisualStyleBackColor = True
        Me.cmdInfo.Visible = False
        '
        'lblGenRmrk2
        '
        Me.lblGenRmrk2.AutoSize = True
        Me.lblGenRmrk2.Location = New System.Drawing.Point(8, 34)
        Me.lblGenRmrk2.Name = "lblGenRmrk2"
        Me.lblGenRmrk2.Size = New System.Drawing.Size(471, 13)
        Me.lblGenRmrk2.TabIndex = 2
        Me.lblGenRmrk2.Text = "Reihenfolge der Abarbeitung: Zuerst die Gruppe 1 aller Tabs, dann nacheinander die" & _
    " Gruppen 2-5."
        '
        'tabStrukOpt2
        '
        Me.tabStrukOpt2.BackColor = System.Drawing.SystemColors.Control
        Me.tabStrukOpt2.Controls.Add(Me.grpOptStrukt2)
        Me.tabStrukOpt2.Location = New System.Drawing.Point(4, 40)
        Me.tabStrukOpt2.Name = "tabStrukOpt2"
        Me.tabStrukOpt2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStrukOpt2.Size = New System.Drawing.Size(550, 318)
        Me.tabStrukOpt2.TabIndex = 5
        Me.tabStrukOpt2.Text = "Strukturen (2)"
        '
        'grpOptStrukt2
        '
        Me.grpOptStrukt2.Controls.Add(Me.cmdStrOptAus2)
        Me.grpOptStrukt2.Controls.Add(Me.lblStrukExp2)
        Me.grpOptStrukt2.Controls.Add(Me.grpSopt13)
        Me.grpOptStrukt2.Controls.Add(Me.grpSopt14)
        Me.grpOptStrukt2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptStrukt2.Location = New System.Drawing.Point(10, 8)
        Me.grpOptStrukt2.Name = "grpOptStrukt2"
        Me.grpOptStrukt2.Size = New System.Drawing.Size(528, 302)
        Me.grpOptStrukt2.TabIndex = 0
        Me.grpOptStrukt2.TabStop = False
        Me.grpOptStrukt2.Text = "Strukturänderungen - Gruppe 1"
        '
        'cmdStrOptAus2
        '
        Me.cmdStrOptAus2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStrOptAus2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrOptAus2.Image = CType(resources.GetObject("cmdStrOptAus2.Image"), System.Drawing.Image)
        Me.cmdStrOptAus2.Location = New System.Drawing.Point(501, 12)
        Me.cmdStrOptAus2.Name = "cmdStrOptAus2"
        Me.cmdStrOptAus2.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdStrOptAus2.TabIndex = 0
        '
        'lblStrukExp2
        '
        Me.lblStrukExp2.AutoSize = True
        Me.lblStrukExp2.ForeColor = System.Drawing.Color.Red
        Me.lblStrukExp2.Location = New System.Drawing.Point(8, 16)
        Me.lblStrukExp2.Name = "lblStrukExp2"
        Me.lblStrukExp2.Size = New System.Drawing.Size(185, 13)
        Me.lblStrukExp2.TabIndex = 13
        Me.lblStrukExp2.Text = "Auswahl der zu ändernden Strukturen"
        '
        'tabStrukOpt3
        '
        Me.tabStrukOpt3.BackColor = System.Drawing.SystemColors.Control
        Me.tabStrukOpt3.Controls.Add(Me.grpOptStrukt3)
        Me.tabStrukOpt3.Location = New System.Drawing.Point(4, 40)
        Me.tabStrukOpt3.Name = "tabStrukOpt3"
        Me.tabStrukOpt3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStrukOpt3.Size = New System.Drawing.Size(550, 318)
        Me.tabStrukOpt3.TabIndex = 4
        Me.tabStrukOpt3.Text = "Strukturen (3)"
        '
        'grpOptStrukt3
        '
        Me.grpOptStrukt3.Controls.Add(Me.cmdStrOptAus3)
        Me.grpOptStrukt3.Controls.Add(Me.lblStrukExp3)
        Me.grpOptStrukt3.Controls.Add(Me.grpSopt24)
        Me.grpOptStrukt3.Controls.Add(Me.grpSopt22)
        Me.grpOptStrukt3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptStrukt3.Location = New System.Drawing.Point(10, 8)
        Me.grpOptStrukt3.Name = "grpOptStrukt3"
        Me.grpOptStrukt3.Size = New System.Drawing.Size(528, 302)
        Me.grpOptStrukt3.TabIndex = 0
        Me.grpOptStrukt3.TabStop = False
        Me.grpOptStrukt3.Text = "Strukturänderungen - Gruppe 2"
        '
        'cmdStrOptAus3
        '
        Me.cmdStrOptAus3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStrOptAus3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrOptAus3.Image = CType(resources.GetObject("cmdStrOptAus3.Image"), System.Drawing.Image)
        Me.cmdStrOptAus3.Location = New System.Drawing.Point(501, 12)
        Me.cmdStrOptAus3.Name = "cmdStrOptAus3"
        Me.cmdStrOptAus3.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdStrOptAus3.TabIndex = iCntTxt
        '
        'lblStrukExp3
        '
        Me.lblStrukExp3.AutoSize = True
        Me.lblStrukExp3.ForeColor = System.Drawing.Color.Red
        Me.lblStrukExp3.Location = New System.Drawing.Point(8, 16)
        Me.lblStrukExp3.Name = "lblStrukExp3"
        Me.lblStrukExp3.Size = New System.Drawing.Size(185, 13)
        Me.lblStrukExp3.TabIndex = 7
        Me.lblStrukExp3.Text = "Auswahl der zu ändernden Strukturen"
        '
        'grpSopt24
        '
        Me.grpSopt24.Controls.Add(Me.pnlEliNameText)
        Me.grpSopt24.Controls.Add(Me.chkEliNameText)
        Me.grpSopt24.Controls.Add(Me.pnlEliTxtKlam)
        Me.grpSopt24.Controls.Add(Me.chkMulMarr2Even)
    End Sub


End Class
