Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Namespace OFB_Base
Partial Public Class OFB_Base

    ''' <summary>
    ''' check german date, correct date if ok
    ''' </summary>
    Public Shared Function IsGermanDateOk(ByRef sDat As String, ByRef boDat As Boolean) As Boolean
        ' boDat is only ever set to False, when leading characters were removed, so the caller
        ' must preset it. When nothing matches, sDat is left unchanged and False is returned.
        Dim boRes As Boolean = False

        ' The patterns are tried from most to least complete. A shorter pattern would also match a
        ' full date and pad it wrongly. Leading text is stripped one character at a time until the
        ' pattern starts at position 0; trailing text stays.
        If sDat Like "*##.##.#*" Then

            Do Until sDat Like "##.##.#*" : sDat = sDat.Remove(0, 1) : boDat = False : Loop
            boRes = True

        ElseIf sDat Like "*#.##.#*" Then

            Do Until sDat Like "#.##.#*" : sDat = sDat.Remove(0, 1) : boDat = False : Loop

            sDat = "0" & sDat : boRes = True

        ElseIf sDat Like "*##.#.#*" Then

            Do Until sDat Like "##.#.#*" : sDat = sDat.Remove(0, 1) : boDat = False : Loop

            sDat = sDat.Insert(3, "0") : boRes = True

        ElseIf sDat Like "*#.#.#*" Then

            Do Until sDat Like "#.#.#*" : sDat = sDat.Remove(0, 1) : boDat = False : Loop

            ' Example: " am 3.4.1900" becomes "3.4.1900", then "03.4.1900", then "03.04.1900".
            sDat = "0" & sDat : sDat = sDat.Insert(3, "0") : boRes = True

        ElseIf sDat Like "*##.#*" Then

            Do Until sDat Like "##.#*" : sDat = sDat.Remove(0, 1) : boDat = False : Loop
            ' Month and year only: "12.1900" becomes "00.12.1900", with 00 for the unknown day.
            sDat = "00." & sDat : boRes = True

        ElseIf sDat Like "*#.#*" Then

            Do Until sDat Like "#.#*" : sDat = sDat.Remove(0, 1) : boDat = False : Loop
            ' "5.1900" becomes "00.05.1900".
            sDat = "00.0" & sDat : boRes = True

        ElseIf sDat Like "*.#*" Then

            Do Until sDat Like "#*" : sDat = sDat.Remove(0, 1) : boDat = False : Loop

            sDat = "00.00." & sDat.PadLeft("0") : boRes = True

        ElseIf sDat.Length <= 4 AndAlso IsNumeric(sDat) Then

            sDat = "00.00." & sDat.PadLeft("0") : boRes = True

        End If

        Return boRes

    End Function

    ''' <summary>
    ''' delete double blanks, "." and ","
    ''' </summary>
    ''' <param name="sDat">original date</param>
    ''' <returns>corrected date</returns>
    Public Shared Function BuildDate_Corr(ByVal sDat As String) As String

        Return RemMultBlank(sDat.Replace(",", " ").Replace("..", "."))

    End Function

    ''' <summary>
    ''' convert date to YYYYMMDD to save it in htmlfiles
    ''' </summary>
    ''' <param name="dDate"></param>
    ''' <returns>date as YYYYMMDD</returns>
    Public Shared Function Date2YYYYMMDD(ByVal dDate As Date) As String

        ' Example: 3 April 812 gives "08120403". Padding keeps the text sortable as a string.
        Return dDate.Year.ToString.PadLeft(4, "0") & dDate.Month.ToString.PadLeft(2, "0") & dDate.Day.ToString.PadLeft(2, "0")

    End Function

    ''' <summary>
    ''' create gedcom date texts
    ''' </summary>
    ''' <param name="boGerm">flag, if date is german</param>
    ''' <param name="sDatV">array of gedcom long texts</param>
    ''' <param name="sMon">array of months</param>
    ''' <param name="bDatV">sort order long date prefix</param>
    ''' <param name="bMon">sort order months</param>
    ''' <param name="iDatV2And">sort order of 2ter date prefix</param>
    ''' <param name="iDatV2To">sort order of 2ter date prefix</param>
    ''' <param name="boLong">flag, month long: JAN-DEZ or JAN-DECEMBER</param>
    Public Shared Sub GetDateTexte(ByVal boGerm As Boolean, ByRef sDatV As String(), ByRef sMon As String(),
            ByRef bDatV As Integer(), ByRef bMon As Integer(), ByRef iDatV2And As Integer(),
            ByRef iDatV2To As Integer(), Optional ByVal boLong As Boolean = False)

        Dim sStrG() As String = {"APR", "AUG", "DEC", "DEZ", "FEB", "JAN", "JUL", "JUN", "MAI", "MAR", "MÄR", "MAY", "MRZ", "NOV", "OCT", "OKT", "SEP"}
        Dim bStrG() As Integer = {0, 4, 8, 12, 12, 2, 1, 7, 6, 5, 3, 3, 5, 3, 11, 10, 10, 9}
        '
        Dim sStrGL() As String = {"APR", "APRIL", "AUG", "AUGUST", "DEC", "DECEMBER", "DEZ", "DEZEMBER", "FEB", "FEBRUAR", "FEBRUARY", "JAN", "JANUAR", "JANUARY", "JUL", "JULI", "JULY", "JUN", "JUNE", "JUNI", "MAI", "MAR", "MÄR", "MARCH", "MÄRZ", "MAY", "MRZ", "NOV", "NOVEMBER", "OCT", "OKT", "OCTOBER", "OKTOBER", "SEP", "SEPTEMBER"}
        Dim bStrGL() As Integer = {0, 4, 4, 8, 8, 12, 12, 12, 12, 2, 2, 2, 1, 1, 1, 7, 7, 7, 6, 6, 6, 5, 3, 3, 3, 3, 5, 3, 11, 11, 10, 10, 10, 10, 9, 9}

        Dim sStrD() As String = {"AB", "ABT", "AFT", "AND", "BEF", "BER", "BET", "BIS", "CA", "CA.", "CAL", "ERR", "ERR.", "EST", "FROM", "GESCHÄTZT", "INT", "NACH", "SEIT", "SORT", "TO", "UM", "UND", "UNG", "VON", "VOR", "ZW", "ZW.", "ZWISCHEN"}
        Dim bStrD() As Integer = {0, 7, 3, 2, 10, 1, 6, 9, 8, 4, 4, 6, 6, 6, 4, 7, 4, 11, 2, 7, 5, 8, 3, 10, 3, 7, 1, 9, 9, 9}

        ' These are 1-based positions in sStrD as used by IsDateOk: 4 is AND, 23 is UND, 8 is BIS
        ' and 21 is TO.
        Dim iDatV2AndG(1) As Integer : iDatV2AndG(0) = 4 : iDatV2AndG(1) = 23
        Dim iDatV2ToG(1) As Integer : iDatV2ToG(0) = 8 : iDatV2ToG(1) = 21

        Dim sStrE() As String = {"APR", "AUG", "DEC", "FEB", "JAN", "JUL", "JUN", "MAR", "MAY", "NOV", "OCT", "SEP"}
        Dim bStrE() As Integer = {0, 4, 8, 12, 2, 1, 7, 6, 3, 5, 11, 10, 9}

        Dim sStrEL() As String = {"APR", "APRIL", "AUG", "AUGUST", "DEC", "DECEMBER", "FEB", "FEBRUARY", "JAN", "JANUARY", "JUL", "JULY", "JUN", "JUNE", "MAR", "MARCH", "MAY", "NOV", "NOVEMBER", "OCT", "OCTOBER", "SEP", "SEPTEMBER"}
        Dim bStrEL() As Integer = {0, 4, 4, 8, 8, 12, 12, 2, 2, 1, 1, 7, 7, 6, 6, 3, 3, 5, 11, 11, 10, 10, 9, 9}

        Dim sStrU() As String = {"ABT", "AFT", "AND", "BEF", "BET", "CAL", "EST", "FROM", "INT", "SORT", "TO"}
        Dim bStrU() As Integer = {0, 3, 2, 10, 1, 9, 6, 4, 7, 11, 5, 8}

        ' 3 is AND and 11 is TO in sStrU. 99 is beyond the length of the list, so it never
        ' matches.
        Dim iDatV2AndU(1) As Integer : iDatV2AndU(0) = 3 : iDatV2AndU(1) = 99
        Dim iDatV2ToU(1) As Integer : iDatV2ToU(0) = 11 : iDatV2ToU(1) = 99

        If boGerm Then

            sDatV = CType(sStrD.Clone, String()) : bDatV = CType(bStrD.Clone, Integer())
            iDatV2And = CType(iDatV2AndG.Clone, Integer()) : iDatV2To = CType(iDatV2ToG.Clone, Integer())

            If boLong Then

                sMon = CType(sStrGL.Clone, String()) : bMon = CType(bStrGL.Clone, Integer())

            Else

                sMon = CType(sStrG.Clone, String()) : bMon = CType(bStrG.Clone, Integer())

            End If

        Else

            sDatV = CType(sStrU.Clone, String()) : bDatV = CType(bStrU.Clone, Integer())
            iDatV2And = CType(iDatV2AndU.Clone, Integer()) : iDatV2To = CType(iDatV2ToU.Clone, Integer())

            If boLong Then

                sMon = CType(sStrEL.Clone, String()) : bMon = CType(bStrEL.Clone, Integer())

            Else

                sMon = CType(sStrE.Clone, String()) : bMon = CType(bStrE.Clone, Integer())

            End If

        End If

    End Sub

    ''' <summary>
    ''' make month lines with blanks for control date
    ''' </summary>
    ''' <param name="cCode">DD, EE or EB</param>
    ''' <param name="sMon">2 dimensional array of month texts</param>
    ''' <remarks>append blank for start, end or in the middle of date</remarks>
    Public Shared Sub GetMonthText(ByVal cCode As Char, ByRef sMon As String(,))

        Dim alMon_D As New ArrayList From {"JAN;Januar", "FEB;Februar", "MAR;März", "APR;April", "MAY;Mai", "JUN;Juni",
            "JUL;Juli", "AUG;August", "SEP;September", "OCT;Oktober", "NOV;November", "DEC;Dezember"}

        Dim alMon_E As New ArrayList From {"JAN;January", "FEB;February", "MAR;March", "APR;April", "JUN;June",
            "JUL;July", "AUG;August", "SEP;September", "OCT;October", "NOV;November", "DEC;December"}

        Dim alMon As New ArrayList
        Dim sArr() As String

        ' A code other than D, E or B leaves the list empty, and sMon gets no columns.
        Select Case cCode

            Case "D" : alMon = CType(alMon_D.Clone, ArrayList)
            Case "E" : alMon = CType(alMon_E.Clone, ArrayList)
            Case "B"

                alMon = CType(alMon_D.Clone, ArrayList) : alMon.AddRange(alMon_E)

        End Select

        ' Sorting puts identical German and English entries next to each other before they are
        ' reduced.
        alMon.Sort()
        alMon = ReduceMulti2One(alMon)

        ReDim sMon(1, alMon.Count - 1)

        For ii As Integer = 0 To alMon.Count - 1

            ' Row 1 holds the GEDCOM month code with a blank on each side so only whole words are
            ' replaced; row 0 holds the upper-case name to search for. Example: "MAR;März" gives
            ' "MÄRZ" and " MAR ".
            sArr = alMon(ii).ToString.Split(";") : sMon(1, ii) = " " & sArr(0) & " " : sMon(0, ii) = sArr(1).ToUpper

        Next

    End Sub

    ''' <summary>
    ''' get all german date texts in araylist and convert them to 2 dimensional string
    ''' </summary>
    ''' <returns>searchtext, insert</returns>
    ''' <remarks>for pre- and post- text of existing dates</remarks>
    Public Shared Function GetDateVorsatzGerm() As String(,)

        ' The blanks around " AND; und" make "und" match only as a separate word.
        Dim alVor As ArrayList = New ArrayList From {"FROM;ab", "CAL;ber", "TO;bis", "ABT;ca.", "ABT;ca ", "CAL;err.",
            "CAL;err", "EST;geschätzt", "AFT;nach", "FROM;seit", "ABT;um", " AND; und", "ABT;ung", "FROM;von",
            "BEF;vor", "BET;zwischen", "BET;zw.", "BET;zw"}

        Dim sArr(1, alVor.Count - 1) As String
        Dim sStr As String()

        For ii As Integer = 0 To alVor.Count - 1

            sStr = alVor(ii).ToString.Split(";")

            ' Row 0 is the upper-case German text and row 1 the GEDCOM keyword with a trailing
            ' blank. Example: "ABT;ca." gives "CA." and "ABT ".
            sArr(1, ii) = sStr(0) & " " : sArr(0, ii) = sStr(1).ToUpper

        Next

        Return sArr

    End Function

    ''' <summary>
    ''' get all german month texts in araylist and convert them to 2 dimensional string
    ''' </summary>
    ''' <returns>searchtext, insert</returns>
    ''' <remarks></remarks>
    Public Shared Function GetMonTextGerm() As String(,)

        Dim alMon As ArrayList = New ArrayList From {"DEC;Dez", "MAY;Mai", "MAR;Mrz", "MAR;Mär", "OCT;Okt"}
        Dim sArr(1, alMon.Count - 1) As String
        Dim sStr As String()

        For ii As Integer = 0 To alMon.Count - 1

            sStr = alMon(ii).ToString.Split(";")

            sArr(1, ii) = sStr(0) & " " : sArr(0, ii) = sStr(1).ToUpper

        Next

        Return sArr

    End Function

    ''' <summary>
    ''' check, if date text is a freetext in brackets
    ''' </summary>
    ''' <param name="sDat">date</param>
    Public Shared Function IsDateFreitext(ByVal sDat As String) As Boolean
        ' boolean : true = freetext
        Return sDat.StartsWith("(") AndAlso sDat.EndsWith(")")

    End Function

    ''' <summary>
    ''' check german/english date for correctness
    ''' </summary>
    ''' <param name="sDat">date</param>
    ''' <param name="boGerman">flag, if german or english</param>
    ''' <param name="sDatV">array of gedcom long texts</param>
    ''' <param name="sMon">array of gedcom month texts</param>
    ''' <param name="iDatVA">date vorsatz 2ter from/and</param>
    ''' <param name="iDatVT">date vorsatz 2ter to</param>
    ''' <returns>date is ok</returns>
    Public Shared Function IsDateOk(ByVal sDat As String, ByVal boGerman As Boolean, ByVal sDatV As String(), ByVal sMon As String(), ByVal iDatVA As Integer(), ByVal iDatVT As Integer()) As Boolean

        Dim boRes As Boolean, boY As Boolean, iL As Integer

        Dim iT(1, 2) As Byte

        If sDat <> "" Then

            ' Exactly "B.C." or a text ending in "BCE" is accepted as it is. Elsewhere these
            ' markers are removed and the rest is checked.
            If sDat = "B.C." OrElse sDat.EndsWith("BCE") Then

                boRes = True

            Else

                If sDat.StartsWith("INT ") Then

                    ' For an interpreted date the phrase in brackets is cut off, and only the date
                    ' before it is checked.
                    iL = sDat.IndexOf("(")

                    If iL > 0 Then sDat = sDat.Substring(0, iL).Trim

                End If

                If sDat.IndexOf("B.C.") > -1 Then sDat = RemMultBlank(sDat.Replace("B.C.", "")).Trim
                If sDat.IndexOf("BCE") > -1 Then sDat = RemMultBlank(sDat.Replace("BCE", "")).Trim

                ' Numbers shorter than 4 characters are years, and negative values are refused.
                If sDat.Length < 4 AndAlso IsNumeric(sDat) Then

                    boRes = Not sDat.StartsWith("-")

                Else

                    Dim sTyp As String = GetUpTo1stSep(sDat, " ")

                    ' Dates with a calendar escape, or a JULIAN, FRENCH_R or HEBREW word first,
                    ' are accepted without further checks unless "@@" appears.
                    If (sDat.IndexOf("@#D") > -1 OrElse Array.IndexOf({"JULIAN", "FRENCH_R", "HEBREW"}, sTyp) > -1) AndAlso sDat.IndexOf("@@") < 0 Then

                        boRes = True : Return boRes

                    End If

                    ' additional date ?
                    If sDat Like "*[/-]*" Then

                        boRes = False

                    ' German and "." but not german -> false
                    ElseIf sDat.IndexOf(".") > -1 AndAlso (boGerman = False) Then

                        boRes = False

                    Else

                        boRes = True

                        Dim sArr() As String = sDat.Split(" ")
                        Dim ubDat As Integer = sArr.GetUpperBound(0) ' array limit

                        ' More than eight words is rejected, and so is a month as the last word,
                        ' because a year must follow the month.
                        If ubDat > 7 OrElse Array.BinarySearch(sMon, sArr(ubDat)) > -1 Then ' blanks?, month at end of date?

                            boRes = False

                        Else

                            Dim iBef As Byte = 0, boToDate As Boolean = False, iTL(1) As Byte

                            Try

                                For ii As Integer = 0 To ubDat

                                    If sArr(ii) Like "*#.#*" AndAlso (boGerman <> False) Then

                                        boRes = IsGermDateOk(sArr(ii), iTL(iBef))
                                        boToDate = boRes

                                    ElseIf sArr(ii) Like "*#." Then

                                        boRes = False

                                    Else

                                        ' BinarySearch returns the index when found and a negative
                                        ' value otherwise, so i is the 1-based position in sDatV,
                                        ' or 0 when the word is not a prefix. Because of this,
                                        ' sDatV, sMon, iDatVA and iDatVT must stay in ascending
                                        ' order.
                                        Dim i As Integer = Math.Max(0, 1 + Array.BinarySearch(sDatV, sArr(ii)))

                                        If i > 0 Then ' dateVorsatz existing

                                            ' if dateVorsatz 2ter date in column "and" and repeat of "from", next date text "before/from/about/to/between"

                                            If (Array.BinarySearch(iDatVA, i) > -1) OrElse (boToDate AndAlso Array.BinarySearch(iDatVT, i) > -1) Then

                                                iBef = 1

                                            Else

                                                ' Any other prefix is valid only as the first word.
                                                If ii > 0 Then boRes = False ' dateVorsatz not on 1. position

                                            End If

                                        Else

                                            ' MAY is accepted as a month even when the binary
                                            ' search does not find it.
                                            i = Math.Max(0, 1 + Array.BinarySearch(sMon, sArr(ii))) : If sArr(ii) = "MAY" AndAlso i = 0 Then i = 12 ' month exists

                                            If i > 0 Then

                                                ' Each part of the date adds to iTL: day 1, month 2,
                                                ' year 4. For example "12 MAR 1900" gives 7, "MAR
                                                ' 1900" gives 6 and "1900" gives 4. iT stops the
                                                ' same element from being counted twice in one part.
                                                If iT(iBef, 1) = 0 Then iT(iBef, 1) = 1 : iTL(iBef) += 2 Else boRes = False

                                            Else

                                                boY = IsNumeric(sArr(ii))

                                                ' A one- or two-digit number counts as the day only
                                                ' while nothing else has been counted in this part,
                                                ' so the day must come first.
                                                If sArr(ii).Length <= 2 AndAlso boY AndAlso iTL(iBef) = 0 Then

                                                    If iT(iBef, 2) = 0 Then iT(iBef, 2) = 1 : iTL(iBef) += 1 Else boRes = False

                                                ElseIf sArr(ii).Length <= 4 AndAlso boY Then

                                                    ' A year is taken only if no year has been seen yet
                                                    ' and iTL is still below 4. Seeing a year also
                                                    ' allows a following TO/BIS.
                                                    If iT(iBef, 0) = 0 AndAlso iTL(iBef) < 4 Then iT(iBef, 0) = 1 : boToDate = True : iTL(iBef) += 4 Else boRes = False

                                                Else

                                                    boRes = False

                                                End If

                                            End If

                                        End If

                                    End If

                                    If Not boRes Then Return boRes

                                Next

                                ' A sum of 2 (month only) or 5 (day and year without a month) is
                                ' rejected.
                                If iTL(iBef) = 2 OrElse iTL(iBef) = 5 Then boRes = False

                            Catch ex As Exception

                                boRes = False

                            End Try

                        End If

                    End If

                End If

            End If

        Else

            boRes = False

        End If

        Return boRes

    End Function

    ''' <summary>
    ''' Date1gt2 (string date1 > date2 )
    ''' </summary>
    ''' <param name="dat1">date 1</param>
    ''' <param name="dat2">date 2</param>
    ''' <returns>date1>date2</returns>
    Public Shared Function Date1gt2(ByVal dat1 As String, ByVal dat2 As String) As Boolean

        ' Both dates must be zero-padded "YYYY.MM.DD" of at least 7 characters, otherwise Remove
        ' throws. An unknown day (".00") on either side reduces both to "YYYY.MM", and a remaining
        ' unknown month reduces both to "YYYY". Example: "1900.05.00" vs "1900.05.12" compares
        ' "1900.05" with "1900.05" and returns False.
        If dat1.EndsWith(".00") OrElse dat2.EndsWith(".00") Then

            dat1 = dat1.Remove(7)
            dat2 = dat2.Remove(7)

        End If

        If dat1.EndsWith(".00") OrElse dat2.EndsWith(".00") Then

            dat1 = dat1.Remove(4) : dat2 = dat2.Remove(4)

        End If

        ' A plain string comparison is enough because all parts have fixed width and are
        ' zero-padded.
        Return (dat1 > dat2)

    End Function

    ''' <summary>
    ''' read upper directory until "dir" exists
    ''' </summary>
    ''' <param name="path">start path</param>
    ''' <returns>existing path</returns>
    '''<remarks>searches upwards until path exists, done when firstly reading directory "ged", if the gedcom file name is a new one</remarks>
    Public Shared Function BuildPath(ByVal path As String) As String

        Dim sNewPath As String = path

        ' Example: a missing "C:\a\b\new.ged" is cut back to "C:\a\b\", then "C:\a\", until a
        ' folder exists. The result ends with "\". If no folder is found before the drive part,
        ' the input is returned unchanged.
        If path.Length > 2 AndAlso Not Directory.Exists(path) Then

            Do
                path = path.Substring(0, path.Length - 1)
                Dim iPos As Integer = path.LastIndexOf("\")

                If iPos <= 0 Then Return sNewPath

                path = path.Substring(0, iPos + 1)
            Loop Until Directory.Exists(path)

            sNewPath = path

        End If

        Return sNewPath

    End Function

    ''' <summary>
    ''' build short path for screen print
    ''' </summary>
    ''' <param name="Path">Path</param>
    ''' <param name="Length">screen length for path</param>
    ''' <param name="TextFont">font for print</param>
    ''' <returns>shortened path</returns>
    ''' <remarks></remarks>
    Public Shared Function BuildShortPath(ByVal Path As String, ByVal Length As Integer, ByVal TextFont As Font) As String

        Dim PathArray() As String = Split(Path, "\")
        Dim iii As String = PathArray.Length - 1
        Dim PathBuilder As New System.Text.StringBuilder(Path.Length)
        Dim FileName As String = PathArray(iii)
        Dim FirstPath As String = ""

        If TextRenderer.MeasureText(Path, TextFont).Width < Length Then Return Path
        ' For a path ending in "\", the last folder is shown in place of the file name.
        If Path.EndsWith("\") Then iii -= 1 : FileName = PathArray(iii) & "\"

        ' Folders are added from the left while "prefix...\name" still fits. Example:
        ' "C:\Users\x\Docs\f.ged" may become "C:\Users\...\f.ged". An empty string is returned
        ' when not even the first folder fits.
        For ii As Integer = 0 To iii

            PathBuilder.Append(PathArray(ii) & "\")

            ' The width is measured with the given font in pixels, so Length is in pixels too.
            If TextRenderer.MeasureText(PathBuilder.ToString & "...\" & FileName, TextFont).Width >= Length Then Return FirstPath

            FirstPath = PathBuilder.ToString & "...\" & FileName

        Next

        Return FirstPath

    End Function

    ''' <summary>
    ''' check, if file to read exists
    ''' </summary>
    ''' <param name="oFiR">file to read</param>
    Public Shared Sub CheckAndCloseFile_R(ByVal oFiR As StreamReader)

        If Not oFiR Is Nothing Then

            ' Nothing is allowed, and errors on closing are ignored.
            Try : oFiR.Close() : Catch ex As Exception : End Try

        End If

    End Sub

    ''' <summary>
    ''' check, if file to write exists
    ''' </summary>
    ''' <param name="oFiW">file to write</param>
    Public Shared Sub CheckAndCloseFile_W(ByVal oFiW As StreamWriter)

        If Not oFiW Is Nothing Then

            Try : oFiW.Close() : Catch ex As Exception : End Try

        End If

    End Sub

    ''' <summary>
    ''' If the base path of the file to save/load is the program path or the path of the program files or a sub directory of the program files
    ''' show a message requesting to set a user's folder and return false.
    ''' </summary>
    ''' <param name="sFiNa">file to save/load</param>
    ''' <param name="sInvDir">invalid path</param>
    ''' <param name="msg">error message for invalid path</param>
    ''' <param name="tit">message header</param>
    ''' <returns>Save/load path invalid</returns>
    ''' <remarks>file saving in the program or in the program files directory is doubtful: other users can delete the directory</remarks>
    Public Shared Function CheckOutFolder_Ok(ByVal sFiNa As String, ByVal sInvDir As String, ByVal msg As String, ByVal tit As String) As Boolean

        Dim boNok As Boolean = True

        ' A missing or empty file name leaves boNok True, so False is returned without a message.
        If sFiNa <> "" AndAlso File.Exists(sFiNa) Then

            boNok = sFiNa.StartsWith("C:\Programme") OrElse sFiNa.StartsWith("C:\Program Files")
            If sInvDir <> "" Then boNok = boNok OrElse sFiNa.StartsWith(sInvDir)

            If boNok Then

                ' "%1" in msg is replaced by the folder of the file.
                msg = msg.Replace("%1", Path.GetDirectoryName(sFiNa))

                MessageBox.Show(msg, tit, MessageBoxButtons.OK, MessageBoxIcon.Stop)

            End If

        End If

        Return Not boNok

    End Function

    ''' <summary>
    ''' If the base path of the file to save/load is the program path or the path of the program files or a sub directory of the program files
    ''' show a warning message and return false.
    ''' </summary>
    ''' <param name="sFiNa">file to save/load</param>
    ''' <param name="sAppDir">program path</param>
    ''' <param name="msg">error message for app path</param>
    ''' <param name="tit">message header</param>
    ''' <returns>boolean: Path in programfiles or sAppDir path; Result for delete file: if true the file cannot be deleted </returns>
    ''' <remarks></remarks>
    Public Shared Function CheckPgmFolder(ByVal sFiNa As String, ByVal sAppDir As String, ByVal msg As String, ByVal tit As String) As Boolean

        Dim ist As Boolean = False

        If sFiNa <> "" Then

            ' Here the program-files names may appear anywhere in the path, not only at the start.
            ist = sFiNa.IndexOf("\Programme") > -1 OrElse sFiNa.IndexOf("\Program Files") > -1 OrElse sFiNa.StartsWith(sAppDir)

            If ist AndAlso msg.Length > 0 Then

                msg = msg.Replace("%1", Path.GetDirectoryName(sFiNa))

                ' An empty msg suppresses the message box but still returns the result.
                MessageBox.Show(msg, tit, MessageBoxButtons.OK, MessageBoxIcon.Stop)

            End If

        End If

        Return ist

    End Function

    ''' <summary>
    ''' define directories for program, user and lang
    ''' </summary>
    ''' <param name="AppDir">program directory</param>
    ''' <param name="UsrDir">user directory</param>
    ''' <param name="ProjectAppDir">project program path</param>
    ''' <param name="ProjectLngDir">project lang path</param>
    ''' <param name="OfbIniDir">ini files directory</param>
    ''' <param name="LngDir">lang files directory</param>
    ''' <param name="boIniUsrDir">ini files are in the user's folder</param>
    ''' <param name="OfbLng">lang files names: ofb; output, ofb; events, ofb; maps</param>
    ''' <param name="typ">type of lang file: o=ofb; g=gedcom; maps=maps</param>
    Public Shared Sub DefineDirs_Lng(ByVal AppDir As String, ByVal UsrDir As String,
            ByVal ProjectAppDir As String, ByVal ProjectLngDir As String,
            ByRef OfbIniDir As String, ByRef LngDir As String, ByRef boIniUsrDir As Boolean,
            ByRef OfbLng As String(), Optional ByVal typ As Char = "o"c)

        ' When the program runs from the program files folder, ini files go to the user folder,
        ' which is created if needed.
        boIniUsrDir = AppDir.StartsWith("C:\Program")
        If boIniUsrDir AndAlso Not Directory.Exists(UsrDir) Then Directory.CreateDirectory(UsrDir)

        OfbIniDir = IIf(boIniUsrDir, UsrDir, AppDir)

        ' When running inside the project tree, the project's language and ini folders are used
        ' instead.
        If AppDir.StartsWith(ProjectAppDir) Then

            LngDir = ProjectLngDir & "\" : OfbIniDir = ProjectAppDir & "\iniFiles"

        Else

            LngDir = AppDir & "\lng\"

        End If

        '*** typ: o = ofb ;  g = gedcom ; m = maps

        Select Case typ

            Case "o"

                Dim Sys_s As String = Get1LineIniFile(OfbIniDir & "\ofblng.ini", AppDir & "\ofblng.ini", False)

                ' The language file is accepted only if its name is longer than 8 characters, ends
                ' in ".lng" and exists in LngDir; otherwise OfbLng keeps its old value.
                If Sys_s.Length > 8 AndAlso Sys_s.EndsWith(".lng") AndAlso File.Exists(LngDir & Sys_s) Then

                    ' The output language file name gets "out" after the third character, e.g.
                    ' "ofbger.lng" becomes "ofboutger.lng". OfbLng needs at least two elements for
                    ' type "o".
                    OfbLng(0) = Sys_s : Sys_s = OfbLng(0).Insert(3, "out")

                    If File.Exists(LngDir & Sys_s) Then OfbLng(1) = Sys_s

                End If

            Case "g"

                Dim Sys_s As String = Get1LineIniFile(OfbIniDir & "\gedlng.ini", AppDir & "\gedlng.ini", False)

                If Sys_s.Length > 8 AndAlso Sys_s.EndsWith(".lng") AndAlso File.Exists(LngDir & Sys_s) Then OfbLng(0) = Sys_s

            Case Else

                Dim Sys_s As String = Get1LineIniFile(OfbIniDir & "\maplng.ini", AppDir & "\maplng.ini", False)

                If Sys_s.Length > 8 AndAlso Sys_s.EndsWith(".lng") AndAlso File.Exists(LngDir & Sys_s) Then OfbLng(0) = Sys_s

        End Select

    End Sub

    ''' <summary>
    ''' read load path
    ''' </summary>
    ''' <param name="sFiNaL">filename for load</param>
    ''' <param name="sIniDir">load path</param>
    ''' <param name="sFiNaO">original filename</param>
    ''' <param name="sBaseDir">basedir if no original path is defined</param>
    ''' <remarks>Loads a file.
    ''' if filename is set, get filename and filepath.
    ''' if filename is set, but not found, try to get path from file name.
    ''' else try to get path from path
    ''' else get last defined path
    ''' </remarks>
    Public Shared Sub GetFileLoadPara(ByRef sFiNaL As String, ByRef sIniDir As String, ByVal sFiNaO As String, ByVal sBaseDir As String)
        '''' sIniDir: last defined path
        '''' sFiNaO: file name to load
        '''' sFiNaL = full load path
        Dim sFiPa As String

        Try
            ' An invalid file name makes GetDirectoryName throw; the empty folder then leads to
            ' the fallbacks below.
            sFiPa = Path.GetDirectoryName(sFiNaO)  ' path from filen name
        Catch ex As Exception
            sFiPa = ""
        End Try

        ' sFiNaL is set only when the file itself exists.
        sFiNaL = ""

        If (sFiNaO.Length > 0 AndAlso File.Exists(sFiNaO)) Then ' file;path existing

            sFiNaL = sFiNaO : sIniDir = sFiPa : Return

        ElseIf (sFiNaO.Length > 0 AndAlso Directory.Exists(sFiPa)) Then

            sIniDir = sFiPa : Return ' load path from file name

        Else ' try to get path from path

            ' Example: for "D:\gen\old\x.ged" with neither file nor "D:\gen\old" present, "D:\gen"
            ' is tried before sBaseDir.
            Dim iPos As Integer = sFiPa.LastIndexOf("\")

            If iPos > 0 Then sFiPa = sFiPa.Substring(0, iPos)

            If (sFiNaO.Length > 0 AndAlso Directory.Exists(sFiPa)) Then sIniDir = sFiPa : Return

        End If

        sIniDir = sBaseDir

    End Sub

    ''' <summary>
    ''' get count of lines of a file
    ''' </summary>
    ''' <param name="fina">file name</param>
    ''' <returns>lines</returns>
    ''' <remarks></remarks>
    Public Shared Function GetLinesOfFile(ByVal fina As String) As Integer
        '**************************************************************************
        '
        ' returns: count of lines in file
        '
        '**************************************************************************

        Dim li As Integer = 0
        Dim oFiR As StreamReader = New StreamReader(fina, Encoding.Default)

        Do Until oFiR.ReadLine Is Nothing : li += 1 : Loop

        oFiR.Close()

        Return li

    End Function

    ''' <summary>
    ''' check, if file is older than x days
    ''' </summary>
    ''' <param name="iDays">max time in days</param>
    ''' <param name="sFina">file name</param>
    ''' <returns>file is older than .. days</returns>
    Public Shared Function IsLastSaveOlderThan(ByVal iDays As Integer, ByVal sFina As String) As Boolean

        Dim datSav As DateTime = File.GetLastWriteTime(sFina)
        Dim iDiff As TimeSpan = New TimeSpan(Now.Ticks - datSav.Ticks)

        ' CInt rounds to even, so 2.5 days count as 2. For a missing file, GetLastWriteTime
        ' returns a fixed early time, so the file counts as old.
        Return (CInt(iDiff.TotalDays) > iDays)

    End Function

    ''' <summary>
    ''' copy file and add ".bak" to file name
    ''' </summary>
    ''' <param name="fina">file name</param>
    Public Shared Sub Copy2Bak(ByVal fina As String)
        '**************************************************************************
        '
        ' copies 'fina' to 'fina.bak'
        '
        '**************************************************************************

        Dim finaBak As String = fina & ".bak"

        ' An existing ".bak" is overwritten; a missing source does nothing.
        If File.Exists(fina) Then File.Copy(fina, finaBak, True)

    End Sub

    ''' <summary>
    ''' delete files in dir with mask '*.*' and 'del filename'
    ''' </summary>
    ''' <param name="dirna">directory</param>
    ''' <param name="fina">mask</param>
    ''' <remarks></remarks>
    Public Shared Sub DeleteFiles(ByVal dirna As String, ByVal fina As String)
        '**************************************************************************
        '
        ' deletes all files in 'dirna' with mask 'fina':
        '
        '        call        del-line
        '        -----------------------------------
        '       1. DEL(dir,"*.*")       del "dir\*.*"
        '       2. DEL(dir,"name")      del "dir\name"
        '
        '**************************************************************************

        Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(dirna)
        ' GetFiles throws if dirna does not exist.
        Dim diar1 As System.IO.FileInfo() = di.GetFiles(fina)
        Dim dra As System.IO.FileInfo

        For Each dra In diar1 : File.Delete(dra.FullName) : Next

    End Sub

    ''' <summary>
    ''' delete files by array of file names
    ''' </summary>
    ''' <param name="dirna">directory</param>
    ''' <param name="arrFina">array of file names</param>
    ''' <remarks>shorter than 'delete(string)'</remarks>
    Public Shared Sub DeleteFiles(ByVal dirna As String, ByVal arrFina As String())
        '**************************************************************************
        '
        ' deletes all files in 'dirna' with name in array
        '
        '**************************************************************************

        Dim sFina As String

        For ii As Integer = 0 To arrFina.Length - 1

            ' dirna is joined to the name directly and must end with "\".
            sFina = dirna & arrFina(ii) : If File.Exists(sFina) Then File.Delete(sFina)

        Next

    End Sub

    ''' <summary>
    ''' open file
    ''' </summary>
    ''' <param name="fina">file name</param>
    ''' <param name="sEditorPath">Editorpath</param>
    ''' <param name="sMsgHead">error message header</param>
    ''' <param name="sMsgTxt">error message</param>
    ''' <remarks>use path of editor to open file if path is defined, otherwise open file with standard settings</remarks>
    Public Shared Sub EditFile(ByVal fina As String, ByVal sEditorPath As String, ByVal sMsgHead As String, ByVal sMsgTxt As String)
        '**************************************************************************
        '
        '  show the file in 'fina' in the editor defined in EditorPath
        '
        '**************************************************************************

        If File.Exists(fina) Then

            ' Quotes keep a path with blanks as one argument. With the quotes added, fina needs at
            ' least 6 characters to pass the length check.
            Dim fiName As String = """" + fina + """"

            If fiName.Length > 7 Then

                If sEditorPath.Length > 0 Then

                    Dim p As Process = New System.Diagnostics.Process

                    p.StartInfo.FileName = sEditorPath
                    p.StartInfo.Arguments = fiName
                    p.Start()

                Else

                    Try
                        System.Diagnostics.Process.Start(fiName)
                    Catch ex As Exception
                        MessageBox.Show(InsDat(sMsgTxt, "EditFile", "Process.Start(" & fiName & ")", "", "") & ex.Message, sMsgHead,
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' move files
    ''' </summary>
    ''' <param name="sourDir">source directory</param>
    ''' <param name="tgtDir">target directory</param>
    ''' <param name="fina">file name</param>
    ''' <remarks></remarks>
    Public Shared Sub MoveFiles(ByVal sourDir As String, ByVal tgtDir As String, ByVal fina As String)
        '**************************************************************************
        '
        ' move 'fina' from 'sourDir' to 'targetDir' *** (NOT COPY)
        '
        '**************************************************************************

        Dim sourFina As String
        Dim tgtFina As String
        Dim fiName As String

        Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(sourDir)
        Dim diar1 As System.IO.FileInfo() = di.GetFiles(fina)
        Dim dra As System.IO.FileInfo

        For Each dra In diar1

            fiName = dra.ToString
            sourFina = dra.FullName
            tgtFina = tgtDir + "\" + fiName

            Try

                ' If the target is newer than or as new as the source, the target is kept and the
                ' source is deleted. Otherwise the target is replaced, and it must be deleted
                ' first because File.Move fails on an existing target.
                If File.Exists(tgtFina) Then

                    'patch hotfix2 
                    If File.GetLastWriteTime(tgtFina) >= File.GetLastWriteTime(sourFina) Then

                        File.Delete(sourFina)

                    Else

                        File.Delete(tgtFina)
                        File.Move(sourFina, tgtFina)

                    End If
                Else

                    File.Move(sourFina, tgtFina)

                End If

            Catch ex As Exception

            End Try

        Next

    End Sub

    ''' <summary>
    ''' open file for reading in a filestream
    ''' </summary>
    ''' <param name="fina">file name</param>
    ''' <param name="boUtf8">file is utf-8 (on privious file: "utf-8" was in file head's meta-content</param>
    Public Shared Function FileOpen4Read(ByVal fina As String, ByVal boUtf8 As Boolean) As StreamReader
        '********************************************************************
        '
        ' returns: filestream-handle
        '
        ' exits  : when file is missing
        '          when file cannot create streamreader
        '
        '********************************************************************

        If boUtf8 Then
            Return New StreamReader(fina, Encoding.UTF8)
        End If

        Return New StreamReader(fina, Encoding.Default)

    End Function

    ''' <summary>
    ''' open file for writing in a filestream
    ''' </summary>
    ''' <param name="fina">file name</param>
    ''' <param name="boUtf8">file is utf-8 (on privious file: "utf-8" was in file head's meta-content</param>
    Public Shared Function FileOpen4Write(ByVal fina As String, ByVal boUtf8 As Boolean) As StreamWriter

        If boUtf8 Then
            ' False overwrites the file. Encoding.UTF8 writes a byte order mark, and
            ' Encoding.Default is the system ANSI code page.
            Return New StreamWriter(fina, False, Encoding.UTF8)
        End If

        Return New StreamWriter(fina, False, Encoding.Default)

    End Function

    ''' <summary>
    ''' open file for writing in a filestream
    ''' </summary>
    ''' <param name="fina">file name</param>
    ''' <param name="boUtf8">file is utf-8 (on privious file: "utf-8" was in file head's meta-content</param>
    Public Shared Function FileOpen4Append(ByVal fina As String, ByVal boUtf8 As Boolean) As StreamWriter

        If boUtf8 Then
            Return New StreamWriter(fina, True, Encoding.UTF8)
        End If

        Return New StreamWriter(fina, True, Encoding.Default)

    End Function

    ''' <summary>
    ''' reset readonly flag of file
    ''' </summary>
    ''' <param name="fina">file name</param>
    ''' <remarks></remarks>
    Public Shared Sub ReadOnly2Archive(ByVal fina As String)

        Dim attr As FileAttributes

        'patch hotfix2
        If File.Exists(fina) Then
            attr = (File.GetAttributes(fina) And FileAttributes.ReadOnly)
            If attr = FileAttributes.ReadOnly Then

                ' This replaces all attributes with Archive alone, so hidden or system flags are
                ' cleared as well.
                File.SetAttributes(fina, FileAttributes.Archive)

            End If
        End If

    End Sub

    ''' <summary>
    ''' read one line file
    ''' </summary>
    ''' <param name="sAppFile">file with path</param>
    ''' <returns>line</returns>
    ''' <remarks>if path not exists, return empty string</remarks>
    Public Shared Function Get1LineFile(ByVal sAppFile As String) As String

        Dim sResu As String = ""

        If File.Exists(sAppFile) Then

            Dim sLine As String
            Dim fiName As String = sAppFile
            ' Only the first line is read, as UTF-8; an empty file gives "".
            Dim oFiR As StreamReader = New StreamReader(fiName, Encoding.UTF8)

            sLine = oFiR.ReadLine
            If Not sLine Is Nothing Then sResu = sLine

            oFiR.Close()

        End If

        Return sResu

    End Function

End Class
End Namespace
