' The child's partner separator: in type 8 a child with an entry of its own has its link number
' before the partners (with "Partner der Kinder" for types 7/8 on), so the partner follows " " as in type 1.
<Collection("OFB")>
Public Class ChildLinkTests
    <Fact>
    Public Sub Type8_ChildWithLink_PartnerWithoutComma()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Georg /Rau/", "1 SEX M", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Jakob /Rau/", "1 SEX M", "1 BIRT", "2 DATE 1830", "1 FAMC @F1@", "1 FAMS @F2@",
            "0 @I3@ INDI", "1 NAME Klara /Wolf/", "1 SEX F", "1 FAMS @F2@", "0 @F1@ FAM", "1 HUSB @I1@", "1 CHIL @I2@",
            "0 @F2@ FAM", "1 HUSB @I2@", "1 WIFE @I3@", "1 MARR", "2 DATE 1860", "0 TRLR"})
        Dim p7 As Boolean = OFB.DfOpt.chkPartChil7.Checked
        OFB.DfOpt.chkPartChil7.Checked = True
        f.cmbOfbTyp.SelectedIndex = 7 : ProbandTypeTests.Proband("georg", "rau")
        Dim ok As Boolean = f.AusgabeStart()
        OFB.DfOpt.chkPartChil7.Checked = p7 : f.cmbOfbTyp.SelectedIndex = 0
        Assert.True(ok, OFB.TssText())
        Assert.Matches("1\.1</span></a>  Klara <span style=""font-weight:bold;"">Wolf</span>", File.ReadAllText(Path.Combine(out, "dorf_8.htm")))
    End Sub
    ' Type 2: Hilde alone is the mother of Jakob's foster family (a "U" entry without father); in her entry she is "(diese Person)".
    <Fact>
    Public Sub Type2_MotherOnlyEntry_DieserPerson()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hilde /Kuhn/", "1 SEX F", "1 FAMS @F6@",
            "0 @I3@ INDI", "1 NAME Jakob /Rau/", "1 SEX M", "1 BIRT", "2 DATE 1830", "1 FAMC @F6@", "2 PEDI foster",
            "0 @F6@ FAM", "1 WIFE @I1@", "1 CHIL @I3@", "0 TRLR"})
        Dim ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000000000011000", "grpAdopMeth=0100", "grpStdDef=1110"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp)
        OFB.DfOpt.chkKiElBez.Checked = True : OFB.DfOpt.chkKiAdop.Checked = True : f.cmbOfbTyp.SelectedIndex = 1
        Dim ok As Boolean = f.AusgabeStart()
        f.cmbOfbTyp.SelectedIndex = 0
        Assert.True(ok, OFB.TssText())
        Assert.Contains("1830, <span class=""fn"">foster</span>  (diese Person)", File.ReadAllText(Path.Combine(out, "dorf_2.htm")))
    End Sub
End Class
