' Part 3 of OFB.exe: data field window and .ofd, statistics, naming (.ond), phonetic surname list,
' proband search and place selection, USB copy. Behind the licence check: no test runs the Load.
<Collection("OFB")>
Public Class DataFieldStatisticsTests
    ''' <summary>
    ''' Any trailing slash or backslash is trimmed, so appending "/lng/" gives exactly one
    ''' separator.
    ''' </summary>
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' Peter Meier, Maria Meyer and Johann Maier are spellings that the phonetic and search tests
    ''' depend on. Only Johann has the occupation Bauer, so its absence from the book shows the
    ''' occupation field is off.
    ''' </summary>
    Shared ReadOnly Ged() As String = {"0 HEAD", "1 SOUR TEST", "1 GEDC", "2 VERS 5.5.1", "1 CHAR UTF-8",
        "0 @I1@ INDI", "1 NAME Johann /Maier/", "1 SEX M", "1 BIRT", "2 DATE 12 MAR 1801", "2 PLAC Oberdorf", "1 OCCU Bauer",
        "1 DEAT", "2 DATE 3 JAN 1870", "2 PLAC Oberdorf", "1 FAMS @F1@",
        "0 @I2@ INDI", "1 NAME Anna /Schmidt/", "1 SEX F", "1 BIRT", "2 DATE 4 APR 1805", "2 PLAC Unterdorf", "1 FAMS @F1@",
        "0 @I3@ INDI", "1 NAME Peter /Meier/", "1 SEX M", "1 BIRT", "2 DATE 5 FEB 1830", "2 PLAC Oberdorf", "1 OCCU Schmied", "1 FAMC @F1@", "1 FAMS @F2@",
        "0 @I4@ INDI", "1 NAME Maria /Meyer/", "1 SEX F", "1 BIRT", "2 DATE 17 AUG 1833", "2 PLAC Oberdorf", "1 DEAT", "2 DATE 2 SEP 1834", "1 FAMC @F1@",
        "0 @I5@ INDI", "1 NAME Eva /Schulz/", "1 SEX F", "1 BIRT", "2 DATE 1 JUN 1832", "2 PLAC Mitteldorf", "1 FAMS @F2@",
        "0 @I6@ INDI", "1 NAME Karl /Meier/", "1 SEX M", "1 BIRT", "2 DATE 9 OCT 1856", "2 PLAC Oberdorf", "1 FAMC @F2@",
        "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 10 MAY 1828", "2 PLAC Oberdorf", "1 CHIL @I3@", "1 CHIL @I4@",
        "0 @F2@ FAM", "1 HUSB @I3@", "1 WIFE @I5@", "1 MARR", "2 DATE 20 NOV 1855", "2 PLAC Oberdorf", "1 CHIL @I6@", "0 TRLR"}
    ''' <summary>
    ''' Shared by all tests: each test works in the folder created by its latest Setup call.
    ''' </summary>
    Shared Dir As String

    ''' <summary>
    ''' Gets the form, points the application and language folders at the test binaries with the
    ''' German language files, turns on quiet mode, loads the language and .ofd defaults, and writes
    ''' the GEDCOM into a new temp folder. With boRead it also registers the file as the data file
    ''' and asserts that ReadGed succeeds.
    ''' </summary>
    Private Shared Function Setup(Optional boRead As Boolean = False) As OFB
        Dim f As OFB = OFB.DefaultForm()
        OFB.sAppDir = BinDir : OFB.sLngDir = BinDir & "/lng/" : OFB.sOfbLng = {"ofb-de.lng", "ofbout-de.lng"}
        OFB.boQuiet = True
        OFB.LngR.GetLngData(0) : OFB.AfterLngLoad()
        OFB.Ofd.InitOfdData()
        ' Format "N" gives 32 hex digits without hyphens, a new folder for each call.
        Dir = Path.Combine(Path.GetTempPath(), "ofb3-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        File.WriteAllLines(Path.Combine(Dir, "dorf.ged"), Ged)
        If boRead Then
            OFB.Ofd.TransOfdData("DataFile", Path.Combine(Dir, "dorf.ged"))
            Assert.True(f.ReadGed())
        End If
        Return f
    End Function

    ''' <summary>
    ''' Finds an instance method by name, public or not, so private handlers and helpers can be
    ''' called. An unknown name makes GetMethod return Nothing, and Invoke then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private Shared Function Run(o As Object, name As String, ParamArray a() As Object) As Object
        Return o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(o, a)
    End Function

    ' The choices of the data field window go into the .ofd, come back from it and reach
    ' the options the book is written with.
    <Fact>
    Public Sub DataFields_KeptInOfdAndUsedForTheBook()
        Dim f As OFB = Setup(True)
        Dim D As FrmDatenfelder = OFB.DfOpt
        ' The sort order saved below as SortOut=2130 puts the first two boxes' indexes, 2 and 1,
        ' in front; bSoI later holds the same digits, {2, 1, 3, 0}.
        D.chkBeruf.Checked = False : D.chkPeFoto.Checked = True : D.cmbSrt1.SelectedIndex = 2 : D.cmbSrt2.SelectedIndex = 1
        Dim sOfd As String = Path.Combine(Dir, "p.ofd")
        f.SaveOfd(sOfd)
        Assert.Contains(File.ReadAllLines(sOfd), Function(l) l.StartsWith("SortOut=2130"))
        ' Resetting to defaults turns chkBeruf back on, so the checks after LoadOfd prove the
        ' values come from the file.
        OFB.Ofd.InitOfdData()
        Assert.True(D.chkBeruf.Checked)
        f.LoadOfd(sOfd)
        Assert.False(D.chkBeruf.Checked) : Assert.True(D.chkPeFoto.Checked) : Assert.Equal(2, D.cmbSrt1.SelectedIndex)
        ' Copies the window state into the options the book is written with: occupation off clears
        ' boDf(0, 2), and the person photo sets boFotPe.
        f.AusgabeInitOpt()
        Assert.False(OFB.boDf(0, 2)) : Assert.True(OFB.boFotPe)
        Assert.Equal({2, 1, 3, 0}, OFB.bSoI)
        ' The book leaves out the occupation ("Bauer") but keeps the person.
        Directory.CreateDirectory(Path.Combine(Dir, "out"))
        OFB.Ofd.TransOfdData("OutPath", Path.Combine(Dir, "out"))
        D.chkGesamtDat.Checked = True
        Assert.True(f.AusgabeStart())
        Dim book As String = File.ReadAllText(Path.Combine(Dir, "out", OFB.sOfbFiNa))
        Assert.Contains("Maier", book) : Assert.DoesNotContain("Bauer", book)
    End Sub

    ' Rules of the window: dependent options, the exclusive "&&" options, the sort order check
    ' and the special sort field without a tag.
    <Fact>
    Public Sub DataFields_DependentOptionsAndSortChecks()
        Setup()
        Dim D As FrmDatenfelder = OFB.DfOpt
        D.chkBeruf.Checked = False
        ' The occupation comment option depends on the occupation and is disabled with it.
        Assert.False(D.chkKommBer.Enabled)
        ' The ampersand options exclude each other: once Arabic replacement is on, deleting and
        ' Roman replacement are disabled. Ticking delete disables and clears Arabic replacement.
        D.chkRepAmpArab.Checked = True
        D.chkDelAmp.Checked = False
        Assert.False(D.chkDelAmp.Enabled) : Assert.False(D.chkRepAmpRom.Enabled)
        D.chkRepAmpArab.Checked = False
        D.chkDelAmp.Checked = True
        Assert.False(D.chkRepAmpArab.Enabled) : Assert.False(D.chkRepAmpArab.Checked)
        ' Two sort boxes with the same field make the order invalid, which also disables closing
        ' the window.
        D.cmbSrt2.SelectedIndex = D.cmbSrt1.SelectedIndex
        Assert.False(OFB.boSrtAusOk) : Assert.False(D.cmdSchliessen.Enabled)
        D.cmbSrt2.SelectedIndex = 3 : D.cmbSrt3.SelectedIndex = 2
        Assert.True(OFB.boSrtAusOk)
        ' A tag-type special sort field with an empty tag cannot be ticked: the tick is undone and
        ' no special sort is set.
        D.cmbSoDat.SelectedIndex = 0 : D.txtSoDat1.Text = ""
        D.chkSoDat.Checked = True
        Assert.False(D.chkSoDat.Checked) : Assert.False(OFB.boSrtSoDat)
        D.txtSoDat1.Text = "_SORT"
        D.chkSoDat.Checked = True
        ' The tag is stored at level 1 as "1 _SORT", one tag is counted, and sort key 4 joins
        ' bSoI.
        Assert.True(OFB.boSrtSoDat) : Assert.Equal(1, OFB.bAnzSoTag) : Assert.Equal("1 _SORT", OFB.sSrtDef(0))
        Assert.Contains(4, OFB.bSoI)
    End Sub

    ' The special sort field, a standard field (Kartei-Nr, REFN) or a tag ("_SORT"), put first in
    ' the sort order, reaches the sort column and changes the order of the book.
    <Fact>
    Public Sub DataFields_SpecialSortFieldOrdersTheBook()
        Dim f As OFB = Setup()
        Dim g As New List(Of String)(Ged)
        ' Johann gets REFN and _SORT 9 and Peter gets 1; both are inserted right after the NAME
        ' line so they stay level-1 lines of the right person.
        g.InsertRange(g.IndexOf("1 NAME Johann /Maier/") + 1, {"1 REFN 9", "1 _SORT 9"})
        g.InsertRange(g.IndexOf("1 NAME Peter /Meier/") + 1, {"1 REFN 1", "1 _SORT 1"})
        File.WriteAllLines(Path.Combine(Dir, "dorf.ged"), g)
        OFB.Ofd.TransOfdData("DataFile", Path.Combine(Dir, "dorf.ged"))
        Directory.CreateDirectory(Path.Combine(Dir, "out"))
        OFB.Ofd.TransOfdData("OutPath", Path.Combine(Dir, "out"))
        Dim D As FrmDatenfelder = OFB.DfOpt
        D.chkGesamtDat.Checked = True
        ' Writes the book and returns the five characters after the first class="gps">, whose
        ' length is 12; five characters are enough to tell Maier from Meier.
        Dim first = Function() As String
                        Assert.True(f.AusgabeStart())
                        Dim book As String = File.ReadAllText(Path.Combine(Dir, "out", OFB.sOfbFiNa))
                        Return book.Substring(book.IndexOf("class=""gps"">") + 12, 5)
                    End Function
        ' Without a special sort field, Maier comes first.
        Assert.Equal("Maier", first())
        ' The standard field (index 1) is put first in the order (cmbSrt1 = 4); Peter's value 1
        ' then precedes Johann's 9, so Meier comes first.
        D.cmbSoDat.SelectedIndex = 1 : D.chkSoDat.Checked = True
        D.cmbSrt4.SelectedIndex = 0 : D.cmbSrt1.SelectedIndex = 4
        Assert.Equal("Meier", first())
        ' Index 0 uses the _SORT tag, which holds the same values, so the order stays the same.
        D.txtSoDat1.Text = "_SORT" : D.cmbSoDat.SelectedIndex = 0
        Assert.Equal("Meier", first())
    End Sub

    ' Statistics as HTML pages and ";"-separated CSV files, linked from the start page.
    <Fact>
    Public Sub Statistics_WriteHtmlPagesAndCsvFiles()
        Dim f As OFB = Setup(True)
        Dim S As FrmStatistik = OFB.StFrm
        S.chkStatPers.Checked = True : S.chkStatMale.Checked = True : S.chkStatFam.Checked = True
        S.chkBirMon.Checked = True : S.chkCsv.Checked = True
        Dim sOut As String = Path.Combine(Dir, "out")
        Directory.CreateDirectory(sOut)
        OFB.Ofd.TransOfdData("OutPath", sOut)
        Assert.True(f.AusgabeStart())
        ' The CSV files go to a "csv" subfolder; st23.csv starts with the title text of statistic
        ' 23.
        Dim csv() As String = File.ReadAllLines(Path.Combine(sOut, "csv", "st23.csv"))
        Assert.Equal(OFB.sParTS(23), csv(0))
        Assert.Contains(csv, Function(l) l.Contains(";"))
        Dim sBase As String = File.ReadAllText(Path.Combine(sOut, "s00_" & OFB.sOfbFNam & ".htm"))
        ' Six persons are in the GEDCOM, which gives the cell "<td>6</td>".
        Assert.Contains(OFB.sParTS(0), sBase) : Assert.Contains("<td>6</td>", sBase)
        Assert.Contains("s23_" & OFB.sOfbFNam & ".htm", File.ReadAllText(Path.Combine(sOut, OFB.sIdxFiNa)))
    End Sub
    ' A name changed in the naming window is saved in the .ond, and the .ond named in the
    ' project definition gives it back to the book's date texts.
    <Fact>
    Public Sub Naming_OndSavedAndLoadedWithTheProject()
        Setup()
        Dim N As FrmNaming = OFB.NaFrm
        N.Show()
        ' Item 0 of this group is January.
        N.cmbDatGrp.SelectedIndex = 7                   ' month names
        N.lstNam.SelectedIndex = 0
        N.txtNam2.Text = "Jänner"
        ' The handler is called with sender and EventArgs; CloseData and the PutNamData call below
        ' then write the list to sOndFile, which must be set first.
        Run(N, "CmdIn2Lb_Click", N, EventArgs.Empty)
        Run(N, "CloseData")
        N.Hide()
        Dim sOnd As String = Path.Combine(Dir, "n.ond")
        OFB.sOndFile = sOnd
        Run(N, "PutNamData")
        Assert.Contains("MonName=JAN;Jänner%aFEB;", File.ReadAllText(sOnd))
        ' Resetting the names clears January's new name, so the later check proves TransOfdData
        ' "NamFile" reads it back from the .ond.
        N.InitOndData()
        Assert.NotEqual("JAN;Jänner", OFB.sMon(0))
        OFB.Ofd.TransOfdData("NamFile", sOnd)
        Assert.Equal("JAN;Jänner", OFB.sMon(0))
        ' sMon keeps "key;name", and BuildDateTexts takes the name part for the date texts.
        OFB.BuildDateTexts()
        Assert.Equal("Jänner", OFB.sMonT(0))
    End Sub

    ' An empty .ond is refused with the version message and closed again.
    <Fact>
    Public Sub Naming_EmptyOndIsRefusedAndClosed()
        Setup()
        Dim sOnd As String = Path.Combine(Dir, "leer.ond")
        File.WriteAllText(sOnd, "")
        OFB.sOndFile = sOnd
        Dim sMsg As String = ""
        ' The message box is modal, so GetNamData blocks. This Windows Forms timer ticks on the UI
        ' thread inside the box's message loop, reads its text and closes it with OK.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' Copies the open forms to an array, because closing a form inside
                               ' the loop changes OpenForms.
                               Dim a(Application.OpenForms.Count - 1) As Form : CType(Application.OpenForms, System.Collections.ICollection).CopyTo(a, 0)
                               For Each o As Form In a
                                   If o.GetType.Name <> "MessageBoxForm" Then Continue For
                                   t.Stop() : sMsg = CStr(o.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(o))
                                   o.DialogResult = DialogResult.OK
                               Next
                           End Sub
        t.Start()
        OFB.NaFrm.GetNamData()
        ' Stops the timer even when no box appeared, so it cannot fire in a later test.
        t.Stop()
        Assert.Contains("leer.ond", sMsg)
        ' Opening with FileShare.None throws if a handle to the file is still open, so this proves
        ' the refused file was closed.
        File.Open(sOnd, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
    End Sub

    ' The phonetic sort order of the main window and the list file it writes: sound-alike
    ' surnames share one code, each name once.
    <Fact>
    Public Sub PhoneticList_GroupsSoundAlikeNames()
        Dim f As OFB = Setup()
        f.chkDokNachNamPhon.Checked = True
        f.cmbPhonNN.SelectedIndex = 3
        Assert.Equal(3, OFB.bPhonNN) : Assert.True(f.cmdPhonNNDef.Enabled)
        f.cmbPhonNN.SelectedIndex = 2 : f.chkPhonNNList.Checked = True
        Assert.False(f.cmdPhonNNDef.Enabled) : Assert.True(f.cmdEditPhList.Enabled)
        Dim V As AusVl = OFB.AusV
        Dim nam() As String = {"Maier", "Meier", "Schmidt", "Meier", "Schmitt", "Schulz"}
        ' Row 2 holds each surname and row 3 its phonetic code for six entries; this array and the
        ' count iAnzR are set directly as the sorted list that AusPhonNNvzl reads.
        Dim r(5, nam.Length - 1) As String
        For i As Integer = 0 To nam.Length - 1
            ' Method 2 matches the list selection made above (cmbPhonNN index 2).
            r(2, i) = nam(i) : r(3, i) = CStr(Run(V, "Convert2Phonetic", nam(i), 2, i))
        Next
        ' Maier and Meier share a code, as do Schmidt and Schmitt, and the two groups differ.
        Assert.Equal(r(3, 0), r(3, 1)) : Assert.Equal(r(3, 2), r(3, 4)) : Assert.NotEqual(r(3, 0), r(3, 2))
        V.GetType().GetField("sSortR", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(V, r)
        V.GetType().GetField("iAnzR", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(V, nam.Length)
        OFB.sPhonFile = Path.Combine(Dir, "dorf_phon.txt")
        Run(V, "AusPhonNNvzl")
        Dim l() As String = File.ReadAllLines(OFB.sPhonFile)
        Assert.Contains(f.cmbPhonNN.Text, l(0))
        ' Meier appears twice in the input but ends only one line of the list.
        Assert.Equal(1, l.Count(Function(x) x.EndsWith("Meier")))
        Assert.Equal(7, l.Length)
    End Sub

    ' The proband search lists the matching persons sorted; the place selection reddens
    ' its label while the filter text is missing.
    <Fact>
    Public Sub ProbandSearchAndPlaceSelection()
        Setup(True)
        Dim P As FrmProbSuch = OFB.PsFrm
        ' Only the two Meier persons, Peter and Karl, match "MEI"; Maier and Meyer do not.
        P.txtNachName.Text = "MEI" : P.txtVorName.Text = ""
        Run(P, "CmdSuch_Click", P, EventArgs.Empty)
        Assert.Equal(2, P.lstProband.Items.Count)
        Assert.StartsWith("Meier, Peter", CStr(P.lstProband.Items(0)))
        P.txtNachName.Text = "xyz"
        Run(P, "CmdSuch_Click", P, EventArgs.Empty)
        ' With no hit, the close button is disabled.
        Assert.Equal(0, P.lstProband.Items.Count) : Assert.False(P.cmdSchliessen.Enabled)
        Dim O As FrmOrtswahl = OFB.OaFrm
        ' With place selection on, the label is red while the filter is empty and returns to the
        ' normal text colour once the filter has text.
        O.txtOrtFilt.Text = "" : O.chkSelOrt.Checked = True
        Assert.Equal(Drawing.Color.Red, O.lblOrtFilt.ForeColor)
        O.txtOrtFilt.Text = "Oberdorf"
        Assert.Equal(Drawing.SystemColors.ControlText, O.lblOrtFilt.ForeColor)
    End Sub

    ' The book folder goes to the stick folder with autorun.inf and ofb.ico; a log stays
    ' behind.
    <Fact>
    Public Sub UsbCopy_CopiesBookAndWritesAutorun()
        Dim f As OFB = Setup(True)
        Dim sOut As String = Path.Combine(Dir, "out")
        Directory.CreateDirectory(Path.Combine(sOut, "med"))
        f.txtAusgabeVerz.Text = sOut
        ' Takes the folder in txtAusgabeVerz as sAusPath, the source of the copy below.
        f.AusgabeInitOpt()
        File.WriteAllText(Path.Combine(sOut, OFB.sIdxFiNa), "<html></html>")
        File.WriteAllText(Path.Combine(sOut, "x.log"), "log")
        File.WriteAllText(Path.Combine(sOut, "med", "bild.jpg"), "jpg")
        Dim stick As String = Path.Combine(Dir, "stick")
        Directory.CreateDirectory(stick)
        Dim U As FrmUsbTrans = OFB.UtFrm
        U.txtUsbFold.Text = stick : U.chkAuto.Checked = True
        ' The Load handler is run by reflection; with a target folder set, Start is enabled.
        Run(U, "FrmUsbTrans_Load", U, EventArgs.Empty)
        Assert.True(U.cmdStart.Enabled)
        Run(U, "CopyAus2Usb", OFB.sAusPath, stick)
        Run(U, "WriteAutostart_Inf")
        Assert.True(File.Exists(Path.Combine(stick, OFB.sIdxFiNa))) : Assert.True(File.Exists(Path.Combine(stick, "med", "bild.jpg")))
        ' The subfolder is copied with its picture, but the .log file stays in the book folder.
        Assert.False(File.Exists(Path.Combine(stick, "x.log")))
        ' autorun.inf has three lines: the section header, the start page to open, and the icon
        ' copied next to it.
        Assert.Equal({"[AutoRun]", "shellexecute=" & OFB.sIdxFiNa, "icon=ofb.ico"}, File.ReadAllLines(Path.Combine(stick, "autorun.inf")))
        Assert.True(File.Exists(Path.Combine(stick, "ofb.ico")))
    End Sub
End Class
