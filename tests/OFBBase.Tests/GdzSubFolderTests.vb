' A .gdz with its pictures in a sub folder is unpacked again beside an earlier gdztmp, as every
' tool does at its next start.
Public Class GdzSubFolderTests
    <Fact>
    Public Sub ExtractGedGdz_SubFolderTwice_SecondSucceeds()
        Dim d As String = Path.Combine(Path.GetTempPath(), "gdzsub" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Path.Combine(d, "src", "Bilder"))
        File.WriteAllText(Path.Combine(d, "src", "Dorf.ged"), "0 HEAD" & vbCrLf & "0 TRLR" & vbCrLf)
        File.WriteAllText(Path.Combine(d, "src", "Bilder", "Taufe.JPG"), "x")
        System.IO.Compression.ZipFile.CreateFromDirectory(Path.Combine(d, "src"), Path.Combine(d, "Dorf.gdz"))
        Dim sGed As String = "", boGdz As Boolean
        Assert.Equal("", ExtractGedGdz(Path.Combine(d, "Dorf.gdz"), sGed, boGdz, {"0", "1", "2", "3"}))
        Assert.Equal("", ExtractGedGdz(Path.Combine(d, "Dorf.gdz"), sGed, boGdz, {"0", "1", "2", "3"}))
        Assert.Equal("Dorf.ged", Path.GetFileName(sGed))
    End Sub
End Class
