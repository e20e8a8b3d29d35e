' The merge window moves a family's husband and children to the kept records, and every
' pointer of the merged file resolves.
Public Class MergeFamilyTests
    ' I1 and I5 are the planted pair; I1 is the husband of F1 with two children
    Const Ged As String = "0 HEAD|1 CHAR UTF-8|" &
        "0 @I1@ INDI|1 NAME Johann /Müller/|1 BIRT|2 DATE 1850|1 FAMS @F1@|" &
        "0 @I2@ INDI|1 NAME Anna /Schmidt/|1 BIRT|2 DATE 1855|1 FAMS @F1@|" &
        "0 @I3@ INDI|1 NAME Karl /Müller/|1 BIRT|2 DATE 1880|1 FAMC @F1@|" &
        "0 @I4@ INDI|1 NAME Emma /Müller/|1 BIRT|2 DATE 1882|1 FAMC @F1@|" &
        "0 @I5@ INDI|1 NAME Johann /Müller/|1 BIRT|2 DATE 1850|" &
        "0 @F1@ FAM|1 HUSB @I1@|1 WIFE @I2@|1 CHIL @I3@|1 CHIL @I4@|0 TRLR"

    ''' <summary>
    ''' Opens the merge window on the pair with I5 kept; message boxes are answered No (go on).
    ''' </summary>
    Shared Function OpenMerge(sGed As String, ByRef sDir As String) As frmMerge
        sDir = DupliTests.NewDir()
        Dim f As GedDup = DupliTests.CheckNames(DupliTests.Frm())
        f.txtGedDatei.Text = DupliTests.WriteGed(sDir, "a.ged", sGed)
        f.StartDupli()
        ' These move, cross-reference and buffer options are set on the shared Mopt before the
        ' window opens.
        For Each c As CheckBox In {GedDup.Mopt.chkMoveFams, GedDup.Mopt.chkMoveChil, GedDup.Mopt.chkCrossRef, GedDup.Mopt.chkBufferSave}
            c.Checked = True
        Next
        Dim m As frmMerge = GedDup.Merge
        m.txtZielDup.Text = "1"
        m.Show()
        ' cmdSwitch puts I5 on side 1 when the search listed I1 first, so I5 is the kept record in
        ' each test.
        If m.lstIndi1.Items(0) <> "0 @I5@ INDI" Then m.cmdSwitch.PerformClick()
        ' A WinForms timer ticks on the UI thread even while a modal dialog is open; each tick
        ' sets DialogResult No on any open form whose type name is MessageBoxForm, which closes it
        ' and lets the merge step go on.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList.ForEach(Sub(x) x.DialogResult = DialogResult.No)
        ' The timer is disposed together with the window, so it does not keep answering dialogs in
        ' later tests.
        AddHandler m.FormClosed, Sub() t.Dispose()
        t.Start()
        Return m
    End Function

    Shared Function SaveAndRead(m As frmMerge, sDir As String) As String
        m.cmdSaveFile.PerformClick()
        m.cmdReturn.PerformClick()
        GedDup.Merge = New frmMerge
        ' Line breaks are turned back into "|" so the saved file can be matched against the same
        ' pipe strings that built the input.
        Return File.ReadAllText(Path.Combine(sDir, "a_mer.ged")).Replace(vbCr, "").Replace(vbLf, "|")
    End Function

    <Fact>
    Public Sub DeletedHusbandsFamilyPointsToTheKeptPerson()
        Dim d As String = ""
        Dim m As frmMerge = OpenMerge(Ged, d)
        m.DelPers()
        Dim sGed As String = SaveAndRead(m, d)
        ' With I1 deleted, F1's HUSB now points to I5 and no @I1@ is left; the merge log names F1.
        Assert.Contains("0 @F1@ FAM|1 HUSB @I5@|", sGed)
        Assert.DoesNotContain("@I1@", sGed)
        Assert.Contains("@F1@", File.ReadAllText(GedDup.sLogFile.Replace("_dup.log", "_mer.log")))
    End Sub

    <Fact>
    Public Sub DeletedFamilyMovesBothChildren()
        Dim d As String = ""
        ' The Replace gives I5 his own family F2, holding only HUSB @I5@, placed before F1.
        Dim m As frmMerge = OpenMerge(Ged.Replace("2 DATE 1850|0 @F1@", "2 DATE 1850|1 FAMS @F2@|0 @F2@ FAM|1 HUSB @I5@|0 @F1@"), d)
        m.rdbBaseFam.Checked = True
        ' With rdbBaseFam, DelFam removes F1 and moves its children I3 and I4 into F2, and their
        ' FAMC lines now point there.
        m.DelFam()
        Dim sGed As String = SaveAndRead(m, d)
        Assert.Contains("0 @F2@ FAM|1 HUSB @I5@|1 CHIL @I3@|1 CHIL @I4@|", sGed)
        Assert.Contains("1 FAMC @F2@", sGed)
        Assert.DoesNotContain("@F1@", sGed)
        Assert.Contains("@I4@", File.ReadAllText(GedDup.sLogFile.Replace("_dup.log", "_mer.log")))
    End Sub

    <Fact>
    Public Sub DeletedFamilysShownPartnerPointsToTheKeptFamily()
        Dim d As String = ""
        ' Here F2 has no partner, only a MARR line.
        Dim m As frmMerge = OpenMerge(Ged.Replace("2 DATE 1850|0 @F1@", "2 DATE 1850|1 FAMS @F2@|0 @F2@ FAM|1 MARR|0 @F1@"), d)
        ' chkMoveHW is on only for this DelFam and cleared right after, because OpenMerge does not
        ' set it and Mopt is shared with later tests.
        GedDup.Mopt.chkMoveHW.Checked = True
        m.rdbBaseFam.Checked = True
        m.DelFam()
        GedDup.Mopt.chkMoveHW.Checked = False
        Dim sGed As String = SaveAndRead(m, d)
        ' I1, the husband of the deleted F1, now points to F2 with FAMS @F2@.
        Assert.Contains("0 @I1@ INDI|1 NAME Johann /Müller/|1 BIRT|2 DATE 1850|1 FAMS @F2@|", sGed)
        Assert.DoesNotContain("@F1@", sGed)
    End Sub
End Class
