' The language button also switches a project's defaults still unchanged from the old language
' (title, author, footer), so an English book carries no German footer or title.
<Collection("OFB")>
Public Class LangTitleFooterTests
    <Fact>
    Public Sub LangButton_UnchangedTitleAuthorFooterFollow()
        Dim f As OFB = OfbTests.Setup()
        OFB.sOfbIniDir = Path.GetDirectoryName(OfbTests.GedPath())
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Paul /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 1830", "1 FAMC @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 CHIL @I3@", "0 TRLR"})
        OfbTests.Click(f, "CmdLang_Click")
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim b As String = File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
        Assert.Contains("This report and all data in it", b) : Assert.Contains("<title>Local family book", b) : Assert.DoesNotContain("Dieser Bericht", b)
        OfbTests.Click(f, "CmdLang_Click")
        Assert.Equal({"Ortsfamilienbuch", "Ortsfamilienbuch"}, {f.txtNameOfbR.Text, f.cmbAutor.Text})
        Assert.StartsWith("Dieser Bericht", OFB.sFoot)
    End Sub
End Class
