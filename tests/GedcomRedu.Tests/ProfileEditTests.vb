' The gxpd edit button with no profile chosen says so, not that the editor is missing.
<Collection("GedRed")>
Public Class ProfileEditTests
    <Fact>
    Public Sub GxpdEdit_NoProfileChosen_SaysSo()
        Dim f As GedRed = Fx.Form()
        GedRed.sGxpdFiNa = ""
        Fx.Click(f, "CmdGxpdEdit_Click")
        Assert.Equal(" Keine gxpd-Datei gewählt oder Datei nicht vorhanden.", Fx.Status())
    End Sub
End Class
