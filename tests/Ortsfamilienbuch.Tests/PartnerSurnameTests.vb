' "Nachname des Partners ... erste/letzte" goes by date of marriage, also
' when the FAM records stand in another order in the file.
<Collection("OFB")>
Public Class PartnerSurnameTests

    <Fact>
    Public Sub PartnerSurname_FirstOrLastByMarriageDate()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("0 @S1@ SOUR"), {"0 @I5@ INDI", "1 NAME Karl /Weber/", "1 SEX M", "0 @F2@ FAM", "1 HUSB @I5@", "1 WIFE @I2@", "1 MARR", "2 DATE 1820"})
        OfbTests.UseGed(g)
        Dim p As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        For Each c As String() In {({"10", "Weber"}), ({"11", "Müller"})}
            File.WriteAllLines(p, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000010000000000", "grpMarNamMeth=1000;" & c(0), "txtMarNam=_HEIRATNAME", "grpStdDef=1101"})
            OFB.Ofd.TransOfdData("GedProfFile", p)
            Assert.True(f.ReadGed())
            Assert.Equal(c(1), OFB.sDaI(2, 1))
        Next
    End Sub
End Class
