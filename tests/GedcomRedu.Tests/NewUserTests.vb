''' <summary>
''' Faults a run as a new user found.
''' </summary>
<Collection("GedRed")>
Public Class NewUserTests

    ' With no GEDCOM chosen yet, the media folder button opens its dialog (cancelled here) instead of ending the program.
    <Fact>
    Public Sub MediaFolder_NoGedcomChosen_OpensDialog()
        Dim f As GedRed = Fx.Form()
        GedRed.sGedFiNaO = ""
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               For Each o As Form In Application.OpenForms.Cast(Of Form).ToArray
                                   If o IsNot f Then o.DialogResult = DialogResult.Cancel
                               Next
                           End Sub
        t.Start()
        Fx.Click(f, "CmdObjePathF_Click")
        Assert.Equal(CStr(GetType(GedRed).GetField("sBaseDir", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)),
                     Fx.C(Of FolderBrowserDialog)(f, "fbdMedienVerz").SelectedPath)
    End Sub
End Class
