' Statistics pages: column labels over their columns, "n von m" of the death ages, line breaks
' kept in the CSV cells, each child counted once per parent.
<Collection("OFB")>
Public Class StatTests
    <Fact>
    Public Sub Statistics_HeadersCountsAndCsvCells()
        ' S is the statistics window; its options are read by AusgabeStart and cleared again after
        ' the run.
        Dim f As OFB = OfbTests.Setup(), S As FrmStatistik = OFB.StFrm
        ' Johann (1801-1870) and Anna (1805-1860) marry in 1828 and have Peter and Eva, who have
        ' no death dates.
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
        ' ReadGed runs before AusgabeStart here, loading the GEDCOM just written.
        Assert.True(f.ReadGed()) : Assert.True(f.AusgabeStart(), OFB.TssText())
        S.chkStatKiPers.Checked = False : S.chk1ChiB.Checked = False : S.chkAltD.Checked = False : S.chkCsv.Checked = False
        ' tr keeps only the lines of a statistics page that hold a table cell, so index 0 is the
        ' header row.
        Dim tr = Function(n As String) File.ReadAllLines(Path.Combine(sOut, "s" & n & "_" & OFB.sOfbFNam & ".htm")).Where(Function(l) l.Contains("<td>")).ToArray
        Dim r() As String = tr("03")
        Assert.StartsWith("<tr><td></td><td>Frauen<br>", r(0))
        ' The header and the first data row must split into the same number of cells, so every
        ' label stands over its column.
        Assert.Equal(r(1).Split({"<td>"}, StringSplitOptions.None).Length, r(0).Split({"<td>"}, StringSplitOptions.None).Length)
        r = tr("16")
        ' Only the parents have death dates, and the death-age row counts them as 2 von 2.
        Assert.StartsWith("<tr><td></td><td></td>", r(0)) : Assert.Contains("<td>2 von 2</td>", r(1))
        ' The CSV cell keeps its line break inside the quotes; the count of 2 and the average of
        ' 2.0 fit two parents, each counted with both children.
        Assert.Contains(";""Anzahl: 2" & vbLf & "Durchschnitt: 2.0""", File.ReadAllText(Path.Combine(sOut, "csv", "st00.csv")))
    End Sub

    ' Church book gaps per denomination (RELI), first names over time with their sex rows, partners
    ' born elsewhere (home Oberdorf) and persons married twice.
    <Fact>
    Public Sub Statistics_GapsNamesOverTimePartnersAndMarriages()
        Dim f As OFB = OfbTests.Setup(), S As FrmStatistik = OFB.StFrm
        ' Each string holds first name, sex, birth year, place of birth and baptism, religion or
        ' "-", families as spouse and family as child; ids run from I1 in this order.
        Dim p() As String = {"Johann M 1801 Oberdorf rk F1,F2 -", "Anna F 1805 Unterdorf rk F1 -", "Eva F 1810 Neustadt ev F2 -", "Georg M 1815 Oberdorf ev F3,F4 -",
                             "Anna F 1818 Altdorf - F3 -", "Rosa F 1822 Oberdorf - F4 -", "Johann M 1830 Oberdorf rk - F1", "Anna F 1840 Oberdorf ev - F4"}
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8"}
        For i As Integer = 0 To p.Length - 1
            Dim w() As String = p(i).Split(" "c)
            ' Baptism falls two days after birth in the same year and place, which is why the gap
            ' dates below read 05.03.
            g.AddRange({"0 @I" & i + 1 & "@ INDI", "1 NAME " & w(0) & " /Maier/", "1 SEX " & w(1), "1 BIRT", "2 DATE 3 MAR " & w(2), "2 PLAC " & w(3), "1 CHR", "2 DATE 5 MAR " & w(2), "2 PLAC " & w(3)})
            If w(4) <> "-" Then g.Add("1 RELI " & w(4))
            If w(5) <> "-" Then g.AddRange(w(5).Split(","c).Select(Function(x) "1 FAMS @" & x & "@"))
            If w(6) <> "-" Then g.Add("1 FAMC @" & w(6) & "@")
        Next
        ' Each string holds family id, husband, wife, marriage year and children: Johann marries
        ' Anna and then Eva, and Georg marries Anna and then Rosa.
        For Each x As String In {"1 1 2 1828 7", "2 1 3 1836", "3 4 5 1840", "4 4 6 1844 8"}
            Dim w() As String = x.Split(" "c)
            g.AddRange({"0 @F" & w(0) & "@ FAM", "1 HUSB @I" & w(1) & "@", "1 WIFE @I" & w(2) & "@", "1 MARR", "2 DATE 20 MAY " & w(3), "2 PLAC Oberdorf"})
            g.AddRange(w.Skip(4).Select(Function(k) "1 CHIL @I" & k & "@"))
        Next
        File.WriteAllLines(OfbTests.GedPath(), g.Concat({"0 TRLR"}))
        Dim sOut As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(sOut)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", sOut)
        ' The four options sit in one array so they can be set before the run and cleared after it
        ' together.
        Dim c() As CheckBox = {S.chkKiBuLueck, S.chkVnBint, S.chkOrtBPart, S.chkMultM}
        For Each x As CheckBox In c : x.Checked = True : Next
        S.txtOrtHeim.Text = "Oberdorf"
        Assert.True(f.ReadGed()) : Assert.True(f.AusgabeStart(), OFB.TssText())
        For Each x As CheckBox In c : x.Checked = False : Next
        S.txtOrtHeim.Text = ""
        Dim tr = Function(n As String) File.ReadAllLines(Path.Combine(sOut, "s" & n & "_" & OFB.sOfbFNam & ".htm")).Where(Function(l) l.Contains("<td>")).ToArray
        Dim r() As String = tr("01")
        ' Persons without RELI fall in neither column; the ev baptisms of 1810, 1815 and 1840 give
        ' 1826 and 9132 days, and the rk baptisms of 1801, 1805 and 1830 give 1461 and 9131 days,
        ' leap days included.
        Assert.Equal({"<tr><td></td><td>ev</td><td>rk</td></tr>", "<tr><td>Taufe</td><td>05.03.1810 - 05.03.1815 (1826 Tage)<br>05.03.1815 - 05.03.1840 (9132 Tage)</td>" &
                      "<td>05.03.1801 - 05.03.1805 (1461 Tage)<br>05.03.1805 - 05.03.1830 (9131 Tage)</td></tr>"}, r)
        r = tr("20")
        Assert.Equal("<tr><td>F3</td><td>Anna</td><td>2</td><td>0</td><td>1</td></tr>", r(1))
        ' The last two rows count first names by sex: five women (three Annas, Eva, Rosa) and
        ' three men (two Johanns, Georg).
        Assert.StartsWith("<tr><td>Frauen</td><td>5</td>", r(r.Length - 2)) : Assert.StartsWith("<tr><td>Männer</td><td>3</td>", r(r.Length - 1))
        Assert.Contains("<tr><td>1</td><td>Unterdorf</td><td>1</td><td>0</td></tr>", tr("09"))
        ' Johann (born 1801) and Georg (born 1815), both married twice, fill the 1800 bis 1819 row
        ' with 2.
        Assert.Contains("<tr><td>1800 bis 1819</td><td>2</td><td>0</td><td>0</td><td>0</td><td>0</td><td></td></tr>", tr("10"))
    End Sub

    ' Child mortality in steps of two years up to age 5: the columns reach "5 J.", so the child that
    ' died at four is counted beside the one that died at one.
    <Fact>
    Public Sub Statistics_ChildMortalityStepsReachTheMaximumAge()
        Dim f As OFB = OfbTests.Setup(), S As FrmStatistik = OFB.StFrm
        ' Peter dies at four (1830 to 1834) and Eva at one (1833 to 1834); the parents have no
        ' dates.
        Dim sOut As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Johann /Maier/", "1 SEX M", "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Anna /Maier/", "1 SEX F", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Peter /Maier/", "1 SEX M", "1 BIRT", "2 DATE 5 FEB 1830", "1 DEAT", "2 DATE 9 MAR 1834", "1 FAMC @F1@",
            "0 @I4@ INDI", "1 NAME Eva /Maier/", "1 SEX F", "1 BIRT", "2 DATE 9 OCT 1833", "1 DEAT", "2 DATE 1 DEC 1834", "1 FAMC @F1@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 10 MAY 1828", "1 CHIL @I3@", "1 CHIL @I4@", "0 TRLR"})
        ' Setting nudChilD4 to 2 gives the two-year steps; it is put back to 1 after the run.
        S.chkChilD.Checked = True : S.nudChilD4.Value = 2
        Assert.True(f.ReadGed()) : Assert.True(f.AusgabeStart(), OFB.TssText())
        S.chkChilD.Checked = False : S.nudChilD4.Value = 1
        Dim r() As String = File.ReadAllLines(Path.Combine(sOut, "s15_" & OFB.sOfbFNam & ".htm")).Where(Function(l) l.Contains("<td>")).ToArray
        ' Both births fall in 1820 bis 1839; Eva is counted under 3 J. and Peter under 5 J., and
        ' the 1 J. column stays 0.
        Assert.Equal({"<tr><td></td><td></td><td>1 J.</td><td>3 J.</td><td>5 J.</td></tr>",
                      "<tr><td>1820 bis 1839</td><td>2 von 2</td><td>0</td><td>1</td><td>1</td></tr>"}, r.Take(2))
    End Sub
End Class
