' Re-check of issue 49: a linked letter under a family's standard event (engagement) starts its own line with
' "verlinkte Medien" in neuer Zeile, without the ", " before it.
<Collection("OFB")>
Public Class Recheck49Tests
    <Fact>
    Public Sub LinkedMediaOfFamilyStdEvent_OnNewLine()
        Dim e As String = File.ReadAllText(Path.Combine(MediaEntryTests.PictureBook("1 CHIL @I3@", {"1 ENGA", "2 PLAC Unterdorf", "2 OBJE", "3 FILE brief.pdf", "3 FORM pdf"}, 1,
            Sub(b)
                OFB.DfOpt.chkMedLnkEve.Checked = b : OFB.DfOpt.chkNewLineMed.Checked = b
                If b Then File.WriteAllBytes(Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "brief.pdf"), {1})
            End Sub), "dorf_e1_1.htm"))
        Assert.Contains("Unterdorf<br><a href=""med/brief.pdf""", e)
    End Sub
End Class
