' OFB.exe's jobs, run through the program's own methods on its shown form (default instance),
' behind the licence check: no test runs the Load. Each test writes its GEDCOM into a temp folder.
<Collection("OFB")>
Public Class OfbTests
    ''' <summary>
    ''' Trailing separators are trimmed so that sLngDir, built as BinDir &amp; "/lng/", has no
    ''' doubled separator.
    ''' </summary>
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' Four persons, one family, one source and one note; tests in other files find lines here by
    ''' exact text (IndexOf("1 OCCU Bauer"), "2 DATE 10 MAY 1828"), so changing a line's text breaks
    ''' them.
    ''' </summary>
    Shared ReadOnly Ged() As String = {"0 HEAD", "1 SOUR TEST", "1 GEDC", "2 VERS 5.5.1", "1 CHAR UTF-8",
        "0 @I1@ INDI", "1 NAME Johann /Müller/", "1 SEX M", "1 BIRT", "2 DATE 12 MAR 1801", "2 PLAC Oberdorf", "2 SOUR @S1@", "3 PAGE S. 12",
        "1 OCCU Bauer", "1 DEAT", "2 DATE 3 JAN 1870", "2 PLAC Oberdorf", "1 NOTE @N1@", "1 FAMS @F1@",
        "0 @I2@ INDI", "1 NAME Anna /Schmidt/", "1 SEX F", "1 BIRT", "2 DATE ABT 1805", "2 PLAC Unterdorf", "1 NOTE Tochter des Müllers", "1 FAMS @F1@",
        "0 @I3@ INDI", "1 NAME Peter /Müller/", "1 SEX M", "1 BIRT", "2 DATE 5 FEB 1830", "2 PLAC Oberdorf", "1 OCCU Schmied", "1 FAMC @F1@",
        "0 @I4@ INDI", "1 NAME Maria /Müller/", "1 SEX F", "1 BIRT", "2 DATE 17 AUG 1833", "2 PLAC Oberdorf", "1 FAMC @F1@",
        "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 10 MAY 1828", "2 PLAC Oberdorf", "1 CHIL @I3@", "1 CHIL @I4@",
        "0 @S1@ SOUR", "1 TITL Kirchenbuch Oberdorf", "0 @N1@ NOTE Dorfschulze 1840-1850", "0 TRLR"}
    ''' <summary>
    ''' Set by every Setup call and shared by all helpers; the "OFB" collection keeps xUnit from
    ''' running these tests in parallel, which this shared folder and the form's shared state need.
    ''' </summary>
    Shared Dir As String

    ' The shown form with its German texts and a new project, as after the program's start.
    Friend Shared Function Setup() As OFB
        ' Every test works on the same default form instance, so options set by one test stay set
        ' for the next unless reset.
        Dim f As OFB = OFB.DefaultForm()
        OFB.sAppDir = BinDir : OFB.sLngDir = BinDir & "/lng/" : OFB.sOfbLng = {"ofb-de.lng", "ofbout-de.lng"}
        OFB.boQuiet = True
        ' Messages asserted in German, such as "Bereit." or "Keine GEDCOM-Datei gewählt.", depend
        ' on this language load.
        OFB.LngR.GetLngData(0) : OFB.AfterLngLoad()
        ' The project data is reset through WithOptionsKept instead of calling InitOfdData
        ' directly.
        f.WithOptionsKept(AddressOf OFB.Ofd.InitOfdData)
        ' The GUID in "N" format (32 hex digits, no hyphens) gives each test its own folder; the
        ' folders are not deleted afterwards.
        Dir = Path.Combine(Path.GetTempPath(), "ofb-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        File.WriteAllLines(Path.Combine(Dir, "dorf.ged"), Ged)
        ' A default profile is written; tests needing other profile options overwrite dorf.ogp. No
        ' data file is set here, which ReadGedcom_WithoutFileStopsWithMessage relies on.
        File.WriteAllLines(Path.Combine(Dir, "dorf.ogp"), {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=001100000100001", "grpStdDef=1101"})
        Return f
    End Function

    <Fact>
    Public Sub ReadGedcom_FillsTablesLogAndStatus()
        Dim f As OFB = Setup()
        OFB.Ofd.TransOfdData("GedProfFile", Path.Combine(Dir, "dorf.ogp"))
        OFB.Ofd.TransOfdData("DataFile", Path.Combine(Dir, "dorf.ged"))
        Assert.True(f.ReadGed())
        ' 4 persons (I1 to I4) and 1 family (F1) from Ged.
        Assert.Equal(4, OFB.iAnzP)
        Assert.Equal(1, OFB.iAnzF)
        Assert.Equal("4 Personen und 1 Familien gelesen.", OFB.TssText())
        ' The log is written beside the GEDCOM file, with the same name and the extension .log.
        Assert.True(File.Exists(Path.Combine(Dir, "dorf.log")))
    End Sub

    ''' <summary>
    ''' Valid only after Setup has set Dir.
    ''' </summary>
    Friend Shared Function GedPath() As String
        Return Path.Combine(Dir, "dorf.ged")
    End Function

    ' Writes GEDCOM g as the project's data file, the folder "out" beside it as output folder, with
    ' complete data; returns that folder.
    Friend Shared Function UseGed(g As IEnumerable(Of String)) As String
        ' CreateDirectory returns the existing folder when it is already there, so repeated calls
        ' within a test reuse "out".
        Dim sOut As String = Directory.CreateDirectory(Path.Combine(Dir, "out")).FullName
        File.WriteAllLines(GedPath(), g)
        OFB.Ofd.TransOfdData("DataFile", GedPath()) : OFB.Ofd.TransOfdData("OutPath", sOut)
        ' This box stays checked after return; UseGed never resets it.
        OFB.DfOpt.chkGesamtDat.Checked = True
        Return sOut
    End Function

    Friend Shared Sub Click(f As Form, name As String)
        ' The non-public handler is called with the form as sender; an unknown name makes
        ' GetMethod return Nothing, and the Invoke call then throws.
        f.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ProjectFile_SavedLoadedAndNew()
        Dim f As OFB = Setup()
        ' The values are spread over several windows (main form, DfOpt, PaFrm, PrFrm) so that the
        ' project-file round trip covers each of them.
        f.cmbOfbTyp.SelectedIndex = 1 : f.chkPrint.Checked = True : f.txtNameOfbR.Text = "Dorfbuch" : f.txtSepVn.Text = "/"
        OFB.DfOpt.chkBeruf.Checked = False : OFB.PaFrm.txtDf0.Text = "müller" : OFB.PrFrm.txtSplit2.Text = "M"
        Dim p As String = Path.Combine(Dir, "dorf.ofd")
        f.SaveOfd(p)
        OFB.Ofd.TransMaskOfbData(OFB.MskNew)
        ' A copy is taken because MskNew is refilled at the second TransMaskOfbData.
        Dim saved() As String = CType(OFB.MskNew.Clone, String())
        Assert.Contains("OutTitl=Dorfbuch", File.ReadAllLines(p))
        Click(f, "CmdNeu_Click")
        Assert.Equal(0, f.cmbOfbTyp.SelectedIndex)
        ' New restores the default, which is checked, undoing the False saved above.
        Assert.True(OFB.DfOpt.chkBeruf.Checked)
        f.LoadOfd(p)
        OFB.Ofd.TransMaskOfbData(OFB.MskNew)
        ' xUnit compares the two arrays element by element.
        Assert.Equal(saved, OFB.MskNew)
        Assert.Equal("Datei " & p & " geladen.", OFB.TssText())
    End Sub

    <Fact>
    Public Sub ProjectFile_DirectorySortByDeathYearSavedAndLoaded()
        Dim f As OFB = Setup()
        f.rdbVzSortDB.Checked = True
        Dim p As String = Path.Combine(Dir, "dorf.ofd")
        f.SaveOfd(p)
        Click(f, "CmdNeu_Click")
        f.LoadOfd(p)
        Assert.True(f.rdbVzSortDB.Checked)
    End Sub

    <Fact>
    Public Sub SettingsAndLanguage_WrittenAndReadBack()
        Dim f As OFB = Setup()
        ' Settings and language files go to the temp folder, not the user's ini folder.
        OFB.sOfbIniDir = Dir
        OFB.SetFrm.chkGedEdit.Checked = True : OFB.SetFrm.txtIdxFnam.Text = "start.htm"
        OFB.SetFrm.WriteBaseSetting(False)
        ' Cleared before GetBaseSetting, so the asserts can only pass if the values come back from
        ' the written file.
        OFB.SetFrm.chkGedEdit.Checked = False : OFB.SetFrm.txtIdxFnam.Text = ""
        OFB.GetBaseSetting()
        Assert.True(OFB.SetFrm.chkGedEdit.Checked)
        Assert.Equal("start.htm", OFB.SetFrm.txtIdxFnam.Text)
        ' Each click switches between German and English and records the choice in ofblng.ini; the
        ' second click below switches back.
        Click(f, "CmdLang_Click")
        ' Trim drops the line end that may follow the file name.
        Assert.Equal("ofb-en.lng", File.ReadAllText(Path.Combine(Dir, "ofblng.ini")).Trim)
        Assert.Equal("Ready.", OFB.TssText())
        ' The English text is compared without its "&" mnemonic marker, while the German text is
        ' compared with it.
        Assert.Equal("Create output", f.cmdAusgabeErstell.Text.Replace("&", ""))
        Click(f, "CmdLang_Click")
        Assert.Equal("Bereit.", OFB.TssText())
        Assert.Equal("&Ausgabe erstellen", f.cmdAusgabeErstell.Text)
    End Sub

    <Fact>
    Public Sub Language_OptionWindowsInEnglishAndBack()
        Dim f As OFB = Setup()
        OFB.sOfbIniDir = Dir
        Click(f, "CmdLang_Click")
        Assert.Equal("Separate section ""Places"" at the end of each single file", OFB.DfOpt.chkPlaces.Text)
        Assert.Equal("Place of birth", OFB.OaFrm.chkOrtGeburt.Text)
        Assert.Equal("Write source texts in italics", OFB.DfOpt.ToolTip1.GetToolTip(OFB.DfOpt.chkSourIta))
        Click(f, "CmdLang_Click")
        Assert.Equal("Geburtsort", OFB.OaFrm.chkOrtGeburt.Text)
    End Sub

    <Fact>
    Public Sub ReadGedcom_WithoutFileStopsWithMessage()
        Dim f As OFB = Setup()
        ' Setup sets no DataFile, so reading stops before any GEDCOM is opened.
        Assert.False(f.ReadGed())
        Assert.Equal("Keine GEDCOM-Datei gewählt.", OFB.TssText())
    End Sub

    ' Aliases read as associations: an ALIA line in the last slot after a record of 30 lines, a
    ' blank line after a place with the places section on, and a place record ending in a bare MAP.
    <Fact>
    Public Sub ReadGedcom_AliasInLastSlotBlankLineAndBareMap_Read()
        Dim f As OFB = Setup()
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Kunz/"}
        For n As Integer = 1 To 28 : g.Add("1 OCCU Bauer " & n) : Next
        g.AddRange({"0 @I2@ INDI", "1 NAME Eva /Berg/"})
        ' I1 has 30 lines (INDI, NAME, 28 OCCU); I2 has INDI, NAME and 27 OCCU, so its ALIA is its
        ' 30th line.
        For n As Integer = 1 To 27 : g.Add("1 OCCU Magd " & n) : Next
        ' The empty string is the blank line after "2 PLAC Tal"; L1's record ends with a MAP line
        ' that has no sub-lines.
        g.AddRange({"1 ALIA @I1@", "1 BIRT", "2 PLAC Tal", "", "3 _LOC @L1@", "0 @L1@ _LOC", "1 NAME Tal", "1 MAP", "0 TRLR"})
        File.WriteAllLines(Path.Combine(Dir, "dorf.ogp"), {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=010000000000000", "grpRelMeth=00001", "txtRel2=x", "grpStdDef=1101"})
        OFB.Ofd.TransOfdData("GedProfFile", Path.Combine(Dir, "dorf.ogp"))
        UseGed(g)
        OFB.DfOpt.chkPlaces.Checked = True
        Try
            Assert.True(f.ReadGed(), OFB.TssText())
            ' Only I1 and I2 are counted; the alias adds no person.
            Assert.Equal(2, OFB.iAnzP)
        Finally
            OFB.DfOpt.chkPlaces.Checked = False
        End Try
    End Sub
End Class
