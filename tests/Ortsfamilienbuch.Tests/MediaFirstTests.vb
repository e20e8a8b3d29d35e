' The first picture of a run finds the entry's media table made by the GEDCOM read instead of stopping the book.
<Collection("OFB")>
Public Class MediaFirstTests

    <Fact>
    Public Sub FirstPicture_WrittenIntoEntry()
        Dim f As OFB = OfbTests.Setup()
        OFB.iMaxMed = 0 : OFB.sMed = Nothing ' as at the program's start
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 OCCU Bauer"), {"1 OBJE", "2 FILE bild.jpg", "2 FORM jpg"})
        Dim out As String = OfbTests.UseGed(g), d As String = Path.GetDirectoryName(OfbTests.GedPath())
        File.WriteAllBytes(Path.Combine(d, "bild.jpg"), {1, 2, 3})
        OFB.DfOpt.txtMedienVerz.Text = d : OFB.DfOpt.chkPeFoto.Checked = True
        f.cmbOfbTyp.SelectedIndex = 0
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            OFB.DfOpt.txtMedienVerz.Text = "" : OFB.DfOpt.chkPeFoto.Checked = False
        End Try
        Assert.Contains("<img src=""med/bild.jpg""", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
    End Sub
End Class
