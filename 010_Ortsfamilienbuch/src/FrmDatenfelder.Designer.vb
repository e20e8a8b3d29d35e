Partial Class FrmDatenfelder
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.stsPanel = New System.Windows.Forms.StatusStrip()
        Me.tssLabelB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.fbdMedienVerz = New System.Windows.Forms.FolderBrowserDialog()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabDatFeld = New System.Windows.Forms.TabPage()
        Me.grpDatFeld = New System.Windows.Forms.GroupBox()
        Me.chkKiOccu = New System.Windows.Forms.CheckBox()
        Me.cmdExplHofname = New System.Windows.Forms.Button()
        Me.chkPaKommHof = New System.Windows.Forms.CheckBox()
        Me.chkPaHofname = New System.Windows.Forms.CheckBox()
        Me.chkKommHof = New System.Windows.Forms.CheckBox()
        Me.chkHofname = New System.Windows.Forms.CheckBox()
        Me.lblPersFam = New System.Windows.Forms.Label()
        Me.chkKiNnamElt = New System.Windows.Forms.CheckBox()
        Me.chkKiKomm = New System.Windows.Forms.CheckBox()
        Me.chkKiTodesUrsache = New System.Windows.Forms.CheckBox()
        Me.chkAdresseF = New System.Windows.Forms.CheckBox()
        Me.lblDfZusatz1 = New System.Windows.Forms.Label()
        Me.lblDfZusatz0 = New System.Windows.Forms.Label()
        Me.chkKiAdop = New System.Windows.Forms.CheckBox()
        Me.chkPaAdop = New System.Windows.Forms.CheckBox()
        Me.chkAdop = New System.Windows.Forms.CheckBox()
        Me.chkKiSpGrp = New System.Windows.Forms.CheckBox()
        Me.chkKiNnam = New System.Windows.Forms.CheckBox()
        Me.chkKiZd = New System.Windows.Forms.CheckBox()
        Me.lblKind = New System.Windows.Forms.Label()
        Me.chkPaQuelleE = New System.Windows.Forms.CheckBox()
        Me.chkPaKomEEven = New System.Windows.Forms.CheckBox()
        Me.chkPaKommEhe = New System.Windows.Forms.CheckBox()
        Me.chkPaStdEveEhe = New System.Windows.Forms.CheckBox()
        Me.chkPaSpGrpEhe = New System.Windows.Forms.CheckBox()
        Me.cmdDfPartEinAus = New System.Windows.Forms.Button()
        Me.chkStdEveEhe = New System.Windows.Forms.CheckBox()
        Me.chkSpGrpEhe = New System.Windows.Forms.CheckBox()
        Me.chkKommEhe = New System.Windows.Forms.CheckBox()
        Me.chkQuelleE = New System.Windows.Forms.CheckBox()
        Me.chkKomEEven = New System.Windows.Forms.CheckBox()
        Me.lblPerson3 = New System.Windows.Forms.Label()
        Me.lblPerson2 = New System.Windows.Forms.Label()
        Me.lblPerson1 = New System.Windows.Forms.Label()
        Me.chkPaKommLBo = New System.Windows.Forms.CheckBox()
        Me.chkPaKommBer = New System.Windows.Forms.CheckBox()
        Me.chkPaKommFnam = New System.Windows.Forms.CheckBox()
        Me.chkPaKommName = New System.Windows.Forms.CheckBox()
        Me.lblPartner3 = New System.Windows.Forms.Label()
        Me.chkPaStdLds = New System.Windows.Forms.CheckBox()
        Me.chkPaStdAtt = New System.Windows.Forms.CheckBox()
        Me.chkPaStdEvePers = New System.Windows.Forms.CheckBox()
        Me.chkPaSpGrpPers = New System.Windows.Forms.CheckBox()
        Me.chkPaLebensOrt = New System.Windows.Forms.CheckBox()
        Me.chkPaQuelleP = New System.Windows.Forms.CheckBox()
        Me.chkPaReligion = New System.Windows.Forms.CheckBox()
        Me.chkPaTodUrsache = New System.Windows.Forms.CheckBox()
        Me.chkPaKommPers = New System.Windows.Forms.CheckBox()
        Me.lblPartner2 = New System.Windows.Forms.Label()
        Me.lblPartner1 = New System.Windows.Forms.Label()
        Me.chkPaBeruf = New System.Windows.Forms.CheckBox()
        Me.chkPaBuergOrt = New System.Windows.Forms.CheckBox()
        Me.chkPaDivers = New System.Windows.Forms.CheckBox()
        Me.chkPaFamName = New System.Windows.Forms.CheckBox()
        Me.chkPaKarteiNr = New System.Windows.Forms.CheckBox()
        Me.chkPaAusbild = New System.Windows.Forms.CheckBox()
        Me.chkPaAdresse = New System.Windows.Forms.CheckBox()
        Me.cmdDatFeldEinAus = New System.Windows.Forms.Button()
        Me.lblEinAus = New System.Windows.Forms.Label()
        Me.chkPaKomPEven = New System.Windows.Forms.CheckBox()
        Me.chkTodesUrsache = New System.Windows.Forms.CheckBox()
        Me.chkReligion = New System.Windows.Forms.CheckBox()
        Me.chkFamName = New System.Windows.Forms.CheckBox()
        Me.chkLebensOrt = New System.Windows.Forms.CheckBox()
        Me.chkKarteiNr = New System.Windows.Forms.CheckBox()
        Me.chkDbId = New System.Windows.Forms.CheckBox()
        Me.chkBuergOrt = New System.Windows.Forms.CheckBox()
        Me.chkBeruf = New System.Windows.Forms.CheckBox()
        Me.chkAusbild = New System.Windows.Forms.CheckBox()
        Me.chkAdresse = New System.Windows.Forms.CheckBox()
        Me.chkKommBer = New System.Windows.Forms.CheckBox()
        Me.chkKommFnam = New System.Windows.Forms.CheckBox()
        Me.chkKommName = New System.Windows.Forms.CheckBox()
        Me.chkStdLds = New System.Windows.Forms.CheckBox()
        Me.chkStdEvePers = New System.Windows.Forms.CheckBox()
        Me.chkStdAtt = New System.Windows.Forms.CheckBox()
        Me.chkSpGrpPers = New System.Windows.Forms.CheckBox()
        Me.chkKommPers = New System.Windows.Forms.CheckBox()
        Me.chkDivers = New System.Windows.Forms.CheckBox()
        Me.chkKomPEven = New System.Windows.Forms.CheckBox()
        Me.chkQuelleP = New System.Windows.Forms.CheckBox()
        Me.chkKommLBo = New System.Windows.Forms.CheckBox()
        Me.chkKiZn = New System.Windows.Forms.CheckBox()
        Me.tabOptContent = New System.Windows.Forms.TabPage()
        Me.tabContent = New System.Windows.Forms.TabControl()
        Me.TabContent1 = New System.Windows.Forms.TabPage()
        Me.chkList2Fam = New System.Windows.Forms.CheckBox()
        Me.grpOptCont = New System.Windows.Forms.GroupBox()
        Me.chkCalcAgeDM = New System.Windows.Forms.CheckBox()
        Me.chkNoChild = New System.Windows.Forms.CheckBox()
        Me.chkAusKindAll = New System.Windows.Forms.CheckBox()
        Me.pnlStamm = New System.Windows.Forms.Panel()
        Me.lblStamm = New System.Windows.Forms.Label()
        Me.rdbStammMut = New System.Windows.Forms.RadioButton()
        Me.rdbStammVat = New System.Windows.Forms.RadioButton()
        Me.chkStammPartChil = New System.Windows.Forms.CheckBox()
        Me.chkOldDate = New System.Windows.Forms.CheckBox()
        Me.chkAllKomp4F = New System.Windows.Forms.CheckBox()
        Me.chkElternPartn4 = New System.Windows.Forms.CheckBox()
        Me.chkPartPart = New System.Windows.Forms.CheckBox()
        Me.cmdSoOptEinAus = New System.Windows.Forms.Button()
        Me.chkPartPartKind = New System.Windows.Forms.CheckBox()
        Me.chkPartChilPlac = New System.Windows.Forms.CheckBox()
        Me.chkTaufeErs = New System.Windows.Forms.CheckBox()
        Me.chkKindKomp = New System.Windows.Forms.CheckBox()
        Me.chkTaufe = New System.Windows.Forms.CheckBox()
        Me.chkEltern = New System.Windows.Forms.CheckBox()
        Me.chkPartnership = New System.Windows.Forms.CheckBox()
        Me.chkGeschw = New System.Windows.Forms.CheckBox()
        Me.chkKind = New System.Windows.Forms.CheckBox()
        Me.chkUnverh = New System.Windows.Forms.CheckBox()
        Me.chkPartnerNr = New System.Windows.Forms.CheckBox()
        Me.chkPartChil = New System.Windows.Forms.CheckBox()
        Me.chk1List = New System.Windows.Forms.CheckBox()
        Me.chk1Link = New System.Windows.Forms.CheckBox()
        Me.chk1Elt = New System.Windows.Forms.CheckBox()
        Me.chkEinPers = New System.Windows.Forms.CheckBox()
        Me.chkEltPartKind = New System.Windows.Forms.CheckBox()
        Me.chkElternElim = New System.Windows.Forms.CheckBox()
        Me.chkWeitPart = New System.Windows.Forms.CheckBox()
        Me.chkPartChil7 = New System.Windows.Forms.CheckBox()
        Me.chkElternPartn = New System.Windows.Forms.CheckBox()
        Me.chkNoUnknParent = New System.Windows.Forms.CheckBox()
        Me.chkAllKomp4 = New System.Windows.Forms.CheckBox()
        Me.grpOptContRela = New System.Windows.Forms.GroupBox()
        Me.pnlOptContRela = New System.Windows.Forms.Panel()
        Me.chkRelaElim = New System.Windows.Forms.CheckBox()
        Me.chkTrauzZusatz = New System.Windows.Forms.CheckBox()
        Me.chkRelaEvent = New System.Windows.Forms.CheckBox()
        Me.chkPateZusatz = New System.Windows.Forms.CheckBox()
        Me.chkWeiBez = New System.Windows.Forms.CheckBox()
        Me.chkTrauz = New System.Windows.Forms.CheckBox()
        Me.chkRelaDate = New System.Windows.Forms.CheckBox()
        Me.chkPate = New System.Windows.Forms.CheckBox()
        Me.chkRelaOrt = New System.Windows.Forms.CheckBox()
        Me.chkBezKind = New System.Windows.Forms.CheckBox()
        Me.chkKiElBez = New System.Windows.Forms.CheckBox()
        Me.TabContent2 = New System.Windows.Forms.TabPage()
        Me.grpSuppPerson = New System.Windows.Forms.GroupBox()
        Me.lblEliExpl4 = New System.Windows.Forms.Label()
        Me.lblEliExpl3 = New System.Windows.Forms.Label()
        Me.lblEliExpl2 = New System.Windows.Forms.Label()
        Me.cmdEli1 = New System.Windows.Forms.Button()
        Me.pnlEli1 = New System.Windows.Forms.Panel()
        Me.txtEliT12 = New System.Windows.Forms.TextBox()
        Me.txtEliT11 = New System.Windows.Forms.TextBox()
        Me.lblEliT1 = New System.Windows.Forms.Label()
        Me.lblEliT2 = New System.Windows.Forms.Label()
        Me.grpSuppType = New System.Windows.Forms.GroupBox()
        Me.lblSuppType1 = New System.Windows.Forms.Label()
        Me.lblSuppType = New System.Windows.Forms.Label()
        Me.txtSuppType = New System.Windows.Forms.TextBox()
        Me.grpResn = New System.Windows.Forms.GroupBox()
        Me.chkDelResnNote = New System.Windows.Forms.CheckBox()
        Me.chkResnNote = New System.Windows.Forms.CheckBox()
        Me.chkResnLock = New System.Windows.Forms.CheckBox()
        Me.chkResnPriv = New System.Windows.Forms.CheckBox()
        Me.chkResnConf = New System.Windows.Forms.CheckBox()
        Me.grpDateY = New System.Windows.Forms.GroupBox()
        Me.chkDateReli = New System.Windows.Forms.CheckBox()
        Me.chkDateResi = New System.Windows.Forms.CheckBox()
        Me.chkDateOccu = New System.Windows.Forms.CheckBox()
        Me.chkDateEduc = New System.Windows.Forms.CheckBox()
        Me.tabOptLayout = New System.Windows.Forms.TabPage()
        Me.tabLayout = New System.Windows.Forms.TabControl()
        Me.tabLayout1 = New System.Windows.Forms.TabPage()
        Me.grpFontDfNo = New System.Windows.Forms.GroupBox()
        Me.chkRedFuss = New System.Windows.Forms.CheckBox()
        Me.nudFontDfNo = New System.Windows.Forms.NumericUpDown()
        Me.lblFontDf = New System.Windows.Forms.Label()
        Me.pnlFontDfNo = New System.Windows.Forms.Panel()
        Me.chkFontSo = New System.Windows.Forms.CheckBox()
        Me.chkFontNo = New System.Windows.Forms.CheckBox()
        Me.chkFontDf = New System.Windows.Forms.CheckBox()
        Me.grpOptLayout1 = New System.Windows.Forms.GroupBox()
        Me.chkFileSize = New System.Windows.Forms.CheckBox()
        Me.pnlLzHei = New System.Windows.Forms.Panel()
        Me.nudLzHei = New System.Windows.Forms.NumericUpDown()
        Me.lblLzHei1 = New System.Windows.Forms.Label()
        Me.lblLzHei2 = New System.Windows.Forms.Label()
        Me.chkLz3Cmt = New System.Windows.Forms.CheckBox()
        Me.txtRepAmp = New System.Windows.Forms.TextBox()
        Me.lblRepAmp1 = New System.Windows.Forms.Label()
        Me.lblRepAmp = New System.Windows.Forms.Label()
        Me.chkRepAmpRom = New System.Windows.Forms.CheckBox()
        Me.chkRepAmpArab = New System.Windows.Forms.CheckBox()
        Me.chkAddNrKind = New System.Windows.Forms.CheckBox()
        Me.chkSupNr1Partner = New System.Windows.Forms.CheckBox()
        Me.chkTypMarrFront = New System.Windows.Forms.CheckBox()
        Me.chkAddGap = New System.Windows.Forms.CheckBox()
        Me.chkDelPartUnkn = New System.Windows.Forms.CheckBox()
        Me.chkPrtCol = New System.Windows.Forms.CheckBox()
        Me.chkNamLz = New System.Windows.Forms.CheckBox()
        Me.chkSupTitLink = New System.Windows.Forms.CheckBox()
        Me.chkNaviNmbr = New System.Windows.Forms.CheckBox()
        Me.chkTrennLinie = New System.Windows.Forms.CheckBox()
        Me.chkGesamtDat = New System.Windows.Forms.CheckBox()
        Me.chkDelAmp = New System.Windows.Forms.CheckBox()
        Me.chkZuDatEinord = New System.Windows.Forms.CheckBox()
        Me.chk1LineBD = New System.Windows.Forms.CheckBox()
        Me.chkComfTitLink = New System.Windows.Forms.CheckBox()
        Me.grpLayoutNote = New System.Windows.Forms.GroupBox()
        Me.chkQtxtRestZei = New System.Windows.Forms.CheckBox()
        Me.chkMultSouTxt = New System.Windows.Forms.CheckBox()
        Me.chkNtxtRestZei = New System.Windows.Forms.CheckBox()
        Me.lblMultSou = New System.Windows.Forms.Label()
        Me.chkMultSouDes = New System.Windows.Forms.CheckBox()
        Me.txtCrErs = New System.Windows.Forms.TextBox()
        Me.chkSourIta = New System.Windows.Forms.CheckBox()
        Me.chkZeilenschaltung = New System.Windows.Forms.CheckBox()
        Me.chkNam3 = New System.Windows.Forms.CheckBox()
        Me.chkQdesRestZei = New System.Windows.Forms.CheckBox()
        Me.lblRestZei = New System.Windows.Forms.Label()
        Me.chkNoteIta = New System.Windows.Forms.CheckBox()
        Me.lblAusIta = New System.Windows.Forms.Label()
        Me.tabLayout2 = New System.Windows.Forms.TabPage()
        Me.grpAgeTrim = New System.Windows.Forms.GroupBox()
        Me.lblAgeTrim = New System.Windows.Forms.Label()
        Me.chkAgeYonly = New System.Windows.Forms.CheckBox()
        Me.chkAgeTrim = New System.Windows.Forms.CheckBox()
        Me.grpSonstOptExid = New System.Windows.Forms.GroupBox()
        Me.chkExidLink = New System.Windows.Forms.CheckBox()
        Me.rdbExidLink = New System.Windows.Forms.RadioButton()
        Me.rdbExidText = New System.Windows.Forms.RadioButton()
        Me.grpSonstOptDB = New System.Windows.Forms.GroupBox()
        Me.chkDelFamId = New System.Windows.Forms.CheckBox()
        Me.chkDelI = New System.Windows.Forms.CheckBox()
        Me.grpOccuIn = New System.Windows.Forms.GroupBox()
        Me.txt1TagsIn = New System.Windows.Forms.TextBox()
        Me.chkOccuIn = New System.Windows.Forms.CheckBox()
        Me.chk1TagsIn = New System.Windows.Forms.CheckBox()
        Me.grpSonstOptAltName = New System.Windows.Forms.GroupBox()
        Me.pnlAltName = New System.Windows.Forms.Panel()
        Me.lblAltName = New System.Windows.Forms.Label()
        Me.cmbAltName = New System.Windows.Forms.ComboBox()
        Me.chkAltName = New System.Windows.Forms.CheckBox()
        Me.grpSonstOptRuf = New System.Windows.Forms.GroupBox()
        Me.cmbRufNam = New System.Windows.Forms.ComboBox()
        Me.chkRufSep = New System.Windows.Forms.CheckBox()
        Me.chkRufNam = New System.Windows.Forms.CheckBox()
        Me.tabLayout3 = New System.Windows.Forms.TabPage()
        Me.grpCont2 = New System.Windows.Forms.GroupBox()
        Me.chkCont2 = New System.Windows.Forms.CheckBox()
        Me.txtCont2 = New System.Windows.Forms.TextBox()
        Me.lblCont2 = New System.Windows.Forms.Label()
        Me.grpNewLine = New System.Windows.Forms.GroupBox()
        Me.chkNewLineMuE = New System.Windows.Forms.CheckBox()
        Me.chkNewLineMuD = New System.Windows.Forms.CheckBox()
        Me.chkNewLineP = New System.Windows.Forms.CheckBox()
        Me.chkNewLineMed = New System.Windows.Forms.CheckBox()
        Me.chkNewLineCDB = New System.Windows.Forms.CheckBox()
        Me.chkNewLineB = New System.Windows.Forms.CheckBox()
        Me.chkNewLineDf = New System.Windows.Forms.CheckBox()
        Me.chkNewLineE = New System.Windows.Forms.CheckBox()
        Me.chkNewLineK = New System.Windows.Forms.CheckBox()
        Me.chkNewLineN = New System.Windows.Forms.CheckBox()
        Me.chkNewLineO = New System.Windows.Forms.CheckBox()
        Me.grpMarkZ = New System.Windows.Forms.GroupBox()
        Me.pnlMarkZ = New System.Windows.Forms.Panel()
        Me.txtMarkDf = New System.Windows.Forms.TextBox()
        Me.txtMarkEvent = New System.Windows.Forms.TextBox()
        Me.lblMarkDf = New System.Windows.Forms.Label()
        Me.lblMarkEvent = New System.Windows.Forms.Label()
        Me.chkMarkZei = New System.Windows.Forms.CheckBox()
        Me.grpTrennZ = New System.Windows.Forms.GroupBox()
        Me.pnlTrenSt1 = New System.Windows.Forms.Panel()
        Me.txtTrenSt1 = New System.Windows.Forms.TextBox()
        Me.lblTrenSt1 = New System.Windows.Forms.Label()
        Me.pnlTrenStGp = New System.Windows.Forms.Panel()
        Me.lblTrenStGp = New System.Windows.Forms.Label()
        Me.txtTrenStGp = New System.Windows.Forms.TextBox()
        Me.chkTrenStdSup = New System.Windows.Forms.CheckBox()
        Me.pnlTrenMulSour = New System.Windows.Forms.Panel()
        Me.txtTrenMulSour = New System.Windows.Forms.TextBox()
        Me.lblTrenMulSour = New System.Windows.Forms.Label()
        Me.pnlTrenMul = New System.Windows.Forms.Panel()
        Me.txtTrenMul = New System.Windows.Forms.TextBox()
        Me.lblTrenMul = New System.Windows.Forms.Label()
        Me.tabLayout4 = New System.Windows.Forms.TabPage()
        Me.grpImpress = New System.Windows.Forms.GroupBox()
        Me.cmdImpressDel = New System.Windows.Forms.Button()
        Me.txtImpress = New System.Windows.Forms.TextBox()
        Me.grpWasZeiDatei = New System.Windows.Forms.GroupBox()
        Me.pnlWasZei = New System.Windows.Forms.Panel()
        Me.cmdWasZeiDel = New System.Windows.Forms.Button()
        Me.txtWasZeiDatei = New System.Windows.Forms.TextBox()
        Me.cmdWasZeiLade = New System.Windows.Forms.Button()
        Me.grpChilSequ = New System.Windows.Forms.GroupBox()
        Me.nudFontChi = New System.Windows.Forms.NumericUpDown()
        Me.lblFontChi = New System.Windows.Forms.Label()
        Me.pnlChilSequ = New System.Windows.Forms.Panel()
        Me.chkRedChilNr = New System.Windows.Forms.CheckBox()
        Me.chkDelChilInd = New System.Windows.Forms.CheckBox()
        Me.lblChilSequ = New System.Windows.Forms.Label()
        Me.txtChilSequCh = New System.Windows.Forms.TextBox()
        Me.cmbChilSequNr = New System.Windows.Forms.ComboBox()
        Me.lblChilSequNr = New System.Windows.Forms.Label()
        Me.lblChilSequCh = New System.Windows.Forms.Label()
        Me.grpStartZiff = New System.Windows.Forms.GroupBox()
        Me.chkLfdNr = New System.Windows.Forms.CheckBox()
        Me.cmbLfdNr = New System.Windows.Forms.ComboBox()
        Me.lblLfdNr = New System.Windows.Forms.Label()
        Me.lblStartZiffPre = New System.Windows.Forms.Label()
        Me.lblStartZiffNr = New System.Windows.Forms.Label()
        Me.nudStartZiff = New System.Windows.Forms.NumericUpDown()
        Me.txtStartZiffPre = New System.Windows.Forms.TextBox()
        Me.tabPlaces = New System.Windows.Forms.TabPage()
        Me.chkPlaces = New System.Windows.Forms.CheckBox()
        Me.pnlPlaces = New System.Windows.Forms.Panel()
        Me.tabPlaces0 = New System.Windows.Forms.TabControl()
        Me.tabPlaces1 = New System.Windows.Forms.TabPage()
        Me.grpPlacesStd = New System.Windows.Forms.GroupBox()
        Me.pibPlacesGoMap = New System.Windows.Forms.PictureBox()
        Me.pibPlacesWiMap = New System.Windows.Forms.PictureBox()
        Me.chkPlacesGoMap = New System.Windows.Forms.CheckBox()
        Me.chkPlacesWiMap = New System.Windows.Forms.CheckBox()
        Me.chkPlacesOsm = New System.Windows.Forms.CheckBox()
        Me.pibPlacesOsm = New System.Windows.Forms.PictureBox()
        Me.grpPlacesGov = New System.Windows.Forms.GroupBox()
        Me.pibPlacesGov = New System.Windows.Forms.PictureBox()
        Me.chkPlacesGov = New System.Windows.Forms.CheckBox()
        Me.tabPlaces2 = New System.Windows.Forms.TabPage()
        Me.lblPlacesLaLo = New System.Windows.Forms.Label()
        Me.grpPlacesUmap = New System.Windows.Forms.GroupBox()
        Me.cmbPlacesUmapSer = New System.Windows.Forms.ComboBox()
        Me.lblPlacesUmapSer = New System.Windows.Forms.Label()
        Me.lblPlacesUmapZoom = New System.Windows.Forms.Label()
        Me.nudPlacesUmap = New System.Windows.Forms.NumericUpDown()
        Me.pibPlacesUmap = New System.Windows.Forms.PictureBox()
        Me.chkPlacesUmap = New System.Windows.Forms.CheckBox()
        Me.lblPlacesUmap = New System.Windows.Forms.Label()
        Me.txtPlacesUmap = New System.Windows.Forms.TextBox()
        Me.grpPlacesSpec = New System.Windows.Forms.GroupBox()
        Me.pibPlacesHistSpec = New System.Windows.Forms.PictureBox()
        Me.chkPlacesHistSpec = New System.Windows.Forms.CheckBox()
        Me.chkPlacesHist = New System.Windows.Forms.CheckBox()
        Me.pibPlacesHist = New System.Windows.Forms.PictureBox()
        Me.grpOptLaLo = New System.Windows.Forms.GroupBox()
        Me.lblOptLaLo = New System.Windows.Forms.Label()
        Me.nudOptLaLo = New System.Windows.Forms.NumericUpDown()
        Me.grpOptHistSpec = New System.Windows.Forms.GroupBox()
        Me.lblLoRsp = New System.Windows.Forms.Label()
        Me.lblLoLsp = New System.Windows.Forms.Label()
        Me.lblLaUsp = New System.Windows.Forms.Label()
        Me.lblLaOsp = New System.Windows.Forms.Label()
        Me.cmbOptHistSpec = New System.Windows.Forms.ComboBox()
        Me.cmdOptHistSpec = New System.Windows.Forms.Button()
        Me.txtHistSpLoU = New System.Windows.Forms.TextBox()
        Me.lblOptHistSpecReg = New System.Windows.Forms.Label()
        Me.txtHistSpLaU = New System.Windows.Forms.TextBox()
        Me.txtHistSpLoO = New System.Windows.Forms.TextBox()
        Me.txtHistSpLaO = New System.Windows.Forms.TextBox()
        Me.lblOptHistSpec = New System.Windows.Forms.Label()
        Me.lblLongSp = New System.Windows.Forms.Label()
        Me.lblLatiSp = New System.Windows.Forms.Label()
        Me.grpOptHist = New System.Windows.Forms.GroupBox()
        Me.lblLoR = New System.Windows.Forms.Label()
        Me.lblLoL = New System.Windows.Forms.Label()
        Me.cmdOptHist = New System.Windows.Forms.Button()
        Me.cmbOptHist = New System.Windows.Forms.ComboBox()
        Me.lblLaU = New System.Windows.Forms.Label()
        Me.lblLaO = New System.Windows.Forms.Label()
        Me.txtHistLoU = New System.Windows.Forms.TextBox()
        Me.lblOptHistReg = New System.Windows.Forms.Label()
        Me.txtHistLaU = New System.Windows.Forms.TextBox()
        Me.txtHistLoO = New System.Windows.Forms.TextBox()
        Me.txtHistLaO = New System.Windows.Forms.TextBox()
        Me.lblOptHist = New System.Windows.Forms.Label()
        Me.lblLati = New System.Windows.Forms.Label()
        Me.lblLong = New System.Windows.Forms.Label()
        Me.lblPlaces = New System.Windows.Forms.Label()
        Me.tabMedia = New System.Windows.Forms.TabPage()
        Me.pnlMedien = New System.Windows.Forms.Panel()
        Me.pnlMedienVerz = New System.Windows.Forms.Panel()
        Me.txtMedienVerz = New System.Windows.Forms.TextBox()
        Me.lblMedienVerz = New System.Windows.Forms.Label()
        Me.cmdMedienVerz = New System.Windows.Forms.Button()
        Me.cmdLoeMedVerz = New System.Windows.Forms.Button()
        Me.chkFotRestZei = New System.Windows.Forms.CheckBox()
        Me.chkFotTitSup = New System.Windows.Forms.CheckBox()
        Me.grpMedienFotoNam = New System.Windows.Forms.GroupBox()
        Me.chkFotSouTit = New System.Windows.Forms.CheckBox()
        Me.chkFotoNaming = New System.Windows.Forms.CheckBox()
        Me.grpMedienSel = New System.Windows.Forms.GroupBox()
        Me.lblMed = New System.Windows.Forms.Label()
        Me.chkMedLoc = New System.Windows.Forms.CheckBox()
        Me.lblKind4 = New System.Windows.Forms.Label()
        Me.lblPartner4 = New System.Windows.Forms.Label()
        Me.lblPerson4 = New System.Windows.Forms.Label()
        Me.chkPeFoto = New System.Windows.Forms.CheckBox()
        Me.chkPeMediaAndere = New System.Windows.Forms.CheckBox()
        Me.chkChMediaAndere = New System.Windows.Forms.CheckBox()
        Me.chkPaMediaAndere = New System.Windows.Forms.CheckBox()
        Me.chkPaFoto = New System.Windows.Forms.CheckBox()
        Me.chkChFoto = New System.Windows.Forms.CheckBox()
        Me.chkMedSour = New System.Windows.Forms.CheckBox()
        Me.grpMedienFotoDef = New System.Windows.Forms.GroupBox()
        Me.rdbFotoWidth = New System.Windows.Forms.RadioButton()
        Me.rdbFotoHeight = New System.Windows.Forms.RadioButton()
        Me.nudFotoPixel = New System.Windows.Forms.NumericUpDown()
        Me.nudFotoAnzahl = New System.Windows.Forms.NumericUpDown()
        Me.lblFotoPixel = New System.Windows.Forms.Label()
        Me.lblSpalten = New System.Windows.Forms.Label()
        Me.grpMedienFoto = New System.Windows.Forms.GroupBox()
        Me.lblFotoIF = New System.Windows.Forms.Label()
        Me.pnlFotoIF = New System.Windows.Forms.Panel()
        Me.chkFotoPrim = New System.Windows.Forms.CheckBox()
        Me.chkFotoErst = New System.Windows.Forms.CheckBox()
        Me.rdbFotoAndLink = New System.Windows.Forms.RadioButton()
        Me.rdbFotoLink = New System.Windows.Forms.RadioButton()
        Me.rdbFoto = New System.Windows.Forms.RadioButton()
        Me.grpMedienAus = New System.Windows.Forms.GroupBox()
        Me.pnlMedPic = New System.Windows.Forms.Panel()
        Me.rdbMedPicEnd = New System.Windows.Forms.RadioButton()
        Me.rdbMedPicIF = New System.Windows.Forms.RadioButton()
        Me.lblMedPic = New System.Windows.Forms.Label()
        Me.pnlMedLnk = New System.Windows.Forms.Panel()
        Me.chkTitlLnk = New System.Windows.Forms.CheckBox()
        Me.chkMedLnkEve = New System.Windows.Forms.CheckBox()
        Me.rdbMedLnkEnd = New System.Windows.Forms.RadioButton()
        Me.rdbMedLnkIF = New System.Windows.Forms.RadioButton()
        Me.lblMedLnk = New System.Windows.Forms.Label()
        Me.grpMedienKopie = New System.Windows.Forms.GroupBox()
        Me.rdbMedKopieSub = New System.Windows.Forms.RadioButton()
        Me.rdbMedKopieAus = New System.Windows.Forms.RadioButton()
        Me.chkInetFiles = New System.Windows.Forms.CheckBox()
        Me.tabSort = New System.Windows.Forms.TabPage()
        Me.grpSortDatGp = New System.Windows.Forms.GroupBox()
        Me.lblSrtExp3 = New System.Windows.Forms.Label()
        Me.lblSrtExp2 = New System.Windows.Forms.Label()
        Me.grpSpecSort = New System.Windows.Forms.GroupBox()
        Me.chkSourFam = New System.Windows.Forms.CheckBox()
        Me.chkOvD = New System.Windows.Forms.CheckBox()
        Me.chkPvK = New System.Windows.Forms.CheckBox()
        Me.chkSourName = New System.Windows.Forms.CheckBox()
        Me.chkReliTauf = New System.Windows.Forms.CheckBox()
        Me.lblDatGrpExp = New System.Windows.Forms.Label()
        Me.lblSrtExp1 = New System.Windows.Forms.Label()
        Me.lblDatGrp = New System.Windows.Forms.Label()
        Me.cmbDatGrp = New System.Windows.Forms.ComboBox()
        Me.grpDatGrp = New System.Windows.Forms.GroupBox()
        Me.cmdSrtNew = New System.Windows.Forms.Button()
        Me.lstDatGrp = New System.Windows.Forms.ListBox()
        Me.cmdSrtFst = New System.Windows.Forms.Button()
        Me.cmdSrtLst = New System.Windows.Forms.Button()
        Me.cmdSrtDwn = New System.Windows.Forms.Button()
        Me.cmdSrtUp = New System.Windows.Forms.Button()
        Me.tabSrtAus = New System.Windows.Forms.TabPage()
        Me.grpSortAus = New System.Windows.Forms.GroupBox()
        Me.grpSrtVorNach = New System.Windows.Forms.GroupBox()
        Me.chkSrtNnCode46 = New System.Windows.Forms.CheckBox()
        Me.grpDatSrt = New System.Windows.Forms.GroupBox()
        Me.rdbDatSrt2 = New System.Windows.Forms.RadioButton()
        Me.rdbDatSrt1 = New System.Windows.Forms.RadioButton()
        Me.lblSrtSoDatExp3 = New System.Windows.Forms.Label()
        Me.grpLayoutSort = New System.Windows.Forms.GroupBox()
        Me.chkSrtUmlDuden = New System.Windows.Forms.CheckBox()
        Me.pnlSort = New System.Windows.Forms.Panel()
        Me.cmbSort = New System.Windows.Forms.ComboBox()
        Me.lblSort = New System.Windows.Forms.Label()
        Me.chkSrtLedMut = New System.Windows.Forms.CheckBox()
        Me.pnlSortPK = New System.Windows.Forms.Panel()
        Me.lblSortPK = New System.Windows.Forms.Label()
        Me.chkSortK = New System.Windows.Forms.CheckBox()
        Me.chkSortP = New System.Windows.Forms.CheckBox()
        Me.grpSoDat = New System.Windows.Forms.GroupBox()
        Me.chkSoDatAus = New System.Windows.Forms.CheckBox()
        Me.cmbSoDat = New System.Windows.Forms.ComboBox()
        Me.cmdLoeSoDat = New System.Windows.Forms.Button()
        Me.lblSoDat3 = New System.Windows.Forms.Label()
        Me.lblSoDat2 = New System.Windows.Forms.Label()
        Me.lblSoDat1 = New System.Windows.Forms.Label()
        Me.txtSoDat2 = New System.Windows.Forms.TextBox()
        Me.txtSoDat1 = New System.Windows.Forms.TextBox()
        Me.txtSoDat3 = New System.Windows.Forms.TextBox()
        Me.lblSrtSoDatExp2 = New System.Windows.Forms.Label()
        Me.chkSoDat = New System.Windows.Forms.CheckBox()
        Me.lblSoDat = New System.Windows.Forms.Label()
        Me.lblSoDat0 = New System.Windows.Forms.Label()
        Me.grpSrtIdx = New System.Windows.Forms.GroupBox()
        Me.cmdSrtNeu = New System.Windows.Forms.Button()
        Me.lblSrtPri4 = New System.Windows.Forms.Label()
        Me.lblSrtPri3 = New System.Windows.Forms.Label()
        Me.lblSrtPri2 = New System.Windows.Forms.Label()
        Me.lblSrtPri1 = New System.Windows.Forms.Label()
        Me.cmbSrt4 = New System.Windows.Forms.ComboBox()
        Me.cmbSrt3 = New System.Windows.Forms.ComboBox()
        Me.cmbSrt2 = New System.Windows.Forms.ComboBox()
        Me.cmbSrt1 = New System.Windows.Forms.ComboBox()
        Me.lblSrtIdx2 = New System.Windows.Forms.Label()
        Me.lblSrtIdx1 = New System.Windows.Forms.Label()
        Me.lblSrtSoDatExp1 = New System.Windows.Forms.Label()
        Me.lblSrtSoDatExp4 = New System.Windows.Forms.Label()
        Me.grpBericht = New System.Windows.Forms.GroupBox()
        Me.nudAnzGenerat = New System.Windows.Forms.NumericUpDown()
        Me.lblAnzGenerat = New System.Windows.Forms.Label()
        Me.cmbNrSchema = New System.Windows.Forms.ComboBox()
        Me.lblNrSchema = New System.Windows.Forms.Label()
        Me.cmdNeu = New System.Windows.Forms.Button()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fbdBaseFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip4 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSonstOptRuf = New System.Windows.Forms.Label()
        Me.chkKiReli = New System.Windows.Forms.CheckBox()
        Me.stsPanel.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabDatFeld.SuspendLayout()
        Me.grpDatFeld.SuspendLayout()
        Me.tabOptContent.SuspendLayout()
        Me.tabContent.SuspendLayout()
        Me.TabContent1.SuspendLayout()
        Me.grpOptCont.SuspendLayout()
        Me.pnlStamm.SuspendLayout()
        Me.grpOptContRela.SuspendLayout()
        Me.pnlOptContRela.SuspendLayout()
        Me.TabContent2.SuspendLayout()
        Me.grpSuppPerson.SuspendLayout()
        Me.pnlEli1.SuspendLayout()
        Me.grpSuppType.SuspendLayout()
        Me.grpResn.SuspendLayout()
        Me.grpDateY.SuspendLayout()
        Me.tabOptLayout.SuspendLayout()
        Me.tabLayout.SuspendLayout()
        Me.tabLayout1.SuspendLayout()
        Me.grpFontDfNo.SuspendLayout()
        CType(Me.nudFontDfNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFontDfNo.SuspendLayout()
        Me.grpOptLayout1.SuspendLayout()
        Me.pnlLzHei.SuspendLayout()
        CType(Me.nudLzHei, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLayoutNote.SuspendLayout()
        Me.tabLayout2.SuspendLayout()
        Me.grpAgeTrim.SuspendLayout()
        Me.grpSonstOptExid.SuspendLayout()
        Me.grpSonstOptDB.SuspendLayout()
        Me.grpOccuIn.SuspendLayout()
        Me.grpSonstOptAltName.SuspendLayout()
        Me.pnlAltName.SuspendLayout()
        Me.grpSonstOptRuf.SuspendLayout()
        Me.tabLayout3.SuspendLayout()
        Me.grpCont2.SuspendLayout()
        Me.grpNewLine.SuspendLayout()
        Me.grpMarkZ.SuspendLayout()
        Me.pnlMarkZ.SuspendLayout()
        Me.grpTrennZ.SuspendLayout()
        Me.pnlTrenSt1.SuspendLayout()
        Me.pnlTrenStGp.SuspendLayout()
        Me.pnlTrenMulSour.SuspendLayout()
        Me.pnlTrenMul.SuspendLayout()
        Me.tabLayout4.SuspendLayout()
        Me.grpImpress.SuspendLayout()
        Me.grpWasZeiDatei.SuspendLayout()
        Me.pnlWasZei.SuspendLayout()
        Me.grpChilSequ.SuspendLayout()
        CType(Me.nudFontChi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlChilSequ.SuspendLayout()
        Me.grpStartZiff.SuspendLayout()
        CType(Me.nudStartZiff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPlaces.SuspendLayout()
        Me.pnlPlaces.SuspendLayout()
        Me.tabPlaces0.SuspendLayout()
        Me.tabPlaces1.SuspendLayout()
        Me.grpPlacesStd.SuspendLayout()
        CType(Me.pibPlacesGoMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibPlacesWiMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibPlacesOsm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPlacesGov.SuspendLayout()
        CType(Me.pibPlacesGov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPlaces2.SuspendLayout()
        Me.grpPlacesUmap.SuspendLayout()
        CType(Me.nudPlacesUmap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibPlacesUmap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPlacesSpec.SuspendLayout()
        CType(Me.pibPlacesHistSpec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibPlacesHist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptLaLo.SuspendLayout()
        CType(Me.nudOptLaLo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptHistSpec.SuspendLayout()
        Me.grpOptHist.SuspendLayout()
        Me.tabMedia.SuspendLayout()
        Me.pnlMedien.SuspendLayout()
        Me.pnlMedienVerz.SuspendLayout()
        Me.grpMedienFotoNam.SuspendLayout()
        Me.grpMedienSel.SuspendLayout()
        Me.grpMedienFotoDef.SuspendLayout()
        CType(Me.nudFotoPixel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFotoAnzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMedienFoto.SuspendLayout()
        Me.pnlFotoIF.SuspendLayout()
        Me.grpMedienAus.SuspendLayout()
        Me.pnlMedPic.SuspendLayout()
        Me.pnlMedLnk.SuspendLayout()
        Me.grpMedienKopie.SuspendLayout()
        Me.tabSort.SuspendLayout()
        Me.grpSortDatGp.SuspendLayout()
        Me.grpSpecSort.SuspendLayout()
        Me.grpDatGrp.SuspendLayout()
        Me.tabSrtAus.SuspendLayout()
        Me.grpSortAus.SuspendLayout()
        Me.grpSrtVorNach.SuspendLayout()
        Me.grpDatSrt.SuspendLayout()
        Me.grpLayoutSort.SuspendLayout()
        Me.pnlSort.SuspendLayout()
        Me.pnlSortPK.SuspendLayout()
        Me.grpSoDat.SuspendLayout()
        Me.grpSrtIdx.SuspendLayout()
        Me.grpBericht.SuspendLayout()
        CType(Me.nudAnzGenerat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 8000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'stsPanel
        '
        Me.stsPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabelB, Me.tssLabel})
        Me.stsPanel.Location = New System.Drawing.Point(0, 479)
        Me.stsPanel.Name = "stsPanel"
        Me.stsPanel.Size = New System.Drawing.Size(560, 22)
        Me.stsPanel.TabIndex = 6
        Me.stsPanel.Text = "StatusStrip1"
        '
        'tssLabelB
        '
        Me.tssLabelB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tssLabelB.Name = "tssLabelB"
        Me.tssLabelB.Size = New System.Drawing.Size(62, 17)
        Me.tssLabelB.Text = "Message1"
        Me.tssLabelB.Visible = False
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(49, 17)
        Me.tssLabel.Text = "aaaaaaa"
        '
        'tabMain
        '
        Me.tabMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tabMain.Controls.Add(Me.tabDatFeld)
        Me.tabMain.Controls.Add(Me.tabOptContent)
        Me.tabMain.Controls.Add(Me.tabOptLayout)
        Me.tabMain.Controls.Add(Me.tabPlaces)
        Me.tabMain.Controls.Add(Me.tabMedia)
        Me.tabMain.Controls.Add(Me.tabSort)
        Me.tabMain.Controls.Add(Me.tabSrtAus)
        Me.tabMain.Location = New System.Drawing.Point(8, 64)
        Me.tabMain.Multiline = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(544, 371)
        Me.tabMain.TabIndex = 1
        '
        'tabDatFeld
        '
        Me.tabDatFeld.BackColor = System.Drawing.SystemColors.Control
        Me.tabDatFeld.Controls.Add(Me.grpDatFeld)
        Me.tabDatFeld.Location = New System.Drawing.Point(4, 22)
        Me.tabDatFeld.Name = "tabDatFeld"
        Me.tabDatFeld.Size = New System.Drawing.Size(536, 345)
        Me.tabDatFeld.TabIndex = 0
        Me.tabDatFeld.Text = "Datenfelder"
        '
        'grpDatFeld
        '
        Me.grpDatFeld.Controls.Add(Me.chkKiReli)
        Me.grpDatFeld.Controls.Add(Me.chkKiOccu)
        Me.grpDatFeld.Controls.Add(Me.cmdExplHofname)
        Me.grpDatFeld.Controls.Add(Me.chkPaKommHof)
        Me.grpDatFeld.Controls.Add(Me.chkPaHofname)
        Me.grpDatFeld.Controls.Add(Me.chkKommHof)
        Me.grpDatFeld.Controls.Add(Me.chkHofname)
        Me.grpDatFeld.Controls.Add(Me.lblPersFam)
        Me.grpDatFeld.Controls.Add(Me.chkKiNnamElt)
        Me.grpDatFeld.Controls.Add(Me.chkKiKomm)
        Me.grpDatFeld.Controls.Add(Me.chkKiTodesUrsache)
        Me.grpDatFeld.Controls.Add(Me.chkAdresseF)
        Me.grpDatFeld.Controls.Add(Me.lblDfZusatz1)
        Me.grpDatFeld.Controls.Add(Me.lblDfZusatz0)
        Me.grpDatFeld.Controls.Add(Me.chkKiAdop)
        Me.grpDatFeld.Controls.Add(Me.chkPaAdop)
        Me.grpDatFeld.Controls.Add(Me.chkAdop)
        Me.grpDatFeld.Controls.Add(Me.chkKiSpGrp)
        Me.grpDatFeld.Controls.Add(Me.chkKiNnam)
        Me.grpDatFeld.Controls.Add(Me.chkKiZd)
        Me.grpDatFeld.Controls.Add(Me.lblKind)
        Me.grpDatFeld.Controls.Add(Me.chkPaQuelleE)
        Me.grpDatFeld.Controls.Add(Me.chkPaKomEEven)
        Me.grpDatFeld.Controls.Add(Me.chkPaKommEhe)
        Me.grpDatFeld.Controls.Add(Me.chkPaStdEveEhe)
        Me.grpDatFeld.Controls.Add(Me.chkPaSpGrpEhe)
        Me.grpDatFeld.Controls.Add(Me.cmdDfPartEinAus)
        Me.grpDatFeld.Controls.Add(Me.chkStdEveEhe)
        Me.grpDatFeld.Controls.Add(Me.chkSpGrpEhe)
        Me.grpDatFeld.Controls.Add(Me.chkKommEhe)
        Me.grpDatFeld.Controls.Add(Me.chkQuelleE)
        Me.grpDatFeld.Controls.Add(Me.chkKomEEven)
        Me.grpDatFeld.Controls.Add(Me.lblPerson3)
        Me.grpDatFeld.Controls.Add(Me.lblPerson2)
        Me.grpDatFeld.Controls.Add(Me.lblPerson1)
        Me.grpDatFeld.Controls.Add(Me.chkPaKommLBo)
        Me.grpDatFeld.Controls.Add(Me.chkPaKommBer)
        Me.grpDatFeld.Controls.Add(Me.chkPaKommFnam)
        Me.grpDatFeld.Controls.Add(Me.chkPaKommName)
        Me.grpDatFeld.Controls.Add(Me.lblPartner3)
        Me.grpDatFeld.Controls.Add(Me.chkPaStdLds)
        Me.grpDatFeld.Controls.Add(Me.chkPaStdAtt)
        Me.grpDatFeld.Controls.Add(Me.chkPaStdEvePers)
        Me.grpDatFeld.Controls.Add(Me.chkPaSpGrpPers)
        Me.grpDatFeld.Controls.Add(Me.chkPaLebensOrt)
        Me.grpDatFeld.Controls.Add(Me.chkPaQuelleP)
        Me.grpDatFeld.Controls.Add(Me.chkPaReligion)
        Me.grpDatFeld.Controls.Add(Me.chkPaTodUrsache)
        Me.grpDatFeld.Controls.Add(Me.chkPaKommPers)
        Me.grpDatFeld.Controls.Add(Me.lblPartner2)
        Me.grpDatFeld.Controls.Add(Me.lblPartner1)
        Me.grpDatFeld.Controls.Add(Me.chkPaBeruf)
        Me.grpDatFeld.Controls.Add(Me.chkPaBuergOrt)
        Me.grpDatFeld.Controls.Add(Me.chkPaDivers)
        Me.grpDatFeld.Controls.Add(Me.chkPaFamName)
        Me.grpDatFeld.Controls.Add(Me.chkPaKarteiNr)
        Me.grpDatFeld.Controls.Add(Me.chkPaAusbild)
        Me.grpDatFeld.Controls.Add(Me.chkPaAdresse)
        Me.grpDatFeld.Controls.Add(Me.cmdDatFeldEinAus)
        Me.grpDatFeld.Controls.Add(Me.lblEinAus)
        Me.grpDatFeld.Controls.Add(Me.chkPaKomPEven)
        Me.grpDatFeld.Controls.Add(Me.chkTodesUrsache)
        Me.grpDatFeld.Controls.Add(Me.chkReligion)
        Me.grpDatFeld.Controls.Add(Me.chkFamName)
        Me.grpDatFeld.Controls.Add(Me.chkLebensOrt)
        Me.grpDatFeld.Controls.Add(Me.chkKarteiNr)
        Me.grpDatFeld.Controls.Add(Me.chkDbId)
        Me.grpDatFeld.Controls.Add(Me.chkBuergOrt)
        Me.grpDatFeld.Controls.Add(Me.chkBeruf)
        Me.grpDatFeld.Controls.Add(Me.chkAusbild)
        Me.grpDatFeld.Controls.Add(Me.chkAdresse)
        Me.grpDatFeld.Controls.Add(Me.chkKommBer)
        Me.grpDatFeld.Controls.Add(Me.chkKommFnam)
        Me.grpDatFeld.Controls.Add(Me.chkKommName)
        Me.grpDatFeld.Controls.Add(Me.chkStdLds)
        Me.grpDatFeld.Controls.Add(Me.chkStdEvePers)
        Me.grpDatFeld.Controls.Add(Me.chkStdAtt)
        Me.grpDatFeld.Controls.Add(Me.chkSpGrpPers)
        Me.grpDatFeld.Controls.Add(Me.chkKommPers)
        Me.grpDatFeld.Controls.Add(Me.chkDivers)
        Me.grpDatFeld.Controls.Add(Me.chkKomPEven)
        Me.grpDatFeld.Controls.Add(Me.chkQuelleP)
        Me.grpDatFeld.Controls.Add(Me.chkKommLBo)
        Me.grpDatFeld.Controls.Add(Me.chkKiZn)
        Me.grpDatFeld.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpDatFeld.Location = New System.Drawing.Point(8, 8)
        Me.grpDatFeld.Name = "grpDatFeld"
        Me.grpDatFeld.Size = New System.Drawing.Size(520, 328)
        Me.grpDatFeld.TabIndex = 0
        Me.grpDatFeld.TabStop = False
        Me.grpDatFeld.Text = "Datenfelder"
        '
        'chkKiOccu
        '
        Me.chkKiOccu.AutoSize = True
        Me.chkKiOccu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiOccu.Location = New System.Drawing.Point(378, 220)
        Me.chkKiOccu.Name = "chkKiOccu"
        Me.chkKiOccu.Size = New System.Drawing.Size(51, 17)
        Me.chkKiOccu.TabIndex = 96
        Me.chkKiOccu.Text = "Beruf"
        Me.chkKiOccu.UseVisualStyleBackColor = True
        '
        'cmdExplHofname
        '
        Me.cmdExplHofname.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExplHofname.Location = New System.Drawing.Point(127, 190)
        Me.cmdExplHofname.Name = "cmdExplHofname"
        Me.cmdExplHofname.Size = New System.Drawing.Size(18, 20)
        Me.cmdExplHofname.TabIndex = 95
        Me.cmdExplHofname.Text = "?"
        Me.cmdExplHofname.UseVisualStyleBackColor = True
        '
        'chkPaKommHof
        '
        Me.chkPaKommHof.AutoSize = True
        Me.chkPaKommHof.Enabled = False
        Me.chkPaKommHof.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaKommHof.Location = New System.Drawing.Point(168, 193)
        Me.chkPaKommHof.Name = "chkPaKommHof"
        Me.chkPaKommHof.Size = New System.Drawing.Size(15, 14)
        Me.chkPaKommHof.TabIndex = 94
        Me.chkPaKommHof.UseVisualStyleBackColor = True
        '
        'chkPaHofname
        '
        Me.chkPaHofname.AutoSize = True
        Me.chkPaHofname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaHofname.Location = New System.Drawing.Point(16, 193)
        Me.chkPaHofname.Name = "chkPaHofname"
        Me.chkPaHofname.Size = New System.Drawing.Size(15, 14)
        Me.chkPaHofname.TabIndex = 94
        Me.chkPaHofname.UseVisualStyleBackColor = True
        '
        'chkKommHof
        '
        Me.chkKommHof.AutoSize = True
        Me.chkKommHof.Enabled = False
        Me.chkKommHof.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKommHof.Location = New System.Drawing.Point(200, 192)
        Me.chkKommHof.Name = "chkKommHof"
        Me.chkKommHof.Size = New System.Drawing.Size(104, 17)
        Me.chkKommHof.TabIndex = 94
        Me.chkKommHof.Text = "Zusatz Hofname"
        Me.chkKommHof.UseVisualStyleBackColor = True
        '
        'chkHofname
        '
        Me.chkHofname.AutoSize = True
        Me.chkHofname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHofname.Location = New System.Drawing.Point(48, 192)
        Me.chkHofname.Name = "chkHofname"
        Me.chkHofname.Size = New System.Drawing.Size(69, 17)
        Me.chkHofname.TabIndex = 94
        Me.chkHofname.Text = "Hofname"
        Me.chkHofname.UseVisualStyleBackColor = True
        '
        'lblPersFam
        '
        Me.lblPersFam.AutoSize = True
        Me.lblPersFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPersFam.Location = New System.Drawing.Point(13, 234)
        Me.lblPersFam.Name = "lblPersFam"
        Me.lblPersFam.Size = New System.Drawing.Size(121, 13)
        Me.lblPersFam.TabIndex = 93
        Me.lblPersFam.Text = "alle Personen + Familien"
        '
        'chkKiNnamElt
        '
        Me.chkKiNnamElt.AutoSize = True
        Me.chkKiNnamElt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiNnamElt.Location = New System.Drawing.Point(378, 284)
        Me.chkKiNnamElt.Name = "chkKiNnamElt"
        Me.chkKiNnamElt.Size = New System.Drawing.Size(137, 17)
        Me.chkKiNnamElt.TabIndex = 91
        Me.chkKiNnamElt.Text = "... wenn ungleich Eltern"
        '
        'chkKiKomm
        '
        Me.chkKiKomm.AutoSize = True
        Me.chkKiKomm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiKomm.Location = New System.Drawing.Point(378, 236)
        Me.chkKiKomm.Name = "chkKiKomm"
        Me.chkKiKomm.Size = New System.Drawing.Size(115, 17)
        Me.chkKiKomm.TabIndex = 90
        Me.chkKiKomm.Text = "Kommentar Person"
        '
        'chkKiTodesUrsache
        '
        Me.chkKiTodesUrsache.AutoSize = True
        Me.chkKiTodesUrsache.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiTodesUrsache.Location = New System.Drawing.Point(378, 188)
        Me.chkKiTodesUrsache.Name = "chkKiTodesUrsache"
        Me.chkKiTodesUrsache.Size = New System.Drawing.Size(94, 17)
        Me.chkKiTodesUrsache.TabIndex = 89
        Me.chkKiTodesUrsache.Text = "Todesursache"
        '
        'chkAdresseF
        '
        Me.chkAdresseF.AutoSize = True
        Me.chkAdresseF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdresseF.Location = New System.Drawing.Point(378, 112)
        Me.chkAdresseF.Name = "chkAdresseF"
        Me.chkAdresseF.Size = New System.Drawing.Size(64, 17)
        Me.chkAdresseF.TabIndex = 88
        Me.chkAdresseF.Text = "Adresse"
        '
        'lblDfZusatz1
        '
        Me.lblDfZusatz1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDfZusatz1.AutoSize = True
        Me.lblDfZusatz1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDfZusatz1.Location = New System.Drawing.Point(78, 293)
        Me.lblDfZusatz1.Name = "lblDfZusatz1"
        Me.lblDfZusatz1.Size = New System.Drawing.Size(60, 13)
        Me.lblDfZusatz1.TabIndex = 87
        Me.lblDfZusatz1.Text = "Zusatz xxx:"
        '
        'lblDfZusatz0
        '
        Me.lblDfZusatz0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDfZusatz0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDfZusatz0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDfZusatz0.Location = New System.Drawing.Point(4, 293)
        Me.lblDfZusatz0.Name = "lblDfZusatz0"
        Me.lblDfZusatz0.Size = New System.Drawing.Size(71, 14)
        Me.lblDfZusatz0.TabIndex = 86
        Me.lblDfZusatz0.Text = "Zusatz xxx:"
        Me.lblDfZusatz0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkKiAdop
        '
        Me.chkKiAdop.AutoSize = True
        Me.chkKiAdop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiAdop.Location = New System.Drawing.Point(378, 156)
        Me.chkKiAdop.Name = "chkKiAdop"
        Me.chkKiAdop.Size = New System.Drawing.Size(51, 17)
        Me.chkKiAdop.TabIndex = 55
        Me.chkKiAdop.Text = "Adop"
        '
        'chkPaAdop
        '
        Me.chkPaAdop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaAdop.Location = New System.Drawing.Point(16, 32)
        Me.chkPaAdop.Name = "chkPaAdop"
        Me.chkPaAdop.Size = New System.Drawing.Size(16, 16)
        Me.chkPaAdop.TabIndex = 0
        '
        'chkAdop
        '
        Me.chkAdop.AutoSize = True
        Me.chkAdop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdop.Location = New System.Drawing.Point(48, 32)
        Me.chkAdop.Name = "chkAdop"
        Me.chkAdop.Size = New System.Drawing.Size(68, 17)
        Me.chkAdop.TabIndex = 12
        Me.chkAdop.Text = "Adoption"
        '
        'chkKiSpGrp
        '
        Me.chkKiSpGrp.AutoSize = True
        Me.chkKiSpGrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiSpGrp.Location = New System.Drawing.Point(378, 252)
        Me.chkKiSpGrp.Name = "chkKiSpGrp"
        Me.chkKiSpGrp.Size = New System.Drawing.Size(124, 17)
        Me.chkKiSpGrp.TabIndex = 58
        Me.chkKiSpGrp.Text = "Spez Gruppe Person"
        '
        'chkKiNnam
        '
        Me.chkKiNnam.AutoSize = True
        Me.chkKiNnam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiNnam.Location = New System.Drawing.Point(378, 268)
        Me.chkKiNnam.Name = "chkKiNnam"
        Me.chkKiNnam.Size = New System.Drawing.Size(103, 17)
        Me.chkKiNnam.TabIndex = 57
        Me.chkKiNnam.Text = "Nachname - alle"
        '
        'chkKiZd
        '
        Me.chkKiZd.AutoSize = True
        Me.chkKiZd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKiZd.Location = New System.Drawing.Point(378, 172)
        Me.chkKiZd.Name = "chkKiZd"
        Me.chkKiZd.Size = New System.Drawing.Size(93, 17)
        Me.chkKiZd.TabIndex = 56
        Me.chkKiZd.Text = "Zusatz * ~ + ="
        '
        'lblKind
        '
        Me.lblKind.AutoSize = True
        Me.lblKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKind.Location = New System.Drawing.Point(378, 138)
        Me.lblKind.Name = "lblKind"
        Me.lblKind.Size = New System.Drawing.Size(28, 13)
        Me.lblKind.TabIndex = 54
        Me.lblKind.Text = "Kind"
        Me.lblKind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPaQuelleE
        '
        Me.chkPaQuelleE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaQuelleE.Location = New System.Drawing.Point(348, 96)
        Me.chkPaQuelleE.Name = "chkPaQuelleE"
        Me.chkPaQuelleE.Size = New System.Drawing.Size(16, 16)
        Me.chkPaQuelleE.TabIndex = 48
        '
        'chkPaKomEEven
        '
        Me.chkPaKomEEven.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaKomEEven.Location = New System.Drawing.Point(348, 80)
        Me.chkPaKomEEven.Name = "chkPaKomEEven"
        Me.chkPaKomEEven.Size = New System.Drawing.Size(16, 16)
        Me.chkPaKomEEven.TabIndex = 47
        '
        'chkPaKommEhe
        '
        Me.chkPaKommEhe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaKommEhe.Location = New System.Drawing.Point(348, 64)
        Me.chkPaKommEhe.Name = "chkPaKommEhe"
        Me.chkPaKommEhe.Size = New System.Drawing.Size(16, 16)
        Me.chkPaKommEhe.TabIndex = 46
        '
        'chkPaStdEveEhe
        '
        Me.chkPaStdEveEhe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaStdEveEhe.Location = New System.Drawing.Point(348, 48)
        Me.chkPaStdEveEhe.Name = "chkPaStdEveEhe"
        Me.chkPaStdEveEhe.Size = New System.Drawing.Size(16, 16)
        Me.chkPaStdEveEhe.TabIndex = 45
        '
        'chkPaSpGrpEhe
        '
        Me.chkPaSpGrpEhe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaSpGrpEhe.Location = New System.Drawing.Point(348, 32)
        Me.chkPaSpGrpEhe.Name = "chkPaSpGrpEhe"
        Me.chkPaSpGrpEhe.Size = New System.Drawing.Size(16, 16)
        Me.chkPaSpGrpEhe.TabIndex = 44
        '
        'cmdDfPartEinAus
        '
        Me.cmdDfPartEinAus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDfPartEinAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDfPartEinAus.Location = New System.Drawing.Point(177, 261)
        Me.cmdDfPartEinAus.Name = "cmdDfPartEinAus"
        Me.cmdDfPartEinAus.Size = New System.Drawing.Size(66, 22)
        Me.cmdDfPartEinAus.TabIndex = 59
        Me.cmdDfPartEinAus.Text = "Partne&r"
        '
        'chkStdEveEhe
        '
        Me.chkStdEveEhe.AutoSize = True
        Me.chkStdEveEhe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStdEveEhe.Location = New System.Drawing.Point(378, 48)
        Me.chkStdEveEhe.Name = "chkStdEveEhe"
        Me.chkStdEveEhe.Size = New System.Drawing.Size(107, 17)
        Me.chkStdEveEhe.TabIndex = 50
        Me.chkStdEveEhe.Text = "Std Ereignis FAM"
        '
        'chkSpGrpEhe
        '
        Me.chkSpGrpEhe.AutoSize = True
        Me.chkSpGrpEhe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpGrpEhe.Location = New System.Drawing.Point(378, 32)
        Me.chkSpGrpEhe.Name = "chkSpGrpEhe"
        Me.chkSpGrpEhe.Size = New System.Drawing.Size(110, 17)
        Me.chkSpGrpEhe.TabIndex = 49
        Me.chkSpGrpEhe.Text = "Spez Gruppe Ehe"
        '
        'chkKommEhe
        '
        Me.chkKommEhe.AutoSize = True
        Me.chkKommEhe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKommEhe.Location = New System.Drawing.Point(378, 64)
        Me.chkKommEhe.Name = "chkKommEhe"
        Me.chkKommEhe.Size = New System.Drawing.Size(101, 17)
        Me.chkKommEhe.TabIndex = 51
        Me.chkKommEhe.Text = "Kommentar Ehe"
        '
        'chkQuelleE
        '
        Me.chkQuelleE.AutoSize = True
        Me.chkQuelleE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuelleE.Location = New System.Drawing.Point(378, 96)
        Me.chkQuelleE.Name = "chkQuelleE"
        Me.chkQuelleE.Size = New System.Drawing.Size(78, 17)
        Me.chkQuelleE.TabIndex = 53
        Me.chkQuelleE.Text = "Quelle Ehe"
        '
        'chkKomEEven
        '
        Me.chkKomEEven.AutoSize = True
        Me.chkKomEEven.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKomEEven.Location = New System.Drawing.Point(378, 80)
        Me.chkKomEEven.Name = "chkKomEEven"
        Me.chkKomEEven.Size = New System.Drawing.Size(90, 17)
        Me.chkKomEEven.TabIndex = 52
        Me.chkKomEEven.Text = "Zusatz oo o|o"
        '
        'lblPerson3
        '
        Me.lblPerson3.AutoSize = True
        Me.lblPerson3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPerson3.Location = New System.Drawing.Point(378, 14)
        Me.lblPerson3.Name = "lblPerson3"
        Me.lblPerson3.Size = New System.Drawing.Size(40, 13)
        Me.lblPerson3.TabIndex = 83
        Me.lblPerson3.Text = "Person"
        Me.lblPerson3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPerson2
        '
        Me.lblPerson2.AutoSize = True
        Me.lblPerson2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPerson2.Location = New System.Drawing.Point(200, 14)
        Me.lblPerson2.Name = "lblPerson2"
        Me.lblPerson2.Size = New System.Drawing.Size(40, 13)
        Me.lblPerson2.TabIndex = 51
        Me.lblPerson2.Text = "Person"
        Me.lblPerson2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPerson1
        '
        Me.lblPerson1.AutoSize = True
        Me.lblPerson1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPerson1.Location = New System.Drawing.Point(48, 14)
        Me.lblPerson1.Name = "lblPerson1"
        Me.lblPerson1.Size = New System.Drawing.Size(40, 13)
        Me.lblPerson1.TabIndex = 49
        Me.lblPerson1.Text = "Person"
        Me.lblPerson1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPaKommLBo
        '
        Me.chkPaKommLBo.Enabled = False
        Me.chkPaKommLBo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaKommLBo.Location = New System.Drawing.Point(168, 176)
        Me.chkPaKommLBo.Name = "chkPaKommLBo"
        Me.chkPaKommLBo.Size = New System.Drawing.Size(16, 16)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
