' Start of OFB.exe (constructor and Load) and the jobs of the top part of the main window:
' data file and profile, project definition (.ofd), base settings, language, help, end.
Partial Public Class OFB
    Inherits System.Windows.Forms.Form

    Public Shared sSex() As String = {"", "", "%1"}
    ''' <summary>
    ''' MskOld holds the option mask as it was after the last start, load or save. MskNew is filled
    ''' only in OFB_FormClosing. Both come from Ofd.TransMaskOfbData and are compared index by index
    ''' to decide whether to ask about saving. The constructor sizes both to MskMax + 1 entries, and
    ''' TransMaskOfbData needs that because it writes every index up to MskMax.
    ''' </summary>
    Public Shared MskOld(), MskNew() As String
    ''' <summary>
    ''' Only a file name: OFB_Load joins it to sOfbIniDir to form sIniFile, the recent-project list
    ''' that FillOfdList reads and SaveOfdList writes as UTF-8 text with one path a line.
    ''' </summary>
    Private Const sOfdList As String = "OfbOfd.ini"

    ''' <summary>
    ''' The constructor only sets shared defaults and creates objects; nothing is read from disk
    ''' here. Inst is set before InitializeComponent, so it already points at this form while the
    ''' controls are built. Everything OFB_Load calls on (Base, LngR, Ofd, SetFrm and the other
    ''' windows) is created here.
    ''' </summary>
    Public Sub New()
        Inst = Me
        InitializeComponent()
        ' Arrays are reference types, so sGenGrS gets the same array object as sGenGr, not a copy:
        ' an element changed through one name shows through the other until either name is given a
        ' new array.
        sGenGr = {"geb.gif", "tau.gif", "tod.gif", "beg.gif", "ver.gif", "hei.gif", "sch.gif", "par.gif", "man.gif", "fra.gif", "unb.gif"} : sGenGrS = sGenGr
        ' Signs in the order of sSignC: birth, baptism, death, burial, marriage, divorce, partnership,
        ' separation, killed in action, partnership of unknown status.
        sSignG = {"<img src=""geb%1.gif"" alt=""*"">", "<img src=""tau%1.gif"" alt=""~"">", "<img src=""tod%1.gif"" alt=""+"">", "<img src=""beg%1.gif"" alt=""[]"">",
                  "<img src=""hei%1.gif"" alt=""oo"">", "<img src=""sch%1.gif"" alt=""o|o"">", "<img src=""par%1.gif"" alt=""o-o"">", "<img src=""ver%1.gif"" alt=""o/o"">",
                  "<img src=""tod%1.gif"" alt=""X"">", "<img src=""unb%1.gif"" alt=""o?o"">"}
        ' As in sSignG, each tag keeps %1 inside its image name, and the alt letters m, w and ?
        ' are what a browser shows when the image is missing.
        sSexG = {"<img src=""man%1.gif"" alt=""m"">", "<img src=""fra%1.gif"" alt=""w"">", "<img src=""unb%1.gif"" alt=""?"">"}
        ' sUsrDir is the per-user application data folder plus \OFB; OFB_Load hands it to
        ' Base.DefineDirs_Lng together with the program folder.
        sProjEinDir = "" : sProjAusDir = "" : sUsrDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\OFB"
        Base = New OFB_Base.OFB_Base
        ' MskMax 62 gives mask indexes 0 to 62, the range of the Case labels in
        ' OfdInOut.TransMaskOfbData; an index above MskMax is never written there.
        MskMax = 62
        ' VB ReDim takes the upper bound, so each of these four arrays gets MskMax + 1 = 63
        ' entries; TransMaskOfbData clears every index up to MskMax and would raise on a shorter
        ' array.
        ReDim MskOld(MskMax), MskNew(MskMax), MskResO(MskMax), MskResN(MskMax)
        ' Each bound is inclusive, e.g. lMs(330) gives 331 entries; indexes used in this file such
        ' as lMs(309), lOu(38) and lMb(107) lie inside these bounds.
        ReDim boPlaces(3), bSymbCol(11), boDs1(9), boNORSL_List(4), lOu(320), lMs(330), lFd(160), lMb(100), sParT(30), sParF(30), sParTS(40), sParTSB(20)
        ReDim sNamO(36), sNam(36), sNam2(1), bNam2(1), sNamNo(4), sNamSo(4), sParVl(10), sFavicon(0), sMonT(11), sMonO(11), sMon(11)
        ReDim boDf(2, 31), sSc(1, 45), bOutIo(15), bOutFo(6), bOut2To(17), bOutSo(20), bOutI(1, 15), bOutF(1, 6)
        ' bNam 37 equals the entry count of sNamO and sNam, whose upper bound is 36.
        bNam = 37 : aErrTxt = New ArrayList
        ' ReDim leaves Nothing in every String slot; these loops put empty strings there so later
        ' Length calls and comparisons on these entries do not meet Nothing.
        For i As Integer = 0 To 45 : sSc(0, i) = "" : sSc(1, i) = "" : Next
        For i As Integer = 0 To 36 : sNamO(i) = "" : sNam(i) = "" : Next
        For i As Integer = 0 To 11 : sMonO(i) = "" : sMonT(i) = "" : sMon(i) = "" : Next
        ' sFontGz is two-dimensional with one row of four columns; TransMaskOfbData reads row 0
        ' for the PrintFont line, so the row has to exist before the first mask is built.
        sFontGz = New String(0, 3) {{"", "0", "0", "0"}} : sSoCoNamO = {""} : sSoCoNam = {""}
        sFavicon(0) = "" : sTrK = sTrK_ : sTrS = sTrS_ : sVoD = ", " : sVoE = " " : sTr1 = " " : sTrM = " " : sTr1S = ", " : sTrE = "; "
        sTrMS = "; " : sTCm = ", " : sC1 = "" : sTrN = "" : sTrO = ", " : sNamAb = ": " : lTc = sTc.Length : sBorder = " border=""0"""
        sFrameTgt = "_top" : sBrwsTab = "" : sDsAno = cDsAno : sDsRuleFile = "" : sDsFile = "" : sLngDir = "" : sAppDir = ""
        sFoot = "" : sHomePage = "" : sOrtFilt = "" : sMedPath = "" : sAusVerz = "" : sAusPath = "" : sMedAusPath = "" : sCssPath = "" : sCsvPath = ""
        ' sBaseSetOld only gets a start value here; GetBaseSetting replaces it with the result of
        ' Ofd.PrepSettings.
        sLogoFile = "" : sWasZeiFile = "" : sDiaKey = "" : sChanDate = "0000.00.00" : sOfdFileLoaded = "" : sGedFile = "" : sBaseSetOld = "V;"
        sPhonFile = "" : sVorwFile = "" : sSubTit = "" : sOutTit = "" : sNamTit = "" : sAusAutor = "" : sAusAutorCode = "" : sPreNr = "" : sLast = ""
        ' PgmVers appears in the window title set in OFB_Load.
        PgmVers = "8.1.4e" : sAppFooNam = "Ortsfamilienbuch" : cChiNr = "."c
        ' The option windows are created once and kept for the whole run. TransMaskOfbData reads
        ' their controls even if a window was never shown, so they must exist before OFB_Load
        ' builds the first mask.
        DfOpt = New FrmDatenfelder : SetFrm = New FrmSetting : PrFrm = New FrmPrintOpt : IdxFrm = New FrmDeckblatt
        StFrm = New FrmStatistik : PaFrm = New FrmPersAusw : OaFrm = New FrmOrtswahl : PhFrm = New FrmPhonetik
        NaFrm = New FrmNaming : UtFrm = New FrmUsbTrans : FoFrm = New FrmFooter : PsFrm = New FrmProbSuch : PfFrm = New FrmVorwort
        Ged = New GedEin : AusO = New AusOfb : AusS = New AusStat : AusV = New AusVl : Ofd = New OfdInOut : LngR = New SpracheEin
        AusC = New AusCss : AusI = New AusIndex
    End Sub

    ''' <summary>
    ''' Order matters here. The folders come first, because sIniFile, the language files and the
    ''' settings file are all found through sOfbIniDir, sLngDir and sAppDir. Language and licence
    ''' follow, then the title and the settings, then the recent list and the project. The MskOld
    ''' baseline is taken last, after every option has its start value.
    ''' </summary>
    Private Sub OFB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        sAppDir = Path.GetDirectoryName(Application.ExecutablePath)
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sOfbIniDir, sLngDir, boIniUsrDir, sOfbLng, "o"c)
        sIniFile = sOfbIniDir & "\" & sOfdList
        ' With boQuiet False, Prepare_Ged_Gdz shows its errors in message boxes and
        ' OFB_FormClosing may ask about saving.
        boQuiet = False
        LngR.GetLngData(0) : AfterLngLoad()
        GetLicenceName()
        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
        ' With a licence name the title is "OFB - ", PgmName, the version, "  -  " and the name;
        ' without one it ends after the version. sLic(0) always exists because GetLicenceName sets
        ' a one-element array.
        Text = "OFB - " & PgmName & " " & PgmVers & If(sLic(0).Length > 0, "  -  " & sLic(0), "")
        ' Settings come before the recent list and the project, so sBaseDir and the settings
        ' window are filled when a project is loaded.
        GetBaseSetting()
        FillOfdList()
        ' The last project definition of the list is loaded, otherwise the defaults are set.
        If cmbOfdDatei.Items.Count > 0 AndAlso File.Exists(CStr(cmbOfdDatei.Items(0))) Then
            ' boLoad keeps CmbOfdDatei_SelectedIndexChanged from loading when the index is set
            ' here; LoadOfd on the next line does the single load.
            boLoad = True : cmbOfdDatei.SelectedIndex = 0 : boLoad = False
            LoadOfd(CStr(cmbOfdDatei.Items(0)))
        Else
            ' Without a usable first entry the options get their defaults instead.
            WithOptionsKept(AddressOf Ofd.InitOfdData)
        End If
        ' This is the baseline for the change check in OFB_FormClosing, taken after either branch.
        Ofd.TransMaskOfbData(MskOld)
        WriteTss(lMs(44))
    End Sub

    ' The licence name is only used as the default author (one licence); the check of the
    ' licence stays with the start centre and GetLizenz.
    Private Sub GetLicenceName()
        Dim s As String = ""
        Dim iRet As Integer = Base.GetLizenz(s, xDat, TestLic, {sOfbIniDir, sAppDir})
        ' A licence counts only when GetLizenz returns 0 and gives a non-empty name other than
        ' "Freeware"; a return of 0 with "Freeware" still leaves boLic False.
        boLic = (iRet = 0 AndAlso s.Length > 0 AndAlso s <> "Freeware")
        iAnzLic = If(boLic, 1, 0)
        ' sLic always has exactly one element, the name or an empty string; the window title in
        ' OFB_Load reads it.
        sLic = {If(boLic, s, "")}
        NoLic = If(boLic, 0, NoLic1)
        ' The author list is rebuilt: it holds the licence name or stays empty.
        cmbAutor.Items.Clear()
        If boLic Then cmbAutor.Items.Add(s)
    End Sub

    ' Reads OfbSetting.ini into the settings window and the program.
    Public Shared Sub GetBaseSetting()
        ' 10 is the recent-list size used if Base.GetBaseSetting leaves n as it is; the result is
        ' clamped into the range of nudDefFiles further down.
        Dim n As Integer = 10
        Dim f As FrmSetting = SetFrm
        ' A shared method has no Me, so the main window's field is reached through the default
        ' instance My.Forms.OFB.
        Base.GetBaseSetting(sOfbIniDir, sAppDir, My.Forms.OFB.sGedTxtEdit, sLogTxtEdit, sBaseDir, n)
        Dim sIni As String = sOfbIniDir & "\OfbSetting.ini"
        ' The user's ini folder is tried first, then the program folder.
        If Not File.Exists(sIni) Then sIni = sAppDir & "\OfbSetting.ini"
        If File.Exists(sIni) Then
            ' Only the first line is used. Ten semicolons are appended before Split, so l has at
            ' least 11 fields and l(1) to l(6) are always in range. An empty file gives Nothing
            ' from FirstOrDefault; & treats it as an empty string, which yields eleven empty
            ' fields.
            Dim l() As String = (File.ReadAllLines(sIni, System.Text.Encoding.Default).FirstOrDefault & ";;;;;;;;;;").Split(";"c)
            ' Flags missing at the end count as 0. For example, "1101" becomes "110100000000",
            ' leaving chkLogBirtOut and every later box unchecked.
            Dim fl As String = l(1).PadRight(12, "0"c)
            ' The array position equals the flag position in fl. Position 7 is Nothing, so its
            ' flag sets no box, and the twelfth character is not used here.
            Dim chk() As CheckBox = {f.chkIdxFnam, f.chkGedEdit, f.chkOgpEdit, f.chkLogFile, f.chkLogBirtOut, f.chkVersion, f.chkOut1Elt, Nothing, f.chkInetCheck, f.chkNoIndex, f.chkHeadEdit}
            For i As Integer = 0 To chk.Length - 1
                ' Only the character "1" checks a box; any other character unchecks it.
                If chk(i) IsNot Nothing Then chk(i).Checked = fl(i) = "1"c
            Next
            f.txtIdxFnam.Text = l(2)
            ' The output language file is taken only if it exists in sLngDir; otherwise the text
            ' box keeps its value.
            If l(4).Length > 0 AndAlso File.Exists(sLngDir & l(4)) Then f.txtOutLng.Text = l(4)
            Dim w As Integer
            ' A non-numeric field leaves nudWarn unchanged. A number is clamped because
            ' NumericUpDown.Value throws ArgumentOutOfRangeException outside Minimum and Maximum;
            ' with a Maximum of 100, 500 becomes 100.
            If Integer.TryParse(l(6), w) Then f.nudWarn.Value = Math.Max(f.nudWarn.Minimum, Math.Min(f.nudWarn.Maximum, w))
        End If
        f.txtGedTextEdit.Text = My.Forms.OFB.sGedTxtEdit
        f.txtLogTextEdit.Text = sLogTxtEdit
        f.txtBaseFolder.Text = sBaseDir
        ' The same clamp applies to the recent-list size, which SaveOfdList reads back from
        ' nudDefFiles.
        f.nudDefFiles.Value = Math.Max(f.nudDefFiles.Minimum, Math.Min(f.nudDefFiles.Maximum, n))
        ' A non-empty output language in the settings replaces sOfbLng(1), which TransMaskOfbData
        ' stores as OutLng.
        If f.txtOutLng.Text.Length > 0 Then sOfbLng(1) = f.txtOutLng.Text
        ' sBaseSetOld keeps what Ofd.PrepSettings returns for the settings as now read.
        sBaseSetOld = Ofd.PrepSettings()
        CheckSpecialButton()
    End Sub

    ' Edit buttons of GEDCOM, profile and HEAD are shown as the settings say.
    Public Shared Sub CheckSpecialButton()
        ' This method is shared, so the buttons are reached through the default instance; it runs
        ' after the settings are read and after the settings window closes.
        My.Forms.OFB.cmdEditGed.Visible = SetFrm.chkGedEdit.Checked
        My.Forms.OFB.cmdEditOgp.Visible = SetFrm.chkOgpEdit.Checked
        My.Forms.OFB.cmdEditHead.Visible = SetFrm.chkHeadEdit.Checked
    End Sub

    ' List of the last project definitions (one path a line).
    Private Sub FillOfdList()
        ' The list is emptied first, so a missing ini file leaves it empty.
        cmbOfdDatei.Items.Clear()
        If Not File.Exists(sIniFile) Then Exit Sub
        For Each s As String In File.ReadAllLines(sIniFile, System.Text.Encoding.UTF8)
            ' Empty lines, paths whose file no longer exists and repeated paths are dropped. The
            ' file order is kept, so its first line becomes index 0, the entry OFB_Load tries to
            ' load.
            If s.Length > 0 AndAlso File.Exists(s) AndAlso Not cmbOfdDatei.Items.Contains(s) Then cmbOfdDatei.Items.Add(s)
        Next
    End Sub

    ''' <summary>
    ''' Puts sFile first and keeps the other entries in their order, up to the size in nudDefFiles
    ''' (at least 1). With a limit of 3, list A, B, C, D and C being saved, l starts as C. A and B
    ''' are added, C is skipped as equal to sFile, and D is skipped because l already has 3 entries.
    ''' The result is C, A, B.
    ''' </summary>
    Private Sub SaveOfdList(ByVal sFile As String)
        Dim l As New List(Of String) From {sFile}
        For Each o As Object In cmbOfdDatei.Items
            If CStr(o) <> sFile AndAlso l.Count < Math.Max(1, CInt(SetFrm.nudDefFiles.Value)) Then l.Add(CStr(o))
        Next
        Try
            ' A write error only reaches the status line; the combo box below is rebuilt from l
            ' either way.
            File.WriteAllLines(sIniFile, l.ToArray, System.Text.Encoding.UTF8)
        Catch ex As Exception
            WriteTss("!" & ex.Message)
        End Try
        ' boLoad is raised so that setting SelectedIndex to 0 does not start LoadOfd through the
        ' change handler.
        boLoad = True
        cmbOfdDatei.Items.Clear() : cmbOfdDatei.Items.AddRange(l.ToArray) : cmbOfdDatei.SelectedIndex = 0
        boLoad = False
    End Sub

    ' Loads project definition sFile: all options, the data file and the profile.
    Public Sub LoadOfd(ByVal sFile As String)
        ' A file not yet in the list goes to the top; selecting it with boLoad raised keeps the
        ' change handler from calling LoadOfd again.
        boLoad = True
        If Not cmbOfdDatei.Items.Contains(sFile) Then cmbOfdDatei.Items.Insert(0, sFile)
        cmbOfdDatei.SelectedItem = sFile
        boLoad = False
        ' Defaults are set first and the file is read after. The combo selection is set again in
        ' between, under boLoad, so the handler does not start a second load.
        WithOptionsKept(Sub()
                            Ofd.InitOfdData()
                            boLoad = True : cmbOfdDatei.SelectedItem = sFile : boLoad = False
                            Ofd.ReadOfdData()
                        End Sub)
        ' sOfdFileLoaded and the new MskOld baseline mark the state just loaded, so
        ' OFB_FormClosing only asks about changes made after this point.
        sOfdFileLoaded = sFile
        Ofd.TransMaskOfbData(MskOld)
        ' The browser button depends on an existing index page in the output folder, using
        ' sAusPath and sIdxFiNa as they stand after the load.
        cmdBrowser.Enabled = File.Exists(sAusPath & sIdxFiNa)
        WriteTss(Base.InsDat(lMs(115), sFile, "", "", ""))
    End Sub

    Private Sub CmbOfdDatei_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOfdDatei.SelectedIndexChanged
        ' Changes made by code under boLoad are ignored. So is index -1, which CmdNeu_Click sets
        ' when it clears the box.
        If boLoad OrElse cmbOfdDatei.SelectedIndex < 0 Then Exit Sub
        Dim s As String = CStr(cmbOfdDatei.SelectedItem)
        ' A listed file that has since vanished is reported, not loaded.
        If File.Exists(s) Then LoadOfd(s) Else WriteTss("!" & Base.InsDat(lMb(3), s, "", "", ""))
    End Sub

    Private Sub CmdOfdLade_Click(sender As Object, e As EventArgs) Handles cmdOfdLade.Click
        ' The file filter text comes from the language data; the dialog starts in sDefDir if one
        ' is known, otherwise in sBaseDir.
        fileLade.Filter = lFd(1) : fileLade.FileName = "" : fileLade.InitialDirectory = If(sDefDir.Length > 0, sDefDir, sBaseDir)
        ' Cancel writes a status message and loads nothing.
        If fileLade.ShowDialog <> DialogResult.OK Then WriteTss(lMb(26)) : Exit Sub
        ' The file is loaded first and then moved to the top of the saved list.
        LoadOfd(fileLade.FileName)
        SaveOfdList(fileLade.FileName)
    End Sub

    Private Sub CmdOfdSpeicher_Click(sender As Object, e As EventArgs) Handles cmdOfdSpeicher.Click
        fileSave.Filter = lFd(1) : fileSave.InitialDirectory = If(sDefDir.Length > 0, sDefDir, sBaseDir)
        ' The current file name is suggested, without its folder.
        fileSave.FileName = If(cmbOfdDatei.Text.Length > 0, Path.GetFileName(cmbOfdDatei.Text), "")
        If fileSave.ShowDialog <> DialogResult.OK Then WriteTss(lMb(26)) : Exit Sub
        SaveOfd(fileSave.FileName)
    End Sub

    ' Writes the project definition and keeps it first in the list.
    Public Sub SaveOfd(ByVal sFile As String)
        SetTyp()
        Ofd.WriteOfdData(sFile)
        ' sDefDir follows the folder of the saved file, so the next load and save dialogs start
        ' there.
        sOfdFileLoaded = sFile : sDefDir = Path.GetDirectoryName(sFile)
        SaveOfdList(sFile)
        ' A fresh baseline is taken after saving, so closing right afterwards does not ask again.
        Ofd.TransMaskOfbData(MskOld)
        WriteTss(Base.InsDat(lMs(111), sFile, "", "", ""))
    End Sub

    ' New project: all options to their defaults.
    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        ' Clearing the box under boLoad, with index -1, keeps the change handler from loading
        ' anything; the options then go back to their defaults.
        boLoad = True : cmbOfdDatei.SelectedIndex = -1 : cmbOfdDatei.Text = "" : boLoad = False
        WithOptionsKept(AddressOf Ofd.InitOfdData)
    End Sub

    Private Sub CmdEditOfd_Click(sender As Object, e As EventArgs) Handles cmdEditOfd.Click
        ' Only an existing file named in the combo box can be opened for editing.
        If cmbOfdDatei.Text.Length = 0 OrElse Not File.Exists(cmbOfdDatei.Text) Then WriteTss("!" & lMs(306)) : Exit Sub
        Base.EditFile(cmbOfdDatei.Text, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    ' GEDCOM file: chosen and read at once.
    Private Sub CmdDataDatei_Click(sender As Object, e As EventArgs) Handles cmdDataDatei.Click
        fileLade.Filter = "GEDCOM (*.ged;*.gdz)|*.ged;*.gdz|*.*|*.*" : fileLade.FileName = ""
        ' The dialog starts in the folder of the current data file if that folder exists,
        ' otherwise in sBaseDir.
        fileLade.InitialDirectory = If(txtGedDatei.Text.Length > 0 AndAlso Directory.Exists(Path.GetDirectoryName(txtGedDatei.Text)), Path.GetDirectoryName(txtGedDatei.Text), sBaseDir)
        If fileLade.ShowDialog <> DialogResult.OK Then WriteTss(lMb(26)) : Exit Sub
        ' The path is stored under DataFile, the key TransMaskOfbData writes at index 0, and the
        ' file is read at once.
        Ofd.TransOfdData("DataFile", fileLade.FileName)
        ReadGed()
    End Sub

    ' A .gdz data file is unpacked beside it (gdztmp), as in the sibling tools: sGedFile is its one GEDCOM.
    Public Sub Prepare_Ged_Gdz()
        ' The extension test is case-insensitive through ToLower, so .GDZ counts too; for any
        ' other file boGdz is False and nothing is unpacked.
        boGdz = sDatFile.ToLower.EndsWith(".gdz") : boGdzErr = False
        If Not boGdz Then Exit Sub
        ' An empty result means success; otherwise its first character is a code and the rest is
        ' the message.
        Dim s As String = Base.ExtractGedGdz(sDatFile, sGedFile, boGdz, {lMb(103) & lMb(104), lMb(103) & lMb(105), lMb(103) & lMb(97), lMb(107)})
        boGdzErr = s.Length > 0
        If Not boGdzErr Then Exit Sub
        WriteTss(Base.InsDat(lMb(33), "ged", "", "", ""))
        ' Code "2" stops after the status message. Any other code also shows the text, in a
        ' message box or, when boQuiet is set, in the status line.
        If s(0) = "2"c Then Exit Sub
        If boQuiet Then WriteTss("!" & s.Substring(1)) Else MessageBox.Show(s.Substring(1), lMb(102), MessageBoxButtons.OK, MessageBoxIcon.Hand)
    End Sub

    Private Sub CmdGedProDatei_Click(sender As Object, e As EventArgs) Handles cmdGedProDatei.Click
        fileLade.Filter = "OFB-Profil (*.ogp)|*.ogp" : fileLade.FileName = ""
        fileLade.InitialDirectory = If(sOgpFile.Length > 0, Path.GetDirectoryName(sOgpFile), sBaseDir)
        If fileLade.ShowDialog <> DialogResult.OK Then WriteTss(lMb(26)) : Exit Sub
        ' The path is stored under GedProfFile, the key TransMaskOfbData writes at index 1.
        Ofd.TransOfdData("GedProfFile", fileLade.FileName)
    End Sub

    ' Reads the GEDCOM file of the project (job of the data file button).
    Public Function ReadGed() As Boolean
        ' Without a GEDCOM file name nothing is read and the result is False.
        If sGedFile.Length = 0 Then WriteTss("!" & lMs(308)) : Return False
        AusgabeInitOpt()
        Dim bo As Boolean = Ged.ReadGedFile()
        If bo Then
            PrepId2RecData()
            ' Counts are formatted with the group separator of the current culture; 12345 persons
            ' show as 12,345 under an English culture.
            WriteTss(Base.InsDat(lMs(305), iAnzP.ToString("#,##0"), iAnzF.ToString("#,##0"), "", ""))
        End If
        ' Path.ChangeExtension turns the data file name into its log name, e.g. a.ged gives a.log.
        ' The log button is set whether or not the read succeeded.
        cmdEditLog.Enabled = File.Exists(Path.ChangeExtension(sGedFile, ".log"))
        ' With boLogFile set, the log is also opened in the editor after every read.
        If boLogFile Then Base.EditFile(Path.ChangeExtension(sGedFile, ".log"), sLogTxtEdit, lMb(5), lMb(6))
        Return bo
    End Function

    Private Sub CmdEditGed_Click(sender As Object, e As EventArgs) Handles cmdEditGed.Click
        Base.EditFile(sGedFile, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditOgp_Click(sender As Object, e As EventArgs) Handles cmdEditOgp.Click
        Base.EditFile(sOgpFile, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditLog_Click(sender As Object, e As EventArgs) Handles cmdEditLog.Click
        Base.EditFile(Path.ChangeExtension(sGedFile, ".log"), sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    ' HEAD of the GEDCOM file in the text editor (only the file is opened; the editor shows the top).
    Private Sub CmdEditHead_Click(sender As Object, e As EventArgs) Handles cmdEditHead.Click
        Base.EditFile(sGedFile, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdSet_Click(sender As Object, e As EventArgs) Handles cmdSet.Click
        ' The dialog is modal; after it closes the edit buttons follow the checkboxes, which may
        ' have changed.
        SetFrm.ShowDialog(Me)
        CheckSpecialButton()
    End Sub

    ' Switches the program language between the files of lng (de <-> en) and keeps the choice in
    ' ofblng.ini.
    Private Sub CmdLang_Click(sender As Object, e As EventArgs) Handles cmdLang.Click
        ' A name ending in -de.lng switches to English and anything else to German; e.g.
        ' ofb-de.lng gives ofb-en.lng.
        Dim sNew As String = If(sOfbLng(0).EndsWith("-de.lng"), "ofb-en.lng", "ofb-de.lng")
        ' Insert(3, "out") gives the output language name, e.g. ofb-en.lng becomes ofbout-en.lng.
        ' Both files must exist, or the switch stops with the new name in the status line.
        If Not File.Exists(sLngDir & sNew) OrElse Not File.Exists(sLngDir & sNew.Insert(3, "out")) Then WriteTss("!" & sNew) : Exit Sub
        sOfbLng(0) = sNew : sOfbLng(1) = sNew.Insert(3, "out") : SetFrm.txtOutLng.Text = sOfbLng(1)
        Try
            ' The choice is stored as one line in ofblng.ini; a write failure is only reported and
            ' the switch still happens.
            File.WriteAllText(sOfbIniDir & "\ofblng.ini", sNew & vbCrLf, System.Text.Encoding.Default)
        Catch ex As Exception
            WriteTss("!" & ex.Message)
        End Try
        Dim sOld() As String = {lFd(3), lOu(38)} ' a project's defaults still in the old language follow the switch
        ' The program texts are read again in the new language.
        LngR.GetLngData(0) : AfterLngLoad()
        If sOndFile.Length = 0 Then NaFrm.TransAllOrig2Arr() Else NaFrm.Init_sNamO(bTyp)
        ' A field is replaced only while it still holds the old default text, so values the user
        ' typed stay as they are.
        If txtNameOfbR.Text = sOld(0) Then txtNameOfbR.Text = lFd(3)
        If cmbAutor.Text = sOld(0) Then cmbAutor.Text = lFd(3)
        If sFoot = sOld(1) Then sFoot = lOu(38) : FoFrm.txtIn1.Text = sFoot
        WriteTss(lMs(44))
    End Sub

    Private Sub CmdHome_Click(sender As Object, e As EventArgs) Handles cmdHome.Click
        StartDoc(sHomeP)
    End Sub

    Private Sub CmdHilfe2_Click(sender As Object, e As EventArgs) Handles cmdHilfe2.Click, cmdHilfe.Click
        ' The help file name comes from the language data and is looked for in the program folder;
        ' if it is missing, the home page opens instead.
        Dim s As String = sAppDir & "\" & lMs(309)
        StartDoc(If(File.Exists(s), s, sHomeP))
    End Sub

    ' Opens a document or web page with the program the system has for it; without one the
    ' status line says so.
    Public Shared Sub StartDoc(ByVal s As String)
        ' Nothing or an empty string starts nothing.
        If s Is Nothing OrElse s.Length = 0 Then Exit Sub
        Try
            ' Any failure to start, such as no program for the file type, goes to the status line
            ' with the file or address appended.
            Process.Start(s)
        Catch ex As Exception
            WriteTss("!" & ex.Message & ": " & s)
        End Try
    End Sub

    Private Sub CmdEnde_Click(sender As Object, e As EventArgs) Handles cmdEnde.Click
        ' Close raises FormClosing, where the question about unsaved changes is asked.
        Close()
    End Sub

    ' Asks to save a changed project definition before the program ends.
    Private Sub OFB_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' No question is asked when running quiet or before the first baseline exists.
        If boQuiet OrElse MskOld Is Nothing Then Exit Sub
        ' The current state goes to MskNew and is compared with MskOld entry by entry; the first
        ' difference is enough.
        Ofd.TransMaskOfbData(MskNew)
        Dim boChg As Boolean = False
        For i As Integer = 0 To MskMax
            If MskNew(i) <> MskOld(i) Then boChg = True : Exit For
        Next
        ' Only a project with a file name in the combo box is offered saving; an unnamed new
        ' project closes without asking.
        If boChg AndAlso cmbOfdDatei.Text.Length > 0 Then
            Select Case MessageBox.Show(Base.InsDat(lMb(11), "ofd", "", "", ""), lMb(10) & " ofd-" & lMb(9), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' Yes saves to the path in the combo box, No closes without saving, and Cancel
                ' keeps the window open.
                Case DialogResult.Yes : SaveOfd(cmbOfdDatei.Text)
                Case DialogResult.Cancel : e.Cancel = True
            End Select
        End If
    End Sub

    ' The output folder sAusPath (with sub folder of the book type when chosen) and the folders
    ' of media, style sheets and CSV files.
    Public Shared Sub Build_sAusPath()
        ' The method is shared, so the window's controls are read through the default instance.
        Dim f As OFB = My.Forms.OFB
        sAusVerz = f.txtAusgabeVerz.Text
        ' A missing trailing separator is added, e.g. C:\out becomes C:\out\. An empty folder
        ' stays empty and gets no sub folder.
        If sAusVerz.Length > 0 AndAlso Not sAusVerz.EndsWith("\") AndAlso Not sAusVerz.EndsWith("/") Then sAusVerz &= "\"
        sAusPath = sAusVerz
        ' Math.Max(1, bTyp) keeps the sub folder at ofb1 or above; bTyp 0 and bTyp 1 both give
        ' C:\out\ofb1\.
        If sAusPath.Length > 0 AndAlso f.chkSubDirAus.Checked Then sAusPath &= "ofb" & Math.Max(1, bTyp) & "\"
        ' The media and CSV folders sit under the output path and the style sheets in it. With an
        ' empty sAusPath these become relative names such as med\.
        sMedAusPath = sAusPath & "med\"
        sCssPath = sAusPath
        sCsvPath = sAusPath & "csv\"
    End Sub

    ' File names of the book from the base name (name field or data file).
    Private Sub BuildPathFiNa()
        ' The base name is the trimmed name field. If that is empty or still equals PgmName, the
        ' data file name without extension is used, or ofb when there is no data file.
        Dim s As String = txtNameOfbL.Text.Trim
        If s.Length = 0 OrElse s = PgmName Then s = If(sGedFile.Length > 0, Path.GetFileNameWithoutExtension(sGedFile), "ofb")
        ' Spaces become underscores and the name is lower-cased after Umlaut2Text. For example,
        ' Alt Dorf gives alt_dorf; with bTyp 1 the book file is then alt_dorf_1.htm and sFiNaE is
        ' alt_dorf_e1_.
        sOfbFNam = Base.Umlaut2Text(s.Replace(" ", "_")).ToLower
        sFiEx = ".htm"
        sOfbFiNa = sOfbFNam & "_" & bTyp & sFiEx
        sFiNaE = sOfbFNam & "_e" & bTyp & "_"
        sFiNaI = sOfbFiNa & "#i"
        ' The index page name comes from the settings only when the box is checked and the name is
        ' not empty; otherwise it is index.htm.
        sIdxFiNa = If(SetFrm.chkIdxFnam.Checked AndAlso SetFrm.txtIdxFnam.Text.Length > 0, SetFrm.txtIdxFnam.Text, "index.htm")
        ' These four names carry an anchor after #, so they point into a page rather than only
        ' naming a file.
        sFiNaNI = sOfbFNam & "_n" & sFiEx & "#n"
        sFiNaRI = sOfbFNam & "_r" & sFiEx & "#r"
        sFiNaSI = sOfbFNam & "_s" & sFiEx & "#s"
        sFiNaLI = sOfbFNam & "_l" & sFiEx & "#l"
        sFiNaL = sOfbFNam & "_vl" & sFiEx
        ' Both files sit beside the data file; without a data file they are empty strings.
        sDsFile = If(sGedFile.Length > 0, Path.Combine(Path.GetDirectoryName(sGedFile), Path.GetFileNameWithoutExtension(sGedFile) & "_dpr.txt"), "")
        sDsRuleFile = If(sGedFile.Length > 0, Path.Combine(Path.GetDirectoryName(sGedFile), Path.GetFileNameWithoutExtension(sGedFile) & "_dprule.txt"), "")
        sPhonFile = sAusPath & sOfbFNam & "_phon.txt"
    End Sub

    ' Special characters of given names (0), surnames (1) and places (2) removed for sorting.
    Public Shared Function EliSpecChars(ByVal s As String, ByVal typ As Integer) As String
        ' Nothing, a negative type or a type past the end of sEliSpChar returns s unchanged.
        If s Is Nothing OrElse typ < 0 OrElse typ >= sEliSpChar.Length Then Return s
        ' Every character of the set is removed wherever it occurs; an empty set leaves s as it
        ' is.
        For Each c As Char In sEliSpChar(typ)
            s = s.Replace(c, "")
        Next
        Return s
    End Function

    ' Default order of the data fields, the tags and the source parts (the .ofd may change it).
    Public Shared Sub InitSortDatAll()
        ' The counts are set first, then each order array is ReDimmed to count - 1, so it has
        ' exactly count entries.
        bAnzOutI = 15 : bAnzOutF = 6 : b2Tag = 17 : bSrtSo = 20
        ReDim bOutIo(bAnzOutI - 1), bOutFo(bAnzOutF - 1), bOut2To(b2Tag - 1), bOutSo(bSrtSo - 1)
        ' This gives the identity order: bOutIo becomes 1, 2 and so on up to 15, each field in its
        ' default place.
        For i As Integer = 0 To bAnzOutI - 1 : bOutIo(i) = i + 1 : Next
        For i As Integer = 0 To bAnzOutF - 1 : bOutFo(i) = i + 1 : Next
        For i As Integer = 0 To b2Tag - 1 : bOut2To(i) = i + 1 : Next
        For i As Integer = 0 To bSrtSo - 1 : bOutSo(i) = i + 1 : Next
        ' These counts follow the lengths of sIattr, sIeven, sFeven and sLeven and are 0 when an
        ' array is Nothing.
        bIattr = If(sIattr Is Nothing, 0, sIattr.Length) : bIeven = If(sIeven Is Nothing, 0, sIeven.Length)
        bFeven = If(sFeven Is Nothing, 0, sFeven.Length) : bLeven = If(sLeven Is Nothing, 0, sLeven.Length)
        ' Math.Max(0, ...) keeps each upper bound at 0 or more, so an empty list still gets a
        ' one-element array. The filling loops below then run zero times, and that element stays
        ' 0.
        ReDim bOutIao(Math.Max(0, bIattr - 1)), bOutIeo(Math.Max(0, bIeven - 1)), bOutFeo(Math.Max(0, bFeven - 1))
        ReDim bOutIa(Math.Max(0, bIattr - 1)), bOutIe(Math.Max(0, bIeven - 1)), bOutFe(Math.Max(0, bFeven - 1))
        For i As Integer = 0 To bIattr - 1 : bOutIao(i) = i + 1 : Next
        For i As Integer = 0 To bIeven - 1 : bOutIeo(i) = i + 1 : Next
        For i As Integer = 0 To bFeven - 1 : bOutFeo(i) = i + 1 : Next
        sTagIa = TagsOf(sIattr) : sTagIe = TagsOf(sIeven) : sTagFe = TagsOf(sFeven)
        ' Choose(i + 1, ...) picks the count for slot i, and PadRight builds a string of that many
        ' 1 characters; e.g. 5 attributes give 11111.
        For i As Integer = 0 To 3 : sStdTagSel(i) = "".PadRight(Choose(i + 1, bIattr, bIeven, bFeven, bLeven), "1"c) : Next
    End Sub

    Private Shared Function TagsOf(ByVal arr() As String) As String()
        If arr Is Nothing Then Return {}
        ' Each entry contributes the text before its first semicolon; a Nothing entry gives an
        ' empty string and a Nothing array an empty array.
        Return arr.Select(Function(s) If(s, "").Split(";"c)(0)).ToArray
    End Function

    ' The preface window takes the preface file of the project.
    Public Shared Sub InitPreface()
        PfFrm.InitPreface()
    End Sub

    ' The preface as HTML page of the book (sVorwFile) from the preface file.
    Public Shared Sub PrefFileHtml()
        ' The name is reset first, so a missing preface file leaves no preface page name behind.
        sVorwFile = ""
        If sPrefFile.Length = 0 OrElse Not File.Exists(sPrefFile) Then Exit Sub
        ' For example, base name alt_dorf gives alt_dorf_vorw.htm in the output folder.
        sVorwFile = sOfbFNam & "_vorw" & sFiEx
        If sPrefFile.ToLower.EndsWith(".htm") OrElse sPrefFile.ToLower.EndsWith(".html") Then
            ' The book's style sheet is linked in the head of the preface.
            Dim t As String = File.ReadAllText(sPrefFile)
            ' The closing head tag is found without regard to case.
            Dim k As Integer = t.IndexOf("</head>", StringComparison.OrdinalIgnoreCase)
            Dim css As String = "<link rel=""stylesheet"" type=""text/css"" href=""" & sOfbFNam & ".css"">"
            ' The link is inserted only when wanted, when a head end exists and when the same link
            ' is not there yet, so writing twice adds no second link.
            If boCssVorw AndAlso k > -1 AndAlso t.IndexOf(css, StringComparison.Ordinal) < 0 Then t = t.Insert(k, css & vbCrLf)
            ' UTF8Encoding(False) writes no byte order mark.
            File.WriteAllText(sAusPath & sVorwFile, t, New System.Text.UTF8Encoding(False))
        Else
            ' Any other preface file is treated as plain text and wrapped in a minimal HTML page.
            Dim sw As New StreamWriter(sAusPath & sVorwFile, False, New System.Text.UTF8Encoding(False))
            sw.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
            sw.WriteLine("<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""><title>" & sOutTit & "</title>")
            If boCssVorw Then sw.WriteLine("<link rel=""stylesheet"" type=""text/css"" href=""" & sOfbFNam & ".css"">")
            sw.WriteLine("</head><body>")
            For Each l As String In File.ReadAllLines(sPrefFile, System.Text.Encoding.UTF8)
                ' A blank line becomes a paragraph break. Other lines get & replaced first, so the
                ' &lt; and &gt; added next are not escaped a second time, and then end with <br>.
                sw.WriteLine(If(l.Trim.Length = 0, "<p>", l.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;") & "<br>"))
            Next
            sw.WriteLine("</body></html>")
            sw.Close()
        End If
    End Sub
End Class
