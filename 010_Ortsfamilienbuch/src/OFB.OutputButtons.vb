' Writing the book (Ausgabe erstellen) and the buttons of the output part of the main window:
' output folder, browser, colour/font file, cover page, preface, footer, print options and the
' data protection list.
Partial Public Class OFB
    Inherits System.Windows.Forms.Form

    Private Sub CmdAusgabeErstell_Click(sender As Object, e As EventArgs) Handles cmdAusgabeErstell.Click
        AusgabeStart()
    End Sub

    ''' <summary>
    ''' Reads the GEDCOM file with the current options and writes the book: style sheets, symbols,
    ''' entries, index lists with the start page, statistics. Returns True when the book was written.
    ''' </summary>
    Public Function AusgabeStart() As Boolean
        aErrTxt.Clear()
        If sGedFile.Length = 0 OrElse Not File.Exists(sGedFile) Then aErrTxt.Add(lMs(308))
        If aErrTxt.Count = 0 Then AusgabeInitOpt() : AusgabeInitVzl()
        CheckFolderExistsAus(2)
        If CheckFolderExistsMed(2) = 2 AndAlso aErrTxt.Count = 0 Then aErrTxt.Add(lMs(13))
        If aErrTxt.Count > 0 Then
            If boQuiet Then
                WriteTss("!" & CStr(aErrTxt(0)))
            Else
                MessageBox.Show(String.Join(vbCrLf, aErrTxt.ToArray), lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return False
        End If
        Dim boOk As Boolean = False
        Try
            If Not Directory.Exists(sAusPath) Then Directory.CreateDirectory(sAusPath)
            If Not ReadGed() Then Return False
            ' Books of types 4-8 start from the proband chosen in the search window; -1 is a cancel.
            If boTyp48 Then PsFrm.ShowDialog(Me)
            If boTyp48 AndAlso iProband < 0 Then WriteTss(lMb(26)) : Return False
            ButtonEnabled(False)
            If CheckTransGrafik() Then WriteTss(lMb(26)) : Return False
            Ofd.TransMaskOfbData(MskResO)
            If boStatF Then oStatFile = New StreamWriter(sAusPath & "_StatusInfo.log", False, New UTF8Encoding(False))
            AusC.BuildCss()
            If boDsRule Then AusRuleDS()
            If Not AusO.AusOfbStart() Then WriteTss("!" & lMs(320)) : Return False
            Dim boSt As Boolean = AusS.CheckAusStat() ' before the start page, which links the statistics of this run
            AusV.AusVerzeichnis()
            If boSt Then AusS.AusStatistik()
            RestartButEnabled(True)
            boOk = True
            WriteTss(Base.InsDat(lMs(321), iAnzP.ToString("#,##0"), sAusPath & sIdxFiNa, "", ""))
        Finally
            If boStatF AndAlso oStatFile IsNot Nothing Then oStatFile.Close() : oStatFile = Nothing
            ButtonEnabled(True)
            prbMain.Visible = False
            cmdBrowser.Enabled = File.Exists(sAusPath & sIdxFiNa)
        End Try
        Return boOk
    End Function

    Private Sub CmdAusgabeVerz_Click(sender As Object, e As EventArgs) Handles cmdAusgabeVerz.Click
        If txtAusgabeVerz.Text.Length > 0 AndAlso Directory.Exists(txtAusgabeVerz.Text) Then fbdAusgabeVerz.SelectedPath = txtAusgabeVerz.Text
        If fbdAusgabeVerz.ShowDialog <> DialogResult.OK Then WriteTss(lMb(26)) : Exit Sub
        Ofd.TransOfdData("OutPath", fbdAusgabeVerz.SelectedPath)
        CheckFolderExistsAus(1)
    End Sub

    ' One sub folder per book type changes the output path.
    Private Sub ChkSubDirAus_CheckedChanged(sender As Object, e As EventArgs) Handles chkSubDirAus.CheckedChanged
        SetTyp() : Build_sAusPath()
    End Sub

    ' Media copies of an earlier run are removed from the output folder.
    Private Sub CmdAusVerzDelMed_Click(sender As Object, e As EventArgs) Handles cmdAusVerzDelMed.Click
        Build_sAusPath()
        If Not Directory.Exists(sMedAusPath) Then WriteTss("!" & sMedAusPath & " " & lMb(53)) : Exit Sub
        Dim n As Integer = Directory.GetFiles(sMedAusPath).Length
        If Not boQuiet AndAlso MessageBox.Show(Base.InsDat(lMs(245), n & lMs(131), sMedAusPath, "", ""), lMs(244), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Directory.Delete(sMedAusPath, True)
        WriteTss(Base.InsDat(lMb(85), sMedAusPath, "", "", ""))
    End Sub

    Private Sub CmdBrowser_Click(sender As Object, e As EventArgs) Handles cmdBrowser.Click
        Build_sAusPath() : BuildPathFiNa()
        If Not File.Exists(sAusPath & sIdxFiNa) Then WriteTss(lMs(280)) : Exit Sub
        StartDoc(sAusPath & sIdxFiNa)
    End Sub

    ' Colour and font file (.ocf of OFB-ColorFont).
    Private Sub CmdColFontLade_Click(sender As Object, e As EventArgs) Handles cmdColFontLade.Click
        fileLade.Filter = lFd(4) : fileLade.FileName = ""
        fileLade.InitialDirectory = If(sOcfFile.Length > 0, Path.GetDirectoryName(sOcfFile), If(sDefDir.Length > 0, sDefDir, sBaseDir))
        If fileLade.ShowDialog <> DialogResult.OK Then WriteTss(lMb(26)) : Exit Sub
        Ofd.TransOfdData("ColFont", fileLade.FileName)
        WriteTss(If(AusC.ReadOcf(sOcfFile), Base.InsDat(lMs(115), sOcfFile, "", "", ""), "!" & Base.InsDat(lMb(3), sOcfFile, "", "", "")))
    End Sub

    Private Sub CmdColFontNeu_Click(sender As Object, e As EventArgs) Handles cmdColFontNeu.Click
        Dim s As String = sAppDir & "\OFB-ColorFont.exe"
        If Not File.Exists(s) Then WriteTss("!" & s & " " & lMb(53)) : Exit Sub
        Try
            Process.Start(s, """" & sOcfFile & """")
        Catch ex As Exception
            WriteTss("!" & ex.Message & ": " & s)
        End Try
    End Sub

    Private Sub CmdEditOcf_Click(sender As Object, e As EventArgs) Handles cmdEditOcf.Click
        If sOcfFile.Length = 0 OrElse Not File.Exists(sOcfFile) Then WriteTss(Base.InsDat(lMb(33), "ocf", "", "", "")) : Exit Sub
        Base.EditFile(sOcfFile, sGedTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdIdxList_Click(sender As Object, e As EventArgs) Handles cmdIdxList.Click
        IdxFrm.ShowDialog(Me)
    End Sub

    Private Sub CmdPreface_Click(sender As Object, e As EventArgs) Handles cmdPreface.Click
        PfFrm.ShowDialog(Me)
        cmdPreface.ForeColor = If(sPrefFile.Length > 0, SystemColors.Highlight, SystemColors.ControlText)
    End Sub

    Private Sub CmdFooter_Click(sender As Object, e As EventArgs) Handles cmdFooter.Click
        FoFrm.ShowDialog(Me)
    End Sub

    Private Sub CmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        PrFrm.ShowDialog(Me)
    End Sub

    ' The print options belong to the print version.
    Private Sub ChkPrint_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrint.CheckedChanged
        cmdPrint.Enabled = chkPrint.Checked
    End Sub

    ' List of the persons that data protection hides (written while reading the GEDCOM file).
    Private Sub CmdDprList_Click(sender As Object, e As EventArgs) Handles cmdDprList.Click
        If sDsFile.Length = 0 OrElse Not File.Exists(sDsFile) Then WriteTss(Base.InsDat(lMb(33), "txt", "", "", "")) : Exit Sub
        Base.EditFile(sDsFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

End Class
