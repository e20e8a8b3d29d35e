' Renders definition pairs as indented, quoted "a" -> "b" lines for display or logging, writes
' text to the log under a group heading, and opens the text definition dialog. GetLiBoDef and
' GetTextDef start every entry with a line break, so a non-empty result begins with one and no
' entries give "".
Imports System.IO

Partial Public Class GedcomConverterForm
    Inherits System.Windows.Forms.Form

    ' Ab hier die weiteren Routinen zur Transformation der Daten



    Private Function GetLiBoDef(ByVal sDat As ListBox) As String
        Dim sRet As String
        Dim iLe, i As Integer
        Dim sLe As String = "     "
        sRet = ""
        iLe = sDat.Items.Count - 1
        For i = 0 To iLe
            ' Each item is treated as a string, e.g. x, PairSeparator, y becomes "x" -> "y" after
            ' five spaces.
            sRet = sRet & vbCrLf & sLe & Chr(34) & sDat.Items(i).replace(PairSeparator, Chr(34) & " -> " & Chr(34)) & Chr(34)
        Next
        GetLiBoDef = sRet
    End Function

    ''' <summary>
    ''' Row 0 of sDat holds left sides and row 1 right sides; only the first iLen columns are read,
    ''' and bo1 writes row 0 alone.
    ''' </summary>
    Private Function GetTextDef(ByVal sDat(,) As String, ByVal iLen As Integer, Optional ByVal bo1 As Boolean = False) As String
        Dim sRet As String
        Dim iLe, i As Integer
        Dim sLe As String = "     "
        sRet = ""
        iLe = iLen - 1
        For i = 0 To iLe
            If bo1 Then
                sRet = sRet & vbCrLf & sLe & Chr(34) & sDat(0, i) & Chr(34)
            Else
                sRet = sRet & vbCrLf & sLe & Chr(34) & sDat(0, i) & Chr(34) & " -> " & Chr(34) & sDat(1, i) & Chr(34)
            End If
        Next
        GetTextDef = sRet
    End Function

    Private Sub GetTextDef4(ByRef sOut As String, ByVal sDat As String)
        ' Only the first appended line has no leading break.
        sOut = sOut & IIf(sOut.Length > 0, vbCrLf, "") & "   " & sDat.Replace(" > ", " -> ")
    End Sub

    Private Function RemoveCrLf(ByVal sTxt As String) As String
        Dim lStr As String = sTxt.replace(vbCrLf, " ")
        Return lStr
    End Function

    Private Sub ListAus(ByVal sTxt As String, ByVal sGrp As String)
        ' _logFileWriter must already be open.
        _logFileWriter.WriteLine(Messages(93) & sGrp)
        _logFileWriter.WriteLine(sTxt)
    End Sub

    Private Sub CmdSourText_Click(sender As Object, e As EventArgs) Handles cmdSourText.Click
        FrmTextDef.ShowDialog()
    End Sub

    Public Function ReplaceLastChar(ByVal sTxt As String, ByVal cOld As Char, ByVal cNew As Char) As String
        ' ("ab,", ",", ";") gives "ab;"; an empty string or another last character comes back
        ' unchanged.
        If sTxt.Length >= 1 AndAlso sTxt.EndsWith(cOld) Then
            Return sTxt.Substring(0, sTxt.Length - 1) & cNew
        Else
            Return sTxt
        End If
    End Function

End Class
