' Linked media "einsortiert bei Ereignis" stand beside their event: under BIRT and a person EVEN (on a new line
' when ticked), under MARR (after a comma); a picture under BIRT stays a picture, written once.
<Collection("OFB")>
Public Class EventLinkTests
    Private Shared Function Entry(at As String, obje() As String, newLine As Boolean) As String
        Return File.ReadAllText(Path.Combine(MediaEntryTests.PictureBook(at, obje, 1,
            Sub(b)
                OFB.DfOpt.chkMedLnkEve.Checked = b : OFB.DfOpt.chkNewLineMed.Checked = b AndAlso newLine
                For Each f As String In {"a.pdf", "b.pdf", "bild.jpg"} : File.WriteAllBytes(Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), f), {1}) : Next
            End Sub), "dorf_e1_1.htm"))
    End Function

    <Fact>
    Public Sub LinkedMediaOfEvents_BesideTheirEvent()
        Dim e As String = Entry("1 OCCU Bauer", {"2 OBJE", "3 FILE a.pdf", "2 OBJE", "3 FILE bild.jpg", "1 EVEN", "2 TYPE Hofkauf", "2 PLAC Unterdorf", "2 OBJE", "3 FILE b.pdf"}, True)
        Assert.Contains("S. 12<br><a href=""med/a.pdf""", e)
        Assert.Contains("Unterdorf<br><a href=""med/b.pdf""", e)
        Assert.Equal(1, RegularExpressions.Regex.Matches(e, "med/bild.jpg").Count)
        Assert.Contains("10.05.1828 Oberdorf, <a href=""med/a.pdf""", Entry("1 CHIL @I3@", {"2 OBJE", "3 FILE a.pdf"}, False))
    End Sub
End Class
