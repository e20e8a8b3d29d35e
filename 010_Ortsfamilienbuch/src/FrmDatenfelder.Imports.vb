Imports GenTree
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class FrmDatenfelder
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer erzeugter Code "

#End Region

End Class
