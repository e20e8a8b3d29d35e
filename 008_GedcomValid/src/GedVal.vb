#Region " Imports "

Imports OFB_Base.Base

#End Region ' Imports
Imports System.IO
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class GedVal
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdOpt2rOnOf As System.Windows.Forms.Button
    Friend WithEvents chkSurNamMis As System.Windows.Forms.CheckBox
    Friend WithEvents rdbAny As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMult As System.Windows.Forms.RadioButton
    Friend WithEvents pnlNamSpecChar As System.Windows.Forms.Panel
    Friend WithEvents tabFile As System.Windows.Forms.TabPage
    Friend WithEvents tabOptDate As System.Windows.Forms.TabPage
    Friend WithEvents pnlFile As System.Windows.Forms.Panel
    Friend WithEvents lblNoDatInFile As System.Windows.Forms.Label
    Friend WithEvents grpNoDatDatei As System.Windows.Forms.GroupBox
    Friend WithEvents cmdNoDatShow As System.Windows.Forms.Button
    Friend WithEvents cmdClearNoDat As System.Windows.Forms.Button
    Friend WithEvents cmdNoDatSpeicher As System.Windows.Forms.Button
    Friend WithEvents txtNoDatDatei As System.Windows.Forms.TextBox
    Friend WithEvents grpDataOut As System.Windows.Forms.GroupBox
    Friend WithEvents lblDataOut As System.Windows.Forms.Label
    Friend WithEvents cmdDelRec As System.Windows.Forms.Button
    Friend WithEvents lstDataOut As System.Windows.Forms.ListBox
    Friend WithEvents grpFileKey As System.Windows.Forms.GroupBox
    Friend WithEvents rdbFileKey2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFileKey1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblFileExpl As System.Windows.Forms.Label
    Friend WithEvents cmdNoDat As System.Windows.Forms.Button
    Friend WithEvents txtEli_On As System.Windows.Forms.TextBox
    Friend WithEvents chkEli_On As System.Windows.Forms.CheckBox
    Friend WithEvents txtEli_Nn As System.Windows.Forms.TextBox
    Friend WithEvents chkEli_Nn As System.Windows.Forms.CheckBox
    Friend WithEvents lblEliSpChar As System.Windows.Forms.Label
    Friend WithEvents txtEli_Vn As System.Windows.Forms.TextBox
    Friend WithEvents txtNamText As System.Windows.Forms.TextBox
    Friend WithEvents chkNamText As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A ListBox redraws after every Add unless BeginUpdate/EndUpdate wrap the loop, which is slow
    ''' for long result lists.
    ''' </summary>
    Friend WithEvents lstOut As System.Windows.Forms.ListBox
    Friend WithEvents lstDate1 As System.Windows.Forms.ListBox
    Friend WithEvents lstDate2 As System.Windows.Forms.ListBox
    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents txtDateFrom As System.Windows.Forms.TextBox
    Friend WithEvents lblDateFrom As System.Windows.Forms.Label
    Friend WithEvents txtDateTo As System.Windows.Forms.TextBox
    Friend WithEvents lblDateTo As System.Windows.Forms.Label
    Friend WithEvents lblDateForm As System.Windows.Forms.Label
    Friend WithEvents chkDateBuriFT As System.Windows.Forms.CheckBox
    Friend WithEvents chkDateChrFT As System.Windows.Forms.CheckBox
    Friend WithEvents chkDateDeatFT As System.Windows.Forms.CheckBox
    Friend WithEvents chkDateBirtFT As System.Windows.Forms.CheckBox
    Friend WithEvents pnlDateRela As System.Windows.Forms.Panel
    Friend WithEvents rdbDateOr As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDateAnd As System.Windows.Forms.RadioButton
    Friend WithEvents lblDateRela As System.Windows.Forms.Label
    Friend WithEvents pnlDateFT As System.Windows.Forms.Panel
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents grpIdOpt As System.Windows.Forms.GroupBox
    Friend WithEvents chkIdOpt As System.Windows.Forms.CheckBox
    Friend WithEvents lblIdOpt1 As System.Windows.Forms.Label
    Friend WithEvents txtIdOpt As System.Windows.Forms.TextBox
    Friend WithEvents lblIdOpt0 As System.Windows.Forms.Label
    Friend WithEvents lblIdOpt As System.Windows.Forms.Label
    Friend WithEvents cmdDelData As System.Windows.Forms.Button
    Friend WithEvents nudDateBiMaP As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDateBiMaP As System.Windows.Forms.Label
    Friend WithEvents chkDeatOut As System.Windows.Forms.CheckBox
    Friend WithEvents chkSkipVorsatz As CheckBox
    Friend WithEvents cmdExplFc As Button
    Friend WithEvents CmdNoDatLade As Button
    Friend WithEvents chkFilePath As CheckBox
    Friend WithEvents grpWarn3 As GroupBox
    Friend WithEvents chkSkipDateErr As CheckBox
    Friend WithEvents nudDateBiBiSJ As NumericUpDown
    Friend WithEvents lblDateBiBiSJ As Label
    Friend WithEvents chkDateBiBiSJ As CheckBox

#Region " Deklarationen"
#Region " Konstante Deklarationen "

    'Modul-Allgemein

    Const TestLic As Boolean = True           'S wenn programmierte Lic.berpr.
    Const xDat As String = "999999"                             'X Valide Datei
    ''' <summary>
    ''' Public Const: any other assembly that references it embeds the string when it is built, so
    ''' that assembly must be rebuilt to see a change.
    ''' </summary>
    Public Const PgmVer As String = "5.2.0"      'S Version von GedValid
    ''' <summary>
    ''' Also a Public Const, embedded by reference in other assemblies at build time.
    ''' </summary>
    Public Const sOldVers As String = "4.2.2"  'S alte Version wird akzept.
    ''' <summary>
    ''' Shared, not Const: one value for the whole process, and assignable at run time.
    ''' </summary>
    Public Shared PgmName As String                     'S Programm-Name

    ''' <summary>
    ''' A ten-character placeholder, so an absent date still has the same length as the other dates
    ''' in this layout.
    ''' </summary>
    Public Const sDat0 As String = "0000.00.00" 'S Ersatzwert fuer leeres Datum
    ''' <summary>
    ''' 360 days is five short of a calendar year, so the interval ends a few days before the same
    ''' date a year later.
    ''' </summary>
    Public Const iDaysSave As Integer = 360     'I Tage zwischen Sicherungen
    'S            (fuer Abfrage - optional)

    Const cErsC As Char = "_"c  'S Steuerungszeichen fuer ersetzten text "_______"
    'S                  in einer Datei (Nach Datum Erkennung !!!

#End Region ' Konstante Deklarationen 
#Region " Modulweite Deklarationen "

    'Modul-Allgemein

    Private sUsrDir As String
    Private ProjectLngDir As String
    Private ProjectAppDir As String
    ''' <summary>
    ''' ReadOnly with no initializer: only a constructor of this class can assign it, and it stays
    ''' Nothing if none does.
    ''' </summary>
    Private ReadOnly sProjEinDir As String
    Private sBaseDir As String
    ''' <summary>
    ''' Shared: every instance sees the last options file loaded, whichever instance loaded it.
    ''' </summary>
    Public Shared sGvsdFileLoaded As String

    Private iAnzDefFiles As Integer         'I # of def-files
    Private boLoad As Boolean               'X load SetUp File

    ''' <summary>
    ''' Empty until set; building a path from it before then gives a path to no file.
    ''' </summary>
    Private sIniFile As String              'S INI File full name (path)
    ''' <summary>
    ''' True only when the user directory came from the INI file rather than a default.
    ''' </summary>
    Private boIniUsrDir As Boolean          'X usr-dir was read from INI file
    ''' <summary>
    ''' Shared: one value for the whole process.
    ''' </summary>
    Public Shared boDevEnv As Boolean          'X start with Development-Values
    Public Shared sLngDir As String           'S language dir
    Public Shared sGedVers As String          'S Ged-SetUp-Version
    Public Shared sGedTxtEdit As String       'S Ged-Text-Editor
    Public Shared sLogTxtEdit As String       'S Log-Text-Editor

    Private boGdzErr As Boolean             'X Error when searching GDZ-Files
    Public Shared sLogFile As String          'S Log
    Private sDateFile As String             'S Date - Name.dat File
    ''' <summary>
    ''' True only after a new date file has been created in this session.
    ''' </summary>
    Private boDateFile As Boolean           'X new Name.dat File created
    Private sValiPath As String             'S optionaler Pfad fuer
    '      Name.dat bzw. val.lang
    Public Shared bCharSet As Byte            'B Charset for Ged-File
    Public Shared sRelaRole As String         'S Relation role from Ged-File

    Private boGedOk As Boolean              'X Geds-File OK?
    ''' <summary>
    ''' Shared, so one flag serves every instance. An error set in one run stays True until code
    ''' clears it, and would otherwise mark the next file as failed.
    ''' </summary>
    Public Shared boGedErr As Boolean         'X Error in subs
    ''' <summary>
    ''' Shared counters keep their values from one validation to the next in the same process. Reset
    ''' them before reading a new file. Integer caps each count at 2,147,483,647.
    ''' </summary>
    Public Shared iRecId As Integer           'I # of INDI-Record
    Public Shared iRecId2 As Integer          'I # of INDI-Record n-te INDI
    Public Shared iRecId1 As Integer          'I # of INDI-Record  1. INDI
    Public Shared iRecFd As Integer           'I # of FAM-Record
    Public Shared iMaxId As Integer           'I # max. of INDI-Record
    Public Shared iMaxFd As Integer           'I # max. of FAM-Record
    ''' <summary>
    ''' Shared like the record counters; a count left from a previous file is added to unless it is
    ''' set back to zero.
    ''' </summary>
    Public Shared iAnzI As Integer            'I # of INDI
    Public Shared iAnzF As Integer            'I # of FAM
    ''' <summary>
    ''' Shared; without a reset the count of identical records runs on across files.
    ''' </summary>
    Public Shared iMultiRec As Integer        'I # of identical Rec.
    Private boFams As Boolean               'X INDI-Tag FAMS found
    Private boFamc As Boolean               'X INDI-Tag FAMC found
    Private boHW As Boolean                'X FAM-Tag HUSB or WIFE found
    Private boChil As Boolean               'X FAM-Tag CHIL- found
    Private boFamsDa As Boolean             'X FAMS in INDI with IA.. date
    Private boFamcDa As Boolean             'x FAMC in INDI with IA .. date
    Private boHWDa As Boolean               'X HUSB or WIFE in FAM with FA... date
    Private boChilDa As Boolean             'X CHIL in FAM with FA... date
    Public Shared boIndiFam As Boolean
    Public Shared boInitFam As Boolean

    Public Shared iRecEda As Integer          'I # of EVEN/ADDR/DATE-Record
    Public Shared iMaxEda As Integer          'I # max. of EVEN/ADDR/DATE-Record
    Public Shared iIFamx As Integer           'I # of FAMx
    Public Shared iFhwc As Integer            'I # of FHWC
    ''' <summary>
    ''' Part of the progress scaling with iLogG and kLogG. The value these produce must stay within
    ''' prbMain's Minimum..Maximum.
    ''' </summary>
    Public Shared iCntGedMax As Integer       'I # of line of factor for progressbar
    Public Shared boUtf8RW As Boolean

    ''' <summary>
    ''' Only one reader exists for the whole process. Assigning a new StreamReader drops the
    ''' reference to the old one without closing its file handle.
    ''' </summary>
    Public Shared oFiR As StreamReader      'G read-pointer to GEDCOM
    ''' <summary>
    ''' Buffered like the other writers; the date file is complete only after Close or Dispose.
    ''' </summary>
    Private oFiDate As StreamWriter         'G write-pointer to date.name file
    ''' <summary>
    ''' StreamWriter buffers its output. Log text reaches the disk only on Flush, Close or Dispose,
    ''' so an unclosed writer can lose the tail of the log.
    ''' </summary>
    Public Shared oLogFile As StreamWriter  'G write-pointer to LOG-File
    ''' <summary>
    ''' A buffered writer: the output file is complete only after Close or Dispose.
    ''' </summary>
    Private oFiW As StreamWriter            'G write-pointer to OUTPUT-File
    ''' <summary>
    ''' Buffered as well; close it before the file is read, copied or opened in an editor.
    ''' </summary>
    Private oFiWl As StreamWriter           'G write-pointer to valid FILE
    ''' <summary>
    ''' A shared limit on how many records go into a list. A value of 0 or less admits none.
    ''' </summary>
    Public Shared kLogA As Integer            'I # of records for displaying in list
    ''' <summary>
    ''' An Integer factor; if it is used as a divisor, a zero value makes integer division throw
    ''' DivideByZeroException.
    ''' </summary>
    Public Shared iLogG As Integer            'I factor for progressbar
    Public Shared kLogG As Integer            'I # of lines for progressbar
    Public Shared sLog As String              'S actual log record (multi-)
    Public Shared boLogBirtOut As Boolean     'X LOG-Outputs Birth-Info
    Public Shared boReadFam As Boolean        'X families have to be read
    Public Shared boChkDateRange As Boolean   'X Overall range of marr-date is OK
    ''' <summary>
    ''' Declared As Object, not Boolean, despite its X prefix. Until assigned it holds Nothing
    ''' rather than False, and any test on it converts the boxed value at run time.
    ''' </summary>
    Public Shared boChkMissDate As Object      'X no birth date in case of deat-date
    'X             found or vice versa
    Public Shared boChkMissDateTag As Object   'X no birth date-tag in case of  if
    'X             deat-tag found or vice versa
    Public Shared boChkMissDateI As Boolean    'X missing dates in INDI
    Public Shared boChkMissDateF As Boolean    'X missing dates in FAM
    ''' <summary>
    ''' Also As Object. It starts as Nothing, not False, and reading it as a flag relies on a
    ''' run-time conversion.
    ''' </summary>
    Public Shared boMissDatesSurn As Object   'X  check missing dates only with Surname
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until ReDim'd. Indexing it or reading Length
    ''' before that throws NullReferenceException.
    ''' </summary>
    Public Shared sArrSurn() As String        'S  array of arr-date with surnames
    ''' <summary>
    ''' Used together with sArrSurn. Keep the two in step when entries are added or removed.
    ''' </summary>
    Public Shared iSurn As Integer            'I  # of arr-date with surnames
    Public Shared sMissDateAge As String      'S ttt of non-existent date = ..age
    'S             ofrecord with same surname
    Private boIdOpt As Boolean              'S if record Id or text is in options
    Public Shared sIdOpt As String            'S Record Id or text from options
    Public Shared boMultTagI As Boolean       'X 1st of multiple INDI-tag is true
    Public Shared boMultTagF As Boolean       'X 1st of multiple FAM-tag is true
    Public Shared boMarrTagBef As Boolean     'X MARR/DIV of date is before
    'X              other date values
    Public Shared boMarrTagAft As Boolean     'X MARR/DIV of date is after
    'X              other date values
    Public Shared boMarrTypBef As Boolean     'X MARR/DIV with TYPE is before
    'X              other date values with TYPE
    Public Shared boMarrTypAft As Boolean     'X MARR/DIV with TYPE is after
    'X              other date values with TYPE
    Public Shared boMarrTag As Boolean        'X Check MARR/DIV in order
    Public Shared boMarrTyp As Boolean        'x Check MARR/DIV with TYPE in order
    Public Shared boMarrTagTyp As Boolean     'X Somme marr is before or after
    Public Shared boMarrFound As Boolean      'X Ehe found
    Public Shared boMissTagI As Boolean       'X Some INDI-tag is missing Name in list
    Public Shared boMissTagF As Boolean       'X Some INDI-tag is missing Name in list
    Public Shared boMissType As Boolean       'X Some tag TYPE is missing Date in list
    Public Shared boMissSubTag As Boolean     '-> Sub-Tag is missing
    Public Shared boSpecTag As Boolean        'X  max-days or level or missing-max
    Public Shared boMultiRec As Boolean       'X  Multiple identical record
    Public Shared boEmptyRec As Boolean       'X  Empty record found
    Public Shared sNamSpecChar As String      'S Char to be checked in NAME
    ''' <summary>
    ''' In VB.NET one As clause after a comma list gives every name that type, so all three are
    ''' String.
    ''' </summary>
    Public Shared sEliVn, sEliNn, sEliOn As String  'S Elision-Char-Lists
    ''' <summary>
    ''' All three are Integer. Each counts the characters in the list of the same suffix on the line
    ''' above.
    ''' </summary>
    Public Shared iEliVn, iEliNn, iEliOn As Integer 'I # Elision-Char-Lists
    Public Shared boSkipDateErr As Boolean    'X skip date error for BorJ (public shared because started from buildtag-routine)

    'Allgemein Strings

    Const sFill As String = "&nbsp;&nbsp;&nbsp;&nbsp;" 'S Zeichenkette zum Einruecken

    'S Strings fuer 
    'X   Messages die dann in tssLabel2 stehen:

    'S      iAnzGd:       Z1 Nach Satz Nr.:
    '       iMaxD:        Z2 DATE
    '       iAnzD:        Z3 Davon Datum:

    Public Shared iAnzGd As Integer           'I Z1 Anzahl der Sgment im iShowD. Satz
    Public Shared iMaxD As Integer            'I Z2 Max-Anzahl der Datum in dieser Datei
    Public Shared iAnzD As Integer            'I Z3 Dadvon ist dieses Datum Nummer ....
    ''' <summary>
    ''' Holds the iAnzD value shown in the status text, so the display can differ from the live
    ''' counter while it keeps changing.
    ''' </summary>
    Private iShowD As Integer               ' Sicherung der iAnzD fuer display
    ''' <summary>
    ''' Shared, so a cancel request stays set after a run ends. It has to be cleared before the next
    ''' run starts, or that run sees it at once.
    ''' </summary>
    Public Shared boCancel As Boolean         'X muss gleich vorne steheen
    ''' <summary>
    ''' Counts only dates written to the output file. It can differ from iMaxD, which counts all
    ''' dates in the file.
    ''' </summary>
    Private iMaxOut As Integer              ' # of dates in out-file

    'Modul-spezifisch


    Public Shared iNoDat As Integer           'I # of Entries in NoDat-File
    ''' <summary>
    ''' Nothing until created. Items are stored as Object, so reading a file name back needs a cast
    ''' to String.
    ''' </summary>
    Private arrFiNaNoDat As ArrayList       'A Array with Files for NoDat-Check
    ''' <summary>
    ''' Nothing until created. ArrayList stores any type, so nothing forces its entries to line up
    ''' with arrFiNaNoDat.
    ''' </summary>
    Private arrVersNoDat As ArrayList       'A Array with version number in no.dat file
    Private boAddNoDat As Boolean           'X no.Name.dat - row = ok if true

    ''' <summary>
    ''' ReadOnly fixes only the array reference; its elements can still be changed.
    ''' </summary>
    Private ReadOnly sDatFC() As String = {"10", "11", "12", "13", "14", "15", "16", "20", "21", "25", "26", "30", "31", "32", "33", "35",
                                           "38", "39", "40", "41", "45", "46", "47", "49", "50", "53", "54", "55", "56", "90", "91", "92", "93"}         'S array mit sms f. -C Date        fam

    Private sListFile As String             'S Data-Output-File

    'Modul-Anpassung
    Public Shared iFontSize As Integer        'StandardValue for Font

    ''' <summary>
    ''' Only 1 and 2 are documented. Until it is assigned it holds 0, the Byte default, which
    ''' matches neither.
    ''' </summary>
    Private bTodoSave As Byte               'B save Option 1=auto-save , 2=save-buttom
    Private iCntGedN As Integer             'I # of Records in GedNeu
    Private iCntDel As Integer              'I # of TODOs to delete in gedn-file
    Private iCntAdd As Integer              'I # of TODOs to add in gedn-file
    Private sGedFiNaN As String             'S name of GEDNEU-file
    ''' <summary>
    ''' Nothing until a New ArrayList is assigned; calling Add before that throws
    ''' NullReferenceException. Items come back as Object and need a cast.
    ''' </summary>
    Private aBuff As ArrayList              'A-Buffer for new gedn-Records
    Private sFrst As String                 'S 1. Tag of Ged-Record
    Private aTodoIid As ArrayList           'A list of INDI-records from todo-file
    Private aTodoItxt As ArrayList          'A list of text from todo-file
    Private aTodoFid As ArrayList           'A list of FAM-records from todo-file
    Private aTodoFtxt As ArrayList          'A list of text from todo-file

    ''' <summary>
    ''' True only after a backup file has been created. A second run can check it so it does not
    ''' back up twice.
    ''' </summary>
    Private boBK As Boolean                 'X Backup-File has been created

    'Colors for an entry (F=FORE, D=DATE1, D2=DATE2)
    Private cColF() As Color                'C Color for ForeColor
    ''' <summary>
    ''' Nothing until created. Entries are Object and need a cast to Color when read.
    ''' </summary>
    Private aColD1 As ArrayList            'A Array for ColorDate1
    ''' <summary>
    ''' Nothing until created; the same cast applies as for aColD1.
    ''' </summary>
    Private aColD2 As ArrayList            'A Array for ColorDate2


#End Region ' Modulweite Deklarationen
#End Region ' Deklarationen

End Class
