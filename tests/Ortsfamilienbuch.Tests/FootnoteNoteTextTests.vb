' "Quellen zusätzlich als Fußnote": a note whose text only looks like a link to the source list (no number, no
' closing quote) is no source of the entry; the book is written and the entry's row lists its real source.
<Collection("OFB")>
Public Class FootnoteNoteTextTests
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
