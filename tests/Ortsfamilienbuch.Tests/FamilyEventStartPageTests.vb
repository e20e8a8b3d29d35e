' The family events follow the data-field window's family-events box; the start page
' lists the print parts in their order.
<Collection("OFB")>
Public Class FamilyEventStartPageTests
    ''' <summary>
    ''' Book passes the GEDCOM at OfbTests.GedPath as the data file again, creates an "out" folder
    ''' beside it, writes the whole book and returns that folder. Callers must edit the GEDCOM or
    ''' set options before calling it, because the file is read only when AusgabeStart runs.
    ''' </summary>
    Private Shared Function Book(f As OFB) As String
        Dim o As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(o) : OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", o)
        OFB.DfOpt.chkGesamtDat.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Return o
    End Function

    <Fact>
    Public Sub FamilyEvents_ShownByTheFamilyEventsBox_NotByTheLdsBox()
        Dim f As OFB = OfbTests.Setup()
        Dim g As List(Of String) = File.ReadAllLines(OfbTests.GedPath()).ToList
        ' Inserting the event before the first CHIL line puts it inside family F1, so it is a
        ' family event rather than a person's.
        g.InsertRange(g.IndexOf("1 CHIL @I3@"), {"1 EVEN", "2 TYPE Verlobung", "2 DATE 2 JAN 1828"})
        File.WriteAllLines(OfbTests.GedPath(), g)
        OFB.DfOpt.chkStdEveEhe.Checked = True : OFB.DfOpt.chkStdLds.Checked = False
        Assert.Contains("Verlobung", File.ReadAllText(Path.Combine(Book(f), "dorf_1.htm")))
        ' The second run swaps the two boxes, so the engagement must vanish when only the LDS box
        ' is ticked. The next line clears that box so later tests in the shared "OFB" collection
        ' start with both boxes off.
        OFB.DfOpt.chkStdEveEhe.Checked = False : OFB.DfOpt.chkStdLds.Checked = True
        Assert.DoesNotContain("Verlobung", File.ReadAllText(Path.Combine(Book(f), "dorf_1.htm")))
        OFB.DfOpt.chkStdLds.Checked = False
    End Sub

    <Fact>
    Public Sub StartPage_ListsThePrintPartsInTheirOrder()
        Dim f As OFB = OfbTests.Setup()
        f.chkPrint.Checked = True : OFB.PrFrm.chkPrntSplit.Checked = True : OFB.PrFrm.nudSplitPrint.Value = 3
        OFB.PrFrm.txtSplit1.Text = "M" : OFB.PrFrm.txtSplit2.Text = "S"
        Dim idx As String = File.ReadAllText(Path.Combine(Book(f), "index.htm"))
        ' The options are reset before the assertions, so a failing check cannot leave the print
        ' split on for the next test.
        f.chkPrint.Checked = False : OFB.PrFrm.chkPrntSplit.Checked = False : OFB.PrFrm.txtSplit1.Text = "" : OFB.PrFrm.txtSplit2.Text = ""
        ' IndexOf gives -1 for a missing link. Requiring p(0) > 0 and a strictly rising order
        ' therefore also proves that all three part links exist, e.g. 120, 340, 560 passes while a
        ' missing w2 fails.
        Dim p() As Integer = {1, 2, 3}.Select(Function(n) idx.IndexOf("href=""dorf_1_w" & n & ".htm""")).ToArray
        Assert.True(p(0) > 0 AndAlso p(0) < p(1) AndAlso p(1) < p(2), String.Join(",", p))
    End Sub
End Class
