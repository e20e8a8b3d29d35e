' Splits text of percent-separated tag;name pairs into two parallel lists, tags and names, matched
' by index.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Public Class SpracheEin

    Private Sub String2Arrs(sTxt As String, ByRef aTag As ArrayList, ByRef aNam As ArrayList)
        Dim aParts As String()
        ' "%a" counts as a separator too, so "A;x%aB;y" gives the parts "A;x" and "B;y".
        Dim sParts As String() = sTxt.Replace("%a", "%").Split("%")
        aTag.Clear()
        aNam.Clear()
        For i As Integer = 0 To sParts.Length - 1
            aParts = sParts(i).Split(";")
            aTag.Add(aParts(0))
            ' Each part needs a semicolon, or index 1 is out of range.
            aNam.Add(aParts(1))
        Next
    End Sub

End Class
