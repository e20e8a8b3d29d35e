''' <summary>
''' A target folder typed in another case than the source folder is another folder on a
''' case-sensitive file system: the media are copied into it. Where it opens as the source
''' folder itself (MONO_IOMAP), no picture is copied onto itself.
''' </summary>
<Collection("GedRed")>
Public Class CaseTargetTests
    <Fact>
    Public Sub MediaCopy_TargetDiffersOnlyInCase_IsCopied()
        Dim b As String = Fx.Dir(), d As String = Path.Combine(b, "Mein Ordner"), t As String = Path.Combine(b, "mein ordner")
        Directory.CreateDirectory(d)
        For Each s As String In {"test.ged", "test.gxpd"} : File.Copy(Path.Combine(b, s), Path.Combine(d, s)) : Next
        File.WriteAllText(Path.Combine(d, "foto.jpg"), "x")
        Fx.Redu(d, "SelectOpt=00000100000000000000;100;00;00;0", "ObjeOpt=1001001000;;" & t & "/")
        Assert.True(File.Exists(Path.Combine(t, "foto.jpg")))
    End Sub

    ' Under MONO_IOMAP=all a target differing from the media folder only in case is that folder.
    <Fact>
    Public Sub MediaCopy_TargetIsSourceInOtherCase_KeepsFile()
        Dim d As String = Fx.Dir()
        Directory.CreateDirectory(Path.Combine(d, "Medien"))
        File.WriteAllText(Path.Combine(d, "Medien", "foto.jpg"), "jpegdata")
        Fx.Redu(d, "SelectOpt=00000100000000000000;100;00;00;0", "ObjeOpt=1001100000;" & d & "/Medien/;" & d & "/medien/")
        Assert.Equal("jpegdata", File.ReadAllText(Path.Combine(d, "Medien", "foto.jpg")))
    End Sub
End Class
