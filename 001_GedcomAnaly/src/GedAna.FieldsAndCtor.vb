' Holds the state of the GedAna form: fixed GEDCOM tag and code tables, plus the counters and
' ArrayLists that the analysis fills. The constructor builds the designer controls, and Dispose
' releases them. Most fields are Shared, so they belong to the type rather than to one form
' instance, and their contents outlast any single window.
Imports OFB_Base.Base
Imports System.IO
Imports System.Text
Imports Microsoft.Win32

Partial Public Class GedAna
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Private ProjectLngDir As String = ""
    Private ProjectAppDir As String = ""
    Private ReadOnly sProjEinDir As String = "D:\Ofb\1\"
    Private sBaseDir As String = "C:\"
    Private sGedIniDir As String = ""
    Private boLoad As Boolean = True
    Private boGdzErr As Boolean = False
    Private sCharSet As String = ""

    '_____________________________________ >OFB_BaseAPRS_Codes< -------------------------------------------------------

    Private ReadOnly sAPRS_Code() As String = {"ADOP", "PEDI", "RESN", "STAT"}

    Dim aShowMark As New ArrayList()
    ''' <summary>
    ''' Sized from the Shared cCode array, which is set up before any instance exists. With 20 code
    ''' characters this gives indices 0 to 19, one integer per code.
    ''' </summary>
    Dim iCode(cCode.Length - 1) As Integer
    ''' <summary>
    ''' Contains each number from 0 to 19 exactly once, so it is a reordering of the 20 cCode
    ''' positions. When a code is added to cCode, this array must grow with it.
    ''' </summary>
    Private ReadOnly iCodeOut() As Integer = {0, 8, 15, 11, 10, 14, 9, 13, 12, 17, 16, 18, 19, 7, 2, 3, 6, 5, 4, 1}
    Public Shared cDotTxt As Char = "¤"c
    Public Shared cDotSep As Char = "."c
    '--------------------------

    Public Shared aCodeAll As New ArrayList()
    ''' <summary>
    ''' A VB array bound is the upper index, so these two arrays hold 12 and 17 counters.
    ''' </summary>
    Public Shared iDateCnt_e(11) As Integer
    Public Shared iDateCnt_d(16) As Integer


    Public Shared aDateListTxt As New ArrayList()
    Public Shared aLineListTxt As New ArrayList()

    Public Shared aNoAnalList As New ArrayList()
    Public Shared aNoAnalAnz As New ArrayList()

    ''' <summary>
    ''' Twenty entries. The quoted items without a c suffix are one-character strings that are
    ''' converted implicitly to Char.
    ''' </summary>
    Public Shared cCode() As Char =
        {"?", "#", "p"c, "t"c, "n"c, "s"c, "a"c, "o"c, "X"c, "F"c, "T"c, "Y"c, "ŝ"c, "-", "@"c, "N"c, "U"c, "ĉ"c, "c"c, "r"c}

    ''' <summary>
    ''' The 17 tag strings are kept in ascending ordinal order.
    ''' </summary>
    Public Shared sTagAllGedL() As String =
        {"_AIDN", "_ASSO", "_DMGD", "_GODP", "_GOV", "_GOVTYPE", "_LOC", "_MAIDENHEAD", "_NAME", "_POSITION", "_POST", "_PRIM", "_PRIM_CUTOUT", "_RUFNAME", "_STAT", "_UID", "_WITN"}

    Public Shared aTagUnkn As New ArrayList()

    Public Shared aSkipTag As New ArrayList()
    Public Shared aSpitzTxt As New ArrayList()
    Public Shared aSpitzLin As New ArrayList()
    Public Shared aEtyTxt As New ArrayList()
    Public Shared aEtyLin As New ArrayList()
    Public Shared aHttpFtpTxt As New ArrayList()
    Public Shared aHttpFtpLin As New ArrayList()
    Public Shared aWord60Txt As New ArrayList()

    Private ReadOnly sCodeChar() As String = {"ANSEL", "UTF-8", "UNICODE", "ASCII"}
    Private ReadOnly sCodeCharG As String = "ANSI"

    'Statuse "OK"
    Private ReadOnly sOfbOptOk() As String =
        {
            "OBJE._PRIM",
            ".PLAC._",
            "PLAC.POST",
            "_LOC",
            ".SOUR.PAGE",
            ".SOUR.DATA",
            "_ASSO"
        }

    '1.Füllen Einz_PatP
    Private ReadOnly sOfbOptP() As String =
        {
            ".ASSO @",
            "._ASSO @",
            ".ADDR",
            ".ADOP.PLAC",
            ".ALIA @",
            ".BAPM",
            ".RESI",
            ".FAX",
            ".EMAIL",
            ".WWW",
            ".URL",
            ".PHON",
            "_RUFNAME",
            ".CHIL @Xnn@._",
            ".CHIL @Xnn@.ADOP",
            ".CHIL @Xnn@.PEDI",
            ".FAMC @Xnn@._",
            ".FAMC @Xnn@.AD",
            ".FAMC @Xnn@.PE",
            "FAM._STAT"
        }

    '1.1Füllen Einz_PatP_ADDR
    Private ReadOnly sOfbOptAddrP() As String =
        {
            ".ADDR.ADR1",
            ".ADDR.ADR2",
            ".ADDR.ADR3",
            ".ADDR.CITY",
            ".ADDR.CONT",
            ".ADDR.CTRY",
            ".ADDR.POST",
            ".ADDR.STAE",
            ".ADDR._NAME"
        }

    ''' <summary>
    ''' Stored as a single string rather than an array, unlike the neighbouring option lists.
    ''' </summary>
    Private ReadOnly sOfbOptType As String = ".TYPE"

    '2.Füllen Einz_PatP_OHNE
    Private ReadOnly sOfbOptNoTy() As String =
        {
            "ASSO @Xnn@.TYPE"
        }

    Private ReadOnly sStdOptF() As String = {".."}

    ''' <summary>
    ''' The array ends with the entry "xxx", and "CENS" appears twice.
    ''' </summary>
    Private ReadOnly sCodeEvenAttrType() As String =
        {
            "ADOP", "BIRT", "BAPM", "BARM", "BASM", "BLES", "BURI", "CENS", "CHR", "CHRA", "CONF", "CREM", "DEAT",
            "EMIG", "FCOM", "GRAD", "IMMI", "NATU", "ORDN", "RETI", "PROB", "WILL", "EVEN", "ANUL", "CENS", "DIV",
            "DIVF",
            "ENGA", "MARR", "MARB", "MARC", "MARL", "MARS", "CAST", "EDUC", "NATI", "OCCU", "PROP", "RELI", "RESI",
            "TITL", "FACT", "xxx"
        }

    Private ReadOnly sCodeFamcAdopBy() As String = {"HUSB", "WIFE", "BOTH"}

    'Muss 1 : 1 Mit Anzeige aChoi_GED Übereinstimmen _Codes
    Private ReadOnly sCodeFam_StatG() As String =
        {
            "NOT MARRIED", "NEVER MARRIED", "UNKNOWN"
        }

    Private ReadOnly sCode_LocTypeG() As String = {"POLI", "RELI", "GEOG", "CULT"}

    Private ReadOnly sCodeMarrTypeG() As String = {"CIVIL", "RELI"}

    Private ReadOnly sCodeQuay() As String = {"0", "1", "2", "3"}

    Private ReadOnly sCodeSex() As String = {"M", "F", "U", "X"}

    ''' <summary>
    ''' New String(0, 1) creates one row with two columns.
    ''' </summary>
    Dim sTag_Att As String(,) = New String(0, 1) {}

    ''' <summary>
    ''' ExecutablePath includes the file name, so this is the path of the program file, not a
    ''' directory.
    ''' </summary>
    Public Shared sAppDir As String = Application.ExecutablePath
    ''' <summary>
    ''' Resolves to the current user's roaming application-data folder.
    ''' </summary>
    Public Shared sUsrDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    Public Shared sGedLng() As String = {"ged-de.lng"}
    Public Shared sHomeP As String = ""
    Public Shared lMs(10) As String        'Home-Ocean-File-Projekt_Sprache
    Public Shared lMb(40) As String       'Home-Base___G_MENÜ_Klassen etc.
    Public Shared lFd(5) As String          'Framework-Dialog
    ''' <summary>
    ''' MskOld and MskNew are sized from this value once, at type initialisation, so each gets
    ''' MskMax + 1 = 7 slots. Changing MskMax later does not resize them.
    ''' </summary>
    Public Shared MskMax As Integer = 6    'TAB-Nr
    Public Shared MskOld(MskMax) As String   'StartChoi alt
    Public Shared MskNew(MskMax) As String   'StartChoi neu

    Public Shared sDataFile As String = ""
    Public Shared sDatFile As String = ""
    Public Shared boGdz As Boolean = False   'Für Struktur oder GedcomZeilen

    Public Shared Base As New OFB_Base.OFB_Base
    Public Shared LngA As New SpracheEin
    Public Shared Gein As New GedEin

    ''' <summary>
    ''' Declared without a type, so it is an Object holding 9. The three arrays below therefore each
    ''' get 10 slots, indices 0 to 9.
    ''' </summary>
    Public Shared iRecMax = 9
    Public Shared iRecN(iRecMax) As Integer
    Public Shared iRecNs(iRecMax) As Integer
    Public Shared iAnzN(iRecMax) As Integer
    ''' <summary>
    ''' Two slots, indices 0 and 1.
    ''' </summary>
    Public Shared iAnzMN(1) As Integer

    ''' <summary>
    ''' Every one of these string arrays starts with a single element at index 0.
    ''' </summary>
    Public Shared sTagR0(0), sTagR1(0), sTagR2(0), sTagR3(0), sTagR4(0), sTagR5(0), sTagR6(0), sTagR7(0), sTagR8(0), sTagR9(0), sTagR(0), sTagRH(0) As String
    ''' <summary>
    ''' The integer arrays likewise start with one element each, and they parallel the string arrays
    ''' named with the same suffix.
    ''' </summary>
    Public Shared iTagR0(0), iTagR1(0), iTagR2(0), iTagR3(0), iTagR4(0), iTagR5(0), iTagR6(0), iTagR7(0), iTagR8(0), iTagR9(0), iTagR(0), iTagRH(0) As Integer
    Public Shared sTagRs0(0), sTagRs1(0), sTagRs2(0), sTagRs3(0), sTagRs4(0), sTagRs5(0), sTagRs6(0), sTagRs7(0), sTagRs8(0), sTagRs9(0), sTagRs(0) As String
    Public Shared iTagRs0(0), iTagRs1(0), iTagRs2(0), iTagRs3(0), iTagRs4(0), iTagRs5(0), iTagRs6(0), iTagRs7(0), iTagRs8(0), iTagRs9(0), iTagRs(0) As Integer

    ''' <summary>
    ''' Only builds the designer controls; every other field takes its declared initial value.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method instead of stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The designer components are released only on an explicit dispose, not during
            ' finalization, and only if any were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even when releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
