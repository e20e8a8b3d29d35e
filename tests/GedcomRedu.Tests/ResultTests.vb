''' <summary>
''' Results of the reduction options on a GEDCOM where their effect is visible.
''' </summary>
<Collection("GedRed")>
Public Class ResultTests

    <Fact>
    Public Sub Resn_DroppedRecordKeepsLaterPersonsInStep()
        ' Anna (RESN privacy) is dropped; Peter behind her keeps his own selection (born in Bern)
        Dim d As String = Fx.Dir()
        File.WriteAllText(Path.Combine(d, "test.ged"), Fx.Ged.Replace("1 NAME Anna /Meier/|", "1 NAME Anna /Meier/|1 RESN privacy|").Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(True))
        Dim s As String = Fx.Redu(d, "SelectLoc=10000000000¤1Bern*¤1", "Option=000;10100;0;00100;0000000;10;000")
        Assert.Contains("0 @I1@ INDI", s) : Assert.Contains("0 @I3@ INDI", s)
        Assert.DoesNotContain("0 @I2@ INDI", s) : Assert.DoesNotContain("0 @I4@ INDI", s)
    End Sub

    <Fact>
    Public Sub Media_FileTagUnchangedWithoutCopy()
        Dim d As String = Fx.Dir()
        File.WriteAllText(Path.Combine(d, "test.ged"), Fx.Ged.Replace("1 FILE foto.jpg", "1 FILE bilder/foto.jpg").Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(True))
        Assert.Contains("1 FILE bilder/foto.jpg", Fx.Redu(d, "SelectOpt=00000100000000000000;100;00;00;0", "ObjeOpt=0100000100;;"))
    End Sub

    <Fact>
    Public Sub LivingPlace_FollowsProfileMethod()
        ' Method 1: the level-1 tag holds the place; method 6: RESI with its PLAC (the tag field is not used)
        For Each m As String() In {New String() {"100000", "1 _LEBENSORT Luzern"}, New String() {"000001", "1 RESI|2 PLAC Luzern"}}
            Dim d As String = Fx.Dir()
            File.WriteAllText(Path.Combine(d, "test.ged"), Fx.Ged.Replace("1 NAME Rosa /Huber/|", "1 NAME Rosa /Huber/|" & m(1) & "|").Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(True))
            File.WriteAllLines(Path.Combine(d, "test.gxpd"), {"// Gedcom Profil, Version 4.1.1", "grpSpezDef=0010000", "grpLebOrtMeth=" & m(0), "txtLebOrt=_LEBENSORT;_LEBENSORT;Lebensort;Lebensort;Lebensort", "rdbChr=2"})
            Dim s As String = Fx.Redu(d, "SelectLoc=00100000000¤1Luzern¤1")
            Assert.Contains("0 @I4@ INDI", s) : Assert.DoesNotContain("0 @I1@ INDI", s)
        Next
    End Sub
End Class
