' Index lists of book type 3 (one entry per person): a year day links the person's own entry,
' the couples lists show the marriage place with chkOrtPart, the detailed surname list writes
' each entry number once and ascending and leaves the page to its caller; the notes list by text.
<Collection("OFB")>
Public Class ListResultTests
    <Fact>
    Public Sub Type3_YearDayOwnEntry_CouplesWithPlace_DetailedSurnames()
        Dim f As OFB = OfbTests.Setup()
        Dim dir As String = Path.GetDirectoryName(OfbTests.GedPath()), out As String = Path.Combine(dir, "out")
        File.WriteAllLines(Path.Combine(dir, "paar.ged"), {"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Yann /Zahn/", "1 SEX M", "1 FAMC @F1@",
            "0 @I2@ INDI", "1 NAME Xaver /Zahn/", "1 SEX M", "1 NOTE @N1@", "1 NOTE @N2@", "1 BIRT", "2 DATE 2 MAR 1800", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Berta /Adler/", "1 SEX F", "1 FAMS @F1@",
            "0 @F1@ FAM", "1 HUSB @I2@", "1 WIFE @I3@", "1 MARR", "2 PLAC Oberdorf", "1 CHIL @I1@", "0 @N1@ NOTE Zoll", "0 @N2@ NOTE Alt", "0 TRLR"})
        Directory.CreateDirectory(out)
        OFB.Ofd.TransOfdData("DataFile", Path.Combine(dir, "paar.ged"))
        OFB.Ofd.TransOfdData("OutPath", out)
        Dim c() As CheckBox = {f.chkDokJahrTag, f.chkDokPart, f.chkOrtPart, f.chkDokNachNam, f.chkNnDeta, f.chkDokNote}
        f.cmbOfbTyp.SelectedIndex = 2 : f.rdbVzSortTxtN.Checked = True
        For Each b As CheckBox In c : b.Checked = True : Next
        Dim ok As Boolean = f.AusgabeStart()
        f.cmbOfbTyp.SelectedIndex = 0 : f.rdbVzSortIdN.Checked = True
        For Each b As CheckBox In c : b.Checked = False : Next
        Assert.True(ok, OFB.TssText())
        ' Entries: 1 Berta (Xaver as her partner), 2 Xaver, 3 Yann.
        Assert.Contains("1800 Geburtstag Zahn, Xaver <a href=""paar_e3_2.htm"">2</a>", File.ReadAllText(Path.Combine(out, "vo3_jt.htm")))
        Assert.Contains("Zahn, Xaver oo Adler, Berta (Oberdorf)</td>", File.ReadAllText(Path.Combine(out, "vo3_pam.htm")))
        Dim nn As String = File.ReadAllText(Path.Combine(out, "vo3_nn.htm"))
        Assert.Contains("Zahn</td><td> <a href=""paar_e3_1.htm#mid"" target=""main"">1</a>  <a href=""paar_e3_2.htm#mid"" target=""main"">2</a>  <a href=""paar_e3_3.htm#mid""", nn)
        Assert.EndsWith("</html>", nn.TrimEnd())
        Dim n As String = File.ReadAllText(Path.Combine(out, "paar_n.htm"))
        Assert.True(n.IndexOf("<td>Alt</td>") > 0 AndAlso n.IndexOf("<td>Alt</td>") < n.IndexOf("<td>Zoll</td>"), n)
    End Sub
End Class
