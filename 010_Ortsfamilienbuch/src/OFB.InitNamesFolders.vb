Imports System.IO
Imports System.Text
Imports System.Math

Partial Public Class OFB
    Inherits Form

    ''' <summary>
    ''' Flags indexed 0 to 8 that AusRuleDS reads to decide which rule lines go into the rule file.
    ''' Combinations matter: the line from lOu(148) with lOu(149) is written only when both index 0
    ''' and index 4 are set.
    ''' </summary>
    Public Shared boDs1() As Boolean
#Region "OFB-Konstanten"
    ''' <summary>
    ''' HTML fragments used to build the output labels. sFn opens a span of class "fn" and sPn
    ''' closes it. AusgabeInitNam also derives a class "fb" opener from sFn for bracket characters.
    ''' </summary>
    Public Const sBr As String = "<br>"
    ''' <summary>
    ''' Separator placed before most labels. Where a label must not start with it, lTc characters
    ''' are removed from the front.
    ''' </summary>
    Public Const sTc As String = ", "
    Public Const sPn As String = "</span>"
    Public Const sFn As String = "<span class=""fn"">"
    ''' <summary>
    ''' Used here only as an index into sNam, inside the list of entries that always receive the
    ''' sVoD prefix.
    ''' </summary>
    Private Const NoLic4 As Integer = 20
    ''' <summary>
    ''' Used here only as an index into sNam, inside the list of entries that receive the sVoD
    ''' prefix only when they are non-empty.
    ''' </summary>
    Private Const MinLenNam As Integer = 15
#End Region
#Region "Property"
#End Region
#Region "Globale Bereich"
    Public Shared sAusVerz As String
    ''' <summary>
    ''' Switches read by index. Entry 2 covers repository and multimedia labels, entry 3 covers
    ''' source labels, and entry 4 covers location labels. When set, a label beginning with "~"
    ''' starts on a new line instead of after a comma.
    ''' </summary>
    Public Shared boNORSL_List() As Boolean
    Public Shared lMs() As String
    Public Shared lMb() As String
    ''' <summary>
    ''' Number of characters removed from multimedia labels 2 and 4 when they begin with sTc.
    ''' </summary>
    Public Shared lTc As Integer
    ''' <summary>
    ''' Collects error texts when the folder checks run with typ = 2.
    ''' </summary>
    Public Shared aErrTxt As ArrayList
#End Region
#Region "PersonFile"
#End Region
#Region "Button Setting - und Titelleiste"
    Public Shared PgmVers As String
#End Region
#Region "Optionen und Panels"
    Public Shared sGedFile As String
    Public Shared sAppDir As String
    Public Shared DfOpt As FrmDatenfelder
    Public Shared SetFrm As FrmSetting
#End Region
    Public Shared Base As OFB_Base.OFB_Base
    ''' <summary>
    ''' Number of sNam entries that AusgabeInitNam processes.
    ''' </summary>
    Public Shared bNam As Integer
    ''' <summary>
    ''' Unformatted name templates. AusgabeInitNam clones them into sNam on every call, so repeated
    ''' calls start again from the raw text instead of wrapping labels twice.
    ''' </summary>
    Public Shared sNamO() As String
    Public Shared sNam() As String
    ''' <summary>
    ''' Two slots for the closing-bracket markup of entries 3 and 5 when these start with a bracket.
    ''' Slot 0 belongs to entry 3 and slot 1 to entry 5; bNam2 holds a level clamped to 0..2 for the
    ''' same slots.
    ''' </summary>
    Public Shared sNam2() As String
    Public Shared bNam2() As Integer
    ''' <summary>
    ''' Five slots each for the closing-bracket markup of bracketed name entries. sNamNo follows the
    ''' order 16, 24, 25, 27, 28 and sNamSo follows 10, 11, 21, 26, 29.
    ''' </summary>
    Public Shared sNamNo() As String
    Public Shared sNamSo() As String
    ''' <summary>
    ''' Entry counts for the "key;label" arrays that AusgabeInitNam turns into formatted label
    ''' strings.
    ''' </summary>
    Public Shared bBase2Nam As Integer
    Public Shared bSourNam As Integer
    Public Shared bRepoNam As Integer
    Public Shared bObjeNam As Integer
    Public Shared bLocNam As Integer
#Region "Neue Familie und Namensvariationen"
    ''' <summary>
    ''' Builds the HTML-ready label strings for persons, families, sources, locations, repositories
    ''' and multimedia from their raw templates. It handles opening brackets, appends the name
    ''' suffix sNamAb and wraps labels in spans of class "fn" or "fb".
    ''' </summary>
    Private Sub AusgabeInitNam()
        Dim j, l As Integer
        Dim bo1 As Boolean
        Dim bo2 As Boolean
        Dim bo3 As Boolean
        ' Openers sit at positions 0-3 and the matching closers at the same position plus 4. The
        ' "<" and ">" characters are written as &lt; and &gt; so the HTML output shows them as
        ' text.
        Dim cTx1 As Char() = {"["c, "("c, "{"c, "<"c, "]"c, ")"c, "}"c, ">"c} ' für Klammern in Name für Familie
        Dim idx1, idx2 As Integer()
        Dim n1 As String
        Dim i1 As Integer
        Dim i2 As Integer
        ' Same span opener as sFn, but with class "fb". It is used for bracket characters and for
        ' labels that are only a bracket.
        Dim n3 As String = sFn.Replace("fn", "fb")
        sNam = CType(sNamO.Clone, String())
        For j = 0 To 1
            sNam2(j) = ""
            bNam2(j) = 0
        Next
        For j = 0 To 4
            sNamNo(j) = ""
            sNamSo(j) = ""
        Next
        ' Both lists must stay sorted ascending because Array.BinarySearch maps an entry number to
        ' its slot. For example, entry 27 is found at position 3, so its closer goes to sNamNo(3).
        ' idx1 and idx2 are reused further down for other index lists.
        idx1 = {16, 24, 25, 27, 28}
        idx2 = {10, 11, 21, 26, 29}
        For j = 0 To bNam - 1
            ' bo1 means sNamAb may be appended. bo2 means no bracket was handled, so the whole
            ' label gets class "fn". bo3 means text follows an opening bracket and must be split
            ' across two spans.
            bo1 = True ' Umklammerung
            bo2 = True ' erste Umklammerung gefunden
            bo3 = False ' weiteren Namensteil gefunden
            If sNam(j).Length > 0 Then
                Select Case j
                    ' Entries 3 and 5 have two forms. In the bracket form the label shrinks to the
                    ' opener alone, and an optional level digit may follow it. Example: "(1"
                    ' becomes "(", with sNam2(0) holding the ")" span and bNam2(0) = 1. In the
                    ' digit form, "2Name" sets level 2 and keeps "Name".
                    Case 3, 5
                        n1 = sNam(j)
                        i1 = IIf(j = 3, 0, 1)
                        ' Index 0 exists because of the length check above. IndexOf returns -1
                        ' when the first character is not an opening bracket.
                        i2 = "[({<".IndexOf(sNam(j)(0))
                        If i2 > -1 Then
                            bo1 = False
                            bo2 = False
                            sNam(j) = IIf(i2 = 3, "&lt;", cTx1(i2))
                            sNam2(i1) = n3 & IIf(i2 = 3, "&gt;", cTx1(i2 + 4)) & sPn
                            If n1.Length > 1 Then
                                Try
                                    ' A second character that is not a digit makes CInt throw, and
                                    ' the level falls back to 0. Digits above 2 are clamped, so
                                    ' "[7" gives level 2.
                                    bNam2(i1) = Min(2, Max(0, CInt(n1.Substring(1, 1))))
                                Catch ex As Exception
                                    bNam2(i1) = 0
                                End Try
                            End If
                        ElseIf n1 Like "#*" Then
                            Try
                                bNam2(i1) = Min(2, Max(0, CInt(n1.Substring(0, 1))))
                                sNam(j) = n1.Remove(0, 1)
                            Catch ex As Exception
                                bNam2(i1) = 0
                            End Try
                        End If
                    Case 10, 11, 16, 21, 24 To 29
                        i2 = "[({<".IndexOf(sNam(j)(0))
                        If i2 > -1 Then
                            ' A leading "<" counts as a bracket only when the text has no ">"
                            ' anywhere. Text such as "<b>Name" is therefore left as it is.
                            If i2 <> 3 OrElse sNam(j).IndexOf(">") <= -1 Then
                                bo2 = False
                                ' A label that is only the bracket, or the bracket plus one
                                ' trailing space like "( ", gets no suffix and no split span. Any
                                ' longer label keeps bo1 and bo3 True.
                                bo1 = sNam(j).Length <> 1 AndAlso (sNam(j).Length <> 2 OrElse Not sNam(j).EndsWith(" "))
                                bo3 = bo1
                                sNam(j) = IIf(i2 = 3, "&lt;", cTx1(i2)) & sNam(j).Substring(1)
                                Select Case j
                                    Case 16, 24, 25, 27, 28
                                        i1 = Array.BinarySearch(idx1, j)
                                        sNamNo(i1) = n3 & IIf(i2 = 3, "&gt;", cTx1(i2 + 4)) & sPn
                                    Case Else
                                        i1 = Array.BinarySearch(idx2, j)
                                        sNamSo(i1) = n3 & IIf(i2 = 3, "&gt;", cTx1(i2 + 4)) & sPn
                                End Select
                            End If
                        End If
                End Select
                ' The suffix is added once. When the label already ends in ":" or ": ", only the
                ' rest of sNamAb after its first one or two characters is appended.
                If bo1 AndAlso Not sNam(j).EndsWith(sNamAb) Then
                    If sNam(j).EndsWith(":") Then
                        sNam(j) &= sNamAb.Substring(1)
                    ElseIf sNam(j).EndsWith(": ") Then
                        sNam(j) &= sNamAb.Substring(2)
                    ElseIf sNam(j).Length > 0 Then
                        sNam(j) &= sNamAb
                    End If
                End If
                If 0 < sNam(j).Length Then
                    If bo2 Then
                        sNam(j) = sFn & sNam(j) & sPn
                    ElseIf bo3 Then ' einklammern eines nicht eingeklammerten neuen Namens-Teils
                        ' l is the length of the opener just written: 4 for "&lt;", otherwise 1.
                        ' For example, "(Note" becomes an "fb" span holding "(" followed by an
                        ' "fn" span holding "Note" plus the suffix.
                        l = IIf(i2 = 3, 4, 1)
                        sNam(j) = n3 & sNam(j).Substring(0, l) & "</span><span class=""fn"">" & sNam(j).Substring(l) & sPn
                    Else
                        sNam(j) = n3 & sNam(j) & sPn
                    End If
                End If
            End If ' von If sNam(j).Length > 0 Then
        Next j
        ' True when the chkNam3 option is off, or when entry 28 opened a bracket and left a closer
        ' in sNamNo(4).
        boNam3N = Not DfOpt.chkNam3.Checked OrElse sNamNo(4) <> ""
        ' These entries receive the sVoD prefix even when empty. An empty entry becomes just sVoD.
        idx1 = {0, 1, 2, 3, 5, 6, 8, 9, 10, 12, 16, NoLic4, 22, 24, 26, 32, 33, 35, 36}
        For j = 0 To idx1.Length - 1
            sNam(idx1(j)) = sVoD & sNam(idx1(j))
        Next
        ' These entries receive sVoD only when non-empty. An empty one gets a bare "<br>" when
        ' sVoD starts with a line break but sVoE does not.
        idx2 = {13, 14, MinLenNam, bsDaF}
        bo1 = sVoD.StartsWith(sBr) AndAlso Not sVoE.StartsWith(sBr)
        For j = 0 To idx2.Length - 1
            If sNam(idx2(j)).Length > 0 Then
                sNam(idx2(j)) = sVoD & sNam(idx2(j))
            ElseIf bo1 Then
                sNam(idx2(j)) = sBr & sNam(idx2(j))
            End If
        Next
#Region "sBase2Nam / Familienname"
        For j = 0 To bBase2Nam - 1
            ' Raw values have the form "key;label". Without a ";", IndexOf returns -1, so the
            ' whole string is taken as the label.
            s2TgNam(j) = sBase2Nam(j).Substring(sBase2Nam(j).IndexOf(";") + 1)
            If s2TgNam(j).Length > 0 Then
                If Not s2TgNam(j).EndsWith(sNamAb) Then
                    If s2TgNam(j).EndsWith(":") Then
                        s2TgNam(j) &= sNamAb.Substring(1)
                    ElseIf s2TgNam(j).EndsWith(": ") Then
                        s2TgNam(j) &= sNamAb.Substring(2)
                    ElseIf s2TgNam(j) <> "~" Then
                        s2TgNam(j) &= sNamAb
                    End If
                End If
                ' Each result begins with a separator, so callers can concatenate labels directly.
                ' An empty label reduces to sTc alone.
                s2TgNam(j) = sTc & sFn & s2TgNam(j) & sPn
            Else
                s2TgNam(j) = sTc
            End If
        Next
#End Region
#Region "Familie-Vermerk / Quelle"
        ' The source labels follow the same suffix rules as the family labels. In addition, the
        ' first eight entries record in sSoTgTz which separator (sBr or sTc) precedes them.
        sSoTgNamAut = ""
        For j = 0 To bSourNam - 1
            sSoTgNam(j) = sSourNam(j).Substring(sSourNam(j).IndexOf(";") + 1)
            If sSoTgNam(j).Length > 0 Then
                If Not sSoTgNam(j).EndsWith(sNamAb) Then
                    If sSoTgNam(j).EndsWith(":") Then
                        sSoTgNam(j) &= sNamAb.Substring(1)
                    ElseIf sSoTgNam(j).EndsWith(": ") Then
                        sSoTgNam(j) &= sNamAb.Substring(2)
                    ElseIf sSoTgNam(j) <> "~" Then
                        sSoTgNam(j) &= sNamAb
                    End If
                End If
                ' The leading "~" is dropped and replaced by a line break. This happens only for
                ' entries 0 to 7 and only when boNORSL_List(3) is set.
                If sSoTgNam(j).StartsWith("~") AndAlso j <= 7 AndAlso boNORSL_List(3) Then
                    sSoTgNam(j) = sBr & sFn & sSoTgNam(j).Substring(1) & sPn
                    sSoTgTz(j) = sBr
                Else
                    sSoTgNam(j) = sTc & sFn & sSoTgNam(j) & sPn
                    If j <= 7 Then
                        sSoTgTz(j) = sTc
                    End If
                End If
            Else
                ' An empty entry 8 yields an empty string, while other empty entries yield sTc.
                sSoTgNam(j) = IIf(j = 8, "", sTc)
                If j <= 7 Then
                    sSoTgTz(j) = sTc
                End If
            End If
        Next
        ' A raw source entry 1 whose label is exactly ":" shows only the separator, and the colon
        ' moves into sSoTgNamAut.
        If sSourNam(1).EndsWith(";:") Then
            sSoTgNam(1) = sTc
            sSoTgNamAut = ":"
        End If
#End Region
#Region "Location"
        ' Location labels follow the same pattern, controlled by boNORSL_List(4), with no
        ' separator array.
        For j = 0 To bLocNam - 1
            sLoTgNam(j) = sLocNam(j).Substring(sLocNam(j).IndexOf(";") + 1)
            If sLoTgNam(j).Length > 0 Then
                If Not sLoTgNam(j).EndsWith(sNamAb) Then
                    If sLoTgNam(j).EndsWith(":") Then
                        sLoTgNam(j) &= sNamAb.Substring(1)
                    ElseIf sLoTgNam(j).EndsWith(": ") Then
                        sLoTgNam(j) &= sNamAb.Substring(2)
                    ElseIf sLoTgNam(j) <> "~" Then
                        sLoTgNam(j) &= sNamAb
                    End If
                End If
                If sLoTgNam(j).StartsWith("~") AndAlso j <= 7 AndAlso boNORSL_List(4) Then
                    sLoTgNam(j) = sBr & sFn & sLoTgNam(j).Substring(1) & sPn
                Else
                    sLoTgNam(j) = sTc & sFn & sLoTgNam(j) & sPn
                End If
            Else
                sLoTgNam(j) = sTc
            End If
        Next
#End Region
#Region "Repository"
        ' Repository labels apply the "~" line-break rule and the separator record only to entries
        ' 0 to 2, controlled by boNORSL_List(2).
        For j = 0 To bRepoNam - 1
            sReTgNam(j) = sRepoNam(j).Substring(sRepoNam(j).IndexOf(";") + 1)
            If sReTgNam(j).Length > 0 Then
                If Not sReTgNam(j).EndsWith(sNamAb) Then
                    If sReTgNam(j).EndsWith(":") Then
                        sReTgNam(j) &= sNamAb.Substring(1)
                    ElseIf sReTgNam(j).EndsWith(": ") Then
                        sReTgNam(j) &= sNamAb.Substring(2)
                    ElseIf sReTgNam(j) <> "~" Then
                        sReTgNam(j) &= sNamAb
                    End If
                End If
                If sReTgNam(j).StartsWith("~") AndAlso j <= 2 AndAlso boNORSL_List(2) Then
                    sReTgNam(j) = sBr & sFn & sReTgNam(j).Substring(1) & sPn
                    sReTgTz(j) = sBr
                Else
                    sReTgNam(j) = sTc & sFn & sReTgNam(j) & sPn
                    If j <= 2 Then
                        sReTgTz(j) = sTc
                    End If
                End If
            Else
                sReTgNam(j) = sTc
                If j <= 2 Then
                    sReTgTz(j) = sTc
                End If
            End If
        Next
#End Region
#Region "Multimedia"
        ' Multimedia labels use the repository rules, including the same boNORSL_List(2) switch.
        For j = 0 To bObjeNam - 1
            sObTgNam(j) = sObjeNam(j).Substring(sObjeNam(j).IndexOf(";") + 1)
            If sObTgNam(j).Length > 0 Then
                If Not sObTgNam(j).EndsWith(sNamAb) Then
                    If sObTgNam(j).EndsWith(":") Then
                        sObTgNam(j) &= sNamAb.Substring(1)
                    ElseIf sObTgNam(j).EndsWith(": ") Then
                        sObTgNam(j) &= sNamAb.Substring(2)
                    ElseIf sObTgNam(j) <> "~" Then
                        sObTgNam(j) &= sNamAb
                    End If
                End If
                If sObTgNam(j).StartsWith("~") AndAlso j <= 2 AndAlso boNORSL_List(2) Then
                    sObTgNam(j) = sBr & sFn & sObTgNam(j).Substring(1) & sPn
                    sObTgTz(j) = sBr
                Else
                    sObTgNam(j) = sTc & sFn & sObTgNam(j) & sPn
                    If j <= 2 Then
                        sObTgTz(j) = sTc
                    End If
                End If
            Else
                sObTgNam(j) = sTc
                If j <= 2 Then
                    sObTgTz(j) = sTc
                End If
            End If
            ' Entries 2 and 4 must not start with a separator. A leading sTc is removed by lTc
            ' characters and a leading "<br>" by its 4 characters. After sTc is removed the text
            ' starts with a span, so at most one removal applies.
            If (j = 2) OrElse (j = 4) Then
                If sObTgNam(j).StartsWith(sTc) Then
                    sObTgNam(j) = sObTgNam(j).Remove(0, lTc)
                End If
                If sObTgNam(j).StartsWith(sBr) Then
                    sObTgNam(j) = sObTgNam(j).Remove(0, 4)
                End If
            End If
        Next
#End Region
    End Sub
#End Region
    ''' <summary>
    ''' boTitZeiEin stays False only when the panel is visible, its checkbox is ticked and boKomf2
    ''' holds. boKomf2 requires selection 0, 1 or 4 in cmbPersAll while not printing.
    ''' </summary>
    Private Sub AusgabeInitVzl()
        idxPersAll2 = cmbPersAll.SelectedIndex
        boKomf2 = Array.IndexOf({0, 1, 4}, idxPersAll2) > -1 AndAlso Not OFB.boPrnt
        boTitZeiEin = Not pnlSupEinDatTF.Visible OrElse Not chkSupEinDatTit.Checked OrElse Not boKomf2
    End Sub
#Region "Regel- und Spezialoption"
    ''' <summary>
    ''' Writes the current rule settings as UTF-8 text to sDsRuleFile, overwriting any earlier
    ''' content. The file starts with a time line and the numeric limits. It continues with lines
    ''' for the set boDs1 flags, the selected radio option and the ticked date checkboxes grouped
    ''' under their group box captions. It ends with a line of "#" characters.
    ''' </summary>
    Private Sub AusRuleDS()
        Dim w As New StreamWriter(sDsRuleFile, False, Encoding.UTF8)

        ' Each InsDat call combines a lOu text with the current value, here the current date and
        ' time.
        w.WriteLine(Base.InsDat(lOu(169), CStr(Now), "", "", ""))
        w.WriteLine(lOu(140).ToUpper)
        w.WriteLine(lOu(141))
        w.WriteLine(Base.InsDat(lOu(142), CStr(nudTod.Value), "", "", ""))
        ' The marriage limit is written only when it is above zero. The death and birth limits are
        ' always written.
        If nudHeirat.Value > 0 Then
            w.WriteLine(Base.InsDat(lOu(143), CStr(nudHeirat.Value), "", "", ""))
        End If
        w.WriteLine(Base.InsDat(lOu(144), CStr(nudGeburt.Value), "", "", ""))
        w.WriteLine(lOu(145))
        If boDs1(0) Then
            w.WriteLine(lOu(147) & lOu(149) & """" & lOu(114) & """")
        End If
        If boDs1(4) Then
            w.WriteLine(lOu(147) & lOu(150))
        End If
        If boDs1(0) AndAlso boDs1(4) Then
            w.WriteLine(lOu(148) & lOu(149) & """" & lOu(114) & """")
        End If
        If boDs1(3) Then
            w.WriteLine(lOu(148) & lOu(150))
        End If
        If boDs1(6) Then
            w.WriteLine(lOu(151))
        End If
        If boDs1(2) Then
            w.WriteLine(lOu(152) & """" & lOu(115) & """")
        End If
        If boDs1(5) Then
            w.WriteLine(lOu(152) & lOu(153))
        End If
        If boDs1(1) Then
            w.WriteLine(lOu(154))
        End If
        If boDs1(7) Then
            w.WriteLine(lOu(155))
        End If
        If boDs1(8) Then
            w.WriteLine(lOu(156))
        End If
        w.WriteLine(lOu(157))
        If rdbDs1.Checked Then
            w.WriteLine(lOu(158) & lOu(159) & lOu(160))
        End If
        If rdbDs4.Checked Then
            w.WriteLine(lOu(158) & lOu(289) & lOu(290))
        End If
        If rdbDs2.Checked Then
            w.WriteLine(lOu(161))
        End If
        If rdbDs3.Checked Then
            w.WriteLine(lOu(162))
        End If
        ' This condition is the union of the two inner groups, so the heading from lOu(288)
        ' appears only when at least one of them writes lines.
        If chkDprSfDeat.Checked OrElse chkDprSfAftAll.Checked OrElse _
            chkDprSfAftDate.Checked OrElse chkDprSfAddEltKi.Checked OrElse _
            chkDprSfPaddP.Checked OrElse chkDprSfAddNoDate.Checked OrElse _
            chkDprSfRemKiElt.Checked OrElse chkDprSfRemPP.Checked OrElse _
            chkDprSfRemEltKi.Checked OrElse chkDprSfRemNoDE.Checked Then
            w.WriteLine(lOu(288))
            If chkDprSfDeat.Checked OrElse chkDprSfAftAll.Checked OrElse chkDprSfAftDate.Checked Then
                w.WriteLine("") ' newline
                w.WriteLine(grpDprSf1.Text)
                If chkDprSfDeat.Checked Then
                    w.WriteLine(lOu(164))
                End If
                If chkDprSfAftAll.Checked OrElse chkDprSfAftDate.Checked Then
                    If chkDprSfAftAll.Checked Then
                        w.WriteLine(lOu(165))
                    End If
                    If chkDprSfAftDate.Checked Then
                        w.WriteLine(Base.InsDat(lOu(166), sDatAftKiEl, "", "", ""))
                        If chkDprSfAftDateB.Checked Then
                            w.WriteLine(chkDprSfAftDateB.Text)
                        End If
                    End If
                End If
            End If
            If chkDprSfAddEltKi.Checked OrElse chkDprSfPaddP.Checked OrElse chkDprSfAddNoDate.Checked OrElse _
                chkDprSfRemKiElt.Checked OrElse chkDprSfRemPP.Checked OrElse _
                chkDprSfRemEltKi.Checked OrElse chkDprSfRemNoDE.Checked Then
                w.WriteLine("") ' newline
                w.WriteLine(grpDprSf2.Text)
                If chkDprSfAddNoDate.Checked OrElse chkDprSfPaddP.Checked OrElse chkDprSfAddEltKi.Checked Then
                    If chkDprSfAddEltKi.Checked Then
                        w.WriteLine(Base.InsDat(lOu(286), sDatAftKiEl, "", "", ""))
                    End If
                    If chkDprSfPaddP.Checked Then
                        w.WriteLine(lOu(293))
                    End If
                    If chkDprSfAddNoDate.Checked Then
                        w.WriteLine(lOu(163))
                    End If
                End If
                If chkDprSfRemKiElt.Checked OrElse chkDprSfRemPP.Checked OrElse chkDprSfRemEltKi.Checked OrElse chkDprSfRemNoDE.Checked Then
                    If chkDprSfRemKiElt.Checked Then
                        w.WriteLine(Base.InsDat(lOu(287), sDatAftKiEl, "", "", ""))
                    End If
                    If chkDprSfRemPP.Checked Then
                        w.WriteLine(lOu(294))
                    End If
                    If chkDprSfRemEltKi.Checked Then
                        w.WriteLine(Base.InsDat(lOu(291), sDatAftElKi, "", "", ""))
                    End If
                    If chkDprSfRemNoDE.Checked Then
                        w.WriteLine(lOu(292))
                    End If
                End If
                ' The chkDprSfEltKiUns option is written only together with one of the two
                ' parent-child date rules. The leading NewLine separates it with an empty line.
                If chkDprSfRemKiElt.Checked OrElse chkDprSfAddEltKi.Checked Then
                    If chkDprSfEltKiUns.Checked Then
                        w.WriteLine(ControlChars.NewLine & chkDprSfEltKiUns.Text)
                    End If
                End If
            End If
        End If
        If boDsSp Then
            w.WriteLine(lOu(170) & lOu(171))
        End If
        w.WriteLine(ControlChars.NewLine & "##########")
        w.Close()
    End Sub
#End Region
#Region "Special für Option"
    Private Sub AusSpecOption()
        ' The flag depends on whether a file named _statfile.txt exists in the folder of the GED
        ' file.
        boStatF = File.Exists(Path.GetDirectoryName(sGedFile) & "\_statfile.txt")
        boLogBirtOut = SetFrm.chkLogBirtOut.Checked
        sVerOut = IIf(SetFrm.chkVersion.Checked, " V: " & PgmVers, "")
        boLogFile = SetFrm.chkLogFile.Checked
        boNoIndex = SetFrm.chkNoIndex.Checked
    End Sub
#End Region
    Private Sub RestartButEnabled(ByVal bo As Boolean)
        cmdRestStat.Enabled = bo
        cmdRestVzl.Enabled = bo
    End Sub
    ''' <summary>
    ''' Enables or disables the main controls together. When enabling, cmdDprList is not simply
    ''' switched on but goes through CheckDsListEnabled; when disabling it is always switched off.
    ''' </summary>
    Public Sub ButtonEnabled(ByVal bo As Boolean)
        cmdAusgabeVerz.Enabled = bo
        cmdColFontLade.Enabled = bo
        cmdColFontNeu.Enabled = bo
        cmdDataDatei.Enabled = bo
        cmdOfdLade.Enabled = bo
        cmdOfdSpeicher.Enabled = bo
        cmdEditOcf.Enabled = bo
        cmdGedProDatei.Enabled = bo
        cmdLang.Enabled = bo
        cmdListenEinAus.Enabled = bo
        cmdNeu.Enabled = bo
        pnlRight.Enabled = bo
        pnlBottom.Enabled = bo
        cmdBrowser.Enabled = bo
        cmdUsb.Enabled = bo
        If bo Then
            CheckDsListEnabled()
        Else
            cmdDprList.Enabled = bo
        End If
    End Sub
    Private Sub CheckDsListEnabled()
        ' BuildPathFiNa is called before sDsFile is read. The button is enabled only for a
        ' non-empty, existing file with chkDprList ticked.
        BuildPathFiNa()
        cmdDprList.Enabled = (sDsFile.Length > 0) AndAlso File.Exists(sDsFile) AndAlso chkDprList.Checked
    End Sub
    ''' <summary>
    ''' Returns True only when sAusVerz is set, exists and is not one of the refused locations. The
    ''' refused locations are a program folder, a path ending in "\Desktop\", the media folder or
    ''' the application folder. The text box turns pink on failure, and with typ = 2 the messages
    ''' are collected in aErrTxt.
    ''' </summary>
    Private Function CheckFolderExistsAus(ByVal typ As Integer) As Boolean
        Dim bo1 As Boolean ' True: Ordner existiert
        Dim s As String = ""
        Dim bo2 As Boolean = False ' Fehler
        If sAusVerz.Length = 0 Then
            bo2 = True
            s = lMb(54)
        ElseIf Not Directory.Exists(sAusVerz) Then
            bo2 = True
            s = lMb(53)
        End If
        If bo2 AndAlso typ = 2 Then
            ' TrimStart removes any leading "!" from the message before it is added behind the
            ' lMs(185) prefix.
            aErrTxt.Add(lMs(185) & s.TrimStart("!"c))
        End If
        If sAusVerz.Length > 0 Then
            ' These IndexOf, EndsWith and equality tests are case-sensitive. "\Desktop" without a
            ' trailing backslash is not matched.
            If sAusVerz.IndexOf("\Programme") > -1 OrElse sAusVerz.IndexOf("\Program Files") > -1 OrElse
               sAusVerz.EndsWith("\Desktop\") OrElse
               sAusVerz = DfOpt.txtMedienVerz.Text OrElse
               sAusVerz = sAppDir & "\" Then
                WriteTss(lMs(2))
                If typ = 2 Then
                    ' When an earlier message was already added with the lMs(185) prefix, this
                    ' second message is added without it.
                    If bo2 Then
                        aErrTxt.Add(Base.InsDat(lMs(3), sAusVerz, "", "", ""))
                    Else
                        aErrTxt.Add(lMs(185) & Base.InsDat(lMs(3), sAusVerz, "", "", ""))
                    End If
                End If
                bo2 = True
            End If
        End If
        bo1 = Not bo2
        txtAusgabeVerz.BackColor = IIf(bo1, SystemColors.Window, Color.Pink)
        Refresh()
        Return bo1
    End Function
    ''' <summary>
    ''' The result comes from assigning to the function name. A check is needed only when photo or
    ''' other media output is ticked for persons, or for families when bTyp = 1.
    ''' </summary>
    Private Function CheckFolderExistsMed(ByVal typ As Integer) As Integer
        'Return 0: Ordner existiert
        'Return 1: Ordner leer, da Ordner nicht angegeben ist.
        'Return 2: Ordner existiert nicht
        Dim bo As Boolean
        Dim boErr As Boolean = False ' Fehler
        ' When boGdz is set, 0 is returned without checking anything and without a refresh.
        If boGdz Then Return 0
        bo = DfOpt.chkPeFoto.Checked OrElse DfOpt.chkPeMediaAndere.Checked
        If bTyp = 1 Then
            bo = bo OrElse DfOpt.chkPaFoto.Checked OrElse DfOpt.chkPaMediaAndere.Checked
        End If
        If bo Then
            ' A missing folder counts as an error only in the two copy modes and only when a path
            ' is entered. It is reported in the status bar when typ = 1, otherwise in aErrTxt.
            If DfOpt.rdbMedKopieAus.Checked OrElse DfOpt.rdbMedKopieSub.Checked Then
                If DfOpt.txtMedienVerz.Text.Length > 0 Then
                    If Not Directory.Exists(DfOpt.txtMedienVerz.Text) Then
                        boErr = True
                        If typ = 1 Then
                            WriteTss(lMs(13))
                        Else
                            aErrTxt.Add(lMs(186) & lMb(53))
                        End If
                    End If
                End If
            End If
        End If
        If boErr Then
            CheckFolderExistsMed = 2 ' Fehler
        Else
            ' An empty media path returns 1 whenever media output is ticked, whatever the copy
            ' mode.
            If bo AndAlso DfOpt.txtMedienVerz.Text.Length = 0 Then
                CheckFolderExistsMed = 1 ' Original-Medien-Ordner ist nicht gefüllt.
                WriteTss(lMs(16))
            Else
                CheckFolderExistsMed = 0 ' Medien-Ordner existiert.
            End If
        End If
        Refresh()
    End Function
    ''' <summary>
    ''' Creates the numbered subfolders 01 to iSd under sAusPath. For example, iSd = 3 gives "01/",
    ''' "02/" and "03/", while iSd of 0 or less creates none. Numbers from 100 upward get three
    ''' digits.
    ''' </summary>
    Private Sub PrepSubDirOut(ByVal iSd As Integer)
        Dim s As String
        For i As Integer = 1 To iSd
            s = sAusPath & i.ToString.PadLeft(2, "0"c) & "/"
            If Not Directory.Exists(s) Then
                Directory.CreateDirectory(s)
            End If
        Next i
    End Sub
End Class
