' With address method 2 a RESI holding only ADDR, PHON and DATE gives the
' address; its date ("Lebens-/Wohnort" dates on) is left as no living place.
<Collection("OFB")>
Public Class AddressResiTests
    <Fact>
    Public Sub Address_Method2_ResiWithoutPlace_NoLoneDateAsLivingPlace()
        ' DfOpt holds the data-field options read by the output, so its checks are set here and
        ' reset after the run.
        Dim f As OFB = OfbTests.Setup(), D As FrmDatenfelder = OFB.DfOpt
        D.chkAdresse.Checked = True : D.chkLebensOrt.Checked = True : D.chkDateResi.Checked = True
        Dim sOut As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Fritz /Brandt/", "1 SEX M", "1 RESI", "2 ADDR Mühlgasse 3",
            "3 CITY Kirchberg", "2 PHON 07231 555", "2 DATE 1840", "1 RESI", "2 PLAC Steinbach", "2 DATE 1815", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Grete /Seidel/", "1 SEX F", "1 FAMS @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "0 TRLR"})
        Dim ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        ' The profile is passed as GedProfFile, so AusgabeStart reads its address method and
        ' flags.
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000000010000000", "grpAddrMeth=010100", "grpStdDef=1101"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp)
        ' On failure the status text is shown as the assert message.
        Assert.True(f.AusgabeStart(), OFB.TssText())
        ' The checks are reset right after the run, before any assert can fail, so the other tests
        ' of the OFB collection see the defaults.
        D.chkAdresse.Checked = False : D.chkLebensOrt.Checked = False : D.chkDateResi.Checked = False
        Dim e As String = File.ReadAllText(Path.Combine(sOut, "dorf_1.htm"))
        ' The RESI without PLAC gives the address and phone, the one with PLAC gives "Steinbach
        ' 1815", and its lone date 1840 does not show as a living place.
        Assert.Contains("Lebensort:</span>Steinbach 1815, <span class=""fn"">Adresse:</span>Mühlgasse 3, Kirchberg, <span class=""fn"">Tel:</span>07231 555</td>", e)
    End Sub
End Class
