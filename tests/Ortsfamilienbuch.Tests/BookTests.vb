' Part 2 of OFB.exe: the book as HTML (entries, lists, start page, style sheets), the print
' version, data protection, the restart of the lists and the colour/font file.
<Collection("OFB")>
Public Class BookTests
    ''' <summary>
    ''' Output folder set by Setup and read by Page.
    ''' </summary>
    Shared Out As String

    ' A new project on the test GEDCOM with output folder; persons 5 (born 2000) is living.
    Private Shared Function Setup() As OFB
        Dim f As OFB = OfbTests.Setup()
        Dim d As String = Path.GetDirectoryName(OfbTests.GedPath())
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        ' The FAMC line searched for is the first one after Peter's NAME line, so the new FAMS
        ' @F9@ goes into his record, matching the HUSB @I3@ of F9.
        g.Insert(g.IndexOf("1 FAMC @F1@", g.IndexOf("1 NAME Peter /Müller/")) + 1, "1 FAMS @F9@")
        ' The new person and F9 go before the last line, the trailer; her recent birth date makes
        ' her the only living person, which the data protection test relies on.
        g.InsertRange(g.Count - 1, {"0 @I5@ INDI", "1 NAME Lena /Müller/", "1 SEX F", "1 BIRT", "2 DATE 3 MAR 2000", "2 PLAC Oberdorf", "1 FAMC @F9@",
                                    "0 @F9@ FAM", "1 HUSB @I3@", "1 CHIL @I5@"})
        File.WriteAllLines(OfbTests.GedPath(), g)
        Out = Path.Combine(d, "out")
        Directory.CreateDirectory(Out)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath())
        ' Data file and output folder reach OFB through Ofd.TransOfdData under the keys DataFile
        ' and OutPath.
        OFB.Ofd.TransOfdData("OutPath", Out)
        Return f
    End Function

    Private Shared Function Page(name As String) As String
        Return File.ReadAllText(Path.Combine(Out, name))
    End Function

    <Fact>
    Public Sub Book_EntriesListsStartPageAndStyleSheets()
        Dim f As OFB = Setup()
        f.chkDokNachNam.Checked = True : f.chkDokOrtsNam.Checked = True : OFB.DfOpt.chkGesamtDat.Checked = True
        Assert.True(f.AusgabeStart())
        Dim book As String = Page("dorf_1.htm")
        Assert.Contains("Johann <span style=""font-weight:bold;"">Müller</span>", book)
        Assert.Contains("<img src=""geb1.gif"" alt=""*""> 12.03.1801 Oberdorf", book)
        Assert.Contains("<span class=""gpn"">Kinder:</span>", book)
        Assert.Contains("href=""dorf.css""", book)
        Assert.Contains("<a name=""i1""></a>Müller", Page("vo1_nn.htm"))
        Dim idx As String = Page("index.htm")
        Assert.Contains("<a href=""dorf_1.htm"" target=""_top"">Familienbuch (eine Datei)</a>", idx)
        Assert.Contains("Nachnamen</a>", idx)
        Assert.Contains("body { background-color:#FFFFF4;", Page("dorf.css"))
        Assert.True(File.Exists(Path.Combine(Out, "geb1.gif")))
        ' The lists alone again, with unchanged settings.
        OfbTests.Click(f, "CmdVzlRestart_Click")
        ' CmdVzlRestart_Click is invoked directly and reports its end in the status text.
        Assert.Equal("Neustart der Verzeichnisse beendet.", OFB.TssText())
    End Sub

    <Fact>
    Public Sub PrintVersion_OneFileSplitByLetter()
        Dim f As OFB = Setup()
        ' Print version split into two files, the second starting at letter L, so the surname
        ' beginning with M lands in dorf_1_w2.htm only; the per-entry page dorf_e1_1.htm is not
        ' written in this run.
        f.chkPrint.Checked = True : OFB.PrFrm.chkPrntSplit.Checked = True : OFB.PrFrm.nudSplitPrint.Value = 2 : OFB.PrFrm.txtSplit1.Text = "L"
        Assert.True(f.AusgabeStart())
        Assert.Contains("Müller", Page("dorf_1_w2.htm"))
        Assert.DoesNotContain("Müller", Page("dorf_1_w1.htm"))
        Assert.Contains("dorfp.css", Page("dorf_1_w1.htm"))
        Assert.False(File.Exists(Path.Combine(Out, "dorf_e1_1.htm")))
    End Sub

    <Fact>
    Public Sub DataProtection_LivingPersonHiddenAndListed()
        Dim f As OFB = Setup()
        OFB.DfOpt.chkGesamtDat.Checked = True
        ' rdbDs1 with a birth limit of 100 protects only the recently born person here;
        ' chkDprRepDate, chkDprList and chkDpr1Vnam ask for the date replaced, a list file and the
        ' given name cut to its initial, as the asserts check.
        f.rdbDs1.Checked = True : f.nudGeburt.Value = 100 : f.chkDprRepDate.Checked = True : f.chkDprList.Checked = True : f.chkDpr1Vnam.Checked = True
        Assert.True(f.AusgabeStart())
        Assert.DoesNotContain("03.03.2000", Page("dorf_1.htm"))
        Assert.Contains("L. <span style=""font-weight:bold;"">Müller</span>", Page("dorf_1.htm"))
        ' sDsFile is the list written by this run; each protected person's line holds the name,
        ' the ID between tabs and the status text.
        Dim ds() As String = File.ReadAllLines(OFB.sDsFile)
        Assert.Contains(ds, Function(l) l.StartsWith("Müller, L.") AndAlso l.Contains(vbTab & "I5" & vbTab) AndAlso l.EndsWith("geschützt (Daten ersetzt oder gekürzt)"))
        ' Persons outside the limit are not listed.
        Assert.DoesNotContain(ds, Function(l) l.StartsWith("Müller, Johann"))
    End Sub

    <Fact>
    Public Sub NoOutputFolder_StopsWithMessage()
        Dim f As OFB = Setup()
        ' An empty output path stops the run before any page is written.
        OFB.Ofd.TransOfdData("OutPath", "")
        Assert.False(f.AusgabeStart())
        Assert.StartsWith("Ausgabeverzeichnis:", OFB.TssText())
    End Sub

    <Fact>
    Public Sub ColourFontFile_UsedForStyleSheetAndSymbols()
        Dim f As OFB = Setup()
        Dim ocf As String = Path.Combine(Out, "farben.ocf")
        ' Font values are family;size;style;colour, and "bi" turns into bold plus italic below;
        ' the Unknown key must not stop the file from loading.
        File.WriteAllLines(ocf, {"// OFB-ColorFont, Version 8.1.5", "BaseBg=#112233", "FontH1=Georgia;20;bi;#AA0000", "MalCol=8", "Unknown=1"})
        OFB.Ofd.TransOfdData("ColFont", ocf)
        ' Only the options and the style sheets are built here, no book.
        AusgabeAndCss(f)
        Dim css As String = Page("dorf.css")
        Assert.Contains("body { background-color:#112233;", css)
        Assert.Contains("h1 { font-family:""Georgia"", sans-serif; font-size:20pt; font-weight:bold; font-style:italic; color:#AA0000;", css)
        ' MalCol=8 ends up as the first entry of bSymbCol.
        Assert.Equal(8, OFB.bSymbCol(0))
        ' The print style sheet keeps a white background rather than taking the file's BaseBg.
        Assert.Contains("background-color:#FFFFFF", Page("dorfp.css"))
    End Sub

    <Fact>
    Public Sub SourcesAndNotes_ListedAndMarkedSuperscript()
        Dim f As OFB = Setup()
        OFB.DfOpt.chkGesamtDat.Checked = True
        f.chkDokSour.Checked = True : f.chkSourSup.Checked = True : f.chkDokNote.Checked = True
        ' chkSourSup must be enabled once the source list is on.
        Assert.True(f.chkSourSup.Enabled)
        Assert.True(f.AusgabeStart())
        Dim book As String = Page("dorf_1.htm")
        ' Anchors in dorf_s.htm count from zero while labels count from one, so source S1 links to
        ' #s0.
        Assert.Contains("<a href=""dorf_s.htm#s0""><span class=""ref""><sup>S1</sup></span></a>", book)
        Assert.Contains("<span class=""ref"">N1</span>", book)
        Assert.Contains("<a name=""s0""></a><span class=""ref"">S1</span></td><td>Kirchenbuch Oberdorf</td>", Page("dorf_s.htm"))
        Assert.Contains("Dorfschulze 1840-1850", Page("dorf_n.htm"))
        Assert.Contains(".fn { font-style:italic; }", Page("dorf.css"))
    End Sub

    <Fact>
    Public Sub CoverPage_TitleLinesAroundTheBookTitle()
        Dim f As OFB = Setup()
        f.txtNameOfbR.Text = "Dorfbuch"
        OFB.IdxFrm.txtLine1Txt.Text = "Familien aus Oberdorf" : OFB.IdxFrm.txtLine2Txt.Text = "1790-1880" : OFB.IdxFrm.chkLine3Ita.Checked = True
        Assert.True(f.AusgabeStart())
        Dim idx As String = Page("index.htm")
        ' a, b and c are the positions of the first text line, the book title from txtNameOfbR and
        ' the second text line; the assert needs a > 0 and that order.
        Dim a As Integer = idx.IndexOf(">Familien aus Oberdorf</p>"), b As Integer = idx.IndexOf(">Dorfbuch</h1>"), c As Integer = idx.IndexOf("<p style=""font-size:16pt;font-style:italic;"">1790-1880</p>")
        Assert.True(a > 0 AndAlso a < b AndAlso b < c, idx)
        ' No preface is set yet, so no _vorw page is linked.
        Assert.DoesNotContain("_vorw", idx)
        ' A preface in HTML gets the book's style sheet and a link on the start page.
        Dim pf As String = Path.Combine(Out, "..", "vorwort.htm")
        File.WriteAllText(pf, "<html><head><title>Vorwort</title></head><body>Zum Geleit</body></html>")
        ' sPrefFile must be set before CheckHtmxFile; chkInsCss puts the book's style sheet link
        ' into the preface page dorf_vorw.htm.
        OFB.sPrefFile = pf : OFB.PfFrm.CheckHtmxFile() : OFB.PfFrm.chkInsCss.Checked = True
        Assert.True(f.AusgabeStart())
        ' The link is inserted right before </head>, followed by a line break.
        Assert.Contains("<link rel=""stylesheet"" type=""text/css"" href=""dorf.css"">" & vbCrLf & "</head><body>Zum Geleit", Page("dorf_vorw.htm"))
        Assert.Contains("<a href=""dorf_vorw.htm"" target=""_top"">Vorwort</a>", Page("index.htm"))
        ' InitPreface and CmdNeu_Click clear the shared preface and cover-page settings so later
        ' tests start without them.
        OFB.PfFrm.InitPreface()
        OfbTests.Click(OFB.IdxFrm, "CmdNeu_Click")
        Assert.Equal("", OFB.IdxFrm.txtLine1Txt.Text)
        Assert.False(OFB.IdxFrm.chkLine3Ita.Checked)
    End Sub

    <Fact>
    Public Sub Footer_OwnTextWithAuthorAndHomePage()
        Dim f As OFB = Setup()
        OFB.DfOpt.chkGesamtDat.Checked = True
        ' %1 in the footer stands for the author, who is written as a bold link to the home page
        ' when chkHomepage is on.
        OFB.FoFrm.txtIn1.Text = "Alle Rechte beim Heimatverein, Autor %1."
        OFB.FoFrm.chkHomepage.Checked = True : OFB.FoFrm.txtHomepage.Text = "http://example.org/ofb"
        OfbTests.Click(OFB.FoFrm, "CmdSchliessen_Click")
        ' Closing the footer form stores the text in sFoot as typed, with %1 still in it.
        Assert.Equal("Alle Rechte beim Heimatverein, Autor %1.", OFB.sFoot)
        Assert.True(f.AusgabeStart())
        Assert.Contains("Alle Rechte beim Heimatverein, Autor <b><a href=""http://example.org/ofb"" target=""_blank"">" & OFB.sAusAutor & "</a></b>.", Page("dorf_1.htm"))
        ' FoFrm and sFoot are shared, so both are reset.
        OFB.FoFrm.chkHomepage.Checked = False : OFB.sFoot = ""
    End Sub

    <Fact>
    Public Sub PlaceSelection_OnlyFamiliesWithThePlace()
        Dim f As OFB = Setup()
        OFB.DfOpt.chkGesamtDat.Checked = True
        ' With rdbOrtNamInc and the pattern "unter*", persons are selected by a matching place.
        OFB.OaFrm.chkSelOrt.Checked = True : OFB.OaFrm.rdbOrtNamInc.Checked = True : OFB.OaFrm.txtOrtFilt.Text = "unter*"
        ' Only Anna (born in Unterdorf) matches; a family entry belongs to the husband, who comes in
        ' as partner of a selected woman.
        Assert.False(f.AusgabeStart())
        ' The one selected person is a woman; since the family entry belongs to the husband, no
        ' entry is written and the run fails with this text.
        Assert.StartsWith("!Keine Person ausgewählt", OFB.TssText())
        ' chkLocIncPartner also takes in her husband, so one entry is written.
        OFB.OaFrm.chkLocIncPartner.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim book As String = Page("dorf_1.htm")
        Assert.Contains("Anna <span style=""font-weight:bold;"">Schmidt</span>", book)
        Assert.StartsWith("Familienbuch mit 1 Einträgen geschrieben", OFB.TssText())
        ' OaFrm is shared, so the place selection is switched off again.
        OFB.OaFrm.chkSelOrt.Checked = False : OFB.OaFrm.txtOrtFilt.Text = "" : OFB.OaFrm.chkLocIncPartner.Checked = False
    End Sub

    <Fact>
    Public Sub AllNineTypes_WriteTheirBook()
        Dim f As OFB = Setup()
        OFB.DfOpt.chkGesamtDat.Checked = True
        ' Indices 0 to 8 write dorf_1.htm to dorf_9.htm; indices 3 to 7 need a proband set before
        ' the run.
        For t As Integer = 0 To 8
            f.cmbOfbTyp.SelectedIndex = t
            If t >= 3 AndAlso t <= 7 Then ProbandTypeTests.Proband("johann", "müller")
            Assert.True(f.AusgabeStart(), (t + 1) & ": " & OFB.TssText())
            Assert.StartsWith("Familienbuch mit ", OFB.TssText())
            Assert.True(Page("dorf_" & (t + 1) & ".htm").Contains("Müller"), (t + 1) & ": " & Page("dorf_" & (t + 1) & ".htm"))
        Next
        ' Type 3 (one entry per person): separator lines by surname as written.
        Dim p3 As String = Page("dorf_3.htm")
        Assert.Contains("class=""gps"">Schmidt", p3)
        ' The separator shows the surname as written, not a converted form such as MUE_LLER.
        Assert.DoesNotContain("MUE_LLER", p3)
        Assert.Contains("Vorfahren von Johann Müller", Page("dorf_4.htm"))
        ' cmbOfbTyp is put back to index 0 for the tests that follow.
        f.cmbOfbTyp.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub PlaceIndex_WrittenLikeTheOtherLists()
        Dim f As OFB = Setup()
        f.chkDokOrtsNam.Checked = True : f.nudOrtLst.Value = 2
        Assert.True(f.AusgabeStart())
        Dim ort As String = Page("vo1_ort.htm")
        Assert.Contains("Oberdorf", ort)
        Assert.Contains("Unterdorf", ort)
        Assert.Contains("Orte</a>", Page("index.htm"))
    End Sub

    <Fact>
    Public Sub Places_Type3EntriesCarryTheChosenMapLinks()
        Dim f As OFB = Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        ' Coordinates go after the first Oberdorf PLAC line only, so Unterdorf has none.
        g.InsertRange(g.IndexOf("2 PLAC Oberdorf") + 1, {"3 MAP", "4 LATI N50.1", "4 LONG E8.6"})
        File.WriteAllLines(OfbTests.GedPath(), g)
        ' Index 2 writes the type-3 book, dorf_3.htm.
        OFB.DfOpt.chkGesamtDat.Checked = True : f.cmbOfbTyp.SelectedIndex = 2
        OFB.DfOpt.chkPlaces.Checked = True : OFB.DfOpt.chkPlacesGoMap.Checked = True : OFB.DfOpt.chkPlacesOsm.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim book As String = Page("dorf_3.htm")
        Assert.Contains("<span class=""gpn"">Orte:</span>", book)
        ' N50.1 and E8.6 become signed decimals with six places, 50.100000 and 8.600000, and & in
        ' the link is written as &amp;.
        Assert.Contains("Oberdorf <a href=""https://www.google.com/maps/search/?api=1&amp;query=50.100000,8.600000"" target=""_blank""><img src=""googlemap.png""", book)
        Assert.Contains("https://www.openstreetmap.org/?mlat=50.100000&amp;mlon=8.600000#map=13/50.100000/8.600000", book)
        ' A place without coordinates spans both columns and gets no map links.
        Assert.Contains("<td colspan=2>Unterdorf</td>", book)
        ' chkPlaces and the book type are reset for the tests that follow.
        OFB.DfOpt.chkPlaces.Checked = False : f.cmbOfbTyp.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub SourceTexts_InTheSourceStyle()
        Dim f As OFB = Setup()
        OFB.DfOpt.chkGesamtDat.Checked = True : OFB.DfOpt.chkSourIta.Checked = True
        Assert.True(f.AusgabeStart())
        ' With chkSourIta the source text after the Quelle label is set in italics.
        Assert.Contains("<span class=""fn"">Quelle:</span><i>Kirchenbuch Oberdorf", Page("dorf_1.htm"))
        OFB.DfOpt.chkSourIta.Checked = False
    End Sub

    ''' <summary>
    ''' AusgabeInitOpt prepares the options that BuildCss then uses to write dorf.css and dorfp.css.
    ''' </summary>
    Private Shared Sub AusgabeAndCss(f As OFB)
        f.AusgabeInitOpt()
        OFB.AusC.BuildCss()
    End Sub
End Class
