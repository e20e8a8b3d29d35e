''' <summary>
''' The program's default form instance (the code reads GedRed.x through it), prepared the way
''' Load prepares it, without the licence check; and a small GEDCOM with profile and definition.
''' </summary>
Public Module Fx
    ''' <summary>
    ''' The language data is loaded only once per test process; later calls to Form skip that step.
    ''' </summary>
    Private boInit As Boolean

    Public Const Ged As String = "0 HEAD|1 SOUR TEST|1 GEDC|2 VERS 5.5.1|1 CHAR UTF-8|" &
        "0 @I1@ INDI|1 NAME Johann /Müller/|1 SEX M|1 BIRT|2 DATE 12 MAR 1850|2 PLAC Bern, Schweiz|2 SOUR @S1@|1 DEAT|2 DATE 1920|1 OCCU Bauer|1 NOTE @N1@|1 FAMS @F1@|" &
        "0 @I2@ INDI|1 NAME Anna /Meier/|1 SEX F|1 BIRT|2 DATE 1855|2 PLAC Thun|1 DEAT|2 DATE 1930|1 FAMS @F1@|" &
        "0 @I3@ INDI|1 NAME Peter /Müller/|1 SEX M|1 BIRT|2 DATE 5 JUN 1880|2 PLAC Bern|1 DEAT Y|1 FAMC @F1@|1 FAMS @F2@|" &
        "0 @I4@ INDI|1 NAME Rosa /Huber/|1 SEX F|1 BIRT|2 DATE 1885|2 PLAC Zürich|1 FAMS @F2@|" &
        "0 @I5@ INDI|1 NAME Lisa Maria /Müller/|1 SEX F|1 BIRT|2 DATE 1995|2 PLAC Basel|1 OBJE @O1@|1 FAMC @F2@|" &
        "0 @I6@ INDI|1 NAME Karl /Schmidt/|1 SEX M|1 BIRT|2 DATE 1900|2 PLAC Wien|1 EVEN Auswanderung|2 TYPE Emigration|1 _DSI DS4|" &
        "0 @F1@ FAM|1 HUSB @I1@|1 WIFE @I2@|1 CHIL @I3@|1 MARR|2 DATE 1878|2 PLAC Bern|" &
        "0 @F2@ FAM|1 HUSB @I3@|1 WIFE @I4@|1 CHIL @I5@|1 MARR|2 DATE 1990|2 PLAC Basel|" &
        "0 @S1@ SOUR|1 TITL Kirchenbuch Bern|1 REPO @R1@|1 NOTE @N2@|0 @R1@ REPO|1 NAME Staatsarchiv Bern|" &
        "0 @N1@ NOTE Bauer in Bern|0 @N2@ NOTE Quelle geprüft|0 @O1@ OBJE|1 FILE foto.jpg|1 FORM jpg|0 @S2@ SOUR|1 TITL Unbenutzt|0 TRLR"

    ' One definition line per key; Opts replaces keys of the basic definition.
    Public Function Grsd(dir As String, ParamArray opts() As String) As String
        ' These are the basic definition values. Each option "Key=Value" overwrites its key or
        ' adds a new one.
        Dim d As New Dictionary(Of String, String) From {
            {"GedFile", Path.Combine(dir, "test.ged")}, {"GxpdFile", Path.Combine(dir, "test.gxpd")},
            {"SelectOpt", "00000000000000000000;100;00;00;0"}, {"ObjeOpt", "0100000100;;"}, {"OthOptLoc", "0"}, {"BaseOpt", "0"},
            {"SelectLoc", "0¤1¤1"}, {"SelProb", "0"}, {"Option", "000;10100;0;00000;0000000;10;000"},
            {"PrivProtect", "00000000000¤30¤110¤80¤100000000000000¤00000¤privat¤privat¤Privat"}, {"SelDatOpt", "1000000"}, {"SelectEliP", "¤"}}
        For Each o As String In opts
            ' The split is at the first "=", so a value may itself hold "=". An option without "="
            ' makes IndexOf return -1, and Substring then throws.
            d(o.Substring(0, o.IndexOf("="))) = o.Substring(o.IndexOf("=") + 1)
        Next
        Dim f As String = Path.Combine(dir, "test.grsd")
        ' A header line comes first, then one line per key. The file is written as UTF-8 with a
        ' byte order mark.
        File.WriteAllLines(f, {"// GedcomRedu Steuerdatei, Version 5.1.9"}.Concat(d.Select(Function(kv) kv.Key & "=" & kv.Value)).ToArray, New UTF8Encoding(True))
        Return f
    End Function

    ' Temp folder with test.ged and test.gxpd.
    Public Function Dir() As String
        ' The folder name is "redu" plus the first 8 hex digits of a new GUID, so each test gets
        ' its own folder.
        Dim d As String = Path.Combine(Path.GetTempPath(), "redu" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(d)
        ' The "|" separators become CRLF lines, and a final CRLF ends the last line.
        File.WriteAllText(Path.Combine(d, "test.ged"), Ged.Replace("|", vbCrLf) & vbCrLf, New UTF8Encoding(True))
        File.WriteAllText(Path.Combine(d, "test.gxpd"), "// Gedcom Profil, Version 4.1.1" & vbCrLf & "grpSpezDef=0000000" & vbCrLf & "rdbChr=2" & vbCrLf, New UTF8Encoding(True))
        Return d
    End Function

    Public Function Form(Optional boInitGrsd As Boolean = True) As GedRed
        Dim tMy As Type = GetType(GedRed).Assembly.GetType("GedcomRedu.My.MyProject")
        Dim forms As Object = tMy.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        ' The default instance is reached through the non-public My.MyProject.Forms, so the
        ' program's code reading GedRed members sees this same form.
        Dim f As GedRed = CType(forms.GetType().GetProperty("GedRed").GetValue(forms), GedRed)
        If Not boInit Then
            boInit = True
            GedRed.sAppDir = Path.GetDirectoryName(GetType(GedRed).Assembly.Location)
            GedRed.sLngDir = GedRed.sAppDir & "/lng/"
            GedRed.boQuiet = True
            GedRed.LngR.GetLngData()
        End If
        ' By default the form's definition and its extra selection are reset on each call. Status
        ' passes False, so reading the label does not reset the form.
        If boInitGrsd Then GedRed.Grxd.InitFormGrsd() : f.InitAddSel()
        Return f
    End Function

    ' A control of the form (the designer's Friend WithEvents members).
    Public Function C(Of T)(f As Object, sName As String) As T
        ' In VB, a WithEvents control member is a property, so it is looked up with GetProperty,
        ' not GetField.
        Return CType(f.GetType().GetProperty(sName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f), T)
    End Function

    ' Runs a private event handler of the form as its click does.
    Public Sub Click(f As Object, sHandler As String)
        ' The handler is called with Nothing as sender.
        f.GetType().GetMethod(sHandler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
    End Sub

    Public Function Status() As String
        Return C(Of ToolStripStatusLabel)(Form(False), "tssLabel").Text
    End Function

    ' Loads a definition as cmdGrsdLade does after its dialog, and reduces (cmdStart).
    Public Function Redu(dir As String, ParamArray opts() As String) As String
        ' Form resets the definition first, so only the defaults and the given options apply to
        ' this run.
        Dim f As GedRed = Form()
        GedRed.Grxd.ReadGrsdData(Grsd(dir, opts))
        f.StartRedu()
        ' If no output file exists, an empty string is returned, so callers can test the content
        ' without checking for the file.
        Return If(File.Exists(GedRed.sGedFiNaM), File.ReadAllText(GedRed.sGedFiNaM), "")
    End Function
End Module
