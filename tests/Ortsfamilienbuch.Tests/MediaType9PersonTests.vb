' Book type 9 writes a person's picture ("after person/partner/family") after the family row also when no family has media.
<Collection("OFB")>
Public Class MediaType9PersonTests

    <Fact>
    Public Sub Type9_PersonPictureBeforeTheChildren_WithoutFamilyMedia()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 OCCU Bauer"), {"1 OBJE", "2 FILE bild.jpg", "2 FORM jpg", "2 TITL Bild"})
        Dim out As String = OfbTests.UseGed(g), d As String = Path.GetDirectoryName(OfbTests.GedPath())
        File.WriteAllBytes(Path.Combine(d, "bild.jpg"), {1, 2, 3})
        OFB.DfOpt.txtMedienVerz.Text = d : OFB.DfOpt.chkPeFoto.Checked = True : f.cmbOfbTyp.SelectedIndex = 8
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            OFB.DfOpt.txtMedienVerz.Text = "" : OFB.DfOpt.chkPeFoto.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
        End Try
        Dim e As String = File.ReadAllText(Path.Combine(out, "dorf_e9_1.htm"))
        Assert.InRange(e.IndexOf("<img src=""med/bild.jpg"""), 0, e.IndexOf("Peter"))
    End Sub
End Class
