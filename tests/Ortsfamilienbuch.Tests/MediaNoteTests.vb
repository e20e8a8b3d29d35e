' The note of a picture shown as picture ("Foto zeigen") stands beside it, labelled as in link mode, the picture once; alt/title plain, a quote in the title kept inside them.
<Collection("OFB")>
Public Class MediaNoteTests
    <Fact>
    Public Sub PictureNote_BesideThePicture_Types1And9()
        For Each typ As Integer In {1, 9}
            Dim e As String = File.ReadAllText(Path.Combine(MediaEntryTests.PictureBook("1 OCCU Bauer",
                {"1 OBJE", "2 FILE Maria.png", "2 FORM png", "2 TITL Maria", "2 NOTE Aufgenommen in Ulm 1890"}, typ), "dorf_e" & typ & "_1.htm"))
            Assert.Contains("alt=""Maria"" title=""Maria""> , <span class=""fn"">Bemerkung:</span>Aufgenommen in Ulm 1890", e)
            Assert.Equal(1, RegularExpressions.Regex.Matches(e, "<img src=""med/Maria.png""").Count)
        Next
    End Sub

    <Fact>
    Public Sub PictureTitle_WithQuote_StaysInAttribute()
        Dim e As String = File.ReadAllText(Path.Combine(MediaEntryTests.PictureBook("1 OCCU Bauer",
            {"1 OBJE", "2 FILE Maria.png", "2 FORM png", "2 TITL Maria ""Mia"""}, 1), "dorf_e1_1.htm"))
        Assert.Contains("alt=""Maria &quot;Mia&quot;"" title=""Maria &quot;Mia&quot;"">", e)
    End Sub
End Class
