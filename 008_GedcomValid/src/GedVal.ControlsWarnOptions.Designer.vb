Partial Class GedVal
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblOptAus As System.Windows.Forms.Label
    Friend WithEvents chkPlacOut As System.Windows.Forms.CheckBox
    Friend WithEvents chkBirtOut As System.Windows.Forms.CheckBox
    Friend WithEvents grpOutOption As System.Windows.Forms.GroupBox


    Friend WithEvents chkChangeDate As System.Windows.Forms.CheckBox
    Friend WithEvents pnlIdOpt As System.Windows.Forms.Panel


    Friend WithEvents cmdInitNoDat As System.Windows.Forms.Button
    Friend WithEvents grpWarnMult As System.Windows.Forms.GroupBox
    Friend WithEvents chkMultBCDB As System.Windows.Forms.CheckBox
    Friend WithEvents chkMultName As System.Windows.Forms.CheckBox
    Friend WithEvents chkMultMD As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOpt2mtOnOf As System.Windows.Forms.Button
    Friend WithEvents chkMultTag1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMultOth As System.Windows.Forms.CheckBox
    Friend WithEvents grpWarnMiss As System.Windows.Forms.GroupBox
    Friend WithEvents chkMissFamSC As System.Windows.Forms.CheckBox
    Friend WithEvents chkMissHWC As System.Windows.Forms.CheckBox
    Friend WithEvents chkMissHW As System.Windows.Forms.CheckBox
    Friend WithEvents tssLabelB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblVnMod As System.Windows.Forms.Label
    Friend WithEvents chkVnDelNbr As System.Windows.Forms.CheckBox
    Friend WithEvents chkVnRepRom As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOpt2ftOnOf As System.Windows.Forms.Button
    Friend WithEvents cmbGvsdDatei As System.Windows.Forms.ComboBox
    Friend WithEvents lblDateBiCh As System.Windows.Forms.Label
    Friend WithEvents nudDateBiCh As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkDateBiCh As System.Windows.Forms.CheckBox
    Friend WithEvents grpDateSkip As System.Windows.Forms.GroupBox
    Friend WithEvents txtDateSkip1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlChangeDate As System.Windows.Forms.Panel
    Friend WithEvents txtChangeDate As System.Windows.Forms.TextBox
    Friend WithEvents lblChangeDate As System.Windows.Forms.Label
    Friend WithEvents pnlMultOthSkip As System.Windows.Forms.Panel
    Friend WithEvents txtMultOthSkip As System.Windows.Forms.TextBox
    Friend WithEvents lblMultOthSkip As System.Windows.Forms.Label
    Friend WithEvents chkHWC1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHW1C As System.Windows.Forms.CheckBox
    Friend WithEvents lblAgeAsso As System.Windows.Forms.Label
    Friend WithEvents nudAgeAsso As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAgeAsso As System.Windows.Forms.CheckBox
    Friend WithEvents lblAgeAssoLiv As System.Windows.Forms.Label
    Friend WithEvents nudAgeAssoLiv As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlAgeAsso As System.Windows.Forms.Panel
    Friend WithEvents chkAgeAssoDat As System.Windows.Forms.CheckBox


    Friend WithEvents tabDateOpt As System.Windows.Forms.TabControl
    Friend WithEvents tabDateStd As System.Windows.Forms.TabPage
    Friend WithEvents tabDateSpec As System.Windows.Forms.TabPage
    Friend WithEvents lblDateTagsExp As System.Windows.Forms.Label
    Friend WithEvents lblDateTags As System.Windows.Forms.Label
    Friend WithEvents grpTagDateMarr As System.Windows.Forms.GroupBox
    Friend WithEvents txtTagDateMarrAft As System.Windows.Forms.TextBox
    Friend WithEvents lblTagDateMarr2 As System.Windows.Forms.Label
    Friend WithEvents lblTagDateMarr1 As System.Windows.Forms.Label
    Friend WithEvents txtTagDateMarrBef As System.Windows.Forms.TextBox
    Friend WithEvents chkDateMarr As System.Windows.Forms.CheckBox
    Friend WithEvents grpTagNameExp As System.Windows.Forms.GroupBox
    Friend WithEvents grpDateDeat As System.Windows.Forms.GroupBox
    Friend WithEvents grpDateMarr As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDateMarr As System.Windows.Forms.Button

End Class
