' Results of the duplicate search options, the sync and the to-do list, on small GEDCOM files.
Public Class ResultTests
    ''' <summary>
    ''' With "only 1 at separators" a double surname meets each of its parts.
    ''' </summary>
    <Fact>
    Public Sub DoubleSurnameMeetsEachPart()
        Dim f As GedDup = DupliTests.Frm()
        f.chkDupNnam.Checked = True : f.chkDupVnam.Checked = True : f.nudMinDat.Value = 2
        f.chkMul1Nnam.Checked = True : f.txtDupNnamSep.Text = "-"
        f.txtGedDatei.Text = DupliTests.WriteGed(DupliTests.NewDir(), "a.ged", "0 HEAD|0 @I1@ INDI|1 NAME Hans /Maier-Müller/|" &
            "0 @I2@ INDI|1 NAME Hans /Müller/|0 @I3@ INDI|1 NAME Hans /Maier/|0 @I4@ INDI|1 NAME Hans /Schulz/|0 TRLR")
        f.StartDupli()
        Assert.Equal(2, GedDup.iAnzGd)
        Assert.Contains("Maier-Müller, Hans", File.ReadAllText(GedDup.sLogFile))
    End Sub

    ''' <summary>
    ''' Sync copies no line whose pointer the other file lacks (copy and auto copy), so every
    ''' pointer of the saved file resolves.
    ''' </summary>
    <Fact>
    Public Sub SyncCopiesNoPointerTheFileLacks()
        Dim d As String = DupliTests.NewDir()
        Dim f As GedDup = DupliTests.CheckNames(DupliTests.Frm())
        f.chkDupDate.Checked = False : f.nudMinDat.Value = 2
        f.txtGedDatei.Text = DupliTests.WriteGed(d, "a.ged", "0 HEAD|0 @I1@ INDI|1 NAME Hans /Maier/|1 SEX M|0 TRLR")
        f.txtGed2Datei.Text = DupliTests.WriteGed(d, "b.ged", "0 HEAD|0 @P1@ INDI|1 NAME Hans /Maier/|1 SEX M|1 OCCU Bauer|2 SOUR @S9@|" &
            "1 RESI|2 PLAC Bonn|1 NOTE @N9@|0 @S9@ SOUR|1 TITL Q|0 @N9@ NOTE n|0 TRLR")
        f.rdbComp2Ged.Checked = True
        f.StartDupli()
        GedDup.Sopt.chkCopyLvl1.Checked = True
        Dim s As frmSync = GedDup.Sync
        s.txtZielDup.Text = "1"
        s.Show()
        s.lstIndi2.SetSelected(s.lstIndi2.Items.IndexOf("1 OCCU Bauer"), True)
        s.SyncCopy(2, False)
        s.SyncAutoCopy(2)
        s.SaveFile()
        s.cmdReturn.PerformClick()
        GedDup.Sync = New frmSync
        Dim sGed As String = File.ReadAllText(Path.Combine(d, "a_syn.ged"))
        Assert.Contains("1 RESI" & vbCrLf & "2 PLAC Bonn", sGed)
        Assert.DoesNotContain("@S9@", sGed)
        Assert.DoesNotContain("@N9@", sGed)
    End Sub

    ''' <summary>
    ''' A new search starts the to-do list of its own file.
    ''' </summary>
    <Fact>
    Public Sub NewSearchStartsItsOwnTodoList()
        Dim d As String = DupliTests.NewDir()
        Dim f As GedDup = DupliTests.CheckNames(DupliTests.Frm())
        For Each sName As String In {"a", "b"}
            f.txtGedDatei.Text = DupliTests.WriteGed(d, sName & ".ged", DupliTests.GedA)
            f.StartDupli()
            GedDup.Todo.txtTodo.Text = "todo " & sName
            DupliTests.Click(GedDup.Todo, "CmdReturn_Click")
            GedDup.Todo = New frmTodo
        Next
        Assert.DoesNotContain("todo a", File.ReadAllText(GedDup.sTodoFile))
        Assert.Contains("todo b", File.ReadAllText(GedDup.sTodoFile))
    End Sub
End Class
