' Profile options on the written book: labels of the naming defaults that a profile-read field shows.
<Collection("OFB")>
Public Class NamingRowLabelTests
    ' An adoption (ADOP + PLAC method of the profile) is labelled "Adoption", a call name written
    ' beside the given names "Rufname" (naming rows 30 and 31, output texts 119 and 120).
    <Fact>
    Public Sub AdoptionAndCallName_LabelledAsNamingRowsSay()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        Dim i As Integer = g.IndexOf("1 NAME Peter /Müller/")
        g(i) = "1 NAME Peter Paul /Müller/" : g.Insert(i + 1, "2 _RUFNAME Paul")
        g.InsertRange(g.IndexOf("1 OCCU Schmied"), {"1 ADOP", "2 DATE 1831", "2 PLAC Hans Kunz"})
        File.WriteAllLines(OfbTests.GedPath(), g)
        Dim dir As String = Path.GetDirectoryName(OfbTests.GedPath()), ogp As String = Path.Combine(dir, "dorf.ogp"), out As String = Directory.CreateDirectory(Path.Combine(dir, "out")).FullName
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000000000011000", "grpAdopMeth=1000", "grpRufMeth=100", "txtRuf=_RUFNAME;_;_;NAME;Rufname", "grpStdDef=1110"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp) : OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", out)
        OFB.DfOpt.chkGesamtDat.Checked = True : OFB.DfOpt.chkRufNam.Checked = True : OFB.DfOpt.chkRufSep.Checked = True : f.cmbOfbTyp.SelectedIndex = 2
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim book As String = File.ReadAllText(Path.Combine(out, "dorf_3.htm"))
        Assert.Contains("Adoption:</span>adoptiert von Hans Kunz", book)
        Assert.Contains("Rufname:</span>Paul", book)
        Assert.DoesNotContain("Paten:", book)
    End Sub
End Class
