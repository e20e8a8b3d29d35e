' The PLAC under married-name method 1's own level-1 tag stays an event place.
Partial Public Class GedcomListTests

    <Fact>
    Public Sub MarriedNameMethod1_PlacStaysEventPlace()
        Dim frm As GedList = Setup("txtOutT1", "04;0;;;;;;90", "SelectLoc", "10000001000¤1bern*;aarau¤1")
        Profile("1 NAME Maria /Schmid/", "1 _EHENAME Keller|2 PLAC Aarau",
                "grpSpezDef=0001000", "grpMarNamMeth=10000", "txtMarNam=_EHENAME;_MARN;Ehename;FamNam")
        frm.StartList()
        Assert.Contains(Csv(), Function(l) l.StartsWith("""4"";""Schmid, Maria"";""I4"";""Keller"";"))
    End Sub

End Class
