Option Strict Off
Option Explicit On

Imports System.Xml.XPath
Imports OFBase.DatVB
Imports OFBase.VarBRARERIX


Partial Friend Class GedVal
	Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GedVal))
        tabBase = New System.Windows.Forms.TabControl()
        tabOptBase = New System.Windows.Forms.TabPage()
        grpOutOption = New System.Windows.Forms.GroupBox()
        chkSkipDateErr = New System.Windows.Forms.CheckBox()
        lblDateList = New System.Windows.Forms.Label()
        chkLogBirtOut = New System.Windows.Forms.CheckBox()
        chkOutAddData = New System.Windows.Forms.CheckBox()
        chkLZvGrp = New System.Windows.Forms.CheckBox()
        chkDateListBC = New System.Windows.Forms.CheckBox()
        chkDateListNG = New System.Windows.Forms.CheckBox()
        lblListOut = New System.Windows.Forms.Label()
        chkDateListTxt = New System.Windows.Forms.CheckBox()
        nudListOut = New System.Windows.Forms.NumericUpDown()
        pnlChangeDate = New System.Windows.Forms.Panel()
        txtChangeDate = New System.Windows.Forms.TextBox()
        lblChangeDate = New System.Windows.Forms.Label()
        chkChangeDate = New System.Windows.Forms.CheckBox()
        pnlOptOut = New System.Windows.Forms.Panel()
        chkPlacOut = New System.Windows.Forms.CheckBox()
        lblOptAus = New System.Windows.Forms.Label()
        chkBirtOut = New System.Windows.Forms.CheckBox()
        chkDeatOut = New System.Windows.Forms.CheckBox()
        grpIdOpt = New System.Windows.Forms.GroupBox()
        pnlIdOpt = New System.Windows.Forms.Panel()
        lblIdOpt = New System.Windows.Forms.Label()
        lblIdOpt1 = New System.Windows.Forms.Label()
        lblIdOpt0 = New System.Windows.Forms.Label()
        txtIdOpt = New System.Windows.Forms.TextBox()
        chkIdOpt = New System.Windows.Forms.CheckBox()
        grpReadOption = New System.Windows.Forms.GroupBox()
        lblOptPlac = New System.Windows.Forms.Label()
        nudOptPlac = New System.Windows.Forms.NumericUpDown()
        lblVnMod = New System.Windows.Forms.Label()
        chkVnDelNbr = New System.Windows.Forms.CheckBox()
        chkVnRepRom = New System.Windows.Forms.CheckBox()
        grpSkipName = New System.Windows.Forms.GroupBox()
        lblSkipName2 = New System.Windows.Forms.Label()
        lblSkipName1 = New System.Windows.Forms.Label()
        cmdAddSkipName = New System.Windows.Forms.Button()
        cmdDelSelSkipName = New System.Windows.Forms.Button()
        cmdDelAllSkipName = New System.Windows.Forms.Button()
        txtSkipName = New System.Windows.Forms.TextBox()
        lstSkipName = New System.Windows.Forms.ListBox()
        txtEli_On = New System.Windows.Forms.TextBox()
        chkEli_On = New System.Windows.Forms.CheckBox()
        txtEli_Nn = New System.Windows.Forms.TextBox()
        chkEli_Nn = New System.Windows.Forms.CheckBox()
        lblEliSpChar = New System.Windows.Forms.Label()
        txtEli_Vn = New System.Windows.Forms.TextBox()
        chkEli_Vn = New System.Windows.Forms.CheckBox()
        grpCheck = New System.Windows.Forms.GroupBox()
        chkDate = New System.Windows.Forms.CheckBox()
        chkOthOption = New System.Windows.Forms.CheckBox()
        tabFile = New System.Windows.Forms.TabPage()
        pnlFile = New System.Windows.Forms.Panel()
        lblNoDatInFile = New System.Windows.Forms.Label()
        grpNoDatDatei = New System.Windows.Forms.GroupBox()
        CmdNoDatLade = New System.Windows.Forms.Button()
        cmdNoDatShow = New System.Windows.Forms.Button()
        cmdClearNoDat = New System.Windows.Forms.Button()
        cmdNoDatSpeicher = New System.Windows.Forms.Button()
        cmdInitNoDat = New System.Windows.Forms.Button()
        txtNoDatDatei = New System.Windows.Forms.TextBox()
        grpDataOut = New System.Windows.Forms.GroupBox()
        cmdExplFc = New System.Windows.Forms.Button()
        pnlDelList = New System.Windows.Forms.Panel()
        pnlDelFC = New System.Windows.Forms.Panel()
        nudDelFC = New System.Windows.Forms.NumericUpDown()
        cmdDelFc = New System.Windows.Forms.Button()
        cmdDelData = New System.Windows.Forms.Button()
        cmdDelRec = New System.Windows.Forms.Button()
        lblDelList = New System.Windows.Forms.Label()
        lblDataOut = New System.Windows.Forms.Label()
        lstDataOut = New System.Windows.Forms.ListBox()
        grpFileKey = New System.Windows.Forms.GroupBox()
        rdbFileKey2 = New System.Windows.Forms.RadioButton()
        rdbFileKey1 = New System.Windows.Forms.RadioButton()
        lblFileExpl = New System.Windows.Forms.Label()
        tabOptDate = New System.Windows.Forms.TabPage()
        tabDateOpt = New System.Windows.Forms.TabControl()
        tabDateStd = New System.Windows.Forms.TabPage()
        grpDateDef = New System.Windows.Forms.GroupBox()
        chkSkipMoTa = New System.Windows.Forms.CheckBox()
        lblSkipMoTa = New System.Windows.Forms.Label()
        nudDateYearYY = New System.Windows.Forms.NumericUpDown()
        chkSkipVorsatz = New System.Windows.Forms.CheckBox()
        chkSkipBefY = New System.Windows.Forms.CheckBox()
        chkDateYearYY = New System.Windows.Forms.CheckBox()
        chkDateYear = New System.Windows.Forms.CheckBox()
        nudDateBiCh = New System.Windows.Forms.NumericUpDown()
        nudDateBiMaP = New System.Windows.Forms.NumericUpDown()
        nudDateBiBiSJ = New System.Windows.Forms.NumericUpDown()
        nudDateBiBiS = New System.Windows.Forms.NumericUpDown()
        nudDateBiDeF = New System.Windows.Forms.NumericUpDown()
        nudDateBiBiF = New System.Windows.Forms.NumericUpDown()
        nudDateMaBi = New System.Windows.Forms.NumericUpDown()
        nudDateDeBu = New System.Windows.Forms.NumericUpDown()
        nudDateBiBiM2 = New System.Windows.Forms.NumericUpDown()
        nudDateDeBi = New System.Windows.Forms.NumericUpDown()
        nudDateBiBiM1 = New System.Windows.Forms.NumericUpDown()
        chkDateDiMa = New System.Windows.Forms.CheckBox()
        chkDateBiDeM = New System.Windows.Forms.CheckBox()
        lblDateRmrk = New System.Windows.Forms.Label()
        chkDateMaDe = New System.Windows.Forms.CheckBox()
        chkDateDeBi = New System.Windows.Forms.CheckBox()
        chkDateChDe = New System.Windows.Forms.CheckBox()
        chkDateBiDe = New System.Windows.Forms.CheckBox()
        lblDateDeBi = New System.Windows.Forms.Label()
        chkDateBiMa = New System.Windows.Forms.CheckBox()
        chkDateMaBi = New System.Windows.Forms.CheckBox()
        chkDateChBi = New System.Windows.Forms.CheckBox()
        lblDateBiCh = New System.Windows.Forms.Label()
        chkDateBuDe = New System.Windows.Forms.CheckBox()
        chkDateBiBiM1 = New System.Windows.Forms.CheckBox()
        cmdDatDefOnOf = New System.Windows.Forms.Button()
        lblDateBiDeF = New System.Windows.Forms.Label()
        lblDateMaBi = New System.Windows.Forms.Label()
        lblDateBiBiM2 = New System.Windows.Forms.Label()
        chkDateBiCh = New System.Windows.Forms.CheckBox()
        lblDateBiBiF = New System.Windows.Forms.Label()
        chkDateBiBiF = New System.Windows.Forms.CheckBox()
        lblDateBiBiM1 = New System.Windows.Forms.Label()
        chkDateBiBiM2 = New System.Windows.Forms.CheckBox()
        lblDateBiMaP = New System.Windows.Forms.Label()
        chkDateDeBu = New System.Windows.Forms.CheckBox()
        chkDateBiDeF = New System.Windows.Forms.CheckBox()
        lblDateBiBiSJ = New System.Windows.Forms.Label()
        chkDateBiBiSJ = New System.Windows.Forms.CheckBox()
        lblDateBiBiS = New System.Windows.Forms.Label()
        chkDateBiBiS = New System.Windows.Forms.CheckBox()
        lblDateDeBu = New System.Windows.Forms.Label()
        chkDateBiMaP = New System.Windows.Forms.CheckBox()
        lblGenRmrk13 = New System.Windows.Forms.Label()
        tabDateSpec = New System.Windows.Forms.TabPage()
        grpTagNameExp = New System.Windows.Forms.GroupBox()
        lblDateTags = New System.Windows.Forms.Label()
        lblDateTagsExp = New System.Windows.Forms.Label()
        grpDateDeat = New System.Windows.Forms.GroupBox()
        grpRelaSkip = New System.Windows.Forms.GroupBox()
        txtRelaSkip = New System.Windows.Forms.TextBox()
        chkDateEvBi = New System.Windows.Forms.CheckBox()
        nudAgeAsso = New System.Windows.Forms.NumericUpDown()
        pnlAgeAsso = New System.Windows.Forms.Panel()
        chkAgeAssoDat = New System.Windows.Forms.CheckBox()
        nudAgeAssoLiv = New System.Windows.Forms.NumericUpDown()
        lblAgeAssoLiv = New System.Windows.Forms.Label()
        lblAgeAsso = New System.Windows.Forms.Label()
        grpDateSkip = New System.Windows.Forms.GroupBox()
        lblDateSkip2 = New System.Windows.Forms.Label()
        lblDateSkip1 = New System.Windows.Forms.Label()
        txtDateSkip2 = New System.Windows.Forms.TextBox()
        txtDateSkip1 = New System.Windows.Forms.TextBox()
        chkDateEvDe = New System.Windows.Forms.CheckBox()
        chkAgeAsso = New System.Windows.Forms.CheckBox()
        grpDateMarr = New System.Windows.Forms.GroupBox()
        grpTypDateMarr = New System.Windows.Forms.GroupBox()
        txtTypDateMarrAft = New System.Windows.Forms.TextBox()
        lblTypDateMarr2 = New System.Windows.Forms.Label()
        lblTypDateMarr1 = New System.Windows.Forms.Label()
        txtTypDateMarrBef = New System.Windows.Forms.TextBox()
        cmdDateMarr = New System.Windows.Forms.Button()
        grpTagDateMarr = New System.Windows.Forms.GroupBox()
        txtTagDateMarrAft = New System.Windows.Forms.TextBox()
        lblTagDateMarr2 = New System.Windows.Forms.Label()
        lblTagDateMarr1 = New System.Windows.Forms.Label()
        txtTagDateMarrBef = New System.Windows.Forms.TextBox()
        chkDateMarr = New System.Windows.Forms.CheckBox()
        tabDateRange = New System.Windows.Forms.TabPage()
        grpMissDates = New System.Windows.Forms.GroupBox()
        pnlMissDatesSurn = New System.Windows.Forms.Panel()
        txtMissDatesSurn = New System.Windows.Forms.TextBox()
        lblMissDatesSurn = New System.Windows.Forms.Label()
        chkMissDatesSurn = New System.Windows.Forms.CheckBox()
        grpMissDatesF = New System.Windows.Forms.GroupBox()
        pnlMissDatesMD = New System.Windows.Forms.Panel()
        chkMissDatesM = New System.Windows.Forms.CheckBox()
        chkMissDatesD = New System.Windows.Forms.CheckBox()
        grpMissDatesI = New System.Windows.Forms.GroupBox()
        pnlMissDatesDB = New System.Windows.Forms.Panel()
        chkMissDatesTag = New System.Windows.Forms.CheckBox()
        pnlMissDatesDB11 = New System.Windows.Forms.Panel()
        nudMissDatesDB = New System.Windows.Forms.NumericUpDown()
        chkMissDatesDB11 = New System.Windows.Forms.CheckBox()
        lblMissDatesDB = New System.Windows.Forms.Label()
        chkMissDatesDB2 = New System.Windows.Forms.CheckBox()
        chkMissDatesDB1 = New System.Windows.Forms.CheckBox()
        chkMissDatesBCDB = New System.Windows.Forms.CheckBox()
        pnlMissDatesBC = New System.Windows.Forms.Panel()
        chkMissDatesBC2 = New System.Windows.Forms.CheckBox()
        chkMissDatesBC1 = New System.Windows.Forms.CheckBox()
        lblMissDates1 = New System.Windows.Forms.Label()
        grpDateRange = New System.Windows.Forms.GroupBox()
        pnlDateFT = New System.Windows.Forms.Panel()
        lblDateForm = New System.Windows.Forms.Label()
        lblDateFrom = New System.Windows.Forms.Label()
        txtDateFrom = New System.Windows.Forms.TextBox()
        lblDateTo = New System.Windows.Forms.Label()
        txtDateTo = New System.Windows.Forms.TextBox()
        pnlDateRela = New System.Windows.Forms.Panel()
        lblDateRela = New System.Windows.Forms.Label()
        rdbDateOr = New System.Windows.Forms.RadioButton()
        rdbDateAnd = New System.Windows.Forms.RadioButton()
        chkDateBuriFT = New System.Windows.Forms.CheckBox()
        chkDateChrFT = New System.Windows.Forms.CheckBox()
        chkDateDeatFT = New System.Windows.Forms.CheckBox()
        chkDateBirtFT = New System.Windows.Forms.CheckBox()
        tabDateTodo = New System.Windows.Forms.TabPage()
        grpDateTodo = New System.Windows.Forms.GroupBox()
        chkAddTodoStd2 = New System.Windows.Forms.CheckBox()
        chkAddTodoSpec = New System.Windows.Forms.CheckBox()
        grpGedNeu = New System.Windows.Forms.GroupBox()
        pnlTodoSave = New System.Windows.Forms.Panel()
        cmbTodoDarst = New System.Windows.Forms.ComboBox()
        lblTodoDarst = New System.Windows.Forms.Label()
        cmdSaveFile = New System.Windows.Forms.Button()
        chkAutoSaveTodo = New System.Windows.Forms.CheckBox()
        cmdEditGedN = New System.Windows.Forms.Button()
        lblGedNeuFile = New System.Windows.Forms.Label()
        chkDelTodo = New System.Windows.Forms.CheckBox()
        chkAddTodoStd1 = New System.Windows.Forms.CheckBox()
        lblAddTodo = New System.Windows.Forms.Label()
        tabOptSonst = New System.Windows.Forms.TabPage()
        tabOthOpt = New System.Windows.Forms.TabControl()
        tabOthTagCheck = New System.Windows.Forms.TabPage()
        grpFehlRef = New System.Windows.Forms.GroupBox()
        chkMissLink = New System.Windows.Forms.CheckBox()
        cmdOpt2ffOnOf = New System.Windows.Forms.Button()
        chkRefError = New System.Windows.Forms.CheckBox()
        chkMissSubTag = New System.Windows.Forms.CheckBox()
        chkMissType = New System.Windows.Forms.CheckBox()
        chkMissRec = New System.Windows.Forms.CheckBox()
        chkMissCS2HWC = New System.Windows.Forms.CheckBox()
        chkMultiRec = New System.Windows.Forms.CheckBox()
        grpWarnSpec = New System.Windows.Forms.GroupBox()
        chkVoid = New System.Windows.Forms.CheckBox()
        chkResn = New System.Windows.Forms.CheckBox()
        grpWarnMiss = New System.Windows.Forms.GroupBox()
        chkInvTextIF = New System.Windows.Forms.CheckBox()
        chkMissTextIF = New System.Windows.Forms.CheckBox()
        chkHW1C = New System.Windows.Forms.CheckBox()
        cmdOpt2ftOnOf = New System.Windows.Forms.Button()
        chkHWC1 = New System.Windows.Forms.CheckBox()
        chkMissHW = New System.Windows.Forms.CheckBox()
        chkMissSex = New System.Windows.Forms.CheckBox()
        chkMissHWC = New System.Windows.Forms.CheckBox()
        chkMissFamSC = New System.Windows.Forms.CheckBox()
        grpWarnMult = New System.Windows.Forms.GroupBox()
        txtMultTag1 = New System.Windows.Forms.TextBox()
        pnlMultEfSkip = New System.Windows.Forms.Panel()
        txtMultEfSkip = New System.Windows.Forms.TextBox()
        lblMultEfSkip = New System.Windows.Forms.Label()
        chkMultFamc = New System.Windows.Forms.CheckBox()
        chkMultEF = New System.Windows.Forms.CheckBox()
        pnlMultOthSkip = New System.Windows.Forms.Panel()
        txtMultOthSkip = New System.Windows.Forms.TextBox()
        lblMultOthSkip = New System.Windows.Forms.Label()
        cmdOpt2mtOnOf = New System.Windows.Forms.Button()
        chkMultTag1 = New System.Windows.Forms.CheckBox()
        chkMultOth = New System.Windows.Forms.CheckBox()
        chkMultMD = New System.Windows.Forms.CheckBox()
        chkMultBCDB = New System.Windows.Forms.CheckBox()
        chkMultName = New System.Windows.Forms.CheckBox()
        tabOthGeneral = New System.Windows.Forms.TabPage()
        grpWarn3 = New System.Windows.Forms.GroupBox()
        chkFilePath = New System.Windows.Forms.CheckBox()
        grpMultiRec = New System.Windows.Forms.GroupBox()
        cmdOpt2rOnOf = New System.Windows.Forms.Button()
        lblMultiRec = New System.Windows.Forms.Label()
        chkOthrRec = New System.Windows.Forms.CheckBox()
        chkNoteRec = New System.Windows.Forms.CheckBox()
        chkEmptyRec = New System.Windows.Forms.CheckBox()
        chkSourRec = New System.Windows.Forms.CheckBox()
        grpWarn1 = New System.Windows.Forms.GroupBox()
        chkSameSex = New System.Windows.Forms.CheckBox()
        chkSexU = New System.Windows.Forms.CheckBox()
        chkSex = New System.Windows.Forms.CheckBox()
        grpWarn2 = New System.Windows.Forms.GroupBox()
        chkGivNamMis = New System.Windows.Forms.CheckBox()
        txtNamText = New System.Windows.Forms.TextBox()
        chkGivNam1Ch = New System.Windows.Forms.CheckBox()
        chkNamText = New System.Windows.Forms.CheckBox()
        chkSurNamMis = New System.Windows.Forms.CheckBox()
        chkNamSpecChar = New System.Windows.Forms.CheckBox()
        chkSurNam1Ch = New System.Windows.Forms.CheckBox()
        lblNamSpecChar = New System.Windows.Forms.Label()
        chkNamQm = New System.Windows.Forms.CheckBox()
        cmdOpt2wOnOf = New System.Windows.Forms.Button()
        txtNamSpecChar = New System.Windows.Forms.TextBox()
        chkSurNamCapit = New System.Windows.Forms.CheckBox()
        chkNamMisBlk = New System.Windows.Forms.CheckBox()
        chkNamInit = New System.Windows.Forms.CheckBox()
        chkSurNamMF = New System.Windows.Forms.CheckBox()
        pnlNamSpecChar = New System.Windows.Forms.Panel()
        rdbAny = New System.Windows.Forms.RadioButton()
        rdbMult = New System.Windows.Forms.RadioButton()
        tabResult = New System.Windows.Forms.TabPage()
        lstOut = New System.Windows.Forms.ListBox()
        txtId = New System.Windows.Forms.TextBox()
        tabDate = New System.Windows.Forms.TabPage()
        lblDate = New System.Windows.Forms.Label()
        pnlDate1 = New System.Windows.Forms.Panel()
        cmdChilDaB = New System.Windows.Forms.Button()
        cmdHWDaB = New System.Windows.Forms.Button()
        cmdChilDa = New System.Windows.Forms.Button()
        cmdFamsDaB = New System.Windows.Forms.Button()
        cmdFamcDaB = New System.Windows.Forms.Button()
        cmdHWDa = New System.Windows.Forms.Button()
        cmdFamsDa = New System.Windows.Forms.Button()
        cmdFamcDa = New System.Windows.Forms.Button()
        lstDate1 = New System.Windows.Forms.ListBox()
        cmdNoDat = New System.Windows.Forms.Button()
        pnlBaseDate = New System.Windows.Forms.Panel()
        lblFontVal = New System.Windows.Forms.Label()
        cmdCopyDat = New System.Windows.Forms.Button()
        cmdBrowseDat = New System.Windows.Forms.Button()
        cmdSubDa2 = New System.Windows.Forms.Button()
        cmdDecDate = New System.Windows.Forms.Button()
        cmdIncDate = New System.Windows.Forms.Button()
        cmdCopyAllDat = New System.Windows.Forms.Button()
        lblFontDate = New System.Windows.Forms.Label()
        cmdSubDa5 = New System.Windows.Forms.Button()
        cmdAddDa4 = New System.Windows.Forms.Button()
        cmdSubDa4 = New System.Windows.Forms.Button()
        cmdZielDate = New System.Windows.Forms.Button()
        cmdAddDa5 = New System.Windows.Forms.Button()
        lblZielDate = New System.Windows.Forms.Label()
        cmdSubDa1 = New System.Windows.Forms.Button()
        txtZielDat = New System.Windows.Forms.TextBox()
        cmdSubDa3 = New System.Windows.Forms.Button()
        cmdAddDa1 = New System.Windows.Forms.Button()
        cmdAddDa3 = New System.Windows.Forms.Button()
        cmdAddDa2 = New System.Windows.Forms.Button()
        lstDate2 = New System.Windows.Forms.ListBox()
        cmdEditDef = New System.Windows.Forms.Button()
        cmdDelDef = New System.Windows.Forms.Button()
        grpGvsdDatei = New System.Windows.Forms.GroupBox()
        cmbGvsdDatei = New System.Windows.Forms.ComboBox()
        cmdGvsdSpeicher = New System.Windows.Forms.Button()
        cmdInitGvsd = New System.Windows.Forms.Button()
        cmdGvsdLade = New System.Windows.Forms.Button()
        fileLade = New System.Windows.Forms.OpenFileDialog()
        StatusStrip1 = New System.Windows.Forms.StatusStrip()
        tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        fileSave = New System.Windows.Forms.SaveFileDialog()
        ToolTip1 = New System.Windows.Forms.ToolTip(components)
        grpGedDatei = New System.Windows.Forms.GroupBox()
        cmdEditHead = New System.Windows.Forms.Button()
        cmdGedLade = New System.Windows.Forms.Button()
        txtGedDatei = New System.Windows.Forms.TextBox()
        cmdEditGed = New System.Windows.Forms.Button()
        lblVersion = New System.Windows.Forms.Label()
        lblCopyR = New System.Windows.Forms.Label()
        cmdDelLog = New System.Windows.Forms.Button()
        cmdEditLog = New System.Windows.Forms.Button()
        cmdValid = New System.Windows.Forms.Button()
        cmdSchliessen = New System.Windows.Forms.Button()
        prbMain = New System.Windows.Forms.ProgressBar()
        cmdInfo = New System.Windows.Forms.Button()
        cmdCancel = New System.Windows.Forms.Button()
        ToolTip2 = New System.Windows.Forms.ToolTip(components)
        cmdHome = New System.Windows.Forms.Button()
        cmdHilfe = New System.Windows.Forms.Button()
        tabBase.SuspendLayout()
        tabOptBase.SuspendLayout()
        grpOutOption.SuspendLayout()
        CType(nudListOut, System.ComponentModel.ISupportInitialize).BeginInit()
        pnlChangeDate.SuspendLayout()
        pnlOptOut.SuspendLayout()
        grpIdOpt.SuspendLayout()
        pnlIdOpt.SuspendLayout()
        grpReadOption.SuspendLayout()
        CType(nudOptPlac, System.ComponentModel.ISupportInitialize).BeginInit()
        grpSkipName.SuspendLayout()
        grpCheck.SuspendLayout()
        tabFile.SuspendLayout()
        pnlFile.SuspendLayout()
        grpNoDatDatei.SuspendLayout()
        grpDataOut.SuspendLayout()
        pnlDelList.SuspendLayout()
        pnlDelFC.SuspendLayout()
        CType(nudDelFC, System.ComponentModel.ISupportInitialize).BeginInit()
        grpFileKey.SuspendLayout()
        tabOptDate.SuspendLayout()
        tabDateOpt.SuspendLayout()
        tabDateStd.SuspendLayout()
        grpDateDef.SuspendLayout()
        CType(nudDateYearYY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateBiCh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateBiMaP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateBiBiSJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateBiBiS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateBiDeF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateBiBiF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateMaBi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateDeBu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateBiBiM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateDeBi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(nudDateBiBiM1, System.ComponentModel.ISupportInitialize).BeginInit()
        tabDateSpec.SuspendLayout()
        grpTagNameExp.SuspendLayout()
        grpDateDeat.SuspendLayout()
        grpRelaSkip.SuspendLayout()
        CType(nudAgeAsso, System.ComponentModel.ISupportInitialize).BeginInit()
        pnlAgeAsso.SuspendLayout()
        CType(nudAgeAssoLiv, System.ComponentModel.ISupportInitialize).BeginInit()
        grpDateSkip.SuspendLayout()
        grpDateMarr.SuspendLayout()
        grpTypDateMarr.SuspendLayout()
        grpTagDateMarr.SuspendLayout()
        tabDateRange.SuspendLayout()
        grpMissDates.SuspendLayout()
        pnlMissDatesSurn.SuspendLayout()
        grpMissDatesF.SuspendLayout()
        pnlMissDatesMD.SuspendLayout()
        grpMissDatesI.SuspendLayout()
        pnlMissDatesDB.SuspendLayout()
        pnlMissDatesDB11.SuspendLayout()
        CType(nudMissDatesDB, System.ComponentModel.ISupportInitialize).BeginInit()
        pnlMissDatesBC.SuspendLayout()
        grpDateRange.SuspendLayout()
        pnlDateFT.SuspendLayout()
        pnlDateRela.SuspendLayout()
        tabDateTodo.SuspendLayout()
        grpDateTodo.SuspendLayout()
        grpGedNeu.SuspendLayout()
        pnlTodoSave.SuspendLayout()
        tabOptSonst.SuspendLayout()
        tabOthOpt.SuspendLayout()
        tabOthTagCheck.SuspendLayout()
        grpFehlRef.SuspendLayout()
        grpWarnSpec.SuspendLayout()
        grpWarnMiss.SuspendLayout()
        grpWarnMult.SuspendLayout()
        pnlMultEfSkip.SuspendLayout()
        pnlMultOthSkip.SuspendLayout()
        tabOthGeneral.SuspendLayout()
        grpWarn3.SuspendLayout()
        grpMultiRec.SuspendLayout()
        grpWarn1.SuspendLayout()
        grpWarn2.SuspendLayout()
        pnlNamSpecChar.SuspendLayout()
        tabResult.SuspendLayout()
        tabDate.SuspendLayout()
        pnlDate1.SuspendLayout()
        pnlBaseDate.SuspendLayout()
        grpGvsdDatei.SuspendLayout()
        StatusStrip1.SuspendLayout()
        grpGedDatei.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabBase
        '
        tabBase.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        tabBase.Controls.Add(tabOptBase)
        tabBase.Controls.Add(tabFile)
        tabBase.Controls.Add(tabOptDate)
        tabBase.Controls.Add(tabOptSonst)
        tabBase.Controls.Add(tabResult)
        tabBase.Controls.Add(tabDate)
        tabBase.Location = New System.Drawing.Point(13, 67)
        tabBase.Name = "tabBase"
        tabBase.SelectedIndex = 0
        tabBase.ShowToolTips = True
        tabBase.Size = New System.Drawing.Size(748, 424)
        tabBase.TabIndex = 2
        '
        'tabOptBase
        '
        tabOptBase.BackColor = System.Drawing.SystemColors.Control
        tabOptBase.Controls.Add(grpOutOption)
        tabOptBase.Controls.Add(grpIdOpt)
        tabOptBase.Controls.Add(grpReadOption)
        tabOptBase.Controls.Add(grpCheck)
        tabOptBase.Location = New System.Drawing.Point(4, 22)
        tabOptBase.Name = "tabOptBase"
        tabOptBase.Size = New System.Drawing.Size(740, 398)
        tabOptBase.TabIndex = 4
        tabOptBase.Text = "Basis Optionen"
        '
        'grpOutOption
        '
        grpOutOption.Controls.Add(chkSkipDateErr)
        grpOutOption.Controls.Add(lblDateList)
        grpOutOption.Controls.Add(chkLogBirtOut)
        grpOutOption.Controls.Add(chkOutAddData)
        grpOutOption.Controls.Add(chkLZvGrp)
        grpOutOption.Controls.Add(chkDateListBC)
        grpOutOption.Controls.Add(chkDateListNG)
        grpOutOption.Controls.Add(lblListOut)
        grpOutOption.Controls.Add(chkDateListTxt)
        grpOutOption.Controls.Add(nudListOut)
        grpOutOption.Controls.Add(pnlChangeDate)
        grpOutOption.Controls.Add(chkChangeDate)
        grpOutOption.Controls.Add(pnlOptOut)
        grpOutOption.ForeColor = System.Drawing.SystemColors.Highlight
        grpOutOption.Location = New System.Drawing.Point(12, 196)
        grpOutOption.Name = "grpOutOption"
        grpOutOption.Size = New System.Drawing.Size(716, 190)
        grpOutOption.TabIndex = 30
        grpOutOption.TabStop = False
        grpOutOption.Text = "Ausgabe Optionen"
        '
        'chkSkipDateErr
        '
        chkSkipDateErr.AutoSize = True
        chkSkipDateErr.ForeColor = System.Drawing.SystemColors.ControlText
        chkSkipDateErr.Location = New System.Drawing.Point(257, 94)
        chkSkipDateErr.Name = "chkSkipDateErr"
        chkSkipDateErr.Size = New System.Drawing.Size(149, 17)
        chkSkipDateErr.TabIndex = 114
        chkSkipDateErr.Text = "Unterdrücke DATE Fehler"
        chkSkipDateErr.UseVisualStyleBackColor = True
        '
        'lblDateList
        '
        lblDateList.AutoSize = True
        lblDateList.ForeColor = System.Drawing.SystemColors.ControlText
        lblDateList.Location = New System.Drawing.Point(241, 19)
        lblDateList.Name = "lblDateList"
        lblDateList.Size = New System.Drawing.Size(107, 13)
        lblDateList.TabIndex = 113
        lblDateList.Text = "Liste DATE Texte mit"
        '
        'chkLogBirtOut
        '
        chkLogBirtOut.AutoSize = True
        chkLogBirtOut.ForeColor = System.Drawing.SystemColors.ControlText
        chkLogBirtOut.Location = New System.Drawing.Point(8, 80)
        chkLogBirtOut.Name = "chkLogBirtOut"
        chkLogBirtOut.Size = New System.Drawing.Size(217, 17)
        chkLogBirtOut.TabIndex = 112
        chkLogBirtOut.Text = "Zufügen *-Datum zu [NAME] in log-Datei"
        chkLogBirtOut.UseVisualStyleBackColor = True
        '
        'chkOutAddData
        '
        chkOutAddData.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        chkOutAddData.ForeColor = System.Drawing.SystemColors.ControlText
        chkOutAddData.Location = New System.Drawing.Point(467, 116)
        chkOutAddData.Name = "chkOutAddData"
        chkOutAddData.Size = New System.Drawing.Size(244, 43)
        chkOutAddData.TabIndex = 111
        chkOutAddData.Text = "Ausgabe der Zusatzdaten ""EG"", ""PK"", ""P"", ""K"" in ""Datum Liste""" & vbCrLf & "- nur bei Kopieren der 2 gezeigten Datensätze"
        chkOutAddData.TextAlign = System.Drawing.ContentAlignment.TopLeft
        chkOutAddData.UseVisualStyleBackColor = True
        '
        'chkLZvGrp
        '
        chkLZvGrp.AutoSize = True
        chkLZvGrp.Enabled = False
        chkLZvGrp.ForeColor = System.Drawing.SystemColors.ControlText
        chkLZvGrp.Location = New System.Drawing.Point(8, 118)
        chkLZvGrp.Name = "chkLZvGrp"
        chkLZvGrp.Size = New System.Drawing.Size(204, 17)
        chkLZvGrp.TabIndex = 4
        chkLZvGrp.Text = "Leerzeile vor Gruppentitel in Erg. Liste"
        chkLZvGrp.UseVisualStyleBackColor = True
        '
        'chkDateListBC
        '
        chkDateListBC.AutoSize = True
        chkDateListBC.ForeColor = System.Drawing.SystemColors.ControlText
        chkDateListBC.Location = New System.Drawing.Point(256, 51)
        chkDateListBC.Name = "chkDateListBC"
        chkDateListBC.Size = New System.Drawing.Size(136, 17)
        chkDateListBC.TabIndex = 2
        chkDateListBC.Text = "BCE/B.C. - vor Christus"
        chkDateListBC.UseVisualStyleBackColor = True
        '
        'chkDateListNG
        '
        chkDateListNG.AutoSize = True
        chkDateListNG.ForeColor = System.Drawing.SystemColors.ControlText
        chkDateListNG.Location = New System.Drawing.Point(256, 68)
        chkDateListNG.Name = "chkDateListNG"
        chkDateListNG.Size = New System.Drawing.Size(157, 17)
        chkDateListNG.TabIndex = 3
        chkDateListNG.Text = "Nicht-Gregorianische DATE"
        chkDateListNG.UseVisualStyleBackColor = True
        '
        'lblListOut
        '
        lblListOut.AutoSize = True
        lblListOut.ForeColor = System.Drawing.SystemColors.ControlText
        lblListOut.Location = New System.Drawing.Point(59, 137)
        lblListOut.Name = "lblListOut"
        lblListOut.Size = New System.Drawing.Size(141, 26)
        lblListOut.TabIndex = 17
        lblListOut.Text = "max. Einträge in Datum Liste" & vbCrLf & "(0..9999), 0=ohne Limit"
        '
        'chkDateListTxt
        '
        chkDateListTxt.AutoSize = True
        chkDateListTxt.ForeColor = System.Drawing.SystemColors.ControlText
        chkDateListTxt.Location = New System.Drawing.Point(256, 34)
        chkDateListTxt.Name = "chkDateListTxt"
        chkDateListTxt.Size = New System.Drawing.Size(60, 17)
        chkDateListTxt.TabIndex = 1
        chkDateListTxt.Text = "Freitext"
        chkDateListTxt.UseVisualStyleBackColor = True
        '
        'nudListOut
        '
        nudListOut.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        nudListOut.Location = New System.Drawing.Point(8, 141)
        nudListOut.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        nudListOut.Name = "nudListOut"
        nudListOut.Size = New System.Drawing.Size(48, 20)
        nudListOut.TabIndex = 5
        nudListOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlChangeDate
        '
        pnlChangeDate.Controls.Add(txtChangeDate)
        pnlChangeDate.Controls.Add(lblChangeDate)
        pnlChangeDate.Enabled = False
        pnlChangeDate.Location = New System.Drawing.Point(26, 34)
        pnlChangeDate.Name = "pnlChangeDate"
        pnlChangeDate.Size = New System.Drawing.Size(200, 39)
        pnlChangeDate.TabIndex = 9
        '
        'txtChangeDate
        '
        txtChangeDate.Location = New System.Drawing.Point(3, 16)
        txtChangeDate.Name = "txtChangeDate"
        txtChangeDate.Size = New System.Drawing.Size(190, 20)
        txtChangeDate.TabIndex = 0
        txtChangeDate.Text = "CHAN"
        '
        'lblChangeDate
        '
        lblChangeDate.AutoSize = True
        lblChangeDate.ForeColor = System.Drawing.SystemColors.ControlText
        lblChangeDate.Location = New System.Drawing.Point(1, 1)
        lblChangeDate.Name = "lblChangeDate"
        lblChangeDate.Size = New System.Drawing.Size(190, 13)
        lblChangeDate.TabIndex = 8
        lblChangeDate.Text = "Tagnamen - mehrere durch "";"" trennen"
        lblChangeDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkChangeDate
        '
        chkChangeDate.AutoSize = True
        chkChangeDate.ForeColor = System.Drawing.SystemColors.ControlText
        chkChangeDate.Location = New System.Drawing.Point(8, 18)
        chkChangeDate.Name = "chkChangeDate"
        chkChangeDate.Size = New System.Drawing.Size(172, 17)
        chkChangeDate.TabIndex = 0
        chkChangeDate.Text = "Änderungsdatum unterdrücken"
        chkChangeDate.UseVisualStyleBackColor = True
        '
        'pnlOptOut
        '
        pnlOptOut.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        pnlOptOut.Controls.Add(chkPlacOut)
        pnlOptOut.Controls.Add(lblOptAus)
        pnlOptOut.Controls.Add(chkBirtOut)
        pnlOptOut.Controls.Add(chkDeatOut)
        pnlOptOut.Location = New System.Drawing.Point(459, 11)
        pnlOptOut.Name = "pnlOptOut"
        pnlOptOut.Size = New System.Drawing.Size(248, 100)
        pnlOptOut.TabIndex = 108
        '
        'chkPlacOut
        '
        chkPlacOut.AutoSize = True
        chkPlacOut.ForeColor = System.Drawing.SystemColors.ControlText
        chkPlacOut.Location = New System.Drawing.Point(134, 65)
        chkPlacOut.Name = "chkPlacOut"
        chkPlacOut.Size = New System.Drawing.Size(87, 17)
        chkPlacOut.TabIndex = 2
        chkPlacOut.Text = "Ortsangaben"
        chkPlacOut.UseVisualStyleBackColor = True
        '
        'lblOptAus
        '
        lblOptAus.ForeColor = System.Drawing.SystemColors.ControlText
        lblOptAus.Location = New System.Drawing.Point(1, 5)
        lblOptAus.Name = "lblOptAus"
        lblOptAus.Size = New System.Drawing.Size(244, 54)
        lblOptAus.TabIndex = 106
        lblOptAus.Text = "Beim Drücken der Knöpfe ""PK"" + ""EG"" in der ""Datum Liste"" sollen neben der Ausgabe des Namens für HUSB, WIFE und CHIL auch ausgegeben werden:"
        '
        'chkBirtOut
        '
        chkBirtOut.AutoSize = True
        chkBirtOut.ForeColor = System.Drawing.SystemColors.ControlText
        chkBirtOut.Location = New System.Drawing.Point(18, 65)
        chkBirtOut.Name = "chkBirtOut"
        chkBirtOut.Size = New System.Drawing.Size(90, 17)
        chkBirtOut.TabIndex = 0
        chkBirtOut.Text = "Geburtsdaten"
        chkBirtOut.UseVisualStyleBackColor = True
        '
        'chkDeatOut
        '
        chkDeatOut.AutoSize = True
        chkDeatOut.ForeColor = System.Drawing.SystemColors.ControlText
        chkDeatOut.Location = New System.Drawing.Point(18, 82)
        chkDeatOut.Name = "chkDeatOut"
        chkDeatOut.Size = New System.Drawing.Size(84, 17)
        chkDeatOut.TabIndex = 1
        chkDeatOut.Text = "Sterbedaten"
        chkDeatOut.UseVisualStyleBackColor = True
        '
        'grpIdOpt
        '
        grpIdOpt.Controls.Add(pnlIdOpt)
        grpIdOpt.Controls.Add(chkIdOpt)
        grpIdOpt.ForeColor = System.Drawing.SystemColors.Highlight
        grpIdOpt.Location = New System.Drawing.Point(12, 76)
        grpIdOpt.Name = "grpIdOpt"
        grpIdOpt.Size = New System.Drawing.Size(201, 116)
        grpIdOpt.TabIndex = 5
        grpIdOpt.TabStop = False
        grpIdOpt.Text = "optionales Id-Feld für Validier Ergebnis Liste"
        '
        'pnlIdOpt
        '
        pnlIdOpt.Controls.Add(lblIdOpt)
        pnlIdOpt.Controls.Add(lblIdOpt1)
        pnlIdOpt.Controls.Add(lblIdOpt0)
        pnlIdOpt.Controls.Add(txtIdOpt)
        pnlIdOpt.ForeColor = System.Drawing.SystemColors.ControlText
        pnlIdOpt.Location = New System.Drawing.Point(24, 45)
        pnlIdOpt.Name = "pnlIdOpt"
        pnlIdOpt.Size = New System.Drawing.Size(130, 56)
        pnlIdOpt.TabIndex = 30
        '
        'lblIdOpt
        '
        lblIdOpt.AutoSize = True
        lblIdOpt.Location = New System.Drawing.Point(1, 1)
        lblIdOpt.Name = "lblIdOpt"
        lblIdOpt.Size = New System.Drawing.Size(101, 13)
        lblIdOpt.TabIndex = 26
        lblIdOpt.Text = "Definition für Id-Feld"
        '
        'lblIdOpt1
        '
        lblIdOpt1.Location = New System.Drawing.Point(7, 35)
        lblIdOpt1.Name = "lblIdOpt1"
        lblIdOpt1.Size = New System.Drawing.Size(8, 16)
        lblIdOpt1.TabIndex = 28
        lblIdOpt1.Text = "1"
        '
        'lblIdOpt0
        '
        lblIdOpt0.AutoSize = True
        lblIdOpt0.Location = New System.Drawing.Point(7, 18)
        lblIdOpt0.Name = "lblIdOpt0"
        lblIdOpt0.Size = New System.Drawing.Size(78, 13)
        lblIdOpt0.TabIndex = 29
        lblIdOpt0.Text = "0  @I12@INDI"
        '
        'txtIdOpt
        '
        txtIdOpt.Location = New System.Drawing.Point(21, 33)
        txtIdOpt.Name = "txtIdOpt"
        txtIdOpt.Size = New System.Drawing.Size(93, 20)
        txtIdOpt.TabIndex = 0
        txtIdOpt.Text = "TAG_1 xxx"
        '
        'chkIdOpt
        '
        chkIdOpt.AutoSize = True
        chkIdOpt.ForeColor = System.Drawing.SystemColors.ControlText
        chkIdOpt.Location = New System.Drawing.Point(8, 29)
        chkIdOpt.Name = "chkIdOpt"
        chkIdOpt.Size = New System.Drawing.Size(79, 17)
        chkIdOpt.TabIndex = 0
        chkIdOpt.Text = "Id einfügen"
        chkIdOpt.UseVisualStyleBackColor = True
        '
        'grpReadOption
        '
        grpReadOption.Controls.Add(lblOptPlac)
        grpReadOption.Controls.Add(nudOptPlac)
        grpReadOption.Controls.Add(lblVnMod)
        grpReadOption.Controls.Add(chkVnDelNbr)
        grpReadOption.Controls.Add(chkVnRepRom)
        grpReadOption.Controls.Add(grpSkipName)
        grpReadOption.Controls.Add(txtEli_On)
        grpReadOption.Controls.Add(chkEli_On)
        grpReadOption.Controls.Add(txtEli_Nn)
        grpReadOption.Controls.Add(chkEli_Nn)
        grpReadOption.Controls.Add(lblEliSpChar)
        grpReadOption.Controls.Add(txtEli_Vn)
        grpReadOption.Controls.Add(chkEli_Vn)
        grpReadOption.ForeColor = System.Drawing.SystemColors.Highlight
        grpReadOption.Location = New System.Drawing.Point(224, 12)
        grpReadOption.Name = "grpReadOption"
        grpReadOption.Size = New System.Drawing.Size(504, 180)
        grpReadOption.TabIndex = 4
        grpReadOption.TabStop = False
        grpReadOption.Text = "Generelle Optionen"
        '
        'lblOptPlac
        '
        lblOptPlac.AutoSize = True
        lblOptPlac.ForeColor = System.Drawing.SystemColors.ControlText
        lblOptPlac.Location = New System.Drawing.Point(42, 153)
        lblOptPlac.Name = "lblOptPlac"
        lblOptPlac.Size = New System.Drawing.Size(139, 13)
        lblOptPlac.TabIndex = 16
        lblOptPlac.Text = "PLAC Textteile übernehmen"
        '
        'nudOptPlac
        '
        nudOptPlac.Location = New System.Drawing.Point(10, 151)
        nudOptPlac.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        nudOptPlac.Name = "nudOptPlac"
        nudOptPlac.Size = New System.Drawing.Size(30, 20)
        nudOptPlac.TabIndex = 15
        nudOptPlac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblVnMod
        '
        lblVnMod.AutoSize = True
        lblVnMod.ForeColor = System.Drawing.SystemColors.ControlText
        lblVnMod.Location = New System.Drawing.Point(8, 97)
        lblVnMod.Name = "lblVnMod"
        lblVnMod.Size = New System.Drawing.Size(133, 13)
        lblVnMod.TabIndex = 14
        lblVnMod.Text = "Behandlung der Vornamen"
        '
        'chkVnDelNbr
        '
        chkVnDelNbr.AutoSize = True
        chkVnDelNbr.ForeColor = System.Drawing.SystemColors.ControlText
        chkVnDelNbr.Location = New System.Drawing.Point(28, 130)
        chkVnDelNbr.Name = "chkVnDelNbr"
        chkVnDelNbr.Size = New System.Drawing.Size(158, 17)
        chkVnDelNbr.TabIndex = 7
        chkVnDelNbr.Text = "streiche röm. + arab. Zahlen"
        chkVnDelNbr.UseVisualStyleBackColor = True
        '
        'chkVnRepRom
        '
        chkVnRepRom.AutoSize = True
        chkVnRepRom.ForeColor = System.Drawing.SystemColors.ControlText
        chkVnRepRom.Location = New System.Drawing.Point(28, 113)
        chkVnRepRom.Name = "chkVnRepRom"
        chkVnRepRom.Size = New System.Drawing.Size(141, 17)
        chkVnRepRom.TabIndex = 6
        chkVnRepRom.Text = "ersetze römische Zahlen"
        chkVnRepRom.UseVisualStyleBackColor = True
        '
        'grpSkipName
        '
        grpSkipName.Controls.Add(lblSkipName2)
        grpSkipName.Controls.Add(lblSkipName1)
        grpSkipName.Controls.Add(cmdAddSkipName)
        grpSkipName.Controls.Add(cmdDelSelSkipName)
        grpSkipName.Controls.Add(cmdDelAllSkipName)
        grpSkipName.Controls.Add(txtSkipName)
        grpSkipName.Controls.Add(lstSkipName)
        grpSkipName.ForeColor = System.Drawing.SystemColors.Highlight
        grpSkipName.Location = New System.Drawing.Point(234, 10)
        grpSkipName.Name = "grpSkipName"
        grpSkipName.Size = New System.Drawing.Size(260, 144)
        grpSkipName.TabIndex = 5
        grpSkipName.TabStop = False
        grpSkipName.Text = "Namenstexte als nicht vorhanden bewerten"
        '
        'lblSkipName2
        '
        lblSkipName2.ForeColor = System.Drawing.SystemColors.ControlText
        lblSkipName2.Location = New System.Drawing.Point(106, 96)
        lblSkipName2.Name = "lblSkipName2"
        lblSkipName2.Size = New System.Drawing.Size(152, 40)
        lblSkipName2.TabIndex = 10
        lblSkipName2.Text = "gelistete Texte für die Namen werden gelöscht"
        '
        'lblSkipName1
        '
        lblSkipName1.ForeColor = System.Drawing.SystemColors.ControlText
        lblSkipName1.Location = New System.Drawing.Point(140, 48)
        lblSkipName1.Name = "lblSkipName1"
        lblSkipName1.Size = New System.Drawing.Size(118, 40)
        lblSkipName1.TabIndex = 7
        lblSkipName1.Text = "Eingabe Text, dann in Listbox verschieben"
        '
        'cmdAddSkipName
        '
        cmdAddSkipName.BackgroundImage = CType(resources.GetObject("cmdAddSkipName.BackgroundImage"), System.Drawing.Image)
        cmdAddSkipName.Location = New System.Drawing.Point(110, 26)
        cmdAddSkipName.Name = "cmdAddSkipName"
        cmdAddSkipName.Size = New System.Drawing.Size(20, 16)
        cmdAddSkipName.TabIndex = 1
        '
        'cmdDelSelSkipName
        '
        cmdDelSelSkipName.BackgroundImage = CType(resources.GetObject("cmdDelSelSkipName.BackgroundImage"), System.Drawing.Image)
        cmdDelSelSkipName.Location = New System.Drawing.Point(110, 74)
        cmdDelSelSkipName.Name = "cmdDelSelSkipName"
        cmdDelSelSkipName.Size = New System.Drawing.Size(20, 16)
        cmdDelSelSkipName.TabIndex = 3
        '
        'cmdDelAllSkipName
        '
        cmdDelAllSkipName.BackgroundImage = CType(resources.GetObject("cmdDelAllSkipName.BackgroundImage"), System.Drawing.Image)
        cmdDelAllSkipName.Location = New System.Drawing.Point(110, 52)
        cmdDelAllSkipName.Name = "cmdDelAllSkipName"
        cmdDelAllSkipName.Size = New System.Drawing.Size(20, 16)
        cmdDelAllSkipName.TabIndex = 2
        '
        'txtSkipName
        '
        txtSkipName.Location = New System.Drawing.Point(144, 24)
        txtSkipName.Name = "txtSkipName"
        txtSkipName.Size = New System.Drawing.Size(80, 20)
        txtSkipName.TabIndex = 0
        '
        'lstSkipName
        '
        lstSkipName.Items.AddRange(New Object() {"Living", "N.N", "NN"})
        lstSkipName.Location = New System.Drawing.Point(16, 24)
        lstSkipName.Name = "lstSkipName"
        lstSkipName.Size = New System.Drawing.Size(80, 108)
        lstSkipName.Sorted = True
        lstSkipName.TabIndex = 0
        '
        'txtEli_On
        '
        txtEli_On.Enabled = False
        txtEli_On.Location = New System.Drawing.Point(142, 73)
        txtEli_On.Name = "txtEli_On"
        txtEli_On.Size = New System.Drawing.Size(64, 20)
        txtEli_On.TabIndex = 5
        txtEli_On.Text = "?"
        '
        'chkEli_On
        '
        chkEli_On.AutoSize = True
        chkEli_On.ForeColor = System.Drawing.SystemColors.ControlText
        chkEli_On.Location = New System.Drawing.Point(28, 75)
        chkEli_On.Name = "chkEli_On"
        chkEli_On.Size = New System.Drawing.Size(88, 17)
        chkEli_On.TabIndex = 4
        chkEli_On.Text = "in Ortsnamen"
        chkEli_On.UseVisualStyleBackColor = True
        '
        'txtEli_Nn
        '
        txtEli_Nn.Enabled = False
        txtEli_Nn.Location = New System.Drawing.Point(142, 53)
        txtEli_Nn.Name = "txtEli_Nn"
        txtEli_Nn.Size = New System.Drawing.Size(64, 20)
        txtEli_Nn.TabIndex = 3
        txtEli_Nn.Text = "?"
        '
        'chkEli_Nn
        '
        chkEli_Nn.AutoSize = True
        chkEli_Nn.ForeColor = System.Drawing.SystemColors.ControlText
        chkEli_Nn.Location = New System.Drawing.Point(28, 55)
        chkEli_Nn.Name = "chkEli_Nn"
        chkEli_Nn.Size = New System.Drawing.Size(95, 17)
        chkEli_Nn.TabIndex = 2
        chkEli_Nn.Text = "in Nachnamen"
        chkEli_Nn.UseVisualStyleBackColor = True
        '
        'lblEliSpChar
        '
        lblEliSpChar.AutoSize = True
        lblEliSpChar.ForeColor = System.Drawing.SystemColors.ControlText
        lblEliSpChar.Location = New System.Drawing.Point(8, 17)
        lblEliSpChar.Name = "lblEliSpChar"
        lblEliSpChar.Size = New System.Drawing.Size(213, 13)
        lblEliSpChar.TabIndex = 7
        lblEliSpChar.Text = "Eliminiere die eingetragenen Sonderzeichen"
        '
        'txtEli_Vn
        '
        txtEli_Vn.Enabled = False
        txtEli_Vn.Location = New System.Drawing.Point(142, 33)
        txtEli_Vn.Name = "txtEli_Vn"
        txtEli_Vn.Size = New System.Drawing.Size(64, 20)
        txtEli_Vn.TabIndex = 1
        txtEli_Vn.Text = "_?"
        '
        'chkEli_Vn
        '
        chkEli_Vn.AutoSize = True
        chkEli_Vn.Checked = True
        chkEli_Vn.CheckState = System.Windows.Forms.CheckState.Checked
        chkEli_Vn.ForeColor = System.Drawing.SystemColors.ControlText
        chkEli_Vn.Location = New System.Drawing.Point(28, 35)
        chkEli_Vn.Name = "chkEli_Vn"
        chkEli_Vn.Size = New System.Drawing.Size(85, 17)
        chkEli_Vn.TabIndex = 0
        chkEli_Vn.Text = "in Vornamen"
        chkEli_Vn.UseVisualStyleBackColor = True
        '
        'grpCheck
        '
        grpCheck.Controls.Add(chkDate)
        grpCheck.Controls.Add(chkOthOption)
        grpCheck.ForeColor = System.Drawing.SystemColors.Highlight
        grpCheck.Location = New System.Drawing.Point(12, 12)
        grpCheck.Name = "grpCheck"
        grpCheck.Size = New System.Drawing.Size(201, 60)
        grpCheck.TabIndex = 0
        grpCheck.TabStop = False
        grpCheck.Text = "Prüfungen"
        '
        'chkDate
        '
        chkDate.AutoSize = True
        chkDate.Checked = True
        chkDate.CheckState = System.Windows.Forms.CheckState.Checked
        chkDate.ForeColor = System.Drawing.SystemColors.ControlText
        chkDate.Location = New System.Drawing.Point(8, 16)
        chkDate.Name = "chkDate"
        chkDate.Size = New System.Drawing.Size(85, 17)
        chkDate.TabIndex = 0
        chkDate.Text = "Prüfe Datum"
        chkDate.UseVisualStyleBackColor = True
        '
        'chkOthOption
        '
        chkOthOption.AutoSize = True
        chkOthOption.Checked = True
        chkOthOption.CheckState = System.Windows.Forms.CheckState.Checked
        chkOthOption.ForeColor = System.Drawing.SystemColors.ControlText
        chkOthOption.Location = New System.Drawing.Point(8, 35)
        chkOthOption.Name = "chkOthOption"
        chkOthOption.Size = New System.Drawing.Size(130, 17)
        chkOthOption.TabIndex = 1
        chkOthOption.Text = "Prüfe Sonst. Optionen"
        chkOthOption.UseVisualStyleBackColor = True
        '
        'tabFile
        '
        tabFile.BackColor = System.Drawing.SystemColors.Control
        tabFile.Controls.Add(pnlFile)
        tabFile.Controls.Add(grpDataOut)
        tabFile.Controls.Add(grpFileKey)
        tabFile.Controls.Add(lblFileExpl)
        tabFile.Location = New System.Drawing.Point(4, 22)
        tabFile.Name = "tabFile"
        tabFile.Size = New System.Drawing.Size(740, 398)
        tabFile.TabIndex = 6
        tabFile.Text = "Datei Verwaltung"
        '
        'pnlFile
        '
        pnlFile.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        pnlFile.Controls.Add(lblNoDatInFile)
        pnlFile.Controls.Add(grpNoDatDatei)
        pnlFile.Location = New System.Drawing.Point(8, 70)
        pnlFile.Name = "pnlFile"
        pnlFile.Size = New System.Drawing.Size(724, 54)
        pnlFile.TabIndex = 14
        '
        'lblNoDatInFile
        '
        lblNoDatInFile.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        lblNoDatInFile.AutoSize = True
        lblNoDatInFile.Location = New System.Drawing.Point(582, 20)
        lblNoDatInFile.Name = "lblNoDatInFile"
        lblNoDatInFile.Size = New System.Drawing.Size(28, 13)
        lblNoDatInFile.TabIndex = 0
        lblNoDatInFile.Text = "Text"
        '
        'grpNoDatDatei
        '
        grpNoDatDatei.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        grpNoDatDatei.Controls.Add(CmdNoDatLade)
        grpNoDatDatei.Controls.Add(cmdNoDatShow)
        grpNoDatDatei.Controls.Add(cmdClearNoDat)
        grpNoDatDatei.Controls.Add(cmdNoDatSpeicher)
        grpNoDatDatei.Controls.Add(cmdInitNoDat)
        grpNoDatDatei.Controls.Add(txtNoDatDatei)
        grpNoDatDatei.ForeColor = System.Drawing.SystemColors.Highlight
        grpNoDatDatei.Location = New System.Drawing.Point(3, 1)
        grpNoDatDatei.Name = "grpNoDatDatei"
        grpNoDatDatei.Size = New System.Drawing.Size(574, 46)
        grpNoDatDatei.TabIndex = 4
        grpNoDatDatei.TabStop = False
        grpNoDatDatei.Text = "Datei ""KeineDatum-Fehler"" - *.noda"
        '
        'CmdNoDatLade
        '
        CmdNoDatLade.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        CmdNoDatLade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        CmdNoDatLade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        CmdNoDatLade.Image = CType(resources.GetObject("CmdNoDatLade.Image"), System.Drawing.Image)
        CmdNoDatLade.Location = New System.Drawing.Point(485, 13)
        CmdNoDatLade.Name = "CmdNoDatLade"
        CmdNoDatLade.Size = New System.Drawing.Size(23, 24)
        CmdNoDatLade.TabIndex = 4
        CmdNoDatLade.UseVisualStyleBackColor = True
        '
        'cmdNoDatShow
        '
        cmdNoDatShow.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        cmdNoDatShow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        cmdNoDatShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        cmdNoDatShow.Image = CType(resources.GetObject("cmdNoDatShow.Image"), System.Drawing.Image)
        cmdNoDatShow.Location = New System.Drawing.Point(542, 13)
        cmdNoDatShow.Name = "cmdNoDatShow"
        cmdNoDatShow.Size = New System.Drawing.Size(23, 24)
        cmdNoDatShow.TabIndex = 3
        cmdNoDatShow.UseVisualStyleBackColor = True
        '
        'cmdClearNoDat
        '
        cmdClearNoDat.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        cmdClearNoDat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        cmdClearNoDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdClearNoDat.Image = CType(resources.GetObject("cmdClearNoDat.Image"), System.Drawing.Image)
        cmdClearNoDat.Location = New System.Drawing.Point(461, 16)
        cmdClearNoDat.Name = "cmdClearNoDat"
        cmdClearNoDat.Size = New System.Drawing.Size(18, 20)
        cmdClearNoDat.TabIndex = 1
        cmdClearNoDat.UseVisualStyleBackColor = True
        '
        'cmdNoDatSpeicher
        '
        cmdNoDatSpeicher.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        cmdNoDatSpeicher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        cmdNoDatSpeicher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        cmdNoDatSpeicher.Image = CType(resources.GetObject("cmdNoDatSpeicher.Image"), System.Drawing.Image)
        cmdNoDatSpeicher.Location = New System.Drawing.Point(513, 13)
        cmdNoDatSpeicher.Name = "cmdNoDatSpeicher"
        cmdNoDatSpeicher.Size = New System.Drawing.Size(23, 24)
        cmdNoDatSpeicher.TabIndex = 2
        cmdNoDatSpeicher.UseVisualStyleBackColor = True
        '
        'cmdInitNoDat
        '
        cmdInitNoDat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        cmdInitNoDat.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        cmdInitNoDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdInitNoDat.Image = CType(resources.GetObject("cmdInitNoDat.Image"), System.Drawing.Image)
        cmdInitNoDat.Location = New System.Drawing.Point(11, 16)
        cmdInitNoDat.Name = "cmdInitNoDat"
        cmdInitNoDat.Size = New System.Drawing.Size(21, 22)
        cmdInitNoDat.TabIndex = 0
        cmdInitNoDat.UseVisualStyleBackColor = True
        '
        'txtNoDatDatei
        '
        txtNoDatDatei.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        txtNoDatDatei.Location = New System.Drawing.Point(38, 16)
        txtNoDatDatei.Name = "txtNoDatDatei"
        txtNoDatDatei.ReadOnly = True
        txtNoDatDatei.Size = New System.Drawing.Size(419, 20)
        txtNoDatDatei.TabIndex = 2
        '
        'grpDataOut
        '
        grpDataOut.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        grpDataOut.Controls.Add(cmdExplFc)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
