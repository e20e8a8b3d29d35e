' Partnership signs and the profile's non-marital union (definition 5) in the type-1 book.
<Collection("OFB")>
Public Class PartnershipSignTests
    ' Type-1 book of Hans and Eva (F1 with the "|"-joined lines fam), definition 5 by method meth, main-window
    ' "Tag Merkmal" unk for the unknown partnership status (none when empty); the entry page.
    Private Shared Function Book(meth As String, unk As String, fam As String) As String
        Dim f As OFB = OfbTests.Setup()
        Dim ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000001000000000", "grpNonMarMeth=" & meth,
                                 "txtNonMar=_STAT PARTNER;_STAT MARRIED;Gemeinschaft;;SEPARATION", "grpStdDef=1110"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp)
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Eva /Berg/", "1 SEX F", "1 FAMS @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@"}.Concat(fam.Split("|"c)).Concat({"0 TRLR"}))
        f.cmbOfbTyp.SelectedIndex = 0 : f.chkUnknParShip.Checked = unk.Length > 0 : f.txtUnknParShip.Text = unk
        Assert.True(f.AusgabeStart(), OFB.TssText())
        f.chkUnknParShip.Checked = False : f.txtUnknParShip.Text = ""
        Return File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
    End Function

    ' 1: a divorce keeps the marriage sign; a FAM line equal to "1 " & the main window's text draws o?o.
    <Fact>
    Public Sub PartnershipSigns_DivorceKeepsOo_UnknownStatusLineDrawsOqo()
        Assert.Contains("alt=""oo""> 10.06.1825 Oberdorf<br><img src=""sch1.gif"" alt=""o|o""> 01.04.1835",
                        Book("0000", "", "1 MARR|2 DATE 10 JUN 1825|2 PLAC Oberdorf|1 DIV|2 DATE 1 APR 1835"))
        For Each t As String In {"_UST", "_STAT unbekannt"}
            Assert.Contains("alt=""o?o""> 1910 Oberdorf", Book("0000", t, "1 MARR|2 DATE 1910|2 PLAC Oberdorf|1 " & t))
        Next
    End Sub

    ' 2: each method marks a non-marital union (o-o, date and place kept); method 2's marker is a marriage;
    ' method 4 reads 1 NO MARR and the EVEN + TYPE of its end (o/o), TYPE anywhere below EVEN.
    <Fact>
    Public Sub NonMaritalUnion_EachMethodShowsItsSign()
        For Each c As String() In {({"1000", "1 MARR|2 DATE 1904|2 PLAC Oberdorf|1 _STAT PARTNER"}), ({"0100", "1 MARR|2 DATE 1904|2 PLAC Oberdorf"}),
                                   ({"0010", "1 MARR|2 TYPE Gemeinschaft|2 DATE 1904|2 PLAC Oberdorf"}), ({"0010", "1 EVEN|2 TYPE Gemeinschaft|2 DATE 1904|2 PLAC Oberdorf"})}
            Assert.Contains("alt=""o-o""> 1904 Oberdorf", Book(c(0), "", c(1)))
        Next
        Assert.Contains("alt=""oo""> 1904 Oberdorf", Book("0100", "", "1 MARR|2 DATE 1904|2 PLAC Oberdorf|1 _STAT MARRIED"))
        Assert.Contains("alt=""o-o"">  (nicht verheiratet)<br><img src=""ver1.gif"" alt=""o/o""> 1912 Altdorf",
                        Book("0001", "", "1 NO MARR|1 EVEN|2 DATE 1912|2 TYPE SEPARATION|2 PLAC Altdorf"))
    End Sub
End Class
