' Type-1 book with "Partner-Nr" (partners added to the selection) and a man's family without a wife.
<Collection("OFB")>
Public Class CrashTests
    ' Jakob's F3 has no WIFE: it adds no partner, so the selection stays within one slot per person.
    <Fact>
    Public Sub Type1_PartnerNr_FamilyWithoutWife_Written()
        Dim f As OFB = OfbTests.Setup()
        OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Georg /Rau/", "1 SEX M", "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Lena /Fink/", "1 SEX F", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Jakob /Rau/", "1 SEX M", "1 BIRT", "2 DATE 1830", "2 PLAC Tal", "1 FAMC @F1@", "1 FAMS @F3@", "1 FAMS @F2@",
            "0 @I4@ INDI", "1 NAME Klara /Wolf/", "1 SEX F", "1 FAMS @F2@",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@", "0 @F3@ FAM", "1 HUSB @I3@", "1 MARR", "2 DATE 1855",
            "0 @F2@ FAM", "1 HUSB @I3@", "1 WIFE @I4@", "1 MARR", "2 DATE 1860", "0 TRLR"})
        f.cmbOfbTyp.SelectedIndex = 0 : OFB.DfOpt.chkPartnerNr.Checked = True
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
            Assert.StartsWith("Familienbuch mit 4 Einträgen", OFB.TssText())
        Finally
            OFB.DfOpt.chkPartnerNr.Checked = False
        End Try
    End Sub
End Class
