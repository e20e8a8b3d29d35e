' Type 9 with the data field font size (screen) closes each font span it opens.
<Collection("OFB")>
Public Class TagBalanceTests
    ' The test GEDCOM with Peter married to Eva (no data), the book of type typ; returns the file name.
    Private Shared Function Book(typ As Integer, prn As Boolean, name As String) As String
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 FAMC @F1@"), {"1 FAMS @F2@"})
        g.InsertRange(g.IndexOf("0 TRLR"), {"0 @I5@ INDI", "1 NAME Eva /Berg/", "1 SEX F", "1 FAMS @F2@", "0 @F2@ FAM", "1 HUSB @I3@", "1 WIFE @I5@"})
        Dim out As String = OfbTests.UseGed(g)
        f.cmbOfbTyp.SelectedIndex = typ - 1 : f.chkPrint.Checked = prn : OFB.DfOpt.nudFontDfNo.Value = 80 : OFB.DfOpt.chkFontDf.Checked = True
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            OFB.DfOpt.chkFontDf.Checked = False : OFB.DfOpt.nudFontDfNo.Value = 100 : f.chkPrint.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
        End Try
        Return File.ReadAllText(Path.Combine(out, name))
    End Function

    Private Shared Sub Balanced(s As String, ParamArray tags() As String)
        For Each t As String In tags
            Assert.Equal(t & Text.RegularExpressions.Regex.Matches(s, "<" & t & "[ >]").Count, t & Text.RegularExpressions.Regex.Matches(s, "</" & t & ">").Count)
        Next
    End Sub

    <Fact>
    Public Sub Type9_Screen_SpansBalanced()
        Balanced(Book(9, False, "dorf_9.htm"), "span")
    End Sub
End Class
