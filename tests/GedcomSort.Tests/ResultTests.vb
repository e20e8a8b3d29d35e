' Results of the sort options on a small GEDCOM.
<Collection("GedSor")>
Public Class ResultTests
    ' "Remove empty CONC and CONT lines": the blanked lines are left out of the file, the sort goes on.
    <Fact>
    Public Sub EmptyConxLinesAreLeftOut()
        Dim frm As GedSor = GedcomSortTests.Setup("SortRec=1100000000" & vbLf & "Option=00001",
            {"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Karl /Müller/", "1 RESI", "2 DATE 1910", "1 RESI", "2 DATE 1900",
             "1 NOTE Text", "2 CONT", "2 CONC", "2 CONT b", "0 @I2@ INDI", "1 NAME A /B/", "0 TRLR"})
        GedcomSortTests.Run(frm, "CmdSort_Click", Nothing, EventArgs.Empty)
        Dim s As String = String.Join("|", File.ReadAllLines(CStr(GedcomSortTests.GetF(frm, "sGedFiNaM"))))
        Assert.Contains("0 @I1@ INDI|1 NAME Karl /Müller/|1 RESI|2 DATE 1900|1 RESI|2 DATE 1910|1 NOTE Text|2 CONT b|0 @I2@ INDI", s)
    End Sub
End Class
