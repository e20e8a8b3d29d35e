' GedcomList's jobs, run through GedList's own methods on the form instance the program shows (its
' default instance), behind the licence check: no test runs the Load. Quiet mode keeps message boxes shut.
<Collection("GedList")>
Public Class GedcomListTests
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' Public is included here, unlike in FirstRunTests, so Run reaches both public and non-public
    ''' members.
    ''' </summary>
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    ''' <summary>
    ''' Setup writes this file for each test. Tests change it by rewriting copies of these lines,
    ''' and some use an exact line such as "2 DATE 1855" or a NAME line as the point where text is
    ''' replaced or inserted.
    ''' </summary>
    Shared ReadOnly Ged() As String = {"0 HEAD", "1 SOUR TEST", "1 GEDC", "2 VERS 5.5.1", "1 CHAR UTF-8",
        "0 @I1@ INDI", "1 NAME Johann /Müller/", "1 SEX M", "1 BIRT", "2 DATE 12 MAR 1850", "2 PLAC Bern, Schweiz", "2 SOUR @S1@",
        "1 OCCU Bauer", "1 DEAT", "2 DATE 1910", "2 PLAC Thun", "1 NOTE @N1@", "1 FAMS @F1@",
        "0 @I2@ INDI", "1 NAME Anna /Meier/", "1 SEX F", "1 BIRT", "2 DATE 1855", "2 PLAC Zürich", "1 FAMS @F1@",
        "0 @I3@ INDI", "1 NAME Peter /Müller/", "1 SEX M", "1 BIRT", "2 DATE 3 JUN 1880", "2 PLAC Bern", "1 FAMC @F1@", "1 RESI", "2 PLAC Basel",
        "0 @I4@ INDI", "1 NAME Maria /Schmid/", "1 SEX F", "1 CHR", "2 DATE 1882", "2 PLAC Luzern", "1 NOTE Eigene Notiz", "2 CONT zweite Zeile",
        "0 @I5@ INDI", "1 NAME Hans /Schmid/", "1 SEX M", "1 FAMC @F2@",
        "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@", "1 MARR", "2 DATE 1878", "2 PLAC Bern",
        "0 @F2@ FAM", "1 WIFE @I4@", "1 CHIL @I5@",
        "0 @S1@ SOUR", "1 TITL Kirchenbuch Bern", "0 @N1@ NOTE Notiz zu Johann", "0 TRLR"}
    ' Birth places "bern*" plus partners; columns: birth date, birth place, occupation, own NOTE, FAMS MARR PLAC.
    Shared ReadOnly Glsd() As String = {"// GedcomList Listeneinstellungen, Version 4.1.5", "GedFile=#/test.ged", "GxpdFile=#/test.gxpd",
        "SelectOpt=10000000000000;00;00;5", "OthOptLoc=0", "SelectLoc=10000000000¤1bern*¤1", "SelectPersA=100¤100¤100¤100¤100",
        "SelectPersB=10010¤10010¤10010¤10010", "Option=11;100;0;0000;0", "SelectSpec=000000",
        "txtOutT1=18;0;;;;;;90", "txtOutT2=12;0;;;;;;120", "txtOutT3=05;0;;;;;;80", "txtOutT4=00;1;NOTE;;;;Notiz;150",
        "txtOutT5=00;2;MARR;PLAC;;;Heiratsort;100", "OutCols=30;200;50", "OutSort=1¤3¤2¤0¤0¤0¤10¤¤¤¤00", "OutOpts=Testliste¤1000100100000¤ ¤1"}
    ''' <summary>
    ''' Each Setup sets this to a new folder. The tests of the "GedList" collection run one after
    ''' another in xUnit, so this shared field and the shared GedList state are not used by two
    ''' tests at once.
    ''' </summary>
    Shared Dir As String

    ''' <summary>
    ''' The method is looked up by name only, so the name must belong to exactly one method.
    ''' </summary>
    Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function

    ' The shown form with its German texts; the settings file is picked from the recent list as in the program.
    Private Shared Function Setup(ParamArray repl() As String) As GedList
        Dim asm As Assembly = GetType(GedList).Assembly
        Dim forms As Object = asm.GetType("GedcomList.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim frm As GedList = CType(forms.GetType().GetProperty("GedList").GetValue(forms), GedList)
        ' The language paths must be set before GetLngData loads the German texts that the tests
        ' compare against.
        GedList.sAppDir = BinDir : GedList.sLngDir = BinDir & "/lng/" : GedList.sGedLng(0) = "ged-de.lng"
        GedList.LngR.GetLngData()
        frm.Text = "GedcomList - Test  -  Test"
        GedList.boQuiet = True
        ' The form is reset to its empty settings before the new settings file is written and
        ' chosen.
        GedList.Glxd.InitFormGlsd()
        Dir = Path.Combine(Path.GetTempPath(), "gedlist-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        File.WriteAllLines(Path.Combine(Dir, "test.ged"), Ged)
        File.WriteAllLines(Path.Combine(Dir, "test.gxpd"), {"// GEDCOM-Profil, Version 3.3.1", "grpSpezDef=0000000", "rdbChr=2"})
        Dim lines As New List(Of String)(Glsd)
        ' The arguments come in key/value pairs. For each key, the existing "key=" line is removed
        ' and the new one is appended. For example, ("Option", "11;101;0;0000;0") replaces
        ' "Option=11;100;0;0000;0". A key that is not in Glsd, such as txtAddT1, is simply added.
        ' Matching on key & "=" keeps "SelectPersA" from removing "SelectPersB".
        For i As Integer = 0 To repl.Length - 1 Step 2
            lines.RemoveAll(Function(l) l.StartsWith(repl(i) & "="))
            lines.Add(repl(i) & "=" & repl(i + 1))
        Next
        ' Each "#" becomes the temp folder, so "GedFile=#/test.ged" points at the file written
        ' above.
        File.WriteAllLines(Path.Combine(Dir, "test.glsd"), lines.ConvertAll(Function(l) l.Replace("#", Dir)))
        ' The list is cleared first, so index 0 is the freshly written settings file.
        frm.cmbGlsdDatei.Items.Clear()
        frm.cmbGlsdDatei.Items.Add(Path.Combine(Dir, "test.glsd"))
        frm.cmbGlsdDatei.SelectedIndex = 0
        Return frm
    End Function

    Private Shared Function Csv() As String()
        ' Lists go to a "list" subfolder of the data folder. Row 0 is the header and each row
        ' after it is one person.
        Return File.ReadAllLines(Path.Combine(Dir, "list", "test_test.csv"))
    End Function

    <Fact>
    Public Sub MakeList_WritesHtmlCsvAndLog()
        Dim frm As GedList = Setup()
        Assert.Equal("Color [Green]", frm.lblAuswOrt.ForeColor.ToString)
        frm.StartList()
        ' Johann (Bern, Schweiz) and Peter (Bern) match "bern*", and Anna is added as Johann's
        ' partner, giving 3 persons. Maria (Luzern) and Hans (no birth place) are not listed.
        Assert.Equal(3, GedList.iAnzI)
        Dim c() As String = Csv()
        Assert.Equal("""##"";""NAME"";""INDI"";""Geburtsdatum"";""Geburtsort"";""Beruf"";""Notiz"";""Heiratsort""", c(0))
        ' Meier sorts before Müller, so Johann is in row 2. The note comes from the @N1@ record,
        ' and the marriage place comes from the MARR of @F1@.
        Assert.Equal("""2"";""Müller, Johann"";""I1"";""12 MAR 1850"";""Bern, Schweiz"";""Bauer"";""Notiz zu Johann"";""Bern""", c(2))
        Assert.StartsWith("""1"";""Meier, Anna""", c(1))
        Dim html As String = File.ReadAllText(Path.Combine(Dir, "list", "test_test.html"))
        Assert.Contains("<h1><a name=""top""></a>Testliste</h1>", html)
        ' The HTML writes ü as the character reference &#252;.
        Assert.Contains("M&#252;ller, Peter", html)
        Assert.Contains("Auswahlkriterien", html)
        Assert.Contains("3 Personen", File.ReadAllText(Path.Combine(Dir, "test_lst.log")))
    End Sub

    <Fact>
    Public Sub Log_ListsFreeTextDatesWhenChosen()
        For Each sOpt As String In {"11;100;0;0000;0", "11;101;0;0000;0"}
            Dim frm As GedList = Setup("Option", sOpt)
            ' The GEDCOM is rewritten after Setup, so StartList reads the file afresh on each run.
            File.WriteAllLines(Path.Combine(Dir, "test.ged"), Array.ConvertAll(Ged, Function(l) If(l = "2 DATE 1855", "2 DATE (um 1855)", l)))
            frm.StartList()
            ' The free-text date line is expected in the log only for the second option string.
            Assert.Equal(sOpt.EndsWith("1;0;0000;0"), File.ReadAllText(Path.Combine(Dir, "test_lst.log")).Contains(": @I2@ -> 2 DATE (um 1855)"))
        Next
    End Sub

    <Fact>
    Public Sub PersonSelection_TextDateRangeAndIncompleteRow()
        ' Surname contains "meier", no partners: only Anna.
        Dim frm As GedList = Setup("SelectOpt", "00000000000000;00;00;5", "SelectLoc", "00000000000¤1¤1", "SelectPersA", "121meier¤100¤100¤100¤100")
        Assert.Equal("Color [Green]", frm.cmdPersAusw.ForeColor.ToString)
        frm.StartList()
        Assert.Equal(1, GedList.iAnzI)
        Assert.Equal("Meier, Anna", GedList.sDaI(27, GedList.iFndI(0)))
        ' Birth date within 1850: only Johann.
        GedList.PaFrm.cmbDf0.SelectedIndex = 18
        GedList.PaFrm.txtVd0.Text = "1850.01.01" : GedList.PaFrm.txtBd0.Text = "1850.12.31"
        frm.StartList()
        Assert.Equal(1, GedList.iAnzI)
        Assert.Equal("@I1@", GedList.sDaI(26, GedList.iFndI(0)))
        ' A text row without operator is refused and no list is made.
        GedList.PaFrm.cmbDf0.SelectedIndex = 2 : GedList.PaFrm.cmbDv0.SelectedIndex = 0 : GedList.PaFrm.txtDf0.Text = "meier"
        ' The earlier CSV is deleted so that its absence proves the refused run wrote nothing.
        File.Delete(Path.Combine(Dir, "list", "test_test.csv"))
        frm.StartList()
        Assert.Equal("Color [Red]", frm.cmdPersAusw.ForeColor.ToString)
        Assert.False(File.Exists(Path.Combine(Dir, "list", "test_test.csv")))
    End Sub

    <Fact>
    Public Sub AdditionalSelection_DefinitionAndBranchRules()
        ' Definition 1: INDI OCCU; row A0 = "bauer": only Johann.
        Dim frm As GedList = Setup("SelectOpt", "00000000000000;00;00;5", "SelectLoc", "00000000000¤1¤1", "txtAddT1", "1;OCCU;;;", "SelectAddA", "11bauer¤00¤00¤00")
        Assert.Equal("Color [Green]", frm.lblAuswZusatz.ForeColor.ToString)
        frm.StartList()
        Assert.Equal(1, GedList.iAnzI)
        Assert.Equal("Bauer", GedList.sZusIF(0, GedList.iFndI(0)))
        ' A branch to a row that is not defined is taken back at once.
        frm.cmbW10.SelectedIndex = 2
        ' The choice falls back to index 0, and the status bar shows message 147 without its
        ' leading "!".
        Assert.Equal(0, frm.cmbW10.SelectedIndex)
        Assert.Contains(GedList.lMs(147).TrimStart("!"c), frm.tssLabel.Text)
        ' A row using an undefined definition makes the formula fail.
        frm.txtAddT11.Text = ""
        Assert.False(frm.CheckFormelAdd())
        Assert.Equal("Color [Red]", frm.cmdPrüf.ForeColor.ToString)
    End Sub

    <Fact>
    Public Sub AncestorsAndDescendants_FollowParents()
        Dim frm As GedList = Setup("SelectOpt", "00010000000000;00;00;5", "SelectLoc", "00000000000¤1¤1", "SelectPersA", "111peter¤100¤100¤100¤100")
        frm.StartList()
        ' Starting from Peter, his parents Johann and Anna are added, giving 3.
        Assert.Equal(3, GedList.iAnzI)
        frm.chkVorF.Checked = False : frm.chkNachK.Checked = True
        GedList.PaFrm.txtDf0.Text = "johann"
        ' Now descendants are followed from "johann": Johann and his son Peter, giving 2.
        frm.StartList()
        Assert.Equal(2, GedList.iAnzI)
        Assert.Equal("2", GedList.sDaI(47, 0))
        Assert.Equal("0;1", GedList.sDaI(45, 2))
    End Sub

    <Fact>
    Public Sub SpecialSelection_OneParentUnknown()
        ' No other selection: all persons, narrowed to children with one parent unknown.
        Dim frm As GedList = Setup("SelectOpt", "00000000000000;00;00;5", "SelectLoc", "00000000000¤1¤1", "SelectSpec", "110000")
        Assert.Equal("Color [Green]", frm.lblAuswSpec.ForeColor.ToString)
        frm.StartList()
        Assert.Equal(1, GedList.iAnzI)
        Assert.Equal("Schmid, Hans", GedList.sDaI(27, GedList.iFndI(0)))
        ' Special selection switched on without a kind is incomplete.
        frm.chkUneheE.Checked = False
        Assert.Equal("Color [Red]", frm.lblAuswSpec.ForeColor.ToString)
    End Sub

    <Fact>
    Public Sub OutputRows_MoveAndReset()
        Dim frm As GedList = Setup()
        ' The focus field is set by reflection so that the move button acts on row 2.
        frm.GetType().GetField("bStdFocus", Flags).SetValue(frm, CByte(2))
        ' Rows 1 and 2 swap: row 1 held 18 with width 90 and row 2 held 12 with width 120. Row 1
        ' now shows 12 and 120, and row 2 shows 18.
        Run(frm, "CmdSortCol_Click", frm.cmdSortColUp, EventArgs.Empty)
        Assert.Equal(12, frm.cmbStd1.SelectedIndex)
        Assert.Equal(18, frm.cmbStd2.SelectedIndex)
        Assert.Equal(120, CInt(frm.nudOut1.Value))
        frm.SetFrmSelDef(4)
        Assert.Equal(0, frm.cmbSel4.SelectedIndex)
        Assert.Equal("", frm.txtSelT41.Text)
        Assert.Equal(2, frm.cmbSel5.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Settings_SaveLoadResetAndDefinitionsText()
        Dim frm As GedList = Setup()
        Dim f2 As String = Path.Combine(Dir, "zwei.glsd")
        frm.txtNameTitl.Text = "Neuer Titel"
        ' This is a round trip: the changed title is saved to a second file, the form is reset,
        ' and the file is read back. "bern*" and 18 come back from SelectLoc and txtOutT1.
        GedList.Glxd.WriteGlsdData(f2)
        GedList.Glxd.InitFormGlsd()
        Assert.Equal("", frm.txtNameTitl.Text)
        Assert.Equal("", frm.txtOrtFilt.Text)
        GedList.Glxd.ReadGlsdData(f2)
        Assert.Equal("Neuer Titel", frm.txtNameTitl.Text)
        Assert.Equal("bern*", frm.txtOrtFilt.Text)
        Assert.Equal(18, frm.cmbStd1.SelectedIndex)
        ' The definitions text beside the settings file, then its deletion.
        Dim sTxt As String = Path.Combine(Dir, "test.glsd.txt")
        ' The path of the definitions text is set by reflection, because ListGlsd writes to
        ' sListFile.
        frm.GetType().GetField("sListFile", Flags).SetValue(frm, sTxt)
        Run(frm, "ListGlsd")
        Assert.Contains("""bern*""", File.ReadAllText(sTxt))
        Run(frm, "CmdDelDef_Click", frm, EventArgs.Empty)
        Assert.False(File.Exists(sTxt))
    End Sub

    <Fact>
    Public Sub GedAndProfile_MissingOrInvalidAreMarked()
        Dim frm As GedList = Setup()
        Dim sMiss As String = Path.Combine(Dir, "fehlt.ged")
        ' A path to a missing GEDCOM is marked pink and disables Start. CheckHeaderData returns
        ' True for it and sets boGedErr.
        GedList.Glxd.TransData("GedFile", sMiss)
        Assert.Equal("Color [Pink]", frm.txtGedDatei.BackColor.ToString)
        Assert.False(frm.cmdStart.Enabled)
        Assert.True(CBool(Run(frm, "CheckHeaderData", sMiss)))
        Assert.True(GedList.boGedErr)
        ' Unchanged profile: nothing to reload; a profile without grpSpezDef is refused.
        Run(frm, "CmdGxpdReload_Click", frm, EventArgs.Empty)
        Assert.Contains("nicht geändert", frm.tssLabel.Text)
        File.WriteAllLines(Path.Combine(Dir, "test.gxpd"), {"// GEDCOM-Profil, Version 3.3.1", "rdbChr=2"})
        Run(frm, "GxpdLade")
        Assert.Equal("Color [Pink]", frm.txtGxpdDatei.BackColor.ToString)
    End Sub

    ' A family of 30 lines leaves the buffer one slot short; an alias in the next record's 30th line
    ' then needs two slots.
    <Fact>
    Public Sub Alias_InLastSlotAfterThirtyLineFamily()
        Dim frm As GedList = Setup("SelectOpt", "10100000000000;00;00;5")
        Dim fam As New List(Of String) From {"0 @F3@ FAM", "1 HUSB @I5@"}
        Dim ind As New List(Of String) From {"0 @I6@ INDI", "1 NAME Otto /Alias/", "1 SEX M"}
        For i As Integer = 1 To 28 : fam.Add("1 NOTE f" & i) : Next
        For i As Integer = 1 To 26 : ind.Add("1 NOTE i" & i) : Next
        ind.Add("1 ALIA @I1@")
        File.WriteAllLines(Path.Combine(Dir, "test.ged"), Ged.Take(Ged.Length - 3).Concat(fam).Concat(ind).Concat(Ged.Skip(Ged.Length - 3)))
        File.WriteAllLines(Path.Combine(Dir, "test.gxpd"), {"// GEDCOM-Profil, Version 3.3.1", "grpSpezDef=1000000", "grpRelaMeth=0001", "rdbChr=2"})
        frm.StartList()
        ' The run counts as passed when the list is written.
        Assert.True(File.Exists(Path.Combine(Dir, "list", "test_test.csv")))
    End Sub

    <Fact>
    Public Sub Browser_WithoutListReportsMissingFile()
        Dim frm As GedList = Setup()
        ' The list path is set to an HTML file that was never written.
        GedList.sGedFiNaL = Path.Combine(Dir, "list", "fehlt.html")
        Run(frm, "CmdBrowser_Click", frm, EventArgs.Empty)
        Assert.Contains("fehlt.html", frm.tssLabel.Text)
    End Sub
End Class
