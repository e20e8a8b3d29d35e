' Provides the validator form's status-bar, progress-bar and log-list output, reads and writes the
' NoDat file, finishes the HTML date report and saves the Gvsd data. GetNodaData sorts the NoDat
' file into three shared lists: "//" lines that start with the lMs(83) marker go to arrFiNaNoDat,
' other "//" lines go to arrVersNoDat, and the rest go to arrNoDat. PutNodaData writes those lists
' back in the same order: version lines, then file-name lines, then data. InitNodaData empties the
' lists and resets iNoDat; GetNodaData only appends.
Imports System.IO
Imports System.Text
Imports OFB_Base.Exten
Imports OFB_Base

Partial Friend Class GedVal
    Inherits System.Windows.Forms.Form

    '******  local Variable

    '--- PRIVAT -----


    Public Shared sAppDir As String

    '--- GedcomDaten ---
    Public Shared sDatFile As String
    ''' <summary>
    ''' sNoDatFile is read by GetNodaData, and PutNodaData backs it up and then overwrites it.
    ''' </summary>
    Public Shared sNoDatFile As String
    Public Shared sHomeP As String

    '*******  Variablen allgemein (.vb)
    Public Shared lFd() As String
    Public Shared MskOld() As String

    ''' <summary>
    ''' GvsdSpeicher writes through Gvsd and then hands MskOld to it for the masked output.
    ''' </summary>
    Public Shared Gvsd As GvsdInOut

    ''' <summary>
    ''' The bar is shown only when max exceeds limit, so max 500 with limit 1000 hides it; a limit
    ''' of 0 or less leaves visibility unchanged.
    ''' </summary>
    Public Sub PrbInit(ByVal max As Integer, ByVal limit As Integer)
        prbMain.Value = 0
        If limit > 0 Then
            prbMain.Visible = (max > limit)
        End If
        prbMain.Maximum = max
    End Sub

    ''' <summary>
    ''' An idx of 99 or more skips the status text; clamping to Maximum avoids the range exception
    ''' ProgressBar raises above Maximum, and DoEvents lets the form repaint inside long loops.
    ''' </summary>
    Public Sub PrbStep(ByVal idx As Integer, ByVal i As Integer)
        If idx < 99 Then WriteTss(lMs(idx) & i.ToString("#,##0") & " (=> " & iRecId.ToString("#,##0") & ")")
        prbMain.Value = Math.Min(i, prbMain.Maximum)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Every text goes to the log file, but the list box gets lines only while iAnzGd is below
    ''' iMaxOut; only calls with boDate count, and the call that reaches iMaxOut adds lMs(103) once.
    ''' Any exception is swallowed.
    ''' </summary>
    Public Sub WriteOut(ByVal sTxt As String, Optional ByVal boDate As Boolean = False)
        Dim sArr() As String
        Dim i As Integer
        Try
            oLogFile.WriteLine(sTxt)
            If iAnzGd < iMaxOut Then
                ' CRLF becomes ¤ so a multi-line text fills several list rows; a literal ¤ in the
                ' text splits too.
                sArr = sTxt.Replace(vbCrLf, "¤").Split("¤")
                For i = 0 To sArr.Length - 1
                    lstOut.Items.Add(sArr(i))
                Next
                If boDate Then
                    iAnzGd += 1
                    If iAnzGd = iMaxOut Then
                        sArr = lMs(103).Replace(vbCrLf, "¤").Split("¤")
                        For i = 0 To sArr.Length - 1
                            lstOut.Items.Add(sArr(i))
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A leading "!" or "?" shows the rest in tssLabel in red or highlight colour, and "|" or "$"
    ''' does the same in tssLabelB; the prefix is dropped and a space added, so "!Fehler" becomes "
    ''' Fehler" in red. An empty text just clears both labels.
    ''' </summary>
    Public Sub WriteTss(ByVal sTxt As String)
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
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The list keeps at most iMin+10 entries and never removes the first iMin. For "M", the first
    ''' 2 stay and the 13th add removes index 2; any other type keeps 10 and drops index 0.
    ''' </summary>
    Public Sub TrimDatDup(ByRef aDat As ArrayList, ByVal sTxt As String, ByVal cTyp As Char)
        Dim iMin As Byte = CByte(IIf(cTyp = "M", 2, 0))
        Dim iMax As Byte = CByte(iMin + 10)
        aDat.Add(sTxt)
        If aDat.Count > iMax Then aDat.RemoveAt(iMin)        '--- Array reduzieren
    End Sub

    Public Sub GetNodaData()
        Dim sLine As String
        '--- in die ArrayList arrNoDat	einlesen und ohne \n etc
        oFiR = New System.IO.StreamReader(sNoDatFile, System.Text.Encoding.UTF8)
        WriteTss("")
        sLine = oFiR.ReadLine
        ' An empty file shows an error and returns without changing the lists or counters.
        If sLine Is Nothing Then
            MessageBox.Show(Base.InsDat(lMb(20), "noda", "", "", ""), Base.InsDat(lMb(17), "noda", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            oFiR.Close()
            Exit Sub
        End If
        Do While Not sLine Is Nothing
            If sLine.Length > 0 Then
                ' Empty lines are skipped here, so PutNodaData does not write them back.
                If sLine.StartsWith("//") Then
                    If sLine.StartsWith("// " & lMs(83)) Then
                        TrimDatDup(arrFiNaNoDat, sLine, "F"c)
                    Else
                        TrimDatDup(arrVersNoDat, sLine, "M"c)
                    End If
                Else
                    arrNoDat.Add(sLine)
                End If
            End If
            sLine = oFiR.ReadLine
        Loop
        oFiR.Close()
        ' The count includes anything left in arrNoDat from before, since this method never clears
        ' it.
        iNoDat = arrNoDat.Count
        cmdNoDat.Text = "NoDat: " & CStr(iNoDat)
        lblNoDatInFile.Text = CStr(iNoDat) & lMs(88)
        WriteTss(Base.InsDat(lMs(2), "noda", "", "", ""))
    End Sub

    Public Sub InitNodaData()
        arrNoDat.Clear()
        iNoDat = 0
        cmdNoDat.Text = "NoDat: " & CStr(iNoDat)
        lblNoDatInFile.Text = CStr(iNoDat) & lMs(88)
        arrFiNaNoDat.Clear()
        arrVersNoDat.Clear()
        boAddNoDat = False
    End Sub

    Public Sub PutNodaData()
        Dim i As Integer
        Dim sFiNa As String
        Dim oFiW As System.IO.StreamWriter = Nothing
        Try
            FileBackup(sNoDatFile)
            oFiW = New System.IO.StreamWriter(sNoDatFile, False, System.Text.Encoding.UTF8)
            ' With no version lines, two new header lines with the current time are written.
            ' Otherwise the old lines are copied, and a change line is added only when boAddNoDat
            ' is set.
            If arrVersNoDat.Count = 0 Then
                oFiW.WriteLine("// " & lMs(90) & Now)
                oFiW.WriteLine("// " & Base.InsDat(lMb(16), PgmName, "", "", "") & " 5.2.0")
            Else
                For i = 0 To arrVersNoDat.Count - 1
                    oFiW.WriteLine(arrVersNoDat(i))
                Next
                If boAddNoDat Then
                    oFiW.WriteLine("// " & lMs(82) & Now & " 5.2.0")
                End If
            End If
            If arrFiNaNoDat.Count > 0 Then
                For i = 0 To arrFiNaNoDat.Count - 1
                    oFiW.WriteLine(arrFiNaNoDat(i))
                Next
            End If
            ' The current data-file/Gvsd pair is added only if this exact string is not already
            ' among the loaded file-name lines.
            sFiNa = "// " & lMs(83) & sDatFile & " + " & cmbGvsdDatei.Text
            If -1 = arrFiNaNoDat.IndexOf(sFiNa) Then
                oFiW.WriteLine(sFiNa)
            End If
            ' Only the first iNoDat entries are written, so iNoDat must match arrNoDat.Count.
            If iNoDat > 0 Then
                For i = 0 To iNoDat - 1
                    oFiW.WriteLine(arrNoDat(i))
                Next
            End If
            oFiW.Close()
            boAddNoDat = False
            lblNoDatInFile.Text = CStr(iNoDat) & lMs(88)
            WriteTss(lMb(29))
        Catch ex As Exception
            ' Errors from closing the writer are ignored so the error message still appears.
            If oFiW IsNot Nothing Then
                Try
                    oFiW.Close()
                Catch
                End Try
            End If
            WriteTss(lMs(4))
            MessageBox.Show(Base.InsDat(lMb(6), "PutNodaData", "StreamWriter", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The footer uses the form title after " - " as the file name. For "GedVal - a.ged", iPos is 6
    ''' and Remove(0, 9) leaves "a.ged". With no " - ", the name stays empty.
    ''' </summary>
    Public Sub DateLiFuss()
        Dim sFoNa As String = ""
        Dim iPos As Integer = Text.IndexOf(" - ")
        Try
            oFiDate.WriteLine("</tbody></table>")
            oFiDate.WriteLine("<hr size=""4"" width=""80%"">")
            oFiDate.WriteLine("<!-- V: 5.2.0 -->")
            oFiDate.WriteLine("<div align=""center""><p><span style=""font-size:smaller""><i>")
            If iPos > 0 Then sFoNa = Text.Remove(0, iPos + 3)

            oFiDate.WriteLine(Base.InsDat(lMs(10), sFoNa, "<a href=""" & sHomeP & "", """ target=""_blank"">" & PgmName & "</a> 5.2.0 &copy; Max Mustermann", ""))
            oFiDate.WriteLine("</i></span></p></div></body></html>")
            oFiDate.Close()
            boDateFile = True
        Catch ex As Exception
            If oFiDate IsNot Nothing Then
                Try
                    oFiDate.Close()
                Catch
                End Try
            End If
            ' boDateFile is set on failure too, as on the success path.
            boDateFile = True
            WriteTss(lMs(4))
            MessageBox.Show(Base.InsDat(lMb(6), "DateLiFuss", "StreamWriter", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub GvsdSpeicher()
        Dim sOldGvsd As String = sGvsdFileLoaded

        WriteTss("")
        ' The dialog opens at the loaded file's folder, or at sBaseDir when nothing is loaded.
        If sGvsdFileLoaded.Length > 0 Then
            fileSave.FileName = sGvsdFileLoaded
            fileSave.InitialDirectory = Path.GetDirectoryName(sGvsdFileLoaded)
        Else
            fileSave.FileName = ""
            fileSave.InitialDirectory = sBaseDir
        End If
        fileSave.Filter = lFd(1)
        Try

            If fileSave.ShowDialog() = DialogResult.OK Then
                ' Saving into the program folder is refused with a status message and nothing is
                ' written.
                If Base.CheckPgmFolder(fileSave.FileName, sAppDir, lMb(87), lMb(10)) Then ' ("FullName, appDir, "Nicht im PrgDir speichern!", "Das ist verboten")
                    WriteTss(Base.InsDat(lMb(88), Path.GetDirectoryName(fileSave.FileName), "", "", ""))
                    WriteTss(lMb(26))
                Else
                    sGvsdFileLoaded = fileSave.FileName
                    Gvsd.WriteGvsdData(fileSave.FileName)     '--- Schreiben der Gedcom-Daten
                    Gvsd.TransMaskGvsdData(MskOld)       '--- für die Maskierte Ausgabe in PrbGeVal
                    ' boLoad is false only while the new file is added to the combo box, which
                    ' happens only when the chosen name differs from the previous one.
                    boLoad = False
                    If sOldGvsd <> sGvsdFileLoaded Then
                        Add1CmbGvsdDatei(fileSave.FileName)     '--- entfernt Ext (in PrbGvsd)
                    End If
                    boLoad = True
                End If
            Else
                WriteTss(lMb(26)) '"!Speichern abgebrochen"
            End If
        Catch ex As Exception
            WriteTss(lMs(4))
            MessageBox.Show(Base.InsDat(lMb(6), "GvsdSpeicher", "Streamwriter", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Refresh()
        End Try
    End Sub 'Sub GvsdSpeicher

    Public Sub FillSkipName(ByVal sArr() As String)
        ' Splitting an empty string gives one empty element; that case returns with the list left
        ' cleared.
        Dim iMax As Integer = sArr.Length
        Dim i As Integer
        lstSkipName.Items.Clear()
        If iMax > 0 Then
            '--- verhindert Abbruch
            If iMax = 1 AndAlso sArr(0).Length = 0 Then Exit Sub
            For i = 0 To iMax - 1
                lstSkipName.Items.Add(sArr(i))
            Next
        End If
    End Sub

    Private Sub CmdEditDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditDef.Click
        ' ListGvsd runs first, then sListFile is opened in the editor.
        ListGvsd()
        Base.EditFile(sListFile, sLogTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdDelDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelDef.Click
        ' The file is deleted only when the path is non-empty and the file exists; a failed delete
        ' shows the exception text.
        If sListFile.Length > 0 Then
            If IO.File.Exists(sListFile) Then
                Try
                    IO.File.Delete(sListFile)
                    WriteTss(Base.InsDat(lMb(85), sListFile, "", "", ""))
                Catch ex As Exception
                    MessageBox.Show(Base.InsDat(lMb(6), "cmdDelList", "File.Delete(" & sListFile & ")", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

End Class
