Imports System.Math
Imports System.Diagnostics
Imports System.IO.FileSystemWatcher
Imports System.Drawing.Text     ' für PrivateFontCollection
Partial Public Class OfbStart
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OfbStart))
        Me.lblDe = New System.Windows.Forms.Label()
        Me.lblEn = New System.Windows.Forms.Label()
        Me.cmdEnde = New System.Windows.Forms.Button()
        Me.cmdLizenz = New System.Windows.Forms.Button()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.lblLng = New System.Windows.Forms.Label()
        Me.cmdUsb = New System.Windows.Forms.Button()
        Me.fbdUsb = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.cmdGedAna = New System.Windows.Forms.Button()
        Me.cmdLang = New System.Windows.Forms.Button()
        Me.cmdColFnt = New System.Windows.Forms.Button()
        Me.cmdGedCon = New System.Windows.Forms.Button()
        Me.cmdGedSrt = New System.Windows.Forms.Button()
        Me.cmdOfbMain = New System.Windows.Forms.Button()
        Me.cmdGedPro = New System.Windows.Forms.Button()
        Me.cmdGedVal = New System.Windows.Forms.Button()
        Me.cmdNewVers = New System.Windows.Forms.Button()
        Me.cmdGedRed = New System.Windows.Forms.Button()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.cmdGedRen = New System.Windows.Forms.Button()
        Me.cmdSpec1 = New System.Windows.Forms.Button()
        Me.cmdSpec2 = New System.Windows.Forms.Button()
        Me.cmdGedList = New System.Windows.Forms.Button()
        Me.cmdGedDup = New System.Windows.Forms.Button()
        Me.cmdSpec3 = New System.Windows.Forms.Button()
        Me.cmdSpec4 = New System.Windows.Forms.Button()
        Me.cmdSpec5 = New System.Windows.Forms.Button()
        Me.cmdSpec6 = New System.Windows.Forms.Button()
        Me.cmdDe = New System.Windows.Forms.Button()
        Me.cmdEn = New System.Windows.Forms.Button()
        Me.cmdSpec7 = New System.Windows.Forms.Button()
        Me.cmdSpec8 = New System.Windows.Forms.Button()
        Me.cmdSpec9 = New System.Windows.Forms.Button()
        Me.cmdSpec10 = New System.Windows.Forms.Button()
        Me.cmdSpec11 = New System.Windows.Forms.Button()
        Me.cmdSpec12 = New System.Windows.Forms.Button()
        Me.cmdGedDef = New System.Windows.Forms.Button()
        Me.cmdSpec13 = New System.Windows.Forms.Button()
        Me.cmdSpec14 = New System.Windows.Forms.Button()
        Me.cmdSpec15 = New System.Windows.Forms.Button()
        Me.cmdSpec16 = New System.Windows.Forms.Button()
        Me.cmdSpec18 = New System.Windows.Forms.Button()
        Me.cmdSpec17 = New System.Windows.Forms.Button()
        Me.cmdSpec19 = New System.Windows.Forms.Button()
        Me.cmdSpec20 = New System.Windows.Forms.Button()
        Me.cmdSpec21 = New System.Windows.Forms.Button()
        Me.cmdSpec22 = New System.Windows.Forms.Button()
        Me.cmdSpec24 = New System.Windows.Forms.Button()
        Me.cmdSpec23 = New System.Windows.Forms.Button()
        Me.cmdSpec26 = New System.Windows.Forms.Button()
        Me.cmdSpec25 = New System.Windows.Forms.Button()
        Me.cmdSpec29 = New System.Windows.Forms.Button()
        Me.cmdSpec30 = New System.Windows.Forms.Button()
        Me.cmdSpec27 = New System.Windows.Forms.Button()
        Me.cmdSpec28 = New System.Windows.Forms.Button()
        Me.cmdSpec32 = New System.Windows.Forms.Button()
        Me.cmdSpec31 = New System.Windows.Forms.Button()
        Me.cmdSpec35 = New System.Windows.Forms.Button()
        Me.cmdSpec36 = New System.Windows.Forms.Button()
        Me.cmdSpec33 = New System.Windows.Forms.Button()
        Me.cmdSpec34 = New System.Windows.Forms.Button()
        Me.cmdSpec38 = New System.Windows.Forms.Button()
        Me.cmdSpec37 = New System.Windows.Forms.Button()
        Me.cmdSpec43 = New System.Windows.Forms.Button()
        Me.cmdSpec42 = New System.Windows.Forms.Button()
        Me.cmdSpec40 = New System.Windows.Forms.Button()
        Me.cmdSpec44 = New System.Windows.Forms.Button()
        Me.cmdSpec41 = New System.Windows.Forms.Button()
        Me.cmdSpec39 = New System.Windows.Forms.Button()
        Me.cmdSpec48 = New System.Windows.Forms.Button()
        Me.cmdSpec47 = New System.Windows.Forms.Button()
        Me.cmdSpec49 = New System.Windows.Forms.Button()
        Me.cmdSpec46 = New System.Windows.Forms.Button()
        Me.cmdSpec50 = New System.Windows.Forms.Button()
        Me.cmdSpec45 = New System.Windows.Forms.Button()
        Me.cmdSpec56 = New System.Windows.Forms.Button()
        Me.cmdSpec55 = New System.Windows.Forms.Button()
        Me.cmdSpec54 = New System.Windows.Forms.Button()
        Me.cmdSpec53 = New System.Windows.Forms.Button()
        Me.cmdSpec52 = New System.Windows.Forms.Button()
        Me.cmdSpec51 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDe
        '
        Me.lblDe.Font = New System.Drawing.Font("Georgia", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDe.ForeColor = System.Drawing.Color.Maroon
        Me.lblDe.Location = New System.Drawing.Point(8, 9)
        Me.lblDe.Name = "lblDe"
        Me.lblDe.Size = New System.Drawing.Size(508, 48)
        Me.lblDe.TabIndex = 6
        Me.lblDe.Text = "Ortsfamilienbuch"
        Me.lblDe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEn
        '
        Me.lblEn.Font = New System.Drawing.Font("Georgia", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEn.ForeColor = System.Drawing.Color.Maroon
        Me.lblEn.Location = New System.Drawing.Point(8, 311)
        Me.lblEn.Name = "lblEn"
        Me.lblEn.Size = New System.Drawing.Size(508, 48)
        Me.lblEn.TabIndex = 7
        Me.lblEn.Text = "Our Family Book"
        Me.lblEn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdEnde
        '
        Me.cmdEnde.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdEnde.BackColor = System.Drawing.Color.Lavender
        Me.cmdEnde.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnde.ForeColor = System.Drawing.Color.Maroon
        Me.cmdEnde.Location = New System.Drawing.Point(422, 394)
        Me.cmdEnde.Name = "cmdEnde"
        Me.cmdEnde.Size = New System.Drawing.Size(80, 26)
        Me.cmdEnde.TabIndex = 11
        Me.cmdEnde.Text = "S&chließen"
        Me.cmdEnde.UseVisualStyleBackColor = True
        '
        'cmdLizenz
        '
        Me.cmdLizenz.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdLizenz.BackColor = System.Drawing.Color.Lavender
        Me.cmdLizenz.ForeColor = System.Drawing.Color.Maroon
        Me.cmdLizenz.Location = New System.Drawing.Point(220, 361)
        Me.cmdLizenz.Name = "cmdLizenz"
        Me.cmdLizenz.Size = New System.Drawing.Size(84, 26)
        Me.cmdLizenz.TabIndex = 20
        Me.cmdLizenz.Text = "&Lizenz"
        Me.cmdLizenz.UseVisualStyleBackColor = True
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.ForeColor = System.Drawing.Color.Maroon
        Me.lblCopyR.Location = New System.Drawing.Point(2, 424)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 69
        Me.lblCopyR.Text = "©  Erika Beispiel,  2005-2024"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Maroon
        Me.lblVersion.Location = New System.Drawing.Point(410, 424)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(112, 16)
        Me.lblVersion.TabIndex = 70
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'lblLng
        '
        Me.lblLng.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblLng.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLng.ForeColor = System.Drawing.Color.Maroon
        Me.lblLng.Location = New System.Drawing.Point(207, 422)
        Me.lblLng.Name = "lblLng"
        Me.lblLng.Size = New System.Drawing.Size(112, 16)
        Me.lblLng.TabIndex = 71
        Me.lblLng.Text = "ofb-xx.lng"
        Me.lblLng.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdUsb
        '
        Me.cmdUsb.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdUsb.BackColor = System.Drawing.Color.Lavender
        Me.cmdUsb.ForeColor = System.Drawing.Color.Maroon
        Me.cmdUsb.Location = New System.Drawing.Point(321, 394)
        Me.cmdUsb.Name = "cmdUsb"
        Me.cmdUsb.Size = New System.Drawing.Size(84, 26)
        Me.cmdUsb.TabIndex = 19
        Me.cmdUsb.Text = "&USB erstellen"
        Me.cmdUsb.UseVisualStyleBackColor = True
        '
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.BackColor = System.Drawing.Color.Wheat
        Me.cmdInfo.FlatAppearance.BorderSize = 0
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.ForeColor = System.Drawing.Color.Maroon
        Me.cmdInfo.Location = New System.Drawing.Point(484, 0)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(39, 26)
        Me.cmdInfo.TabIndex = 21
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.UseVisualStyleBackColor = False
        '
        'cmdGedAna
        '
        Me.cmdGedAna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedAna.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedAna.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedAna.Image = CType(resources.GetObject("cmdGedAna.Image"), System.Drawing.Image)
        Me.cmdGedAna.Location = New System.Drawing.Point(346, 193)
        Me.cmdGedAna.Name = "cmdGedAna"
        Me.cmdGedAna.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedAna.TabIndex = 8
        Me.cmdGedAna.Text = "Gedcom Analyse"
        Me.cmdGedAna.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedAna.UseVisualStyleBackColor = True
        '
        'cmdLang
        '
        Me.cmdLang.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdLang.BackColor = System.Drawing.Color.Lavender
        Me.cmdLang.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdLang.ForeColor = System.Drawing.Color.Maroon
        Me.cmdLang.Location = New System.Drawing.Point(220, 394)
        Me.cmdLang.Name = "cmdLang"
        Me.cmdLang.Size = New System.Drawing.Size(84, 26)
        Me.cmdLang.TabIndex = 18
        Me.cmdLang.Text = "&Sprache"
        Me.cmdLang.UseVisualStyleBackColor = True
        '
        'cmdColFnt
        '
        Me.cmdColFnt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdColFnt.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdColFnt.ForeColor = System.Drawing.Color.Maroon
        Me.cmdColFnt.Image = CType(resources.GetObject("cmdColFnt.Image"), System.Drawing.Image)
        Me.cmdColFnt.Location = New System.Drawing.Point(52, 67)
        Me.cmdColFnt.Name = "cmdColFnt"
        Me.cmdColFnt.Size = New System.Drawing.Size(126, 46)
        Me.cmdColFnt.TabIndex = 2
        Me.cmdColFnt.Text = "Farbe && Schrift"
        Me.cmdColFnt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdColFnt.UseVisualStyleBackColor = True
        '
        'cmdGedCon
        '
        Me.cmdGedCon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedCon.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedCon.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedCon.Image = CType(resources.GetObject("cmdGedCon.Image"), System.Drawing.Image)
        Me.cmdGedCon.Location = New System.Drawing.Point(38, 128)
        Me.cmdGedCon.Name = "cmdGedCon"
        Me.cmdGedCon.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedCon.TabIndex = 3
        Me.cmdGedCon.Text = "Gedcom Konvert"
        Me.cmdGedCon.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedCon.UseVisualStyleBackColor = True
        '
        'cmdGedSrt
        '
        Me.cmdGedSrt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedSrt.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedSrt.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedSrt.Image = CType(resources.GetObject("cmdGedSrt.Image"), System.Drawing.Image)
        Me.cmdGedSrt.Location = New System.Drawing.Point(38, 193)
        Me.cmdGedSrt.Name = "cmdGedSrt"
        Me.cmdGedSrt.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedSrt.TabIndex = 6
        Me.cmdGedSrt.Text = "Gedcom Sortier"
        Me.cmdGedSrt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedSrt.UseVisualStyleBackColor = True
        '
        'cmdOfbMain
        '
        Me.cmdOfbMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdOfbMain.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOfbMain.ForeColor = System.Drawing.Color.Maroon
        Me.cmdOfbMain.Image = CType(resources.GetObject("cmdOfbMain.Image"), System.Drawing.Image)
        Me.cmdOfbMain.Location = New System.Drawing.Point(192, 61)
        Me.cmdOfbMain.Name = "cmdOfbMain"
        Me.cmdOfbMain.Size = New System.Drawing.Size(140, 52)
        Me.cmdOfbMain.TabIndex = 0
        Me.cmdOfbMain.Text = "OFB"
        Me.cmdOfbMain.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdOfbMain.UseVisualStyleBackColor = True
        '
        'cmdGedPro
        '
        Me.cmdGedPro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedPro.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedPro.ForeColor = System.Drawing.Color.Maroon
        Me.cmdGedPro.Image = CType(resources.GetObject("cmdGedPro.Image"), System.Drawing.Image)
        Me.cmdGedPro.Location = New System.Drawing.Point(346, 67)
        Me.cmdGedPro.Name = "cmdGedPro"
        Me.cmdGedPro.Size = New System.Drawing.Size(126, 46)
        Me.cmdGedPro.TabIndex = 1
        Me.cmdGedPro.Text = "Gedcom Profil"
        Me.cmdGedPro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedPro.UseVisualStyleBackColor = True
        '
        'cmdGedVal
        '
        Me.cmdGedVal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedVal.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedVal.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedVal.Image = CType(resources.GetObject("cmdGedVal.Image"), System.Drawing.Image)
        Me.cmdGedVal.Location = New System.Drawing.Point(346, 128)
        Me.cmdGedVal.Name = "cmdGedVal"
        Me.cmdGedVal.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedVal.TabIndex = 10
        Me.cmdGedVal.Text = "Valid/Merge/Sync"
        Me.cmdGedVal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedVal.UseVisualStyleBackColor = True
        '
        'cmdNewVers
        '
        Me.cmdNewVers.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdNewVers.BackColor = System.Drawing.Color.Lavender
        Me.cmdNewVers.ForeColor = System.Drawing.Color.Maroon
        Me.cmdNewVers.Location = New System.Drawing.Point(119, 394)
        Me.cmdNewVers.Name = "cmdNewVers"
        Me.cmdNewVers.Size = New System.Drawing.Size(84, 26)
        Me.cmdNewVers.TabIndex = 17
        Me.cmdNewVers.Text = "Up&date"
        Me.cmdNewVers.UseVisualStyleBackColor = True
        '
        'cmdGedRed
        '
        Me.cmdGedRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedRed.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedRed.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedRed.Image = CType(resources.GetObject("cmdGedRed.Image"), System.Drawing.Image)
        Me.cmdGedRed.Location = New System.Drawing.Point(38, 256)
        Me.cmdGedRed.Name = "cmdGedRed"
        Me.cmdGedRed.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedRed.TabIndex = 5
        Me.cmdGedRed.Text = "Gedcom Reduzier"
        Me.cmdGedRed.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedRed.UseVisualStyleBackColor = True
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdHilfe.BackColor = System.Drawing.Color.Lavender
        Me.cmdHilfe.ForeColor = System.Drawing.Color.Maroon
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"), System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(23, 394)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 26)
        Me.cmdHilfe.TabIndex = 15
        Me.cmdHilfe.UseVisualStyleBackColor = True
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.Maroon
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(73, 394)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 26)
        Me.cmdHome.TabIndex = 16
        Me.cmdHome.UseVisualStyleBackColor = True
        '
        'cmdGedRen
        '
        Me.cmdGedRen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedRen.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedRen.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedRen.Image = CType(resources.GetObject("cmdGedRen.Image"), System.Drawing.Image)
        Me.cmdGedRen.Location = New System.Drawing.Point(192, 193)
        Me.cmdGedRen.Name = "cmdGedRen"
        Me.cmdGedRen.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedRen.TabIndex = 7
        Me.cmdGedRen.Text = "Ged Umnummer"
        Me.cmdGedRen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedRen.UseVisualStyleBackColor = True
        '
        'cmdSpec1
        '
        Me.cmdSpec1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec1.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec1.Location = New System.Drawing.Point(20, 359)
        Me.cmdSpec1.Name = "cmdSpec1"
        Me.cmdSpec1.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec1.TabIndex = 12
        Me.cmdSpec1.Text = "JoinFam"
        Me.cmdSpec1.UseVisualStyleBackColor = False
        Me.cmdSpec1.Visible = False
        '
        'cmdSpec2
        '
        Me.cmdSpec2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec2.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec2.Location = New System.Drawing.Point(428, 359)
        Me.cmdSpec2.Name = "cmdSpec2"
        Me.cmdSpec2.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec2.TabIndex = 14
        Me.cmdSpec2.Text = "Note2Ged"
        Me.cmdSpec2.UseVisualStyleBackColor = False
        Me.cmdSpec2.Visible = False
        '
        'cmdGedList
        '
        Me.cmdGedList.BackColor = System.Drawing.Color.Wheat
        Me.cmdGedList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedList.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedList.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedList.Image = CType(resources.GetObject("cmdGedList.Image"), System.Drawing.Image)
        Me.cmdGedList.Location = New System.Drawing.Point(346, 256)
        Me.cmdGedList.Name = "cmdGedList"
        Me.cmdGedList.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedList.TabIndex = 9
        Me.cmdGedList.Text = "Gedcom List"
        Me.cmdGedList.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedList.UseVisualStyleBackColor = True
        '
        'cmdGedDup
        '
        Me.cmdGedDup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedDup.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedDup.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedDup.Image = CType(resources.GetObject("cmdGedDup.Image"), System.Drawing.Image)
        Me.cmdGedDup.Location = New System.Drawing.Point(192, 128)
        Me.cmdGedDup.Name = "cmdGedDup"
        Me.cmdGedDup.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedDup.TabIndex = 4
        Me.cmdGedDup.Text = "Dupli/Merge/Sync"
        Me.cmdGedDup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedDup.UseVisualStyleBackColor = True
        '
        'cmdSpec3
        '
        Me.cmdSpec3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec3.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec3.Location = New System.Drawing.Point(100, 359)
        Me.cmdSpec3.Name = "cmdSpec3"
        Me.cmdSpec3.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec3.TabIndex = 13
        Me.cmdSpec3.Text = "Note2Pate"
        Me.cmdSpec3.UseVisualStyleBackColor = False
        Me.cmdSpec3.Visible = False
        '
        'cmdSpec4
        '
        Me.cmdSpec4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec4.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec4.Location = New System.Drawing.Point(348, 359)
        Me.cmdSpec4.Name = "cmdSpec4"
        Me.cmdSpec4.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec4.TabIndex = 72
        Me.cmdSpec4.Text = "Note2PatZeu"
        Me.cmdSpec4.UseVisualStyleBackColor = False
        Me.cmdSpec4.Visible = False
        '
        'cmdSpec5
        '
        Me.cmdSpec5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec5.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec5.Location = New System.Drawing.Point(20, 336)
        Me.cmdSpec5.Name = "cmdSpec5"
        Me.cmdSpec5.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec5.TabIndex = 73
        Me.cmdSpec5.Text = "Pgm_5"
        Me.cmdSpec5.UseVisualStyleBackColor = False
        Me.cmdSpec5.Visible = False
        '
        'cmdSpec6
        '
        Me.cmdSpec6.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec6.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec6.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec6.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec6.Location = New System.Drawing.Point(428, 336)
        Me.cmdSpec6.Name = "cmdSpec6"
        Me.cmdSpec6.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec6.TabIndex = 74
        Me.cmdSpec6.Text = "Pgm_6"
        Me.cmdSpec6.UseVisualStyleBackColor = False
        Me.cmdSpec6.Visible = False
        '
        'cmdDe
        '
        Me.cmdDe.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdDe.BackColor = System.Drawing.Color.Lavender
        Me.cmdDe.BackgroundImage = CType(resources.GetObject("cmdDe.BackgroundImage"), System.Drawing.Image)
        Me.cmdDe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDe.ForeColor = System.Drawing.Color.Maroon
        Me.cmdDe.Location = New System.Drawing.Point(220, 394)
        Me.cmdDe.Name = "cmdDe"
        Me.cmdDe.Size = New System.Drawing.Size(40, 26)
        Me.cmdDe.TabIndex = 75
        Me.cmdDe.Text = "de"
        Me.cmdDe.UseVisualStyleBackColor = True
        '
        'cmdEn
        '
        Me.cmdEn.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdEn.BackColor = System.Drawing.Color.Lavender
        Me.cmdEn.BackgroundImage = CType(resources.GetObject("cmdEn.BackgroundImage"), System.Drawing.Image)
        Me.cmdEn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdEn.ForeColor = System.Drawing.Color.Maroon
        Me.cmdEn.Location = New System.Drawing.Point(264, 394)
        Me.cmdEn.Name = "cmdEn"
        Me.cmdEn.Size = New System.Drawing.Size(40, 26)
        Me.cmdEn.TabIndex = 76
        Me.cmdEn.Text = "en"
        Me.cmdEn.UseVisualStyleBackColor = True
        '
        'cmdSpec7
        '
        Me.cmdSpec7.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec7.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec7.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec7.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec7.Location = New System.Drawing.Point(100, 336)
        Me.cmdSpec7.Name = "cmdSpec7"
        Me.cmdSpec7.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec7.TabIndex = 77
        Me.cmdSpec7.Text = "Pgm_7"
        Me.cmdSpec7.UseVisualStyleBackColor = False
        Me.cmdSpec7.Visible = False
        '
        'cmdSpec8
        '
        Me.cmdSpec8.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec8.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec8.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec8.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec8.Location = New System.Drawing.Point(348, 336)
        Me.cmdSpec8.Name = "cmdSpec8"
        Me.cmdSpec8.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec8.TabIndex = 78
        Me.cmdSpec8.Text = "Pgm_8"
        Me.cmdSpec8.UseVisualStyleBackColor = False
        Me.cmdSpec8.Visible = False
        '
        'cmdSpec9
        '
        Me.cmdSpec9.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec9.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec9.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec9.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec9.Location = New System.Drawing.Point(180, 336)
        Me.cmdSpec9.Name = "cmdSpec9"
        Me.cmdSpec9.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec9.TabIndex = 79
        Me.cmdSpec9.Text = "Pgm_9"
        Me.cmdSpec9.UseVisualStyleBackColor = False
        Me.cmdSpec9.Visible = False
        '
        'cmdSpec10
        '
        Me.cmdSpec10.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec10.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec10.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec10.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec10.Location = New System.Drawing.Point(268, 336)
        Me.cmdSpec10.Name = "cmdSpec10"
        Me.cmdSpec10.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec10.TabIndex = 80
        Me.cmdSpec10.Text = "Pgm_10"
        Me.cmdSpec10.UseVisualStyleBackColor = False
        Me.cmdSpec10.Visible = False
        '
        'cmdSpec11
        '
        Me.cmdSpec11.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec11.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec11.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec11.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec11.Location = New System.Drawing.Point(20, 313)
        Me.cmdSpec11.Name = "cmdSpec11"
        Me.cmdSpec11.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec11.TabIndex = 82
        Me.cmdSpec11.Text = "Pgm_11"
        Me.cmdSpec11.UseVisualStyleBackColor = False
        Me.cmdSpec11.Visible = False
        '
        'cmdSpec12
        '
        Me.cmdSpec12.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec12.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec12.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec12.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec12.Location = New System.Drawing.Point(428, 313)
        Me.cmdSpec12.Name = "cmdSpec12"
        Me.cmdSpec12.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec12.TabIndex = 81
        Me.cmdSpec12.Text = "Pgm_12"
        Me.cmdSpec12.UseVisualStyleBackColor = False
        Me.cmdSpec12.Visible = False
        '
        'cmdGedDef
        '
        Me.cmdGedDef.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedDef.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedDef.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedDef.Image = CType(resources.GetObject("cmdGedDef.Image"), System.Drawing.Image)
        Me.cmdGedDef.Location = New System.Drawing.Point(199, 262)
        Me.cmdGedDef.Name = "cmdGedDef"
        Me.cmdGedDef.Size = New System.Drawing.Size(126, 46)
        Me.cmdGedDef.TabIndex = 83
        Me.cmdGedDef.Text = "BRITETIX Profile"
        Me.cmdGedDef.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedDef.UseVisualStyleBackColor = True
        '
        'cmdSpec13
        '
        Me.cmdSpec13.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec13.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec13.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec13.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec13.Location = New System.Drawing.Point(100, 313)
        Me.cmdSpec13.Name = "cmdSpec13"
        Me.cmdSpec13.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec13.TabIndex = 77
        Me.cmdSpec13.Text = "Pgm_13"
        Me.cmdSpec13.UseVisualStyleBackColor = False
        Me.cmdSpec13.Visible = False
        '
        'cmdSpec14
        '
        Me.cmdSpec14.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec14.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec14.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec14.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec14.Location = New System.Drawing.Point(348, 313)
        Me.cmdSpec14.Name = "cmdSpec14"
        Me.cmdSpec14.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec14.TabIndex = 78
        Me.cmdSpec14.Text = "Pgm_14"
        Me.cmdSpec14.UseVisualStyleBackColor = False
        Me.cmdSpec14.Visible = False
        '
        'cmdSpec15
        '
        Me.cmdSpec15.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec15.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec15.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec15.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec15.Location = New System.Drawing.Point(180, 313)
        Me.cmdSpec15.Name = "cmdSpec15"
        Me.cmdSpec15.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec15.TabIndex = 79
        Me.cmdSpec15.Text = "Pgm_15"
        Me.cmdSpec15.UseVisualStyleBackColor = False
        Me.cmdSpec15.Visible = False
        '
        'cmdSpec16
        '
        Me.cmdSpec16.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec16.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec16.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec16.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec16.Location = New System.Drawing.Point(268, 313)
        Me.cmdSpec16.Name = "cmdSpec16"
        Me.cmdSpec16.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec16.TabIndex = 80
        Me.cmdSpec16.Text = "Pgm_16"
        Me.cmdSpec16.UseVisualStyleBackColor = False
        Me.cmdSpec16.Visible = False
        '
        'cmdSpec18
        '
        Me.cmdSpec18.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec18.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec18.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec18.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec18.Location = New System.Drawing.Point(428, 290)
        Me.cmdSpec18.Name = "cmdSpec18"
        Me.cmdSpec18.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec18.TabIndex = 81
        Me.cmdSpec18.Text = "Pgm_18"
        Me.cmdSpec18.UseVisualStyleBackColor = False
        Me.cmdSpec18.Visible = False
        '
        'cmdSpec17
        '
        Me.cmdSpec17.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec17.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec17.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec17.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec17.Location = New System.Drawing.Point(20, 290)
        Me.cmdSpec17.Name = "cmdSpec17"
        Me.cmdSpec17.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec17.TabIndex = 82
        Me.cmdSpec17.Text = "Pgm_17"
        Me.cmdSpec17.UseVisualStyleBackColor = False
        Me.cmdSpec17.Visible = False
        '
        'cmdSpec19
        '
        Me.cmdSpec19.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec19.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec19.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec19.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec19.Location = New System.Drawing.Point(100, 290)
        Me.cmdSpec19.Name = "cmdSpec19"
        Me.cmdSpec19.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec19.TabIndex = 77
        Me.cmdSpec19.Text = "Pgm_19"
        Me.cmdSpec19.UseVisualStyleBackColor = False
        Me.cmdSpec19.Visible = False
        '
        'cmdSpec20
        '
        Me.cmdSpec20.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec20.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec20.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec20.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec20.Location = New System.Drawing.Point(348, 290)
        Me.cmdSpec20.Name = "cmdSpec20"
        Me.cmdSpec20.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec20.TabIndex = 78
        Me.cmdSpec20.Text = "Pgm_20"
        Me.cmdSpec20.UseVisualStyleBackColor = False
        Me.cmdSpec20.Visible = False
        '
        'cmdSpec21
        '
        Me.cmdSpec21.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec21.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec21.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec21.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec21.Location = New System.Drawing.Point(180, 290)
        Me.cmdSpec21.Name = "cmdSpec21"
        Me.cmdSpec21.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec21.TabIndex = 79
        Me.cmdSpec21.Text = "Pgm_21"
        Me.cmdSpec21.UseVisualStyleBackColor = False
        Me.cmdSpec21.Visible = False
        '
        'cmdSpec22
        '
        Me.cmdSpec22.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec22.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec22.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec22.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec22.Location = New System.Drawing.Point(268, 290)
        Me.cmdSpec22.Name = "cmdSpec22"
        Me.cmdSpec22.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec22.TabIndex = 80
        Me.cmdSpec22.Text = "Pgm_22"
        Me.cmdSpec22.UseVisualStyleBackColor = False
        Me.cmdSpec22.Visible = False
        '
        'cmdSpec24
        '
        Me.cmdSpec24.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec24.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec24.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec24.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec24.Location = New System.Drawing.Point(428, 267)
        Me.cmdSpec24.Name = "cmdSpec24"
        Me.cmdSpec24.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec24.TabIndex = 81
        Me.cmdSpec24.Text = "Pgm_24"
        Me.cmdSpec24.UseVisualStyleBackColor = False
        Me.cmdSpec24.Visible = False
        '
        'cmdSpec23
        '
        Me.cmdSpec23.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec23.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec23.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec23.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec23.Location = New System.Drawing.Point(20, 267)
        Me.cmdSpec23.Name = "cmdSpec23"
        Me.cmdSpec23.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec23.TabIndex = 82
        Me.cmdSpec23.Text = "Pgm_23"
        Me.cmdSpec23.UseVisualStyleBackColor = False
        Me.cmdSpec23.Visible = False
        '
        'cmdSpec26
        '
        Me.cmdSpec26.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec26.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec26.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec26.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec26.Location = New System.Drawing.Point(348, 267)
        Me.cmdSpec26.Name = "cmdSpec26"
        Me.cmdSpec26.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec26.TabIndex = 81
        Me.cmdSpec26.Text = "Pgm_26"
        Me.cmdSpec26.UseVisualStyleBackColor = False
        Me.cmdSpec26.Visible = False
        '
        'cmdSpec25
        '
        Me.cmdSpec25.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec25.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec25.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec25.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec25.Location = New System.Drawing.Point(100, 267)
        Me.cmdSpec25.Name = "cmdSpec25"
        Me.cmdSpec25.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec25.TabIndex = 82
        Me.cmdSpec25.Text = "Pgm_25"
        Me.cmdSpec25.UseVisualStyleBackColor = False
        Me.cmdSpec25.Visible = False
        '
        'cmdSpec29
        '
        Me.cmdSpec29.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec29.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec29.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec29.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec29.Location = New System.Drawing.Point(20, 244)
        Me.cmdSpec29.Name = "cmdSpec29"
        Me.cmdSpec29.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec29.TabIndex = 77
        Me.cmdSpec29.Text = "Pgm_29"
        Me.cmdSpec29.UseVisualStyleBackColor = False
        Me.cmdSpec29.Visible = False
        '
        'cmdSpec30
        '
        Me.cmdSpec30.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec30.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec30.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec30.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec30.Location = New System.Drawing.Point(428, 244)
        Me.cmdSpec30.Name = "cmdSpec30"
        Me.cmdSpec30.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec30.TabIndex = 78
        Me.cmdSpec30.Text = "Pgm_30"
        Me.cmdSpec30.UseVisualStyleBackColor = False
        Me.cmdSpec30.Visible = False
        '
        'cmdSpec27
        '
        Me.cmdSpec27.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec27.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec27.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec27.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec27.Location = New System.Drawing.Point(180, 267)
        Me.cmdSpec27.Name = "cmdSpec27"
        Me.cmdSpec27.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec27.TabIndex = 79
        Me.cmdSpec27.Text = "Pgm_27"
        Me.cmdSpec27.UseVisualStyleBackColor = False
        Me.cmdSpec27.Visible = False
        '
        'cmdSpec28
        '
        Me.cmdSpec28.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec28.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec28.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec28.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec28.Location = New System.Drawing.Point(268, 267)
        Me.cmdSpec28.Name = "cmdSpec28"
        Me.cmdSpec28.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec28.TabIndex = 80
        Me.cmdSpec28.Text = "Pgm_28"
        Me.cmdSpec28.UseVisualStyleBackColor = False
        Me.cmdSpec28.Visible = False
        '
        'cmdSpec32
        '
        Me.cmdSpec32.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec32.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec32.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec32.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec32.Location = New System.Drawing.Point(348, 244)
        Me.cmdSpec32.Name = "cmdSpec32"
        Me.cmdSpec32.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec32.TabIndex = 81
        Me.cmdSpec32.Text = "Pgm_32"
        Me.cmdSpec32.UseVisualStyleBackColor = False
        Me.cmdSpec32.Visible = False
        '
        'cmdSpec31
        '
        Me.cmdSpec31.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec31.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec31.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec31.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec31.Location = New System.Drawing.Point(100, 244)
        Me.cmdSpec31.Name = "cmdSpec31"
        Me.cmdSpec31.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec31.TabIndex = 82
        Me.cmdSpec31.Text = "Pgm_31"
        Me.cmdSpec31.UseVisualStyleBackColor = False
        Me.cmdSpec31.Visible = False
        '
        'cmdSpec35
        '
        Me.cmdSpec35.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec35.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec35.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec35.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec35.Location = New System.Drawing.Point(20, 221)
        Me.cmdSpec35.Name = "cmdSpec35"
        Me.cmdSpec35.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec35.TabIndex = 77
        Me.cmdSpec35.Text = "Pgm_35"
        Me.cmdSpec35.UseVisualStyleBackColor = False
        Me.cmdSpec35.Visible = False
        '
        'cmdSpec36
        '
        Me.cmdSpec36.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec36.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec36.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec36.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec36.Location = New System.Drawing.Point(428, 221)
        Me.cmdSpec36.Name = "cmdSpec36"
        Me.cmdSpec36.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec36.TabIndex = 78
        Me.cmdSpec36.Text = "Pgm_36"
        Me.cmdSpec36.UseVisualStyleBackColor = False
        Me.cmdSpec36.Visible = False
        '
        'cmdSpec33
        '
        Me.cmdSpec33.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec33.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec33.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec33.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec33.Location = New System.Drawing.Point(180, 244)
        Me.cmdSpec33.Name = "cmdSpec33"
        Me.cmdSpec33.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec33.TabIndex = 79
        Me.cmdSpec33.Text = "Pgm_33"
        Me.cmdSpec33.UseVisualStyleBackColor = False
        Me.cmdSpec33.Visible = False
        '
        'cmdSpec34
        '
        Me.cmdSpec34.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec34.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec34.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec34.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec34.Location = New System.Drawing.Point(268, 244)
        Me.cmdSpec34.Name = "cmdSpec34"
        Me.cmdSpec34.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec34.TabIndex = 80
        Me.cmdSpec34.Text = "Pgm_34"
        Me.cmdSpec34.UseVisualStyleBackColor = False
        Me.cmdSpec34.Visible = False
        '
        'cmdSpec38
        '
        Me.cmdSpec38.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec38.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec38.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec38.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec38.Location = New System.Drawing.Point(348, 221)
        Me.cmdSpec38.Name = "cmdSpec38"
        Me.cmdSpec38.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec38.TabIndex = 81
        Me.cmdSpec38.Text = "Pgm_38"
        Me.cmdSpec38.UseVisualStyleBackColor = False
        Me.cmdSpec38.Visible = False
        '
        'cmdSpec37
        '
        Me.cmdSpec37.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec37.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec37.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec37.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec37.Location = New System.Drawing.Point(100, 221)
        Me.cmdSpec37.Name = "cmdSpec37"
        Me.cmdSpec37.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec37.TabIndex = 82
        Me.cmdSpec37.Text = "Pgm_37"
        Me.cmdSpec37.UseVisualStyleBackColor = False
        Me.cmdSpec37.Visible = False
        '
        'cmdSpec43
        '
        Me.cmdSpec43.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec43.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec43.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec43.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec43.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec43.Location = New System.Drawing.Point(102, 198)
        Me.cmdSpec43.Name = "cmdSpec43"
        Me.cmdSpec43.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec43.TabIndex = 84
        Me.cmdSpec43.Text = "Pgm_43"
        Me.cmdSpec43.UseVisualStyleBackColor = False
        Me.cmdSpec43.Visible = False
        '
        'cmdSpec42
        '
        Me.cmdSpec42.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec42.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec42.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec42.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec42.Location = New System.Drawing.Point(428, 198)
        Me.cmdSpec42.Name = "cmdSpec42"
        Me.cmdSpec42.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec42.TabIndex = 85
        Me.cmdSpec42.Text = "Pgm_42"
        Me.cmdSpec42.UseVisualStyleBackColor = False
        Me.cmdSpec42.Visible = False
        '
        'cmdSpec40
        '
        Me.cmdSpec40.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec40.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec40.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec40.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec40.Location = New System.Drawing.Point(268, 221)
        Me.cmdSpec40.Name = "cmdSpec40"
        Me.cmdSpec40.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec40.TabIndex = 86
        Me.cmdSpec40.Text = "Pgm_40"
        Me.cmdSpec40.UseVisualStyleBackColor = False
        Me.cmdSpec40.Visible = False
        '
        'cmdSpec44
        '
        Me.cmdSpec44.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec44.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec44.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec44.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec44.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec44.Location = New System.Drawing.Point(350, 198)
        Me.cmdSpec44.Name = "cmdSpec44"
        Me.cmdSpec44.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec44.TabIndex = 87
        Me.cmdSpec44.Text = "Pgm_44"
        Me.cmdSpec44.UseVisualStyleBackColor = False
        Me.cmdSpec44.Visible = False
        '
        'cmdSpec41
        '
        Me.cmdSpec41.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec41.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec41.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec41.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec41.Location = New System.Drawing.Point(20, 198)
        Me.cmdSpec41.Name = "cmdSpec41"
        Me.cmdSpec41.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec41.TabIndex = 88
        Me.cmdSpec41.Text = "Pgm_41"
        Me.cmdSpec41.UseVisualStyleBackColor = False
        Me.cmdSpec41.Visible = False
        '
        'cmdSpec39
        '
        Me.cmdSpec39.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec39.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec39.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec39.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec39.Location = New System.Drawing.Point(180, 221)
        Me.cmdSpec39.Name = "cmdSpec39"
        Me.cmdSpec39.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec39.TabIndex = 89
        Me.cmdSpec39.Text = "Pgm_39"
        Me.cmdSpec39.UseVisualStyleBackColor = False
        Me.cmdSpec39.Visible = False
        '
        'cmdSpec48
        '
        Me.cmdSpec48.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec48.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec48.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec48.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec48.Location = New System.Drawing.Point(428, 175)
        Me.cmdSpec48.Name = "cmdSpec48"
        Me.cmdSpec48.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec48.TabIndex = 81
        Me.cmdSpec48.Text = "Pgm_48"
        Me.cmdSpec48.UseVisualStyleBackColor = False
        Me.cmdSpec48.Visible = False
        '
        'cmdSpec47
        '
        Me.cmdSpec47.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec47.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec47.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec47.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec47.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec47.Location = New System.Drawing.Point(20, 175)
        Me.cmdSpec47.Name = "cmdSpec47"
        Me.cmdSpec47.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec47.TabIndex = 82
        Me.cmdSpec47.Text = "Pgm_47"
        Me.cmdSpec47.UseVisualStyleBackColor = False
        Me.cmdSpec47.Visible = False
        '
        'cmdSpec49
        '
        Me.cmdSpec49.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec49.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec49.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec49.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec49.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec49.Location = New System.Drawing.Point(102, 175)
        Me.cmdSpec49.Name = "cmdSpec49"
        Me.cmdSpec49.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec49.TabIndex = 84
        Me.cmdSpec49.Text = "Pgm_49"
        Me.cmdSpec49.UseVisualStyleBackColor = False
        Me.cmdSpec49.Visible = False
        '
        'cmdSpec46
        '
        Me.cmdSpec46.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec46.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec46.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec46.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec46.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec46.Location = New System.Drawing.Point(268, 198)
        Me.cmdSpec46.Name = "cmdSpec46"
        Me.cmdSpec46.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec46.TabIndex = 86
        Me.cmdSpec46.Text = "Pgm_46"
        Me.cmdSpec46.UseVisualStyleBackColor = False
        Me.cmdSpec46.Visible = False
        '
        'cmdSpec50
        '
        Me.cmdSpec50.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec50.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec50.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec50.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec50.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec50.Location = New System.Drawing.Point(350, 175)
        Me.cmdSpec50.Name = "cmdSpec50"
        Me.cmdSpec50.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec50.TabIndex = 87
        Me.cmdSpec50.Text = "Pgm_50"
        Me.cmdSpec50.UseVisualStyleBackColor = False
        Me.cmdSpec50.Visible = False
        '
        'cmdSpec45
        '
        Me.cmdSpec45.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec45.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec45.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec45.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec45.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec45.Location = New System.Drawing.Point(180, 198)
        Me.cmdSpec45.Name = "cmdSpec45"
        Me.cmdSpec45.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec45.TabIndex = 89
        Me.cmdSpec45.Text = "Pgm_45"
        Me.cmdSpec45.UseVisualStyleBackColor = False
        Me.cmdSpec45.Visible = False
        '
        'cmdSpec56
        '
        Me.cmdSpec56.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec56.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec56.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec56.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec56.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec56.Location = New System.Drawing.Point(428, 129)
        Me.cmdSpec56.Name = "cmdSpec56"
        Me.cmdSpec56.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec56.TabIndex = 90
        Me.cmdSpec56.Text = "Pgm_56"
        Me.cmdSpec56.UseVisualStyleBackColor = False
        Me.cmdSpec56.Visible = False
        '
        'cmdSpec55
        '
        Me.cmdSpec55.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec55.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec55.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec55.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec55.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec55.Location = New System.Drawing.Point(20, 129)
        Me.cmdSpec55.Name = "cmdSpec55"
        Me.cmdSpec55.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec55.TabIndex = 91
        Me.cmdSpec55.Text = "Pgm_55"
        Me.cmdSpec55.UseVisualStyleBackColor = False
        Me.cmdSpec55.Visible = False
        '
        'cmdSpec54
        '
        Me.cmdSpec54.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec54.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec54.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec54.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec54.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec54.Location = New System.Drawing.Point(428, 152)
        Me.cmdSpec54.Name = "cmdSpec54"
        Me.cmdSpec54.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec54.TabIndex = 92
        Me.cmdSpec54.Text = "Pgm_54"
        Me.cmdSpec54.UseVisualStyleBackColor = False
        Me.cmdSpec54.Visible = False
        '
        'cmdSpec53
        '
        Me.cmdSpec53.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec53.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec53.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec53.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec53.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec53.Location = New System.Drawing.Point(20, 152)
        Me.cmdSpec53.Name = "cmdSpec53"
        Me.cmdSpec53.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec53.TabIndex = 93
        Me.cmdSpec53.Text = "Pgm_53"
        Me.cmdSpec53.UseVisualStyleBackColor = False
        Me.cmdSpec53.Visible = False
        '
        'cmdSpec52
        '
        Me.cmdSpec52.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec52.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec52.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec52.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec52.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec52.Location = New System.Drawing.Point(268, 175)
        Me.cmdSpec52.Name = "cmdSpec52"
        Me.cmdSpec52.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec52.TabIndex = 94
        Me.cmdSpec52.Text = "Pgm_52"
        Me.cmdSpec52.UseVisualStyleBackColor = False
        Me.cmdSpec52.Visible = False
        '
        'cmdSpec51
        '
        Me.cmdSpec51.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec51.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec51.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec51.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec51.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec51.Location = New System.Drawing.Point(180, 175)
        Me.cmdSpec51.Name = "cmdSpec51"
        Me.cmdSpec51.Size = New System.Drawing.Size(76, 20)
        Me.cmdSpec51.TabIndex = 95
        Me.cmdSpec51.Text = "Pgm_51"
        Me.cmdSpec51.UseVisualStyleBackColor = False
        Me.cmdSpec51.Visible = False
        '
        'OfbStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Wheat
        Me.CancelButton = Me.cmdEnde
        Me.ClientSize = New System.Drawing.Size(524, 441)
        Me.Controls.Add(Me.cmdSpec51)
        Me.Controls.Add(Me.cmdSpec52)
        Me.Controls.Add(Me.cmdSpec53)
        Me.Controls.Add(Me.cmdSpec54)
        Me.Controls.Add(Me.cmdSpec55)
        Me.Controls.Add(Me.cmdSpec56)
        Me.Controls.Add(Me.cmdSpec45)
        Me.Controls.Add(Me.cmdSpec39)
        Me.Controls.Add(Me.cmdSpec41)
        Me.Controls.Add(Me.cmdSpec50)
        Me.Controls.Add(Me.cmdSpec44)
        Me.Controls.Add(Me.cmdSpec46)
        Me.Controls.Add(Me.cmdSpec40)
        Me.Controls.Add(Me.cmdSpec42)
        Me.Controls.Add(Me.cmdSpec49)
        Me.Controls.Add(Me.cmdSpec47)
        Me.Controls.Add(Me.cmdSpec43)
        Me.Controls.Add(Me.cmdSpec37)
        Me.Controls.Add(Me.cmdSpec31)
        Me.Controls.Add(Me.cmdSpec25)
        Me.Controls.Add(Me.cmdSpec48)
        Me.Controls.Add(Me.cmdSpec23)
        Me.Controls.Add(Me.cmdSpec38)
        Me.Controls.Add(Me.cmdSpec32)
        Me.Controls.Add(Me.cmdSpec17)
        Me.Controls.Add(Me.cmdSpec26)
        Me.Controls.Add(Me.cmdSpec24)
        Me.Controls.Add(Me.cmdSpec18)
        Me.Controls.Add(Me.cmdSpec34)
        Me.Controls.Add(Me.cmdSpec28)
        Me.Controls.Add(Me.cmdSpec11)
        Me.Controls.Add(Me.cmdSpec22)
        Me.Controls.Add(Me.cmdSpec16)
        Me.Controls.Add(Me.cmdSpec33)
        Me.Controls.Add(Me.cmdSpec27)
        Me.Controls.Add(Me.cmdSpec12)
        Me.Controls.Add(Me.cmdSpec36)
        Me.Controls.Add(Me.cmdSpec21)
        Me.Controls.Add(Me.cmdSpec30)
        Me.Controls.Add(Me.cmdSpec15)
        Me.Controls.Add(Me.cmdSpec20)
        Me.Controls.Add(Me.cmdSpec35)
        Me.Controls.Add(Me.cmdSpec10)
        Me.Controls.Add(Me.cmdSpec29)
        Me.Controls.Add(Me.cmdSpec14)
        Me.Controls.Add(Me.cmdSpec19)
        Me.Controls.Add(Me.cmdSpec9)
        Me.Controls.Add(Me.cmdSpec13)
        Me.Controls.Add(Me.cmdSpec8)
        Me.Controls.Add(Me.cmdSpec7)
        Me.Controls.Add(Me.cmdEn)
        Me.Controls.Add(Me.cmdDe)
        Me.Controls.Add(Me.cmdSpec6)
        Me.Controls.Add(Me.cmdSpec5)
        Me.Controls.Add(Me.cmdSpec4)
        Me.Controls.Add(Me.cmdSpec3)
        Me.Controls.Add(Me.cmdGedDup)
        Me.Controls.Add(Me.cmdSpec2)
        Me.Controls.Add(Me.cmdSpec1)
        Me.Controls.Add(Me.cmdGedRen)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.cmdHilfe)
        Me.Controls.Add(Me.cmdNewVers)
        Me.Controls.Add(Me.cmdGedVal)
        Me.Controls.Add(Me.cmdGedAna)
        Me.Controls.Add(Me.cmdInfo)
        Me.Controls.Add(Me.cmdUsb)
        Me.Controls.Add(Me.lblLng)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.cmdLang)
        Me.Controls.Add(Me.cmdLizenz)
        Me.Controls.Add(Me.cmdEnde)
        Me.Controls.Add(Me.cmdColFnt)
        Me.Controls.Add(Me.cmdGedCon)
        Me.Controls.Add(Me.cmdGedSrt)
        Me.Controls.Add(Me.cmdOfbMain)
        Me.Controls.Add(Me.cmdGedPro)
        Me.Controls.Add(Me.lblEn)
        Me.Controls.Add(Me.lblDe)
        Me.Controls.Add(Me.cmdGedRed)
        Me.Controls.Add(Me.cmdGedDef)
        Me.Controls.Add(Me.cmdGedList)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(540, 480)
        Me.Name = "OfbStart"
        Me.Text = "OFB"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
