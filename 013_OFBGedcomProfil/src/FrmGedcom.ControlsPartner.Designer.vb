Partial Class FrmGedcom
    Inherits System.Windows.Forms.Form

    Friend WithEvents rdbKartNr2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbKartNr1 As System.Windows.Forms.RadioButton
    Friend WithEvents tabPartner As System.Windows.Forms.TabPage
    Friend WithEvents grpNonMar4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblNonMar43 As System.Windows.Forms.Label
    Friend WithEvents lblNonMar42 As System.Windows.Forms.Label
    Friend WithEvents lblNonMar41 As System.Windows.Forms.Label
    Friend WithEvents lstNonMar4 As System.Windows.Forms.ListBox
    Friend WithEvents rdbNonMar4 As System.Windows.Forms.RadioButton
    Friend WithEvents lblNonMar32 As System.Windows.Forms.Label
    Friend WithEvents lblNonMar12 As System.Windows.Forms.Label
    Friend WithEvents grpNonMarEnd As System.Windows.Forms.GroupBox
    Friend WithEvents lblNonMarEnd13 As System.Windows.Forms.Label
    Friend WithEvents lblNonMarEND11 As System.Windows.Forms.Label
    Friend WithEvents txtNonMarEnd12 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonMarEnd11 As System.Windows.Forms.TextBox
    Friend WithEvents lstNonMarEnd1 As System.Windows.Forms.ListBox
    Friend WithEvents lblNonMarEnd12 As System.Windows.Forms.Label
    Friend WithEvents lstAdd2Spec As System.Windows.Forms.ListBox
    Friend WithEvents lblAdd2Spec As System.Windows.Forms.Label
    Friend WithEvents clbFam As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFam As System.Windows.Forms.Label
End Class
