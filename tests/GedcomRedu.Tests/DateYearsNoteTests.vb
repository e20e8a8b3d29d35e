' With dates shortened to years, NOTE and CONC texts holding " DATE " stay as they are and are no date errors.
<Collection("GedRed")>
Public Class DateYearsNoteTests
    <Fact>
    Public Sub DateYYYY_NoteTextWithDate_KeptAndNotLogged()
        Dim d As String = Fx.Dir(), g As String = Path.Combine(d, "test.ged"), n() As String = {"1 NOTE Taufe DATE 12 MAR 1850 in Bern", "2 CONC  DATE (lange)"}
        File.WriteAllText(g, File.ReadAllText(g).Replace("1 OCCU Bauer", "1 OCCU Bauer" & vbCrLf & String.Join(vbCrLf, n)))
        Dim s As String = Fx.Redu(d, "Option=000;10100;0;00000;0000010;10;000")
        For Each l As String In n : Assert.Contains(l, s) : Next
        Assert.DoesNotContain("(lange)", File.ReadAllText(Path.Combine(d, "test_red.log")))
    End Sub
End Class
