' Moves tagged data between GEDCOM individual and family records according to a table of exchange
' rules, then rewrites the file. ExchangeData drives the pass. ReadGedData loads each individual
' and family record as one string whose lines are joined by ¤, with parallel lists of ids and
' links. PrepConvData turns each rule into a get-tag, a terminator and a put-text.
' ModifyExchangeText cuts the matched text out of one record and inserts the put-text into the
' linked husband's, wife's or family record, and ReadWriteGedData writes the edited records
' through a temporary file that replaces the original. The lists are shared state filled by the
' read and used by the later steps, so the calls must run in that order.
Imports System.IO

Public Class Xchange
Dim aIndiDat As New ArrayList
Dim aIndiId As New ArrayList
''' <summary>
''' Family records in the same form; aFamId, aHusb and aWife hold at the same index the family id
''' and the HUSB and WIFE ids, "" when the tag is missing.
''' </summary>
Dim aFamDat As New ArrayList
Dim aFamId As New ArrayList
Dim aFams As New ArrayList
Dim aHusb As New ArrayList
Dim aWife As New ArrayList
''' <summary>
''' Record counts taken after reading; the exchange runs only when both are above zero.
''' </summary>
Dim iAnzI As Integer
Dim iAnzF As Integer

Dim aRecDat As New ArrayList
''' <summary>
''' Type of the record being buffered, from FindRtyp: 0 individual, 1 family, 9 other record with an
''' xref, 20 other, 99 trailer; the starting value 98 marks the header so it is never stored.
''' </summary>
Dim bRtyp As Integer
''' <summary>
''' sBuff collects the current record's lines, each followed by ¤; sFrst holds its level-0 line.
''' </summary>
Dim sBuff As String
Dim sFrst As String

''' <summary>
''' Per-rule count of exchanges made, sized to the rule count by PrepConvData; bCntXT adds up
''' exchanges over all rules and is only incremented in this class.
''' </summary>
Public Shared iCntXT(0) As Integer
Public Shared bCntXT As Integer

''' <summary>
''' Per rule: sTagXT is the put-text with a leading ¤, sTagXS(0) the get-tag before %1 and sTagXS(1)
''' the terminator after it, bTypXS is 1 when the get-tag begins with a HUSB or WIFE line.
''' </summary>
Dim sTagXT(0) As String
Dim sTagXS(1, 0) As String
Dim bTypXS(0) As Byte
''' <summary>
''' Rule table passed to ModConvData and read afterwards: row 0 get-text, row 1 put-text, row 2 "I"
''' when data is taken from individuals, otherwise from families, row 3 "H" to pair with the
''' husband, otherwise the wife.
''' </summary>
Dim sConvX(3, 0) As String

Dim oFiR As StreamReader
Dim oFiW As StreamWriter

    ''' <summary>
    ''' The conversion and rewrite are skipped, leaving the file untouched, when it has no
    ''' individual or no family records.
    ''' </summary>
    Public Sub ExchangeData()
        GedcomConverterForm.WriteTss(GedcomConverterForm.tabXchText.Text)

'       Start progressbar
        GedcomConverterForm.prbMain.Visible = True

        Call ReadGedData()

        iAnzI = aIndiDat.Count
        iAnzF = aFamDat.Count
        If iAnzI > 0 AndAlso iAnzF > 0 Then
            Call PrepConvData()

            Call ModifyExchangeText()

'       Write new GEDCOM file
            Call ReadWriteGedData()
        End If

'       Stop progressbar
        GedcomConverterForm.prbMain.Visible = False
    End Sub

    ''' <summary>
    ''' Turns each rule's text into search strings, with # becoming ¤, the line separator used in
    ''' the stored records. For a get-text "1 NOTE %1" the split at % gives "1 NOTE " and "1";
    ''' dropping the first character of the second part removes the digit of %1, so the tag is "1
    ''' NOTE " and the terminator is empty.
    ''' </summary>
    Private Sub PrepConvData()
        Call GedcomConverterForm.Gcon.ModConvData(sConvX, GedcomConverterForm.sConvXO, GedcomConverterForm._exchangeTextCount, 60)

        ' With no rules the arrays keep their previous sizes and the rule loop in
        ' ModifyExchangeText does not run.
        If GedcomConverterForm._exchangeTextCount > 0 Then
            ReDim sTagXT(GedcomConverterForm._exchangeTextCount - 1)
            ReDim iCntXT(GedcomConverterForm._exchangeTextCount - 1)
            ReDim sTagXS(1, GedcomConverterForm._exchangeTextCount - 1)
            ReDim bTypXS(GedcomConverterForm._exchangeTextCount - 1)

            Dim i As Integer
            For j As Integer = 0 To GedcomConverterForm._exchangeTextCount - 1
                sTagXT(j) = ""
                For i = 0 To 1
                    sTagXS(i, j) = ""
                Next i
            Next j

            Dim sTemp() As String

            For j As Integer = 0 To GedcomConverterForm._exchangeTextCount - 1
                iCntXT(j) = 0
                bTypXS(j) = 0
                sTemp = sConvX(0, j).Replace("#", "¤").Split(Chr(37))

                If sTemp.Length > 1 Then
                    sTemp(1) = sTemp(1).Remove(0, 1)
                End If
                sTagXS(0, j) = sTemp(0)

                ' Rules whose get-text starts with a HUSB or WIFE line take the nested-tag path in
                ' the family branch of ModifyExchangeText.
                If sTemp(0).StartsWith("1 HUSB") OrElse sTemp(0).StartsWith("1 WIFE") Then
                    bTypXS(j) = 1
                End If

                If sTemp.Length > 1 Then sTagXS(1, j) = sTemp(1)

                ' The leading ¤ makes the put-text a new line when inserted in front of an
                ' existing ¤; %1 stays in place to be replaced by the found data.
                sTagXT(j) = "¤" & sConvX(1, j).Replace("#", "¤")
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Applies each rule over all records of its source type in turn, so later rules see records
    ''' already changed by earlier ones. A match is moved only when a partner record is found;
    ''' otherwise the source record stays as it was.
    ''' </summary>
    Private Sub ModifyExchangeText()
        Dim iPosA As Integer
        Dim iFamI As Integer
        Dim iPosB As Integer
        Dim i As Integer
        Dim iPosC As Integer
        Dim sData As String
        Dim sTask As String
        Dim sWork As String
        Dim boOpk As Boolean

        For i = 0 To GedcomConverterForm._exchangeTextCount - 1
            If sConvX(2, i) = "I" Then
'       Read & treat Indi-records
                GedcomConverterForm.prbMain.Value = 0
                GedcomConverterForm.prbMain.Maximum = iAnzI

                For iFamI = 0 To iAnzI - 1
                    ' The progress bar and message pump are updated every 200 records to keep the
                    ' form responsive without slowing the loop.
                    If iFamI Mod 200 = 0 Then
                        GedcomConverterForm.prbMain.Value = Math.Min(iFamI, GedcomConverterForm.prbMain.Maximum)
                        Application.DoEvents()
                    End If

                    sData = ""
                    sWork = ""
                    ' Only the first occurrence of the get-tag in the record is used.
                    iPosA = aIndiDat.Item(iFamI).ToString.IndexOf(sTagXS(0, i))
                    If iPosA > -1 Then
                        sWork = aIndiDat.Item(iFamI).ToString.Substring(iPosA)
                        ' The match runs to the next level-1 line, so any deeper lines under it
                        ' are taken too; without a later level-1 line it runs to the end of the
                        ' record.
                        iPosB = sWork.IndexOf("¤1")
                        If iPosB > -1 Then
                            sWork = sWork.Substring(0, iPosB)
                        End If
                        sData = sWork.Remove(0, sTagXS(0, i).Length)
                        ' With a terminator the data stops before it, and a match lacking the
                        ' terminator yields no data, so the rule is not applied to that record.
                        If sTagXS(1, i) <> "" Then
                            iPosB = sData.IndexOf(sTagXS(1, i))
                            If iPosB > -1 Then
                                sData = sData.Substring(0, iPosB)
                            Else
                                sData = ""
                            End If
                        End If
                    End If

                    If sData <> "" Then
                        ' aFams is parallel to aIndiDat, so the same index gives this person's
                        ' last FAMS family.
                        If aFams.Item(iFamI) <> "" Then
                            iPosB = aFamId.IndexOf(aFams.Item(iFamI))
                            If iPosB > -1 Then

                                boOpk = False
                                ' The person must be that family's husband for an "H" rule,
                                ' otherwise its wife; a person linked in the other role is
                                ' skipped.
                                If sConvX(3, i) = "H" Then
                                    If aHusb.Item(iPosB) = aIndiId.Item(iFamI) Then
                                        boOpk = True
                                    End If
                                Else
                                    If aWife.Item(iPosB) = aIndiId.Item(iFamI) Then
                                        boOpk = True
                                    End If
                                End If

                                If boOpk Then
                                    sTask = aFamDat.Item(iPosB).ToString
                                    ' The put-text goes right after the family's level-0 line. For
                                    ' put-text "¤1 OCCU %1" and data "X", the family "0 @F1@ FAM¤1
                                    ' HUSB @I1@" has its first ¤1 at 10 and becomes "0 @F1@ FAM¤1
                                    ' OCCU X¤1 HUSB @I1@".
                                    aFamDat.Item(iPosB) = sTask.Insert(sTask.IndexOf("¤1"), sTagXT(i).Replace("%1", sData))

                                    ' Removing from iPosA - 1 also takes the ¤ in front of the
                                    ' matched line, so no empty line is left behind; sWork spans
                                    ' the tag, data and any deeper lines.
                                    aIndiDat.Item(iFamI) = aIndiDat.Item(iFamI).ToString.Remove(iPosA - 1, 1 + sWork.Length)

                                    iCntXT(i) += 1
                                    bCntXT += 1
                                End If
                            End If
                        End If
                    End If
                Next iFamI

            Else
'       Read & treat Fam-records
                GedcomConverterForm.prbMain.Value = 0
                GedcomConverterForm.prbMain.Maximum = iAnzF

                For iFamI = 0 To iAnzF - 1
                    If iFamI Mod 200 = 0 Then
                        GedcomConverterForm.prbMain.Value = Math.Min(iFamI, GedcomConverterForm.prbMain.Maximum)
                        Application.DoEvents()
                    End If

                    sData = ""
                    sWork = ""
                    ' Case 0 moves a plain tagged line out of the family; case 1 handles a
                    ' sub-line nested under HUSB or WIFE.
                    Select Case bTypXS(i)
                        Case 0
'   Manipulating get- and put-text in same record
                            iPosA = aFamDat.Item(iFamI).ToString.IndexOf(sTagXS(0, i))
                            If iPosA > -1 Then
                                sWork = aFamDat.Item(iFamI).ToString.Substring(iPosA)
                                iPosB = sWork.IndexOf("¤1")
                                If iPosB > -1 Then
                                    sWork = sWork.Substring(0, iPosB)
                                End If
                                sData = sWork.Remove(0, sTagXS(0, i).Length)
                                If sTagXS(1, i) <> "" Then
                                    iPosB = sData.IndexOf(sTagXS(1, i))
                                    If iPosB > -1 Then
                                        sData = sData.Substring(0, iPosB)
                                    Else
                                        sData = ""
                                    End If
                                End If
                            End If

                            If sData <> "" Then
                                ' Opposite direction to the individual branch: the partner is the
                                ' family's husband or wife, found by id in aIndiId; a family
                                ' without that spouse is skipped.
                                If sConvX(3, i) = "H" Then
                                    If aHusb.Item(iFamI) <> "" Then
                                        iPosB = aIndiId.IndexOf(aHusb.Item(iFamI))
                                    Else
                                        iPosB = -1
                                    End If
                                Else
                                    If aWife.Item(iFamI) <> "" Then
                                        iPosB = aIndiId.IndexOf(aWife.Item(iFamI))
                                    Else
                                        iPosB = -1
                                    End If
                                End If
                                If iPosB > -1 Then
                                    sTask = aIndiDat.Item(iPosB).ToString
                                    iPosC = sTask.IndexOf("¤1", 2 + sTask.IndexOf("¤1"))
                                    If iPosC = -1 Then iPosC = sTask.Length
                                    ' The put-text goes in front of the person's second level-1
                                    ' line. For "0 @I1@ INDI¤1 NAME A /B/¤1 SEX M" the first "¤1"
                                    ' is at 11, so the search resumes at 13 and finds the next "¤1"
                                    ' at 23, before "¤1 SEX M". Without a second level-1 line the
                                    ' put-text is appended at the end of the record.
                                    aIndiDat.Item(iPosB) = sTask.Insert(iPosC, sTagXT(i).Replace("%1", sData))

                                    ' As in the individual branch, the preceding ¤ is removed with
                                    ' the match.
                                    aFamDat.Item(iFamI) = aFamDat.Item(iFamI).ToString.Remove(iPosA - 1, 1 + sWork.Length)

                                    iCntXT(i) += 1
                                    bCntXT += 1
                                End If
                            End If
                        Case 1
'   Manipulating get-text in Husb-record and put-text in Wife-record
                            Dim sFrst As String = ""
                            Dim sRsth As String = ""
                            Dim sRstt As String = ""
                            Dim sFrsw As String = ""
                            Dim sRstw As String = ""
                            Dim sRsts As String = ""
                            Dim sFirs As String = ""
                            Dim sRest As String = ""
                            Dim sNewF As String = ""

                            ' The get-tag is split at the ¤ that came from #: part 0 is the HUSB
                            ' or WIFE line, part 1 the sub-line under it. The local sFrst declared
                            ' above hides the class field, so the reader state is not touched.
                            Dim sSucA() As String = sTagXS(0, i).Split("¤")

                            ' Both parts must appear in the family record before it is split.
                            If aFamDat.Item(iFamI).ToString.IndexOf(sSucA(0)) > -1 Then
                                If aFamDat.Item(iFamI).ToString.IndexOf(sSucA(1)) > -1 Then
                                    ' Split data into fam-parts
                                    GedcomConverterForm.Base.SplitRec(sFrst, sRsth, sRstt, CStr(aFamDat.Item(iFamI)), "¤" & sSucA(0))

                                    ' The family is split on the HUSB or WIFE tag and the second
                                    ' output is split again on the sub-tag; each step goes on only
                                    ' when its second output is non-empty.
                                    If sRsth.Length > 0 Then
                                        sFirs = sFrst
                                        sRest = sRstt

                                        ' Split data in fam-part
                                        GedcomConverterForm.Base.SplitRec(sFrsw, sRstw, sRsts, sRsth, "¤" & sSucA(1))

                                        ' Find put-data
                                        If sRstw.Length > 0 Then
                                            ' The data is the text between the first and second ¤
                                            ' of the part found for the sub-tag, passed through
                                            ' GetMerkmal and trimmed; the terminator in sTagXS(1)
                                            ' is not used on this path.
                                            sData = GedcomConverterForm.Base.GetMerkmal(sRstw.Split("¤")(1)).Trim
                                            ' The new family joins every part except the sub-tag
                                            ' part, so that sub-line drops out; sNewF is set only
                                            ' together with sData, so it is never written unset.
                                            sNewF = sFirs & sFrsw & sRsts & sRest
                                        End If
                                    End If
                                End If
                            End If

                            If sData <> "" Then
                                If sConvX(3, i) = "H" Then
                                    If aHusb.Item(iFamI) <> "" Then
                                        iPosB = aIndiId.IndexOf(aHusb.Item(iFamI))
                                    Else
                                        iPosB = -1
                                    End If
                                Else
                                    If aWife.Item(iFamI) <> "" Then
                                        iPosB = aIndiId.IndexOf(aWife.Item(iFamI))
                                    Else
                                        iPosB = -1
                                    End If
                                End If

                                If iPosB > -1 Then
                                    sTask = aIndiDat.Item(iPosB).ToString
                                    iPosC = sTask.IndexOf("¤1", 2 + sTask.IndexOf("¤1"))
                                    If iPosC = -1 Then iPosC = sTask.Length
                                    aIndiDat.Item(iPosB) = sTask.Insert(iPosC, sTagXT(i).Replace("%1", sData))

                                    ' The whole family record is replaced by the version without
                                    ' the moved sub-line.
                                    aFamDat.Item(iFamI) = sNewF

                                    iCntXT(i) += 1
                                    bCntXT += 1
                                End If
                            End If

                    End Select
                Next iFamI
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lines are buffered until the next level-0 line; that line closes the buffered record, which
    ''' is stored only if it was an individual or family, and FindRtyp then starts a new buffer. The
    ''' first line opens the header, which is never stored.
    ''' </summary>
    Private Sub ReadGedData()
        aFamDat.Clear()
        aFamId.Clear()
        aIndiDat.Clear()
        aIndiId.Clear()
        aRecDat.Clear()
        aFams.Clear()
        aHusb.Clear()
        aWife.Clear()

'   Open input-file
        oFiR = GedcomConverterForm.Base.FileOpen4Read(GedcomConverterForm.sGedFiNaM, GedcomConverterForm.boGedAusUtf8)

'       Start progressbar
        GedcomConverterForm.prbMain.Value = 0
        ' Convert.iCntGedN serves as the progress maximum; Math.Min keeps the progress value
        ' within it.
        GedcomConverterForm.prbMain.Maximum = Convert.iCntGedN

'       Read GEDCOM first record
        Dim sInpt As String = oFiR.ReadLine.Trim
        bRtyp = 98
        sFrst = sInpt
        sBuff = sFrst & "¤"

        sInpt = oFiR.ReadLine

        Dim sWork As String
        Dim iPos1 As Integer

        Dim iCnti As Integer = 1

        ' Loop ‚till end-of-file
        While sInpt IsNot Nothing
            iCnti += 1
            If iCnti Mod GedcomConverterForm.iStep = 0 Then
                GedcomConverterForm.prbMain.Value = Math.Min(iCnti, GedcomConverterForm.prbMain.Maximum)
                Application.DoEvents()
            End If

            If sInpt.Length <> 0 Then
                ' Only lines made of one level digit, a space and then @, _ or an upper-case
                ' letter are kept; lines of any other shape are skipped.
                If sInpt Like "# [@_A-Z]*" Then
                'select level 0
                    If sInpt.StartsWith("0") Then
                        sFrst = sInpt

                        ' Only individuals and families are kept, as ReadWriteGedData copies all
                        ' other records straight from the file.
                        Select Case bRtyp
                            Case 0
                                aIndiDat.Add(sBuff.TrimEnd("¤"))
                                ' The id comes from the record's first line, the text before the
                                ' first ¤.
                                aIndiId.Add(GedcomConverterForm.Base.GetIdNo(sBuff.Substring(0, sBuff.IndexOf("¤"))))

                                ' LastIndexOf picks the last FAMS link when a person has several,
                                ' so the person is paired only with that family.
                                iPos1 = sBuff.LastIndexOf("1 FAMS")
                                If iPos1 > -1 Then
                                    sWork = sBuff.Substring(iPos1)
                                    aFams.Add(GedcomConverterForm.Base.GetIdNo(sWork.Substring(0, sWork.IndexOf("¤"))))
                                Else
                                    aFams.Add("")
                                End If
                            Case 1
                                aFamDat.Add(sBuff.TrimEnd("¤"))
                                aFamId.Add(GedcomConverterForm.Base.GetIdNo(sBuff.Substring(0, sBuff.IndexOf("¤"))))

                                ' IndexOf takes the first HUSB and WIFE line; a missing one is
                                ' stored as "" to keep the lists aligned with aFamDat.
                                iPos1 = sBuff.IndexOf("1 HUSB")
                                If iPos1 > -1 Then
                                    sWork = sBuff.Substring(iPos1)
                                    aHusb.Add(GedcomConverterForm.Base.GetIdNo(sWork.Substring(0, sWork.IndexOf("¤"))))
                                Else
                                    aHusb.Add("")
                                End If

                                iPos1 = sBuff.IndexOf("1 WIFE")
                                If iPos1 > -1 Then
                                    sWork = sBuff.Substring(iPos1)
                                    aWife.Add(GedcomConverterForm.Base.GetIdNo(sWork.Substring(0, sWork.IndexOf("¤"))))
                                Else
                                    aWife.Add("")
                                End If
                        End Select
                        ' FindRtyp also resets sBuff to the new level-0 line, so the next record
                        ' starts clean.
                        bRtyp = Me.FindRtyp()
                    Else
                        sBuff &= sInpt & "¤"
                    End If
                End If
            End If

            sInpt = oFiR.ReadLine
        End While

        ' A record is stored only once a later level-0 line closes it; the trailer closes the
        ' final record and is itself never stored.
        oFiR.Close()
    End Sub

    ''' <summary>
    ''' The header and all other records are copied line by line, while at the first INDI or FAM
    ''' line all stored individuals and then all families are written in one block and every
    ''' original INDI and FAM record is skipped. Records after that point, such as the trailer,
    ''' follow the block in source order.
    ''' </summary>
    Private Sub ReadWriteGedData()
        Dim sInpt As String
        Dim sAktT As Char

        Dim boFrst As Boolean = True

        Dim sTmpF As String = GedcomConverterForm.sGedFiNaM & ".tmp"

        oFiR = GedcomConverterForm.Base.FileOpen4Read(GedcomConverterForm.sGedFiNaM, GedcomConverterForm.boGedAusUtf8)
        oFiW = GedcomConverterForm.Base.FileOpen4Write(sTmpF, GedcomConverterForm.boGedAusUtf8)

        '       Start progressbar
        GedcomConverterForm.prbMain.Value = 0
        GedcomConverterForm.prbMain.Maximum = Convert.iCntGedN
        ' Reset so that GedAus leaves it at the number of lines written, which the next pass uses
        ' as its progress maximum.
        Convert.iCntGedN = 0

        sInpt = oFiR.ReadLine.TrimStart
        ' "H" lets the header's sub-lines through until the next level-0 line.
        sAktT = "H"
        Call Me.GedAus(sInpt)

        sInpt = oFiR.ReadLine

        Dim iCnti As Integer = 1
        ' Loop before it's end-of-file
        While sInpt IsNot Nothing
            iCnti += 1

            If iCnti Mod GedcomConverterForm.iStep = 0 Then
                GedcomConverterForm.prbMain.Value = Math.Min(iCnti, GedcomConverterForm.prbMain.Maximum)
                Application.DoEvents()
            End If

            If sInpt.Length <> 0 Then
            'Skip null-lines in Gedcom-file.

                If sInpt.StartsWith("0") Then
                    'select level 0
                    If sInpt Like "0 @*@ INDI*" Then
                        sAktT = "I"
                        If boFrst Then
                            Call WriteIndiFam()
                            boFrst = False
                        End If
                    ElseIf sInpt Like "0 @*@ FAM*" Then
                        sAktT = "F"
                        If boFrst Then
                            Call WriteIndiFam()
                            boFrst = False
                        End If
                    Else
                        sAktT = "X"
                        Me.GedAus(sInpt)
                    End If

                Else
'               Process level > 0
                    Select Case sAktT
                        ' Sub-lines of individual and family records are dropped, as their content
                        ' is already written from the lists.
                        Case "I", "F"
                        Case Else
                            Call Me.GedAus(sInpt)
                    End Select
                End If
            End If

            sInpt = oFiR.ReadLine
        End While

        oFiR.Close()

        oFiW.Close()
        ' On a failure here the new file stays under the .tmp name.
        Try
            File.Delete(GedcomConverterForm.sGedFiNaM)
            File.Move(sTmpF, GedcomConverterForm.sGedFiNaM)
        Catch ex As Exception
            MessageBox.Show(GedcomConverterForm.Base.InsDat(GedcomConverterForm.lMb(6), "ReadWriteGedData", sTmpF, "", "") &
                            ex.Message, GedcomConverterForm.lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function FindRtyp() As Integer
        sBuff = sFrst & "¤"

        If sFrst Like "0 @*@ INDI*" Then
            Return 0
        ElseIf sFrst Like "0 @*@ FAM*" Then
            Return 1
        ElseIf sFrst.StartsWith("0 TRLR") Then
            Return 99
        ElseIf sFrst.StartsWith("0 @") Then
            Return 9
        Else
            Return 20
        End If
    End Function

    ''' <summary>
    ''' Every output line goes through here, so Convert.iCntGedN counts the lines written.
    ''' </summary>
    Private Sub GedAus(ByVal sTxt As String)
        oFiW.WriteLine(sTxt)
        Convert.iCntGedN += 1

    End Sub

    ''' <summary>
    ''' Writes all stored individuals, then all families, turning each ¤ back into a line break.
    ''' TrimEnd drops trailing ¤ so a put-text appended at a record's end cannot produce an empty
    ''' last line; empty entries are skipped.
    ''' </summary>
    Private Sub WriteIndiFam()
        Dim i As Integer
        Dim j As Integer
        Dim sTmp() As String

        If aIndiDat.Count > 0 Then
            For i = 0 To aIndiDat.Count - 1
                If aIndiDat.Item(i) <> "" Then
                    sTmp = aIndiDat.Item(i).ToString.TrimEnd("¤").Split("¤")

                    For j = 0 To sTmp.Length - 1
                        Call GedAus(sTmp(j))
                    Next j

                End If
            Next i
        End If

        If aFamDat.Count > 0 Then
            For i = 0 To aFamDat.Count - 1
                If aFamDat.Item(i) <> "" Then
                    sTmp = aFamDat.Item(i).ToString.TrimEnd("¤").Split("¤")

                    For j = 0 To sTmp.Length - 1
                        Call GedAus(sTmp(j))
                    Next j

                End If
            Next i
        End If
    End Sub
End Class
