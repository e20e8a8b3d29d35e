' Holds the shared and per-instance state of the main GEDCOM form, plus its constructor and
' disposal. Shared fields are initialized once per type, so every GedRed instance sees the same
' helper forms, file names, selection flags and record arrays. Instance fields keep this form's
' folder paths and layout tables. The constructor builds the designer controls, and Dispose
' releases them before handing off to the base Form.
Option Explicit On
Option Strict On

Partial Public Class GedRed
    Inherits System.Windows.Forms.Form

    Public Shared                                PgmVer As String = "5.1.9"
    ''' <summary>
    ''' Application.ExecutablePath is the full path of the running program including its file name,
    ''' not just the folder.
    ''' </summary>
    Public Shared                                sAppDir As String = Application.ExecutablePath
    ''' <summary>
    ''' Each helper form or object here is created once, when the type is first used, and is shared
    ''' by every GedRed instance instead of being created per form.
    ''' </summary>
    Public Shared                                PaFrm As FrmPersonenAuswahl  = New FrmPersonenAuswahl
    Public Shared                                Gein As GedEin = New GedEin
    Public Shared                                Grxd As GrxdInOut  = New GrxdInOut
    Public Shared                                PrSel As frmProbAuswahl = New frmProbAuswahl
    Public Shared                                LngR As SpracheEin = New SpracheEin
    Public Shared                                ShExp As frmShowExpl = New frmShowExpl
    Public Shared                                Base As OFB_Base.OFB_Base = New OFB_Base.OFB_Base()
    Public Shared                                sGedLng() As String = {"ged-de.lng"}
    Public Shared                                sHomeP As String = ""    ' Home-Pfad beim extern. Starten
    Public Shared                                sDat0 As String = "0000.00.00"
    ''' <summary>
    ''' One As String applies to the whole list, so all five are string arrays. VB bounds are upper
    ''' indexes, so MskOldS(21) has 22 slots, indexes 0 to 21.
    ''' </summary>
    Public Shared                                MskOldS(21), MskNewS(21), lFd(10), lMb(40), lMs(35) As String


    'Sprache
    Public Shared                    sChr(1) As String

    ''' <summary>
    ''' Resolves to the current user's roaming application-data folder when each form instance is
    ''' built.
    ''' </summary>
    Dim sUsrDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    Dim ProjectLngDir As String = "", ProjectAppDir As String = ""
    ''' <summary>
    ''' ReadOnly fields can be assigned only here or in the constructor, so this fixed path stays
    ''' the same for the form's lifetime.
    ''' </summary>
    ReadOnly    sProjEinDir As String = "D:\Ofb\1\"
    Dim         sBaseDir As String = "C:\"
    Dim         sGedIniDir As String = "", boLoad As Boolean = True
    ''' <summary>
    ''' ReadOnly fixes only the reference; the GedAus object itself can still change state.
    ''' </summary>
    ReadOnly    Gaus As New GedAus
    Dim         sGedFiNaOalt As String = ""

    Public Shared sCharSet As String = ""
    Public Shared sGedFiNaO As String = "", sDatFile As String = ""
    Public Shared boGdz As Boolean = False
    Public Shared sGedFiNaM As String = "", sGedFiNaTmp As String = ""
    Public Shared sGedFiNaL As String = "", sGxpdFiNa As String = ""


    '--Parameter für GEDCOM-Import und -Auswahl
    Public Shared            boOrt(8) As Boolean, iPaDf() As Int32 = {99, 0, 1, 2, 22, 16, 20, 19, 15, 17, 23, 21, 24, 35, 38, 41, 36, 39, 42, 34, 37, 40}, bSelIdxF(8) As Int32
    ReadOnly                 iStep As Integer = 100
    Public Shared            boIdxDup(5) As Boolean, boDsSf(10) As Boolean, boDs1(7) As Boolean, boZusDate(3) As Boolean
    ''' <summary>
    ''' The last dimension starts with upper bound 0, one column. ReDim Preserve can resize only the
    ''' last dimension, so only that one can grow while keeping existing values.
    ''' </summary>
    Dim                      boSelOZP(2, 0 To 0) As Boolean
    ReadOnly                 iParO() As Int32 = {4, 7, 18, 10, 13, 20, -2}
    ''' <summary>
    ''' bIdxDup has six entries, matching the six slots of boIdxDup(5).
    ''' </summary>
    Public Shared            bIdxDup() As Int16 = {13, 14, 16, 17, 19, 20}, bIdxDat As Int32 = 19, bIdxMax As Int32 = 28, bIdxMaxD As Int32 = 31
    Public Shared            sCodeF() As String = {"A0", "A1", "A2", "A3", "A4", "B0", "B1", "B2", "B3"}
    Dim                      bPaA(4, 1) As Int16, sPaA(4, 0 To 0) As String, sPaAd(2, 1) As String, sPaEinf(1, 0 To 0) As String, boPaA(4, 0 To 0) As Boolean, bPaB(3, 2) As Int32
    Dim                      bZaA(3, 1) As Int16, sZaA(3, 0 To 0) As String, sZaAd(1, 1) As String, bZaB(2, 2) As Int32, bZusIdxF(6) As Int32
    ''' <summary>
    ''' sDsMsg has eleven texts, the same count as the boDsSf(10) flags.
    ''' </summary>
    Public Shared            bDs1(3) As Int32, sDsMsg() As String = {"BCDBM - kein Datum", "BDM AFT <xx", "DM AFT <xx", "BDM AFT all", "Tod ohne Datum", "durch Eltern", "durch Kind", "durch Partner", "durch Partner", "durch Eltern", "ohne Datum und Eltern"}
    ReadOnly                 sZusCodeF() As String = {"A0", "A1", "A2", "A3", "B0", "B1", "B2"}
    Dim                      sZusEliPers(1) As String, bZusEliPers(1) As Byte
    Dim                      sDsPersFile As String = "", sDsRuleFile As String = ""
    Public Shared            aRemDs As New ArrayList, a1TagO As New ArrayList, a1NamO As New ArrayList, a2TagO As New ArrayList, a2NamO As New ArrayList, aTypO As New ArrayList, aTyNamO As New ArrayList, aRecTag As New ArrayList
    Public Shared            a1ResnEli As New ArrayList, a2ResnEli As New ArrayList
    Public Shared            a1Sel As New ArrayList, a2Sel As New ArrayList, aTySel As New ArrayList
    Public Shared            a1Fnd As New ArrayList, a2Fnd As New ArrayList, aTyFnd As New ArrayList, aDtFnd As New ArrayList
    Public Shared            boRecTag(4) As Boolean, boRecTagSel(4) As Boolean
    ''' <summary>
    ''' The 2D arrays follow the same layout: fixed rows in the first dimension and a single
    ''' starting column in the last, the only dimension ReDim Preserve can grow.
    ''' </summary>
    Public Shared            aIndiRec As New ArrayList, sDaI(49, 0) As String, iDaI(3, 0) As Int32, bDaI(4, 0) As Int32, boDaI(4, 0) As Boolean
    Public Shared            sDaF(14, 0) As String, iDaF(3, 0) As Int32, bDaF(2, 0) As Int32, boDaF(4, 0) As Boolean
    Public Shared            sSelDatTxtOld As String = ""
    Public Shared            sZusIF(3, 0) As String, iFndI(0) As Int32
    Public Shared            sNoR(0, 0) As String, sSoR(0, 0) As String
    Public Shared            aAsR As New ArrayList, aLoR As New ArrayList, aNoR As New ArrayList, aObR As New ArrayList, aReR As New ArrayList, aSoR As New ArrayList
    Public Shared            aNoRresn As New ArrayList, aInRso As New ArrayList, aFaRso As New ArrayList
    Public Shared            iIndi(1, 0) As Int32, iFam(1, 0) As Int32
    Public Shared            sLoRc(3, 0) As String, sNoRc(0, 0) As String, sObRc(1, 0) As String, sReRc(0, 0) As String, sSoRc(3, 0) As String
    ''' <summary>
    ''' Evaluated once at type initialization, so a session that runs past New Year keeps the
    ''' earlier year.
    ''' </summary>
    Public Shared            thisYear as String = Year(Now).ToString


    ''' <summary>
    ''' sBuff(50) has 51 slots, and iMaxBuf holds the highest valid index, 50.
    ''' </summary>
    Private sBuff(50) As String, iMaxBuf As Int32 = 50, boSaveTmpFile As Boolean = False

    'Wird vom Windows Form-Designer benötigt.

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure base disposal runs even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and only when the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
