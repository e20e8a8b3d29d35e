' The source list sorted by id sorts by the label shown (S1), so the
' rows of S1's page citations stand beside S1, not after the other ids.
<Collection("OFB")>
Public Class SourceListSortTests
    <Fact>
    Public Sub SourceList_PageCitationsSortedByTheirLabel()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 OCCU Bauer"), {"1 SOUR @S1@", "1 SOUR @S2@"})
        g.InsertRange(g.Count - 1, {"0 @S2@ SOUR", "1 TITL Taufregister"})
        Dim out As String = OfbTests.UseGed(g)
        f.chkDokSour.Checked = True : f.chkDokFuNo.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        f.chkDokSour.Checked = False : f.chkDokFuNo.Checked = False
        Dim l As String = File.ReadAllText(Path.Combine(out, "dorf_s.htm"))
        Dim i As Integer = l.IndexOf("<span class=""ref"">S1</span></td><td><span class=""fn"">Fundstelle:</span>S. 12")
        Assert.InRange(i, 0, l.IndexOf("Taufregister"))
    End Sub
End Class
