' Adoptive parents in the type-1 book (data protection of a new project on): Paul, child of Hans and Eva (F1),
' with his own F2; the lines given are Paul's adoption lines and those of his CHIL in F1.
<Collection("OFB")>
Public Class AdoptionParentsTests
    Private Shared Function Book(meth As String, indi() As String, chil() As String, Optional supp As Boolean = False) As String
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Eva /Berg/", "1 SEX F", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Paul /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 1830", "1 FAMS @F2@", "1 FAMC @F1@"}
        g.AddRange(indi) : g.AddRange({"0 @F2@ FAM", "1 HUSB @I3@", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@"})
        g.AddRange(chil) : g.Add("0 TRLR")
        Dim out As String = OfbTests.UseGed(g), ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000000000011000", "grpAdopMeth=" & meth, "grpStdDef=1110"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp)
        OFB.DfOpt.chkKiElBez.Checked = True : OFB.DfOpt.chkKiAdop.Checked = True : f.cmbOfbTyp.SelectedIndex = 0 : f.chkDprSupIndi.Checked = supp
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Return File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
    End Function

    Shared ReadOnly Adop() As String = {"1 ADOP", "2 DATE 1835", "2 FAMC @F1@", "3 ADOP HUSB"}

    ' INDI ADOP with FAMC and "3 ADOP HUSB" names the adoptive father; its FAMC row reaches the relations (method 1)
    ' also when the data protection pass has read the FAMC lines.
    <Fact>
    Public Sub IndiAdop_NamesAdoptiveFather()
        Dim b As String = Book("0100", Adop, {})
        Assert.Contains("Adoption:</span>&nbsp;adoptiert von Hans Kunz", b)
        Assert.Contains("1830, <span class=""fn"">adopted</span> Hans Kunz", b)
    End Sub

    ' Method 3 (CHIL 2 ADOP in the own family) gives a record without text: nothing follows the ADOP's date.
    <Fact>
    Public Sub ChilAdopOwnFamily_NoTrailingSeparator()
        Dim b As String = Book("0001", Adop, {"2 ADOP"})
        Assert.Contains("1835, <a href=""dorf_1.htm#i2"">", b)
        Assert.DoesNotContain("1835 und", b)
    End Sub

    ' Methods 1 (FAMC PEDI) and 2 (CHIL _FREL/_MREL) both ticked and both given: the relation is written once.
    <Fact>
    Public Sub FamcPediAndChilFrel_RelationOnce()
        Dim b As String = Book("0110", {"2 PEDI adopted"}, {"2 _FREL adopted", "2 _MREL adopted"})
        Assert.Contains("1830, <span class=""fn"">adopted</span>, <a href=""dorf_1.htm#i2"">", b)
        Assert.DoesNotContain("und <span class=""fn"">adopted", b)
    End Sub

    ' A family with one parent (Paul alone in F3): Rosa's relation by method 1 (FAMC row of her ADOP BOTH) names
    ' only Paul; a text for the missing mother stopped the book.
    <Fact>
    Public Sub OneParentFamily_RelationOfItsParentOnly()
        Dim b As String = Book("0100", {"1 FAMS @F3@", "0 @I4@ INDI", "1 NAME Rosa /Kunz/", "1 SEX F", "1 BIRT", "2 DATE 1860",
            "1 FAMC @F3@", "1 ADOP", "2 DATE 1865", "2 FAMC @F3@", "3 ADOP BOTH", "0 @F3@ FAM", "1 HUSB @I3@", "1 CHIL @I4@"}, {})
        Assert.Contains("1860, <span class=""fn"">adopted</span>  (diese Person), <span class=""fn"">Adoption:</span>&nbsp;adoptiert von Paul Kunz", b)
    End Sub

    ' Protected persons suppressed: Tom (born 1990) is removed; Rosa, read after him, keeps her FAMC relation.
    <Fact>
    Public Sub SuppressedPerson_NextChildKeepsItsRelation()
        Dim b As String = Book("0100", {"0 @I4@ INDI", "1 NAME Tom /Kunz/", "1 SEX M", "1 BIRT", "2 DATE 1990", "0 @I5@ INDI",
            "1 NAME Rosa /Kunz/", "1 SEX F", "1 BIRT", "2 DATE 1832", "1 FAMC @F1@", "2 PEDI foster"}, {"1 CHIL @I5@"}, True)
        Assert.Contains("1832, <span class=""fn"">foster</span>", b)
    End Sub
End Class
