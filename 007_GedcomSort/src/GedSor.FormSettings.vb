Partial Public Class GedSor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to Base.DefineDirs_Lng in GedSor_Load as its list of language file names; it holds a
    ''' single entry.
    ''' </summary>
    Public Shared sGedLng() As String = {"ged-de.lng"}
    ''' <summary>INDI and FAM standard tags of the language file: arrIndi/arrFam give one entry per
    ''' tag, so each array is sized to the entries there ("TAG;Name" split into tag list and name).</summary>
    Public Shared sTagInam(23), sTagIl(), sTagFnam(16), sTagFl() As String

    ''' <summary>
    ''' Starts as the roaming application-data folder; GedSor_Load appends one of two subfolder
    ''' names, depending on whether a specific executable lies in sAppDir.
    ''' </summary>
    Private sUsrDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    ''' <summary>
    ''' Read from Homepage.txt in the language folder during load; CmdHome_Click appends lMb(4) to
    ''' it to form the address it opens.
    ''' </summary>
    Private sHomeP As String = ""

    ''' <summary>
    ''' Everything here runs before GedSor_Load; the shared lists are created once, so later code
    ''' only clears, clones or replaces them and never meets Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Kept as a four-digit string because Check1Date compares it as text with the first four
        ' characters of an eight-digit date key.
        thisYear = Now.Year.ToString
        ' Default folders; GedSor_Load may replace sBaseDir with sProjEinDir when it runs in the
        ' development setup or both project folders exist.
        sProjEinDir = "D:\Ofb\1\"
        sBaseDir = "C:\"
        ' Eight group names; positions 6 and 7 (SOUR, _LOC) match iAnzX(6) and iAnzX(7), which
        ' CheckSortRecEnable reads to enable the SOUR/_LOC record sort.
        sSrtGrp = {"MULTI", "TAGS", "FAMS/CHIL", "INDI", "FAM", "NOTE/OBJE/REPO", "SOUR", "_LOC"}
        ' Six fixed tags each, matching the six slots sFixI(5) and sFixF(5) get below.
        sFixTagI = {"RESN", "NAME", "FAMC", "FAMS", "CREA", "CHAN"}
        sFixTagF = {"RESN", "HUSB", "WIFE", "CHIL", "CREA", "CHAN"}
        sAddrTags = {"PHON", "EMAIL", "EMAI", "FAX", "WWW", "URL"}
        aFixTag2 = New ArrayList : aFixSourTag1 = New ArrayList : aFixLocTag1 = New ArrayList
        a1TagI = New ArrayList : a1TagF = New ArrayList : a1TagISg = New ArrayList : a1TagFSg = New ArrayList
        a1TagIGn = New ArrayList : a1TagFGn = New ArrayList : a1TagIGg = New ArrayList : a1TagFGg = New ArrayList
        aOth2 = New ArrayList : aOth2Tag = New ArrayList : aOthS = New ArrayList : aOthL = New ArrayList
        aOthI = New ArrayList : aOthF = New ArrayList : aDateListTxt = New ArrayList
        aSrtIid = New ArrayList : aSrtIidSo = New ArrayList : aSrtIdat = New ArrayList
        aSrtFid = New ArrayList : aSrtFidSo = New ArrayList : aSrtFdat = New ArrayList
        aTag1_2IsO = New ArrayList : aTag1_2FsO = New ArrayList
        ' TransMaskGssdData writes indices 0 to 9 of MskOldS and MskNewS, so MskMaxS has to be at
        ' least 9; sBuff starts with 51 slots, indices 0 to 50.
        ReDim iAnzX(7), boStyp(bStyp), sFixI(5), sFixF(5), MskOldS(MskMaxS), MskNewS(MskMaxS), sBuff(50)
        ' Both keys have eight characters like a built date, so a missing date still sorts as a
        ' full key; ChkDateEnd_CheckedChanged switches sDat0 to sDat9.
        sDat9 = "99999999" : sDat0 = "00000000"
        ' Set to empty so the Length and empty-string checks in IsGedThere, GetFiNaM and
        ' CheckSortRecEnable work before any file is chosen.
        sGedFiNaO = "" : sGedFiNaM = "" : sDatFile = "" : sGssdFileLoaded = "" : sCharSet = "" : sLogFile = ""
    End Sub

    ''' <summary>
    ''' The steps depend on their order: Base must exist before anything else, language data before
    ''' InitFixTags and every lMb/lMs text, the licence check before the settings, and the ini list
    ''' before the first settings file is picked.
    ''' </summary>
    Private Sub GedSor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sArgGssd As String = ""
        Dim sGssdFile As String = ""
        Dim sArgDir As String = ""
        boQuiet = False
        Base = New OFB_Base.OFB_Base
        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        ' boLoadFrm keeps CmbGssdDatei_SelectedIndexChanged from asking to save while the form
        ' loads; boLoad lets that handler load the chosen settings file.
        boLoadFrm = True : boReadGed = False : boInit = True : boLoad = True
        sAppDir = Application.ExecutablePath
        ' Cuts off the executable name and its backslash, so "...\Tool\Sort.exe" leaves
        ' "...\Tool".
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/".ToCharArray))
        ' Arguments are separated by commas: a .gssd file, a start folder ending in \" and /q.
        For Each s As String In Base.GetCommandLineArgs()
            ' Accepted with or without a closing quote; Trim removes the quotes at both ends.
            If s.EndsWith(".gssd""") OrElse s.EndsWith(".gssd") Then
                sArgGssd = s.Trim(""""c)
            ElseIf s.EndsWith("\""") Then
                ' Spaces, quotes and backslashes are trimmed at both ends, so the folder is kept
                ' without a trailing backslash, the same form sAppDir has.
                sArgDir = s.Trim(" "c).Trim(""""c).Trim("\"c)
            ElseIf s.EndsWith("/q") Then
                boQuiet = True
            End If
        Next
        ' An empty or missing folder fails Directory.Exists, leaving the executable's folder in
        ' sAppDir.
        If Directory.Exists(sArgDir) Then sAppDir = sArgDir
        sUsrDir &= IIf(File.Exists(sAppDir & "\OFB.exe"), "\OFB", "\GedcomSerPro")
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sGedIniDir, sLngDir, boIniUsrDir, sGedLng, "g"c)
        boDevEnv = sAppDir.StartsWith(ProjectAppDir)
        ' AndAlso binds tighter than OrElse: the development flag alone suffices; otherwise both
        ' folders must exist.
        If boDevEnv OrElse Directory.Exists(sProjEinDir) AndAlso Directory.Exists(ProjectAppDir) Then sBaseDir = sProjEinDir
        ' Fills lMb, lMs, lFd and the language-driven lists and labels that the following steps
        ' read.
        Call New SpracheEin().GetLngData()
        ' End stops the process at once, without the closing handlers and without writing the ini
        ' file.
        If CBool(LizenzFehlt()) Then End
        Base.GetBaseSettingBritetix(sGedIniDir, sAppDir, sGedTxtEdit, sLogTxtEdit, sBaseDir, iAnzDefFiles, cmdEditHead.Visible)
        lblVersion.Text = "Version: " & PgmVer
        ' Must follow GetLngData, since it reads the lists and label texts the language file
        ' filled.
        InitFixTags()
        InitGssdForm()
        txtGedDatei.Text = sDatFile
        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
        sIniFile = sGedIniDir & "\GedcomSort.ini"
        ' TransIniData keeps only the listed settings files that still exist.
        TransIniData(Base.Get1LineIniFile(sIniFile, sAppDir & "\GedcomSort.ini", False))
        ' A settings file on the command line wins over the first one of the ini list.
        If sArgGssd.EndsWith(".gssd") AndAlso File.Exists(sArgGssd) Then
            sGssdFile = sArgGssd
        ElseIf cmbGssdDatei.Items.Count > 0 Then
            sGssdFile = CStr(cmbGssdDatei.Items(0))
        End If
        ' Adding selects index 0; when that changes the selection,
        ' CmbGssdDatei_SelectedIndexChanged loads the file, skipping the save question because
        ' boLoadFrm is still True.
        If File.Exists(sGssdFile) Then Add1CmbGssdDatei(sGssdFile)
        boLoadFrm = False
        boInit = False
        cmdSort.Enabled = False
        ' When boReadGed was set during the steps above, it is reset here and Build_a1TagsXGn runs
        ' once.
        If boReadGed Then
            boReadGed = False
            Build_a1TagsXGn()
        End If
        ' Taken after the GEDCOM's tags are merged, as GssdLade does, so an unchanged form asks for no save.
        TransMaskGssdData(MskOldS)
        ' The start message only appears when no earlier step left a status text.
        If tssLabel.Text = "" AndAlso tssLabelB.Text = "" Then WriteTss(lMs(0))
        ' Quiet mode never shows the form: it sorts when the GEDCOM file exists and ends either
        ' way.
        If boQuiet Then
            If IsGedThere() Then StartSort()
            End
        End If
    End Sub

    ''' <summary>
    ''' Returns an Object holding False or True; True makes GedSor_Load end. GetLizenz result 0
    ''' appends the licence text (or lMb(100) when that is empty) to the title; 1 shows cmdInfo and
    ''' a notice, then Base.VerifyRegCount decides; any other result is an error.
    ''' </summary>
    Private Function LizenzFehlt() As Object
        Dim sLiz As String = ""
        Dim vRetVal As Object = False
        Select Case Base.GetLizenz(sLiz, xDat, TestLic, {sGedIniDir, sAppDir})
            Case 0
                Text &= "  -  " & IIf(sLiz = "", lMb(100), sLiz)
            Case 1
                cmdInfo.Visible = True
                MessageBox.Show(lMb(44), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Base.VerifyRegCount("codes", "pd", {-4, 16, 2}, 14, 24) Then
                    Text &= lMb(60)
                Else
                    MessageBox.Show(lMb(48), lMb(49) & lMs(3), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    vRetVal = True
                End If
            Case Else
                MessageBox.Show(Base.InsDat(lMb(15), Text, "", "", ""), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Error)
                vRetVal = True
        End Select
        Return vRetVal
    End Function

    Private Sub InitFixTags()
        ' The fixed tag orders are the tags in front of " = " in the lists the language file filled.
        aFixSourTag1.Clear() : aFixLocTag1.Clear() : aFixTag2.Clear() : aTag1_2IsO.Clear() : aTag1_2FsO.Clear()
        ' Each entry is cut at its first space, so "BIRT = Birth" becomes "BIRT"; the Clear calls
        ' before let the method run again without doubling the lists.
        For Each s As String In lstSortSour.Items : aFixSourTag1.Add(s.Split(" "c)(0)) : Next
        For Each s As String In lstSortLoc.Items : aFixLocTag1.Add(s.Split(" "c)(0)) : Next
        ' Splits the label text at CRLF or LF and drops empty lines before taking each line's tag.
        For Each s As String In lblSortTag2.Text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries) : aFixTag2.Add(s.Split(" "c)(0)) : Next
        For Each s As String In sShow1_2IsO : aTag1_2IsO.Add(s.Split(" "c)(0)) : Next
        For Each s As String In sShow1_2FsO : aTag1_2FsO.Add(s.Split(" "c)(0)) : Next
    End Sub

    ''' <summary>
    ''' Ordered so the save question and the ini list come before the window closes; End then stops
    ''' the process even if closing was cancelled.
    ''' </summary>
    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        Check4SaveGssd()
        WriteIniFile()
        Close()
        End
    End Sub

    ''' <summary>
    ''' A chosen file goes through TransData("GedFile"), the same path a settings file takes.
    ''' </summary>
    Private Sub CmdGedLade_Click(sender As Object, e As EventArgs) Handles cmdGedLade.Click
        WriteTss("")
        Base.GetFileLoadPara(fileLade.FileName, fileLade.InitialDirectory, sDatFile, sBaseDir)
        fileLade.Filter = lFd(0)
        If fileLade.ShowDialog = DialogResult.OK Then
            TransData("GedFile", fileLade.FileName)
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    ''' <summary>Takes a GEDCOM (or gdz) file: output name, header check, then the tags of its records.</summary>
    Private Sub LoadGedFile(sFina As String)
        sDatFile = sFina
        txtGedDatei.Text = sDatFile
        ' Prepare_Ged_Gdz hands sGedFiNaO to Base.ExtractGedGdz; CheckHeaderData then works on
        ' sGedFiNaO, not on sDatFile.
        Prepare_Ged_Gdz()
        sGedFiNaM = GetFiNaM()
        ' The result sets boUtf8RW, the encoding flag later used to open the file for reading and
        ' writing.
        boUtf8RW = CheckHeaderData(sGedFiNaO)
        If boGedErr Then
            txtGedDatei.BackColor = Color.Pink
            cmdSort.Enabled = False
        Else
            txtGedDatei.BackColor = SystemColors.Control
            ' Tags are only collected when the header check passed; otherwise sorting stays
            ' disabled.
            Find_1_Tags()
        End If
    End Sub

    Private Function GetFiNaM() As String
        ' "C:\Fam\tree.ged" becomes "C:\Fam\tree_sor.ged".
        Dim sFina As String = ""
        ' With no data file the returned name stays empty.
        If sDatFile.Length > 0 Then sFina = Path.GetDirectoryName(sDatFile) & "\" & Path.GetFileNameWithoutExtension(sDatFile) & "_sor.ged"
        lblGedNeuFile.Text = Base.BuildShortPath(sFina, txtGedDatei.Width + 24, txtGedDatei.Font)
        Return sFina
    End Function

    Private Sub Prepare_Ged_Gdz()
        Dim sInfos() As String = {lMb(103) & lMb(104), lMb(103) & lMb(105), lMb(103) & lMb(97), lMb(107)}
        Dim sHinw As String = Base.ExtractGedGdz(sDatFile, sGedFiNaO, boGdz, sInfos)
        ' A non-empty hint marks the file field and the status; its first character decides the
        ' message box: "2" shows none, any other shows the text from the second character on, e.g.
        ' "1abc" shows "abc".
        If sHinw.Length > 0 Then
            txtGedDatei.BackColor = Color.Pink
            WriteTss(Base.InsDat(lMb(33), "ged"))
            If sHinw(0) <> "2"c Then MessageBox.Show(sHinw.Substring(1), lMb(102), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>Returns True for a UTF-8 file; boGedErr reports a header that cannot be used.</summary>
    Private Function CheckHeaderData(ByVal sFina As String) As Boolean
        Dim RT As Byte
        Dim sSour As String = ""
        If File.Exists(sFina) Then
            boGedErr = Base.CheckPgmFolder(sFina, sAppDir, "", "")
            ' RT starts at 8 and is handed to Base.GetHeadData_G7, whose result selects the
            ' message below; a missing file sets 9.
            RT = 8
            If Not boGedErr Then boGedErr = Base.GetHeadData_G7(sFina, True, bCharset, sCharSet, sSour, RT, lMs(3), lMb(13), sGedVers)
        Else
            boGedErr = True
            RT = 9
        End If
        ' RT 9 only writes the status line; RT 1, 2, 4 and 8 also show a message box, other values
        ' none.
        If boGedErr Then
            Select Case RT
                Case 1 : MessageBox.Show(Base.InsDat(lMb(20), "ged"), Base.InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 2 : MessageBox.Show(lMb(39) & Base.InsDat(lMb(81), "1"), Base.InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 4 : MessageBox.Show(lMb(70), Base.InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 8 : MessageBox.Show(Base.InsDat(lMb(75), sFina), Base.InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
            WriteTss(IIf(RT = 9, Base.InsDat(lMb(33), "ged"), lMb(82)))
        End If
        ' Depends only on bCharset, so it is also returned after a header error; boGedErr tells
        ' the caller about the error.
        Return bCharset = 0
    End Function

    Private Sub CmdEditGed_Click(sender As Object, e As EventArgs) Handles cmdEditGed.Click
        Base.EditFile(sGedFiNaO, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditGedN_Click(sender As Object, e As EventArgs) Handles cmdEditGedN.Click
        Base.EditFile(sGedFiNaM, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditLog_Click(sender As Object, e As EventArgs) Handles cmdEditLog.Click
        WriteTss("")
        Base.EditFile(sLogFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditHead_Click(sender As Object, e As EventArgs) Handles cmdEditHead.Click
        ' The HEAD record goes into a small HTML page beside the GEDCOM file, which the viewer shows.
        If Not File.Exists(sGedFiNaO) Then Exit Sub
        Dim sFina As String = Path.GetDirectoryName(sGedFiNaO) & "\HeadTmp.html"
        ' The GEDCOM is read with its own encoding flag, while the page is written with True to
        ' match the UTF-8 meta tag.
        Dim sReader As StreamReader = Base.FileOpen4Read(sGedFiNaO, boUtf8RW)
        Dim sWriter As StreamWriter = Base.FileOpen4Write(sFina, True)
        Dim sZeile As String = sReader.ReadLine
        sWriter.WriteLine("<html><head><meta http-equiv=""content-type"" content=""text/html; charset=UTF-8""><title>HEAD</title></head>")
        sWriter.WriteLine("<body style=""font-family:monospace""><h3>HEAD - " & sGedFiNaO & "</h3>")
        ' The first line is written unconditionally; reading stops at the next level-0 line or at
        ' end of file, so only the header record lands in the page.
        Do
            sWriter.WriteLine(sZeile & "<br>")
            sZeile = sReader.ReadLine
        Loop Until sZeile Is Nothing OrElse sZeile.StartsWith("0")
        sWriter.WriteLine("</body></html>")
        sReader.Close()
        sWriter.Close()
        Try
            ' Process.Start opens the page with the program the system associates with .html.
            Process.Start(sFina)
        Catch exc As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "HEAD", "Process.Start(" & sFina & ")") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The page is removed after the viewer had time to read it.
        Base.Delay(10000)
        File.Delete(sFina)
    End Sub

    Private Sub CmdHome_Click(sender As Object, e As EventArgs) Handles cmdHome.Click
        ' The address is the homepage text plus lMb(4); a failure to start the browser is shown,
        ' not thrown.
        Dim sUrl As String = sHomeP & lMb(4)
        Try
            Process.Start(sUrl)
        Catch exc As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sUrl & ")") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        Dim sHtml As String = Base.InsDat(lMb(2), "6")
        WriteTss("")
        Try
            ' The help page name comes from lMb(2) with "6" inserted; the ini folder is searched
            ' before the program folder.
            If File.Exists(sGedIniDir & "\" & sHtml) Then
                Process.Start(sGedIniDir & "\" & sHtml)
            ElseIf File.Exists(sAppDir & "\" & sHtml) Then
                Process.Start(sAppDir & "\" & sHtml)
            Else
                MessageBox.Show(Base.InsDat(lMb(1), sHtml, sGedIniDir), lMb(0), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch exc As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Help", "Process.Start(" & sHtml & ")") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdInfo_Click(sender As Object, e As EventArgs) Handles cmdInfo.Click
        MessageBox.Show(Base.InsDat(lMb(47), sAppDir, sGedIniDir), lMb(46) & lMs(3), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    '--- Option boxes: enable what depends on them
    Private Sub ChkSort_CheckedChanged(sender As Object, e As EventArgs) Handles chkSortIFrec.CheckedChanged, chkSortItag.CheckedChanged,
            chkSortFtag.CheckedChanged, chkSortTag2.CheckedChanged, chkSortSour.CheckedChanged, chkSortLoc.CheckedChanged
        boSrtRecIF = chkSortIFrec.Checked
        ' INDI or FAM tag sorting counts only while INDI/FAM record sorting is on, whatever its
        ' own box shows.
        boSrtTagI = boSrtRecIF AndAlso chkSortItag.Checked
        boSrtTagF = boSrtRecIF AndAlso chkSortFtag.Checked
        pnlFC.Enabled = boSrtRecIF
        grpSortTag1_2.Enabled = chkSortTag2.Checked : grpSortExp2.Enabled = chkSortTag2.Checked
        cmdListI.Enabled = chkSortTag2.Checked : cmdListF.Enabled = chkSortTag2.Checked
        ' The add-tag panels need level-2 sorting and the matching INDI or FAM tag sorting.
        pnlTagAdd1I.Enabled = chkSortTag2.Checked AndAlso chkSortItag.Checked
        pnlTagAdd1F.Enabled = chkSortTag2.Checked AndAlso chkSortFtag.Checked
        lblSort2rec1.Visible = chkSortTag2.Checked : lblSort2rec0.Visible = Not chkSortTag2.Checked
        grpSortSour.Enabled = chkSortSour.Checked : grpSortLoc.Enabled = chkSortLoc.Checked
        CheckSortRecEnable()
    End Sub

    Private Sub CmbSortSLrec_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSortSrec.SelectedIndexChanged, cmbSortLrec.SelectedIndexChanged
        WriteTss("")
        CheckSortRecEnable()
    End Sub

    Private Sub ChkDateEnd_CheckedChanged(sender As Object, e As EventArgs) Handles chkDateEnd.CheckedChanged
        ' The key of a missing date puts such records first or last.
        sDat0 = IIf(chkDateEnd.Checked, sDat9, "00000000")
    End Sub

    ''' <summary>SOUR and _LOC sorting is offered for files holding such records; the overview on the
    ''' first tab shows the chosen record sort and whether their tags are sorted.</summary>
    Private Sub CheckSortRecEnable()
        ' Also enabled while no GEDCOM is loaded (empty name), so the options can be set
        ' beforehand.
        grpSortSLrec.Enabled = iAnzX(6) > 0 OrElse iAnzX(7) > 0 OrElse sGedFiNaO = ""
        lblSortSrecTag.Text = "SOUR:  " & IIf(cmbSortSrec.SelectedIndex > 0, cmbSortSrec.Text, "-") & IIf(chkSortSour.Checked, "  +  Tags", "")
        lblSortLrecTag.Text = "_LOC:  " & IIf(cmbSortLrec.SelectedIndex > 0, cmbSortLrec.Text, "-") & IIf(chkSortLoc.Checked, "  +  Tags", "")
        lblSortSrecTag.Visible = cmbSortSrec.SelectedIndex > 0 OrElse chkSortSour.Checked
        lblSortLrecTag.Visible = cmbSortLrec.SelectedIndex > 0 OrElse chkSortLoc.Checked
        lblSortSLrecTag.Visible = lblSortSrecTag.Visible OrElse lblSortLrecTag.Visible
    End Sub

    '--- Tag order list (tab Sortierfolge)
    Private Sub CmbDatGrp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDatGrp.SelectedIndexChanged
        ' Combo index 0 gives 1 (INDI) and index 1 gives 2 (FAM), the values FillLstBox tests.
        bDatTyp = cmbDatGrp.SelectedIndex + 1
        FillLstBox()
    End Sub

    Private Sub FillLstBox()
        ' One line per tag of the active list, with its name where the language file has one.
        Dim aTag As ArrayList = IIf(bDatTyp = 2, a1TagF, a1TagI)
        Dim sTl() As String = IIf(bDatTyp = 2, sTagFl, sTagIl)
        Dim sNam() As String = IIf(bDatTyp = 2, sTagFnam, sTagInam)
        Dim i As Integer
        grpDatGrp.Text = cmbDatGrp.Text
        lstDatGrp.Items.Clear()
        For Each s As String In aTag
            ' Without a language tag list every line is the bare tag; e.g. "BIRT" at index 3 of
            ' sTl shows "BIRT = " plus sNam(3).
            i = If(sTl Is Nothing, -1, Array.IndexOf(sTl, s))
            lstDatGrp.Items.Add(s & If(i > -1, " = " & sNam(i), ""))
        Next
    End Sub

    Private Sub CmdSrtMove_Click(sender As Object, e As EventArgs) Handles cmdSrtUp.Click, cmdSrtDwn.Click, cmdSrtFst.Click, cmdSrtLst.Click
        Dim i As Integer = lstDatGrp.SelectedIndex
        If i < 0 Then Exit Sub
        ' Up on the first entry and Down on the last do nothing; First and Last move by adjacent
        ' swaps, so entry 3 reaches the top in three MoveBout calls.
        If sender Is cmdSrtUp AndAlso i > 0 Then
            MoveBout(i, i - 1)
        ElseIf sender Is cmdSrtDwn AndAlso i < lstDatGrp.Items.Count - 1 Then
            MoveBout(i, i + 1)
        ElseIf sender Is cmdSrtFst Then
            For j As Integer = i To 1 Step -1 : MoveBout(j, j - 1) : Next
        ElseIf sender Is cmdSrtLst Then
            For j As Integer = i To lstDatGrp.Items.Count - 2 : MoveBout(j, j + 1) : Next
        End If
    End Sub

    Private Sub CmdSrtNew_Click(sender As Object, e As EventArgs) Handles cmdSrtNew.Click
        ' Back to the order last taken over (settings file or last sort).
        InitLstBoxData()
        FillLstBox()
    End Sub

    '--- FAMS of a person by marriage date, CHIL of a family by birth date (data of the prep pass)
    Private Sub SortIndiFams()
        ' Uses the lists the prep pass filled: the sorted id list to find a record, the map to get
        ' its row, the date list for its key.
        SortSubRecs("1 FAMS", aSrtFidSo, iFam, aSrtFdat)
    End Sub

    Private Sub SortFamChil()
        SortSubRecs("1 CHIL", aSrtIidSo, iIndi, aSrtIdat)
    End Sub

    ''' <summary>Puts the sTag blocks of the record in sBuff into date order (equal dates keep their order);
    ''' the blocks take the places the sTag blocks had.</summary>
    Private Sub SortSubRecs(sTag As String, aIdSo As ArrayList, iMap(,) As Integer, aDat As ArrayList)
        Dim aBlk As New ArrayList
        Dim aPos As New ArrayList
        Dim sKey(,) As String
        Dim i, j, k As Integer
        ' A block is a sTag line plus the lines of level 2 and deeper after it; its lines are
        ' joined with "¤" and its start line is kept in aPos.
        For i = 1 To iBuff - 1
            If sBuff(i).StartsWith(sTag & " ") Then
                j = i
                While j < iBuff - 1 AndAlso "2" <= sBuff(j + 1)(0) : j += 1 : End While
                aPos.Add(i)
                aBlk.Add(String.Join("¤", sBuff, i, j - i + 1))
            End If
        Next
        ' With fewer than two blocks there is nothing to reorder.
        If aBlk.Count < 2 Then Exit Sub
        ReDim sKey(1, aBlk.Count - 1)
        For k = 0 To aBlk.Count - 1
            ' BinarySearch needs aIdSo sorted; the id is taken from the block's first line, and a
            ' miss gives a negative index.
            j = aIdSo.BinarySearch(Base.GetIdNo(CStr(aBlk(k)).Split("¤"c)(0)))
            ' The key is the date plus a six-digit block number, e.g. "19010305" & "000002"; the
            ' suffix keeps equal dates in file order. Unknown ids get sDat0, so they go first or
            ' last depending on chkDateEnd.
            sKey(0, k) = If(j > -1, CStr(aDat(iMap(0, j))), CStr(sDat0)) & k.ToString("000000")
            sKey(1, k) = CStr(k)
        Next
        ' After sorting by the key row, sKey(1, k) names the block that takes the k-th place.
        Base.SortString_1Z(sKey, 0, aBlk.Count - 1, 0, True)
        Dim aNew As New ArrayList
        k = 0
        i = 1
        ' At the k-th old block position the new block goes in and i skips the old block's length;
        ' e.g. with blocks at 3 (two lines) and 7 (one line), at i = 3 the first sorted block is
        ' added and i jumps to 5.
        While i < iBuff
            If k < aPos.Count AndAlso i = CInt(aPos(k)) Then
                aNew.AddRange(CStr(aBlk(CInt(sKey(1, k)))).Split("¤"c))
                i += CStr(aBlk(k)).Split("¤"c).Length
                k += 1
            Else
                aNew.Add(sBuff(i))
                i += 1
            End If
        End While
        ' Blocks are only permuted, so aNew holds iBuff - 1 lines and iBuff stays valid; sBuff(0),
        ' the record line, is untouched.
        For i = 0 To aNew.Count - 1 : sBuff(i + 1) = CStr(aNew(i)) : Next
    End Sub

    '--- Settings file *.gssd
    Private Sub InitGssdForm()
        ' Defaults: ten zeros for the ten record options, four zero selections and five zero
        ' options; the INDI and FAM tag orders start from the language file's lists.
        TransData("SortRec", "0000000000")
        TransData("SortSel", "0;0;0;0")
        TransData("Option", "00000")
        TransData("TagGrp", "0")
        TransData("TagIndi", String.Join(";", sTagIl))
        TransData("TagFam", String.Join(";", sTagFl))
        TransData("TagIndiGed", "")
        TransData("TagFamGed", "")
        TransData("TagAdd", "")
        ' Cleared so GssdLade reads the same file again after a reset.
        sGssdFileLoaded = ""
        InitLstBoxData()
        InitSrtForm()
        ' Taken after the defaults, so an unchanged default form triggers no save question.
        TransMaskGssdData(MskOldS)
    End Sub

    Private Sub CmdInitGssd_Click(sender As Object, e As EventArgs) Handles cmdInitGssd.Click
        InitGssdForm()
        WriteTss(lMs(0))
    End Sub

    Private Sub TransData(ByVal sFld As String, ByVal sVal As String)
        ' Values of the gssd file into the form
        Dim s As String
        Dim sPrt() As String
        Select Case sFld
            Case "GedFile"
                If sVal.Length > 0 Then LoadGedFile(sVal)
            Case "SortRec"
                ' Short values are padded: "101" turns into "1010000000"; characters after the
                ' tenth are ignored.
                s = sVal.PadRight(10, "0"c)
                chkSortIFrec.Checked = s(0) = "1"c : chkSortMul.Checked = s(1) = "1"c : chkSortItag.Checked = s(2) = "1"c
                chkSortFtag.Checked = s(3) = "1"c : chkSortF.Checked = s(4) = "1"c : chkSortC.Checked = s(5) = "1"c
                chkSortTag2.Checked = s(6) = "1"c : chkSortOrec.Checked = s(7) = "1"c : chkSortSour.Checked = s(8) = "1"c
                chkSortLoc.Checked = s(9) = "1"c
            Case "SortSel"
                ' The appended zeros fill missing parts: "2;1" yields 2, 1, 0, 0 for the four
                ' combo boxes.
                sPrt = (sVal & ";0;0;0;0").Split(";"c)
                cmbSortIrec.SelectedIndex = Base.ChkRange(0, cmbSortIrec.Items.Count - 1, sPrt(0), "gssd - " & sPrt(0), lMs(20), lMs(19))
                cmbSortFrec.SelectedIndex = Base.ChkRange(0, cmbSortFrec.Items.Count - 1, sPrt(1), "gssd - " & sPrt(1), lMs(20), lMs(19))
                cmbSortSrec.SelectedIndex = Base.ChkRange(0, cmbSortSrec.Items.Count - 1, sPrt(2), "gssd - " & sPrt(2), lMs(20), lMs(19))
                cmbSortLrec.SelectedIndex = Base.ChkRange(0, cmbSortLrec.Items.Count - 1, sPrt(3), "gssd - " & sPrt(3), lMs(20), lMs(19))
            Case "Option"
                s = sVal.PadRight(5, "0"c)
                chkChr.Checked = s(0) = "1"c : chkDateEnd.Checked = s(1) = "1"c : chkSdate.Checked = s(2) = "1"c
                chkTrim.Checked = s(3) = "1"c : chkEmpty.Checked = s(4) = "1"c
            Case "TagGrp"
                ' The group is only set here; the lists follow in InitLstBoxData.
                Dim bo As Boolean = boInit
                ' boInit is held True while the index is set and then set back, so a caller that
                ' had it True keeps it.
                boInit = True
                cmbTagGrp.SelectedIndex = Base.ChkRange(0, 1, sVal, "gssd - " & sVal, lMs(20), lMs(19))
                bTagGrp = cmbTagGrp.SelectedIndex + 1
                lblSortGedTag1.Visible = (bTagGrp = 2)
                boInit = bo
            Case "TagIndi" : a1TagISg = Str2List(sVal)
            Case "TagFam" : a1TagFSg = Str2List(sVal)
            Case "TagIndiGed" : a1TagIGg = Str2List(sVal)
            Case "TagFamGed" : a1TagFGg = Str2List(sVal)
            Case "TagAdd"
                ' The appended separator gives a second part even when the value has none: "ABC"
                ' leaves "ABC" and "".
                sPrt = (sVal & "¤").Split("¤"c)
                txtTagAdd1I.Text = sPrt(0) : txtTagAdd1F.Text = sPrt(1)
        End Select
    End Sub

    Private Function Str2List(s As String) As ArrayList
        ' Empty parts are dropped: "A;;B;" gives A and B, and an empty string gives an empty list.
        Return New ArrayList(s.Split({";"c}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    ''' <summary>Form into the mask lines written to the gssd file (MskMaxS + 1 lines).</summary>
    Private Sub TransMaskGssdData(ByRef Arr() As String)
        ' The order must match the ten positions TransData reads for SortRec, or the settings
        ' would land in other boxes when reloaded.
        Dim c() As CheckBox = {chkSortIFrec, chkSortMul, chkSortItag, chkSortFtag, chkSortF, chkSortC, chkSortTag2, chkSortOrec, chkSortSour, chkSortLoc}
        Dim s As String = ""
        For Each o As CheckBox In c : s &= IIf(o.Checked, "1", "0") : Next
        Arr(0) = "SortRec=" & s
        ' Math.Max turns -1 (no selection) into 0, the off value.
        Arr(1) = "SortSel=" & Math.Max(0, cmbSortIrec.SelectedIndex) & ";" & Math.Max(0, cmbSortFrec.SelectedIndex) & ";" &
                 Math.Max(0, cmbSortSrec.SelectedIndex) & ";" & Math.Max(0, cmbSortLrec.SelectedIndex)
        s = ""
        ' Same order as TransData's Option field.
        For Each o As CheckBox In {chkChr, chkDateEnd, chkSdate, chkTrim, chkEmpty} : s &= IIf(o.Checked, "1", "0") : Next
        Arr(2) = "Option=" & s
        Arr(3) = "TagGrp=" & Math.Max(0, cmbTagGrp.SelectedIndex)
        Arr(4) = "TagIndi=" & String.Join(";", a1TagISg.ToArray)
        Arr(5) = "TagFam=" & String.Join(";", a1TagFSg.ToArray)
        Arr(6) = "TagIndiGed=" & String.Join(";", a1TagIGg.ToArray)
        Arr(7) = "TagFamGed=" & String.Join(";", a1TagFGg.ToArray)
        ' Joined with "¤", the separator TransData splits at.
        Arr(8) = "TagAdd=" & txtTagAdd1I.Text & "¤" & txtTagAdd1F.Text
        ' Last, so the tags of the GEDCOM file are merged into the tag lists read before.
        Arr(9) = "GedFile=" & sDatFile
    End Sub

    Private Sub Check4SaveGssd()
        ' Asks to save when the form differs from the settings last loaded or saved.
        GetLstBoxData()
        TransMaskGssdData(MskNewS)
        ' Compared line by line; on No the current state becomes the baseline, so the question is
        ' not repeated for it. A cancelled save keeps the old baseline and asks again later.
        If Not MskOldS.SequenceEqual(MskNewS) Then
            If MessageBox.Show(Base.InsDat(lMb(11), "gssd"), lMb(10) & " gssd-" & lMb(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                GssdSpeicher()
            Else
                MskOldS = CType(MskNewS.Clone, String())
            End If
        End If
    End Sub

    Private Sub CmdGssdLade_Click(sender As Object, e As EventArgs) Handles cmdGssdLade.Click
        WriteTss("")
        ' With a settings file chosen, its changes are checked first and the dialog opens in its
        ' folder; otherwise it opens in sBaseDir.
        If cmbGssdDatei.Text.Length > 0 Then
            Check4SaveGssd()
            fileLade.FileName = cmbGssdDatei.Text
            fileLade.InitialDirectory = Path.GetDirectoryName(cmbGssdDatei.Text)
        Else
            fileLade.FileName = ""
            fileLade.InitialDirectory = sBaseDir
        End If
        fileLade.Filter = lFd(1)
        If fileLade.ShowDialog = DialogResult.OK Then
            ' The list change must not load on its own; GssdLade does it once.
            boLoad = False
            Add1CmbGssdDatei(fileLade.FileName)
            boLoad = True
            GssdLade()
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    Private Sub CmbGssdDatei_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGssdDatei.SelectedIndexChanged
        Dim sDatei As String = CStr(cmbGssdDatei.SelectedItem)
        WriteTss("")
        ' No save question is asked while the form loads.
        If boLoad AndAlso Not boLoadFrm Then Check4SaveGssd()
        ' Picking another entry moves it to the top, which selects index 0 and raises this event again.
        If cmbGssdDatei.SelectedIndex > 0 Then Add1CmbGssdDatei(sDatei)
        ' GssdLade itself skips a file that is already loaded.
        If boLoad Then GssdLade()
    End Sub

    Private Sub Add1CmbGssdDatei(sTxt As String)
        If File.Exists(sTxt) Then
            ' Going backwards lets RemoveAt drop every duplicate without skipping entries; the
            ' comparison is case-sensitive, and missing files are ignored.
            For i As Integer = cmbGssdDatei.Items.Count - 1 To 0 Step -1
                If CStr(cmbGssdDatei.Items(i)) = sTxt Then cmbGssdDatei.Items.RemoveAt(i)
            Next
            cmbGssdDatei.Items.Insert(0, sTxt)
            cmbGssdDatei.SelectedIndex = 0
        End If
    End Sub

    Private Sub GssdLade()
        ' Resetting to defaults first means keys missing from the file keep their default values.
        If cmbGssdDatei.Text.Length > 0 AndAlso sGssdFileLoaded <> cmbGssdDatei.Text Then
            InitGssdForm()
            sGssdFileLoaded = cmbGssdDatei.Text
            ReadGssdData(sGssdFileLoaded)
            ' Lists and baseline are built after reading, so the file's values set the basis for
            ' comparison.
            InitLstBoxData()
            InitSrtForm()
            TransMaskGssdData(MskOldS)
        End If
    End Sub

    Private Sub ReadGssdData(fina As String)
        Dim sKey As String = ""
        Dim sVal As String = ""
        ' Decided before reading; when the last save is older than iDaysSave, the file is
        ' rewritten after loading.
        Dim bSave As Boolean = Base.IsLastSaveOlderThan(iDaysSave, fina)
        ' Read as UTF-8 when Base.CheckAndConvert2Utf8N returns True, otherwise with the system's
        ' default code page.
        Dim aLines() As String = File.ReadAllLines(fina, IIf(Base.CheckAndConvert2Utf8N(fina, True), Encoding.UTF8, Encoding.Default))
        If aLines.Length = 0 Then
            MessageBox.Show(Base.InsDat(lMb(20), "gssd"), Base.InsDat(lMb(17), "gssd"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The first line ends with the version that wrote the file.
        If sOldVers > (aLines(0).Substring(1 + aLines(0).LastIndexOf(" ")) & "     ").Substring(0, 5) Then
            MessageBox.Show(Base.InsDat(lMb(3), fina), Base.InsDat(lMb(21), "gssd"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' TransData runs with boInit True while the file's lines are applied.
        boInit = True
        For Each sZeile As String In aLines
            If sZeile.Length > 0 AndAlso Not sZeile.StartsWith("//") Then
                ' Split at "=" into key and value; TransData ignores unknown keys, as its Select
                ' Case has no Else branch, and GedFile comes last because TransMaskGssdData writes
                ' it last.
                Base.SplitNameText(sKey, sVal, sZeile, "="c)
                TransData(sKey, sVal)
            End If
        Next
        boInit = False
        If bSave Then WriteGssdData(fina)
        WriteTss(Base.InsDat(lMs(2), "gssd"))
    End Sub

    Private Sub CmdGssdSpeicher_Click(sender As Object, e As EventArgs) Handles cmdGssdSpeicher.Click
        GssdSpeicher()
    End Sub

    Private Sub GssdSpeicher()
        WriteTss("")
        fileSave.FileName = sGssdFileLoaded
        fileSave.InitialDirectory = If(sGssdFileLoaded.Length > 0, Path.GetDirectoryName(sGssdFileLoaded), sBaseDir)
        fileSave.Filter = lFd(1)
        If fileSave.ShowDialog = DialogResult.OK Then
            ' Settings are never saved into the program folder.
            If Base.CheckPgmFolder(fileSave.FileName, sAppDir, lMb(87), lMb(10)) Then
                WriteTss(Base.InsDat(lMb(88), Path.GetDirectoryName(fileSave.FileName)))
            Else
                ' GetLstBoxData runs before writing so the file holds the current list state.
                GetLstBoxData()
                WriteGssdData(fileSave.FileName)
                sGssdFileLoaded = fileSave.FileName
                ' The saved state becomes the baseline; boLoad False keeps the list update from
                ' reloading the file just saved.
                TransMaskGssdData(MskOldS)
                boLoad = False
                Add1CmbGssdDatei(fileSave.FileName)
                boLoad = True
            End If
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    Private Sub WriteGssdData(fina As String)
        TransMaskGssdData(MskNewS)
        ' A backup copy is made before the file is overwritten.
        Base.Copy2Bak(fina)
        Try
            ' False overwrites the file; Encoding.UTF8 writes a byte-order mark.
            Using sWriter As New StreamWriter(fina, False, Encoding.UTF8)
                ' ReadGssdData takes the version from the end of the first line.
                sWriter.WriteLine("// " & lMs(1) & ", Version " & PgmVer)
                ' Both header lines start with "//", so ReadGssdData skips them.
                sWriter.WriteLine("// " & Base.InsDat(lMb(16), PgmName))
                For Each s As String In MskNewS : sWriter.WriteLine(s) : Next
            End Using
            WriteTss(lMb(29))
        Catch exc As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "WriteGssdData", "StreamWriter") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '--- ini file: list of the last settings files
    Private Sub TransIniData(sTxt As String)
        cmbGssdDatei.Items.Clear()
        ' Entries are separated by ";"; only files that still exist enter the list.
        For Each s As String In sTxt.Split(";"c)
            If File.Exists(s) Then cmbGssdDatei.Items.Add(s)
        Next
    End Sub

    Private Sub WriteIniFile()
        Dim sDateien As String = ""
        ' At most iAnzDefFiles entries when that is positive, else all; e.g. 7 entries and a limit
        ' of 5 keep the first 5.
        For i As Integer = 0 To If(iAnzDefFiles > 0, Math.Min(cmbGssdDatei.Items.Count, iAnzDefFiles), cmbGssdDatei.Items.Count) - 1
            sDateien &= ";" & CStr(cmbGssdDatei.Items(i))
        Next
        ' With an empty list nothing is written and the ini file keeps its contents.
        If sDateien.Length > 0 Then
            Try
                ' The leading ";" of the first entry is trimmed.
                File.WriteAllText(sIniFile, sDateien.TrimStart(";"c) & vbCrLf, Encoding.UTF8)
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(lMb(6), "WriteIniFile", sIniFile) & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
