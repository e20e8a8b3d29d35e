' The year-day list (Jahrestage): births, deaths and marriages with month and day, by month and day.
<Collection("OFB")>
Public Class YearDayTests
    <Fact>
    Public Sub YearDays_ListedByMonthAndDayWithTheirMenu()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(out)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath())
        OFB.Ofd.TransOfdData("OutPath", out)
        f.chkDokJahrTag.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        f.chkDokJahrTag.Checked = False
        Dim jt As String = File.ReadAllText(Path.Combine(out, "vo1_jt.htm"))
        ' Anna's birth (ABT 1805) has no day and is left out.
        Assert.Contains("5 Einträge", jt)
        Assert.Contains("<a name=""i5""></a>Mai</td></tr>", jt)
        Assert.Contains("<td align=""right"">10</td>", jt)
        Assert.Contains("1828 Hochzeitstag Müller, Johann oo Schmidt, Anna <a href=""dorf_e1_1.htm"">1</a>", jt)
        Assert.True(jt.IndexOf("1870 Todestag Müller, Johann") < jt.IndexOf("1801 Geburtstag Müller, Johann"), jt)
        Assert.Contains("<a href=""vo1_jt.htm#i5"" target=""main"">Mai</a>", File.ReadAllText(Path.Combine(out, "vm1_jt.htm")))
    End Sub
End Class
