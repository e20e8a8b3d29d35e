' Sources as end-note list, type 6 with complete persons and families: the proband's parents have no
' entry, so their family is written with its marriage citation; the list holds that citation, not the
' one of Fritz (person 0, as the family is family 0), and a next run keeps no family of the last one.
<Collection("OFB")>
Public Class EndnoteFamilyTests
    <Fact>
    Public Sub Type6_CompleteFamilyCitationStandsInTheList_NotOfPersonOrLastRun()
        Dim f As OFB = OfbTests.Setup(), D As FrmDatenfelder = OFB.DfOpt
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8",
            "0 @I9@ INDI", "1 NAME Fritz /Zeller/", "1 BIRT", "2 DATE 1 JAN 1700", "2 SOUR @S1@", "3 PAGE Seite 99",
            "0 @I1@ INDI", "1 NAME Johann /Müller/", "1 SEX M", "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Anna /Schmidt/", "1 SEX F", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Peter /Müller/", "1 SEX M", "1 BIRT", "2 DATE 5 FEB 1830", "2 SOUR @S1@", "3 PAGE Seite 3", "1 FAMC @F1@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 10 MAY 1828", "2 SOUR @S1@", "3 PAGE Seite 7", "1 CHIL @I3@",
            "0 @S1@ SOUR", "1 TITL Kirchenbuch", "0 TRLR"}
        Dim out As String = OfbTests.UseGed(g)
        f.chkDokSour.Checked = True : f.chkDokFuNo.Checked = True : D.chkAllKomp4.Checked = True : D.chkAllKomp4F.Checked = True
        f.cmbOfbTyp.SelectedIndex = 5 : ProbandTypeTests.Proband("peter", "müller")
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim l1 As String = File.ReadAllText(Path.Combine(out, "dorf_s.htm"))
        ' Next run: family 0 is now a couple outside the book.
        OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Fritz /Zeller/", "1 FAMS @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 MARR", "2 SOUR @S1@", "3 PAGE Seite 55",
            "0 @I3@ INDI", "1 NAME Peter /Müller/", "1 BIRT", "2 DATE 5 FEB 1830", "2 SOUR @S1@", "3 PAGE Seite 3", "0 @S1@ SOUR", "1 TITL Kirchenbuch", "0 TRLR"})
        ProbandTypeTests.Proband("peter", "müller")
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim l As String = File.ReadAllText(Path.Combine(out, "dorf_s.htm"))
        f.chkDokSour.Checked = False : f.chkDokFuNo.Checked = False : D.chkAllKomp4.Checked = False : D.chkAllKomp4F.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
        Assert.Contains("Seite 7", l1) : Assert.DoesNotContain("Seite 99", l1)
        Assert.Contains("Seite 3", l) : Assert.DoesNotContain("Seite 55", l)
    End Sub
End Class
