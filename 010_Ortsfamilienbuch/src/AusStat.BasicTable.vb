' Builds the basic statistics table. It fills sDatB with one text entry per statistic: person and
' family totals, name frequencies, first and last birth, death and marriage dates, oldest persons,
' marriage gaps, youngest spouses and child counts. It reads the checkbox choices on StFrm and
' walks the person table sDaI and family table sDaF through the index lists idxIndi and idxFam. An
' entry is either a plain count or a count followed by cSstr and a detail text whose lines are
' joined with "<br>". The sections reuse the scratch arrays zAnz and aDatNnVn_We, so each section
' resets them before it starts.
Imports Ortsfamilienbuch.OFB

Partial Public Class AusStat

#Region "Boolean"

    ''' <summary>
    ''' Fills sDatB in place. A statistic whose checkbox is cleared keeps an empty string. Counts
    ''' are assigned as integers and become their decimal text when stored in the String array.
    ''' </summary>
    Private Sub Prep_Basis()
        Const iBasCntIndi = 0
        Const iBasCntBirth = 5
        Const iBasCntDeath = 6
        Const iBasCntAge = 8

        ' Maps the name loop index j = 0..3 to result slots 15, 16, 17 and 7, and to the
        ' checkboxes of the same numbers.
        Dim iBasCntVn_Pl() As Integer = {15, 16, 17, 7}

        ' iDaNnVn_We holds six person counters: birth, death, male, female, unknown and living.
        ' aDatNnVn_We holds either boundary dates or formatted "name - ( age )" texts, depending
        ' on the section.
        Dim iDaNnVn_We(5), zAnz(5) As Integer
        Dim aDatNnVn_We(5), sBuf As String, sTmp As String, sDatum As String

        Dim bTmp(iStaBmax) As Boolean
        Dim bNnVn_Pl() As String
        Dim iTmp0, iPos, iPers, recID As Integer
        Dim i, j, k As Integer
        Dim aNamIAn() As Object

        ' Sets how many entries GetHaeufigkeitB lists for each name category.
        iTmp0 = StFrm.nudBaseStdTop2.Value
        ' Builds a cutoff date as "yyyy.MM.dd" by moving today back nudBaseStdYrs years. The
        ' format is zero padded, so a plain string comparison orders dates chronologically; with a
        ' setting of 100 it is today's month and day, 100 years earlier.
        sDatum = Today.Year - StFrm.nudBaseStdYrs.Value & "." & Today.Month.ToString.PadLeft(2, "0"c) & "." & Today.Day.ToString.PadLeft(2, "0"c)

        ' bTmp(i) gates result slot i, so the checkbox order here must match the slot numbers used
        ' below.
        bTmp(0) = StFrm.chkStatPers.Checked
        bTmp(1) = StFrm.chkStatMale.Checked
        bTmp(2) = StFrm.chkStatFemale.Checked
        bTmp(3) = StFrm.chkStatUnbek.Checked
        bTmp(4) = StFrm.chkStatLebend.Checked
        bTmp(5) = StFrm.chkStatBirt.Checked
        bTmp(6) = StFrm.chkStatDeat.Checked
        bTmp(7) = StFrm.chkStatEmig.Checked
        bTmp(8) = StFrm.chkStatAeltD.Checked
        bTmp(9) = StFrm.chkStatKiPers.Checked

        bTmp(10) = StFrm.chkStatFam.Checked
        bTmp(11) = StFrm.chkStatMarr.Checked
        bTmp(12) = StFrm.chkStatJuePart.Checked
        bTmp(13) = StFrm.chkStatDifM.Checked
        bTmp(14) = StFrm.chkStatKiPaar.Checked

        bTmp(15) = StFrm.chkStatVn.Checked
        bTmp(16) = StFrm.chkStatNn.Checked
        bTmp(17) = StFrm.chkStatCaus.Checked
        '=======================================================================================
        'Array Ergebnis für BASIS-Informationen
        ReDim sDatB(iStaBmax)

        ' Every slot starts empty, which lets later "&=" appends and the Length checks work
        ' without Nothing tests.
        For i = 0 To iStaBmax
            sDatB(i) = ""
        Next i

        'Anzahl Personen
        If bTmp(0) Then sDatB(iBasCntIndi) = idxIndiMax + 1                                                  'Indi Entries, CntIndi

        'Anzahl Familien
        If bTmp(10) Then sDatB(10) = idxFamMax + 1                                                   'Fam Entries

        'VN/NN Anz/pP
        If bTmp(15) OrElse bTmp(16) OrElse bTmp(17) OrElse bTmp(7) Then
            ' zAnz and aDatNnVn_We are not reset before this block, so they are cleared here.
            For i = 0 To 5
                zAnz(i) = 0
                aDatNnVn_We(i) = ""
            Next

            'VN(15)/NN(16)/ErstVN.(17)/CmVN(7)
            For j = 0 To 3
                If bTmp(iBasCntVn_Pl(j)) Then
                    sTmp = ""
                    ' Shows the category being processed and lets the form repaint during the long
                    ' loops. The status text is restored after the loop.
                    OFB.StatWrite(" >>> " & sParTSB(iBasCntVn_Pl(j)))
                    Application.DoEvents()
                    ' aDat is one shared list, cleared for each category, so the collected values
                    ' never mix between slots.
                    aDat.Clear()
                    If j = 2 Then                                                                           'Erstname
                        For i = 0 To idxIndiMax
                            recID = idxIndi(i)
                            ' Values of one character or less are skipped, here and in the other
                            ' name branches.
                            If sDaI(24, recID).Length > 1 Then aDat.Add(sDaI(24, recID))
                        Next i
                    ElseIf j = 3 Then                                                                       'ErstVorname
                        For i = 0 To idxIndiMax
                            recID = idxIndi(i)
                            If sDaI(57, recID).Length > 1 Then
                                ' Only the text after the first cSstr in field 57 is counted.
                                ' Entries without a separator add nothing.
                                iPos = sDaI(57, recID).IndexOf(cSstr)
                                If iPos > -1 Then
                                    sTmp = sDaI(57, recID).Remove(0, iPos + 1)
                                    If sTmp <> "" Then aDat.Add(sTmp)
                                End If
                            End If
                        Next i
                    Else
                        If j = 0 Then                                                                       'Vorname
                            bNnVn_Pl = sDelVnWrd
                        Else
                            bNnVn_Pl = sDelNnWrd
                        End If

                        ' Word filtering through ConvertNamesB happens only when the first entry
                        ' of the chosen word list is non-empty. Otherwise the raw field 0 (j = 0)
                        ' or field 1 (j = 1) is used.
                        Dim bTmpv As Boolean = (bNnVn_Pl(0).Length > 0)
                        For i = 0 To idxIndiMax
                            recID = idxIndi(i)
                            If sDaI(j, recID).Length > 1 Then
                                If bTmpv Then
                                    sTmp = ConvertNamesB(sDaI(j, recID), bNnVn_Pl)
                                    If sTmp <> "" Then aDat.Add(sTmp)
                                Else
                                    sTmp = sDaI(j, recID)
                                    If sTmp <> "" Then aDat.Add(sTmp)
                                End If
                            End If
                        Next i
                    End If

                    If aDat.Count > 0 Then
                        zAnz(j) = aDat.Count                                                                'AnzahlPersonenMitEine
                        ' A slot stays empty when no person had a usable value.
                        sDatB(iBasCntVn_Pl(j)) = GetHaeufigkeitB(aDat, iTmp0)
                    End If
                End If
            Next j

            OFB.StatWrite(" >>> " & sParTS(bStTyp))
            Application.DoEvents()
        End If

        'Namen
        '------
        'erstes/letztes/häufigstes
        For j = 0 To 5
            zAnz(j) = 0
            aDatNnVn_We(j) = ""
        Next j

        '16.02.2013
        Dim aDat01() As String
        ' Seeds for the running minimum and maximum. A result line is written only after a real
        ' date has replaced its seed.
        aDatNnVn_We(0) = sDat9          '1. Geburtsjahr
        aDatNnVn_We(1) = "0000.00.00"   'Letzter Geburtsjahr
        aDatNnVn_We(2) = sDat9          '1. Todesjahr
        aDatNnVn_We(3) = "0000.00.00"   'Letzter Todesjahr
        For i = 0 To idxIndiMax
            recID = idxIndi(i)

            ' A birth counts if field 3 holds a real date or field 4 holds any text. The death
            ' count below tests fields 9 and 10 the same way.
            If sDaI(3, recID) <> "0000.00.00" OrElse sDaI(4, recID) <> "" Then iDaNnVn_We(0) += 1                                                       'Mindesten Geburt/Taufe

            If sDaI(9, recID) <> "0000.00.00" OrElse sDaI(10, recID) <> "" Then iDaNnVn_We(1) += 1                                                      'Mindestens Tod/Begr

            If sDaI(19, recID) = "M" Then                                                                       'männlich
                iDaNnVn_We(2) += 1
            ElseIf sDaI(19, recID) = "F" Then                                                                   'weiblich
                iDaNnVn_We(3) += 1
            ElseIf sDaI(19, recID) = "U" Then                                                                   'unbekannt
                iDaNnVn_We(4) += 1
            End If

            'Lebend
            If sDaI(9, recID) = "0000.00.00" AndAlso sDaI(33, recID) > sDatum Then iDaNnVn_We(5) += 1

            ' Fields 33 and 35 are compared as text. The "0000.00.00" filter keeps undated persons
            ' out of both the minimum and the maximum.
            If sDaI(33, recID) <> "0000.00.00" AndAlso aDatNnVn_We(0) > sDaI(33, recID) Then aDatNnVn_We(0) = sDaI(33, recID)              'Erstes Geburtsjahr
            If sDaI(33, recID) <> "0000.00.00" AndAlso aDatNnVn_We(1) < sDaI(33, recID) Then aDatNnVn_We(1) = sDaI(33, recID)              'Letztes Geburtsjahr
            If sDaI(35, recID) <> "0000.00.00" AndAlso aDatNnVn_We(2) > sDaI(35, recID) Then aDatNnVn_We(2) = sDaI(35, recID)              'Erstes Todesjahr
            If sDaI(35, recID) <> "0000.00.00" AndAlso aDatNnVn_We(3) < sDaI(35, recID) Then aDatNnVn_We(3) = sDaI(35, recID)              'Letztes Todesjahr
        Next i

        'Geburt/Taufe
        If bTmp(iBasCntBirth) Then
            ' With a zero count the slot stays empty, and the next lines still append cSstr and
            ' the first/last dates. The result may therefore start with cSstr.
            If iDaNnVn_We(0) > 0 Then sDatB(iBasCntBirth) = iDaNnVn_We(0)                                       '8.03 Jetzt immer
            sTmp = ""
            If aDatNnVn_We(0) <> sDat9 Then sTmp = lOu(248) & ": " & Ged.AusDatForm(aDatNnVn_We(0), 0, 0, False)   '8.08
            If aDatNnVn_We(1) <> "0000.00.00" Then sTmp &= iif(sTmp = "", "", "<br>") & lOu(249) & ": " & Ged.AusDatForm(aDatNnVn_We(1), 0, 0, False)
            sDatB(5) &= cSstr & sTmp
        End If

        'Tod/Begräbnis
        If bTmp(iBasCntDeath) Then
            If iDaNnVn_We(1) > 0 Then sDatB(iBasCntDeath) = iDaNnVn_We(1)                                       '8.03 Jetzt immer
            sTmp = ""
            If aDatNnVn_We(2) <> sDat9 Then sTmp = lOu(248) & ": " & Ged.AusDatForm(aDatNnVn_We(2), 0, 0, False)   '8.08
            If aDatNnVn_We(3) <> "0000.00.00" Then sTmp &= iif(sTmp = "", "", "<br>") & lOu(249) & ": " & Ged.AusDatForm(aDatNnVn_We(3), 0, 0, False)
            sDatB(6) &= cSstr & sTmp
        End If

        ' When the person total is shown, the gender and living counts are appended to slot 0 as
        ' detail lines. Otherwise each count gets its own slot 1 to 4.
        If sDatB(iBasCntIndi) <> "" Then
            sTmp = ""
            If bTmp(1) AndAlso iDaNnVn_We(2) > 0 Then sTmp = sParTSB(1) & ": " & iDaNnVn_We(2)                                          'male
            If bTmp(2) AndAlso iDaNnVn_We(3) > 0 Then sTmp &= iif(sTmp = "", "", "<br>") & sParTSB(2) & ": " & iDaNnVn_We(3)              'female
            If bTmp(3) AndAlso iDaNnVn_We(4) > 0 Then sTmp &= iif(sTmp = "", "", "<br>") & sParTSB(3) & ": " & iDaNnVn_We(4)              'unbekannt
            If bTmp(4) AndAlso iDaNnVn_We(5) > 0 Then sTmp &= iif(sTmp = "", "", "<br>") & sParTSB(4) & ": " & iDaNnVn_We(5)              'Lebend
            sDatB(0) &= cSstr & sTmp                                                                            'Personen
        Else
            If bTmp(1) AndAlso iDaNnVn_We(2) > 0 Then sDatB(1) = iDaNnVn_We(2)                                          'male
            If bTmp(2) AndAlso iDaNnVn_We(3) > 0 Then sDatB(2) = iDaNnVn_We(3)
            If bTmp(3) AndAlso iDaNnVn_We(4) > 0 Then sDatB(3) = iDaNnVn_We(4)
            If bTmp(4) AndAlso iDaNnVn_We(5) > 0 Then sDatB(4) = iDaNnVn_We(5)
        End If

        '	Wie viele Jahre älteste Person (Mann und Frau; und Kategoriennamen)
        '=================================================================================================================================================
        For j = 0 To 5
            zAnz(j) = 0
            aDatNnVn_We(j) = ""
        Next j

        ' Slots 2 and 3 hold running minimums for the marriage gap search, so they start high.
        ' Slots 0, 1, 4 and 5 start at 0 for maximums.
        zAnz(2) = 50000
        zAnz(3) = 50000

        Dim ix As Integer
        Dim sDatT1 As String
        Dim sDatT2 As String
        Dim sTmpB As String
        Dim aTmp() As String

        For i = 0 To idxIndiMax
            recID = idxIndi(i)
            'Maennlich und Weiblich, Geschl-Kategorie
            If sDaI(19, recID) = "F" Then
                j = 0
            ElseIf sDaI(19, recID) = "M" Then
                j = 1
            Else
                j = 9
            End If

            If j < 9 Then
                sDatT1 = sDaI(33, recID)                                                        'geb
                sDatT2 = sDaI(35, recID)                                                        'tod
                If sDatT1 <> "0000.00.00" AndAlso sDatT2 <> "0000.00.00" Then                   'geb/tod

                    ' CalcAge_Ys returns the age text and sets ix through its third argument; ix
                    ' is what the comparisons use.
                    sTmp = CalcAge_Ys(sDatT1, sDatT2, ix)
                    ' Ages of 115 or more are rejected. Only a strictly larger ix replaces the
                    ' stored person, so on a tie the first person in index order stays.
                    If CInt(sTmp) < 115 AndAlso zAnz(j) < ix Then                               '<Max zAnz>
                        zAnz(j) = ix
                        aDatNnVn_We(j) = sDaI(0, recID) & " " & sDaI(1, recID) & " - ( " & sTmp & lOu(259) & " )"
                    End If
                End If

                ' The entries of field 49 are used as indexes into sDaF. Each adjacent pair gives
                ' two dates from field 10, which are compared in the loop below.
                If sDaI(49, recID).IndexOf(cSstr) > -1 Then                                     'Kinder
                    ' Shifts j to 2 (female) or 3 (male) for the minimum, and j + 2 to 4 or 5 for
                    ' the maximum.
                    j += 2
                    aTmp = sDaI(49, recID).Split(cSstc)
                    For k = 0 To aTmp.Length - 2
                        sTmpB = sDaF(10, aTmp(k))                                                   'Ehe Datum
                        sBuf = sDaF(10, aTmp(k + 1))                                                'naechste Ehe Datum
                        If sTmpB <> "0000.00.00" AndAlso sBuf <> "0000.00.00" Then
                            ' Orders the two dates so CalcAge_Ys always gets the earlier one
                            ' first.
                            If sTmpB < sBuf Then sTmp = CalcAge_Ys(sTmpB, sBuf, ix) Else sTmp = CalcAge_Ys(sBuf, sTmpB, ix)
                            If ix < zAnz(j) Then
                                ' Only gaps with ix above 100 can become the minimum. If the year
                                ' text is "0", the value is shown as ix / 30.4 rounded with label
                                ' lOu(258), for example ix 152 gives 5.
                                If ix > 100 Then
                                    zAnz(j) = ix
                                    If sTmp = 0 Then
                                        aDatNnVn_We(j) = sDaI(0, recID) & " " & sDaI(1, recID) & " - ( " & Int(0.5 + ix / 30.4) & lOu(258) & " )"
                                    Else
                                        aDatNnVn_We(j) = sDaI(0, recID) & " " & sDaI(1, recID) & " - ( " & sTmp & lOu(259) & " )"
                                    End If
                                End If
                            End If
                            ' The maximum gap has no lower limit and always shows the year text.
                            If ix > zAnz(j + 2) Then
                                zAnz(j + 2) = ix
                                aDatNnVn_We(j + 2) = sDaI(0, recID) & " " & sDaI(1, recID) & " - ( " & sTmp & lOu(259) & " )"
                            End If
                        End If
                    Next k
                End If
            End If
        Next i

        If bTmp(iBasCntAge) Then
            If aDatNnVn_We(0).Length > 0 Then sDatB(iBasCntAge) = lOu(226) & ": " & aDatNnVn_We(0)                                          ' TopFrau
            If aDatNnVn_We(1).Length > 0 Then sDatB(iBasCntAge) &= iif(sDatB(iBasCntAge).Length > 0, "<br>", "") & lOu(227) & ": " & aDatNnVn_We(1)   ' TopMann
            ' Prefixing cSstr leaves the count part of the entry empty, so the text lands in the
            ' detail part.
            If sDatB(iBasCntAge).Length > 0 Then sDatB(iBasCntAge) = cSstr & sDatB(iBasCntAge)
        End If
        If bTmp(13) Then
            If aDatNnVn_We(2).Length > 0 Then sDatB(13) = lOu(226) & lOu(245) & ": " & aDatNnVn_We(2)                                       ' TopFrau
            If aDatNnVn_We(4).Length > 0 Then sDatB(13) &= iif(sDatB(13).Length > 0, "<br>", "") & lOu(226) & lOu(246) & ": " & aDatNnVn_We(4)    ' TopKinderFrau
            If aDatNnVn_We(3).Length > 0 Then sDatB(13) &= iif(sDatB(13).Length > 0, "<br>", "") & lOu(227) & lOu(245) & ": " & aDatNnVn_We(3)    ' TopMann
            If aDatNnVn_We(5).Length > 0 Then sDatB(13) &= iif(sDatB(13).Length > 0, "<br>", "") & lOu(227) & lOu(246) & ": " & aDatNnVn_We(5)    ' TopKinderMann

            If sDatB(13).Length > 0 Then sDatB(13) = cSstr & sDatB(13)
        End If

        '11.07.2017 Erst/Weitere Heiraten, Ehen
        '=========================================================================================================================================
        For j = 0 To 5
            zAnz(j) = 0
            aDatNnVn_We(j) = ""
        Next j

        ' Same minimum/maximum seeding as for births, applied here to family field 10.
        aDatNnVn_We(0) = sDat9          'Erstes Heiratsdatum
        aDatNnVn_We(1) = "0000.00.00"   'Letztes Heiratsdatum

        For i = 0 To idxFamMax
            recID = idxFam(i)
            ' zAnz(0) counts families with a date in field 0 or any text in field 1.
            If sDaF(0, recID) <> "0000.00.00" OrElse sDaF(1, recID) <> "" Then zAnz(0) += 1
            If sDaF(10, recID) <> "0000.00.00" AndAlso aDatNnVn_We(0) > sDaF(10, recID) Then aDatNnVn_We(0) = sDaF(10, recID)
            If sDaF(10, recID) <> "0000.00.00" AndAlso aDatNnVn_We(1) < sDaF(10, recID) Then aDatNnVn_We(1) = sDaF(10, recID)

            ' Field 17 is split on cSstc. zAnz(1) keeps the largest part count, zAnz(2) the total
            ' and zAnz(3) the number of families with any entries. For example, families with 3
            ' and 2 parts give 3 and an average of 2.5.
            If sDaF(17, recID).Length > 0 Then
                aDat01 = sDaF(17, recID).Split(cSstc)
                zAnz(1) = Math.Max(zAnz(1), aDat01.Length)
                zAnz(2) += aDat01.Length
                zAnz(3) += 1
            End If
        Next i

        ' The zAnz(3) > 0 test prevents a division by zero when no family has entries in field 17.
        If bTmp(14) AndAlso zAnz(3) > 0 Then sDatB(14) = cSstr & lOu(242) & ": " & zAnz(1) & "<br>" & lOu(243) & ": " & (zAnz(2) / zAnz(3)).ToString("F1")

        If bTmp(11) Then
            If zAnz(0) > 0 Then sDatB(11) = zAnz(0)                                                      '8.03 Jetzt immer
            sTmp = ""
            If aDatNnVn_We(0) <> sDat9 Then sTmp = lOu(248) & ": " & Ged.AusDatForm(aDatNnVn_We(0), 0, 0, False)   '8.08
            If aDatNnVn_We(1) <> "0000.00.00" Then sTmp &= iif(sTmp = "", "", "<br>") & lOu(249) & ": " & Ged.AusDatForm(aDatNnVn_We(1), 0, 0, False)
            sDatB(11) &= cSstr & sTmp
        End If

        'Die jüngste heiratende Person.
        '============================================================================================================================================
        For j = 0 To 5
            zAnz(j) = 0
            aDatNnVn_We(j) = ""
        Next j

        ' Running minimums per spouse position, so both start high.
        zAnz(0) = 50000
        zAnz(1) = 50000

        For i = 0 To idxFamMax
            recID = idxFam(i)
            sDatT2 = sDaF(10, recID)                                                            'Hochzeitsdatum
            If sDatT2 <> "0000.00.00" Then
                For j = 0 To 1
                    ' iDaF stores person references with 1 as the first record, so subtracting 1
                    ' gives the sDaI column, and 0 (no spouse) becomes -1 and is skipped.
                    iPers = iDaF(j + 1, recID) - 1
                    If iPers >= 0 Then
                        sDatT1 = sDaI(33, iPers)                                                   'Geburts Datum
                        If sDatT1 <> "0000.00.00" Then
                            sTmp = CalcAge_Ys(sDatT1, sDatT2, ix)

                            ' Ages of 7 years or less are ignored. Among the rest, a strictly
                            ' smaller ix wins, so the earliest family in index order keeps a tie.
                            If CInt(sTmp) > 7 Then
                                If ix < zAnz(j) Then
                                    zAnz(j) = ix
                                    aDatNnVn_We(j) = sDaI(0, iPers) & " " & sDaI(1, iPers) & " - ( " & sTmp & lOu(259) & " )"
                                End If
                            End If
                        End If
                    End If
                Next j
            End If
        Next i

        If bTmp(12) Then
            ' Result lines come from spouse position 2 (slot 1) first, then position 1 (slot 0),
            ' each with its own label.
            If aDatNnVn_We(1).Length > 0 Then sDatB(12) = lOu(226) & ": " & aDatNnVn_We(1)
            If aDatNnVn_We(0).Length > 0 Then sDatB(12) &= iif(sDatB(12).Length > 0, "<br>", "") & lOu(227) & ": " & aDatNnVn_We(0)
            If sDatB(12).Length > 0 Then sDatB(12) = cSstr & sDatB(12)
        End If

        If bTmp(9) Then
            'Anzahl Kinder Paare und Single
            'Durchschnitt Kinder je Paar
            '================================================================================================================
            ReDim aNamIAn(iRecId - 1)
            For i = 0 To iRecId - 1
                aNamIAn(i) = 0
            Next

            'Kinderzahl der Freund/-in
            '---------------------------
            For i = 0 To iRecFd - 1
                If sDaF(17, i).Length > 0 Then
                    aDat01 = sDaF(17, i).Split(cSstc)
                    For j = 1 To 2
                        ' Adds the family's field-17 count to each partner that is present
                        ' (reference above 0).
                        If iDaF(j, i) > 0 Then aNamIAn(iDaF(j, i) - 1) += aDat01.Length
                    Next j
                End If
            Next i

            'Kinderzahl Vater/Mutter der Person
            '------------------------------------
            For i = 0 To iRecId - 1
                If sDaI(53, i).Length > 0 Then
                    aDat01 = sDaI(53, i).Split(cSstc)
                    ' Field 53 lists each child of all the person's families once, so it
                    ' replaces the count above rather than adding to it.
                    aNamIAn(i) = aDat01.Length
                End If
            Next i

            'Anzahl/Summe Kinder
            '===================
            For j = 0 To 5
                zAnz(j) = 0
                aDatNnVn_We(j) = ""
            Next j

            ' Only persons with at least one counted child take part. zAnz(1) is the maximum, and
            ' zAnz(2) / zAnz(3) is the average shown with one decimal.
            For i = 0 To iRecId - 1
                If aNamIAn(i) > 0 Then
                    zAnz(1) = Math.Max(zAnz(1), aNamIAn(i))
                    zAnz(2) += aNamIAn(i)
                    zAnz(3) += 1
                End If
            Next i
            ' Without any person with children, slot 9 stays empty and no division happens.
            If zAnz(3) > 0 Then
                sDatB(9) = cSstr & lOu(242) & ": " & zAnz(1) & "<br>" & lOu(243) & ": " & (zAnz(2) / zAnz(3)).ToString("F1")
            End If
        End If
    End Sub
#End Region
End Class
