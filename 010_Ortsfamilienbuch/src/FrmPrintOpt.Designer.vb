<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintOpt
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblWordExpl0 As Label
    Friend WithEvents stsPanel As StatusStrip
    Friend WithEvents tssLabel As ToolStripStatusLabel
    Friend WithEvents cmdSchliessen As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents tabWordGen As TabPage
    Friend WithEvents tabWordFnt As TabPage
    Friend WithEvents chkPrintLinkDel As CheckBox
    Friend WithEvents lblWordExpl1 As Label
    Friend WithEvents lblWordExpl2 As Label
    Friend WithEvents cmbPrintLink As ComboBox
    Friend WithEvents lblWordExpl3 As Label
    Friend WithEvents grpWordExpl As GroupBox
    Friend WithEvents grpPrintOpt As GroupBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblPrintLink As Label
    Friend WithEvents grpFontSel As GroupBox
    Friend WithEvents chkFont As CheckBox
    Friend WithEvents lblFontSel As Label
    Friend WithEvents cmdFont As Button
    Friend WithEvents grpFontEvent As GroupBox
    Friend WithEvents lblFontEvent1 As Label
    Friend WithEvents pnlFontEvent As Panel
    Friend WithEvents lblFontEvent2 As Label
    Friend WithEvents pnlMale As Panel
    Friend WithEvents rdbMalGf As RadioButton
    Friend WithEvents rdbMalGr As RadioButton
    Friend WithEvents rdbMalSf As RadioButton
    Friend WithEvents txtMale As TextBox
    Friend WithEvents pnlDia As Panel
    Friend WithEvents rdbDaGf As RadioButton
    Friend WithEvents rdbDaGr As RadioButton
    Friend WithEvents rdbDaSf As RadioButton
    Friend WithEvents txtDia As TextBox
    Friend WithEvents pnlFema As Panel
    Friend WithEvents rdbFemGf As RadioButton
    Friend WithEvents rdbFemGr As RadioButton
    Friend WithEvents rdbFemSf As RadioButton
    Friend WithEvents txtFema As TextBox
    Friend WithEvents pnlSepa As Panel
    Friend WithEvents rdbPdGf As RadioButton
    Friend WithEvents rdbPdGr As RadioButton
    Friend WithEvents rdbPdSf As RadioButton
    Friend WithEvents txtSepa As TextBox
    Friend WithEvents pnlUnkn As Panel
    Friend WithEvents rdbUnkGf As RadioButton
    Friend WithEvents rdbUnkGr As RadioButton
    Friend WithEvents rdbUnkSf As RadioButton
    Friend WithEvents txtUnkn As TextBox
    Friend WithEvents lblGenzS As Label
    Friend WithEvents pnlChr As Panel
    Friend WithEvents rdbChGf As RadioButton
    Friend WithEvents rdbChGr As RadioButton
    Friend WithEvents rdbChSf As RadioButton
    Friend WithEvents txtChr As TextBox
    Friend WithEvents pnlBuri As Panel
    Friend WithEvents rdbBuGf As RadioButton
    Friend WithEvents rdbBuGr As RadioButton
    Friend WithEvents rdbBuSf As RadioButton
    Friend WithEvents txtBuri As TextBox
    Friend WithEvents pnlPart As Panel
    Friend WithEvents rdbPmGf As RadioButton
    Friend WithEvents rdbPmGr As RadioButton
    Friend WithEvents rdbPmSf As RadioButton
    Friend WithEvents txtPart As TextBox
    Friend WithEvents pnlDiv As Panel
    Friend WithEvents rdbDiGr As RadioButton
    Friend WithEvents rdbDiGf As RadioButton
    Friend WithEvents rdbDiSf As RadioButton
    Friend WithEvents txtDiv As TextBox
    Friend WithEvents pnlBirt As Panel
    Friend WithEvents rdbBiGf As RadioButton
    Friend WithEvents rdbBiGr As RadioButton
    Friend WithEvents rdbBiSf As RadioButton
    Friend WithEvents txtBirt As TextBox
    Friend WithEvents pnlMarr As Panel
    Friend WithEvents rdbMaGr As RadioButton
    Friend WithEvents rdbMaGf As RadioButton
    Friend WithEvents rdbMaSf As RadioButton
    Friend WithEvents txtMarr As TextBox
    Friend WithEvents pnlDeat As Panel
    Friend WithEvents rdbDeGf As RadioButton
    Friend WithEvents rdbDeGr As RadioButton
    Friend WithEvents rdbDeSf As RadioButton
    Friend WithEvents txtDeat As TextBox
    Friend WithEvents lblGenzF As Label
    Friend WithEvents lblGenzP As Label
    Friend WithEvents tabWordOpt As TabPage
    Friend WithEvents grpSplitPrint As GroupBox
    Friend WithEvents pnlSplitPrint As Panel
    Friend WithEvents lblSplit9 As Label
    Friend WithEvents pnlSplit3 As Panel
    Friend WithEvents txtSplit3 As TextBox
    Friend WithEvents lblSplit3 As Label
    Friend WithEvents pnlSplit4 As Panel
    Friend WithEvents txtSplit4 As TextBox
    Friend WithEvents lblSplit4 As Label
    Friend WithEvents pnlSplit2 As Panel
    Friend WithEvents txtSplit2 As TextBox
    Friend WithEvents lblSplit2 As Label
    Friend WithEvents pnlSplit1 As Panel
    Friend WithEvents txtSplit1 As TextBox
    Friend WithEvents lblSplit1 As Label
    Friend WithEvents lblExplSplitWord As Label
    Friend WithEvents lblSplitWord As Label
    Friend WithEvents nudSplitPrint As NumericUpDown
    Friend WithEvents chkPrntSplit As CheckBox
    Friend WithEvents dlgFont As FontDialog
    Friend WithEvents cmdNeuFont As Button
    Friend WithEvents cmdNeuOpt As Button
    Friend WithEvents chkPrintDelCss As CheckBox
    Friend WithEvents lblFontZei As Label
    Friend WithEvents txtFontZei As TextBox
    Friend WithEvents picDia As PictureBox
    Friend WithEvents picDeat As PictureBox
    Friend WithEvents picChr As PictureBox
    Friend WithEvents picBuri As PictureBox
    Friend WithEvents picBirt As PictureBox
    Friend WithEvents picMale As PictureBox
    Friend WithEvents picFema As PictureBox
    Friend WithEvents picSepa As PictureBox
    Friend WithEvents picPart As PictureBox
    Friend WithEvents picDiv As PictureBox
    Friend WithEvents picMarr As PictureBox
    Friend WithEvents lblFontSize As Label
    Friend WithEvents lblFontExpl2 As Label
    Friend WithEvents lblExplSplitWord1 As Label
    Friend WithEvents pnlSplit7 As Panel
    Friend WithEvents txtSplit7 As TextBox
    Friend WithEvents lblSplit7 As Label
    Friend WithEvents pnlSplit8 As Panel
    Friend WithEvents txtSplit8 As TextBox
    Friend WithEvents lblSplit8 As Label
    Friend WithEvents pnlSplit6 As Panel
    Friend WithEvents txtSplit6 As TextBox
    Friend WithEvents lblSplit6 As Label
    Friend WithEvents pnlSplit5 As Panel
    Friend WithEvents txtSplit5 As TextBox
    Friend WithEvents lblSplit5 As Label
    Friend WithEvents tssLabelB As ToolStripStatusLabel
    Friend WithEvents lblFontExpl As Label
    Friend WithEvents pnlPrintLink As Panel
    Friend WithEvents chkHrDel As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintLfdNr As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrntTabSplit As CheckBox
    Friend WithEvents chkPrtKopfFuss As CheckBox
    Friend WithEvents chkPaddg As CheckBox
End Class
