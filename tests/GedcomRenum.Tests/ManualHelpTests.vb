' When the manual is there but can't be opened (no PDF viewer here), the message names that manual.
<Collection("GedRen")>
Public Class ManualHelpTests
    <Fact>
    Public Sub Help_ManualCannotBeOpened_NamesTheManual()
        Dim frm As GedRen = GedcomRenumTests.Setup("RenumI=10¤1;1011;1;1¤I¤0")
        Dim d As String = Path.Combine(Path.GetTempPath(), "gedren-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        File.WriteAllText(Path.Combine(d, "BRITETIX-Handbuch-7.pdf"), "%PDF")
        GedcomRenumTests.SetF(frm, "sGedIniDir", d)
        Dim sMsg As String = GedcomRenumTests.RunBox(frm, "CmdHelp_Click", DialogResult.OK)
        Assert.StartsWith("Fehler in Help beim Aufruf von Process.Start(BRITETIX-Handbuch-7.pdf)", sMsg)
    End Sub
End Class
