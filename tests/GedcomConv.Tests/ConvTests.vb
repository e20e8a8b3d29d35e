''' <summary>
''' Tests of GedcomConv. All tests share the form's default instance and its shared tables, so
''' they live in one class and run one after the other.
''' </summary>
Public Class ConvTests

    ''' <summary>
    ''' Shared, so Setup runs once when the class is first used; every test, including those in the
    ''' other partial files, works on this one form and its shared tables.
    ''' </summary>
    Private Shared ReadOnly F As GedcomConverterForm = Setup()
    Private Shared ReadOnly sDir As String = Path.Combine(Path.GetTempPath(), "gedconv_tests")

    Private Const GED As String = "0 HEAD|1 SOUR TestProg|1 GEDC|2 VERS 5.5.1|1 CHAR UTF-8|" &
        "0 @I1@ INDI|1 NAME Hans /Meier/|1 SEX M|1 BIRT|2 DATE 12.03.1850|2 PLAC Berlin (Mitte), Preußen|1 OCCU Bauer|" &
        "1 FAMS @F1@|1 NOTE @N1@|1 SOUR @S1@|1 _UID 12345|" &
        "0 @I2@ INDI|1 NAME Anna /Schulz/|1 SEX F|1 DEAT|2 DATE ca. 1900|2 PLAC Potsdam|1 FAMS @F1@|" &
        "0 @I3@ INDI|1 NAME Karl /Meier/|1 FAMC @F1@|1 FAMC @F9@|" &
        "0 @F1@ FAM|1 HUSB @I1@|1 WIFE @I2@|1 CHIL @I3@|1 MARR|2 DATE 5 MAY 1875|2 PLAC Berlin|" &
        "0 @N1@ NOTE Eine Notiz|1 CONT zweite Zeile|0 @S1@ SOUR|1 TITL Kirchenbuch|1 AUTH Pfarramt|" &
        "0 @N2@ NOTE verwaist|0 TRLR"

    Private Shared Function Setup() As GedcomConverterForm
        Dim frm As GedcomConverterForm = Global.GedcomConv.My.MyProject.Forms.GedcomConverterForm
        ' Language files are looked up in the lng folder beside the test binaries. The trailing
        ' separator is kept on the path.
        GedcomConverterForm.sLngDir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lng") & Path.DirectorySeparatorChar
        GedcomConverterForm.sGedLng(0) = "ged-de.lng"
        GedcomConverterForm.boQuiet = True
        ' Language data is loaded once, before any test calls InitForm or reads Messages.
        GedcomConverterForm.LngR.GetLngData()
        frm.Text = "Gedcom Konvertierung  -  Test"
        Return frm
    End Function

    Private Shared Function Run(ByVal name As String, ParamArray args() As Object) As Object
        ' Calls any instance method, public or not, on the shared form, with the arguments as
        ' given; Run("InitForm") passes an empty array. GetMethod throws if the name is
        ' overloaded.
        Return GetType(GedcomConverterForm).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(F, args)
    End Function

    Private Shared Function Fresh(ByVal sName As String, ByVal sGed As String) As String
        Directory.CreateDirectory(sDir)
        Dim sFile As String = Path.Combine(sDir, sName)
        ' Unlike the analyser tests, the file is written with a UTF-8 byte order mark; the
        ' file-choice test expects the coding to be shown as UTF-8.
        File.WriteAllText(sFile, sGed.Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(True))
        ' Both the definition settings and the form are reset for every new input file, so rules
        ' and lists from an earlier test do not carry over into this one.
        GedcomConverterForm.Gcxd.InitFormGcsd()
        Run("InitForm")
        Return sFile
    End Function

    Private Shared Sub LoadGcsd(ByVal sFile As String, ByVal sText As String)
        ' Each "|" becomes CRLF, but no final line break is added.
        File.WriteAllText(sFile, sText.Replace("|", vbCrLf), New UTF8Encoding(True))
        ' The combo box then holds only this file, so index 0 selects it for GcsdLade.
        F.cmbGcsdDatei.Items.Clear()
        F.cmbGcsdDatei.Items.Add(sFile)
        F.cmbGcsdDatei.SelectedIndex = 0
        GedcomConverterForm.sGcsdFileLoaded = ""
        Run("GcsdLade", "B"c)
    End Sub

    ' A GEDCOM is converted with a rule set loaded from a definition file.
    <Fact>
    Public Sub Convert_WithRuleSet_WritesFileAndLog()
        Dim sGed As String = Fresh("tree.ged", GED)
        ' Settings lines come first, then sections in brackets whose entries hold old¤new pairs,
        ' or a single line for [DelLine].
        LoadGcsd(Path.Combine(sDir, "rules.gcsd"), "// test|BaseOpt=00|GedFile=" & sGed & "|DateOpt=100¤0¤0¤/_¤30|" &
                 "StruktOpt121=0000100000¤000000110000000¤0100000¤0¤0¤0¤0|TextOpt1=101000000¤100000000¤0000¤1¤(¤0¤000¤|" &
                 "[DateText]|ca.¤ABT|[PlacText]|Preußen¤Preussen|[DelLine]|1 _UID")
        Run("StartConvert")

        ' Output is the input's base name plus "_u.ged", and the log the base name plus
        ' "_con.log".
        Dim sOut As String = Path.Combine(sDir, "tree_u.ged")
        Dim sLines() As String = File.ReadAllLines(sOut)
        ' "12.03.1850" is written as "12 MAR 1850", and "ca. 1900" becomes ABT through the
        ' [DateText] pair.
        Assert.Contains("2 DATE 12 MAR 1850", sLines)
        Assert.Contains("2 DATE ABT 1900", sLines)
        ' The bracketed "(Mitte)" is removed and the [PlacText] pair turns Preußen into Preussen.
        Assert.Contains("2 PLAC Berlin, Preussen", sLines)
        Assert.Contains("1 NOTE Eine Notiz", sLines)
        Assert.DoesNotContain("1 _UID 12345", sLines)
        ' Both the FAMC pointer to the missing @F9@ and the unreferenced NOTE record @N2@ are gone
        ' from the output.
        Assert.DoesNotContain("1 FAMC @F9@", sLines)
        Assert.DoesNotContain("0 @N2@ NOTE verwaist", sLines)
        Assert.Equal("0 TRLR", sLines(sLines.Length - 1))
        Assert.True(File.Exists(Path.Combine(sDir, "tree_con.log")))
    End Sub

    ''' <summary>
    ''' Wraps one run: "del" gives del.ged, del.gcsd and del_u.ged in sDir. Every rule set is
    ''' prefixed with BaseOpt=00 and the GedFile line.
    ''' </summary>
    Private Shared Function Convert(ByVal sName As String, ByVal sGed As String, ByVal sGcsd As String) As String()
        Dim sFile As String = Fresh(sName & ".ged", sGed)
        LoadGcsd(Path.Combine(sDir, sName & ".gcsd"), "BaseOpt=00|GedFile=" & sFile & "|" & sGcsd)
        Run("StartConvert")
        Return File.ReadAllLines(Path.Combine(sDir, sName & "_u.ged"))
    End Function

    ' Rules that delete lines, blocks and records.
    <Fact>
    Public Sub DeleteRules_RemoveListedAndRepeatedParts()
        ' The first four output lines are skipped, so the comparison starts at the first record.
        Dim s() As String = Convert("del", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NAME Hans  /Meier/ |1 FAMS @F1@|1 FAMS @F1@|" &
            "1 OCCU Bauer|1 OCCU Bauer|1 EVEN|2 TYPE |1 EVEN Test|2 TYPE Zufall|1 MARR|2 DATE 1900|1 OBJE|2 TITL ohne Datei|" &
            "1 RESI|2 ADDR X|1 RESI|2 ADDR X|1 _ABC alt|2 _DEF x|1 NOTE ende xxx|1 _TMP weg|" &
            "0 @I2@ INDI|1 NAME Solo /Person/|0 @F1@ FAM|1 HUSB @I1@|0 TRLR",
            "StruktOpt121=0010011010¤0¤0¤110010000100001010|TextOpt1=0¤110010100|" &
            "[DelLine]|1 _TMP|[DelBlock]|1 _ABC|[DelLineEnd]|xxx|[DelEvenType]|Zufall")
        ' Traced result: the doubled and trailing blanks in NAME shrink to one, and duplicate
        ' FAMS, OCCU and RESI blocks stay once. Both EVEN blocks go, the one with an empty TYPE
        ' and the one with TYPE Zufall. MARR under INDI goes, as does OBJE without a file. _ABC
        ' goes with its _DEF, and so do the NOTE ending in xxx and _TMP. @I2@, which has no links,
        ' is dropped too.
        Assert.Equal({"0 @I1@ INDI", "1 NAME Hans /Meier/", "1 FAMS @F1@", "1 OCCU Bauer", "1 RESI", "2 ADDR X",
                      "0 @F1@ FAM", "1 HUSB @I1@", "0 TRLR"}, s.Skip(4).ToArray)
    End Sub

    ' Rules that change lines, texts, names and notes, split lines and move tag texts and blocks.
    <Fact>
    Public Sub ModifyRules_ChangeMoveAndSplitLines()
        Dim s() As String = Convert("mod", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NAME Hans /Meier/|2 GIVN Hans|1 OCCU Bauer|" &
            "1 RESI|2 ADDR Strasse|1 _ALT Text alt|1 NOTE Notiz mit Fehlr|2 CONT und Fehlr|1 _LOC Ort: Berlin; Land: Preussen|" &
            "1 _UID 123|2 _SUB x|0 TRLR",
            "TextOpt1=000111110¤0¤0000¤0¤¤0¤111¤|[ModLine]|1 _ALT¤1 _NEU|[ModText]|Bauer¤Landwirt|[NameText]|Hans¤Johann|" &
            "[NoteText]|Fehlr¤Fehler|[ModLineEnd]|alt¤ALT|[MoveTagBlock]|1 RESI¤1|1 _UID¤-1|[MoveTagText]|1 OCCU¤2 NOTE|" &
            "[SplitLine]|1 _LOC Ort: %1; Land: %2¤1 PLAC %1°1 CTRY %2")
        ' Traced result: Hans becomes Johann in NAME and in GIVN, and the OCCU text moves to a 2
        ' NOTE line and becomes Landwirt. _ALT is renamed _NEU with a final "alt" turned to ALT,
        ' and Fehlr is corrected in NOTE and CONT. _LOC is split into PLAC and CTRY through %1 and
        ' %2. The RESI block ends up last in the record, and the _UID block with its _SUB is gone.
        Assert.Equal({"0 @I1@ INDI", "1 NAME Johann /Meier/", "2 GIVN Johann", "1 OCCU", "2 NOTE Landwirt", "1 _NEU Text ALT",
                      "1 NOTE Notiz mit Fehler", "2 CONT und Fehler", "1 PLAC Berlin", "1 CTRY Preussen", "1 RESI", "2 ADDR Strasse",
                      "0 TRLR"}, s.Skip(4).ToArray)
    End Sub

    ' Move text, move tags and the exchange of text between person and family.
    <Fact>
    Public Sub MoveAndExchange_RelocateTexts()
        Dim s() As String = Convert("mov", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NAME Hans /Meier/|1 BIRT|2 DATE 1850|" &
            "1 _TAUFPATE Karl|1 OCCU Bauer|1 FAMS @F1@|0 @I2@ INDI|1 NAME Anna /Schulz/|1 FAMS @F1@|" &
            "0 @F1@ FAM|1 HUSB @I1@|1 WIFE @I2@|1 MARR|2 DATE 1875|0 TRLR",
            "TextOpt1=0¤0¤1101|[MoveText]|1 BIRT#2 DATE %1¤1 EVEN#2 TYPE Geburt#2 DATE %1|[MoveTag]|INDI#_TAUFPATE¤#_GODP|" &
            "[XchText]|1 OCCU %1¤1 EVEN %1#2 TYPE Beruf¤I¤H")
        ' BIRT with its DATE becomes EVEN with TYPE Geburt, and _TAUFPATE becomes _GODP at the end
        ' of the record. The person's OCCU moves into family @F1@ as EVEN with TYPE Beruf, placed
        ' before HUSB.
        Assert.Equal({"0 @I1@ INDI", "1 NAME Hans /Meier/", "1 EVEN", "2 TYPE Geburt", "2 DATE 1850", "1 FAMS @F1@", "1 _GODP Karl",
                      "0 @I2@ INDI", "1 NAME Anna /Schulz/", "1 FAMS @F1@", "0 @F1@ FAM", "1 EVEN Bauer", "2 TYPE Beruf", "1 HUSB @I1@",
                      "1 WIFE @I2@", "1 MARR", "2 DATE 1875", "0 TRLR"}, s.Skip(4).ToArray)
    End Sub

    ' A definition is saved, the form reset, and the saved definition loaded again.
    <Fact>
    Public Sub Definition_SaveResetLoad_KeepsAllSettings()
        Dim sGed As String = Fresh("def.ged", GED)
        LoadGcsd(Path.Combine(sDir, "a.gcsd"), "BaseOpt=01|GedFile=" & sGed & "|TextOpt1=001¤0¤1000¤1¤([¤0¤000¤|" &
                 "[PlacText]|Preußen¤Preussen|[MoveText]|1 BIRT¤1 EVEN")
        ' Both arrays are filled through the argument, so m1 and m2 snapshot the loaded settings
        ' for comparison.
        Dim m1() As String = Nothing, m2() As String = Nothing
        GedcomConverterForm.Gcxd.TransMaskGcsdData(m1)
        Dim sSaved As String = Path.Combine(sDir, "b.gcsd")
        GedcomConverterForm.Gcxd.WriteGcsdData(sSaved)
        Assert.Contains("Preußen¤Preussen", File.ReadAllLines(sSaved))

        ' After the reset, the place option is off, UTF-8 is selected and the text count of group
        ' 2 is 0, so the reload below must bring back every value.
        GedcomConverterForm.Gcxd.InitFormGcsd()
        Assert.False(F.chkPlac.Checked)
        Assert.True(F.rdbCharsUtf8.Checked)
        Assert.Equal(0, GedcomConverterForm.bCntO(2))

        ' Loads the saved file through the combo box, as LoadGcsd does, but without rewriting it.
        F.cmbGcsdDatei.Items.Clear() : F.cmbGcsdDatei.Items.Add(sSaved) : F.cmbGcsdDatei.SelectedIndex = 0
        Run("GcsdLade", "B"c)
        GedcomConverterForm.Gcxd.TransMaskGcsdData(m2)
        Assert.Equal(m1, m2)
        ' The loaded BaseOpt=01 shows as ANSI again.
        Assert.True(F.rdbCharsAnsi.Checked)
    End Sub

    ' Entries go into the lists, are sorted, taken back for editing and deleted.
    <Fact>
    Public Sub Lists_EditEntries_UpdateTables()
        Fresh("lst.ged", GED)
        ' Group index 2 is the one whose entries land in sConvPO and are counted in bCntO(2).
        F.cmbTextGrp.SelectedIndex = 2
        For Each sPair As String() In {({"A", "B"}), ({"C", "D"})}
            F.txtNam1.Text = sPair(0) : F.txtNam2.Text = sPair(1)
            Run("CmdIn2Lb_Click", F, EventArgs.Empty)
        Next
        F.lstTextDef.SelectedIndex = 1
        ' Sorting with the second entry selected moves the C/D pair into the first slot; the sort
        ' button is passed as the sender.
        Run("CmdSrtText_Click", F.SortFirstButton, EventArgs.Empty)
        Assert.Equal("C", GedcomConverterForm.sConvPO(0, 0))
        ' Taking an entry back into the fields removes it from the table, so the count drops from
        ' 2 to 1.
        Run("CmdLb2In_Click", F, EventArgs.Empty)
        Assert.Equal("D", F.txtNam2.Text)
        Assert.Equal(1, GedcomConverterForm.bCntO(2))
        F.txtNam1.Text = "" : F.txtNam2.Text = ""
        F.lstTextDef.SelectedIndex = 0
        Run("CmdLstLoe_Click", F, EventArgs.Empty)
        Assert.Equal(0, GedcomConverterForm.bCntO(2))
        ' Once the list is empty, the place option's label turns red.
        Assert.Equal(Color.Red, F.chkPlac.ForeColor)

        F.txtAlt1.Text = "1 BIRT" : F.txtAlt2.Text = "2 DATE %1" : F.txtNeu1.Text = "1 EVEN"
        Run("CmdMtIn2Lb_Click", F, EventArgs.Empty)
        ' The two old lines of a move-text entry are stored joined by "#".
        Assert.Equal("1 BIRT#2 DATE %1", GedcomConverterForm.sConvMO(0, 0))
        F.txtAltTg0.Text = "INDI" : F.txtAltTg1.Text = "_X" : F.txtNeuTg1.Text = "_Y"
        Run("CmdMtagIn2Lb_Click", F, EventArgs.Empty)
        ' An empty level-0 part leaves only "#" before the new tag.
        Assert.Equal("#_Y", GedcomConverterForm.sConvMGO(1, 0))
        F.txtI1.Text = "1 OCCU %1" : F.txtF1.Text = "1 EVEN %1" : F.rdbXchDir2.Checked = True
        Run("CmdXtIn2Lb_Click", F, EventArgs.Empty)
        ' With the second exchange direction, the family text is stored first, then the person
        ' text, then "F" and "H".
        Assert.Equal({"1 EVEN %1", "1 OCCU %1", "F", "H"}, {GedcomConverterForm.sConvXO(0, 0), GedcomConverterForm.sConvXO(1, 0),
                     GedcomConverterForm.sConvXO(2, 0), GedcomConverterForm.sConvXO(3, 0)})
        Run("CmdXtLoeGrp_Click", F, EventArgs.Empty)
        Assert.Equal(0, CInt(GedcomConverterForm._exchangeTextCount))
    End Sub

    ' New names of the source texts are used when SOUR records become text.
    <Fact>
    Public Sub SourceNames_EditedNames_UsedForSourText()
        Dim t As FrmTextDef = Global.GedcomConv.My.MyProject.Forms.FrmTextDef
        Dim mLoad As MethodInfo = GetType(FrmTextDef).GetMethod("TextDef_Load", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim mClose As MethodInfo = GetType(FrmTextDef).GetMethod("CmdClose_Click", BindingFlags.Instance Or BindingFlags.NonPublic)
        ' Runs the text-definition dialog's load and close handlers directly; closing stores the
        ' field padded with one blank on each side.
        mLoad.Invoke(t, {t, EventArgs.Empty})
        t.txtTag1.Text = "Verfasser:"
        mClose.Invoke(t, {t, EventArgs.Empty})
        Assert.Equal(" Verfasser: ", GedcomConverterForm.sSourNam(1, 0))

        ' The run turns source @S1@ into text lines under 1 SOUR, using the edited label, and
        ' drops the SOUR record.
        Dim s() As String = Convert("sou", GED, "StruktOpt121=0¤0¤0010100")
        Assert.Contains("1 SOUR Kirchenbuch", s)
        Assert.Contains("2 CONT Verfasser: Pfarramt", s)
        Assert.DoesNotContain("0 @S1@ SOUR", s)

        mLoad.Invoke(t, {t, EventArgs.Empty})
        t.txtTag1.Text = ""
        mClose.Invoke(t, {t, EventArgs.Empty})
        ' Closing with an empty field restores the default label from sSourNamO.
        Assert.Equal(GedcomConverterForm.sSourNamO(0), GedcomConverterForm.sSourNam(1, 0))
    End Sub

    ' Choosing the GEDCOM file sets the file names and reads its coding; a missing file is marked.
    <Fact>
    Public Sub ChooseGedcom_SetsNamesAndCoding_MissingFileIsMarked()
        Dim sGed As String = Fresh("pick.ged", GED)
        ' Choosing a file sets the input name and the output name "_u.ged" and shows the file's
        ' coding; switching to ANSI changes the output suffix to "_a".
        GedcomConverterForm.Gcxd.TransData("GedFile", sGed)
        Assert.Equal(sGed, GedcomConverterForm.sGedFiNaO)
        Assert.EndsWith("pick_u.ged", GedcomConverterForm.sGedFiNaM)
        Assert.EndsWith("UTF-8", F.lblCharsAct.Text)
        Assert.True(F.cmdConv.Enabled)
        F.rdbCharsAnsi.Checked = True
        Assert.EndsWith("pick_a.ged", GedcomConverterForm.sGedFiNaM)
        F.rdbCharsUtf8.Checked = True

        GedcomConverterForm.Gcxd.TransData("GedFile", Path.Combine(sDir, "missing.ged"))
        ' A missing file turns the field pink and disables the convert button; StartConvert then
        ' writes nothing.
        Assert.Equal(Color.Pink, F.txtGedDatei.BackColor)
        Assert.False(F.cmdConv.Enabled)
        Run("StartConvert")
        Assert.False(File.Exists(Path.Combine(sDir, "missing_u.ged")))
        ' The status text is the message without its first character, shown after one blank.
        Assert.Equal(" " & GedcomConverterForm.Messages(150).Substring(1), F.tssLabel.Text)
    End Sub

    ' A chosen option without definitions, and text left in an input field, stop the conversion.
    <Fact>
    Public Sub Conversion_MissingDefinitionsOrPendingInput_Stops()
        Dim sGed As String = Fresh("stop.ged", GED)
        GedcomConverterForm.Gcxd.TransData("GedFile", sGed)
        F.chkPlac.Checked = True
        Run("StartConvert")
        ' A ticked option with no definitions stops the run with message 62; text left in an input
        ' field stops it with message 128. Each setting is undone before the next step because the
        ' form is shared.
        Assert.Equal(" " & GedcomConverterForm.Messages(62).Substring(1), F.tssLabel.Text)
        F.chkPlac.Checked = False
        F.txtNam1.Text = "offen"
        Run("StartConvert")
        Assert.Equal(" " & GedcomConverterForm.Messages(128).Substring(1), F.tssLabel.Text)
        F.txtNam1.Text = ""
        Assert.False(File.Exists(Path.Combine(sDir, "stop_u.ged")))
    End Sub

    ' Repairs of the first pass, identical records merged and missing family links inserted.
    <Fact>
    Public Sub RecordPasses_RepairLinesMergeRecordsInsertLinks()
        ' The input holds two identical NOTE records, a bare "2" line, a line with no level, and
        ' no FAMS links in the persons.
        Dim s() As String = Convert("rec", "0 HEAD|1 CHAR UTF-8|0 @I1@ INDI|1 NAME Hans /Meier/|1 NOTE @N1@|1 NOTE @N2@|2|" &
            "1 NOTE Text|weiter|0 @I2@ INDI|1 NAME Anna /Schulz/|0 @F1@ FAM|1 HUSB @I1@|1 WIFE @I2@|" &
            "0 @N1@ NOTE gleich|0 @N2@ NOTE gleich|0 TRLR",
            "StruktOpt121=0¤110001¤0¤0¤01|StruktOpt34=0¤0¤0¤101")
        ' Traced result: @N2@ merges into @N1@, so both pointers read @N1@ and only one record is
        ' left. The bare "2" becomes "2 _DUMMY" and "weiter" becomes "2 CONT weiter". FAMS @F1@ is
        ' added to both persons from the family's HUSB and WIFE.
        Assert.Equal({"0 @I1@ INDI", "1 NAME Hans /Meier/", "1 NOTE @N1@", "1 NOTE @N1@", "2 _DUMMY", "1 NOTE Text", "2 CONT weiter",
                      "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Anna /Schulz/", "1 FAMS @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@",
                      "0 @N1@ NOTE gleich", "0 TRLR"}, s.Skip(4).ToArray)
    End Sub

End Class
