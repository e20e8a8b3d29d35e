' A settings window for editing a profile file (.gxpd). Older .glpd and .grpd profiles are copied
' to .gxpd before use. On load it works out the program, user and language folders from the
' executable path and the command-line arguments. It reads language texts and the license name,
' then opens either the profile named on the command line or the last one recorded in the ini
' file. Loading, saving and resetting all go through the shared Gxpd object and keep sGxpdFile and
' sListFile in step. Closing writes the current profile path back to the ini file, and status
' messages go through WriteTss, whose first character picks colour and label.
Imports OFB_Base.OFB_Base
Imports System.IO

Partial Public Class GedDef
    Inherits Form

    ''' <summary>
    ''' Shared, so every instance of the form uses the same helper object.
    ''' </summary>
    Public Shared Base As New OFB_Base.OFB_Base             'Class of common used Methods and Functions   
    ''' <summary>
    ''' Starts as the roaming application-data folder. Load appends "\OFB" when OFB.exe lies beside
    ''' the executable, otherwise "\GedcomSerPro".
    ''' </summary>
    Dim sUsrDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    ''' <summary>
    ''' Holds the full executable path until Load cuts it back to its folder. An existing folder
    ''' given on the command line can replace it.
    ''' </summary>
    Public Shared sAppDir As String = Application.ExecutablePath            'Executable-file (for WinVista & 7 +)
    Public Shared sHomeP As String = "" 'Internet-Homepage

    Dim ProjectLngDir As String = ""                        'Project-Language-Folder
    Dim ProjectAppDir As String = ""                        'Project-Program-Folder
    Dim sProjEinDir As String = "D:\Ofb\1\"                 'Project-Input-Folder 
    ''' <summary>
    ''' Start folder for the open and save dialogs when no profile is set. Load switches it to
    ''' sProjEinDir in the development environment, or when both that folder and the project program
    ''' folder exist.
    ''' </summary>
    Dim sBaseDir As String = "C:\"                          'Base-Input-Folder
    Dim sGedIniDir As String = ""                           'Ini-Folder Name (Vista: with users\name)
    Public Shared sGedLng() As String = {"ged-de.lng"}      'Language-File-Names (may be several)
    Dim boLoad As Boolean = True

    Public Shared LngR As New SpracheEin()                  'Language-File-Class
    Public Shared Gxpd As New GxpdInOut()                   'used Gedcom-Profile-Class
    Dim sDat0 As String = "0000.00.00"                      '0-Date
    ''' <summary>
    ''' Checked after each Gxpd.ReadGxpdData call in Load; when True, Load returns before
    ''' TransMaskGxpdData runs.
    ''' </summary>
    Dim boGxpdErr As Boolean = False
    ''' <summary>
    ''' Set only by BuildListFiNa and empty while no profile is chosen; the edit and delete buttons
    ''' work on this path.
    ''' </summary>
    Dim sListFile As String = ""

    ''' <summary>
    ''' Semicolon-separated terms, with a semicolon at both ends of the list. CheckElKiBez works on
    ''' a copy, and strings are immutable, so this field is never changed by that check.
    ''' </summary>
    Dim sElKiBezO As String = ";geburt;biologisch;natürlich;leiblich;ehelich;birth;biological;natural;unsicher;unbekannt;?;uncertain;unknown;adoptiert;adopted;pflege;foster;"


    ''' <summary>
    ''' These texts are addressed by index throughout the form; for example lMb(26) is shown
    ''' whenever a dialog or save is cancelled.
    ''' </summary>
    Public Shared lMs(15) As String                         'Language-Texts Message-Box
    Public Shared lMb(40) As String                         'Language-Texts Phrases
    Public Shared lFd(10) As String                         'Language-Texts File-Dialog 

    ''' <summary>
    ''' Handed to Gxpd.TransMaskGxpdData after a profile is loaded, chosen or saved.
    ''' </summary>
    Public Shared MskOld(14) As String                      'Feldbezeichnunge - alt/old
    Public Shared MskNew(14) As String                      'Feldbezeichnunge - neu/new
    ''' <summary>
    ''' Path of the current profile; empty means none. Load, SelGxpdDatei and GxpdSpeicher set it,
    ''' ModifyG_pd2Gxpd may change its extension, the reset button clears it, and PutIniFile stores
    ''' it on exit.
    ''' </summary>
    Public Shared sGxpdFile As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The order matters. Folders come first, then language texts (needed by the title and
    ''' messages), then license and ini paths, then the expiry check, and only then the profile
    ''' itself.
    ''' </summary>
    Private Sub GedDef_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim sPara As String = ""
        Dim sPathProg As String = ""
        Dim sPathBase As String = ""
        Dim i As Integer

        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        ' Cuts at the last "\" or "/", e.g. "C:\Prog\GedDef.exe" becomes "C:\Prog", the form the
        ' later "\..." concatenations expect.
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/"))
        sUsrDir &= IIf(File.Exists(sAppDir & "\OFB.exe"), "\OFB", "\GedcomSerPro")
        Dim s() As String = Base.GetCommandLineArgs()
        For i = 0 To s.Length - 1
            ' Arguments are matched without their quotes (Mono hands them on without), so a profile
            ' name or a folder ending in "\" is recognised; other arguments fall through to sPathBase.
            If s(i).Trim(""""c).EndsWith(".gxpd") OrElse s(i).Trim(""""c).EndsWith(".glpd") OrElse s(i).Trim(""""c).EndsWith(".grpd") Then
                ' Spaces are trimmed before quotes, so an argument like ` "D:\p\a.gxpd"` ends up
                ' as D:\p\a.gxpd.
                sPara = s(i).Trim(" "c).Trim(""""c)
            ElseIf s(i).Trim(""""c).EndsWith("\") Then
                ' The trailing backslash is removed as well, e.g. "D:\Prog\" becomes "D:\Prog",
                ' matching how sAppDir looks after it was cut back.
                sPathProg = s(i).Trim(" "c).Trim(""""c).Trim("\"c)
            Else
                ' All other arguments are joined without separator; the result is only tested for
                ' a leading "/o" further down.
                sPathBase &= s(i)
            End If
        Next

        ' A folder argument that does not exist is ignored and the executable's folder stays in
        ' use.
        If Directory.Exists(sPathProg) Then sAppDir = sPathProg
        ' Receives sAppDir and sUsrDir as adjusted above, so the argument handling must come
        ' before it. sLngDir and sGedIniDir are used after it for the homepage, ini and help
        ' files.
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sGedIniDir, sLngDir, boIniUsrDir, sGedLng, "g"c)

        boDevEnv = sAppDir.StartsWith(ProjectAppDir)
        If boDevEnv OrElse (Directory.Exists(sProjEinDir) AndAlso Directory.Exists(ProjectAppDir)) Then sBaseDir = sProjEinDir
        ' Must run before GetLicName and the expiry message, both of which take their wording from
        ' the language texts.
        LngR.GetLngData()                                    'Language-File Definition-File

        GetLicName()
        ' This ini file holds a single line, the last profile path, as written by PutIniFile.
        sIniFile = sGedIniDir & "\BritetixProfil.ini"

        ' sListTxtEdit is later passed to Base.EditFile when the list file is opened.
        Base.GetBaseSetting(sGedIniDir, sAppDir, "", sListTxtEdit, "", 0)

        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")    'Internet-Hompage
        ' Compares xDat with a yyyymm number: month 7 of year y gives 100*y+7. The program only
        ' continues while xDat is greater.
        If xDat <= Month(Now) + 100 * Year(Now) Then
            ' After the message, End stops the whole application at once, without the usual form
            ' closing.
            MessageBox.Show(Base.InsDat(lMb(15), Me.Text, "", "", ""), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End                                                 'Expire Program-Version
        Else
            lblVersion.Text = "Version: 4.1.1"
            ' The same call the reset button uses; it runs before any profile is read.
            Gxpd.InitFormGxpd()
            WriteTss("")

            'Start: Programm with GXPD-File-name from Dateimanager 
            If Base.DoesContain(Path.GetExtension(sPara), {".gxpd", ".glpd", ".grpd"}) AndAlso System.IO.File.Exists(sPara) Then
                sGxpdFile = sPara
                ' A .glpd or .grpd name is turned into a .gxpd copy first, so sGxpdFile always
                ' ends in .gxpd from here on.
                If Not sGxpdFile.EndsWith(".gxpd") Then ModifyG_pd2Gxpd()
                txtGxpdDatei.Text = Base.BuildShortPath(sGxpdFile, txtGxpdDatei.Width, txtGxpdDatei.Font)
                BuildListFiNa()

                ' On this path ReadGxpdData always gets True, whether or not the file was
                ' converted; the ini path below passes False.
                Gxpd.ReadGxpdData(True)
                ' With "/o" at the start of the remaining arguments, the program ends right after
                ' reading the profile, before the window is shown.
                If sPathBase.StartsWith("/o") Then End
                ' Returning here also skips TransMaskGxpdData at the end.
                If boGxpdErr Then Exit Sub 'file not exist or damaged
            Else
                'Start: Programm with last GXPD-File-Name
                Dim sLstGxpdFn As String = Base.Get1LineIniFile(sIniFile, sAppDir & "\BritetixProfil.ini", True)
                If System.IO.File.Exists(sLstGxpdFn) Then
                    sGxpdFile = sLstGxpdFn
                    txtGxpdDatei.Text = Base.BuildShortPath(sGxpdFile, txtGxpdDatei.Width, txtGxpdDatei.Font)
                    BuildListFiNa()

                    Gxpd.ReadGxpdData(False)
                    If boGxpdErr Then Exit Sub 'file not exist or damaged
                Else
                    ' When neither a command-line profile nor the remembered one exists, only the
                    ' status bar reports it and the form keeps its defaults.
                    WriteTss(lMs(6)) 'File not defined and not exist 
                End If
            End If
        End If
        Gxpd.TransMaskGxpdData(MskOld)  'Transfer-Data Mask

    End Sub

    ''' <summary>Get Software-License-Name</summary>
    Private Sub GetLicName()
        Dim sLiz As String() = {""}
        ' sLiz starts as a one-element array and is handed to both license checks below.
        Base.GetLizenzGruppe("g"c, sLiz)
        Dim sLicName As String = Base.ChkLizenzDataN(sGedIniDir, sAppDir, "g"c, sLiz)
        ' If license group "g" yields no name, group "o" is tried next.
        If sLicName.Length = 0 Then sLicName = Base.ChkLizenzDataN(sGedIniDir, sAppDir, "o"c, sLiz)
        ' With both checks empty, the title gets the unregistered-version text; otherwise it gets
        ' the license name.
        If sLicName.Length = 0 Then
            Me.Text &= "  -  " & lMb(95) ' Not registered: FREE-Version
        Else
            Me.Text &= "  -  " & sLicName
        End If
    End Sub

    Private Sub CmdHilfe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHilfe.Click
        ' The help file name comes from a language text with 1 inserted, so each language can name
        ' its own file.
        Dim sHilfe As String = Base.InsDat(lMb(2), 1, "", "", "")              '1 = GedDef.hlp Help-File
        Dim sHelpFile As String = sAppDir & "\" & sHilfe
        Dim sUserHelpFile As String = sGedIniDir & "\" & sHilfe
        ' A copy in the user's ini folder takes precedence over the one in the program folder;
        ' Process.Start opens it with its associated program.
        If File.Exists(sUserHelpFile) Then Process.Start(sUserHelpFile) : Exit Sub
        If File.Exists(sHelpFile) Then Process.Start(sHelpFile) : Exit Sub
        ' Reached only when neither copy exists; the warning names the file and the user folder.
        MessageBox.Show(Base.InsDat(lMb(1), sHilfe, sGedIniDir, "", ""), lMb(0), MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub CmdHome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHome.Click
        ' The homepage from Homepage.txt with a language-specific part appended.
        Dim sHome As String = sHomeP & lMb(4)
        Try
            ' Any failure to start the browser is caught and shown with the attempted call.
            Process.Start(sHome)
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sHome & ")", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    Private Sub CmdSchliessen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSchliessen.Click
        ' A True result from Check4SaveGxpd keeps the window open. Otherwise the ini file is
        ' written before Close and End terminate the program.
        If Not Gxpd.Check4SaveGxpd() Then
            PutIniFile()
            Me.Close()
            End
        End If
    End Sub

    Private Sub PutIniFile()
        Try
            ' False means overwrite: the file always holds exactly one line, the current path,
            ' even when that path is empty. Any error is only reported, not passed on.
            oFiW = New StreamWriter(sIniFile, False, System.Text.Encoding.Default)
            oFiW.WriteLine(sGxpdFile)
            oFiW.Close()
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "PutIniFile", "New Streamwriter", "", "") & ex.Message & lMb(7), lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form and forgets the profile. The ini file keeps the old path until the program
    ''' is closed.
    ''' </summary>
    Private Sub CmdGxpdInit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGxpdInit.Click
        Gxpd.InitFormGxpd()
        sGxpdFile = ""
        txtGxpdDatei.Text = ""
        BuildListFiNa()
    End Sub

    ''' <summary>
    ''' Every place that changes sGxpdFile calls this afterwards so that sListFile stays in step.
    ''' </summary>
    Private Sub BuildListFiNa()
        ' The list file is the profile path with ".txt" appended, e.g. "a.gxpd" becomes
        ' "a.gxpd.txt"; without a profile there is no list file.
        sListFile = If(sGxpdFile.Length > 0, sGxpdFile & ".txt", "")
        ' Also brings the first tab to the front.
        tabContGed.SelectTab(0)
    End Sub

    ''' <summary>
    ''' Each section switch refreshes only its own section in SetFrmStatus. Note the numbering: the
    ''' KiEl switch uses 7, not 2.
    ''' </summary>
    Private Sub ChkSpecRela_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSpecRela.CheckedChanged
        SetFrmStatus(1)
    End Sub

    Private Sub ChkSpecKiEl_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSpecKiEl.CheckedChanged
        SetFrmStatus(7)
    End Sub

    Private Sub ChkSpecBueOrt_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSpecBueOrt.CheckedChanged
        SetFrmStatus(2)
    End Sub

    Private Sub ChkSpecLivLoc_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSpecLivLoc.CheckedChanged
        SetFrmStatus(3)
    End Sub

    Private Sub ChkSpecMarNam_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSpecMarNam.CheckedChanged
        SetFrmStatus(4)
    End Sub

    Private Sub ChkSpecOccu_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSpecOccu.CheckedChanged
        SetFrmStatus(5)
    End Sub

    Private Sub ChkSpecDsI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSpecDsI.CheckedChanged
        SetFrmStatus(6)
    End Sub

    ''' <summary>
    ''' A sub-group is enabled only when both its own radio button or checkbox and the section
    ''' switch are on. For example, with chkSpecBueOrt unchecked, every grpBueOrt group is disabled
    ''' whichever radio is selected. Values other than 0 to 7 change nothing.
    ''' </summary>
    Public Sub SetFrmStatus(grp As Integer)
        ' 0 = all Groups, 1 = Relations, 2 = Births, 3 = LiveLoc, 4 = MarrWidowSpez Heirat/Ehe, 5=Occu, 6=DsiOther, 7 = KiEl-Bez
        If grp = 0 OrElse grp = 1 Then                                   'Relations
            pnlRel.Enabled = chkSpecRela.Checked
            grpRel1.Enabled = rdbRel1.Checked AndAlso pnlRel.Enabled
            grpRel2.Enabled = rdbRel2.Checked AndAlso pnlRel.Enabled
            grpRel3.Enabled = rdbRel3.Checked AndAlso pnlRel.Enabled
            grpRel5.Enabled = chkRel5.Checked AndAlso pnlRel.Enabled
            ' The relations remark is shown exactly when option 2 of the section is enabled.
            lblRmrkRel.Visible = grpRel2.Enabled
        End If

        If grp = 0 OrElse grp = 2 Then                                   'Place of Birth
            grpBueOrtMeth.Enabled = chkSpecBueOrt.Checked
            grpBueOrt1.Enabled = rdbBueOrt1.Checked AndAlso grpBueOrtMeth.Enabled
            grpBueOrt2.Enabled = rdbBueOrt2.Checked AndAlso grpBueOrtMeth.Enabled
            grpBueOrt3.Enabled = rdbBueOrt3.Checked AndAlso grpBueOrtMeth.Enabled
            grpBueOrt4.Enabled = rdbBueOrt4.Checked AndAlso grpBueOrtMeth.Enabled
            grpBueOrt5.Enabled = rdbBueOrt5.Checked AndAlso grpBueOrtMeth.Enabled
        End If

        If grp = 0 OrElse grp = 3 Then                      'place of live
            grpLebOrtMeth.Enabled = chkSpecLivLoc.Checked
            grpLebOrt1.Enabled = rdbLebOrt1.Checked AndAlso grpLebOrtMeth.Enabled
            grpLebOrt2.Enabled = rdbLebOrt2.Checked AndAlso grpLebOrtMeth.Enabled
            grpLebOrt3.Enabled = rdbLebOrt3.Checked AndAlso grpLebOrtMeth.Enabled
            grpLebOrt4.Enabled = rdbLebOrt4.Checked AndAlso grpLebOrtMeth.Enabled
            grpLebOrt5.Enabled = rdbLebOrt5.Checked AndAlso grpLebOrtMeth.Enabled
            grpLebOrt6.Enabled = rdbLebOrt6.Checked AndAlso grpLebOrtMeth.Enabled
            ' Here the remark is shown whenever group 6 is disabled, which includes the case where
            ' the whole section is switched off.
            lblLebOrtRmrk.Visible = Not grpLebOrt6.Enabled
        End If

        If grp = 0 OrElse grp = 4 Then
            pnlMarNam.Enabled = chkSpecMarNam.Checked
            grpHeirNam1.Enabled = rdbHeirNam1.Checked AndAlso pnlMarNam.Enabled
            grpHeirNam2.Enabled = rdbHeirNam2.Checked AndAlso pnlMarNam.Enabled
            grpHeirNam3.Enabled = rdbHeirNam3.Checked AndAlso pnlMarNam.Enabled
            grpHeirNam4.Enabled = rdbHeirNam4.Checked AndAlso pnlMarNam.Enabled
        End If

        If grp = 0 OrElse grp = 5 Then                                   'Occupation
            pnlOccu.Enabled = chkSpecOccu.Checked

            grpOccu1.Enabled = rdbOccu1.Checked AndAlso pnlOccu.Enabled
            grpOccu2.Enabled = rdbOccu2.Checked AndAlso pnlOccu.Enabled
            grpOccu3.Enabled = rdbOccu3.Checked AndAlso pnlOccu.Enabled
        End If

        If grp = 0 OrElse grp = 6 Then
            grpDsSpMeth.Enabled = chkSpecDsI.Checked
            grpDsSp1.Enabled = rdbDsSp1.Checked AndAlso grpDsSpMeth.Enabled
            grpDsSp2.Enabled = rdbDsSp2.Checked AndAlso grpDsSpMeth.Enabled
            grpDsSp3.Enabled = rdbDsSp3.Checked AndAlso grpDsSpMeth.Enabled
            grpDsSp4.Enabled = rdbDsSp4.Checked AndAlso grpDsSpMeth.Enabled
            grpDsSp5.Enabled = rdbDsSp5.Checked AndAlso grpDsSpMeth.Enabled
        End If

        If grp = 0 OrElse grp = 7 Then
            grpKiElAdds.Enabled = chkSpecKiEl.Checked
        End If
    End Sub

    Private Sub CmdGxpdLade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGxpdLade.Click
        ' With an existing profile, a True result from Check4SaveGxpd cancels the load before the
        ' dialog opens. The dialog then starts at that file, or at sBaseDir when there is none.
        If sGxpdFile.Length > 0 AndAlso File.Exists(sGxpdFile) Then
            If Gxpd.Check4SaveGxpd Then Exit Sub
            fileLade.FileName = sGxpdFile
            fileLade.InitialDirectory = Path.GetDirectoryName(sGxpdFile)
        Else
            fileLade.FileName = ""          'no file definied 
            fileLade.InitialDirectory = sBaseDir
        End If

        Dim boErr As Boolean = False
        ' BuildListFiNa and TransMaskGxpdData run whether or not a file was picked. After a
        ' cancel, sGxpdFile is unchanged, so the list file name stays the same.
        SelGxpdDatei(boErr)
        BuildListFiNa()
        Gxpd.TransMaskGxpdData(MskOld)

    End Sub

    ''' <summary>
    ''' boErr returns True only when the dialog is cancelled.
    ''' </summary>
    Private Sub SelGxpdDatei(ByRef boErr As Boolean)
        WriteTss("")
        fileLade.Filter = lFd(0)
        If fileLade.ShowDialog = DialogResult.OK Then
            sGxpdFile = fileLade.FileName
            ' True for a converted .glpd or .grpd profile; the same flag is passed on to
            ' ReadGxpdData.
            Dim boOld2NewFiNam As Boolean = Not sGxpdFile.EndsWith(".gxpd")
            If boOld2NewFiNam Then ModifyG_pd2Gxpd()
            txtGxpdDatei.Text = Base.BuildShortPath(sGxpdFile, txtGxpdDatei.Width, txtGxpdDatei.Font)

            ' Clears the red background that GxpdLade sets after a failed selection.
            txtGxpdDatei.BackColor = SystemColors.Control

            Gxpd.ReadGxpdData(boOld2NewFiNam)
            boErr = False
        Else
            WriteTss(lMb(26)) ' ...Abbruch
            boErr = True
        End If
    End Sub

    Private Sub ModifyG_pd2Gxpd()
        'from PD 2 GXPD change 

        Dim OldFiNa As String = sGxpdFile
        ' For example "D:\p\a.glpd" is copied to "D:\p\a.gxpd" and the original is renamed to
        ' "D:\p\a.glpd.bak". If the .gxpd already exists, nothing is copied, but the existing
        ' .gxpd becomes the current file.
        If OldFiNa.EndsWith(".glpd") Then
            sGxpdFile = sGxpdFile.Replace(".glpd", ".gxpd")
            If File.Exists(OldFiNa) And Not File.Exists(sGxpdFile) Then
                File.Copy(OldFiNa, sGxpdFile)
                File.Move(OldFiNa, OldFiNa & ".bak")
            End If

        ElseIf OldFiNa.EndsWith(".grpd") Then
            ' The same conversion for .grpd; any other extension leaves sGxpdFile unchanged.
            sGxpdFile = sGxpdFile.Replace(".grpd", ".gxpd")
            If File.Exists(OldFiNa) And Not File.Exists(sGxpdFile) Then
                File.Copy(OldFiNa, sGxpdFile)
                File.Move(OldFiNa, OldFiNa & ".bak")
            End If
        End If
    End Sub

    Private Sub GxpdLade()
        Dim boErr As Boolean = False
        ' A readable file is loaded directly. Otherwise the user is told why it is missing and may
        ' pick another file.
        If sGxpdFile.Length > 4 AndAlso File.Exists(sGxpdFile) Then
            Gxpd.ReadGxpdData(False)
            txtGxpdDatei.BackColor = SystemColors.Control
        Else
            Dim sHinw As String = ""
            If sGxpdFile.Length > 0 Then
                ' The first two characters of the language text are dropped before the file name
                ' is inserted.
                sHinw = Base.InsDat(lMb(19).Substring(2), sGxpdFile, "", "", "") 'Datei is not vorhanden. Ändern/Erstellen mit "Speichern"
                fileLade.FileName = sGxpdFile
                fileLade.InitialDirectory = Path.GetDirectoryName(sGxpdFile)
            Else
                sHinw = Base.InsDat(lMb(34), "gxpd", "", "", "") ' ..-Datei wurde nicht definiert.
                fileLade.FileName = ""          'no file defined 
                fileLade.InitialDirectory = sBaseDir
            End If

            ' Yes opens the file dialog via SelGxpdDatei; No counts as an error.
            Dim iRes = MessageBox.Show(sHinw & vbNewLine & lMs(10), Base.InsDat(lMb(17), "gxpd", "", "", ""), MessageBoxButtons.YesNo, MessageBoxIcon.Error) 'Select .gxpd-file
            If iRes = DialogResult.Yes Then
                fileLade.FileName = sGxpdFile
                SelGxpdDatei(boErr)
            Else
                boErr = True
            End If

            ' On an error the path box turns red and the status bar names the file; otherwise the
            ' normal colour is restored.
            If boErr Then
                txtGxpdDatei.BackColor = Color.Red
                WriteTss(Base.InsDat(lMs(11), sGxpdFile, "", "", "")) 'file not exist or damaged
            Else
                txtGxpdDatei.BackColor = SystemColors.Control
            End If
        End If

    End Sub

    Private Sub CmdGxpdSpeicher_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGxpdSpeicher.Click
        ' Saving is refused while CheckElKiBez reports a problem; that check has already switched
        ' to the tab with the offending entries.
        If CheckElKiBez() Then
            WriteTss(lMb(26)) '...aborted
            MessageBox.Show(lMs(19), lMs(18), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        GxpdSpeicher()
    End Sub

    Public Sub GxpdSpeicher()
        WriteTss("")
        ' The save dialog starts at the current file, or at sBaseDir when no profile is set.
        If sGxpdFile.Length > 0 Then
            fileSave.FileName = sGxpdFile
            fileSave.InitialDirectory = Path.GetDirectoryName(sGxpdFile)
        Else
            fileSave.FileName = ""          'no file defined 
            fileSave.InitialDirectory = sBaseDir
        End If

        fileSave.Filter = lFd(1)
        Try
            If fileSave.ShowDialog = DialogResult.OK Then
                ' When CheckPgmFolder returns True for the chosen path and sAppDir, nothing is
                ' written and the path stays as it was.
                If Base.CheckPgmFolder(fileSave.FileName, sAppDir, lMb(87), lMb(10)) Then
                    WriteTss(Base.InsDat(lMb(88), IO.Path.GetDirectoryName(fileSave.FileName), "", "", ""))
                    WriteTss(lMb(26)) ' ...Abbruch
                    Exit Sub
                End If

                ' The path and list file name are updated before Gxpd.WriteGxpdData runs.
                sGxpdFile = fileSave.FileName
                txtGxpdDatei.Text = Base.BuildShortPath(sGxpdFile, txtGxpdDatei.Width, txtGxpdDatei.Font)
                BuildListFiNa()

                Gxpd.WriteGxpdData()

                txtGxpdDatei.BackColor = SystemColors.Control
                Gxpd.TransMaskGxpdData(MskOld)
            Else
                WriteTss(lMb(26)) ' ...Abbruch
            End If

        Catch ex As Exception
            WriteTss(lMs(4))
            MessageBox.Show(Base.InsDat(lMb(6), "GxpdSpeicher", "WriteGxpdData", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Me.Refresh()
        End Try
    End Sub


    ''' <summary>
    ''' Returns True as soon as any of the four text boxes makes Base.ReduceMultiElKiBez report a
    ''' problem; all four boxes share one buffer, a copy of sElKiBezO. Empty boxes are skipped, so
    ''' four empty boxes give False.
    ''' </summary>
    Public Function CheckElKiBez() As Boolean

        Dim boEr As Boolean = False
        Dim sBuf As String = sElKiBezO

        ' Or does not short-circuit, so later boxes are still passed to the check after an earlier
        ' one has failed.
        If txtKiElA.Text <> "" Then boEr = boEr Or Base.ReduceMultiElKiBez(sBuf, txtKiElA.Text)
        If txtKiElB.Text <> "" Then boEr = boEr Or Base.ReduceMultiElKiBez(sBuf, txtKiElB.Text)
        If txtKiElF.Text <> "" Then boEr = boEr Or Base.ReduceMultiElKiBez(sBuf, txtKiElF.Text)
        If txtKiElU.Text <> "" Then boEr = boEr Or Base.ReduceMultiElKiBez(sBuf, txtKiElU.Text)

        If boEr Then
            ' Brings the user to the tab holding these text boxes so the entry can be corrected.
            tabContGed.SelectTab(3)
            tabProfRela.SelectTab(1)        '..tabAddsElKi
        End If

        Return boEr
    End Function

    ''' <summary>
    ''' Unlike SetFrmStatus, these radio handlers look only at their own button and not at the
    ''' section switch.
    ''' </summary>
    Private Sub RdbBueOrt1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbBueOrt1.CheckedChanged
        grpBueOrt1.Enabled = rdbBueOrt1.Checked
    End Sub

    Private Sub RdbBueOrt2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbBueOrt2.CheckedChanged
        grpBueOrt2.Enabled = rdbBueOrt2.Checked
    End Sub

    Private Sub RdbBueOrt3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbBueOrt3.CheckedChanged
        grpBueOrt3.Enabled = rdbBueOrt3.Checked
    End Sub

    Private Sub RdbBueOrt4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbBueOrt4.CheckedChanged
        grpBueOrt4.Enabled = rdbBueOrt4.Checked
    End Sub

    Private Sub RdbBueOrt5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbBueOrt5.CheckedChanged
        grpBueOrt5.Enabled = rdbBueOrt5.Checked
    End Sub

    Private Sub RdbLebOrt1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbLebOrt1.CheckedChanged
        grpLebOrt1.Enabled = rdbLebOrt1.Checked
        lblLebOrtRmrk.Visible = rdbLebOrt1.Checked
    End Sub

    Private Sub RdbLebOrt2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbLebOrt2.CheckedChanged
        grpLebOrt2.Enabled = rdbLebOrt2.Checked
        lblLebOrtRmrk.Visible = rdbLebOrt2.Checked
    End Sub

    Private Sub RdbLebOrt3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbLebOrt3.CheckedChanged
        grpLebOrt3.Enabled = rdbLebOrt3.Checked
        lblLebOrtRmrk.Visible = rdbLebOrt3.Checked
    End Sub

    Private Sub RdbLebOrt4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbLebOrt4.CheckedChanged
        grpLebOrt4.Enabled = rdbLebOrt4.Checked
        lblLebOrtRmrk.Visible = rdbLebOrt4.Checked
    End Sub

    Private Sub RdbLebOrt5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbLebOrt5.CheckedChanged
        grpLebOrt5.Enabled = rdbLebOrt5.Checked
        lblLebOrtRmrk.Visible = rdbLebOrt5.Checked

    End Sub

    ''' <summary>
    ''' Opposite of options 1 to 5: the remark is hidden while option 6 is selected.
    ''' </summary>
    Private Sub RdbLebOrt6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbLebOrt6.CheckedChanged
        grpLebOrt6.Enabled = rdbLebOrt6.Checked
        lblLebOrtRmrk.Visible = Not rdbLebOrt6.Checked
    End Sub

    Private Sub RdbHeirNam1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbHeirNam1.CheckedChanged
        grpHeirNam1.Enabled = rdbHeirNam1.Checked
    End Sub

    Private Sub RdbHeirNam2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbHeirNam2.CheckedChanged
        grpHeirNam2.Enabled = rdbHeirNam2.Checked
    End Sub

    Private Sub RdbHeirNam3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbHeirNam3.CheckedChanged
        grpHeirNam3.Enabled = rdbHeirNam3.Checked
    End Sub

    Private Sub RdbHeirNam4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbHeirNam4.CheckedChanged
        grpHeirNam4.Enabled = rdbHeirNam4.Checked
    End Sub

    Private Sub RdbOccu2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbOccu2.CheckedChanged
        grpOccu2.Enabled = rdbOccu2.Checked
    End Sub

    Private Sub RdbOccu1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbOccu1.CheckedChanged
        grpOccu1.Enabled = rdbOccu1.Checked
    End Sub

    Private Sub RdbOccu3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbOccu3.CheckedChanged
        grpOccu3.Enabled = rdbOccu3.Checked
    End Sub

    Private Sub RdbDsSp1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbDsSp1.CheckedChanged
        grpDsSp1.Enabled = rdbDsSp1.Checked
    End Sub

    Private Sub RdbDsSp2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbDsSp2.CheckedChanged
        grpDsSp2.Enabled = rdbDsSp2.Checked
    End Sub

    Private Sub RdbDsSp3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbDsSp3.CheckedChanged
        grpDsSp3.Enabled = rdbDsSp3.Checked
    End Sub

    Private Sub RdbDsSp4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbDsSp4.CheckedChanged
        grpDsSp4.Enabled = rdbDsSp4.Checked
    End Sub

    Private Sub RdbDsSp5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbDsSp5.CheckedChanged
        grpDsSp5.Enabled = rdbDsSp5.Checked
    End Sub

    Private Sub RdbRel1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbRel1.CheckedChanged
        grpRel1.Enabled = rdbRel1.Checked
    End Sub

    Private Sub RdbRel2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbRel2.CheckedChanged
        grpRel2.Enabled = rdbRel2.Checked
        lblRmrkRel.Visible = rdbRel2.Checked
    End Sub

    Private Sub RdbRel3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbRel3.CheckedChanged
        grpRel3.Enabled = rdbRel3.Checked
        ' Choosing option 3 disables and unchecks chkRel5. That unchecking fires
        ' ChkRel5_CheckedChanged, which disables grpRel5 as well.
        chkRel5.Enabled = Not rdbRel3.Checked
        If rdbRel3.Checked Then chkRel5.Checked = False
    End Sub

    Private Sub ChkRel5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkRel5.CheckedChanged
        grpRel5.Enabled = chkRel5.Checked
    End Sub

    ''' <summary>
    ''' Both labels are reset first, so an empty text simply clears the status bar. A leading "!"
    ''' means red and "?" means highlight colour on the first label. "|" and "$" give the same
    ''' colours on the second label, which then replaces the first. The marker is dropped and a
    ''' space is put in front, e.g. "!Error" shows " Error" in red.
    ''' </summary>
    Public Sub WriteTss(sTxt As String)
        tssLabel.Visible = True
        tssLabelB.Visible = False
        tssLabel.Text = ""
        tssLabel.ForeColor = SystemColors.ControlText
        tssLabelB.Text = ""
        tssLabelB.ForeColor = SystemColors.ControlText

        If sTxt.Length > 0 Then

            If sTxt.StartsWith("!") Then
                tssLabel.ForeColor = Color.Red
                tssLabel.Text = " " & sTxt.Remove(0, 1)

            ElseIf sTxt.StartsWith("?") Then
                tssLabel.ForeColor = SystemColors.Highlight
                tssLabel.Text = " " & sTxt.Remove(0, 1)

            ElseIf sTxt.StartsWith("|") Then
                tssLabel.Visible = False
                tssLabelB.Visible = True
                tssLabelB.ForeColor = Color.Red
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            ElseIf sTxt.StartsWith("$") Then
                tssLabel.Visible = False
                tssLabelB.Visible = True
                tssLabelB.ForeColor = SystemColors.Highlight
                tssLabelB.Text = " " & sTxt.Remove(0, 1)
            Else
                tssLabel.Text = " " & sTxt
            End If
        End If
    End Sub

    Private Sub CmdElKiAdds_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdElKiAdds.Click
        MessageBox.Show(lMs(20), "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub TxtGxpdDatei_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtGxpdDatei.SizeChanged
        ' The shortened path is rebuilt on every resize so that it fits the new width of the box.
        txtGxpdDatei.Text = Base.BuildShortPath(sGxpdFile, txtGxpdDatei.Width, txtGxpdDatei.Font)
    End Sub

    Private Sub CmdEditLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditDef.Click
        ' ListGxpd runs before the list file is opened in the editor from sListTxtEdit.
        ListGxpd()
        Base.EditFile(sListFile, sListTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdDelLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelDef.Click
        ' Deletes only when a list file is set and exists. A failed delete is reported and nothing
        ' else changes.
        If sListFile.Length > 0 AndAlso File.Exists(sListFile) Then
            Try
                File.Delete(sListFile)
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(lMb(6), "DeleteLog", "File.Delete(" & sListFile & ")", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

End Class
