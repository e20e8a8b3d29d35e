' Holds the fields of a Windows Forms form whose class is split across partial declarations:
' constants, Shared values that every instance sees, and private strings, a date and file streams
' that belong to one form.
Imports System.IO
Imports OFBase

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class GedDef
    Inherits System.Windows.Forms.Form

    Public Const PgmVer = "4.1.1"

    Public Const sOldVers = "3.0.0"

    Public Shared PgmName As String

    Private sIniFile As String
    Private boIniUsrDir As Boolean
    ''' <summary>
    ''' Shared, so one flag serves every instance of the form.
    ''' </summary>
    Public Shared boDevEnv As Boolean

    Public Shared sLngDir As String

    Private sGedTxtEdit As String
    Private sLogTxtEdit As String
    Private tSaveO As Date
    Public Const iDaysSave As Integer = 360
    Private Const xDat = "999999"

    Public Shared sLngFile As String
    Private sGxpdDir As String

    Private arrFrm() As String

    Public Const MskMax As Byte = 14

    '-- Für Show-GedPGM
    Private oFiR As StreamReader
    Private oFiW As StreamWriter
    Private oFiWl As StreamWriter
    Private sListTxtEdit As String

    Private components As System.ComponentModel.IContainer

End Class
