' Results of the renumbering options on a small GEDCOM.
<Collection("GedRen")>
Public Class ResultTests
    ' Sort by date of death, burial where it is missing, persons without a date at the end (by name);
    ' new numbers from 5 with mark K, records kept in their original order.
    <Fact>
    Public Sub DateSequenceNumbersByDeathOrBurial()
        Dim frm As GedRen = GedcomRenumTests.Setup("RenumI=10¤2;0100;0;5¤K¤0" & vbLf & "RenumFNSRL=000000¤1;1;1;1;1;1¤N;S;R;L;F;O",
            {"0 HEAD", "1 CHAR UTF-8", "0 @I7@ INDI", "1 NAME Karl /Müller/", "1 DEAT", "2 DATE 1920", "0 @I3@ INDI", "1 NAME Paul /Müller/",
             "0 @I1@ INDI", "1 NAME Zoe /Adler/", "1 ASSO @I9@", "0 @I9@ INDI", "1 NAME Anna /Schmidt/", "1 BURI", "2 DATE 1900", "0 TRLR"})
        GedcomRenumTests.Run(frm, "CmdRenum_Click", Nothing, EventArgs.Empty)
        Dim s() As String = File.ReadAllLines(GedRen.sGedFiNaM)
        Assert.Equal({"0 @K6@ INDI", "0 @K8@ INDI", "0 @K7@ INDI", "0 @K5@ INDI"}, s.Where(Function(l) l.EndsWith(" INDI")).ToArray)
        Assert.Contains("1 ASSO @K5@", s)
    End Sub
End Class
