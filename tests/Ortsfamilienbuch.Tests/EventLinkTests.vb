' Linked media "einsortiert bei Ereignis" stand beside their event: under BIRT and a person EVEN (on a new line
' when ticked), under MARR (after a comma); a picture under BIRT stays a picture, written once. An OBJE record linked
' under MARR stands beside its event too, and a medium on a new line under DEAT follows the place without ", ".
<Collection("OFB")>
Public Class EventLinkTests
    Private Shared Function Entry(at As String, obje() As String, newLine As Boolean, Optional rec As Boolean = False) As String
        Return File.ReadAllText(Path.Combine(MediaEntryTests.PictureBook(at, obje, 1,
            Sub(b)
                OFB.DfOpt.chkMedLnkEve.Checked = b : OFB.DfOpt.chkNewLineMed.Checked = b AndAlso newLine
                For Each f As String In {"a.pdf", "b.pdf", "bild.jpg"} : File.WriteAllBytes(Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), f), {1}) : Next
                If Not (b AndAlso rec) Then Return
                Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
                g.InsertRange(g.Count - 1, {"0 @O1@ OBJE", "1 FILE a.pdf", "1 FORM pdf", "1 TITL Schein"})
                File.WriteAllLines(OfbTests.GedPath(), g)
            End Sub), "dorf_e1_1.htm"))
    End Function

    <Fact>
    Public Sub LinkedMediaOfEvents_BesideTheirEvent()
        Dim e As String = Entry("1 OCCU Bauer", {"2 OBJE", "3 FILE a.pdf", "2 OBJE", "3 FILE bild.jpg", "1 EVEN", "2 TYPE Hofkauf", "2 PLAC Unterdorf", "2 OBJE", "3 FILE b.pdf"}, True)
        Assert.Contains("S. 12<br><a href=""med/a.pdf""", e)
        Assert.Contains("Unterdorf<br><a href=""med/b.pdf""", e)
        Assert.Equal(1, RegularExpressions.Regex.Matches(e, "med/bild.jpg").Count)
        Assert.Contains("10.05.1828 Oberdorf, <a href=""med/a.pdf""", Entry("1 CHIL @I3@", {"2 OBJE", "3 FILE a.pdf"}, False))
        Assert.Contains("10.05.1828 Oberdorf, Schein:&nbsp;<a href=""med/a.pdf""", Entry("1 CHIL @I3@", {"2 OBJE @O1@"}, False, True))
        Assert.Contains("03.01.1870 Oberdorf<br><a href=""med/a.pdf""", Entry("1 NOTE @N1@", {"2 OBJE", "3 FILE a.pdf"}, True))
    End Sub
End Class
