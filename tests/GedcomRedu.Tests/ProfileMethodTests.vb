''' <summary>
''' Profile definitions that GedcomRedu's reader hands on: home and living place by EVEN/FACT
''' (methods 3-5), the relations method's own tag, the profile's child-parent terms.
''' </summary>
<Collection("GedRed")>
Public Class ProfileMethodTests

    ' Fx's GEDCOM with lines after the line sAfter, and a profile of the given keys.
    Private Shared Function Dir(sAfter As String, sLines As String, ParamArray gxpd() As String) As String
        Dim d As String = Fx.Dir()
        File.WriteAllText(Path.Combine(d, "test.ged"), Fx.Ged.Replace(sAfter & "|", sAfter & "|" & sLines & "|").Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(True))
        File.WriteAllLines(Path.Combine(d, "test.gxpd"), {"// Gedcom Profil, Version 4.1.1"}.Concat(gxpd).Concat({"rdbChr=2"}).ToArray)
        Return d
    End Function

    <Fact>
    Public Sub Places_EvenMethods3To5()
        ' Merkmal 1: EVEN with the text as value, place in PLAC; 2: place as value, text in TYPE; 3: text in TYPE, place in PLAC
        For Each m As String() In {New String() {"00100", "1 EVEN {0}|2 PLAC {1}"}, New String() {"00010", "1 EVEN {1}|2 TYPE {0}"}, New String() {"00001", "1 FACT|2 TYPE {0}|2 PLAC {1}"}}
            ' Born in Bern (Johann, Peter) always matches, so a missed place does not leave the selection empty.
            For Each sLoc As String In {"10100000000¤1Luzern;Bern¤1", "10000010000¤1Chur;Bern¤1"}
                Dim d As String = Dir("1 NAME Rosa /Huber/", String.Format(m(1), "Lebensort", "Luzern") & "|" & String.Format(m(1), "Heimatort", "Chur"), "grpSpezDef=0110000",
                                      "grpBueOrtMeth=" & m(0), "txtBueOrt=_BUERGERORT;_BUERGERORT;Heimatort;Heimatort;Heimatort",
                                      "grpLebOrtMeth=" & m(0) & "0", "txtLebOrt=_LEBENSORT;_LEBENSORT;Lebensort;Lebensort;Lebensort")
                Dim s As String = Fx.Redu(d, "SelectLoc=" & sLoc)
                Assert.Contains("0 @I4@ INDI", s) : Assert.DoesNotContain("0 @I2@ INDI", s)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Relations_OwnTagOfMethod2_AddsTheAssociate()
        Dim d As String = Dir("1 NAME Rosa /Huber/", "1 BAPM|2 _WTN @I6@|3 TYPE Pate", "grpSpezDef=1000000", "grpRelaMeth=0100", "txtRela=_WTN")
        Assert.Contains("0 @I6@ INDI", Fx.Redu(d, "SelectLoc=10000000000¤1Zürich¤1", "SelectOpt=00100000000000000000;100;00;00;0"))
    End Sub

    <Fact>
    Public Sub ChildParentTerms_OfProfile_MakeABirthLink()
        Dim d As String = Dir("1 FAMC @F2@", "2 PEDI eigen", "grpSpezDef=0000001", "txtElKiBez=¤eigen¤¤")
        Assert.Contains("0 @I5@ INDI", Fx.Redu(d, "SelectLoc=10000000000¤1Zürich¤1", "SelectOpt=01000000000000000000;100;00;00;0"))
    End Sub
End Class
