' Runs the form's start-up and keeps the list of recent .grsd files. On load it finds two optional
' compare tools and resolves the application, user, ini and language folders. It then reads the
' command line for a .grsd file, a directory and /q, checks the licence, fills the combo box from
' the one-line ini file, and loads the chosen .grsd file and the header of its GEDCOM file. In
' quiet mode it then runs the reduction and ends the process. boReadGed defers tag-type setup
' until the mouse enters the form, and WriteIniFile writes the combo entries back. The other
' handlers open the original or reduced file, show the HEAD record as temporary HTML, or compare
' two files.
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Text
Imports System.Windows.Forms


Partial Public Class GedRed
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Index into lMb for the caption of the licence error box.
  ''' </summary>
  Public Const bsDaI As Integer = 49
  ''' <summary>
  ''' Passed on to Base.VerifyRegCount together with the other fixed arguments.
  ''' </summary>
  Public Const bsDaF As Integer = 14

  'Mod Class-Var

  Private Sub GedcomRedu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Receives a command-line argument ending in .grsd, with its quotes trimmed.
    Dim sGedPrel As String = ""
    Dim ParaDir As String = ""
    Dim ParaMis As String = ""
    Dim saArgs() As String
    Dim iy As Integer
    Dim sGrsdFi As String = ""

    ' Reset before the arguments are read, because only a "/q" argument sets it.
    boQuiet = False

    ' Looks under Program Files first and then under the x86 folder; the button and its group are
    ' shown only if the tool exists in one of them.
    sDiffMergePath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) +
                    "\SourceGear\Common\DiffMerge\sgdm.exe"
    If Not File.Exists(sDiffMergePath) Then
      sDiffMergePath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) +
                       "\SourceGear\Common\DiffMerge\sgdm.exe"
    End If
    cmdDiffMerge.Visible = (File.Exists(sDiffMergePath))
    grpDiffMerge.Visible = cmdDiffMerge.Visible

    ' Unlike the tool above, this button stays visible and is only disabled, and boFiNaTmp copies
    ' its enabled state.
    sWinMergePath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\WinMerge\WinMergeU.exe"
    If Not File.Exists(sWinMergePath) Then
      sWinMergePath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) + "\WinMerge\WinMergeU.exe"
    End If
    cmdWinMerge.Enabled = (File.Exists(sWinMergePath))
    boFiNaTmp = cmdWinMerge.Enabled

    ' Needed early, because DefineDirs_Lng and the boDevEnv test below both use the project
    ' folders.
    Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)

    ' Stays True for the whole load; it is cleared only near the end of the branch where the .grsd
    ' mask is not pink, so the early exits leave it set.
    boLoadFrm = True
    boReadGed = False

    ' Drops the last path segment, for example C:\Prog\GedRed\bin becomes C:\Prog\GedRed. The path
    ' must contain a backslash or slash.
    sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/".ToCharArray))

    ' Parameters an Form übergeben: 
    ' path and name of the .grsd-file
    ' path of the project directory, optional
    saArgs = Base.GetCommandLineArgs
    ' The .grsd test comes first, so "x.grsd" or "x.grsd" with a trailing quote becomes sGedPrel
    ' even if it would match a later test. An argument ending in a backslash and a quote becomes
    ' the directory, and unknown arguments are concatenated into ParaMis.
    For iy = 0 To saArgs.Length - 1
      If saArgs(iy).EndsWith(".grsd" + ControlChars.Quote) OrElse saArgs(iy).EndsWith(".grsd") Then
        sGedPrel = saArgs(iy).Trim(ControlChars.Quote)
      ElseIf saArgs(iy).EndsWith("\" + ControlChars.Quote) Then
        ' Trims spaces, then quotes, then backslashes, so "D:\Prog\" with its quote becomes
        ' D:\Prog.
        ParaDir = saArgs(iy).Trim(" "c). _
                  Trim(ControlChars.Quote). _
                  Trim("\"c)
      ElseIf saArgs(iy).EndsWith("/q") Then
        boQuiet = True
      Else
        ParaMis += saArgs(iy)
      End If
    Next
    ' Only an existing directory replaces sAppDir; otherwise the parent of the program folder
    ' stays.
    If Directory.Exists(ParaDir) Then
      sAppDir = ParaDir
    End If
    ' The user subfolder depends on whether OFB.exe lies in the chosen application folder.
    sUsrDir &= IIf(File.Exists(sAppDir + "\OFB.exe"), "\OFB", "\GedcomSerPro")
    ' append ("\OFB") or ("\GedcomSerPro")
    Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sGedIniDir, sLngDir, boIniUsrDir, sGedLng, "g"c)

    ' True when running from under the project folder; in that case, or when both project folders
    ' exist, the base folder switches to sProjEinDir.
    boDevEnv = sAppDir.StartsWith(ProjectAppDir)
    If boDevEnv OrElse (Directory.Exists(sProjEinDir) AndAlso Directory.Exists(ProjectAppDir)) Then
      sBaseDir = sProjEinDir
    End If

    ' Loaded before the licence check, because its message boxes read the lMb and lMs texts.
    LngR.GetLngData()

    ' A missing licence ends the process at once, before any settings are read.
    If LizenzFehlt() Then
      End
    End If

    Base.GetBaseSettingBritetix(sGedIniDir, sAppDir, sGedTxtEdit, sLogTxtEdit, sBaseDir,
                           iAnzDefFiles, cmdEditHead.Visible)

    lblVersion.Text = "Version: " + PgmVer

    Grxd.InitFormGrsd()

    sIniFile = sGedIniDir + "\GedcomRedu.ini"
    ' The second path is passed to Get1LineIniFile as an alternative ini location. The returned
    ' line fills the combo box.
    TransIniData(Base.Get1LineIniFile(sIniFile, sAppDir + "\GedcomRedu.ini", False))

    cmdStart.Focus()
    sHomeP = (Base.Get1LineFile(sLngDir + "Homepage.txt"))

    ' A .grsd file from the command line takes precedence and clears sGedFiNaO. Otherwise the
    ' first combo entry is used.
    If sGedPrel.EndsWith(".grsd") AndAlso File.Exists(sGedPrel) Then
      sGedFiNaO = ""
      sGrsdFi = sGedPrel
    End If
    If sGrsdFi.EndsWith(".grsd") AndAlso File.Exists(sGrsdFi) Then
      ' nichts
    ElseIf cmbGrsdDatei.Items.Count > 0 Then
      sGrsdFi = CStr(cmbGrsdDatei.Items.Item(0))
    End If

    If File.Exists(sGrsdFi) Then
      Add1CmbGrsdDatei(sGrsdFi)
    End If

    ' Color.ToString gives "Color [Pink]" for the named Pink colour. A pink field skips all
    ' loading and only shows message 36 with sGxpdFiNa.
    If Not (txtGxpdDatei.BackColor.ToString = "Color [Pink]") Then
      Grxd.TransMaskGrsdData(MskOldS)

      ' ToLower makes the extension test case-insensitive. boGedErr is tested right after
      ' CheckHeaderData, so a header error marks the field pink and leaves before the colour
      ' setup, the flag reset and quiet mode.
      If File.Exists(sGedFiNaO) AndAlso sGedFiNaO.ToLower.EndsWith(".ged") Then
        sGedFiNaM = GetFiNaM()
        boUtf8RW = CheckHeaderData(sGedFiNaO)
        If boGedErr Then
          txtGedDatei.BackColor = Color.Pink
          Exit Sub
        End If
        InitTagTypeSel()
        ' "#,##0" adds group separators, so 12345 shows as 12,345 in an English culture.
        If rdbDataSel2.Checked Then _
          WriteTss(Base.InsDat(lMs(151), iCntGedMax.ToString("#,##0"), "", "", ""))
      End If

      SetOrtAuswColor()
      SetGedFileColor(sGedFiNaO, "L"c)
      SetDataAuswColor()
      ' A visible status label left empty gets the default message lMs(0).
      If (tssLabel.Visible AndAlso (tssLabel.Text = "")) OrElse
         (tssLabelB.Visible AndAlso (tssLabelB.Text = "")) Then
        WriteTss(lMs(0))
      End If

      boLoadFrm = False

      DevelOnOff()

      ' Quiet mode sets up tag types first when the second data selection is active, then runs the
      ' reduction and ends without waiting for the user.
      If boQuiet Then
        If rdbDataSel2.Checked Then
          GetLvlTagsType()
        End If
        StartRedu()
        End
      End If
    Else
      WriteTss(Base.InsDat(lMs(36), sGxpdFiNa, "", "", ""))
    End If
  End Sub

  Private Sub GedRed_Mouse(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
    GetLvlTagsType()
  End Sub

  Private Sub GetLvlTagsType()
    ' boReadGed is set elsewhere; each time it is set, the next mouse entry runs InitTagTypeSel
    ' once and clears it.
    If boReadGed Then
      boReadGed = False
      InitTagTypeSel()
    End If
  End Sub

  ''' <summary>
  ''' Returns a boxed Boolean that is True when the start must stop. Result 0 adds the licence text,
  ''' or lMb(100) if that text is empty, to the title. Result 1 restricts the buttons and then
  ''' relies on VerifyRegCount: True adds lMb(60) to the title, False shows an error. Any other
  ''' result is an error.
  ''' </summary>
  Private Function LizenzFehlt()
    Dim sArr As String() = {""}
    Dim Fehlt As Object
    Dim sLiz As String = ""
    Fehlt = False
    Dim Ergebnis As Integer = Base.GetLizenz(sLiz, xDat, True, {sGedIniDir, sAppDir})

    Select Case Ergebnis
      Case 0
        Me.Text &= "  -  " & IIf(sLiz = "", lMb(100), sLiz)
      Case 1
        cmdInfo.Visible = True
        cmdDelDef.Visible = False
        cmdEditDef.Visible = False
        MessageBox.Show(lMb(44), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Information)
        If Base.VerifyRegCount("codel", "tv", {-6, 10, 2}, bsDaF, 23) Then
          Me.Text += lMb(60)
        Else
          MessageBox.Show(lMb(48), lMb(bsDaI) + lMs(10), MessageBoxButtons.OK, MessageBoxIcon.Error)
          Fehlt = True
        End If
      Case Else
        MessageBox.Show(Base.InsDat(lMb(15), Me.Text, "", "", ""), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Fehlt = True
    End Select
    Return Fehlt
  End Function

  Private Sub TransIniData(ByVal sTxt As String)
    ' Split always returns at least one element, so the combo box is always cleared. Paths that no
    ' longer exist are dropped; "a.grsd;b.grsd" with only b present leaves just b.
    Dim saTxt() As String = sTxt.Split(";"c)
    Dim iBeg As Integer = 0
    Dim i As Integer

    If saTxt.Length > 0 Then
      cmbGrsdDatei.Items.Clear()
      cmbGrsdDatei.BeginUpdate()
      For i = iBeg To saTxt.Length - 1
        If File.Exists(saTxt(i)) Then
          cmbGrsdDatei.Items.Add(saTxt(i))
        End If
      Next
      cmbGrsdDatei.EndUpdate()
    End If
  End Sub

  ''' <summary>
  ''' With an empty combo box the ini file is left untouched. Otherwise it is overwritten with
  ''' Encoding.Default.
  ''' </summary>
  Private Sub WriteIniFile()
    Dim IniWStr As StreamWriter
    Dim iVg As Integer = cmbGrsdDatei.Items.Count()
    Dim iz As Integer
    Dim i As Integer = 0
    Dim iIniAnz As Integer = iAnzDefFiles

    If iVg > 0 Then
      Dim sIniTxt As String
      Try
        IniWStr = New StreamWriter(sIniFile, False, Encoding.Default)
      Catch Exp As Exception
        MessageBox.Show(Base.InsDat(lMb(06), "WriteIniFile", "New Streamwriter", "", "") +
                        Exp.Message + lMb(07), lMb(05), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
      End Try

      sIniTxt = ""
      For iz = 0 To iVg - 1
        ' Only existing files are written, up to iIniAnz of them. With a cap of 2 and entries a,
        ' missing x, b and c, the line is "a;b". The count starts at 1, so a cap of 0 is never
        ' reached.
        If cmbGrsdDatei.Items.Item(iz).ToString.Length > 0 AndAlso File.Exists(CStr(cmbGrsdDatei.Items.Item(iz))) Then
          sIniTxt &= ";" & cmbGrsdDatei.Items.Item(iz)
          i += 1
          If i = iIniAnz Then
            Exit For
          End If
        End If
      Next

      ' Each entry was prefixed with ";", so trimming the start leaves a plain list.
      IniWStr.WriteLine(sIniTxt.TrimStart(";"c))
      IniWStr.Close()
    End If
  End Sub

  Private Sub CmdInitGrsd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdInitGrsd.Click
    Grxd.InitFormGrsd()
  End Sub

  Private Sub CmdEditGed_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditGed.Click
    Base.EditFile(sGedFiNaO, sGedTxtEdit, lMb(05), lMb(06))
  End Sub

  ''' <summary>
  ''' A right-click opens the original file in GedShow.exe from the application folder, or else from
  ''' the project's release build. If neither exists nothing happens, and exceptions are ignored.
  ''' </summary>
  Private Sub CmdEditGed_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cmdEditGed.MouseDown
    If e.Button = MouseButtons.Right Then
      Try
        If (e.Button = MouseButtons.Right) Then
          Dim altesFile As String = (sAppDir + "\GedShow.exe")
          If (File.Exists(altesFile)) Then
            Base.EditFile(sGedFiNaO, altesFile, lMb(05), lMb(06))
          Else
            altesFile = (ProjectAppDir + "\Util\GedShow\GedShow\bin\Release\GedShow.exe")
            If (File.Exists(altesFile)) Then
              Base.EditFile(sGedFiNaO, altesFile, lMb(05), lMb(06))
            End If
          End If
        End If
      Catch ex As Exception
      End Try
    End If
  End Sub

  Private Sub CmdEditGedN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditGedN.Click
    Base.EditFile(sGedFiNaM, sGedTxtEdit, lMb(05), lMb(06))
  End Sub

  ''' <summary>
  ''' Same lookup as the handler above, but for the reduced file sGedFiNaM.
  ''' </summary>
  Private Sub CmdEditGedN_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cmdEditGedN.MouseDown
    If e.Button = MouseButtons.Right Then
      Try
        If (e.Button = MouseButtons.Right) Then
          Dim altesFile As String = (sAppDir + "\GedShow.exe")
          If (File.Exists(altesFile)) Then
            Base.EditFile(sGedFiNaM, altesFile, lMb(05), lMb(06))
          Else
            altesFile = (ProjectAppDir + "\Util\GedShow\GedShow\bin\Release\GedShow.exe")
            If (File.Exists(altesFile)) Then
              Base.EditFile(sGedFiNaM, altesFile, lMb(05), lMb(06))
            End If
          End If
        End If
      Catch ex As Exception
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Writes HeadTmp.html next to the GEDCOM file, opens it with the default handler, and deletes it
  ''' after Base.Delay(10000), so the viewer must have read it by then.
  ''' </summary>
  Private Sub CmdEditHead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditHead.Click
    Dim sV As String = "&nbsp; &nbsp; "
    Dim sRes As String
    If File.Exists(sGedFiNaO) Then
      Dim fiS As String = Path.GetDirectoryName(sGedFiNaO) + "\HeadTmp.html"
      Dim DatR As StreamReader = Base.FileOpen4Read(sGedFiNaO, True)
      Dim DatW As StreamWriter = Base.FileOpen4Write(fiS, True)
      Try
      DatW.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
      DatW.WriteLine("<html><head><title>HEAD</title>")
      DatW.WriteLine("<style type=""text/css"" >")
      DatW.WriteLine("body { font-size:9.75pt; font-family:monospace, Serif; }")
      DatW.WriteLine("h3   { font-size:10.25pt; font-family:Tahoma, Microsoft Sans Serif, Garamond, Serif; }")
      DatW.WriteLine("</style>")
      DatW.WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=UTF-8"">")
      DatW.WriteLine("</head><body>")
      DatW.WriteLine("<h3>" + sV + "HEAD - " + System.Net.WebUtility.HtmlEncode(sGedFiNaO) + "</h3>")
      sRes = DatR.ReadLine()
      DatW.WriteLine(sV + System.Net.WebUtility.HtmlEncode(sRes) + "<br>")
      sRes = DatR.ReadLine()
      ' Copies lines until the next one starting with "0", which begins the next level-0 record,
      ' or until the end of the file. Each line is HTML-encoded, and the text from the first
      ' "http" onward becomes both the link target and its label.
      While sRes IsNot Nothing AndAlso Not sRes.StartsWith("0", StringComparison.Ordinal)
        Dim il As Integer = sRes.IndexOf("http")
        If il > -1 Then
          Dim a1 As String = System.Net.WebUtility.HtmlEncode(sRes.Substring(0, il))
          Dim a2 As String = System.Net.WebUtility.HtmlEncode(sRes.Substring(il))
          sRes = a1 + "<a href=""" + a2 + """ target=""_blank"">" + a2 + "</a>"
        Else
          sRes = System.Net.WebUtility.HtmlEncode(sRes)
        End If
        DatW.WriteLine(sV + sRes + "<br>")
        sRes = DatR.ReadLine()
      End While
      DatW.WriteLine("</table></body></html>")
      Finally
        DatR.Close()
        DatW.Close()
      End Try
      If File.Exists(fiS) Then
        Try
          Process.Start(fiS)
        Catch Exp As Exception
          MessageBox.Show(Base.InsDat(lMb(06), "HEAD", "Process.Start(" + fiS + ")", "", "") + Exp.Message,
                          lMb(05), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
      Else
        WriteTss(Base.InsDat(lMb(19), fiS, "", "", ""))
      End If
      Base.Delay(10000)
      File.Delete(fiS)
    End If
  End Sub

  Private Sub CmdWinMerge_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdWinMerge.Click
    ' Needs both the temporary and the reduced file. The rdbDiffMerge1 option picks the original
    ' or the temporary file as the left side, and each path is quoted.
    If File.Exists(sGedFiNaTmp) AndAlso File.Exists(sGedFiNaM) Then
      Dim sArguments As String = CStr("""" &
                                 IIf(rdbDiffMerge1.Checked, sGedFiNaO, sGedFiNaTmp) &
                                 """ """ &
                                 sGedFiNaM &
                                 """")
      If sWinMergePath.Length > 0 Then
        Dim proP As Process = New Process()
        proP.StartInfo.FileName = sWinMergePath
        proP.StartInfo.Arguments = sArguments
        proP.Start()
        proP = Nothing
      Else
        Try
          Process.Start(sArguments)
        Catch Exp As Exception
          MessageBox.Show(Base.InsDat(lMb(05), "WinMerge", "Process.Start(" + sArguments + ")", "", "") + Exp.Message,
                          lMb(06), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
      End If
    Else
      ' Math.Max keeps names shorter than 13 characters whole. A 20-character name shows from
      ' index 7.
      Dim z As String = sGedFiNaTmp.Substring(Math.Max(0, sGedFiNaTmp.Length - 13))
      WriteTss(lMb(80) + " - ""..._red.ged"" | ""...""" + z + """")
    End If
  End Sub

End Class
