' Book types 2 and 9 on a single mother: Adam (living place Feld) and Clara
' with Gerda; Gerda's son Karl, father unknown.
<Collection("OFB")>
Public Class SingleMotherLivingPlaceTests
    Private Shared Function Book(t As Integer) As String
        Dim f As OFB = OfbTests.Setup()
        Dim dir As String = Path.GetDirectoryName(OfbTests.GedPath()), out As String = Directory.CreateDirectory(Path.Combine(dir, "out")).FullName
        File.WriteAllLines(OfbTests.GedPath(), {"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Adam /Groß/", "1 SEX M", "1 RESI", "2 PLAC Feld", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Clara /Groß/", "1 SEX F", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Gerda /Groß/", "1 SEX F", "1 FAMC @F1@", "1 FAMS @F2@",
            "0 @I4@ INDI", "1 NAME Karl /Groß/", "1 SEX M", "1 FAMC @F2@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@", "0 @F2@ FAM", "1 WIFE @I3@", "1 CHIL @I4@", "0 TRLR"})
        File.WriteAllLines(Path.Combine(dir, "dorf.ogp"), {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=0001", "grpLebOrtMeth=010000", "txtLebOrt=;RESI;;;", "grpStdDef=1101"})
        OFB.Ofd.TransOfdData("GedProfFile", Path.Combine(dir, "dorf.ogp"))
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", out)
        OFB.DfOpt.chkGesamtDat.Checked = True
        f.cmbOfbTyp.SelectedIndex = t - 1
        Dim ok As Boolean = f.AusgabeStart()
        f.cmbOfbTyp.SelectedIndex = 0
        Assert.True(ok, OFB.TssText())
        Return File.ReadAllText(Path.Combine(out, "dorf_" & t & ".htm"))
    End Function

    ' Type 2: the child row of a mother without husband links her own entry (the one with her son), not her parents'.
    <Fact>
    Public Sub Type2_SingleMothersChildRowLinksHerOwnEntry()
        Dim b As String = Book(2)
        Dim e() As String = RegularExpressions.Regex.Split(b, "<a name=""i\d+""></a>")
        Dim m = RegularExpressions.Regex.Match(b, "Gerda <span[^>]*>Groß</span>[^<]*<img[^>]*>[^<]*<a href=""dorf_2.htm#i(\d+)""")
        Assert.True(m.Success, b)
        Assert.Contains("Karl <span", e(CInt(m.Groups(1).Value)))
    End Sub

    ' Type 9: the living place below the husband's name bears its own label, not the occupation's.
    <Fact>
    Public Sub Type9_LivingPlaceUnderTheNameLabelledAsSuch()
        Dim b As String = Book(9)
        Assert.Contains("<br>Lebensort: Feld", b)
        Assert.DoesNotContain("Beruf:", b)
    End Sub
End Class
