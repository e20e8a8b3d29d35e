' With no settings file loaded (a new user), saving opens the save dialog on the base folder.
<Collection("GedSor")>
Public Class SettingsSaveTests
    <Fact>
    Public Sub FirstSettingsFileSaveOpensTheDialog()
        Dim frm As GedSor = GedcomSortTests.Setup("SortSel=1")
        GedcomSortTests.Run(frm, "InitGssdForm")
        Dim t As New Timer With {.Interval = 300}
        ' The dialog is cancelled once it is open.
        AddHandler t.Tick, Sub()
                               t.Stop()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                   If f IsNot frm Then f.DialogResult = DialogResult.Cancel
                               Next
                           End Sub
        t.Start()
        GedcomSortTests.Run(frm, "GssdSpeicher")
        Assert.Equal(CStr(GedcomSortTests.GetF(frm, "sBaseDir")), frm.fileSave.InitialDirectory)
        Assert.Contains("Abgebrochen", frm.tssLabel.Text)
    End Sub
End Class
