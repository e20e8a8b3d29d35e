Partial Public Class GedList
    Inherits System.Windows.Forms.Form

#Region "Liste erstellen"
    Private Sub CmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        StartList()
    End Sub

    ''' <summary>
    ''' Reads profile and GEDCOM, applies the selections and writes the html list (and csv) with
    ''' its log. Each step ends the run when it fails; the status line tells why.
    ''' </summary>
    Public Sub StartList()
        ' WriteTss with no argument empties both status labels, so a message left from an earlier
        ' action does not stay visible while the readiness checks run.
        WriteTss()
        If Not IsReady4List() Then Exit Sub
        ' From here on, every early exit sets cmdStart.Enabled back to True, so a second run
        ' cannot start until this one has returned.
        cmdStart.Enabled = False
        ' The profile is read again on each start, so edits made to it since it was loaded are
        ' used; a failed read marks the profile box pink and names the file in the status line.
        If Not Gein.ReadGxpdData() Then
            txtGxpdDatei.BackColor = Color.Pink
            WriteTss(InsDat(lMs(36), sGxpdFiNa))
            cmdStart.Enabled = True
            Exit Sub
        End If
        ' SetSelFlags runs after the profile is read and before GetGedData. It takes the selection
        ' flags from the marker colours that IsReady4List has just set, and it fills sGedFiNaL,
        ' which the log and output steps below use.
        SetSelFlags()
        Gein.GetGedData()
        ' iRecId is the record count that every later loop runs over (0 To iRecId - 1); with no
        ' records, after a read error or after a cancel, there is nothing to select.
        If boGedErr OrElse boAusCanc OrElse iRecId = 0 Then
            cmdStart.Enabled = True
            Exit Sub
        End If
        SelectPersons()
        ' Ancestors and descendants can grow the list a lot; above the warning limit the user decides.
        If Not boQuiet AndAlso boVN AndAlso nudWarn.Value > 0 AndAlso iAnzI > nudWarn.Value * 1000 Then
            ' nudWarn counts in thousands. With nudWarn = 5, a result of 6200 persons asks the
            ' question and 4800 does not; answering No closes the log without a result line and
            ' ends the run.
            If MessageBox.Show(InsDat(lMs(34), CStr(iAnzI)), lMs(11), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                GedEin.oLogFile.Close()
                WriteTss(lMb(26))
                cmdStart.Enabled = True
                Exit Sub
            End If
        End If
        ' For an empty result the log gets lMs(30) without its leading "!", which is only
        ' WriteTss's red marker; otherwise it gets the count message with the list file name.
        GedEin.oLogFile.WriteLine(vbNewLine & If(iAnzI = 0, lMs(30).TrimStart("!"c), InsDat(lMs(31), sGedFiNaL, CStr(iAnzI))))
        GedEin.oLogFile.Close()
        If iAnzI = 0 Then
            WriteTss(lMs(30))
        Else
            ' The html list is written only when at least one person was found; an empty result
            ' only shows lMs(30), in red because of its "!".
            Gaus.AusGedListe()
            WriteTss(InsDat(lMs(31), sGedFiNaL, CStr(iAnzI)))
        End If
        ' The edit button depends only on chkOut and on whether the list file exists on disk, so a
        ' file left from an earlier run also enables it.
        cmdEditList.Enabled = chkOut.Checked AndAlso File.Exists(sGedFiNaL)
        cmdStart.Enabled = True
    End Sub

    ''' <summary>
    ''' Checks the inputs in a fixed order: the GEDCOM file, then the recomputed person and extra
    ''' formulas, then the colour of each marker, then the profile file. The marker colours it sets
    ''' are what SetSelFlags later reads, so this must run first.
    ''' </summary>
    Private Function IsReady4List() As Boolean
        ' An empty or missing GEDCOM name switches to the first tab.
        If sGedFiNaO.Length = 0 OrElse Not File.Exists(sGedFiNaO) Then
            WriteTss(lMs(40))
            tabContMain.SelectTab(0)
            Return False
        End If
        ' boPaNoErr and boZusNoErr are recomputed before the colour routines that read them;
        ' otherwise the markers would show the state of an older check.
        boPaNoErr = PaFrm.CheckFormelPa()
        SetPersAuswColor(1)
        boZusNoErr = CheckFormelAdd()
        SetZusatzAuswColor(1)
        SetOrtAuswColor()
        SetSpecAuswColor()
        ' A red marker means an incomplete selection; a pink profile box an unusable profile.
        For Each c As Control In New Control() {cmdPersAusw, lblAuswOrt, lblAuswZusatz, lblAuswSpec, cmdPrüf}
            ' Because CheckFormelAdd ran just above and set cmdPrüf to the default colour when it
            ' passed, cmdPrüf is red here only for a formula with errors. The string compare
            ' matches the named Color.Red that the colour routines assign.
            If c.ForeColor.ToString = "Color [Red]" Then WriteTss(lMs(9)) : Return False
        Next
        ' The profile file is checked last, after the selections, and only reports its message
        ' without switching tabs.
        If sGxpdFiNa.Length = 0 OrElse Not File.Exists(sGxpdFiNa) Then
            WriteTss(InsDat(lMb(33), "gxpd"))
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Takes the options of the form into the shared flags, output columns and file names that
    ''' GedEin and GedAus read.
    ''' </summary>
    Private Sub SetSelFlags()
        boPartner = chkPartner.Checked : boChild = chkChild.Checked : boParent = chkParent.Checked : boAsso = chkAsso.Checked
        ' Aliases are taken only together with associates and only when boAliaDef is set.
        boAlia = chkAsso.Checked AndAlso boAliaDef
        ' A checked ancestor or descendant box counts only while grpAnceDesc is enabled, which
        ' SetOptSel ties to at least one green selection.
        boVorF = chkVorF.Checked AndAlso grpAnceDesc.Enabled : boNachK = chkNachK.Checked AndAlso grpAnceDesc.Enabled
        boVN = boVorF OrElse boNachK
        ' The parent options likewise count only while SetOptSel has their panels enabled.
        boElternU = chkElternU.Checked AndAlso pnlHauptEltern.Enabled
        boNebEltU = chkNebElternU.Checked AndAlso pnlNebEltern.Enabled : boNebEltA = chkNebElternA.Checked AndAlso pnlNebEltern.Enabled
        boNebEltP = chkNebElternP.Checked AndAlso pnlNebEltern.Enabled : boNebEltS = chkNebElternS.Checked AndAlso pnlNebEltern.Enabled
        boNoSel = chkNoteSel.Checked : boSoSel = chkSourSel.Checked
        Dim chk() As CheckBox = {chkOrtGeburt, chkOrtTauf, chkOrtLeben, chkOrtSterbe, chkOrtBestatt, chkOrtBuerger, chkOrtHeirat}
        ' boOrt(0) to boOrt(6) follow the order of the chk array. Index 7 combines chkOrtEvenI
        ' with chkOrtResiI, and index 8 combines chkOrtEvenF with chkOrtResiF.
        For i As Integer = 0 To 6 : boOrt(i) = chk(i).Checked : Next
        boOrt(7) = chkOrtEvenI.Checked OrElse chkOrtResiI.Checked
        boOrt(8) = chkOrtEvenF.Checked OrElse chkOrtResiF.Checked
        ' Spaces are trimmed first and then semicolons, e.g. " Ulm;Bern; " becomes "Ulm;Bern".
        sOrtFilt = txtOrtFilt.Text.Trim.Trim(";"c)
        boOrtNamInc = rdbOrtNamInc.Checked
        ' The selection flags are taken from the marker colours; only the named Color.Green
        ' counts, so a neutral or red marker means the selection is off.
        boSelPlac = lblAuswOrt.ForeColor.ToString = "Color [Green]"
        boSelIndi = cmdPersAusw.ForeColor.ToString = "Color [Green]"
        boSelZus = lblAuswZusatz.ForeColor.ToString = "Color [Green]"
        boSelSpez = lblAuswSpec.ForeColor.ToString = "Color [Green]"

        ' The last row with a standard field or a free definition is the last output column.
        iOutIdxMax = -1
        ' Scans from row 10 down and stops at the first row in use. With rows 1 and 4 in use,
        ' iOutIdxMax is 3 and the empty rows 2 and 3 still become columns; with no row in use it
        ' stays -1.
        For n As Integer = 9 To 0 Step -1
            If CmbStd(n).SelectedIndex > 0 OrElse CmbSel(n).SelectedIndex > 0 Then iOutIdxMax = n : Exit For
        Next
        ' Thirteen widths: entries 0-2 are the three fixed columns and entries 3-12 are output
        ' rows 1-10.
        Dim nud() As NumericUpDown = {nudColLnr, nudColNam, nudColIdI, nudOut1, nudOut2, nudOut3, nudOut4, nudOut5, nudOut6, nudOut7, nudOut8, nudOut9, nudOut10}
        Dim iSum As Integer = 0
        For i As Integer = 0 To 12
            iColWi(i) = CInt(nud(i).Value)
            ' Widths after the last row in use are set to 0. With iOutIdxMax = 3, entries 3-6 keep
            ' their value and 7-12 become 0; with -1, all of 3-12 become 0.
            If i > 2 AndAlso i - 3 > iOutIdxMax Then iColWi(i) = 0
            iSum += iColWi(i)
        Next
        ' The shown sum already leaves out the zeroed columns.
        lblOutColSum1N.Text = iSum.ToString
        For n As Integer = 0 To 9
            ' The column head is the text B of the row, else the name of its standard field.
            sOutNam(3 + n) = IIf(TxtSelT(n, 4).Text.Trim.Length > 0, TxtSelT(n, 4).Text.Trim, IIf(CmbStd(n).SelectedIndex > 0, CmbStd(n).Text, ""))
        Next

        ' Example: C:\gen\fam.ged with liste.glsd gives C:\gen\list\fam_liste.html.
        sOutPath = Path.GetDirectoryName(sGedFiNaO) & "\list\"
        sOutFiNa = Path.GetFileNameWithoutExtension(sGedFiNaO) & "_" & Path.GetFileNameWithoutExtension(cmbGlsdDatei.Text) & ".html"
        ' sGedFiNaL is the full list path. The log line, the status line, the browser button and
        ' the edit button all use it.
        sGedFiNaL = sOutPath & sOutFiNa
    End Sub

    ''' <summary>
    ''' Fills boDaI(1, ) and iFndI. Place, extra and person selection are joined by the two link
    ''' options; without any selection all persons count. Relatives are added afterwards.
    ''' </summary>
    Private Sub SelectPersons()
        ' ReDim gives a fresh all-False table on each run. Row 0 is place, 1 is extra, 2 is person
        ' and 3 is special, as the combination below reads them. Math.Max keeps at least one
        ' column when iRecId is 0.
        ReDim boSelOZPS(3, Math.Max(0, iRecId - 1))
        ' The special selection does not count here: with only boSelSpez set, boAll is True and
        ' SelectAll runs without the special filter.
        boAll = Not (boSelPlac OrElse boSelIndi OrElse boSelZus)
        If boAll Then
            SelectAll()
        Else
            If boSelPlac Then SelectOrt()
            If boSelZus Then FillZaArr() : SelectPerson_Za()
            If boSelIndi Then FillPaArr() : SelectPerson_Pa()
            If boSelSpez Then SelectPerson_Sa()
            ' Example: a person matches the place but not the extra selection. With rdbOrtZus1
            ' checked the result is False, otherwise True; rdbOzPers1 then joins the person
            ' selection by And or Or in the same way.
            For i As Integer = 0 To iRecId - 1
                Dim bo As Boolean
                If boSelPlac AndAlso boSelZus Then
                    bo = IIf(rdbOrtZus1.Checked, boSelOZPS(0, i) AndAlso boSelOZPS(1, i), boSelOZPS(0, i) OrElse boSelOZPS(1, i))
                Else
                    ' With only one of place and extra chosen, this picks that one's result; with
                    ' neither chosen, bo stays False until the person row sets it.
                    bo = (boSelPlac AndAlso boSelOZPS(0, i)) OrElse (boSelZus AndAlso boSelOZPS(1, i))
                End If
                If boSelIndi Then
                    If boSelPlac OrElse boSelZus Then
                        bo = IIf(rdbOzPers1.Checked, bo AndAlso boSelOZPS(2, i), bo OrElse boSelOZPS(2, i))
                    Else
                        bo = boSelOZPS(2, i)
                    End If
                End If
                ' The special selection always narrows the result (And) and never widens it.
                boDaI(1, i) = bo AndAlso (Not boSelSpez OrElse boSelOZPS(3, i))
            Next
        End If
        ' The first build holds only the direct selection; the second build after the relatives
        ' are added gives the final iFndI and iAnzI that StartList reports.
        BuildFndI()
        If boVN Then
            ' Only when both generation counts are 0 does SelectPerson_VfNk run; any non-zero
            ' count uses SelectPerson_VfNk_Gen.
            If nudGeneratVorF.Value = 0 AndAlso nudGeneratNachK.Value = 0 Then SelectPerson_VfNk() Else SelectPerson_VfNk_Gen()
        End If
        ' SelectPerson_Opt runs in every case, also after SelectAll.
        SelectPerson_Opt()
        BuildFndI()
    End Sub

    Private Sub BuildFndI()
        ' iFndI packs the indices of the flagged records to the front. With flags at 1, 4 and 5 it
        ' starts {1, 4, 5} and iAnzI is 3; the entries after iAnzI stay 0. The array is sized to
        ' iRecId so that it can hold every record.
        ReDim iFndI(Math.Max(0, iRecId - 1))
        iAnzI = 0
        For i As Integer = 0 To iRecId - 1
            If boDaI(1, i) Then iFndI(iAnzI) = i : iAnzI += 1
        Next
    End Sub

    ''' <summary>
    ''' Criteria of the person selection dialog for SelectPerson_Pa. A text gets a closing ";" so
    ''' that its last piece is compared too.
    ''' </summary>
    Private Sub FillPaArr()
        ' The criteria come from the controls of PaFrm: five criteria rows, three of which have
        ' from/to date boxes, and four branch rows with three combos each.
        Dim cDf() As ComboBox = {PaFrm.cmbDf0, PaFrm.cmbDf1, PaFrm.cmbDf2, PaFrm.cmbDf3, PaFrm.cmbDf4}
        Dim cDv() As ComboBox = {PaFrm.cmbDv0, PaFrm.cmbDv1, PaFrm.cmbDv2, PaFrm.cmbDv3, PaFrm.cmbDv4}
        Dim tDf() As TextBox = {PaFrm.txtDf0, PaFrm.txtDf1, PaFrm.txtDf2, PaFrm.txtDf3, PaFrm.txtDf4}
        Dim tVd() As TextBox = {PaFrm.txtVd0, PaFrm.txtVd1, PaFrm.txtVd2}
        Dim tBd() As TextBox = {PaFrm.txtBd0, PaFrm.txtBd1, PaFrm.txtBd2}
        Dim cW() As ComboBox = {PaFrm.cmbW10, PaFrm.cmbW11, PaFrm.cmbW12, PaFrm.cmbW13, PaFrm.cmbWv0, PaFrm.cmbWv1, PaFrm.cmbWv2, PaFrm.cmbWv3, PaFrm.cmbW20, PaFrm.cmbW21, PaFrm.cmbW22, PaFrm.cmbW23}
        For r As Integer = 0 To 4
            ' Math.Max turns -1, a combo with nothing selected, into 0.
            bPaA(r, 0) = Math.Max(0, cDf(r).SelectedIndex) : bPaA(r, 1) = Math.Max(0, cDv(r).SelectedIndex)
            ' E.g. "a;b;" becomes "a;b" and then "a;b;" again; an empty box gives ";".
            sPaA(r, 0) = tDf(r).Text.Trim(";"c) & ";"
            If r < 3 Then sPaAd(r, 0) = tVd(r).Text : sPaAd(r, 1) = tBd(r).Text
        Next
        For q As Integer = 0 To 3
            ' cW is laid out by column (entries 0-3 cmbW1x, 4-7 cmbWvx, 8-11 cmbW2x), so 4 * c + q
            ' takes column c of branch q: q = 2 with c = 1 gives entry 6, cmbWv2.
            For c As Integer = 0 To 2 : bPaB(q, c) = Math.Max(0, cW(4 * c + q).SelectedIndex) : Next
        Next
    End Sub

    ''' <summary>
    ''' The same scheme as FillPaArr, for the extra selection on this form: four criteria rows, two
    ''' with from/to dates, and three branch rows.
    ''' </summary>
    Private Sub FillZaArr()
        Dim cDf() As ComboBox = {cmbDf0, cmbDf1, cmbDf2, cmbDf3}
        Dim cDv() As ComboBox = {cmbDv0, cmbDv1, cmbDv2, cmbDv3}
        Dim tDf() As TextBox = {txtDf0, txtDf1, txtDf2, txtDf3}
        Dim cW() As ComboBox = {cmbW10, cmbW11, cmbW12, cmbWv0, cmbWv1, cmbWv2, cmbW20, cmbW21, cmbW22}
        For r As Integer = 0 To 3
            bZaA(r, 0) = Math.Max(0, cDf(r).SelectedIndex) : bZaA(r, 1) = Math.Max(0, cDv(r).SelectedIndex)
            sZaA(r, 0) = tDf(r).Text.Trim(";"c) & ";"
        Next
        sZaAd(0, 0) = txtVd0.Text : sZaAd(0, 1) = txtBd0.Text : sZaAd(1, 0) = txtVd1.Text : sZaAd(1, 1) = txtBd1.Text
        For q As Integer = 0 To 2
            ' Here the columns hold three combos each, so 3 * c + q is used: q = 1 with c = 2
            ' gives entry 7, cmbW21.
            For c As Integer = 0 To 2 : bZaB(q, c) = Math.Max(0, cW(3 * c + q).SelectedIndex) : Next
        Next
    End Sub

    Private Sub CmdBrowser_Click(sender As Object, e As EventArgs) Handles cmdBrowser.Click
        ' Opens the written list with the program the system starts for it; a failure shows the
        ' exception text, and a missing file only gets a status message.
        If File.Exists(sGedFiNaL) Then
            Try
                Process.Start(sGedFiNaL)
            Catch ex As Exception
                MessageBox.Show(InsDat(lMb(6), "Browser", "Process.Start(" & sGedFiNaL & ")") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            WriteTss(InsDat(lMb(19), sGedFiNaL))
        End If
    End Sub
#End Region

#Region "GED und GXPD"
    Private Sub CmdGedLade_Click(sender As Object, e As EventArgs) Handles cmdGedLade.Click
        WriteTss()
        fileLade.Filter = lFd(1)
        fileLade.FileName = ""
        ' The dialog starts in the folder of sDatFile when one is set, else in sBaseDir.
        fileLade.InitialDirectory = If(sDatFile.Length > 0, Path.GetDirectoryName(sDatFile), sBaseDir)
        If fileLade.ShowDialog() = DialogResult.OK Then
            ' The chosen name is handed to Glxd.TransData under the key "GedFile"; the header
            ' check below then runs on sGedFiNaO.
            Glxd.TransData("GedFile", fileLade.FileName)
            If File.Exists(sGedFiNaO) Then
                ' boUtf8RW is set from the header: True when no character set is given, and also
                ' True on the error paths of CheckHeaderData.
                boUtf8RW = CheckHeaderData(sGedFiNaO)
                If boGedErr Then txtGedDatei.BackColor = Color.Pink
            End If
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    Private Sub CmdGxpdLade_Click(sender As Object, e As EventArgs) Handles cmdGxpdLade.Click
        WriteTss()
        fileLade.Filter = lFd(2)
        ' The dialog opens on the current profile's name and folder, so Cancel leaves the profile
        ' unchanged.
        fileLade.FileName = sGxpdFiNa
        fileLade.InitialDirectory = If(sGxpdFiNa.Length > 0, Path.GetDirectoryName(sGxpdFiNa), sBaseDir)
        If fileLade.ShowDialog() = DialogResult.OK Then
            Glxd.TransData("GxpdFile", fileLade.FileName)
            GxpdLade()
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    ''' <summary>
    ''' Reads the profile again only when it was written since it was last read, e.g. by the
    ''' profile editor.
    ''' </summary>
    Private Sub CmdGxpdReload_Click(sender As Object, e As EventArgs) Handles cmdGxpdReload.Click
        ' A reload happens only when the file's write time differs from dGxpdFileTime; the button
        ' is disabled afterwards in both cases.
        If File.Exists(sGxpdFiNa) AndAlso File.GetLastWriteTime(sGxpdFiNa) <> dGxpdFileTime Then
            GxpdLade()
        Else
            WriteTss(InsDat(lMs(33), sGxpdFiNa))
        End If
        cmdGxpdReload.Enabled = False
    End Sub

    Private Sub GxpdLade()
        ' AndAlso stops at the first failing test, so ReadGxpdData is called only for an existing
        ' file; any failure marks the box pink and reports the file name.
        If sGxpdFiNa.Length > 0 AndAlso File.Exists(sGxpdFiNa) AndAlso Gein.ReadGxpdData() Then
            txtGxpdDatei.BackColor = SystemColors.Control
        Else
            txtGxpdDatei.BackColor = Color.Pink
            WriteTss(InsDat(lMs(36), sGxpdFiNa))
        End If
    End Sub

    Public Sub Prepare_Ged_Gdz()
        Dim sHinw As String
        Dim sInfos() As String = {lMb(103) & lMb(104), lMb(103) & lMb(105), lMb(103) & lMb(97), lMb(107)}
        ' ExtractGedGdz receives the data file, the GEDCOM name, boGdz and four message texts. A
        ' non-empty result is an error: its first character is a code and the rest is the message.
        sHinw = Base.ExtractGedGdz(sDatFile, sGedFiNaO, boGdz, sInfos)
        If sHinw.Length > 0 Then
            txtGedDatei.BackColor = Color.Pink
            WriteTss(InsDat(lMb(33), "ged"))
            ' A leading "2" marks field and status line only, without a message box.
            If sHinw(0) <> "2"c Then MessageBox.Show(sHinw.Substring(1), lMb(102), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            txtGedDatei.BackColor = SystemColors.Control
            WriteTss("")
        End If
    End Sub

    ''' <summary>
    ''' Reads the HEAD of the file (character set, version) and returns True when no character set
    ''' is given, i.e. the file is read as UTF-8. boGedErr reports an unusable file.
    ''' </summary>
    Private Function CheckHeaderData(ByVal sFina As String) As Boolean
        ' bError codes handled below: 1, 2, 3, 4 and 8 from the folder or header check, 9 for a
        ' missing file; any other code leaves boGedErr set without a message.
        Dim bError As Byte
        Dim boReturn As Boolean
        Dim sCoTr As String = ""

        If File.Exists(sFina) Then
            ' CheckPgmFolder returning True is taken as an error, which sets code 8 without
            ' reading the header.
            boGedErr = Base.CheckPgmFolder(sFina, sAppDir, "", "")
            If boGedErr Then
                boReturn = True : bError = 8
            Else
                boGedErr = Base.GetHeadData_G7(sFina, iCntGedMax, bCharSet, sCharSet, sCoTr, bError, lMs(11), lMb(13), sGedVers)
                ' bCharSet 0 means the header names no character set, which gives True for UTF-8
                ' reading.
                boReturn = (bCharSet = 0)
                ' GEDCOM 7 names the role of an association ROLE, earlier versions RELA.
                sRelaRole = IIf(sGedVers.StartsWith("7"), " ROLE", " RELA")
            End If
        Else
            boGedErr = True : boReturn = True : bError = 9
        End If

        If boGedErr Then
            Select Case bError
                Case 1
                    WriteTss(lMb(82))
                    MessageBox.Show(InsDat(lMb(20), "ged"), InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 2
                    WriteTss(lMb(82))
                    MessageBox.Show(lMb(39) & InsDat(lMb(81), "1"), InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 3
                    ' Code 3 shows only the status line and repaints the form, without a message
                    ' box.
                    WriteTss(lMb(82))
                    Refresh()
                Case 4
                    WriteTss(lMb(82))
                    MessageBox.Show(lMb(70), InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 8
                    WriteTss(lMb(82))
                    MessageBox.Show(InsDat(lMb(75), sFina), InsDat(lMb(17), "ged"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case 9
                    ' For a missing file only the status line reports it.
                    WriteTss(InsDat(lMb(33), "ged"))
            End Select
        End If
        Return boReturn
    End Function
#End Region

#Region "Definitionen"
    Private Sub CmdEditDef_Click(sender As Object, e As EventArgs) Handles cmdEditDef.Click
        ' An empty definition name stops with a status message; otherwise the definition file is
        ' the combo text with ".txt".
        If cmbGlsdDatei.Text.Length = 0 Then WriteTss(InsDat(lMb(35), "glsd")) : Exit Sub
        sListFile = cmbGlsdDatei.Text & ".txt"
        ListGlsd()
        EditFile(sListFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdDelDef_Click(sender As Object, e As EventArgs) Handles cmdDelDef.Click
        ' sListFile is set before the test, so the not-found message names a file even for an
        ' empty combo (then just ".txt").
        sListFile = cmbGlsdDatei.Text & ".txt"
        If cmbGlsdDatei.Text.Length > 0 AndAlso File.Exists(sListFile) Then
            Try
                File.Delete(sListFile)
                WriteTss(InsDat(lMb(85), sListFile))
            Catch ex As Exception
                MessageBox.Show(InsDat(lMb(6), "cmdDelDef", "File.Delete(" & sListFile & ")") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            WriteTss(InsDat(lMb(19), sListFile))
        End If
    End Sub

    Private Sub CmdExpl_Click(sender As Object, e As EventArgs) Handles cmdExplSel.Click, cmdExplAdd.Click
        ' Each button uses a pair of texts: cmdExplAdd takes title lMs(159) with text lMs(160),
        ' cmdExplSel takes title lMs(161) with text lMs(162).
        Dim i As Integer = IIf(sender Is cmdExplAdd, 159, 161)
        MessageBox.Show(lMs(i + 1), lMs(i), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region "Ausgabespalten"
    Private Function CmbStd(ByVal n As Integer) As ComboBox
        ' Maps the 0-based row 0-9 to its combo; any other n throws an IndexOutOfRangeException.
        Return {cmbStd1, cmbStd2, cmbStd3, cmbStd4, cmbStd5, cmbStd6, cmbStd7, cmbStd8, cmbStd9, cmbStd10}(n)
    End Function
    Private Function CmbSel(ByVal n As Integer) As ComboBox
        Return {cmbSel1, cmbSel2, cmbSel3, cmbSel4, cmbSel5, cmbSel6, cmbSel7, cmbSel8, cmbSel9, cmbSel10}(n)
    End Function
    ''' <summary>
    ''' Text boxes of output row n: k 1-3 the tags of level 1-3, 0 the TYPE text, 4 the column head.
    ''' </summary>
    Private Function TxtSelT(ByVal n As Integer, ByVal k As Integer) As TextBox
        ' A 10 × 5 array literal indexed by (row, box); it is built anew on each call.
        Return {{txtSelT1T, txtSelT11, txtSelT12, txtSelT13, txtSelT1B}, {txtSelT2T, txtSelT21, txtSelT22, txtSelT23, txtSelT2B},
                {txtSelT3T, txtSelT31, txtSelT32, txtSelT33, txtSelT3B}, {txtSelT4T, txtSelT41, txtSelT42, txtSelT43, txtSelT4B},
                {txtSelT5T, txtSelT51, txtSelT52, txtSelT53, txtSelT5B}, {txtSelT6T, txtSelT61, txtSelT62, txtSelT63, txtSelT6B},
                {txtSelT7T, txtSelT71, txtSelT72, txtSelT73, txtSelT7B}, {txtSelT8T, txtSelT81, txtSelT82, txtSelT83, txtSelT8B},
                {txtSelT9T, txtSelT91, txtSelT92, txtSelT93, txtSelT9B}, {txtSelT10T, txtSelT101, txtSelT102, txtSelT103, txtSelT10B}}(n, k)
    End Function

    ''' <summary>
    ''' Returns the 0-based row of any of the row's seven controls (two combos and five text boxes),
    ''' or -1 for a control of no row.
    ''' </summary>
    Private Function SelRow(ByVal sender As Object) As Integer
        For n As Integer = 0 To 9
            If sender Is CmbStd(n) OrElse sender Is CmbSel(n) Then Return n
            For k As Integer = 0 To 4
                If sender Is TxtSelT(n, k) Then Return n
            Next
        Next
        Return -1
    End Function

    ''' <summary>
    ''' A standard field excludes the free definition of its row; the free definition needs a
    ''' record kind; a TYPE text only counts for EVEN and FACT.
    ''' </summary>
    Private Sub SelRow_Changed(sender As Object, e As EventArgs) Handles cmbStd1.SelectedIndexChanged, cmbStd2.SelectedIndexChanged, cmbStd3.SelectedIndexChanged,
            cmbStd4.SelectedIndexChanged, cmbStd5.SelectedIndexChanged, cmbStd6.SelectedIndexChanged, cmbStd7.SelectedIndexChanged, cmbStd8.SelectedIndexChanged,
            cmbStd9.SelectedIndexChanged, cmbStd10.SelectedIndexChanged, cmbStd1.TextChanged, cmbStd2.TextChanged, cmbStd3.TextChanged, cmbStd4.TextChanged,
            cmbStd5.TextChanged, cmbStd6.TextChanged, cmbStd7.TextChanged, cmbStd8.TextChanged, cmbStd9.TextChanged, cmbStd10.TextChanged,
            cmbSel1.SelectedIndexChanged, cmbSel2.SelectedIndexChanged, cmbSel3.SelectedIndexChanged, cmbSel4.SelectedIndexChanged, cmbSel5.SelectedIndexChanged,
            cmbSel6.SelectedIndexChanged, cmbSel7.SelectedIndexChanged, cmbSel8.SelectedIndexChanged, cmbSel9.SelectedIndexChanged, cmbSel10.SelectedIndexChanged,
            txtSelT11.TextChanged, txtSelT21.TextChanged, txtSelT31.TextChanged, txtSelT41.TextChanged, txtSelT51.TextChanged,
            txtSelT61.TextChanged, txtSelT71.TextChanged, txtSelT81.TextChanged, txtSelT91.TextChanged, txtSelT101.TextChanged,
            txtSelT12.TextChanged, txtSelT22.TextChanged, txtSelT32.TextChanged, txtSelT42.TextChanged, txtSelT52.TextChanged,
            txtSelT62.TextChanged, txtSelT72.TextChanged, txtSelT82.TextChanged, txtSelT92.TextChanged, txtSelT102.TextChanged,
            txtSelT13.TextChanged, txtSelT23.TextChanged, txtSelT33.TextChanged, txtSelT43.TextChanged, txtSelT53.TextChanged,
            txtSelT63.TextChanged, txtSelT73.TextChanged, txtSelT83.TextChanged, txtSelT93.TextChanged, txtSelT103.TextChanged,
            txtSelT1T.TextChanged, txtSelT2T.TextChanged, txtSelT3T.TextChanged, txtSelT4T.TextChanged, txtSelT5T.TextChanged,
            txtSelT6T.TextChanged, txtSelT7T.TextChanged, txtSelT8T.TextChanged, txtSelT9T.TextChanged, txtSelT10T.TextChanged,
            txtSelT1B.TextChanged, txtSelT2B.TextChanged, txtSelT3B.TextChanged, txtSelT4B.TextChanged, txtSelT5B.TextChanged,
            txtSelT6B.TextChanged, txtSelT7B.TextChanged, txtSelT8B.TextChanged, txtSelT9B.TextChanged, txtSelT10B.TextChanged
        Dim n As Integer = SelRow(sender)
        ' Handlers shared with controls outside the rows end here.
        If n < 0 Then Exit Sub
        Dim pnl() As Panel = {pnlSel1, pnlSel2, pnlSel3, pnlSel4, pnlSel5, pnlSel6, pnlSel7, pnlSel8, pnlSel9, pnlSel10}
        ' SelectedIndex -1 and 0 both mean no standard field, so the free definition stays
        ' available.
        CmbSel(n).Enabled = CmbStd(n).SelectedIndex <= 0
        ' The definition panel opens only when the free combo is enabled and a record kind is
        ' chosen.
        pnl(n).Enabled = CmbSel(n).Enabled AndAlso CmbSel(n).SelectedIndex > 0
        ' The test is exact and case-sensitive: "EVEN" enables the TYPE box, "even" does not.
        TxtSelT(n, 0).Enabled = TxtSelT(n, 1).Text = "EVEN" OrElse TxtSelT(n, 1).Text = "FACT"
    End Sub

    Private Sub CmbStd_Enter(sender As Object, e As EventArgs) Handles cmbStd1.Enter, cmbStd2.Enter, cmbStd3.Enter, cmbStd4.Enter, cmbStd5.Enter,
            cmbStd6.Enter, cmbStd7.Enter, cmbStd8.Enter, cmbStd9.Enter, cmbStd10.Enter
        ' bStdFocus stores the 1-based row, 1-10, because only the ten cmbStd controls raise this
        ' event.
        bStdFocus = CByte(SelRow(sender) + 1)
    End Sub

    Private Sub CmdSel_Click(sender As Object, e As EventArgs) Handles cmdSel1.Click, cmdSel2.Click, cmdSel3.Click, cmdSel4.Click, cmdSel5.Click,
            cmdSel6.Click, cmdSel7.Click, cmdSel8.Click, cmdSel9.Click, cmdSel10.Click
        ' IndexOf gives the 0-based button position; + 1 makes it the row number 1-10 that
        ' SetFrmSelDef expects.
        SetFrmSelDef(CByte(1 + Array.IndexOf(New Button() {cmdSel1, cmdSel2, cmdSel3, cmdSel4, cmdSel5, cmdSel6, cmdSel7, cmdSel8, cmdSel9, cmdSel10}, sender)))
    End Sub

    Private Sub CmdLoeSelAll_Click(sender As Object, e As EventArgs) Handles cmdLoeSelAll.Click
        SetFrmSelDef(0)
    End Sub

    ''' <summary>
    ''' Resets output row i (1-10), or all rows for 0, to no field and a width of 100.
    ''' </summary>
    Public Sub SetFrmSelDef(ByVal i As Byte)
        For n As Integer = 1 To 10
            ' The row value has eight semicolon-separated fields; the last field, 100, is the
            ' width named in the summary.
            If i = 0 OrElse i = n Then Glxd.TransData("txtOutT" & n, "00;0;;;;;;100")
        Next
    End Sub

    ''' <summary>
    ''' Swaps the output row that last had the focus (bStdFocus, 1-10) with its neighbour.
    ''' </summary>
    Private Sub CmdSortCol_Click(sender As Object, e As EventArgs) Handles cmdSortColUp.Click, cmdSortColDwn.Click
        ' Up gives n2 = bStdFocus - 1. Row 1 up gives 0 and row 10 down gives 11, and both end
        ' here, as does bStdFocus 0 before any row had the focus.
        Dim n2 As Integer = bStdFocus + IIf(sender Is cmdSortColUp, -1, 1)
        If bStdFocus < 1 OrElse n2 < 1 OrElse n2 > 10 Then Exit Sub
        Dim s1 As String = "", s2 As String = "", sT As String = ""
        ' MskNewS is refreshed from the current form; rows 1-10 are its entries 15-24, so row 3 is
        ' MskNewS(17). Each entry is split at "=", and its second part is written to the other
        ' row.
        Glxd.TransMaskGlsdData(MskNewS)
        Base.SplitNameText(sT, s1, MskNewS(14 + bStdFocus), "="c)
        Base.SplitNameText(sT, s2, MskNewS(14 + n2), "="c)
        Glxd.TransData("txtOutT" & bStdFocus, s2)
        Glxd.TransData("txtOutT" & n2, s1)
        ' The focus mark moves with the row, so repeated clicks keep moving the same row.
        bStdFocus = CByte(n2)
        CmbStd(n2 - 1).Focus()
    End Sub

    Private Sub CmbSortSoFe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSortSoFe.SelectedIndexChanged
        ' Sort field i stands for output row i - 1; 0 means no sort field.
        Dim i As Integer = cmbSortSoFe.SelectedIndex
        ' The sort field must be an output column in use.
        If i > 0 AndAlso CmbStd(i - 1).SelectedIndex <= 0 AndAlso CmbSel(i - 1).SelectedIndex <= 0 Then
            WriteTss(lMs(32))
            cmbSortSoFe.SelectedIndex = 0
        End If
    End Sub

    Private Sub CmbSrt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSrt.SelectedIndexChanged
        ' The index is kept as is, -1 when nothing is selected.
        bProbSrtIdx = CShort(cmbSrt.SelectedIndex)
    End Sub

    Private Sub CmbSrtX_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSrt1.SelectedIndexChanged, cmbSrt2.SelectedIndexChanged, cmbSrt3.SelectedIndexChanged, cmbSrt4.SelectedIndexChanged
        ' The special sort field is needed only when a sort key uses it.
        pnlSortSoFe.Enabled = cmbSrt1.SelectedIndex = 4 OrElse cmbSrt2.SelectedIndex = 4 OrElse cmbSrt3.SelectedIndex = 4 OrElse cmbSrt4.SelectedIndex = 4
    End Sub

    Private Sub ChkOutOpt_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoSort.CheckedChanged, chkCsvList.CheckedChanged, chkPrepPlac.CheckedChanged
        ' Each panel simply follows its checkbox; no other state is touched.
        pnlSrtIdx.Enabled = Not chkNoSort.Checked
        pnlCsvList.Enabled = chkCsvList.Checked
        cmbPrepPlac.Enabled = chkPrepPlac.Checked
    End Sub
#End Region

#Region "Auswahl Personen Orte Spezial"
    Private Sub CmdPersAusw_Click(sender As Object, e As EventArgs) Handles cmdPersAusw.Click
        ' The dialog is modal; after it closes the marker is recoloured from boPaNoErr and
        ' iIdxFmax.
        PaFrm.ShowDialog(Me)
        SetPersAuswColor(1)
    End Sub

    ''' <summary>
    ''' Green: a valid person selection; red: an incomplete one; grp 2 (after loading) also shows
    ''' the result in the status line.
    ''' </summary>
    Public Sub SetPersAuswColor(ByVal grp As Byte)
        ' Order of tests: an error gives red; else a valid row (iIdxFmax >= 0) gives green; else
        ' the default colour, which means no person selection.
        cmdPersAusw.ForeColor = IIf(Not boPaNoErr, Color.Red, IIf(iIdxFmax >= 0, Color.Green, SystemColors.ControlText))
        If grp = 2 AndAlso Not boPaNoErr Then WriteTss(lMs(8))
        ' The dependent panels are recalculated from the new colour.
        SetOptSel()
    End Sub

    Public Sub SetOrtAuswColor()
        Dim boOrtTyp As Boolean = False
        For Each c As CheckBox In New CheckBox() {chkOrtGeburt, chkOrtTauf, chkOrtLeben, chkOrtSterbe, chkOrtBestatt, chkOrtBuerger, chkOrtHeirat, chkOrtEvenI, chkOrtResiI, chkOrtEvenF, chkOrtResiF}
            ' boOrtTyp becomes True if any of the eleven place kinds is checked.
            boOrtTyp = boOrtTyp OrElse c.Checked
        Next
        ' A filter text needs at least one kind of place to look in.
        If txtOrtFilt.Text.Trim.Trim(";"c).Length > 0 Then
            lblAuswOrt.ForeColor = IIf(boOrtTyp, Color.Green, Color.Red)
        Else
            ' Without filter text the marker stays neutral whatever the boxes say, so there is no
            ' place selection.
            lblAuswOrt.ForeColor = SystemColors.ControlText
        End If
        SetOptSel()
    End Sub

    Public Sub SetZusatzAuswColor(ByVal grp As Byte)
        ' The same three-colour scheme as for persons, with boZusNoErr and iZusIdxFmax.
        lblAuswZusatz.ForeColor = IIf(Not boZusNoErr, Color.Red, IIf(iZusIdxFmax >= 0, Color.Green, SystemColors.ControlText))
        If grp = 2 AndAlso Not boZusNoErr Then WriteTss(lMs(7))
        SetOptSel()
    End Sub

    Public Sub SetSpecAuswColor()
        ' Red when chkUnehe is on but none of its five options is checked; green with at least
        ' one.
        pnlUnehe.Enabled = chkUnehe.Checked
        If chkUnehe.Checked Then
            lblAuswSpec.ForeColor = IIf(chkUneheE.Checked OrElse chkUneheM.Checked OrElse chkUneheV.Checked OrElse chkUneheBvM.Checked OrElse chkUnehePnM.Checked, Color.Green, Color.Red)
        Else
            ' Unlike the other colour routines this does not call SetOptSel, so the special
            ' selection does not open the ancestor or link options.
            lblAuswSpec.ForeColor = SystemColors.ControlText
        End If
    End Sub

    ''' <summary>
    ''' Ancestors and descendants need a selection to start from; the link options are offered
    ''' only where two selections meet.
    ''' </summary>
    Private Sub SetOptSel()
        ' Only the named Color.Green set by the colour routines counts as an active selection.
        Dim boP As Boolean = cmdPersAusw.ForeColor.ToString = "Color [Green]"
        Dim boO As Boolean = lblAuswOrt.ForeColor.ToString = "Color [Green]"
        Dim boZ As Boolean = lblAuswZusatz.ForeColor.ToString = "Color [Green]"
        ' The ancestor/descendant group needs at least one green selection among person, place and
        ' extra.
        grpAnceDesc.Enabled = boP OrElse boO OrElse boZ
        pnlOrtZus.Enabled = boO AndAlso boZ
        pnlOzPers.Enabled = boP AndAlso (boO OrElse boZ)
        pnlGeneratVorF.Enabled = chkVorF.Checked
        pnlGeneratNachK.Enabled = chkNachK.Checked
        pnlWarn.Enabled = chkVorF.Checked OrElse chkNachK.Checked
        ' The main parent panel opens for chkParent alone, or for ancestors/descendants while
        ' their group is enabled.
        pnlHauptEltern.Enabled = chkParent.Checked OrElse (grpAnceDesc.Enabled AndAlso (chkVorF.Checked OrElse chkNachK.Checked))
        ' The second parent panel depends on the main one and on chkElternU, so closing the main
        ' panel also closes it.
        pnlNebEltern.Enabled = pnlHauptEltern.Enabled AndAlso chkElternU.Checked
    End Sub

    Private Sub ChkOpt_CheckedChanged(sender As Object, e As EventArgs) Handles chkElternU.CheckedChanged, chkNachK.CheckedChanged, chkNebElternU.CheckedChanged, chkParent.CheckedChanged, chkVorF.CheckedChanged
        SetOptSel()
    End Sub

    Private Sub ChkOrt_CheckedChanged(sender As Object, e As EventArgs) Handles chkOrtBestatt.CheckedChanged, chkOrtBuerger.CheckedChanged, chkOrtEvenF.CheckedChanged,
            chkOrtEvenI.CheckedChanged, chkOrtGeburt.CheckedChanged, chkOrtHeirat.CheckedChanged, chkOrtLeben.CheckedChanged, chkOrtResiF.CheckedChanged,
            chkOrtResiI.CheckedChanged, chkOrtSterbe.CheckedChanged, chkOrtTauf.CheckedChanged, txtOrtFilt.TextChanged, txtOrtFilt.Leave
        SetOrtAuswColor()
    End Sub

    Private Sub CmdOrtNameEinAus_Click(sender As Object, e As EventArgs) Handles cmdOrtNameEinAus.Click
        ' All kinds of place on, or all off when all were on.
        Dim chk() As CheckBox = {chkOrtGeburt, chkOrtTauf, chkOrtLeben, chkOrtSterbe, chkOrtBestatt, chkOrtBuerger, chkOrtHeirat, chkOrtEvenI, chkOrtResiI, chkOrtEvenF, chkOrtResiF}
        ' boAn is True if any box is unchecked. With 3 of 11 checked, all 11 become checked; only
        ' when all were checked do they all become unchecked.
        Dim boAn As Boolean = Array.Exists(chk, Function(c) Not c.Checked)
        ' Each change raises ChkOrt_CheckedChanged, so the place marker is recoloured along the
        ' way.
        For Each c As CheckBox In chk : c.Checked = boAn : Next
    End Sub

    Private Sub ChkUnehe_CheckedChanged(sender As Object, e As EventArgs) Handles chkUnehe.CheckedChanged, chkUneheBvM.CheckedChanged, chkUneheE.CheckedChanged,
            chkUneheM.CheckedChanged, chkUnehePnM.CheckedChanged, chkUneheV.CheckedChanged
        SetSpecAuswColor()
    End Sub
#End Region

#Region "Zusatzauswahl"
    Private Sub CmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd1.Click, cmdAdd2.Click, cmdAdd3.Click, cmdAdd4.Click
        ' IndexOf gives 0-3, and + 1 gives definition 1-4.
        SetFrmAddDef(CByte(1 + Array.IndexOf(New Button() {cmdAdd1, cmdAdd2, cmdAdd3, cmdAdd4}, sender)))
    End Sub

    ''' <summary>
    ''' Resets extra definition i (1-4), or all four for 0.
    ''' </summary>
    Private Sub SetFrmAddDef(ByVal i As Byte)
        For n As Integer = 1 To 4
            ' The seven semicolons give eight empty fields for the definition.
            If i = 0 OrElse i = n Then Glxd.TransData("txtAddT" & n, ";;;;;;;")
        Next
        ' The marker is recoloured at once; the formula itself is checked again only by cmdPrüf or
        ' IsReady4List.
        SetZusatzAuswColor(1)
    End Sub

    Private Sub CmbAdd_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAdd1.SelectedIndexChanged, cmbAdd2.SelectedIndexChanged, cmbAdd3.SelectedIndexChanged, cmbAdd4.SelectedIndexChanged
        ' Index 0 means no record kind, and that definition's panel is disabled.
        pnlAdd1.Enabled = cmbAdd1.SelectedIndex > 0
        pnlAdd2.Enabled = cmbAdd2.SelectedIndex > 0
        pnlAdd3.Enabled = cmbAdd3.SelectedIndex > 0
        pnlAdd4.Enabled = cmbAdd4.SelectedIndex > 0
        ' A red cmdPrüf marks the formula as needing a new check; IsReady4List runs that check
        ' itself before a list is made.
        cmdPrüf.ForeColor = Color.Red
    End Sub

    Private Sub TxtAddT1_TextChanged(sender As Object, e As EventArgs) Handles txtAddT12.TextChanged, txtAddT13.TextChanged
        ' Only definitions 1 and 2 can be dates (rows A0 and A1 have a from/to range).
        boZusDate(0) = (txtAddT12.Text = "DATE" OrElse txtAddT13.Text = "DATE")
    End Sub

    Private Sub TxtAddT2_TextChanged(sender As Object, e As EventArgs) Handles txtAddT22.TextChanged, txtAddT23.TextChanged
        ' Definition 2 is tested in the same way, at levels 2 and 3.
        boZusDate(1) = (txtAddT22.Text = "DATE" OrElse txtAddT23.Text = "DATE")
    End Sub

    Private Sub TxtAddT34_TextChanged(sender As Object, e As EventArgs) Handles txtAddT32.TextChanged, txtAddT33.TextChanged, txtAddT42.TextChanged, txtAddT43.TextChanged
        ' For definitions 3 and 4 a DATE tag only brings a status warning; nothing is reset.
        If txtAddT32.Text = "DATE" OrElse txtAddT33.Text = "DATE" OrElse txtAddT42.Text = "DATE" OrElse txtAddT43.Text = "DATE" Then
            WriteTss(lMs(146))
        Else
            WriteTss()
        End If
    End Sub

    Private Sub TxtAddT_TextChanged(sender As Object, e As EventArgs) Handles txtAddT11.TextChanged, txtAddT1T.TextChanged, txtAddT21.TextChanged, txtAddT2T.TextChanged,
            txtAddT31.TextChanged, txtAddT3T.TextChanged, txtAddT41.TextChanged, txtAddT4T.TextChanged
        ' A changed definition must be checked again.
        cmdPrüf.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' A definition counts when a record kind is chosen and its level-1 tag text is longer than two
    ''' characters: "OCCU" counts, "" or "AB" does not.
    ''' </summary>
    Private Function IsSelectedA_Defined(ByVal idx As Integer) As Boolean
        Select Case idx
            Case 1 : Return (cmbAdd1.SelectedIndex > 0 AndAlso txtAddT11.Text.Length > 2)
            Case 2 : Return (cmbAdd2.SelectedIndex > 0 AndAlso txtAddT21.Text.Length > 2)
            Case 3 : Return (cmbAdd3.SelectedIndex > 0 AndAlso txtAddT31.Text.Length > 2)
            Case 4 : Return (cmbAdd4.SelectedIndex > 0 AndAlso txtAddT41.Text.Length > 2)
            Case Else : Return False
        End Select
    End Function

    ''' <summary>
    ''' idx 1-6 stand for formula rows A0-A3 and B0-B1. A0 and A1 need only a definition, because
    ''' they may be date rows without text; A2 and A3 also need a text; B0 and B1 need both branch
    ''' targets.
    ''' </summary>
    Private Function IsSelectedB_Defined(ByVal idx As Integer) As Boolean
        Select Case idx
            Case 1 : Return (cmbDf0.SelectedIndex > 0)
            Case 2 : Return (cmbDf1.SelectedIndex > 0)
            Case 3 : Return (cmbDf2.SelectedIndex > 0 AndAlso txtDf2.Text.Length > 0)
            Case 4 : Return (cmbDf3.SelectedIndex > 0 AndAlso txtDf3.Text.Length > 0)
            Case 5 : Return (cmbW10.SelectedIndex > 0 AndAlso cmbW20.SelectedIndex > 0)
            Case 6 : Return (cmbW11.SelectedIndex > 0 AndAlso cmbW21.SelectedIndex > 0)
            Case Else : Return False
        End Select
    End Function

    ''' <summary>
    ''' Rows A0 and A1 switch to a from/to range when their definition is a date.
    ''' </summary>
    Private Sub CmbDf01_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDf0.SelectedIndexChanged, cmbDf1.SelectedIndexChanged
        Dim r As Integer = IIf(sender Is cmbDf0, 0, 1)
        Dim cDf As ComboBox = IIf(r = 0, cmbDf0, cmbDf1)
        Dim i As Integer = cDf.SelectedIndex
        If i > 0 Then
            Dim boDat As Boolean = False
            WriteTss("")
            ' The chosen definition i must be defined; whether the row becomes a date range comes
            ' from boZusDate(i - 1).
            If IsSelectedA_Defined(i) Then
                boDat = boZusDate(i - 1)
            Else
                WriteTss(lMs(171))
                ' Setting the index to 0 raises this handler again, where i = 0 skips the block;
                ' back here, boDat is still False, so the row shows the text layout.
                cDf.SelectedIndex = 0
            End If
            ' A date row shows the from/to boxes and their labels, and hides the compare combo and
            ' the text box.
            For Each c As Control In If(r = 0, New Control() {txtVd0, txtBd0, lblVd0, lblBd0, lblDate0}, New Control() {txtVd1, txtBd1, lblVd1, lblBd1, lblDate1})
                c.Visible = boDat
            Next
            Dim cDv As ComboBox = If(r = 0, cmbDv0, cmbDv1), tDf As TextBox = If(r = 0, txtDf0, txtDf1)
            cDv.Visible = Not boDat
            tDf.Visible = Not boDat
        End If
        cmdPrüf.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Rows A2 and A3 take no date definition.
    ''' </summary>
    Private Sub CmbDf23_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDf2.SelectedIndexChanged, cmbDf3.SelectedIndexChanged
        ' Rows A2 and A3 use sender directly, since both have the same layout.
        Dim cDf As ComboBox = sender
        Dim i As Integer = cDf.SelectedIndex
        If i > 0 Then
            WriteTss("")
            If IsSelectedA_Defined(i) Then
                ' A date definition is reported and reset to 0 in these rows.
                If boZusDate(i - 1) Then WriteTss(lMs(173)) : cDf.SelectedIndex = 0
            Else
                WriteTss(lMs(171))
                cDf.SelectedIndex = 0
            End If
        End If
        cmdPrüf.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' A branch target must be a defined row and differ from the other target of its row.
    ''' </summary>
    Private Sub CmbW_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbW10.SelectedIndexChanged, cmbW11.SelectedIndexChanged, cmbW12.SelectedIndexChanged,
            cmbW20.SelectedIndexChanged, cmbW21.SelectedIndexChanged, cmbW22.SelectedIndexChanged
        ' The first three combos are the first targets and the last three the second targets; (k +
        ' 3) Mod 6 pairs cmbW10 with cmbW20, cmbW21 with cmbW11, and so on.
        Dim cW() As ComboBox = {cmbW10, cmbW11, cmbW12, cmbW20, cmbW21, cmbW22}
        Dim k As Integer = Array.IndexOf(cW, sender)
        Dim i As Integer = cW(k).SelectedIndex
        If i > 0 Then
            WriteTss()
            ' The target must be a defined row in the sense of IsSelectedB_Defined; a target equal
            ' to the row's other target is also reset.
            If Not IsSelectedB_Defined(i) Then
                WriteTss(lMs(147))
                cW(k).SelectedIndex = 0
            ElseIf i = cW((k + 3) Mod 6).SelectedIndex Then
                WriteTss(lMs(148))
                cW(k).SelectedIndex = 0
            End If
        End If
        cmdPrüf.ForeColor = Color.Red
    End Sub

    Private Sub CmdLoe_Click(sender As Object, e As EventArgs) Handles cmdLoe0.Click, cmdLoe1.Click, cmdLoe2.Click, cmdLoe3.Click, cmdLoeB0.Click, cmdLoeB1.Click, cmdLoeB2.Click
        LoeschFormel(CByte(Array.IndexOf(New Button() {cmdLoe0, cmdLoe1, cmdLoe2, cmdLoe3, cmdLoeB0, cmdLoeB1, cmdLoeB2}, sender)))
    End Sub

    ''' <summary>
    ''' Clears formula row b (0-3 the A rows, 4-6 the B rows) and marks the formula unchecked.
    ''' </summary>
    Private Sub LoeschFormel(ByVal b As Byte)
        Select Case b
            Case 0 : cmbDf0.SelectedIndex = 0 : cmbDv0.SelectedIndex = 0 : txtDf0.Text = "" : txtVd0.Text = "0000.00.00" : txtBd0.Text = "9999.12.31" : lblF0.Visible = False
            Case 1 : cmbDf1.SelectedIndex = 0 : cmbDv1.SelectedIndex = 0 : txtDf1.Text = "" : txtVd1.Text = "0000.00.00" : txtBd1.Text = "9999.12.31" : lblF1.Visible = False
            Case 2 : cmbDf2.SelectedIndex = 0 : cmbDv2.SelectedIndex = 0 : txtDf2.Text = "" : lblF2.Visible = False
            Case 3 : cmbDf3.SelectedIndex = 0 : cmbDv3.SelectedIndex = 0 : txtDf3.Text = "" : lblF3.Visible = False
            Case 4 : cmbW10.SelectedIndex = 0 : cmbWv0.SelectedIndex = 0 : cmbW20.SelectedIndex = 0 : lblF4.Visible = False
            Case 5 : cmbW11.SelectedIndex = 0 : cmbWv1.SelectedIndex = 0 : cmbW21.SelectedIndex = 0 : lblF5.Visible = False
            Case 6 : cmbW12.SelectedIndex = 0 : cmbWv2.SelectedIndex = 0 : cmbW22.SelectedIndex = 0 : lblF6.Visible = False
        End Select
        WriteTss()
        cmdPrüf.ForeColor = Color.Red
        SetZusatzAuswColor(1)
    End Sub

    Private Sub CmdPrüf_Click(sender As Object, e As EventArgs) Handles cmdPrüf.Click
        boZusNoErr = CheckFormelAdd()
        SetZusatzAuswColor(1)
    End Sub

    ''' <summary>
    ''' Checks the seven formula rows in order; True when every chosen row is complete. Sets
    ''' bZusIdxF and iZusIdxFmax, the highest valid row (-1: no extra selection).
    ''' </summary>
    Public Function CheckFormelAdd() As Boolean
        Dim Ok As Boolean = True
        Dim lblF() As Label = {lblF0, lblF1, lblF2, lblF3, lblF4, lblF5, lblF6}
        Dim cDf() As ComboBox = {cmbDf0, cmbDf1, cmbDf2, cmbDf3}
        Dim cDv() As ComboBox = {cmbDv0, cmbDv1, cmbDv2, cmbDv3}
        Dim tDf() As TextBox = {txtDf0, txtDf1, txtDf2, txtDf3}
        Dim cW() As ComboBox = {cmbW10, cmbW11, cmbW12, cmbWv0, cmbWv1, cmbWv2, cmbW20, cmbW21, cmbW22}

        WriteTss()
        ' iZusIdxFmax starts at -1 and only rows that are chosen and free of errors raise it.
        iZusIdxFmax = -1
        For i As Integer = 0 To 6
            Dim boErr As Boolean = False
            Dim ix As Integer
            lblF(i).Visible = False
            If i < 4 Then
                ix = cDf(i).SelectedIndex
                ' bZusIdxF keeps 0 for a row that is not chosen, which the branch tests below
                ' treat as a row not in use.
                bZusIdxF(i) = Math.Max(0, ix)
                If ix > 0 Then
                    If Not IsSelectedA_Defined(ix) Then
                        boErr = True
                    ElseIf i < 2 AndAlso boZusDate(ix - 1) Then
                        ' Only the pattern is tested: the default "0000.00.00" passes,
                        ' "1900-01-01" fails, and "2000.13.45" also passes.
                        boErr = Not If(i = 0, txtVd0, txtVd1).Text Like "####.##.##" OrElse Not If(i = 0, txtBd0, txtBd1).Text Like "####.##.##"
                    Else
                        ' A non-date row needs a compare operator (index 1 or more) and a
                        ' non-empty text.
                        boErr = cDv(i).SelectedIndex < 1 OrElse tDf(i).Text.Length = 0
                    End If
                End If
            Else
                ' Branch targets are 1-based rows; both must be earlier rows in use.
                ix = cW(i - 4).SelectedIndex
                ' For i = 4-6, cW(i - 4) is the first target, cW(i - 1) the operator and cW(i + 2)
                ' the second target.
                Dim ix2 As Integer = cW(i + 2).SelectedIndex
                bZusIdxF(i) = Math.Max(0, ix)
                If ix > 0 Then
                    ' Example for row B1 (i = 5): targets 2 and 3 pass if rows A1 and A2 are in
                    ' use; a target of 6 fails, since 6 > 5 would point at the row itself.
                    boErr = Not IsSelectedB_Defined(ix) OrElse cW(i - 1).SelectedIndex < 1 OrElse ix2 < 1 OrElse ix = ix2 OrElse
                            ix > i OrElse bZusIdxF(ix - 1) <= 0 OrElse ix2 > i OrElse bZusIdxF(ix2 - 1) <= 0
                End If
            End If
            If boErr Then
                lblF(i).Visible = True : Ok = False
            ElseIf ix > 0 Then
                ' An error in another row still lets this row set iZusIdxFmax, but Ok is then
                ' False.
                iZusIdxFmax = i
            End If
        Next

        If Ok Then
            ' The status shows the code of the highest valid row, read from sZusCodeF.
            If iZusIdxFmax >= 0 Then WriteTss(InsDat(lMs(16), sZusCodeF(iZusIdxFmax)))
            cmdPrüf.ForeColor = SystemColors.ControlText
        Else
            WriteTss(lMs(7))
            cmdPrüf.ForeColor = Color.Red
            ' On an error the form switches to the tab with the formula.
            tabContMain.SelectTab(0)
            tabContBasis.SelectTab(2)
        End If
        Return Ok
    End Function

    Private Sub CmdAddNeu_Click(sender As Object, e As EventArgs) Handles cmdAddNeu.Click
        InitAddSel()
        SetZusatzAuswColor(1)
    End Sub

    ''' <summary>
    ''' Empties the four extra definitions and the seven formula rows.
    ''' </summary>
    Public Sub InitAddSel()
        ' SetFrmAddDef(0) empties all four definitions and recolours once; each LoeschFormel below
        ' recolours again.
        SetFrmAddDef(0)
        For i As Integer = 0 To 3 : boZusDate(i) = False : Next
        For i As Byte = 0 To 6 : LoeschFormel(i) : Next
        ' With boZusDate cleared, rows A0 and A1 go back to the compare/text layout.
        cmbDv0.Visible = True : txtDf0.Visible = True : txtVd0.Visible = False : txtBd0.Visible = False : lblVd0.Visible = False : lblBd0.Visible = False : lblDate0.Visible = False
        cmbDv1.Visible = True : txtDf1.Visible = True : txtVd1.Visible = False : txtBd1.Visible = False : lblVd1.Visible = False : lblBd1.Visible = False : lblDate1.Visible = False
        ' With every row empty no row is chosen, so the check returns True with iZusIdxFmax -1 and
        ' the marker becomes neutral.
        boZusNoErr = CheckFormelAdd()
        SetZusatzAuswColor(1)
    End Sub
#End Region

#Region "Hilfsroutinen"
    ''' <summary>
    ''' Like throws on a malformed pattern; such a pattern counts as no match.
    ''' </summary>
    Private Function CheckPaArr(ByVal Dat As String, ByVal Arr As String) As Boolean
        Try
            ' Only the data is lower-cased before the Like compare; the pattern is used as given.
            Return Dat.ToLower Like Arr
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Index of the INDI ("I") or FAM ("F") record with the given xref, -1 when not found.
    ''' </summary>
    Public Function FindIndexOf(typ As Char, value As String) As Integer
        Dim index As Integer = -1
        Select Case typ
            Case "F"c
                ' BinarySearch needs aFaRso sorted and returns a negative value when the xref is
                ' absent. IIf evaluates both branches, so Math.Max keeps iFam(0, ...) from being
                ' read at a negative index; iFam(0, pos) gives the record index of sorted position
                ' pos.
                index = aFaRso.BinarySearch(value)
                index = IIf(index > -1, iFam(0, Math.Max(0, index)), -1)
            Case "I"c
                ' Persons work the same way with aInRso and iIndi.
                index = aInRso.BinarySearch(value)
                index = IIf(index > -1, iIndi(0, Math.Max(0, index)), -1)
        End Select
        Return index
    End Function

    Public Sub PrbMainOut(ByVal i As Integer)
        ' Values above Maximum are clamped; DoEvents lets the form repaint and handle input during
        ' long loops.
        prbMain.Value = Math.Min(i, prbMain.Maximum)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' An empty text clears both labels. A leading ! gives red and ? highlight in the main label,
    ''' | red and $ highlight in the second label.
    ''' </summary>
    Public Sub WriteTss(Optional ByVal sTxt As String = "")
        ' Each call resets both labels first, so only the newest message is visible.
        tssLabel.Visible = True : tssLabelB.Visible = False
        tssLabel.Text = "" : tssLabel.ForeColor = SystemColors.ControlText : tssLabelB.Text = "" : tssLabelB.ForeColor = SystemColors.ControlText
        If sTxt.Length > 0 Then
            ' The prefix character is removed and a space is put in front: "!No file" shows " No
            ' file" in red.
            If sTxt.StartsWith("!") Then tssLabel.ForeColor = Color.Red : tssLabel.Text = " " & sTxt.Remove(0, 1) : Return
            If sTxt.StartsWith("?") Then tssLabel.ForeColor = SystemColors.Highlight : tssLabel.Text = " " & sTxt.Remove(0, 1) : Return
            If sTxt.StartsWith("|") Then
                tssLabel.Visible = False : tssLabelB.Visible = True
                tssLabelB.ForeColor = Color.Red : tssLabelB.Text = " " & sTxt.Remove(0, 1) : Return
            End If
            If sTxt.StartsWith("$") Then
                tssLabel.Visible = False : tssLabelB.Visible = True
                tssLabelB.ForeColor = SystemColors.Highlight : tssLabelB.Text = " " & sTxt.Remove(0, 1) : Return
            End If
            ' Text without a prefix appears in the main label in the default colour.
            tssLabel.Text = " " & sTxt
        End If
    End Sub
#End Region

End Class
