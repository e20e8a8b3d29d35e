' Declares the state of a Windows Forms dialog that works on GEDCOM data: its designer-created
' controls, flags and file-name fields, fixed tables of GEDCOM level-1 tag prefixes, list buffers,
' a color palette and stream handles for reading and writing files. The constructor builds the
' controls through InitializeComponent, and Dispose releases the designer's component container
' before the base form. Instance fields are created fresh for each form, but the four Shared
' Boolean flags exist once for the class and keep their values across instances.
Imports System.IO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMerge
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Dispose sits in Finally so the form's own cleanup still runs even if disposing
        ' the component container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not during
            ' finalization, and only if the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses; the controls
    ''' themselves are assigned when InitializeComponent runs.
    ''' </summary>
    Friend WithEvents rdbBasePers As System.Windows.Forms.RadioButton
    Friend WithEvents grpProcess As System.Windows.Forms.GroupBox
    Friend WithEvents grpChain As System.Windows.Forms.GroupBox
    Friend WithEvents rdbChainBefor As System.Windows.Forms.RadioButton
    Friend WithEvents rdbChainAfter As System.Windows.Forms.RadioButton
    Friend WithEvents pnlFam1 As System.Windows.Forms.Panel
    Friend WithEvents cmbFam1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFam1Sel As System.Windows.Forms.Label
    Friend WithEvents lblIndi2 As System.Windows.Forms.Label
    Friend WithEvents lblIndi1 As System.Windows.Forms.Label
    Friend WithEvents pnlFam2 As System.Windows.Forms.Panel
    Friend WithEvents cmbFam2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFam2Sel As System.Windows.Forms.Label
    Friend WithEvents lblFam1 As System.Windows.Forms.Label
    Friend WithEvents lblFam2 As System.Windows.Forms.Label
    Friend WithEvents cmdAutoCopy As System.Windows.Forms.Button
    Friend WithEvents cmdEditNeu As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssLab2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssLabIF As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdReplace As System.Windows.Forms.Button
    Friend WithEvents pnlIndiN As System.Windows.Forms.Panel
    Friend WithEvents lblIndiN1 As System.Windows.Forms.Label
    Friend WithEvents pnlFamN As System.Windows.Forms.Panel
    Friend WithEvents lblFamN1 As System.Windows.Forms.Label
    Friend WithEvents lblFamN As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents lblGedNew As System.Windows.Forms.Label
    Friend WithEvents cmdSaveFile As System.Windows.Forms.Button
    Friend WithEvents cmdEditGed As System.Windows.Forms.Button
    Friend WithEvents cmdEditLog As System.Windows.Forms.Button
    Friend WithEvents cmdMergeLog As System.Windows.Forms.Button
    Friend WithEvents cmdShowRec As System.Windows.Forms.Button
    Friend WithEvents ToolTip0 As System.Windows.Forms.ToolTip
    Friend WithEvents grpEdit As System.Windows.Forms.GroupBox
    Friend WithEvents pnlBase As System.Windows.Forms.Panel
    Friend WithEvents lblBase As System.Windows.Forms.Label
    Friend WithEvents pnlDelRec As System.Windows.Forms.Panel
    Friend WithEvents lblDelRec As System.Windows.Forms.Label
    Friend WithEvents cmdDelFam As System.Windows.Forms.Button
    Friend WithEvents cmdDelPers As System.Windows.Forms.Button
    Friend WithEvents cmdMerOpt As System.Windows.Forms.Button
    Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdGedTmp As System.Windows.Forms.Button
    Friend WithEvents cmdShowDup As System.Windows.Forms.Button
    Friend WithEvents tssLabelB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdSymbols As System.Windows.Forms.Button
    Friend WithEvents lblFontVal As System.Windows.Forms.Label

    'Attribut
    Private iShow As Integer '   Objekt-Pointer
    ''' <summary>
    ''' These four flags are Shared, so every instance, and other code through the class name, sees
    ''' one value, and that value survives closing and reopening the form.
    ''' </summary>
    Public Shared boFams As Boolean  'Kettenlinks Typ Familie?
    Public Shared boFamc As Boolean
    Public Shared boHW As Boolean
    Public Shared boChil As Boolean
    Private boProcI As Boolean  '  Gerade Personen?
    Private boSwitch As Boolean ' Person oder Familie in PnlButtons?
    Private boEnaSwitchI As Boolean '   Umschalter Personen freigeben
    Private boChainVor As Boolean
    Private sGedFiNaS As String ' Stammdaten: Quelle
    Private sGedFiNaN As String '              Arbeitskopie
    Private sGedFiNaO As String '              Original
    Private sMergeFile As String ' Merged ged
    Private sGedFiNaT As String = ""
    Private cGedTmp As Char = "0"c
    Private iCntGed As Integer
    Private iCntGedN As Integer
    Private boSaveRec As Boolean
    Private boSaveFile As Boolean
    Private boSaveMerge As Boolean
    Private boNotAutoCopyMoveHW As Boolean
    Private boMsgClr As Boolean
    ''' <summary>
    ''' Each entry is a full line prefix of level number, space and tag, so matching a GEDCOM line
    ''' against it checks both level and tag; FAMC and FAMS are the pointer lines of an individual
    ''' record.
    ''' </summary>
    Private ReadOnly sPtrI() As String = {"1 FAMC", "1 FAMS"}
    ''' <summary>
    ''' CHIL, HUSB and WIFE are the pointer lines of a family record, the counterpart of sPtrI.
    ''' </summary>
    Private ReadOnly sPtrF() As String = {"1 CHIL", "1 HUSB", "1 WIFE"}
    ''' <summary>
    ''' The union of sPtrI and sPtrF, kept in alphabetical order.
    ''' </summary>
    Private ReadOnly sPtrHWCSC() As String = {"1 CHIL", "1 FAMC", "1 FAMS", "1 HUSB", "1 WIFE"}
    ''' <summary>
    ''' Unlike the arrays above, these entries carry no level number; SEX is padded with a space so
    ''' every entry is four characters wide.
    ''' </summary>
    Private ReadOnly sChain() As String = {"DATE", "FILE", "NAME", "SEX "}
    ''' <summary>
    ''' Level-1 prefixes in alphabetical order; the list contains every entry of sPtrHWCSC plus NAME
    ''' and other tags.
    ''' </summary>
    Private ReadOnly sUnUsedAC() As String = {"1 ALIA", "1 ANCI", "1 ASSO", "1 CHAN", "1 CHIL", "1 DESI",
                                              "1 FAMC", "1 FAMS", "1 HUSB", "1 NAME", "1 SUBM", "1 WIFE"}
    ''' <summary>
    ''' Field initializers run before the constructor body, so these lists already exist, empty,
    ''' before InitializeComponent and any event handler.
    ''' </summary>
    Private aBuffDat As New ArrayList
    Private aBuffId As New ArrayList
    Private aBuffIdx As New ArrayList
    Private aBuffTyp As New ArrayList
    Private iTempGed As Integer
    Private boCallDelFam As Boolean
    Private boCalDelPers As Boolean
    Private boMoveHWC As Boolean
    Private boDelFam1Pers As Boolean
    ''' <summary>
    ''' Seven fixed colors, so valid indexes run from 0 to 6.
    ''' </summary>
    Private ReadOnly cCol() As Color = {Color.DeepSkyBlue, Color.MediumSeaGreen, Color.Salmon,
                                        Color.Magenta, Color.Black, Color.Gray, Color.DarkViolet}
    Private aColIN As New ArrayList
    Private aColI2 As New ArrayList
    Private aColFN As New ArrayList
    Private aColF2 As New ArrayList
    Private oFiR As StreamReader
    Private oFiW As StreamWriter
    Private oFiMer As StreamWriter

    ''' <summary>
    ''' InitializeComponent creates and lays out the controls declared above; they stay Nothing
    ''' until it returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
