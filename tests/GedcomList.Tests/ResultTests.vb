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

    ' Married-name method 1: the profile's level-1 tag fills the married-name column.
    <Fact>
    Public Sub MarriedName_Level1TagIsRead()
        Dim frm As GedList = Setup("txtOutT1", "04;0;;;;;;90")
        File.WriteAllLines(Path.Combine(Dir, "test.ged"), Array.ConvertAll(Ged, Function(l) If(l = "1 NAME Johann /Müller/", l & vbCrLf & "1 _EHENAME Ehefoo", l)))
        File.WriteAllLines(Path.Combine(Dir, "test.gxpd"), {"// GEDCOM-Profil, Version 3.3.1", "grpSpezDef=0001000", "grpMarNamMeth=10000", "txtMarNam=_EHENAME;_MARN;Ehename;FamNam", "rdbChr=2"})
        frm.StartList()
        Assert.Contains("""Ehefoo""", Csv()(2))
    End Sub

End Class
