' Profile-defined tags of an .ogp (as OFB-GedcomProfil writes it) read into the type-1 book entry.
<Collection("OFB")>
Public Class ProfileTests
    <Fact>
    Public Sub ProfileTags_ReadIntoEntryAndDroppedWithProfile()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        ' Inserts the profile tags before the shared GEDCOM's "1 OCCU Bauer" line, so that line
        ' must exist. If it did not, IndexOf would give -1 and InsertRange would throw.
        g.InsertRange(g.IndexOf("1 OCCU Bauer"), {"1 _HOF Meierhof", "1 _HEIM", "2 PLAC Bern", "1 _ZUNFT Bäcker", "1 _PATE Hans Kunz"})
        ' Placing the tag right after the WIFE line makes _EHEV a tag of the family record.
        g.Insert(g.IndexOf("1 WIFE @I2@") + 1, "1 _EHEV Vertrag 1828")
        File.WriteAllLines(OfbTests.GedPath(), g)
        Dim dir As String = Path.GetDirectoryName(OfbTests.GedPath()), ogp As String = Path.Combine(dir, "dorf.ogp"), out As String = Directory.CreateDirectory(Path.Combine(dir, "out")).FullName
        ' Maps farm name to _HOF, home place to the PLAC of _HEIM, and two special groups to _PATE
        ' and _EHEV. It also adds _ZUNFT as an extra person attribute labelled Zunft.
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=001000001000001", "grpBueOrtMeth=01000", "txtBueOrt=;_HEIM;;;",
                                 "grpHofNamMeth=10000", "txtHofNam=_HOF;;;;", "grpSpGp=1000000001000000", "txtSpGp1=_PATE;;Pate", "txtSpGp2=_EHEV;;Ehevertrag",
                                 "grpStdDef=1101", "Tag1AddIattr=_ZUNFT;Zunft"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp) : OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", out)
        OFB.DfOpt.chkHofname.Checked = True : OFB.DfOpt.chkBuergOrt.Checked = True : OFB.DfOpt.chkSpGrpPers.Checked = True : OFB.DfOpt.chkSpGrpEhe.Checked = True : OFB.DfOpt.chkGesamtDat.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim book As String = File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
        For Each s As String In {"Meierhof", "Bern", "Hans Kunz", "Vertrag 1828", "Zunft:</span>Bäcker"}
            Assert.Contains(s, book)
        Next
        ' The test expects the log not to name _HOF once the profile covers that tag.
        Assert.DoesNotContain("_HOF", File.ReadAllText(Path.Combine(dir, "dorf.log")))
        ' Overwrites the same profile file with all special definitions off. The second run must
        ' drop Meierhof, so the profile is expected to be read again on each AusgabeStart.
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000000000000000", "grpStdDef=1101"})
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.DoesNotContain("Meierhof", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
    End Sub

    ' Non-marital union method 4 with a value of one field only, as a hand-written profile has it.
    <Fact>
    Public Sub NonMaritalMethod4_ShortValue_ProfileRead()
        Dim f As OFB = OfbTests.Setup()
        Dim ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        ' txtNonMar carries a single field here, where a written profile such as the one in
        ' PartnershipSignTests has five.
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000001000000000", "grpNonMarMeth=0001", "txtNonMar=_STAT PARTNER", "grpStdDef=1101"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp) : OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath())
        Assert.True(f.ReadGed(), OFB.TssText())
        ' ReadGed must succeed and count the four persons of the shared test GEDCOM.
        Assert.Equal(4, OFB.iAnzP)
    End Sub
End Class
