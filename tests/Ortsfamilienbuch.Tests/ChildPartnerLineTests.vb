' A NAME line after the DEAT line with AGE joins the age and the name
' addition with a separator; a child's partner line shows the family's sign once,
' set apart from the child's data also in type 7, where no link number stands before it.
<Collection("OFB")>
Public Class ChildPartnerLineTests
    <Fact>
    Public Sub NameAfterDeathWithAge_AdditionJoinedWithSeparator()
        Dim f As OFB = OfbTests.Setup()
        Dim p As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        File.WriteAllLines(p, {"// OFB GEDCOM profile, Version 8.1.5", "Tag2AddName=_AKA;genannt", "grpStdDef=1110"})
        OFB.Ofd.TransOfdData("GedProfFile", p)
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 SEX M", "1 DEAT", "2 DATE 1870", "2 AGE 70y",
            "1 NAME Hans /Kunz/", "2 _AKA Pitt", "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Eva /Berg/", "1 SEX F", "1 FAMS @F1@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1825", "0 TRLR"})
        Dim zn As Boolean = OFB.DfOpt.chkKommName.Checked
        OFB.DfOpt.chkKommName.Checked = True
        f.cmbOfbTyp.SelectedIndex = 0
        Assert.True(f.AusgabeStart(), OFB.TssText())
        OFB.DfOpt.chkKommName.Checked = zn
        Assert.Contains("(70y), <span class=""fn"">genannt:</span>Pitt", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
    End Sub
    <Fact>
    Public Sub ChildPartnerLine_SignOnce()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Otto /Kunz/", "1 SEX M", "1 FAMC @F1@",
            "0 @I4@ INDI", "1 NAME Lisa /Kunz/", "1 SEX F", "1 BIRT", "2 DATE 1832", "2 PLAC Oberdorf", "1 FAMC @F1@", "1 FAMS @F2@",
            "0 @I5@ INDI", "1 NAME Karl /Stein/", "1 SEX M", "1 FAMS @F2@", "0 @F1@ FAM", "1 HUSB @I1@", "1 CHIL @I3@", "1 CHIL @I4@",
            "0 @F2@ FAM", "1 HUSB @I5@", "1 WIFE @I4@", "1 MARR", "2 DATE 1855", "0 TRLR"})
        f.cmbOfbTyp.SelectedIndex = 0
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.Contains("</a>  Karl <span style=""font-weight:bold;"">Stein</span> <img src=""hei1.gif"" alt=""oo""> 1855", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
        ' Type 7 (father line from Otto): Lisa has no entry and no link number, the partner is set apart.
        f.cmbOfbTyp.SelectedIndex = 6 : ProbandTypeTests.Proband("otto", "kunz")
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.Contains(" 1832 Oberdorf, Karl <span style=""font-weight:bold;"">Stein</span> <img src=""hei7.gif"" alt=""oo""> 1855", File.ReadAllText(Path.Combine(out, "dorf_7.htm")))
        f.cmbOfbTyp.SelectedIndex = 0
    End Sub
    ' Type 1: a child (Rosa) without an entry of its own, and a partner after an unknown one, have no link number before them.
    <Fact>
    Public Sub ChildPartnerLine_Type1WithoutLinkNumberSetApart()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Rosa /Kunz/", "1 SEX F", "1 BIRT", "2 DATE 1859", "2 PLAC Oberdorf", "1 FAMC @F1@", "1 FAMS @F2@",
            "0 @I4@ INDI", "1 NAME Lisa /Kunz/", "1 SEX F", "1 FAMC @F1@", "1 FAMS @F3@", "1 FAMS @F4@", "0 @I5@ INDI", "1 NAME Karl /Stein/",
            "1 SEX M", "1 FAMS @F4@", "0 @F1@ FAM", "1 HUSB @I1@", "1 CHIL @I3@", "1 CHIL @I4@", "0 @F2@ FAM", "1 WIFE @I3@", "1 MARR", "2 DATE 1880",
            "0 @F3@ FAM", "1 WIFE @I4@", "1 MARR", "2 DATE 1850", "0 @F4@ FAM", "1 HUSB @I5@", "1 WIFE @I4@", "1 MARR", "2 DATE 1855", "0 TRLR"})
        f.cmbOfbTyp.SelectedIndex = 0
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim b As String = File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
        Assert.Contains(" 1859 Oberdorf, N.N. <img src=""hei1.gif"" alt=""oo""> 1880<", b)
        Assert.Matches("</a>  N\.N\. <img src=""hei1.gif"" alt=""oo""> 1850, Karl <span style=""font-weight:bold;"">Stein</span> <img", b)
    End Sub
End Class
