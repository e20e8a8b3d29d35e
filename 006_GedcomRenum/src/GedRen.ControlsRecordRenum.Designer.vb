Partial Class GedRen
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSourMark As System.Windows.Forms.TextBox
    Friend WithEvents nudSourStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlLoc As System.Windows.Forms.Panel
    Friend WithEvents chkLoc As System.Windows.Forms.CheckBox
    Friend WithEvents pnlLocRenum As System.Windows.Forms.Panel
    Friend WithEvents txtLocMark As System.Windows.Forms.TextBox
    Friend WithEvents nudLocStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlNote As System.Windows.Forms.Panel
    Friend WithEvents chkNote As System.Windows.Forms.CheckBox
    Friend WithEvents pnlNoteRenum As System.Windows.Forms.Panel
    Friend WithEvents txtNoteMark As System.Windows.Forms.TextBox
    Friend WithEvents nudNoteStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFNSRLmark As System.Windows.Forms.Label
    Friend WithEvents lblFNSRL As System.Windows.Forms.Label
    Friend WithEvents chkIndi1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdListenEinAus As System.Windows.Forms.Button
    Friend WithEvents lblFNSRLrec As System.Windows.Forms.Label
    Friend WithEvents pnlFam As System.Windows.Forms.Panel
    Friend WithEvents chkFam As System.Windows.Forms.CheckBox
    Friend WithEvents pnlFamRenum As System.Windows.Forms.Panel
    Friend WithEvents txtFamMark As System.Windows.Forms.TextBox
    Friend WithEvents nudFamStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIndiMark As System.Windows.Forms.Label
    Friend WithEvents txtIndiMark As System.Windows.Forms.TextBox
    Friend WithEvents pnlIndi As System.Windows.Forms.Panel
    Friend WithEvents grpIndi1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDatSort As System.Windows.Forms.Label
    Friend WithEvents lblChrTag As System.Windows.Forms.Label
    Friend WithEvents pnlDatSort As System.Windows.Forms.Panel
    Friend WithEvents pnlChrTag As System.Windows.Forms.Panel
    Friend WithEvents pnlBirtDeat As System.Windows.Forms.Panel
    Friend WithEvents chkIndi2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblIndi22 As System.Windows.Forms.Label
    Friend WithEvents lblIndi21 As System.Windows.Forms.Label
    Friend WithEvents chkLuecke As System.Windows.Forms.CheckBox
    Friend WithEvents cmdEditHead As System.Windows.Forms.Button
    Friend WithEvents pnlObje As System.Windows.Forms.Panel
    Friend WithEvents pnlObjeRenum As System.Windows.Forms.Panel
    Friend WithEvents txtObjeMark As System.Windows.Forms.TextBox
    Friend WithEvents nudObjeStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkObje As System.Windows.Forms.CheckBox

End Class
