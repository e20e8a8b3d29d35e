' Builds the HTML date-comparison report, manages the GVSD data-file list and loading, pops up the
' full text of referenced records, and keeps the date-check option controls consistent. The report
' is a shared StreamWriter, oFiDate, guarded by boDateFile, which is False only while a report
' file is open. DateLiKopf opens the file and writes the header, the copy handlers append table
' rows, and DateLiFuss ends the file when it is closed or validation starts. GVSD files are kept
' in a combo box used as a most-recent list, and GvsdLade reads a file only when its path differs
' from sGvsdFileLoaded. Checkbox handlers enable or disable dependent panels, and tag text boxes
' turn red when PrepTagName would change their text.
Imports System.IO
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Partial Friend Class GedVal
    Inherits Form

#Region " Date-Daten-Wähler"

    ''' <summary>
    ''' Appends the currently shown date pair (index iShowD) to the report and leaves the file open,
    ''' so repeated clicks add further entries to the same report until it is closed.
    ''' </summary>
    Private Sub CmdCopyDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdCopyDat.Click

        ' No report is open yet, so create the file and write the HTML header before the first
        ' row.
        If boDateFile Then
            DateLiKopf()
        End If

        ' Heading row spanning all four table columns: the label, the number typed in txtZielDat
        ' and the check result text from sDateChk.
        oFiDate.WriteLine("<tr><td colspan=""4""><b><i>" & lMs(34) & txtZielDat.Text & "</i></b>&nbsp;&nbsp;&nbsp;&nbsp;" & sDateChk(1, iShowD) & "</td></tr>")

        ' When checked, the two list boxes are copied exactly as displayed, one cell per side;
        ' otherwise the stored record text is looked up instead.
        If chkOutAddData.Checked Then
            oFiDate.WriteLine("<tr><td>&nbsp;</td><td>")
            Dim txt As String
            For i As Integer = 0 To lstDate1.Items.Count - 1
                txt = lstDate1.Items(i).ToString & "<br>"
                ' HTML collapses leading whitespace, so a line that starts with a space gets a
                ' non-breaking space in front to keep its indentation visible.
                oFiDate.WriteLine(IIf(txt.StartsWith(" "), "&nbsp;", "") & txt)
            Next i
            oFiDate.WriteLine("</td><td>&nbsp;</td><td>")
            For i As Integer = 0 To lstDate2.Items.Count - 1
                txt = lstDate2.Items(i).ToString & "<br>"
                oFiDate.WriteLine(IIf(txt.StartsWith(" "), "&nbsp;", "") & txt)
            Next i
            oFiDate.WriteLine("</td></tr>")
        Else
            Dim index As Integer
            ' arrDate maps a record key from iDate to its column in sDate; the stored text
            ' separates lines with ¤, which become <br> breaks.
            index = arrDate.IndexOf(iDate(0, iShowD))
            oFiDate.WriteLine("<tr><td>&nbsp;</td><td>" & sDate(0, index).Replace("¤", "<br>"))
            index = arrDate.IndexOf(iDate(1, iShowD))
            oFiDate.WriteLine("</td><td>&nbsp;</td><td>" & sDate(0, index).Replace("¤", "<br>") & "</td></tr>")
        End If

        WriteTss(Base.InsDat(lMs(87), txtZielDat.Text, sDateFile, "", ""))
    End Sub

    ''' <summary>
    ''' Writes every date pair (0 to iAnzD - 1) into a fresh report and finishes it with the footer
    ''' in one step.
    ''' </summary>
    Private Sub CmdCopyAllDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdCopyAllDat.Click
        Dim index As Integer

        ' If a report is already open it is closed here, so the following header call always
        ' starts a new file rather than appending to the old one.
        If boDateFile = False Then
            oFiDate.Close()
            boDateFile = True
        End If

        If boDateFile Then
            DateLiKopf()
        End If

        For d As Integer = 0 To iAnzD - 1
            ' Entries are numbered from 1 in the report, so pair d = 0 is shown as entry 1.
            oFiDate.WriteLine("<tr><td colspan=""4""><b><i>" & lMs(34) & d + 1 & "</i></b>&nbsp;&nbsp;&nbsp;&nbsp;" & sDateChk(1, d) & "</td></tr>")
            index = arrDate.IndexOf(iDate(0, d))
            oFiDate.WriteLine("<tr><td>&nbsp;</td><td>" & sDate(0, index).Replace("¤", "<br>"))
            index = arrDate.IndexOf(iDate(1, d))
            oFiDate.WriteLine("</td><td>&nbsp;</td><td>" & sDate(0, index).Replace("¤", "<br>") & "</td></tr>")
        Next d

        DateLiFuss()
        WriteTss(Base.InsDat(lMs(86), sDateFile, "", "", ""))
    End Sub

    ''' <summary>
    ''' Opens the report with the program Windows associates with its file type; a missing file only
    ''' produces a status message.
    ''' </summary>
    Private Sub CmdBrowseDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdBrowseDat.Click
        Dim sDateiName As String = sDateFile
        If File.Exists(sDateiName) Then
            Try
                Process.Start(sDateiName)
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sDateiName & ")", "", "") &
                                ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            WriteTss(Base.InsDat(lMb(19), sDateiName, "", "", ""))
        End If
    End Sub

    ''' <summary>
    ''' Prepares the output folder, opens the report for writing and writes everything up to the
    ''' first table row; on success boDateFile becomes False.
    ''' </summary>
    Private Sub DateLiKopf()
        If Not Directory.Exists(sValiPath) Then
            Directory.CreateDirectory(sValiPath)
        End If
        Dim vFile As String
        ' The report refers to 1.gif by a relative path, so the image must sit in the same folder
        ' as the report.
        vFile = sValiPath & "\1.gif"
        If Not File.Exists(vFile) Then
            ' In the development environment the image comes from the project's BasisFiles folder,
            ' otherwise from the application folder; if neither holds it, the report is written
            ' without it.
            Dim bFile As String = IIf(boDevEnv, ProjectAppDir & "\BasisFiles", sAppDir) & "\img\1.gif"
            If File.Exists(bFile) Then
                File.Copy(bFile, vFile, True)
            End If
        End If

        Try
            oFiDate = Base.FileOpen4Write(sDateFile, boUtf8RW)
            ' AutoFlush writes each line to disk at once, so the report can be opened in a browser
            ' while it is still being filled.
            oFiDate.AutoFlush = True
            boDateFile = False
        Catch ex As Exception
            ' A file that cannot be opened is fatal: after the message, End stops the whole
            ' application.
            boDateFile = True
            MessageBox.Show(Base.InsDat(lMb(6), "DateLiKopf", sDateFile, "", "") & ex.Message & lMb(7),
                            lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

        oFiDate.WriteLine("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
        oFiDate.WriteLine("<html><head><title>" & lMs(95) & "</title>")
        ' The declared charset must match the encoding used to open the file, which boUtf8RW
        ' decides.
        oFiDate.WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=" & IIf(boUtf8RW, "UTF-8", "ISO-8859-1") & """>")
        oFiDate.WriteLine("<style type=""text/css"">")
        oFiDate.WriteLine("body  { font-size:9.75pt; font-family:Microsoft Sans Serif, Garamond, Serif; }")
        oFiDate.WriteLine("h1    { font-size:14.75pt; font-family:Microsoft Sans Serif, Garamond, Serif; }")
        oFiDate.WriteLine("td    { font-size:9.75pt; font-family:Courier New; vertical-align:top; overflow:hidden; }")
        oFiDate.WriteLine("table { table-layout:fixed; border-spacing:0px }")
        oFiDate.WriteLine("</style>")
        oFiDate.WriteLine("</head><body><div align=""center"">")
        oFiDate.WriteLine("<h1><a name=""top""></a>" & lMs(95) & "</h1>")
        oFiDate.WriteLine(Base.InsDat(lMb(36), Now, "", "", "") & "</div>")
        oFiDate.WriteLine(lMs(54) & "<br>" & OutDateFailList("H"c))
        oFiDate.WriteLine("<table style=""width:100%"">")
        ' Four columns: a narrow indent, the first record, a narrow gap and the second record,
        ' which is the layout the copy handlers fill.
        oFiDate.WriteLine("<colgroup><col width=""45""><col width=""50%""><col width=""25""><col width=""50%""></colgroup><tbody>")
        ' The first row holds only spacer images so the fixed table layout gets minimum widths for
        ' each column.
        oFiDate.WriteLine("<tr><td><img src=""1.gif"" width=""30"" height=""10""></td><td><img src=""1.gif"" width=""150"" height=""5""></td><td><img src=""1.gif"" width=""30"" height=""5""></td><td><img src=""1.gif"" width=""150"" height=""5""></td></tr>")
    End Sub

    ''' <summary>
    ''' Both the close button and the validate button end an open report, so the file is complete
    ''' before the form closes or a new run starts.
    ''' </summary>
    Private Sub SchliessenDateFile(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles cmdSchliessen.Click, cmdValid.Click

        If Not boDateFile Then
            DateLiFuss()
        End If
    End Sub

#End Region

#Region " GVSD-Data-Files"

    ''' <summary>
    ''' Lets the user pick a GVSD file, starting in the folder of the current one, and loads it
    ''' after adding it to the top of the list.
    ''' </summary>
    Private Sub CmdGvsdLade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdGvsdLade.Click
        If cmbGvsdDatei.Text.Length > 0 Then
            ' Gives the user a chance to save the current data before another file can replace it.
            Gvsd.Check4SaveValid()
            fileLade.FileName = cmbGvsdDatei.Text
            fileLade.InitialDirectory = Path.GetDirectoryName(cmbGvsdDatei.Text)
        Else
            fileLade.FileName = ""
            fileLade.InitialDirectory = sBaseDir
        End If
        fileLade.Filter = lFd(1)
        If fileLade.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Gvsd.InitGvsdForm()
            ' Add1CmbGvsdDatei selects index 0, which fires SelectedIndexChanged; boLoad = False
            ' stops that handler from loading, so the file is loaded exactly once by the next
            ' GvsdLade call.
            boLoad = False
            Add1CmbGvsdDatei(fileLade.FileName)
            boLoad = True
            GvsdLade("B"c)
        Else
            WriteTss(lMb(26))
        End If
    End Sub

    ''' <summary>
    ''' Reads the GVSD file named in the combo box unless it is already the loaded one; cTyp "C"
    ''' (combo change) also offers to save the previously loaded file, while "B" (browse) has
    ''' already done so.
    ''' </summary>
    Private Sub GvsdLade(ByVal cTyp As Char)
        If cmbGvsdDatei.Text.Length > 0 Then
            If Not sGvsdFileLoaded = cmbGvsdDatei.Text Then
                WriteTss("")
                If cTyp = "C"c Then
                    If sGvsdFileLoaded.Length > 0 Then
                        Gvsd.Check4SaveValid()
                    End If
                End If
                ' The path is recorded before reading, so a file that fails to read still counts
                ' as loaded and is not read again by a repeated selection.
                sGvsdFileLoaded = cmbGvsdDatei.Text
                Gvsd.ReadGvsdData(sGvsdFileLoaded)
                ' A read error only marks the GEDCOM path box pink; the data is moved into the
                ' form and checked only on success.
                If boGedErr Then
                    txtGedDatei.BackColor = Color.Pink
                Else
                    Gvsd.TransMaskGvsdData(MskOld)
                    CheckDataFile()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves a chosen entry to the top of the list and loads it when boLoad allows.
    ''' </summary>
    Private Sub CmbGvsdDatei_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmbGvsdDatei.SelectedIndexChanged

        Dim sTxt As String = cmbGvsdDatei.SelectedItem
        ' Index 0 is already the top entry, so only entries further down need to be moved.
        Dim boAdd = cmbGvsdDatei.SelectedIndex > 0
        tabBase.SelectTab(0)
        If boLoad Then
            Gvsd.Check4SaveValid()
        End If
        If boAdd Then
            ' Add1CmbGvsdDatei sets SelectedIndex to 0, which can raise this handler again with
            ' index 0; the comparison with sGvsdFileLoaded in GvsdLade keeps that file from being
            ' read twice.
            Add1CmbGvsdDatei(sTxt)
        End If
        If boLoad Then
            Gvsd.InitGvsdForm()
        End If
        If boLoad Then
            GvsdLade("C"c)
        End If
    End Sub

    Private Sub CmbGvsdDatei_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmbGvsdDatei.TextChanged
        ' The list file name is the data file path with ".txt" appended, e.g. "C:\gen\a.gvsd"
        ' gives "C:\gen\a.gvsd.txt".
        sListFile = cmbGvsdDatei.Text & ".txt"
    End Sub

    ''' <summary>
    ''' Keeps the combo box as a most-recent list with each path at most once; a path that no longer
    ''' exists leaves the list untouched.
    ''' </summary>
    Private Sub Add1CmbGvsdDatei(ByVal sTxt As String)
        If File.Exists(sTxt) Then
            If cmbGvsdDatei.Items.Count = 0 Then
                cmbGvsdDatei.Items.Add(sTxt)
            Else
                ' The loop runs backwards so RemoveAt does not shift entries that have not been
                ' checked yet.
                For i As Integer = cmbGvsdDatei.Items.Count - 1 To 0 Step -1
                    If cmbGvsdDatei.Items(i) = sTxt Then
                        cmbGvsdDatei.Items.RemoveAt(i)
                    End If
                Next i
                cmbGvsdDatei.Items.Insert(0, sTxt)
            End If
            cmbGvsdDatei.SelectedIndex = 0
        End If
    End Sub

    Private Sub CmdGvsdSpeicher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdGvsdSpeicher.Click
        GvsdSpeicher()
    End Sub

#End Region

#Region " Vergleichsdaten-Teil-Datensätze"

    Private Sub LstDate1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles lstDate1.SelectedIndexChanged
        ListRecord(lstDate1.SelectedItem)
    End Sub

    Private Sub LstDate2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles lstDate2.SelectedIndexChanged
        ListRecord(lstDate2.SelectedItem)
    End Sub

    Private Sub ListRecord(ByVal sLin As String)
        Dim iDatLeng As Integer = sLin.IndexOf(" @")
        Dim iStart As Integer
        Dim sId As String
        Dim txt As String = ""
        Dim tCode As String

        ' A " @" at position 4 or lower leaves no room for a tag code, so such lines are ignored.
        If iDatLeng > 4 Then
            sId = Base.GetIdNo(sLin)
            tCode = sLin.Substring(2, iDatLeng - 2)
            ' NOTE and SOUR records have their own parallel id and text arrays; every other tag is
            ' searched in the aOthr arrays.
            Select Case tCode
                Case "NOTE"
                    iStart = aNoteId.IndexOf(sId)
                    ' The first character of the stored text is dropped before the text is split
                    ' into lines.
                    If iStart > -1 Then txt = aNoteDat(iStart).ToString.Remove(0, 1)
                Case "SOUR"
                    iStart = aSourId.IndexOf(sId)
                    If iStart > -1 Then txt = aSourDat(iStart).ToString.Remove(0, 1)
                Case Else
                    iStart = aOthrId.IndexOf(sId)
                    If iStart > -1 Then txt = aOthrDat(iStart).ToString.Remove(0, 1)
            End Select

            If txt <> "" Then
                Dim nForm As FrmShowRec = New FrmShowRec
                ' A fixed-width font at the list's size keeps GEDCOM level indentation aligned as
                ' in the main lists.
                nForm.lstShow.Font = New Drawing.Font("Courier New", lstDate1.Font.Size)
                nForm.Text = lFd(4) & " - " & sId
                nForm.lstShow.BeginUpdate()
                nForm.lstShow.Items.Clear()
                ' Stored records separate their lines with ¤, so each line becomes one list entry.
                nForm.lstShow.Items.AddRange(txt.Split(New Char() {"¤"c}))
                nForm.lstShow.EndUpdate()
                nForm.Show()
            End If
        End If
    End Sub
#End Region

#Region " GVSD Form"
    Private Sub CmdInitGvsd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdInitGvsd.Click
        Gvsd.InitGvsdForm()
    End Sub

#End Region

    ''' <summary>
    ''' Calls Base.ExtractGedGdz with four message texts; a non-empty result means failure, its
    ''' first character is a code and the rest is the message text.
    ''' </summary>
    Public Sub Prepare_Ged_Gdz()
        Dim sRet As String = ""
        Dim sGdz As String() = New String() _
               {lMb(103) & lMb(104),
                lMb(103) & lMb(105),
                lMb(103) & lMb(97),
                                     lMb(107)}
        sRet = Base.ExtractGedGdz(sDatFile, sGedFile, boGdz, sGdz)
        boGdzErr = (sRet.Length > 0)
        If boGdzErr Then
            txtGedDatei.BackColor = Color.Pink
            WriteTss(Base.InsDat(lMb(33), "ged", "", "", ""))
            ' Code "2" marks a failure that is reported only in the status bar, without a message
            ' box.
            If sRet(0) <> "2"c Then
                MessageBox.Show(sRet.Substring(1), lMb(102), _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            sRet = ""
        Else
            txtGedDatei.BackColor = SystemColors.Control
            WriteTss("")
        End If
    End Sub

    ''' <summary>
    ''' Adds the typed name to the skip list unless it is already there; a duplicate keeps the text
    ''' and shows a notice.
    ''' </summary>
    Private Sub CmdAddNameSkip_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmdAddSkipName.Click
        Dim sTxt As String = txtSkipName.Text
        If sTxt.Length = 0 Then Exit Sub
        ' Rebuilds aNameSkip from the list and sorts it, which BinarySearch needs for a correct
        ' result.
        GetNameSkip()

        If aNameSkip.BinarySearch(sTxt) > -1 Then
            WriteTss(lMs(17))
        Else
            lstSkipName.Items.Add(sTxt)
            txtSkipName.Text = ""
        End If

    End Sub

    Private Sub CmdDelAllNameSkip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelAllSkipName.Click
        lstSkipName.Items.Clear()
    End Sub

    ''' <summary>
    ''' Only the first selected entry is removed, even if several are selected.
    ''' </summary>
    Private Sub CmdDelSelNameSkip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelSelSkipName.Click
        If lstSkipName.SelectedItems.Count > 0 Then
            lstSkipName.Items.RemoveAt(lstSkipName.SelectedIndices(0))
        End If
    End Sub

    Private Sub ChkDateEventFT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles chkDateBirtFT.CheckedChanged, chkDateChrFT.CheckedChanged,
                chkDateDeatFT.CheckedChanged, chkDateBuriFT.CheckedChanged
        ' The panels with further date options matter only while at least one of the four event
        ' checks is on.
        pnlDateFT.Enabled = (chkDateBirtFT.Checked OrElse chkDateChrFT.Checked OrElse chkDateDeatFT.Checked OrElse chkDateBuriFT.Checked)
        pnlDateRela.Enabled = pnlDateFT.Enabled
    End Sub

    ''' <summary>
    ''' BC1 and BC2 exclude each other and BCDB; unchecking them here raises their own handlers,
    ''' which refresh the dependent controls again.
    ''' </summary>
    Private Sub ChkMissDatesBC1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMissDatesBC1.CheckedChanged
        If chkMissDatesBC1.Checked Then
            chkMissDatesBC2.Checked = False
            chkMissDatesBCDB.Checked = False
        End If
        ' The tag option is usable only when at least one of the four missing-date checks is on.
        chkMissDatesTag.Enabled = (chkMissDatesDB1.Checked OrElse chkMissDatesDB2.Checked OrElse chkMissDatesBC1.Checked OrElse chkMissDatesBC2.Checked)
    End Sub

    Private Sub ChkMissDatesBC2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMissDatesBC2.CheckedChanged
        If chkMissDatesBC2.Checked Then
            chkMissDatesBC1.Checked = False
            chkMissDatesBCDB.Checked = False
        End If
        chkMissDatesTag.Enabled = (chkMissDatesDB1.Checked OrElse chkMissDatesDB2.Checked OrElse chkMissDatesBC1.Checked OrElse chkMissDatesBC2.Checked)
    End Sub

    Private Sub ChkMissDatesDB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMissDatesDB1.CheckedChanged
        If chkMissDatesDB1.Checked Then
            chkMissDatesDB2.Checked = False
            chkMissDatesBCDB.Checked = False
        End If
        pnlMissDatesDB11.Enabled = (chkMissDatesDB1.Checked OrElse chkMissDatesDB2.Checked)
        chkMissDatesTag.Enabled = (chkMissDatesDB1.Checked OrElse chkMissDatesDB2.Checked OrElse chkMissDatesBC1.Checked OrElse chkMissDatesBC2.Checked)
    End Sub

    Private Sub ChkMissDatesDB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMissDatesDB2.CheckedChanged
        If chkMissDatesDB2.Checked Then
            chkMissDatesDB1.Checked = False
            chkMissDatesBCDB.Checked = False
        End If
        pnlMissDatesDB11.Enabled = (chkMissDatesDB1.Checked OrElse chkMissDatesDB2.Checked)
        chkMissDatesTag.Enabled = (chkMissDatesDB1.Checked OrElse chkMissDatesDB2.Checked OrElse chkMissDatesBC1.Checked OrElse chkMissDatesBC2.Checked)
    End Sub

    Private Sub ChkMissDatesBCDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMissDatesBCDB.CheckedChanged
        ' BCDB excludes all four other missing-date options, so it clears every one of them.
        If chkMissDatesBCDB.Checked Then
            chkMissDatesBC1.Checked = False
            chkMissDatesBC2.Checked = False
            chkMissDatesDB1.Checked = False
            chkMissDatesDB2.Checked = False
        End If
        chkMissDatesTag.Enabled = (chkMissDatesDB1.Checked OrElse chkMissDatesDB2.Checked OrElse chkMissDatesBC1.Checked OrElse chkMissDatesBC2.Checked)
        ' Even with another option still on, the tag option stays disabled while BCDB is checked.
        chkMissDatesTag.Enabled = chkMissDatesTag.Enabled AndAlso Not chkMissDatesBCDB.Checked
    End Sub

    Private Sub ChkMissDatesDB11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMissDatesDB11.CheckedChanged
        ' The number field needs both its own checkbox and an enabled surrounding panel.
        nudMissDatesDB.Enabled = pnlMissDatesDB11.Enabled AndAlso chkMissDatesDB11.Checked
    End Sub

    Private Sub ChkMissDatesSurn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMissDatesSurn.CheckedChanged
        pnlMissDatesSurn.Enabled = chkMissDatesSurn.Checked
    End Sub

    Private Sub ChkMoTa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkDateDeBu.CheckedChanged, chkDateBiCh.CheckedChanged,
                chkDateBiDeF.CheckedChanged, chkDateBiBiS.CheckedChanged
        ' The skip option applies only to the four comparisons handled here, so it is enabled only
        ' while one of them is on.
        chkSkipMoTa.Enabled = (chkDateBiDeF.Checked OrElse chkDateBiBiS.Checked OrElse chkDateBiCh.Checked OrElse chkDateDeBu.Checked)
    End Sub

    Private Sub ChkDateEvDeBi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkAgeAsso.CheckedChanged, chkDateEvDe.CheckedChanged, chkDateEvBi.CheckedChanged
        pnlAgeAsso.Enabled = chkAgeAsso.Checked
        ' The skip groups are shared by the death, birth and association checks, so either group
        ' is enabled while any of the three is on.
        grpDateSkip.Enabled = (chkDateEvDe.Checked OrElse chkDateEvBi.Checked OrElse chkAgeAsso.Checked)
        grpRelaSkip.Enabled = grpDateSkip.Enabled
    End Sub

    Private Sub ChkDateMarr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkDateMarr.CheckedChanged
        grpTagDateMarr.Enabled = chkDateMarr.Checked
        grpTypDateMarr.Enabled = chkDateMarr.Checked
        cmdDateMarr.Enabled = chkDateMarr.Checked
    End Sub

    Private Sub ChkChangeDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkChangeDate.CheckedChanged
        pnlChangeDate.Enabled = chkChangeDate.Checked
    End Sub

    Private Sub ChkMultEF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
          Handles chkMultEF.CheckedChanged
        pnlMultEfSkip.Enabled = chkMultEF.Checked
    End Sub

    Private Sub ChkMultTag1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMultTag1.CheckedChanged
        ' Tag1 and Oth exclude each other: checking one disables the other's checkbox instead of
        ' unchecking it.
        txtMultTag1.Enabled = chkMultTag1.Checked
        chkMultOth.Enabled = Not chkMultTag1.Checked
    End Sub

    Private Sub ChkMultOth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMultOth.CheckedChanged
        pnlMultOthSkip.Enabled = chkMultOth.Checked
        chkMultTag1.Enabled = Not chkMultOth.Checked
    End Sub

    Private Sub TxtDateMarrBef_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagDateMarrBef.TextChanged
        ' Text that PrepTagName would change, e.g. "birt;deat" becoming "BIRT;DEAT", is marked red
        ' as an invalid tag list.
        lblTagDateMarr1.ForeColor = IIf(txtTagDateMarrBef.Text = PrepTagName(txtTagDateMarrBef.Text),
                                        SystemColors.ControlText, Color.Red)
        SetMsgColor()
    End Sub

    Private Sub TxtDateMarrAft_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagDateMarrAft.TextChanged
        lblTagDateMarr2.ForeColor = IIf(txtTagDateMarrAft.Text = PrepTagName(txtTagDateMarrAft.Text),
                                        SystemColors.ControlText, Color.Red)
        SetMsgColor()
    End Sub

    Private Sub TxtDateSkip_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtDateSkip1.TextChanged, txtDateSkip2.TextChanged
        txtDateSkip1.ForeColor = IIf(txtDateSkip1.Text = PrepTagName(txtDateSkip1.Text),
                                     SystemColors.ControlText, Color.Red)
        txtDateSkip2.ForeColor = IIf(txtDateSkip2.Text = PrepTagName(txtDateSkip2.Text),
                                     SystemColors.ControlText, Color.Red)
        SetMsgColor()
    End Sub

    ''' <summary>
    ''' Turns the shared explanation label red while any of the four tag inputs is red, otherwise
    ''' dark orange.
    ''' </summary>
    Private Sub SetMsgColor()
        ' Colors are compared by their text form; Color.Red gives "Color [Red]".
        If lblTagDateMarr1.ForeColor.ToString = "Color [Red]" _
            OrElse lblTagDateMarr2.ForeColor.ToString = "Color [Red]" _
            OrElse txtDateSkip1.ForeColor.ToString = "Color [Red]" _
            OrElse txtDateSkip2.ForeColor.ToString = "Color [Red]" Then
            lblDateTagsExp.ForeColor = Color.Red
        Else
            lblDateTagsExp.ForeColor = Color.DarkOrange
        End If
    End Sub

    Private Sub TxtChangeDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles txtChangeDate.TextChanged
        lblChangeDate.ForeColor = IIf(txtChangeDate.Text = PrepTagName(txtChangeDate.Text),
                                      SystemColors.ControlText, Color.Red)
    End Sub

    Private Sub TxtMultOthSkip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles txtMultOthSkip.TextChanged
        lblMultOthSkip.ForeColor = IIf(txtMultOthSkip.Text = PrepTagName(txtMultOthSkip.Text), _
                                       SystemColors.ControlText, Color.Red)
    End Sub

    Private Sub TxtSkipName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSkipName.GotFocus
        WriteTss("")
    End Sub

    ''' <summary>
    ''' While a name is typed but not yet added, validation is blocked and a hint is shown, so a
    ''' pending name is not silently left out.
    ''' </summary>
    Private Sub TxtSkipName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSkipName.TextChanged
        cmdValid.Enabled = (txtSkipName.Text = "")
        WriteTss(IIf(txtSkipName.Text = "", "", lMb(79)))
    End Sub

#Region "Hilfs-Prozeduren"

    ''' <summary>
    ''' Upper-cases the text and keeps only A-Z, digits, underscore and semicolon, e.g. "Birt; Deat"
    ''' gives "BIRT;DEAT"; an empty input is returned unchanged.
    ''' </summary>
    Public Function PrepTagName(ByVal sTxt As String) As String
        Dim len As Integer = sTxt.Length
        If len > 0 Then
            Dim tzs1 As String = sTxt.ToUpper
            sTxt = ""
            Dim i As Integer
            For i = 0 To len - 1
                If tzs1(i) Like "[A-Z_0-9;]" Then
                    sTxt = sTxt & tzs1(i)
                End If
            Next
        End If
        Return sTxt

    End Function

    ''' <summary>
    ''' Fills aNameSkip from the list box, skipping empty entries, and sorts it so BinarySearch can
    ''' be used on it.
    ''' </summary>
    Private Sub GetNameSkip()
        Dim len As Integer = lstSkipName.Items.Count
        aNameSkip.Clear()
        If len > 0 Then
            For i = 0 To len - 1
                If lstSkipName.Items(i).length > 0 Then
                    aNameSkip.Add(lstSkipName.Items(i))
                End If
            Next
            aNameSkip.Sort()
        End If

    End Sub

    ''' <summary>
    ''' Splits a semicolon-separated tag list into arr, replacing its previous contents and skipping
    ''' empty parts, so "BIRT;;DEAT" yields two entries; typ chooses the GEDCOM level prefix and
    ''' which tags are left out.
    ''' </summary>
    Private Sub TextBox2ArrayList(ByVal sTxt As String, ByRef arr As ArrayList, ByVal typ As Char)
        Dim tzs() As String = sTxt.Split(New [Char]() {";"c})
        Dim len As Integer = tzs.Length
        Dim i As Integer
        arr.Clear()
        If len > 0 Then
            Select Case typ
                ' "C" entries start with ¤ so they match a level-1 line inside a record text whose
                ' lines are joined with ¤.
                Case "C"c
                    For i = 0 To len - 1
                        If tzs(i).Length > 0 Then
                            arr.Add("¤1 " & tzs(i))
                        End If
                    Next
                ' "M" drops CHAN, FAMS and CHIL, e.g. "BIRT;CHAN" gives only "1 BIRT".
                Case "M"c
                    For i = 0 To len - 1
                        If tzs(i).Length > 0 _
                            AndAlso tzs(i) <> "CHAN" _
                            AndAlso tzs(i) <> "FAMS" _
                            AndAlso tzs(i) <> "CHIL" Then
                            arr.Add("1 " & tzs(i))
                        End If
                    Next
                ' "1" drops CHAN, CREM and _CREAT.
                Case "1"c
                    For i = 0 To len - 1
                        If tzs(i).Length > 0 _
                            AndAlso tzs(i) <> "CHAN" _
                            AndAlso tzs(i) <> "CREM" _
                            AndAlso tzs(i) <> "_CREAT" Then
                            arr.Add("1 " & tzs(i))
                        End If
                    Next
                Case "2"c
                    For i = 0 To len - 1
                        If tzs(i).Length > 0 Then
                            arr.Add("2 " & tzs(i))
                        End If
                    Next
                ' "T", "Y" and "F" keep the parts as typed, without a level prefix.
                Case "T"c
                    For i = 0 To len - 1
                        If tzs(i).Length > 0 Then
                            arr.Add(tzs(i))
                        End If
                    Next
                Case "Y"c
                    For i = 0 To len - 1
                        If tzs(i).Length > 0 Then
                            arr.Add(tzs(i))
                        End If
                    Next
                Case "F"c
                    For i = 0 To len - 1
                        If tzs(i).Length > 0 Then
                            arr.Add(tzs(i))
                        End If
                    Next
                Case "G"c
                    For i = 0 To len - 1
                        If tzs(i).Length > 0 Then
                            arr.Add("1 " & tzs(i))
                        End If
                    Next
            End Select
            ' Sorted so the lists can be searched with BinarySearch; a typ not listed above leaves
            ' arr empty.
            arr.Sort()
        End If
    End Sub

    Private Sub CmdInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInfo.Click
        MessageBox.Show(Base.InsDat(lMb(47), sAppDir, sGedIniDir, "", ""), lMb(46) & lMs(91), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Shows the description of the selected output item, found by its first two characters in
    ''' sDatFC and read from the parallel array sDatFcDesc; an unknown code leaves the label
    ''' unchanged.
    ''' </summary>
    Private Sub LstDataOut_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDataOut.SelectedIndexChanged
        If lstDataOut.SelectedItems.Count > 0 Then
            Dim index As Integer = lstDataOut.SelectedIndices(0)
            Dim cTxt As String
            Dim select0 As Integer
            cTxt = lstDataOut.Items(index)
            select0 = Array.IndexOf(sDatFC, cTxt.Substring(0, 2))
            If select0 > -1 Then
                lblDataOut.Text = sDatFcDesc(select0)
            End If
        End If

    End Sub

#End Region


End Class
