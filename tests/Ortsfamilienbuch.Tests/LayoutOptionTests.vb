' Print colour, running number and print references, font size of notes and sources,
' several data fields / events of one kind on new lines, child rows without indent.
<Collection("OFB")>
Public Class LayoutOptionTests
    ' The test GEDCOM with two residences of Johann, two census events of the family and Peter married
    ' (his own entry), Johann emigrated twice; the book of type typ (print version with prn) with opt(True), undone by opt(False).
    Private Shared Function Book(typ As Integer, opt As Action(Of Boolean), Optional prn As Boolean = False) As String
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 CHIL @I3@"), {"1 EVEN", "2 TYPE Zensus", "2 DATE 1840", "1 EVEN", "2 TYPE Zensus", "2 DATE 1850"})
        g.InsertRange(g.IndexOf("1 FAMC @F1@"), {"1 FAMS @F2@"})
        g.InsertRange(g.IndexOf("1 OCCU Bauer"), {"1 RESI", "2 PLAC Hof 1", "1 RESI", "2 PLAC Hof 2", "1 EMIG", "2 DATE 1850", "1 EMIG", "2 DATE 1852"})
        g.InsertRange(g.IndexOf("0 TRLR"), {"0 @I5@ INDI", "1 NAME Eva /Berg/", "1 SEX F", "1 FAMS @F2@", "0 @F2@ FAM", "1 HUSB @I3@", "1 WIFE @I5@"})
        Dim out As String = OfbTests.UseGed(g)
        f.cmbOfbTyp.SelectedIndex = typ - 1 : f.chkPrint.Checked = prn : opt(True)
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            opt(False) : f.chkPrint.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
        End Try
        Return out
    End Function

    Private Shared Function Read(out As String, name As String) As String
        Return File.ReadAllText(Path.Combine(out, name))
    End Function

    ' 4: "Drucker farbig" keeps the colours of fonts and group lines in the print sheet.
    <Fact>
    Public Sub PrintColour_KeepsColoursInPrintSheet()
        Assert.DoesNotContain("#5A1E0A", Read(Book(1, Sub(b) Exit Sub, True), "dorfp.css"))
        Dim css As String = Read(Book(1, Sub(b) OFB.DfOpt.chkPrtCol.Checked = b, True), "dorfp.css")
        Assert.Contains("color:#5A1E0A;", css) : Assert.Contains("background-color:#E4D9BC;", css)
    End Sub

    ' 5: running number bold in the chosen bracket (types 1 and 9); print: references and number in the chosen form.
    <Fact>
    Public Sub RunningNumber_BoldInBracket_PrintReferencesInForm()
        Dim lfd As Action(Of Boolean) = Sub(b)
                                            OFB.DfOpt.chkLfdNr.Checked = b : OFB.DfOpt.cmbLfdNr.SelectedIndex = If(b, 2, 0)
                                        End Sub
        Assert.Contains("<tr><td colspan=4><a href=""#top""><b>[1]</b></a></td></tr>", Read(Book(1, lfd), "dorf_1.htm"))
        Assert.Contains("<tr><td><a href=""#top""><b>[1]</b></a></td>", Read(Book(9, lfd), "dorf_9.htm"))
        Dim p As String = Read(Book(1, Sub(b)
                                           OFB.PrFrm.cmbPrintLink.SelectedIndex = If(b, 2, 0) : OFB.PrFrm.chkPrintLfdNr.Checked = b
                                       End Sub, True), "dorf_1_w.htm")
        Assert.Contains("<span class=""ref""><b>", p) : Assert.Contains("<tr><td colspan=4><b>1</b></td></tr>", p)
    End Sub

    ' 6: the font panel opens with a size other than 100 %; notes and sources take that size.
    <Fact>
    Public Sub FontPanel_Usable_NotesAndSourcesSized()
        OfbTests.Setup()
        OFB.DfOpt.nudFontDfNo.Value = 80
        Assert.True(OFB.DfOpt.pnlFontDfNo.Enabled)
        Dim e As String = Read(Book(1, Sub(b)
                                           OFB.DfOpt.chkFontNo.Checked = b : OFB.DfOpt.chkFontSo.Checked = b : OFB.DfOpt.nudFontDfNo.Value = If(b, 80, 100)
                                       End Sub), "dorf_1.htm")
        Assert.False(OFB.DfOpt.pnlFontDfNo.Enabled)
        Assert.Contains("<span style=""font-size:80%"">Dorfschulze 1840-1850</span>", e)
        Assert.Contains("Quelle:</span><span style=""font-size:80%"">Kirchenbuch Oberdorf", e)
    End Sub

    ' 7: several residences (data fields) and census events of one kind each on a new line.
    <Fact>
    Public Sub NewLine_AlsoForMultipleDataFieldsAndEvents()
        Dim e As String = Read(Book(1, Sub(b)
                                           For Each c As CheckBox In {OFB.DfOpt.chkNewLineDf, OFB.DfOpt.chkNewLineMuD, OFB.DfOpt.chkNewLineE, OFB.DfOpt.chkNewLineMuE}
                                               c.Checked = b
                                           Next
                                       End Sub), "dorf_1.htm")
        Assert.Contains("Hof 1<br>Hof 2", e) : Assert.Contains("1840<br>1850", e)
        Assert.Contains("1850<br><span class=""fn"">Auswanderung:</span>1852", e) ' a person's own events too
    End Sub

    ' 8: child rows without the indent cell, the name over the remaining columns; type 9: the children's table.
    <Fact>
    Public Sub ChildRows_WithoutIndent()
        Assert.Contains("Kinder:</span></td></tr><tr><td><span style=""font-size:100%"">1.</span></td><td colspan=3>",
                        Read(Book(1, Sub(b) OFB.DfOpt.chkDelChilInd.Checked = b), "dorf_1.htm"))
        Assert.Contains("<tr><td colspan=2><span style=""font-size:100%""><table", Read(Book(9, Sub(b) OFB.DfOpt.chkDelChilInd.Checked = b), "dorf_9.htm"))
    End Sub
End Class
