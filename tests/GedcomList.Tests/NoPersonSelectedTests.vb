' Part of GedcomListTests, whose Setup writes the GEDCOM and settings.
Partial Public Class GedcomListTests

    ' A selection that meets no person writes no list, and the log says so instead of naming a list of 0 persons.
    <Fact>
    Public Sub NoPersonSelected_LogSaysNoListWritten()
        Dim frm As GedList = Setup("SelectLoc", "10000000000¤1nirgendwo¤1")
        frm.StartList()
        Assert.Equal(0, GedList.iAnzI)
        Dim sLog As String = File.ReadAllText(Path.Combine(Dir, "test_lst.log"))
        Assert.Contains("es wurde keine Liste geschrieben", sLog)
        Assert.DoesNotContain("0 Personen geschrieben", sLog)
    End Sub

End Class
