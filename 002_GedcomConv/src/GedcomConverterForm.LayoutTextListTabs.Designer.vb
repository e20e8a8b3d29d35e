Partial Class GedcomConverterForm
    Inherits System.Windows.Forms.Form

    ' Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    ' Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    ' Das Bearbeiten mit dem Code-Editor ist NICHT möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedcomConverterForm))
        Me.lblNamExp2.Text = "Eingabe von ""Alter_Text"" und ""Neuer_Text"", danach verschieben in Listbox"
        Me.lblNamExp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamExp1.Location = New System.Drawing.Point(16, 19)
        Me.lblNamExp1.Name = "lblNamExp1"
        Me.lblNamExp1.Size = New System.Drawing.Size(200, 16)
        Me.lblNamExp1.TabIndex = 255
        Me.lblNamExp1.Text = "Format: alterText;neuerText"
        Me.NameLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NameLabel1.Location = New System.Drawing.Point(261, 54)
        Me.NameLabel1.Name = "lblNam1"
        Me.NameLabel1.Size = New System.Drawing.Size(90, 16)
        Me.NameLabel1.TabIndex = 221
        Me.NameLabel1.Text = "Original"
        Me.NameLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.EliminateLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EliminateLabel.Location = New System.Drawing.Point(5, 193)
        Me.EliminateLabel.Name = "lblNamEli"
        Me.EliminateLabel.Size = New System.Drawing.Size(280, 31)
        Me.EliminateLabel.TabIndex = 222
        Me.EliminateLabel.Text = "Streiche Zeile ... Texteingabe, danach verschieben in Listbox:"
        Me.lblNamExp4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNamExp4.Location = New System.Drawing.Point(296, 148)
        Me.lblNamExp4.Name = "lblNamExp4"
        Me.lblNamExp4.Size = New System.Drawing.Size(229, 52)
        Me.lblNamExp4.TabIndex = 263
        Me.lblNamExp4.Text = "Endet ""Neuer_Text"" oder ""Texteingabe"" mit Leerzeichen, so kann dafür das ""~"" Til" & _
    "de Zeichen ersatzweise verwendet werden."
        Me.lstTextDef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTextDef.HorizontalScrollbar = True
        Me.lstTextDef.Location = New System.Drawing.Point(8, 38)
        Me.lstTextDef.Name = "lstTextDef"
        Me.lstTextDef.Size = New System.Drawing.Size(277, 147)
        Me.lstTextDef.TabIndex = 9
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.lblDatGrpExp)
        Me.grpText.Controls.Add(Me.cmbTextGrp)
        Me.grpText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpText.Location = New System.Drawing.Point(10, 2)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(528, 51)
        Me.grpText.TabIndex = 0
        Me.grpText.TabStop = False
        Me.grpText.Text = "Textgruppe"
        '
        'lblDatGrpExp
        '
        Me.lblDatGrpExp.AutoSize = True
        Me.lblDatGrpExp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatGrpExp.Location = New System.Drawing.Point(240, 21)
        Me.lblDatGrpExp.Name = "lblDatGrpExp"
        Me.lblDatGrpExp.Size = New System.Drawing.Size(269, 13)
        Me.lblDatGrpExp.TabIndex = 258
        Me.lblDatGrpExp.Text = "Wahl derTextgruppe, danach festlegen der Definitionen"
        '
        'cmbTextGrp
        '
        Me.cmbTextGrp.Location = New System.Drawing.Point(8, 17)
        Me.cmbTextGrp.MaxDropDownItems = 10
        Me.cmbTextGrp.Name = "cmbTextGrp"
        Me.cmbTextGrp.Size = New System.Drawing.Size(224, 21)
        Me.cmbTextGrp.TabIndex = 0
        Me.cmbTextGrp.Text = "ComboBox1"
        '
        'tabMovText
        '
        Me.tabMovText.BackColor = System.Drawing.SystemColors.Control
        Me.tabMovText.Controls.Add(Me.lblMopt51)
        Me.tabMovText.Controls.Add(Me.pnlMtLb)
        Me.tabMovText.Controls.Add(Me.chkMoveText)
        Me.tabMovText.Controls.Add(Me.pnlGp5)
        Me.tabMovText.Location = New System.Drawing.Point(4, 40)
        Me.tabMovText.Name = "tabMovText"
        Me.tabMovText.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMovText.Size = New System.Drawing.Size(550, 318)
        Me.tabMovText.TabIndex = 3
        Me.tabMovText.Text = "Verschiebe Text"
        '
        'lblMopt51
        '
        Me.lblMopt51.AutoSize = True
        Me.lblMopt51.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMopt51.Location = New System.Drawing.Point(10, 7)
        Me.lblMopt51.Name = "lblMopt51"
        Me.lblMopt51.Size = New System.Drawing.Size(60, 13)
        Me.lblMopt51.TabIndex = 280
        Me.lblMopt51.Text = "Gruppe 5.1"
        '
        'pnlMtLb
        '
        Me.pnlMtLb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMtLb.Controls.Add(Me.lblMtNamExp1)
        Me.pnlMtLb.Controls.Add(Me.lblMtNamExp3)
        Me.pnlMtLb.Controls.Add(Me.cmdMtSrtFst)
        Me.pnlMtLb.Controls.Add(Me.cmdMtSrtUp)
        Me.pnlMtLb.Controls.Add(Me.cmdMtSrtDwn)
        Me.pnlMtLb.Controls.Add(Me.cmdMtSrtLst)
        Me.pnlMtLb.Controls.Add(Me.cmdMtLstLoe)
        Me.pnlMtLb.Controls.Add(Me.cmdMtLb2In)
        Me.pnlMtLb.Controls.Add(Me.cmdMtIn2Lb)
        Me.pnlMtLb.Controls.Add(Me.cmdMtLoeGrp)
        Me.pnlMtLb.Controls.Add(Me.lstMovText)
        Me.pnlMtLb.Enabled = False
        Me.pnlMtLb.Location = New System.Drawing.Point(6, 23)
        Me.pnlMtLb.Name = "pnlMtLb"
        Me.pnlMtLb.Size = New System.Drawing.Size(540, 170)
        Me.pnlMtLb.TabIndex = 1
        '
        'lblMtNamExp1
        '
        Me.lblMtNamExp1.AutoSize = True
        Me.lblMtNamExp1.Location = New System.Drawing.Point(10, 14)
        Me.lblMtNamExp1.Name = "lblMtNamExp1"
        Me.lblMtNamExp1.Size = New System.Drawing.Size(137, 13)
        Me.lblMtNamExp1.TabIndex = 276
        Me.lblMtNamExp1.Text = "Format: alterText;neuerText"
        '
        'lblMtNamExp3
        '
        Me.lblMtNamExp3.Location = New System.Drawing.Point(305, 4)
        Me.lblMtNamExp3.Name = "lblMtNamExp3"
        Me.lblMtNamExp3.Size = New System.Drawing.Size(207, 28)
        Me.lblMtNamExp3.TabIndex = 277
        Me.lblMtNamExp3.Text = "Ein markierter Eintrag in Listbox kann zur Änderung verschoben werden"
        '
        'cmdMtSrtFst
        '
        Me.cmdMtSrtFst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtSrtFst.CausesValidation = False
        Me.cmdMtSrtFst.Image = CType(resources.GetObject("cmdMtSrtFst.Image"), System.Drawing.Image)
        Me.cmdMtSrtFst.Location = New System.Drawing.Point(514, 96)
        Me.cmdMtSrtFst.Name = "cmdMtSrtFst"
        Me.cmdMtSrtFst.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtSrtFst.TabIndex = 3
        '
        'cmdMtSrtUp
        '
        Me.cmdMtSrtUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtSrtUp.CausesValidation = False
        Me.cmdMtSrtUp.Image = CType(resources.GetObject("cmdMtSrtUp.Image"), System.Drawing.Image)
        Me.cmdMtSrtUp.Location = New System.Drawing.Point(514, 114)
        Me.cmdMtSrtUp.Name = "cmdMtSrtUp"
        Me.cmdMtSrtUp.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtSrtUp.TabIndex = 4
        '
        'cmdMtSrtDwn
        '
        Me.cmdMtSrtDwn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtSrtDwn.CausesValidation = False
        Me.cmdMtSrtDwn.Image = CType(resources.GetObject("cmdMtSrtDwn.Image"), System.Drawing.Image)
        Me.cmdMtSrtDwn.Location = New System.Drawing.Point(514, 132)
        Me.cmdMtSrtDwn.Name = "cmdMtSrtDwn"
        Me.cmdMtSrtDwn.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtSrtDwn.TabIndex = 5
        '
        'cmdMtSrtLst
        '
        Me.cmdMtSrtLst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtSrtLst.CausesValidation = False
        Me.cmdMtSrtLst.Image = CType(resources.GetObject("cmdMtSrtLst.Image"), System.Drawing.Image)
        Me.cmdMtSrtLst.Location = New System.Drawing.Point(514, 150)
        Me.cmdMtSrtLst.Name = "cmdMtSrtLst"
        Me.cmdMtSrtLst.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtSrtLst.TabIndex = 6
        Me.cmdMtSrtLst.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cmdMtLstLoe
        '
        Me.cmdMtLstLoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtLstLoe.CausesValidation = False
        Me.cmdMtLstLoe.Image = CType(resources.GetObject("cmdMtLstLoe.Image"), System.Drawing.Image)
        Me.cmdMtLstLoe.Location = New System.Drawing.Point(514, 75)
        Me.cmdMtLstLoe.Name = "cmdMtLstLoe"
        Me.cmdMtLstLoe.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtLstLoe.TabIndex = 2
        '
        'cmdMtLb2In
        '
        Me.cmdMtLb2In.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtLb2In.CausesValidation = False
        Me.cmdMtLb2In.Image = CType(resources.GetObject("cmdMtLb2In.Image"), System.Drawing.Image)
        Me.cmdMtLb2In.Location = New System.Drawing.Point(514, 57)
        Me.cmdMtLb2In.Name = "cmdMtLb2In"
        Me.cmdMtLb2In.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtLb2In.TabIndex = 1
        '
        'cmdMtIn2Lb
        '
        Me.cmdMtIn2Lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtIn2Lb.CausesValidation = False
        Me.cmdMtIn2Lb.Image = CType(resources.GetObject("cmdMtIn2Lb.Image"), System.Drawing.Image)
        Me.cmdMtIn2Lb.Location = New System.Drawing.Point(514, 39)
        Me.cmdMtIn2Lb.Name = "cmdMtIn2Lb"
        Me.cmdMtIn2Lb.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtIn2Lb.TabIndex = 0
        '
        'cmdMtLoeGrp
        '
        Me.cmdMtLoeGrp.Image = CType(resources.GetObject("cmdMtLoeGrp.Image"), System.Drawing.Image)
        Me.cmdMtLoeGrp.Location = New System.Drawing.Point(238, 10)
        Me.cmdMtLoeGrp.Name = "cmdMtLoeGrp"
        Me.cmdMtLoeGrp.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdMtLoeGrp.TabIndex = 271
        '
        'lstMovText
        '
        Me.lstMovText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMovText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMovText.Location = New System.Drawing.Point(7, 35)
        Me.lstMovText.Name = "lstMovText"
        Me.lstMovText.Size = New System.Drawing.Size(498, 134)
        Me.lstMovText.TabIndex = 10
        '
        'pnlGp5
        '
        Me.pnlGp5.Controls.Add(Me.lblGp51Exp)
        Me.pnlGp5.Controls.Add(Me.cmdMtLoeEin)
        Me.pnlGp5.Controls.Add(Me.lblGp515)
        Me.pnlGp5.Controls.Add(Me.lblGp514)
        Me.pnlGp5.Controls.Add(Me.txtNeu5)
        Me.pnlGp5.Controls.Add(Me.txtAlt5)
        Me.pnlGp5.Controls.Add(Me.txtNeu4)
        Me.pnlGp5.Controls.Add(Me.txtAlt4)
        Me.pnlGp5.Controls.Add(Me.lblGp5Exp)
        Me.pnlGp5.Controls.Add(Me.lblGp513)
        Me.pnlGp5.Controls.Add(Me.lblGp512)
        Me.pnlGp5.Controls.Add(Me.lblGp511)
        Me.pnlGp5.Controls.Add(Me.lblGp5Alt)
        Me.pnlGp5.Controls.Add(Me.lblGp5Neu)
        Me.pnlGp5.Controls.Add(Me.txtNeu3)
        Me.pnlGp5.Controls.Add(Me.txtNeu2)
        Me.pnlGp5.Controls.Add(Me.txtNeu1)
        Me.pnlGp5.Controls.Add(Me.txtAlt3)
        Me.pnlGp5.Controls.Add(Me.txtAlt2)
        Me.pnlGp5.Controls.Add(Me.txtAlt1)
        Me.pnlGp5.Location = New System.Drawing.Point(6, 194)
        Me.pnlGp5.Name = "pnlGp5"
        Me.pnlGp5.Size = New System.Drawing.Size(540, 120)
        Me.pnlGp5.TabIndex = 2
        '
        'lblGp51Exp
        '
        Me.lblGp51Exp.AutoSize = True
        Me.lblGp51Exp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblGp51Exp.Location = New System.Drawing.Point(316, iMaxAdd)
        Me.lblGp51Exp.Name = "lblGp51Exp"
        Me.lblGp51Exp.Size = New System.Drawing.Size(197, 13)
        Me.lblGp51Exp.TabIndex = 277
        Me.lblGp51Exp.Text = """~"" als Ersatz für "" "" als letztes Zeichen."
        '
        'cmdMtLoeEin
        '
        Me.cmdMtLoeEin.Image = CType(resources.GetObject("cmdMtLoeEin.Image"), System.Drawing.Image)
        Me.cmdMtLoeEin.Location = New System.Drawing.Point(161, 2)
        Me.cmdMtLoeEin.Name = "cmdMtLoeEin"
        Me.cmdMtLoeEin.Size = New System.Drawing.Size(16, 16)
        Me.cmdMtLoeEin.TabIndex = 0
        '
        'lblGp515
        '
        Me.lblGp515.AutoSize = True
        Me.lblGp515.Location = New System.Drawing.Point(8, 99)
        Me.lblGp515.Name = "lblGp515"
        Me.lblGp515.Size = New System.Drawing.Size(16, 13)
        Me.lblGp515.TabIndex = 15
        Me.lblGp515.Text = "5:"
        '
        'lblGp514
        '
        Me.lblGp514.AutoSize = True
        Me.lblGp514.Location = New System.Drawing.Point(8, 80)
        Me.lblGp514.Name = "lblGp514"
        Me.lblGp514.Size = New System.Drawing.Size(16, 13)
        Me.lblGp514.TabIndex = 15
        Me.lblGp514.Text = "4:"
        '
        'txtNeu5
        '
        Me.txtNeu5.Location = New System.Drawing.Point(173, 95)
        Me.txtNeu5.Name = "txtNeu5"
        Me.txtNeu5.Size = New System.Drawing.Size(137, iCntTxt)
        Me.txtNeu5.TabIndex = 8
        '
        'txtAlt5
        '
        Me.txtAlt5.Location = New System.Drawing.Point(26, 95)
        Me.txtAlt5.Name = "txtAlt5"
        Me.txtAlt5.Size = New System.Drawing.Size(137, iCntTxt)
        Me.txtAlt5.TabIndex = 4
        '
        'txtNeu4
        '
        Me.txtNeu4.Location = New System.Drawing.Point(173, 76)
        Me.txtNeu4.Name = "txtNeu4"
        Me.txtNeu4.Size = New System.Drawing.Size(137, iCntTxt)
        Me.txtNeu4.TabIndex = 8
        '
        'txtAlt4
        '
        Me.txtAlt4.Location = New System.Drawing.Point(26, 76)
        Me.txtAlt4.Name = "txtAlt4"
        Me.txtAlt4.Size = New System.Drawing.Size(137, iCntTxt)
        Me.txtAlt4.TabIndex = 4
        '
        'lblGp5Exp
        '
        Me.lblGp5Exp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGp5Exp.Location = New System.Drawing.Point(316, 5)
        Me.lblGp5Exp.Name = "lblGp5Exp"
        Me.lblGp5Exp.Size = New System.Drawing.Size(220, 112)
        Me.lblGp5Exp.TabIndex = 12
        Me.lblGp5Exp.Text = "Eingabe der TAG Strukturen für " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Alt"" + ""Neu"" jeweils in der Form" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Stufe Tag Text"". Dabei wer" & _
    "den die Texte xxx bzw. ""%1"" ... ""%4"" von ""Alt"" nach ""Neu"" verschoben. Details im" & _
    " Handbuch."
        '
        'lblGp513
        '
        Me.lblGp513.AutoSize = True
        Me.lblGp513.Location = New System.Drawing.Point(8, 61)
        Me.lblGp513.Name = "lblGp513"
        Me.lblGp513.Size = New System.Drawing.Size(16, 13)
        Me.lblGp513.TabIndex = 11
        Me.lblGp513.Text = "3:"
        '
        'lblGp512
        '
        Me.lblGp512.AutoSize = True
        Me.lblGp512.Location = New System.Drawing.Point(8, 42)
        Me.lblGp512.Name = "lblGp512"
        Me.lblGp512.Size = New System.Drawing.Size(16, 13)
        Me.lblGp512.TabIndex = 10
        Me.lblGp512.Text = "2:"
        '
        'lblGp511
        '
        Me.lblGp511.AutoSize = True
        Me.lblGp511.Location = New System.Drawing.Point(8, 23)
        Me.lblGp511.Name = "lblGp511"
        Me.lblGp511.Size = New System.Drawing.Size(16, 13)
        Me.lblGp511.TabIndex = 9
        Me.lblGp511.Text = "1:"
        '
        'lblGp5Alt
        '
        Me.lblGp5Alt.AutoSize = True
        Me.lblGp5Alt.Location = New System.Drawing.Point(3, 5)
        Me.lblGp5Alt.Name = "lblGp5Alt"
        Me.lblGp5Alt.Size = New System.Drawing.Size(127, 13)
        Me.lblGp5Alt.TabIndex = 8
        Me.lblGp5Alt.Text = "Zeile:   Alt: n TAG xxx/%x"
        '
        'lblGp5Neu
        '
        Me.lblGp5Neu.AutoSize = True
        Me.lblGp5Neu.Location = New System.Drawing.Point(181, 5)
        Me.lblGp5Neu.Name = "lblGp5Neu"
        Me.lblGp5Neu.Size = New System.Drawing.Size(iMaxAdd, 13)
        Me.lblGp5Neu.TabIndex = 7
        Me.lblGp5Neu.Text = "Neu: n TAG xxx/%x"
        '
        'txtNeu3
        '
        Me.txtNeu3.Location = New System.Drawing.Point(173, 57)
        Me.txtNeu3.Name = "txtNeu3"
        Me.txtNeu3.Size = New System.Drawing.Size(137, iCntTxt)
        Me.txtNeu3.TabIndex = 7
        '
        'txtNeu2
        '
        Me.txtNeu2.Location = New System.Drawing.Point(173, 38)
        Me.txtNeu2.Name = "txtNeu2"
        Me.txtNeu2.Size = New System.Drawing.Size(137, iCntTxt)
        Me.txtNeu2.TabIndex = 6
        '
        'txtNeu1
        '
        Me.txtNeu1.Location = New System.Drawing.Point(173, 19)
        Me.txtNeu1.Name = "txtNeu1"
        Me.txtNeu1.Size = New System.Drawing.Size(137, iCntTxt)
        Me.txtNeu1.TabIndex = 5
        '
        'txtAlt3
        '
        Me.txtAlt3.Location = New System.Drawing.Point(26, 57)
        Me.txtAlt3.Name = "txtAlt3"
        Me.txtAlt3.Size = New System.Drawing.Size(137, iCntTxt)
        Me.txtAlt3.TabIndex = 3
        '
        'txtAlt2
        '
        Me.txtAlt2.Location = New System.Drawing.Point(26, 38)
        Me.txtAlt2.Name = "txtAlt2"
        Me.txtAlt2.Size = New System.Drawing.Size(137, iCntTxt)
        Me.txtAlt2.TabIndex = 2
        '
        'txtAlt1
        '
        Me.txtAlt1.Location = New System.Drawing.Point(26, 19)
        Me.txtAlt1.Name = "txtAlt1"
        Me.txtAlt1.Size = New System.Drawing.Size(137, iCntTxt)
        Me.txtAlt1.TabIndex = 1
        '
        'tabMovTag
        '
        Me.tabMovTag.BackColor = System.Drawing.SystemColors.Control
        Me.tabMovTag.Controls.Add(Me.lblMopt52)
        Me.tabMovTag.Controls.Add(Me.pnlMtagLb)
        Me.tabMovTag.Controls.Add(Me.chkMoveTag)
        Me.tabMovTag.Controls.Add(Me.pnlGp52)
        Me.tabMovTag.Location = New System.Drawing.Point(4, 40)
        Me.tabMovTag.Name = "tabMovTag"
        Me.tabMovTag.Size = New System.Drawing.Size(550, 318)
        Me.tabMovTag.TabIndex = 11
        Me.tabMovTag.Text = "Verschiebe Tags"
        '
        'lblMopt52
        '
        Me.lblMopt52.AutoSize = True
        Me.lblMopt52.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMopt52.Location = New System.Drawing.Point(10, 7)
        Me.lblMopt52.Name = "lblMopt52"
        Me.lblMopt52.Size = New System.Drawing.Size(60, 13)
        Me.lblMopt52.TabIndex = 284
        Me.lblMopt52.Text = "Gruppe 5.2"
        '
        'pnlMtagLb
        '
        Me.pnlMtagLb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMtagLb.Controls.Add(Me.lblMtagMsg)
        Me.pnlMtagLb.Controls.Add(Me.lblMtagNamExp1)
        Me.pnlMtagLb.Controls.Add(Me.lblMtagNamExp3)
        Me.pnlMtagLb.Controls.Add(Me.cmdMtagSrtFst)
        Me.pnlMtagLb.Controls.Add(Me.cmdMtagSrtUp)
        Me.pnlMtagLb.Controls.Add(Me.cmdMtagSrtDwn)
        Me.pnlMtagLb.Controls.Add(Me.cmdMtagSrtLst)
        Me.pnlMtagLb.Controls.Add(Me.cmdMtagLstLoe)
        Me.pnlMtagLb.Controls.Add(Me.cmdMtagLb2In)
        Me.pnlMtagLb.Controls.Add(Me.cmdMtagIn2Lb)
        Me.pnlMtagLb.Controls.Add(Me.cmdMtagLoeGrp)
        Me.pnlMtagLb.Controls.Add(Me.lstMovTag)
        Me.pnlMtagLb.Enabled = False
        Me.pnlMtagLb.Location = New System.Drawing.Point(6, 23)
        Me.pnlMtagLb.Name = "pnlMtagLb"
        Me.pnlMtagLb.Size = New System.Drawing.Size(540, 170)
        Me.pnlMtagLb.TabIndex = 282
        '
        'lblMtagMsg
        '
        Me.lblMtagMsg.AutoSize = True
        Me.lblMtagMsg.ForeColor = System.Drawing.Color.Magenta
        Me.lblMtagMsg.Location = New System.Drawing.Point(10, 1)
        Me.lblMtagMsg.Name = "lblMtagMsg"
        Me.lblMtagMsg.Size = New System.Drawing.Size(197, 13)
        Me.lblMtagMsg.TabIndex = 278
        Me.lblMtagMsg.Text = "Achtung: dies ist eine gefährliche Option"
        Me.lblMtagMsg.Visible = False
        '
        'lblMtagNamExp1
        '
        Me.lblMtagNamExp1.AutoSize = True
        Me.lblMtagNamExp1.Location = New System.Drawing.Point(10, 16)
        Me.lblMtagNamExp1.Name = "lblMtagNamExp1"
        Me.lblMtagNamExp1.Size = New System.Drawing.Size(146, 13)
        Me.lblMtagNamExp1.TabIndex = 276
        Me.lblMtagNamExp1.Text = "Format: alterText = neuerText"
        '
        'lblMtagNamExp3
        '
        Me.lblMtagNamExp3.Location = New System.Drawing.Point(305, 4)
        Me.lblMtagNamExp3.Name = "lblMtagNamExp3"
        Me.lblMtagNamExp3.Size = New System.Drawing.Size(207, 28)
        Me.lblMtagNamExp3.TabIndex = 277
        Me.lblMtagNamExp3.Text = "Ein markierter Eintrag in Listbox kann zur Änderung verschoben werden"
        '
        'cmdMtagSrtFst
        '
        Me.cmdMtagSrtFst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtagSrtFst.CausesValidation = False
        Me.cmdMtagSrtFst.Image = CType(resources.GetObject("cmdMtagSrtFst.Image"), System.Drawing.Image)
        Me.cmdMtagSrtFst.Location = New System.Drawing.Point(514, 96)
        Me.cmdMtagSrtFst.Name = "cmdMtagSrtFst"
        Me.cmdMtagSrtFst.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtagSrtFst.TabIndex = 3
        '
        'cmdMtagSrtUp
        '
        Me.cmdMtagSrtUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtagSrtUp.CausesValidation = False
        Me.cmdMtagSrtUp.Image = CType(resources.GetObject("cmdMtagSrtUp.Image"), System.Drawing.Image)
        Me.cmdMtagSrtUp.Location = New System.Drawing.Point(514, 114)
        Me.cmdMtagSrtUp.Name = "cmdMtagSrtUp"
        Me.cmdMtagSrtUp.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtagSrtUp.TabIndex = 4
        '
        'cmdMtagSrtDwn
        '
        Me.cmdMtagSrtDwn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtagSrtDwn.CausesValidation = False
        Me.cmdMtagSrtDwn.Image = CType(resources.GetObject("cmdMtagSrtDwn.Image"), System.Drawing.Image)
        Me.cmdMtagSrtDwn.Location = New System.Drawing.Point(514, 132)
        Me.cmdMtagSrtDwn.Name = "cmdMtagSrtDwn"
        Me.cmdMtagSrtDwn.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtagSrtDwn.TabIndex = 5
        '
        'cmdMtagSrtLst
        '
        Me.cmdMtagSrtLst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtagSrtLst.CausesValidation = False
        Me.cmdMtagSrtLst.Image = CType(resources.GetObject("cmdMtagSrtLst.Image"), System.Drawing.Image)
        Me.cmdMtagSrtLst.Location = New System.Drawing.Point(514, 150)
        Me.cmdMtagSrtLst.Name = "cmdMtagSrtLst"
        Me.cmdMtagSrtLst.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtagSrtLst.TabIndex = 6
        Me.cmdMtagSrtLst.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cmdMtagLstLoe
        '
        Me.cmdMtagLstLoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtagLstLoe.CausesValidation = False
        Me.cmdMtagLstLoe.Image = CType(resources.GetObject("cmdMtagLstLoe.Image"), System.Drawing.Image)
        Me.cmdMtagLstLoe.Location = New System.Drawing.Point(514, 75)
        Me.cmdMtagLstLoe.Name = "cmdMtagLstLoe"
        Me.cmdMtagLstLoe.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtagLstLoe.TabIndex = 2
        '
        'cmdMtagLb2In
        '
        Me.cmdMtagLb2In.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtagLb2In.CausesValidation = False
        Me.cmdMtagLb2In.Image = CType(resources.GetObject("cmdMtagLb2In.Image"), System.Drawing.Image)
        Me.cmdMtagLb2In.Location = New System.Drawing.Point(514, 57)
        Me.cmdMtagLb2In.Name = "cmdMtagLb2In"
        Me.cmdMtagLb2In.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtagLb2In.TabIndex = 1
        '
        'cmdMtagIn2Lb
        '
        Me.cmdMtagIn2Lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMtagIn2Lb.CausesValidation = False
        Me.cmdMtagIn2Lb.Image = CType(resources.GetObject("cmdMtagIn2Lb.Image"), System.Drawing.Image)
        Me.cmdMtagIn2Lb.Location = New System.Drawing.Point(514, 39)
        Me.cmdMtagIn2Lb.Name = "cmdMtagIn2Lb"
        Me.cmdMtagIn2Lb.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdMtagIn2Lb.TabIndex = 0
        '
        'cmdMtagLoeGrp
        '
        Me.cmdMtagLoeGrp.Image = CType(resources.GetObject("cmdMtagLoeGrp.Image"), System.Drawing.Image)
        Me.cmdMtagLoeGrp.Location = New System.Drawing.Point(238, 10)
        Me.cmdMtagLoeGrp.Name = "cmdMtagLoeGrp"
        Me.cmdMtagLoeGrp.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdMtagLoeGrp.TabIndex = 271
        '
        'lstMovTag
        '
        Me.lstMovTag.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMovTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMovTag.Location = New System.Drawing.Point(7, 35)
        Me.lstMovTag.Name = "lstMovTag"
        Me.lstMovTag.Size = New System.Drawing.Size(498, 134)
        Me.lstMovTag.TabIndex = 10
        '
        'chkMoveTag
        '
        Me.chkMoveTag.AutoSize = True
        Me.chkMoveTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMoveTag.Location = New System.Drawing.Point(84, 7)
        Me.chkMoveTag.Name = "chkMoveTag"
        Me.chkMoveTag.Size = New System.Drawing.Size(441, 17)
        Me.chkMoveTag.TabIndex = 281
        Me.chkMoveTag.Text = """Verschiebe Tags"" aktivieren - flexible Verschiebung von Unter-Tags unter andere " & _
    "Tags"
        Me.chkMoveTag.UseVisualStyleBackColor = True
        '
        'pnlGp52
        '
        Me.pnlGp52.Controls.Add(Me.lblGp521Exp)
        Me.pnlGp52.Controls.Add(Me.cmdMtagLoeEin)
        Me.pnlGp52.Controls.Add(Me.lblGp520)
        Me.pnlGp52.Controls.Add(Me.lblGp524)
        Me.pnlGp52.Controls.Add(Me.txtNeuTg4)
        Me.pnlGp52.Controls.Add(Me.txtAltTg4)
        Me.pnlGp52.Controls.Add(Me.txtNeuTg3)
        Me.pnlGp52.Controls.Add(Me.txtAltTg3)
        Me.pnlGp52.Controls.Add(Me.lblGp52Exp)
        Me.pnlGp52.Controls.Add(Me.lblGp523)
        Me.pnlGp52.Controls.Add(Me.lblGp522)
        Me.pnlGp52.Controls.Add(Me.lblGp521)
        Me.pnlGp52.Controls.Add(Me.lblGp52Alt)
        Me.pnlGp52.Controls.Add(Me.lblGp52Neu)
        Me.pnlGp52.Controls.Add(Me.txtNeuTg2)
        Me.pnlGp52.Controls.Add(Me.txtNeuTg1)
        Me.pnlGp52.Controls.Add(Me.txtNeuTg0)
        Me.pnlGp52.Controls.Add(Me.txtAltTg2)
        Me.pnlGp52.Controls.Add(Me.txtAltTg1)
        Me.pnlGp52.Controls.Add(Me.txtAltTg0)
        Me.pnlGp52.Location = New System.Drawing.Point(6, 194)
        Me.pnlGp52.Name = "pnlGp52"
        Me.pnlGp52.Size = New System.Drawing.Size(540, 120)
        Me.pnlGp52.TabIndex = 283
        '
        'lblGp521Exp
        '
        Me.lblGp521Exp.AutoSize = True
        Me.lblGp521Exp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblGp521Exp.Location = New System.Drawing.Point(308, iMaxAdd)
        Me.lblGp521Exp.Name = "lblGp521Exp"
        Me.lblGp521Exp.Size = New System.Drawing.Size(197, 13)
        Me.lblGp521Exp.TabIndex = 277
        Me.lblGp521Exp.Text = """~"" als Ersatz für "" "" als letztes Zeichen."
        '
        'cmdMtagLoeEin
        '
        Me.cmdMtagLoeEin.Image = CType(resources.GetObject("cmdMtagLoeEin.Image"), System.Drawing.Image)
        Me.cmdMtagLoeEin.Location = New System.Drawing.Point(157, 2)
        Me.cmdMtagLoeEin.Name = "cmdMtagLoeEin"
        Me.cmdMtagLoeEin.Size = New System.Drawing.Size(16, 16)
        Me.cmdMtagLoeEin.TabIndex = 0
        '
        'lblGp520
        '
        Me.lblGp520.AutoSize = True
        Me.lblGp520.Location = New System.Drawing.Point(8, 23)
        Me.lblGp520.Name = "lblGp520"
        Me.lblGp520.Size = New System.Drawing.Size(16, 13)
        Me.lblGp520.TabIndex = 15
        Me.lblGp520.Text = "0:"
        '
        'lblGp524
        '
        Me.lblGp524.AutoSize = True
        Me.lblGp524.Location = New System.Drawing.Point(8, 99)
        Me.lblGp524.Name = "lblGp524"
        Me.lblGp524.Size = New System.Drawing.Size(16, 13)
        Me.lblGp524.TabIndex = 15
        Me.lblGp524.Text = "4:"
        '
        'txtNeuTg4
        '
        Me.txtNeuTg4.Location = New System.Drawing.Point(169, 95)
        Me.txtNeuTg4.Name = "txtNeuTg4"
        Me.txtNeuTg4.Size = New System.Drawing.Size(133, iCntTxt)
        Me.txtNeuTg4.TabIndex = 8
        '
        'txtAltTg4
        '
        Me.txtAltTg4.Location = New System.Drawing.Point(26, 95)
        Me.txtAltTg4.Name = "txtAltTg4"
        Me.txtAltTg4.Size = New System.Drawing.Size(133, iCntTxt)
        Me.txtAltTg4.TabIndex = 4
        '
        'txtNeuTg3
        '
        Me.txtNeuTg3.Location = New System.Drawing.Point(169, 76)
        Me.txtNeuTg3.Name = "txtNeuTg3"
        Me.txtNeuTg3.Size = New System.Drawing.Size(133, iCntTxt)
        Me.txtNeuTg3.TabIndex = 7
        '
        'txtAltTg3
        '
        Me.txtAltTg3.Location = New System.Drawing.Point(26, 76)
        Me.txtAltTg3.Name = "txtAltTg3"
        Me.txtAltTg3.Size = New System.Drawing.Size(133, iCntTxt)
        Me.txtAltTg3.TabIndex = 3
        '
        'lblGp52Exp
        '
        Me.lblGp52Exp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGp52Exp.Location = New System.Drawing.Point(308, 5)
        Me.lblGp52Exp.Name = "lblGp52Exp"
        Me.lblGp52Exp.Size = New System.Drawing.Size(228, 112)
        Me.lblGp52Exp.TabIndex = 12
        Me.lblGp52Exp.Text = resources.GetString("lblGp52Exp.Text")
        '
        'lblGp523
        '
        Me.lblGp523.AutoSize = True
        Me.lblGp523.Location = New System.Drawing.Point(8, 80)
        Me.lblGp523.Name = "lblGp523"
        Me.lblGp523.Size = New System.Drawing.Size(16, 13)
        Me.lblGp523.TabIndex = 11
        Me.lblGp523.Text = "3:"
        '
        'lblGp522
        '
        Me.lblGp522.AutoSize = True
        Me.lblGp522.Location = New System.Drawing.Point(8, 61)
        Me.lblGp522.Name = "lblGp522"
        Me.lblGp522.Size = New System.Drawing.Size(16, 13)
        Me.lblGp522.TabIndex = 10
        Me.lblGp522.Text = "2:"
        '
        'lblGp521
        '
        Me.lblGp521.AutoSize = True
        Me.lblGp521.Location = New System.Drawing.Point(8, 42)
        Me.lblGp521.Name = "lblGp521"
        Me.lblGp521.Size = New System.Drawing.Size(16, 13)
        Me.lblGp521.TabIndex = 9
        Me.lblGp521.Text = "1:"
        '
        'lblGp52Alt
        '
        Me.lblGp52Alt.AutoSize = True
        Me.lblGp52Alt.Location = New System.Drawing.Point(3, 5)
        Me.lblGp52Alt.Name = "lblGp52Alt"
        Me.lblGp52Alt.Size = New System.Drawing.Size(120, 13)
        Me.lblGp52Alt.TabIndex = 8
        Me.lblGp52Alt.Text = "Stufe:   Alt: TAG xxx/%x"
        '
        'lblGp52Neu
        '
        Me.lblGp52Neu.AutoSize = True
        Me.lblGp52Neu.Location = New System.Drawing.Point(177, 5)
        Me.lblGp52Neu.Name = "lblGp52Neu"
        Me.lblGp52Neu.Size = New System.Drawing.Size(91, 13)
        Me.lblGp52Neu.TabIndex = 7
        Me.lblGp52Neu.Text = "Neu: TAG xxx/%x"
        '
        'txtNeuTg2
        '
        Me.txtNeuTg2.Location = New System.Drawing.Point(169, 57)
        Me.txtNeuTg2.Name = "txtNeuTg2"
        Me.txtNeuTg2.Size = New System.Drawing.Size(133, iCntTxt)
        Me.txtNeuTg2.TabIndex = 6
        '
        'txtNeuTg1
        '
        Me.txtNeuTg1.Location = New System.Drawing.Point(169, 38)
        Me.txtNeuTg1.Name = "txtNeuTg1"
        Me.txtNeuTg1.Size = New System.Drawing.Size(133, iCntTxt)
        Me.txtNeuTg1.TabIndex = 5
        '
        'txtNeuTg0
        '
        Me.txtNeuTg0.BackColor = System.Drawing.SystemColors.Control
        Me.txtNeuTg0.Location = New System.Drawing.Point(169, 19)
        Me.txtNeuTg0.Name = "txtNeuTg0"
        Me.txtNeuTg0.ReadOnly = True
        Me.txtNeuTg0.Size = New System.Drawing.Size(133, iCntTxt)
        Me.txtNeuTg0.TabIndex = 9
        '
        'txtAltTg2
        '
        Me.txtAltTg2.Location = New System.Drawing.Point(26, 57)
        Me.txtAltTg2.Name = "txtAltTg2"
        Me.txtAltTg2.Size = New System.Drawing.Size(133, iCntTxt)
        Me.txtAltTg2.TabIndex = 2
        '
        'txtAltTg1
        '
        Me.txtAltTg1.Location = New System.Drawing.Point(26, 38)
        Me.txtAltTg1.Name = "txtAltTg1"
        Me.txtAltTg1.Size = New System.Drawing.Size(133, iCntTxt)
        Me.txtAltTg1.TabIndex = 1
        '
        'txtAltTg0
        '
        Me.txtAltTg0.Location = New System.Drawing.Point(26, 19)
        Me.txtAltTg0.Name = "txtAltTg0"
        Me.txtAltTg0.Size = New System.Drawing.Size(133, iCntTxt)
        Me.txtAltTg0.TabIndex = 0
        '
        'tabXchText
        '
        Me.tabXchText.BackColor = System.Drawing.SystemColors.Control
        Me.tabXchText.Controls.Add(Me.pnlXchText)
        Me.tabXchText.Controls.Add(Me.lblXchText)
        Me.tabXchText.Controls.Add(Me.chkXchText)
        Me.tabXchText.Location = New System.Drawing.Point(4, 40)
        Me.tabXchText.Name = "tabXchText"
        Me.tabXchText.Padding = New System.Windows.Forms.Padding(3)
        Me.tabXchText.Size = New System.Drawing.Size(550, 318)
        Me.tabXchText.TabIndex = 6
        Me.tabXchText.Text = "Austausch Text"
        '
        'pnlXchText
        '
        Me.pnlXchText.Controls.Add(Me.lblXchText1)
        Me.pnlXchText.Controls.Add(Me.lblXchText11)
        Me.pnlXchText.Controls.Add(Me.cmdXtLoeEin)
        Me.pnlXchText.Controls.Add(Me.cmdXtLoeGrp)
        Me.pnlXchText.Controls.Add(Me.cmdXtLstLoe)
        Me.pnlXchText.Controls.Add(Me.cmdXtLb2In)
        Me.pnlXchText.Controls.Add(Me.cmdXtIn2Lb)
        Me.pnlXchText.Controls.Add(Me.lstXchText)
        Me.pnlXchText.Controls.Add(Me.lblXchText2)
        Me.pnlXchText.Controls.Add(Me.lblF3)
        Me.pnlXchText.Controls.Add(Me.lblF2)
        Me.pnlXchText.Controls.Add(Me.lblF1)
        Me.pnlXchText.Controls.Add(Me.pnlXchPer)
        Me.pnlXchText.Controls.Add(Me.pnlXchDir)
        Me.pnlXchText.Controls.Add(Me.lblIndi)
        Me.pnlXchText.Controls.Add(Me.lblXchText3)
        Me.pnlXchText.Controls.Add(Me.lblI3)
        Me.pnlXchText.Controls.Add(Me.lblI2)
        Me.pnlXchText.Controls.Add(Me.lblI1)
        Me.pnlXchText.Controls.Add(Me.lblFam)
        Me.pnlXchText.Controls.Add(Me.txtF3)
        Me.pnlXchText.Controls.Add(Me.txtF2)
        Me.pnlXchText.Controls.Add(Me.txtF1)
        Me.pnlXchText.Controls.Add(Me.txtI3)
        Me.pnlXchText.Controls.Add(Me.txtI2)
        Me.pnlXchText.Controls.Add(Me.txtI1)
        Me.pnlXchText.Enabled = False
        Me.pnlXchText.Location = New System.Drawing.Point(10, 24)
        Me.pnlXchText.Name = "pnlXchText"
        Me.pnlXchText.Size = New System.Drawing.Size(538, 284)
        Me.pnlXchText.TabIndex = 1
        '
        'lblXchText1
        '
        Me.lblXchText1.AutoSize = True
        Me.lblXchText1.Location = New System.Drawing.Point(7, 3)
        Me.lblXchText1.Name = "lblXchText1"
        Me.lblXchText1.Size = New System.Drawing.Size(267, 13)
        Me.lblXchText1.TabIndex = 286
        Me.lblXchText1.Text = "Format: INDI Text |=| FAM Text |=| Richtung;Zuordnung"
        '
        'lblXchText11
        '
        Me.lblXchText11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblXchText11.Location = New System.Drawing.Point(287, 3)
        Me.lblXchText11.Name = "lblXchText11"
        Me.lblXchText11.Size = New System.Drawing.Size(215, 13)
        Me.lblXchText11.TabIndex = 287
        Me.lblXchText11.Text = """~"" als Ersatz für "" "" als letztes Zeichen"
        Me.lblXchText11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdXtLoeEin
        '
        Me.cmdXtLoeEin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdXtLoeEin.Image = CType(resources.GetObject("cmdXtLoeEin.Image"), System.Drawing.Image)
        Me.cmdXtLoeEin.Location = New System.Drawing.Point(142, 112)
        Me.cmdXtLoeEin.Name = "cmdXtLoeEin"
        Me.cmdXtLoeEin.Size = New System.Drawing.Size(16, 16)
        Me.cmdXtLoeEin.TabIndex = 1
        '
        'cmdXtLoeGrp
        '
        Me.cmdXtLoeGrp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXtLoeGrp.Image = CType(resources.GetObject("cmdXtLoeGrp.Image"), System.Drawing.Image)
        Me.cmdXtLoeGrp.Location = New System.Drawing.Point(508, 2)
        Me.cmdXtLoeGrp.Name = "cmdXtLoeGrp"
        Me.cmdXtLoeGrp.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdXtLoeGrp.TabIndex = 11
        '
        'cmdXtLstLoe
        '
        Me.cmdXtLstLoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXtLstLoe.CausesValidation = False
        Me.cmdXtLstLoe.Image = CType(resources.GetObject("cmdXtLstLoe.Image"), System.Drawing.Image)
        Me.cmdXtLstLoe.Location = New System.Drawing.Point(508, 64)
        Me.cmdXtLstLoe.Name = "cmdXtLstLoe"
        Me.cmdXtLstLoe.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdXtLstLoe.TabIndex = 10
        '
        'cmdXtLb2In
        '
        Me.cmdXtLb2In.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXtLb2In.CausesValidation = False
        Me.cmdXtLb2In.Image = CType(resources.GetObject("cmdXtLb2In.Image"), System.Drawing.Image)
        Me.cmdXtLb2In.Location = New System.Drawing.Point(508, 46)
        Me.cmdXtLb2In.Name = "cmdXtLb2In"
        Me.cmdXtLb2In.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdXtLb2In.TabIndex = 9
        '
        'cmdXtIn2Lb
        '
        Me.cmdXtIn2Lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXtIn2Lb.CausesValidation = False
        Me.cmdXtIn2Lb.Image = CType(resources.GetObject("cmdXtIn2Lb.Image"), System.Drawing.Image)
        Me.cmdXtIn2Lb.Location = New System.Drawing.Point(508, 28)
        Me.cmdXtIn2Lb.Name = "cmdXtIn2Lb"
        Me.cmdXtIn2Lb.Size = New System.Drawing.Size(iCntTxt, 17)
        Me.cmdXtIn2Lb.TabIndex = 8
        '
        'lstXchText
        '
        Me.lstXchText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstXchText.FormattingEnabled = True
        Me.lstXchText.Location = New System.Drawing.Point(6, iCntTxt)
        Me.lstXchText.Name = "lstXchText"
        Me.lstXchText.Size = New System.Drawing.Size(492, 82)
        Me.lstXchText.TabIndex = 276
        '
        'lblXchText2
        '
        Me.lblXchText2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblXchText2.AutoSize = True
        Me.lblXchText2.Location = New System.Drawing.Point(8, 199)
        Me.lblXchText2.Name = "lblXchText2"
        Me.lblXchText2.Size = New System.Drawing.Size(501, 13)
        Me.lblXchText2.TabIndex = 275
        Me.lblXchText2.Text = "Die geforderten Stufen-Nrn. 0 .. 2 stehen vor den Textfeldern. Sie sind in den Fe" & _
    "ldern erneut einzugeben."
        '
        'lblF3
        '
        Me.lblF3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblF3.AutoSize = True
        Me.lblF3.Location = New System.Drawing.Point(170, 174)
        Me.lblF3.Name = "lblF3"
        Me.lblF3.Size = New System.Drawing.Size(13, 13)
        Me.lblF3.TabIndex = 274
        Me.lblF3.Text = "2"
        '
        'lblF2
        '
        Me.lblF2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblF2.AutoSize = True
        Me.lblF2.Location = New System.Drawing.Point(170, 155)
        Me.lblF2.Name = "lblF2"
        Me.lblF2.Size = New System.Drawing.Size(13, 13)
        Me.lblF2.TabIndex = 273
        Me.lblF2.Text = "2"
        '
        'lblF1
        '
        Me.lblF1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblF1.AutoSize = True
        Me.lblF1.Location = New System.Drawing.Point(170, 136)
        Me.lblF1.Name = "lblF1"
        Me.lblF1.Size = New System.Drawing.Size(13, 13)
        Me.lblF1.TabIndex = 272
        Me.lblF1.Text = "1"
        '
        'pnlXchPer
        '
        Me.pnlXchPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlXchPer.Controls.Add(Me.rdbXchPer2)
        Me.pnlXchPer.Controls.Add(Me.lblXchPer)
        Me.pnlXchPer.Controls.Add(Me.rdbXchPer1)
        Me.pnlXchPer.Location = New System.Drawing.Point(330, 155)
        Me.pnlXchPer.Name = "pnlXchPer"
        Me.pnlXchPer.Size = New System.Drawing.Size(205, 39)
        Me.pnlXchPer.TabIndex = 7
        '
        'rdbXchPer2
        '
        Me.rdbXchPer2.AutoSize = True
        Me.rdbXchPer2.Location = New System.Drawing.Point(110, 18)
        Me.rdbXchPer2.Name = "rdbXchPer2"
        Me.rdbXchPer2.Size = New System.Drawing.Size(82, 17)
        Me.rdbXchPer2.TabIndex = 1
        Me.rdbXchPer2.Text = "WIFE (Frau)"
        Me.rdbXchPer2.UseVisualStyleBackColor = True
        '
        'lblXchPer
        '
        Me.lblXchPer.AutoSize = True
        Me.lblXchPer.Location = New System.Drawing.Point(3, 3)
        Me.lblXchPer.Name = "lblXchPer"
        Me.lblXchPer.Size = New System.Drawing.Size(112, 13)
        Me.lblXchPer.TabIndex = 6
        Me.lblXchPer.Text = "Zuordnung zu Person:"
        '
        'rdbXchPer1
        '
        Me.rdbXchPer1.AutoSize = True
        Me.rdbXchPer1.Checked = True
        Me.rdbXchPer1.Location = New System.Drawing.Point(8, 18)
        Me.rdbXchPer1.Name = "rdbXchPer1"
        Me.rdbXchPer1.Size = New System.Drawing.Size(91, 17)
        Me.rdbXchPer1.TabIndex = 0
        Me.rdbXchPer1.TabStop = True
        Me.rdbXchPer1.Text = "HUSB (Mann)"
        Me.rdbXchPer1.UseVisualStyleBackColor = True
        '
        'pnlXchDir
        '
        Me.pnlXchDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlXchDir.Controls.Add(Me.rdbXchDir2)
        Me.pnlXchDir.Controls.Add(Me.lblXchDir)
        Me.pnlXchDir.Controls.Add(Me.rdbXchDir1)
        Me.pnlXchDir.Location = New System.Drawing.Point(330, 110)
        Me.pnlXchDir.Name = "pnlXchDir"
        Me.pnlXchDir.Size = New System.Drawing.Size(205, 43)
        Me.pnlXchDir.TabIndex = 6
        '
        'rdbXchDir2
        '
        Me.rdbXchDir2.AutoSize = True
        Me.rdbXchDir2.Location = New System.Drawing.Point(110, 18)
        Me.rdbXchDir2.Name = "rdbXchDir2"
        Me.rdbXchDir2.Size = New System.Drawing.Size(87, 17)
        Me.rdbXchDir2.TabIndex = 1
        Me.rdbXchDir2.Text = "FAM --> INDI"
        Me.rdbXchDir2.UseVisualStyleBackColor = True
        '
        'lblXchDir
        '
        Me.lblXchDir.AutoSize = True
        Me.lblXchDir.Location = New System.Drawing.Point(3, 3)
        Me.lblXchDir.Name = "lblXchDir"
        Me.lblXchDir.Size = New System.Drawing.Size(140, 13)
        Me.lblXchDir.TabIndex = 6
        Me.lblXchDir.Text = "Richtung der Konvertierung:"
        '
        'rdbXchDir1
        '
        Me.rdbXchDir1.AutoSize = True
        Me.rdbXchDir1.Checked = True
        Me.rdbXchDir1.Location = New System.Drawing.Point(8, 18)
        Me.rdbXchDir1.Name = "rdbXchDir1"
        Me.rdbXchDir1.Size = New System.Drawing.Size(87, 17)
        Me.rdbXchDir1.TabIndex = 0
        Me.rdbXchDir1.TabStop = True
        Me.rdbXchDir1.Text = "INDI --> FAM"
        Me.rdbXchDir1.UseVisualStyleBackColor = True
        '
        'lblIndi
        '
        Me.lblIndi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIndi.AutoSize = True
        Me.lblIndi.Location = New System.Drawing.Point(9, 117)
        Me.lblIndi.Name = "lblIndi"
        Me.lblIndi.Size = New System.Drawing.Size(81, 13)
        Me.lblIndi.TabIndex = 0
        Me.lblIndi.Text = "0  @I12@ INDI"
        '
        'lblXchText3
        '
        Me.lblXchText3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblXchText3.Location = New System.Drawing.Point(8, 214)
        Me.lblXchText3.Name = "lblXchText3"
        Me.lblXchText3.Size = New System.Drawing.Size(497, 66)
        Me.lblXchText3.TabIndex = 12
        Me.lblXchText3.Text = resources.GetString("lblXchText3.Text")
        '
        'lblI3
        '
        Me.lblI3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI3.AutoSize = True
        Me.lblI3.Location = New System.Drawing.Point(8, 175)
        Me.lblI3.Name = "lblI3"
        Me.lblI3.Size = New System.Drawing.Size(13, 13)
        Me.lblI3.TabIndex = 11
        Me.lblI3.Text = "2"
        '
        'lblI2
        '
        Me.lblI2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI2.AutoSize = True
        Me.lblI2.Location = New System.Drawing.Point(8, 156)
        Me.lblI2.Name = "lblI2"
        Me.lblI2.Size = New System.Drawing.Size(13, 13)
        Me.lblI2.TabIndex = 10
        Me.lblI2.Text = "2"
        '
        'lblI1
        '
        Me.lblI1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI1.AutoSize = True
        Me.lblI1.Location = New System.Drawing.Point(8, 137)
        Me.lblI1.Name = "lblI1"
        Me.lblI1.Size = New System.Drawing.Size(13, 13)
        Me.lblI1.TabIndex = 9
        Me.lblI1.Text = "1"
        '
        'lblFam
        '
        Me.lblFam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFam.AutoSize = True
        Me.lblFam.Location = New System.Drawing.Point(171, 117)
        Me.lblFam.Name = "lblFam"
        Me.lblFam.Size = New System.Drawing.Size(84, 13)
        Me.lblFam.TabIndex = 7
        Me.lblFam.Text = "0  @F12@ FAM"
        '
        'txtF3
        '
        Me.txtF3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtF3.Location = New System.Drawing.Point(183, 171)
        Me.txtF3.Name = "txtF3"
        Me.txtF3.Size = New System.Drawing.Size(136, iCntTxt)
        Me.txtF3.TabIndex = 5
        '
        'txtF2
        '
        Me.txtF2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtF2.Location = New System.Drawing.Point(183, 152)
        Me.txtF2.Name = "txtF2"
        Me.txtF2.Size = New System.Drawing.Size(136, iCntTxt)
        Me.txtF2.TabIndex = 4
        '
        'txtF1
        '
        Me.txtF1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtF1.Location = New System.Drawing.Point(183, 133)
        Me.txtF1.Name = "txtF1"
        Me.txtF1.Size = New System.Drawing.Size(136, iCntTxt)
        Me.txtF1.TabIndex = 3
        '
        'txtI3
        '
        Me.txtI3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtI3.Location = New System.Drawing.Point(21, 171)
        Me.txtI3.Name = "txtI3"
        Me.txtI3.Size = New System.Drawing.Size(136, iCntTxt)
        Me.txtI3.TabIndex = 2
        '
        'txtI2
        '
        Me.txtI2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtI2.Location = New System.Drawing.Point(21, 152)
        Me.txtI2.Name = "txtI2"
        Me.txtI2.Size = New System.Drawing.Size(136, iCntTxt)
        Me.txtI2.TabIndex = 1
        '
        'txtI1
        '
        Me.txtI1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtI1.Location = New System.Drawing.Point(21, 133)
        Me.txtI1.Name = "txtI1"
        Me.txtI1.Size = New System.Drawing.Size(136, iCntTxt)
        Me.txtI1.TabIndex = 0
        '
        'lblXchText
        '
        Me.lblXchText.AutoSize = True
        Me.lblXchText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblXchText.Location = New System.Drawing.Point(10, 7)
        Me.lblXchText.Name = "lblXchText"
        Me.lblXchText.Size = New System.Drawing.Size(52, 13)
        Me.lblXchText.TabIndex = 285
        Me.lblXchText.Text = "Gruppe X"
        '
        'chkXchText
        '
        Me.chkXchText.AutoSize = True
        Me.chkXchText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkXchText.Location = New System.Drawing.Point(79, 7)
        Me.chkXchText.Name = "chkXchText"
        Me.chkXchText.Size = New System.Drawing.Size(418, 17)
        Me.chkXchText.TabIndex = 0
        Me.chkXchText.Text = """Austausch Text"" - Verschieben von Text zwischen Personen INDI + Familien FAM"
        Me.chkXchText.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 500
        Me.ToolTip2.ReshowDelay = iMaxAdd
        '
        'cmdEditLog
        '
        Me.cmdEditLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditLog.Enabled = False
        Me.cmdEditLog.Location = New System.Drawing.Point(246, 531)
        Me.cmdEditLog.Name = "cmdEditLog"
        Me.cmdEditLog.Size = New System.Drawing.Size(63, 24)
        Me.cmdEditLog.TabIndex = 4
        Me.cmdEditLog.Text = "&Edit Log"
        Me.cmdEditLog.UseVisualStyleBackColor = True
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(292, 578)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(280, 16)
        Me.prbMain.TabIndex = 58
        Me.prbMain.Visible = False
        '
        'ToolTip3
        '
        Me.ToolTip3.AutoPopDelay = 20000
        Me.ToolTip3.InitialDelay = 500
        Me.ToolTip3.ReshowDelay = iMaxAdd
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(58, 531)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 24)
        Me.cmdHome.TabIndex = 9
        Me.cmdHome.UseVisualStyleBackColor = True
        '
        'cmdDelDef
        '
        Me.cmdDelDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdDelDef.Location = New System.Drawing.Point(404, 531)
        Me.cmdDelDef.Name = "cmdDelDef"
        Me.cmdDelDef.Size = New System.Drawing.Size(65, 24)
        Me.cmdDelDef.TabIndex = 6
        Me.cmdDelDef.Text = "Lösch Def"
        Me.cmdDelDef.UseVisualStyleBackColor = True
        '
        'cmdEditDef
        '
        Me.cmdEditDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdEditDef.Location = New System.Drawing.Point(342, 531)
        Me.cmdEditDef.Name = "cmdEditDef"
        Me.cmdEditDef.Size = New System.Drawing.Size(56, 24)
        Me.cmdEditDef.TabIndex = 5
        Me.cmdEditDef.Text = "Edit Def"
        Me.cmdEditDef.UseVisualStyleBackColor = True
        '
        'ToolTip4
        '
        Me.ToolTip4.AutoPopDelay = 95000
        Me.ToolTip4.InitialDelay = iMaxAdd
        Me.ToolTip4.ReshowDelay = iMaxAdd
        '
        'chkBuri2DeatDate
        '
        Me.chkBuri2DeatDate.AutoSize = True
        Me.chkBuri2DeatDate.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkBuri2DeatDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBuri2DeatDate.Location = New System.Drawing.Point(8, 32)
        Me.chkBuri2DeatDate.Name = "chkBuri2DeatDate"
        Me.chkBuri2DeatDate.Size = New System.Drawing.Size(256, 17)
        Me.chkBuri2DeatDate.TabIndex = 0
        Me.chkBuri2DeatDate.Text = "Bei fehlendem DEAT.DATE kopiere BURI.DATE"
        Me.chkBuri2DeatDate.UseVisualStyleBackColor = True
        '
        'GedcomConverterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSchliessen
        Me.ClientSize = New System.Drawing.Size(574, 596)
        Me.Controls.Add(Me.cmdEditDef)
        Me.Controls.Add(Me.cmdDelDef)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.cmdEditLog)
        Me.Controls.Add(Me.tabBase)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.grpGedDatei)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.cmdHilfe)
        Me.Controls.Add(Me.cmdConv)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.grpGcsdDatei)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(590, 635)
        Me.Name = "GedCon"
        Me.Text = "Gedcom Konvertierung"
        Me.grpGedDatei.ResumeLayout(False)
        Me.grpGedDatei.PerformLayout()
        Me.pnlChars.ResumeLayout(False)
        Me.pnlChars.PerformLayout()
        Me.grpOptStrukt1.ResumeLayout(False)
        Me.grpOptStrukt1.PerformLayout()
        Me.grpSopt12.ResumeLayout(False)
        Me.grpSopt12.PerformLayout()
        Me.pnlOrphanRecs.ResumeLayout(False)
        Me.pnlOrphanRecs.PerformLayout()
        Me.pnlMultiRec.ResumeLayout(False)
        Me.pnlMultiRec.PerformLayout()
        Me.grpSopt11.ResumeLayout(False)
        Me.grpSopt11.PerformLayout()
        Me.pnlModNrTag.ResumeLayout(False)
        Me.pnlModNrTag.PerformLayout()
        Me.grpSopt13.ResumeLayout(False)
        Me.grpSopt13.PerformLayout()
        Me.grpSopt14.ResumeLayout(False)
        Me.grpSopt14.PerformLayout()
        Me.pnlSourRec.ResumeLayout(False)
        Me.pnlSourRec.PerformLayout()
        Me.grpSopt33.ResumeLayout(False)
        Me.grpSopt33.PerformLayout()
        CType(Me.nudDateYear_YY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDateCheck.ResumeLayout(False)
        Me.grpDateCheck.PerformLayout()
        Me.pnlDateFill.ResumeLayout(False)
        Me.pnlDateFill.PerformLayout()
        Me.pnlDateSepa.ResumeLayout(False)
        Me.pnlDateSepa.PerformLayout()
        Me.pnlDateForm.ResumeLayout(False)
        Me.pnlDateForm.PerformLayout()
        Me.grpOptText.ResumeLayout(False)
        Me.grpOptText.PerformLayout()
        Me.grpTopt32.ResumeLayout(False)
        Me.grpTopt32.PerformLayout()
        Me.grpTopt23.ResumeLayout(False)
        Me.grpTopt23.PerformLayout()
        Me.grpTopt25.ResumeLayout(False)
        Me.grpTopt25.PerformLayout()
        Me.grpTopt21.ResumeLayout(False)
        Me.grpTopt21.PerformLayout()
        Me.grpGcsdDatei.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.tabBase.ResumeLayout(False)
        Me.tabStrukOpt1.ResumeLayout(False)
        Me.tabStrukOpt1.PerformLayout()
        Me.tabStrukOpt2.ResumeLayout(False)
        Me.grpOptStrukt2.ResumeLayout(False)
        Me.grpOptStrukt2.PerformLayout()
        Me.tabStrukOpt3.ResumeLayout(False)
        Me.grpOptStrukt3.ResumeLayout(False)
        Me.grpOptStrukt3.PerformLayout()
        Me.grpSopt24.ResumeLayout(False)
        Me.grpSopt24.PerformLayout()
        Me.pnlEliNameText.ResumeLayout(False)
        Me.pnlEliNameText.PerformLayout()
        Me.pnlEliTxtKlam.ResumeLayout(False)
        Me.pnlEliTxtKlam.PerformLayout()
        Me.grpSopt22.ResumeLayout(False)
        Me.grpSopt22.PerformLayout()
        CType(Me.nudDelPlac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStrukOpt4.ResumeLayout(False)
        Me.grpOptStrukt4.ResumeLayout(False)
        Me.grpOptStrukt4.PerformLayout()
        Me.grpSopt42.ResumeLayout(False)
        Me.grpSopt42.PerformLayout()
        Me.grpSopt41.ResumeLayout(False)
        Me.grpSopt41.PerformLayout()
        Me.tabStrukOpt5.ResumeLayout(False)
        Me.grpOptStrukt5.ResumeLayout(False)
        Me.grpOptStrukt5.PerformLayout()
        Me.grpSopt61.ResumeLayout(False)
        Me.grpSopt61.PerformLayout()
        Me.grpSopt62.ResumeLayout(False)
        Me.grpSopt62.PerformLayout()
        Me.tabStrukOpt6.ResumeLayout(False)
        Me.grpOptStrukt6.ResumeLayout(False)
        Me.grpOptStrukt6.PerformLayout()
        Me.grpSopt81.ResumeLayout(False)
        Me.grpSopt81.PerformLayout()
        Me.grpSopt71.ResumeLayout(False)
        Me.grpSopt71.PerformLayout()
        Me.pnlRefnDel.ResumeLayout(False)
        Me.pnlRefnDel.PerformLayout()
        Me.tabStrukDat.ResumeLayout(False)
        Me.tabStrukDat.PerformLayout()
        Me.grpSopt31.ResumeLayout(False)
        Me.grpSopt31.PerformLayout()
        Me.tabTextOpt.ResumeLayout(False)
        Me.tabTextDef.ResumeLayout(False)
        Me.grpDatFeld.ResumeLayout(False)
        Me.grpDatFeld.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.tabMovText.ResumeLayout(False)
        Me.tabMovText.PerformLayout()
        Me.pnlMtLb.ResumeLayout(False)
        Me.pnlMtLb.PerformLayout()
        Me.pnlGp5.ResumeLayout(False)
        Me.pnlGp5.PerformLayout()
        Me.tabMovTag.ResumeLayout(False)
        Me.tabMovTag.PerformLayout()
        Me.pnlMtagLb.ResumeLayout(False)
        Me.pnlMtagLb.PerformLayout()
        Me.pnlGp52.ResumeLayout(False)
        Me.pnlGp52.PerformLayout()
        Me.tabXchText.ResumeLayout(False)
        Me.tabXchText.PerformLayout()
        Me.pnlXchText.ResumeLayout(False)
        Me.pnlXchText.PerformLayout()
        Me.pnlXchPer.ResumeLayout(False)
        Me.pnlXchPer.PerformLayout()
        Me.pnlXchDir.ResumeLayout(False)
        Me.pnlXchDir.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
