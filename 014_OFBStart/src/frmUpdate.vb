Imports System.Net

''' <summary>
''' The form checks online for newer program components and user-guide files, downloads the ones
''' chosen, and closes. boInstallOk is set True only by the install button. The flow is:
''' cmdCheck_Click fetches two version lists, CompareVersions fills the list and ticks the
''' checkboxes, cmdDownload_Click fetches the files.
''' </summary>
Public Class frmUpdate
    '---------------------- Form Update
    Const sDownFileP As String = "\VC_OFB_PC.txt"
    ''' <summary>
    ''' Name of the downloaded program version list, compared against the local list named by
    ''' sDownFileP in sAppDir.
    ''' </summary>
    Const sDownFileI As String = "\VC_OFB_Inet.txt"
    ''' <summary>
    ''' Name of the downloaded user-guide list, whose entries are matched by position against
    ''' sUguide.
    ''' </summary>
    Const sDownFileU As String = "\VC_UG1_Inet.txt"
    ''' <summary>
    ''' Full local paths, built in cmdCheck_Click and CompareVersions from the folders and the file
    ''' names above.
    ''' </summary>
    Dim sDownDirI As String = "", sDownDirP As String = "", sDownDirU As String = ""
    ''' <summary>
    ''' boCheck is True once a compare has run, boNewVers once it found a newer or new component,
    ''' and boUguide whenever any guide checkbox is ticked; CheckDownload enables the download
    ''' button from these three.
    ''' </summary>
    Dim boCheck As Boolean, boNewVers As Boolean, boUguide As Boolean
    ''' <summary>
    ''' Guide identifiers in checkbox order chkUg1..chkUg13; CompareVersions needs the downloaded
    ''' guide list's name at each position to equal the entry here.
    ''' </summary>
    Dim sUguide As String() = {"OFB", "OFB2", "OSP1", "OSP2", "BRITETIX1", "BRITETIX2", "BRITETIX3", "BRITETIX4", "BRITETIX5", "BRITETIX6", "BRITETIX7", "GShow", "SList"}
    ''' <summary>
    ''' iUguide is 13 here; sUguideNam holds the matching file names, one per checkbox, filled in
    ''' frmUpdate_Load.
    ''' </summary>
    Dim iUguide As Byte = CByte(sUguide.Length), sUguideNam(iUguide - 1) As String

    ''' <summary>
    ''' Resets the form to its state before any check, and builds the guide file names and checkbox
    ''' captions.
    ''' </summary>
    Private Sub frmUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prbMain.Visible = False
        ' Indices 0-1 and 2-3 each use their own template, filled with the numbers 1 and 2.
        sUguideNam(0) = InsDat(lMs(38), "1", "", "", "")
        sUguideNam(1) = InsDat(lMs(38), "2", "", "", "")

        sUguideNam(2) = InsDat(lMs(39), "1", "", "", "")
        sUguideNam(3) = InsDat(lMs(39), "2", "", "", "")
        ' With iUguide = 13 the loop runs ii = 4..10, so the template gets the numbers 1..7 for
        ' seven entries.
        For ii As Byte = 4 To iUguide - 3
            sUguideNam(ii) = InsDat(lMs(40), CStr(ii - 3), "", "", "")
        Next
        ' The last two names are taken as they are, without numbering.
        sUguideNam(11) = lMs(43) : sUguideNam(12) = lMs(44)

        lstVers.Items.Clear()
        tssLabel.Text = lMs(34)
        cmdDownload.Enabled = False : cmdInstall.Enabled = False
        pnlVers.Visible = False : pnlUguide.Visible = False
        lblNoNew.Visible = False : boCheck = False : boNewVers = False
        boUguide = False

        ' Each caption is the file name followed by a label in parentheses, e.g. sUguideNam(0) & "
        ' (" & arrOfb(0) & ")".
        Dim s1 As String = " (", s2 As String = ")"
        chkUg1.Text = sUguideNam(0) & s1 & arrOfb(0) & s2
        chkUg2.Text = sUguideNam(1) & s1 & arrOfb(1) & s2
        chkUg3.Text = sUguideNam(2) & s1 & arrOsp(0) & s2
        chkUg4.Text = sUguideNam(3) & s1 & arrOsp(1) & s2
        chkUg5.Text = sUguideNam(4) & s1 & arrBritetix(0) & s2
        chkUg6.Text = sUguideNam(5) & s1 & arrBritetix(1) & s2
        chkUg7.Text = sUguideNam(6) & s1 & arrBritetix(2) & s2
        chkUg8.Text = sUguideNam(7) & s1 & arrBritetix(3) & s2
        chkUg9.Text = sUguideNam(8) & s1 & arrBritetix(4) & s2
        chkUg10.Text = sUguideNam(9) & s1 & arrBritetix(5) & s2
        chkUg11.Text = sUguideNam(10) & s1 & arrBritetix(6) & s2
        chkUg12.Text = sUguideNam(11) & s1 & arrOth(0) & s2
        chkUg13.Text = sUguideNam(12) & s1 & arrOth(1) & s2
    End Sub

    ''' <summary>
    ''' Checks the connection, downloads both version lists, compares them, then records the check
    ''' dates.
    ''' </summary>
    Private Sub cmdCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheck.Click
        Using wc As WebClient = New WebClient()
        ' Forces TLS 1.2 through the process-wide ServicePointManager before any download.
        ServicePointManager.Expect100Continue = True : ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        If CheckInetConn() Then
            ' Records whether any guide is ticked before the compare overwrites the checkboxes.
            boUguide = chkUg1.Checked OrElse chkUg2.Checked OrElse chkUg3.Checked OrElse chkUg4.Checked OrElse chkUg5.Checked OrElse chkUg6.Checked _
            OrElse chkUg7.Checked OrElse chkUg8.Checked OrElse chkUg9.Checked OrElse chkUg10.Checked OrElse chkUg11.Checked OrElse chkUg12.Checked OrElse chkUg13.Checked
            ' Clears the results of any earlier check, so the panels and buttons show only this
            ' run.
            boCheck = False : boNewVers = False
            pnlVers.Visible = False : pnlUguide.Visible = False
            lblNoNew.Visible = False : cmdDownload.Enabled = False : cmdInstall.Enabled = False

            WriteTss(lMs(26) & lMs(27))
            ' DoEvents lets the status text repaint before the blocking downloads.
            Application.DoEvents()
            sDownDirI = sDownFolder & sDownFileI : sDownDirU = sDownFolder & sDownFileU
            Try
                ' If either download throws, CompareVersions is skipped and the dates are not
                ' saved.
                wc.DownloadFile(sDownP & sDownFileU, sDownDirU)
                wc.DownloadFile(sDownP & sDownFileI, sDownDirI)

                CompareVersions()

                ' Stores today as the last update and schedules the next check 7 * iAddUpdate days
                ' ahead (iAddUpdate = 2 gives today plus 14 days); PutIniFile then persists both.
                sLastUpdate = Date2YYYYMMDD(Today())
                sCheckUpdate = Date2YYYYMMDD(DateAdd(DateInterval.Day, 7 * iAddUpdate, Today()))
                OfbStart.PutIniFile()
            Catch ex As Exception
                Dim sMes As String = ex.Message
                ' Messages are cut to 72 characters plus "..." to fit the status strip; the "!"
                ' prefix makes WriteTss show it in red.
                If sMes.Length > 72 Then sMes = sMes.Remove(72) & "..."
                WriteTss("! VC: " & sMes) : cmdDownload.Enabled = False
            End Try

            ' The downloaded lists are deleted whether or not the compare succeeded, since only
            ' this click uses them.
            If System.IO.File.Exists(sDownDirU) Then System.IO.File.Delete(sDownDirU)
            If System.IO.File.Exists(sDownDirI) Then System.IO.File.Delete(sDownDirI)
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Returns True only when IsConnectionAvailable succeeds. An exception leaves it False with no
    ''' status message.
    ''' </summary>
    Private Function CheckInetConn() As Boolean
        CheckInetConn = False
        Try
            WriteTss(lMs(8)) : Application.DoEvents()
            CheckInetConn = IsConnectionAvailable() : Application.DoEvents()
            If CheckInetConn = False Then
                WriteTss(lMs(9))
            Else : WriteTss("")
            End If
        Catch ex As Exception
        End Try
    End Function

    ' IsConnectionAvailable
    ' Returns True if connection is available 
    Public Function IsConnectionAvailable() As Boolean
        ' Probes a fixed public web address. Any response counts as connected; any exception
        ' (timeout, name lookup, HTTP error status) counts as not connected.
        Dim objWebReq As System.Net.WebRequest = System.Net.WebRequest.Create(New Uri("http://www.google.com"))

        Dim objResp As System.Net.WebResponse
        Try
            objResp = objWebReq.GetResponse()
            objResp.Close() : objResp = Nothing
            IsConnectionAvailable = True
        Catch ex As Exception
            objWebReq = Nothing : IsConnectionAvailable = False
        End Try
    End Function

    ''' <summary>
    ''' Downloads the ticked guides and, if a newer program was found, the setup file, advancing the
    ''' progress bar as it goes.
    ''' </summary>
    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        Using wc As WebClient = New WebClient()
        Dim sMes As String, iNr As Integer = 0
        If boUguide Then
            If chkUg1.Checked Then iNr += 1
            If chkUg2.Checked Then iNr += 1
            If chkUg3.Checked Then iNr += 1
            If chkUg4.Checked Then iNr += 1
            If chkUg5.Checked Then iNr += 1
            If chkUg6.Checked Then iNr += 1
            If chkUg7.Checked Then iNr += 1
            If chkUg8.Checked Then iNr += 1
            If chkUg9.Checked Then iNr += 1
            If chkUg10.Checked Then iNr += 1
            If chkUg11.Checked Then iNr += 1
            If chkUg12.Checked Then iNr += 1
            If chkUg13.Checked Then iNr += 1
        End If
        If boNewVers Then iNr += 1
        If iNr > 0 Then
            ' Maximum is the file count plus one, and two steps are taken at once. GetHandbuch
            ' then adds one step per ticked guide.
            iNr += 1 : prbMain.Minimum = 0 : prbMain.Maximum = iNr
            prbMain.Visible = True : prbMain.Step = 1
            prbMain.PerformStep() : Application.DoEvents()
            prbMain.PerformStep()
        End If
        ' Clearing boInstallOk means a later close counts as an install only through cmdInstall.
        WriteTss("") : boInstallOk = False
        Try
            If boUguide Then
                GetHandbuch() : WriteTss(lMs(32))
            End If
            If boNewVers Then
                ' Shows the setup file name without its first character.
                WriteTss(lMs(36) & sDownExe.Remove(0, 1))
                Application.DoEvents()
                ' The setup goes to sSetUpStart; the install button is enabled only after this
                ' download succeeds.
                wc.DownloadFile(sDownP & sDownExe, sSetUpStart)
                WriteTss(lMs(31)) : cmdInstall.Enabled = True : cmdInstall.Focus()
            End If
        Catch ex As Exception
            sMes = ex.Message
            If sMes.Length > 70 Then sMes = sMes.Remove(70) & "..."
            WriteTss("! Down: " & sMes)
        End Try
        ' The bar is hidden whether or not a download failed.
        prbMain.Visible = False
        End Using
    End Sub

    Private Sub cmdInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInstall.Click
        ' Closing with boInstallOk True is the only path that marks the install as requested.
        boInstallOk = True : Me.Close()
    End Sub

    Private Sub cmdEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnde.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enables download only after a compare has run and there is something to get; otherwise it
    ''' disables download and clears the status.
    ''' </summary>
    Private Sub CheckDownload()
        If boCheck Then
            If boNewVers OrElse boUguide Then
                cmdDownload.Enabled = True : cmdDownload.Focus()
                WriteTss(lMs(30)) : Exit Sub
            End If
        End If
        cmdDownload.Enabled = False : WriteTss("")
    End Sub

    ''' <summary>
    ''' Any guide checkbox change recomputes boUguide and the download button. Unticking in
    ''' GetHandbuch and setting in CompareVersions also fire this handler.
    ''' </summary>
    Private Sub chkUguide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkUg1.CheckedChanged, chkUg2.CheckedChanged, chkUg3.CheckedChanged, chkUg4.CheckedChanged, chkUg5.CheckedChanged, chkUg6.CheckedChanged, chkUg7.CheckedChanged _
        , chkUg8.CheckedChanged, chkUg9.CheckedChanged, chkUg10.CheckedChanged, chkUg11.CheckedChanged, chkUg12.CheckedChanged, chkUg13.CheckedChanged
        boUguide = chkUg1.Checked OrElse chkUg2.Checked OrElse chkUg3.Checked OrElse chkUg4.Checked OrElse chkUg5.Checked OrElse chkUg6.Checked _
        OrElse chkUg7.Checked OrElse chkUg8.Checked OrElse chkUg9.Checked OrElse chkUg10.Checked OrElse chkUg11.Checked OrElse chkUg12.Checked OrElse chkUg13.Checked
        CheckDownload()
    End Sub

    ''' <summary>
    ''' Downloads each ticked guide from sDownP into sOfbIniDir under its sUguideNam name, and
    ''' unticks it on success.
    ''' </summary>
    Private Sub GetHandbuch()
        Using wc As WebClient = New WebClient()
        Dim sDest As String, boModules As Boolean()
        boModules = New Boolean() {chkUg1.Checked, chkUg2.Checked, chkUg3.Checked, chkUg4.Checked, chkUg5.Checked, chkUg6.Checked _
                                   , chkUg7.Checked, chkUg8.Checked, chkUg9.Checked, chkUg10.Checked, chkUg11.Checked _
                                   , chkUg12.Checked, chkUg13.Checked}
        ' Index ii ties boModules, sUguideNam and chkUg(ii+1) together, so all three must stay in
        ' the same order.
        For ii As Integer = 0 To iUguide - 1
            If boModules(ii) Then
                WriteTss(lMs(36) & sUguideNam(ii)) : Application.DoEvents()
                sDest = sOfbIniDir & "\" & sUguideNam(ii)
                Try
                    ' A failed guide stays ticked, its error shows for two seconds, and the loop
                    ' goes on to the next guide.
                    wc.DownloadFile(sDownP & "/" & sUguideNam(ii), sDest)
                    Select Case ii
                        Case 0 : chkUg1.Checked = False
                        Case 1 : chkUg2.Checked = False
                        Case 2 : chkUg3.Checked = False
                        Case 3 : chkUg4.Checked = False
                        Case 4 : chkUg5.Checked = False
                        Case 5 : chkUg6.Checked = False
                        Case 6 : chkUg7.Checked = False
                        Case 7 : chkUg8.Checked = False
                        Case 8 : chkUg9.Checked = False
                        Case 9 : chkUg10.Checked = False
                        Case 10 : chkUg11.Checked = False
                        Case 11 : chkUg12.Checked = False
                        Case 12 : chkUg13.Checked = False
                    End Select
                Catch ex As Exception
                    Dim sMes As String = ex.Message
                    If sMes.Length > 72 Then sMes = sMes.Remove(72) & "..."
                    WriteTss("! UG: " & sMes)
                    Application.DoEvents() : System.Threading.Thread.Sleep(2000)
                End Try
                ' One progress step per attempted guide, whether it succeeded or failed.
                prbMain.PerformStep() : Application.DoEvents()
            End If
        Next ii
        ' When the guide at index 1 exists locally, the file named by lMs(41) is removed; the same
        ' holds for index 3 and lMs(42) below.
        If System.IO.File.Exists(sOfbIniDir & "\" & sUguideNam(1)) Then
            sDest = sOfbIniDir & "\" & lMs(41)
            If System.IO.File.Exists(sDest) Then System.IO.File.Delete(sDest)
        End If
        If System.IO.File.Exists(sOfbIniDir & "\" & sUguideNam(3)) Then
            sDest = sOfbIniDir & "\" & lMs(42)
            If System.IO.File.Exists(sDest) Then System.IO.File.Delete(sDest)
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Fills the version list by comparing the downloaded program list with the local one, and
    ''' ticks each guide whose local copy is missing or older than listed.
    ''' </summary>
    Private Sub CompareVersions()
        Dim sDown(,) As String = New String(0, 0) {}, sDownOfb(,) As String = New String(0, 0) {}, sLocOfb(0) As String
        Dim sAll As String, iDwnLen As Integer, ii As Integer, iii As Integer
        Dim iSp1 As Byte = 25, iSp2 As Byte = 10, sTxt As String, sDate As Date, sFile As String
        Dim boModules As Boolean() = New Boolean(iUguide - 1) {}
        ' Every guide starts as needed; only a matching, up-to-date local file clears it.
        For ii = 0 To iUguide - 1 : boModules(ii) = True : Next

        ' If the program list was not downloaded, nothing is compared and boCheck stays False.
        If System.IO.File.Exists(sDownDirI) Then
            sAll = Get1LineIniFile(sDownDirI, "", False)
            GetVersion(sAll, sDown) : iDwnLen = sDown.GetLength(1)

            sDownDirP = sAppDir & sDownFileP
            ' sLocOfb holds only the local names, so Array.IndexOf gives the component's column in
            ' sDownOfb. With no local file it is {""}, and every downloaded component is listed as
            ' new.
            If System.IO.File.Exists(sDownDirP) Then
                sAll = Get1LineIniFile(sDownDirP, "", False) : GetVersion(sAll, sDownOfb)
                Dim iOfbLen As Integer = sDownOfb.GetLength(1)
                ReDim sLocOfb(iOfbLen - 1)
                For iii = 0 To iOfbLen - 1
                    sLocOfb(iii) = sDownOfb(0, iii)
                Next
            Else : sLocOfb(0) = ""
            End If
            If iDwnLen > 0 Then
                lstVers.Items.Clear()
                For ii = 0 To iDwnLen - 1
                    iii = Array.IndexOf(sLocOfb, sDown(0, ii))
                    If iii > -1 Then
                        ' Versions are compared as strings; only a remote value strictly greater
                        ' than the local one is listed.
                        If sDown(1, ii) > sDownOfb(1, iii) Then
                            ' Each row is the name padded to 25, then the local version padded to
                            ' 10, then the remote version; a component missing locally shows "--".
                            sTxt = sDown(0, ii).PadRight(iSp1, " "c) & sDownOfb(1, iii).PadRight(iSp2, " "c) & sDown(1, ii)
                            lstVers.Items.Add(sTxt)
                        End If
                    Else
                        sTxt = sDown(0, ii).PadRight(iSp1, " "c) & "--".PadRight(iSp2, " "c) & sDown(1, ii)
                        lstVers.Items.Add(sTxt)
                    End If
                Next
                ' An empty list shows the no-new label. Otherwise boNewVers makes the download
                ' include the setup file.
                If lstVers.Items.Count = 0 Then
                    lblNoNew.Visible = True
                Else : pnlVers.Visible = True : boNewVers = True
                End If
            End If

            If System.IO.File.Exists(sDownDirU) Then
                sAll = Get1LineIniFile(sDownDirU, "", False) : GetVersion(sAll, sDown)
                iDwnLen = sDown.GetLength(1)
                If iDwnLen > 0 Then
                    ' Only positions present in both the downloaded list and sUguide are checked;
                    ' guides beyond the list's length stay ticked.
                    For ii = 0 To Math.Min(iUguide, iDwnLen) - 1
                        sFile = sOfbIniDir & "\" & sUguideNam(ii)
                        If System.IO.File.Exists(sFile) Then
                            sDate = FileDateTime(sFile)
                            ' Builds year, month and day from the file's modified time, with month
                            ' and day padded to two digits, so string order matches date order
                            ' when compared with the listed value.
                            sTxt = sDate.Year & sDate.Month.ToString.PadLeft(2, "0"c) & sDate.Day.ToString.PadLeft(2, "0"c)
                            ' A guide is unticked only when the list name at this index equals
                            ' sUguide(ii) and the local file is as new or newer.
                            If sDown(0, ii) = sUguide(ii) AndAlso sTxt >= sDown(1, ii) Then
                                boModules(ii) = False
                            End If
                        End If
                    Next
                End If
                ' Each change fires chkUguide_CheckedChanged, and boUguide is recomputed again
                ' below.
                chkUg1.Checked = boModules(0) : chkUg2.Checked = boModules(1)
                chkUg3.Checked = boModules(2) : chkUg4.Checked = boModules(3)
                chkUg5.Checked = boModules(4) : chkUg6.Checked = boModules(5)
                chkUg7.Checked = boModules(6) : chkUg8.Checked = boModules(7)
                chkUg9.Checked = boModules(8) : chkUg10.Checked = boModules(9)
                chkUg11.Checked = boModules(10) : chkUg12.Checked = boModules(11)
                chkUg13.Checked = boModules(12)
                boUguide = chkUg1.Checked OrElse chkUg2.Checked OrElse chkUg3.Checked OrElse chkUg4.Checked OrElse chkUg5.Checked OrElse chkUg6.Checked _
                OrElse chkUg7.Checked OrElse chkUg8.Checked OrElse chkUg9.Checked OrElse chkUg10.Checked OrElse chkUg11.Checked OrElse chkUg12.Checked OrElse chkUg13.Checked
            End If
            ' Marks the compare as done before CheckDownload, which needs boCheck True to enable
            ' downloads.
            boCheck = True
            pnlUguide.Visible = True : CheckDownload()
        Else
            WriteTss(lMs(35))
        End If
    End Sub

    ''' <summary>
    ''' Parses "name;version#name;version" into a 2 x n array, with names in row 0 and versions in
    ''' row 1. For example, "A;1#B;2" gives sArr(0,1) = "B" and sArr(1,1) = "2".
    ''' </summary>
    Private Sub GetVersion(ByVal sVers As String, ByRef sArr(,) As String)
        Dim sDwn() As String, sSpl() As String, iDwnLen As Integer
        sSpl = sVers.Split("#"c) : iDwnLen = sSpl.Length
        ' Split always returns at least one element, so sArr is always redimensioned here.
        If iDwnLen > 0 Then
            ReDim sArr(1, iDwnLen - 1)
            For ii As Integer = 0 To iDwnLen - 1
                sDwn = sSpl(ii).Split(";"c)
                sArr(0, ii) = sDwn(0) : sArr(1, ii) = sDwn(1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Status strip writer. An empty string clears it, a leading "!" shows red, and a leading "?"
    ''' uses the highlight color; the marker is replaced by a space.
    ''' </summary>
    Public Sub WriteTss(ByVal sTxt As String)
        If sTxt.Length = 0 Then
            tssLabel.Text = "" : tssLabel.ForeColor = System.Drawing.SystemColors.ControlText
        ElseIf sTxt.StartsWith("!") Then
            tssLabel.ForeColor = System.Drawing.Color.Red
            tssLabel.Text = " " & sTxt.Remove(0, 1)
        ElseIf sTxt.StartsWith("?") Then
            tssLabel.ForeColor = System.Drawing.SystemColors.Highlight
            tssLabel.Text = " " & sTxt.Remove(0, 1)
        Else
            tssLabel.ForeColor = System.Drawing.SystemColors.ControlText
            tssLabel.Text = " " & sTxt
        End If
    End Sub
End Class
