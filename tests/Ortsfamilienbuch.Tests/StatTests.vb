' Statistics pages: column labels over their columns, "n von m" of the death ages, line breaks
' kept in the CSV cells, each child counted once per parent.
<Collection("OFB")>
Public Class StatTests
    <Fact>
    Public Sub Statistics_HeadersCountsAndCsvCells()
        Dim f As OFB = OfbTests.Setup(), S As FrmStatistik = OFB.StFrm
        File.WriteAllLines(OfbTests.GedPath(), {"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Johann /Maier/", "1 SEX M", "1 BIRT", "2 DATE 12 MAR 1801", "1 DEAT", "2 DATE 3 JAN 1870", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Anna /Maier/", "1 SEX F", "1 BIRT", "2 DATE 4 APR 1805", "1 DEAT", "2 DATE 10 JUN 1860", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Peter /Maier/", "1 SEX M", "1 BIRT", "2 DATE 5 FEB 1830", "1 FAMC @F1@",
            "0 @I4@ INDI", "1 NAME Eva /Maier/", "1 SEX F", "1 BIRT", "2 DATE 9 OCT 1833", "1 FAMC @F1@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 10 MAY 1828", "1 CHIL @I3@", "1 CHIL @I4@", "0 TRLR"})
        Dim sOut As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(sOut)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", sOut)
        S.chkStatKiPers.Checked = True : S.chk1ChiB.Checked = True : S.chkAltD.Checked = True : S.chkCsv.Checked = True
        Assert.True(f.ReadGed()) : Assert.True(f.AusgabeStart(), OFB.TssText())
        S.chkStatKiPers.Checked = False : S.chk1ChiB.Checked = False : S.chkAltD.Checked = False : S.chkCsv.Checked = False
        Dim tr = Function(n As String) File.ReadAllLines(Path.Combine(sOut, "s" & n & "_" & OFB.sOfbFNam & ".htm")).Where(Function(l) l.Contains("<td>")).ToArray
        Dim r() As String = tr("03")
        Assert.StartsWith("<tr><td></td><td>Frauen<br>", r(0))
        Assert.Equal(r(1).Split({"<td>"}, StringSplitOptions.None).Length, r(0).Split({"<td>"}, StringSplitOptions.None).Length)
        r = tr("16")
        Assert.StartsWith("<tr><td></td><td></td>", r(0)) : Assert.Contains("<td>2 von 2</td>", r(1))
        Assert.Contains(";""Anzahl: 2" & vbLf & "Durchschnitt: 2.0""", File.ReadAllText(Path.Combine(sOut, "csv", "st00.csv")))
    End Sub
End Class
