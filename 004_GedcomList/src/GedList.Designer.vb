Partial Class GedList
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedList))
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.grpGedDatei = New System.Windows.Forms.GroupBox()
        Me.cmdEditHead = New System.Windows.Forms.Button()
        Me.lblGedDatei = New System.Windows.Forms.Label()
        Me.pnlGxpd = New System.Windows.Forms.Panel()
        Me.cmdGxpdReload = New System.Windows.Forms.Button()
        Me.lblGxpdFile = New System.Windows.Forms.Label()
        Me.cmdGxpdLade = New System.Windows.Forms.Button()
        Me.cmdGxpdEdit = New System.Windows.Forms.Button()
        Me.txtGxpdDatei = New System.Windows.Forms.TextBox()
        Me.txtGedDatei = New System.Windows.Forms.TextBox()
        Me.cmdEditGed = New System.Windows.Forms.Button()
        Me.cmdGedLade = New System.Windows.Forms.Button()
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.grpGlsdDatei = New System.Windows.Forms.GroupBox()
        Me.cmbGlsdDatei = New System.Windows.Forms.ComboBox()
        Me.cmdGlsdSpeicher = New System.Windows.Forms.Button()
        Me.cmdInitGlsd = New System.Windows.Forms.Button()
        Me.cmdGlsdLade = New System.Windows.Forms.Button()
        Me.grpOptSel = New System.Windows.Forms.GroupBox()
        Me.pnlNebEltern = New System.Windows.Forms.Panel()
        Me.chkNebElternU = New System.Windows.Forms.CheckBox()
        Me.lblNebEltern = New System.Windows.Forms.Label()
        Me.chkNebElternP = New System.Windows.Forms.CheckBox()
        Me.chkNebElternA = New System.Windows.Forms.CheckBox()
        Me.chkNebElternS = New System.Windows.Forms.CheckBox()
        Me.pnlHauptEltern = New System.Windows.Forms.Panel()
        Me.lblEltern1 = New System.Windows.Forms.Label()
        Me.chkElternU = New System.Windows.Forms.CheckBox()
        Me.lblEltern = New System.Windows.Forms.Label()
        Me.chkParent = New System.Windows.Forms.CheckBox()
        Me.chkChild = New System.Windows.Forms.CheckBox()
        Me.chkAsso = New System.Windows.Forms.CheckBox()
        Me.chkPartner = New System.Windows.Forms.CheckBox()
        Me.cmdOptOff = New System.Windows.Forms.Button()
        Me.chkVorF = New System.Windows.Forms.CheckBox()
        Me.chkNachK = New System.Windows.Forms.CheckBox()
        Me.pnlGeneratVorF = New System.Windows.Forms.Panel()
        Me.nudGeneratVorF = New System.Windows.Forms.NumericUpDown()
        Me.lblGeneratVorF = New System.Windows.Forms.Label()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.cmdPersAusw = New System.Windows.Forms.Button()
        Me.fbdMedienVerz = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblExplGen = New System.Windows.Forms.Label()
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
        Me.grpOut = New System.Windows.Forms.GroupBox()
        Me.cmbSrt = New System.Windows.Forms.ComboBox()
        Me.lblSrt = New System.Windows.Forms.Label()
        Me.chkDateListTxt = New System.Windows.Forms.CheckBox()
        Me.chkOutLen = New System.Windows.Forms.CheckBox()
        Me.chkOut = New System.Windows.Forms.CheckBox()
        Me.lblWarn = New System.Windows.Forms.Label()
        Me.nudWarn = New System.Windows.Forms.NumericUpDown()
        Me.grpNoSo = New System.Windows.Forms.GroupBox()
        Me.lblNoSoExpl = New System.Windows.Forms.Label()
        Me.chkSourSel = New System.Windows.Forms.CheckBox()
        Me.chkNoteSel = New System.Windows.Forms.CheckBox()
        Me.cmdEditLog = New System.Windows.Forms.Button()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdEditList = New System.Windows.Forms.Button()
        Me.tabContMain = New System.Windows.Forms.TabControl()
        Me.tabMainLst = New System.Windows.Forms.TabPage()
        Me.tabContBasis = New System.Windows.Forms.TabControl()
        Me.tabPers = New System.Windows.Forms.TabPage()
        Me.grpAuswahl = New System.Windows.Forms.GroupBox()
        Me.lblAuswZusatz = New System.Windows.Forms.Label()
        Me.lblAuswSpec = New System.Windows.Forms.Label()
        Me.lblAuswOrt = New System.Windows.Forms.Label()
        Me.grpDateIn = New System.Windows.Forms.GroupBox()
        Me.chkDateInY = New System.Windows.Forms.CheckBox()
        Me.chkDateInM = New System.Windows.Forms.CheckBox()
        Me.chkDateInD = New System.Windows.Forms.CheckBox()
        Me.lblDateIn = New System.Windows.Forms.Label()
        Me.grpAnceDesc = New System.Windows.Forms.GroupBox()
        Me.pnlWarn = New System.Windows.Forms.Panel()
        Me.pnlGeneratNachK = New System.Windows.Forms.Panel()
        Me.nudGeneratNachK = New System.Windows.Forms.NumericUpDown()
        Me.lblGeneratNachK = New System.Windows.Forms.Label()
        Me.cmdEditDef = New System.Windows.Forms.Button()
        Me.cmdDelDef = New System.Windows.Forms.Button()
        Me.tabLoc = New System.Windows.Forms.TabPage()
        Me.lblPaRmk2 = New System.Windows.Forms.Label()
        Me.lblAddSel2 = New System.Windows.Forms.Label()
        Me.lblAddSpec2 = New System.Windows.Forms.Label()
        Me.tabAddSel = New System.Windows.Forms.TabPage()
        Me.lblPaRmk3 = New System.Windows.Forms.Label()
        Me.lblLoc3 = New System.Windows.Forms.Label()
        Me.lblAddSpec3 = New System.Windows.Forms.Label()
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
        Me.tabAddSpec = New System.Windows.Forms.TabPage()
        Me.lblAddSel4 = New System.Windows.Forms.Label()
        Me.lblLoc4 = New System.Windows.Forms.Label()
        Me.lblPaRmk4 = New System.Windows.Forms.Label()
        Me.lblAddSpec = New System.Windows.Forms.Label()
        Me.grpUnehe = New System.Windows.Forms.GroupBox()
        Me.pnlUnehe = New System.Windows.Forms.Panel()
        Me.chkUnehePnM = New System.Windows.Forms.CheckBox()
        Me.chkUneheE = New System.Windows.Forms.CheckBox()
        Me.chkUneheV = New System.Windows.Forms.CheckBox()
        Me.chkUneheBvM = New System.Windows.Forms.CheckBox()
        Me.chkUneheM = New System.Windows.Forms.CheckBox()
        Me.chkUnehe = New System.Windows.Forms.CheckBox()
        Me.tabOpt = New System.Windows.Forms.TabPage()
        Me.grpOutRed = New System.Windows.Forms.GroupBox()
        Me.chkResnNote = New System.Windows.Forms.CheckBox()
        Me.chkResnLock = New System.Windows.Forms.CheckBox()
        Me.lblResn = New System.Windows.Forms.Label()
        Me.chkResnPriv = New System.Windows.Forms.CheckBox()
        Me.chkResnConf = New System.Windows.Forms.CheckBox()
        Me.tabMainList = New System.Windows.Forms.TabPage()
        Me.tabContList = New System.Windows.Forms.TabControl()
        Me.tabListOutDef = New System.Windows.Forms.TabPage()
        Me.lblOutColSum2T = New System.Windows.Forms.Label()
        Me.lblOutColSum2N = New System.Windows.Forms.Label()
        Me.grpMoveLin = New System.Windows.Forms.GroupBox()
        Me.cmdSortColDwn = New System.Windows.Forms.Button()
        Me.lblMoveLin = New System.Windows.Forms.Label()
        Me.cmdSortColUp = New System.Windows.Forms.Button()
        Me.grpSelDat = New System.Windows.Forms.GroupBox()
        Me.cmdSel10 = New System.Windows.Forms.Button()
        Me.cmdSel9 = New System.Windows.Forms.Button()
        Me.cmdSel8 = New System.Windows.Forms.Button()
        Me.nudOut9 = New System.Windows.Forms.NumericUpDown()
        Me.cmdSel7 = New System.Windows.Forms.Button()
        Me.nudOut7 = New System.Windows.Forms.NumericUpDown()
        Me.cmdSel6 = New System.Windows.Forms.Button()
        Me.nudOut10 = New System.Windows.Forms.NumericUpDown()
        Me.cmdSel5 = New System.Windows.Forms.Button()
        Me.nudOut8 = New System.Windows.Forms.NumericUpDown()
        Me.cmdSel4 = New System.Windows.Forms.Button()
        Me.cmdSel3 = New System.Windows.Forms.Button()
        Me.nudOut6 = New System.Windows.Forms.NumericUpDown()
        Me.cmdSel2 = New System.Windows.Forms.Button()
        Me.cmdSel1 = New System.Windows.Forms.Button()
        Me.pnlSel10 = New System.Windows.Forms.Panel()
        Me.txtSelT103 = New System.Windows.Forms.TextBox()
        Me.txtSelT10T = New System.Windows.Forms.TextBox()
        Me.txtSelT10B = New System.Windows.Forms.TextBox()
        Me.txtSelT101 = New System.Windows.Forms.TextBox()
        Me.txtSelT102 = New System.Windows.Forms.TextBox()
        Me.nudOut4 = New System.Windows.Forms.NumericUpDown()
        Me.pnlSel8 = New System.Windows.Forms.Panel()
        Me.txtSelT83 = New System.Windows.Forms.TextBox()
        Me.txtSelT8T = New System.Windows.Forms.TextBox()
        Me.txtSelT8B = New System.Windows.Forms.TextBox()
        Me.txtSelT81 = New System.Windows.Forms.TextBox()
        Me.txtSelT82 = New System.Windows.Forms.TextBox()
        Me.pnlSel9 = New System.Windows.Forms.Panel()
        Me.txtSelT93 = New System.Windows.Forms.TextBox()
        Me.txtSelT9T = New System.Windows.Forms.TextBox()
        Me.txtSelT9B = New System.Windows.Forms.TextBox()
        Me.txtSelT91 = New System.Windows.Forms.TextBox()
        Me.txtSelT92 = New System.Windows.Forms.TextBox()
        Me.nudOut5 = New System.Windows.Forms.NumericUpDown()
        Me.pnlSel7 = New System.Windows.Forms.Panel()
        Me.txtSelT73 = New System.Windows.Forms.TextBox()
        Me.txtSelT7T = New System.Windows.Forms.TextBox()
        Me.txtSelT7B = New System.Windows.Forms.TextBox()
        Me.txtSelT71 = New System.Windows.Forms.TextBox()
        Me.txtSelT72 = New System.Windows.Forms.TextBox()
        Me.pnlSel6 = New System.Windows.Forms.Panel()
        Me.txtSelT63 = New System.Windows.Forms.TextBox()
        Me.txtSelT6T = New System.Windows.Forms.TextBox()
        Me.txtSelT6B = New System.Windows.Forms.TextBox()
        Me.txtSelT61 = New System.Windows.Forms.TextBox()
        Me.txtSelT62 = New System.Windows.Forms.TextBox()
        Me.pnlSel5 = New System.Windows.Forms.Panel()
        Me.txtSelT5T = New System.Windows.Forms.TextBox()
        Me.txtSelT53 = New System.Windows.Forms.TextBox()
        Me.txtSelT5B = New System.Windows.Forms.TextBox()
        Me.txtSelT52 = New System.Windows.Forms.TextBox()
        Me.txtSelT51 = New System.Windows.Forms.TextBox()
        Me.pnlSel4 = New System.Windows.Forms.Panel()
        Me.txtSelT43 = New System.Windows.Forms.TextBox()
        Me.txtSelT4T = New System.Windows.Forms.TextBox()
        Me.txtSelT4B = New System.Windows.Forms.TextBox()
        Me.txtSelT41 = New System.Windows.Forms.TextBox()
        Me.txtSelT42 = New System.Windows.Forms.TextBox()
        Me.pnlSel3 = New System.Windows.Forms.Panel()
        Me.txtSelT33 = New System.Windows.Forms.TextBox()
        Me.txtSelT3T = New System.Windows.Forms.TextBox()
        Me.txtSelT3B = New System.Windows.Forms.TextBox()
        Me.txtSelT31 = New System.Windows.Forms.TextBox()
        Me.txtSelT32 = New System.Windows.Forms.TextBox()
        Me.pnlSel2 = New System.Windows.Forms.Panel()
        Me.txtSelT23 = New System.Windows.Forms.TextBox()
        Me.txtSelT2T = New System.Windows.Forms.TextBox()
        Me.txtSelT2B = New System.Windows.Forms.TextBox()
        Me.txtSelT21 = New System.Windows.Forms.TextBox()
        Me.txtSelT22 = New System.Windows.Forms.TextBox()
        Me.pnlSel1 = New System.Windows.Forms.Panel()
        Me.txtSelT1T = New System.Windows.Forms.TextBox()
        Me.txtSelT13 = New System.Windows.Forms.TextBox()
        Me.txtSelT1B = New System.Windows.Forms.TextBox()
        Me.txtSelT12 = New System.Windows.Forms.TextBox()
        Me.txtSelT11 = New System.Windows.Forms.TextBox()
        Me.cmbStd10 = New System.Windows.Forms.ComboBox()
        Me.cmbStd8 = New System.Windows.Forms.ComboBox()
        Me.cmbSel10 = New System.Windows.Forms.ComboBox()
        Me.cmbSel8 = New System.Windows.Forms.ComboBox()
        Me.cmbSel9 = New System.Windows.Forms.ComboBox()
        Me.cmbSel7 = New System.Windows.Forms.ComboBox()
        Me.cmbStd9 = New System.Windows.Forms.ComboBox()
        Me.cmbStd7 = New System.Windows.Forms.ComboBox()
        Me.nudOut3 = New System.Windows.Forms.NumericUpDown()
        Me.cmbSel6 = New System.Windows.Forms.ComboBox()
        Me.nudOut2 = New System.Windows.Forms.NumericUpDown()
        Me.cmbSel5 = New System.Windows.Forms.ComboBox()
        Me.nudOut1 = New System.Windows.Forms.NumericUpDown()
        Me.cmbStd6 = New System.Windows.Forms.ComboBox()
        Me.cmbSel4 = New System.Windows.Forms.ComboBox()
        Me.cmbStd5 = New System.Windows.Forms.ComboBox()
        Me.cmbStd4 = New System.Windows.Forms.ComboBox()
        Me.cmbSel3 = New System.Windows.Forms.ComboBox()
        Me.cmbStd3 = New System.Windows.Forms.ComboBox()
        Me.lblSelIF = New System.Windows.Forms.Label()
        Me.cmbStd2 = New System.Windows.Forms.ComboBox()
        Me.cmbSel2 = New System.Windows.Forms.ComboBox()
        Me.cmbStd1 = New System.Windows.Forms.ComboBox()
        Me.cmbSel1 = New System.Windows.Forms.ComboBox()
        Me.cmdExplSel = New System.Windows.Forms.Button()
        Me.lblNo2 = New System.Windows.Forms.Label()
        Me.lblNo10 = New System.Windows.Forms.Label()
        Me.lblSelStd = New System.Windows.Forms.Label()
        Me.lblNo9 = New System.Windows.Forms.Label()
        Me.lblNo8 = New System.Windows.Forms.Label()
        Me.lblNo7 = New System.Windows.Forms.Label()
        Me.lblNo6 = New System.Windows.Forms.Label()
        Me.lblNo5 = New System.Windows.Forms.Label()
        Me.lblNo4 = New System.Windows.Forms.Label()
        Me.lblNo3 = New System.Windows.Forms.Label()
        Me.lblNo1 = New System.Windows.Forms.Label()
        Me.lblSelCol = New System.Windows.Forms.Label()
        Me.lblSelT3 = New System.Windows.Forms.Label()
        Me.lblSelTT = New System.Windows.Forms.Label()
        Me.cmdLoeSelAll = New System.Windows.Forms.Button()
        Me.lblSelT1 = New System.Windows.Forms.Label()
        Me.lblSelTB = New System.Windows.Forms.Label()
        Me.lblSelT2 = New System.Windows.Forms.Label()
        Me.lblOutX2 = New System.Windows.Forms.Label()
        Me.tabListOut = New System.Windows.Forms.TabPage()
        Me.grpEliSoZei = New System.Windows.Forms.GroupBox()
        Me.lblEliSoZeiSF = New System.Windows.Forms.Label()
        Me.txtEliSoZeiSF = New System.Windows.Forms.TextBox()
        Me.lblEliSoZeiNN = New System.Windows.Forms.Label()
        Me.txtEliSoZeiVN = New System.Windows.Forms.TextBox()
        Me.txtEliSoZeiNN = New System.Windows.Forms.TextBox()
        Me.lblEliSoZeiVN = New System.Windows.Forms.Label()
        Me.grpSortFeld = New System.Windows.Forms.GroupBox()
        Me.pnlSortSoFe = New System.Windows.Forms.Panel()
        Me.cmbSortSoFe = New System.Windows.Forms.ComboBox()
        Me.lblSortSoFe = New System.Windows.Forms.Label()
        Me.cmbSortDate = New System.Windows.Forms.ComboBox()
        Me.lblSortDate = New System.Windows.Forms.Label()
        Me.grpDatSrt = New System.Windows.Forms.GroupBox()
        Me.rdbDatSrt2 = New System.Windows.Forms.RadioButton()
        Me.rdbDatSrt1 = New System.Windows.Forms.RadioButton()
        Me.grpSrtIdx = New System.Windows.Forms.GroupBox()
        Me.pnlSrtIdx = New System.Windows.Forms.Panel()
        Me.lblSrtIdx2 = New System.Windows.Forms.Label()
        Me.lblSrtPri4 = New System.Windows.Forms.Label()
        Me.lblSrtIdx1 = New System.Windows.Forms.Label()
        Me.lblSrtPri3 = New System.Windows.Forms.Label()
        Me.cmbSrt1 = New System.Windows.Forms.ComboBox()
        Me.lblSrtPri2 = New System.Windows.Forms.Label()
        Me.cmbSrt2 = New System.Windows.Forms.ComboBox()
        Me.lblSrtPri1 = New System.Windows.Forms.Label()
        Me.cmbSrt3 = New System.Windows.Forms.ComboBox()
        Me.cmbSrt4 = New System.Windows.Forms.ComboBox()
        Me.chkNoSort = New System.Windows.Forms.CheckBox()
        Me.grpOutStdCol = New System.Windows.Forms.GroupBox()
        Me.chkNameVN = New System.Windows.Forms.CheckBox()
        Me.lblOutColSum1T = New System.Windows.Forms.Label()
        Me.lblOutColSum1N = New System.Windows.Forms.Label()
        Me.lblColNam = New System.Windows.Forms.Label()
        Me.lblColIdI = New System.Windows.Forms.Label()
        Me.nudColIdI = New System.Windows.Forms.NumericUpDown()
        Me.lblColLnr = New System.Windows.Forms.Label()
        Me.nudColLnr = New System.Windows.Forms.NumericUpDown()
        Me.nudColNam = New System.Windows.Forms.NumericUpDown()
        Me.lblOutX1 = New System.Windows.Forms.Label()
        Me.tabListOutOpt = New System.Windows.Forms.TabPage()
        Me.grpOutFile = New System.Windows.Forms.GroupBox()
        Me.lblOutCsv = New System.Windows.Forms.Label()
        Me.lblOutHtml = New System.Windows.Forms.Label()
        Me.grpOutOpt = New System.Windows.Forms.GroupBox()
        Me.cmbPrepPlac = New System.Windows.Forms.ComboBox()
        Me.chkPrepPlac = New System.Windows.Forms.CheckBox()
        Me.chkPrepDate = New System.Windows.Forms.CheckBox()
        Me.chkSupEmptLin = New System.Windows.Forms.CheckBox()
        Me.chkAddId = New System.Windows.Forms.CheckBox()
        Me.chkSetAus = New System.Windows.Forms.CheckBox()
        Me.pnlCsvList = New System.Windows.Forms.Panel()
        Me.txtCsvList = New System.Windows.Forms.TextBox()
        Me.lblCsvList = New System.Windows.Forms.Label()
        Me.pnlColLiRe = New System.Windows.Forms.Panel()
        Me.rdbColRe = New System.Windows.Forms.RadioButton()
        Me.rdbColLi = New System.Windows.Forms.RadioButton()
        Me.lblColLiRe = New System.Windows.Forms.Label()
        Me.chkCopyR = New System.Windows.Forms.CheckBox()
        Me.chkWidth100 = New System.Windows.Forms.CheckBox()
        Me.cmbOutRedPx = New System.Windows.Forms.ComboBox()
        Me.lblOutRedPx = New System.Windows.Forms.Label()
        Me.chkSupEmptCol = New System.Windows.Forms.CheckBox()
        Me.chkCsvList = New System.Windows.Forms.CheckBox()
        Me.chkLinCo = New System.Windows.Forms.CheckBox()
        Me.chkTaufeErs = New System.Windows.Forms.CheckBox()
        Me.lblPrepPlac = New System.Windows.Forms.Label()
        Me.lblNameTitl = New System.Windows.Forms.Label()
        Me.txtNameTitl = New System.Windows.Forms.TextBox()
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.cmdBrowser = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout
        Me.grpGedDatei.SuspendLayout
        Me.pnlGxpd.SuspendLayout
        Me.grpGlsdDatei.SuspendLayout
        Me.grpOptSel.SuspendLayout
        Me.pnlNebEltern.SuspendLayout
        Me.pnlHauptEltern.SuspendLayout
        Me.pnlGeneratVorF.SuspendLayout
        CType(Me.nudGeneratVorF,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpVerknuepf.SuspendLayout
        Me.pnlOzPers.SuspendLayout
        Me.pnlOrtZus.SuspendLayout
        Me.grpOptOth.SuspendLayout
        CType(Me.nudOptPlac,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpOrtFeld.SuspendLayout
        Me.grpOrtFilt.SuspendLayout
        Me.grpOut.SuspendLayout
        CType(Me.nudWarn,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpNoSo.SuspendLayout
        Me.tabContMain.SuspendLayout
        Me.tabMainLst.SuspendLayout
        Me.tabContBasis.SuspendLayout
        Me.tabPers.SuspendLayout
        Me.grpAuswahl.SuspendLayout
        Me.grpDateIn.SuspendLayout
        Me.grpAnceDesc.SuspendLayout
        Me.pnlWarn.SuspendLayout
        Me.pnlGeneratNachK.SuspendLayout
        CType(Me.nudGeneratNachK,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabLoc.SuspendLayout
        Me.tabAddSel.SuspendLayout
        Me.grpLogik.SuspendLayout
        Me.grpAddSel.SuspendLayout
        Me.pnlAdd4.SuspendLayout
        Me.pnlAdd3.SuspendLayout
        Me.pnlAdd2.SuspendLayout
        Me.pnlAdd1.SuspendLayout
        Me.grpVergleich.SuspendLayout
        Me.tabAddSpec.SuspendLayout
        Me.grpUnehe.SuspendLayout
        Me.pnlUnehe.SuspendLayout
        Me.tabOpt.SuspendLayout
        Me.grpOutRed.SuspendLayout
        Me.tabMainList.SuspendLayout
        Me.tabContList.SuspendLayout
        Me.tabListOutDef.SuspendLayout
        Me.grpMoveLin.SuspendLayout
        Me.grpSelDat.SuspendLayout
        CType(Me.nudOut9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudOut7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudOut10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudOut8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudOut6,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlSel10.SuspendLayout
        CType(Me.nudOut4,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlSel8.SuspendLayout
        Me.pnlSel9.SuspendLayout
        CType(Me.nudOut5,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlSel7.SuspendLayout
        Me.pnlSel6.SuspendLayout
        Me.pnlSel5.SuspendLayout
        Me.pnlSel4.SuspendLayout
        Me.pnlSel3.SuspendLayout
        Me.pnlSel2.SuspendLayout
        Me.pnlSel1.SuspendLayout
        CType(Me.nudOut3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudOut2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudOut1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabListOut.SuspendLayout
        Me.grpEliSoZei.SuspendLayout
        Me.grpSortFeld.SuspendLayout
        Me.pnlSortSoFe.SuspendLayout
        Me.grpDatSrt.SuspendLayout
        Me.grpSrtIdx.SuspendLayout
        Me.pnlSrtIdx.SuspendLayout
        Me.grpOutStdCol.SuspendLayout
        CType(Me.nudColIdI,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudColLnr,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudColNam,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabListOutOpt.SuspendLayout
        Me.grpOutFile.SuspendLayout
        Me.grpOutOpt.SuspendLayout
        Me.pnlCsvList.SuspendLayout
        Me.pnlColLiRe.SuspendLayout
        Me.SuspendLayout
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblVersion.Location = New System.Drawing.Point(509, 554)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(130, bsDaF)
        Me.lblVersion.TabIndex = 17
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 569)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(644, 22)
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
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = false
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'grpGedDatei
        '
        Me.grpGedDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpGedDatei.Controls.Add(Me.cmdEditHead)
        Me.grpGedDatei.Controls.Add(Me.lblGedDatei)
        Me.grpGedDatei.Controls.Add(Me.pnlGxpd)
        Me.grpGedDatei.Controls.Add(Me.txtGedDatei)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGed)
        Me.grpGedDatei.Controls.Add(Me.cmdGedLade)
        Me.grpGedDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGedDatei.Location = New System.Drawing.Point(8, 8)
        Me.grpGedDatei.Name = "grpGedDatei"
        Me.grpGedDatei.Size = New System.Drawing.Size(628, 82)
        Me.grpGedDatei.TabIndex = 0
        Me.grpGedDatei.TabStop = false
        Me.grpGedDatei.Text = "Selektion der ged/gdz Datei"
        '
        'cmdEditHead
        '
        Me.cmdEditHead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdEditHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdEditHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditHead.Location = New System.Drawing.Point(516, 18)
        Me.cmdEditHead.Name = "cmdEditHead"
        Me.cmdEditHead.Size = New System.Drawing.Size(20, 20)
        Me.cmdEditHead.TabIndex = 25
        Me.cmdEditHead.Text = "H"
        Me.cmdEditHead.Visible = false
        '
        'lblGedDatei
        '
        Me.lblGedDatei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedDatei.Location = New System.Drawing.Point(2, 19)
        Me.lblGedDatei.Name = "lblGedDatei"
        Me.lblGedDatei.Size = New System.Drawing.Size(78, 16)
        Me.lblGedDatei.TabIndex = bsDaF
        Me.lblGedDatei.Text = "ged/gdz-Datei"
        Me.lblGedDatei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlGxpd
        '
        Me.pnlGxpd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnlGxpd.Controls.Add(Me.cmdGxpdReload)
        Me.pnlGxpd.Controls.Add(Me.lblGxpdFile)
        Me.pnlGxpd.Controls.Add(Me.cmdGxpdLade)
        Me.pnlGxpd.Controls.Add(Me.cmdGxpdEdit)
        Me.pnlGxpd.Controls.Add(Me.txtGxpdDatei)
        Me.pnlGxpd.Location = New System.Drawing.Point(1, 47)
        Me.pnlGxpd.Name = "pnlGxpd"
        Me.pnlGxpd.Size = New System.Drawing.Size(623, 32)
        Me.pnlGxpd.TabIndex = 7
        '
        'cmdGxpdReload
        '
        Me.cmdGxpdReload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdGxpdReload.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGxpdReload.Enabled = false
        Me.cmdGxpdReload.Image = CType(resources.GetObject("cmdGxpdReload.Image"),System.Drawing.Image)
        Me.cmdGxpdReload.Location = New System.Drawing.Point(518, 5)
        Me.cmdGxpdReload.Name = "cmdGxpdReload"
        Me.cmdGxpdReload.Size = New System.Drawing.Size(22, 22)
        Me.cmdGxpdReload.TabIndex = 14
        Me.cmdGxpdReload.UseVisualStyleBackColor = true
        '
        'lblGxpdFile
        '
        Me.lblGxpdFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGxpdFile.Location = New System.Drawing.Point(2, 9)
        Me.lblGxpdFile.Name = "lblGxpdFile"
        Me.lblGxpdFile.Size = New System.Drawing.Size(95, bOut3)
        Me.lblGxpdFile.TabIndex = bOut3
        Me.lblGxpdFile.Text = "Profildatei - *.gxpd"
        Me.lblGxpdFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdGxpdLade
        '
        Me.cmdGxpdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdGxpdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGxpdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGxpdLade.Image = CType(resources.GetObject("cmdGxpdLade.Image"),System.Drawing.Image)
        Me.cmdGxpdLade.Location = New System.Drawing.Point(548, 4)
        Me.cmdGxpdLade.Name = "cmdGxpdLade"
        Me.cmdGxpdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGxpdLade.TabIndex = 1
        Me.cmdGxpdLade.UseVisualStyleBackColor = true
        '
        'cmdGxpdEdit
        '
        Me.cmdGxpdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdGxpdEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGxpdEdit.Location = New System.Drawing.Point(579, 4)
        Me.cmdGxpdEdit.Name = "cmdGxpdEdit"
        Me.cmdGxpdEdit.Size = New System.Drawing.Size(38, 24)
        Me.cmdGxpdEdit.TabIndex = 1
        Me.cmdGxpdEdit.Text = "gxpd"
        Me.cmdGxpdEdit.UseVisualStyleBackColor = true
        '
        'txtGxpdDatei
        '
        Me.txtGxpdDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtGxpdDatei.Location = New System.Drawing.Point(98, 6)
        Me.txtGxpdDatei.Name = "txtGxpdDatei"
        Me.txtGxpdDatei.ReadOnly = true
        Me.txtGxpdDatei.Size = New System.Drawing.Size(410, 20)
        Me.txtGxpdDatei.TabIndex = 10
        '
        'txtGedDatei
        '
        Me.txtGedDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtGedDatei.Location = New System.Drawing.Point(82, 18)
        Me.txtGedDatei.Name = "txtGedDatei"
        Me.txtGedDatei.ReadOnly = true
        Me.txtGedDatei.Size = New System.Drawing.Size(452, 20)
        Me.txtGedDatei.TabIndex = 4
        '
        'cmdEditGed
        '
        Me.cmdEditGed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdEditGed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGed.Location = New System.Drawing.Point(581, 16)
        Me.cmdEditGed.Name = "cmdEditGed"
        Me.cmdEditGed.Size = New System.Drawing.Size(35, 24)
        Me.cmdEditGed.TabIndex = 1
        Me.cmdEditGed.Text = "Edit"
        Me.cmdEditGed.UseVisualStyleBackColor = true
        '
        'cmdGedLade
        '
        Me.cmdGedLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdGedLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGedLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGedLade.Image = CType(resources.GetObject("cmdGedLade.Image"),System.Drawing.Image)
        Me.cmdGedLade.Location = New System.Drawing.Point(549, 16)
        Me.cmdGedLade.Name = "cmdGedLade"
        Me.cmdGedLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGedLade.TabIndex = 0
        Me.cmdGedLade.UseVisualStyleBackColor = true
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = true
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCopyR.Location = New System.Drawing.Point(5, 554)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, bOut3)
        Me.lblCopyR.TabIndex = 15
        Me.lblCopyR.Text = "©  Erik Beispiel,  2013-2023"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"),System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(20, 526)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 26)
        Me.cmdHilfe.TabIndex = 8
        Me.cmdHilfe.UseVisualStyleBackColor = true
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdStart.Location = New System.Drawing.Point(123, 528)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(109, 23)
        Me.cmdStart.TabIndex = 3
        Me.cmdStart.Text = "&Start"
        Me.cmdStart.UseVisualStyleBackColor = true
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSchliessen.Location = New System.Drawing.Point(549, 528)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(75, 23)
        Me.cmdSchliessen.TabIndex = 7
        Me.cmdSchliessen.Text = "S&chließen"
        Me.cmdSchliessen.UseVisualStyleBackColor = true
        '
        'grpGlsdDatei
        '
        Me.grpGlsdDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpGlsdDatei.Controls.Add(Me.cmbGlsdDatei)
        Me.grpGlsdDatei.Controls.Add(Me.cmdGlsdSpeicher)
        Me.grpGlsdDatei.Controls.Add(Me.cmdInitGlsd)
        Me.grpGlsdDatei.Controls.Add(Me.cmdGlsdLade)
        Me.grpGlsdDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGlsdDatei.Location = New System.Drawing.Point(8, 474)
        Me.grpGlsdDatei.Name = "grpGlsdDatei"
        Me.grpGlsdDatei.Size = New System.Drawing.Size(628, 46)
        Me.grpGlsdDatei.TabIndex = 1
        Me.grpGlsdDatei.TabStop = false
        Me.grpGlsdDatei.Text = "Steuerdatei - *.glsd"
        '
        'cmbGlsdDatei
        '
        Me.cmbGlsdDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbGlsdDatei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlsdDatei.FormattingEnabled = true
        Me.cmbGlsdDatei.Location = New System.Drawing.Point(42, 15)
        Me.cmbGlsdDatei.Name = "cmbGlsdDatei"
        Me.cmbGlsdDatei.Size = New System.Drawing.Size(512, 21)
        Me.cmbGlsdDatei.TabIndex = 3
        '
        'cmdGlsdSpeicher
        '
        Me.cmdGlsdSpeicher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdGlsdSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGlsdSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGlsdSpeicher.Image = CType(resources.GetObject("cmdGlsdSpeicher.Image"),System.Drawing.Image)
        Me.cmdGlsdSpeicher.Location = New System.Drawing.Point(593, bOut3)
        Me.cmdGlsdSpeicher.Name = "cmdGlsdSpeicher"
        Me.cmdGlsdSpeicher.Size = New System.Drawing.Size(23, 24)
        Me.cmdGlsdSpeicher.TabIndex = 2
        Me.cmdGlsdSpeicher.UseVisualStyleBackColor = true
        '
        'cmdInitGlsd
        '
        Me.cmdInitGlsd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdInitGlsd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInitGlsd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdInitGlsd.Image = CType(resources.GetObject("cmdInitGlsd.Image"),System.Drawing.Image)
        Me.cmdInitGlsd.Location = New System.Drawing.Point(10, 14)
        Me.cmdInitGlsd.Name = "cmdInitGlsd"
        Me.cmdInitGlsd.Size = New System.Drawing.Size(23, 24)
        Me.cmdInitGlsd.TabIndex = 0
        Me.cmdInitGlsd.UseVisualStyleBackColor = true
        '
        'cmdGlsdLade
        '
        Me.cmdGlsdLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdGlsdLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGlsdLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGlsdLade.Image = CType(resources.GetObject("cmdGlsdLade.Image"),System.Drawing.Image)
        Me.cmdGlsdLade.Location = New System.Drawing.Point(562, bsDaF)
        Me.cmdGlsdLade.Name = "cmdGlsdLade"
        Me.cmdGlsdLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGlsdLade.TabIndex = 1
        Me.cmdGlsdLade.UseVisualStyleBackColor = true
        '
        'grpOptSel
        '
        Me.grpOptSel.Controls.Add(Me.pnlNebEltern)
        Me.grpOptSel.Controls.Add(Me.pnlHauptEltern)
        Me.grpOptSel.Controls.Add(Me.chkParent)
        Me.grpOptSel.Controls.Add(Me.chkChild)
        Me.grpOptSel.Controls.Add(Me.chkAsso)
        Me.grpOptSel.Controls.Add(Me.chkPartner)
        Me.grpOptSel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptSel.Location = New System.Drawing.Point(8, 119)
        Me.grpOptSel.Name = "grpOptSel"
        Me.grpOptSel.Size = New System.Drawing.Size(420, 78)
        Me.grpOptSel.TabIndex = 4
        Me.grpOptSel.TabStop = false
        Me.grpOptSel.Text = "Neben den gewählten Personen sollen selektiert werden"
        '
        'pnlNebEltern
        '
        Me.pnlNebEltern.Controls.Add(Me.chkNebElternU)
        Me.pnlNebEltern.Controls.Add(Me.lblNebEltern)
        Me.pnlNebEltern.Controls.Add(Me.chkNebElternP)
        Me.pnlNebEltern.Controls.Add(Me.chkNebElternA)
        Me.pnlNebEltern.Controls.Add(Me.chkNebElternS)
        Me.pnlNebEltern.Enabled = false
        Me.pnlNebEltern.Location = New System.Drawing.Point(1, 54)
        Me.pnlNebEltern.Name = "pnlNebEltern"
        Me.pnlNebEltern.Size = New System.Drawing.Size(418, 20)
        Me.pnlNebEltern.TabIndex = 82
        '
        'chkNebElternU
        '
        Me.chkNebElternU.AutoSize = true
        Me.chkNebElternU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNebElternU.Location = New System.Drawing.Point(121, 2)
        Me.chkNebElternU.Name = "chkNebElternU"
        Me.chkNebElternU.Size = New System.Drawing.Size(68, 17)
        Me.chkNebElternU.TabIndex = 0
        Me.chkNebElternU.Text = "Unsicher"
        Me.chkNebElternU.UseVisualStyleBackColor = true
        '
        'lblNebEltern
        '
        Me.lblNebEltern.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNebEltern.Location = New System.Drawing.Point(2, 3)
        Me.lblNebEltern.Name = "lblNebEltern"
        Me.lblNebEltern.Size = New System.Drawing.Size(118, bsDaF)
        Me.lblNebEltern.TabIndex = 41
        Me.lblNebEltern.Text = "Nebeneltern/-kinder:"
        Me.lblNebEltern.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkNebElternP
        '
        Me.chkNebElternP.AutoSize = true
        Me.chkNebElternP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNebElternP.Location = New System.Drawing.Point(276, 2)
        Me.chkNebElternP.Name = "chkNebElternP"
        Me.chkNebElternP.Size = New System.Drawing.Size(56, 17)
        Me.chkNebElternP.TabIndex = 2
        Me.chkNebElternP.Text = "Pflege"
        Me.chkNebElternP.UseVisualStyleBackColor = true
        '
        'chkNebElternA
        '
        Me.chkNebElternA.AutoSize = true
        Me.chkNebElternA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNebElternA.Location = New System.Drawing.Point(198, 2)
        Me.chkNebElternA.Name = "chkNebElternA"
        Me.chkNebElternA.Size = New System.Drawing.Size(68, 17)
        Me.chkNebElternA.TabIndex = 1
        Me.chkNebElternA.Text = "Adoption"
        Me.chkNebElternA.UseVisualStyleBackColor = true
        '
        'chkNebElternS
        '
        Me.chkNebElternS.AutoSize = true
        Me.chkNebElternS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNebElternS.Location = New System.Drawing.Point(344, 2)
        Me.chkNebElternS.Name = "chkNebElternS"
        Me.chkNebElternS.Size = New System.Drawing.Size(65, 17)
        Me.chkNebElternS.TabIndex = 3
        Me.chkNebElternS.Text = "sonstige"
        Me.chkNebElternS.UseVisualStyleBackColor = true
        '
        'pnlHauptEltern
        '
        Me.pnlHauptEltern.Controls.Add(Me.lblEltern1)
        Me.pnlHauptEltern.Controls.Add(Me.chkElternU)
        Me.pnlHauptEltern.Controls.Add(Me.lblEltern)
        Me.pnlHauptEltern.Location = New System.Drawing.Point(1, 34)
        Me.pnlHauptEltern.Name = "pnlHauptEltern"
        Me.pnlHauptEltern.Size = New System.Drawing.Size(418, 20)
        Me.pnlHauptEltern.TabIndex = 81
        '
        'lblEltern1
        '
        Me.lblEltern1.AutoSize = true
        Me.lblEltern1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEltern1.Location = New System.Drawing.Point(340, 3)
        Me.lblEltern1.Name = "lblEltern1"
        Me.lblEltern1.Size = New System.Drawing.Size(64, bsDaF)
        Me.lblEltern1.TabIndex = 1
        Me.lblEltern1.Text = "(siehe Profil)"
        '
        'chkElternU
        '
        Me.chkElternU.AutoSize = true
        Me.chkElternU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElternU.Location = New System.Drawing.Point(243, 2)
        Me.chkElternU.Name = "chkElternU"
        Me.chkElternU.Size = New System.Drawing.Size(68, 17)
        Me.chkElternU.TabIndex = 0
        Me.chkElternU.Text = "Unsicher"
        Me.chkElternU.UseVisualStyleBackColor = true
        '
        'lblEltern
        '
        Me.lblEltern.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEltern.Location = New System.Drawing.Point(2, 3)
        Me.lblEltern.Name = "lblEltern"
        Me.lblEltern.Size = New System.Drawing.Size(239, bsDaF)
        Me.lblEltern.TabIndex = 42
        Me.lblEltern.Text = "Eltern/Kinder: enthält die Gruppe ""geburt"" und ggf.:"
        Me.lblEltern.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkParent
        '
        Me.chkParent.AutoSize = true
        Me.chkParent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkParent.Location = New System.Drawing.Point(156, 16)
        Me.chkParent.Name = "chkParent"
        Me.chkParent.Size = New System.Drawing.Size(53, 17)
        Me.chkParent.TabIndex = 2
        Me.chkParent.Text = "Eltern"
        Me.chkParent.UseVisualStyleBackColor = true
        '
        'chkChild
        '
        Me.chkChild.AutoSize = true
        Me.chkChild.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChild.Location = New System.Drawing.Point(85, 16)
        Me.chkChild.Name = "chkChild"
        Me.chkChild.Size = New System.Drawing.Size(56, 17)
        Me.chkChild.TabIndex = 1
        Me.chkChild.Text = "Kinder"
        Me.chkChild.UseVisualStyleBackColor = true
        '
        'chkAsso
        '
        Me.chkAsso.AutoSize = true
        Me.chkAsso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAsso.Location = New System.Drawing.Point(235, 16)
        Me.chkAsso.Name = "chkAsso"
        Me.chkAsso.Size = New System.Drawing.Size(168, 17)
        Me.chkAsso.TabIndex = 3
        Me.chkAsso.Text = "Beziehungen (ASSO/ALIA/...)"
        Me.chkAsso.UseVisualStyleBackColor = true
        '
        'chkPartner
        '
        Me.chkPartner.AutoSize = true
        Me.chkPartner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartner.Location = New System.Drawing.Point(10, 16)
        Me.chkPartner.Name = "chkPartner"
        Me.chkPartner.Size = New System.Drawing.Size(60, 17)
        Me.chkPartner.TabIndex = 0
        Me.chkPartner.Text = "Partner"
        Me.chkPartner.UseVisualStyleBackColor = true
        '
        'cmdOptOff
        '
        Me.cmdOptOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdOptOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOptOff.Image = CType(resources.GetObject("cmdOptOff.Image"),System.Drawing.Image)
        Me.cmdOptOff.Location = New System.Drawing.Point(580, 292)
        Me.cmdOptOff.Name = "cmdOptOff"
        Me.cmdOptOff.Size = New System.Drawing.Size(22, 22)
        Me.cmdOptOff.TabIndex = 8
        '
        'chkVorF
        '
        Me.chkVorF.AutoSize = true
        Me.chkVorF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVorF.Location = New System.Drawing.Point(10, 17)
        Me.chkVorF.Name = "chkVorF"
        Me.chkVorF.Size = New System.Drawing.Size(72, 17)
        Me.chkVorF.TabIndex = 0
        Me.chkVorF.Text = "Vorfahren"
        Me.chkVorF.UseVisualStyleBackColor = true
        '
        'chkNachK
        '
        Me.chkNachK.AutoSize = true
        Me.chkNachK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNachK.Location = New System.Drawing.Point(221, 17)
        Me.chkNachK.Name = "chkNachK"
        Me.chkNachK.Size = New System.Drawing.Size(92, 17)
        Me.chkNachK.TabIndex = 1
        Me.chkNachK.Text = "Nachkommen"
        Me.chkNachK.UseVisualStyleBackColor = true
        '
        'pnlGeneratVorF
        '
        Me.pnlGeneratVorF.Controls.Add(Me.nudGeneratVorF)
        Me.pnlGeneratVorF.Controls.Add(Me.lblGeneratVorF)
        Me.pnlGeneratVorF.Enabled = false
        Me.pnlGeneratVorF.Location = New System.Drawing.Point(85, 15)
        Me.pnlGeneratVorF.Name = "pnlGeneratVorF"
        Me.pnlGeneratVorF.Size = New System.Drawing.Size(101, 22)
        Me.pnlGeneratVorF.TabIndex = MskMaxS
        '
        'nudGeneratVorF
        '
        Me.nudGeneratVorF.Location = New System.Drawing.Point(59, 1)
        Me.nudGeneratVorF.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudGeneratVorF.Name = "nudGeneratVorF"
        Me.nudGeneratVorF.Size = New System.Drawing.Size(36, 20)
        Me.nudGeneratVorF.TabIndex = 0
        Me.nudGeneratVorF.Tag = ""
        Me.nudGeneratVorF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGeneratVorF
        '
        Me.lblGeneratVorF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGeneratVorF.Location = New System.Drawing.Point(4, 2)
        Me.lblGeneratVorF.Name = "lblGeneratVorF"
        Me.lblGeneratVorF.Size = New System.Drawing.Size(54, 16)
        Me.lblGeneratVorF.TabIndex = 26
        Me.lblGeneratVorF.Text = "Generat:"
        Me.lblGeneratVorF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.FlatAppearance.BorderSize = 0
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.Location = New System.Drawing.Point(377, 294)
        Me.cmdInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(34, 20)
        Me.cmdInfo.TabIndex = 21
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.UseVisualStyleBackColor = true
        Me.cmdInfo.Visible = false
        '
        'cmdPersAusw
        '
        Me.cmdPersAusw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPersAusw.Location = New System.Drawing.Point(472, 22)
        Me.cmdPersAusw.Name = "cmdPersAusw"
        Me.cmdPersAusw.Size = New System.Drawing.Size(124, 23)
        Me.cmdPersAusw.TabIndex = 0
        Me.cmdPersAusw.Text = "&Personen-auswahl..."
        '
        'lblExplGen
        '
        Me.lblExplGen.Location = New System.Drawing.Point(8, bOut3)
        Me.lblExplGen.Name = "lblExplGen"
        Me.lblExplGen.Size = New System.Drawing.Size(462, 30)
        Me.lblExplGen.TabIndex = 28
        Me.lblExplGen.Text = "Beruf, Taufe, Beziehungen, Ortsangaben, FamName + Datenschutz sind im Profil zu d"& _ 
    "efinieren." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &"Über Personen-, Orts- u/o Zusatzauswahl die Personen, über Listen deren Daten wählen."
        '
        'grpVerknuepf
        '
        Me.grpVerknuepf.Controls.Add(Me.pnlOzPers)
        Me.grpVerknuepf.Controls.Add(Me.pnlOrtZus)
        Me.grpVerknuepf.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpVerknuepf.Location = New System.Drawing.Point(439, 131)
        Me.grpVerknuepf.Name = "grpVerknuepf"
        Me.grpVerknuepf.Size = New System.Drawing.Size(160, 158)
        Me.grpVerknuepf.TabIndex = 3
        Me.grpVerknuepf.TabStop = false
        Me.grpVerknuepf.Text = "Verknüpfung der Auswahlen"
        '
        'pnlOzPers
        '
        Me.pnlOzPers.Controls.Add(Me.lblVerknOZP)
        Me.pnlOzPers.Controls.Add(Me.rdbOzPers2)
        Me.pnlOzPers.Controls.Add(Me.rdbOzPers1)
        Me.pnlOzPers.Location = New System.Drawing.Point(10, 97)
        Me.pnlOzPers.Name = "pnlOzPers"
        Me.pnlOzPers.Size = New System.Drawing.Size(146, 54)
        Me.pnlOzPers.TabIndex = 1
        '
        'lblVerknOZP
        '
        Me.lblVerknOZP.AutoSize = true
        Me.lblVerknOZP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVerknOZP.Location = New System.Drawing.Point(2, 1)
        Me.lblVerknOZP.Name = "lblVerknOZP"
        Me.lblVerknOZP.Size = New System.Drawing.Size(115, bsDaF)
        Me.lblVerknOZP.TabIndex = 59
        Me.lblVerknOZP.Text = "Ort/Zusatz und Person"
        '
        'rdbOzPers2
        '
        Me.rdbOzPers2.AutoSize = true
        Me.rdbOzPers2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbOzPers2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOzPers2.Location = New System.Drawing.Point(16, 33)
        Me.rdbOzPers2.Name = "rdbOzPers2"
        Me.rdbOzPers2.Size = New System.Drawing.Size(114, 17)
        Me.rdbOzPers2.TabIndex = 1
        Me.rdbOzPers2.Text = "ODER Verküpfung"
        '
        'rdbOzPers1
        '
        Me.rdbOzPers1.AutoSize = true
        Me.rdbOzPers1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rdbOzPers1.Checked = true
        Me.rdbOzPers1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbOzPers1.Location = New System.Drawing.Point(16, 16)
        Me.rdbOzPers1.Name = "rdbOzPers1"
        Me.rdbOzPers1.Size = New System.Drawing.Size(107, 17)
        Me.rdbOzPers1.TabIndex = 0
        Me.rdbOzPers1.TabStop = true
        Me.rdbOzPers1.Text = "UND Verküpfung"
        '
        'pnlOrtZus
        '
        Me.pnlOrtZus.Controls.Add(Me.lblVerknOZ)
        Me.pnlOrtZus.Controls.Add(Me.rdbOrtZus2)
        Me.pnlOrtZus.Controls.Add(Me.rdbOrtZus1)
        Me.pnlOrtZus.Controls.Add(Me.lblVerknuepf)
        Me.pnlOrtZus.Location = New System.Drawing.Point(10, 16)
        Me.pnlOrtZus.Name = "pnlOrtZus"
        Me.pnlOrtZus.Size = New System.Drawing.Size(146, 81)
        Me.pnlOrtZus.TabIndex = 0
        '
        'lblVerknOZ
        '
        Me.lblVerknOZ.AutoSize = true
        Me.lblVerknOZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVerknOZ.Location = New System.Drawing.Point(2, 1)
        Me.lblVerknOZ.Name = "lblVerknOZ"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
