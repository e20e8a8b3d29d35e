' A picture whose folder and file names have capitals (case-sensitive file system) keeps its name:
' the entry links to it and the copy into the book's med folder finds it.
<Collection("OFB")>
Public Class MediaCaseTests

    <Fact>
    Public Sub Picture_NameWithCapitals_LinkedAndCopied()
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 OCCU Bauer"), {"1 OBJE", "2 FILE Bilder/Hans Muster.JPG", "2 FORM jpg"})
        Dim out As String = OfbTests.UseGed(g), d As String = Path.GetDirectoryName(OfbTests.GedPath())
        Directory.CreateDirectory(Path.Combine(d, "Bilder"))
        File.WriteAllBytes(Path.Combine(d, "Bilder", "Hans Muster.JPG"), {1, 2, 3})
        Dim D0 As FrmDatenfelder = OFB.DfOpt
        D0.txtMedienVerz.Text = d : D0.chkPeFoto.Checked = True
        f.cmbOfbTyp.SelectedIndex = 0
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            D0.txtMedienVerz.Text = "" : D0.chkPeFoto.Checked = False
        End Try
        Assert.Contains("<img src=""med/Hans Muster.JPG""", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
        Assert.True(File.Exists(Path.Combine(out, "med", "Hans Muster.JPG")))
    End Sub
End Class
