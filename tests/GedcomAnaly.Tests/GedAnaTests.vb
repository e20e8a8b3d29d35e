<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the main window's jobs behind the licence check: the language is loaded as Load does,
''' then InitForm sets the defaults; every test writes its own small GEDCOM into a temp folder.
''' </summary>
Public Class GedAnaTests
    ''' <summary>
    ''' Shared temp folder for every test. Each test uses its own file names, so the logs of
    ''' different tests never collide, and files from earlier runs stay here.
    ''' </summary>
    Private Shared ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "gedcomanaly_tests")
    Private Const Ged As String = "0 HEAD|1 GEDC|2 VERS 5.5.1|2 FORM LINEAGE-LINKED|1 CHAR UTF-8|" &
        "0 @I1@ INDI|1 NAME Johann /Muster/|1 SEX M|1 BIRT|2 DATE ABT 1850|2 PLAC Berlin|1 FAMS @F1@|1 NOTE @N1@|" &
        "0 @F1@ FAM|1 HUSB @I1@|1 WIFE @I2@|1 MARR|2 DATE 12 MAR 1875|2 PLAC Hamburg|2 SOUR @S1@|3 PAGE 12|" &
        "0 @I2@ INDI|1 NAME Anna /Beispiel/|1 SEX F|1 DEAT|2 DATE BET 1900 AND 1901|1 FAMS @F1@|" &
        "0 @S1@ SOUR|1 TITL Kirchenbuch|0 @N1@ NOTE Siehe http://example.org|0 TRLR"

    ''' <summary>
    ''' The project's default form instance, so all tests act on the same object and its shared
    ''' fields; this is why parallel test runs are switched off for the assembly.
    ''' </summary>
    Private ReadOnly f As GedAna = GedcomAnaly.My.MyProject.Forms.GedAna

    ''' <summary>
    ''' xUnit builds a new class instance for each test, so this setup runs before every test and
    ''' InitForm returns the form to its defaults each time.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Dir)
        GedAna.sLngDir = Path.GetDirectoryName(GetType(GedAna).Assembly.Location) & "/lng/"
        ' The language tables must be loaded before InitForm and before tests read message texts
        ' such as lMb, lMs or lFd.
        GedAna.LngA.GetLngData()
        f.InitForm()
    End Sub

    Private Function WriteGed(name As String, text As String) As String
        Dim p As String = Path.Combine(Dir, name)
        ' Each "|" becomes CRLF, and a final CRLF ends the last line. For example, "0 HEAD|1 GEDC"
        ' becomes two lines. UTF8Encoding(False) writes no byte order mark.
        File.WriteAllText(p, text.Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(False))
        Return p
    End Function

    Private Sub Handler(name As String)
        ' Invokes a private instance handler by name, with sender Nothing and EventArgs.Empty, as
        ' a click would. If no such method exists, GetMethod returns Nothing and the Invoke call
        ' throws.
        f.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Selects the file, runs the analysis handler and returns its log, which is named after the
    ''' input: "family.ged" in Dir gives "family_ana.log". If no log was written, ReadAllText throws
    ''' and the test fails.
    ''' </summary>
    Private Function Analyse(name As String, text As String) As String
        f.TransData("GedFile", WriteGed(name, text))
        Handler("CmdAnal_Click")
        Return File.ReadAllText(Path.Combine(Dir, Path.GetFileNameWithoutExtension(name) & "_ana.log"))
    End Function

    <Fact>
    Public Sub AnalyseWritesTagStatisticsToLogAndList()
        Dim sLog As String = Analyse("family.ged", Ged)
        ' Statistics lines hold a count and then a tag path. The patterns use (?m) and \r? because
        ' the log lines end in CRLF.
        Assert.Matches("(?m)^\s+2\s+INDI\r?$", sLog)
        Assert.Matches("(?m)^\s+2\s+INDI\.NAME xxx\r?$", sLog)
        ' Values show as "xxx" and pointers as "@Xnn@", even inside the path of a nested SOUR with
        ' its PAGE.
        Assert.Matches("(?m)^\s+1\s+FAM\.MARR\.SOUR @Xnn@\.PAGE xxx\r?$", sLog)
        Assert.Contains("FAM.HUSB @Xnn@", sLog)
        ' The sample is well formed, so message 94 must be absent here;
        ' DatesAndFileErrorsAreListed expects it for a damaged file.
        Assert.DoesNotContain(GedAna.lMb(94), sLog)
        Assert.True(f.lstOut.Items.Count > 10 AndAlso f.cmdDelLog.Enabled)
    End Sub

    <Fact>
    Public Sub MarksAndCodeChecksFollowTheGedcomRules()
        f.TransData("MarkOption", "1000100001")
        ' Variant with SEX Q, a user tag _FOO and a NAME with no value. The log marks these with
        ' U, T and ? in the first column.
        Dim sLog As String = Analyse("marks.ged", Ged.Replace("1 SEX F", "1 SEX Q|1 _FOO bar").Replace("1 NAME Anna /Beispiel/", "1 NAME"))
        Assert.Matches("(?m)U\s+INDI\.SEX Q\r?$", sLog)
        Assert.Matches("(?m)T\s+INDI\.NAME\r?$", sLog)
        Assert.Matches("(?m)\?\s+INDI\._FOO xxx\r?$", sLog)
    End Sub

    <Fact>
    Public Sub DatesAndFileErrorsAreListed()
        ' Breaks the marriage date and replaces the trailer with a blank line and a level-0 record
        ' with no TRLR, so both file messages 77 and 94 must appear.
        Dim sLog As String = Analyse("dates.ged", Ged.Replace("2 DATE 12 MAR 1875", "2 DATE 32 FOO 1875").Replace("|0 TRLR", "||0 @X1@ _LOC"))
        Assert.Matches("1\s+ABT xxx", sLog)
        Assert.Matches("1\s+BET xxx AND xxx", sLog)
        ' An invalid date line is written as the original text, then "->", then message 13.
        Assert.Contains("DATE 32 FOO 1875 -> " & GedAna.lMs(13), sLog)
        Assert.Contains(GedAna.lMb(77), sLog)
        Assert.Contains(GedAna.lMb(94), sLog)
    End Sub

    <Fact>
    Public Sub OptionsAddRecordLayoutIdsAndTagNamesAndSkipTags()
        f.TransData("AnalyOption", "111101010111")
        f.TransData("SortOption", "010")
        f.TransData("SpecOption", "1000000010")
        ' Option strings are passed as stored settings; the assertions below show their combined
        ' effect on the log.
        f.TransData("TagList", "¤INDI;SOUR¤SEX")
        Dim sLog As String = Analyse("opts.ged", Ged)
        Assert.DoesNotContain("INDI.SEX", sLog)
        Assert.Matches("(?m)^\s+1\s+INDI\.BIRT\.2DATE xxx\.2PLAC xxx\r?$", sLog)
        Assert.Matches("(?m)^ INDI:\s+@I1@ @I2@\r?$", sLog)
        Assert.Matches("(?m)^ SOUR:\s+@S1@\r?$", sLog)
        Assert.Contains(GedAna.lMs(62) & " CHAN CREA _CREAT SEX", sLog)
        ' A line of 60 dashes is followed directly by a count line.
        Assert.Matches("-{60}\r?\n\s+2\s", sLog)
        Assert.Matches("(?m)^ 1\s+\d+:\s+BIRT DEAT FAMS HUSB", sLog)
    End Sub

    <Fact>
    Public Sub NoFileChosenStopsBeforeAnyLog()
        ' The named file does not exist, so the analysis stops early: the error flag is set, the
        ' output list stays empty and no log is created.
        f.TransData("GedFile", Path.Combine(Dir, "missing.ged"))
        Handler("CmdAnal_Click")
        Assert.True(GedAna.boGedErr)
        Assert.Empty(f.lstOut.Items)
        Assert.False(File.Exists(Path.Combine(Dir, "missing_ana.log")))
    End Sub

    <Fact>
    Public Sub GasdSavesLoadsAndResetsTheOptions()
        ' The options are written to a .gasd file, reset, and read back again.
        Dim sGasd As String = Path.Combine(Dir, "opt.gasd")
        f.TransData("GedFile", WriteGed("opt.ged", Ged))
        f.TransData("SortOption", "011")
        f.TransData("TagList", "OCCU¤INDI¤CHAN")
        f.WriteGasdData(sGasd)
        Assert.Contains("SortOption=011", File.ReadAllText(sGasd))
        ' The reset handler brings the default radio button back and empties the file field.
        Handler("CmdInitGasd_Click")
        Assert.True(f.rdbTag.Checked)
        Assert.Equal("", f.txtGedDatei.Text)
        f.ReadGasdData(sGasd)
        ' Reading the file restores SortOption 011 as these two controls and puts the first ¤
        ' field of TagList into txtOtherCode.
        Assert.True(f.rdbAnz.Checked AndAlso f.chkNoCnt.Checked)
        Assert.Equal("OCCU", f.txtOtherCode.Text)
        Assert.Equal(Path.Combine(Dir, "opt.ged"), f.txtGedDatei.Text)
    End Sub

    <Fact>
    Public Sub GdzIsUnpackedAndItsHeadIsReadable()
        Dim sGdz As String = Path.Combine(Dir, "pack.gdz")
        ' ZipArchiveMode.Create fails if the file already exists, so any earlier archive is
        ' deleted first; File.Delete does nothing when the file is missing.
        File.Delete(sGdz)
        Using z = IO.Compression.ZipFile.Open(sGdz, IO.Compression.ZipArchiveMode.Create)
            Using w As New StreamWriter(z.CreateEntry("pack.ged").Open())
                w.Write(Ged.Replace("|", vbCrLf))
            End Using
        End Using
        ' Choosing a .gdz file unpacks it: sDataFile then points to the extracted pack.ged, and
        ' the analysis button becomes enabled.
        f.TransData("GedFile", sGdz)
        Assert.Equal("pack.ged", Path.GetFileName(GedAna.sDataFile))
        Assert.True(File.Exists(GedAna.sDataFile) AndAlso f.cmdAnal.Enabled)
        Handler("CmdAnal_Click")
        Assert.Equal("5.5.1", f.lblGedVers1.Text)
        ' The log takes the archive's base name, "pack".
        Assert.True(File.Exists(Path.Combine(Dir, "pack_ana.log")))
    End Sub

    <Fact>
    Public Sub ShowMarkListsTheMarksFound()
        f.TransData("MarkOption", "1000100000")
        Analyse("show.ged", Ged.Replace("1 SEX F", "1 SEX Q"))
        Handler("CmdMark_Click")
        ' The marks window is read through its default instance and closed at the end, so a later
        ' access gets a fresh form.
        Dim frm As FrmShowMark = GedcomAnaly.My.MyProject.Forms.FrmShowMark
        Assert.Contains("U = " & GedAna.sCodeNam(16), frm.lstShow.Items.Cast(Of String))
        Assert.Equal(frm.lstShow.Items.Count & " " & GedAna.lFd(2), frm.lblTagCnt.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub LogIsDeletedAndTheButtonsSwitchOff()
        Analyse("del.ged", Ged)
        Handler("CmdDelLog_Click")
        Assert.False(File.Exists(Path.Combine(Dir, "del_ana.log")))
        ' After the log is deleted, both log buttons are switched off.
        Assert.False(f.cmdEditLog.Enabled OrElse f.cmdDelLog.Enabled)
    End Sub

    <Fact>
    Public Sub HeadSourceDataDateTakesTimeButNoAddressLine()
        f.TransData("MarkOption", "1000100001")
        f.TransData("AnalyOption", "0")
        ' Inserts HEAD.SOUR.DATA.DATE with TIME and CITY below it. Only CITY may get a mark
        ' starting with X; TIME must not.
        Dim sLog As String = Analyse("headdate.ged", Ged.Replace("1 GEDC|", "1 SOUR Prog|2 DATA Daten|3 DATE 1 JAN 2000|4 TIME 12:00|4 CITY X|1 GEDC|"))
        Assert.Matches("(?m)^\s+1\s+X\S*\s+HEAD\.SOUR\.DATA\.DATE\.CITY\r?$", sLog)
        Assert.DoesNotMatch("X\S*\s+HEAD\.SOUR\.DATA\.DATE\.TIME", sLog)
    End Sub
End Class
