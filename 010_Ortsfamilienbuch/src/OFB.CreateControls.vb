Option Explicit On
Option Strict On

Partial Public Class OFB
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.fbdAusgabeVerz = New System.Windows.Forms.FolderBrowserDialog()
        Me.stsPanel = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.cmdEnde = New System.Windows.Forms.Button()
        Me.cmdOrtAusw = New System.Windows.Forms.Button()
        Me.cmdNam = New System.Windows.Forms.Button()
        Me.cmdPreface = New System.Windows.Forms.Button()
        Me.cmdBrowser = New System.Windows.Forms.Button()
        Me.grpAusgabe = New System.Windows.Forms.GroupBox()
        Me.cmdUsb = New System.Windows.Forms.Button()
        Me.cmdRestStat = New System.Windows.Forms.Button()
        Me.cmdRestVzl = New System.Windows.Forms.Button()
        Me.lblRestMain = New System.Windows.Forms.Label()
        Me.cmdAusVerzDelMed = New System.Windows.Forms.Button()
        Me.pnlEdInSd = New System.Windows.Forms.Panel()
        Me.pnlEdInSdDat = New System.Windows.Forms.Panel()
        Me.nudEdInSd = New System.Windows.Forms.NumericUpDown()
        Me.rdbSdEd = New System.Windows.Forms.RadioButton()
        Me.rdbEdInSd = New System.Windows.Forms.RadioButton()
        Me.nudSdEd = New System.Windows.Forms.NumericUpDown()
        Me.lblEdInSd = New System.Windows.Forms.Label()
        Me.chkEdInSd = New System.Windows.Forms.CheckBox()
        Me.cmdAusVerzDel = New System.Windows.Forms.Button()
        Me.cmdLang = New System.Windows.Forms.Button()
        Me.chkSubDirAus = New System.Windows.Forms.CheckBox()
        Me.cmdEditOcf = New System.Windows.Forms.Button()
        Me.cmdColFontLade = New System.Windows.Forms.Button()
        Me.cmdColFontNeu = New System.Windows.Forms.Button()
        Me.txtColFontDatei = New System.Windows.Forms.TextBox()
        Me.lblAusVerz = New System.Windows.Forms.Label()
        Me.txtAusgabeVerz = New System.Windows.Forms.TextBox()
        Me.cmdAusgabeVerz = New System.Windows.Forms.Button()
        Me.lblColFont = New System.Windows.Forms.Label()
        Me.pnlWord = New System.Windows.Forms.Panel()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.chkPrint = New System.Windows.Forms.CheckBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.grpDokumente = New System.Windows.Forms.GroupBox()
        Me.chkDokFuNoEd = New System.Windows.Forms.CheckBox()
        Me.grpFontHochFuss = New System.Windows.Forms.GroupBox()
        Me.cmbFontHoch = New System.Windows.Forms.ComboBox()
        Me.cmbFontFuss = New System.Windows.Forms.ComboBox()
        Me.lblFontFuss = New System.Windows.Forms.Label()
        Me.lblFontHoch = New System.Windows.Forms.Label()
        Me.cmdExplSurnPhon = New System.Windows.Forms.Button()
        Me.chkDokFuNo = New System.Windows.Forms.CheckBox()
        Me.cmdExplHofname = New System.Windows.Forms.Button()
        Me.chkDokZuWe = New System.Windows.Forms.CheckBox()
        Me.chkDokRufNam = New System.Windows.Forms.CheckBox()
        Me.chkDokHofNam = New System.Windows.Forms.CheckBox()
        Me.txtNotePre = New System.Windows.Forms.TextBox()
        Me.txtRepoPre = New System.Windows.Forms.TextBox()
        Me.txtSourPre = New System.Windows.Forms.TextBox()
        Me.lblNRSLpre = New System.Windows.Forms.Label()
        Me.lblNRSLrec = New System.Windows.Forms.Label()
        Me.lblNRSLren = New System.Windows.Forms.Label()
        Me.chkDokAktual = New System.Windows.Forms.CheckBox()
        Me.chkDokJahrTag = New System.Windows.Forms.CheckBox()
        Me.cmbLocVerz = New System.Windows.Forms.ComboBox()
        Me.chkRepoRenum = New System.Windows.Forms.CheckBox()
        Me.chkRepoSup = New System.Windows.Forms.CheckBox()
        Me.chkLocSup = New System.Windows.Forms.CheckBox()
        Me.chkNoteRenum = New System.Windows.Forms.CheckBox()
        Me.chkNoteSup = New System.Windows.Forms.CheckBox()
        Me.chkSourRenum = New System.Windows.Forms.CheckBox()
        Me.chkSourSup = New System.Windows.Forms.CheckBox()
        Me.chkDokLoc = New System.Windows.Forms.CheckBox()
        Me.chkDokNachNamPhon = New System.Windows.Forms.CheckBox()
        Me.chkDokArbOrt = New System.Windows.Forms.CheckBox()
        Me.chkDokLebOrt = New System.Windows.Forms.CheckBox()
        Me.lblNRSLsup = New System.Windows.Forms.Label()
        Me.lblNRSLbr = New System.Windows.Forms.Label()
        Me.cmdVzFilesDel = New System.Windows.Forms.Button()
        Me.cmbNoteVerz = New System.Windows.Forms.ComboBox()
        Me.cmbRepoVerz = New System.Windows.Forms.ComboBox()
        Me.chkDokRepo = New System.Windows.Forms.CheckBox()
        Me.chkDokNote = New System.Windows.Forms.CheckBox()
        Me.cmbSourVerz = New System.Windows.Forms.ComboBox()
        Me.chkDokSour = New System.Windows.Forms.CheckBox()
        Me.chkDokAhnen = New System.Windows.Forms.CheckBox()
        Me.chkDokBeruf = New System.Windows.Forms.CheckBox()
        Me.chkDokBuergOrt = New System.Windows.Forms.CheckBox()
        Me.chkDokOrtsNam = New System.Windows.Forms.CheckBox()
        Me.chkDokMannFrau = New System.Windows.Forms.CheckBox()
        Me.chkDokPerson = New System.Windows.Forms.CheckBox()
        Me.chkDokFamNam = New System.Windows.Forms.CheckBox()
        Me.cmdListenEinAus = New System.Windows.Forms.Button()
        Me.chkDokPart = New System.Windows.Forms.CheckBox()
        Me.chkDokHeiratDatum = New System.Windows.Forms.CheckBox()
        Me.chkDokTodDatum = New System.Windows.Forms.CheckBox()
        Me.chkDokNachNam = New System.Windows.Forms.CheckBox()
        Me.chkDokVorNam = New System.Windows.Forms.CheckBox()
        Me.chkDokGeburtDatum = New System.Windows.Forms.CheckBox()
        Me.chkDokCoD = New System.Windows.Forms.CheckBox()
        Me.pnlDokAktual = New System.Windows.Forms.Panel()
        Me.txtDokAktual = New System.Windows.Forms.TextBox()
        Me.lblDokAktual1 = New System.Windows.Forms.Label()
        Me.chkAhnPart = New System.Windows.Forms.CheckBox()
        Me.chkPerNam = New System.Windows.Forms.CheckBox()
        Me.chkAhnNr = New System.Windows.Forms.CheckBox()
        Me.lblDatLst = New System.Windows.Forms.Label()
        Me.lblOrtLst = New System.Windows.Forms.Label()
        Me.nudOrtLst = New System.Windows.Forms.NumericUpDown()
        Me.nudDatLst = New System.Windows.Forms.NumericUpDown()
        Me.nudNnLst = New System.Windows.Forms.NumericUpDown()
        Me.nudPerLst = New System.Windows.Forms.NumericUpDown()
        Me.lblPersLst = New System.Windows.Forms.Label()
        Me.lblNnLst = New System.Windows.Forms.Label()
        Me.chkDatNam = New System.Windows.Forms.CheckBox()
        Me.chkAhnOrt = New System.Windows.Forms.CheckBox()
        Me.lblFettName = New System.Windows.Forms.Label()
        Me.cmbFettName = New System.Windows.Forms.ComboBox()
        Me.cmbGenSign = New System.Windows.Forms.ComboBox()
        Me.cmbFormName = New System.Windows.Forms.ComboBox()
        Me.lblFormName = New System.Windows.Forms.Label()
        Me.lblTgtFrame = New System.Windows.Forms.Label()
        Me.txtTgtFrame = New System.Windows.Forms.TextBox()
        Me.lblNameOfb = New System.Windows.Forms.Label()
        Me.txtNameOfbL = New System.Windows.Forms.TextBox()
        Me.cmbFormDelim = New System.Windows.Forms.ComboBox()
        Me.cmbFormDatum = New System.Windows.Forms.ComboBox()
        Me.lblFormDatum = New System.Windows.Forms.Label()
        Me.cmbOfbTyp = New System.Windows.Forms.ComboBox()
        Me.cmbSex = New System.Windows.Forms.ComboBox()
        Me.lblSex = New System.Windows.Forms.Label()
        Me.lblTyp = New System.Windows.Forms.Label()
        Me.lblAutor = New System.Windows.Forms.Label()
        Me.cmbAutor = New System.Windows.Forms.ComboBox()
        Me.lblDatBank = New System.Windows.Forms.Label()
        Me.txtNameOfbR = New System.Windows.Forms.TextBox()
        Me.lblGenSign = New System.Windows.Forms.Label()
        Me.grpDataDatei = New System.Windows.Forms.GroupBox()
        Me.cmdEditHead = New System.Windows.Forms.Button()
        Me.cmdEditOfd = New System.Windows.Forms.Button()
        Me.lblEditFile = New System.Windows.Forms.Label()
        Me.cmdEditLog = New System.Windows.Forms.Button()
        Me.cmdEditGed = New System.Windows.Forms.Button()
        Me.cmdEditOgp = New System.Windows.Forms.Button()
        Me.lblGedProDatei = New System.Windows.Forms.Label()
        Me.txtGedProDatei = New System.Windows.Forms.TextBox()
        Me.cmdGedProDatei = New System.Windows.Forms.Button()
        Me.lblDataDatei = New System.Windows.Forms.Label()
        Me.txtGedDatei = New System.Windows.Forms.TextBox()
        Me.cmdDataDatei = New System.Windows.Forms.Button()
        Me.grpOfdDatei = New System.Windows.Forms.GroupBox()
        Me.cmbOfdDatei = New System.Windows.Forms.ComboBox()
        Me.cmdOfdSpeicher = New System.Windows.Forms.Button()
        Me.cmdOfdLade = New System.Windows.Forms.Button()
        Me.cmdNeu = New System.Windows.Forms.Button()
        Me.cmdAusgabeErstell = New System.Windows.Forms.Button()
        Me.cmdPersAusw = New System.Windows.Forms.Button()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.cmdDatenfelder = New System.Windows.Forms.Button()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabGenDef = New System.Windows.Forms.TabPage()
        Me.txtBrwsTab = New System.Windows.Forms.TextBox()
        Me.lblBrwsTab = New System.Windows.Forms.Label()
        Me.lblNameCapi = New System.Windows.Forms.Label()
        Me.pnlNameFont = New System.Windows.Forms.Panel()
        Me.nudNameFont = New System.Windows.Forms.NumericUpDown()
        Me.lblNameFont1 = New System.Windows.Forms.Label()
        Me.lblNameFont = New System.Windows.Forms.Label()
        Me.cmbNameFont = New System.Windows.Forms.ComboBox()
        Me.pnlSupEinDatTF = New System.Windows.Forms.Panel()
        Me.chkSupEinDatAut = New System.Windows.Forms.CheckBox()
        Me.lblSupEinDatTF = New System.Windows.Forms.Label()
        Me.chkSupEinDatTit = New System.Windows.Forms.CheckBox()
        Me.chkNamFrmOth = New System.Windows.Forms.CheckBox()
        Me.chkDelLead0 = New System.Windows.Forms.CheckBox()
        Me.cmbNameCapi = New System.Windows.Forms.ComboBox()
        Me.lblItaName = New System.Windows.Forms.Label()
        Me.cmbItaName = New System.Windows.Forms.ComboBox()
        Me.tabVzList = New System.Windows.Forms.TabPage()
        Me.tabVzl = New System.Windows.Forms.TabControl()
        Me.tabVzlList1 = New System.Windows.Forms.TabPage()
        Me.tabVzlList2 = New System.Windows.Forms.TabPage()
        Me.grpVzlExclOrt = New System.Windows.Forms.GroupBox()
        Me.txtVzlExclOrt = New System.Windows.Forms.TextBox()
        Me.lblVzlExclOrt = New System.Windows.Forms.Label()
        Me.grpVzlZuWe = New System.Windows.Forms.GroupBox()
        Me.chkVzlZuWe1Plac = New System.Windows.Forms.CheckBox()
        Me.lblVzlZuWe = New System.Windows.Forms.Label()
        Me.txtVzlZuWe = New System.Windows.Forms.TextBox()
        Me.grpVzAddInfo = New System.Windows.Forms.GroupBox()
        Me.chkJaTaForm = New System.Windows.Forms.CheckBox()
        Me.lblAhn = New System.Windows.Forms.Label()
        Me.nudJaTaPlac = New System.Windows.Forms.NumericUpDown()
        Me.lblOrtPlac = New System.Windows.Forms.Label()
        Me.nudOrtPlac = New System.Windows.Forms.NumericUpDown()
        Me.chkOrtPart = New System.Windows.Forms.CheckBox()
        Me.chkAhnId = New System.Windows.Forms.CheckBox()
        Me.chkAktDate = New System.Windows.Forms.CheckBox()
        Me.lblJaTaPlac = New System.Windows.Forms.Label()
        Me.tabVzlList23 = New System.Windows.Forms.TabPage()
        Me.grpAddSelect = New System.Windows.Forms.GroupBox()
        Me.chkVzPart = New System.Windows.Forms.CheckBox()
        Me.grpAktual = New System.Windows.Forms.GroupBox()
        Me.txtDokAktual2 = New System.Windows.Forms.TextBox()
        Me.rdbAktual2 = New System.Windows.Forms.RadioButton()
        Me.rdbAktual1 = New System.Windows.Forms.RadioButton()
        Me.grpNachName = New System.Windows.Forms.GroupBox()
        Me.lblNachName = New System.Windows.Forms.Label()
        Me.txtNachName = New System.Windows.Forms.TextBox()
        Me.grpJaTaEvent = New System.Windows.Forms.GroupBox()
        Me.chkJaTaBirt = New System.Windows.Forms.CheckBox()
        Me.chkJaTaMarr = New System.Windows.Forms.CheckBox()
        Me.chkJaTaDeat = New System.Windows.Forms.CheckBox()
        Me.grpVzTzMult = New System.Windows.Forms.GroupBox()
        Me.pnlVzTzOcc = New System.Windows.Forms.Panel()
        Me.txtVzTzOcc = New System.Windows.Forms.TextBox()
        Me.lblVzTzOcc = New System.Windows.Forms.Label()
        Me.pnlVzTzOrt = New System.Windows.Forms.Panel()
        Me.txtVzTzOrt = New System.Windows.Forms.TextBox()
        Me.lblVzTzOrt = New System.Windows.Forms.Label()
        Me.grpVzSepName = New System.Windows.Forms.GroupBox()
        Me.pnlSepNn = New System.Windows.Forms.Panel()
        Me.txtSepNn = New System.Windows.Forms.TextBox()
        Me.lblSepNn = New System.Windows.Forms.Label()
        Me.pnlSepVn = New System.Windows.Forms.Panel()
        Me.txtSepVn = New System.Windows.Forms.TextBox()
        Me.lblSepVn = New System.Windows.Forms.Label()
        Me.chkSepNn = New System.Windows.Forms.CheckBox()
        Me.chkSepVn = New System.Windows.Forms.CheckBox()
        Me.tabVzlList3 = New System.Windows.Forms.TabPage()
        Me.grpJaTaSort = New System.Windows.Forms.GroupBox()
        Me.cmbJaTaSort = New System.Windows.Forms.ComboBox()
        Me.grpVzSortNRSL = New System.Windows.Forms.GroupBox()
        Me.pnlVzSortS = New System.Windows.Forms.Panel()
        Me.rdbVzSortTxtS = New System.Windows.Forms.RadioButton()
        Me.rdbVzSortIdS = New System.Windows.Forms.RadioButton()
        Me.lblVzSortS = New System.Windows.Forms.Label()
        Me.pnlVzSortR = New System.Windows.Forms.Panel()
        Me.rdbVzSortTxtR = New System.Windows.Forms.RadioButton()
        Me.rdbVzSortIdR = New System.Windows.Forms.RadioButton()
        Me.lblVzSortR = New System.Windows.Forms.Label()
        Me.pnlVzSortL = New System.Windows.Forms.Panel()
        Me.rdbVzSortTxtL = New System.Windows.Forms.RadioButton()
        Me.rdbVzSortIdL = New System.Windows.Forms.RadioButton()
        Me.lblVzSortL = New System.Windows.Forms.Label()
        Me.pnlVzSortN = New System.Windows.Forms.Panel()
        Me.rdbVzSortTxtN = New System.Windows.Forms.RadioButton()
        Me.rdbVzSortIdN = New System.Windows.Forms.RadioButton()
        Me.lblVzSortN = New System.Windows.Forms.Label()
        Me.lblVzSortId = New System.Windows.Forms.Label()
        Me.lblVzSortTxt = New System.Windows.Forms.Label()
        Me.grpPhonNN = New System.Windows.Forms.GroupBox()
        Me.cmdEditPhList = New System.Windows.Forms.Button()
        Me.chkPhonNNList = New System.Windows.Forms.CheckBox()
        Me.lblPhonNN = New System.Windows.Forms.Label()
        Me.cmdPhonNNDef = New System.Windows.Forms.Button()
        Me.cmbPhonNN = New System.Windows.Forms.ComboBox()
        Me.grpVzSort = New System.Windows.Forms.GroupBox()
        Me.rdbVzSortDB = New System.Windows.Forms.RadioButton()
        Me.rdbVzSortBC = New System.Windows.Forms.RadioButton()
        Me.rdbVzSortNam = New System.Windows.Forms.RadioButton()
        Me.tabVzlList4 = New System.Windows.Forms.TabPage()
        Me.grpVzCols = New System.Windows.Forms.GroupBox()
        Me.pnlDarst = New System.Windows.Forms.Panel()
        Me.cmdExplSel = New System.Windows.Forms.Button()
        Me.lblVlSpec = New System.Windows.Forms.Label()
        Me.pnlDarstDk = New System.Windows.Forms.Panel()
        Me.chkPerKurz = New System.Windows.Forms.CheckBox()
        Me.chkPerDeta = New System.Windows.Forms.CheckBox()
        Me.chkOnDeta = New System.Windows.Forms.CheckBox()
        Me.chkNnKurz = New System.Windows.Forms.CheckBox()
        Me.chkVnDeta = New System.Windows.Forms.CheckBox()
        Me.chkNnDeta = New System.Windows.Forms.CheckBox()
        Me.chkCauKomf = New System.Windows.Forms.CheckBox()
        Me.chkOccDeta = New System.Windows.Forms.CheckBox()
        Me.chkOccKomf = New System.Windows.Forms.CheckBox()
        Me.chkNnKomf = New System.Windows.Forms.CheckBox()
        Me.chkVnKomf = New System.Windows.Forms.CheckBox()
        Me.chkCauDeta = New System.Windows.Forms.CheckBox()
        Me.chkPerKomf = New System.Windows.Forms.CheckBox()
        Me.chkOnKomf = New System.Windows.Forms.CheckBox()
        Me.pnlDarstLut = New System.Windows.Forms.Panel()
        Me.nudLutVorNm = New System.Windows.Forms.NumericUpDown()
        Me.nudLutNachNm = New System.Windows.Forms.NumericUpDown()
        Me.nudLutOccm = New System.Windows.Forms.NumericUpDown()
        Me.nudLutOrtNm = New System.Windows.Forms.NumericUpDown()
        Me.nudLutCaum = New System.Windows.Forms.NumericUpDown()
        Me.chkCauLut = New System.Windows.Forms.CheckBox()
        Me.nudLutVorN = New System.Windows.Forms.NumericUpDown()
        Me.chkOccLut = New System.Windows.Forms.CheckBox()
        Me.chkNnLut = New System.Windows.Forms.CheckBox()
        Me.nudLutNachN = New System.Windows.Forms.NumericUpDown()
        Me.chkVnLut = New System.Windows.Forms.CheckBox()
        Me.nudLutOcc = New System.Windows.Forms.NumericUpDown()
        Me.chkOnLut = New System.Windows.Forms.CheckBox()
        Me.nudLutOrtN = New System.Windows.Forms.NumericUpDown()
        Me.nudLutCau = New System.Windows.Forms.NumericUpDown()
        Me.pnlHori = New System.Windows.Forms.Panel()
        Me.chkCauHori = New System.Windows.Forms.CheckBox()
        Me.chkOccHori = New System.Windows.Forms.CheckBox()
        Me.chkNnHori = New System.Windows.Forms.CheckBox()
        Me.chkDatHori = New System.Windows.Forms.CheckBox()
        Me.chkVnHori = New System.Windows.Forms.CheckBox()
        Me.chkPerHori = New System.Windows.Forms.CheckBox()
        Me.chkOnHori = New System.Windows.Forms.CheckBox()
        Me.lblVlLutW = New System.Windows.Forms.Label()
        Me.lblVlLut = New System.Windows.Forms.Label()
        Me.lblVlHori = New System.Windows.Forms.Label()
        Me.lblVlKomf = New System.Windows.Forms.Label()
        Me.lblVlDeta = New System.Windows.Forms.Label()
        Me.cmdVzSpalt = New System.Windows.Forms.Button()
        Me.lblWidthPrc = New System.Windows.Forms.Label()
        Me.lblWidthLnk = New System.Windows.Forms.Label()
        Me.lblWidthTxt = New System.Windows.Forms.Label()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.nudPerLnk = New System.Windows.Forms.NumericUpDown()
        Me.nudVnLnk = New System.Windows.Forms.NumericUpDown()
        Me.lblVnLst = New System.Windows.Forms.Label()
        Me.nudNnLnk = New System.Windows.Forms.NumericUpDown()
        Me.nudCauLnk = New System.Windows.Forms.NumericUpDown()
        Me.nudOrtLnk = New System.Windows.Forms.NumericUpDown()
        Me.nudOccLnk = New System.Windows.Forms.NumericUpDown()
        Me.nudDatLnk = New System.Windows.Forms.NumericUpDown()
        Me.nudPerTxt = New System.Windows.Forms.NumericUpDown()
        Me.nudVnTxt = New System.Windows.Forms.NumericUpDown()
        Me.nudNnTxt = New System.Windows.Forms.NumericUpDown()
        Me.nudCauTxt = New System.Windows.Forms.NumericUpDown()
        Me.nudOrtTxt = New System.Windows.Forms.NumericUpDown()
        Me.nudOccTxt = New System.Windows.Forms.NumericUpDown()
        Me.nudDatTxt = New System.Windows.Forms.NumericUpDown()
        Me.lblOccLst = New System.Windows.Forms.Label()
        Me.lblCols = New System.Windows.Forms.Label()
        Me.lblCauLst = New System.Windows.Forms.Label()
        Me.nudVnLst = New System.Windows.Forms.NumericUpDown()
        Me.nudCauLst = New System.Windows.Forms.NumericUpDown()
        Me.nudOccLst = New System.Windows.Forms.NumericUpDown()
        Me.tabVzlList5 = New System.Windows.Forms.TabPage()
        Me.grpVzFormGrp = New System.Windows.Forms.GroupBox()
        Me.pnlModDetaPrt = New System.Windows.Forms.Panel()
        Me.lblModColTxtLnk = New System.Windows.Forms.Label()
        Me.lblModColNnam = New System.Windows.Forms.Label()
        Me.nudModColTxtLnk = New System.Windows.Forms.NumericUpDown()
        Me.nudModColNnam = New System.Windows.Forms.NumericUpDown()
        Me.chkModDetaPrt = New System.Windows.Forms.CheckBox()
        Me.chkLinCoV = New System.Windows.Forms.CheckBox()
        Me.chkSortVert2Deta = New System.Windows.Forms.CheckBox()
        Me.pnlPersAll = New System.Windows.Forms.Panel()
        Me.cmbPersAll = New System.Windows.Forms.ComboBox()
        Me.lblPersAll = New System.Windows.Forms.Label()
        Me.grpVzBrakPO = New System.Windows.Forms.GroupBox()
        Me.pnlEliTxtKlamCD = New System.Windows.Forms.Panel()
        Me.txtEliTxtKlamCD = New System.Windows.Forms.TextBox()
        Me.lblEliTxtKlamCD = New System.Windows.Forms.Label()
        Me.chkEliTxtKlamCD = New System.Windows.Forms.CheckBox()
        Me.pnlEliTxtKlamPO = New System.Windows.Forms.Panel()
        Me.txtEliTxtKlamPO = New System.Windows.Forms.TextBox()
        Me.lblEliTxtKlamPO = New System.Windows.Forms.Label()
        Me.chkEliTxtKlamPO = New System.Windows.Forms.CheckBox()
        Me.grpVzForm = New System.Windows.Forms.GroupBox()
        Me.nudVlFont = New System.Windows.Forms.NumericUpDown()
        Me.lblVlFont2 = New System.Windows.Forms.Label()
        Me.chkVlNameDelLz = New System.Windows.Forms.CheckBox()
        Me.lblVlFont1 = New System.Windows.Forms.Label()
        Me.chkNamKomp = New System.Windows.Forms.CheckBox()
        Me.chkVlSplit = New System.Windows.Forms.CheckBox()
        Me.tabSpChar = New System.Windows.Forms.TabPage()
        Me.grpUnknParShip = New System.Windows.Forms.GroupBox()
        Me.pnlUnknParShip = New System.Windows.Forms.Panel()
        Me.txtUnknParShip = New System.Windows.Forms.TextBox()
        Me.lblUnknParShipNr = New System.Windows.Forms.Label()
        Me.lblUnknParShip = New System.Windows.Forms.Label()
        Me.chkUnknParShip = New System.Windows.Forms.CheckBox()
        Me.grpDiaDef = New System.Windows.Forms.GroupBox()
        Me.pnlDiaDef1 = New System.Windows.Forms.Panel()
        Me.txtDiaKey = New System.Windows.Forms.TextBox()
        Me.lblDiaKey = New System.Windows.Forms.Label()
        Me.pnlDiaDef2 = New System.Windows.Forms.Panel()
        Me.lblDiaDf = New System.Windows.Forms.Label()
        Me.chkDiaDf2 = New System.Windows.Forms.CheckBox()
        Me.chkDiaDf1 = New System.Windows.Forms.CheckBox()
        Me.chkDiaDef = New System.Windows.Forms.CheckBox()
        Me.grpEliSoZei = New System.Windows.Forms.GroupBox()
        Me.pnlEli2 = New System.Windows.Forms.Panel()
        Me.chkRemNNlsl = New System.Windows.Forms.CheckBox()
        Me.rdbEliSort = New System.Windows.Forms.RadioButton()
        Me.rdbEliRead = New System.Windows.Forms.RadioButton()
        Me.pnlEli1 = New System.Windows.Forms.Panel()
        Me.lblEliSoZei = New System.Windows.Forms.Label()
        Me.txtEliSoZeiON = New System.Windows.Forms.TextBox()
        Me.lblEliSoZeiON = New System.Windows.Forms.Label()
        Me.txtEliSoZeiVN = New System.Windows.Forms.TextBox()
        Me.lblEliSoZeiNN = New System.Windows.Forms.Label()
        Me.lblEliSoZeiVN = New System.Windows.Forms.Label()
        Me.txtEliSoZeiNN = New System.Windows.Forms.TextBox()
        Me.chkEliSoZei = New System.Windows.Forms.CheckBox()
        Me.tabDs = New System.Windows.Forms.TabPage()
        Me.tabDatenschutz = New System.Windows.Forms.TabControl()
        Me.tabDs1 = New System.Windows.Forms.TabPage()
        Me.lblDsSpImpos = New System.Windows.Forms.Label()
        Me.pnlDprList = New System.Windows.Forms.Panel()
        Me.lblNameSrt = New System.Windows.Forms.Label()
        Me.cmbNameSrt = New System.Windows.Forms.ComboBox()
        Me.chkDprRule = New System.Windows.Forms.CheckBox()
        Me.cmdDprList = New System.Windows.Forms.Button()
        Me.chkDprList = New System.Windows.Forms.CheckBox()
        Me.grpDsOption = New System.Windows.Forms.GroupBox()
        Me.lblDprRepText = New System.Windows.Forms.Label()
        Me.chkDprAnoIndi = New System.Windows.Forms.CheckBox()
        Me.chkDprSupIndi = New System.Windows.Forms.CheckBox()
        Me.chkDprDateYr = New System.Windows.Forms.CheckBox()
        Me.chkDprSupOption = New System.Windows.Forms.CheckBox()
        Me.chkDprLoc = New System.Windows.Forms.CheckBox()
        Me.chkDprRepDate = New System.Windows.Forms.CheckBox()
        Me.chkDpr1Vnam = New System.Windows.Forms.CheckBox()
        Me.chkDprRepVnam = New System.Windows.Forms.CheckBox()
        Me.chkDprSupDate = New System.Windows.Forms.CheckBox()
        Me.grpDsMethode = New System.Windows.Forms.GroupBox()
        Me.rdbDs4 = New System.Windows.Forms.RadioButton()
        Me.rdbDs3 = New System.Windows.Forms.RadioButton()
        Me.rdbDs2 = New System.Windows.Forms.RadioButton()
        Me.rdbDs1 = New System.Windows.Forms.RadioButton()
        Me.lblDprSfNoSelect = New System.Windows.Forms.Label()
        Me.lblDprSfSelect = New System.Windows.Forms.Label()
        Me.grpDsJahre = New System.Windows.Forms.GroupBox()
        Me.lblJahrHeirat = New System.Windows.Forms.Label()
        Me.nudHeirat = New System.Windows.Forms.NumericUpDown()
        Me.lblJahrGeburt = New System.Windows.Forms.Label()
        Me.lblJahrTod = New System.Windows.Forms.Label()
        Me.lblGeburt = New System.Windows.Forms.Label()
        Me.lblTod = New System.Windows.Forms.Label()
        Me.lblHeirat = New System.Windows.Forms.Label()
        Me.nudTod = New System.Windows.Forms.NumericUpDown()
        Me.nudGeburt = New System.Windows.Forms.NumericUpDown()
        Me.lblDsSpSelect = New System.Windows.Forms.Label()
        Me.lblDsSpNoProf = New System.Windows.Forms.Label()
        Me.lblDsSpNotSel = New System.Windows.Forms.Label()
        Me.tabDs1Sf = New System.Windows.Forms.TabPage()
        Me.grpDprSf1 = New System.Windows.Forms.GroupBox()
        Me.grpDprSfEven = New System.Windows.Forms.GroupBox()
        Me.chkDprSfDeat = New System.Windows.Forms.CheckBox()
        Me.grpDprSfAft = New System.Windows.Forms.GroupBox()
        Me.chkDprSfAftDateB = New System.Windows.Forms.CheckBox()
        Me.chkDprSfAftAll = New System.Windows.Forms.CheckBox()
        Me.chkDprSfAftDate = New System.Windows.Forms.CheckBox()
        Me.lblDprSfExpl = New System.Windows.Forms.Label()
        Me.tabDs2Sf = New System.Windows.Forms.TabPage()
        Me.grpDprSf2 = New System.Windows.Forms.GroupBox()
        Me.chkDprSfEltKiUns = New System.Windows.Forms.CheckBox()
        Me.grpDprSfKind = New System.Windows.Forms.GroupBox()
        Me.chkDprSfRemNoDE = New System.Windows.Forms.CheckBox()
        Me.chkDprSfRemPP = New System.Windows.Forms.CheckBox()
        Me.chkDprSfRemEltKi = New System.Windows.Forms.CheckBox()
        Me.chkDprSfRemKiElt = New System.Windows.Forms.CheckBox()
        Me.grpDprSfPers = New System.Windows.Forms.GroupBox()
        Me.chkDprSfPaddP = New System.Windows.Forms.CheckBox()
        Me.chkDprSfAddEltKi = New System.Windows.Forms.CheckBox()
        Me.chkDprSfAddNoDate = New System.Windows.Forms.CheckBox()
        Me.tabDs2 = New System.Windows.Forms.TabPage()
        Me.pnlDsSp = New System.Windows.Forms.Panel()
        Me.grpDsSpCod = New System.Windows.Forms.GroupBox()
        Me.lblDsSpCod4 = New System.Windows.Forms.Label()
        Me.lblDsSpCod = New System.Windows.Forms.Label()
        Me.lblDsSpCod3 = New System.Windows.Forms.Label()
        Me.lblDsSpCod1 = New System.Windows.Forms.Label()
        Me.lblDsSpCod2 = New System.Windows.Forms.Label()
        Me.grpDsSp = New System.Windows.Forms.GroupBox()
        Me.lblDsSpec1 = New System.Windows.Forms.Label()
        Me.chkDsIndi = New System.Windows.Forms.CheckBox()
        Me.cmdFooter = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSet = New System.Windows.Forms.Button()
        Me.cmdIdxList = New System.Windows.Forms.Button()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.cmdStat = New System.Windows.Forms.Button()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdHilfe2 = New System.Windows.Forms.Button()
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.lblDprSfDeat = New System.Windows.Forms.Label()
        Me.stsPanel.SuspendLayout()
        Me.grpAusgabe.SuspendLayout()
        Me.pnlEdInSd.SuspendLayout()
        Me.pnlEdInSdDat.SuspendLayout()
        CType(Me.nudEdInSd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSdEd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWord.SuspendLayout()
        Me.grpDokumente.SuspendLayout()
        Me.grpFontHochFuss.SuspendLayout()
        Me.pnlDokAktual.SuspendLayout()
        CType(Me.nudOrtLst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDatLst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNnLst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPerLst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDataDatei.SuspendLayout()
        Me.grpOfdDatei.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabGenDef.SuspendLayout()
        Me.pnlNameFont.SuspendLayout()
        CType(Me.nudNameFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSupEinDatTF.SuspendLayout()
        Me.tabVzList.SuspendLayout()
        Me.tabVzl.SuspendLayout()
        Me.tabVzlList1.SuspendLayout()
        Me.tabVzlList2.SuspendLayout()
        Me.grpVzlExclOrt.SuspendLayout()
        Me.grpVzlZuWe.SuspendLayout()
        Me.grpVzAddInfo.SuspendLayout()
        CType(Me.nudJaTaPlac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOrtPlac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVzlList23.SuspendLayout()
        Me.grpAddSelect.SuspendLayout()
        Me.grpAktual.SuspendLayout()
        Me.grpNachName.SuspendLayout()
        Me.grpJaTaEvent.SuspendLayout()
        Me.grpVzTzMult.SuspendLayout()
        Me.pnlVzTzOcc.SuspendLayout()
        Me.pnlVzTzOrt.SuspendLayout()
        Me.grpVzSepName.SuspendLayout()
        Me.pnlSepNn.SuspendLayout()
        Me.pnlSepVn.SuspendLayout()
        Me.tabVzlList3.SuspendLayout()
        Me.grpJaTaSort.SuspendLayout()
        Me.grpVzSortNRSL.SuspendLayout()
        Me.pnlVzSortS.SuspendLayout()
        Me.pnlVzSortR.SuspendLayout()
        Me.pnlVzSortL.SuspendLayout()
        Me.pnlVzSortN.SuspendLayout()
        Me.grpPhonNN.SuspendLayout()
        Me.grpVzSort.SuspendLayout()
        Me.tabVzlList4.SuspendLayout()
        Me.grpVzCols.SuspendLayout()
        Me.pnlDarst.SuspendLayout()
        Me.pnlDarstDk.SuspendLayout()
        Me.pnlDarstLut.SuspendLayout()
        CType(Me.nudLutVorNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLutNachNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLutOccm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLutOrtNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLutCaum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLutVorN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLutNachN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLutOcc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLutOrtN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLutCau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHori.SuspendLayout()
        CType(Me.nudPerLnk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVnLnk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNnLnk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCauLnk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOrtLnk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOccLnk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDatLnk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPerTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVnTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNnTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCauTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOrtTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOccTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDatTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVnLst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCauLst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOccLst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVzlList5.SuspendLayout()
        Me.grpVzFormGrp.SuspendLayout()
        Me.pnlModDetaPrt.SuspendLayout()
        CType(Me.nudModColTxtLnk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudModColNnam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPersAll.SuspendLayout()
        Me.grpVzBrakPO.SuspendLayout()
        Me.pnlEliTxtKlamCD.SuspendLayout()
        Me.pnlEliTxtKlamPO.SuspendLayout()
        Me.grpVzForm.SuspendLayout()
        CType(Me.nudVlFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSpChar.SuspendLayout()
        Me.grpUnknParShip.SuspendLayout()
        Me.pnlUnknParShip.SuspendLayout()
        Me.grpDiaDef.SuspendLayout()
        Me.pnlDiaDef1.SuspendLayout()
        Me.pnlDiaDef2.SuspendLayout()
        Me.grpEliSoZei.SuspendLayout()
        Me.pnlEli2.SuspendLayout()
        Me.pnlEli1.SuspendLayout()
        Me.tabDs.SuspendLayout()
        Me.tabDatenschutz.SuspendLayout()
        Me.tabDs1.SuspendLayout()
        Me.pnlDprList.SuspendLayout()
        Me.grpDsOption.SuspendLayout()
        Me.grpDsMethode.SuspendLayout()
        Me.grpDsJahre.SuspendLayout()
        CType(Me.nudHeirat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGeburt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDs1Sf.SuspendLayout()
        Me.grpDprSf1.SuspendLayout()
        Me.grpDprSfEven.SuspendLayout()
        Me.grpDprSfAft.SuspendLayout()
        Me.tabDs2Sf.SuspendLayout()
        Me.grpDprSf2.SuspendLayout()
        Me.grpDprSfKind.SuspendLayout()
        Me.grpDprSfPers.SuspendLayout()
        Me.tabDs2.SuspendLayout()
        Me.pnlDsSp.SuspendLayout()
        Me.grpDsSpCod.SuspendLayout()
        Me.grpDsSp.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        Me.stsPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabel, Me.tssLabelB})
        Me.stsPanel.Location = New System.Drawing.Point(0, 569)
        Me.stsPanel.Name = "stsPanel"
        Me.stsPanel.Size = New System.Drawing.Size(694, 22)
        Me.stsPanel.TabIndex = 39
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(0, 17)
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = False
        Me.prbMain.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.prbMain.Location = New System.Drawing.Point(324, 573)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(369, 16)
        Me.prbMain.TabIndex = 57
        Me.prbMain.Visible = False
        Me.cmdEnde.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdEnde.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnde.Location = New System.Drawing.Point(597, 530)
        Me.cmdEnde.Name = "cmdEnde"
        Me.cmdEnde.Size = New System.Drawing.Size(76, 24)
        Me.cmdEnde.TabIndex = 12
        Me.cmdEnde.Text = "S&chließen"
        Me.cmdOrtAusw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOrtAusw.Location = New System.Drawing.Point(0, 44)
        Me.cmdOrtAusw.Name = "cmdOrtAusw"
        Me.cmdOrtAusw.Size = New System.Drawing.Size(92, 24)
        Me.cmdOrtAusw.TabIndex = 5
        Me.cmdOrtAusw.Text = "&Ortswahl"
        Me.cmdNam.Location = New System.Drawing.Point(0, 147)
        Me.cmdNam.Name = "cmdNam"
        Me.cmdNam.Size = New System.Drawing.Size(92, 24)
        Me.cmdNam.TabIndex = 8
        Me.cmdNam.Text = "Be&nennung"
        Me.cmdPreface.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdPreface.Location = New System.Drawing.Point(0, 207)
        Me.cmdPreface.Name = "cmdPreface"
        Me.cmdPreface.Size = New System.Drawing.Size(92, 24)
        Me.cmdPreface.TabIndex = 9
        Me.cmdPreface.Text = "&Vorwort"
        Me.cmdBrowser.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdBrowser.Location = New System.Drawing.Point(142, 1)
        Me.cmdBrowser.Name = "cmdBrowser"
        Me.cmdBrowser.Size = New System.Drawing.Size(104, 24)
        Me.cmdBrowser.TabIndex = 11
        Me.cmdBrowser.Text = "&Browser starten"
        Me.grpAusgabe.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grpAusgabe.Controls.Add(Me.cmdUsb)
        Me.grpAusgabe.Controls.Add(Me.cmdRestStat)
        Me.grpAusgabe.Controls.Add(Me.cmdRestVzl)
        Me.grpAusgabe.Controls.Add(Me.lblRestMain)
        Me.grpAusgabe.Controls.Add(Me.cmdAusVerzDelMed)
        Me.grpAusgabe.Controls.Add(Me.pnlEdInSd)
        Me.grpAusgabe.Controls.Add(Me.cmdAusVerzDel)
        Me.grpAusgabe.Controls.Add(Me.cmdLang)
        Me.grpAusgabe.Controls.Add(Me.chkSubDirAus)
        Me.grpAusgabe.Controls.Add(Me.cmdEditOcf)
        Me.grpAusgabe.Controls.Add(Me.cmdColFontLade)
        Me.grpAusgabe.Controls.Add(Me.cmdColFontNeu)
        Me.grpAusgabe.Controls.Add(Me.txtColFontDatei)
        Me.grpAusgabe.Controls.Add(Me.lblAusVerz)
        Me.grpAusgabe.Controls.Add(Me.txtAusgabeVerz)
        Me.grpAusgabe.Controls.Add(Me.cmdAusgabeVerz)
        Me.grpAusgabe.Controls.Add(Me.lblColFont)
        Me.grpAusgabe.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpAusgabe.Location = New System.Drawing.Point(8, 75)
        Me.grpAusgabe.Name = "grpAusgabe"
        Me.grpAusgabe.Size = New System.Drawing.Size(679, 106)
        Me.grpAusgabe.TabIndex = 2
        Me.grpAusgabe.TabStop = False
        Me.grpAusgabe.Text = "Ausgabe"
        Me.cmdUsb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUsb.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cmdUsb.Location = New System.Drawing.Point(450, 72)
        Me.cmdUsb.Name = "cmdUsb"
        Me.cmdUsb.Size = New System.Drawing.Size(37, NoLic4)
        Me.cmdUsb.TabIndex = 82
        Me.cmdUsb.Text = "CD"
        Me.cmdRestStat.Enabled = False
        Me.cmdRestStat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRestStat.Location = New System.Drawing.Point(618, 72)
        Me.cmdRestStat.Name = "cmdRestStat"
        Me.cmdRestStat.Size = New System.Drawing.Size(52, NoLic4)
        Me.cmdRestStat.TabIndex = 81
        Me.cmdRestStat.Text = "Statistik"
        Me.cmdRestVzl.Enabled = False
        Me.cmdRestVzl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRestVzl.Location = New System.Drawing.Point(563, 72)
        Me.cmdRestVzl.Name = "cmdRestVzl"
        Me.cmdRestVzl.Size = New System.Drawing.Size(52, NoLic4)
        Me.cmdRestVzl.TabIndex = 80
        Me.cmdRestVzl.Text = "VerzList"
        Me.lblRestMain.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRestMain.Location = New System.Drawing.Point(491, 76)
        Me.lblRestMain.Name = "lblRestMain"
        Me.lblRestMain.Size = New System.Drawing.Size(bsDaI, MinLenNam)
        Me.lblRestMain.TabIndex = 79
        Me.lblRestMain.Text = "Neuausgabe:"
        Me.lblRestMain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAusVerzDelMed.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdAusVerzDelMed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAusVerzDelMed.ForeColor = System.Drawing.Color.Magenta
        Me.cmdAusVerzDelMed.Location = New System.Drawing.Point(448, 41)
        Me.cmdAusVerzDelMed.Name = "cmdAusVerzDelMed"
        Me.cmdAusVerzDelMed.Size = New System.Drawing.Size(17, NoLic4)
        Me.cmdAusVerzDelMed.TabIndex = 78
        Me.cmdAusVerzDelMed.Text = "M"
        Me.cmdAusVerzDelMed.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.pnlEdInSd.Controls.Add(Me.pnlEdInSdDat)
        Me.pnlEdInSd.Controls.Add(Me.chkEdInSd)
        Me.pnlEdInSd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlEdInSd.Location = New System.Drawing.Point(82, 62)
        Me.pnlEdInSd.Name = "pnlEdInSd"
        Me.pnlEdInSd.Size = New System.Drawing.Size(358, 40)
        Me.pnlEdInSd.TabIndex = 22
        Me.pnlEdInSdDat.Controls.Add(Me.nudEdInSd)
        Me.pnlEdInSdDat.Controls.Add(Me.rdbSdEd)
        Me.pnlEdInSdDat.Controls.Add(Me.rdbEdInSd)
        Me.pnlEdInSdDat.Controls.Add(Me.nudSdEd)
        Me.pnlEdInSdDat.Controls.Add(Me.lblEdInSd)
        Me.pnlEdInSdDat.Enabled = False
        Me.pnlEdInSdDat.Location = New System.Drawing.Point(145, 1)
        Me.pnlEdInSdDat.Name = "pnlEdInSdDat"
        Me.pnlEdInSdDat.Size = New System.Drawing.Size(206, 38)
        Me.pnlEdInSdDat.TabIndex = 97
        Me.nudEdInSd.Increment = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        Me.nudEdInSd.Location = New System.Drawing.Point(132, 16)
        Me.nudEdInSd.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudEdInSd.Minimum = New Decimal(New Integer() {NoLic1, 0, 0, 0})
        Me.nudEdInSd.Name = "nudEdInSd"
        Me.nudEdInSd.Size = New System.Drawing.Size(56, NoLic4)
        Me.nudEdInSd.TabIndex = 96
        Me.nudEdInSd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudEdInSd.ThousandsSeparator = True
        Me.nudEdInSd.Value = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudEdInSd.Visible = False
        Me.rdbSdEd.AutoSize = True
        Me.rdbSdEd.Checked = True
        Me.rdbSdEd.Location = New System.Drawing.Point(3, 2)
        Me.rdbSdEd.Name = "rdbSdEd"
        Me.rdbSdEd.Size = New System.Drawing.Size(115, 17)
        Me.rdbSdEd.TabIndex = 94
        Me.rdbSdEd.TabStop = True
        Me.rdbSdEd.Text = "Unterverzeichnisse"
        Me.rdbSdEd.UseVisualStyleBackColor = True
        Me.rdbEdInSd.AutoSize = True
        Me.rdbEdInSd.Location = New System.Drawing.Point(3, 19)
        Me.rdbEdInSd.Name = "rdbEdInSd"
        Me.rdbEdInSd.Size = New System.Drawing.Size(121, 17)
        Me.rdbEdInSd.TabIndex = 95
        Me.rdbEdInSd.Text = "Dateien/Verzeichnis"
        Me.rdbEdInSd.UseVisualStyleBackColor = True
        Me.nudSdEd.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudSdEd.Location = New System.Drawing.Point(132, 16)
        Me.nudSdEd.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudSdEd.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudSdEd.Name = "nudSdEd"
        Me.nudSdEd.Size = New System.Drawing.Size(56, NoLic4)
        Me.nudSdEd.TabIndex = 19
        Me.nudSdEd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudSdEd.ThousandsSeparator = True
        Me.nudSdEd.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me.lblEdInSd.AutoSize = True
        Me.lblEdInSd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEdInSd.Location = New System.Drawing.Point(136, 3)
        Me.lblEdInSd.Name = "lblEdInSd"
        Me.lblEdInSd.Size = New System.Drawing.Size(39, 13)
        Me.lblEdInSd.TabIndex = 21
        Me.lblEdInSd.Text = "Anzahl"
        Me.chkEdInSd.AutoSize = True
        Me.chkEdInSd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEdInSd.Location = New System.Drawing.Point(3, 3)
        Me.chkEdInSd.Name = "chkEdInSd"
        Me.chkEdInSd.Size = New System.Drawing.Size(143, 17)
        Me.chkEdInSd.TabIndex = 18
        Me.chkEdInSd.Text = "aufteilen Einzeldateien in"
        Me.cmdAusVerzDel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdAusVerzDel.Image = My.Resources.Resources.delete
        Me.cmdAusVerzDel.Location = New System.Drawing.Point(469, 41)
        Me.cmdAusVerzDel.Name = "cmdAusVerzDel"
        Me.cmdAusVerzDel.Size = New System.Drawing.Size(17, NoLic4)
        Me.cmdAusVerzDel.TabIndex = 17
        Me.cmdLang.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdLang.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdLang.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLang.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdLang.Location = New System.Drawing.Point(578, 13)
        Me.cmdLang.Name = "cmdLang"
        Me.cmdLang.Size = New System.Drawing.Size(90, 24)
        Me.cmdLang.TabIndex = 4
        Me.cmdLang.Text = "ofbout-dexx.lng"
        Me.chkSubDirAus.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chkSubDirAus.AutoSize = True
        Me.chkSubDirAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSubDirAus.Location = New System.Drawing.Point(525, 44)
        Me.chkSubDirAus.Name = "chkSubDirAus"
        Me.chkSubDirAus.Size = New System.Drawing.Size(146, 17)
        Me.chkSubDirAus.TabIndex = 3
        Me.chkSubDirAus.Text = "je Typ 1 Unterverzeichnis"
        Me.cmdEditOcf.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdEditOcf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditOcf.Location = New System.Drawing.Point(524, 14)
        Me.cmdEditOcf.Name = "cmdEditOcf"
        Me.cmdEditOcf.Size = New System.Drawing.Size(36, 22)
        Me.cmdEditOcf.TabIndex = 1
        Me.cmdEditOcf.Text = "Edit"
        Me.cmdColFontLade.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdColFontLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdColFontLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdColFontLade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdColFontLade.Image = My.Resources.Resources.open
        Me.cmdColFontLade.Location = New System.Drawing.Point(493, 13)
        Me.cmdColFontLade.Name = "cmdColFontLade"
        Me.cmdColFontLade.Size = New System.Drawing.Size(bsDaF, 24)
        Me.cmdColFontLade.TabIndex = 0
        Me.cmdColFontNeu.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdColFontNeu.Image = My.Resources.Resources.xk
        Me.cmdColFontNeu.Location = New System.Drawing.Point(469, MinLenNam)
        Me.cmdColFontNeu.Name = "cmdColFontNeu"
        Me.cmdColFontNeu.Size = New System.Drawing.Size(16, NoLic4)
        Me.cmdColFontNeu.TabIndex = 3
        Me.txtColFontDatei.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtColFontDatei.Location = New System.Drawing.Point(84, MinLenNam)
        Me.txtColFontDatei.Name = "txtColFontDatei"
        Me.txtColFontDatei.ReadOnly = True
        Me.txtColFontDatei.Size = New System.Drawing.Size(384, NoLic4)
        Me.txtColFontDatei.TabIndex = 13
        Me.txtColFontDatei.TabStop = False
        Me.txtColFontDatei.WordWrap = False
        Me.lblAusVerz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAusVerz.Location = New System.Drawing.Point(2, 42)
        Me.lblAusVerz.Name = "lblAusVerz"
        Me.lblAusVerz.Size = New System.Drawing.Size(78, 16)
        Me.lblAusVerz.TabIndex = 12
        Me.lblAusVerz.Text = "Verzeichnis"
        Me.lblAusVerz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtAusgabeVerz.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtAusgabeVerz.Location = New System.Drawing.Point(84, 41)
        Me.txtAusgabeVerz.Name = "txtAusgabeVerz"
        Me.txtAusgabeVerz.ReadOnly = True
        Me.txtAusgabeVerz.Size = New System.Drawing.Size(360, NoLic4)
        Me.txtAusgabeVerz.TabIndex = 11
        Me.txtAusgabeVerz.TabStop = False
        Me.txtAusgabeVerz.WordWrap = False
        Me.cmdAusgabeVerz.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdAusgabeVerz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAusgabeVerz.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAusgabeVerz.Image = My.Resources.Resources.open
        Me.cmdAusgabeVerz.Location = New System.Drawing.Point(494, 39)
        Me.cmdAusgabeVerz.Name = "cmdAusgabeVerz"
        Me.cmdAusgabeVerz.Size = New System.Drawing.Size(bsDaF, 24)
        Me.cmdAusgabeVerz.TabIndex = 2
        Me.lblColFont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColFont.Location = New System.Drawing.Point(2, 16)
        Me.lblColFont.Name = "lblColFont"
        Me.lblColFont.Size = New System.Drawing.Size(78, 16)
        Me.lblColFont.TabIndex = 3
        Me.lblColFont.Text = "Farbe/Schrift"
        Me.lblColFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlWord.Controls.Add(Me.cmdPrint)
        Me.pnlWord.Controls.Add(Me.chkPrint)
        Me.pnlWord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlWord.Location = New System.Drawing.Point(9, 201)
        Me.pnlWord.Name = "pnlWord"
        Me.pnlWord.Size = New System.Drawing.Size(296, 26)
        Me.pnlWord.TabIndex = bsDaF
        Me.cmdPrint.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdPrint.Enabled = False
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(168, 1)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(124, 24)
        Me.cmdPrint.TabIndex = 19
        Me.cmdPrint.Text = "Druck/Word Optionen"
        Me.chkPrint.AutoSize = True
        Me.chkPrint.Checked = True
        Me.chkPrint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrint.Location = New System.Drawing.Point(3, 6)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Size = New System.Drawing.Size(148, 17)
        Me.chkPrint.TabIndex = 18
        Me.chkPrint.Text = "Optimiere für Druck/Word"
        Me.lblVersion.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(579, 555)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(112, 14)
        Me.lblVersion.TabIndex = 54
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpDokumente.BackColor = System.Drawing.SystemColors.Control
        Me.grpDokumente.Controls.Add(Me.chkDokFuNoEd)
        Me.grpDokumente.Controls.Add(Me.grpFontHochFuss)
        Me.grpDokumente.Controls.Add(Me.cmdExplSurnPhon)
        Me.grpDokumente.Controls.Add(Me.chkDokFuNo)
        Me.grpDokumente.Controls.Add(Me.cmdExplHofname)
        Me.grpDokumente.Controls.Add(Me.chkDokZuWe)
        Me.grpDokumente.Controls.Add(Me.chkDokRufNam)
        Me.grpDokumente.Controls.Add(Me.chkDokHofNam)
        Me.grpDokumente.Controls.Add(Me.txtNotePre)
        Me.grpDokumente.Controls.Add(Me.txtRepoPre)
        Me.grpDokumente.Controls.Add(Me.txtSourPre)
        Me.grpDokumente.Controls.Add(Me.lblNRSLpre)
        Me.grpDokumente.Controls.Add(Me.lblNRSLrec)
        Me.grpDokumente.Controls.Add(Me.lblNRSLren)
        Me.grpDokumente.Controls.Add(Me.chkDokAktual)
        Me.grpDokumente.Controls.Add(Me.chkDokJahrTag)
        Me.grpDokumente.Controls.Add(Me.cmbLocVerz)
        Me.grpDokumente.Controls.Add(Me.chkRepoRenum)
        Me.grpDokumente.Controls.Add(Me.chkRepoSup)
        Me.grpDokumente.Controls.Add(Me.chkLocSup)
        Me.grpDokumente.Controls.Add(Me.chkNoteRenum)
        Me.grpDokumente.Controls.Add(Me.chkNoteSup)
        Me.grpDokumente.Controls.Add(Me.chkSourRenum)
        Me.grpDokumente.Controls.Add(Me.chkSourSup)
        Me.grpDokumente.Controls.Add(Me.chkDokLoc)
        Me.grpDokumente.Controls.Add(Me.chkDokNachNamPhon)
        Me.grpDokumente.Controls.Add(Me.chkDokArbOrt)
        Me.grpDokumente.Controls.Add(Me.chkDokLebOrt)
        Me.grpDokumente.Controls.Add(Me.lblNRSLsup)
        Me.grpDokumente.Controls.Add(Me.lblNRSLbr)
        Me.grpDokumente.Controls.Add(Me.cmdVzFilesDel)
        Me.grpDokumente.Controls.Add(Me.cmbNoteVerz)
        Me.grpDokumente.Controls.Add(Me.cmbRepoVerz)
        Me.grpDokumente.Controls.Add(Me.chkDokRepo)
        Me.grpDokumente.Controls.Add(Me.chkDokNote)
        Me.grpDokumente.Controls.Add(Me.cmbSourVerz)
        Me.grpDokumente.Controls.Add(Me.chkDokSour)
        Me.grpDokumente.Controls.Add(Me.chkDokAhnen)
        Me.grpDokumente.Controls.Add(Me.chkDokBeruf)
        Me.grpDokumente.Controls.Add(Me.chkDokBuergOrt)
        Me.grpDokumente.Controls.Add(Me.chkDokOrtsNam)
        Me.grpDokumente.Controls.Add(Me.chkDokMannFrau)
        Me.grpDokumente.Controls.Add(Me.chkDokPerson)
        Me.grpDokumente.Controls.Add(Me.chkDokFamNam)
        Me.grpDokumente.Controls.Add(Me.cmdListenEinAus)
        Me.grpDokumente.Controls.Add(Me.chkDokPart)
        Me.grpDokumente.Controls.Add(Me.chkDokHeiratDatum)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
