Partial Class GedcomConverterForm
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedcomConverterForm))
        Me.lblGenRmrk1 = New System.Windows.Forms.Label()
        Me.grpGedDatei = New System.Windows.Forms.GroupBox()
        Me.cmdEditHead = New System.Windows.Forms.Button()
        Me.cmdDiffMerge = New System.Windows.Forms.Button()
        Me.cmdWinMerge = New System.Windows.Forms.Button()
        Me.pnlChars = New System.Windows.Forms.Panel()
        Me.rdbCharsAnsi = New System.Windows.Forms.RadioButton()
        Me.rdbCharsUtf8 = New System.Windows.Forms.RadioButton()
        Me.lblCharsNew = New System.Windows.Forms.Label()
        Me.lblCharsAct = New System.Windows.Forms.Label()
        Me.cmdEditGedN = New System.Windows.Forms.Button()
        Me.lblGedNeu = New System.Windows.Forms.Label()
        Me.txtGedDatei = New System.Windows.Forms.TextBox()
        Me.cmdEditGed = New System.Windows.Forms.Button()
        Me.lblGedNeuFile = New System.Windows.Forms.Label()
        Me.chkInsGcsd = New System.Windows.Forms.CheckBox()
        Me.cmdGedLade = New System.Windows.Forms.Button()
        Me.grpOptStrukt1 = New System.Windows.Forms.GroupBox()
        Me.cmdStrOptAus1 = New System.Windows.Forms.Button()
        Me.grpSopt12 = New System.Windows.Forms.GroupBox()
        Me.pnlOrphanRecs = New System.Windows.Forms.Panel()
        Me.chkOrph_Loc = New System.Windows.Forms.CheckBox()
        Me.chkOrphRepo = New System.Windows.Forms.CheckBox()
        Me.chkOrphSour = New System.Windows.Forms.CheckBox()
        Me.chkOrphFam2 = New System.Windows.Forms.CheckBox()
        Me.chkOrphObje = New System.Windows.Forms.CheckBox()
        Me.chkOrphFam = New System.Windows.Forms.CheckBox()
        Me.chkOrphNote = New System.Windows.Forms.CheckBox()
        Me.chkOrphanRecs = New System.Windows.Forms.CheckBox()
        Me.chkMulRecId = New System.Windows.Forms.CheckBox()
        Me.pnlMultiRec = New System.Windows.Forms.Panel()
        Me.chkMulSour = New System.Windows.Forms.CheckBox()
        Me.chkMulObje = New System.Windows.Forms.CheckBox()
        Me.chkMulOthr = New System.Windows.Forms.CheckBox()
        Me.chkMulNote = New System.Windows.Forms.CheckBox()
        Me.chkMultiRec = New System.Windows.Forms.CheckBox()
        Me.lblStrukExp1 = New System.Windows.Forms.Label()
        Me.grpSopt11 = New System.Windows.Forms.GroupBox()
        Me.chkDel_XXXinHead = New System.Windows.Forms.CheckBox()
        Me.chkInsDummy = New System.Windows.Forms.CheckBox()
        Me.chkId2Uc = New System.Windows.Forms.CheckBox()
        Me.chkDate2Uc = New System.Windows.Forms.CheckBox()
        Me.chkTag2Uc = New System.Windows.Forms.CheckBox()
        Me.chkConc2Vorz = New System.Windows.Forms.CheckBox()
        Me.pnlModNrTag = New System.Windows.Forms.Panel()
        Me.rdbModNrTag3 = New System.Windows.Forms.RadioButton()
        Me.rdbModNrTag2 = New System.Windows.Forms.RadioButton()
        Me.rdbModNrTag1 = New System.Windows.Forms.RadioButton()
        Me.chkModNrTag = New System.Windows.Forms.CheckBox()
        Me.chkInsMissFamX = New System.Windows.Forms.CheckBox()
        Me.grpSopt13 = New System.Windows.Forms.GroupBox()
        Me.chkEliMisRef = New System.Windows.Forms.CheckBox()
        Me.chkDelIndiMarr = New System.Windows.Forms.CheckBox()
        Me.chkEmptyEvFa = New System.Windows.Forms.CheckBox()
        Me.chkEvFaType = New System.Windows.Forms.CheckBox()
        Me.chkObjeFile = New System.Windows.Forms.CheckBox()
        Me.chkIndiFamX = New System.Windows.Forms.CheckBox()
        Me.chkEliFamX = New System.Windows.Forms.CheckBox()
        Me.chkHWC1 = New System.Windows.Forms.CheckBox()
        Me.chkName0 = New System.Windows.Forms.CheckBox()
        Me.chkHWC0 = New System.Windows.Forms.CheckBox()
        Me.grpSopt14 = New System.Windows.Forms.GroupBox()
        Me.chk_Evn2Asso = New System.Windows.Forms.CheckBox()
        Me.pnlSourRec = New System.Windows.Forms.Panel()
        Me.cmdSourText = New System.Windows.Forms.Button()
        Me.lblSourExpl = New System.Windows.Forms.Label()
        Me.lblSourRec = New System.Windows.Forms.Label()
        Me.chkSourRec1 = New System.Windows.Forms.CheckBox()
        Me.chkSourRecNO = New System.Windows.Forms.CheckBox()
        Me.chkSourRec2 = New System.Windows.Forms.CheckBox()
        Me.chkNoteRec = New System.Windows.Forms.CheckBox()
        Me.chkSourRec = New System.Windows.Forms.CheckBox()
        Me.chkTrans2Plac = New System.Windows.Forms.CheckBox()
        Me.grpSopt33 = New System.Windows.Forms.GroupBox()
        Me.chkDateAddYr = New System.Windows.Forms.CheckBox()
        Me.chkDateStruk = New System.Windows.Forms.CheckBox()
        Me.nudDateYear_YY = New System.Windows.Forms.NumericUpDown()
        Me.chkDateYear_YY = New System.Windows.Forms.CheckBox()
        Me.chkDateEliList = New System.Windows.Forms.CheckBox()
        Me.chkDateAllBC = New System.Windows.Forms.CheckBox()
        Me.chkDateExpa = New System.Windows.Forms.CheckBox()
        Me.chkDateTextList33 = New System.Windows.Forms.CheckBox()
        Me.grpDateCheck = New System.Windows.Forms.GroupBox()
        Me.chkNoErrList = New System.Windows.Forms.CheckBox()
        Me.chkGermDate = New System.Windows.Forms.CheckBox()
        Me.chkGermText = New System.Windows.Forms.CheckBox()
        Me.chkDateList = New System.Windows.Forms.CheckBox()
        Me.pnlDateFill = New System.Windows.Forms.Panel()
        Me.lblDateFill = New System.Windows.Forms.Label()
        Me.txtDateFill = New System.Windows.Forms.TextBox()
        Me.chkDateFill = New System.Windows.Forms.CheckBox()
        Me.pnlDateSepa = New System.Windows.Forms.Panel()
        Me.lblDateSepa = New System.Windows.Forms.Label()
        Me.txtDateSepa = New System.Windows.Forms.TextBox()
        Me.chkDateEliFill = New System.Windows.Forms.CheckBox()
        Me.pnlDateForm = New System.Windows.Forms.Panel()
        Me.lblDateForm = New System.Windows.Forms.Label()
        Me.lblDateForm1 = New System.Windows.Forms.Label()
        Me.cmbFormDelim = New System.Windows.Forms.ComboBox()
        Me.cmbDateForm = New System.Windows.Forms.ComboBox()
        Me.chkDate999BC = New System.Windows.Forms.CheckBox()
        Me.chkDateRem2 = New System.Windows.Forms.CheckBox()
        Me.chkDateSepa = New System.Windows.Forms.CheckBox()
        Me.chkDateVorD = New System.Windows.Forms.CheckBox()
        Me.lblDateMon = New System.Windows.Forms.Label()
        Me.chkDateMonD = New System.Windows.Forms.CheckBox()
        Me.chkDateMonE = New System.Windows.Forms.CheckBox()
        Me.chkConc2Note = New System.Windows.Forms.CheckBox()
        Me.chkSite2Page = New System.Windows.Forms.CheckBox()
        Me.chkPict = New System.Windows.Forms.CheckBox()
        Me.chkGodp = New System.Windows.Forms.CheckBox()
        Me.chkPhot = New System.Windows.Forms.CheckBox()
        Me.chkTag2Con = New System.Windows.Forms.CheckBox()
        Me.chkConx2Cont = New System.Windows.Forms.CheckBox()
        Me.chkEven2Note = New System.Windows.Forms.CheckBox()
        Me.chkBapm = New System.Windows.Forms.CheckBox()
        Me.grpOptText = New System.Windows.Forms.GroupBox()
        Me.grpTopt32 = New System.Windows.Forms.GroupBox()
        Me.chkDateText = New System.Windows.Forms.CheckBox()
        Me.chkDateTextList32 = New System.Windows.Forms.CheckBox()
        Me.chkDateQuay = New System.Windows.Forms.CheckBox()
        Me.grpTopt23 = New System.Windows.Forms.GroupBox()
        Me.chkDelTagBlock = New System.Windows.Forms.CheckBox()
        Me.chkSplitLine = New System.Windows.Forms.CheckBox()
        Me.chkMoveTagText = New System.Windows.Forms.CheckBox()
        Me.chkMoveTagBlock = New System.Windows.Forms.CheckBox()
        Me.grpTopt25 = New System.Windows.Forms.GroupBox()
        Me.txtModTextVon = New System.Windows.Forms.TextBox()
        Me.chkNote = New System.Windows.Forms.CheckBox()
        Me.chkName = New System.Windows.Forms.CheckBox()
        Me.chkPlac = New System.Windows.Forms.CheckBox()
        Me.chkModEndLine = New System.Windows.Forms.CheckBox()
        Me.chkModLine = New System.Windows.Forms.CheckBox()
        Me.chkModTextVon = New System.Windows.Forms.CheckBox()
        Me.chkModText = New System.Windows.Forms.CheckBox()
        Me.grpTopt21 = New System.Windows.Forms.GroupBox()
        Me.chkDelBlockText = New System.Windows.Forms.CheckBox()
        Me.chkDelEvenType = New System.Windows.Forms.CheckBox()
        Me.chkDelBlockEnd = New System.Windows.Forms.CheckBox()
        Me.chkDelLineEnd = New System.Windows.Forms.CheckBox()
        Me.chkDelSubTags = New System.Windows.Forms.CheckBox()
        Me.chkDelMulTag = New System.Windows.Forms.CheckBox()
        Me.chkDelLine = New System.Windows.Forms.CheckBox()
        Me.chkDelBlock = New System.Windows.Forms.CheckBox()
        Me.cmdTxtOptAus = New System.Windows.Forms.Button()
        Me.lblTextExp = New System.Windows.Forms.Label()
        Me.chkMoveText = New System.Windows.Forms.CheckBox()
        Me.grpGcsdDatei = New System.Windows.Forms.GroupBox()
        Me.cmbGcsdDatei = New System.Windows.Forms.ComboBox()
        Me.cmdGcsdSpeicher = New System.Windows.Forms.Button()
        Me.cmdInitGcsd = New System.Windows.Forms.Button()
        Me.cmdGcsdLade = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.cmdConv = New System.Windows.Forms.Button()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.tabBase = New System.Windows.Forms.TabControl()
        Me.tabStrukOpt1 = New System.Windows.Forms.TabPage()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.lblGenRmrk2 = New System.Windows.Forms.Label()
        Me.tabStrukOpt2 = New System.Windows.Forms.TabPage()
        Me.grpOptStrukt2 = New System.Windows.Forms.GroupBox()
        Me.cmdStrOptAus2 = New System.Windows.Forms.Button()
        Me.lblStrukExp2 = New System.Windows.Forms.Label()
        Me.tabStrukOpt3 = New System.Windows.Forms.TabPage()
        Me.grpOptStrukt3 = New System.Windows.Forms.GroupBox()
        Me.cmdStrOptAus3 = New System.Windows.Forms.Button()
        Me.lblStrukExp3 = New System.Windows.Forms.Label()
        Me.grpSopt24 = New System.Windows.Forms.GroupBox()
        Me.pnlEliNameText = New System.Windows.Forms.Panel()
        Me.lblEliNameTextE = New System.Windows.Forms.Label()
        Me.lblEliNameTextA = New System.Windows.Forms.Label()
        Me.txtEliNameTextE = New System.Windows.Forms.TextBox()
        Me.txtEliNameTextA = New System.Windows.Forms.TextBox()
        Me.chkEliNameText = New System.Windows.Forms.CheckBox()
        Me.pnlEliTxtKlam = New System.Windows.Forms.Panel()
        Me.lblEliTxtKlam = New System.Windows.Forms.Label()
        Me.txtEliTxtKlam = New System.Windows.Forms.TextBox()
        Me.chkEliTxtKlam = New System.Windows.Forms.CheckBox()
        Me.chkMulMarr2Even = New System.Windows.Forms.CheckBox()
        Me.grpSopt22 = New System.Windows.Forms.GroupBox()
        Me.nudDelPlac = New System.Windows.Forms.NumericUpDown()
        Me.lblDelPlac = New System.Windows.Forms.Label()
        Me.chkPathFileInet = New System.Windows.Forms.CheckBox()
        Me.chkDelSpiKlaSour = New System.Windows.Forms.CheckBox()
        Me.chkDelSpiKlaText = New System.Windows.Forms.CheckBox()
        Me.chkDelSpiKlaNote = New System.Windows.Forms.CheckBox()
        Me.chkEmptEvFa = New System.Windows.Forms.CheckBox()
        Me.chkEmptEvents = New System.Windows.Forms.CheckBox()
        Me.chkMulLineBlocks = New System.Windows.Forms.CheckBox()
        Me.chkMulLines = New System.Windows.Forms.CheckBox()
        Me.chkDelPlacTrailCom = New System.Windows.Forms.CheckBox()
        Me.chkDelPlac1 = New System.Windows.Forms.CheckBox()
        Me.chkDate1Parenth = New System.Windows.Forms.CheckBox()
        Me.chkDateQmDel = New System.Windows.Forms.CheckBox()
        Me.chkEmptDate = New System.Windows.Forms.CheckBox()
        Me.chkMulFams = New System.Windows.Forms.CheckBox()
        Me.chkTrimEnd = New System.Windows.Forms.CheckBox()
        Me.chkEmptConx = New System.Windows.Forms.CheckBox()
        Me.chkMulSpace = New System.Windows.Forms.CheckBox()
        Me.chkPathFile = New System.Windows.Forms.CheckBox()
        Me.tabStrukOpt4 = New System.Windows.Forms.TabPage()
        Me.grpOptStrukt4 = New System.Windows.Forms.GroupBox()
        Me.grpSopt42 = New System.Windows.Forms.GroupBox()
        Me.chkChr2BirtDate = New System.Windows.Forms.CheckBox()
        Me.cmdStrOptAus4 = New System.Windows.Forms.Button()
        Me.lblStrukExp4 = New System.Windows.Forms.Label()
        Me.grpSopt41 = New System.Windows.Forms.GroupBox()
        Me.chkNote2Www = New System.Windows.Forms.CheckBox()
        Me.chkAddrResi = New System.Windows.Forms.CheckBox()
        Me.chkLatiLong = New System.Windows.Forms.CheckBox()
        Me.chkEven2Type = New System.Windows.Forms.CheckBox()
        Me.chkConc2Even = New System.Windows.Forms.CheckBox()
        Me.chkName_Spfx = New System.Windows.Forms.CheckBox()
        Me.chkName2Spfx = New System.Windows.Forms.CheckBox()
        Me.chkTag2TagY = New System.Windows.Forms.CheckBox()
        Me.chkAttr2Note = New System.Windows.Forms.CheckBox()
        Me.chkNameNnVn = New System.Windows.Forms.CheckBox()
        Me.chkAddrNote2Cont = New System.Windows.Forms.CheckBox()
        Me.chkCaus = New System.Windows.Forms.CheckBox()
        Me.tabStrukOpt5 = New System.Windows.Forms.TabPage()
        Me.grpOptStrukt5 = New System.Windows.Forms.GroupBox()
        Me.cmdStrOptAus5 = New System.Windows.Forms.Button()
        Me.lblStrukExp5 = New System.Windows.Forms.Label()
        Me.grpSopt61 = New System.Windows.Forms.GroupBox()
        Me.chkLines255 = New System.Windows.Forms.CheckBox()
        Me.chkEntity2Char = New System.Windows.Forms.CheckBox()
        Me.grpSopt62 = New System.Windows.Forms.GroupBox()
        Me.chkSZchange = New System.Windows.Forms.CheckBox()
        Me.chkNachnameN = New System.Windows.Forms.CheckBox()
        Me.chkNachnameG = New System.Windows.Forms.CheckBox()
        Me.tabStrukOpt6 = New System.Windows.Forms.TabPage()
        Me.grpOptStrukt6 = New System.Windows.Forms.GroupBox()
        Me.grpSopt81 = New System.Windows.Forms.GroupBox()
        Me.chkEmptyRec = New System.Windows.Forms.CheckBox()
        Me.cmdStrOptAus6 = New System.Windows.Forms.Button()
        Me.lblStrukExp6 = New System.Windows.Forms.Label()
        Me.grpSopt71 = New System.Windows.Forms.GroupBox()
        Me.pnlRefnDel = New System.Windows.Forms.Panel()
        Me.cmbRefnCreat = New System.Windows.Forms.ComboBox()
        Me.lblRefnCreat = New System.Windows.Forms.Label()
        Me.chkRefnDelId = New System.Windows.Forms.CheckBox()
        Me.chkRefnCreat = New System.Windows.Forms.CheckBox()
        Me.chkRefnDelAll = New System.Windows.Forms.CheckBox()
        Me.lblSopt62 = New System.Windows.Forms.Label()
        Me.chkObjeId2Refn = New System.Windows.Forms.CheckBox()
        Me.chkRepoId2Refn = New System.Windows.Forms.CheckBox()
        Me.chkSourId2Refn = New System.Windows.Forms.CheckBox()
        Me.chkNoteId2Refn = New System.Windows.Forms.CheckBox()
        Me.chkFamId2Refn = New System.Windows.Forms.CheckBox()
        Me.chkIndiId2Refn = New System.Windows.Forms.CheckBox()
        Me.tabStrukDat = New System.Windows.Forms.TabPage()
        Me.grpSopt31 = New System.Windows.Forms.GroupBox()
        Me.chkDatMonD = New System.Windows.Forms.CheckBox()
        Me.cmdStrOptAusD = New System.Windows.Forms.Button()
        Me.lblStrukExpD = New System.Windows.Forms.Label()
        Me.tabTextOpt = New System.Windows.Forms.TabPage()
        Me.tabTextDef = New System.Windows.Forms.TabPage()
        Me.grpDatFeld = New System.Windows.Forms.GroupBox()
        Me.lblNamExp6 = New System.Windows.Forms.Label()
        Me.lblSplitLine1 = New System.Windows.Forms.Label()
        Me.lblSplitLine2 = New System.Windows.Forms.Label()
        Me.txtNam3 = New System.Windows.Forms.TextBox()
        Me.txtNam2 = New System.Windows.Forms.TextBox()
        Me.lblNamBlockText1 = New System.Windows.Forms.Label()
        Me.lblNamBlockText2 = New System.Windows.Forms.Label()
        Me.cmdLoeText = New System.Windows.Forms.Button()
        Me.lblNamExp5 = New System.Windows.Forms.Label()
        Me.SortFirstButton = New System.Windows.Forms.Button()
        Me.SortUpButton = New System.Windows.Forms.Button()
        Me.SortDownButton = New System.Windows.Forms.Button()
        Me.cmdSrtLst = New System.Windows.Forms.Button()
        Me.cmdLstLoe = New System.Windows.Forms.Button()
        Me.cmdLb2In = New System.Windows.Forms.Button()
        Me.lblNamExp3 = New System.Windows.Forms.Label()
        Me.NameLabel2 = New System.Windows.Forms.Label()
        Me.cmdIn2Lb = New System.Windows.Forms.Button()
        Me.txtNam1 = New System.Windows.Forms.TextBox()
        Me.cmdLoeGrp = New System.Windows.Forms.Button()
        Me.cmdDatFeldEinAus = New System.Windows.Forms.Button()
        Me.lblNamExp2 = New System.Windows.Forms.Label()
        Me.lblNamExp1 = New System.Windows.Forms.Label()
        Me.NameLabel1 = New System.Windows.Forms.Label()
        Me.EliminateLabel = New System.Windows.Forms.Label()
        Me.lblNamExp4 = New System.Windows.Forms.Label()
        Me.lstTextDef = New System.Windows.Forms.ListBox()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.lblDatGrpExp = New System.Windows.Forms.Label()
        Me.cmbTextGrp = New System.Windows.Forms.ComboBox()
        Me.tabMovText = New System.Windows.Forms.TabPage()
        Me.lblMopt51 = New System.Windows.Forms.Label()
        Me.pnlMtLb = New System.Windows.Forms.Panel()
        Me.lblMtNamExp1 = New System.Windows.Forms.Label()
        Me.lblMtNamExp3 = New System.Windows.Forms.Label()
        Me.cmdMtSrtFst = New System.Windows.Forms.Button()
        Me.cmdMtSrtUp = New System.Windows.Forms.Button()
        Me.cmdMtSrtDwn = New System.Windows.Forms.Button()
        Me.cmdMtSrtLst = New System.Windows.Forms.Button()
        Me.cmdMtLstLoe = New System.Windows.Forms.Button()
        Me.cmdMtLb2In = New System.Windows.Forms.Button()
        Me.cmdMtIn2Lb = New System.Windows.Forms.Button()
        Me.cmdMtLoeGrp = New System.Windows.Forms.Button()
        Me.lstMovText = New System.Windows.Forms.ListBox()
        Me.pnlGp5 = New System.Windows.Forms.Panel()
        Me.lblGp51Exp = New System.Windows.Forms.Label()
        Me.cmdMtLoeEin = New System.Windows.Forms.Button()
        Me.lblGp515 = New System.Windows.Forms.Label()
        Me.lblGp514 = New System.Windows.Forms.Label()
        Me.txtNeu5 = New System.Windows.Forms.TextBox()
        Me.txtAlt5 = New System.Windows.Forms.TextBox()
        Me.txtNeu4 = New System.Windows.Forms.TextBox()
        Me.txtAlt4 = New System.Windows.Forms.TextBox()
        Me.lblGp5Exp = New System.Windows.Forms.Label()
        Me.lblGp513 = New System.Windows.Forms.Label()
        Me.lblGp512 = New System.Windows.Forms.Label()
        Me.lblGp511 = New System.Windows.Forms.Label()
        Me.lblGp5Alt = New System.Windows.Forms.Label()
        Me.lblGp5Neu = New System.Windows.Forms.Label()
        Me.txtNeu3 = New System.Windows.Forms.TextBox()
        Me.txtNeu2 = New System.Windows.Forms.TextBox()
        Me.txtNeu1 = New System.Windows.Forms.TextBox()
        Me.txtAlt3 = New System.Windows.Forms.TextBox()
        Me.txtAlt2 = New System.Windows.Forms.TextBox()
        Me.txtAlt1 = New System.Windows.Forms.TextBox()
        Me.tabMovTag = New System.Windows.Forms.TabPage()
        Me.lblMopt52 = New System.Windows.Forms.Label()
        Me.pnlMtagLb = New System.Windows.Forms.Panel()
        Me.lblMtagMsg = New System.Windows.Forms.Label()
        Me.lblMtagNamExp1 = New System.Windows.Forms.Label()
        Me.lblMtagNamExp3 = New System.Windows.Forms.Label()
        Me.cmdMtagSrtFst = New System.Windows.Forms.Button()
        Me.cmdMtagSrtUp = New System.Windows.Forms.Button()
        Me.cmdMtagSrtDwn = New System.Windows.Forms.Button()
        Me.cmdMtagSrtLst = New System.Windows.Forms.Button()
        Me.cmdMtagLstLoe = New System.Windows.Forms.Button()
        Me.cmdMtagLb2In = New System.Windows.Forms.Button()
        Me.cmdMtagIn2Lb = New System.Windows.Forms.Button()
        Me.cmdMtagLoeGrp = New System.Windows.Forms.Button()
        Me.lstMovTag = New System.Windows.Forms.ListBox()
        Me.chkMoveTag = New System.Windows.Forms.CheckBox()
        Me.pnlGp52 = New System.Windows.Forms.Panel()
        Me.lblGp521Exp = New System.Windows.Forms.Label()
        Me.cmdMtagLoeEin = New System.Windows.Forms.Button()
        Me.lblGp520 = New System.Windows.Forms.Label()
        Me.lblGp524 = New System.Windows.Forms.Label()
        Me.txtNeuTg4 = New System.Windows.Forms.TextBox()
        Me.txtAltTg4 = New System.Windows.Forms.TextBox()
        Me.txtNeuTg3 = New System.Windows.Forms.TextBox()
        Me.txtAltTg3 = New System.Windows.Forms.TextBox()
        Me.lblGp52Exp = New System.Windows.Forms.Label()
        Me.lblGp523 = New System.Windows.Forms.Label()
        Me.lblGp522 = New System.Windows.Forms.Label()
        Me.lblGp521 = New System.Windows.Forms.Label()
        Me.lblGp52Alt = New System.Windows.Forms.Label()
        Me.lblGp52Neu = New System.Windows.Forms.Label()
        Me.txtNeuTg2 = New System.Windows.Forms.TextBox()
        Me.txtNeuTg1 = New System.Windows.Forms.TextBox()
        Me.txtNeuTg0 = New System.Windows.Forms.TextBox()
        Me.txtAltTg2 = New System.Windows.Forms.TextBox()
        Me.txtAltTg1 = New System.Windows.Forms.TextBox()
        Me.txtAltTg0 = New System.Windows.Forms.TextBox()
        Me.tabXchText = New System.Windows.Forms.TabPage()
        Me.pnlXchText = New System.Windows.Forms.Panel()
        Me.lblXchText1 = New System.Windows.Forms.Label()
        Me.lblXchText11 = New System.Windows.Forms.Label()
        Me.cmdXtLoeEin = New System.Windows.Forms.Button()
        Me.cmdXtLoeGrp = New System.Windows.Forms.Button()
        Me.cmdXtLstLoe = New System.Windows.Forms.Button()
        Me.cmdXtLb2In = New System.Windows.Forms.Button()
        Me.cmdXtIn2Lb = New System.Windows.Forms.Button()
        Me.lstXchText = New System.Windows.Forms.ListBox()
        Me.lblXchText2 = New System.Windows.Forms.Label()
        Me.lblF3 = New System.Windows.Forms.Label()
        Me.lblF2 = New System.Windows.Forms.Label()
        Me.lblF1 = New System.Windows.Forms.Label()
        Me.pnlXchPer = New System.Windows.Forms.Panel()
        Me.rdbXchPer2 = New System.Windows.Forms.RadioButton()
        Me.lblXchPer = New System.Windows.Forms.Label()
        Me.rdbXchPer1 = New System.Windows.Forms.RadioButton()
        Me.pnlXchDir = New System.Windows.Forms.Panel()
        Me.rdbXchDir2 = New System.Windows.Forms.RadioButton()
        Me.lblXchDir = New System.Windows.Forms.Label()
        Me.rdbXchDir1 = New System.Windows.Forms.RadioButton()
        Me.lblIndi = New System.Windows.Forms.Label()
        Me.lblXchText3 = New System.Windows.Forms.Label()
        Me.lblI3 = New System.Windows.Forms.Label()
        Me.lblI2 = New System.Windows.Forms.Label()
        Me.lblI1 = New System.Windows.Forms.Label()
        Me.lblFam = New System.Windows.Forms.Label()
        Me.txtF3 = New System.Windows.Forms.TextBox()
        Me.txtF2 = New System.Windows.Forms.TextBox()
        Me.txtF1 = New System.Windows.Forms.TextBox()
        Me.txtI3 = New System.Windows.Forms.TextBox()
        Me.txtI2 = New System.Windows.Forms.TextBox()
        Me.txtI1 = New System.Windows.Forms.TextBox()
        Me.lblXchText = New System.Windows.Forms.Label()
        Me.chkXchText = New System.Windows.Forms.CheckBox()
        Me.fileSave = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdEditLog = New System.Windows.Forms.Button()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.cmdDelDef = New System.Windows.Forms.Button()
        Me.cmdEditDef = New System.Windows.Forms.Button()
        Me.ToolTip4 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkBuri2DeatDate = New System.Windows.Forms.CheckBox()
        Me.grpGedDatei.SuspendLayout()
        Me.pnlChars.SuspendLayout()
        Me.grpOptStrukt1.SuspendLayout()
        Me.grpSopt12.SuspendLayout()
        Me.pnlOrphanRecs.SuspendLayout()
        Me.pnlMultiRec.SuspendLayout()
        Me.grpSopt11.SuspendLayout()
        Me.pnlModNrTag.SuspendLayout()
        Me.grpSopt13.SuspendLayout()
        Me.grpSopt14.SuspendLayout()
        Me.pnlSourRec.SuspendLayout()
        Me.grpSopt33.SuspendLayout()
        CType(Me.nudDateYear_YY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDateCheck.SuspendLayout()
        Me.pnlDateFill.SuspendLayout()
        Me.pnlDateSepa.SuspendLayout()
        Me.pnlDateForm.SuspendLayout()
        Me.grpOptText.SuspendLayout()
        Me.grpTopt32.SuspendLayout()
        Me.grpTopt23.SuspendLayout()
        Me.grpTopt25.SuspendLayout()
        Me.grpTopt21.SuspendLayout()
        Me.grpGcsdDatei.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.tabBase.SuspendLayout()
        Me.tabStrukOpt1.SuspendLayout()
        Me.tabStrukOpt2.SuspendLayout()
        Me.grpOptStrukt2.SuspendLayout()
        Me.tabStrukOpt3.SuspendLayout()
        Me.grpOptStrukt3.SuspendLayout()
        Me.grpSopt24.SuspendLayout()
        Me.pnlEliNameText.SuspendLayout()
        Me.pnlEliTxtKlam.SuspendLayout()
        Me.grpSopt22.SuspendLayout()
        CType(Me.nudDelPlac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStrukOpt4.SuspendLayout()
        Me.grpOptStrukt4.SuspendLayout()
        Me.grpSopt42.SuspendLayout()
        Me.grpSopt41.SuspendLayout()
        Me.tabStrukOpt5.SuspendLayout()
        Me.grpOptStrukt5.SuspendLayout()
        Me.grpSopt61.SuspendLayout()
        Me.grpSopt62.SuspendLayout()
        Me.tabStrukOpt6.SuspendLayout()
        Me.grpOptStrukt6.SuspendLayout()
        Me.grpSopt81.SuspendLayout()
        Me.grpSopt71.SuspendLayout()
        Me.pnlRefnDel.SuspendLayout()
        Me.tabStrukDat.SuspendLayout()
        Me.grpSopt31.SuspendLayout()
        Me.tabTextOpt.SuspendLayout()
        Me.tabTextDef.SuspendLayout()
        Me.grpDatFeld.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.tabMovText.SuspendLayout()
        Me.pnlMtLb.SuspendLayout()
        Me.pnlGp5.SuspendLayout()
        Me.tabMovTag.SuspendLayout()
        Me.pnlMtagLb.SuspendLayout()
        Me.pnlGp52.SuspendLayout()
        Me.tabXchText.SuspendLayout()
        Me.pnlXchText.SuspendLayout()
        Me.pnlXchPer.SuspendLayout()
        Me.pnlXchDir.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblGenRmrk1
        '
        Me.lblGenRmrk1.AutoSize = True
        Me.lblGenRmrk1.Location = New System.Drawing.Point(8, 4)
        Me.lblGenRmrk1.Name = "lblGenRmrk1"
        Me.lblGenRmrk1.Size = New System.Drawing.Size(437, 26)
        Me.lblGenRmrk1.TabIndex = 0
        Me.lblGenRmrk1.Text = "In den Reitern 1-3 erfolgt die Auswahl der zu ändernden Daten-Strukturen und der G" & _
            "ruppen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "für die Textänderungen, im 4. Reiter die Definitionen für die gewählten Te" & _
            "xtänderungen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'grpGedDatei
        '
        Me.grpGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGedDatei.Controls.Add(Me.cmdEditHead)
        Me.grpGedDatei.Controls.Add(Me.cmdDiffMerge)
        Me.grpGedDatei.Controls.Add(Me.cmdWinMerge)
        Me.grpGedDatei.Controls.Add(Me.pnlChars)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGedN)
        Me.grpGedDatei.Controls.Add(Me.lblGedNeu)
        Me.grpGedDatei.Controls.Add(Me.txtGedDatei)
        Me.grpGedDatei.Controls.Add(Me.cmdEditGed)
        Me.grpGedDatei.Controls.Add(Me.lblGedNeuFile)
        Me.grpGedDatei.Controls.Add(Me.chkInsGcsd)
        Me.grpGedDatei.Controls.Add(Me.cmdGedLade)
        Me.grpGedDatei.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpGedDatei.Location = New System.Drawing.Point(8, 8)
        Me.grpGedDatei.Name = "grpGedDatei"
        Me.grpGedDatei.Size = New System.Drawing.Size(558, 98)
        Me.grpGedDatei.TabIndex = 0
        Me.grpGedDatei.TabStop = False
        Me.grpGedDatei.Text = "Konvertiere ged Datei"
        '
        'cmdEditHead
        '
        Me.cmdEditHead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditHead.Location = New System.Drawing.Point(446, 18)
        Me.cmdEditHead.Name = "cmdEditHead"
        Me.cmdEditHead.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdEditHead.TabIndex = 23
        Me.cmdEditHead.Text = "H"
        '
        'cmdDiffMerge
        '
        Me.cmdDiffMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDiffMerge.Image = CType(resources.GetObject("cmdDiffMerge.Image"), System.Drawing.Image)
        Me.cmdDiffMerge.Location = New System.Drawing.Point(503, 43)
        Me.cmdDiffMerge.Name = "cmdDiffMerge"
        Me.cmdDiffMerge.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdDiffMerge.TabIndex = 4
        Me.cmdDiffMerge.UseVisualStyleBackColor = True
        Me.cmdDiffMerge.Visible = False
        '
        'cmdWinMerge
        '
        Me.cmdWinMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdWinMerge.Image = CType(resources.GetObject("cmdWinMerge.Image"), System.Drawing.Image)
        Me.cmdWinMerge.Location = New System.Drawing.Point(525, 43)
        Me.cmdWinMerge.Name = "cmdWinMerge"
        Me.cmdWinMerge.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdWinMerge.TabIndex = 5
        Me.cmdWinMerge.UseVisualStyleBackColor = True
        '
        'pnlChars
        '
        Me.pnlChars.Controls.Add(Me.rdbCharsAnsi)
        Me.pnlChars.Controls.Add(Me.rdbCharsUtf8)
        Me.pnlChars.Controls.Add(Me.lblCharsNew)
        Me.pnlChars.Controls.Add(Me.lblCharsAct)
        Me.pnlChars.Location = New System.Drawing.Point(3, 39)
        Me.pnlChars.Name = "pnlChars"
        Me.pnlChars.Size = New System.Drawing.Size(440, iCntTxt)
        Me.pnlChars.TabIndex = 2
        '
        'rdbCharsAnsi
        '
        Me.rdbCharsAnsi.AutoSize = True
        Me.rdbCharsAnsi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbCharsAnsi.Location = New System.Drawing.Point(357, 1)
        Me.rdbCharsAnsi.Name = "rdbCharsAnsi"
        Me.rdbCharsAnsi.Size = New System.Drawing.Size(50, 17)
        Me.rdbCharsAnsi.TabIndex = 1
        Me.rdbCharsAnsi.Text = "ANSI"
        Me.rdbCharsAnsi.UseVisualStyleBackColor = True
        '
        'rdbCharsUtf8
        '
        Me.rdbCharsUtf8.AutoSize = True
        Me.rdbCharsUtf8.Checked = True
        Me.rdbCharsUtf8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbCharsUtf8.Location = New System.Drawing.Point(298, 1)
        Me.rdbCharsUtf8.Name = "rdbCharsUtf8"
        Me.rdbCharsUtf8.Size = New System.Drawing.Size(55, 17)
        Me.rdbCharsUtf8.TabIndex = 0
        Me.rdbCharsUtf8.TabStop = True
        Me.rdbCharsUtf8.Text = "UTF-8"
        Me.rdbCharsUtf8.UseVisualStyleBackColor = True
        '
        'lblCharsNew
        '
        Me.lblCharsNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCharsNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCharsNew.Location = New System.Drawing.Point(176, 3)
        Me.lblCharsNew.Name = "lblCharsNew"
        Me.lblCharsNew.Size = New System.Drawing.Size(119, 13)
        Me.lblCharsNew.TabIndex = 7
        Me.lblCharsNew.Text = "... geänderte Datei ="
        Me.lblCharsNew.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCharsAct
        '
        Me.lblCharsAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCharsAct.AutoSize = True
        Me.lblCharsAct.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCharsAct.Location = New System.Drawing.Point(12, 3)
        Me.lblCharsAct.Name = "lblCharsAct"
        Me.lblCharsAct.Size = New System.Drawing.Size(146, 13)
        Me.lblCharsAct.TabIndex = 6
        Me.lblCharsAct.Text = "Kodierung:  Original = ANSEL"
        '
        'cmdEditGedN
        '
        Me.cmdEditGedN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditGedN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGedN.Location = New System.Drawing.Point(511, 67)
        Me.cmdEditGedN.Name = "cmdEditGedN"
        Me.cmdEditGedN.Size = New System.Drawing.Size(35, 24)
        Me.cmdEditGedN.TabIndex = 3
        Me.cmdEditGedN.Text = "Edit"
        Me.cmdEditGedN.UseVisualStyleBackColor = True
        '
        'lblGedNeu
        '
        Me.lblGedNeu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGedNeu.AutoSize = True
        Me.lblGedNeu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedNeu.Location = New System.Drawing.Point(15, 61)
        Me.lblGedNeu.Name = "lblGedNeu"
        Me.lblGedNeu.Size = New System.Drawing.Size(212, 13)
        Me.lblGedNeu.TabIndex = 5
        Me.lblGedNeu.Text = "Die geänderte Datei wird gespeichert unter:"
        '
        'txtGedDatei
        '
        Me.txtGedDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGedDatei.Location = New System.Drawing.Point(12, 18)
        Me.txtGedDatei.Name = "txtGedDatei"
        Me.txtGedDatei.ReadOnly = True
        Me.txtGedDatei.Size = New System.Drawing.Size(454, iCntTxt)
        Me.txtGedDatei.TabIndex = 4
        '
        'cmdEditGed
        '
        Me.cmdEditGed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditGed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditGed.Location = New System.Drawing.Point(511, 15)
        Me.cmdEditGed.Name = "cmdEditGed"
        Me.cmdEditGed.Size = New System.Drawing.Size(35, 24)
        Me.cmdEditGed.TabIndex = 1
        Me.cmdEditGed.Text = "Edit"
        Me.cmdEditGed.UseVisualStyleBackColor = True
        '
        'lblGedNeuFile
        '
        Me.lblGedNeuFile.AutoSize = True
        Me.lblGedNeuFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGedNeuFile.Location = New System.Drawing.Point(26, 78)
        Me.lblGedNeuFile.Name = "lblGedNeuFile"
        Me.lblGedNeuFile.Size = New System.Drawing.Size(16, 13)
        Me.lblGedNeuFile.TabIndex = 6
        Me.lblGedNeuFile.Text = "..."
        '
        'chkInsGcsd
        '
        Me.chkInsGcsd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkInsGcsd.AutoSize = True
        Me.chkInsGcsd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInsGcsd.Location = New System.Drawing.Point(299, 60)
        Me.chkInsGcsd.Name = "chkInsGcsd"
        Me.chkInsGcsd.Size = New System.Drawing.Size(148, 17)
        Me.chkInsGcsd.TabIndex = 2
        Me.chkInsGcsd.Text = "Einfügen gcsd-Dateiname"
        Me.chkInsGcsd.UseVisualStyleBackColor = True
        '
        'cmdGedLade
        '
        Me.cmdGedLade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGedLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdGedLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGedLade.Image = CType(resources.GetObject("cmdGedLade.Image"), System.Drawing.Image)
        Me.cmdGedLade.Location = New System.Drawing.Point(479, 16)
        Me.cmdGedLade.Name = "cmdGedLade"
        Me.cmdGedLade.Size = New System.Drawing.Size(23, 24)
        Me.cmdGedLade.TabIndex = 0
        Me.cmdGedLade.UseVisualStyleBackColor = True
        '
        'grpOptStrukt1
        '
        Me.grpOptStrukt1.Controls.Add(Me.cmdStrOptAus1)
        Me.grpOptStrukt1.Controls.Add(Me.grpSopt12)
        Me.grpOptStrukt1.Controls.Add(Me.lblStrukExp1)
        Me.grpOptStrukt1.Controls.Add(Me.grpSopt11)
        Me.grpOptStrukt1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOptStrukt1.Location = New System.Drawing.Point(10, 54)
        Me.grpOptStrukt1.Name = "grpOptStrukt1"
        Me.grpOptStrukt1.Size = New System.Drawing.Size(528, 256)
        Me.grpOptStrukt1.TabIndex = 0
        Me.grpOptStrukt1.TabStop = False
        Me.grpOptStrukt1.Text = "Strukturänderungen - Gruppe 1"
        '
        'cmdStrOptAus1
        '
        Me.cmdStrOptAus1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStrOptAus1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrOptAus1.Image = CType(resources.GetObject("cmdStrOptAus1.Image"), System.Drawing.Image)
        Me.cmdStrOptAus1.Location = New System.Drawing.Point(501, 12)
        Me.cmdStrOptAus1.Name = "cmdStrOptAus1"
        Me.cmdStrOptAus1.Size = New System.Drawing.Size(iCntTxt, iCntTxt)
        Me.cmdStrOptAus1.TabIndex = 0
        '
        'grpSopt12
        '
        Me.grpSopt12.Controls.Add(Me.pnlOrphanRecs)
        Me.grpSopt12.Controls.Add(Me.chkOrphanRecs)
        Me.grpSopt12.Controls.Add(Me.chkMulRecId)
        Me.grpSopt12.Controls.Add(Me.pnlMultiRec)
        Me.grpSopt12.Controls.Add(Me.chkMultiRec)
        Me.grpSopt12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt12.Location = New System.Drawing.Point(268, 32)
        Me.grpSopt12.Name = "grpSopt12"
        Me.grpSopt12.Size = New System.Drawing.Size(250, 214)
        Me.grpSopt12.TabIndex = 1
        Me.grpSopt12.TabStop = False
        Me.grpSopt12.Text = "Gruppe 1.2"
        '
        'pnlOrphanRecs
        '
        Me.pnlOrphanRecs.Controls.Add(Me.chkOrph_Loc)
        Me.pnlOrphanRecs.Controls.Add(Me.chkOrphRepo)
        Me.pnlOrphanRecs.Controls.Add(Me.chkOrphSour)
        Me.pnlOrphanRecs.Controls.Add(Me.chkOrphFam2)
        Me.pnlOrphanRecs.Controls.Add(Me.chkOrphObje)
        Me.pnlOrphanRecs.Controls.Add(Me.chkOrphFam)
        Me.pnlOrphanRecs.Controls.Add(Me.chkOrphNote)
        Me.pnlOrphanRecs.Enabled = False
        Me.pnlOrphanRecs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlOrphanRecs.Location = New System.Drawing.Point(26, 49)
        Me.pnlOrphanRecs.Name = "pnlOrphanRecs"
        Me.pnlOrphanRecs.Size = New System.Drawing.Size(216, 74)
        Me.pnlOrphanRecs.TabIndex = 4
        '
        'chkOrph_Loc
        '
        Me.chkOrph_Loc.AutoSize = True
        Me.chkOrph_Loc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrph_Loc.Location = New System.Drawing.Point(5, 54)
        Me.chkOrph_Loc.Name = "chkOrph_Loc"
        Me.chkOrph_Loc.Size = New System.Drawing.Size(53, 17)
        Me.chkOrph_Loc.TabIndex = 1
        Me.chkOrph_Loc.Text = "_LOC"
        Me.chkOrph_Loc.UseVisualStyleBackColor = True
        '
        'chkOrphRepo
        '
        Me.chkOrphRepo.AutoSize = True
        Me.chkOrphRepo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrphRepo.Location = New System.Drawing.Point(94, 37)
        Me.chkOrphRepo.Name = "chkOrphRepo"
        Me.chkOrphRepo.Size = New System.Drawing.Size(56, 17)
        Me.chkOrphRepo.TabIndex = 1
        Me.chkOrphRepo.Text = "REPO"
        Me.chkOrphRepo.UseVisualStyleBackColor = True
        '
        'chkOrphSour
        '
        Me.chkOrphSour.AutoSize = True
        Me.chkOrphSour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrphSour.Location = New System.Drawing.Point(5, iCntTxt)
        Me.chkOrphSour.Name = "chkOrphSour"
        Me.chkOrphSour.Size = New System.Drawing.Size(57, 17)
        Me.chkOrphSour.TabIndex = 1
        Me.chkOrphSour.Text = "SOUR"
        Me.chkOrphSour.UseVisualStyleBackColor = True
        '
        'chkOrphFam2
        '
        Me.chkOrphFam2.AutoSize = True
        Me.chkOrphFam2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrphFam2.Location = New System.Drawing.Point(94, 3)
        Me.chkOrphFam2.Name = "chkOrphFam2"
        Me.chkOrphFam2.Size = New System.Drawing.Size(117, 17)
        Me.chkOrphFam2.TabIndex = 3
        Me.chkOrphFam2.Text = "FAM (<2 Personen)"
        Me.chkOrphFam2.UseVisualStyleBackColor = True
        '
        'chkOrphObje
        '
        Me.chkOrphObje.AutoSize = True
        Me.chkOrphObje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrphObje.Location = New System.Drawing.Point(5, 37)
        Me.chkOrphObje.Name = "chkOrphObje"
        Me.chkOrphObje.Size = New System.Drawing.Size(53, 17)
        Me.chkOrphObje.TabIndex = 2
        Me.chkOrphObje.Text = "OBJE"
        Me.chkOrphObje.UseVisualStyleBackColor = True
        '
        'chkOrphFam
        '
        Me.chkOrphFam.AutoSize = True
        Me.chkOrphFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrphFam.Location = New System.Drawing.Point(5, 3)
        Me.chkOrphFam.Name = "chkOrphFam"
        Me.chkOrphFam.Size = New System.Drawing.Size(48, 17)
        Me.chkOrphFam.TabIndex = 3
        Me.chkOrphFam.Text = "FAM"
        Me.chkOrphFam.UseVisualStyleBackColor = True
        '
        'chkOrphNote
        '
        Me.chkOrphNote.AutoSize = True
        Me.chkOrphNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrphNote.Location = New System.Drawing.Point(94, iCntTxt)
        Me.chkOrphNote.Name = "chkOrphNote"
        Me.chkOrphNote.Size = New System.Drawing.Size(98, 17)
        Me.chkOrphNote.TabIndex = 0
        Me.chkOrphNote.Text = "SNOTE/NOTE"
        Me.chkOrphNote.UseVisualStyleBackColor = True
        '
        'chkOrphanRecs
        '
        Me.chkOrphanRecs.AutoSize = True
        Me.chkOrphanRecs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrphanRecs.Location = New System.Drawing.Point(8, 34)
        Me.chkOrphanRecs.Name = "chkOrphanRecs"
        Me.chkOrphanRecs.Size = New System.Drawing.Size(166, 17)
        Me.chkOrphanRecs.TabIndex = 3
        Me.chkOrphanRecs.Text = "Lösche verwaiste Datensätze"
        Me.chkOrphanRecs.UseVisualStyleBackColor = True
        '
        'chkMulRecId
        '
        Me.chkMulRecId.AutoSize = True
        Me.chkMulRecId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMulRecId.Location = New System.Drawing.Point(8, 16)
        Me.chkMulRecId.Name = "chkMulRecId"
        Me.chkMulRecId.Size = New System.Drawing.Size(200, 17)
        Me.chkMulRecId.TabIndex = 1
        Me.chkMulRecId.Text = "Lösche Datensätze mit identischer Id"
        Me.chkMulRecId.UseVisualStyleBackColor = True
        '
        'pnlMultiRec
        '
        Me.pnlMultiRec.Controls.Add(Me.chkMulSour)
        Me.pnlMultiRec.Controls.Add(Me.chkMulObje)
        Me.pnlMultiRec.Controls.Add(Me.chkMulOthr)
        Me.pnlMultiRec.Controls.Add(Me.chkMulNote)
        Me.pnlMultiRec.Enabled = False
        Me.pnlMultiRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlMultiRec.Location = New System.Drawing.Point(26, 154)
        Me.pnlMultiRec.Name = "pnlMultiRec"
        Me.pnlMultiRec.Size = New System.Drawing.Size(212, 51)
        Me.pnlMultiRec.TabIndex = 2
        '
        'chkMulSour
        '
        Me.chkMulSour.AutoSize = True
        Me.chkMulSour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMulSour.Location = New System.Drawing.Point(5, 3)
        Me.chkMulSour.Name = "chkMulSour"
        Me.chkMulSour.Size = New System.Drawing.Size(57, 17)
        Me.chkMulSour.TabIndex = 1
        Me.chkMulSour.Text = "SOUR"
        Me.chkMulSour.UseVisualStyleBackColor = True
        '
        'chkMulObje
        '
        Me.chkMulObje.AutoSize = True
        Me.chkMulObje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMulObje.Location = New System.Drawing.Point(5, iCntTxt)
        Me.chkMulObje.Name = "chkMulObje"
        Me.chkMulObje.Size = New System.Drawing.Size(53, 17)
        Me.chkMulObje.TabIndex = 2
        Me.chkMulObje.Text = "OBJE"
        Me.chkMulObje.UseVisualStyleBackColor = True
        '
        'chkMulOthr
        '
        Me.chkMulOthr.AutoSize = True
        Me.chkMulOthr.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMulOthr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMulOthr.Location = New System.Drawing.Point(94, iCntTxt)
        Me.chkMulOthr.Name = "chkMulOthr"
        Me.chkMulOthr.Size = New System.Drawing.Size(116, 30)
        Me.chkMulOthr.TabIndex = 3
        Me.chkMulOthr.Text = "andere Datensätze" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "REPO, _LOC, ..."
        Me.chkMulOthr.UseVisualStyleBackColor = True
        '
        'chkMulNote
        '
        Me.chkMulNote.AutoSize = True
        Me.chkMulNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMulNote.Location = New System.Drawing.Point(94, 3)
        Me.chkMulNote.Name = "chkMulNote"
        Me.chkMulNote.Size = New System.Drawing.Size(98, 17)
        Me.chkMulNote.TabIndex = 0
        Me.chkMulNote.Text = "SNOTE/NOTE"
        Me.chkMulNote.UseVisualStyleBackColor = True
        '
        'chkMultiRec
        '
        Me.chkMultiRec.AutoSize = True
        Me.chkMultiRec.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMultiRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultiRec.Location = New System.Drawing.Point(8, 126)
        Me.chkMultiRec.Name = "chkMultiRec"
        Me.chkMultiRec.Size = New System.Drawing.Size(164, 30)
        Me.chkMultiRec.TabIndex = 0
        Me.chkMultiRec.Text = "Zusammenführen mehrfacher" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "identischer Datensätze"
        Me.chkMultiRec.UseVisualStyleBackColor = True
        '
        'lblStrukExp1
        '
        Me.lblStrukExp1.AutoSize = True
        Me.lblStrukExp1.ForeColor = System.Drawing.Color.Red
        Me.lblStrukExp1.Location = New System.Drawing.Point(8, 16)
        Me.lblStrukExp1.Name = "lblStrukExp1"
        Me.lblStrukExp1.Size = New System.Drawing.Size(185, 13)
        Me.lblStrukExp1.TabIndex = 6
        Me.lblStrukExp1.Text = "Auswahl der zu ändernden Strukturen"
        '
        'grpSopt11
        '
        Me.grpSopt11.Controls.Add(Me.chkDel_XXXinHead)
        Me.grpSopt11.Controls.Add(Me.chkInsDummy)
        Me.grpSopt11.Controls.Add(Me.chkId2Uc)
        Me.grpSopt11.Controls.Add(Me.chkDate2Uc)
        Me.grpSopt11.Controls.Add(Me.chkTag2Uc)
        Me.grpSopt11.Controls.Add(Me.chkConc2Vorz)
        Me.grpSopt11.Controls.Add(Me.pnlModNrTag)
        Me.grpSopt11.Controls.Add(Me.chkModNrTag)
        Me.grpSopt11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt11.Location = New System.Drawing.Point(10, 32)
        Me.grpSopt11.Name = "grpSopt11"
        Me.grpSopt11.Size = New System.Drawing.Size(250, 214)
        Me.grpSopt11.TabIndex = 1
        Me.grpSopt11.TabStop = False
        Me.grpSopt11.Text = "Gruppe 1.1"
        '
        'chkDel_XXXinHead
        '
        Me.chkDel_XXXinHead.AutoSize = True
        Me.chkDel_XXXinHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDel_XXXinHead.Location = New System.Drawing.Point(8, 192)
        Me.chkDel_XXXinHead.Name = "chkDel_XXXinHead"
        Me.chkDel_XXXinHead.Size = New System.Drawing.Size(174, 17)
        Me.chkDel_XXXinHead.TabIndex = 1
        Me.chkDel_XXXinHead.Text = "Entferne _XXXX Tags in HEAD"
        Me.chkDel_XXXinHead.UseVisualStyleBackColor = True
        '
        'chkInsDummy
        '
        Me.chkInsDummy.AutoSize = True
        Me.chkInsDummy.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkInsDummy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInsDummy.Location = New System.Drawing.Point(8, 16)
        Me.chkInsDummy.Name = "chkInsDummy"
        Me.chkInsDummy.Size = New System.Drawing.Size(162, 30)
        Me.chkInsDummy.TabIndex = 1
        Me.chkInsDummy.Text = "Zeilen mit Nr. ohne Tag" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "schiebe Tag ""_DUMMY"" ein"
        Me.chkInsDummy.UseVisualStyleBackColor = True
        '
        'chkId2Uc
        '
        Me.chkId2Uc.AutoSize = True
        Me.chkId2Uc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkId2Uc.Location = New System.Drawing.Point(8, 158)
        Me.chkId2Uc.Name = "chkId2Uc"
        Me.chkId2Uc.Size = New System.Drawing.Size(185, 17)
        Me.chkId2Uc.TabIndex = 1
        Me.chkId2Uc.Text = "Umwandeln @IDxxx@ in GROSS"
        Me.chkId2Uc.UseVisualStyleBackColor = True
        '
        'chkDate2Uc
        '
        Me.chkDate2Uc.AutoSize = True
        Me.chkDate2Uc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDate2Uc.Location = New System.Drawing.Point(8, 175)
        Me.chkDate2Uc.Name = "chkDate2Uc"
        Me.chkDate2Uc.Size = New System.Drawing.Size(196, 17)
        Me.chkDate2Uc.TabIndex = 1
        Me.chkDate2Uc.Text = "Umwandeln DATE Texte in GROSS"
        Me.chkDate2Uc.UseVisualStyleBackColor = True
        '
        'chkTag2Uc
        '
        Me.chkTag2Uc.AutoSize = True
        Me.chkTag2Uc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTag2Uc.Location = New System.Drawing.Point(8, 141)
        Me.chkTag2Uc.Name = "chkTag2Uc"
        Me.chkTag2Uc.Size = New System.Drawing.Size(156, 17)
        Me.chkTag2Uc.TabIndex = 1
        Me.chkTag2Uc.Text = "Umwandeln Tag in GROSS"
        Me.chkTag2Uc.UseVisualStyleBackColor = True
        '
        'chkConc2Vorz
        '
        Me.chkConc2Vorz.AutoSize = True
        Me.chkConc2Vorz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkConc2Vorz.Location = New System.Drawing.Point(8, 124)
        Me.chkConc2Vorz.Name = "chkConc2Vorz"
        Me.chkConc2Vorz.Size = New System.Drawing.Size(164, 17)
        Me.chkConc2Vorz.TabIndex = 1
        Me.chkConc2Vorz.Text = "Verknüpfe CONC mit Vorzeile"
        Me.chkConc2Vorz.UseVisualStyleBackColor = True
        '
        'pnlModNrTag
        '
        Me.pnlModNrTag.Controls.Add(Me.rdbModNrTag3)
        Me.pnlModNrTag.Controls.Add(Me.rdbModNrTag2)
        Me.pnlModNrTag.Controls.Add(Me.rdbModNrTag1)
        Me.pnlModNrTag.Enabled = False
        Me.pnlModNrTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlModNrTag.Location = New System.Drawing.Point(21, 63)
        Me.pnlModNrTag.Name = "pnlModNrTag"
        Me.pnlModNrTag.Size = New System.Drawing.Size(220, 57)
        Me.pnlModNrTag.TabIndex = 1
        '
        'rdbModNrTag3
        '
        Me.rdbModNrTag3.AutoSize = True
        Me.rdbModNrTag3.Location = New System.Drawing.Point(5, 37)
        Me.rdbModNrTag3.Name = "rdbModNrTag3"
        Me.rdbModNrTag3.Size = New System.Drawing.Size(157, 17)
        Me.rdbModNrTag3.TabIndex = 2
        Me.rdbModNrTag3.Text = "einfüge ""n CONC "" vor Text"
        Me.rdbModNrTag3.UseVisualStyleBackColor = True
        '
        'rdbModNrTag2
        '
        Me.rdbModNrTag2.AutoSize = True
        Me.rdbModNrTag2.Location = New System.Drawing.Point(5, iCntTxt)
        Me.rdbModNrTag2.Name = "rdbModNrTag2"
        Me.rdbModNrTag2.Size = New System.Drawing.Size(157, 17)
        Me.rdbModNrTag2.TabIndex = 1
        Me.rdbModNrTag2.Text = "einfüge ""n CONT "" vor Text"
        Me.rdbModNrTag2.UseVisualStyleBackColor = True
        '
        'rdbModNrTag1
        '
        Me.rdbModNrTag1.AutoSize = True
        Me.rdbModNrTag1.Checked = True
        Me.rdbModNrTag1.Location = New System.Drawing.Point(5, 3)
        Me.rdbModNrTag1.Name = "rdbModNrTag1"
        Me.rdbModNrTag1.Size = New System.Drawing.Size(129, 17)
        Me.rdbModNrTag1.TabIndex = 0
        Me.rdbModNrTag1.TabStop = True
        Me.rdbModNrTag1.Text = "verknüpfe mit Vorzeile"
        Me.rdbModNrTag1.UseVisualStyleBackColor = True
        '
        'chkModNrTag
        '
        Me.chkModNrTag.AutoSize = True
        Me.chkModNrTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkModNrTag.Location = New System.Drawing.Point(8, 47)
        Me.chkModNrTag.Name = "chkModNrTag"
        Me.chkModNrTag.Size = New System.Drawing.Size(161, 17)
        Me.chkModNrTag.TabIndex = 0
        Me.chkModNrTag.Text = "Ändere Zeilen ohn Nr. + Tag"
        Me.chkModNrTag.UseVisualStyleBackColor = True
        '
        'chkInsMissFamX
        '
        Me.chkInsMissFamX.AutoSize = True
        Me.chkInsMissFamX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInsMissFamX.Location = New System.Drawing.Point(8, 90)
        Me.chkInsMissFamX.Name = "chkInsMissFamX"
        Me.chkInsMissFamX.Size = New System.Drawing.Size(213, 17)
        Me.chkInsMissFamX.TabIndex = 1
        Me.chkInsMissFamX.Text = "Einfügen fehlende FAMC/S (>1 Person)"
        Me.chkInsMissFamX.UseVisualStyleBackColor = True
        '
        'grpSopt13
        '
        Me.grpSopt13.Controls.Add(Me.chkEliMisRef)
        Me.grpSopt13.Controls.Add(Me.chkDelIndiMarr)
        Me.grpSopt13.Controls.Add(Me.chkEmptyEvFa)
        Me.grpSopt13.Controls.Add(Me.chkEvFaType)
        Me.grpSopt13.Controls.Add(Me.chkObjeFile)
        Me.grpSopt13.Controls.Add(Me.chkIndiFamX)
        Me.grpSopt13.Controls.Add(Me.chkInsMissFamX)
        Me.grpSopt13.Controls.Add(Me.chkEliFamX)
        Me.grpSopt13.Controls.Add(Me.chkHWC1)
        Me.grpSopt13.Controls.Add(Me.chkName0)
        Me.grpSopt13.Controls.Add(Me.chkHWC0)
        Me.grpSopt13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSopt13.Location = New System.Drawing.Point(10, 32)
        Me.grpSopt13.Name = "grpSopt13"
        Me.grpSopt13.Size = New System.Drawing.Size(250, 260)
        Me.grpSopt13.TabIndex = 2
        Me.grpSopt13.TabStop = False
        Me.grpSopt13.Text = "Gruppe 1.3"
        '
        'chkEliMisRef
        '
        Me.chkEliMisRef.AutoSize = True
        Me.chkEliMisRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEliMisRef.Location = New System.Drawing.Point(8, 16)
        Me.chkEliMisRef.Name = "chkEliMisRef"
        Me.chkEliMisRef.Size = New System.Drawing.Size(215, 17)
        Me.chkEliMisRef.TabIndex = 2
        Me.chkEliMisRef.Text = "Entferne Referenz wenn Datensatz fehlt"
        Me.chkEliMisRef.UseVisualStyleBackColor = True
        '
        'chkDelIndiMarr
        '
        Me.chkDelIndiMarr.AutoSize = True
        Me.chkDelIndiMarr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelIndiMarr.Location = New System.Drawing.Point(8, 198)
        Me.chkDelIndiMarr.Name = "chkDelIndiMarr"
        Me.chkDelIndiMarr.Size = New System.Drawing.Size(173, 17)
        Me.chkDelIndiMarr.TabIndex = 2
        Me.chkDelIndiMarr.Text = "Entferne MARR Blöcke in INDI"
        Me.chkDelIndiMarr.UseVisualStyleBackColor = True
        '
        'chkEmptyEvFa
        '
        Me.chkEmptyEvFa.AutoSize = True
        Me.chkEmptyEvFa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmptyEvFa.Location = New System.Drawing.Point(8, 178)
        Me.chkEmptyEvFa.Name = "chkEmptyEvFa"
        Me.chkEmptyEvFa.Size = New System.Drawing.Size(223, 17)
        Me.chkEmptyEvFa.TabIndex = 2
        Me.chkEmptyEvFa.Text = "Entferne leere EVEN/FACT.TYPE Blöcke"
        Me.chkEmptyEvFa.UseVisualStyleBackColor = True
        '
        'chkEvFaType
        '
        Me.chkEvFaType.AutoSize = True
        Me.chkEvFaType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEvFaType.Location = New System.Drawing.Point(8, 161)
        Me.chkEvFaType.Name = "chkEvFaType"
        Me.chkEvFaType.Size = New System.Drawing.Size(241, 17)
        Me.chkEvFaType.TabIndex = 2
        Me.chkEvFaType.Text = "Entferne EVEN/FACT Block mit leerem TYPE"
        Me.chkEvFaType.UseVisualStyleBackColor = True
        '
        'chkObjeFile
        '
        Me.chkObjeFile.AutoSize = True
        Me.chkObjeFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkObjeFile.Location = New System.Drawing.Point(8, 144)
        Me.chkObjeFile.Name = "chkObjeFile"
        Me.chkObjeFile.Size = New System.Drawing.Size(187, 17)
        Me.chkObjeFile.TabIndex = 2
        Me.chkObjeFile.Text = "Entferne OBJE ohne gültiges FILE"
        Me.chkObjeFile.UseVisualStyleBackColor = True
        '
        'chkIndiFamX
        '
        Me.chkIndiFamX.AutoSize = True
        Me.chkIndiFamX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIndiFamX.Location = New System.Drawing.Point(8, 127)
        Me.chkIndiFamX.Name = "chkIndiFamX"
        Me.chkIndiFamX.Size = New System.Drawing.Size(214, 17)
        Me.chkIndiFamX.TabIndex = 2
        Me.chkIndiFamX.Text = "Entferne Indi Datensätze ohne FAMC/S"
        Me.chkIndiFamX.UseVisualStyleBackColor = True
        '
        'chkEliFamX
        '
        Me.chkEliFamX.AutoSize = True
        Me.chkEliFamX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEliFamX.Location = New System.Drawing.Point(8, 73)
        Me.chkEliFamX.Name = "chkEliFamX"
        Me.chkEliFamX.Size = New System.Drawing.Size(238, 17)
        Me.chkEliFamX.TabIndex = 1
        Me.chkEliFamX.Text = "Entferne FAMC/S wenn FAM Datensatz fehlt"
        Me.chkEliFamX.UseVisualStyleBackColor = True
        '
        'chkHWC1
        '
        Me.chkHWC1.AutoSize = True
        Me.chkHWC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHWC1.Location = New System.Drawing.Point(8, 53)
        Me.chkHWC1.Name = "chkHWC1"
        Me.chkHWC1.Size = New System.Drawing.Size(207, 17)
        Me.chkHWC1.TabIndex = 1
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
