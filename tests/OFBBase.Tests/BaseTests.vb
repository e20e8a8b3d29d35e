' OFB_Base's rules that the programs' jobs rest on: building dates, sorting, ini/file helpers and the
' licence check, which must refuse without a verified key.
Public Class DateTests
    <Fact>
    Public Sub Build1DatePre_ExactDateYearOnlyAndEmpty()
        ' boDa and bPre are read back after each call, so Build1DatePre sets them as results
        ' beside the returned string.
        Dim boDa As Boolean, bPre As Integer
        ' The result is a sortable year.month.day string, and missing parts become zeros: "1850"
        ' alone gives "1850.00.00".
        Assert.Equal("1850.03.12", Build1DatePre("12 MAR 1850", boDa, bPre))
        Assert.True(boDa) : Assert.Equal(0, bPre)
        Assert.Equal("1850.00.00", Build1DatePre("1850", boDa, bPre))
        ' Day and month without a year give all zeros with boDa False, while an empty input also
        ' gives all zeros but boDa True, so only boDa tells a bad date from no date.
        Assert.Equal("0000.00.00", Build1DatePre("12 MAR", boDa, bPre))
        Assert.False(boDa)
        Assert.Equal("0000.00.00", Build1DatePre("", boDa, bPre))
        Assert.True(boDa)
        ' With the two extra arguments the same date comes back with "-" as the separator.
        Assert.Equal("1850-03-12", Build1DatePre("12 MAR 1850", boDa, bPre, True, "-"))
    End Sub

    <Fact>
    Public Sub Build1DatePre_QualifierGermanAndNonGregorian()
        Dim boDa As Boolean, bPre As Integer
        ' A qualifier keeps the year but leaves bPre non-zero, unlike the exact date above.
        Assert.Equal("1850.00.00", Build1DatePre("ABT 1850", boDa, bPre))
        Assert.NotEqual(0, bPre)
        ' The dotted day.month.year form is read into the same order as the GEDCOM form.
        Assert.Equal("1850.03.12", Build1DatePre("12.03.1850", boDa, bPre))
        ' A calendar escape before the date gives all zeros and boDa False.
        Assert.Equal("0000.00.00", Build1DatePre("@#DJULIAN@ 12 MAR 1850", boDa, bPre))
        Assert.False(boDa)
    End Sub
End Class

Public Class SortTests
    <Fact>
    Public Sub SortString_1Z_SortsColumnsByKeyRowBothWays()
        ' Row 0 holds the keys, and each column moves as a whole, so "1" stays under "a" and row 1
        ' ends as 1, 2, 3.
        Dim a(,) As String = {{"c", "a", "b"}, {"3", "1", "2"}}
        SortString_1Z(a, 0, 2, 0, True)
        Assert.Equal({"a", "b", "c"}, {a(0, 0), a(0, 1), a(0, 2)})
        Assert.Equal({"1", "2", "3"}, {a(1, 0), a(1, 1), a(1, 2)})
        SortString_1Z(a, 0, 2, 0, False)
        Assert.Equal({"c", "b", "a"}, {a(0, 0), a(0, 1), a(0, 2)})
    End Sub

    <Fact>
    Public Sub SortInt_1Z_And_SortString_1Dbu_Sort()
        ' The keys in row 0 carry their partners in row 1 (5 with 50, 1 with 10), so sorting
        ' 5,1,4,2 leaves row 1 as 10,20,40,50.
        Dim n(,) As Integer = {{5, 1, 4, 2}, {50, 10, 40, 20}}
        SortInt_1Z(n, 0, 3, 0, True)
        Assert.Equal({10, 20, 40, 50}, {n(1, 0), n(1, 1), n(1, 2), n(1, 3)})
        Dim s() As String = {"Meier", "Abel", "Zorn", "Kurz"}
        SortString_1Dbu(s, 0, 3)
        Assert.Equal({"Abel", "Kurz", "Meier", "Zorn"}, s)
    End Sub
End Class

Public Class FileTests
    ''' <summary>
    ''' Each call creates a new folder under the temp path, so the file and licence tests never see
    ''' each other's files.
    ''' </summary>
    Shared Function NewDir() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "ofbbase-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    <Fact>
    Public Sub Get1LineIniFile_FirstFileWinsThenFallbackThenEmpty()
        Dim d As String = NewDir()
        Dim a As String = Path.Combine(d, "a.ini"), b As String = Path.Combine(d, "b.ini")
        ' Only the second file exists at first, so its first line is returned and "second" is
        ' ignored.
        File.WriteAllText(b, "from b" & vbCrLf & "second")
        Assert.Equal("from b", Get1LineIniFile(a, b, False))
        File.WriteAllText(a, "from a")
        Assert.Equal("from a", Get1LineIniFile(a, b, False))
        ' With True as the third argument the result is empty even though both files exist.
        Assert.Equal("", Get1LineIniFile(a, b, True))
        ' Two missing files give an empty string, not an exception.
        Assert.Equal("", Get1LineIniFile(Path.Combine(d, "x"), Path.Combine(d, "y"), False))
    End Sub

    <Fact>
    Public Sub InsDat_And_LngTxtBuild_FillLanguageTexts()
        ' %1 and %2 are replaced by the following arguments in their order.
        Assert.Equal("Datei a in b", InsDat("Datei %1 in %2", "a", "b"))
        Dim arr(3) As String
        ' A line of the form "n=text" fills index n of the array, here index 2.
        LngTxtBuild("2=Text zwei", arr)
        Assert.Equal("Text zwei", arr(2))
    End Sub

    <Fact>
    Public Sub Ansel2Ansi_LWithStrokeAndRingAboveKeepTheirLetters()
        Assert.Equal("Lódz Pawel", Ansel2Ansi(Chr(&HA1) & Chr(&HE2) & "odz Pawe" & Chr(&HB1)))
        Assert.Equal("Ångström", Ansel2Ansi(Chr(&HEA) & "Angstr" & Chr(&HE8) & "om"))
    End Sub

    <Fact>
    Public Sub Umlaut2Duden_And_RemMultBlank()
        Assert.Equal("Muller", Umlaut2Duden("Müller"))
        ' Doubled ordinary blanks and doubled non-breaking spaces (ChrW(160)) each collapse to one
        ' ordinary blank.
        Assert.Equal("a b c", RemMultBlank("a  b" & ChrW(160) & ChrW(160) & "c"))
    End Sub
End Class

Public Class LicenceTests
    <Fact>
    Public Sub GetLizenz_RefusesWithoutLicenceFileAndAfterExpiry()
        ' The new empty folder is passed for both path entries, so no licence file can be found.
        Dim d As String = FileTests.NewDir(), sLic As String = ""
        ' Without a licence file the result is 1 and sLic stays empty; with "200001" and False the
        ' result is 2.
        Assert.Equal(1, GetLizenz(sLic, "999999", True, {d, d}))
        Assert.Equal("", sLic)
        Assert.Equal(2, GetLizenz(sLic, "200001", False, {d, d}))
    End Sub

    <Fact>
    Public Sub ChkLizenzDataN_KeyThatDoesNotVerifyGivesNoName()
        Dim d As String = FileTests.NewDir(), grp() As String = {""}
        ' The key written here does not verify for its name, so ChkLizenzDataN returns no name and
        ' VerifyLizenzKey returns False.
        File.WriteAllLines(Path.Combine(d, "ofb.lic"), {"LicNam=Erika Beispiel", "LicKey=0123-4567-89AB"})
        ' grp is filled before it is handed to both checks, which read it.
        GetLizenzGruppe("o"c, grp)
        Assert.Equal("", ChkLizenzDataN(d, d, "o"c, grp))
        Assert.False(VerifyLizenzKey("0123-4567-89AB", "Erika Beispiel", grp))
    End Sub
End Class
