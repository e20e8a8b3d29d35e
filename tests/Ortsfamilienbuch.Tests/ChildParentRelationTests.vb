' Child-parent relations that differ per parent, statistics page 19 without births out
' of wedlock. Hans oo Grete: Paul (CHIL relations) and Lisa (FAMC relations), each with a family;
' Rosa's son Max has no father.
<Collection("OFB")>
Public Class ChildParentRelationTests
    Private Shared Function Setup(ByRef out As String) As OFB
        Dim f As OFB = OfbTests.Setup()
        out = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 1800", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Grete /Weiß/", "1 SEX F", "1 BIRT", "2 DATE 1802", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Paul /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 1830", "1 FAMS @F2@", "1 FAMC @F1@",
            "0 @I4@ INDI", "1 NAME Lisa /Kunz/", "1 SEX F", "1 BIRT", "2 DATE 1832", "1 FAMS @F3@", "1 FAMC @F1@", "2 _FREL foster", "2 _MREL birth",
            "0 @I5@ INDI", "1 NAME Karl /Stein/", "1 SEX M", "1 FAMS @F3@",
            "0 @I6@ INDI", "1 NAME Rosa /Vogel/", "1 SEX F", "1 BIRT", "2 DATE 1810", "1 FAMS @F4@",
            "0 @I7@ INDI", "1 NAME Max /Vogel/", "1 SEX M", "1 BIRT", "2 DATE 1834", "1 FAMC @F4@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1828", "1 CHIL @I3@", "2 _FREL adopted", "2 _MREL foster", "1 CHIL @I4@",
            "0 @F2@ FAM", "1 HUSB @I3@", "0 @F3@ FAM", "1 HUSB @I5@", "1 WIFE @I4@", "0 @F4@ FAM", "1 WIFE @I6@", "1 CHIL @I7@", "0 TRLR"})
        Dim ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000000000011000", "grpAdopMeth=0110", "grpStdDef=1110"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp)
        Return f
    End Function

    ' Profile methods 1 (FAMC) and 2 (CHIL): each parent's relation before that parent's name, joined by "und".
    <Fact>
    Public Sub ChildParentRelations_DifferingPerParent_EachParentNamed()
        Dim out As String = "", f As OFB = Setup(out)
        OFB.DfOpt.chkKiElBez.Checked = True : OFB.DfOpt.chkKiAdop.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim b As String = File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
        Assert.Matches("adopted</span> Hans Kunz[^\n]* und <span class=""fn"">foster</span> Grete Weiß", b)
        Assert.Matches("foster</span> Hans Kunz[^\n]* und <span class=""fn"">birth</span> Grete Weiß", b)
    End Sub

    ' "Uneheliche Geburten" off: the label row and each row have the three columns of the sums.
    <Fact>
    Public Sub Statistics19_WithoutOutOfWedlock_ThreeColumns()
        Dim out As String = "", f As OFB = Setup(out), S As FrmStatistik = OFB.StFrm
        S.chkBMD.Checked = True : S.chkCsv.Checked = True : S.chkSumZei.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        S.chkBMD.Checked = False : S.chkCsv.Checked = False : S.chkSumZei.Checked = False
        Dim csv() As String = File.ReadAllLines(Path.Combine(out, "csv", "st19.csv"))
        Assert.Equal({";Geburten;Sterbefälle;Heiraten", "1820 bis 1839;3;0;1", "Summe;6;0;1"}, {csv(1), csv(3), csv.Last})
        Assert.All(csv.Skip(1), Sub(l) Assert.Equal(3, l.Count(Function(c) c = ";"c)))
    End Sub
End Class
