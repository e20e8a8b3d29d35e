' Hans married Anna twice (F1 1845 with Karl, F2 1870 with Ludwig): each child belongs to its own partnership.
<Collection("OFB")>
Public Class ChildRowSamePartnerTests
    Private Shared Function Book(t As Integer) As String
        Dim f As OFB = OfbTests.Setup()
        Dim Out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "0 @I2@ INDI", "1 NAME Anna /Bell/", "1 SEX F",
            "0 @I3@ INDI", "1 NAME Karl /Kunz/", "0 @I4@ INDI", "1 NAME Ludwig /Kunz/", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1845", "1 CHIL @I3@",
            "0 @F2@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1870", "1 CHIL @I4@", "0 TRLR"})
        OFB.DfOpt.chkKind.Checked = True : OFB.DfOpt.chkPartnership.Checked = True
        f.cmbOfbTyp.SelectedIndex = t - 1 : Issue19Tests.Proband("hans", "kunz")
        Assert.True(f.AusgabeStart(), OFB.TssText())
        f.cmbOfbTyp.SelectedIndex = 0
        Return File.ReadAllText(Path.Combine(Out, "dorf_" & t & ".htm"))
    End Function

    <Fact>
    Public Sub Type6_ChildOfTheSecondMarriageToTheSameWife()
        Assert.Matches(">Ludwig (?:(?!</tr>).)*?""oo""> 2,", Book(6))
    End Sub

    <Fact>
    Public Sub Types2And9_EachMarriageRowListsOnlyItsChildren()
        For Each t As Integer In {2, 9}
            Dim b As String = Book(t)
            Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(b, ">Karl ").Count)
            Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(b, ">Ludwig ").Count)
        Next
    End Sub
End Class
