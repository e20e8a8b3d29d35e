' A linked letter under a family's standard event (engagement) or a source citation starts its own line with
' "verlinkte Medien" in neuer Zeile, without the ", " before it. An OBJE record whose NOTE and SOUR point to records prepared after it: the book is
' written, the note labelled.
<Collection("OFB")>
Public Class ObjeRecordTests
    <Fact>
    Public Sub LinkedMediaOfFamilyStdEvent_OnNewLine()
        Dim e As String = File.ReadAllText(Path.Combine(MediaEntryTests.PictureBook("1 CHIL @I3@", {"1 ENGA", "2 PLAC Unterdorf", "2 OBJE", "3 FILE brief.pdf", "3 FORM pdf"}, 1,
            Sub(b)
                OFB.DfOpt.chkMedLnkEve.Checked = b : OFB.DfOpt.chkNewLineMed.Checked = b
                If b Then File.WriteAllBytes(Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "brief.pdf"), {1})
            End Sub), "dorf_e1_1.htm"))
        Assert.Contains("Unterdorf<br><a href=""med/brief.pdf""", e)
        ' The same under a source citation.
        e = File.ReadAllText(Path.Combine(MediaEntryTests.PictureBook("1 OCCU Bauer", {"1 SOUR @S1@", "2 PAGE S. 7", "2 OBJE", "3 FILE beleg.pdf", "3 FORM pdf"}, 1,
            Sub(b)
                OFB.DfOpt.chkMedSour.Checked = b : OFB.DfOpt.chkNewLineMed.Checked = b : OFB.DfOpt.chkQuelleP.Checked = b
                If b Then File.WriteAllBytes(Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "beleg.pdf"), {1})
            End Sub), "dorf_e1_1.htm"))
        Assert.Contains("S. 7<br>", e)
    End Sub

    <Fact>
    Public Sub ObjeRecord_NoteAndSourceReference()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.Insert(g.IndexOf("1 OCCU Bauer"), "1 OBJE @O1@")
        g.InsertRange(g.IndexOf("0 @S1@ SOUR"), {"0 @O1@ OBJE", "1 FILE Georg.jpg", "1 NOTE @N1@", "1 SOUR @S1@"})
        Dim out As String = OfbTests.UseGed(g), d As String = Path.GetDirectoryName(OfbTests.GedPath())
        File.WriteAllBytes(Path.Combine(d, "Georg.jpg"), {1, 2, 3})
        OFB.DfOpt.txtMedienVerz.Text = d : OFB.DfOpt.chkPeFoto.Checked = True
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            OFB.DfOpt.txtMedienVerz.Text = "" : OFB.DfOpt.chkPeFoto.Checked = False
        End Try
        Assert.Contains("<span class=""fn"">Bemerkung:</span>Dorfschulze 1840-1850", File.ReadAllText(Path.Combine(out, "dorf_e1_1.htm")))
    End Sub
End Class
