' Runs the renumbering form's work. It checks the license at start, lets the user pick a GEDCOM
' file, and derives the output name "<name>_num.ged". It loads and saves settings files ("gnsd"),
' whose paths are kept most recent first in a combo box and written to the ini file as a semicolon
' list. It validates the chosen record types and marks before calling Ren.RenumRecords. The
' handlers share sDatFile, sGedFiNaO, sGedFiNaM, sGnsdFileLoaded, boLoad and boReadNew.
' Prepare_Ged_Gdz must run before CheckHeaderData and the output-name step, because it fills
' sGedFiNaO from sDatFile.
Imports System.Text
Imports System.IO

Partial Public Class GedRen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a boxed True when start-up should stop, otherwise False. It returns True when
    ''' Base.GetLizenz gives a code other than 0 or 1, or gives 1 and Base.VerifyRegCount fails. The
    ''' result is an Object, not a Boolean, so callers receive a boxed value.
    ''' </summary>
    Private Function LizenzFehlt() As Object
        Dim sFirmen() As String = {""}
        Dim sLiz As String = ""
        Dim vRetVal As Object = False
        ' The license text comes back through sLiz; sGedIniDir and sAppDir are the directories
        ' passed for the lookup.
        Dim iRet As Integer = Base.GetLizenz(sLiz, xDat, True, New String() {sGedIniDir, sAppDir})
        Select Case iRet
            Case 0
                ' Code 0 appends the license text to the caption after "  -  ", or lMb(100) when
                ' that text is empty; WriteGnsdData later reads the caption from that separator
                ' on.
                Text &= "  -  " & IIf(sLiz = "", lMb(100), sLiz)
            Case 1
                cmdInfo.Visible = True
                MessageBox.Show(lMb(44), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Code 1 shows cmdInfo and an information box; whether start-up continues then
                ' depends only on this VerifyRegCount result.
                If Base.VerifyRegCount("coden", "qc", {-7, 18, 4}, 20, 29) Then
                    Text &= lMb(60)
                Else
                    MessageBox.Show(lMb(48), lMb(49) & lMs(18), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    vRetVal = True
                End If
            Case Else
                ' Any other code is treated as fatal: it shows an error with the caption inserted
                ' and makes the function return True.
                MessageBox.Show(Base.InsDat(lMb(15), Text), lMb(18), MessageBoxButtons.OK, MessageBoxIcon.Error)
                vRetVal = True
        End Select
        Return vRetVal
    End Function


    ''' <summary>
    ''' Pending settings are offered for saving and the ini list is written before the form closes;
    ''' the End statement then ends the whole application.
    ''' </summary>
    Private Sub CmdEnde_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        Check4SaveGnsd()
        WriteIniFile()
        Me.Close()
        End
    End Sub


    Private Sub CmdGedLade_Click(sender As Object, e As EventArgs) Handles cmdGedLade.Click

        ' The status text is cleared and the dialog is seeded from the current file by
        ' Base.GetFileLoadPara before the filter is set.
        WriteTss("")
        Base.GetFileLoadPara(fileLade.FileName, fileLade.InitialDirectory, sDatFile, sBaseDir)
        fileLade.Filter = lFd(0)
        If fileLade.ShowDialog = Windows.Forms.DialogResult.OK Then
            sDatFile = fileLade.FileName
            txtGedDatei.Text = sDatFile
            ' This call fills sGedFiNaO from sDatFile, so it must precede CheckHeaderData, which
            ' reads that name.
            Prepare_Ged_Gdz()
            sGedFiNaM = GetFiNaM()
            boUtf8RW = CheckHeaderData(sGedFiNaO)
            ' On a header error the box turns pink and the handler returns early, skipping
            ' SetGedFileColor, so cmdRenum keeps whatever Enabled state it had.
            If boGedErr Then
                txtGedDatei.BackColor = Color.Pink
                Exit Sub
            Else
                txtGedDatei.BackColor = SystemColors.Control
                FindNSRL_Recs()
            End If
        End If
        ' This runs even when the dialog is cancelled; group "G" then disables renumbering and
        ' shows lMb(26) if no valid .ged file is set.
        SetGedFileColor(sGedFiNaO, "G"c)
    End Sub

    ''' <summary>
    ''' Builds the output name from sDatFile. For example, "C:\Data\tree.gdz" becomes
    ''' "C:\Data\tree_num.ged"; the extension is always .ged, and an empty sDatFile gives "". It
    ''' also refreshes the shortened label, using the box width plus 24.
    ''' </summary>
    Private Function GetFiNaM() As String
        Dim sFina As String
        If sDatFile.Length > 0 Then
            sFina = Path.GetDirectoryName(sDatFile) & "\" & Path.GetFileNameWithoutExtension(sDatFile) & "_num" & ".ged"
        Else
            sFina = ""
        End If
        lblGedNeuFile.Text = Base.BuildShortPath(sFina, txtGedDatei.Width + 24, txtGedDatei.Font)
        Return sFina
    End Function


    Private Sub CmdEditGed_Click(sender As System.Object, e As System.EventArgs) Handles cmdEditGed.Click
        ' Opens the original GEDCOM file with the configured text editor sGedTxtEdit.
        Base.EditFile(sGedFiNaO, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    ''' <summary>
    ''' A right-click opens the original file in GedShow.exe. It looks first in sAppDir, then in the
    ''' Release build folder under ProjectAppDir; if neither exists nothing happens, and any
    ''' exception is ignored.
    ''' </summary>
    Private Sub CmdEditGed_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cmdEditGed.MouseDown

        If e.Button = MouseButtons.Right Then
            Try
                If e.Button = MouseButtons.Right Then
                    Dim testGedShow As String = sAppDir & "\GedShow.exe"
                    If File.Exists(testGedShow) Then
                        Base.EditFile(sGedFiNaO, testGedShow, lMb(5), lMb(6))
                    Else
                        testGedShow = ProjectAppDir & "\Util\GedShow\GedShow\bin\Release\GedShow.exe"
                        If File.Exists(testGedShow) Then
                            Base.EditFile(sGedFiNaO, testGedShow, lMb(5), lMb(6))
                        End If
                    End If
                End If
            Catch exc As Exception
                ' ignore exceptions here
            End Try

        End If
    End Sub


    Private Sub CmdEditGedN_Click(sender As System.Object, e As System.EventArgs) Handles cmdEditGedN.Click
        ' Same as the left-click handler above, but for the renumbered output file sGedFiNaM.
        Base.EditFile(sGedFiNaM, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    ''' <summary>
    ''' Right-click variant for the output file, with the same two-place GedShow.exe lookup and the
    ''' same silent failure.
    ''' </summary>
    Private Sub CmdEditGedN_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cmdEditGedN.MouseDown

        If e.Button = MouseButtons.Right Then
            Try
                If e.Button = MouseButtons.Right Then
                    Dim testGedShow As String = sAppDir & "\GedShow.exe"
                    If File.Exists(testGedShow) Then
                        Base.EditFile(sGedFiNaM, testGedShow, lMb(5), lMb(6))
                    Else
                        testGedShow = ProjectAppDir & "\Util\GedShow\GedShow\bin\Release\GedShow.exe"
                        If File.Exists(testGedShow) Then
                            Base.EditFile(sGedFiNaM, testGedShow, lMb(5), lMb(6))
                        End If
                    End If
                End If
            Catch exc As Exception
                ' ignore exceptions here
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Shows the file header as a temporary HTML page named HeadTmp.html, in the GEDCOM file's own
    ''' folder. The first line is always written. Following lines are copied until the next line
    ''' that starts with "0", which is the next level-0 record, or until end of file.
    ''' </summary>
    Private Sub CmdEditHead_Click(sender As Object, e As EventArgs) Handles cmdEditHead.Click
        Dim sReader As StreamReader, sWriter As StreamWriter
        Dim sZeile As String
        Dim sFina As String
        Dim sVorher As String
        Dim sRein As String
        Dim sNachher As String
        Dim iIndex As Integer
        Dim sBlank As String = "&nbsp; &nbsp; "

        ' Nothing happens when the original file does not exist.
        If File.Exists(sGedFiNaO) Then
            sFina = Path.GetDirectoryName(sGedFiNaO) & "\HeadTmp" & ".html"
            sReader = Base.FileOpen4Read(sGedFiNaO, True)
            sWriter = Base.FileOpen4Write(sFina, True)
            sWriter.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
            sWriter.WriteLine("<html><head><title>HEAD</title>")
            sWriter.WriteLine("<style type=""text/css"" >")
            sWriter.WriteLine("body { font-size:9.75pt; font-family:monospace, Serif; }")
            sWriter.WriteLine("h3   { font-size:10.25pt; font-family:Tahoma, Microsoft Sans Serif, Garamond, Serif; }")
            sWriter.WriteLine("</style>")
            sWriter.WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=UTF-8"">")
            sWriter.WriteLine("</head><body>")
            sWriter.WriteLine("<h3>" & sBlank & "HEAD - " & sGedFiNaO & "</h3>")
            sZeile = sReader.ReadLine
            sWriter.WriteLine(sBlank & sZeile & "<br>")
            sZeile = sReader.ReadLine
            ' Empty lines are kept; the Length = 0 test comes first so sZeile(0) is never read on
            ' an empty string.
            While sZeile IsNot Nothing AndAlso (sZeile.Length = 0 OrElse sZeile(0) <> "0"c)
                iIndex = sZeile.IndexOf("http")
                ' Only the first "http" in a line is linked: the text before it stays as is, and
                ' everything from it to the line end becomes both the href and the link text.
                If iIndex > -1 Then
                    sVorher = sZeile.Substring(0, iIndex)
                    sRein = sZeile.Substring(iIndex)
                    sNachher = sVorher & "<a href=" & """" & sRein & """" & " target=" & """_blank""" & ">" & sRein & "</a>"
                    sZeile = sNachher
                End If
                sWriter.WriteLine(sBlank & sZeile & "<br>")
                sZeile = sReader.ReadLine
            End While
            sWriter.WriteLine("</table></body></html>")
            sReader.Close()
            sWriter.Close()
            If File.Exists(sFina) Then
                Try
                    System.Diagnostics.Process.Start(sFina)
                Catch exc As Exception
                    MessageBox.Show(Base.InsDat(lMb(6), "HEAD", "Process.Start(" & sFina & ")") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                WriteTss(Base.InsDat(lMb(19), sFina))
            End If
            ' The temporary page is deleted only after Base.Delay(10000), so it still exists while
            ' the started viewer opens it.
            Base.Delay(10000)
            File.Delete(sFina)
        End If
    End Sub

    Private Sub CmdHome_Click(sender As Object, e As EventArgs) Handles cmdHome.Click
        ' The home page address is sHomeP followed by lMb(4); a failing Process.Start is reported,
        ' not thrown.
        Dim sUrl As String = sHomeP & lMb(4)
        Try
            System.Diagnostics.Process.Start(sUrl)
        Catch exc As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sUrl & ")") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        ' The help file name comes from lMb(2) with 7 inserted. It is looked up first in
        ' sGedIniDir and then in sAppDir, and a warning names the file and sGedIniDir if neither
        ' has it.
        Dim sHtml As String = Base.InsDat(lMb(2), CInt(7))
        Dim sIniTest As String = sAppDir & "\" & sHtml
        Dim sDirHTML As String = sGedIniDir
        Dim sHtmlTest As String = sDirHTML & "\" & sHtml

        WriteTss("")
        Try
            If File.Exists(sHtmlTest) Then
                System.Diagnostics.Process.Start(sHtmlTest)
            ElseIf File.Exists(sIniTest) Then
                System.Diagnostics.Process.Start(sIniTest)
            Else
                MessageBox.Show(Base.InsDat(lMb(1), sHtml, sDirHTML), lMb(0), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch exc As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Help", "Process.Start(" & sHtml & ")") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdEditLog_Click(sender As Object, e As EventArgs) Handles cmdEditLog.Click
        WriteTss("")
        ' Opens the log file sLogFile with its own editor setting sLogTxtEdit.
        Base.EditFile(sLogFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdInfo_Click(sender As Object, e As EventArgs) Handles cmdInfo.Click
        WriteTss("")
        ' Shows sAppDir and sGedIniDir inserted into lMb(47); cmdInfo is made visible only in
        ' LizenzFehlt's code-1 case.
        MessageBox.Show(Base.InsDat(lMb(47), sAppDir, sGedIniDir), lMb(46) & lMs(18), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    ''' <summary>
    ''' Sets the GEDCOM box state. An existing file ending in ".ged", in any case, resets the color
    ''' and enables renumbering only if Base.CheckOutFolder_Ok agrees. Otherwise renumbering is
    ''' disabled, grp selects the message, and focus goes to the load button.
    ''' </summary>
    Private Sub SetGedFileColor(sFina As String, grp As Char)
        If File.Exists(sFina) AndAlso sFina.ToLower.EndsWith(".ged") Then
            ' Color.Pink's ToString is "Color [Pink]", so the status text is cleared only when the
            ' box had been flagged pink.
            If txtGedDatei.BackColor.ToString = "Color [Pink]" Then
                WriteTss("")
            End If
            txtGedDatei.BackColor = SystemColors.Control
            cmdRenum.Enabled = Base.CheckOutFolder_Ok(sFina, sAppDir, lMb(14), lMb(5))
        Else
            cmdRenum.Enabled = False
            Select Case grp
                Case "G"c
                    WriteTss(lMb(26))
                ' "L" marks the box pink only when a name was given; "T" always marks it and picks
                ' lMb(33) or lMb(35) by whether the name is empty.
                Case "L"c
                    If sFina.Length > 0 Then
                        txtGedDatei.BackColor = Color.Pink
                        WriteTss(Base.InsDat(lMb(33), "ged"))
                    End If
                Case "T"c
                    txtGedDatei.BackColor = Color.Pink
                    If sFina.Length > 0 Then
                        WriteTss(Base.InsDat(lMb(33), "ged"))
                    Else
                        WriteTss(Base.InsDat(lMb(35), "ged"))
                    End If
            End Select
            cmdGedLade.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Fills the settings-file combo from a semicolon list, in the given order, adding only paths
    ''' that exist. For example, "a.gnsd;;b.gnsd" adds a and b if both exist.
    ''' </summary>
    Private Sub TransIniData(sTxt As String)
        Dim sParts() As String = sTxt.Split(";"c)
        If sParts.Length > 0 Then
            cmbGnsdDatei.Items.Clear()
            cmbGnsdDatei.BeginUpdate()
            For iPart As Integer = 0 To sParts.Length - 1
                If File.Exists(sParts(iPart)) Then
                    cmbGnsdDatei.Items.Add(sParts(iPart))
                End If
            Next
            cmbGnsdDatei.EndUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Saves the combo's existing files as one semicolon line, in combo order, which is most recent
    ''' first. It stops after iAnzDefFiles entries. For example, with items A, B (missing) and C and
    ''' a limit of 2, it writes "A;C". An empty combo leaves the ini file untouched.
    ''' </summary>
    Private Sub WriteIniFile()
        Dim cmbItems As Integer = cmbGnsdDatei.Items.Count
        Dim iAnz As Integer = 0
        Dim iMax As Integer = iAnzDefFiles
        Dim sWriter As StreamWriter
        Dim iRec As Integer
        If cmbItems > 0 Then
            Try
                ' A failure to open the ini file is reported and nothing is written.
                sWriter = New StreamWriter(sIniFile, False, Encoding.Default)
            Catch exc As Exception
                MessageBox.Show(Base.InsDat(lMb(6), "WriteIniFile", "New Streamwriter") & exc.Message & lMb(7), lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try
            Dim sDateien As String = ""
            For iRec = 0 To cmbItems - 1
                If cmbGnsdDatei.Items(iRec).ToString.Length > 0 Then
                    If File.Exists(cmbGnsdDatei.Items(iRec)) Then
                        sDateien &= ";" & cmbGnsdDatei.Items(iRec)
                        iAnz += 1
                        If iAnz = iMax Then
                            Exit For
                        End If
                    End If
                End If
            Next
            ' Every entry is prefixed with ";", so the leading one is trimmed off here.
            sWriter.WriteLine(sDateien.TrimStart(";"c))
            sWriter.Close()
        End If
    End Sub

    Private Sub CmbSortSequI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSortSequI.SelectedIndexChanged
        WriteTss("")
        ' Index 0 of the sort sequence turns off the date group and the individual sort panel, and
        ' resets cmbSortIndi to its first entry.
        grpSelectDate.Enabled = cmbSortSequI.SelectedIndex > 0
        pnlSortIndi.Enabled = cmbSortSequI.SelectedIndex > 0
        If cmbSortSequI.SelectedIndex = 0 Then
            cmbSortIndi.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' chkIndi1 and chkIndi2 exclude each other. Unchecking the other box raises its handler, which
    ''' recomputes grpOptIndi12, and this handler recomputes it again afterwards.
    ''' </summary>
    Private Sub ChkIndi1_CheckedChanged(sender As Object, e As EventArgs) Handles chkIndi1.CheckedChanged
        If chkIndi1.Checked Then
            chkIndi2.Checked = False
        End If
        grpIndi1.Enabled = chkIndi1.Checked
        grpOptIndi12.Enabled = chkIndi1.Checked OrElse chkIndi2.Checked
    End Sub

    Private Sub ChkIndi2_CheckedChanged(sender As Object, e As EventArgs) Handles chkIndi2.CheckedChanged
        If chkIndi2.Checked Then
            chkIndi1.Checked = False
        End If
        grpIndi2.Enabled = chkIndi2.Checked
        grpOptIndi12.Enabled = chkIndi1.Checked OrElse chkIndi2.Checked
    End Sub

    Private Sub ChkSelectDateRepl_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelectDateRepl.CheckedChanged
        pnlChrTag.Enabled = chkSelectDateRepl.Checked
    End Sub


    Private Sub CmdRenum_Click(sender As Object, e As EventArgs) Handles cmdRenum.Click
        ' The button only starts renumbering; it is enabled by SetGedFileColor, GnsdLade or the
        ' check against the output folder.
        StartRenum()
    End Sub

    ''' <summary>
    ''' Re-derives sGedFiNaO from sDatFile on every run. Records are read again only when boReadNew
    ''' is set, and a completed RenumRecords sets it so the next run rereads the file. A run
    ''' rejected by IsReady4Renum leaves boReadNew unchanged.
    ''' </summary>
    Private Sub StartRenum()
        txtGedDatei.Text = sDatFile
        Prepare_Ged_Gdz()
        WriteTss("")
        If File.Exists(sGedFiNaO) Then
            If boReadNew Then
                Get_Recs()
            End If
            If IsReady4Renum() Then
                Ren.RenumRecords()
                boReadNew = True
            End If
        Else
            WriteTss(Base.InsDat(lMb(33), "ged"))
        End If
    End Sub

    ''' <summary>
    ''' Checks the settings in three stages, each with its own status message. At least one type
    ''' must be selected (lMs(10)). At least one selected type must have records, using iAnzI
    ''' through iAnzO (lMs(9)). The marks of the enabled types must differ pairwise (lMs(33)). The
    ''' bo* flags are set as a side effect for the renumbering.
    ''' </summary>
    Private Function IsReady4Renum() As Boolean
        Dim bOk As Boolean
        Dim bAnz(6) As Boolean
        Dim sMark(6) As String
        Dim iSour As Byte
        Dim iSourNext As Byte

        WriteTss("")
        boIndi = chkIndi1.Checked OrElse chkIndi2.Checked
        boFam = chkFam.Checked
        boNote = chkNote.Checked AndAlso pnlNote.Enabled
        boSour = chkSour.Checked AndAlso pnlSour.Enabled
        boRepo = chkRepo.Checked AndAlso pnlRepo.Enabled
        boLoc = chkLoc.Checked AndAlso pnlLoc.Enabled
        boObje = chkObje.Checked AndAlso pnlObje.Enabled
        bOk = boIndi OrElse boFam OrElse boNote OrElse boSour OrElse boRepo OrElse boLoc OrElse boObje
        If bOk Then
            ' This narrows each selection to types that actually have records, so a checked type
            ' with a count of 0 is dropped here.
            boIndi = boIndi AndAlso iAnzI > 0
            boFam = boFam AndAlso iAnzF > 0
            boNote = boNote AndAlso iAnzN > 0
            boSour = boSour AndAlso iAnzS > 0
            boRepo = boRepo AndAlso iAnzR > 0
            boLoc = boLoc AndAlso iAnzL > 0
            boObje = boObje AndAlso iAnzO > 0
            bOk = boIndi OrElse boFam OrElse boNote OrElse boSour OrElse boRepo OrElse boLoc OrElse boObje
            If bOk Then
                ' Slots are 0 Note, 1 Sour, 2 Repo, 3 Loc, 4 Fam, 5 Indi, 6 Obje; sMark and bAnz
                ' use the same slots, even though they are assigned in a different order.
                sMark(0) = txtNoteMark.Text
                sMark(1) = txtSourMark.Text
                sMark(4) = txtFamMark.Text
                sMark(2) = txtRepoMark.Text
                sMark(3) = txtLocMark.Text
                sMark(5) = txtIndiMark.Text
                sMark(6) = txtObjeMark.Text
                ' bAnz uses the checkbox and panel state, not the record counts, so a checked type
                ' without records still takes part in the mark comparison.
                bAnz(0) = pnlNote.Enabled AndAlso chkNote.Checked
                bAnz(1) = pnlSour.Enabled AndAlso chkSour.Checked
                bAnz(2) = pnlRepo.Enabled AndAlso chkRepo.Checked
                bAnz(3) = pnlLoc.Enabled AndAlso chkLoc.Checked
                bAnz(4) = pnlFam.Enabled AndAlso chkFam.Checked
                bAnz(5) = chkIndi1.Checked OrElse chkIndi2.Checked
                bAnz(6) = pnlObje.Enabled AndAlso chkObje.Checked
                ' Every pair of enabled types is compared once. For example, Note and Fam both
                ' marked "N" sets bOk to False; Exit For leaves only the inner loop, but nothing
                ' sets bOk back to True.
                For iSour = 0 To 5
                    For iSourNext = iSour + 1 To 6
                        If bAnz(iSour) AndAlso bAnz(iSourNext) Then
                            If sMark(iSour) = sMark(iSourNext) Then
                                bOk = False
                                Exit For
                            End If
                        End If
                    Next
                Next
                If Not bOk Then
                    WriteTss(lMs(33))
                End If
            Else
                WriteTss(lMs(9))
            End If
        Else
            WriteTss(lMs(10))
        End If
        Return bOk
    End Function


    Private Sub TxtGedDatei_SizeChanged(sender As Object, e As EventArgs) Handles txtGedDatei.SizeChanged
        ' Keeps the shortened output-path label fitted to the box width plus 24 when the box
        ' resizes.
        lblGedNeuFile.Text = Base.BuildShortPath(sGedFiNaM, txtGedDatei.Width + 24, txtGedDatei.Font)
    End Sub


    ''' <summary>
    ''' Mark boxes accept only backspace (code 8) and the uppercase letters A to Z; every other key
    ''' press, lowercase letters included, is swallowed by setting Handled.
    ''' </summary>
    Private Sub TxtKennZei_TextChanged(sender As Object, e As KeyPressEventArgs) Handles txtNoteMark.KeyPress, txtSourMark.KeyPress, txtRepoMark.KeyPress, txtLocMark.KeyPress, _
                                                                                         txtFamMark.KeyPress, txtIndiMark.KeyPress, txtObjeMark.KeyPress
        Dim iAscii As Integer = Asc(e.KeyChar)
        Select Case iAscii
            Case 8
                ' Allow backspace to erase fields
            Case &H41 To &H5A
                ' Allow A..Z 
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub CmdInitGnsd_Click(sender As Object, e As EventArgs) Handles cmdInitGnsd.Click
        ' Resets the settings to defaults and then reports lMs(0).
        InitFormGnsd()
        WriteTss(lMs(0))
    End Sub

    ''' <summary>
    ''' Restores the default values through TransData and forgets the loaded settings file. It then
    ''' copies the values into the form through TransMaskGnsdData(MskOldN).
    ''' </summary>
    Private Sub InitFormGnsd()
        TransData("RenumI", "1¤1;1111;1;1¤I¤")
        TransData("RenumFNSRL", "0¤1;1;1;1;1¤N;S;R;L;F")
        TransData("GedFile", "")
        sGnsdFileLoaded = ""
        TransMaskGnsdData(MskOldN)
    End Sub

    Private Sub CmdGnsdLade_Click(sender As Object, e As EventArgs) Handles cmdGnsdLade.Click
        WriteTss("")
        ' When a file is already named, pending changes are offered for saving first and the
        ' dialog starts at that file; otherwise it starts at sBaseDir.
        If cmbGnsdDatei.Text.Length > 0 Then
            Check4SaveGnsd()
            fileLade.FileName = cmbGnsdDatei.Text
            fileLade.InitialDirectory = Path.GetDirectoryName(cmbGnsdDatei.Text)
        Else
            fileLade.FileName = ""
            fileLade.InitialDirectory = sBaseDir
        End If
        fileLade.Filter = lFd(1)
        If fileLade.ShowDialog = DialogResult.OK Then
            ' boLoad is cleared while the file is put into the combo, so the SelectedIndexChanged
            ' that this raises neither saves nor loads; GnsdLade then loads it explicitly.
            boLoad = False
            Add1CmbGnsdDatei(fileLade.FileName)
            boLoad = True
            GnsdLade("B"c)
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    ''' <summary>
    ''' Derives sGedFiNaO from sDatFile through Base.ExtractGedGdz. An empty result means success. A
    ''' non-empty result starts with a code character followed by text: the box turns pink, and the
    ''' text is shown in a message box unless the code is "2". For example, "1abc" shows "abc".
    ''' </summary>
    Private Sub Prepare_Ged_Gdz()
        Dim sHinw As String = ""
        Dim sInfos(3) As String
        sInfos(0) = lMb(103) & lMb(104)
        sInfos(1) = lMb(103) & lMb(105)
        sInfos(2) = lMb(103) & lMb(97)
        sInfos(3) = lMb(107)
        sHinw = Base.ExtractGedGdz(sDatFile, sGedFiNaO, boGdz, sInfos)
        If sHinw.Length > 0 Then
            txtGedDatei.BackColor = Color.Pink
            WriteTss(Base.InsDat(lMb(33), "ged"))
            If sHinw(0) <> "2"c Then
                MessageBox.Show(sHinw.Substring(1), lMb(102), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            sHinw = ""
        Else
            txtGedDatei.BackColor = SystemColors.Control
            WriteTss("")
        End If
    End Sub


    ''' <summary>
    ''' Loads the combo's current file only when it differs from sGnsdFileLoaded, so choosing the
    ''' loaded file again only recomputes the output name. It first resets to defaults, then reads
    ''' the file, checks the GEDCOM header, and enables renumbering if that check passes.
    ''' </summary>
    Private Sub GnsdLade(cTyp As Char)
        If cmbGnsdDatei.Text.Length > 0 Then
            If sGnsdFileLoaded <> cmbGnsdDatei.Text Then
                WriteTss("")
                InitFormGnsd()
                If cTyp = "C" AndAlso sGnsdFileLoaded.Length > 0 Then
                    Check4SaveGnsd()
                End If
                sGnsdFileLoaded = cmbGnsdDatei.Text

                ReadGnsdData(cmbGnsdDatei.Text)
                boUtf8RW = CheckHeaderData(sGedFiNaO)
                ' A header error returns before the form values are refreshed, and before
                ' sGedFiNaM is recomputed at the end.
                If boGedErr Then
                    txtGedDatei.BackColor = Color.Pink
                    Exit Sub
                Else
                    TransMaskGnsdData(MskOldN)
                    cmdRenum.Enabled = Base.CheckOutFolder_Ok(sGedFiNaO, sAppDir, lMb(14), lMb(5))
                End If
            End If
        End If
        sGedFiNaM = GetFiNaM()
    End Sub

    ''' <summary>
    ''' Choosing an entry below the top moves it to the top. Add1CmbGnsdDatei then sets
    ''' SelectedIndex to 0, which raises this handler again. With boLoad set, that nested call loads
    ''' the file, and the outer GnsdLade call then finds it already loaded.
    ''' </summary>
    Private Sub CmbGnsdDatei_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGnsdDatei.SelectedIndexChanged
        Dim sDatei As String = CType(cmbGnsdDatei.SelectedItem, String)
        Dim bDatei As Boolean = cmbGnsdDatei.SelectedIndex > 0
        WriteTss("")
        If boLoad Then
            Check4SaveGnsd()
        End If
        If bDatei Then
            Add1CmbGnsdDatei(sDatei)
        End If
        If boLoad Then
            GnsdLade("C"c)
        End If
    End Sub

    ''' <summary>
    ''' Ignores paths that do not exist. Otherwise it removes every copy of the path already in the
    ''' list, puts it at the top and selects it. The loop runs backwards so RemoveAt does not shift
    ''' entries that are still to be checked.
    ''' </summary>
    Private Sub Add1CmbGnsdDatei(sTxt As String)
        If File.Exists(sTxt) Then
            If cmbGnsdDatei.Items.Count = 0 Then
                cmbGnsdDatei.Items.Add(sTxt)
            Else
                For sPos As Integer = cmbGnsdDatei.Items.Count - 1 To 0 Step -1
                    If cmbGnsdDatei.Items(sPos) = sTxt Then
                        cmbGnsdDatei.Items.RemoveAt(sPos)
                    End If
                Next
                cmbGnsdDatei.Items.Insert(0, sTxt)
            End If
            cmbGnsdDatei.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Reads key=value lines into the settings through TransData. Empty lines and lines starting
    ''' with "//" are skipped. boInit is set while the values are applied.
    ''' </summary>
    Private Sub ReadGnsdData(fina As String)
        Dim sZeile As String
        Dim sTxt As String
        Dim sKey As String
        Dim sVal As String
        ' The age check runs before reading, and if it is true the file is rewritten after it has
        ' been loaded.
        Dim bSave As Boolean = Base.IsLastSaveOlderThan(iDaysSave, fina)
        Dim sReader As StreamReader

        ' The file is read as UTF-8 when Base.CheckAndConvert2Utf8N returns True, otherwise with
        ' the system default encoding.
        If Base.CheckAndConvert2Utf8N(fina, True) Then
            sReader = New StreamReader(fina, Encoding.UTF8)
        Else
            sReader = New StreamReader(fina, Encoding.Default)
        End If
        WriteTss("")
        sZeile = sReader.ReadLine
        ' An empty file is reported as an error and nothing is loaded.
        If sZeile Is Nothing Then
            MessageBox.Show(Base.InsDat(lMb(20), "gnsd"), Base.InsDat(lMb(17), "gnsd"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            sReader.Close()
            Exit Sub
        End If
        ' The version is the text after the last space of the first line, padded or cut to 5
        ' characters and compared as a string. WriteGnsdData ends that line with "Version " &
        ' PgmVer, so "... Version 2.3" yields "2.3  ". A file whose version sorts below sOldVers
        ' is rejected with a warning.
        If sOldVers > sZeile.Substring(1 + sZeile.LastIndexOf(" ")).PadRight(5, " "c).Substring(0, 5) Then
            sReader.Close()
            sTxt = Base.InsDat(lMb(3), fina)
            MessageBox.Show(sTxt, Base.InsDat(lMb(21), "gnsd"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            boInit = True
            While sZeile IsNot Nothing
                If sZeile.Length > 0 Then
                    If Not (sZeile.StartsWith("//")) Then
                        sKey = ""
                        sVal = ""
                        Base.SplitNameText(sKey, sVal, sZeile, "="c)
                        TransData(sKey, sVal)
                    End If
                End If
                sZeile = sReader.ReadLine
            End While
            sReader.Close()
            If bSave Then
                WriteGnsdData(fina)
            End If
            ' The loaded message is shown only if a visible status label is still empty, so any
            ' message set during loading is kept.
            If (tssLabel.Visible AndAlso tssLabel.Text = "") OrElse (tssLabelB.Visible AndAlso tssLabelB.Text = "") Then
                WriteTss(Base.InsDat(lMs(2), "gnsd"))
            End If
            boInit = False
        End If
    End Sub

    Private Sub CmdGnsdSpeicher_Click(sender As Object, e As EventArgs) Handles cmdGnsdSpeicher.Click
        GnsdSpeicher()
    End Sub

    ''' <summary>
    ''' Asks for a target file, starting at the loaded file or at sBaseDir. If Base.CheckPgmFolder
    ''' returns True for the chosen folder, the file is not written and the folder is reported.
    ''' Otherwise the file becomes the loaded one and is written, and the form values are refreshed
    ''' from MskOldN.
    ''' </summary>
    Private Sub GnsdSpeicher()
        Dim sOldFile As String = sGnsdFileLoaded

        WriteTss("")
        If sGnsdFileLoaded.Length > 0 Then
            fileSave.FileName = sGnsdFileLoaded
            fileSave.InitialDirectory = Path.GetDirectoryName(sGnsdFileLoaded)
        Else
            fileSave.FileName = ""
            fileSave.InitialDirectory = sBaseDir
        End If
        fileSave.Filter = lFd(1)
        Try
            If fileSave.ShowDialog = DialogResult.OK Then
                If Base.CheckPgmFolder(fileSave.FileName, sAppDir, lMb(87), lMb(10)) Then
                    WriteTss(Base.InsDat(lMb(88), Path.GetDirectoryName(fileSave.FileName)))
                    WriteTss(lMb(26))
                Else
                    sGnsdFileLoaded = fileSave.FileName
                    WriteGnsdData(fileSave.FileName)
                    TransMaskGnsdData(MskOldN)
                    ' As in CmdGnsdLade_Click, boLoad is cleared so adding the name to the combo
                    ' does not trigger a save or load; the combo changes only when the file name
                    ' changed.
                    boLoad = False
                    If sOldFile <> sGnsdFileLoaded Then
                        Add1CmbGnsdDatei(fileSave.FileName)
                    End If
                    boLoad = True
                    sGedFiNaM = GetFiNaM()
                End If
            Else
                WriteTss(lMb(26))
            End If
        Catch exc As Exception
            WriteTss(lMs(4))
            MessageBox.Show(Base.InsDat(lMb(6), "GnsdSpeicher", "WriteGnsdData") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Refresh()
        End Try
    End Sub

    ''' <summary>
    ''' TransMaskGnsdData(MskNewN) must run first so MskNewN holds the current settings. The old
    ''' file is backed up by Base.Copy2Bak before being overwritten in UTF-8. Three "//" header
    ''' lines are written, the first carrying the version that ReadGnsdData checks, then one line
    ''' for each MskNewN entry.
    ''' </summary>
    Public Overloads Sub WriteGnsdData(fina As String)
        Dim sWriter As StreamWriter = Nothing
        Dim byMsk As Byte

        TransMaskGnsdData(MskNewN)
        Base.Copy2Bak(fina)
        Try
            sWriter = New StreamWriter(fina, False, System.Text.Encoding.UTF8)
            sWriter.WriteLine("// " & lMs(1) & ", Version " & PgmVer)
            ' The caption text from the second character after "-  " is copied, so a caption "Name
            ' -  Abc" yields " Abc".
            sWriter.WriteLine("// " & lMb(90) & Text.Substring(2 + Text.IndexOf("-  ")))
            sWriter.WriteLine("// " & Base.InsDat(lMb(16), PgmName))
            For byMsk = 0 To MskNewN.Length - 1
                sWriter.WriteLine(MskNewN(byMsk))
            Next
            sWriter.Close()
            WriteTss(lMb(29))
        Catch exc As Exception
            ' On failure the writer is closed if it was opened, errors from that close are
            ' ignored, and the failure is reported.
            If sWriter IsNot Nothing Then
                Try
                    sWriter.Close()
                Catch
                End Try
            End If
            WriteTss(lMs(4))
            MessageBox.Show(Base.InsDat(lMb(6), "WriteGnsdData", "StreamWriter") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
