Partial Public Class GedAna : Inherits Form

#Region "Windows Form Designer generierter Code"

    Friend WithEvents grpGedDatei As GroupBox
    Friend WithEvents cmdEditGed As Button
    Friend WithEvents cmdGedLade As Button
    Friend WithEvents txtGedDatei As TextBox
    Friend WithEvents fileLade As OpenFileDialog
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents tssLabel As ToolStripStatusLabel
    Friend WithEvents lblVersion As Label
    Friend WithEvents lblCopyR As Label
    Friend WithEvents cmdHilfe As Button
    Friend WithEvents cmdAnal As Button
    Friend WithEvents cmdSchliessen As Button
    Friend WithEvents cmdEditLog As Button
    Friend WithEvents grpAnalyOpt As GroupBox
    Friend WithEvents chkText As CheckBox
    Friend WithEvents grpSortOpt As GroupBox
    Friend WithEvents rdbTag As RadioButton
    Friend WithEvents rdbAnz As RadioButton
    Friend WithEvents cmdDelLog As Button
    Friend WithEvents cmdInfo As Button
    Friend WithEvents chkSkipSubm As CheckBox
    Friend WithEvents lstOut As ListBox
    Friend WithEvents chkType As CheckBox
    Friend WithEvents chkNoCnt As CheckBox
    Friend WithEvents grpOutOpt As GroupBox
    Friend WithEvents chkAnalyRecord As CheckBox
    Friend WithEvents chkDateListErr As CheckBox
    Friend WithEvents chkDateStrukt As CheckBox
    Friend WithEvents prbMain As ProgressBar
    Friend WithEvents grpDateOpt As GroupBox
    Friend WithEvents chkGermForm As CheckBox
    Friend WithEvents chkGermText As CheckBox
    Friend WithEvents tssLabelB As ToolStripStatusLabel
    Friend WithEvents cmdHome As Button
    Friend WithEvents chkDateListTxt As CheckBox
    Friend WithEvents ToolTip2 As ToolTip
    Friend WithEvents chkLine255 As CheckBox
    Friend WithEvents chkAPRS_Code As CheckBox
    Friend WithEvents tabBase As TabControl
    Friend WithEvents tabOptionen As TabPage
    Friend WithEvents tabOutput As TabPage
    Friend WithEvents chkReli As CheckBox
    Friend WithEvents grpSpecAnaly As GroupBox
    Friend WithEvents chkSpeChar As CheckBox
    Friend WithEvents grpMarkTag As GroupBox
    Friend WithEvents chkOfbOpt As CheckBox
    Friend WithEvents lblMarkTag1 As Label
    Friend WithEvents lblOfbOpt1 As Label
    Friend WithEvents lblMarkTag3 As Label
    Friend WithEvents lblOfbOpt2 As Label
    Friend WithEvents lblOfbOpt0 As Label
    Friend WithEvents pnlOfbOpt As Panel
    Friend WithEvents chkMarkTag As CheckBox
    Friend WithEvents pnlMarkTag As Panel
    Friend WithEvents txtOtherCode As TextBox
    Friend WithEvents chkVoid As CheckBox
    Friend WithEvents chkSkipChan As CheckBox
    Friend WithEvents chkOtherCode As CheckBox
    Friend WithEvents chkSpeCharTxt As CheckBox
    Friend WithEvents grpGasdFile As GroupBox
    Friend WithEvents cmbGasdDatei As ComboBox
#End Region

End Class
