' Book type 9 writes a family picture ("after person/partner/family") after the closed family row, not inside its open cell.
<Collection("OFB")>
Public Class MediaType9Tests

    <Fact>
    Public Sub Type9_FamilyPictureAfterTheClosedRow()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 CHIL @I3@"), {"1 NOTE Hofübergabe", "1 OBJE", "2 FILE fam.jpg", "2 FORM jpg", "2 TITL Familie"})
        Dim out As String = OfbTests.UseGed(g), d As String = Path.GetDirectoryName(OfbTests.GedPath())
        File.WriteAllBytes(Path.Combine(d, "fam.jpg"), {1, 2, 3})
        OFB.DfOpt.txtMedienVerz.Text = d : OFB.DfOpt.chkPaFoto.Checked = True : f.cmbOfbTyp.SelectedIndex = 8
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            OFB.DfOpt.txtMedienVerz.Text = "" : OFB.DfOpt.chkPaFoto.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
        End Try
        Dim e As String = File.ReadAllText(Path.Combine(out, "dorf_e9_1.htm"))
        Assert.Contains("</td></tr><tr><td>&nbsp;</td><td colspan=3><a href=""med/fam.jpg""", e)
        Assert.DoesNotContain("</td></tr></td></tr>", e)
    End Sub
End Class
