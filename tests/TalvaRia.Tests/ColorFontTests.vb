' OFB-ColorFont's jobs through frmColorFont's own methods (what the buttons call after their file,
' colour or font dialog), on a form whose language file is read as Load reads it; no test runs Load.
Public Class ColorFontTests
    Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' Only non-public instance members are reached, so Run, Fld and SetFld work only on the form's
    ''' private or friend methods and fields.
    ''' </summary>
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
    ''' <summary>
    ''' xUnit makes a new class instance for each test, so every test gets its own folder. NewForm
    ''' creates it.
    ''' </summary>
    ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "ocf-" & Guid.NewGuid().ToString("N"))

    Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function

    ''' <summary>
    ''' Fld and SetFld read and write the form's private fields, such as the file path, the language
    ''' settings and the state masks.
    ''' </summary>
    Shared Function Fld(o As Object, name As String) As Object
        Return o.GetType().GetField(name, Flags).GetValue(o)
    End Function

    Shared Sub SetFld(o As Object, name As String, v As Object)
        o.GetType().GetField(name, Flags).SetValue(o, v)
    End Sub

    ''' <summary>
    ''' Sets the two fields that Load would set, then reads the language file exactly as Load does.
    ''' The language name goes first in sOfbLng.
    ''' </summary>
    Private Function NewForm(Optional lng As String = "ofb-de.lng") As frmColorFont
        Directory.CreateDirectory(Dir)
        Dim f As New frmColorFont()
        SetFld(f, "sLngDir", BinDir & "/lng/")
        SetFld(f, "sOfbLng", New String() {lng, ""})
        Run(f, "GetLngData")
        Return f
    End Function

    ''' <summary>
    ''' Sets the form's current file and returns the full path, so a test can write the file before
    ''' ReadOcfData reads it.
    ''' </summary>
    Private Function Ocf(f As frmColorFont, name As String) As String
        Dim s As String = Path.Combine(Dir, name)
        SetFld(f, "sOcfFile", s)
        Return s
    End Function

    <Fact>
    Public Sub SaveLoadNew_RoundTripThroughOcfFile()
        Dim a As frmColorFont = NewForm()
        Run(a, "ApplyCol", "BaseBg", Color.FromArgb(255, 255, 128))
        Run(a, "ApplyFont", "FontH1", New Font("Arial", 18.5F, FontStyle.Italic), Color.Red)
        ' With rdbFam checked, cmdCol12 is colour index 11. It is saved as FamCol=11 and loads
        ' back as DarkMagenta.
        a.rdbFam.Checked = True
        Run(a, "cmdCol_Click", a.cmdCol12, EventArgs.Empty)
        a.chkScrBar.Checked = True
        ' Menu layout index 2 is saved as KomfMenu=2 and reloads as TopRight alignment. Index 1
        ' gives TopLeft, as shown further down.
        a.cmbKomfMenu.SelectedIndex = 2
        Dim sFile As String = Ocf(a, "my.ocf")
        Run(a, "PutOcfData")
        Dim lines() As String = File.ReadAllLines(sFile)
        Assert.Equal("// OFB Farben und Schriften, Version 8.2.1", lines(0))
        Assert.Contains("BaseBg=#FFFF80", lines)
        Assert.Contains("FamCol=11", lines)
        Assert.Contains("ScrBar=1", lines)
        Assert.Contains("KomfMenu=2", lines)
        ' A font is saved as face;size;style;colour, here 18.5, i for italic and #FF0000 for red.
        Assert.Matches("^FontH1=.+;18\.5;i;#FF0000$", Array.Find(lines, Function(l) l.StartsWith("FontH1=")))
        Assert.Equal("Datei gespeichert.", a.tssLabel.Text.Trim())

        Dim b As frmColorFont = NewForm()
        Ocf(b, "my.ocf")
        Run(b, "ReadOcfData")
        ' BaseBg colours both the title label and the text list.
        Assert.Equal(Color.FromArgb(255, 255, 128).ToArgb, b.lblOfbTit.BackColor.ToArgb)
        Assert.Equal(Color.FromArgb(255, 255, 128).ToArgb, b.lstOfbTxt.BackColor.ToArgb)
        Assert.Equal(18.5F, b.lblOfbTit.Font.Size)
        Assert.True(b.lblOfbTit.Font.Italic)
        Assert.Equal(Color.Red.ToArgb, b.lblOfbTit.ForeColor.ToArgb)
        Assert.Equal(Color.DarkMagenta.ToArgb, b.lblFamCol.BackColor.ToArgb)
        Assert.Equal(ContentAlignment.TopRight, b.lblMenuNam1.TextAlign)
        Assert.True(b.chkScrBar.Checked)
        Assert.Contains("my.ocf", b.txtColoFontDatei.Text)
        ' Loaded state counts as saved: closing asks nothing.
        Run(b, "TransMaskOcfData", Fld(b, "MskOld"))
        Assert.False(CBool(Run(b, "Check4Save")))

        ' NewOcf restores the defaults (white base, black family colour, scroll bar off) and
        ' forgets the file path.
        Run(b, "NewOcf")
        Assert.Equal(Color.White.ToArgb, b.lblOfbTit.BackColor.ToArgb)
        Assert.Equal(Color.Black.ToArgb, b.lblFamCol.BackColor.ToArgb)
        Assert.False(b.chkScrBar.Checked)
        Assert.Equal("", CStr(Fld(b, "sOcfFile")))
        Assert.Equal("", b.txtColoFontDatei.Text)
    End Sub

    <Fact>
    Public Sub Choices_PreviewFollows()
        Dim f As frmColorFont = NewForm()
        ' Symbol colour goes to the checked group only; cmdColN is index N-1.
        f.rdbFem.Checked = True
        ' cmdCol9 is index 8. Only the female slot, the second entry of bSymbCol, takes it, giving
        ' {0, 8, 0, 0}, and its label turns red.
        Run(f, "cmdCol_Click", f.cmdCol9, EventArgs.Empty)
        Assert.Equal(Color.Red.ToArgb, f.lblFemCol.BackColor.ToArgb)
        Assert.Equal(Color.Black.ToArgb, f.lblMalCol.BackColor.ToArgb)
        Assert.Equal(New Integer() {0, 8, 0, 0}, CType(Fld(f, "bSymbCol"), Integer()))
        ' Link colour: foreground of the links, background colours stay.
        Run(f, "ApplyCol", "LinkMenu", Color.Green)
        Assert.Equal(Color.Green.ToArgb, f.lstLink1.ForeColor.ToArgb)
        Assert.Equal(Color.Green.ToArgb, f.lblMenuNam1.ForeColor.ToArgb)
        ' Menu font: menu text takes font and colour, menu links only face and size (keep bold, link colour).
        Run(f, "ApplyFont", "FontMenu", New Font("Courier New", 12.0F), Color.Blue)
        Assert.Equal(Color.Blue.ToArgb, f.lblMenuB1.ForeColor.ToArgb)
        Assert.Equal(12.0F, f.lblMenuA1.Font.Size)
        Assert.True(f.lblMenuA1.Font.Bold)
        Assert.Equal(Color.Green.ToArgb, f.lblMenuA1.ForeColor.ToArgb)
        ' Navigation is a link font: its colour stays the link colour.
        Run(f, "ApplyFont", "FontNavi", New Font("Arial", 14.0F), Color.Red)
        Assert.Equal(14.0F, f.lblLink1.Font.Size)
        Assert.Equal(Color.Blue.ToArgb, f.lblLink1.ForeColor.ToArgb)
        f.cmbKomfMenu.SelectedIndex = 1
        Assert.Equal(ContentAlignment.TopLeft, f.lblMenuNam1.TextAlign)
    End Sub

    <Fact>
    Public Sub ReadOcfData_RefusesFileWithoutVersionLine_SkipsUnknownKey()
        Dim f As frmColorFont = NewForm()
        File.WriteAllLines(Ocf(f, "bad.ocf"), {"BaseBg=#FF0000"})
        ' Without a version line, the file is refused. The status turns red and names the file, no
        ' colour is applied, and sOcfFile is cleared.
        Run(f, "ReadOcfData")
        Assert.Equal(Color.Red.ToArgb, f.tssLabel.ForeColor.ToArgb)
        Assert.Contains("bad.ocf", f.tssLabel.Text)
        Assert.Equal(Color.White.ToArgb, f.lblOfbTit.BackColor.ToArgb)
        Assert.Equal("", CStr(Fld(f, "sOcfFile")))

        ' A file from an older version is refused too, so the background stays white.
        File.WriteAllLines(Ocf(f, "old.ocf"), {"// OFB Farben und Schriften, Version 7.0.9", "BaseBg=#FF0000"})
        Run(f, "ReadOcfData")
        Assert.Equal(Color.White.ToArgb, f.lblOfbTit.BackColor.ToArgb)

        ' An unknown key is named in the status, but the later SepaBg line is still applied:
        ' #00FF00 equals Color.Lime.
        File.WriteAllLines(Ocf(f, "new.ocf"), {"// OFB Farben und Schriften, Version 8.2.1", "Unknown=1", "SepaBg=#00FF00"})
        Run(f, "ReadOcfData")
        Assert.Equal(Color.Lime.ToArgb, f.lblSepL.BackColor.ToArgb)
        Assert.Contains("Unknown", f.tssLabel.Text)
    End Sub

    <Theory>
    <InlineData("ofb-de.lng", "zentriert")>
    <InlineData("ofb-en.lng", "centred")>
    Public Sub LanguageFiles_HoldEveryTextTheCodeReads(lng As String, centred As String)
        Dim f As frmColorFont = NewForm(lng)
        ' Messages 0 to 3 and lFd 0 to 2 must be filled from the language file.
        Dim ms() As String = CType(Fld(f, "Messages"), String()), fd() As String = CType(Fld(f, "lFd"), String())
        For i As Integer = 0 To 3
            Assert.False(String.IsNullOrEmpty(ms(i)), lng & " MessagesCF " & i)
            Assert.False(i < 3 AndAlso String.IsNullOrEmpty(fd(i)), lng & " FormDataCF " & i)
        Next
        Dim lMb() As String = CType(Fld(f, "lMb"), String())
        ' Only these lMb indices are checked, not the whole array.
        For Each i As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 9, 10, 11, 12, 16, 26, 29, 87, 88}
            Assert.False(String.IsNullOrEmpty(lMb(i)), lng & " BaseMessages " & i)
        Next
        ' The layout list is filled from the language file: three entries, the first being
        ' "centred" in that language. The title is taken from the file as well, so it is no longer
        ' "Form1".
        Assert.Equal(centred, f.cmbKomfMenu.Items(0).ToString)
        Assert.Equal(3, f.cmbKomfMenu.Items.Count)
        Assert.NotEqual("Form1", f.Text)
    End Sub
End Class
