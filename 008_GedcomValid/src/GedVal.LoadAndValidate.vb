Partial Friend Class GedVal
    Inherits System.Windows.Forms.Form

    ' Shared data of the check, written by GedEin and read by ValiData (which imports GedVal).
    Public Shared kLogO(32) As Integer          ' counters of the other checks
    Public Shared kLogD(30) As Integer          ' counters of the date checks
    Public Shared aErrMsg As New ArrayList      ' summary lines of the other checks
    Public Const bsDaI As Integer = 20          ' person: 0 given, 1 surname, 2..9 BIRT/CHR/DEAT/BURI date+place, 10 sex, 11 id, 16 _UID, 17 id option, 18 NAME, 19 asso, 20 birth info
    Public Const biDaI As Integer = 2           ' person: 0 number, 1 mother, 2 father
    Public Const bboDaI As Integer = 11         ' person: 4 birth, 5 death date known, 6 events, 7 divorced, 8..11 BIRT/CHR/DEAT/BURI tag
    Public Const bsDaF As Integer = 6           ' family: 0 MARR date, 1 place, 2 id, 3 DIV date, 4 place, 5/6 events before/after MARR
    Public Const biDaF As Integer = 2           ' family: 0 number, 1 husband, 2 wife
    Public Const bboDaF As Integer = 1          ' family: 0 MARR, 1 DIV tag
    ''' <summary>
    ''' The per-person and per-family tables below are never sized in the code shown here;
    ''' PrepDateData reads them as row-by-record, with the row meaning given by the index constants
    ''' above.
    ''' </summary>
    Public Shared iDaI(,) As Integer
    Public Shared boDaI(,) As Boolean
    Public Shared sDaF(,) As String
    Public Shared iDaF(,) As Integer
    Public Shared boDaF(,) As Boolean
    Public Shared sEda(,) As String
    Public Shared iEda(,) As Integer
    ''' <summary>
    ''' Built by PrepDateData: column 0 is a family number and column 1 a partner number, with two
    ''' columns per family (husband, then wife).
    ''' </summary>
    Public Shared iD2ReP(,) As Integer
    ''' <summary>
    ''' Built by PrepDateData: column 0 is a person number and column 1 that person's mother number,
    ''' with one column per person.
    ''' </summary>
    Public Shared iD2RpM(,) As Integer
    Public Shared iIndi(,) As Integer
    Public Shared sIFamX(,) As String
    Public Shared sFhwc(,) As String
    Public Shared sDatR(1) As String
    ''' <summary>
    ''' Ten slots: the first five hold level-0 record tags and the last five are empty.
    ''' </summary>
    Public Shared sRecN() As String = {"INDI", "FAM", "NOTE", "SOUR", "OBJE", "", "", "", "", ""}
    Public Shared sEmptyRec(9) As String
    Public Shared sGedLng() As String = {"ged-de.lng"}
    ''' <summary>
    ''' OutDateFailList and CmdExplFc_Click read this by the position of a code in sDatFC, so it
    ''' must have at least as many entries as sDatFC (33 slots here).
    ''' </summary>
    Public Shared sDatFcDesc(32) As String
    Public Shared sNameSkipO() As String = {"Living", "N.N.", "NN"}
    Public Shared MskNew(21) As String
    ''' <summary>
    ''' Computed once, when the class is first used, and kept as text rather than as a number.
    ''' </summary>
    Public Shared thisYear As String = Now.Year.ToString
    Public Shared boGdz As Boolean
    Public Shared Vali As ValiData
    Public Shared MshowRec As FrmShowRec
    ''' <summary>
    ''' In Visual Basic, "As New" on a list of names gives each name its own separate ArrayList
    ''' instance, so these lists never share contents.
    ''' </summary>
    Public Shared aNoteDat, aNoteDatLin, aNoteId, aSourDat, aSourDatLin, aSourId, aOthrDat, aOthrDatLin, aOthrId As New ArrayList
    Public Shared aRecIdE, aRecIdElin, aRecIdP, aRecIdR, aRecIdRlin, aRecIds, aRec0, aIFamX, aFhwc, aInR, aIndiId As New ArrayList
    Public Shared aIIdThisYear, aFIdThisYear, aIDatThisYear, aFDatThisYear, aIIdYearYY, aFIdYearYY, aIDatYearYY, aFDatYearYY As New ArrayList
    Public Shared aAssoDat, aAssoId, aMultiRec, aNoDaTxt, aFamTag, aFamTagNam As New ArrayList
    Public Shared aMarrTagBef, aMarrTagAft, aMarrTypBef, aMarrTypAft, aMultEfSkip, aMultOthSkip, aMultTag1 As New ArrayList
    Public Shared aNameSkip, aDateSkip1, aDateSkip2, aChangeSkip, aRelaSkip As New ArrayList
    Public Shared arrMultTagI, arrMultTagF, arrMissTagI, arrMissTagF, arrSpecTag, arrMissType, arrMissSubTag, arrMissText, arrInvText, arrFilePath As New ArrayList
    ''' <summary>
    ''' Passed to Base.DefineDirs_Lng in GedVal_Load and assigned nowhere else here; it is later
    ''' used as the folder of the ini file, of the license lookup and of the default definition
    ''' name.
    ''' </summary>
    Private sGedIniDir As String

    Private Sub GedVal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        sAppDir = Application.ExecutablePath
        ' Cuts the executable name off at the last separator of either kind, leaving only its
        ' folder.
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny({"\"c, "/"c}))
        PgmName = "GedcomValid"
        ' The per-user folder lies under ApplicationData; which subfolder is used depends on
        ' whether one particular executable sits beside this program.
        sUsrDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & CStr(IIf(IO.File.Exists(sAppDir & "\OFB.exe"), "\OFB", "\GedcomSerPro"))
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sGedIniDir, sLngDir, boIniUsrDir, sGedLng, "g"c)
        ' True when the program runs from inside the project folder rather than from an installed
        ' copy.
        boDevEnv = sAppDir.StartsWith(ProjectAppDir)
        ' Runs before the language data and the license check, so the helper objects and empty
        ' tables already exist when later steps touch them.
        InitData()
        Dim Lng As New SpracheEin
        Lng.GetLngData()
        ' End stops the process at once, so no later setup step runs when the license check fails.
        If CBool(LizenzFehlt()) Then End
        Base.GetBaseSettingBritetix(sGedIniDir, sAppDir, sGedTxtEdit, sLogTxtEdit, sBaseDir, iAnzDefFiles, cmdEditHead.Visible)
        lblVersion.Text = "Version: " & PgmVer
        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
        Gvsd.InitGvsdForm()
        sIniFile = sGedIniDir & "\GedcomValid.ini"
        Dim sGvsd As String = ""
        ' The ini file holds one line of definition paths separated by semicolons; only paths
        ' whose file still exists are offered in the combo box.
        For Each s As String In Base.Get1LineIniFile(sIniFile, sAppDir & "\GedcomValid.ini", False).Split(";"c)
            If IO.File.Exists(s) Then cmbGvsdDatei.Items.Add(s)
        Next
        ' Quotes are trimmed before testing. Each existing .gvsd argument overwrites sGvsd, so the
        ' last one on the command line wins.
        For Each s As String In Base.GetCommandLineArgs()
            If s.Trim(""""c).EndsWith(".gvsd") AndAlso IO.File.Exists(s.Trim(""""c)) Then sGvsd = s.Trim(""""c)
        Next
        ' With no usable argument, the first remembered definition is loaded instead; with
        ' neither, nothing is loaded.
        If sGvsd = "" AndAlso cmbGvsdDatei.Items.Count > 0 Then sGvsd = CStr(cmbGvsdDatei.Items(0))
        If sGvsd <> "" Then
            Add1CmbGvsdDatei(sGvsd)
            GvsdLade("B"c)
        End If
        ' Set last, so handlers can tell start-up from later user changes.
        boLoad = True
    End Sub

    ''' <summary>
    ''' Creates the helper objects and empty tables; the tests call it instead of Load.
    ''' </summary>
    Public Sub InitData()
        Ged = New GedEin
        Vali = New ValiData
        Gvsd = New GvsdInOut
        MshowRec = New FrmShowRec
        ' Gives 22 slots, the same size as MskNew.
        ReDim MskOld(21)
        arrDate = New ArrayList : arrNoDat = New ArrayList : arrFiNaNoDat = New ArrayList : arrVersNoDat = New ArrayList
        aFamDat = New ArrayList : aFamId = New ArrayList : aIndiDatK = New ArrayList : aIndiIdK = New ArrayList
        aColD1 = New ArrayList : aColD2 = New ArrayList : aBuff = New ArrayList
        aTodoIid = New ArrayList : aTodoItxt = New ArrayList : aTodoFid = New ArrayList : aTodoFtxt = New ArrayList
        ' sListFile starts as just an extension; ListGvsd replaces it with a full name before
        ' writing.
        sGvsdFileLoaded = "" : sNoDatFile = "" : sDatFile = "" : sGedFile = "" : sLogFile = "" : sListFile = ".txt" : sGedFiNaN = ""
        boDateFile = True
        iFontSize = 9
        ' Colour index 0 is normal text, 1 red and 2 blue. The values in aColD1 and aColD2 pick
        ' from these, so they must stay within 0 to 2.
        cColF = {SystemColors.ControlText, Color.Red, Color.Blue}
        ' Minimal arrays with one column each; ValidGed resizes them to iMaxD + 1 columns before a
        ' check.
        ReDim iDate(1, 0) : ReDim sDateChk(1, 0)
        ' The handlers are called directly so that the enabled state of the option groups matches
        ' the check boxes before any user click.
        ChkDate_CheckedChanged(Nothing, EventArgs.Empty)
        ChkOthOption_CheckedChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Returns a boxed Boolean, and GedVal_Load converts it with CBool. True means the program must
    ''' stop.
    ''' </summary>
    Private Function LizenzFehlt() As Object
        Dim sLiz As String = ""
        Dim vRetVal As Object = False
        Select Case Base.GetLizenz(sLiz, xDat, TestLic, {sGedIniDir, sAppDir})
            ' Code 0: the title gets the license text, or a fixed message when that text is empty.
            Case 0
                Text &= "  -  " & IIf(sLiz = "", lMb(100), sLiz)
            ' Code 1: the info button appears and a notice is shown. The program then continues
            ' only if Base.VerifyRegCount succeeds, in which case the title gets an extra text.
            Case 1
                cmdInfo.Visible = True
                MessageBox.Show(lMb(44), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Base.VerifyRegCount("codev", "uw", {-5, 14, 3}, 15, 25) Then
                    Text &= lMb(60)
                Else
                    MessageBox.Show(lMb(48), lMb(49) & lMs(18), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    vRetVal = True
                End If
            ' Any other code shows an error naming the window title and asks the program to stop.
            Case Else
                MessageBox.Show(Base.InsDat(lMb(15), Text, "", "", ""), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Error)
                vRetVal = True
        End Select
        Return vRetVal
    End Function

    Private Sub WriteIniFile()
        Dim sDateien As String = ""
        ' Writes at most max(iAnzDefFiles, 1) entries. For example, with 5 combo entries and
        ' iAnzDefFiles = 0 only the first is kept; with iAnzDefFiles = 3, the first three are
        ' kept.
        For i As Integer = 0 To Math.Min(cmbGvsdDatei.Items.Count, Math.Max(iAnzDefFiles, 1)) - 1
            sDateien &= ";" & CStr(cmbGvsdDatei.Items(i))
        Next
        Try
            ' Produces "a;b;c" by trimming the leading separator added in the loop. Any write
            ' error is caught and dropped, so closing still goes ahead.
            IO.File.WriteAllText(sIniFile, sDateien.TrimStart(";"c) & vbCrLf, System.Text.Encoding.UTF8)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        ' Check4SaveValid runs before the ini file is written and the form is closed.
        Gvsd.Check4SaveValid()
        WriteIniFile()
        Close()
    End Sub

#Region " GEDCOM file and check"

    Private Sub CmdGedLade_Click(sender As Object, e As EventArgs) Handles cmdGedLade.Click
        WriteTss("")
        Base.GetFileLoadPara(fileLade.FileName, fileLade.InitialDirectory, sDatFile, sBaseDir)
        fileLade.Filter = lFd(0)
        If fileLade.ShowDialog = DialogResult.OK Then
            sDatFile = fileLade.FileName
            txtGedDatei.Text = sDatFile
            ' CheckDataFile tests sGedFile and boGdzErr, not sDatFile, so it must come after
            ' Prepare_Ged_Gdz in this order.
            Prepare_Ged_Gdz()
            CheckDataFile()
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    ''' <summary>
    ''' Colours the file box and enables the buttons that need an existing GEDCOM file.
    ''' </summary>
    Public Sub CheckDataFile()
        Dim boOk As Boolean = Not boGdzErr AndAlso sGedFile <> "" AndAlso IO.File.Exists(sGedFile)
        ' Pink only marks a file that was chosen but cannot be used; with no file chosen yet, the
        ' box keeps its neutral colour.
        txtGedDatei.BackColor = IIf(boOk OrElse sDatFile = "", SystemColors.Control, Color.Pink)
        cmdEditGed.Enabled = boOk
        cmdEditHead.Enabled = boOk
        If boOk Then
            tabBase.SelectTab(0)
        ElseIf sDatFile <> "" Then
            WriteTss(Base.InsDat(lMb(33), "ged", "", "", ""))
        End If
    End Sub

    Private Sub CmdValid_Click(sender As Object, e As EventArgs) Handles cmdValid.Click
        ValidGed()
    End Sub

    ''' <summary>
    ''' The whole check: read the GEDCOM (GedEin), the other checks and the date checks (ValiData),
    ''' the log, the date conflict list and the to-do file name.
    ''' </summary>
    Public Sub ValidGed()
        ' Stops before any list or log is touched when there is no GEDCOM file to read.
        If sGedFile = "" OrElse Not IO.File.Exists(sGedFile) Then
            txtGedDatei.BackColor = Color.Pink
            WriteTss(Base.InsDat(lMb(33), "ged", "", "", ""))
            Exit Sub
        End If
        ' At least one of the two check families must be switched on, or there is nothing to do.
        If Not (chkDate.Checked OrElse chkOthOption.Checked) Then
            WriteTss(lMs(6))
            Exit Sub
        End If
        If Not boDateFile Then DateLiFuss()
        boGedErr = False
        boCancel = False
        ' The header must read cleanly: boGedErr is reset just above, so a failure here always
        ' comes from this run.
        CheckHeaderData()
        If boGedErr Then Exit Sub
        PrepOptions()
        lstOut.Items.Clear()
        lstDate1.Items.Clear()
        lstDate2.Items.Clear()
        ' All result lists are emptied so that a second run on the same form does not pile onto
        ' the previous results.
        For Each a As ArrayList In {aErrMsg, aRecIdE, aRecIdElin, aRecIdP, aRecIdR, aRecIdRlin, aRecIds, aRec0, aIndiId, aNoDaTxt, aMultiRec,
                                    arrMultTagI, arrMultTagF, arrMissTagI, arrMissTagF, arrSpecTag, arrMissType, arrMissSubTag, arrMissText, arrInvText, arrFilePath}
            a.Clear()
        Next
        Array.Clear(kLogO, 0, kLogO.Length)
        Array.Clear(kLogD, 0, kLogD.Length)
        iLogG = 0 : kLogG = 0 : kLogA = 0 : iAnzGd = 0 : iAnzD = 0 : iShowD = 0
        ' A value of 0 in nudListOut means no limit on output lines.
        iMaxOut = CInt(IIf(nudListOut.Value > 0, nudListOut.Value, Integer.MaxValue))
        iMaxD = 500
        ' Room for 501 conflicts (indices 0 to 500) in both the numbers and the check codes.
        ReDim iDate(1, iMaxD) : ReDim sDateChk(1, iMaxD)
        iRecEda = 0 : iMaxEda = 50
        ' Four rows per entry and 51 entries to start; PrepDateData later trims this to iRecEda
        ' entries before sorting.
        ReDim sEda(3, iMaxEda)
        sValiPath = IO.Path.GetDirectoryName(sDatFile)
        ' Output names sit beside the chosen file. For example, C:\x\fam.ged gives
        ' C:\x\fam_val.log and C:\x\fam_date.html.
        Dim sNam As String = sValiPath & "\" & IO.Path.GetFileNameWithoutExtension(sDatFile)
        sLogFile = sNam & "_val.log"
        sDateFile = sNam & "_date.html"
        ' WriteOut writes into oLogFile, so the log must be open before the first WriteOut call
        ' below.
        oLogFile = Base.FileOpen4Write(sLogFile, True)
        WriteOut(Base.InsDat(lMs(9), PgmName & " " & PgmVer, sDatFile, cmbGvsdDatei.Text, Now.ToString), False)
        tabBase.SelectTab(tabResult)
        ' Fills the shared tables that both ValiData checks read; a read error sets boGedErr and
        ' ends the run here.
        Ged.GetGedData(sGedFile)
        If boGedErr Then Exit Sub
        If chkOthOption.Checked Then Vali.CheckOtherOptions()
        If chkDate.Checked Then
            ' The order matters: PrepDateData builds the sorted lookup tables from the data just
            ' read, and FillNoDatList sorts the exception list before CheckDates searches it.
            PrepDateData()
            FillNoDatList()
            Vali.CheckDates()
        End If
        If aErrMsg.Count > 0 Then
            WriteOut(vbCrLf & lMs(11), False)
            For Each s As String In aErrMsg
                WriteOut(s, False)
            Next
        End If
        ' Adds a per-code summary of the conflicts, and only when there was at least one.
        If iAnzD > 0 Then WriteOut(vbCrLf & lMs(54) & vbCrLf & OutDateFailList("T"c), False)
        ' The total shown is the sum of both log counters, with the number of date conflicts given
        ' separately.
        WriteOut(vbCrLf & Base.InsDat(lMs(12), (iLogG + kLogG).ToString("#,##0"), iAnzD.ToString("#,##0"), sLogFile, ""), False)
        ' Closed before the log buttons are enabled, so the editor opens a finished file.
        oLogFile.Close()
        cmdEditLog.Enabled = True
        cmdDelLog.Enabled = True
        InitTabList()
        VisibilityOfDateButtons()
        sGedFiNaN = GetFiNaM()
        pnlTodoSave.Enabled = iAnzD > 0
        ' The to-do file is written automatically only when auto-save is on, the new-file group is
        ' usable, and there are conflicts (or old to-dos are to be removed).
        If chkAutoSaveTodo.Checked AndAlso grpGedNeu.Enabled AndAlso (iAnzD > 0 OrElse chkDelTodo.Checked) Then ReadWriteGedData(sGedFiNaN)
        If iAnzD > 0 Then tabBase.SelectTab(tabDate)
        WriteTss(Base.InsDat(lMs(12), (iLogG + kLogG).ToString("#,##0"), iAnzD.ToString("#,##0"), sLogFile, ""))
    End Sub

    ''' <summary>
    ''' Reads version and character set from the HEAD; the role tag of ASSO follows the version.
    ''' </summary>
    Private Sub CheckHeaderData()
        Dim bFC As Byte
        Dim sCharSet As String = ""
        Dim sSour As String = ""
        ' A true result from Base.CheckPgmFolder ends the check before the header is read.
        If Base.CheckPgmFolder(sGedFile, sAppDir, lMb(87), lMb(10)) Then
            boGedErr = True
            Exit Sub
        End If
        boGedErr = Base.GetHeadData_G7(sGedFile, iCntGedMax, bCharSet, sCharSet, sSour, bFC, lMs(11), lMb(13), sGedVers)
        If boGedErr Then
            txtGedDatei.BackColor = Color.Pink
            WriteTss(lMb(82))
            Exit Sub
        End If
        ' Only character-set code 0 sets boUtf8RW.
        boUtf8RW = (bCharSet = 0)
        ' A plain string comparison: a version of "7.0" gives " ROLE" and "5.5.1" gives " RELA".
        ' The tag keeps its leading space.
        sRelaRole = CStr(IIf(sGedVers >= "7", " ROLE", " RELA"))
    End Sub

    ''' <summary>
    ''' Copies the options of the form into the shared switches and lists that GedEin and
    ''' ValiData read.
    ''' </summary>
    Public Sub PrepOptions()
        ' Every flag derived from the other-check boxes is ANDed with boOth, so turning the main
        ' box off disables them all, whatever the sub-boxes show.
        Dim boOth As Boolean = chkOthOption.Checked
        boMultTagI = boOth AndAlso (chkMultName.Checked OrElse chkMultBCDB.Checked OrElse chkMultEF.Checked OrElse chkMultOth.Checked OrElse chkMultFamc.Checked OrElse chkMultTag1.Checked)
        boMultTagF = boOth AndAlso (chkMultMD.Checked OrElse chkMultEF.Checked OrElse chkMultOth.Checked OrElse chkMultTag1.Checked)
        boMissTagI = boOth AndAlso (chkMissFamSC.Checked OrElse chkMissSex.Checked)
        boMissTagF = boOth AndAlso (chkMissHWC.Checked OrElse chkHWC1.Checked OrElse chkMissHW.Checked OrElse chkHW1C.Checked)
        boSpecTag = boOth AndAlso (chkResn.Checked OrElse chkSexU.Checked OrElse chkVoid.Checked)
        boMissType = boOth AndAlso chkMissType.Checked
        boMissSubTag = boOth AndAlso chkMissSubTag.Checked
        boMultiRec = boOth AndAlso (chkNoteRec.Checked OrElse chkSourRec.Checked OrElse chkOthrRec.Checked)
        boEmptyRec = boOth AndAlso chkEmptyRec.Checked
        ' Builds a Like pattern from the character set. With "$%" the pattern is "*[$%]*", which
        ' matches any name containing one of them; with rdbMult it becomes "*[$%][$%]*", which
        ' needs two such characters side by side.
        Dim sCh As String = "[" & txtNamSpecChar.Text & "]"
        sNamSpecChar = "*" & sCh & IIf(rdbMult.Checked, sCh, "") & "*"
        ' The lengths are stored next to the texts; an empty text gives length 0.
        sEliVn = txtEli_Vn.Text : iEliVn = sEliVn.Length
        sEliNn = txtEli_Nn.Text : iEliNn = sEliNn.Length
        sEliOn = txtEli_On.Text : iEliOn = sEliOn.Length
        boSkipDateErr = chkSkipDateErr.Checked
        boIdOpt = chkIdOpt.Checked AndAlso txtIdOpt.Text.Length > 0
        ' With an option tag given, the stored text is level 1 plus the prepared tag name; without
        ' one, it is "-".
        sIdOpt = CStr(IIf(boIdOpt, "1 " & PrepTagName(txtIdOpt.Text), "-"))
        boLogBirtOut = chkLogBirtOut.Checked
        boReadFam = True
        sDatR(0) = DateRangeText(txtDateFrom.Text)
        sDatR(1) = DateRangeText(txtDateTo.Text)
        ' The range check is on only with at least one event box ticked and two valid bounds in
        ' order. Because both are in the fixed form yyyy.mm.dd, comparing the strings orders them
        ' by date.
        boChkDateRange = chkDate.Checked AndAlso (chkDateBirtFT.Checked OrElse chkDateChrFT.Checked OrElse chkDateDeatFT.Checked OrElse chkDateBuriFT.Checked) AndAlso sDatR(0) <> "" AndAlso sDatR(1) <> "" AndAlso sDatR(0) <= sDatR(1)
        boChkMissDateI = chkMissDatesBC1.Checked OrElse chkMissDatesBC2.Checked OrElse chkMissDatesDB1.Checked OrElse chkMissDatesDB2.Checked OrElse chkMissDatesBCDB.Checked
        boChkMissDateF = chkMissDatesM.Checked OrElse chkMissDatesD.Checked
        boChkMissDate = boChkMissDateI OrElse boChkMissDateF
        boChkMissDateTag = chkMissDatesTag.Checked AndAlso chkMissDatesTag.Enabled
        boMissDatesSurn = chkMissDatesSurn.Checked
        ' Names are compared in lower case and split on ';'. iSurn is 0 whenever the surname
        ' filter is off, which leaves the name list unused.
        sArrSurn = txtMissDatesSurn.Text.ToLower.Split(";"c)
        iSurn = CInt(IIf(boMissDatesSurn, sArrSurn.Length, 0))
        ' A cut-off date in the form yyyy.MM.dd: the current month and day, moved back by the
        ' number of years set in nudMissDatesDB. For example, a setting of 100 gives the same day
        ' 100 years earlier.
        sMissDateAge = (Now.Year - CInt(nudMissDatesDB.Value)).ToString("0000") & Now.ToString(".MM.dd")
        GetNameSkip()
        ' Each text box becomes its own list; the last argument selects how TextBox2ArrayList
        ' treats its entries.
        TextBox2ArrayList(txtDateSkip1.Text, aDateSkip1, "1"c)
        TextBox2ArrayList(txtDateSkip2.Text, aDateSkip2, "2"c)
        TextBox2ArrayList(txtChangeDate.Text, aChangeSkip, "C"c)
        TextBox2ArrayList(txtMultTag1.Text, aMultTag1, "M"c)
        TextBox2ArrayList(txtMultOthSkip.Text, aMultOthSkip, "G"c)
        TextBox2ArrayList(txtMultEfSkip.Text, aMultEfSkip, "T"c)
        TextBox2ArrayList(txtRelaSkip.Text, aRelaSkip, "T"c)
        TextBox2ArrayList(txtTagDateMarrBef.Text, aMarrTagBef, "F"c)
        TextBox2ArrayList(txtTagDateMarrAft.Text, aMarrTagAft, "F"c)
        TextBox2ArrayList(txtTypDateMarrBef.Text, aMarrTypBef, "Y"c)
        TextBox2ArrayList(txtTypDateMarrAft.Text, aMarrTypAft, "Y"c)
        ' An empty list switches its part of the marriage-tag test off.
        boMarrTagBef = aMarrTagBef.Count > 0
        boMarrTagAft = aMarrTagAft.Count > 0
        boMarrTypBef = aMarrTypBef.Count > 0
        boMarrTypAft = aMarrTypAft.Count > 0
        boMarrTag = chkDate.Checked AndAlso chkDateMarr.Checked AndAlso (boMarrTagBef OrElse boMarrTagAft)
        boMarrTyp = chkDate.Checked AndAlso chkDateMarr.Checked AndAlso (boMarrTypBef OrElse boMarrTypAft)
        boMarrTagTyp = boMarrTag OrElse boMarrTyp
        ' Reset on every run, so no match from an earlier check carries over.
        boMarrFound = False
    End Sub

    ''' <summary>
    ''' "yyyymmdd" (8 digits) gives "yyyy.mm.dd"; anything else gives "".
    ''' </summary>
    Public Function DateRangeText(ByVal sTxt As String) As String
        ' Inserting at 6 first keeps position 4 valid for the second insert: "18000101" becomes
        ' "180001.01" and then "1800.01.01". Any text other than exactly eight digits gives "".
        If sTxt Like "########" Then Return sTxt.Insert(6, ".").Insert(4, ".")
        Return ""
    End Function

    Private Sub TxtDateRange_TextChanged(sender As Object, e As EventArgs) Handles txtDateFrom.TextChanged, txtDateTo.TextChanged
        ' Compares the raw eight-digit texts; for equal-length digit strings this matches date
        ' order. Red marks a range that PrepOptions would ignore.
        Dim boOk As Boolean = DateRangeText(txtDateFrom.Text) <> "" AndAlso DateRangeText(txtDateTo.Text) <> "" AndAlso txtDateFrom.Text <= txtDateTo.Text
        txtDateFrom.ForeColor = IIf(boOk, SystemColors.WindowText, Color.Red)
        txtDateTo.ForeColor = txtDateFrom.ForeColor
        lblDateForm.ForeColor = txtDateFrom.ForeColor
    End Sub

    ''' <summary>
    ''' Builds the lookup tables of the date checks: known birth/death, families by partner,
    ''' children by mother, events by person and the associations by associated person.
    ''' </summary>
    Public Sub PrepDateData()
        Dim i, k As Integer
        For i = 0 To iRecId - 1
            ' Index 2 holds the birth date and index 6 the death date; a value equal to sDat0
            ' counts as unknown.
            boDaI(4, i) = sDaI(2, i) <> sDat0
            boDaI(5, i) = sDaI(6, i) <> sDat0
            ' Cleared here so that the loop at the end can rebuild the association text for every
            ' run.
            sDaI(19, i) = ""
        Next
        ' Two columns per family, one per partner. Math.Max keeps one column when there are no
        ' families, so the array is never empty.
        ReDim iD2ReP(1, Math.Max(2 * iRecFd - 1, 0))
        For i = 0 To iRecFd - 1
            ' For example, family 3 with husband 10 and wife 12 fills columns 6 and 7 with (3, 10)
            ' and (3, 12).
            iD2ReP(0, 2 * i) = i : iD2ReP(1, 2 * i) = iDaF(1, i)
            iD2ReP(0, 2 * i + 1) = i : iD2ReP(1, 2 * i + 1) = iDaF(2, i)
        Next
        ' The sort is skipped when there are no families, since the range 0 to -1 would be
        ' invalid.
        If iRecFd > 0 Then Base.SortInt_2Z(iD2ReP, 0, 2 * iRecFd - 1, 1, 0, True)
        ReDim iD2RpM(1, Math.Max(iRecId - 1, 0))
        For i = 0 To iRecId - 1
            iD2RpM(0, i) = i : iD2RpM(1, i) = iDaI(1, i)
        Next
        If iRecId > 0 Then Base.SortInt_2Z(iD2RpM, 0, iRecId - 1, 1, 0, True)
        ' iEda is sized to match the filled event rows. sEda is cut to exactly iRecEda entries, so
        ' the sort does not reach unused slots.
        ReDim iEda(0, Math.Max(iRecEda - 1, 0))
        If iRecEda > 0 Then
            ReDim Preserve sEda(3, iRecEda - 1)
            Base.SortString_2Z(sEda, 0, iRecEda - 1, 2, 0, True)
            For i = 0 To iRecEda - 1
                ' Column 2 of each sorted event row is stored as a number in the same position.
                iEda(0, i) = CInt(sEda(2, i))
            Next
        End If
        ' Each association entry has a one-character type at position 0 and, from position 2 on,
        ' parts separated by "¤", whose fields are separated by ';'.
        For i = 0 To aAssoDat.Count - 1
            Dim sA() As String = CStr(aAssoDat(i)).Split(";"c)
            For Each sE As String In CStr(aAssoDat(i)).Substring(2).Split("¤"c)
                sA = sE.Split(";"c)
                k = aIndiId.IndexOf(sA(0))
                ' Parts whose person is unknown, or that have fewer than four fields, are skipped.
                ' For example, with aAssoId "@I2@" and parts "@I7@;a;b;c" and "@I9@;d", person
                ' @I7@ gets "type;@I2@;a;b;c" and the second part is dropped.
                If k > -1 AndAlso sA.Length > 3 Then
                    sDaI(19, k) &= IIf(sDaI(19, k) = "", "", "¤") & CStr(aAssoDat(i)).Substring(0, 1) & ";" & CStr(aAssoId(i)) & ";" & sA(1) & ";" & sA(2) & ";" & sA(3)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Lists the date checks that found conflicts with their number: "H" as HTML lines, any other
    ''' type as text lines.
    ''' </summary>
    Public Function OutDateFailList(ByVal cTyp As Char) As String
        ' One counter per known code. Only the first iAnzD conflicts are counted, and codes not
        ' found in sDatFC are ignored.
        Dim iCnt(sDatFC.Length - 1) As Integer
        Dim s As String = ""
        For i As Integer = 0 To iAnzD - 1
            Dim j As Integer = Array.IndexOf(sDatFC, sDateChk(0, i))
            If j > -1 Then iCnt(j) += 1
        Next
        ' Output follows the order of sDatFC, not the order in which conflicts were found; codes
        ' with a count of 0 are left out.
        For j As Integer = 0 To sDatFC.Length - 1
            If iCnt(j) > 0 Then
                s &= CStr(IIf(cTyp = "H"c, "&nbsp;&nbsp;", "  ")) & sDatFC(j) & ": " & sDatFcDesc(j) & " - " & iCnt(j).ToString("#,##0") & CStr(IIf(cTyp = "H"c, "<br>", vbCrLf))
            End If
        Next
        Return s
    End Function

    Public Sub VisibilityOfDateButtons()
        Dim iStep() As Integer = {1, 5, 20, 100, 500}
        Dim cmdA() As Button = {cmdAddDa1, cmdAddDa2, cmdAddDa3, cmdAddDa4, cmdAddDa5}
        Dim cmdS() As Button = {cmdSubDa1, cmdSubDa2, cmdSubDa3, cmdSubDa4, cmdSubDa5}
        For i As Integer = 0 To 4
            ' A step button appears only when there are more conflicts than its step. For example,
            ' 30 conflicts show the steps 1, 5 and 20 but hide 100 and 500.
            cmdA(i).Visible = iAnzD > iStep(i)
            cmdS(i).Visible = iAnzD > iStep(i)
        Next
        cmdCopyDat.Enabled = iAnzD > 0
        cmdCopyAllDat.Enabled = iAnzD > 0
        cmdNoDat.Enabled = iAnzD > 0
        cmdZielDate.Enabled = iAnzD > 0
        ' The browse button depends on the HTML file existing, not on the conflict count.
        cmdBrowseDat.Enabled = sDateFile <> "" AndAlso IO.File.Exists(sDateFile)
    End Sub

#End Region

#Region " Date conflicts: stepping and view"

    ''' <summary>
    ''' Shows conflict number idx (0-based), kept within the list.
    ''' </summary>
    Public Sub ShowDate(ByVal idx As Integer)
        If iAnzD = 0 Then Exit Sub
        ' Out-of-range targets are clamped. With 30 conflicts, -3 shows the first one and 40 shows
        ' the last one (index 29).
        iShowD = Math.Max(0, Math.Min(iAnzD - 1, idx))
        WriteOutLst()
        cmdBrowseDat.Enabled = IO.File.Exists(sDateFile)
    End Sub

    Private Sub CmdStepDa_Click(sender As Object, e As EventArgs) Handles cmdAddDa1.Click, cmdAddDa2.Click, cmdAddDa3.Click, cmdAddDa4.Click, cmdAddDa5.Click,
                                                                         cmdSubDa1.Click, cmdSubDa2.Click, cmdSubDa3.Click, cmdSubDa4.Click, cmdSubDa5.Click
        ' The button caption is parsed as a number and added, so a subtract button moves backwards
        ' only if its caption is negative.
        ShowDate(iShowD + CInt(CType(sender, Button).Text))
    End Sub

    Private Sub CmdZielDate_Click(sender As Object, e As EventArgs) Handles cmdZielDate.Click
        If IsNumeric(txtZielDat.Text) Then
            ' The user enters a 1-based number; ShowDate clamps any value outside 1 to iAnzD.
            ShowDate(CInt(txtZielDat.Text) - 1)
        Else
            WriteTss("!" & lMs(35) & "1 - " & iAnzD)
        End If
    End Sub

    Private Sub CmdFontDate_Click(sender As Object, e As EventArgs) Handles cmdIncDate.Click, cmdDecDate.Click
        iFontSize = NewFontSize(iFontSize, sender Is cmdIncDate)
        ListBoxSetup(iFontSize)
    End Sub

    Public Sub ListBoxSetup(ByVal iSize As Integer)
        For Each l As ListBox In {lstOut, lstDate1, lstDate2}
            l.Font = New Font(l.Font.FontFamily, iSize)
            ' Owner-drawn lists with fixed-height items keep their old item height after a font
            ' change, so it is set from the new font.
            If l.DrawMode = DrawMode.OwnerDrawFixed Then l.ItemHeight = l.Font.Height
        Next
    End Sub

    ''' <summary>
    ''' The date lists are drawn by the program: a marked date (aColD1/aColD2: 1 or 2) gets its
    ''' colour from cColF.
    ''' </summary>
    Private Sub LstDate_DrawItem(sender As Object, e As DrawItemEventArgs) Handles lstDate1.DrawItem, lstDate2.DrawItem
        ' An index of -1 occurs for an empty list, and nothing is drawn then.
        If e.Index < 0 Then Exit Sub
        Dim lst As ListBox = CType(sender, ListBox)
        Dim aCol As ArrayList = CType(IIf(sender Is lstDate1, aColD1, aColD2), ArrayList)
        ' Lines beyond the colour list are drawn in the normal colour, index 0.
        Dim iCol As Integer = If(e.Index < aCol.Count, CInt(aCol(e.Index)), 0)
        e.DrawBackground()
        ' A selected line always uses the highlight text colour, whatever its mark.
        Dim c As Color = CType(IIf((e.State And DrawItemState.Selected) = DrawItemState.Selected, SystemColors.HighlightText, cColF(iCol)), Color)
        Using br As New SolidBrush(c)
            e.Graphics.DrawString(lst.Items(e.Index).ToString, e.Font, br, e.Bounds.X, e.Bounds.Y)
        End Using
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' FK, FP, P and K show the families of the person (as child, as partner), their partners and
    ''' children; the B buttons switch the view off again.
    ''' </summary>
    Private Sub CmdFamDa_Click(sender As Object, e As EventArgs) Handles cmdFamcDa.Click, cmdFamcDaB.Click, cmdFamsDa.Click, cmdFamsDaB.Click,
                                                                        cmdHWDa.Click, cmdHWDaB.Click, cmdChilDa.Click, cmdChilDaB.Click
        ' A show button turns its view on, its B button turns it off, and any other button leaves
        ' it as it was. For example, pressing cmdFamsDa while the child view is on keeps both
        ' views on.
        boFamcDa = (sender Is cmdFamcDa) OrElse (boFamcDa AndAlso sender IsNot cmdFamcDaB)
        boFamsDa = (sender Is cmdFamsDa) OrElse (boFamsDa AndAlso sender IsNot cmdFamsDaB)
        boHWDa = (sender Is cmdHWDa) OrElse (boHWDa AndAlso sender IsNot cmdHWDaB)
        boChilDa = (sender Is cmdChilDa) OrElse (boChilDa AndAlso sender IsNot cmdChilDaB)
        cmdFamcDa.Visible = Not boFamcDa : cmdFamcDaB.Visible = boFamcDa
        cmdFamsDa.Visible = Not boFamsDa : cmdFamsDaB.Visible = boFamsDa
        cmdHWDa.Visible = Not boHWDa : cmdHWDaB.Visible = boHWDa
        cmdChilDa.Visible = Not boChilDa : cmdChilDaB.Visible = boChilDa
        ' The conflict on screen is redrawn only when conflicts exist.
        If iAnzD > 0 Then WriteOutLst()
    End Sub

#End Region

#Region " Options"

    ''' <summary>
    ''' The date option groups are usable only while dates are checked.
    ''' </summary>
    Private Sub ChkDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkDate.CheckedChanged
        For Each g As GroupBox In {grpDateDef, grpDateRange, grpDateDeat, grpDateMarr, grpDateTodo, grpTagNameExp}
            g.Enabled = chkDate.Checked
        Next
    End Sub

    Private Sub ChkOthOption_CheckedChanged(sender As Object, e As EventArgs) Handles chkOthOption.CheckedChanged
        ' The other-check tab and chkLZvGrp follow the main switch.
        tabOthOpt.Enabled = chkOthOption.Checked
        chkLZvGrp.Enabled = chkOthOption.Checked
    End Sub

    Private Sub ChkEli_CheckedChanged(sender As Object, e As EventArgs) Handles chkEli_Vn.CheckedChanged, chkEli_Nn.CheckedChanged, chkEli_On.CheckedChanged
        txtEli_Vn.Enabled = chkEli_Vn.Checked
        txtEli_Nn.Enabled = chkEli_Nn.Checked
        txtEli_On.Enabled = chkEli_On.Checked
    End Sub

    Private Sub ChkNam_CheckedChanged(sender As Object, e As EventArgs) Handles chkNamSpecChar.CheckedChanged, chkNamText.CheckedChanged
        pnlNamSpecChar.Enabled = chkNamSpecChar.Checked
        txtNamText.Enabled = chkNamText.Checked
    End Sub

    ''' <summary>
    ''' Checks every box of the button's group, or clears them all when all are checked.
    ''' </summary>
    Private Sub CmdOnOf_Click(sender As Object, e As EventArgs) Handles cmdDatDefOnOf.Click, cmdOpt2ffOnOf.Click, cmdOpt2ftOnOf.Click,
                                                                      cmdOpt2mtOnOf.Click, cmdOpt2rOnOf.Click, cmdOpt2wOnOf.Click
        ' Only check boxes that are direct children of the button's parent are affected.
        Dim grp As Control = CType(sender, Control).Parent
        Dim boAll As Boolean = True
        For Each c As Control In grp.Controls
            ' For example, with 3 of 4 boxes checked, boAll stays False and the second loop checks
            ' all 4; a second click then clears them.
            If TypeOf c Is CheckBox AndAlso Not CType(c, CheckBox).Checked Then boAll = False
        Next
        For Each c As Control In grp.Controls
            If TypeOf c Is CheckBox Then CType(c, CheckBox).Checked = Not boAll
        Next
    End Sub

    Private Sub CmdDateMarr_Click(sender As Object, e As EventArgs) Handles cmdDateMarr.Click
        ' Fills the marriage tag lists with a preset set of tags and clears both type lists.
        txtTagDateMarrBef.Text = "ENGA;MARB;MARC;MARL;MARS"
        txtTagDateMarrAft.Text = "ANUL;DIVF"
        txtTypDateMarrBef.Text = ""
        txtTypDateMarrAft.Text = ""
    End Sub

#End Region

#Region " Files: definition, HEAD, GEDCOM, log, help"

    ''' <summary>
    ''' Writes the definition (all options of the form by group) as text into sListFile.
    ''' </summary>
    Public Sub ListGvsd()
        ' The definition name gets ".txt" appended, so "a.gvsd" is listed into "a.gvsd.txt"; with
        ' no definition chosen, a default name in the ini folder is used.
        sListFile = CStr(IIf(cmbGvsdDatei.Text = "", sGedIniDir & "\GedcomValid.gvsd", cmbGvsdDatei.Text)) & ".txt"
        oFiWl = Base.FileOpen4Write(sListFile, True)
        oFiWl.WriteLine(lMs(1) & " - " & PgmName & " " & PgmVer & " - " & Now.ToString)
        oFiWl.WriteLine(lMb(90) & cmbGvsdDatei.Text)
        ListAus("", lMs(83) & sDatFile)
        For Each tp As TabPage In tabBase.TabPages
            ' The result and date tabs hold output, not options, so they are left out.
            If tp IsNot tabResult AndAlso tp IsNot tabDate Then ListCtrl(tp, "")
        Next
        ListAus(vbCrLf & grpSkipName.Text & ":", GetLiBoDef(lstSkipName))
        oFiWl.Close()
        WriteTss(Base.InsDat(lMs(2), sListFile, "", "", ""))
    End Sub

    Private Sub ListCtrl(ByVal cP As Control, ByVal sInd As String)
        For Each c As Control In cP.Controls
            ' TabPage derives from Panel, so it has to be tested here, before the Panel branch, to
            ' get its own header and a deeper indent.
            If TypeOf c Is GroupBox OrElse TypeOf c Is TabPage Then
                ListAus(vbCrLf & sInd & "[" & RemoveCrLf(c.Text) & "]", "")
                ListCtrl(c, sInd & "   ")
            ElseIf TypeOf c Is CheckBox Then
                oFiWl.WriteLine(sInd & CStr(IIf(CType(c, CheckBox).Checked, "[x] ", "[ ] ")) & RemoveCrLf(c.Text))
            ElseIf TypeOf c Is NumericUpDown Then
                ' The first three characters of the control name are dropped, so "nudListOut" is
                ' written as "ListOut".
                oFiWl.WriteLine(sInd & c.Name.Substring(3) & " = " & CType(c, NumericUpDown).Value)
            ElseIf TypeOf c Is TextBox AndAlso c.Text <> "" Then
                oFiWl.WriteLine(sInd & c.Name.Substring(3) & " = " & RemoveCrLf(c.Text))
            ElseIf TypeOf c Is Panel OrElse TypeOf c Is TabControl Then
                ListCtrl(c, sInd)
            End If
        Next
    End Sub

    Private Sub CmdEditGed_Click(sender As Object, e As EventArgs) Handles cmdEditGed.Click
        Base.EditFile(sGedFile, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    ''' <summary>
    ''' Copies the HEAD record into HeadTmp.txt beside the GEDCOM file and opens it.
    ''' </summary>
    Private Sub CmdEditHead_Click(sender As Object, e As EventArgs) Handles cmdEditHead.Click
        If Not IO.File.Exists(sGedFile) Then
            WriteTss(Base.InsDat(lMb(33), "ged", "", "", ""))
            Exit Sub
        End If
        Dim sFina As String = IO.Path.GetDirectoryName(sGedFile) & "\HeadTmp.txt"
        Dim oRd As IO.StreamReader = Base.FileOpen4Read(sGedFile, True)
        Dim oWr As IO.StreamWriter = Base.FileOpen4Write(sFina, True)
        ' The first line is copied unconditionally, and copying then stops at the next line that
        ' starts a level-0 record.
        Dim sLine As String = oRd.ReadLine
        oWr.WriteLine(sLine)
        sLine = oRd.ReadLine
        Do Until sLine Is Nothing OrElse sLine.TrimStart.StartsWith("0")
            oWr.WriteLine(sLine)
            sLine = oRd.ReadLine
        Loop
        oRd.Close()
        oWr.Close()
        Base.EditFile(sFina, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditLog_Click(sender As Object, e As EventArgs) Handles cmdEditLog.Click
        Base.EditFile(sLogFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdDelLog_Click(sender As Object, e As EventArgs) Handles cmdDelLog.Click
        If sLogFile <> "" AndAlso IO.File.Exists(sLogFile) Then
            DeleteFile(sLogFile, "cmdDelLog")
            WriteTss(Base.InsDat(lMb(85), sLogFile, "", "", ""))
        End If
        ' Both log buttons are disabled even when there was no file to delete.
        cmdEditLog.Enabled = False
        cmdDelLog.Enabled = False
    End Sub

    Private Sub CmdHilfe_Click(sender As Object, e As EventArgs) Handles cmdHilfe.Click
        ' The manual's file name is built from a message template and the number 4, then looked
        ' for in the program folder.
        Dim sFile As String = Base.InsDat(lMb(2), "4")   ' manual 4 of the tools
        Dim sFina As String = sAppDir & "\" & sFile
        If IO.File.Exists(sFina) Then
            Try
                Process.Start(sFina)
            Catch ex As Exception
                WriteTss("!" & Base.InsDat(lMb(6), "cmdHilfe", "Process.Start", "", "") & ex.Message)
            End Try
        Else
            WriteTss("!" & Base.InsDat(lMb(1), sFile, sAppDir, "", ""))
        End If
    End Sub

    Private Sub CmdHome_Click(sender As Object, e As EventArgs) Handles cmdHome.Click
        Try
            Process.Start(sHomeP)
        Catch ex As Exception
            WriteTss("!" & Base.InsDat(lMb(6), "cmdHome", "Process.Start(" & sHomeP & ")", "", "") & ex.Message)
        End Try
    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Only a flag is set here; ValidGed resets it to False at the start of each run.
        boCancel = True
        WriteTss(lMb(26))
    End Sub

#End Region

#Region " Exception list NoDat"

    ''' <summary>
    ''' Sorts the exception list (WriteLogDI searches it with BinarySearch) and shows it.
    ''' </summary>
    Public Sub FillNoDatList()
        ' Sorting is required, since a later lookup uses binary search on this list.
        arrNoDat.Sort()
        iNoDat = arrNoDat.Count
        lstDataOut.BeginUpdate()
        lstDataOut.Items.Clear()
        For Each s As String In arrNoDat
            ' Stored entries keep "¤" as the separator; only the shown text replaces it with " |
            ' ".
            lstDataOut.Items.Add(s.Replace("¤", " | "))
        Next
        lstDataOut.EndUpdate()
        pnlDelFC.Enabled = iNoDat > 0
        cmdNoDat.Text = "NoDat: " & iNoDat
        lblNoDatInFile.Text = iNoDat & lMs(88)
    End Sub

    ''' <summary>
    ''' Takes the conflict on screen into the exception list, so later checks skip it.
    ''' </summary>
    Public Sub AddNoDat()
        ' Nothing is added when there is no conflict or when the shown index has no exception
        ' text.
        If iAnzD = 0 OrElse iShowD >= aNoDaTxt.Count Then Exit Sub
        ' A duplicate is rejected with a message, so each exception appears only once.
        If arrNoDat.IndexOf(aNoDaTxt(iShowD)) > -1 Then
            WriteTss(lMs(17))
            Exit Sub
        End If
        arrNoDat.Add(aNoDaTxt(iShowD))
        ' boAddNoDat marks the list as changed since it was loaded or saved.
        boAddNoDat = True
        FillNoDatList()
        WriteTss(Base.InsDat(lMs(89), CStr(iShowD + 1), "", "", ""))
    End Sub

    Private Sub CmdNoDat_Click(sender As Object, e As EventArgs) Handles cmdNoDat.Click
        AddNoDat()
    End Sub

    Private Sub CmdNoDatShow_Click(sender As Object, e As EventArgs) Handles cmdNoDatShow.Click
        FillNoDatList()
        tabBase.SelectTab(tabFile)
    End Sub

    Private Sub CmdNoDatSpeicher_Click(sender As Object, e As EventArgs) Handles cmdNoDatSpeicher.Click
        ' A file is asked for only the first time; later saves write to the same sNoDatFile. The
        ' suggested name is the data file name with ".noda".
        If sNoDatFile = "" Then
            fileSave.Filter = lFd(2)
            fileSave.FileName = IO.Path.GetFileNameWithoutExtension(sDatFile) & ".noda"
            If fileSave.ShowDialog <> DialogResult.OK Then
                WriteTss(lMb(26))
                Exit Sub
            End If
            sNoDatFile = fileSave.FileName
        End If
        PutNodaData()
        txtNoDatDatei.Text = sNoDatFile
    End Sub

    Private Sub CmdNoDatLade_Click(sender As Object, e As EventArgs) Handles CmdNoDatLade.Click
        fileLade.Filter = lFd(2)
        fileLade.FileName = sNoDatFile
        If fileLade.ShowDialog <> DialogResult.OK Then
            WriteTss(lMb(26))
            Exit Sub
        End If
        sNoDatFile = fileLade.FileName
        txtNoDatDatei.Text = sNoDatFile
        ' InitNodaData runs first, then GetNodaData reads the chosen file, and FillNoDatList then
        ' sorts and shows the result.
        InitNodaData()
        GetNodaData()
        FillNoDatList()
    End Sub

    ''' <summary>
    ''' Reset: empties the list and forgets its file.
    ''' </summary>
    Private Sub CmdInitNoDat_Click(sender As Object, e As EventArgs) Handles cmdInitNoDat.Click
        InitNodaData()
        sNoDatFile = ""
        txtNoDatDatei.Text = ""
        ' The shown list is cleared directly, without FillNoDatList, so the count labels are not
        ' refreshed here.
        lstDataOut.Items.Clear()
    End Sub

    ''' <summary>
    ''' Clear: removes all entries; file name and header lines stay for the next save.
    ''' </summary>
    Private Sub CmdClearNoDat_Click(sender As Object, e As EventArgs) Handles cmdClearNoDat.Click
        arrNoDat.Clear()
        boAddNoDat = True
        ' Marking the list as changed lets the emptied list be saved over the file.
        FillNoDatList()
    End Sub

    ''' <summary>
    ''' Lists all date check codes with their explanation; the selected one comes first.
    ''' </summary>
    Private Sub CmdExplFc_Click(sender As Object, e As EventArgs) Handles cmdExplFc.Click
        Dim nForm As New FrmShowFc
        nForm.Text = cmdExplFc.Text
        For i As Integer = 0 To sDatFC.Length - 1
            nForm.lstShow.Items.Add(sDatFC(i) & " - " & sDatFcDesc(i))
        Next
        nForm.lblFcCnt.Text = Base.InsDat(lMs(163), CStr(sDatFC.Length), "", "", "")
        ' The first two characters of the selected exception are taken as its code. A code not
        ' found gives -1, which leaves nothing selected.
        If lstDataOut.SelectedItems.Count > 0 Then nForm.lstShow.SelectedIndex = Array.IndexOf(sDatFC, CStr(lstDataOut.SelectedItem).Substring(0, 2))
        nForm.Show()
    End Sub

#End Region

End Class
