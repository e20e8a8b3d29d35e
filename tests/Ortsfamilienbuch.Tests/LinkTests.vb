' Links of the book's lines to the own entries of the persons named there.
<Collection("OFB")>
Public Class LinkTests
    ' A married son whose person number is above the number of entries (Georg and Eva with the
    ' single daughters Anna and Lena and the son Johann, married to Katharina) is linked to his own
    ' entry from his parents' child line, in type 2 and in type 4 (ancestors of Johann); there,
    ' without the parents' block, his own entry links to his father's.
    <Fact>
    Public Sub OwnEntry_LinkedFromChildAndParentLines()
        Dim f As OFB = OfbTests.Setup()
        Dim p() As String = {"Georg M F1", "Eva F F1", "Anna F", "Lena F", "Johann M F2", "Katharina F F2"}
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8"}
        For i As Integer = 0 To p.Length - 1
            Dim w() As String = p(i).Split(" "c)
            g.AddRange({"0 @I" & i + 1 & "@ INDI", "1 NAME " & w(0) & " /Müller/", "1 SEX " & w(1), "1 BIRT", "2 DATE " & 1800 + 20 * (i \ 2)})
            If w.Length > 2 Then g.Add("1 FAMS @" & w(2) & "@")
            If i >= 2 AndAlso i <= 4 Then g.Add("1 FAMC @F1@")
        Next
        g.AddRange({"0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@", "1 CHIL @I4@", "1 CHIL @I5@", "0 @F2@ FAM", "1 HUSB @I5@", "1 WIFE @I6@", "0 TRLR"})
        Dim out As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(out)
        File.WriteAllLines(OfbTests.GedPath(), g)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", out)
        OFB.DfOpt.chkGesamtDat.Checked = True
        Dim b As String = ""
        For Each t As Integer In {2, 4}
            f.cmbOfbTyp.SelectedIndex = t - 1
            If t = 4 Then ProbandTypeTests.Proband("johann", "müller") : OFB.DfOpt.chkEltern.Checked = False
            Assert.True(f.AusgabeStart(), OFB.TssText())
            b = File.ReadAllText(Path.Combine(out, "dorf_" & t & ".htm"))
            Assert.Matches("%"">Johann <span style=""font-weight:bold;"">Müller</span>[^\n]*?<a href=""dorf_" & t & ".htm#i\d+"">", b)
        Next
        Assert.Matches("=3>Johann <span style=""font-weight:bold;"">Müller</span> <img[^>]*> <a href=""dorf_4.htm#i\d+"">", b)
        OFB.DfOpt.chkEltern.Checked = True : f.cmbOfbTyp.SelectedIndex = 0
    End Sub
End Class
