' Profile definitions that GedcomList's reader hands on to its columns and place selection.
Partial Public Class GedcomListTests

    Private Shared Sub Profile(sAfter As String, sLines As String, ParamArray gxpd() As String)
        File.WriteAllLines(Path.Combine(Dir, "test.ged"), Array.ConvertAll(Ged, Function(l) If(l = sAfter, l & vbCrLf & sLines.Replace("|", vbCrLf), l)))
        File.WriteAllLines(Path.Combine(Dir, "test.gxpd"), {"// GEDCOM-Profil, Version 3.3.1"}.Concat(gxpd).Concat({"rdbChr=2"}).ToArray)
    End Sub

    ' Living and home place method 3 ("Merkmal 1"): an EVEN/FACT with the profile's text as value, the place in its PLAC.
    <Fact>
    Public Sub Places_Method3_EvenValueWithPlac()
        Dim frm As GedList = Setup("txtOutT1", "06;0;;;;;;90", "SelectLoc", "00100000000¤1oberdorf¤1")
        Profile("1 OCCU Bauer", "1 EVEN Lebensort|2 PLAC Oberdorf|1 FACT Heimatort|2 PLAC Altstadt", "grpSpezDef=0110000",
                "grpBueOrtMeth=00100", "txtBueOrt=_B;_B;Heimatort;Heimatort;Heimatort", "grpLebOrtMeth=001000", "txtLebOrt=_L;_L;Lebensort;Lebensort;Lebensort")
        frm.StartList()
        Assert.Equal(2, GedList.iAnzI)
        Assert.StartsWith("""2"";""Müller, Johann"";""I1"";""Altstadt""", Csv()(2))
    End Sub

    ' Occupation method 2: "1 OCCU" with the occupation in its PLAC.
    <Fact>
    Public Sub Occupation_Method2_OccuWithPlac()
        Dim frm As GedList = Setup()
        Profile("1 NAME Peter /Müller/", "1 OCCU|2 PLAC Wirt", "grpSpezDef=0000100", "grpOccuMeth1=010", "txtOccu1=Beruf;Beruf")
        frm.StartList()
        Assert.Contains("""Wirt""", Csv()(3))
    End Sub

    ' Married name by "Merkmal 1/2" (EVEN value or its PLAC, marked by TYPE), and without one the surname (chkHeirNamMis).
    <Fact>
    Public Sub MarriedName_EvenMethodsAndSurnameFallback()
        For Each m As String() In {New String() {"00101", "1 EVEN Ehefoo|2 TYPE Ehename"}, New String() {"00011", "1 EVEN|2 TYPE FamNam|2 PLAC Ehefoo"}}
            Dim frm As GedList = Setup("txtOutT1", "04;0;;;;;;90")
            Profile("1 NAME Johann /Müller/", m(1), "grpSpezDef=0001000", "grpMarNamMeth=" & m(0), "txtMarNam=_EHENAME;_MARN;Ehename;FamNam")
            frm.StartList()
            Assert.StartsWith("""2"";""Müller, Johann"";""I1"";""Ehefoo""", Csv()(2))
            Assert.StartsWith("""3"";""Müller, Peter"";""I3"";""Müller""", Csv()(3))
        Next
    End Sub

End Class
