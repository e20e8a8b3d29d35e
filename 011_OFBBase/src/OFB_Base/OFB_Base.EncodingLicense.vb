' Converts text between character sets and checks license and usage data for the shared OFB_Base
' class. Two tables turn accented Latin letters into plain ASCII, and ANSEL text (diacritic codes
' placed before the base letter) is turned into precomposed ANSI letters. A key is checked against
' the licensed name, and a usage counter with a date is kept as a coded string in the VB registry
' settings. License text files are collected into a display string, and text files that are not
' UTF-8 can be rewritten as UTF-8 with a .bak copy of the original.
Imports System.Drawing.Drawing2D
Imports System.Text
Imports System.IO
Imports System.Math

Namespace OFB_Base
Partial Public Class OFB_Base
 #Region "Encoding"

    ''' <summary>
    ''' Returns sOri unchanged when boConv is False. Otherwise it builds a new string one character
    ''' at a time, so "Müller" becomes "Mueller" and "Ø" becomes "O".
    ''' </summary>
    Public Shared Function Umlaut2Text_Lic(ByVal sOri As String, ByVal boConv As Boolean) As String
        If boConv Then
            Dim sTxt As String = ""
            For i As Integer = 0 To sOri.Length - 1
                ' The first matching Case wins, so the ASCII range must stay ahead of the letter
                ' tables. Characters listed nowhere, such as space, digits beyond the range or
                ' other scripts, reach Case Else and are kept as they are.
                Select Case sOri(i)
                    ' Printable ASCII from "!" to "~" is copied directly; space is below "!" and
                    ' is kept by Case Else instead.
                    Case "!"c To "~"c
                        sTxt = sTxt & sOri(i)
                    Case "ß"c
                        sTxt &= "ss"
                    Case "à"c, "á"c, "â"c, "ã"c, "å"c
                        sTxt &= "a"
                    ' German umlauts and ligatures expand to two letters, so the result can be
                    ' longer than the input.
                    Case "ä"c, "æ"c
                        sTxt &= "ae"
                    Case "ò"c, "ó"c, "ô"c, "õ"c, "ø"c
                        sTxt &= "o"
                    Case "ö"c, "œ"c
                        sTxt &= "oe"
                    Case "ù"c, "ú"c, "û"c
                        sTxt &= "u"
                    Case "ü"c
                        sTxt &= "ue"
                    Case "ð"c
                        sTxt &= "d"
                    Case "è"c, "é"c, "ê"c, "ë"c
                        sTxt &= "e"
                    Case "ì"c, "í"c, "î"c, "ï"c
                        sTxt &= "i"
                    Case "ç"c
                        sTxt &= "c"
                    Case "ñ"c
                        sTxt &= "n"
                    Case "þ"c
                        sTxt &= "p"
                    Case "ý"c, "ÿ"c
                        sTxt = sTxt & "y"
                    Case "À"c, "Á"c, "Â"c, "Ã"c, "Å"c
                        sTxt = sTxt & "A"
                    Case "Ä"c
                        sTxt &= "Ae"
                    Case "Æ"c
                        sTxt &= "AE"
                    Case "Ò"c, "Ó"c, "Ô"c, "Õ"c, "Ø"c
                        sTxt = sTxt & "O"
                    Case "Ö"c
                        sTxt &= "Oe"
                    Case "Œ"c
                        sTxt &= "OE"
                    Case "Ù"c, "Ú"c, "Û"c
                        sTxt = sTxt & "U"
                    Case "Ü"c
                        sTxt &= "Ue"
                    Case "Ð"c
                        sTxt = sTxt & "D"
                    Case "Ë"c, "È"c, "É"c, "Ê"c
                        sTxt = sTxt & "E"
                    Case "Ï"c, "Ì"c, "Í"c, "Î"c
                        sTxt = sTxt & "I"
                    Case "Ç"c
                        sTxt = sTxt & "C"
                    Case "Ñ"c
                        sTxt = sTxt & "N"
                    Case "Þ"c
                        sTxt = sTxt & "P"
                    Case "Ý"c
                        sTxt = sTxt & "Y"
                    Case "ą"c, "ă"c
                        sTxt &= "a"
                    Case "ć"c, "č"c, "ċ"c, "ĉ"c
                        sTxt &= "c"
                    Case "ď"c
                        sTxt &= "d"
                    Case "ę"c, "ě"c
                        sTxt &= "e"
                    Case "ğ"c, "ġ"c, "ĝ"c
                        sTxt &= "g"
                    Case "ħ"c, "ĥ"c
                        sTxt &= "h"
                    Case "ı"c
                        sTxt &= "i"
                    Case "ĵ"c
                        sTxt &= "j"
                    Case "ł"c, "ľ"c, "ĺ"c
                        sTxt &= "l"
                    Case "ń"c, "ň"c
                        sTxt &= "n"
                    Case "ŕ"c, "ř"c
                        sTxt &= "r"
                    Case "ś"c, "ş"c, "š"c, "ŝ"c
                        sTxt &= "s"
                    Case "ť"c, "ţ"c
                        sTxt &= "t"
                    Case "ů"c, "ű"c
                        sTxt &= "u"
                    Case "ź"c, "ż"c, "ž"c
                        sTxt &= "z"
                    Case "Ą"c, "Ă"c
                        sTxt &= "A"
                    Case "Ć"c, "Č"c, "Ċ"c, "Ĉ"c
                        sTxt &= "C"
                    Case "Ď"c
                        sTxt &= "D"
                    Case "Ę"c, "Ě"c
                        sTxt &= "E"
                    Case "Ğ"c, "Ġ"c, "Ĝ"c
                        sTxt &= "G"
                    Case "Ħ"c, "Ĥ"c
                        sTxt &= "H"
                    Case "İ"c
                        sTxt &= "I"
                    Case "Ĵ"c
                        sTxt &= "J"
                    Case "Ł"c, "Ľ"c, "Ĺ"c
                        sTxt &= "L"
                    Case "Ń"c, "Ň"c
                        sTxt &= "N"
                    Case "Ŕ"c, "Ř"c
                        sTxt &= "R"
                    Case "Ś"c, "Ş"c, "Š"c, "Ŝ"c
                        sTxt &= "S"
                    Case "Ť"c, "Ţ"c
                        sTxt &= "T"
                    Case "Ů"c, "Ű"c
                        sTxt &= "U"
                    Case "Ÿ"c
                        sTxt &= "Y"
                    Case "Ź"c, "Ż"c, "Ž"c
                        sTxt &= "Z"
                    ' Any character not listed above passes through, so the output is plain ASCII
                    ' only when the input holds just the listed letters.
                    Case Else
                        sTxt = sTxt & sOri(i)
                End Select
            Next
            Return sTxt
        Else
            Return sOri
        End If
    End Function
    ''' <summary>
    ''' The key's first two characters are a prefix that must appear in sPre and in the group list
    ''' LizGr. The rest of the key must equal GetLizCode for sName at that group's index, with 20 as
    ''' the third argument. A key shorter than two characters makes Substring throw.
    ''' </summary>
    Public Shared Function VerifyLizenzKey(ByVal sKey As String, ByVal sName As String, ByVal sPre() As String) As Boolean
        Dim sKeyA As String
        Dim boOK As Boolean = False

        ' LizGr starts with one entry and is then given to GetLizenzGruppe; the index lookup below
        ' uses whatever list it holds after that call.
        Dim LizGr() As String = {"o0"}

        GetLizenzGruppe("a"c, LizGr)

        sKeyA = sKey.Substring(0, 2)
        For i As Integer = 0 To sPre.Length - 1
            If sKeyA = sPre(i) Then
                ' If the prefix is in sPre but not in LizGr, the loop goes on and the result stays
                ' False.
                Dim iIndex As Integer = Array.IndexOf(LizGr, sKeyA)
                If iIndex > -1 Then
                    ' The first prefix match that has a group decides the result, whether equal or
                    ' not; later sPre entries are not checked.
                    boOK = GetLizCode(sName, iIndex, 20) = sKey.Substring(2)
                    Exit For
                End If
            End If
        Next
        Return boOK
    End Function

#End Region

#Region "isExeMitReg, VerifyRegCount, getdata, storedata"

#Region "VerifyRegCount"
    ''' <summary>
    ''' Keeps a coded entry in the VB registry settings under sKey that records a date and a usage
    ''' count. Each field is stored as one character whose position in a fixed alphabet string is
    ''' the value plus an offset from iAdd; the count is stored without an offset. It returns False
    ''' without writing when the stored count is outside iCntMin to iCntMax-1. Otherwise it writes a
    ''' new entry and returns True.
    ''' </summary>
    Public Shared Function VerifyRegCount(ByVal sKey As String, ByVal sAdd As String, ByVal iAdd() As Integer, ByVal iCntMin As Integer, ByVal iCntMax As Integer) As Boolean
        Dim PastRegDate(2) As Integer
        Dim NewRegDate(2) As Integer

        Dim sReg As String
        ' Year is kept as years after 2000 so that it can serve as an index into the alphabet
        ' string.
        NewRegDate(0) = Now.Year - 2000
        NewRegDate(1) = Now.Month
        NewRegDate(2) = Now.Day
        ' actDate is the same array as NewRegDate, not a copy, so the offsets added below change
        ' both.
        Dim actDate() As Integer = NewRegDate
        ' With no stored entry the count starts at iCntMin and is written without being raised.
        ' iCntMin must fit a Byte (0 to 255).
        Dim actCnt As Byte = iCntMin

        '' alten Reg-Eintrag lesen und vergleichen, ob noch genug Nutzungen möglich sind
        Dim sAct As String = GetSetting("Dhogup", "setting", sKey, "")
        ' Stored layout is month, count, year, then sAdd, then day. Day is read at index 5, so
        ' this matches what is written only when sAdd has two characters. An entry shorter than
        ' six characters makes indexing throw.
        If sAct <> "" Then
            PastRegDate(0) = "ab+cedlg-hi#kmjn=ospr*fqt~uyw:xvz()".IndexOf(sAct(2)) - iAdd(0)
            PastRegDate(1) = "ab+cedlg-hi#kmjn=ospr*fqt~uyw:xvz()".IndexOf(sAct(0)) - iAdd(1)
            PastRegDate(2) = "ab+cedlg-hi#kmjn=ospr*fqt~uyw:xvz()".IndexOf(sAct(5)) - iAdd(2)
            ' A character not in the alphabet gives -1, which does not fit a Byte and raises an
            ' OverflowException.
            actCnt = "ab+cedlg-hi#kmjn=ospr*fqt~uyw:xvz()".IndexOf(sAct(1))
            If actCnt >= iCntMax OrElse actCnt < iCntMin Then
                Return False
            End If
            ' Elapsed days are estimated with 360-day years and 30-day months. For example, a
            ' month difference of 1 and a day difference of 5 give 35, which is at least 30, so
            ' the count rises by 2 in this call instead of 1.
            If (360 * (actDate(0) - PastRegDate(0)) + 30 * (actDate(1) - PastRegDate(1)) + (actDate(2) - PastRegDate(2))) >= 30 Then actCnt += 1
            actCnt += 1
        End If

        ' The stored fields are today's values plus the offsets. Each sum must stay inside the
        ' alphabet string or the indexing below throws.
        For i As Integer = 0 To 2
            actDate(i) += iAdd(i)
        Next
        ' Written in the same order that is read above: month, count, year, sAdd, day.
        sReg = "ab+cedlg-hi#kmjn=ospr*fqt~uyw:xvz()"(actDate(1)) & "ab+cedlg-hi#kmjn=ospr*fqt~uyw:xvz()"(actCnt) & "ab+cedlg-hi#kmjn=ospr*fqt~uyw:xvz()"(actDate(0)) & sAdd & "ab+cedlg-hi#kmjn=ospr*fqt~uyw:xvz()"(actDate(2))
        SaveSetting("Dhogup", "setting", sKey, sReg)
        Return True
    End Function
#End Region

#End Region

#Region "GetLicInfo"
    ''' <summary>
    ''' Joins every line of sIniDir &amp; sFina that does not start with "//". Each line is put on a
    ''' new line indented by four spaces, and the text is prefixed with sAus(0). If that gives
    ''' nothing, a fixed fallback file in sIniDir is tried. When both give nothing, sAus(1) is
    ''' returned.
    ''' </summary>
    Public Shared Function GetLicInfoN(ByVal sIniDir As String, ByVal sFina As String, ByVal sAus() As String) As String
        Dim strTxt As String
        Dim result As String
        Dim sLic As String = ""
        Dim fina As String
        Dim sw As StreamReader

        ' No separator is added here, so sIniDir must end with one or sFina must start with one.
        ' The fallback path below adds its own backslash.
        fina = sIniDir & sFina
        If System.IO.File.Exists(fina) Then
            sw = New System.IO.StreamReader(fina, System.Text.Encoding.Default)
            strTxt = sw.ReadLine
            Do While Not strTxt Is Nothing
                ' Empty lines are kept, so a file with only blank lines still counts as having
                ' license text.
                If Not strTxt.StartsWith("//") Then
                    sLic = sLic & vbNewLine & "    " & strTxt
                End If
                strTxt = sw.ReadLine
            Loop
            sw.Close()
        End If
        If sLic.Length > 0 Then
            Return sAus(0) & sLic
        Else
            ' Only the first line of the fallback file is used.
            fina = sIniDir & "\FreeOfbBritetix.lic"
            If System.IO.File.Exists(fina) Then
                sw = New System.IO.StreamReader(fina, System.Text.Encoding.Default)
                strTxt = sw.ReadLine
                sw.Close()
                If strTxt IsNot Nothing Then
                    ' A first line shorter than 8 characters, or an empty file, is shown as
                    ' "Freeware" instead of its text.
                    If strTxt.Length < 8 Then
                        sLic = vbNewLine & "    Freeware"
                    Else
                        sLic = vbNewLine & "    " & strTxt
                    End If
                Else
                    sLic = vbNewLine & "    Freeware"
                End If
            End If
        End If
        If sLic.Length > 0 Then
            Return sAus(0) & sLic
        End If
        Return sAus(1)
    End Function
    ''' <summary>
    ''' Works like GetLicInfoN on a full path, with no fallback file. sTit1 prefixes the text found
    ''' and sTit2 is returned when nothing is found.
    ''' </summary>
    Public Shared Function GetLicInfo(ByVal fina As String, ByVal sTit1 As String, ByVal sTit2 As String) As String
        Dim strTxt As String
        Dim result As String
        Dim sLic As String = ""
        Dim sw As StreamReader

        If System.IO.File.Exists(fina) Then
            sw = New System.IO.StreamReader(fina, System.Text.Encoding.Default)
            strTxt = sw.ReadLine
            Do While Not strTxt Is Nothing
                If Not strTxt.StartsWith("//") Then
                    sLic = sLic & vbNewLine & "    " & strTxt
                End If
                strTxt = sw.ReadLine
            Loop
            sw.Close()
        End If
        If sLic.Length > 0 Then
            Return sTit1 & sLic
        Else
            Return sTit2
        End If
    End Function
#End Region

#Region "ONMark"
    ''' <summary>
    ''' Converts ANSEL codes to ANSI characters from the 1-based position bStart on. Characters
    ''' before bStart are copied unchanged. Single codes map directly. A diacritic code followed by
    ''' a base letter becomes one precomposed letter, and both characters are consumed.
    ''' </summary>
    Public Shared Function Ansel2Ansi(ByVal IpStr As String, Optional ByVal bStart As Integer = 1) As String
        Dim iAs As Integer
        Dim iAEnd As Integer
        Dim t As String

        iAEnd = IpStr.Length
        ' A start beyond the string end returns the input unchanged.
        If IpStr.Length < bStart Then Return IpStr

        ' With the default bStart 1, iAs starts at -1 and the prefix is empty, so the loop begins
        ' at index 0.
        iAs = bStart - 2
        iAEnd -= 1
        t = IpStr.Substring(0, iAs + 1)
        Do While iAs < iAEnd
            iAs += 1
            ' Codes come from Asc, so the default code page decides the number seen for each
            ' character.
            Dim tr As Integer = Asc(IpStr(iAs))
            ' Codes below 0x80 are copied unchanged.
            If tr < &H80 Then
                t &= IpStr(iAs)
            ElseIf tr = &HA2 Then
                t &= "Ø"
            ElseIf tr = &HA3 Then
                t &= "Ð"
            ElseIf tr = &HA4 Then
                t &= "Þ"
            ElseIf tr = &HA5 Then
                t &= "Æ"
            ElseIf tr = &HA6 Then
                t &= "Œ"
            ElseIf tr = &HA8 Then
                t &= "·"
            ElseIf tr = &HAA Then
                t &= "®"
            ElseIf tr = &HAB Then
                t &= "±"
            ElseIf tr = &HAE Then
                t &= "'"
            ElseIf tr = &HB2 Then
                t &= "ø"
            ElseIf tr = &HB3 Then
                t &= "ð"
            ElseIf tr = &HB4 Then
                t &= "þ"
            ElseIf tr = &HB5 Then
                t &= "æ"
            ElseIf tr = &HB6 Then
                t &= "œ"
            ElseIf tr = &HB9 Then
                t &= "£"
            ElseIf tr = &HBA Then
                t &= "ð"
            ElseIf tr = &HC0 Then
                t &= "°"
            ElseIf tr = &HC3 Then
                t &= "©"
            ElseIf tr = &HC5 Then
                t &= "¿"
            ElseIf tr = &HC6 Then
                t &= "¡"
            ElseIf tr = &HCF Then
                t &= "ß"

            ElseIf IpStr(iAs) = Chr(&HE1) AndAlso iAEnd > iAs Then
                Select Case IpStr(iAs + 1)
                    Case "A"
                        t &= "À"
                    Case "E"
                        t &= "È"
                    Case "I"
                        t &= "Ì"
                    Case "O"
                        t &= "Ò"
                    Case "U"
                        t &= "Ù"
                    Case "a"
                        t &= "à"
                    Case "e"
                        t &= "è"
                    Case "i"
                        t &= "ì"
                    Case "o"
                        t &= "ò"
                    Case "u"
                        t &= "ù"
                    ' A base letter with no precomposed form for this diacritic is handed to
                    ' AnselSkip, which keeps the plain letter.
                    Case Else
                        t &= AnselSkip(IpStr, iAs)
                End Select
                ' Skips the base letter that was just combined.
                iAs += 1
            ElseIf IpStr(iAs) = Chr(&HE2) AndAlso iAEnd > iAs Then
                Select Case IpStr(iAs + 1)
                    Case "A"
                        t &= "Á"
                    Case "E"
                        t &= "É"
                    Case "I"
                        t &= "Í"
                    Case "O"
                        t &= "Ó"
                    Case "U"
                        t &= "Ú"
                    Case "Y"
                        t &= "Ý"
                    Case "a"
                        t &= "á"
                    Case "e"
                        t &= "é"
                    Case "i"
                        t &= "í"
                    Case "o"
                        t &= "ó"
                    Case "u"
                        t &= "ú"
                    Case "y"
                        t &= "ý"
                    Case Else
                        t &= AnselSkip(IpStr, iAs)
                End Select
                iAs += 1
            ElseIf IpStr(iAs) = Chr(&HE3) AndAlso iAEnd > iAs Then
                Select Case IpStr(iAs + 1)
                    Case "A"
                        t &= "Â"
                    Case "E"
                        t &= "Ê"
                    Case "I"
                        t &= "Î"
                    Case "O"
                        t &= "Ô"
                    Case "U"
                        t &= "Û"
                    Case "a"
                        t &= "â"
                    Case "e"
                        t &= "ê"
                    Case "i"
                        t &= "î"
                    Case "o"
                        t &= "ô"
                    Case "u"
                        t &= "û"
                    Case Else
                        t &= AnselSkip(IpStr, iAs)
                End Select
                iAs += 1
            ElseIf IpStr(iAs) = Chr(&HE4) AndAlso iAEnd > iAs Then
                Select Case IpStr(iAs + 1)
                    Case "A"
                        t &= "Ã"
                    Case "N"
                        t &= "Ñ"
                    Case "O"
                        t &= "Õ"
                    Case "a"
                        t &= "ã"
                    Case "n"
                        t &= "ñ"
                    Case "o"
                        t &= "õ"
                    Case Else
                        t &= AnselSkip(IpStr, iAs)
                End Select
                iAs += 1
            ElseIf IpStr(iAs) = Chr(&HE8) AndAlso iAEnd > iAs Then
                Select Case IpStr(iAs + 1)
                    Case "A"
                        t &= "Ä"
                    Case "E"
                        t &= "Ë"
                    Case "I"
                        t &= "Ï"
                    Case "O"
                        t &= "Ö"
                    Case "U"
                        t &= "Ü"
                    Case "Y"
                        t &= "Ÿ"
                    Case "a"
                        t &= "ä"
                    Case "e"
                        t &= "ë"
                    Case "i"
                        t &= "ï"
                    Case "o"
                        t &= "ö"
                    Case "u"
                        t &= "ü"
                    Case "y"
                        t &= "ÿ"
                    Case Else
                        t &= AnselSkip(IpStr, iAs)
                End Select
                iAs += 1
            ElseIf IpStr(iAs) = Chr(&HE9) AndAlso iAEnd > iAs Then
                Select Case IpStr(iAs + 1)
                    Case "S"
                        t &= "Š"
                    Case "Z"
                        t &= "Ž"
                    Case "s"
                        t &= "š"
                    Case "z"
                        t &= "ž"
                    Case Else
                        t &= AnselSkip(IpStr, iAs)
                End Select
                iAs += 1
            ElseIf IpStr(iAs) = Chr(&HEA) AndAlso iAEnd > iAs Then
                Select Case IpStr(iAs + 1)
                    Case "A"
                        t &= "Å"
                    Case "a"
                        t &= "å"
                    Case Else
                        t &= AnselSkip(IpStr, iAs)
                End Select
                iAs += 1
            ElseIf IpStr(iAs) = Chr(&HF0) AndAlso iAEnd > iAs Then
                Select Case IpStr(iAs + 1)
                    Case "C"
                        t &= "Ç"
                    Case "c"
                        t &= "ç"
                    Case Else
                        t &= AnselSkip(IpStr, iAs)
                End Select
                iAs += 1
            ElseIf tr = &HA1 Then
                ' L and l with stroke have no ANSI letter and keep their base letter.
                t &= "L"
            ElseIf tr = &HB1 Then
                t &= "l"
            End If
        Loop
        ' Codes of 0x80 and above that match no branch add nothing, so the output can be shorter
        ' than the input.
        Return t
    End Function
    ''' <summary>
    ''' Called with i on a diacritic code whose next character exists. If the next character is not
    ''' itself a code of 0xE0 or above, it is returned as a plain letter. If it is a second
    ''' diacritic, the character after it is returned and i moves on by one, so with the caller's
    ''' own step all three are consumed. Otherwise the result is empty.
    ''' </summary>
    Public Shared Function AnselSkip(ByVal IpStr As String, ByRef i As Integer) As String
        AnselSkip = ""
        If Asc(IpStr(i + 1)) < &HE0 Then
            AnselSkip = IpStr(i + 1)
        ElseIf IpStr.Length > i + 2 AndAlso Asc(IpStr(i + 2)) < &HE0 Then
            AnselSkip = IpStr(i + 2)
            i += 1
        End If
    End Function
    ''' <summary>
    ''' Encodes sTxt with Encoding.Default, converts the bytes to UTF-8 and decodes them back.
    ''' Characters the Default encoding can represent come back the same, and others are changed by
    ''' that encoding's fallback.
    ''' </summary>
    Public Shared Function Ansi2Utf8(ByVal sTxt As String) As String
        Dim unicode As Encoding = Encoding.Default
        Dim utf8 As Encoding = Encoding.UTF8

        ' Convert the string into a byte() .
        Dim unicodeBytes As Byte() = unicode.GetBytes(sTxt)

        ' Perform the conversion from one encoding to the other.
        Dim utf8Bytes As Byte() = Encoding.Convert(unicode, utf8, unicodeBytes)

        ' Convert the new byte() into a char() and then into a string.
        Dim utf8Chars(utf8.GetCharCount(utf8Bytes, 0, utf8Bytes.Length) - 1) As Char
        utf8.GetChars(utf8Bytes, 0, utf8Bytes.Length, utf8Chars, 0)

        Return New String(utf8Chars)
    End Function

    ''' <summary>
    ''' A file with no byte of 0x80 or above returns False, because pure ASCII gives no sign of
    ''' UTF-8. Otherwise a strict decoder (throwOnInvalidBytes True) decides: valid UTF-8 returns
    ''' True and a DecoderFallbackException returns False.
    ''' </summary>
    Private Shared Function IsUtf8NoBom(ByVal sFiNa As String) As Boolean
        Dim b As Byte() = File.ReadAllBytes(sFiNa)
        If Array.TrueForAll(b, Function(x) x < &H80) Then Return False
        Try
            Dim s As String = New UTF8Encoding(False, True).GetString(b)
            Return True
        Catch ex As DecoderFallbackException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the file exists and is neither UTF-8 with a byte order mark nor valid
    ''' UTF-8 without one. With boConv the file is rewritten as UTF-8 and False is returned. A
    ''' missing file returns False.
    ''' </summary>
    Public Shared Function CheckAndConvert2Utf8(ByVal sFiNaO As String, ByVal boConv As Boolean) As Boolean
        Dim strTxt As String
        Dim sr As StreamReader
        Dim sw As StreamWriter

        Dim boUtfNeed As Boolean = False

        If File.Exists(sFiNaO) Then
            sr = New System.IO.StreamReader(sFiNaO, Encoding.Default)
            ' The first ReadLine lets the reader look for a byte order mark, so CurrentEncoding is
            ' checked only after it. The line read is also kept as the first line to copy.
            strTxt = sr.ReadLine
            ' A pure ASCII file fails IsUtf8NoBom and so counts as needing conversion unless the
            ' Default encoding already is UTF-8.
            boUtfNeed = sr.CurrentEncoding.BodyName <> "utf-8" AndAlso Not IsUtf8NoBom(sFiNaO)
            If boConv AndAlso boUtfNeed Then
                ' Paths starting with "C:\Program" are left untouched. Exit Function returns the
                ' default False.
                If sFiNaO.StartsWith("C:\Program") Then
                    boUtfNeed = False
                    sr.Close()
                    Exit Function
                End If
                Dim sFiNaN As String = sFiNaO & ".tmp"
                If File.Exists(sFiNaN) Then File.Delete(sFiNaN)
                ' Encoding.UTF8 writes a byte order mark, so the rewritten file is later
                ' recognised by CurrentEncoding. WriteLine also sets every line ending to
                ' Environment.NewLine.
                sw = New StreamWriter(sFiNaN, False, Encoding.UTF8)
                Do While Not strTxt Is Nothing
                    sw.WriteLine(Ansi2Utf8(strTxt))
                    strTxt = sr.ReadLine
                Loop
                ' Both streams are closed before the renames so neither file is held open.
                sr.Close()
                sw.Close()
                Dim sFiSave As String = sFiNaO & ".bak"
                ' Any older .bak is deleted first so the rename of the original into it can
                ' succeed.
                If File.Exists(sFiSave) Then File.Delete(sFiSave)
                FileSystem.Rename(sFiNaO, sFiSave)
                FileSystem.Rename(sFiNaN, sFiNaO)
                boUtfNeed = False
            Else
                sr.Close()
            End If
        End If
        Return boUtfNeed
    End Function
    ''' <summary>
    ''' Works like CheckAndConvert2Utf8 but with the opposite meaning. It returns True when the file
    ''' is, or has now been made, UTF-8, and it also returns True for a missing file. There is no
    ''' "C:\Program" guard here.
    ''' </summary>
    Public Shared Function CheckAndConvert2Utf8N(ByVal sFiNaO As String, ByVal boConv As Boolean) As Boolean
        Dim strTxt As String
        Dim sr As StreamReader
        Dim sw As StreamWriter

        Dim boUtfNeed As Boolean = True

        If File.Exists(sFiNaO) Then
            sr = New StreamReader(sFiNaO, Encoding.Default)
            strTxt = sr.ReadLine
            ' True here means UTF-8 was found, either by byte order mark or by IsUtf8NoBom.
            boUtfNeed = sr.CurrentEncoding.BodyName = "utf-8" OrElse IsUtf8NoBom(sFiNaO)
            If boConv AndAlso Not boUtfNeed Then
                Dim sFiNaN As String = sFiNaO & ".tmp"
                If File.Exists(sFiNaN) Then File.Delete(sFiNaN)
                sw = New StreamWriter(sFiNaN, False, Encoding.UTF8)
                Do While Not strTxt Is Nothing
                    sw.WriteLine(Ansi2Utf8(strTxt))
                    strTxt = sr.ReadLine
                Loop
                sr.Close()
                sw.Close()
                boUtfNeed = True
                Dim sFiSave As String = sFiNaO & ".bak"
                If File.Exists(sFiSave) Then File.Delete(sFiSave)
                FileSystem.Rename(sFiNaO, sFiSave)
                FileSystem.Rename(sFiNaN, sFiNaO)
            Else
                sr.Close()
            End If
        End If
        Return boUtfNeed
    End Function
    ''' <summary>
    ''' Formats with the current culture and turns a decimal comma into a dot, so 1.5 gives "1.5"
    ''' under both German and English settings.
    ''' </summary>
    Public Shared Function ConvSin2Str(ByVal siFS As Single) As String
        Return siFS.ToString.Replace(",", ".")
    End Function
    Public Shared Function ConvStr2Sin(ByVal sTxt As String) As Single
        ' Both attempts parse with the invariant culture after a comma becomes a dot. A
        ' FormatException from the retry reaches the caller.
        Try
            Return Convert.ToSingle(sTxt.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As FormatException
            sTxt = sTxt.Replace(",", ".")
            Return Convert.ToSingle(sTxt, System.Globalization.CultureInfo.InvariantCulture)
        End Try
    End Function
    ''' <summary>
    ''' Works like Umlaut2Text_Lic with conversion on, except that every replaced letter is followed
    ''' by "_". For example, "Grüße" becomes "Grue_ss_e", so replaced letters stay distinct from
    ''' plain ones in the text.
    ''' </summary>
    Public Shared Function Umlaut2Text(ByVal sOri As String) As String
        Dim sTxt As String

        sTxt = ""
        For i As Integer = 0 To sOri.Length - 1
            Select Case sOri(i)
                Case "!"c To "~"c
                    sTxt &= sOri(i)
                Case "ß"c
                    sTxt &= "ss_"
                Case "à"c, "á"c, "â"c, "ã"c, "å"c
                    sTxt &= "a_"
                Case "ä"c, "æ"c
                    sTxt &= "ae_"
                Case "ò"c, "ó"c, "ô"c, "õ"c, "ø"c
                    sTxt &= "o_"
                Case "ö"c, "œ"c
                    sTxt &= "oe_"
                Case "ù"c, "ú"c, "û"c
                    sTxt &= "u_"
                Case "ü"c
                    sTxt &= "ue_"
                Case "ð"c
                    sTxt &= "d_"
                Case "è"c, "é"c, "ê"c, "ë"c
                    sTxt &= "e_"
                Case "ì"c, "í"c, "î"c, "ï"c
                    sTxt &= "i_"
                Case "ç"c
                    sTxt &= "c_"
                Case "ñ"c
                    sTxt &= "n_"
                Case "þ"c
                    sTxt &= "p_"
                Case "ý"c, "ÿ"c
                    sTxt &= "y_"
                Case "À"c, "Á"c, "Â"c, "Ã"c, "Å"c
                    sTxt &= "A_"
                Case "Ä"c
                    sTxt &= "Ae_"
                Case "Æ"c
                    sTxt &= "AE_"
                Case "Ò"c, "Ó"c, "Ô"c, "Õ"c, "Ø"c
                    sTxt &= "O_"
                Case "Ö"c
                    sTxt &= "Oe_"
                Case "Œ"c
                    sTxt &= "OE_"
                Case "Ù"c, "Ú"c, "Û"c
                    sTxt &= "U_"
                Case "Ü"c
                    sTxt &= "Ue_"
                Case "Ð"c
                    sTxt &= "D_"
                Case "Ë"c, "È"c, "É"c, "Ê"c
                    sTxt &= "E_"
                Case "Ï"c, "Ì"c, "Í"c, "Î"c
                    sTxt &= "I_"
                Case "Ç"c
                    sTxt &= "C_"
                Case "Ñ"c
                    sTxt &= "N_"
                Case "Þ"c
                    sTxt &= "P_"
                Case "Ý"c
                    sTxt &= "Y_"
                Case "ą"c, "ă"c
                    sTxt &= "a_"
                Case "ć"c, "č"c, "ċ"c, "ĉ"c
                    sTxt &= "c_"
                Case "ď"c
                    sTxt &= "d_"
                Case "ę"c, "ě"c
                    sTxt &= "e_"
                Case "ğ"c, "ġ"c, "ĝ"c
                    sTxt &= "g_"
                Case "ħ"c, "ĥ"c
                    sTxt &= "h_"
                Case "ı"c
                    sTxt &= "i_"
                Case "ĵ"c
                    sTxt &= "j_"
                Case "ł"c, "ľ"c, "ĺ"c
                    sTxt &= "l_"
                Case "ń"c, "ň"c
                    sTxt &= "n_"
                Case "ŕ"c, "ř"c
                    sTxt &= "r_"
                Case "ś"c, "ş"c, "š"c, "ŝ"c
                    sTxt &= "s_"
                Case "ť"c, "ţ"c
                    sTxt &= "t_"
                Case "ů"c, "ű"c
                    sTxt &= "u_"
                Case "ź"c, "ż"c, "ž"c
                    sTxt &= "z_"
                Case "Ą"c, "Ă"c
                    sTxt &= "A_"
                Case "Ć"c, "Č"c, "Ċ"c, "Ĉ"c
                    sTxt &= "C_"
                Case "Ď"c
                    sTxt &= "D_"
                Case "Ę"c, "Ě"c
                    sTxt &= "E_"
                Case "Ğ"c, "Ġ"c, "Ĝ"c
                    sTxt &= "G_"
                Case "Ħ"c, "Ĥ"c
                    sTxt &= "H_"
                Case "İ"c
                    sTxt &= "I_"
                Case "Ĵ"c
                    sTxt &= "J_"
                Case "Ł"c, "Ľ"c, "Ĺ"c
                    sTxt &= "L_"
                Case "Ń"c, "Ň"c
                    sTxt &= "N_"
                Case "Ŕ"c, "Ř"c
                    sTxt &= "R_"
                Case "Ś"c, "Ş"c, "Š"c, "Ŝ"c
                    sTxt &= "S_"
                Case "Ť"c, "Ţ"c
                    sTxt &= "T_"
                Case "Ů"c, "Ű"c
                    sTxt &= "U_"
                Case "Ÿ"c
                    sTxt &= "Y_"
                Case "Ź"c, "Ż"c, "Ž"c
                    sTxt &= "Z_"
                Case Else
                    sTxt &= sOri(i)
            End Select
        Next
        Return sTxt
    End Function
#End Region

End Class
End Namespace
