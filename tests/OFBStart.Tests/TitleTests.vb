' The title keeps the licence status GetLizenz found (here: no licence) after a language change.
Public Class TitleTests
    <Fact>
    Public Sub LanguageSwitchKeepsLicenceStatusInTitle()
        Dim frm As OfbStart = StartCentreTests.WithTexts(StartCentreTests.NewDir())
        StartCentreTests.Run(frm, "GetLizenz")
        Assert.Equal("OFB Startzentrum  -  ohne Lizenz (Testversion)", frm.Text)
        StartCentreTests.SetField(frm, "sOfbLng", New String() {"ofb-de.lng", "ofbout-de.lng"})
        StartCentreTests.Run(frm, "LoadLngFile", AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c) & "/lng/ofb-en.lng")
        Assert.Equal("OFB Start Center  -  unlicensed (trial version)", frm.Text)
    End Sub
End Class
