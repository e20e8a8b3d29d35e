'! @file GedcomConverterForm.vb Gedcom Konverter
' @var PgmName Programmname
' @var sGcsdFileLoaded geladene Konversionsdatei
' @var sLngDir Verzeichnis für die Sprachdateien
' @var boDevEnv Kennzeichen für Umgebung in der das Programm läuft
' @var iMaxNrec Maximale Anzahl Indi-Datenfelder
' @var iMaxSrec Maximale Anzahl Sour-Datenfelder
' @var iMaxRrec Maximale Anzahl Repo-Datenfelder
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GedcomConverterForm
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkDatMonD As System.Windows.Forms.CheckBox
    Friend WithEvents txtNam3 As System.Windows.Forms.TextBox
    Friend WithEvents chkSplitLine As System.Windows.Forms.CheckBox
    Friend WithEvents lblSplitLine2 As System.Windows.Forms.Label
    Friend WithEvents lblSplitLine1 As System.Windows.Forms.Label
    Friend WithEvents lblNamExp6 As System.Windows.Forms.Label
    Friend WithEvents chkBuri2DeatDate As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Being a Const, this value cannot change at run time. Any branch that tests it is decided
    ''' when the code is compiled.
    ''' </summary>
    Const TestLic As Boolean = True
    Const xDat As String = "999999"
    Public Const sOldVers As String = "3.2.9"
    ''' <summary>
    ''' This is Shared, so the name is one value for the whole program and is empty (Nothing) until
    ''' assigned.
    ''' </summary>
    Public Shared PgmName As String
    Private ProjectLngDir As String
    Private ProjectAppDir As String ' Verzeichnis für Filter-Dateien
    ''' <summary>
    ''' This is ReadOnly with no initializer, so it stays Nothing unless a constructor of this class
    ''' sets it.
    ''' </summary>
    Private ReadOnly sProjEinDir As String
    Private sBaseDir As String ' Basis-Verzeichnis auf gleichem Level wie Programm-Dir
    Private sGedIniDir As String ' Gedkonfig -- Base
    Private sIniFile As String ' entspricht gcsd_file

    ''' <summary>
    ''' This is Shared, so all instances of this form, and any other class, see and overwrite the
    ''' same loaded path.
    ''' </summary>
    Public Shared sGcsdFileLoaded As String   ' Basispfad und geladene Konversionsdatei

    Private iAnzDefFiles As Integer
    Private boLoad As Boolean
    Private boIniUsrDir As Boolean
    ''' <summary>
    ''' This is Shared and Public, so any class can change the language directory that every form
    ''' instance uses.
    ''' </summary>
    Public Shared sLngDir As String
    Public Shared boDevEnv As Boolean   'Entwicklungsumgebung; Abschnitt Laden Filter-Datei
    Private sGedTxtEdit As String      ' Exe-File Texteditor im Programmverzeichnis
    Private sLogTxtEdit As String      ' Exe-File Texteditor im Programmverzeichnis
    Private sWinMergePath As String    ' windows Pfad zu WinMerge (inkl.WinMergeU.exe)
    Private sDiffMergePath As String   ' Pfad zu DiffMerge
    ' Backup-Datei-Löschtermin --> Laufzeit ab Dateisicherung
    ' (schützt Datei vor dem Löschen, auch wenn spätere Datei mit Namensänderung erstellt wird)
    Public Const iDaysSave As Integer = 360   '  360 Tage
    ''' <summary>
    ''' Byte holds only 0 to 255. Storing a TabControl SelectedIndex of -1 (no tab selected) here
    ''' would throw OverflowException.
    ''' </summary>
    Private bTabSel As Byte 'Tabulator für Speicherung
    Public Shared boQuiet As Boolean ' false = mit Progress, true = mit List Forms

    'gedcom
    Private iCntGed As Integer
    Private iCntGedN As Integer
    ' Header-Statistik
    Public Shared iCntGedO As Integer
    ''' <summary>
    ''' The header counts and character-set flags are Shared, so they carry over from one file to
    ''' the next unless reset.
    ''' </summary>
    Public Shared iCntGedT As Integer
    Public Shared boGedEinUtf8 As Boolean
    Public Shared boGedEinUtf8Tmp As Boolean
    Public Shared boGedAusUtf8 As Boolean ' ausgabe
    ''' <summary>
    ''' bCharset and bCharsConv are Bytes limited to 0 to 255. Any code that assigns an Integer to
    ''' them is converted with an overflow check.
    ''' </summary>
    Public Shared bCharset As Byte
    Public Shared bCharsConv As Byte
    Public Shared sSourSys As String
    Public Shared sCharSet As String
    Public Shared sVers As String
    Private boCodingOk As Boolean
    ''' <summary>
    ''' This is a Byte, so only values 0 to 255 can be stored.
    ''' </summary>
    Private bGedErr As Byte

    'gcsd
    ' 1. Gcsd Dim Std-Felder Max-Items
    ' so = Max-Einträge Sour, str Struktur, txt Text
    Public Const iCntTxt As Integer = 20
    ''' <summary>
    ''' Because the value is 0, an array dimensioned with this bound still has one element, index 0.
    ''' </summary>
    Public Const iCntSo As Integer = 0
    Public Const iCntStr As Integer = 83
    Public Const iCntRec As Integer = 2
    ''' <summary>
    ''' This count is a Byte, so it holds 0 to 255. With VB's default overflow checks, counting past
    ''' 255 throws OverflowException.
    ''' </summary>
    Public Shared bCntMO As Byte
    ''' <summary>
    ''' This is a Byte count limited to 0 to 255, the same as bCntMO.
    ''' </summary>
    Public Shared _moveTagCount As Byte
    Public Shared iCntGcsd As Integer '!< Anzahl der aktuellen Parameter in gcsd-Datei
    ''' <summary>
    ''' This array is Nothing until it is sized. Being Shared, it is one array for the whole
    ''' program.
    ''' </summary>
    Public Shared sTagSrch() As String
    '
    '' 2. Gcsd 1. Dim Std-Felder m u.
    Public Const iConvM As Integer = 4 '!< einzelne vom Benutzer festgelegte Strukturtypen
    Public Const iConvMG As Integer = 4 '!< einzelne vom Benutzer festgelegte Strukturtypen - Gruppe
    ''' <summary>
    ''' A ReadOnly field can only be set in its declaration or in a constructor of this class.
    ''' Without such an assignment it stays 0.
    ''' </summary>
    Private ReadOnly iConvX As Integer
    ''' <summary>
    ''' This is a Byte count limited to 0 to 255, the same as bCntMO.
    ''' </summary>
    Public Shared _exchangeTextCount As Byte
    '
    '' 3. Gcsd nötig für 'Doppel' Zutaten-Suche
    Private aRepo, aRepoSo As New ArrayList
    ''' <summary>
    ''' These two-dimensional arrays are Nothing until they are sized with ReDim. Only the last
    ''' dimension can be changed by ReDim Preserve.
    ''' </summary>
    Private sRepo(,) As String
    Private iRepo(,) As Integer
    ''' <summary>
    ''' These counts are Shared. A second conversion in the same process sees the previous values
    ''' unless they are reset.
    ''' </summary>
    Public Shared iNrec, iSrec, iRrec As Integer '!< Anzahl Indi-, Sour-, Repo-Records 
    Private boSour12, boSourNO As Boolean '!< Kennzeichen für "Sour" record type ohne Identifier  gültig nur für Gedcom 5
    Private idxSnam As Integer
    ''' <summary>
    ''' These are Private fields of the form, separate from the Shared counts iNrec, iSrec and
    ''' iRrec.
    ''' </summary>
    Private iMaxNrec, iMaxSrec, iMaxRrec As Integer '!< Maximale Anzahl der Datenfelder
    Private Const _phoneticRadix As String = "€~R€"
    Private boPhR As Boolean '!< False <Phantom_Record> bei AncestTree gefunden
    ''' <summary>
    ''' This is Shared, so its value carries over between conversions unless reset.
    ''' </summary>
    Public Shared iAnzBez As Integer '!<Anzahl gültiger Bezüge von Obje, Note, Sour
    Private iRecIdI As Integer
    Private iMaxBez As Integer 'max Anzahl zu sperrender Datensätze - Refern Obje, Note, Sour
    ''' <summary>
    ''' Both lists hold untyped Object items, so values need a cast when read.
    ''' </summary>
    Private a_Plac, a_PlacDat As New ArrayList 'Titel, indi/fam/even/deatDate als Abfragekriterien'
    ''' <summary>
    ''' This is Shared, so it is one counter for the whole program, not one per form.
    ''' </summary>
    Public Shared iRecP As Integer '!< Anzahl der aktuellen Placedat Records des aktuellen Datensatzes
    Private boMissFamX As Boolean  'Flag fehlende ID bei Fam 
    Private aRec2Rem As New ArrayList 'Datum 2 als Remark bei BIRT DEAT BURI CHR Records

    '' 4. ItemsGcsd 2. Dim
    Private iNrTagTyp As Integer '!< Anzahl der angefragten Tags für jeden RecTyp
    ''' <summary>
    ''' The value 9 is fixed when the code is compiled. Any array sized from it has indexes 0 to 9.
    ''' </summary>
    Private Const iRecMax As Integer = 9 '!< Anzahl Records insges
    Private iRecBel As Integer = 5 '!< Aktueller Record-Type
    Private iAnzN(iRecMax) As Integer '!< Anzahl der untergeordneten Tags / Record-Type
    ''' <summary>
    ''' ReadOnly fixes only which array the field refers to. Its elements can still be changed:
    ''' slots 5 to 9 take the names of user-defined records.
    ''' </summary>
    Private ReadOnly sRecN() As String = {"INDI", "FAM", "NOTE", "SOUR", "OBJE", "", "", "", "", ""} ' enthält die Tags der Records, die nur einmal gesetzt werden dürfen

    '' 5.Gcsd ZiDatenb
    Private Const iMaxAdd As Integer = 100 '!< maximale Anzahl der  Zieleinträge (TxtGrp  )
    Private sTxt As String
    ''' <summary>
    ''' This Shared array is one instance for the whole program and is Nothing until it is sized.
    ''' </summary>
    Public Shared sTxtGrp() As String

    '6. Hilfsvariable mit Filter-Angaben je Record-Type /Satzart
    Private arrFrm() As String   ' Date max 99/99/1999; 99.99.1999
    ''' <summary>
    ''' As with sRecN, ReadOnly protects only the array reference, not its contents.
    ''' </summary>
    Private ReadOnly sNoMulTag() As String '!< dürfen nicht mehrmals im Ziel-Record vorkommen
    ''' <summary>
    ''' Both arrays are Shared and stay Nothing until they are sized.
    ''' </summary>
    Public Shared sTagNoAtt(), sTag2TagY() As String '!< Tags ohne x-Attribute
    Private aRef2Del As New ArrayList '!< Ziel-Record
    ''' <summary>
    ''' Tags whose pointer values must name an existing record.
    ''' </summary>
    Private ReadOnly aTagRef As New ArrayList From {"ALIA", "ANCI", "ASSO", "CHIL", "DESI", "FAMC", "FAMS", "HUSB", "NOTE", "OBJE", "REPO", "SNOTE", "SOUR", "SUBM", "SUBN", "WIFE", "_LOC"} '!< Strukturtyp
    ' für die richtige Reihenfolge von Names und Sex - Strukturen in den Indi-Records
    Private bRtyp, iBuff, _bufferIndex As Integer  ' Record-Type ,  Anzahl der Header-Daten
    Private _firstLine As String  ' erster Struktur-Tag (name od sex) in einem Record
    ''' <summary>
    ''' Their items are untyped Objects.
    ''' </summary>
    Private aBuff, aNoteDat, aSourDat, aObjeDat, aOthrDat As New ArrayList
    ''' <summary>
    ''' This Shared array stays Nothing until it is sized, and any class can replace it.
    ''' </summary>
    Public Shared MskOld() As String  ' Suchstring im älteren String ausgefiltert
    Private _currentDataType As Byte  ' 0=BASIS; 1=BIRT; 2=DEAT; 3=BURI

    'Gedcom -File
    Private ReadOnly sTab As String = "@" & vbTab '!< Tabulator-Text
    ''' <summary>
    ''' This reader holds the input file open until it is closed or disposed. Until then, other
    ''' programs may be unable to replace or delete that file.
    ''' </summary>
    Private _inputFileReader As StreamReader '!< Gedcom-Eingabedatei
    ''' <summary>
    ''' OutputFileWriter is Shared, so the whole program has one output writer and any code that
    ''' closes it ends output for all callers. A StreamWriter buffers its text, and the last part of
    ''' the converted file is only on disk after Flush, Close or Dispose.
    ''' </summary>
    Public Shared OutputFileWriter As StreamWriter '!< Gedcom-Ausgabedatei
    ''' <summary>
    ''' This writer buffers like the others, so the result list is only complete on disk once it is
    ''' flushed or closed.
    ''' </summary>
    Private _logFileWriter As StreamWriter  '!< Gedcom-Ergebniss-Zeilendatei
    ''' <summary>
    ''' oLogFile is also a single Shared writer. It must be closed for its buffered last lines to be
    ''' written, and writing after it is closed throws ObjectDisposedException.
    ''' </summary>
    Public Shared oLogFile As StreamWriter '!< Logdatei
    Public Shared sLogFile As String
    Private sListFile As String
End Class
