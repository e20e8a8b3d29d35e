' Print links of the start page, the profile's standard-tag choice,
' type-2 entries per family. Georg is married twice (Eva: Johann, Anna; Margaretha: Peter, Lisa);
' Rosa has a son without father.
<Collection("OFB")>
Public Class StartPageProfileTests
    ''' <summary>
    ''' Output folder of the GEDCOM that Setup last wrote; Page reads from it, so each test calls
    ''' Setup before Page.
    ''' </summary>
    Shared Out As String

    Private Shared Function Setup() As OFB
        Dim f As OFB = OfbTests.Setup()
        ' Each person string holds first name, surname, sex, birth year and occupation or "-"; a
        ' person's id is its index plus one, so Georg is I1 and Paul I9.
        Dim p() As String = {"Georg Müller M 1800 Bauer", "Eva Weber F 1804 -", "Margaretha Klein F 1808 -", "Johann Müller M 1826 Schmied",
                             "Anna Müller F 1828 -", "Peter Müller M 1832 -", "Lisa Müller F 1834 -", "Rosa Vogel F 1850 -", "Paul Vogel M 1870 -"}
        ' Each family lists husband, wife, then children by id; husband 0 means none, so F3 is
        ' Rosa with Paul alone.
        Dim fam()() As Integer = {New Integer() {1, 2, 4, 5}, New Integer() {1, 3, 6, 7}, New Integer() {0, 8, 9}}
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8"}
        For i As Integer = 0 To p.Length - 1
            Dim w() As String = p(i).Split(" "c), id As Integer = i + 1
            g.AddRange({"0 @I" & id & "@ INDI", "1 NAME " & w(0) & " /" & w(1) & "/", "1 SEX " & w(2), "1 BIRT", "2 DATE 1 MAR " & w(3), "2 PLAC Oberdorf"})
            ' Only Georg and Johann get an occupation and a RESI at Mühlhof, the values the
            ' profile test looks for.
            If w(4) <> "-" Then g.AddRange({"1 OCCU " & w(4), "1 RESI", "2 PLAC Mühlhof"})
            For k As Integer = 0 To fam.Length - 1
                ' The first two ids are the partners and the rest the children; Georg, in both
                ' first pairs, gets FAMS @F1@ and @F2@.
                If fam(k).Take(2).Contains(id) Then g.Add("1 FAMS @F" & k + 1 & "@")
                If fam(k).Skip(2).Contains(id) Then g.Add("1 FAMC @F" & k + 1 & "@")
            Next
        Next
        For k As Integer = 0 To fam.Length - 1
            g.AddRange({"0 @F" & k + 1 & "@ FAM", "1 WIFE @I" & fam(k)(1) & "@"})
            ' A family without husband gets no HUSB and no marriage; marriage years step by six,
            ' so F1 is 1825 and F2 1831.
            If fam(k)(0) > 0 Then g.AddRange({"1 HUSB @I" & fam(k)(0) & "@", "1 MARR", "2 DATE 1 MAY " & (1825 + 6 * k)})
            For Each c As Integer In fam(k).Skip(2) : g.Add("1 CHIL @I" & c & "@") : Next
        Next
        g.Add("0 TRLR")
        Out = OfbTests.UseGed(g)
        Return f
    End Function

    Private Shared Function Page(name As String) As String
        Return File.ReadAllText(Path.Combine(Out, name))
    End Function

    <Fact>
    Public Sub StartPage_LinksOnlyThePrintPagesOfThisRun()
        Dim f As OFB = Setup()
        f.chkPrint.Checked = True : OFB.PrFrm.chkPrntSplit.Checked = False
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.Contains("href=""dorf_1_w.htm""", Page("index.htm"))
        ' Split into parts in the same folder: the parts are linked, the unsplit page of the run before is not.
        OFB.PrFrm.chkPrntSplit.Checked = True : OFB.PrFrm.nudSplitPrint.Value = 2 : OFB.PrFrm.txtSplit1.Text = "M"
        ' This run writes into the same folder, so dorf_1_w.htm from the first run still lies
        ' there; the start page must link only the parts.
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim idx As String = Page("index.htm")
        Assert.Contains("href=""dorf_1_w1.htm""", idx)
        Assert.DoesNotContain("href=""dorf_1_w.htm""", idx)
        ' And back: the parts are gone.
        OFB.PrFrm.chkPrntSplit.Checked = False
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.DoesNotContain("dorf_1_w1.htm", Page("index.htm"))
        ' Print and split settings are put back so later tests start from the unsplit default.
        f.chkPrint.Checked = False : OFB.PrFrm.txtSplit1.Text = ""
    End Sub

    <Fact>
    Public Sub Profile_DeselectedStandardTagIsNotRead_ChosenAgainIsRead()
        Dim f As OFB = Setup()
        Dim ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        ' The profile path is handed over before the runs, so each run reads whatever the file
        ' holds at that moment.
        OFB.Ofd.TransOfdData("GedProfFile", ogp)
        ' OCCU (8th person attribute) and the family RESI (10th family event) deselected; the person RESI stays chosen.
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpStdDef=1111", "StdIattr=111111101111111", "StdFeven=11111111101111"})
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim book As String = Page("dorf_1.htm")
        Assert.DoesNotContain("Schmied", book)
        Assert.DoesNotContain("Beruf", book)
        Assert.Contains("Lebensort:</span>Mühlhof", book)
        ' Without the two selection lines, the occupation is read again and shows as "Beruf:" with
        ' Schmied.
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpStdDef=1111"})
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.Contains("Beruf:</span>Schmied", Page("dorf_1.htm"))
    End Sub

    <Fact>
    Public Sub Type2_EachEntryShowsTheMarriageAndChildrenOfItsRow()
        Dim f As OFB = Setup()
        ' Index 1 selects type 2.
        f.cmbOfbTyp.SelectedIndex = 1
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim b As String = Page("dorf_2.htm")
        ' Splitting at each entry anchor and keeping the pieces that name Georg gives one piece
        ' per entry of his, one for each marriage, in file order.
        Dim e() As String = b.Split({"<a name=""i"}, StringSplitOptions.None).Where(Function(s) s.Contains("Georg <span")).ToArray
        Assert.Equal(2, e.Length)
        Assert.Contains("Eva", e(0)) : Assert.Contains("Johann", e(0)) : Assert.Contains("Anna", e(0))
        Assert.DoesNotContain("Margaretha", e(0)) : Assert.DoesNotContain("Peter", e(0))
        Assert.Contains("Margaretha", e(1)) : Assert.Contains("Peter", e(1)) : Assert.Contains("Lisa", e(1))
        Assert.DoesNotContain("Eva", e(1)) : Assert.DoesNotContain("Johann", e(1))
        ' The row of a mother's children without father is her entry with them.
        Assert.Matches("Rosa <span[^\n]*Kinder:[^\n]*Paul <span", b)
        f.cmbOfbTyp.SelectedIndex = 0
    End Sub
End Class
