' Restores the form's options from semicolon-separated config strings and keeps a
' most-recently-used list of config ("gasd") files in cmbGasdDatei, which WriteIniFile saves to
' sIniFile. It also handles the buttons that open the GEDCOM file, show its header as temporary
' HTML, list marks, and open help and the log. A config file is loaded along this path: the button
' or combobox handler, then Add1CmbGasdDatei, GasdLade and ReadGasdData, which passes each line to
' TransData, followed by CheckHeaderData and TransMaskGasdData. The handlers share
' sGasdFileLoaded, sDatFile/sDataFile and boLoad. boLoad is set False around each Add1CmbGasdDatei
' call because that call changes SelectedIndex and would otherwise reload the list through the
' combobox handler.
Option Explicit On
Imports System.IO
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Math
Imports System.Text

Partial Public Class GedAna
    Inherits Form

#Region "Ini - data gedana.ini, gedaseg.ini"

    ''' <summary>
    ''' Appending eight semicolons guarantees at least nine fields, so a short or empty string still
    ''' indexes fields 0 to 8. Each flag field is padded with "0", so missing flags read as
    ''' unchecked. For example, "1010;1" gives field 0 = "1010000000", so chkSkipChan and
    ''' chkSkipSubm are checked and chkText and chkType are not.
    ''' </summary>
    Public Sub TransIniDataO(ByVal sTxt As String)
        ' Aufbereiten und Anzeigen Header-Daten, Read Config
        ' ===================================================
        Dim asTxtLst As String() = (sTxt & ";;;;;;;;").Split(";")

        ' If field 6 later turns this on, the False-to-True change raises the CheckedChanged
        ' handlers, so the mark panels and FillShowMark run after loading.
        chkMarkTag.Checked = False ' zum sicheren Setzen von Events
        sTxt = asTxtLst(0).PadRight(10, "0")
        chkSkipChan.Checked = "1" = sTxt.Chars(0) ' flags analyze record
        chkText.Checked = "1" = sTxt.Chars(1)
        chkSkipSubm.Checked = "1" = sTxt.Chars(2)
        chkType.Checked = "1" = sTxt.Chars(3)
        ' Character 4 of field 0 is not read by any control.
        chkLine255.Checked = "1" = sTxt.Chars(5)
        chkAPRS_Code.Checked = "1" = sTxt.Chars(6)
        chkReli.Checked = "1" = sTxt.Chars(7)
        chkOtherCode.Checked = "1" = sTxt.Chars(8)
        chkRecId.Checked = "1" = sTxt.Chars(9)
        sTxt = asTxtLst(1).PadRight(3, "0")
        rdbTag.Checked = "1" = sTxt.Chars(0) ' show tags
        rdbAnz.Checked = "1" = sTxt.Chars(1)
        chkNoCnt.Checked = "1" = sTxt.Chars(2)
        ' ged file name
        sDatFile = asTxtLst(2)
        txtGedDatei.Text = sDatFile
        ' Field 2 is the GED file name. It is shown first and then passed on through
        ' Prepare_Ged_Gdz.
        Prepare_Ged_Gdz()

        tabBase.SelectTab(0)
        sTxt = asTxtLst(3).PadRight(4, "0")
        chkAnalyRecord.Checked = "1" = sTxt.Chars(0) ' flags analyze record
        chkSpeChar.Checked = "1" = sTxt.Chars(1) ' print characters
        chkVoid.Checked = "1" = sTxt.Chars(2)
        chkSpeCharTxt.Checked = "1" = sTxt.Chars(3)
        sTxt = asTxtLst(4).PadRight(3, "0")
        chkDateStrukt.Checked = "1" = sTxt.Chars(0) ' flags date analyze 
        chkDateListErr.Checked = "1" = sTxt.Chars(1) ' error date output 
        chkDateListTxt.Checked = "1" = sTxt.Chars(2) ' Text date output
        sTxt = asTxtLst(5).PadRight(3, "0")
        chkGermText.Checked = "1" = sTxt.Chars(0) ' flags Germ date analyze
        chkGermForm.Checked = "1" = sTxt.Chars(1)
        chk2Years.Checked = "1" = sTxt.Chars(2)
        ' An empty field 6 defaults to "1", which pads to "10": chkOfbOpt is checked and
        ' chkMarkTag is unchecked.
        If asTxtLst(6).Length = 0 Then asTxtLst(6) = "1"
        sTxt = asTxtLst(6).PadRight(2, "0")
        chkOfbOpt.Checked = "1" = sTxt.Chars(0) ' flags mark
        chkMarkTag.Checked = "1" = sTxt.Chars(1) ' flags mark
        ' The panels are set directly as well, because no CheckedChanged event fires when
        ' chkMarkTag stays False.
        pnlMarkTag.Enabled = chkMarkTag.Checked
        pnlOfbOpt.Enabled = chkMarkTag.Checked
        pnlMarkGedL.Enabled = chkMarkTag.Checked
        pnlMarkCode.Enabled = chkMarkTag.Checked

        ' other code and other RecId
        sTxt = asTxtLst(7).Replace("¤", ";")
        txtOtherCode.Text = sTxt
        sTxt = asTxtLst(8).Replace("¤", ";")
        txtRecId.Text = sTxt
    End Sub

    ''' <summary>
    ''' Each semicolon-separated path is added only if the file still exists, so entries for files
    ''' deleted since the last save are dropped. An empty string splits into one empty entry, which
    ''' fails File.Exists.
    ''' </summary>
    Private Sub TransIniData(ByVal sTxt As String)
        ' Aufbereiten Verzeichnis-Daten aus Inifile für Controls, ConfigGedana
        ' ============================================================
        Dim asTxtLst As String() = sTxt.Split(";")

        ' Split never returns an empty array, so the combobox is cleared on every call.
        If asTxtLst.Length > 0 Then
            cmbGasdDatei.Items.Clear()
            cmbGasdDatei.BeginUpdate()
            For i As Integer = 0 To asTxtLst.Length - 1
                If File.Exists(asTxtLst(i)) Then _
                    cmbGasdDatei.Items.Add(asTxtLst(i))
            Next
            cmbGasdDatei.EndUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Writes one line holding the existing combobox paths joined by ";", overwriting sIniFile. The
    ''' order matches the combobox, so the most recently used file comes first. It stops once iFi
    ''' reaches iAnzDefFiles. With an empty combobox nothing is written and the old ini file stays
    ''' unchanged.
    ''' </summary>
    Private Sub WriteIniFile()
        Dim strWr As StreamWriter
        Dim i, iCnt As Integer
        Dim sNam As String
        Dim iFi As Integer = 0
        Dim iMaxFi As Integer = iAnzDefFiles

        iCnt = cmbGasdDatei.Items.Count
        If iCnt > 0 Then
            Try
                strWr = New StreamWriter(sIniFile, False, Encoding.Default)
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(lMb(6), "WriteIniFile", "New Streamwriter",
                                       "", "") & ex.Message & lMb(7), lMb(5),
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try
            sNam = ""
            For i = 0 To iCnt - 1
                If cmbGasdDatei.Items(i).ToString.Length > 0 Then
                    If File.Exists(cmbGasdDatei.Items(i)) Then
                        sNam = sNam & ";" & cmbGasdDatei.Items(i)
                        iFi = iFi + 1 ' max. aktuelle Dateienzahl verwalten
                        If iFi = iMaxFi Then Exit For
                    End If
                End If
            Next
            ' Every name was added with a leading ";", so TrimStart removes only the separator in
            ' front of the first entry.
            strWr.WriteLine(sNam.TrimStart(";"))
            strWr.Close()
        End If
    End Sub

#End Region

#Region "Common methods"

    ''' <summary>
    ''' The EndsWith tests keep " + 5.5" from being appended twice or stripped when it is absent. A
    ''' label ending in "1" gains the suffix, and one ending in "5" loses it.
    ''' </summary>
    Private Sub Chk55_CheckedChanged(sender As Object, e As EventArgs) Handles chk55.CheckedChanged
        ' Toggle short desc: 5 / + 5.5
        ' ============================
        If chk55.Checked Then
            If chkMarkTag.Text.EndsWith("1") Then chkMarkTag.Text &= " + 5.5"
            If chkMarkCode.Text.EndsWith("1") Then chkMarkCode.Text &= " + 5.5"
        Else
            If chkMarkTag.Text.EndsWith("5") Then chkMarkTag.Text = chkMarkTag.Text.Replace(" + 5.5", "")
            If chkMarkCode.Text.EndsWith("5") Then chkMarkCode.Text = chkMarkCode.Text.Replace(" + 5.5", "")
        End If
    End Sub

    Private Sub ChkDateStrukt_CheckedChanged(sender As Object, e As EventArgs) _
    Handles chkDateStrukt.CheckedChanged
        ' chkDateStrukt Click, Datums-Optionen schalten
        ' =============================================
        SwitchDateState()
    End Sub

    ''' <summary>
    ''' The date sub-options are usable only while chkDateStrukt is checked. ReadGasdData also calls
    ''' this because setting Checked to an unchanged value raises no event.
    ''' </summary>
    Private Sub SwitchDateState()
        chkDateListErr.Enabled = chkDateStrukt.Checked
        chkDateListTxt.Enabled = chkDateStrukt.Checked
        chkGermText.Enabled = chkDateStrukt.Checked
        chkGermForm.Enabled = chkDateStrukt.Checked
        chk2Years.Enabled = chkDateStrukt.Checked
    End Sub

    ''' <summary>
    ''' chkMarkTag is also handled by ChkMarks_CheckedChanged, so one change both switches the
    ''' panels and rebuilds the mark list.
    ''' </summary>
    Private Sub ChkMarkTag_CheckedChanged(sender As Object, e As EventArgs) _
    Handles chkMarkTag.CheckedChanged
        ' Mark-Panels enablen
        ' ===================
        pnlMarkTag.Enabled = chkMarkTag.Checked
        pnlMarkGedL.Enabled = chkMarkTag.Checked
        pnlMarkCode.Enabled = chkMarkTag.Checked
        pnlOfbOpt.Enabled = chkMarkTag.Checked
    End Sub

    Private Sub ChkMarks_CheckedChanged(sender As Object, e As EventArgs) _
    Handles chkOfbOpt.CheckedChanged, chkMarkTag.CheckedChanged,
            chkMarkGedL.CheckedChanged, chkMarkCode.CheckedChanged, rdbMarkAll.CheckedChanged
        ' Marked Mark-Tags aufbereiten
        ' ============================
        FillShowMark()
    End Sub

    Private Sub ChkOtherCode_CheckedChanged(sender As Object, e As EventArgs) _
    Handles chkOtherCode.CheckedChanged
        txtOtherCode.Enabled = chkOtherCode.Checked
    End Sub

    Private Sub ChkRecId_CheckedChanged(sender As Object, e As EventArgs) _
    Handles chkRecId.CheckedChanged
        txtRecId.Enabled = chkRecId.Checked
    End Sub

    Private Sub ChkSpeChar_CheckedChanged(sender As Object, e As EventArgs) _
    Handles chkSpeChar.CheckedChanged
        chkSpeCharTxt.Enabled = chkSpeChar.Checked
    End Sub

    Private Sub ChkSkipTag_CheckedChanged(sender As Object, e As EventArgs) _
    Handles chkSkipTag.CheckedChanged
        txtSkipTag.Enabled = chkSkipTag.Checked
    End Sub

    ''' <summary>
    ''' Output and the status line are cleared before the dialog. The filter comes from lFd(0).
    ''' </summary>
    Private Sub CmdGedLade_Click(sender As Object, e As EventArgs) _
    Handles cmdGedLade.Click
        ' Click Behandlung Laden
        ' ======================
        lstOut.Items.Clear()
        WriteTss("")
        Base.GetFileLoadPara(fileLade.FileName, fileLade.InitialDirectory, sDatFile, sBaseDir)
        txtGedDatei.Text = ""
        fileLade.Filter = lFd(0)
        If fileLade.ShowDialog = DialogResult.OK Then
            sDatFile = fileLade.FileName
            txtGedDatei.Text = sDatFile
            Prepare_Ged_Gdz()
            ' CheckHeaderData reads sDataFile after Prepare_Ged_Gdz has run for the new sDatFile.
            ' Its result sets whether the file is read and written as UTF-8.
            boUtf8RW = CheckHeaderData(sDataFile)
            If boGedErr Then
                txtGedDatei.BackColor = Color.Pink
            Else
                tabBase.SelectTab(0)
            End If
        End If
        ' Runs even when the dialog is cancelled. With "G" and no valid file, it disables analysis
        ' and shows lMb(26).
        SetGedFileColor(sDataFile, "G"c)
    End Sub

    ''' <summary>
    ''' Does nothing while boGdzErr is set. Analysis is enabled only for an existing ".ged" file
    ''' (case-insensitive) whose output folder Base.CheckOutFolder_Ok accepts.
    ''' </summary>
    Private Sub SetGedFileColor(ByVal sFina As String, ByVal grp As Char)
        ' BackColor and Edit/Analy-Button enable/Disable
        ' ==============================================
        If boGdzErr Then Return
        If File.Exists(sFina) AndAlso sFina.ToLower.EndsWith(".ged") Then
            If txtGedDatei.ForeColor.ToString = "Color [Pink]" Then
                WriteTss("")
            End If
            txtGedDatei.BackColor = SystemColors.Control
            cmdAnal.Enabled = Base.CheckOutFolder_Ok(sFina, sAppDir, lMb(14), lMb(5))
        Else
            cmdAnal.Enabled = False
            Select Case grp
                Case "G"c ' starts with cmdGedLade button
                    WriteTss(lMb(26))

                ' With "L", an empty name leaves the box uncoloured and shows no message. Only a
                ' named file that is missing or not ".ged" is marked pink.
                Case "L"c ' start cmdGedLade button
                    If sFina.Length > 0 Then
                        txtGedDatei.BackColor = Color.Pink
                        WriteTss(Base.InsDat(lMb(33), "ged"))
                    End If
            End Select
            ' Focus returns to the load button so the user can pick a valid file.
            cmdGedLade.Focus()
        End If
    End Sub

#End Region

#Region "commands"

    Private Sub CmdEditGed_Click(sender As Object, e As EventArgs) _
    Handles cmdEditGed.Click
        ' Ged-Datei edit. left mouse, direkt Gedcom file aufrufen
        ' Right Mouse, GedShow aufrufen
        ' =======================================================
        Base.EditFile(sDataFile, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    ''' <summary>
    ''' A right click opens the GED file in GedShow.exe from the application folder, or else from
    ''' the project build path. If neither exists nothing happens, and any exception is swallowed.
    ''' </summary>
    Private Sub CmdEditGed_MouseDown(sender As Object, e As MouseEventArgs) _
    Handles cmdEditGed.MouseDown
        ' Ged-Datei Gedshow call
        ' ======================
        If e.Button = MouseButtons.Right Then
            Try
                If e.Button = MouseButtons.Right Then
                    Dim sExe = sAppDir & "\GedShow.exe"
                    If File.Exists(sExe) Then
                        Base.EditFile(sDataFile, sExe, lMb(5), lMb(6))
                    Else
                        sExe = ProjectAppDir & "\Util\GedShow\GedShow\bin\Release\GedShow.exe"
                        If File.Exists(sExe) Then _
                            Base.EditFile(sDataFile, sExe, lMb(5), lMb(6))
                    End If
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes HeadTmp.html next to the GED file with the first line and every following line up to
    ''' the next line beginning with "0". It opens the page in the default handler and then deletes
    ''' it.
    ''' </summary>
    Private Sub CmdEditHead_Click(sender As Object, e As EventArgs) _
    Handles cmdEditHead.Click
        Dim sDist As String = "&nbsp; &nbsp; " ' Gedcom-Header Output, distanz
        Dim sFinaH As String ' Header-EditFina.html
        Dim strRd As StreamReader ' eingabe gasd
        Dim strWr As StreamWriter ' Ausgabe result
        Dim sLine As String ' line from gasd
        Dim sPre As String
        Dim sAfter As String
        Dim i As Integer ' loop counter

        If File.Exists(sDataFile) Then
            sFinaH = Path.GetDirectoryName(sDataFile) & "\HeadTmp.html"
            strRd = Base.FileOpen4Read(sDataFile, True)
            strWr = Base.FileOpen4Write(sFinaH, True)

            strWr.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
            strWr.WriteLine("<html><head><title>HEAD</title>")
            strWr.WriteLine("<style type=""text/css"" >")
            strWr.WriteLine("body { font-size:9.75pt; font-family:monospace, Serif; }")
            strWr.WriteLine("h3   { font-size:10.25pt; font-family:Tahoma, Microsoft Sans Serif, Garamond, Serif; }")
            strWr.WriteLine("</style>")
            strWr.WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=UTF-8"">")
            strWr.WriteLine("</head><body>")
            strWr.WriteLine("<h3>" & sDist & "HEAD - " & sDataFile & "</h3>")
            ' The first line is written without the "0" test, so the header record's own line is
            ' always included.
            sLine = strRd.ReadLine   ' read 1 record
            strWr.WriteLine(sDist & sLine & "<br>")
            sLine = strRd.ReadLine   ' read 1 record
            ' Copies lines until the next level-0 record or the end of the file, where ReadLine
            ' returns Nothing.
            Do While sLine IsNot Nothing AndAlso Not sLine.StartsWith("0")
                ' Only the first "http" in a line is linked, and the link runs to the end of the
                ' line. For "2 WWW " followed by an address, the prefix is kept and the address
                ' becomes both the href and the visible text.
                i = sLine.IndexOf("http")
                If i > -1 Then
                    sPre = sLine.Substring(0, i)
                    sAfter = sLine.Substring(i)
                    sLine = sPre & "<a href=""" & sAfter & """ target=""_blank"">" & sAfter & "</a>"
                End If
                strWr.WriteLine(sDist & sLine & "<br>")
                sLine = strRd.ReadLine   ' read 1 record
            Loop
            strWr.WriteLine("</table></body></html>")
            strRd.Close()
            strWr.Close()
            If File.Exists(sFinaH) Then
                Try
                    Process.Start(sFinaH)
                Catch ex As Exception
                    MessageBox.Show(Base.InsDat(lMb(6), "HEAD", "Process.Start(" & sFinaH & ")",
                                           "", "") & ex.Message, lMb(5),
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                WriteTss(Base.InsDat(lMb(19), sFinaH))
            End If
            ' The wait gives the launched viewer time to read the file before File.Delete removes
            ' it.
            Base.Delay(10000)            ' verzögern bis aufgerufene Datei gelesen ist (params, exist)
            File.Delete(sFinaH)
        End If
    End Sub

    Private Sub CmdEditLog_Click(sender As Object, e As EventArgs) _
    Handles cmdEditLog.Click
        Base.EditFile(sLogFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdMark_Click(sender As Object, e As EventArgs) _
    Handles cmdMark.Click, cmdMark1.Click
        FillShowMark()
        FrmShowMark.Show()
    End Sub

    ''' <summary>
    ''' All codes are listed when no analysis output exists yet or rdbMarkAll is checked. Otherwise
    ''' only codes whose count in iCode, reached through iCodeOut, is above zero are listed. Every
    ''' group also requires chkMarkTag, so nothing is listed while it is unchecked.
    ''' </summary>
    Private Sub FillShowMark()
        ' Marked Mark-Tags aufbereiten
        ' ============================
        Dim boAll As Boolean = lstOut.Items.Count = 0 OrElse rdbMarkAll.Checked

        aShowMark.Clear()
        FrmShowMark.lstShow.Items.Clear()
        For i = 0 To cCode.Length - 1
            If boAll OrElse iCode(iCodeOut(i)) > 0 Then
                Select Case i
                    ' Indices 0 to 7 and 17 need only chkMarkTag. Indices 8 and 9 also need
                    ' chkMarkGedL, index 10 needs chkMarkCode, and every other index needs
                    ' chkOfbOpt.
                    Case 0 To 7, 17 ' the tags
                        If chkMarkTag.Checked Then aShowMark.Add(cCode(iCodeOut(i)) & " = " & sCodeNam(iCodeOut(i)))
                    Case 8, 9 ' the tags Gedcom Line and Code EventType
                        If chkMarkGedL.Checked AndAlso chkMarkTag.Checked Then _
                            aShowMark.Add(cCode(iCodeOut(i)) & " = " & sCodeNam(iCodeOut(i)))
                    Case 10 ' the tags CodeNum in EventType
                        If chkMarkCode.Checked AndAlso chkMarkTag.Checked Then _
                            aShowMark.Add(cCode(iCodeOut(i)) & " = " & sCodeNam(iCodeOut(i)))
                    Case Else
                        If chkOfbOpt.Checked AndAlso chkMarkTag.Checked Then _
                            aShowMark.Add(cCode(iCodeOut(i)) & " = " & sCodeNam(iCodeOut(i)))
                End Select
            End If
        Next
        ' Marked Tags after WrStatist in FrmShowMark ausgeben
        FrmShowMark.lstShow.Items.AddRange(Base.ConvAL2SA(aShowMark))
        FrmShowMark.lblTagCnt.Text = FrmShowMark.lstShow.Items.Count & " " & lFd(2)
        ' The height stays 175 for up to five entries and grows by 14 per extra entry. For
        ' example, eight entries give 175 + 14 × 3 = 217.
        FrmShowMark.Size = New Size(FrmShowMark.Width, Max(175, 175 + 14 * (FrmShowMark.lstShow.Items.Count - 5)))
    End Sub

    Private Sub CmdDelLog_Click(sender As Object, e As EventArgs) _
    Handles cmdDelLog.Click
        ' Log-Datei löschen
        ' =================
        If sLogFile.Length > 0 Then
            If File.Exists(sLogFile) Then
                DeleteFile(sLogFile, "cmdDelLog.Click")
                cmdEditLog.Enabled = False
                cmdDelLog.Enabled = False
            End If
        End If
    End Sub

    Private Sub CmdHome_Click(sender As Object, e As EventArgs) _
    Handles cmdHome.Click
        ' Button Homepage
        ' ===============
        Dim sFina As String = sHomeP & lMb(4)
        Try
            Process.Start(sFina)
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sFina & ")",
                                       "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdHilfe_Click(sender As Object, e As EventArgs) _
    Handles cmdHilfe.Click
        ' Button Hilfe
        ' ============
        Dim sFin_s As String = Base.InsDat(lMb(2), CStr(7)) ' Hilfedatei im App-Dir
        Dim sFin_1 As String = sAppDir & "\" & sFin_s ' FinaAppHlp
        Dim sFin_2 As String = sGedIniDir ' Datenverz
        Dim sFin_3 As String = sFin_2 & "\" & sFin_s ' FinaUserHlp

        If File.Exists(sFin_3) Then
            Process.Start(sFin_3)
        ElseIf File.Exists(sFin_1) Then
            Process.Start(sFin_1)
        Else
            MessageBox.Show(Base.InsDat(lMb(1), sFin_s, sFin_2), lMb(0),
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) _
    Handles cmdSchliessen.Click
        ' Button Programmschliessen in Select-GEDCOM
        ' ==========================================
        Check4SaveAnaly()
        WriteIniFile()
        Me.Close()
    End Sub

    Private Sub CmdInfo_Click(sender As Object, e As EventArgs) _
    Handles cmdInfo.Click
        ' Button Info-Version, +Pfade
        ' ===========================
        MessageBox.Show(Base.InsDat(lMb(47), sAppDir, sGedIniDir),
                        lMb(46) & lMs(48), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region "Radio, checkbox etc"

    Private Sub RdbTag_CheckedChanged(sender As Object, e As EventArgs) Handles rdbTag.CheckedChanged
        ' Checked Radio-Button, None Count OK enablen
        ' ===========================================
        chkNoCnt.Enabled = rdbTag.Checked
    End Sub

    ''' <summary>
    ''' Despite its name this handles KeyPress and discards the space key (code 32), so no blank can
    ''' be typed into the code list.
    ''' </summary>
    Private Sub TxtOtherCode_TextChanged(sender As Object,
                                         e As KeyPressEventArgs) _
                                          Handles txtOtherCode.KeyPress
        ' Leerzeichen abblocken
        ' =====================
        Dim c As Integer = Asc(e.KeyChar)
        If c = 32 Then e.Handled = True
    End Sub

#End Region

#Region "Gasd-Handling: lade, saveAs, del"

#Region "lade"

    ''' <summary>
    ''' A file already named in the combobox gets its save check first, and the dialog opens there.
    ''' Otherwise the dialog starts in sBaseDir.
    ''' </summary>
    Private Sub CmdGasdLade_Click(sender As Object, e As EventArgs) _
    Handles cmdGasdLade.Click
        ' Lade Assoziation Gedatei
        ' ========================
        If cmbGasdDatei.Text.Length > 0 Then
            Check4SaveAnaly()
            fileLade.FileName = cmbGasdDatei.Text
            fileLade.InitialDirectory = GetDirectoryName(cmbGasdDatei.Text)
        Else
            fileLade.FileName = ""
            fileLade.InitialDirectory = sBaseDir
        End If
        fileLade.Filter = lFd(1)
        If fileLade.ShowDialog = DialogResult.OK Then
            InitForm()
            ' boLoad is False so the SelectedIndex change inside Add1CmbGasdDatei does not reload.
            ' GasdLade then performs the single load.
            boLoad = False
            Add1CmbGasdDatei(fileLade.FileName)
            boLoad = True
            ' Ged-File lesen (WrStatist --> lstOutput alles über List)
            GasdLade("B"c)
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    ''' <summary>
    ''' Loads only when the combobox names a different file than sGasdFileLoaded, so reselecting the
    ''' current file does nothing. "C" (combobox) runs the save check when a file was loaded before,
    ''' because the button path already checked.
    ''' </summary>
    Private Sub GasdLade(ByVal cTyp As Char)
        ' Übergebene Datei lesen und anzeigen
        ' ===================================
        If cmbGasdDatei.Text.Length > 0 Then
            If Not sGasdFileLoaded = cmbGasdDatei.Text Then
                WriteTss("")
                If cTyp = "C"c AndAlso sGasdFileLoaded.Length > 0 Then _
                    Check4SaveAnaly()
                sGasdFileLoaded = cmbGasdDatei.Text
                ReadGasdData(sGasdFileLoaded)
                boUtf8RW = CheckHeaderData(sDataFile)
                If boGedErr Then
                    txtGedDatei.BackColor = Color.Pink
                Else
                    ' The mask is filled only when the header check found no GED error. Otherwise
                    ' the file name box turns pink.
                    TransMaskGasdData(MskOld)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts UTF-16 or UTF-8 with BOM files to UTF-8 first and reads them as UTF-8, and reads
    ''' other files in the ANSI default encoding. It checks the version token after the last space
    ''' of the first line, then feeds every non-empty, non-"//" line to TransData.
    ''' </summary>
    Public Sub ReadGasdData(ByVal fina As String)
        ' Aufbereitung Read des Config-Files
        ' ==================================
        Dim sBuffer As String
        Dim sVersGas, sVersPgm As String
        Dim boOldVers, boRecIdVers As Boolean
        Dim lTage As Long

        lTage = Base.IsLastSaveOlderThan(iDaysSave, fina) ' True if date of saved file is too old
        If Base.CheckAndConvert2Utf8N(fina, True) Then ' Cnvert UTF16, UTF8BOM -> UTF8N
            oFiR = New StreamReader(fina, Encoding.UTF8) ' File reading UTF8 with BOM
        Else
            oFiR = New StreamReader(fina, Encoding.Default) ' File reading Windows-1252 Ansi
        End If
        WriteTss("")
        sBuffer = oFiR.ReadLine
        ' An empty file shows an error and leaves the form unchanged.
        If sBuffer Is Nothing Then
            MessageBox.Show(Base.InsDat(lMb(20), "gasd"),
                        Base.InsDat(lMb(17), "gasd"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            oFiR.Close()
            Exit Sub
        End If
        ' Takes the text after the last space of the first line and compares its first 5
        ' characters with sOldVers. A shorter token is padded with blanks, so it counts as old.
        If sOldVers > sBuffer.Substring(1 + sBuffer.LastIndexOf(" ")).PadRight(5, " "c).Substring(0, 5) Then ' Vergleich alte Version UTF8
            sBuffer = Base.InsDat(lMb(3), fina)
            MessageBox.Show(sBuffer, Base.InsDat(lMb(21), "gasd"),
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            oFiR.Close()
            Exit Sub
        End If
        ' == Unterscheidung high, low und alpha-version --> laden für existierendes File-Update
        sVersGas = sBuffer.Substring(1 + sBuffer.LastIndexOf(" "))
        sVersPgm = PgmVer
        ' Both versions are padded with blanks to equal length before the string comparison. For
        ' example, file "2.1.0a" against program "2.1.0" compares "2.1.0 " with "2.1.0a". The
        ' blank sorts first, so the newer-file warning appears, and "No" resets the form.
        If sVersGas.Length < sVersPgm.Length Then sVersGas = sVersGas.PadRight(sVersPgm.Length)
        If sVersPgm.Length < sVersGas.Length Then sVersPgm = sVersPgm.PadRight(sVersGas.Length)
        If sVersPgm < sVersGas Then ' Warning change from high to low version
            Dim erg As DialogResult = MessageBox.Show(Base.InsDat(lMb(59), cmbGasdDatei.Text, sVersGas, "gasd"),
                            Base.InsDat(lMb(21), "gasd"),
                            MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If erg = DialogResult.No Then
                oFiR.Close()
                WriteTss(lMb(26))
                InitForm()
                Exit Sub
            End If
        End If
        ' == für Old-Vers Versionsvergleich 2.0.8 << 2.0.7 
        boOldVers = ("2.0.7 " > sBuffer.Substring(1 + sBuffer.LastIndexOf(" ")).PadRight(6, " "c))
        ' "2.1.0" pads to "2.1.0 ", which is below "2.1.0a". Such files get the default RecId list
        ' after reading if their own is empty.
        boRecIdVers = ("2.1.0a" > sBuffer.Substring(1 + sBuffer.LastIndexOf(" ")).PadRight(6, " "c))
        ' lesen der einzelnen Parameter
        Do Until sBuffer Is Nothing
            If sBuffer.Length > 0 Then
                If Not sBuffer.StartsWith("//") Then
                    sVersGas = ""
                    sVersPgm = ""
                    Base.SplitNameText(sVersGas, sVersPgm, sBuffer)
                    TransData(sVersGas, sVersPgm)
                End If
            End If
            sBuffer = oFiR.ReadLine
        Loop
        If boRecIdVers AndAlso txtRecId.Text = "" Then _
            txtRecId.Text = "NOTE;SOUR;REPO;_LOC;OBJE"
        oFiR.Close()
        SwitchDateState()
        ' A file older than iDaysSave days or older than 2.0.7 is rewritten in the current format
        ' right after loading.
        If lTage OrElse boOldVers Then WriteGasdData(fina) ' update gasd-Data
        WriteTss(Base.InsDat(lMs(53), "gasd")) ' Config load
    End Sub

    Private Sub CmbGasdDatei_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles cmbGasdDatei.SelectedIndexChanged
        ' neue gasd auswählen
        ' ===================
        Dim sFina As String = cmbGasdDatei.SelectedItem
        ' The flag is True only for an entry below the first. Moving it to the top through
        ' Add1CmbGasdDatei sets SelectedIndex to 0, which raises this handler again with the flag
        ' False.
        Dim boAndererSatz As Boolean = (0 < cmbGasdDatei.SelectedIndex)

        tabBase.SelectTab(0)
        If boLoad Then Check4SaveAnaly() ' ältere Analyse speichern
        If boAndererSatz Then Add1CmbGasdDatei(sFina)
        If boLoad Then
            InitForm()
            GasdLade("C"c)
        End If
    End Sub

    ''' <summary>
    ''' A path that does not exist is ignored. Otherwise every copy of the path is removed and the
    ''' path is put at index 0 and selected, so the list stays free of duplicates and ordered by
    ''' last use.
    ''' </summary>
    Private Sub Add1CmbGasdDatei(ByVal sTxt As String)
        ' Assoziationsdatei neu holen oder aktuelle anhängen 
        ' ====================================================
        If File.Exists(sTxt) Then
            ' in die Combobox einstellen - an der ersten Stelle aufnehmen
            If cmbGasdDatei.Items.Count = 0 Then
                cmbGasdDatei.Items.Add(sTxt)
            Else
                ' The loop runs backwards so RemoveAt does not shift the indices still to be
                ' checked.
                For i = cmbGasdDatei.Items.Count - 1 To 0 Step -1
                    If cmbGasdDatei.Items(i) = sTxt Then
                        cmbGasdDatei.Items.RemoveAt(i)
                    End If
                Next
                cmbGasdDatei.Items.Insert(0, sTxt)
            End If
            cmbGasdDatei.SelectedIndex = 0
        End If
    End Sub

#End Region

#Region "save  Kopfkram"

    Private Sub CmdGasdSpeicher_Click(sender As Object, e As EventArgs) _
    Handles cmdGasdSpeicher.Click
        ' Config+Data vom Gasd-File speichern
        ' ===================================
        GasdSpeicher()
    End Sub

    ''' <summary>
    ''' Offers the loaded file as the default target. A target inside the program folder is refused
    ''' by Base.CheckPgmFolder with a status message. Exceptions from the dialog or the write are
    ''' reported, and sGasdFileLoaded may already hold the new name.
    ''' </summary>
    Public Sub GasdSpeicher()
        ' Config+Data vom Gasd-File speichern
        ' ===================================
        Dim saveGaSd As String = sGasdFileLoaded

        WriteTss("")
        If sGasdFileLoaded.Length > 0 Then
            fileSave.FileName = sGasdFileLoaded
            fileSave.InitialDirectory = GetDirectoryName(sGasdFileLoaded)
        Else
            fileSave.FileName = ""
            fileSave.InitialDirectory = sBaseDir
        End If
        fileSave.Filter = lFd(1)
        Try
            If fileSave.ShowDialog = DialogResult.OK Then
                If Base.CheckPgmFolder(fileSave.FileName, sAppDir, lMb(87), lMb(10)) Then
                    WriteTss(Base.InsDat(lMb(88), GetDirectoryName(fileSave.FileName)))
                    WriteTss(lMb(26))
                    Exit Sub
                End If
                ' sGasdFileLoaded is updated before writing, so a later GasdLade of this name does
                ' not reload it.
                sGasdFileLoaded = fileSave.FileName
                WriteGasdData(fileSave.FileName)
                TransMaskGasdData(MskOld)
                boLoad = False
                ' saveGaSd holds the previous name, so the combobox changes only when the data was
                ' saved under a different file. boLoad keeps that change from triggering a reload.
                If Not saveGaSd = sGasdFileLoaded Then Add1CmbGasdDatei(fileSave.FileName)
                boLoad = True
            Else ' FileSave-Dialog cancelled
                WriteTss(lMb(26)) ' => Ablauf unterbrochen.
            End If
        Catch ex As Exception
            WriteTss(lMs(51))
            MessageBox.Show(Base.InsDat(lMb(6), "GasdSpeicher", "Streamwriter") & ex.Message, lMb(5),
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Refresh()
        End Try
    End Sub

#End Region

#End Region

End Class
