' A blank line inside a person record is passed over when persons are sorted; renumbering goes on.
<Collection("GedRen")>
Public Class BlankLineTests
    <Fact>
    Public Sub BlankLineInPersonIsPassedOverWhenSorted()
        Dim frm As GedRen = GedcomRenumTests.Setup("RenumI=10¤1;1011;1;1¤I¤0" & vbLf & "RenumFNSRL=000000¤1;1;1;1;1;1¤N;S;R;L;F;O",
            {"0 HEAD", "1 CHAR UTF-8", "0 @I7@ INDI", "1 NAME Karl /Müller/", "", "1 BIRT", "2 DATE 1850",
             "0 @I3@ INDI", "1 NAME Anna /Adler/", "0 TRLR"})
        GedcomRenumTests.Run(frm, "CmdRenum_Click", Nothing, EventArgs.Empty)
        Dim s() As String = File.ReadAllLines(GedRen.sGedFiNaM)
        Assert.Equal({"0 @I1@ INDI", "1 NAME Anna /Adler/"}, s.Skip(Array.IndexOf(s, "0 @I1@ INDI")).Take(2).ToArray)
        Assert.Contains("0 @I2@ INDI", s)
    End Sub
End Class
