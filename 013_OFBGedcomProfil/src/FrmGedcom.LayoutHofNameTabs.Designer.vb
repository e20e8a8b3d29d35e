Partial Class FrmGedcom
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGedcom))
        Me.tabBase.Name = "tabBase"
        Me.tabBase.SelectedIndex = 0
        Me.tabBase.Size = New System.Drawing.Size(584, 383)
        Me.tabBase.TabIndex = 48
        '
        'tabMain
        '
        Me.tabMain.BackColor = System.Drawing.SystemColors.Control
        Me.tabMain.Controls.Add(Me.TabControl1)
        Me.tabMain.Location = New System.Drawing.Point(4, 22)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMain.Size = New System.Drawing.Size(576, 357)
        Me.tabMain.TabIndex = 0
        Me.tabMain.Text = "Generell + Gedcom Interpret (1)"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabGeneral)
        Me.TabControl1.Controls.Add(Me.tabBueOrt)
        Me.TabControl1.Controls.Add(Me.tabLebOrt)
        Me.TabControl1.Controls.Add(Me.tabHofNam)
        Me.TabControl1.Controls.Add(Me.tabRela)
        Me.TabControl1.Controls.Add(Me.tabMarNam)
        Me.TabControl1.Controls.Add(Me.tabName)
        Me.TabControl1.Controls.Add(Me.tabPartner)
        Me.TabControl1.Location = New System.Drawing.Point(1, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(574, 355)
        Me.TabControl1.TabIndex = 0
        '
        'tabHofNam
        '
        Me.tabHofNam.BackColor = System.Drawing.SystemColors.Control
        Me.tabHofNam.Controls.Add(Me.cmdExplHofname1)
        Me.tabHofNam.Controls.Add(Me.lblHofNamRmrk)
        Me.tabHofNam.Controls.Add(Me.grpHofNamMeth)
        Me.tabHofNam.Controls.Add(Me.grpHofNam5)
        Me.tabHofNam.Controls.Add(Me.grpHofNam3)
        Me.tabHofNam.Controls.Add(Me.grpHofNam1)
        Me.tabHofNam.Controls.Add(Me.grpHofNam4)
        Me.tabHofNam.Controls.Add(Me.grpHofNam2)
        Me.tabHofNam.Location = New System.Drawing.Point(4, 22)
        Me.tabHofNam.Name = "tabHofNam"
        Me.tabHofNam.Size = New System.Drawing.Size(566, 329)
        Me.tabHofNam.TabIndex = 13
        Me.tabHofNam.Text = "Hofname"
        '
        'cmdExplHofname1
        '
        Me.cmdExplHofname1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExplHofname1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdExplHofname1.Location = New System.Drawing.Point(95, 28)
        Me.cmdExplHofname1.Name = "cmdExplHofname1"
        Me.cmdExplHofname1.Size = New System.Drawing.Size(20, 22)
        Me.cmdExplHofname1.TabIndex = 52
        Me.cmdExplHofname1.Text = "?"
        Me.cmdExplHofname1.UseVisualStyleBackColor = True
        '
        'lblHofNamRmrk
        '
        Me.lblHofNamRmrk.AutoSize = True
        Me.lblHofNamRmrk.Location = New System.Drawing.Point(12, 242)
        Me.lblHofNamRmrk.Name = "lblHofNamRmrk"
        Me.lblHofNamRmrk.Size = New System.Drawing.Size(459, 13)
        Me.lblHofNamRmrk.TabIndex = 30
        Me.lblHofNamRmrk.Text = "Bei gewählter Methode Benutzer Tags + Merkmale anpassen, wie in GEDCOM Datei verwe" & _
    "ndet"
        '
        'grpHofNamMeth
        '
        Me.grpHofNamMeth.Controls.Add(Me.rdbHofNam4)
        Me.grpHofNamMeth.Controls.Add(Me.rdbHofNam5)
        Me.grpHofNamMeth.Controls.Add(Me.rdbHofNam2)
        Me.grpHofNamMeth.Controls.Add(Me.rdbHofNam3)
        Me.grpHofNamMeth.Controls.Add(Me.rdbHofNam1)
        Me.grpHofNamMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHofNamMeth.Location = New System.Drawing.Point(12, 184)
        Me.grpHofNamMeth.Name = "grpHofNamMeth"
        Me.grpHofNamMeth.Size = New System.Drawing.Size(541, 52)
        Me.grpHofNamMeth.TabIndex = 24
        Me.grpHofNamMeth.TabStop = False
        Me.grpHofNamMeth.Text = "Wahl der Methode"
        '
        'rdbHofNam4
        '
        Me.rdbHofNam4.AutoSize = True
        Me.rdbHofNam4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHofNam4.Location = New System.Drawing.Point(192, 30)
        Me.rdbHofNam4.Name = "rdbHofNam4"
        Me.rdbHofNam4.Size = New System.Drawing.Size(74, 17)
        Me.rdbHofNam4.TabIndex = 3
        Me.rdbHofNam4.TabStop = True
        Me.rdbHofNam4.Text = "Merkmal 2"
        '
        'rdbHofNam5
        '
        Me.rdbHofNam5.AutoSize = True
        Me.rdbHofNam5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHofNam5.Location = New System.Drawing.Point(376, 30)
        Me.rdbHofNam5.Name = "rdbHofNam5"
        Me.rdbHofNam5.Size = New System.Drawing.Size(74, 17)
        Me.rdbHofNam5.TabIndex = 4
        Me.rdbHofNam5.TabStop = True
        Me.rdbHofNam5.Text = "Merkmal 3"
        '
        'rdbHofNam2
        '
        Me.rdbHofNam2.AutoSize = True
        Me.rdbHofNam2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHofNam2.Location = New System.Drawing.Point(376, 14)
        Me.rdbHofNam2.Name = "rdbHofNam2"
        Me.rdbHofNam2.Size = New System.Drawing.Size(135, 17)
        Me.rdbHofNam2.TabIndex = 1
        Me.rdbHofNam2.TabStop = True
        Me.rdbHofNam2.Text = "Benutzer Tag mit PLAC"
        '
        'rdbHofNam3
        '
        Me.rdbHofNam3.AutoSize = True
        Me.rdbHofNam3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHofNam3.Location = New System.Drawing.Point(8, 30)
        Me.rdbHofNam3.Name = "rdbHofNam3"
        Me.rdbHofNam3.Size = New System.Drawing.Size(74, 17)
        Me.rdbHofNam3.TabIndex = 2
        Me.rdbHofNam3.TabStop = True
        Me.rdbHofNam3.Text = "Merkmal 1"
        '
        'rdbHofNam1
        '
        Me.rdbHofNam1.AutoSize = True
        Me.rdbHofNam1.Checked = True
        Me.rdbHofNam1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbHofNam1.Location = New System.Drawing.Point(192, 14)
        Me.rdbHofNam1.Name = "rdbHofNam1"
        Me.rdbHofNam1.Size = New System.Drawing.Size(89, 17)
        Me.rdbHofNam1.TabIndex = 0
        Me.rdbHofNam1.TabStop = True
        Me.rdbHofNam1.Text = "Benutzer Tag"
        '
        'grpHofNam5
        '
        Me.grpHofNam5.Controls.Add(Me.txtHofNam5)
        Me.grpHofNam5.Controls.Add(Me.lblHofNam51)
        Me.grpHofNam5.Controls.Add(Me.lstHofNam5)
        Me.grpHofNam5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHofNam5.Location = New System.Drawing.Point(380, 90)
        Me.grpHofNam5.Name = "grpHofNam5"
        Me.grpHofNam5.Size = New System.Drawing.Size(172, 92)
        Me.grpHofNam5.TabIndex = 29
        Me.grpHofNam5.TabStop = False
        Me.grpHofNam5.Text = "Benutzer Merkmal 3"
        '
        'txtHofNam5
        '
        Me.txtHofNam5.Location = New System.Drawing.Point(52, 49)
        Me.txtHofNam5.Name = "txtHofNam5"
        Me.txtHofNam5.Size = New System.Drawing.Size(94, 20)
        Me.txtHofNam5.TabIndex = 0
        Me.txtHofNam5.Text = "Hofname"
        '
        'lblHofNam51
        '
        Me.lblHofNam51.AutoSize = True
        Me.lblHofNam51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHofNam51.Location = New System.Drawing.Point(8, 52)
        Me.lblHofNam51.Name = "lblHofNam51"
        Me.lblHofNam51.Size = New System.Drawing.Size(44, 13)
        Me.lblHofNam51.TabIndex = 5
        Me.lblHofNam51.Text = "2 TYPE"
        '
        'lstHofNam5
        '
        Me.lstHofNam5.BackColor = System.Drawing.SystemColors.Control
        Me.lstHofNam5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHofNam5.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN/FACT ", "", "", "2 PLAC  xxx"})
        Me.lstHofNam5.Location = New System.Drawing.Point(8, 20)
        Me.lstHofNam5.Name = "lstHofNam5"
        Me.lstHofNam5.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHofNam5.Size = New System.Drawing.Size(160, 65)
        Me.lstHofNam5.TabIndex = 3
        Me.lstHofNam5.TabStop = False
        '
        'grpHofNam3
        '
        Me.grpHofNam3.Controls.Add(Me.txtHofNam3)
        Me.grpHofNam3.Controls.Add(Me.lblHofNam31)
        Me.grpHofNam3.Controls.Add(Me.lstHofNam3)
        Me.grpHofNam3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHofNam3.Location = New System.Drawing.Point(12, 90)
        Me.grpHofNam3.Name = "grpHofNam3"
        Me.grpHofNam3.Size = New System.Drawing.Size(173, 80)
        Me.grpHofNam3.TabIndex = 27
        Me.grpHofNam3.TabStop = False
        Me.grpHofNam3.Text = "Benutzer Merkmal 1"
        '
        'txtHofNam3
        '
        Me.txtHofNam3.Location = New System.Drawing.Point(83, 37)
        Me.txtHofNam3.Name = "txtHofNam3"
        Me.txtHofNam3.Size = New System.Drawing.Size(84, 20)
        Me.txtHofNam3.TabIndex = 0
        Me.txtHofNam3.Text = "Hofname"
        '
        'lblHofNam31
        '
        Me.lblHofNam31.AutoSize = True
        Me.lblHofNam31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHofNam31.Location = New System.Drawing.Point(7, 40)
        Me.lblHofNam31.Name = "lblHofNam31"
        Me.lblHofNam31.Size = New System.Drawing.Size(77, 13)
        Me.lblHofNam31.TabIndex = 10
        Me.lblHofNam31.Text = "1 EVEN/FACT"
        '
        'lstHofNam3
        '
        Me.lstHofNam3.BackColor = System.Drawing.SystemColors.Control
        Me.lstHofNam3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHofNam3.Items.AddRange(New Object() {"0 @I12@ INDI", "", "", "2 PLAC  xxx"})
        Me.lstHofNam3.Location = New System.Drawing.Point(8, 20)
        Me.lstHofNam3.Name = "lstHofNam3"
        Me.lstHofNam3.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHofNam3.Size = New System.Drawing.Size(160, 52)
        Me.lstHofNam3.TabIndex = 8
        Me.lstHofNam3.TabStop = False
        '
        'grpHofNam1
        '
        Me.grpHofNam1.Controls.Add(Me.lblHofNam12)
        Me.grpHofNam1.Controls.Add(Me.lblHofNam11)
        Me.grpHofNam1.Controls.Add(Me.txtHofNam1)
        Me.grpHofNam1.Controls.Add(Me.lstHofNam1)
        Me.grpHofNam1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHofNam1.Location = New System.Drawing.Point(196, 8)
        Me.grpHofNam1.Name = "grpHofNam1"
        Me.grpHofNam1.Size = New System.Drawing.Size(173, 80)
        Me.grpHofNam1.TabIndex = 25
        Me.grpHofNam1.TabStop = False
        Me.grpHofNam1.Text = "Benutzer Tag"
        '
        'lblHofNam12
        '
        Me.lblHofNam12.AutoSize = True
        Me.lblHofNam12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHofNam12.Location = New System.Drawing.Point(116, 39)
        Me.lblHofNam12.Name = "lblHofNam12"
        Me.lblHofNam12.Size = New System.Drawing.Size(22, 13)
        Me.lblHofNam12.TabIndex = 6
        Me.lblHofNam12.Text = "xxx"
        '
        'lblHofNam11
        '
        Me.lblHofNam11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHofNam11.Location = New System.Drawing.Point(7, 39)
        Me.lblHofNam11.Name = "lblHofNam11"
        Me.lblHofNam11.Size = New System.Drawing.Size(8, 16)
        Me.lblHofNam11.TabIndex = 5
        Me.lblHofNam11.Text = "1"
        '
        'txtHofNam1
        '
        Me.txtHofNam1.Location = New System.Drawing.Point(21, 36)
        Me.txtHofNam1.Name = "txtHofNam1"
        Me.txtHofNam1.Size = New System.Drawing.Size(93, 20)
        Me.txtHofNam1.TabIndex = 0
        Me.txtHofNam1.Text = "_HOFNAME"
        '
        'lstHofNam1
        '
        Me.lstHofNam1.BackColor = System.Drawing.SystemColors.Control
        Me.lstHofNam1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHofNam1.Items.AddRange(New Object() {"0 @I12@ INDI"})
        Me.lstHofNam1.Location = New System.Drawing.Point(8, 20)
        Me.lstHofNam1.Name = "lstHofNam1"
        Me.lstHofNam1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHofNam1.Size = New System.Drawing.Size(160, 39)
        Me.lstHofNam1.TabIndex = 3
        Me.lstHofNam1.TabStop = False
        '
        'grpHofNam4
        '
        Me.grpHofNam4.Controls.Add(Me.txtHofNam4)
        Me.grpHofNam4.Controls.Add(Me.lblHofNam41)
        Me.grpHofNam4.Controls.Add(Me.lstHofNam4)
        Me.grpHofNam4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHofNam4.Location = New System.Drawing.Point(196, 90)
        Me.grpHofNam4.Name = "grpHofNam4"
        Me.grpHofNam4.Size = New System.Drawing.Size(173, 80)
        Me.grpHofNam4.TabIndex = 28
        Me.grpHofNam4.TabStop = False
        Me.grpHofNam4.Text = "Benutzer Merkmal 2"
        '
        'txtHofNam4
        '
        Me.txtHofNam4.Location = New System.Drawing.Point(52, 49)
        Me.txtHofNam4.Name = "txtHofNam4"
        Me.txtHofNam4.Size = New System.Drawing.Size(94, 20)
        Me.txtHofNam4.TabIndex = 0
        Me.txtHofNam4.Text = "Hofname"
        '
        'lblHofNam41
        '
        Me.lblHofNam41.AutoSize = True
        Me.lblHofNam41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHofNam41.Location = New System.Drawing.Point(8, 52)
        Me.lblHofNam41.Name = "lblHofNam41"
        Me.lblHofNam41.Size = New System.Drawing.Size(44, 13)
        Me.lblHofNam41.TabIndex = 5
        Me.lblHofNam41.Text = "2 TYPE"
        '
        'lstHofNam4
        '
        Me.lstHofNam4.BackColor = System.Drawing.SystemColors.Control
        Me.lstHofNam4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHofNam4.Items.AddRange(New Object() {"0 @I12@ INDI", "1 EVEN/FACT  xxx"})
        Me.lstHofNam4.Location = New System.Drawing.Point(8, 20)
        Me.lstHofNam4.Name = "lstHofNam4"
        Me.lstHofNam4.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHofNam4.Size = New System.Drawing.Size(160, 26)
        Me.lstHofNam4.TabIndex = 3
        Me.lstHofNam4.TabStop = False
        '
        'grpHofNam2
        '
        Me.grpHofNam2.Controls.Add(Me.lblHofNam21)
        Me.grpHofNam2.Controls.Add(Me.txtHofNam2)
        Me.grpHofNam2.Controls.Add(Me.lstHofNam2)
        Me.grpHofNam2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHofNam2.Location = New System.Drawing.Point(380, 8)
        Me.grpHofNam2.Name = "grpHofNam2"
        Me.grpHofNam2.Size = New System.Drawing.Size(173, 80)
        Me.grpHofNam2.TabIndex = 26
        Me.grpHofNam2.TabStop = False
        Me.grpHofNam2.Text = "Benutzer Tag mit PLAC"
        '
        'lblHofNam21
        '
        Me.lblHofNam21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHofNam21.Location = New System.Drawing.Point(7, 39)
        Me.lblHofNam21.Name = "lblHofNam21"
        Me.lblHofNam21.Size = New System.Drawing.Size(8, 16)
        Me.lblHofNam21.TabIndex = 2
        Me.lblHofNam21.Text = "1"
        '
        'txtHofNam2
        '
        Me.txtHofNam2.Location = New System.Drawing.Point(21, 36)
        Me.txtHofNam2.Name = "txtHofNam2"
        Me.txtHofNam2.Size = New System.Drawing.Size(94, 20)
        Me.txtHofNam2.TabIndex = 0
        Me.txtHofNam2.Text = "_HOFNAME"
        '
        'lstHofNam2
        '
        Me.lstHofNam2.BackColor = System.Drawing.SystemColors.Control
        Me.lstHofNam2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstHofNam2.Items.AddRange(New Object() {"0 @I12@ INDI", "", "", "2 PLAC  xxx"})
        Me.lstHofNam2.Location = New System.Drawing.Point(8, 20)
        Me.lstHofNam2.Name = "lstHofNam2"
        Me.lstHofNam2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstHofNam2.Size = New System.Drawing.Size(160, 52)
        Me.lstHofNam2.TabIndex = 0
        Me.lstHofNam2.TabStop = False
        '
        'tabName
        '
        Me.tabName.BackColor = System.Drawing.SystemColors.Control
        Me.tabName.Controls.Add(Me.grpName)
        Me.tabName.Location = New System.Drawing.Point(4, 22)
        Me.tabName.Name = "tabName"
        Me.tabName.Size = New System.Drawing.Size(566, 329)
        Me.tabName.TabIndex = 12
        Me.tabName.Text = "Name"
        '
        'grpName
        '
        Me.grpName.Controls.Add(Me.grpNameMeth)
        Me.grpName.Controls.Add(Me.lblName2)
        Me.grpName.Controls.Add(Me.lblName1)
        Me.grpName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpName.Location = New System.Drawing.Point(12, 8)
        Me.grpName.Name = "grpName"
        Me.grpName.Size = New System.Drawing.Size(544, 128)
        Me.grpName.TabIndex = 24
        Me.grpName.TabStop = False
        Me.grpName.Text = "Vor- und Nachname der Person"
        '
        'grpNameMeth
        '
        Me.grpNameMeth.Controls.Add(Me.rdbName2)
        Me.grpNameMeth.Controls.Add(Me.rdbName1)
        Me.grpNameMeth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNameMeth.Location = New System.Drawing.Point(10, 60)
        Me.grpNameMeth.Name = "grpNameMeth"
        Me.grpNameMeth.Size = New System.Drawing.Size(522, 58)
        Me.grpNameMeth.TabIndex = 2
        Me.grpNameMeth.TabStop = False
        Me.grpNameMeth.Text = "Wahl der Methode"
        '
        'rdbName2
        '
        Me.rdbName2.AutoSize = True
        Me.rdbName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbName2.Location = New System.Drawing.Point(8, 34)
        Me.rdbName2.Name = "rdbName2"
        Me.rdbName2.Size = New System.Drawing.Size(495, 17)
        Me.rdbName2.TabIndex = 0
        Me.rdbName2.Text = "Ist ein Stufe-2 Tag NPFX u/o SPFX vorhanden, so verwende nur den Text aus Vor- und" & _
    " Nachname"
        Me.rdbName2.UseVisualStyleBackColor = True
        '
        'rdbName1
        '
        Me.rdbName1.AutoSize = True
        Me.rdbName1.Checked = True
        Me.rdbName1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbName1.Location = New System.Drawing.Point(8, 16)
        Me.rdbName1.Name = "rdbName1"
        Me.rdbName1.Size = New System.Drawing.Size(411, 17)
        Me.rdbName1.TabIndex = 0
        Me.rdbName1.TabStop = True
        Me.rdbName1.Text = "Übernehme alles vor 1. ""/"" als Vorname, alles zwischen den ""/.../"" als Nachname"
        Me.rdbName1.UseVisualStyleBackColor = True
        '
        'lblName2
        '
        Me.lblName2.AutoSize = True
        Me.lblName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName2.Location = New System.Drawing.Point(358, 16)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(185, 39)
        Me.lblName2.TabIndex = 1
        Me.lblName2.Text = "NPFX: vorangestellter Namenszusatz " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SPFX: vor dem" & Global.Microsoft.VisualBasic.ChrW(160) & "Nachname" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NSFX: nach dem Namen"
        '
        'lblName1
        '
        Me.lblName1.AutoSize = True
        Me.lblName1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName1.Location = New System.Drawing.Point(8, 16)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(345, 39)
        Me.lblName1.TabIndex = 1
        Me.lblName1.Text = "Der NAME Tag kann je nach Programm unterschiedlich aufgebaut sein:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- einfacher Fall: ""1 NAME Vorname /Nachname/""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- komplexer Fall: ""1 NAME NPFX " & _
    "Vorname /SPFX" & Global.Microsoft.VisualBasic.ChrW(160) & "Nachname/NSFX"""
        '
        'tabPartner
        '
        Me.tabPartner.BackColor = System.Drawing.SystemColors.Control
        Me.tabPartner.Controls.Add(Me.grpNonMarEnd)
        Me.tabPartner.Controls.Add(Me.grpNonMar)
        Me.tabPartner.Location = New System.Drawing.Point(4, 22)
        Me.tabPartner.Name = "tabPartner"
        Me.tabPartner.Size = New System.Drawing.Size(566, 329)
        Me.tabPartner.TabIndex = 14
        Me.tabPartner.Text = "Nicht-ehel. Verbind"
        '
        'grpNonMarEnd
        '
        Me.grpNonMarEnd.Controls.Add(Me.lblNonMarEnd13)
        Me.grpNonMarEnd.Controls.Add(Me.lblNonMarEND11)
        Me.grpNonMarEnd.Controls.Add(Me.txtNonMarEnd12)
        Me.grpNonMarEnd.Controls.Add(Me.txtNonMarEnd11)
        Me.grpNonMarEnd.Controls.Add(Me.lstNonMarEnd1)
        Me.grpNonMarEnd.Controls.Add(Me.lblNonMarEnd12)
        Me.grpNonMarEnd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpNonMarEnd.Location = New System.Drawing.Point(366, 8)
        Me.grpNonMarEnd.Name = "grpNonMarEnd"
        Me.grpNonMarEnd.Size = New System.Drawing.Size(188, 160)
        Me.grpNonMarEnd.TabIndex = 2
        Me.grpNonMarEnd.TabStop = False
        Me.grpNonMarEnd.Text = "Nicht-eheliche Verbindung - Ende"
        '
        'lblNonMarEnd13
        '
        Me.lblNonMarEnd13.AutoSize = True
        Me.lblNonMarEnd13.Location = New System.Drawing.Point(30, 122)
        Me.lblNonMarEnd13.Name = "lblNonMarEnd13"
        Me.lblNonMarEnd13.Size = New System.Drawing.Size(108, 13)
        Me.lblNonMarEnd13.TabIndex = 25
        Me.lblNonMarEnd13.Text = "Nur ab ""GECOM 7.x"""
        '
        'lblNonMarEND11
        '
        Me.lblNonMarEND11.AutoSize = True
        Me.lblNonMarEND11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonMarEND11.Location = New System.Drawing.Point(7, 39)
        Me.lblNonMarEND11.Name = "lblNonMarEND11"
        Me.lblNonMarEND11.Size = New System.Drawing.Size(45, 13)
        Me.lblNonMarEND11.TabIndex = 5
        Me.lblNonMarEND11.Text = "1 EVEN"
        '
        'txtNonMarEnd12
        '
        Me.txtNonMarEnd12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNonMarEnd12.Location = New System.Drawing.Point(54, 56)
        Me.txtNonMarEnd12.Name = "txtNonMarEnd12"
        Me.txtNonMarEnd12.Size = New System.Drawing.Size(93, 20)
        Me.txtNonMarEnd12.TabIndex = 0
        Me.txtNonMarEnd12.Text = "SEPARATION"
        '
        'txtNonMarEnd11
        '
        Me.txtNonMarEnd11.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNonMarEnd11.Location = New System.Drawing.Point(54, 36)
        Me.txtNonMarEnd11.Name = "txtNonMarEnd11"
        Me.txtNonMarEnd11.Size = New System.Drawing.Size(93, 20)
        Me.txtNonMarEnd11.TabIndex = 0
        '
        'lstNonMarEnd1
        '
        Me.lstNonMarEnd1.BackColor = System.Drawing.SystemColors.Control
        Me.lstNonMarEnd1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstNonMarEnd1.Items.AddRange(New Object() {"0 @F12@ FAM", "", "", "2 TYPE"})
        Me.lstNonMarEnd1.Location = New System.Drawing.Point(8, 20)
        Me.lstNonMarEnd1.Name = "lstNonMarEnd1"
        Me.lstNonMarEnd1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstNonMarEnd1.Size = New System.Drawing.Size(152, 52)
        Me.lstNonMarEnd1.TabIndex = 3
        Me.lstNonMarEnd1.TabStop = False
        '
        'lblNonMarEnd12
        '
        Me.lblNonMarEnd12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonMarEnd12.Location = New System.Drawing.Point(7, 84)
        Me.lblNonMarEnd12.Name = "lblNonMarEnd12"
        Me.lblNonMarEnd12.Size = New System.Drawing.Size(175, 28)
        Me.lblNonMarEnd12.TabIndex = 22
        Me.lblNonMarEnd12.Text = "Merkmale anpassen, wie in GEDCOM Datei verwendet"
        '
        'tabSpezDef1
        '
        Me.tabSpezDef1.BackColor = System.Drawing.SystemColors.Control
        Me.tabSpezDef1.Controls.Add(Me.tabInterpret2)
        Me.tabSpezDef1.Location = New System.Drawing.Point(4, 22)
        Me.tabSpezDef1.Name = "tabSpezDef1"
        Me.tabSpezDef1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpezDef1.Size = New System.Drawing.Size(576, 357)
        Me.tabSpezDef1.TabIndex = 1
        Me.tabSpezDef1.Text = "Gedcom Interpret (2)"
        '
        'tabInterpret2
        '
        Me.tabInterpret2.Controls.Add(Me.tabAdop)
        Me.tabInterpret2.Controls.Add(Me.tabAddr)
        Me.tabInterpret2.Controls.Add(Me.tabOccu)
        Me.tabInterpret2.Controls.Add(Me.tabRuf)
        Me.tabInterpret2.Controls.Add(Me.tabDsSp)
        Me.tabInterpret2.Location = New System.Drawing.Point(1, 1)
        Me.tabInterpret2.Name = "tabInterpret2"
        Me.tabInterpret2.SelectedIndex = 0
        Me.tabInterpret2.Size = New System.Drawing.Size(574, 355)
        Me.tabInterpret2.TabIndex = 1
        '
        'tabAdop
        '
        Me.tabAdop.BackColor = System.Drawing.SystemColors.Control
        Me.tabAdop.Controls.Add(Me.tabAdoKiEl)
        Me.tabAdop.Location = New System.Drawing.Point(4, 22)
        Me.tabAdop.Name = "tabAdop"
        Me.tabAdop.Size = New System.Drawing.Size(566, 329)
        Me.tabAdop.TabIndex = 20
        Me.tabAdop.Text = "Adoption + Eltern-Kind Beziehungen"
        '
        'tabAdoKiEl
        '
        Me.tabAdoKiEl.Controls.Add(Me.tabAdopDet)
        Me.tabAdoKiEl.Controls.Add(Me.tabEltKind)
        Me.tabAdoKiEl.Location = New System.Drawing.Point(1, 1)
        Me.tabAdoKiEl.Name = "tabAdoKiEl"
        Me.tabAdoKiEl.SelectedIndex = 0
        Me.tabAdoKiEl.Size = New System.Drawing.Size(564, 327)
        Me.tabAdoKiEl.TabIndex = 0
        '
        'tabAdopDet
        '
        Me.tabAdopDet.BackColor = System.Drawing.SystemColors.Control
        Me.tabAdopDet.Controls.Add(Me.pnlAdop)
        Me.tabAdopDet.Location = New System.Drawing.Point(4, 22)
        Me.tabAdopDet.Name = "tabAdopDet"
        Me.tabAdopDet.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAdopDet.Size = New System.Drawing.Size(556, 301)
        Me.tabAdopDet.TabIndex = 0
        Me.tabAdopDet.Text = "Adoption"
        '
        'pnlAdop
        '
        Me.pnlAdop.Controls.Add(Me.lblElKiBez)
        Me.pnlAdop.Controls.Add(Me.pnlKiEl1)
        Me.pnlAdop.Controls.Add(Me.grpAdop2)
        Me.pnlAdop.Controls.Add(Me.grpAdopMeth)
        Me.pnlAdop.Controls.Add(Me.grpAdop4)
        Me.pnlAdop.Controls.Add(Me.grpAdop1)
        Me.pnlAdop.Controls.Add(Me.grpAdop3)
        Me.pnlAdop.Enabled = False
        Me.pnlAdop.Location = New System.Drawing.Point(1, 1)
        Me.pnlAdop.Name = "pnlAdop"
        Me.pnlAdop.Size = New System.Drawing.Size(554, 299)
        Me.pnlAdop.TabIndex = 0
        '
        'lblElKiBez
        '
        Me.lblElKiBez.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblElKiBez.Location = New System.Drawing.Point(362, 149)
        Me.lblElKiBez.Name = "lblElKiBez"
        Me.lblElKiBez.Size = New System.Drawing.Size(182, 58)
        Me.lblElKiBez.TabIndex = 59
        Me.lblElKiBez.Text = "Die hier gewählten Methoden 1+2 werden auch im nächsten Reiter für die anderen El" & _
    "tern-Kind Beziehungen verwendet."
        '
        'pnlKiEl1
        '
        Me.pnlKiEl1.Controls.Add(Me.txtKiElA)
        Me.pnlKiEl1.Controls.Add(Me.lblAdopRmrk2)
        Me.pnlKiEl1.Controls.Add(Me.lblAdopGrp)
        Me.pnlKiEl1.Location = New System.Drawing.Point(2, 212)
        Me.pnlKiEl1.Name = "pnlKiEl1"
        Me.pnlKiEl1.Size = New System.Drawing.Size(549, 68)
        Me.pnlKiEl1.TabIndex = 58
        '
        'txtKiElA
        '
        Me.txtKiElA.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtKiElA.Location = New System.Drawing.Point(14, 44)
        Me.txtKiElA.Name = "txtKiElA"
        Me.txtKiElA.Size = New System.Drawing.Size(420, 20)
        Me.txtKiElA.TabIndex = 28
        '
        'lblAdopRmrk2
        '
        Me.lblAdopRmrk2.AutoSize = True
        Me.lblAdopRmrk2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdopRmrk2.Location = New System.Drawing.Point(7, 1)
        Me.lblAdopRmrk2.Name = "lblAdopRmrk2"
        Me.lblAdopRmrk2.Size = New System.Drawing.Size(520, 26)
        Me.lblAdopRmrk2.TabIndex = 26
        Me.lblAdopRmrk2.Text = resources.GetString("lblAdopRmrk2.Text")
        '
        'lblAdopGrp
        '
        Me.lblAdopGrp.AutoSize = True
        Me.lblAdopGrp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAdopGrp.Location = New System.Drawing.Point(7, 29)
        Me.lblAdopGrp.Name = "lblAdopGrp"
        Me.lblAdopGrp.Size = New System.Drawing.Size(397, 13)
        Me.lblAdopGrp.TabIndex = 27
        Me.lblAdopGrp.Text = "zusätzliche Begriffe für ""adoptiert"" - mehrere durch "";"" getrennt - alles in Kleinsch" & _
    "rift"
        '
        'grpAdop2
        '
        Me.grpAdop2.Controls.Add(Me.lstAdop2)
        Me.grpAdop2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAdop2.Location = New System.Drawing.Point(11, 5)
        Me.grpAdop2.Name = "grpAdop2"
        Me.grpAdop2.Size = New System.Drawing.Size(164, 64)
        Me.grpAdop2.TabIndex = 55
        Me.grpAdop2.TabStop = False
        Me.grpAdop2.Text = "Benutzer Merkmal 1"
        '
        'lstAdop2
        '
        Me.lstAdop2.BackColor = System.Drawing.SystemColors.Control
        Me.lstAdop2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAdop2.Items.AddRange(New Object() {"0 @I12@ INDI", "1 FAMC @F12@", "2 PEDI/_FREL_/MREL xxx"})
        Me.lstAdop2.Location = New System.Drawing.Point(8, 18)
        Me.lstAdop2.Name = "lstAdop2"
        Me.lstAdop2.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstAdop2.Size = New System.Drawing.Size(150, 39)
        Me.lstAdop2.TabIndex = 3
        Me.lstAdop2.TabStop = False
        '
        'tabEltKind
        '
        Me.tabEltKind.BackColor = System.Drawing.SystemColors.Control
        Me.tabEltKind.Controls.Add(Me.pnlKiElBez)
        Me.tabEltKind.Location = New System.Drawing.Point(4, 22)
        Me.tabEltKind.Name = "tabEltKind"
        Me.tabEltKind.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEltKind.Size = New System.Drawing.Size(556, 301)
        Me.tabEltKind.TabIndex = 1
        Me.tabEltKind.Text = "andere Eltern-Kind Beziehungen"
        '
        'pnlKiElBez
        '
        Me.pnlKiElBez.Controls.Add(Me.grpElKiGrps)
        Me.pnlKiElBez.Controls.Add(Me.grpElKiAdds)
        Me.pnlKiElBez.Controls.Add(Me.lblElKiBez1)
        Me.pnlKiElBez.Enabled = False
        Me.pnlKiElBez.Location = New System.Drawing.Point(1, 1)
        Me.pnlKiElBez.Name = "pnlKiElBez"
        Me.pnlKiElBez.Size = New System.Drawing.Size(554, 299)
        Me.pnlKiElBez.TabIndex = 39
        '
        'grpElKiGrps
        '
        Me.grpElKiGrps.Controls.Add(Me.lblElKiBez2)
        Me.grpElKiGrps.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpElKiGrps.Location = New System.Drawing.Point(11, 57)
        Me.grpElKiGrps.Name = "grpElKiGrps"
        Me.grpElKiGrps.Size = New System.Drawing.Size(533, 114)
        Me.grpElKiGrps.TabIndex = 38
        Me.grpElKiGrps.TabStop = False
        Me.grpElKiGrps.Text = "Gruppierung der Merkmaltexte - Begriffe"
        '
        'lblElKiBez2
        '
        Me.lblElKiBez2.AutoSize = True
        Me.lblElKiBez2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblElKiBez2.Location = New System.Drawing.Point(8, 16)
        Me.lblElKiBez2.Name = "lblElKiBez2"
        Me.lblElKiBez2.Size = New System.Drawing.Size(379, 91)
        Me.lblElKiBez2.TabIndex = 32
        Me.lblElKiBez2.Text = resources.GetString("lblElKiBez2.Text")
        '
        'grpElKiAdds
        '
        Me.grpElKiAdds.Controls.Add(Me.cmdElKiAdds)
        Me.grpElKiAdds.Controls.Add(Me.lblElKiAdds)
        Me.grpElKiAdds.Controls.Add(Me.txtKiElU)
        Me.grpElKiAdds.Controls.Add(Me.txtKiElF)
        Me.grpElKiAdds.Controls.Add(Me.lblKiElU)
        Me.grpElKiAdds.Controls.Add(Me.txtKiElB)
        Me.grpElKiAdds.Controls.Add(Me.lblKiElB)
        Me.grpElKiAdds.Controls.Add(Me.lblKiElF)
        Me.grpElKiAdds.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpElKiAdds.Location = New System.Drawing.Point(10, 176)
        Me.grpElKiAdds.Name = "grpElKiAdds"
        Me.grpElKiAdds.Size = New System.Drawing.Size(534, 100)
        Me.grpElKiAdds.TabIndex = 58
        Me.grpElKiAdds.TabStop = False
        Me.grpElKiAdds.Text = "zusätzliche Begriffe für Gruppe ""..."" - durch "";"" getrennt - in Kleinschrift"
        '
        'cmdElKiAdds
        '
        Me.cmdElKiAdds.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdElKiAdds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdElKiAdds.ForeColor = System.Drawing.Color.Salmon
        Me.cmdElKiAdds.Location = New System.Drawing.Point(502, 22)
        Me.cmdElKiAdds.Name = "cmdElKiAdds"
        Me.cmdElKiAdds.Size = New System.Drawing.Size(21, 21)
        Me.cmdElKiAdds.TabIndex = 44
        Me.cmdElKiAdds.Text = "?"
        Me.cmdElKiAdds.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblElKiAdds
        '
        Me.lblElKiAdds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblElKiAdds.Location = New System.Drawing.Point(200, 60)
        Me.lblElKiAdds.Name = "lblElKiAdds"
        Me.lblElKiAdds.Size = New System.Drawing.Size(324, 28)
        Me.lblElKiAdds.TabIndex = 43
        Me.lblElKiAdds.Text = "Alle nicht hier und unter ""adoption"" definierte Begriffe werden in ""sonstige"" zusa" & _
    "mmen gefasst und den ""Nebeneltern"" zugeordnet."
        '
        'txtKiElU
        '
        Me.txtKiElU.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtKiElU.Location = New System.Drawing.Point(11, 67)
        Me.txtKiElU.Name = "txtKiElU"
        Me.txtKiElU.Size = New System.Drawing.Size(180, 20)
        Me.txtKiElU.TabIndex = 40
        '
        'txtKiElF
        '
        Me.txtKiElF.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtKiElF.Location = New System.Drawing.Point(199, 32)
        Me.txtKiElF.Name = "txtKiElF"
        Me.txtKiElF.Size = New System.Drawing.Size(180, 20)
        Me.txtKiElF.TabIndex = 37
        '
        'lblKiElU
        '
        Me.lblKiElU.AutoSize = True
        Me.lblKiElU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElU.Location = New System.Drawing.Point(11, 53)
        Me.lblKiElU.Name = "lblKiElU"
        Me.lblKiElU.Size = New System.Drawing.Size(47, 13)
        Me.lblKiElU.TabIndex = 41
        Me.lblKiElU.Text = "unsicher"
        '
        'txtKiElB
        '
        Me.txtKiElB.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtKiElB.Location = New System.Drawing.Point(11, 32)
        Me.txtKiElB.Name = "txtKiElB"
        Me.txtKiElB.Size = New System.Drawing.Size(180, 20)
        Me.txtKiElB.TabIndex = 37
        '
        'lblKiElB
        '
        Me.lblKiElB.AutoSize = True
        Me.lblKiElB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElB.Location = New System.Drawing.Point(11, 18)
        Me.lblKiElB.Name = "lblKiElB"
        Me.lblKiElB.Size = New System.Drawing.Size(37, 13)
        Me.lblKiElB.TabIndex = 38
        Me.lblKiElB.Text = "geburt"
        '
        'lblKiElF
        '
        Me.lblKiElF.AutoSize = True
        Me.lblKiElF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKiElF.Location = New System.Drawing.Point(199, 18)
        Me.lblKiElF.Name = "lblKiElF"
        Me.lblKiElF.Size = New System.Drawing.Size(36, 13)
        Me.lblKiElF.TabIndex = 41
        Me.lblKiElF.Text = "pflege"
        '
        'lblElKiBez1
        '
        Me.lblElKiBez1.AutoSize = True
        Me.lblElKiBez1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblElKiBez1.Location = New System.Drawing.Point(10, 10)
        Me.lblElKiBez1.Name = "lblElKiBez1"
        Me.lblElKiBez1.Size = New System.Drawing.Size(512, 39)
        Me.lblElKiBez1.TabIndex = 37
        Me.lblElKiBez1.Text = resources.GetString("lblElKiBez1.Text")
        '
        'tabSpezDef2
        '
        Me.tabSpezDef2.BackColor = System.Drawing.SystemColors.Control
        Me.tabSpezDef2.Controls.Add(Me.TabControl3)
        Me.tabSpezDef2.Location = New System.Drawing.Point(4, 22)
        Me.tabSpezDef2.Name = "tabSpezDef2"
        Me.tabSpezDef2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpezDef2.Size = New System.Drawing.Size(576, 357)
        Me.tabSpezDef2.TabIndex = 2
        Me.tabSpezDef2.Text = "Tags Standard + Zusatz"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.tabIndi)
        Me.TabControl3.Controls.Add(Me.tabFamLds)
        Me.TabControl3.Controls.Add(Me.tabSpezGrup)
        Me.TabControl3.Controls.Add(Me.tabAddTag1)
        Me.TabControl3.Controls.Add(Me.tabAddTag2)
        Me.TabControl3.Location = New System.Drawing.Point(1, 1)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(574, 355)
        Me.TabControl3.TabIndex = 1
        '
        'tabSpezDef3
        '
        Me.tabSpezDef3.BackColor = System.Drawing.SystemColors.Control
        Me.tabSpezDef3.Controls.Add(Me.TabControl4)
        Me.tabSpezDef3.Location = New System.Drawing.Point(4, 22)
        Me.tabSpezDef3.Name = "tabSpezDef3"
        Me.tabSpezDef3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpezDef3.Size = New System.Drawing.Size(576, 357)
        Me.tabSpezDef3.TabIndex = 3
        Me.tabSpezDef3.Text = "Tags übergangen + Optionen"
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.tabSkipTag)
        Me.TabControl4.Controls.Add(Me.tabSkipSubTag)
        Me.TabControl4.Controls.Add(Me.tabOthOpt)
        Me.TabControl4.Location = New System.Drawing.Point(1, 1)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(574, 355)
        Me.TabControl4.TabIndex = 1
        '
        'tabSkipSubTag
        '
        Me.tabSkipSubTag.BackColor = System.Drawing.SystemColors.Control
        Me.tabSkipSubTag.Controls.Add(Me.grpSkipSubTag)
        Me.tabSkipSubTag.Location = New System.Drawing.Point(4, 22)
        Me.tabSkipSubTag.Name = "tabSkipSubTag"
        Me.tabSkipSubTag.Size = New System.Drawing.Size(566, 329)
        Me.tabSkipSubTag.TabIndex = 18
        Me.tabSkipSubTag.Text = "Unter-Tags ausschließen"
        '
        'TabPage14
        '
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(616, 336)
        Me.TabPage14.TabIndex = 4
        Me.TabPage14.Text = "TabPage14"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(616, 336)
        Me.TabPage13.TabIndex = 3
        Me.TabPage13.Text = "TabPage13"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(616, 336)
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "TabPage12"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(616, 336)
        Me.TabPage11.TabIndex = 1
        Me.TabPage11.Text = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(616, 336)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(616, 336)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(616, 336)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.Image = My.Resources.Resources.home_16
        Me.cmdHome.Location = New System.Drawing.Point(76, 449)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 24)
        Me.cmdHome.TabIndex = 86
        '
        'cmdDelDef
        '
        Me.cmdDelDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdDelDef.Location = New System.Drawing.Point(410, 449)
        Me.cmdDelDef.Name = "cmdDelDef"
        Me.cmdDelDef.Size = New System.Drawing.Size(65, 24)
        Me.cmdDelDef.TabIndex = 89
        Me.cmdDelDef.Text = "Lösch Def"
        '
        'cmdEditDef
        '
        Me.cmdEditDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdEditDef.Location = New System.Drawing.Point(348, 449)
        Me.cmdEditDef.Name = "cmdEditDef"
        Me.cmdEditDef.Size = New System.Drawing.Size(56, 24)
        Me.cmdEditDef.TabIndex = 88
        Me.cmdEditDef.Text = "Edit Def"
        '
        'clbFam
        '
        Me.clbFam.CheckOnClick = True
        Me.clbFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clbFam.Items.AddRange(New Object() {"_STAT"})
        Me.clbFam.Location = New System.Drawing.Point(14, 172)
        Me.clbFam.Name = "clbFam"
        Me.clbFam.Size = New System.Drawing.Size(56, 19)
        Me.clbFam.TabIndex = 37
        '
        'lblFam
        '
        Me.lblFam.AutoSize = True
        Me.lblFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFam.Location = New System.Drawing.Point(10, 157)
        Me.lblFam.Name = "lblFam"
        Me.lblFam.Size = New System.Drawing.Size(29, 13)
        Me.lblFam.TabIndex = 38
        Me.lblFam.Text = "FAM"
        '
        'FrmGedcom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSchliessen
        Me.ClientSize = New System.Drawing.Size(599, 516)
        Me.Controls.Add(Me.cmdDelDef)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.cmdEditDef)
        Me.Controls.Add(Me.tabBase)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdHilfe)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.grpGedProDatei)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCopyR)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(615, 555)
        Me.Name = "FrmGedcom"
        Me.Text = "OFB - Gedcom Definitionen"
        Me.tabGeneral.ResumeLayout(False)
        Me.grpStdTag.ResumeLayout(False)
        Me.grpStdTag.PerformLayout()
        Me.grpSpezDef.ResumeLayout(False)
        Me.grpSpezDef.PerformLayout()
        Me.grpSpezDef2.ResumeLayout(False)
        Me.grpSpezDef2.PerformLayout()
        Me.grpSpezDef1.ResumeLayout(False)
        Me.grpSpezDef1.PerformLayout()
        Me.tabRela.ResumeLayout(False)
        Me.pnlRel.ResumeLayout(False)
        Me.pnlRel.PerformLayout()
        Me.grpRel5.ResumeLayout(False)
        Me.grpRel1.ResumeLayout(False)
        Me.grpRel4.ResumeLayout(False)
        Me.grpRel4.PerformLayout()
        Me.grpRel2.ResumeLayout(False)
        Me.grpRel2.PerformLayout()
        Me.grpRelTagMeth.ResumeLayout(False)
        Me.grpRelTagMeth.PerformLayout()
        Me.grpRel3.ResumeLayout(False)
        Me.grpAdop4.ResumeLayout(False)
        Me.grpAdop3.ResumeLayout(False)
        Me.grpAdop1.ResumeLayout(False)
        Me.grpAdop1.PerformLayout()
        Me.grpAdopMeth.ResumeLayout(False)
        Me.grpAdopMeth.PerformLayout()
        Me.grpKartNr.ResumeLayout(False)
        Me.grpKartNr.PerformLayout()
        Me.grpKartNr1.ResumeLayout(False)
        Me.grpKartNr1.PerformLayout()
        Me.grpKartNr2.ResumeLayout(False)
        Me.grpKartNr2.PerformLayout()
        Me.grpKartNrMeth.ResumeLayout(False)
        Me.grpKartNrMeth.PerformLayout()
        Me.tabBueOrt.ResumeLayout(False)
        Me.tabBueOrt.PerformLayout()
        Me.grpBueOrtMeth.ResumeLayout(False)
        Me.grpBueOrtMeth.PerformLayout()
        Me.grpBueOrt5.ResumeLayout(False)
        Me.grpBueOrt5.PerformLayout()
        Me.grpBueOrt3.ResumeLayout(False)
        Me.grpBueOrt3.PerformLayout()
        Me.grpBueOrt1.ResumeLayout(False)
        Me.grpBueOrt1.PerformLayout()
        Me.grpBueOrt4.ResumeLayout(False)
        Me.grpBueOrt4.PerformLayout()
        Me.grpBueOrt2.ResumeLayout(False)
        Me.grpBueOrt2.PerformLayout()
        Me.tabLebOrt.ResumeLayout(False)
        Me.tabLebOrt.PerformLayout()
        Me.grpLebOrt3.ResumeLayout(False)
        Me.grpLebOrt3.PerformLayout()
        Me.grpLebOrt4.ResumeLayout(False)
        Me.grpLebOrt4.PerformLayout()
        Me.grpLebOrt5.ResumeLayout(False)
        Me.grpLebOrt5.PerformLayout()
        Me.grpLebOrtMeth.ResumeLayout(False)
        Me.grpLebOrtMeth.PerformLayout()
        Me.grpLebOrt2.ResumeLayout(False)
        Me.grpLebOrt2.PerformLayout()
        Me.grpLebOrt1.ResumeLayout(False)
        Me.grpLebOrt1.PerformLayout()
        Me.grpLebOrt6.ResumeLayout(False)
        Me.tabMarNam.ResumeLayout(False)
        Me.grpMarNam.ResumeLayout(False)
        Me.grpMarNam.PerformLayout()
        Me.grpHeirNam4.ResumeLayout(False)
        Me.grpHeirNam4.PerformLayout()
        Me.pnlMarNam.ResumeLayout(False)
        Me.pnlMarNam.PerformLayout()
        Me.grpHeirNam2.ResumeLayout(False)
        Me.grpHeirNam2.PerformLayout()
        Me.grpHeirNam1.ResumeLayout(False)
        Me.grpHeirNam1.PerformLayout()
        Me.grpHeirNam3.ResumeLayout(False)
        Me.grpHeirNam3.PerformLayout()
        Me.grpHeirNamMeth.ResumeLayout(False)
        Me.grpHeirNamMeth.PerformLayout()
        Me.grpNonMar.ResumeLayout(False)
        Me.grpNonMar4.ResumeLayout(False)
        Me.grpNonMar4.PerformLayout()
        Me.grpNonMar2.ResumeLayout(False)
        Me.grpNonMar2.PerformLayout()
        Me.grpNonMarMeth.ResumeLayout(False)
        Me.grpNonMarMeth.PerformLayout()
        Me.grpNonMar3.ResumeLayout(False)
        Me.grpNonMar3.PerformLayout()
        Me.grpNonMar1.ResumeLayout(False)
        Me.grpNonMar1.PerformLayout()
        Me.tabAddr.ResumeLayout(False)
        Me.grpAddr.ResumeLayout(False)
        Me.grpAddr.PerformLayout()
        Me.grpAddrOpt.ResumeLayout(False)
        Me.grpAddrOpt.PerformLayout()
        Me.grpAddrMeth.ResumeLayout(False)
        Me.grpAddrMeth.PerformLayout()
        Me.grpAddr1.ResumeLayout(False)
        Me.grpAddr2.ResumeLayout(False)
        Me.grpDiv1.ResumeLayout(False)
        Me.grpDiv1.PerformLayout()
        Me.tabOccu.ResumeLayout(False)
        Me.grpOccu.ResumeLayout(False)
        Me.grpOccu.PerformLayout()
        Me.grpOccuMeth.ResumeLayout(False)
        Me.grpOccuMeth.PerformLayout()
        Me.grpOccu1.ResumeLayout(False)
        Me.grpOccu1.PerformLayout()
        Me.grpOccu2.ResumeLayout(False)
        Me.grpOccu2.PerformLayout()
        Me.tabRuf.ResumeLayout(False)
        Me.grpRuf.ResumeLayout(False)
        Me.grpRuf.PerformLayout()
        Me.grpRuf1.ResumeLayout(False)
        Me.grpRuf1.PerformLayout()
        Me.grpRuf3.ResumeLayout(False)
        Me.grpRuf3.PerformLayout()
        Me.grpRuf2.ResumeLayout(False)
        Me.grpRuf2.PerformLayout()
        Me.grpRufMeth.ResumeLayout(False)
        Me.grpRufMeth.PerformLayout()
        Me.tabDsSp.ResumeLayout(False)
        Me.tabDsSp.PerformLayout()
        Me.grpDsSpMeth.ResumeLayout(False)
        Me.grpDsSpMeth.PerformLayout()
        Me.grpDsSp2.ResumeLayout(False)
        Me.grpDsSp2.PerformLayout()
        Me.grpDsSp4.ResumeLayout(False)
        Me.grpDsSp4.PerformLayout()
        Me.grpDsSp3.ResumeLayout(False)
        Me.grpDsSp3.PerformLayout()
        Me.grpDsSp1.ResumeLayout(False)
        Me.grpDsSp1.PerformLayout()
        Me.grpDsSp5.ResumeLayout(False)
        Me.grpDsSp5.PerformLayout()
        Me.tabSpezGrup.ResumeLayout(False)
        Me.grpSoPer.ResumeLayout(False)
        Me.grpSoPerDesc.ResumeLayout(False)
        Me.grpSoPerDesc.PerformLayout()
        Me.grpSoPerDat.ResumeLayout(False)
        Me.grpSoPerDat.PerformLayout()
        Me.tabIndi.ResumeLayout(False)
        Me.grpIexpl.ResumeLayout(False)
        Me.grpIeven.ResumeLayout(False)
        Me.grpIeven.PerformLayout()
        Me.grpIattr.ResumeLayout(False)
        Me.grpIattr.PerformLayout()
        Me.tabFamLds.ResumeLayout(False)
        Me.grpFexpl.ResumeLayout(False)
        Me.grpFeven.ResumeLayout(False)
        Me.grpFeven.PerformLayout()
        Me.grpLeven.ResumeLayout(False)
        Me.grpLeven.PerformLayout()
        Me.tabAddTag1.ResumeLayout(False)
        Me.grpAdd1Tag.ResumeLayout(False)
        Me.grpAdd1Tag.PerformLayout()
        Me.grpAdd1Expl.ResumeLayout(False)
        Me.tabAddTag2.ResumeLayout(False)
        Me.grpAdd2Tag.ResumeLayout(False)
        Me.grpAdd2Tag.PerformLayout()
        Me.grpAdd2Expl.ResumeLayout(False)
        Me.tabSkipTag.ResumeLayout(False)
        Me.grpSkipEtype.ResumeLayout(False)
        Me.grpSkipEtype.PerformLayout()
        Me.grpSkipTag.ResumeLayout(False)
        Me.grpSkipTag.PerformLayout()
        Me.grpSkipSubTag.ResumeLayout(False)
        Me.grpSkipSubTag.PerformLayout()
        Me.tabOthOpt.ResumeLayout(False)
        Me.grpOpt.ResumeLayout(False)
        Me.grpOpt.PerformLayout()
        CType(Me.nudOptPlac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOptBCDB.ResumeLayout(False)
        Me.pnlOptBCDB.PerformLayout()
        Me.grpGedProDatei.ResumeLayout(False)
        Me.grpGedProDatei.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.tabBase.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabHofNam.ResumeLayout(False)
        Me.tabHofNam.PerformLayout()
        Me.grpHofNamMeth.ResumeLayout(False)
        Me.grpHofNamMeth.PerformLayout()
        Me.grpHofNam5.ResumeLayout(False)
        Me.grpHofNam5.PerformLayout()
        Me.grpHofNam3.ResumeLayout(False)
        Me.grpHofNam3.PerformLayout()
        Me.grpHofNam1.ResumeLayout(False)
        Me.grpHofNam1.PerformLayout()
        Me.grpHofNam4.ResumeLayout(False)
        Me.grpHofNam4.PerformLayout()
        Me.grpHofNam2.ResumeLayout(False)
        Me.grpHofNam2.PerformLayout()
        Me.tabName.ResumeLayout(False)
        Me.grpName.ResumeLayout(False)
        Me.grpName.PerformLayout()
        Me.grpNameMeth.ResumeLayout(False)
        Me.grpNameMeth.PerformLayout()
        Me.tabPartner.ResumeLayout(False)
        Me.grpNonMarEnd.ResumeLayout(False)
        Me.grpNonMarEnd.PerformLayout()
        Me.tabSpezDef1.ResumeLayout(False)
        Me.tabInterpret2.ResumeLayout(False)
        Me.tabAdop.ResumeLayout(False)
        Me.tabAdoKiEl.ResumeLayout(False)
        Me.tabAdopDet.ResumeLayout(False)
        Me.pnlAdop.ResumeLayout(False)
        Me.pnlKiEl1.ResumeLayout(False)
        Me.pnlKiEl1.PerformLayout()
        Me.grpAdop2.ResumeLayout(False)
        Me.tabEltKind.ResumeLayout(False)
        Me.pnlKiElBez.ResumeLayout(False)
        Me.pnlKiElBez.PerformLayout()
        Me.grpElKiGrps.ResumeLayout(False)
        Me.grpElKiGrps.PerformLayout()
        Me.grpElKiAdds.ResumeLayout(False)
        Me.grpElKiAdds.PerformLayout()
        Me.tabSpezDef2.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.tabSpezDef3.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.tabSkipSubTag.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
