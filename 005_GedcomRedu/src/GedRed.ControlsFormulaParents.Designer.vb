Imports System.Windows.Forms

Partial Class GedRed
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblObjePathF As System.Windows.Forms.Label
    Friend WithEvents cmdObjePathF As System.Windows.Forms.Button
    Friend WithEvents txtObjePathF As System.Windows.Forms.TextBox
    Friend WithEvents pnlNebEltern As System.Windows.Forms.Panel
    Friend WithEvents lblNebEltern As System.Windows.Forms.Label
    Friend WithEvents chkNebElternP As System.Windows.Forms.CheckBox
    Friend WithEvents chkNebElternA As System.Windows.Forms.CheckBox
    Friend WithEvents chkNebElternU As System.Windows.Forms.CheckBox
    Friend WithEvents chkNebElternS As System.Windows.Forms.CheckBox
    Friend WithEvents lblEltern1 As System.Windows.Forms.Label
    Friend WithEvents chkElternU As System.Windows.Forms.CheckBox
    Friend WithEvents lblEltern As System.Windows.Forms.Label
    Friend WithEvents pnlHauptEltern As System.Windows.Forms.Panel
    Friend WithEvents chkResnNote As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDiffMerge As System.Windows.Forms.Button
    Friend WithEvents pnlDiffMerge As System.Windows.Forms.Panel
    Friend WithEvents rdbDiffMerge2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDiffMerge1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblDiffMerge As System.Windows.Forms.Label
    Friend WithEvents chkOutUnkown As System.Windows.Forms.CheckBox
    Friend WithEvents cmdGxpdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdGxpdReload As System.Windows.Forms.Button
    Friend WithEvents tabDs1Sf As System.Windows.Forms.TabPage
    Friend WithEvents lblDprSfExpl As System.Windows.Forms.Label
    Friend WithEvents grpDprSfAft As System.Windows.Forms.GroupBox
    Friend WithEvents chkDprSfAftAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkDprSfAftDate As System.Windows.Forms.CheckBox
    Friend WithEvents grpDprSfPersElt As System.Windows.Forms.GroupBox
    Friend WithEvents grpDprSfEven As System.Windows.Forms.GroupBox
    Friend WithEvents chkDprSfDeat As System.Windows.Forms.CheckBox
    Friend WithEvents lblDprSfNoSelect As System.Windows.Forms.Label
    Friend WithEvents lblDprSfSelect As System.Windows.Forms.Label
    Friend WithEvents chkDprSfAftDateB As System.Windows.Forms.CheckBox
    Friend WithEvents tabAddSel As System.Windows.Forms.TabPage
    Friend WithEvents lblLoc3 As System.Windows.Forms.Label
    Friend WithEvents cmdAddNeu As System.Windows.Forms.Button
    Friend WithEvents cmdPrüf As System.Windows.Forms.Button
    Friend WithEvents grpLogik As System.Windows.Forms.GroupBox
    Friend WithEvents cmdLoeB1 As System.Windows.Forms.Button
    Friend WithEvents cmdLoeB2 As System.Windows.Forms.Button
    Friend WithEvents cmdLoeB0 As System.Windows.Forms.Button
    Friend WithEvents cmbW22 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW21 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW20 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWv2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWv1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWv0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW12 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblF4 As System.Windows.Forms.Label
    Friend WithEvents lblF5 As System.Windows.Forms.Label
    Friend WithEvents lblF6 As System.Windows.Forms.Label
    Friend WithEvents lblWv As System.Windows.Forms.Label
    Friend WithEvents lblW2 As System.Windows.Forms.Label
    Friend WithEvents lblW1 As System.Windows.Forms.Label
    Friend WithEvents lblWe2 As System.Windows.Forms.Label
    Friend WithEvents lblWe1 As System.Windows.Forms.Label
End Class
