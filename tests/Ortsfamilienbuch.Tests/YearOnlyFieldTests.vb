' Occupation and living place - the plain columns hold the bare values (entry with the
' "Zusatz" boxes off, the lists Berufe/Lebensorte), the "Zusatz" columns the text with date and note;
' "Datumformat - nur Jahreszahl" writes the year of the date of religion, living place, occupation, education.
<Collection("OFB")>
Public Class YearOnlyFieldTests
    Shared Out As String

    ' Type-1 book of Johann (OCCU, RELI, EDUC, RESI with dates and a note) oo Anna; "Zusatz Beruf/Bürg+Lebensort"
    ' ticked by zus, the four year-only boxes by yr; his entry.
    Private Shared Function Entry(zus As Boolean, yr As Boolean) As String
        Dim f As OFB = OfbTests.Setup(), D As FrmDatenfelder = OFB.DfOpt
        Out = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Johann /Müller/", "1 SEX M",
            "1 OCCU Bauer", "2 DATE 12 MAR 1815", "2 NOTE Hof 3", "1 OCCU Müller", "2 DATE AFT 3 MAY 1835", "1 RELI ev", "2 DATE ABT 5 JUN 1830",
            "1 EDUC Lehre", "2 DATE 1 APR 1820", "1 RESI", "2 PLAC Mühlheim", "2 DATE 12 MAR 1815", "1 RESI", "2 PLAC Oberdorf", "2 DATE ABT 9 SEP 1830", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Anna /Schmidt/", "1 SEX F", "1 FAMS @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1828", "0 TRLR"})
        Dim c() As CheckBox = {D.chkBeruf, D.chkLebensOrt, D.chkReligion, D.chkAusbild, f.chkDokBeruf, f.chkDokLebOrt}, z() As CheckBox = {D.chkKommBer, D.chkKommLBo},
            y() As CheckBox = {D.chkDateOccu, D.chkDateResi, D.chkDateReli, D.chkDateEduc}
        For Each x As CheckBox In c : x.Checked = True : Next
        For Each x As CheckBox In z : x.Checked = zus : Next
        For Each x As CheckBox In y : x.Checked = yr : Next
        Dim ok As Boolean = f.AusgabeStart()
        For Each x As CheckBox In c.Concat(y) : x.Checked = False : Next
        For Each x As CheckBox In z : x.Checked = True : Next
        Assert.True(ok, OFB.TssText())
        Dim e As String = File.ReadAllText(Path.Combine(Out, "dorf_1.htm"))
        Return e.Substring(e.IndexOf("Lebensort:"))
    End Function

    Private Shared Function List(name As String) As String
        Return File.ReadAllText(Path.Combine(Out, name))
    End Function

    ' 1: "Zusatz" boxes off - the bare values in the entry and the lists; on - with date and note.
    <Fact>
    Public Sub OccupationAndLivingPlace_PlainValuesOrWithZusatz()
        Dim e As String = Entry(False, False)
        Assert.StartsWith("Lebensort:</span>Mühlheim, Oberdorf, ", e)
        Assert.Contains("Beruf:</span>Bauer, Müller, <span", e)
        Assert.Contains("i1""></a>Bauer</td>", List("vo1_occ.htm")) : Assert.Contains("i2""></a>Müller</td>", List("vo1_occ.htm"))
        Assert.Contains("i1""></a>Mühlheim</td>", List("vo1_lo.htm")) : Assert.Contains("i2""></a>Oberdorf</td>", List("vo1_lo.htm"))
        Assert.DoesNotContain("1815", List("vo1_occ.htm") & List("vo1_lo.htm"))
        e = Entry(True, False)
        Assert.StartsWith("Lebensort:</span>Mühlheim 12.03.1815, Oberdorf um 09.09.1830, ", e)
        Assert.Contains("Beruf:</span>Bauer, 12.03.1815, <span class=""fn"">zur Person:</span>Hof 3, Müller, nach 03.05.1835, <span", e)
    End Sub

    ' 2: "nur Jahreszahl" ticked - the year of each date, with its qualifier.
    <Fact>
    Public Sub YearOnly_ReligionLivingPlaceOccupationEducation()
        Dim e As String = Entry(True, True)
        Assert.StartsWith("Lebensort:</span>Mühlheim 1815, Oberdorf um 1830, <span class=""fn"">Ausbildung:</span>Lehre, 1820, ", e)
        Assert.Contains("Beruf:</span>Bauer, 1815, <span class=""fn"">zur Person:</span>Hof 3, Müller, nach 1835, <span class=""fn"">Religion:</span>ev, um 1830</td>", e)
    End Sub
End Class
