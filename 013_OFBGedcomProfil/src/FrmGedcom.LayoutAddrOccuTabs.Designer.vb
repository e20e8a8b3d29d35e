Partial Class FrmGedcom
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGedcom))
        '
        'chkMarNam
        '
        Me.chkMarNam.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMarNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarNam.Location = New System.Drawing.Point(10, 216)
        Me.chkMarNam.Name = "chkMarNam"
        Me.chkMarNam.Size = New System.Drawing.Size(357, 30)
        Me.chkMarNam.TabIndex = 4
        Me.chkMarNam.Text = "nehme Nachname des Partners, wenn kein Familienname in ged-Datei" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gespeichert ist bei mehreren Partnersch" & _
    "aften nehme die"
        Me.chkMarNam.UseVisualStyleBackColor = True
        '
        'grpHeirNam2
        '
        Me.grpHeirNam2.Controls.Add(Me.lblHeirNam22)
        Me.grpHeirNam2.Controls.Add(Me.lblHeirNam21)
        Me.grpHeirNam2.Controls.Add(Me.txtHeirNam2)
        Me.grpHeirNam2.Controls.Add(Me.lstHeirNam2)
        Me.grpHeirNam2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHeirNam2.Location = New System.Drawing.Point(187, 9)
        Me.grpHeirNam2.Name = "grpHeirNam2"
        Me.grpHeirNam2.Size = New System.Drawing.Size(168, 71)
        Me.grpHeirNam2.TabIndex = 2
        Me.grpHeirNam2.TabStop = False
        Me.grpHeirNam2.Text = "Benutzer Tag 2"
        '
        'lblHeirNam22
        '
        Me.lblHeirNam22.AutoSize = True
        Me.lblHeirNam22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNam22.Location = New System.Drawing.Point(116, 48)
        Me.lblHeirNam22.Name = "lblHeirNam22"
        Me.lblHeirNam22.Size = New System.Drawing.Size(22, 13)
        Me.lblHeirNam22.TabIndex = 6
        Me.lblHeirNam22.Text = "xxx"
        '
        'lblHeirNam21
        '
        Me.lblHeirNam21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNam21.Location = New System.Drawing.Point(6, 48)
        Me.lblHeirNam21.Name = "lblHeirNam21"
        Me.lblHeirNam21.Size = New System.Drawing.Size(12, 16)
        Me.lblHeirNam21.TabIndex = 5
        Me.lblHeirNam21.Text = "2"
        '
        'txtHeirNam2
        '
        Me.txtHeirNam2.Location = New System.Drawing.Point(21, 45)
        Me.txtHeirNam2.Name = "txtHeirNam2"
        Me.txtHeirNam2.Size = New System.Drawing.Size(93, 20)
        Me.txtHeirNam2.TabIndex = 0
        Me.txtHeirNam2.Text = "_MARN"
        '
        'lstHeirNam2
        '
        Me.lstHeirNam2.BackColor = System.Drawing.SystemColors.Control
        Me.lstHeirNam2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHeirNam2.Items.AddRange(New Object() {"0 @I12@ INDI", "1 NAME N1 N2 /N3/"})
        Me.lstHeirNam2.Location = New System.Drawing.Point(8, 18)
        Me.lstHeirNam2.Name = "lstHeirNam2"
        Me.lstHeirNam2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHeirNam2.Size = New System.Drawing.Size(152, 26)
        Me.lstHeirNam2.TabIndex = 3
        Me.lstHeirNam2.TabStop = False
        '
        'grpHeirNam1
        '
        Me.grpHeirNam1.Controls.Add(Me.lblHeirNam12)
        Me.grpHeirNam1.Controls.Add(Me.lblHeirNamTag11)
        Me.grpHeirNam1.Controls.Add(Me.txtHeirNam1)
        Me.grpHeirNam1.Controls.Add(Me.lstHeirNam1)
        Me.grpHeirNam1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHeirNam1.Location = New System.Drawing.Point(10, 16)
        Me.grpHeirNam1.Name = "grpHeirNam1"
        Me.grpHeirNam1.Size = New System.Drawing.Size(166, 64)
        Me.grpHeirNam1.TabIndex = 1
        Me.grpHeirNam1.TabStop = False
        Me.grpHeirNam1.Text = "Benutzer Tag 1"
        '
        'lblHeirNam12
        '
        Me.lblHeirNam12.AutoSize = True
        Me.lblHeirNam12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNam12.Location = New System.Drawing.Point(116, 39)
        Me.lblHeirNam12.Name = "lblHeirNam12"
        Me.lblHeirNam12.Size = New System.Drawing.Size(22, 13)
        Me.lblHeirNam12.TabIndex = 6
        Me.lblHeirNam12.Text = "xxx"
        '
        'lblHeirNamTag11
        '
        Me.lblHeirNamTag11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNamTag11.Location = New System.Drawing.Point(7, 39)
        Me.lblHeirNamTag11.Name = "lblHeirNamTag11"
        Me.lblHeirNamTag11.Size = New System.Drawing.Size(8, 16)
        Me.lblHeirNamTag11.TabIndex = 5
        Me.lblHeirNamTag11.Text = "1"
        '
        'txtHeirNam1
        '
        Me.txtHeirNam1.Location = New System.Drawing.Point(21, 36)
        Me.txtHeirNam1.Name = "txtHeirNam1"
        Me.txtHeirNam1.Size = New System.Drawing.Size(93, 20)
        Me.txtHeirNam1.TabIndex = 0
        Me.txtHeirNam1.Text = "_HEIRATNAME"
        '
        'lstHeirNam1
        '
        Me.lstHeirNam1.BackColor = System.Drawing.SystemColors.Control
        Me.lstHeirNam1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHeirNam1.Items.AddRange(New Object() {"0 @I12@ INDI"})
        Me.lstHeirNam1.Location = New System.Drawing.Point(8, 20)
        Me.lstHeirNam1.Name = "lstHeirNam1"
        Me.lstHeirNam1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHeirNam1.Size = New System.Drawing.Size(152, 39)
        Me.lstHeirNam1.TabIndex = 3
        Me.lstHeirNam1.TabStop = False
        '
        'grpHeirNam3
        '
        Me.grpHeirNam3.Controls.Add(Me.txtHeirNam3)
        Me.grpHeirNam3.Controls.Add(Me.lblHeirNam31)
        Me.grpHeirNam3.Controls.Add(Me.lstHeirNam3)
        Me.grpHeirNam3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHeirNam3.Location = New System.Drawing.Point(10, 82)
        Me.grpHeirNam3.Name = "grpHeirNam3"
        Me.grpHeirNam3.Size = New System.Drawing.Size(168, 71)
        Me.grpHeirNam3.TabIndex = 3
        Me.grpHeirNam3.TabStop = False
        Me.grpHeirNam3.Text = "Benutzer Merkmal 1"
        '
        'txtHeirNam3
        '
        Me.txtHeirNam3.Location = New System.Drawing.Point(54, 45)
        Me.txtHeirNam3.Name = "txtHeirNam3"
        Me.txtHeirNam3.Size = New System.Drawing.Size(102, 20)
        Me.txtHeirNam3.TabIndex = 0
        Me.txtHeirNam3.Text = "Ehename"
        '
        'lblHeirNam31
        '
        Me.lblHeirNam31.AutoSize = True
        Me.lblHeirNam31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeirNam31.Location = New System.Drawing.Point(7, 48)
        Me.lblHeirNam31.Name = "lblHeirNam31"
        Me.lblHeirNam31.Size = New System.Drawing.Size(44, 13)
        Me.lblHeirNam31.TabIndex = 5
        Me.lblHeirNam31.Text = "2 TYPE"
        '
        'lstHeirNam3
        '
        Me.lstHeirNam3.BackColor = System.Drawing.SystemColors.Control
        Me.lstHeirNam3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHeirNam3.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN/FACT  xxx"})
        Me.lstHeirNam3.Location = New System.Drawing.Point(8, 18)
        Me.lstHeirNam3.Name = "lstHeirNam3"
        Me.lstHeirNam3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHeirNam3.Size = New System.Drawing.Size(152, 26)
        Me.lstHeirNam3.TabIndex = 3
        Me.lstHeirNam3.TabStop = False
        '
        'grpHeirNamMeth
        '
        Me.grpHeirNamMeth.Controls.Add(Me.rdbHeirNam4)
        Me.grpHeirNamMeth.Controls.Add(Me.rdbHeirNam3)
        Me.grpHeirNamMeth.Controls.Add(Me.rdbHeirNam2)
        Me.grpHeirNamMeth.Controls.Add(Me.rdbHeirNam1)
        Me.grpHeirNamMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHeirNamMeth.Location = New System.Drawing.Point(10, 158)
        Me.grpHeirNamMeth.Name = "grpHeirNamMeth"
        Me.grpHeirNamMeth.Size = New System.Drawing.Size(345, 52)
        Me.grpHeirNamMeth.TabIndex = 0
        Me.grpHeirNamMeth.TabStop = False
        Me.grpHeirNamMeth.Text = "Wahl der Methode"
        '
        'rdbHeirNam4
        '
        Me.rdbHeirNam4.AutoSize = True
        Me.rdbHeirNam4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHeirNam4.Location = New System.Drawing.Point(184, 30)
        Me.rdbHeirNam4.Name = "rdbHeirNam4"
        Me.rdbHeirNam4.Size = New System.Drawing.Size(74, 17)
        Me.rdbHeirNam4.TabIndex = 3
        Me.rdbHeirNam4.Text = "Merkmal 2"
        '
        'rdbHeirNam3
        '
        Me.rdbHeirNam3.AutoSize = True
        Me.rdbHeirNam3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHeirNam3.Location = New System.Drawing.Point(8, 30)
        Me.rdbHeirNam3.Name = "rdbHeirNam3"
        Me.rdbHeirNam3.Size = New System.Drawing.Size(74, 17)
        Me.rdbHeirNam3.TabIndex = 2
        Me.rdbHeirNam3.Text = "Merkmal 1"
        '
        'rdbHeirNam2
        '
        Me.rdbHeirNam2.AutoSize = True
        Me.rdbHeirNam2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHeirNam2.Location = New System.Drawing.Point(184, 14)
        Me.rdbHeirNam2.Name = "rdbHeirNam2"
        Me.rdbHeirNam2.Size = New System.Drawing.Size(98, 17)
        Me.rdbHeirNam2.TabIndex = 1
        Me.rdbHeirNam2.Text = "Benutzer Tag 2"
        '
        'rdbHeirNam1
        '
        Me.rdbHeirNam1.AutoSize = True
        Me.rdbHeirNam1.Checked = True
        Me.rdbHeirNam1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHeirNam1.Location = New System.Drawing.Point(8, 14)
        Me.rdbHeirNam1.Name = "rdbHeirNam1"
        Me.rdbHeirNam1.Size = New System.Drawing.Size(98, 17)
        Me.rdbHeirNam1.TabIndex = 0
        Me.rdbHeirNam1.TabStop = True
        Me.rdbHeirNam1.Text = "Benutzer Tag 1"
        '
        'grpNonMar
        '
        Me.grpNonMar.Controls.Add(Me.grpNonMar4)
        Me.grpNonMar.Controls.Add(Me.lblNonMar)
        Me.grpNonMar.Controls.Add(Me.grpNonMar2)
        Me.grpNonMar.Controls.Add(Me.grpNonMarMeth)
        Me.grpNonMar.Controls.Add(Me.grpNonMar3)
        Me.grpNonMar.Controls.Add(Me.grpNonMar1)
        Me.grpNonMar.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNonMar.Location = New System.Drawing.Point(12, 8)
        Me.grpNonMar.Name = "grpNonMar"
        Me.grpNonMar.Size = New System.Drawing.Size(344, 265)
        Me.grpNonMar.TabIndex = 1
        Me.grpNonMar.TabStop = False
        Me.grpNonMar.Text = "Nicht-eheliche Verbindung - Beginn"
        '
        'grpNonMar4
        '
        Me.grpNonMar4.Controls.Add(Me.lblNonMar43)
        Me.grpNonMar4.Controls.Add(Me.lblNonMar42)
        Me.grpNonMar4.Controls.Add(Me.lblNonMar41)
        Me.grpNonMar4.Controls.Add(Me.lstNonMar4)
        Me.grpNonMar4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNonMar4.Location = New System.Drawing.Point(187, 86)
        Me.grpNonMar4.Name = "grpNonMar4"
        Me.grpNonMar4.Size = New System.Drawing.Size(146, 74)
        Me.grpNonMar4.TabIndex = 5
        Me.grpNonMar4.TabStop = False
        Me.grpNonMar4.Text = "Tag NO mit MARR"
        '
        'lblNonMar43
        '
        Me.lblNonMar43.AutoSize = True
        Me.lblNonMar43.Location = New System.Drawing.Point(7, 54)
        Me.lblNonMar43.Name = "lblNonMar43"
        Me.lblNonMar43.Size = New System.Drawing.Size(108, 13)
        Me.lblNonMar43.TabIndex = 24
        Me.lblNonMar43.Text = "Nur ab ""GECOM 7.x"""
        '
        'lblNonMar42
        '
        Me.lblNonMar42.AutoSize = True
        Me.lblNonMar42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonMar42.ForeColor = System.Drawing.Color.Red
        Me.lblNonMar42.Location = New System.Drawing.Point(94, 36)
        Me.lblNonMar42.Name = "lblNonMar42"
        Me.lblNonMar42.Size = New System.Drawing.Size(14, 13)
        Me.lblNonMar42.TabIndex = 8
        Me.lblNonMar42.Text = "="
        '
        'lblNonMar41
        '
        Me.lblNonMar41.AutoSize = True
        Me.lblNonMar41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonMar41.Location = New System.Drawing.Point(7, 36)
        Me.lblNonMar41.Name = "lblNonMar41"
        Me.lblNonMar41.Size = New System.Drawing.Size(67, 13)
        Me.lblNonMar41.TabIndex = 5
        Me.lblNonMar41.Text = "1 NO MARR"
        '
        'lstNonMar4
        '
        Me.lstNonMar4.BackColor = System.Drawing.SystemColors.Control
        Me.lstNonMar4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstNonMar4.Items.AddRange(New Object() {"0 @F12@ FAM"})
        Me.lstNonMar4.Location = New System.Drawing.Point(8, 20)
        Me.lstNonMar4.Name = "lstNonMar4"
        Me.lstNonMar4.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstNonMar4.Size = New System.Drawing.Size(100, 13)
        Me.lstNonMar4.TabIndex = 3
        Me.lstNonMar4.TabStop = False
        '
        'lblNonMar
        '
        Me.lblNonMar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonMar.Location = New System.Drawing.Point(7, 234)
        Me.lblNonMar.Name = "lblNonMar"
        Me.lblNonMar.Size = New System.Drawing.Size(326, 29)
        Me.lblNonMar.TabIndex = 4
        Me.lblNonMar.Text = "Das Zeichen o-o für nicht-eheliche Verbindung wird auch verwendet, wenn kein MARR " & _
    "Tag vorhanden ist"
        '
        'grpNonMar2
        '
        Me.grpNonMar2.Controls.Add(Me.lblNonMar22)
        Me.grpNonMar2.Controls.Add(Me.lblNonMar21)
        Me.grpNonMar2.Controls.Add(Me.txtNonMar2)
        Me.grpNonMar2.Controls.Add(Me.lstNonMar2)
        Me.grpNonMar2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNonMar2.Location = New System.Drawing.Point(187, 16)
        Me.grpNonMar2.Name = "grpNonMar2"
        Me.grpNonMar2.Size = New System.Drawing.Size(146, 68)
        Me.grpNonMar2.TabIndex = 2
        Me.grpNonMar2.TabStop = False
        Me.grpNonMar2.Text = "Benutzer Tag + Merkmal 2"
        '
        'lblNonMar22
        '
        Me.lblNonMar22.AutoSize = True
        Me.lblNonMar22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonMar22.ForeColor = System.Drawing.Color.Red
        Me.lblNonMar22.Location = New System.Drawing.Point(98, 20)
        Me.lblNonMar22.Name = "lblNonMar22"
        Me.lblNonMar22.Size = New System.Drawing.Size(30, 13)
        Me.lblNonMar22.TabIndex = 6
        Me.lblNonMar22.Text = "! ≠ !"
        '
        'lblNonMar21
        '
        Me.lblNonMar21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonMar21.Location = New System.Drawing.Point(7, 39)
        Me.lblNonMar21.Name = "lblNonMar21"
        Me.lblNonMar21.Size = New System.Drawing.Size(8, 16)
        Me.lblNonMar21.TabIndex = 2
        Me.lblNonMar21.Text = "1"
        '
        'txtNonMar2
        '
        Me.txtNonMar2.Location = New System.Drawing.Point(21, 36)
        Me.txtNonMar2.Name = "txtNonMar2"
        Me.txtNonMar2.Size = New System.Drawing.Size(101, 20)
        Me.txtNonMar2.TabIndex = 0
        Me.txtNonMar2.Text = "_STAT MARRIED"
        '
        'lstNonMar2
        '
        Me.lstNonMar2.BackColor = System.Drawing.SystemColors.Control
        Me.lstNonMar2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstNonMar2.Items.AddRange(New Object() {"0 @F12@ FAM"})
        Me.lstNonMar2.Location = New System.Drawing.Point(8, 20)
        Me.lstNonMar2.Name = "lstNonMar2"
        Me.lstNonMar2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstNonMar2.Size = New System.Drawing.Size(135, 13)
        Me.lstNonMar2.TabIndex = 0
        Me.lstNonMar2.TabStop = False
        '
        'grpNonMarMeth
        '
        Me.grpNonMarMeth.Controls.Add(Me.lblNonMarMeth)
        Me.grpNonMarMeth.Controls.Add(Me.rdbNonMar3)
        Me.grpNonMarMeth.Controls.Add(Me.rdbNonMar4)
        Me.grpNonMarMeth.Controls.Add(Me.rdbNonMar2)
        Me.grpNonMarMeth.Controls.Add(Me.rdbNonMar1)
        Me.grpNonMarMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNonMarMeth.Location = New System.Drawing.Point(10, 162)
        Me.grpNonMarMeth.Name = "grpNonMarMeth"
        Me.grpNonMarMeth.Size = New System.Drawing.Size(323, 67)
        Me.grpNonMarMeth.TabIndex = 0
        Me.grpNonMarMeth.TabStop = False
        Me.grpNonMarMeth.Text = "Wahl der Methode"
        '
        'lblNonMarMeth
        '
        Me.lblNonMarMeth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNonMarMeth.ForeColor = System.Drawing.Color.Red
        Me.lblNonMarMeth.Location = New System.Drawing.Point(8, 47)
        Me.lblNonMarMeth.Name = "lblNonMarMeth"
        Me.lblNonMarMeth.Size = New System.Drawing.Size(309, 16)
        Me.lblNonMarMeth.TabIndex = 7
        Me.lblNonMarMeth.Text = "Beachte Prüfung auf ""gleich"" und ""ungleich"" !!!"""
        Me.lblNonMarMeth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rdbNonMar3
        '
        Me.rdbNonMar3.AutoSize = True
        Me.rdbNonMar3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbNonMar3.Location = New System.Drawing.Point(8, 30)
        Me.rdbNonMar3.Name = "rdbNonMar3"
        Me.rdbNonMar3.Size = New System.Drawing.Size(110, 17)
        Me.rdbNonMar3.TabIndex = 2
        Me.rdbNonMar3.Text = "Benutzer Merkmal"
        '
        'rdbNonMar4
        '
        Me.rdbNonMar4.AutoSize = True
        Me.rdbNonMar4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbNonMar4.Location = New System.Drawing.Point(180, 30)
        Me.rdbNonMar4.Name = "rdbNonMar4"
        Me.rdbNonMar4.Size = New System.Drawing.Size(114, 17)
        Me.rdbNonMar4.TabIndex = 1
        Me.rdbNonMar4.Text = "Tag NO mit MARR"
        '
        'rdbNonMar2
        '
        Me.rdbNonMar2.AutoSize = True
        Me.rdbNonMar2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbNonMar2.Location = New System.Drawing.Point(180, 14)
        Me.rdbNonMar2.Name = "rdbNonMar2"
        Me.rdbNonMar2.Size = New System.Drawing.Size(105, 17)
        Me.rdbNonMar2.TabIndex = 1
        Me.rdbNonMar2.Text = "Tag + Merkmal 2"
        '
        'rdbNonMar1
        '
        Me.rdbNonMar1.AutoSize = True
        Me.rdbNonMar1.Checked = True
        Me.rdbNonMar1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbNonMar1.Location = New System.Drawing.Point(8, 14)
        Me.rdbNonMar1.Name = "rdbNonMar1"
        Me.rdbNonMar1.Size = New System.Drawing.Size(105, 17)
        Me.rdbNonMar1.TabIndex = 0
        Me.rdbNonMar1.TabStop = True
        Me.rdbNonMar1.Text = "Tag + Merkmal 1"
        '
        'grpNonMar3
        '
        Me.grpNonMar3.Controls.Add(Me.lblNonMar32)
        Me.grpNonMar3.Controls.Add(Me.txtNonMar3)
        Me.grpNonMar3.Controls.Add(Me.lblNonMar31)
        Me.grpNonMar3.Controls.Add(Me.lstNonMar3)
        Me.grpNonMar3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNonMar3.Location = New System.Drawing.Point(10, 86)
        Me.grpNonMar3.Name = "grpNonMar3"
        Me.grpNonMar3.Size = New System.Drawing.Size(167, 74)
        Me.grpNonMar3.TabIndex = 3
        Me.grpNonMar3.TabStop = False
        Me.grpNonMar3.Text = "Benutzer Merkmal"
        '
        'lblNonMar32
        '
        Me.lblNonMar32.AutoSize = True
        Me.lblNonMar32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonMar32.ForeColor = System.Drawing.Color.Red
        Me.lblNonMar32.Location = New System.Drawing.Point(137, 28)
        Me.lblNonMar32.Name = "lblNonMar32"
        Me.lblNonMar32.Size = New System.Drawing.Size(14, 13)
        Me.lblNonMar32.TabIndex = 8
        Me.lblNonMar32.Text = "="
        '
        'txtNonMar3
        '
        Me.txtNonMar3.Location = New System.Drawing.Point(52, 44)
        Me.txtNonMar3.Name = "txtNonMar3"
        Me.txtNonMar3.Size = New System.Drawing.Size(106, 20)
        Me.txtNonMar3.TabIndex = 0
        Me.txtNonMar3.Text = "Gemeinschaft"
        '
        'lblNonMar31
        '
        Me.lblNonMar31.AutoSize = True
        Me.lblNonMar31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonMar31.Location = New System.Drawing.Point(7, 47)
        Me.lblNonMar31.Name = "lblNonMar31"
        Me.lblNonMar31.Size = New System.Drawing.Size(44, 13)
        Me.lblNonMar31.TabIndex = 5
        Me.lblNonMar31.Text = "2 TYPE"
        '
        'lstNonMar3
        '
        Me.lstNonMar3.BackColor = System.Drawing.SystemColors.Control
        Me.lstNonMar3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstNonMar3.Items.AddRange(New Object() {"0 @F12@ FAM", "1 MARR/EVEN"})
        Me.lstNonMar3.Location = New System.Drawing.Point(8, 18)
        Me.lstNonMar3.Name = "lstNonMar3"
        Me.lstNonMar3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstNonMar3.Size = New System.Drawing.Size(144, 26)
        Me.lstNonMar3.TabIndex = 3
        Me.lstNonMar3.TabStop = False
        '
        'grpNonMar1
        '
        Me.grpNonMar1.Controls.Add(Me.lblNonMar12)
        Me.grpNonMar1.Controls.Add(Me.lblNonMar11)
        Me.grpNonMar1.Controls.Add(Me.txtNonMar1)
        Me.grpNonMar1.Controls.Add(Me.lstNonMar1)
        Me.grpNonMar1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNonMar1.Location = New System.Drawing.Point(10, 16)
        Me.grpNonMar1.Name = "grpNonMar1"
        Me.grpNonMar1.Size = New System.Drawing.Size(167, 68)
        Me.grpNonMar1.TabIndex = 1
        Me.grpNonMar1.TabStop = False
        Me.grpNonMar1.Text = "Benutzer Tag + Merkmal 1"
        '
        'lblNonMar12
        '
        Me.lblNonMar12.AutoSize = True
        Me.lblNonMar12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonMar12.ForeColor = System.Drawing.Color.Red
        Me.lblNonMar12.Location = New System.Drawing.Point(137, 20)
        Me.lblNonMar12.Name = "lblNonMar12"
        Me.lblNonMar12.Size = New System.Drawing.Size(14, 13)
        Me.lblNonMar12.TabIndex = 7
        Me.lblNonMar12.Text = "="
        '
        'lblNonMar11
        '
        Me.lblNonMar11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonMar11.Location = New System.Drawing.Point(7, 39)
        Me.lblNonMar11.Name = "lblNonMar11"
        Me.lblNonMar11.Size = New System.Drawing.Size(8, 16)
        Me.lblNonMar11.TabIndex = 2
        Me.lblNonMar11.Text = "1"
        '
        'txtNonMar1
        '
        Me.txtNonMar1.Location = New System.Drawing.Point(21, 36)
        Me.txtNonMar1.Name = "txtNonMar1"
        Me.txtNonMar1.Size = New System.Drawing.Size(130, 20)
        Me.txtNonMar1.TabIndex = 0
        Me.txtNonMar1.Text = "_STAT PARTNERS"
        '
        'lstNonMar1
        '
        Me.lstNonMar1.BackColor = System.Drawing.SystemColors.Control
        Me.lstNonMar1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstNonMar1.Items.AddRange(New Object() {"0 @F12@ FAM"})
        Me.lstNonMar1.Location = New System.Drawing.Point(8, 20)
        Me.lstNonMar1.Name = "lstNonMar1"
        Me.lstNonMar1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstNonMar1.Size = New System.Drawing.Size(144, 13)
        Me.lstNonMar1.TabIndex = 0
        Me.lstNonMar1.TabStop = False
        '
        'tabAddr
        '
        Me.tabAddr.BackColor = System.Drawing.SystemColors.Control
        Me.tabAddr.Controls.Add(Me.grpAddr)
        Me.tabAddr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabAddr.Location = New System.Drawing.Point(4, 22)
        Me.tabAddr.Name = "tabAddr"
        Me.tabAddr.Size = New System.Drawing.Size(566, 329)
        Me.tabAddr.TabIndex = 6
        Me.tabAddr.Text = "Adresse"
        '
        'grpAddr
        '
        Me.grpAddr.Controls.Add(Me.lblAddr)
        Me.grpAddr.Controls.Add(Me.grpAddrOpt)
        Me.grpAddr.Controls.Add(Me.grpAddrMeth)
        Me.grpAddr.Controls.Add(Me.grpAddr1)
        Me.grpAddr.Controls.Add(Me.grpAddr2)
        Me.grpAddr.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAddr.Location = New System.Drawing.Point(12, 8)
        Me.grpAddr.Name = "grpAddr"
        Me.grpAddr.Size = New System.Drawing.Size(362, 293)
        Me.grpAddr.TabIndex = 0
        Me.grpAddr.TabStop = False
        Me.grpAddr.Text = "Adressen"
        '
        'lblAddr
        '
        Me.lblAddr.AutoSize = True
        Me.lblAddr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddr.Location = New System.Drawing.Point(7, 209)
        Me.lblAddr.Name = "lblAddr"
        Me.lblAddr.Size = New System.Drawing.Size(347, 78)
        Me.lblAddr.TabIndex = 4
        Me.lblAddr.Text = resources.GetString("lblAddr.Text")
        '
        'grpAddrOpt
        '
        Me.grpAddrOpt.Controls.Add(Me.chkWU)
        Me.grpAddrOpt.Controls.Add(Me.chkEF)
        Me.grpAddrOpt.Controls.Add(Me.chkPhon)
        Me.grpAddrOpt.Controls.Add(Me.chkAddrNam)
        Me.grpAddrOpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAddrOpt.Location = New System.Drawing.Point(10, 166)
        Me.grpAddrOpt.Name = "grpAddrOpt"
        Me.grpAddrOpt.Size = New System.Drawing.Size(342, 40)
        Me.grpAddrOpt.TabIndex = 3
        Me.grpAddrOpt.TabStop = False
        Me.grpAddrOpt.Text = "Einbinden von ..."
        '
        'chkWU
        '
        Me.chkWU.AutoSize = True
        Me.chkWU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWU.Location = New System.Drawing.Point(252, 16)
        Me.chkWU.Name = "chkWU"
        Me.chkWU.Size = New System.Drawing.Size(86, 17)
        Me.chkWU.TabIndex = 3
        Me.chkWU.Text = "WWW/URL"
        '
        'chkEF
        '
        Me.chkEF.AutoSize = True
        Me.chkEF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEF.Location = New System.Drawing.Point(158, 16)
        Me.chkEF.Name = "chkEF"
        Me.chkEF.Size = New System.Drawing.Size(83, 17)
        Me.chkEF.TabIndex = 2
        Me.chkEF.Text = "FAX/EMAIL"
        '
        'chkPhon
        '
        Me.chkPhon.AutoSize = True
        Me.chkPhon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPhon.Location = New System.Drawing.Point(86, 16)
        Me.chkPhon.Name = "chkPhon"
        Me.chkPhon.Size = New System.Drawing.Size(57, 17)
        Me.chkPhon.TabIndex = 1
        Me.chkPhon.Text = "PHON"
        '
        'chkAddrNam
        '
        Me.chkAddrNam.AutoSize = True
        Me.chkAddrNam.Checked = True
        Me.chkAddrNam.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddrNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddrNam.Location = New System.Drawing.Point(8, 16)
        Me.chkAddrNam.Name = "chkAddrNam"
        Me.chkAddrNam.Size = New System.Drawing.Size(63, 17)
        Me.chkAddrNam.TabIndex = 0
        Me.chkAddrNam.Text = "_NAME"
        '
        'grpAddrMeth
        '
        Me.grpAddrMeth.Controls.Add(Me.rdbAddr2)
        Me.grpAddrMeth.Controls.Add(Me.rdbAddr1)
        Me.grpAddrMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAddrMeth.Location = New System.Drawing.Point(10, 125)
        Me.grpAddrMeth.Name = "grpAddrMeth"
        Me.grpAddrMeth.Size = New System.Drawing.Size(342, 40)
        Me.grpAddrMeth.TabIndex = 2
        Me.grpAddrMeth.TabStop = False
        Me.grpAddrMeth.Text = "Wahl der Methode"
        '
        'rdbAddr2
        '
        Me.rdbAddr2.AutoSize = True
        Me.rdbAddr2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbAddr2.Location = New System.Drawing.Point(184, 16)
        Me.rdbAddr2.Name = "rdbAddr2"
        Me.rdbAddr2.Size = New System.Drawing.Size(53, 17)
        Me.rdbAddr2.TabIndex = 1
        Me.rdbAddr2.Text = "Tag 2"
        '
        'rdbAddr1
        '
        Me.rdbAddr1.AutoSize = True
        Me.rdbAddr1.Checked = True
        Me.rdbAddr1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbAddr1.Location = New System.Drawing.Point(8, 16)
        Me.rdbAddr1.Name = "rdbAddr1"
        Me.rdbAddr1.Size = New System.Drawing.Size(53, 17)
        Me.rdbAddr1.TabIndex = 0
        Me.rdbAddr1.TabStop = True
        Me.rdbAddr1.Text = "Tag 1"
        '
        'grpAddr1
        '
        Me.grpAddr1.Controls.Add(Me.lstAddr1)
        Me.grpAddr1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAddr1.Location = New System.Drawing.Point(10, 16)
        Me.grpAddr1.Name = "grpAddr1"
        Me.grpAddr1.Size = New System.Drawing.Size(166, 108)
        Me.grpAddr1.TabIndex = 0
        Me.grpAddr1.TabStop = False
        Me.grpAddr1.Text = "Tag 1"
        '
        'lstAddr1
        '
        Me.lstAddr1.BackColor = System.Drawing.SystemColors.Control
        Me.lstAddr1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAddr1.Items.AddRange(New Object() {"0  @I12@ INDI/@F1@ FAM", "1/2 ADDR [xxx]", "2/3 ADRi xxx      2/3 CONC xxx", "2/3 POST nn      2/3 CONT xxx", "2/3 CITY  xxx      2/3 ...", "2/3 CTRY xxx     2/3 STAE xxx"})
        Me.lstAddr1.Location = New System.Drawing.Point(8, 20)
        Me.lstAddr1.Name = "lstAddr1"
        Me.lstAddr1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstAddr1.Size = New System.Drawing.Size(154, 78)
        Me.lstAddr1.TabIndex = 0
        Me.lstAddr1.TabStop = False
        '
        'grpAddr2
        '
        Me.grpAddr2.Controls.Add(Me.lstAddr2)
        Me.grpAddr2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAddr2.Location = New System.Drawing.Point(186, 16)
        Me.grpAddr2.Name = "grpAddr2"
        Me.grpAddr2.Size = New System.Drawing.Size(166, 108)
        Me.grpAddr2.TabIndex = 1
        Me.grpAddr2.TabStop = False
        Me.grpAddr2.Text = "Tag 2"
        '
        'lstAddr2
        '
        Me.lstAddr2.BackColor = System.Drawing.SystemColors.Control
        Me.lstAddr2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAddr2.Items.AddRange(New Object() {"0 @I12@ INDI", "1 RESI", "2 ADDR xxx", "3 ADR1 xxx", "3 CONT xxx", "3 ..."})
        Me.lstAddr2.Location = New System.Drawing.Point(8, 20)
        Me.lstAddr2.Name = "lstAddr2"
        Me.lstAddr2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstAddr2.Size = New System.Drawing.Size(152, 78)
        Me.lstAddr2.TabIndex = 0
        Me.lstAddr2.TabStop = False
        '
        'grpDiv1
        '
        Me.grpDiv1.Controls.Add(Me.lblDivAf)
        Me.grpDiv1.Controls.Add(Me.lblDiv03)
        Me.grpDiv1.Controls.Add(Me.lblDiv11)
        Me.grpDiv1.Controls.Add(Me.txtDiv1)
        Me.grpDiv1.Controls.Add(Me.lstDiv1)
        Me.grpDiv1.Controls.Add(Me.lblDivRmrk1)
        Me.grpDiv1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDiv1.Location = New System.Drawing.Point(386, 8)
        Me.grpDiv1.Name = "grpDiv1"
        Me.grpDiv1.Size = New System.Drawing.Size(168, 170)
        Me.grpDiv1.TabIndex = 1
        Me.grpDiv1.TabStop = False
        Me.grpDiv1.Text = "Diverse Einträge"
        '
        'lblDivAf
        '
        Me.lblDivAf.AutoSize = True
        Me.lblDivAf.Location = New System.Drawing.Point(8, 125)
        Me.lblDivAf.Name = "lblDivAf"
        Me.lblDivAf.Size = New System.Drawing.Size(148, 13)
        Me.lblDivAf.TabIndex = 23
        Me.lblDivAf.Text = "Nur für ""Ahnenforscher 2000"""
        '
        'lblDiv03
        '
        Me.lblDiv03.AutoSize = True
        Me.lblDiv03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiv03.Location = New System.Drawing.Point(53, 63)
        Me.lblDiv03.Name = "lblDiv03"
        Me.lblDiv03.Size = New System.Drawing.Size(62, 13)
        Me.lblDiv03.TabIndex = 11
        Me.lblDiv03.Text = "Benennung"
        '
        'lblDiv11
        '
        Me.lblDiv11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiv11.Location = New System.Drawing.Point(7, 43)
        Me.lblDiv11.Name = "lblDiv11"
        Me.lblDiv11.Size = New System.Drawing.Size(8, 16)
        Me.lblDiv11.TabIndex = 5
        Me.lblDiv11.Text = "1"
        '
        'txtDiv1
        '
        Me.txtDiv1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDiv1.Location = New System.Drawing.Point(21, 40)
        Me.txtDiv1.Name = "txtDiv1"
        Me.txtDiv1.Size = New System.Drawing.Size(93, 20)
        Me.txtDiv1.TabIndex = 0
        Me.txtDiv1.Text = "_DIVERSES"
        '
        'lstDiv1
        '
        Me.lstDiv1.BackColor = System.Drawing.SystemColors.Control
        Me.lstDiv1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDiv1.Items.AddRange(New Object() {"0 @I12@ INDI", "", "", "2 T I TL", "2 NOTE  xxx"})
        Me.lstDiv1.Location = New System.Drawing.Point(8, 24)
        Me.lstDiv1.Name = "lstDiv1"
        Me.lstDiv1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstDiv1.Size = New System.Drawing.Size(152, 65)
        Me.lstDiv1.TabIndex = 3
        Me.lstDiv1.TabStop = False
        '
        'lblDivRmrk1
        '
        Me.lblDivRmrk1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDivRmrk1.Location = New System.Drawing.Point(8, 95)
        Me.lblDivRmrk1.Name = "lblDivRmrk1"
        Me.lblDivRmrk1.Size = New System.Drawing.Size(156, 28)
        Me.lblDivRmrk1.TabIndex = 22
        Me.lblDivRmrk1.Text = "Benutzer Tag anpassen, wie in GEDCOM Datei verwendet"
        '
        'tabOccu
        '
        Me.tabOccu.BackColor = System.Drawing.SystemColors.Control
        Me.tabOccu.Controls.Add(Me.grpOccu)
        Me.tabOccu.Controls.Add(Me.grpDiv1)
        Me.tabOccu.Location = New System.Drawing.Point(4, 22)
        Me.tabOccu.Name = "tabOccu"
        Me.tabOccu.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOccu.Size = New System.Drawing.Size(566, 329)
        Me.tabOccu.TabIndex = 19
        Me.tabOccu.Text = "Beruf + Divers"
        '
        'grpOccu
        '
        Me.grpOccu.Controls.Add(Me.grpOccuMeth)
        Me.grpOccu.Controls.Add(Me.lblOccuRmrk1)
        Me.grpOccu.Controls.Add(Me.grpOccu1)
        Me.grpOccu.Controls.Add(Me.grpOccu2)
        Me.grpOccu.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOccu.Location = New System.Drawing.Point(12, 8)
        Me.grpOccu.Name = "grpOccu"
        Me.grpOccu.Size = New System.Drawing.Size(362, 170)
        Me.grpOccu.TabIndex = 49
        Me.grpOccu.TabStop = False
        Me.grpOccu.Text = "Beruf"
        '
        'grpOccuMeth
        '
        Me.grpOccuMeth.Controls.Add(Me.rdbOccu2)
        Me.grpOccuMeth.Controls.Add(Me.rdbOccu1)
        Me.grpOccuMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOccuMeth.Location = New System.Drawing.Point(10, 104)
        Me.grpOccuMeth.Name = "grpOccuMeth"
        Me.grpOccuMeth.Size = New System.Drawing.Size(342, 40)
        Me.grpOccuMeth.TabIndex = 49
        Me.grpOccuMeth.TabStop = False
        Me.grpOccuMeth.Text = "Wahl der Methode"
        '
        'rdbOccu2
        '
        Me.rdbOccu2.AutoSize = True
        Me.rdbOccu2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOccu2.Location = New System.Drawing.Point(180, 16)
        Me.rdbOccu2.Name = "rdbOccu2"
        Me.rdbOccu2.Size = New System.Drawing.Size(53, 17)
        Me.rdbOccu2.TabIndex = 1
        Me.rdbOccu2.Text = "Tag 2"
        '
        'rdbOccu1
        '
        Me.rdbOccu1.AutoSize = True
        Me.rdbOccu1.Checked = True
        Me.rdbOccu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOccu1.Location = New System.Drawing.Point(8, 16)
        Me.rdbOccu1.Name = "rdbOccu1"
        Me.rdbOccu1.Size = New System.Drawing.Size(53, 17)
        Me.rdbOccu1.TabIndex = 0
        Me.rdbOccu1.TabStop = True
        Me.rdbOccu1.Text = "Tag 1"
        '
        'lblOccuRmrk1
        '
        Me.lblOccuRmrk1.AutoSize = True
        Me.lblOccuRmrk1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccuRmrk1.Location = New System.Drawing.Point(16, 149)
        Me.lblOccuRmrk1.Name = "lblOccuRmrk1"
        Me.lblOccuRmrk1.Size = New System.Drawing.Size(260, 13)
        Me.lblOccuRmrk1.TabIndex = 22
        Me.lblOccuRmrk1.Text = "Merkmal anpassen, wie in GEDCOM Datei verwendet"
        '
        'grpOccu1
        '
        Me.grpOccu1.Controls.Add(Me.txtOccu1)
        Me.grpOccu1.Controls.Add(Me.lblOccu1)
        Me.grpOccu1.Controls.Add(Me.lstOccu1)
        Me.grpOccu1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOccu1.Location = New System.Drawing.Point(10, 16)
        Me.grpOccu1.Name = "grpOccu1"
        Me.grpOccu1.Size = New System.Drawing.Size(166, 87)
        Me.grpOccu1.TabIndex = 48
        Me.grpOccu1.TabStop = False
        Me.grpOccu1.Text = "Benutzer Merkmal 1"
        '
        'txtOccu1
        '
        Me.txtOccu1.Location = New System.Drawing.Point(52, 49)
        Me.txtOccu1.Name = "txtOccu1"
        Me.txtOccu1.Size = New System.Drawing.Size(94, 20)
        Me.txtOccu1.TabIndex = 0
        Me.txtOccu1.Text = "Beruf"
        '
        'lblOccu1
        '
        Me.lblOccu1.AutoSize = True
        Me.lblOccu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccu1.Location = New System.Drawing.Point(8, 52)
        Me.lblOccu1.Name = "lblOccu1"
        Me.lblOccu1.Size = New System.Drawing.Size(44, 13)
        Me.lblOccu1.TabIndex = 5
        Me.lblOccu1.Text = "2 TYPE"
        '
        'lstOccu1
        '
        Me.lstOccu1.BackColor = System.Drawing.SystemColors.Control
        Me.lstOccu1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstOccu1.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN/FACT  xxx"})
        Me.lstOccu1.Location = New System.Drawing.Point(8, 20)
        Me.lstOccu1.Name = "lstOccu1"
        Me.lstOccu1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOccu1.Size = New System.Drawing.Size(150, 26)
        Me.lstOccu1.TabIndex = 3
        Me.lstOccu1.TabStop = False
        '
        'grpOccu2
        '
        Me.grpOccu2.Controls.Add(Me.txtOccu2)
        Me.grpOccu2.Controls.Add(Me.lblOccu21)
        Me.grpOccu2.Controls.Add(Me.lstOccu2)
        Me.grpOccu2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOccu2.Location = New System.Drawing.Point(186, 11)
        Me.grpOccu2.Name = "grpOccu2"
        Me.grpOccu2.Size = New System.Drawing.Size(166, 92)
        Me.grpOccu2.TabIndex = 2
        Me.grpOccu2.TabStop = False
        Me.grpOccu2.Text = "Benutzer Merkmal 2"
        '
        'txtOccu2
        '
        Me.txtOccu2.Location = New System.Drawing.Point(54, 49)
        Me.txtOccu2.Name = "txtOccu2"
        Me.txtOccu2.Size = New System.Drawing.Size(93, 20)
        Me.txtOccu2.TabIndex = 0
        Me.txtOccu2.Text = "Beruf"
        '
        'lblOccu21
        '
        Me.lblOccu21.AutoSize = True
        Me.lblOccu21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOccu21.Location = New System.Drawing.Point(7, 52)
        Me.lblOccu21.Name = "lblOccu21"
        Me.lblOccu21.Size = New System.Drawing.Size(44, 13)
        Me.lblOccu21.TabIndex = 24
        Me.lblOccu21.Text = "2 TYPE"
        '
        'lstOccu2
        '
        Me.lstOccu2.BackColor = System.Drawing.SystemColors.Control
        Me.lstOccu2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstOccu2.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN/FACT ", "", "", "2 PLAC  xxx"})
        Me.lstOccu2.Location = New System.Drawing.Point(8, 20)
        Me.lstOccu2.Name = "lstOccu2"
        Me.lstOccu2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOccu2.Size = New System.Drawing.Size(150, 65)
        Me.lstOccu2.TabIndex = 23
        Me.lstOccu2.TabStop = False
        '
        'tabRuf
        '
        Me.tabRuf.BackColor = System.Drawing.SystemColors.Control
        Me.tabRuf.Controls.Add(Me.grpKartNr)
        Me.tabRuf.Controls.Add(Me.grpRuf)
        Me.tabRuf.Location = New System.Drawing.Point(4, 22)
        Me.tabRuf.Name = "tabRuf"
        Me.tabRuf.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRuf.Size = New System.Drawing.Size(566, 329)
        Me.tabRuf.TabIndex = 16
        Me.tabRuf.Text = "Rufname + KarteiNr"
        '
        'grpRuf
        '
        Me.grpRuf.BackColor = System.Drawing.SystemColors.Control
        Me.grpRuf.Controls.Add(Me.lblRufRmrk)
        Me.grpRuf.Controls.Add(Me.grpRuf1)
        Me.grpRuf.Controls.Add(Me.grpRuf3)
        Me.grpRuf.Controls.Add(Me.grpRuf2)
        Me.grpRuf.Controls.Add(Me.grpRufMeth)
        Me.grpRuf.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRuf.Location = New System.Drawing.Point(12, 8)
        Me.grpRuf.Name = "grpRuf"
        Me.grpRuf.Size = New System.Drawing.Size(544, 164)
        Me.grpRuf.TabIndex = 4
        Me.grpRuf.TabStop = False
        Me.grpRuf.Text = "Rufname"
        '
        'lblRufRmrk
        '
        Me.lblRufRmrk.AutoSize = True
        Me.lblRufRmrk.BackColor = System.Drawing.SystemColors.Control
        Me.lblRufRmrk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRufRmrk.Location = New System.Drawing.Point(12, 142)
        Me.lblRufRmrk.Name = "lblRufRmrk"
        Me.lblRufRmrk.Size = New System.Drawing.Size(492, 13)
        Me.lblRufRmrk.TabIndex = 23
        Me.lblRufRmrk.Text = "Bei gewählter Methode Tags, Merkmal bzw. Kennzeichen anpassen, wie in GEDCOM Date" & _
    "i verwendet"
        '
        'grpRuf1
        '
        Me.grpRuf1.Controls.Add(Me.lblRuf12)
        Me.grpRuf1.Controls.Add(Me.lblRuf11)
        Me.grpRuf1.Controls.Add(Me.txtRuf1)
        Me.grpRuf1.Controls.Add(Me.lstRuf1)
        Me.grpRuf1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRuf1.Location = New System.Drawing.Point(12, 16)
        Me.grpRuf1.Name = "grpRuf1"
        Me.grpRuf1.Size = New System.Drawing.Size(166, 76)
        Me.grpRuf1.TabIndex = 2
        Me.grpRuf1.TabStop = False
        Me.grpRuf1.Text = "Benutzer Tag"
        '
        'lblRuf12
        '
        Me.lblRuf12.AutoSize = True
        Me.lblRuf12.BackColor = System.Drawing.SystemColors.Control
        Me.lblRuf12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRuf12.Location = New System.Drawing.Point(116, 47)
        Me.lblRuf12.Name = "lblRuf12"
        Me.lblRuf12.Size = New System.Drawing.Size(22, 13)
        Me.lblRuf12.TabIndex = 6
        Me.lblRuf12.Text = "xxx"
        '
        'lblRuf11
        '
        Me.lblRuf11.BackColor = System.Drawing.SystemColors.Control
        Me.lblRuf11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRuf11.Location = New System.Drawing.Point(6, 47)
        Me.lblRuf11.Name = "lblRuf11"
        Me.lblRuf11.Size = New System.Drawing.Size(12, 16)
        Me.lblRuf11.TabIndex = 5
        Me.lblRuf11.Text = "2"
        '
        'txtRuf1
        '
        Me.txtRuf1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRuf1.Location = New System.Drawing.Point(21, 44)
        Me.txtRuf1.Name = "txtRuf1"
        Me.txtRuf1.Size = New System.Drawing.Size(93, 20)
        Me.txtRuf1.TabIndex = 0
        Me.txtRuf1.Text = "_RUFNAME"
        '
        'lstRuf1
        '
        Me.lstRuf1.BackColor = System.Drawing.SystemColors.Control
        Me.lstRuf1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRuf1.Items.AddRange(New Object() {"0 @I12@ INDI", "1 NAME N1 N2 /N3/"})
        Me.lstRuf1.Location = New System.Drawing.Point(8, 17)
        Me.lstRuf1.Name = "lstRuf1"
        Me.lstRuf1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRuf1.Size = New System.Drawing.Size(152, 39)
        Me.lstRuf1.TabIndex = 3
        Me.lstRuf1.TabStop = False
        '
        'grpRuf3
        '
        Me.grpRuf3.Controls.Add(Me.lblRuf31)
        Me.grpRuf3.Controls.Add(Me.cmbRuf3)
        Me.grpRuf3.Controls.Add(Me.txtRuf3)
        Me.grpRuf3.Controls.Add(Me.lblRuf33)
        Me.grpRuf3.Controls.Add(Me.lblRuf32)
        Me.grpRuf3.Controls.Add(Me.lstRuf3)
        Me.grpRuf3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRuf3.Location = New System.Drawing.Point(364, 11)
        Me.grpRuf3.Name = "grpRuf3"
        Me.grpRuf3.Size = New System.Drawing.Size(166, 92)
        Me.grpRuf3.TabIndex = 0
        Me.grpRuf3.TabStop = False
        Me.grpRuf3.Text = "Benutzer Tag mit TYPE"
        '
        'lblRuf31
        '
        Me.lblRuf31.BackColor = System.Drawing.SystemColors.Control
        Me.lblRuf31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRuf31.Location = New System.Drawing.Point(7, 45)
        Me.lblRuf31.Name = "lblRuf31"
        Me.lblRuf31.Size = New System.Drawing.Size(8, 16)
        Me.lblRuf31.TabIndex = 0
        Me.lblRuf31.Text = "1"
        '
        'cmbRuf3
        '
        Me.cmbRuf3.FormattingEnabled = True
        Me.cmbRuf3.Items.AddRange(New Object() {"NAME", "EVEN", "FACT"})
        Me.cmbRuf3.Location = New System.Drawing.Point(19, 43)
        Me.cmbRuf3.Name = "cmbRuf3"
        Me.cmbRuf3.Size = New System.Drawing.Size(54, 21)
        Me.cmbRuf3.TabIndex = 5
        Me.cmbRuf3.Text = "NAME"
        '
        'txtRuf3
        '
        Me.txtRuf3.Location = New System.Drawing.Point(51, 64)
        Me.txtRuf3.Name = "txtRuf3"
        Me.txtRuf3.Size = New System.Drawing.Size(94, 20)
        Me.txtRuf3.TabIndex = 16
        Me.txtRuf3.Text = "Rufname"
        '
        'lblRuf33
        '
        Me.lblRuf33.AutoSize = True
        Me.lblRuf33.BackColor = System.Drawing.SystemColors.Control
        Me.lblRuf33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRuf33.Location = New System.Drawing.Point(7, 67)
        Me.lblRuf33.Name = "lblRuf33"
        Me.lblRuf33.Size = New System.Drawing.Size(44, 13)
        Me.lblRuf33.TabIndex = 17
        Me.lblRuf33.Text = "2 TYPE"
        '
        'lblRuf32
        '
        Me.lblRuf32.AutoSize = True
        Me.lblRuf32.BackColor = System.Drawing.SystemColors.Control
        Me.lblRuf32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRuf32.Location = New System.Drawing.Point(75, 45)
        Me.lblRuf32.Name = "lblRuf32"
        Me.lblRuf32.Size = New System.Drawing.Size(22, 13)
        Me.lblRuf32.TabIndex = 15
        Me.lblRuf32.Text = "xxx"
        '
        'lstRuf3
        '
        Me.lstRuf3.BackColor = System.Drawing.SystemColors.Control
        Me.lstRuf3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRuf3.Items.AddRange(New Object() {"0 @I12@ INDI", "1 NAME N1 N2 /N3/"})
        Me.lstRuf3.Location = New System.Drawing.Point(8, 17)
        Me.lstRuf3.Name = "lstRuf3"
        Me.lstRuf3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRuf3.Size = New System.Drawing.Size(129, 26)
        Me.lstRuf3.TabIndex = 12
        Me.lstRuf3.TabStop = False
        '
        'grpRuf2
        '
        Me.grpRuf2.Controls.Add(Me.lblRuf22)
        Me.grpRuf2.Controls.Add(Me.txtRuf22)
        Me.grpRuf2.Controls.Add(Me.txtRuf21)
        Me.grpRuf2.Controls.Add(Me.lblRuf21)
        Me.grpRuf2.Controls.Add(Me.lstRuf2)
        Me.grpRuf2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRuf2.Location = New System.Drawing.Point(188, 16)
        Me.grpRuf2.Name = "grpRuf2"
        Me.grpRuf2.Size = New System.Drawing.Size(166, 76)
        Me.grpRuf2.TabIndex = 0
        Me.grpRuf2.TabStop = False
        Me.grpRuf2.Text = "Kennzeichnung im Name"
        '
        'lblRuf22
        '
        Me.lblRuf22.AutoSize = True
        Me.lblRuf22.BackColor = System.Drawing.SystemColors.Control
        Me.lblRuf22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRuf22.Location = New System.Drawing.Point(95, 49)
        Me.lblRuf22.Name = "lblRuf22"
        Me.lblRuf22.Size = New System.Drawing.Size(49, 13)
        Me.lblRuf22.TabIndex = 34
        Me.lblRuf22.Text = "in NAME"
        '
        'txtRuf22
        '
        Me.txtRuf22.Location = New System.Drawing.Point(75, 47)
        Me.txtRuf22.MaxLength = 1
        Me.txtRuf22.Name = "txtRuf22"
        Me.txtRuf22.Size = New System.Drawing.Size(14, 20)
        Me.txtRuf22.TabIndex = 33
        Me.txtRuf22.Text = "_"
        Me.txtRuf22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRuf21
        '
        Me.txtRuf21.Location = New System.Drawing.Point(18, 46)
        Me.txtRuf21.MaxLength = 1
        Me.txtRuf21.Name = "txtRuf21"
        Me.txtRuf21.Size = New System.Drawing.Size(14, 20)
        Me.txtRuf21.TabIndex = 0
        Me.txtRuf21.Text = "_"
        Me.txtRuf21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRuf21
        '
        Me.lblRuf21.AutoSize = True
        Me.lblRuf21.BackColor = System.Drawing.SystemColors.Control
        Me.lblRuf21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRuf21.Location = New System.Drawing.Point(29, 49)
        Me.lblRuf21.Name = "lblRuf21"
        Me.lblRuf21.Size = New System.Drawing.Size(50, 13)
        Me.lblRuf21.TabIndex = 15
        Me.lblRuf21.Text = "Rufname"
        '
        'lstRuf2
        '
        Me.lstRuf2.BackColor = System.Drawing.SystemColors.Control
        Me.lstRuf2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRuf2.Items.AddRange(New Object() {"0 @I12@ INDI", "1 NAME N1 N2 /N3/"})
        Me.lstRuf2.Location = New System.Drawing.Point(8, 17)
        Me.lstRuf2.Name = "lstRuf2"
        Me.lstRuf2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstRuf2.Size = New System.Drawing.Size(129, 26)
        Me.lstRuf2.TabIndex = 12
        Me.lstRuf2.TabStop = False
        '
        'grpRufMeth
        '
        Me.grpRufMeth.Controls.Add(Me.rdbRuf3)
        Me.grpRufMeth.Controls.Add(Me.rdbRuf2)
        Me.grpRufMeth.Controls.Add(Me.rdbRuf1)
        Me.grpRufMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpRufMeth.Location = New System.Drawing.Point(12, 104)
        Me.grpRufMeth.Name = "grpRufMeth"
        Me.grpRufMeth.Size = New System.Drawing.Size(518, 34)
        Me.grpRufMeth.TabIndex = 0
        Me.grpRufMeth.TabStop = False
        Me.grpRufMeth.Text = "Wahl der Methode"
        '
        'rdbRuf3
        '
        Me.rdbRuf3.AutoSize = True
        Me.rdbRuf3.BackColor = System.Drawing.SystemColors.Control
        Me.rdbRuf3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbRuf3.Location = New System.Drawing.Point(360, 12)
        Me.rdbRuf3.Name = "rdbRuf3"
        Me.rdbRuf3.Size = New System.Drawing.Size(136, 17)
        Me.rdbRuf3.TabIndex = 2
        Me.rdbRuf3.Text = "Benutzer Tag mit TYPE"
        Me.rdbRuf3.UseVisualStyleBackColor = False
        '
        'rdbRuf2
        '
        Me.rdbRuf2.AutoSize = True
        Me.rdbRuf2.BackColor = System.Drawing.SystemColors.Control
        Me.rdbRuf2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbRuf2.Location = New System.Drawing.Point(182, 12)
        Me.rdbRuf2.Name = "rdbRuf2"
        Me.rdbRuf2.Size = New System.Drawing.Size(143, 17)
        Me.rdbRuf2.TabIndex = 1
        Me.rdbRuf2.Text = "Kennzeichnung im Name"
        Me.rdbRuf2.UseVisualStyleBackColor = False
        '
        'rdbRuf1
        '
        Me.rdbRuf1.AutoSize = True
        Me.rdbRuf1.BackColor = System.Drawing.SystemColors.Control
        Me.rdbRuf1.Checked = True
        Me.rdbRuf1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbRuf1.Location = New System.Drawing.Point(8, 12)
        Me.rdbRuf1.Name = "rdbRuf1"
        Me.rdbRuf1.Size = New System.Drawing.Size(89, 17)
        Me.rdbRuf1.TabIndex = 0
        Me.rdbRuf1.TabStop = True
        Me.rdbRuf1.Text = "Benutzer Tag"
        Me.rdbRuf1.UseVisualStyleBackColor = False
        '
        'tabDsSp
        '
        Me.tabDsSp.BackColor = System.Drawing.SystemColors.Control
        Me.tabDsSp.Controls.Add(Me.lblDsSpRmrk1)
        Me.tabDsSp.Controls.Add(Me.lblDsSpRmrk)
        Me.tabDsSp.Controls.Add(Me.grpDsSpMeth)
        Me.tabDsSp.Controls.Add(Me.grpDsSp2)
        Me.tabDsSp.Controls.Add(Me.grpDsSp4)
        Me.tabDsSp.Controls.Add(Me.grpDsSp3)
        Me.tabDsSp.Controls.Add(Me.grpDsSp1)
        Me.tabDsSp.Controls.Add(Me.grpDsSp5)
        Me.tabDsSp.Location = New System.Drawing.Point(4, 22)
        Me.tabDsSp.Name = "tabDsSp"
        Me.tabDsSp.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDsSp.Size = New System.Drawing.Size(566, 329)
        Me.tabDsSp.TabIndex = 18
        Me.tabDsSp.Text = "Datenschutz Spez"
        '
        'lblDsSpRmrk1
        '
        Me.lblDsSpRmrk1.AutoSize = True
        Me.lblDsSpRmrk1.Location = New System.Drawing.Point(16, 265)
        Me.lblDsSpRmrk1.Name = "lblDsSpRmrk1"
        Me.lblDsSpRmrk1.Size = New System.Drawing.Size(459, 13)
        Me.lblDsSpRmrk1.TabIndex = 32
        Me.lblDsSpRmrk1.Text = "Bei gewählter Methode Benutzer Tags + Merkmale anpassen, wie in GEDCOM Datei verwe" & _
    "ndet"
        '
        'lblDsSpRmrk
        '
        Me.lblDsSpRmrk.AutoSize = True
        Me.lblDsSpRmrk.Location = New System.Drawing.Point(16, 248)
        Me.lblDsSpRmrk.Name = "lblDsSpRmrk"
        Me.lblDsSpRmrk.Size = New System.Drawing.Size(459, 13)
        Me.lblDsSpRmrk.TabIndex = 31
        Me.lblDsSpRmrk.Text = "Bei gewählter Methode Benutzer Tags + Merkmale anpassen, wie in GEDCOM Datei verwe" & _
    "ndet"
        '
        'grpDsSpMeth
        '
        Me.grpDsSpMeth.Controls.Add(Me.rdbDsSp4)
        Me.grpDsSpMeth.Controls.Add(Me.rdbDsSp3)
        Me.grpDsSpMeth.Controls.Add(Me.rdbDsSp2)
        Me.grpDsSpMeth.Controls.Add(Me.rdbDsSp1)
        Me.grpDsSpMeth.Controls.Add(Me.rdbDsSp5)
        Me.grpDsSpMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSpMeth.Location = New System.Drawing.Point(16, 190)
        Me.grpDsSpMeth.Name = "grpDsSpMeth"
        Me.grpDsSpMeth.Size = New System.Drawing.Size(524, 52)
        Me.grpDsSpMeth.TabIndex = 30
        Me.grpDsSpMeth.TabStop = False
        Me.grpDsSpMeth.Text = "Wahl der Methode"
        '
        'rdbDsSp4
        '
        Me.rdbDsSp4.AutoSize = True
        Me.rdbDsSp4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDsSp4.Location = New System.Drawing.Point(188, 30)
        Me.rdbDsSp4.Name = "rdbDsSp4"
        Me.rdbDsSp4.Size = New System.Drawing.Size(74, 17)
        Me.rdbDsSp4.TabIndex = 5
        Me.rdbDsSp4.Text = "Merkmal 3"
        '
        'rdbDsSp3
        '
        Me.rdbDsSp3.AutoSize = True
        Me.rdbDsSp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDsSp3.Location = New System.Drawing.Point(368, 14)
        Me.rdbDsSp3.Name = "rdbDsSp3"
        Me.rdbDsSp3.Size = New System.Drawing.Size(74, 17)
        Me.rdbDsSp3.TabIndex = 4
        Me.rdbDsSp3.Text = "Merkmal 2"
        '
        'rdbDsSp2
        '
        Me.rdbDsSp2.AutoSize = True
        Me.rdbDsSp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDsSp2.Location = New System.Drawing.Point(188, 14)
        Me.rdbDsSp2.Name = "rdbDsSp2"
        Me.rdbDsSp2.Size = New System.Drawing.Size(74, 17)
        Me.rdbDsSp2.TabIndex = 3
        Me.rdbDsSp2.Text = "Merkmal 1"
        '
        'rdbDsSp1
        '
        Me.rdbDsSp1.AutoSize = True
        Me.rdbDsSp1.Checked = True
        Me.rdbDsSp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDsSp1.Location = New System.Drawing.Point(8, 14)
        Me.rdbDsSp1.Name = "rdbDsSp1"
        Me.rdbDsSp1.Size = New System.Drawing.Size(89, 17)
        Me.rdbDsSp1.TabIndex = 1
        Me.rdbDsSp1.TabStop = True
        Me.rdbDsSp1.Text = "Benutzer Tag"
        '
        'rdbDsSp5
        '
        Me.rdbDsSp5.AutoSize = True
        Me.rdbDsSp5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbDsSp5.Location = New System.Drawing.Point(368, 30)
        Me.rdbDsSp5.Name = "rdbDsSp5"
        Me.rdbDsSp5.Size = New System.Drawing.Size(141, 17)
        Me.rdbDsSp5.TabIndex = 0
        Me.rdbDsSp5.Text = "Benutzer Tag + Merkmal"
        '
        'grpDsSp2
        '
        Me.grpDsSp2.Controls.Add(Me.txtDsSp2)
        Me.grpDsSp2.Controls.Add(Me.lblDsSp2)
        Me.grpDsSp2.Controls.Add(Me.lstDsSp2)
        Me.grpDsSp2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSp2.Location = New System.Drawing.Point(196, 8)
        Me.grpDsSp2.Name = "grpDsSp2"
        Me.grpDsSp2.Size = New System.Drawing.Size(164, 80)
        Me.grpDsSp2.TabIndex = 29
        Me.grpDsSp2.TabStop = False
        Me.grpDsSp2.Text = "Benutzer Merkmal 1"
        '
        'txtDsSp2
        '
        Me.txtDsSp2.Location = New System.Drawing.Point(54, 37)
        Me.txtDsSp2.Name = "txtDsSp2"
        Me.txtDsSp2.Size = New System.Drawing.Size(94, 20)
        Me.txtDsSp2.TabIndex = 0
        Me.txtDsSp2.Text = "_PPROT"
        '
        'lblDsSp2
        '
        Me.lblDsSp2.AutoSize = True
        Me.lblDsSp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSp2.Location = New System.Drawing.Point(8, 40)
        Me.lblDsSp2.Name = "lblDsSp2"
        Me.lblDsSp2.Size = New System.Drawing.Size(45, 13)
        Me.lblDsSp2.TabIndex = 10
        Me.lblDsSp2.Text = "1 EVEN"
        '
        'lstDsSp2
        '
        Me.lstDsSp2.BackColor = System.Drawing.SystemColors.Control
        Me.lstDsSp2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDsSp2.Items.AddRange(New Object() {"0 @I12@ INDI", "", "", "2 PLAC  x"})
        Me.lstDsSp2.Location = New System.Drawing.Point(8, 20)
        Me.lstDsSp2.Name = "lstDsSp2"
        Me.lstDsSp2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstDsSp2.Size = New System.Drawing.Size(149, 52)
        Me.lstDsSp2.TabIndex = 8
        Me.lstDsSp2.TabStop = False
        '
        'grpDsSp4
        '
        Me.grpDsSp4.Controls.Add(Me.txtDsSp4)
        Me.grpDsSp4.Controls.Add(Me.lblDsSp4)
        Me.grpDsSp4.Controls.Add(Me.lstDsSp4)
        Me.grpDsSp4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDsSp4.Location = New System.Drawing.Point(196, 90)
        Me.grpDsSp4.Name = "grpDsSp4"
        Me.grpDsSp4.Size = New System.Drawing.Size(164, 96)
        Me.grpDsSp4.TabIndex = 28
        Me.grpDsSp4.TabStop = False
        Me.grpDsSp4.Text = "Benutzer Merkmal 3"
        '
        'txtDsSp4
        '
        Me.txtDsSp4.Location = New System.Drawing.Point(52, 49)
        Me.txtDsSp4.Name = "txtDsSp4"
        Me.txtDsSp4.Size = New System.Drawing.Size(94, 20)
        Me.txtDsSp4.TabIndex = 0
        Me.txtDsSp4.Text = "_PPROT"
        '
        'lblDsSp4
        '
        Me.lblDsSp4.AutoSize = True
        Me.lblDsSp4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDsSp4.Location = New System.Drawing.Point(8, 52)
        Me.lblDsSp4.Name = "lblDsSp4"
    End Sub
End Class
