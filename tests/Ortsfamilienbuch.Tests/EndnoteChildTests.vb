' Sources as end-note list, type 4: a child without entry (Maria, Peter's sister) is written with the
' citation of her birth; the list holds that citation, so its link is not dead.
<Collection("OFB")>
Public Class EndnoteChildTests
    <Fact>
    Public Sub Type4_ChildCitationLinkedStandsInTheList()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("2 DATE 17 AUG 1833") + 2, {"2 SOUR @S1@", "3 PAGE S. 40"})
        Dim out As String = OfbTests.UseGed(g)
        f.cmbOfbTyp.SelectedIndex = 3 : f.chkDokSour.Checked = True : f.chkDokFuNo.Checked = True
        ProbandTypeTests.Proband("peter", "müller")
        Assert.True(f.AusgabeStart(), OFB.TssText())
        f.chkDokSour.Checked = False : f.chkDokFuNo.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
        Dim l As String = File.ReadAllText(Path.Combine(out, "dorf_s.htm")), n As Integer = 0
        Assert.Contains("S. 40", l)
        For Each e As String In Directory.GetFiles(out, "dorf_e4_*.htm")
            For Each m As RegularExpressions.Match In RegularExpressions.Regex.Matches(File.ReadAllText(e), "dorf_s\.htm#(s\d+)")
                Assert.Contains("<a name=""" & m.Groups(1).Value & """>", l) : n += 1
            Next
        Next
        Assert.True(n > 1)
    End Sub
End Class
