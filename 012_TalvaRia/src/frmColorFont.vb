' OFB-ColorFont: colours and fonts of the HTML family book. The preview panel (grpLayout) shows
' every choice at once; the .ocf file it writes is read by OFB.exe (010: ColFont= in the .ofd,
' AusCss.ReadOcf for the style sheets and the symbol colours OFB.bSymbCol).
' .ocf: "//" comment lines (the first ends with the version), then "Key=value" lines:
'   BaseBg, MenuBg, GrpLBg, SepaBg, LinkOfb, LinkMenu = colour "#RRGGBB"
'   FontOFB, FontH1, FontH2, FontNam, FontGrpN, FontGrpL, FontSepa, FontVzlGp, FontMenu, FontMenLi,
'   FontNavi = "name;size;style;#RRGGBB" (size in points with ".", style letters b i u s)
'   MalCol, FemCol, IndCol, FamCol = colour index 0-11 (_blk _gry _blu _bro _oli _grd _grl _tur
'             _red _ora _mag _pur) of male, female, person events, family events (OFB.bSymbCol(0..3))
'   ScrBar, ButCol = 0/1; KomfMenu = 0 centred, 1 left, 2 right
Partial Class frmColorFont

    ''' <summary>
    ''' PgmVers ends the first line of every .ocf that PutOcfData writes, and ReadOcfData reads that
    ''' last word back for its version check.
    ''' </summary>
    Private Const PgmVers As String = "8.2.1"
    ''' <summary>
    ''' This is the lowest file version ReadOcfData accepts. It is compared as text, character by
    ''' character, against the header's last word padded to five characters.
    ''' </summary>
    Private Const sOldVers As String = "7.1.4"
    Private Const PgmName As String = "OFB-ColorFont"
    ''' <summary>
    ''' MskMax is the upper index of sKeys and of the three mask arrays. sKeys holds 24 keys, so the
    ''' valid indices run from 0 to 23.
    ''' </summary>
    Private Const MskMax As Integer = 23
    Private ReadOnly sUsrDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\OFB"
    ' sKeys(17..20) are the symbol groups in the order of bSymbCol.
    Private ReadOnly sKeys() As String = {"BaseBg", "MenuBg", "GrpLBg", "SepaBg", "LinkOfb", "LinkMenu",
        "FontOFB", "FontH1", "FontH2", "FontNam", "FontGrpN", "FontGrpL", "FontSepa", "FontVzlGp", "FontMenu", "FontMenLi", "FontNavi",
        "MalCol", "FemCol", "IndCol", "FamCol", "ScrBar", "ButCol", "KomfMenu"}

    ''' <summary>
    ''' The shared helper instance supplies the folder, ini, language, path and text helpers used
    ''' throughout this form.
    ''' </summary>
    Private Shared ReadOnly Base As New OFB_Base.OFB_Base
    Private components As System.ComponentModel.IContainer
    Private sAppDir, sOfbIniDir, sLngDir, sIniFile, sBaseDir, sHomeP As String
    Private ProjectAppDir, ProjectLngDir As String
    Private boIniUsrDir, boLngMsg As Boolean
    ''' <summary>
    ''' GetLngData opens the file named by element 0 in sLngDir. The whole array is also passed to
    ''' DefineDirs_Lng.
    ''' </summary>
    Private sOfbLng() As String = {"ofb-de.lng", "ofbout-de.lng"}
    ''' <summary>
    ''' An empty name means no file is loaded yet. The save dialog then opens in sBaseDir, and the
    ''' ini file records an empty line on close.
    ''' </summary>
    Private sOcfFile As String = ""
    ''' <summary>
    ''' GetLngData sizes these arrays from the "(n)" in their section headers. After that, every
    ''' message and filter is looked up by index.
    ''' </summary>
    Private Messages(), lFd(), lMb() As String
    ''' <summary>
    ''' MskDef holds the default palette captured in New. MskOld is the baseline after each load,
    ''' new file or save, and MskNew holds the current preview. Check4Save compares MskOld with
    ''' MskNew line by line.
    ''' </summary>
    Private MskOld(MskMax), MskNew(MskMax), MskDef(MskMax) As String
    ''' <summary>
    ''' The colour index (0-11) for each symbol group, in the same order as the keys MalCol to
    ''' FamCol.
    ''' </summary>
    Private bSymbCol() As Integer = {0, 0, 0, 0}

    Public Sub New()
        InitializeComponent()
        ' The designer's preview is the default palette that cmdNeu sets again.
        TransMaskOcfData(MskDef)
        ' Each captured line goes through TransOcfData again, so the four symbol labels pick up
        ' the colour of cmdCol1, because bSymbCol starts as zeros.
        ApplyMask(MskDef)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' The directories are set first, because the language file, the home page file and the ini
    ''' file all depend on them. MskOld is taken last, so the state just loaded does not count as a
    ''' change.
    ''' </summary>
    Private Sub frmColorFont_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        sAppDir = Application.ExecutablePath
        ' This keeps only the folder of the executable, with no trailing separator:
        ' "C:\Prog\x.exe" becomes "C:\Prog".
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/"))
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sOfbIniDir, sLngDir, boIniUsrDir, sOfbLng)
        ' LngCtlBuild reports unknown control names only when the program runs from ProjectAppDir.
        boLngMsg = sAppDir.StartsWith(ProjectAppDir)
        sBaseDir = sOfbIniDir
        GetLngData()
        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
        lblVersion.Text = "Version: " & PgmVers
        dlgFont.ShowEffects = True
        ' The ini file holds a single line, the last .ocf file, and PutIniFile rewrites it when
        ' the form closes.
        sIniFile = sOfbIniDir & "\OfbColorFont.ini"
        ' A file named on the command line (OFB.exe) comes before the last file of the ini file.
        sOcfFile = Base.GetCommandLineArgs()(0).Trim(""""c)
        If Not File.Exists(sOcfFile) Then sOcfFile = Base.Get1LineIniFile(sIniFile, sAppDir & "\OfbColorFont.ini", True)
        ' With no file, the preview keeps the defaults set in New.
        If sOcfFile.Length > 0 Then
            ReadOcfData()
        Else
            WriteTss(Messages(2))
        End If
        ' The snapshot is also taken when ReadOcfData rejected the file, so the unchanged preview
        ' becomes the baseline.
        TransMaskOcfData(MskOld)
    End Sub

#Region "Farben und Schriften"

    ''' <summary>Preview controls of a key; the first one gives the value that is written.</summary>
    Private Function Targets(ByVal sKey As String) As Control()
        ' Some controls appear under several keys without conflict. lblMenuA1 takes its background
        ' from MenuBg and its text colour from LinkMenu, while lblLink1 belongs to BaseBg, LinkOfb
        ' and FontNavi.
        Select Case sKey
            Case "BaseBg" : Return {lblOfbTit, lblMenu, lblOfbUtit, lblLink1, lblLink2, lblLink3, lstOfbTxt, lblNam, lblNamTxt, lblOfbTxt3, lblGrpN, lblOfbTxt}
            Case "MenuBg" : Return {lblMenuA1, lblMenuA2, lblMenuA3, lblMenuB1, lblMenuB2, lblMenuB3, lblMenuPers, lstNam1, lstLink1, lblVzlGp, lblMenuNam0, lblMenuNam1}
            Case "GrpLBg" : Return {lblGrpL}
            Case "SepaBg" : Return {lblSepL}
            Case "LinkOfb" : Return {lblLink1, lblLink2, lblLink3}
            Case "LinkMenu" : Return {lblMenuA1, lblMenuA2, lblMenuA3, lstLink1, lblMenuNam1}
            Case "FontOFB" : Return {lstOfbTxt, lblOfbTxt, lblOfbTxt3, lblNamTxt}
            Case "FontH1" : Return {lblOfbTit}
            Case "FontH2" : Return {lblOfbUtit}
            Case "FontNam" : Return {lblNam}
            Case "FontGrpN" : Return {lblGrpN}
            Case "FontGrpL" : Return {lblGrpL}
            Case "FontSepa" : Return {lblSepL}
            Case "FontVzlGp" : Return {lblVzlGp}
            Case "FontMenu" : Return {lblMenuB1, lblMenuB2, lblMenuB3, lstNam1}
            Case "FontMenLi" : Return {lblMenuNam1}
            Case "FontNavi" : Return {lblLink1}
        End Select
        ' Callers must pass one of the keys above. A For Each over the Nothing returned here would
        ' throw.
        Return Nothing
    End Function

    ''' <summary>Links of a font key: they take its face and size, keep their style and link colour.</summary>
    Private Function LinkTargets(ByVal sKey As String) As Control()
        ' Keys without links get an empty array, so the second loop in ApplyFont does nothing for
        ' them.
        Select Case sKey
            Case "FontOFB" : Return {lblLink2, lblLink3}
            Case "FontMenu" : Return {lblMenuA1, lblMenuA2, lblMenuA3, lstLink1}
        End Select
        Return {}
    End Function

    ''' <summary>Left menu and navigation are links: their colour is the link colour, not the font's.</summary>
    Private Function IsLinkFont(ByVal sKey As String) As Boolean
        ' The colour written for these keys is the ForeColor of their first target. That is the
        ' LinkMenu colour for FontMenLi (lblMenuNam1) and the LinkOfb colour for FontNavi
        ' (lblLink1).
        Return sKey = "FontMenLi" OrElse sKey = "FontNavi"
    End Function

    Private Sub ApplyCol(ByVal sKey As String, ByVal c As Color)
        For Each t As Control In Targets(sKey)
            ' Link keys colour the text, and every other colour key colours the background.
            If sKey.StartsWith("Link") Then t.ForeColor = c Else t.BackColor = c
        Next
    End Sub

    Private Sub ApplyFont(ByVal sKey As String, ByVal f As Font, ByVal c As Color)
        For Each t As Control In Targets(sKey)
            t.Font = f
            If Not IsLinkFont(sKey) Then t.ForeColor = c
        Next
        For Each t As Control In LinkTargets(sKey)
            ' Each link control keeps its current style, such as underline, and takes only the
            ' family and size. For example, Verdana 12 regular applied to an underlined link gives
            ' Verdana 12 underlined.
            t.Font = New Font(f.FontFamily, f.Size, t.Font.Style)
        Next
    End Sub

    Private Sub SetSymbCol(ByVal iGrp As Integer, ByVal iCol As Integer)
        Dim cmd() As Button = {cmdCol1, cmdCol2, cmdCol3, cmdCol4, cmdCol5, cmdCol6, cmdCol7, cmdCol8, cmdCol9, cmdCol10, cmdCol11, cmdCol12}
        Dim lbl() As Label = {lblMalCol, lblFemCol, lblIndCol, lblFamCol}
        bSymbCol(iGrp) = iCol
        ' The label shows the back colour of the chosen palette button. iCol must lie between 0
        ' and 11, and iGrp between 0 and 3.
        lbl(iGrp).BackColor = cmd(iCol).BackColor
    End Sub

    Private Sub cmdCol_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCol1.Click, cmdCol2.Click, cmdCol3.Click, cmdCol4.Click,
            cmdCol5.Click, cmdCol6.Click, cmdCol7.Click, cmdCol8.Click, cmdCol9.Click, cmdCol10.Click, cmdCol11.Click, cmdCol12.Click
        ' The chosen group gets the colour; cmdColN is colour index N-1.
        Dim iGrp As Integer = Array.IndexOf({rdbMal.Checked, rdbFem.Checked, rdbInd.Checked, rdbFam.Checked}, True)
        ' "cmdCol" is six characters, so "cmdCol10" yields 10 and colour index 9.
        SetSymbCol(iGrp, CInt(CType(sender, Button).Name.Substring(6)) - 1)
    End Sub

    Private Sub cmdCol_Bg_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBaseBg.Click, cmdMenuBg.Click, cmdGrpLBg.Click,
            cmdSepaBg.Click, cmdLinkOfb.Click, cmdLinkMenu.Click
        ' Removing "cmd" gives the key, for example "cmdLinkOfb" becomes "LinkOfb". This works
        ' only because the button names match the entries of sKeys.
        Dim sKey As String = CType(sender, Button).Name.Substring(3)
        Dim t As Control = Targets(sKey)(0)
        ' The dialog opens with the colour currently shown, so pressing OK without a change keeps
        ' it.
        dlgColFont.Color = If(sKey.StartsWith("Link"), t.ForeColor, t.BackColor)
        If dlgColFont.ShowDialog = DialogResult.OK Then ApplyCol(sKey, dlgColFont.Color)
    End Sub

    Private Sub cmdFont_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFontOFB.Click, cmdFontH1.Click, cmdFontH2.Click,
            cmdFontNam.Click, cmdFontGrpN.Click, cmdFontGrpL.Click, cmdFontSepa.Click, cmdFontVzlGp.Click, cmdFontMenu.Click, cmdFontMenLi.Click, cmdFontNavi.Click
        Dim sKey As String = CType(sender, Button).Name.Substring(3)
        Dim t As Control = Targets(sKey)(0)
        ' The dialog starts from the first target's font and text colour.
        dlgFont.Font = t.Font
        dlgFont.Color = t.ForeColor
        ' Link fonts hide the colour picker because their colour comes from the link key.
        dlgFont.ShowColor = Not IsLinkFont(sKey)
        If dlgFont.ShowDialog = DialogResult.OK Then ApplyFont(sKey, dlgFont.Font, dlgFont.Color)
    End Sub

    Private Sub cmbKomfMenu_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbKomfMenu.SelectedIndexChanged
        ' With no selection (-1), the index counts as 0, centred. The array order matches the
        ' KomfMenu values 0, 1 and 2.
        lblMenuNam1.TextAlign = {ContentAlignment.TopCenter, ContentAlignment.TopLeft, ContentAlignment.TopRight}(Math.Max(0, cmbKomfMenu.SelectedIndex))
    End Sub

    Private Shared Function Col2Html(ByVal c As Color) As String
        ' The mask drops the alpha byte. Color.Red, ARGB FFFF0000, gives "#FF0000".
        Return "#" & (c.ToArgb And &HFFFFFF).ToString("X6")
    End Function

    Private Shared Function Font2Str(ByVal f As Font, ByVal c As Color) As String
        ' Arial at 10.5 points, bold and italic, in black gives "Arial;10.5;bi;#000000".
        ' TransOcfData parses the size with the invariant culture.
        Return f.Name & ";" & Base.ConvSin2Str(f.Size) & ";" & If(f.Bold, "b", "") & If(f.Italic, "i", "") & If(f.Underline, "u", "") & If(f.Strikeout, "s", "") & ";" & Col2Html(c)
    End Function

#End Region

#Region "Datei"

    ''' <summary>Preview -> "Key=value" lines, in the order of sKeys.</summary>
    Private Sub TransMaskOcfData(ByRef Arr() As String)
        ' Entry i describes sKeys(i), so two masks can be compared index by index.
        For i As Integer = 0 To MskMax
            Dim k As String = sKeys(i)
            Select Case k
                ' The keys MalCol to FamCol sit at indices 17 to 20, so subtracting 17 maps them
                ' to bSymbCol(0) to bSymbCol(3).
                Case "MalCol", "FemCol", "IndCol", "FamCol" : Arr(i) = k & "=" & bSymbCol(i - 17)
                Case "ScrBar" : Arr(i) = k & "=" & If(chkScrBar.Checked, "1", "0")
                Case "ButCol" : Arr(i) = k & "=" & If(chkButCol.Checked, "1", "0")
                ' With no selection, 0 is stored, which matches the centred alignment used for the
                ' preview.
                Case "KomfMenu" : Arr(i) = k & "=" & Math.Max(0, cmbKomfMenu.SelectedIndex)
                Case Else
                    ' Both the value and the font colour are read from the first target of the
                    ' key.
                    Dim t As Control = Targets(k)(0)
                    If k.StartsWith("Font") Then
                        Arr(i) = k & "=" & Font2Str(t.Font, t.ForeColor)
                    Else
                        Arr(i) = k & "=" & Col2Html(If(k.StartsWith("Link"), t.ForeColor, t.BackColor))
                    End If
            End Select
        Next
    End Sub

    ''' <summary>One "Key=value" line -> preview. An unknown key is named in the status line and skipped.</summary>
    Private Sub TransOcfData(ByVal sKey As String, ByVal sVal As String)
        ' Only the font keys use the parts. A font value needs all four fields,
        ' name;size;style;colour, or indexing f(2) or f(3) throws.
        Dim f() As String = sVal.Split(";"c)
        Select Case sKey
            Case "BaseBg", "MenuBg", "GrpLBg", "SepaBg", "LinkOfb", "LinkMenu"
                ApplyCol(sKey, ColorTranslator.FromHtml(sVal))
            Case "FontOFB", "FontH1", "FontH2", "FontNam", "FontGrpN", "FontGrpL", "FontSepa", "FontVzlGp", "FontMenu", "FontMenLi", "FontNavi"
                Dim st As FontStyle = FontStyle.Regular
                ' Each letter is tested on its own, so their order does not matter, and an empty
                ' style field gives Regular.
                If f(2).Contains("b") Then st = st Or FontStyle.Bold
                If f(2).Contains("i") Then st = st Or FontStyle.Italic
                If f(2).Contains("u") Then st = st Or FontStyle.Underline
                If f(2).Contains("s") Then st = st Or FontStyle.Strikeout
                ' "10.5" reads as 10.5 points whatever the user's locale is.
                ApplyFont(sKey, New Font(f(0), Single.Parse(f(1), Globalization.CultureInfo.InvariantCulture), st), ColorTranslator.FromHtml(f(3)))
            ' The position in sKeys minus 17 gives the group: "IndCol" at 19 gives group 2. The
            ' value must be 0-11 for SetSymbCol.
            Case "MalCol", "FemCol", "IndCol", "FamCol" : SetSymbCol(Array.IndexOf(sKeys, sKey) - 17, CInt(sVal))
            Case "ScrBar" : chkScrBar.Checked = sVal = "1"
            Case "ButCol" : chkButCol.Checked = sVal = "1"
            ' Setting the index raises cmbKomfMenu_SelectedIndexChanged, which realigns the
            ' preview. The value must lie within the combo's items.
            Case "KomfMenu" : cmbKomfMenu.SelectedIndex = CInt(sVal)
            Case Else
                ' The line is skipped and later lines are still read. Each unknown key replaces
                ' the previous status message.
                WriteTss("!" & Base.InsDat(lMb(12), sKey, "", "", ""))
        End Select
    End Sub

    ''' <summary>
    ''' Reads sOcfFile into the preview. A file without the "//" version line, or older than
    ''' sOldVers, is not read (status line in red).
    ''' </summary>
    Private Sub ReadOcfData()
        Dim sLin As String, sKey As String = "", sVal As String = ""
        Dim oFiR As New StreamReader(sOcfFile, System.Text.Encoding.UTF8)
        sLin = oFiR.ReadLine
        ' The checks short-circuit, so a null line or a line without "//" is rejected before the
        ' substring runs. "8.2.1" is accepted. "6.0" becomes "6.0  ", which sorts below "7.1.4",
        ' so it is rejected. With no space, the whole line is compared.
        If sLin Is Nothing OrElse Not sLin.StartsWith("//") OrElse sOldVers > sLin.Substring(1 + sLin.LastIndexOf(" ")).PadRight(5) Then
            oFiR.Close()
            WriteTss("!" & Base.InsDat(lMb(3), sOcfFile, "", "", ""))
            ' Clearing the name makes the next save ask for a new file. The preview keeps what it
            ' showed before.
            sOcfFile = ""
            txtColoFontDatei.Text = ""
            Exit Sub
        End If
        txtColoFontDatei.Text = Base.BuildShortPath(sOcfFile, txtColoFontDatei.Width, txtColoFontDatei.Font)
        WriteTss(Base.InsDat(Messages(1), sOcfFile, "", "", ""))
        ' The header line already in sLin enters the loop and is skipped there like every other
        ' "//" line.
        Do While sLin IsNot Nothing
            If sLin.Length > 0 AndAlso Not sLin.StartsWith("//") Then
                ' Each line is split at "=" into the key and its value.
                Base.SplitNameText(sKey, sVal, sLin, "="c)
                TransOcfData(sKey, sVal)
            End If
            sLin = oFiR.ReadLine
        Loop
        oFiR.Close()
    End Sub

    ''' <summary>Writes sOcfFile (UTF-8, the old file kept as .bak): two comment lines, then the preview's lines.</summary>
    Private Sub PutOcfData()
        ' The lines are built before the file is opened, so the writer only copies text.
        TransMaskOcfData(MskNew)
        ' The old file is copied to .bak before the writer truncates it. The False argument means
        ' overwrite rather than append.
        Base.Copy2Bak(sOcfFile)
        Dim oFiW As New StreamWriter(sOcfFile, False, System.Text.Encoding.UTF8)
        ' The header ends with " Version " & PgmVers, and ReadOcfData takes the word after the
        ' last blank as the version.
        oFiW.WriteLine("// " & Messages(0) & ", Version " & PgmVers)
        oFiW.WriteLine("// " & Base.InsDat(lMb(16), PgmName, "", "", ""))
        For i As Integer = 0 To MskMax
            oFiW.WriteLine(MskNew(i))
        Next
        oFiW.Close()
        ' The written state becomes the baseline, so Check4Save sees no change afterwards.
        TransMaskOcfData(MskOld)
        WriteTss(lMb(29))
    End Sub

    Private Sub cmdNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNeu.Click
        ' True means the user cancelled or the save did not happen, so the preview stays as it is.
        If Check4Save() Then Exit Sub
        NewOcf()
    End Sub

    ''' <summary>
    ''' Each "Key=value" entry takes the same path as a line read from a file.
    ''' </summary>
    Private Sub ApplyMask(ByVal Arr() As String)
        Dim sKey As String = "", sVal As String = ""
        For Each s As String In Arr
            Base.SplitNameText(sKey, sVal, s, "="c)
            TransOcfData(sKey, sVal)
        Next
    End Sub

    ''' <summary>Default palette, no file name yet.</summary>
    Private Sub NewOcf()
        ApplyMask(MskDef)
        sOcfFile = ""
        txtColoFontDatei.Text = ""
        ' The default palette becomes the baseline, so it does not count as an unsaved change.
        TransMaskOcfData(MskOld)
        WriteTss(Messages(3))
    End Sub

    Private Sub cmdColFontLade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdColFontLade.Click
        If Check4Save() Then Exit Sub
        ' The dialog opens on the current file if it still exists, otherwise in sBaseDir.
        If sOcfFile.Length > 0 AndAlso File.Exists(sOcfFile) Then
            fileLade.FileName = sOcfFile
            fileLade.InitialDirectory = Path.GetDirectoryName(sOcfFile)
        Else
            fileLade.FileName = ""
            fileLade.InitialDirectory = sBaseDir
        End If
        ' lFd(0) is the dialog filter string from the language file.
        fileLade.Filter = lFd(0)
        If fileLade.ShowDialog = DialogResult.OK Then
            sOcfFile = fileLade.FileName
            ReadOcfData()
        Else
            WriteTss(lMb(26))
        End If
        ' In every case, including a cancelled dialog, the preview as it stands becomes the
        ' baseline for Check4Save.
        TransMaskOcfData(MskOld)
    End Sub

    Private Sub cmdColFontSpeicher_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdColFontSpeicher.Click
        ColFontSpeicher()
    End Sub

    ''' <summary>Asks for the file name and writes the file; not into the program folder.</summary>
    Private Sub ColFontSpeicher()
        WriteTss("")
        If sOcfFile.Length > 0 Then
            fileSave.FileName = sOcfFile
            fileSave.InitialDirectory = Path.GetDirectoryName(sOcfFile)
        Else
            fileSave.FileName = ""
            fileSave.InitialDirectory = sBaseDir
        End If
        fileSave.Filter = lFd(0)
        Try
            If fileSave.ShowDialog = DialogResult.OK Then
                ' When CheckPgmFolder returns True, nothing is written and sOcfFile keeps its
                ' previous name.
                If Base.CheckPgmFolder(fileSave.FileName, sAppDir, lMb(87), lMb(10)) Then
                    WriteTss(Base.InsDat(lMb(88), Path.GetDirectoryName(fileSave.FileName), "", "", ""))
                    Exit Sub
                End If
                ' The name is set first because PutOcfData writes to sOcfFile.
                sOcfFile = fileSave.FileName
                txtColoFontDatei.Text = Base.BuildShortPath(sOcfFile, txtColoFontDatei.Width, txtColoFontDatei.Font)
                PutOcfData()
            Else
                WriteTss(lMb(26))
            End If
        Catch ex As Exception
            WriteTss("!" & Base.InsDat(lMb(6), "ColFontSpeicher", "PutOcfData", "", ""))
            MessageBox.Show(Base.InsDat(lMb(6), "ColFontSpeicher", "PutOcfData", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks to save changed settings. True: back to the form (Cancel, or the save was not done).
    ''' </summary>
    Private Function Check4Save() As Boolean
        ' Only the first differing line triggers the question, so the user is asked at most once.
        TransMaskOcfData(MskNew)
        For i As Integer = 0 To MskMax
            If MskOld(i) <> MskNew(i) Then
                Select Case MessageBox.Show(Base.InsDat(lMb(11), "ocf", "", "", ""), lMb(10) & " ocf-" & lMb(9), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        ColFontSpeicher()
                        TransMaskOcfData(MskNew)
                        ' After a successful save, PutOcfData has made MskOld equal to the
                        ' preview, so this returns False. A cancelled or refused save leaves the
                        ' difference, and True sends the user back to the form.
                        Return MskOld(i) <> MskNew(i)
                    Case DialogResult.Cancel
                        Return True
                End Select
                ' The answer No ends up here: it returns False and the changes are dropped by
                ' whatever follows.
                Exit For
            End If
        Next
        Return False
    End Function

    Private Sub PutIniFile()
        Try
            ' The file is overwritten with a single line, which is empty when no file is open.
            Dim oFiW As New StreamWriter(sIniFile, False, System.Text.Encoding.UTF8)
            oFiW.WriteLine(sOcfFile)
            oFiW.Close()
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "PutIniFile", "New Streamwriter", "", "") & ex.Message & lMb(7), lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Allgemein"

    Private Sub cmdSchliessen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSchliessen.Click
        Me.Close()
    End Sub

    Private Sub frmColorFont_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Check4Save() Then
            ' Cancelling the close keeps the form open with its unsaved changes.
            e.Cancel = True
        Else
            PutIniFile()
        End If
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHelp.Click
        ' A help file in the ini folder comes before one in the program folder.
        Dim sHelpFile As String = Base.InsDat(lMb(2), 2, "", "", "")
        Dim f1 As String = sAppDir & "\" & sHelpFile
        Dim f2 As String = sOfbIniDir & "\" & sHelpFile
        Try
            If File.Exists(f2) Then
                Process.Start(f2)
            ElseIf File.Exists(f1) Then
                Process.Start(f1)
            Else
                MessageBox.Show(Base.InsDat(lMb(1), sHelpFile, sOfbIniDir, "", ""), lMb(0), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch exc As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Help", "Process.Start(" & sHelpFile & ")", "", "") & exc.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdHome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHome.Click
        ' The address is the first line of Homepage.txt followed by lMb(4).
        Dim sHomePage As String = sHomeP & lMb(4)
        Try
            Process.Start(sHomePage)
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(lMb(6), "Browser", "Process.Start(" & sHomePage & ")", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Status line; a leading "!" marks an error, shown in red.</summary>
    Private Sub WriteTss(ByVal sTxt As String)
        ' Both branches prefix a blank, and the "!" itself is never shown.
        If sTxt.StartsWith("!") Then
            tssLabel.ForeColor = Color.Red
            tssLabel.Text = " " & sTxt.Remove(0, 1)
        Else
            tssLabel.ForeColor = SystemColors.ControlText
            tssLabel.Text = " " & sTxt
        End If
    End Sub

    ''' <summary>
    ''' Reads [MessagesCF], [FormDataCF], [FormTextCF], [FormToolTipCF] and [BaseMessages] of the
    ''' language file; "(n)" in a header is the upper index of its array.
    ''' </summary>
    Private Sub GetLngData()
        Dim sFilNam As String = sLngDir & sOfbLng(0)
        Dim sLine, sTemp As String
        Dim iB, iE As Integer
        Dim iSwitch As Integer = 0
        ' Without the language file, the bilingual message is shown and End stops the program.
        If Not File.Exists(sFilNam) Then
            MessageBox.Show("Keine Sprachdatei im Verzeichnis """ & sLngDir & """ gefunden !    " & vbNewLine _
                & "Datei """ & sOfbLng(0) & """ in das Verzeichnis kopieren, danach Programm neu starten.    " & vbNewLine & vbNewLine _
                & "Language file not found in folder """ & sLngDir & """ !" & vbNewLine _
                & "Copy file """ & sOfbLng(0) & """ into folder and restart program.", "Sprachdatei Fehler / Language File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        Dim oFiR As New StreamReader(sFilNam, System.Text.Encoding.UTF8)
        sLine = oFiR.ReadLine()
        Do While sLine IsNot Nothing
            ' Lines starting with "//" or a blank are skipped, and so are empty lines.
            If Not sLine.StartsWith("//") AndAlso Not sLine.StartsWith(" ") AndAlso sLine.Length <> 0 Then
                If sLine.StartsWith("[") Then
                    iB = sLine.IndexOf("(")
                    iE = sLine.IndexOf(")") - iB - 1
                    ' For "[MessagesCF](40)", iB is 12, ")" is at 15 and iE is 2, so Substring(13,
                    ' 2) gives "40". A header without "(n)" gets 200.
                    sTemp = If(iB > 0 AndAlso iE > 0, sLine.Substring(iB + 1, iE), "200")
                    If sLine.StartsWith("[MessagesCF]") Then
                        iSwitch = 1 : ReDim Messages(CInt(sTemp))
                    ElseIf sLine.StartsWith("[FormDataCF]") Then
                        iSwitch = 2 : ReDim lFd(CInt(sTemp))
                    ElseIf sLine.StartsWith("[FormTextCF]") Then
                        ' Text and tooltip lines go straight to controls, so these two sections
                        ' need no array.
                        iSwitch = 3
                    ElseIf sLine.StartsWith("[FormToolTipCF]") Then
                        iSwitch = 4
                    ElseIf sLine.StartsWith("[BaseMessages]") Then
                        iSwitch = 5 : ReDim lMb(CInt(sTemp))
                    Else
                        ' An unknown section sets iSwitch to 0, so its lines are ignored until the
                        ' next known header.
                        iSwitch = 0
                    End If
                ElseIf iSwitch > 0 Then
                    ' "%//" starts a trailing comment on an entry line, and the blanks before it
                    ' are trimmed.
                    iE = sLine.IndexOf("%//")
                    If iE > -1 Then sLine = sLine.Substring(0, iE).TrimEnd()
                    ' "%b" stands for a blank and "%n" for a line break.
                    sLine = sLine.Replace("%b", " ").Replace("%n", vbNewLine)
                    Select Case iSwitch
                        Case 1 : Base.LngTxtBuild(sLine, Messages)
                        Case 2 : Base.LngTxtBuild(sLine, lFd)
                        Case 3, 4 : LngCtlBuild(sLine, iSwitch = 4)
                        Case 5 : Base.LngTxtBuild(sLine, lMb)
                    End Select
                End If
            End If
            sLine = oFiR.ReadLine()
        Loop
        oFiR.Close()
        ' lFd(1): the alignments of cmbKomfMenu, lFd(2): the lines of the OFB text in the preview.
        Dim iSel As Integer = cmbKomfMenu.SelectedIndex
        cmbKomfMenu.Items.Clear()
        cmbKomfMenu.Items.AddRange(lFd(1).Split(";"c))
        ' A selection of -1 becomes 0, so the combo always shows an alignment.
        cmbKomfMenu.SelectedIndex = Math.Max(0, iSel)
        lstOfbTxt.Items.Clear()
        lstOfbTxt.Items.AddRange(lFd(2).Split(";"c))
    End Sub

    ''' <summary>"controlName=text" sets the text (or, for tooltips, the tooltip) of that control; "Me" is the form.</summary>
    Private Sub LngCtlBuild(ByVal s As String, ByVal boTip As Boolean)
        Dim sName As String = "", sTxt As String = ""
        Base.SplitNameText(sName, sTxt, s, "="c)
        If sName = "Me" AndAlso Not boTip Then
            Me.Text = sTxt
            Exit Sub
        End If
        ' The search covers nested containers, and only the first match is used.
        Dim c() As Control = Me.Controls.Find(sName, True)
        If c.Length = 0 Then
            If boLngMsg Then MessageBox.Show("Text-Wert / Value """ & sName & """ nicht gefunden / not found", "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf boTip Then
            ToolTip1.SetToolTip(c(0), sTxt)
        Else
            c(0).Text = sTxt
        End If
    End Sub

#End Region

End Class
