' Holds the state of the OFB Windows Forms form: compile-time constants, a large set of Shared
' fields, per-instance fields and the control references its event handlers bind to. Shared fields
' exist once per process and are reached as OFB.Name without a form instance. Every open OFB form
' and every other class therefore reads and writes the same values, and a value left by one run
' stays until it is reassigned. Instance fields, including the Friend WithEvents controls, belong
' to one form object. Apart from the constants, no member here is given an initial value, so
' before any assignment Booleans are False, numbers 0, DateTime fields DateTime.MinValue, and
' Strings, arrays and StreamWriters Nothing.
Imports System.ComponentModel
Imports System.IO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class OFB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As a Const its value True is fixed at compile time, so it cannot be toggled while the
    ''' program runs, and changing it means rebuilding.
    ''' </summary>
    Private Const TestLic As Boolean = True

    ''' <summary>
    ''' Six nines as text, not a number; string comparison goes character by character, so "999999"
    ''' sorts after "1000000" even though its numeric value is smaller.
    ''' </summary>
    Private Const xDat As String = "999999"


    ''' <summary>
    ''' Private, so only members of OFB can use it, unlike the Public date constants below that
    ''' other classes reach as OFB.sDat0.
    ''' </summary>
    Private Const sApp = "OFB"

    ''' <summary>
    ''' Together with sDat9 this spans every string of the same four-two-two digit shape: an ordinal
    ''' comparison places "0000.00.00" at or below and "9999.99.99" at or above any such value, e.g.
    ''' "0000.00.00" &lt; "5555.55.55" &lt; "9999.99.99".
    ''' </summary>
    Public Const sDat0 = "0000.00.00"
    Public Const sDat9 = "9999.99.99"
    ''' <summary>
    ''' Kept as text, so an ordinal comparison with another version string is not numeric: "7.1.4"
    ''' sorts after "10.0.0" because "7" &gt; "1".
    ''' </summary>
    Public Const sOldVers = "7.1.4"

    ''' <summary>
    ''' Class-level Dim is Private, so each new form instance starts with both flags False.
    ''' </summary>
    Dim boGdz As Boolean
    Dim boGdzErr As Boolean


    Public Const cErsC As Char = "_"
    ''' <summary>
    ''' ChrW with the code point yields the character no matter how the source file is encoded,
    ''' unlike the literal non-ASCII characters used in cMulC, sPhB and sRenS.
    ''' </summary>
    Public Const cErsNoPar As Char = ChrW(&HA7)   ' "§"

    ''' <summary>
    ''' Space, comma, space. As a Const it cannot be replaced at run time, unlike the Shared sTrK
    ''' below, which stays Nothing until code assigns it.
    ''' </summary>
    Const sTrK_ = " , "
    Const sTrS_ = "; " 'für Anschluss von Anm. und Quellentexten

    ''' <summary>
    ''' Shared and mutable, so one assignment changes these separators for all text built anywhere
    ''' afterwards. VB's &amp; operator treats a still-Nothing string as empty, e.g. "A" &amp; sTrK
    ''' &amp; "B" gives "AB" before assignment, whereas sTrK.Length on Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Public Shared sTrK As String 'Trennkomma für Komponenten, u.a. für Ono
    Public Shared sVoD As String 'vor Datum z.B. Namen und Ort
    Public Shared sVoE As String 'vor Eheschliessung  "-"
    Public Shared sTr1 As String ' nach Anrede oder Titel
    Public Shared sTrM As String ' nach  int. Er.
    Public Shared sTrS As String 'vor Anmerk
    Public Shared sTr1S As String  'nach Anrede u vor Nam
    Public Shared sTrE As String  'vor und hinter Einschub bei NN=0
    Public Shared sTrMS As String 'für ,; mit nachfolg Leerz.
    Public Shared sTCm As String 'für Tausender komma
    Public Shared sC1 As String 'für html

    ''' <summary>
    ''' A non-ASCII character literal, so the encoding of the source file decides which character is
    ''' compiled in; sPhB and sRenS below depend on it the same way.
    ''' </summary>
    Public Const cMulC As Char = "¤"
    Public Const sPhB = "€µ€"
    Public Const sRenS = "€S€€"

    Public Shared sSourSyst As String

    ''' <summary>
    ''' ReadOnly instance fields may be assigned only in their declaration or in a constructor of
    ''' this class; none is initialized here, so each stays Nothing unless a constructor sets it.
    ''' </summary>
    Private ReadOnly sProjEinDir As String
    Private ReadOnly sProjAusDir As String
    ''' <summary>
    ''' Unlike the ReadOnly directory fields around them, these two can be reassigned at any time
    ''' after construction.
    ''' </summary>
    Private ProjectLngDir As String
    Private ProjectAppDir As String
    Private ReadOnly sUsrDir As String
    Dim sIniFile As String
    Public Shared sOfdFileLoaded As String

    Private boLoad As Boolean
    Private boIniUsrDir As Boolean

    Dim sProPgmDir As String
    Dim sColPgmDir As String
    Dim sGedTxtEdit As String
    Public Shared sLogTxtEdit As String
    Public Shared sBaseSetOld As String


    Private boOfd As Boolean
    Public Shared boQuiet As Boolean
    Public Shared boProjAppDir As Boolean
    Public Shared sLngDir As String
    Public Shared sAppFooNam As String


    ''' <summary>
    ''' As constant expressions these may size arrays, e.g. Dim a(MaxGen) has 61 elements, indexes 0
    ''' to 60, and their values are substituted into each use when compiling.
    ''' </summary>
    Public Const MaxGen As Integer = 60
    Public Const MaxCheck As Integer = 3000


    ''' <summary>
    ''' Value 1, so multiplying or dividing by it leaves a number unchanged, e.g. 250 * Fact = 250.
    ''' </summary>
    Public Const Fact As Integer = 1

    Public Shared bNrSchema As Integer
    Public Shared bAnzGenerat As Integer


    Private arrFrm() As String
    Public Shared boStM As Boolean
    Public Shared boStV As Boolean
    Public Shared iProband As Integer
    Public Shared boSrt4Nam As Boolean
    Public Shared boNamOk As Boolean
    Public Shared sNamAdo As String

    ''' <summary>
    ''' A Private Const fixed at 50, whereas the Public Shared NoLic further down starts at 0 and
    ''' can be reassigned from anywhere.
    ''' </summary>
    Const NoLic1 As Integer = 50
    Public Shared iAnzLic As Integer
    Public Shared boLic As Boolean

    Public Shared boPaErr As Boolean
    Public Shared iIdxFmax As Integer

    Public Shared boZusEliPers As Boolean
    Public Shared boSuch2 As Boolean
    Public Shared boPhonOk As Boolean

    ''' <summary>
    ''' ReadOnly arrays: outside a constructor the variable cannot be pointed at a new array, and
    ''' ReDim counts as such an assignment. Elements of an array assigned there can still be
    ''' overwritten anywhere in the class. sSexF and sSignF below are ordinary fields without that
    ''' limit.
    ''' </summary>
    Private ReadOnly sSignG() As String
    Private ReadOnly sSexG() As String
    Dim sSexF() As String
    Dim sSignF() As String
    Public Shared sSign() As String
    Private ReadOnly sGenGr() As String

    Public Shared boOutVorw As Boolean
    Public Shared boCssVorw As Boolean
    Public Shared sVorwFile As String

    Public Shared boOgpOk As Boolean

    'Common Arrays
    Public Shared sBaseNam() As String
    ''' <summary>
    ''' These Shared arrays have no bounds, so each is Nothing until ReDim or an assignment creates
    ''' it. UBound or For Each over one that is still Nothing throws, while ReDim Preserve on it
    ''' simply creates the array.
    ''' </summary>
    Public Shared sBase2Nam() As String
    Public Shared sIattr() As String
    Public Shared sIeven() As String
    Public Shared sFeven() As String
    Public Shared sLeven() As String
    Public Shared sRelaNam() As String
    Public Shared sCodeTypeNam() As String
    Public Shared sSoCoNam() As String

    Public Shared sDatV() As String
    Public Shared sOutText() As String

    Public Shared sSrtSo() As String
    Public Shared sSourNam() As String
    Public Shared sRepoNam() As String
    Public Shared sObjeNam() As String
    Public Shared sLocNam() As String

    Public Shared s2Tag() As String

    Public Shared sSoTgNam() As String
    ''' <summary>
    ''' A single String, not an array like the other tag-name fields around it.
    ''' </summary>
    Public Shared sSoTgNamAut As String
    Public Shared sReTgNam() As String
    Public Shared sObTgNam() As String
    Public Shared sLoTgNam() As String
    Public Shared s2TgNam() As String

    Public Shared sSoTgTz() As String
    Public Shared sReTgTz() As String
    Public Shared sObTgTz() As String

    Public Shared sExidTypeNam() As String

    Dim sSaveOutText() As String
    Public Const iAddTg As Integer = 7 'add tag behind _UID

    ''' <summary>
    ''' Until it is assigned, it holds DateTime.MinValue, the earliest DateTime, so it compares
    ''' earlier than any file time read from disk.
    ''' </summary>
    Public Shared iOgpFileTime As DateTime

    Public Shared boSortP As Boolean
    Public Shared boSortK As Boolean
    Public Shared boVoidChil As Boolean

    Public Shared bOutIo() As Integer
    Public Shared bOutFo() As Integer
    Public Shared bOut2To() As Integer
    Public Shared bOutIao() As Integer
    Public Shared bOutIeo() As Integer
    Public Shared bOutFeo() As Integer
    ''' <summary>
    ''' Two-dimensional, unlike the one-dimensional arrays around it; ReDim Preserve may change only
    ''' the last dimension, so growing the first while keeping contents requires copying into a new
    ''' array.
    ''' </summary>
    Public Shared bOutI(,) As Integer
    Public Shared bOutF(,) As Integer
    Public Shared bOutIa() As Integer
    Public Shared bOutIe() As Integer
    Public Shared bOutFe() As Integer
    Public Shared sTagIa() As String
    Public Shared sTagIe() As String
    Public Shared sTagFe() As String


    Public Shared bOutSo() As Integer
    ''' <summary>
    ''' Differs by one letter from the Const bSrtSoDat below: boSrtSoDat is a Shared Boolean that
    ''' can change at run time, bSrtSoDat a fixed Integer 4, and boSrtSoDatAus a separate third
    ''' flag.
    ''' </summary>
    Public Shared boSrtSoDat As Boolean
    Public Shared bPhonNN As Integer
    Public Shared sPhonFile As String

    Public Shared boSrtStdDat As Boolean
    Public Shared boSrtDefDat As Boolean
    Public Shared boSrtSoDatAus As Boolean
    Public Shared bSrtStdIdx As Integer
    Public Shared bAnzSoTag As Integer

    ''' <summary>
    ''' Private and constant, so it can serve as an array bound, e.g. Dim v(bSrtSoDat) gives indexes
    ''' 0 to 4.
    ''' </summary>
    Const bSrtSoDat As Integer = 4 'Anzahl Vorspalten für Datensortierung
    Public Shared boSrtEnd As Boolean
    Public Shared boSrtAusOk As Boolean 'Sortierung war erfolgreich

    Dim bMedFldStat As Integer

    Public Shared sAusPath As String
    Public Shared sMedAusPath As String
    Public Shared sCssPath As String
    Public Shared sCsvPath As String

    Public Shared bTyp As Integer

    Public Shared boTyp48 As Boolean
    Public Shared boTyp46 As Boolean
    Public Shared boTyp68 As Boolean


    Public Shared bDatFrm As Integer
    Public Shared boDelLead0 As Boolean

    Public Shared bNamFrm As Integer 'welche Namensform
    Public Shared bNamFrm1Z As Integer 'welche Namensform
    Public Shared bGzFrm As Integer 'Sex Geschlecht
    Public Shared bSexFrm As Integer 'Sex Geschlecht

    Public Shared bNamFrmOt0 As Integer 'welche Namensform
    Public Shared bNamFrmOt3 As Integer 'welche Namensform
    Public Shared bNamFett As Integer 'welcher Name fett
    Public Shared bNamIta As Integer 'welcher Name kusiv
    Public Shared bNamCap As Integer

    Public Shared bNameFont As Integer
    Public Shared iNameFont As Integer
    Public Shared boNameFont As Boolean

    ''' <summary>
    ''' Byte holds 0 to 255; with VB's default integer overflow checks, assigning 256 or -1 raises
    ''' OverflowException. The same limit applies to bChiNr, bDelI and bExid below.
    ''' </summary>
    Public Shared bTitl As Byte

    Private sAusDbName As String
    Public Shared sAusAutor As String
    Public Shared sAusAutorCode As String

    Public Shared boKomf2 As Boolean
    Public Shared idxPersAll2 As Integer
    Public Shared boTitZeiEin As Boolean

    Public Shared sNamTit, sOutTit As String
    Public Shared sBrwsTab As String
    Public Shared sFrameTgt As String

    Public Shared sOrtFilt As String
    Public Shared boSelOrt As Boolean
    Public Shared boOrtNamInc As Boolean
    Public Shared sDsRuleFile As String
    Public Shared boDsRule As Boolean
    Public Shared boDsSf56 As Boolean
    Public Shared bDs1Typ As Integer
    Public Shared boDsSp As Boolean
    Public Shared boDs As Boolean
    Public Shared sDsFile As String

    Public Shared sDatAftKiEl As String
    Public Shared sDatAftElKi As String

    Public Const cDsAno As Char = "~"
    Public Shared sDsAno As String

    ''' <summary>
    ''' Its elements are False once ReDim creates the array; until then the variable is Nothing and
    ''' indexing it throws.
    ''' </summary>
    Public Shared boDf(,) As Boolean
    Public Shared boAdoKind As Boolean
    Public Shared boNnamKind As Boolean
    Public Shared boNnamKindElt As Boolean
    Public Shared boSpGpKind As Boolean
    Public Shared boZdKind As Boolean
    Public Shared boNamZdKind As Boolean
    Public Shared boCausKind As Boolean
    Public Shared boReliKind As Boolean
    Public Shared boOccuKind As Boolean
    Public Shared boNoteKind As Boolean
    Public Shared boFotPe As Boolean
    Public Shared boFotPa As Boolean
    Public Shared boMedPe As Boolean
    Public Shared boMedPa As Boolean
    Public Shared boFotCh As Boolean
    Public Shared boMedCh As Boolean
    Public Shared boOutCh As Boolean

    Public Shared boMedCopyAus As Boolean
    Public Shared boMedCopyMed As Boolean
    Public Shared boMedCopy As Boolean
    Public Shared boMedCopyInet As Boolean
    Public Shared boFot1 As Boolean
    Public Shared boFotPrim As Boolean
    Public Shared boFotLnk As Boolean
    Public Shared boFotPic As Boolean
    Public Shared boFotPicLnk As Boolean
    Public Shared boMedLnkEvt As Boolean

    Public Shared boFotFiNam As Boolean
    Public Shared boFotTitOut As Boolean

    Public Shared boFotRestZei As Boolean
    Public Shared sMedPath As String 'für cyh

    Public Shared boMedAus As Boolean
    Public Shared boTypMed As Boolean 'm/w-Bildchen
    Public Shared boMedNl As Boolean 'Bild in neuer Zeile

    Public Shared boTitlLnk As Boolean

    Public Shared boEheKind As Boolean
    Public Shared boPart7 As Boolean

    Public Shared boPartnPlac As Boolean
    Public Shared boPartLnr As Boolean
    Public Shared boUnvPers As Boolean
    Public Shared boEinPers As Boolean

    Public Shared boWeiPart As Boolean
    Public Shared boPartner As Boolean
    Public Shared boKindKomp As Boolean
    Public Shared boAusKindAll As Boolean
    Public Shared boNoChild As Boolean
    Public Shared boKind4 As Boolean
    Public Shared boAllKomp4 As Boolean
    Public Shared boAllKomp4F As Boolean
    Public Shared bo1Elt As Boolean
    Public Shared boGeschw As Boolean
    Public Shared bo1Link As Boolean
    Public Shared bo1List As Boolean
    Public Shared boEltern As Boolean
    Public Shared boElternEliUnbek As Boolean
    Public Shared boElternPartn As Boolean
    Public Shared boPartPart As Boolean
    Public Shared boEltPartKind As Boolean
    Public Shared boPartPartKind As Boolean
    Public Shared boWeiBez As Boolean
    Public Shared boRelaEvent As Boolean
    Public Shared boRelaDat As Boolean
    Public Shared boRelaOrt As Boolean
    Public Shared boBezKind As Boolean
    Public Shared boTauBe As Boolean
    Public Shared boTauErs As Boolean
    Public Shared boPate As Boolean
    Public Shared boPateZus As Boolean
    Public Shared boTrauz As Boolean
    Public Shared boTrauzZus As Boolean

    Public Shared boRelaElim As Boolean
    Public Shared boMultSouDes As Boolean
    Public Shared boMultSouTxt As Boolean
    Public Shared boQdesRestZei As Boolean
    Public Shared boQtxtRestZei As Boolean
    Public Shared boNtxtRestZei As Boolean
    Public Shared boLz3Cmt As Boolean

    Private boCrErs As Boolean
    Public Shared sTrN As String
    Public Shared sTrO As String

    Public Shared boNamNl As Boolean, boGebNl As Boolean
    Public Shared boCdbNl As Boolean

    Public Shared boWeiPaNl As Boolean
    Public Shared boGesDat As Boolean, boEinDat As Boolean
    Public Shared boNoKomp As Boolean
    Public Shared boTrennlinie As Boolean
    Public Shared bSort As Integer
    Public Shared boDelAmp As Boolean
    Public Shared boRepAmp As Boolean
    Public Shared boRepAmpRom As Boolean
    Public Shared boOutPartUnkn As Boolean

    Public Shared sNamAb As String
    Public Shared boNam3N As Boolean
    Public Shared bFontDfNoSo As Integer
    Public Shared bFontChi As Integer
    Public Shared boFontDf As Boolean
    Public Shared boFontNo As Boolean
    Public Shared boFontSo As Boolean
    Public Shared boFontChi As Boolean
    Public Shared sWasZeiFile As String
    Public Shared boWasZeiFile As Boolean
    Public Shared boZuDatEin As Boolean
    Public Shared bo1LineBD As Boolean

    Public Shared sDiaKey As String
    Public Shared boDelDiaKey As Boolean

    Public Shared boEliRead As Boolean
    Public Shared boEliSort As Boolean
    Public Shared boRemLeadLCL As Boolean
    Public Shared boEliSortNN As Boolean
    Public Shared boSrtModNNofb As Boolean
    Public Shared boDivAus As Boolean
    Public Shared boSgiAus As Boolean
    Public Shared boSgfAus As Boolean
    Public Shared boTypPa_13 As Boolean
    Public Shared boTypPa_29 As Boolean
    Public Shared boTypPa_29Go As Boolean
    Public Shared boPrtCol As Boolean
    Public Shared boRufSep As Boolean
    Public Shared boRufInNam As Boolean
    Public Shared boAltNamInKlam As Boolean
    Public Shared boSrtLedMut As Boolean
    Public Shared boTypMarr As Boolean

    ''' <summary>
    ''' Const True, so any test of it is settled at build time; boSrtUmlDud next to it is an
    ''' ordinary Shared Boolean that can change while running.
    ''' </summary>
    Public Const boSrtUml As Boolean = True
    Public Shared boSrtUmlDud As Boolean

    Public Shared boLogFile As Boolean
    Public Shared boStatF As Boolean
    Public Shared boLogBirtOut As Boolean

    Public Shared sVerOut As String
    Public Shared boHomePage As Boolean
    Public Shared sHomePage As String
    Public Shared boNoIndex As Boolean

    ''' <summary>
    ''' The array is shared by all form instances, while boPlaces27 and boPlaces56 below are Private
    ''' flags of one instance.
    ''' </summary>
    Public Shared sPlaces(,) As String
    Private boPlaces27 As Boolean
    Private boPlaces56 As Boolean

    ''' <summary>
    ''' Constant expressions usable as array upper bounds, e.g. Dim a(bsDaI) creates 74 elements,
    ''' indexes 0 to 73, and Dim f(bsDaF) creates 24, indexes 0 to 23.
    ''' </summary>
    Public Const bsDaI As Integer = 73 'Anzahl
    Public Const bsDaF As Integer = 23
    Public Const bboDaI As Integer = 8 'Anzahl
    Public Const bboDaF As Integer = 8


    ''' <summary>
    ''' The prefixes bs, bbo and bb differ by one or two letters across these constant groups, so
    ''' check which pair a use refers to before changing a value.
    ''' </summary>
    Public Const bbDaI As Integer = 9 'Index Spalte in Blobs-DB
    Public Const bbDaF As Integer = 5 'Blob Speicher Datei Name

    Public Const bsXxr As Integer = 1
    Public Const bsObr As Integer = 5
    Public Const bsLor As Integer = 4
    Public Const bsMex As Integer = 4


    ''' <summary>
    ''' boGedOk is Private to one form instance, while boGedErr is Public and Shared, so any class
    ''' can read or reset the latter no matter which form set it.
    ''' </summary>
    Private boGedOk As Boolean
    Public Shared boGedErr As Boolean

    'maintained in Rec1
    Public Shared iRecId As Integer
    Public Shared iRecFd As Integer
    Public Shared iRecFd1 As Integer
    ''' <summary>
    ''' Const 9: an array declared with it as upper bound holds ten entries, indexes 0 to 9, whereas
    ''' iAnzBez and iAnzBezV are run-time values starting at 0.
    ''' </summary>
    Public Const iMaxBez As Integer = 9
    Public Shared iAnzBez As Integer
    Public Shared iAnzBezV As Integer
    Public Shared iRecBeI As Integer
    Public Shared iMaxBeI As Integer
    Public Shared iRecBeF As Integer
    Public Shared iMaxBeF As Integer

    Public Shared iMaxMed As Integer
    Public Shared sMeImbI() As String
    Public Shared sMeImbF() As String
    Public Shared iRecMeI As Integer
    Public Shared iRecMeF As Integer
    Public Shared iRecMeS As Integer
    Public Shared iRecMeL As Integer
    Public Shared iRecMed As Integer
    Public Shared iRecMeImbI As Integer
    Public Shared iRecMeImbF As Integer
    Public Shared boFotSouTit As Boolean

    Public Shared iRecAdo As Integer
    Public Shared iRecKiEl As Integer
    Public Shared boKiElOut As Boolean
    Public Shared iRecDg As Integer
    Public Shared iRecSi As Integer
    Public Shared iRecSf As Integer


    ''' <summary>
    ''' Shared Integers rather than Consts, so each starts at 0 and can be changed at run time.
    ''' </summary>
    Public Shared P50 As Integer
    Public Shared P100 As Integer
    Public Shared P300 As Integer
    Public Shared P500 As Integer
    Public Shared E50 As Integer
    Public Shared E100 As Integer
    Public Shared E300 As Integer
    Public Shared boFuNoList As Boolean
    Public Shared boFuNoEdList As Boolean

    'zentrale Dateien
    Public Shared iAnzSr As Integer
    Public Shared iAnzNr As Integer
    Public Shared iAnzOr As Integer
    Public Shared iAnzRr As Integer
    Public Shared iAnzLr As Integer

    Public Shared iLogG As Integer
    Public Shared kLogG As Integer
    Public Shared boRenumSour As Boolean
    Public Shared sSourPre As String
    Public Shared bFontSourFn As Integer
    Public Shared boFontSourFn As Boolean
    Public Shared boAusCanc As Boolean
    Public Shared NoLic As Integer

    ''' <summary>
    ''' StreamWriter buffers text, so output reaches the file only on Flush, Close or Dispose. Being
    ''' Shared, each field holds one writer for the whole process. Assigning a new writer without
    ''' closing the old one leaves the old file handle open and its buffered text unwritten.
    ''' </summary>
    Public Shared oGesaFile As StreamWriter
    Public Shared oEinzFile As StreamWriter
    Public Shared oStatFile As StreamWriter

    Public Shared sOfbFNam As String
    Public Shared sOfbFiNa As String
    Public Shared sIdxFiNa As String
    Public Shared sOfbName As String
    Public Shared sFiNaE As String
    Public Shared sFiNaI As String
    Public Shared sFiEx As String
    Public Shared sFiNaL As String
    Public Shared sFiNaNI As String
    Public Shared sFiNaRI As String
    Public Shared sFiNaSI As String
    Public Shared sFiNaLI As String

    Public Shared iAnzP As Integer
    Public Shared iAnzP9 As Integer
    Public Shared iAnzP9K As Integer
    Public Shared iAnzF As Integer
    Public Shared iAnzK As Integer
    Public Shared iAnzRp As Integer
    Public Shared iAnzRe As Integer
    Public Shared iAnzPall As Integer
    Public Shared iMaxIdP As Integer
    Public Shared iMaxP As Integer
    Public Shared iAnzA As Integer
    Public Shared iRefMaxP As Integer
    Public Shared iRefMaxE As Integer
    Public Shared iRefMaxPall As Integer
    Public Shared iLfdNr As Integer
    Public Shared sSubTit As String
    Public Shared sArrOrt() As String
    Public Shared boSelO() As Boolean
    Public Shared iAnzO As Integer
    Public Shared sLast As String
    Public Shared lOu() As String
    Public Shared lCrErs As Integer
    Public Shared boPrt As Boolean
    Public Shared sFoot As String
    Public Shared boRefVM_K As Boolean
    Public Shared iAnzSdEd As Integer
    ''' <summary>
    ''' Single keeps about seven significant digits, so whole numbers above 16,777,216 and fractions
    ''' such as 0.1 are stored only approximately.
    ''' </summary>
    Public Shared siAnzEdInSd As Single
    Public Shared boTypSdEd As Boolean

    Public Shared iAdNr As Integer
    Public Shared sPreNr As String
    Public Shared bChiNr As Byte
    ''' <summary>
    ''' A Char holds exactly one UTF-16 code unit, unlike bChiNr above it, which holds a Byte.
    ''' </summary>
    Public Shared cChiNr As Char
    Public Shared bDelI As Byte
    Public Shared boSupFamId As Boolean
    Public Shared bExid As Byte
    Public Shared boPrnt As Boolean
    Public Shared boPrntFont As Boolean
    Public Shared boPrntSplit As Boolean
    Public Shared iPrntSplit As Integer
    Public Shared boRefDel As Boolean
    Public Shared boHrNoDel As Boolean
    Public Shared boVzAktual As Boolean
    Public Shared boVzAktChan As Boolean
    Public Shared sChanDate As String

    Public Shared boVzPart As Boolean
    Public Shared boVzAhnPart As Boolean
    Public Shared sVlSepO As String 'für onhori
    Public Shared sVlSepB As String 'für bichori
    Public Shared sParTO() As String
    Public Shared boLstAftTit As Boolean
    Public Shared boVlRedFont As Boolean
    Public Shared boStatRedFont As Boolean
    Public Shared iVlRedFont As Integer
    Public Shared iStatRedFont As Integer
    Public Shared boHeim As Boolean
    Private sErrTxt As String

    Public Shared sBorder As String
    Public Shared sFavicon() As String

    Private boSaveTmpFile As Boolean ' Oberfläche wird ersetzt (für Wechsel zwischen X und W)

    'Wird vom Windows Form-Designer benötigt.
    Private components As IContainer


    ''' <summary>
    ''' Friend makes these controls reachable from any code in the assembly. VB turns each
    ''' WithEvents field into a property, so assigning a new control detaches the Handles-bound
    ''' handlers from the old one and attaches them to the new. Assigning Nothing leaves the
    ''' handlers attached to no control.
    ''' </summary>
    Friend WithEvents chkDokVorNam As System.Windows.Forms.CheckBox
    Friend WithEvents chkDokGeburtDatum As System.Windows.Forms.CheckBox
    Friend WithEvents chkAhnOrt As System.Windows.Forms.CheckBox
    Friend WithEvents lblFettName As System.Windows.Forms.Label
    Friend WithEvents cmbFettName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbGenSign As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFormName As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormName As System.Windows.Forms.Label
    Friend WithEvents lblTgtFrame As System.Windows.Forms.Label
    Friend WithEvents txtTgtFrame As System.Windows.Forms.TextBox
    Friend WithEvents lblNameOfb As System.Windows.Forms.Label
    Friend WithEvents txtNameOfbL As System.Windows.Forms.TextBox
    Friend WithEvents cmbFormDelim As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFormDatum As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormDatum As System.Windows.Forms.Label
    Friend WithEvents cmbOfbTyp As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents lblSex As System.Windows.Forms.Label
    Friend WithEvents lblTyp As System.Windows.Forms.Label
    Friend WithEvents lblAutor As System.Windows.Forms.Label
    Friend WithEvents cmbAutor As System.Windows.Forms.ComboBox
    Friend WithEvents lblDatBank As System.Windows.Forms.Label
    Friend WithEvents txtNameOfbR As System.Windows.Forms.TextBox
    Friend WithEvents lblGenSign As System.Windows.Forms.Label
    Friend WithEvents grpDataDatei As System.Windows.Forms.GroupBox
    Friend WithEvents lblEditFile As System.Windows.Forms.Label
    Friend WithEvents cmdEditLog As System.Windows.Forms.Button
    Friend WithEvents cmdEditGed As System.Windows.Forms.Button
    Friend WithEvents cmdEditOgp As System.Windows.Forms.Button
    Friend WithEvents lblGedProDatei As System.Windows.Forms.Label
    Friend WithEvents txtGedProDatei As System.Windows.Forms.TextBox
    Friend WithEvents cmdGedProDatei As System.Windows.Forms.Button
    Friend WithEvents lblDataDatei As System.Windows.Forms.Label
    Friend WithEvents txtGedDatei As System.Windows.Forms.TextBox
    Friend WithEvents cmdDataDatei As System.Windows.Forms.Button
    Friend WithEvents grpOfdDatei As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOfdSpeicher As System.Windows.Forms.Button
    Friend WithEvents cmdOfdLade As System.Windows.Forms.Button
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
    Friend WithEvents cmdAusgabeErstell As System.Windows.Forms.Button
    Friend WithEvents cmdHilfe As System.Windows.Forms.Button
    Friend WithEvents cmdPersAusw As System.Windows.Forms.Button
    Friend WithEvents lblCopyR As System.Windows.Forms.Label
    Friend WithEvents cmdDatenfelder As System.Windows.Forms.Button
    Friend WithEvents cmbNoteVerz As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRepoVerz As System.Windows.Forms.ComboBox
    Friend WithEvents chkDokRepo As System.Windows.Forms.CheckBox
    Friend WithEvents chkDokNote As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAusVerzDel As System.Windows.Forms.Button
    Friend WithEvents cmdVzFilesDel As System.Windows.Forms.Button
    ''' <summary>
    ''' A TabPage is shown only while it is selected in its TabControl, and controls on hidden pages
    ''' keep their Checked and Text values.
    ''' </summary>
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabVzList As System.Windows.Forms.TabPage
    Friend WithEvents chkPerKurz As System.Windows.Forms.CheckBox
    Friend WithEvents chkPerDeta As System.Windows.Forms.CheckBox
    Friend WithEvents tabVzlList5 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is selected, so any use of it as a list index must check
    ''' for that first.
    ''' </summary>
    Friend WithEvents cmbPersAll As System.Windows.Forms.ComboBox
    Friend WithEvents lblPersAll As System.Windows.Forms.Label
    Friend WithEvents grpVzFormGrp As System.Windows.Forms.GroupBox
    Friend WithEvents pnlPersAll As System.Windows.Forms.Panel
    Friend WithEvents chkSortVert2Deta As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' With AutoCheck on, checking a RadioButton unchecks the others that share its parent control.
    ''' A pair such as rdbSdEd and rdbEdInSd is therefore an either-or choice only if both sit in
    ''' the same container.
    ''' </summary>
    Friend WithEvents rdbSdEd As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEdInSd As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Value is a Decimal kept between Minimum and Maximum; setting it outside that range in code
    ''' throws ArgumentOutOfRangeException, and converting it to Single or Integer may round it.
    ''' </summary>
    Friend WithEvents nudEdInSd As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlEdInSdDat As System.Windows.Forms.Panel
    Friend WithEvents chkNamFrmOth As System.Windows.Forms.CheckBox
    Friend WithEvents pnlEliTxtKlamCD As System.Windows.Forms.Panel
    Friend WithEvents txtEliTxtKlamCD As System.Windows.Forms.TextBox
    Friend WithEvents lblEliTxtKlamCD As System.Windows.Forms.Label
    Friend WithEvents chkEliTxtKlamCD As System.Windows.Forms.CheckBox
    Friend WithEvents chkSourSup As System.Windows.Forms.CheckBox
    Friend WithEvents lblNRSLsup As System.Windows.Forms.Label
    Friend WithEvents pnlVzSortN As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each sort panel pairs an Id and a Txt button; when each pair sits in its own panel, a choice
    ''' made in one panel leaves the others unchanged.
    ''' </summary>
    Friend WithEvents rdbVzSortIdN As System.Windows.Forms.RadioButton
    Friend WithEvents lblVzSortN As System.Windows.Forms.Label
    Friend WithEvents lblVzSortId As System.Windows.Forms.Label
    Friend WithEvents lblVzSortTxt As System.Windows.Forms.Label
    Friend WithEvents pnlVzSortS As System.Windows.Forms.Panel
    Friend WithEvents rdbVzSortTxtS As System.Windows.Forms.RadioButton
    Friend WithEvents rdbVzSortIdS As System.Windows.Forms.RadioButton
    Friend WithEvents lblVzSortS As System.Windows.Forms.Label
    Friend WithEvents pnlVzSortR As System.Windows.Forms.Panel
    Friend WithEvents rdbVzSortTxtR As System.Windows.Forms.RadioButton
    Friend WithEvents rdbVzSortIdR As System.Windows.Forms.RadioButton
    Friend WithEvents lblVzSortR As System.Windows.Forms.Label
    Friend WithEvents pnlVzSortL As System.Windows.Forms.Panel
    Friend WithEvents rdbVzSortTxtL As System.Windows.Forms.RadioButton
    Friend WithEvents rdbVzSortIdL As System.Windows.Forms.RadioButton
    Friend WithEvents lblVzSortL As System.Windows.Forms.Label
    ''' <summary>
    ''' Matches rdbVzSortIdN and pnlVzSortN by name although it is declared later; field declaration
    ''' order has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents rdbVzSortTxtN As System.Windows.Forms.RadioButton
    Friend WithEvents lblNRSLren As System.Windows.Forms.Label
    Friend WithEvents lblNRSLrec As System.Windows.Forms.Label
    Friend WithEvents chkRepoSup As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocSup As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteSup As System.Windows.Forms.CheckBox
    Friend WithEvents chkRepoRenum As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteRenum As System.Windows.Forms.CheckBox
    Friend WithEvents chkSourRenum As System.Windows.Forms.CheckBox
    Friend WithEvents lblNRSLpre As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text returns an empty string rather than Nothing when the box is cleared, so reading
    ''' these prefix boxes never yields Nothing.
    ''' </summary>
    Friend WithEvents txtNotePre As System.Windows.Forms.TextBox
    Friend WithEvents txtRepoPre As System.Windows.Forms.TextBox
    Friend WithEvents txtSourPre As System.Windows.Forms.TextBox
    Friend WithEvents chkDokFuNo As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' With ThreeState set, CheckState can also be Indeterminate, and in that state Checked still
    ''' reports True.
    ''' </summary>
    Friend WithEvents chkDprSfAftDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkDprSfAftAll As System.Windows.Forms.CheckBox
    Friend WithEvents tabDs1Sf As System.Windows.Forms.TabPage
    Friend WithEvents grpDprSfAft As System.Windows.Forms.GroupBox
    Friend WithEvents grpDprSfPers As System.Windows.Forms.GroupBox
    Friend WithEvents grpDprSfEven As System.Windows.Forms.GroupBox
    Friend WithEvents chkDprSfDeat As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Labels cannot take keyboard focus, so a mnemonic &amp; in their Text moves focus to the next
    ''' control in tab order.
    ''' </summary>
    Friend WithEvents lblDprSfNoSelect As System.Windows.Forms.Label

End Class
