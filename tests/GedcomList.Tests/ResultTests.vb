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

    ' Ancestors up to three generations of two start persons: Peter, queued first, reaches the shared
    ' ancestor Mitte at his last level; Maria reaches Mitte one level earlier, so Mitte's father is listed too.
    <Fact>
    Public Sub Ancestors_SharedAncestorGoesOnForTheNearerStartPerson()
        Dim frm As GedList = Setup("SelectOpt", "00010000000000;03;00;5", "SelectLoc", "00000000000¤1¤1", "SelectPersA", "121start¤100¤100¤100¤100")
        File.WriteAllLines(Path.Combine(Dir, "test.ged"), {"0 HEAD", "1 GEDC", "2 VERS 5.5.1", "1 CHAR UTF-8",
            "0 @I5@ INDI", "1 NAME Peter /Start/", "1 FAMC @F1@", "0 @I4@ INDI", "1 NAME Maria /Start/", "1 FAMC @F3@",
            "0 @I3@ INDI", "1 NAME Johann /Huber/", "1 FAMC @F3@", "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Mitte /Ahn/", "1 FAMC @F4@", "1 FAMS @F3@",
            "0 @I1@ INDI", "1 NAME Alt /Ahn/", "1 FAMS @F4@", "0 @F1@ FAM", "1 HUSB @I3@", "1 CHIL @I5@",
            "0 @F3@ FAM", "1 HUSB @I2@", "1 CHIL @I3@", "1 CHIL @I4@", "0 @F4@ FAM", "1 HUSB @I1@", "1 CHIL @I2@", "0 TRLR"})
        frm.StartList()
        Assert.Equal(5, GedList.iAnzI)
    End Sub

    ' Two family columns on EVEN with different TYPE texts: only the column of the event's TYPE gets its value.
    <Fact>
    Public Sub FamilyEvenColumns_OnlyTheMatchingTypeGetsTheValue()
        Dim frm As GedList = Setup("txtOutT4", "00;2;EVEN;;;Verlobung;Verlobung;100", "txtOutT5", "00;2;EVEN;;;Scheidung;Scheidung;100")
        File.WriteAllLines(Path.Combine(Dir, "test.ged"), Array.ConvertAll(Ged, Function(l) If(l = "1 CHIL @I3@", l & vbCrLf & "1 EVEN Juni" & vbCrLf & "2 TYPE Verlobung", l)))
        frm.StartList()
        Assert.Equal("""2"";""Müller, Johann"";""I1"";""12 MAR 1850"";""Bern, Schweiz"";""Bauer"";""Juni"";""""", Csv()(2))
    End Sub

End Class
