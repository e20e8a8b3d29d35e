' Prepares the main form at startup. It resolves the application, user and ini directories and
' sorts the command-line arguments into a data-file path, a directory override, a quiet flag and
' leftover text. It then loads language data and checks the licence, and ends the process before
' InitForm if that check fails. Saved settings and the chosen .gasd file are then restored into
' the form. In quiet mode the analysis runs at once.
Imports System.IO
Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

    '
    '
    '
    '
    '
    '
    '
    '
    Private Sub GedcomStrukAn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim sGasd As String = ""
        Dim sGas As String = ""
        Dim sGasdA As String = ""
        Dim sCmd As String = ""
        boQuiet = False
        '
        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        '
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/"))
        ' The user subdirectory depends on which executable is present in the application
        ' directory.
        sUsrDir = sUsrDir & IIf(File.Exists(sAppDir & "\OFB.exe"), "\OFB", "\GedcomSerPro")
        '
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sGedIniDir, sLngDir, boIniUsrDir, sGedLng, Chr(103))
        '
        Dim sArgs() As String = Base.GetCommandLineArgs()

        ' The first matching rule wins for each argument. For example, one ending in a backslash
        ' plus quote is taken as a directory, and one ending in /q only switches on quiet mode.
        For i = 0 To sArgs.Length - 1
            If sArgs(i).ToLower.EndsWith(".ged" & Chr(34)) OrElse sArgs(i).ToLower.EndsWith(".ged") OrElse sArgs(i).ToLower.EndsWith(".gasd" & Chr(34)) Then
                ' The path keeps its case (case-sensitive file systems); the later EndsWith tests
                ' compare it lowercased. A .gasd path without a closing quote character is
                ' not caught here and falls through to sCmd.
                sGasdA = sArgs(i).Trim(" ").Trim(Chr(34))
            ElseIf sArgs(i).EndsWith("\" & Chr(34)) Then
                sGas = sArgs(i).Trim(" ").Trim(Chr(34)).Trim("\")
            ElseIf sArgs(i).EndsWith("/q") Then
                boQuiet = True
            Else
                sCmd = sCmd & sArgs(i)
            End If
        Next

        ' The directory argument replaces the application directory only if it exists.
        If Directory.Exists(sGas) Then sAppDir = sGas
        sIniFile = sGedIniDir & "\GedcomStrukAn.ini"

        Me.lblVersion.Text = "Version: 4.1.7"
        '
        boDevEnv = sAppDir.StartsWith(ProjectAppDir)
        '
        If boDevEnv OrElse (Directory.Exists(sProjEinDir) AndAlso Directory.Exists(ProjectAppDir)) Then
            sBaseDir = sProjEinDir
        End If

        LngA.GetLngData()

        ' End stops the whole process at once, so nothing below runs unless the licence check
        ' passes.
        If LizenzFehlt() Then End
        InitForm()
        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
        '
        DevelOnOff()
        Base.GetBaseSettingBritetix(sGedIniDir, sAppDir, sGedTxtEdit, sLogTxtEdit, sBaseDir, iAnzDefFiles, cmdEditHead.Visible)
        '
        Dim sLine As String
        sLine = Base.Get1LineIniFile(sIniFile, sAppDir & "\GedcomStrukAn.ini", False)
        ' A line starting with two digits goes to TransIniDataO; any other line goes to
        ' TransIniData.
        If sLine Like "##*" Then
            TransIniDataO(sLine)
        Else
            TransIniData(sLine)
        End If
        '
        If sGasdA.ToLower.EndsWith(".gasd") AndAlso File.Exists(sGasdA) Then sGasd = sGasdA
        If Not sGasd.ToLower.EndsWith(".gasd") OrElse Not File.Exists(sGasd) Then
            If cmbGasdDatei.Items.Count > 0 Then sGasd = cmbGasdDatei.Items(0)
        End If
        If File.Exists(sGasd) Then Add1CmbGasdDatei(sGasd)
        ' A .ged named on the command line replaces the GED file of the loaded .gasd.
        If sGasdA.ToLower.EndsWith(".ged") AndAlso File.Exists(sGasdA) Then TransData("GedFile", sGasdA)
        TransMaskGasdData(MskOld)
        '
        If tssLabel.Visible AndAlso tssLabel.Text = "" OrElse tssLabelB.Visible AndAlso tssLabelB.Text = "" Then WriteTss(lMs(0))
        If boQuiet Then
            StartAnal()
            ' The process exits after a quiet run only when boGedErr stays false, so a GEDCOM
            ' error leaves the form open.
            If boQuiet AndAlso Not boGedErr Then End
        End If
        '
        Return
        '
    End Sub
    '
    Public Sub DevelOnOff()
        Dim sAppData As String
        Dim boDev As Boolean
        ' The form caption is examined only when running below the project directory; elsewhere
        ' the flag is false.
        If sAppDir.StartsWith(ProjectAppDir) Then
            sAppData = Text
            boDev = sAppData.IndexOf("Mitavik Obderia,") > -1
        Else
            boDev = False
        End If
        '
        Return
    End Sub
    '
    Private Function LizenzFehlt()
        Dim sKey(-1), sSerial, sCheck As String
        Dim iRet As Integer
        '
        sSerial = ""
        sKey = {""}
        LizenzFehlt = False
        '
        iRet = Base.GetLizenz(sSerial, xDat, True, {sGedIniDir, sAppDir})
        Select Case iRet
            Case 0
                Me.Text = Me.Text & "  -  " & IIf(sSerial = "", lMb(100), sSerial)
            Case 1
                cmdInfo.Visible = True
                MessageBox.Show(lMb(44), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim NumListPos() As Integer = {-3, 14, 4}
                If Base.VerifyRegCount("codea", "rh", NumListPos, 12, 22) Then

                    Me.Text = Me.Text & lMb(60)
                Else
                    MessageBox.Show(lMb(48), lMb(49) & lMs(48), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    LizenzFehlt = True
                End If
            Case Else
                ' InsDat builds the error message from a language text and the current caption.
                sCheck = Base.InsDat(lMb(15), Text, "", "", "")
                MessageBox.Show(sCheck, lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Error)
                LizenzFehlt = True
        End Select
    End Function
    '
End Class
