#Region "Imports"
Imports System.ComponentModel
Imports System.Math
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports OFBx.GEDCOM
Imports OFBx.Personen
#End Region ' Imports

Partial Public Class GedList
    Inherits System.Windows.Forms.Form

#Region "Designer Code"


#End Region
End Class
