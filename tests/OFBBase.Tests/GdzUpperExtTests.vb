' A .gdz made on Windows may hold its GEDCOM as "*.GED"; on a case-sensitive file system it is
' the one GEDCOM of the archive all the same.
Public Class GdzUpperExtTests
    <Fact>
    Public Sub ExtractGedGdz_GedWithUpperCaseExtension_IsFound()
        Dim d As String = Path.Combine(Path.GetTempPath(), "Gdz Ordner " & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Path.Combine(d, "src"))
        File.WriteAllText(Path.Combine(d, "src", "Dorf Daten.GED"), "0 HEAD" & vbCrLf & "0 TRLR" & vbCrLf)
        System.IO.Compression.ZipFile.CreateFromDirectory(Path.Combine(d, "src"), Path.Combine(d, "Dorf Daten.gdz"))
        Dim sGed As String = "", boGdz As Boolean
        Assert.Equal("", ExtractGedGdz(Path.Combine(d, "Dorf Daten.gdz"), sGed, boGdz, {"0", "1", "2", "3"}))
        Assert.True(boGdz)
        Assert.Equal("Dorf Daten.GED", Path.GetFileName(sGed))
    End Sub
End Class
