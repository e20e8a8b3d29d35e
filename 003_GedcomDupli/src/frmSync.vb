Option Explicit On
Option Infer Off

Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSync
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and lays out every control field below, so it must run before
    ''' any of them is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' components stays Nothing when no designer component needs a container, hence the
            ' check before disposing it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpSyncCop As System.Windows.Forms.GroupBox
    Friend WithEvents grpShow As System.Windows.Forms.GroupBox
    Friend WithEvents cmdShowGed2 As System.Windows.Forms.Button
    Friend WithEvents cmdShowGed1 As System.Windows.Forms.Button
    Friend WithEvents cmdEditGedN2 As System.Windows.Forms.Button
    Friend WithEvents cmdEditGedN As System.Windows.Forms.Button
    Friend WithEvents cmdMark As System.Windows.Forms.Button
    Friend WithEvents grpSyncEdi As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSyncEdi_2 As System.Windows.Forms.Button
    Friend WithEvents cmdSyncEdi_1 As System.Windows.Forms.Button
    Friend WithEvents cmdTodo As System.Windows.Forms.Button
    Friend WithEvents lblF2 As System.Windows.Forms.Label
    Friend WithEvents lblF1 As System.Windows.Forms.Label
    Friend WithEvents lblI1 As System.Windows.Forms.Label
    Friend WithEvents lblI2 As System.Windows.Forms.Label
    Friend WithEvents cmdEditTodo As System.Windows.Forms.Button
    Friend WithEvents lblFontVal As System.Windows.Forms.Label

#Region " Declarations "

    Private iShow As Integer 'Anzeige Stück-Modulo
    ''' <summary>
    ''' All four flags are Boolean and Shared, so every frmSync instance and outside code read and
    ''' write the same values.
    ''' </summary>
    Public Shared boFams, boFamc, boHW, boChil As Boolean
    Private boProcI As Boolean 'true wenn INDI-Verarbeitung
    Private boChainVor As Boolean 'true wenn am Anfang der Verkettung
    'Var zum Arbeiten mit den initial zur Verfügung stehenden Dateinamen
    Private sGedFiNaN As String 'Dateiname1 (neu)
    Private sGedFiNaS As String 'Dateiname2 (alt)
    Private sGedFiNaO As String 'Dateiname Output
    'zweiter Input für Verglecih
    Private sGedFiNaN2 As String 'Dateiname1a
    Private sGedFiNaS2 As String 'Dateiname2a
    Private sGedFiNaO2 As String 'Dateiname Output
    Private sSyncFile As String 'eigene temporäre Sync-Datei
    'Var zum Arbeiten mit der letzten temporären GedFile
    Private sGedFiNaT As String 'Dateiname temporär
    Private sGedFiNaT2 As String 'Dateiname temporär
    ''' <summary>
    ''' cGedTmp starts at the character "0" rather than an empty value.
    ''' </summary>
    Private cGedTmp As Char = "0"c 'Kennung verwendete temporäre Datei
    Private iCntGed As Integer 'Fortlaufener Index GedLog-Datei
    Private iCntGedN As Integer 'Fortlaufener Index GedLog-Datei
    Private boSaveRec As Boolean 'aktuellen Satz eingegeben
    Private boSaveFile As Boolean 'was im/aus dem RecFile eingegeben
    Private boChangeRec As Boolean 'bearbeiteten Satz gespeichert
    Private boSaveSync As Boolean 'temporäre SynchFile speichern
    Private boNotAutoCopyMoveHW As Boolean 'kein automatischers Kopieren/Verschieben Heirat und Paten
    'nach "auf Bsearch sollen diese nicht mehr zur Auswahl stehen"
    Private boMsgClr As Boolean
    'Ausgeblendete, nicht gleiche AC-Records
    Private aUnUsedAC As New ArrayList
    'String-Array welches alle FAMC/FAMS Pointer enthält bzw. für die Member in die Fam
    Private ReadOnly sPtrI() As String = New String() {"1 FAMC", "1 FAMS"}
    ''' <summary>
    ''' Entries hold the GEDCOM level number and tag, as they appear at the start of a record line,
    ''' not the bare tag.
    ''' </summary>
    Private ReadOnly sPtrF() As String = New String() {"1 CHIL", "1 HUSB", "1 WIFE"}
    'String-Array welches alle Veränderungen durch Heirat/Paten/Member in neuer Fam enthält
    Private ReadOnly sPtrHWCSC() As String = New String() {"1 CHIL", "1 FAMC", "1 FAMS", "1 HUSB", "1 WIFE"}
    'String-Array welches keine Verkettung erlaubt
    Private ReadOnly sNoChain() As String = New String() {"DATE", "FILE", "NAME", "SEX "}
    'Buffer für Add/Sub-duplicateZiel
    Private aBuffDat As New ArrayList
    ''' <summary>
    ''' Each side keeps four separate ArrayLists (Dat, Id, Idx, Typ). Nothing in their types keeps
    ''' their lengths in step, so every add or remove has to touch all four.
    ''' </summary>
    Private aBuffId As New ArrayList
    Private aBuffIdx As New ArrayList
    Private aBuffTyp As New ArrayList
    Private aBuffDat2 As New ArrayList
    Private aBuffId2 As New ArrayList
    Private aBuffIdx2 As New ArrayList
    Private aBuffTyp2 As New ArrayList
    ''' <summary>
    ''' Both counters are Integer and start at 0.
    ''' </summary>
    Private iBuff, iBuff2 As Integer
    '
    Private sDatNoDu() As String = New String(5) {}
    ''' <summary>
    ''' Both arrays stay Nothing until assigned, so code that reads them before then fails.
    ''' </summary>
    Private sOri1(), sOri2() As String 'für die Datasets des temporären GEDCOM
    Private iTempGed As Integer 'Satzartlängen im temporären und neuen GEDCOM
    ''' <summary>
    ''' Seven colours, indices 0 to 6; any index into cCol must stay in that range.
    ''' </summary>
    Private ReadOnly cCol() As Color = New Color() {Color.DeepSkyBlue, Color.MediumSeaGreen, Color.Salmon, Color.Magenta, Color.Black, Color.Gray, Color.DarkViolet}
    ''' <summary>
    ''' The colours are stored as Object in ArrayLists, so reading one back needs a cast to Color.
    ''' </summary>
    Private aColI1 As New ArrayList, aColI2 As New ArrayList, aColF1 As New ArrayList, aColF2 As New ArrayList 'Farben in den Listen
    'Cursor für OpenFile
    Private boPtr As Boolean '(Start-)Pointer wurde gesetzt
    ''' <summary>
    ''' The Dispose override above only releases the component container and the base form, not
    ''' these readers and writers; whoever opens one has to close it.
    ''' </summary>
    Private oFiR As StreamReader
    Private oFiW As StreamWriter
    ''' <summary>
    ''' Shared, so one to-do writer serves every instance. Opening another before closing this one
    ''' replaces the reference and leaves the old stream open.
    ''' </summary>
    Public Shared oFiWtodo As StreamWriter
    Private oFiSyn As StreamWriter 'SynchFile
    Private oFiRtodo As StreamReader

#End Region


End Class
