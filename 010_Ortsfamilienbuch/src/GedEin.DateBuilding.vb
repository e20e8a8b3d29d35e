' Turns date texts from level-and-tag lines such as "1 BIRT" into two forms: a sortable
' "yyyy.mm.dd" string and a display text. BuildDateEP and BuildDateGP pad and correct the input
' and call Build2Date, which fills the qualifier codes bDa, the date parts sDa and the validity
' flag boDa; Build2_1Date parses a single date part into year, month, day and trailing text.
' Results go into the OFB record arrays of the record selected by OFB.iRecId or OFB.iRecFd, so
' those indexes must point at the current record before any call. Display text comes from
' BuildDate_EG_JMT and AusDatForm and follows the record's year-only, suppress and standard-text
' settings. BuildEvnAsso appends event links to arrays that grow in steps, and BuildMarrName
' cleans a name string.
Partial Public Class GedEin
    ''' <summary>
    ''' Compared as a plain string against "yyyy.mm.dd" values in BuildDateGP, so it must use the
    ''' same layout for that ordering to hold.
    ''' </summary>
    Private ReadOnly thisDay As String

    ''' <summary>
    ''' Used as an extra Select Case value in BuildEvnAsso and mapped to the same event type as "1
    ''' CHR", so it must hold a full level-plus-tag string.
    ''' </summary>
    Private sBapm As String 'Bpt/Chr oder nur eti?

    ''' <summary>
    ''' Current upper bound of iEvnI and sEvnI; BuildEvnAsso raises it by OFB.E100 whenever the next
    ''' index would pass it.
    ''' </summary>
    Private iMaxEvnI As Integer
    ''' <summary>
    ''' Current upper bound of iEvnF and sEvnF, grown in the same way as iMaxEvnI.
    ''' </summary>
    Private iMaxEvnF As Integer


    ''' <summary>
    ''' Fills row idx of sDa with year (col 0), month (col 1), day (col 2) and trailing text (col
    ''' 3). It writes qualifier codes to bDa(2*idx) and bDa(2*idx+1). boDa is only ever cleared
    ''' here, and "0000" and "00" are read as not yet set, so the caller must preset both.
    ''' </summary>
    Private Sub Build2_1Date(ByRef bDa() As Integer, ByRef sDa(,) As String,
                             ByRef boDa As Boolean, ByVal sDatO As String, ByVal idx As Byte)
        Dim sAbsch As String = ""
        Dim iDax() As String = sDatO.Trim.Split(CChar(" "))
        Dim iDaxM As Integer = iDax.GetUpperBound(0)
        If iDaxM < 0 Then
            boDa = False
        Else
            Dim icA As Integer
            Dim ixB As Integer
            ' is2 starts at the qualifier slots for this part: idx 0 uses bDa(0) and bDa(1), idx 1
            ' uses bDa(2) and bDa(3).
            Dim is2 As Integer = CInt(idx * 2)
            Dim ij1 As Integer = CInt(idx)
            ' Bit mask of the parts found: 1 for day, 2 for month, 4 for year.
            Dim ies As Byte = 0
            Try
                For ixA = 0 To iDaxM
                    'Data Indexes & Range Check 
                    If iDax(ixA) Like "*#.#*" Then
                        ' Drops a leading dot, so ".12.1850" is then split as "12.1850".
                        If iDax(ixA) Like ".#*" Then
                            iDax(ixA) = iDax(ixA).Substring(1)
                        End If
                        Dim iDay() As String = iDax(ixA).Split(CChar("."))
                        Dim iDayM As Integer = iDay.GetUpperBound(0)
                        If iDayM <= 2 Then
                            ' Aligns the pieces so the last one is always the year. "12.03.1850"
                            ' gives iDayM 2 and icA 0, so the pieces map to day, month and year.
                            ' "03.1850" gives icA 1, so the pieces map to month and year.
                            icA = 2 - iDayM
                            For ixB = 0 To iDayM
                                Select Case icA + ixB
                                    Case 0 'Test Day
                                        If iDay(ixB).Length <= 2 AndAlso iDay(ixB) Like "#*" Then
                                            sDa(ij1, 2) = iDay(ixB).PadLeft(2, CChar("0"))
                                            ies += CByte(1)
                                            ' A two-character day whose second character is not a
                                            ' digit, such as "1?", becomes "15" and marks the date
                                            ' invalid.
                                            If sDa(ij1, 2) Like "##" Then
                                            ElseIf sDa(ij1, 2) Like "#*" Then
                                                sDa(ij1, 2) = sDa(ij1, 2).Substring(0, 1) & "5"
                                                boDa = False
                                            Else
                                                sDa(ij1, 2) = "00"
                                                boDa = False
                                            End If
                                        Else
                                            boDa = False
                                        End If
                                    Case 1 'Test Month
                                        If iDay(ixB).Length <= 2 AndAlso iDay(ixB) Like "#*" Then
                                            sDa(ij1, 1) = iDay(ixB).PadLeft(2, CChar("0"))
                                            ies += CByte(2)
                                            ' This is a string comparison: "13" fails and becomes
                                            ' "00", while "00" to "12" pass.
                                            If sDa(ij1, 1) <= "12" AndAlso sDa(ij1, 1) Like "##" Then
                                            Else
                                                sDa(ij1, 1) = "00"
                                                boDa = False
                                            End If
                                        Else
                                            boDa = False
                                        End If
                                    Case Else ' 2, Test Year
                                        ' A year needs at least three leading digits. "850" pads
                                        ' to "0850". "185?" becomes "1855" and is flagged invalid.
                                        If iDay(ixB).Length <= 4 AndAlso iDay(ixB) Like "###*" Then
                                            sDa(ij1, 0) = iDay(ixB).PadLeft(4, CChar("0"))
                                            ies += CByte(4)
                                            If sDa(ij1, 0) Like "####" Then
                                            ElseIf sDa(ij1, 0) Like "###*" Then
                                                sDa(ij1, 0) = sDa(ij1, 0).Substring(0, 3) & "5"
                                                boDa = False
                                            Else
                                                sDa(ij1, 0) = "0000"
                                                boDa = False
                                            End If
                                        Else
                                            boDa = False
                                        End If
                                End Select
                            Next ixB
                        End If
                    Else
                        ' BinarySearch returns a non-negative index on a hit and a negative value
                        ' on a miss, so ixB is the index plus 1 on a hit and 0 otherwise. sDatVG
                        ' must be sorted, and bDatVG is read one position higher than the matched
                        ' name.
                        ixB = Math.Max(0, 1 + Array.BinarySearch(sDatVG, iDax(ixA)))
                        If ixB > 0 Then
                            bDa(is2) = bDatVG(ixB)
                            ' Moves on, so a second qualifier word in the same part lands in the
                            ' next bDa slot.
                            is2 += CInt(1)
                        Else
                            ixB = Math.Max(0, 1 + Array.BinarySearch(sMonG, iDax(ixA)))
                            ' When the search misses "MAY", slot 12 of bMonG is used instead.
                            If iDax(ixA) = "MAY" AndAlso ixB = 0 Then ixB = 12
                            'ixB Month ?
                            If ixB > 0 Then
                                ' A month name is accepted only while no month has been set; a
                                ' second month marks the date invalid.
                                If sDa(ij1, 1) = "00" Then
                                    sDa(ij1, 1) = bMonG(ixB).ToString.PadLeft(2, CChar("0"))
                                    ies += CByte(2)
                                Else
                                    boDa = False
                                End If
                            Else
                                'Test Day
                                If iDax(ixA).Length <= 2 AndAlso iDax(ixA) Like "#*" Then
                                    ' A short number in the last position is read as a year: "MAR
                                    ' 50" sets the year to "0050". This happens only while no year
                                    ' bit is set.
                                    If ixA = iDaxM Then
                                        If sDa(ij1, 0) = "0000" AndAlso ies < 4 Then
                                            sDa(ij1, 0) = iDax(ixA).PadLeft(4, CChar("0"))
                                            ies += CByte(4)
                                            If sDa(ij1, 0) Like "####" Then
                                            ElseIf sDa(ij1, 0) Like "###*" Then
                                                sDa(ij1, 0) = sDa(ij1, 0).Substring(0, 3) & "5"
                                                boDa = False
                                            Else
                                                sDa(ij1, 0) = "0000"
                                                boDa = False
                                            End If
                                        Else
                                            boDa = False
                                        End If
                                    Else
                                        ' A short number that is not last is read as the day, but
                                        ' only once. Unlike the dotted form, "##" is not checked
                                        ' here.
                                        If sDa(ij1, 2) = "00" Then
                                            sDa(ij1, 2) = iDax(ixA).PadLeft(2, CChar("0"))
                                            ies += CByte(1)
                                        Else
                                            boDa = False 'Error
                                        End If
                                    End If
                                ElseIf iDax(ixA).Length <= 4 AndAlso iDax(ixA) Like "##*" Then
                                    If sDa(ij1, 0) = "0000" AndAlso ies < 4 Then
                                        sDa(ij1, 0) = iDax(ixA).PadLeft(4, CChar("0")) 'Test Year2
                                        ies += CByte(4)
                                        If sDa(ij1, 0) Like "####" Then
                                        ElseIf sDa(ij1, 0) Like "###*" Then
                                            sDa(ij1, 0) = sDa(ij1, 0).Substring(0, 3) & "5"
                                            boDa = False
                                        Else
                                            sDa(ij1, 0) = "0000"
                                            boDa = False
                                        End If
                                    Else
                                        boDa = False 'Error
                                    End If
                                Else
                                    'Append Additional Information
                                    If sDa(ij1, 0) = "0000" Then 'Error
                                        boDa = False
                                    ElseIf iDaxM >= ixA Then
                                        For icA = ixA To iDaxM
                                            sAbsch = sAbsch & " " & iDax(icA)
                                        Next icA
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next ixA
                ' Rejects a date with no year (ies below 4) and a date with a day but no month
                ' (ies = 5). "12 1850" gives day 1 plus year 4, so it is rejected.
                If ies < 4 OrElse ies = 5 Then
                    boDa = False
                End If
            Catch ex As Exception
                ' Any exception during parsing only clears boDa. Fields set before the exception
                ' keep their values.
                boDa = False
            End Try
            ' The trailing text is stored even when the date is invalid.
            sDa(idx, 3) = sAbsch.ToString
        End If 'Length >0
    End Sub

    ''' <summary>
    ''' Parses one event date for the current record. typ 0 to 3 write to the sDaI/bDaI arrays and
    ''' typ 4 and 5 to the sDaF/bDaF arrays. The sortable date goes to slot i2, the display text to
    ''' slot i3 and the qualifier codes to slots 2*typ or 2*(typ-4).
    ''' </summary>
    Private Sub BuildDateEP(ByVal sDat As String, ByVal typ As Integer, ByVal sLvl As String, ByRef iB As Integer)
        Dim bDa(3) As Integer
        Dim sDa() As String = {"", "", ""}
        Dim boDa As Boolean
        Dim sD As String = ""
        Dim i1, i2, i3 As Integer
        Dim boDsJd As Boolean =
                CBool(IIf(typ > 3, OFB.boDaF(2, OFB.iRecFd), OFB.boDaI(0, OFB.iRecId)))
        Dim iDsJd As Integer =
                CInt(IIf(typ > 3, OFB.bDaF(4, OFB.iRecFd), OFB.bDaI(8, OFB.iRecId)))
        ' bU reduces the text to the year and bMo suppresses it. Code 9 defers to the OFB.boDs1
        ' switches, but only when the record's flag boDsJd is set.
        Dim bU As Boolean = (iDsJd = 2 OrElse (iDsJd = 9 AndAlso boDsJd AndAlso OFB.boDs1(6)))
        Dim bMo As Boolean = (iDsJd = 3 OrElse (iDsJd = 9 AndAlso boDsJd AndAlso OFB.boDs1(3)))
        Dim bStd As Boolean = (iDsJd = 9 AndAlso boDsJd AndAlso OFB.boDs1(0))
        ' Slot per typ, for typ 0 to 5: date slots 3, 6, 9, 12, 0, 3 and text slots 45, 46, 47,
        ' 48, 15, 16.
        i2 = CInt(Choose(typ + 1, 3, 6, 9, 12, 0, 3))
        i3 = CInt(Choose(typ + 1, 45, 46, 47, 48, 15, 16))
        ' An empty date stores only the zero date. The text slot stays untouched and the qualifier
        ' slots below receive the zeros from bDa.
        If sDat.Length = 0 Then
            If typ > 3 Then
                OFB.sDaF(i2, OFB.iRecFd) = "0000.00.00"
            Else
                OFB.sDaI(i2, OFB.iRecId) = "0000.00.00"
            End If
        Else
            ' A short non-negative number is padded to a year: "850" becomes "0850".
            If sDat.Length < 4 AndAlso Not sDat.StartsWith("-") AndAlso IsNumeric(sDat) Then
                sDat = sDat.PadLeft(4, CChar("0"))
            End If
            sDat = OFB.Base.Rem1Parenthesis(OFB.Base.BuildDate_Corr(sDat))
            ' If the date is wrapped in question marks, they are stripped before parsing and the
            ' result is forced invalid.
            If sDat = sDat.Trim("?"c) Then
                Build2Date(bDa, sDa, boDa, sDat, "E"c)
            Else
                Build2Date(bDa, sDa, boDa, sDat.Trim("?"c), "E"c)
                boDa = False 'if uncertainy in date >> uncertainy in event
            End If
            If Not boDa Then
                ' When parsing fails without a usable year, a trailing separator plus four digits
                ' supplies the year. "abt, 1850" turns "0000.00.00" into "1850.00.00".
                If sDa(0) = "0000.00.00" OrElse sDa(0).StartsWith("0") Then
                    If sDat Like "*[ .,+]####" Then
                        sDa(0) = sDat.Substring(sDat.Length - 4) & sDa(0).Substring(4)
                    End If
                End If
            End If
            ' Four-digit years compare correctly as strings, so only later years are logged.
            If sDa(0).Substring(0, 4) > thisYear OrElse sDa(1).Substring(0, 4) > thisYear Then
                LogWrite(nBuff + iB, xRef, sLvl, sBuff(iB) & " (>" & thisYear & ")", "-", True, True)
            End If
            ' The sortable date is stored whether or not the parse succeeded.
            If typ > 3 Then
                OFB.sDaF(i2, OFB.iRecFd) = sDa(0)
            Else
                OFB.sDaI(i2, OFB.iRecId) = sDa(0)
            End If
            ' When bDa(0) is 5, sD stays empty on both paths.
            If boDa Then
                If bDa(0) <> 5 Then
                    sD = BuildDate_EG_JMT(bDa, sDa, bU)
                End If
            Else
                If bDa(0) <> 5 Then
                    sD = sDat
                End If
                ' Builds the next level's DATE tag: "1 BIRT" gives "2 DATE". The raw-copy warning
                ' is skipped when that tag is listed in aTagSkip.
                Dim sLvl2 As String = Chr(1 + Asc(sLvl(0))) & " DATE"
                If aTagSkip.IndexOf(sLvl2) = -1 Then
                    LogWrite(nBuff + iB, xRef, sLvl, sBuff(iB) & OFB.Base.InsDat(OFB.lMs(70), sDa(0), "1:1", "", ""), "=", True, False)
                End If
                If bU Then
                    sD = BuildDate_EG_J(sD, sDa(0))
                End If
            End If
            ' The suppress setting wins over the standard text, and the standard text replaces
            ' only a non-empty result.
            If bMo Then
                sD = ""
            ElseIf bStd AndAlso sD.Length > 0 Then
                sD = OFB.lOu(114)
            End If
            GetSubLvlDate("3"c, sLvl, sD, iB)
            If typ > 3 Then
                OFB.sDaF(i3, OFB.iRecFd) = sD
            Else
                OFB.sDaI(i3, OFB.iRecId) = sD
            End If
        End If
        ' The first part's qualifiers go to slots 2*typ and 2*typ+1; typ 4 and 5 start again at 0.
        If typ > 3 Then
            i1 = 2 * (typ - 4)
            OFB.bDaF(i1, OFB.iRecFd) = bDa(0)
            OFB.bDaF(i1 + 1, OFB.iRecFd) = bDa(1)
        Else
            i1 = 2 * typ
            OFB.bDaI(i1, OFB.iRecId) = bDa(0)
            OFB.bDaI(i1 + 1, OFB.iRecId) = bDa(1)
        End If
    End Sub

    ''' <summary>
    ''' Joins the formatted first date, the second date if it is set, and the trailing text. The
    ''' trailing text is appended directly, with no separator added here.
    ''' </summary>
    Private Function BuildDate_EG_JMT(ByVal iDa() As Integer, ByVal sDaJMT() As String, ByVal boDsJd As Boolean) As String
        Dim sD As String = AusDatForm(sDaJMT(0), iDa(0), iDa(1), boDsJd)
        If sDaJMT(1) <> "0000.00.00" Then
            sD &= " " & AusDatForm(sDaJMT(1), iDa(2), iDa(3), boDsJd)
        End If
        If sDaJMT(2).Length > 0 Then
            sD &= sDaJMT(2)
        End If
        Return sD
    End Function


    ''' <summary>
    ''' Reduces a non-empty text to the four-digit year of sD when sD starts with a real year
    ''' followed by a dot. "1850.03.12" gives "1850". Otherwise sDat is returned as given.
    ''' </summary>
    Private Function BuildDate_EG_J(ByVal sDat As String, ByVal sD As String) As String
        'boDsJd: don't use for upd22016 
        If sDat.Length > 0 AndAlso sD.IndexOf(".") = 4 AndAlso Not sD.StartsWith("0000") Then
            sDat = sD.Substring(0, 4)
        End If
        Return sDat
    End Function

    ''' <summary>
    ''' Negative numbers of up to five characters are refused, except five-character ones starting
    ''' "-1", so "-999" fails and "-1000" goes on to the IsDate_Bc_NonGreg check.
    ''' </summary>
    Private Function IsDateAccetable(ByVal sDat As String) As Boolean
        Dim boX As Boolean = True
        If sDat.Length <= 5 AndAlso IsNumeric(sDat) Then
            If sDat.Length = 5 AndAlso sDat.StartsWith("-1") Then
            ElseIf sDat.StartsWith("-") Then
                Return False
            End If
        End If
        boX = Not OFB.Base.IsDate_Bc_NonGreg(sDat)
        Return boX
    End Function
    ''' <summary>
    ''' Dat must be in "yyyy.mm.dd" form. The result is the two qualifier texts from OFB.sDatVT
    ''' followed by the date in the chosen layout. When Code1 is not given, sDatVT(0) is still
    ''' prefixed.
    ''' </summary>
    Public Function AusDatForm(ByVal Dat As String, ByVal Code0 As Integer, Optional ByVal Code1 As Integer = 0, Optional ByVal boDsJ As Boolean = False) As String
        Dim sType As String
        Dim iDsM As Integer
        Dim sD As String

        If boDsJ Then
            iDsM = 9
        Else
            ' An unknown day selects 1 (month name and year). An unknown month selects 2, which
            ' falls to year only because there is no Case 2, so sMonT is never indexed with month
            ' "00".
            iDsM = CInt(IIf(Dat.EndsWith("00"), 1, 0))
            If "00" = Mid(Dat, 6, 2) Then
                iDsM = 2
            End If
            ' A complete date takes any format of 3 or more. A setting below 3 only coarsens the
            ' output: with bDatFrm 1, "1850.03.12" prints as month name and year.
            If (OFB.bDatFrm >= 3 AndAlso iDsM = 0) OrElse (OFB.bDatFrm < 3 AndAlso iDsM < OFB.bDatFrm) Then
                iDsM = OFB.bDatFrm
            End If
        End If
        Select Case iDsM 'bdatfrm
            Case 0 'yyyy.mm.dd
                sD = Mid(Dat, 9) & OFB.cDeliFrm & Mid(Dat, 6, 2) & OFB.cDeliFrm & Mid(Dat, 1, 4)
            Case 1 'dd.moS(mm).yyyy)
                ' The month is converted to a number and lowered by one, so sMonT is indexed from
                ' 0.
                sD = OFB.sMonT(CInt(Mid(Dat, 6, 2) - 1)) & " " & Mid(Dat, 1, 4)
            Case 3 'mm/dd/yyyy
                sD = Mid(Dat, 6, 2) & OFB.cDeliFrm & Mid(Dat, 9) & OFB.cDeliFrm & Mid(Dat, 1, 4)
            Case 4 'yyyy/mm/dd
                sD = Mid(Dat, 1, 4) & OFB.cDeliFrm & Mid(Dat, 6, 2) & OFB.cDeliFrm & Mid(Dat, 9)
            Case 5 'dd.moT(mm).yyyy  <<special<<
                sD = Mid(Dat, 9) & OFB.cDeliFrm & OFB.sMonT(CInt(Mid(Dat, 6, 2) - 1)) & OFB.cDeliFrm & Mid(Dat, 1, 4)
            Case 6 'dd - moE(mm) - yyyy : - instead of .
                sD = Mid(Dat, 9) & ". " & OFB.sMonT(CInt(Mid(Dat, 6, 2) - 1)) & ". " & Mid(Dat, 1, 4)
            Case 7 'dd - moE(mm) - yyyy : - instead of .
                sD = Mid(Dat, 9) & ". " & OFB.sMonT(CInt(Mid(Dat, 6, 2) - 1)) & " " & Mid(Dat, 1, 4)
            Case Else 'yyyy
                sD = Mid(Dat, 1, 4)
        End Select
        ' Removes zeros after each delimiter and leading zeros: "03.05.1850" becomes "3.5.1850"
        ' when the delimiter is ".". Cases 6 and 7 use ". " instead of cDeliFrm, so only their
        ' leading zero is removed.
        If OFB.boDelLead0 Then
            sD = sD.Replace(OFB.cDeliFrm & "0", OFB.cDeliFrm).TrimStart(CChar("0"))
        End If
        sType = OFB.sDatVT(Code0) & OFB.sDatVT(Code1) & sD
        Return sType
    End Function

    ''' <summary>
    ''' Resets the date, text and qualifier slots used by BuildDateEP for typ 0 to 3, including text
    ''' slot 45+typ. typ 4 and 5 are left unchanged.
    ''' </summary>
    Private Sub InitDateEP_I(ByVal typ As Integer)
        Dim i1, i2 As Integer
        i2 = CInt(Choose(typ + 1, 3, 6, 9, 12, 0, 3)) 'Date Index
        If typ < 4 Then
            OFB.sDaI(i2, OFB.iRecId) = "0000.00.00"
            OFB.sDaI(i2 + 1, OFB.iRecId) = ""
            OFB.sDaI(i2 + 2, OFB.iRecId) = ""
            OFB.sDaI(33 + typ, OFB.iRecId) = ""
            OFB.sDaI(41 + typ, OFB.iRecId) = ""
            OFB.sDaI(45 + typ, OFB.iRecId) = ""
            i1 = 2 * typ
            OFB.bDaI(i1, OFB.iRecId) = 0
            OFB.bDaI(i1 + 1, OFB.iRecId) = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns the display text for a date without storing the date itself. It only raises the
    ''' record's latest-date slot, sDaI(64) or sDaF(21). The prefix tz is put before every non-empty
    ''' result.
    ''' </summary>
    Private Function BuildDateGP(ByVal sDat As String, ByVal boDs As Boolean,
                                ByVal sLvl As String, ByVal iB As Integer, Optional ByVal tz As String = "", Optional ByVal boY As Boolean = False) As String
        Dim sD As String
        Dim bDa(3) As Integer
        Dim sDa() As String = {"", "", ""}
        Dim S1, s2 As String
        Dim boDa As Boolean
        ' For a record type other than "F" or "I", the value is False, which converts to 0, so no
        ' display setting applies.
        Dim iDsJd As Integer = CInt(IIf(cRtyp = "F"c, OFB.bDaF(4, OFB.iRecFd), IIf(cRtyp = "I"c, OFB.bDaI(8, OFB.iRecId), False)))
        ' boY: the year only ("Datumformat - nur Jahreszahl" of the data field), as the year-only protection does.
        Dim bU As Boolean = boY OrElse (iDsJd = 2 OrElse (iDsJd = 9 AndAlso boDs AndAlso OFB.boDs1(6)))
        Dim bMo As Boolean = (iDsJd = 3 OrElse (iDsJd = 9 AndAlso boDs AndAlso OFB.boDs1(3)))
        Dim bStd As Boolean = (iDsJd = 9 AndAlso boDs AndAlso OFB.boDs1(0))
        If sDat.Length = 0 Then
            sD = ""
        Else
            If sDat.Length < 4 AndAlso Not sDat.StartsWith("-") AndAlso IsNumeric(sDat) Then
                sDat = sDat.PadLeft(4, CChar("0"))
            End If
            sDat = OFB.Base.Rem1Parenthesis(OFB.Base.BuildDate_Corr(sDat))
            Build2Date(bDa, sDa, boDa, sDat, "G"c)
            ' Takes the later of the two parsed dates and ignores any after thisDay. With
            ' "1850.00.00" and "1855.06.00", S1 becomes "1855.06.00".
            S1 = CStr(IIf(sDa(0) > thisDay, "0000.00.00", sDa(0)))
            s2 = CStr(IIf(sDa(1) > thisDay, "0000.00.00", sDa(1)))
            If s2 > S1 Then S1 = s2
            ' The stored maximum only ever increases, because the string order of "yyyy.mm.dd"
            ' matches date order.
            If cRtyp = "I"c Then
                If S1 > OFB.sDaI(64, OFB.iRecId) Then OFB.sDaI(64, OFB.iRecId) = S1
            ElseIf cRtyp = "F"c AndAlso S1 > OFB.sDaF(21, OFB.iRecFd) Then
                OFB.sDaF(21, OFB.iRecFd) = S1
            End If
            If sDa(0).Substring(0, 4) > thisYear OrElse sDa(1).Substring(0, 4) > thisYear Then
                LogWrite(nBuff + iB, xRef, sLvl, sBuff(iB) & " (>" & thisYear & ")", "-", True, True)
            End If
            If boDa Then
                sD = tz & BuildDate_EG_JMT(bDa, sDa, bU)
            Else
                ' An invalid date keeps its raw text, reduced to the year when bU is set.
                If bU Then
                    sDat = BuildDate_EG_J(sDat, sDa(0))
                End If
                sD = tz & sDat
                ' The log entry uses the first six characters of the buffered line, so that line
                ' must have at least six characters.
                SkipLogFile(sBuff(iB).Substring(0, 6), iB, sLvl, " => 1:1")
            End If
            If bMo Then
                sD = ""
            ElseIf bStd Then
                sD = tz & OFB.lOu(114)
            End If
        End If
        Return sD
    End Function

    ''' <summary>
    ''' Records one event link for the current record. Individual tags map to types 0 to 3 or 6, and
    ''' other tags map to 4, 5 or 7. s2 must be numeric, because CInt throws otherwise.
    ''' </summary>
    Private Sub BuildEvnAsso(ByVal s2 As String, ByVal sLvl As String, ByVal grp As Char)
        Dim iT As Integer
        If grp = "I"c Then
            Select Case sLvl
                Case "1 BIRT"
                    iT = 0
                Case "1 CHR"
                    iT = 1
                ' sBapm is checked only after "1 CHR", and both give type 1.
                Case sBapm
                    iT = 1
                Case "1 DEAT"
                    iT = 2
                Case "1 BURI"
                    iT = 3
                Case Else
                    iT = 6
            End Select
            ' The arrays grow when the next index passes the upper bound. ReDim Preserve may only
            ' change the last dimension, which is the one grown here.
            If iRecEvnI > iMaxEvnI Then
                iMaxEvnI += OFB.E100
                ReDim Preserve sEvnI(0, iMaxEvnI)
                ReDim Preserve iEvnI(2, iMaxEvnI)
            End If
            ' Stores the record number 1-based, i.e. one more than OFB.iRecId.
            iEvnI(0, iRecEvnI) = OFB.iRecId + 1
            iEvnI(1, iRecEvnI) = CInt(s2)
            iEvnI(2, iRecEvnI) = iT
            ' Drops the level and space, so "1 BIRT" is passed on as "BIRT".
            sEvnI(0, iRecEvnI) = TagNameTrans(sLvl.Substring(2))
            If iT = 6 Then
                ' For unlisted event types, appends a marker with the zero-padded entry index, so
                ' entry 7 adds "€µ€0007".
                sBezStd &= "€µ€" & iRecEvnI.ToString.PadLeft(4, CChar("0"))
            End If
            iRecEvnI += 1
        Else
            Select Case sLvl
                Case "1 MARR"
                    iT = 4
                Case "1 DIV"
                    iT = 5
                Case Else
                    iT = 7
            End Select
            If iRecEvnF > iMaxEvnF Then
                iMaxEvnF += OFB.E100
                ReDim Preserve sEvnF(0, iMaxEvnF)
                ReDim Preserve iEvnF(2, iMaxEvnF)
            End If
            iEvnF(0, iRecEvnF) = OFB.iRecFd + 1
            iEvnF(1, iRecEvnF) = CInt(s2)
            iEvnF(2, iRecEvnF) = iT
            sEvnF(0, iRecEvnF) = TagNameTrans(sLvl.Substring(2))
            If iT = 7 Then
                sBezStd &= "€µ€" & iRecEvnF.ToString.PadLeft(4, CChar("0"))
            End If
            iRecEvnF += 1
        End If
    End Sub

    ''' <summary>
    ''' Strips special characters only when that option is active for mode 1 and reading, then trims
    ''' and collapses repeated blanks in a non-empty result.
    ''' </summary>
    Private Function BuildMarrName(ByVal att As String) As Object
        If OFB.iEliSpChar(1) > 0 AndAlso OFB.boEliRead Then att = OFB.EliSpecChars(att, 1)
        If att.Length > 0 Then att = OFB.Base.RemMultBlank(att.Trim)
        Return att
    End Function

End Class
