Partial Class GedcomConverterForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkDate999BC As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndiFamX As System.Windows.Forms.CheckBox
    Friend WithEvents chkInsMissFamX As System.Windows.Forms.CheckBox
    Friend WithEvents chkName2Spfx As System.Windows.Forms.CheckBox
    Friend WithEvents chkConc2Vorz As System.Windows.Forms.CheckBox
    Friend WithEvents chkConc2Even As System.Windows.Forms.CheckBox
    Friend WithEvents chkModEndLine As System.Windows.Forms.CheckBox
    Friend WithEvents cmdWinMerge As System.Windows.Forms.Button
    Friend WithEvents chkMulMarr2Even As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDiffMerge As System.Windows.Forms.Button
    Friend WithEvents grpSopt71 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFamId2Refn As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndiId2Refn As System.Windows.Forms.CheckBox
    Friend WithEvents chkName_Spfx As System.Windows.Forms.CheckBox
    Friend WithEvents chkRefnDelAll As System.Windows.Forms.CheckBox
    Friend WithEvents lblSopt62 As System.Windows.Forms.Label
    Friend WithEvents chkObjeId2Refn As System.Windows.Forms.CheckBox
    Friend WithEvents chkRepoId2Refn As System.Windows.Forms.CheckBox
    Friend WithEvents chkSourId2Refn As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteId2Refn As System.Windows.Forms.CheckBox
    Friend WithEvents pnlRefnDel As System.Windows.Forms.Panel
    Friend WithEvents chkRefnDelId As System.Windows.Forms.CheckBox
    Friend WithEvents chkRefnCreat As System.Windows.Forms.CheckBox
    Friend WithEvents cmdStrOptAus3 As System.Windows.Forms.Button
    Friend WithEvents nudDateYear_YY As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkDateYear_YY As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelEvenType As System.Windows.Forms.CheckBox
    Friend WithEvents lblGp51Exp As System.Windows.Forms.Label
    Friend WithEvents lblXchText11 As System.Windows.Forms.Label
    Friend WithEvents chkDateQmDel As System.Windows.Forms.CheckBox
    Friend WithEvents chkSourRecNO As System.Windows.Forms.CheckBox
    Friend WithEvents lblGp515 As System.Windows.Forms.Label
    Friend WithEvents txtNeu5 As System.Windows.Forms.TextBox
    Friend WithEvents txtAlt5 As System.Windows.Forms.TextBox
    Friend WithEvents lblDateMon As System.Windows.Forms.Label
    Friend WithEvents chkDateMonD As System.Windows.Forms.CheckBox
    Friend WithEvents chkDateMonE As System.Windows.Forms.CheckBox
    Friend WithEvents chkDateVorD As System.Windows.Forms.CheckBox
    Friend WithEvents chkInsDummy As System.Windows.Forms.CheckBox
    Friend WithEvents chkMulLines As System.Windows.Forms.CheckBox
    Friend WithEvents chkTag2Uc As System.Windows.Forms.CheckBox
    Friend WithEvents chkEven2Type As System.Windows.Forms.CheckBox
    Friend WithEvents tabMovTag As System.Windows.Forms.TabPage
    Friend WithEvents lblMopt52 As System.Windows.Forms.Label
    Friend WithEvents pnlMtagLb As System.Windows.Forms.Panel
    Friend WithEvents lblMtagNamExp1 As System.Windows.Forms.Label
    Friend WithEvents lblMtagNamExp3 As System.Windows.Forms.Label

End Class
