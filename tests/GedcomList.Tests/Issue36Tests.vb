' Issue 36: married name and occupation given as EVEN value + TYPE ("Merkmal 1") leave out the event's place.
Partial Public Class GedcomListTests

    <Fact>
    Public Sub Issue36_EvenValueMethods_WithoutPlace()
        Dim frm As GedList = Setup("txtOutT1", "04;0;;;;;;90")
        Profile("1 NAME Johann /Müller/", "1 EVEN Huber-Keller|2 TYPE Ehename|2 DATE 1880|2 PLAC Bern|1 EVEN Schmied|2 TYPE Beruf|2 PLAC Thun",
                "grpSpezDef=0001100", "grpMarNamMeth=00100", "txtMarNam=_EHENAME;_MARN;Ehename;FamNam", "grpOccuMeth1=100", "txtOccu1=Beruf;Beruf")
        frm.StartList()
        Assert.StartsWith("""2"";""Müller, Johann"";""I1"";""Huber-Keller"";""Bern, Schweiz"";""Schmied"";", Csv()(2))
    End Sub

    ' A plain "1 OCCU" shows without its PLAC, and the PLAC left out of a column stays an event place ("Ereignisse Person").
    <Fact>
    Public Sub Issue36_PlainOccuWithoutPlace_PlacStaysEventPlace()
        Dim frm As GedList = Setup("txtOutT1", "04;0;;;;;;90", "SelectLoc", "10000001000¤1bern*;aarau¤1")
        Profile("1 NAME Maria /Schmid/", "1 EVEN Keller|2 TYPE Ehename|2 PLAC Aarau|1 OCCU Magd|2 PLAC Biel",
                "grpSpezDef=0001000", "grpMarNamMeth=00100", "txtMarNam=_EHENAME;_MARN;Ehename;FamNam", "grpOccuMeth1=001", "txtOccu1=Beruf;Beruf")
        frm.StartList()
        Assert.Contains(Csv(), Function(l) l.StartsWith("""4"";""Schmid, Maria"";""I4"";""Keller"";"""";""Magd"";"))
    End Sub

End Class
