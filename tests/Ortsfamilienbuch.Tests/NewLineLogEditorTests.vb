' Several profile-defined attributes (label on a new line of their own) with "auch für Mehrfachdaten" get no empty line between them;
' (11) the log editor chosen and saved in the settings window opens the log after reading, without a restart.
<Collection("OFB")>
Public Class NewLineLogEditorTests
    <Fact>
    Public Sub MultipleEvents_OwnNewLineLabel_NoEmptyLine()
        ' Each test gets a new temp folder and project, but DfOpt is the program's single options
        ' window, so its boxes keep their state from earlier tests until reset here.
        Dim f As OFB = OfbTests.Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        ' Two _ZUNFT lines go before Johann's "1 OCCU Bauer", so one person has the same profile
        ' attribute twice: the multiple-data case.
        g.InsertRange(g.IndexOf("1 OCCU Bauer"), {"1 _ZUNFT Bäcker", "1 _ZUNFT Müller"})
        Dim out As String = OfbTests.UseGed(g), ogp As String = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "dorf.ogp")
        ' The profile maps the tag _ZUNFT to the label "Zunft", so each occurrence is written as
        ' "Zunft:" followed by its value.
        File.WriteAllLines(ogp, {"// OFB GEDCOM profile, Version 8.1.5", "grpSpezDefN=001000001000001", "grpStdDef=1101", "Tag1AddIattr=_ZUNFT;Zunft"})
        OFB.Ofd.TransOfdData("GedProfFile", ogp)
        OFB.DfOpt.chkNewLineE.Checked = True : OFB.DfOpt.chkNewLineMuE.Checked = True
        Try
            Assert.True(f.AusgabeStart(), OFB.TssText())
        Finally
            ' Reset in Finally so a failed run does not leave both new-line options on for the
            ' following tests.
            OFB.DfOpt.chkNewLineE.Checked = False : OFB.DfOpt.chkNewLineMuE.Checked = False
        End Try
        ' A single <br> between the first value and the second label means no empty line between
        ' the two occurrences.
        Assert.Contains("Bäcker<br><span class=""fn"">Zunft:</span>Müller", File.ReadAllText(Path.Combine(out, "dorf_1.htm")))
    End Sub

    <Fact>
    Public Sub LogEditorSavedInSettings_UsedAtOnce()
        Dim f As OFB = OfbTests.Setup()
        OfbTests.UseGed(File.ReadAllLines(OfbTests.GedPath()))
        ' The editor and ini folder in force are saved so the Finally block can restore them.
        Dim d As String = Path.GetDirectoryName(OfbTests.GedPath()), ed As String = Path.Combine(d, "ed.sh"), e0 As String = OFB.sLogTxtEdit, i0 As String = OFB.sOfbIniDir
        ' The script writes its first argument into the file "opened" in the temp folder, so the
        ' file's existence shows the editor was started.
        File.WriteAllText(ed, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & d & "/opened""" & vbLf)
        Process.Start("chmod", "+x " & ed).WaitForExit()
        ' sLogTxtEdit is set to /bin/true, so the file "opened" can only appear if the value saved
        ' in the settings window replaces the one already in memory.
        OFB.sOfbIniDir = d : OFB.sLogTxtEdit = "/bin/true" : OFB.SetFrm.txtLogTextEdit.Text = ed : OFB.SetFrm.chkLogFile.Checked = True
        Try
            OFB.SetFrm.WriteBaseSetting(False)
            Assert.True(f.ReadGed(), OFB.TssText())
        Finally
            OFB.SetFrm.chkLogFile.Checked = False : OFB.SetFrm.txtLogTextEdit.Text = "" : OFB.sLogTxtEdit = e0 : OFB.sOfbIniDir = i0
        End Try
        ' The editor runs as its own process, so the test polls up to 50 × 100 ms = 5 s for its
        ' file.
        For i As Integer = 1 To 50
            If File.Exists(Path.Combine(d, "opened")) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(File.Exists(Path.Combine(d, "opened")))
    End Sub
End Class
