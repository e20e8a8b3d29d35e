' OFB.exe as a new user runs it: the USB copy before a book exists, single files split into sub
' folders, the CSV files of the statistics, the start page after an earlier run in the same folder.
<Collection("OFB")>
Public Class NewUserTests
    Shared Out As String

    Private Shared Function Setup() As OFB
        Dim f As OFB = OfbTests.Setup()
        Out = Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")
        Directory.CreateDirectory(Out)
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath())
        OFB.Ofd.TransOfdData("OutPath", Out)
        Return f
    End Function

    ' The CD button is enabled once a GEDCOM file is read; before a book is written it gives the
    ' code's own message instead of opening the copy window (whose Start failed on the empty folder).
    <Fact>
    Public Sub UsbCopy_BeforeTheFirstBookGivesTheMessage()
        Dim f As OFB = Setup()
        Assert.True(f.ReadGed())
        Assert.True(f.cmdUsb.Enabled)
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 500}
        AddHandler tm.Tick, Sub() OFB.UtFrm.Close()
        tm.Start()
        OfbTests.Click(f, "CmdUsb_Click")
        tm.Stop()
        Assert.Equal("Bitte zuerst die Ausgabe starten.", OFB.TssText())
    End Sub

    ' Single files below sub folders 01, 02, ...: every symbol (sex signs, event signs, spacer)
    ' is taken from the output folder one level up, where the book's images are.
    <Fact>
    Public Sub SubFolders_ImagesOneFolderUp()
        Dim f As OFB = Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.Insert(g.IndexOf("2 DATE 10 MAY 1828") + 1, "2 SOUR @S1@")
        File.WriteAllLines(OfbTests.GedPath(), g)
        f.chkEdInSd.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim e As String = File.ReadAllText(Path.Combine(Out, "01", "dorf_e1_1.htm"))
        Assert.Contains("<img src=""../hei1.gif""", e)
        Assert.Contains("<img src=""../man1.gif""", e)
        Assert.DoesNotContain("<img src=""1.gif""", e)
        Assert.Empty(System.Text.RegularExpressions.Regex.Matches(e, "src=""(?!\.\./)"))
        f.chkEdInSd.Checked = False
    End Sub

    ' The CSV file holds the text of the page, not its HTML escapes (">50 J.", not "&gt,50 J.").
    <Fact>
    Public Sub StatisticsCsv_PlainText()
        Dim f As OFB = Setup()
        Dim g As New List(Of String)(File.ReadAllLines(OfbTests.GedPath()))
        g.InsertRange(g.IndexOf("1 OCCU Schmied") + 1, {"1 DEAT", "2 DATE 4 APR 1890"})
        File.WriteAllLines(OfbTests.GedPath(), g)
        OFB.StFrm.chkAltD.Checked = True : OFB.StFrm.chkCsv.Checked = True
        Assert.True(f.AusgabeStart(), OFB.TssText())
        Dim csv As String = File.ReadAllText(Path.Combine(Out, "csv", "st16.csv"))
        Assert.Contains(";>80 J.", csv)
        Assert.DoesNotContain("&gt", csv)
        OFB.StFrm.chkAltD.Checked = False : OFB.StFrm.chkCsv.Checked = False
    End Sub

    ' The start page links the print version and the statistics pages only when this run wrote them.
    <Fact>
    Public Sub StartPage_NoPrintOrStatisticsOfAnEarlierRun()
        Dim f As OFB = Setup()
        f.chkPrint.Checked = True : OFB.StFrm.chkStatPers.Checked = True
        Assert.True(f.AusgabeStart())
        Assert.Contains("<a href=""dorf_1_w.htm""", File.ReadAllText(Path.Combine(Out, "index.htm")))
        Assert.Contains("<a href=""s00_dorf.htm""", File.ReadAllText(Path.Combine(Out, "index.htm")))
        f.chkPrint.Checked = False : OFB.StFrm.chkStatPers.Checked = False
        Assert.True(f.AusgabeStart())
        Dim idx As String = File.ReadAllText(Path.Combine(Out, "index.htm"))
        Assert.DoesNotContain("dorf_1_w.htm", idx)
        Assert.DoesNotContain("s00_dorf.htm", idx)
    End Sub
End Class
