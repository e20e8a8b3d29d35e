' On a fresh start (no OfbSetting.ini, so no count of recent files) the ini keeps every .gssd of the list.
<Collection("GedSor")>
Public Class RecentListTests
    <Fact>
    Public Sub FreshStartIniKeepsWholeRecentList()
        Dim frm As GedSor = GedcomSortTests.Setup("SortSel=1")
        Dim sFirst As String = CStr(frm.cmbGssdDatei.Items(0))
        Dim sSecond As String = Path.Combine(Path.GetDirectoryName(sFirst), "u.gssd")
        File.Copy(sFirst, sSecond)
        GedcomSortTests.Run(frm, "Add1CmbGssdDatei", sSecond)
        GedcomSortTests.SetF(frm, "iAnzDefFiles", 0)
        GedcomSortTests.SetF(frm, "sIniFile", Path.Combine(Path.GetDirectoryName(sFirst), "GedcomSort.ini"))
        GedcomSortTests.Run(frm, "WriteIniFile")
        Dim sIni As String = File.ReadAllText(CStr(GedcomSortTests.GetF(frm, "sIniFile"))).TrimEnd
        Assert.StartsWith(sSecond & ";" & sFirst, sIni)
        Assert.Equal(String.Join(";", frm.cmbGssdDatei.Items.Cast(Of String)), sIni)
    End Sub
End Class
