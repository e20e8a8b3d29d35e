' Runs as a new user. Part of GedcomListTests, whose Setup writes the GEDCOM and settings.
Partial Public Class GedcomListTests

    ' A NOTE record left out as "~" private in one run is read as a normal note in the next run of the session.
    <Fact>
    Public Sub PrivateNoteRecords_FoundAnewEachRun()
        Dim frm As GedList = Setup("txtOutT4", "08;0;;;;;;150")
        frm.chkResnNote.Checked = True
        File.WriteAllLines(Path.Combine(Dir, "test.ged"), Array.ConvertAll(Ged, Function(l) l.Replace("NOTE Notiz zu Johann", "NOTE ~geheim")))
        frm.StartList()
        Assert.Equal("""2"";""Müller, Johann"";""I1"";""12 MAR 1850"";""Bern, Schweiz"";""Bauer"";"""";""Bern""", Csv()(2))
        File.WriteAllLines(Path.Combine(Dir, "test.ged"), Ged)
        frm.StartList()
        Assert.Equal("""2"";""Müller, Johann"";""I1"";""12 MAR 1850"";""Bern, Schweiz"";""Bauer"";""Notiz zu Johann"";""Bern""", Csv()(2))
    End Sub

    ' Row A0 of the extra selection compares a date range when its chosen definition (here the second) is a date.
    <Fact>
    Public Sub AdditionalSelection_DateRangeOfSecondDefinition()
        Dim frm As GedList = Setup("SelectOpt", "00000000000000;00;00;5", "SelectLoc", "00000000000¤1¤1", "txtAddT1", "1;OCCU;;;",
                                   "txtAddT2", "1;BIRT;DATE;;", "SelectAddA", "21850.01.011850.12.31¤00¤00¤00")
        Assert.Equal("Color [Green]", frm.lblAuswZusatz.ForeColor.ToString)
        frm.StartList()
        Assert.Equal(1, GedList.iAnzI)
        Assert.Equal("@I1@", GedList.sDaI(26, GedList.iFndI(0)))
    End Sub

End Class
