' Types 4-8 options of the data-fields window on two generations below Adam and Berta (sons Carl
' and Fritz; Carl and Dora with Emil).
<Collection("OFB")>
Public Class Type48Tests
    <Fact>
    Public Sub GenerationsNumberingCompletePersonsSiblingsAndHeaders_AsTheWindowSays()
        Dim f As OFB = OfbTests.Setup(), D As FrmDatenfelder = OFB.DfOpt
        Dim g As New List(Of String) From {"0 HEAD", "1 CHAR UTF-8"}
        For Each s As String In {"1 Adam A M F1 -", "2 Berta B F F1 - Magd", "3 Carl A M F2 F1", "4 Dora D F F2 -", "5 Emil A M - F2", "6 Fritz A M - F1"}
            Dim w() As String = s.Split(" "c)
            g.AddRange({"0 @I" & w(0) & "@ INDI", "1 NAME " & w(1) & " /" & w(2) & "/", "1 SEX " & w(3), "1 BIRT", "2 DATE 1 MAR 18" & w(0) & "0"})
            If w(4) <> "-" Then g.Add("1 FAMS @" & w(4) & "@")
            If w(5) <> "-" Then g.Add("1 FAMC @" & w(5) & "@")
            If w.Length > 6 Then g.Add("1 OCCU " & w(6))
        Next
        g.AddRange({"0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@", "1 CHIL @I6@", "0 @F2@ FAM", "1 HUSB @I3@", "1 WIFE @I4@", "1 CHIL @I5@", "0 TRLR"})
        Dim Out As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(Out)
        File.WriteAllLines(OfbTests.GedPath(), g)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath())
        OFB.Ofd.TransOfdData("OutPath", Out)
        D.chkGesamtDat.Checked = True
        Dim Book As Func(Of Integer, String, String) = Function(t, v)
                                                           f.cmbOfbTyp.SelectedIndex = t - 1 : ProbandTypeTests.Proband(v, "a")
                                                           Assert.True(f.AusgabeStart(), OFB.TssText())
                                                           Return File.ReadAllText(Path.Combine(Out, "dorf_" & t & ".htm"))
                                                       End Function
        ' Father line below Adam, two generations, d'Aboville numbers with generation letters.
        D.nudAnzGenerat.Value = 2 : D.cmbNrSchema.SelectedIndex = 2
        Dim b As String = Book(8, "adam")
        Assert.Contains(">B1.2</a>", b)
        Assert.DoesNotContain(">C1.1.1</a>", b)
        ' Berta has no entry of her own: her occupation only with "persons without link complete".
        Assert.DoesNotContain("Magd", b)
        D.chkAllKomp4.Checked = True
        Assert.Contains("Magd", Book(8, "adam"))
        D.chkGeschw.Checked = True
        Assert.Contains("Geschwister:", Book(7, "carl"))
        ' Numbering order with separator lines: generation headers for the ancestors only.
        D.chkTrennLinie.Checked = True : D.cmbSort.SelectedIndex = 1
        Assert.DoesNotContain("Generation", Book(8, "adam"))
        Assert.Contains("Generation 2", Book(7, "emil"))
        D.nudAnzGenerat.Value = 0 : D.cmbNrSchema.SelectedIndex = 0 : D.chkAllKomp4.Checked = False : D.chkGeschw.Checked = False
        D.chkTrennLinie.Checked = False : D.cmbSort.SelectedIndex = 0
        f.cmbOfbTyp.SelectedIndex = 0
    End Sub
End Class
