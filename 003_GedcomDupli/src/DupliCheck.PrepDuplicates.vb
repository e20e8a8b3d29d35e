' Preparation of the person table before the pairs are compared.
Partial Public Class DupliCheck

    ''' <summary>
    ''' Joins the second file's persons to the table, fills the date ranges and the coded names
    ''' (columns 12 to 15), the presence flags boDaI, and sSortN, the record order sorted by the
    ''' coded surname for each file.
    ''' </summary>
    Private Sub PrepDuplikate()
        Dim f As GedDup = My.Forms.GedDup
        Dim i, k, iFile, iDif, n1 As Integer
        Dim w() As String
        Dim sCode As String

        boChkSex = Not f.chkDupSex.Checked
        boChkNnam = f.chkDupNnam.Checked
        boChkVnam = f.chkDupVnam.Checked
        boChkOnam = f.chkDupOnam.Checked
        boChkDate = f.chkDupDate.Checked
        sNnSepa = f.txtDupNnamSep.Text : iNnSepa = sNnSepa.Length
        sOnSepa = f.txtDupOnamSep.Text : iOnSepa = sOnSepa.Length
        boDupSkip = GedDup.aDupSkip.Count > 0
        iDif = CInt(f.nudDupDate.Value)
        arrNn.Clear() : arrVn.Clear() : arrOn.Clear()

        If GedDup.boComp2Ged Then
            GedDup.iRecId1 = GedDup.iRecId
            Combine2Ged()
        End If
        ReDim Preserve GedDup.boDaI(GedDup.bboDaI, Math.Max(0, GedDup.iRecId - 1))

        For i = 0 To GedDup.iRecId - 1
            ' the first CHR/BAPM and BURI stand in for a missing birth and death
            If GedDup.sDaI(2, i) = "0000.00.00" Then GedDup.sDaI(2, i) = GedDup.sDaI(4, i)
            If GedDup.sDaI(3, i) = "" Then GedDup.sDaI(3, i) = GedDup.sDaI(5, i)
            If GedDup.sDaI(6, i) = "0000.00.00" Then GedDup.sDaI(6, i) = GedDup.sDaI(8, i)
            If GedDup.sDaI(7, i) = "" Then GedDup.sDaI(7, i) = GedDup.sDaI(9, i)
            PrepDateComp(i)
            GedDup.boDaI(4, i) = GedDup.sDaI(2, i) <> "0000.00.00"
            GedDup.boDaI(5, i) = GedDup.sDaI(6, i) <> "0000.00.00"
            GedDup.sDaI(4, i) = DateCalcDay(GedDup.sDaI(2, i), iDif, False)
            GedDup.sDaI(5, i) = DateCalcDay(GedDup.sDaI(2, i), iDif, True)
            GedDup.sDaI(8, i) = DateCalcDay(GedDup.sDaI(6, i), iDif, False)
            GedDup.sDaI(9, i) = DateCalcDay(GedDup.sDaI(6, i), iDif, True)

            GedDup.boDaI(0, i) = GedDup.sDaI(0, i) <> ""
            GedDup.boDaI(8, i) = GedDup.sDaI(16, i) <> ""
            GedDup.sDaI(12, i) = GedDup.sDaI(0, i)
            GedDup.sDaI(13, i) = PrepNameO(GedDup.sDaI(13, i), sNnSepa, True)
            GedDup.sDaI(14, i) = PrepNameO(GedDup.sDaI(3, i), sOnSepa, False)
            GedDup.sDaI(15, i) = PrepNameO(GedDup.sDaI(7, i), sOnSepa, False)
            GedDup.boDaI(2, i) = GedDup.sDaI(14, i) <> ""
            GedDup.boDaI(3, i) = GedDup.sDaI(15, i) <> ""
            If boChkNnam Then AddWords(arrNn, GedDup.sDaI(13, i))
            If boChkVnam Then AddWords(arrVn, GedDup.sDaI(12, i))
            If boChkOnam Then AddWords(arrOn, GedDup.sDaI(14, i)) : AddWords(arrOn, GedDup.sDaI(15, i))
        Next

        If boChkNnam Then ReduceAndCode("N"c)
        If boChkVnam Then ReduceAndCode("V"c)
        If boChkOnam Then ReduceAndCode("O"c)

        For i = 0 To GedDup.iRecId - 1
            If boChkNnam Then SplitAndJoinNO(f.chkMul1Nnam.Checked, "N"c, 13, 1, i)
            GedDup.boDaI(1, i) = GedDup.sDaI(13, i).Trim <> ""
            If boChkVnam Then
                ' every given name gets its own code, enclosed in blanks for the word tests
                w = GedDup.sDaI(12, i).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                sCode = ""
                For k = 0 To w.Length - 1
                    sCode &= " " & sVnCode(arrVn.BinarySearch(w(k)))
                Next
                GedDup.sDaI(12, i) = IIf(w.Length > 0, sCode & " ", "")
                GedDup.iDaI(0, i) = w.Length
            End If
            If boChkOnam Then
                SplitAndJoinNO(f.chkMul1Onam.Checked, "O"c, 14, 2, i)
                SplitAndJoinNO(f.chkMul1Onam.Checked, "O"c, 15, 3, i)
            End If
        Next

        ' sort order: 0 no surname, 1 surname without code or several surnames, 2 coded surname; then by the code
        ReDim sSortN(2, Math.Max(0, GedDup.iRecId - 1))
        ReDim iSortN(1, 2)
        For i = 0 To GedDup.iRecId - 1
            iFile = IIf(GedDup.boComp2Ged AndAlso i >= GedDup.iRecId1, 1, 0)
            k = If(GedDup.sDaI(1, i) = "", 0, If(GedDup.boDaI(1, i) AndAlso GedDup.iDaI(1, i) <= 1, 2, 1))
            iSortN(iFile, k) += 1
            sSortN(0, i) = CStr(i)
            sSortN(1, i) = CStr(k)
            sSortN(2, i) = GedDup.sDaI(13, i)
        Next
        If boChkNnam AndAlso Not GedDup.boUidOnly Then
            n1 = IIf(GedDup.boComp2Ged, GedDup.iRecId1, GedDup.iRecId)
            If n1 > 1 Then GedDup.Base.SortString_2Z(sSortN, 0, n1 - 1, 1, 2, True)
            If GedDup.iRecId - n1 > 1 Then GedDup.Base.SortString_2Z(sSortN, n1, GedDup.iRecId - 1, 1, 2, True)
        End If
    End Sub

    ''' <summary>
    ''' Surname or place prepared for coding: "[...]" additions and skipped words removed, the
    ''' separator characters turned into "¤", which parts several names.
    ''' </summary>
    Private Function PrepNameO(ByVal sTxt As String, ByVal sSepa As String, ByVal boName As Boolean) As String
        If boName AndAlso sTxt.IndexOf("[") > 0 Then sTxt = RemoveName(sTxt)
        If boDupSkip Then sTxt = CheckDupSkip(sTxt)
        For Each c As Char In sSepa
            sTxt = sTxt.Replace(c, "¤"c)
        Next
        Return RemMultChars(sTxt, "¤"c).Trim("¤"c).Trim
    End Function

    Private Sub AddWords(ByVal arr As ArrayList, ByVal sTxt As String)
        For Each s As String In sTxt.Split(New Char() {" "c, "¤"c}, StringSplitOptions.RemoveEmptyEntries)
            arr.Add(s)
        Next
    End Sub

End Class
