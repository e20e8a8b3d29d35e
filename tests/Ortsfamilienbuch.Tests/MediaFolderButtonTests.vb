' The media folder button and the placement group of the data-field window can be used once photos or other media are chosen.
<Collection("OFB")>
Public Class MediaFolderButtonTests

    <Fact>
    Public Sub MediaFolderButton_EnabledWithPhotos()
        OfbTests.Setup()
        Dim D0 As FrmDatenfelder = OFB.DfOpt
        D0.chkPeFoto.Checked = False : D0.chkPaFoto.Checked = False
        Assert.False(D0.cmdMedienVerz.Enabled)
        D0.chkPeFoto.Checked = True
        Try
            Assert.True(D0.cmdMedienVerz.Enabled)
            Assert.True(D0.grpMedienAus.Enabled)
        Finally
            D0.chkPeFoto.Checked = False
        End Try
    End Sub
End Class
