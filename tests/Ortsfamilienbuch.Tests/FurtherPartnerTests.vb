' Further partnerships of a partner (type 1) and their new line, parents and
' further partners of the children's partners (types 7/8), the empty row before the partner heading, and
' children and partners in file order. Johann married Eva (F2, 1850, first in the file) and Anna (F1, 1828;
' children Peter 1830 and Maria 1829); Anna also had Karl and Paul; Peter's wife Lena (parents Otto and
' Berta) also had Hans; Peter's son Fritz.
<Collection("OFB")>
Public Class FurtherPartnerTests
    ''' <summary>
    ''' Book builds the GEDCOM from compact rows, chooses the type, ticks what tick returns, writes
    ''' the book and returns dorf_&lt;typ&gt;.htm. The Finally clears every box that any test here
    ''' ticks, and the type, even when the run fails.
    ''' </summary>
    Private Shared Function Book(typ As Integer, Optional tick As Func(Of FrmDatenfelder, CheckBox()) = Nothing) As String
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8"}
        ' Each person row reads "id given surname sex birth FAMS-list FAMC", where "-" means none.
        ' For example, "7 Lena Roth F - F4,F6 F5" gives @I7@ with no birth, FAMS F4 and F6, and
        ' FAMC F5.
        For Each s As String In {"1 Johann Mul M 1801 F2,F1 -", "2 Anna Schmidt F - F1,F3,F7 -", "3 Peter Mul M 1830 F4 F1", "4 Maria Mul F 1829 - F1",
                                 "5 Eva Weber F - F2 -", "6 Karl Bauer M - F3 -", "7 Lena Roth F - F4,F6 F5", "8 Otto Roth M - F5 -",
                                 "9 Berta Klein F - F5 -", "10 Hans Vogt M - F6 -", "11 Fritz Mul M 1860 - F4", "12 Paul Hahn M - F7 -"}
            Dim w() As String = s.Split(" "c)
            g.AddRange({"0 @I" & w(0) & "@ INDI", "1 NAME " & w(1) & " /" & w(2) & "/", "1 SEX " & w(3)})
            If w(4) <> "-" Then g.AddRange({"1 BIRT", "2 DATE " & w(4)})
            ' The FAMS lines keep the list order, so Johann's record names F2 (Eva) before F1
            ' (Anna); the file-order test relies on this.
            If w(5) <> "-" Then For Each x As String In w(5).Split(","c) : g.Add("1 FAMS @" & x & "@") : Next
            If w(6) <> "-" Then g.Add("1 FAMC @" & w(6) & "@")
        Next
        ' Each family row reads "id husband wife marriage-year children". F1's "I3,I4" writes
        ' Peter's CHIL line before Maria's, although Maria is born first.
        For Each s As String In {"F2 I1 I5 1850 -", "F1 I1 I2 1828 I3,I4", "F3 I6 I2 1852 -", "F4 I3 I7 1858 I11", "F5 I8 I9 - I7", "F6 I10 I7 1865 -", "F7 I12 I2 1860 -"}
            Dim w() As String = s.Split(" "c)
            g.AddRange({"0 @" & w(0) & "@ FAM", "1 HUSB @" & w(1) & "@", "1 WIFE @" & w(2) & "@"})
            If w(3) <> "-" Then g.AddRange({"1 MARR", "2 DATE " & w(3)})
            If w(4) <> "-" Then For Each x As String In w(4).Split(","c) : g.Add("1 CHIL @" & x & "@") : Next
        Next
        g.Add("0 TRLR")
        Dim out As String = OfbTests.UseGed(g), D As FrmDatenfelder = OFB.DfOpt
        f.cmbOfbTyp.SelectedIndex = typ - 1
        ' From type 7 on, the book needs a proband, and Fritz Mul, Peter's son, is chosen.
        If typ >= 7 Then ProbandTypeTests.Proband("fritz", "mul")
        If tick IsNot Nothing Then For Each c As CheckBox In tick(D) : c.Checked = True : Next
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            For Each c As CheckBox In {D.chkWeitPart, D.chkNewLineP, D.chkLz3Cmt, D.chkSortK, D.chkSortP, D.chkPartChil7, D.chkEltern, D.chkPartPart, D.chkEltPartKind, D.chkPartPartKind}
                c.Checked = False
            Next
            f.cmbOfbTyp.SelectedIndex = 0
        End Try
        ' The file is read after the Finally, so a failed AusgabeStart throws before a stale book
        ' could be returned.
        Return File.ReadAllText(Path.Combine(out, "dorf_" & typ & ".htm"))
    End Function

    Const Karl As String = "Karl <span style=""font-weight:bold;"">Bauer</span>"

    <Fact>
    Public Sub Type1_FurtherPartnershipsOfThePartner_NewLine()
        Assert.DoesNotContain("weitere Partner:", Book(1))
        ' With chkWeitPart, Anna's other partnerships follow her 1828 marriage in one line: Karl
        ' (1852), then ", " and Paul (1860).
        Dim b As String = Book(1, Function(D) {D.chkWeitPart})
        Assert.Contains("1828<br><span class=""fn"">weitere Partner:</span> <img src=""hei1.gif"" alt=""oo""> 1852 Partner: " & Karl & " , <img", b)
        ' With chkNewLineP as well, Paul's partnership starts after "<br>" instead of after a
        ' comma.
        Assert.Contains(Karl & "<br><img src=""hei1.gif"" alt=""oo""> 1860 Partner: Paul", Book(1, Function(D) {D.chkWeitPart, D.chkNewLineP}))
    End Sub

    <Fact>
    Public Sub Type7_ParentsAndFurtherPartnersOfTheChildsPartner()
        ' Ticking only the child's-partner, parents and further-partner boxes leaves Lena's part
        ' ending at 1858. The second run adds chkEltPartKind and chkPartPartKind, and only then do
        ' Otto & Berta and Hans (1865) follow.
        Dim b As String = Book(7, Function(D) {D.chkPartChil7, D.chkEltern, D.chkPartPart})
        Assert.Contains("Roth</span> <img src=""hei7.gif"" alt=""oo""> 1858</span>", b)
        b = Book(7, Function(D) {D.chkPartChil7, D.chkEltern, D.chkPartPart, D.chkEltPartKind, D.chkPartPartKind})
        Assert.Contains("1858<br><span class=""fn"">Eltern: </span>Otto <span style=""font-weight:bold;"">Roth</span> <b>&</b> Berta <span style=""font-weight:bold;"">Klein</span>" &
                        "<br><span class=""fn"">weitere Partner:</span> <img src=""hei7.gif"" alt=""oo""> 1865 Partner: Hans", b)
    End Sub

    <Fact>
    Public Sub EmptyRowBeforePartnerHeading()
        Const Head As String = "<tr><td>&nbsp;</td><td colspan=3><span class=""gpn"">Ehen und Partnerschaften:"
        Assert.DoesNotContain("<span class=""lz"">", Book(1))
        ' chkLz3Cmt puts one empty "lz" row directly before the partnership heading. Without it,
        ' no such row appears anywhere.
        Assert.Contains("<tr><td colspan=4><span class=""lz"">&nbsp;</span></td></tr>" & Head, Book(1, Function(D) {D.chkLz3Cmt}))
    End Sub

    ' Johann's entry (types 1, 2): Maria (1829) before Peter (1830), Anna (1828) before Eva; ticked, as in the file.
    <Fact>
    Public Sub NoSortOfChildrenAndPartners_FileOrder()
        ' Unticked, the children and partners are sorted: Maria (1829) comes before Peter (1830),
        ' and Anna (1828) comes before Eva (1850). Ticked, they follow the file: Peter before
        ' Maria and F2's Eva as partner 1. Assert.Equal(t, ...) checks both cases with one line.
        For Each t As Boolean In {False, True}
            For Each typ As Integer In {1, 2}
                Dim b As String = If(t, Book(typ, Function(D) {D.chkSortK, D.chkSortP}), Book(typ))
                ' Cutting the text at Johann's entry drops any earlier mention of Peter or Maria,
                ' so only his children's order is compared.
                b = b.Substring(b.IndexOf("Johann <"))
                Assert.Equal(t, b.IndexOf(">Peter <") < b.IndexOf(">Maria <"))
                If typ = 1 Then Assert.Contains(If(t, "1)</td><td>Eva", "1)</td><td>Anna"), b)
            Next
        Next
    End Sub
End Class
