Imports System.IO
Imports GedcomConv.Base

Partial Public Class GedcomConverterForm
    Inherits Form

#Region "ModifyConc2Vorzeile und Verw_Plac muss nicht ganz zusammen auf einem Level sein!"
    Private Sub ModifyConc2Vorzeile()
        'Prozedur für das Wegwandeln von CONC Zeilen in eine zusammen mit der übergeordneten Zeile
        _bufferIndex = 0
        ' A one-line buffer has no following line to merge.
        If aBuff.Count > 1 Then
            'Do-loop needed for several subsequent CONC lines
            Do
                ' Substring(2) and Substring(7) assume a single-digit level and one space, as in
                ' "2 CONC text". _bufferIndex stays on the parent line while its CONC lines are
                ' merged and removed, so a whole run ends up on one line.
                If aBuff(_bufferIndex + 1).Substring(2).StartsWith("CONC") Then
                    'Do-loop needed for several subsequent CONC lines
                    Do
                        ' A CONC line of 7 characters or fewer carries no text and is only
                        ' removed.
                        If aBuff(_bufferIndex + 1).ToString.Length > 7 Then
                            ' A bare NOTE or TEXT tag has no value yet, so a space separates tag
                            ' and text: "1 NOTE" + "2 CONC abc" gives "1 NOTE abc". Otherwise the
                            ' text is joined without a space: "1 NOTE Hello wo" + "2 CONC rld"
                            ' gives "1 NOTE Hello world".
                            If aBuff(_bufferIndex).ToString.EndsWith(" NOTE") OrElse aBuff(_bufferIndex).ToString.EndsWith(" TEXT") Then
                                aBuff(_bufferIndex) &= " " & aBuff(_bufferIndex + 1).Substring(7)
                            Else
                                aBuff(_bufferIndex) &= aBuff(_bufferIndex + 1).Substring(7)
                            End If
                        End If
                        aBuff.RemoveAt(_bufferIndex + 1)
                        'Das Zusammenfügen von CONT mit dem TEXT vom Vorsatz muss hier unterbleiben, das wird bei 60 (? da wirds gesetzt) behandelt
                        If _bufferIndex = aBuff.Count - 1 Then Exit Do
                    Loop While aBuff(_bufferIndex + 1).Substring(2).StartsWith("CONC")
                    ' Counts parent lines that absorbed CONC lines, not the CONC lines themselves.
                    bCntS(40) += 1
                End If
                _bufferIndex += 1
            Loop Until _bufferIndex >= aBuff.Count - 1
        End If
    End Sub
    Private Function GedEinInit() As String
        'Liest den Gedcom-File ein. und macht ggf. erste Bereinigungen (1st Init Read) --> Prozedur Read_GedInpFil
        Dim sIn As String = _inputFileReader.ReadLine
        If sIn IsNot Nothing Then
            ' The trimmed line is compared, so surrounding blanks don't matter. This line alone
            ' moves from level 0 to level 1.
            If sIn.Trim = "0  _PUBLISH" Then sIn = "1 _PUBLISH"
            iCntGed += 1
            sIn = sIn.TrimStart()
            ' Lines of two characters or fewer are returned without cleanup or character
            ' conversion.
            If sIn.Length > 2 Then
                ' Matches only a single-digit level followed by DATE. Only such lines get trailing
                ' blanks trimmed and runs of blanks collapsed.
                If sIn.IndexOf("DATE ") = 2 Then
                    'Bug-Fix in myheritage(1)-eigener Datum-Initialwert mit allerdings fehlendem Leerzeichen
                    'nicht verallgemeinern, da sonst normale Monate ab 20 wegfallen
                    sIn = sIn.TrimEnd
                    If sIn.IndexOf("  ") > -1 Then
                        sIn = RemMultBlank(sIn)
                    End If
                ElseIf sIn.EndsWith(sTab) Then
                    sIn = sIn.Replace(sTab, "@")       'Ausnahme von TAB
                End If
                ' Any value other than 1 to 3 leaves the text unconverted.
                Select Case bCharsConv
                    Case 1
                        sIn = Ansi2Utf8(sIn)
                    Case 2
                        sIn = Ansi2Utf8(Ansel2Ansi(sIn, 1))
                    Case 3
                        sIn = Ansel2Ansi(sIn, 1)
                End Select
            End If
        End If
        Return sIn
    End Function
    Private Sub ConvOutHeader()
        'Korrigiert und ergänzt die bestehenden Header-Information
        Dim iP As Integer = 0
        ' When nothing was converted during reading, the charset value is 2 or less and the source
        ' system is "Ahnenforscher", the CHAR line is kept as it is.
        If bCharsConv < 1 OrElse bCharsConv > 3 Then
            If bCharset <= 2 Then
                If sSourSys = "Ahnenforscher" Then GoTo ex
                '---------------Das geht natürlich gar nicht -> Where did we come from? what will we do?
                '---------------Da wird politisch korrekt??? in letzter Zeit gefummelt!!!!!!!!!!!!!!!!!!
                '---------------Nicht, wenn die Umwandlung koplett aus AHNENBLATT sprechen stammt---> ueberpr. in GedcomAnalyze
            End If
        End If
        While iP <> aBuff.Count
            'Inhalte "nicht-ANSEL" -> GedCharset umsetzen auf: Utf-8-with BOM (ist schon erledigt worden)
            sTxt = aBuff(iP)
            If sTxt.StartsWith("1 CHAR ") Then      'Das geht ransel->Utf8/Ansi/Ansel->Utf8 BOM
                ' A charset value of 9 leaves the CHAR line unchanged.
                If bCharset <> 9 Then              'Ursprünglich Ansel!
                    If Not rdbCharsUtf8.Checked Then
                        sTxt = "1 CHAR ANSI"
                        aBuff(iP) = sTxt
                    Else
                        sTxt = "1 CHAR UTF-8"
                        aBuff(iP) = sTxt
                        ' In UTF-8 mode, a "2 VERS" line directly after CHAR is removed too. The
                        ' bound check keeps the look-ahead inside the buffer.
                        If iP < aBuff.Count - 1 AndAlso rdbCharsUtf8.Checked AndAlso aBuff(iP + 1).ToString.StartsWith("2 VERS") Then
                            aBuff.RemoveAt(iP + 1)
                        End If
                    End If
                End If
            End If
            iP += 1
        End While

' Every level-1 or level-2 tag starting with "_" is removed together with its deeper lines.
' Del_Head_XXXX leaves iP one before the next remaining line, so the increment below does not skip
' it.
ex:     If chkDel_XXXinHead.Checked Then
            iP = 0
            While iP <> aBuff.Count
                sTxt = aBuff(iP)
                If sTxt.StartsWith("1 _") Then        'quasi alle Tag auf Level 1 entfernen
                    Del_Head_XXXX("1"c, iP)
                ElseIf sTxt.StartsWith("2 _") Then   'alle Tag's auf Level 2 - partiell
                    Del_Head_XXXX("2"c, iP)          'die entfernen, deren Info schon auf
                End If                               'Level 1 vorhanden ist
                iP += 1
            End While
        End If
        ' The form title must contain "  - ", and the program version is inserted in front of it.
        ' Without it IndexOf gives -1 and Insert throws.
        HeaderAddInfoA(aBuff, InsDat(lMb(51), Text.Insert(Text.IndexOf("  - "), " V " & PgmVer), "", "", ""), InsDat(lMb(52), sGedFiNaO, cmbGcsdDatei.Text, "", ""))
        GedAusBuffMod()
    End Sub
    ''' <summary>
    ''' Both record shapes fill aTxt the same way: 0 place name, 1 latitude, 2 longitude, 3 GOV
    ''' code. A _PLAC_DEFN record has LATI/LONG on level 3 and _GOV on level 2; a PLAC record has
    ''' them on levels 2 and 1.
    ''' </summary>
    Private Sub Get_PlacData()
        'liest während des Durchlaufes entweder einen Plac-Record oder den Plac-Part von Event's 1x ein
        'die Daten werden im Array 'm_data' gesammelt, dessen Aufbau immer gleich ist,
        Dim aTxt(3) As String         'falls in einigen der Teilen keine Daten vorhanden sind
        Dim sTag As String = "", sMrk As String = "", iP As Integer   'um die Position im Array 'aPlac' festzustellen
        If aBuff(0).ToString.StartsWith("0 _PLAC_DEFN") Then          'Teil A: Plac-rec --- Ausgang ******************
            iRecP += 1              'Laufende Nr. des PLACE_DEFN-records
            For iP = 1 To aBuff.Count - 1
                SplitTagMerkmal(sTag, sMrk, aBuff(iP).ToString, True)
                Select Case sTag
                    Case "1 PLAC"       'Bsp: "SWE;_SV=Häradsboken;Alingsås;Herremarken"
                        aTxt(0) = sMrk
                    Case "3 LATI"       'Bsp: "N1.049167"
                        aTxt(1) = TrimLatiLong(sMrk)
                    Case "3 LONG"       'Bsp: "E12.284722"
                        aTxt(2) = TrimLatiLong(sMrk)
                    Case "2 _GOV"       'Bsp: "3T31" deprecated
                        aTxt(3) = sMrk
                End Select
            Next
        Else
            iRecP += 1              'Laufende Nr. des PLACE_STRUCTURE-records
            '0 @P106@ PLAC Grenshälsingen, Hanebo, Gävleborg, Sverige
            '1 MAP
            '2 LATI N1.049167
            '2 LONG E12.284722
            aTxt(0) = GetMerkmal(aBuff(0).ToString())
            For iP = 1 To aBuff.Count - 1
                SplitTagMerkmal(sTag, sMrk, aBuff(iP).ToString, True)
                Select Case sTag
                    Case "2 LATI"
                        aTxt(1) = TrimLatiLong(sMrk)
                    Case "2 LONG"
                        aTxt(2) = TrimLatiLong(sMrk)
                    Case "1 _GOV"  'deprecated
                        aTxt(3) = sMrk
                End Select
            Next
        End If             '-------------------------------------------Teil A: Plac-Record--Ende **************
        sTag = ""
        sMrk = ""
        ' Unset elements are Nothing, which VB compares equal to "", so missing parts count as
        ' empty. A map block is built only when both coordinates are present; a lone latitude or
        ' longitude is dropped.
        If aTxt(1) <> "" AndAlso aTxt(2) <> "" Then
            ' "¤" separates the output lines held in one entry, e.g. "3 MAP¤4 LATI N1.049167¤4
            ' LONG E12.284722".
            sTag = $"3 MAP¤4 LATI {aTxt(1)}¤4 LONG {aTxt(2)}"
        End If
        If aTxt(3) <> "" Then sMrk = $"#3 _GOV {aTxt(3)}"
        ' The first record with a given name wins, and later ones with that name are ignored. A
        ' record with neither coordinates nor GOV stores nothing, so a later record of that name
        ' can still add data. a_Plac and a_PlacDat are added together so their indexes match.
        If a_Plac.IndexOf(aTxt(0)) < 0 Then
            If sTag <> "" OrElse sMrk <> "" Then
                a_Plac.Add(aTxt(0))    ' PLAC-Name            aTxt(0)
                a_PlacDat.Add(sTag & sMrk)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Comma becomes dot, and the fraction is cut, not rounded, to 6 digits: "E12,2847229" gives
    ''' "E12.284722". A value without a dot gets ".0": "N51" gives "N51.0" and "" gives ".0". One
    ''' with several dots keeps only the comma replacement.
    ''' </summary>
    Private Function TrimLatiLong(sDat As String) As String
        'Kürzt die Lati-/Long-werte auf 6 Kommawerte ab
        sDat = sDat.Replace(",", ".")
        Dim sDat2 As String = sDat, aTmp() As String = sDat.Split("."c)
        If aTmp.Length = 2 Then
            If aTmp(1).Length > 6 Then
                aTmp(1) = aTmp(1).Substring(0, 6)
                sDat2 = Join(aTmp, ".")
            End If
        ElseIf aTmp.Length = 1 Then
            sDat2 = sDat2 & ".0"
        End If
        Return sDat2
    End Function
#End Region

#Region "Del_Head_XXXX"
    ''' <summary>
    ''' Removes the line at iB and all following lines with a higher level digit, counting each in
    ''' bCntS(60). Levels are compared as characters, which orders correctly only for single-digit
    ''' levels. iB ends one before the next remaining line, so the caller's increment lands on it.
    ''' </summary>
    Private Sub Del_Head_XXXX(cLvl As Char, ByRef iB As Integer)
        'löscht die XXXX-Einträge im Kopfsatz - Hilfsprozedur
        aBuff.RemoveAt(iB)
        bCntS(60) += 1
        If aBuff.Count > iB Then
            While iB < aBuff.Count AndAlso cLvl < aBuff(iB).Chars(0)   'solange kl-Level als Lvl danach
                aBuff.RemoveAt(iB)
                bCntS(60) += 1
                If aBuff.Count <= iB Then Exit While
            End While
        End If
        iB -= 1     'weil Pos nach iB+1 umgesetzt - wieder auf akuell 'iB' setzen
    End Sub
#End Region


#Region "ReadGedDataPlusXX"
    ''' <summary>
    ''' aBuff restarts with _firstLine, the new record's level-0 line. "T" marks the trailer, "P" a
    ''' _PLAC record when place transfer is on, and "C" everything else.
    ''' </summary>
    Private Function FindRtypInit(sTxt As String) As Char
        'Ergänzt FindRtyp um das Lesen in 'aBuff', inkl. des Anf.Lesens
        '0 INDI u.s.w.      hier wird nur die Entscheidung getroffen, ob normaler rec aussortieren: C,N,O, I, F,P,S,R, T (Plac), 'S'ource
        aBuff.Clear()
        aBuff.Add(_firstLine)
        If sTxt = "0 TRLR" Then Return "T"c
        If chkTrans2Plac.Checked AndAlso sTxt.StartsWith("0 _PLAC") Then Return "P"c 'PLAC von RECs in aBuff??? schaffen nach aBuff
        Return "C"c
    End Function
    Private Sub GetGedData()
        prbMain.Value = 0
        ' DeleteMisRef rewrites sGedFiNaT before the orphan pass reads it, so dangling pointers
        ' are gone before references are counted.
        If chkEliMisRef.Checked Then
            DeleteMisRef()   'neues fileread
        End If
        If chkMulRecId.Checked Then
            DeleteMultiRecId()
        End If
        'Zusammenfassung in neuer Einstellgruppe s. InserMissingFamX, FamX löschen,...
        'bei orphan_familiy_nodes or hwc (homeless wife/child)
        'die sog. Orphan werden schon vor dem Aufruf zusammengestellt, da immer der aktuellste Bestand verwendet
        'werden soll ???wirklich, aber wenn der vorherige Scan abgeschlossen, ist das auch kein Problem, nach dem Löschen 'read'
        'oder u.U. auch vorher durchführen, können auch hwc_nodes sein
        If chkOrphanRecs.Checked AndAlso (chkOrphNote.Checked OrElse chkOrphSour.Checked OrElse chkOrphObje.Checked OrElse chkOrphRepo.Checked OrElse chkOrph_Loc.Checked OrElse chkOrphFam.Checked OrElse chkOrphFam2.Checked) OrElse
        chkHWC0.Checked OrElse chkHWC1.Checked Then
            'ob nun eine FAMx als orphan oder hwc gelöscht werden muss, vorgeklärt bei der orphan_Node-Ermittlung. Ist aRecId2rem(ii).Item(0)=True (also subarray!
            DeleteOrphanRecs_FamRecs()
        End If
        For [iN] = 0 To 2      'Reset div. COunter
            iCntRd([iN]) = 0    '0=Anzahl aller   1=aNew      2=iCidRepl    (nur Read)
            iCntRi([iN]) = 0    '0=Anzahl aller   1=aNew      2=iCidRepl    (FileRewrite)
        Next
        'Im GEDCOM wird jeder Gedcom-initial einmal durchlaufen
        '---------Alle einzelnen Records fügen sich in
        'C: CheckAndWrite_Gedcom-Records, N: CheckAndWrite_NoteRecs, O: CheckAndWrite_ObjeRecs, S: CheckAndWrite_SourceRecs,
        'F: checkAndWrite_FamRecs, R: CheckAndWrite_RepoRecs, I: CheckAndWrite_Indi_Recs, U: CheckAndWrite_Submitter_Recs, X: CheckAndWrite_FamX  U. (Rest: GedAusBuffMod)
        If chkTrans2Plac.Checked AndAlso a_Plac.Count > 0 Then
            Trans_Plac2Plac()
        End If
        If chkNoteRec.Checked OrElse chkSourRec.Checked OrElse chk_Evn2Asso.Checked Then
            ReadNRSIrecData()
        End If

        'Einlesen aller MultiMedia-MehrfachObjects - Pointer noetig???
        'Einlesen der Dat-read und mit den Erweiterungen verketten und eliminieren
        aIdAlt.Clear()                                        'Die aIdxx Arrays findet neuen Medien für die
        aIdNeu.Clear()                                        'Streichung der doppelten Objects unter div.
        If chkMultiRec.Checked Then                           'Nodes
            If chkMulNote.Checked OrElse chkMulSour.Checked OrElse chkMulObje.Checked OrElse chkMulOthr.Checked Then
                ReadMultiRecData()
            End If
        End If
        aIidInsFamX.Clear()                                        'Die aIdxx Arrays findet neuen Medien für die
        aInsFamX.Clear()                                        'Einfügungen bzw. Löschungen von FAMS/FAMC
        aIidEliFamx.Clear()                                   'bzw. Eliminerung der "Kennung Einzelperson"
        aFamx2Rem.Clear()                                     'bzw. Entfernen v. doppelt angelegten gemeinsamen Familien
        If chkInsMissFamX.Checked OrElse chkEliFamX.Checked Then
            ReadIcsFhwcData()
        End If
        ' Each rewrite above sets iCntGedT to its new line count.
        prbMain.Maximum = iCntGedT    'als Hilfe sicherheitsübernahme Orig.gedcom-Recs
        Gcon.ReadGedData()
    End Sub
    Private Sub DeleteOrphanRecs_FamRecs()
        'Löschen der ungenutzten Orphan-Note/Sour/Obje/Loc und nun auch Families, sowie der Homeless-Wife/-Chil (HWC)
        Dim sIn As String
        Dim aIdFam As New ArrayList, aIdNote As New ArrayList, aIdSour As New ArrayList,  'die Ids der FAM-/NOTE-/SOUR-Recs
            aIdObje As New ArrayList, aIdRepo As New ArrayList, aIdLoc As New ArrayList,  'der OBJE-/REPO-/_LOC-Recs
            daInd As New ArrayList, aIdNRef As New ArrayList, dasSub As New ArrayList,    'die Referenzen darauf
            aIdORef As New ArrayList, aIdRRef As New ArrayList, aIdLRef As New ArrayList,
            aIdHWC0 As New ArrayList(), aIdHWC1 As New ArrayList()       'Homeless Wife/Child als Liste mit @-Kzz
        Dim iLvl As Integer
        Dim sRefId As String = ";1 HUSB;1 WIFE;1 CHIL;"   'davon gehen allein HWC's aus
        Dim boDelOrphanFam As Boolean = (chkOrphanRecs.Checked AndAlso (chkOrphFam.Checked OrElse chkOrphFam2.Checked))
        Dim [iN] As Integer, iR As Integer, [iS] As Integer, iNo As Integer, iNu As Integer, iRep As Integer, iLo As Integer,
            iLop As Integer      'Anzahl Orphan
        Dim sWortT As String 'Id des aktuellen FAM-Records für die HWC-Ermittlung
        Dim sFilTmp1 = sGedFiNaM & ".tmp"
        aFamx2Rem.Clear()
        ' Each round rescans the rewritten file, because dropping a record also drops the
        ' references it held and can leave further records unreferenced. The loop ends only after
        ' a round that finds nothing to remove.
        Do  'wird solange wiederholt, bis 'kein' Orphan mehr gefunden wurden ODER alle Orphan-types deaktiviert sind.
            aIdFam.Clear() : aIdLoc.Clear() : aIdNote.Clear() : aIdObje.Clear() : aIdRepo.Clear()
            aIdSour.Clear() : daInd.Clear() : aIdLRef.Clear() : aIdNRef.Clear() : aIdORef.Clear() : aIdRRef.Clear() : dasSub.Clear()
            iR = 0 : iLo = 0 : iNo = 0 : iNu = 0 : iRep = 0 : [iS] = 0
            aRec2Rem.Clear()
            aIdHWC0.Clear() : aIdHWC1.Clear() : iLvl = 0 : sWortT = ""
            iCntGed = 0
            prbMain.Visible = True
            prbMain.Maximum = iCntGedT
            prbMain.Value = 0
            _inputFileReader = FileOpen4Read(sGedFiNaT, boGedEinUtf8Tmp)
            sIn = GedEinAll()                                  'Read erstes Record Header
            While sIn IsNot Nothing
                sIn = sIn.Trim
                If sIn.StartsWith("0") Then    '0 Satzart
                    ' A family's member count is judged only when the next level-0 line arrives,
                    ' so a FAM record with no later level-0 line is never classed. 0 members goes
                    ' to the HWC0 list and exactly 1 member to the HWC1 list; two or more keep the
                    ' family.
                    If sWortT <> "" AndAlso iLvl < 2 Then
                        If chkHWC0.Checked AndAlso iLvl = 0 Then
                            aIdHWC0.Add(sWortT)
                        End If
                        If chkHWC1.Checked AndAlso iLvl = 1 Then
                            aIdHWC1.Add(sWortT)
                        End If
                    End If
                    iLvl = 0 : sWortT = ""
                    'Die Reduzierung von Multi --> One wird erst nach Ende des Findens aller orphans bzw. wife-less-child erledigt
                    'da evtl mehrfach Zweige abgehakt (W-C) bzw. immer als orphan ausgewiesen
                    If sIn.IndexOf("@ FAM") > 3 Then
                        'if chkOrphFam.Checked,dh. nur protokolliertes löschen, muß der Part 1 NOD, Part 2 OBJ, Part 3 offen sein,
                        ' wg. partieller rückführung in nächsten Record
                        If boDelOrphanFam Then
                            aIdFam.Add(GetIdNo0(sIn)) 'Familynumber steht nicht iin irgendeinem Records sondern nur als family: 0 @Fxxx@
                        End If
                        If chkHWC0.Checked OrElse chkHWC1.Checked Then
                            sWortT = GetIdNo0(sIn)   'Aufbau einer Branch-idno mehrerer Levels tiefer
                        End If
                    ElseIf chkOrphanRecs.Checked AndAlso chkOrphSour.Checked AndAlso sIn.IndexOf("@ SOUR") > 3 Then
                        aIdSour.Add(GetIdNo0(sIn))
                    ElseIf chkOrphanRecs.Checked AndAlso chkOrphNote.Checked AndAlso (sIn.IndexOf("@ SNOTE") > 3 OrElse sIn.IndexOf("@ NOTE") > 3) Then
                        aIdNote.Add(GetIdNo0(sIn))  'keine weiteren bearbeitungen nötig, Record fertig!!!
                    ElseIf chkOrphanRecs.Checked AndAlso chkOrphObje.Checked AndAlso sIn.IndexOf("@ OBJE") > 3 Then
                        aIdObje.Add(GetIdNo0(sIn))
                    ElseIf chkOrphanRecs.Checked AndAlso chkOrph_Loc.Checked AndAlso sIn.IndexOf("@ _LOC") > 3 Then
                        aIdLoc.Add(GetIdNo0(sIn))
                    ElseIf chkOrphanRecs.Checked AndAlso chkOrphRepo.Checked AndAlso sIn.IndexOf("@ REPO") > 3 Then
                        aIdRepo.Add(GetIdNo0(sIn))
                    End If
                ElseIf sIn Like "*FAM[CS] @*" Then            'Tag Grundaufbau15 (oder 0 FAM, aber das ist kein Reference)
                    daInd.Add(GetIdNo(sIn))
                ElseIf sIn.IndexOf("SOUR @") > 1 Then
                    dasSub.Add(GetIdNo(sIn))
                ElseIf sIn.IndexOf("SNOTE @") > 1 OrElse sIn.IndexOf("NOTE @") > 1 Then
                    aIdNRef.Add(GetIdNo(sIn))
                ElseIf sIn.IndexOf("OBJE @") > 1 Then
                    aIdORef.Add(GetIdNo(sIn))
                ElseIf sIn.IndexOf("_LOC @") > 1 Then
                    aIdLRef.Add(GetIdNo(sIn))
                ElseIf sIn.IndexOf("REPO @") > 1 Then
                    aIdRRef.Add(GetIdNo(sIn))
                ElseIf sWortT <> "" Then  'Ermittlung der Stützpunkte in einem Branch
                    If chkHWC0.Checked OrElse chkHWC1.Checked Then
                        ' Only level-1 HUSB, WIFE and CHIL lines count as members. The search list
                        ' starts with ";", so a real match is always above 0. Example: "1 WIFE
                        ' @I3@" pads and cuts to "1 WIFE" and adds 1.
                        iLvl += IIf(sRefId.IndexOf(sIn.PadRight(6).Substring(0, 6)) > 0, 1, 0)
                    End If
                End If
                sIn = GedEinAll()
            End While
            _inputFileReader.Close()
            'das endgültige array (oder die Liste) aufbereiten (siehe AddToRefList von GedcomAnalyze)
            daInd = ReduceMulti2One(daInd)
            dasSub = ReduceMulti2One(dasSub)
            aIdNRef = ReduceMulti2One(aIdNRef)
            aIdORef = ReduceMulti2One(aIdORef)
            aIdLRef = ReduceMulti2One(aIdLRef)
            aIdRRef = ReduceMulti2One(aIdRRef)
            prbMain.Visible = False
            '   'ANFANG Deleting HomeLess-Wive/-Child Start

            If aIdHWC0.Count > 0 Then
                aRec2Rem.AddRange(aIdHWC0)
                aFamx2Rem.AddRange(aIdHWC0)
                bCntS(25) += aIdHWC0.Count        'grundsätzlich vor BinSea aufsummieren, könnte evtl. schon schon vollzogen sein
            End If
            If aIdHWC1.Count > 0 Then
                aRec2Rem.AddRange(aIdHWC1)
                aFamx2Rem.AddRange(aIdHWC1)
                bCntS(26) += aIdHWC1.Count        'grundsätzlich vor BinSea aufsummieren, könnte evtl. schon schon vollzogen sein
            End If                                'beim akt. Löschen, muss ermittelt werden, ob der FAM-Record bereits erloschen ist (Ini-work?)
            ' iR starts at the number of HWC families so that CheckAndRemoveOrphan keeps searching
            ' FAM records until those are dropped as well.
            iR = aRec2Rem.Count
            aFamx2Rem.Sort()
            '     'Ende Deleting HomeLess-Wive/-Child

            '   'ANFANG Deleting all kind of Orphan Families, Notes and Co
            If aIdFam.Count > 0 Then 'Es sind welche vorhanden, also durchsuchen
                For [iN] = 0 To aIdFam.Count - 1         'wenn nicht referenziert, entfernen
                    If daInd.BinarySearch(aIdFam([iN])) < 0 AndAlso aFamx2Rem.BinarySearch(aIdFam([iN])) < 0 Then
                        aRec2Rem.Add(aIdFam([iN]))
                        iR += 1
                    End If
                Next
            End If
            If aIdSour.Count > 0 Then 'Es sind welche vorhanden, also durchsuchen
                For [iN] = 0 To aIdSour.Count - 1         'wenn nicht referenziert, entfernen
                    If dasSub.BinarySearch(aIdSour([iN])) < 0 Then
                        aRec2Rem.Add(aIdSour([iN]))
                        [iS] += 1
                    End If
                Next
            End If
            If aIdNote.Count > 0 Then 'Es sind welche vorhanden, also durchsuchen
                For [iN] = 0 To aIdNote.Count - 1         'wenn nicht referenziert, entfernen
                    If aIdNRef.BinarySearch(aIdNote([iN])) < 0 Then
                        aRec2Rem.Add(aIdNote([iN]))
                        iNo += 1
                    End If
                Next
            End If
            If aIdObje.Count > 0 Then 'Es sind welche vorhanden, also durchsuchen
                For [iN] = 0 To aIdObje.Count - 1         'wenn nicht referenziert, entfernen
                    If aIdORef.BinarySearch(aIdObje([iN])) < 0 Then
                        aRec2Rem.Add(aIdObje([iN]))
                        iNu += 1
                    End If
                Next
            End If
            If aIdLoc.Count > 0 Then 'Es sind welche vorhanden, also durchsuchen
                For [iN] = 0 To aIdLoc.Count - 1         'wenn nicht referenziert, entfernen
                    If aIdLRef.BinarySearch(aIdLoc([iN])) < 0 Then
                        aRec2Rem.Add(aIdLoc([iN]))
                        iLo += 1
                    End If
                Next
            End If
            If aIdRepo.Count > 0 Then 'Es sind welche vorhanden, also durchsuchen
                For [iN] = 0 To aIdRepo.Count - 1         'wenn nicht referenziert, entfernen
                    If aIdRRef.BinarySearch(aIdRepo([iN])) < 0 Then
                        aRec2Rem.Add(aIdRepo([iN]))
                        iRep += 1
                    End If
                Next
            End If
            aIdFam.Clear() : aIdNote.Clear() : aIdSour.Clear() : aIdObje.Clear() : aIdRepo.Clear() : aIdLoc.Clear()
            daInd.Clear() : aIdNRef.Clear() : dasSub.Clear() : aIdORef.Clear() : aIdRRef.Clear() : aIdLRef.Clear()
            iLop = aRec2Rem.Count
            bCntS(16) += iLop    'kumulierung der zu deletierenden Orphan-Elements (minus)
            If iLop > 0 Then 'es; zu löschende Recs (incl.FamX) ermittelt, jetzt los
                ' Sorted because CheckAndRemoveOrphan looks up ids with BinarySearch; RemoveAt
                ' there keeps the order.
                aRec2Rem.Sort()
                aBuff.Clear()
                iCntGed = 0
                iCntGedN = 0
                prbMain.Visible = True
                prbMain.Maximum = iCntGedT
                prbMain.Value = 0
                ' File.Copy without overwrite throws if the target exists, so a leftover tmp file
                ' is deleted first. The current file is copied aside so it can be read while
                ' sGedFiNaT is rewritten in place.
                If File.Exists(sFilTmp1) Then File.Delete(sFilTmp1)
                File.Copy(sGedFiNaT, sFilTmp1)
                _inputFileReader = FileOpen4Read(sFilTmp1, boGedEinUtf8Tmp)
                OutputFileWriter = FileOpen4Write(sGedFiNaT, boGedAusUtf8)
                sIn = GedEinAll()                                  'Read erstes Record Header
                aBuff.Add(sIn) : _firstLine = sIn                  'erstes Rec mit header auch einlesen
                Dim sRc As Char = "H"c                               'RecType Header
                sIn = GedEinAll()
                While sIn IsNot Nothing
                    If sIn.StartsWith("0") Then   '0 Satzart
                        ' _firstLine already holds the new level-0 line while aBuff still holds
                        ' the previous record. That record is handled by the type found for it
                        ' before FindRtyp classifies the new one.
                        _firstLine = sIn : iBuff = aBuff.Count
                        Select Case sRc
                            Case "F"c : CheckAndRemoveOrphan(iR)   'FamRecs
                            Case "S"c : CheckAndRemoveOrphan([iS])  'Sour-Recs -> all die idents, die in aRec2Rem enthalten sind, löschen
                            Case "N"c : CheckAndRemoveOrphan(iNo)
                            Case "O"c : CheckAndRemoveOrphan(iNu)
                            Case "R"c : CheckAndRemoveOrphan(iRep)
                            Case "L"c : CheckAndRemoveOrphan(iLo)
                            Case "I"c                                            'beim indi-records, das die familyx-tages herausgeworfenen
                                ' Only no-member and one-member families need FAMC/FAMS lines
                                ' removed. Unreferenced families were picked because no such line
                                ' names them.
                                If aFamx2Rem.Count > 0 Then     'werden müssen (als famc/fams), dirty löschen hier und
                                    CheckAndRemoveFamX()         'stattfinden
                                    GedAusBuff()
                                Else
                                    GedAusBuff()
                                End If
                            Case Else : GedAusBuff()                          'normal
                        End Select
                        sRc = FindRtyp()
                    Else
                        aBuff.Add(sIn)             'Selbstverständlich weitere Infos zu _firstLine aufnehmen
                        iBuff += 1
                    End If
                    sIn = _inputFileReader.ReadLine()
                End While
                'Zur Sicherheit noch den max Record aufnehmen
                If aBuff.Count > 0 Then GedAusBuff()
                _inputFileReader.Close() : OutputFileWriter.Close()
                ' iCntGedN, reset before the rewrite, becomes the line total for the next progress
                ' bar and the next round.
                iCntGedT = iCntGedN
                prbMain.Visible = False
                If File.Exists(sFilTmp1) Then File.Delete(sFilTmp1)
            End If
        Loop Until iLop = 0
        aFamx2Rem.Clear()
        ' bCntS(16) grew each round by HWC and orphan removals alike, and bCntS(25) and bCntS(26)
        ' grew by the same HWC numbers, so the difference leaves the orphan count.
        bCntS(16) -= (bCntS(25) + bCntS(26))       'abzüglich der HWC-rec-Löschung (siehe weiter oben), damit Orphan
    End Sub                               'echt nur gezählt werden
    Private Sub CheckAndRemoveOrphan(ByRef iCnt As Integer)
        'DieIndexe der Record-Typen im Orphan/HWC-Listemdes Tests ob einer davon gelöscht werden muß.
        'Clear() muss extra gemacht werden. Wird nach der Abarbeitung herunter gezählt.
        If iCnt > 0 Then
            ' aBuff(0) is the record's level-0 line. A found id is taken off the list, the record
            ' is not written, and the caller's counter drops by one. Once that counter reaches
            ' zero, records of that type are written without a search.
            Dim iP As Integer = aRec2Rem.BinarySearch(GetIdNo0(aBuff(0).ToString))
            If iP > -1 Then 'gefunden worden und somit löschen (entfernt werden ohne weiterschreiben!)
                aRec2Rem.RemoveAt(iP)
                iCnt -= 1
            Else
                GedAusBuff()
            End If
        Else
            GedAusBuff()         'einfach den Record re-writen, warum Überprüfung sinnlos
        End If
    End Sub
    Private Sub CheckAndRemoveFamX()
        'beim indi-records, das die familyx-tages herausgeworfenen werden müssen (als famc/fams), dirty löschen hier und
        '               'stattfinden
        Dim iP As Integer = 1
        While iP < aBuff.Count
            ' Only level-1 FAMC/FAMS lines match; the leading ";" keeps a real match above 0.
            ' Their deeper lines stay in place.
            If ";1 FAMC ;1 FAMS ;".IndexOf(aBuff(iP).ToString.PadRight(7).Substring(0, 7)) > 0 Then
                If aFamx2Rem.IndexOf(GetIdNo(aBuff(iP))) > -1 Then
                    ' Stepping back makes the next iteration look at the line that moved into the
                    ' removed slot.
                    aBuff.RemoveAt(iP) : iP -= 1   'für eine rasche Abarbeitung, die nächsten Zeilen bis zur
                    bCntS(15) += 1              'nächsten Record=Type 0 bleiben in ihrer Ursprung erhalten
                End If
            End If
            iP += 1
        End While
    End Sub
    Private Sub DeleteMisRef()
        'Arbeitsweise = CleanUpOrphanNotesObjeSour, jedoch alle @<text>@ werden überprüft,
        'Reihenfolge Txt/Ziff ist egal, alle müssen in der aMisRef2Del enthalten sein - dann wird sie geschrieben.
        Dim sIn As String, aDaInd As New ArrayList, aRefer As New ArrayList, iRefDel As Integer,
            sFilTmp1 = sGedFiNaM & ".tmp"
        aDaInd.Clear()
        aRefer.Clear()
        aRef2Del.Clear()
        _inputFileReader = FileOpen4Read(sGedFiNaT, boGedEinUtf8Tmp)  '1.Stufe _inputFileReader wird erst zum Lesen der idents
        iCntGed = 0
        prbMain.Visible = True
        prbMain.Maximum = iCntGedT   'als Hilfe sicherheitsübernahme Orig.gedcom-Recs
        prbMain.Value = 0
        sIn = GedEinAll()
        While sIn IsNot Nothing
            sIn = sIn.Trim
            If sIn.StartsWith("0 @") Then       'Satzart
                aDaInd.Add(GetIdNo0(sIn))
            ElseIf sIn.EndsWith("@") AndAlso sIn.IndexOf("@VOID@") < 0 AndAlso aTagRef.IndexOf(GetTag(sIn)) > -1 Then
                aRefer.Add(GetIdNo(sIn))   ' "@ABCD00@" -> "ABCD00" oder innerhalb von "@<tag>:ABCD00@" -> "ABCD00"
            End If
            sIn = GedEinAll()
        End While
        _inputFileReader.Close()
        aDaInd.Sort()
        aRefer = ReduceMulti2One(aRefer)   'die einen Pointe rinder Liste sind aber die andere self contained
        prbMain.Visible = False
        iRefDel = 0
        ' With no defined records at all, nothing is marked and the file is left untouched.
        If aDaInd.Count > 0 Then
            For [iN] = 0 To aRefer.Count - 1
                If aDaInd.BinarySearch(aRefer([iN])) < 0 Then
                    aRef2Del.Add(aRefer([iN]))     'da die nicht enthalten sind, aussortieren, 2x Txt und Ziff gehen
                    iRefDel += 1
                End If
            Next
        End If
        If iRefDel > 0 Then     'Doch mind. ein Satz zu aktualisren??    ANFANG Deleting
            aRef2Del.Sort()
            If File.Exists(sFilTmp1) Then File.Delete(sFilTmp1)
            File.Copy(sGedFiNaT, sFilTmp1)
            _inputFileReader = FileOpen4Read(sFilTmp1, boGedEinUtf8Tmp)
            OutputFileWriter = FileOpen4Write(sGedFiNaT, boGedAusUtf8)
            aBuff.Clear()
            iCntGed = 0
            iCntGedN = 0
            prbMain.Visible = True
            prbMain.Maximum = iCntGedT
            prbMain.Value = 0
            sIn = GedEinAll()
            aBuff.Add(sIn) : _firstLine = sIn                   'erstes Rec mit header auch einlesen
            Dim sRc As Char = "H"c                               'RecType Header
            sIn = GedEinAll()
            While sIn IsNot Nothing            'jetzt wirds ordentlich bearbeitet
                If sIn.StartsWith("0") Then   '0 Satzart
                    _firstLine = sIn : iBuff = aBuff.Count         'Modus-Index
                    Select Case sRc
                        ' Only these record types are checked; header, trailer and other records
                        ' are written unchanged.
                        Case "F"c, "I"c, "L"c, "N"c, "O"c, "R"c, "S"c, "U"c
                            CheckAndEliMisRef()
                        Case Else : GedAusBuff()                'sonst normal NOtSoPlac/aBuffLesen
                    End Select                                  'Ende Deleting = normal bis reset Counter
                    sRc = FindRtyp()                            'RecType ermitteln
                Else
                    aBuff.Add(sIn)             'Selbstverständlich weitere Infos zu _firstLine aufnehmen
                    iBuff += 1
                End If
                sIn = _inputFileReader.ReadLine()
            End While
            'Zur Sicherheit noch den max Record aufnehmen
            If aBuff.Count > 0 Then GedAusBuff()
            _inputFileReader.Close()
            OutputFileWriter.Close()
            iCntGedT = iCntGedN
            prbMain.Visible = False
            If File.Exists(sFilTmp1) Then File.Delete(sFilTmp1)
        End If
    End Sub
    Private Sub CheckAndEliMisRef()
        'Prüfung ob eine idents aus dem Record zu entfernen ist, als Basis wird aRef2Del[] genutzt
        Dim iP As Integer = 1
        If aBuff.Count > 1 Then
            Do
                ' Only lines ending in "@" are checked, and aBuff(0) never is because iP starts at
                ' 1. A removed pointer line takes its deeper lines with it, but only the pointer
                ' line is counted in bCntS(58).
                If aBuff(iP).ToString.TrimEnd.EndsWith("@") AndAlso aRef2Del.IndexOf(GetIdNo(aBuff(iP).ToString)) > -1 Then
                    Dim cLvl As Char = aBuff(iP).ToString.Chars(0)
                    aBuff.RemoveAt(iP)
                    bCntS(58) += 1        'kumulierung der zu korrigierenden MissRefLines
                    If aBuff.Count > iP Then
                        While iP < aBuff.Count AndAlso cLvl < aBuff(iP).Chars(0)   'solange kl-Level als Lvl danach
                            aBuff.RemoveAt(iP)
                            If aBuff.Count <= iP Then Exit While
                        End While
                        iP -= 1     'weil Pos nach iB+1 umgesetzt - wieder akt 'iB' setzen
                    End If
                End If
                iP += 1
            Loop Until iP >= aBuff.Count
        End If                             'Alle Bearbeitungen sind innerhalb aBuff abgeschlossen
        ' The record is always written, even when only its level-0 line remains.
        GedAusBuff()
    End Sub                                                 'Ende Deleting - ruft normal Counter zurück u. aktualisiert sie
#End Region

End Class
