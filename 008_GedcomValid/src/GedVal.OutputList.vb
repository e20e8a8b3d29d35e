' Shows GEDCOM validation results on this form: a "NoDat" list whose rows stay index-aligned with
' arrNoDat, and two side-by-side record views for the current date pair. PrepDateListe collects
' the record ids of all pairs from iDate into a sorted, duplicate-free arrDate, sizes sDate to
' match, calls Ged.ReadGedDataDate and shows pair 0 through WriteOutLst. WriteOutLst splits the
' stored record text into lstDate1/lstDate2, expands referenced families with WriteOutFams and
' appends person summaries from GetOutHwc. SetColorItem then fills aColD1/aColD2 with a color per
' line from the pair's check code and scrolls both lists so that the marked lines line up. The
' remaining helpers build pair keys, step font sizes, back up files and delete files with a retry
' prompt.
Imports System.IO

Partial Friend Class GedVal
    Inherits System.Windows.Forms.Form

    ' Date
    Public Shared lMb() As String
    Public Shared lMs() As String
    ''' <summary>
    ''' Per-record data grid; BuildNoDupPair reads row 16 as a file key, and GetNameData joins rows
    ''' 1, 0, 2, 3, 6 and 7.
    ''' </summary>
    Public Shared sDaI(,) As String
    ''' <summary>
    ''' Family records: aFamDat(n) holds the ¤-separated lines of the family whose id is aFamId(n),
    ''' so both lists must grow and shrink together.
    ''' </summary>
    Public Shared aFamDat As ArrayList
    Public Shared aFamId As ArrayList
    ''' <summary>
    ''' Person summaries: aIndiDatK(n) belongs to id aIndiIdK(n); GetOutHwc finds the index in the
    ''' id list and reads the same index in the data list.
    ''' </summary>
    Public Shared aIndiDatK As ArrayList
    Public Shared aIndiIdK As ArrayList
    ''' <summary>
    ''' iDate(0, p) and iDate(1, p) are the two record ids of pair p; sDateChk(0, p) is its check
    ''' code and sDateChk(1, p) its title text.
    ''' </summary>
    Public Shared iDate(,) As Int32
    Public Shared sDateChk(,) As String
    ''' <summary>
    ''' sDate(0, n) holds the ¤-joined record lines for the id at arrDate(n), so the ids are
    ''' resolved through arrDate.IndexOf.
    ''' </summary>
    Public Shared sDate(,) As String
    Public Shared arrDate As ArrayList
    ''' <summary>
    ''' One entry per row of lstDataOut at the same index; every removal from the list box removes
    ''' the same index here.
    ''' </summary>
    Public Shared arrNoDat As ArrayList
    Public Shared Ged As GedEin
    Public Shared Base As OFB_Base.OFB_Base

    '/************ Sub's *************/
    '********* AusgabeListe *************/
    Private Sub CmdDelRec_Click(sender As Object, e As EventArgs) Handles cmdDelRec.Click
        Dim i1 As Int32
        ' Only the first selected row is removed, even when several are selected.
        If lstDataOut.SelectedItems.Count > 0 Then
            i1 = lstDataOut.SelectedIndices(0)
            lstDataOut.Items.RemoveAt(i1)
            arrNoDat.RemoveAt(i1)
            iNoDat = arrNoDat.Count
            cmdNoDat.Text = "NoDat: " & iNoDat
            ' Recounting from arrNoDat keeps the button and label in step with the list;
            ' boAddNoDat is set after any removal.
            lblNoDatInFile.Text = iNoDat & lMs(88)
            boAddNoDat = True
        End If
    End Sub

    Private Sub CmdDelData_Click(sender As Object, e As EventArgs) Handles cmdDelData.Click
        ' InitNodaData runs after the list box is cleared.
        lstDataOut.Items.Clear()
        InitNodaData()
    End Sub

    Private Sub CmdDelFc_Click(sender As Object, e As EventArgs) Handles cmdDelFc.Click
        Dim sAnf As String
        Dim ii As Int32 = 0
        ' The spinner value as text, for example "3", is the prefix that rows must start with to
        ' be removed.
        sAnf = nudDelFC.Value.ToString

        Do While ii < lstDataOut.Items.Count
            ' This is a prefix match on the spinner value as text, so 1 also removes rows starting
            ' with "10" or "12". The same index is removed from arrNoDat, which is index-aligned.
            If lstDataOut.Items.Item(ii).ToString.StartsWith(sAnf) Then
                ' The index does not advance after a removal, because the next row has moved into
                ' position ii.
                lstDataOut.Items.RemoveAt(ii)
                arrNoDat.RemoveAt(ii)
            Else
                ii = ii + 1
            End If
        Loop
        iNoDat = arrNoDat.Count
        cmdNoDat.Text = "NoDat: " & iNoDat
        lblNoDatInFile.Text = iNoDat & lMs(88)
        boAddNoDat = True
    End Sub

    Private Sub WriteOutLst()
        ' Exits when the current pair has no title text, leaving both lists unchanged.
        If sDateChk(1, iShowD) Is Nothing Then Exit Sub
        lstDate1.BeginUpdate()
        lstDate2.BeginUpdate()
        lstDate1.Items.Clear()
        lstDate2.Items.Clear()
        lblDate.Text = sDateChk(1, iShowD)
        Dim sDatLin() As String
        Dim sFams As String
        ' The first id of the pair is mapped to its row in sDate through the sorted unique list
        ' built in PrepDateListe.
        Dim didx As Int32 = arrDate.IndexOf(iDate(0, iShowD))
        sDatLin = sDate(0, didx).Split(CType("¤", Char))
        Dim iPos As Int32
        ' From a header such as "0 @I1@ INDI", the text before " INDI" with the first two
        ' characters cut off gives "@I1@", the person's own pointer, which GetOutHwc uses to skip
        ' self-references.
        Dim sIndi1 As String = sDatLin(0).Substring(0, sDatLin(0).LastIndexOf(" INDI")).Substring(2)
        ' Stops at Length - 2, so the piece after the last ¤ separator is never shown.
        For iPos = 0 To sDatLin.Length - 2
            lstDate1.Items.Add(sDatLin(iPos))
            If (boFamsDa AndAlso sDatLin(iPos).StartsWith("1 FAMS ")) OrElse (boFamcDa AndAlso sDatLin(iPos).StartsWith("1 FAMC ")) Then
                ' For "1 FAMS @F2@" the text after the seventh character, trimmed, is "@F2@", the
                ' family id looked up in aFamId.
                sFams = sDatLin(iPos).Substring(7).Trim
                WriteOutFams(sFams, sIndi1, 0, boHWDa, boChilDa)
            End If
        Next
        ' The second record is found the same way from the pair's second id.
        didx = arrDate.IndexOf(iDate(1, iShowD))
        sDatLin = sDate(0, didx).Split(CType("¤", Char))
        Dim sIndi As String
        didx = sDatLin(0).LastIndexOf(" INDI")
        ' A header without " INDI" is treated as a family record, and its lines are listed
        ' directly, not through WriteOutFams.
        If didx > -1 Then
            sIndi = sDatLin(0).Substring(0, didx).Substring(2)
            For iPos = 0 To sDatLin.Length - 2
                lstDate2.Items.Add(sDatLin(iPos))
                ' Without parentheses this still groups as in the first list, because AndAlso
                ' binds tighter than OrElse.
                If boFamsDa AndAlso sDatLin(iPos).StartsWith("1 FAMS ") OrElse boFamcDa AndAlso sDatLin(iPos).StartsWith("1 FAMC ") Then
                    sFams = sDatLin(iPos).Substring(7).Trim
                    WriteOutFams(sFams, sIndi, 1, boHWDa, boChilDa)
                End If
            Next
        Else
            ' 1 HUSB !!! + 1 WIFE !!!
            Dim sGesch() As String = New String() {"1 HUSB", "1 WIFE"}
            lstDate2.Items.Add(sDatLin(0))
            For iPos = 1 To sDatLin.Length - 2
                ' IndexOf(" @") > 4 guarantees at least seven characters before Substring(0, 6) is
                ' evaluated, thanks to AndAlso short-circuiting; only HUSB or WIFE pointer lines
                ' (when boHWDa is set) and CHIL lines (when boChilDa is set) get annotated.
                If (sDatLin(iPos).IndexOf(" @") > 4 AndAlso boHWDa AndAlso -1 < Array.IndexOf(sGesch, sDatLin(iPos).Substring(0, 6))) OrElse (boChilDa AndAlso sDatLin(iPos).StartsWith("1 CHIL")) Then
                    ' Pointers are compared with the first list's person sIndi1, so that person's
                    ' own HUSB/WIFE/CHIL line gets no summary.
                    lstDate2.Items.Add(sDatLin(iPos) & GetOutHwc(sDatLin(iPos).Substring(7).Trim, sIndi1, 1))
                Else
                    lstDate2.Items.Add(sDatLin(iPos))
                End If
            Next
        End If
        txtZielDat.Text = CStr(iShowD + 1)
        lstDate1.EndUpdate()
        lstDate2.EndUpdate()
        ' Colors are recomputed after every refill, because aColD1/aColD2 are sized from the
        ' current item counts.
        SetColorItem()
    End Sub

    Private Sub WriteOutFams(sFams As String, sIdx As String, grp As Byte, boHW As Boolean, boChil As Boolean)
        'grp: 0...lst1 1...lst2
        ' boHW, boChil....identifizierte noDat bei HW and Chil
        Dim sTben() As String = {""}
        Dim sHWC As String
        Dim sJNAM As String = "1 HUSB"
        Dim sJNAF As String = "1 WIFE"
        Dim sGesch() As String = New String() {sJNAM, sJNAF}
        Dim idx As Int32
        Dim iPos As Int32
        Dim idxChi As Byte
        If grp = 0 Then
            ' When the family id is unknown, or the record has fewer than three pieces, nothing is
            ' added for it.
            idx = aFamId.IndexOf(sFams)
            If idx > -1 Then
                sTben = aFamDat(idx).Split("¤")
                If sTben.Length > 2 Then
                    ' Skips piece 0, the family header, and the trailing piece after the last
                    ' separator, and indents each family line by two spaces under the FAMS/FAMC
                    ' line.
                    For iPos = 1 To sTben.Length - 2
                        sHWC = ""
                        If (sTben(iPos).IndexOf(" @") > 4 AndAlso boHW AndAlso -1 < Array.IndexOf(sGesch, sTben(iPos).Substring(0, 6))) OrElse (boChil AndAlso sTben(iPos).StartsWith("1 CHIL")) Then

                            sHWC = GetOutHwc(sTben(iPos).Substring(7).Trim, sIdx, 0)
                        End If
                        lstDate1.Items.Add("  " & sTben(iPos) & sHWC)
                    Next
                    ' Returning here keeps the first-list path out of the second-list branch
                    ' below.
                    Exit Sub
                End If
            End If
        Else
            ' grp=1
            idxChi = 0
            idx = aFamId.IndexOf(sFams)
            If idx > -1 Then
                sTben = aFamDat(idx).Split("¤")
            End If
            ' sTben starts as a one-element array, so a missing family fails the Length > 2 test
            ' as well as the idx test.
            If idx > -1 AndAlso sTben.Length > 2 Then
                For iPos = 1 To sTben.Length - 2
                    If (sTben(iPos).IndexOf(" @") > 4 AndAlso boHW AndAlso -1 < Array.IndexOf(sGesch, sTben(iPos).Substring(0, 6))) OrElse (boChil AndAlso sTben(iPos).StartsWith("1 CHIL")) Then
                        ' idxChi stays 0, so the summary comes from the group-0 path; both paths
                        ' of GetOutHwc read the same lists.
                        sHWC = GetOutHwc(sTben(iPos).Substring(7).Trim, sIdx, idxChi)
                    Else
                        sHWC = ""
                    End If
                    lstDate2.Items.Add("  " & sTben(iPos) & sHWC)
                Next
            End If
        End If
    End Sub

    Private Function GetOutHwc(sIndi As String, sIdx As String, grp As Byte) As String  ' 0=lstDate, 1=lstDate2
        Dim sOutHwc As String
        Dim s As String = ""
        ' Returns an empty string when the pointer is the shown person, and " []" when the pointer
        ' has no entry in aIndiIdK.
        If sIndi <> sIdx Then
            ' nic für HUSB, WIFE und CHIL wenn Haupt=Hwc
            If grp = 0 Then

                ' wenn im Filter (lstDate1) boHw, boChil.... weg
                Dim i As Int32 = aIndiIdK.IndexOf(sIndi)
                If i > -1 Then
                    ' Summary fields stored with ¤ separators are shown space-separated inside the
                    ' brackets.
                    s = aIndiDatK(i).Replace("¤", " ")
                End If
            Else

                Dim i As Int32 = aIndiIdK.IndexOf(sIndi)
                If i > -1 Then
                    s = aIndiDatK(i).Replace("¤", " ")
                End If
            End If
            sOutHwc = " [" & s & "]"
        Else
            sOutHwc = ""
        End If
        Return sOutHwc
    End Function

    Public Sub SetColorItem()
        Dim idx As Int32              ' aux Index
        Dim sLi As String
        Dim sEv1 As String            'Event bei TIT1
        Dim iHwc As Byte = 0          ' Anzahl zutreffende HWC-Pruefungen
        Dim sTagLst As String = "" 'MÖGLICHE Events zu sDate(1, iShowD)
        Dim sTyp As String = ""    ' eventuell "2 TYPE Paarungen
        Dim boMatch As Boolean = True
        Dim boTit2 As Boolean = True
        ' sReg is the pair's check code, and each code decides which event lines count in each
        ' list.
        Dim sReg As String = sDateChk(0, iShowD)
        Dim sTit2 As String = sDateChk(1, iShowD)
        Dim iIdx(1) As Int32
        ' Every line starts at color 0; later steps set 1 or 2 only at the indices they match.
        aColD1.Clear()
        aColD2.Clear()
        For idx = 0 To lstDate1.Items.Count - 1
            aColD1.Add(0)
        Next
        For idx = 0 To lstDate2.Items.Count - 1
            aColD2.Add(0)
        Next
        Dim nix8 As Byte
        ' set Linecolor of Date
        idx = 2
        ' Scans lstDate1 from the third line until the first matching event yields a "2 DATE"
        ' line; GetIdxDate clears boMatch when it finds one.
        Do While idx < lstDate1.Items.Count AndAlso boMatch
            sLi = lstDate1.Items.Item(idx).ToString

            ' Only level-1 lines, whose text starts with "1", are checked for events.
            If sLi(0) = "1" Then
                sEv1 = Base.GetTag(sLi)
                Select Case sEv1
                    Case "BIRT"
                        ' After GetIdxDate, idx points one past the found DATE line, so idx - 1 is
                        ' the date line's index, kept for scrolling.
                        If Array.IndexOf({"10", "11", "12", "13", "15", "20", "21", "30", "31", "38", "41"}, sReg) >= 0 Then GetIdxDate("1", idx, boMatch) : iIdx(0) = idx - 1
                    Case "CHR"
                        If Array.IndexOf({"26", "35", "10", "11", "12", "13", "15", "20", "21", "30", "31", "41"}, sReg) >= 0 Then GetIdxDate("1", idx, boMatch) : iIdx(0) = idx - 1
                    Case "DEAT"
                        If Array.IndexOf({"14", "32", "33", "39", "40"}, sReg) >= 0 Then GetIdxDate("1", idx, boMatch) : iIdx(0) = idx - 1
                    Case "BURI"
                        If Array.IndexOf({"25", "49", "14", "32", "33", "39", "40"}, sReg) >= 0 Then GetIdxDate("1", idx, boMatch) : iIdx(0) = idx - 1
                    Case "DIV"
                        If Array.IndexOf({"45"}, sReg) >= 0 Then GetIdxDate("1", idx, boMatch) : iIdx(0) = idx - 1
                End Select
            End If
            idx += 1
        Loop
        If Array.IndexOf({"46", "47"}, sReg) >= 0 Then
            ' sTagLst is the event tag quoted in the title text; for codes 15, 38 and 39 it may
            ' also carry a " - " type suffix.
            sTagLst = GetEventTag(sTit2, """ E")
        ElseIf Array.IndexOf({"15", "38", "39"}, sReg) >= 0 Then
            If sReg = "15" Then
                sTagLst = GetEventTag(sTit2, "< ")
            Else
                sTagLst = GetEventTag(sTit2, """ E")
            End If
            Dim iTT As Int32 = sTagLst.IndexOf(" - ")
            If iTT > -1 Then
                ' From "EVEN - Census", iTT points at " - ", so sTyp becomes "2 TYPE Census" and
                ' sTagLst becomes "EVEN".
                sTyp = "2 TYPE" & sTagLst.Substring(iTT + 2)
                sTagLst = sTagLst.Substring(0, iTT)
            End If
        ElseIf sReg = "45" Then
            sTagLst = "DIV"
        ElseIf Array.IndexOf({"90", "91", "92", "93"}, sReg) >= 0 Then
            sTagLst = GetEventTag(sTit2, """ ")
        ElseIf Array.IndexOf({"50", "53", "54"}, sReg) >= 0 Then
            sTagLst = GetEventTag(sTit2, """ ")
        End If
        idx = 2
        ' The second scan stops once boTit2 turns False, that is, when a DATE line has been
        ' marked, except where codes 45 to 47 reset it.
        Do While idx < lstDate2.Items.Count AndAlso boTit2
            sLi = lstDate2.Items.Item(idx).ToString
            If sLi(0) = "1" Then
                sEv1 = Base.GetTag(sLi)
                If (sEv1 = "BIRT" AndAlso Array.IndexOf({"10", "11", "12", "14", "21", "26", "32", "35"}, sReg) >= 0) OrElse
                   (sEv1 = "CHR" AndAlso Array.IndexOf({"33", "10", "11", "12", "14", "21", "26", "32", "35"}, sReg) >= 0) OrElse
                   (sEv1 = "DEAT" AndAlso Array.IndexOf({"20", "25", "30", "40", "49"}, sReg) >= 0) OrElse
                   (sEv1 = "BURI" AndAlso Array.IndexOf({"20", "25", "30", "40", "49"}, sReg) >= 0) OrElse
                   (sEv1 = "MARR" AndAlso Array.IndexOf({"13", "31", "40", "41"}, sReg) >= 0) OrElse
                   (sEv1 = "DIV" AndAlso Array.IndexOf({"45"}, sReg) >= 0) Then
                    ' Fixed event and code combinations mark their DATE line first; the Select
                    ' below only runs for lines these combinations do not cover.
                    GetIdxDate("2", idx, boTit2)
                Else
                    Select Case sReg
                        ' Vorfilter
                        ' Ereigniscodes 46,47 in Titelzeile 2 nur Event - oder MARR - Anteil
                        Case "45", "46", "47"
                            ' sTagLst bereitgestellt
                            If sEv1 = "MARR" OrElse sEv1 = sTagLst Then
                                GetIdxDate("2", idx, boTit2)
                                ' Stepping back one line lets the loop's increment land just after
                                ' the found DATE line, so the next event is checked too.
                                idx -= 1
                            End If
                            If Not boTit2 Then
                                iHwc += 1
                            End If
                            ' For codes 45 to 47 the scan goes on after each found date and stops
                            ' only after the second, for example the event and the MARR date.
                            boTit2 = iHwc <> 2 'MassPerson
                        ' nur Event, alles andere zeilenweise
                        Case "15", "38", "39"
                            If sTyp.Length > 0 Then
                                If sEv1 = sTagLst Then
                                    idx += 1
                                    ' Moves past the event's level-2 lines up to and including its
                                    ' "2 TYPE" line; the match needs that line to equal sTyp
                                    ' exactly.
                                    GetIdxTagType(lstDate2, idx)
                                    If lstDate2.Items.Item(idx - 1).ToString = sTyp Then
                                        ' Stepping back to the TYPE line makes GetIdxDate look for
                                        ' the DATE line among the lines after it.
                                        idx -= 1
                                        GetIdxDate("2", idx, boTit2)
                                    End If
                                End If
                            Else
                                If sEv1 = sTagLst Then
                                    GetIdxDate("2", idx, boTit2)
                                End If
                            End If
                            ' Event oder nur bestimmtes Fragment
                        Case "50"
                            If sEv1 = "BIRT" Then
                                If sTagLst = "*" Then
                                    ' For code 50 the event line itself gets color 2, and so does
                                    ' its date. The literal True passed ByRef is a temporary, so
                                    ' boTit2 is left unchanged and the scan continues.
                                    aColD2(idx) = 2
                                    GetIdxDate("2", idx, True, 2)
                                End If
                            ElseIf sEv1 = "CHR" Then
                                If sTagLst = "~" Then
                                    aColD2(idx) = 2
                                    GetIdxDate("2", idx, True, 2)
                                End If
                            ElseIf sEv1 = "DEAT" Then
                                If sTagLst = "+" Then
                                    aColD2(idx) = 2
                                    GetIdxDate("2", idx, True, 2)
                                End If
                            ElseIf sEv1 = "BURI" Then
                                If sTagLst = "=" Then
                                    aColD2(idx) = 2
                                    GetIdxDate("2", idx, True, 2)
                                End If
                            End If
                        Case "53", "54"
                            If sEv1 = "BIRT" Then
                                ' Codes 53 to 56 color only the matching event line with 1 and
                                ' never touch boTit2, so the whole list is scanned.
                                If sTagLst.IndexOf("*") > -1 Then aColD2(idx) = 1
                            ElseIf sEv1 = "CHR" Then
                                If sTagLst.IndexOf("~") > -1 Then aColD2(idx) = 1
                            ElseIf sEv1 = "DEAT" Then
                                If sTagLst.IndexOf("+") > -1 Then aColD2(idx) = 1
                            ElseIf sEv1 = "BURI" Then
                                If sTagLst.IndexOf("=") > -1 Then aColD2(idx) = 1
                            End If
                        Case "55"
                            If sEv1 = "MARR" Then aColD2(idx) = 1
                        Case "56"
                            If sEv1 = "DIV" Then aColD2(idx) = 1
                        Case "90", "91", "92", "93"
                            If sEv1 = sTagLst Then
                                GetIdxDate("2", idx, boTit2)
                            End If
                    End Select
                End If
            End If
            idx += 1
        Loop
        ' The loop leaves idx two past the last line it handled, so idx - 2 is taken as the second
        ' list's anchor line.
        iIdx(1) = idx - 2
        nix8 = CByte(Math.Min(5, Math.Min(iIdx(0), iIdx(1))))
        If iIdx(0) > nix8 Then
            ' lstDate1 >=5
            If iIdx(1) > nix8 Then
                ' lstDate2 >=5
                lstDate1.TopIndex = Math.Max(0, iIdx(0) - nix8)
                lstDate2.TopIndex = Math.Max(0, iIdx(1) - nix8)
            Else
                lstDate1.TopIndex = iIdx(0) - iIdx(1)
            End If
        Else
            ' lstDate1 <5
            If iIdx(1) > nix8 Then
                lstDate2.TopIndex = iIdx(1) - iIdx(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds sSplit, skips two characters from its start, then returns the text inside the next
    ''' quoted word. From `a" Ev "TAG" x` with `" E` the result is TAG; it returns an empty string
    ''' when any marker is missing.
    ''' </summary>
    Private Function GetEventTag(sTxt As String, sSplit As String) As String
        Dim sTag As String = ""
        Dim sRest As String
        Dim i As Int32
        i = sTxt.IndexOf(sSplit)
        If i > -1 Then
            sRest = sTxt.Substring(i + 2)
            i = sRest.IndexOf(" """)
            If i > -1 Then
                sRest = sRest.Substring(i + 2)
                i = sRest.IndexOf("""")
                If i > -1 Then
                    sTag = sRest.Substring(0, i)
                End If
            End If
        End If
        Return sTag
    End Function

    ''' <summary>
    ''' idx is advanced past the searched lines (ByRef) and boNoFnd ends False when a "2 DATE" line
    ''' was colored with iCol.
    ''' </summary>
    Private Sub GetIdxDate(typ As Char, ByRef idx As Int32, ByRef boNoFnd As Boolean, Optional iCol As Int32 = 1)
        'boNoFnd: False:Found
        Dim s As String = ""
        Dim i As Int32 = idx : idx += 1
        boNoFnd = True
        If CStr(typ) = "1" Then
            GetIdxTagDate(lstDate1, aColD1, idx, boNoFnd, iCol)
            ' A BIRT without its own date falls back to the first following "1 CHR" line, and a
            ' DEAT falls back to "1 BURI", and takes that line's date.
            If boNoFnd Then 'und noch 
                If lstDate1.Items.Item(i).ToString.StartsWith("1 BIRT") Then
                    s = "1 CHR"
                ElseIf lstDate1.Items.Item(i).ToString.StartsWith("1 DEAT") Then
                    s = "1 BURI"
                End If
                If s.Length > 0 Then
                    For ii = idx To lstDate1.Items.Count - 1
                        If lstDate1.Items.Item(ii).ToString.StartsWith(s) Then
                            idx = ii + 1
                            GetIdxTagDate(lstDate1, aColD1, idx, boNoFnd, iCol)
                            Exit Sub
                        End If
                    Next
                End If
            End If
        Else
            GetIdxTagDate(lstDate2, aColD2, idx, boNoFnd, iCol)
            If boNoFnd Then 'und noch
                If lstDate2.Items.Item(i).ToString.StartsWith("1 BIRT") Then
                    s = "1 CHR"
                ElseIf lstDate2.Items.Item(i).ToString.StartsWith("1 DEAT") Then
                    s = "1 BURI"
                End If
                If s.Length > 0 Then
                    For ii = idx To lstDate2.Items.Count - 1
                        If lstDate2.Items.Item(ii).ToString.StartsWith(s) Then
                            idx = ii + 1
                            GetIdxTagDate(lstDate2, aColD2, idx, boNoFnd, iCol)
                            Exit Sub
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub GetIdxTagDate(ByRef lstDate As ListBox, ByRef aColD As ArrayList, ByRef idx As Int32, ByRef boNoFnd As Boolean, Optional iCol As Int32 = 1)

        ' Walks only the level-2 and deeper lines under the event (first character "2" or higher)
        ' and stops at the next level-1 line, the list end, or the first DATE line, leaving idx
        ' one past it.
        Do While boNoFnd AndAlso idx < lstDate.Items.Count AndAlso lstDate.Items.Item(idx).ToString().Chars(0) >= "2"
            If lstDate.Items.Item(idx).ToString().StartsWith("2 DATE") Then
                aColD(idx) = iCol
                boNoFnd = False
            End If
            idx += 1
        Loop
    End Sub

    Private Sub GetIdxTagType(ByRef lstDate As ListBox, ByRef idx As Int32)
        Dim boTit As Boolean = True
        ' Leaves idx one past the first "2 TYPE" line, or at the first line that is not level 2 or
        ' deeper.
        Do While boTit AndAlso idx < lstDate.Items.Count AndAlso lstDate.Items.Item(idx).ToString().Chars(0) >= "2"
            If lstDate.Items.Item(idx).ToString().StartsWith("2 TYPE") Then
                boTit = False
            End If
            idx += 1
        Loop
    End Sub

    ''' <summary>
    ''' Builds two lookup keys for a record pair, one for each order (A¤B and B¤A), so a stored pair
    ''' matches whichever way round it is found.
    ''' </summary>
    Public Sub BuildNoDupPair(i1 As Int32, i2 As Int32, ByRef sN1 As String, ByRef sN2 As String)
        Dim sPers1 As String
        Dim sPers2 As String
        sN1 = ""
        sN2 = ""
        If rdbFileKey1.Checked Then
            sPers1 = sDaI(16, i1)
            sPers2 = sDaI(16, i2)
            ' With file keys selected, a missing key for either record shows a warning and leaves
            ' both outputs empty.
            If sPers1.Length = 0 OrElse sPers2.Length = 0 Then
                MessageBox.Show(lMs(84), lMs(85), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            sPers1 = GetNameData(i1)
            ' GetNameData always returns five ";" separators, so a length below 6 means all six
            ' fields are empty; both outputs then stay empty.
            If sPers1.Length < 6 Then Exit Sub
            sPers2 = GetNameData(i2)
            If sPers2.Length < 6 Then Exit Sub
        End If

        sN1 = sPers1 & "¤" & sPers2
        sN2 = sPers2 & "¤" & sPers1
    End Sub

    Public Function GetNameData(i As Int32) As String
        ' Joins rows 1, 0, 2, 3, 6 and 7 of the record's column with ";" in that order.
        Dim sNDDD As String = sDaI(1, i) & ";" & sDaI(0, i) & ";" & sDaI(2, i) & ";" & sDaI(3, i) & ";" & sDaI(6, i) & ";" & sDaI(7, i)
        Return sNDDD
    End Function

    ''' <summary>
    ''' Steps a font size through bands of 100 × size: increasing 9 gives 900 and returns 10,
    ''' decreasing 11 gives 1100 and returns 10. A size not covered by any band yields 0.
    ''' </summary>
    Public Function NewFontSize(iOldSize As Int32, boInc As Boolean) As Int32
        Dim iRatio As Int32
        If boInc Then
            iRatio = 100 * iOldSize
            If iRatio < 850 Then
                Return 9
            ElseIf iRatio >= 850 AndAlso iRatio <= 949 Then
                Return 10
            ElseIf iRatio >= 950 AndAlso iRatio <= 1049 Then
                Return 11
            ElseIf iRatio > 1050 Then
                Return 12
            End If
        Else
            iRatio = 100 * iOldSize
            If iRatio < 950 Then
                Return 8
            ElseIf iRatio >= 950 AndAlso iRatio <= 1049 Then
                Return 9
            ElseIf iRatio >= 1050 AndAlso iRatio <= 1150 Then
                Return 10
            ElseIf iRatio > 1150 Then
                Return 11
            End If
        End If
        Return 0
    End Function

    Public Sub FileBackup(fina As String)
        ' Any existing .bak is deleted first, because File.Copy without overwrite fails on an
        ' existing target. After the copy the original path no longer exists.
        Dim finao As String = fina & ".bak"
        If File.Exists(fina) Then
            If File.Exists(finao) Then
                DeleteFile(finao, "FileBackup")
            End If
            File.Copy(fina, finao)
            DeleteFile(fina, "FileBackup")
        End If
    End Sub

    Public Sub PrepDateListe()
        Dim i As Int32
        Dim ib As Int32
        VisibilityOfDateButtons()
        lblZielDate.Text = lMs(35) & "<" & iAnzD + 1
        iRecId2 = iRecId
        arrDate.Clear()
        ' Both ids of each of the iAnzD pairs are collected.
        For i = 0 To iAnzD - 1
            arrDate.Add(iDate(0, i))
            arrDate.Add(iDate(1, i))
        Next
        If arrDate.Count > 1 Then
            ' Sorting puts duplicates next to each other, so one pass removes them: pairs (5,3)
            ' and (3,8) give 3,3,5,8 and then 3,5,8.
            arrDate.Sort()
            ib = arrDate.Item(0)
            i = 1
            Do While i < arrDate.Count
                If ib = arrDate.Item(i) Then
                    arrDate.RemoveAt(i)
                Else
                    ib = arrDate.Item(i)
                    i += 1
                End If
            Loop
        End If
        ' One sDate row per unique id, in arrDate order, which WriteOutLst later resolves with
        ' IndexOf.
        ReDim sDate(0, arrDate.Count - 1)
        Ged.ReadGedDataDate()
        iShowD = 0
        WriteOutLst()
    End Sub

    Public Sub InitTabList()
        ' With no pairs both views are cleared; the target label is updated in every case.
        If iAnzD = 0 Then
            lstDate1.Items.Clear()
            lstDate2.Items.Clear()
            lblDate.Text = ""
            txtZielDat.Text = ""
            VisibilityOfDateButtons()
        End If
        lblZielDate.Text = lMs(35) & "<" & iAnzD + 1
    End Sub

    Public Function Is_NotConxLine(sTxt As String) As Boolean
        ' Looks at characters 2 to 5, so "2 CONT text" counts as a continuation line; the input
        ' must be at least six characters long.
        Return 0 > Array.IndexOf({"CONC", "CONT"}, sTxt.Substring(2, 4))
    End Function

    Public Function Is_PointerLine(sTxt As String) As Boolean
        ' 0 CastCode Pl23-An
        ' 1 CastCode Wo23-Hie  2-1 @<<<Location (Plural)>>>@
        Dim ii As Int32
        Dim bo As Boolean = False
        ' True only when the text holds at least two "@" characters, as a pointer like "@I12@"
        ' does.
        ii = sTxt.IndexOf("@")
        If ii > -1 Then
            If sTxt.LastIndexOf("@") > ii Then
                bo = sTxt.LastIndexOf("@") > ii
            End If
        End If
        Return bo
    End Function

    Public Sub Arr2ArrList(sArrO() As String, ByRef aArr1 As ArrayList, ByRef aArr2 As ArrayList, cSep As Char)
        Dim ii As Int32
        Dim sIt() As String     ' sa1(1)::LocationKey, GedcomLocation; sa1(2)::TransLocation
        aArr1.Clear()
        aArr2.Clear()
        ' Each entry must contain cSep; the part before it goes to aArr1 and the next part to
        ' aArr2 at the same index, and any further parts are ignored.
        For ii = 0 To sArrO.GetUpperBound(0)
            sIt = sArrO(ii).Split(cSep)
            aArr1.Add(sIt(0))
            aArr2.Add(sIt(1))
        Next
    End Sub

    Public Sub DeleteFile(sFiNa As String, sMod As String)
        Dim boRetry As Boolean
        ' Repeats the delete until it succeeds; choosing Cancel in the error dialog ends the whole
        ' application through End.
        Do
            boRetry = False
            Try
                File.Delete(sFiNa)
            Catch ex As Exception
                Select Case MessageBox.Show(Base.InsDat(lMb(6), sMod, sFiNa, "", "") & ex.Message & lMb(7) & lMb(8), lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                    Case Windows.Forms.DialogResult.Cancel
                        End
                    Case Else
                        boRetry = True
                End Select
            End Try
        Loop While boRetry
    End Sub
End Class
