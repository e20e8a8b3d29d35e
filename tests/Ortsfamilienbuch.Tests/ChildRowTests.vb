' Child rows of Hans with three wives (F1-F3) and a family without a wife (F4), children with and
' without a birth date: each names its own partnership ("oo N", types 4-8); a missing date sorts
' as "Sortier fehlendes Datum an" says. Hans married Anna twice (F1 1845 with Karl, F2 1870 with Ludwig): each child
' belongs to its own partnership.
<Collection("OFB")>
Public Class ChildRowTests
    ''' <summary>
    ''' Builds ten persons, all with the surname Kunz, and four families of Hans, then writes book
    ''' type t with children and partnerships on and returns dorf_t.htm. A given ged replaces these
    ''' lines entirely, so it must carry its own header and TRLR. bEnd picks rdbDatSrt2 when true
    ''' and rdbDatSrt1 otherwise.
    ''' </summary>
    Private Shared Function Book(t As Integer, bEnd As Boolean, Optional ged As String() = Nothing) As String
        Dim f As OFB = OfbTests.Setup(), g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8"}
        ' Each person spec is "id name sex [birth year]": "5 Karl M 1852" gives @I5@ Karl /Kunz/
        ' with SEX M and a BIRT in 1852, while "6 Ludwig M" gets no birth date.
        For Each s As String In {"1 Hans M", "2 Anna F", "3 Berta F", "4 Clara F", "5 Karl M 1852", "6 Ludwig M", "7 Max M 1862", "8 Nora F", "9 Otto M 1872", "10 Paul M"}
            Dim w() As String = s.Split(" "c)
            g.AddRange({"0 @I" & w(0) & "@ INDI", "1 NAME " & w(1) & " /Kunz/", "1 SEX " & w(2)})
            If w.Length > 3 Then g.AddRange({"1 BIRT", "2 DATE " & w(3)})
        Next
        ' Each family spec is "id wife marriage-year children…", with "-" for none: "4 - - 9 10"
        ' gives F4 with Hans only, no MARR, and Otto and Paul as children.
        For Each s As String In {"1 2 1850 5 6", "2 3 1860 7", "3 4 - 8", "4 - - 9 10"}
            Dim w() As String = s.Split(" "c)
            g.AddRange({"0 @F" & w(0) & "@ FAM", "1 HUSB @I1@"})
            If w(1) <> "-" Then g.Add("1 WIFE @I" & w(1) & "@")
            If w(2) <> "-" Then g.AddRange({"1 MARR", "2 DATE " & w(2)})
            For Each c As String In w.Skip(3) : g.Add("1 CHIL @I" & c & "@") : Next
        Next
        ' The built list is used only when ged is Nothing.
        Dim Out As String = OfbTests.UseGed(If(ged, g.Concat({"0 TRLR"})))
        OFB.DfOpt.chkKind.Checked = True : OFB.DfOpt.chkPartnership.Checked = True
        If bEnd Then OFB.DfOpt.rdbDatSrt2.Checked = True Else OFB.DfOpt.rdbDatSrt1.Checked = True
        ' The combo index is zero-based, so book type t is item t-1.
        f.cmbOfbTyp.SelectedIndex = t - 1 : ProbandTypeTests.Proband("hans", "kunz")
        Assert.True(f.AusgabeStart(), OFB.TssText())
        ' Resets the book type to 1 for the other tests that share the OFB state.
        f.cmbOfbTyp.SelectedIndex = 0
        Return File.ReadAllText(Path.Combine(Out, "dorf_" & t & ".htm"))
    End Function

    <Fact>
    Public Sub Type6_ChildNamesItsOwnPartnership()
        Dim b As String = Book(6, True)
        ' For each child this finds ">Name ", then the first "oo"> N, that comes before a closing
        ' </tr>, and appends N. A child without a match gets nothing appended, so a missing number
        ' shows as a bare name.
        Dim n As String = String.Join(" ", {"Karl", "Ludwig", "Max", "Nora", "Otto", "Paul"}.Select(
            Function(c) c & System.Text.RegularExpressions.Regex.Match(b, ">" & c & " (?:(?!</tr>).)*?""oo""> (\d+),").Groups(1).Value))
        ' N is the partnership number in the row, not the family id: Nora of F3 shows 4, while
        ' Otto and Paul of F4 show 3.
        Assert.Equal("Karl1 Ludwig1 Max2 Nora4 Otto3 Paul3", n)
    End Sub

    <Fact>
    Public Sub MissingDate_SortsToTheChosenEnd()
        Dim b As String = Book(1, True)
        ' When missing dates sort to the end, Nora (no birth date) follows Otto (1872).
        Assert.True(b.IndexOf(">Otto ") < b.IndexOf(">Nora "), "child without date last")
        b = Book(1, False)
        ' With the other option, Nora comes before Karl (1852), and Clara (F3, no marriage date)
        ' comes before Anna (married 1850).
        Assert.True(b.IndexOf(">Nora ") < b.IndexOf(">Karl ") AndAlso b.IndexOf(">Clara ") < b.IndexOf(">Anna "), "child and partner without date first")
    End Sub

    <Fact>
    Public Sub SameWifeTwice_ChildOfEachMarriage()
        Dim g() As String = {"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "0 @I2@ INDI", "1 NAME Anna /Bell/", "1 SEX F",
            "0 @I3@ INDI", "1 NAME Karl /Kunz/", "0 @I4@ INDI", "1 NAME Ludwig /Kunz/", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1845", "1 CHIL @I3@",
            "0 @F2@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1870", "1 CHIL @I4@", "0 TRLR"}
        ' Ludwig belongs to the 1870 marriage, so his row shows partnership 2 even though the wife
        ' is the same.
        Assert.Matches(">Ludwig (?:(?!</tr>).)*?""oo""> 2,", Book(6, True, g))
        For Each t As Integer In {2, 9} ' each marriage row lists only its children
            Dim b As String = Book(t, True, g)
            ' A child listed under both marriages would match twice.
            Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(b, ">Karl ").Count)
            Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(b, ">Ludwig ").Count)
        Next
    End Sub
End Class
