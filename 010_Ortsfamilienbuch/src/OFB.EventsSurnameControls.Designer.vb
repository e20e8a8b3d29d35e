Partial Class OFB
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkJaTaDeat As System.Windows.Forms.CheckBox
    Friend WithEvents chkJaTaBirt As System.Windows.Forms.CheckBox
    Friend WithEvents chkJaTaMarr As System.Windows.Forms.CheckBox
    Friend WithEvents cmbJaTaSort As System.Windows.Forms.ComboBox
    Friend WithEvents grpJaTaEvent As System.Windows.Forms.GroupBox
    Friend WithEvents cmdExplHofname As System.Windows.Forms.Button
    Friend WithEvents chkAhnId As System.Windows.Forms.CheckBox
    Friend WithEvents lblAhn As System.Windows.Forms.Label
    Friend WithEvents grpNachName As System.Windows.Forms.GroupBox
    Friend WithEvents lblNachName As System.Windows.Forms.Label
    Friend WithEvents txtNachName As System.Windows.Forms.TextBox
    Friend WithEvents cmdEditHead As System.Windows.Forms.Button
    Friend WithEvents rdbDs4 As System.Windows.Forms.RadioButton
    Friend WithEvents chkDprSfRemEltKi As System.Windows.Forms.CheckBox
    Friend WithEvents chkDprSfRemNoDE As System.Windows.Forms.CheckBox
    Friend WithEvents chkVzPart As System.Windows.Forms.CheckBox
    Friend WithEvents chkDokAktual As System.Windows.Forms.CheckBox
    Friend WithEvents pnlDokAktual As System.Windows.Forms.Panel
    Friend WithEvents txtDokAktual As System.Windows.Forms.TextBox
    Friend WithEvents lblDokAktual1 As System.Windows.Forms.Label
    Friend WithEvents chkAktDate As System.Windows.Forms.CheckBox
    Friend WithEvents grpAktual As System.Windows.Forms.GroupBox
    Friend WithEvents txtDokAktual2 As System.Windows.Forms.TextBox
    Friend WithEvents rdbAktual2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAktual1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpAddSelect As System.Windows.Forms.GroupBox
    Friend WithEvents cmdExplSurnPhon As System.Windows.Forms.Button
    Friend WithEvents chkDokFuNoEd As System.Windows.Forms.CheckBox
    Friend WithEvents grpFontHochFuss As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFontFuss As System.Windows.Forms.ComboBox
    Friend WithEvents lblFontFuss As System.Windows.Forms.Label
    Friend WithEvents lblFontHoch As System.Windows.Forms.Label
    Friend WithEvents lblDprSfDeat As System.Windows.Forms.Label
End Class
