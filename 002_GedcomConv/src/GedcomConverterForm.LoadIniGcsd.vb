Partial Public Class GedcomConverterForm

#Region "Declarations read by the code"
    Public Shared PgmVer As String = "3.3.0"
    Public Shared sUsrDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    Public Shared sAppDir As String = Application.ExecutablePath
    Public Shared sGedLng() As String = {"ged-de.lng"}
    Public Shared sHomeP As String = ""
    Public Shared sDatFile As String = ""
    Public Shared sGedFiNaO As String = ""
    Public Shared boGdz As Boolean
    Public Shared MskNew(), MskTmp() As String
    Public Shared iCntRd(2) As Integer
    Public Shared iStepR As Integer = 200
    Public Shared aIdAlt, aIdNeu, aInsFamX, aIidInsFamX, aIidEliFamx, aFamx2Rem As New ArrayList
    Public Shared sSourNamO() As String
    Public Shared boGcsdEinUtf8, boGcsdAusUtf8 As Boolean
    ' group headers of move text, move tag and exchange text in the gcsd file
    Public Const sMoveText As String = "[MoveText]"
    Public Const sMoveTag As String = "[MoveTag]"
    Public Const sXchText As String = "[XchText]"
    Public Shared Gcon As New Convert
    Public Shared Gxcha As New Xchange
    Public Shared Gcxd As New GcxdInOut
    Public Shared LngR As New SpracheEin

    ' text groups of the rule lists (index of bCntO and of the group combo)
    Public Enum TypNames As Byte
        [Date] = 0 : Qvon = 1 : Plac = 2 : MLin = 3 : DLin = 4 : MTxt = 5 : DBlo = 6 : CNam = 7
        DMTg = 8 : MTbl = 9 : Note = 10 : DStT = 11 : DLEn = 12 : DBlE = 13 : MLEn = 14 : DEvT = 15
        DBlT = 16 : DTgB = 17 : MTgT = 18 : MTxV = 19 : SLin = 20
    End Enum
#End Region

#Region "Load, licence, ini"
    Private Sub GedcomConverterForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sArgGcsd As String = "", sArgDir As String = "", sGcsdFile As String = ""

        Base = New OFB_Base.OFB_Base
        boQuiet = False
        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        ' Cuts the executable name off the full path and leaves the folder without a trailing
        ' separator, so later code can append "\" plus a file name.
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/".ToCharArray))
        ' Each argument is matched by its ending: ".gcsd", with or without a closing quote, gives
        ' the definition file; a closing backslash-quote gives a folder; "/q" gives quiet mode. A
        ' later argument of the same kind overwrites an earlier one.
        For Each sArg As String In Base.GetCommandLineArgs()
            If sArg.EndsWith(".gcsd""") OrElse sArg.EndsWith(".gcsd") Then
                sArgGcsd = sArg.Trim(""""c)
            ElseIf sArg.EndsWith("\""") Then
                ' Spaces, then quotes, then the trailing backslash are trimmed, so a quoted folder
                ' argument ends up as a bare folder path.
                sArgDir = sArg.Trim(" "c).Trim(""""c).Trim("\"c)
            ElseIf sArg.EndsWith("/q") Then
                boQuiet = True
            End If
        Next
        ' The folder from the command line replaces the program folder only when it exists.
        If Directory.Exists(sArgDir) Then sAppDir = sArgDir
        ' The user folder gets one subfolder when OFB.exe sits in the program folder and another
        ' otherwise. The test runs after any command-line override of sAppDir.
        sUsrDir &= IIf(File.Exists(sAppDir & "\OFB.exe"), "\OFB", "\GedcomSerPro")
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sGedIniDir, sLngDir, boIniUsrDir, sGedLng, "g"c)
        boDevEnv = sAppDir.StartsWith(ProjectAppDir)
        ' AndAlso binds tighter than OrElse, so sBaseDir is switched either in the development
        ' environment or when both project folders exist.
        If boDevEnv OrElse Directory.Exists(sProjEinDir) AndAlso Directory.Exists(ProjectAppDir) Then sBaseDir = sProjEinDir

        LngR.GetLngData()
        ' End stops the process at once: the form is never shown, and neither Check4SaveGcsd nor
        ' WriteIniFile runs.
        If LizenzFehlt() Then End

        Base.GetBaseSettingBritetix(sGedIniDir, sAppDir, sGedTxtEdit, sLogTxtEdit, sBaseDir, iAnzDefFiles, cmdEditHead.Visible)
        lblVersion.Text = "Version: " & PgmVer

        ' Each merge tool is looked for first under the 64-bit program folder and then under the
        ' x86 one. An empty path means it was not found.
        sWinMergePath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\WinMerge\WinMergeU.exe"
        If Not File.Exists(sWinMergePath) Then sWinMergePath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) & "\WinMerge\WinMergeU.exe"
        If Not File.Exists(sWinMergePath) Then sWinMergePath = ""
        sDiffMergePath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\SourceGear\Common\DiffMerge\sgdm.exe"
        If Not File.Exists(sDiffMergePath) Then sDiffMergePath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) & "\SourceGear\Common\DiffMerge\sgdm.exe"
        If Not File.Exists(sDiffMergePath) Then sDiffMergePath = ""

        ' The form and the definition tables are reset before the recent-definitions list is read
        ' and a definition is loaded into them.
        Gcxd.InitFormGcsd()
        InitForm()
        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
        sIniFile = sGedIniDir & "\GedcomConv.ini"
        ' The ini holds one line of definition paths separated by ";", which TransIniData turns
        ' into the combo list.
        TransIniData(Base.Get1LineIniFile(sIniFile, sAppDir & "\GedcomConv.ini", False))

        ' a definition given on the command line wins over the first one of the list
        If sArgGcsd.EndsWith(".gcsd") AndAlso File.Exists(sArgGcsd) Then sGcsdFile = sArgGcsd
        ' With no usable command-line file, the first combo entry is used, which is the most
        ' recently used definition.
        If Not File.Exists(sGcsdFile) AndAlso cmbGcsdDatei.Items.Count > 0 Then sGcsdFile = CStr(cmbGcsdDatei.Items(0))
        ' boLoad must be True here: Add1CmbGcsdDatei sets SelectedIndex to 0, and the
        ' SelectedIndexChanged handler only calls GcsdLade while boLoad is set.
        boLoad = True
        If File.Exists(sGcsdFile) Then Add1CmbGcsdDatei(sGcsdFile)
        ' MskOld takes a snapshot of the definition as loaded. GcsdSpeicher and GcsdLade take it
        ' again after each save or load.
        Gcxd.TransMaskGcsdData(MskOld)
        ' The default message appears only when loading left the status bar empty.
        If tssLabel.Text = "" AndAlso tssLabelB.Text = "" Then WriteTss(Messages(0))

        ' quiet mode converts with the loaded definition and ends
        If boQuiet Then
            StartConvert()
            End
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the program must stop. Result 0 adds the licence text to the title, or
    ''' lMb(100) when that text is empty. Result 1 lets the program continue only when
    ''' VerifyRegCount agrees. Any other result shows an error and stops.
    ''' </summary>
    Private Function LizenzFehlt() As Boolean
        Dim sLic As String = ""

        Select Case Base.GetLizenz(sLic, xDat, TestLic, {sGedIniDir, sAppDir})
            Case 0 : Text &= "  -  " & IIf(sLic = "", lMb(100), sLic)
            Case 1
                cmdInfo.Visible = True
                MessageBox.Show(lMb(44), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Base.VerifyRegCount("codec", "mk", {-9, 15, 3}, 20, 30) Then
                    Text &= lMb(60)
                Else
                    MessageBox.Show(lMb(48), lMb(49) & Messages(1), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return True
                End If
            Case Else
                MessageBox.Show(InsDat(lMb(15), Text, "", "", ""), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return True
        End Select
        Return False
    End Function

    Private Sub TransIniData(ByVal sTxt As String)
        ' Clearing leaves SelectedIndex at -1, so the later Add1CmbGcsdDatei call changes the
        ' index and raises the selection event.
        cmbGcsdDatei.Items.Clear()
        For Each s As String In sTxt.Split(";"c)
            ' Paths that no longer exist are dropped and the order is kept. An empty ini line
            ' yields one empty part, which fails File.Exists and leaves the combo empty.
            If File.Exists(s) Then cmbGcsdDatei.Items.Add(s)
        Next
    End Sub

    ''' <summary>
    ''' Keeps at most iAnzDefFiles existing entries, in combo order. For files a and b the buffer is
    ''' ";a;b", which TrimStart turns into "a;b". With an empty combo nothing is written and the
    ''' file keeps its previous line.
    ''' </summary>
    Private Sub WriteIniFile()
        Dim sBuf As String = "", iCou As Integer = 0

        If cmbGcsdDatei.Items.Count > 0 Then
            For Each s As String In cmbGcsdDatei.Items
                If File.Exists(s) Then
                    sBuf &= ";" & s
                    iCou += 1
                    If iCou = iAnzDefFiles Then Exit For
                End If
            Next
            Try
                Dim SW As New StreamWriter(sIniFile, False, Encoding.Default)
                SW.WriteLine(sBuf.TrimStart(";"c))
                SW.Close()
            Catch ex As Exception
                MessageBox.Show(InsDat(lMb(6), "WriteIniFile", sIniFile, "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Public Sub WriteTss(ByVal sTxt As String)
        ' "!" red, "?" blue, "|" red bold, "$" blue bold
        tssLabel.Visible = True : tssLabelB.Visible = False
        tssLabel.Text = "" : tssLabel.ForeColor = SystemColors.ControlText
        tssLabelB.Text = "" : tssLabelB.ForeColor = SystemColors.ControlText
        If sTxt Is Nothing OrElse sTxt.Length = 0 Then Exit Sub
        Select Case sTxt(0)
            Case "!"c : tssLabel.ForeColor = Color.Red : tssLabel.Text = " " & sTxt.Substring(1)
            Case "?"c : tssLabel.ForeColor = SystemColors.Highlight : tssLabel.Text = " " & sTxt.Substring(1)
            Case "|"c : tssLabel.Visible = False : tssLabelB.Visible = True : tssLabelB.ForeColor = Color.Red : tssLabelB.Text = " " & sTxt.Substring(1)
            Case "$"c : tssLabel.Visible = False : tssLabelB.Visible = True : tssLabelB.ForeColor = SystemColors.Highlight : tssLabelB.Text = " " & sTxt.Substring(1)
            ' Without a prefix the whole text is shown, its first character included.
            Case Else : tssLabel.Text = " " & sTxt
        End Select
    End Sub
#End Region

#Region "GEDCOM file"
    Public Sub Prepare_Ged_Gdz()
        Dim sInfos() As String = {lMb(103) & lMb(104), lMb(103) & lMb(105), lMb(103) & lMb(97), lMb(107)}
        ' An empty note from ExtractGedGdz means the GEDCOM file is usable. Otherwise its first
        ' character is a code and the rest is the message.
        Dim sHinw As String = Base.ExtractGedGdz(sDatFile, sGedFiNaO, boGdz, sInfos)

        If sHinw.Length > 0 Then
            txtGedDatei.BackColor = Color.Pink
            WriteTss(InsDat(lMb(33), "ged", "", "", ""))
            ' Code "2" marks the field and the status bar but shows no dialog.
            If sHinw(0) <> "2"c Then MessageBox.Show(sHinw.Substring(1), lMb(102), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            txtGedDatei.BackColor = SystemColors.Control
            WriteTss("")
            ' The character set is read only for a usable file.
            GetGedCoding()
        End If
    End Sub

    ''' <summary>
    ''' Reads the character set of the HEAD and decides how the lines are converted while reading.
    ''' </summary>
    Private Sub GetGedCoding()
        ' boCodingOk first records whether the file exists. It is then reused for whether the
        ' character set is usable.
        boCodingOk = File.Exists(sGedFiNaO)
        If Not boCodingOk Then Exit Sub
        Base.GetHeadData7(sGedFiNaO, bCharset, sCharSet, sSourSys, sVers)
        ' Input is treated as UTF-8 when the HEAD gives charset 0 or the file starts with a UTF-8
        ' byte order mark.
        boGedEinUtf8 = bCharset = 0 OrElse Base.IsBom_Utf8(sGedFiNaO)
        ' For bCharset 9 the coding counts as not ok, and the label shows "?" instead of the
        ' charset name.
        boCodingOk = bCharset <> 9
        lblCharsAct.Text = FieldLabels(6) & " " & IIf(boCodingOk, sCharSet, "?")
        SetCharsConv()
    End Sub

    ''' <summary>
    ''' Derives bCharsConv from the input charset and the output radio button. ANSEL input with ANSI
    ''' output gives 3, and with UTF-8 output gives 2. ANSI input with UTF-8 output gives 1. Every
    ''' other charset gives 0.
    ''' </summary>
    Private Sub SetCharsConv()
        boGedAusUtf8 = rdbCharsUtf8.Checked
        Select Case bCharset
            Case 1, 3 : bCharsConv = IIf(boGedAusUtf8, 1, 0)   ' ANSI/ASCII
            Case 2 : bCharsConv = IIf(boGedAusUtf8, 2, 3)      ' ANSEL
            Case Else : bCharsConv = 0
        End Select
    End Sub

    ''' <summary>
    ''' True stops the conversion: an UTF-8 file shall be written as ANSI and the user declines.
    ''' </summary>
    Private Function CheckUtf8Aus() As Boolean
        ' Refreshes boGedAusUtf8 first, so the test below uses the radio button's current state.
        SetCharsConv()
        ' In quiet mode nothing is asked and False is returned, so the conversion goes on.
        If boGedEinUtf8 AndAlso Not boGedAusUtf8 AndAlso Not boQuiet Then
            Return MessageBox.Show(Messages(172), Messages(5), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No
        End If
        Return False
    End Function

    Public Sub SetGedFileColor(ByVal sFina As String, ByVal grp As Char)
        ' The extension test ignores case. The convert button is enabled only when Base also
        ' accepts the output folder.
        If File.Exists(sFina) AndAlso (sFina.ToLower.EndsWith(".ged") OrElse sFina.ToLower.EndsWith(".gdz")) Then
            txtGedDatei.BackColor = SystemColors.Control
            cmdConv.Enabled = Base.CheckOutFolder_Ok(sFina, sAppDir, lMb(14), lMb(5))
        Else
            cmdConv.Enabled = False
            Select Case grp
                Case "G"c : WriteTss(lMb(26))
                ' In a single-line If, every statement after Then is conditional, so for an empty
                ' name neither the colour nor the message changes.
                Case "L"c : If sFina.Length > 0 Then txtGedDatei.BackColor = Color.Pink : WriteTss(InsDat(lMb(33), "ged", "", "", ""))
                Case "T"c
                    txtGedDatei.BackColor = Color.Pink
                    ' Message 33 is used when a name was given and 35 when the field is empty.
                    WriteTss(InsDat(lMb(IIf(sFina.Length > 0, 33, 35)), "ged", "", "", ""))
            End Select
        End If
    End Sub

    Private Sub CmdGedLade_Click(sender As Object, e As EventArgs) Handles cmdGedLade.Click
        WriteTss("")
        Base.GetFileLoadPara(fileLade.FileName, fileLade.InitialDirectory, sDatFile, sBaseDir)
        fileLade.Filter = FieldLabels(44)
        If fileLade.ShowDialog = DialogResult.OK Then
            ' The chosen file is handed to Gcxd.TransData under the key "GedFile". A cancelled
            ' dialog only shows lMb(26).
            Gcxd.TransData("GedFile", fileLade.FileName)
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    Private Sub CmdEditGed_Click(sender As Object, e As EventArgs) Handles cmdEditGed.Click
        EditFile(sGedFiNaO, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditGedN_Click(sender As Object, e As EventArgs) Handles cmdEditGedN.Click
        EditFile(sGedFiNaM, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub RdbCharsUtf8_CheckedChanged(sender As Object, e As EventArgs) Handles rdbCharsUtf8.CheckedChanged
        ' The output file name is recomputed on each change of the radio button before the
        ' conversion mode is set again.
        sGedFiNaM = GetFiNaM()
        SetCharsConv()
    End Sub
#End Region

#Region "Conversion definition (gcsd)"
    ''' <summary>
    ''' Writes the lists shown in the list boxes back into the tables, so tables and form agree.
    ''' </summary>
    Public Sub CloseData()
        ' The group shown is written into its own table, selected by _currentDataType.
        TransFrm2Arr(_currentDataType)
        TransLiBoMoveText2Arr(sConvMO)
        TransLiBoMoveTag2Arr(sConvMGO)
        TransLiBoXchText2Arr(sConvXO)
    End Sub

    Public Sub GcsdSpeicher()
        WriteTss("")
        ' The form is flushed into the tables first, so the saved file includes edits not yet
        ' taken over.
        CloseData()
        If cmbGcsdDatei.Text.Length > 0 Then
            fileSave.FileName = Path.GetFileName(cmbGcsdDatei.Text)
            fileSave.InitialDirectory = Path.GetDirectoryName(cmbGcsdDatei.Text)
        Else
            fileSave.FileName = ""
            fileSave.InitialDirectory = sBaseDir
        End If
        fileSave.Filter = FieldLabels(43)
        If fileSave.ShowDialog = DialogResult.OK Then
            Gcxd.WriteGcsdData(fileSave.FileName)
            ' boLoad is cleared around the combo update, so the selection change does not reload
            ' the file just written.
            boLoad = False
            Add1CmbGcsdDatei(fileSave.FileName)
            boLoad = True
            ' Recording the saved file as loaded makes GcsdLade skip it when it is selected later.
            sGcsdFileLoaded = fileSave.FileName
            ' The snapshot is refreshed so the state just saved counts as unchanged.
            Gcxd.TransMaskGcsdData(MskOld)
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    Private Sub CmdGcsdSpeicher_Click(sender As Object, e As EventArgs) Handles cmdGcsdSpeicher.Click
        GcsdSpeicher()
    End Sub

    Private Sub CmdGcsdLade_Click(sender As Object, e As EventArgs) Handles cmdGcsdLade.Click
        WriteTss("")
        If cmbGcsdDatei.Text.Length > 0 Then
            ' The save check runs before the dialog, so GcsdLade is called with "B", which does
            ' not ask a second time.
            Gcxd.Check4SaveGcsd()
            fileLade.FileName = cmbGcsdDatei.Text
            fileLade.InitialDirectory = Path.GetDirectoryName(cmbGcsdDatei.Text)
        Else
            fileLade.FileName = ""
            fileLade.InitialDirectory = sBaseDir
        End If
        fileLade.Filter = FieldLabels(43)
        If fileLade.ShowDialog = DialogResult.OK Then
            ' With boLoad off, putting the file at the top of the combo does not load it. GcsdLade
            ' then loads it explicitly.
            boLoad = False
            Add1CmbGcsdDatei(fileLade.FileName)
            boLoad = True
            GcsdLade("B"c)
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    ''' <summary>
    ''' Loads the definition chosen in the combo box, unless it is the one already loaded.
    ''' </summary>
    Private Sub GcsdLade(ByVal cTyp As Char)
        ' A file that is already loaded is not read again, even when it is picked through the
        ' dialog.
        If cmbGcsdDatei.Text.Length > 0 AndAlso sGcsdFileLoaded <> cmbGcsdDatei.Text Then
            ' Only a load started from the combo ("C") asks about saving, and only when a
            ' definition is loaded.
            If cTyp = "C"c AndAlso sGcsdFileLoaded.Length > 0 Then Gcxd.Check4SaveGcsd()
            ' The tables are reset before reading, so values from the previous definition do not
            ' carry over.
            Gcxd.InitFormGcsd()
            sGcsdFileLoaded = cmbGcsdDatei.Text
            Gcxd.ReadGcsdData(cmbGcsdDatei.Text)
            InitForm()
            Gcxd.TransMaskGcsdData(MskOld)
            ' Everything from the last "  -  " on is kept. "P  -  a.gcsd  -  L" becomes "P  -
            ' b.gcsd  -  L". Without a separator, Max turns -1 into 0 and the whole old title is
            ' appended.
            Text = PgmName & "  -  " & Path.GetFileName(sGcsdFileLoaded) & Text.Substring(Math.Max(0, Text.LastIndexOf("  -  ")))
            WriteTss(InsDat(Messages(2), sGcsdFileLoaded, "", "", ""))
        End If
    End Sub

    Private Sub CmbGcsdDatei_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGcsdDatei.SelectedIndexChanged
        Dim sFina As String = CStr(cmbGcsdDatei.SelectedItem)
        ' Picking a later entry moves it to the top, which sets index 0 and raises this event
        ' again. The nested call loads the file, so the outer GcsdLade finds it already loaded and
        ' does nothing.
        If boLoad AndAlso cmbGcsdDatei.SelectedIndex > 0 Then Add1CmbGcsdDatei(sFina)
        If boLoad Then GcsdLade("C"c)
        ' The output name is refreshed even while boLoad is off.
        sGedFiNaM = GetFiNaM()
    End Sub

    Private Sub Add1CmbGcsdDatei(ByVal sTxt As String)
        If File.Exists(sTxt) Then
            ' Every exact-text duplicate is removed. The loop runs backwards so RemoveAt does not
            ' shift entries not yet checked. A missing file leaves the list as it is.
            For i As Integer = cmbGcsdDatei.Items.Count - 1 To 0 Step -1
                If CStr(cmbGcsdDatei.Items(i)) = sTxt Then cmbGcsdDatei.Items.RemoveAt(i)
            Next
            cmbGcsdDatei.Items.Insert(0, sTxt)
            cmbGcsdDatei.SelectedIndex = 0
        End If
    End Sub

    Private Sub CmdEditDef_Click(sender As Object, e As EventArgs) Handles cmdEditDef.Click
        EditFile(cmbGcsdDatei.Text, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    ''' <summary>
    ''' Takes the chosen definition out of the list of recent definitions; the file stays.
    ''' </summary>
    Private Sub CmdDelDef_Click(sender As Object, e As EventArgs) Handles cmdDelDef.Click
        If cmbGcsdDatei.SelectedIndex > -1 Then
            ' With boLoad off, selecting the new first entry does not load it, so the definition
            ' loaded before stays in the form.
            boLoad = False
            cmbGcsdDatei.Items.RemoveAt(cmbGcsdDatei.SelectedIndex)
            If cmbGcsdDatei.Items.Count > 0 Then cmbGcsdDatei.SelectedIndex = 0
            boLoad = True
            ' The ini is rewritten at once, so the removal survives a crash.
            WriteIniFile()
        Else
            WriteTss(InsDat(lMb(35), "gcsd", "", "", ""))
        End If
    End Sub
#End Region

#Region "Buttons of the main window"
    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        ' The save check comes before the ini is written and the form is closed.
        Gcxd.Check4SaveGcsd()
        WriteIniFile()
        Close()
    End Sub

    Private Sub CmdInfo_Click(sender As Object, e As EventArgs) Handles cmdInfo.Click
        FrmShowInfo.lblInfo1.Text = InsDat(lMb(47), sAppDir, sGedIniDir, "", "")
        FrmShowInfo.Text = lMb(46) & Messages(1)
        FrmShowInfo.ShowDialog()
    End Sub

    Private Sub CmdHome_Click(sender As Object, e As EventArgs) Handles cmdHome.Click
        Try
            ' The address is the line from Homepage.txt followed by lMb(4).
            Process.Start(sHomeP & lMb(4))
        Catch ex As Exception
            MessageBox.Show(InsDat(lMb(6), "Browser", "Process.Start(" & sHomeP & lMb(4) & ")", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdHilfe_Click(sender As Object, e As EventArgs) Handles cmdHilfe.Click
        ' The help file name comes from lMb(2) with "2" inserted. The ini folder is searched
        ' before the program folder.
        Dim sFile As String = InsDat(lMb(2), "2", "", "", "")
        Try
            If File.Exists(sGedIniDir & "\" & sFile) Then
                Process.Start(sGedIniDir & "\" & sFile)
            ElseIf File.Exists(sAppDir & "\" & sFile) Then
                Process.Start(sAppDir & "\" & sFile)
            Else
                MessageBox.Show(InsDat(lMb(1), sFile, sGedIniDir, "", ""), lMb(0), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch exc As Exception
            MessageBox.Show(InsDat(lMb(6), "Help", "Process.Start(" & sFile & ")", "", "") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Turns off every option box in the group or tab page of the pressed button.
    ''' </summary>
    Private Sub CmdStrOptAus_Click(sender As Object, e As EventArgs) Handles cmdStrOptAus1.Click, cmdStrOptAus2.Click,
            cmdStrOptAus3.Click, cmdStrOptAus4.Click, cmdStrOptAus5.Click, cmdStrOptAus6.Click, cmdStrOptAusD.Click, cmdTxtOptAus.Click
        SetOptOff(CType(sender, Control).Parent)
    End Sub

    Private Sub SetOptOff(ByVal ctl As Control)
        For Each c As Control In ctl.Controls
            ' The search descends into every non-CheckBox control, so boxes inside nested panels
            ' and groups are reached. A CheckBox's own children are not searched.
            If TypeOf c Is CheckBox Then CType(c, CheckBox).Checked = False Else SetOptOff(c)
        Next
    End Sub

    ''' <summary>
    ''' Switches the option of the text group shown on or off.
    ''' </summary>
    Private Sub CmdDatFeldEinAus_Click(sender As Object, e As EventArgs) Handles cmdDatFeldEinAus.Click
        Dim chk As CheckBox = GrpCheckBox(_currentDataType)
        chk.Checked = Not chk.Checked
    End Sub
#End Region

#Region "List colours"
    Private Function GrpCheckBox(ByVal grp As Integer) As CheckBox
        ' The array order follows TypNames. Any grp outside 0 to 20 raises
        ' IndexOutOfRangeException, and a new array is built on each call.
        Return {chkDateText, chkDateQuay, chkPlac, chkModLine, chkDelLine, chkModText, chkDelBlock, chkName, chkDelMulTag,
                chkMoveTagBlock, chkNote, chkDelSubTags, chkDelLineEnd, chkDelBlockEnd, chkModEndLine, chkDelEvenType,
                chkDelBlockText, chkDelTagBlock, chkMoveTagText, chkModTextVon, chkSplitLine}(grp)
    End Function

    ''' <summary>
    ''' Marks an option red when its list is empty: "O" all text groups, "L" the group shown.
    ''' </summary>
    Private Sub SetTextOptColor(ByVal cTyp As Char)
        ' iCntTxt is the upper bound, so it must not exceed 20 or GrpCheckBox throws.
        For g As Integer = 0 To iCntTxt
            If cTyp = "O"c OrElse g = _currentDataType Then
                ' bCntO(g) is the entry count of group g, and zero shows the option in red.
                GrpCheckBox(g).ForeColor = IIf(bCntO(g) > 0, SystemColors.ControlText, Color.Red)
            End If
        Next
    End Sub

    Private Sub SetMoveTextColor(ByVal cTyp As Char)
        ' An empty move-text list shows the option in red.
        chkMoveText.ForeColor = IIf(bCntMO > 0, SystemColors.ControlText, Color.Red)
    End Sub

    Private Sub SetMoveTagColor(ByVal cTyp As Char)
        chkMoveTag.ForeColor = IIf(_moveTagCount > 0, SystemColors.ControlText, Color.Red)
    End Sub

    Private Sub SetXchTextColor(ByVal cTyp As Char)
        chkXchText.ForeColor = IIf(_exchangeTextCount > 0, SystemColors.ControlText, Color.Red)
    End Sub

    Private Sub ClearLiBoMt()
        For Each t As TextBox In {txtAlt1, txtAlt2, txtAlt3, txtAlt4, txtAlt5, txtNeu1, txtNeu2, txtNeu3, txtNeu4, txtNeu5}
            t.Text = ""
        Next
    End Sub

    Private Sub ClearLiBoMtag()
        For Each t As TextBox In {txtAltTg0, txtAltTg1, txtAltTg2, txtAltTg3, txtAltTg4, txtNeuTg0, txtNeuTg1, txtNeuTg2, txtNeuTg3, txtNeuTg4}
            t.Text = ""
        Next
    End Sub

    Private Sub ClearLiBoXt()
        For Each t As TextBox In {txtI1, txtI2, txtI3, txtF1, txtF2, txtF3}
            t.Text = ""
        Next
    End Sub
#End Region

#Region "NOTE records"
    ''' <summary>
    ''' Keeps the text of a NOTE/SNOTE record: " NOTE text" and its CONT/CONC lines, joined by ¤.
    ''' iPos is where "@ NOTE" starts (one more for SNOTE). Reads on to the next level-0 line.
    ''' </summary>
    Private Sub GetNoteRecData(ByVal Id As String, ByRef sRec As String, ByVal iPos As Integer)
        ' "@ NOTE" is 6 characters long, so iPos + 6 keeps the text after the tag. For "0 @N1@
        ' NOTE Text" iPos is 5, and the result is " NOTE Text".
        Dim sBegr As String = " NOTE" & sRec.Substring(iPos + 6)

        ' The loop leaves the next level-0 line, or Nothing at end of file, in the ByRef sRec for
        ' the caller.
        sRec = GedEinAll()
        While sRec IsNot Nothing AndAlso Not sRec(0) = "0"
            ' Substring(1) drops the level digit, and PadRight(6) pads a bare "1 CONT" to " CONT
            ' ", so every continuation part is at least 6 characters long.
            If Convert.CheckContConc(sRec, "1 CON") Then sBegr &= "¤" & sRec.Substring(1).PadRight(6)
            sRec = GedEinAll()
        End While

        ' The test is ">" and not ">=" because a VB upper bound is inclusive, so index iMaxNrec
        ' still fits. ReDim Preserve can only grow the last dimension.
        If iNrec > iMaxNrec Then
            iMaxNrec += iMaxAdd
            ReDim Preserve sNote(0, iMaxNrec)
        End If
        ' aNote and sNote are parallel: the position of Id in aNote is the column of its text in
        ' sNote.
        aNote.Add(Id) : sNote(0, iNrec) = sBegr : iNrec += 1
    End Sub
#End Region

End Class
