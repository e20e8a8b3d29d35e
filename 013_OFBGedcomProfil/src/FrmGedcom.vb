Imports System.IO
Imports OFB_Base

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmGedcom
	Inherits System.Windows.Forms.Form

#Region "Declarations"

#Region "Deklaration aller privaten Variablen"
	''' <summary>
	''' Private members here are shared by every part of this partial class, so a name declared here
	''' cannot be declared again in another part. As a Const, the version text is fixed at build
	''' time and cannot be changed from a file or at run time.
	''' </summary>
	Private Const PgmVers As String = "8.1.9"
	''' <summary>
	''' Both version constants are plain strings, not System.Version values, so any comparison made
	''' on them compares characters, not version numbers.
	''' </summary>
	Private Const sOldVers As String = "7.1.3"
	''' <summary>
	''' String fields without an initializer start as Nothing. The VB = operator treats Nothing and
	''' "" as equal, but calling a member such as Length or Trim on Nothing throws
	''' NullReferenceException.
	''' </summary>
	Private PgmName As String
	Private sAppDir As String
	''' <summary>
	''' ReadOnly means only this declaration or a constructor of the class can assign it. Any other
	''' assignment fails to compile.
	''' </summary>
	Private ReadOnly sUsrDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\OFB"
	Private ProjectLngDir As String
	Private ProjectAppDir As String
	Private ReadOnly sProjEinDir As String = "D:\Ofb\1\"
	Private sBaseDir As String
	Private sOfbIniDir As String
	Private sIniFile As String
	''' <summary>
	''' Boolean fields start as False until assigned.
	''' </summary>
	Private boIniUsrDir As Boolean
	Private sLngDir As String
	Private sOgpFile As String = ""
	Private sOfbLng() As String
	Private boLngMsg As Boolean
	''' <summary>
	''' This is a six-character string, not a number. It equals only the exact text "999999", so
	''' "0999999" or "999999 " does not match it.
	''' </summary>
	Private Const xDat As String = "999999"
	''' <summary>
	''' The separator includes a space on each side. "Name" &amp; sTrT &amp; "x" gives "Name = x",
	''' and splitting "Name=x" on it finds no separator.
	''' </summary>
	Private Const sTrT As String = " = "
	Private Const iDaysSave As Integer = 360

	''' <summary>
	''' The type is written fully qualified because, with Imports OFB_Base, the bare name OFB_Base
	''' would also name the namespace. ReadOnly fixes which object is referenced after construction,
	''' but that object's own state can still change.
	''' </summary>
	Private ReadOnly Base As New OFB_Base.OFB_Base

	''' <summary>
	''' Arrays declared without bounds are Nothing until created with ReDim or assigned. UBound or
	''' an index on them before that throws.
	''' </summary>
	Private sIattrO() As String            'Feld Individuelle Attribut Tags (gültige ohne IDENT und 'OK')
	Private sIevenO() As String            'Feld Individuelle Event-Tags   (gültige ohne IDENT)
	Private sFevenO() As String            'Feld Familie-Event-Tags   (ohne 'FAMS' und 'FAMC')
	Private sLevenO() As String
	''' <summary>
	''' Counts of the tag arrays read from the language file (set in Load). A Byte holds 0 to 255 only.
	''' </summary>
	Private bIattr As Byte         'OFB-Var Tag-Attribute Individuum
	Private bIeven As Byte       '     "          "       Events     "
	Private bFeven As Byte            '     "          "       Events     Familie
	Private bLeven As Byte
	Private sIattr() As String            'Feld Individuelle Attribut Tags (gültige ohne IDENT und 'OK')
	Private sIeven() As String            'Feld Individuelle Event-Tags   (gültige ohne IDENT)
	Private sFeven() As String            'Feld Familie-Event-Tags   (ohne 'FAMS' und 'FAMC')
	Private sLeven() As String
	Private sStdTagSel() As String         'Feld Standard-Tag-Auswahl vom User durchzuführen 
	''' <summary>
	''' ReadOnly fixes only the array reference. Its elements can still be replaced, but ReDim on it
	''' outside a constructor fails to compile, because ReDim assigns a new array.
	''' </summary>
	Private ReadOnly sTagSkip() As String = {"1 _UID", "1 ABBR", "1 REPO"}
	Private ReadOnly sEtypeSkip() As String = {"Bearbeitet"}
	Private ReadOnly sElKiBezO As String = ";geburt;biologisch;natürlich;leiblich;ehelich;birth;biological;natural;unsicher;unbekannt;?;uncertain;unknown;adoptiert;adopted;pflege;foster;" 'Optionsbetrag Eltern-/Kind-Beziehung
	''' <summary>
	''' Added to a Byte, the result is a Byte. 247 + 8 = 255 still fits, while 248 + 8 = 256 raises
	''' OverflowException when integer overflow checks are on, which is the VB default.
	''' </summary>
	Private Const bAdd As Byte = 8
	Private sLngFile As String

	Private Messages() As String
	Private lMb() As String
	Private lFd() As String
	Private sOgpDir As String

	Private arrFrm() As String

	''' <summary>
	''' Used as an array upper bound, 55 gives 56 elements with indexes 0 to 55, because VB array
	''' bounds are inclusive.
	''' </summary>
	Private Const MskMax As Byte = 55
	Private MskOld() As String
	Private MskNew() As String
	''' <summary>
	''' The reader and writer hold open file handles until Close or Dispose. Replacing the reference
	''' without closing it first leaves the old file open until the finalizer runs.
	''' </summary>
	Private oFiR As StreamReader
	''' <summary>
	''' StreamWriter buffers its output. Text reaches the file only on Flush, Close or Dispose, and
	''' a writer dropped without one of them loses its unflushed rest.
	''' </summary>
	Private oFiW As StreamWriter
	''' <summary>
	''' This writer buffers the same way as oFiW but is a separate object, so closing oFiW leaves
	''' this one open.
	''' </summary>
	Private _outputWriter As StreamWriter 'List-File
	Private boOgpErr As Boolean
	Private sListFile As String
	Private sListTxtEdit As String
#End Region

#End Region

#Region "Deklaration aller Steuerelemente"

#End Region

End Class
