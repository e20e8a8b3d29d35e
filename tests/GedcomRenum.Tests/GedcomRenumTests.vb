' GedcomRenum's jobs, run through GedRen's and Renum's own methods on the form instance the program
' shows (its default instance), behind the licence check: no test runs the Load. Private members by reflection.
<Collection("GedRen")>
Public Class GedcomRenumTests
    ''' <summary>
    ''' Trailing separators are trimmed so that appending /lng/ yields a single separator.
    ''' </summary>
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' Reaches instance members of any access only. A Shared name gives Nothing from GetMethod or
    ''' GetField, and Run or SetF then throws.
    ''' </summary>
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    Shared ReadOnly Ged() As String = {"0 HEAD", "1 SOUR TEST", "1 GEDC", "2 VERS 5.5.1", "1 CHAR UTF-8", "1 SUBM @U1@",
        "0 @U1@ SUBM", "1 NAME Tester", "1 EMAIL a@@b.org",
        "0 @I7@ INDI", "1 NAME Karl /Müller/", "1 REFN 3", "1 BIRT", "2 DATE 12 MAR 1850", "2 SOUR @S2@", "1 FAMS @F5@", "1 NOTE @N9@",
        "0 @I3@ INDI", "1 NAME Anna /Schmidt/", "1 REFN 1", "1 CHR", "2 DATE 1855", "1 FAMS @F5@",
        "0 @I12@ INDI", "1 NAME Paul /Müller/", "1 REFN 2", "1 BIRT", "2 DATE 1880", "2 _LOC @L4@", "1 FAMC @F5@", "1 ASSO @I3@",
        "0 @F5@ FAM", "1 HUSB @I7@", "1 WIFE @I3@", "1 CHIL @I12@", "1 MARR", "2 SOUR @S1@",
        "0 @N9@ NOTE Schmied", "1 SOUR @S1@", "0 @S2@ SOUR", "1 TITL Kirchenbuch", "1 REPO @R1@", "0 @S1@ SOUR", "1 TITL Standesamt",
        "0 @R1@ REPO", "1 NAME Archiv", "0 @L4@ _LOC", "1 NAME Köln", "0 TRLR"}

    ''' <summary>
    ''' Invokes the named method on o whatever its access; args must match its parameters, so an
    ''' event handler gets Nothing and EventArgs.Empty.
    ''' </summary>
    Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function
    Shared Sub SetF(o As Object, name As String, v As Object)
        o.GetType().GetField(name, Flags).SetValue(o, v)
    End Sub
    ' Runs handler name of frm and answers the message box it shows with answer; returns the box's text.
    Friend Shared Function RunBox(frm As GedRen, name As String, answer As DialogResult) As String
        Dim sMsg As String = ""
        ' A Windows Forms timer ticks through the message loop, so it still fires while the modal
        ' box raised by the handler blocks Run.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' Only forms whose type is named MessageBoxForm are answered. The
                               ' text is read from the private msgbox_text field before the answer
                               ' closes the box, and the timer stops at the first box found.
                               For Each o As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToArray
                                   t.Stop() : sMsg = CStr(o.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(o))
                                   o.DialogResult = answer
                               Next
                           End Sub
        t.Start()
        Run(frm, name, Nothing, EventArgs.Empty)
        ' Stays empty when no box appeared.
        Return sMsg
    End Function

    ' The shown form with its German texts, and a settings file naming the GEDCOM, loaded as the load button does.
    Friend Shared Function Setup(sGnsd As String, Optional lines() As String = Nothing) As GedRen
        ' My.MyProject is not public, so the Forms collection is reached through reflection; this
        ' way the test drives the same object the program's code reaches as GedRen.
        Dim asm As Assembly = GetType(GedRen).Assembly
        Dim forms As Object = asm.GetType("GedcomRenum.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim frm As GedRen = CType(forms.GetType().GetProperty("GedRen").GetValue(forms), GedRen)
        ' Language files come from the lng folder beside the test binaries and are loaded before
        ' any text is set.
        SetF(frm, "sLngDir", BinDir & "/lng/")
        Run(frm, "GetLngData")
        frm.Text = "GedcomRenum  -  Test"
        GedRen.boQuiet = True
        ' A new folder named by a GUID per call keeps the files of different setups apart.
        Dim d As String = Path.Combine(Path.GetTempPath(), "gedren-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        ' lines replaces the default GEDCOM when it is given.
        File.WriteAllLines(Path.Combine(d, "t.ged"), If(lines, Ged))
        Dim sFile As String = Path.Combine(d, "t.gnsd")
        ' The settings file opens with its version header, then the given settings, then a GedFile
        ' line naming t.ged.
        File.WriteAllText(sFile, "// GedcomRenum Steuerdatei, Version 3.1.5" & vbLf & sGnsd & vbLf & "GedFile=" & Path.Combine(d, "t.ged") & vbLf)
        SetF(frm, "boLoad", False)
        Run(frm, "Add1CmbGnsdDatei", sFile)
        SetF(frm, "boLoad", True)
        Run(frm, "GnsdLade", "B"c)
        Return frm
    End Function

    <Fact>
    Public Sub RenumberByNameWritesNewIdsReferencesAndLog()
        Dim frm As GedRen = Setup("RenumI=10¤1;1011;1;1¤I¤0" & vbLf & "RenumFNSRL=111111¤1;1;1;1;1;1¤N;S;R;L;F;O")
        Run(frm, "CmdRenum_Click", Nothing, EventArgs.Empty)
        Dim s() As String = File.ReadAllLines(GedRen.sGedFiNaM)
        ' Müller Karl, Müller Paul, Schmidt Anna; written in the order of the new ids.
        Assert.Equal({"0 @I1@ INDI", "0 @I2@ INDI", "0 @I3@ INDI"}, s.Where(Function(l) l.EndsWith(" INDI")).ToArray)
        ' Paul, formerly @I12@, now stands under @I2@; Anna, formerly @I3@, keeps @I3@, so ASSO
        ' @I3@ still points at her.
        Assert.Contains("1 NAME Paul /Müller/", s(Array.IndexOf(s, "0 @I2@ INDI") + 1))
        Assert.Contains("1 ASSO @I3@", s)
        ' Family links follow the same map: HUSB @I7@ becomes @I1@, CHIL @I12@ becomes @I2@, and
        ' WIFE stays @I3@.
        Assert.Equal({"1 HUSB @I1@", "1 WIFE @I3@", "1 CHIL @I2@"}, s.Where(Function(l) l Like "1 [HWC]* @*").ToArray)
        ' Other record kinds are renumbered too: the _LOC record @L4@ becomes @L1@ and the note
        ' @N9@ becomes @N1@, while the escaped a@@b.org is left unchanged.
        Assert.Contains("0 @S1@ SOUR", s) : Assert.Contains("2 SOUR @S1@", s) : Assert.Contains("2 _LOC @L1@", s)
        Assert.Contains("0 @N1@ NOTE Schmied", s) : Assert.Contains("1 EMAIL a@@b.org", s)
        Assert.Contains("2 CONT Datensatz-Ids automatisch umnummeriert mit GedcomRenum 3.1.5", s)
        Assert.Contains("Geänderte Verweise:", File.ReadAllText(GedRen.sLogFile))
        ' The log sits beside the input as t_num.log.
        Assert.EndsWith("t_num.log", GedRen.sLogFile)
    End Sub

    <Fact>
    Public Sub RefnTypeTakesRefnAsIdAndStopsOnDuplicates()
        ' In REFN mode the new id is P plus the REFN value, and records keep their file order:
        ' @I7@ (REFN 3) becomes @P3@, @I3@ (REFN 1) becomes @P1@, and @I12@ (REFN 2) becomes @P2@.
        ' With this RenumFNSRL the family keeps @F5@.
        Dim frm As GedRen = Setup("RenumI=01¤0;1011;0;1¤P¤1" & vbLf & "RenumFNSRL=000000¤1;1;1;1;1;1¤N;S;R;L;F;O")
        Run(frm, "CmdRenum_Click", Nothing, EventArgs.Empty)
        Dim s() As String = File.ReadAllLines(GedRen.sGedFiNaM)
        Assert.Equal({"0 @P3@ INDI", "0 @P1@ INDI", "0 @P2@ INDI"}, s.Where(Function(l) l.EndsWith(" INDI")).ToArray)
        Assert.Contains("0 @F5@ FAM", s)
        ' A REFN given twice: the log names both persons and no new GEDCOM is written.
        frm = Setup("RenumI=01¤0;1011;0;1¤P¤1", Ged.Select(Function(l) If(l = "1 REFN 1", "1 REFN 2", l)).ToArray)
        Run(frm, "CmdRenum_Click", Nothing, EventArgs.Empty)
        Assert.False(File.Exists(GedRen.sGedFiNaM))
        Dim sLog As String = File.ReadAllText(GedRen.sLogFile)
        Assert.Contains("Abbruch: doppelte REFN-Werte:", sLog)
        Assert.Contains("@I3@: REFN 2", sLog) : Assert.Contains("@I12@: REFN 2", sLog)
    End Sub

    ' REFN 2 and REFN 02 would both give the id P2, so they are duplicates too.
    <Fact>
    Public Sub RefnDifferingOnlyByLeadingZeroIsADuplicate()
        ' Anna gets REFN 02 while Paul keeps REFN 2.
        Dim frm As GedRen = Setup("RenumI=01¤0;1011;0;1¤P¤1", Ged.Select(Function(l) If(l = "1 REFN 1", "1 REFN 02", l)).ToArray)
        Run(frm, "CmdRenum_Click", Nothing, EventArgs.Empty)
        Assert.False(File.Exists(GedRen.sGedFiNaM))
        Assert.Contains("Abbruch: doppelte REFN-Werte:", File.ReadAllText(GedRen.sLogFile))
    End Sub

    <Fact>
    Public Sub SettingsSaveAndLoadKeepTheOptions()
        ' Every control checked here is set from the two settings lines, and writing them back
        ' must reproduce both lines and a header ending in Version 3.1.5.
        Dim frm As GedRen = Setup("RenumI=10¤2;0100;1;5¤K¤0" & vbLf & "RenumFNSRL=100010¤3;1;1;1;7;1¤M;S;R;L;G;O")
        Assert.Equal(2, frm.cmbSortSequI.SelectedIndex) : Assert.Equal(5D, frm.nudIndiStart.Value)
        Assert.True(frm.rdbDeat.Checked) : Assert.True(frm.chkSelectDateRepl.Checked) : Assert.Equal("K", frm.txtIndiMark.Text)
        Assert.Equal("G", frm.txtFamMark.Text) : Assert.Equal(7D, frm.nudFamStart.Value) : Assert.True(frm.chkNote.Checked)
        Dim sNew As String = Path.Combine(Path.GetDirectoryName(GedRen.sDatFile), "neu.gnsd")
        frm.WriteGnsdData(sNew)
        Dim s() As String = File.ReadAllLines(sNew)
        Assert.EndsWith("Version 3.1.5", s(0))
        Assert.Contains("RenumI=10¤2;0100;1;5¤K¤0", s)
        Assert.Contains("RenumFNSRL=100010¤3;1;1;1;7;1¤M;S;R;L;G;O", s)
        ' Missing values fall back: a mark of two letters to "I", a missing start value to 1.
        Run(frm, "TransData", "RenumI", "1¤1¤XY")
        Assert.Equal("I", frm.txtIndiMark.Text) : Assert.Equal(1D, frm.nudIndiStart.Value)
    End Sub

    ' A version of fewer than five characters is compared padded, so the file is read.
    <Fact>
    Public Sub SettingsFileWithShortVersionIsRead()
        ' The short file sets start value 7 where Setup's file gave 5, so 7 shows the file was
        ' read.
        Dim frm As GedRen = Setup("RenumI=10¤2;0100;1;5¤K¤0")
        Dim sFile As String = Path.Combine(Path.GetDirectoryName(GedRen.sDatFile), "kurz.gnsd")
        File.WriteAllText(sFile, "// GedcomRenum Steuerdatei, Version 3.2" & vbLf & "RenumI=10¤2;0100;1;7¤K¤0" & vbLf)
        Run(frm, "ReadGnsdData", sFile)
        Assert.Equal(7D, frm.nudIndiStart.Value)
    End Sub

    <Fact>
    Public Sub ReadyCheckNeedsARecordTypeAndDistinctMarks()
        ' With these settings no record type is chosen, so the check fails with that message.
        Dim frm As GedRen = Setup("RenumI=00¤1;1011;1;1¤I¤0" & vbLf & "RenumFNSRL=000000¤1;1;1;1;1;1¤N;S;R;L;F;O")
        Assert.False(CBool(Run(frm, "IsReady4Renum")))
        Assert.Contains("mindestens eine Datensatzart", frm.tssLabel.Text)
        ' The family mark N clashes with another record type's mark and is refused, while F is
        ' accepted.
        frm.chkNote.Checked = True : frm.chkFam.Checked = True : frm.txtFamMark.Text = "N"
        Assert.False(CBool(Run(frm, "IsReady4Renum")))
        Assert.Contains("dasselbe Kennzeichen", frm.tssLabel.Text)
        frm.txtFamMark.Text = "F"
        Assert.True(CBool(Run(frm, "IsReady4Renum")))
    End Sub

    <Fact>
    Public Sub UnknownReferenceIsMarkedAsOrphan()
        ' Both lists are Shared, so they are cleared first; afterwards only @I1@ and @F1@ are
        ' known ids.
        GedRen.aOldIdI.Clear() : GedRen.aOldIdI.Add("@I1@")
        GedRen.aOthrId.Clear() : GedRen.aOthrId.Add("@F1@")
        GedRen.boFam = False
        ' The record is passed as one string with ¤ between its lines. Invoke writes the ByRef
        ' record back into args(0): the unknown @I9@ gets the suffix _OR, while the known @F1@ and
        ' the escaped a@@b stay unchanged.
        Dim args() As Object = {"0 @I1@ INDI¤1 ASSO @I9@¤1 FAMS @F1@¤2 NOTE Mail a@@b", "@I1@"}
        Assert.Equal("@I1@", Run(GedRen.Ren, "GetIndiNo", args))
        Assert.Equal("0 @I1@ INDI¤1 ASSO @I9_OR@¤1 FAMS @F1@¤2 NOTE Mail a@@b", args(0))
    End Sub
End Class
