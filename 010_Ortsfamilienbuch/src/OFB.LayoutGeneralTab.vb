Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports GenBase


Partial Public Class OFB
    Inherits Form

#Region "Initialize Components Part 2"

    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()

        grpDokumente.Controls.Add(chkDokTodDatum)
        grpDokumente.Controls.Add(chkDokNachNam)
        grpDokumente.Controls.Add(chkDokVorNam)
        grpDokumente.Controls.Add(chkDokGeburtDatum)
        grpDokumente.Controls.Add(chkDokCoD)
        grpDokumente.ForeColor = SystemColors.Highlight
        grpDokumente.Location = New Point(8, 8)
        grpDokumente.Name = "grpDokumente"
        grpDokumente.Size = New Size(535, 220)
        grpDokumente.TabIndex = 4
        grpDokumente.TabStop = False
        grpDokumente.Text = "Zu erstellende Verzeichnislisten"
        chkDokFuNoEd.AutoSize = True
        chkDokFuNoEd.CheckAlign = ContentAlignment.TopLeft
        chkDokFuNoEd.Enabled = False
        chkDokFuNoEd.ForeColor = SystemColors.ControlText
        chkDokFuNoEd.Location = New Point(282, 179)
        chkDokFuNoEd.Name = "chkDokFuNoEd"
        chkDokFuNoEd.Size = New Size(130, 30)
        chkDokFuNoEd.TabIndex = 119
        chkDokFuNoEd.Text = "Quellen zusätzlich als" & vbCrLf & "Fußnote in Einzeldatei"
        grpFontHochFuss.Controls.Add(Me.cmbFontHoch)
        grpFontHochFuss.Controls.Add(Me.cmbFontFuss)
        grpFontHochFuss.Controls.Add(Me.lblFontFuss)
        grpFontHochFuss.Controls.Add(Me.lblFontHoch)
        grpFontHochFuss.ForeColor = SystemColors.Highlight
        grpFontHochFuss.Location = New Point(417, 140)
        grpFontHochFuss.Name = "grpFontHochFuss"
        grpFontHochFuss.Size = New Size(108, 66)
        grpFontHochFuss.TabIndex = 119
        grpFontHochFuss.TabStop = False
        grpFontHochFuss.Text = "Fontgröße für ... %"
        cmbFontHoch.DropDownStyle = ComboBoxStyle.DropDownList
        cmbFontHoch.FormattingEnabled = True
        cmbFontHoch.Items.AddRange(New Object() {"65", "70", "75", "80", "85"})
        cmbFontHoch.Location = New Point(66, 15)
        cmbFontHoch.Name = "cmbFontHoch"
        cmbFontHoch.Size = New Size(36, 21)
        cmbFontHoch.TabIndex = 117
        cmbFontFuss.DropDownStyle = ComboBoxStyle.DropDownList
        cmbFontFuss.FormattingEnabled = True
        cmbFontFuss.Items.AddRange(New Object() {"70", "75", "80", "85", "90"})
        cmbFontFuss.Location = New Point(66, 38)
        cmbFontFuss.Name = "cmbFontFuss"
        cmbFontFuss.Size = New Size(36, 21)
        cmbFontFuss.TabIndex = 127
        lblFontFuss.ForeColor = SystemColors.ControlText
        lblFontFuss.Location = New Point(2, 41)
        lblFontFuss.Name = "lblFontFuss"
        lblFontFuss.Size = New Size(65, 13)
        lblFontFuss.TabIndex = 125
        lblFontFuss.Text = """Foot note"":"
        lblFontFuss.TextAlign = ContentAlignment.MiddleRight
        lblFontHoch.ForeColor = SystemColors.ControlText
        lblFontHoch.Location = New Point(2, 18)
        lblFontHoch.Name = "lblFontHoch"
        lblFontHoch.Size = New Size(65, 13)
        lblFontHoch.TabIndex = 126
        lblFontHoch.Text = """Hochstell"":"
        lblFontHoch.TextAlign = ContentAlignment.MiddleRight
        cmdExplSurnPhon.Font = New Font("Microsoft Sans Serif", 6.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        cmdExplSurnPhon.Location = New Point(115, 46)
        cmdExplSurnPhon.Name = "cmdExplSurnPhon"
        cmdExplSurnPhon.Size = New Size(18, 18)
        cmdExplSurnPhon.TabIndex = 122
        cmdExplSurnPhon.Text = "?"
        cmdExplSurnPhon.UseVisualStyleBackColor = True
        chkDokFuNo.AutoSize = True
        chkDokFuNo.CheckAlign = ContentAlignment.TopLeft
        chkDokFuNo.Enabled = False
        chkDokFuNo.ForeColor = SystemColors.ControlText
        chkDokFuNo.Location = New Point(282, 149)
        chkDokFuNo.Name = "chkDokFuNo"
        chkDokFuNo.Size = New Size(97, 30)
        chkDokFuNo.TabIndex = 13
        chkDokFuNo.Text = "Quellen als" & vbCrLf & "Endnoten Liste"
        cmdExplHofname.Font = New Font("Microsoft Sans Serif", 6.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        cmdExplHofname.Location = New Point(96, 158)
        cmdExplHofname.Name = "cmdExplHofname"
        cmdExplHofname.Size = New Size(18, 18)
        cmdExplHofname.TabIndex = 121
        cmdExplHofname.Text = "?"
        cmdExplHofname.UseVisualStyleBackColor = True
        chkDokZuWe.AutoSize = True
        chkDokZuWe.ForeColor = SystemColors.ControlText
        chkDokZuWe.Location = New Point(12, 176)
        chkDokZuWe.Name = "chkDokZuWe"
        chkDokZuWe.Size = New Size(93, 17)
        chkDokZuWe.TabIndex = 102
        chkDokZuWe.Text = "Zu-/Wegzüge"
        chkDokRufNam.AutoSize = True
        chkDokRufNam.ForeColor = SystemColors.ControlText
        chkDokRufNam.Location = New Point(12, 64)
        chkDokRufNam.Name = "chkDokRufNam"
        chkDokRufNam.Size = New Size(69, 17)
        chkDokRufNam.TabIndex = 120
        chkDokRufNam.Text = "Rufname"
        chkDokRufNam.UseVisualStyleBackColor = True
        chkDokHofNam.AutoSize = True
        chkDokHofNam.ForeColor = SystemColors.ControlText
        chkDokHofNam.Location = New Point(12, 160)
        chkDokHofNam.Name = "chkDokHofNam"
        chkDokHofNam.Size = New Size(69, 17)
        chkDokHofNam.TabIndex = 119
        chkDokHofNam.Text = "Hofname"
        chkDokHofNam.UseVisualStyleBackColor = True
        txtNotePre.Enabled = False
        txtNotePre.Location = New Point(506, 66)
        txtNotePre.MaxLength = 1
        txtNotePre.Name = "txtNotePre"
        txtNotePre.Size = New Size(14, 18)
        txtNotePre.TabIndex = 115
        txtNotePre.TextAlign = HorizontalAlignment.Center
        txtNotePre.Visible = False
        txtRepoPre.Enabled = False
        txtRepoPre.Location = New Point(506, 110)
        txtRepoPre.MaxLength = 1
        txtRepoPre.Name = "txtRepoPre"
        txtRepoPre.Size = New Size(14, 18)
        txtRepoPre.TabIndex = 114
        txtRepoPre.TextAlign = HorizontalAlignment.Center
        txtRepoPre.Visible = False
        txtSourPre.Location = New Point(506, 44)
        txtSourPre.MaxLength = 1
        txtSourPre.Name = "txtSourPre"
        txtSourPre.Size = New Size(14, 18)
        txtSourPre.TabIndex = 113
        txtSourPre.TextAlign = HorizontalAlignment.Center
        lblNRSLpre.AutoSize = True
        lblNRSLpre.ForeColor = SystemColors.ControlText
        lblNRSLpre.Location = New Point(492, 28)
        lblNRSLpre.Name = "lblNRSLpre"
        lblNRSLpre.Size = New Size(42, 13)
        lblNRSLpre.TabIndex = 110
        lblNRSLpre.Text = "Vorsatz"
        lblNRSLrec.AutoSize = True
        lblNRSLrec.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        lblNRSLrec.ForeColor = SystemColors.ControlText
        lblNRSLrec.Location = New Point(330, 28)
        lblNRSLrec.Name = "lblNRSLrec"
        lblNRSLrec.Size = New Size(71, 13)
        lblNRSLrec.TabIndex = 108
        lblNRSLrec.Text = "Datensätze"
        lblNRSLren.AutoSize = True
        lblNRSLren.ForeColor = SystemColors.ControlText
        lblNRSLren.Location = New Point(463, 15)
        lblNRSLren.Name = "lblNRSLren"
        lblNRSLren.Size = New Size(41, 13)
        lblNRSLren.TabIndex = 107
        lblNRSLren.Text = "Renum"
        chkDokAktual.AutoSize = True
        chkDokAktual.ForeColor = SystemColors.ControlText
        chkDokAktual.Location = New Point(12, 192)
        chkDokAktual.Name = "chkDokAktual"
        chkDokAktual.Size = New Size(92, 17)
        chkDokAktual.TabIndex = 102
        chkDokAktual.Text = "Aktualisierung"
        chkDokJahrTag.AutoSize = True
        chkDokJahrTag.ForeColor = SystemColors.ControlText
        chkDokJahrTag.Location = New Point(140, 96)
        chkDokJahrTag.Name = "chkDokJahrTag"
        chkDokJahrTag.Size = New Size(78, 17)
        chkDokJahrTag.TabIndex = 101
        chkDokJahrTag.Text = "Jahrestage"
        cmbLocVerz.DropDownStyle = ComboBoxStyle.DropDownList
        cmbLocVerz.Enabled = False
        cmbLocVerz.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbLocVerz.ForeColor = SystemColors.ControlText
        cmbLocVerz.Items.AddRange(New String() {"[", "(", "{", "<", "«", " "})
        cmbLocVerz.Location = New Point(404, 88)
        cmbLocVerz.Name = "cmbLocVerz"
        cmbLocVerz.Size = New Size(30, 21)
        cmbLocVerz.TabIndex = 99
        chkRepoRenum.AutoSize = True
        chkRepoRenum.Enabled = False
        chkRepoRenum.ForeColor = SystemColors.ControlText
        chkRepoRenum.Location = New Point(476, 113)
        chkRepoRenum.Name = "chkRepoRenum"
        chkRepoRenum.Size = New Size(15, 14)
        chkRepoRenum.TabIndex = 98
        chkRepoRenum.Visible = False
        chkRepoSup.AutoSize = True
        chkRepoSup.Enabled = False
        chkRepoSup.ForeColor = SystemColors.ControlText
        chkRepoSup.Location = New Point(444, 113)
        chkRepoSup.Name = "chkRepoSup"
        chkRepoSup.Size = New Size(15, 14)
        chkRepoSup.TabIndex = 98
        chkRepoSup.Visible = False
        chkLocSup.AutoSize = True
        chkLocSup.Enabled = False
        chkLocSup.ForeColor = SystemColors.ControlText
        chkLocSup.Location = New Point(444, 91)
        chkLocSup.Name = "chkLocSup"
        chkLocSup.Size = New Size(15, 14)
        chkLocSup.TabIndex = 98
        chkNoteRenum.AutoSize = True
        chkNoteRenum.Enabled = False
        chkNoteRenum.ForeColor = SystemColors.ControlText
        chkNoteRenum.Location = New Point(476, 69)
        chkNoteRenum.Name = "chkNoteRenum"
        chkNoteRenum.Size = New Size(15, 14)
        chkNoteRenum.TabIndex = 98
        chkNoteRenum.Visible = False
        chkNoteSup.AutoSize = True
        chkNoteSup.Enabled = False
        chkNoteSup.ForeColor = SystemColors.ControlText
        chkNoteSup.Location = New Point(444, 69)
        chkNoteSup.Name = "chkNoteSup"
        chkNoteSup.Size = New Size(15, 14)
        chkNoteSup.TabIndex = 98
        chkNoteSup.Visible = False
        chkSourRenum.AutoSize = True
        chkSourRenum.Enabled = False
        chkSourRenum.ForeColor = SystemColors.ControlText
        chkSourRenum.Location = New Point(476, 47)
        chkSourRenum.Name = "chkSourRenum"
        chkSourRenum.Size = New Size(15, 14)
        chkSourRenum.TabIndex = 98
        chkSourSup.AutoSize = True
        chkSourSup.Enabled = False
        chkSourSup.ForeColor = SystemColors.ControlText
        chkSourSup.Location = New Point(444, 47)
        chkSourSup.Name = "chkSourSup"
        chkSourSup.Size = New Size(15, 14)
        chkSourSup.TabIndex = 98
        chkDokLoc.AutoSize = True
        chkDokLoc.ForeColor = SystemColors.ControlText
        chkDokLoc.Location = New Point(334, 91)
        chkDokLoc.Name = "chkDokLoc"
        chkDokLoc.Size = New Size(46, 17)
        chkDokLoc.TabIndex = 98
        chkDokLoc.Text = "Orte"
        chkDokNachNamPhon.AutoSize = True
        chkDokNachNamPhon.ForeColor = SystemColors.ControlText
        chkDokNachNamPhon.Location = New Point(12, 48)
        chkDokNachNamPhon.Name = "chkDokNachNamPhon"
        chkDokNachNamPhon.Size = New Size(111, 17)
        chkDokNachNamPhon.TabIndex = 96
        chkDokNachNamPhon.Text = "Nachnamen phon"
        chkDokArbOrt.AutoSize = True
        chkDokArbOrt.ForeColor = SystemColors.ControlText
        chkDokArbOrt.Location = New Point(12, 144)
        chkDokArbOrt.Name = "chkDokArbOrt"
        chkDokArbOrt.Size = New Size(76, 17)
        chkDokArbOrt.TabIndex = 95
        chkDokArbOrt.Text = "Arbeitsorte"
        chkDokLebOrt.AutoSize = True
        chkDokLebOrt.ForeColor = SystemColors.ControlText
        chkDokLebOrt.Location = New Point(12, 128)
        chkDokLebOrt.Name = "chkDokLebOrt"
        chkDokLebOrt.Size = New Size(79, 17)
        chkDokLebOrt.TabIndex = 95
        chkDokLebOrt.Text = "Lebensorte"
        lblNRSLsup.AutoSize = True
        lblNRSLsup.ForeColor = SystemColors.ControlText
        lblNRSLsup.Location = New Point(426, 28)
        lblNRSLsup.Name = "lblNRSLsup"
        lblNRSLsup.Size = New Size(51, 13)
        lblNRSLsup.TabIndex = 94
        lblNRSLsup.Text = "Hochstell"
        lblNRSLsup.TextAlign = ContentAlignment.MiddleRight
        lblNRSLbr.AutoSize = True
        lblNRSLbr.ForeColor = SystemColors.ControlText
        lblNRSLbr.Location = New Point(393, 15)
        lblNRSLbr.Name = "lblNRSLbr"
        lblNRSLbr.Size = New Size(53, 13)
        lblNRSLbr.TabIndex = 94
        lblNRSLbr.Text = "Klammern"
        lblNRSLbr.TextAlign = ContentAlignment.MiddleRight
        cmdVzFilesDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdVzFilesDel.ForeColor = SystemColors.ControlText
        cmdVzFilesDel.Image = My.Resources.Resources.delete
        cmdVzFilesDel.Location = New Point(243, 192)
        cmdVzFilesDel.Name = "cmdVzFilesDel"
        cmdVzFilesDel.Size = New Size(17, 18)
        cmdVzFilesDel.TabIndex = 18
        cmbNoteVerz.DropDownStyle = ComboBoxStyle.DropDownList
        cmbNoteVerz.Enabled = False
        cmbNoteVerz.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbNoteVerz.ForeColor = SystemColors.ControlText
        cmbNoteVerz.Items.AddRange(New String() {"[", "(", "{", "<", "«", " "})
        cmbNoteVerz.Location = New Point(404, 66)
        cmbNoteVerz.Name = "cmbNoteVerz"
        cmbNoteVerz.Size = New Size(30, 21)
        cmbNoteVerz.TabIndex = 17
        cmbRepoVerz.DropDownStyle = ComboBoxStyle.DropDownList
        cmbRepoVerz.Enabled = False
        cmbRepoVerz.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbRepoVerz.ForeColor = SystemColors.ControlText
        cmbRepoVerz.Items.AddRange(New String() {"[", "(", "{", "<", "«", " "})
        cmbRepoVerz.Location = New Point(404, 110)
        cmbRepoVerz.Name = "cmbRepoVerz"
        cmbRepoVerz.Size = New Size(30, 21)
        cmbRepoVerz.TabIndex = 18
        chkDokRepo.AutoSize = True
        chkDokRepo.CheckAlign = ContentAlignment.TopLeft
        chkDokRepo.ForeColor = SystemColors.ControlText
        chkDokRepo.Location = New Point(334, 113)
        chkDokRepo.Name = "chkDokRepo"
        chkDokRepo.Size = New Size(65, 30)
        chkDokRepo.TabIndex = 15
        chkDokRepo.Text = "Aufbew." & vbCrLf & "Orte"
        chkDokNote.AutoSize = True
        chkDokNote.ForeColor = SystemColors.ControlText
        chkDokNote.Location = New Point(334, 69)
        chkDokNote.Name = "chkDokNote"
        chkDokNote.Size = New Size(62, 17)
        chkDokNote.TabIndex = 14
        chkDokNote.Text = "Notizen"
        cmbSourVerz.DropDownStyle = ComboBoxStyle.DropDownList
        cmbSourVerz.Enabled = False
        cmbSourVerz.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbSourVerz.ForeColor = SystemColors.ControlText
        cmbSourVerz.Items.AddRange(New String() {"[", "(", "{", "<", "«", " "})
        cmbSourVerz.Location = New Point(404, 44)
        cmbSourVerz.Name = "cmbSourVerz"
        cmbSourVerz.Size = New Size(30, 21)
        cmbSourVerz.TabIndex = 16
        chkDokSour.AutoSize = True
        chkDokSour.ForeColor = SystemColors.ControlText
        chkDokSour.Location = New Point(334, 47)
        chkDokSour.Name = "chkDokSour"
        chkDokSour.Size = New Size(62, 17)
        chkDokSour.TabIndex = 13
        chkDokSour.Text = "Quellen"
        chkDokAhnen.AutoSize = True
        chkDokAhnen.ForeColor = SystemColors.ControlText
        chkDokAhnen.Location = New Point(140, 160)
        chkDokAhnen.Name = "chkDokAhnen"
        chkDokAhnen.Size = New Size(57, 17)
        chkDokAhnen.TabIndex = 12
        chkDokAhnen.Text = "Ahnen"
        chkDokBeruf.AutoSize = True
        chkDokBeruf.ForeColor = SystemColors.ControlText
        chkDokBeruf.Location = New Point(140, 16)
        chkDokBeruf.Name = "chkDokBeruf"
        chkDokBeruf.Size = New Size(57, 17)
        chkDokBeruf.TabIndex = 5
        chkDokBeruf.Text = "Berufe"
        chkDokBuergOrt.AutoSize = True
        chkDokBuergOrt.ForeColor = SystemColors.ControlText
        chkDokBuergOrt.Location = New Point(12, 112)
        chkDokBuergOrt.Name = "chkDokBuergOrt"
        chkDokBuergOrt.Size = New Size(77, 17)
        chkDokBuergOrt.TabIndex = 4
        chkDokBuergOrt.Text = "Heimatorte"
        chkDokOrtsNam.AutoSize = True
        chkDokOrtsNam.ForeColor = SystemColors.ControlText
        chkDokOrtsNam.Location = New Point(12, 96)
        chkDokOrtsNam.Name = "chkDokOrtsNam"
        chkDokOrtsNam.Size = New Size(77, 17)
        chkDokOrtsNam.TabIndex = 3
        chkDokOrtsNam.Text = "Ortsnamen"
        chkDokMannFrau.AutoSize = True
        chkDokMannFrau.ForeColor = SystemColors.ControlText
        chkDokMannFrau.Location = New Point(140, 144)
        chkDokMannFrau.Name = "chkDokMannFrau"
        chkDokMannFrau.Size = New Size(105, 17)
        chkDokMannFrau.TabIndex = 11
        chkDokMannFrau.Text = "männl. Personen"
        chkDokPerson.AutoSize = True
        chkDokPerson.ForeColor = SystemColors.ControlText
        chkDokPerson.Location = New Point(140, 128)
        chkDokPerson.Name = "chkDokPerson"
        chkDokPerson.Size = New Size(90, 17)
        chkDokPerson.TabIndex = 10
        chkDokPerson.Text = "alle Personen"
        chkDokFamNam.AutoSize = True
        chkDokFamNam.ForeColor = SystemColors.ControlText
        chkDokFamNam.Location = New Point(12, 80)
        chkDokFamNam.Name = "chkDokFamNam"
        chkDokFamNam.Size = New Size(90, 17)
        chkDokFamNam.TabIndex = 2
        chkDokFamNam.Text = "Familienname"
        cmdListenEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdListenEinAus.ForeColor = SystemColors.ControlText
        cmdListenEinAus.Image = My.Resources.Resources.chk_unchk
        cmdListenEinAus.Location = New Point(213, 190)
        cmdListenEinAus.Name = "cmdListenEinAus"
        cmdListenEinAus.Size = New Size(22, 22)
        cmdListenEinAus.TabIndex = 19
        chkDokPart.AutoSize = True
        chkDokPart.ForeColor = SystemColors.ControlText
        chkDokPart.Location = New Point(140, 112)
        chkDokPart.Name = "chkDokPart"
        chkDokPart.Size = New Size(142, 17)
        chkDokPart.TabIndex = 9
        chkDokPart.Text = "Partnerschaft Mann sort."
        chkDokHeiratDatum.AutoSize = True
        chkDokHeiratDatum.ForeColor = SystemColors.ControlText
        chkDokHeiratDatum.Location = New Point(140, 80)
        chkDokHeiratDatum.Name = "chkDokHeiratDatum"
        chkDokHeiratDatum.Size = New Size(170, 17)
        chkDokHeiratDatum.TabIndex = 8
        chkDokHeiratDatum.Text = "Heirats- / Partnerschaftsdatum"
        chkDokTodDatum.AutoSize = True
        chkDokTodDatum.ForeColor = SystemColors.ControlText
        chkDokTodDatum.Location = New Point(140, 64)
        chkDokTodDatum.Name = "chkDokTodDatum"
        chkDokTodDatum.Size = New Size(156, 17)
        chkDokTodDatum.TabIndex = 7
        chkDokTodDatum.Text = "Sterbe- / Bestattungsdatum"
        chkDokNachNam.AutoSize = True
        chkDokNachNam.ForeColor = SystemColors.ControlText
        chkDokNachNam.Location = New Point(12, 32)
        chkDokNachNam.Name = "chkDokNachNam"
        chkDokNachNam.Size = New Size(101, 17)
        chkDokNachNam.TabIndex = 1
        chkDokNachNam.Text = "Nachnamen std"
        chkDokVorNam.AutoSize = True
        chkDokVorNam.ForeColor = SystemColors.ControlText
        chkDokVorNam.Location = New Point(12, 16)
        chkDokVorNam.Name = "chkDokVorNam"
        chkDokVorNam.Size = New Size(74, 17)
        chkDokVorNam.TabIndex = 0
        chkDokVorNam.Text = "Vornamen"
        chkDokGeburtDatum.AutoSize = True
        chkDokGeburtDatum.ForeColor = SystemColors.ControlText
        chkDokGeburtDatum.Location = New Point(140, 48)
        chkDokGeburtDatum.Name = "chkDokGeburtDatum"
        chkDokGeburtDatum.Size = New Size(128, 17)
        chkDokGeburtDatum.TabIndex = 6
        chkDokGeburtDatum.Text = "Geburts- / Taufdatum"
        chkDokCoD.AutoSize = True
        chkDokCoD.ForeColor = SystemColors.ControlText
        chkDokCoD.Location = New Point(140, 32)
        chkDokCoD.Name = "chkDokCoD"
        chkDokCoD.Size = New Size(100, 17)
        chkDokCoD.TabIndex = 100
        chkDokCoD.Text = "Todesursachen"
        pnlDokAktual.Controls.Add(txtDokAktual)
        pnlDokAktual.Controls.Add(lblDokAktual1)
        pnlDokAktual.Enabled = False
        pnlDokAktual.Location = New Point(64, 16)
        pnlDokAktual.Name = "pnlDokAktual"
        pnlDokAktual.Size = New Size(133, 18)
        pnlDokAktual.TabIndex = 123
        txtDokAktual.Location = New Point(0, 0)
        txtDokAktual.Name = "txtDokAktual"
        txtDokAktual.Size = New Size(64, 18)
        txtDokAktual.TabIndex = 122
        txtDokAktual.Text = "01.01.2021"
        lblDokAktual1.AutoSize = True
        lblDokAktual1.Font = New Font("Microsoft Sans Serif", 6.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblDokAktual1.ForeColor = SystemColors.Highlight
        lblDokAktual1.Location = New Point(70, 3)
        lblDokAktual1.Name = "lblDokAktual1"
        lblDokAktual1.Size = New Size(59, 12)
        lblDokAktual1.TabIndex = 94
        lblDokAktual1.Text = "TT.MM.JJJJ"
        lblDokAktual1.TextAlign = ContentAlignment.MiddleRight
        chkAhnPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        chkAhnPart.AutoSize = True
        chkAhnPart.ForeColor = SystemColors.ControlText
        chkAhnPart.Location = New Point(220, 121)
        chkAhnPart.Name = "chkAhnPart"
        chkAhnPart.Size = New Size(MaxGen, 17)
        chkAhnPart.TabIndex = 5
        chkAhnPart.Text = "Partner"
        chkPerNam.AutoSize = True
        chkPerNam.ForeColor = SystemColors.ControlText
        chkPerNam.Location = New Point(8, 32)
        chkPerNam.Name = "chkPerNam"
        chkPerNam.Size = New Size(269, 17)
        chkPerNam.TabIndex = 1
        chkPerNam.Text = "Personen- und Aktualisierungslisten mit Fam-Namen"
        chkAhnNr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        chkAhnNr.AutoSize = True
        chkAhnNr.ForeColor = SystemColors.ControlText
        chkAhnNr.Location = New Point(76, 121)
        chkAhnNr.Name = "chkAhnNr"
        chkAhnNr.Size = New Size(74, 17)
        chkAhnNr.TabIndex = 4
        chkAhnNr.Text = "Nr-System"
        lblDatLst.AutoSize = True
        lblDatLst.Enabled = False
        lblDatLst.ForeColor = SystemColors.ControlText
        lblDatLst.Location = New Point(150, 108)
        lblDatLst.Name = "lblDatLst"
        lblDatLst.Size = New Size(38, 13)
        lblDatLst.TabIndex = 17
        lblDatLst.Text = "Datum"
        lblOrtLst.AutoSize = True
        lblOrtLst.Enabled = False
        lblOrtLst.ForeColor = SystemColors.ControlText
        lblOrtLst.Location = New Point(150, 128)
        lblOrtLst.Name = "lblOrtLst"
        lblOrtLst.Size = New Size(58, 13)
        lblOrtLst.TabIndex = 16
        lblOrtLst.Text = "Ortsnamen"
        nudOrtLst.Enabled = False
        nudOrtLst.ForeColor = SystemColors.ControlText
        nudOrtLst.Location = New Point(9, 125)
        nudOrtLst.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        nudOrtLst.Name = "nudOrtLst"
        nudOrtLst.Size = New Size(30, 18)
        nudOrtLst.TabIndex = 3
        nudOrtLst.TextAlign = HorizontalAlignment.Center
        nudDatLst.Enabled = False
        nudDatLst.ForeColor = SystemColors.ControlText
        nudDatLst.Location = New Point(9, 105)
        nudDatLst.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        nudDatLst.Name = "nudDatLst"
        nudDatLst.Size = New Size(30, 18)
        nudDatLst.TabIndex = 2
        nudDatLst.TextAlign = HorizontalAlignment.Center
        nudNnLst.Enabled = False
        nudNnLst.ForeColor = SystemColors.ControlText
        nudNnLst.Location = New Point(9, 65)
        nudNnLst.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        nudNnLst.Name = "nudNnLst"
        nudNnLst.Size = New Size(30, 18)
        nudNnLst.TabIndex = 1
        nudNnLst.TextAlign = HorizontalAlignment.Center
        nudPerLst.Enabled = False
        nudPerLst.ForeColor = SystemColors.ControlText
        nudPerLst.Location = New Point(9, 85)
        nudPerLst.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        nudPerLst.Name = "nudPerLst"
        nudPerLst.Size = New Size(30, 18)
        nudPerLst.TabIndex = 0
        nudPerLst.TextAlign = HorizontalAlignment.Center
        lblPersLst.AutoSize = True
        lblPersLst.Enabled = False
        lblPersLst.ForeColor = SystemColors.ControlText
        lblPersLst.Location = New Point(150, 88)
        lblPersLst.Name = "lblPersLst"
        lblPersLst.Size = New Size(112, 13)
        lblPersLst.TabIndex = 15
        lblPersLst.Text = "Personen + FamName"
        lblNnLst.AutoSize = True
        lblNnLst.Enabled = False
        lblNnLst.ForeColor = SystemColors.ControlText
        lblNnLst.Location = New Point(150, 68)
        lblNnLst.Name = "lblNnLst"
        lblNnLst.Size = New Size(65, 13)
        lblNnLst.TabIndex = 14
        lblNnLst.Text = "Nachnamen"
        chkDatNam.AutoSize = True
        chkDatNam.ForeColor = SystemColors.ControlText
        chkDatNam.Location = New Point(8, 16)
        chkDatNam.Name = "chkDatNam"
        chkDatNam.Size = New Size(134, 17)
        chkDatNam.TabIndex = 0
        chkDatNam.Text = "Datumlisten mit Namen"
        chkAhnOrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        chkAhnOrt.AutoSize = True
        chkAhnOrt.ForeColor = SystemColors.ControlText
        chkAhnOrt.Location = New Point(19, 121)
        chkAhnOrt.Name = "chkAhnOrt"
        chkAhnOrt.Size = New Size(40, 17)
        chkAhnOrt.TabIndex = 3
        chkAhnOrt.Text = "Ort"
        lblFettName.AutoSize = True
        lblFettName.Location = New Point(85, 55)
        lblFettName.Name = "lblFettName"
        lblFettName.Size = New Size(64, 13)
        lblFettName.TabIndex = 81
        lblFettName.Text = "Name in fett"
        lblFettName.TextAlign = ContentAlignment.MiddleLeft
        cmbFettName.DisplayMember = "0"
        cmbFettName.DropDownStyle = ComboBoxStyle.DropDownList
        cmbFettName.Items.AddRange(New Object() {"Nachname", "Vorname", "beide", "keiner"})
        cmbFettName.Location = New Point(88, 71)
        cmbFettName.Name = "cmbFettName"
        cmbFettName.Size = New Size(86, 21)
        cmbFettName.TabIndex = 4
        cmbGenSign.DisplayMember = "0"
        cmbGenSign.DropDownStyle = ComboBoxStyle.DropDownList
        cmbGenSign.Items.AddRange(New Object() {"Standard", "fett", "Grafik"})
        cmbGenSign.Location = New Point(282, 116)
        cmbGenSign.Name = "cmbGenSign"
        cmbGenSign.Size = New Size(80, 21)
        cmbGenSign.TabIndex = 6
        cmbFormName.DisplayMember = "0"
        cmbFormName.DropDownStyle = ComboBoxStyle.DropDownList
        cmbFormName.Items.AddRange(New Object() {"V N", "v V N n", "V v N n", "N, V", "N n, v V", "v N n, V", "N#V", "N n#v V", "v N n#V"})
        cmbFormName.Location = New Point(11, 71)
        cmbFormName.MaxDropDownItems = 9
        cmbFormName.Name = "cmbFormName"
        cmbFormName.Size = New Size(66, 21)
        cmbFormName.TabIndex = 3
        lblFormName.AutoSize = True
        lblFormName.Location = New Point(8, 55)
        lblFormName.Name = "lblFormName"
        lblFormName.Size = New Size(64, 13)
        lblFormName.TabIndex = 13
        lblFormName.Text = "Form Name:"
        lblFormName.TextAlign = ContentAlignment.MiddleLeft
        lblTgtFrame.AutoSize = True
        lblTgtFrame.Location = New Point(484, 146)
        lblTgtFrame.Name = "lblTgtFrame"
        lblTgtFrame.Size = New Size(56, 13)
        lblTgtFrame.TabIndex = 11
        lblTgtFrame.Text = "Ziel-Frame"
        lblTgtFrame.TextAlign = ContentAlignment.MiddleLeft
        txtTgtFrame.Location = New Point(486, 162)
        txtTgtFrame.Name = "txtTgtFrame"
        txtTgtFrame.Size = New Size(65, 18)
        txtTgtFrame.TabIndex = 10
        lblNameOfb.AutoSize = True
        lblNameOfb.Location = New Point(207, 146)
        lblNameOfb.Name = "lblNameOfb"
        lblNameOfb.Size = New Size(132, 13)
        lblNameOfb.TabIndex = 9
        lblNameOfb.Text = "Titelzeile linker Teil <OFB>"
        lblNameOfb.TextAlign = ContentAlignment.MiddleLeft
        txtNameOfbL.Location = New Point(209, 162)
        txtNameOfbL.Name = "txtNameOfbL"
        txtNameOfbL.Size = New Size(126, 18)
        txtNameOfbL.TabIndex = 9
        cmbFormDelim.DropDownStyle = ComboBoxStyle.DropDownList
        cmbFormDelim.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        cmbFormDelim.Items.AddRange(New Object() {".", "/", "-", " "})
        cmbFormDelim.Location = New Point(291, 26)
        cmbFormDelim.Name = "cmbFormDelim"
        cmbFormDelim.Size = New Size(34, 21)
        cmbFormDelim.TabIndex = 2
        cmbFormDatum.DisplayMember = "0"
        cmbFormDatum.DropDownStyle = ComboBoxStyle.DropDownList
        cmbFormDatum.Items.AddRange(New Object() {"TT.MM.JJJJ", "Mon.JJJJ", "JJJJ", "MM.TT.JJJJ", "JJJJ.MM.TT", "TT.Mon.JJJJ"})
        cmbFormDatum.Location = New Point(185, 26)
        cmbFormDatum.Name = "cmbFormDatum"
        cmbFormDatum.Size = New Size(94, 21)
        cmbFormDatum.TabIndex = 1
        lblFormDatum.AutoSize = True
        lblFormDatum.Location = New Point(182, 10)
        lblFormDatum.Name = "lblFormDatum"
        lblFormDatum.Size = New Size(141, 13)
        lblFormDatum.TabIndex = 6
        lblFormDatum.Text = "Datum Form    Trennzeichen"
        lblFormDatum.TextAlign = ContentAlignment.MiddleLeft
        cmbOfbTyp.DropDownStyle = ComboBoxStyle.DropDownList
        cmbOfbTyp.Items.AddRange(New Object() {"1", "2", "3", "4"})
        cmbOfbTyp.Location = New Point(11, 26)
        cmbOfbTyp.MaxDropDownItems = 9
        cmbOfbTyp.Name = "cmbOfbTyp"
        cmbOfbTyp.Size = New Size(154, 21)
        cmbOfbTyp.TabIndex = 0
        cmbSex.DropDownStyle = ComboBoxStyle.DropDownList
        cmbSex.Items.AddRange(New Object() {"Standard", "Grafik", "ohne"})
        cmbSex.Location = New Point(185, 116)
        cmbSex.Name = "cmbSex"
        cmbSex.Size = New Size(80, 21)
        cmbSex.TabIndex = 5
        lblSex.AutoSize = True
        lblSex.Location = New Point(182, 100)
        lblSex.Name = "lblSex"
        lblSex.Size = New Size(87, 13)
        lblSex.TabIndex = 4
        lblSex.Text = "Form Geschlecht"
        lblSex.TextAlign = ContentAlignment.MiddleLeft
        lblTyp.AutoSize = True
        lblTyp.Location = New Point(8, 10)
        lblTyp.Name = "lblTyp"
        lblTyp.Size = New Size(49, 13)
        lblTyp.TabIndex = 0
        lblTyp.Text = "OFB-Typ"
        lblTyp.TextAlign = ContentAlignment.MiddleLeft
        lblAutor.AutoSize = True
        lblAutor.Location = New Point(8, 145)
        lblAutor.Name = "lblAutor"
        lblAutor.Size = New Size(88, 13)
        lblAutor.TabIndex = 5
        lblAutor.Text = "Name des Autors"
        lblAutor.TextAlign = ContentAlignment.MiddleLeft
        cmbAutor.Location = New Point(11, 161)
        cmbAutor.MaxDropDownItems = 5
        cmbAutor.Name = "cmbAutor"
        cmbAutor.Size = New Size(190, 21)
        cmbAutor.Sorted = True
        cmbAutor.TabIndex = 7
        lblDatBank.AutoSize = True
        lblDatBank.Location = New Point(340, 146)
        lblDatBank.Name = "lblDatBank"
        lblDatBank.Size = New Size(104, 13)
        lblDatBank.TabIndex = 3
        lblDatBank.Text = "Titelzeile rechter Teil"
        lblDatBank.TextAlign = ContentAlignment.MiddleLeft
        txtNameOfbR.Location = New Point(342, 162)
        txtNameOfbR.Name = "txtNameOfbR"
        txtNameOfbR.Size = New Size(136, 18)
        txtNameOfbR.TabIndex = 8
        lblGenSign.AutoSize = True
        lblGenSign.Location = New Point(279, 100)
        lblGenSign.Name = "lblGenSign"
        lblGenSign.Size = New Size(98, 13)
        lblGenSign.TabIndex = 15
        lblGenSign.Text = "Genealogiezeichen"
        lblGenSign.TextAlign = ContentAlignment.MiddleLeft
        grpDataDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        grpDataDatei.Controls.Add(cmdEditHead)
        grpDataDatei.Controls.Add(cmdEditOfd)
        grpDataDatei.Controls.Add(lblEditFile)
        grpDataDatei.Controls.Add(cmdEditLog)
        grpDataDatei.Controls.Add(cmdEditGed)
        grpDataDatei.Controls.Add(cmdEditOgp)
        grpDataDatei.Controls.Add(lblGedProDatei)
        grpDataDatei.Controls.Add(txtGedProDatei)
        grpDataDatei.Controls.Add(cmdGedProDatei)
        grpDataDatei.Controls.Add(lblDataDatei)
        grpDataDatei.Controls.Add(txtGedDatei)
        grpDataDatei.Controls.Add(cmdDataDatei)
        grpDataDatei.ForeColor = SystemColors.Highlight
        grpDataDatei.Location = New Point(8, 5)
        grpDataDatei.Name = "grpDataDatei"
        grpDataDatei.Size = New Size(679, 70)
        grpDataDatei.TabIndex = 1
        grpDataDatei.TabStop = False
        grpDataDatei.Text = "Datendatei und Profildatei"
        cmdEditHead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdEditHead.Font = New Font("Microsoft Sans Serif", 6.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmdEditHead.ForeColor = SystemColors.ControlText
        cmdEditHead.Location = New Point(624, 40)
        cmdEditHead.Name = "cmdEditHead"
        cmdEditHead.Size = New Size(44, 22)
        cmdEditHead.TabIndex = 22
        cmdEditHead.Text = "HEAD"
        cmdEditOfd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdEditOfd.ForeColor = SystemColors.Highlight
        cmdEditOfd.Location = New Point(632, 14)
        cmdEditOfd.Name = "cmdEditOfd"
        cmdEditOfd.Size = New Size(36, 22)
        cmdEditOfd.TabIndex = 21
        cmdEditOfd.Text = "ofd"
        cmdEditOfd.Visible = False
        lblEditFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblEditFile.AutoSize = True
        lblEditFile.ForeColor = SystemColors.Highlight
        lblEditFile.Location = New Point(570, 18)
        lblEditFile.Name = "lblEditFile"
        lblEditFile.Size = New Size(53, 13)
        lblEditFile.TabIndex = 18
        lblEditFile.Text = "Edit Datei"
        lblEditFile.TextAlign = ContentAlignment.MiddleLeft
        cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdEditLog.Enabled = False
        cmdEditLog.ForeColor = SystemColors.ControlText
        cmdEditLog.Location = New Point(578, 40)
        cmdEditLog.Name = "cmdEditLog"
        cmdEditLog.Size = New Size(36, 22)
        cmdEditLog.TabIndex = 4
        cmdEditLog.Text = "log"
        cmdEditGed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdEditGed.ForeColor = SystemColors.ControlText
        cmdEditGed.Location = New Point(524, 14)
        cmdEditGed.Name = "cmdEditGed"
        cmdEditGed.Size = New Size(36, 22)
        cmdEditGed.TabIndex = 1
        cmdEditGed.Text = "ged"
        cmdEditOgp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdEditOgp.ForeColor = SystemColors.ControlText
        cmdEditOgp.Location = New Point(524, 40)
        cmdEditOgp.Name = "cmdEditOgp"
        cmdEditOgp.Size = New Size(36, 22)
        cmdEditOgp.TabIndex = 3
        cmdEditOgp.Text = "ogp"
        lblGedProDatei.ForeColor = SystemColors.ControlText
        lblGedProDatei.Location = New Point(2, 42)
        lblGedProDatei.Name = "lblGedProDatei"
        lblGedProDatei.Size = New Size(78, 16)
        lblGedProDatei.TabIndex = 16
        lblGedProDatei.Text = "Profildatei"
        lblGedProDatei.TextAlign = ContentAlignment.MiddleRight
        txtGedProDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtGedProDatei.Location = New Point(84, 41)
        txtGedProDatei.Name = "txtGedProDatei"
        txtGedProDatei.ReadOnly = True
        txtGedProDatei.Size = New Size(400, 18)
        txtGedProDatei.TabIndex = 15
        txtGedProDatei.TabStop = False
        txtGedProDatei.WordWrap = False
        cmdGedProDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdGedProDatei.BackgroundImageLayout = ImageLayout.Center
        cmdGedProDatei.FlatStyle = FlatStyle.Popup
        cmdGedProDatei.Image = My.Resources.Resources.open
        cmdGedProDatei.Location = New Point(494, 39)
        cmdGedProDatei.Name = "cmdGedProDatei"
        cmdGedProDatei.Size = New Size(24, 24)
        cmdGedProDatei.TabIndex = 2
        lblDataDatei.ForeColor = SystemColors.ControlText
        lblDataDatei.Location = New Point(2, 16)
        lblDataDatei.Name = "lblDataDatei"
        lblDataDatei.Size = New Size(78, 16)
        lblDataDatei.TabIndex = 13
        lblDataDatei.Text = "ged/gdz-Datei"
        lblDataDatei.TextAlign = ContentAlignment.MiddleRight
        txtGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtGedDatei.Location = New Point(84, 15)
        txtGedDatei.Name = "txtGedDatei"
        txtGedDatei.ReadOnly = True
        txtGedDatei.Size = New Size(400, 18)
        txtGedDatei.TabIndex = 4
        txtGedDatei.TabStop = False
        txtGedDatei.WordWrap = False
        cmdDataDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdDataDatei.BackgroundImageLayout = ImageLayout.Center
        cmdDataDatei.FlatStyle = FlatStyle.Popup
        cmdDataDatei.Image = My.Resources.Resources.open
        cmdDataDatei.Location = New Point(494, 13)
        cmdDataDatei.Name = "cmdDataDatei"
        cmdDataDatei.Size = New Size(24, 24)
        cmdDataDatei.TabIndex = 0
        grpOfdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        grpOfdDatei.Controls.Add(cmbOfdDatei)
        grpOfdDatei.Controls.Add(cmdOfdSpeicher)
        grpOfdDatei.Controls.Add(cmdOfdLade)
        grpOfdDatei.Controls.Add(cmdNeu)
        grpOfdDatei.ForeColor = SystemColors.Highlight
        grpOfdDatei.Location = New Point(8, 480)
        grpOfdDatei.Name = "grpOfdDatei"
        grpOfdDatei.Size = New Size(679, 44)
        grpOfdDatei.TabIndex = 1
        grpOfdDatei.TabStop = False
        grpOfdDatei.Text = "Definitionsdatei"
        cmbOfdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmbOfdDatei.DropDownStyle = ComboBoxStyle.DropDownList
        cmbOfdDatei.FormattingEnabled = True
        cmbOfdDatei.Location = New Point(NoLic1, 14)
        cmbOfdDatei.MaxDropDownItems = 10
        cmbOfdDatei.Name = "cmbOfdDatei"
        cmbOfdDatei.Size = New Size(530, 21)
        cmbOfdDatei.TabIndex = 58
        cmdOfdSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdOfdSpeicher.BackgroundImageLayout = ImageLayout.Center
        cmdOfdSpeicher.FlatStyle = FlatStyle.Popup
        cmdOfdSpeicher.Image = My.Resources.Resources.save
        cmdOfdSpeicher.Location = New Point(630, 13)
        cmdOfdSpeicher.Name = "cmdOfdSpeicher"
        cmdOfdSpeicher.Size = New Size(24, 24)
        cmdOfdSpeicher.TabIndex = 2
        cmdOfdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdOfdLade.BackgroundImageLayout = ImageLayout.Center
        cmdOfdLade.FlatStyle = FlatStyle.Popup
        cmdOfdLade.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmdOfdLade.Image = My.Resources.Resources.open
        cmdOfdLade.Location = New Point(596, 13)
        cmdOfdLade.Name = "cmdOfdLade"
        cmdOfdLade.Size = New Size(24, 24)
        cmdOfdLade.TabIndex = 1
        cmdNeu.BackgroundImageLayout = ImageLayout.Center
        cmdNeu.FlatStyle = FlatStyle.Popup
        cmdNeu.Image = My.Resources.Resources.init
        cmdNeu.Location = New Point(12, 14)
        cmdNeu.Name = "cmdNeu"
        cmdNeu.Size = New Size(24, 24)
        cmdNeu.TabIndex = 0
        cmdAusgabeErstell.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdAusgabeErstell.Location = New Point(5, 1)
        cmdAusgabeErstell.Name = "cmdAusgabeErstell"
        cmdAusgabeErstell.Size = New Size(112, 24)
        cmdAusgabeErstell.TabIndex = 1
        cmdAusgabeErstell.Text = "&Ausgabe erstellen"
        cmdPersAusw.ForeColor = SystemColors.ControlText
        cmdPersAusw.Location = New Point(0, bsDaI)
        cmdPersAusw.Name = "cmdPersAusw"
        cmdPersAusw.Size = New Size(92, 34)
        cmdPersAusw.TabIndex = 6
        cmdPersAusw.Text = "&Personenauswahl"
        lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        lblCopyR.AutoSize = True
        lblCopyR.Font = New Font("Microsoft Sans Serif", 6.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblCopyR.Location = New Point(7, 555)
        lblCopyR.Name = "lblCopyR"
        lblCopyR.Size = New Size(135, 12)
        lblCopyR.TabIndex = 56
        lblCopyR.Text = "©  Max Mustermann,  2005-2024"
        lblCopyR.TextAlign = ContentAlignment.MiddleLeft
        cmdDatenfelder.Location = New Point(0, 1)
        cmdDatenfelder.Name = "cmdDatenfelder"
        cmdDatenfelder.Size = New Size(92, 34)
        cmdDatenfelder.TabIndex = 4
        cmdDatenfelder.Text = "&Ausgabe + Optionen..."
        tabMain.Controls.Add(tabGenDef)
        tabMain.Controls.Add(tabVzList)
        tabMain.Controls.Add(tabSpChar)
        tabMain.Controls.Add(tabDs)
        tabMain.Location = New Point(8, 187)
        tabMain.Name = "tabMain"
        tabMain.SelectedIndex = 0
        tabMain.Size = New Size(569, 290)
        tabMain.TabIndex = 3
        tabGenDef.BackColor = SystemColors.Control
        tabGenDef.Controls.Add(txtBrwsTab)
        tabGenDef.Controls.Add(lblBrwsTab)
        tabGenDef.Controls.Add(lblNameCapi)
        tabGenDef.Controls.Add(pnlNameFont)
        tabGenDef.Controls.Add(pnlSupEinDatTF)
        tabGenDef.Controls.Add(pnlWord)
        tabGenDef.Controls.Add(chkNamFrmOth)
        tabGenDef.Controls.Add(chkDelLead0)
        tabGenDef.Controls.Add(cmbNameCapi)
        tabGenDef.Controls.Add(lblTgtFrame)
        tabGenDef.Controls.Add(cmbGenSign)
        tabGenDef.Controls.Add(txtTgtFrame)
        tabGenDef.Controls.Add(lblItaName)
        tabGenDef.Controls.Add(lblFettName)
        tabGenDef.Controls.Add(lblNameOfb)
        tabGenDef.Controls.Add(lblTyp)
        tabGenDef.Controls.Add(txtNameOfbL)
        tabGenDef.Controls.Add(cmbItaName)
        tabGenDef.Controls.Add(cmbFettName)
        tabGenDef.Controls.Add(cmbOfbTyp)
        tabGenDef.Controls.Add(lblAutor)
        tabGenDef.Controls.Add(cmbAutor)
        tabGenDef.Controls.Add(lblFormDatum)
        tabGenDef.Controls.Add(lblDatBank)
        tabGenDef.Controls.Add(cmbFormName)
        tabGenDef.Controls.Add(txtNameOfbR)
        tabGenDef.Controls.Add(cmbFormDatum)
        tabGenDef.Controls.Add(lblFormName)
        tabGenDef.Controls.Add(cmbFormDelim)
        tabGenDef.Controls.Add(lblSex)
        tabGenDef.Controls.Add(lblGenSign)
        tabGenDef.Controls.Add(cmbSex)
        tabGenDef.Location = New Point(4, 22)
        tabGenDef.Name = "tabGenDef"
        tabGenDef.Size = New Size(561, 264)
        tabGenDef.TabIndex = 2
        tabGenDef.Text = "Generelle Definitionen"
        txtBrwsTab.Location = New Point(342, 205)
        txtBrwsTab.Name = "txtBrwsTab"
        txtBrwsTab.Size = New Size(209, 18)
        txtBrwsTab.TabIndex = 93
        lblBrwsTab.AutoSize = True
        lblBrwsTab.Location = New Point(340, 189)
        lblBrwsTab.Name = "lblBrwsTab"
        lblBrwsTab.Size = New Size(100, 13)
        lblBrwsTab.TabIndex = 92
        lblBrwsTab.Text = "Text Browser Reiter"
        lblNameCapi.Location = New Point(443, 55)
        lblNameCapi.Name = "lblNameCapi"
        lblNameCapi.Size = New Size(111, 13)
        lblNameCapi.TabIndex = 83
        lblNameCapi.Text = "Nachname in GROSS"
        lblNameCapi.TextAlign = ContentAlignment.MiddleRight
        pnlNameFont.Controls.Add(nudNameFont)
        pnlNameFont.Controls.Add(lblNameFont1)
        pnlNameFont.Controls.Add(lblNameFont)
        pnlNameFont.Controls.Add(cmbNameFont)
        pnlNameFont.Location = New Point(279, 54)
        pnlNameFont.Name = "pnlNameFont"
        pnlNameFont.Size = New Size(168, 42)
        pnlNameFont.TabIndex = 91
        nudNameFont.Location = New Point(108, 18)
        nudNameFont.Maximum = New Decimal(New Integer() {130, 0, 0, 0})
        nudNameFont.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        nudNameFont.Name = "nudNameFont"
        nudNameFont.Size = New Size(42, 18)
        nudNameFont.TabIndex = 89
        nudNameFont.TextAlign = HorizontalAlignment.Right
        nudNameFont.Value = New Decimal(New Integer() {100, 0, 0, 0})
        lblNameFont1.AutoSize = True
        lblNameFont1.ForeColor = SystemColors.ControlText
        lblNameFont1.Location = New Point(150, 18)
        lblNameFont1.Name = "lblNameFont1"
        lblNameFont1.Size = New Size(15, 13)
        lblNameFont1.TabIndex = 90
        lblNameFont1.Text = "%"
        lblNameFont.AutoSize = True
        lblNameFont.Location = New Point(1, 1)
        lblNameFont.Name = "lblNameFont"

    End Sub

#End Region


End Class
