' Faults found by running GedcomValid as a new user; the form's own job behind the licence check.
<Collection("GedVal")>
Public Class NewUserTests

    ' Two checks in one session: the skipped date errors are those of the file, not of both runs;
    ' a pointer to a missing record is reported with its own line number.
    <Fact>
    Public Sub LogCountsAndLineNumbersAreThoseOfTheFile()
        Dim forms As Object = GetType(GedVal).Assembly.GetType("GedcomValid.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim frm As GedVal = CType(forms.GetType().GetProperty("GedVal").GetValue(forms), GedVal)
        frm.InitData()
        GedVal.sLngDir = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c) & "/lng/" : GedVal.sGedLng(0) = "ged-de.lng"
        Call New SpracheEin().GetLngData()
        GedVal.Gvsd.InitGvsdForm()
        frm.chkSkipDateErr.Checked = True
        frm.chkOthOption.Checked = True
        frm.chkMissRec.Checked = True
        GedVal.sDatFile = Path.Combine(Path.GetTempPath(), "gedval-" & Guid.NewGuid().ToString("N") & ".ged")
        File.WriteAllLines(GedVal.sDatFile, {"0 HEAD", "1 GEDC", "2 VERS 5.5.1", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Jürgen /Müller/",
                                             "1 SEX M", "1 FAMS @F9@", "1 DEAT", "2 DATE 32 FOO 1900", "0 TRLR"})
        frm.Prepare_Ged_Gdz()
        frm.ValidGed()
        frm.ValidGed()
        Dim sLog As String = File.ReadAllText(GedVal.sLogFile)
        Assert.Contains(" + 1" & GedVal.lMs(172), sLog)
        Assert.Contains(GedVal.Base.InsDat(GedVal.lMs(111), "8".PadLeft(7), "1 FAMS @F9@", "@F9@", ""), sLog)
    End Sub

End Class
