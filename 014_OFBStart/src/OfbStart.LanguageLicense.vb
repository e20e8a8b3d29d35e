Imports System.IO
Imports System.Text
Imports Microsoft.Win32

Partial Public Class OfbStart
    Inherits System.Windows.Forms.Form

#Region "Felder"

#End Region

    Private Sub cmdLizenz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLizenz.Click
        Dim sLicApp, sLicIni As String        ' License-File in Program-Directory / in Ini-Directory
        Dim sLicFileIn As String = ""       ' File where to Store (write)
        Dim sLicFileOut As String = ""         ' File where to load License from (read) 
        Dim arrO() As String = {""}
        Dim arrI() As String = {""}
        Dim arrGrp As String() = {"o0"}

        fileLade.Multiselect = False
        fileLade.InitialDirectory = "C:\"
        fileLade.FileName = ""
        fileLade.Filter = lFd(1)
        If fileLade.ShowDialog = DialogResult.OK Then
            sLicFileOut = fileLade.FileName
        Else
            MessageBox.Show(lMs(1), lMs(0), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        sLicIni = sOfbIniDir & "\ofb.lic"
        sLicApp = sAppDir & "\ofb.lic"

        ' The Ini-directory file takes precedence over the one in the program directory.
        If File.Exists(sLicIni) Then
            sLicFileIn = sLicIni
        ElseIf File.Exists(sLicApp) Then
            sLicFileIn = sLicApp
        End If

        If sLicFileIn.Length > 0 Then
            ' The chosen file is the new data (arrI) and the existing ofb.lic is the original
            ' (arrO). TransLicData merges arrI into arrO.
            GetLicData(sLicFileOut, arrI)
            GetLicData(sLicFileIn, arrO)
            ' The merge is always written to the Ini-directory file, even when the existing data
            ' came from the program directory.
            If TransLicData(sLicIni, arrI, arrO) Then
                MessageBox.Show(Base.InsDat(lMs(3), sLicFileOut, sLicFileIn, "", ""), lMs(0), MessageBoxButtons.OK, MessageBoxIcon.Information)   '  File {0} saved in file {1}  !
            Else
                MessageBox.Show(Base.InsDat(lMs(5), sLicFileOut, sLicFileIn, "", ""), lMs(0), MessageBoxButtons.OK, MessageBoxIcon.Information)    '  File {0} not saved in file {1}, all license data from {0} already exists in {1}  !
            End If
        ElseIf File.Exists(sLicFileOut) AndAlso sLicFileOut.LastIndexOfAny("\/") > -1 Then
            Try
                File.Copy(sLicFileOut, sLicIni, True)   ' overwrite target if it exists
                MessageBox.Show(Base.InsDat(lMs(2), sLicFileOut, sLicIni, "", ""), lMs(0), MessageBoxButtons.OK, MessageBoxIcon.Information) '  File {0} saved in file {1} !
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(lMs(6), sLicIni, "", "", "") & ex.Message, lMs(7), MessageBoxButtons.OK, MessageBoxIcon.Error)
                '  Error saving file {0} : 
            End Try
        End If

        Base.GetLizenzGruppe("o"c, arrGrp)
        If "" <> Base.ChkLizenzDataN(sOfbIniDir, sAppDir, "g"c, arrGrp) Then
            Try
                ' DeleteSetting with only an application name removes its whole section and throws
                ' when the section is missing, hence the empty Catch.
                DeleteSetting("Dhogup")  ' Delete Alpha-Key on Entry
            Catch ex As Exception
            End Try
        End If
        ' This is rebuilt after each licence or language change, so the tooltip shows current data
        ' in the current language.
        sLicInfo = Base.GetLicInfoN(sOfbIniDir, "\ofb.lic", New String() {lMs(22), lMs(23)})   '  Purchase Invoice   '  Payment Invoice
        ToolTip1.SetToolTip(cmdInfo, Base.InsDat(lMs(21), sAppDir, sOfbIniDir, "", "") & sLicInfo)  ' Load License-Data
    End Sub


    Private Sub GetLicData(ByVal sFile As String, ByRef arr() As String)
        Dim sLine As String = ""        ' One Line from TextFile
        Dim shOi As Short = 0     ' Array-Records
        Dim shOe As Byte = 11      ' first Array-Max

        Base.CheckAndConvert2Utf8N(sFile, True)  ' is File existing and already UTF8-Formated

        ReDim arr(shOe)
        ' This StreamReader overload still honours a byte order mark, so a file converted to UTF-8
        ' with a BOM is read as UTF-8. Only files without one fall back to the ANSI code page.
        oFiR = New StreamReader(sFile, System.Text.Encoding.Default)
        sLine = oFiR.ReadLine
        While sLine IsNot Nothing
            If shOi = shOe Then
                ' shOe is a Byte. The bound runs 11, 21, ... 251, and the next step past 255
                ' throws an OverflowException, so at most 252 lines can be read.
                shOe = shOe + 10
                ReDim Preserve arr(shOe)
            End If
            arr(shOi) = sLine
            shOi = shOi + 1
            sLine = oFiR.ReadLine
        End While
        oFiR.Close()

        ' This trims the spare slots. An empty file leaves shOi at 0, so the result is a
        ' zero-length array. Example: 15 lines raise the bound from 11 to 21 at the twelfth line,
        ' then it is trimmed to 14.
        ReDim Preserve arr(shOi - 1)  ' 1.0.0.1 only one increase for one record   1.01.2013
    End Sub

    Private Function TransLicData(ByVal sFile As String, ByVal arrP() As String, ByVal arrO() As String) As Boolean
        ' Each LicNam= line is expected to be followed directly by its LicKey= line, in both
        ' arrays.
        Dim shOii As Short = arrO.Length ' default from Original
        Dim shOip As Short = arrP.Length ' default from new to test
        Dim shOp, shOo As Short
        Dim boLicNameNotFound As Boolean
        Dim boTransfer As Boolean = False
        Dim Ans As DialogResult

        ' This makes room for every line of the new file plus one, so each appended name/key pair
        ' fits. Only the first shOii entries are written back.
        ReDim Preserve arrO(shOii + shOip)

        For shOp = 0 To shOip - 1
            If arrP(shOp).StartsWith("LicNam=") Then
                ' search for actual Licence-Name in original file
                boLicNameNotFound = True
                For shOo = 0 To shOii - 1
                    If arrP(shOp) = arrO(shOo) Then
                        Ans = MessageBox.Show(Base.InsDat(lMs(4), arrP(shOp), sFile, "", ""), lMs(0), MessageBoxButtons.YesNo, MessageBoxIcon.Error)  '  Upgrade data existing  '   in file  {1}  !
                        If Ans = Windows.Forms.DialogResult.Yes Then
                            ' Only the key line after the matching name is replaced; the name line
                            ' stays as it is.
                            arrO(shOo + 1) = arrP(shOp + 1)
                            boTransfer = True
                        End If
                        ' Changing the For counter skips the key line of the new data on the next
                        ' pass.
                        shOp = shOp + 1    ' Jump to LicKey=
                        boLicNameNotFound = False
                        Exit For
                    End If
                Next
                ' add the new Licence-Name and Key to the original data
                If boLicNameNotFound Then
                    ' A name that is not followed by a LicKey= line is not added.
                    If shOp + 1 < shOip AndAlso arrP(shOp + 1).StartsWith("LicKey=") Then ' 1.0.0.1 validate possible out of range of array   1.01.2013
                        arrO(shOii) = arrP(shOp)
                        arrO(shOii + 1) = arrP(shOp + 1)
                        shOii = shOii + 2
                        shOp = shOp + 1            ' 1.0.0.1 jump over LicKey   1.01.2013
                        boTransfer = True
                    End If
                End If
            End If
        Next

        If boTransfer Then
            Try
                ' The append flag is False, so the target is overwritten completely.
                oFiWLic = New StreamWriter(sFile, False, System.Text.Encoding.UTF8)
                ' The first line is stamped with the first 10 characters of today's
                ' culture-dependent date text. This runs inside the Try, so a failure here also
                ' ends in the error message and False.
                arrO(0) &= ", " & Date.Today.ToString.Remove(10)
                For shOo = 0 To shOii - 1
                    oFiWLic.WriteLine(arrO(shOo))
                Next
                oFiWLic.Close()
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(lMs(6), sFile, "", "", "") & ex.Message, lMs(7), MessageBoxButtons.OK, MessageBoxIcon.Error)
                '  Error saving file {0}  ! \ r  Error
                boTransfer = False
            End Try
        End If
        Return boTransfer
    End Function


    Private Sub cmdLang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLang.Click
        fileLade.Multiselect = False
        fileLade.InitialDirectory = sLngDir
        If sLngFile.Length > 0 Then
            fileLade.FileName = sLngFile
        Else
            ' sLngDir is joined without a separator, so it must end with a backslash, unlike
            ' sOfbIniDir and sAppDir.
            fileLade.FileName = sLngDir & "ofb-de.lng"
        End If
        fileLade.Filter = lFd(0)
        If fileLade.ShowDialog = DialogResult.OK Then
            sLngFile = fileLade.FileName    ' get File with Path
            LoadLngFile(sLngFile)
        End If
        sLicInfo = Base.GetLicInfoN(sOfbIniDir, "\ofb.lic", New String() {lMs(22), lMs(23)})   '  Purchase Invoice   '  Payment Invoice
        ToolTip1.SetToolTip(cmdInfo, Base.InsDat(lMs(21), sAppDir, sOfbIniDir, "", "") & sLicInfo)  ' Load License-Data
    End Sub

    Private Sub cmdDe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDe.Click
        LoadLngFile(sLngDir & "ofb-de.lng")
        sLicInfo = Base.GetLicInfoN(sOfbIniDir, "\ofb.lic", New String() {lMs(22), lMs(23)})   '  Purchase Invoice   '  Payment Invoice
        ToolTip1.SetToolTip(cmdInfo, Base.InsDat(lMs(21), sAppDir, sOfbIniDir, "", "") & sLicInfo)  ' Load License-Data
    End Sub

    Private Sub cmdEn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEn.Click
        LoadLngFile(sLngDir & "ofb-en.lng")
        sLicInfo = Base.GetLicInfoN(sOfbIniDir, "\ofb.lic", New String() {lMs(22), lMs(23)})   '  Purchase Invoice   '  Payment Invoice
        ToolTip1.SetToolTip(cmdInfo, Base.InsDat(lMs(21), sAppDir, sOfbIniDir, "", "") & sLicInfo)  ' Load License-Data
    End Sub

    ' Create ofblng.ini after upgrade with new Language file
    ' get language Data
    '---------------------------------------------------------------------------------------------------------------------
    Private Sub LoadLngFile(ByVal sLng As String)   ' sLng is fully qualified
        Dim sActFil As String = Path.GetFileName(sLng)
        ' Only the file name is kept, and GetLngData reads it from sLngDir. A file picked from
        ' another folder is copied there, unless a file of the same name lies in sLngDir.
        If Not File.Exists(sLngDir & sActFil) Then File.Copy(sLng, sLngDir & sActFil)
        If sOfbLng(0) <> sActFil Then   ' No Action if the same Language
            sOfbLng(0) = sActFil
            ' Example: "ofb-de.lng" becomes "ofbout-de.lng".
            sOfbLng(1) = sOfbLng(0).Insert(3, "out")     ' Change Filename to Output File
            Try
                oFiWLng = New StreamWriter(sOfbIniDir & "\ofblng.ini", False, System.Text.Encoding.Default) 'use default for storage
                oFiWLng.WriteLine(sOfbLng(0))
                oFiWLng.Close()
                oFiWLng = New StreamWriter(sOfbIniDir & "\gedlng.ini", False, System.Text.Encoding.Default) 'use default for storage
                ' Example: "ofb-de.lng" becomes "ged-de.lng". The name must have at least 3
                ' characters.
                oFiWLng.WriteLine("ged" & sOfbLng(0).Remove(0, 3))
                oFiWLng.Close()
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(lMs(11), "OFB-Start-LoadLngFile", "New Streamwriter", "", "") & ex.Message & lMs(12), lMs(10), MessageBoxButtons.OK, MessageBoxIcon.Error)
                '  Error {0} calling " " --> {2}    '  Error     Initialization Error   !
            End Try
        End If
        ' This runs even when the language is unchanged, so the texts are reloaded every time.
        GetLngData()
        Me.Text &= "  -  " & If(sLaufzeit = "", lMb(65), sLaufzeit)   ' frmName reset the title: add the licence status again, in the new language
    End Sub

    Private Sub cmdUsb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUsb.Click
        sAusPath = sAppDir & "\" : sAusVerz = sAusPath
        UtFrm.ShowDialog()
    End Sub

    Private Sub cmdNewVers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewVers.Click
        Dim Ans As DialogResult
        Dim boLoop As Boolean = False
        ' The flag is reset first so that a True from an earlier run cannot start an old setup.
        ' The update form sets it.
        boInstallOk = False  ' To be sure, Check if Update Process was successful and newer Version exists
        UpdFrm.ShowDialog()
        Me.Refresh()
        If boInstallOk AndAlso File.Exists(sSetUpStart) Then
            Do
                Try
                    ' End follows at once and terminates this process without raising FormClosing
                    ' events.
                    System.Diagnostics.Process.Start(sSetUpStart)
                    End
                Catch ex As Exception
                    Ans = MessageBox.Show(ex.Message & lMs(48) & Base.InsDat(lMs(49), sSetUpStart, "", "", ""), lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                    If Ans = DialogResult.Cancel Then
                        Exit Do
                    Else
                        ' Retry leaves the loop flag True. Only Cancel or a successful start
                        ' leaves the loop.
                        boLoop = True
                    End If
                    'Unhandled exception has occured in your application.
                    'Not able to load setup file {0} ! 
                End Try
            Loop While boLoop
        End If
    End Sub

    Private Sub cmdEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnde.Click
        End
    End Sub

    Private Sub cmdInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInfo.Click
        MessageBox.Show(Base.InsDat(lMs(21), sAppDir, sOfbIniDir, "", "") & sLicInfo, lMs(20), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub lblLng_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLng.MouseClick
        Dim sKonFil As String = sOfbIniDir & "\_start-prog.txt"
        If File.Exists(sKonFil) Then
            ' The file is opened with the program associated with .txt files.
            Process.Start(sKonFil)
        End If
    End Sub
#Region "Language-functions"
    ' Load Language-Data into Forms and Objekt, if not successful then exit
    '
    ' Constants Language file
    '
    Private Sub GetLngData()
        Dim sFilLng As String            ' Language-File (with path)
        Dim sFrmName As String = ""      ' Name of Form Name
        Dim sInhalt As String            ' Inhalt of lng-record
        Dim sTemp As String              ' temporary String
        Dim shInPos0 As Integer          ' Position of Start-Bracket
        Dim shInPos1 As Integer          ' Position of length between Brackets
        Dim shForm As Short = 0           ' 1=Messages 2=FormData 3=FormText 4=Form-Tooltip  5=Base-Message
        Dim sFilOutL As String = ""     ' Language-File, then Flag-Image (with path)
        Dim sGifPath As String
        Dim sFlag As String

        sFilOutL = sLngDir & sOfbLng(0)
        If File.Exists(sFilOutL) Then
            sFilLng = sFilOutL
            ' Every "lng" in the path is replaced, e.g. "...\lng\" becomes "...\img\".
            sGifPath = sLngDir.Replace("lng", "img")
            sFlag = sOfbLng(0)
            ' Only the English file shows the US flag; any other name shows the German one.
            If sFlag = "ofb-en.lng" Then
                sFilOutL = sGifPath & "fl_usa_82_18.jpg"
            Else
                sFilOutL = sGifPath & "fl_ger_82_18.jpg"
            End If
            cmdLang.Image = Image.FromStream(File.OpenRead(sFilOutL))   ' show Button with Flag
        Else
            ' This message is hard-coded in both languages because lMs may not be loaded yet. End
            ' follows, so sFilLng is always set below.
            sTemp = "Keine Sprachdatei im Verzeichnis """ & sLngDir & """ gefunden !    " &
                vbCrLf & "Datei """ & sOfbLng(0) & """ in das Verzeichnis kopieren, danach Programm neu starten.    "
            sFrmName = vbCrLf & vbCrLf & "Language file not found in folder """ & sAppDir & "\lng"" !" & vbCrLf & "Copy file """ & sOfbLng(0) & """ into folder and restart program."
            MessageBox.Show(sTemp & sFrmName, "Sprachdatei Fehler / Language File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End   ' Abort Application
        End If

        oFiR = New StreamReader(sFilLng, System.Text.Encoding.Default)
        sInhalt = oFiR.ReadLine
        lblLng.Text = Path.GetFileName(sFilLng)  ' show actual language Label
        Do While sInhalt IsNot Nothing
            ' Comment lines, lines starting with a blank and empty lines are skipped in every
            ' section.
            If Not (sInhalt.StartsWith("//") OrElse sInhalt.StartsWith(" ") OrElse sInhalt.Length = 0) Then
                If sInhalt.StartsWith("[") Then
                    ' The header form is "[Name](n)", and n becomes the upper bound of the array.
                    ' For example, "[MessagesOS](250)" gives indices 0 to 250. Without brackets
                    ' the bound is 200, and a non-numeric n makes CInt throw.
                    shInPos0 = sInhalt.IndexOf("(")
                    shInPos1 = sInhalt.IndexOf(")") - shInPos0 - 1
                    If shInPos0 > 0 AndAlso shInPos1 > 0 Then
                        sTemp = sInhalt.Substring(shInPos0 + 1, shInPos1)
                    Else
                        sTemp = "200"
                    End If
                    If sInhalt.StartsWith("[MessagesOS]") Then
                        shForm = 1
                        ' Redimensioning clears all texts loaded before, so a section repeated
                        ' later replaces the earlier one.
                        ReDim lMs(CInt(sTemp))   ' Redim with Array-Counter from lng-file 200 default 
                    ElseIf sInhalt.StartsWith("[FormDataOS]") Then
                        shForm = 2
                        ReDim lFd(CInt(sTemp))   ' Redim with Array-Counter from lng-file 200 default 
                    ElseIf sInhalt.StartsWith("[FormTextOS]") Then
                        shForm = 3
                    ElseIf sInhalt.StartsWith("[FormToolTipOS]") Then
                        shForm = 4
                    ElseIf sInhalt.StartsWith("[BaseMessages]") Then
                        shForm = 5
                        ReDim lMb(CInt(sTemp))   ' Redim with Array-Counter from lng-file 200 default 
                    Else                                        ' [Constant]  Ignore constants
                        ' Lines of unknown sections, and lines before the first header, are
                        ' ignored because shForm is 0.
                        shForm = 0
                    End If


                ElseIf shForm > 0 Then         ' Line with Content
                    ' Cut unused Part
                    shInPos0 = sInhalt.IndexOf("%//")
                    ' Text from "%//" onwards is a trailing comment and is cut before the
                    ' placeholders are replaced.
                    If shInPos0 > -1 Then
                        sInhalt = sInhalt.Substring(0, shInPos0).TrimEnd
                    End If


                    ' Change Special Characters into Text
                    '------------------------------------------------------------------------------------------------------
                    sInhalt = sInhalt.Replace("%b", " ")         ' blank
                    ' %s and %r become HTML markup, while %n becomes a Windows line break.
                    sInhalt = sInhalt.Replace("%s", "&nbsp;")    ' space
                    sInhalt = sInhalt.Replace("%n", vbCrLf)      ' new record  
                    sInhalt = sInhalt.Replace("%r", "<br>")      ' new record  


                    Select Case shForm
                        Case 1          ' for Massages or other 
                            Base.LngTxtBuild(sInhalt, lMs)    'build Text with Variables
                        Case 2
                            Base.LngTxtBuild(sInhalt, lFd)    'build Text with Variables
                        Case 3
                            ' Sections 3 and 4 are not redimensioned; their lines set control
                            ' texts directly.
                            LngFrmTextBuild(sInhalt)
                        Case 4
                            LngToolTipBuild(sInhalt)
                        Case 5
                            Base.LngTxtBuild(sInhalt, lMb)    'build Text with Variables
                    End Select
                End If
            End If
            sInhalt = oFiR.ReadLine
        Loop
        oFiR.Close()
    End Sub

    ''' <summary>
    ''' Copy Language-Text to Forms Text and Tooltip  strFrmName
    ''' </summary>
    ''' <param name="s"></param>
    ''' <remarks></remarks>
    Private Sub LngFrmTextBuild(ByVal s As String)
        Dim strElement As String = ""        ' Form-Name
        Dim strText As String = ""          ' Text after Equation

        If s.Length <= 0 Then Exit Sub ' Zero length in string not allowed

        Base.SplitNameText(strElement, strText, s, "="c)   ' Split into Elementname and Text

        ' An empty element name skips the line.
        If strElement = "" Then Exit Sub ' Wrong Format

        Select Case strElement
            Case "frmName"        ' Form-Text
                Me.Text = strText
            Case "butClose"
                cmdEnde.Text = strText
                ' UtFrm and UpdFrm must exist before the first language load, because their
                ' controls are set here.
                UtFrm.cmdEnde.Text = strText
                UpdFrm.cmdEnde.Text = strText
                frmChkUpd.cmdClose.Text = strText
            Case "butLicense"
                cmdLizenz.Text = strText
            Case "butLanguage"
                cmdLang.Text = strText
            Case "butProfil"
                cmdGedPro.Text = strText
            Case "butColFont"
                cmdColFnt.Text = strText
            Case "butRedu"
                cmdGedRed.Text = strText
            Case "butSort"
                cmdGedSrt.Text = strText
            Case "butAnal"
                cmdGedAna.Text = strText
            Case "butValid"
                cmdGedVal.Text = strText
            Case "butList"
                cmdGedList.Text = strText
            Case "butDupli"
                cmdGedDup.Text = strText
            Case "butRenum"
                cmdGedRen.Text = strText
            Case "butConvert"
                cmdGedCon.Text = strText
            Case "cmdGedDef"
                cmdGedDef.Text = strText
            Case "butUsb"
                cmdUsb.Text = strText
            Case "frmUsbName"
                UtFrm.Text = strText
            Case "butStart"
                UtFrm.cmdStart.Text = strText
            Case "lblUsbFold"
                UtFrm.lblUsbFold.Text = strText
            Case "lblPrbMain1"
                UtFrm.lblPrbMain1.Text = strText
            Case "chkLicDat"
                UtFrm.chkLicDat.Text = strText
            Case "lblLicDat"
                UtFrm.lblLicDat.Text = strText
            Case "lblExpl1"
                UpdFrm.lblExpl1.Text = strText
            Case "lblNoNew"
                UpdFrm.lblNoNew.Text = strText
            Case "lblPgm"
                UpdFrm.lblPgm.Text = strText
            Case "lblInst"
                UpdFrm.lblInst.Text = strText
            Case "lblServer"
                UpdFrm.lblServer.Text = strText
            Case "lblUguide"
                UpdFrm.lblUguide.Text = strText
            Case "arrBritetixGuide"
                Base.String2Arr(strText, arrBritetix, True)
            Case "arrOspGuide"
                Base.String2Arr(strText, arrOsp, True)
            Case "arrOfbGuide"
                Base.String2Arr(strText, arrOfb, True)
            Case "arrOthGuide"
                Base.String2Arr(strText, arrOth, True)
            Case "frmChkUpd"
                frmChkUpd.Text = strText
            Case "chkNewUpd"
                frmChkUpd.chkNewUpd.Text = strText
            Case "lblNewUpd2"
                frmChkUpd.lblNewUpd2.Text = strText
            Case Else
                ' Unknown keys are reported only in the development environment and are ignored
                ' otherwise.
                If boDevEnv Then
                    MessageBox.Show("Forms-Wert / Value """ & strElement & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

        End Select
    End Sub

#End Region


End Class
