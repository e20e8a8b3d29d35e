' Found by running GedcomRenum as a new user: persons and families renumbered together.
<Collection("GedRen")>
Public Class MissingReferenceTests
    ' A FAMC to a missing family and a SOUR to a missing source are two references, also when families and sources are
    ' renumbered with the persons.
    <Fact>
    Public Sub MissingFamilyAndSourceReferencesAreCountedOnce()
        Dim frm As GedRen = GedcomRenumTests.Setup("RenumI=10¤1;1011;1;1¤I¤0" & vbLf & "RenumFNSRL=010010¤1;1;1;1;1;1¤N;S;R;L;F;O",
            {"0 HEAD", "1 CHAR UTF-8", "0 @I7@ INDI", "1 NAME Jörg /Müller/", "1 FAMS @F1@", "0 @I3@ INDI", "1 NAME Lütz /Weiß/", "1 FAMC @F9@", "1 BIRT", "2 SOUR @S9@",
             "0 @F1@ FAM", "1 HUSB @I7@", "0 @S1@ SOUR", "1 TITL Kirchenbuch", "0 TRLR"})
        Dim sMsg As String = GedcomRenumTests.RunBox(frm, "CmdRenum_Click", DialogResult.Yes)
        Assert.StartsWith("2 Verweise auf nicht vorhandene Datensätze", sMsg)
        Assert.Contains("2 SOUR @S9_OR@", File.ReadAllLines(GedRen.sGedFiNaM))
        Assert.Contains("2 Verweise auf nicht vorhandene Datensätze:", File.ReadAllText(GedRen.sLogFile))
    End Sub
End Class
