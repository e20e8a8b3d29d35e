' Relations (ASSO/RELA) in the entry, each once and at its event; cause of death of a child row, baptism for a missing birth in the statistics.
<Collection("OFB")>
Public Class RelationTests
    <Fact>
    Public Sub RelationOnceAtItsEvent_NoEmptyCauseInType9_BaptismForBirthWhenChecked()
        Dim f As OFB = OfbTests.Setup(), D As FrmDatenfelder = OFB.DfOpt, S As FrmStatistik = OFB.StFrm
        Dim out As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        ' Georg (baptism only) and Eva, witness Jakob at the marriage; children Hans (baptism only with godmother Anna,
        ' death without cause, godfather Jakob at level 1) and Maria (cause).
        File.WriteAllLines(OfbTests.GedPath(), {"0 HEAD", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Georg /Müller/", "1 SEX M", "1 CHR", "2 DATE 1 MAR 1800", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Eva /Weber/", "1 SEX F", "1 BIRT", "2 DATE 4 APR 1804", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Hans /Müller/", "1 SEX M", "1 CHR", "2 DATE 5 MAY 1826", "2 ASSO @I6@", "3 RELA Patin", "1 DEAT", "2 DATE 6 JUN 1827", "1 ASSO @I5@", "2 RELA Pate", "1 FAMC @F1@",
            "0 @I4@ INDI", "1 NAME Maria /Müller/", "1 SEX F", "1 BIRT", "2 DATE 8 AUG 1828", "1 DEAT", "2 DATE 9 SEP 1829", "2 CAUS Fieber", "1 FAMC @F1@",
            "0 @I5@ INDI", "1 NAME Jakob /Kern/", "1 SEX M", "0 @I6@ INDI", "1 NAME Anna /Kern/", "1 SEX F",
            "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 1 MAY 1825", "2 ASSO @I5@", "3 RELA Trauzeuge", "1 CHIL @I3@", "1 CHIL @I4@", "0 TRLR"})
        Directory.CreateDirectory(out)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", out)
        Dim kept() As Boolean = {D.chkWeiBez.Checked, D.chkKiTodesUrsache.Checked, D.chkGesamtDat.Checked, D.chkTrauz.Checked}
        D.chkWeiBez.Checked = True : D.chkKiTodesUrsache.Checked = True : D.chkGesamtDat.Checked = True : D.chkTrauz.Checked = True
        Dim book As Func(Of Integer, String) = Function(t)
                                                   f.cmbOfbTyp.SelectedIndex = t - 1 : Assert.True(f.AusgabeStart(), OFB.TssText())
                                                   Return File.ReadAllText(Path.Combine(out, "dorf_" & t & ".htm"))
                                               End Function
        ' Type 1: a level-1 relation once, at the end; one of an event after its date, the marriage's (no role without profile) too.
        Dim b1 As String = book(1)
        Assert.Single(RegularExpressions.Regex.Matches(b1, "<span class=""fn"">Pate: </span>Jakob Kern"))
        Assert.Contains("05.05.1826, <span class=""fn"">Patin: Taufe: </span>Anna Kern", b1)
        Assert.Contains("01.05.1825, <span class=""fn"">: Heirat: </span>Jakob Kern", b1)
        ' Type 9 names the marriage witness; it labels only a cause it has; type 3 writes the field even when empty.
        Dim b9 As String = book(9)
        Assert.Contains("Zeugen:</span>Jakob Kern", b9)
        Assert.Contains("Todesursache:</span>Fieber", b9) : Assert.DoesNotContain("Todesursache:</span></span>", b9)
        Assert.Contains("Todesursache:</span>, ", book(3))
        ' Birth months: the baptisms of Georg (March) and Hans (May) count only with the box checked.
        S.chkBirMon.Checked = True : S.chkCsv.Checked = True : f.cmbOfbTyp.SelectedIndex = 0
        For Each c As Boolean In {False, True}
            D.chkTaufeErs.Checked = c
            Assert.True(f.AusgabeStart(), OFB.TssText())
            Assert.Contains(If(c, "1800 bis 1819;2;0;0;1;1;0;0;0;0;0;0;0;0", "1800 bis 1819;1;0;0;0;1;0;0;0;0;0;0;0;0"), File.ReadAllLines(Path.Combine(out, "csv", "st23.csv")))
        Next
        S.chkBirMon.Checked = False : S.chkCsv.Checked = False : D.chkTaufeErs.Checked = False
        D.chkWeiBez.Checked = kept(0) : D.chkKiTodesUrsache.Checked = kept(1) : D.chkGesamtDat.Checked = kept(2) : D.chkTrauz.Checked = kept(3) : f.cmbOfbTyp.SelectedIndex = 0
    End Sub
End Class
