' Event handlers for the GedList form: start-up loading, the recent-GLSD-file combo box with its
' ini persistence, and the buttons that open editors, help, the home page and a HEAD preview. Load
' resolves directories and arguments, loads language texts, runs LizenzFehlt, fills the combo from
' the ini file and then loads the chosen GLSD and its GEDCOM file. The flag boLoad switches
' SelectedIndexChanged between a full reload and a plain reorder. sGlsdFileLoaded keeps a file
' from being loaded twice, and a pink text box marks an invalid profile or GEDCOM file.
Imports System.IO
Imports System.Text
Imports OFB_Base.OFB_Base

Partial Public Class GedList
    Inherits System.Windows.Forms.Form

    Private Sub GedcomList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Dim sPara As String = ""
        Dim sDir As String = ""      ' Argument für AppDir
        Dim sTmp As String = ""
        Dim sFlag As String = ""

        Call Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)

        ' Cuts sAppDir back to its last "\" or "/", removing the final path segment, e.g.
        ' "C:\A\bin\x" becomes "C:\A\bin".
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/"))

        ' Arguments are checked in this order: a .glsd file (quoted or not) goes to sPara, a
        ' quoted folder ending in "\" goes to sDir, and "/q" sets quiet mode. Anything else is
        ' only collected in sTmp.
        For Each sArg As String In Base.GetCommandLineArgs()                 ' Lesen CommandoLine-Argumente
            If (sArg.EndsWith(".glsd" & Chr(34)) OrElse sArg.EndsWith(".glsd")) Then
                sPara = sArg.Trim(CChar(Chr(34)))
            ElseIf sArg.EndsWith("\" & Chr(34)) Then
                ' Example: "D:\Prog\" with its quotes loses spaces, quotes and the trailing
                ' backslash, giving D:\Prog.
                sDir = sArg.Trim(" "c).Trim(CChar(Chr(34))).Trim("\"c)
            ElseIf sArg.EndsWith("/q") Then
                boQuiet = True
            Else
                sTmp &= sArg
            End If
        Next
        If Directory.Exists(sDir) Then sAppDir = sDir

        ' The user subfolder name depends on whether OFB.exe sits in the application folder.
        sUsrDir &= IIf(File.Exists(sAppDir & "\OFB.exe"), "\OFB", "\GedcomSerPro")

        ' Must run before any use of sGedIniDir or sLngDir below, since the ini and language paths
        ' are passed through this call.
        Call Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sGedIniDir, sLngDir, boIniUsrDir, sGedLng, "g"c)

        boDevEnv = sAppDir.StartsWith(ProjectAppDir)
        ' In the development environment, or when both project folders exist, the base folder for
        ' file dialogs becomes sProjEinDir.
        If boDevEnv OrElse (Directory.Exists(sProjEinDir) AndAlso Directory.Exists(ProjectAppDir)) Then sBaseDir = sProjEinDir

        ' Language texts (lMb, lMs) must be loaded before LizenzFehlt, because its messages come
        ' from them.
        Call LngR.GetLngData()                  ' Setzen Sprach-Dateien
        ' End stops the whole process at once, so nothing after this runs when LizenzFehlt returns
        ' True.
        If LizenzFehlt() Then End
        ' The editor paths and iAnzDefFiles used later by the edit buttons and by WriteIniFile's
        ' cap are passed through this call.
        Call Base.GetBaseSettingBritetix(sGedIniDir, sAppDir, sGedTxtEdit, sLogTxtEdit, sBaseDir, iAnzDefFiles, cmdEditHead.Visible)
        lblVersion.Text = "Version: " & PgmVer
        Call InitAddSel()
        Call Glxd.InitFormGlsd()
        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
        sIniFile = sGedIniDir & "\GedcomList.ini"
        ' The ini file holds a ';'-separated list of GLSD paths. TransIniData keeps only the paths
        ' that still exist.
        Call TransIniData(Base.Get1LineIniFile(sIniFile, sAppDir & "\GedcomList.ini", False))
        cmdStart.Focus()
        ' A .glsd file given on the command line wins over the ini list and clears the stored
        ' GEDCOM name. Otherwise the first combo entry is used.
        If sPara.EndsWith(".glsd") AndAlso File.Exists(sPara) Then     ' Behandeln Kommandos von Desktop
            sGedFiNaO = ""
            sFlag = sPara
        End If
        If (sFlag.EndsWith(".glsd") AndAlso File.Exists(sFlag)) = False AndAlso cmbGlsdDatei.Items.Count > 0 Then
            sFlag = CStr(cmbGlsdDatei.Items(0))
        End If
        If File.Exists(sFlag) Then
            ' Moves the file to the top and selects it, which raises SelectedIndexChanged. Whether
            ' that handler loads the file depends on boLoad.
            Call Add1CmbGlsdDatei(sFlag)
        End If

        ' Color.Pink's ToString is "Color [Pink]", so this string test detects an invalid profile
        ' file.
        If Not txtGxpdDatei.BackColor.ToString = "Color [Pink]" Then
            Call Glxd.TransMaskGlsdData(MskOldS)
            If File.Exists(sGedFiNaO) AndAlso sGedFiNaO.ToLower.EndsWith(".ged") Then
                boUtf8RW = CheckHeaderData(sGedFiNaO)
                ' A faulty GEDCOM header aborts the rest of start-up, including the quiet-mode
                ' list run.
                If boGedErr Then
                    txtGedDatei.BackColor = Color.Pink
                    Exit Sub
                End If
            End If
            Call SetOrtAuswColor()
            Call SetSpecAuswColor()
            Call SetGedFileColor(sGedFiNaO, "L"c)
            If Not boSrtAusOk Then Call WriteTss(lMs(170))   ' Rückmeldung des SortFensters
            If (tssLabel.Visible AndAlso tssLabel.Text = "") OrElse (tssLabelB.Visible AndAlso tssLabelB.Text = "") Then Call WriteTss(lMs(0))
            Call DevelOnOff()
            ' Quiet mode produces the list and exits without showing the form.
            If boQuiet Then
                Call StartList()
                End
            End If
        Else
            Call WriteTss(Base.InsDat(lMs(36), sGxpdFiNa))
        End If
    End Sub

    ''' <summary>
    ''' Returns True (caller ends the program) when GetLizenz gives anything but 0 or 1, or when it
    ''' gives 1 and VerifyRegCount fails. Result 0 only extends the window title. The function has
    ''' no declared type, so it returns Object.
    ''' </summary>
    Private Function LizenzFehlt()
        Dim sLic As String = ""              ' liefert '''' wenn Lizenzierung nicht möglich

        ' Default result; only the failure branches return True.
        LizenzFehlt = False

        Select Case Base.GetLizenz(sLic, xDat, True, {sGedIniDir, sAppDir})
            Case 0 : Text &= "  -  " & IIf(sLic = "", lMb(100), sLic)
            Case 1
                cmdInfo.Visible = True
                MessageBox.Show(lMb(44), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim iRegKo() As Integer = {-8, 20, 5}    ' Liste für Registrierungskontrolle
                If Base.VerifyRegCount("codei", "ap", iRegKo, 16, 24) Then
                    Text &= lMb(60)
                Else
                    MessageBox.Show(lMb(48), lMb(49) & lMs(10), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return True
                End If
            Case Else : MessageBox.Show(Base.InsDat(lMb(15), Text), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Error) : Return True
        End Select
    End Function

    ''' <summary>
    ''' Rebuilds the combo from a ';'-separated path list. An empty string still splits into one
    ''' empty element, so the combo is cleared and gets nothing, because File.Exists("") is false.
    ''' </summary>
    Private Sub TransIniData(ByVal sTxt As String)    ' uebernimmt Daten aus Inifiles
        Dim ind As Integer = 0
        Dim sBuf() As String = sTxt.Split(";"c)

        If sBuf.Length > 0 Then
            cmbGlsdDatei.Items.Clear()
            cmbGlsdDatei.BeginUpdate()
            For ind = ind To sBuf.Length - 1
                If System.IO.File.Exists(sBuf(ind)) Then cmbGlsdDatei.Items.Add(sBuf(ind))
            Next
            cmbGlsdDatei.EndUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Saves at most iMax existing combo entries, in combo order, as one ';'-joined line. An empty
    ''' combo leaves the old ini file untouched.
    ''' </summary>
    Private Sub WriteIniFile()
        Dim SW As StreamWriter
        Dim iAll As Integer = cmbGlsdDatei.Items.Count
        Dim ind As Integer = 0
        Dim iCou As Integer = 0
        Dim iMax As Integer = iAnzDefFiles
        Dim sBuf As String

        If iAll > 0 Then
            Try
                SW = New StreamWriter(sIniFile, False, Encoding.Default)
            Catch exp As Exception
                MessageBox.Show(Base.InsDat(lMb(6), "WriteIniFile", "New Streamwriter") & exp.Message & lMb(7), lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            sBuf = ""
            For ind = 0 To iAll - 1
                If cmbGlsdDatei.Items(ind).ToString.Length > 0 AndAlso File.Exists(CStr(cmbGlsdDatei.Items(ind))) Then
                    sBuf &= ";" & cmbGlsdDatei.Items(ind)
                    iCou += 1
                    ' The cap is tested after incrementing, so an iMax of 0 or less never matches
                    ' and all entries are written.
                    If iCou = iMax Then Exit For
                End If
            Next

            ' Example: items A, B (missing), C with iMax 2 build ";A;C", which is written as
            ' "A;C".
            SW.WriteLine(sBuf.TrimStart(";"c))
            SW.Close()
        End If
    End Sub

    Private Sub CmdInitGlsd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdInitGlsd.Click
        Call Glxd.InitFormGlsd()
    End Sub

    Private Sub CmdEditGed_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditGed.Click
        Call Base.EditFile(sGedFiNaO, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditGed_MouseDown(sender As Object, e As MouseEventArgs) Handles cmdEditGed.MouseDown
        Dim exp As Exception
        Dim sProg As String

        ' A right click opens the GEDCOM file in a viewer program from the application folder, or
        ' else from a project build path. Any exception is ignored.
        If e.Button = MouseButtons.Right Then
            Try
                If e.Button = MouseButtons.Right Then
                    sProg = sAppDir & "\GedShow.exe"
                    If File.Exists(sProg) Then
                        Call Base.EditFile(sGedFiNaO, sProg, lMb(5), lMb(6))
                    Else
                        sProg = ProjectAppDir & "\Util\GedShow\GedShow\bin\Release\GedShow.exe"
                        If File.Exists(sProg) Then Call Base.EditFile(sGedFiNaO, sProg, lMb(5), lMb(6))
                    End If
                End If
            Catch exp
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Writes a temporary HTML page with the GEDCOM header, opens it with the system's default
    ''' handler and deletes it afterwards.
    ''' </summary>
    Private Sub CmdEditHead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditHead.Click
        Dim sSp As String = "&nbsp; &nbsp; "
        Dim sFile As String
        Dim sData As String
        Dim SR As StreamReader
        Dim SW As StreamWriter = Nothing

        If File.Exists(sGedFiNaO) Then
            sFile = Path.GetDirectoryName(sGedFiNaO) & "\HeadTmp.html"
            SR = Base.FileOpen4Read(sGedFiNaO, True)
            Try
            SW = Base.FileOpen4Write(sFile, True)
            SW.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
            SW.WriteLine("<html><head><title>HEAD</title>")
            SW.WriteLine("<style type=""text/css"" >")
            SW.WriteLine("body { font-size:9.75pt; font-family:monospace, Serif; }")
            SW.WriteLine("h3   { font-size:10.25pt; font-family:Tahoma, Microsoft Sans Serif, Garamond, Serif; }")
            SW.WriteLine("</style>")
            SW.WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=UTF-8"">")
            SW.WriteLine("</head><body>")
            SW.WriteLine("<h3>" & sSp & "HEAD - " & sGedFiNaO & "</h3>")
            ' The first line of the file is copied as is. The following lines are copied until the
            ' next line starting with "0", the next level-0 record.
            sData = SR.ReadLine()
            SW.WriteLine(sSp & sData & "<br>")

            sData = SR.ReadLine()
            Do While sData IsNot Nothing AndAlso Not sData.StartsWith("0")
                Dim itmp As Integer = sData.IndexOf("http")
                Dim sUrl As String
                Dim sBeg As String
                ' Everything from the first "http" to the end of the line becomes a link. Text
                ' before it is kept as plain text.
                If itmp > -1 Then
                    sBeg = sData.Substring(0, itmp)
                    sUrl = sData.Substring(itmp)
                    sData = sBeg & "<a href=" & Chr(34) & sUrl & Chr(34) & " target=" & Chr(34) & "_blank" & Chr(34) & ">" & sUrl & "</a>"
                End If
                SW.WriteLine(sSp & sData & "<br>")
                sData = SR.ReadLine()
            Loop

            SW.WriteLine("</table></body></html>")
            Catch
                SR.Close()
                If SW IsNot Nothing Then
                    SW.Close()
                    File.Delete(sFile)
                End If
                Throw
            End Try
            SR.Close()
            SW.Close()
            If File.Exists(sFile) Then
                Try
                    Process.Start(sFile)
                Catch exp As Exception
                    MessageBox.Show(Base.InsDat(lMb(6), "HEAD", "Process.Start(" & sFile & ")") & exp.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                Call WriteTss(Base.InsDat(lMb(19), sFile))
            End If
            ' Deletion waits for this delay, because deleting at once could remove the file before
            ' the opened viewer has read it.
            Base.Delay(10000)
            File.Delete(sFile)
        End If

    End Sub

    Private Sub CmdGxpdEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGxpdEdit.Click
        Dim proGxpd As New Process
        Dim sPgm As String = ""
        Dim sFina As String = sAppDir & "\BRITETIX-GedcomProfil.exe"

        If File.Exists(sFina) Then sPgm = sFina

        If sGxpdFiNa.Length > 0 AndAlso sPgm.Length > 0 Then
            ' The profile file's write time is recorded before the editor starts, and reload is
            ' enabled only after a start.
            dGxpdFileTime = File.GetLastWriteTime(sGxpdFiNa)
            proGxpd.StartInfo.FileName = sPgm
            ' Arguments are the quoted profile path and the quoted application folder, separated
            ' by a comma. The doubled "\\" before the closing quote keeps the standard Windows
            ' argument parsing from treating the quote as escaped.
            proGxpd.StartInfo.Arguments = Chr(34) & sGxpdFiNa & Chr(34) & "," & Chr(34) & sAppDir & "\\" & Chr(34)
            proGxpd.Start()
            cmdGxpdReload.Enabled = True
        End If
    End Sub

    Private Sub CmdHome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHome.Click
        Dim sTmp As String

        sTmp = sHomeP & lMb(4)
        Try
            Process.Start(sTmp)
        Catch exp As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sTmp & ")") & exp.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdHilfe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHilfe.Click
        ' The help file name comes from a language text with 6 inserted. A copy in the user ini
        ' folder is preferred over one in the application folder.
        Dim sFile As String = Base.InsDat(lMb(2), 6)
        Dim sHfA As String = sAppDir & "\" & sFile
        Dim sHfU As String = sGedIniDir & "\" & sFile

        If File.Exists(sHfU) Then
            Process.Start(sHfU)
        ElseIf File.Exists(sHfA) Then
            Process.Start(sHfA)
        Else
            MessageBox.Show(Base.InsDat(lMb(1), sFile, sGedIniDir), lMb(0), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub ChkOut_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOut.CheckedChanged
        ' The list can only be edited when output is enabled and the list file already exists.
        cmdEditList.Enabled = chkOut.Checked AndAlso File.Exists(sGedFiNaL)
        chkOutLen.Enabled = chkOut.Checked
    End Sub

    Private Sub CmdEditList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditList.Click
        Call Base.EditFile(sGedFiNaL, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditLog.Click
        Call Base.EditFile(GedEin.sLogFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdSchliessen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSchliessen.Click
        ' Asks about unsaved GLSD changes before the ini list is written and the form closes.
        Call Glxd.Check4SaveGlsd()   ' Abfrage ob GLSD zu speichern ist

        Call WriteIniFile()
        Me.Close()
    End Sub

    Private Sub CmdInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdInfo.Click
        MessageBox.Show(Base.InsDat(lMb(47), sAppDir, sGedIniDir), lMb(46) & lMs(10), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub CmdNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNeu.Click
        Glxd.TransData("SelectLoc", "0¤1")
        Glxd.TransData("OthOptLoc", "0")
    End Sub

    Private Sub CmdOptOff_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOptOff.Click
        Dim Aus As Boolean = False

        chkPartner.Checked = Aus
        chkChild.Checked = Aus
        chkParent.Checked = Aus
        chkAsso.Checked = Aus
        chkVorF.Checked = Aus
        chkNachK.Checked = Aus
        chkDateInD.Checked = Aus
        chkDateInM.Checked = Aus
        chkDateInY.Checked = Aus
        chkElternU.Checked = Aus
        chkNebElternU.Checked = Aus
        chkNebElternA.Checked = Aus
        chkNebElternP.Checked = Aus
        chkNebElternS.Checked = Aus
    End Sub

    ''' <summary>
    ''' For a valid .ged file the pink mark and its message are cleared, and Start is enabled only
    ''' if the output folder check passes. Otherwise Start is disabled and grp picks the message:
    ''' "L" marks pink only for a non-empty name, "T" always marks pink.
    ''' </summary>
    Public Sub SetGedFileColor(ByVal sFina As String, ByVal grp As Char)   ' Color of GedTextBox environment

        If File.Exists(sFina) AndAlso sFina.ToLower.EndsWith(".ged") Then
            If txtGedDatei.BackColor.ToString = "Color [Pink]" Then Call WriteTss("")
            txtGedDatei.BackColor = SystemColors.Control
            cmdStart.Enabled = Base.CheckOutFolder_Ok(sFina, sAppDir, lMb(14), lMb(5))
        Else
            cmdStart.Enabled = False
            Select Case grp
                Case "G"c : Call WriteTss(lMb(26))             ' General
                Case "L"c : If sFina.Length > 0 Then txtGedDatei.BackColor = Color.Pink : Call WriteTss(Base.InsDat(lMb(33), "ged"))  ' wenn ungültige gew. Datei
                Case "T"c : txtGedDatei.BackColor = Color.Pink : If sFina.Length > 0 Then Call WriteTss(Base.InsDat(lMb(33), "ged")) Else Call WriteTss(Base.InsDat(lMb(35), "ged"))
            End Select
            cmdGedLade.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts at the current combo file, or at sBaseDir when the combo is empty.
    ''' </summary>
    Private Sub CmdGlsdLade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGlsdLade.Click
        Call WriteTss("")
        If cmbGlsdDatei.Text.Length > 0 Then
            Call Glxd.Check4SaveGlsd()
            fileLade.FileName = cmbGlsdDatei.Text
            fileLade.InitialDirectory = Path.GetDirectoryName(cmbGlsdDatei.Text)
        Else
            fileLade.FileName = ""
            fileLade.InitialDirectory = sBaseDir
        End If
        fileLade.Filter = lFd(0)

        If fileLade.ShowDialog() = DialogResult.OK Then
            ' With boLoad False, the SelectedIndexChanged raised by Add1CmbGlsdDatei neither asks
            ' to save nor loads. GlsdLade then loads the file once.
            boLoad = False
            Call Add1CmbGlsdDatei(fileLade.FileName)
            boLoad = True
            Call GlsdLade("B"c)
        Else
            Call WriteTss(lMb(26))
        End If
    End Sub

    Private Sub GlsdLade(ByVal cTyp As Char)
        ' Does nothing when the combo text equals the file already loaded, which blocks repeated
        ' loads from nested selection events.
        If cmbGlsdDatei.Text.Length > 0 AndAlso Not sGlsdFileLoaded = cmbGlsdDatei.Text Then
            Call WriteTss("")
            Call Glxd.InitFormGlsd()
            If cTyp = "C" AndAlso sGlsdFileLoaded.Length > 0 Then Call Glxd.Check4SaveGlsd()
            ' Set before reading, so any re-entrant call for the same file is skipped.
            sGlsdFileLoaded = cmbGlsdDatei.Text
            Call GetData_Glsd_Gxpd()
            ' The GEDCOM header is checked only when the profile is not marked invalid.
            If Not txtGxpdDatei.BackColor.ToString = "Color [Pink]" Then
                boUtf8RW = CheckHeaderData(sGedFiNaO)
                If boGedErr Then txtGedDatei.BackColor = Color.Pink
            End If
        End If
    End Sub

    Private Sub GetData_Glsd_Gxpd()
        Call Glxd.ReadGlsdData(cmbGlsdDatei.Text)
        ' Takes a snapshot of the mask data into MskOldS right after reading, for later change
        ' checks.
        Call Glxd.TransMaskGlsdData(MskOldS)
        Call GxpdLade()

        tabContMain.SelectTab(0)
        tabContBasis.SelectTab(0)
    End Sub

    Private Sub CmbGlsdDatei_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbGlsdDatei.SelectedIndexChanged
        Dim sFina As String = CStr(cmbGlsdDatei.SelectedItem)
        ' True when the chosen item is not already on top. Add1CmbGlsdDatei then moves it up and
        ' sets index 0. That raises this event again with this value False and loads there, and
        ' the outer GlsdLade call is then skipped because the file is already loaded.
        Dim first As Boolean = cmbGlsdDatei.SelectedIndex > 0

        If boLoad Then Call Glxd.Check4SaveGlsd()
        If first Then Call Add1CmbGlsdDatei(sFina)
        If boLoad Then Call GlsdLade("C"c)
    End Sub

    Private Sub CmbGlsdDatei_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbGlsdDatei.TextChanged
        ' Example: "a.glsd" gives the list file name "a.glsd.txt".
        sListFile = cmbGlsdDatei.Text & ".txt"
    End Sub

    ''' <summary>
    ''' Ignores files that do not exist. Existing entries with the same text are removed before the
    ''' new one goes to position 0, so each path appears once.
    ''' </summary>
    Private Sub Add1CmbGlsdDatei(ByVal sTxt As String)    ' neue Datei an Anfang, wg. Auswahl
        If File.Exists(sTxt) Then
            If cmbGlsdDatei.Items.Count = 0 Then
                cmbGlsdDatei.Items.Add(sTxt)
            Else
                ' Goes backwards so that RemoveAt does not shift entries that are still to be
                ' checked.
                For i As Integer = cmbGlsdDatei.Items.Count - 1 To 0 Step -1
                    If cmbGlsdDatei.Items(i) = sTxt Then cmbGlsdDatei.Items.RemoveAt(i)
                Next
                cmbGlsdDatei.Items.Insert(0, sTxt)
            End If
            cmbGlsdDatei.SelectedIndex = 0
        End If
    End Sub

    Private Sub CmdGlsdSpeicher_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGlsdSpeicher.Click
        Call GlsdSpeicher()
    End Sub

    Public Sub GlsdSpeicher()
        Dim sFilOld As String = sGlsdFileLoaded

        Call WriteTss("")
        If sGlsdFileLoaded.Length > 0 Then
            fileSave.FileName = sGlsdFileLoaded
            fileSave.InitialDirectory = Path.GetDirectoryName(sGlsdFileLoaded)
        Else
            fileSave.FileName = ""
            fileSave.InitialDirectory = sBaseDir
        End If
        fileSave.Filter = lFd(0)                            ' Auswahl Glsd-Datei
        Try
            If fileSave.ShowDialog() = DialogResult.OK Then
                ' Saving into the program folder is refused with a status message.
                If Base.CheckPgmFolder(fileSave.FileName, sAppDir, lMb(87), lMb(10)) Then
                    Call WriteTss(Base.InsDat(lMb(88), Path.GetDirectoryName(fileSave.FileName)))
                    Call WriteTss(lMb(26))
                Else
                    sGlsdFileLoaded = fileSave.FileName
                    Call Glxd.WriteGlsdData(fileSave.FileName)
                    Call Glxd.TransMaskGlsdData(MskOldS)         ' Alte Daten für den Vergleich
                    boLoad = False                          ' keine Events bei Add1CmbGlsdDatei
                    ' The combo changes only when the file name differs from the one loaded
                    ' before.
                    If Not sFilOld = sGlsdFileLoaded Then Call Add1CmbGlsdDatei(fileSave.FileName)
                    boLoad = True
                End If
            Else
                Call WriteTss(lMb(26))
            End If
        Catch exp As Exception                              ' File already used
            Call WriteTss(lMs(4))
            MessageBox.Show(Base.InsDat(lMb(6), "GlsdSpeicher", "StreamWriter") & exp.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Refresh()
        End Try
    End Sub

End Class
