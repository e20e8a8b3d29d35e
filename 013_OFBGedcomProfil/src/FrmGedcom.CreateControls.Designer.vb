Partial Class FrmGedcom
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGedcom))
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.tabGeneral = New System.Windows.Forms.TabPage()
        Me.lblGenRmrk1 = New System.Windows.Forms.Label()
        Me.lblGenRmrk4 = New System.Windows.Forms.Label()
        Me.lblGenRmrk3 = New System.Windows.Forms.Label()
        Me.lblGenRmrk2 = New System.Windows.Forms.Label()
        Me.grpStdTag = New System.Windows.Forms.GroupBox()
        Me.cmdStdDefEinAus = New System.Windows.Forms.Button()
        Me.lblGeneRmrk3 = New System.Windows.Forms.Label()
        Me.chkStdIeven = New System.Windows.Forms.CheckBox()
        Me.chkStdLds = New System.Windows.Forms.CheckBox()
        Me.chkStdIattr = New System.Windows.Forms.CheckBox()
        Me.chkStdFeven = New System.Windows.Forms.CheckBox()
        Me.grpSpezDef = New System.Windows.Forms.GroupBox()
        Me.grpSpezDef2 = New System.Windows.Forms.GroupBox()
        Me.chkSpezDsSp = New System.Windows.Forms.CheckBox()
        Me.chkSpezAddr = New System.Windows.Forms.CheckBox()
        Me.chkSpezRuf = New System.Windows.Forms.CheckBox()
        Me.chkSpezKartNr = New System.Windows.Forms.CheckBox()
        Me.chkSpezOccu = New System.Windows.Forms.CheckBox()
        Me.chkSpezDiv = New System.Windows.Forms.CheckBox()
        Me.chkSpezAdop = New System.Windows.Forms.CheckBox()
        Me.cmdSpezDefEinAus = New System.Windows.Forms.Button()
        Me.grpSpezDef1 = New System.Windows.Forms.GroupBox()
        Me.cmdExplHofname = New System.Windows.Forms.Button()
        Me.chkSpezHofNam = New System.Windows.Forms.CheckBox()
        Me.chkSpezName = New System.Windows.Forms.CheckBox()
        Me.chkSpezBueOrt = New System.Windows.Forms.CheckBox()
        Me.chkSpezLebOrt = New System.Windows.Forms.CheckBox()
        Me.chkSpezMarNam = New System.Windows.Forms.CheckBox()
        Me.chkSpezRel = New System.Windows.Forms.CheckBox()
        Me.chkSpezNonMar = New System.Windows.Forms.CheckBox()
        Me.chkSpezSpGp = New System.Windows.Forms.CheckBox()
        Me.lblGeneRmrk1 = New System.Windows.Forms.Label()
        Me.tabRela = New System.Windows.Forms.TabPage()
        Me.pnlRel = New System.Windows.Forms.Panel()
        Me.lblRmrkRelAss = New System.Windows.Forms.Label()
        Me.grpRel5 = New System.Windows.Forms.GroupBox()
        Me.lstRel5 = New System.Windows.Forms.ListBox()
        Me.grpRel1 = New System.Windows.Forms.GroupBox()
        Me.lstRel1 = New System.Windows.Forms.ListBox()
        Me.grpRel4 = New System.Windows.Forms.GroupBox()
        Me.lblRelBk = New System.Windows.Forms.Label()
        Me.lstRel4 = New System.Windows.Forms.ListBox()
        Me.grpRel2 = New System.Windows.Forms.GroupBox()
        Me.lblRel22 = New System.Windows.Forms.Label()
        Me.lblRel21 = New System.Windows.Forms.Label()
        Me.txtRel2 = New System.Windows.Forms.TextBox()
        Me.lstRel2 = New System.Windows.Forms.ListBox()
        Me.grpRelTagMeth = New System.Windows.Forms.GroupBox()
        Me.chkRel5 = New System.Windows.Forms.CheckBox()
        Me.chkRel4 = New System.Windows.Forms.CheckBox()
        Me.chkRel2 = New System.Windows.Forms.CheckBox()
        Me.chkRel3 = New System.Windows.Forms.CheckBox()
        Me.chkRel1 = New System.Windows.Forms.CheckBox()
        Me.lblRmrkRel = New System.Windows.Forms.Label()
        Me.grpRel3 = New System.Windows.Forms.GroupBox()
        Me.lstRel3 = New System.Windows.Forms.ListBox()
        Me.grpAdop4 = New System.Windows.Forms.GroupBox()
        Me.lstAdop4 = New System.Windows.Forms.ListBox()
        Me.grpAdop3 = New System.Windows.Forms.GroupBox()
        Me.lstAdop3 = New System.Windows.Forms.ListBox()
        Me.grpAdop1 = New System.Windows.Forms.GroupBox()
        Me.lblAdop1 = New System.Windows.Forms.Label()
        Me.lstAdop1 = New System.Windows.Forms.ListBox()
        Me.grpAdopMeth = New System.Windows.Forms.GroupBox()
        Me.lblAdopRmrk1 = New System.Windows.Forms.Label()
        Me.chkAdop3 = New System.Windows.Forms.CheckBox()
        Me.chkAdop4 = New System.Windows.Forms.CheckBox()
        Me.chkAdop1 = New System.Windows.Forms.CheckBox()
        Me.chkAdop2 = New System.Windows.Forms.CheckBox()
        Me.grpKartNr = New System.Windows.Forms.GroupBox()
        Me.lblRefNoRmrk = New System.Windows.Forms.Label()
        Me.grpKartNr1 = New System.Windows.Forms.GroupBox()
        Me.lblKartNr12 = New System.Windows.Forms.Label()
        Me.lblKartNr11 = New System.Windows.Forms.Label()
        Me.txtKartNr1 = New System.Windows.Forms.TextBox()
        Me.lstKartNr1 = New System.Windows.Forms.ListBox()
        Me.grpKartNr2 = New System.Windows.Forms.GroupBox()
        Me.lstKartNr2 = New System.Windows.Forms.ListBox()
        Me.txtKartNr2 = New System.Windows.Forms.TextBox()
        Me.lblKartNr2 = New System.Windows.Forms.Label()
        Me.grpKartNrMeth = New System.Windows.Forms.GroupBox()
        Me.rdbKartNr2 = New System.Windows.Forms.RadioButton()
        Me.rdbKartNr1 = New System.Windows.Forms.RadioButton()
        Me.tabBueOrt = New System.Windows.Forms.TabPage()
        Me.lblBueOrtRmrk = New System.Windows.Forms.Label()
        Me.grpBueOrtMeth = New System.Windows.Forms.GroupBox()
        Me.rdbBueOrt4 = New System.Windows.Forms.RadioButton()
        Me.rdbBueOrt5 = New System.Windows.Forms.RadioButton()
        Me.rdbBueOrt2 = New System.Windows.Forms.RadioButton()
        Me.rdbBueOrt3 = New System.Windows.Forms.RadioButton()
        Me.rdbBueOrt1 = New System.Windows.Forms.RadioButton()
        Me.grpBueOrt5 = New System.Windows.Forms.GroupBox()
        Me.txtBueOrt5 = New System.Windows.Forms.TextBox()
        Me.lblBueOrt51 = New System.Windows.Forms.Label()
        Me.lstBueOrt5 = New System.Windows.Forms.ListBox()
        Me.grpBueOrt3 = New System.Windows.Forms.GroupBox()
        Me.txtBueOrt3 = New System.Windows.Forms.TextBox()
        Me.lblBueOrt31 = New System.Windows.Forms.Label()
        Me.lstBueOrt3 = New System.Windows.Forms.ListBox()
        Me.grpBueOrt1 = New System.Windows.Forms.GroupBox()
        Me.lblBueOrt12 = New System.Windows.Forms.Label()
        Me.lblBueOrt11 = New System.Windows.Forms.Label()
        Me.txtBueOrt1 = New System.Windows.Forms.TextBox()
        Me.lstBueOrt1 = New System.Windows.Forms.ListBox()
        Me.grpBueOrt4 = New System.Windows.Forms.GroupBox()
        Me.txtBueOrt4 = New System.Windows.Forms.TextBox()
        Me.lblBueOrt41 = New System.Windows.Forms.Label()
        Me.lstBueOrt4 = New System.Windows.Forms.ListBox()
        Me.grpBueOrt2 = New System.Windows.Forms.GroupBox()
        Me.lblBueOrt21 = New System.Windows.Forms.Label()
        Me.txtBueOrt2 = New System.Windows.Forms.TextBox()
        Me.lstBueOrt2 = New System.Windows.Forms.ListBox()
        Me.tabLebOrt = New System.Windows.Forms.TabPage()
        Me.grpLebOrt3 = New System.Windows.Forms.GroupBox()
        Me.txtLebOrt3 = New System.Windows.Forms.TextBox()
        Me.lblLebOrt31 = New System.Windows.Forms.Label()
        Me.lstLebOrt3 = New System.Windows.Forms.ListBox()
        Me.grpLebOrt4 = New System.Windows.Forms.GroupBox()
        Me.txtLebOrt4 = New System.Windows.Forms.TextBox()
        Me.lblLebOrt41 = New System.Windows.Forms.Label()
        Me.lstLebOrt4 = New System.Windows.Forms.ListBox()
        Me.lblLebOrtRmrk = New System.Windows.Forms.Label()
        Me.grpLebOrt5 = New System.Windows.Forms.GroupBox()
        Me.txtLebOrt5 = New System.Windows.Forms.TextBox()
        Me.lblLebOrt51 = New System.Windows.Forms.Label()
        Me.lstLebOrt5 = New System.Windows.Forms.ListBox()
        Me.grpLebOrtMeth = New System.Windows.Forms.GroupBox()
        Me.rdbLebOrt2 = New System.Windows.Forms.RadioButton()
        Me.rdbLebOrt5 = New System.Windows.Forms.RadioButton()
        Me.rdbLebOrt4 = New System.Windows.Forms.RadioButton()
        Me.rdbLebOrt6 = New System.Windows.Forms.RadioButton()
        Me.rdbLebOrt3 = New System.Windows.Forms.RadioButton()
        Me.rdbLebOrt1 = New System.Windows.Forms.RadioButton()
        Me.grpLebOrt2 = New System.Windows.Forms.GroupBox()
        Me.lblLebOrt21 = New System.Windows.Forms.Label()
        Me.txtLebOrt2 = New System.Windows.Forms.TextBox()
        Me.lstLebOrt2 = New System.Windows.Forms.ListBox()
        Me.grpLebOrt1 = New System.Windows.Forms.GroupBox()
        Me.lblLebOrt12 = New System.Windows.Forms.Label()
        Me.lblLebOrt11 = New System.Windows.Forms.Label()
        Me.txtLebOrt1 = New System.Windows.Forms.TextBox()
        Me.lstLebOrt1 = New System.Windows.Forms.ListBox()
        Me.grpLebOrt6 = New System.Windows.Forms.GroupBox()
        Me.lstLebOrt6 = New System.Windows.Forms.ListBox()
        Me.tabMarNam = New System.Windows.Forms.TabPage()
        Me.grpMarNam = New System.Windows.Forms.GroupBox()
        Me.grpHeirNam4 = New System.Windows.Forms.GroupBox()
        Me.txtHeirNam4 = New System.Windows.Forms.TextBox()
        Me.lblHeirNam41 = New System.Windows.Forms.Label()
        Me.lstHeirNam4 = New System.Windows.Forms.ListBox()
        Me.pnlMarNam = New System.Windows.Forms.Panel()
        Me.rdbMarNamLast = New System.Windows.Forms.RadioButton()
        Me.rdbMarNamFrst = New System.Windows.Forms.RadioButton()
        Me.chkMarNam = New System.Windows.Forms.CheckBox()
        Me.grpHeirNam2 = New System.Windows.Forms.GroupBox()
        Me.lblHeirNam22 = New System.Windows.Forms.Label()
        Me.lblHeirNam21 = New System.Windows.Forms.Label()
        Me.txtHeirNam2 = New System.Windows.Forms.TextBox()
        Me.lstHeirNam2 = New System.Windows.Forms.ListBox()
        Me.grpHeirNam1 = New System.Windows.Forms.GroupBox()
        Me.lblHeirNam12 = New System.Windows.Forms.Label()
        Me.lblHeirNamTag11 = New System.Windows.Forms.Label()
        Me.txtHeirNam1 = New System.Windows.Forms.TextBox()
        Me.lstHeirNam1 = New System.Windows.Forms.ListBox()
        Me.grpHeirNam3 = New System.Windows.Forms.GroupBox()
        Me.txtHeirNam3 = New System.Windows.Forms.TextBox()
        Me.lblHeirNam31 = New System.Windows.Forms.Label()
        Me.lstHeirNam3 = New System.Windows.Forms.ListBox()
        Me.grpHeirNamMeth = New System.Windows.Forms.GroupBox()
        Me.rdbHeirNam4 = New System.Windows.Forms.RadioButton()
        Me.rdbHeirNam3 = New System.Windows.Forms.RadioButton()
        Me.rdbHeirNam2 = New System.Windows.Forms.RadioButton()
        Me.rdbHeirNam1 = New System.Windows.Forms.RadioButton()
        Me.grpNonMar = New System.Windows.Forms.GroupBox()
        Me.grpNonMar4 = New System.Windows.Forms.GroupBox()
        Me.lblNonMar43 = New System.Windows.Forms.Label()
        Me.lblNonMar42 = New System.Windows.Forms.Label()
        Me.lblNonMar41 = New System.Windows.Forms.Label()
        Me.lstNonMar4 = New System.Windows.Forms.ListBox()
        Me.lblNonMar = New System.Windows.Forms.Label()
        Me.grpNonMar2 = New System.Windows.Forms.GroupBox()
        Me.lblNonMar22 = New System.Windows.Forms.Label()
        Me.lblNonMar21 = New System.Windows.Forms.Label()
        Me.txtNonMar2 = New System.Windows.Forms.TextBox()
        Me.lstNonMar2 = New System.Windows.Forms.ListBox()
        Me.grpNonMarMeth = New System.Windows.Forms.GroupBox()
        Me.lblNonMarMeth = New System.Windows.Forms.Label()
        Me.rdbNonMar3 = New System.Windows.Forms.RadioButton()
        Me.rdbNonMar4 = New System.Windows.Forms.RadioButton()
        Me.rdbNonMar2 = New System.Windows.Forms.RadioButton()
        Me.rdbNonMar1 = New System.Windows.Forms.RadioButton()
        Me.grpNonMar3 = New System.Windows.Forms.GroupBox()
        Me.lblNonMar32 = New System.Windows.Forms.Label()
        Me.txtNonMar3 = New System.Windows.Forms.TextBox()
        Me.lblNonMar31 = New System.Windows.Forms.Label()
        Me.lstNonMar3 = New System.Windows.Forms.ListBox()
        Me.grpNonMar1 = New System.Windows.Forms.GroupBox()
        Me.lblNonMar12 = New System.Windows.Forms.Label()
        Me.lblNonMar11 = New System.Windows.Forms.Label()
        Me.txtNonMar1 = New System.Windows.Forms.TextBox()
        Me.lstNonMar1 = New System.Windows.Forms.ListBox()
        Me.tabAddr = New System.Windows.Forms.TabPage()
        Me.grpAddr = New System.Windows.Forms.GroupBox()
        Me.lblAddr = New System.Windows.Forms.Label()
        Me.grpAddrOpt = New System.Windows.Forms.GroupBox()
        Me.chkWU = New System.Windows.Forms.CheckBox()
        Me.chkEF = New System.Windows.Forms.CheckBox()
        Me.chkPhon = New System.Windows.Forms.CheckBox()
        Me.chkAddrNam = New System.Windows.Forms.CheckBox()
        Me.grpAddrMeth = New System.Windows.Forms.GroupBox()
        Me.rdbAddr2 = New System.Windows.Forms.RadioButton()
        Me.rdbAddr1 = New System.Windows.Forms.RadioButton()
        Me.grpAddr1 = New System.Windows.Forms.GroupBox()
        Me.lstAddr1 = New System.Windows.Forms.ListBox()
        Me.grpAddr2 = New System.Windows.Forms.GroupBox()
        Me.lstAddr2 = New System.Windows.Forms.ListBox()
        Me.grpDiv1 = New System.Windows.Forms.GroupBox()
        Me.lblDivAf = New System.Windows.Forms.Label()
        Me.lblDiv03 = New System.Windows.Forms.Label()
        Me.lblDiv11 = New System.Windows.Forms.Label()
        Me.txtDiv1 = New System.Windows.Forms.TextBox()
        Me.lstDiv1 = New System.Windows.Forms.ListBox()
        Me.lblDivRmrk1 = New System.Windows.Forms.Label()
        Me.tabOccu = New System.Windows.Forms.TabPage()
        Me.grpOccu = New System.Windows.Forms.GroupBox()
        Me.grpOccuMeth = New System.Windows.Forms.GroupBox()
        Me.rdbOccu2 = New System.Windows.Forms.RadioButton()
        Me.rdbOccu1 = New System.Windows.Forms.RadioButton()
        Me.lblOccuRmrk1 = New System.Windows.Forms.Label()
        Me.grpOccu1 = New System.Windows.Forms.GroupBox()
        Me.txtOccu1 = New System.Windows.Forms.TextBox()
        Me.lblOccu1 = New System.Windows.Forms.Label()
        Me.lstOccu1 = New System.Windows.Forms.ListBox()
        Me.grpOccu2 = New System.Windows.Forms.GroupBox()
        Me.txtOccu2 = New System.Windows.Forms.TextBox()
        Me.lblOccu21 = New System.Windows.Forms.Label()
        Me.lstOccu2 = New System.Windows.Forms.ListBox()
        Me.tabRuf = New System.Windows.Forms.TabPage()
        Me.grpRuf = New System.Windows.Forms.GroupBox()
        Me.lblRufRmrk = New System.Windows.Forms.Label()
        Me.grpRuf1 = New System.Windows.Forms.GroupBox()
        Me.lblRuf12 = New System.Windows.Forms.Label()
        Me.lblRuf11 = New System.Windows.Forms.Label()
        Me.txtRuf1 = New System.Windows.Forms.TextBox()
        Me.lstRuf1 = New System.Windows.Forms.ListBox()
        Me.grpRuf3 = New System.Windows.Forms.GroupBox()
        Me.lblRuf31 = New System.Windows.Forms.Label()
        Me.cmbRuf3 = New System.Windows.Forms.ComboBox()
        Me.txtRuf3 = New System.Windows.Forms.TextBox()
        Me.lblRuf33 = New System.Windows.Forms.Label()
        Me.lblRuf32 = New System.Windows.Forms.Label()
        Me.lstRuf3 = New System.Windows.Forms.ListBox()
        Me.grpRuf2 = New System.Windows.Forms.GroupBox()
        Me.lblRuf22 = New System.Windows.Forms.Label()
        Me.txtRuf22 = New System.Windows.Forms.TextBox()
        Me.txtRuf21 = New System.Windows.Forms.TextBox()
        Me.lblRuf21 = New System.Windows.Forms.Label()
        Me.lstRuf2 = New System.Windows.Forms.ListBox()
        Me.grpRufMeth = New System.Windows.Forms.GroupBox()
        Me.rdbRuf3 = New System.Windows.Forms.RadioButton()
        Me.rdbRuf2 = New System.Windows.Forms.RadioButton()
        Me.rdbRuf1 = New System.Windows.Forms.RadioButton()
        Me.tabDsSp = New System.Windows.Forms.TabPage()
        Me.lblDsSpRmrk1 = New System.Windows.Forms.Label()
        Me.lblDsSpRmrk = New System.Windows.Forms.Label()
        Me.grpDsSpMeth = New System.Windows.Forms.GroupBox()
        Me.rdbDsSp4 = New System.Windows.Forms.RadioButton()
        Me.rdbDsSp3 = New System.Windows.Forms.RadioButton()
        Me.rdbDsSp2 = New System.Windows.Forms.RadioButton()
        Me.rdbDsSp1 = New System.Windows.Forms.RadioButton()
        Me.rdbDsSp5 = New System.Windows.Forms.RadioButton()
        Me.grpDsSp2 = New System.Windows.Forms.GroupBox()
        Me.txtDsSp2 = New System.Windows.Forms.TextBox()
        Me.lblDsSp2 = New System.Windows.Forms.Label()
        Me.lstDsSp2 = New System.Windows.Forms.ListBox()
        Me.grpDsSp4 = New System.Windows.Forms.GroupBox()
        Me.txtDsSp4 = New System.Windows.Forms.TextBox()
        Me.lblDsSp4 = New System.Windows.Forms.Label()
        Me.lstDsSp4 = New System.Windows.Forms.ListBox()
        Me.grpDsSp3 = New System.Windows.Forms.GroupBox()
        Me.txtDsSp3 = New System.Windows.Forms.TextBox()
        Me.lblDsS3 = New System.Windows.Forms.Label()
        Me.lstDsSp3 = New System.Windows.Forms.ListBox()
        Me.grpDsSp1 = New System.Windows.Forms.GroupBox()
        Me.lblDsSp12 = New System.Windows.Forms.Label()
        Me.lblDsSp11 = New System.Windows.Forms.Label()
        Me.txtDsSp1 = New System.Windows.Forms.TextBox()
        Me.lstDsSp1 = New System.Windows.Forms.ListBox()
        Me.grpDsSp5 = New System.Windows.Forms.GroupBox()
        Me.txtDsSp5 = New System.Windows.Forms.TextBox()
        Me.lblDsSp5 = New System.Windows.Forms.Label()
        Me.txtDsSp51 = New System.Windows.Forms.TextBox()
        Me.lstDsSp5 = New System.Windows.Forms.ListBox()
        Me.tabSpezGrup = New System.Windows.Forms.TabPage()
        Me.grpSoPer = New System.Windows.Forms.GroupBox()
        Me.grpSoPerDesc = New System.Windows.Forms.GroupBox()
        Me.lblSoPerRmrk7 = New System.Windows.Forms.Label()
        Me.lblSoPerRmrk6 = New System.Windows.Forms.Label()
        Me.lblSoPer21 = New System.Windows.Forms.Label()
        Me.lstSoPer1 = New System.Windows.Forms.ListBox()
        Me.lstSoPer2 = New System.Windows.Forms.ListBox()
        Me.lblSoPer22 = New System.Windows.Forms.Label()
        Me.lblSoPerRmrk1 = New System.Windows.Forms.Label()
        Me.grpSoPerDat = New System.Windows.Forms.GroupBox()
        Me.cmdLoeSg = New System.Windows.Forms.Button()
        Me.chkEhe5 = New System.Windows.Forms.CheckBox()
        Me.chkEhe6 = New System.Windows.Forms.CheckBox()
        Me.chkEhe7 = New System.Windows.Forms.CheckBox()
        Me.chkEhe8 = New System.Windows.Forms.CheckBox()
        Me.chkPer5 = New System.Windows.Forms.CheckBox()
        Me.chkPer8 = New System.Windows.Forms.CheckBox()
        Me.chkPer7 = New System.Windows.Forms.CheckBox()
        Me.chkPer6 = New System.Windows.Forms.CheckBox()
        Me.txtSpGp53 = New System.Windows.Forms.TextBox()
        Me.txtSpGp52 = New System.Windows.Forms.TextBox()
        Me.txtSpGp51 = New System.Windows.Forms.TextBox()
        Me.chkEhe1 = New System.Windows.Forms.CheckBox()
        Me.chkEhe2 = New System.Windows.Forms.CheckBox()
        Me.chkEhe3 = New System.Windows.Forms.CheckBox()
        Me.chkEhe4 = New System.Windows.Forms.CheckBox()
        Me.txtSpGp63 = New System.Windows.Forms.TextBox()
        Me.txtSpGp61 = New System.Windows.Forms.TextBox()
        Me.txtSpGp62 = New System.Windows.Forms.TextBox()
        Me.txtSpGp73 = New System.Windows.Forms.TextBox()
        Me.txtSpGp71 = New System.Windows.Forms.TextBox()
        Me.txtSpGp72 = New System.Windows.Forms.TextBox()
        Me.txtSpGp83 = New System.Windows.Forms.TextBox()
        Me.txtSpGp81 = New System.Windows.Forms.TextBox()
        Me.txtSpGp82 = New System.Windows.Forms.TextBox()
        Me.lblSpGpF = New System.Windows.Forms.Label()
        Me.lblSpGpI = New System.Windows.Forms.Label()
        Me.lblSpGpT1 = New System.Windows.Forms.Label()
        Me.txtSpGp13 = New System.Windows.Forms.TextBox()
        Me.txtSpGp12 = New System.Windows.Forms.TextBox()
        Me.txtSpGp11 = New System.Windows.Forms.TextBox()
        Me.chkPer1 = New System.Windows.Forms.CheckBox()
        Me.lblSpGpNam = New System.Windows.Forms.Label()
        Me.lblSpGpT2 = New System.Windows.Forms.Label()
        Me.chkPer4 = New System.Windows.Forms.CheckBox()
        Me.chkPer3 = New System.Windows.Forms.CheckBox()
        Me.chkPer2 = New System.Windows.Forms.CheckBox()
        Me.txtSpGp23 = New System.Windows.Forms.TextBox()
        Me.txtSpGp21 = New System.Windows.Forms.TextBox()
        Me.txtSpGp22 = New System.Windows.Forms.TextBox()
        Me.txtSpGp33 = New System.Windows.Forms.TextBox()
        Me.txtSpGp31 = New System.Windows.Forms.TextBox()
        Me.txtSpGp32 = New System.Windows.Forms.TextBox()
        Me.txtSpGp43 = New System.Windows.Forms.TextBox()
        Me.txtSpGp41 = New System.Windows.Forms.TextBox()
        Me.txtSpGp42 = New System.Windows.Forms.TextBox()
        Me.tabIndi = New System.Windows.Forms.TabPage()
        Me.grpIexpl = New System.Windows.Forms.GroupBox()
        Me.lstIexpl = New System.Windows.Forms.ListBox()
        Me.lblIexpl2 = New System.Windows.Forms.Label()
        Me.lblIexpl1 = New System.Windows.Forms.Label()
        Me.grpIeven = New System.Windows.Forms.GroupBox()
        Me.lblIevenSel = New System.Windows.Forms.Label()
        Me.lblIevenAva = New System.Windows.Forms.Label()
        Me.cmdIeven4 = New System.Windows.Forms.Button()
        Me.cmdIeven3 = New System.Windows.Forms.Button()
        Me.cmdIeven2 = New System.Windows.Forms.Button()
        Me.cmdIeven1 = New System.Windows.Forms.Button()
        Me.lstIevenSel = New System.Windows.Forms.ListBox()
        Me.lstIevenAva = New System.Windows.Forms.ListBox()
        Me.grpIattr = New System.Windows.Forms.GroupBox()
        Me.lblIattrSel = New System.Windows.Forms.Label()
        Me.lblIattrAva = New System.Windows.Forms.Label()
        Me.cmdIattr4 = New System.Windows.Forms.Button()
        Me.cmdIattr3 = New System.Windows.Forms.Button()
        Me.cmdIattr2 = New System.Windows.Forms.Button()
        Me.cmdIattr1 = New System.Windows.Forms.Button()
        Me.lstIattrSel = New System.Windows.Forms.ListBox()
        Me.lstIattrAva = New System.Windows.Forms.ListBox()
        Me.tabFamLds = New System.Windows.Forms.TabPage()
        Me.grpFexpl = New System.Windows.Forms.GroupBox()
        Me.lstLexpl = New System.Windows.Forms.ListBox()
        Me.lstFexpl = New System.Windows.Forms.ListBox()
        Me.lblFexpl2 = New System.Windows.Forms.Label()
        Me.lblFexpl1 = New System.Windows.Forms.Label()
        Me.grpFeven = New System.Windows.Forms.GroupBox()
        Me.lblFevenSel = New System.Windows.Forms.Label()
        Me.lblFevenAva = New System.Windows.Forms.Label()
        Me.cmdFeven4 = New System.Windows.Forms.Button()
        Me.cmdFeven3 = New System.Windows.Forms.Button()
        Me.cmdFeven2 = New System.Windows.Forms.Button()
        Me.cmdFeven1 = New System.Windows.Forms.Button()
        Me.lstFevenSel = New System.Windows.Forms.ListBox()
        Me.lstFevenAva = New System.Windows.Forms.ListBox()
        Me.grpLeven = New System.Windows.Forms.GroupBox()
        Me.lblLevenSel = New System.Windows.Forms.Label()
        Me.lblLevenAva = New System.Windows.Forms.Label()
        Me.cmdLeven4 = New System.Windows.Forms.Button()
        Me.cmdLeven3 = New System.Windows.Forms.Button()
        Me.cmdLeven2 = New System.Windows.Forms.Button()
        Me.cmdLeven1 = New System.Windows.Forms.Button()
        Me.lstLevenSel = New System.Windows.Forms.ListBox()
        Me.lstLevenAva = New System.Windows.Forms.ListBox()
        Me.tabAddTag1 = New System.Windows.Forms.TabPage()
        Me.grpAdd1Tag = New System.Windows.Forms.GroupBox()
        Me.cmdSrtDwn1 = New System.Windows.Forms.Button()
        Me.cmdSrtUp1 = New System.Windows.Forms.Button()
        Me.lblMove1 = New System.Windows.Forms.Label()
        Me.cmdLoeAdd1Ein = New System.Windows.Forms.Button()
        Me.grpAdd1Expl = New System.Windows.Forms.GroupBox()
        Me.lblAdd1Expl1 = New System.Windows.Forms.Label()
        Me.lstAdd1S = New System.Windows.Forms.ListBox()
        Me.lblAdd1S = New System.Windows.Forms.Label()
        Me.lstAdd1R = New System.Windows.Forms.ListBox()
        Me.lblAdd1R = New System.Windows.Forms.Label()
        Me.cmdLoeAdd1 = New System.Windows.Forms.Button()
        Me.txtAdd1Name = New System.Windows.Forms.TextBox()
        Me.txtAdd1Tag = New System.Windows.Forms.TextBox()
        Me.cmdAdd1Del = New System.Windows.Forms.Button()
        Me.cmdAdd1Add = New System.Windows.Forms.Button()
        Me.lblAdd1TagEin = New System.Windows.Forms.Label()
        Me.lblAdd1NamEin = New System.Windows.Forms.Label()
        Me.cmbAdd1Grp = New System.Windows.Forms.ComboBox()
        Me.lstAdd1N = New System.Windows.Forms.ListBox()
        Me.lstAdd1F = New System.Windows.Forms.ListBox()
        Me.lstAdd1Iat = New System.Windows.Forms.ListBox()
        Me.lstAdd1Iev = New System.Windows.Forms.ListBox()
        Me.lblAdd1 = New System.Windows.Forms.Label()
        Me.lblAdd1GrpEin = New System.Windows.Forms.Label()
        Me.lblAdd1Expl = New System.Windows.Forms.Label()
        Me.lblAdd1Iev = New System.Windows.Forms.Label()
        Me.lblAdd1Iat = New System.Windows.Forms.Label()
        Me.lblAdd1F = New System.Windows.Forms.Label()
        Me.lblAdd1N = New System.Windows.Forms.Label()
        Me.tabAddTag2 = New System.Windows.Forms.TabPage()
        Me.grpAdd2Tag = New System.Windows.Forms.GroupBox()
        Me.lblMove2 = New System.Windows.Forms.Label()
        Me.cmdLoeAdd2Ein = New System.Windows.Forms.Button()
        Me.grpAdd2Expl = New System.Windows.Forms.GroupBox()
        Me.lblAdd2Expl1 = New System.Windows.Forms.Label()
        Me.lstAdd2Add1 = New System.Windows.Forms.ListBox()
        Me.lblAdd2Add1 = New System.Windows.Forms.Label()
        Me.cmdSrtDwn2 = New System.Windows.Forms.Button()
        Me.cmdSrtUp2 = New System.Windows.Forms.Button()
        Me.cmdLoeAdd2 = New System.Windows.Forms.Button()
        Me.txtAdd2Name = New System.Windows.Forms.TextBox()
        Me.txtAdd2Tag = New System.Windows.Forms.TextBox()
        Me.lstAdd2Spec = New System.Windows.Forms.ListBox()
        Me.lblAdd2Spec = New System.Windows.Forms.Label()
        Me.cmdAdd2Del = New System.Windows.Forms.Button()
        Me.cmdAdd2Add = New System.Windows.Forms.Button()
        Me.lblAdd2TagEin = New System.Windows.Forms.Label()
        Me.lblAdd2NamEin = New System.Windows.Forms.Label()
        Me.cmbAdd2Grp = New System.Windows.Forms.ComboBox()
        Me.lstAdd2MD = New System.Windows.Forms.ListBox()
        Me.lstAdd2BCDB = New System.Windows.Forms.ListBox()
        Me.lstAdd2Std = New System.Windows.Forms.ListBox()
        Me.lstAdd2Name = New System.Windows.Forms.ListBox()
        Me.lblAdd2 = New System.Windows.Forms.Label()
        Me.lblAdd2GrpEin = New System.Windows.Forms.Label()
        Me.lblAdd2Expl = New System.Windows.Forms.Label()
        Me.lblAdd2Name = New System.Windows.Forms.Label()
        Me.lblAdd2Std = New System.Windows.Forms.Label()
        Me.lblAdd2BCDB = New System.Windows.Forms.Label()
        Me.lblAdd2MD = New System.Windows.Forms.Label()
        Me.tabSkipTag = New System.Windows.Forms.TabPage()
        Me.grpSkipEtype = New System.Windows.Forms.GroupBox()
        Me.lblSkipEtype0 = New System.Windows.Forms.Label()
        Me.lblSkipEtype2 = New System.Windows.Forms.Label()
        Me.lstSkipEtype1 = New System.Windows.Forms.ListBox()
        Me.lblSkipEtype1 = New System.Windows.Forms.Label()
        Me.cmdSkipEtype1 = New System.Windows.Forms.Button()
        Me.cmdSkipEtype3 = New System.Windows.Forms.Button()
        Me.cmdSkipEtype2 = New System.Windows.Forms.Button()
        Me.txtSkipEtype = New System.Windows.Forms.TextBox()
        Me.lstSkipEtype = New System.Windows.Forms.ListBox()
        Me.grpSkipTag = New System.Windows.Forms.GroupBox()
        Me.lblSkipTag0 = New System.Windows.Forms.Label()
        Me.lblSkipTag2 = New System.Windows.Forms.Label()
        Me.lblSkipTag1 = New System.Windows.Forms.Label()
        Me.cmdSkipTag1 = New System.Windows.Forms.Button()
        Me.cmdSkipTag3 = New System.Windows.Forms.Button()
        Me.cmdSkipTag2 = New System.Windows.Forms.Button()
        Me.txtSkipTag = New System.Windows.Forms.TextBox()
        Me.lstSkipTag = New System.Windows.Forms.ListBox()
        Me.grpSkipSubTag = New System.Windows.Forms.GroupBox()
        Me.cmdOff = New System.Windows.Forms.Button()
        Me.clbIndi = New System.Windows.Forms.CheckedListBox()
        Me.lblIndi = New System.Windows.Forms.Label()
        Me.clbAsso = New System.Windows.Forms.CheckedListBox()
        Me.lblAsso = New System.Windows.Forms.Label()
        Me.clbRepo = New System.Windows.Forms.CheckedListBox()
        Me.clbStdGp = New System.Windows.Forms.CheckedListBox()
        Me.clbBCDBMD = New System.Windows.Forms.CheckedListBox()
        Me.lblRepo = New System.Windows.Forms.Label()
        Me.clbName = New System.Windows.Forms.CheckedListBox()
        Me.clbIndFam = New System.Windows.Forms.CheckedListBox()
        Me.clbPlac = New System.Windows.Forms.CheckedListBox()
        Me.lblPlac = New System.Windows.Forms.Label()
        Me.lblIndFam = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.lblObje = New System.Windows.Forms.Label()
        Me.lblBCDBMD = New System.Windows.Forms.Label()
        Me.clbObje = New System.Windows.Forms.CheckedListBox()
        Me.lblSkipBul = New System.Windows.Forms.Label()
        Me.clbNote = New System.Windows.Forms.CheckedListBox()
        Me.lblSkipSubTag = New System.Windows.Forms.Label()
        Me.lblStdGp = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.clbSour = New System.Windows.Forms.CheckedListBox()
        Me.lblSour = New System.Windows.Forms.Label()
        Me.tabOthOpt = New System.Windows.Forms.TabPage()
        Me.grpOpt = New System.Windows.Forms.GroupBox()
        Me.lblTitlName = New System.Windows.Forms.Label()
        Me.cmbTitlName = New System.Windows.Forms.ComboBox()
        Me.lblOptPlac = New System.Windows.Forms.Label()
        Me.nudOptPlac = New System.Windows.Forms.NumericUpDown()
        Me.chkEliEmpCont = New System.Windows.Forms.CheckBox()
        Me.chkSkipNoName = New System.Windows.Forms.CheckBox()
        Me.chkOptPlac = New System.Windows.Forms.CheckBox()
        Me.chkOptBapm = New System.Windows.Forms.CheckBox()
        Me.chkOptBCDB = New System.Windows.Forms.CheckBox()
        Me.pnlOptBCDB = New System.Windows.Forms.Panel()
        Me.rdbOptFrst = New System.Windows.Forms.RadioButton()
        Me.lblOptBCDB = New System.Windows.Forms.Label()
        Me.rdbOptLast = New System.Windows.Forms.RadioButton()
        Me.rdbOptAll = New System.Windows.Forms.RadioButton()
        Me.chkOptName = New System.Windows.Forms.CheckBox()
        Me.chkOptMarr = New System.Windows.Forms.CheckBox()
        Me.chkOptConc = New System.Windows.Forms.CheckBox()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.grpGedProDatei = New System.Windows.Forms.GroupBox()
        Me.txtGedProDatei = New System.Windows.Forms.TextBox()
        Me.cmdGedProSpeicher = New System.Windows.Forms.Button()
        Me.cmdGedProLade = New System.Windows.Forms.Button()
        Me.cmdNeu = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabBase = New System.Windows.Forms.TabControl()
        Me.tabMain = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabHofNam = New System.Windows.Forms.TabPage()
        Me.cmdExplHofname1 = New System.Windows.Forms.Button()
        Me.lblHofNamRmrk = New System.Windows.Forms.Label()
        Me.grpHofNamMeth = New System.Windows.Forms.GroupBox()
        Me.rdbHofNam4 = New System.Windows.Forms.RadioButton()
        Me.rdbHofNam5 = New System.Windows.Forms.RadioButton()
        Me.rdbHofNam2 = New System.Windows.Forms.RadioButton()
        Me.rdbHofNam3 = New System.Windows.Forms.RadioButton()
        Me.rdbHofNam1 = New System.Windows.Forms.RadioButton()
        Me.grpHofNam5 = New System.Windows.Forms.GroupBox()
        Me.txtHofNam5 = New System.Windows.Forms.TextBox()
        Me.lblHofNam51 = New System.Windows.Forms.Label()
        Me.lstHofNam5 = New System.Windows.Forms.ListBox()
        Me.grpHofNam3 = New System.Windows.Forms.GroupBox()
        Me.txtHofNam3 = New System.Windows.Forms.TextBox()
        Me.lblHofNam31 = New System.Windows.Forms.Label()
        Me.lstHofNam3 = New System.Windows.Forms.ListBox()
        Me.grpHofNam1 = New System.Windows.Forms.GroupBox()
        Me.lblHofNam12 = New System.Windows.Forms.Label()
        Me.lblHofNam11 = New System.Windows.Forms.Label()
        Me.txtHofNam1 = New System.Windows.Forms.TextBox()
        Me.lstHofNam1 = New System.Windows.Forms.ListBox()
        Me.grpHofNam4 = New System.Windows.Forms.GroupBox()
        Me.txtHofNam4 = New System.Windows.Forms.TextBox()
        Me.lblHofNam41 = New System.Windows.Forms.Label()
        Me.lstHofNam4 = New System.Windows.Forms.ListBox()
        Me.grpHofNam2 = New System.Windows.Forms.GroupBox()
        Me.lblHofNam21 = New System.Windows.Forms.Label()
        Me.txtHofNam2 = New System.Windows.Forms.TextBox()
        Me.lstHofNam2 = New System.Windows.Forms.ListBox()
        Me.tabName = New System.Windows.Forms.TabPage()
        Me.grpName = New System.Windows.Forms.GroupBox()
        Me.grpNameMeth = New System.Windows.Forms.GroupBox()
        Me.rdbName2 = New System.Windows.Forms.RadioButton()
        Me.rdbName1 = New System.Windows.Forms.RadioButton()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.tabPartner = New System.Windows.Forms.TabPage()
        Me.grpNonMarEnd = New System.Windows.Forms.GroupBox()
        Me.lblNonMarEnd13 = New System.Windows.Forms.Label()
        Me.lblNonMarEND11 = New System.Windows.Forms.Label()
        Me.txtNonMarEnd12 = New System.Windows.Forms.TextBox()
        Me.txtNonMarEnd11 = New System.Windows.Forms.TextBox()
        Me.lstNonMarEnd1 = New System.Windows.Forms.ListBox()
        Me.lblNonMarEnd12 = New System.Windows.Forms.Label()
        Me.tabSpezDef1 = New System.Windows.Forms.TabPage()
        Me.tabInterpret2 = New System.Windows.Forms.TabControl()
        Me.tabAdop = New System.Windows.Forms.TabPage()
        Me.tabAdoKiEl = New System.Windows.Forms.TabControl()
        Me.tabAdopDet = New System.Windows.Forms.TabPage()
        Me.pnlAdop = New System.Windows.Forms.Panel()
        Me.lblElKiBez = New System.Windows.Forms.Label()
        Me.pnlKiEl1 = New System.Windows.Forms.Panel()
        Me.txtKiElA = New System.Windows.Forms.TextBox()
        Me.lblAdopRmrk2 = New System.Windows.Forms.Label()
        Me.lblAdopGrp = New System.Windows.Forms.Label()
        Me.grpAdop2 = New System.Windows.Forms.GroupBox()
        Me.lstAdop2 = New System.Windows.Forms.ListBox()
        Me.tabEltKind = New System.Windows.Forms.TabPage()
        Me.pnlKiElBez = New System.Windows.Forms.Panel()
        Me.grpElKiGrps = New System.Windows.Forms.GroupBox()
        Me.lblElKiBez2 = New System.Windows.Forms.Label()
        Me.grpElKiAdds = New System.Windows.Forms.GroupBox()
        Me.cmdElKiAdds = New System.Windows.Forms.Button()
        Me.lblElKiAdds = New System.Windows.Forms.Label()
        Me.txtKiElU = New System.Windows.Forms.TextBox()
        Me.txtKiElF = New System.Windows.Forms.TextBox()
        Me.lblKiElU = New System.Windows.Forms.Label()
        Me.txtKiElB = New System.Windows.Forms.TextBox()
        Me.lblKiElB = New System.Windows.Forms.Label()
        Me.lblKiElF = New System.Windows.Forms.Label()
        Me.lblElKiBez1 = New System.Windows.Forms.Label()
        Me.tabSpezDef2 = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.tabSpezDef3 = New System.Windows.Forms.TabPage()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.tabSkipSubTag = New System.Windows.Forms.TabPage()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.cmdDelDef = New System.Windows.Forms.Button()
        Me.cmdEditDef = New System.Windows.Forms.Button()
        Me.clbFam = New System.Windows.Forms.CheckedListBox()
        Me.lblFam = New System.Windows.Forms.Label()
        Me.tabGeneral.SuspendLayout()
        Me.grpStdTag.SuspendLayout()
        Me.grpSpezDef.SuspendLayout()
        Me.grpSpezDef2.SuspendLayout()
        Me.grpSpezDef1.SuspendLayout()
        Me.tabRela.SuspendLayout()
        Me.pnlRel.SuspendLayout()
        Me.grpRel5.SuspendLayout()
        Me.grpRel1.SuspendLayout()
        Me.grpRel4.SuspendLayout()
        Me.grpRel2.SuspendLayout()
        Me.grpRelTagMeth.SuspendLayout()
        Me.grpRel3.SuspendLayout()
        Me.grpAdop4.SuspendLayout()
        Me.grpAdop3.SuspendLayout()
        Me.grpAdop1.SuspendLayout()
        Me.grpAdopMeth.SuspendLayout()
        Me.grpKartNr.SuspendLayout()
        Me.grpKartNr1.SuspendLayout()
        Me.grpKartNr2.SuspendLayout()
        Me.grpKartNrMeth.SuspendLayout()
        Me.tabBueOrt.SuspendLayout()
        Me.grpBueOrtMeth.SuspendLayout()
        Me.grpBueOrt5.SuspendLayout()
        Me.grpBueOrt3.SuspendLayout()
        Me.grpBueOrt1.SuspendLayout()
        Me.grpBueOrt4.SuspendLayout()
        Me.grpBueOrt2.SuspendLayout()
        Me.tabLebOrt.SuspendLayout()
        Me.grpLebOrt3.SuspendLayout()
        Me.grpLebOrt4.SuspendLayout()
        Me.grpLebOrt5.SuspendLayout()
        Me.grpLebOrtMeth.SuspendLayout()
        Me.grpLebOrt2.SuspendLayout()
        Me.grpLebOrt1.SuspendLayout()
        Me.grpLebOrt6.SuspendLayout()
        Me.tabMarNam.SuspendLayout()
        Me.grpMarNam.SuspendLayout()
        Me.grpHeirNam4.SuspendLayout()
        Me.pnlMarNam.SuspendLayout()
        Me.grpHeirNam2.SuspendLayout()
        Me.grpHeirNam1.SuspendLayout()
        Me.grpHeirNam3.SuspendLayout()
        Me.grpHeirNamMeth.SuspendLayout()
        Me.grpNonMar.SuspendLayout()
        Me.grpNonMar4.SuspendLayout()
        Me.grpNonMar2.SuspendLayout()
        Me.grpNonMarMeth.SuspendLayout()
        Me.grpNonMar3.SuspendLayout()
        Me.grpNonMar1.SuspendLayout()
        Me.tabAddr.SuspendLayout()
        Me.grpAddr.SuspendLayout()
        Me.grpAddrOpt.SuspendLayout()
        Me.grpAddrMeth.SuspendLayout()
        Me.grpAddr1.SuspendLayout()
        Me.grpAddr2.SuspendLayout()
        Me.grpDiv1.SuspendLayout()
        Me.tabOccu.SuspendLayout()
        Me.grpOccu.SuspendLayout()
        Me.grpOccuMeth.SuspendLayout()
        Me.grpOccu1.SuspendLayout()
        Me.grpOccu2.SuspendLayout()
        Me.tabRuf.SuspendLayout()
        Me.grpRuf.SuspendLayout()
        Me.grpRuf1.SuspendLayout()
        Me.grpRuf3.SuspendLayout()
        Me.grpRuf2.SuspendLayout()
        Me.grpRufMeth.SuspendLayout()
        Me.tabDsSp.SuspendLayout()
        Me.grpDsSpMeth.SuspendLayout()
        Me.grpDsSp2.SuspendLayout()
        Me.grpDsSp4.SuspendLayout()
        Me.grpDsSp3.SuspendLayout()
        Me.grpDsSp1.SuspendLayout()
        Me.grpDsSp5.SuspendLayout()
        Me.tabSpezGrup.SuspendLayout()
        Me.grpSoPer.SuspendLayout()
        Me.grpSoPerDesc.SuspendLayout()
        Me.grpSoPerDat.SuspendLayout()
        Me.tabIndi.SuspendLayout()
        Me.grpIexpl.SuspendLayout()
        Me.grpIeven.SuspendLayout()
        Me.grpIattr.SuspendLayout()
        Me.tabFamLds.SuspendLayout()
        Me.grpFexpl.SuspendLayout()
        Me.grpFeven.SuspendLayout()
        Me.grpLeven.SuspendLayout()
        Me.tabAddTag1.SuspendLayout()
        Me.grpAdd1Tag.SuspendLayout()
        Me.grpAdd1Expl.SuspendLayout()
        Me.tabAddTag2.SuspendLayout()
        Me.grpAdd2Tag.SuspendLayout()
        Me.grpAdd2Expl.SuspendLayout()
        Me.tabSkipTag.SuspendLayout()
        Me.grpSkipEtype.SuspendLayout()
        Me.grpSkipTag.SuspendLayout()
        Me.grpSkipSubTag.SuspendLayout()
        Me.tabOthOpt.SuspendLayout()
        Me.grpOpt.SuspendLayout()
        CType(Me.nudOptPlac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOptBCDB.SuspendLayout()
        Me.grpGedProDatei.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.tabBase.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabHofNam.SuspendLayout()
        Me.grpHofNamMeth.SuspendLayout()
        Me.grpHofNam5.SuspendLayout()
        Me.grpHofNam3.SuspendLayout()
        Me.grpHofNam1.SuspendLayout()
        Me.grpHofNam4.SuspendLayout()
        Me.grpHofNam2.SuspendLayout()
        Me.tabName.SuspendLayout()
        Me.grpName.SuspendLayout()
        Me.grpNameMeth.SuspendLayout()
        Me.tabPartner.SuspendLayout()
        Me.grpNonMarEnd.SuspendLayout()
        Me.tabSpezDef1.SuspendLayout()
        Me.tabInterpret2.SuspendLayout()
        Me.tabAdop.SuspendLayout()
        Me.tabAdoKiEl.SuspendLayout()
        Me.tabAdopDet.SuspendLayout()
        Me.pnlAdop.SuspendLayout()
        Me.pnlKiEl1.SuspendLayout()
        Me.grpAdop2.SuspendLayout()
        Me.tabEltKind.SuspendLayout()
        Me.pnlKiElBez.SuspendLayout()
        Me.grpElKiGrps.SuspendLayout()
        Me.grpElKiAdds.SuspendLayout()
        Me.tabSpezDef2.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.tabSpezDef3.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.tabSkipSubTag.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe.Image = My.Resources.Resources.qm_help_bl
        Me.cmdHilfe.Location = New System.Drawing.Point(32, 449)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 24)
        Me.cmdHilfe.TabIndex = 2
        '
        'tabGeneral
        '
        Me.tabGeneral.BackColor = System.Drawing.SystemColors.Control
        Me.tabGeneral.Controls.Add(Me.lblGenRmrk1)
        Me.tabGeneral.Controls.Add(Me.lblGenRmrk4)
        Me.tabGeneral.Controls.Add(Me.lblGenRmrk3)
        Me.tabGeneral.Controls.Add(Me.lblGenRmrk2)
        Me.tabGeneral.Controls.Add(Me.grpStdTag)
        Me.tabGeneral.Controls.Add(Me.grpSpezDef)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Size = New System.Drawing.Size(566, 329)
        Me.tabGeneral.TabIndex = 7
        Me.tabGeneral.Text = "Generell"
        '
        'lblGenRmrk1
        '
        Me.lblGenRmrk1.Location = New System.Drawing.Point(8, 4)
        Me.lblGenRmrk1.Name = "lblGenRmrk1"
        Me.lblGenRmrk1.Size = New System.Drawing.Size(184, 16)
        Me.lblGenRmrk1.TabIndex = 38
        Me.lblGenRmrk1.Text = "Hier erfolgt die Auswahl der:"
        '
        'lblGenRmrk4
        '
        Me.lblGenRmrk4.Location = New System.Drawing.Point(8, 36)
        Me.lblGenRmrk4.Name = "lblGenRmrk4"
        Me.lblGenRmrk4.Size = New System.Drawing.Size(528, 16)
        Me.lblGenRmrk4.TabIndex = 0
        Me.lblGenRmrk4.Text = "Nur die ausgewählten Elemente werden beim Einlesen und der Ausgabe der Daten ber" & _
    "ücksichtigt."
        '
        'lblGenRmrk3
        '
        Me.lblGenRmrk3.Location = New System.Drawing.Point(192, 20)
        Me.lblGenRmrk3.Name = "lblGenRmrk3"
        Me.lblGenRmrk3.Size = New System.Drawing.Size(296, 16)
        Me.lblGenRmrk3.TabIndex = 36
        Me.lblGenRmrk3.Text = "Datengruppen mit den Standard GEDCOM Tags"
        '
        'lblGenRmrk2
        '
        Me.lblGenRmrk2.Location = New System.Drawing.Point(192, 4)
        Me.lblGenRmrk2.Name = "lblGenRmrk2"
        Me.lblGenRmrk2.Size = New System.Drawing.Size(288, 16)
        Me.lblGenRmrk2.TabIndex = 35
        Me.lblGenRmrk2.Text = "Datenfelder mit spezieller GEDCOM Definition"
        '
        'grpStdTag
        '
        Me.grpStdTag.Controls.Add(Me.cmdStdDefEinAus)
        Me.grpStdTag.Controls.Add(Me.lblGeneRmrk3)
        Me.grpStdTag.Controls.Add(Me.chkStdIeven)
        Me.grpStdTag.Controls.Add(Me.chkStdLds)
        Me.grpStdTag.Controls.Add(Me.chkStdIattr)
        Me.grpStdTag.Controls.Add(Me.chkStdFeven)
        Me.grpStdTag.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpStdTag.Location = New System.Drawing.Point(12, 234)
        Me.grpStdTag.Name = "grpStdTag"
        Me.grpStdTag.Size = New System.Drawing.Size(543, 72)
        Me.grpStdTag.TabIndex = 1
        Me.grpStdTag.TabStop = False
        Me.grpStdTag.Text = "Standard GEDCOM Tags für"
        '
        'cmdStdDefEinAus
        '
        Me.cmdStdDefEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStdDefEinAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStdDefEinAus.Image = CType(resources.GetObject("cmdStdDefEinAus.Image"), System.Drawing.Image)
        Me.cmdStdDefEinAus.Location = New System.Drawing.Point(510, 16)
        Me.cmdStdDefEinAus.Name = "cmdStdDefEinAus"
        Me.cmdStdDefEinAus.Size = New System.Drawing.Size(22, 22)
        Me.cmdStdDefEinAus.TabIndex = 4
        '
        'lblGeneRmrk3
        '
        Me.lblGeneRmrk3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGeneRmrk3.Location = New System.Drawing.Point(8, 16)
        Me.lblGeneRmrk3.Name = "lblGeneRmrk3"
        Me.lblGeneRmrk3.Size = New System.Drawing.Size(464, 28)
        Me.lblGeneRmrk3.TabIndex = 31
        Me.lblGeneRmrk3.Text = "Auswahl der Datengruppen mit " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Standard GEDCOM Tags"
        '
        'chkStdIeven
        '
        Me.chkStdIeven.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkStdIeven.AutoSize = True
        Me.chkStdIeven.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStdIeven.Location = New System.Drawing.Point(160, 48)
        Me.chkStdIeven.Name = "chkStdIeven"
        Me.chkStdIeven.Size = New System.Drawing.Size(128, 17)
        Me.chkStdIeven.TabIndex = 1
        Me.chkStdIeven.Text = "INDI Ereignis Struktur"
        '
        'chkStdLds
        '
        Me.chkStdLds.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkStdLds.AutoSize = True
        Me.chkStdLds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStdLds.Location = New System.Drawing.Point(432, 48)
        Me.chkStdLds.Name = "chkStdLds"
        Me.chkStdLds.Size = New System.Drawing.Size(87, 17)
        Me.chkStdLds.TabIndex = 3
        Me.chkStdLds.Text = "LDS Struktur"
        '
        'chkStdIattr
        '
        Me.chkStdIattr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkStdIattr.AutoSize = True
        Me.chkStdIattr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStdIattr.Location = New System.Drawing.Point(8, 48)
        Me.chkStdIattr.Name = "chkStdIattr"
        Me.chkStdIattr.Size = New System.Drawing.Size(127, 17)
        Me.chkStdIattr.TabIndex = 0
        Me.chkStdIattr.Text = "INDI  Attribut Struktur"
        '
        'chkStdFeven
        '
        Me.chkStdFeven.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkStdFeven.AutoSize = True
        Me.chkStdFeven.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStdFeven.Location = New System.Drawing.Point(312, 48)
        Me.chkStdFeven.Name = "chkStdFeven"
        Me.chkStdFeven.Size = New System.Drawing.Size(88, 17)
        Me.chkStdFeven.TabIndex = 2
        Me.chkStdFeven.Text = "FAM Struktur"
        '
        'grpSpezDef
        '
        Me.grpSpezDef.Controls.Add(Me.grpSpezDef2)
        Me.grpSpezDef.Controls.Add(Me.cmdSpezDefEinAus)
        Me.grpSpezDef.Controls.Add(Me.grpSpezDef1)
        Me.grpSpezDef.Controls.Add(Me.chkSpezSpGp)
        Me.grpSpezDef.Controls.Add(Me.lblGeneRmrk1)
        Me.grpSpezDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSpezDef.Location = New System.Drawing.Point(12, 54)
        Me.grpSpezDef.Name = "grpSpezDef"
        Me.grpSpezDef.Size = New System.Drawing.Size(543, 178)
        Me.grpSpezDef.TabIndex = 0
        Me.grpSpezDef.TabStop = False
        Me.grpSpezDef.Text = "Spezielle GEDCOM Definitionen für"
        '
        'grpSpezDef2
        '
        Me.grpSpezDef2.Controls.Add(Me.chkSpezDsSp)
        Me.grpSpezDef2.Controls.Add(Me.chkSpezAddr)
        Me.grpSpezDef2.Controls.Add(Me.chkSpezRuf)
        Me.grpSpezDef2.Controls.Add(Me.chkSpezKartNr)
        Me.grpSpezDef2.Controls.Add(Me.chkSpezOccu)
        Me.grpSpezDef2.Controls.Add(Me.chkSpezDiv)
        Me.grpSpezDef2.Controls.Add(Me.chkSpezAdop)
        Me.grpSpezDef2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSpezDef2.Location = New System.Drawing.Point(282, 46)
        Me.grpSpezDef2.Name = "grpSpezDef2"
        Me.grpSpezDef2.Size = New System.Drawing.Size(250, 94)
        Me.grpSpezDef2.TabIndex = 50
        Me.grpSpezDef2.TabStop = False
        Me.grpSpezDef2.Text = "Gedcom Interpret (2)"
        '
        'chkSpezDsSp
        '
        Me.chkSpezDsSp.AutoSize = True
        Me.chkSpezDsSp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezDsSp.Location = New System.Drawing.Point(115, 70)
        Me.chkSpezDsSp.Name = "chkSpezDsSp"
        Me.chkSpezDsSp.Size = New System.Drawing.Size(136, 17)
        Me.chkSpezDsSp.TabIndex = 6
        Me.chkSpezDsSp.Text = "Datenschutz Individuell"
        '
        'chkSpezAddr
        '
        Me.chkSpezAddr.AutoSize = True
        Me.chkSpezAddr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezAddr.Location = New System.Drawing.Point(8, 34)
        Me.chkSpezAddr.Name = "chkSpezAddr"
        Me.chkSpezAddr.Size = New System.Drawing.Size(64, 17)
        Me.chkSpezAddr.TabIndex = 0
        Me.chkSpezAddr.Text = "Adresse"
        '
        'chkSpezRuf
        '
        Me.chkSpezRuf.AutoSize = True
        Me.chkSpezRuf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezRuf.Location = New System.Drawing.Point(115, 34)
        Me.chkSpezRuf.Name = "chkSpezRuf"
        Me.chkSpezRuf.Size = New System.Drawing.Size(69, 17)
        Me.chkSpezRuf.TabIndex = 4
        Me.chkSpezRuf.Text = "Rufname"
        '
        'chkSpezKartNr
        '
        Me.chkSpezKartNr.AutoSize = True
        Me.chkSpezKartNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezKartNr.Location = New System.Drawing.Point(115, 52)
        Me.chkSpezKartNr.Name = "chkSpezKartNr"
        Me.chkSpezKartNr.Size = New System.Drawing.Size(67, 17)
        Me.chkSpezKartNr.TabIndex = 5
        Me.chkSpezKartNr.Text = "Kartei-Nr"
        '
        'chkSpezOccu
        '
        Me.chkSpezOccu.AutoSize = True
        Me.chkSpezOccu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezOccu.Location = New System.Drawing.Point(8, 52)
        Me.chkSpezOccu.Name = "chkSpezOccu"
        Me.chkSpezOccu.Size = New System.Drawing.Size(51, 17)
        Me.chkSpezOccu.TabIndex = 2
        Me.chkSpezOccu.Text = "Beruf"
        '
        'chkSpezDiv
        '
        Me.chkSpezDiv.AutoSize = True
        Me.chkSpezDiv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezDiv.Location = New System.Drawing.Point(8, 70)
        Me.chkSpezDiv.Name = "chkSpezDiv"
        Me.chkSpezDiv.Size = New System.Drawing.Size(100, 17)
        Me.chkSpezDiv.TabIndex = 3
        Me.chkSpezDiv.Text = "Diverse Gruppe"
        '
        'chkSpezAdop
        '
        Me.chkSpezAdop.AutoSize = True
        Me.chkSpezAdop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezAdop.Location = New System.Drawing.Point(8, 16)
        Me.chkSpezAdop.Name = "chkSpezAdop"
        Me.chkSpezAdop.Size = New System.Drawing.Size(184, 17)
        Me.chkSpezAdop.TabIndex = 1
        Me.chkSpezAdop.Text = "Adoption + Eltern-Kind Beziehung"
        '
        'cmdSpezDefEinAus
        '
        Me.cmdSpezDefEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSpezDefEinAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSpezDefEinAus.Image = CType(resources.GetObject("cmdSpezDefEinAus.Image"), System.Drawing.Image)
        Me.cmdSpezDefEinAus.Location = New System.Drawing.Point(510, 145)
        Me.cmdSpezDefEinAus.Name = "cmdSpezDefEinAus"
        Me.cmdSpezDefEinAus.Size = New System.Drawing.Size(22, 22)
        Me.cmdSpezDefEinAus.TabIndex = 1
        '
        'grpSpezDef1
        '
        Me.grpSpezDef1.Controls.Add(Me.cmdExplHofname)
        Me.grpSpezDef1.Controls.Add(Me.chkSpezHofNam)
        Me.grpSpezDef1.Controls.Add(Me.chkSpezName)
        Me.grpSpezDef1.Controls.Add(Me.chkSpezBueOrt)
        Me.grpSpezDef1.Controls.Add(Me.chkSpezLebOrt)
        Me.grpSpezDef1.Controls.Add(Me.chkSpezMarNam)
        Me.grpSpezDef1.Controls.Add(Me.chkSpezRel)
        Me.grpSpezDef1.Controls.Add(Me.chkSpezNonMar)
        Me.grpSpezDef1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSpezDef1.Location = New System.Drawing.Point(10, 46)
        Me.grpSpezDef1.Name = "grpSpezDef1"
        Me.grpSpezDef1.Size = New System.Drawing.Size(262, 94)
        Me.grpSpezDef1.TabIndex = 49
        Me.grpSpezDef1.TabStop = False
        Me.grpSpezDef1.Text = "Gedcom Interpret (1)"
        '
        'cmdExplHofname
        '
        Me.cmdExplHofname.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExplHofname.Location = New System.Drawing.Point(86, 50)
        Me.cmdExplHofname.Name = "cmdExplHofname"
        Me.cmdExplHofname.Size = New System.Drawing.Size(18, 20)
        Me.cmdExplHofname.TabIndex = 51
        Me.cmdExplHofname.Text = "?"
        Me.cmdExplHofname.UseVisualStyleBackColor = True
        '
        'chkSpezHofNam
        '
        Me.chkSpezHofNam.AutoSize = True
        Me.chkSpezHofNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezHofNam.Location = New System.Drawing.Point(8, 52)
        Me.chkSpezHofNam.Name = "chkSpezHofNam"
        Me.chkSpezHofNam.Size = New System.Drawing.Size(69, 17)
        Me.chkSpezHofNam.TabIndex = 52
        Me.chkSpezHofNam.Text = "Hofname"
        Me.chkSpezHofNam.UseVisualStyleBackColor = True
        '
        'chkSpezName
        '
        Me.chkSpezName.AutoSize = True
        Me.chkSpezName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezName.Location = New System.Drawing.Point(126, 34)
        Me.chkSpezName.Name = "chkSpezName"
        Me.chkSpezName.Size = New System.Drawing.Size(54, 17)
        Me.chkSpezName.TabIndex = 51
        Me.chkSpezName.Text = "Name"
        Me.chkSpezName.UseVisualStyleBackColor = True
        '
        'chkSpezBueOrt
        '
        Me.chkSpezBueOrt.AutoSize = True
        Me.chkSpezBueOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezBueOrt.Location = New System.Drawing.Point(8, 16)
        Me.chkSpezBueOrt.Name = "chkSpezBueOrt"
        Me.chkSpezBueOrt.Size = New System.Drawing.Size(71, 17)
        Me.chkSpezBueOrt.TabIndex = 0
        Me.chkSpezBueOrt.Text = "Heimatort"
        '
        'chkSpezLebOrt
        '
        Me.chkSpezLebOrt.AutoSize = True
        Me.chkSpezLebOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezLebOrt.Location = New System.Drawing.Point(8, 34)
        Me.chkSpezLebOrt.Name = "chkSpezLebOrt"
        Me.chkSpezLebOrt.Size = New System.Drawing.Size(73, 17)
        Me.chkSpezLebOrt.TabIndex = 1
        Me.chkSpezLebOrt.Text = "Lebensort"
        '
        'chkSpezMarNam
        '
        Me.chkSpezMarNam.AutoSize = True
        Me.chkSpezMarNam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezMarNam.Location = New System.Drawing.Point(126, 16)
        Me.chkSpezMarNam.Name = "chkSpezMarNam"
        Me.chkSpezMarNam.Size = New System.Drawing.Size(90, 17)
        Me.chkSpezMarNam.TabIndex = 3
        Me.chkSpezMarNam.Text = "Familienname"
        '
        'chkSpezRel
        '
        Me.chkSpezRel.AutoSize = True
        Me.chkSpezRel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpezRel.Location = New System.Drawing.Point(8, 70)
        Me.chkSpezRel.Name = "chkSpezRel"
        Me.chkSpezRel.Size = New System.Drawing.Size(88, 17)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
