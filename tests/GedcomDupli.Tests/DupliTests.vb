' GedcomDupli's jobs, run through the program's own methods on the form instance it shows (its
' default instance), on small GEDCOM files written here. No test runs the Load (licence check).
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class DupliTests
    ''' <summary>
    ''' Trailing slashes and backslashes are trimmed so that Frm can append "/lng/" without doubling
    ''' the separator.
    ''' </summary>
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)

    ''' <summary>
    ''' Pipe-separated GEDCOM text that WriteGed turns into lines; I1 and I3 (Johann Müller and
    ''' Johann Mueller, born 12 and 14 MAR 1850 in Berlin) are the pair the one-file tests expect,
    ''' F1 and F2 give I1 a wife, a child and a father, and S1 and N1 give his pointers a target.
    ''' </summary>
    Friend Const GedA As String = "0 HEAD|1 SOUR TEST|1 GEDC|2 VERS 5.5.1|1 CHAR UTF-8|" &
        "0 @I1@ INDI|1 NAME Johann /Müller/|1 SEX M|1 BIRT|2 DATE 12 MAR 1850|2 PLAC Berlin|1 DEAT|2 DATE 1910|2 PLAC Potsdam|1 FAMS @F1@|1 FAMC @F2@|1 SOUR @S1@|1 NOTE @N1@|" &
        "0 @I2@ INDI|1 NAME Anna /Schmidt/|1 SEX F|1 BIRT|2 DATE 1855|2 PLAC Berlin|1 FAMS @F1@|" &
        "0 @I3@ INDI|1 NAME Johann /Mueller/|1 SEX M|1 BIRT|2 DATE 14 MAR 1850|2 PLAC Berlin|1 OCCU Bauer|" &
        "0 @I4@ INDI|1 NAME Karl /Müller/|1 SEX M|1 BIRT|2 DATE 1880|2 PLAC Berlin|1 FAMC @F1@|" &
        "0 @I5@ INDI|1 NAME Peter /Müller/|1 SEX M|1 BIRT|2 DATE 1820|1 FAMS @F2@|" &
        "0 @I6@ INDI|1 NAME Maria /Schmidt/|1 SEX F|1 CHR|2 DATE 20 MAY 1855|2 PLAC Berlin|" &
        "0 @I7@ INDI|1 NAME Karl /Müller/|1 SEX M|1 BIRT|2 DATE 1881|" &
        "0 @F1@ FAM|1 HUSB @I1@|1 WIFE @I2@|1 CHIL @I4@|1 MARR|2 DATE 1878|2 PLAC Berlin|" &
        "0 @F2@ FAM|1 HUSB @I5@|1 CHIL @I1@|" &
        "0 @S1@ SOUR|1 TITL Kirchenbuch Berlin|0 @N1@ NOTE Eine Notiz|0 TRLR"
    ''' <summary>
    ''' Second file for the two-file tests: P1 repeats I1's name, birth date and place and adds "1
    ''' OCCU Schmied" for the sync to copy, while P2 matches no one in GedA and is expected to stay
    ''' in b_syn.ged.
    ''' </summary>
    Friend Const GedB As String = "0 HEAD|1 SOUR TEST|1 CHAR UTF-8|" &
        "0 @P1@ INDI|1 NAME Johann /Müller/|1 SEX M|1 BIRT|2 DATE 12 MAR 1850|2 PLAC Berlin|1 OCCU Schmied|1 FAMS @G1@|" &
        "0 @P2@ INDI|1 NAME Otto /Krause/|1 SEX M|1 BIRT|2 DATE 1900|2 PLAC Hamburg|" &
        "0 @G1@ FAM|1 HUSB @P1@|1 MARR|2 DATE 1877|0 TRLR"

    ''' <summary>
    ''' A new GUID-named folder on each call keeps each test's outputs apart, since several tests
    ''' write a.ged and read back files named after it, such as a_mer.ged, a_syn.ged and the logs.
    ''' </summary>
    Shared Function NewDir() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "gdupli-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>
    ''' Each "|" becomes CRLF and one more CRLF ends the last line; UTF8Encoding(False) writes no
    ''' byte order mark, so the file starts directly with "0 HEAD", and the full path is returned
    ''' for the form's file text boxes.
    ''' </summary>
    Shared Function WriteGed(d As String, name As String, ged As String) As String
        Dim f As String = Path.Combine(d, name)
        File.WriteAllText(f, ged.Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(False))
        Return f
    End Function

    ''' <summary>
    ''' The program's form with its texts and standard settings, as after the Load.
    ''' </summary>
    Friend Shared Function Frm() As GedDup
        ' Every test gets this same instance, so whatever one test leaves in its controls is still
        ' there for the next unless it is reset below.
        Dim f As GedDup = GedcomDupli.My.MyProject.Forms.GedDup
        ' GetLngData runs only while lMs is still Nothing; as a shared field it stays filled
        ' across tests, so later calls skip the reading.
        If GedDup.lMs Is Nothing Then
            GedDup.sLngDir = BinDir & "/lng/"
            GedDup.sGedLng(0) = "ged-de.lng"
            GedDup.LngR.GetLngData()
        End If
        ' boLic is set False on every call, so each test runs unlicensed;
        ' WithoutLicenceOnlyTheFirstPairsAreKept depends on the cut to 10 pairs that this brings.
        GedDup.boLic = False
        ' Called on every Frm so that settings an earlier test changed on the shared form, such as
        ' nudDupDate 400 or rdbDupVn1, are back to standard before the next test sets its own.
        GedDup.Gdsd.InitGdsdForm()
        Return f
    End Function

    ''' <summary>
    ''' Surname, given name and date are compared; all three must hold data.
    ''' </summary>
    ''' <summary>
    ''' Runs a private event handler of the form as its button does.
    ''' </summary>
    Friend Shared Sub Click(f As Object, sHandler As String, Optional sender As Object = Nothing)
        ' GetMethod looks up a non-public instance method by name, and handlers that several
        ' buttons share, such as CmdFamsFamc_Click, get the button as sender while the others get
        ' Nothing; a misspelt name makes GetMethod return Nothing and the call fail with
        ' NullReferenceException.
        f.GetType().GetMethod(sHandler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {sender, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' nudMinDat is set to 3 to match the three checked criteria; returning f lets callers write
    ''' CheckNames(Frm()).
    ''' </summary>
    Friend Shared Function CheckNames(f As GedDup) As GedDup
        f.chkDupNnam.Checked = True
        f.chkDupVnam.Checked = True
        f.chkDupDate.Checked = True
        f.nudMinDat.Value = 3
        Return f
    End Function

    <Fact>
    Public Sub FindDuplicatesInOneFileWritesListAndLogs()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        f.txtGedDatei.Text = WriteGed(d, "a.ged", GedA)
        f.StartDupli()
        ' GedA holds more look-alikes, such as the two Karl Müller born 1880 and 1881, but with
        ' the standard date setting only I1 and I3 form a pair.
        Assert.Equal(1, GedDup.iAnzGd)
        ' The pair is sorted before comparing, so it does not matter which person the search puts
        ' in lstGed1.
        Assert.Equal({"0 @I1@ INDI", "0 @I3@ INDI"}, {f.lstGed1.Items(0), f.lstGed2.Items(0)}.OrderBy(Function(x) x))
        Dim sLog As String = File.ReadAllText(GedDup.sLogFile)
        Assert.Contains(GedDup.lMs(34) & "1", sLog)
        Assert.Contains("@I3@", sLog)
        Assert.Contains(GedDup.Base.InsDat(GedDup.lMs(24), "1"), sLog)
        ' The HTML log is checked for the span around "Mueller", the one spelling in which the two
        ' surnames differ.
        Assert.Contains("<span class=""col"">Mueller</span>", File.ReadAllText(GedDup.sLogFileH))
    End Sub

    <Fact>
    Public Sub MergePairWritesMergedGedcomAndLog()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        f.txtGedDatei.Text = WriteGed(d, "a.ged", GedA)
        f.StartDupli()
        GedDup.Mopt.chkMoveFamc.Checked = True
        GedDup.Mopt.chkMoveFams.Checked = True
        GedDup.Mopt.chkOthRef.Checked = True
        GedDup.Mopt.chkBufferSave.Checked = True
        Dim m As frmMerge = GedDup.Merge
        m.txtZielDup.Text = "1"
        m.Show()
        ' cmdSwitch swaps the sides when needed so that I1 is the record kept, and lstIndiN starts
        ' from it.
        If m.lstIndi1.Items(0) <> "0 @I1@ INDI" Then m.cmdSwitch.PerformClick()
        Assert.Equal("0 @I1@ INDI", m.lstIndiN.Items(0))
        m.lstIndi2.SelectedIndex = m.lstIndi2.Items.IndexOf("1 OCCU Bauer")
        ' With I3's "1 OCCU Bauer" selected, CopyLines(False) adds that line to the new record.
        m.CopyLines(False)
        Assert.Contains("1 OCCU Bauer", m.lstIndiN.Items.Cast(Of String))
        ' DelPers drops the duplicate I3 from the file to be saved; the check on the saved file
        ' below confirms that no @I3@ is left.
        m.DelPers()
        m.cmdSaveFile.PerformClick()
        m.cmdReturn.PerformClick()
        ' A fresh frmMerge replaces the one used here, so the next test that opens GedDup.Merge
        ' shows a new window.
        GedDup.Merge = New frmMerge
        ' The merged file is named after the input with _mer.ged, and its log is found by swapping
        ' _dup.log for _mer.log in sLogFile.
        Dim sGed As String = File.ReadAllText(Path.Combine(d, "a_mer.ged"))
        Assert.Contains("1 OCCU Bauer", sGed)
        Assert.DoesNotContain("@I3@", sGed)
        Assert.Contains("@I1@", File.ReadAllText(GedDup.sLogFile.Replace("_dup.log", "_mer.log")))
    End Sub

    <Fact>
    Public Sub SyncTwoFilesCopiesLineAndWritesBothFiles()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        f.txtGedDatei.Text = WriteGed(d, "a.ged", GedA)
        f.txtGed2Datei.Text = WriteGed(d, "b.ged", GedB)
        ' rdbComp2Ged switches the search to pairs across a.ged and b.ged.
        f.rdbComp2Ged.Checked = True
        f.StartDupli()
        Assert.Equal(2, GedDup.iAnzGd)
        GedDup.Sopt.chkCopyLvl1.Checked = True
        Dim s As frmSync = GedDup.Sync
        s.txtZielDup.Text = "1"
        s.Show()
        ' In two-file mode lstIndi2 shows the person from b.ged, here P1.
        Assert.Equal("0 @P1@ INDI", s.lstIndi2.Items(0))
        s.lstIndi2.SetSelected(s.lstIndi2.Items.IndexOf("1 OCCU Schmied"), True)
        ' SyncCopy(2, False) copies the lines selected on side 2 into the person on side 1.
        s.SyncCopy(2, False)
        Assert.Contains("1 OCCU Schmied", s.lstIndi1.Items.Cast(Of String))
        ' SaveFile writes both files with the _syn.ged suffix; b_syn.ged keeps P2, which had no
        ' partner.
        s.SaveFile()
        s.cmdReturn.PerformClick()
        GedDup.Sync = New frmSync
        Assert.Contains("1 OCCU Schmied", File.ReadAllText(Path.Combine(d, "a_syn.ged")))
        Assert.Contains("@P2@", File.ReadAllText(Path.Combine(d, "b_syn.ged")))
        Assert.Contains("1 OCCU Schmied", File.ReadAllText(GedDup.sLogFile.Replace("_dup.log", "_syn.log")))
    End Sub

    <Fact>
    Public Sub StepThroughPairsAndShowRelatives()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        ' A date range of 400 lets a second pair in besides I1 and I3, as the count of 2 shows.
        f.nudDupDate.Value = 400
        f.txtGedDatei.Text = WriteGed(d, "a.ged", GedA)
        f.StartDupli()
        Assert.Equal(2, GedDup.iAnzGd)
        ' cmdAdd1 moves the shown pair from 1 to 2.
        Click(f, "CmdAddSub_Click", f.cmdAdd1)
        Assert.Equal("2", f.txtZielDup.Text)
        ' The same handler serves each family button and the sender decides which relatives it
        ' lists; cmdFamc and then cmdHW add lines indented by two spaces.
        Click(f, "CmdFamsFamc_Click", f.cmdFamc)
        Click(f, "CmdFamsFamc_Click", f.cmdHW)
        ' either pair has a person with parents (@F1@ or @F2@): the father's line shows with his data
        Assert.Contains(f.lstGed1.Items.Cast(Of String).Concat(f.lstGed2.Items.Cast(Of String)), Function(x) x Like "  1 HUSB @I#@ [[]* /Müller/*]")
        ' cmdFamcB removes the indented relative lines from lstGed1 again.
        Click(f, "CmdFamsFamc_Click", f.cmdFamcB)
        Assert.DoesNotContain(f.lstGed1.Items.Cast(Of String), Function(x) x.StartsWith("  "))
        ' A non-numeric target is refused with lMs(35); with 2 pairs found, the message ends in
        ' "<3".
        f.txtZielDup.Text = "x"
        Click(f, "CmdZielDup_Click")
        Assert.Equal(GedDup.lMs(35) & "<3", f.tssLabel.Text.Trim)
        ' One step up from the standard settings makes lblFontVal show 10.
        Click(f, "CmdIncDecDup_Click", f.cmdIncDup)
        Assert.Equal("10", f.lblFontVal.Text)
    End Sub

    <Fact>
    Public Sub SettingsSaveResetAndLoad()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        ' Settings moved away from the standard: one given name is enough (rdbDupVn1), a skip word
        ' "von" is added, and the criteria CheckNames set are on.
        f.rdbDupVn1.Checked = True
        f.lstSkipDup.Items.Add("von")
        Dim sFile As String = Path.Combine(d, "test.gdsd")
        GedDup.Gdsd.WriteGdsdData(sFile)
        ' The reset turns the surname off and returns the given names to rdbDupVnAllEx, so the
        ' reload below has something to restore.
        Click(f, "CmdInitGdsd_Click")
        Assert.False(f.chkDupNnam.Checked)
        Assert.True(f.rdbDupVnAllEx.Checked)
        GedDup.Gdsd.ReadGdsdData(sFile)
        Assert.True(f.chkDupNnam.Checked AndAlso f.chkDupVnam.Checked AndAlso f.chkDupDate.Checked)
        Assert.True(f.rdbDupVn1.Checked)
        ' 3D is a Decimal literal, the type of NumericUpDown.Value, so Assert.Equal compares
        ' values of the same type.
        Assert.Equal(3D, f.nudMinDat.Value)
        Assert.Equal("von", f.lstSkipDup.Items(0))
    End Sub

    <Fact>
    Public Sub SettingsFileWithTooShortFirstLineIsClosedAgain()
        Frm()
        Dim sFile As String = Path.Combine(NewDir(), "kurz.gdsd")
        File.WriteAllText(sFile, "// 4.2" & vbCrLf)
        GedDup.Gdsd.ReadGdsdData(sFile)
        ' Opening with FileShare.None throws IOException while any other handle on the file is
        ' still open, so this line fails if ReadGdsdData left the short file open.
        File.Open(sFile, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
    End Sub

    <Fact>
    Public Sub NotDuplicateListAddSaveLoadAndSkip()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        f.txtGedDatei.Text = WriteGed(d, "a.ged", GedA)
        f.StartDupli()
        ' The first click stores the shown pair as not a duplicate.
        Click(f, "CmdNoDup_Click")
        Assert.Equal(1, GedDup.iNoDup)
        Click(f, "CmdNoDup_Click")
        Assert.Equal(GedDup.Base.InsDat(GedDup.lMs(108), "1").TrimStart("!"c), f.tssLabel.Text.Trim)
        f.txtNoDupDatei.Text = Path.Combine(d, "a.nodu")
        Click(f, "CmdNoDupSpeicher_Click")
        Assert.Contains("Johann", File.ReadAllText(f.txtNoDupDatei.Text))
        ' The list is emptied in memory while the .nodu file stays, and GetNoduData reads it back
        ' from the path in txtNoDupDatei.
        Click(f, "CmdInitNoDup_Click")
        Assert.Equal(0, GedDup.iNoDup)
        f.GetNoduData()
        Click(f, "CmdNoDupShow_Click")
        Assert.Equal(1, f.lstDataOut.Items.Count)
        ' With its only pair marked as not a duplicate, the search now finds no pair.
        f.StartDupli()
        Assert.Equal(0, GedDup.iAnzGd)
        Click(f, "CmdClearNoDup_Click")
        Assert.Equal("", f.txtNoDupDatei.Text)
        Assert.Equal(0, GedDup.iNoDup)
    End Sub

    <Fact>
    Public Sub CopyPairsToHtmlListAndDeleteLog()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        f.txtGedDatei.Text = WriteGed(d, "a.ged", GedA)
        f.StartDupli()
        ' chkOutAddData adds the persons' further lines, such as I3's "1 OCCU Bauer", to the HTML
        ' list.
        f.chkOutAddData.Checked = True
        Click(f, "CmdCopyDup_Click")
        Click(f, "CmdCopyAllDup_Click")
        ' The list is written to sDupliPath as the input name plus _dupli.html, not to the test
        ' folder.
        Dim sList As String = File.ReadAllText(Path.Combine(GedDup.sDupliPath, "a_dupli.html"))
        Assert.Contains("1 OCCU Bauer<br>", sList)
        Assert.Contains("</html>", sList)
        Click(f, "CmdDelLog_Click")
        Assert.False(File.Exists(GedDup.sLogFile))
        Assert.False(f.cmdEditLog.Enabled)
    End Sub

    <Fact>
    Public Sub TodoNoteIsAppendedToTheTodoFile()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        f.txtGedDatei.Text = WriteGed(d, "a.ged", GedA)
        f.StartDupli()
        Dim t As frmTodo = GedDup.Todo
        t.Show()
        t.txtTodo.Text = "Taufe prüfen"
        ' cmdReturn writes the to-do text to sTodoFile under a heading built from lMs(112) and the
        ' GEDCOM file name.
        t.cmdReturn.PerformClick()
        ' A new frmTodo is set so that later tests get an unused to-do window.
        GedDup.Todo = New frmTodo
        Dim sTodo As String = File.ReadAllText(GedDup.sTodoFile)
        Assert.Contains(GedDup.Base.InsDat(GedDup.lMs(112), GedDup.sGedFile), sTodo)
        Assert.Contains("Taufe prüfen", sTodo)
    End Sub

    <Fact>
    Public Sub HarmlessMistakesAreReported()
        Dim f As GedDup = Frm()
        ' An empty file name is reported in the status bar as lMb(33) filled with "ged", shown
        ' there without the text's leading "!".
        f.txtGedDatei.Text = ""
        f.StartDupli()
        Assert.Equal(GedDup.Base.InsDat(GedDup.lMb(33), "ged").TrimStart("!"c), f.tssLabel.Text.Trim)
        ' With a valid file but no CheckNames, the search is refused with lMs(28).
        f.txtGedDatei.Text = WriteGed(NewDir(), "a.ged", GedA)
        f.StartDupli()
        Assert.Equal(GedDup.lMs(28).TrimStart("!"c), f.tssLabel.Text.Trim)
    End Sub

    <Fact>
    Public Sub WithoutLicenceOnlyTheFirstPairsAreKept()
        Dim d As String = NewDir()
        Dim sGed As String = "0 HEAD|1 CHAR UTF-8|"
        For i As Integer = 1 To 24
            ' (i + 1) \ 2 is integer division, so the persons come in twos: i = 1 and 2 give
            ' Hans1, 3 and 4 give Hans2, up to 23 and 24 with Hans12; with the same surname and
            ' birth date this makes 12 pairs.
            sGed &= "0 @I" & i & "@ INDI|1 NAME Hans" & (i + 1) \ 2 & " /Meier/|1 BIRT|2 DATE 1 JAN 1900|"
        Next
        Dim f As GedDup = CheckNames(Frm())
        f.txtGedDatei.Text = WriteGed(d, "l.ged", sGed & "0 TRLR")
        f.StartDupli()
        ' 12 pairs are found, 10 are kept; the log stops before line iNoLic with the licence notice
        Assert.Equal(10, GedDup.iAnzGd)
        Dim sLog As String = File.ReadAllText(GedDup.sLogFile)
        Assert.Contains(GedDup.lMb(45), sLog)
        Assert.DoesNotContain(GedDup.lMs(34) & "11", sLog)
    End Sub

    <Fact>
    Public Sub ParentAndChildAreNoPairAndGivenNamesFollowTheChosenRule()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        f.nudDupDate.Value = 400
        ' I1 is the husband and I2 the child of F1, born a year apart, and I3 shares I1's surname
        ' and birth year but has two given names.
        f.txtGedDatei.Text = WriteGed(d, "p.ged", "0 HEAD|1 CHAR UTF-8|" &
            "0 @I1@ INDI|1 NAME Johann /Meier/|1 BIRT|2 DATE 1850|1 FAMS @F1@|" &
            "0 @I2@ INDI|1 NAME Johann /Meier/|1 BIRT|2 DATE 1851|1 FAMC @F1@|" &
            "0 @I3@ INDI|1 NAME Johann Georg /Meier/|1 BIRT|2 DATE 1850|" &
            "0 @F1@ FAM|1 HUSB @I1@|1 CHIL @I2@|0 TRLR")
        f.StartDupli()
        ' father and son are kept apart; "Johann Georg" needs all given names: no pair at all
        Assert.Equal(0, GedDup.iAnzGd)
        f.rdbDupVn1.Checked = True
        f.StartDupli()
        ' "1 of 2" given names: Johann Georg pairs with each Johann
        Assert.Equal(2, GedDup.iAnzGd)
    End Sub

    <Fact>
    Public Sub MergeLinesChainDeleteAndAutoCopy()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        ' The two Replace calls give I3 a "1 RELI rk" that I1 lacks and give I1 a second
        ' occupation, "1 OCCU Knecht", after its death place.
        f.txtGedDatei.Text = WriteGed(d, "a.ged", GedA.Replace("1 OCCU Bauer|", "1 OCCU Bauer|1 RELI rk|").Replace("2 PLAC Potsdam|", "2 PLAC Potsdam|1 OCCU Knecht|"))
        f.StartDupli()
        Dim m As frmMerge = GedDup.Merge
        m.txtZielDup.Text = "1"
        m.Show()
        If m.lstIndi1.Items(0) <> "0 @I1@ INDI" Then m.cmdSwitch.PerformClick()
        m.txtChain.Text = "; "
        m.lstIndiN.SelectedIndex = m.lstIndiN.Items.IndexOf("1 OCCU Knecht")
        m.lstIndi2.SelectedIndex = m.lstIndi2.Items.IndexOf("1 OCCU Bauer")
        ' ChainLines adds the value of the marked line of person 2 to the marked line of the new
        ' record, with txtChain as separator: "Knecht" + "; " + "Bauer".
        m.ChainLines()
        Assert.Contains("1 OCCU Knecht; Bauer", m.lstIndiN.Items.Cast(Of String))
        m.lstIndiN.SelectedIndex = m.lstIndiN.Items.IndexOf("1 DEAT")
        ' Deleting "1 DEAT" also removes its sub-lines, so "2 PLAC Potsdam" goes with it.
        m.DeleteLines()
        Assert.DoesNotContain("2 PLAC Potsdam", m.lstIndiN.Items.Cast(Of String))
        ' AutoCopy brings I3's "1 RELI rk" into the new record without any line being marked.
        m.AutoCopy()
        Assert.Contains("1 RELI rk", m.lstIndiN.Items.Cast(Of String))
        ' The window is closed without saving, since only the lists are checked.
        m.Close()
        GedDup.Merge = New frmMerge
    End Sub

    <Fact>
    Public Sub SyncChainDeleteAndAutoCopy()
        Dim d As String = NewDir()
        Dim f As GedDup = CheckNames(Frm())
        f.txtGedDatei.Text = WriteGed(d, "a.ged", GedA)
        ' P1 gets a "1 RELI ev" for the auto copy to bring over.
        f.txtGed2Datei.Text = WriteGed(d, "b.ged", GedB.Replace("1 OCCU Schmied|", "1 OCCU Schmied|1 RELI ev|"))
        f.rdbComp2Ged.Checked = True
        f.StartDupli()
        GedDup.Sopt.chkNoDelMsg.Checked = True
        Dim s As frmSync = GedDup.Sync
        ' The selections below need P1 on side 2, because IndexOf must find "1 OCCU Schmied" in
        ' lstIndi2.
        s.txtZielDup.Text = "2"
        s.Show()
        s.txtChain.Text = "; "
        s.SyncAutoCopy(2)
        Assert.Contains("1 RELI ev", s.lstIndi1.Items.Cast(Of String))
        s.lstIndi2.SetSelected(s.lstIndi2.Items.IndexOf("1 OCCU Schmied"), True)
        ' FindIndex takes the first OCCU line on side 1 whatever its value, so the check after the
        ' chain only fixes the "; Schmied" ending.
        s.lstIndi1.SetSelected(s.lstIndi1.Items.Cast(Of String).ToList.FindIndex(Function(x) x.StartsWith("1 OCCU ")), True)
        s.SyncChain(2)
        Assert.Contains(s.lstIndi1.Items.Cast(Of String), Function(x) x Like "1 OCCU *; Schmied")
        s.lstIndi1.SetSelected(s.lstIndi1.Items.IndexOf("1 RELI ev"), True)
        ' SyncDelete(1) deletes the marked line on side 1.
        s.SyncDelete(1)
        Assert.DoesNotContain("1 RELI ev", s.lstIndi1.Items.Cast(Of String))
        s.Close()
        GedDup.Sync = New frmSync
    End Sub

End Class
