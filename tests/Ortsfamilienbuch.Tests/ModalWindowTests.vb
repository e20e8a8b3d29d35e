' While another window holds the main form (Mono's ShowDialog switches the shown
' forms off and on again), the ticked options stay; an option that cannot be used is still switched off.
<Collection("OFB")>
Public Class ModalWindowTests

    <Fact>
    Public Sub OtherWindowKeepsOptions_UntickedSourcesSwitchEndNotesOff()
        Dim f As OFB = OfbTests.Setup()
        f.chkDokSour.Checked = True : f.chkDokFuNo.Checked = True
        f.chkNnDeta.Checked = True : f.chkNnKurz.Checked = True
        f.chkDokNachNam.Checked = True : f.nudNnLst.Value = 2 : f.chkNnHori.Checked = True
        f.chkDokOrtsNam.Checked = True : f.nudOrtLst.Value = 2 : f.chkOnHori.Checked = True
        f.Enabled = False : f.Enabled = True
        Assert.Equal({True, True, True, True, True}, {f.chkDokFuNo.Checked, f.chkNnKurz.Checked, f.chkNnHori.Checked, f.chkOnHori.Checked, f.chkOnHori.Enabled})
        f.chkDokSour.Checked = False
        Assert.False(f.chkDokFuNo.Checked)
        ' The same for the data-field window under its folder or message window.
        Dim d As FrmDatenfelder = OFB.DfOpt
        d.chkAdop.Checked = True : d.chkKiAdop.Checked = True
        d.Enabled = False : d.Enabled = True
        Assert.True(d.chkKiAdop.Checked)
        d.chkAdop.Checked = False
        Assert.False(d.chkKiAdop.Checked)
    End Sub
End Class
