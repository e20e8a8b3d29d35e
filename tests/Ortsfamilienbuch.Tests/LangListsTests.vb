' The language button switches the sort tab's frame title and field names of "Daten Person" and the
' main window's choice lists too; the chosen entries stay.
<Collection("OFB")>
Public Class LangListsTests
    <Fact>
    Public Sub LangButton_SortFieldNamesAndMainListsInEnglish()
        Dim f As OFB = OfbTests.Setup()
        OFB.sOfbIniDir = Path.GetDirectoryName(OfbTests.GedPath())
        Dim D As FrmDatenfelder = OFB.DfOpt
        D.cmbDatGrp.SelectedIndex = 0 : f.cmbFettName.SelectedIndex = 3
        OfbTests.Click(f, "CmdLang_Click")
        Assert.Equal({"Data of the person", "1  Farm name", "none", "DD.MM.YYYY"},
            {D.grpDatGrp.Text, CStr(D.lstDatGrp.Items(0)), CStr(f.cmbFettName.SelectedItem), CStr(f.cmbFormDatum.Items(0))})
        OfbTests.Click(f, "CmdLang_Click")
        Assert.Equal({"Daten Person", "1  Hofname", "keiner"}, {D.grpDatGrp.Text, CStr(D.lstDatGrp.Items(0)), CStr(f.cmbFettName.SelectedItem)})
    End Sub
End Class
