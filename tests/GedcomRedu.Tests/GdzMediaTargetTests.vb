''' <summary>
''' A .gdz input with media copied into an existing folder of the user: the folder keeps its
''' files, and the new archive holds the reduced GEDCOM with the copied media.
''' </summary>
<Collection("GedRed")>
Public Class GdzMediaTargetTests
    <Fact>
    Public Sub GdzInput_MediaToExistingFolder_KeepsFolder()
        Dim d As String = Fx.Dir(), t As String = Path.Combine(d, "Eigen")
        Directory.CreateDirectory(t) : File.WriteAllText(Path.Combine(t, "Notiz.txt"), "meine")
        Directory.CreateDirectory(Path.Combine(d, "z")) : File.Copy(Path.Combine(d, "test.ged"), Path.Combine(d, "z", "test.ged"))
        File.WriteAllText(Path.Combine(d, "z", "foto.jpg"), "x")
        Compression.ZipFile.CreateFromDirectory(Path.Combine(d, "z"), Path.Combine(d, "test.gdz"))
        Fx.Redu(d, "GedFile=" & Path.Combine(d, "test.gdz"), "SelectOpt=00000100000000000000;100;00;00;0", "ObjeOpt=1001100000;;" & t & "/")
        Assert.Equal({"Notiz.txt", "foto.jpg"}, Directory.GetFiles(t).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray)
        Using z = Compression.ZipFile.OpenRead(Path.Combine(d, "test_red.gdz"))
            Assert.Equal({"foto.jpg", "test.ged"}, z.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray)
        End Using
    End Sub
End Class
