' The person list's frame page vf<typ>_all.htm is written only with that list (chkDokPerson), so no
' page of the book, in types 1-9, links (href, frame src) to a page not written.
<Collection("OFB")>
Public Class IndexFrameLinkTests
    <Fact>
    Public Sub IndexPages_LinkOnlyWrittenPages()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed(File.ReadAllLines(OfbTests.GedPath()))
        Dim dead As New List(Of String)
        For t As Integer = 1 To 10
            For Each x As String In Directory.GetFiles(out) : File.Delete(x) : Next
            f.cmbOfbTyp.SelectedIndex = Math.Min(t, 9) - 1 : f.chkDokPerson.Checked = t = 10
            If t >= 4 AndAlso t <= 8 Then ProbandTypeTests.Proband("peter", "müller")
            Assert.True(f.AusgabeStart(), OFB.TssText())
            Assert.Equal(t = 10, File.Exists(Path.Combine(out, "vf9_all.htm")))
            For Each p As String In Directory.GetFiles(out, "*.htm*")
                For Each m As RegularExpressions.Match In RegularExpressions.Regex.Matches(File.ReadAllText(p), "(?:href|src)=""([^""#:]+\.html?) *[""#]")
                    If Not File.Exists(Path.Combine(out, m.Groups(1).Value)) Then dead.Add(t & ":" & Path.GetFileName(p) & "->" & m.Groups(1).Value)
                Next
            Next
        Next
        f.cmbOfbTyp.SelectedIndex = 0 : f.chkDokPerson.Checked = False
        Assert.True(dead.Count = 0, String.Join(" ", dead.Distinct()))
    End Sub
End Class
