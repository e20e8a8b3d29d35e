Imports System.IO

Partial Public Class FrmGedcom
    ' Allgemeine Variable


#Region "OutList"
    ''' <summary>
    ''' If either list is empty, only Messages(21) with a notice is written; otherwise each selected
    ''' item's text before its first space is joined.
    ''' </summary>
    Private Sub OutListStdGrp(lstAva As ListBox, lstSel As ListBox)
        Dim sTxt As String = ""
        Dim sT2 As String = Messages(21)

        If lstAva.Items.Count = 0 Then
            _outputWriter.WriteLine(Messages(21) + Messages(22))
            Exit Sub
        End If
        If lstSel.Items.Count = 0 Then
            _outputWriter.WriteLine(Messages(21) + Messages(23))
            Exit Sub
        End If

        Dim iAnz1 As Integer
        Dim iAnz2 As Integer
        For iAnz1 = 0 To lstSel.Items.Count - 1
            ' The check runs before appending, so a line can pass 90 characters by one item;
            ' continuation lines start with three spaces.
            If (sT2 + sTxt).Length > 90 Then
                _outputWriter.WriteLine(sT2 + sTxt.Substring(2))
                sTxt = ""
                sT2 = "   "
            End If
            iAnz2 = lstSel.Items(iAnz1).ToString.IndexOf(" ")
            sTxt += ", " + lstSel.Items(iAnz1).ToString.Remove(iAnz2)
        Next

        _outputWriter.WriteLine(sT2 + sTxt.Substring(2))
    End Sub
    ''' <summary>
    ''' Nothing is written unless boI or boF is set; e.g. boI only, s1 "A", s2 "" gives "I  " and "1
    ''' A".
    ''' </summary>
    Private Sub OutListSpecGrp(boI As Boolean, boF As Boolean, s1 As String, s2 As String, s3 As String)
        Dim sFam As String

        If boI AndAlso boF Then
            sFam = "I/F"
        ElseIf boI Then
            sFam = "I  "
        ElseIf boF Then
            sFam = "  F"
        Else
            sFam = ""
        End If

        If sFam <> "" Then _outputWriter.WriteLine(Base.InsDat(Messages(20), sFam, "1 " + s1 & IIf(s2.Length > 0, " + 2 " + s2, ""), s3, ""))

    End Sub
    ''' <summary>
    ''' ByRef lets the caller's buffer be reset to three spaces, so later text continues as an
    ''' indented line.
    ''' </summary>
    Private Sub OutList(ByRef sTxt As String, Optional ByVal boOut As Boolean = False)
        ' OK, allgemein nur ausgeben, wenn Länge stimmt, da sonst Fehler etc.
        If sTxt.Length > 10 Then
            If sTxt.Length > 100 OrElse boOut Then
                _outputWriter.WriteLine(sTxt)
                sTxt = "   "
            End If
        End If
    End Sub
#End Region

End Class
