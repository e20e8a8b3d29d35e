' Sources as footnotes list: a citation with PAGE ("2 SOUR @S1@" / "3 PAGE S. 12" of the test GEDCOM)
' becomes a source record of its own (GedEin: "@SU_X<n>_S1@").
<Collection("OFB")>
Public Class SourceLabelTests
    Private Shared Function Run(f As OFB, t As Integer) As String
        Dim out As String = OfbTests.UseGed(File.ReadAllLines(OfbTests.GedPath()))
        f.cmbOfbTyp.SelectedIndex = t - 1 : f.chkDokSour.Checked = True : f.chkDokFuNo.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        f.chkDokSour.Checked = False : f.chkDokFuNo.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
        Return out
    End Function

    ' Entry and source list show the source's own label "S1", as for a citation without PAGE.
    <Fact>
    Public Sub CitationWithPage_LabelledBySourceId()
        Dim f As OFB = OfbTests.Setup()
        For Each t As Integer In {1, 9}
            Dim out As String = Run(f, t)
            Assert.Contains("<a href=""dorf_s.htm#s1""><span class=""ref"">S1</span></a>", File.ReadAllText(Path.Combine(out, "dorf_e" & t & "_1.htm")))
            Assert.Contains("<a name=""s1""></a><span class=""ref"">S1</span></td>", File.ReadAllText(Path.Combine(out, "dorf_s.htm")))
        Next
    End Sub

End Class
