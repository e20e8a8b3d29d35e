' List of the persons that data protection hides or shortens (chkDprList, shown by cmdDprList).
Partial Public Class GedEin

    ''' <summary>
    ''' Writes sDsFile: one line per person with mark 1 (not written), 2 (no dates), 3 (name only)
    ''' or 4 (removed), sorted by name: id, surname, given name, birth date, what was done.
    ''' </summary>
    Public Sub AusPersonDS()
        ' Asked for while the protection marks are set; written when the tables are complete.
        ' Persons with mark 4 are removed before that, so their lines are taken now.
        boDsListPending = True
        lDsGone = New List(Of String)
        For i As Integer = 0 To OFB.iRecId - 1
            If OFB.bDaI(8, i) = 4 Then lDsGone.Add(DsLine(i, 4, CStr(aIndiId(i)).Trim("@"c)))
        Next
    End Sub

    Private boDsListPending As Boolean
    Private lDsGone As New List(Of String)

    Private Function DsLine(i As Integer, m As Integer, id As String) As String
        Return (OFB.sDaI(1, i) & ", " & OFB.sDaI(0, i)).PadRight(40) & vbTab & id & vbTab &
               OFB.sDaI(3, i) & vbTab & OFB.lMs(If(m = 0, 322, 312 + m))
    End Function

    Private Sub WriteDsList()
        If OFB.sDsFile Is Nothing OrElse OFB.sDsFile.Length = 0 Then Exit Sub
        Dim lst As New List(Of String)
        Dim iCnt(4) As Integer ' 0: protected by the standard rules, 1-4 marks
        For i As Integer = 0 To OFB.iRecId - 1
            ' Marks 1-4 of the profile; 9 with boDaI(0): protected by the standard rules (list as 0)
            Dim m As Integer = OFB.bDaI(8, i)
            If m = 9 AndAlso OFB.boDaI(0, i) Then m = 0 Else If m < 1 OrElse m > 4 Then Continue For
            iCnt(m) += 1
            lst.Add(DsLine(i, m, OFB.sDaI(26, i)))
        Next
        lst.AddRange(lDsGone) : iCnt(4) += lDsGone.Count
        lst.Sort(StringComparer.CurrentCultureIgnoreCase)
        Using sw As New StreamWriter(OFB.sDsFile, False, New UTF8Encoding(True))
            sw.WriteLine(Base.InsDat(OFB.lMs(312), IO.Path.GetFileName(OFB.sGedFile), Now.ToString("yyyy-MM-dd HH:mm"), "", ""))
            sw.WriteLine()
            For Each s As String In lst : sw.WriteLine(s) : Next
            sw.WriteLine()
            For m As Integer = 0 To 4
                sw.WriteLine(OFB.lMs(If(m = 0, 322, 312 + m)) & ": " & iCnt(m))
            Next
        End Using
    End Sub

End Class
