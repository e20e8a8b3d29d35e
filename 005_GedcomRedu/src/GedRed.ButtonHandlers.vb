Partial Public Class GedRed

#Region "Schaltflächen"
    Private Sub CmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        StartRedu()
    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        ' The order matters: the selection check and the ini file are written before Close, so the
        ' settings are saved while the form and its controls still exist.
        Grxd.Check4SaveGrsd()
        WriteIniFile()
        Close()
    End Sub

    Private Sub CmdGedLade_Click(sender As Object, e As EventArgs) Handles cmdGedLade.Click
        WriteTss("")
        fileLade.FileName = ""
        ' The dialog opens in the folder of the last data file, or in sBaseDir if sDatFile is
        ' empty, because Path.GetDirectoryName cannot give a useful folder from an empty string.
        fileLade.InitialDirectory = If(sDatFile.Length > 0, Path.GetDirectoryName(sDatFile), sBaseDir)
        fileLade.Filter = lFd(1)
        If fileLade.ShowDialog() = DialogResult.OK Then
            ' The code below reads sGedFiNaO, not fileLade.FileName, so it relies on this transfer
            ' having stored the chosen name there.
            Grxd.TransData("GedFile", fileLade.FileName)
            ' If the file does not exist, nothing further happens and the previous tag selection
            ' stays.
            If File.Exists(sGedFiNaO) Then
                ' CheckHeaderData returns the flag stored in boUtf8RW, and boGedErr is read
                ' afterwards. An error colours the path box pink; otherwise the tag type selection
                ' is rebuilt for the new file.
                boUtf8RW = CheckHeaderData(sGedFiNaO)
                If boGedErr Then txtGedDatei.BackColor = Color.Pink Else InitTagTypeSel()
            End If
        Else
            ' On cancel the path box is recoloured for the file that is still selected.
            SetGedFileColor(sGedFiNaO, "G"c)
        End If
    End Sub

    Private Sub CmdGrsdLade_Click(sender As Object, e As EventArgs) Handles cmdGrsdLade.Click
        WriteTss("")
        fileLade.FileName = cmbGrsdDatei.Text
        ' The dialog starts beside the file named in the combo box text, or in sBaseDir if that
        ' text is empty.
        fileLade.InitialDirectory = If(cmbGrsdDatei.Text.Length > 0, Path.GetDirectoryName(cmbGrsdDatei.Text), sBaseDir)
        fileLade.Filter = lFd(0)
        If fileLade.ShowDialog() = DialogResult.OK Then
            ' boLoad is False while the file is added to the combo box, so
            ' CmbGrsdDatei_SelectedIndexChanged skips its own GrsdLade("C"c). The file is then
            ' loaded exactly once, with "B"c, after boLoad is set back to True.
            boLoad = False
            Add1CmbGrsdDatei(fileLade.FileName)
            boLoad = True
            GrsdLade("B"c)
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    Private Sub CmdGrsdSpeicher_Click(sender As Object, e As EventArgs) Handles cmdGrsdSpeicher.Click
        GrsdSpeicher()
    End Sub

    Private Sub CmbGrsdDatei_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGrsdDatei.SelectedIndexChanged
        ' Index 0 is not passed to Add1CmbGrsdDatei; any other chosen entry is.
        If cmbGrsdDatei.SelectedIndex > 0 Then Add1CmbGrsdDatei(CStr(cmbGrsdDatei.SelectedItem))
        ' A load runs only when boLoad is True, which keeps CmdGrsdLade_Click's programmatic
        ' change from loading a second time.
        If boLoad Then GrsdLade("C"c)
    End Sub

    Private Sub CmbGrsdDatei_TextChanged(sender As Object, e As EventArgs) Handles cmbGrsdDatei.TextChanged
        ' This runs on every text change, so the list name always follows the combo text. For
        ' example, "D:\gen\sel" gives "D:\gen\sel.txt".
        sListFile = cmbGrsdDatei.Text & ".txt"
    End Sub

    Private Sub CmdGxpdLade_Click(sender As Object, e As EventArgs) Handles cmdGxpdLade.Click
        WriteTss("")
        fileLade.FileName = sGxpdFiNa
        fileLade.InitialDirectory = If(sGxpdFiNa.Length > 0, Path.GetDirectoryName(sGxpdFiNa), sBaseDir)
        fileLade.Filter = lFd(3)
        If fileLade.ShowDialog() = DialogResult.OK Then
            ' sGxpdFiNa changes only on OK, so cancelling keeps the previous profile.
            sGxpdFiNa = fileLade.FileName
            GxpdLade()
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    Private Sub CmdGxpdReload_Click(sender As Object, e As EventArgs) Handles cmdGxpdReload.Click
        GxpdLade()
        ' The button stays disabled until CmdGxpdEdit_Click starts the editor again.
        cmdGxpdReload.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the profile in BRITETIX-GedcomProfil.exe (beside this program); afterwards the
    ''' reload button reads it again.
    ''' </summary>
    Private Sub CmdGxpdEdit_Click(sender As Object, e As EventArgs) Handles cmdGxpdEdit.Click
        Dim sPgm As String = sAppDir & "\BRITETIX-GedcomProfil.exe"
        If sGxpdFiNa.Length > 0 AndAlso File.Exists(sPgm) Then
            ' The write time is taken before the editor starts, so it reflects the file as it was
            ' before editing.
            dGxpdFileTime = File.GetLastWriteTime(sGxpdFiNa)
            Dim p As New Process
            p.StartInfo.FileName = sPgm
            ' The first argument is the profile path and the second is the program folder, each in
            ' double quotes and separated by a comma; VB strings do not escape backslashes, so
            ' "\\" adds two backslash characters.
            p.StartInfo.Arguments = Chr(34) & sGxpdFiNa & Chr(34) & "," & Chr(34) & sAppDir & "\\" & Chr(34)
            ' Start does not wait for the editor, so the reload button is enabled at once, and the
            ' user must press it after saving.
            p.Start()
            cmdGxpdReload.Enabled = True
        ElseIf sGxpdFiNa.Length = 0 Then
            WriteTss(Base.InsDat(lMb(33), "gxpd"))
        Else
            WriteTss(Base.InsDat(lMb(19), sPgm))
        End If
    End Sub

    Private Sub CmdPersAusw_Click(sender As Object, e As EventArgs) Handles cmdPersAusw.Click
        ' ShowDialog is modal, so CheckFormel runs only after the selection dialog closes, and its
        ' result sets boPaNoErr before the button is recoloured.
        PaFrm.ShowDialog(Me)
        boPaNoErr = PaFrm.CheckFormel()
        SetPersAuswColor(1)
    End Sub

    Private Sub CmdEditList_Click(sender As Object, e As EventArgs) Handles cmdEditList.Click
        ' The four editor buttons differ only in the file they pass; all use the same edit text
        ' and message strings.
        Base.EditFile(sGedFiNaL, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdEditLog_Click(sender As Object, e As EventArgs) Handles cmdEditLog.Click
        Base.EditFile(GedEin.sLogFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdDprPers_Click(sender As Object, e As EventArgs) Handles cmdDprPers.Click
        Base.EditFile(sDsPersFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdDprRule_Click(sender As Object, e As EventArgs) Handles cmdDprRule.Click
        Base.EditFile(sDsRuleFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    ''' <summary>
    ''' Compares the original (or the part file) with the reduced file in DiffMerge.
    ''' </summary>
    Private Sub CmdDiffMerge_Click(sender As Object, e As EventArgs) Handles cmdDiffMerge.Click
        ' All three files must exist: the temporary part file, the reduced output sGedFiNaM, and
        ' the DiffMerge program.
        If File.Exists(sGedFiNaTmp) AndAlso File.Exists(sGedFiNaM) AndAlso File.Exists(sDiffMergePath) Then
            Dim p As New Process
            p.StartInfo.FileName = sDiffMergePath
            ' The left side is the original when rdbDiffMerge1 is checked, otherwise the part
            ' file; the right side is always the reduced file. Each path is quoted so that spaces
            ' survive.
            p.StartInfo.Arguments = """" & If(rdbDiffMerge1.Checked, sGedFiNaO, sGedFiNaTmp) & """ """ & sGedFiNaM & """"
            p.Start()
        Else
            ' Only the last 13 characters of the part file name are shown; Math.Max keeps shorter
            ' names whole, so a name of length 8 gives Substring(0).
            WriteTss(lMb(80) & " - ""..._red.ged"" | ""..." & sGedFiNaTmp.Substring(Math.Max(0, sGedFiNaTmp.Length - 13)) & """")
        End If
    End Sub

    Private Sub CmdHilfe_Click(sender As Object, e As EventArgs) Handles cmdHilfe.Click
        ' The help file name is built from a message text with "5" inserted; it is looked for
        ' first in sGedIniDir and then in sAppDir.
        Dim sFile As String = Base.InsDat(lMb(2), "5")
        Try
            If File.Exists(sGedIniDir & "\" & sFile) Then
                ' Process.Start on a document path opens it with its associated program; any
                ' failure is reported by the Catch below instead of ending the program.
                Process.Start(sGedIniDir & "\" & sFile)
            ElseIf File.Exists(sAppDir & "\" & sFile) Then
                Process.Start(sAppDir & "\" & sFile)
            Else
                MessageBox.Show(Base.InsDat(lMb(1), sFile, sGedIniDir), lMb(0), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch exc As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Help", "Process.Start(" & sFile & ")") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdHome_Click(sender As Object, e As EventArgs) Handles cmdHome.Click
        Try
            ' The address is sHomeP followed by lMb(4); a missing browser or a bad address ends in
            ' the message box below.
            Process.Start(sHomeP & lMb(4))
        Catch exp As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sHomeP & lMb(4) & ")") & exp.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdInfo_Click(sender As Object, e As EventArgs) Handles cmdInfo.Click
        ' Show, not ShowDialog, so the information window stays open beside the main form.
        Dim f As New frmShowInfo
        f.Text = lMb(46) & lMs(10)
        f.lblInfo1.Text = Base.InsDat(lMb(47), sAppDir, sGedIniDir)
        f.Show()
    End Sub

    ' Place selection back to no place fields and an empty filter.
    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        Grxd.TransData("SelectLoc", "0¤1")
        Grxd.TransData("OthOptLoc", "0")
        SetOrtAuswColor()
    End Sub

    Private Sub CmdOrtNameEinAus_Click(sender As Object, e As EventArgs) Handles cmdOrtNameEinAus.Click
        ' Every box takes the inverse of chkOrtGeburt, not of its own state. With birth checked,
        ' all eleven are cleared, even those already unchecked.
        Dim bo As Boolean = Not chkOrtGeburt.Checked
        For Each c As CheckBox In {chkOrtGeburt, chkOrtTauf, chkOrtLeben, chkOrtHeirat, chkOrtSterbe, chkOrtBestatt, chkOrtBuerger, chkOrtEvenI, chkOrtEvenF, chkOrtResiI, chkOrtResiF}
            c.Checked = bo
        Next
    End Sub

    Private Sub CmdOptOff_Click(sender As Object, e As EventArgs) Handles cmdOptOff.Click
        ' Each cleared box fires its own CheckedChanged handler, so dependent controls are
        ' disabled as a result.
        For Each c As CheckBox In {chkPartner, chkKind, chkParent, chkGeschw, chkAsso, chkVorF, chkNachK, chkElternPartn, chkPartPart, chkPartKind,
                                   chkEltPartKind, chkPartPartKind, chkStammVat, chkStammMut, chkElternU, chkNebElternU, chkNebElternA, chkNebElternP, chkNebElternS, chkObje}
            c.Checked = False
        Next
    End Sub

    Private Sub CmdEli1_Click(sender As Object, e As EventArgs) Handles cmdEli1.Click
        txtEliT11.Text = "" : txtEliT12.Text = ""
        ' The colour is reset after both texts are cleared, so it reflects the empty state.
        SetEliAuswColor()
    End Sub

    Private Sub CmdObjePathF_Click(sender As Object, e As EventArgs) Handles cmdObjePathF.Click, cmdObjePathT.Click
        ' One handler serves both browse buttons; the sender picks the text box that is read and
        ' written.
        Dim t As TextBox = If(sender Is cmdObjePathF, txtObjePathF, txtObjePathT)
        ' The start folder is the box's current text, else the folder of the GEDCOM file, else
        ' sBaseDir.
        fbdMedienVerz.SelectedPath = If(t.Text.Length > 0, t.Text, If(sGedFiNaO.Length > 0, Path.GetDirectoryName(sGedFiNaO), sBaseDir))
        ' A trailing backslash is appended so the stored value always ends as a folder path.
        If fbdMedienVerz.ShowDialog() = DialogResult.OK Then t.Text = fbdMedienVerz.SelectedPath & "\"
    End Sub

    Private Sub CmdLoeObjePath_Click(sender As Object, e As EventArgs) Handles cmdLoeObjePathF.Click, cmdLoeObjePathT.Click
        If sender Is cmdLoeObjePathF Then txtObjePathF.Text = "" Else txtObjePathT.Text = ""
    End Sub
#End Region

#Region "Optionen"
    Private Sub ChkRela_CheckedChanged(sender As Object, e As EventArgs) Handles chkPartner.CheckedChanged, chkKind.CheckedChanged, chkParent.CheckedChanged,
            chkPartKind.CheckedChanged, chkAsso.CheckedChanged
        chkElternPartn.Enabled = chkPartner.Checked : chkPartPart.Enabled = chkPartner.Checked
        chkPartKind.Enabled = chkKind.Checked
        ' The two grandchild options need both the child and the partner-child boxes checked;
        ' chkPartPartKind simply follows that result.
        chkEltPartKind.Enabled = chkKind.Checked AndAlso chkPartKind.Checked
        chkPartPartKind.Enabled = chkEltPartKind.Enabled
        pnlNebEltern.Enabled = chkParent.Checked OrElse chkKind.Checked
        chkAssoDat.Enabled = chkAsso.Checked
        ' The record option needs both the ASSO option and boRecTag(4) to be true.
        chkRecAsso.Enabled = boRecTag(4) AndAlso chkAsso.Checked
    End Sub

    Private Sub ChkVorNach_CheckedChanged(sender As Object, e As EventArgs) Handles chkVorF.CheckedChanged, chkNachK.CheckedChanged
        pnlGeneratVorF.Enabled = chkVorF.Checked
        pnlGeneratNachK.Enabled = chkNachK.Checked
        ' The stem options matter only when ancestors or descendants are selected.
        grpStamm.Enabled = chkVorF.Checked OrElse chkNachK.Checked
    End Sub

    Private Sub ChkStamm_CheckedChanged(sender As Object, e As EventArgs) Handles chkStammVat.CheckedChanged, chkStammMut.CheckedChanged
        ' Only the box being checked clears the other. When the other box is cleared, this handler
        ' runs again with an unchecked sender and changes nothing, so there is no loop.
        If sender Is chkStammVat AndAlso chkStammVat.Checked Then chkStammMut.Checked = False
        If sender Is chkStammMut AndAlso chkStammMut.Checked Then chkStammVat.Checked = False
    End Sub

    Private Sub ChkEltern_CheckedChanged(sender As Object, e As EventArgs) Handles chkElternU.CheckedChanged, chkNebElternU.CheckedChanged
        boElternU = chkElternU.Checked
        boNebEltU = chkNebElternU.Checked
    End Sub

    Private Sub ChkFamDat_CheckedChanged(sender As Object, e As EventArgs) Handles chkFamDatAll.CheckedChanged, chkFamDatMin.CheckedChanged
        ' These two boxes exclude each other in the same way as the stem pair, and the data colour
        ' is updated after every change.
        If sender Is chkFamDatAll AndAlso chkFamDatAll.Checked Then chkFamDatMin.Checked = False
        If sender Is chkFamDatMin AndAlso chkFamDatMin.Checked Then chkFamDatAll.Checked = False
        SetDataAuswColor()
    End Sub

    Private Sub ChkOut_CheckedChanged(sender As Object, e As EventArgs) Handles chkOut.CheckedChanged
        chkOutLen.Enabled = chkOut.Checked
        ' The list can be edited only when list output is on and the list file already exists.
        cmdEditList.Enabled = chkOut.Checked AndAlso File.Exists(sGedFiNaL)
    End Sub

    Private Sub ChkInsGrsd_CheckedChanged(sender As Object, e As EventArgs) Handles chkInsGrsd.CheckedChanged
        ' The output name depends on this option, so it is rebuilt on every change.
        sGedFiNaM = GetFiNaM()
    End Sub

    Private Sub ChkObje_CheckedChanged(sender As Object, e As EventArgs) Handles chkObje.CheckedChanged, chkObjeCopy.CheckedChanged, chkObjeDel.CheckedChanged,
            rdbObjeT0.CheckedChanged, rdbObjeT2.CheckedChanged, rdbObjeT3.CheckedChanged, rdbObjeTag3.CheckedChanged
        lblObje.Enabled = chkObje.Checked
        chkObjeCopy.Enabled = chkObje.Checked
        ' Deleting media is offered only when media are kept and copied.
        chkObjeDel.Enabled = chkObje.Checked AndAlso chkObjeCopy.Checked
        pnlObje.Enabled = chkObje.Checked
        ' The target panel is active for copying or for tag option 3, even without copying.
        pnlObjeT.Enabled = chkObjeCopy.Checked OrElse rdbObjeTag3.Checked
        txtObjePathT.Enabled = rdbObjeT3.Checked : cmdObjePathT.Enabled = rdbObjeT3.Checked
        cmdLoeObjePathT.Enabled = rdbObjeT3.Checked AndAlso txtObjePathT.Text.Length > 0
        ' A status hint is shown when boGdz is set, target option 0 is chosen and copying is on.
        If boGdz AndAlso rdbObjeT0.Checked AndAlso chkObjeCopy.Checked Then WriteTss(lMs(190))
        sGedFiNaM = GetFiNaM()
    End Sub

    Private Sub TxtObjePath_TextChanged(sender As Object, e As EventArgs) Handles txtObjePathF.TextChanged, txtObjePathT.TextChanged
        cmdLoeObjePathF.Enabled = txtObjePathF.Text.Length > 0
        cmdLoeObjePathT.Enabled = txtObjePathT.Enabled AndAlso txtObjePathT.Text.Length > 0
        ' Every edit of either path rechecks the media folders and stores the result in boMedFld.
        boMedFld = CheckFolderExistsMed()
    End Sub

    Private Sub ChkOrt_CheckedChanged(sender As Object, e As EventArgs) Handles chkOrtGeburt.CheckedChanged, chkOrtTauf.CheckedChanged, chkOrtLeben.CheckedChanged,
            chkOrtHeirat.CheckedChanged, chkOrtSterbe.CheckedChanged, chkOrtBestatt.CheckedChanged, chkOrtBuerger.CheckedChanged, chkOrtEvenI.CheckedChanged,
            chkOrtEvenF.CheckedChanged, chkOrtResiI.CheckedChanged, chkOrtResiF.CheckedChanged, txtOrtFilt.TextChanged, txtOrtFilt.Leave, tabLoc.Leave
        ' Leave events are included so the colour is also refreshed when focus leaves the filter
        ' box or the tab.
        SetOrtAuswColor()
    End Sub

    Private Sub TabEli_Leave(sender As Object, e As EventArgs) Handles tabEli.Leave
        SetEliAuswColor()
    End Sub

    Private Sub TxtGedDatei_TextChanged(sender As Object, e As EventArgs) Handles txtGedDatei.TextChanged
        ToolTip2.SetToolTip(txtGedDatei, txtGedDatei.Text)
    End Sub

    ''' <summary>
    ''' Pairs that exclude each other, then the enabling of the data protection controls.
    ''' </summary>
    Private Sub ChkDpr_CheckedChanged(sender As Object, e As EventArgs) Handles chkDprReplLoc.CheckedChanged, chkDprSuprLoc.CheckedChanged,
            chkDprRepVnam.CheckedChanged, chkDpr1Vnam.CheckedChanged, chkDprSupDate.CheckedChanged, chkDprDateYr.CheckedChanged, chkDprBaseDat.CheckedChanged,
            chkDprSupIndi.CheckedChanged, chkDprPers.CheckedChanged, chkDprRule.CheckedChanged, chkDprSfAddNoDate.CheckedChanged, chkDprSfAftAll.CheckedChanged,
            chkDprSfAftDate.CheckedChanged, chkDprSfDeat.CheckedChanged, chkDsIndi.CheckedChanged, chkDsSpCod1.CheckedChanged, chkDsSpCod2.CheckedChanged,
            chkDsSpCod3.CheckedChanged, chkDsSpCod4.CheckedChanged, rdbDs2.CheckedChanged, TabContDs.SelectedIndexChanged
        ' Each inner array is a pair that excludes each other: checking one clears the other, and
        ' clearing one has no effect on its partner.
        Dim pairs()() As CheckBox = {New CheckBox() {chkDprReplLoc, chkDprSuprLoc}, New CheckBox() {chkDprRepVnam, chkDpr1Vnam}, New CheckBox() {chkDprSupDate, chkDprDateYr}}
        For Each pr() As CheckBox In pairs
            If sender Is pr(0) AndAlso pr(0).Checked Then pr(1).Checked = False
            If sender Is pr(1) AndAlso pr(1).Checked Then pr(0).Checked = False
        Next
        ' CheckDsEnabled runs for every listed event, including a tab change, after the pairs have
        ' been settled.
        CheckDsEnabled()
    End Sub
#End Region

End Class
