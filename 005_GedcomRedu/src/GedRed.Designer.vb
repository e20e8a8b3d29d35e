Partial Class GedRed
    Inherits System.Windows.Forms.Form

    'Anmerkung: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedRed))
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.grpGedDatei = New System.Windows.Forms.GroupBox()
        Me.cmdEditHead = New System.Windows.Forms.Button()
        Me.cmdDiffMerge = New System.Windows.Forms.Button()
        Me.cmdWinMerge = New System.Windows.Forms.Button()
        Me.lblGedDatei = New System.Windows.Forms.Label()
        Me.pnlGxpd = New System.Windows.Forms.Panel()
        Me.cmdGxpdReload = New System.Windows.Forms.Button()
        Me.lblGxpdFile = New System.Windows.Forms.Label()
        Me.cmdGxpdLade = New System.Windows.Forms.Button()
        Me.txtGxpdDatei = New System.Windows.Forms.TextBox()
        Me.cmdGxpdEdit = New System.Windows.Forms.Button()
        Me.cmdEditGedN = New System.Windows.Forms.Button()
        Me.lblGedNeu = New System.Windows.Forms.Label()
        Me.txtGedDatei = New System.Windows.Forms.TextBox()
        Me.cmdEditGed = New System.Windows.Forms.Button()
        Me.lblGedNeuFile = New System.Windows.Forms.Label()
        Me.chkInsGrsd = New System.Windows.Forms.CheckBox()
        Me.cmdGedLade = New System.Windows.Forms.Button()
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.grpGrsdDatei = New System.Windows.Forms.GroupBox()
        Me.cmbGrsdDatei = New System.Windows.Forms.ComboBox()
        Me.cmdGrsdSpeicher = New System.Windows.Forms.Button()
        Me.cmdInitGrsd = New System.Windows.Forms.Button()
        Me.cmdGrsdLade = New System.Windows.Forms.Button()
        Me.grpOptSel = New System.Windows.Forms.GroupBox()
        Me.chkGeschw = New System.Windows.Forms.CheckBox()
        Me.pnlHauptEltern = New System.Windows.Forms.Panel()
        Me.lblEltern1 = New System.Windows.Forms.Label()
        Me.chkElternU = New System.Windows.Forms.CheckBox()
        Me.lblEltern = New System.Windows.Forms.Label()
        Me.pnlNebEltern = New System.Windows.Forms.Panel()
        Me.chkNebElternU = New System.Windows.Forms.CheckBox()
        Me.lblNebEltern = New System.Windows.Forms.Label()
        Me.chkNebElternP = New System.Windows.Forms.CheckBox()
        Me.chkNebElternA = New System.Windows.Forms.CheckBox()
        Me.chkNebElternS = New System.Windows.Forms.CheckBox()
        Me.lblObje = New System.Windows.Forms.Label()
        Me.chkElternPartn = New System.Windows.Forms.CheckBox()
        Me.chkPartPart = New System.Windows.Forms.CheckBox()
        Me.chkParent = New System.Windows.Forms.CheckBox()
        Me.chkPartPartKind = New System.Windows.Forms.CheckBox()
        Me.chkObje = New System.Windows.Forms.CheckBox()
        Me.chkKind = New System.Windows.Forms.CheckBox()
        Me.chkAsso = New System.Windows.Forms.CheckBox()
        Me.chkEltPartKind = New System.Windows.Forms.CheckBox()
        Me.chkPartner = New System.Windows.Forms.CheckBox()
        Me.chkPartKind = New System.Windows.Forms.CheckBox()
        Me.grpStamm = New System.Windows.Forms.GroupBox()
        Me.chkStammMut = New System.Windows.Forms.CheckBox()
        Me.chkStammVat = New System.Windows.Forms.CheckBox()
        Me.cmdOptOff = New System.Windows.Forms.Button()
        Me.chkVorF = New System.Windows.Forms.CheckBox()
        Me.chkNachK = New System.Windows.Forms.CheckBox()
        Me.pnlGeneratVorF = New System.Windows.Forms.Panel()
        Me.nudGeneratVorF = New System.Windows.Forms.NumericUpDown()
        Me.lblGeneratVorF = New System.Windows.Forms.Label()
        Me.chkFamDatAll = New System.Windows.Forms.CheckBox()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.cmdPersAusw = New System.Windows.Forms.Button()
        Me.fbdMedienVerz = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblDsAkt2 = New System.Windows.Forms.Label()
        Me.lblDsAkt1 = New System.Windows.Forms.Label()
        Me.grpFamAsso = New System.Windows.Forms.GroupBox()
        Me.chkFamDatMin = New System.Windows.Forms.CheckBox()
        Me.chkAssoDat = New System.Windows.Forms.CheckBox()
        Me.lblExplGen = New System.Windows.Forms.Label()
        Me.cmdNeu = New System.Windows.Forms.Button()
        Me.grpOptOth = New System.Windows.Forms.GroupBox()
        Me.lblOptPlac = New System.Windows.Forms.Label()
        Me.nudOptPlac = New System.Windows.Forms.NumericUpDown()
        Me.lblExplLoc1 = New System.Windows.Forms.Label()
        Me.lblExplLoc = New System.Windows.Forms.Label()
        Me.grpOrtFeld = New System.Windows.Forms.GroupBox()
        Me.chkOrtResiF = New System.Windows.Forms.CheckBox()
        Me.chkOrtEvenI = New System.Windows.Forms.CheckBox()
        Me.chkOrtResiI = New System.Windows.Forms.CheckBox()
        Me.chkOrtEvenF = New System.Windows.Forms.CheckBox()
        Me.cmdOrtNameEinAus = New System.Windows.Forms.Button()
        Me.chkOrtHeirat = New System.Windows.Forms.CheckBox()
        Me.chkOrtBuerger = New System.Windows.Forms.CheckBox()
        Me.chkOrtLeben = New System.Windows.Forms.CheckBox()
        Me.chkOrtBestatt = New System.Windows.Forms.CheckBox()
        Me.chkOrtSterbe = New System.Windows.Forms.CheckBox()
        Me.chkOrtTauf = New System.Windows.Forms.CheckBox()
        Me.chkOrtGeburt = New System.Windows.Forms.CheckBox()
        Me.grpOrtFilt = New System.Windows.Forms.GroupBox()
        Me.lblOrtFilt = New System.Windows.Forms.Label()
        Me.txtOrtFilt = New System.Windows.Forms.TextBox()
        Me.rdbOrtNamInc = New System.Windows.Forms.RadioButton()
        Me.rdbOrtNamExc = New System.Windows.Forms.RadioButton()
        Me.lblPaRmk2 = New System.Windows.Forms.Label()
        Me.grpOut = New System.Windows.Forms.GroupBox()
        Me.chkDateListTxt = New System.Windows.Forms.CheckBox()
        Me.lblWarn = New System.Windows.Forms.Label()
        Me.nudWarn = New System.Windows.Forms.NumericUpDown()
        Me.lblSortOut = New System.Windows.Forms.Label()
        Me.rdbSortOut2 = New System.Windows.Forms.RadioButton()
        Me.rdbSortOut1 = New System.Windows.Forms.RadioButton()
        Me.chkOutLen = New System.Windows.Forms.CheckBox()
        Me.chkOut = New System.Windows.Forms.CheckBox()
        Me.grpNoSo = New System.Windows.Forms.GroupBox()
        Me.lblNoSoExpl = New System.Windows.Forms.Label()
        Me.chkSourSel = New System.Windows.Forms.CheckBox()
        Me.chkNoteSel = New System.Windows.Forms.CheckBox()
        Me.grpRepTxt = New System.Windows.Forms.GroupBox()
        Me.txtRepVn = New System.Windows.Forms.TextBox()
        Me.txtRepLoc = New System.Windows.Forms.TextBox()
        Me.lblRepVn = New System.Windows.Forms.Label()
        Me.lblRepLoc = New System.Windows.Forms.Label()
        Me.chkDprRule = New System.Windows.Forms.CheckBox()
        Me.cmdDprPers = New System.Windows.Forms.Button()
        Me.lblDsSpImpos = New System.Windows.Forms.Label()
        Me.lblDsSpNotSel = New System.Windows.Forms.Label()
        Me.lblDsSpNoProf = New System.Windows.Forms.Label()
        Me.lblDsSpSelect = New System.Windows.Forms.Label()
        Me.chkDprPers = New System.Windows.Forms.CheckBox()
        Me.grpDsJahre = New System.Windows.Forms.GroupBox()
        Me.nudGeburt = New System.Windows.Forms.NumericUpDown()
        Me.nudHeirat = New System.Windows.Forms.NumericUpDown()
        Me.nudTod = New System.Windows.Forms.NumericUpDown()
        Me.lblJahrHeirat = New System.Windows.Forms.Label()
        Me.lblJahrGeburt = New System.Windows.Forms.Label()
        Me.lblJahrTod = New System.Windows.Forms.Label()
        Me.lblGeburt = New System.Windows.Forms.Label()
        Me.lblTod = New System.Windows.Forms.Label()
        Me.lblHeirat = New System.Windows.Forms.Label()
        Me.grpDsOption = New System.Windows.Forms.GroupBox()
        Me.chkDprSupIndi = New System.Windows.Forms.CheckBox()
        Me.chkDprDateYr = New System.Windows.Forms.CheckBox()
        Me.chkDprBaseDat = New System.Windows.Forms.CheckBox()
        Me.chkDprSuprLoc = New System.Windows.Forms.CheckBox()
        Me.chkDprReplLoc = New System.Windows.Forms.CheckBox()
        Me.chkDpr1Vnam = New System.Windows.Forms.CheckBox()
        Me.chkDprRepVnam = New System.Windows.Forms.CheckBox()
        Me.chkDprSupDate = New System.Windows.Forms.CheckBox()
        Me.grpDsMethode = New System.Windows.Forms.GroupBox()
        Me.rdbDs4 = New System.Windows.Forms.RadioButton()
        Me.rdbDs3 = New System.Windows.Forms.RadioButton()
        Me.rdbDs2 = New System.Windows.Forms.RadioButton()
        Me.rdbDs1 = New System.Windows.Forms.RadioButton()
        Me.chkDprSfAddNoDate = New System.Windows.Forms.CheckBox()
        Me.pnlDsSp = New System.Windows.Forms.Panel()
        Me.grpRepTxtI = New System.Windows.Forms.GroupBox()
        Me.txtRepNam = New System.Windows.Forms.TextBox()
        Me.lblRepNam = New System.Windows.Forms.Label()
        Me.lblDsSpCode = New System.Windows.Forms.Label()
        Me.grpDsSpCod = New System.Windows.Forms.GroupBox()
        Me.lblDsSpCod4 = New System.Windows.Forms.Label()
        Me.lblDsSpCod3 = New System.Windows.Forms.Label()
        Me.lblDsSpCod2 = New System.Windows.Forms.Label()
        Me.chkDsSpCod4 = New System.Windows.Forms.CheckBox()
        Me.chkDsSpCod2 = New System.Windows.Forms.CheckBox()
        Me.chkDsSpCod3 = New System.Windows.Forms.CheckBox()
        Me.chkDsSpCod1 = New System.Windows.Forms.CheckBox()
        Me.lblDsSpCod1 = New System.Windows.Forms.Label()
        Me.grpDsSp = New System.Windows.Forms.GroupBox()
        Me.lblDsSpec1 = New System.Windows.Forms.Label()
        Me.chkDsIndi = New System.Windows.Forms.CheckBox()
        Me.cmdEditLog = New System.Windows.Forms.Button()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdEditList = New System.Windows.Forms.Button()
        Me.tabContRed = New System.Windows.Forms.TabControl()
        Me.tabPers = New System.Windows.Forms.TabPage()
        Me.grpAuswahl = New System.Windows.Forms.GroupBox()
        Me.lblAuswEli = New System.Windows.Forms.Label()
        Me.lblAuswDaten = New System.Windows.Forms.Label()
        Me.lblAuswZusatz = New System.Windows.Forms.Label()
        Me.lblAuswOrt = New System.Windows.Forms.Label()
        Me.grpVerknuepf = New System.Windows.Forms.GroupBox()
        Me.pnlOzPers = New System.Windows.Forms.Panel()
        Me.lblVerknOZP = New System.Windows.Forms.Label()
        Me.rdbOzPers2 = New System.Windows.Forms.RadioButton()
        Me.rdbOzPers1 = New System.Windows.Forms.RadioButton()
        Me.pnlOrtZus = New System.Windows.Forms.Panel()
        Me.lblVerknOZ = New System.Windows.Forms.Label()
        Me.rdbOrtZus2 = New System.Windows.Forms.RadioButton()
        Me.rdbOrtZus1 = New System.Windows.Forms.RadioButton()
        Me.lblVerknuepf = New System.Windows.Forms.Label()
        Me.grpAnceDesc = New System.Windows.Forms.GroupBox()
        Me.pnlGeneratNachK = New System.Windows.Forms.Panel()
        Me.nudGeneratNachK = New System.Windows.Forms.NumericUpDown()
        Me.lblGeneratNachK = New System.Windows.Forms.Label()
        Me.lblDaDef1 = New System.Windows.Forms.Label()
        Me.tabMed = New System.Windows.Forms.TabPage()
        Me.grpMedia = New System.Windows.Forms.GroupBox()
        Me.chkObjeDel = New System.Windows.Forms.CheckBox()
        Me.chkObjeCopy = New System.Windows.Forms.CheckBox()
        Me.pnlObje = New System.Windows.Forms.Panel()
        Me.pnlObjeFile = New System.Windows.Forms.Panel()
        Me.lblObjeTag1 = New System.Windows.Forms.Label()
        Me.lblObjeTag = New System.Windows.Forms.Label()
        Me.rdbObjeTag4 = New System.Windows.Forms.RadioButton()
        Me.rdbObjeTag3 = New System.Windows.Forms.RadioButton()
        Me.rdbObjeTag1 = New System.Windows.Forms.RadioButton()
        Me.rdbObjeTag2 = New System.Windows.Forms.RadioButton()
        Me.pnlObjeT = New System.Windows.Forms.Panel()
        Me.cmdDelGdzFold = New System.Windows.Forms.Button()
        Me.cmdLoeObjePathT = New System.Windows.Forms.Button()
        Me.cmdObjePathT = New System.Windows.Forms.Button()
        Me.txtObjePathT = New System.Windows.Forms.TextBox()
        Me.rdbObjeT3 = New System.Windows.Forms.RadioButton()
        Me.rdbObjeT0 = New System.Windows.Forms.RadioButton()
        Me.rdbObjeT1 = New System.Windows.Forms.RadioButton()
        Me.rdbObjeT2 = New System.Windows.Forms.RadioButton()
        Me.lblObjePathT = New System.Windows.Forms.Label()
        Me.cmdLoeObjePathF = New System.Windows.Forms.Button()
        Me.lblObjePathF = New System.Windows.Forms.Label()
        Me.cmdObjePathF = New System.Windows.Forms.Button()
        Me.txtObjePathF = New System.Windows.Forms.TextBox()
        Me.tabLoc = New System.Windows.Forms.TabPage()
        Me.lblEliRmk2 = New System.Windows.Forms.Label()
        Me.lblAddSel2 = New System.Windows.Forms.Label()
        Me.tabAddSel = New System.Windows.Forms.TabPage()
        Me.lblEliRmk3 = New System.Windows.Forms.Label()
        Me.lblPaRmk3 = New System.Windows.Forms.Label()
        Me.lblLoc3 = New System.Windows.Forms.Label()
        Me.cmdAddNeu = New System.Windows.Forms.Button()
        Me.cmdPrüf = New System.Windows.Forms.Button()
        Me.grpLogik = New System.Windows.Forms.GroupBox()
        Me.cmdLoeB1 = New System.Windows.Forms.Button()
        Me.cmdLoeB2 = New System.Windows.Forms.Button()
        Me.cmdLoeB0 = New System.Windows.Forms.Button()
        Me.cmbW22 = New System.Windows.Forms.ComboBox()
        Me.cmbW21 = New System.Windows.Forms.ComboBox()
        Me.cmbW20 = New System.Windows.Forms.ComboBox()
        Me.cmbWv2 = New System.Windows.Forms.ComboBox()
        Me.cmbWv1 = New System.Windows.Forms.ComboBox()
        Me.cmbWv0 = New System.Windows.Forms.ComboBox()
        Me.cmbW12 = New System.Windows.Forms.ComboBox()
        Me.cmbW11 = New System.Windows.Forms.ComboBox()
        Me.cmbW10 = New System.Windows.Forms.ComboBox()
        Me.lblF4 = New System.Windows.Forms.Label()
        Me.lblF5 = New System.Windows.Forms.Label()
        Me.lblF6 = New System.Windows.Forms.Label()
        Me.lblWv = New System.Windows.Forms.Label()
        Me.lblW2 = New System.Windows.Forms.Label()
        Me.lblW1 = New System.Windows.Forms.Label()
        Me.lblWe2 = New System.Windows.Forms.Label()
        Me.lblWe1 = New System.Windows.Forms.Label()
        Me.lblWe0 = New System.Windows.Forms.Label()
        Me.grpAddSel = New System.Windows.Forms.GroupBox()
        Me.lblAdd4N = New System.Windows.Forms.Label()
        Me.cmdAdd4 = New System.Windows.Forms.Button()
        Me.cmdAdd3 = New System.Windows.Forms.Button()
        Me.cmdAdd2 = New System.Windows.Forms.Button()
        Me.pnlAdd4 = New System.Windows.Forms.Panel()
        Me.txtAddT43 = New System.Windows.Forms.TextBox()
        Me.txtAddT4T = New System.Windows.Forms.TextBox()
        Me.txtAddT41 = New System.Windows.Forms.TextBox()
        Me.txtAddT42 = New System.Windows.Forms.TextBox()
        Me.cmbAdd4 = New System.Windows.Forms.ComboBox()
        Me.cmdAdd1 = New System.Windows.Forms.Button()
        Me.pnlAdd3 = New System.Windows.Forms.Panel()
        Me.txtAddT33 = New System.Windows.Forms.TextBox()
        Me.txtAddT3T = New System.Windows.Forms.TextBox()
        Me.txtAddT31 = New System.Windows.Forms.TextBox()
        Me.txtAddT32 = New System.Windows.Forms.TextBox()
        Me.pnlAdd2 = New System.Windows.Forms.Panel()
        Me.txtAddT23 = New System.Windows.Forms.TextBox()
        Me.txtAddT2T = New System.Windows.Forms.TextBox()
        Me.txtAddT21 = New System.Windows.Forms.TextBox()
        Me.txtAddT22 = New System.Windows.Forms.TextBox()
        Me.pnlAdd1 = New System.Windows.Forms.Panel()
        Me.txtAddT13 = New System.Windows.Forms.TextBox()
        Me.txtAddT1T = New System.Windows.Forms.TextBox()
        Me.txtAddT12 = New System.Windows.Forms.TextBox()
        Me.txtAddT11 = New System.Windows.Forms.TextBox()
        Me.cmbAdd3 = New System.Windows.Forms.ComboBox()
        Me.lblAddIF = New System.Windows.Forms.Label()
        Me.cmbAdd2 = New System.Windows.Forms.ComboBox()
        Me.cmbAdd1 = New System.Windows.Forms.ComboBox()
        Me.cmdExplAdd = New System.Windows.Forms.Button()
        Me.lblAdd2N = New System.Windows.Forms.Label()
        Me.lblAdd3N = New System.Windows.Forms.Label()
        Me.lblAdd1N = New System.Windows.Forms.Label()
        Me.lblAddSel = New System.Windows.Forms.Label()
        Me.lblAddT3 = New System.Windows.Forms.Label()
        Me.lblAddTT = New System.Windows.Forms.Label()
        Me.lblAddT1 = New System.Windows.Forms.Label()
        Me.lblAddT2 = New System.Windows.Forms.Label()
        Me.grpVergleich = New System.Windows.Forms.GroupBox()
        Me.cmdLoe1 = New System.Windows.Forms.Button()
        Me.cmdLoe2 = New System.Windows.Forms.Button()
        Me.cmdLoe3 = New System.Windows.Forms.Button()
        Me.cmdLoe0 = New System.Windows.Forms.Button()
        Me.cmbDf1 = New System.Windows.Forms.ComboBox()
        Me.cmbDf0 = New System.Windows.Forms.ComboBox()
        Me.lblDate1 = New System.Windows.Forms.Label()
        Me.lblDate0 = New System.Windows.Forms.Label()
        Me.lblBd1 = New System.Windows.Forms.Label()
        Me.lblVd1 = New System.Windows.Forms.Label()
        Me.txtVd1 = New System.Windows.Forms.TextBox()
        Me.txtBd1 = New System.Windows.Forms.TextBox()
        Me.txtDf3 = New System.Windows.Forms.TextBox()
        Me.cmbDf3 = New System.Windows.Forms.ComboBox()
        Me.lblBd0 = New System.Windows.Forms.Label()
        Me.lblVd0 = New System.Windows.Forms.Label()
        Me.lblDf3 = New System.Windows.Forms.Label()
        Me.lblDf2 = New System.Windows.Forms.Label()
        Me.lblDf1 = New System.Windows.Forms.Label()
        Me.lblDf0 = New System.Windows.Forms.Label()
        Me.lblDv = New System.Windows.Forms.Label()
        Me.lblSt = New System.Windows.Forms.Label()
        Me.lblDf = New System.Windows.Forms.Label()
        Me.txtVd0 = New System.Windows.Forms.TextBox()
        Me.txtBd0 = New System.Windows.Forms.TextBox()
        Me.txtDf2 = New System.Windows.Forms.TextBox()
        Me.cmbDf2 = New System.Windows.Forms.ComboBox()
        Me.txtDf1 = New System.Windows.Forms.TextBox()
        Me.txtDf0 = New System.Windows.Forms.TextBox()
        Me.lblF1 = New System.Windows.Forms.Label()
        Me.lblF2 = New System.Windows.Forms.Label()
        Me.lblF3 = New System.Windows.Forms.Label()
        Me.lblF0 = New System.Windows.Forms.Label()
        Me.cmbDv3 = New System.Windows.Forms.ComboBox()
        Me.cmbDv2 = New System.Windows.Forms.ComboBox()
        Me.cmbDv1 = New System.Windows.Forms.ComboBox()
        Me.cmbDv0 = New System.Windows.Forms.ComboBox()
        Me.tabEli = New System.Windows.Forms.TabPage()
        Me.lblAddSel4 = New System.Windows.Forms.Label()
        Me.lblPaRmk4 = New System.Windows.Forms.Label()
        Me.lblLoc4 = New System.Windows.Forms.Label()
        Me.lblEliExpl1 = New System.Windows.Forms.Label()
        Me.grpEliSel = New System.Windows.Forms.GroupBox()
        Me.lblEliExpl4 = New System.Windows.Forms.Label()
        Me.lblEliExpl3 = New System.Windows.Forms.Label()
        Me.lblEliExpl2 = New System.Windows.Forms.Label()
        Me.cmdEli1 = New System.Windows.Forms.Button()
        Me.pnlEli1 = New System.Windows.Forms.Panel()
        Me.txtEliT12 = New System.Windows.Forms.TextBox()
        Me.txtEliT11 = New System.Windows.Forms.TextBox()
        Me.lblEliT1 = New System.Windows.Forms.Label()
        Me.lblEliT2 = New System.Windows.Forms.Label()
        Me.tabDatSel = New System.Windows.Forms.TabPage()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpDatSel = New System.Windows.Forms.GroupBox()
        Me.lblTagRexExpl = New System.Windows.Forms.Label()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.lblTagRec = New System.Windows.Forms.Label()
        Me.pnlTagRec = New System.Windows.Forms.Panel()
        Me.chkRecAsso = New System.Windows.Forms.CheckBox()
        Me.chkRecLoc = New System.Windows.Forms.CheckBox()
        Me.chkRecRepo = New System.Windows.Forms.CheckBox()
        Me.chkRecSour = New System.Windows.Forms.CheckBox()
        Me.chkRecNote = New System.Windows.Forms.CheckBox()
        Me.cmdTypeTxt = New System.Windows.Forms.Button()
        Me.cmdLvl2Tag = New System.Windows.Forms.Button()
        Me.cmdLvl1Tag = New System.Windows.Forms.Button()
        Me.cmdTagRec = New System.Windows.Forms.Button()
        Me.clbTypeTxt = New System.Windows.Forms.CheckedListBox()
        Me.clbLvl2Tag = New System.Windows.Forms.CheckedListBox()
        Me.lblTypeTxt = New System.Windows.Forms.Label()
        Me.clbLvl1Tag = New System.Windows.Forms.CheckedListBox()
        Me.lblLvl2Tag = New System.Windows.Forms.Label()
        Me.lblLvl1Tag = New System.Windows.Forms.Label()
        Me.grpDataSel = New System.Windows.Forms.GroupBox()
        Me.rdbDataSel2 = New System.Windows.Forms.RadioButton()
        Me.rdbDataSel1 = New System.Windows.Forms.RadioButton()
        Me.cmdShowExpl = New System.Windows.Forms.Button()
        Me.tabOpt = New System.Windows.Forms.TabPage()
        Me.tabOptions = New System.Windows.Forms.TabControl()
        Me.tabOptEin = New System.Windows.Forms.TabPage()
        Me.grpLog = New System.Windows.Forms.GroupBox()
        Me.chkSuppDateInLog = New System.Windows.Forms.CheckBox()
        Me.grpDateIn = New System.Windows.Forms.GroupBox()
        Me.chkDateInY = New System.Windows.Forms.CheckBox()
        Me.chkDateInM = New System.Windows.Forms.CheckBox()
        Me.chkDateInD = New System.Windows.Forms.CheckBox()
        Me.lblDateIn = New System.Windows.Forms.Label()
        Me.tabOptAus = New System.Windows.Forms.TabPage()
        Me.grpOutRed = New System.Windows.Forms.GroupBox()
        Me.chkOutChan = New System.Windows.Forms.CheckBox()
        Me.lblAusPlac = New System.Windows.Forms.Label()
        Me.nudAusPlac = New System.Windows.Forms.NumericUpDown()
        Me.chkSupVoidHWC = New System.Windows.Forms.CheckBox()
        Me.chkListYYYY = New System.Windows.Forms.CheckBox()
        Me.chkOutYYYY = New System.Windows.Forms.CheckBox()
        Me.chkOutUnkown = New System.Windows.Forms.CheckBox()
        Me.chkResnNote = New System.Windows.Forms.CheckBox()
        Me.chkResnLock = New System.Windows.Forms.CheckBox()
        Me.lblResn = New System.Windows.Forms.Label()
        Me.chkResnPriv = New System.Windows.Forms.CheckBox()
        Me.chkResnConf = New System.Windows.Forms.CheckBox()
        Me.chk1PersFam = New System.Windows.Forms.CheckBox()
        Me.chkTransCode = New System.Windows.Forms.CheckBox()
        Me.grpDiffMerge = New System.Windows.Forms.GroupBox()
        Me.pnlDiffMerge = New System.Windows.Forms.Panel()
        Me.rdbDiffMerge2 = New System.Windows.Forms.RadioButton()
        Me.rdbDiffMerge1 = New System.Windows.Forms.RadioButton()
        Me.lblDiffMerge = New System.Windows.Forms.Label()
        Me.tabDs = New System.Windows.Forms.TabPage()
        Me.TabContDs = New System.Windows.Forms.TabControl()
        Me.tabDs1 = New System.Windows.Forms.TabPage()
        Me.lblDprSfNoSelect = New System.Windows.Forms.Label()
        Me.lblDprSfSelect = New System.Windows.Forms.Label()
        Me.pnlDprList = New System.Windows.Forms.Panel()
        Me.cmbNameSrt = New System.Windows.Forms.ComboBox()
        Me.lblNameSrt = New System.Windows.Forms.Label()
        Me.cmdDprRule = New System.Windows.Forms.Button()
        Me.lblDsMethRmrk = New System.Windows.Forms.Label()
        Me.tabDs1Sf = New System.Windows.Forms.TabPage()
        Me.grpDprSf1 = New System.Windows.Forms.GroupBox()
        Me.grpDprSfEven = New System.Windows.Forms.GroupBox()
        Me.chkDprSfDeat = New System.Windows.Forms.CheckBox()
        Me.grpDprSfAft = New System.Windows.Forms.GroupBox()
        Me.chkDprSfAftDateB = New System.Windows.Forms.CheckBox()
        Me.chkDprSfAftAll = New System.Windows.Forms.CheckBox()
        Me.chkDprSfAftDate = New System.Windows.Forms.CheckBox()
        Me.lblDprSfExpl = New System.Windows.Forms.Label()
        Me.tabDs1Sf2 = New System.Windows.Forms.TabPage()
        Me.grpDprSf2 = New System.Windows.Forms.GroupBox()
        Me.grpDprSfPersElt = New System.Windows.Forms.GroupBox()
        Me.chkDprSfPaddP = New System.Windows.Forms.CheckBox()
        Me.chkDprSfAddEltKi = New System.Windows.Forms.CheckBox()
        Me.grpDprSfKind = New System.Windows.Forms.GroupBox()
        Me.chkDprSfRemNoDE = New System.Windows.Forms.CheckBox()
        Me.chkDprSfRemEltKi = New System.Windows.Forms.CheckBox()
        Me.chkDprSfRemPP = New System.Windows.Forms.CheckBox()
        Me.chkDprSfRemKiElt = New System.Windows.Forms.CheckBox()
        Me.tabDs2 = New System.Windows.Forms.TabPage()
        Me.cmdEditDef = New System.Windows.Forms.Button()
        Me.cmdDelDef = New System.Windows.Forms.Button()
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblDprSfDeat = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.grpGedDatei.SuspendLayout()
        Me.pnlGxpd.SuspendLayout()
        Me.grpGrsdDatei.SuspendLayout()
        Me.grpOptSel.SuspendLayout()
        Me.pnlHauptEltern.SuspendLayout()
        Me.pnlNebEltern.SuspendLayout()
        Me.grpStamm.SuspendLayout()
        Me.pnlGeneratVorF.SuspendLayout()
        CType(Me.nudGeneratVorF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFamAsso.SuspendLayout()
        Me.grpOptOth.SuspendLayout()
        CType(Me.nudOptPlac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOrtFeld.SuspendLayout()
        Me.grpOrtFilt.SuspendLayout()
        Me.grpOut.SuspendLayout()
        CType(Me.nudWarn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNoSo.SuspendLayout()
        Me.grpRepTxt.SuspendLayout()
        Me.grpDsJahre.SuspendLayout()
        CType(Me.nudGeburt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHeirat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDsOption.SuspendLayout()
        Me.grpDsMethode.SuspendLayout()
        Me.pnlDsSp.SuspendLayout()
        Me.grpRepTxtI.SuspendLayout()
        Me.grpDsSpCod.SuspendLayout()
        Me.grpDsSp.SuspendLayout()
        Me.tabContRed.SuspendLayout()
        Me.tabPers.SuspendLayout()
        Me.grpAuswahl.SuspendLayout()
        Me.grpVerknuepf.SuspendLayout()
        Me.pnlOzPers.SuspendLayout()
        Me.pnlOrtZus.SuspendLayout()
        Me.grpAnceDesc.SuspendLayout()
        Me.pnlGeneratNachK.SuspendLayout()
        CType(Me.nudGeneratNachK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMed.SuspendLayout()
        Me.grpMedia.SuspendLayout()
        Me.pnlObje.SuspendLayout()
        Me.pnlObjeFile.SuspendLayout()
        Me.pnlObjeT.SuspendLayout()
        Me.tabLoc.SuspendLayout()
        Me.tabAddSel.SuspendLayout()
        Me.grpLogik.SuspendLayout()
        Me.grpAddSel.SuspendLayout()
        Me.pnlAdd4.SuspendLayout()
        Me.pnlAdd3.SuspendLayout()
        Me.pnlAdd2.SuspendLayout()
        Me.pnlAdd1.SuspendLayout()
        Me.grpVergleich.SuspendLayout()
        Me.tabEli.SuspendLayout()
        Me.grpEliSel.SuspendLayout()
        Me.pnlEli1.SuspendLayout()
        Me.tabDatSel.SuspendLayout()
        Me.grpDatSel.SuspendLayout()
        Me.pnlTagRec.SuspendLayout()
        Me.grpDataSel.SuspendLayout()
        Me.tabOpt.SuspendLayout()
        Me.tabOptions.SuspendLayout()
        Me.tabOptEin.SuspendLayout()
        Me.grpLog.SuspendLayout()
        Me.grpDateIn.SuspendLayout()
        Me.tabOptAus.SuspendLayout()
        Me.grpOutRed.SuspendLayout()
        CType(Me.nudAusPlac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDiffMerge.SuspendLayout()
        Me.pnlDiffMerge.SuspendLayout()
        Me.tabDs.SuspendLayout()
        Me.TabContDs.SuspendLayout()
        Me.tabDs1.SuspendLayout()
        Me.pnlDprList.SuspendLayout()
        Me.tabDs1Sf.SuspendLayout()
        Me.grpDprSf1.SuspendLayout()
        Me.grpDprSfEven.SuspendLayout()
        Me.grpDprSfAft.SuspendLayout()
        Me.tabDs1Sf2.SuspendLayout()
        Me.grpDprSf2.SuspendLayout()
        Me.grpDprSfPersElt.SuspendLayout()
        Me.grpDprSfKind.SuspendLayout()
        Me.tabDs2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(489, 574)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(130, 13)
        Me.lblVersion.TabIndex = 17
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 589)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(624, 22)
        Me.StatusStrip1.TabIndex = 16
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(0, 17)
        '
        'tssLabelB
        '
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = False
        '
        'grpGedDatei
        '
        Me.grpGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGedDatei.Controls.Add(Me.cmdEditHead)
        Me.grpGedDatei.Controls.Add(Me.cmdDiffMerge)
        Me.grpGedDatei.Controls.Add(Me.cmdWinMerge)
        Me.grpGedDatei.Controls.Add(Me.lblGedDatei)
        Me.grpGedDatei.Controls.Add(Me.pnlGxpd)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGedN)
        Me.grpGedDatei.Controls.Add(Me.lblGedNeu)
        Me.grpGedDatei.Controls.Add(Me.txtGedDatei)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGed)
        Me.grpGedDatei.Controls.Add(Me.lblGedNeuFile)
        Me.grpGedDatei.Controls.Add(Me.chkInsGrsd)
        Me.grpGedDatei.Controls.Add(Me.cmdGedLade)
        Me.grpGedDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGedDatei.Location = New System.Drawing.Point(8, 8)
        Me.grpGedDatei.Name = "grpGedDatei"
        Me.grpGedDatei.Size = New System.Drawing.Size(608, 112)
        Me.grpGedDatei.TabIndex = 0
        Me.grpGedDatei.TabStop = False
        Me.grpGedDatei.Text = "Selektion der ged/gdz-Datei"
        '
        'cmdEditHead
        '
        Me.cmdEditHead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditHead.Location = New System.Drawing.Point(502, 18)
        Me.cmdEditHead.Name = "cmdEditHead"
        Me.cmdEditHead.Size = New System.Drawing.Size(20, 20)
        Me.cmdEditHead.TabIndex = 24
        Me.cmdEditHead.Text = "H"
        Me.cmdEditHead.Visible = False
        '
        'cmdDiffMerge
        '
        Me.cmdDiffMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDiffMerge.Image = CType(resources.GetObject("cmdDiffMerge.Image"), System.Drawing.Image)
        Me.cmdDiffMerge.Location = New System.Drawing.Point(513, 51)
        Me.cmdDiffMerge.Name = "cmdDiffMerge"
        Me.cmdDiffMerge.Size = New System.Drawing.Size(20, 20)
        Me.cmdDiffMerge.TabIndex = 3
        Me.cmdDiffMerge.UseVisualStyleBackColor = True
        Me.cmdDiffMerge.Visible = False
        '
        'cmdWinMerge
        '
        Me.cmdWinMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdWinMerge.Image = CType(resources.GetObject("cmdWinMerge.Image"), System.Drawing.Image)
        Me.cmdWinMerge.Location = New System.Drawing.Point(535, 51)
        Me.cmdWinMerge.Name = "cmdWinMerge"
        Me.cmdWinMerge.Size = New System.Drawing.Size(20, 20)
        Me.cmdWinMerge.TabIndex = 4
        Me.cmdWinMerge.UseVisualStyleBackColor = True
        '
        'lblGedDatei
        '
        Me.lblGedDatei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedDatei.Location = New System.Drawing.Point(2, MskMaxS)
        Me.lblGedDatei.Name = "lblGedDatei"
        Me.lblGedDatei.Size = New System.Drawing.Size(78, 13)
        Me.lblGedDatei.TabIndex = 13
        Me.lblGedDatei.Text = "ged/gdz-Datei"
        Me.lblGedDatei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlGxpd
        '
        Me.pnlGxpd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlGxpd.Controls.Add(Me.cmdGxpdReload)
        Me.pnlGxpd.Controls.Add(Me.lblGxpdFile)
        Me.pnlGxpd.Controls.Add(Me.cmdGxpdLade)
        Me.pnlGxpd.Controls.Add(Me.txtGxpdDatei)
        Me.pnlGxpd.Controls.Add(Me.cmdGxpdEdit)
        Me.pnlGxpd.Location = New System.Drawing.Point(1, 77)
        Me.pnlGxpd.Name = "pnlGxpd"
        Me.pnlGxpd.Size = New System.Drawing.Size(603, 32)
        Me.pnlGxpd.TabIndex = 7
        '
        'cmdGxpdReload
        '
        Me.cmdGxpdReload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGxpdReload.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGxpdReload.Enabled = False
        Me.cmdGxpdReload.Image = CType(resources.GetObject("cmdGxpdReload.Image"), System.Drawing.Image)
        Me.cmdGxpdReload.Location = New System.Drawing.Point(499, 5)
        Me.cmdGxpdReload.Name = "cmdGxpdReload"
        Me.cmdGxpdReload.Size = New System.Drawing.Size(22, 22)
        Me.cmdGxpdReload.TabIndex = 13
        Me.cmdGxpdReload.UseVisualStyleBackColor = True
        '
        'lblGxpdFile
        '
        Me.lblGxpdFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGxpdFile.Location = New System.Drawing.Point(2, 9)
        Me.lblGxpdFile.Name = "lblGxpdFile"
        Me.lblGxpdFile.Size = New System.Drawing.Size(95, 13)
        Me.lblGxpdFile.TabIndex = 12
        Me.lblGxpdFile.Text = "Profildatei - *.gxpd"
        Me.lblGxpdFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdGxpdLade
        '
        Me.cmdGxpdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGxpdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGxpdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGxpdLade.Image = CType(resources.GetObject("cmdGxpdLade.Image"), System.Drawing.Image)
        Me.cmdGxpdLade.Location = New System.Drawing.Point(529, 4)
        Me.cmdGxpdLade.Name = "cmdGxpdLade"
        Me.cmdGxpdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGxpdLade.TabIndex = 1
        Me.cmdGxpdLade.UseVisualStyleBackColor = True
        '
        'txtGxpdDatei
        '
        Me.txtGxpdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGxpdDatei.Location = New System.Drawing.Point(98, 6)
        Me.txtGxpdDatei.Name = "txtGxpdDatei"
        Me.txtGxpdDatei.ReadOnly = True
        Me.txtGxpdDatei.Size = New System.Drawing.Size(393, 20)
        Me.txtGxpdDatei.TabIndex = 10
        '
        'cmdGxpdEdit
        '
        Me.cmdGxpdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGxpdEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGxpdEdit.Location = New System.Drawing.Point(559, 4)
        Me.cmdGxpdEdit.Name = "cmdGxpdEdit"
        Me.cmdGxpdEdit.Size = New System.Drawing.Size(38, 24)
        Me.cmdGxpdEdit.TabIndex = 2
        Me.cmdGxpdEdit.Text = "gxpd"
        Me.cmdGxpdEdit.UseVisualStyleBackColor = True
        '
        'cmdEditGedN
        '
        Me.cmdEditGedN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditGedN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGedN.Location = New System.Drawing.Point(561, bsDaI)
        Me.cmdEditGedN.Name = "cmdEditGedN"
        Me.cmdEditGedN.Size = New System.Drawing.Size(35, 24)
        Me.cmdEditGedN.TabIndex = 2
        Me.cmdEditGedN.Text = "Edit"
        Me.cmdEditGedN.UseVisualStyleBackColor = True
        '
        'lblGedNeu
        '
        Me.lblGedNeu.AutoSize = True
        Me.lblGedNeu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedNeu.Location = New System.Drawing.Point(54, 43)
        Me.lblGedNeu.Name = "lblGedNeu"
        Me.lblGedNeu.Size = New System.Drawing.Size(212, 13)
        Me.lblGedNeu.TabIndex = 5
        Me.lblGedNeu.Text = "Die geänderte Datei wird gespeichert unter:"
        '
        'txtGedDatei
        '
        Me.txtGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGedDatei.Location = New System.Drawing.Point(84, 18)
        Me.txtGedDatei.Name = "txtGedDatei"
        Me.txtGedDatei.ReadOnly = True
        Me.txtGedDatei.Size = New System.Drawing.Size(438, 20)
        Me.txtGedDatei.TabIndex = 4
        '
        'cmdEditGed
        '
        Me.cmdEditGed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditGed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGed.Location = New System.Drawing.Point(561, 16)
        Me.cmdEditGed.Name = "cmdEditGed"
        Me.cmdEditGed.Size = New System.Drawing.Size(35, 24)
        Me.cmdEditGed.TabIndex = 1
        Me.cmdEditGed.Text = "Edit"
        Me.cmdEditGed.UseVisualStyleBackColor = True
        '
        'lblGedNeuFile
        '
        Me.lblGedNeuFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedNeuFile.Location = New System.Drawing.Point(84, 60)
        Me.lblGedNeuFile.Name = "lblGedNeuFile"
        Me.lblGedNeuFile.Size = New System.Drawing.Size(422, 13)
        Me.lblGedNeuFile.TabIndex = 6
        Me.lblGedNeuFile.Text = "..."
        '
        'chkInsGrsd
        '
        Me.chkInsGrsd.AutoSize = True
        Me.chkInsGrsd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInsGrsd.Location = New System.Drawing.Point(308, 42)
        Me.chkInsGrsd.Name = "chkInsGrsd"
        Me.chkInsGrsd.Size = New System.Drawing.Size(145, 17)
        Me.chkInsGrsd.TabIndex = 0
        Me.chkInsGrsd.Text = "Einfügen grsd-Dateiname"
        Me.chkInsGrsd.UseVisualStyleBackColor = True
        '
        'cmdGedLade
        '
        Me.cmdGedLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGedLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGedLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGedLade.Image = CType(resources.GetObject("cmdGedLade.Image"), System.Drawing.Image)
        Me.cmdGedLade.Location = New System.Drawing.Point(532, 16)
        Me.cmdGedLade.Name = "cmdGedLade"
        Me.cmdGedLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGedLade.TabIndex = 0
        Me.cmdGedLade.UseVisualStyleBackColor = True
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(5, 574)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 15
        Me.lblCopyR.Text = "©  Max Mustermann,  2009-2024"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"), System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(20, 546)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 26)
        Me.cmdHilfe.TabIndex = 9
        Me.cmdHilfe.UseVisualStyleBackColor = True
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdStart.Location = New System.Drawing.Point(112, 548)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(129, 23)
        Me.cmdStart.TabIndex = 3
        Me.cmdStart.Text = "&Start"
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(529, 548)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(75, 23)
        Me.cmdSchliessen.TabIndex = 8
        Me.cmdSchliessen.Text = "S&chließen"
        Me.cmdSchliessen.UseVisualStyleBackColor = True
        '
        'grpGrsdDatei
        '
        Me.grpGrsdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGrsdDatei.Controls.Add(Me.cmbGrsdDatei)
        Me.grpGrsdDatei.Controls.Add(Me.cmdGrsdSpeicher)
        Me.grpGrsdDatei.Controls.Add(Me.cmdInitGrsd)
        Me.grpGrsdDatei.Controls.Add(Me.cmdGrsdLade)
        Me.grpGrsdDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGrsdDatei.Location = New System.Drawing.Point(8, 492)
        Me.grpGrsdDatei.Name = "grpGrsdDatei"
        Me.grpGrsdDatei.Size = New System.Drawing.Size(608, 46)
        Me.grpGrsdDatei.TabIndex = 1
        Me.grpGrsdDatei.TabStop = False
        Me.grpGrsdDatei.Text = "Steuerdatei - *.grsd"
        '
        'cmbGrsdDatei
        '
        Me.cmbGrsdDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGrsdDatei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrsdDatei.FormattingEnabled = True
        Me.cmbGrsdDatei.Location = New System.Drawing.Point(42, 15)
        Me.cmbGrsdDatei.Name = "cmbGrsdDatei"
        Me.cmbGrsdDatei.Size = New System.Drawing.Size(492, MskMaxS)
        Me.cmbGrsdDatei.TabIndex = 1
        '
        'cmdGrsdSpeicher
        '
        Me.cmdGrsdSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrsdSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGrsdSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGrsdSpeicher.Image = CType(resources.GetObject("cmdGrsdSpeicher.Image"), System.Drawing.Image)
        Me.cmdGrsdSpeicher.Location = New System.Drawing.Point(573, 12)
        Me.cmdGrsdSpeicher.Name = "cmdGrsdSpeicher"
        Me.cmdGrsdSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdGrsdSpeicher.TabIndex = 3
        Me.cmdGrsdSpeicher.UseVisualStyleBackColor = True
        '
        'cmdInitGrsd
        '
        Me.cmdInitGrsd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdInitGrsd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInitGrsd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInitGrsd.Image = CType(resources.GetObject("cmdInitGrsd.Image"), System.Drawing.Image)
        Me.cmdInitGrsd.Location = New System.Drawing.Point(10, bsDaF)
        Me.cmdInitGrsd.Name = "cmdInitGrsd"
        Me.cmdInitGrsd.Size = New System.Drawing.Size(23, 24)
        Me.cmdInitGrsd.TabIndex = 0
        Me.cmdInitGrsd.UseVisualStyleBackColor = True
        '
        'cmdGrsdLade
        '
        Me.cmdGrsdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrsdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGrsdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGrsdLade.Image = CType(resources.GetObject("cmdGrsdLade.Image"), System.Drawing.Image)
        Me.cmdGrsdLade.Location = New System.Drawing.Point(542, 13)
        Me.cmdGrsdLade.Name = "cmdGrsdLade"
        Me.cmdGrsdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGrsdLade.TabIndex = 2
        Me.cmdGrsdLade.UseVisualStyleBackColor = True
        '
        'grpOptSel
        '
        Me.grpOptSel.Controls.Add(Me.chkGeschw)
        Me.grpOptSel.Controls.Add(Me.pnlHauptEltern)
        Me.grpOptSel.Controls.Add(Me.pnlNebEltern)
        Me.grpOptSel.Controls.Add(Me.lblObje)
        Me.grpOptSel.Controls.Add(Me.chkElternPartn)
        Me.grpOptSel.Controls.Add(Me.chkPartPart)
        Me.grpOptSel.Controls.Add(Me.chkParent)
        Me.grpOptSel.Controls.Add(Me.chkPartPartKind)
        Me.grpOptSel.Controls.Add(Me.chkObje)
        Me.grpOptSel.Controls.Add(Me.chkKind)
        Me.grpOptSel.Controls.Add(Me.chkAsso)
        Me.grpOptSel.Controls.Add(Me.chkEltPartKind)
        Me.grpOptSel.Controls.Add(Me.chkPartner)
        Me.grpOptSel.Controls.Add(Me.chkPartKind)
        Me.grpOptSel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptSel.Location = New System.Drawing.Point(10, 139)
        Me.grpOptSel.Name = "grpOptSel"
        Me.grpOptSel.Size = New System.Drawing.Size(420, 150)
        Me.grpOptSel.TabIndex = 5
        Me.grpOptSel.TabStop = False
        Me.grpOptSel.Text = "Neben den gewählten Personen sollen selektiert werden"
        '
        'chkGeschw
        '
        Me.chkGeschw.AutoSize = True
        Me.chkGeschw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGeschw.Location = New System.Drawing.Point(10, 34)
        Me.chkGeschw.Name = "chkGeschw"
        Me.chkGeschw.Size = New System.Drawing.Size(84, 17)
        Me.chkGeschw.TabIndex = 81
        Me.chkGeschw.Text = "Geschwister"
        Me.chkGeschw.UseVisualStyleBackColor = True
        '
        'pnlHauptEltern
        '
        Me.pnlHauptEltern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlHauptEltern.Controls.Add(Me.lblEltern1)
        Me.pnlHauptEltern.Controls.Add(Me.chkElternU)
        Me.pnlHauptEltern.Controls.Add(Me.lblEltern)
        Me.pnlHauptEltern.Location = New System.Drawing.Point(1, 106)
        Me.pnlHauptEltern.Name = "pnlHauptEltern"
        Me.pnlHauptEltern.Size = New System.Drawing.Size(418, 20)
        Me.pnlHauptEltern.TabIndex = 80
        '
        'lblEltern1
        '
        Me.lblEltern1.AutoSize = True
        Me.lblEltern1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEltern1.Location = New System.Drawing.Point(340, 3)
        Me.lblEltern1.Name = "lblEltern1"
        Me.lblEltern1.Size = New System.Drawing.Size(64, 13)
        Me.lblEltern1.TabIndex = 1
        Me.lblEltern1.Text = "(siehe Profil)"
        '
        'chkElternU
        '
        Me.chkElternU.AutoSize = True
        Me.chkElternU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElternU.Location = New System.Drawing.Point(243, 2)
        Me.chkElternU.Name = "chkElternU"
        Me.chkElternU.Size = New System.Drawing.Size(68, 17)
        Me.chkElternU.TabIndex = 0
        Me.chkElternU.Text = "Unsicher"
        Me.chkElternU.UseVisualStyleBackColor = True
        '
        'lblEltern
        '
        Me.lblEltern.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEltern.Location = New System.Drawing.Point(2, 3)
        Me.lblEltern.Name = "lblEltern"
        Me.lblEltern.Size = New System.Drawing.Size(239, 13)
        Me.lblEltern.TabIndex = 42
        Me.lblEltern.Text = "Eltern/Kinder: enthält die Gruppe ""geburt"" und ggf.:"
        Me.lblEltern.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlNebEltern
        '
        Me.pnlNebEltern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlNebEltern.Controls.Add(Me.chkNebElternU)
        Me.pnlNebEltern.Controls.Add(Me.lblNebEltern)
        Me.pnlNebEltern.Controls.Add(Me.chkNebElternP)
        Me.pnlNebEltern.Controls.Add(Me.chkNebElternA)
        Me.pnlNebEltern.Controls.Add(Me.chkNebElternS)
        Me.pnlNebEltern.Enabled = False
        Me.pnlNebEltern.Location = New System.Drawing.Point(1, 126)
        Me.pnlNebEltern.Name = "pnlNebEltern"
        Me.pnlNebEltern.Size = New System.Drawing.Size(418, 20)
        Me.pnlNebEltern.TabIndex = 43
        '
        'chkNebElternU
        '
        Me.chkNebElternU.AutoSize = True
        Me.chkNebElternU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNebElternU.Location = New System.Drawing.Point(121, 2)
        Me.chkNebElternU.Name = "chkNebElternU"
        Me.chkNebElternU.Size = New System.Drawing.Size(68, 17)
        Me.chkNebElternU.TabIndex = 0
        Me.chkNebElternU.Text = "Unsicher"
        Me.chkNebElternU.UseVisualStyleBackColor = True
        '
        'lblNebEltern
        '
        Me.lblNebEltern.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNebEltern.Location = New System.Drawing.Point(2, 3)
        Me.lblNebEltern.Name = "lblNebEltern"
        Me.lblNebEltern.Size = New System.Drawing.Size(118, 13)
        Me.lblNebEltern.TabIndex = 41
        Me.lblNebEltern.Text = "Nebeneltern/-kinder:"
        Me.lblNebEltern.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkNebElternP
        '
        Me.chkNebElternP.AutoSize = True
        Me.chkNebElternP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNebElternP.Location = New System.Drawing.Point(276, 2)
        Me.chkNebElternP.Name = "chkNebElternP"
        Me.chkNebElternP.Size = New System.Drawing.Size(56, 17)
        Me.chkNebElternP.TabIndex = 2
        Me.chkNebElternP.Text = "Pflege"
        Me.chkNebElternP.UseVisualStyleBackColor = True
        '
        'chkNebElternA
        '
        Me.chkNebElternA.AutoSize = True
        Me.chkNebElternA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNebElternA.Location = New System.Drawing.Point(198, 2)
        Me.chkNebElternA.Name = "chkNebElternA"
        Me.chkNebElternA.Size = New System.Drawing.Size(68, 17)
        Me.chkNebElternA.TabIndex = 1
        Me.chkNebElternA.Text = "Adoption"
        Me.chkNebElternA.UseVisualStyleBackColor = True
        '
        'chkNebElternS
        '
        Me.chkNebElternS.AutoSize = True
        Me.chkNebElternS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNebElternS.Location = New System.Drawing.Point(344, 2)
        Me.chkNebElternS.Name = "chkNebElternS"
        Me.chkNebElternS.Size = New System.Drawing.Size(65, 17)
        Me.chkNebElternS.TabIndex = 3
        Me.chkNebElternS.Text = "sonstige"
        Me.chkNebElternS.UseVisualStyleBackColor = True
        '
        'lblObje
        '
        Me.lblObje.AutoSize = True
        Me.lblObje.Enabled = False
        Me.lblObje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblObje.Location = New System.Drawing.Point(292, 36)
        Me.lblObje.Name = "lblObje"
        Me.lblObje.Size = New System.Drawing.Size(97, 13)
        Me.lblObje.TabIndex = 24
        Me.lblObje.Text = "--> nächsten Reiter"
        '
        'chkElternPartn
        '
        Me.chkElternPartn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkElternPartn.AutoSize = True
        Me.chkElternPartn.Enabled = False
        Me.chkElternPartn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElternPartn.Location = New System.Drawing.Point(10, 52)
        Me.chkElternPartn.Name = "chkElternPartn"
        Me.chkElternPartn.Size = New System.Drawing.Size(108, 17)
        Me.chkElternPartn.TabIndex = 5
        Me.chkElternPartn.Text = "Eltern der Partner"
        '
        'chkPartPart
        '
        Me.chkPartPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkPartPart.AutoSize = True
        Me.chkPartPart.Enabled = False
        Me.chkPartPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartPart.Location = New System.Drawing.Point(10, 70)
        Me.chkPartPart.Name = "chkPartPart"
        Me.chkPartPart.Size = New System.Drawing.Size(152, 17)
        Me.chkPartPart.TabIndex = 6
        Me.chkPartPart.Text = "weitere Partner der Partner"
        '
        'chkParent
        '
        Me.chkParent.AutoSize = True
        Me.chkParent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkParent.Location = New System.Drawing.Point(156, 16)
        Me.chkParent.Name = "chkParent"
        Me.chkParent.Size = New System.Drawing.Size(53, 17)
        Me.chkParent.TabIndex = 2
        Me.chkParent.Text = "Eltern"
        Me.chkParent.UseVisualStyleBackColor = True
        '
        'chkPartPartKind
        '
        Me.chkPartPartKind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkPartPartKind.AutoSize = True
        Me.chkPartPartKind.Enabled = False
        Me.chkPartPartKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartPartKind.Location = New System.Drawing.Point(190, 88)
        Me.chkPartPartKind.Name = "chkPartPartKind"
        Me.chkPartPartKind.Size = New System.Drawing.Size(203, 17)
        Me.chkPartPartKind.TabIndex = 9
        Me.chkPartPartKind.Text = "weitere Partner der Partner der Kinder"
        '
        'chkObje
        '
        Me.chkObje.AutoSize = True
        Me.chkObje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkObje.Location = New System.Drawing.Point(235, 34)
        Me.chkObje.Name = "chkObje"
        Me.chkObje.Size = New System.Drawing.Size(61, 17)
        Me.chkObje.TabIndex = 4
        Me.chkObje.Text = "Medien"
        Me.chkObje.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkObje.UseVisualStyleBackColor = True
        '
        'chkKind
        '
        Me.chkKind.AutoSize = True
        Me.chkKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKind.Location = New System.Drawing.Point(85, 16)
        Me.chkKind.Name = "chkKind"
        Me.chkKind.Size = New System.Drawing.Size(56, 17)
        Me.chkKind.TabIndex = 1
        Me.chkKind.Text = "Kinder"
        Me.chkKind.UseVisualStyleBackColor = True
        '
        'chkAsso
        '
        Me.chkAsso.AutoSize = True
        Me.chkAsso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAsso.Location = New System.Drawing.Point(235, 16)
        Me.chkAsso.Name = "chkAsso"
        Me.chkAsso.Size = New System.Drawing.Size(164, 17)
        Me.chkAsso.TabIndex = 3
        Me.chkAsso.Text = "Paten/Zeugen/ASSO / ALIA"
        Me.chkAsso.UseVisualStyleBackColor = True
        '
        'chkEltPartKind
        '
        Me.chkEltPartKind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkEltPartKind.AutoSize = True
        Me.chkEltPartKind.Enabled = False
        Me.chkEltPartKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEltPartKind.Location = New System.Drawing.Point(190, 70)
        Me.chkEltPartKind.Name = "chkEltPartKind"
        Me.chkEltPartKind.Size = New System.Drawing.Size(159, 17)
        Me.chkEltPartKind.TabIndex = 8
        Me.chkEltPartKind.Text = "Eltern der Partner der Kinder"
        '
        'chkPartner
        '
        Me.chkPartner.AutoSize = True
        Me.chkPartner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartner.Location = New System.Drawing.Point(10, 16)
        Me.chkPartner.Name = "chkPartner"
        Me.chkPartner.Size = New System.Drawing.Size(60, 17)
        Me.chkPartner.TabIndex = 0
        Me.chkPartner.Text = "Partner"
        Me.chkPartner.UseVisualStyleBackColor = True
        '
        'chkPartKind
        '
        Me.chkPartKind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkPartKind.AutoSize = True
        Me.chkPartKind.Enabled = False
        Me.chkPartKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartKind.Location = New System.Drawing.Point(10, 88)
        Me.chkPartKind.Name = "chkPartKind"
        Me.chkPartKind.Size = New System.Drawing.Size(152, 17)
        Me.chkPartKind.TabIndex = 7
        Me.chkPartKind.Text = "Partnerschaften der Kinder"
        '
        'grpStamm
        '
        Me.grpStamm.Controls.Add(Me.chkStammMut)
        Me.grpStamm.Controls.Add(Me.chkStammVat)
        Me.grpStamm.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpStamm.Location = New System.Drawing.Point(10, 42)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
