''' <summary>
''' Media copy where the source folder is the target folder (\media beside the reduced file):
''' each media file is already where it must be and keeps its content.
''' </summary>
<Collection("GedRed")>
Public Class MediaSelfCopyTests

    <Fact>
    Public Sub MediaCopy_SourceIsTarget_KeepsFile()
        Dim d As String = Fx.Dir()
        Directory.CreateDirectory(Path.Combine(d, "media"))
        File.WriteAllText(Path.Combine(d, "media", "foto.jpg"), "jpegdata")
        Dim s As String = Fx.Redu(d, "SelectOpt=00000100000000000000;100;00;00;0", "ObjeOpt=1100100000;" & d & "/media;")
        Assert.Equal("jpegdata", File.ReadAllText(Path.Combine(d, "media", "foto.jpg")))
        Assert.Contains("1 FILE foto.jpg", s) : Assert.Contains("0 TRLR", s)
    End Sub
End Class
