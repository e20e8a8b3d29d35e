' The start centre's jobs, run through OfbStart's own methods on the form instance the program shows
' (its default instance). Private members are reached by reflection; no test runs the Load.
Public Class StartCentreTests
    ''' <summary>
    ''' The test output folder without a trailing separator, holding lng, img and the programs
    ''' copied in by the tests.
    ''' </summary>
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' Instance members of any visibility are matched, so private handlers and helpers can be
    ''' called by name.
    ''' </summary>
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' The non-public Forms property of My.MyProject yields the default instance, which is the form
    ''' the program shows.
    ''' </summary>
    Shared Function Main() As OfbStart
        Dim asm As Assembly = GetType(OfbStart).Assembly
        Dim forms As Object = asm.GetType("OFB_Start.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return forms.GetType().GetProperty("OfbStart").GetValue(forms)
    End Function
    ''' <summary>
    ''' Handlers need their sender and EventArgs passed as args; ByRef results come back in the args
    ''' array.
    ''' </summary>
    Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function
    Shared Sub SetField(o As Object, name As String, value As Object)
        o.GetType().GetField(name, Flags).SetValue(o, value)
    End Sub
    ''' <summary>
    ''' Each call makes a fresh temp folder used as ini or program folder, so tests do not share
    ''' files.
    ''' </summary>
    Shared Function NewDir() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "ofbstart-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function
    ''' <summary>
    ''' The marker name drops the extension, so GedcomAnaly.exe is awaited as
    ''' GedcomAnaly-started.txt; the loop polls 100 times at 100 ms, about 10 seconds, before giving
    ''' up.
    ''' </summary>
    Shared Function Started(exe As String) As Boolean
        Dim f As String = Path.ChangeExtension(exe, Nothing) & "-started.txt"
        For i As Integer = 1 To 100
            If File.Exists(f) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function
    ' Loads the start centre's texts as the Load does, from bin/lng.
    Shared Function WithTexts(iniDir As String) As OfbStart
        Dim frm As OfbStart = Main()
        ' The shared folders are set before GetLngData, which reads from them.
        OfbStart.sAppDir = BinDir : OfbStart.sOfbIniDir = iniDir
        SetField(frm, "sLngDir", BinDir & "/lng/")
        SetField(frm, "sIniFile", Path.Combine(iniDir, "OfbStart.ini"))
        Run(frm, "GetLngData")
        Return frm
    End Function

    <Fact>
    Public Sub ProgramButtonAndStartProgLineStartTheirPrograms()
        Dim d As String = NewDir()
        ' ofb-setup.exe is copied under the name of the program the button starts, and the test
        ' then waits for the marker file the started program leaves.
        File.Copy(Path.Combine(BinDir, "ofb-setup.exe"), Path.Combine(d, "GedcomAnaly.exe"))
        ' After the header line, the entry gives number 1, button text "Extra", program
        ' GedcomAnaly.exe with "x1" after the comma, and colour "r".
        File.WriteAllLines(Path.Combine(d, "_start-prog.txt"), {"// nr;name;program;colours", "1;Extra;GedcomAnaly.exe,x1;r"})
        Dim frm As OfbStart = WithTexts(d)
        ' sAppDir moves to the temp folder after the texts are loaded, so the programs and
        ' _start-prog.txt are found there.
        OfbStart.sAppDir = d
        Run(frm, "CheckButtons")
        Assert.Equal("Extra", frm.cmdSpec1.Text)
        ' Colour "r" gives a red caption on the first special button.
        Assert.Equal(Drawing.Color.Red, frm.cmdSpec1.ForeColor)
        Run(frm, "cmdGedAna_Click", Nothing, EventArgs.Empty)
        Dim sExe As String = Path.Combine(d, "GedcomAnaly.exe")
        Assert.True(Started(sExe))
        ' The marker is deleted so that the second wait proves that StartProc launched the program
        ' again.
        File.Delete(Path.Combine(d, "GedcomAnaly-started.txt"))
        ' StartProc with 0 runs the first _start-prog entry, and its "x1" reaches the started
        ' program, as the marker text shows.
        Run(frm, "StartProc", 0)
        Assert.True(Started(sExe))
        Assert.Contains("x1", File.ReadAllText(Path.Combine(d, "GedcomAnaly-started.txt")))
    End Sub

    <Fact>
    Public Sub LanguageSwitchWritesBothIniFilesAndReloadsTexts()
        Dim d As String = NewDir()
        Dim frm As OfbStart = WithTexts(d)
        SetField(frm, "sOfbLng", New String() {"ofb-de.lng", "ofbout-de.lng"})
        ' LoadLngFile writes the choice to ofblng.ini and the matching GEDCOM language to
        ' gedlng.ini, with the language code carried over: ofb-en.lng gives ged-en.lng.
        Run(frm, "LoadLngFile", BinDir & "/lng/ofb-en.lng")
        Assert.Equal("ofb-en.lng", File.ReadAllLines(Path.Combine(d, "ofblng.ini"))(0))
        Assert.Equal("ged-en.lng", File.ReadAllLines(Path.Combine(d, "gedlng.ini"))(0))
        Assert.Equal("&Close", frm.cmdEnde.Text)
        ' OfbStart.lMs is shared, so the reload changes it for every user of it.
        Assert.Equal("Licence", OfbStart.lMs(0))
        ' Switching back to German restores the shared texts for the other tests.
        Run(frm, "LoadLngFile", BinDir & "/lng/ofb-de.lng")
        Assert.Equal("S&chließen", frm.cmdEnde.Text)
    End Sub

    ' A language file picked from another folder: the program keeps running, and the next start
    ' (DefineDirs_Lng, as the Load calls it) takes the language from ofblng.ini. Without the file in
    ' the lng folder GetLngData shows its message box and ends, so the pick runs on its own thread.
    <Fact>
    Public Sub LanguageFileFromAnotherFolderIsKeptForTheNextStart()
        Dim d As String = NewDir(), sOther As String = NewDir()
        ' The program folder gets only the German language file and one image, so the English file
        ' exists only in sOther.
        Directory.CreateDirectory(Path.Combine(d, "lng")) : Directory.CreateDirectory(Path.Combine(d, "img"))
        File.Copy(Path.Combine(BinDir, "lng", "ofb-de.lng"), Path.Combine(d, "lng", "ofb-de.lng"))
        File.Copy(Path.Combine(BinDir, "img", "fl_usa_82_18.jpg"), Path.Combine(d, "img", "fl_usa_82_18.jpg"))
        File.Copy(Path.Combine(BinDir, "lng", "ofb-en.lng"), Path.Combine(sOther, "ofb-en.lng"))
        Dim frm As OfbStart = WithTexts(d)
        SetField(frm, "sLngDir", d & "/lng/")
        SetField(frm, "sOfbLng", New String() {"ofb-de.lng", "ofbout-de.lng"})
        ' IsBackground keeps a thread that never returns from holding the test process open, and
        ' the 30 s Join bounds the wait.
        Dim t As New Threading.Thread(Sub() Run(frm, "LoadLngFile", Path.Combine(sOther, "ofb-en.lng"))) With {.IsBackground = True}
        t.Start()
        Assert.True(t.Join(30000))
        Assert.Equal("&Close", frm.cmdEnde.Text)
        Dim sIniDir As String = "", sLngDir As String = "", lng() As String = {"ofb-de.lng", "ofbout-de.lng"}
        ' DefineDirs_Lng reads ofblng.ini from d and writes the language into lng(0), which
        ' started as "ofb-de.lng".
        OFB_Base.OFB_Base.DefineDirs_Lng(d, d, "C:\OFB-Projekt", "C:\OFB-Projekt\lng", sIniDir, sLngDir, False, lng, "o"c)
        Assert.Equal("ofb-en.lng", lng(0))
    End Sub

    <Fact>
    Public Sub LicenceImportMergesNewPairsButNoKeyVerifies()
        Dim d As String = NewDir()
        Dim sIni As String = Path.Combine(d, "ofb.lic"), sNew As String = Path.Combine(d, "new.lic")
        File.WriteAllLines(sIni, {"// OFB licences", "LicNam=Erika Beispiel", "LicKey=AAAA-BBBB"})
        ' The new file holds one complete name/key pair and a name without a key, so only the
        ' complete pair should be merged.
        File.WriteAllLines(sNew, {"// upgrade", "LicNam=Max Muster", "LicKey=CCCC-DDDD", "LicNam=Lone Name"})
        Dim frm As OfbStart = WithTexts(d)
        Dim arrI() As String = {""}, arrO() As String = {""}
        ' Reflection's Invoke writes ByRef results back into the args array, which is why the
        ' filled arrays are read from args1(1) and args2(1).
        Dim args1() As Object = {sNew, arrI}, args2() As Object = {sIni, arrO}
        Run(frm, "GetLicData", args1) : Run(frm, "GetLicData", args2)
        ' TransLicData writes the merged pairs to sIni and returns True.
        Assert.True(CBool(Run(frm, "TransLicData", sIni, args1(1), args2(1))))
        Dim lines() As String = File.ReadAllLines(sIni)
        ' Skip(1) passes over the comment line, whose text is not checked.
        Assert.Equal({"LicNam=Erika Beispiel", "LicKey=AAAA-BBBB", "LicNam=Max Muster", "LicKey=CCCC-DDDD"}, lines.Skip(1).ToArray())
        Dim grp() As String = {""}
        OFB_Base.OFB_Base.GetLizenzGruppe("o"c, grp)
        ' Neither key verifies for its name, so the merge adds no licence and ChkLizenzDataN
        ' returns no name.
        Assert.Equal("", OFB_Base.OFB_Base.ChkLizenzDataN(d, d, "o"c, grp))
    End Sub

    <Fact>
    Public Sub UpdateCheckAndDownloadFromTheStandInSite()
        ' The port is picked between 18000 and 18999 to make a clash with another listener less
        ' likely.
        Dim d As String = NewDir(), iPort As Integer = 18000 + New Random().Next(1000)
        ' A local HTTP server is started from the stubs script beside the output folder, with the
        ' port as its argument.
        Dim server As Process = Process.Start(New ProcessStartInfo("python3", """" & Path.Combine(BinDir, "..", "stubs", "update-server.py") & """ " & iPort) With {.UseShellExecute = False})
        Try
            ' The pause gives the server time to listen before the first request.
            Threading.Thread.Sleep(1500)
            Dim frm As OfbStart = WithTexts(d)
            ' The default proxy sends the requests of the update form to the local server.
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & iPort)
            ' sDownP is the base address read by the update check, and sDownFolder receives the
            ' downloaded files.
            OfbStart.sDownP = "http://127.0.0.1:" & iPort & "/" : OfbStart.sDownFolder = d
            OfbStart.sSetUpStart = Path.Combine(d, "ofb-setup.exe")
            Dim upd As New frmUpdate
            Run(upd, "frmUpdate_Load", Nothing, EventArgs.Empty)
            Run(upd, "cmdCheck_Click", Nothing, EventArgs.Empty)
            Dim vers() As String = upd.lstVers.Items.Cast(Of String).ToArray()
            ' The server lists two versions, and the first is shown as "OFB" with version 8.2.2.
            Assert.Equal(2, vers.Length)
            Assert.StartsWith("OFB ", vers(0)) : Assert.EndsWith("8.2.2", vers(0))
            Assert.True(upd.cmdDownload.Enabled)
            ' The check writes OfbStart.ini into the ini folder set by WithTexts.
            Assert.True(File.Exists(Path.Combine(d, "OfbStart.ini")))
            Run(upd, "cmdDownload_Click", Nothing, EventArgs.Empty)
            ' The download puts the manuals into sDownFolder and then enables cmdInstall.
            Assert.True(File.Exists(Path.Combine(d, "OFB-Handbuch-1.pdf")))
            Assert.True(File.Exists(Path.Combine(d, "SplitList-Handbuch.pdf")))
            Assert.True(upd.cmdInstall.Enabled)
            ' The setup path the update form uses is started directly, and its marker proves it
            ' ran.
            Process.Start(OfbStart.sSetUpStart).WaitForExit()
            Assert.True(Started(OfbStart.sSetUpStart))
        Finally
            ' The server is killed in Finally so it does not outlive a failed assert.
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub UsbCopyLeavesLicenceUnlessChosenAndWritesAutorun()
        ' Fresh source and stick folders, so only the files written here can be copied.
        Dim src As String = NewDir(), stick As String = NewDir()
        File.WriteAllText(Path.Combine(src, "OFBStart.exe"), "exe")
        File.WriteAllText(Path.Combine(src, "ofb.lic"), "lic")
        File.WriteAllText(Path.Combine(src, "x.log"), "log")
        Directory.CreateDirectory(Path.Combine(src, "lng"))
        File.WriteAllText(Path.Combine(src, "lng", "ofb-de.lng"), "lng")
        Dim frm As OfbStart = WithTexts(src)
        Dim usb As New frmUsbTrans
        SetField(usb, "sUsbRoot", stick)
        ' The start file name is taken from OfbStart.sIdxFiNa, set when WithTexts loaded the
        ' texts.
        usb.txtStartFile.Text = OfbStart.sIdxFiNa
        ' With chkLicDat unchecked, the program and the lng subfolder are copied, but neither
        ' ofb.lic nor the .log file.
        Run(usb, "CopyAus2Usb", src, stick)
        Assert.True(File.Exists(Path.Combine(stick, "OFBStart.exe")))
        Assert.True(File.Exists(Path.Combine(stick, "lng", "ofb-de.lng")))
        Assert.False(File.Exists(Path.Combine(stick, "ofb.lic")))
        Assert.False(File.Exists(Path.Combine(stick, "x.log")))
        ' Checking chkLicDat makes the next copy include ofb.lic.
        usb.chkLicDat.Checked = True
        Run(usb, "CopyAus2Usb", src, stick)
        Assert.True(File.Exists(Path.Combine(stick, "ofb.lic")))
        ' autorun.inf is written at sUsbRoot and names OFBStart.exe in its shellexecute line.
        Run(usb, "WriteAutostart_Inf")
        Assert.Contains("shellexecute=OFBStart.exe", File.ReadAllText(Path.Combine(stick, "autorun.inf")))
    End Sub
End Class
