' A family EVEN with its TYPE (an engagement) is read into the family's events (column 9).
<Collection("OFB")>
Public Class FamilyEventTests
    <Fact>
    Public Sub TypedFamilyEvent_ReadIntoTheFamilyEvents()
        Dim f As OFB = OfbTests.Setup()
        Dim g As List(Of String) = File.ReadAllLines(OfbTests.GedPath()).ToList
        g.InsertRange(g.IndexOf("1 CHIL @I3@"), {"1 EVEN", "2 TYPE Verlobung", "2 DATE 2 JAN 1828", "2 PLAC Unterdorf"})
        File.WriteAllLines(OfbTests.GedPath(), g)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath())
        Assert.True(f.ReadGed(), OFB.TssText())
        Assert.Contains("Verlobung", OFB.sDaF(9, 0))
        Assert.Contains("02.01.1828, Unterdorf", OFB.sDaF(9, 0))
    End Sub
End Class
