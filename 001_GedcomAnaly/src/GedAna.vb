Option Explicit On
Option Strict On

Imports System.IO
Imports System.Collections

Imports OFB_Base
Imports System.ComponentModel

#Disable Warning IDE1006 'Benennungsstile: Auffälliger Name für ein Namespace-Element.
#Enable Warning IDE1006 'Benennungsstile: Auffälliger Name für ein Namespace-Element.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

    'Windows Form Designer
    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdGasdSpeicher As System.Windows.Forms.Button
    Friend WithEvents cmdInitGasd As System.Windows.Forms.Button
    Friend WithEvents cmdGasdLade As System.Windows.Forms.Button
    Friend WithEvents fileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtRecId As System.Windows.Forms.TextBox
    Friend WithEvents chkRecId As System.Windows.Forms.CheckBox
    Friend WithEvents tabMark As System.Windows.Forms.TabPage
    Friend WithEvents grpOthOpt As System.Windows.Forms.GroupBox
    Friend WithEvents chkAnonym As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpitzKlam As System.Windows.Forms.CheckBox
    Friend WithEvents chkEntity As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutTag As System.Windows.Forms.CheckBox
    Friend WithEvents pnlMarkGedL As System.Windows.Forms.Panel
    Friend WithEvents lblMarkGedL1 As System.Windows.Forms.Label
    Friend WithEvents chkMarkGedL As System.Windows.Forms.CheckBox
    Friend WithEvents lblMarkTag2 As System.Windows.Forms.Label
    Friend WithEvents chkSkipHead As System.Windows.Forms.CheckBox
    Friend WithEvents pnlMarkCode As System.Windows.Forms.Panel
    Friend WithEvents lblMarkCode1 As System.Windows.Forms.Label
    Friend WithEvents chkMarkCode As System.Windows.Forms.CheckBox
    Friend WithEvents lblMarkGedL2 As System.Windows.Forms.Label
    Friend WithEvents cmdMark As System.Windows.Forms.Button
    Friend WithEvents grpMarkScrnOpt As System.Windows.Forms.GroupBox
    Friend WithEvents pnlMarkScrnOpt As System.Windows.Forms.Panel
    Friend WithEvents rdbMarkUsed As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMarkAll As System.Windows.Forms.RadioButton
    Friend WithEvents cmdMark1 As System.Windows.Forms.Button
    Friend WithEvents chkAgeNoCheck As System.Windows.Forms.CheckBox
    Friend WithEvents chk55 As System.Windows.Forms.CheckBox
    Friend WithEvents txtSkipTag As System.Windows.Forms.TextBox
    Friend WithEvents chkSkipTag As System.Windows.Forms.CheckBox
    Friend WithEvents chkHttpFtp As System.Windows.Forms.CheckBox
    Friend WithEvents chkRoleNoCheck As System.Windows.Forms.CheckBox
    Friend WithEvents chkWord60 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGedVers As System.Windows.Forms.Label
    Friend WithEvents lblGedVers1 As System.Windows.Forms.Label
    Friend WithEvents chkRelaRole As System.Windows.Forms.CheckBox
    Friend WithEvents chkCodeCase As System.Windows.Forms.CheckBox
    Friend WithEvents cmdEditHead As System.Windows.Forms.Button
    Friend WithEvents chk2Years As System.Windows.Forms.CheckBox
    Friend WithEvents chkLatiLongNoCheck As System.Windows.Forms.CheckBox
    Friend WithEvents lblNoCheck As System.Windows.Forms.Label

#Region "Modul / Klassenvariable, Konstante"
    Private Const TestLic As Boolean = True
    Private Const xDat As String = "999999"

    Private Const PgmVer As String = "4.1.7"    'Programm-Version
    ''' <summary>
    ''' A Public Const is copied into every assembly that reads it at compile time, so changing it
    ''' needs those assemblies rebuilt too.
    ''' </summary>
    Public Const sOldVers As String = "2.1.1"
    ''' <summary>
    ''' This is Shared and not Const, so it gets its value at runtime, and every GedAna instance
    ''' sees the same value.
    ''' </summary>
    Public Shared PgmName As String   '= Programm-Name
    Private Const iDaysSave As Integer = 360

    Private sGasdFileLoaded As String
    ' = Dateiname GASD-Datei für Codetexte
    Private iAnzDefFiles As Integer 'KARTEN-Suche im *.ini
    Private sIniFile As String
    Private boIniUsrDir As Boolean '= IniSchreib: Usr=True Install=False
    ''' <summary>
    ''' Shared Booleans start as False and keep whatever value was last set for the whole process,
    ''' across all form instances.
    ''' </summary>
    Public Shared boDevEnv As Boolean '= False Entwicklungsumgebung: True
    Public Shared sLngDir As String '$ServerSatzart / Namenszusätze
    Public Shared sGedVers As String '= Versionsnummer: Gedcom-String im Kopfsatz: 1 GEDC 2 VERS: (5.5.1)
    Public Shared boGedVers7 As String '= Versionsnummer: Gedcom-String im Kopfsatz: 1 GEDC 2 VERS: (5.5.1)
    Private sGedTxtEdit As String '= Editor für Ged / Log
    Private sLogTxtEdit As String '= Editor für Ged / Log
    Private boQuiet As Boolean '= alle Meldungen unterdrücken
    ''' <summary>
    ''' These Shared counters are not cleared between analyses by their declaration, so any reset
    ''' before a new run has to be done explicitly or the totals add up.
    ''' </summary>
    Public Shared iCntGed As Integer
    Public Shared iCntGedO As Integer
    Public Shared boGedErr As Boolean
    Private sLogFile As String '= Log/Listenausgabedatei
    ''' <summary>
    ''' StreamWriter buffers its output; until it is flushed or closed, the last lines are missing
    ''' from the log file and the file stays open.
    ''' </summary>
    Private oLogFile As StreamWriter
    Public Shared iRecBel As Integer '= Gesamtanzahl Records
    Public Shared iTagRec As Integer '= Anzahl TAGS der Records
    Public Shared iTagRecH As Integer '= Anzahl TAGS der Header, Submitter-Records
    Public Shared iTagRecs As Integer '= Anzahl TAGS der Records
    Public Shared sRecN As String()
    Public Shared maxTagR As Integer '= Anzahl Typen TAGS der Records: INDI SOUR NOTE OBJE REPO FAM SUBM
    Public Shared maxTagRs As Integer '= Anzahl Typen TAGS der Records: INDI SOUR NOTE OBJE REPO FAM SUBM
    Public Shared iLogG As Integer
    ''' <summary>
    ''' As Shared fields, there is one GED reader and one codes writer per process, so two analyses
    ''' running at once would use the same streams.
    ''' </summary>
    Public Shared oFiR As System.IO.StreamReader '= GED-Datei: öffnen, einlesen, schließen
    Public Shared oFiW As System.IO.StreamWriter '= Codes-Datei: öffnen, schreiben, schließen
    Public Shared boUtf8RW As Boolean '= Write-Utf8 bei UNICODE

    Private bCharSet As Byte  'Nummer des Gedcom-Zeichnesatzes

    '*** TAG/Code-Felder sortieren *** 
    Public Shared sRecTag As String()
    Public Shared sRecId As String()
    Public Shared boRecTag As Boolean

    ''' <summary>
    ''' Array fields are Nothing until allocated, so indexing one before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Private bDatVG As Integer()
    Private bMonGS As Integer()
    Public Shared iDateErr As Integer
    ''' <summary>
    ''' Integer fields start at 0, so this count is 0 when no data has been read.
    ''' </summary>
    Public Shared iDate As Integer '= Anzahl eingelesene Daten zur Analyse
    Public Shared iDatVG1 As Integer()  'Jahr Suche von ... bis
    Public Shared iDatVG2 As Integer()  'Jahr gefunden von ... bis
    Public Shared sDatVG As String() 'Jahr Suche von ... bis
    Public Shared sMonGS As String() 'Monat gefunden kleinstes ... größtes
    Public Shared iResn As Integer
    Public Shared iAnzLZ As Integer
    Public Shared iAnzZT As Integer
    Public Shared sSpeChar As String '= Spezielle Zeichen
    Public Shared sVoid As String '= Statistikfälle
    Public Shared boText As Boolean '= Statistik: Text übernehmen
    Public Shared boMarkCode As Boolean
    Public Shared bo55 As Boolean
    Public Shared boMarkGedL As Boolean

    Private boOfb As Boolean
    Public Shared sCodeNam As String()
    Private sMark As String
    Private iMarkWi As Integer '= Markierungsbreite Ja / Nein
    Private iGedL As Integer '= Gedcom-Zeilennummer
    Public Shared sCodeAge As String()
    '20=OK, steht in Reihenfolge Ok-NoType-P-AddrP/addrpart-Markierung: 20 08 30
    'Codenr. Typen Parents Adressen Markierung

    '++++++++++++++++++++++++++++

    ''' <summary>
    ''' Unlike the ReadOnly code tables above, these arrays can be reassigned at any time after
    ''' construction.
    ''' </summary>
    Private sOfbOptRole As String()
    '20=OK, steht in Reihenfolge Ok-NoType-P-AddrP/addrpart-Markierung: 20 08 30
    'Codenr. Typen Parents Adressen Markierung
    Private sOfbOptSoCo As String()
    Private sOfbOptNo As String()
    Private sOfbOptNoNo As String()
    Private sOfbOptSg As String()
    Private sOfbOptAd As String()
    Private sOfbOptNoAd As String()
    Private sTagAllStd As String()
    Private sTagNoCheck As String()
    Private sTagCode As String()
    Private sTagCodeSpec As String()
    Private sCodeAgeAll As String()
    Private sCodeMedi As String()
    Private sCodeEvAsRole As String()
    Private sCodeAssoRelaG As String()
    Private sCodeFamcPedi As String()
    Private sCodeFamcStat As String()
    Private sCodeNameType As String()
    Private sCodeResn As String()
    Private sCodeLdsStat As String()
    Public Shared sTagAll As String()

    Public Shared iAnzSpitz As Integer
    Public Shared iSumSpitz As Integer
    Public Shared iZeiSpitz As Integer
    Public Shared iAnzEty As Integer
    Public Shared iSumEty As Integer
    Public Shared iZeiEty As Integer
    Public Shared iAnzHttp As Integer
    Public Shared iSumHttp As Integer
    Public Shared iZeiHttp As Integer
    Public Shared iAnzWord60 As Integer

    ''' <summary>
    ''' This is a two-dimensional array, and ReDim Preserve can only change its last dimension;
    ''' resizing the first one drops the kept contents.
    ''' </summary>
    Private sOut As String(,)
    Private iOut As Integer
    Private sTagName As String()
    Private sTxt As String
    Private sTag0 As String  'Record-TAG
    Private sTag As String()
    Private iTag As Integer  'Records
    Private iLvl As Integer
#End Region

End Class
