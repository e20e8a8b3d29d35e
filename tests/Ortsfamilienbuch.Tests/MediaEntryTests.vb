' Pictures in the entries: the first picture of a run, names with capitals (linked and copied as they are), a person's
' picture also without children or family media, plain alt/title, placement by the photo radios, type 9 rows.
<Collection("OFB")>
Public Class MediaEntryTests
    Shared ReadOnly Pic() As String = {"1 OBJE", "2 FILE bild.jpg", "2 FORM jpg", "2 TITL Bild"}

    ' Writes the test GEDCOM with the picture lines obje before line "at" (lines drop left out), each FILE as a small
    ' file beside it, the media folder set, person (or partner) photos on, then the book of type typ with the options
    ' opt(True), undone by opt(False); returns the output folder.
    Friend Shared Function PictureBook(at As String, obje() As String, typ As Integer, Optional opt As Action(Of Boolean) = Nothing,
                                       Optional partner As Boolean = False, Optional drop() As String = Nothing) As String
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf(at), obje)
        If drop IsNot Nothing Then g.RemoveAll(Function(l) drop.Contains(l))
        Dim out As String = OfbTests.UseGed(g), d As String = Path.GetDirectoryName(OfbTests.GedPath())
        For Each l As String In obje.Where(Function(x) x.StartsWith("2 FILE "))
            Dim p As String = Path.Combine(d, l.Substring(7))
            Directory.CreateDirectory(Path.GetDirectoryName(p)) : File.WriteAllBytes(p, {1, 2, 3})
        Next
        Dim box As CheckBox = If(partner, OFB.DfOpt.chkPaFoto, OFB.DfOpt.chkPeFoto)
        OFB.DfOpt.txtMedienVerz.Text = d : box.Checked = True : f.cmbOfbTyp.SelectedIndex = typ - 1
        If opt IsNot Nothing Then opt(True)
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            OFB.DfOpt.txtMedienVerz.Text = "" : box.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
            If opt IsNot Nothing Then opt(False)
        End Try
        Return out
    End Function

    ' The single file of the only entry (Gesamtdatei off), with the person's picture titled "Bild" (childless: no CHIL).
    Private Shared Function Entry(childless As Boolean) As String
        Return File.ReadAllText(Path.Combine(PictureBook("1 OCCU Bauer", Pic, 1, Sub(b) OFB.DfOpt.chkGesamtDat.Checked = Not b,
                                                         drop:=If(childless, {"1 CHIL @I3@", "1 CHIL @I4@"}, {})), "dorf_e1_1.htm"))
    End Function

    ' The first picture of a run (media table as at the program's start) finds the entry's media table made by the
    ' GEDCOM read instead of stopping the book.
    <Fact>
    Public Sub FirstPicture_WrittenIntoEntry()
        Dim out As String = PictureBook("1 OCCU Bauer", {"1 OBJE", "2 FILE bild.jpg", "2 FORM jpg"}, 1,
                                        Sub(b) If b Then OFB.iMaxMed = 0 : OFB.sMed = Nothing)
        Assert.Contains("<img src=""med/bild.jpg""", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
    End Sub

    ' Folder and file names with capitals (case-sensitive file system) keep their name: linked and copied into med.
    <Fact>
    Public Sub Picture_NameWithCapitals_LinkedAndCopied()
        Dim out As String = PictureBook("1 OCCU Bauer", {"1 OBJE", "2 FILE Bilder/Hans Muster.JPG", "2 FORM jpg"}, 1)
        Assert.Contains("<img src=""med/Hans Muster.JPG""", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
        Assert.True(File.Exists(Path.Combine(out, "med", "Hans Muster.JPG")))
    End Sub

    <Fact>
    Public Sub PersonPicture_WithoutChildrenOrFamilyMedia()
        Assert.Contains("<img src=""med/bild.jpg""", Entry(True))
    End Sub

    <Fact>
    Public Sub PictureTitle_PlainInAltAndTitle()
        Assert.Contains("alt=""Bild"" title=""Bild""", Entry(False))
    End Sub

    ' Photos shown as pictures stand where the photo radios say ("Fotos als Bilder"), not the radios of media as links.
    <Fact>
    Public Sub PersonPicture_AtEndOfEntry_WhenPhotoRadioSaysEnd()
        Dim out As String = PictureBook("1 OCCU Bauer", Pic, 1, Sub(b) If b Then OFB.DfOpt.rdbMedPicEnd.Checked = True Else OFB.DfOpt.rdbMedPicIF.Checked = True)
        Dim e As String = File.ReadAllText(Path.Combine(out, "dorf_e1_1.htm"))
        Assert.True(e.IndexOf("<img src=""med/bild.jpg""") > e.IndexOf("Maria"), e)
    End Sub

    ' Type 9 writes a family picture after the closed family row, not inside its open cell, and a person's picture
    ' after the family row also when no family has media.
    <Fact>
    Public Sub Type9_FamilyPictureAfterTheClosedRow()
        Dim out As String = PictureBook("1 CHIL @I3@", {"1 NOTE Hofübergabe", "1 OBJE", "2 FILE fam.jpg", "2 FORM jpg", "2 TITL Familie"}, 9, partner:=True)
        Dim e As String = File.ReadAllText(Path.Combine(out, "dorf_e9_1.htm"))
        Assert.Contains("</td></tr><tr><td>&nbsp;</td><td colspan=3><img src=""med/fam.jpg""", e)
        Assert.DoesNotContain("</td></tr></td></tr>", e)
    End Sub

    <Fact>
    Public Sub Type9_PersonPictureBeforeTheChildren_WithoutFamilyMedia()
        Dim e As String = File.ReadAllText(Path.Combine(PictureBook("1 OCCU Bauer", Pic, 9), "dorf_e9_1.htm"))
        Assert.InRange(e.IndexOf("<img src=""med/bild.jpg"""), 0, e.IndexOf("Peter"))
    End Sub
End Class
