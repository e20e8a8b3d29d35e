' Prepares the output folder for a generated family book and supports restarting the index list
' and the statistics output without a full run. CheckTransGrafik copies the symbol, map, logo and
' extra files from the application's img folder into sAusPath. It returns True only when the user
' declines or cancels at one of its prompts. CodierAutor builds an HTML comment from the author
' name and version. PrepId2RecData builds two sorted record lists from iDaI. Check4Restart
' compares the stored mask values MskResO with freshly read MskResN before CmdVzlRestart_Click
' reruns AusV.AusVerzeichnis.
Imports System.IO
Imports OFB_Base.OFB_Base

Partial Public Class OFB
    Inherits System.Windows.Forms.Form

    Public Shared sLogoFile As String   ' logopfad (wird in IndexLst verwendet)
    Public Shared MskMax As Integer
    ''' <summary>
    ''' Check4Restart compares this array with MskResN at indices 0 to MskMax, so both need at least
    ''' MskMax+1 entries.
    ''' </summary>
    Public Shared MskResO() As String   ' 0-based Werte Masken Ini-Output (Original)
    Public Shared MskResN() As String   ' 0-based Werte Masken Output (Neu+Final)

    Public Shared AusS As AusStat           ' Sub für Ausgabe der Statistik
    Public Shared AusV As AusVl             ' Sub für Ausgabe der Verzeichniss
    Public Shared Ofd As OfdInOut           ' Class für Ofer-Formular

    Public Shared IdxFrm As FrmDeckblatt            ' Index
    Public Shared PrFrm As FrmPrintOpt              ' Printing

    ''' <summary>
    ''' CheckTransGrafik reads slots 0 to 3 through iColOpt, and each stored value indexes the
    ''' twelve colour suffixes in sSymbMid.
    ''' </summary>
    Public Shared bSymbCol() As Integer     ' Farben pro Datengruppe

    ''' <summary>
    ''' Only index 0 is read here: when it is set, CheckTransGrafik copies the map service icons.
    ''' </summary>
    Public Shared boPlaces() As Boolean     ' 0: Places; 1: Adr; 2: Bur; 3: Rst
    ''' <summary>
    ''' Rows 1 and 2 hold the per-record sort keys that PrepId2RecData copies, one column per record
    ''' from 0 to iRecId-1.
    ''' </summary>
    Public Shared iDaI(,) As Integer       ' Array mit Data-Data (nummerischer)
    ''' <summary>
    ''' Row 0 holds the record index and row 1 holds the key; PrepId2RecData sorts the array on
    ''' these keys.
    ''' </summary>
    Public Shared iD2RpV(,) As Integer     ' sortierte Liste RecIds nach Vorname
    Public Shared iD2RpM(,) As Integer     ' sortierte Liste RecIds nach Mädchenname

    Private Function CheckTransGrafik() As Boolean
        Dim i As Integer
        Dim sAppDirS As String
        Dim sAppDirG As String
        Dim sGrafFehl As String = ""
        Dim boGrafOk As Boolean = False
        Dim boFerror As Boolean

        ' Earlier generated graphics are removed from the output folder first, so a run that
        ' copies fewer symbols leaves no stale ones behind.
        Base.DeleteFiles(sAusPath, sGenGr)
        CheckTransGrafik = False
        ' (1) Grafiken kopieren, wenn notwendig
        sAppDirS = sAppDir + "\"
        sAppDirG = sAppDirS + "img\"
        If File.Exists(sAppDirS + "ofb1.gif") Then File.Delete(sAppDirS + "ofb1.gif")
        If File.Exists(sAppDirS + "1.gif") Then File.Delete(sAppDirS + "1.gif")
        ' The presence of img\1.gif is the only test of whether the graphics are installed.
        If File.Exists(sAppDirG + "1.gif") Then   ' Grafiken sind installiert
            boGrafOk = True
        Else   ' Grafiken fehlen (oder sonstige Fehler)
            ' If the user answers Yes, the run continues without symbols; 1.gif is recorded as
            ' missing, so bGzFrm and bSexFrm are reset further down.
            Dim MyMsgBoxResult As DialogResult = MessageBox.Show(lMs(NoLic4), lMb(18), MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If MyMsgBoxResult = DialogResult.No Then
                CheckTransGrafik = True
                GoTo NoTransGrafik
            End If
            sGrafFehl = "1.gif"
            Refresh()
        End If
        If boGrafOk Then      ' Grafiken sind installiert und werden kopiert
            Base.DeleteFiles(sAppDirS, sGenGr)
            If boPrnt Then
                ' For printing, symbols are needed only if at least one graphic option on the
                ' print form is selected.
                boGrafOk = PrFrm.rdbBiGr.Checked OrElse PrFrm.rdbChGr.Checked OrElse PrFrm.rdbDeGr.Checked _
                           OrElse PrFrm.rdbBuGr.Checked OrElse PrFrm.rdbDaGr.Checked OrElse PrFrm.rdbMaGr.Checked _
                           OrElse PrFrm.rdbDiGr.Checked OrElse PrFrm.rdbPmGr.Checked OrElse PrFrm.rdbPdGr.Checked _
                           OrElse PrFrm.rdbMalGr.Checked OrElse PrFrm.rdbFemGr.Checked
            Else
                ' Outside printing, symbols are needed when bGzFrm is 2 or bSexFrm is 1; 1.gif
                ' below is copied in either case.
                boGrafOk = bGzFrm = 2 OrElse bSexFrm = 1
                If Not File.Exists(sAusPath + "1.gif") Then
                    ' Retry repeats the copy until it succeeds; Cancel leaves the function with
                    ' True.
                    Do
                        boFerror = False
                        Try
                            File.Copy(sAppDirG + "1.gif", sAusPath + "1.gif", True)
                            CheckTransGrafik = False
                        Catch ex As Exception
                            Dim MyMsgBoxResult1 As DialogResult
                            MyMsgBoxResult1 = MessageBox.Show(ex.Message + lMb(58) + lMb(59), lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                            If MyMsgBoxResult1 = DialogResult.Cancel Then
                                CheckTransGrafik = True
                                GoTo NoTransGrafik
                            Else
                                boFerror = True
                            End If
                        End Try
                    Loop Until Not boFerror
                End If
            End If
            If boGrafOk Then
                ' Maps each sGenGr entry to a bSymbCol slot, so sGenGr may hold at most 11 names.
                Dim iColOpt() As Integer = {2, 2, 2, 2, 3, 3, 3, 3, 0, 1, 2}
                Dim sSymbMid() = New String() {"_blk", "_gry", "_blu", "_bro", "_oli", "_grd", "_grl", "_tur", "_red", "_ora", "_mag", "_pur"}
                For i = 0 To sGenGr.Length - 1
                    ' The colour suffix is inserted after the third character of the source name,
                    ' while the target gets bTyp at the same place; with bSymbCol slot value 2, a
                    ' name abcX.gif is read as abc_bluX.gif and, with bTyp 5, written as
                    ' abc5X.gif.
                    Dim sDesGrf As String = sGenGr(i).Insert(3, sSymbMid(bSymbCol(iColOpt(i))))
                    Dim sSouGrf As String = sAppDirG + sDesGrf
                    If File.Exists(sSouGrf) Then
                        File.Copy(sSouGrf, sAusPath + sGenGr(i).Insert(3, CStr(bTyp)), True)
                    Else
                        ' Missing source names are collected and joined with sTc for the warning
                        ' below.
                        sGrafFehl &= If(sGrafFehl.Length > 0, sTc, "") & sDesGrf
                    End If
                Next
                If sGrafFehl.Length > 0 Then
                    Dim MyMsgBoxResult3 As DialogResult = MessageBox.Show(Base.InsDat(lMs(21), sAppDirG, sGrafFehl, "", ""), lMb(18), MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If MyMsgBoxResult3 = DialogResult.No Then
                        CheckTransGrafik = True
                        GoTo NoTransGrafik
                    End If
                    Refresh()
                End If
            End If
        End If
        ' Each map icon is copied only if it exists; a missing icon is skipped without a message.
        If boPlaces(0) Then ' Mapgrafiken kopieren
            If File.Exists(sAppDirG + "compgen_k.png") Then _
                File.Copy(sAppDirG + "compgen_k.png", sAusPath + "compgen_k.png", True)
            If File.Exists(sAppDirG + "googlemap.png") Then _
                File.Copy(sAppDirG + "googlemap.png", sAusPath + "googlemap.png", True)
            If File.Exists(sAppDirG + "osm.png") Then _
                File.Copy(sAppDirG + "osm.png", sAusPath + "osm.png", True)
            If File.Exists(sAppDirG + "wikimapia.png") Then _
                File.Copy(sAppDirG + "wikimapia.png", sAusPath + "wikimapia.png", True)
            If File.Exists(sAppDirG + "aquaeduct.png") Then _
                File.Copy(sAppDirG + "aquaeduct.png", sAusPath + "aquaeduct.png", True)
            If File.Exists(sAppDirG + "histplac.png") Then _
                File.Copy(sAppDirG + "histplac.png", sAusPath + "histplac.png", True)
            If File.Exists(sAppDirG + "umap.png") Then _
                File.Copy(sAppDirG + "umap.png", sAusPath + "umap.png", True)
        End If
        ' Any missing graphic, including 1.gif from the install check, switches off the two
        ' settings that tie output to symbols.
        If sGrafFehl.Length > 0 Then
            bGzFrm = 0
            bSexFrm = 0
        End If
        ' The logo is copied under its own file name, overwriting an existing copy in the output
        ' folder.
        If IdxFrm.rdbIdxLstImg.Checked Then
            File.Copy(sLogoFile, sAusPath + Path.GetFileName(sLogoFile), True)
        End If
        If boWasZeiFile Then
            File.Copy(sWasZeiFile, sAusPath + Path.GetFileName(sWasZeiFile), True)
        End If

' Cancelling jumps here and so also skips the map, logo and extra-file copies.
NoTransGrafik:

        Return CheckTransGrafik
    End Function

    ''' <summary>
    ''' Splits each INP;OUT line at its first semicolon, so A;B;C gives the value A and the
    ''' description B;C. Lines without a semicolon, or starting with one, are skipped. Both lists
    ''' are cleared first.
    ''' </summary>
    Private Sub CodeRenameBuild(ByVal sNam() As String, ByRef aWert As ArrayList, ByRef aNam As ArrayList)
        'Build Arrays, with Output value: aWert and Output description: aNam, input array sNam(), lines consist of INP;OUT
        Dim i, j As Integer
        Dim iRen As Integer

        iRen = sNam.Length
        aWert.Clear()
        aNam.Clear()
        If iRen > 0 Then
            For i = 0 To iRen - 1
                j = sNam(i).IndexOf(";")
                If j > 0 Then
                    aWert.Add(sNam(i).Substring(0, j))
                    aNam.Add(sNam(i).Substring(j + 1))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Example, assuming Umlaut2Text leaves plain letters unchanged: author Smith-2 with version
    ''' 1.2.3 becomes smith, then his (every second letter from the end), then his231. The result is
    ''' &lt;!-- his231 --&gt; when MinLenNam is at least 6.
    ''' </summary>
    Private Function CodierAutor(ByVal sAut As String, ByVal sVers As String) As String
        Dim sAutF As String = ""
        Dim sAutW As String = ""
        Dim i As Integer

        sAut = Base.Umlaut2Text(sAut.ToLower)    ' Umlaute in deutsch kodierte Schreibweise umwandeln
        Dim cAut1() As Char = sAut.ToCharArray
        ' After the dots are removed, the version must still have at least three characters, or
        ' the rotation below fails.
        Dim cVers() As Char = sVers.Replace(".", "").ToLower.ToCharArray

        If sAut.Length > 0 Then ' Aus Nachname Ziffern und Sonderzeichen entfernen
            For i = 0 To cAut1.Length - 1
                Select Case cAut1(i)
                    Case "0"c To "9"c, "-"c, "+"c, "&"c, "/"c, ","c, "."c, " "c
                    Case Else
                        sAutW &= cAut1(i)
                End Select
            Next
            If sAutW.Length > 0 Then ' Jeden zweiten Buchstaben von hinten übernehmen
                For i = sAutW.Length - 1 To 0 Step -2
                    sAutF &= sAutW(i)
                Next
            End If
        End If
        ' Moves the first version character to third place: 123 becomes 231.
        sAutW = cVers(0)    ' erste drei Versionsbuchstaben rotieren
        cVers(0) = cVers(1)
        cVers(1) = cVers(2)
        cVers(2) = sAutW
        ' The version is inserted after at most three author characters; an empty author gives
        ' only the rotated version.
        i = CInt(IIf(sAutF.Length > 3, 3, sAutF.Length))
        sAutF = sAutF.Insert(i, New String(cVers)) ' Versionsbuchstaben einfügen
        If sAutF.Length > MinLenNam Then
            sAutF = sAutF.Substring(0, MinLenNam) ' und auf die ersten xx Zeichen kürzen
        End If
        sAutF = "<!-- " + sAutF + " -->" ' Html-Comment
        Return sAutF
    End Function

    Private Sub PrepId2RecData()
        '(0) Fill ID2RecarrayM- and V-Vals arry (Id and RecNo) (1) Sort "Mädchenname"- Array und Vorname-Array
        Dim i As Integer

        ' With zero records, both arrays keep their previous contents.
        If iRecId > 0 Then
            ReDim iD2RpV(1, iRecId - 1)
            ReDim iD2RpM(1, iRecId - 1)
            For i = 0 To iRecId - 1
                iD2RpM(0, i) = i
                iD2RpM(1, i) = iDaI(1, i)
                iD2RpV(0, i) = i
                iD2RpV(1, i) = iDaI(2, i)
            Next
            ' A single record needs no sort.
            If iRecId > 1 Then
                Base.SortInt_1Z(iD2RpM, 0, iRecId - 1, 1, 1)
                Base.SortInt_1Z(iD2RpV, 0, iRecId - 1, 1, 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Red takes precedence over orange. The Pink tests compare colour names as text, which match
    ''' only controls set to Color.Pink, as other handlers do to mark errors.
    ''' </summary>
    Private Sub SetDfOptColor()
        ' Color-Coding DatDefOpt_Button: red: Error (Path, file), orange: DefErr (File Loaded, but Err-conf. not yet stored), black: OK
        If bMedFldStat = 2 OrElse Not boSrtAusOk OrElse _
            DfOpt.cmdMedienVerz.BackColor.ToString = "Color [Pink]" OrElse DfOpt.txtWasZeiDatei.BackColor.ToString = "Color [Pink]" _
            Then
            cmdDatenfelder.ForeColor = Color.Red
        ElseIf bMedFldStat = 1 Then
            cmdDatenfelder.ForeColor = Color.DarkOrange
            WriteTss(lMs(16))
        Else
            cmdDatenfelder.ForeColor = SystemColors.ControlText
        End If
    End Sub

    ''' <summary>
    ''' A leading ! is removed only in the log line; the status bar gets the text unchanged, and
    ''' each log line is prefixed with the current time.
    ''' </summary>
    Public Sub StatWrite(ByVal sTxt As String)
        WriteTss(sTxt)
        If boStatF Then
            oStatFile.WriteLine(CStr(Now) + ":" + CStr(IIf(sTxt.StartsWith("!"), sTxt.Remove(0, 1), sTxt)))
        End If
    End Sub

    Private Sub CmdVzSpalt_Click(sender As Object, e As EventArgs) Handles cmdVzSpalt.Click
        ' Writes preset option strings through Ofd, with fields separated by ¤, and ticks the
        ' three event checkboxes.
        Ofd.TransOfdData("VerzListOpt1", "0¤¤¤¤¤¤¤")
        chkJaTaBirt.Checked = True
        chkJaTaDeat.Checked = True
        chkJaTaMarr.Checked = True
        Ofd.TransOfdData("VerzListCol1", "0¤0¤0¤50;50;50;50;50")
    End Sub

    Private Sub CmdExplSel_Click(sender As Object, e As EventArgs) Handles cmdExplSel.Click
        FrmShowInfo.Show()
    End Sub

    Private Sub CmdVzlRestart_Click(sender As Object, e As EventArgs) Handles cmdRestVzl.Click
        ' Re-Start der Verzeichnisliste
        Dim StatusInfName As String = sAusPath + "_StatusInfo.log"
        ' Logging is switched off for this run when the log file no longer exists; the saved flag
        ' is restored afterwards.
        Dim boMyStatF As Boolean = boStatF

        WriteTss("")
        ' CBool is needed because Check4Restart has no declared return type.
        If CBool(Check4Restart()) Then
            If boStatF Then
                If File.Exists(StatusInfName) Then
                    oStatFile = File.AppendText(StatusInfName)
                Else
                    boStatF = False
                End If
            End If
            AusgabeInitVzl()
            AusV.AusVerzeichnis()
            If boStatF Then Base.CheckAndCloseFile_W(oStatFile)
            boStatF = boMyStatF
            WriteTss(lMs(136))
        Else
            WriteTss(lMs(137))
        End If
    End Sub

    ''' <summary>
    ''' Refreshes MskResN through Ofd, then allows a restart only if both separators and every mask
    ''' value except indices 14 to 16 match the stored ones. Any mismatch also disables the restart
    ''' button.
    ''' </summary>
    Private Function Check4Restart()
        Check4Restart = True
        ' Fehler-Prüfungen: Trennzeichen und Masken-Einstellungen der VerzeichnisListe
        If sVlSepO <> txtVzTzOrt.Text OrElse sVlSepB <> txtVzTzOcc.Text Then
            Check4Restart = False
            cmdRestVzl.Enabled = False
        Else
            Ofd.TransMaskOfbData(MskResN)
            For i As Integer = 0 To MskMax
                Select Case i
                    Case 14, 15, 16

                    Case Else
                        If MskResO(i) <> MskResN(i) Then
                            Check4Restart = False
                            cmdRestVzl.Enabled = False
                            Exit For
                        End If
                End Select
            Next
        End If
    End Function

    ''' <summary>
    ''' A single space counts as an empty separator; any edit disables the restart button.
    ''' </summary>
    Private Sub TxtVzTzOxx_TextChanged(sender As Object, e As EventArgs) Handles txtVzTzOcc.TextChanged, txtVzTzOrt.TextChanged
        If txtVzTzOrt.Text = " " Then txtVzTzOrt.Text = ""
        If txtVzTzOcc.Text = " " Then txtVzTzOcc.Text = ""
        cmdRestVzl.Enabled = False
    End Sub

    Private Sub CmdStatRestart_Click(sender As Object, e As EventArgs) Handles cmdRestStat.Click
        AusS.AusStatistik()
        WriteTss(lMs(224))
    End Sub

    Private Sub ChkNamKomp_CheckedChanged(sender As Object, e As EventArgs) Handles chkNamKomp.CheckedChanged
        pnlDarstDk.Enabled = Not chkNamKomp.Checked
        pnlDarstLut.Enabled = Not chkNamKomp.Checked
    End Sub

    Private Sub ChkVlSplit_CheckedChanged(sender As Object, e As EventArgs) Handles chkVlSplit.CheckedChanged
        pnlHori.Enabled = Not chkVlSplit.Checked
    End Sub

    Private Sub TxtVzlZuWe_TextChanged(sender As Object, e As EventArgs) Handles txtVzlZuWe.TextChanged
        If chkDokZuWe.Checked AndAlso txtVzlZuWe.Text = "" Then
            txtVzlZuWe.BackColor = Color.Pink
        Else
            txtVzlZuWe.BackColor = SystemColors.Window
            WriteTss("")
        End If
    End Sub

    Private Sub TabVzlList5_GotFocus(sender As Object, e As EventArgs) Handles tabVzlList5.GotFocus
        ' Anstoss bei Anwahl des Tabs (geht nur bei Verzeichnisliste 5).
        Dim boTrc As Boolean
        ' The detail-print options are enabled only when a name or person list has a value other
        ' than 1 and its short option is ticked.
        boTrc = (nudNnLst.Enabled AndAlso nudNnLst.Value <> 1 AndAlso chkNnKurz.Checked) OrElse
                (nudPerLst.Enabled AndAlso nudPerLst.Value <> 1 AndAlso chkPerKurz.Checked)
        chkModDetaPrt.Enabled = boTrc
        pnlModDetaPrt.Enabled = boTrc
    End Sub

    Private Sub cmbPersAll_SelectedIndexChanged(sender As Object, e As EventArgs) Handles chkDokPerson.CheckedChanged, chkPrint.CheckedChanged, cmbPersAll.SelectedIndexChanged
        ' Index 4 combined with both checkboxes opens the sixth index-list tab, shows a hint and
        ' marks the label Pink.
        If cmbPersAll.SelectedIndex = 4 AndAlso chkDokPerson.Checked AndAlso chkPrint.Checked Then
            tabMain.SelectTab(1)
            tabVzl.SelectTab(5)
            WriteTss(lMs(280))
            lblPersAll.BackColor = Color.Pink
        Else
            lblPersAll.BackColor = SystemColors.Control
            WriteTss("")
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Disposes the designer components before the base form, even if that step throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
