' Declares the controls and the state of a Windows Forms form, with no logic of its own. The
' control fields are WithEvents, so handlers bound with Handles clauses follow whichever control
' object is assigned to each field. Many fields are Shared: every instance of the form reads and
' writes one common copy, which other code can reach as GedDup.name without a form reference. The
' remaining fields belong to a single form instance, and the constants are fixed when the program
' is compiled.
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Windows.Forms
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class GedDup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the designer's container; components added to it are disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is WithEvents, so reassigning it detaches Handles-bound handlers from the
    ''' old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents cmdAddSkipDup As System.Windows.Forms.Button
    Friend WithEvents cmdDelSelSkipDup As System.Windows.Forms.Button
    Friend WithEvents cmdDelAllSkipDup As System.Windows.Forms.Button
    Friend WithEvents txtSkipDup As System.Windows.Forms.TextBox
    Friend WithEvents lstSkipDup As System.Windows.Forms.ListBox
    Friend WithEvents rdbComp2Ged As System.Windows.Forms.RadioButton
    Friend WithEvents rdbComp1Ged As System.Windows.Forms.RadioButton
    Friend WithEvents lblOthrOpts As System.Windows.Forms.Label
    Friend WithEvents cmdEditDef As System.Windows.Forms.Button
    Friend WithEvents cmdDelDef As System.Windows.Forms.Button
    Friend WithEvents cmbDupDateComp As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDupDateTyp As System.Windows.Forms.ComboBox
    Friend WithEvents lblDupDateTyp As System.Windows.Forms.Label
    Friend WithEvents lblDupDateComp As System.Windows.Forms.Label
    Friend WithEvents chkDupDateExakt As System.Windows.Forms.CheckBox
    Friend WithEvents chkMultTagList As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutAddData As System.Windows.Forms.CheckBox
    Friend WithEvents chkHtmlLog As System.Windows.Forms.CheckBox
    Friend WithEvents lblFontVal As System.Windows.Forms.Label
    Friend WithEvents lblOptPlac As System.Windows.Forms.Label
    Friend WithEvents nudOptPlac As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlDupOnam As System.Windows.Forms.Panel
    Friend WithEvents lblDupOnamSep As System.Windows.Forms.Label
    Friend WithEvents txtDupOnamSep As System.Windows.Forms.TextBox
    Friend WithEvents lblOutPlac As System.Windows.Forms.Label
    Friend WithEvents nudOutPlac As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkUidOnly As System.Windows.Forms.CheckBox
    Friend WithEvents chkEli_Date As System.Windows.Forms.CheckBox
    Friend WithEvents cmdEditHead As Windows.Forms.Button
    Friend WithEvents cmdEditHead2 As Windows.Forms.Button

#Region "Deklarationen"
    ''' <summary>
    ''' Changing any constant requires a rebuild, and the Public ones are visible to other code
    ''' through the class name.
    ''' </summary>
    Private Const TestLic As Boolean = True
    Private Const xDat As String = "999999"
    Public Const PgmVer As String = "5.1.3"
    Public Const sOldVers As String = "4.1.4"
    Public Shared PgmName As String
    Public Const sDat0 As String = "0000.00.00"
    Public Const iDaysSave As Integer = 360
    Private sUsrDir As String
    Public Shared boDevEnv As Boolean
    Private ProjectLngDir As String
    ''' <summary>
    ''' ReadOnly with no initializer, so only a constructor of this class can set it; otherwise it
    ''' stays Nothing.
    ''' </summary>
    Private ReadOnly sProjEinDir As String
    Private sBaseDir As String
    Public Shared sGdsdFileLoaded As String
    Private iAnzDefFiles As Integer
    Private boLoad As Boolean
    Private sIniFile As String
    Private boIniUsrDir As Boolean
    ' DateiNamen
    Public Shared sLngDir As String
    Public Shared sGedTxtEdit As String
    Public Shared sLogTxtEdit As String
    Public Shared sLogFile As String
    Public Shared sLogFileH As String
    Public Shared sTodoFile As String
    Private sDupFile As String
    ''' <summary>
    ''' Starts as True, while the other Boolean fields here default to False.
    ''' </summary>
    Private boDupFile As Boolean = True
    Public Shared sDupliPath As String          ' enthält tägliches Laufverzeichnis für Log-Files
    Private boGedOk As Boolean
    Public Shared boGedErr As Boolean
    ''' <summary>
    ''' One As clause types the whole list, so all six names are Integer starting at zero, each a
    ''' single process-wide copy.
    ''' </summary>
    Public Shared iRecId, iRecId2, iRecId1, iMaxId, iAnzI, iMultiRec As Integer
    Private boFams, boFamc, boHW, boChil As Boolean
    Public Shared boIndiFam As Boolean
    Public Shared boInitFam As Boolean

    ''' <summary>
    ''' These Shared streams outlive any one form instance, so the code that opens one has to close
    ''' it, or the file stays open.
    ''' </summary>
    Public Shared oFiR As StreamReader
    Public Shared oLogFile, oLogFileH As StreamWriter
    Private oFiDup, oFiWl As StreamWriter
    Public Shared kLogA, iLogG, kLogG As Integer
    Public Shared sLog As String
    Public Shared boUidOnly As Boolean
    Public Shared boComp2Ged As Boolean
    Public Shared bComp2Ged As Integer
    ''' <summary>
    ''' As Byte, each holds only 0 through 255; assigning 300, for example, raises an
    ''' OverflowException.
    ''' </summary>
    Public Shared bDupVnTyp, bDupDateTyp, bDupDateComp As Byte
    Private bMinDat As Byte
    Private boIdOpt As Boolean
    Public Shared sIdOpt As String
    Public Shared sEliVn As String
    Public Shared sEliNn As String
    Public Shared sEliOn As String
    Public Shared iEliVn, iEliNn, iEliOn As Integer
    Public Shared boDupLog As Boolean
    Private Const sFill As String = "&nbsp;&nbsp;&nbsp;&nbsp;"
    Private iNoLicDl As Integer = 10
    '   Variables for next Gedcom
    Public Shared iMaxGd As Integer
    Public Shared iAnzGd As Integer
    ''' <summary>
    ''' A non-generic ArrayList stores its elements as Object and is Nothing until an instance is
    ''' created.
    ''' </summary>
    Private arrGedDup2 As ArrayList
    Private iShow As Integer
    Public Shared boCancel As Boolean
    Private iMaxOut As Integer
    Public Shared iNoDup As Integer
    Public Shared boAddNoDup As Boolean
    Private arrFiNaNoDup As ArrayList
    Private arrVersNoDup As ArrayList
    ''' <summary>
    ''' Declared without bounds, this array is Nothing until it is assigned or sized with ReDim.
    ''' </summary>
    Public Shared iGedDupIdx() As Integer
    Public Shared boGedDupVis As Boolean
    Public Shared boEditCancel As Boolean
    Public Shared boEditL As Boolean
    Public Shared boMarkACM As Boolean
    Public Shared boMarkACS As Boolean
    Private sListFile As String

#End Region

End Class
