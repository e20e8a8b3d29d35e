' Builds rows of the shared table sSortR from place, occupation and surname fields, with iAnzR
' counting the filled rows. Each reference in iRefVerzP yields rows holding a six-digit key, the
' padded record index, the display text and a sort key. For surnames the sort key can then be
' turned into a phonetic form, either by a built-in rule set or by the user's rule lists on PhFrm.
' Variant and transfer lists can append extra rows at the end. The loops that fill rows grow
' sSortR before each reference, because the splitter they call does not check the table size.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Ortsfamilienbuch.OFB

Partial Public Class AusVl

    ''' <summary>
    ''' Collects column Par of sDaI for every reference and hands each nonempty value that passes
    ''' the filter to a splitter, which writes one row per part. Column 0 of iRefVerzP is the key,
    ''' column 1 the record index, and column 2 a number whose parity picks a row of boDf flags.
    ''' </summary>
    Private Sub Prep_sSortR_0123_Loc_Occ(ByVal Par As Integer, ByRef iMax As Integer)
        Dim i As Integer
        Dim bytGellist As Integer
        For i = 0 To iAnzRp - 1
            ' Grows the table by P100 whenever fewer than 30 free rows remain, so the splitters
            ' have room for the parts of one value.
            If iAnzR + 30 > iMax Then
                iMax = iMax + P100
                ReDim Preserve sSortR(bIdxR, iMax)
            End If
            ' Gives 0 or 1 for non-negative values and selects which boDf flag row governs Par 16
            ' and above.
            bytGellist = iRefVerzP(2, i) Mod 2
            ' Fields below 16 are gated by DsHid on bDaI(8) and need no boDf flag. Higher fields
            ' need boDaI(5). Par 16, 18, 20, 24 and 70 also need their own boDf flag, while 55 and
            ' 65 pass without one. Any other Par of 16 or more is skipped.
            If sDaI(Par, iRefVerzP(1, i)).Length > 0 AndAlso If(Par < 16, Not DsHid(bDaI(8, iRefVerzP(1, i)), 2), boDaI(5, iRefVerzP(1, i))) AndAlso (Par < 16 OrElse (Par = 16 AndAlso boDf(bytGellist, 2)) OrElse (Par = 18 AndAlso boDf(bytGellist, 10)) OrElse (Par = 20 AndAlso boDf(bytGellist, 3)) OrElse
                                    (Par = 24 AndAlso boDf(bytGellist, 15)) OrElse (Par = 70 AndAlso boDf(bytGellist, 29)) OrElse Par = 55 OrElse Par = 65) Then

                ' Par 16, 18, 20, 65 and 70 go to SplitMultEvResiOrt2Sing with -1 as the last
                ' argument. Par 24, 55 and every Par below 16 use the local splitter.
                Select Case Par
                    Case 16, 18, 20, 65, 70
                        SplitMultEvResiOrt2Sing(iRefVerzP(0, i).ToString.PadLeft(6, CChar("0")), sDaI(Par, iRefVerzP(1, i)), iRefVerzP(1, i), -1)
                    Case Else
                        Prep_sSortR_0123_SplitMult2Sing(iRefVerzP(0, i).ToString.PadLeft(6, CChar("0")), sDaI(Par, iRefVerzP(1, i)), iRefVerzP(1, i))
                End Select

            End If

        Next i

    End Sub

    ''' <summary>
    ''' Fills sSortR with surname rows for each reference. For bVzTyp 16 it then replaces column 3
    ''' by a phonetic key and may append rows for name variants and transfer pairs.
    ''' </summary>
    Private Sub Prep_sSortR_0123_Nnam(ByVal idx As Integer, ByRef iMax As Integer)
        Dim i, iStart As Integer
        Dim sNP() As String = {""}      'Vorname(n) (Namenspraefix)
        Dim sNN() As String = {""}      'Nachname
        Dim boElimB As Boolean          'eliminiere Leerzeichen in NN

        ' Spaces and special characters are stripped from surnames only when sort elimination is
        ' on and iEliSpChar(1) is positive.
        boElimB = (boEliSort AndAlso iEliSpChar(1) > 0)

        'sortieren names
        For i = 0 To iAnzRp - 1
            If iAnzR + 30 > iMax Then
                iMax = iMax + P100
                ReDim Preserve sSortR(bIdxR, iMax)
            End If
            ' A reference is skipped only when the surname filter box has text and the surname is
            ' in aSkipNN.
            If (Not CBool(My.Forms.OFB.txtNachName.Text.Length > 0)) OrElse aSkipNN.IndexOf(sDaI(idx, iRefVerzP(1, i))) < 0 Then
                iStart = iAnzR
                'Nachname splitten
                ConvertNachname_Split(sDaI(idx, iRefVerzP(1, i)), sNP, sNN, boElimB)

                ' With chkSepNn each surname part becomes its own row, carrying its matching
                ' prefix in column 2. Otherwise one row keeps the full raw name in column 2 and
                ' the joined parts, with runs of blanks reduced, as the key in column 3.
                If My.Forms.OFB.chkSepNn.Checked Then
                    For iz = 0 To sNN.GetUpperBound(0)
                        If sNN(iz).Length > 0 Then
                            sSortR(0, iAnzR) = iRefVerzP(0, i).ToString.PadLeft(6, CChar("0"))
                            sSortR(1, iAnzR) = iRefVerzP(1, i).ToString.PadLeft(6, CChar("0"))
                            sSortR(2, iAnzR) = sNP(iz).Trim
                            sSortR(3, iAnzR) = sNN(iz)
                            If sSortR(3, iAnzR).Length > 0 Then
                                iAnzR += 1
                            End If
                        End If
                    Next iz
                Else
                    sSortR(0, iAnzR) = iRefVerzP(0, i).ToString.PadLeft(6, CChar("0"))
                    sSortR(1, iAnzR) = iRefVerzP(1, i).ToString.PadLeft(6, CChar("0"))
                    sSortR(2, iAnzR) = sDaI(idx, iRefVerzP(1, i)).Trim
                    sSortR(3, iAnzR) = Base.RemMultBlank(Join(sNN, " ").Trim)
                    If sSortR(3, iAnzR).Length > 0 Then
                        iAnzR += 1
                    End If
                End If
                ' If the split gave no nonempty part, a fallback row still keeps the reference.
                ' Its key is the raw name, passed through EliSpecChars_NN, RemLeadLCL_NN and
                ' RemMultBlank when boElimB is set.
                If iStart = iAnzR Then
                    sSortR(0, iAnzR) = iRefVerzP(0, i).ToString.PadLeft(6, CChar("0"))
                    sSortR(1, iAnzR) = iRefVerzP(1, i).ToString.PadLeft(6, CChar("0"))
                    sSortR(2, iAnzR) = sDaI(idx, iRefVerzP(1, i)).Trim
                    If boElimB Then
                        sSortR(3, iAnzR) = Base.RemMultBlank(RemLeadLCL_NN(EliSpecChars_NN(sSortR(2, iAnzR)).Trim))
                    Else
                        sSortR(3, iAnzR) = sSortR(2, iAnzR)
                    End If
                    iAnzR += 1
                End If
            End If
        Next i

        If bVzTyp = 16 Then       'phonetisch ermitteln
            'Variante mitgedruckt isolieren
            If bPhonNN = 3 AndAlso PhFrm.chkNameAll.Checked AndAlso sPhonNA.Length > 0 Then
                ' sSrtR collects the variant rows that Conv2UserPhon queues during the conversion
                ' below; it starts with 1000 slots and Conv2UserPhon grows it.
                iMaxT = 1000
                iAnzT = 0
                ReDim sSrtR(4, iMaxT) 'to hold the recently made parent alternatives

                ' Works on a copy so that the entries blanked below leave sPhonNA intact.
                sPhonNAwork = CType(sPhonNA.Clone(), String(,))
                If PhFrm.chkNameAllSkip.Checked Then
                    Dim alCk As New ArrayList
                    ' With chkNameAllSkip, variants are offered only for names that actually occur
                    ' in the current key column.
                    For i = 0 To iAnzR - 1
                        alCk.Add(sSortR(3, i))
                    Next i

                    For i = 0 To sPhonNAwork.Length - 1
                        ' Wrapping each list in semicolons lets ';name;' match whole names only,
                        ' the first and last included. For example 'Maier;Meyer' becomes
                        ' ';Maier;Meyer;', and removing Meyer then gives ';Maier;;'.
                        sPhonNAwork(0, i) = CStr(";" + sPhonNAwork(0, i) + ";")
                    Next i

                    i = 0
                    ' Uses a manual index because RemoveAt shifts the later entries. Each name not
                    ' found among the keys is blanked in its referenced list row and removed
                    ' together with its aPhonNAref entry, which keeps both lists aligned.
                    Do While i < aPhonNAlist.Count
                        iStart = alCk.IndexOf(aPhonNAlist(i))
                        If iStart < 0 Then
                            sPhonNAwork(0, CInt(aPhonNAref(i))) = sPhonNAwork(0, CInt(aPhonNAref(i))).Replace(";" + CStr(aPhonNAlist(i)) + ";", ";;")
                            aPhonNAlist.RemoveAt(i)
                            aPhonNAref.RemoveAt(i)
                        Else
                            i += 1
                        End If
                    Loop

                    'get rid of the semicolcons around the words
                    For i = 0 To sPhonNAwork.Length - 1
                        ' Strips exactly the added first and last character; the empty entries
                        ' left by ';;' are skipped later by the length check in Conv2UserPhon.
                        sPhonNAwork(0, i) = sPhonNAwork(0, i).Substring(1, sPhonNAwork(0, i).Length - 2)
                    Next i

                End If

            End If

            'convert to phonetics
            For i = 0 To iAnzR - 1
                ' The row index is passed so that Conv2UserPhon can copy that row's other columns
                ' into the variant rows.
                sSortR(3, i) = Convert2Phonetic(sSortR(3, i), bPhonNN, i)
            Next i

            ' Appends the queued variant rows after the converted rows, sizing the table exactly,
            ' then empties the buffer and its count.
            If bPhonNN = 3 AndAlso PhFrm.chkNameAll.Checked AndAlso sPhonNA.Length > 0 AndAlso iAnzT > 0 Then   'ADD
                ReDim Preserve sSortR(bIdxR, iAnzR + iAnzT - 1)
                For k = 0 To iAnzT - 1
                    For j = 0 To 4
                        sSortR(j, iAnzR + k) = sSrtR(j, k)
                    Next j
                Next k
                iAnzR += iAnzT
                ReDim sSrtR(0, 0)
                iAnzT = 0
            End If

            If bPhonNN = 3 AndAlso PhFrm.chkNameXfer.Checked AndAlso sPhonNX.Length > 0 Then
                Dim iAnz As Integer
                ' With chkNameXferAdd, every pair whose target name was already reached by some
                ' converted surname is marked as well, so its row is added too.
                If PhFrm.chkNameXferAdd.Checked Then     'check whether to add primary surnames
                    Dim ary As New ArrayList, sNam As String

                    ary.Clear()

                    'make a list of all first names from the alt list
                    iAnz = aPhonNXb.Count - 1
                    For i = 0 To iAnz
                        sNam = aPhonNXb(i).ToString
                        If boPhonNXa(i) AndAlso ary.IndexOf(sNam) < 0 Then ary.Add(sNam)
                    Next i

                    iAnz = aPhonNXb.Count - 1
                    For i = 0 To iAnz
                        boPhonNXa(i) = boPhonNXa(i) OrElse ary.IndexOf(aPhonNXb(i).ToString) >= 0
                    Next i
                End If

                ' Reserves one row per transfer pair. Rows that are not counted stay as spare
                ' slots and are overwritten by the next pair.
                ReDim Preserve sSortR(bIdxR, iAnzR + (aPhonNXa.Count - 1))

                iAnz = aPhonNXa.Count - 1
                For i = 0 To iAnz
                    sSortR(0, iAnzR) = 0 ' string does not have to be sorted; already in prep_sSortP6x groups to differentiate
                    sSortR(3, iAnzR) = CStr(aPhonNXa(i) & sAliZ & aPhonNXb(i))
                    ' Only marked pairs whose source differs from the target advance the count.
                    ' For example, a matched pair Schmid/Schmidt keeps the key 'Schmid' & sAliZ &
                    ' 'Schmidt'.
                    If aPhonNXa(i) <> aPhonNXb(i) AndAlso boPhonNXa(i) Then

                        iAnzR += 1
                    End If
                Next i
            End If
        End If
    End Sub

    Private Sub Prep_sSortR_23_Loc()

        'eliminieren von ini/PopComma/person/rest. From alt
        'delimit for ',',' all lines
        Dim i As Integer, j As Integer
        ' Columns 2 and 3 both get the same bOrtKomma limit on comma parts (0: all parts), so the printed text
        ' and the sort key stay alike.
        For i = 0 To iAnzR - 1
            For j = 2 To 3
                If bOrtKomma > 0 Then sSortR(j, i) = Base.Reduce2Limit(sSortR(j, i), CByte(bOrtKomma), CChar(","))
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Returns the phonetic key for one name. Type 3 uses the user rules of Conv2UserPhon and types
    ''' 1 and 2 the built-in rule sets; any other type, or a name of at most one character, comes
    ''' back unchanged.
    ''' </summary>
    Private Function Convert2Phonetic(ByVal sEin As String, ByVal iTyp As Integer, ByVal idx As Integer) As String
        Dim sNam As String
        Dim sTemp As String
        Dim sAnh As String
        Dim sbuf As String = ""

        'weitere zusätzliche Elimination erforderlich?
        If sEin.Length > 1 Then

            Select Case iTyp
                Case 3
                    sNam = Conv2UserPhon(sEin, idx)

                Case 1, 2
                    ' Schreibweise normalisieren

                    sTemp = sEin
                    If iTyp = 0 Then sTemp = sTemp.Replace("pp", "b")

                    ' Repeated letters are collapsed first, so the rules see 'Müler' rather than
                    ' 'Müller'.
                    sbuf = RemoveDoubleChars(sTemp)

                    Select Case iTyp
                        Case 1      'persons Case 2 geht auch Beiname
                            'Phonet list standard
                            sbuf = sbuf.Replace("Pf", "F").Replace("Ph", "F").Replace("Tz", "Z").Replace("Tsch", "Z").Replace("Th", "D")
                            sbuf = sbuf.Replace("Ei", "Ai").Replace("Ay", "Ai").Replace("Eu", "Ai").Replace("Äu", "Ai").Replace("Oi", "Ai")
                            sbuf = sbuf.Replace("Ä", "E").Replace("Ae", "E").Replace("Oe", "E").Replace("Ö", "E")
                            sbuf = sbuf.Replace("J", "I").Replace("Ü", "I").Replace("Ue", "I").Replace("Y", "I")
                            sbuf = sbuf.Replace("P", "B").Replace("T", "D").Replace("V", "F").Replace("G", "K").Replace("C", "K")
                            sbuf = sbuf.Replace("Qu", "Kw").Replace("V", "W").Replace("X", "Ks")

                            sbuf = sbuf.Replace("ah", "a").Replace("äh", "e").Replace("öh", "e").Replace("ueh", "i").Replace("ü", "i").Replace("aeh", "e")
                            sbuf = sbuf.Replace("ä", "e").Replace("ae", "e").Replace("ö", "e").Replace("oy", "i")
                            sbuf = sbuf.Replace("ie", "i").Replace("ih", "i").Replace("j", "i").Replace("ue", "i").Replace("üh", "i").Replace("ui", "i").Replace("uy", "i")

                            sbuf = sbuf.Replace("ck", "k").Replace("ß", "s")

                        Case Else
                            ' Drops the 'e' of a trailing 'el', so 'Hänsel' becomes 'Hänsl'.
                            If sbuf.EndsWith("el") Then sbuf = sbuf.Remove(sbuf.Length - 2, 1)

                            'Phonet list standard
                            If sbuf.EndsWith("khart") Then
                                sAnh = "khart"
                                sbuf = sbuf.Substring(0, sbuf.Length - 5)
                            Else
                                sAnh = ""
                            End If

                            ' sp, sch and st are swapped for placeholders so the p, c, k and t
                            ' rules leave them alone. For example 'Kaspar' becomes 'Ka€1€ar'; K→G
                            ' and a→e then give 'Ge€1€er', which is restored to 'Gesper'.
                            sbuf = sbuf.Replace("sp", "€1€").Replace("sch", "€2€").Replace("st", "€3€")
                            sbuf = sbuf.Replace("P", "B").Replace("p", "b").Replace("Kh", "G").Replace("kh", "g").Replace("Ck", "G").Replace("ckh", "g")
                            sbuf = sbuf.Replace("Ch", "G").Replace("ch", "g").Replace("ck", "g").Replace("K", "G").Replace("k", "g")
                            sbuf = sbuf.Replace("C", "G").Replace("c", "g").Replace("Th", "D").Replace("th", "d").Replace("dt", "d").Replace("tz", "z")
                            sbuf = sbuf.Replace("T", "D").Replace("t", "d").Replace("Ue", "U").Replace("ue", "u").Replace("Oi", "Eu").Replace("oi", "eu")
                            sbuf = sbuf.Replace("ie", "i").Replace("J", "I").Replace("j", "i").Replace("Y", "I").Replace("y", "i").Replace("Ü", "I").Replace("ü", "i")
                            sbuf = sbuf.Replace("A", "E").Replace("a", "e").Replace("Ä", "E").Replace("ä", "e").Replace("Ö", "E").Replace("ö", "e")
                            sbuf = sbuf.Replace("V", "F").Replace("v", "f").Replace("x", "gs").Replace("ß", "s")
                            sbuf = (sbuf + sAnh).Replace("€1€", "sp").Replace("€2€", "sch").Replace("€3€", "st")

                    End Select

                    ' Removes blanks and every character that the Like pattern [a-zA-Z] does not
                    ' match.
                    sNam = RemoveNonAlphaChars(sbuf, True)

                Case Else   'aus ldschlu2.VB; Current: use by code
                    sNam = sEin

            End Select
        Else
            sNam = sEin
        End If

        Convert2Phonetic = sNam

    End Function

    ''' <summary>
    ''' Applies the user's rule lists from PhFrm to a name of more than two characters. Three checks
    ''' can end early: a name in the unchanged list; a transfer source, which is marked in boPhonNXa
    ''' and returned as its target; or a variant-list name, which is returned as it is after its
    ''' variants are queued in sSrtR. All other names go through the protect, replace and restore
    ''' steps in a fixed order.
    ''' </summary>
    Private Function Conv2UserPhon(ByVal sEin As String, ByVal idx As Integer) As String
        'perform all the replacements wanted for names or not for the persons
        'e.g. for sorting in EvResult; borrow borrowed from CML1 code

        Dim i, iL2 As Integer
        Dim boTextBeg, boTextEnd As Boolean
        Dim s2 As String

        boTextBeg = False
        boTextEnd = False
        If sEin.Length > 2 Then 'nur worthy of tests> 2 chars

            'perform the checks in the order given by the menu

            'unchanged name
            If PhFrm.chkNameUnch.Checked AndAlso aPhonLN.Count > 0 Then
                ' BinarySearch needs aPhonLN sorted in the same comparison order; an unsorted list
                ' can miss names.
                If aPhonLN.BinarySearch(sEin) > -1 Then Return sEin
            End If
            'If it is a name from the xfer list, then use that
            If PhFrm.chkNameXfer.Checked AndAlso aPhonNXa.Count > 0 Then
                i = aPhonNXa.IndexOf(sEin)
                If i > -1 Then
                    boPhonNXa(i) = True
                    Return CStr(aPhonNXb(i))
                End If
            End If

            'If it is a name from the variant list, then use all variants. Put them in a result array
            If PhFrm.chkNameAll.Checked AndAlso aPhonNAlist.Count > 0 AndAlso sEin.Length > 2 Then
                ' Keeps at least 50 free slots in sSrtR before variants are added.
                If iAnzT >= iMaxT - 50 Then
                    iMaxT += 1000
                    ReDim Preserve sSrtR(4, iMaxT)
                End If
                i = aPhonNAlist.IndexOf(sEin)
                If i > -1 Then
                    Dim sList() As String = sPhonNAwork(0, CInt(aPhonNAref(i))).Split(";")
                    For iP = 0 To sList.Length - 1
                        ' Each other nonempty variant becomes a row that copies columns 0, 1, 2
                        ' and 4 of source row idx and takes the variant as its key. The name
                        ' itself stays in its own row.
                        If Not sEin = sList(iP) AndAlso sList(iP).Length > 0 Then
                            sSrtR(0, iAnzT) = sSortR(0, idx)
                            sSrtR(1, iAnzT) = sSortR(1, idx)
                            sSrtR(2, iAnzT) = sSortR(2, idx)
                            sSrtR(4, iAnzT) = sSortR(4, idx)

                            sSrtR(3, iAnzT) = sList(iP)
                            iAnzT += 1
                        End If
                    Next iP
                    Return sEin 'this has to be replaced entirely by the list
                End If
            End If

            ' Protected endings are swapped for a token '€NNµ' holding the two-digit list index,
            ' so ending 3 gives '€03µ'. The replacement rules therefore cannot touch them, and the
            ' tokens are put back after all the rules.
            If PhFrm.chkTextUnchEnd.Checked AndAlso aPhonLE.Count > 0 Then
                For i = 0 To aPhonLE.Count - 1
                    If sEin.EndsWith(CStr(aPhonLE(i))) Then
                        iL2 = aPhonLE(i).ToString.Length
                        sEin = sEin.Remove(sEin.Length - iL2) + "€" + (i).ToString.PadLeft(2, CChar("0")) + "µ"
                        boTextEnd = True
                    End If
                Next i
            End If

            ' Protected text anywhere in the name becomes an '@NNµ' token in the same way.
            If PhFrm.chkTextUnchAny.Checked AndAlso aPhonLA.Count > 0 Then
                For i = 0 To aPhonLA.Count - 1
                    If sEin.IndexOf(aPhonLA(i)) > -1 Then
                        sEin = sEin.Replace(CStr(aPhonLA(i)), "@" + (i).ToString.PadLeft(2, CChar("0")) + "µ")
                        boTextBeg = True
                    End If
                Next i
            End If

            ' This list is applied on every call, with no checkbox.
            For i = 0 To aPhonCDe.Count - 1
                sEin = sEin.Replace(aPhonCDo(i), aPhonCDe(i))
            Next i

            ' Digits are never collapsed, so the '00' inside a token such as '€00µ' survives.
            If PhFrm.chkDelMultChar.Checked Then sEin = RemoveDoubleChars(sEin)

            If PhFrm.chkTextPhrAny.Checked AndAlso aPhonCAe.Count > 0 Then
                For i = 0 To aPhonCAe.Count - 1
                    sEin = sEin.Replace(aPhonCAo(i), aPhonCAe(i))
                Next i
            End If

            If PhFrm.chkTextPhrEnd.Checked AndAlso aPhonCEe.Count > 0 Then
                For i = 0 To aPhonCEe.Count - 1
                    If sEin.EndsWith(CStr(aPhonCEo(i))) Then
                        iL2 = aPhonCEo(i).ToString.Length
                        sEin = sEin.Remove(sEin.Length - iL2) & aPhonCEe(i)
                    End If
                Next i
            End If

            If PhFrm.chkTextPhrMid.Checked AndAlso aPhonCMe.Count > 0 Then
                For i = 0 To aPhonCMe.Count - 1
                    ' Holds the last character out of the replacement, so middle rules never
                    ' change the final letter. With the rule 'g'→'ch', 'Berg' stays 'Berg' while
                    ' 'Bergs' becomes 'Berchs'.
                    s2 = CStr(sEin.Chars(sEin.Length - 1))
                    sEin = sEin.Remove(sEin.Length - 1).Replace(aPhonCMo(i), aPhonCMe(i)) & s2
                Next i
            End If

            ' Tokens are restored before the non-alpha removal, which would otherwise strip their
            ' €, @, µ and digits and lose the protected text.
            If boTextEnd Then
                For i = 0 To aPhonLE.Count - 1
                    sEin = sEin.Replace("€" + (i).ToString.PadLeft(2, CChar("0")) + "µ", CStr(aPhonLE(i)))
                Next i
            End If
            If boTextBeg Then
                For i = 0 To aPhonLA.Count - 1
                    sEin = sEin.Replace("@" + (i).ToString.PadLeft(2, CChar("0")) + "µ", CStr(aPhonLA(i)))
                Next i
            End If

            If PhFrm.chkDelNonAlpha.Checked Then       'remove all non alpha characters; prerequisite for speed. dBase compat; no deletions should be necessary after this step
                ' Blanks are kept only when chkKeepBlank is ticked.
                sEin = RemoveNonAlphaChars(sEin, Not PhFrm.chkKeepBlank.Checked)
            End If
        End If

        Conv2UserPhon = sEin

    End Function

    ''' <summary>
    ''' Keeps the first character, then each one that differs, ignoring case, from the last kept
    ''' one; after a digit every character is kept. For example 'Mmüller' gives 'Müler'. The input
    ''' needs at least one character, since Substring(0, 1) is taken first.
    ''' </summary>
    Private Function RemoveDoubleChars(ByVal sOri As String) As String
        Dim i As Integer
        Dim letzter As Char
        Dim iLen As Integer

        RemoveDoubleChars = sOri.Substring(0, 1)
        letzter = CChar(RemoveDoubleChars.ToLower)
        iLen = sOri.Length - 1
        For i = 1 To iLen
            If sOri.Chars(i).ToString.ToLower <> letzter OrElse letzter Like "[0-9]" Then     'eliminiere doppeltes vokal/konsonant hintereinander
                letzter = CChar(sOri.Chars(i).ToString.ToLower)
                RemoveDoubleChars &= sOri.Chars(i)
            End If
        Next i

    End Function
    ''' <summary>
    ''' Replaces each character outside [a-zA-Z] everywhere by '¤' and removes all '¤' at the end.
    ''' This one-for-one swap keeps the length, so the loop positions stay valid. Blanks go only
    ''' when boRemBlank is True: 'van Berg-Hof' gives 'van BergHof' with False and 'vanBergHof' with
    ''' True.
    ''' </summary>
    Private Function RemoveNonAlphaChars(ByVal sOri As String, ByVal boRemBlank As Boolean) As String
        Dim i As Integer
        Dim aktueller As Char

        For i = 1 To sOri.Length
            aktueller = CChar(sOri.Substring(i - 1, 1))
            If Not aktueller Like "[a-zA-Z]" Then
                If aktueller = " " Then
                    If boRemBlank Then sOri = sOri.Replace(CStr(aktueller), "¤")
                Else
                    sOri = sOri.Replace(CStr(aktueller), "¤")
                End If
            End If
        Next i

        Return sOri.Replace("¤", "")

    End Function
    ''' <summary>
    ''' Splits one field value into single entries. Each entry becomes a row with key sNr, padded
    ''' index i1 and the trimmed part as both text and sort key; when i2 is zero or more, a second
    ''' row with index i2 follows. It never grows sSortR and relies on the headroom its callers
    ''' keep.
    ''' </summary>
    Private Sub Prep_sSortR_0123_SplitMult2Sing(ByVal sNr As String, ByVal t As String, ByVal i1 As Integer, Optional ByVal i2 As Integer = -1)
        Dim sZ() As String            'Zwischlagerung der Orte
        Dim i As Integer
        Dim boIsOrt As Boolean = False

        'eliminieren von bracketed text
        If boDelBracPO AndAlso bVzTyp <> 17 AndAlso t.Length > 0 Then
            For i = 0 To My.Forms.OFB.txtEliTxtKlamPO.Text.Length - 1
                t = Base.RemEnclText(t, CChar(My.Forms.OFB.txtEliTxtKlamPO.Text.Chars(i)))
            Next i
        ElseIf boDelBracCD AndAlso bVzTyp = 17 AndAlso t.Length > 0 Then
            For i = 0 To My.Forms.OFB.txtEliTxtKlamCD.Text.Length - 1
                t = Base.RemEnclText(t, CChar(My.Forms.OFB.txtEliTxtKlamCD.Text.Chars(i)))
            Next i
        End If

        Select Case bVzTyp
            ' Place types split on the first character of sVlSepO and are subject to the
            ' excluded-place filter; other types split on sVlSepB.
            Case 5, 9, 15, 21
                sZ = t.Split(CChar(sVlSepO))
                boIsOrt = True
            Case Else
                sZ = t.Split(CChar(sVlSepB))
        End Select
        For i = 0 To sZ.GetUpperBound(0)
            If Not boExclOrt OrElse Not boIsOrt OrElse NoSkipOrt(sZ(i).Trim) Then
                sSortR(0, iAnzR) = sNr
                sSortR(2, iAnzR) = sZ(i).Trim
                sSortR(3, iAnzR) = sSortR(2, iAnzR)
                sSortR(1, iAnzR) = i1.ToString.PadLeft(6, CChar("0"))
                iAnzR += 1
                If i2 > -1 Then
                    sSortR(0, iAnzR) = sNr
                    sSortR(2, iAnzR) = sZ(i).Trim
                    sSortR(3, iAnzR) = sSortR(2, iAnzR)
                    sSortR(1, iAnzR) = i2.ToString.PadLeft(6, CChar("0"))
                    iAnzR += 1
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Returns False as soon as the place matches one of the Like patterns sExclOrt(0) to
    ''' sExclOrt(iExclOrt). With iExclOrt below 0 nothing is excluded.
    ''' </summary>
    Private Function NoSkipOrt(ByVal sOrt As String) As Boolean
        'Suche, ob der Name zu ignorieren ist

        Dim i As Integer
        Dim TOF As Boolean = False

        For i = 0 To iExclOrt
            TOF = sOrt Like sExclOrt(i)
            If TOF Then Exit For
        Next i

        Return Not TOF

    End Function

End Class
