' The log lists families with fewer than 2 parents and adds birth dates to names only when ticked,
' opens in the editor after reading when ticked; single files are left out when suppressed.
<Collection("OFB")>
Public Class LogOptionTests
    ' Reads the test GEDCOM plus Karl (RESN, removed: his name goes to the log) and family F2 with Johann alone,
    ' F3 without parents, with the log options set to b; returns the log.
    Private Shared Function Log(b As Boolean) As String
        Dim f As OFB = OfbTests.Setup(), g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("0 TRLR"), {"0 @I5@ INDI", "1 NAME Karl /Kurz/", "1 BIRT", "2 DATE 1 JAN 1850", "1 RESN confidential", "0 @F2@ FAM", "1 HUSB @I1@", "0 @F3@ FAM"})
        OfbTests.UseGed(g)
        OFB.DfOpt.chkResnConf.Checked = True : OFB.DfOpt.chkList2Fam.Checked = b : OFB.SetFrm.chkLogBirtOut.Checked = b
        Try
            Assert.True(f.ReadGed(), OFB.TssText())
        Finally
            OFB.DfOpt.chkResnConf.Checked = False : OFB.DfOpt.chkList2Fam.Checked = False : OFB.SetFrm.chkLogBirtOut.Checked = False
        End Try
        Return File.ReadAllText(Path.ChangeExtension(OfbTests.GedPath(), ".log"))
    End Function

    <Fact>
    Public Sub LogOptions_FamiliesWithOneParentAndBirthDate_OnlyWhenTicked()
        Dim s As String = Log(False)
        Assert.DoesNotContain("Eltern", s) : Assert.Contains("[Karl /Kurz/]", s)
        s = Log(True)
        Assert.Contains(String.Join(Environment.NewLine, "Familien mit weniger als 2 Eltern", "   @F3@", "   @F2@ Johann Müller", "2 Familien mit weniger als 2 Eltern."), s)
        Assert.Contains("[Karl /Kurz/ *1 JAN 1850]", s)
    End Sub

    ' The editor named in the settings (a script here) gets the log after reading.
    <Fact>
    Public Sub LogFileTicked_OpenedInEditorAfterReading()
        Dim f As OFB = OfbTests.Setup()
        OfbTests.UseGed(File.ReadAllLines(OfbTests.GedPath()))
        Dim d As String = Path.GetDirectoryName(OfbTests.GedPath()), ed As String = Path.Combine(d, "ed.sh")
        File.WriteAllText(ed, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & d & "/opened""" & vbLf)
        Process.Start("chmod", "+x " & ed).WaitForExit()
        Dim e0 As String = OFB.sLogTxtEdit
        OFB.SetFrm.chkLogFile.Checked = True : OFB.sLogTxtEdit = ed
        Try
            Assert.True(f.ReadGed(), OFB.TssText())
        Finally
            OFB.SetFrm.chkLogFile.Checked = False : OFB.sLogTxtEdit = e0
        End Try
        For i As Integer = 1 To 50
            If File.Exists(Path.Combine(d, "opened")) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(Path.ChangeExtension(OfbTests.GedPath(), ".log"), File.ReadAllText(Path.Combine(d, "opened")).Trim)
    End Sub

    ' Gesamtdatei off: the book is the single files, or with them suppressed the complete file (as the print version).
    <Fact>
    Public Sub EinDatOut_CompleteFileInsteadOfSingleFiles()
        For Each b As Boolean In {False, True}
            Dim f As OFB = OfbTests.Setup()
            Dim out As String = OfbTests.UseGed(File.ReadAllLines(OfbTests.GedPath()))
            OFB.SetFrm.chkEinDatOut.Checked = b : OFB.DfOpt.chkGesamtDat.Checked = False
            Try
                Assert.True(f.AusgabeStart(), OFB.TssText())
            Finally
                OFB.SetFrm.chkEinDatOut.Checked = False
            End Try
            Assert.Equal(b, File.Exists(Path.Combine(out, "dorf_1.htm")))
            Assert.Equal(Not b, File.Exists(Path.Combine(out, "dorf_e1_1.htm")))
        Next
    End Sub
End Class
