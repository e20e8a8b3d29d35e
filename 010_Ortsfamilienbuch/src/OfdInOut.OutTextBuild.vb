' Builds semicolon-separated output text by joining integer arrays and replacing each output
' line's tail with an lOu entry.
Partial Public Class OfdInOut

    ''' <summary>
    ''' Returns the first anz values, each followed by ";". For example, {3,7} with anz 2 gives
    ''' "3;7;", and anz 0 gives "".
    ''' </summary>
    Private Function PutBoutSort(ByVal bOut() As Integer, ByVal anz As Integer) As String
        Dim res As String = ""

        For i As Integer = 0 To anz - 1
            res = res & bOut(i).ToString & ";"
        Next

        Return res
    End Function
    Public Sub Build_sOutTextO()
        Dim p As Integer

        For i As Integer = 0 To OFB.bOutText - 1
            OFB.sOutTextO(i) = OFB.sOutTextO(i).Replace(" |=| ", ";")
            p = OFB.sOutTextO(i).IndexOf(";")
            ' Keeps the text through the first ";" and appends the lOu entry indexed by
            ' idxOutText(i), so "A |=| B" becomes "A;" plus that entry. Lines without a separator
            ' stay unchanged.
            If p > -1 Then OFB.sOutTextO(i) = OFB.sOutTextO(i).Substring(0, p + 1) & OFB.lOu(OFB.idxOutText(i))
        Next
    End Sub
End Class
