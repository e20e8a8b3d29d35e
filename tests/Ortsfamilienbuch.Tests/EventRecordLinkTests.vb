' Re-check of "einsortiert bei Ereignis": an OBJE record linked under MARR stands beside its event, and a linked
' medium on a new line under DEAT follows the place without ", ".
<Collection("OFB")>
Public Class EventRecordLinkTests
    Private Shared Function Entry(at As String, obje() As String, newLine As Boolean) As String
        Return File.ReadAllText(Path.Combine(MediaEntryTests.PictureBook(at, obje, 1,
            Sub(b)
                OFB.DfOpt.chkMedLnkEve.Checked = b : OFB.DfOpt.chkNewLineMed.Checked = b AndAlso newLine
                If Not b Then Return
                Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
                g.InsertRange(g.Count - 1, {"0 @O1@ OBJE", "1 FILE a.pdf", "1 FORM pdf", "1 TITL Schein"})
                File.WriteAllLines(OfbTests.GedPath(), g)
                File.WriteAllBytes(Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "a.pdf"), {1})
            End Sub), "dorf_e1_1.htm"))
    End Function

    <Fact>
    Public Sub RecordLinkBesideEvent_NewLineWithoutComma()
        Assert.Contains("10.05.1828 Oberdorf, Schein:&nbsp;<a href=""med/a.pdf""", Entry("1 CHIL @I3@", {"2 OBJE @O1@"}, False))
        Assert.Contains("03.01.1870 Oberdorf<br><a href=""med/a.pdf""", Entry("1 NOTE @N1@", {"2 OBJE", "3 FILE a.pdf"}, True))
    End Sub
End Class
