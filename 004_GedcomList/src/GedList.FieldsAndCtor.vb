' Holds the form's working state and builds it. Instance fields keep directories, load and
' selection flags, and parameter arrays for this form. The many Shared fields (arrays, ArrayLists
' and helper objects such as the selection form) belong to the type, not to any one instance, so
' all code using GedList reads and changes the same copies. The constructor only builds the
' designer controls, and Dispose releases the designer components before the base form cleans up.
Partial Public Class GedList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolved per user at construction, giving that user's roaming application data folder.
    ''' </summary>
    Private sUsrDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    Private ProjectLngDir As String = ""
    Private ProjectAppDir As String = ""
    Private ReadOnly sProjEinDir As String = "D:\Ofb\1\"
    Private sBaseDir As String = "C:\"
    Private sGedIniDir As String = ""
    Private boLoad As Boolean = True

    Private ReadOnly Gaus As New GedAus

    Private ReadOnly iStep As Integer = 100

    Private boSelOZPS(3, 0) As Boolean
    ''' <summary>
    ''' Its fifth element is the constant bsDaF (13), usable here because a Const has its value
    ''' regardless of declaration order.
    ''' </summary>
    Private iParO() As Integer = {4, 7, 18, 10, bsDaF, 20, -2}
    Private bPaA(4, 1) As Short
    Private sPaA(4, 0) As String
    Private sPaAd(2, 1) As String
    Private bPaB(3, 2) As Integer
    Private bZaA(3, 1) As Short
    Private sZaA(3, 0) As String
    Private sZaAd(1, 1) As String
    Private bZaB(2, 2) As Integer
    Private bZusIdxF(6) As Integer
    ''' <summary>
    ''' Seven codes, matching the seven slots of bZusIdxF (indices 0 to 6), one slot per code.
    ''' </summary>
    Private ReadOnly sZusCodeF() As String = {"A0", "A1", "A2", "A3", "B0", "B1", "B2"}
    Public Const bsDaF As Integer = 13
    Private sProbS(4, 0) As String

    Public Shared PgmVer As String = "4.1.5"
    ''' <summary>
    ''' Holds the executable's full path including the file name, fixed when the type is first used.
    ''' </summary>
    Public Shared sAppDir As String = Application.ExecutablePath
    Public Shared sGedLng() As String = {"ged-de.lng"}
    Public Shared sDat0 As String = "0000.00.00"
    Public Shared sTrT As String = " = "
    Public Shared PaFrm As New FrmPersonenAuswahl
    Public Shared Gein As New GedEin
    Public Shared Glxd As New GlxdInOut
    Public Shared LngR As New SpracheEin
    Public Shared Base As New OFB_Base.OFB_Base
    Public Shared sHomeP As String = ""
    Public Shared iMaxPrVN As Integer = 5
    Public Shared MskOldS(27) As String
    Public Shared MskNewS(27) As String
    Public Shared lFd(10) As String
    Public Shared lMb(40) As String
    Public Shared lMs(35) As String
    Public Shared sCharSet As String = ""
    Public Shared sGedFiNaO As String = ""
    Public Shared sDatFile As String = ""
    Public Shared boGdz As Boolean = False
    Public Shared sGedFiNaL As String = ""
    Public Shared sGxpdFiNa As String = ""
    Public Shared boOrt(8) As Boolean
    ''' <summary>
    ''' Twenty-one entries; the first eighteen match iPaDfO, and only the last three differ (34, 37,
    ''' 40 here versus 3, 9, 28).
    ''' </summary>
    Public Shared iPaDf() As Integer = {99, 0, 1, 2, 22, 16, 20, 19, 17, 23, 21, 24, 35, 38, 41, 36, 39, 42, 34, 37, 40}
    Public Shared iPaDfO() As Integer = {99, 0, 1, 2, 22, 16, 20, 19, 17, 23, 21, 24, 35, 38, 41, 36, 39, 42, 3, 9, 28}
    Public Shared bSelIdxF(8) As Integer
    ''' <summary>
    ''' Nine codes, one for each slot of bSelIdxF (indices 0 to 8).
    ''' </summary>
    Public Shared sCodeF() As String = {"A0", "A1", "A2", "A3", "A4", "B0", "B1", "B2", "B3"}
    Public Shared bIdxDat As Integer = 18
    Public Shared bIdxMax As Integer = 27
    Public Shared bIdxMaxD As Integer = 30
    Public Shared boZusDate(3) As Boolean
    Public Shared sDaI(50, 0) As String
    Public Shared iDaI(2, 0) As Integer
    Public Shared bDaI(4, 0) As Integer
    Public Shared boDaI(4, 0) As Boolean
    Public Shared sDaF(13, 0) As String
    Public Shared iDaF(3, 0) As Integer
    Public Shared bDaF(2, 0) As Integer
    Public Shared boDaF(4, 0) As Boolean
    Public Shared sZusIF(3, 0) As String
    Public Shared bStdDfO As Integer = 23
    Public Shared sOutIF(9, 0) As String
    Public Shared sOutNam(12) As String
    Public Shared iFndI(0) As Integer
    Public Shared sNoR(0, 0) As String
    Public Shared sSoR(0, 0) As String
    Public Shared aAsR As New ArrayList
    Public Shared aNoR As New ArrayList
    Public Shared aSoR As New ArrayList
    Public Shared aNoRresn As New ArrayList
    Public Shared aInRso As New ArrayList
    Public Shared aFaRso As New ArrayList
    Public Shared iIndi(1, 0) As Integer
    Public Shared iFam(1, 0) As Integer
    ''' <summary>
    ''' Read once when the type is initialized, so it keeps that year even if the program runs past
    ''' a year change.
    ''' </summary>
    Public Shared thisYear As String = Year(Now).ToString()
    Public Shared a1ResnEli As New ArrayList
    Public Shared a2ResnEli As New ArrayList
    Public Shared iColWi(12) As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer created no components, so the check
            ' avoids a null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
