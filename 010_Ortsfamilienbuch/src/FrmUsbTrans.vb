' Copies the program's output folder, and a separate media folder when there is one, into a folder
' the user picks (typically a USB drive), with options to clear that folder first, add a renamed
' copy of the start file and write an autorun.inf. Load derives the shared target-path fields from
' global settings; IsReady4Start then enables Start only when the target folder exists and the
' autostart and rename options are satisfied. CmdStart_Click runs the job in this order: optional
' clearing, the recursive copy through CopyAus2Usb and CopyAll, the rename copy, autorun, then a
' count of the result. sSuf must be set before sUsbDirDat is built from sUsbRoot. All status text
' goes through WriteTss, whose first character selects colour and label.
Imports System.IO
Imports OFB.Base

Public Class FrmUsbTrans
    ''' <summary>
    ''' Destination for the main output data: sUsbRoot followed by sSuf, so it is a subfolder of the
    ''' root only when media is kept separate.
    ''' </summary>
    Dim sUsbDirDat As String
    Dim sUsbRoot As String
    Dim dirOfbApp As String
    Dim dirAusDat As String
    Dim dirAusMed As String
    ''' <summary>
    ''' Empty by default; when media is separate it becomes "\" &amp; bTyp, so data goes to
    ''' root\bTyp and media goes to root\med.
    ''' </summary>
    Dim sSuf As String
    Dim sStartFile1 As String
    Dim sTxt As String = ""
    ''' <summary>
    ''' iCntD, iCntF and iCntM are passed ByRef to GetOutFiles and GetTransFiles and are overwritten
    ''' by DelUsbFolderData, so they hold whichever count ran last.
    ''' </summary>
    Dim iCntD As Integer
    Dim iCntF As Integer
    Dim iCntM As Integer
    ''' <summary>
    ''' Running total of copied files across both CopyAus2Usb calls; CmdStart_Click resets it so the
    ''' status counter restarts at 1 on each run.
    ''' </summary>
    Dim iCop As Integer
    Dim boMedSep As Boolean

    Private Sub FrmUsbTrans_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows an empty status if a folder is already entered, otherwise the prompt message.
        WriteTss(IIf(txtUsbFold.Text.Length > 0, "", lMs(242)))
        cmdStart.Enabled = False
        cmdUsbFold.Enabled = True
        lblPrbMain.Text = ""
        prbMain.Value = 0
        cmdDelUsbFold.Enabled = False

        sUsbDirDat = "" 'Verzeichnis Zieldaten
        sUsbRoot = "" 'Verzeichnis Root von Usb
        sSuf = ""
        dirOfbApp = sAppDir
        dirAusDat = sAusPath
        boMedSep = False
        ' Media counts as separate only when media output is enabled, sAusPath differs from
        ' sAusVerz, and sMedAusPath is exactly sAusVerz & "med\"; in every other case all data is
        ' copied flat into the chosen root.
        If boMedAus And sAusPath <> sAusVerz And sMedAusPath = sAusVerz & "med\" Then
            boMedSep = True
            dirAusMed = sMedAusPath
            sSuf = "\" & bTyp
        End If
        txtRenameTitOfb.Text = sOutTit
        txtStartFile.Text = sIdxFiNa
        ' Must run after sSuf is set, because it rebuilds sUsbDirDat from sUsbRoot & sSuf.
        Call IsReady4Start()
        ' Counts the source files so the status line can report what will be copied before
        ' anything is chosen.
        Call GetOutFiles(iCntF, iCntD, iCntM)
        WriteTss(iCntF & lMs(238) & IIf(iCntM = 0, "", InsDat(lMs(239), iCntM, IIf(boMedSep, lMs(237), ""), "", "")))
        Call GetStartFileName()
    End Sub
    ''' <summary>
    ''' Start is enabled only when three gates pass in order: the folder exists, the start file
    ''' exists if autostart is checked, and the Ofb title is non-empty if renaming uses it.
    ''' </summary>
    Private Sub IsReady4Start()
        Dim boRet As Boolean = False
        Dim boFile As Boolean = False

        If txtUsbFold.Text.Length > 0 AndAlso Directory.Exists(txtUsbFold.Text) Then
            sUsbRoot = txtUsbFold.Text
            sUsbDirDat = sUsbRoot & sSuf
            cmdDelUsbFold.Enabled = True
            boRet = True
        End If
        If boRet Then
            If chkAuto.Checked Then
                ' Path is plain concatenation with no separator added, so it depends on dirAusDat
                ' ending in a separator.
                If txtStartFile.Text.Length > 0 Then boFile = File.Exists(dirAusDat & txtStartFile.Text)
                If boFile Then
                    boRet = True
                Else
                    cmdStart.Enabled = False
                    WriteTss(lMs(246))
                    boRet = False
                End If
            End If
        End If
        If boRet Then
            If chkStartRename.Checked Then
                ' The own-title branch is not checked here; CmdStart_Click rejects an empty own
                ' title instead.
                If rdbRenameTitOfb.Checked Then boRet = txtRenameTitOfb.Text.Length > 0
            End If
        End If
        cmdStart.Enabled = boRet
    End Sub
    ''' <summary>
    ''' Example: rename checked, Ofb title "Mein Buch: Teil 1", start file "index.htm". Spaces
    ''' become "_" giving "Mein_Buch:_Teil_1"; ModFileName turns ":" into "_" and collapses "__",
    ''' giving "Mein_Buch_Teil_1"; the extension is appended and an underscore prefixed, giving
    ''' "_Mein_Buch_Teil_1.htm".
    ''' </summary>
    Private Sub GetStartFileName()
        If chkStartRename.Checked Then
            If rdbRenameTitOfb.Checked Then
                txtStartFileNew.Text = txtRenameTitOfb.Text.Replace(" ", "_")
            Else
                txtStartFileNew.Text = txtRenameTitEig.Text.Replace(" ", "_")
            End If
        Else
            txtStartFileNew.Text = Path.GetFileNameWithoutExtension(txtStartFile.Text)
        End If
        txtStartFileNew.Text = ModFileName(txtStartFileNew.Text)
        txtStartFileNew.Text &= Path.GetExtension(txtStartFile.Text)
        ' The leading underscore keeps the new name from ever equalling an original name that does
        ' not start with "_".
        If Not txtStartFileNew.Text.StartsWith("_") Then txtStartFileNew.Text = "_" & txtStartFileNew.Text
    End Sub
    Private Function ModFileName(ByVal sFiNa As String) As String
        sFiNa = sFiNa.Replace("\", "_").Replace("/", "_").Replace(":", "_").Replace("*", "_").Replace("?", "_").Replace("<", "_").Replace(">", "_").Replace("|", "_").Replace("""", "_")
        ' Single left-to-right passes, so runs of two to four underscores become one. TrimEnd
        ' removes trailing underscores only; leading ones stay.
        ModFileName = sFiNa.Replace("___", "_").Replace("__", "_").TrimEnd("_")
    End Function

    Private Sub CmdUsbFold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUsbFold.Click
        WriteTss("")
        fbdUsb.RootFolder = Environment.SpecialFolder.MyComputer
        fbdUsb.Description = lFd(65)

        If (fbdUsb.ShowDialog = Windows.Forms.DialogResult.OK) Then
            sUsbRoot = fbdUsb.SelectedPath
            txtUsbFold.Text = sUsbRoot
            sUsbDirDat = sUsbRoot & sSuf
            ' Enabled here optimistically; IsReady4Start may disable it again if the autostart or
            ' rename conditions fail.
            cmdStart.Enabled = True
            cmdDelUsbFold.Enabled = True
            Call IsReady4Start()
        Else
            WriteTss(lMb(26))
            cmdStart.Enabled = False
        End If
    End Sub
    Private Sub CmdDelUsbFold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelUsbFold.Click
        Call DelUsbFolderData(True)
    End Sub
    ''' <summary>
    ''' Empties sUsbRoot itself, not only sUsbDirDat: every subfolder is deleted recursively, then
    ''' every top-level file. boBut True (button) asks for confirmation and reports errors and a
    ''' missing folder; False (from Start) deletes without asking and ignores errors.
    ''' </summary>
    Private Sub DelUsbFolderData(ByVal boBut As Boolean)
        WriteTss("")
        sTxt = ""

        If Directory.Exists(sUsbRoot) Then
            Try
                Dim DirInfo As DirectoryInfo = New DirectoryInfo(sUsbRoot)

                Dim aDirInfo() As DirectoryInfo
                aDirInfo = DirInfo.GetDirectories()
                iCntD = 0
                If aDirInfo.Length > 0 Then
                    iCntD = aDirInfo.Length
                    If iCntD > 0 Then sTxt = iCntD & lMs(132)
                End If

                Dim afi As FileInfo() = DirInfo.GetFiles("*.*")
                iCntF = 0
                If afi.Length > 0 Then
                    iCntF = afi.Length
                    ' Builds text such as files + folders, putting the file count first when both
                    ' are present.
                    sTxt = iCntF & lMs(131) & IIf(sTxt = "", "", " + " & sTxt)
                End If

                If iCntD + iCntF > 0 Then
                    If boBut Then
                        Dim oResponse As DialogResult = MessageBox.Show(InsDat(lMs(245), sTxt, sUsbRoot, "", ""), lMs(244), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If oResponse = DialogResult.Yes Then
                            WriteTss(InsDat(lMs(129), sTxt, "", "", ""))
                            Me.Refresh()
                            Dim oDirInfo As DirectoryInfo
                            ' Enumerates the folders again at delete time instead of reusing
                            ' aDirInfo.
                            For Each oDirInfo In DirInfo.GetDirectories()
                                oDirInfo.Delete(True)
                            Next oDirInfo
                            If iCntF > 0 Then DeleteFiles(sUsbRoot, "*.*")
                            WriteTss(lMs(128))
                        End If
                    Else
                        WriteTss(InsDat(lMs(129), sTxt, "", "", ""))
                        Me.Refresh()
                        Dim oDirInfo As DirectoryInfo
                        For Each oDirInfo In DirInfo.GetDirectories()
                            oDirInfo.Delete(True)
                        Next oDirInfo
                        If iCntF > 0 Then DeleteFiles(sUsbRoot, "*.*")
                        WriteTss(lMs(128))
                    End If
                End If
            Catch exc As Exception
                ' With boBut False an exception ends the deletion silently and the copy still
                ' proceeds.
                If boBut Then MessageBox.Show(lMs(135) & exc.Message, lMs(244), MessageBoxButtons.OK, MessageBoxIcon.Question)
            End Try
        Else
            If boBut Then WriteTss(lMb(51) & " """ & sUsbRoot & """ " & lMb(53))
        End If
    End Sub
    Private Sub ChkAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto.CheckedChanged
        Call IsReady4Start()
    End Sub
    Private Sub ChkStartRename_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStartRename.CheckedChanged
        pnlStartRename.Enabled = chkStartRename.Checked
        Call GetStartFileName()
        Call IsReady4Start()
    End Sub
    Private Sub RdbRenameTitOfb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbRenameTitEig.CheckedChanged, rdbRenameTitOfb.CheckedChanged
        txtRenameTitEig.Enabled = rdbRenameTitEig.Checked
        txtRenameTitOfb.Enabled = rdbRenameTitOfb.Checked
        Call GetStartFileName()
        Call IsReady4Start()
    End Sub
    Private Sub TxtRenameTitEig_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRenameTitEig.KeyPress
        Select Case Asc(e.KeyChar)
            ' Blocks the same characters that ModFileName replaces; pasted text bypasses this, but
            ' GetStartFileName still cleans it.
            Case 42, 47, 92, 63, 58, 124, 60, 62, 34 ' 42=* 47=/ 92=\ 63=? 58=: 124=| 60=< 62=> 34="
                e.Handled = True
                Exit Sub
        End Select
    End Sub
    Private Sub TxtRenameTitEig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRenameTitEig.TextChanged
        Call GetStartFileName()
    End Sub

    Private Sub CmdSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnde.Click
        Me.Close()
    End Sub

    Private Sub CmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        Dim ss1 As String
        Dim ss2 As String
        ' Clearing runs before any other check, so the target folder is emptied before the copy
        ' starts.
        If chkDelUsbFold.Checked Then Call DelUsbFolderData(False)

        If chkStartRename.Checked Then
            If rdbRenameTitEig.Checked Then
                If txtRenameTitEig.Text.Length = 0 Then
                    WriteTss(lMs(249))
                    Exit Sub
                End If
            End If
        End If
        iCop = 0
        ' Close, Start and delete stay disabled because DoEvents during copying lets button clicks run.
        cmdEnde.Enabled = False
        cmdStart.Enabled = False
        cmdDelUsbFold.Enabled = False
        Try
        Call CopyAus2Usb(dirAusDat, sUsbDirDat)
        ' Media goes to root\med, next to the root\bTyp data folder.
        If boMedSep Then Call CopyAus2Usb(dirAusMed, sUsbRoot & "\med")
        ' Creates a renamed copy and leaves the original in place. It tries the root first, then
        ' the root\bTyp subfolder used when media is separate; an existing file with the new name
        ' is replaced.
        If chkStartRename.Checked Then
            ss1 = sUsbRoot & "\" & txtStartFile.Text
            ss2 = sUsbRoot & "\" & txtStartFileNew.Text
            If ss1 <> ss2 AndAlso File.Exists(ss1) Then
                If File.Exists(ss2) Then File.Delete(ss2)
                File.Copy(ss1, ss2)
            Else
                ss1 = sUsbRoot & "\" & bTyp & "\" & txtStartFile.Text
                ss2 = sUsbRoot & "\" & bTyp & "\" & txtStartFileNew.Text
                If ss1 <> ss2 AndAlso File.Exists(ss1) Then
                    If File.Exists(ss2) Then File.Delete(ss2)
                    File.Copy(ss1, ss2)
                End If
            End If
        End If
        If chkAuto.Checked Then Call WriteAutostart_Inf()
        WriteTss(lMs(243))

        lblPrbMain.Text = ""
        ' Counts only the top level of the target data folder and, if separate, the med folder,
        ' for the summary box.
        Call GetTransFiles(iCntF, iCntD, iCntM)
        If iCntF > 0 Then sTxt = iCntF & lMs(247) Else sTxt = ""
        If iCntD > 0 Then sTxt &= IIf(sTxt = "", "", " + ") & iCntD & lMs(132)
        If iCntM > 0 Then sTxt &= IIf(sTxt = "", "", " + ") & lMs(248) & iCntM & lMs(131)
        MessageBox.Show(InsDat(lMs(241), sTxt, sUsbRoot, "", ""), lMs(240), MessageBoxButtons.OK, MessageBoxIcon.Information)
        lblPrbMain.Text = ""
        Finally
        cmdEnde.Enabled = True
        cmdStart.Enabled = True
        cmdDelUsbFold.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Any I/O error leaves the counts at zero, because the exception is swallowed after they were
    ''' reset.
    ''' </summary>
    Private Sub GetTransFiles(ByRef iCntF As Integer, ByRef iCntD As Integer, ByRef iCntM As Integer)
        iCntF = 0
        iCntD = 0
        iCntM = 0
        Try
            Dim DirInfo As DirectoryInfo = New DirectoryInfo(sUsbDirDat)
            iCntD = DirInfo.GetDirectories().Length
            iCntF = DirInfo.GetFiles("*.*").Length
            If boMedSep Then
                DirInfo = New DirectoryInfo(sUsbRoot & "\med")
                iCntM = DirInfo.GetFiles("*.*").Length
            End If
        Catch exc As Exception

        End Try
    End Sub
    Private Sub GetOutFiles(ByRef iCntF As Integer, ByRef iCntD As Integer, ByRef iCntM As Integer)
        iCntF = 0
        iCntD = 0
        iCntM = 0
        Try
            Dim DirInfo As DirectoryInfo = New DirectoryInfo(sAusPath)
            iCntD = DirInfo.GetDirectories().Length
            iCntF = DirInfo.GetFiles("*.*").Length
            ' Reads the global paths directly and counts media whenever sMedAusPath ends with
            ' "med\", even when boMedSep is False.
            If sMedAusPath.EndsWith("med\") Then
                DirInfo = New DirectoryInfo(sAusVerz & "med\")
                iCntM = DirInfo.GetFiles("*.*").Length
            End If
        Catch exc As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Overwrites autorun.inf at the target root. shellexecute gets a path relative to the root,
    ''' with a "bTyp/" prefix when the data sits in that subfolder. The icon line is written if
    ''' either icon exists, and the icon is copied only when the root has none.
    ''' </summary>
    Private Sub WriteAutostart_Inf()
        Dim objAutoRunInf As StreamWriter
        Dim ff As String = sUsbRoot & "\autorun.inf"
        Dim bi As String = dirOfbApp & "\img\ofb.ico"
        Dim buOfb As String = sUsbRoot & "\ofb.ico"
        Dim ssStart As String = IIf(boMedSep, bTyp & "/", "")
        ' Encoding.Default writes in the system ANSI code page.
        objAutoRunInf = New StreamWriter(ff, False, System.Text.Encoding.Default)
        Try
        objAutoRunInf.WriteLine("[AutoRun]")
        objAutoRunInf.WriteLine("shellexecute=" & ssStart & txtStartFile.Text)
        If File.Exists(bi) OrElse File.Exists(buOfb) Then
            objAutoRunInf.WriteLine("icon=ofb.ico")
            If Not File.Exists(buOfb) Then File.Copy(bi, buOfb)
        End If
        Finally
        objAutoRunInf.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Resets the progress bar after each whole tree, so the second call starts from zero.
    ''' </summary>
    Private Sub CopyAus2Usb(ByVal sourceDirectory As String, ByVal targetDirectory As String)
        Dim diSource As New DirectoryInfo(sourceDirectory)
        Dim diTarget As New DirectoryInfo(targetDirectory)
        Call CopyAll(diSource, diTarget)
        prbMain.Value = 0
    End Sub
    Private Sub CopyAll(ByVal source As System.IO.DirectoryInfo, ByVal target As System.IO.DirectoryInfo)
        ' Creates the target on demand, so a missing drive folder or med folder is built during
        ' the copy.
        If Not System.IO.Directory.Exists(target.FullName) Then System.IO.Directory.CreateDirectory(target.FullName)
        Dim oFiles As Object = source.GetFiles
        Dim iCnt As Integer = 0
        lblPrbMain.Text = source.FullName
        Application.DoEvents()
        ' oFiles is typed Object, so .length is resolved by late binding at run time.
        prbMain.Maximum = oFiles.length

        prbMain.Value = 0
        For Each fi As System.IO.FileInfo In source.GetFiles
            ' Maximum counts every file, including .log and .lic files, but only copied files advance
            ' iCnt. The bar can stop short of full, and Min keeps Value within Maximum.
            If Not fi.Name.EndsWith(".log") AndAlso (chkLicDat.Checked OrElse Not fi.Name.EndsWith(".lic")) Then
                iCnt += 1
                iCop += 1
                WriteTss(lMs(270) & iCop)
                prbMain.Value = Math.Min(iCnt, prbMain.Maximum)
                Application.DoEvents()
                ' Existing files in the target are overwritten.
                fi.CopyTo(System.IO.Path.Combine(target.ToString(), fi.Name), True)
            End If
        Next

        For Each diSourceSubDir As System.IO.DirectoryInfo In source.GetDirectories()
            ' Skips subfolders whose name is a single digit "1" through "9". "0" is copied because
            ' "0" <= "0" is False, and single letters such as "a" are copied because they compare
            ' greater than "9".
            If diSourceSubDir.Name.Length <> 1 OrElse diSourceSubDir.Name <= "0" OrElse diSourceSubDir.Name > "9" Then
                Dim nextTargetSubDir As System.IO.DirectoryInfo = target.CreateSubdirectory(diSourceSubDir.Name)
                CopyAll(diSourceSubDir, nextTargetSubDir)
            End If
        Next
    End Sub
    ''' <summary>
    ''' The first character selects the display: "!" gives red and "?" gives highlight colour on
    ''' tssLabel, "|" gives red and "$" gives highlight on tssLabelB, and anything else gives plain
    ''' text. The marker is stripped and a space prepended, and an empty string clears both labels.
    ''' </summary>
    Private Sub WriteTss(ByVal sTxt As String)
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

End Class
