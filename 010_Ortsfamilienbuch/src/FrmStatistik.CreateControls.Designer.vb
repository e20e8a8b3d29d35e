Partial Class FrmStatistik
    Inherits System.Windows.Forms.Form


    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tabStatAll = New System.Windows.Forms.TabControl()
        Me.tabStatDet = New System.Windows.Forms.TabPage()
        Me.grpStatDet = New System.Windows.Forms.GroupBox()
        Me.chkDmon = New System.Windows.Forms.CheckBox()
        Me.chkKiPaa = New System.Windows.Forms.CheckBox()
        Me.chkReliB = New System.Windows.Forms.CheckBox()
        Me.chkKiPer = New System.Windows.Forms.CheckBox()
        Me.chk1ChiM = New System.Windows.Forms.CheckBox()
        Me.chkMarTag = New System.Windows.Forms.CheckBox()
        Me.chkBirMon = New System.Windows.Forms.CheckBox()
        Me.cmdDetEinAus = New System.Windows.Forms.Button()
        Me.chkNnBint = New System.Windows.Forms.CheckBox()
        Me.chkMarMon = New System.Windows.Forms.CheckBox()
        Me.chkVnBint = New System.Windows.Forms.CheckBox()
        Me.chk1ChiB = New System.Windows.Forms.CheckBox()
        Me.chkNnB = New System.Windows.Forms.CheckBox()
        Me.chkTwinB = New System.Windows.Forms.CheckBox()
        Me.chkAltDifPart = New System.Windows.Forms.CheckBox()
        Me.chkMothD = New System.Windows.Forms.CheckBox()
        Me.chkInfaD = New System.Windows.Forms.CheckBox()
        Me.chkMultM = New System.Windows.Forms.CheckBox()
        Me.chkOrtBPart = New System.Windows.Forms.CheckBox()
        Me.chkBMD = New System.Windows.Forms.CheckBox()
        Me.chkEmig = New System.Windows.Forms.CheckBox()
        Me.chkOccu = New System.Windows.Forms.CheckBox()
        Me.chkAltM = New System.Windows.Forms.CheckBox()
        Me.chkAltPartM = New System.Windows.Forms.CheckBox()
        Me.chkDold = New System.Windows.Forms.CheckBox()
        Me.chkDcaus = New System.Windows.Forms.CheckBox()
        Me.chkAltD = New System.Windows.Forms.CheckBox()
        Me.chkChilD = New System.Windows.Forms.CheckBox()
        Me.chkVnB = New System.Windows.Forms.CheckBox()
        Me.chkAhnGen = New System.Windows.Forms.CheckBox()
        Me.chkKiBuLueck = New System.Windows.Forms.CheckBox()
        Me.chkVnC = New System.Windows.Forms.CheckBox()
        Me.tabStatBase = New System.Windows.Forms.TabPage()
        Me.grpStatBase = New System.Windows.Forms.GroupBox()
        Me.cmdBaseEinAus = New System.Windows.Forms.Button()
        Me.lblStatAnzHau = New System.Windows.Forms.Label()
        Me.lblStatAnzFiLa = New System.Windows.Forms.Label()
        Me.chkStatMarr = New System.Windows.Forms.CheckBox()
        Me.chkStatBirt = New System.Windows.Forms.CheckBox()
        Me.chkStatDeat = New System.Windows.Forms.CheckBox()
        Me.chkStatLebend = New System.Windows.Forms.CheckBox()
        Me.chkStatMale = New System.Windows.Forms.CheckBox()
        Me.chkStatPers = New System.Windows.Forms.CheckBox()
        Me.chkStatFemale = New System.Windows.Forms.CheckBox()
        Me.chkStatUnbek = New System.Windows.Forms.CheckBox()
        Me.chkStatEmig = New System.Windows.Forms.CheckBox()
        Me.chkStatFam = New System.Windows.Forms.CheckBox()
        Me.chkStatAeltD = New System.Windows.Forms.CheckBox()
        Me.chkStatVn = New System.Windows.Forms.CheckBox()
        Me.chkStatNn = New System.Windows.Forms.CheckBox()
        Me.chkStatCaus = New System.Windows.Forms.CheckBox()
        Me.chkStatJuePart = New System.Windows.Forms.CheckBox()
        Me.chkStatKiPers = New System.Windows.Forms.CheckBox()
        Me.chkStatDifM = New System.Windows.Forms.CheckBox()
        Me.chkStatKiPaar = New System.Windows.Forms.CheckBox()
        Me.tabDetStd = New System.Windows.Forms.TabPage()
        Me.tabStandard = New System.Windows.Forms.TabControl()
        Me.tabStd1 = New System.Windows.Forms.TabPage()
        Me.grpStatOut = New System.Windows.Forms.GroupBox()
        Me.chkAnzHaeuf = New System.Windows.Forms.CheckBox()
        Me.nudStatFont = New System.Windows.Forms.NumericUpDown()
        Me.lblStatFont2 = New System.Windows.Forms.Label()
        Me.lblStatFont1 = New System.Windows.Forms.Label()
        Me.chkSumZei = New System.Windows.Forms.CheckBox()
        Me.pnlLinCo = New System.Windows.Forms.Panel()
        Me.lblLinCo1 = New System.Windows.Forms.Label()
        Me.lblLinCo2 = New System.Windows.Forms.Label()
        Me.nudLinCo = New System.Windows.Forms.NumericUpDown()
        Me.chkLinCo = New System.Windows.Forms.CheckBox()
        Me.chkStatGesa = New System.Windows.Forms.CheckBox()
        Me.pnlStatFilesDelCsv = New System.Windows.Forms.Panel()
        Me.cmdStatFilesDelCsv = New System.Windows.Forms.Button()
        Me.lblStatFilesDelCsv = New System.Windows.Forms.Label()
        Me.pnlStatFilesDelHtm = New System.Windows.Forms.Panel()
        Me.cmdStatFilesDelHtm = New System.Windows.Forms.Button()
        Me.lblStatFilesDelHtm = New System.Windows.Forms.Label()
        Me.chkCsv = New System.Windows.Forms.CheckBox()
        Me.tabStd2 = New System.Windows.Forms.TabPage()
        Me.grpBaseStd = New System.Windows.Forms.GroupBox()
        Me.cmdBaseStd = New System.Windows.Forms.Button()
        Me.pnlBaseStdTop = New System.Windows.Forms.Panel()
        Me.lblBaseStdTop1 = New System.Windows.Forms.Label()
        Me.lblBaseStdTop2 = New System.Windows.Forms.Label()
        Me.nudBaseStdTop2 = New System.Windows.Forms.NumericUpDown()
        Me.pnlBaseStdYrs = New System.Windows.Forms.Panel()
        Me.lblBaseStdYrs1 = New System.Windows.Forms.Label()
        Me.lblBaseStdYrs2 = New System.Windows.Forms.Label()
        Me.nudBaseStdYrs = New System.Windows.Forms.NumericUpDown()
        Me.grpDetStd = New System.Windows.Forms.GroupBox()
        Me.chkDetStd0Int = New System.Windows.Forms.CheckBox()
        Me.cmdDetStd = New System.Windows.Forms.Button()
        Me.pnlDetStdTop = New System.Windows.Forms.Panel()
        Me.lblDetStdTop1 = New System.Windows.Forms.Label()
        Me.lblDetStdTop2 = New System.Windows.Forms.Label()
        Me.nudDetStdTop2 = New System.Windows.Forms.NumericUpDown()
        Me.pnlDetStdInt = New System.Windows.Forms.Panel()
        Me.lblDetStdInt1 = New System.Windows.Forms.Label()
        Me.lblDetStdInt2 = New System.Windows.Forms.Label()
        Me.nudDetStdInt = New System.Windows.Forms.NumericUpDown()
        Me.pnlDetStdVB = New System.Windows.Forms.Panel()
        Me.nudDetStdV = New System.Windows.Forms.NumericUpDown()
        Me.nudDetStdB = New System.Windows.Forms.NumericUpDown()
        Me.lblDetStdVB = New System.Windows.Forms.Label()
        Me.lblDetStdLess = New System.Windows.Forms.Label()
        Me.tabStd3 = New System.Windows.Forms.TabPage()
        Me.chkDelNn2C = New System.Windows.Forms.CheckBox()
        Me.chkDelVn2C = New System.Windows.Forms.CheckBox()
        Me.grpSkipNameText = New System.Windows.Forms.GroupBox()
        Me.lblSkipNameText1 = New System.Windows.Forms.Label()
        Me.txtSkipNameTextVN = New System.Windows.Forms.TextBox()
        Me.lblSkipNameText = New System.Windows.Forms.Label()
        Me.txtSkipNameTextNN = New System.Windows.Forms.TextBox()
        Me.grpOrtAuswaert = New System.Windows.Forms.GroupBox()
        Me.chkPlac1Komma = New System.Windows.Forms.CheckBox()
        Me.lblOrtAuswaert = New System.Windows.Forms.Label()
        Me.txtOrtHeim = New System.Windows.Forms.TextBox()
        Me.cmdDetStd2 = New System.Windows.Forms.Button()
        Me.tabDetKB = New System.Windows.Forms.TabPage()
        Me.grpKiBuLueck = New System.Windows.Forms.GroupBox()
        Me.grpKiBuLueckOrt = New System.Windows.Forms.GroupBox()
        Me.lblKiBuLueckOrt = New System.Windows.Forms.Label()
        Me.txtKiBuLueckOrt = New System.Windows.Forms.TextBox()
        Me.pnlKiBuLueck3 = New System.Windows.Forms.Panel()
        Me.lblKiBuLueck3 = New System.Windows.Forms.Label()
        Me.lblKiBuLueck31 = New System.Windows.Forms.Label()
        Me.nudKiBuLueck3 = New System.Windows.Forms.NumericUpDown()
        Me.cmdKBneu = New System.Windows.Forms.Button()
        Me.grpKiBuLueckEve = New System.Windows.Forms.GroupBox()
        Me.chkKiBuLueckBC = New System.Windows.Forms.CheckBox()
        Me.chkKiBuLueckDB = New System.Windows.Forms.CheckBox()
        Me.chkKiBuLueckKomb = New System.Windows.Forms.CheckBox()
        Me.chkKiBuLueckM = New System.Windows.Forms.CheckBox()
        Me.grpKiBuLueckRel = New System.Windows.Forms.GroupBox()
        Me.lblKiBuLueckRel = New System.Windows.Forms.Label()
        Me.txtKiBuLueckRel = New System.Windows.Forms.TextBox()
        Me.pnlKiBuLueck2 = New System.Windows.Forms.Panel()
        Me.lblKiBuLueck2 = New System.Windows.Forms.Label()
        Me.lblKiBuLueck21 = New System.Windows.Forms.Label()
        Me.nudKiBuLueck2 = New System.Windows.Forms.NumericUpDown()
        Me.pnlKiBuLueck1 = New System.Windows.Forms.Panel()
        Me.nudKiBuLueckV = New System.Windows.Forms.NumericUpDown()
        Me.nudKiBuLueckB = New System.Windows.Forms.NumericUpDown()
        Me.lblKiBuLueck1 = New System.Windows.Forms.Label()
        Me.tabDetB = New System.Windows.Forms.TabPage()
        Me.tabStB = New System.Windows.Forms.TabControl()
        Me.tabBirt1 = New System.Windows.Forms.TabPage()
        Me.grpBirMon = New System.Windows.Forms.GroupBox()
        Me.lblBirMonS = New System.Windows.Forms.Label()
        Me.chkBirMonH = New System.Windows.Forms.CheckBox()
        Me.lblBirMonC = New System.Windows.Forms.Label()
        Me.cmdBirMon = New System.Windows.Forms.Button()
        Me.pnlBirMon2 = New System.Windows.Forms.Panel()
        Me.lblBirMon2 = New System.Windows.Forms.Label()
        Me.lblBirMon21 = New System.Windows.Forms.Label()
        Me.nudBirMon2 = New System.Windows.Forms.NumericUpDown()
        Me.grpKiPerB = New System.Windows.Forms.GroupBox()
        Me.lblKiPerBs = New System.Windows.Forms.Label()
        Me.lblKiPerBc = New System.Windows.Forms.Label()
        Me.pnlKiPerB3 = New System.Windows.Forms.Panel()
        Me.lblKiPerB3 = New System.Windows.Forms.Label()
        Me.nudKiPerB3 = New System.Windows.Forms.NumericUpDown()
        Me.chkKiPerBH = New System.Windows.Forms.CheckBox()
        Me.cmdKiPerB = New System.Windows.Forms.Button()
        Me.pnlKiPerB2 = New System.Windows.Forms.Panel()
        Me.lblKiPerB2 = New System.Windows.Forms.Label()
        Me.lblKiPerB21 = New System.Windows.Forms.Label()
        Me.nudKiPerB2 = New System.Windows.Forms.NumericUpDown()
        Me.grp1ChiB = New System.Windows.Forms.GroupBox()
        Me.lbl1ChiS = New System.Windows.Forms.Label()
        Me.chk1ChiBH = New System.Windows.Forms.CheckBox()
        Me.pnl1ChiB2 = New System.Windows.Forms.Panel()
        Me.lbl1ChiB2 = New System.Windows.Forms.Label()
        Me.lbl1ChiB11 = New System.Windows.Forms.Label()
        Me.nud1ChiB2 = New System.Windows.Forms.NumericUpDown()
        Me.lbl1ChiBc = New System.Windows.Forms.Label()
        Me.cmd1ChiB = New System.Windows.Forms.Button()
        Me.pnl1ChiB1 = New System.Windows.Forms.Panel()
        Me.nud1ChiBV = New System.Windows.Forms.NumericUpDown()
        Me.nud1ChiBB = New System.Windows.Forms.NumericUpDown()
        Me.lbl1ChiB1 = New System.Windows.Forms.Label()
        Me.grpTwinB = New System.Windows.Forms.GroupBox()
        Me.chkTwinBH = New System.Windows.Forms.CheckBox()
        Me.cmdTwinB = New System.Windows.Forms.Button()
        Me.chkTwinBDdat = New System.Windows.Forms.CheckBox()
        Me.chkTwinBdat = New System.Windows.Forms.CheckBox()
        Me.tabBirt2 = New System.Windows.Forms.TabPage()
        Me.grpVnC = New System.Windows.Forms.GroupBox()
        Me.chkVnCH = New System.Windows.Forms.CheckBox()
        Me.lblVnCc = New System.Windows.Forms.Label()
        Me.cmdVnC = New System.Windows.Forms.Button()
        Me.pnlVnC2 = New System.Windows.Forms.Panel()
        Me.lblVnC2 = New System.Windows.Forms.Label()
        Me.lblVnC21 = New System.Windows.Forms.Label()
        Me.nudVnC2 = New System.Windows.Forms.NumericUpDown()
        Me.grpVnBint = New System.Windows.Forms.GroupBox()
        Me.lblVnBintC = New System.Windows.Forms.Label()
        Me.chkVnBintH = New System.Windows.Forms.CheckBox()
        Me.pnlVnBint3 = New System.Windows.Forms.Panel()
        Me.lblVnBint3 = New System.Windows.Forms.Label()
        Me.lblVnBint31 = New System.Windows.Forms.Label()
        Me.nudVnBint3 = New System.Windows.Forms.NumericUpDown()
        Me.cmdVnBint = New System.Windows.Forms.Button()
        Me.pnlVnBint2 = New System.Windows.Forms.Panel()
        Me.lblVnBint2 = New System.Windows.Forms.Label()
        Me.lblVnBint21 = New System.Windows.Forms.Label()
        Me.nudVnBint2 = New System.Windows.Forms.NumericUpDown()
        Me.grpVnB = New System.Windows.Forms.GroupBox()
        Me.chkVnBH = New System.Windows.Forms.CheckBox()
        Me.cmdVnB = New System.Windows.Forms.Button()
        Me.pnlVnB3 = New System.Windows.Forms.Panel()
        Me.lblVnB3 = New System.Windows.Forms.Label()
        Me.lblVnB31 = New System.Windows.Forms.Label()
        Me.nudVnB3 = New System.Windows.Forms.NumericUpDown()
        Me.pnlVnB2 = New System.Windows.Forms.Panel()
        Me.lblVnB2 = New System.Windows.Forms.Label()
        Me.lblVnB21 = New System.Windows.Forms.Label()
        Me.nudVnB2 = New System.Windows.Forms.NumericUpDown()
        Me.tabBirt3 = New System.Windows.Forms.TabPage()
        Me.grpReliB = New System.Windows.Forms.GroupBox()
        Me.lblReliBC = New System.Windows.Forms.Label()
        Me.chkReliBH = New System.Windows.Forms.CheckBox()
        Me.pnlReliB3 = New System.Windows.Forms.Panel()
        Me.lblReliB3 = New System.Windows.Forms.Label()
        Me.lblReliB31 = New System.Windows.Forms.Label()
        Me.nudReliB3 = New System.Windows.Forms.NumericUpDown()
        Me.cmdReliB = New System.Windows.Forms.Button()
        Me.pnlReliB2 = New System.Windows.Forms.Panel()
        Me.lblReliB2 = New System.Windows.Forms.Label()
        Me.lblReliB21 = New System.Windows.Forms.Label()
        Me.nudReliB2 = New System.Windows.Forms.NumericUpDown()
        Me.grpNnBint = New System.Windows.Forms.GroupBox()
        Me.lblNnBintC = New System.Windows.Forms.Label()
        Me.chkNnBintH = New System.Windows.Forms.CheckBox()
        Me.pnlNnBint3 = New System.Windows.Forms.Panel()
        Me.lblNnBint3 = New System.Windows.Forms.Label()
        Me.lblNnBint31 = New System.Windows.Forms.Label()
        Me.nudNnBint3 = New System.Windows.Forms.NumericUpDown()
        Me.cmdNnBint = New System.Windows.Forms.Button()
        Me.pnlNnBint2 = New System.Windows.Forms.Panel()
        Me.lblNnBint2 = New System.Windows.Forms.Label()
        Me.lblNnBint21 = New System.Windows.Forms.Label()
        Me.nudNnBint2 = New System.Windows.Forms.NumericUpDown()
        Me.grpNnB = New System.Windows.Forms.GroupBox()
        Me.chkNnBH = New System.Windows.Forms.CheckBox()
        Me.cmdNnB = New System.Windows.Forms.Button()
        Me.pnlNnB3 = New System.Windows.Forms.Panel()
        Me.lblNnB3 = New System.Windows.Forms.Label()
        Me.lblNnB31 = New System.Windows.Forms.Label()
        Me.nudNnB3 = New System.Windows.Forms.NumericUpDown()
        Me.pnlNnB2 = New System.Windows.Forms.Panel()
        Me.lblNnB2 = New System.Windows.Forms.Label()
        Me.lblNnB21 = New System.Windows.Forms.Label()
        Me.nudNnB2 = New System.Windows.Forms.NumericUpDown()
        Me.tabDetM = New System.Windows.Forms.TabPage()
        Me.tabStM = New System.Windows.Forms.TabControl()
        Me.tabMarr1 = New System.Windows.Forms.TabPage()
        Me.grpAltM = New System.Windows.Forms.GroupBox()
        Me.chkAltMH = New System.Windows.Forms.CheckBox()
        Me.lblAltMc = New System.Windows.Forms.Label()
        Me.pnlAltM2 = New System.Windows.Forms.Panel()
        Me.lblAltM2 = New System.Windows.Forms.Label()
        Me.lblAltM21 = New System.Windows.Forms.Label()
        Me.nudAltM2 = New System.Windows.Forms.NumericUpDown()
        Me.pnlAltM3 = New System.Windows.Forms.Panel()
        Me.lblAltM3 = New System.Windows.Forms.Label()
        Me.lblAltM31 = New System.Windows.Forms.Label()
        Me.nudAltM3 = New System.Windows.Forms.NumericUpDown()
        Me.cmdAltM = New System.Windows.Forms.Button()
        Me.pnlAltM1 = New System.Windows.Forms.Panel()
        Me.nudAltMV = New System.Windows.Forms.NumericUpDown()
        Me.nudAltMB = New System.Windows.Forms.NumericUpDown()
        Me.lblAltM1 = New System.Windows.Forms.Label()
        Me.grpAltPartM = New System.Windows.Forms.GroupBox()
        Me.chkAltPartMH = New System.Windows.Forms.CheckBox()
        Me.lblAltPartMc = New System.Windows.Forms.Label()
        Me.cmdAltPartM = New System.Windows.Forms.Button()
        Me.grpAltPartM2 = New System.Windows.Forms.Panel()
        Me.lblAltPartM2 = New System.Windows.Forms.Label()
        Me.lblAltPartM21 = New System.Windows.Forms.Label()
        Me.nudAltPartM2 = New System.Windows.Forms.NumericUpDown()
        Me.chkAltPartMausw = New System.Windows.Forms.CheckBox()
        Me.grpKiPaaM = New System.Windows.Forms.GroupBox()
        Me.lblKiPaaMs = New System.Windows.Forms.Label()
        Me.lblKiPaaMc = New System.Windows.Forms.Label()
        Me.pnlKiPaaM3 = New System.Windows.Forms.Panel()
        Me.lblKiPaaM3 = New System.Windows.Forms.Label()
        Me.nudKiPaaM3 = New System.Windows.Forms.NumericUpDown()
        Me.chkKiPaaMH = New System.Windows.Forms.CheckBox()
        Me.cmdKiPaaM = New System.Windows.Forms.Button()
        Me.pnlKiPaaM2 = New System.Windows.Forms.Panel()
        Me.lblKiPaaM2 = New System.Windows.Forms.Label()
        Me.lblKiPaaM21 = New System.Windows.Forms.Label()
        Me.nudKiPaaM2 = New System.Windows.Forms.NumericUpDown()
        Me.tabMarr2 = New System.Windows.Forms.TabPage()
        Me.grpMarTag = New System.Windows.Forms.GroupBox()
        Me.lblMarTagS = New System.Windows.Forms.Label()
        Me.chkMarTagH = New System.Windows.Forms.CheckBox()
        Me.lblMarTagC = New System.Windows.Forms.Label()
        Me.cmdMarTag = New System.Windows.Forms.Button()
        Me.pnlMarTag2 = New System.Windows.Forms.Panel()
        Me.lblMarTag2 = New System.Windows.Forms.Label()
        Me.lblMarTag21 = New System.Windows.Forms.Label()
        Me.nudMarTag2 = New System.Windows.Forms.NumericUpDown()
        Me.grpMarMon = New System.Windows.Forms.GroupBox()
        Me.lblMarMon2s = New System.Windows.Forms.Label()
        Me.chkMarMonH = New System.Windows.Forms.CheckBox()
        Me.lblMarMon2c = New System.Windows.Forms.Label()
        Me.cmdMarMon = New System.Windows.Forms.Button()
        Me.pnlMarMon2 = New System.Windows.Forms.Panel()
        Me.lblMarMon2 = New System.Windows.Forms.Label()
        Me.lblMarMon21 = New System.Windows.Forms.Label()
        Me.nudMarMon2 = New System.Windows.Forms.NumericUpDown()
        Me.grpMultM = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkMultMH = New System.Windows.Forms.CheckBox()
        Me.lblMultMc = New System.Windows.Forms.Label()
        Me.cmdMultM = New System.Windows.Forms.Button()
        Me.pnlMultM2 = New System.Windows.Forms.Panel()
        Me.lblMultM2 = New System.Windows.Forms.Label()
        Me.lblMultM21 = New System.Windows.Forms.Label()
        Me.nudMultM2 = New System.Windows.Forms.NumericUpDown()
        Me.grpOrtBPart = New System.Windows.Forms.GroupBox()
        Me.lblOrtBPartC = New System.Windows.Forms.Label()
        Me.pnlOrtBPart3 = New System.Windows.Forms.Panel()
        Me.lblOrtBPart3 = New System.Windows.Forms.Label()
        Me.lblOrtBPart31 = New System.Windows.Forms.Label()
        Me.nudOrtBPart3 = New System.Windows.Forms.NumericUpDown()
        Me.chkOrtBPartH = New System.Windows.Forms.CheckBox()
        Me.chkOrtBPart1H = New System.Windows.Forms.CheckBox()
        Me.cmdOrtBPart = New System.Windows.Forms.Button()
        Me.pnlOrtBPart2 = New System.Windows.Forms.Panel()
        Me.lblOrtBPart2 = New System.Windows.Forms.Label()
        Me.lblOrtBPart21 = New System.Windows.Forms.Label()
        Me.nudOrtBPart2 = New System.Windows.Forms.NumericUpDown()
        Me.tabMarr3 = New System.Windows.Forms.TabPage()
        Me.grp1ChiM = New System.Windows.Forms.GroupBox()
        Me.chk1ChiMH = New System.Windows.Forms.CheckBox()
        Me.pnl1ChiM4 = New System.Windows.Forms.Panel()
        Me.lbl1ChiM4 = New System.Windows.Forms.Label()
        Me.lbl1ChiM41 = New System.Windows.Forms.Label()
        Me.nud1ChiM4 = New System.Windows.Forms.NumericUpDown()
        Me.lbl1ChiMc = New System.Windows.Forms.Label()
        Me.cmd1ChiM = New System.Windows.Forms.Button()
        Me.pnl1ChiM3 = New System.Windows.Forms.Panel()
        Me.lbl1ChiM3 = New System.Windows.Forms.Label()
        Me.lbl1ChiM31 = New System.Windows.Forms.Label()
        Me.nud1ChiM3 = New System.Windows.Forms.NumericUpDown()
        Me.pnl1ChiM2 = New System.Windows.Forms.Panel()
        Me.lbl1ChiM2 = New System.Windows.Forms.Label()
        Me.lbl1ChiM21 = New System.Windows.Forms.Label()
        Me.nud1ChiM2 = New System.Windows.Forms.NumericUpDown()
        Me.grpAltDifPart = New System.Windows.Forms.GroupBox()
        Me.chkAltDifPartH = New System.Windows.Forms.CheckBox()
        Me.pnlAltDifPart4 = New System.Windows.Forms.Panel()
        Me.lblAltDifPart4 = New System.Windows.Forms.Label()
        Me.lblAltDifPart41 = New System.Windows.Forms.Label()
        Me.nudAltDifPart4 = New System.Windows.Forms.NumericUpDown()
        Me.lblAltDifPartc = New System.Windows.Forms.Label()
        Me.cmdAltDifPart = New System.Windows.Forms.Button()
        Me.pnlAltDifPart3 = New System.Windows.Forms.Panel()
        Me.lblAltDifPart3 = New System.Windows.Forms.Label()
        Me.lblAltDifPart31 = New System.Windows.Forms.Label()
        Me.nudAltDifPart3 = New System.Windows.Forms.NumericUpDown()
        Me.pnlAltDifPart2 = New System.Windows.Forms.Panel()
        Me.lblAltDifPart2 = New System.Windows.Forms.Label()
        Me.lblAltDifPart21 = New System.Windows.Forms.Label()
        Me.nudAltDifPart2 = New System.Windows.Forms.NumericUpDown()
        Me.tabDetD = New System.Windows.Forms.TabPage()
        Me.tabStD = New System.Windows.Forms.TabControl()
        Me.tabDeat1 = New System.Windows.Forms.TabPage()
        Me.grpDmon = New System.Windows.Forms.GroupBox()
        Me.lblDmonS = New System.Windows.Forms.Label()
        Me.chkDmonH = New System.Windows.Forms.CheckBox()
        Me.lblDmon = New System.Windows.Forms.Label()
        Me.cmdDmon = New System.Windows.Forms.Button()
        Me.pnlDmon3 = New System.Windows.Forms.Panel()
        Me.lblDmon3 = New System.Windows.Forms.Label()
        Me.lblDmon31 = New System.Windows.Forms.Label()
        Me.nudDmon = New System.Windows.Forms.NumericUpDown()
        Me.grpDold = New System.Windows.Forms.GroupBox()
        Me.chkDoldH = New System.Windows.Forms.CheckBox()
        Me.cmdDold = New System.Windows.Forms.Button()
        Me.chkDoldDat = New System.Windows.Forms.CheckBox()
        Me.pnlDold3 = New System.Windows.Forms.Panel()
        Me.lblDold3 = New System.Windows.Forms.Label()
        Me.lblDold31 = New System.Windows.Forms.Label()
        Me.nudDold3 = New System.Windows.Forms.NumericUpDown()
        Me.grpDcaus = New System.Windows.Forms.GroupBox()
        Me.chkDcausH = New System.Windows.Forms.CheckBox()
        Me.cmdDcaus = New System.Windows.Forms.Button()
        Me.pnlDcaus3 = New System.Windows.Forms.Panel()
        Me.lblDcaus3 = New System.Windows.Forms.Label()
        Me.lblDcaus31 = New System.Windows.Forms.Label()
        Me.nudDcaus3 = New System.Windows.Forms.NumericUpDown()
        Me.tabDeat2 = New System.Windows.Forms.TabPage()
        Me.grpMothD = New System.Windows.Forms.GroupBox()
        Me.chkMothDH = New System.Windows.Forms.CheckBox()
        Me.pnlMothD4 = New System.Windows.Forms.Panel()
        Me.lblMothD4 = New System.Windows.Forms.Label()
        Me.lblMothD41 = New System.Windows.Forms.Label()
        Me.nudMothD4 = New System.Windows.Forms.NumericUpDown()
        Me.lblMothDc = New System.Windows.Forms.Label()
        Me.cmdMothD = New System.Windows.Forms.Button()
        Me.pnlMothD3 = New System.Windows.Forms.Panel()
        Me.lblMothD3 = New System.Windows.Forms.Label()
        Me.lblMothD31 = New System.Windows.Forms.Label()
        Me.nudMothD3 = New System.Windows.Forms.NumericUpDown()
        Me.pnlMothD2 = New System.Windows.Forms.Panel()
        Me.lblMothD2 = New System.Windows.Forms.Label()
        Me.lblMothD21 = New System.Windows.Forms.Label()
        Me.nudMothD2 = New System.Windows.Forms.NumericUpDown()
        Me.grpInfaD = New System.Windows.Forms.GroupBox()
        Me.chkInfaDH = New System.Windows.Forms.CheckBox()
        Me.pnlInfaD4 = New System.Windows.Forms.Panel()
        Me.lblInfaD4 = New System.Windows.Forms.Label()
        Me.lblInfaD41 = New System.Windows.Forms.Label()
        Me.nudInfaD4 = New System.Windows.Forms.NumericUpDown()
        Me.lblInfaDc = New System.Windows.Forms.Label()
        Me.cmdInfaD = New System.Windows.Forms.Button()
        Me.pnlInfaD3 = New System.Windows.Forms.Panel()
        Me.lblInfaD3 = New System.Windows.Forms.Label()
        Me.lblInfaD31 = New System.Windows.Forms.Label()
        Me.nudInfaD3 = New System.Windows.Forms.NumericUpDown()
        Me.pnlInfaD2 = New System.Windows.Forms.Panel()
        Me.lblInfaD2 = New System.Windows.Forms.Label()
        Me.lblInfaD21 = New System.Windows.Forms.Label()
        Me.nudInfaD2 = New System.Windows.Forms.NumericUpDown()
        Me.tabDeat3 = New System.Windows.Forms.TabPage()
        Me.grpAltD = New System.Windows.Forms.GroupBox()
        Me.chkAltDH = New System.Windows.Forms.CheckBox()
        Me.pnlAltD4 = New System.Windows.Forms.Panel()
        Me.lblAltD4 = New System.Windows.Forms.Label()
        Me.lblAltD41 = New System.Windows.Forms.Label()
        Me.nudAltD4 = New System.Windows.Forms.NumericUpDown()
        Me.lblAltDc = New System.Windows.Forms.Label()
        Me.cmdAltD = New System.Windows.Forms.Button()
        Me.pnlAltD3 = New System.Windows.Forms.Panel()
        Me.lblAltD3 = New System.Windows.Forms.Label()
        Me.lblAltD31 = New System.Windows.Forms.Label()
        Me.nudAltD3 = New System.Windows.Forms.NumericUpDown()
        Me.pnlAltD2 = New System.Windows.Forms.Panel()
        Me.lblAltD2 = New System.Windows.Forms.Label()
        Me.lblAltD21 = New System.Windows.Forms.Label()
        Me.nudAltD2 = New System.Windows.Forms.NumericUpDown()
        Me.grpChilD = New System.Windows.Forms.GroupBox()
        Me.chkChilDH = New System.Windows.Forms.CheckBox()
        Me.pnlChilD4 = New System.Windows.Forms.Panel()
        Me.lblChilD4 = New System.Windows.Forms.Label()
        Me.lblChilD41 = New System.Windows.Forms.Label()
        Me.nudChilD4 = New System.Windows.Forms.NumericUpDown()
        Me.lblChilDc = New System.Windows.Forms.Label()
        Me.cmdChildD = New System.Windows.Forms.Button()
        Me.pnlChilD3 = New System.Windows.Forms.Panel()
        Me.lblChilD3 = New System.Windows.Forms.Label()
        Me.lblChilD31 = New System.Windows.Forms.Label()
        Me.nudChilD3 = New System.Windows.Forms.NumericUpDown()
        Me.pnlChilD2 = New System.Windows.Forms.Panel()
        Me.lblChilD2 = New System.Windows.Forms.Label()
        Me.lblChilD21 = New System.Windows.Forms.Label()
        Me.nudChilD2 = New System.Windows.Forms.NumericUpDown()
        Me.tabDetOth = New System.Windows.Forms.TabPage()
        Me.tabStOthr = New System.Windows.Forms.TabControl()
        Me.tabOthr1 = New System.Windows.Forms.TabPage()
        Me.grpBMD = New System.Windows.Forms.GroupBox()
        Me.lblBmdOs = New System.Windows.Forms.Label()
        Me.pnlBMDunehe = New System.Windows.Forms.Panel()
        Me.chkBMDuneheBvM = New System.Windows.Forms.CheckBox()
        Me.chkBMDuneheE = New System.Windows.Forms.CheckBox()
        Me.chkBMDuneheM = New System.Windows.Forms.CheckBox()
        Me.chkBMDH = New System.Windows.Forms.CheckBox()
        Me.lblBmdOc = New System.Windows.Forms.Label()
        Me.cmdBMD = New System.Windows.Forms.Button()
        Me.chkBMDunehe = New System.Windows.Forms.CheckBox()
        Me.pnlBMD2 = New System.Windows.Forms.Panel()
        Me.lblBMD2 = New System.Windows.Forms.Label()
        Me.lblBMD21 = New System.Windows.Forms.Label()
        Me.nudBMD2 = New System.Windows.Forms.NumericUpDown()
        Me.grpEmig = New System.Windows.Forms.GroupBox()
        Me.chkEmigH = New System.Windows.Forms.CheckBox()
        Me.cmdEmig = New System.Windows.Forms.Button()
        Me.pnlEmig3 = New System.Windows.Forms.Panel()
        Me.lblEmig3 = New System.Windows.Forms.Label()
        Me.lblEmig31 = New System.Windows.Forms.Label()
        Me.nudEmig3 = New System.Windows.Forms.NumericUpDown()
        Me.pnlEmig2 = New System.Windows.Forms.Panel()
        Me.lblEmig2 = New System.Windows.Forms.Label()
        Me.lblEmig21 = New System.Windows.Forms.Label()
        Me.nudEmig2 = New System.Windows.Forms.NumericUpDown()
        Me.grpOccu = New System.Windows.Forms.GroupBox()
        Me.chkOccuH = New System.Windows.Forms.CheckBox()
        Me.cmdOccu = New System.Windows.Forms.Button()
        Me.pnlOccu3 = New System.Windows.Forms.Panel()
        Me.lblOccu3 = New System.Windows.Forms.Label()
        Me.lblOccu31 = New System.Windows.Forms.Label()
        Me.nudOccu3 = New System.Windows.Forms.NumericUpDown()
        Me.pnlOccu2 = New System.Windows.Forms.Panel()
        Me.lblOccu2 = New System.Windows.Forms.Label()
        Me.lblOccu21 = New System.Windows.Forms.Label()
        Me.nudOccu2 = New System.Windows.Forms.NumericUpDown()
        Me.tabOthr2 = New System.Windows.Forms.TabPage()
        Me.grpAhnGen = New System.Windows.Forms.GroupBox()
        Me.cmdAhnGen = New System.Windows.Forms.Button()
        Me.pnlAhnGen3 = New System.Windows.Forms.Panel()
        Me.lblAhnGen3 = New System.Windows.Forms.Label()
        Me.lblAhnGen31 = New System.Windows.Forms.Label()
        Me.nudAhnGen3 = New System.Windows.Forms.NumericUpDown()
        Me.pnlAhnGen2 = New System.Windows.Forms.Panel()
        Me.lblAhnGen2 = New System.Windows.Forms.Label()
        Me.lblAhnGen21 = New System.Windows.Forms.Label()
        Me.nudAhnGen2 = New System.Windows.Forms.NumericUpDown()
        Me.tabStatExpl = New System.Windows.Forms.TabPage()
        Me.tabStatStdExpl = New System.Windows.Forms.TabControl()
        Me.tabStatExpl1 = New System.Windows.Forms.TabPage()
        Me.lblStatExpDet1 = New System.Windows.Forms.Label()
        Me.lblStatExpBase1 = New System.Windows.Forms.Label()
        Me.lblStatExpl0 = New System.Windows.Forms.Label()
        Me.tabStatExpl2 = New System.Windows.Forms.TabPage()
        Me.lblStatExpl2 = New System.Windows.Forms.Label()
        Me.lblStatExpl1 = New System.Windows.Forms.Label()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMarr4 = New System.Windows.Forms.TabPage()
        Me.chkOrtBPartPlac = New System.Windows.Forms.CheckBox()
        Me.tabStatAll.SuspendLayout()
        Me.tabStatDet.SuspendLayout()
        Me.grpStatDet.SuspendLayout()
        Me.tabStatBase.SuspendLayout()
        Me.grpStatBase.SuspendLayout()
        Me.tabDetStd.SuspendLayout()
        Me.tabStandard.SuspendLayout()
        Me.tabStd1.SuspendLayout()
        Me.grpStatOut.SuspendLayout()
        CType(Me.nudStatFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLinCo.SuspendLayout()
        CType(Me.nudLinCo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStatFilesDelCsv.SuspendLayout()
        Me.pnlStatFilesDelHtm.SuspendLayout()
        Me.tabStd2.SuspendLayout()
        Me.grpBaseStd.SuspendLayout()
        Me.pnlBaseStdTop.SuspendLayout()
        CType(Me.nudBaseStdTop2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBaseStdYrs.SuspendLayout()
        CType(Me.nudBaseStdYrs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetStd.SuspendLayout()
        Me.pnlDetStdTop.SuspendLayout()
        CType(Me.nudDetStdTop2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetStdInt.SuspendLayout()
        CType(Me.nudDetStdInt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetStdVB.SuspendLayout()
        CType(Me.nudDetStdV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDetStdB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStd3.SuspendLayout()
        Me.grpSkipNameText.SuspendLayout()
        Me.grpOrtAuswaert.SuspendLayout()
        Me.tabDetKB.SuspendLayout()
        Me.grpKiBuLueck.SuspendLayout()
        Me.grpKiBuLueckOrt.SuspendLayout()
        Me.pnlKiBuLueck3.SuspendLayout()
        CType(Me.nudKiBuLueck3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpKiBuLueckEve.SuspendLayout()
        Me.grpKiBuLueckRel.SuspendLayout()
        Me.pnlKiBuLueck2.SuspendLayout()
        CType(Me.nudKiBuLueck2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKiBuLueck1.SuspendLayout()
        CType(Me.nudKiBuLueckV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudKiBuLueckB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetB.SuspendLayout()
        Me.tabStB.SuspendLayout()
        Me.tabBirt1.SuspendLayout()
        Me.grpBirMon.SuspendLayout()
        Me.pnlBirMon2.SuspendLayout()
        CType(Me.nudBirMon2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpKiPerB.SuspendLayout()
        Me.pnlKiPerB3.SuspendLayout()
        CType(Me.nudKiPerB3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKiPerB2.SuspendLayout()
        CType(Me.nudKiPerB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp1ChiB.SuspendLayout()
        Me.pnl1ChiB2.SuspendLayout()
        CType(Me.nud1ChiB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl1ChiB1.SuspendLayout()
        CType(Me.nud1ChiBV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud1ChiBB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTwinB.SuspendLayout()
        Me.tabBirt2.SuspendLayout()
        Me.grpVnC.SuspendLayout()
        Me.pnlVnC2.SuspendLayout()
        CType(Me.nudVnC2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVnBint.SuspendLayout()
        Me.pnlVnBint3.SuspendLayout()
        CType(Me.nudVnBint3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVnBint2.SuspendLayout()
        CType(Me.nudVnBint2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVnB.SuspendLayout()
        Me.pnlVnB3.SuspendLayout()
        CType(Me.nudVnB3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVnB2.SuspendLayout()
        CType(Me.nudVnB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBirt3.SuspendLayout()
        Me.grpReliB.SuspendLayout()
        Me.pnlReliB3.SuspendLayout()
        CType(Me.nudReliB3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReliB2.SuspendLayout()
        CType(Me.nudReliB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNnBint.SuspendLayout()
        Me.pnlNnBint3.SuspendLayout()
        CType(Me.nudNnBint3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNnBint2.SuspendLayout()
        CType(Me.nudNnBint2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNnB.SuspendLayout()
        Me.pnlNnB3.SuspendLayout()
        CType(Me.nudNnB3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNnB2.SuspendLayout()
        CType(Me.nudNnB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetM.SuspendLayout()
        Me.tabStM.SuspendLayout()
        Me.tabMarr1.SuspendLayout()
        Me.grpAltM.SuspendLayout()
        Me.pnlAltM2.SuspendLayout()
        CType(Me.nudAltM2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAltM3.SuspendLayout()
        CType(Me.nudAltM3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAltM1.SuspendLayout()
        CType(Me.nudAltMV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAltMB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAltPartM.SuspendLayout()
        Me.grpAltPartM2.SuspendLayout()
        CType(Me.nudAltPartM2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpKiPaaM.SuspendLayout()
        Me.pnlKiPaaM3.SuspendLayout()
        CType(Me.nudKiPaaM3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKiPaaM2.SuspendLayout()
        CType(Me.nudKiPaaM2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMarr2.SuspendLayout()
        Me.grpMarTag.SuspendLayout()
        Me.pnlMarTag2.SuspendLayout()
        CType(Me.nudMarTag2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMarMon.SuspendLayout()
        Me.pnlMarMon2.SuspendLayout()
        CType(Me.nudMarMon2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMultM.SuspendLayout()
        Me.pnlMultM2.SuspendLayout()
        CType(Me.nudMultM2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOrtBPart.SuspendLayout()
        Me.pnlOrtBPart3.SuspendLayout()
        CType(Me.nudOrtBPart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOrtBPart2.SuspendLayout()
        CType(Me.nudOrtBPart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMarr3.SuspendLayout()
        Me.grp1ChiM.SuspendLayout()
        Me.pnl1ChiM4.SuspendLayout()
        CType(Me.nud1ChiM4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl1ChiM3.SuspendLayout()
        CType(Me.nud1ChiM3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl1ChiM2.SuspendLayout()
        CType(Me.nud1ChiM2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAltDifPart.SuspendLayout()
        Me.pnlAltDifPart4.SuspendLayout()
        CType(Me.nudAltDifPart4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAltDifPart3.SuspendLayout()
        CType(Me.nudAltDifPart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAltDifPart2.SuspendLayout()
        CType(Me.nudAltDifPart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetD.SuspendLayout()
        Me.tabStD.SuspendLayout()
        Me.tabDeat1.SuspendLayout()
        Me.grpDmon.SuspendLayout()
        Me.pnlDmon3.SuspendLayout()
        CType(Me.nudDmon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDold.SuspendLayout()
        Me.pnlDold3.SuspendLayout()
        CType(Me.nudDold3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDcaus.SuspendLayout()
        Me.pnlDcaus3.SuspendLayout()
        CType(Me.nudDcaus3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDeat2.SuspendLayout()
        Me.grpMothD.SuspendLayout()
        Me.pnlMothD4.SuspendLayout()
        CType(Me.nudMothD4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMothD3.SuspendLayout()
        CType(Me.nudMothD3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMothD2.SuspendLayout()
        CType(Me.nudMothD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInfaD.SuspendLayout()
        Me.pnlInfaD4.SuspendLayout()
        CType(Me.nudInfaD4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInfaD3.SuspendLayout()
        CType(Me.nudInfaD3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInfaD2.SuspendLayout()
        CType(Me.nudInfaD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDeat3.SuspendLayout()
        Me.grpAltD.SuspendLayout()
        Me.pnlAltD4.SuspendLayout()
        CType(Me.nudAltD4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAltD3.SuspendLayout()
        CType(Me.nudAltD3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAltD2.SuspendLayout()
        CType(Me.nudAltD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpChilD.SuspendLayout()
        Me.pnlChilD4.SuspendLayout()
        CType(Me.nudChilD4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlChilD3.SuspendLayout()
        CType(Me.nudChilD3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlChilD2.SuspendLayout()
        CType(Me.nudChilD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetOth.SuspendLayout()
        Me.tabStOthr.SuspendLayout()
        Me.tabOthr1.SuspendLayout()
        Me.grpBMD.SuspendLayout()
        Me.pnlBMDunehe.SuspendLayout()
        Me.pnlBMD2.SuspendLayout()
        CType(Me.nudBMD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEmig.SuspendLayout()
        Me.pnlEmig3.SuspendLayout()
        CType(Me.nudEmig3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEmig2.SuspendLayout()
        CType(Me.nudEmig2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOccu.SuspendLayout()
        Me.pnlOccu3.SuspendLayout()
        CType(Me.nudOccu3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOccu2.SuspendLayout()
        CType(Me.nudOccu2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOthr2.SuspendLayout()
        Me.grpAhnGen.SuspendLayout()
        Me.pnlAhnGen3.SuspendLayout()
        CType(Me.nudAhnGen3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAhnGen2.SuspendLayout()
        CType(Me.nudAhnGen2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStatExpl.SuspendLayout()
        Me.tabStatStdExpl.SuspendLayout()
        Me.tabStatExpl1.SuspendLayout()
        Me.tabStatExpl2.SuspendLayout()
        Me.tabMarr4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabStatAll
        '
        Me.tabStatAll.Controls.Add(Me.tabStatDet)
        Me.tabStatAll.Controls.Add(Me.tabStatBase)
        Me.tabStatAll.Controls.Add(Me.tabDetStd)
        Me.tabStatAll.Controls.Add(Me.tabDetKB)
        Me.tabStatAll.Controls.Add(Me.tabDetB)
        Me.tabStatAll.Controls.Add(Me.tabDetM)
        Me.tabStatAll.Controls.Add(Me.tabDetD)
        Me.tabStatAll.Controls.Add(Me.tabDetOth)
        Me.tabStatAll.Controls.Add(Me.tabStatExpl)
        Me.tabStatAll.Location = New System.Drawing.Point(12, 16)
        Me.tabStatAll.Name = "tabStatAll"
        Me.tabStatAll.SelectedIndex = 0
        Me.tabStatAll.Size = New System.Drawing.Size(559, 236)
        Me.tabStatAll.TabIndex = 4
        '
        'tabStatDet
        '
        Me.tabStatDet.BackColor = System.Drawing.SystemColors.Control
        Me.tabStatDet.Controls.Add(Me.grpStatDet)
        Me.tabStatDet.Location = New System.Drawing.Point(4, 22)
        Me.tabStatDet.Name = "tabStatDet"
        Me.tabStatDet.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStatDet.Size = New System.Drawing.Size(551, 210)
        Me.tabStatDet.TabIndex = 1
        Me.tabStatDet.Text = "Detail"
        '
        'grpStatDet
        '
        Me.grpStatDet.BackColor = System.Drawing.SystemColors.Control
        Me.grpStatDet.Controls.Add(Me.chkDmon)
        Me.grpStatDet.Controls.Add(Me.chkKiPaa)
        Me.grpStatDet.Controls.Add(Me.chkReliB)
        Me.grpStatDet.Controls.Add(Me.chkKiPer)
        Me.grpStatDet.Controls.Add(Me.chk1ChiM)
        Me.grpStatDet.Controls.Add(Me.chkMarTag)
        Me.grpStatDet.Controls.Add(Me.chkBirMon)
        Me.grpStatDet.Controls.Add(Me.cmdDetEinAus)
        Me.grpStatDet.Controls.Add(Me.chkNnBint)
        Me.grpStatDet.Controls.Add(Me.chkMarMon)
        Me.grpStatDet.Controls.Add(Me.chkVnBint)
        Me.grpStatDet.Controls.Add(Me.chk1ChiB)
        Me.grpStatDet.Controls.Add(Me.chkNnB)
        Me.grpStatDet.Controls.Add(Me.chkTwinB)
        Me.grpStatDet.Controls.Add(Me.chkAltDifPart)
        Me.grpStatDet.Controls.Add(Me.chkMothD)
        Me.grpStatDet.Controls.Add(Me.chkInfaD)
        Me.grpStatDet.Controls.Add(Me.chkMultM)
        Me.grpStatDet.Controls.Add(Me.chkOrtBPart)
        Me.grpStatDet.Controls.Add(Me.chkBMD)
        Me.grpStatDet.Controls.Add(Me.chkEmig)
        Me.grpStatDet.Controls.Add(Me.chkOccu)
        Me.grpStatDet.Controls.Add(Me.chkAltM)
        Me.grpStatDet.Controls.Add(Me.chkAltPartM)
        Me.grpStatDet.Controls.Add(Me.chkDold)
        Me.grpStatDet.Controls.Add(Me.chkDcaus)
        Me.grpStatDet.Controls.Add(Me.chkAltD)
        Me.grpStatDet.Controls.Add(Me.chkChilD)
        Me.grpStatDet.Controls.Add(Me.chkVnB)
        Me.grpStatDet.Controls.Add(Me.chkAhnGen)
        Me.grpStatDet.Controls.Add(Me.chkKiBuLueck)
        Me.grpStatDet.Controls.Add(Me.chkVnC)
        Me.grpStatDet.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpStatDet.Location = New System.Drawing.Point(8, 8)
        Me.grpStatDet.Name = "grpStatDet"
        Me.grpStatDet.Size = New System.Drawing.Size(534, 196)
        Me.grpStatDet.TabIndex = 4
        Me.grpStatDet.TabStop = False
        Me.grpStatDet.Text = "Detail Statistiken - alle Daten des OFB mit Unterteilung in Zeitintervalle"
        '
        'chkDmon
        '
        Me.chkDmon.AutoSize = True
        Me.chkDmon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDmon.Location = New System.Drawing.Point(380, 112)
        Me.chkDmon.Name = "chkDmon"
        Me.chkDmon.Size = New System.Drawing.Size(86, 17)
        Me.chkDmon.TabIndex = 111
        Me.chkDmon.Text = "Sterbemonat"
        Me.chkDmon.UseVisualStyleBackColor = True
        '
        'chkKiPaa
        '
        Me.chkKiPaa.AutoSize = True
        Me.chkKiPaa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiPaa.Location = New System.Drawing.Point(180, 144)
        Me.chkKiPaa.Name = "chkKiPaa"
        Me.chkKiPaa.Size = New System.Drawing.Size(118, 17)
        Me.chkKiPaa.TabIndex = 109
        Me.chkKiPaa.Text = "Anzahl Kinder/Paar"
        '
        'chkReliB
        '
        Me.chkReliB.AutoSize = True
        Me.chkReliB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReliB.Location = New System.Drawing.Point(12, 112)
        Me.chkReliB.Name = "chkReliB"
        Me.chkReliB.Size = New System.Drawing.Size(140, 17)
        Me.chkReliB.TabIndex = 104
        Me.chkReliB.Text = "Geburt - Religion Anzahl"
        '
        'chkKiPer
        '
        Me.chkKiPer.AutoSize = True
        Me.chkKiPer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiPer.Location = New System.Drawing.Point(12, 160)
        Me.chkKiPer.Name = "chkKiPer"
        Me.chkKiPer.Size = New System.Drawing.Size(129, 17)
        Me.chkKiPer.TabIndex = 108
        Me.chkKiPer.Text = "Anzahl Kinder/Person"
        '
        'chk1ChiM
        '
        Me.chk1ChiM.AutoSize = True
        Me.chk1ChiM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1ChiM.Location = New System.Drawing.Point(180, 128)
        Me.chk1ChiM.Name = "chk1ChiM"
        Me.chk1ChiM.Size = New System.Drawing.Size(133, 17)
        Me.chk1ChiM.TabIndex = 105
        Me.chk1ChiM.Text = "Heirat - Zeit bis 1. Kind"
        '
        'chkMarTag
        '
        Me.chkMarTag.AutoSize = True
        Me.chkMarTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarTag.Location = New System.Drawing.Point(180, 112)
        Me.chkMarTag.Name = "chkMarTag"
        Me.chkMarTag.Size = New System.Drawing.Size(131, 17)
        Me.chkMarTag.TabIndex = 106
        Me.chkMarTag.Text = "Heiraten - Wochentag"
        '
        'chkBirMon
        '
        Me.chkBirMon.AutoSize = True
        Me.chkBirMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBirMon.Location = New System.Drawing.Point(12, 128)
        Me.chkBirMon.Name = "chkBirMon"
        Me.chkBirMon.Size = New System.Drawing.Size(92, 17)
        Me.chkBirMon.TabIndex = 107
        Me.chkBirMon.Text = "Geburtsmonat"
        '
        'cmdDetEinAus
        '
        Me.cmdDetEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDetEinAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDetEinAus.Image = My.Resources.Resources.chk_unchk
        Me.cmdDetEinAus.Location = New System.Drawing.Point(505, 166)
        Me.cmdDetEinAus.Name = "cmdDetEinAus"
        Me.cmdDetEinAus.Size = New System.Drawing.Size(22, 22)
        Me.cmdDetEinAus.TabIndex = 21
        '
        'chkNnBint
        '
        Me.chkNnBint.AutoSize = True
        Me.chkNnBint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNnBint.Location = New System.Drawing.Point(12, 64)
        Me.chkNnBint.Name = "chkNnBint"
        Me.chkNnBint.Size = New System.Drawing.Size(160, 17)
        Me.chkNnBint.TabIndex = 104
        Me.chkNnBint.Text = "Geburt - Nachnamen Anzahl"
        '
        'chkMarMon
        '
        Me.chkMarMon.AutoSize = True
        Me.chkMarMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarMon.Location = New System.Drawing.Point(180, 96)
        Me.chkMarMon.Name = "chkMarMon"
        Me.chkMarMon.Size = New System.Drawing.Size(88, 17)
        Me.chkMarMon.TabIndex = 103
        Me.chkMarMon.Text = "Heiratsmonat"
        '
        'chkVnBint
        '
        Me.chkVnBint.AutoSize = True
        Me.chkVnBint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnBint.Location = New System.Drawing.Point(12, 48)
        Me.chkVnBint.Name = "chkVnBint"
        Me.chkVnBint.Size = New System.Drawing.Size(150, 17)
        Me.chkVnBint.TabIndex = 102
        Me.chkVnBint.Text = "Geburt - Vornamen Anzahl"
        '
        'chk1ChiB
        '
        Me.chk1ChiB.AutoSize = True
        Me.chk1ChiB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1ChiB.Location = New System.Drawing.Point(12, 16)
        Me.chk1ChiB.Name = "chk1ChiB"
        Me.chk1ChiB.Size = New System.Drawing.Size(135, 17)
        Me.chk1ChiB.TabIndex = 101
        Me.chk1ChiB.Text = "Alter bei Geburt 1. Kind"
        '
        'chkNnB
        '
        Me.chkNnB.AutoSize = True
        Me.chkNnB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNnB.Location = New System.Drawing.Point(12, 96)
        Me.chkNnB.Name = "chkNnB"
        Me.chkNnB.Size = New System.Drawing.Size(125, 17)
        Me.chkNnB.TabIndex = 101
        Me.chkNnB.Text = "Geburt - Nachnamen"
        '
        'chkTwinB
        '
        Me.chkTwinB.AutoSize = True
        Me.chkTwinB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTwinB.Location = New System.Drawing.Point(12, 32)
        Me.chkTwinB.Name = "chkTwinB"
        Me.chkTwinB.Size = New System.Drawing.Size(108, 17)
        Me.chkTwinB.TabIndex = 1
        Me.chkTwinB.Text = "Geburt - Zwillinge"
        '
        'chkAltDifPart
        '
        Me.chkAltDifPart.AutoSize = True
        Me.chkAltDifPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAltDifPart.Location = New System.Drawing.Point(180, 48)
        Me.chkAltDifPart.Name = "chkAltDifPart"
        Me.chkAltDifPart.Size = New System.Drawing.Size(156, 17)
        Me.chkAltDifPart.TabIndex = 100
        Me.chkAltDifPart.Text = "Heiraten - Altersunterschied"
        '
        'chkMothD
        '
        Me.chkMothD.AutoSize = True
        Me.chkMothD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMothD.Location = New System.Drawing.Point(380, 32)
        Me.chkMothD.Name = "chkMothD"
        Me.chkMothD.Size = New System.Drawing.Size(112, 17)
        Me.chkMothD.TabIndex = 99
        Me.chkMothD.Text = "Müttersterblichkeit"
        '
        'chkInfaD
        '
        Me.chkInfaD.AutoSize = True
        Me.chkInfaD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInfaD.Location = New System.Drawing.Point(380, 16)
        Me.chkInfaD.Name = "chkInfaD"
        Me.chkInfaD.Size = New System.Drawing.Size(128, 17)
        Me.chkInfaD.TabIndex = 99
        Me.chkInfaD.Text = "Säuglingssterblichkeit"
        '
        'chkMultM
        '
        Me.chkMultM.AutoSize = True
        Me.chkMultM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultM.Location = New System.Drawing.Point(180, 80)
        Me.chkMultM.Name = "chkMultM"
        Me.chkMultM.Size = New System.Drawing.Size(95, 17)
        Me.chkMultM.TabIndex = 2
        Me.chkMultM.Text = "Mehrfachehen"
        '
        'chkOrtBPart
        '
        Me.chkOrtBPart.AutoSize = True
        Me.chkOrtBPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrtBPart.Location = New System.Drawing.Point(180, 64)
        Me.chkOrtBPart.Name = "chkOrtBPart"
        Me.chkOrtBPart.Size = New System.Drawing.Size(185, 17)
        Me.chkOrtBPart.TabIndex = 2
        Me.chkOrtBPart.Text = "Heiraten - Geburtsorte Auswärtige"
        '
        'chkBMD
        '
        Me.chkBMD.AutoSize = True
        Me.chkBMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBMD.Location = New System.Drawing.Point(180, 164)
        Me.chkBMD.Name = "chkBMD"
        Me.chkBMD.Size = New System.Drawing.Size(169, 17)
        Me.chkBMD.TabIndex = 96
        Me.chkBMD.Text = "Geburten/Heiraten/Todesfälle"
        '
        'chkEmig
        '
        Me.chkEmig.AutoSize = True
        Me.chkEmig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmig.Location = New System.Drawing.Point(380, 132)
        Me.chkEmig.Name = "chkEmig"
        Me.chkEmig.Size = New System.Drawing.Size(109, 17)
        Me.chkEmig.TabIndex = 96
        Me.chkEmig.Text = "Auswanderungen"
        '
        'chkOccu
        '
        Me.chkOccu.AutoSize = True
        Me.chkOccu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOccu.Location = New System.Drawing.Point(12, 176)
        Me.chkOccu.Name = "chkOccu"
        Me.chkOccu.Size = New System.Drawing.Size(57, 17)
        Me.chkOccu.TabIndex = 96
        Me.chkOccu.Text = "Berufe"
        '
        'chkAltM
        '
        Me.chkAltM.AutoSize = True
        Me.chkAltM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAltM.Location = New System.Drawing.Point(180, 16)
        Me.chkAltM.Name = "chkAltM"
        Me.chkAltM.Size = New System.Drawing.Size(95, 17)
        Me.chkAltM.TabIndex = 96
        Me.chkAltM.Text = "Alter bei Heirat"
        '
        'chkAltPartM
        '
        Me.chkAltPartM.AutoSize = True
        Me.chkAltPartM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAltPartM.Location = New System.Drawing.Point(180, 32)
        Me.chkAltPartM.Name = "chkAltPartM"
        Me.chkAltPartM.Size = New System.Drawing.Size(151, 17)
        Me.chkAltPartM.TabIndex = 96
        Me.chkAltPartM.Text = "Heiraten - Alter der Partner"
        '
        'chkDold
        '
        Me.chkDold.AutoSize = True
        Me.chkDold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDold.Location = New System.Drawing.Point(380, 96)
        Me.chkDold.Name = "chkDold"
        Me.chkDold.Size = New System.Drawing.Size(118, 17)
        Me.chkDold.TabIndex = 95
        Me.chkDold.Text = "Älteste Verstorbene"
        '
        'chkDcaus
        '
        Me.chkDcaus.AutoSize = True
        Me.chkDcaus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDcaus.Location = New System.Drawing.Point(380, 80)
        Me.chkDcaus.Name = "chkDcaus"
        Me.chkDcaus.Size = New System.Drawing.Size(94, 17)
        Me.chkDcaus.TabIndex = 95
        Me.chkDcaus.Text = "Todesursache"
        '
        'chkAltD
        '
        Me.chkAltD.AutoSize = True
        Me.chkAltD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAltD.Location = New System.Drawing.Point(380, 64)
        Me.chkAltD.Name = "chkAltD"
        Me.chkAltD.Size = New System.Drawing.Size(137, 17)
        Me.chkAltD.TabIndex = 95
        Me.chkAltD.Text = "allgemeine Sterblichkeit"
        '
        'chkChilD
        '
        Me.chkChilD.AutoSize = True
        Me.chkChilD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChilD.Location = New System.Drawing.Point(380, 48)
        Me.chkChilD.Name = "chkChilD"
        Me.chkChilD.Size = New System.Drawing.Size(112, 17)
        Me.chkChilD.TabIndex = 3
        Me.chkChilD.Text = "Kindersterblichkeit"
        '
        'chkVnB
        '
        Me.chkVnB.AutoSize = True
        Me.chkVnB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVnB.Location = New System.Drawing.Point(12, 80)
        Me.chkVnB.Name = "chkVnB"
        Me.chkVnB.Size = New System.Drawing.Size(115, 17)
        Me.chkVnB.TabIndex = 4
        Me.chkVnB.Text = "Geburt - Vornamen"
        '
        'chkAhnGen
        '
        Me.chkAhnGen.AutoSize = True
        Me.chkAhnGen.Enabled = False
        Me.chkAhnGen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAhnGen.Location = New System.Drawing.Point(380, 166)
        Me.chkAhnGen.Name = "chkAhnGen"
        Me.chkAhnGen.Size = New System.Drawing.Size(90, 17)
        Me.chkAhnGen.TabIndex = 0
        Me.chkAhnGen.Text = "Generationen"
        '
        'chkKiBuLueck
        '
        Me.chkKiBuLueck.AutoSize = True
        Me.chkKiBuLueck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiBuLueck.Location = New System.Drawing.Point(380, 149)
        Me.chkKiBuLueck.Name = "chkKiBuLueck"
        Me.chkKiBuLueck.Size = New System.Drawing.Size(125, 17)
        Me.chkKiBuLueck.TabIndex = 0
        Me.chkKiBuLueck.Text = "Kirchenbuch Lücken"
        '
        'chkVnC
        '
        Me.chkVnC.AutoSize = True
        Me.chkVnC.ForeColor = System.Drawing.SystemColors.ControlText
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()

    End Sub
End Class
