' Photos shown as pictures stand where the photo radios say ("Fotos als Bilder"), not the radios of media as links.
<Collection("OFB")>
Public Class MediaPicPlaceTests

    <Fact>
    Public Sub PersonPicture_AtEndOfEntry_WhenPhotoRadioSaysEnd()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 OCCU Bauer"), {"1 OBJE", "2 FILE bild.jpg", "2 FORM jpg", "2 TITL Bild"})
        Dim out As String = OfbTests.UseGed(g), d As String = Path.GetDirectoryName(OfbTests.GedPath())
        File.WriteAllBytes(Path.Combine(d, "bild.jpg"), {1, 2, 3})
        OFB.DfOpt.txtMedienVerz.Text = d : OFB.DfOpt.chkPeFoto.Checked = True : OFB.DfOpt.rdbMedPicEnd.Checked = True
        f.cmbOfbTyp.SelectedIndex = 0
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            OFB.DfOpt.txtMedienVerz.Text = "" : OFB.DfOpt.chkPeFoto.Checked = False : OFB.DfOpt.rdbMedPicIF.Checked = True
        End Try
        Dim e As String = File.ReadAllText(Path.Combine(out, "dorf_e1_1.htm"))
        Assert.True(e.IndexOf("<img src=""med/bild.jpg""") > e.IndexOf("Maria"), e)
    End Sub

    ' The placement group (grpMedienAus) can be chosen once media are chosen.
    <Fact>
    Public Sub PlacementGroup_EnabledWithPhotos()
        OfbTests.Setup()
        OFB.DfOpt.chkPeFoto.Checked = True
        Try
            Assert.True(OFB.DfOpt.grpMedienAus.Enabled)
        Finally
            OFB.DfOpt.chkPeFoto.Checked = False
        End Try
    End Sub
End Class
