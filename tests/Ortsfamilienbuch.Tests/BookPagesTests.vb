' The book as a new user writes it (start page links, partner lists, print signs, cover
' page, statistics page 0, age at death and marriage, the own messages).
<Collection("OFB")>
Public Class BookPagesTests
    ''' <summary>
    ''' Output folder of the latest Setup call, read by Page; each Setup sets it again.
    ''' </summary>
    Shared Out As String

    ' A new project on OfbTests' GEDCOM (Johann oo Anna, children Peter and Maria) with output folder.
    Private Shared Function Setup(Optional boGed As Boolean = True) As OFB
        Dim f As OFB = OfbTests.Setup()
        Out = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(Out)
        ' With boGed False no DataFile reaches OFB, which is how Messages_NoGedcomAndCancel gets
        ' the no-GEDCOM message.
        If boGed Then OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath())
        OFB.Ofd.TransOfdData("OutPath", Out)
        OFB.DfOpt.chkGesamtDat.Checked = True
        Return f
    End Function

    Private Shared Function Page(name As String) As String
        Return File.ReadAllText(Path.Combine(Out, name))
    End Function

    <Fact>
    Public Sub Messages_NoGedcomAndCancel()
        ' Without a data file AusgabeStart returns False and leaves the message in the status
        ' text; entry 26 of lMb is the cancel text, marked with a leading "!".
        Dim f As OFB = Setup(False)
        Assert.False(f.AusgabeStart())
        Assert.Equal("Keine GEDCOM-Datei gewählt.", OFB.TssText())
        Assert.Equal("!Abgebrochen.", OFB.lMb(26))
    End Sub

    <Fact>
    Public Sub StartPage_LinksOnlyTheListsOfThisRun()
        Dim f As OFB = Setup()
        f.chkDokNachNam.Checked = True : f.chkDokNote.Checked = True
        Assert.True(f.AusgabeStart())
        Assert.Contains("<a href=""vf1_nn.htm"" target=""_top"">Nachnamen</a>", Page("index.htm"))
        Assert.Contains(">Notizen</a>", Page("index.htm"))
        ' Again without lists into the same folder: the earlier lists are gone and not linked.
        f.chkDokNachNam.Checked = False : f.chkDokNote.Checked = False
        Assert.True(f.AusgabeStart())
        Dim idx As String = Page("index.htm")
        ' List pages in this output have names starting with v, so this catches a link to any of
        ' them.
        Assert.DoesNotContain("href=""v", idx)
        Assert.DoesNotContain("Notizen", idx)
        Assert.False(File.Exists(Path.Combine(Out, "vo1_nn.htm")))
    End Sub

    <Fact>
    Public Sub PartnerLists_TheCouplesByHusbandAndByWife()
        Dim f As OFB = Setup()
        f.chkDokPart.Checked = True
        Assert.True(f.AusgabeStart())
        Dim pam As String = Page("vo1_pam.htm"), paf As String = Page("vo1_paf.htm")
        Assert.Contains("Müller, Johann oo Schmidt, Anna</td>", pam)
        Assert.Contains("Schmidt, Anna oo Müller, Johann</td>", paf)
        ' A child must not show up in the couple list, and a missing marriage date must not be
        ' written as 0000.00.00.
        Assert.DoesNotContain("Maria", pam)
        Assert.DoesNotContain("0000.00.00", pam)
    End Sub

    <Fact>
    Public Sub PrintVersion_SexSignsFollowThePrintOptions()
        Dim f As OFB = Setup()
        ' Print version in one file, with no sign option chosen yet: the print book carries no
        ' man1.gif.
        f.chkPrint.Checked = True : OFB.PrFrm.chkPrntSplit.Checked = False
        Assert.True(f.AusgabeStart())
        Assert.DoesNotContain("man1.gif", Page("dorf_1_w.htm"))
        ' With rdbMalGr the surname gets the male sign image, and the image file is copied into
        ' the output folder.
        OFB.PrFrm.rdbMalGr.Checked = True
        Assert.True(f.AusgabeStart())
        Assert.Contains("Müller</span> <img src=""man1.gif""", Page("dorf_1_w.htm"))
        Assert.True(File.Exists(Path.Combine(Out, "man1.gif")))
        ' OFB.PrFrm is shared across the tests of the collection, so the sign option is set away
        ' from rdbMalGr after the run.
        OFB.PrFrm.rdbMalSf.Checked = True
    End Sub

    <Fact>
    Public Sub CoverPage_LogoWithoutFileClosesAsStandardPage()
        Dim f As OFB = Setup()
        ' Choosing the image logo and closing the form with no image file set falls back to
        ' rdbIdxLstStd, and the book is still written.
        OFB.IdxFrm.Show() : OFB.IdxFrm.rdbIdxLstImg.Checked = True
        OfbTests.Click(OFB.IdxFrm, "CmdSchliessen_Click")
        Assert.True(OFB.IdxFrm.rdbIdxLstStd.Checked)
        Assert.True(f.AusgabeStart())
    End Sub

    <Fact>
    Public Sub Statistics_BasePageHoldsOnlyItsRows()
        Dim f As OFB = Setup()
        OFB.StFrm.chkStatPers.Checked = True : OFB.StFrm.chkStatNn.Checked = True : OFB.StFrm.chkCsv.Checked = True
        Assert.True(f.AusgabeStart())
        ' Only persons and surnames are chosen, so st00.csv holds the heading and just these two
        ' rows: four persons, then surnames by count, e.g. three for one name and one for the
        ' other.
        Assert.Equal({"Basisdaten", "Personen;4;", "Häufigste Nachnamen;Müller (3), Schmidt (1)"}, File.ReadAllLines(Path.Combine(Out, "csv", "st00.csv")))
        ' StFrm is shared, so its three options are unchecked for the tests that follow.
        OFB.StFrm.chkStatPers.Checked = False : OFB.StFrm.chkStatNn.Checked = False : OFB.StFrm.chkCsv.Checked = False
    End Sub

    <Fact>
    Public Sub AgeAtDeathAndMarriage_WhenChosen()
        Dim f As OFB = Setup()
        Assert.True(f.AusgabeStart())
        ' Without chkCalcAgeDM no age in years is written.
        Assert.DoesNotContain("Jahre)", Page("dorf_1.htm"))
        OFB.DfOpt.chkCalcAgeDM.Checked = True
        Assert.True(f.AusgabeStart())
        Dim book As String = Page("dorf_1.htm")
        ' With it the death line gains the age at death and the marriage line the ages of both
        ' partners.
        Assert.Contains("03.01.1870 Oberdorf (68 Jahre)", book)
        Assert.Contains("10.05.1828 Oberdorf (Alter: 27 / 23)", book)
        OFB.DfOpt.chkCalcAgeDM.Checked = False
    End Sub
End Class
