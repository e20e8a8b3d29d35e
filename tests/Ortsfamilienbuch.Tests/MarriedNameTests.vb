' The profile's married name (methods 1-4 and the partner's surname), name
' method 2 (NPFX/SPFX), the diverse group and the additional NAME tags reach the entry and lists.
<Collection("OFB")>
Public Class MarriedNameTests
    Shared Out As String, Orig() As String

    Private Shared Function Setup() As OFB
        Dim f As OFB = OfbTests.Setup()
        Orig = File.ReadAllLines(OfbTests.GedPath())
        Return f
    End Function

    ' The test file with line "at" replaced by the lines rep; the profile lines ogp; returns the book of the chosen type.
    Private Shared Function Book(f As OFB, at As String, rep() As String, ParamArray ogp() As String) As String
        Dim g As New List(Of String)(Orig)
        Dim i As Integer = g.IndexOf(at)
        g.RemoveAt(i) : g.InsertRange(i, rep)
        Out = OfbTests.UseGed(g)
        Dim p As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        File.WriteAllLines(p, {"// OFB GEDCOM profile, Version 8.1.5"}.Concat(ogp).Concat({"grpStdDef=1101"}))
        OFB.Ofd.TransOfdData("GedProfFile", p)
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Return File.ReadAllText(Path.Combine(Out, "dorf_" & (f.cmbOfbTyp.SelectedIndex + 1) & ".htm"))
    End Function

    ' Anna's married name "Meier" by each method, in the Familienname list and (type 9) under her
    ' name; without it the surname of her husband in her first or last family.
    <Fact>
    Public Sub MarriedName_ByEachMethodOrThePartner()
        Dim f As OFB = Setup(), fam As Boolean = OFB.DfOpt.chkFamName.Checked
        f.chkDokFamNam.Checked = True : OFB.DfOpt.chkFamName.Checked = True
        For Each c As String() In {({"1000", "1 _HEIRATNAME Meier"}), ({"0100", "2 _HNAM Meier"}), ({"0010", "1 EVEN Meier|2 TYPE Ehename"}), ({"0001", "1 NAME Anna /Meier/|2 TYPE married"})}
            Book(f, "1 NAME Anna /Schmidt/", ("1 NAME Anna /Schmidt/|" & c(1)).Split("|"c), "grpSpezDefN=000010000000000", "grpMarNamMeth=" & c(0) & ";00", "txtMarNam=_HEIRATNAME;_HNAM;Ehename;married")
            Assert.Contains("</a>Meier, Anna (", File.ReadAllText(Path.Combine(Out, "vo1_fn.htm")))
        Next
        f.cmbOfbTyp.SelectedIndex = 8
        Assert.Contains("Schmidt</span> <img src=""fra9.gif"" alt=""w""><br><span class=""fn"">Familienname:</span>Meier", Book(f, "1 NAME Anna /Schmidt/", {"1 NAME Anna /Schmidt/", "1 _HEIRATNAME Meier"}, "grpSpezDefN=000010000000000", "grpMarNamMeth=1000;00", "txtMarNam=_HEIRATNAME"))
        f.cmbOfbTyp.SelectedIndex = 0
        Dim karl() As String = {"0 @I5@ INDI", "1 NAME Karl /Weber/", "1 SEX M", "0 @F2@ FAM", "1 HUSB @I5@", "1 WIFE @I2@", "0 @S1@ SOUR"}
        For Each c As String() In {({"10", "Müller, Anna ("}), ({"11", "Weber, Anna ("})}
            Book(f, "0 @S1@ SOUR", karl, "grpSpezDefN=000010000000000", "grpMarNamMeth=1000;" & c(0), "txtMarNam=_HEIRATNAME")
            Dim fn As String = File.ReadAllText(Path.Combine(Out, "vo1_fn.htm"))
            Assert.Contains(c(1), fn) : Assert.Contains("Müller, Maria (", fn) : Assert.Contains("Weber, Karl (", fn)
        Next
        f.chkDokFamNam.Checked = False : OFB.DfOpt.chkFamName.Checked = fam
    End Sub

    ' Name method 2: "Dr." and "von" leave given name and surname for the prefix columns.
    <Fact>
    Public Sub NameMethod2_PrefixesApartFromTheNames()
        Dim f As OFB = Setup()
        f.chkDokNachNam.Checked = True : f.cmbFormName.SelectedIndex = 1
        Dim b As String = Book(f, "1 NAME Johann /Müller/", {"1 NAME Dr. Johann /von Müller/", "2 NPFX Dr.", "2 SPFX von"}, "grpSpezDefN=000000000000010", "grpNameMeth=01")
        f.chkDokNachNam.Checked = False : f.cmbFormName.SelectedIndex = 0
        Assert.Contains("Dr. Johann von <span style=""font-weight:bold;"">Müller</span>", b)
        Assert.Contains("<a name=""i1""></a>Müller</td>", File.ReadAllText(Path.Combine(Out, "vo1_nn.htm")))
    End Sub

    ' The diverse group (tag with TITL and NOTE) and an additional NAME tag of the profile.
    <Fact>
    Public Sub DiverseGroupAndNameTag_InTheEntry()
        Dim f As OFB = Setup(), zn As Boolean = OFB.DfOpt.chkKommName.Checked, dv As Boolean = OFB.DfOpt.chkDivers.Checked
        OFB.DfOpt.chkKommName.Checked = True : OFB.DfOpt.chkDivers.Checked = True
        Dim b As String = Book(f, "1 NAME Johann /Müller/", {"1 NAME Johann /Müller/", "2 _AKA Schorsch", "1 _DIVERSES", "2 TITL Stiftung", "2 NOTE Glocke 1850"},
                               "grpSpezDefN=000000100000000", "txtDiv1=_DIVERSES", "Tag2AddName=_AKA;Auch genannt")
        OFB.DfOpt.chkKommName.Checked = zn : OFB.DfOpt.chkDivers.Checked = dv
        Assert.Contains("<span class=""fn"">Auch genannt:</span>Schorsch, ", b)
        Assert.Contains("<span class=""fn"">Stiftung:</span>Glocke 1850", b)
        Dim log As String = File.ReadAllText(Path.ChangeExtension(OfbTests.GedPath(), ".log"))
        Assert.DoesNotContain("_AKA", log) : Assert.DoesNotContain("_DIVERSES", log)
    End Sub
End Class
