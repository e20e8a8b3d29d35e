' The main window's "opening bracket" labels and the "Trennung + Auswahl" texts
' (surname list label, additional selection frame) follow the language file ([FormText]); the error box shows no "!"
' marker of a message.
<Collection("OFB")>
Public Class LabelTextTests
    <Fact>
    Public Sub LangButton_BracketLabelsInEnglishAndBack()
        Dim f As OFB = OfbTests.Setup()
        OFB.sOfbIniDir = Path.GetDirectoryName(OfbTests.GedPath())
        OfbTests.Click(f, "CmdLang_Click")
        Assert.Equal({"Opening bracket" & vbNewLine & "([{< allowed", "Opening bracket" & vbNewLine & "([{< allowed"}, {f.lblEliTxtKlamPO.Text, f.lblEliTxtKlamCD.Text})
        Assert.Equal({"Name list e.g. ""NN;N.N"" - separate several by "";""" & vbNewLine & "use ""_"" for a missing surname", "Additional selection"},
            {f.lblNachName.Text, f.grpAddSelect.Text})
        OfbTests.Click(f, "CmdLang_Click")
        Assert.Equal("Öffnende Klammer" & vbNewLine & "([{< erlaubt", f.lblEliTxtKlamPO.Text)
        Assert.Equal({"Namenliste Bsp: ""NN;N.N"" - mehrere durch "";"" trennen" & vbNewLine & "für fehlenden Nachnamen ""_"" verwenden", "Zusatzauswahl"},
            {f.lblNachName.Text, f.grpAddSelect.Text})
    End Sub

    <Fact>
    Public Sub NoOutputFolder_ErrorTextWithoutMarker()
        Dim f As OFB = OfbTests.Setup()
        OfbTests.UseGed({"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME Hans /Kunz/", "1 SEX M", "0 TRLR"})
        OFB.Ofd.TransOfdData("OutPath", "")
        Assert.False(f.AusgabeStart())
        Assert.Equal("Ausgabeverzeichnis: Kein Ausgabeverzeichnis gewählt.", CStr(OFB.aErrTxt(0)))
    End Sub
End Class
