' A new user (no settings file) chooses the GEDCOM and profile, and lists twice in one session.
<Collection("GedList")>
Public Class FirstRunTests
    ''' <summary>
    ''' Only non-public instance members are found, so both click handlers invoked below must stay
    ''' non-public. For a public one, GetMethod returns Nothing and Invoke fails.
    ''' </summary>
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    Private Shared Function Fresh() As GedList
        ' My.MyProject and its Forms property are non-public and static, so they are reached by
        ' reflection with GetValue(Nothing). Its GedList property gives the default instance that
        ' the program's own code works on.
        Dim forms As Object = GetType(GedList).Assembly.GetType("GedcomList.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim frm As GedList = CType(forms.GetType().GetProperty("GedList").GetValue(forms), GedList)
        ' Trailing separators are cut so that "/lng/" joins with a single one, e.g. "/app/bin/"
        ' becomes "/app/bin/lng/". The language paths must be set before GetLngData reads them.
        GedList.sAppDir = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
        GedList.sLngDir = GedList.sAppDir & "/lng/" : GedList.sGedLng(0) = "ged-de.lng"
        GedList.LngR.GetLngData()
        GedList.boQuiet = True
        GedList.Glxd.InitFormGlsd()
        Return frm
    End Function

    <Fact>
    Public Sub ChooseGedAndProfile_WithNoFileYet_OpenTheDialog()
        Dim frm As GedList = Fresh()
        ' The dialog is cancelled as soon as it is open.
        Dim t As New Timer With {.Interval = 300}
        ' The WinForms timer ticks on the UI thread, so the open dialog's modal message loop runs
        ' this while Invoke below is still blocked inside the handler.
        AddHandler t.Tick, Sub()
                               ' Counting down keeps the indexes valid while Close removes forms
                               ' from OpenForms.
                               For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
                                   If Application.OpenForms(i) IsNot frm Then Application.OpenForms(i).Close()
                               Next
                           End Sub
        t.Start()
        For Each h As String In {"CmdGedLade_Click", "CmdGxpdLade_Click"}
            frm.GetType().GetMethod(h, Flags).Invoke(frm, {frm, EventArgs.Empty})
            Assert.Equal(" " & GedList.lMb(26).TrimStart("!"c), frm.tssLabel.Text)
        Next
        t.Stop()
    End Sub

    <Fact>
    Public Sub PersonsPerFamily_CountedAnewEachRun()
        Dim frm As GedList = Fresh()
        Dim d As String = Path.Combine(Path.GetTempPath(), "gedlist21-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        File.WriteAllLines(Path.Combine(d, "t.ged"), {"0 HEAD", "1 GEDC", "2 VERS 5.5.1", "1 CHAR UTF-8",
            "0 @I1@ INDI", "1 NAME Hans /Huber/", "1 FAMS @F1@", "0 @I2@ INDI", "1 NAME Eva /Roth/", "1 FAMS @F1@",
            "0 @I3@ INDI", "1 NAME Max /Huber/", "1 FAMC @F1@", "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 CHIL @I3@", "0 TRLR"})
        File.WriteAllLines(Path.Combine(d, "t.gxpd"), {"// GEDCOM-Profil, Version 3.3.1", "grpSpezDef=0000000", "rdbChr=2"})
        GedList.Glxd.TransData("GedFile", Path.Combine(d, "t.ged"))
        GedList.Glxd.TransData("GxpdFile", Path.Combine(d, "t.gxpd"))
        ' The log of the second run must still show one family of three persons (Hans, Eva and Max
        ' in @F1@).
        frm.StartList()
        frm.StartList()
        Assert.Contains(Environment.NewLine & "     1 x 3" & Environment.NewLine, File.ReadAllText(Path.Combine(d, "t_lst.log")))
    End Sub
End Class
