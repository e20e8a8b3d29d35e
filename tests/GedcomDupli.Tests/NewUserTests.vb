' Faults that a run as a new user found in GedcomDupli's main window.
Public Class NewUserTests
    ''' <summary>
    ''' Clearing file 2 goes back to the search in one file, which Start then runs.
    ''' </summary>
    <Fact>
    Public Sub ClearingFile2LeavesStartEnabledForFile1()
        Dim d As String = DupliTests.NewDir()
        Dim f As GedDup = DupliTests.Frm()
        f.txtGedDatei.Text = DupliTests.WriteGed(d, "a.ged", DupliTests.GedA)
        f.rdbComp2Ged.Checked = True
        f.txtGed2Datei.Text = DupliTests.WriteGed(d, "b.ged", DupliTests.GedB)
        DupliTests.Click(f, "CmdClear2Ged_Click")
        Assert.True(f.cmdStart.Enabled)
    End Sub
End Class
