' GedcomValid's jobs, run through GedVal's own methods on the form instance the program shows (its
' default instance), behind the licence check: no test runs the Load. Private members by reflection.
<Collection("GedVal")>
Public Class GedcomValidTests
    ''' <summary>
    ''' Trimmed for the same reason as in the sort tests, so that BinDir &amp; "/lng/" has one
    ''' separator.
    ''' </summary>
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    ''' <summary>
    ''' The data carries three findings: I4 has an empty surname; I3's CHR (1 MAY 1845) precedes its
    ''' BIRT (12 MAY 1845), which is check 35; and I3 was born in 1845 after its mother I2 died in
    ''' 1840, which is check 30.
    ''' </summary>
    Shared ReadOnly Ged() As String = {"0 HEAD", "1 SOUR TEST", "1 GEDC", "2 VERS 5.5.1", "2 FORM LINEAGE-LINKED", "1 CHAR UTF-8", "1 SUBM @U1@",
        "0 @U1@ SUBM", "1 NAME Tester",
        "0 @I1@ INDI", "1 NAME Johann /Meier/", "1 SEX M", "1 BIRT", "2 DATE 1 JAN 1800", "2 PLAC Ulm, Bayern", "1 DEAT", "2 DATE 5 MAR 1870", "1 FAMS @F1@", "1 SOUR @S1@",
        "0 @I2@ INDI", "1 NAME Anna /Huber/", "1 SEX F", "1 BIRT", "2 DATE 3 FEB 1805", "1 DEAT", "2 DATE 10 OCT 1840", "1 FAMS @F1@", "1 NOTE @N1@",
        "0 @I3@ INDI", "1 NAME Karl /Meier/", "1 SEX M", "1 BIRT", "2 DATE 12 MAY 1845", "2 PLAC Ulm", "1 CHR", "2 DATE 1 MAY 1845", "1 FAMC @F1@",
        "0 @I4@ INDI", "1 NAME Maria //", "1 SEX F", "1 BIRT", "2 DATE 1830",
        "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@", "1 MARR", "2 DATE 10 JUN 1825", "2 PLAC Ulm",
        "0 @S1@ SOUR", "1 TITL Kirchenbuch Ulm", "0 @N1@ NOTE Eine Notiz", "0 TRLR"}

    ''' <summary>
    ''' The lookup is by name only: an unknown name fails on Nothing, and exceptions come wrapped in
    ''' a TargetInvocationException.
    ''' </summary>
    Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function
    Shared Function GetF(o As Object, name As String) As Object
        Return o.GetType().GetField(name, Flags).GetValue(o)
    End Function

    ' The shown form with its German texts and default settings, and the GEDCOM written to a new folder.
    Private Shared Function Setup(Optional lines() As String = Nothing) As GedVal
        Dim asm As Assembly = GetType(GedVal).Assembly
        ' The default instance is obtained through the non-public My.MyProject.Forms property, so
        ' every test in the collection shares it.
        Dim forms As Object = asm.GetType("GedcomValid.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim frm As GedVal = CType(forms.GetType().GetProperty("GedVal").GetValue(forms), GedVal)
        ' InitData runs first; the static paths and the German language file are set before
        ' GetLngData reads them.
        frm.InitData()
        GedVal.sAppDir = BinDir : GedVal.sLngDir = BinDir & "/lng/" : GedVal.sGedLng(0) = "ged-de.lng"
        Call New SpracheEin().GetLngData()
        frm.Text = "GedcomValid  -  Test"
        ' The settings are reset to their defaults, then the other-options group and the
        ' missing-surname check are switched on; the "Nachname fehlt" finding depends on the
        ' latter.
        GedVal.Gvsd.InitGvsdForm()
        frm.chkOthOption.Checked = True
        frm.chkSurNamMis.Checked = True
        Dim d As String = Path.Combine(Path.GetTempPath(), "gedval-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        ' Each call uses a fresh folder, so the log and output files of earlier tests are not
        ' reused.
        GedVal.sDatFile = Path.Combine(d, "test.ged")
        File.WriteAllLines(GedVal.sDatFile, If(lines, Ged))
        frm.Prepare_Ged_Gdz()
        Return frm
    End Function
    Private Shared Function Validated() As GedVal
        Dim frm As GedVal = Setup()
        frm.ValidGed()
        Return frm
    End Function

    <Fact>
    Public Sub ValidateWritesFindingsLogAndDateConflicts()
        Dim frm As GedVal = Validated()
        Dim sLog As String = File.ReadAllText(GedVal.sLogFile)
        Assert.Contains("Nachname fehlt", sLog)
        ' The finding names the person without a surname by its quoted id.
        Assert.Contains("""I4""", sLog)
        Assert.Equal(2, GedVal.iAnzD)
        ' Both conflicts belong to I3: index 0 is check 35 (baptism before birth) and index 1 is
        ' check 30 (birth after the mother's death).
        Assert.Equal({"35", "30"}, {GedVal.sDateChk(0, 0), GedVal.sDateChk(0, 1)})
        Assert.Contains("30: Geburt Kind nach Tod Mutter - 1", sLog)
        Assert.Equal("0 @I3@ INDI", frm.lstDate1.Items(0))
        Assert.True(frm.lstOut.Items.Count > 5)
    End Sub

    <Fact>
    Public Sub FileWithoutTrailerChecksItsLastRecord()
        ' The family is the last record and no 0 TRLR follows: its child-after-death conflict is still found.
        Dim frm As GedVal = Setup(Ged.Take(Array.IndexOf(Ged, "0 @S1@ SOUR")).ToArray)
        frm.ValidGed()
        Assert.Contains("30: Geburt Kind nach Tod Mutter - 1", File.ReadAllText(GedVal.sLogFile))
    End Sub

    <Fact>
    Public Sub DateReportAndSteppingThroughConflicts()
        Dim frm As GedVal = Validated()
        ' Stepping forward shows conflict 2, with I2's record in the second list.
        Run(frm, "CmdStepDa_Click", frm.cmdAddDa1, EventArgs.Empty)
        Assert.Equal("2", frm.txtZielDat.Text)
        Assert.Equal("0 @I2@ INDI", frm.lstDate2.Items(0))
        Assert.Contains(1, CType(GetF(frm, "aColD2"), ArrayList).ToArray)
        ' cmdFamcDa lists I3's FAMC family F1, with its lines indented by two spaces.
        Run(frm, "CmdFamDa_Click", frm.cmdFamcDa, EventArgs.Empty)
        Assert.Contains("  1 HUSB @I1@", frm.lstDate1.Items.Cast(Of String))
        Run(frm, "CmdCopyAllDate_Click", Nothing, EventArgs.Empty)
        ' The HTML report uses <br> line breaks and must end with the closing html tag.
        Dim sHtml As String = File.ReadAllText(CStr(GetF(frm, "sDateFile")))
        Assert.Contains("35: Taufe vor Geburt - 1<br>", sHtml)
        Assert.Contains("2 DATE 10 OCT 1840", sHtml)
        Assert.EndsWith("</html>", sHtml.TrimEnd())
    End Sub

    <Fact>
    Public Sub SettingsSaveLoadDefinitionListAndLogDelete()
        Dim frm As GedVal = Validated()
        ' The settings file is written next to test.ged.
        Dim sGvsd As String = Path.ChangeExtension(GedVal.sDatFile, ".gvsd")
        frm.chkSameSex.Checked = True
        GedVal.Gvsd.WriteGvsdData(sGvsd)
        ' chkSameSex appears in the stored options as OthOptionS=010.
        Assert.Contains("OthOptionS=010", File.ReadAllText(sGvsd))
        GedVal.Gvsd.InitGvsdForm()
        Assert.False(frm.chkSameSex.Checked)
        Run(frm, "Add1CmbGvsdDatei", sGvsd)
        ' After InitGvsdForm cleared the checkbox, loading the saved file must restore it,
        ' together with the GEDCOM path and the edit button.
        Run(frm, "GvsdLade", "B"c)
        Assert.True(frm.chkSameSex.Checked)
        Assert.Equal(GedVal.sDatFile, frm.txtGedDatei.Text)
        Assert.True(frm.cmdEditGed.Enabled)
        frm.ListGvsd()
        ' ListGvsd writes a text listing to the settings path with ".txt" appended.
        Assert.Contains("[x] Liste gleichgeschlechtliche Partnerschaften", File.ReadAllText(sGvsd & ".txt"))
        Run(frm, "CmdDelLog_Click", Nothing, EventArgs.Empty)
        Assert.False(File.Exists(GedVal.sLogFile))
        Assert.False(frm.cmdEditLog.Enabled)
    End Sub

    <Fact>
    Public Sub NoDatListAddSaveLoadSkipsConflictClearReset()
        Dim frm As GedVal = Validated()
        ' ShowDate(1) shows the conflict at index 1, check 30, so the excluded entry is listed as
        ' "30 | …".
        frm.ShowDate(1)
        frm.AddNoDat()
        Assert.Equal("NoDat: 1", frm.cmdNoDat.Text)
        Assert.StartsWith("30 | ", CStr(frm.lstDataOut.Items(0)))
        GedVal.sNoDatFile = Path.ChangeExtension(GedVal.sDatFile, ".noda")
        ' The list is saved, cleared by InitNodaData and read back, so a count of 1 can only come
        ' from the file.
        frm.PutNodaData()
        frm.InitNodaData()
        frm.GetNodaData()
        Assert.Equal(1, GedVal.iNoDat)
        ' Validating again skips the excluded conflict, so the count drops from 2 to 1.
        frm.ValidGed()
        Assert.Equal(1, GedVal.iAnzD)
        Run(frm, "CmdClearNoDat_Click", Nothing, EventArgs.Empty)
        Assert.Equal(0, GedVal.iNoDat)
        ' Reset also forgets the NoDat file name.
        Run(frm, "CmdInitNoDat_Click", Nothing, EventArgs.Empty)
        Assert.Equal("", GedVal.sNoDatFile)
    End Sub

    <Fact>
    Public Sub TodoEntriesAreWrittenAndRemoved()
        Dim frm As GedVal = Validated()
        frm.chkAddTodoStd1.Checked = True
        frm.cmbTodoDarst.SelectedIndex = 2
        ' The output name is the input name with a "_val" suffix.
        Dim sOut As String = CStr(Run(frm, "GetFiNaM"))
        Assert.EndsWith("test_val.ged", sOut)
        Run(frm, "ReadWriteGedData", sOut)
        Dim a() As String = File.ReadAllLines(sOut)
        Dim i As Integer = Array.IndexOf(a, "0 @I3@ INDI")
        ' Only the ten lines starting at I3's record are searched; the date shows as
        ' year.month.day.
        Assert.Contains("1 _TODO DATE: Taufe am 1845.05.01", String.Join("|", a, i, 10))
        ' There is one _TODO DATE line for each of the two conflicts.
        Assert.Equal(2, a.Count(Function(s) s.StartsWith("1 _TODO DATE:")))
        ' The output overwrites the input, so the second run reads the _TODO lines and must remove
        ' them all.
        File.Copy(sOut, GedVal.sGedFile, True)
        frm.chkAddTodoStd1.Checked = False
        frm.chkDelTodo.Checked = True
        Run(frm, "ReadWriteGedData", sOut)
        Assert.Equal(0, File.ReadAllLines(sOut).Count(Function(s) s.StartsWith("1 _TODO")))
    End Sub

    <Fact>
    Public Sub SavingWithNoTodoLayoutKeepsAllRecords()
        ' Layout "kein TODO" (index 0) with delete checked: every person and family line is still written.
        Dim frm As GedVal = Validated()
        frm.cmbTodoDarst.SelectedIndex = 0
        frm.chkDelTodo.Checked = True
        Dim sOut As String = CStr(Run(frm, "GetFiNaM"))
        Run(frm, "ReadWriteGedData", sOut)
        ' Except is a set difference: it is empty when every input line appears somewhere in the
        ' output, though duplicates and extra output lines are not checked.
        Assert.Empty(Ged.Except(File.ReadAllLines(sOut)))
    End Sub

    <Fact>
    Public Sub RecordWindowAndCheckExplanation()
        Dim frm As GedVal = Setup()
        ' chkNoteRec is set before validation; ListRecord then opens the N1 note record from its
        ' reference line.
        frm.chkNoteRec.Checked = True
        frm.ValidGed()
        Run(frm, "ListRecord", "1 NOTE @N1@")
        Dim fRec As FrmShowRec = Application.OpenForms.OfType(Of FrmShowRec)().Last()
        Assert.Equal("0 @N1@ NOTE Eine Notiz", fRec.lstShow.Items(0))
        fRec.Close()
        Run(frm, "CmdExplFc_Click", Nothing, EventArgs.Empty)
        Dim fFc As FrmShowFc = Application.OpenForms.OfType(Of FrmShowFc)().Last()
        ' The explanation window lists 33 checks, check 35 among them.
        Assert.Equal(33, fFc.lstShow.Items.Count)
        Assert.Contains("35 - Taufe vor Geburt", fFc.lstShow.Items.Cast(Of String))
        fFc.Close()
    End Sub

    <Fact>
    Public Sub NoFileChosenOnlyGivesAStatusMessage()
        Dim frm As GedVal = Setup()
        ' With both file names empty, validation creates no log, names the missing .ged in the
        ' status bar and colours the file box pink.
        GedVal.sGedFile = ""
        GedVal.sLogFile = ""
        frm.ValidGed()
        Assert.Equal("", GedVal.sLogFile)
        Assert.Contains("ged", frm.tssLabel.Text)
        Assert.Equal(Drawing.Color.Pink, frm.txtGedDatei.BackColor)
    End Sub

    <Fact>
    Public Sub DateRangeListsPersonsWithEventsInRange()
        Dim frm As GedVal = Setup()
        frm.chkDateBirtFT.Checked = True
        ' The range is 1829-01-01 to 1831-12-31; of the four births (1800, 1805, 1845, 1830), only
        ' I4's falls inside, giving one check-50 entry.
        frm.txtDateFrom.Text = "18290101"
        frm.txtDateTo.Text = "18311231"
        ' An eight-digit entry is shown as year.month.day.
        Assert.Equal("1829.01.01", frm.DateRangeText(frm.txtDateFrom.Text))
        frm.ValidGed()
        Assert.Equal(1, Enumerable.Range(0, GedVal.iAnzD).Count(Function(i) GedVal.sDateChk(0, i) = "50"))
        frm.txtDateTo.Text = "1831"
        Assert.Equal(Drawing.Color.Red, frm.txtDateFrom.ForeColor)
        ' A four-digit entry yields no range text.
        Assert.Equal("", frm.DateRangeText("1831"))
    End Sub

    <Fact>
    Public Sub TagListsArePreparedPerType()
        Dim frm As GedVal = Setup()
        ' Tags are uppercased and stripped of spaces and "!", while ";" and "_" are kept.
        Assert.Equal("BIRT;DEAT_1", frm.PrepTagName("birt; deat_1!"))
        Dim a As New ArrayList
        Dim t As MethodInfo = GetType(GedVal).GetMethod("TextBox2ArrayList", Flags)
        ' Mode M keeps only NOTE out of CHAN, FAMS, the empty entry and NOTE, and prefixes it with
        ' level 1.
        Dim args() As Object = {"CHAN;FAMS;;NOTE", a, "M"c}
        t.Invoke(frm, args)
        Assert.Equal({"1 NOTE"}, a.ToArray)
        ' The same list is reused, and each call leaves only the new entries; mode C prefixes "¤1
        ' ".
        args = {"CHAN;CREA", a, "C"c}
        t.Invoke(frm, args)
        Assert.Equal({"¤1 CHAN", "¤1 CREA"}, a.ToArray)
        ' Mode 2 prefixes level 2.
        args = {"PLAC;ROLE", a, "2"c}
        t.Invoke(frm, args)
        Assert.Equal({"2 PLAC", "2 ROLE"}, a.ToArray)
    End Sub
End Class
