Imports System.IO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GedSor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents: Handles clauses bind to this field. Assigning a different control here moves the
    ''' handlers to the new control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents cmdSort As System.Windows.Forms.Button
    Friend WithEvents lblCopyR As System.Windows.Forms.Label
    Friend WithEvents grpGedDatei As System.Windows.Forms.GroupBox
    Friend WithEvents lblGedNeuFile As System.Windows.Forms.Label
    Friend WithEvents lblGedNeu As System.Windows.Forms.Label
    Friend WithEvents txtGedDatei As System.Windows.Forms.TextBox
    Friend WithEvents cmdGedLade As System.Windows.Forms.Button
    Friend WithEvents cmdSchliessen As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents fileLade As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents grpOption As System.Windows.Forms.GroupBox
    Friend WithEvents chkChr As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrim As System.Windows.Forms.CheckBox
    Friend WithEvents chkSortC As System.Windows.Forms.CheckBox
    Friend WithEvents chkSortF As System.Windows.Forms.CheckBox
    Friend WithEvents cmdInfo As System.Windows.Forms.Button
    Friend WithEvents cmdEditLog As System.Windows.Forms.Button
    Friend WithEvents cmdEditGedN As System.Windows.Forms.Button
    Friend WithEvents cmdEditGed As System.Windows.Forms.Button
    Friend WithEvents tabBase As System.Windows.Forms.TabControl
    Friend WithEvents tabMeth As System.Windows.Forms.TabPage
    Friend WithEvents grpSort As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSortIrec As System.Windows.Forms.ComboBox
    Friend WithEvents chkSortIFrec As System.Windows.Forms.CheckBox
    Friend WithEvents pnlFC As System.Windows.Forms.Panel
    Friend WithEvents chkSortFtag As System.Windows.Forms.CheckBox
    Friend WithEvents chkSortItag As System.Windows.Forms.CheckBox
    Friend WithEvents chkSortMul As System.Windows.Forms.CheckBox
    Friend WithEvents tabSequ1 As System.Windows.Forms.TabPage
    Friend WithEvents prbMain As System.Windows.Forms.ProgressBar
    Friend WithEvents grpGssdDatei As System.Windows.Forms.GroupBox
    Friend WithEvents cmdGssdSpeicher As System.Windows.Forms.Button
    Friend WithEvents cmdInitGssd As System.Windows.Forms.Button
    Friend WithEvents cmdGssdLade As System.Windows.Forms.Button
    Friend WithEvents fileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents grpSortTag1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDatGrpExp As System.Windows.Forms.Label
    Friend WithEvents lblSortExp11 As System.Windows.Forms.Label
    Friend WithEvents lblDatGrp As System.Windows.Forms.Label
    Friend WithEvents cmbDatGrp As System.Windows.Forms.ComboBox
    Friend WithEvents grpDatGrp As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSrtNew As System.Windows.Forms.Button
    Friend WithEvents lstDatGrp As System.Windows.Forms.ListBox
    Friend WithEvents cmdSrtFst As System.Windows.Forms.Button
    Friend WithEvents cmdSrtLst As System.Windows.Forms.Button
    Friend WithEvents cmdSrtDwn As System.Windows.Forms.Button
    Friend WithEvents cmdSrtUp As System.Windows.Forms.Button
    Friend WithEvents chkEmpty As System.Windows.Forms.CheckBox
    Friend WithEvents lblSortExp12 As System.Windows.Forms.Label
    Friend WithEvents cmbSortFrec As System.Windows.Forms.ComboBox
    Friend WithEvents grpSortExp As System.Windows.Forms.GroupBox
    Friend WithEvents lblSortExp13 As System.Windows.Forms.Label
    Friend WithEvents lblSortExp14 As System.Windows.Forms.Label

    ''' <summary>
    ''' Private Const, so every test on TestLic is decided at compile time. The branch for False
    ''' never runs while it stays True.
    ''' </summary>
    Private Const TestLic As Boolean = True

    Private Const xDat As String = "999999"

    Const PgmVer As String = "4.1.6"
    ''' <summary>
    ''' A Public Const is visible outside the class and, like every Const, implicitly Shared.
    ''' Changing it takes effect only after a rebuild.
    ''' </summary>
    Public Const sOldVers As String = "3.2.6"

    Public Shared PgmName As String
    ''' <summary>
    ''' ReadOnly: assignable only in a field initializer or in a constructor of this class.
    ''' </summary>
    Private ReadOnly thisYear As String

    Private ProjectLngDir As String
    Private ProjectAppDir As String
    Private ReadOnly sProjEinDir As String      ' = ...\ProgOff\Program GedcomSort\4.x.y.z
    Private sBaseDir As String
    Private sGedIniDir As String
    Private sIniFile As String
    Private sGssdFileLoaded As String       ' gssd: German saved search Data
    Private iAnzDefFiles As Integer
    Private boLoad As Boolean
    Private boIniUsrDir As Boolean          ' INI File in User Profiles Directory ?
    Public Shared sLngDir As String
    Public Shared boDevEnv As Boolean

    Private sGedTxtEdit As String
    Private sLogTxtEdit As String

    Const iDaysSave As Integer = 360                ' days til next save request
    ''' <summary>
    ''' Shared, like sLngDir and boDevEnv, so setting it affects every GedSor instance for the rest
    ''' of the process.
    ''' </summary>
    Public Shared boQuiet As Boolean                ' KEIN MsgBox anzeigen depending on Ini-File
    Private sGedVers As String

    Private MshowTagI As FrmShowTag1
    Private MshowTagF As FrmShowTag1

    Private sGedFiNaO As String                     ' alte Gedcom Datei
    Private sGedFiNaM As String                     ' neue Gedcom Datei
    Private sGedFiNaT As String                     ' gefilterte neue Gedcom Datei
    Private sDatFile As String                      ' .dat File für erstellte(n) Neu/Parent Datei(en)
    Private boGdz As Boolean                        ' gezipte Ged-Datei ?
    Private boUtf8RW As Boolean                     ' Utf-8 File lesen/schreiben ?

    Private iCntGed As Integer                      ' records in aktualisierter selektierter Gedcom Datei
    Private iCntGedO As Integer                     ' records in aktualisierter original Gedcom Datei
    ''' <summary>
    ''' At 500 lines per step, a 12,345-line file takes 25 steps: 24 full ones and a last one of 345
    ''' lines.
    ''' </summary>
    Const iStep As Integer = 500                    ' number of lines read/written

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until ReDim or assignment. Indexing it
    ''' before that throws NullReferenceException.
    ''' </summary>
    Private sBuff() As String
    ''' <summary>
    ''' A Short holds at most 32767. With the default overflow checking, incrementing past that
    ''' raises OverflowException instead of wrapping.
    ''' </summary>
    Private iBuff As Short
    Private iMaxBuf As Short
    Private sFrst As String                        ' first Gedcom Tag Zeile
    Private xRef As String                         ' xRef von 0 x INDI Header
    Private cRtyp As Char                           ' Record Typ
    Private boGedErr As Boolean                     ' Fehler in Gedcom Datei ?
    Private sCharSet As String                      ' Charset
    Private bCharset As Byte                        ' Charset number

    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. Len and comparison with "" treat
    ''' Nothing like an empty string, but members such as .Length or .Trim() throw on it.
    ''' </summary>
    Private sTxt As String
    ''' <summary>
    ''' Two-dimensional array. ReDim Preserve can resize only the last dimension, so the first bound
    ''' is fixed when the array is first dimensioned. Changing it needs a plain ReDim, which
    ''' discards the contents.
    ''' </summary>
    Private sSort(,) As String
    ''' <summary>
    ''' A Short, so the record count tops out at 32767. One more raises OverflowException.
    ''' </summary>
    Private nS As Short                             ' Anzahl Sätze mit INDI, FAM, eventuell SOUR
    ''' <summary>
    ''' A Byte ranges from 0 to 255. Assigning a negative value or one above 255 throws
    ''' OverflowException.
    ''' </summary>
    Private iDmax As Byte                           ' max possible Ebenen des GEDCOM files

    Private iAnzIndi As Integer                     ' Index für INDI Anz Sätze mit gültigem Datum
    Private iAnzIndiMax As Integer                  ' INDI Anz Sätze mit gültigem Datum max
    Private iAnzSrtI As Integer                     ' Index für INDI Tabelle
    Private iAnzSrtIMax As Integer                  ' INDI Tabelle Anz Einträge max
    Private iSrtI(,) As Integer                     ' Sort table for selected entry: pos and number occurences
    Private sSrtI(,) As String                      ' Sort table for selected entry: key and number occurences
    Private iDelIndi As Integer                     ' alle INDI ohne gültiges Datum oder ohne gewählten Tag im INDI

    Private iAnzFam As Integer                      ' Index für FAM Anz Sätze mit gültigem Datum
    Private iAnzFamMax As Integer                   ' FAm Anz Sätze mit gültigem Datum max
    Private iAnzSrtF As Integer                     ' Index für FAM Tabelle
    Private iAnzSrtFMax As Integer                  ' FAM Tabelle Anz Einträge max
    Private iSrtF(,) As Integer                     ' Sort table for selected entry: pos and number occurences
    Private sSrtF(,) As String                      ' Sort table for selected entry: key and number occurences
    Private iDelFam As Integer                      ' alle FAM ohne gültiges Datum oder ohne gewählten Tag im FAM

    Private iAnzOthr As Integer                     ' Index für andere Sätze
    Private iAnzOthrMax As Integer                  ' max Anz andere Sätze
    Private iAnzSrtO As Integer                     ' Index für Tabelle andere Sätze
    Private iAnzSrtOMax As Integer                  ' Tabelle andere Sätze Anz Einträge max
    Private iSrtO(,) As Integer                     ' Sort table for selected entry: pos and number occurences
    Private sSrtO(,) As String                      ' Sort table for selected entry: key and number occurences

    Private iAnzSour As Integer                     ' Index für SOUR Anz Sätze
    Private iAnzSourMax As Integer                  ' SOUR Anz Sätze max
    Private iAnzSrtS As Integer                     ' Index für SOUR Tabelle
    Private iAnzSrtSMax As Integer                  ' Sor Tabelle Anz Einträge max
    Private iSrtS(,) As Integer                     ' Sort table for selected entry: pos and number occurences
    Private sSrtS(,) As String                      ' Sort table for selected entry: key and number occurences

    Private iAnzLoc As Integer                      ' Index für LOCT Anz Sätze
    Private iAnzLocMax As Integer                   ' LOCT Anz Sätze max
    Private iAnzSrtL As Integer                     ' Index für LOC Tabelle
    Private iAnzSrtLMax As Integer                  ' LOC Tabelle Anz Einträge max
    Private iSrtL(,) As Integer                     ' Sort table for selected entry: pos and number occurences
    Private sSrtL(,) As String                      ' Sort table for selected entry: key and number occurences

    Private iIndi(,) As Integer                     ' Indi Speicher: Tab Pos´s, Los Auf/Ab
    Private iFam(,) As Integer                      ' Fam Speicher: Tab Pos´s, Los Auf/Ab
    Private iOthr(,) As Integer                     ' Andere Speicher: Tab Pos´s, Los Auf/Ab
    Private sIndi() As String                       ' Indi Daten Speicher: Sort Name, Datum
    Private sFam() As String                        ' Fam Daten Speicher: Datum, optional Ehe/Liebe Dat.
    Private sOthr() As String                       ' Other Daten Speicher: Datum

    Private sSour() As String                       ' Source records
    Private sLoc() As String                        ' Location records

    ''' <summary>
    ''' sSrtXdat is typed Object so that it can hold an array of any rank. Every index or member
    ''' access on it is late-bound, which compiles only with Option Strict Off. A wrong rank or
    ''' bound therefore shows up only at run time, as an exception.
    ''' </summary>
    Private sSrtXdat As Object                      ' dimension: variant; (1 To 3, 1 To InxMax) As String
    ''' <summary>
    ''' ArrayList fields start as Nothing and store items as Object. Reading an element back needs a
    ''' cast, which is checked only at run time.
    ''' </summary>
    Private aSrtIid As ArrayList                    ' Indi Personen Ids auf- oder absteigend sortiert
    Private aSrtIidSo As ArrayList                  ' Indi Personen Ids auf- oder absteigend vor Sterbedat sortiert
    Private aSrtIdat As ArrayList                   ' alle INDI Datumsangaben sortiert
    Private aSrtFid As ArrayList                    ' Fam Personen Ids auf- oder absteigend sortiert
    Private aSrtFidSo As ArrayList                  ' Fam Personen Ids auf- oder absteigend vor Sterbedat sortiert
    Private aSrtFdat As ArrayList                   ' alle Fam Datumsangaben sortiert
    Private iAnzX() As Integer                      ' Anz nach INDI sortierte Datumsangaben (1) und FAM (2)

    ''' <summary>
    ''' Like sSrtXdat, this is held as Object, so element access is late-bound and checked only at
    ''' run time. Until an array is assigned it is Nothing, and indexing it then throws.
    ''' </summary>
    Private sDat0 As Object                         ' dimension: variant; (2, 8) As String
    Private sDat9 As Object                         ' dimension: variant; (2, 8) As String

    Private sSdateTag As String                     ' secondary/named/incomplete Date: null, FICT, Bef, Aft, Aug, Abt, Var, Text, From, To, Adop

    ''' <summary>
    ''' ReadOnly fixes only the array reference after construction. Its elements can still be
    ''' overwritten anywhere in the class; the same holds for sMonG and bMonG.
    ''' </summary>
    Private ReadOnly sSrtGrp() As String
    Private ReadOnly sMonG() As String
    Private ReadOnly bMonG() As Byte

    Private a1TagI As ArrayList                      ' all collected simple tag data in Indi Records (including Sort)
    Private a1TagF As ArrayList                      ' all collected simple tag data in Fam Records (including Sort)
    Private a1TagISg As ArrayList                    ' single sort Indi tag data
    Private a1TagFSg As ArrayList                    ' single sort Fam tag data
    Private a1TagIGn As ArrayList                    ' Indi tag Name data
    Private a1TagFGn As ArrayList                    ' Fam tag Name data
    Private a1TagIGg As ArrayList                    ' all collected group Indi tag data
    Private a1TagFGg As ArrayList                    ' all collected group Fam tag data
    Private bTagI As Integer
    Private bTagF As Integer
    Private bDatTyp As Integer
    Private bTagGrp As Integer

    ' FrmShowTag1.vb
    Public Shared sShow1_2IsO() As String               ' a copy of indivual Tag2 check Boxes for persistence
    ''' <summary>
    ''' Shared, like sShow1_2IsO: there is one copy for the whole process, not one per form
    ''' instance. Checkbox state kept here outlives closing the form and is seen by every instance.
    ''' </summary>
    Public Shared sShow1_2FsO() As String               ' a copy of family Tag2 check Boxes for persistence
    Private aTag1_2Is As ArrayList                    ' sort table for INDIV TAGS AND THEIR FREQUENCY
    Private aTag1_2Fs As ArrayList                    ' sort table for FAM TAGS AND THEIR FREQUENCY

    Private sFix2() As String                        ' fixierte Tags in Other Record (Ausgabe in Eigenschaften-Liste) und weitere
    Private aOth2 As ArrayList                       ' Speicher für sortierte sub tag records (Ausgabe in Ged-Datei)
    Private aOth2Tag As ArrayList                    ' Speicher für sortierte sub tags [tag/y/m/d/tag/y/m/d/.....]
    ''' <summary>
    ''' ReadOnly fixes which ArrayList this is, not its contents. Add, Remove and Clear stay allowed
    ''' after construction; the same holds for aFixSourTag1 and aFixLocTag1.
    ''' </summary>
    Private ReadOnly aFixTag2 As ArrayList           ' Speicher für fixierten sub Tag
    Private iLvl2Cnt As Integer                     ' Anz sub tag level 2 found

    Private sFixSour() As String                     ' fixierte Tags in Sour Record (Ausgabe in Eigenschaften-Liste)
    Private aOthSour As ArrayList                    ' Speicher für sortierte sub tags [tag/y/m/d/tag/y/m/d/.....]
    Private aOthSourTag As ArrayList                 ' Speicher für sortierte sub tags [tag/y/m/d/tag/y/m/d/.....]
    Private ReadOnly aFixSourTag1 As ArrayList       ' Speicher für fixierten sub Tag

    Private sFixLoc() As String                      ' fixierte Tags in Loc Record (Ausgabe in Eigenschaften-Liste)
    Private aOthLoc As ArrayList                     ' Speicher für sortierte sub tags [tag/y/m/d/tag/y/m/d/.....]
    Private aOthLocTag As ArrayList                  ' Speicher für sortierte sub tags [tag/y/m/d/tag/y/m/d/.....]
    Private ReadOnly aFixLocTag1 As ArrayList        ' Speicher für fixierten

    Private sOutS() As String
    Private sOutL() As String
    Private aOthS As ArrayList                       ' Speicher für Source records
    Private aOthL As ArrayList                       ' Speicher für Location records

    Private sOutI() As String
    Private sOutF() As String
    Private Const bFixI As Byte = 5                             ' in Indi Record festgestellte Anzahl Tags (ID, Name, Sex, AFN, RIN, CHAN, DATE, TIME)
    Private Const bFixF As Byte = 5                             ' in Fam Record festgestellte Anzahl Tags (ID, Husb, Wife, CHAN, DATE, TIME)
    Private sFixI() As String                                   ' fixierte Tags in Indi Record (Ausgabe in Eigenschaften-Liste)
    Private sFixF() As String                                   ' fixierte Tags in Fam Record (Ausgabe in Eigenschaften-Liste)
    Private ReadOnly sFixTagI() As String                       ' die fest erwarteten Tags eines Indi Records
    Private ReadOnly sFixTagF() As String                       ' die fest erwarteten Tags eines Fam Records
    Private aOthI As ArrayList                                  ' Speicher für andere Tags in Indi Records und Ausgabe in Gedcom Datei
    Private aOthF As ArrayList                                  ' Speicher für andere Tags in Fam Records und Ausgabe in Gedcom Datei
    Private idxAddrI As Integer
    Private idxAddrF As Integer
    Private ReadOnly sAddrTags() As String
    Private bAnzLiBo As Integer
    ''' <summary>
    ''' VB array bounds are inclusive, so an array dimensioned with bStyp as its upper bound has
    ''' eight slots, 0 through 7.
    ''' </summary>
    Private Const bStyp As Byte = 7                             ' es stehen uns 7 Sortierebenen zur Verfügung
    Private boStyp() As Boolean                                 ' Sortierebene(n) gewählt ?
    Private boSrtRecIF As Boolean                               ' SortRecord Indi und Fam reservieren ?
    Private boSrtTagI As Boolean                                ' IndiTag zum sortieren reservieren ?
    Private boSrtTagF As Boolean                                ' FamTag zum sortieren reservieren ?
    Private boSrtRecS As Boolean                                ' Sort Record reserveiren ?
    Private boSrtRecL As Boolean                                ' PLAC Record reservieren?
    Private boSrtTagS As Boolean                                ' SOUR Tag sortieren ?
    Private boSrtTagL As Boolean                                ' Optionen Tag sortieren ?
    Private boSrtTag2 As Boolean                                ' IndiTag2 zum sortieren reservieren ?
    Private boSrtTag2I As Boolean                               ' IndiTag2 zum sortieren reservieren ?
    Private boSrtTag2F As Boolean                               ' IndiTag2 zum sortieren reservieren ?

    ''' <summary>
    ''' A StreamReader keeps its file open until Close or Dispose. Until then Windows refuses other
    ''' attempts to write or delete that file.
    ''' </summary>
    Private oFiR As StreamReader                                      ' Input File Reader alte Gedcom Datei
    Private oFiRt As StreamReader                                      ' Text-Datei alte Gedcom Datei
    ''' <summary>
    ''' Writers buffer text, so lines reach the file only on Flush, Close or Dispose. A writer left
    ''' unclosed leaves its output file short of its last lines.
    ''' </summary>
    Private oFiW As StreamWriter                                      ' Output File Writer neue Gedcom Datei
    Private oFiWt As StreamWriter                                      ' Text-Datei neue Gedcom Datei

    Private sLogFile As String
    ''' <summary>
    ''' The same buffering applies to the log: entries written just before a failure are lost unless
    ''' the writer is flushed or closed.
    ''' </summary>
    Private oLogFile As StreamWriter
    Private iLogD As Integer

    Private arrFrm() As String                                  ' strings found in form   'SPK
    ''' <summary>
    ''' Dimensioned with MskMaxS as upper bound, an array gets ten slots, 0 through 9.
    ''' </summary>
    Const MskMaxS As Integer = 9                                ' maximale Masken/Pointer Anzahl
    Private MskOldS() As String                                 ' old mask
    Private MskNewS() As String                                 ' new mask

    Private iCntGedMax As Integer                               ' records in alter original Gedcom Datei to save again
    Private boLoadFrm As Boolean                                ' wenn ein ShowSort...  Form aufgerufen ist
    Private boReadGed As Boolean                                ' open GedFiNaO and GedFiNaT
    Private boInit As Boolean                                   ' New initial GedFiNa'n with Rite

    Private aDateListTxt As ArrayList                           ' used in ShowSearchDateSub
    Private iDateListTxt As Integer                             ' pointer in DateList
    Private boCancel As Boolean                                 ' Prevent exit while allways e.g. Enter received twice....
End Class
