' OFB-GedcomProfil's jobs, run through FrmGedcom's own methods on the form instance the program shows
' (its default instance), with the German texts of bin/lng; no test runs the Load. Calls that would
' open a file dialog or a message box are left out: the tests call the code behind them.
<Collection("FrmGedcom")>
Public Class OFBGedcomProfilTests
    ''' <summary>
    ''' The test output folder without a trailing separator; the language files are taken from its
    ''' lng subfolder.
    ''' </summary>
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' Instance members of any visibility are matched, so private handlers and helpers of the form
    ''' can be called by name.
    ''' </summary>
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' Event handlers need their sender and EventArgs passed as args, as in Run(frm,
    ''' "CmdNeu_Click", Nothing, EventArgs.Empty); a name with several overloads makes GetMethod
    ''' throw AmbiguousMatchException.
    ''' </summary>
    Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function
    ''' <summary>
    ''' A field name that does not exist makes GetField return Nothing, and the call then throws a
    ''' NullReferenceException.
    ''' </summary>
    Shared Function GetF(o As Object, name As String) As Object
        Return o.GetType().GetField(name, Flags).GetValue(o)
    End Function
    Shared Sub SetF(o As Object, name As String, value As Object)
        o.GetType().GetField(name, Flags).SetValue(o, value)
    End Sub
    ''' <summary>
    ''' Each call makes a fresh temp folder, so profile, .bak and .txt files of different tests
    ''' never collide; only the path is returned, and the file itself is not created.
    ''' </summary>
    Shared Function NewFile(name As String) As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "ogp-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return Path.Combine(d, name)
    End Function

    ' The shown form prepared as its Load does (language, tag arrays, masks), then a new profile.
    Shared Function Setup() As FrmGedcom
        ' The non-public Forms property of My.MyProject yields the default instance, so every test
        ' works on the one form the program shows.
        Dim forms As Object = GetType(FrmGedcom).Assembly.GetType("OFB_GedcomProfil.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim frm As FrmGedcom = CType(forms.GetType().GetProperty("FrmGedcom").GetValue(forms), FrmGedcom)
        ' GetLngData reads the files named in sOfbLng from sLngDir, so both must be set before it
        ' runs.
        SetF(frm, "sLngDir", BinDir & "/lng/")
        SetF(frm, "sOfbLng", New String() {"ofb-de.lng", "ofbout-de.lng"})
        ' The tag arrays are sized before GetLngData fills them: 15 INDI attributes, 18 INDI
        ' events, 14 family events and 6 further events.
        SetF(frm, "sIattrO", New String(14) {}) : SetF(frm, "sIevenO", New String(17) {})
        SetF(frm, "sFevenO", New String(13) {}) : SetF(frm, "sLevenO", New String(5) {})
        Run(frm, "GetLngData")
        ' Each b field takes its array's length as a Byte, e.g. bIattr = 15, which matches the 15
        ' available attributes checked in a later test.
        For Each s As String In {"Iattr", "Ieven", "Feven", "Leven"}
            SetF(frm, "b" & s, CByte(CType(GetF(frm, "s" & s), String()).Length))
        Next
        ' sStdTagSel takes four selection strings, and MskOld and MskNew take 56 mask entries
        ' each.
        SetF(frm, "sStdTagSel", New String(3) {}) : SetF(frm, "MskOld", New String(55) {}) : SetF(frm, "MskNew", New String(55) {})
        ' CmdNeu_Click resets to a new profile, so every test starts from the same state even
        ' though the instance is shared.
        Run(frm, "CmdNeu_Click", Nothing, EventArgs.Empty)
        Return frm
    End Function

    <Fact>
    Public Sub NewProfile_SavedAndLoadedBack_InTheOrderOfbReadsIt()
        Dim frm As FrmGedcom = Setup()
        Dim f As String = NewFile("dorf.ogp")
        ' These settings differ from a new profile, so the saved file and the reload below can
        ' show them.
        frm.chkSpezBueOrt.Checked = True : frm.rdbBueOrt2.Checked = True : frm.txtBueOrt2.Text = "_HEIMAT"
        frm.lstSkipEtype.Items.Add("Privat")
        SetF(frm, "sOgpFile", f)
        Run(frm, "PutOgpData")
        Dim lines() As String = File.ReadAllLines(f)
        ' The file always has 58 lines, and the lines below are checked by index because their
        ' order is fixed.
        Assert.Equal(58, lines.Length)
        Assert.EndsWith("Version 8.1.9", lines(0))
        ' With only chkSpezBueOrt checked among these options, exactly one flag of the 15 is 1.
        Assert.Equal("grpSpezDefN=001000000000000", lines(2))
        Assert.Equal("grpBueOrtMeth=01000", lines(7))
        ' The second entry holds the text of txtBueOrt2, while the other entries keep the values
        ' of a new profile.
        Assert.Equal("txtBueOrt=_BUERGERORT;_HEIMAT;Heimatort;Heimatort;Heimatort", lines(8))
        ' "Bearbeitet" comes from the new profile, and the added "Privat" is appended after it
        ' with ";".
        Assert.Contains("SkipEtype=Bearbeitet;Privat", lines)
        ' The reset clears the check first, so the True read after ReadOgpData proves the file set
        ' it.
        Run(frm, "CmdNeu_Click", Nothing, EventArgs.Empty)
        Assert.False(frm.chkSpezBueOrt.Checked)
        SetF(frm, "sOgpFile", f)
        Run(frm, "ReadOgpData")
        Assert.True(frm.chkSpezBueOrt.Checked AndAlso frm.rdbBueOrt2.Checked)
        Assert.Equal("_HEIMAT", frm.txtBueOrt2.Text)
        ' Two entries: the default one and the added "Privat".
        Assert.Equal(2, frm.lstSkipEtype.Items.Count)
        ' A second save over an existing file leaves a .bak copy of the earlier file.
        Run(frm, "PutOgpData")
        Assert.True(File.Exists(f & ".bak"))
    End Sub

    <Fact>
    Public Sub ProfileList_WrittenBesideTheProfile_AndDeleted()
        Dim frm As FrmGedcom = Setup()
        Dim f As String = NewFile("dorf.ogp")
        frm.chkSpezBueOrt.Checked = True
        ' TransOgpData applies one key and value as if read from a profile, here adding the INDI
        ' attribute _MILT.
        Run(frm, "TransOgpData", "Tag1AddIattr", "_MILT;Militär")
        SetF(frm, "sOgpFile", f)
        Run(frm, "PutOgpData")
        ' BuildListFiNa sets the name of the list file, f & ".txt", which ListOgp then writes.
        Run(frm, "BuildListFiNa")
        Run(frm, "ListOgp")
        Dim lines() As String = File.ReadAllLines(f & ".txt")
        Assert.StartsWith("Definitionen des OFB-GEDCOM-Profils", lines(0))
        ' The lines checked here come from chkSpezBueOrt and the tag added through TransOgpData.
        Assert.Contains("   Heimatort: Benutzer-Tag - ""_BUERGERORT""", lines)
        Assert.Contains("   INDI Merkmal: _MILT = Militär", lines)
        Assert.Equal("*****", lines(lines.Length - 1))
        Run(frm, "CmdDelDef_Click", Nothing, EventArgs.Empty)
        Assert.False(File.Exists(f & ".txt"))
        ' Without a profile file no list is written.
        SetF(frm, "sOgpFile", "")
        Run(frm, "ListOgp")
        Assert.Equal(" Keine ogp-Datei gewählt oder Datei nicht vorhanden.", frm.tssLabel.Text)
    End Sub

    <Fact>
    Public Sub StandardTags_SelectionFillsTheListsAndTheFlagsFollowTheLists()
        Dim frm As FrmGedcom = Setup()
        ' "101" selects the first and third standard attributes, CAST and EDUC.
        Run(frm, "TransOgpDataArr", "StdIattr", "101", GetF(frm, "sStdTagSel"))
        Assert.Equal({"CAST = Kaste", "EDUC = Ausbildung"}, frm.lstIattrSel.Items.Cast(Of String).ToArray())
        ' 15 attributes less the 2 selected leaves 13 available.
        Assert.Equal(13, frm.lstIattrAva.Items.Count)
        frm.lstIattrAva.SelectedItem = "DSCR = Beschreibung"
        Run(frm, "CmdIattr2_Click", Nothing, EventArgs.Empty)
        ' After DSCR, the second attribute, is moved over, BuildStdTagSel writes "111" padded with
        ' zeros to 15 places.
        Run(frm, "BuildStdTagSel")
        Assert.Equal("111000000000000", CType(GetF(frm, "sStdTagSel"), String())(0))
        ' CmdIattr4 moves every selected attribute back: 0 selected, 15 available.
        Run(frm, "CmdIattr4_Click", Nothing, EventArgs.Empty)
        Assert.Equal(0, frm.lstIattrSel.Items.Count)
        Assert.Equal(15, frm.lstIattrAva.Items.Count)
    End Sub

    <Fact>
    Public Sub SkipListsAndExtraTags_CheckedAddedAndSorted()
        Dim frm As FrmGedcom = Setup()
        ' A tag with a level prefix is accepted into the skip list.
        frm.txtSkipTag.Text = "1 _FSID"
        Run(frm, "CmdSkipTag1_Click", Nothing, EventArgs.Empty)
        Assert.Contains("1 _FSID", frm.lstSkipTag.Items.Cast(Of String))
        ' "FSID" without a level is refused: the count stays at 4, the 3 entries of the new
        ' profile plus "1 _FSID", and the status label names the expected "Stufe Tag" form.
        frm.txtSkipTag.Text = "FSID"
        Run(frm, "CmdSkipTag1_Click", Nothing, EventArgs.Empty)
        Assert.Equal(4, frm.lstSkipTag.Items.Count)
        Assert.Contains("Stufe Tag", frm.tssLabel.Text)
        frm.txtSkipTag.Text = ""
        frm.txtSkipEtype.Text = "Privat"
        Run(frm, "CmdSkipEtype1_Click", Nothing, EventArgs.Empty)
        Assert.Contains("Privat", frm.lstSkipEtype.Items.Cast(Of String))
        ' Both tags below go into group 0.
        frm.cmbAdd1Grp.SelectedIndex = 0
        For Each t As String() In {New String() {"_MILT", "Militär"}, New String() {"_HEIM", "Heimat"}}
            frm.txtAdd1Tag.Text = t(0) : frm.txtAdd1Name.Text = t(1)
            Run(frm, "CmdAdd1Add_Click", Nothing, EventArgs.Empty)
        Next
        ' The second entry, _HEIM, is selected and moved up before the first.
        frm.lstAdd1Iat.SelectedIndex = 1
        Run(frm, "CmdSrtUp1_Click", Nothing, EventArgs.Empty)
        ' Lst2StringAdd1 joins tag and name pairs with ";" and pads with 12 more separators to 16
        ' fields, i.e. 8 tag/name slots, of which 2 are filled.
        Assert.Equal("_HEIM;Heimat;_MILT;Militär" & New String(";"c, 12), Run(frm, "Lst2StringAdd1", CByte(0)))
    End Sub

    <Fact>
    Public Sub ExtraTags_ATagAlreadyInTheChosenListIsRefused_InBothGroups()
        Dim frm As FrmGedcom = Setup()
        Dim msg() As String = CType(GetF(frm, "Messages"), String())
        ' The two lists use different groups, so the refusal is shown in each group separately.
        frm.cmbAdd1Grp.SelectedIndex = 3 : frm.cmbAdd2Grp.SelectedIndex = 1
        ' The third pair repeats _RUF and is refused in both lists, while _RU is taken although
        ' _RUF begins with it.
        For Each t As String() In {New String() {"_RUF", "Rufname"}, New String() {"_RU", "Kurz"}, New String() {"_RUF", "Nochmal"}}
            frm.txtAdd1Tag.Text = t(0) : frm.txtAdd1Name.Text = t(1)
            Run(frm, "CmdAdd1Add_Click", Nothing, EventArgs.Empty)
            frm.txtAdd2Tag.Text = t(0) : frm.txtAdd2Name.Text = t(1)
            Run(frm, "CmdAdd2Add_Click", Nothing, EventArgs.Empty)
        Next
        Assert.Equal({"_RUF = Rufname", "_RU = Kurz"}, frm.lstAdd1N.Items.Cast(Of String).ToArray())
        Assert.Equal({"_RUF = Rufname", "_RU = Kurz"}, frm.lstAdd2Name.Items.Cast(Of String).ToArray())
        ' The status label shows msg(6) with its first character replaced by a blank.
        Assert.Equal(" " & msg(6).Remove(0, 1), frm.tssLabel.Text)
    End Sub

    <Fact>
    Public Sub ExtraTags2_ASpecEntryClickedAfterANameEntryStaysSelected()
        Dim frm As FrmGedcom = Setup()
        ' Setting SelectedIndex raises the lists' selection handlers as a click would, so choosing
        ' the Spec entry clears the Name selection.
        frm.lstAdd2Name.Items.Add("_RUF = Rufname") : frm.lstAdd2Spec.Items.Add("_ABC = Spezial")
        frm.lstAdd2Name.SelectedIndex = 0
        frm.lstAdd2Spec.SelectedIndex = 0
        Assert.Equal(0, frm.lstAdd2Spec.SelectedIndex)
        Assert.Equal(-1, frm.lstAdd2Name.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Close_UnchangedProfileAsksNothing_AndTheIniKeepsTheProfile()
        Dim frm As FrmGedcom = Setup()
        Dim f As String = NewFile("dorf.ogp")
        ' Once the current mask is taken into MskOld the profile counts as unchanged, so
        ' Check4Save returns False and closing asks nothing.
        Run(frm, "TransMaskOgpData", GetF(frm, "MskOld"))
        Assert.False(CBool(Run(frm, "Check4Save")))
        SetF(frm, "sIniFile", Path.Combine(Path.GetDirectoryName(f), "OfbGedcomProfil.ini"))
        SetF(frm, "sOgpFile", f)
        ' PutIniFile writes the profile path as the first line of the ini file.
        Run(frm, "PutIniFile")
        Assert.Equal(f, File.ReadAllLines(Path.Combine(Path.GetDirectoryName(f), "OfbGedcomProfil.ini"))(0))
    End Sub

    <Fact>
    Public Sub IsTagOk_Rules()
        Dim frm As FrmGedcom = Setup()
        Dim msg() As String = CType(GetF(frm, "Messages"), String())
        ' With False the text is a bare tag, with True it is a level followed by a tag; each
        ' broken rule returns its own message text, and an empty string means accepted.
        Assert.Equal("", Run(frm, "IsTagOk", "_UID", False))
        Assert.Equal(msg(14), Run(frm, "IsTagOk", "U", False))
        Assert.Equal(msg(30), Run(frm, "IsTagOk", "AB_C", False))
        Assert.Equal("", Run(frm, "IsTagOk", "1 _UID", True))
        Assert.Equal(msg(8), Run(frm, "IsTagOk", "NAME", True))
        Assert.Equal(msg(29), Run(frm, "IsTagOk", "1 A B", True))
    End Sub

    <Fact>
    Public Sub ParentChildTerms_AStandardTermIsRefused()
        Dim frm As FrmGedcom = Setup()
        frm.txtKiElB.Text = "blutsverwandt"
        ' "blutsverwandt" gives False and "leiblich" gives True.
        Assert.False(CBool(Run(frm, "CheckElKiBez")))
        frm.txtKiElB.Text = "leiblich"
        Assert.True(CBool(Run(frm, "CheckElKiBez")))
        ' The text is cleared because the form instance is shared with the other tests.
        frm.txtKiElB.Text = ""
    End Sub

    <Fact>
    Public Sub OlderProfileValues_GetTheirDefaults()
        Dim frm As FrmGedcom = Setup()
        ' A four-digit method string from an older profile still sets the controls, and the
        ' options it lacks get their defaults.
        Run(frm, "TransOgpData", "grpMarNamMeth", "0100")
        Assert.True(frm.rdbHeirNam2.Checked AndAlso frm.rdbMarNamLast.Checked AndAlso Not frm.chkMarNam.Checked)
        ' A three-part txtMarNam from an older profile leaves txtHeirNam4 at "married".
        Run(frm, "TransOgpData", "txtMarNam", "_HN;_MARN;Ehename")
        Assert.Equal("married", frm.txtHeirNam4.Text)
        ' A single txtOccu value selects the second option and copies the first text into the
        ' second.
        Run(frm, "TransOgpData", "txtOccu", "Stand")
        Assert.True(frm.rdbOccu2.Checked)
        Assert.Equal(frm.txtOccu1.Text, frm.txtOccu2.Text)
        ' An older grpOpt with "¤" before its last part still sets the concatenation and place
        ' options, giving 3 for nudOptPlac and index 3 for cmbTitlName.
        Run(frm, "TransOgpData", "grpOpt", "1000351000¤1")
        Assert.True(frm.chkOptConc.Checked AndAlso frm.rdbOptFrst.Checked)
        Assert.Equal(3D, frm.nudOptPlac.Value)
        Assert.Equal(3, frm.cmbTitlName.SelectedIndex)
    End Sub
End Class
