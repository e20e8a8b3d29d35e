''' <summary>
''' Rules and branches the reduction rests on: formula checks, selection variants, data protection
''' suppression, place tidying and the mistakes StartRedu refuses.
''' </summary>
<Collection("GedRed")>
Public Class RuleTests

    Private Shared Function Ids(s As String) As String
        Return String.Join(",", s.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l Like "0 @I*@ INDI").Select(Function(l) l.Split(" "c)(1)))
    End Function

    <Fact>
    Public Sub PersonFormula_Check()
        Fx.Form()
        Dim pa As FrmPersonenAuswahl = GedRed.PaFrm
        GedRed.Grxd.TransData("SelectPersA", "1110¤1000¤1000¤1000¤1000")
        Assert.False(pa.CheckFormel())                       ' field chosen, no search text
        GedRed.Grxd.TransData("SelectPersA", "1110lisa*¤1210müller¤1000¤1000¤1000")
        GedRed.Grxd.TransData("SelectPersB", "11114¤10010¤10010¤10010")
        Assert.False(pa.CheckFormel())                       ' B0 refers to the empty row A3
        GedRed.Grxd.TransData("SelectPersB", "11112¤10010¤10010¤10010")
        Assert.True(pa.CheckFormel())
        Assert.Equal(5, GedRed.iIdxFmax)
    End Sub

    <Fact>
    Public Sub Selections_Variants()
        Dim d As String = Fx.Dir()
        ' Excluding the Bern* places yields the complement of the inclusion run in JobTests, which
        ' kept @I1@ and @I3@.
        Assert.Equal("@I2@,@I4@,@I5@,@I6@", Ids(Fx.Redu(d, "SelectLoc=10000000000¤0Bern*¤1")))              ' exclude places
        Assert.Equal("@I3@,@I4@,@I5@", Ids(Fx.Redu(d, "SelectPersA=1110lisa*¤1000¤1000¤1000¤1000", "SelectPersB=10010¤10010¤10010¤10010",
                                                     "SelectOpt=00010000000000000000;100;02;00;0")))                 ' 2 generations
        Assert.Equal("@I1@,@I3@,@I5@", Ids(Fx.Redu(d, "SelectPersA=1110lisa*¤1000¤1000¤1000¤1000", "SelectPersB=10010¤10010¤10010¤10010",
                                                     "SelectOpt=00010000000010000000;100;00;00;0")))                 ' father's line
        Assert.Equal("@I3@,@I4@", Ids(Fx.Redu(d, "SelectPersEinf=müller;peter", "SelectOpt=10000000000000000000;100;00;00;1")))  ' simple + partner
        ' txtAddT1 names OCCU as an additional field, and SelectAddA searches it for bauer; the
        ' test expects only @I1@ to match.
        Assert.Equal("@I1@", Ids(Fx.Redu(d, "txtAddT1=1;OCCU;;;", "SelectAddA=11bauer¤00¤00¤00", "SelectAddB=000¤000¤000")))   ' additional field
    End Sub

    ' Temp folder whose GEDCOM has the pairs' replacements applied.
    Private Shared Function DirWith(ParamArray rep() As String) As String
        ' rep holds search/replacement pairs applied left to right, so a later pair works on the
        ' text left by the earlier ones. The | separators then become CRLF, and the file is
        ' written as UTF-8 with a BOM.
        Dim d As String = Fx.Dir(), s As String = Fx.Ged
        For i As Integer = 0 To rep.Length - 1 Step 2 : s = s.Replace(rep(i), rep(i + 1)) : Next
        File.WriteAllText(Path.Combine(d, "test.ged"), s.Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(True))
        Return d
    End Function

    <Fact>
    Public Sub Selections_ParentRelationsByPedi()
        ' Peter's link to his parents carries a PEDI; the ancestors of Lisa reach them only with its option
        For Each c As String() In {({"uncertain", "18"}), ({"adopted", "15"}), ({"foster", "16"}), ({"sealed", "17"})}
            ' Adds a PEDI line of the given kind under the FAMC @F1@ link.
            Dim d As String = DirWith("1 FAMC @F1@", "1 FAMC @F1@|2 PEDI " & c(0))
            ' Sets the one SelectOpt position the test pairs with this PEDI value: 18 for
            ' uncertain, 15 for adopted, 16 for foster, 17 for sealed. Every other position equals
            ' the base string of the first run.
            Dim u As Char() = "00010010000000000000".ToCharArray : u(CInt(c(1))) = "1"c
            Dim o As String = ";100;00;00;0", sA As String = "SelectPersA=1110lisa*¤1000¤1000¤1000¤1000", sB As String = "SelectPersB=10010¤10010¤10010¤10010"
            ' Without that position, @I1@ and @I2@ are not reached through the PEDI link; with it,
            ' they join the ancestors.
            Assert.Equal("@I3@,@I4@,@I5@", Ids(Fx.Redu(d, sA, sB, "SelectOpt=00010010000000000000" & o)))
            Assert.Equal("@I1@,@I2@,@I3@,@I4@,@I5@", Ids(Fx.Redu(d, sA, sB, "SelectOpt=" & New String(u) & o)))
        Next
    End Sub

    <Fact>
    Public Sub DateOptions_CompleteSortDates()
        ' Turns the 1885 date into MAR 1885 and the 1900 date into the unreadable 190x.
        Dim d As String = DirWith("2 DATE 1885", "2 DATE MAR 1885", "2 DATE 1900", "2 DATE 190x")
        Fx.Redu(d, "SelectLoc=10000000000¤1*¤1")
        ' Without completion, a sort date keeps zeros for unknown parts: 1855 gives 1855.00.00 and
        ' MAR 1885 gives 1885.03.00. 190x must not become 1905.00.00.
        Assert.Equal("1855.00.00|1885.03.00", GedRed.sDaI(34, 1) & "|" & GedRed.sDaI(34, 3))
        Assert.NotEqual("1905.00.00", GedRed.sDaI(34, 5))
        ' With the Option ending in 111, missing parts are filled: a bare year gets 07.01, a bare
        ' month gets day 15, and 190x sorts as 1905.07.01.
        Fx.Redu(d, "SelectLoc=10000000000¤1*¤1", "Option=000;10100;0;00000;0000000;10;111")
        Assert.Equal("1855.07.01|1885.03.15|1905.07.01", GedRed.sDaI(34, 1) & "|" & GedRed.sDaI(34, 3) & "|" & GedRed.sDaI(34, 5))
    End Sub

    <Fact>
    Public Sub Selections_NoteAndSourAtAllLevels()
        ' Additional-field search in NOTE / SOUR: level 1 only, or every level with chkNoteSel / chkSourSel
        Dim d As String = DirWith("2 PLAC Zürich", "2 PLAC Zürich|2 NOTE Hebamme Keller|2 SOUR Kirchenbuch Thun", "1 _DSI DS4", "1 _DSI DS4|1 NOTE Keller Hof|1 SOUR Thun")
        For Each t As String In {"NOTE;keller", "SOUR;thun"}
            ' sel is the Option string whose switch searches NOTE or SOUR at every level, matching
            ' the field searched in this pass.
            Dim a As String() = t.Split(";"c), sel As String = If(a(0) = "NOTE", "Option=100;10100;0;00000;0000000;10;000", "Option=010;10100;0;00000;0000000;10;000")
            Dim o As String() = {"txtAddT1=1;" & a(0) & ";;;", "SelectAddA=11*" & a(1) & "*¤00¤00¤00", "SelectAddB=000¤000¤000"}
            ' Without the switch, only the level-1 text of @I6@ matches; with it, the level-2 text
            ' of @I4@ is found too.
            Assert.Equal("@I6@", Ids(Fx.Redu(d, o)))
            Assert.Equal("@I4@,@I6@", Ids(Fx.Redu(d, o.Concat({sel}).ToArray)))
        Next
    End Sub

    <Fact>
    Public Sub DataProtection_SuppressProtectedPersons()
        Dim d As String = Fx.Dir()
        ' Suppression keeps @I1@, @I2@ and @I6@; @F1@ stays and @F2@ is dropped.
        Dim s As String = Fx.Redu(d, "PrivProtect=00000001000¤30¤110¤80¤100000000000000¤00000¤privat¤privat¤Privat")
        Assert.Equal("@I1@,@I2@,@I6@", Ids(s))
        Assert.Contains("0 @F1@ FAM", s) : Assert.DoesNotContain("0 @F2@", s)
        ' DS individuell: the profile's code "DS#" with code 4 checked suppresses Karl (_DSI DS4)
        File.WriteAllText(Path.Combine(d, "test.gxpd"), "// Profil, Version 4.1.1" & vbCrLf & "grpSpezDef=0000010" & vbCrLf & "txtDsSp=DS#;;;;;" & vbCrLf)
        ' The profile written above defines the code DS#; with code 4 checked, @I6@, which carries
        ' _DSI DS4, is the one left out.
        s = Fx.Redu(d, "PrivProtect=00100000000¤30¤110¤80¤100000000000000¤10001¤privat¤privat¤Privat")
        Assert.Equal("@I1@,@I2@,@I3@,@I4@,@I5@", Ids(s))
    End Sub

    <Fact>
    Public Sub Mistakes_AreRefused()
        Dim d As String = Fx.Dir()
        ' Each refused start yields an empty result and a status text; the expected status is the
        ' message with its first character replaced by a space.
        Assert.Equal("", Fx.Redu(d, "SelectLoc=00000000000¤1Bern*¤1"))          ' place name without place field
        Assert.Equal(" " & GedRed.lMs(9).Substring(1), Fx.Status())
        File.WriteAllText(Path.Combine(d, "test.gxpd"), "// Profil, Version 4.1.1" & vbCrLf & "rdbChr=2" & vbCrLf)
        Assert.Equal("", Fx.Redu(d, "SelectLoc=10000000000¤1Bern*¤1"))          ' profile without grpSpezDef
        ' A profile without grpSpezDef turns its file box pink.
        Assert.Equal("Color [Pink]", Fx.C(Of TextBox)(Fx.Form(False), "txtGxpdDatei").BackColor.ToString)
        File.Delete(Path.Combine(d, "test.ged"))
        Assert.Equal("", Fx.Redu(d))                                             ' no GEDCOM file
        Assert.Equal(" " & GedRed.lMs(40).Substring(1), Fx.Status())
    End Sub

    <Fact>
    Public Sub Place_Tidy()
        Fx.Form()
        ' iPlacKomma is Shared, so each case sets it and the test puts it back to 0 at the end for
        ' the other tests of the collection. With 0, spaces around commas are trimmed and empty
        ' parts dropped: "Bern ,Kanton Bern,,Schweiz," gives "Bern, Kanton Bern, Schweiz".
        GedRed.iPlacKomma = 0
        Assert.Equal("Bern, Kanton Bern, Schweiz", GedRed.Gein.BuildPlac("Bern ,Kanton Bern,,Schweiz,"))
        ' With 1, "Bern, Schweiz" is cut to its first part, Bern.
        GedRed.iPlacKomma = 1
        Assert.Equal("Bern", GedRed.Gein.BuildPlac("Bern, Schweiz"))
        GedRed.iPlacKomma = 0
    End Sub
End Class
