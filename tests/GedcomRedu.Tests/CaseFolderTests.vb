''' <summary>
''' Data in a folder whose name has capitals and a space (case-sensitive file system): the media
''' folder and the gdz folder are the ones beside the file, not their lower-cased names.
''' </summary>
<Collection("GedRed")>
Public Class CaseFolderTests

    <Fact>
    Public Sub MediaCopy_FolderWithCapitals_CopiesIntoMediaBesideFile()
        Dim d As String = Path.Combine(Fx.Dir(), "Mein Ordner")
        Directory.CreateDirectory(d)
        For Each s As String In {"test.ged", "test.gxpd"} : File.Copy(Path.Combine(d, "..", s), Path.Combine(d, s)) : Next
        File.WriteAllText(Path.Combine(d, "foto.jpg"), "x")
        Dim r As String = Fx.Redu(d, "SelectOpt=00000100000000000000;100;00;00;0", "ObjeOpt=1100100000;" & d & "/;")
        Assert.Contains("1 FILE foto.jpg", r)
        Assert.True(File.Exists(Path.Combine(d, "media", "foto.jpg")))
    End Sub

    <Fact>
    Public Sub DelGdzFold_FolderWithCapitals_IsDeleted()
        Dim f As GedRed = Fx.Form()
        Dim d As String = Path.Combine(Fx.Dir(), "Mein Gdz")
        Directory.CreateDirectory(d)
        Fx.C(Of RadioButton)(f, "rdbObjeT0").Checked = True
        GedRed.sGedFiNaM = Path.Combine(d, "test_red.ged")
        Fx.Click(f, "CmdDelGdzFold_Click")
        Assert.False(Directory.Exists(d))
    End Sub
End Class
