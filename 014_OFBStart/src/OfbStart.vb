' Holds the start form's state: a designer-generated partial Windows Forms class with its fields,
' constructor, Dispose override and 38 cmdSpec buttons. Shared fields (folders, update settings,
' language arrays, the OFB_Base object) can be read from other forms without an OfbStart
' reference. Per-instance fields hold program folders, the special-program table and three dialog
' forms. Field initializers run before the body of New, so those dialogs exist before
' InitializeComponent creates any control.
Imports System
Imports System.Collections
Imports System.Collections.ArrayList
Imports System.IO
Imports System.Diagnostics

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OfbStart
    Inherits System.Windows.Forms.Form

    ' *****************************************************************************************************************************************
    'Variable deklarieren
    ' Applikations- und sonstige Verzeichnisse
    ' ..........................................................................
    Public Shared sUsrDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\OFB"
    ''' <summary>
    ''' Shared and empty until assigned, so every form and class sees the same value once it is set.
    ''' </summary>
    Public Shared ProjectAppDir As String = ""
    ''' <summary>
    ''' Application.ExecutablePath is the full path of the running program, including the file name,
    ''' not only its folder.
    ''' </summary>
    Public Shared sAppDir As String = Application.ExecutablePath
    Public Shared sOfbIniDir As String = ""
    ''' <summary>
    ''' Per-instance program folders; all start empty and stay empty until some code assigns them.
    ''' </summary>
    Dim ProjectLngDir As String = ""
    Dim sProPgmDir As String = ""
    Dim sColPgmDir As String = ""
    Dim sConPgmDir As String = ""
    Dim sSrtPgmDir As String = ""
    Dim sOfbPgmDir As String = ""
    Dim sAnaPgmDir As String = ""
    Dim sValPgmDir As String = ""
    Dim sRedPgmDir As String = ""
    Dim sRenPgmDir As String = ""
    Dim sLstPgmDir As String = ""
    Dim sDupPgmDir As String = ""
    Dim sDefPgmDir As String = ""
    ''' <summary>
    ''' These three lists start empty, with no capacity or contents given here.
    ''' </summary>
    Dim aSpecPgmDir As New ArrayList()
    Dim aSpecButName As New ArrayList()
    Dim aSpecButCol As New ArrayList()
    ''' <summary>
    ''' Has 56 rows (indices 0 to 55) of five columns each. Only the first 12 rows are filled.
    ''' Column 0 is a key and column 1 an executable name with a leading backslash, so it can be
    ''' appended directly to a folder path. Column 2 holds "g" in the seven rows from BatchRun to
    ''' SplitList. Columns 3 and 4 are empty in every row.
    ''' </summary>
    Dim sSpecButton As String(,) = {
        {"JoinFam", "\JoinFam.exe", "", "", ""},
        {"Chars2Utf8", "\Chars2Utf8.exe", "", "", ""},
        {"SexHusbWife", "\CorSexHusbWife.exe", "", "", ""},
        {"Add2AllIndi", "\Add2AllIndi.exe", "", "", ""},
        {"ConvLvl2To1", "\ConvLvl2To1.exe", "", "", ""},
        {"BatchRun", "\BatchRun.exe", "g", "", ""},
        {"PersonSrch", "\PersonSearch.exe", "g", "", ""},
        {"SourPers", "\SourPerson.exe", "g", "", ""},
        {"TagSrch", "\GedTagSearch.exe", "g", "", ""},
        {"MissTagSrch", "\MissTagSearch.exe", "g", "", ""},
        {"GedShow", "\GedShow.exe", "g", "", ""},
        {"SplitList", "\OFB-SplitList.exe", "g", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""},
        {"", "", "", "", ""}
       }
    Dim iMaxSpecPgm As Integer = 17
    Dim iSpecButCol As Byte = 5
    ''' <summary>
    ''' Starts with one row and six columns (0 to iSpecButCol, which is 5), unlike the five columns
    ''' of sSpecButton.
    ''' </summary>
    Dim sSpecBut(0 To 0, 0 To iSpecButCol) As String
    ''' <summary>
    ''' A single element at index 0, to be read alongside the single row of sSpecBut.
    ''' </summary>
    Dim iSpecBut(0 To 0) As Integer
    Dim iButMax As Integer

    ' ..........................................................................
    Dim sIniFile As String
    Dim sStartProgFile As String
    ''' <summary>
    ''' A constant, so it is compiled into every use and cannot change at run time.
    ''' </summary>
    Const PgmVers As String = "8.2.1"
    ''' <summary>
    ''' Declared without a type, so under Option Strict Off it is an Object. It is Nothing when TEMP
    ''' is not set in the environment.
    ''' </summary>
    Dim sTempFolderPath = Environment.GetEnvironmentVariable("TEMP")
    Public Shared sDownFolder As String
    ''' <summary>
    ''' Shared, so one instance is created with the class's shared fields and used by every OfbStart
    ''' form.
    ''' </summary>
    Public Shared Base As New OFB_Base.OFB_Base    ' Klassenbask Dlg für div. Var.
    Dim boIniUsrDir As Boolean
    Dim boDevEnv As Boolean
    '
    Dim sLngDir As String
    ''' <summary>
    ''' Two fixed file names. sLngFile separately starts as an empty string.
    ''' </summary>
    Dim sOfbLng() As String = {"ofb-de.lng", "ofbout-de.lng"}
    Dim sLngFile As String = ""
    '
    Dim sLicInfo As String = ""
    '
    Public Shared boInstallOk As Boolean
    '
    Public Shared lMs() As String
    ''' <summary>
    ''' Shared arrays with no initializer, so each is Nothing until assigned. Indexing one before
    ''' that throws NullReferenceException.
    ''' </summary>
    Public Shared lFd() As String
    Public Shared lMb() As String
    '
    Dim oFiR As StreamReader
    Dim oFiWLic As StreamWriter
    Dim oFiWLng As StreamWriter
    '
    Dim UtFrm As New frmUsbTrans
    Dim UpdFrm As New frmUpdate
    Dim ChkUpdFrm As New frmChkUpd
    '
    Public Shared boCheckUpdate As Boolean
    Public Shared sLastUpdate As String = "20000101"
    Public Shared sCheckUpdate As String = "20000101"
    ''' <summary>
    ''' Shared, so a change made by any form is seen by all.
    ''' </summary>
    Public Shared iAddUpdate As Integer = 10

    Public Shared sHomeP As String = ""
    Public Shared sDownP As String = ""
    ''' <summary>
    ''' The leading backslash lets it be appended to a folder path without adding a separator.
    ''' </summary>
    Public Shared sDownExe As String = "\ofb-setup.exe"
    ' What frmUsbTrans copies: the program folder, set by cmdUsb_Click.
    Public Shared sAusPath As String = "", sAusVerz As String = "", sMedAusPath As String = ""
    ''' <summary>
    ''' Two fields per line, each with its own initial value.
    ''' </summary>
    Public Shared boMedAus As Boolean = False, bTyp As Integer = 0
    ''' <summary>
    ''' Both defaults are plain literals; other code may overwrite them because they are Public
    ''' Shared.
    ''' </summary>
    Public Shared sOutTit As String = "OFB", sIdxFiNa As String = "OFBStart.exe"
    Public Shared sSetUpStart As String = ""

    ' Arrays für die Sprachversionen 
    Public Shared arrBritetix() As String = {"", "", "", "", "", "", ""}
    ''' <summary>
    ''' Fixed sizes: two entries here and in arrOfb and arrOth, seven in arrBritetix. An index beyond
    ''' them throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared arrOsp() As String = {"", ""}
    Public Shared arrOfb() As String = {"", ""}
    '
    Public Shared arrOth() As String = {"", ""}
    '

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures MyBase.Dispose runs even if components.Dispose throws.
        Try
            ' Components are released only on an explicit Dispose (disposing is True) and only
            ' when the designer created the container. During finalization they are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach click handlers to these buttons. They are declared
    ''' out of numeric order, but every number from 19 to 56 appears exactly once.
    ''' </summary>
    Friend WithEvents cmdSpec19 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec20 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec21 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec22 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec24 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec23 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec26 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec25 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec29 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec30 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec27 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec28 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec32 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec31 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec35 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec36 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec33 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec34 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec38 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec37 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each button field stays Nothing until InitializeComponent assigns it, so handlers must not
    ''' run before New has finished.
    ''' </summary>
    Friend WithEvents cmdSpec43 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec42 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec40 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec44 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec41 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec39 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec48 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec47 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec49 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec46 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec50 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec45 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec56 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec55 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec54 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec53 As System.Windows.Forms.Button
    Friend WithEvents cmdSpec52 As System.Windows.Forms.Button
    ''' <summary>
    ''' cmdSpec51 is the last field declared in this part of the partial class.
    ''' </summary>
    Friend WithEvents cmdSpec51 As System.Windows.Forms.Button

End Class
