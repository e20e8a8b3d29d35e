' Leftover of the language switch: the main window's "Trennung + Auswahl" texts (surname list label, additional
' selection frame) and the data protection special cases follow the language file ([FormText]).
<Collection("OFB")>
Public Class Leftover3Tests
    <Fact>
    Public Sub LangButton_NameListLabelAndAddSelectInEnglishAndBack()
        Dim f As OFB = OfbTests.Setup()
        OFB.sOfbIniDir = Path.GetDirectoryName(OfbTests.GedPath())
        OfbTests.Click(f, "CmdLang_Click")
        Assert.Equal({"Name list e.g. ""NN;N.N"" - separate several by "";""" & vbNewLine & "use ""_"" for a missing surname", "Additional selection", "suppress the person"},
            {f.lblNachName.Text, f.grpAddSelect.Text, f.lblDsSpCod4.Text})
        OfbTests.Click(f, "CmdLang_Click")
        Assert.Equal({"Namenliste Bsp: ""NN;N.N"" - mehrere durch "";"" trennen" & vbNewLine & "für fehlenden Nachnamen ""_"" verwenden", "Zusatzauswahl"},
            {f.lblNachName.Text, f.grpAddSelect.Text})
    End Sub
End Class
