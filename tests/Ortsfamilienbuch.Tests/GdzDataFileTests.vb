' A .gdz data file (GEDCOM and its pictures, zipped) is unpacked and read: its pictures come from the archive; a
' .gdz without GEDCOM gives the archive message. The note of an OBJE record is labelled like the others.
<Collection("OFB")>
Public Class GdzDataFileTests
    Private Shared f As OFB

    Private Shared Function Gdz(g As IEnumerable(Of String)) As String
        f = OfbTests.Setup()
        Dim d As String = Path.GetDirectoryName(OfbTests.GedPath()), src As String = Path.Combine(d, "src")
        Directory.CreateDirectory(Path.Combine(src, "Bilder"))
        If g IsNot Nothing Then File.WriteAllLines(Path.Combine(src, "dorf.ged"), g)
        File.WriteAllBytes(Path.Combine(src, "Bilder", "Georg.jpg"), {1, 2, 3})
        Compression.ZipFile.CreateFromDirectory(src, Path.Combine(d, "dorf.gdz"))
        Return Path.Combine(d, "dorf.gdz")
    End Function

    <Fact>
    Public Sub Gdz_PicturesFromArchive_RecordNoteLabelled()
        OfbTests.Setup() ' the standard GEDCOM, not one an earlier test left
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.Insert(g.IndexOf("1 OCCU Bauer"), "1 OBJE @O1@")
        g.InsertRange(g.IndexOf("0 TRLR"), {"0 @O1@ OBJE", "1 FILE Bilder\Georg.jpg", "2 FORM jpg", "2 TITL Georg", "1 NOTE mit Rosen"})
        Dim gz As String = Gdz(g), out As String = Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(gz), "out")).FullName
        OFB.Ofd.TransOfdData("DataFile", gz) : OFB.Ofd.TransOfdData("DataFile", gz) ' taken twice
        Assert.EndsWith("dorf.ged", OFB.sGedFile) ' the archive's GEDCOM, not the archive read as text
        OFB.Ofd.TransOfdData("OutPath", out) : OFB.DfOpt.chkPeFoto.Checked = True
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            OFB.DfOpt.chkPeFoto.Checked = False
        End Try
        Dim e As String = File.ReadAllText(Path.Combine(out, "dorf_e1_1.htm"))
        Assert.Contains("<img src=""med/Georg.jpg""", e)
        Assert.True(File.Exists(Path.Combine(out, "med", "Georg.jpg")))
        Assert.Contains("<span class=""fn"">Bemerkung:</span>mit Rosen", e)
    End Sub

    <Fact>
    Public Sub Gdz_WithoutGedcom_ArchiveMessage()
        Dim gz As String = Gdz(Nothing)
        OFB.Ofd.TransOfdData("DataFile", gz)
        Assert.Equal("Das gdz-Archiv enthält 0 ged-Dateien (erwartet: genau eine).", OFB.TssText())
    End Sub
End Class
