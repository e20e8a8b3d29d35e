' Pictures of partners and families stand after the closed row of their own partner, the note of a
' medium is labelled as note, and the complete file links pictures without the "../" of single files in sub folders.
<Collection("OFB")>
Public Class MediaPartnerTests

    ' Johann (picture johann.jpg) married Anna (anna.jpg; family picture fam.jpg) and Eva (eva.jpg); type 1.
    ' Returns the output folder.
    Private Shared Function Book(Optional link As Boolean = False, Optional subDirs As Boolean = False) As String
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        ' Johann's picture with its note "Notiz Johann" goes before his occupation, and a second
        ' FAMS @F2@ gives him a second partner row.
        g.InsertRange(g.IndexOf("1 OCCU Bauer"), {"1 OBJE", "2 FILE johann.jpg", "2 FORM jpg", "2 TITL Johann", "2 NOTE Notiz Johann", "1 FAMS @F2@"})
        g.InsertRange(g.IndexOf("1 NOTE Tochter des Müllers"), {"1 OBJE", "2 FILE anna.jpg", "2 FORM jpg", "2 TITL Anna"})
        g.InsertRange(g.IndexOf("1 CHIL @I3@"), {"1 OBJE", "2 FILE fam.jpg", "2 FORM jpg", "2 TITL Familie"})
        ' Eva and family F2 are inserted before the source record; the tests expect F2 as partner
        ' row "2)" after Anna's family.
        g.InsertRange(g.IndexOf("0 @S1@ SOUR"), {"0 @I5@ INDI", "1 NAME Eva /Weber/", "1 SEX F", "1 OBJE", "2 FILE eva.jpg", "2 FORM jpg", "2 TITL Eva", "1 FAMS @F2@",
            "0 @F2@ FAM", "1 HUSB @I1@", "1 WIFE @I5@", "1 MARR", "2 DATE 1850"})
        Dim out As String = OfbTests.UseGed(g), d As String = Path.GetDirectoryName(OfbTests.GedPath())
        ' Each picture gets a small three-byte file in the GEDCOM's folder, which is set as media
        ' folder below, so the run can copy it into med.
        For Each n As String In {"johann", "anna", "eva", "fam"} : File.WriteAllBytes(Path.Combine(d, n & ".jpg"), {1, 2, 3}) : Next
        Dim D0 As FrmDatenfelder = OFB.DfOpt
        D0.txtMedienVerz.Text = d : D0.chkPeFoto.Checked = True : D0.chkPaFoto.Checked = True
        ' Link mode is used only by MediaNote_LabelledAsNote.
        If link Then D0.rdbFotoLink.Checked = True
        f.chkEdInSd.Checked = subDirs : f.cmbOfbTyp.SelectedIndex = 0
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            ' Reset in Finally, so the shared data-field window is back to no photos and rdbFoto
            ' even when the book fails.
            D0.txtMedienVerz.Text = "" : D0.chkPeFoto.Checked = False : D0.chkPaFoto.Checked = False : D0.rdbFoto.Checked = True : f.chkEdInSd.Checked = False
        End Try
        Return out
    End Function

    <Fact>
    Public Sub PartnerPictures_AfterTheirOwnPartnerRow()
        Dim e As String = File.ReadAllText(Path.Combine(Book(), "dorf_e1_1.htm"))
        ' Anna's picture must stand before the row of the second partner, Eva's after it.
        Dim i2 As Integer = e.IndexOf("<td>2)</td>")
        Assert.InRange(e.IndexOf("<img src=""med/anna.jpg"""), 0, i2)
        Assert.True(e.IndexOf("<img src=""med/eva.jpg""") > i2)
    End Sub

    <Fact>
    Public Sub FamilyPicture_AfterClosedPartnerRow()
        Dim e As String = File.ReadAllText(Path.Combine(Book(), "dorf_e1_1.htm"))
        ' The family picture opens its own row after the marriage line of Anna's family has closed
        ' its cell and row.
        Assert.Contains("10.05.1828 Oberdorf</td></tr><tr><td>&nbsp;</td><td colspan=3><img src=""med/fam.jpg""", e)
        Assert.DoesNotContain("</td></tr></td></tr>", e)
    End Sub

    <Fact>
    Public Sub MediaNote_LabelledAsNote()
        Assert.Contains("<span class=""fn"">Bemerkung:</span>Notiz Johann", File.ReadAllText(Path.Combine(Book(link:=True), "dorf_e1_1.htm")))
    End Sub

    <Fact>
    Public Sub CompleteFile_PicturePathWithoutSubFolderPrefix()
        ' With chkEdInSd the single files go into sub folder 01 and link pictures with "../",
        ' while the complete file dorf_1.htm in the output folder links without it.
        Dim out As String = Book(subDirs:=True)
        Assert.Contains("<img src=""med/johann.jpg""", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
        Assert.Contains("<img src=""../med/johann.jpg""", File.ReadAllText(Path.Combine(out, "01", "dorf_e1_1.htm")))
    End Sub
End Class
