' Declarations and start of the main form GedDup: shared helpers, child forms, data tables, Load.
Partial Friend Class GedDup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field here is Shared, so all partial files of GedDup and the forms created below work
    ''' on the same instances and tables. Base supplies the helpers used throughout, such as InsDat
    ''' for filling message texts and the directory, ini, licence and editor calls.
    ''' </summary>
    Public Shared Base As New OFB_Base.OFB_Base
    Public Shared LngR As New SpracheEin
    Public Shared Gdsd As New GdsdInOut
    Public Shared Ged As New GedEin
    Public Shared Dupl As New DupliCheck
    ''' <summary>
    ''' Merge and Sync are created once, together with the class, and then reused. CmdMerge_Click
    ''' copies the pair number into their txtZielDup and then calls ShowDialog on the same object
    ''' each time.
    ''' </summary>
    Public Shared Merge As New frmMerge
    Public Shared Sync As New frmSync
    Public Shared Mopt As New frmMergeOption
    Public Shared Sopt As New frmSyncOption
    Public Shared Medit As New frmGedEditM
    ''' <summary>
    ''' Medit and Sedit are two separate instances of the same form type, frmGedEditM.
    ''' </summary>
    Public Shared Sedit As New frmGedEditM
    Public Shared Ledit As New frmGedEditL
    Public Shared Todo As New frmTodo
    Public Shared MshowRec As New frmShowRec
    Public Shared MshowDup As New frmShowDup

    ' language texts, folders
    Public Shared lMs() As String, lFd() As String, lMb() As String
    Public Shared sGedLng() As String = {"ged-de.lng"}
    ''' <summary>
    ''' sAppDir starts as the full executable path. GedDup_Load cuts it to the folder by dropping
    ''' everything from the last slash or backslash onward, so "C:\Prog\GedDup.exe" becomes
    ''' "C:\Prog".
    ''' </summary>
    Public Shared sAppDir As String = Application.ExecutablePath
    Public Shared sGedIniDir As String = ""
    Public Shared sHomeP As String = ""
    ''' <summary>
    ''' MskOld is declared with upper bound 12, so it holds 13 entries (0 to 12). GdsdSpeicher
    ''' passes it to Gdsd.TransMaskGdsdData right after a settings file is written.
    ''' </summary>
    Public Shared MskOld(12) As String
    Public Shared MskNew(12) As String
    Public Shared sGedFile As String = ""
    Public Shared sGedFile2 As String = ""
    ''' <summary>
    ''' These are the default name-skip entries. FillSkipName leaves out empty strings when it loads
    ''' an array like this into lstSkipName.
    ''' </summary>
    Public Shared sNameSkipO() As String = {"NN", "N.N.", "?"}
    Public Shared sDupSkipO() As String = {""}
    Public Shared sMergeEgPk As String = "0000"
    Public Shared sSyncEgPk As String = "0000"
    ''' <summary>
    ''' ListBoxSetup keeps iFontSize(0) equal to the font size of the two pair lists.
    ''' </summary>
    Public Shared iFontSize() As Integer = {9, 9, 9}

    ' licence: without it only iNoLic - 1 log lines and iNoLicDl pairs
    Public Shared boLic As Boolean
    ''' <summary>
    ''' With the value 21, the limit stated above comes to 20 log lines without a licence.
    ''' </summary>
    Public Shared iNoLic As Integer = 21

    ' person table: 0 given names, 1 surname, 2/3 birth date/place, 4/5 birth date range (first CHR/BAPM
    ' while reading), 6/7 death date/place, 8/9 death date range (first BURI while reading), 10 sex,
    ' 11 record id, 12 coded given names, 13 surname for search/coded, 14/15 coded birth/death place,
    ' 16 UID, 17 optional id tag, 18 unused, 19 FAMC list, 20 FAMS list
    Public Shared bsDaI As Integer = 20
    Public Shared biDaI As Integer = 3
    Public Shared bboDaI As Integer = 8
    ''' <summary>
    ''' Ged.GetGedData fills sDaI and iDaI. After a two-file read, StartDupli has moved the second
    ''' file's tables into sDaI2/iDaI2 and restored the first file's tables into sDaI/iDaI.
    ''' </summary>
    Public Shared sDaI(,) As String
    Public Shared iDaI(,) As Integer
    Public Shared boDaI(,) As Boolean
    Public Shared sDaI2(,) As String
    Public Shared iDaI2(,) As Integer
    ''' <summary>
    ''' StartDupli sets this to the number of ticked criteria minus the value of nudMinDat, and
    ''' never lets it go below 0.
    ''' </summary>
    Public Shared iMisMax As Integer
    ''' <summary>
    ''' Entries 0 to 4 list the record tags in the same order as the five Id/Dat list pairs that
    ''' LstGed_DoubleClick searches.
    ''' </summary>
    Public Shared sRecN() As String = {"INDI", "FAM", "NOTE", "SOUR", "OBJE", "", "", "", "", ""}
    ''' <summary>
    ''' Index 0 of these four arrays belongs to the first GEDCOM file and index 1 to the second.
    ''' StartDupli fills them per file before reading. boGedUtf8 is True when bCharSet is 0 or when
    ''' the file starts with a UTF-8 byte order mark.
    ''' </summary>
    Public Shared bCharSet(1) As Byte
    Public Shared sCharSet(1) As String
    Public Shared boGedUtf8(1) As Boolean
    Public Shared iCntGedMax(1) As Integer
    Public Shared thisYear As String = Year(Now).ToString
    ''' <summary>
    ''' The same character is used literally as the separator when record text is split in
    ''' LstGed_DoubleClick and inside not-a-duplicate keys.
    ''' </summary>
    Public Shared sLvCs As Char = "¤"c
    Public Shared sLvCt As Char = "¶"c
    Public Shared sLv1 As String = "1 "

    ' duplicate pairs and their records
    Public Shared iGedDup(,) As Integer
    ''' <summary>
    ''' boGedDup(j) tells whether pair j is still open. ShowPair only stops on pairs whose flag is
    ''' True, and AddNoDup sets the flag to False.
    ''' </summary>
    Public Shared boGedDup() As Boolean
    ''' <summary>
    ''' WriteDupPair looks up a record number from iGedDup in arrGedDup with IndexOf and reads the
    ''' record text at that index from row 0 of sGedDup. The two must therefore stay parallel.
    ''' </summary>
    Public Shared arrGedDup As New ArrayList
    Public Shared sGedDup(,) As String
    Public Shared sGedDupId(,) As String
    Public Shared iGedDupRel As New ArrayList
    Public Shared iGedDupTmp As New ArrayList
    Public Shared arrNoDu As New ArrayList
    Public Shared arrNoDupO As New ArrayList
    Public Shared boLogFileH As Boolean
    Public Shared boMergeFile As Boolean = True
    Public Shared boSyncFile As Boolean = True

    ' records of the first file and ("2") of the second file
    Public Shared aIndiDat As New ArrayList
    Public Shared aIndiId As New ArrayList
    Public Shared aIndiDat2 As New ArrayList
    Public Shared aIndiId2 As New ArrayList
    Public Shared aIndiDatK As New ArrayList
    Public Shared aIndiIdK As New ArrayList
    Public Shared aIndiDatK2 As New ArrayList
    Public Shared aIndiIdK2 As New ArrayList
    Public Shared aFamDat As New ArrayList
    Public Shared aFamId As New ArrayList
    Public Shared aFamDat2 As New ArrayList
    Public Shared aFamId2 As New ArrayList
    Public Shared aNoteDat As New ArrayList
    Public Shared aNoteId As New ArrayList
    Public Shared aNoteDat2 As New ArrayList
    Public Shared aNoteId2 As New ArrayList
    Public Shared aSourDat As New ArrayList
    Public Shared aSourId As New ArrayList
    Public Shared aSourDat2 As New ArrayList
    Public Shared aSourId2 As New ArrayList
    Public Shared aObjeDat As New ArrayList
    Public Shared aObjeId As New ArrayList
    Public Shared aObjeDat2 As New ArrayList
    Public Shared aObjeId2 As New ArrayList
    Public Shared aAllId As New ArrayList
    Public Shared aAllId2 As New ArrayList
    Public Shared aRecIds As New ArrayList
    Public Shared aInR As New ArrayList
    Public Shared aAssoDat As New ArrayList
    Public Shared aAssoId As New ArrayList
    Public Shared aNameSkip As New ArrayList
    Public Shared aDupSkip As New ArrayList
    ''' <summary>
    ''' StartDupli refills aChangeSkip from txtChangeDate through TextBox2ArrayList before every
    ''' search.
    ''' </summary>
    Public Shared aChangeSkip As New ArrayList
    Public Shared aFamTag As New ArrayList
    Public Shared aFamTagNam As New ArrayList
    Public Shared aTodo As New ArrayList

    ''' <summary>
    ''' The order matters. Directories come first, because the language texts (lMb) and the ini
    ''' folder depend on them. The licence check comes next and can end the program. Then the
    ''' settings are read. boLoad stays False while the settings file list is filled and the first
    ''' settings file is loaded, and is set True only afterwards.
    ''' </summary>
    Private Sub GedDup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim ProjectAppDir As String = ""
        Dim sPara As String = ""

        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/".ToCharArray))
        ' Quotes are stripped from each argument. If several arguments end in ".gdsd", the last
        ' one wins.
        For Each sArg As String In Base.GetCommandLineArgs()
            If sArg.Trim(Chr(34)).EndsWith(".gdsd") Then sPara = sArg.Trim(Chr(34))
        Next
        ' The user folder lies under ApplicationData: it is "\OFB" when OFB.exe sits beside the
        ' program, otherwise "\GedcomSerPro".
        sUsrDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & IIf(File.Exists(sAppDir & "\OFB.exe"), "\OFB", "\GedcomSerPro")
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sGedIniDir, sLngDir, boIniUsrDir, sGedLng, "g"c)
        ' boDevEnv is True only when the program folder begins with the project folder returned by
        ' GetProjectDirs.
        boDevEnv = sAppDir.StartsWith(ProjectAppDir)
        sBaseDir = sAppDir

        LngR.GetLngData()
        ' End stops the application at once, before any settings or files are read, when
        ' LizenzFehlt reports an unusable result.
        If LizenzFehlt() Then End
        Base.GetBaseSettingBritetix(sGedIniDir, sAppDir, sGedTxtEdit, sLogTxtEdit, sBaseDir, iAnzDefFiles, cmdEditHead.Visible)
        ' This copies the visibility that cmdEditHead has after the settings call.
        cmdEditHead2.Visible = cmdEditHead.Visible
        lblVersion.Text = "Version: " & PgmVer
        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")

        boLoad = False
        Gdsd.InitGdsdForm()
        sIniFile = sGedIniDir & "\GedcomDupli.ini"
        ' The ini line is a semicolon list of settings file paths. TransIniData keeps only the
        ' paths that still exist.
        TransIniData(Base.Get1LineIniFile(sIniFile, sAppDir & "\GedcomDupli.ini", False))
        ' Without a valid .gdsd argument, the first listed settings file is loaded. If the list is
        ' empty as well, nothing is loaded.
        If Not File.Exists(sPara) AndAlso cmbGdsdDatei.Items.Count > 0 Then sPara = CStr(cmbGdsdDatei.Items(0))
        If File.Exists(sPara) Then
            Add1CmbGdsdDatei(sPara)
            GdsdLade("B"c)
        End If
        boLoad = True
        ' CheckDataFile runs last, so the buttons match the text box contents after the settings
        ' have loaded.
        CheckDataFile()
    End Sub

    ''' <summary>
    ''' GetLizenz gives 0 with a licence, 1 without one: then the program runs with its limits
    ''' (boLic False). Any other result ends the program.
    ''' </summary>
    Private Function LizenzFehlt() As Boolean
        Dim sLic As String = ""
        ' Only the Case Else branch returns True. Results 0 and 1 only set boLic and change the
        ' window title.
        LizenzFehlt = False
        Select Case Base.GetLizenz(sLic, xDat, TestLic, {sGedIniDir, sAppDir})
            Case 0
                boLic = True
                ' With a licence, the title gains the licence text, or lMb(100) when that text is
                ' empty.
                Text &= "  -  " & IIf(sLic = "", lMb(100), sLic)
            Case 1
                boLic = False
                cmdInfo.Visible = True
                Text &= lMb(60)
            Case Else
                MessageBox.Show(Base.InsDat(lMb(15), Text), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Error)
                LizenzFehlt = True
        End Select
    End Function

    Private Sub TransIniData(ByVal sTxt As String)
        ' The combo box is cleared first, so each call replaces the list. Empty entries, such as
        ' the result of splitting an empty line, are dropped because File.Exists returns False for
        ' them.
        cmbGdsdDatei.Items.Clear()
        For Each s As String In sTxt.Split(";"c)
            If File.Exists(s) Then cmbGdsdDatei.Items.Add(s)
        Next
    End Sub

    ''' <summary>
    ''' Writes at most iAnzDefFiles existing paths, in combo order, joined by ";". For example, with
    ''' files A and B the buffer becomes ";A;B" and is written as "A;B". An empty combo box leaves
    ''' the old ini file untouched.
    ''' </summary>
    Private Sub WriteIniFile()
        Dim sBuf As String = ""
        Dim iCou As Integer = 0
        If cmbGdsdDatei.Items.Count = 0 Then Exit Sub
        For Each s As String In cmbGdsdDatei.Items
            If File.Exists(s) Then
                sBuf &= ";" & s
                iCou += 1
                ' iCou is increased before the comparison, so a limit of 0 or less is never
                ' reached and every existing file is written.
                If iCou = iAnzDefFiles Then Exit For
            End If
        Next
        Try
            ' The file is overwritten (append False) using the system default encoding.
            Dim oFiW As New StreamWriter(sIniFile, False, Encoding.Default)
            oFiW.WriteLine(sBuf.TrimStart(";"c))
            oFiW.Close()
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "WriteIniFile", sIniFile) & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unsaved settings and unsaved not-a-duplicate entries are offered for saving before the ini
    ''' list is written and the form closes.
    ''' </summary>
    Private Sub CmdSchliessen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSchliessen.Click
        Gdsd.Check4SaveValid()
        Check4SaveNoDup()
        WriteIniFile()
        Close()
    End Sub

    ''' <summary>
    ''' Start and two-file compare are allowed only when the chosen GEDCOM files exist.
    ''' </summary>
    Public Sub CheckDataFile()
        ' A file counts only if it exists and ends in ".ged", in any letter case. An empty box
        ' keeps the normal colour; a non-empty name that fails the test turns pink.
        Dim bo1 As Boolean = File.Exists(txtGedDatei.Text) AndAlso txtGedDatei.Text.ToLower.EndsWith(".ged")
        Dim bo2 As Boolean = File.Exists(txtGed2Datei.Text) AndAlso txtGed2Datei.Text.ToLower.EndsWith(".ged")
        txtGedDatei.BackColor = IIf(bo1 OrElse txtGedDatei.Text = "", SystemColors.Control, Color.Pink)
        txtGed2Datei.BackColor = IIf(bo2 OrElse txtGed2Datei.Text = "", SystemColors.Control, Color.Pink)
        cmdEditGed.Enabled = bo1
        cmdEdit2Ged.Enabled = bo2
        cmdFlipGed.Enabled = bo1 AndAlso bo2
        ' Start needs file 1, and needs file 2 only when the two-file compare is selected.
        boGedOk = bo1 AndAlso (bo2 OrElse Not rdbComp2Ged.Checked)
        cmdStart.Enabled = boGedOk
        cmdEditLog.Enabled = File.Exists(sLogFile)
        cmdDelLog.Enabled = cmdEditLog.Enabled
    End Sub

    ''' <summary>
    ''' Both text boxes share this handler, so sGedFile, sGedFile2 and the buttons are updated after
    ''' every change to either box.
    ''' </summary>
    Private Sub TxtGedDatei_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtGedDatei.TextChanged, txtGed2Datei.TextChanged
        sGedFile = txtGedDatei.Text
        sGedFile2 = txtGed2Datei.Text
        CheckDataFile()
    End Sub

    Private Sub CmdGedLade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGedLade.Click, cmdGed2Lade.Click
        ' The sender picks which text box receives the chosen file.
        Dim txt As TextBox = IIf(sender Is cmdGed2Lade, txtGed2Datei, txtGedDatei)
        WriteTss("")
        Base.GetFileLoadPara(fileLade.FileName, fileLade.InitialDirectory, txt.Text, sBaseDir)
        fileLade.Filter = lFd(0)
        If fileLade.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txt.Text = fileLade.FileName
            ' Choosing a second file switches to the two-file compare.
            If sender Is cmdGed2Lade Then rdbComp2Ged.Checked = True
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    Private Sub CmdClear2Ged_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClear2Ged.Click
        txtGed2Datei.Text = ""
        rdbComp1Ged.Checked = True
        CheckDataFile()
    End Sub

    Private Sub CmdFlipGed_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFlipGed.Click
        ' Each assignment raises TextChanged, so the shared file names and the buttons follow the
        ' swap without an extra call.
        Dim s As String = txtGedDatei.Text
        txtGedDatei.Text = txtGed2Datei.Text
        txtGed2Datei.Text = s
    End Sub

    Private Sub CmdEditGed_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditGed.Click
        Base.EditFile(txtGedDatei.Text, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEdit2Ged_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEdit2Ged.Click
        Base.EditFile(txtGed2Datei.Text, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditLog.Click
        Base.EditFile(sLogFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdDelLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelLog.Click
        ' The HTML log is only deleted together with the text log. When the text log is missing,
        ' nothing is deleted.
        If File.Exists(sLogFile) Then
            DeleteFile(sLogFile, "cmdDelLog.Click")
            If File.Exists(sLogFileH) Then DeleteFile(sLogFileH, "cmdDelLog.Click")
            cmdEditLog.Enabled = False
            cmdDelLog.Enabled = False
            WriteTss(Base.InsDat(lMb(85), sLogFile))
        End If
    End Sub

    Private Sub CmdHome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHome.Click
        ' The address is the homepage line from Homepage.txt followed by the language text lMb(4).
        Dim sFina As String = sHomeP & lMb(4)
        Try
            Process.Start(sFina)
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sFina & ")") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdHilfe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHilfe.Click
        ShowHelp()
    End Sub

    Public Sub ShowHelp()
        ' The help file name is lMb(2) with "3" inserted. The ini folder is tried first, then the
        ' program folder.
        Dim sFile As String = Base.InsDat(lMb(2), "3")
        Try
            If File.Exists(sGedIniDir & "\" & sFile) Then
                Process.Start(sGedIniDir & "\" & sFile)
            ElseIf File.Exists(sAppDir & "\" & sFile) Then
                Process.Start(sAppDir & "\" & sFile)
            Else
                MessageBox.Show(Base.InsDat(lMb(1), sFile, sGedIniDir), lMb(0), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch exc As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Help", "Process.Start(" & sFile & ")") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        ' This handler only sets the flag. After Dupl.CheckDuplikate returns, StartDupli checks
        ' boCancel and logs lMs(26).
        boCancel = True
    End Sub

    Private Sub ChkEli_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEli_Vn.CheckedChanged, chkEli_Nn.CheckedChanged, chkEli_On.CheckedChanged
        ' One handler serves all three check boxes, and it sets all three text boxes each time.
        txtEli_Vn.Enabled = chkEli_Vn.Checked
        txtEli_Nn.Enabled = chkEli_Nn.Checked
        txtEli_On.Enabled = chkEli_On.Checked
    End Sub

    Public Sub GdsdSpeicher()
        Dim sOld As String = sGdsdFileLoaded
        WriteTss("")
        ' The save dialog starts at the loaded settings file, or in sBaseDir when none is loaded.
        If sGdsdFileLoaded.Length > 0 Then
            fileSave.FileName = sGdsdFileLoaded
            fileSave.InitialDirectory = Path.GetDirectoryName(sGdsdFileLoaded)
        Else
            fileSave.FileName = ""
            fileSave.InitialDirectory = sBaseDir
        End If
        fileSave.Filter = lFd(1)
        If fileSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' When CheckPgmFolder returns True for the chosen path, nothing is written and only
            ' lMb(26) is shown.
            If Base.CheckPgmFolder(fileSave.FileName, sAppDir, lMb(87), lMb(10)) Then
                WriteTss(lMb(26))
            Else
                sGdsdFileLoaded = fileSave.FileName
                Gdsd.WriteGdsdData(sGdsdFileLoaded)
                Gdsd.TransMaskGdsdData(MskOld)
                ' boLoad is False while the new name is added, and the name is added only when it
                ' differs from the file loaded before.
                boLoad = False
                If sOld <> sGdsdFileLoaded Then Add1CmbGdsdDatei(sGdsdFileLoaded)
                boLoad = True
            End If
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    Public Sub FillSkipName(ByVal sArr() As String)
        lstSkipName.Items.Clear()
        For Each s As String In sArr
            If s.Length > 0 Then lstSkipName.Items.Add(s)
        Next
    End Sub

    Public Sub FillSkipDup(ByVal sArr() As String)
        lstSkipDup.Items.Clear()
        For Each s As String In sArr
            If s.Length > 0 Then lstSkipDup.Items.Add(s)
        Next
    End Sub

    Public Sub ListBoxSetup(ByVal iSize As Integer)
        lblFontVal.Text = CStr(iSize)
        ' Both pair lists get the same fixed-width font, so that the columns of their lines line
        ' up.
        lstGed1.Font = New Font("Courier New", iSize)
        lstGed2.Font = New Font("Courier New", iSize)
        iFontSize(0) = iSize
    End Sub

    Private Sub CmdIncDecDup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIncDup.Click, cmdDecDup.Click
        ' The current size, rounded by CInt, and the direction (increase for cmdIncDup) go to
        ' NewFontSize, and the result is applied to both lists.
        ListBoxSetup(NewFontSize(CInt(lstGed1.Font.Size), sender Is cmdIncDup))
    End Sub

    Private Sub TabDupl_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tabDupl.SizeChanged
        ' the two record lists share the page width, the second one starts in the middle
        Dim iW As Integer = CInt((tabDupl.ClientSize.Width - 30) / 2)
        If iW < 50 Then Exit Sub
        lstGed1.Width = iW
        lstGed2.Width = iW
        lstGed2.Left = lstGed1.Left + iW + 10
        txtGed2.Left = lstGed2.Left
    End Sub

    Public Sub VisibilityOfButtons()
        ' The step buttons appear as the pair count grows: ±1 from 2 pairs, then from 6, 21, 101
        ' and 501 pairs. The action buttons below need at least one pair.
        cmdAdd1.Visible = iAnzGd > 1
        cmdSub1.Visible = iAnzGd > 1
        cmdAdd2.Visible = iAnzGd > 5
        cmdSub2.Visible = iAnzGd > 5
        cmdAdd3.Visible = iAnzGd > 20
        cmdSub3.Visible = iAnzGd > 20
        cmdAdd4.Visible = iAnzGd > 100
        cmdSub4.Visible = iAnzGd > 100
        cmdAdd5.Visible = iAnzGd > 500
        cmdSub5.Visible = iAnzGd > 500
        cmdZielDup.Enabled = iAnzGd > 0
        cmdCopyDup.Enabled = iAnzGd > 0
        cmdCopyAllDup.Enabled = iAnzGd > 0
        cmdNoDup.Enabled = iAnzGd > 0
        cmdMerge.Enabled = iAnzGd > 0
        cmdMerge.Text = IIf(boComp2Ged, "&Sync", "&Merge")
        cmdBrowseDup.Enabled = File.Exists(sDupFile)
    End Sub

    Private Sub CmdMerge_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMerge.TextChanged
        ' the button opens the merge window for one file and the sync window for two files
        If lMs IsNot Nothing Then ToolTip1.SetToolTip(cmdMerge, IIf(boComp2Ged, lMs(120), lMs(121)))
    End Sub

    Private Sub CmdMerge_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMerge.Click
        ' With two files the Sync window opens, otherwise the Merge window. Both receive the pair
        ' number typed in txtZielDup.
        If iAnzGd = 0 Then Exit Sub
        If boComp2Ged Then
            Sync.txtZielDup.Text = txtZielDup.Text
            Sync.ShowDialog()
        Else
            Merge.txtZielDup.Text = txtZielDup.Text
            Merge.ShowDialog()
        End If
    End Sub

End Class
