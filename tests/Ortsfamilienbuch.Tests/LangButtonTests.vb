' The main window's language button switches the book's entry texts (naming window output texts) too,
' as the output language setting does; pressing it again gives German again. A project's OutLng does the same.
<Collection("OFB")>
Public Class LangButtonTests
    <Fact>
    Public Sub LangButton_BookInEnglishAndBackInGerman()
        Dim f As OFB = OfbTests.Setup()
        OFB.sOfbIniDir = Path.GetDirectoryName(OfbTests.GedPath())
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Eva /Berg/", "1 SEX F", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Paul /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 1830", "1 FAMC @F1@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1828", "1 CHIL @I3@", "0 TRLR"})
        ' The first click switches to English, and the book's group headings must then be English
        ' with no German "Kinder:". The second click must bring back German and leave no
        ' "Children:".
        OfbTests.Click(f, "CmdLang_Click")
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim b As String = File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
        Assert.Contains("Children:", b) : Assert.Contains("Marriages and partnerships:", b) : Assert.DoesNotContain("Kinder:", b)
        OfbTests.Click(f, "CmdLang_Click")
        Assert.True(f.AusgabeStart(), OFB.TssText())
        b = File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
        Assert.Contains("Kinder:", b) : Assert.Contains("Ehen und Partnerschaften:", b) : Assert.DoesNotContain("Children:", b)
    End Sub
    <Fact>
    Public Sub ProjectOutLng_BookInEnglish()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Paul /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 3 APR 1830", "1 FAMC @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 CHIL @I3@", "0 TRLR"})
        ' OutLng is set back to German before the assertion, so a missing text cannot leave
        ' English output for later tests.
        OFB.Ofd.TransOfdData("OutLng", "ofbout-en.lng")
        Assert.True(f.AusgabeStart(), OFB.TssText())
        OFB.Ofd.TransOfdData("OutLng", "ofbout-de.lng")
        Assert.Contains("Children:", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
    End Sub
    ' Date form "TT.Mon.JJJJ": the German month text carries no dot of its own.
    <Fact>
    Public Sub DateFormWithMonthText_OneDot()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Paul /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 3 APR 1830", "1 FAMC @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 CHIL @I3@", "0 TRLR"})
        ' Index 5 is the "TT.Mon.JJJJ" form, and it is reset before the check. APR 1830 with day 3
        ' must give "03.Apr.1830": the day is padded to two digits, and the month text adds no
        ' second dot.
        f.cmbFormDatum.SelectedIndex = 5
        Assert.True(f.AusgabeStart(), OFB.TssText())
        f.cmbFormDatum.SelectedIndex = 0
        Assert.Contains("03.Apr.1830", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
    End Sub
End Class
