' A residence keeps its note and source in the "Zusatz Bürg+Lebensort" text, the
' living place column and the list "Lebensorte" hold the bare place.
<Collection("OFB")>
Public Class LivingPlaceZusatzTests
    <Fact>
    Public Sub LivingPlace_NoteAndSourceInZusatzText()
        Dim f As OFB = OfbTests.Setup()
        Dim out As String = OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Roth/", "1 SEX M",
            "1 RESI", "2 PLAC Mühlheim", "2 DATE 12 MAR 1830", "2 NOTE im Pfarrhaus", "2 SOUR @S1@", "3 PAGE S. 9", "1 FAMS @F1@",
            "0 @I2@ INDI", "1 NAME Rosa /Blum/", "1 SEX F", "1 FAMS @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@",
            "0 @S1@ SOUR", "1 TITL Kirchenbuch Mühlheim", "0 TRLR"})
        ' The three ticks turn on living places, their note and source in the Zusatz text, and the
        ' "Lebensorte" list read below from vo1_lo.htm.
        OFB.DfOpt.chkLebensOrt.Checked = True : OFB.DfOpt.chkKommLBo.Checked = True : f.chkDokLebOrt.Checked = True
        Dim ok As Boolean = f.AusgabeStart()
        ' Unticked before the asserts, so a failing assert does not leave the list on for the next
        ' test of the shared "OFB" collection.
        f.chkDokLebOrt.Checked = False
        Assert.True(ok, OFB.TssText())
        ' The date follows the place as 12.03.1830, then the note and the source title, each with
        ' its label.
        Assert.Contains("Lebensort:</span>Mühlheim 12.03.1830, <span class=""fn"">zur Person:</span>im Pfarrhaus, <span class=""fn"">Quelle:</span>Kirchenbuch Mühlheim",
                        File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
        ' The list holds only the bare place after the anchor of entry i1, without date, note or
        ' source.
        Assert.Contains("i1""></a>Mühlheim</td>", File.ReadAllText(Path.Combine(out, "vo1_lo.htm")))
    End Sub
End Class
