' Builds and colours the merge form's ListBoxes for one GEDCOM-style record: side 1 and side 2
' lists for individuals (lstIndi1/2) and families (lstFam1/2), plus the merged lists lstIndiN and
' lstFamN. Record text moves between them as lines joined by "¤". PrepListBox_1_2 splits that
' text, appends bracketed person data to HUSB/WIFE/CHIL lines, puts indented family lines under
' FAMS/FAMC, and fills the target list. FillListBox_N copies lines into a merged list and resets
' its colour array. SetColor_N_2 then groups the merged list and side 2 into level-1 entries with
' GetListBoxData_N2_AL and writes per-row codes into aColIN/aColFN and aColI2/aColF2. Each colour
' array must hold one entry per row of its list, and a side's family list can only be built once
' that side's individual list holds its record.
Imports System.IO

Partial Public Class frmMerge
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Collects lines into arrD and drops rows that begin with two spaces, which are the indented
    ''' family lines added under FAMS/FAMC. A list with zero rows or one row leaves arrD empty,
    ''' since that single row is only the record header.
    ''' </summary>
    Private Sub GetListBoxData_X(lstD As ListBox, ByRef arrD As ArrayList)
        arrD.Clear()

        If lstD.Items.Count > 1 Then
            For i As Integer = 0 To lstD.Items.Count - 1
                If Not lstD.Items.Item(i).ToString.StartsWith("  ") Then
                    If lstD.Items.Item(i).ToString.StartsWith("1") Then
                        ' "1 ... [2 XYZ"]  -> "1 ..."
                        arrD.Add(Remove_Hwc_Name(lstD.Items.Item(i)))
                    Else
                        arrD.Add(lstD.Items.Item(i))
                    End If
                End If
            Next i
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds lstFam1 from the family chosen in cmbFam1. BufferCheckAndAdd gives the family's
    ''' index in aBuffDat, and the stored "¤"-joined lines go to PrepListBox_1_2 as group 1 of kind
    ''' "F", which puts them in lstFam1. When the buffer is empty, both sides are cleared instead.
    ''' </summary>
    Private Sub FillListBox_F1()
        Dim iBuffIdx As Integer

        If aBuffDat.Count = 0 Then
            ClearListBox_1N2()
            Exit Sub
        End If

        ' BeginUpdate/EndUpdate wrap the clear and refill so the list is redrawn only once.
        lstFam1.BeginUpdate()
        lstFam1.Items.Clear()
        If cmbFam1.SelectedIndex > -1 Then
            iBuffIdx = BufferCheckAndAdd(cmbFam1.Text, "F")
            If iBuffIdx > -1 Then
                PrepListBox_1_2(aBuffDat.Item(iBuffIdx).TrimEnd("¤").Split("¤"), False, "F", 1)
            End If
        End If
        lstFam1.EndUpdate()
        ' With no family shown on side 1, the merged family list has nothing to start from, so it
        ' is emptied too.
        If lstFam1.Items.Count = 0 Then
            lstFamN.Items.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Works like FillListBox_F1 for side 2, where group 2 ends up in lstFam2. It also rebuilds
    ''' aColF2 so that array has exactly one colour code per row.
    ''' </summary>
    Private Sub FillListBox_F2()
        Dim iBuffIdx As Integer

        If aBuffDat.Count = 0 Then
            ClearListBox_1N2()
            Exit Sub
        End If

        lstFam2.BeginUpdate()
        lstFam2.Items.Clear()
        If cmbFam2.SelectedIndex > -1 Then
            iBuffIdx = BufferCheckAndAdd(cmbFam2.Text, "F")
            If iBuffIdx > -1 Then
                PrepListBox_1_2(aBuffDat.Item(iBuffIdx).TrimEnd("¤").Split("¤"), False, "F", 2)
            End If
        End If
        lstFam2.EndUpdate()
        ' set initial colors:
        aColF2.Clear()
        ' Row 0, the family header, gets code 4, which SetColor_N_2 never overwrites; every other
        ' row starts at 0. For example, 5 rows give 4,0,0,0,0.
        For i As Integer = 0 To lstFam2.Items.Count - 1
            If i = 0 Then
                aColF2.Add(4)
            Else
                aColF2.Add(0)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Loads the "¤"-joined lines of sTxt into lstIndiN (cIF "I") or lstFamN (any other value) and
    ''' rebuilds the matching colour array with one entry per row. The row count comes back through
    ''' iZei, and the lists are then recoloured against side 2. An empty sTxt leaves the list and
    ''' iZei untouched but still runs SetColor_N_2.
    ''' </summary>
    Private Sub FillListBox_N(sTxt As String, ByRef iZei As Integer, ByVal cIF As Char)
        ' 2017-04-16 aus ListBoxData_uN:
        Dim arrUni() As String

        ' The trailing separator is removed first so Split does not produce an empty last row; "0
        ' @I1@ INDI¤1 SEX M¤" gives two rows.
        sTxt = sTxt.TrimEnd("¤")
        If sTxt.Length > 0 Then
            arrUni = sTxt.Split("¤")
            If arrUni.Length > 0 Then
                If cIF = "I" Then
                    ' fill lstIndiN and the column-array:
                    lstIndiN.BeginUpdate()
                    lstIndiN.Items.Clear()
                    lstIndiN.Items.AddRange(arrUni)
                    aColIN.Clear()
                    For i As Integer = 0 To arrUni.Length - 1
                        If i = 0 Then
                            aColIN.Add(4)
                        Else
                            aColIN.Add(0)
                        End If
                    Next
                    lstIndiN.EndUpdate()
                    iZei = lstIndiN.Items.Count
                Else
                    ' fill lstFamN and the column-array:
                    lstFamN.BeginUpdate()
                    lstFamN.Items.Clear()
                    lstFamN.Items.AddRange(arrUni)
                    aColFN.Clear()
                    For i As Integer = 0 To arrUni.Length - 1
                        If i = 0 Then
                            aColFN.Add(4)
                        Else
                            aColFN.Add(0)
                        End If
                    Next
                    lstFamN.EndUpdate()
                    iZei = lstFamN.Items.Count
                End If
            End If
        End If
        SetColor_N_2(cIF)
    End Sub


    ''' <summary>
    ''' Seeds the merged lists from side 1: individual rows without their indented family lines, and
    ''' family rows with person suffixes removed. With boFamOnly True, only the family part is
    ''' rebuilt. The labels receive the record IDs, or a placeholder when the side 1 list is empty.
    ''' </summary>
    Private Sub FillListBox_N_aus1(Optional boFamOnly As Boolean = False)
        ' world-buffer 1 -> uni-buffer, 2017-04-15
        ' 2020-08-10: Sub umgebaut
        Dim iZei As Integer
        Dim sTxt As String

        If Not boFamOnly Then
            lstIndiN.Items.Clear()
            If lstIndi1.Items.Count > 0 Then
                sTxt = ""
                For iZei = 0 To lstIndi1.Items.Count - 1
                    ' Rows starting with a space are the family lines that PrepListBox_1_2
                    ' indented under FAMS/FAMC, and they are not copied into the merged record.
                    If lstIndi1.Items.Item(iZei).ToString.Chars(0) <> " " Then
                        sTxt &= lstIndi1.Items.Item(iZei) & "¤"
                    End If
                Next
                ' iZei is passed ByRef and overwritten with the new row count; its loop value is
                ' not used after this point.
                FillListBox_N(sTxt, iZei, "I")
                ' The ID is the header text before the last " INDI", minus its first two
                ' characters: "0 @I12@ INDI" gives "0 @I12@" and then "@I12@".
                lblIndiN1.Text = lstIndi1.Items.Item(0).Substring(0, lstIndi1.Items.Item(0).LastIndexOf(" INDI")).Substring(2)
            Else
                lblIndiN1.Text = "@Ixx@"    ' needed for missing HUSB/WIFE-tag
            End If
        End If

        lstFamN.Items.Clear()
        If lstFam1.Items.Count > 0 Then
            sTxt = ""
            For iZei = 0 To lstFam1.Items.Count - 1
                sTxt = sTxt & Remove_Hwc_Name(lstFam1.Items(iZei)) & "¤"
            Next
            FillListBox_N(sTxt, iZei, "F")
            ' Families use the same extraction, so "0 @F3@ FAM" gives "@F3@".
            lblFamN1.Text = lstFam1.Items.Item(0).Substring(0, lstFam1.Items.Item(0).LastIndexOf(" FAM")).Substring(2)
        Else
            lblFamN1.Text = "@Fxx@"    ' needed for missing HUSB/WIFE-tag
        End If
    End Sub


    Private Function GetListBoxData_N2_S(cLb As Char, ByVal cIF As Char) As String
        ' return the data in ListBox lstIndiN resp. lstFamN
        Dim arrColIdxN2 As New ArrayList
        Dim sTxt As String = ""

        arrColIdxN2.Clear()
        GetListBoxData_N2_AL(arrColIdxN2, cLb, cIF)

        If arrColIdxN2.Count > 0 Then
            For i As Integer = 0 To arrColIdxN2.Count - 1
                sTxt &= arrColIdxN2.Item(i) & "¤"
            Next
        End If
        Return sTxt
    End Function


    Private Sub GetListBoxData_N2_AL(ByRef arrN2 As ArrayList, cLb As Char, ByVal cIF As Char)
        ' return the data in ListBox lstIndiN resp. lstFamN
        If cIF = "I" Then
            If cLb = "N" Then
                ' multiple-Problem: manchmal auch mehrzeilige Datensätze
                If lstIndiN.Items.Count > 1 Then
                    arrN2.Add(lstIndiN.Items.Item(0))
                    For i As Integer = 1 To lstIndiN.Items.Count - 1
                        If lstIndiN.Items.Item(i).ToString.StartsWith("1") Then
                            arrN2.Add(lstIndiN.Items.Item(i))
                        Else
                            arrN2.Item(arrN2.Count - 1) &= "¤" & lstIndiN.Items.Item(i)
                        End If
                    Next
                End If
            Else
                If lstIndi2.Items.Count > 1 Then
                    arrN2.Add(lstIndi2.Items.Item(0))
                    For i As Integer = 1 To lstIndi2.Items.Count - 1
                        If lstIndi2.Items.Item(i).ToString.StartsWith("1") Then
                            ' new tag-start: 
                            arrN2.Add(lstIndi2.Items.Item(i))
                        ElseIf Not lstIndi2.Items.Item(i).ToString.StartsWith("  ") Then
                            ' Indented family rows of lstIndi2 are left out of the entries, so
                            ' SetColor_N_2 has to step over them separately to keep row positions
                            ' aligned.
                            arrN2.Item(arrN2.Count - 1) &= "¤" & lstIndi2.Items.Item(i)
                        End If
                    Next
                End If
            End If
        Else
            If cLb = "N" Then
                ' multiple-Problem: manchmal auch mehrzeilige Datensätze
                If lstFamN.Items.Count > 1 Then
                    arrN2.Add(lstFamN.Items.Item(0))
                    For i As Integer = 1 To lstFamN.Items.Count - 1
                        If lstFamN.Items.Item(i).ToString.StartsWith("1") Then
                            arrN2.Add(lstFamN.Items.Item(i))
                        Else
                            arrN2.Item(arrN2.Count - 1) &= "¤" & lstFamN.Items.Item(i)
                        End If
                    Next
                End If
            Else
                If lstFam2.Items.Count > 1 Then
                    arrN2.Add(lstFam2.Items.Item(0))
                    For i As Integer = 1 To lstFam2.Items.Count - 1
                        If lstFam2.Items.Item(i).ToString.StartsWith("1") Then
                            ' Side 2 family lines lose their person suffix so that entries compare
                            ' equal to lstFamN rows, which were stripped when they were seeded.
                            arrN2.Add(Remove_Hwc_Name(lstFam2.Items.Item(i)))
                        Else
                            arrN2.Item(arrN2.Count - 1) &= ("¤" & Remove_Hwc_Name(lstFam2.Items.Item(i)))
                        End If
                    Next
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Turns one record's lines into rows of one of four lists. The target is grp plus 0 for
    ''' individuals or 2 for families: 1 is lstIndi1, 2 lstIndi2, 3 lstFam1, 4 lstFam2. Rows are
    ''' appended, so callers clear the list first. An empty array or an empty first line only writes
    ''' message 142.
    ''' </summary>
    Private Sub PrepListBox_1_2(ByVal sArr() As String, ByVal boPrepFam As Boolean, ByVal cIF As Char, ByVal grp As Byte)
        ' world-list (indi OR fam) -> listindi1/2 resp. listfam1/2
        Dim sTxt As String = ""
        Dim strHwc() As String = {"1 HUSB", "1 WIFE"}
        Dim arrBuff() As String
        Dim idx As Integer
        Dim sHIdx As String
        Dim iZei As Integer
        Dim sHwc As String

        If sArr.Length > 0 AndAlso sArr(0).Length > 0 Then
            If cIF = "I" Then
                ' sHIdx is the record's own ID; it stops a person from being annotated with their
                ' own data.
                sHIdx = sArr(0).Substring(0, sArr(0).LastIndexOf(" INDI")).Substring(2)
                idx = 0
                Do While idx < sArr.Length
                    sTxt &= sArr(idx) & "¤"
                    ' With boPrepFam set, each FAMS value (the text after "1 FAMS ") is added to
                    ' that side's family combo box.
                    If boPrepFam AndAlso sArr(idx).StartsWith("1 FAMS ") Then
                        ' for cmbFam-check only (run while reading the datbase-file):
                        If grp = 1 Then
                            cmbFam1.Items.Add(sArr(idx).Substring(7).Trim)
                        Else
                            cmbFam2.Items.Add(sArr(idx).Substring(7).Trim)
                        End If
                    End If

                    ' Problem 2x FAMS oder 2x FAMC in einem INDI -> Data erst hier gefunden
                    ' in LineGroup (Memorizing) werden 1. FAMS, 1. FAMC und KOMMENTARE abgelegt
                    If (boFams AndAlso sArr(idx).StartsWith("1 FAMS ")) OrElse (boFamc AndAlso sArr(idx).StartsWith("1 FAMC ")) Then
                        ' The sub-lines of a FAMS/FAMC line (first character "2" or later in sort
                        ' order) are copied first, then the referenced family's lines are appended
                        ' indented. idx ends on the last copied line so that the outer increment
                        ' moves past it.
                        iZei = idx
                        Do While idx < sArr.Length - 1 AndAlso "2" <= sArr(idx + 1).ToString.Chars(0)
                            idx += 1
                            sTxt &= sArr(idx) & "¤"
                        Loop
                        PrepListBox_1_2_Fams_c(sTxt, sArr(iZei).Substring(7).Trim, sHIdx)
                    End If
                    idx += 1
                Loop

            Else
                ' Family rows need the individual's ID from the same side's list, so the
                ' individual list must be filled first. Otherwise message 142 is written and
                ' nothing is added.
                If 0 = IIf(grp = 1, lstIndi1.Items.Count, lstIndi2.Items.Count) Then
                    ' @N - 1 INDI mit 0 Zeilen
                    WriteTss(GedDup.lMs(142))
                    Exit Sub
                End If
                If grp = 1 Then sHwc = lstIndi1.Items(0) Else sHwc = lstIndi2.Items(0)
                sHIdx = sHwc.Substring(0, sHwc.LastIndexOf(" INDI")).Substring(2)

                For idx = 0 To sArr.Length - 1
                    ' Family lines shorter than 6 characters are padded before the tag is compared.
                    ' For "1 HUSB @I5@", Substring(7) gives "@I5@".
                    If (boHW AndAlso -1 < Array.IndexOf(Of String)(strHwc, sArr(idx).PadRight(6).Substring(0, 6))) OrElse (boChil AndAlso sArr(idx).StartsWith("1 CHIL")) Then
                        ' HUSB/WIFE lines (when boHW is set) and CHIL lines (when boChil is set)
                        ' get the referenced person's data appended, unless that person is the
                        ' individual currently shown.
                        sHwc = PrepListBox_1_2_HWC(sArr(idx).Substring(7).Trim, sHIdx, 0)
                    Else
                        sHwc = ""
                    End If
                    sTxt &= sArr(idx) & sHwc & "¤"
                Next
            End If
            sTxt = sTxt.TrimEnd("¤")
            If sTxt.Length > 0 Then
                arrBuff = sTxt.Split("¤")
                If arrBuff.Length > 0 Then
                    ' grp is ByVal, so adding 2 for families changes only the local copy; group 2
                    ' with "F" becomes 4 and goes to lstFam2.
                    grp += IIf(cIF = "I", 0, 2)
                    Select Case grp
                        Case 1
                            lstIndi1.Items.AddRange(arrBuff)
                        Case 2
                            lstIndi2.Items.AddRange(arrBuff)
                        Case 3
                            lstFam1.Items.AddRange(arrBuff)
                        Case 4
                            lstFam2.Items.AddRange(arrBuff)
                    End Select
                End If
            End If
        Else
            ' Problem NodeTagValue Nothing: IDMerge: @N - 1 Indi's ohne Zeilen:
            WriteTss(GedDup.lMs(142))
        End If
    End Sub


    ''' <summary>
    ''' Appends to sTxt the lines of family sFams, read from GedDup.aFamDat at the same index as its
    ''' ID in aFamId. The header line is skipped, and each remaining line is prefixed with two
    ''' spaces so other routines can recognise and skip it. HUSB/WIFE/CHIL lines are annotated as in
    ''' PrepListBox_1_2. An unknown ID appends nothing.
    ''' </summary>
    Private Sub PrepListBox_1_2_Fams_c(ByRef sTxt As String, sFams As String, sIdx As String)
        Dim strHwc() As String = {"1 HUSB", "1 WIFE"}
        Dim arrFams() As String
        Dim sHwc As String
        Dim iZei As Integer = GedDup.aFamId.IndexOf(sFams)

        If iZei > -1 Then
            arrFams = GedDup.aFamDat.Item(iZei).ToString.TrimEnd("¤").Split("¤")
            If arrFams.Length > 1 Then  ' > 1 -> at least "1 FAM ..." and one line below
                For i As Integer = 1 To arrFams.Length - 1
                    ' HUSB WIFE CHIL:
                    If (boHW AndAlso -1 < Array.IndexOf(Of String)(strHwc, arrFams(i).PadRight(6).Substring(0, 6))) OrElse (boChil AndAlso arrFams(i).StartsWith("1 CHIL")) Then
                        sHwc = PrepListBox_1_2_HWC(arrFams(i).Substring(7).Trim, sIdx, 0)
                    Else
                        sHwc = ""
                    End If
                    sTxt &= "  " & arrFams(i) & sHwc & "¤"
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns " [data]" built from the person's stored data in GedDup.aIndiDatK, with its "¤"
    ''' separators turned into spaces. It returns "" when sIndi is the record's own ID. An ID
    ''' missing from aIndiIdK yields " []".
    ''' </summary>
    Private Function PrepListBox_1_2_HWC(ByVal sIndi As String, sIdx As String, grp As Byte) As String
        Dim sHwc As String
        Dim sTxt As String = ""
        Dim iZei As Integer

        If sIndi <> sIdx Then  ' Verhinderung mehrzeiliger HWC mit denselben Daten von ID
            If grp = 0 Then
                iZei = GedDup.aIndiIdK.IndexOf(sIndi)
                If iZei > -1 Then
                    sTxt = GedDup.aIndiDatK.Item(iZei).Replace("¤", " ")
                End If
            Else
                iZei = GedDup.aIndiIdK.IndexOf(sIndi)
                If iZei > -1 Then
                    sTxt = GedDup.aIndiDatK.Item(iZei).Replace("¤", " ")
                End If
            End If
            sHwc = " [" & sTxt & "]"
        Else
            sHwc = ""
        End If
        Return sHwc
    End Function


    ''' <summary>
    ''' Compares the merged list with side 2, for individuals (cIF "I") or for families, and writes
    ''' colour codes. If only one side has entries, that side's whole array becomes 4. If both do,
    ''' rows of entries found identically on the other side get 1, and rows of entries whose tag
    ''' appears nowhere there get 3. Entries whose tag matches but whose text differs are handed to
    ''' SetColor_N_2_Tag2.
    ''' </summary>
    Public Sub SetColor_N_2(ByVal cIF As Char)
        Dim arrDat1 As New ArrayList
        Dim arrDat2 As New ArrayList
        Dim iZei As Integer
        Dim i As Integer
        Dim iCol As Integer
        Dim sTag1 As String
        Dim sTag2 As String
        Dim sMerk1 As String
        Dim sMerk2 As String
        Dim arrCol() As Integer
        Dim idx As Integer
        Dim bo1 As Boolean
        Dim bo2 As Boolean

        arrDat1.Clear()
        arrDat2.Clear()

        ' Both calls append to their list, so starting from fresh lists ensures each holds only
        ' this call's entries; entry 0 is the header.
        GetListBoxData_N2_AL(arrDat1, "N", cIF)
        GetListBoxData_N2_AL(arrDat2, "2", cIF)

        ' A count above 1 means at least one entry after the header. If one side has only its
        ' header and the other has entries, no branch applies and no codes change.
        If arrDat1.Count > 1 AndAlso arrDat2.Count = 0 Then
            If cIF = "I" Then
                For i = 0 To aColIN.Count - 1
                    aColIN(i) = 4
                Next
            Else
                For i = 0 To aColFN.Count - 1
                    aColFN(i) = 4
                Next
            End If
        ElseIf arrDat1.Count = 0 AndAlso arrDat2.Count > 1 Then
            If cIF = "I" Then
                For i = 0 To aColI2.Count - 1
                    aColI2(i) = 4
                Next
            Else
                For i = 0 To aColF2.Count - 1
                    aColF2(i) = 4
                Next
            End If
        ElseIf arrDat1.Count > 1 AndAlso arrDat2.Count > 1 Then
            ' arrCol has one slot per row of the merged list. idx is the row being coloured and
            ' starts at 1 so the header row is skipped.
            If cIF = "I" Then
                ReDim arrCol(lstIndiN.Items.Count - 1)
            Else
                ReDim arrCol(lstFamN.Items.Count - 1)
            End If
            sTag1 = ""
            sTag2 = ""
            idx = 1
            For iZei = 1 To arrDat1.Count - 1
                bo1 = False
                bo2 = True
                ' The entry's tag is split out; if that tag still has a space past its third
                ' character, SplitTagMerkmal splits it further before matching.
                SplitTag1_2(sTag1, sTag2, arrDat1.Item(iZei), "¤")
                If sTag1.LastIndexOf(" ") > 2 Then
                    SplitTagMerkmal(sTag1, sTag2, arrDat1.Item(iZei), " ")
                End If
                For i = 1 To arrDat2.Count - 1
                    ' An identical entry marks all of its rows with 1, one per "¤"-part; "1 BIRT¤2
                    ' DATE 1900" advances idx by 2.
                    If arrDat1.Item(iZei) = arrDat2.Item(i) Then
                        For iCol = 0 To arrDat1.Item(iZei).ToString.Split("¤").Length - 1
                            arrCol(idx) = 1
                            idx += 1
                        Next
                        bo1 = False
                        bo2 = False
                        Exit For
                    End If
                Next i
                ' Otherwise the first side 2 entry with the same tag goes to SetColor_N_2_Tag2
                ' together with arrCol and idx.
                If bo2 Then
                    For i = 1 To arrDat2.Count - 1
                        sMerk1 = ""    ' für ausgebloggte Merkmale, z.B. "4 SOUR \r @S107@"
                        sMerk2 = ""
                        SplitTag1_2(sMerk1, sMerk2, arrDat2.Item(i), "¤")
                        If sMerk1.LastIndexOf(" ") > 2 Then
                            SplitTagMerkmal(sMerk1, sMerk2, arrDat2.Item(i), " ")
                        End If

                        If sTag1 = sMerk1 Then
                            ' setcolor zeilen mit merkmal
                            SetColor_N_2_Tag2(arrDat1.Item(iZei), arrDat2.Item(i), arrCol, idx)
                            bo1 = False
                            Exit For
                        Else
                            bo1 = True
                        End If
                    Next
                End If
                ' bo1 is still True only if the tag search went through every entry without a hit,
                ' so all rows of the entry get 3.
                If bo1 Then
                    For iCol = 0 To arrDat1.Item(iZei).ToString.Split("¤").Length - 1
                        arrCol(idx) = 3
                        idx += 1
                    Next
                End If
            Next iZei

            ' Only codes below 4 are replaced, so the header's 4 is kept. The colour array must
            ' not be longer than arrCol.
            If cIF = "I" Then
                For i = 0 To aColIN.Count - 1
                    If aColIN(i) < 4 Then aColIN(i) = arrCol(i)
                Next
            Else
                For i = 0 To aColFN.Count - 1
                    If aColFN(i) < 4 Then aColFN(i) = arrCol(i)
                Next
            End If
            ' The second pass mirrors the first: side 2 entries are looked up in the merged list,
            ' and arrCol now has one slot per side 2 row.
            If cIF = "I" Then
                ReDim arrCol(lstIndi2.Items.Count - 1)
            Else
                ReDim arrCol(lstFam2.Items.Count - 1)
            End If
            sMerk1 = ""
            sMerk2 = ""
            idx = 1
            For iZei = 1 To arrDat2.Count - 1
                bo1 = False
                bo2 = True
                SplitTag1_2(sMerk1, sMerk2, arrDat2.Item(iZei), "¤")
                If sMerk1.LastIndexOf(" ") > 2 Then
                    SplitTagMerkmal(sMerk1, sMerk2, arrDat2.Item(iZei), " ")
                End If
                For i = 1 To arrDat1.Count - 1
                    If arrDat2.Item(iZei) = arrDat1.Item(i) Then
                        For iCol = 0 To arrDat2.Item(iZei).ToString.Split("¤").Length - 1
                            arrCol(idx) = 1
                            idx += 1
                        Next
                        bo1 = False
                        bo2 = False
                        Exit For
                    End If
                Next
                If bo2 Then
                    For i = 1 To arrDat1.Count - 1
                        sTag1 = ""    ' für ausgebloggte Merkmale, z.B. "4 SOUR \r @S107@"
                        sTag2 = ""
                        SplitTag1_2(sTag1, sTag2, arrDat1.Item(i), "¤")
                        If sTag1.LastIndexOf(" ") > 2 Then
                            SplitTagMerkmal(sTag1, sTag2, arrDat1.Item(i), " ")
                        End If

                        If sMerk1 = sTag1 Then
                            SetColor_N_2_Tag2(arrDat2.Item(iZei), arrDat1.Item(i), arrCol, idx)
                            bo1 = False
                            Exit For
                        Else
                            bo1 = True
                        End If
                    Next
                End If
                If bo1 Then
                    For iCol = 0 To arrDat2.Item(iZei).ToString.Split("¤").Length - 1
                        arrCol(idx) = 3
                        idx += 1
                    Next
                End If

                ' For individuals with family lines shown, lstIndi2 contains indented rows that
                ' belong to no entry. idx is moved past them to stay aligned with the list, and
                ' those rows keep code 0.
                If cIF = "I" Then
                    If Not boFams AndAlso Not boFamc Then Continue For
                    Do While idx < lstIndi2.Items.Count AndAlso lstIndi2.Items(idx).ToString.StartsWith("  ")
                        idx += 1
                    Loop
                End If
            Next iZei
            ' automarkierte Zeilen:
            If GedDup.boMarkACM Then
                ' arrCol => 6 -> ACM
                Dim arrAusC As New ArrayList
                ' GetAutoCopyLines fills arrAusC with side 2 row indices; these get code 6,
                ' overriding whatever the passes above set.
                GetAutoCopyLines(arrDat2, arrDat1, arrAusC, cIF)
                If arrAusC.Count > 0 Then
                    For iZei = 0 To arrAusC.Count - 1
                        arrCol(CInt(arrAusC.Item(iZei))) = 6
                    Next
                End If
            End If
            ' sinngemäß wie oben:
            If cIF = "I" Then
                ' Every code except 4 is replaced here, so a 6 can overwrite any row but the
                ' header.
                For i = 0 To aColI2.Count - 1
                    If aColI2(i) <> 4 Then aColI2(i) = arrCol(i)
                Next
                ' ersten Eintrag wieder an die 1. Zelle setzen
                sTag1 = lstIndi2.Items(0)
                lstIndi2.Items.RemoveAt(0)
                lstIndi2.Items.Insert(0, sTag1)
            Else
                For i = 0 To aColF2.Count - 1
                    If aColF2(i) <> 4 Then aColF2(i) = arrCol(i)
                Next
                If lstFam2.Items.Count > 1 Then
                    ' ersten Eintrag wieder an die 1. Zelle setzen
                    sTag1 = lstFam2.Items(0)
                    lstFam2.Items.RemoveAt(0)
                    lstFam2.Items.Insert(0, sTag1)
                End If
            End If
        End If
    End Sub

End Class
