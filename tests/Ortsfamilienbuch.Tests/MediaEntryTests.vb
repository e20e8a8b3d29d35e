' A person's picture stands in the entry also when no child and no family medium follows it, and
' the alt/title text of a picture is the TITL itself, without a label or markup.
<Collection("OFB")>
Public Class MediaEntryTests

    ' The single file of the only entry, written with the person's picture titled "Bild" (childless: no CHIL).
    Private Shared Function Entry(childless As Boolean) As String
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 OCCU Bauer"), {"1 OBJE", "2 FILE bild.jpg", "2 FORM jpg", "2 TITL Bild"})
        If childless Then g.Remove("1 CHIL @I3@") : g.Remove("1 CHIL @I4@")
        Dim out As String = OfbTests.UseGed(g), d As String = Path.GetDirectoryName(OfbTests.GedPath())
        File.WriteAllBytes(Path.Combine(d, "bild.jpg"), {1, 2, 3})
        OFB.DfOpt.txtMedienVerz.Text = d : OFB.DfOpt.chkPeFoto.Checked = True : OFB.DfOpt.chkGesamtDat.Checked = False
        f.cmbOfbTyp.SelectedIndex = 0
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            OFB.DfOpt.txtMedienVerz.Text = "" : OFB.DfOpt.chkPeFoto.Checked = False : OFB.DfOpt.chkGesamtDat.Checked = True
        End Try
        Return File.ReadAllText(Path.Combine(out, "dorf_e1_1.htm"))
    End Function

    <Fact>
    Public Sub PersonPicture_WithoutChildrenOrFamilyMedia()
        Assert.Contains("<img src=""med/bild.jpg""", Entry(True))
    End Sub

    <Fact>
    Public Sub PictureTitle_PlainInAltAndTitle()
        Assert.Contains("alt=""Bild"" title=""Bild""", Entry(False))
    End Sub
End Class
