' A family book read as a new user reads it.
<Collection("OFB")>
Public Class EmptyPartnerHeadingTests
    ' Barbara's only family has no father: her type-3 entry lists the child but writes no empty
    ' heading for marriages and partnerships; Georg's entry keeps it for his wife.
    <Fact>
    Public Sub Type3_FamilyWithoutPartnerWritesNoEmptyPartnerHeading()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Georg /Becker/", "1 SEX M", "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Anna /Roth/", "1 SEX F", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Barbara /Becker/", "1 SEX F", "1 FAMC @F1@", "1 FAMS @F2@", "0 @I4@ INDI", "1 NAME Lena /Becker/", "1 SEX F", "1 FAMC @F2@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@", "0 @F2@ FAM", "1 WIFE @I3@", "1 CHIL @I4@", "0 TRLR"})
        f.cmbOfbTyp.SelectedIndex = 2
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim b As String = File.ReadAllText(Path.Combine(out, "dorf_3.htm"))
        Dim e() As String = b.Split({"<a name=""i"}, StringSplitOptions.None)
        Dim barbara As String = e.First(Function(x) x.Contains("Barbara <span style=""font-weight:bold;"">Becker</span> <img"))
        Assert.Contains("Lena", barbara)
        Assert.DoesNotContain("Ehen und Partnerschaften:", barbara)
        Assert.Contains("Ehen und Partnerschaften:", e.First(Function(x) x.Contains("Georg <span style=""font-weight:bold;"">Becker</span> <img")))
        f.cmbOfbTyp.SelectedIndex = 0
    End Sub
End Class
