' Options of the main window's tabs that act on every page written.
<Collection("OFB")>
Public Class BrowserTabTitleTests
    <Fact>
    Public Sub BrowserTabText_IsThePagesTitle()
        Dim f As OFB = OfbTests.Setup()
        Dim sOut As String = Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(OfbTests.GedPath()), "out")).FullName
        OFB.Ofd.TransOfdData("DataFile", OfbTests.GedPath()) : OFB.Ofd.TransOfdData("OutPath", sOut)
        ' The text becomes the start of each page's title; it is cleared right after the run,
        ' before the assert, so a failed check leaves no title behind for later tests.
        f.txtBrwsTab.Text = "Dorfbuch Oberdorf"
        Assert.True(f.AusgabeStart(), OFB.TssText())
        f.txtBrwsTab.Text = ""
        Assert.Contains("<title>Dorfbuch Oberdorf", File.ReadAllText(Path.Combine(sOut, "dorf_e1_1.htm")))
    End Sub
End Class
