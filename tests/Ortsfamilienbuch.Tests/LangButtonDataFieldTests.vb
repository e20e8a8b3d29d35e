' The language button switches the data field window's content tabs and the data groups
' of its sort tab too; the chosen group stays.
<Collection("OFB")>
Public Class LangButtonDataFieldTests
    <Fact>
    Public Sub LangButton_DataFieldTabsAndDataGroupsInEnglish()
        Dim f As OFB = OfbTests.Setup()
        OFB.sOfbIniDir = Path.GetDirectoryName(OfbTests.GedPath())
        OFB.DfOpt.cmbDatGrp.SelectedIndex = 2
        OfbTests.Click(f, "CmdLang_Click")
        Dim D As FrmDatenfelder = OFB.DfOpt
        Assert.Equal({" Content (1) ", " Content (2) ", "Data of the person", "Person attributes"},
            {D.TabContent1.Text, D.TabContent2.Text, CStr(D.cmbDatGrp.Items(0)), CStr(D.cmbDatGrp.SelectedItem)})
        OfbTests.Click(f, "CmdLang_Click")
        Assert.Equal({" Inhalt (1) ", "Daten Person"}, {D.TabContent1.Text, CStr(D.cmbDatGrp.Items(0))})
    End Sub
End Class
