' Writes the HTML list of ancestors or descendants and prepares the flags, sort keys and
' cross-reference sets used by the other list outputs of the partial class. AusVzlInitTyp turns
' bVzTyp and the checkbox states of the main form into the boVz* layout flags. SelectRecNSRL
' collects the ids that the listed persons and families refer to, and follows them through notes,
' sources, repositories, locations and media objects for up to three more rounds; SelectNSRLOrec
' does one such round and GetCntOutNSRLO counts hits in the result. AusVzlAhnen assigns each row a
' generation level and, for types 4 and 7, reorders the rows through the recursive GetIdxVf before
' writing them. While it runs, AusVzlAhnen swaps sSortP for another table and restores it at the
' end.
Imports Ortsfamilienbuch.OFB

Partial Public Class AusVl

#Region "Initialization as per type (main table to be listed)"
    ''' <summary>
    ''' Sets the boVz* flags for the list type in bVzTyp, mostly as "checked and enabled" for the
    ''' checkbox group of that type, then applies rules shared by all types. A bVzTyp matching no
    ''' Case leaves boVzDeta, boVzKmfrt, boVzHori and boVzLuT at their earlier values.
    ''' </summary>
    Private Sub AusVzlInitTyp()

        ' These two are reset first because only some Case branches assign them; boVzStd2 is
        ' assigned only for type 2.
        boVzStd2 = False
        boVzKurz = False
        Select Case bVzTyp

            Case 2                                      '* 2: person's register
                ' For the person register, idxPersAll2 values 0 and 2 select the standard layout
                ' and 1 and 3 the detailed one. Any other value leaves both flags False.
                boVzStd2 = Array.IndexOf({0, 2}, idxPersAll2) > -1
                boVzDeta = Array.IndexOf({1, 3}, idxPersAll2) > -1
                boVzKmfrt = boKomf2
                ' The short form here needs the detailed layout as well; in the other branches it
                ' depends on its checkbox alone.
                boVzKurz = boVzDeta AndAlso ofb.chkPerKurz.Checked AndAlso ofb.chkPerKurz.Enabled
                boVzHori = ofb.chkPerHori.Enabled AndAlso ofb.chkPerHori.Checked AndAlso ofb.pnlHori.Enabled
                boVzLuT = False

            Case 0, 1, 14, 24
                boVzDeta = ofb.chkPerDeta.Checked AndAlso ofb.chkPerDeta.Enabled
                ' The comfort layout is only possible when boNoWord is set; type 2 takes it from
                ' boKomf2 instead.
                boVzKmfrt = ofb.chkPerKomf.Enabled AndAlso ofb.chkPerKomf.Checked AndAlso boNoWord
                boVzKurz = ofb.chkPerKurz.Checked AndAlso ofb.chkPerKurz.Enabled
                boVzHori = ofb.chkPerHori.Enabled AndAlso ofb.chkPerHori.Checked AndAlso ofb.pnlHori.Enabled
                boVzLuT = False

            Case 3, 22
                boVzDeta = ofb.chkVnDeta.Checked AndAlso ofb.chkVnDeta.Enabled
                boVzKmfrt = ofb.chkVnKomf.Enabled AndAlso ofb.chkVnKomf.Checked AndAlso boNoWord
                boVzHori = ofb.chkVnHori.Enabled AndAlso ofb.chkVnHori.Checked AndAlso ofb.pnlHori.Enabled
                boVzLuT = ofb.chkVnLut.Checked AndAlso ofb.chkVnLut.Enabled

            Case 4, 16
                boVzDeta = ofb.chkNnDeta.Checked AndAlso ofb.chkNnDeta.Enabled
                boVzKmfrt = ofb.chkNnKomf.Enabled AndAlso ofb.chkNnKomf.Checked AndAlso boNoWord
                ' Types 4 and 16 share the surname checkboxes, but only type 4 can use the short
                ' form.
                boVzKurz = bVzTyp = 4 AndAlso ofb.chkNnKurz.Checked AndAlso ofb.chkNnKurz.Enabled
                boVzHori = ofb.chkNnHori.Enabled AndAlso ofb.chkNnHori.Checked AndAlso ofb.pnlHori.Enabled
                boVzLuT = ofb.chkNnLut.Checked AndAlso ofb.chkNnLut.Enabled

            Case 5, 9, 15, 19, 20, 21
                boVzDeta = ofb.chkOnDeta.Checked AndAlso ofb.chkOnDeta.Enabled
                boVzKmfrt = ofb.chkOnKomf.Enabled AndAlso ofb.chkOnKomf.Checked AndAlso boNoWord
                boVzHori = ofb.chkOnHori.Enabled AndAlso ofb.chkOnHori.Checked AndAlso ofb.pnlHori.Enabled
                boVzLuT = ofb.chkOnLut.Checked AndAlso ofb.chkOnLut.Enabled

            Case 6, 23                                 '* 6: occupation
                boVzDeta = ofb.chkOccDeta.Checked AndAlso ofb.chkOccDeta.Enabled
                boVzKmfrt = ofb.chkOccKomf.Enabled AndAlso ofb.chkOccKomf.Checked AndAlso boNoWord
                boVzHori = ofb.chkOccHori.Enabled AndAlso ofb.chkOccHori.Checked AndAlso ofb.pnlHori.Enabled
                boVzLuT = ofb.chkOccLut.Checked AndAlso ofb.chkOccLut.Enabled

            Case 7, 8, 10                              '* 7/8/10: date
                boVzDeta = False
                boVzKmfrt = False
                boVzHori = ofb.chkDatHori.Enabled AndAlso ofb.chkDatHori.Checked AndAlso ofb.pnlHori.Enabled
                boVzLuT = False

            Case 12, 13                                '* 12/13: "The Rest" (- now all indiv records)
                boVzDeta = False
                boVzKmfrt = ofb.chkPerKomf.Enabled AndAlso ofb.chkPerKomf.Checked AndAlso boNoWord
                boVzHori = False
                boVzLuT = False

            Case 17                                    '* 17: causes of death
                boVzDeta = ofb.chkCauDeta.Checked AndAlso ofb.chkCauDeta.Enabled
                boVzKmfrt = ofb.chkCauKomf.Enabled AndAlso ofb.chkCauKomf.Checked AndAlso boNoWord
                boVzHori = ofb.chkCauHori.Enabled AndAlso ofb.chkCauHori.Checked AndAlso ofb.pnlHori.Enabled
                boVzLuT = ofb.chkCauLut.Checked AndAlso ofb.chkCauLut.Enabled

            ' Type 18 switches off all four options whatever the form shows.
            Case 18
                boVzDeta = False
                boVzKmfrt = False
                boVzHori = False
                boVzLuT = False

        End Select

        ' Comfort (except on the person register) and short form both build on the detailed
        ' layout, so either one forces boVzDeta on.
        If (boVzKmfrt AndAlso bVzTyp <> 2) OrElse boVzKurz Then boVzDeta = True       '* OFB 1.8.0 || Update 1.8.2
        ' The LuT option only survives when no other layout option is active. For example, type 3
        ' with its LuT and horizontal boxes both checked ends with boVzLuT = False.
        boVzLuT = boVzLuT AndAlso Not (boVzDeta OrElse boVzKmfrt OrElse boVzHori OrElse ofb.chkNamKomp.Checked)
        boDeta2Spa = False

    End Sub

#End Region

    ''' <summary>
    ''' Normalizes the first iAnz entries of row 0 in place and skips empty ones. Example: "Ort A ¤
    ''' Ort B" becomes "Ort A¤Ort B", so that ¤-separated parts compare without surrounding blanks.
    ''' </summary>
    Private Sub PrepEvenResiLoc(ByRef sOrt As String(,), iAnz As Int32)

        For j As Int32 = 0 To iAnz - 1
            If sOrt(0, j).Length > 0 Then
                sOrt(0, j) = ofb.EliSpecChars(sOrt(0, j), 2)
                sOrt(0, j) = OFB.Base.RemMultBlank(sOrt(0, j)).Replace("¤ ", "¤").Replace(" ¤", "¤")
            End If
        Next j

    End Sub

    ''' <summary>
    ''' The Split calls below expect each cell to hold ¤-separated ids. Rows are read from sDaI row
    ''' 61 for persons and from sDaF row 20 for families.
    ''' </summary>
    Private Function SelectRecNSRL() As ArrayList

        '*** Select and return all related records of NoSouReLo entries list for persons, families, repositories
        '*** and locations from:

        '*** - events (family->spouse again!)
        '***   -- from person reference tables
        '***   -- from family reference tables (Famil i.e. spouse, children)
        '*** - all (others)

        Dim i, j As Int32
        Dim sAct() As String
        Dim aNeu As New ArrayList
        Dim aOnly As New ArrayList
        Dim aNewT As New ArrayList

        aNeu.Clear()
        For i = 0 To iAnzRp - 1
            j = iRefVerzP(1, i)
            If sDaI(61, j) <> "" Then
                sAct = sDaI(61, j).Split("¤")
                aNeu.AddRange(sAct)
            End If
        Next i

        If aRefAllDatP.Count > 0 Then
            For i = 0 To aRefAllDatP.Count - 1
                j = CInt(aRefAllDatP(i))
                If sDaI(61, j) <> "" Then
                    sAct = sDaI(61, j).Split("¤")
                    aNeu.AddRange(sAct)
                End If
            Next i
        End If

        For i = 0 To iAnzRe - 1
            j = iRefVerzE(1, i)
            If sDaF(20, j) <> "" Then
                sAct = sDaF(20, j).Split("¤")
                aNeu.AddRange(sAct)
            End If
            ' iDaF(2, j) is read as a 1-based person index, so 0 becomes -1 and is skipped.
            j = iDaF(2, j) - 1
            If j >= 0 Then
                If sDaI(61, j) <> "" Then
                    sAct = sDaI(61, j).Split("¤")
                    aNeu.AddRange(sAct)
                End If
            End If
        Next

        If aRefAllDatF.Count > 0 Then
            For i = 0 To aRefAllDatF.Count - 1
                j = CInt(aRefAllDatF(i))
                If sDaF(20, j) <> "" Then
                    sAct = sDaF(20, j).Split("¤")
                    aNeu.AddRange(sAct)
                End If
            Next i
        End If

        aNeu = OFB.Base.ReduceMulti2One(aNeu)
        ' A separate copy holds the accumulated result, while aNeu serves as the frontier searched
        ' in each round.
        aOnly = CType(aNeu.Clone(), ArrayList)
        ' Each round looks up the records whose id is in the frontier and gathers the ids those
        ' records refer to. This reaches references up to three steps beyond the direct ones.
        For i = 0 To 2
            aNewT.Clear()
            If boNORSL_List(0) Then SelectNSRLOrec(sNor, 1, aNoteId, aNeu, aNewT)
            If boNORSL_List(3) Then SelectNSRLOrec(sSor, 1, aSourId, aNeu, aNewT)
            If boNORSL_List(2) Then SelectNSRLOrec(sRer, 1, aRepoId, aNeu, aNewT)
            If boNORSL_List(4) Then SelectNSRLOrec(sLor, 1, aLocId, aNeu, aNewT)
            If boMedAus Then SelectNSRLOrec(sObr, 4, aObjeId, aNeu, aNewT)
            ' A round that finds nothing new ends the search early.
            If aNewT.Count = 0 Then Exit For
            aNewT = OFB.Base.ReduceMulti2One(aNewT)
            aOnly.AddRange(aNewT)
            ' A clone is needed because aNewT is cleared at the start of the next round; sharing
            ' the object would empty the frontier.
            aNeu = CType(aNewT.Clone(), ArrayList)
        Next
        ' This runs again because a round only excludes ids in its current frontier, so ids from
        ' earlier rounds can be added again.
        aOnly = OFB.Base.ReduceMulti2One(aOnly)

        For i = 0 To aOnly.Count - 1
            ' Strips surrounding @ signs, e.g. "@S5@" becomes "S5".
            aOnly(i) = aOnly(i).Trim("@")
        Next

        Return aOnly

    End Function

    ''' <summary>
    ''' aId(i) and column i of sXxr belong to the same record, so sXxr must have at least aId.Count
    ''' columns. Row idx holds that record's ¤-separated references. References not already in aOut
    ''' are appended to aNew, so aNew can hold duplicates.
    ''' </summary>
    Private Sub SelectNSRLOrec(sXxr As String(,), idx As Int32, aId As ArrayList, aOut As ArrayList, ByRef aNew As ArrayList)

        Dim i, j As Int32
        Dim sAct() As String

        For i = 0 To aId.Count - 1
            ' BinarySearch only gives correct answers when aOut is in ascending order.
            If aOut.BinarySearch(aId(i)) >= 0 AndAlso sXxr(idx, i) <> "" Then
                sAct = sXxr(idx, i).Split("¤")
                For j = 0 To sAct.Length - 1
                    If aOut.BinarySearch(sAct(j)) < 0 Then
                        aNew.Add(sAct(j))
                    End If
                Next j
            End If
        Next

    End Sub

    ''' <summary>
    ''' Counts how many ids of aId are in aRecNSRLO. The binary search needs aRecNSRLO in ascending
    ''' order.
    ''' </summary>
    Private Function GetCntOutNSRLO(aId As ArrayList) As Int32

        Dim i, iRet As Int32

        iRet = 0
        For i = 0 To aId.Count - 1
            If aRecNSRLO.BinarySearch(aId(i)) >= 0 Then iRet += 1
        Next

        Return iRet

    End Function

    ''' <summary>
    ''' Fills sidx with row 0 holding the original position and row 1 holding a sort key, then sorts
    ''' the first anz columns. sidx must have at least anz columns. iW returns the padding width
    ''' used.
    ''' </summary>
    Private Sub SortRecNRSL(sArr As String(,),
                            aArr As ArrayList,
                            anz As Int32,
                            ByRef idx As Int32(,),
                            ByRef sidx As String(,),
                            ByRef iW As Int32,
                            ByRef boSrtId As Boolean,
                            boRenum As Boolean)

        Dim sz1 As String
        Dim i, j, k As Int32

        ' Starts as the length of the longest id so that padded numeric parts line up.
        iW = 0
        For i = 0 To anz - 1
            iW = Math.Max(iW, aArr(i).ToString.Length)
        Next

        If boSrtId Then         '* Sort by ID code
            If boRenum Then     '* OFB 1.8.4C || OFB 2.4.0

                ' With renumbering, the key is the id's position in aSourIdOut padded to the digit
                ' count of anz. For example, with anz = 120, position 7 gives "007".
                iW = anz.ToString.Length
                For i = 0 To anz - 1
                    sidx(0, i) = i
                    j = CInt(aSourIdOut.IndexOf(aArr(i)).ToString)
                    ' Ids not found in aSourIdOut get anz + 1 ("121" in the example), so they sort
                    ' after all found ids.
                    If j = -1 Then j = anz + 1
                    sidx(1, i) = j.ToString.PadLeft(iW, "0")
                Next
            Else
                For i = 0 To anz - 1
                    sz1 = aArr(i).ToString
                    sidx(0, i) = i
                    Try
                        If IsNumeric(sz1) Then
                            ' Example: with iW = 5, "42" becomes "00042", so numeric ids sort by
                            ' value.
                            sidx(1, i) = sz1.PadLeft(iW, "0")
                        ElseIf sz1 Like "[a-zA-Z_]#*" Then
                            ' Example: one letter then digits; with iW = 5, "S42" becomes "S0042".
                            sidx(1, i) = sz1(0) & sz1.Substring(1).PadLeft(iW - 1, "0")
                        ElseIf sz1 Like "[a-zA-Z_]?#*" Then
                            ' Example: two prefix characters then digits; with iW = 4, "SR7"
                            ' becomes "SR07".
                            sidx(1, i) = sz1.Substring(0, 2) & sz1.Substring(2).PadLeft(iW - 2, "0")
                        Else
                            sidx(1, i) = sz1
                        End If
                    Catch ex As Exception
                        ' If padding throws, the raw id serves as the key.
                        sidx(1, i) = sz1
                    End Try
                Next
            End If
        Else            ' Sort by surname/given names
            For i = 0 To anz - 1
                sidx(0, i) = i
                ' The key is built from the lower-cased display text in row 0 with its HTML markup
                ' stripped.
                sz1 = sArr(0, i).ToLower.Trim

                ' A leading "fn" span is cut off together with its closing tag (seven characters).
                If sz1.StartsWith("<span class=""fn"">") Then
                    k = sz1.IndexOf("</span>")
                    sz1 = sz1.Remove(0, k + 7).Trim.TrimEnd({","c})
                End If
                j = sz1.IndexOf("<span")
                ' Example: "<span class=x>meier</span> anna" gives "meier". A span starting later,
                ' as in "anna <span…", keeps only "anna".
                If j = 0 Then
                    j = sz1.IndexOf(">")
                    k = sz1.IndexOf("</span>")
                    sz1 = sz1.Substring(j + 1, k - j - 1).Trim.TrimEnd({","c})
                ElseIf j > 0 Then
                    sz1 = sz1.Remove(j).Trim.TrimEnd({","c})
                End If
                sidx(1, i) = sz1

                ' The umlaut conversion is chosen by boSrtUmlDud, so the key follows the selected
                ' sorting convention.
                If boSrtUmlDud Then
                    sidx(1, i) = OFB.Base.Umlaut2Duden(sidx(1, i))
                Else
                    sidx(1, i) = OFB.Base.Umlaut2Text(sidx(1, i))               '* OFB 1.7.4 || Update 1.8.2
                End If
            Next i
        End If

        If anz > 1 Then OFB.Base.SortString_1Z(sidx, 0, anz - 1, 1, True)

    End Sub

    ''' <summary>
    ''' Writes the HTML page header, then one line per row of sSortP with a tree prefix and optional
    ''' partner lines, then the footer. The rows must be in ascending order of sSortP(3, ·), because
    ''' the level calculation carries iGen and iLev from row to row.
    ''' </summary>
    Private Sub AusVzlAhnen()

        Dim mk As Int32
        Dim iAct As Int32 = 0
        Dim sz1 As String
        Dim sFi As String
        Dim ln As String = "&nbsp; "
        Dim nL As Int32 = ln.Length
        Dim sTre() As String = {"&nbsp; ", "&#9492; ", "&#9474; ", "&#9500; "}
        Dim sZp As String = ""
        Dim i, p, l, lp As Int32
        Dim mx As Int32

        Dim aVfx(0) As Int32          '* OFB 1.7.2 || Update 1.8.0
        Dim iGen As Int64 = 1
        Dim iLev As Int32 = 0
        Dim boNr68 As Boolean = boTyp68
        Dim boVzOl As Boolean = boNr68

        ' Types 4 and 7 use the ahn reordering; type 4 also draws tree lines. Type 5 uses plain
        ' indentation even when boTyp68 is set.
        Dim boVzAn As Boolean = bTyp = 4 OrElse bTyp = 7
        Dim boVzNn As Boolean = bTyp = 4
        Dim boVzOn As Boolean = bTyp = 5
        Dim iGen_bak(iAnzP - 1) As Int32
        Dim iEli(iAnzP - 1) As Int32
        Dim sSortP_bak(0, 0) As String
        Dim sLst As String

        ' The name-sorted table temporarily replaces sSortP and is restored after the footer.
        If boSrt4Nam Then
            sSortP_bak = CType(sSortP.Clone(), String(,))
            sSortP = CType(sSortP_4tmp.Clone(), String(,))
        End If

        If boVzOn Then boVzOl = False
        ' 60 copies of "&nbsp; " (7 characters each). Level 3 takes nL * 2 = 14 characters.
        ln = ln & ln & ln & ln & ln & ln
        ln = ln & ln & ln & ln & ln & ln & ln & ln & ln & ln
        Aus_Frame_Menu_List()

        OFB.AusO.Kopf4Zeilen("G"c, "vo" & bTyp & "_" & sParF(bVzTyp) & sFiEx, "", "cu", IIf(boPrt, "X", ""))
        oGesaFile.WriteLine("</head>")
        oGesaFile.WriteLine("<body><div align=""center"">")
        oGesaFile.WriteLine("<h1>" & sOutTit & "</h1>")
        oGesaFile.WriteLine("<h2>" & sSubTit & "</h2>")
        oGesaFile.WriteLine(OFB.Base.InsDat(lOu(101), iAnzP.ToString("#,##0"), "", "", "") & "</div>")

        iAnzVl(bVzTyp) = iAnzP
        ' Partner lines are only written if there are entries in iVerzA.
        boVzAhnPart = boVzAhnPart AndAlso iAnzA > 0

        If iAnzP > 0 Then       ' OFB 2.0.01 Update 1.8.2
            ReDim iEli(iAnzP - 1)
            For p = 0 To iAnzP - 1
                Select Case bTyp
                    Case 4, 5, 7
                        ' The level is the number of doublings needed to pass the row's number.
                        ' Example: 1 gives level 1, 2 and 3 give level 2, 5 gives level 3.
                        While CLng(sSortP(3, p)) >= iGen
                            iGen *= 2
                            iLev += 1
                        End While
                    Case 6, 8
                        iLev = sSortP(2, p).IndexOf(".00")
                        If iLev = -1 Then iLev = 1 + sSortP(2, p).Length
                        iLev = CInt((iLev + 2) / 3)
                End Select
                iEli(p) = iLev
            Next p

            If boVzAn Then                   ' OFB 1.7.2: Reorganize indirect decending system 
                ReDim ahn(1, iAnzP - 1)
                For p = 0 To iAnzP - 1
                    ahn(0, p) = CLng(sSortP(3, p))          ' ID (sequence number)
                    ahn(1, p) = -1
                    iGen_bak(p) = 0
                    ' iGen_bak counts the person's known parents, i.e. how many branches will hang
                    ' below this row.
                    If iDaI(1, CInt(sSortP(0, p))) > 0 Then iGen_bak(p) += 1
                    If iDaI(2, CInt(sSortP(0, p))) > 0 Then iGen_bak(p) += 1
                Next

                ahn(1, 0) = 0           ' new indexing starts (0-based)
                ' Fills ahn(1, 1…) with source indices in depth-first order; ahn(1, 0) = 0 keeps
                ' the first row in place.
                GetIdxVf(1, 1)
                ' Taken from the last row in the original ascending order, which has the highest
                ' number and therefore the deepest level.
                mx = iEli(iAnzP - 1)
                ' Copies are needed because the permutation reads the old values while overwriting
                ' iEli and iGen_bak.
                Dim iEli2() As Int32 = CType(iEli.Clone(), Int32())
                Dim iGen_bak2() As Int32 = CType(iGen_bak.Clone(), Int32())

                For p = 0 To iAnzP - 1
                    lp = CInt(ahn(1, p))
                    iEli(p) = iEli2(lp)
                    iGen_bak(p) = iGen_bak2(lp)
                Next
                ReDim iEli2(0)
                ReDim iGen_bak2(0)
            Else
                mx = 0
                For p = 0 To iAnzP - 1
                    iGen_bak(p) = iSortP4(3, p)
                    mx = Math.Max(mx, iEli(p))
                Next
            End If

            ' aVfx(l) holds how many branches of the last row at level l are still to be drawn.
            ReDim aVfx(mx)              ' Hochlaufwerte speichern
            For p = 0 To mx
                aVfx(p) = 0
            Next
            iPrbCnt += CByte(1)
            ofb.prbMain.Value = iPrbCnt
            ' Lets the progress bar repaint before the long output loop.
            Application.DoEvents()

            Dim sLi2NrVf(iAnzP - 1) As String, sLi2NrWvf(iAnzP - 1) As String
            OFB.Base.SortString_1Z(sLi2Nr, 0, iAnzP - 1, 1, True)

            ' The two rows are split into flat arrays so that Array.IndexOf can find a sequence
            ' number and return its link target.
            For p = 0 To iAnzP - 1
                sLi2NrVf(p) = sLi2Nr(0, p)
                sLi2NrWvf(p) = sLi2Nr(1, p)
            Next
            For p = 0 To iAnzP - 1
                ' p wird hier als Offset und Sortierschlüssel benutzt

                If sSortP(5, p) = "1" Then
                    ' Anchors are named i1, i2, … after the 1-based row position.
                    sFi = "<a name=""i" & (p + 1) & """></a>"
                Else
                    sFi = ""
                End If

                If boVzAn OrElse boNr68 OrElse boVzOn Then              ' Use growing vertical lines to show lineage
                    If boVzNn OrElse boVzOl Then
                        sZp = ""                        ' OFB 1.7.4: = Predecessors of the whole person's family
                        l = iEli(p)
                        ' Stores this row's branch count so that its children at level l + 1 can
                        ' draw a tee or a corner.
                        aVfx(l) = iGen_bak(p)
                        If p > 0 Then
                            For lp = 2 To l             ' LpIdx 1-based
                                i = lp - 1              ' i 0-based
                                ' Example: the root has two parents, so aVfx(1) = 2; the first
                                ' level-2 row gets a tee (count drops to 1) and the second gets a
                                ' corner (count 0).
                                If lp = l Then
                                    If aVfx(i) = 1 Then
                                        sZp &= sTre(1)
                                        aVfx(i) -= 1
                                    ElseIf aVfx(i) > 1 Then
                                        sZp &= sTre(3)
                                        aVfx(i) -= 1
                                    End If
                                ElseIf aVfx(i) = 0 Then
                                    sZp &= sTre(0)
                                ElseIf iEli(i) <> iEli(p) Then
                                    sZp &= sTre(2)
                                End If
                            Next lp
                        End If
                    Else
                        ' Without tree lines, the prefix is plain indentation by level.
                        sZp = ln.Substring(0, nL * (iEli(p) - 1))
                    End If

                    If boVzAn Then
                        ' After reordering, display row p shows the person at source index ahn(1,
                        ' p).
                        mk = CInt(ahn(1, p))
                    Else
                        mk = p
                    End If

                End If

                If bSexFrm < 2 Then
                    sz1 = OFB.AusO.BuildSexValue(CInt(sSortP(0, mk)), " ")
                Else
                    sz1 = ""
                End If
                If boVzKomp Then
                    oGesaFile.WriteLine("<span class=""fix"">" & sZp & sFi & "</span>" & sz1 & PrepListAhnen(PrepDate2Person(PrepPerson(CInt(sSortP(0, mk)))), mk, "A"c, boVzAhnPart, -1) & "<br>")
                Else
                    ' This variant adds the two-digit level (e.g. 7 gives "07") and the reference
                    ' number mk + 1.
                    If boRefDel Then
                        oGesaFile.WriteLine("<span class=""fix"">" & sZp & sFi & "</span> " &
                                            iEli(p).ToString.PadLeft(2, "0"c) & " " & sz1 & PrepListAhnen(PrepDate2Person(PrepPerson(CInt(sSortP(0, mk)))), mk, "A"c, boVzAhnPart, -1) & " " & sSc(0, 16) & sNamLn(0) & (mk + 1) & sNamLn(1) & "<br>" & sSc(1, 16))
                    Else
                        sLst = PrepListAhnen(PrepDate2Person(PrepPerson(CInt(sSortP(0, mk)))), mk, "A"c, boVzAhnPart, -1)
                        ' Looks up the row's sequence number among the sorted numbers, and its
                        ' link target is taken from the same position.
                        l = Array.IndexOf(sLi2NrWvf, sSortP(3, mk))
                        oGesaFile.WriteLine("<span class=""fix"">" & sZp & sFi & "</span>" & sSc(0, 16) & "<a href=""" & sFiNaE & sLi2NrVf(l) & sFiEx & sKl(0) & iEli(p).ToString.PadLeft(2, "0"c) & sKl(1) & sSc(1, 16) & sz1 & sLst & "<br>")
                    End If
                End If
                ' iVerzA rows must be ordered by their row number in row 0, because iAct only
                ' moves forward.
                If boVzAhnPart AndAlso p = iVerzA(0, iAct) Then
                    If p = 0 Then
                        ' -1 + nL * 2 = 13 characters, "&nbsp; &nbsp;" without the trailing space.
                        ' On the first row its first blank becomes a bar.
                        sZp = ln.Substring(0, (-1 + nL * 2)).Replace(sTre(0), sTre(2))
                    Else
                        sZp &= ln.Substring(0, (-1 + nL * 2))
                        ' Below the last row no line continues, so corners become blanks.
                        If p = iAnzP - 1 Then
                            sZp = sZp.Replace(sTre(1), sTre(0))
                        Else
                            ' If the next row is not deeper, tees become bars and corners blanks.
                            ' Otherwise, bars are extended down to the following deeper row.
                            If iEli(p + 1) <= iEli(p) Then
                                sZp = sZp.Replace(sTre(3), sTre(2))
                                sZp = sZp.Replace(sTre(1), sTre(0))

                            Else
                                sZp = sZp.Replace(sTre(1) & sTre(0), sTre(0) & sTre(2))
                                sZp = sZp.Replace(sTre(3) & sTre(0), sTre(2) & sTre(2))
                            End If
                        End If
                    End If
                    While iAct < iAnzA AndAlso iVerzA(0, iAct) = p
                        ' The partner's number is shown only when iSortP4(0, p) exceeds 1.
                        oGesaFile.WriteLine("<span class=""fix"">" & sZp & "</span> " & sSign(4) & IIf(iSortP4(0, p) > 1, iVerzA(1, iAct) & ": ", "") & PrepListAhnen(PrepDate2Person(PrepPerson(iVerzA(2, iAct))), p, "P"c, True, iVerzA(2, iAct)) & "<br>")
                        iAct += 1
                    End While

                End If
            Next
        End If

        OFB.AusO.FusszeilenText("G"c, False)
        OFB.AusO.Fusszeilen("G"c)
        If boSrt4Nam Then
            sSortP = CType(sSortP_bak.Clone(), String(,))
        End If
    End Sub

    ''' <summary>
    ''' Recursively appends, depth first, the index of number 2·gen and then 2·gen + 1, each
    ''' followed by its own subtree. Example with numbers 1–4: the order becomes 1, 2, 4, 3.
    ''' </summary>
    Private Sub GetIdxVf(gen As Int64, ByRef idx As Int32)

        ' Stops as soon as all iAnzP positions are filled.
        If Not idx = iAnzP Then
            Dim nx As Int64
            Dim i As Int32 = 0
            Do
                ' A result of -1 means no row has that number, and that branch is skipped.
                nx = FindLowest_Ahn(0, iAnzP - 1, i + (2 * gen), 0) '* OFB 1.7.2: rekunstruiere ahn()
                If nx > -1 Then
                    ahn(1, idx) = nx
                    idx += 1
                    GetIdxVf(i + (2 * gen), idx)
                End If
                i += 1
            Loop While i <= 1

        End If

    End Sub

End Class
