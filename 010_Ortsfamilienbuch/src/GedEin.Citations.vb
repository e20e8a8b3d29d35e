' Turns GEDCOM source citation blocks held in the line buffer sBuff into output text, together
' with their DATA and DATE substructures. Each routine moves the shared cursor iB forward while
' the next line's level is at least the level it was given. It branches on "level + tag" and hands
' deeper lines to helper parsers; unhandled tags go to SkipLogFile. Citations that point to a
' source record fill the slot array sOutSU, while inline or @VOID@ citations fill sOutSE. The
' slots are cleared before each citation and are read by TransSour2Dat right after its loop, so
' they only ever hold one citation's parts.
Option Explicit On

Imports GemBase
Imports GemBase.OFB

Partial Public Class GedEin

    ''' <summary>
    ''' Set to True once a placeholder marker (sPhS, the source id, sPhS) has been written into the
    ''' output rather than resolved text.
    ''' </summary>
    Private boPhS As Boolean
    ''' <summary>
    ''' Highest sOutSU index that is cleared before a pointer citation is parsed.
    ''' </summary>
    Private bOutSU As Integer
    ''' <summary>
    ''' Base for clearing sOutSE: indexes 0 through bOutSE + 1 are reset, so that array must be at
    ''' least that long.
    ''' </summary>
    Private bOutSE As Integer
    ''' <summary>
    ''' Parts of a pointer citation: 0 page, 1 event/role, 2 data, 3 quality, 4 notes, 5 media.
    ''' </summary>
    Private sOutSU() As String
    ''' <summary>
    ''' Parts of an inline citation: 0 description, 1 text, 2 quality, 3 notes, 4 page and data, 5
    ''' media.
    ''' </summary>
    Private sOutSE() As String
    ''' <summary>
    ''' Column into sSc that picks the opening (row 0) and closing (row 1) strings wrapped around
    ''' pointer citations.
    ''' </summary>
    Private iScSour As Integer

#Region "3 SOUR         Quellenstrukturen"

    ''' <summary>
    ''' cLvl is the level of the citation's child lines, and iB is left on the last line consumed.
    ''' Output is appended to dat, with sT/nam in front and nam2 after the closing wrapper.
    ''' </summary>
    Private Sub GetSubLvlSour(cLvl As Char, sLvl As String, att As String, ByRef iB As Integer,
          sT As String, ByRef dat As String, Optional iRecTyp As Integer = 9, Optional nam As String = "",
          Optional nam2 As String = "")
        'Ausgabe attributeTag, targetP attributeWert, 
        'Nachfrage Zeiger
        '1 PAGE <WHERE_WITHIN_SOURCE>  
        '1 EVEN <EVENT_TYPE_CITED_FROM>  
        '  2 ROLE <ROLE_IN_EVENT>  



        Dim App As Char = Chr(1 + Asc(cLvl))
        Dim AppX As Char = Chr(2 + Asc(cLvl))
        Dim sT1 As String = ""  'Record elementar, in ausgabe alles aufgebaut 
        Dim sTz1 As String = ""
        Dim sT2 As String 'Puffer für weiterbildung


        '<SOURCE_CITATION>. = @<WERT>@
        '  zb <SOURCE_CITATION> = 2 SOUR @S1
        ' drei situationen. 
        '   1. Die Quelle ist erfasst, zsf erfassen 
        '   2. Die quelle ist in einem anderen GEDCOm. Fehler. 
        '   3. Die Quelle ist nicht erfasst, und kann nicht erfasst werden.
        '
        '   Datensatz

        If att.StartsWith("@") AndAlso att <> "@VOID@" Then  'Vorkommen auswerten  '
            'Datensätze (Zeiger) vorhanden

            'Prüfen ob hier wieder abgebrochen werden darf?  
            For i = 0 To bOutSU
                ' Clears the previous citation's parts so that TransSour2Dat only sees this one.
                sOutSU(i) = ""
            Next

            ' Renumbering happens before the id is looked up or stored, so both paths use the new
            ' id.
            If boRenumSour Then att = RenumSourId(att)
            'Doppelte Nummer -> kann existieren. 

            If iRecTyp = 9 Then
                ' Das ist zu elaboriern. 

                sT1 = GetNRSLarrDat(att, "S"c, sT & nam & sSc(0, iScSour))
                ' In list mode, with a ", " separator and no name, the first character of the
                ' resolved text is replaced by a single space.
                If boNORSL_List(3) = True AndAlso sT = ", " AndAlso nam = "" AndAlso sT1.Length > 0 Then
                    dat &= " " & sT1.Substring(1)
                Else
                    dat &= sT1
                End If
                ' Runs after the text is appended, and only on the record-type-9 path.
                GetRecordIds(att) 'Diesen Punkt neu überdenken. 
            Else
                'Markierung aufbewahren, Achtung!!!
                sRecNSRLO &= "¤" & att
                ' IIf evaluates both branches; the result is a single space when list mode is on
                ' and nam is ", ", otherwise nam itself.
                sT1 = CStr(IIf(boNORSL_List(3) AndAlso nam = ", ", " ", nam))
                ' Instead of resolving the source now, a marker sPhS & id & sPhS is written. The
                ' id was also added to sRecNSRLO, separated by "¤", so the marker can be matched
                ' to it later.
                dat &= sT1 & sSc(0, iScSour) & sPhS & att & sPhS
                boPhS = True
                ' Records that this record type carries at least one source citation.
                boTransRec(iRecTyp, 3) = True 'Die Anwesenheit der Quelle vermerken. 
            End If

            ' The guard iB < iBuff - 1 keeps sBuff(iB + 1) in range. Only the first character is
            ' compared, so levels act as single digits, and every buffered line must be non-empty.
            While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
                iB += 1
                ' Splits the line into "level TAG" (sT1) and its value (sTz1). sT1 is reused here,
                ' so the resolved text built above is no longer held.
                SplitTagMerkmal(sT1, sTz1, sBuff(iB))
                Select Case sT1
                    Case cLvl & " PAGE"
                        ' Gathers the value's CONC/CONT continuation lines one level deeper and
                        ' moves iB past them.
                        sT2 = GetConcCont(App, sT1, iB, ", ")
                        If boSsT(4) Then
                            sOutSU(0) &= CStr(IIf(sOutSU(0) = "", sSoTgNam(10), ", ")) & sTz1 & sT2
                        End If
                    Case cLvl & " DATA"
                        sT2 = ""
                        ' In the DATA case, sTz1 is put in front of the helper's result and a
                        ' leading ", " is removed. The label sSoTgNam(8) is added only for the
                        ' first DATA, and every later one joins with ", ". For example, two DATA
                        ' blocks give label+x and then ", y".
                        GetSubLvlData(App, sT1, sT2, iB)
                        If boSsT(55) Then
                            sT2 = sTz1 & sT2
                            If sT2.StartsWith(", ") Then sT2 = sT2.Substring(2)
                            sT2 = CStr(IIf(sOutSU(2) = "", sSoTgNam(8), ", ")) & sT2
                            sOutSU(2) &= CStr(IIf(sT2.StartsWith(", "), "", ", ")) & sT2
                        End If
                    Case cLvl & " NOTE", cLvl & " SNOTE"
                        sT2 = ""
                        ' NOTE and SNOTE use the same routine, with sSoTgNam(9) as label. Doubled
                        ' ", ," produced by empty pieces are folded into one.
                        GetSubLvlNote(App, sT1, sTz1, iB, ", ", sT2, iRecTyp, sSoTgNam(9), "")
                        If boSsT(3) Then
                            sOutSU(4) &= sT2.Replace(", ,", ",")
                        End If
                    Case cLvl & " OBJE"
                        ' For record type 3, media links are handled by GetSubLvlO_LS and do not
                        ' land in a slot. Otherwise the media text is kept only when the
                        ' media-for-sources option is checked.
                        If iRecTyp = 3 Then
                            GetSubLvlO_LS(cLvl, sT1, sTz1, iB, "S"c, iAnzSr)
                        Else
                            sT2 = ""
                            GetSubLvlO_S(cLvl, sT1, sTz1, iB, sT2)
                            ' Text that already begins a new line with "<br>" gets no ", "
                            ' separator.
                            If DfOpt.chkMedSour.Checked AndAlso sT2 <> "" Then
                                sOutSU(5) &= If(sT2.StartsWith("<br>"), "", ", ") & sT2.Replace(", ,", ",")
                            End If
                        End If
                    Case cLvl & " QUAY"
                        ' The quality value is kept only when it is non-empty and quality output
                        ' is enabled.
                        If boSsT(5) AndAlso sTz1.Length > 0 Then
                            sOutSU(3) &= sSoTgNam(11) & sTz1
                        End If
                    Case cLvl & " EVEN"
                        ' EVEN/ROLE is handed on with the parent's sLvl as its path.
                        GetSubLvlEvenSC(App, sLvl, sTz1, iB)
                    Case Else
                        ' Unknown child tags are logged, and SkipLogFile also moves iB over them.
                        SkipLogFile(sT1, iB, sLvl, "")
                End Select
            End While

            ' TransSour2Dat("U") builds the text from the sOutSU slots filled above.
            sT2 = TransSour2Dat("U"c)
            dat &= sT2
            ' The closing wrapper depends on dat as a whole, so it is also added when dat was
            ' already non-empty before this call.
            If dat.Length > 0 Then dat &= sSc(1, iScSour) & nam2

        Else ' excl Value
            ' Inline branch: att is free text or @VOID@, and it becomes the description slot after
            ' removing the @VOID@ literal.
            For i = 0 To bOutSE + 1
                sOutSE(i) = ""
            Next
            sOutSE(0) = att.Replace("@VOID@", "")
            While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
                iB += 1
                SplitTagMerkmal(sT1, sTz1, sBuff(iB))
                Select Case sT1
                    Case cLvl & " CONT"
                        ' Each non-empty CONT line extends the description, joined by "<br>" or ",
                        ' " depending on boMultSouDes.
                        If sTz1.Length > 0 Then sOutSE(0) &= CStr(IIf(boMultSouDes, "<br>", ", ")) & sTz1
                    Case cLvl & " TEXT"
                        ' TEXT continuations use their own join option (boMultSouTxt). When
                        ' enabled, &lt; and &gt; are turned back into angle brackets in both the
                        ' value and its continuation.
                        sT2 = GetConcCont(App, sT1, iB, CStr(IIf(boMultSouTxt, "<br>", ", ")))
                        If boQtxtRestZei Then
                            sTz1 = sTz1.Replace("&lt;", "<").Replace("&gt;", ">")
                            sT2 = sT2.Replace("&lt;", "<").Replace("&gt;", ">")
                        End If
                        If boSsT(6) Then 'SOUR T
                            sOutSE(1) &= CStr(IIf(sOutSE(1) = "", sSoTgNam(12), ", ")) & sTz1 & sT2
                        End If
                    Case cLvl & " NOTE"  '6
                        sT2 = ""
                        GetSubLvlNote(App, sT1, sTz1, iB, ", ", sT2, iRecTyp, sSoTgNam(9), "")
                        If boSsT(3) Then '
                            sOutSE(3) &= sT2.Replace(", ,", ",")
                        End If
                    Case cLvl & " OBJE"
                        If iRecTyp = 3 Then
                            GetSubLvlO_LS(cLvl, sT1, sTz1, iB, "S"c, iAnzSr) 'wirkt das?? Offenbar nicht 
                        Else
                            sT2 = ""
                            GetSubLvlO_S(cLvl, sT1, sTz1, iB, sT2)
                            If DfOpt.chkMedSour.Checked AndAlso sT2 <> "" Then
                                sOutSE(5) &= If(sT2.StartsWith("<br>"), "", ", ") & sT2.Replace(", ,", ",")
                            End If
                        End If
                    Case cLvl & " QUAY" ' 6.0 
                        If boSsT(5) AndAlso sTz1.Length > 0 Then 'Quelleneinschätzung aufnehmen 
                            sOutSE(2) &= sSoTgNam(11) & sTz1
                        End If
                    Case cLvl & " PAGE"
                        ' An @VOID@ citation uses label sSoTgNam(9) before the page value, and any
                        ' other inline citation uses sSoTgNam(10).
                        sT2 = sSoTgNam(CInt(IIf(att = "@VOID@", 9, 10))) & sTz1 ' Vorbereitung auf unbestimmter Zeiger
                        sT2 &= GetConcCont(App, sT1, iB, ", ")
                        If boSsT(4) Then 'SOUR O - page-/seiteneinschätzung.SeitenEtiketten
                            sOutSE(4) &= sT2
                        End If
                    Case cLvl & " DATA"
                        ' Tree caption als Blocknotiz verwenden. 
                        sT2 = CStr(IIf(sTz1.Length > 0, sSoTgNam(8) & sTz1, ""))
                        ' sT2 starts as label+value when DATA has a value. The helper then appends
                        ' date and text to it, and the result shares slot 4 with PAGE.
                        GetSubLvlData(App, sT1, sT2, iB)
                        'Unterlevel ab 4 fehlen noch. 

                        If boSsT(55) Then
                            sOutSE(4) &= sT2
                        End If
                    Case Else
                        SkipLogFile(sT1, iB, sLvl, "")
                End Select
            End While

            ' Bracket restoring for the description is done once, after every CONT line has been
            ' added.
            If boQdesRestZei Then sOutSE(0) = sOutSE(0).Replace("&lt;", "<").Replace("&gt;", ">")
            sT1 = TransSour2Dat("E"c)

            ' Drops a leading separator by skipping lTc characters when the text begins with ", ".
            sT1 = sT1.Substring(CInt(IIf(sT1.StartsWith(", "), lTc, 0)))
            ' Inline citations use the sSc column 15 pair instead of the iScSour pair. sT is added
            ' in front only when nam does not already start with it, and nothing is written when
            ' the citation produced no text.
            If sT1.Length > 0 Then dat &= CStr(IIf(nam.StartsWith(sT), "", sT)) & nam & sSc(0, 15) & sT1 & sSc(1, 15) & nam2
            ' Ausgabe ist jeweils nur auf Zeilenbasis, kann aber auch ohne eigene Zeilen genutzt werden.

        End If

    End Sub


    ''' <summary>
    ''' Inline citation as a standalone function: it fills sOutSE and returns the composed text
    ''' instead of appending to a ByRef string. Notes always use record type 3, and media always go
    ''' through GetSubLvlO_LS.
    ''' </summary>
    Private Function GetSubLvlSour_E(cLvl As Char, sLvl As String,
                     att As String, ByRef iB As Integer)
        'Ausgabe attributeTag, targetP attributeWert, 

        Dim App As Char = Chr(1 + Asc(cLvl))
        Dim AppX As Char = Chr(2 + Asc(cLvl))
        Dim sT1 As String = "" 'build in ausgabe
        Dim sTz1 As String = ""
        Dim sTc As String = "" 'Ausgabebuffer
        Dim sT2 As String

        ' Same clearing range as the inline branch above, indexes 0 to bOutSE + 1.
        For i = 0 To bOutSE + 1
            sOutSE(i) = ""
        Next
        sOutSE(0) = att

        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(sT1, sTz1, sBuff(iB))
            Select Case sT1
                ' CONC is appended with no separator, while CONT gets "<br>" or ", ".
                Case cLvl & " CONC"
                    sOutSE(0) &= sTz1
                Case cLvl & " CONT"
                    If sTz1.Length > 0 Then sOutSE(0) &= CStr(IIf(boMultSouDes, "<br>", ", ")) & sTz1
                Case cLvl & " TEXT"
                    sT2 = GetConcCont(App, sT1, iB, CStr(IIf(boMultSouTxt, "<br>", ", ")))
                    If boQtxtRestZei Then
                        sTz1 = sTz1.Replace("&lt;", "<").Replace("&gt;", ">")
                        sT2 = sT2.Replace("&lt;", "<").Replace("&gt;", ">")
                    End If
                    If boSsT(6) Then 'SOUR T
                        sOutSE(1) &= CStr(IIf(sOutSE(1) = "", sSoTgNam(12), ", ")) & sTz1 & sT2
                    End If
                Case cLvl & " NOTE", cLvl & " SNOTE"  '6
                    sT2 = ""
                    GetSubLvlNote(App, sT1, sTz1, iB, ", ", sT2, 3, sSoTgNam(9), "")
                    If boSsT(3) Then '
                        sOutSE(3) &= sT2.Replace(", ,", ",")
                    End If
                Case cLvl & " OBJE"
                    GetSubLvlO_LS(cLvl, sT1, sTz1, iB, "S"c, iAnzSr)
                Case cLvl & " QUAY" ' 6.0 Quellenbewertung
                    If boSsT(5) AndAlso sTz1.Length > 0 Then 'Quelleneinschätzung aufnehmen 
                        sOutSE(2) &= sSoTgNam(11) & sTz1
                    End If
                Case cLvl & " PAGE"
                    sT2 = sSoTgNam(10) & sTz1
                    'Seiten - Land - Hier noch vernünftige Seitenoptionen auswerten. 
                    sT2 = sT2 & GetConcCont(App, sT1, iB, ", ")
                    If boSsT(4) Then 'SOUR O - page-/seiteneinschätzung.SeitenEtiketten
                        sOutSE(4) &= sT2
                    End If
                Case cLvl & " DATA"
                    ' Tree caption als Blocknotiz verwenden. 
                    sT2 = CStr(IIf(sTz1.Length > 0, sSoTgNam(8) & sTz1, ""))
                    GetSubLvlData(App, sT1, sT2, iB)
                    'Unterlevel ab 4 fehlen noch. 

                    If boSsT(55) Then
                        sOutSE(4) &= sT2
                    End If
                Case Else
                    SkipLogFile(sT1, iB, sLvl, "")
            End Select
        End While
        ' Brackets are restored first, and the description label sSoTgNam(14) is added only when
        ' the description is non-empty.
        If boQdesRestZei Then sOutSE(0) = sOutSE(0).Replace("&lt;", "<").Replace("&gt;", ">")
        If sOutSE(0).Length > 0 Then sOutSE(0) = sSoTgNam(14) & sOutSE(0)

        ' sTc stays empty here, so the result is exactly what TransSour2Dat("E") builds.
        Return sTc & TransSour2Dat("E"c)

    End Function


    ''' <summary>
    ''' Pointer-citation children without the pointer: it fills sOutSU and returns
    ''' TransSour2Dat("U"). The local i serves both as the clearing counter and as the binary-search
    ''' index.
    ''' </summary>
    Private Function GetSubLvlSour_U(cLvl As Char, sLvl As String, ByRef iB As Integer)
        'Ausgabe attributeTag, targetP attributeWert, 

        Dim App As Char = Chr(1 + Asc(cLvl))
        Dim AppX As Char = Chr(2 + Asc(cLvl))
        Dim sT1 As String = "" 'build in ausgabe
        Dim sTz1 As String = ""
        Dim sTc As String = "" 'Ausgabebuffer
        Dim sT2 As String
        Dim i As Integer

        For i = 0 To bOutSU
            sOutSU(i) = ""
        Next

        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(sT1, sTz1, sBuff(iB))
            Select Case sT1
                Case cLvl & " PAGE"
                    sT2 = GetConcCont(App, sT1, iB, ", ")
                    If boSsT(4) Then
                        sOutSU(0) &= CStr(IIf(sOutSU(0) = "", sSoTgNam(10), ", ")) & sTz1 & sT2
                    End If
                Case cLvl & " DATA"
                    sT2 = ""
                    GetSubLvlData(App, sT1, sT2, iB)
                    If boSsT(55) Then
                        sT2 = sTz1 & sT2
                        If sT2.StartsWith(", ") Then sT2 = sT2.Substring(2)
                        sT2 = CStr(IIf(sOutSU(2) = "", sSoTgNam(8), ", ")) & sT2
                        sOutSU(2) &= CStr(IIf(sT2.StartsWith(", "), "", ", ")) & sT2
                    End If
                Case cLvl & " NOTE", cLvl & " SNOTE"  '11 Note 
                    sT2 = ""
                    GetSubLvlNote(App, sT1, sTz1, iB, ", ", sT2, 3, sSoTgNam(9), "")
                    If boSsT(3) Then
                        sOutSU(4) &= sT2.Replace(", ,", ",")
                    End If
                Case cLvl & " OBJE"
                    GetSubLvlO_LS(cLvl, sT1, sTz1, iB, "S"c, iAnzSr)
                Case cLvl & " QUAY" ' 6.0 Quellenbewertung
                    If boSsT(5) AndAlso sTz1.Length > 0 Then
                        sOutSU(3) &= sSoTgNam(11) & sTz1
                    End If
                Case cLvl & " EVEN" 'Rückgang auf alten Standard??? Nein bleibt zz auch im neuen Standard. 
                    ' EVEN is converted only when the very next line is a ROLE one level deeper.
                    ' Without a ROLE, the event is logged as not analysed and its sublevel is
                    ' skipped.
                    If iB < iBuff - 1 AndAlso sBuff(iB + 1).StartsWith(App & " ROLE") Then
                        sT1 = GetMerkmal(sBuff(iB + 1))
                        If boSsT(57) Then
                            ' Binary search needs aTagAllEve to be sorted, with aNamAllEve
                            ' parallel to it. The same holds for aRelaAlt and aRelaNeu. Values
                            ' that are not found are kept unchanged.
                            i = aTagAllEve.BinarySearch(sTz1)
                            If i >= 0 Then
                                sTz1 = CStr(aNamAllEve(i))
                            End If

                            i = aRelaAlt.BinarySearch(sT1)
                            If i >= 0 Then
                                sT1 = CStr(aRelaNeu(i))
                            End If

                            ' Example: "3 EVEN BIRT" followed by "4 ROLE CHIL" appends ", " +
                            ' mapped CHIL + lOu(70) + mapped BIRT.
                            sOutSU(1) &= ", " & sT1 & lOu(70) & sTz1
                        End If
                        ' Consumes the ROLE line that was read ahead, so the loop does not treat
                        ' it as an unknown tag.
                        iB += 1
                    Else
                        ' sT1 starts with cLvl, so the skip begins one level below, at App.
                        AddNoAnalGedErr(sLvl & "." & sT1)
                        SkipSubLvl(Chr(1 + Asc(sT1(0))), iB)
                    End If
                Case Else
                    SkipLogFile(sT1, iB, sLvl, "")
            End Select
        End While

        Return sTc & TransSour2Dat("U"c)

    End Function

#End Region

#Region "3 DATA"
    ''' <summary>
    ''' Appends the DATE and TEXT of a citation's DATA block to dat. Output depends on switches
    ''' boSsT(25) for dates and boSsT(6) for text.
    ''' </summary>
    Private Sub GetSubLvlData(cLvl As Char, sLvl As String, ByRef dat As String, ByRef iB As Integer)
        'Die Ausgabe wird in einem Array ausgegeben
        '¥1 DATE
        '°2 TIME
        '±2 TEXT Date from Source, möglich als Vorbereitung auf Quellenangaben statt Datum.

        Dim sT1 As String = ""
        Dim sTz As String = ""
        Dim sT2 As String

        Dim App As Char = Chr(1 + Asc(cLvl))

        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(sT1, sTz, sBuff(iB))
            Select Case sT1
                Case cLvl & " DATE"
                    'Datum vorhanden
                    sT2 = BuildDateGP(sTz, False, sLvl, iB, ", ")
                    ' BuildDateGP formats the date value, and GetSubLvlDate then appends any
                    ' PHRASE below it.
                    GetSubLvlDate(App, sT1, sT2, iB)
                    If boSsT(25) Then dat &= sT2
                Case cLvl & " TEXT"
                    ' The label is always put in front, so the check below leaves out TEXT lines
                    ' that added nothing to it.
                    sT2 = sSoTgNam(12) & sTz
                    sT2 = sT2 & GetConcCont(App, sT1, iB, ", ")
                    If boSsT(6) AndAlso sT2 <> sSoTgNam(12) Then
                        dat &= sT2
                    End If

                ' LANG and MIME are matched only one level below cLvl. They are logged as not
                ' analysed, and their own sublevels are skipped.
                Case App & " LANG", App & " MIME" ' 
                    AddNoAnalGedErr(sLvl & "." & sT1)
                    SkipSubLvl(Chr(1 + Asc(sT1(0))), iB)

                Case Else
                    SkipLogFile(sT1, iB, sLvl, "")
            End Select
        End While
    End Sub


    ''' <summary>
    ''' Record-level DATA: the case labels are fixed to level 2 whatever cLvl is, and nothing here
    ''' is gated by boSsT switches.
    ''' </summary>
    Private Sub GetSubLvlDataRec(cLvl As Char, sLvl As String, ByRef dat As String, ByRef iB As Integer)
        ' Ausgabe in einem Array
        '¥1 DATA
        '°2 TEXT Dates from source, zu Quellen umwandeln. 
        '±2 EVEN Events recorded in sources, als Eigenereignis, noch nicht ausgewertet. 
        '±3 AGNC Responsible agency 
        '±3 NOTE Note From Source , zu den Quellen übernehmen

        Dim sT1 As String = ""
        Dim sTz As String = ""
        Dim sT2 As String = ""

        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
            SplitTagMerkmal(sT1, sTz, sBuff(iB))
            Select Case sT1
                ' The whole EVEN line is passed on as the path, and its result gets the label
                ' sSoTgNam(15) only if it is non-empty.
                Case "2 EVEN" ' Sonderlevel 2er  EVEN Events recorded in sources 
                    sT2 = ""
                    GetSubLvlEvenS("3"c, sBuff(iB), sTz, iB, sT2)
                    If sT2.Length > 0 Then dat &= sSoTgNam(15) & sT2
                Case "2 AGNC" 'Dieser hier kann auf das Agency konvertiert werden. 
                    If sTz.Length > 0 Then dat &= sSoTgNam(13) & sTz
                Case "2 NOTE", "2 SNOTE"  ''Level 3 Notes
                    sT2 = ""
                    ' Record notes use the separator sSoTgTz(2) and the label sSoTgNam(2).
                    GetSubLvlNote("3"c, sT1, sTz, iB, sSoTgTz(2), sT2, 3, sSoTgNam(2), "")
                    If sT2.Length > 0 Then dat &= sT2
                Case Else
                    SkipLogFile(sT1, iB, sLvl, "")
            End Select
        End While
    End Sub
#End Region

#Region "4 DATE         Dateveränderung"

    ''' <summary>
    ''' Appends date modifiers to an already formatted date in dat.
    ''' </summary>
    Private Sub GetSubLvlDate(cLvl As Char, sLvl As String, ByRef dat As String, ByRef iB As Integer)
        With Me
            Dim sT1 As String = "" 'IsDatum
            Dim sTz As String = "" 'IsZeit

            Dim App As Char = Chr(1 + Asc(cLvl))

            While iB < iBuff - 1 AndAlso cLvl <= .sBuff(iB + 1)(0)
                iB += 1
                SplitTagMerkmal(sT1, sTz, .sBuff(iB))

                Select Case sT1
                    ' A PHRASE is added in parentheses. For example, the value "about 1850" adds "
                    ' (about 1850)".
                    Case cLvl & " PHRASE"
                        '¦2 PHRASE
                        If sTz.Length > 0 Then dat &= " (" & sTz & ")"

                    ' TIME is not converted. It is logged, and its sublevel is skipped.
                    Case cLvl & " TIME"
                        AddNoAnalGedErr(sLvl & "." & sT1)
                        SkipSubLvl(Chr(1 + Asc(sT1(0))), iB)


                    Case Else
                        SkipLogFile(sT1, iB, sLvl, "")
                End Select
            End While
        End With

    End Sub

#End Region



End Class
