' GedcomSort's jobs, run through GedSor's own methods on the form instance the program shows (its
' default instance), behind the licence check: no test runs the Load. Private members by reflection.
<Collection("GedSor")>
Public Class GedcomSortTests
    ''' <summary>
    ''' The base directory is trimmed of any trailing slash or backslash, so appending "/lng/" in
    ''' Setup yields exactly one separator.
    ''' </summary>
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' Instance members of any visibility are reachable, so Run, SetF and GetF can reach the form's
    ''' private methods and fields; static fields such as GedSor.sAppDir are assigned directly
    ''' instead.
    ''' </summary>
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    ''' <summary>
    ''' Switches on all ten record-sort flags and sets each of the four selectors to 1.
    ''' </summary>
    Const AllSorts As String = "SortRec=1111111111" & vbLf & "SortSel=1;1;1;1"
    ''' <summary>
    ''' Records are out of order on purpose: I3 before I1, F2 before F1, N2 before N1, S2 before S1,
    ''' L2 before L1. Inside I3, the RESI dated 1910 precedes the one dated 1900, and I1 lists FAMS
    ''' F2 before F1, so every sort rule has something to reorder.
    ''' </summary>
    Shared ReadOnly Ged() As String = {"0 HEAD", "1 SOUR TEST", "1 GEDC", "2 VERS 5.5.1", "1 CHAR UTF-8",
        "0 @I3@ INDI", "1 NAME Paul /Müller/", "1 FAMC @F1@", "1 RESI", "2 PLAC Köln", "2 DATE 1910", "1 NOTE @N2@", "1 RESI", "2 DATE 1900",
        "1 BIRT", "2 PLAC Bonn", "2 DATE 3 JAN 1880", "1 SEX M",
        "0 @I1@ INDI", "1 NAME Karl /Müller/", "1 FAMS @F2@", "1 FAMS @F1@", "1 BIRT", "2 DATE 12 MAR 1850",
        "0 @I2@ INDI", "1 NAME Anna /Adler/", "1 BIRT", "2 DATE 1855", "1 FAMS @F1@",
        "0 @I4@ INDI", "1 NAME Berta /Müller/", "1 BIRT", "2 DATE 1875", "1 FAMC @F1@",
        "0 @F2@ FAM", "1 HUSB @I1@", "1 MARR", "2 DATE 1890",
        "0 @F1@ FAM", "1 MARR", "2 DATE 1870", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@", "1 CHIL @I4@",
        "0 @N2@ NOTE Bäcker", "0 @N1@ NOTE Allgemein", "0 @S2@ SOUR", "1 REPO @R1@", "1 TITL Kirchenbuch",
        "0 @S1@ SOUR", "1 AUTH Weber", "1 TITL Abschriften", "0 @R1@ REPO", "1 NAME Archiv",
        "0 @L2@ _LOC", "1 TYPE Stadt", "1 NAME Köln", "0 @L1@ _LOC", "1 NAME Bonn", "0 TRLR"}

    ''' <summary>
    ''' The lookup is by name only: a missing method makes Invoke fail on Nothing, and an exception
    ''' inside the method arrives wrapped in a TargetInvocationException.
    ''' </summary>
    Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function
    ''' <summary>
    ''' Only fields are set, never properties; an unknown name fails on Nothing.
    ''' </summary>
    Shared Sub SetF(o As Object, name As String, v As Object)
        o.GetType().GetField(name, Flags).SetValue(o, v)
    End Sub
    Shared Function GetF(o As Object, name As String) As Object
        Return o.GetType().GetField(name, Flags).GetValue(o)
    End Function

    ' The shown form with its German texts, and a settings file naming the GEDCOM, loaded as the load button does.
    Friend Shared Function Setup(sGssd As String, Optional lines() As String = Nothing) As GedSor
        Dim asm As Assembly = GetType(GedSor).Assembly
        ' My.MyProject.Forms is a non-public static property, so it is read by reflection; its
        ' GedSor property returns the default instance, which every test of the collection shares.
        Dim forms As Object = asm.GetType("GedcomSort.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim frm As GedSor = CType(forms.GetType().GetProperty("GedSor").GetValue(forms), GedSor)
        ' The static paths must be set before the language data is read from sLngDir.
        GedSor.sAppDir = BinDir : GedSor.sLngDir = BinDir & "/lng/"
        ' The language texts are loaded before InitFixTags and InitGssdForm run, because the
        ' assertions compare against German list entries and labels.
        Call New SpracheEin().GetLngData()
        frm.Text = "GedcomSort  -  Test"
        Run(frm, "InitFixTags")
        Run(frm, "InitGssdForm")
        ' A new folder per call, named with a 32-digit GUID, keeps one test's GEDCOM, log and
        ' settings files apart from another's.
        Dim d As String = Path.Combine(Path.GetTempPath(), "gedsor-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        File.WriteAllLines(Path.Combine(d, "t.ged"), If(lines, Ged))
        Dim sFile As String = Path.Combine(d, "t.gssd")
        ' The settings file is a header line, the given settings, then GedFile= naming t.ged.
        File.WriteAllText(sFile, "// GedcomSort Steuerdatei, Version 4.1.6" & vbLf & sGssd & vbLf & "GedFile=" & Path.Combine(d, "t.ged") & vbLf)
        ' boLoad is cleared while the file is added to the combo box and set again before
        ' GssdLade; the settings reload later in this class repeats the same sequence.
        SetF(frm, "boLoad", False)
        Run(frm, "Add1CmbGssdDatei", sFile)
        SetF(frm, "boLoad", True)
        Run(frm, "GssdLade")
        Return frm
    End Function
    ''' <summary>
    ''' The click handler gets a Nothing sender; the sorted file is then read from whatever path the
    ''' sort left in sGedFiNaM.
    ''' </summary>
    Private Shared Function Sorted(frm As GedSor) As String()
        Run(frm, "CmdSort_Click", Nothing, EventArgs.Empty)
        Return File.ReadAllLines(CStr(GetF(frm, "sGedFiNaM")))
    End Function

    <Fact>
    Public Sub SortRecordsTagsAndReferencesWritesSortedFileAndLog()
        Dim frm As GedSor = Setup(AllSorts)
        Dim s() As String = Sorted(frm)
        ' The lines are joined with "|" so that runs of consecutive lines can be matched with
        ' Contains.
        Dim sNew As String = String.Join("|", s)
        ' Persons by surname, given name, birth; families by marriage; others by title, name or id.
        Assert.Equal({"0 @I2@ INDI", "0 @I4@ INDI", "0 @I1@ INDI", "0 @I3@ INDI", "0 @F1@ FAM", "0 @F2@ FAM", "0 @N1@ NOTE Allgemein",
                      "0 @N2@ NOTE Bäcker", "0 @R1@ REPO", "0 @S1@ SOUR", "0 @S2@ SOUR", "0 @L1@ _LOC", "0 @L2@ _LOC"}, s.Where(Function(l) l Like "0 @*").ToArray)
        ' Tags in list order, repeated events by date, level 2 by the level-2 list, FAMS/CHIL by date.
        Assert.Contains("0 @I3@ INDI|1 NAME Paul /Müller/|1 SEX M|1 BIRT|2 DATE 3 JAN 1880|2 PLAC Bonn|1 RESI|2 DATE 1900|1 RESI|2 DATE 1910|2 PLAC Köln|1 NOTE @N2@|1 FAMC @F1@|", sNew)
        ' F1 comes first because its marriage (1870) is earlier than F2's (1890).
        Assert.Contains("1 FAMS @F1@|1 FAMS @F2@", sNew)
        ' I4 (born 1875) comes before I3 (born 1880).
        Assert.Contains("1 CHIL @I4@|1 CHIL @I3@", sNew)
        Assert.Contains("0 @S1@ SOUR|1 TITL Abschriften|1 AUTH Weber", sNew)
        Assert.Contains("0 @L2@ _LOC|1 NAME Köln|1 TYPE Stadt", sNew)
        ' The header gains a CONT line naming the input file.
        Assert.Contains("2 CONT Datei " & CStr(GetF(frm, "sGedFiNaO")), sNew)
        Assert.Contains("Zeilen in der neuen Datei: ", File.ReadAllText(CStr(GetF(frm, "sLogFile"))))
        ' The log takes its name from t.ged with an "_sor" suffix.
        Assert.EndsWith("t_sor.log", CStr(GetF(frm, "sLogFile")))
        ' No .tmp file may be left in the output folder after the sort.
        Assert.Empty(Directory.GetFiles(Path.GetDirectoryName(CStr(GetF(frm, "sGedFiNaM"))), "*.tmp"))
    End Sub

    <Fact>
    Public Sub ReadyCheckAndTooFewPersons()
        ' With every record sort off, IsReady4Sort refuses and asks for at least one sort.
        Dim frm As GedSor = Setup("SortRec=0000000000")
        Assert.False(CBool(Run(frm, "IsReady4Sort")))
        Assert.Contains("mindestens eine Sortierung", frm.tssLabel.Text)
        ' Content sorting alone is still not enough to be ready.
        frm.chkSortIFrec.Checked = True
        Assert.False(CBool(Run(frm, "IsReady4Sort")))
        Assert.Contains("Sortierung der Inhalte", frm.tssLabel.Text)
        ' One person only: the sort stops with a message and the records keep their order.
        frm = Setup("SortSel=3", Ged.Take(16).Concat({"0 @S2@ SOUR", "0 @S1@ SOUR", "0 TRLR"}).ToArray)
        frm.cmbSortSrec.SelectedIndex = 2
        ' The file holds only the header and person I3 (cut after its BIRT PLAC line), then S2 and
        ' S1 in reverse order.
        Dim s() As String = Sorted(frm)
        Assert.Contains("weniger als zwei Personen", frm.tssLabel.Text)
        ' S2 still precedes S1, so the sources were not sorted after the stop.
        Assert.True(Array.IndexOf(s, "0 @S2@ SOUR") < Array.IndexOf(s, "0 @S1@ SOUR"))
    End Sub

    <Fact>
    Public Sub SettingsSaveAndLoadKeepOptionsAndTagOrder()
        ' Each settings key is checked against its controls, then written, reset and read back.
        Dim frm As GedSor = Setup("SortRec=1010000011" & vbLf & "SortSel=2;1;2;1" & vbLf & "Option=10001" & vbLf & "TagGrp=1" & vbLf & "TagIndiGed=RESI;BIRT")
        Assert.True(frm.chkSortItag.Checked) : Assert.True(frm.chkSortLoc.Checked) : Assert.Equal(2, frm.cmbSortSrec.SelectedIndex)
        Assert.True(frm.chkChr.Checked) : Assert.True(frm.chkEmpty.Checked) : Assert.Equal(1, frm.cmbTagGrp.SelectedIndex)
        ' Tags of the GEDCOM file follow the stored order; the summary shows the SOUR and _LOC choice.
        Assert.Equal({"RESI", "BIRT", "NOTE", "SEX"}, CType(GetF(frm, "a1TagI"), ArrayList).ToArray)
        Assert.Equal("SOUR:  SOUR-Nr.  +  Tags", frm.lblSortSrecTag.Text)
        Assert.Equal("_LOC:  NAME - _LOC-Nr.  +  Tags", frm.lblSortLrecTag.Text)
        Dim sNew As String = Path.Combine(Path.GetDirectoryName(CStr(GetF(frm, "sGedFiNaO"))), "neu.gssd")
        Run(frm, "WriteGssdData", sNew)
        Dim s() As String = File.ReadAllLines(sNew)
        Assert.EndsWith("Version 4.1.6", s(0))
        ' The four settings lines follow the first two lines of the written file, in the order
        ' they were loaded.
        Assert.Equal({"SortRec=1010000011", "SortSel=2;1;2;1", "Option=10001", "TagGrp=1"}, s.Skip(2).Take(4).ToArray)
        ' The stored order RESI;BIRT is extended with the file's remaining INDI tags, NOTE and
        ' SEX.
        Assert.Contains("TagIndiGed=RESI;BIRT;NOTE;SEX", s)
        ' InitGssdForm resets chkChr, so its return after the reload can only come from the saved
        ' file.
        Run(frm, "InitGssdForm")
        Assert.False(frm.chkChr.Checked)
        SetF(frm, "boLoad", False) : Run(frm, "Add1CmbGssdDatei", sNew) : SetF(frm, "boLoad", True)
        Run(frm, "GssdLade")
        Assert.True(frm.chkChr.Checked) : Assert.Equal(2, frm.cmbSortIrec.SelectedIndex)
    End Sub

    <Fact>
    Public Sub TagOrderListMovesAndRestores()
        Dim frm As GedSor = Setup(AllSorts)
        ' Index 1 shows the family event list, which starts with ENGA.
        frm.cmbDatGrp.SelectedIndex = 1
        Assert.Equal("ENGA = Verlobung", frm.lstDatGrp.Items(0))
        ' The fifth entry is MARR; cmdSrtFst moves it to the top of both the list and a1TagF.
        frm.lstDatGrp.SelectedIndex = 4
        Run(frm, "CmdSrtMove_Click", frm.cmdSrtFst, EventArgs.Empty)
        Assert.Equal("MARR", CType(GetF(frm, "a1TagF"), ArrayList)(0))
        Assert.Equal("MARR = Heirat", frm.lstDatGrp.Items(0))
        ' cmdSrtDwn moves MARR down by one, so ENGA is first again.
        Run(frm, "CmdSrtMove_Click", frm.cmdSrtDwn, EventArgs.Empty)
        Assert.Equal("ENGA", CType(GetF(frm, "a1TagF"), ArrayList)(0))
        ' After CmdSrtNew_Click, the list starts with ENGA followed by MARB.
        Run(frm, "CmdSrtNew_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"ENGA", "MARB"}, CType(GetF(frm, "a1TagF"), ArrayList).GetRange(0, 2).ToArray)
    End Sub

    <Fact>
    Public Sub StandardTagListShows()
        Dim frm As GedSor = Setup(AllSorts)
        Run(frm, "CmdListI_Click", Nothing, EventArgs.Empty)
        ' Last picks the window just opened by the click.
        Dim f As FrmShowTag1 = Application.OpenForms.OfType(Of FrmShowTag1)().Last
        Assert.Equal("INDI - Standard-Tags", f.Text)
        Assert.Contains("BIRT = Geburt", f.lstShow.Items.Cast(Of String))
        ' The count label must match the number of listed tags.
        Assert.Equal(f.lstShow.Items.Count & " Tags", f.lblTagCnt.Text)
        f.Close()
    End Sub
End Class
