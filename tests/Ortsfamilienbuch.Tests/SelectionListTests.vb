' The person selection fields select on what their names say, the farm-name list
' reads the farm names, statistics page 19 has its label row. Three generations: Georg oo Eva and
' Michael oo Rosa; their children Johann oo Anna, Maria, Peter; grandchildren Jakob oo Elisabeth,
' Katharina, Franz.
<Collection("OFB")>
Public Class SelectionListTests
    ''' <summary>
    ''' Output folder created by Setup and read by the list and statistics tests.
    ''' </summary>
    Shared Out As String

    Private Shared Function Setup() As OFB
        Dim f As OFB = OfbTests.Setup()
        ' Given name, surname, sex, birth year and place, occupation, religion, farm name, death year.
        Dim p() As String = {"Georg Bauer M 1790 Oberdorf Schmied rk Meierhof 1850", "Eva Weber F 1795 Unterdorf - ev - 1860",
                             "Michael Huber M 1792 Neustadt Lehrer rk - -", "Rosa Klein F 1796 Altdorf - rk - -",
                             "Johann Bauer M 1820 Oberdorf Schmied rk Meierhof 1880", "Anna Huber F 1822 Neustadt - ev - -",
                             "Maria Bauer F 1824 Oberdorf - rk - 1825", "Peter Huber M 1825 Neustadt Knecht rk Lindenhof -",
                             "Jakob Bauer M 1846 Oberdorf Bauer rk - -", "Katharina Bauer F 1848 Oberdorf - rk - -",
                             "Franz Bauer M 1850 Oberdorf - rk - 1905", "Elisabeth Müller F 1850 Unterdorf - rk - -"}
        ' Each row holds husband, wife, marriage year and then children's ids. For example, {5, 6,
        ' 1845, 9, 10, 11} is Johann oo Anna in 1845 with Jakob, Katharina and Franz.
        Dim fam()() As Integer = {New Integer() {1, 2, 1815, 5, 7}, New Integer() {3, 4, 1818, 6, 8}, New Integer() {5, 6, 1845, 9, 10, 11}, New Integer() {9, 12, 1872}}
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8"}
        For i As Integer = 0 To p.Length - 1
            Dim w() As String = p(i).Split(" "c), id As Integer = i + 1
            g.AddRange({"0 @I" & id & "@ INDI", "1 NAME " & w(0) & " /" & w(1) & "/", "1 SEX " & w(2), "1 BIRT", "2 DATE 1 MAR " & w(3), "2 PLAC " & w(4)})
            If w(5) <> "-" Then g.Add("1 OCCU " & w(5))
            ' Religion is always written, unlike occupation, farm name and death, where "-" skips
            ' the line.
            g.Add("1 RELI " & w(6))
            If w(7) <> "-" Then g.Add("1 _HOF " & w(7))
            If w(8) <> "-" Then g.AddRange({"1 DEAT", "2 DATE 2 DEC " & w(8)})
            For k As Integer = 0 To fam.Length - 1
                If fam(k).Take(2).Contains(id) Then g.Add("1 FAMS @F" & k + 1 & "@")
                ' Skip(3) also passes over the marriage year, so a year is never taken for a child
                ' id.
                If fam(k).Skip(3).Contains(id) Then g.Add("1 FAMC @F" & k + 1 & "@")
            Next
        Next
        For k As Integer = 0 To fam.Length - 1
            g.AddRange({"0 @F" & k + 1 & "@ FAM", "1 HUSB @I" & fam(k)(0) & "@", "1 WIFE @I" & fam(k)(1) & "@", "1 MARR", "2 DATE 1 MAY " & fam(k)(2), "2 PLAC Oberdorf"})
            For Each c As Integer In fam(k).Skip(3) : g.Add("1 CHIL @I" & c & "@") : Next
        Next
        ' The file is written directly instead of through UseGed, so Setup passes the data file
        ' and output path itself below.
        File.WriteAllLines(OfbTests.GedPath(), g.Concat({"0 TRLR"}))
        Dim dir As String = Path.GetDirectoryName(OfbTests.GedPath()), ogp As String = Path.Combine(dir, "dorf.ogp")
        ' The farm name is read by method 1 from the _HOF tag.
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=000000000000001", "grpHofNamMeth=10000", "txtHofNam=_HOF;;;;", "grpStdDef=1101"})
        Out = Directory.CreateDirectory(Path.Combine(dir, "out")).FullName
        OFB.Ofd.TransOfdData("GedProfFile", ogp) : OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", Out)
        ' Left checked after the test; later Setup calls set it again.
        OFB.DfOpt.chkGesamtDat.Checked = True
        Return f
    End Function

    ' One condition row of the selection window: field by its name, a text or a from/to range.
    Private Shared Function Selected(f As OFB, field As String, text As String, Optional dFrom As String = "", Optional dTo As String = "") As String
        Dim pa As FrmPersAusw = OFB.PaFrm
        ' cmdNeu clears earlier conditions so that only this one row applies.
        pa.cmdNeu.PerformClick()
        pa.cmbDf0.SelectedIndex = pa.cmbDf0.Items.IndexOf(field)
        pa.txtDf0.Text = text : pa.txtVd0.Text = dFrom : pa.txtBd0.Text = dTo
        ' The test expects CheckFormel to return False for each of these rows. The field name is
        ' the assertion message.
        Assert.False(pa.CheckFormel(), field)
        Assert.True(f.AusgabeStart(), OFB.TssText())
        ' The status text begins with the number of entries written, which the callers compare.
        Return OFB.TssText()
    End Function

    <Fact>
    Public Sub PersonSelection_EachFieldSelectsOnItsNamedData()
        Dim f As OFB = Setup()
        f.cmbOfbTyp.SelectedIndex = 2
        ' The first item is empty, followed by eight selectable fields.
        Assert.Equal({"", "Vorname", "Nachname", "Geburtsort", "Beruf", "Religion", "Geburtsdatum", "Sterbedatum", "Heiratsdatum"}, OFB.PaFrm.cmbDf0.Items.Cast(Of String)())
        Assert.Equal(6, OFB.PaFrm.cmbDf4.Items.Count)
        For Each c As String() In {({"Vorname", "anna", "", "", "1"}), ({"Nachname", "huber", "", "", "3"}), ({"Geburtsort", "neustadt", "", "", "3"}),
                                   ({"Beruf", "schmied", "", "", "2"}), ({"Religion", "ev", "", "", "2"}), ({"Geburtsdatum", "", "1840", "1860", "4"}),
                                   ({"Sterbedatum", "", "1850", "1870", "2"}), ({"Heiratsdatum", "", "1840", "1850", "2"})}
            ' Example: Geburtsdatum 1840 to 1860 matches births in 1846, 1848, 1850 and 1850,
            ' giving 4 entries. Heiratsdatum 1840 to 1850 matches only the 1845 marriage, whose
            ' two spouses make 2.
            Assert.StartsWith("Familienbuch mit " & c(4) & " Einträgen", Selected(f, c(0), c(1), c(2), c(3)))
        Next
        ' Types 2 and 9 select per entry: a death date range there too.
        For Each t As Integer In {1, 8}
            f.cmbOfbTyp.SelectedIndex = t
            ' Only the successful run asserted inside Selected matters here; the status text is
            ' not checked.
            Selected(f, "Sterbedatum", "", "1800", "1900")
        Next
        ' Clears the condition and restores type 1 so later tests are not filtered.
        OFB.PaFrm.cmdNeu.PerformClick() : OFB.PaFrm.CheckFormel() : f.cmbOfbTyp.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub IndexLists_FarmNamesFromTheFarmNameTag()
        Dim f As OFB = Setup()
        ' The work-place list is requested as well, to show that it is not produced.
        OFB.DfOpt.chkHofname.Checked = True : f.chkDokHofNam.Checked = True : f.chkDokArbOrt.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        ' The boxes are reset before the asserts, so a failing assert does not leave them checked.
        f.chkDokHofNam.Checked = False : f.chkDokArbOrt.Checked = False : OFB.DfOpt.chkHofname.Checked = False
        Dim ho As String = File.ReadAllText(Path.Combine(Out, "vo1_hof.htm"))
        Assert.Contains("Meierhof", ho) : Assert.Contains("Lindenhof", ho)
        ' No reader stores work places: their list is not written from the farm names.
        Assert.False(File.Exists(Path.Combine(Out, "vo1_ao.htm")))
        Assert.DoesNotContain("vf1_ao.htm", File.ReadAllText(Path.Combine(Out, "index.htm")))
    End Sub

    <Fact>
    Public Sub Statistics19_LabelsInTheOrderOfItsValues()
        Dim f As OFB = Setup(), S As FrmStatistik = OFB.StFrm
        S.chkBMD.Checked = True : S.chkCsv.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        S.chkBMD.Checked = False : S.chkCsv.Checked = False
        Dim csv() As String = File.ReadAllLines(Path.Combine(Out, "csv", "st19.csv"))
        Assert.Equal({"Geburten, Heiraten, Sterbefälle", ";Geburten;Sterbefälle;Heiraten"}, csv.Take(2))
        ' Example: 1800 to 1819 has no births or deaths and the marriages of 1815 and 1818, giving
        ' 0;0;2. 1860 to 1879 has Eva's death in 1860 and the 1872 marriage, giving 0;1;1.
        Assert.Equal({"1800 bis 1819;0;0;2", "1860 bis 1879;0;1;1"}, {csv(3), csv(6)})
        ' Births out of wedlock shown with the sum row: that column stands beside the births, as the sums do.
        S.chkBMD.Checked = True : S.chkCsv.Checked = True : S.chkBMDunehe.Checked = True : S.chkSumZei.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        S.chkBMD.Checked = False : S.chkCsv.Checked = False : S.chkBMDunehe.Checked = False : S.chkSumZei.Checked = False
        csv = File.ReadAllLines(Path.Combine(Out, "csv", "st19.csv"))
        ' Sums: 12 births (every person has BIRT), 5 deaths (1850, 1860, 1880, 1825, 1905), 4
        ' marriages and no births out of wedlock.
        Assert.Equal({";Geburten;Uneheliche Geburten;Sterbefälle;Heiraten", "1860 bis 1879;0;0;1;1", "Summe;12;0;5;4"}, {csv(1), csv(6), csv.Last})
    End Sub
End Class
