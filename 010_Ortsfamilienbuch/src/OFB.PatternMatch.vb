' Pattern test of the person selection and the proband search.
Partial Public Class OFB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True when sVal matches sPat, ignoring case. "*" stands for any text and "?" for one
    ''' character; a pattern without them matches values that begin with it. An empty pattern
    ''' matches everything.
    ''' </summary>
    Public Shared Function CheckPaArr(ByVal sVal As String, ByVal sPat As String) As Boolean
        If sPat Is Nothing OrElse sPat.Trim.Length = 0 Then Return True
        If sVal Is Nothing Then sVal = ""
        Dim p As String = sPat.Trim.ToLower
        If p.IndexOf("*"c) < 0 AndAlso p.IndexOf("?"c) < 0 Then p &= "*"
        ' Characters that Like treats as special are put in brackets so they count literally.
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In p
            Select Case c
                Case "["c, "]"c, "#"c : sb.Append("[").Append(c).Append("]")
                Case Else : sb.Append(c)
            End Select
        Next
        Return sVal.Trim.ToLower Like sb.ToString
    End Function

End Class
