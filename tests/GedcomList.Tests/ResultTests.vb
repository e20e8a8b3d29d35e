' Results of the list options on the small GEDCOM of GedcomListTests' Setup.
Partial Public Class GedcomListTests

    ' A list of two persons (born in Zürich plus partner) is sorted too: surname first.
    <Fact>
    Public Sub TwoPersons_AreSorted()
        Dim frm As GedList = Setup("SelectLoc", "10000000000¤1zürich¤1")
        frm.StartList()
        Assert.Equal(2, GedList.iAnzI)
        Assert.StartsWith("""1"";""Meier, Anna""", Csv()(1))
        Assert.StartsWith("""2"";""Müller, Johann""", Csv()(2))
    End Sub

End Class
