' Sources as end-note list with "zusätzlich als Fußnote" (chkDokFuNoEd): below each entry a row lists the
' sources cited in that entry in its single file (a citation with PAGE is a source of its own), each once, with the label of
' their links; without the option the entry is the same without that row. A note whose text only looks like a link
' to the source list (no number, no closing quote) is no source of the entry; the book is written.
<Collection("OFB")>
Public Class FootnoteEntryTests
    <Fact>
    Public Sub FootnoteRow_ListsTheEntrysSourcesOnce()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Johann /Huber/", "1 SEX M", "1 BIRT", "2 DATE 1 JAN 1800", "2 PLAC Oberdorf", "2 SOUR @S1@", "3 PAGE Seite 12",
            "1 DEAT", "2 DATE 2 FEB 1870", "2 SOUR @S2@", "1 OCCU Bauer", "2 SOUR @S2@", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Anna /Zeller/", "1 SEX F", "1 BIRT", "2 DATE 3 MAR 1805", "2 PLAC Oberdorf", "2 SOUR @S1@", "1 FAMS @F1@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 10 MAY 1828", "2 PLAC Oberdorf",
            "0 @S1@ SOUR", "1 TITL Kirchenbuch", "0 @S2@ SOUR", "1 TITL Grabstein", "0 TRLR"})
        f.chkDokSour.Checked = True : f.chkDokFuNo.Checked = True
        Dim e As New List(Of String)
        For Each t As Integer In {1, 9}
            For Each ed As Boolean In {True, False}
                f.chkDokFuNoEd.Checked = ed : f.cmbOfbTyp.SelectedIndex = t - 1
                Assert.True(f.AusgabeStart(), OFB.TssText())
                e.Add(File.ReadAllText(Path.Combine(out, "dorf_e" & t & "_1.htm")))
                Assert.DoesNotContain("class=""fuz""", File.ReadAllText(Path.Combine(out, "dorf_" & t & ".htm")))
            Next
        Next
        f.chkDokFuNoEd.Checked = False : f.chkDokSour.Checked = False : f.chkDokFuNo.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
        For i As Integer = 0 To 2 Step 2
            Assert.Contains("<span class=""fuz""><span class=""ref"">S1</span> <span class=""fn"">Fundstelle:</span>Seite 12<br><span class=""ref"">S2</span> Grabstein<br><span class=""ref"">S1</span> Kirchenbuch</span>", e(i))
            Assert.Equal(e(i + 1), Text.RegularExpressions.Regex.Replace(e(i), "<tr><td>&nbsp;</td><td colspan=""\d""><span class=""fuz"">.*?</span></td></tr>\r?\n", ""))
        Next
    End Sub

    <Fact>
    Public Sub NoteLikeSourceLink_NoCrash()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Johann /Huber/", "1 SEX M", "1 BIRT", "2 DATE 1 JAN 1800", "2 SOUR @S1@", "1 NOTE siehe dorf_s.htm#sA"" und dorf_s.htm#s9"" und dorf_s.htm#s", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Anna /Zeller/", "1 SEX F", "1 FAMS @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "0 @S1@ SOUR", "1 TITL Kirchenbuch", "0 TRLR"})
        f.chkDokSour.Checked = True : f.chkDokFuNo.Checked = True : f.chkDokFuNoEd.Checked = True : f.cmbOfbTyp.SelectedIndex = 0
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.Contains("<span class=""fuz""><span class=""ref"">S1</span> Kirchenbuch</span>", File.ReadAllText(Path.Combine(out, "dorf_e1_1.htm")))
        f.chkDokFuNoEd.Checked = False : f.chkDokSour.Checked = False : f.chkDokFuNo.Checked = False
    End Sub
End Class
