' Results of the checks, one planted fault per check, behind the licence check.
<Collection("GedVal")>
Public Class ResultTests

    ' Empty records and records of identical text are written to the log, each once.
    <Fact>
    Public Sub EmptyAndIdenticalRecordsAreListed()
        ' The program's own form instance is fetched through the non-public Forms property of
        ' My.MyProject, so the checks run on the same default instance the program shows.
        Dim forms As Object = GetType(GedVal).Assembly.GetType("GedcomValid.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim frm As GedVal = CType(forms.GetType().GetProperty("GedVal").GetValue(forms), GedVal)
        frm.InitData()
        ' The language texts are read from ged-de.lng beside the test output, and the asserts
        ' below are built from lMs and control texts, so they hold for whatever that file
        ' contains.
        GedVal.sAppDir = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c) : GedVal.sLngDir = GedVal.sAppDir & "/lng/" : GedVal.sGedLng(0) = "ged-de.lng"
        Call New SpracheEin().GetLngData()
        GedVal.Gvsd.InitGvsdForm()
        frm.chkOthOption.Checked = True
        frm.chkEmptyRec.Checked = True
        frm.chkNoteRec.Checked = True
        GedVal.sDatFile = Path.Combine(Path.GetTempPath(), "gedval-" & Guid.NewGuid().ToString("N") & ".ged")
        File.WriteAllLines(GedVal.sDatFile, {"0 HEAD", "1 GEDC", "2 VERS 5.5.1", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Jürgen /Müller/",
                                             "1 NOTE @N1@", "1 NOTE @N2@", "1 SOUR @S1@", "0 @N1@ NOTE Gleich", "0 @N2@ NOTE Gleich", "0 @S1@ SOUR", "0 TRLR"})
        frm.Prepare_Ged_Gdz()
        frm.ValidGed()
        ' CR is stripped so that the expectations joined with vbLf match the log whatever line
        ' ending it was written with.
        Dim sLog As String = File.ReadAllText(GedVal.sLogFile).Replace(vbCr, "")
        Assert.Contains(frm.lblMultiRec.Text & ":" & vbLf & "0 @N1@ NOTE Gleich" & vbLf & GedVal.lMs(151) & "@N2@" & vbLf, sLog)
        Assert.Contains(frm.chkEmptyRec.Text & ":" & vbLf & "0 @S1@ SOUR" & vbLf, sLog)
        ' Splitting on the record text gives one more piece than it has occurrences, so 2 pieces
        ' minus 1 proves that the empty SOUR record is listed exactly once.
        Assert.Equal(1, sLog.Split({"0 @S1@ SOUR"}, StringSplitOptions.None).Length - 1)
    End Sub

End Class
