' Type 9 (church register): links from an entry to the entries of parents, partners and children.
<Collection("OFB")>
Public Class Type9Tests
    ' Three generations: Georg+Eva (Johann, Maria, single Anna); Johann+Katharina (Georg jr, Barbara);
    ' Peter with Maria and Rosa; Barbara's daughter Lena, father unknown, marries Franz. Anna is Peter's godmother.
    Private Shared Function Setup9(ByRef out As String) As OFB
        Dim f As OFB = OfbTests.Setup()
        ' Name, sex, baptism (C) or birth (B), death, families as spouse, family as child.
        Dim p() As String = {"Georg Müller M C1800 D1870 F1", "Eva Weber F B1804 D1880 F1", "Johann Müller M C1826 - F2 F1",
                             "Maria Müller F B1828 - F3 F1", "Anna Müller F C1830 D1890 - F1", "Peter Schmidt M B1825 - F3,F5",
                             "Katharina Bauer F B1829 - F2", "Georg Müller M C1851 - F4 F2", "Elisabeth Klein F B1853 - F4",
                             "Barbara Müller F B1853 D1900 F6 F2", "Jakob Schmidt M C1853 - - F3", "Rosa Kern F B1830 - F5",
                             "Lena Müller F B1880 - F7 F6", "Franz Huber M B1878 - F7"}
        Dim fam() As String = {"1 2 1825 3 4 5", "3 7 1850 8 10", "6 4 1852 11", "8 9 1875", "6 12 1860", "0 10 1879 13", "14 13 1900"}
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8"}
        For i As Integer = 0 To p.Length - 1
            Dim w() As String = p(i).Split(" "c)
            g.AddRange({"0 @I" & i + 1 & "@ INDI", "1 NAME " & w(0) & " /" & w(1) & "/", "1 SEX " & w(2), If(w(3)(0) = "C"c, "1 CHR", "1 BIRT"), "2 DATE 1 MAR " & w(3).Substring(1)})
            If w(4) <> "-" Then g.AddRange({"1 DEAT", "2 DATE 2 DEC " & w(4).Substring(1)})
            If w.Length > 5 AndAlso w(5) <> "-" Then g.AddRange(w(5).Split(","c).Select(Function(s) "1 FAMS @" & s & "@"))
            If w.Length > 6 Then g.Add("1 FAMC @" & w(6) & "@")
            If i = 4 Then g.AddRange({"1 ASSO @I6@", "2 RELA Patin"})
        Next
        For k As Integer = 0 To fam.Length - 1
            Dim w() As String = fam(k).Split(" "c)
            g.AddRange({"0 @F" & k + 1 & "@ FAM", If(w(0) = "0", "", "1 HUSB @I" & w(0) & "@"), "1 WIFE @I" & w(1) & "@", "1 MARR", "2 DATE 1 MAY " & w(2)})
            g.AddRange(w.Skip(3).Select(Function(c) "1 CHIL @I" & c & "@"))
        Next
        g.Add("0 TRLR") : g.RemoveAll(Function(x) x = "")
        out = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(out)
        File.WriteAllLines(OfbTests.GedPath(), g)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", out)
        OFB.DfOpt.chkGesamtDat.Checked = True : OFB.DfOpt.chkWeiBez.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub Type9_LinksGoToTheEntriesOfParentsPartnersAndChildren()
        Dim out As String = Nothing, f As OFB = Setup9(out)
        ' A type-1 book before, in the same run, leaves no entry number whose links type 9 then drops.
        f.cmbOfbTyp.SelectedIndex = 0 : Assert.True(f.AusgabeStart(), OFB.TssText())
        f.cmbOfbTyp.SelectedIndex = 8
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim b As String = File.ReadAllText(Path.Combine(out, "dorf_9.htm"))
        Dim e() As String = RegularExpressions.Regex.Split(b, "<a name=""i\d+""></a>")
        Dim head As Func(Of String, String) = Function(n) RegularExpressions.Regex.Match(e(CInt(n)), "<tr><td colspan=""2"">.*?</tr>").Value
        ' A name followed by a link (parents' line: the mother; child and child's partner) leads to an entry of that person.
        Dim ms = RegularExpressions.Regex.Matches(b, "(\w+ <span style=""font-weight:bold;"">\w+</span>)(?: <img[^>]*>)? <a href=""dorf_9.htm#i(\d+)""")
        Assert.Equal(14, ms.Count)
        For Each m As RegularExpressions.Match In ms
            Assert.Contains(m.Groups(1).Value, head(m.Groups(2).Value))
        Next
        ' Peter's two entries link each other; Anna, without an entry of her own, to the one listing her as a child.
        ms = RegularExpressions.Regex.Matches(b, "(?s)<a name=""i(\d+)""></a>(?:(?!<a name=).)*?Anna Müller <a href=""dorf_9.htm#i(\d+)"".{0,80}weitere Partner:</span> <a href=""dorf_9.htm#i(\d+)""")
        Assert.Equal(2, ms.Count)
        For Each m As RegularExpressions.Match In ms
            Assert.Contains("Anna <span", e(CInt(m.Groups(2).Value)))
            Assert.NotEqual(m.Groups(1).Value, m.Groups(3).Value)
            Assert.Contains("Peter <span", head(m.Groups(3).Value))
        Next
        OFB.DfOpt.chkWeiBez.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
    End Sub

    ' Screen and print: Barbara's child row spans birth and death only (her family has no husband) and
    ' every row opens with <tr>; Anna is named as Peter's godmother with her role; the parents' line
    ' goes with "Eltern unterdrücken".
    <Fact>
    Public Sub Type9_RowsOpenWithTr_GodparentWithRole_ParentsLineByOption()
        Dim out As String = Nothing, f As OFB = Setup9(out)
        f.cmbOfbTyp.SelectedIndex = 8
        For Each p As Boolean In {True, False}
            f.chkPrint.Checked = p : Assert.True(f.AusgabeStart(), OFB.TssText())
            Dim b As String = File.ReadAllText(Path.Combine(out, If(p, "dorf_9_w.htm", "dorf_9.htm")))
            Assert.DoesNotMatch("</t[dr]>(?!\s*(<t[dr]|</t[dr]|</table|<!--|$))", b)
            Assert.Matches("rowspan=""2""><span[^>]*>Barbara", b)
            Assert.Contains("Patin: </span>Anna Müller", b)
            Assert.Contains("<td>Eltern:</td>", b)
        Next
        OFB.DfOpt.chkElternElim.Checked = True : Assert.True(f.AusgabeStart(), OFB.TssText())
        Assert.DoesNotContain("Eltern:", File.ReadAllText(Path.Combine(out, "dorf_9.htm")))
        OFB.DfOpt.chkElternElim.Checked = False : OFB.DfOpt.chkWeiBez.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
    End Sub
End Class
