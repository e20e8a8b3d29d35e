' Windows form whose load handler prepares a run: it reads command-line arguments, works out
' program, user, language and ini folders, checks a licence and reads saved settings. It then
' picks a .gnsd file, checks the header of the chosen .ged file and counts its records. The shared
' fields hold file names, counts, per-type flags and ID lists for other code to reach through the
' class. With /q the form reads the record types, calls StartRenum and ends the process without
' waiting for the user.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GedRen
  Inherits System.Windows.Forms.Form
  '
  Public Shared PgmVer As String = "3.1.5"
  '
  Public Shared sUsrDir As String = Environment.
    GetFolderPath(Environment.SpecialFolder.ApplicationData)
  '
  Public Shared Base As New OFB_Base.OFB_Base
  Public Shared Ren As New Renum
  Public Shared sHomeP As String = ""
  Public Shared lMs(1) As String
  Public Shared lMb(40) As String
  Public Shared lFd(2) As String
  Public Shared sGedFiNaO As String = ""
  Public Shared sGedFiNaM As String = ""
  Public Shared sDatFile As String = ""
  Public Shared boGdz As Boolean = False
  Public Shared sLogFile As String = ""
  Public Shared aOldIdI As New ArrayList
  Public Shared aOldIdF As New ArrayList
  Public Shared aOthrId As New ArrayList
  Public Shared aNoteId As New ArrayList
  Public Shared aSourId As New ArrayList
  Public Shared aRepoId As New ArrayList
  Public Shared aLocId As New ArrayList
  Public Shared aObjeId As New ArrayList
  Public Shared sCharSet As String = ""
  '
  Private Const TestLic As Boolean = True
  Private Const xDat As String = "999999"
  '
  Public Const sOldVers As String = "2.0.0"
  '
  Private PgmName As String
  Private ReadOnly thisYear As String = Now.Year.ToString
  '
  Private sAppDir As String = Application.ExecutablePath
  Private ProjectLngDir As String = ""
  Private ProjectAppDir As String = ""
  ''' <summary>
  ''' Fixed folder that becomes sBaseDir only in the development case tested in Renum_Load.
  ''' </summary>
  Private ReadOnly sProjEinDir As String = "D:\Ofb\1\"
  Private sBaseDir As String = "C:\"
  Private sGedIniDir As String = ""
  Private sIniFile As String
  '
  Private sGnsdFileLoaded As String
  Private iAnzDefFiles As Integer
  '
  Private boLoad As Boolean = True
  '
  Private boIniUsrDir As Boolean
  Private sLngDir As String
  Private sGedLng() As String = {"ged-de.lng"}
  '
  Public Shared boDevEnv As Boolean
  '
  Private sGedTxtEdit As String
  Private sLogTxtEdit As String
  '
  Private Const iDaysSave As Integer = 360  ' 360 Tage
  '
  Public Shared boQuiet As Boolean
  '
  Private boGedOk As Boolean
  ''
  Private arrFrm() As String
  '
  Private Const MskMaxN As Integer = 2
  ''' <summary>
  ''' Each array has indexes 0 to MskMaxN, so three entries; MskOldN is passed to TransMaskGnsdData
  ''' during load.
  ''' </summary>
  Private MskOldN(MskMaxN), MskNewN(MskMaxN) As String
  '
  Private boLoadFrm As Boolean
  Private boReadGed As Boolean
  Private boReadNew As Boolean
  Private boInit As Boolean
  '
  Public Shared iCntGedO, iAnzI, iAnzF, iAnzN, iAnzS, iAnzR, iAnzL, iAnzO, iAnzU, iAnzB As Integer
  ''
  Public Shared boIndi As Boolean
  Public Shared boFam As Boolean
  Public Shared boNote As Boolean
  Public Shared boSour As Boolean
  Public Shared boRepo As Boolean
  Public Shared boLoc As Boolean
  Public Shared boObje As Boolean
  '
  Private boGedErr As Boolean
  '
  Public Shared bCharset As Byte
  '
  Public Shared boUtf8RW As Boolean
  '
  Public Shared sMsg As String

  'Wird vom Windows Form-Designer benötigt.
  Private components As System.ComponentModel.IContainer

  '
  Public Sub New()
    InitializeComponent()
  End Sub
  '
  Private Sub Renum_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    Dim sArgGnsd As String = ""
    Dim sGnsdFile As String = ""
    Dim sArgDir As String = ""
    Dim sArgRest As String = ""
    ' Reset first so that only a /q argument in this run turns quiet mode on.
    boQuiet = False
    Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
    boLoadFrm = True
    boReadGed = False
    boReadNew = False
    boInit = True
    cmbSortIndi.SelectedIndex = 0
    cmbSortSequI.SelectedIndex = 0
    ' Cuts the executable name off at its last \ or /, leaving its folder without a trailing separator.
    sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/".ToCharArray))
    Dim sArgs() As String = Base.GetCommandLineArgs()
    For i As Integer = 0 To sArgs.Length - 1
      ' A .gnsd argument is accepted with or without its closing quote, and the quotes are trimmed
      ' away.
      If sArgs(i).EndsWith(".gnsd""") OrElse sArgs(i).EndsWith(".gnsd") Then
        sArgGnsd = sArgs(i).Trim(""""c)
      ElseIf sArgs(i).EndsWith("\""") Then
        sArgDir = sArgs(i).Trim(" "c).Trim(""""c).Trim("\"c)
      ElseIf sArgs(i).EndsWith("/q") Then
        boQuiet = True
      Else
        sArgRest &= sArgs(i)
      End If
    Next
    ' The folder overrides sAppDir only if it exists, so a missing or empty argument keeps the
    ' executable's folder.
    If Directory.Exists(sArgDir) Then
      sAppDir = sArgDir
    End If
    ' The user subfolder depends on whether OFB.exe sits next to the program: it is \OFB if so,
    ' otherwise \GedcomSerPro.
    sUsrDir = CStr(sUsrDir & IIf(File.Exists(sAppDir & "\OFB.exe"), "\OFB", "\GedcomSerPro"))
    Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sGedIniDir, sLngDir, boIniUsrDir, sGedLng, "g"c)
    boDevEnv = sAppDir.StartsWith(ProjectAppDir)
    ' AndAlso binds tighter than OrElse: the fixed folder is used in the development environment,
    ' or when both folders exist.
    If boDevEnv OrElse Directory.Exists(sProjEinDir) AndAlso Directory.Exists(ProjectAppDir) Then
      sBaseDir = sProjEinDir
    End If
    GetLngData()
    ' A missing licence ends the process at once, before any settings are read.
    If CBool(LizenzFehlt()) Then
      End
    End If
    Base.GetBaseSettingBritetix(sGedIniDir, sAppDir, sGedTxtEdit, sLogTxtEdit, sBaseDir, iAnzDefFiles, cmdEditHead.Visible)
    lblVersion.Text = "Version: " & PgmVer
    cmdGedLade.Focus()
    InitFormGnsd()
    sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
    sIniFile = sGedIniDir & "\GedcomRenum.ini"
    TransIniData(Base.Get1LineIniFile(sIniFile, sAppDir & "\GedcomRenum.ini", False))
    ' A valid .gnsd argument wins and clears the .ged name taken from the ini. Otherwise the first
    ' entry in the combo box is used.
    If sArgGnsd.EndsWith(".gnsd") AndAlso File.Exists(sArgGnsd) Then
      sGedFiNaO = ""
      sGnsdFile = sArgGnsd
    End If
    If Not sGnsdFile.EndsWith(".gnsd") OrElse Not File.Exists(sGnsdFile) Then
      If cmbGnsdDatei.Items.Count > 0 Then
        sGnsdFile = CStr(cmbGnsdDatei.Items(0))
      End If
    End If
    If File.Exists(sGnsdFile) Then
      Add1CmbGnsdDatei(sGnsdFile)
    End If
    TransMaskGnsdData(MskOldN)
    ' Only an existing file with a .ged extension in any letter case is examined.
    If File.Exists(sGedFiNaO) AndAlso sGedFiNaO.ToLower.EndsWith(".ged") Then
      sGedFiNaM = GetFiNaM()
      boUtf8RW = CheckHeaderData(sGedFiNaO)
      ' On a header error the load stops here, so boLoadFrm and boInit stay True and quiet mode
      ' does not run.
      If boGedErr Then
        txtGedDatei.BackColor = Color.Pink
        Exit Sub
      End If
      FindNSRL_Recs()
      WriteTss(Base.InsDat(lMs(8), iCntGedO.ToString("#,##0"), "", "", ""))
    End If
    SetGedFileColor(sGedFiNaO, "L"c)
    ' As above, AndAlso is evaluated before OrElse: a default message is written when either
    ' visible status label is empty.
    If tssLabel.Visible AndAlso tssLabel.Text = "" OrElse tssLabelB.Visible AndAlso tssLabelB.Text = "" Then
      WriteTss(lMs(0))
    End If
    boLoadFrm = False
    boInit = False
    cmdRenum.Enabled = False
    DevelOnOff()
    If boQuiet Then
      GetRecTypes()
      StartRenum()
      End
    End If
  End Sub
  '
  Private Sub GedRen_Mouse(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
    ' Moving the mouse onto the form reads the records that are waiting to be read.
    GetRecTypes()
  End Sub
  '
  Private Sub GetRecTypes()
    ' The flag is cleared before Get_Recs, so each request to read the .ged file is handled only
    ' once. The Renum button stays disabled until other code enables it again.
    If boReadGed Then
      boReadGed = False
      cmdRenum.Enabled = False
      Get_Recs()
    End If
  End Sub
  '
End Class
