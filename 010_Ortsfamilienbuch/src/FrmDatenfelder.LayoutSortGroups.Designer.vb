Partial Class FrmDatenfelder
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDatenfelder))
        '
        'lblMedPic
        '
        Me.lblMedPic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMedPic.Location = New System.Drawing.Point(3, 2)
        Me.lblMedPic.Name = "lblMedPic"
        Me.lblMedPic.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblMedPic.Size = New System.Drawing.Size(70, 29)
        Me.lblMedPic.TabIndex = 10
        Me.lblMedPic.Text = "Fotos als" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bilder"
        Me.lblMedPic.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlMedLnk
        '
        Me.pnlMedLnk.Controls.Add(Me.chkTitlLnk)
        Me.pnlMedLnk.Controls.Add(Me.chkMedLnkEve)
        Me.pnlMedLnk.Controls.Add(Me.rdbMedLnkEnd)
        Me.pnlMedLnk.Controls.Add(Me.rdbMedLnkIF)
        Me.pnlMedLnk.Controls.Add(Me.lblMedLnk)
        Me.pnlMedLnk.Location = New System.Drawing.Point(86, 16)
        Me.pnlMedLnk.Name = "pnlMedLnk"
        Me.pnlMedLnk.Size = New System.Drawing.Size(214, 90)
        Me.pnlMedLnk.TabIndex = 14
        '
        'chkTitlLnk
        '
        Me.chkTitlLnk.AutoSize = True
        Me.chkTitlLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTitlLnk.Location = New System.Drawing.Point(6, 70)
        Me.chkTitlLnk.Name = "chkTitlLnk"
        Me.chkTitlLnk.Size = New System.Drawing.Size(144, 17)
        Me.chkTitlLnk.TabIndex = 1
        Me.chkTitlLnk.Text = "TITL als Link verwenden"
        '
        'chkMedLnkEve
        '
        Me.chkMedLnkEve.AutoSize = True
        Me.chkMedLnkEve.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMedLnkEve.Location = New System.Drawing.Point(6, 18)
        Me.chkMedLnkEve.Name = "chkMedLnkEve"
        Me.chkMedLnkEve.Size = New System.Drawing.Size(128, 17)
        Me.chkMedLnkEve.TabIndex = 0
        Me.chkMedLnkEve.Text = "einsortiert bei Ereignis"
        '
        'rdbMedLnkEnd
        '
        Me.rdbMedLnkEnd.AutoSize = True
        Me.rdbMedLnkEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMedLnkEnd.Location = New System.Drawing.Point(6, 50)
        Me.rdbMedLnkEnd.Name = "rdbMedLnkEnd"
        Me.rdbMedLnkEnd.Size = New System.Drawing.Size(179, 17)
        Me.rdbMedLnkEnd.TabIndex = 2
        Me.rdbMedLnkEnd.Text = "gemeinsam am Ende der Gruppe"
        Me.rdbMedLnkEnd.UseVisualStyleBackColor = True
        '
        'rdbMedLnkIF
        '
        Me.rdbMedLnkIF.AutoSize = True
        Me.rdbMedLnkIF.Checked = True
        Me.rdbMedLnkIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMedLnkIF.Location = New System.Drawing.Point(6, 34)
        Me.rdbMedLnkIF.Name = "rdbMedLnkIF"
        Me.rdbMedLnkIF.Size = New System.Drawing.Size(169, 17)
        Me.rdbMedLnkIF.TabIndex = 1
        Me.rdbMedLnkIF.TabStop = True
        Me.rdbMedLnkIF.Text = "nach Person, Partner + Familie"
        Me.rdbMedLnkIF.UseVisualStyleBackColor = True
        '
        'lblMedLnk
        '
        Me.lblMedLnk.AutoSize = True
        Me.lblMedLnk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMedLnk.Location = New System.Drawing.Point(3, 3)
        Me.lblMedLnk.Name = "lblMedLnk"
        Me.lblMedLnk.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblMedLnk.Size = New System.Drawing.Size(122, 13)
        Me.lblMedLnk.TabIndex = 11
        Me.lblMedLnk.Text = "Medien als Verknüpfung"
        Me.lblMedLnk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpMedienKopie
        '
        Me.grpMedienKopie.Controls.Add(Me.rdbMedKopieSub)
        Me.grpMedienKopie.Controls.Add(Me.rdbMedKopieAus)
        Me.grpMedienKopie.Controls.Add(Me.chkInetFiles)
        Me.grpMedienKopie.Enabled = False
        Me.grpMedienKopie.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpMedienKopie.Location = New System.Drawing.Point(208, 41)
        Me.grpMedienKopie.Name = "grpMedienKopie"
        Me.grpMedienKopie.Size = New System.Drawing.Size(314, 70)
        Me.grpMedienKopie.TabIndex = 1
        Me.grpMedienKopie.TabStop = False
        Me.grpMedienKopie.Text = "kopieren der Medien in ..."
        '
        'rdbMedKopieSub
        '
        Me.rdbMedKopieSub.AutoSize = True
        Me.rdbMedKopieSub.Checked = True
        Me.rdbMedKopieSub.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMedKopieSub.Location = New System.Drawing.Point(12, 15)
        Me.rdbMedKopieSub.Name = "rdbMedKopieSub"
        Me.rdbMedKopieSub.Size = New System.Drawing.Size(263, 17)
        Me.rdbMedKopieSub.TabIndex = 3
        Me.rdbMedKopieSub.TabStop = True
        Me.rdbMedKopieSub.Text = "Unterverzeichnis ""\med"" vom Ausgabeverzeichnis"
        Me.rdbMedKopieSub.UseVisualStyleBackColor = True
        '
        'rdbMedKopieAus
        '
        Me.rdbMedKopieAus.AutoSize = True
        Me.rdbMedKopieAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbMedKopieAus.Location = New System.Drawing.Point(12, 31)
        Me.rdbMedKopieAus.Name = "rdbMedKopieAus"
        Me.rdbMedKopieAus.Size = New System.Drawing.Size(120, 17)
        Me.rdbMedKopieAus.TabIndex = 3
        Me.rdbMedKopieAus.Text = "Ausgabeverzeichnis"
        Me.rdbMedKopieAus.UseVisualStyleBackColor = True
        '
        'chkInetFiles
        '
        Me.chkInetFiles.AutoSize = True
        Me.chkInetFiles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInetFiles.Location = New System.Drawing.Point(12, 48)
        Me.chkInetFiles.Name = "chkInetFiles"
        Me.chkInetFiles.Size = New System.Drawing.Size(129, 17)
        Me.chkInetFiles.TabIndex = 2
        Me.chkInetFiles.Text = "auch Internet Dateien"
        '
        'tabSort
        '
        Me.tabSort.BackColor = System.Drawing.SystemColors.Control
        Me.tabSort.Controls.Add(Me.grpSortDatGp)
        Me.tabSort.Location = New System.Drawing.Point(4, 22)
        Me.tabSort.Name = "tabSort"
        Me.tabSort.Size = New System.Drawing.Size(536, 345)
        Me.tabSort.TabIndex = 4
        Me.tabSort.Text = "Sortierung Datengruppen"
        '
        'grpSortDatGp
        '
        Me.grpSortDatGp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpSortDatGp.BackColor = System.Drawing.SystemColors.Control
        Me.grpSortDatGp.Controls.Add(Me.lblSrtExp3)
        Me.grpSortDatGp.Controls.Add(Me.lblSrtExp2)
        Me.grpSortDatGp.Controls.Add(Me.grpSpecSort)
        Me.grpSortDatGp.Controls.Add(Me.lblDatGrpExp)
        Me.grpSortDatGp.Controls.Add(Me.lblSrtExp1)
        Me.grpSortDatGp.Controls.Add(Me.lblDatGrp)
        Me.grpSortDatGp.Controls.Add(Me.cmbDatGrp)
        Me.grpSortDatGp.Controls.Add(Me.grpDatGrp)
        Me.grpSortDatGp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortDatGp.Location = New System.Drawing.Point(8, 8)
        Me.grpSortDatGp.Name = "grpSortDatGp"
        Me.grpSortDatGp.Size = New System.Drawing.Size(522, 332)
        Me.grpSortDatGp.TabIndex = 266
        Me.grpSortDatGp.TabStop = False
        Me.grpSortDatGp.Text = "GroupBox1"
        '
        'lblSrtExp3
        '
        Me.lblSrtExp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtExp3.Location = New System.Drawing.Point(8, 88)
        Me.lblSrtExp3.Name = "lblSrtExp3"
        Me.lblSrtExp3.Size = New System.Drawing.Size(309, 96)
        Me.lblSrtExp3.TabIndex = 268
        Me.lblSrtExp3.Text = "Diese Sortierung gilt ausschliesslich für die ""Endnoten"" Verzeichnisliste."
        Me.lblSrtExp3.Visible = False
        '
        'lblSrtExp2
        '
        Me.lblSrtExp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtExp2.Location = New System.Drawing.Point(8, 88)
        Me.lblSrtExp2.Name = "lblSrtExp2"
        Me.lblSrtExp2.Size = New System.Drawing.Size(309, 96)
        Me.lblSrtExp2.TabIndex = 265
        Me.lblSrtExp2.Text = "Die zusätzlichen Stufe-2 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tags gelten für alle 4 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gruppen"
        Me.lblSrtExp2.Visible = False
        '
        'grpSpecSort
        '
        Me.grpSpecSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpSpecSort.Controls.Add(Me.chkSourFam)
        Me.grpSpecSort.Controls.Add(Me.chkOvD)
        Me.grpSpecSort.Controls.Add(Me.chkPvK)
        Me.grpSpecSort.Controls.Add(Me.chkSourName)
        Me.grpSpecSort.Controls.Add(Me.chkReliTauf)
        Me.grpSpecSort.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSpecSort.Location = New System.Drawing.Point(9, 187)
        Me.grpSpecSort.Name = "grpSpecSort"
        Me.grpSpecSort.Size = New System.Drawing.Size(308, 136)
        Me.grpSpecSort.TabIndex = 267
        Me.grpSpecSort.TabStop = False
        Me.grpSpecSort.Text = "Spezielle Sortierung"
        '
        'chkSourFam
        '
        Me.chkSourFam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSourFam.AutoSize = True
        Me.chkSourFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSourFam.Location = New System.Drawing.Point(120, 77)
        Me.chkSourFam.Name = "chkSourFam"
        Me.chkSourFam.Size = New System.Drawing.Size(179, 17)
        Me.chkSourFam.TabIndex = 270
        Me.chkSourFam.Text = "Sortiere ""Quelle Familie"" zu ""oo"""
        Me.chkSourFam.UseVisualStyleBackColor = True
        '
        'chkOvD
        '
        Me.chkOvD.AutoSize = True
        Me.chkOvD.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOvD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOvD.Location = New System.Drawing.Point(12, 16)
        Me.chkOvD.Name = "chkOvD"
        Me.chkOvD.Size = New System.Drawing.Size(258, 30)
        Me.chkOvD.TabIndex = 269
        Me.chkOvD.Text = "Ort vor Datum für Geburt, Taufe, Tod, Bestattung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Heirat, Scheidung"
        '
        'chkPvK
        '
        Me.chkPvK.AutoSize = True
        Me.chkPvK.Enabled = False
        Me.chkPvK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPvK.Location = New System.Drawing.Point(12, 46)
        Me.chkPvK.Name = "chkPvK"
        Me.chkPvK.Size = New System.Drawing.Size(111, 17)
        Me.chkPvK.TabIndex = 268
        Me.chkPvK.Text = "Partner vor Kinder"
        '
        'chkSourName
        '
        Me.chkSourName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSourName.AutoSize = True
        Me.chkSourName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSourName.Location = New System.Drawing.Point(120, 94)
        Me.chkSourName.Name = "chkSourName"
        Me.chkSourName.Size = New System.Drawing.Size(186, 17)
        Me.chkSourName.TabIndex = 266
        Me.chkSourName.Text = "Sortiere ""Quelle Person"" zu Name"
        '
        'chkReliTauf
        '
        Me.chkReliTauf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkReliTauf.AutoSize = True
        Me.chkReliTauf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReliTauf.Location = New System.Drawing.Point(120, 111)
        Me.chkReliTauf.Name = "chkReliTauf"
        Me.chkReliTauf.Size = New System.Drawing.Size(157, 17)
        Me.chkReliTauf.TabIndex = 266
        Me.chkReliTauf.Text = "Ausgabe Religion bei Taufe"
        '
        'lblDatGrpExp
        '
        Me.lblDatGrpExp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatGrpExp.Location = New System.Drawing.Point(8, 16)
        Me.lblDatGrpExp.Name = "lblDatGrpExp"
        Me.lblDatGrpExp.Size = New System.Drawing.Size(152, 40)
        Me.lblDatGrpExp.TabIndex = 264
        Me.lblDatGrpExp.Text = "Wahl der Datengruppe, danach bearbeiten der Daten"
        '
        'lblSrtExp1
        '
        Me.lblSrtExp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtExp1.Location = New System.Drawing.Point(8, 54)
        Me.lblSrtExp1.Name = "lblSrtExp1"
        Me.lblSrtExp1.Size = New System.Drawing.Size(152, 32)
        Me.lblSrtExp1.TabIndex = 263
        Me.lblSrtExp1.Text = "Selektiere Element und verschiebe"
        '
        'lblDatGrp
        '
        Me.lblDatGrp.AutoSize = True
        Me.lblDatGrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatGrp.Location = New System.Drawing.Point(172, 16)
        Me.lblDatGrp.Name = "lblDatGrp"
        Me.lblDatGrp.Size = New System.Drawing.Size(69, 13)
        Me.lblDatGrp.TabIndex = 8
        Me.lblDatGrp.Text = "Datengruppe"
        '
        'cmbDatGrp
        '
        Me.cmbDatGrp.DisplayMember = "0"
        Me.cmbDatGrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDatGrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbDatGrp.Location = New System.Drawing.Point(172, 32)
        Me.cmbDatGrp.MaxDropDownItems = 6
        Me.cmbDatGrp.Name = "cmbDatGrp"
        Me.cmbDatGrp.Size = New System.Drawing.Size(148, 21)
        Me.cmbDatGrp.TabIndex = 0
        '
        'grpDatGrp
        '
        Me.grpDatGrp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpDatGrp.Controls.Add(Me.cmdSrtNew)
        Me.grpDatGrp.Controls.Add(Me.lstDatGrp)
        Me.grpDatGrp.Controls.Add(Me.cmdSrtFst)
        Me.grpDatGrp.Controls.Add(Me.cmdSrtLst)
        Me.grpDatGrp.Controls.Add(Me.cmdSrtDwn)
        Me.grpDatGrp.Controls.Add(Me.cmdSrtUp)
        Me.grpDatGrp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDatGrp.Location = New System.Drawing.Point(326, 9)
        Me.grpDatGrp.Name = "grpDatGrp"
        Me.grpDatGrp.Size = New System.Drawing.Size(188, 314)
        Me.grpDatGrp.TabIndex = 9
        Me.grpDatGrp.TabStop = False
        Me.grpDatGrp.Text = "Personendaten"
        '
        'cmdSrtNew
        '
        Me.cmdSrtNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSrtNew.Image = My.Resources.Resources.init
        Me.cmdSrtNew.Location = New System.Drawing.Point(144, 280)
        Me.cmdSrtNew.Name = "cmdSrtNew"
        Me.cmdSrtNew.Size = New System.Drawing.Size(23, 24)
        Me.cmdSrtNew.TabIndex = 2
        '
        'lstDatGrp
        '
        Me.lstDatGrp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstDatGrp.Location = New System.Drawing.Point(8, 18)
        Me.lstDatGrp.Name = "lstDatGrp"
        Me.lstDatGrp.Size = New System.Drawing.Size(170, 251)
        Me.lstDatGrp.TabIndex = 0
        '
        'cmdSrtFst
        '
        Me.cmdSrtFst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtFst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSrtFst.Image = My.Resources.Resources.o2
        Me.cmdSrtFst.Location = New System.Drawing.Point(32, 282)
        Me.cmdSrtFst.Name = "cmdSrtFst"
        Me.cmdSrtFst.Size = New System.Drawing.Size(20, 18)
        Me.cmdSrtFst.TabIndex = 0
        '
        'cmdSrtLst
        '
        Me.cmdSrtLst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtLst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSrtLst.Image = My.Resources.Resources.u2
        Me.cmdSrtLst.Location = New System.Drawing.Point(104, 282)
        Me.cmdSrtLst.Name = "cmdSrtLst"
        Me.cmdSrtLst.Size = New System.Drawing.Size(20, 18)
        Me.cmdSrtLst.TabIndex = 1
        '
        'cmdSrtDwn
        '
        Me.cmdSrtDwn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtDwn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSrtDwn.Image = My.Resources.Resources.u1
        Me.cmdSrtDwn.Location = New System.Drawing.Point(80, 282)
        Me.cmdSrtDwn.Name = "cmdSrtDwn"
        Me.cmdSrtDwn.Size = New System.Drawing.Size(20, 18)
        Me.cmdSrtDwn.TabIndex = 2
        '
        'cmdSrtUp
        '
        Me.cmdSrtUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSrtUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSrtUp.Image = My.Resources.Resources.o1
        Me.cmdSrtUp.Location = New System.Drawing.Point(56, 282)
        Me.cmdSrtUp.Name = "cmdSrtUp"
        Me.cmdSrtUp.Size = New System.Drawing.Size(20, 18)
        Me.cmdSrtUp.TabIndex = 1
        '
        'tabSrtAus
        '
        Me.tabSrtAus.BackColor = System.Drawing.SystemColors.Control
        Me.tabSrtAus.Controls.Add(Me.grpSortAus)
        Me.tabSrtAus.Location = New System.Drawing.Point(4, 22)
        Me.tabSrtAus.Name = "tabSrtAus"
        Me.tabSrtAus.Size = New System.Drawing.Size(536, 345)
        Me.tabSrtAus.TabIndex = 5
        Me.tabSrtAus.Text = "Sortierung Ausgabe"
        '
        'grpSortAus
        '
        Me.grpSortAus.BackColor = System.Drawing.SystemColors.Control
        Me.grpSortAus.Controls.Add(Me.grpSrtVorNach)
        Me.grpSortAus.Controls.Add(Me.grpDatSrt)
        Me.grpSortAus.Controls.Add(Me.lblSrtSoDatExp3)
        Me.grpSortAus.Controls.Add(Me.grpLayoutSort)
        Me.grpSortAus.Controls.Add(Me.grpSoDat)
        Me.grpSortAus.Controls.Add(Me.grpSrtIdx)
        Me.grpSortAus.Controls.Add(Me.lblSrtSoDatExp1)
        Me.grpSortAus.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSortAus.Location = New System.Drawing.Point(8, 8)
        Me.grpSortAus.Name = "grpSortAus"
        Me.grpSortAus.Size = New System.Drawing.Size(520, 330)
        Me.grpSortAus.TabIndex = 7
        Me.grpSortAus.TabStop = False
        Me.grpSortAus.Text = "Ausgabe Sortierung der Familien/Personen"
        '
        'grpSrtVorNach
        '
        Me.grpSrtVorNach.Controls.Add(Me.chkSrtNnCode46)
        Me.grpSrtVorNach.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSrtVorNach.Location = New System.Drawing.Point(8, 240)
        Me.grpSrtVorNach.Name = "grpSrtVorNach"
        Me.grpSrtVorNach.Size = New System.Drawing.Size(210, 65)
        Me.grpSrtVorNach.TabIndex = 82
        Me.grpSrtVorNach.TabStop = False
        Me.grpSrtVorNach.Text = "Spezielle Sortierung Vorfahren / Nachkommen"
        '
        'chkSrtNnCode46
        '
        Me.chkSrtNnCode46.AutoSize = True
        Me.chkSrtNnCode46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSrtNnCode46.Location = New System.Drawing.Point(12, 32)
        Me.chkSrtNnCode46.Name = "chkSrtNnCode46"
        Me.chkSrtNnCode46.Size = New System.Drawing.Size(126, 17)
        Me.chkSrtNnCode46.TabIndex = 270
        Me.chkSrtNnCode46.Text = "Nachname + CodeNr"
        '
        'grpDatSrt
        '
        Me.grpDatSrt.Controls.Add(Me.rdbDatSrt2)
        Me.grpDatSrt.Controls.Add(Me.rdbDatSrt1)
        Me.grpDatSrt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDatSrt.Location = New System.Drawing.Point(8, 195)
        Me.grpDatSrt.Name = "grpDatSrt"
        Me.grpDatSrt.Size = New System.Drawing.Size(210, 42)
        Me.grpDatSrt.TabIndex = 7
        Me.grpDatSrt.TabStop = False
        Me.grpDatSrt.Text = "Sortier fehlendes Datum an ..."
        '
        'rdbDatSrt2
        '
        Me.rdbDatSrt2.AutoSize = True
        Me.rdbDatSrt2.Checked = True
        Me.rdbDatSrt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDatSrt2.Location = New System.Drawing.Point(124, 16)
        Me.rdbDatSrt2.Name = "rdbDatSrt2"
        Me.rdbDatSrt2.Size = New System.Drawing.Size(70, 17)
        Me.rdbDatSrt2.TabIndex = 24
        Me.rdbDatSrt2.TabStop = True
        Me.rdbDatSrt2.Text = "das Ende"
        Me.rdbDatSrt2.UseVisualStyleBackColor = True
        '
        'rdbDatSrt1
        '
        Me.rdbDatSrt1.AutoSize = True
        Me.rdbDatSrt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDatSrt1.Location = New System.Drawing.Point(16, 16)
        Me.rdbDatSrt1.Name = "rdbDatSrt1"
        Me.rdbDatSrt1.Size = New System.Drawing.Size(80, 17)
        Me.rdbDatSrt1.TabIndex = 23
        Me.rdbDatSrt1.Text = "den Anfang"
        Me.rdbDatSrt1.UseVisualStyleBackColor = True
        '
        'lblSrtSoDatExp3
        '
        Me.lblSrtSoDatExp3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSrtSoDatExp3.AutoSize = True
        Me.lblSrtSoDatExp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtSoDatExp3.Location = New System.Drawing.Point(224, 308)
        Me.lblSrtSoDatExp3.Name = "lblSrtSoDatExp3"
        Me.lblSrtSoDatExp3.Size = New System.Drawing.Size(279, 13)
        Me.lblSrtSoDatExp3.TabIndex = 26
        Me.lblSrtSoDatExp3.Text = "Schaltknopf ""Schließen"" nur bei fehlerfreier Eingabe aktiv"
        '
        'grpLayoutSort
        '
        Me.grpLayoutSort.Controls.Add(Me.chkSrtUmlDuden)
        Me.grpLayoutSort.Controls.Add(Me.pnlSort)
        Me.grpLayoutSort.Controls.Add(Me.chkSrtLedMut)
        Me.grpLayoutSort.Controls.Add(Me.pnlSortPK)
        Me.grpLayoutSort.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpLayoutSort.Location = New System.Drawing.Point(227, 195)
        Me.grpLayoutSort.Name = "grpLayoutSort"
        Me.grpLayoutSort.Size = New System.Drawing.Size(283, 110)
        Me.grpLayoutSort.TabIndex = 81
        Me.grpLayoutSort.TabStop = False
        Me.grpLayoutSort.Text = "Sortieroptionen"
        '
        'chkSrtUmlDuden
        '
        Me.chkSrtUmlDuden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSrtUmlDuden.AutoSize = True
        Me.chkSrtUmlDuden.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSrtUmlDuden.Location = New System.Drawing.Point(12, 80)
        Me.chkSrtUmlDuden.Name = "chkSrtUmlDuden"
        Me.chkSrtUmlDuden.Size = New System.Drawing.Size(210, 17)
        Me.chkSrtUmlDuden.TabIndex = 78
        Me.chkSrtUmlDuden.Text = "Deutsche Umlaute nach Duden sortiert"
        '
        'pnlSort
        '
        Me.pnlSort.Controls.Add(Me.cmbSort)
        Me.pnlSort.Controls.Add(Me.lblSort)
        Me.pnlSort.Location = New System.Drawing.Point(7, 14)
        Me.pnlSort.Name = "pnlSort"
        Me.pnlSort.Size = New System.Drawing.Size(196, 23)
        Me.pnlSort.TabIndex = 28
        '
        'cmbSort
        '
        Me.cmbSort.Items.AddRange(New Object() {"Geburt", "Partnerschaft"})
        Me.cmbSort.Location = New System.Drawing.Point(106, 1)
        Me.cmbSort.MaxDropDownItems = 2
        Me.cmbSort.Name = "cmbSort"
        Me.cmbSort.Size = New System.Drawing.Size(86, 21)
        Me.cmbSort.TabIndex = 10
        Me.cmbSort.Text = "Geburt"
        '
        'lblSort
        '
        Me.lblSort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSort.Location = New System.Drawing.Point(1, 3)
        Me.lblSort.Name = "lblSort"
        Me.lblSort.Size = New System.Drawing.Size(105, 16)
        Me.lblSort.TabIndex = 54
        Me.lblSort.Text = "Sortier Datum nach:"
        Me.lblSort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSrtLedMut
        '
        Me.chkSrtLedMut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSrtLedMut.AutoSize = True
        Me.chkSrtLedMut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSrtLedMut.Location = New System.Drawing.Point(12, 63)
        Me.chkSrtLedMut.Name = "chkSrtLedMut"
        Me.chkSrtLedMut.Size = New System.Drawing.Size(224, 17)
        Me.chkSrtLedMut.TabIndex = 77
        Me.chkSrtLedMut.Text = "Sortier ledige Mütter  nach Mädchenname"
        '
        'pnlSortPK
        '
        Me.pnlSortPK.Controls.Add(Me.lblSortPK)
        Me.pnlSortPK.Controls.Add(Me.chkSortK)
        Me.pnlSortPK.Controls.Add(Me.chkSortP)
        Me.pnlSortPK.Location = New System.Drawing.Point(5, 39)
        Me.pnlSortPK.Name = "pnlSortPK"
        Me.pnlSortPK.Size = New System.Drawing.Size(270, 23)
        Me.pnlSortPK.TabIndex = 79
        '
        'lblSortPK
        '
        Me.lblSortPK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSortPK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortPK.Location = New System.Drawing.Point(1, 3)
        Me.lblSortPK.Name = "lblSortPK"
        Me.lblSortPK.Size = New System.Drawing.Size(114, 16)
        Me.lblSortPK.TabIndex = 54
        Me.lblSortPK.Text = "KEINE Sortierung der:"
        Me.lblSortPK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSortK
        '
        Me.chkSortK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSortK.AutoSize = True
        Me.chkSortK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSortK.Location = New System.Drawing.Point(116, 4)
        Me.chkSortK.Name = "chkSortK"
        Me.chkSortK.Size = New System.Drawing.Size(56, 17)
        Me.chkSortK.TabIndex = 8
        Me.chkSortK.Text = "Kinder"
        '
        'chkSortP
        '
        Me.chkSortP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSortP.AutoSize = True
        Me.chkSortP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSortP.Location = New System.Drawing.Point(195, 4)
        Me.chkSortP.Name = "chkSortP"
        Me.chkSortP.Size = New System.Drawing.Size(60, 17)
        Me.chkSortP.TabIndex = 8
        Me.chkSortP.Text = "Partner"
        '
        'grpSoDat
        '
        Me.grpSoDat.Controls.Add(Me.chkSoDatAus)
        Me.grpSoDat.Controls.Add(Me.cmbSoDat)
        Me.grpSoDat.Controls.Add(Me.cmdLoeSoDat)
        Me.grpSoDat.Controls.Add(Me.lblSoDat3)
        Me.grpSoDat.Controls.Add(Me.lblSoDat2)
        Me.grpSoDat.Controls.Add(Me.lblSoDat1)
        Me.grpSoDat.Controls.Add(Me.txtSoDat2)
        Me.grpSoDat.Controls.Add(Me.txtSoDat1)
        Me.grpSoDat.Controls.Add(Me.txtSoDat3)
        Me.grpSoDat.Controls.Add(Me.lblSrtSoDatExp2)
        Me.grpSoDat.Controls.Add(Me.chkSoDat)
        Me.grpSoDat.Controls.Add(Me.lblSoDat)
        Me.grpSoDat.Controls.Add(Me.lblSoDat0)
        Me.grpSoDat.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSoDat.Location = New System.Drawing.Point(166, 60)
        Me.grpSoDat.Name = "grpSoDat"
        Me.grpSoDat.Size = New System.Drawing.Size(346, 132)
        Me.grpSoDat.TabIndex = 0
        Me.grpSoDat.TabStop = False
        Me.grpSoDat.Text = "Definition Sonder Datenfeld"
        '
        'chkSoDatAus
        '
        Me.chkSoDatAus.AutoSize = True
        Me.chkSoDatAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSoDatAus.Location = New System.Drawing.Point(160, 16)
        Me.chkSoDatAus.Name = "chkSoDatAus"
        Me.chkSoDatAus.Size = New System.Drawing.Size(171, 17)
        Me.chkSoDatAus.TabIndex = 1
        Me.chkSoDatAus.Text = "Ausgabe Sonderfeld in 1. Zeile"
        '
        'cmbSoDat
        '
        Me.cmbSoDat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSoDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbSoDat.Items.AddRange(New Object() {"00", "15 Kartei-Nr", "26 DB-Id", "18 Lebensort", "20 Heimatort", "02 Familienname", "04 Geb-Ort", "10 Tod-Ort", "09 Tod-Datum"})
        Me.cmbSoDat.Location = New System.Drawing.Point(24, 53)
        Me.cmbSoDat.MaxDropDownItems = 9
        Me.cmbSoDat.Name = "cmbSoDat"
        Me.cmbSoDat.Size = New System.Drawing.Size(104, 21)
        Me.cmbSoDat.TabIndex = 5
        '
        'cmdLoeSoDat
        '
        Me.cmdLoeSoDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoeSoDat.Image = My.Resources.Resources.xk
        Me.cmdLoeSoDat.Location = New System.Drawing.Point(134, 29)
        Me.cmdLoeSoDat.Name = "cmdLoeSoDat"
        Me.cmdLoeSoDat.Size = New System.Drawing.Size(16, 20)
        Me.cmdLoeSoDat.TabIndex = 6
        '
        'lblSoDat3
        '
        Me.lblSoDat3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoDat3.Location = New System.Drawing.Point(7, 97)
        Me.lblSoDat3.Name = "lblSoDat3"
        Me.lblSoDat3.Size = New System.Drawing.Size(12, 16)
        Me.lblSoDat3.TabIndex = 10
        Me.lblSoDat3.Text = "2"
        '
        'lblSoDat2
        '
        Me.lblSoDat2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoDat2.Location = New System.Drawing.Point(7, 76)
        Me.lblSoDat2.Name = "lblSoDat2"
        Me.lblSoDat2.Size = New System.Drawing.Size(12, 16)
        Me.lblSoDat2.TabIndex = 9
        Me.lblSoDat2.Text = "2"
        '
        'lblSoDat1
        '
        Me.lblSoDat1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoDat1.Location = New System.Drawing.Point(8, 55)
        Me.lblSoDat1.Name = "lblSoDat1"
        Me.lblSoDat1.Size = New System.Drawing.Size(8, 16)
        Me.lblSoDat1.TabIndex = 8
        Me.lblSoDat1.Text = "1"
        '
        'txtSoDat2
        '
        Me.txtSoDat2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSoDat2.Location = New System.Drawing.Point(22, 74)
        Me.txtSoDat2.Name = "txtSoDat2"
        Me.txtSoDat2.Size = New System.Drawing.Size(130, 20)
        Me.txtSoDat2.TabIndex = 3
        Me.txtSoDat2.Text = "TAG_2 xxx"
        '
        'txtSoDat1
        '
        Me.txtSoDat1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSoDat1.Location = New System.Drawing.Point(22, 53)
        Me.txtSoDat1.Name = "txtSoDat1"
        Me.txtSoDat1.Size = New System.Drawing.Size(130, 20)
        Me.txtSoDat1.TabIndex = 2
        Me.txtSoDat1.Text = "TAG_1 xxx"
        '
        'txtSoDat3
        '
        Me.txtSoDat3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSoDat3.Location = New System.Drawing.Point(22, 95)
        Me.txtSoDat3.Name = "txtSoDat3"
        Me.txtSoDat3.Size = New System.Drawing.Size(130, 20)
        Me.txtSoDat3.TabIndex = 4
        Me.txtSoDat3.Text = "TAG_2 xxx"
        '
        'lblSrtSoDatExp2
        '
        Me.lblSrtSoDatExp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtSoDatExp2.Location = New System.Drawing.Point(160, 36)
        Me.lblSrtSoDatExp2.Name = "lblSrtSoDatExp2"
        Me.lblSrtSoDatExp2.Size = New System.Drawing.Size(184, 92)
        Me.lblSrtSoDatExp2.TabIndex = 7
        Me.lblSrtSoDatExp2.Text = "Benennung"
        '
        'chkSoDat
        '
        Me.chkSoDat.AutoSize = True
        Me.chkSoDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSoDat.Location = New System.Drawing.Point(8, 16)
        Me.chkSoDat.Name = "chkSoDat"
        Me.chkSoDat.Size = New System.Drawing.Size(118, 17)
        Me.chkSoDat.TabIndex = 0
        Me.chkSoDat.Text = "Standard Datenfeld"
        '
        'lblSoDat
        '
        Me.lblSoDat.AutoSize = True
        Me.lblSoDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoDat.Location = New System.Drawing.Point(24, 36)
        Me.lblSoDat.Name = "lblSoDat"
        Me.lblSoDat.Size = New System.Drawing.Size(53, 13)
        Me.lblSoDat.TabIndex = 25
        Me.lblSoDat.Text = "Datenfeld"
        '
        'lblSoDat0
        '
        Me.lblSoDat0.AutoSize = True
        Me.lblSoDat0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoDat0.Location = New System.Drawing.Point(8, 38)
        Me.lblSoDat0.Name = "lblSoDat0"
        Me.lblSoDat0.Size = New System.Drawing.Size(78, 13)
        Me.lblSoDat0.TabIndex = 26
        Me.lblSoDat0.Text = "0  @I12@INDI"
        '
        'grpSrtIdx
        '
        Me.grpSrtIdx.Controls.Add(Me.cmdSrtNeu)
        Me.grpSrtIdx.Controls.Add(Me.lblSrtPri4)
        Me.grpSrtIdx.Controls.Add(Me.lblSrtPri3)
        Me.grpSrtIdx.Controls.Add(Me.lblSrtPri2)
        Me.grpSrtIdx.Controls.Add(Me.lblSrtPri1)
        Me.grpSrtIdx.Controls.Add(Me.cmbSrt4)
        Me.grpSrtIdx.Controls.Add(Me.cmbSrt3)
        Me.grpSrtIdx.Controls.Add(Me.cmbSrt2)
        Me.grpSrtIdx.Controls.Add(Me.cmbSrt1)
        Me.grpSrtIdx.Controls.Add(Me.lblSrtIdx2)
        Me.grpSrtIdx.Controls.Add(Me.lblSrtIdx1)
        Me.grpSrtIdx.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSrtIdx.Location = New System.Drawing.Point(8, 60)
        Me.grpSrtIdx.Name = "grpSrtIdx"
        Me.grpSrtIdx.Size = New System.Drawing.Size(152, 132)
        Me.grpSrtIdx.TabIndex = 1
        Me.grpSrtIdx.TabStop = False
        Me.grpSrtIdx.Text = "Personen Sortierfolge"
        '
        'cmdSrtNeu
        '
        Me.cmdSrtNeu.Image = My.Resources.Resources.xk
        Me.cmdSrtNeu.Location = New System.Drawing.Point(123, 13)
        Me.cmdSrtNeu.Name = "cmdSrtNeu"
        Me.cmdSrtNeu.Size = New System.Drawing.Size(16, 20)
        Me.cmdSrtNeu.TabIndex = 4
        '
        'lblSrtPri4
        '
        Me.lblSrtPri4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtPri4.Location = New System.Drawing.Point(20, 105)
        Me.lblSrtPri4.Name = "lblSrtPri4"
        Me.lblSrtPri4.Size = New System.Drawing.Size(16, 16)
        Me.lblSrtPri4.TabIndex = 53
        Me.lblSrtPri4.Text = "4:"
        Me.lblSrtPri4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSrtPri3
        '
        Me.lblSrtPri3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtPri3.Location = New System.Drawing.Point(20, 83)
        Me.lblSrtPri3.Name = "lblSrtPri3"
        Me.lblSrtPri3.Size = New System.Drawing.Size(16, 16)
        Me.lblSrtPri3.TabIndex = 52
        Me.lblSrtPri3.Text = "3:"
        Me.lblSrtPri3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSrtPri2
        '
        Me.lblSrtPri2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtPri2.Location = New System.Drawing.Point(20, 61)
        Me.lblSrtPri2.Name = "lblSrtPri2"
        Me.lblSrtPri2.Size = New System.Drawing.Size(16, 16)
        Me.lblSrtPri2.TabIndex = 51
        Me.lblSrtPri2.Text = "2:"
        Me.lblSrtPri2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSrtPri1
        '
        Me.lblSrtPri1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtPri1.Location = New System.Drawing.Point(20, 39)
        Me.lblSrtPri1.Name = "lblSrtPri1"
        Me.lblSrtPri1.Size = New System.Drawing.Size(16, 16)
        Me.lblSrtPri1.TabIndex = 50
        Me.lblSrtPri1.Text = "1:"
        Me.lblSrtPri1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSrt4
        '
        Me.cmbSrt4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSrt4.Items.AddRange(New Object() {"", "Nachname", "Vorname", "* Datum", "Sonderfeld"})
        Me.cmbSrt4.Location = New System.Drawing.Point(44, 103)
        Me.cmbSrt4.Name = "cmbSrt4"
        Me.cmbSrt4.Size = New System.Drawing.Size(96, 21)
        Me.cmbSrt4.TabIndex = 3
        '
        'cmbSrt3
        '
        Me.cmbSrt3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSrt3.Items.AddRange(New Object() {"", "Nachname", "Vorname", "* Datum", "Sonderfeld"})
        Me.cmbSrt3.Location = New System.Drawing.Point(44, 81)
        Me.cmbSrt3.Name = "cmbSrt3"
        Me.cmbSrt3.Size = New System.Drawing.Size(96, 21)
        Me.cmbSrt3.TabIndex = 2
        '
        'cmbSrt2
        '
        Me.cmbSrt2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSrt2.Items.AddRange(New Object() {"", "Nachname", "Vorname", "* Datum", "Sonderfeld"})
        Me.cmbSrt2.Location = New System.Drawing.Point(44, 59)
        Me.cmbSrt2.Name = "cmbSrt2"
        Me.cmbSrt2.Size = New System.Drawing.Size(96, 21)
        Me.cmbSrt2.TabIndex = 1
        '
        'cmbSrt1
        '
        Me.cmbSrt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSrt1.Items.AddRange(New Object() {"", "Nachname", "Vorname", "* Datum", "Sonderfeld"})
        Me.cmbSrt1.Location = New System.Drawing.Point(44, 37)
        Me.cmbSrt1.Name = "cmbSrt1"
        Me.cmbSrt1.Size = New System.Drawing.Size(96, 21)
        Me.cmbSrt1.TabIndex = 0
        '
        'lblSrtIdx2
        '
        Me.lblSrtIdx2.AutoSize = True
        Me.lblSrtIdx2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtIdx2.Location = New System.Drawing.Point(48, 19)
        Me.lblSrtIdx2.Name = "lblSrtIdx2"
        Me.lblSrtIdx2.Size = New System.Drawing.Size(53, 13)
        Me.lblSrtIdx2.TabIndex = 25
        Me.lblSrtIdx2.Text = "Datenfeld"
        '
        'lblSrtIdx1
        '
        Me.lblSrtIdx1.AutoSize = True
        Me.lblSrtIdx1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtIdx1.Location = New System.Drawing.Point(8, 19)
        Me.lblSrtIdx1.Name = "lblSrtIdx1"
        Me.lblSrtIdx1.Size = New System.Drawing.Size(33, 13)
        Me.lblSrtIdx1.TabIndex = 7
        Me.lblSrtIdx1.Text = "Priorit"
        '
        'lblSrtSoDatExp1
        '
        Me.lblSrtSoDatExp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSrtSoDatExp1.Location = New System.Drawing.Point(8, 16)
        Me.lblSrtSoDatExp1.Name = "lblSrtSoDatExp1"
        Me.lblSrtSoDatExp1.Size = New System.Drawing.Size(504, 40)
        Me.lblSrtSoDatExp1.TabIndex = 7
        Me.lblSrtSoDatExp1.Text = "Benennung"
        '
        'lblSrtSoDatExp4
        '
        Me.lblSrtSoDatExp4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSrtSoDatExp4.ForeColor = System.Drawing.Color.Red
        Me.lblSrtSoDatExp4.Location = New System.Drawing.Point(109, 436)
        Me.lblSrtSoDatExp4.Name = "lblSrtSoDatExp4"
        Me.lblSrtSoDatExp4.Size = New System.Drawing.Size(342, 40)
        Me.lblSrtSoDatExp4.TabIndex = 27
        Me.lblSrtSoDatExp4.Text = "Benennung"
        Me.lblSrtSoDatExp4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grpBericht
        '
        Me.grpBericht.Controls.Add(Me.nudAnzGenerat)
        Me.grpBericht.Controls.Add(Me.lblAnzGenerat)
        Me.grpBericht.Controls.Add(Me.cmbNrSchema)
        Me.grpBericht.Controls.Add(Me.lblNrSchema)
        Me.grpBericht.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpBericht.Location = New System.Drawing.Point(8, 8)
        Me.grpBericht.Name = "grpBericht"
        Me.grpBericht.Size = New System.Drawing.Size(544, 50)
        Me.grpBericht.TabIndex = 0
        Me.grpBericht.TabStop = False
        Me.grpBericht.Text = "Berichtswahl"
        '
        'nudAnzGenerat
        '
        Me.nudAnzGenerat.Location = New System.Drawing.Point(320, 18)
        Me.nudAnzGenerat.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudAnzGenerat.Name = "nudAnzGenerat"
        Me.nudAnzGenerat.Size = New System.Drawing.Size(36, 20)
        Me.nudAnzGenerat.TabIndex = 2
        Me.nudAnzGenerat.Tag = ""
        Me.nudAnzGenerat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAnzGenerat
        '
        Me.lblAnzGenerat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnzGenerat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAnzGenerat.Location = New System.Drawing.Point(232, 20)
        Me.lblAnzGenerat.Name = "lblAnzGenerat"
        Me.lblAnzGenerat.Size = New System.Drawing.Size(80, 16)
        Me.lblAnzGenerat.TabIndex = 21
        Me.lblAnzGenerat.Text = "Generationen:"
        Me.lblAnzGenerat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbNrSchema
        '
        Me.cmbNrSchema.DisplayMember = "0"
        Me.cmbNrSchema.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNrSchema.Items.AddRange(New Object() {"Kekule", "Saragossa", "Abboville"})
        Me.cmbNrSchema.Location = New System.Drawing.Point(96, 18)
        Me.cmbNrSchema.MaxDropDownItems = 3
        Me.cmbNrSchema.Name = "cmbNrSchema"
        Me.cmbNrSchema.Size = New System.Drawing.Size(80, 21)
        Me.cmbNrSchema.TabIndex = 1
        '
        'lblNrSchema
        '
        Me.lblNrSchema.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNrSchema.Location = New System.Drawing.Point(8, 20)
        Me.lblNrSchema.Name = "lblNrSchema"
        Me.lblNrSchema.Size = New System.Drawing.Size(80, 16)
        Me.lblNrSchema.TabIndex = 6
        Me.lblNrSchema.Text = "Nr-Schema:"
        Me.lblNrSchema.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdNeu
        '
        Me.cmdNeu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNeu.Location = New System.Drawing.Point(22, 444)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(76, 24)
        Me.cmdNeu.TabIndex = 2
        Me.cmdNeu.Text = "&Neu"
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(462, 444)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(76, 24)
        Me.cmdSchliessen.TabIndex = 3
        Me.cmdSchliessen.Text = "S&chließen"
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 400
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 100
        Me.ToolTip2.ReshowDelay = 80
        '
        'ToolTip3
        '
        Me.ToolTip3.AutomaticDelay = 400
        Me.ToolTip3.AutoPopDelay = 15000
        Me.ToolTip3.InitialDelay = 100
        Me.ToolTip3.ReshowDelay = 80
        '
        'ToolTip4
        '
        Me.ToolTip4.AutomaticDelay = 400
        Me.ToolTip4.AutoPopDelay = 30000
        Me.ToolTip4.InitialDelay = 100
        Me.ToolTip4.ReshowDelay = 80
        '
        'lblSonstOptRuf
        '
        Me.lblSonstOptRuf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSonstOptRuf.ForeColor = System.Drawing.Color.Red
        Me.lblSonstOptRuf.Location = New System.Drawing.Point(126, 444)
        Me.lblSonstOptRuf.Name = "lblSonstOptRuf"
        Me.lblSonstOptRuf.Size = New System.Drawing.Size(308, 26)
        Me.lblSonstOptRuf.TabIndex = 28
        Me.lblSonstOptRuf.Text = "Benennung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rufname"
        Me.lblSonstOptRuf.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkKiReli
        '
        Me.chkKiReli.AutoSize = True
        Me.chkKiReli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiReli.Location = New System.Drawing.Point(378, 204)
        Me.chkKiReli.Name = "chkKiReli"
        Me.chkKiReli.Size = New System.Drawing.Size(64, 17)
        Me.chkKiReli.TabIndex = 96
        Me.chkKiReli.Text = "Religion"
        Me.chkKiReli.UseVisualStyleBackColor = True
        '
        'FrmDatenfelder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 501)
        Me.Controls.Add(Me.lblSonstOptRuf)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.grpBericht)
        Me.Controls.Add(Me.cmdNeu)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.stsPanel)
        Me.Controls.Add(Me.lblSrtSoDatExp4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(576, 484)
        Me.Name = "FrmDatenfelder"
        Me.ShowInTaskbar = False
        Me.Text = "Datenfelder + Optionen Typ x"
        Me.stsPanel.ResumeLayout(False)
        Me.stsPanel.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.tabDatFeld.ResumeLayout(False)
        Me.grpDatFeld.ResumeLayout(False)
        Me.grpDatFeld.PerformLayout()
        Me.tabOptContent.ResumeLayout(False)
        Me.tabContent.ResumeLayout(False)
        Me.TabContent1.ResumeLayout(False)
        Me.TabContent1.PerformLayout()
        Me.grpOptCont.ResumeLayout(False)
        Me.grpOptCont.PerformLayout()
        Me.pnlStamm.ResumeLayout(False)
        Me.pnlStamm.PerformLayout()
        Me.grpOptContRela.ResumeLayout(False)
        Me.grpOptContRela.PerformLayout()
        Me.pnlOptContRela.ResumeLayout(False)
        Me.pnlOptContRela.PerformLayout()
        Me.TabContent2.ResumeLayout(False)
        Me.grpSuppPerson.ResumeLayout(False)
        Me.grpSuppPerson.PerformLayout()
        Me.pnlEli1.ResumeLayout(False)
        Me.pnlEli1.PerformLayout()
        Me.grpSuppType.ResumeLayout(False)
        Me.grpSuppType.PerformLayout()
        Me.grpResn.ResumeLayout(False)
        Me.grpResn.PerformLayout()
        Me.grpDateY.ResumeLayout(False)
        Me.grpDateY.PerformLayout()
        Me.tabOptLayout.ResumeLayout(False)
        Me.tabLayout.ResumeLayout(False)
        Me.tabLayout1.ResumeLayout(False)
        Me.grpFontDfNo.ResumeLayout(False)
        Me.grpFontDfNo.PerformLayout()
        CType(Me.nudFontDfNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFontDfNo.ResumeLayout(False)
        Me.pnlFontDfNo.PerformLayout()
        Me.grpOptLayout1.ResumeLayout(False)
        Me.grpOptLayout1.PerformLayout()
        Me.pnlLzHei.ResumeLayout(False)
        Me.pnlLzHei.PerformLayout()
        CType(Me.nudLzHei, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLayoutNote.ResumeLayout(False)
        Me.grpLayoutNote.PerformLayout()
        Me.tabLayout2.ResumeLayout(False)
        Me.grpAgeTrim.ResumeLayout(False)
        Me.grpAgeTrim.PerformLayout()
        Me.grpSonstOptExid.ResumeLayout(False)
        Me.grpSonstOptExid.PerformLayout()
        Me.grpSonstOptDB.ResumeLayout(False)
        Me.grpSonstOptDB.PerformLayout()
        Me.grpOccuIn.ResumeLayout(False)
        Me.grpOccuIn.PerformLayout()
        Me.grpSonstOptAltName.ResumeLayout(False)
        Me.grpSonstOptAltName.PerformLayout()
        Me.pnlAltName.ResumeLayout(False)
        Me.grpSonstOptRuf.ResumeLayout(False)
        Me.grpSonstOptRuf.PerformLayout()
        Me.tabLayout3.ResumeLayout(False)
        Me.grpCont2.ResumeLayout(False)
        Me.grpCont2.PerformLayout()
        Me.grpNewLine.ResumeLayout(False)
        Me.grpNewLine.PerformLayout()
        Me.grpMarkZ.ResumeLayout(False)
        Me.grpMarkZ.PerformLayout()
        Me.pnlMarkZ.ResumeLayout(False)
        Me.pnlMarkZ.PerformLayout()
        Me.grpTrennZ.ResumeLayout(False)
        Me.grpTrennZ.PerformLayout()
        Me.pnlTrenSt1.ResumeLayout(False)
        Me.pnlTrenSt1.PerformLayout()
        Me.pnlTrenStGp.ResumeLayout(False)
        Me.pnlTrenStGp.PerformLayout()
        Me.pnlTrenMulSour.ResumeLayout(False)
        Me.pnlTrenMulSour.PerformLayout()
        Me.pnlTrenMul.ResumeLayout(False)
        Me.pnlTrenMul.PerformLayout()
        Me.tabLayout4.ResumeLayout(False)
        Me.grpImpress.ResumeLayout(False)
        Me.grpImpress.PerformLayout()
        Me.grpWasZeiDatei.ResumeLayout(False)
        Me.pnlWasZei.ResumeLayout(False)
        Me.pnlWasZei.PerformLayout()
        Me.grpChilSequ.ResumeLayout(False)
        Me.grpChilSequ.PerformLayout()
        CType(Me.nudFontChi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlChilSequ.ResumeLayout(False)
        Me.pnlChilSequ.PerformLayout()
        Me.grpStartZiff.ResumeLayout(False)
        Me.grpStartZiff.PerformLayout()
        CType(Me.nudStartZiff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPlaces.ResumeLayout(False)
        Me.tabPlaces.PerformLayout()
        Me.pnlPlaces.ResumeLayout(False)
        Me.tabPlaces0.ResumeLayout(False)
        Me.tabPlaces1.ResumeLayout(False)
        Me.grpPlacesStd.ResumeLayout(False)
        Me.grpPlacesStd.PerformLayout()
        CType(Me.pibPlacesGoMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibPlacesWiMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibPlacesOsm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPlacesGov.ResumeLayout(False)
        Me.grpPlacesGov.PerformLayout()
        CType(Me.pibPlacesGov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPlaces2.ResumeLayout(False)
        Me.tabPlaces2.PerformLayout()
        Me.grpPlacesUmap.ResumeLayout(False)
        Me.grpPlacesUmap.PerformLayout()
        CType(Me.nudPlacesUmap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibPlacesUmap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPlacesSpec.ResumeLayout(False)
        Me.grpPlacesSpec.PerformLayout()
        CType(Me.pibPlacesHistSpec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibPlacesHist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptLaLo.ResumeLayout(False)
        Me.grpOptLaLo.PerformLayout()
        CType(Me.nudOptLaLo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptHistSpec.ResumeLayout(False)
        Me.grpOptHistSpec.PerformLayout()
        Me.grpOptHist.ResumeLayout(False)
        Me.grpOptHist.PerformLayout()
        Me.tabMedia.ResumeLayout(False)
        Me.pnlMedien.ResumeLayout(False)
        Me.pnlMedien.PerformLayout()
        Me.pnlMedienVerz.ResumeLayout(False)
        Me.pnlMedienVerz.PerformLayout()
        Me.grpMedienFotoNam.ResumeLayout(False)
        Me.grpMedienFotoNam.PerformLayout()
        Me.grpMedienSel.ResumeLayout(False)
        Me.grpMedienSel.PerformLayout()
        Me.grpMedienFotoDef.ResumeLayout(False)
        Me.grpMedienFotoDef.PerformLayout()
        CType(Me.nudFotoPixel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFotoAnzahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMedienFoto.ResumeLayout(False)
        Me.grpMedienFoto.PerformLayout()
        Me.pnlFotoIF.ResumeLayout(False)
        Me.pnlFotoIF.PerformLayout()
        Me.grpMedienAus.ResumeLayout(False)
        Me.pnlMedPic.ResumeLayout(False)
        Me.pnlMedPic.PerformLayout()
        Me.pnlMedLnk.ResumeLayout(False)
        Me.pnlMedLnk.PerformLayout()
        Me.grpMedienKopie.ResumeLayout(False)
        Me.grpMedienKopie.PerformLayout()
        Me.tabSort.ResumeLayout(False)
        Me.grpSortDatGp.ResumeLayout(False)
        Me.grpSortDatGp.PerformLayout()
        Me.grpSpecSort.ResumeLayout(False)
        Me.grpSpecSort.PerformLayout()
        Me.grpDatGrp.ResumeLayout(False)
        Me.tabSrtAus.ResumeLayout(False)
        Me.grpSortAus.ResumeLayout(False)
        Me.grpSortAus.PerformLayout()
        Me.grpSrtVorNach.ResumeLayout(False)
        Me.grpSrtVorNach.PerformLayout()
        Me.grpDatSrt.ResumeLayout(False)
        Me.grpDatSrt.PerformLayout()
        Me.grpLayoutSort.ResumeLayout(False)
        Me.grpLayoutSort.PerformLayout()
        Me.pnlSort.ResumeLayout(False)
        Me.pnlSortPK.ResumeLayout(False)
        Me.pnlSortPK.PerformLayout()
        Me.grpSoDat.ResumeLayout(False)
        Me.grpSoDat.PerformLayout()
        Me.grpSrtIdx.ResumeLayout(False)
        Me.grpSrtIdx.PerformLayout()
        Me.grpBericht.ResumeLayout(False)
        CType(Me.nudAnzGenerat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
