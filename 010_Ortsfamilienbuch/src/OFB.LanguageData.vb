' Data that follow from the language files: list file names, counts of the naming arrays, the
' output texts of the naming window, the book types, month and date prefix texts.
Partial Public Class OFB
    Inherits System.Windows.Forms.Form

    ' File name parts of the index lists (bVzTyp 0-24) and of the N/R/S/L pages (25-28).
    Public Shared ReadOnly sParFDef() As String = {"man", "fra", "per", "vn", "nn", "ho", "occ", "gd", "td", "ort", "hd", "ahn", "pam", "paf",
        "fn", "lo", "php", "cau", "jt", "zu", "we", "ao", "ruf", "hof", "akt", "note", "repo", "sour", "loc"}

    ' lOu index of each entry of the output texts shown in the naming window (description lFd(100 + i)).
    Public Shared ReadOnly idxOutTextDef() As Integer = {35, 102, 77, 25, 115, 116, 129, 137, 138, 139, 98, 99, 299, 79, 80, 73, 78, 132,
        134, 70, 71, 283, 131, 298, 106, 300, 284}

    ' Output texts as the language file gives them, before the naming definitions change lOu.
    Public Shared lOuOrig() As String

    ''' <summary>
    ''' Runs after each reading of the language files (start, language switch).
    ''' </summary>
    Public Shared Sub AfterLngLoad()
        sParF = CType(sParFDef.Clone, String())
        sParFF = "all"
        For i As Integer = 0 To sParVl.Length - 1 : sParVl(i) = "" : Next
        sParVl(5) = "vorw"
        lOuOrig = CType(lOu.Clone, String())
        ' Counts of the naming arrays and the label arrays built from them.
        bBaseNam = Len0(sBaseNam) : bBase2Nam = Len0(sBase2Nam) : bSourNam = Len0(sSourNam) : bRepoNam = Len0(sRepoNam)
        bObjeNam = Len0(sObjeNam) : bLocNam = Len0(sLocNam) : bDatV = Len0(sDatV)
        ReDim s2TgNam(Math.Max(4, bBase2Nam - 1)), sSoTgNam(Math.Max(15, bSourNam - 1)), sReTgNam(Math.Max(5, bRepoNam - 1))
        ReDim sObTgNam(Math.Max(4, bObjeNam - 1)), sLoTgNam(Math.Max(9, bLocNam - 1)), sSoTgTz(7), sReTgTz(2), sObTgTz(2)
        If sSoCoNamO Is Nothing OrElse sSoCoNamO.Length = 0 Then sSoCoNamO = {""}
        If sSoCoNam Is Nothing Then sSoCoNam = CType(sSoCoNamO.Clone, String())
        ' Output texts of the naming window: "description;text".
        bOutText = idxOutTextDef.Length
        idxOutText = CType(idxOutTextDef.Clone, Integer())
        ReDim sOutTextO(bOutText - 1)
        For i As Integer = 0 To bOutText - 1
            sOutTextO(i) = If(lFd(100 + i), "").Replace(";", ",") & ";" & If(lOu(idxOutText(i)), "")
        Next
        If sOutText Is Nothing OrElse sOutText.Length <> bOutText Then sOutText = CType(sOutTextO.Clone, String())
        ' Book types
        Dim f As OFB = Inst
        If f IsNot Nothing Then
            Dim k As Integer = Math.Max(0, f.cmbOfbTyp.SelectedIndex)
            f.cmbOfbTyp.Items.Clear()
            For i As Integer = 81 To 89 : f.cmbOfbTyp.Items.Add(If(lFd(i), CStr(i - 80))) : Next
            f.cmbOfbTyp.SelectedIndex = Math.Min(k, 8)
            ' Choice lists of the main window from lFd 160 on, in this order, the chosen entry kept
            Dim n As Integer = 160
            For Each c As ComboBox In {f.cmbSex, f.cmbGenSign, f.cmbFormDatum, f.cmbFettName, f.cmbItaName, f.cmbNameCapi, f.cmbNameFont, f.cmbJaTaSort, f.cmbPhonNN, f.cmbPersAll}
                Dim j As Integer = c.SelectedIndex, m As Integer = c.Items.Count
                c.Items.Clear()
                For i As Integer = 0 To m - 1 : c.Items.Add(If(lFd(n + i), CStr(i + 1))) : Next
                c.SelectedIndex = j : n += m
            Next
        End If
        If PaFrm IsNot Nothing Then PaFrm.FillLists()
        ' Groups of the naming window
        If NaFrm IsNot Nothing Then
            Dim g As Integer = Math.Max(0, NaFrm.cmbDatGrp.SelectedIndex)
            NaFrm.cmbDatGrp.Items.Clear()
            For i As Integer = 141 To 158 : NaFrm.cmbDatGrp.Items.Add(If(lFd(i), CStr(i - 140))) : Next
            NaFrm.cmbDatGrp.SelectedIndex = Math.Min(g, 17)
        End If
        ' Data groups of the data field window's sort tab
        If DfOpt IsNot Nothing Then DfOpt.FillDatGrp()
        BuildDateTexts()
    End Sub

    ' Book type of the window (the .ofd lines of the type-bound options depend on it).
    Public Shared Sub SetTyp()
        bTyp = Math.Max(0, Inst.cmbOfbTyp.SelectedIndex) + 1
        boTyp48 = bTyp >= 4 AndAlso bTyp <= 8 : boTyp46 = bTyp >= 4 AndAlso bTyp <= 6 : boTyp68 = bTyp >= 6 AndAlso bTyp <= 8
    End Sub

    Private Shared Function Len0(a() As String) As Integer
        Return If(a Is Nothing, 0, a.Length)
    End Function

    ''' <summary>
    ''' Month names (sMonT) and date prefixes (sDatVT, index = date code 1-11, 0 = none) of the
    ''' output from the naming arrays sMon and sDatV ("KEY;text").
    ''' </summary>
    Public Shared Sub BuildDateTexts()
        If sMonT Is Nothing OrElse sMonT.Length < 12 Then ReDim sMonT(11)
        For i As Integer = 0 To 11
            Dim s As String = If(sMon IsNot Nothing AndAlso i < sMon.Length, If(sMon(i), ""), "")
            Dim p As Integer = s.IndexOf(";"c)
            sMonT(i) = If(p >= 0, s.Substring(p + 1), s)
        Next
        ReDim sDatVT(11)
        sDatVT(0) = ""
        For i As Integer = 1 To 11
            Dim s As String = If(sDatV IsNot Nothing AndAlso i - 1 < sDatV.Length, If(sDatV(i - 1), ""), "")
            Dim p As Integer = s.IndexOf(";"c)
            Dim t As String = If(p >= 0, s.Substring(p + 1), s)
            sDatVT(i) = If(t.Length > 0, t & " ", "")
        Next
    End Sub

    ''' <summary>
    ''' The texts of the naming window (sOutText) go into the output texts before writing; texts
    ''' without a change keep the language file's value.
    ''' </summary>
    Public Shared Sub ApplyOutText()
        If lOuOrig Is Nothing OrElse sOutText Is Nothing OrElse idxOutText Is Nothing Then Exit Sub
        For i As Integer = 0 To Math.Min(sOutText.Length, idxOutText.Length) - 1
            Dim s As String = If(sOutText(i), "")
            Dim p As Integer = s.IndexOf(";"c)
            lOu(idxOutText(i)) = If(p >= 0, s.Substring(p + 1), lOuOrig(idxOutText(i)))
        Next
    End Sub

    Private Shared Sub Sc(ByVal i As Integer, ByVal s0 As String, ByVal s1 As String)
        sSc(0, i) = s0 : sSc(1, i) = s1
    End Sub

    ''' <summary>
    ''' Markup of the book from the options: the event signs (sSign, standard / bold / graphic, in
    ''' the print version the signs of the print options), the sex signs (sSex) and the style pairs
    ''' sSc of the names (surname 1-3, given name 4-6 for person, partner, others), references,
    ''' notes, sources, reduced fonts of data fields and children.
    ''' </summary>
    Public Shared Sub AusgabeInitStyle()
        For i As Integer = 0 To sSc.GetUpperBound(1) : Sc(i, "", "") : Next
        ' Event signs
        ReDim sSign(9)
        Dim P As FrmPrintOpt = PrFrm
        Dim rGr() As RadioButton = {P.rdbBiGr, P.rdbChGr, P.rdbDeGr, P.rdbBuGr, P.rdbMaGr, P.rdbDiGr, P.rdbPmGr, P.rdbPdGr, P.rdbDaGr}
        Dim tSf() As TextBox = {P.txtBirt, P.txtChr, P.txtDeat, P.txtBuri, P.txtMarr, P.txtDiv, P.txtPart, P.txtSepa, P.txtDia}
        For i As Integer = 0 To 9
            Dim c As String = If(sSignC IsNot Nothing AndAlso i < sSignC.Length, sSignC(i), "")
            Dim g As String = Inst.sSignG(i).Replace("%1", CStr(bTyp))
            If boPrnt AndAlso i < 9 Then
                sSign(i) = If(rGr(i).Checked, g, If(tSf(i).Text.Length > 0, tSf(i).Text, c))
            Else
                sSign(i) = Choose(Math.Min(bGzFrm, 2) + 1, c, "<b>" & c & "</b>", g).ToString
            End If
            sSign(i) &= " "
        Next
        ' Sex signs
        If boPrnt Then
            Dim sx As Func(Of RadioButton, TextBox, Integer, String) = Function(r, t, k) If(r.Checked, " " & Inst.sSexG(k).Replace("%1", CStr(bTyp)), If(t.Text.Length > 0, " " & t.Text, ""))
            sSex = {sx(P.rdbMalGr, P.txtMale, 0), sx(P.rdbFemGr, P.txtFema, 1), If(P.txtUnkn.Text.Length > 0, P.txtUnkn.Text, "(%1)")}
        ElseIf bSexFrm = 1 Then
            sSex = {" " & Inst.sSexG(0).Replace("%1", CStr(bTyp)), " " & Inst.sSexG(1).Replace("%1", CStr(bTyp)), " " & Inst.sSexG(2).Replace("%1", CStr(bTyp))}
        Else
            sSex = {"", "", " (%1)"}
        End If
        ' Names: bold (cmbFettName: surname, given name, both, none), italic (cmbItaName), surname in
        ' capitals and a changed font size for person (1), partner (2), both (3), others (4), all (5).
        For gp As Integer = 0 To 2
            Dim boCap As Boolean = bNamCap = 5 OrElse (gp = 0 AndAlso (bNamCap = 1 OrElse bNamCap = 3)) OrElse (gp = 1 AndAlso (bNamCap = 2 OrElse bNamCap = 3)) OrElse (gp = 2 AndAlso bNamCap = 4)
            Dim boSize As Boolean = bNameFont = 5 OrElse (gp = 0 AndAlso (bNameFont = 1 OrElse bNameFont = 3)) OrElse (gp = 1 AndAlso (bNameFont = 2 OrElse bNameFont = 3)) OrElse (gp = 2 AndAlso bNameFont = 4)
            Dim st As String = If(boSize, "font-size:" & iNameFont & "%;", "")
            Dim sN As String = st & If(bNamFett = 0 OrElse bNamFett = 2, "font-weight:bold;", "") & If(bNamIta = 0 OrElse bNamIta = 2, "font-style:italic;", "") & If(boCap, "text-transform:uppercase;", "")
            Dim sV As String = st & If(bNamFett = 1 OrElse bNamFett = 2, "font-weight:bold;", "") & If(bNamIta = 1 OrElse bNamIta = 2, "font-style:italic;", "")
            If sN.Length > 0 Then Sc(1 + gp, "<span style=""" & sN & """>", "</span>")
            If sV.Length > 0 Then Sc(4 + gp, "<span style=""" & sV & """>", "</span>")
        Next
        Sc(7, sSc(0, 3), sSc(1, 3))
        If DfOpt.chkRufNam.Checked Then
            Dim k As Integer = Math.Max(0, DfOpt.cmbRufNam.SelectedIndex)
            Sc(9, {"", "<b>", "<u>", "<i>"}(Math.Min(k, 3)), {"", "</b>", "</u>", "</i>"}(Math.Min(k, 3)))
        End If
        Sc(16, "<span class=""ref"">", "</span>")
        ' The running number (44): bold in the bracket of cmbLfdNr; print: references (and with chkPrintLfdNr the number) in the form of cmbPrintLink.
        If DfOpt.chkLfdNr.Checked Then Sc(44, "<b>" & {"«", "&lt;", "[", "(", "{"}(Math.Max(0, DfOpt.cmbLfdNr.SelectedIndex)), {"»", "&gt;", "]", ")", "}"}(Math.Max(0, DfOpt.cmbLfdNr.SelectedIndex)) & "</b>")
        Dim pl As Integer = If(boPrnt, Math.Max(0, P.cmbPrintLink.SelectedIndex), 0)
        If pl > 0 Then Sc(16, sSc(0, 16) & {"", "<i>", "<b>", "<b><i>"}(pl), {"", "</i>", "</b>", "</i></b>"}(pl) & sSc(1, 16))
        If pl > 0 AndAlso P.chkPrintLfdNr.Checked Then Sc(44, {"", "<i>", "<b>", "<b><i>"}(pl) & sSc(0, 44), sSc(1, 44) & {"", "</i>", "</b>", "</i></b>"}(pl))
        If Inst.chkLocSup.Checked Then Sc(19, "<sup>", "</sup>")
        Sc(13, "<span class=""fn"">", "</span>")
        If DfOpt.chkNoteIta.Checked Then Sc(14, "<i>", "</i>")
        If DfOpt.chkSourIta.Checked Then Sc(15, "<i>", "</i>")
        If boFontDf Then Sc(17, "<span style=""font-size:" & bFontDfNoSo & "%"">", "</span>")
        If boFontNo Then Sc(14, sSc(0, 14) & "<span style=""font-size:" & bFontDfNoSo & "%"">", "</span>" & sSc(1, 14))
        If boFontSo Then Sc(15, sSc(0, 15) & "<span style=""font-size:" & bFontDfNoSo & "%"">", "</span>" & sSc(1, 15))
        If boFontChi Then Sc(43, "<span style=""font-size:" & bFontChi & "%"">", "</span>")
        Sc(39, "", " ") ' name prefix (NPFX), suffix and title: followed by a space
    End Sub

End Class
