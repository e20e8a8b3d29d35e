' Sources without a stray leading comma; single files in sub folders link each other through their folders.
<Collection("OFB")>
Public Class SourceLinkTests
    ' Peter (own source with only a title) marries Eva: entry 1 (parents) goes to 01/, entry 2 to 02/.
    ' Type 1: Peter's source text; types 1 and 9 (with sources as footnotes): every link and image of
    ' every single file resolves, and the footnote list holds a page citation without a comma.
    <Fact>
    Public Sub PersonSource_AndLinksAcrossSubFolders()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 OCCU Schmied"), {"1 SOUR @S1@", "1 FAMS @F2@"})
        g.InsertRange(g.Count - 1, {"0 @I5@ INDI", "1 NAME Eva /Weber/", "1 SEX F", "1 FAMS @F2@", "0 @F2@ FAM", "1 HUSB @I3@", "1 WIFE @I5@"})
        File.WriteAllLines(OfbTests.GedPath(), g)
        Dim out As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(out)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", out)
        f.chkEdInSd.Checked = True
        For Each t As Integer In {1, 9}
            f.cmbOfbTyp.SelectedIndex = t - 1 : f.chkDokSour.Checked = t = 9 : f.chkDokFuNo.Checked = t = 9
            Assert.True(f.AusgabeStart(), OFB.TssText())
            If t = 1 Then Assert.Contains("<span class=""fn"">Quelle:</span>Kirchenbuch Oberdorf</td>", File.ReadAllText(Path.Combine(out, "02", "dorf_e1_2.htm")))
            For Each p As String In Directory.GetFiles(out, "dorf_e" & t & "_*.htm", SearchOption.AllDirectories)
                For Each m As RegularExpressions.Match In RegularExpressions.Regex.Matches(File.ReadAllText(p), "(?:href|src)=""([^""#]+)")
                    Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(p), m.Groups(1).Value)), p & ": " & m.Value)
                Next
            Next
        Next
        Assert.Contains("<td><span class=""fn"">Fundstelle:</span>S. 12</td>", File.ReadAllText(Path.Combine(out, "dorf_s.htm")))
        f.chkEdInSd.Checked = False : f.chkDokSour.Checked = False : f.chkDokFuNo.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
    End Sub

    ' "Quellen neu nummerieren": sources numbered in the order of first use, alike in the entry and
    ' in the source list (sorted by the new numbers), each link landing on its source; no placeholder left.
    <Fact>
    Public Sub RenumberedSources_ByFirstUse()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.Insert(g.IndexOf("2 SOUR @S1@"), "2 SOUR @S2@")
        g.InsertRange(g.Count - 1, {"0 @S2@ SOUR", "1 TITL Taufregister"})
        File.WriteAllLines(OfbTests.GedPath(), g)
        Dim out As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(out)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", out)
        f.chkDokSour.Checked = True : f.chkSourRenum.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim book As String = File.ReadAllText(Path.Combine(out, "dorf_e1_1.htm")), list As String = File.ReadAllText(Path.Combine(out, "dorf_s.htm"))
        Assert.Contains("<a href=""dorf_s.htm#s1""><span class=""ref"">1</span></a>", book)
        Assert.Contains("<a href=""dorf_s.htm#s0""><span class=""ref"">2</span></a>", book)
        Assert.Contains("<a name=""s1""></a><span class=""ref"">1</span></td><td>Taufregister</td></tr>" & vbLf & "<tr><td style=""vertical-align:top""><a name=""s0""></a><span class=""ref"">2</span></td><td>Kirchenbuch Oberdorf", list.Replace(vbCrLf, vbLf))
        Assert.DoesNotContain(OFB.sRenS, book & list)
        f.chkDokSour.Checked = False : f.chkSourRenum.Checked = False
    End Sub
End Class
