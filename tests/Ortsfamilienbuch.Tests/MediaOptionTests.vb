' Media options: "Foto zeigen" without the link, width or height, pictures per row, "<" ">" restored in
' media texts, linked media of an event on a new line.
<Collection("OFB")>
Public Class MediaOptionTests
    ' The entry of Johann with the pictures obje (lines before at), the options opt(True) set for the run.
    Private Shared Function Entry(at As String, obje() As String, opt As Action(Of Boolean)) As String
        Return File.ReadAllText(Path.Combine(MediaEntryTests.PictureBook(at, obje, 1, opt), "dorf_e1_1.htm"))
    End Function

    ' The family event "Hofkauf" with a linked letter (media sorted in at the event), and a picture.
    Private Shared Function EventEntry(opt As Action(Of Boolean)) As String
        Return Entry("1 CHIL @I3@", {"1 EVEN", "2 TYPE Hofkauf", "2 NOTE Urkunde", "2 OBJE", "3 FILE brief.pdf", "3 FORM pdf", "3 TITL Brief <1>", "3 NOTE x <u>z</u>",
                                     "1 OBJE", "2 FILE a.jpg", "2 TITL A <i>x</i>", "2 NOTE n <b>y</b>"},
            Sub(b)
                OFB.DfOpt.chkMedLnkEve.Checked = b : opt(b)
                If b Then File.WriteAllBytes(Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "brief.pdf"), {1})
            End Sub)
    End Function

    <Theory>
    <InlineData(False, "colspan=3><img src=""med/a.jpg"" width=""120""")>
    <InlineData(True, "colspan=3><a href=""med/a.jpg"" target=""_blank""><img src=""med/a.jpg"" height=""120""")>
    Public Sub Picture_ShownWithOrWithoutLink_WidthOrHeight(withLink As Boolean, tag As String)
        Assert.Contains(tag, Entry("1 OCCU Bauer", {"1 OBJE", "2 FILE a.jpg"},
            Sub(b)
                OFB.DfOpt.rdbFotoAndLink.Checked = b AndAlso withLink : OFB.DfOpt.rdbFoto.Checked = Not OFB.DfOpt.rdbFotoAndLink.Checked
                OFB.DfOpt.rdbFotoHeight.Checked = OFB.DfOpt.rdbFotoAndLink.Checked : OFB.DfOpt.rdbFotoWidth.Checked = Not OFB.DfOpt.rdbFotoHeight.Checked
            End Sub))
    End Sub

    ' "Foto Höhe" comes back from the project file, which keeps only the flag of "Foto Breite".
    <Fact>
    Public Sub PhotoHeight_ReadFromProjectFile()
        OfbTests.Setup()
        OFB.Ofd.TransOfdData("MediaOpt2", New String("0"c, 27) & "¤120¤3")
        Assert.True(OFB.DfOpt.rdbFotoHeight.Checked)
        OFB.DfOpt.rdbFotoWidth.Checked = True
    End Sub

    <Theory>
    <InlineData(2, 2)>
    <InlineData(3, 1)>
    Public Sub Pictures_NewRowAfterCountPerRow(perRow As Integer, rows As Integer)
        Dim e As String = Entry("1 OCCU Bauer", {"1 OBJE", "2 FILE a.jpg", "1 OBJE", "2 FILE b.jpg", "1 OBJE", "2 FILE c.jpg"},
                                Sub(b) OFB.DfOpt.nudFotoAnzahl.Value = If(b, perRow, 3))
        Assert.Equal(rows, RegularExpressions.Regex.Matches(e, "colspan=3><img").Count)
    End Sub

    <Fact>
    Public Sub MediaTitlesAndNotes_RestoreLtGt()
        Dim e As String = EventEntry(Sub(b) OFB.DfOpt.chkFotRestZei.Checked = b)
        Assert.Contains("title=""A <i>x</i>""> , <span class=""fn"">Bemerkung:</span>n <b>y</b>", e)
        Assert.Contains("Brief <1>:&nbsp;<a href=""med/brief.pdf"" target=""_blank"">brief.pdf</a> , <span class=""fn"">Bemerkung:</span>x <u>z</u>", e)
        Assert.Contains("title=""A &lt;i&gt;x&lt;/i&gt;""", EventEntry(Sub(b) Return))
    End Sub

    <Fact>
    Public Sub LinkedMediaOfEvent_OnNewLine()
        Assert.Contains("Urkunde<br>Brief", EventEntry(Sub(b) OFB.DfOpt.chkNewLineMed.Checked = b))
        Assert.Contains("Urkunde, Brief", EventEntry(Sub(b) Return))
    End Sub
End Class
