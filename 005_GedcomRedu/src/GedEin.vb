''' <summary>
''' Reads the GEDCOM profile (.gxpd) and the GEDCOM file into GedRed's tables, and owns the log file.
''' Table layout (one column per INDI in file order, one per FAM in file order):
''' sDaI: 0 given names, 1 surname, 2 sex, 3-5 birth date/place/source, 6-8 christening, 9-11 death,
'''   12-14 burial, 15 call name, 16 religion, 17 note text, 18 living place, 19 title, 20 home place,
'''   21 education, 22 occupation, 23 married name, 24 cause of death, 25 event places (¤), 26 ID,
'''   27-32 IDs of _LOC, NOTE, OBJE, REPO, SOUR, ASSO (;), 33 FAMC ID, 34-36 birth date yyyy.mm.dd,
'''   place, source, 37-39 the same for death, 40-42 for the first marriage, 43 FAMS IDs (;),
'''   44 parents, 45 children, 46 partners (person indexes, ;).
''' iDaI: 0 birth year, 1 death year, 2 year of the latest dated event, 3 status (GedRed.satYes).
''' boDaI: 1 selected, 2/3 birth/death dates protected, 4 death known.  bDaI(0): protection reason + 1.
''' sDaF: 0-2 marriage date/place/source, 3 marriage yyyy.mm.dd, 4 residence place, 5 event places (¤),
'''   6 ID, 7-12 IDs of _LOC, NOTE, OBJE, REPO, SOUR, ASSO (;), 13 members (spouses and children, ¤),
'''   14 children (¤).
''' iDaF: 0 marriage year, 1 husband index + 1, 2 wife index + 1, 3 status.  boDaF: 0 selected,
'''   1 members missing, 4 marriage date protected.
''' </summary>
Public Class GedEin
    ''' <summary>
    ''' GetGedData writes to this shared log without checking it, so the writer must be open before
    ''' GetGedData is called.
    ''' </summary>
    Public Shared oLogFile As IO.StreamWriter
    Public Shared sLogFile As String = ""

    ''' <summary>
    ''' aRec holds the lines of each level-0 record, and aTyp holds its type letter at the same
    ''' index. AddRec fills both during reading, and GetGedData's second pass consumes them.
    ''' </summary>
    Private ReadOnly aRec As New List(Of String())
    Private ReadOnly aTyp As New List(Of Char)
    Private sHeimTag As String = ""          ' profile: level-1 tag of the home place (Heimatort), methods 3-5 the EVEN/FACT value or TYPE
    Private boHeimPlac As Boolean            ' profile: home place in its "2 PLAC" line
    Private sLivTag As String = "1 RESI"     ' profile: level-1 tag of the living place
    Private boLivPlac As Boolean = True      ' profile: living place in its "2 PLAC" line
    Private bHeimMeth, bLivMeth As Integer   ' profile: method (grpBueOrtMeth, grpLebOrtMeth) of sHeimTag, sLivTag; 0 the tag
    Private sElKi() As String = {"", "", "", ""} ' profile: further PEDI terms adopted, birth, uncertain, foster (txtElKiBez)
    ''' <summary>
    ''' Keys have the form "personIndex&gt;familyIndex", the same form that LinkRelatives builds
    ''' when it skips a child link.
    ''' </summary>
    Private ReadOnly aNoLink As New HashSet(Of String)  ' "child>family" links whose PEDI the parent options leave out

#Region "Profil"
    ''' <summary>
    ''' Reads the profile named in GedRed.sGxpdFiNa. A profile without grpSpezDef is refused.
    ''' An old profile is handed to BRITETIX-GedcomProfil.exe for conversion first.
    ''' </summary>
    Public Function ReadGxpdData() As Boolean
        Dim sBuf As String, s1 As String = "", s2 As String = ""
        Dim boSpez As Boolean = False, sSpez As String = "0000000", bMeth As Integer = 0, sRelaMeth As String = "0000"
        If Not IO.File.Exists(GedRed.sGxpdFiNa) Then Return False
        ' boOld starts from the file's last-save age and is widened below by the version found on
        ' the profile's first line.
        Dim boOld As Boolean = GedRed.Base.IsLastSaveOlderThan(360, GedRed.sGxpdFiNa)
        ' All profile-driven settings are reset first, so keys missing from this profile do not
        ' keep the values of a previously read one.
        GedRed.sChr(0) = "1 CHR" : GedRed.sChr(1) = "1 BAPM"
        GedRed.sAssoTag = "ASSO" : GedRed.bAssoMeth = 0 : GedRed.sRelaRole = " RELA" : GedRed.boAlia = False
        GedRed.boDsSpDef = False : GedRed.sSkipTransCode = "" : GedRed.boDsSp3 = False
        sHeimTag = "" : boHeimPlac = False : sLivTag = "1 RESI" : boLivPlac = True : bHeimMeth = 0 : bLivMeth = 0 : sElKi = New String() {"", "", "", ""}
        Dim oFiR As New IO.StreamReader(GedRed.sGxpdFiNa, System.Text.Encoding.UTF8)
        sBuf = oFiR.ReadLine
        If sBuf Is Nothing Then
            oFiR.Close()
            MessageBox.Show(GedRed.Base.InsDat(GedRed.lMb(20), "gxpd"), GedRed.Base.InsDat(GedRed.lMb(17), "gxpd"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' The last space-separated word of the first line, padded to six characters, is compared
        ' as a string with "3.3.1 ". For example, "3.2.9" becomes "3.2.9 ", which is smaller, so
        ' the profile counts as old.
        boOld = boOld OrElse "3.3.1 " > sBuf.Substring(1 + sBuf.LastIndexOf(" ")).PadRight(6)
        Do Until sBuf Is Nothing
            If sBuf.Length > 0 AndAlso Not sBuf.StartsWith("//") Then
                GedRed.Base.SplitNameText(s1, s2, sBuf, "="c)
                ' Padding with ";;;;;" gives at least six parts, so a(bMeth - 1) stays in range
                ' for methods 1-5.
                Dim a() As String = (s2 & ";;;;;").Split(";"c)
                Select Case s1
                    ' sSpez is a flag string. Position 0 enables relations, 1 the home place, 2
                    ' the living place, 5 the protection code and 6 the PEDI terms. The flags are
                    ' read when each later key is met, so grpSpezDef must come before those keys
                    ' in the file.
                    Case "grpSpezDef" : boSpez = True : sSpez = s2.PadRight(7, "0"c)
                    ' The method is the position of the first "1" plus one, or 0 if there is none;
                    ' for example, "00100" gives 3. One bMeth serves both groups, so each grp line
                    ' must come before its txt line.
                    Case "grpBueOrtMeth", "grpLebOrtMeth" : bMeth = 1 + s2.IndexOf("1")
                    Case "txtBueOrt"
                        If sSpez(1) = "1"c AndAlso bMeth > 0 AndAlso bMeth < 6 AndAlso a(bMeth - 1) <> "" Then
                            ' Methods 1-2 build a level-1 tag such as "1 RESI", and methods 3-5
                            ' keep the bare value. Methods 1 and 4 take the place from the matched
                            ' line's own value, and the others take it from its PLAC child.
                            sHeimTag = If(bMeth < 3, "1 ", "") & a(bMeth - 1) : boHeimPlac = (bMeth <> 1 AndAlso bMeth <> 4) : bHeimMeth = bMeth
                        End If
                    Case "txtLebOrt"
                        If sSpez(2) = "1"c AndAlso bMeth > 0 AndAlso bMeth < 6 AndAlso a(bMeth - 1) <> "" Then sLivTag = If(bMeth < 3, "1 ", "") & a(bMeth - 1) : boLivPlac = (bMeth <> 1 AndAlso bMeth <> 4) : bLivMeth = bMeth
                    Case "rdbChr"
                        Select Case s2
                            ' "0" makes both christening slots BAPM and "1" makes both CHR. Any
                            ' other value keeps the default, which accepts either tag.
                            Case "0" : GedRed.sChr(0) = "1 BAPM" : GedRed.sChr(1) = "1 BAPM"
                            Case "1" : GedRed.sChr(0) = "1 CHR" : GedRed.sChr(1) = "1 CHR"
                        End Select
                    Case "grpRelaMeth" : sRelaMeth = s2.PadRight(4, "0"c)
                    ' Lowercasing matches the lowercased PEDI in Admit. The "¤¤¤" padding ensures
                    ' four entries, in the order adopted, birth, uncertain, foster.
                    Case "txtElKiBez" : If sSpez(6) = "1"c Then sElKi = (s2.ToLower & "¤¤¤").Split("¤"c)
                    Case "txtRela"
                        If sSpez(0) = "1"c Then
                            GedRed.boAlia = sRelaMeth(3) = "1"c
                            ' The first set flag among the first three of grpRelaMeth picks method
                            ' 1-3, and the fourth flag enables ALIA. This needs grpRelaMeth to be
                            ' read before txtRela.
                            GedRed.bAssoMeth = CByte(If(sRelaMeth(0) = "1"c, 1, If(sRelaMeth(1) = "1"c, 2, If(sRelaMeth(2) = "1"c, 3, 0))))
                            ' Only method 2 replaces the default ASSO tag with the profile's own
                            ' text.
                            If GedRed.bAssoMeth = 2 AndAlso s2 <> "" Then GedRed.sAssoTag = s2
                        End If
                    Case "txtDsSp"
                        If sSpez(5) = "1"c Then
                            GedRed.sSkipTransCode = a(0).Trim
                            ' The protection code is active only when it holds "#", the
                            ' placeholder that ReadIndi replaces with the digits 1-4.
                            GedRed.boDsSp3 = GedRed.sSkipTransCode.IndexOf("#") > -1
                            GedRed.boDsSpDef = GedRed.boDsSp3
                        End If
                End Select
            End If
            sBuf = oFiR.ReadLine
        Loop
        oFiR.Close()
        ' A profile without grpSpezDef is refused even though it was read completely.
        If Not boSpez Then Return False
        GedRed.dGxpdFileTime = IO.File.GetLastWriteTime(GedRed.sGxpdFiNa)
        If boOld Then
            Dim sPgm As String = GedRed.sAppDir & "\BRITETIX-GedcomProfil.exe"
            If IO.File.Exists(sPgm) Then
                Dim p As New Process
                p.StartInfo.FileName = sPgm
                ' The converter gets the quoted profile path, the quoted application directory and
                ' "/o", separated by commas. WaitForExit blocks until it has finished.
                p.StartInfo.Arguments = """" & GedRed.sGxpdFiNa & """,""" & GedRed.sAppDir & "\\"",/o"
                p.Start()
                p.WaitForExit()
            Else
                MessageBox.Show(GedRed.Base.InsDat(GedRed.lMs(37), "BRITETIX-GedcomProfil.exe", GedRed.sGxpdFiNa, GedRed.sAppDir),
                                GedRed.Base.InsDat(GedRed.lMb(21), "gxpd"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        End If
        GedRed.WriteTss(GedRed.Base.InsDat(GedRed.lMs(2), "gxpd"))
        Return True
    End Function
#End Region

#Region "Gedcom lesen"
    ''' <summary>
    ''' Reads GedRed.sGedFiNaO into the tables. Returns False if the file holds no person.
    ''' </summary>
    Public Function GetGedData() As Boolean
        Dim s0 As String, lin As New List(Of String), aTxt As New List(Of String)
        Dim iCnt As Integer = 0
        ' Every collection is emptied, so a second call does not mix records from an earlier file.
        aRec.Clear() : aTyp.Clear() : aNoLink.Clear()
        For Each al As ArrayList In {GedRed.aLoR, GedRed.aNoR, GedRed.aObR, GedRed.aReR, GedRed.aSoR, GedRed.aIndiRec, GedRed.aNoRresn}
            al.Clear()
        Next
        Dim aInR As New ArrayList, aFaR As New ArrayList
        Dim oFiR As New IO.StreamReader(GedRed.sGedFiNaO, If(GedRed.boUtf8RW, System.Text.Encoding.UTF8, System.Text.Encoding.Default))
        GedRed.WriteTss(GedRed.Base.InsDat(GedRed.lMs(44), "1") & " INDI FAM")
        s0 = oFiR.ReadLine
        ' Lines are grouped in one pass. Each level-0 line closes the record collected so far
        ' through AddRec and starts a new one. At end of file the Nothing flushes the last record
        ' and then leaves the loop.
        Do
            If s0 IsNot Nothing Then s0 = s0.Trim
            If s0 Is Nothing OrElse s0.StartsWith("0") Then
                If lin.Count > 0 Then AddRec(lin.ToArray, aInR, aFaR)
                If s0 Is Nothing Then Exit Do
                lin.Clear()
                lin.Add(s0)
            ElseIf s0 Like "# [@_A-Z]*" Then
                If s0.Substring(2).StartsWith("CONC ") AndAlso lin.Count > 0 Then
                    ' CONC text is appended without a space. "2 CONC abc" adds "abc", because the
                    ' first seven characters are "2 CONC ".
                    lin(lin.Count - 1) &= s0.Substring(7)
                Else
                    ' _ASSO is renamed to ASSO, so Links finds both forms with one tag.
                    lin.Add(s0.Replace(" _ASSO ", " ASSO "))
                    ' iCnt counts the lines before this one, so iCnt + 1 is the 1-based file line
                    ' number of the free-text date, padded to width 7.
                    If s0.Substring(2).StartsWith("DATE ") AndAlso GedRed.Base.IsDateFreitext(GedRed.Base.GetMerkmal(s0)) Then aTxt.Add((iCnt + 1).ToString.PadLeft(7) & ": " & GedRed.Base.GetIdNo0(lin(0)) & " -> " & s0)
                End If
            End If
            iCnt += 1
            s0 = oFiR.ReadLine
        Loop
        oFiR.Close()
        GedRed.iCntGed = iCnt
        GedRed.iAnzAr = aRec.Count
        GedRed.iAnzI = aInR.Count : GedRed.iAnzF = aFaR.Count
        GedRed.iRecId = aInR.Count : GedRed.iRecFd = aFaR.Count
        GedRed.iAnzLr = GedRed.aLoR.Count : GedRed.iAnzNr = GedRed.aNoR.Count : GedRed.iAnzOr = GedRed.aObR.Count
        GedRed.iAnzRr = GedRed.aReR.Count : GedRed.iAnzSr = GedRed.aSoR.Count
        ' Without an INDI record, the tables are neither resized nor filled.
        If aInR.Count = 0 Then Return False

        ' nF is at least 0, so the family arrays always get one column. iRecFd stays 0 in that
        ' case, so LinkRelatives visits no family.
        Dim nI As Integer = aInR.Count - 1, nF As Integer = Math.Max(0, aFaR.Count - 1)
        ReDim GedRed.sDaI(GedRed.bsDaI, nI), GedRed.iDaI(3, nI), GedRed.bDaI(4, nI), GedRed.boDaI(4, nI), GedRed.sZusIF(3, nI)
        ReDim GedRed.sDaF(GedRed.bsDaF, nF), GedRed.iDaF(3, nF), GedRed.bDaF(2, nF), GedRed.boDaF(4, nF)
        ReDim GedRed.sLoRc(3, Math.Max(0, GedRed.iAnzLr - 1)), GedRed.sNoRc(0, Math.Max(0, GedRed.iAnzNr - 1)), GedRed.sObRc(1, Math.Max(0, GedRed.iAnzOr - 1))
        ReDim GedRed.sReRc(0, Math.Max(0, GedRed.iAnzRr - 1)), GedRed.sSoRc(3, Math.Max(0, GedRed.iAnzSr - 1))
        ' Every string cell is set to "", because ReDim leaves Nothing and the readers compare and
        ' concatenate with "".
        For i As Integer = 0 To nI : For k As Integer = 0 To GedRed.bsDaI : GedRed.sDaI(k, i) = "" : Next : For k As Integer = 0 To 3 : GedRed.sZusIF(k, i) = "" : Next : Next
        For i As Integer = 0 To nF : For k As Integer = 0 To GedRed.bsDaF : GedRed.sDaF(k, i) = "" : Next : Next
        ' Copies of the ID lists are handed to PrepRecIdData before the second pass. The FAM copy
        ' is prepared only when families exist.
        GedRed.aInRso = CType(aInR.Clone, ArrayList) : GedRed.Base.PrepRecIdData(GedRed.aInRso, GedRed.iIndi)
        GedRed.aFaRso = CType(aFaR.Clone, ArrayList)
        If aFaR.Count > 0 Then GedRed.Base.PrepRecIdData(GedRed.aFaRso, GedRed.iFam)

        Dim cI As Integer = 0, cF As Integer = 0, cL As Integer = 0, cN As Integer = 0, cO As Integer = 0, cR As Integer = 0, cS As Integer = 0
        ' Each type has its own counter, so a record's column number is its position among the
        ' records of that type in file order, which matches the ID lists built by AddRec.
        For r As Integer = 0 To aRec.Count - 1
            Select Case aTyp(r)
                Case "I"c : ReadIndi(aRec(r), cI) : cI += 1
                Case "F"c : ReadFam(aRec(r), cF) : cF += 1
                Case "L"c : GedRed.sLoRc(0, cL) = Links(aRec(r), "_LOC") : GedRed.sLoRc(1, cL) = Links(aRec(r), "OBJE") : GedRed.sLoRc(2, cL) = Links(aRec(r), "SOUR") : GedRed.sLoRc(3, cL) = Links(aRec(r), "NOTE") : cL += 1
                Case "N"c : GedRed.sNoRc(0, cN) = Links(aRec(r), "SOUR") : cN += 1
                Case "O"c : GedRed.sObRc(0, cO) = Links(aRec(r), "NOTE") : GedRed.sObRc(1, cO) = Links(aRec(r), "SOUR") : cO += 1
                Case "R"c : GedRed.sReRc(0, cR) = Links(aRec(r), "NOTE") : cR += 1
                Case "S"c : GedRed.sSoRc(0, cS) = Links(aRec(r), "NOTE") : GedRed.sSoRc(1, cS) = Links(aRec(r), "OBJE") : GedRed.sSoRc(2, cS) = Links(aRec(r), "REPO") : GedRed.sSoRc(3, cS) = Links(aRec(r), "_LOC") : cS += 1
            End Select
        Next
        ' Relatives are linked only after all persons and families are read, because LinkRelatives
        ' needs the spouse and child columns from ReadFam and the exclusions from ReadIndi.
        LinkRelatives()
        oLogFile.WriteLine(CStr(Now) & ": " & GedRed.Base.InsDat(GedRed.lMs(43), "INDI, FAM"))
        oLogFile.WriteLine(" INDI: " & GedRed.iRecId & ", FAM: " & GedRed.iRecFd)
        If GedRed.chkDateListTxt.Checked AndAlso aTxt.Count > 0 Then
            oLogFile.WriteLine(GedRed.lMb(55) & "-".PadRight(57, "-"c))
            For Each s As String In aTxt : oLogFile.WriteLine(s) : Next
            oLogFile.WriteLine(GedRed.Base.InsDat(GedRed.lMb(50), CStr(aTxt.Count)))
        End If
        Return True
    End Function

    ' Sorts a record by its type; the index lists keep file order, as GedAus counts them.
    Private Sub AddRec(r() As String, aInR As ArrayList, aFaR As ArrayList)
        Dim sId As String = GedRed.Base.GetIdNo0(r(0))
        Dim c As Char = "X"c
        ' Records of any other type, such as the header, stay in aRec as "X" and are ignored by
        ' the second pass.
        If r(0) Like "0 @*@ INDI*" Then
            c = "I"c : aInR.Add(sId) : GedRed.aIndiRec.Add(Join(r, "¤"))
        ElseIf r(0) Like "0 @*@ FAM*" Then
            c = "F"c : aFaR.Add(sId)
        ElseIf r(0) Like "0 @*@ NOTE*" OrElse r(0) Like "0 @*@ SNOTE*" Then
            ' With boResnNote, a NOTE whose head contains "NOTE ~" is only listed in aNoRresn. The
            ' early Return keeps it out of aRec, so the count of "N" entries still equals
            ' aNoR.Count.
            If GedRed.boResnNote AndAlso r(0).IndexOf("NOTE ~") > 0 Then GedRed.aNoRresn.Add(sId) : Return
            c = "N"c : GedRed.aNoR.Add(sId)
        ElseIf r(0) Like "0 @*@ SOUR*" Then
            c = "S"c : GedRed.aSoR.Add(sId)
        ElseIf r(0) Like "0 @*@ OBJE*" Then
            c = "O"c : GedRed.aObR.Add(sId)
        ElseIf r(0) Like "0 @*@ REPO*" Then
            c = "R"c : GedRed.aReR.Add(sId)
        ElseIf r(0) Like "0 @*@ _LOC*" Then
            c = "L"c : GedRed.aLoR.Add(sId)
        End If
        aRec.Add(r) : aTyp.Add(c)
    End Sub

    ' IDs of all links "n TAG @X@" in the record, joined by ";".
    Private Function Links(r() As String, sTag As String) As String
        Dim s As String = ""
        ' Substring(2) drops the level, so pointers at any level count. The line must end with
        ' "@": "1 SOUR @S12@" gives its ID and "1 SOUR text" gives nothing. The result is, for
        ' example, "S1;S2", or "" when there is none.
        For i As Integer = 1 To r.Length - 1
            Dim t As String = r(i).Substring(2)
            If (t.StartsWith(sTag & " @") OrElse (sTag = "NOTE" AndAlso t.StartsWith("SNOTE @")) OrElse
                (sTag = "ASSO" AndAlso (GedRed.boAlia AndAlso r(i).StartsWith("1 ALIA @") OrElse t.StartsWith(GedRed.sAssoTag & " @")))) AndAlso t.EndsWith("@") Then
                s &= ";" & GedRed.Base.GetIdNo(t)
            End If
        Next
        Return s.TrimStart(";"c)
    End Function

    ' Value lines below line i (higher level), as tag and value pairs.
    Private Function SubVal(r() As String, i As Integer, sTag As String) As String
        ' The scan stops at the first line at the same or a lower level, and only direct children
        ' (level + 1) match. The first match is returned, or "" if there is none. Comparing
        ' characters works because levels are single digits.
        Dim c As Char = r(i)(0)
        For j As Integer = i + 1 To r.Length - 1
            If r(j)(0) <= c Then Exit For
            If r(j).Substring(2).StartsWith(sTag & " ") AndAlso r(j)(0) = ChrW(AscW(c) + 1) Then Return GedRed.Base.GetMerkmal(r(j))
        Next
        Return ""
    End Function

    ' Line i holds a place definition: its level-1 tag (method 0-2), or an EVEN/FACT marked by its value (3) or TYPE (4, 5).
    Private Function IsDef(r() As String, i As Integer, s1 As String, s2 As String, sDef As String, m As Integer) As Boolean
        ' For example, with method 4, "1 EVEN" matches only when its "2 TYPE" child equals sDef,
        ' whatever the event's value is.
        If m < 3 Then Return s1 = sDef
        Return (s1 = "1 EVEN" OrElse s1 = "1 FACT") AndAlso If(m = 3, s2, SubVal(r, i, "TYPE")) = sDef
    End Function

    Private Function Year(sDat As String) As Integer
        ' "1850.07.01" gives 1850. The sDat0 placeholder or a string without four leading digits
        ' gives 0.
        If sDat.Length >= 4 AndAlso IsNumeric(sDat.Substring(0, 4)) Then Return CInt(sDat.Substring(0, 4))
        Return 0
    End Function

    Private Function SortDate(sDat As String) As String
        ' The result is yyyy.mm.dd. An empty date or any exception while parsing gives sDat0.
        If sDat = "" Then Return GedRed.sDat0
        Dim boDa As Boolean, bPre As Integer
        Try
            Dim s As String = GedRed.Base.Build1DatePre(sDat, boDa, bPre, GedRed.chkDateInY.Checked)
            If s = GedRed.sDat0 Then Return s
            ' With chkDateInM, a year-only date is moved to mid-year, so "1850.00.00" becomes
            ' "1850.07.01". Without that option it stays "1850.00.00", because the day rule below
            ' is not reached.
            If s.EndsWith(".00.00") Then Return If(GedRed.chkDateInM.Checked, s.Substring(0, 5) & "07.01", s)
            ' With chkDateInD, an unknown day becomes 15, so "1850.03.00" becomes "1850.03.15".
            Return If(GedRed.chkDateInD.Checked AndAlso s.EndsWith(".00"), s.Substring(0, 8) & "15", s)
        Catch ex As Exception
            Return GedRed.sDat0
        End Try
    End Function

    Private Sub ReadIndi(r() As String, n As Integer)
        Dim s1 As String = "", s2 As String = "", boName As Boolean = False
        Dim d() As String = {"", "", ""}
        GedRed.sDaI(26, n) = GedRed.Base.GetIdNo0(r(0))
        For i As Integer = 1 To r.Length - 1
            ' Only level-1 lines are dispatched, and their sub-lines are reached through SubVal.
            If r(i)(0) <> "1"c Then Continue For
            GedRed.Base.SplitTagMerkmal(s1, s2, r(i))
            Dim iEv As Integer = -1
            Select Case s1
                Case "1 NAME"
                    ' Only the first NAME sets the names: "Given /Sur/" gives "Given" and "Sur".
                    ' Call name and married name are taken from every NAME, so the last one found
                    ' wins.
                    If Not boName Then
                        boName = True
                        Dim j As Integer = s2.IndexOf("/")
                        GedRed.sDaI(0, n) = If(j < 0, s2, s2.Substring(0, j)).Trim
                        GedRed.sDaI(1, n) = If(j < 0, "", s2.Substring(j + 1).Replace("/", "").Trim)
                    End If
                    If SubVal(r, i, "_RUFNAME") <> "" Then GedRed.sDaI(15, n) = SubVal(r, i, "_RUFNAME")
                    If SubVal(r, i, "_MARNM") <> "" Then GedRed.sDaI(23, n) = SubVal(r, i, "_MARNM")
                Case "1 SEX" : GedRed.sDaI(2, n) = s2.ToUpper
                Case "1 BIRT" : iEv = 3
                Case GedRed.sChr(0), GedRed.sChr(1) : iEv = 6
                ' Death counts as known even without a DATE under DEAT.
                Case "1 DEAT" : iEv = 9 : GedRed.boDaI(4, n) = True : GedRed.sDaI(24, n) = SubVal(r, i, "CAUS")
                Case "1 BURI", "1 CREM" : iEv = 12
                Case "1 _RUFNAME" : GedRed.sDaI(15, n) = s2
                Case "1 RELI" : GedRed.sDaI(16, n) = s2
                ' Inline note texts are collected with "¤" between them. Pointer notes are left to
                ' Links.
                Case "1 NOTE" : If Not s2.StartsWith("@") Then GedRed.sDaI(17, n) &= If(GedRed.sDaI(17, n) = "", "", "¤") & s2
                Case "1 TITL" : GedRed.sDaI(19, n) = s2
                Case "1 EDUC" : GedRed.sDaI(21, n) = s2
                Case "1 OCCU" : GedRed.sDaI(22, n) &= If(GedRed.sDaI(22, n) = "", "", "¤") & s2
                Case "1 _MARNM" : GedRed.sDaI(23, n) = s2
                Case "1 FAMC"
                    If GedRed.sDaI(33, n) = "" Then GedRed.sDaI(33, n) = s2
                    ' An excluded PEDI records the person and family index pair, and LinkRelatives
                    ' then skips that child link in both directions.
                    If Not Admit(SubVal(r, i, "PEDI")) Then aNoLink.Add(n & ">" & GedRed.FindIndexOf("F"c, s2))
                Case "1 FAMS" : GedRed.sDaI(43, n) &= If(GedRed.sDaI(43, n) = "", "", ";") & s2
            End Select
            ' The home place is overwritten by each matching line. The living place keeps the
            ' first non-empty match.
            If IsDef(r, i, s1, s2, sHeimTag, bHeimMeth) Then GedRed.sDaI(20, n) = If(boHeimPlac, BuildPlac(SubVal(r, i, "PLAC")), s2)
            If IsDef(r, i, s1, s2, sLivTag, bLivMeth) AndAlso GedRed.sDaI(18, n) = "" Then GedRed.sDaI(18, n) = If(boLivPlac, BuildPlac(SubVal(r, i, "PLAC")), s2)
            ' Within each event column the first non-empty value wins, so a second BIRT fills only
            ' what the first one left empty.
            If iEv > 0 Then
                If GedRed.sDaI(iEv, n) = "" Then GedRed.sDaI(iEv, n) = SubVal(r, i, "DATE")
                If GedRed.sDaI(iEv + 1, n) = "" Then GedRed.sDaI(iEv + 1, n) = BuildPlac(SubVal(r, i, "PLAC"))
                If GedRed.sDaI(iEv + 2, n) = "" Then GedRed.sDaI(iEv + 2, n) = SubVal(r, i, "SOUR")
            ElseIf s1 <> "1 NAME" AndAlso SubVal(r, i, "PLAC") <> "" Then
                ' Other places go to the event-place list as residence ("A") for RESI and as event
                ' ("I") otherwise. The tidied return value is not needed here.
                BuildPlac(SubVal(r, i, "PLAC"), If(s1 = "1 RESI", "A"c, "I"c), n)
            End If
            ' Column 2 of iDaI ends as the highest year of any dated level-1 line. Unparseable
            ' dates contribute 0.
            If SubVal(r, i, "DATE") <> "" Then GedRed.iDaI(2, n) = Math.Max(GedRed.iDaI(2, n), Year(SortDate(SubVal(r, i, "DATE"))))
        Next
        ' If any of GedRed.PaFrm's chkTb0-chkTb2 is checked, christening and burial data stand in
        ' for missing birth and death data.
        Dim boTb As Boolean = GedRed.PaFrm.chkTb0.Checked OrElse GedRed.PaFrm.chkTb1.Checked OrElse GedRed.PaFrm.chkTb2.Checked
        For k As Integer = 0 To 1
            Dim b As Integer = 3 + 6 * k                         ' birth 3 (christening 6), death 9 (burial 12)
            ' For example, when k = 0, boTb is set and birth has no date, c becomes 6, so the sort
            ' date comes from the christening.
            Dim c As Integer = If(boTb AndAlso GedRed.sDaI(b, n) = "", b + 3, b)
            GedRed.sDaI(34 + 3 * k, n) = SortDate(GedRed.sDaI(c, n))
            GedRed.sDaI(35 + 3 * k, n) = If(GedRed.sDaI(b + 1, n) = "" AndAlso boTb, GedRed.sDaI(b + 4, n), GedRed.sDaI(b + 1, n))
            GedRed.sDaI(36 + 3 * k, n) = If(GedRed.sDaI(b + 2, n) = "" AndAlso boTb, GedRed.sDaI(b + 5, n), GedRed.sDaI(b + 2, n))
            ' The year falls back to christening or burial whenever the birth or death date is
            ' empty, with or without boTb. For example, no birth date and CHR "12 MAR 1850" gives
            ' 1850.
            GedRed.iDaI(k, n) = Year(SortDate(If(GedRed.sDaI(b, n) = "", GedRed.sDaI(b + 3, n), GedRed.sDaI(b, n))))
        Next
        ' sDat0 marks "no first marriage yet" for LinkRelatives.
        GedRed.sDaI(40, n) = GedRed.sDat0
        GedRed.sDaI(27, n) = Links(r, "_LOC") : GedRed.sDaI(28, n) = Links(r, "NOTE") : GedRed.sDaI(29, n) = Links(r, "OBJE")
        GedRed.sDaI(30, n) = Links(r, "REPO") : GedRed.sDaI(31, n) = Links(r, "SOUR") : GedRed.sDaI(32, n) = Links(r, "ASSO")
        ' special data protection code of the person (profile txtDsSp), e.g. "DS#" found as "DS3"
        If GedRed.boDsSpDef AndAlso GedRed.chkDsIndi.Checked Then
            Dim sRec As String = Join(r, "¤"), p As Integer = GedRed.sSkipTransCode.IndexOf("#")
            ' The digits 1-4 are tried in order, and the first code found in the joined record is
            ' stored.
            For d0 As Integer = 1 To 4
                If sRec.IndexOf(GedRed.sSkipTransCode.Replace("#", CStr(d0))) > -1 Then GedRed.bDaI(1, n) = d0 : Exit For
            Next
        End If
        ReadZus(r, n)
    End Sub

    ' Additional fields (tab "Zusatz"): definition k takes the values of "1 T1 [2 TYPE TT]" / "2 T2" / "3 T3".
    Private Sub ReadZus(r() As String, n As Integer)
        Dim cmb() As ComboBox = {GedRed.cmbAdd1, GedRed.cmbAdd2, GedRed.cmbAdd3, GedRed.cmbAdd4}
        Dim t1() As TextBox = {GedRed.txtAddT11, GedRed.txtAddT21, GedRed.txtAddT31, GedRed.txtAddT41}
        Dim t2() As TextBox = {GedRed.txtAddT12, GedRed.txtAddT22, GedRed.txtAddT32, GedRed.txtAddT42}
        Dim t3() As TextBox = {GedRed.txtAddT13, GedRed.txtAddT23, GedRed.txtAddT33, GedRed.txtAddT43}
        Dim tT() As TextBox = {GedRed.txtAddT1T, GedRed.txtAddT2T, GedRed.txtAddT3T, GedRed.txtAddT4T}
        For k As Integer = 0 To 3
            ' A definition is used only when its combo has a selection past index 0 and its tag
            ' has at least three characters.
            If cmb(k).SelectedIndex < 1 OrElse t1(k).Text.Length < 3 Then Continue For
            Dim s As String = ""
            For i As Integer = 1 To r.Length - 1
                ' chkNoteSel/chkSourSel: a NOTE/SOUR field is searched at every level, under all tags
                Dim boAll As Boolean = (t1(k).Text = "NOTE" AndAlso GedRed.chkNoteSel.Checked) OrElse (t1(k).Text = "SOUR" AndAlso GedRed.chkSourSel.Checked)
                ' The line must be "1 TAG" alone or with a value. With boAll, a line with that tag
                ' at any level also matches.
                If Not (r(i) = "1 " & t1(k).Text OrElse r(i).StartsWith("1 " & t1(k).Text & " ") OrElse boAll AndAlso r(i).Substring(2).StartsWith(t1(k).Text & " ")) Then Continue For
                If tT(k).Text <> "" AndAlso SubVal(r, i, "TYPE") <> tT(k).Text Then Continue For
                ' The value is the line's own value, or that of its direct child t2 when t2 is
                ' given.
                Dim v As String = If(t2(k).Text = "", GedRed.Base.GetMerkmal(r(i)), SubVal(r, i, t2(k).Text))
                If t3(k).Text <> "" Then
                    ' Every "3 T3" line up to the next level-1 line replaces the value, so the
                    ' last one wins.
                    For j As Integer = i + 1 To r.Length - 1
                        If r(j)(0) = "1"c Then Exit For
                        If r(j).StartsWith("3 " & t3(k).Text) Then v = GedRed.Base.GetMerkmal(r(j))
                    Next
                End If
                ' Dates are normalised to sortable yyyy.mm.dd.
                If t2(k).Text = "DATE" OrElse t3(k).Text = "DATE" Then v = SortDate(v)
                If v <> "" Then s &= "¤" & v
            Next
            ' Multiple matches are joined with "¤".
            GedRed.sZusIF(k, n) = s.TrimStart("¤"c)
        Next
    End Sub

    Private Sub ReadFam(r() As String, n As Integer)
        Dim s1 As String = "", s2 As String = ""
        GedRed.sDaF(6, n) = GedRed.Base.GetIdNo0(r(0))
        For i As Integer = 1 To r.Length - 1
            If r(i)(0) <> "1"c Then Continue For
            GedRed.Base.SplitTagMerkmal(s1, s2, r(i))
            Select Case s1
                Case "1 HUSB", "1 WIFE"
                    Dim k As Integer = GedRed.FindIndexOf("I"c, s2)
                    ' Spouse indexes are stored plus one, so 0 means "none". Unresolved IDs (k =
                    ' -1) are skipped. Spouses also enter the i_Kind members column.
                    If k > -1 Then GedRed.iDaF(If(s1 = "1 HUSB", GedRed.i_Mann, GedRed.i_Frau), n) = k + 1
                    If k > -1 Then GedRed.sDaF(GedRed.i_Kind, n) &= If(GedRed.sDaF(GedRed.i_Kind, n) = "", "", "¤") & k
                Case "1 CHIL"
                    Dim k As Integer = GedRed.FindIndexOf("I"c, s2)
                    ' Children go both into the members column and into column bsDaF, which
                    ' LinkRelatives reads.
                    If k > -1 Then GedRed.sDaF(GedRed.i_Kind, n) &= If(GedRed.sDaF(GedRed.i_Kind, n) = "", "", "¤") & k
                    If k > -1 Then GedRed.sDaF(GedRed.bsDaF, n) &= If(GedRed.sDaF(GedRed.bsDaF, n) = "", "", "¤") & k
                Case "1 MARR"
                    ' A later MARR replaces the date, place and source of an earlier one.
                    GedRed.sDaF(0, n) = SubVal(r, i, "DATE") : GedRed.sDaF(1, n) = BuildPlac(SubVal(r, i, "PLAC")) : GedRed.sDaF(2, n) = SubVal(r, i, "SOUR")
                Case "1 RESI" : GedRed.sDaF(4, n) = BuildPlac(SubVal(r, i, "PLAC"), "W"c, n)
                Case Else
                    If SubVal(r, i, "PLAC") <> "" Then BuildPlac(SubVal(r, i, "PLAC"), "F"c, n)
            End Select
        Next
        ' An undated marriage gives sDat0 here and year 0.
        GedRed.sDaF(3, n) = SortDate(GedRed.sDaF(0, n))
        GedRed.iDaF(0, n) = Year(GedRed.sDaF(3, n))
        GedRed.sDaF(7, n) = Links(r, "_LOC") : GedRed.sDaF(8, n) = Links(r, "NOTE") : GedRed.sDaF(9, n) = Links(r, "OBJE")
        GedRed.sDaF(10, n) = Links(r, "REPO") : GedRed.sDaF(11, n) = Links(r, "SOUR") : GedRed.sDaF(12, n) = Links(r, "ASSO")
    End Sub

    ' Parents, children and partners of each person from the families; first marriage per spouse.
    Private Sub LinkRelatives()
        For f As Integer = 0 To GedRed.iRecFd - 1
            ' Subtracting one turns the stored indexes back into 0-based ones, with -1 meaning the
            ' spouse is absent.
            Dim h As Integer = GedRed.iDaF(GedRed.i_Mann, f) - 1, w As Integer = GedRed.iDaF(GedRed.i_Frau, f) - 1
            Dim sKi() As String = If(GedRed.sDaF(GedRed.bsDaF, f) = "", New String() {}, GedRed.sDaF(GedRed.bsDaF, f).Split("¤"c))
            For Each p As Integer In {h, w}
                If p < 0 Then Continue For
                ' q is the other spouse. Add2 ignores repeats, so a couple in several families is
                ' linked once.
                Dim q As Integer = If(p = h, w, h)
                If q > -1 Then Add2(GedRed.i_Ehep, p, q)
                For Each k As String In sKi
                    ' Children whose FAMC PEDI was not admitted are linked neither as child nor as
                    ' parent.
                    If aNoLink.Contains(k & ">" & f) Then Continue For
                    Add2(GedRed.iKind, p, CInt(k)) : Add2(GedRed.i_Ehem, CInt(k), p)
                Next
                ' The first family in file order with a MARR date sets the first marriage. If that
                ' date is unparseable, sDaF(3) is sDat0 and column 40 stays unset, so a later
                ' family can still fill it.
                If GedRed.sDaI(40, p) = GedRed.sDat0 AndAlso GedRed.sDaF(0, f) <> "" Then
                    GedRed.sDaI(40, p) = GedRed.sDaF(3, f) : GedRed.sDaI(41, p) = GedRed.sDaF(1, f) : GedRed.sDaI(42, p) = GedRed.sDaF(2, f)
                End If
            Next
        Next
    End Sub

    ' Parents by FAMC PEDI (each group with the profile's further terms): birth (or none) always; uncertain with chkElternU, else as the
    ' further-parents options (chkNebEltern U/A/P/S, panel enabled) admit.
    Private Function Admit(sPedi As String) As Boolean
        ' Wrapping in ";" makes matches whole terms. An empty PEDI becomes ";;", which the birth
        ' list contains, so a missing PEDI counts as birth. For example, "Adopted" becomes
        ' ";adopted;" and is admitted only when the panel is enabled and chkNebElternA is checked.
        Dim s As String = ";" & sPedi.ToLower & ";", boN As Boolean = GedRed.pnlNebEltern.Enabled
        If (";;birth;biological;biologisch;natural;natürlich;geburt;leiblich;ehelich;" & sElKi(1) & ";").Contains(s) Then Return True
        If (";?;uncertain;unknown;unbekannt;unsicher;challenged;" & sElKi(2) & ";").Contains(s) Then Return GedRed.chkElternU.Checked OrElse boN AndAlso GedRed.chkNebElternU.Checked
        If (";adopted;adoptiert;" & sElKi(0) & ";").Contains(s) Then Return boN AndAlso GedRed.chkNebElternA.Checked
        If (";foster;pflege;" & sElKi(3) & ";").Contains(s) Then Return boN AndAlso GedRed.chkNebElternP.Checked
        ' An unrecognised term, such as "step", is governed by chkNebElternS.
        Return boN AndAlso GedRed.chkNebElternS.Checked
    End Function

    Private Sub Add2(col As Integer, p As Integer, v As Integer)
        Dim s As String = GedRed.sDaI(col, p)
        ' Wrapping in ";" avoids partial matches. With s = "3;12" and v = 1, ";1;" is not found,
        ' so the result is "3;12;1".
        If (";" & s & ";").IndexOf(";" & v & ";") < 0 Then GedRed.sDaI(col, p) = If(s = "", "", s & ";") & v
    End Sub
#End Region

#Region "Hilfen"
    ''' <summary>
    ''' Tidies a place: commas, and with nudAusPlac only its first parts. Types "I"/"F" (event)
    ''' and "A"/"W" (residence) of person/family n also add the place to the event places.
    ''' </summary>
    Public Function BuildPlac(ByVal att As String, Optional ByVal cTyp As Char = "N"c, Optional n As Integer = -1) As String
        ' i1 > 0 means a comma after the first character. A place without such a comma is returned
        ' untidied.
        Dim i1 As Integer = att.IndexOf(",")
        If i1 > 0 Then
            If GedRed.iPlacKomma = 1 Then
                ' iPlacKomma 1 keeps the first part only: "Town, County, Country" gives "Town". A
                ' value of 0 keeps all parts.
                att = att.Substring(0, i1)
            Else
                If GedRed.iPlacKomma > 0 Then att = GedRed.Base.Reduce2Limit(att, CByte(GedRed.iPlacKomma), ","c)
                att = att.TrimEnd.Replace(" ,", ",").TrimEnd(","c)
                ' Empty parts are collapsed and separators normalised. "A ,,B," becomes "A,,B",
                ' then "A,B", then "A, B".
                Do While att.IndexOf(",,") > 0 : att = att.Replace(",,", ",") : Loop
                att = att.Replace(", ", ",").Replace(",", ", ")
            End If
        End If
        ' Only calls with a record index and a non-empty place add to the lists. The default type
        ' "N" just returns the tidied place.
        If n > -1 AndAlso att <> "" Then
            Select Case cTyp
                Case "I"c, "A"c
                    If If(cTyp = "I"c, GedRed.chkOrtEvenI, GedRed.chkOrtResiI).Checked Then GedRed.sDaI(25, n) &= If(GedRed.sDaI(25, n) = "", "", "¤") & att
                Case "F"c, "W"c
                    If If(cTyp = "F"c, GedRed.chkOrtEvenF, GedRed.chkOrtResiF).Checked Then GedRed.sDaF(5, n) &= If(GedRed.sDaF(5, n) = "", "", "¤") & att
            End Select
        End If
        Return att
    End Function

    ''' <summary>
    ''' Writes one log line; i &gt; 0 is a line number of the GEDCOM file (counted in iLogG), else "I:" (kLogG).
    ''' </summary>
    Public Shared Sub LogWrite(ByVal i As Integer, ByVal xref As String, ByVal n As String, ByVal rec As String,
                               ByVal sNam As Object, Optional ByVal c As String = "-")
        Dim s As String = " " & c & "> "
        ' For example, i = 12, xref "@I1@", n "NAME", rec "x" and sNam "" write "12: @I1@ -> NAME
        ' -> x". When i = 0 and rec is empty, the trailing separator is left out.
        n = If(n.Length = 0, "", s & n) & If(i = 0 AndAlso rec.Length = 0, "", s)
        If i > 0 Then
            oLogFile.WriteLine(CStr(i) & ": " & xref & n & rec & CStr(sNam))
            GedRed.iLogG += 1
        Else
            oLogFile.WriteLine("I: " & xref & n & rec & CStr(sNam))
            GedRed.kLogG += 1
        End If
    End Sub
#End Region

End Class
