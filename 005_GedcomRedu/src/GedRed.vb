Option Explicit On

'---------------------------------Konstanten bzw. Default-Werte ---------------------------------------------
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GedRed
    Inherits System.Windows.Forms.Form

    'Windows Form Designer erforderlich
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tabDs1Sf2 As System.Windows.Forms.TabPage
    Friend WithEvents chkDprSfRemNoDE As System.Windows.Forms.CheckBox
    Friend WithEvents chkDprSfRemEltKi As System.Windows.Forms.CheckBox
    Friend WithEvents tabEli As System.Windows.Forms.TabPage
    Friend WithEvents lblEliExpl1 As System.Windows.Forms.Label
    Friend WithEvents grpEliSel As System.Windows.Forms.GroupBox
    Friend WithEvents lblEliExpl4 As System.Windows.Forms.Label
    Friend WithEvents lblEliExpl3 As System.Windows.Forms.Label
    Friend WithEvents lblEliExpl2 As System.Windows.Forms.Label
    Friend WithEvents cmdEli1 As System.Windows.Forms.Button
    Friend WithEvents pnlEli1 As System.Windows.Forms.Panel
    Friend WithEvents txtEliT12 As System.Windows.Forms.TextBox
    Friend WithEvents txtEliT11 As System.Windows.Forms.TextBox
    Friend WithEvents lblEliT1 As System.Windows.Forms.Label
    Friend WithEvents lblEliT2 As System.Windows.Forms.Label
    Friend WithEvents lblAuswEli As System.Windows.Forms.Label
    Friend WithEvents lblEliRmk2 As System.Windows.Forms.Label
    Friend WithEvents lblEliRmk3 As System.Windows.Forms.Label
    Friend WithEvents lblAddSel4 As System.Windows.Forms.Label
    Friend WithEvents lblPaRmk4 As System.Windows.Forms.Label
    Friend WithEvents lblLoc4 As System.Windows.Forms.Label
    Friend WithEvents grpLog As System.Windows.Forms.GroupBox
    Friend WithEvents chkSuppDateInLog As System.Windows.Forms.CheckBox
    Friend WithEvents lblDprSfDeat As System.Windows.Forms.Label

    ''' <summary>
    ''' The right side 1 = 1 is a comparison, not an assignment, so this constant is True. Being a
    ''' Const, it cannot be switched at run time; turning it off means changing the expression and
    ''' rebuilding.
    ''' </summary>
    Private Const TestLic As Boolean = 1 = 1  ' True -> verfallender GEDRedu: no user data access !!

    Private Const xDat As String = "999999"


    Public Const sOldVers As String = "3.1.1" ' expired Version - nur informativ

    '---------------------------------Programm-Name Version ---------------------------------------------
    Public Shared PgmName As String ' gesetzt am Programm-Start (Sub New)

    '--------------------------------- USR-Dir: Eintrag in Regsitry ----------------------------------------


    '---------------------------------FileDir ---------------------------------------------
    '                                                                           ' r/w Reg: File-Dir
    Dim sIniFile As String       'gesetzt am Programm-Satrt von FileDir()      ' w Ini-File

    '---------------------------------File-Load -----------------------------------------------------------
    Public Shared sGrsdFileLoaded As String       ' Name des GRSD-Arbeitsfiles geladen zB in GedRed.txtFile
    Dim iAnzDefFiles As Integer ' Anz der .def-File ...
    Dim boIniUsrDir As Boolean       ' Initialisierung GxpdVerzeichnis (auf UserDir)

    '--------------------------------- GED-Parameter, Sprache ---------------------------------------------
    Public Shared sLngDir As String         ' Sprachdatei-Ordner                                 ' w Reg:    \Lng\LngDir\... (Lng3-Kurzname: de, en)
    ''' <summary>
    ''' Shared fields hold one value for the whole process, not one per form. They keep their last
    ''' value when a new GedRed is created, while the Dim fields of this class start again at their
    ''' defaults.
    ''' </summary>
    Public Shared boDevEnv As Boolean      ' Kennung bei Entwickler-Umgebung
    ''' <summary>
    ''' sGedTxtEdit is a private instance field, while sLogTxtEdit below is Shared and Public. Only
    ''' the latter can be read from other classes as GedRed.sLogTxtEdit.
    ''' </summary>
    Dim sGedTxtEdit As String ' Standard-Edit für File-Anzeige von Kurz-Log GedRed.txtFile()   ' rw Reg: Standard-Editor-String
    Public Shared sLogTxtEdit As String ' Standard-Edit für File-Anzeige von Kurz-Log GedRed.txtFile()   ' rw Reg: Standard-Editor-String

    ''' <summary>
    ''' Public Const values are substituted where they are used at build time. Code in another
    ''' assembly keeps the old value of iDaysSave until it is rebuilt too.
    ''' </summary>
    Public Const iDaysSave = 360 ' Letzten X Tage Speichern von  # File-Anfang ... hier gültig für:
    '   Letztes GxpdFile,                           # Common.GxpdLen()
    '   Letztes GedFile,                            # Common.open(v0, v2)
    '   Letztes GrsD/GRF-File,                      # Common.GrsdLen()

    Dim sWinMergePath As String ' for VB-Common: WinMerge Path
    Dim sDiffMergePath As String ' for VB-Common: DiffMerge Path

    '--------------------------------- GED- Rest ----------------------------------------------
    Public Shared boQuiet As Boolean       ' Kennung "Quiet-Mode" (für Test-Zwecke)
    ''' <summary>
    ''' The version is kept as text, so any ordering comparison is textual. "5.5.1" sorts after
    ''' "5.5", but "5.10" would sort before "5.5".
    ''' </summary>
    Public Shared sGedVers As String   ' Ged-Version: 5.5 oder 5.5.1
    Public Shared sRelaRole As String

    ''' <summary>
    ''' Byte holds 0 to 255. With the default integer overflow checking, assigning a value outside
    ''' that range raises OverflowException; the same holds for bOrtZus, bOzPer and bAssoMeth.
    ''' </summary>
    Public Shared bCharset As Byte

    Dim arrFrm As String()
    Dim sTxt As String
    ''' <summary>
    ''' These fields hold open file handles once assigned, so whoever opens one must Close or
    ''' Dispose it. Text written through a StreamWriter can stay in its buffer until Flush or Close.
    ''' Assigning a new stream to a field without closing the old one leaves the old file open.
    ''' </summary>
    Dim oFiR As System.IO.StreamReader
    Dim oFiW As System.IO.StreamWriter
    Dim oFiWl As System.IO.StreamWriter
    ''' <summary>
    ''' Until assigned, this holds the Date type's default, its minimum value. A comparison against
    ''' a real file time then always finds it earlier.
    ''' </summary>
    Public Shared dGxpdFileTime As Date
    Public Shared boFiNaTmp As Boolean
    Public Shared boMedFld As Boolean
    Public Shared boUtf8RW As Boolean

    ''' <summary>
    ''' This block mixes both kinds. boKind, boParent, boPartner, boAsso and boGeschw restart as
    ''' False with each form instance. boVorF, boNachK and the other Shared flags keep whatever a
    ''' previous run left in them.
    ''' </summary>
    Dim boKind As Boolean
    Dim boParent As Boolean
    Public Shared boVorF As Boolean
    Public Shared boNachK As Boolean
    Public Shared boVN As Boolean
    Dim boPartner As Boolean
    Dim boAsso As Boolean
    Dim boGeschw As Boolean
    Public Shared boAlia As Boolean
    Public Shared boObje As Boolean
    Public Shared boDateYYYY As Boolean       ' true = Parameter Output Input-Format -Parameter (BuReg_Datum, Date1)
    Public Shared boOutYYYY As Boolean       ' true = Parameter Output Input-Format -Parameter (BuReg_Datum, Date1)
    Public Shared boEltPart As Boolean        ' Kennung Selektion: Eltern+Partner               #3.1.1
    Public Shared boPartPart As Boolean        '    dto Partner + Partner (Verwandte)             #3.1.1
    Public Shared boPartKind As Boolean        '    dto. Partner + Kinder-Ref                      #3.1.1
    Public Shared boEltPartKind As Boolean        '    dto F-Eltern + Partner + Kind-Ref                      #3.1.1
    Public Shared boPartPartKind As Boolean        '    dto Part + PartKid einer Familie - F am Ende    #3.1.1
    Public Shared boAliaDef As Boolean         ' Kennung Namen der Bereinigungsliste im Parameter ermittelt #3.1.2
    Public Shared boDsSpDef As Boolean        '  Kennung Default-Parameter Spezial - Ds zulässig    # 3.1.4
    Public Shared boElternU As Boolean  'Kennung, dass 0 NAME=missing in der VaterFam/MutterFam hängt       ## 3.1.6
    Public Shared boNebEltU As Boolean  'Kennung, dass 0 NAME=missing in der AdoptFam eines Neben-Eltern hängt  ## 3.1.8
    Public Shared boNebEltA As Boolean  'Kennung, dass der Neben-Elternteil keine Namen hat, weil keiner angegeben ## 3.1.12
    ''' <summary>
    ''' boNebEltP and boNebEltS are Boolean. Each can record only whether such an addition happened,
    ''' never how many.
    ''' </summary>
    Public Shared boNebEltP As Boolean  'Statistikzähler: ... durch Ergänzungsdaten-Ds zugefügt     ## 3.1.12
    Public Shared boNebEltS As Boolean  'Statistikzähler: ... durch 2-K-Sprung zugefügt (SonderRegel) ## 3.1.12

    Public Shared boStM As Boolean       ' Statistik-Anzeige Merker
    Public Shared boStV As Boolean       ' Statistik-Anzeige Besonderheit: Vater/Mutter  ### 3.1.5

    Dim boStamm As Boolean

    ''' <summary>
    ''' Arrays declared without bounds are Nothing until ReDim. Reading Length or any element first
    ''' raises NullReferenceException, and this applies to every array field of this class.
    ''' </summary>
    Dim boFnd() As Boolean

    Public Shared boNoSel As Boolean    ' true: Anzeige eines ges. Datensatzes unterdrücken
    Public Shared boSoSel As Boolean    ' true wenn ges. Datensatz ausgegeben
    Dim bOrtZus As Byte    ' ### 3.2.0 : 0=überhaupt kein Ort, 1=Vorhanden, aber nicht bereinigt, 2=in Tabelle ausgeführt oder überhaupt nicht definiert
    Dim bOzPer As Byte     ' ### 3.2.0 : 0 = Keine OZ für Person, 1 = Exakte Übereinstimmung, 2 = per Synonym
    Dim sObjePathF As String           '3.1.10
    Dim sObjePathT As String           '3.1.10
    Dim sFilePath As String            'Objekt: Filepath in Output                 ## 3.1.10

    Dim sOrtFilt As String
    Public Shared bAssoMeth As Byte
    Public Shared sAssoTag As String

    Dim boSelPlac As Boolean           ' wenn Filter exakt 1 PLAC enthält (BuEin.PLAF)
    Public Shared boOrtNamInc As Boolean       ' ### 3.2.0 NEW Filter als Include (sonst Exclude)

    Public Shared iPlacKomma As Integer     ' Bereinigung nach Komma im Ortsnamen (in GedClass.vb)
    Dim sArrOrt As String()            'nur Hier werden  in ERstelung die Eliminierten Orte Aufgezeichnet
    Dim iAnzO As Integer          'Anz Ortseinträge in oOrtGed
    Dim boSelIndi As Boolean

    '   temporär für Bearbeitung A & B-Parameter der Sonderregeln
    Dim iAnzPaEinf As Integer
    Public Shared boPaNoErr As Boolean   '   "True" = No Err several Param A + B
    Public Shared iIdxFmax As Integer       ' ability to reduce Param-Satz-F-Tabelle in OutSub()

    Public Shared boSelZus As Boolean    '  True = Zusatz-Param-Ds geladen (see GrsdRead.GetSatzZus())

    Dim iZusIdxFmax As Integer
    Public Shared boZusNoErr As Boolean   ' true = No Err in Zus-Param A+B nach MapData()
    Public Shared boZusEliPers As Boolean  ' Kennung Person eliminiert zB BeDat-Ds (in Outsub())

    Dim boSuch2 As Boolean

    Public Shared boDsSf56 As Boolean                 ' true bei Ersatz-Option 4 KA-vaterI ...
    Public Shared bDs1Typ As Integer '  Kennung, ob 1 = GEBU, 2 =..TAUF, oder 3 = GETAUF
    Public Shared boDsSp As Boolean  ' Kennung GrsD-Inputdata-Ds-60 (spezielles DS verarbeiten)
    Public Shared boDs As Boolean    ' Kennung GrsD-Inputdata-Ds-1..15 (Spezial-DS kann mit ist, muss nicht ...)
    Public Shared boDsSp3 As Boolean  ' Kennung GrsD-Inputtdata-Ds (spezielles DS verarbeiten) bei Vorlagewerten

    Public Shared sSkipTransCode As String    '2) skip bei vergleichen BuEin. -  Mutter-Name-Prefix-Wert ###3.1.x
    '   "0" = global default = "x999" impliziert, kein skip Suffix
    Public Shared sDatAft As String         ' bei Persons-Option Gebu, Taufe oder GeTaufe:  published (=1) oder exakt ein Datum (202006)
    Public Shared sDatAftElKi As String     ' bei Partner-Pers-Sortierung (= 365) Jahr davor+danach
    ''' <summary>
    ''' boAll and boAllPers are fields, not Const. They start False on each new form and can change
    ''' at run time.
    ''' </summary>
    Dim boAll As Boolean                ' TestConstante um die Parameter .. (gesamten Str) herauszuprinten
    Dim boAllPers As Boolean            ' TestConstante um die ... (bis zum  Str2) herauszuprinten
    Public Shared boFamDatAll As Boolean  ' Kennung: alle Personen-Daten + Indi-Ref in FAM ausgeben
    Public Shared boFamDatMin As Boolean  ' Kennung: ausgewählte Person-Daten + Indi-Ref in FAM ausgeben
    Public Shared boFamDat As Boolean     ' Kennung bei FamDatAll oder FamDatMin
    Public Shared boAssoDat As Boolean    ' Kennung: Person: Sex + Date + Place + Assoziations-Eltern ausgeben
    Public Shared boSelData As Boolean    ' boSelDat1 or boSelDat2
    Public Shared boSelDat1 As Boolean    ' radioButton DataSel1: Kennung:
    Public Shared boSelDat2 As Boolean    ' radioButton DataSel2: Kennung:

    ''' <summary>
    ''' Indexing sBuff(iBuff) is valid only while iBuff is below sBuff.Length. iMaxBuf and the
    ''' actual array size are separate values, and these declarations do not keep them in step.
    ''' </summary>
    Dim iBuff As Integer                  ' ## 3.2.0  Zähler #Datensätze im Buffer
    Dim sFrst As String
    Dim xRef As String
    Dim boLoadFrm As Boolean
    Dim boReadGed As Boolean             ' ## 3.2.0 NEW
    ''' <summary>
    ''' A click can only set boCancel while the Windows Forms message loop runs. A long loop that
    ''' checks it must let messages be processed, or the flag is never seen set before the loop
    ''' ends.
    ''' </summary>
    Dim boCancel As Boolean              ' ## 3.2.0 NEW: Cancel weiter ausgeben und Abbrechen

    '--------------------------------- Dataset Einleselänge im Buffer --------------------------------------

    Public Const bboDaI = 4 ' Einlese-Len der Daten-Variablen für Ergänzungs-DS bei Femininum
    Public Const bboDaF = 4 ' dto. delta

    ''' <summary>
    ''' With the same reading, 4 and 2 give 4, 6, 8. The pair at bboDaI and bboDaF gives 4, 8, 12.
    ''' </summary>
    Public Const bbDaI = 4 ' Einlese-Len der Daten-Variablen bei Relations-Funktionen
    Public Const bbDaF = 2 ' dto. delta

    '--------------------------------- Phonetik und Namens-Rest-Parameter ## 3.2.1 DELETED -> Phonetik.vb
    Public Shared boGedErr As Boolean ' ## 3.2.0 NEW
    Public Shared iRecId As Integer               ' aktueller Rec-Id (Subst für Record bei RelaFunk)
    Public Shared iRecFd As Integer            ' Record-Findungs-Indikator.  0 = nicht auffindbar

    '--------------------------------- Statistik- und LogGed-Werte -----------------------------------------
    Public Shared iCntGed As Integer       ' Count GED-Records per LEvel
    Public Shared iCntGedMax As Integer    ' erreichbare Anz. GEdcom-Recs  ## 4.0
    ''' <summary>
    ''' Integer counters reach at most 2,147,483,647. An increment past that raises
    ''' OverflowException.
    ''' </summary>
    Public Shared iAnzP As Integer             ' Anz Personen             # 3.0          = no Name-Records
    Public Shared iAnzI As Integer             ' Anz Personen-INDI        # 3.0          = no Name-Records
    Public Shared iAnzE As Integer             ' Anz Personen-With EVEN    # 3.0          = no Name-Records
    Public Shared iAnzF As Integer             ' Anz Personen-With EVEN    # 3.0          = no Name-Records
    Public Shared iAnzAr As Integer            ' Anz Records = Level 0 von allen Typen
    Public Shared iAnzLr As Integer            ' Anz Records REPO            "
    Public Shared iAnzNr As Integer            ' Anz Records Note            "
    Public Shared iAnzOr As Integer            ' Anz Records OBJE            "
    Public Shared iAnzRr As Integer            ' Anz Records SUBM            " (Tag-Name dafür nur bei Vers.-Kennung "RELO"
    Public Shared iAnzSr As Integer            ' Anz Records Sour            "
    Public Shared iLogG As Integer
    Public Shared kLogG As Integer
    Public Shared boAusCanc As Boolean
    Public Shared bProbSrtIdx As Short      ' used in OutSub(), ProbSrtPersLaenge()
    Public Shared i1ResnEliI As Integer               ' Counter bei 1. Resn_Eliminierung (sonst Details) # 3.1.0
    Public Shared i1ResnEliF As Integer               ' Counter bei 1. Resn_Eliminierung (sonst Details) # 3.1.7
    Public Shared i2ResnEli As Integer               ' ReSn = 2 (sonst Details)
    Public Shared boResnEli As Boolean               ' ReSn allgemeine Kennung dafür                   # 3.1.7
    Public Shared boResnNote As Boolean             ' Eliminierung 2. Ebene auch für "Red-Notes" aktivieren (per sorne Param)

    ''' <summary>
    ''' As an array upper bound, iMaxProb gives indexes 0 to 500. Dim a(iMaxProb) therefore holds
    ''' 501 elements, not 500.
    ''' </summary>
    Const iMaxProb As Integer = 500    ' Max. number of internally handled records (Person EVEN ..)  ## 3.1.15
    ''' <summary>
    ''' Shared and 0 until assigned. Used as an upper bound while still 0, it gives a one-element
    ''' array.
    ''' </summary>
    Public Shared iMaxPrVN As Integer

    ''' <summary>
    ''' As an upper bound, iMaxStam = 1 gives two elements, index 0 and index 1.
    ''' </summary>
    Const iMaxStam As Integer = 1

    Const MskMaxS As Integer = 21 ' current length für StammListe-Namen

    Dim sListFile As String
    '******************************************************************************************
End Class
