' "Ausgabelänge für PLAC" cuts the birth and death places of each pair in the text and HTML lists.
Public Class PlaceLengthTests
    <Fact>
    Public Sub OutPlac_CutsPlacesInTextAndHtmlList()
        Dim f As GedDup = DupliTests.CheckNames(DupliTests.Frm())
        f.nudOutPlac.Value = 8
        f.txtGedDatei.Text = DupliTests.WriteGed(DupliTests.NewDir(), "a.ged", DupliTests.GedA.Replace("PLAC Berlin", "PLAC Berlin-Mitte"))
        f.StartDupli()
        Assert.Equal(1, GedDup.iAnzGd)
        For Each s As String In {File.ReadAllText(GedDup.sLogFile), File.ReadAllText(GedDup.sLogFileH)}
            Assert.Contains(" in Berlin-M ", s)
            Assert.DoesNotContain("Berlin-Mitte", s)
        Next
    End Sub
End Class
