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
    Public Sub Header_TwoNotesKeepAllHeaderLines()
        ' A 28-line header with two notes: each NOTE gets the two info lines, and the lines after the notes stay.
        Dim d As String = Fx.Dir(), sCont As String = String.Concat(Enumerable.Repeat("2 CONT Zeile|", 10))
        File.WriteAllText(Path.Combine(d, "test.ged"), Fx.Ged.Replace("1 CHAR UTF-8|", "1 NOTE Erste|" & sCont & "1 NOTE Zweite|" & sCont & "1 CHAR UTF-8|1 LANG German|").Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(True))
        Dim s As String = Fx.Redu(d, "SelectLoc=10000000000¤1Bern*¤1")
        Dim h() As String = s.Substring(0, s.IndexOf("0 @")).Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(32, h.Length)
        Assert.Equal({"1 CHAR UTF-8", "1 LANG German"}, h.Skip(30))
    End Sub

    <Fact>
    Public Sub FileWithoutTrailer_LastRecordIsReducedToo()
        ' The unused source @S2@ is the last record and no 0 TRLR follows: it is left out all the same.
        Dim d As String = Fx.Dir()
        File.WriteAllText(Path.Combine(d, "test.ged"), Fx.Ged.Replace("|0 TRLR", "").Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(True))
        Dim s As String = Fx.Redu(d, "SelectLoc=10000000000¤1Bern*¤1")
        Assert.Contains("0 @S1@ SOUR", s) : Assert.DoesNotContain("@S2@", s)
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
