' BRITETIX-GedcomProfil's jobs, run through GedDef's and GxpdInOut's own methods on the form instance
' the program shows (its default instance), with the German texts of bin/lng; no test runs the Load
' (expiry check, licence name). Calls that would open a file dialog or message box are left out.
<Collection("GedDef")>
Public Class SolteLinTests
    ''' <summary>
    ''' The test run's base folder without a trailing slash, so that "/lng/" can be appended to
    ''' reach the language files that the form's shared settings point at.
    ''' </summary>
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' Private and public instance members are both included, so event handlers and private helpers
    ''' on the form can be called by name.
    ''' </summary>
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' Looks up an instance method by name and invokes it with the given arguments. If the name is
    ''' not found, GetMethod returns Nothing and the call fails with a NullReferenceException rather
    ''' than a clear message.
    ''' </summary>
    Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function
    ''' <summary>
    ''' Each call makes a fresh temporary folder named by a GUID. The .bak, .txt and .ini files
    ''' written beside a profile therefore never meet those of another test.
    ''' </summary>
    Shared Function NewFile(name As String) As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "gxpd-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return Path.Combine(d, name)
    End Function

    ' The shown form with its texts, a title as the Load leaves it, and a new profile.
    Shared Function Setup() As GedDef
        ' My.Forms is reached by reflection because MyProject is not public to the test assembly.
        ' Its GedDef property yields the default instance, the same form the program shows, so
        ' shared and instance state meet as in the running program.
        Dim forms As Object = GetType(GedDef).Assembly.GetType("SolteLin.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim frm As GedDef = CType(forms.GetType().GetProperty("GedDef").GetValue(forms), GedDef)
        ' GetLngData reads these shared settings, so they must be set before it is called.
        GedDef.sLngDir = BinDir & "/lng/" : GedDef.sGedLng(0) = "ged-de.lng"
        GedDef.LngR.GetLngData()
        frm.Text = GedDef.PgmName & "  -  Test"
        ' Resetting to a new profile here gives every test the same starting point. The default
        ' instance and the shared fields outlive each test, and the collection attribute keeps
        ' these tests from running in parallel.
        Run(frm, "CmdGxpdInit_Click", Nothing, EventArgs.Empty)
        Return frm
    End Function

    <Fact>
    Public Sub OldProfile_ConvertedLoadedEditedSavedAndReset()
        Dim frm As GedDef = Setup()
        Dim f As String = NewFile("alt.glpd")
        ' An old-format profile. The assertions show that ModifyG_pd2Gxpd renames the path to
        ' .gxpd and keeps the original as .bak.
        File.WriteAllLines(f, {"// GedcomList-Profil, Version 3.2.0", "grpSpezDef=0110000", "grpBueOrtMeth=00100",
                               "txtBueOrt=_BO;_BO;Buergerort;Heimat;Heimat", "rdbChr=2"})
        GedDef.sGxpdFile = f
        Run(frm, "ModifyG_pd2Gxpd")
        Assert.Equal(Path.ChangeExtension(f, ".gxpd"), GedDef.sGxpdFile)
        Assert.True(File.Exists(f & ".bak"))
        ' The assertions show the old keys land on the current controls and the first line now
        ' carries version 4.1.1.
        GedDef.Gxpd.ReadGxpdData(True)
        Assert.True(frm.chkSpecBueOrt.Checked AndAlso frm.rdbBueOrt3.Checked AndAlso frm.rdbChrBapm.Checked)
        Assert.Equal("Heimatort", frm.txtBueOrt4.Text)
        Assert.EndsWith("Version 4.1.1", File.ReadAllLines(GedDef.sGxpdFile)(0))
        ' Ticking this box turns grpSpezDef from 0110000 into 0111000. The .bak written by
        ' WriteGxpdData still holds the earlier value.
        frm.chkSpecMarNam.Checked = True
        GedDef.Gxpd.WriteGxpdData()
        Assert.Contains("grpSpezDef=0111000", File.ReadAllLines(GedDef.sGxpdFile))
        Assert.Contains("grpSpezDef=0110000", File.ReadAllLines(GedDef.sGxpdFile & ".bak"))
        ' The reset clears the profile path and puts the controls back to their defaults, such as
        ' rdbChr.
        Run(frm, "CmdGxpdInit_Click", Nothing, EventArgs.Empty)
        Assert.Equal("", GedDef.sGxpdFile)
        Assert.False(frm.chkSpecBueOrt.Checked)
        Assert.True(frm.rdbChr.Checked)
    End Sub

    <Fact>
    Public Sub ProfileWithTooShortFirstLine_IsClosedAgain()
        Setup()
        GedDef.sGxpdFile = NewFile("kurz.gxpd")
        ' A first line this short is not accepted as a profile header. The test only checks
        ' afterwards that the file was closed again.
        File.WriteAllText(GedDef.sGxpdFile, "// 4.2" & vbCrLf)
        GedDef.Gxpd.ReadGxpdData()
        ' FileShare.None throws an IOException while any handle to the file is still open; that
        ' exception is the only check here.
        File.Open(GedDef.sGxpdFile, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
    End Sub

    <Fact>
    Public Sub ProfileList_WrittenBesideTheProfile_AndDeleted()
        Dim frm As GedDef = Setup()
        GedDef.sGxpdFile = NewFile("liste.gxpd")
        ' TransData writes a key's value straight into the form's controls, as the occupation test
        ' shows.
        GedDef.Gxpd.TransData("grpSpezDef", "0100000")
        GedDef.Gxpd.TransData("grpBueOrtMeth", "1")
        GedDef.Gxpd.TransData("rdbChr", "2")
        GedDef.Gxpd.WriteGxpdData()
        ' BuildListFiNa sets the list name to the profile path plus ".txt" before ListGxpd writes
        ' the list. The list's second line names the profile and its last line is "*****".
        Run(frm, "BuildListFiNa")
        Run(frm, "ListGxpd")
        Dim lines() As String = File.ReadAllLines(GedDef.sGxpdFile & ".txt")
        Assert.StartsWith("Profil: " & GedDef.sGxpdFile, lines(1))
        Assert.Contains("   Taufe: Beide", lines)
        Assert.Contains("   Heimatort: Benutzer-Tag - ""_BUERGERORT""", lines)
        Assert.Equal("*****", lines(lines.Length - 1))
        Run(frm, "CmdDelLog_Click", Nothing, EventArgs.Empty)
        Assert.False(File.Exists(GedDef.sGxpdFile & ".txt"))
        ' Without a profile there is no list file, and nothing is written.
        GedDef.sGxpdFile = ""
        ' With no profile path, both calls must simply return without writing or throwing.
        Run(frm, "BuildListFiNa")
        Run(frm, "ListGxpd")
    End Sub

    <Fact>
    Public Sub Close_UnchangedProfileAsksNothing_AndTheIniKeepsTheProfile()
        Dim frm As GedDef = Setup()
        ' This stores the form's current state as the saved one, so Check4SaveGxpd finds no change
        ' and returns False.
        GedDef.Gxpd.TransMaskGxpdData(GedDef.MskOld)
        Assert.False(GedDef.Gxpd.Check4SaveGxpd())
        Dim f As String = NewFile("p.gxpd")
        Dim sIni As String = Path.Combine(Path.GetDirectoryName(f), "BritetixProfil.ini")
        ' sIniFile is redirected into the temporary folder, so PutIniFile writes the profile path
        ' as the ini's first line there.
        GetType(GedDef).GetField("sIniFile", Flags).SetValue(frm, sIni)
        GedDef.sGxpdFile = f
        Run(frm, "PutIniFile")
        Assert.Equal(f, File.ReadAllLines(sIni)(0))
    End Sub

    <Fact>
    Public Sub OlderOccupationKeys_AreMappedToTheCurrentFields()
        Dim frm As GedDef = Setup()
        ' The older keys are still accepted. grpOccuMeth "100" selects rdbOccu2, txtOccu
        ' "Stand;Beruf" fills txtOccu3 and txtOccu1, and an old txtOccu1 goes to txtOccu3.
        GedDef.Gxpd.TransData("grpOccuMeth", "100")
        Assert.True(frm.rdbOccu2.Checked)
        GedDef.Gxpd.TransData("txtOccu", "Stand;Beruf")
        Assert.Equal("Stand", frm.txtOccu3.Text)
        Assert.Equal("Beruf", frm.txtOccu1.Text)
        GedDef.Gxpd.TransData("txtOccu1", "Amt")
        Assert.Equal("Amt", frm.txtOccu3.Text)
    End Sub

    <Fact>
    Public Sub ParentChildTerms_AStandardTermIsRefused()
        Dim frm As GedDef = Setup()
        ' The form's fields outlive the test, so the text is emptied at the end.
        frm.txtKiElB.Text = "blutsverwandt"
        Assert.False(frm.CheckElKiBez())
        frm.txtKiElB.Text = "leiblich"
        Assert.True(frm.CheckElKiBez())
        frm.txtKiElB.Text = ""
    End Sub
End Class
