' A person's unreadable birth date, sorted by name (the default), is logged with its line number
' and the renumbering goes on.
<Collection("GedRen")>
Public Class BadSortDateTests
    <Fact>
    Public Sub BadSortDateIsLoggedAndRenumberingGoesOn()
        Dim frm As GedRen = GedcomRenumTests.Setup("RenumI=10¤1;1011;1;1¤I¤0" & vbLf & "RenumFNSRL=000000¤1;1;1;1;1;1¤N;S;R;L;F;O",
            {"0 HEAD", "1 CHAR UTF-8", "0 @I7@ INDI", "1 NAME Karl /Müller/", "1 BIRT", "2 DATE 1850",
             "0 @I3@ INDI", "1 NAME Anna /Adler/", "1 BIRT", "2 DATE Ostern 18x5", "0 TRLR"})
        GedcomRenumTests.Run(frm, "CmdRenum_Click", Nothing, EventArgs.Empty)
        Assert.Contains("10: @I3@ -> 1 BIRT -> 2 DATE Ostern 18x5 => Sort: 0000.00.00 ##", File.ReadAllText(GedRen.sLogFile))
        Assert.Equal({"0 @I1@ INDI", "0 @I2@ INDI"}, File.ReadAllLines(GedRen.sGedFiNaM).Where(Function(l) l.EndsWith(" INDI")).ToArray)
    End Sub
End Class
