''' <summary>
''' Media to "\gdz" with no gdz folder yet; a .gdz (holding X.GED) as input; media of a .gdz run copied into an existing folder
''' of the user: the folder keeps its files, the new archive holds the reduced GEDCOM and the copied media.
''' A second start on a .gdz in one window reads it again; a "..\" FILE line is found on Mono; media to "\gdz" with deleting keep the run's log.
''' </summary>
<Collection("GedRed")>
Public Class GdzMediaTests

    <Fact>
    Public Sub MediaToGdz_NoGdzFolderYet_WritesIntoNewFolder()
        Dim d As String = Fx.Dir()
        File.WriteAllText(Path.Combine(d, "foto.jpg"), "x")
        Fx.Redu(d, "SelectOpt=00000100000000000000;100;00;00;0", "ObjeOpt=1000100010;;")
        For Each s As String In {"test_red.ged", "test_red.log", "foto.jpg"}
            Assert.True(File.Exists(Path.Combine(d, "gdz", s)), s)
        Next
    End Sub

    ' A .gdz beside test.ged holding it as sGed, with foto.jpg when boFoto.
    Private Function Gdz(d As String, sGed As String, boFoto As Boolean) As String
        Directory.CreateDirectory(Path.Combine(d, "z")) : File.Copy(Path.Combine(d, "test.ged"), Path.Combine(d, "z", sGed))
        If boFoto Then File.WriteAllText(Path.Combine(d, "z", "foto.jpg"), "x")
        Compression.ZipFile.CreateFromDirectory(Path.Combine(d, "z"), Path.Combine(d, "test.gdz"))
        Return "GedFile=" & Path.Combine(d, "test.gdz")
    End Function

    <Fact>
    Public Sub GdzInput_HoldingUpperCaseGed_IsReducedAndRepacked_MediaFolderKept()
        Dim d As String = Fx.Dir(), t As String = Path.Combine(d, "Eigen")
        Directory.CreateDirectory(t) : File.WriteAllText(Path.Combine(t, "Notiz.txt"), "meine")
        Dim f As GedRed = Fx.Form()
        GedRed.Grxd.ReadGrsdData(Fx.Grsd(d, Gdz(d, "X.GED", True), "SelectOpt=00000100000000000000;100;00;00;0", "ObjeOpt=1001100000;;" & t & "/"))
        Assert.True(Fx.C(Of Button)(f, "cmdStart").Enabled)
        f.StartRedu()
        Assert.Contains("0 @I1@ INDI", File.ReadAllText(GedRed.sGedFiNaM))
        Assert.True(File.Exists(Path.Combine(d, "test.ged")) AndAlso File.Exists(Path.Combine(d, "test.gdz")))
        Assert.Equal({"Notiz.txt", "foto.jpg"}, Directory.GetFiles(t).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray)
        Using z = Compression.ZipFile.OpenRead(Path.Combine(d, "test_red.gdz"))
            Assert.Equal({"X.GED", "foto.jpg"}, z.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub GdzInput_SecondStartInSameWindow_ReadsTheArchiveAgain()
        Dim d As String = Fx.Dir()
        Dim f As GedRed = Fx.Form()
        GedRed.Grxd.ReadGrsdData(Fx.Grsd(d, Gdz(d, "test.ged", False), "SelectLoc=10000000000¤1Bern*¤1"))
        f.StartRedu()
        Fx.C(Of TextBox)(f, "txtOrtFilt").Text = "*"
        f.StartRedu()
        Assert.Contains("0 @I6@ INDI", File.ReadAllText(GedRed.sGedFiNaM))
    End Sub

    <Fact>
    Public Sub MediaCopy_FileLineUpOneFolder_IsCopied()
        Dim d As String = Fx.Dir()
        Directory.CreateDirectory(Path.Combine(d, "X")) : File.WriteAllText(Path.Combine(d, "X", "foto.jpg"), "x")
        Directory.CreateDirectory(Path.Combine(d, "G")) : File.Move(Path.Combine(d, "test.ged"), Path.Combine(d, "G", "test.ged"))
        File.WriteAllText(Path.Combine(d, "G", "test.ged"), File.ReadAllText(Path.Combine(d, "G", "test.ged")).Replace("1 FILE foto.jpg", "1 FILE ..\X\foto.jpg"))
        Fx.Redu(d, "GedFile=" & Path.Combine(d, "G", "test.ged"), "SelectOpt=00000100000000000000;100;00;00;0", "ObjeOpt=1000100000;;")
        Assert.True(File.Exists(Path.Combine(d, "G", "media", "foto.jpg")))
    End Sub

    <Fact>
    Public Sub MediaToGdz_DeleteFilesInTarget_KeepsTheRunsLog()
        Dim d As String = Fx.Dir()
        File.WriteAllText(Path.Combine(d, "foto.jpg"), "x")
        Directory.CreateDirectory(Path.Combine(d, "gdz")) : File.WriteAllText(Path.Combine(d, "gdz", "alt.jpg"), "x")
        Fx.Redu(d, "SelectOpt=00000100000000000000;100;00;00;0", "ObjeOpt=1000100011;;")
        Assert.Equal({"foto.jpg", "test_red.ged", "test_red.log", "test_red.txt"}, Directory.GetFiles(Path.Combine(d, "gdz")).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray)
    End Sub
End Class
