' Entry of the book writing: selection and sort of the persons for the book type, the reference
' tables of the entries, the entries themselves (types 1-8 by PrepAusPerson4, type 9 by
' PrepAusPerson9) and the end of the complete file.
Partial Public Class AusOfb

    Public Sub New()
        sTr0Td8 = "<tr><td colspan=""8"">"
        ' Cells of the type-9 print version (8 columns): a leading empty cell, then the spanned rest.
        sTr1Td7 = "<tr><td>&nbsp;</td><td colspan=""7"">" : sTr1Td3 = "<tr><td>&nbsp;</td><td colspan=""3"">" : sTr1Td1 = "<tr><td>&nbsp;</td><td>"
        sTr2Td2 = "<tr><td>&nbsp;</td><td>&nbsp;</td><td colspan=""2"">" : sTd4 = "<td colspan=""4"">" : sTd3 = "<td colspan=""3"">" : sTd2 = "<td colspan=""2"">" : s1Td = "<td>&nbsp;</td>"
        aRecAll = New ArrayList
    End Sub

    ''' <summary>
    ''' Writes the entries of the book into the output folder. Returns False when no person is
    ''' selected (nothing is written then).
    ''' </summary>
    Public Function AusOfbStart() As Boolean
        boPrnt = OFB.boPrnt : boRefDel = OFB.boRefDel
        boPrntTabSplit = boPrnt AndAlso OFB.PrFrm.chkPrntTabSplit.Checked
        boPrtKopfFuss = boPrnt AndAlso OFB.PrFrm.chkPrtKopfFuss.Checked
        boSouNam = OFB.DfOpt.chkSourName.Checked : boSouFam = OFB.DfOpt.chkSourFam.Checked
        boOutDbId = OFB.DfOpt.chkDbId.Checked : boSupAutor = OFB.chkSupEinDatAut.Checked AndAlso OFB.chkSupEinDatAut.Enabled
        boInet = OFB.DfOpt.chkInetFiles.Checked
        cEtyp = "E"c : sRpat = "" : iSplitCnt = 0 : sSplitTit = "" : sSkipRef = ""
        OFB.sLast = "</table>"
        ' The split letters of the print version, "ZZZZ" closes the list.
        Dim t() As TextBox = {OFB.PrFrm.txtSplit1, OFB.PrFrm.txtSplit2, OFB.PrFrm.txtSplit3, OFB.PrFrm.txtSplit4,
                              OFB.PrFrm.txtSplit5, OFB.PrFrm.txtSplit6, OFB.PrFrm.txtSplit7, OFB.PrFrm.txtSplit8}
        Dim sDef() As String = {"F", "K", "O", "U", "V", "W", "X", "Y"}
        For i As Integer = 0 To 7 : OFB.sPrntSplit(i) = If(t(i).Text.Trim.Length > 0, t(i).Text.Trim.ToUpper, sDef(i)) : Next
        OFB.sPrntSplit(Math.Max(0, Math.Min(8, OFB.iPrntSplit - 1))) = "ZZZZ"

        ' Selection and sort; the reference lists of the last run are cleared.
        OFB.iAnzP = 0 : OFB.iAnzPall = 0 : OFB.iRefMaxPall = Math.Max(100, OFB.iRecId) : ReDim OFB.iRefPall(OFB.iRefMaxPall) : OFB.aSourIdOut.Clear() : OFB.aRefAllDatP.Clear() : OFB.aRefAllDatF.Clear()
        Dim sel As New AusSelect
        sel.SelectOrt()
        Select Case OFB.bTyp
            Case 1, 3 : If OFB.iIdxFmax >= 0 Then sel.SelectPerson_13() Else If OFB.bTyp = 1 Then sel.SelectPerson1() Else sel.SelectPerson3()
            Case 2 : sel.SelectPerson2()
            Case 4 To 8 : sel.SelectPerson4()
            Case Else : sel.SelectPerson9()
        End Select
        If OFB.iAnzP <= 0 Then Return False
        BuildRefIdx()
        ' Print pages of an earlier run (unsplit or in other parts) go, as the old lists do, so the start page links only this run's.
        If boPrnt Then OFB.Base.DeleteFiles(OFB.sAusPath, OFB.sOfbFNam & "_" & OFB.bTyp & "_w*.htm")

        ' Single files in sub folders: a fixed number of folders or a fixed number of files each.
        If OFB.boTypSdEd Then
            If OFB.rdbSdEd.Checked Then
                OFB.iAnzSdEd = Math.Max(1, CInt(OFB.nudSdEd.Value)) : OFB.siAnzEdInSd = CSng(Math.Ceiling(OFB.iAnzP / OFB.iAnzSdEd))
            Else
                OFB.siAnzEdInSd = Math.Max(1, CSng(OFB.nudEdInSd.Value)) : OFB.iAnzSdEd = CInt(Math.Ceiling(OFB.iAnzP / OFB.siAnzEdInSd))
            End If
            For i As Integer = 1 To OFB.iAnzSdEd
                Directory.CreateDirectory(OFB.sAusPath & i.ToString.PadLeft(2, "0"c))
            Next
        End If

        OFB.prbMain.Maximum = Math.Max(1, OFB.iAnzP) : OFB.prbMain.Value = 0 : OFB.prbMain.Visible = True
        If OFB.bTyp = 9 Then
            PrepAusPerson9()
            If OFB.boGesDat Then Fusszeilen("G"c)
        Else
            PrepAusPerson4()
            If OFB.boGesDat Then
                If boPrnt AndAlso OFB.boPrntSplit Then Check_PrntSplit(-1)
                OFB.oGesaFile.WriteLine(OFB.sLast)
                FusszeilenText("G"c)
                Fusszeilen("G"c)
            End If
        End If
        OFB.prbMain.Visible = False
        Return True
    End Function

    ''' <summary>
    ''' Reference tables of the written entries: iD2RsP by person id (entry index of its first
    ''' entry, -1 without one; type 9: its own tables below), iSortP29_0 (entry, person id) sorted
    ''' by id, and for the book types 1-3 the entry numbers and the surname groups of the separator lines.
    ''' </summary>
    Private Sub BuildRefIdx()
        Dim n As Integer = OFB.iAnzP
        ' Column 6 (the family of a type 2/9 entry) is read for every type; the other types get
        ' "-9" there, which matches no family.
        If OFB.sSortP.GetUpperBound(0) < 6 Then
            Dim s(6, n - 1) As String
            For e As Integer = 0 To n - 1
                For c As Integer = 0 To 6 : s(c, e) = If(c <= OFB.sSortP.GetUpperBound(0), OFB.sSortP(c, e), "-9") : Next
            Next
            OFB.sSortP = s
        End If
        ReDim OFB.iD2RsP(2, OFB.iRecId + 1), OFB.iSortP29_0(1, n - 1)
        For id As Integer = 0 To OFB.iRecId + 1
            OFB.iD2RsP(0, id) = -1 : OFB.iD2RsP(1, id) = id : OFB.iD2RsP(2, id) = -1
        Next
        For e As Integer = 0 To n - 1
            Dim r As Integer = CInt(OFB.sSortP(0, e))
            If r < 0 AndAlso OFB.bTyp = 2 Then r = CInt(OFB.sSortP(6, e)) ' type 2 "U" row: the entry of the mother
            Dim id As Integer = If(r > -1, OFB.iDaI(0, r), 0)
            If id > 0 AndAlso OFB.iD2RsP(0, id) = -1 Then OFB.iD2RsP(0, id) = e
            OFB.iSortP29_0(0, e) = e : OFB.iSortP29_0(1, e) = id
        Next
        If n > 1 Then OFB.Base.SortInt_1Z(OFB.iSortP29_0, 0, n - 1, 1, 1)
        If OFB.bTyp <= 8 Then
            ' Types 1-8: the separator line by surname; types 1-3 name the entry by its running number.
            ReDim OFB.sSortP_N(0, n - 1)
            For e As Integer = 0 To n - 1
                ' The surname as written (sSortP(1) may hold the sort key, e.g. "MUE_LLER").
                Dim r As Integer = CInt(OFB.sSortP(0, e))
                OFB.sSortP_N(0, e) = If(r > -1 AndAlso r <= OFB.sDaI.GetUpperBound(1) AndAlso OFB.sDaI(1, r).Length > 0, OFB.sDaI(1, r), OFB.sSortP(1, e))
                If OFB.bTyp <= 3 Then OFB.sSortP(3, e) = OFB.sPreNr & CStr(e + 1 + OFB.iAdNr)
            Next
        Else
            ' Type 9 (AusRefIdF9, AusRefIdP9, AusWeiPartner9): iD2RsP (entry, id) of the two persons
            ' of each entry (sSortP 0 and 6), iD2RsP_K9 (entry, id) of the children it lists.
            Dim lP As New List(Of Integer()), lK As New List(Of Integer())
            For e As Integer = 0 To n - 1
                Dim r As Integer = CInt(OFB.sSortP(0, e)), m As Integer = CInt(OFB.sSortP(6, e))
                For Each x As Integer In {r, m}
                    If x > -1 Then lP.Add({e, OFB.iDaI(0, x)})
                Next
                If r > -1 AndAlso OFB.sDaI(26, r).StartsWith("I_OFB_") Then SelectKinder_NoPar(r) : OFB.iAnzK = iAnzKu Else SelectKinder29(r, m, CInt(OFB.sSortP(4, e)))
                For c As Integer = 0 To OFB.iAnzK - 1 : lK.Add({e, CInt(OFB.sSortK(2, c))}) : Next
            Next
            OFB.iD2RsP = RefTab9(lP, OFB.iAnzP9) : OFB.iD2RsP_K9 = RefTab9(lK, OFB.iAnzP9K)
        End If
    End Sub

    ' The (entry, id) pairs as a table sorted by id; n gets their number.
    Private Function RefTab9(ByVal l As List(Of Integer()), ByRef n As Integer) As Integer(,)
        n = l.Count
        Dim t(1, Math.Max(0, n - 1)) As Integer
        For i As Integer = 0 To n - 1 : t(0, i) = l(i)(0) : t(1, i) = l(i)(1) : Next
        If n > 1 Then OFB.Base.SortInt_1Z(t, 0, n - 1, 1, True)
        Return t
    End Function

    ' "Berechne Alter bei Tod + Heirat": the age in full years at sDat (death, marriage) from the birth
    ' date of each person p, "?" for one without it; "" when off, protected or no age is known.
    Private Function AgeTxt(ByVal sDat As String, ByVal boProt As Boolean, ByVal ParamArray p() As Integer) As String
        If Not OFB.DfOpt.chkCalcAgeDM.Checked OrElse boProt OrElse sDat = "0000.00.00" Then Return ""
        Dim a() As String = p.Select(Function(x) If(x < 0 OrElse OFB.sDaI(3, x) = "0000.00.00" OrElse OFB.boDaI(2, x), "?", CStr(OFB.AusS.CalcAge_Yi(OFB.sDaI(3, x), sDat)))).ToArray
        If a.All(Function(x) x = "?") Then Return ""
        Return OFB.Base.InsDat(OFB.lOu(If(a.Length = 1, 309, 310)), a(0), a(a.Length - 1), "", "")
    End Function

End Class
