' Holds the state of a Windows Forms form. It declares constants, Shared fields, private
' per-instance fields, and WithEvents references to the form's controls. Shared fields exist once
' per process, so every instance of the form, and any code using the class name, reads and writes
' the same copy. Instance fields and control references belong to each form object separately.
' Option Strict Off permits late binding and implicit narrowing conversions in this class, so type
' mismatches show up at run time instead of compile time.
Option Strict Off

Imports System.IO
Imports BRARERIX_Base

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GedList

    Inherits System.Windows.Forms.Form

#Region "Objekt-Definitionen"

    ''' <summary>
    ''' As a Const, its value is fixed when the code is compiled, and any test on it is decided at
    ''' compile time, so changing it needs a rebuild.
    ''' </summary>
    Private Const TestLic As Boolean = True
    Private Const xDat As String = "999999"

    Public Shared PgmName As String

    ''' <summary>
    ''' Public Const values are copied into every caller at compile time, so code compiled against
    ''' an older value keeps that value until it is rebuilt.
    ''' </summary>
    Public Const sOldVers As String = "1.1.2"

    ''' <summary>
    ''' Like every Shared String here, this is Nothing until code assigns it, and it is the same
    ''' value for every instance of the form.
    ''' </summary>
    Public Shared sOutPath As String ' Pfad Ausgabedatei
    Public Shared sOutFiNa As String ' Name     Ausgabedatei
    Public Shared sGlsdFileLoaded As String
    ''' <summary>
    ''' This is an instance field, so each form object keeps its own count, and it starts at 0.
    ''' </summary>
    Private iAnzDefFiles As Int32

    Private boIniUsrDir As Boolean
    Public Shared boDevEnv As Boolean

    Public Shared sLngDir As String
    Private sGedTxtEdit As String
    Private sLogTxtEdit As String

    ''' <summary>
    ''' It defaults to Date's minimum value until assigned, so an unset field compares earlier than
    ''' any real date.
    ''' </summary>
    Public Shared tSaveO As Date
    ''' <summary>
    ''' It is a public constant of 360, compiled into any code that reads it.
    ''' </summary>
    Public Const iDaysSave As Int32 = 360
    ''' <summary>
    ''' DateTime and VB's Date are the same type, so this field can be compared directly with
    ''' tSaveO.
    ''' </summary>
    Public Shared dGxpdFileTime As DateTime

    Public Shared boQuiet As Boolean

    Public Shared sGedVers As String
    Public Shared sRelaRole As String

    Private sIniFile As String
    ''' <summary>
    ''' These private constants are fixed at compile time: 500 and 27.
    ''' </summary>
    Private Const iMaxProb As Int32 = 500
    Private Const MskMaxS As Int32 = 27
    ''' <summary>
    ''' A StreamWriter buffers its output, so text reaches the file only after Flush, Close or
    ''' Dispose is called; a writer left open keeps the file locked.
    ''' </summary>
    Private oFiW As System.IO.StreamWriter
    Private oFiWl As System.IO.StreamWriter
    ''' <summary>
    ''' A Byte holds 0 to 255, so assigning a larger value raises an OverflowException, because VB
    ''' checks integer conversions by default.
    ''' </summary>
    Public Shared bCharSet As Byte
    Public Shared iCntGedMax As Int32
    Private boMedFld As Boolean
    Public Shared boUtf8RW As Boolean

    ''' <summary>
    ''' The Shared Boolean flags from here down to boSoSel all start False and are shared across
    ''' every instance of the form.
    ''' </summary>
    Public Shared boChild As Boolean
    Public Shared boParent As Boolean
    Public Shared boVorF As Boolean
    Public Shared boNachK As Boolean
    Public Shared boVN As Boolean
    Public Shared boPartner As Boolean
    Public Shared boAsso As Boolean
    Public Shared boAlia As Boolean
    Public Shared boAgeDm As Boolean
    Public Shared boAliaDef As Boolean
    Public Shared boElternU As Boolean
    Public Shared boNebEltU As Boolean
    Public Shared boNebEltA As Boolean
    Public Shared boNebEltP As Boolean
    Public Shared boNebEltS As Boolean
    Public Shared boNoSel As Boolean
    Public Shared boSoSel As Boolean

    ''' <summary>
    ''' An array field declared without bounds is Nothing until ReDim sizes it, so indexing it
    ''' before that throws a NullReferenceException.
    ''' </summary>
    Private boFnd() As Boolean
    Private bOrtZus As Byte
    Private bOzPer As Byte
    Public Shared sOrtFilt As String
    Public Shared bAssoMeth As Byte
    Public Shared sAssoTag As String

    ' PersId- und Ort-Selection
    Private boSelPlac As Boolean ' Ort zum Suchen angegeben
    Public Shared boOrtNamInc As Boolean
    ''' <summary>
    ''' This stays Nothing until it is dimensioned or assigned, in the same way as boFnd.
    ''' </summary>
    Private sArrOrt() As String
    Private iAnzO As Int32
    Private boSelIndi As Boolean

    Public Shared boPaNoErr As Boolean

    ''' <summary>
    ''' It is Shared, so one maximum index is seen by all code that uses the class.
    ''' </summary>
    Public Shared iIdxFmax As Int32

    ' ggf. weitere Kriterien
    Public Shared boSelZus As Boolean
    Private iZusIdxFmax As Int32
    Public Shared boZusNoErr As Boolean

    Private boSelSpez As Boolean
    Private boAll As Boolean
    Private boAllPers As Boolean

    ' Ged-Indi
    Public Const bsDaI As Int32 = 50

    ''' <summary>
    ''' These Int32 constants are fixed at compile time and, being Public, are inlined into
    ''' referencing code.
    ''' </summary>
    Public Const bboDaI As Int32 = 4
    Public Const bboDaF As Int32 = 4

    Public Const bbDaI As Int32 = 4

    Public Const bbDaF As Int32 = 2

    ''' <summary>
    ''' The Shared counters from here on start at 0. VB checks integer overflow by default, so
    ''' incrementing one past 2,147,483,647 throws an OverflowException instead of wrapping.
    ''' </summary>
    Public Shared boGedErr As Boolean
    Public Shared iRecId As Int32
    Public Shared iRecFd As Int32
    Public Shared iCntGed As Int32
    ''' <summary>
    ''' Despite the b prefix, this is an Int32 constant with the value 9.
    ''' </summary>
    Public Const bOut As Int32 = 9
    Public Shared iOutIdxMax As Int32
    Private boSelOut As Boolean
    Public Shared iAnzP As Int32
    Public Shared iAnzI As Int32
    Public Shared iAnzE As Int32
    Public Shared iAnzAr As Int32
    Public Shared iAnzLr As Int32
    Public Shared iAnzNr As Int32
    Public Shared iAnzOr As Int32
    Public Shared iAnzRr As Int32
    Public Shared iAnzSr As Int32

    Public Shared iLogG As Int32
    Public Shared kLogG As Int32
    Public Shared boAusCanc As Boolean
    Private boSrtAusOk As Boolean
    ''' <summary>
    ''' Int16 holds -32768 to 32767. With Option Strict Off, assigning an Int32 such as 40000
    ''' compiles but fails at run time with an OverflowException.
    ''' </summary>
    Public Shared bProbSrtIdx As Int16
    Public Shared i1ResnEliI As Int32
    Public Shared i1ResnEliF As Int32
    Public Shared i2ResnEli As Int32
    Public Shared boResnEli As Boolean
    Public Shared boResnNote As Boolean

    ''' <summary>
    ''' This is a Byte instance field, so it is limited to 0 to 255 and is separate for each form
    ''' object.
    ''' </summary>
    Private bStdFocus As Byte
    Private sListFile As String

#End Region

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control field visible throughout the assembly. WithEvents lets Handles
    ''' clauses bind to the control's events. Assigning a different control to such a field detaches
    ''' those handlers from the old one and attaches them to the new one.
    ''' </summary>
    Friend WithEvents lblExplGen As System.Windows.Forms.Label
    Friend WithEvents lblGedDatei As System.Windows.Forms.Label
    ''' <summary>
    ''' Like every control field, this is Nothing until a control object is assigned, so touching it
    ''' earlier throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents pnlGxpd As System.Windows.Forms.Panel
    Friend WithEvents lblGxpdFile As System.Windows.Forms.Label
    Friend WithEvents cmdGxpdLade As System.Windows.Forms.Button
    Friend WithEvents txtGxpdDatei As System.Windows.Forms.TextBox
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
    Friend WithEvents grpOut As System.Windows.Forms.GroupBox
    Friend WithEvents chkOut As System.Windows.Forms.CheckBox
    Friend WithEvents cmdEditList As System.Windows.Forms.Button
    Friend WithEvents chkParent As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOptOff As System.Windows.Forms.Button
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal. With Option Strict Off, assigning it to an Int32 converts
    ''' implicitly with banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend WithEvents nudGeneratVorF As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGeneratVorF As System.Windows.Forms.Label
    Friend WithEvents pnlGeneratVorF As System.Windows.Forms.Panel
    Friend WithEvents chkOutLen As System.Windows.Forms.CheckBox
    Friend WithEvents tabContMain As System.Windows.Forms.TabControl
    ''' <summary>
    ''' tabMainLst and tabMainList, declared further down, are two separate TabPage fields despite
    ''' their similar names.
    ''' </summary>
    Friend WithEvents tabMainLst As System.Windows.Forms.TabPage
    Friend WithEvents tabContBasis As System.Windows.Forms.TabControl
    Friend WithEvents tabPers As System.Windows.Forms.TabPage
    Friend WithEvents tabLoc As System.Windows.Forms.TabPage
    Friend WithEvents tabOpt As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 when no item is selected, so reading Items at that index
    ''' would fail.
    ''' </summary>
    Friend WithEvents cmbGlsdDatei As System.Windows.Forms.ComboBox
    Friend WithEvents tssLabelB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents grpAnceDesc As System.Windows.Forms.GroupBox
    Friend WithEvents lblWarn As System.Windows.Forms.Label
    ''' <summary>
    ''' Its Value stays within the control's Minimum and Maximum; setting a value outside that range
    ''' throws an ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents nudWarn As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlGeneratNachK As System.Windows.Forms.Panel
    Friend WithEvents nudGeneratNachK As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGeneratNachK As System.Windows.Forms.Label
    ''' <summary>
    ''' The CheckBox fields here expose Checked as a Boolean, and their CheckedChanged event can be
    ''' handled through WithEvents.
    ''' </summary>
    Friend WithEvents chkDateListTxt As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtResiF As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrtResiI As System.Windows.Forms.CheckBox
    Friend WithEvents chkResnLock As System.Windows.Forms.CheckBox
    Friend WithEvents chkResnPriv As System.Windows.Forms.CheckBox
    Friend WithEvents chkResnConf As System.Windows.Forms.CheckBox
    Friend WithEvents grpOutRed As System.Windows.Forms.GroupBox
    Friend WithEvents lblResn As System.Windows.Forms.Label
    Friend WithEvents grpDateIn As System.Windows.Forms.GroupBox
    Friend WithEvents chkDateInD As System.Windows.Forms.CheckBox
    Friend WithEvents lblDateIn As System.Windows.Forms.Label
    ''' <summary>
    ''' This TabPage field is separate from tabMainLst, declared earlier.
    ''' </summary>
    Friend WithEvents tabMainList As System.Windows.Forms.TabPage
    Friend WithEvents chkDateInY As System.Windows.Forms.CheckBox
    Friend WithEvents chkDateInM As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSrt As System.Windows.Forms.ComboBox
    Friend WithEvents lblSrt As System.Windows.Forms.Label
    Friend WithEvents pnlWarn As System.Windows.Forms.Panel
    Friend WithEvents tabContList As System.Windows.Forms.TabControl
    Friend WithEvents tabListOutDef As System.Windows.Forms.TabPage
    Friend WithEvents tabListOut As System.Windows.Forms.TabPage
    Friend WithEvents tabAddSel As System.Windows.Forms.TabPage
    Friend WithEvents grpSelDat As System.Windows.Forms.GroupBox
    Friend WithEvents cmdLoeSelAll As System.Windows.Forms.Button
    ''' <summary>
    ''' These TextBox fields expose Text as a String; with Option Strict Off, assigning it to a
    ''' numeric variable compiles but throws an InvalidCastException when the text is not a number.
    ''' </summary>
    Friend WithEvents txtSelT5B As System.Windows.Forms.TextBox
    Friend WithEvents txtSelT52 As System.Windows.Forms.TextBox
    Friend WithEvents txtSelT51 As System.Windows.Forms.TextBox
    Friend WithEvents txtSelT6B As System.Windows.Forms.TextBox
    Friend WithEvents txtSelT61 As System.Windows.Forms.TextBox
    Friend WithEvents txtSelT62 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddT32 As System.Windows.Forms.TextBox
    Friend WithEvents pnlAdd2 As System.Windows.Forms.Panel
    Friend WithEvents txtAddT23 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddT2T As System.Windows.Forms.TextBox
    Friend WithEvents txtAddT21 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddT22 As System.Windows.Forms.TextBox
    Friend WithEvents pnlAdd1 As System.Windows.Forms.Panel
    Friend WithEvents txtAddT1T As System.Windows.Forms.TextBox
    Friend WithEvents txtAddT13 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddT12 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddT11 As System.Windows.Forms.TextBox
    Friend WithEvents cmbAdd3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAddIF As System.Windows.Forms.Label
    Friend WithEvents cmbAdd2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAdd1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdExplAdd As System.Windows.Forms.Button
    Friend WithEvents lblAdd2N As System.Windows.Forms.Label
    Friend WithEvents lblAdd3N As System.Windows.Forms.Label
    Friend WithEvents lblAdd1N As System.Windows.Forms.Label
    Friend WithEvents lblAddSel As System.Windows.Forms.Label
    Friend WithEvents lblAddT3 As System.Windows.Forms.Label
    Friend WithEvents lblAddTT As System.Windows.Forms.Label
    Friend WithEvents lblAddT1 As System.Windows.Forms.Label
    Friend WithEvents lblAddT2 As System.Windows.Forms.Label
    Friend WithEvents lblAdd4N As System.Windows.Forms.Label
    Friend WithEvents cmdAdd4 As System.Windows.Forms.Button
    Friend WithEvents pnlAdd4 As System.Windows.Forms.Panel
    Friend WithEvents txtAddT43 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddT4T As System.Windows.Forms.TextBox
    Friend WithEvents txtAddT41 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddT42 As System.Windows.Forms.TextBox
    Friend WithEvents cmbAdd4 As System.Windows.Forms.ComboBox
    Friend WithEvents grpLogik As System.Windows.Forms.GroupBox
    Friend WithEvents lblF4 As System.Windows.Forms.Label
    Friend WithEvents lblF5 As System.Windows.Forms.Label
    Friend WithEvents lblF6 As System.Windows.Forms.Label
    Friend WithEvents cmdLoeB1 As System.Windows.Forms.Button
    Friend WithEvents cmdLoeB2 As System.Windows.Forms.Button
    ''' <summary>
    ''' cmdLoeB0, cmdLoeB1 and cmdLoeB2 are separate buttons, so each Click needs its own handler or
    ''' a Handles clause listing all of them.
    ''' </summary>
    Friend WithEvents cmdLoeB0 As System.Windows.Forms.Button
    Friend WithEvents lblWv As System.Windows.Forms.Label
    Friend WithEvents lblW2 As System.Windows.Forms.Label
    Friend WithEvents lblW1 As System.Windows.Forms.Label
    Friend WithEvents lblWe2 As System.Windows.Forms.Label
    Friend WithEvents lblWe1 As System.Windows.Forms.Label
    Friend WithEvents lblWe0 As System.Windows.Forms.Label
    ''' <summary>
    ''' The combo boxes cmbW11 through cmbW22 and cmbWv0 through cmbWv2 each keep their own
    ''' selection; SelectedIndex is -1 on any that has no item chosen.
    ''' </summary>
    Friend WithEvents cmbW22 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW21 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW20 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWv2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW12 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWv1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbW11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWv0 As System.Windows.Forms.ComboBox
    Friend WithEvents chkSupEmptLin As System.Windows.Forms.CheckBox
    Friend WithEvents lblVerknOZP As System.Windows.Forms.Label
    Friend WithEvents lblVerknOZ As System.Windows.Forms.Label
    Friend WithEvents grpAuswahl As System.Windows.Forms.GroupBox
    Friend WithEvents lblAuswZusatz As System.Windows.Forms.Label
    Friend WithEvents lblAuswOrt As System.Windows.Forms.Label
    Friend WithEvents lblPaRmk2 As System.Windows.Forms.Label
    Friend WithEvents lblPaRmk3 As System.Windows.Forms.Label
    Friend WithEvents lblOptPlac As System.Windows.Forms.Label
    ''' <summary>
    ''' As with nudWarn, reading Value yields a Decimal that narrows implicitly under Option Strict
    ''' Off.
    ''' </summary>
    Friend WithEvents nudOptPlac As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkPrepDate As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPrepPlac As System.Windows.Forms.ComboBox
    Friend WithEvents chkPrepPlac As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This is the last control field. Like the others it is Nothing until assigned, and its Click
    ''' event can be bound through WithEvents.
    ''' </summary>
    Friend WithEvents cmdEditHead As System.Windows.Forms.Button

End Class
