Partial Class FrmDatenfelder
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.pnlFontDfNo.Controls.Add(Me.chkFontDf)
        Me.pnlFontDfNo.Enabled = False
        Me.pnlFontDfNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlFontDfNo.Location = New System.Drawing.Point(29, 43)
        Me.pnlFontDfNo.Name = "pnlFontDfNo"
        Me.pnlFontDfNo.Size = New System.Drawing.Size(146, 58)
        Me.pnlFontDfNo.TabIndex = 28
        '
        'chkFontSo
        '
        Me.chkFontSo.AutoSize = True
        Me.chkFontSo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFontSo.Location = New System.Drawing.Point(4, 38)
        Me.chkFontSo.Name = "chkFontSo"
        Me.chkFontSo.Size = New System.Drawing.Size(85, 17)
        Me.chkFontSo.TabIndex = 69
        Me.chkFontSo.Text = "Quellentexte"
        '
        'chkFontNo
        '
        Me.chkFontNo.AutoSize = True
        Me.chkFontNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFontNo.Location = New System.Drawing.Point(4, 20)
        Me.chkFontNo.Name = "chkFontNo"
        Me.chkFontNo.Size = New System.Drawing.Size(73, 17)
        Me.chkFontNo.TabIndex = 4
        Me.chkFontNo.Text = "Notiztexte"
        '
        'chkFontDf
        '
        Me.chkFontDf.AutoSize = True
        Me.chkFontDf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFontDf.Location = New System.Drawing.Point(4, 2)
        Me.chkFontDf.Name = "chkFontDf"
        Me.chkFontDf.Size = New System.Drawing.Size(127, 17)
        Me.chkFontDf.TabIndex = 3
        Me.chkFontDf.Text = "optionale Datenfelder"
        '
        'grpOptLayout1
        '
        Me.grpOptLayout1.Controls.Add(Me.chkFileSize)
        Me.grpOptLayout1.Controls.Add(Me.pnlLzHei)
        Me.grpOptLayout1.Controls.Add(Me.chkLz3Cmt)
        Me.grpOptLayout1.Controls.Add(Me.txtRepAmp)
        Me.grpOptLayout1.Controls.Add(Me.lblRepAmp1)
        Me.grpOptLayout1.Controls.Add(Me.lblRepAmp)
        Me.grpOptLayout1.Controls.Add(Me.chkRepAmpRom)
        Me.grpOptLayout1.Controls.Add(Me.chkRepAmpArab)
        Me.grpOptLayout1.Controls.Add(Me.chkAddNrKind)
        Me.grpOptLayout1.Controls.Add(Me.chkSupNr1Partner)
        Me.grpOptLayout1.Controls.Add(Me.chkTypMarrFront)
        Me.grpOptLayout1.Controls.Add(Me.chkAddGap)
        Me.grpOptLayout1.Controls.Add(Me.chkDelPartUnkn)
        Me.grpOptLayout1.Controls.Add(Me.chkPrtCol)
        Me.grpOptLayout1.Controls.Add(Me.chkNamLz)
        Me.grpOptLayout1.Controls.Add(Me.chkSupTitLink)
        Me.grpOptLayout1.Controls.Add(Me.chkNaviNmbr)
        Me.grpOptLayout1.Controls.Add(Me.chkTrennLinie)
        Me.grpOptLayout1.Controls.Add(Me.chkGesamtDat)
        Me.grpOptLayout1.Controls.Add(Me.chkDelAmp)
        Me.grpOptLayout1.Controls.Add(Me.chkZuDatEinord)
        Me.grpOptLayout1.Controls.Add(Me.chk1LineBD)
        Me.grpOptLayout1.Controls.Add(Me.chkComfTitLink)
        Me.grpOptLayout1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptLayout1.Location = New System.Drawing.Point(8, 8)
        Me.grpOptLayout1.Name = "grpOptLayout1"
        Me.grpOptLayout1.Size = New System.Drawing.Size(510, 168)
        Me.grpOptLayout1.TabIndex = 2
        Me.grpOptLayout1.TabStop = False
        Me.grpOptLayout1.Text = "Berichtsaufbau generell"
        '
        'chkFileSize
        '
        Me.chkFileSize.AutoSize = True
        Me.chkFileSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFileSize.Location = New System.Drawing.Point(263, 33)
        Me.chkFileSize.Name = "chkFileSize"
        Me.chkFileSize.Size = New System.Drawing.Size(138, 17)
        Me.chkFileSize.TabIndex = 78
        Me.chkFileSize.Text = "Dateigröße in Verz-Liste"
        '
        'pnlLzHei
        '
        Me.pnlLzHei.Controls.Add(Me.nudLzHei)
        Me.pnlLzHei.Controls.Add(Me.lblLzHei1)
        Me.pnlLzHei.Controls.Add(Me.lblLzHei2)
        Me.pnlLzHei.Location = New System.Drawing.Point(248, 13)
        Me.pnlLzHei.Name = "pnlLzHei"
        Me.pnlLzHei.Size = New System.Drawing.Size(163, 20)
        Me.pnlLzHei.TabIndex = 96
        '
        'nudLzHei
        '
        Me.nudLzHei.Location = New System.Drawing.Point(107, 0)
        Me.nudLzHei.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudLzHei.Name = "nudLzHei"
        Me.nudLzHei.Size = New System.Drawing.Size(28, 20)
        Me.nudLzHei.TabIndex = 95
        Me.nudLzHei.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudLzHei.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblLzHei1
        '
        Me.lblLzHei1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLzHei1.Location = New System.Drawing.Point(2, 2)
        Me.lblLzHei1.Name = "lblLzHei1"
        Me.lblLzHei1.Size = New System.Drawing.Size(106, 13)
        Me.lblLzHei1.TabIndex = 94
        Me.lblLzHei1.Text = "Höhe Leerzeilen ..."
        Me.lblLzHei1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLzHei2
        '
        Me.lblLzHei2.AutoSize = True
        Me.lblLzHei2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLzHei2.Location = New System.Drawing.Point(137, 2)
        Me.lblLzHei2.Name = "lblLzHei2"
        Me.lblLzHei2.Size = New System.Drawing.Size(16, 13)
        Me.lblLzHei2.TabIndex = 94
        Me.lblLzHei2.Text = "pt"
        '
        'chkLz3Cmt
        '
        Me.chkLz3Cmt.AutoSize = True
        Me.chkLz3Cmt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLz3Cmt.Location = New System.Drawing.Point(263, 90)
        Me.chkLz3Cmt.Name = "chkLz3Cmt"
        Me.chkLz3Cmt.Size = New System.Drawing.Size(199, 17)
        Me.chkLz3Cmt.TabIndex = 93
        Me.chkLz3Cmt.Text = "Leerzeile vor ""Ehegatten/Partner ..."""
        Me.chkLz3Cmt.UseVisualStyleBackColor = True
        '
        'txtRepAmp
        '
        Me.txtRepAmp.Enabled = False
        Me.txtRepAmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepAmp.Location = New System.Drawing.Point(422, 88)
        Me.txtRepAmp.MaxLength = 1
        Me.txtRepAmp.Name = "txtRepAmp"
        Me.txtRepAmp.Size = New System.Drawing.Size(16, 20)
        Me.txtRepAmp.TabIndex = 91
        Me.txtRepAmp.Text = ")"
        '
        'lblRepAmp1
        '
        Me.lblRepAmp1.AutoSize = True
        Me.lblRepAmp1.Enabled = False
        Me.lblRepAmp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRepAmp1.Location = New System.Drawing.Point(440, 92)
        Me.lblRepAmp1.Name = "lblRepAmp1"
        Me.lblRepAmp1.Size = New System.Drawing.Size(51, 13)
        Me.lblRepAmp1.TabIndex = 92
        Me.lblRepAmp1.Text = "Abschluß"
        '
        'lblRepAmp
        '
        Me.lblRepAmp.Enabled = False
        Me.lblRepAmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRepAmp.Location = New System.Drawing.Point(142, 91)
        Me.lblRepAmp.Name = "lblRepAmp"
        Me.lblRepAmp.Size = New System.Drawing.Size(94, 13)
        Me.lblRepAmp.TabIndex = 90
        Me.lblRepAmp.Text = "ersetze ""&&"" durch:"
        Me.lblRepAmp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkRepAmpRom
        '
        Me.chkRepAmpRom.AutoSize = True
        Me.chkRepAmpRom.Enabled = False
        Me.chkRepAmpRom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRepAmpRom.Location = New System.Drawing.Point(332, 90)
        Me.chkRepAmpRom.Name = "chkRepAmpRom"
        Me.chkRepAmpRom.Size = New System.Drawing.Size(85, 17)
        Me.chkRepAmpRom.TabIndex = 88
        Me.chkRepAmpRom.Text = "römische Nr."
        '
        'chkRepAmpArab
        '
        Me.chkRepAmpArab.AutoSize = True
        Me.chkRepAmpArab.Enabled = False
        Me.chkRepAmpArab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRepAmpArab.Location = New System.Drawing.Point(237, 90)
        Me.chkRepAmpArab.Name = "chkRepAmpArab"
        Me.chkRepAmpArab.Size = New System.Drawing.Size(89, 17)
        Me.chkRepAmpArab.TabIndex = 87
        Me.chkRepAmpArab.Text = "arabische Nr."
        '
        'chkAddNrKind
        '
        Me.chkAddNrKind.AutoSize = True
        Me.chkAddNrKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddNrKind.Location = New System.Drawing.Point(263, 126)
        Me.chkAddNrKind.Name = "chkAddNrKind"
        Me.chkAddNrKind.Size = New System.Drawing.Size(145, 17)
        Me.chkAddNrKind.TabIndex = 86
        Me.chkAddNrKind.Text = "Nummerierung der Kinder"
        '
        'chkSupNr1Partner
        '
        Me.chkSupNr1Partner.AutoSize = True
        Me.chkSupNr1Partner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSupNr1Partner.Location = New System.Drawing.Point(12, 144)
        Me.chkSupNr1Partner.Name = "chkSupNr1Partner"
        Me.chkSupNr1Partner.Size = New System.Drawing.Size(150, 17)
        Me.chkSupNr1Partner.TabIndex = 85
        Me.chkSupNr1Partner.Text = "Ohne Nr. bei nur 1 Partner"
        '
        'chkTypMarrFront
        '
        Me.chkTypMarrFront.AutoSize = True
        Me.chkTypMarrFront.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTypMarrFront.Location = New System.Drawing.Point(263, 108)
        Me.chkTypMarrFront.Name = "chkTypMarrFront"
        Me.chkTypMarrFront.Size = New System.Drawing.Size(223, 17)
        Me.chkTypMarrFront.TabIndex = 84
        Me.chkTypMarrFront.Text = "Typ bei mehrfachen oo Eintrag an Anfang"
        '
        'chkAddGap
        '
        Me.chkAddGap.AutoSize = True
        Me.chkAddGap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddGap.Location = New System.Drawing.Point(263, 126)
        Me.chkAddGap.Name = "chkAddGap"
        Me.chkAddGap.Size = New System.Drawing.Size(200, 17)
        Me.chkAddGap.TabIndex = 82
        Me.chkAddGap.Text = "Abstand größer zw. Kinder + Familien"
        '
        'chkDelPartUnkn
        '
        Me.chkDelPartUnkn.AutoSize = True
        Me.chkDelPartUnkn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelPartUnkn.Location = New System.Drawing.Point(12, 108)
        Me.chkDelPartUnkn.Name = "chkDelPartUnkn"
        Me.chkDelPartUnkn.Size = New System.Drawing.Size(181, 17)
        Me.chkDelPartUnkn.TabIndex = 80
        Me.chkDelPartUnkn.Text = """&& Partner unbekannt"" entfernen"
        '
        'chkPrtCol
        '
        Me.chkPrtCol.AutoSize = True
        Me.chkPrtCol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrtCol.Location = New System.Drawing.Point(12, 126)
        Me.chkPrtCol.Name = "chkPrtCol"
        Me.chkPrtCol.Size = New System.Drawing.Size(93, 17)
        Me.chkPrtCol.TabIndex = 8
        Me.chkPrtCol.Text = "Drucker farbig"
        '
        'chkNamLz
        '
        Me.chkNamLz.AutoSize = True
        Me.chkNamLz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNamLz.Location = New System.Drawing.Point(263, 72)
        Me.chkNamLz.Name = "chkNamLz"
        Me.chkNamLz.Size = New System.Drawing.Size(164, 17)
        Me.chkNamLz.TabIndex = 5
        Me.chkNamLz.Text = "Benennung zus. Leerzeichen"
        '
        'chkSupTitLink
        '
        Me.chkSupTitLink.AutoSize = True
        Me.chkSupTitLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSupTitLink.Location = New System.Drawing.Point(30, 33)
        Me.chkSupTitLink.Name = "chkSupTitLink"
        Me.chkSupTitLink.Size = New System.Drawing.Size(131, 17)
        Me.chkSupTitLink.TabIndex = 6
        Me.chkSupTitLink.Text = "Unterdrücke Titel-Link"
        '
        'chkNaviNmbr
        '
        Me.chkNaviNmbr.AutoSize = True
        Me.chkNaviNmbr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNaviNmbr.Location = New System.Drawing.Point(12, 72)
        Me.chkNaviNmbr.Name = "chkNaviNmbr"
        Me.chkNaviNmbr.Size = New System.Drawing.Size(144, 17)
        Me.chkNaviNmbr.TabIndex = 6
        Me.chkNaviNmbr.Text = "Sprungadresse in Zahlen"
        '
        'chkTrennLinie
        '
        Me.chkTrennLinie.AutoSize = True
        Me.chkTrennLinie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTrennLinie.Location = New System.Drawing.Point(263, 50)
        Me.chkTrennLinie.Name = "chkTrennLinie"
        Me.chkTrennLinie.Size = New System.Drawing.Size(148, 17)
        Me.chkTrennLinie.TabIndex = 7
        Me.chkTrennLinie.Text = "Trennlinie Namenwechsel"
        '
        'chkGesamtDat
        '
        Me.chkGesamtDat.AutoSize = True
        Me.chkGesamtDat.Checked = True
        Me.chkGesamtDat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGesamtDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGesamtDat.Location = New System.Drawing.Point(12, 16)
        Me.chkGesamtDat.Name = "chkGesamtDat"
        Me.chkGesamtDat.Size = New System.Drawing.Size(85, 17)
        Me.chkGesamtDat.TabIndex = 3
        Me.chkGesamtDat.Text = "Gesamtdatei"
        '
        'chkDelAmp
        '
        Me.chkDelAmp.AutoSize = True
        Me.chkDelAmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelAmp.Location = New System.Drawing.Point(12, 90)
        Me.chkDelAmp.Name = "chkDelAmp"
        Me.chkDelAmp.Size = New System.Drawing.Size(132, 17)
        Me.chkDelAmp.TabIndex = 9
        Me.chkDelAmp.Text = """&&"" Zeichen entfernen"
        '
        'chkZuDatEinord
        '
        Me.chkZuDatEinord.AutoSize = True
        Me.chkZuDatEinord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkZuDatEinord.Location = New System.Drawing.Point(263, 90)
        Me.chkZuDatEinord.Name = "chkZuDatEinord"
        Me.chkZuDatEinord.Size = New System.Drawing.Size(167, 17)
        Me.chkZuDatEinord.TabIndex = 72
        Me.chkZuDatEinord.Text = "Zusatzdaten oo o|o einordnen"
        '
        'chk1LineBD
        '
        Me.chk1LineBD.AutoSize = True
        Me.chk1LineBD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1LineBD.Location = New System.Drawing.Point(12, 90)
        Me.chk1LineBD.Name = "chk1LineBD"
        Me.chk1LineBD.Size = New System.Drawing.Size(166, 17)
        Me.chk1LineBD.TabIndex = 83
        Me.chk1LineBD.Text = "Geburt + Tod mögl.  in 1 Zeile"
        '
        'chkComfTitLink
        '
        Me.chkComfTitLink.AutoSize = True
        Me.chkComfTitLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkComfTitLink.Location = New System.Drawing.Point(30, 50)
        Me.chkComfTitLink.Name = "chkComfTitLink"
        Me.chkComfTitLink.Size = New System.Drawing.Size(199, 17)
        Me.chkComfTitLink.TabIndex = 89
        Me.chkComfTitLink.Text = "Titel-Link zu ""Komfort alle Personen"""
        '
        'grpLayoutNote
        '
        Me.grpLayoutNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpLayoutNote.Controls.Add(Me.chkQtxtRestZei)
        Me.grpLayoutNote.Controls.Add(Me.chkMultSouTxt)
        Me.grpLayoutNote.Controls.Add(Me.chkNtxtRestZei)
        Me.grpLayoutNote.Controls.Add(Me.lblMultSou)
        Me.grpLayoutNote.Controls.Add(Me.chkMultSouDes)
        Me.grpLayoutNote.Controls.Add(Me.txtCrErs)
        Me.grpLayoutNote.Controls.Add(Me.chkSourIta)
        Me.grpLayoutNote.Controls.Add(Me.chkZeilenschaltung)
        Me.grpLayoutNote.Controls.Add(Me.chkNam3)
        Me.grpLayoutNote.Controls.Add(Me.chkQdesRestZei)
        Me.grpLayoutNote.Controls.Add(Me.lblRestZei)
        Me.grpLayoutNote.Controls.Add(Me.chkNoteIta)
        Me.grpLayoutNote.Controls.Add(Me.lblAusIta)
        Me.grpLayoutNote.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLayoutNote.Location = New System.Drawing.Point(8, 179)
        Me.grpLayoutNote.Name = "grpLayoutNote"
        Me.grpLayoutNote.Size = New System.Drawing.Size(320, 132)
        Me.grpLayoutNote.TabIndex = 3
        Me.grpLayoutNote.TabStop = False
        Me.grpLayoutNote.Text = "Notizen- und Quellenoptionen"
        '
        'chkQtxtRestZei
        '
        Me.chkQtxtRestZei.AutoSize = True
        Me.chkQtxtRestZei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQtxtRestZei.Location = New System.Drawing.Point(226, 86)
        Me.chkQtxtRestZei.Name = "chkQtxtRestZei"
        Me.chkQtxtRestZei.Size = New System.Drawing.Size(85, 17)
        Me.chkQtxtRestZei.TabIndex = 81
        Me.chkQtxtRestZei.Text = "Quellentexte"
        Me.chkQtxtRestZei.UseVisualStyleBackColor = True
        '
        'chkMultSouTxt
        '
        Me.chkMultSouTxt.AutoSize = True
        Me.chkMultSouTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultSouTxt.Location = New System.Drawing.Point(258, 106)
        Me.chkMultSouTxt.Name = "chkMultSouTxt"
        Me.chkMultSouTxt.Size = New System.Drawing.Size(53, 17)
        Me.chkMultSouTxt.TabIndex = 82
        Me.chkMultSouTxt.Text = "Texte"
        Me.chkMultSouTxt.UseVisualStyleBackColor = True
        '
        'chkNtxtRestZei
        '
        Me.chkNtxtRestZei.AutoSize = True
        Me.chkNtxtRestZei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNtxtRestZei.Location = New System.Drawing.Point(19, 86)
        Me.chkNtxtRestZei.Name = "chkNtxtRestZei"
        Me.chkNtxtRestZei.Size = New System.Drawing.Size(62, 17)
        Me.chkNtxtRestZei.TabIndex = 81
        Me.chkNtxtRestZei.Text = "Notizen"
        Me.chkNtxtRestZei.UseVisualStyleBackColor = True
        '
        'lblMultSou
        '
        Me.lblMultSou.AutoSize = True
        Me.lblMultSou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMultSou.Location = New System.Drawing.Point(9, 106)
        Me.lblMultSou.Name = "lblMultSou"
        Me.lblMultSou.Size = New System.Drawing.Size(148, 13)
        Me.lblMultSou.TabIndex = 29
        Me.lblMultSou.Text = "Zeilenschaltung für Quellen ..."
        '
        'chkMultSouDes
        '
        Me.chkMultSouDes.AutoSize = True
        Me.chkMultSouDes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultSouDes.Location = New System.Drawing.Point(158, 106)
        Me.chkMultSouDes.Name = "chkMultSouDes"
        Me.chkMultSouDes.Size = New System.Drawing.Size(91, 17)
        Me.chkMultSouDes.TabIndex = 30
        Me.chkMultSouDes.Text = "Beschreibung"
        Me.chkMultSouDes.UseVisualStyleBackColor = True
        '
        'txtCrErs
        '
        Me.txtCrErs.Enabled = False
        Me.txtCrErs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCrErs.Location = New System.Drawing.Point(235, 13)
        Me.txtCrErs.Name = "txtCrErs"
        Me.txtCrErs.Size = New System.Drawing.Size(18, 20)
        Me.txtCrErs.TabIndex = 1
        Me.txtCrErs.Text = ", "
        '
        'chkSourIta
        '
        Me.chkSourIta.AutoSize = True
        Me.chkSourIta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSourIta.Location = New System.Drawing.Point(193, 52)
        Me.chkSourIta.Name = "chkSourIta"
        Me.chkSourIta.Size = New System.Drawing.Size(62, 17)
        Me.chkSourIta.TabIndex = 80
        Me.chkSourIta.Text = "Quellen"
        '
        'chkZeilenschaltung
        '
        Me.chkZeilenschaltung.AutoSize = True
        Me.chkZeilenschaltung.Enabled = False
        Me.chkZeilenschaltung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkZeilenschaltung.Location = New System.Drawing.Point(12, 16)
        Me.chkZeilenschaltung.Name = "chkZeilenschaltung"
        Me.chkZeilenschaltung.Size = New System.Drawing.Size(224, 17)
        Me.chkZeilenschaltung.TabIndex = 0
        Me.chkZeilenschaltung.Text = "Zeilenschaltung in Notizen ersetzen durch"
        '
        'chkNam3
        '
        Me.chkNam3.AutoSize = True
        Me.chkNam3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNam3.Location = New System.Drawing.Point(12, 34)
        Me.chkNam3.Name = "chkNam3"
        Me.chkNam3.Size = New System.Drawing.Size(184, 17)
        Me.chkNam3.TabIndex = 79
        Me.chkNam3.Text = "Notizen Stufe-3 ohne Benennung"
        '
        'chkQdesRestZei
        '
        Me.chkQdesRestZei.AutoSize = True
        Me.chkQdesRestZei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQdesRestZei.Location = New System.Drawing.Point(91, 86)
        Me.chkQdesRestZei.Name = "chkQdesRestZei"
        Me.chkQdesRestZei.Size = New System.Drawing.Size(126, 17)
        Me.chkQdesRestZei.TabIndex = 30
        Me.chkQdesRestZei.Text = "Quellenbeschreibung"
        Me.chkQdesRestZei.UseVisualStyleBackColor = True
        '
        'lblRestZei
        '
        Me.lblRestZei.AutoSize = True
        Me.lblRestZei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRestZei.Location = New System.Drawing.Point(9, 71)
        Me.lblRestZei.Name = "lblRestZei"
        Me.lblRestZei.Size = New System.Drawing.Size(174, 13)
        Me.lblRestZei.TabIndex = 29
        Me.lblRestZei.Text = "Zeichen ""<"" + "">"" restaurieren in ..."
        '
        'chkNoteIta
        '
        Me.chkNoteIta.AutoSize = True
        Me.chkNoteIta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteIta.Location = New System.Drawing.Point(122, 52)
        Me.chkNoteIta.Name = "chkNoteIta"
        Me.chkNoteIta.Size = New System.Drawing.Size(62, 17)
        Me.chkNoteIta.TabIndex = 2
        Me.chkNoteIta.Text = "Notizen"
        '
        'lblAusIta
        '
        Me.lblAusIta.AutoSize = True
        Me.lblAusIta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAusIta.Location = New System.Drawing.Point(9, 53)
        Me.lblAusIta.Name = "lblAusIta"
        Me.lblAusIta.Size = New System.Drawing.Size(107, 13)
        Me.lblAusIta.TabIndex = 29
        Me.lblAusIta.Text = "Ausgabe kursiv für ..."
        '
        'tabLayout2
        '
        Me.tabLayout2.BackColor = System.Drawing.SystemColors.Control
        Me.tabLayout2.Controls.Add(Me.grpAgeTrim)
        Me.tabLayout2.Controls.Add(Me.grpSonstOptExid)
        Me.tabLayout2.Controls.Add(Me.grpSonstOptDB)
        Me.tabLayout2.Controls.Add(Me.grpOccuIn)
        Me.tabLayout2.Controls.Add(Me.grpSonstOptAltName)
        Me.tabLayout2.Controls.Add(Me.grpSonstOptRuf)
        Me.tabLayout2.Location = New System.Drawing.Point(4, 22)
        Me.tabLayout2.Name = "tabLayout2"
        Me.tabLayout2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLayout2.Size = New System.Drawing.Size(526, 317)
        Me.tabLayout2.TabIndex = 1
        Me.tabLayout2.Text = " Aufbau (2) "
        '
        'grpAgeTrim
        '
        Me.grpAgeTrim.Controls.Add(Me.lblAgeTrim)
        Me.grpAgeTrim.Controls.Add(Me.chkAgeYonly)
        Me.grpAgeTrim.Controls.Add(Me.chkAgeTrim)
        Me.grpAgeTrim.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAgeTrim.Location = New System.Drawing.Point(8, 146)
        Me.grpAgeTrim.Name = "grpAgeTrim"
        Me.grpAgeTrim.Size = New System.Drawing.Size(280, 79)
        Me.grpAgeTrim.TabIndex = 96
        Me.grpAgeTrim.TabStop = False
        Me.grpAgeTrim.Text = "Darstellung AGE Texte"
        '
        'lblAgeTrim
        '
        Me.lblAgeTrim.AutoSize = True
        Me.lblAgeTrim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAgeTrim.Location = New System.Drawing.Point(9, 56)
        Me.lblAgeTrim.Name = "lblAgeTrim"
        Me.lblAgeTrim.Size = New System.Drawing.Size(254, 13)
        Me.lblAgeTrim.TabIndex = 1
        Me.lblAgeTrim.Text = "Änderung von ""y m d w"" erfolgt über die Benennung"
        '
        'chkAgeYonly
        '
        Me.chkAgeYonly.AutoSize = True
        Me.chkAgeYonly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAgeYonly.Location = New System.Drawing.Point(12, 34)
        Me.chkAgeYonly.Name = "chkAgeYonly"
        Me.chkAgeYonly.Size = New System.Drawing.Size(103, 17)
        Me.chkAgeYonly.TabIndex = 0
        Me.chkAgeYonly.Text = "Ausgae nur Jahr"
        Me.chkAgeYonly.UseVisualStyleBackColor = True
        '
        'chkAgeTrim
        '
        Me.chkAgeTrim.AutoSize = True
        Me.chkAgeTrim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAgeTrim.Location = New System.Drawing.Point(12, 16)
        Me.chkAgeTrim.Name = "chkAgeTrim"
        Me.chkAgeTrim.Size = New System.Drawing.Size(260, 17)
        Me.chkAgeTrim.TabIndex = 0
        Me.chkAgeTrim.Text = "entferne führende ""0"" von Altersangaben y m d w"
        Me.chkAgeTrim.UseVisualStyleBackColor = True
        '
        'grpSonstOptExid
        '
        Me.grpSonstOptExid.Controls.Add(Me.chkExidLink)
        Me.grpSonstOptExid.Controls.Add(Me.rdbExidLink)
        Me.grpSonstOptExid.Controls.Add(Me.rdbExidText)
        Me.grpSonstOptExid.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSonstOptExid.Location = New System.Drawing.Point(298, 164)
        Me.grpSonstOptExid.Name = "grpSonstOptExid"
        Me.grpSonstOptExid.Size = New System.Drawing.Size(220, 82)
        Me.grpSonstOptExid.TabIndex = 94
        Me.grpSonstOptExid.TabStop = False
        Me.grpSonstOptExid.Text = "Darstellung Externe Id"
        '
        'chkExidLink
        '
        Me.chkExidLink.AutoSize = True
        Me.chkExidLink.Enabled = False
        Me.chkExidLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExidLink.Location = New System.Drawing.Point(12, 55)
        Me.chkExidLink.Name = "chkExidLink"
        Me.chkExidLink.Size = New System.Drawing.Size(180, 17)
        Me.chkExidLink.TabIndex = 2
        Me.chkExidLink.Text = "Link in separatem Fenster öffnen"
        Me.chkExidLink.UseVisualStyleBackColor = True
        '
        'rdbExidLink
        '
        Me.rdbExidLink.AutoSize = True
        Me.rdbExidLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbExidLink.Location = New System.Drawing.Point(12, 34)
        Me.rdbExidLink.Name = "rdbExidLink"
        Me.rdbExidLink.Size = New System.Drawing.Size(128, 17)
        Me.rdbExidLink.TabIndex = 1
        Me.rdbExidLink.Text = "als Link - TYPE/EXID"
        Me.rdbExidLink.UseVisualStyleBackColor = True
        '
        'rdbExidText
        '
        Me.rdbExidText.AutoSize = True
        Me.rdbExidText.Checked = True
        Me.rdbExidText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbExidText.Location = New System.Drawing.Point(12, 16)
        Me.rdbExidText.Name = "rdbExidText"
        Me.rdbExidText.Size = New System.Drawing.Size(159, 17)
        Me.rdbExidText.TabIndex = 1
        Me.rdbExidText.TabStop = True
        Me.rdbExidText.Text = "als reiner Text - TYPE: EXID"
        Me.rdbExidText.UseVisualStyleBackColor = True
        '
        'grpSonstOptDB
        '
        Me.grpSonstOptDB.Controls.Add(Me.chkDelFamId)
        Me.grpSonstOptDB.Controls.Add(Me.chkDelI)
        Me.grpSonstOptDB.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSonstOptDB.Location = New System.Drawing.Point(8, 100)
        Me.grpSonstOptDB.Name = "grpSonstOptDB"
        Me.grpSonstOptDB.Size = New System.Drawing.Size(280, 42)
        Me.grpSonstOptDB.TabIndex = 93
        Me.grpSonstOptDB.TabStop = False
        Me.grpSonstOptDB.Text = "Darstellung DB-Id"
        '
        'chkDelFamId
        '
        Me.chkDelFamId.AutoSize = True
        Me.chkDelFamId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelFamId.Location = New System.Drawing.Point(151, 16)
        Me.chkDelFamId.Name = "chkDelFamId"
        Me.chkDelFamId.Size = New System.Drawing.Size(122, 17)
        Me.chkDelFamId.TabIndex = 17
        Me.chkDelFamId.Text = "Unterdrücke FAM Id"
        '
        'chkDelI
        '
        Me.chkDelI.AutoSize = True
        Me.chkDelI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelI.Location = New System.Drawing.Point(12, 16)
        Me.chkDelI.Name = "chkDelI"
        Me.chkDelI.Size = New System.Drawing.Size(103, 17)
        Me.chkDelI.TabIndex = 17
        Me.chkDelI.Text = "INDI Id ohne ""I"""
        '
        'grpOccuIn
        '
        Me.grpOccuIn.Controls.Add(Me.txt1TagsIn)
        Me.grpOccuIn.Controls.Add(Me.chkOccuIn)
        Me.grpOccuIn.Controls.Add(Me.chk1TagsIn)
        Me.grpOccuIn.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOccuIn.Location = New System.Drawing.Point(298, 54)
        Me.grpOccuIn.Name = "grpOccuIn"
        Me.grpOccuIn.Size = New System.Drawing.Size(220, 106)
        Me.grpOccuIn.TabIndex = 91
        Me.grpOccuIn.TabStop = False
        Me.grpOccuIn.Text = "Darstellung Beruf"
        '
        'txt1TagsIn
        '
        Me.txt1TagsIn.Enabled = False
        Me.txt1TagsIn.Location = New System.Drawing.Point(31, 77)
        Me.txt1TagsIn.Name = "txt1TagsIn"
        Me.txt1TagsIn.Size = New System.Drawing.Size(172, 20)
        Me.txt1TagsIn.TabIndex = 93
        '
        'chkOccuIn
        '
        Me.chkOccuIn.AutoSize = True
        Me.chkOccuIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOccuIn.Location = New System.Drawing.Point(12, 16)
        Me.chkOccuIn.Name = "chkOccuIn"
        Me.chkOccuIn.Size = New System.Drawing.Size(144, 17)
        Me.chkOccuIn.TabIndex = 92
        Me.chkOccuIn.Text = "Datum Beruf ""in"" Ort, xxx"
        Me.chkOccuIn.UseVisualStyleBackColor = True
        '
        'chk1TagsIn
        '
        Me.chk1TagsIn.AutoSize = True
        Me.chk1TagsIn.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chk1TagsIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1TagsIn.Location = New System.Drawing.Point(12, 34)
        Me.chk1TagsIn.Name = "chk1TagsIn"
        Me.chk1TagsIn.Size = New System.Drawing.Size(197, 43)
        Me.chk1TagsIn.TabIndex = 92
        Me.chk1TagsIn.Text = "Datum Text ""in"" Ort, xxx" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "für unten eingetragene Stufe-1 Tags" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mehrere durch "";"" g" &
    "etrennt"
        Me.chk1TagsIn.UseVisualStyleBackColor = True
        '
        'grpSonstOptAltName
        '
        Me.grpSonstOptAltName.Controls.Add(Me.pnlAltName)
        Me.grpSonstOptAltName.Controls.Add(Me.chkAltName)
        Me.grpSonstOptAltName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSonstOptAltName.Location = New System.Drawing.Point(8, 54)
        Me.grpSonstOptAltName.Name = "grpSonstOptAltName"
        Me.grpSonstOptAltName.Size = New System.Drawing.Size(280, 42)
        Me.grpSonstOptAltName.TabIndex = 88
        Me.grpSonstOptAltName.TabStop = False
        Me.grpSonstOptAltName.Text = "Darstellung alternative Namen"
        '
        'pnlAltName
        '
        Me.pnlAltName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAltName.Controls.Add(Me.lblAltName)
        Me.pnlAltName.Controls.Add(Me.cmbAltName)
        Me.pnlAltName.Enabled = False
        Me.pnlAltName.Location = New System.Drawing.Point(177, 12)
        Me.pnlAltName.Name = "pnlAltName"
        Me.pnlAltName.Size = New System.Drawing.Size(96, 24)
        Me.pnlAltName.TabIndex = 97
        '
        'lblAltName
        '
        Me.lblAltName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltName.Location = New System.Drawing.Point(2, 5)
        Me.lblAltName.Name = "lblAltName"
        Me.lblAltName.Size = New System.Drawing.Size(58, 13)
        Me.lblAltName.TabIndex = 96
        Me.lblAltName.Text = "Klammern"
        Me.lblAltName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbAltName
        '
        Me.cmbAltName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAltName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAltName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbAltName.Items.AddRange(New Object() {"(", "[", "{", "<"})
        Me.cmbAltName.Location = New System.Drawing.Point(62, 1)
        Me.cmbAltName.Name = "cmbAltName"
        Me.cmbAltName.Size = New System.Drawing.Size(31, 21)
        Me.cmbAltName.TabIndex = 95
        '
        'chkAltName
        '
        Me.chkAltName.AutoSize = True
        Me.chkAltName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAltName.Location = New System.Drawing.Point(12, 16)
        Me.chkAltName.Name = "chkAltName"
        Me.chkAltName.Size = New System.Drawing.Size(156, 17)
        Me.chkAltName.TabIndex = 17
        Me.chkAltName.Text = "beim Namen eingeklammert"
        '
        'grpSonstOptRuf
        '
        Me.grpSonstOptRuf.Controls.Add(Me.cmbRufNam)
        Me.grpSonstOptRuf.Controls.Add(Me.chkRufSep)
        Me.grpSonstOptRuf.Controls.Add(Me.chkRufNam)
        Me.grpSonstOptRuf.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSonstOptRuf.Location = New System.Drawing.Point(8, 8)
        Me.grpSonstOptRuf.Name = "grpSonstOptRuf"
        Me.grpSonstOptRuf.Size = New System.Drawing.Size(510, 42)
        Me.grpSonstOptRuf.TabIndex = 75
        Me.grpSonstOptRuf.TabStop = False
        Me.grpSonstOptRuf.Text = "Darstellung Rufname"
        '
        'cmbRufNam
        '
        Me.cmbRufNam.DisplayMember = "0"
        Me.cmbRufNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRufNam.Enabled = False
        Me.cmbRufNam.Items.AddRange(New Object() {"", "fett", "unterstrichen", "schräg"})
        Me.cmbRufNam.Location = New System.Drawing.Point(220, 13)
        Me.cmbRufNam.MaxDropDownItems = 9
        Me.cmbRufNam.Name = "cmbRufNam"
        Me.cmbRufNam.Size = New System.Drawing.Size(86, 21)
        Me.cmbRufNam.TabIndex = 87
        '
        'chkRufSep
        '
        Me.chkRufSep.AutoSize = True
        Me.chkRufSep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRufSep.Location = New System.Drawing.Point(350, 16)
        Me.chkRufSep.Name = "chkRufSep"
        Me.chkRufSep.Size = New System.Drawing.Size(121, 17)
        Me.chkRufSep.TabIndex = 16
        Me.chkRufSep.Text = "separates Datenfeld"
        '
        'chkRufNam
        '
        Me.chkRufNam.AutoSize = True
        Me.chkRufNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRufNam.Location = New System.Drawing.Point(12, 16)
        Me.chkRufNam.Name = "chkRufNam"
        Me.chkRufNam.Size = New System.Drawing.Size(198, 17)
        Me.chkRufNam.TabIndex = 17
        Me.chkRufNam.Text = "Kennzeichnung als Teil des Namens"
        '
        'tabLayout3
        '
        Me.tabLayout3.BackColor = System.Drawing.SystemColors.Control
        Me.tabLayout3.Controls.Add(Me.grpCont2)
        Me.tabLayout3.Controls.Add(Me.grpNewLine)
        Me.tabLayout3.Controls.Add(Me.grpMarkZ)
        Me.tabLayout3.Controls.Add(Me.grpTrennZ)
        Me.tabLayout3.Location = New System.Drawing.Point(4, 22)
        Me.tabLayout3.Name = "tabLayout3"
        Me.tabLayout3.Size = New System.Drawing.Size(526, 317)
        Me.tabLayout3.TabIndex = 2
        Me.tabLayout3.Text = " Aufbau (3) "
        '
        'grpCont2
        '
        Me.grpCont2.Controls.Add(Me.chkCont2)
        Me.grpCont2.Controls.Add(Me.txtCont2)
        Me.grpCont2.Controls.Add(Me.lblCont2)
        Me.grpCont2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpCont2.Location = New System.Drawing.Point(285, 174)
        Me.grpCont2.Name = "grpCont2"
        Me.grpCont2.Size = New System.Drawing.Size(233, 60)
        Me.grpCont2.TabIndex = 93
        Me.grpCont2.TabStop = False
        Me.grpCont2.Text = "Zeilenschaltung für ""2 CONT xxx"""
        '
        'chkCont2
        '
        Me.chkCont2.AutoSize = True
        Me.chkCont2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCont2.Location = New System.Drawing.Point(10, 15)
        Me.chkCont2.Name = "chkCont2"
        Me.chkCont2.Size = New System.Drawing.Size(219, 17)
        Me.chkCont2.TabIndex = 90
        Me.chkCont2.Text = "Zeilenschaltung in Stufe-1 Tags ersetzen"
        '
        'txtCont2
        '
        Me.txtCont2.Enabled = False
        Me.txtCont2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCont2.Location = New System.Drawing.Point(121, 32)
        Me.txtCont2.Name = "txtCont2"
        Me.txtCont2.Size = New System.Drawing.Size(18, 20)
        Me.txtCont2.TabIndex = 92
        Me.txtCont2.Text = ", "
        '
        'lblCont2
        '
        Me.lblCont2.Enabled = False
        Me.lblCont2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCont2.Location = New System.Drawing.Point(10, 34)
        Me.lblCont2.Name = "lblCont2"
        Me.lblCont2.Size = New System.Drawing.Size(110, 16)
        Me.lblCont2.TabIndex = 91
        Me.lblCont2.Text = "Ersatzzeichen:"
        Me.lblCont2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpNewLine
        '
        Me.grpNewLine.Controls.Add(Me.chkNewLineMuE)
        Me.grpNewLine.Controls.Add(Me.chkNewLineMuD)
        Me.grpNewLine.Controls.Add(Me.chkNewLineP)
        Me.grpNewLine.Controls.Add(Me.chkNewLineMed)
        Me.grpNewLine.Controls.Add(Me.chkNewLineCDB)
        Me.grpNewLine.Controls.Add(Me.chkNewLineB)
        Me.grpNewLine.Controls.Add(Me.chkNewLineDf)
        Me.grpNewLine.Controls.Add(Me.chkNewLineE)
        Me.grpNewLine.Controls.Add(Me.chkNewLineK)
        Me.grpNewLine.Controls.Add(Me.chkNewLineN)
        Me.grpNewLine.Controls.Add(Me.chkNewLineO)
        Me.grpNewLine.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNewLine.Location = New System.Drawing.Point(8, 8)
        Me.grpNewLine.Name = "grpNewLine"
        Me.grpNewLine.Size = New System.Drawing.Size(510, 92)
        Me.grpNewLine.TabIndex = 76
        Me.grpNewLine.TabStop = False
        Me.grpNewLine.Text = "In neuer Zeile beginnen ..."
        '
        'chkNewLineMuE
        '
        Me.chkNewLineMuE.AutoSize = True
        Me.chkNewLineMuE.Enabled = False
        Me.chkNewLineMuE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineMuE.Location = New System.Drawing.Point(32, 67)
        Me.chkNewLineMuE.Name = "chkNewLineMuE"
        Me.chkNewLineMuE.Size = New System.Drawing.Size(140, 17)
        Me.chkNewLineMuE.TabIndex = 20
        Me.chkNewLineMuE.Text = "auch für Mehrfachdaten"
        '
        'chkNewLineMuD
        '
        Me.chkNewLineMuD.AutoSize = True
        Me.chkNewLineMuD.Enabled = False
        Me.chkNewLineMuD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineMuD.Location = New System.Drawing.Point(32, 33)
        Me.chkNewLineMuD.Name = "chkNewLineMuD"
        Me.chkNewLineMuD.Size = New System.Drawing.Size(140, 17)
        Me.chkNewLineMuD.TabIndex = 19
        Me.chkNewLineMuD.Text = "auch für Mehrfachdaten"
        '
        'chkNewLineP
        '
        Me.chkNewLineP.AutoSize = True
        Me.chkNewLineP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineP.Location = New System.Drawing.Point(358, 50)
        Me.chkNewLineP.Name = "chkNewLineP"
        Me.chkNewLineP.Size = New System.Drawing.Size(138, 17)
        Me.chkNewLineP.TabIndex = 18
        Me.chkNewLineP.Text = "weitere Partnerschaften"
        '
        'chkNewLineMed
        '
        Me.chkNewLineMed.AutoSize = True
        Me.chkNewLineMed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineMed.Location = New System.Drawing.Point(198, 67)
        Me.chkNewLineMed.Name = "chkNewLineMed"
        Me.chkNewLineMed.Size = New System.Drawing.Size(104, 17)
        Me.chkNewLineMed.TabIndex = 17
        Me.chkNewLineMed.Text = "verlinkte Medien"
        '
        'chkNewLineCDB
        '
        Me.chkNewLineCDB.AutoSize = True
        Me.chkNewLineCDB.Enabled = False
        Me.chkNewLineCDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineCDB.Location = New System.Drawing.Point(198, 50)
        Me.chkNewLineCDB.Name = "chkNewLineCDB"
        Me.chkNewLineCDB.Size = New System.Drawing.Size(136, 17)
        Me.chkNewLineCDB.TabIndex = 17
        Me.chkNewLineCDB.Text = "Taufe, Tod, Bestattung"
        '
        'chkNewLineB
        '
        Me.chkNewLineB.AutoSize = True
        Me.chkNewLineB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineB.Location = New System.Drawing.Point(198, 33)
        Me.chkNewLineB.Name = "chkNewLineB"
        Me.chkNewLineB.Size = New System.Drawing.Size(90, 17)
        Me.chkNewLineB.TabIndex = 13
        Me.chkNewLineB.Text = "Geburtsdaten"
        '
        'chkNewLineDf
        '
        Me.chkNewLineDf.AutoSize = True
        Me.chkNewLineDf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineDf.Location = New System.Drawing.Point(12, 16)
        Me.chkNewLineDf.Name = "chkNewLineDf"
        Me.chkNewLineDf.Size = New System.Drawing.Size(81, 17)
        Me.chkNewLineDf.TabIndex = 11
        Me.chkNewLineDf.Text = "Datenfelder"
        '
        'chkNewLineE
        '
        Me.chkNewLineE.AutoSize = True
        Me.chkNewLineE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineE.Location = New System.Drawing.Point(12, 50)
        Me.chkNewLineE.Name = "chkNewLineE"
        Me.chkNewLineE.Size = New System.Drawing.Size(102, 17)
        Me.chkNewLineE.TabIndex = 12
        Me.chkNewLineE.Text = "Ereignis Std Grp"
        '
        'chkNewLineK
        '
        Me.chkNewLineK.AutoSize = True
        Me.chkNewLineK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineK.Location = New System.Drawing.Point(358, 16)
        Me.chkNewLineK.Name = "chkNewLineK"
        Me.chkNewLineK.Size = New System.Drawing.Size(79, 17)
        Me.chkNewLineK.TabIndex = 14
        Me.chkNewLineK.Text = "Kommentar"
        '
        'chkNewLineN
        '
        Me.chkNewLineN.AutoSize = True
        Me.chkNewLineN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineN.Location = New System.Drawing.Point(198, 16)
        Me.chkNewLineN.Name = "chkNewLineN"
        Me.chkNewLineN.Size = New System.Drawing.Size(81, 17)
        Me.chkNewLineN.TabIndex = 16
        Me.chkNewLineN.Text = "nach Name"
        '
        'chkNewLineO
        '
        Me.chkNewLineO.AutoSize = True
        Me.chkNewLineO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewLineO.Location = New System.Drawing.Point(358, 33)
        Me.chkNewLineO.Name = "chkNewLineO"
        Me.chkNewLineO.Size = New System.Drawing.Size(103, 17)
        Me.chkNewLineO.TabIndex = 15
        Me.chkNewLineO.Text = "Optionale Daten"
        '
        'grpMarkZ
        '
        Me.grpMarkZ.Controls.Add(Me.pnlMarkZ)
        Me.grpMarkZ.Controls.Add(Me.chkMarkZei)
        Me.grpMarkZ.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMarkZ.Location = New System.Drawing.Point(285, 103)
        Me.grpMarkZ.Name = "grpMarkZ"
        Me.grpMarkZ.Size = New System.Drawing.Size(233, 68)
        Me.grpMarkZ.TabIndex = 89
        Me.grpMarkZ.TabStop = False
        Me.grpMarkZ.Text = "Markierzeichen einfügen"
        '
        'pnlMarkZ
        '
        Me.pnlMarkZ.Controls.Add(Me.txtMarkDf)
        Me.pnlMarkZ.Controls.Add(Me.txtMarkEvent)
        Me.pnlMarkZ.Controls.Add(Me.lblMarkDf)
        Me.pnlMarkZ.Controls.Add(Me.lblMarkEvent)
        Me.pnlMarkZ.Enabled = False
        Me.pnlMarkZ.Location = New System.Drawing.Point(51, 15)
        Me.pnlMarkZ.Name = "pnlMarkZ"
        Me.pnlMarkZ.Size = New System.Drawing.Size(156, 46)
        Me.pnlMarkZ.TabIndex = 53
        '
        'txtMarkDf
        '
        Me.txtMarkDf.Location = New System.Drawing.Point(1, 1)
        Me.txtMarkDf.MaxLength = 5
        Me.txtMarkDf.Name = "txtMarkDf"
        Me.txtMarkDf.Size = New System.Drawing.Size(29, 20)
        Me.txtMarkDf.TabIndex = 19
        Me.txtMarkDf.Text = "-- "
        '
        'txtMarkEvent
        '
        Me.txtMarkEvent.Location = New System.Drawing.Point(1, 24)
        Me.txtMarkEvent.MaxLength = 5
        Me.txtMarkEvent.Name = "txtMarkEvent"
        Me.txtMarkEvent.Size = New System.Drawing.Size(29, 20)
        Me.txtMarkEvent.TabIndex = 20
        Me.txtMarkEvent.Text = "--- "
        '
        'lblMarkDf
        '
        Me.lblMarkDf.AutoSize = True
        Me.lblMarkDf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarkDf.Location = New System.Drawing.Point(33, 5)
        Me.lblMarkDf.Name = "lblMarkDf"
        Me.lblMarkDf.Size = New System.Drawing.Size(53, 13)
        Me.lblMarkDf.TabIndex = 52
        Me.lblMarkDf.Text = "Datenfeld"
        '
        'lblMarkEvent
        '
        Me.lblMarkEvent.AutoSize = True
        Me.lblMarkEvent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMarkEvent.Location = New System.Drawing.Point(33, 28)
        Me.lblMarkEvent.Name = "lblMarkEvent"
        Me.lblMarkEvent.Size = New System.Drawing.Size(83, 13)
        Me.lblMarkEvent.TabIndex = 51
        Me.lblMarkEvent.Text = "Ereignis Std Grp"
        '
        'chkMarkZei
        '
        Me.chkMarkZei.AutoSize = True
        Me.chkMarkZei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarkZei.Location = New System.Drawing.Point(12, 16)
        Me.chkMarkZei.Name = "chkMarkZei"
        Me.chkMarkZei.Size = New System.Drawing.Size(38, 17)
        Me.chkMarkZei.TabIndex = 21
        Me.chkMarkZei.Text = "für"
        '
        'grpTrennZ
        '
        Me.grpTrennZ.Controls.Add(Me.pnlTrenSt1)
        Me.grpTrennZ.Controls.Add(Me.pnlTrenStGp)
        Me.grpTrennZ.Controls.Add(Me.chkTrenStdSup)
        Me.grpTrennZ.Controls.Add(Me.pnlTrenMulSour)
        Me.grpTrennZ.Controls.Add(Me.pnlTrenMul)
        Me.grpTrennZ.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpTrennZ.Location = New System.Drawing.Point(8, 103)
        Me.grpTrennZ.Name = "grpTrennZ"
        Me.grpTrennZ.Size = New System.Drawing.Size(268, 131)
        Me.grpTrennZ.TabIndex = 77
        Me.grpTrennZ.TabStop = False
        Me.grpTrennZ.Text = "Trennzeichen vor/nach ..."
        '
        'pnlTrenSt1
        '
        Me.pnlTrenSt1.Controls.Add(Me.txtTrenSt1)
        Me.pnlTrenSt1.Controls.Add(Me.lblTrenSt1)
        Me.pnlTrenSt1.Location = New System.Drawing.Point(11, 37)
        Me.pnlTrenSt1.Name = "pnlTrenSt1"
        Me.pnlTrenSt1.Size = New System.Drawing.Size(256, 22)
        Me.pnlTrenSt1.TabIndex = 79
        '
        'txtTrenSt1
        '
        Me.txtTrenSt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrenSt1.Location = New System.Drawing.Point(1, 1)
        Me.txtTrenSt1.MaxLength = 5
        Me.txtTrenSt1.Name = "txtTrenSt1"
        Me.txtTrenSt1.Size = New System.Drawing.Size(29, 20)
        Me.txtTrenSt1.TabIndex = 18
        Me.txtTrenSt1.Text = " , "
        '
        'lblTrenSt1
        '
        Me.lblTrenSt1.AutoSize = True
        Me.lblTrenSt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrenSt1.Location = New System.Drawing.Point(31, 5)
        Me.lblTrenSt1.Name = "lblTrenSt1"
        Me.lblTrenSt1.Size = New System.Drawing.Size(147, 13)
        Me.lblTrenSt1.TabIndex = 63
        Me.lblTrenSt1.Text = "vor Ereignisse in Std Gruppen"
        '
        'pnlTrenStGp
        '
        Me.pnlTrenStGp.Controls.Add(Me.lblTrenStGp)
        Me.pnlTrenStGp.Controls.Add(Me.txtTrenStGp)
        Me.pnlTrenStGp.Location = New System.Drawing.Point(11, 15)
        Me.pnlTrenStGp.Name = "pnlTrenStGp"
        Me.pnlTrenStGp.Size = New System.Drawing.Size(256, 22)
        Me.pnlTrenStGp.TabIndex = 78
        '
        'lblTrenStGp
        '
        Me.lblTrenStGp.AutoSize = True
        Me.lblTrenStGp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrenStGp.Location = New System.Drawing.Point(31, 5)
        Me.lblTrenStGp.Name = "lblTrenStGp"
        Me.lblTrenStGp.Size = New System.Drawing.Size(115, 13)
        Me.lblTrenStGp.TabIndex = 66
        Me.lblTrenStGp.Text = "vor + nach Std Gruppe"
        '
        'txtTrenStGp
        '
        Me.txtTrenStGp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrenStGp.Location = New System.Drawing.Point(1, 1)
        Me.txtTrenStGp.MaxLength = 5
        Me.txtTrenStGp.Name = "txtTrenStGp"
        Me.txtTrenStGp.Size = New System.Drawing.Size(29, 20)
        Me.txtTrenStGp.TabIndex = 17
        Me.txtTrenStGp.Text = "; "
        '
        'chkTrenStdSup
        '
        Me.chkTrenStdSup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkTrenStdSup.AutoSize = True
        Me.chkTrenStdSup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTrenStdSup.Location = New System.Drawing.Point(12, 108)
        Me.chkTrenStdSup.Name = "chkTrenStdSup"
        Me.chkTrenStdSup.Size = New System.Drawing.Size(235, 17)
        Me.chkTrenStdSup.TabIndex = 77
        Me.chkTrenStdSup.Text = "unterdrücke führende Standard Leerzeichen"
        '
        'pnlTrenMulSour
        '
        Me.pnlTrenMulSour.Controls.Add(Me.txtTrenMulSour)
        Me.pnlTrenMulSour.Controls.Add(Me.lblTrenMulSour)
        Me.pnlTrenMulSour.Location = New System.Drawing.Point(11, 81)
        Me.pnlTrenMulSour.Name = "pnlTrenMulSour"
        Me.pnlTrenMulSour.Size = New System.Drawing.Size(256, 22)
        Me.pnlTrenMulSour.TabIndex = 76
        '
        'txtTrenMulSour
        '
        Me.txtTrenMulSour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrenMulSour.Location = New System.Drawing.Point(1, 1)
        Me.txtTrenMulSour.MaxLength = 20
        Me.txtTrenMulSour.Name = "txtTrenMulSour"
        Me.txtTrenMulSour.Size = New System.Drawing.Size(48, 20)
        Me.txtTrenMulSour.TabIndex = 3
        '
        'lblTrenMulSour
        '
        Me.lblTrenMulSour.AutoSize = True
        Me.lblTrenMulSour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrenMulSour.Location = New System.Drawing.Point(50, 5)
        Me.lblTrenMulSour.Name = "lblTrenMulSour"
        Me.lblTrenMulSour.Size = New System.Drawing.Size(199, 13)
        Me.lblTrenMulSour.TabIndex = 74
        Me.lblTrenMulSour.Text = "zwischen Mehrfacheinträgen bei Quellen"
        '
        'pnlTrenMul
        '
        Me.pnlTrenMul.Controls.Add(Me.txtTrenMul)
        Me.pnlTrenMul.Controls.Add(Me.lblTrenMul)
        Me.pnlTrenMul.Location = New System.Drawing.Point(11, 59)
        Me.pnlTrenMul.Name = "pnlTrenMul"
        Me.pnlTrenMul.Size = New System.Drawing.Size(256, 22)
        Me.pnlTrenMul.TabIndex = 76
        '
        'txtTrenMul
        '
        Me.txtTrenMul.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrenMul.Location = New System.Drawing.Point(1, 1)
        Me.txtTrenMul.MaxLength = 5
        Me.txtTrenMul.Name = "txtTrenMul"
        Me.txtTrenMul.Size = New System.Drawing.Size(29, 20)
        Me.txtTrenMul.TabIndex = 3
        '
        'lblTrenMul
        '
        Me.lblTrenMul.AutoSize = True
        Me.lblTrenMul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrenMul.Location = New System.Drawing.Point(31, 5)
        Me.lblTrenMul.Name = "lblTrenMul"
        Me.lblTrenMul.Size = New System.Drawing.Size(218, 13)
        Me.lblTrenMul.TabIndex = 74
        Me.lblTrenMul.Text = "zwischen Mehrfacheinträgen bei Datenfelder"
        '
        'tabLayout4
        '
        Me.tabLayout4.BackColor = System.Drawing.SystemColors.Control
        Me.tabLayout4.Controls.Add(Me.grpImpress)
        Me.tabLayout4.Controls.Add(Me.grpWasZeiDatei)
        Me.tabLayout4.Controls.Add(Me.grpChilSequ)
        Me.tabLayout4.Controls.Add(Me.grpStartZiff)
        Me.tabLayout4.Location = New System.Drawing.Point(4, 22)
        Me.tabLayout4.Name = "tabLayout4"
        Me.tabLayout4.Size = New System.Drawing.Size(526, 317)
        Me.tabLayout4.TabIndex = 3
        Me.tabLayout4.Text = " Aufbau (4) "
        '
        'grpImpress
        '
        Me.grpImpress.Controls.Add(Me.cmdImpressDel)
        Me.grpImpress.Controls.Add(Me.txtImpress)
        Me.grpImpress.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpImpress.Location = New System.Drawing.Point(8, 64)
        Me.grpImpress.Name = "grpImpress"
        Me.grpImpress.Size = New System.Drawing.Size(510, 46)
        Me.grpImpress.TabIndex = 94
        Me.grpImpress.TabStop = False
        Me.grpImpress.Text = "Impressum - Linkadresse"
        '
        'cmdImpressDel
        '
        Me.cmdImpressDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImpressDel.Image = Global.Ortsfamilienbuch.My.Resources.Resources.xk
        Me.cmdImpressDel.Location = New System.Drawing.Point(482, 16)
        Me.cmdImpressDel.Name = "cmdImpressDel"
        Me.cmdImpressDel.Size = New System.Drawing.Size(16, 20)
        Me.cmdImpressDel.TabIndex = 4
        '
        'txtImpress
        '
        Me.txtImpress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImpress.Location = New System.Drawing.Point(12, 16)
        Me.txtImpress.Name = "txtImpress"
        Me.txtImpress.Size = New System.Drawing.Size(460, 20)
        Me.txtImpress.TabIndex = 0
        '
        'grpWasZeiDatei
        '
        Me.grpWasZeiDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWasZeiDatei.Controls.Add(Me.pnlWasZei)
        Me.grpWasZeiDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpWasZeiDatei.Location = New System.Drawing.Point(8, 8)
        Me.grpWasZeiDatei.Name = "grpWasZeiDatei"
        Me.grpWasZeiDatei.Size = New System.Drawing.Size(510, 52)
        Me.grpWasZeiDatei.TabIndex = 92
        Me.grpWasZeiDatei.TabStop = False
        Me.grpWasZeiDatei.Text = "Definition Wasserzeichen"
        '
        'pnlWasZei
        '
        Me.pnlWasZei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlWasZei.Controls.Add(Me.cmdWasZeiDel)
        Me.pnlWasZei.Controls.Add(Me.txtWasZeiDatei)
        Me.pnlWasZei.Controls.Add(Me.cmdWasZeiLade)
        Me.pnlWasZei.Location = New System.Drawing.Point(12, 17)
        Me.pnlWasZei.Name = "pnlWasZei"
        Me.pnlWasZei.Size = New System.Drawing.Size(492, 26)
        Me.pnlWasZei.TabIndex = 93
        '
        'cmdWasZeiDel
        '
        Me.cmdWasZeiDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdWasZeiDel.Image = Global.Ortsfamilienbuch.My.Resources.Resources.xk
        Me.cmdWasZeiDel.Location = New System.Drawing.Point(440, 2)
        Me.cmdWasZeiDel.Name = "cmdWasZeiDel"
        Me.cmdWasZeiDel.Size = New System.Drawing.Size(16, 20)
        Me.cmdWasZeiDel.TabIndex = 4
        '
        'txtWasZeiDatei
        '
        Me.txtWasZeiDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWasZeiDatei.Location = New System.Drawing.Point(0, 2)
        Me.txtWasZeiDatei.Name = "txtWasZeiDatei"
        Me.txtWasZeiDatei.ReadOnly = True
        Me.txtWasZeiDatei.Size = New System.Drawing.Size(434, 20)
        Me.txtWasZeiDatei.TabIndex = 3
        Me.txtWasZeiDatei.TabStop = False
        Me.txtWasZeiDatei.WordWrap = False
        '
        'cmdWasZeiLade
        '
        Me.cmdWasZeiLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdWasZeiLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdWasZeiLade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWasZeiLade.Image = Global.Ortsfamilienbuch.My.Resources.Resources.open
        Me.cmdWasZeiLade.Location = New System.Drawing.Point(462, 1)
        Me.cmdWasZeiLade.Name = "cmdWasZeiLade"
        Me.cmdWasZeiLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdWasZeiLade.TabIndex = 1
        '
        'grpChilSequ
        '
        Me.grpChilSequ.Controls.Add(Me.nudFontChi)
        Me.grpChilSequ.Controls.Add(Me.lblFontChi)
        Me.grpChilSequ.Controls.Add(Me.pnlChilSequ)
        Me.grpChilSequ.Controls.Add(Me.lblChilSequ)
        Me.grpChilSequ.Controls.Add(Me.txtChilSequCh)
        Me.grpChilSequ.Controls.Add(Me.cmbChilSequNr)
        Me.grpChilSequ.Controls.Add(Me.lblChilSequNr)
        Me.grpChilSequ.Controls.Add(Me.lblChilSequCh)
        Me.grpChilSequ.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpChilSequ.Location = New System.Drawing.Point(8, 114)
        Me.grpChilSequ.Name = "grpChilSequ"
        Me.grpChilSequ.Size = New System.Drawing.Size(280, 138)
        Me.grpChilSequ.TabIndex = 90
        Me.grpChilSequ.TabStop = False
        Me.grpChilSequ.Text = "Aufbau Liste der Kinder"
        '
        'nudFontChi
        '
        Me.nudFontChi.Location = New System.Drawing.Point(9, 108)
        Me.nudFontChi.Minimum = New Decimal(New Integer() {70, 0, 0, 0})
        Me.nudFontChi.Name = "nudFontChi"
        Me.nudFontChi.Size = New System.Drawing.Size(42, 20)
        Me.nudFontChi.TabIndex = 95
        Me.nudFontChi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFontChi.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblFontChi
        '
        Me.lblFontChi.AutoSize = True
        Me.lblFontChi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontChi.Location = New System.Drawing.Point(51, 110)
        Me.lblFontChi.Name = "lblFontChi"
        Me.lblFontChi.Size = New System.Drawing.Size(111, 13)
        Me.lblFontChi.TabIndex = 96
        Me.lblFontChi.Text = "%  Schriftgröße Kinder"
        '
        'pnlChilSequ
        '
        Me.pnlChilSequ.Controls.Add(Me.chkRedChilNr)
        Me.pnlChilSequ.Controls.Add(Me.chkDelChilInd)
        Me.pnlChilSequ.Location = New System.Drawing.Point(10, 62)
        Me.pnlChilSequ.Name = "pnlChilSequ"
        Me.pnlChilSequ.Size = New System.Drawing.Size(268, 40)
        Me.pnlChilSequ.TabIndex = 1
        '
        'chkRedChilNr
        '
        Me.chkRedChilNr.AutoSize = True
        Me.chkRedChilNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRedChilNr.Location = New System.Drawing.Point(2, 21)
        Me.chkRedChilNr.Name = "chkRedChilNr"
        Me.chkRedChilNr.Size = New System.Drawing.Size(261, 17)
        Me.chkRedChilNr.TabIndex = 0
        Me.chkRedChilNr.Text = "Reduziere Spaltenbreite der Kinder Nummerierung"
        Me.chkRedChilNr.UseVisualStyleBackColor = True
        '
        'chkDelChilInd
        '
        Me.chkDelChilInd.AutoSize = True
        Me.chkDelChilInd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelChilInd.Location = New System.Drawing.Point(2, 3)
        Me.chkDelChilInd.Name = "chkDelChilInd"
        Me.chkDelChilInd.Size = New System.Drawing.Size(195, 17)
        Me.chkDelChilInd.TabIndex = 0
        Me.chkDelChilInd.Text = "Entferne Einzug vor Liste der Kinder"
        Me.chkDelChilInd.UseVisualStyleBackColor = True
        '
        'lblChilSequ
        '
        Me.lblChilSequ.AutoSize = True
        Me.lblChilSequ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChilSequ.Location = New System.Drawing.Point(6, 16)
        Me.lblChilSequ.Name = "lblChilSequ"
        Me.lblChilSequ.Size = New System.Drawing.Size(137, 13)
        Me.lblChilSequ.TabIndex = 1
        Me.lblChilSequ.Text = "Angabe Reihenfolge Kinder"
        '
        'txtChilSequCh
        '
        Me.txtChilSequCh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChilSequCh.Location = New System.Drawing.Point(134, 32)
    End Sub

End Class
