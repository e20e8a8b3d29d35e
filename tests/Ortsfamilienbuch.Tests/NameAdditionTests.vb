' Name addition and age of death in column 39, a family marked as marriage by
' non-marital union method 2, the log's future-date line.
<Collection("OFB")>
Public Class NameAdditionTests
    ' Type-1 book of Hans (lines ind) and Eva (family lines fam) with the profile lines ogp; the entry page.
    Private Shared Function Book(ind As String, fam As String, ParamArray ogp() As String) As String
        Dim f As OFB = OfbTests.Setup()
        Dim p As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        File.WriteAllLines(p, {"// OFB GEDCOM profile, Version 8.1.5"}.Concat(ogp).Concat({"grpStdDef=1110"}))
        OFB.Ofd.TransOfdData("GedProfFile", p)
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI"}.Concat(ind.Split("|"c)).Concat({"1 SEX M", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Eva /Berg/", "1 SEX F", "1 FAMS @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@"}).Concat(fam.Split("|"c)).Concat({"0 TRLR"}))
        f.cmbOfbTyp.SelectedIndex = 0
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Return File.ReadAllText(Path.Combine(out, "dorf_1.htm"))
    End Function

    ' 3: the profile's name addition and the age of death both stay in column 39.
    <Fact>
    Public Sub NameAdditionAndAgeOfDeath_BothShown()
        OfbTests.Setup()
        Dim zn As Boolean = OFB.DfOpt.chkKommName.Checked
        OFB.DfOpt.chkKommName.Checked = True
        Dim b As String = Book("1 NAME Hans /Kunz/|2 _AKA Pitt|1 DEAT|2 DATE 1870|2 AGE 70y", "1 MARR|2 DATE 1825", "Tag2AddName=_AKA;genannt")
        OFB.DfOpt.chkKommName.Checked = zn
        Assert.Contains("genannt:</span>Pitt, (70y)", b)
    End Sub

    ' 7: method 2, a marked family without MARR line is a marriage.
    <Fact>
    Public Sub NonMaritalMethod2_MarkedFamilyWithoutMarr_IsMarriage()
        Dim b As String = Book("1 NAME Hans /Kunz/", "1 _STAT MARRIED", "grpSpezDefN=000001000000000", "grpNonMarMeth=0100", "txtNonMar=_STAT PARTNER;_STAT MARRIED")
        Assert.Contains("alt=""oo""", b) : Assert.DoesNotContain("o-o", b)
    End Sub

    ' 8: two future dates, two books in one session: the count line has a separator and the dates show once.
    <Fact>
    Public Sub FutureDates_LoggedOncePerReading_CountSeparated()
        For n As Integer = 1 To 2
            Book("1 NAME Hans /Kunz/|1 BIRT|2 DATE 3098|1 DEAT|2 DATE 3099", "1 MARR|2 DATE 1825")
        Next
        Dim log As String = File.ReadAllText(Path.ChangeExtension(OfbTests.GedPath(), ".log"))
        Assert.Contains("Meldungen: 2, 2 Datumsangaben liegen in der Zukunft", log)
        Assert.Equal(log.IndexOf("DATE 3099"), log.LastIndexOf("DATE 3099"))
    End Sub
End Class
