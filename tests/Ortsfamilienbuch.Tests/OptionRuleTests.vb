' Rules between the book options of the main window: what an option needs, what excludes what,
' and that loading a project keeps every saved value whatever the order in which they arrive.
<Collection("OFB")>
Public Class OptionRuleTests

    <Fact>
    Public Sub SideBySide_NeedsMoreThanOneColumn()
        Dim f As OFB = OfbTests.Setup()
        ' Given names are listed, so the column count and the side-by-side option apply.
        f.chkDokVorNam.Checked = True
        f.nudVnLst.Value = 3 : f.chkVnHori.Checked = True
        Assert.True(f.chkVnHori.Enabled)
        ' With a single column, side by side is switched off and unchecked.
        f.nudVnLst.Value = 1
        Assert.False(f.chkVnHori.Enabled)
        Assert.False(f.chkVnHori.Checked)
        ' The column count is disabled only when both given names and call names are off.
        f.chkDokVorNam.Checked = False : f.chkDokRufNam.Checked = False
        Assert.False(f.nudVnLst.Enabled)
    End Sub

    <Fact>
    Public Sub ProjectLoad_KeepsValuesTheRulesWouldChange()
        Dim f As OFB = OfbTests.Setup()
        f.chkDokNachNam.Checked = True : f.nudNnLst.Value = 2 : f.chkNnHori.Checked = True
        f.chkNnKomf.Checked = True : f.chkNnLut.Checked = True
        Dim p As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "rules.ofd")
        f.SaveOfd(p)
        ' New unchecks side by side, so the loaded value must come from the file.
        OfbTests.Click(f, "CmdNeu_Click")
        Assert.False(f.chkNnHori.Checked)
        f.LoadOfd(p)
        ' 2D is a Decimal literal, the type of NumericUpDown.Value.
        Assert.Equal(2D, f.nudNnLst.Value)
        ' Side by side stays checked and enabled even though it needs the column count of 2 that
        ' the same load sets.
        Assert.True(f.chkNnHori.Checked)
        Assert.True(f.chkNnHori.Enabled)
        Assert.True(f.chkNnLut.Checked)
    End Sub

    <Fact>
    Public Sub DataProtection_ReplaceAndSuppressDateExcludeEachOther()
        Dim f As OFB = OfbTests.Setup()
        f.chkDprDateYr.Checked = True
        f.chkDprRepDate.Checked = True
        ' Suppressing the date unticks replacing it and disables and unticks the year-only option,
        ' which needs replacing.
        f.chkDprSupDate.Checked = True
        Assert.False(f.chkDprRepDate.Checked)
        Assert.False(f.chkDprDateYr.Enabled)
        Assert.False(f.chkDprDateYr.Checked)
        f.chkDprRepDate.Checked = True
        Assert.False(f.chkDprSupDate.Checked)
        Assert.True(f.chkDprDateYr.Enabled)
        ' Years since birth are never fewer than years since death.
        f.nudGeburt.Value = 100 : f.nudTod.Value = 60
        ' Math.Min keeps the value within Maximum, since NumericUpDown throws outside its range;
        ' asking for 110 years since death against 100 since birth must leave birth ≥ death.
        f.nudTod.Value = Math.Min(f.nudTod.Maximum, 100 + 10)
        Assert.True(f.nudGeburt.Value >= f.nudTod.Value)
    End Sub

    <Fact>
    Public Sub Anniversaries_KeepAtLeastOneEvent()
        Dim f As OFB = OfbTests.Setup()
        f.chkJaTaDeat.Checked = False : f.chkJaTaMarr.Checked = False
        ' With death and marriage off, unticking birth is refused, leaving at least one event.
        f.chkJaTaBirt.Checked = False
        Assert.True(f.chkJaTaBirt.Checked)
        f.chkJaTaMarr.Checked = True
        ' With marriage on, birth may be unticked.
        f.chkJaTaBirt.Checked = False
        Assert.False(f.chkJaTaBirt.Checked)
    End Sub

    <Fact>
    Public Sub UpdateList_DateOrDaysSetFirstDayOfChanges()
        Dim f As OFB = OfbTests.Setup()
        ' Days mode: "10" gives today minus 10 days in yyyy.MM.dd form, and the date box is
        ' disabled.
        f.rdbAktual2.Checked = True : f.txtDokAktual2.Text = "10"
        Assert.Equal(Now.AddDays(-10).ToString("yyyy.MM.dd"), OFB.sChanDate)
        Assert.False(f.txtDokAktual.Enabled)
        ' The date is read day first: "01.02.2020" is 1 February, stored as "2020.02.01".
        f.rdbAktual1.Checked = True : f.txtDokAktual.Text = "01.02.2020"
        Assert.Equal("2020.02.01", OFB.sChanDate)
        ' 31 February is not a date: the box turns pink and sChanDate keeps the last valid value.
        f.txtDokAktual.Text = "31.02.2020"
        Assert.Equal(System.Drawing.Color.Pink, f.txtDokAktual.BackColor)
        Assert.Equal("2020.02.01", OFB.sChanDate)
    End Sub

    <Fact>
    Public Sub FootNotes_NeedTheSourceList()
        Dim f As OFB = OfbTests.Setup()
        f.chkDokSour.Checked = True : f.chkDokFuNo.Checked = True
        Assert.True(f.chkDokFuNo.Checked)
        f.chkDokSour.Checked = False
        Assert.False(f.chkDokFuNo.Enabled)
        Assert.False(f.chkDokFuNo.Checked)
    End Sub

    <Fact>
    Public Sub Brackets_OnlyOpeningOnesEachOnce()
        Dim f As OFB = OfbTests.Setup()
        ' "(a[(<" becomes "([<": "a" is not an opening bracket, and the second "(" repeats one
        ' already present; first occurrences keep their order.
        f.txtEliTxtKlamPO.Text = "(a[(<"
        Assert.Equal("([<", f.txtEliTxtKlamPO.Text)
    End Sub
End Class
