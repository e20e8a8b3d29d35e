' Married name and occupation given as EVEN value + TYPE ("Merkmal 1") leave out the event's place.
Partial Public Class GedcomListTests

    <Fact>
    Public Sub EvenValueMethods_WithoutPlace()
        Dim frm As GedList = Setup("txtOutT1", "04;0;;;;;;90")
        Profile("1 NAME Johann /Müller/", "1 EVEN Huber-Keller|2 TYPE Ehename|2 DATE 1880|2 PLAC Bern|1 EVEN Schmied|2 TYPE Beruf|2 PLAC Thun",
                "grpSpezDef=0001100", "grpMarNamMeth=00100", "txtMarNam=_EHENAME;_MARN;Ehename;FamNam", "grpOccuMeth1=100", "txtOccu1=Beruf;Beruf")
        frm.StartList()
        Assert.StartsWith("""2"";""Müller, Johann"";""I1"";""Huber-Keller"";""Bern, Schweiz"";""Schmied"";", Csv()(2))
    End Sub

    ' A plain "1 OCCU" shows without its PLAC, and the PLAC left out of a column stays an event place ("Ereignisse Person").
    <Fact>
    Public Sub PlainOccuWithoutPlace_PlacStaysEventPlace()
        Dim frm As GedList = Setup("txtOutT1", "04;0;;;;;;90", "SelectLoc", "10000001000¤1bern*;aarau¤1")
        Profile("1 NAME Maria /Schmid/", "1 EVEN Keller|2 TYPE Ehename|2 PLAC Aarau|1 OCCU Magd|2 PLAC Biel",
                "grpSpezDef=0001000", "grpMarNamMeth=00100", "txtMarNam=_EHENAME;_MARN;Ehename;FamNam", "grpOccuMeth1=001", "txtOccu1=Beruf;Beruf")
        frm.StartList()
        Assert.Contains(Csv(), Function(l) l.StartsWith("""4"";""Schmid, Maria"";""I4"";""Keller"";"""";""Magd"";"))
    End Sub

    ' Home place by EVEN value + TYPE (method 4) holds the value only, living place by TYPE + PLAC (method 5) the PLAC only.
    <Fact>
    Public Sub HomeLivingPlace_OnlyThePartTheMethodNames()
        Dim frm As GedList = Setup("txtOutT1", "06;0;;;;;;90")
        Profile("1 NAME Johann /Müller/", "1 EVEN Heim4|2 TYPE Heimatort|2 PLAC PlHeim4|1 EVEN Leb5|2 TYPE Lebensort|2 PLAC PlLeb5", "grpSpezDef=0110000",
                "grpBueOrtMeth=00010", "txtBueOrt=_B;_B;Heimatort;Heimatort;Heimatort", "grpLebOrtMeth=000010", "txtLebOrt=_L;_L;Lebensort;Lebensort;Lebensort")
        frm.StartList()
        Assert.StartsWith("""2"";""Müller, Johann"";""I1"";""Heim4"";", Csv()(2))
        Assert.Equal("PlLeb5", GedList.sDaI(18, 0))
    End Sub

    ' TYPE + PLAC methods (married name 4, occupation 3) hold the PLAC only; home place method 3 is marked by the EVEN value, not by TYPE.
    <Fact>
    Public Sub PlacMethods_PlacOnly_Method3ByValueOnly()
        Dim frm As GedList = Setup("txtOutT1", "04;0;;;;;;90")
        Profile("1 NAME Johann /Müller/", "1 EVEN Eins|2 TYPE Ehename|2 PLAC Huber-Keller|1 EVEN Zwei|2 TYPE Beruf|2 PLAC Schmied|1 EVEN Drei|2 TYPE Heimatort|2 PLAC Thun",
                "grpSpezDef=0111100", "grpMarNamMeth=00010", "txtMarNam=_EHENAME;_MARN;x;Ehename;FamNam", "grpOccuMeth1=001", "txtOccu1=Beruf;Beruf",
                "grpBueOrtMeth=00100", "txtBueOrt=_B;_B;Heimatort;Heimatort;Heimatort", "grpLebOrtMeth=100000", "txtLebOrt=_L;_L;Lebensort;Lebensort;Lebensort")
        frm.StartList()
        Assert.StartsWith("""2"";""Müller, Johann"";""I1"";""Huber-Keller"";""Bern, Schweiz"";""Schmied"";", Csv()(2))
        Assert.Equal("", GedList.sDaI(20, 0))
    End Sub

End Class
