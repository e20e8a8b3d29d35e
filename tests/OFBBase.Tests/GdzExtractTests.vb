' A .gdz made on Windows may hold its GEDCOM as "*.GED"; on a case-sensitive file system it is
' the one GEDCOM of the archive all the same. Its pictures in a sub folder are unpacked again
' beside an earlier gdztmp, as every tool does at its next start.
Public Class GdzExtractTests
    <Fact>
    Public Sub ExtractGedGdz_UpperCaseGedAndSubFolder_FoundAlsoTheSecondTime()
        Dim d As String = Path.Combine(Path.GetTempPath(), "Gdz Ordner " & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Path.Combine(d, "src", "Bilder"))
        File.WriteAllText(Path.Combine(d, "src", "Dorf Daten.GED"), "0 HEAD" & vbCrLf & "0 TRLR" & vbCrLf)
        File.WriteAllText(Path.Combine(d, "src", "Bilder", "Taufe.JPG"), "x")
        System.IO.Compression.ZipFile.CreateFromDirectory(Path.Combine(d, "src"), Path.Combine(d, "Dorf Daten.gdz"))
        Dim sGed As String = "", boGdz As Boolean
        For i As Integer = 1 To 2
            Assert.Equal("", ExtractGedGdz(Path.Combine(d, "Dorf Daten.gdz"), sGed, boGdz, {"0", "1", "2", "3"}))
        Next
        Assert.True(boGdz)
        Assert.Equal("Dorf Daten.GED", Path.GetFileName(sGed))
    End Sub
End Class
