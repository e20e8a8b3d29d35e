' The end-note list reads a temp copy of the GEDCOM written beside it: a folder with capitals
' (case-sensitive file system) keeps its name.
<Collection("OFB")>
Public Class TempFilePathTests

    <Fact>
    Public Sub EndNotes_DataFileInFolderWithCapitals()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed(File.ReadAllLines(OfbTests.GedPath()))
        Dim d As String = Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(out), "Daten")).FullName
        File.Copy(OfbTests.GedPath(), Path.Combine(d, "Dorf.ged"))
        OFB.Ofd.TransOfdData("DataFile", Path.Combine(d, "Dorf.ged"))
        f.chkDokSour.Checked = True : f.chkDokFuNo.Checked = True
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            f.chkDokSour.Checked = False : f.chkDokFuNo.Checked = False
        End Try
        Assert.True(File.Exists(Path.Combine(d, "dorf_tmp.ged")))
        Assert.Contains("S. 12", File.ReadAllText(Path.Combine(out, "Dorf_s.htm")))
    End Sub
End Class
