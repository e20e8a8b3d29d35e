' Collects GEDCOM records of five kinds (persons, families, sources, locations and all other
' records), builds a string sort key for each, and writes the records back out in the order chosen
' on the form. For each kind, an Init method resets the counters and tables and opens the
' temporary writer. A Get method is then called once per record, with that record's lines in
' sBuff(0..iBuff-1). A Sort method runs last: it trims the tables, sorts them and writes the lines
' to oFiW. Each Get call appends the lines to a flat line store and adds one row to an integer
' table (sequence number, start offset, line count) and one row to a string table whose column 0
' repeats the sequence number, so after the string table is sorted each row still leads back to
' its record's lines.
Option Explicit On
Imports OFB_Base.OFB_Base
Imports System.IO

Partial Public Class GedSor
    Inherits System.Windows.Forms.Form

    ' Init for sorting via Index

    Private Sub InitIndiData(ByVal sTmp As String)
        ' Resets the counts and the ID offset cache iDelIndi, where -1 means not yet found. It
        ' reallocates the tables at their current maximum sizes, so any growth from an earlier run
        ' is kept, and opens the temporary writer for sTmp.
        iAnzIndi = 0
        iAnzSrtI = 0
        iDelIndi = -1
        ' Tables are laid out as (column, row) because ReDim Preserve can only resize the last
        ' dimension, so rows can be added later without losing data.
        ReDim iSrtI(2, iAnzSrtIMax)
        ReDim sSrtI(5, iAnzSrtIMax)
        ReDim sIndi(iAnzIndiMax)
        oFiWt = Base.FileOpen4Write(sTmp, boUtf8RW)
    End Sub

    ''' <summary>
    ''' Stores the person record held in sBuff and adds its index row. The row's key columns are
    ''' filled from the ID on the first line, the first NAME, and the birth and christening dates.
    ''' </summary>
    Private Sub GetIndiData()
        Dim i, l, m As Integer
        Dim t, s As String

        t = ""
        s = ""

        If iBuff > 0 Then
            ' Rows run from 0 to iAnzSrtIMax, so the tables grow by 1000 rows only when the next
            ' row index iAnzSrtI lies past the end.
            If iAnzSrtIMax < iAnzSrtI Then
                iAnzSrtIMax += 1000
                ReDim Preserve iSrtI(2, iAnzSrtIMax)
                ReDim Preserve sSrtI(5, iAnzSrtIMax)
            End If

            ' Column 1 is the record's start offset in sIndi and column 2 its line count;
            ' SortIndiData uses these two to copy the record out.
            iSrtI(0, iAnzSrtI) = iAnzSrtI
            iSrtI(1, iAnzSrtI) = iAnzIndi
            iSrtI(2, iAnzSrtI) = iBuff

            ' The sequence number is stored as text so it travels with the row through the string
            ' sort. Columns 1 and 2 hold the name, 3 and 4 the birth and christening dates (both
            ' starting as sDat0), and 5 the padded ID.
            sSrtI(0, iAnzSrtI) = iAnzSrtI.ToString("000000")
            sSrtI(1, iAnzSrtI) = ""
            sSrtI(2, iAnzSrtI) = ""
            sSrtI(5, iAnzSrtI) = ""
            sSrtI(3, iAnzSrtI) = sDat0
            sSrtI(4, iAnzSrtI) = sDat0

            ' The line store grows by 10000 when this record would not fit. Each record keeps its
            ' lines contiguous, so one offset and one count describe it.
            If iAnzIndiMax < (iAnzIndi + iBuff) Then
                iAnzIndiMax += 10000
                ReDim Preserve sIndi(iAnzIndiMax)
            End If

            For i = 0 To iBuff - 1
                sIndi(iAnzIndi) = sBuff(i)
                iAnzIndi += 1
            Next

            For i = 0 To iBuff - 1
                If i = 0 Then
                    ' Find Borders for ID (Allow only numbers or one <Char><Number> 
                    l = sBuff(0).IndexOf("@ ")
                    ' l marks the closing "@ " and m the first "@"; for "0 @I123@ INDI", m = 2 and
                    ' l = 7.
                    m = sBuff(0).IndexOf("@")
                    If l >= 2 Then
                        ' The offset where the numeric part of the ID starts is fixed from the
                        ' first record that carries an ID. It is reused for every later record
                        ' until InitIndiData resets it.
                        If iDelIndi < 0 Then
                            ' With m = 2, the length l - 2 takes the ID with its leading @ but
                            ' without the closing one, here "@I123".
                            Dim sDel As String = sBuff(0).Substring(m, l - 2)
                            If sDel Like "@[A-Z]#*" Then
                                iDelIndi = m + 2                ' Only 1 Char + 1 Number like "@I#"
                            ElseIf sDel Like "@[A-Z][A-Z]#*" Then
                                iDelIndi = m + 3                ' Allow ID's like "@II#"
                            Else
                                iDelIndi = m + 1                ' Allow all other variations
                            End If
                        End If
                        ' Takes the text from the cached offset up to the closing @ and pads it to
                        ' ten characters, so string order matches numeric order: "@I7@" and
                        ' "@I12@" give "0000000007" and "0000000012".
                        sSrtI(5, iAnzSrtI) = sBuff(0).Substring(iDelIndi, l - iDelIndi).PadLeft(10, "0"c)
                    End If

                Else
                    ' Get first Nam / sort them acending
                    Base.SplitTagMerkmal(t, s, sBuff(i), False)
                    ' Only the first NAME line is used, because BuildName runs only while both
                    ' name columns are still empty.
                    If t = "1 NAME" Then
                        If sSrtI(1, iAnzSrtI) = "" AndAlso sSrtI(2, iAnzSrtI) = "" Then
                            BuildName(s)
                        End If

                    ElseIf t = "1 BIRT" Then
                        ' Scanning stops once column 3 holds something other than sDat0. A CHR
                        ' line after the birth line is then never read; one before it is.
                        GetDateBCM(0, 3, i)
                        If sSrtI(3, iAnzSrtI) <> sDat0 Then
                            Exit For
                        End If
                    ElseIf t = "1 CHR" Then
                        GetDateBCM(1, 3, i)
                    End If
                End If
            Next i
            ' With chkChr checked, the date key falls back to the christening date when no birth
            ' date was found.
            If chkChr.Checked Then
                If sSrtI(3, iAnzSrtI) = sDat0 Then
                    sSrtI(3, iAnzSrtI) = sSrtI(4, iAnzSrtI)
                End If
            End If
            ' The row becomes part of the table only here, when the count is advanced.
            iAnzSrtI += 1
        End If
    End Sub

    Private Sub SortIndiData()
        Dim i, k, l As Integer
        ' Trims both tables to exactly iAnzSrtI rows so the sort sees no unused rows. With no
        ' records the upper bound becomes -1, which leaves empty arrays and nothing to write.
        ReDim Preserve sSrtI(5, iAnzSrtI - 1)
        ReDim Preserve iSrtI(2, iAnzSrtI - 1)

        ' Birthdate braucht Geburt und Taufe
        If chkChr.Checked Then
            ' Repeats the christening fallback for every row. It only changes rows whose birth
            ' column still holds sDat0 and whose christening column does not.
            For i = 0 To iAnzSrtI - 1
                If sSrtI(3, i) = sDat0 AndAlso sSrtI(4, i) <> sDat0 Then
                    sSrtI(3, i) = sSrtI(4, i)
                End If
            Next
        End If

        ' A single row needs no sorting, but the write loop below still runs.
        If iAnzSrtI > 1 Then
            ' Index 1 sorts by name column 2, name column 1, the date and the ID; index 2 by name
            ' column 2, the date, name column 1 and the ID; index 3 by the ID alone. Any other
            ' index keeps the input order.
            Select Case cmbSortIrec.SelectedIndex
                Case 1
                    Base.SortString_4Z(sSrtI, 0, iAnzSrtI - 1, 2, 1, 3, 5, True)
                Case 2
                    Base.SortString_4Z(sSrtI, 0, iAnzSrtI - 1, 2, 3, 1, 5, True)
                Case 3
                    Base.SortString_1Z(sSrtI, 0, iAnzSrtI - 1, 5, True)
            End Select
        End If

        ' Daten rausschreiben
        For i = 0 To iAnzSrtI - 1
            ' Column 0 still holds the row's original sequence number, which indexes iSrtI even
            ' though the string rows have moved. For example, if the first sorted row reads
            ' "000004", the fifth stored record is written first.
            l = CInt(sSrtI(0, i))
            For k = 0 To iSrtI(2, l) - 1
                oFiW.WriteLine(sIndi(iSrtI(1, l) + k))
            Next
        Next
    End Sub

    ' Init for sorting via Index

    Private Sub InitFamData(ByVal sTmp As String)
        ' Same reset as for persons, here with the family ID offset cache iDelFam.
        iAnzFam = 0
        iAnzSrtF = 0
        iDelFam = -1
        ReDim iSrtF(2, iAnzSrtFMax)
        ReDim sSrtF(2, iAnzSrtFMax)
        ReDim sFam(iAnzFamMax)
        oFiWt = Base.FileOpen4Write(sTmp, boUtf8RW)
    End Sub

    Private Sub GetFamData()
        Dim i, l, m As Integer

        If iBuff > 0 Then
            If iAnzSrtFMax < iAnzSrtF Then
                iAnzSrtFMax += 1000
                ReDim Preserve iSrtF(2, iAnzSrtFMax)
                ReDim Preserve sSrtF(2, iAnzSrtFMax)
            End If

            ' Family rows hold the sequence number, the marriage date (starting as sDat0) and the
            ' padded ID.
            iSrtF(0, iAnzSrtF) = iAnzSrtF
            iSrtF(1, iAnzSrtF) = iAnzFam
            iSrtF(2, iAnzSrtF) = iBuff
            sSrtF(0, iAnzSrtF) = iAnzSrtF.ToString("000000")
            sSrtF(1, iAnzSrtF) = sDat0
            sSrtF(2, iAnzSrtF) = ""

            If iAnzFamMax < (iAnzFam + iBuff) Then
                iAnzFamMax += 10000
                ReDim Preserve sFam(iAnzFamMax)
            End If

            For i = 0 To iBuff - 1
                sFam(iAnzFam) = sBuff(i)
                iAnzFam += 1
            Next

            For i = 0 To iBuff - 1
                If i = 0 Then
                    l = sBuff(0).IndexOf("@ ")
                    m = sBuff(0).IndexOf("@")
                    If l >= 2 Then
                        ' As for persons, the ID offset is fixed by the first family that has an
                        ' ID and is reused afterwards.
                        If iDelFam < 0 Then
                            Dim sDel As String = sBuff(0).Substring(m, l - 2)
                            If sDel Like "@[A-Z]#*" Then
                                iDelFam = m + 2                 ' Only 1 Char + 1 Number like "@I#"
                            ElseIf sDel Like "@[A-Z][A-Z]#*" Then
                                iDelFam = m + 3                 ' Allow ID's like "@II#"
                            Else
                                iDelFam = m + 1                 ' Allow all other variations
                            End If
                        End If
                        sSrtF(2, iAnzSrtF) = sBuff(0).Substring(iDelFam, l - iDelFam).PadLeft(10, "0"c)
                    End If

                ElseIf sBuff(i).StartsWith("1 MARR") Then
                    ' The search stops at the first MARR line that leaves a value other than sDat0
                    ' in column 1; any later MARR lines are skipped.
                    GetDateBCM(4, 4, i)
                    If sSrtF(1, iAnzSrtF) <> sDat0 Then Exit For
                End If
            Next i
            iAnzSrtF += 1
        End If
    End Sub

    Private Sub SortFamData()
        Dim i, k, l As Integer
        ReDim Preserve sSrtF(2, iAnzSrtF - 1)
        ReDim Preserve iSrtF(2, iAnzSrtF - 1)

        If iAnzSrtF > 1 Then
            ' Index 1 sorts by marriage date, then ID; index 2 by ID alone. Other indices keep the
            ' input order.
            Select Case cmbSortFrec.SelectedIndex
                Case 1
                    ' "Heiratsdatum"
                    Base.SortString_2Z(sSrtF, 0, iAnzSrtF - 1, 1, 2, True)
                Case 2
                    Base.SortString_1Z(sSrtF, 0, iAnzSrtF - 1, 2, True)
            End Select
        End If

        ' Daten rausschreiben
        For i = 0 To iAnzSrtF - 1
            ' The sequence number in column 0 leads back to the family's offset and line count in
            ' iSrtF.
            l = CInt(sSrtF(0, i))
            For k = 0 To iSrtF(2, l) - 1
                oFiW.WriteLine(sFam(iSrtF(1, l) + k))
            Next
        Next
    End Sub

    ' Init for sorting via Index

    Private Sub InitOthrData(ByVal sTmp As String)
        ' There is no ID offset cache here; GetDelChars measures each record's ID on its own.
        iAnzOthr = 0
        iAnzSrtO = 0
        ReDim iSrtO(2, iAnzSrtOMax)
        ReDim sSrtO(1, iAnzSrtOMax)
        ReDim sOthr(iAnzOthrMax)
        oFiWt = Base.FileOpen4Write(sTmp, boUtf8RW)
    End Sub

    Private Sub GetOthrData()
        Dim i, l, m, r, t As Integer
        Dim s As String

        ' Keys are built to 18 characters, so IDs with prefixes of different lengths still line
        ' up.
        Dim iDfSt As Integer = 18        ' Default length of ID String
        If iBuff > 0 Then
            If iAnzSrtOMax < iAnzSrtO Then
                iAnzSrtOMax += 1000
                ReDim Preserve iSrtO(2, iAnzSrtOMax)
                ReDim Preserve sSrtO(1, iAnzSrtOMax)
            End If

            iSrtO(0, iAnzSrtO) = iAnzSrtO
            iSrtO(1, iAnzSrtO) = iAnzOthr
            iSrtO(2, iAnzSrtO) = iBuff

            sSrtO(0, iAnzSrtO) = iAnzSrtO.ToString("000000")
            sSrtO(1, iAnzSrtO) = ""

            If iAnzOthrMax < (iAnzOthr + iBuff) Then
                iAnzOthrMax += 10000
                ReDim Preserve sOthr(iAnzOthrMax)
            End If

            For i = 0 To iBuff - 1
                sOthr(iAnzOthr) = sBuff(i)
                iAnzOthr += 1
            Next

            l = sBuff(0).IndexOf("@ ")
            m = sBuff(0).IndexOf("@")
            If l >= 2 Then
                s = sBuff(0).Substring(m, l - 2)
                ' t is 1 plus the number of letters in front of the first digit (2 to 4), or 1
                ' when no digit follows one to three leading characters.
                t = GetDelChars(s)
                ' An ID of three or more letters with no digit after them is used whole and padded
                ' right with zeros; "@SOURCEX@" gives SOURCEX filled out to 18 characters.
                If t = 1 AndAlso s Like "@[A-Za-z_][A-Za-z_][A-Za-z_]*" Then
                    ' 1 Buchstabe am Anfang; klar wh. "@SSSSSssssss@ SSS..."
                    sSrtO(1, iAnzSrtO) = sBuff(0).Substring(m + 1, l - m - 1).PadRight(iDfSt, "0"c)
                ElseIf t = 1 AndAlso s Like "@[A-Za-z_][A-Za-z_(?)]*" Then
                    ' 1 Buchstabe am Anfang; klar wh. "@Ssssss@ SSSS..."
                    sSrtO(1, iAnzSrtO) = sBuff(0).Substring(m + 1, l - m - 1).PadRight(iDfSt, "0"c)
                Else
                    ' Mehr als 1 Buchstabe am Anfang; Maximal 3; "@SSSss000000000000000@ SSS..."
                    s = s.Substring(1, t - 1)
                    ' The leading letters are kept and the rest is padded left so numbers compare
                    ' by value. "@S12@" gives t = 2, prefix "S", r = 17, and "12" padded to 17
                    ' characters. With t = 1 the prefix is empty and the whole ID is padded to 18.
                    r = iDfSt - (t - 1)
                    ' t becomes the position in the line where the part after the letters starts.
                    t = t + m
                    sSrtO(1, iAnzSrtO) = s + sBuff(0).Substring(t, l - t).PadLeft(r, "0"c)
                End If
            End If
            iAnzSrtO += 1
        End If
    End Sub

    Private Sub SortOthrData()
        Dim i, k, l As Integer
        ' Other records have only one ordering, by the ID key, with no choice taken from the form.
        ReDim Preserve sSrtO(1, iAnzSrtO - 1)
        ReDim Preserve iSrtO(2, iAnzSrtO - 1)

        If iAnzSrtO > 1 Then
            Base.SortString_1Z(sSrtO, 0, iAnzSrtO - 1, 1, True)
        End If

        ' Daten rausschreiben
        For i = 0 To iAnzSrtO - 1
            ' Maps each sorted row back through its sequence number to the offset and count in
            ' iSrtO.
            l = CInt(sSrtO(0, i))
            For k = 0 To iSrtO(2, l) - 1
                oFiW.WriteLine(sOthr(iSrtO(1, l) + k))
            Next
        Next
    End Sub

    ' Init for sorting via Index

    Private Sub InitSourData(ByVal sTmp As String)
        ' Same reset pattern as for other records, without an ID offset cache.
        iAnzSour = 0
        iAnzSrtS = 0
        ReDim iSrtS(2, iAnzSrtSMax)
        ReDim sSrtS(2, iAnzSrtSMax)
        ReDim sSour(iAnzSourMax)
        oFiWt = Base.FileOpen4Write(sTmp, boUtf8RW)
    End Sub

    Private Sub GetSourData()
        Dim i, l, m, r, t As Integer
        Dim s, sA, sB As String

        sA = ""
        sB = ""

        Dim iDfSt As Integer = 18        ' Default length of ID String
        If iBuff > 0 Then
            If iAnzSrtSMax < iAnzSrtS Then
                iAnzSrtSMax += 1000
                ReDim Preserve iSrtS(2, iAnzSrtSMax)
                ReDim Preserve sSrtS(2, iAnzSrtSMax)
            End If

            ' Source rows hold the sequence number, the normalised title and the ID key.
            iSrtS(0, iAnzSrtS) = iAnzSrtS
            iSrtS(1, iAnzSrtS) = iAnzSour
            iSrtS(2, iAnzSrtS) = iBuff

            sSrtS(0, iAnzSrtS) = iAnzSrtS.ToString("000000")
            sSrtS(1, iAnzSrtS) = ""
            sSrtS(2, iAnzSrtS) = ""

            If iAnzSourMax < (iAnzSour + iBuff) Then
                iAnzSourMax += 10000
                ReDim Preserve sSour(iAnzSourMax)
            End If

            For i = 0 To iBuff - 1
                sSour(iAnzSour) = sBuff(i)
                iAnzSour += 1
            Next

            For i = 0 To iBuff - 1
                If i = 0 Then
                    l = sBuff(0).IndexOf("@ ")
                    m = sBuff(0).IndexOf("@")
                    If l >= 2 Then
                        s = sBuff(0).Substring(m, l - 2)
                        ' The ID key is built exactly as in GetOthrData.
                        t = GetDelChars(s)
                        If t = 1 AndAlso s Like "@[A-Za-z_][A-Za-z_][A-Za-z_]*" Then
                            ' 1 Buchstabe am Anfang; klar wh. "@SSSSSssssss@ SSS..."
                            sSrtS(2, iAnzSrtS) = sBuff(0).Substring(m + 1, l - m - 1).PadRight(iDfSt, "0"c)
                        ElseIf t = 1 AndAlso s Like "@[A-Za-z_][A-Za-z_(?)]*" Then
                            ' 1 Buchstabe am Anfang; klar wh. "@Ssssss@ SSSS..."
                            sSrtS(2, iAnzSrtS) = sBuff(0).Substring(m + 1, l - m - 1).PadRight(iDfSt, "0"c)
                        Else
                            ' Mehr als 1 Buchstabe am Anfang; Maximal 3; "@SSSss000000000000000@ SSS..."
                            s = s.Substring(1, t - 1)
                            r = iDfSt - (t - 1)
                            t = t + m
                            sSrtS(2, iAnzSrtS) = s + sBuff(0).Substring(t, l - t).PadLeft(r, "0"c)
                        End If
                    End If

                ElseIf sBuff(i).StartsWith("1 TITL") Then
                    ' First TITL / Sort accending
                    Base.SplitTagMerkmal(sA, sB, sBuff(i), False)
                    ' Only the first non-empty title is kept. It is trimmed, lower-cased and
                    ' passed through Umlaut2Text, so case and spacing do not affect the order.
                    If sSrtS(1, iAnzSrtS) = "" Then
                        sSrtS(1, iAnzSrtS) = Base.Umlaut2Text(sB.Trim.ToLower)
                    End If
                    ' If normalising leaves nothing, the raw value sB is kept instead.
                    If sSrtS(1, iAnzSrtS) = "" Then
                        sSrtS(1, iAnzSrtS) = sB
                    End If
                    ' The ID on the first line is already handled, so leaving at the first
                    ' non-empty title loses nothing. An empty title lets later TITL lines be
                    ' tried.
                    If sSrtS(1, iAnzSrtS) <> "" Then Exit For
                End If
            Next i
            iAnzSrtS += 1
        End If
    End Sub

    Private Sub SortSourData()
        Dim i, k, l As Integer
        ReDim Preserve sSrtS(2, iAnzSrtS - 1)
        ReDim Preserve iSrtS(2, iAnzSrtS - 1)

        If iAnzSrtS > 1 Then
            ' Index 1 sorts by title, then ID; index 2 by ID alone. Other indices keep the input
            ' order.
            Select Case cmbSortSrec.SelectedIndex
                Case 1
                    Base.SortString_2Z(sSrtS, 0, iAnzSrtS - 1, 1, 2, True)
                Case 2
                    Base.SortString_1Z(sSrtS, 0, iAnzSrtS - 1, 2, True)
            End Select
        End If

        ' Daten rausschreiben
        For i = 0 To iAnzSrtS - 1
            l = CInt(sSrtS(0, i))
            For k = 0 To iSrtS(2, l) - 1
                oFiW.WriteLine(sSour(iSrtS(1, l) + k))
            Next
        Next
    End Sub

    ' Init for sorting via Index

    Private Sub InitLocData(ByVal sTmp As String)
        ' Same reset pattern as for sources, using the location tables.
        iAnzLoc = 0
        iAnzSrtL = 0
        ReDim iSrtL(2, iAnzSrtLMax)
        ReDim sSrtL(2, iAnzSrtLMax)
        ReDim sLoc(iAnzLocMax)
        oFiWt = Base.FileOpen4Write(sTmp, boUtf8RW)
    End Sub

    Private Sub GetLocData()
        Dim i, l, m, r, t As Integer
        Dim s, sA, sB As String

        sA = ""
        sB = ""

        Dim iDfSt As Integer = 18             ' Default length of ID String
        If iBuff > 0 Then
            If iAnzSrtLMax < iAnzSrtL Then
                iAnzSrtLMax += 1000
                ReDim Preserve iSrtL(2, iAnzSrtLMax)
                ReDim Preserve sSrtL(2, iAnzSrtLMax)
            End If

            iSrtL(0, iAnzSrtL) = iAnzSrtL
            iSrtL(1, iAnzSrtL) = iAnzLoc
            iSrtL(2, iAnzSrtL) = iBuff

            sSrtL(0, iAnzSrtL) = iAnzSrtL.ToString("000000")
            sSrtL(1, iAnzSrtL) = ""
            sSrtL(2, iAnzSrtL) = ""

            If iAnzLocMax < (iAnzLoc + iBuff) Then
                iAnzLocMax += 10000
                ReDim Preserve sLoc(iAnzLocMax)
            End If

            For i = 0 To iBuff - 1
                sLoc(iAnzLoc) = sBuff(i)
                iAnzLoc += 1
            Next

            For i = 0 To iBuff - 1
                If i = 0 Then
                    l = sBuff(0).IndexOf("@ ")
                    m = sBuff(0).IndexOf("@")
                    If l >= 2 Then
                        s = sBuff(0).Substring(m, l - 2)
                        ' The same ID rule as in GetOthrData: t selects between using the whole ID
                        ' and keeping a letter prefix with a left-padded rest.
                        t = GetDelChars(s)
                        If t = 1 AndAlso s Like "@[A-Za-z_][A-Za-z_][A-Za-z_]*" Then
                            ' 1 Buchstabe am Anfang; klar wh. "@SSSSSssssss@ SSS..."
                            sSrtL(2, iAnzSrtL) = sBuff(0).Substring(m + 1, l - m - 1).PadRight(iDfSt, "0"c)
                        ElseIf t = 1 AndAlso s Like "@[A-Za-z_][A-Za-z_(?)]*" Then
                            ' 1 Buchstabe am Anfang; klar wh. "@Ssssss@ SSSS..."
                            sSrtL(2, iAnzSrtL) = sBuff(0).Substring(m + 1, l - m - 1).PadRight(iDfSt, "0"c)
                        Else
                            ' Mehr als 1 Buchstabe am Anfang; Maximal 3; "@SSSss000000000000000@ SSS..."
                            s = s.Substring(1, t - 1)
                            r = iDfSt - (t - 1)
                            t = t + m
                            sSrtL(2, iAnzSrtL) = s + sBuff(0).Substring(t, l - t).PadLeft(r, "0"c)
                        End If
                    End If

                ElseIf sBuff(i).StartsWith("1 NAME") Then
                    ' First NAME / Sort accending
                    Base.SplitTagMerkmal(sA, sB, sBuff(i), False)
                    ' The first NAME line gives the key, normalised like source titles but with no
                    ' raw fallback, so an empty result lets the next NAME line be tried.
                    If sSrtL(1, iAnzSrtL) = "" Then
                        sSrtL(1, iAnzSrtL) = Base.Umlaut2Text(sB.Trim.ToLower)
                    End If
                    If sSrtL(1, iAnzSrtL) <> "" Then Exit For
                End If
            Next i
            iAnzSrtL += 1
        End If
    End Sub

    Private Sub SortLocData()
        Dim i, k, l As Integer
        ReDim Preserve sSrtL(2, iAnzSrtL - 1)
        ReDim Preserve iSrtL(2, iAnzSrtL - 1)

        If iAnzSrtL > 1 Then
            ' Index 1 sorts by name, then ID; index 2 by ID alone. Other indices keep the input
            ' order.
            Select Case cmbSortLrec.SelectedIndex
                Case 1
                    Base.SortString_2Z(sSrtL, 0, iAnzSrtL - 1, 1, 2, True)
                Case 2
                    Base.SortString_1Z(sSrtL, 0, iAnzSrtL - 1, 2, True)
            End Select
        End If

        ' Daten rausschreiben
        For i = 0 To iAnzSrtL - 1
            ' The sequence number in column 0 selects the location's offset and line count in
            ' iSrtL.
            l = CInt(sSrtL(0, i))
            For k = 0 To iSrtL(2, l) - 1
                oFiW.WriteLine(sLoc(iSrtL(1, l) + k))
            Next
        Next
    End Sub

    ' return Delimiter lenght for ID
    Private Function GetDelChars(ByVal s As String) As Integer
        ' Patterns are tried from one leading character up, and the first match wins. Inside the
        ' brackets, "(", "?" and ")" are literal characters, so the second and third positions
        ' accept them as well as letters and underscore.
        If s Like "@[A-Za-z_]#*" Then
            Return 2      ' Only 1 Char + 1 or more numbers like "@S#0000"
        ElseIf s Like "@[A-Za-z_][A-Za-z_(?)]#*" Then
            Return 3      ' Allow max 2 Chars like "@SS##0000"
        ElseIf s Like "@[A-Za-z_][A-Za-z_(?)][A-Za-z_(?)]#*" Then
            Return 4      ' Allow max 3 Chars like "@SSS#00000"
        End If
        ' 1 means no digit follows one to three leading characters, as in "@SOURCEX" or "@1234".
        Return 1
    End Function
End Class
