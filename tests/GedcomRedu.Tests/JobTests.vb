''' <summary>
''' One test per job of GedcomRedu, each on the small GEDCOM of Fx: reduce (place selection,
''' ancestors with person selection and data protection, elimination with media), definition
''' file, compare/list/explanation windows, quiet run.
''' </summary>
<Collection("GedRed")>
Public Class JobTests

    <Fact>
    Public Sub Reduce_ByBirthPlace()
        Dim d As String = Fx.Dir()
        ' The trailing * makes Bern a prefix pattern; the test expects exactly two persons, @I1@
        ' and @I3@, to be selected, with only the records they lead to kept.
        Dim s As String = Fx.Redu(d, "SelectLoc=10000000000¤1Bern*¤1")
        ' These records must all survive the reduction, including the closing 0 TRLR.
        For Each x As String In {"0 @I1@ INDI", "0 @I3@ INDI", "0 @F1@ FAM", "0 @S1@ SOUR", "0 @R1@ REPO", "0 @N1@ NOTE", "0 @N2@ NOTE", "0 TRLR"}
            Assert.Contains(x, s)
        Next
        ' Bare ids are matched rather than record lines, so neither the record nor any pointer to
        ' it may remain anywhere in the output.
        For Each x As String In {"@I2@", "@I4@", "@I6@", "@F2@", "@S2@", "@O1@"}
            Assert.DoesNotContain(x, s)
        Next
        ' The summary count in test_red.txt must agree with the two INDI records kept above.
        Assert.Contains("Anzahl ausgewählter Personen: 2", File.ReadAllText(Path.Combine(d, "test_red.txt")))
        Assert.True(File.Exists(Path.Combine(d, "test_red.log")))
    End Sub

    <Fact>
    Public Sub Reduce_AncestorsOfPersonWithDataProtection()
        Dim d As String = Fx.Dir()
        ' Lisa is found by the pattern lisa*, and data protection is turned on with privat as the
        ' text that replaces protected names.
        Dim s As String = Fx.Redu(d, "SelectPersA=1110lisa*¤1000¤1000¤1000¤1000", "SelectPersB=10010¤10010¤10010¤10010",
                                  "SelectOpt=00010000000000000000;100;00;00;0", "PrivProtect=00100000110¤30¤110¤80¤100000000000000¤00000¤privat¤privat¤Privat")
        ' Lisa's ancestors are five persons and both families; one ancestor's given name is
        ' replaced by privat, while Johann keeps his.
        For Each x As String In {"0 @I1@", "0 @I2@", "0 @I3@", "0 @I4@", "0 @I5@", "0 @F1@", "0 @F2@", "1 NAME privat /Müller/", "1 NAME Johann /Müller/"}
            Assert.Contains(x, s)
        Next
        Assert.DoesNotContain("@I6@", s)
        ' test_ds_personen.txt lists the protected persons: @I5@ and @I4@ are in it, @I1@ is not.
        Dim sDs As String = File.ReadAllText(Path.Combine(d, "test_ds_personen.txt"))
        Assert.Contains("@I5@", sDs) : Assert.Contains("@I4@", sDs) : Assert.DoesNotContain("@I1@", sDs)
        Assert.Contains("privat", File.ReadAllText(Path.Combine(d, "test_ds_regeln.txt")))
    End Sub

    <Fact>
    Public Sub Reduce_EliminationAndMediaCopy()
        Dim d As String = Fx.Dir()
        File.WriteAllText(Path.Combine(d, "foto.jpg"), "x")
        ' The place pattern * selects every place, so @I6@ can only be missing because of the EVEN
        ' Auswanderung elimination; ObjeOpt carries the test folder where foto.jpg was written.
        Dim s As String = Fx.Redu(d, "SelectLoc=10000000000¤1*¤1", "SelectEliP=EVEN Auswanderung¤", "SelectOpt=00000100000000000000;100;00;00;0",
                                  "ObjeOpt=1100100000;" & d & "/;")
        Assert.DoesNotContain("@I6@", s)
        Assert.Contains("0 @O1@ OBJE", s) : Assert.Contains("1 FILE foto.jpg", s)
        ' The copy lands in a media folder beside the reduced file, while the FILE line keeps the
        ' bare file name.
        Assert.True(File.Exists(Path.Combine(d, "media", "foto.jpg")))
    End Sub

    <Fact>
    Public Sub Reduce_ChosenTagsAndRecordsOnly()
        Dim d As String = Fx.Dir()
        Dim f As GedRed = Fx.Form()
        ' SelDatTxt keeps only BIRT and DEAT with their DATE lines.
        GedRed.Grxd.ReadGrsdData(Fx.Grsd(d, "SelectLoc=10000000000¤1Bern*¤1", "SelDatOpt=0110000", "SelDatTxt=BIRT;DEAT¤DATE¤"))
        Fx.Click(f, "RdbDataSel2_Click")                     ' cmdSearch: tags of the file into the lists
        f.StartRedu()
        Dim s As String = File.ReadAllText(GedRed.sGedFiNaM)
        For Each x As String In {"1 BIRT", "2 DATE 12 MAR 1850", "1 DEAT", "0 @N1@ NOTE"}
            Assert.Contains(x, s)
        Next
        ' OCCU and PLAC lines are dropped, and so are the source and repository records, while the
        ' note @N1@ stays.
        For Each x As String In {"1 OCCU", "2 PLAC", "@S1@", "@R1@"}
            Assert.DoesNotContain(x, s)
        Next
    End Sub

    <Fact>
    Public Sub Definition_SaveAndLoad()
        Dim d As String = Fx.Dir()
        Dim f As GedRed = Fx.Form()
        GedRed.Grxd.ReadGrsdData(Fx.Grsd(d, "SelectLoc=10010000000¤1Bern;Thun¤0", "SelectOpt=11000000000000000000;010;03;00;0", "SelectEliP=EVEN x¤"))
        Dim sNeu As String = Path.Combine(d, "neu.grsd")
        GedRed.Grxd.WriteGrsdData(sNeu)
        ' Clone keeps the mask of the loaded definition as a snapshot that later writes into
        ' MskOldS cannot change.
        GedRed.Grxd.TransMaskGrsdData(GedRed.MskOldS)
        Dim sOld() As String = CType(GedRed.MskOldS.Clone, String())
        ' After InitFormGrsd, chkPartner being unchecked shows that the form was reset before the
        ' file is read back.
        GedRed.Grxd.InitFormGrsd()
        Assert.False(Fx.C(Of CheckBox)(f, "chkPartner").Checked)
        GedRed.Grxd.ReadGrsdData(sNeu)
        GedRed.Grxd.TransMaskGrsdData(GedRed.MskNewS)
        ' Reading neu.grsd back must give the same mask as before the reset and restore the
        ' checkbox, the place filter and the generation count of 3.
        Assert.Equal(sOld, GedRed.MskNewS)
        Assert.True(Fx.C(Of CheckBox)(f, "chkFamDatMin").Checked)
        Assert.Equal("Bern;Thun", Fx.C(Of TextBox)(f, "txtOrtFilt").Text)
        Assert.Equal(3D, Fx.C(Of NumericUpDown)(f, "nudGeneratVorF").Value)
    End Sub

    <Fact>
    Public Sub Compare_EditAndExplanationWindows()
        Dim d As String = Fx.Dir()
        Dim f As GedRed = Fx.Form()
        ' With an empty temporary name, the compare click is checked only through the status text,
        ' which must name a _red.ged file.
        GedRed.sGedFiNaTmp = ""
        Fx.Click(f, "CmdWinMerge_Click")
        Assert.Contains("_red.ged", Fx.Status())
        Fx.Redu(d, "SelectLoc=10000000000¤1Bern*¤1")
        ' The list and log edit buttons are enabled once a reduction has run.
        Assert.True(Fx.C(Of Button)(f, "cmdEditList").Enabled)
        Assert.True(Fx.C(Of Button)(f, "cmdEditLog").Enabled)
        Fx.Click(f, "CmdShowExpl_Click")
        ' First throws when no such window is open, so this line also checks that the click opened
        ' it.
        Dim ex As Form = Application.OpenForms.OfType(Of frmShowExpl)().First()
        Assert.Equal(GedRed.lFd(20), ex.Text)
        ex.Close()
        Fx.Click(f, "CmdExplAdd_Click")
        Dim inf As Form = Application.OpenForms.OfType(Of frmShowInfo)().First()
        Assert.Equal(GedRed.lMs(159), inf.Text)
        inf.Close()
    End Sub

    <Fact>
    Public Sub Quiet_NoRestrictionTakesAllPersons()
        Dim d As String = Fx.Dir()
        ' With no restriction, all six persons and the second family are kept.
        Dim s As String = Fx.Redu(d)
        For i As Integer = 1 To 6 : Assert.Contains("0 @I" & i & "@ INDI", s) : Next
        Assert.Contains("0 @F2@ FAM", s)
    End Sub
End Class
