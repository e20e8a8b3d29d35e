' Builds the person and family selection of a genealogy data set held in parallel row arrays
' (sDaI, iDaI and boDaI for persons; sDaF, iDaF and boDaF for families), and handles a few
' controls of the selection settings. SelectPerson_VfNk_Gen turns the start persons in iFndI into
' a generation-limited ancestor and descendant set in boDaI(i_Sel). SelectPerson_Opt then widens
' that set by siblings, partners, parents, children and associated persons, marks families in
' boDaF, and checks each marked family through CheckFamAsFam. SelectPerson_Za and
' GetSelectedPerson compute the additional-field result in boSelOZP row ONE and merge it with the
' place and person search rows into boDaI(i_Sel). The expansion steps skip persons whose i_Status
' equals satYes.Göttin, the class-level boFnd array is shared by SelectPerson_Opt and its three
' Select helpers, and progress goes to prbMain every iStep records.
Partial Public Class GedRed
    Inherits Form

#Region "Personen selektieren, Vorfahren / Nachfahren"
    ''' <summary>
    ''' Vorfahren-/Nachfahren nach der eingegebenen Generationen-Anzahl auswählen
    ''' </summary>
    Private Sub SelectPerson_VfNk_Gen()
        Dim i As Integer, j As Integer, k As Integer
        Dim m As Integer, iVf As Integer
        ' One flag per person record (0 to iRecId-1). Ancestors and descendants are collected
        ' separately and OR-ed into boDaI(i_Sel) at the end; the flags also stop a person from
        ' being queued twice.
        Dim boFndVor(iRecId - 1) As Boolean, boFndNkf(iRecId - 1) As Boolean
        ' alSVf holds the generation being built, and alMVf holds a copy of the previous
        ' generation, which is walked to build the next one.
        Dim alMVf As New ArrayList
        Dim alSVf As New ArrayList
        ' Generation counts include the start person: 1 keeps only the start persons, and 3 adds
        ' parents and grandparents.
        Dim iGen As Integer = Convert.ToInt32(nudGeneratVorF.Value)
        Dim iGenN As Integer = Convert.ToInt32(nudGeneratNachK.Value)
        '=================================================================
        ' --- Generationen = 0, dann alle
        If iGen = 0 Then iGen = 60
        If iGenN = 0 Then iGenN = 60
        '#######################################################
        '### Vorfahren bestimmen ###############################
        If boVorF Then
            WriteTss(lMs(69))
            ' --- Array löschen
            For i = 0 To iRecId - 1
                boFndVor(i) = False
            Next i
            '=================================================================
            For iSvfNr = 0 To iAnzI - 1
                alSVf.Clear()
                alSVf.Add(iFndI(iSvfNr)) ' --- Source ArrayList aufbauen
                ' The start person is selected without the IsIndiOk and status checks that the
                ' ancestors must pass.
                boFndVor(alSVf(0)) = True ' --- Startperson auch Auswahl setzen
                '...................................................................
                ' --- Eltern als Vorfahren hinzufügen
                If iGen > 1 Then
                    ' Each pass j moves one generation up. Example: iGen = 3 runs j = 2 (parents)
                    ' and j = 3 (grandparents).
                    For j = 2 To iGen
                        alMVf = alSVf.Clone
                        alSVf.Clear()
                        If alMVf.Count = 0 Then Exit For ' --- keine Vorfahren mehr
                        For iMVfNr = 0 To alMVf.Count - 1
                            ' sDaI(i_Ehem, x) is read as the ';'-separated list of parent record
                            ' indexes of person x; each entry must convert with CInt.
                            If sDaI(i_Ehem, alMVf(iMVfNr)) <> "" Then
                                Dim saElt() As String = sDaI(i_Ehem, alMVf(iMVfNr)).Split(";"c)
                                ' --- gefundene Eltern zu Vorfahrenliste adden
                                For k = 0 To saElt.Length - 1
                                    iVf = CInt(saElt(k))
                                    ' A parent is kept only if IsIndiOk admits its sex, it is not
                                    ' yet flagged and its status is not satYes.Göttin. A rejected
                                    ' parent also ends that branch, because only queued persons
                                    ' are expanded.
                                    If IsIndiOk(iVf) AndAlso Not boFndVor(iVf) AndAlso iDaI(i_Status, iVf) <> satYes.Göttin Then
                                        alSVf.Add(iVf)
                                        boFndVor(iVf) = True
                                    End If
                                Next k
                            End If
                        Next iMVfNr
                    Next j
                End If ' --- sonst nur Startperson
            Next iSvfNr
        End If
        '=================================================================

        '#######################################################
        '### Bestimmung der Nachfahren ########################
        If boNachK Then
            WriteTss(lMs(70))
            For i = 0 To iRecId - 1
                boFndNkf(i) = False
            Next i
            ' Row 0 holds a child index and row 1 one of its parents. The capacity is 2*iRecId
            ' pairs, so the parent lists of all persons together must not exceed that many
            ' entries.
            Dim oaFndNgS(,) As Integer = New Integer(1, 2 * iRecId - 1) {}
            Dim iFndNgActS As New Integer
            ' Column of oaObj that stores, for each distinct parent, the index of its first pair
            ' in the sorted pair array.
            Const iChNkFSV_Vasec As Integer = 0
            Dim alChdS As New ArrayList
            Dim oaObj(,) As Object
            Dim iCndNgS As Integer
            '...................................................................
            ' --- Liste Person / Elternteil aufbauen
            For i = 0 To iRecId - 1
                ' Inverts the parent lists into (child, parent) pairs so that children can be
                ' looked up per parent.
                If sDaI(i_Ehem, i) <> "" Then
                    Dim saChd() As String = sDaI(i_Ehem, i).Split(";"c)
                    For j = 0 To saChd.Length - 1
                        oaFndNgS(0, iFndNgActS) = i
                        oaFndNgS(1, iFndNgActS) = CInt(saChd(j))
                        iFndNgActS += 1
                    Next j
                End If
            Next i
            ' Trims the pair array to the number of pairs actually filled.
            ReDim Preserve oaFndNgS(1, iFndNgActS - 1)
            ' --- Object-Array vorbereiten
            ReDim oaObj(0, iFndNgActS) ' --- zuviel
            ' Sorting the pairs by the parent row groups all children of one parent into a
            ' consecutive run. The BinarySearch below relies on alChdS being built in this sorted
            ' order.
            If iFndNgActS > 0 Then
                ' --- nach Elternteil sortieren
                Base.SortInt_1Z(oaFndNgS, 0, iFndNgActS - 1, 1, True)
            End If
            '...................................................................
            alChdS.Clear()
            ' Walks the sorted pairs once: alChdS gets each distinct parent once, and oaObj(0, n)
            ' gets the pair index where the run of parent alChdS(n) starts. Example: sorted
            ' parents 4, 4, 9 give alChdS = {4, 9} and oaObj = {0, 2}.
            Dim IndNextK As Integer = -1
            iCndNgS = 0
            For i = 0 To iFndNgActS - 1
                If IndNextK <> oaFndNgS(1, i) Then ' --- Elternteil noch nicht vorhanden
                    alChdS.Add(oaFndNgS(1, i))
                    oaObj(iChNkFSV_Vasec, iCndNgS) = i
                    IndNextK = oaFndNgS(1, i)
                    iCndNgS += 1
                End If
            Next i
            ReDim Preserve oaObj(0, iCndNgS - 1)
            '...................................................................
            ' --- FndNgS durchsuchen
            For iFndNgS = 0 To iAnzI - 1
                alSVf.Clear()
                alSVf.Add(iFndI(iFndNgS)) ' --- Neue Starposition
                ' The start person is selected unconditionally, just as in the ancestor walk.
                boFndNkf(alSVf(0)) = True ' --- Startperson dazu
                ' --- Kinder als Nachfahren hinzufügen
                If iGenN > 1 Then
                    ' Each pass moves one generation down, counted the same way as for ancestors.
                    For j = 2 To iGenN
                        alMVf = alSVf.Clone
                        alSVf.Clear()
                        If alMVf.Count = 0 Then Exit For ' --- keine Personen mehr
                        For k = 0 To alMVf.Count - 1 ' --- Für alle Objekte der Liste
                            ' A non-negative result is this person's position in the
                            ' distinct-parent list, which means the person has children.
                            m = alChdS.BinarySearch(alMVf(k))
                            If m > -1 Then
                                iVf = oaObj(iChNkFSV_Vasec, m) ' --- Index FndNgS
                                ' Reads the consecutive pairs of this parent from the start of its
                                ' run until the parent changes or the pair array ends. m is reused
                                ' here for the child index.
                                Do While alMVf(k) = oaFndNgS(1, iVf)
                                    m = oaFndNgS(0, iVf)
                                    ' Uses the same filter as the ancestor walk: allowed sex, not
                                    ' yet flagged, and not satYes.Göttin.
                                    If IsIndiOk(m) AndAlso Not boFndNkf(m) AndAlso iDaI(i_Status, m) <> satYes.Göttin Then
                                        alSVf.Add(m)
                                        boFndNkf(m) = True
                                    End If
                                    iVf += 1
                                    If iVf >= iFndNgActS Then Exit Do
                                Loop
                            End If
                        Next k
                    Next j
                End If
            Next iFndNgS
        End If

        '#######################################################
        '### Auflisten der Vorfahren / Nachfahren ##############
        ' --- Suchergebnis
        For i = 0 To iRecId - 1
            ' A person is selected if reached in either direction. With neither boVorF nor boNachK
            ' set, every person ends unselected, because both flag arrays stay False.
            boDaI(i_Sel, i) = boFndVor(i) OrElse boFndNkf(i)
        Next i

    End Sub
    ''' <summary>
    ''' Personen auswählen
    ''' </summary>
    Private Sub SelectPerson_Opt()
        Dim i As Integer, j As Integer
        ' boFndP is the incoming selection that every relation step expands from; this method only
        ' reads it.
        Dim boFndP As Boolean() = New Boolean(iRecId - 1) {}
        Dim boRela As Boolean = False
        '#######################################################
        ' --- Bool-Array löschen, Übernahme Vorfahren und Nachfahren
        boFnd = New Boolean(iRecId - 1) {}
        For i = 0 To iRecId - 1
            boFnd(i) = False
            boFndP(i) = boDaI(i_Sel, i)
        Next i
        ' Each of these is a separate all-False array of boFnd's size, so one relation kind can
        ' serve as the source of a later step without mixing in the others.
        Dim boFP() As Boolean = CType(boFnd.Clone, Boolean())         ' später anzufügende Personen
        Dim boFK() As Boolean = CType(boFnd.Clone, Boolean())         ' alle Kinder
        Dim boPKe() As Boolean = CType(boFnd.Clone, Boolean())        ' alle Partner der gefundenen Kinder
        Dim boEhen() As Boolean = CType(boFnd.Clone, Boolean())       ' alle Partner
        Dim boElt() As Boolean = CType(boFnd.Clone, Boolean())        ' alle Eltern (Vaeter, Muetter)
        Dim boGes() As Boolean = CType(boFnd.Clone, Boolean())        ' alle Geschwister

        If boGeschw Then ' --- davon müßen auch die Geschwister bestimmt werden
            ' Siblings of the incoming selection go into boGes and boFnd.
            SelectGeschw(boFndP, boGes)
        End If

        If boPartner Then ' --- Personen mit Ehefrau/mann
            SelectPartners(boFndP, boEhen)
        End If
        ' Marks a family when both spouse numbers are set and each spouse is either selected or a
        ' found partner. iDaF spouse values are 1-based record numbers, hence the -1: a wife value
        ' of 5 refers to person 4.
        If boFamDat AndAlso iRecFd > ZERO Then ' --- in Famillie angegbene Partner
            For i = 0 To iRecFd - 1
                If iDaF(i_Frau, i) > ZERO AndAlso iDaF(i_Mann, i) > ZERO _
                        AndAlso iDaF(i_Status, i) <> satYes.Göttin Then
                    If boFndP(iDaF(i_Frau, i) - 1) OrElse boEhen(iDaF(i_Frau, i) - 1) Then
                        If boFndP(iDaF(i_Mann, i) - 1) OrElse boEhen(iDaF(i_Mann, i) - 1) Then
                            boDaF(ZERO, i) = True
                        End If
                    End If
                End If
            Next i
        End If

        ' --- Personen mit ass Ind
        If boAsso AndAlso iAnzAr > 0 Then
            Dim iArPos As Integer, iStrInd As Integer
            WriteTss(lMs(66)) ' mit assoziierten Individuen
            ' Family associations are followed only when all family data is kept, or when
            ' chkRecAsso is both checked and enabled. They are also followed only for families
            ' already marked in boDaF.
            If boFamDatAll OrElse (chkRecAsso.Checked AndAlso chkRecAsso.Enabled) Then
                If iRecFd > ZERO Then
                    prbMain.Maximum = iRecFd
                    For i = 0 To iRecFd - 1
                        If i Mod iStep = ZERO Then PrbMainOut(i)
                        If boDaF(ZERO, i) AndAlso iDaF(i_Status, i) <> satYes.Göttin _
                        AndAlso sDaF(iastAss, i) <> "" Then
                            Dim aSas As String() = sDaF(iastAss, i).Split(";"c)
                            iArPos = aSas.GetUpperBound(ZERO)
                            If iArPos >= ZERO Then
                                For j = 0 To iArPos
                                    If aSas(j) <> "" Then
                                        ' FindIndexOf turns a reference into a person index.
                                        ' Negative results and satYes.Göttin persons are skipped.
                                        iStrInd = FindIndexOf("I"c, aSas(j))
                                        If iStrInd > -1 AndAlso iDaI(i_Status, iStrInd) <> satYes.Göttin Then
                                            boFnd(iStrInd) = True
                                        End If
                                    End If
                                Next j
                            End If
                        End If
                    Next i
                End If
            End If
            prbMain.Maximum = iRecId
            ' Person associations are followed for every person of the incoming selection,
            ' independent of the family option above.
            For i = 0 To iRecId - 1
                If i Mod iStep = ZERO Then PrbMainOut(i)
                If boFndP(i) AndAlso iDaI(i_Status, i) <> satYes.Göttin _
                   AndAlso sDaI(iiastAss, i) <> "" Then
                    Dim aSas As String() = sDaI(iiastAss, i).Split(";"c)
                    iArPos = aSas.GetUpperBound(ZERO)
                    If iArPos >= ZERO Then
                        For j = 0 To iArPos
                            If aSas(j) <> "" Then
                                iStrInd = FindIndexOf("I"c, aSas(j))
                                If iStrInd > -1 AndAlso iDaI(i_Status, iStrInd) <> satYes.Göttin Then
                                    boFnd(iStrInd) = True
                                End If
                            End If
                        Next j
                    End If
                End If
            Next i
        End If

        ' --- Kinder finden
        If boKind Then
            Dim saFnd() As String
            Dim iElt1 As Integer
            prbMain.Maximum = iRecId
            WriteTss(lMs(67)) ' mit Kindern
            For i = 0 To iRecId - 1
                If i Mod iStep = ZERO Then PrbMainOut(i)
                ' sDaI(iKind, i) is read as a ';'-separated list of child indexes. Children go
                ' into boFnd and also into boFK, so that their partners can be found further down.
                If iDaI(i_Status, i) <> satYes.Göttin AndAlso boFndP(i) AndAlso sDaI(iKind, i) <> "" Then
                    saFnd = sDaI(iKind, i).Split(";"c)
                    For j = 0 To saFnd.Length - 1
                        iElt1 = CInt(saFnd(j))
                        If iDaI(i_Status, iElt1) <> satYes.Göttin Then
                            boFnd(iElt1) = True  ' --- boFnd = true
                            boFK(iElt1) = True  ' --- boFK = true
                        End If
                    Next j
                End If
            Next i
        End If

        If boParent Then ' --- Personen mit ElternIndividuen
            ' Parents of the incoming selection go into boElt and boFnd.
            SelectParents(boFndP, boElt)
        End If

        ' --- Eltern erweitert
        If boFamDat AndAlso iRecFd > ZERO Then
            Dim iFndP As Integer
            Dim saFND() As String
            ' Second family pass: a still unmarked family with more than ONE '¤'-separated child
            ' entries is marked as soon as one child is selected or was found as a partner, parent
            ' or child. Child entries here are used as 0-based indexes.
            For i = 0 To iRecFd - 1
                If boDaF(ZERO, i) = False AndAlso iDaF(i_Status, i) <> satYes.Göttin _
                   AndAlso sDaF(i_Kind, i) <> "" Then
                    saFND = sDaF(i_Kind, i).Split("¤"c)
                    If saFND.Length > ONE Then  ' --- mehr als 1 Kind
                        For j = 0 To saFND.Length - 1
                            iFndP = CInt(saFND(j))
                            If boFndP(iFndP) OrElse boEhen(iFndP) OrElse boElt(iFndP) OrElse boFK(iFndP) Then
                                boDaF(ZERO, i) = True
                                Exit For
                            End If
                        Next j
                    End If
                End If
            Next i
        End If
        ' --- Eltern und Partner der Partner markieren
        If boEltPart Then SelectParents(boEhen, boFP) ' --- Eltern der Partner
        ' Like the parent call above, this adds to both boFP and boFnd; boFP later drives the last
        ' family pass.
        If boPartPart Then SelectPartners(boEhen, boFP) ' --- Partner der Partner finden

        ' --- Eine Variante für die Kindeltern = Partner aller Kinder
        If boPartKind Then
            ' --- Partner der Kinder
            SelectPartners(boFK, boPKe)
            ' boFP is replaced, not extended, by the partners of children. Persons flagged into
            ' boFP above still stay selected through boFnd.
            For i = 0 To iRecId - 1
                boFP(i) = boPKe(i)
            Next
            ' These calls add to boFP on top of the copied partners of children.
            If boEltPartKind Then SelectParents(boPKe, boFP) ' --- Eltern dazu
            If boPartPartKind Then SelectPartners(boPKe, boFP) ' Partner dazu
        End If

        ' The selection is rewritten only when at least one of these options is on. Otherwise
        ' boDaI(i_Sel) keeps the incoming selection and boRela stays False.
        If boPartner OrElse boKind OrElse boParent OrElse boAsso OrElse boGeschw Then
            For i = 0 To iRecId - 1
                boDaI(i_Sel, i) = boFndP(i) OrElse boFnd(i)
                If boZusEliPers AndAlso boDaI(i_Sel, i) Then
                    ' With boZusEliPers set, each selected person must also pass CheckEliPers,
                    ' which returns False to drop the person.
                    boDaI(i_Sel, i) = CheckEliPers(i)
                End If
                boRela = boRela Or boFP(i) ' --- Personen die zu später anzufügen sind
            Next i
        End If

        '...................................................................
        ' --- Ev Familien mit aufnehmen
        If boRela AndAlso boFamDat AndAlso iRecFd > ZERO Then
            Dim iFndP As Integer
            Dim saFND() As String
            ' Runs only if some boFP flag was set: a still unmarked family with several children
            ' is marked when any of its children is in boFP.
            For i = 0 To iRecFd - 1
                If boDaF(ZERO, i) = False AndAlso iDaF(i_Status, i) <> satYes.Göttin _
                   AndAlso sDaF(i_Kind, i) <> "" Then
                    saFND = sDaF(i_Kind, i).Split("¤"c)
                    If saFND.Length > ONE Then  ' --- mehr als 1 Kind
                        For j = 0 To saFND.Length - 1
                            iFndP = CInt(saFND(j))
                            If boFP(iFndP) Then
                                boDaF(ZERO, i) = True
                                Exit For
                            End If
                        Next j
                    End If
                End If
            Next i
        End If
        '...................................................................
        ' --- Familie nach 1 oder 2 Personen abfragen
        Dim bMinStampers As Byte = CByte(IIf(chk1PersFam.Checked = True, ONE, TWO))

        '...................................................................
        ' --- Personen in Familie sel Familie
        For i = 0 To iRecFd - 1
            ' Each marked family is rechecked against the final person selection, and
            ' CheckFamAsFam may unmark it or set its boDaF(ONE) flag. bMinStampers is ONE when
            ' chk1PersFam is checked, otherwise TWO.
            If boDaF(ZERO, i) Then
                CheckFamAsFam(i, bMinStampers)
            End If
        Next i

    End Sub
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ' -------------------------------------------------------------
    ' --- Selektiert Geschwister der als true übertragenen Personen in boSelP
    Private Sub SelectGeschw(ByVal boSelP As Boolean(), ByRef boFndP As Boolean())
        Dim i As Integer, idxp As Integer, idx As Integer, iPs As Integer
        Dim saFnd As String()
        prbMain.Maximum = iRecId
        WriteTss(lMs(163)) ' Selektiere Geschwister
        ' For each selected person, finds the family referenced in sDaI(iaFams) and flags every
        ' other entry of that family's '¤'-separated sDaF(bsDaF) list that is not satYes.Göttin.
        ' Results go into the caller's array and into boFnd.
        For i = 0 To iRecId - 1
            If i Mod iStep = ZERO Then PrbMainOut(i)
            If boSelP(i) AndAlso sDaI(iaFams, i) <> "" Then
                idxp = FindIndexOf("F"c, sDaI(iaFams, i))
                If idxp > -1 Then ' Gefundener Familienindex 
                    saFnd = sDaF(bsDaF, idxp).Split("¤"c)
                    ' A list with a single entry holds no siblings to add.
                    If saFnd.Length > 1 Then
                        For idx = 0 To saFnd.Length - 1
                            If saFnd(idx) <> i Then
                                iPs = CInt(saFnd(idx))
                                If iDaI(i_Status, iPs) <> satYes.Göttin Then
                                    boFndP(iPs) = True
                                    boFnd(iPs) = True
                                End If
                            End If
                        Next
                    End If
                End If
            End If
        Next i
    End Sub
    ' -------------------------------------------------------------
    ' --- Finden der Eltern der als true übertragenen Personen in boSelP
    Private Sub SelectParents(ByVal boSelP As Boolean(), ByRef boFndP As Boolean())
        Dim i As Integer, idx As Integer, iPs As Integer
        Dim saFnd As String()
        prbMain.Maximum = iRecId
        WriteTss(lMs(71)) ' mit Eltern
        ' For each flagged person, follows the ';'-separated indexes in sDaI(iEhem) and flags them
        ' in both the caller's array and boFnd, skipping satYes.Göttin. The source array is only
        ' read.
        For i = 0 To iRecId - 1
            If i Mod iStep = ZERO Then PrbMainOut(i)
            If boSelP(i) AndAlso sDaI(iEhem, i) <> "" Then
                saFnd = sDaI(iEhem, i).Split(";"c)
                For idx = 0 To saFnd.Length - 1
                    iPs = CInt(saFnd(idx))
                    If iDaI(i_Status, iPs) <> satYes.Göttin Then
                        boFndP(iPs) = True
                        boFnd(iPs) = True
                    End If
                Next idx
            End If
        Next i
    End Sub
    ' -------------------------------------------------------------
    ' --- Finden der Partner der als true übertragenen Personen in boSelP
    Private Sub SelectPartners(ByVal boSelP As Boolean(), ByRef boFndP As Boolean())
        Dim i As Integer, idx As Integer, iPs As Integer
        Dim saFnd As String()
        WriteTss(lMs(66)) ' mit assoziierten Individuen
        prbMain.Maximum = iRecId
        ' Same scheme as SelectParents, but following the ';'-separated indexes in sDaI(i_Ehep).
        For i = 0 To iRecId - 1
            If i Mod iStep = ZERO Then PrbMainOut(i)
            If boSelP(i) AndAlso sDaI(i_Ehep, i) <> "" Then
                saFnd = sDaI(i_Ehep, i).Split(";"c)
                For idx = 0 To saFnd.Length - 1
                    iPs = CInt(saFnd(idx))
                    If iDaI(i_Status, iPs) <> satYes.Göttin Then
                        boFndP(iPs) = True
                        boFnd(iPs) = True
                    End If
                Next idx
            End If
        Next i
    End Sub

#End Region

#Region "Personen selektieren, Zusatzfelder"
    ''' <summary>
    ''' Die Personenauswahlen / Übernahmen Zusatzfeld
    ''' </summary>
    Private Sub SelectPerson_Za()
        ' This local boFnd hides the class-level array of the same name. Row i holds the result of
        ' selection row i for each person, and the last row, iZusIdxFmax, is the overall result.
        Dim boFnd(iZusIdxFmax, iRecId - 1) As Boolean

        WriteTss(lMs(72)) ' --- Personen selektieren Zusatzfeld
        prbMain.Maximum = iRecId
        ' A negative iZusIdxFmax means no rows are defined, and boSelOZP(ONE) is then left
        ' unchanged.
        If iZusIdxFmax < ZERO Then Exit Sub


        ' Rows are evaluated in ascending order, so a combining row can only use results of rows
        ' with lower indexes.
        For i = ZERO To iZusIdxFmax

            ' --- Folgende Suchen mit Längenüberschreitung (falschem Indexe) gibt es nicht
            ' --- Die Feldbegrenzungen (SuchHilfe) werden in der Userform erstellt
            prbMain.Value = ZERO
            ' Rows below TOtdA test a field directly; the remaining rows combine two earlier rows.
            If i < TOtdA Then
                Dim iIndFndA As Integer = bZaA(i, ZERO)
                ' bZaA(i, ZERO) is the 1-based field column in sZusIF; a value of zero leaves the
                ' row all False.
                If iIndFndA > ZERO Then
                    If Not boZusDate(i) Then
                        ' Terms and record values are both lowercased, so matching ignores case. j
                        ' runs only to the second-to-last ';' part: for 'a;b' only 'a' is tested.
                        Dim saFsA As String() = sZaA(i, ZERO).ToLower.Split(";"c)
                        Dim iUpFsA As Integer = saFsA.GetUpperBound(ZERO)
                        For iRecNr = ZERO To iRecId - 1
                            If iRecNr Mod iStep = ZERO Then PrbMainOut(iRecNr)
                            ' A person may carry several values for the field, separated by '¤'.
                            Dim saZf As String() = sZusIF(iIndFndA - 1, iRecNr).ToLower.Split("¤"c)
                            Dim iUpZf As Integer = saZf.GetUpperBound(ZERO)
                            For j = ZERO To iUpFsA - 1
                                For k = ZERO To iUpZf
                                    ' In mode ONE the row becomes True as soon as CheckPaArr
                                    ' reports a match of any term against any value; with no match
                                    ' it ends False.
                                    If bZaA(i, ONE) = ONE Then
                                        ' --- UND
                                        boFnd(i, iRecNr) = CheckPaArr(saZf(k), saFsA(j))
                                        If Not boFnd(i, iRecNr) Then Continue For
                                        Exit For
                                    Else     ' --- oder
                                        ' In the other mode the test is inverted: the row stays
                                        ' True only if no term matches any value, and the first
                                        ' match ends the search with False.
                                        boFnd(i, iRecNr) = Not CheckPaArr(saZf(k), saFsA(j))
                                        If Not boFnd(i, iRecNr) Then Exit For ' --- nicht gefunden
                                    End If
                                Next
                                If bZaA(i, ONE) = ONE Then
                                    If Not boFnd(i, iRecNr) Then Continue For
                                    Exit For
                                Else     ' --- oder
                                    If Not boFnd(i, iRecNr) Then Exit For ' --- nicht gefunden
                                End If
                            Next
                        Next iRecNr
                    Else
                        For iRecNr = ZERO To iRecId - 1
                            If iRecNr Mod iStep = ZERO Then PrbMainOut(iRecNr)
                            Dim saZf As String() = sZusIF(iIndFndA - 1, iRecNr).ToLower.Split("¤"c)
                            Dim iUpZf As Integer = saZf.GetUpperBound(ZERO)
                            For k = ZERO To iUpZf
                                ' Date rows compare values as strings against the inclusive bounds
                                ' sZaAd(i, ZERO) and sZaAd(i, ONE), so '1850' lies between '1800'
                                ' and '1900'. The first value inside the range selects the person.
                                boFnd(i, iRecNr) = saZf(k) >= sZaAd(i, ZERO) AndAlso saZf(k) <= sZaAd(i, ONE)
                                If boFnd(i, iRecNr) Then Exit For ' --- gefunden
                            Next
                        Next
                    End If
                End If
            Else
                ' Position of this combining row within bZaB. bZaB(n, ZERO) and bZaB(n, TWO) are
                ' 1-based row numbers of the two operands, so the values 1 and 2 combine rows 0
                ' and 1.
                Dim iSelCountB As Integer = i - TOtdA
                Dim iIndFndB As Integer = CShort(bZaB(iSelCountB, ZERO))
                If iIndFndB > ZERO Then
                    For iRecNr = ZERO To iRecId - 1
                        If iRecNr Mod iStep = ZERO Then PrbMainOut(iRecNr)
                        ' Mode ONE gives AND; any other value gives OR, applied per person.
                        If bZaB(iSelCountB, ONE) = ONE Then
                            ' --- UND-Verknüpfung
                            boFnd(i, iRecNr) = boFnd(bZaB(iSelCountB, ZERO) - 1, iRecNr) _
                                 AndAlso boFnd(bZaB(iSelCountB, TWO) - 1, iRecNr)
                        Else
                            ' --- ODER-Verknüpfung
                            boFnd(i, iRecNr) = boFnd(bZaB(iSelCountB, ZERO) - 1, iRecNr) _
                                 OrElse boFnd(bZaB(iSelCountB, TWO) - 1, iRecNr)
                        End If
                    Next
                End If
            End If
        Next i

        For i = ZERO To iRecId - 1
            ' Only the last row is copied out, so the final row must stand for the whole query.
            boSelOZP(ONE, i) = boFnd(iZusIdxFmax, i)
        Next i


    End Sub
    ''' <summary>
    '''  OrtZusatzPersonen Logik berechnen.
    ''' </summary>
    Private Sub GetSelectedPerson()
        ' Row ZERO of boSelOZP collects the result, row ONE holds the additional-field result and
        ' row TWO the person search. boAsAnd tells whether row ZERO holds a place or additional
        ' result that the person result can be combined with.
        Dim boAsAnd As Boolean = True
        Dim i As Integer
        If boSelPlac AndAlso boSelZus Then
            ' bOrtZus ONE keeps persons found by both searches, and TWO keeps persons found by
            ' either. Any other value leaves row ZERO as the place result.
            Select Case bOrtZus
                Case ONE '  1-"UND" Ort- und Zusatzsuche richtig verknüpfen. + geht nur Und
                    For i = ZERO To iRecId - 1
                        boSelOZP(ZERO, i) = boSelOZP(ZERO, i) AndAlso boSelOZP(ONE, i)
                    Next i
                Case TWO  '2-"oder"(zus. personen anhängen)
                    For i = ZERO To iRecId - 1
                        boSelOZP(ZERO, i) = boSelOZP(ZERO, i) OrElse boSelOZP(ONE, i)
                    Next i
            End Select

        ElseIf boSelZus Then
            '=== Es darf nur die zus. Auwahl übernommen werden === in boSelOZP(ONE, i) 
            For i = ZERO To iRecId - 1
                ' Without a place search, the additional-field result replaces row ZERO.
                boSelOZP(ZERO, i) = boSelOZP(ONE, i)
            Next i

        ElseIf Not boSelPlac Then
            ' With neither a place nor an additional search, row ZERO has nothing to combine with,
            ' so a person search result is copied over instead.
            boAsAnd = False
        End If

        '...................................................................
        If boSelIndi AndAlso boAsAnd Then
            ' Same AND/OR choice as above, this time chosen by bOzPer.
            Select Case bOzPer
                Case ONE '  1-"UND" Ort- und Personensuche richtig verknüpfen.
                    For i = ZERO To iRecId - 1
                        boSelOZP(ZERO, i) = boSelOZP(ZERO, i) AndAlso boSelOZP(TWO, i)
                    Next i
                Case TWO  '2-"oder"(zus. personen anhängen)
                    For i = ZERO To iRecId - 1
                        boSelOZP(ZERO, i) = boSelOZP(ZERO, i) OrElse boSelOZP(TWO, i)
                    Next i
            End Select
        ElseIf boSelIndi Then
            For i = ZERO To iRecId - 1
                boSelOZP(ZERO, i) = boSelOZP(TWO, i)
            Next i
        End If

        ' --- Selektion übernehmen in boDaI
        For i = ZERO To iRecId - 1
            ' satYes.Göttin persons are excluded from the final selection regardless of the
            ' searches.
            boDaI(i_Sel, i) = boSelOZP(ZERO, i) AndAlso (iDaI(i_Status, i) <> satYes.Göttin)
        Next i

    End Sub
    ''' <summary>
    ''' Prüfen wie viele Personen in Familie verbleiben
    ''' </summary>
    ''' <param name="idx">IndexFamilie</param>
    ''' <param name="bMin">Mindestanzahl Personen</param>
    Private Sub CheckFamAsFam(ByVal idx As Integer, ByVal bMin As Byte)
        Dim bCount As Byte = ZERO
        ' Only families with child entries are counted; a family without children keeps its
        ' boDaF(ZERO) mark regardless of bMin.
        If boFamDat AndAlso iRecFd > ZERO Then
            Dim i As Integer, ind As Integer, saFnd() As String
            '...................................................................
            ' --- Ausgewählte Kinder in Familie zählen
            If sDaF(i_Kind, idx) <> "" Then
                saFnd = sDaF(i_Kind, idx).Split("¤"c)
                ' Counting stops at TWO, which is all the checks below need. Example: with bMin =
                ' TWO and children '3¤7¤9', of which only 7 is selected, bCount is 1, so the
                ' family is unmarked and boDaF(ONE) is set.
                For i = 0 To saFnd.Length - 1
                    ind = CInt(saFnd(i))
                    If boDaI(i_Sel, ind) Then
                        bCount += ONE
                        If bCount = TWO Then Exit For
                    End If
                Next i
                If bCount < bMin Then
                    boDaF(ZERO, idx) = False
                End If
                If bCount < TWO Then boDaF(ONE, idx) = True ' --- gefundene Familie Eintr.Del
            End If
            '...................................................................
            ' --- Partner in Familie richtig eintragen
            If (iDaF(i_Frau, idx) > ZERO AndAlso iDaF(i_Mann, idx) > ZERO) AndAlso boDaF(ZERO, idx) Then
                ' Spouse values are 1-based. If either spouse of a still marked family is
                ' unselected, boDaF(ONE) is set.
                If Not boDaI(i_Sel, iDaF(i_Frau, idx) - 1) OrElse Not boDaI(i_Sel, iDaF(i_Mann, idx) - 1) Then
                    boDaF(ONE, idx) = True
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Prüfen, ob Index freigegeben entsprechend boStamm und Geschlecht
    ''' </summary>
    ''' <param name="idx">Indexierte Person</param>
    ''' <returns></returns>
    Private Function IsIndiOk(ByVal idx As Integer) As Boolean
        Dim boRet As Boolean
        ' With boStamm set, boStV admits only sex 'M', and otherwise boStM admits only 'F'; with
        ' neither flag, every person is rejected. Without boStamm every index passes.
        If boStamm Then
            boRet = False
            If boStV Then
                If sDaI(i_Sex, idx) = "M" Then boRet = True
            Else
                If boStM Then
                    If sDaI(i_Sex, idx) = "F" Then boRet = True
                End If
            End If
        Else
            boRet = True
        End If
        Return boRet
    End Function
    ''' <summary>
    ''' Der Name kommt ursprünglich von Zusatzselektion Elimination von Personen
    ''' Nun ist damit eine simple Eingrenzung gemeint.
    ''' </summary>
    ''' <param name="idx">Indexobjekt der Person in aIndiRec</param>
    ''' <returns>Verblieben in Auswahl-Menge?</returns>
    Private Function CheckEliPers(ByVal idx As Integer) As Boolean
        ' The person's raw record from aIndiRec is searched. The result stays True (keep) unless a
        ' matching entry is found, which turns it False.
        Dim sFnd As String = aIndiRec(idx)
        Dim sHlp1 As String = "", sSatz1 As String = "", sStrLeft1 As String = ""
        Dim sHlp2 As String = "", sSatz2 As String = "", sStrLeft2 As String = ""
        Dim s1 As String = "", si1 As String = ""
        Dim sSuch1 As String = "", sSuch2 As String = ""
        Dim boFndSt1 As Boolean = False, boFndSt2 As Boolean = False
        '...................................................................
        ' --- Standard: Person bleibt in Auswahl
        CheckEliPers = True
        '...................................................................
        ' --- für Such-Info ein ¤ vorne dran stellen
        sSuch1 = "¤" & sZusEliPers(ZERO)
        If boSuch2 Then
            sSuch2 = "¤" & sZusEliPers(ONE)
        End If
        '...................................................................
        ' --- Werte aufsplitten
        Base.SplitRec(sHlp1, sSatz1, sStrLeft1, sFnd, sSuch1)
        ' The loop runs while SplitRec returns a non-empty sSatz1, feeding the returned sStrLeft1
        ' back in to step through the record.
        s1 = sStrLeft1
        '...................................................................
        ' --- Suche vorbereiten
        Do While sSatz1.Length > 0
            boFndSt1 = False
            ' With bZusEliPers(ZERO) = ZERO, an entry counts only if its second '¤'-part equals
            ' the search text; otherwise every returned entry counts as a hit.
            If CInt(bZusEliPers(ZERO)) = ZERO Then
                boFndSt1 = sSuch1 = "¤" & sSatz1.Split("¤"c)(ONE)
            Else
                boFndSt1 = True
            End If
            '...................................................................
            ' --- Ja, wenn der Hauptstring zutrifft
            If boFndSt1 Then
                If boSuch2 Then

                    ' With a second search text, the matched entry sSatz1 is scanned for
                    ' sub-entries the same way, using bZusEliPers(ONE) for the exact-or-any
                    ' choice.
                    Base.SplitRec(sHlp2, sSatz2, sStrLeft2, sSatz1, sSuch2)
                    si1 = sStrLeft2

                    Do While sSatz2.Length > ZERO
                        boFndSt2 = False
                        If bZusEliPers(ONE) = ZERO Then
                            boFndSt2 = sSuch2 = "¤" & sSatz2.Split("¤"c)(ONE)
                        Else
                            boFndSt2 = True
                        End If
                        '...................................................................
                        ' --- Ja weiter prüfen , ob Stringende = zus. Selektionsstring
                        If boFndSt2 Then
                            ' A hit on both levels drops the person.
                            CheckEliPers = Not boFndSt2 ' --- Person eliminieren
                            Exit Function
                        End If
                        ' --- Weitersteppen
                        si1 = sStrLeft2
                        Base.SplitRec(sHlp2, sSatz2, sStrLeft2, si1, sSuch2)
                        si1 = sStrLeft2
                    Loop
                Else
                    ' Without a second search text, a hit on the first level drops the person.
                    CheckEliPers = Not boFndSt1 ' --- Person eliminieren
                    Exit Function
                End If
            End If
            '...................................................................
            ' --- weitersteppen
            s1 = sStrLeft1
            ' No decision in this entry, so the search continues with the remaining text.
            Base.SplitRec(sHlp1, sSatz1, sStrLeft1, s1, sSuch1)
            s1 = sStrLeft1
        Loop             ' --- Ende Satz1
        '...................................................................

    End Function
#End Region

#Region "Verschiedenes"
    ''' <summary>
    ''' Für Kontrollanzeige
    ''' </summary>
    ''' <param name="sndr"></param>
    ''' <param name="e"></param>
    Private Sub txtEliT11_TextChanged(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles txtEliT11.TextChanged
        ' Like "#*" matches text starting with a digit, which is removed before leading spaces are
        ' trimmed. Setting Text raises this event again, so all leading digits go: '12 ab' becomes
        ' '2 ab' and then 'ab'.
        If txtEliT11.Text Like "#*" Then
            txtEliT11.Text = txtEliT11.Text.Remove(ZERO, ONE).TrimStart
        End If
    End Sub
    ''' <summary>
    ''' Für Kontrollanzeige
    ''' </summary>
    ''' <param name="sndr"></param>
    ''' <param name="e"></param>
    Private Sub txtEliT12_TextChanged(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles txtEliT12.TextChanged
        ' Same digit stripping as for txtEliT11.
        If txtEliT12.Text Like "#*" Then
            txtEliT12.Text = txtEliT12.Text.Remove(ZERO, ONE).TrimStart
        End If
    End Sub

#End Region

#Region "Settings Definitionen Default"
    ''' <summary>
    ''' Hilfe Tooltips Zusatz Definitionen
    ''' </summary>
    ''' <param name="sndr"></param>
    ''' <param name="e"></param>
    Private Sub CmdExplAdd_Click(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles cmdExplAdd.Click
        ' Opens a non-modal info window whose title and text come from lMs, with a fixed minimum
        ' and start size of 370 by 270.
        Dim frmZusatzInfo As New frmShowInfo
        frmZusatzInfo.Text = lMs(159) '"Zusatzangaben - Einleitende Informationen"
        frmZusatzInfo.lblInfo1.Text = lMs(160)
        With frmZusatzInfo
            .MinimumSize = New System.Drawing.Size(370, 270)
            .Size = New System.Drawing.Size(370, 270)
        End With

        frmZusatzInfo.Show()
    End Sub
    ''' <summary>
    ''' Löschen der Zeile 1
    ''' </summary>
    ''' <param name="sndr"></param>
    ''' <param name="e"></param>
    Private Sub CmdAdd1_Click(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles cmdAdd1.Click
        ' Buttons 1 to 4 reset one definition row each; SetFrmAddDef(ZERO) would reset all four.
        SetFrmAddDef(ONE)
    End Sub
    ''' <summary>
    ''' Löschen der Zeile 2
    ''' </summary>
    ''' <param name="sndr"></param>
    ''' <param name="e"></param>
    Private Sub CmdAdd2_Click(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles cmdAdd2.Click
        SetFrmAddDef(TWO)
    End Sub
    ''' <summary>
    ''' Löschen der Zeile 3
    ''' </summary>
    ''' <param name="sndr"></param>
    ''' <param name="e"></param>
    Private Sub CmdAdd3_Click(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles cmdAdd3.Click
        SetFrmAddDef(3)
    End Sub
    ''' <summary>
    ''' Löschen der Zeile 4
    ''' </summary>
    ''' <param name="sndr"></param>
    ''' <param name="e"></param>
    Private Sub CmdAdd4_Click(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles cmdAdd4.Click
        SetFrmAddDef(4)
    End Sub
    ''' <summary>
    ''' Zusatzdefinition zurücksetzen (0 = alle Zeilen)
    ''' </summary>
    ''' <param name="i">Zeile</param>
    Private Sub SetFrmAddDef(ByVal i As Byte)
        ' A row is reset when its own number or ZERO is passed: the same ';;;;;;;' value is handed
        ' to Grxd.TransData for that row's text control.
        If i = ZERO OrElse i = ONE Then
            Grxd.TransData("txtAddT1", ";;;;;;;")
        End If
        If i = ZERO OrElse i = TWO Then
            Grxd.TransData("txtAddT2", ";;;;;;;")
        End If
        If i = ZERO OrElse i = 3 Then
            Grxd.TransData("txtAddT3", ";;;;;;;")
        End If
        If i = ZERO OrElse i = 4 Then
            Grxd.TransData("txtAddT4", ";;;;;;;")
        End If
        ' Called after any reset, including the all-rows case.
        SetZusatzAuswColor(ONE)
    End Sub
    ''' <summary>
    ''' Ein-Ausblendung feststellen
    ''' </summary>
    ''' <param name="sndr"></param>
    ''' <param name="e"></param>
    Private Sub CmbAdd_SelectedIndexChanged(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles cmbAdd4.SelectedIndexChanged, cmbAdd3.SelectedIndexChanged, cmbAdd2.SelectedIndexChanged, cmbAdd1.SelectedIndexChanged
        CheckPnlAdd()
    End Sub
    ''' <summary>
    ''' Jenach "cmbAdd1 - cmbAdd4" Ein-Ausblende-Zustand
    ''' </summary>
    Private Sub CheckPnlAdd()
        ' A panel is enabled only when an entry past the first is chosen; index ZERO or no
        ' selection (-1) disables it.
        pnlAdd1.Enabled = cmbAdd1.SelectedIndex > ZERO
        pnlAdd2.Enabled = cmbAdd2.SelectedIndex > ZERO
        pnlAdd3.Enabled = cmbAdd3.SelectedIndex > ZERO
        pnlAdd4.Enabled = cmbAdd4.SelectedIndex > ZERO
    End Sub
    ''' <summary>
    ''' Infosammlung Index wurde in der cmbDf0 ausgewählt.
    ''' Falls das Feld = Datum, Voreinstellung verändern, sonst Infos sammeln
    ''' </summary>
    ''' <param name="sndr"></param>
    ''' <param name="e"></param>
    Private Sub CmbDf0_SelectedIndexChanged(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles cmbDf0.SelectedIndexChanged
        ' Combo indexes are offset by one from the field arrays: index i refers to boZusDate(i -
        ' ONE).
        Dim i As Short = CShort(cmbDf0.SelectedIndex)
        If i > ZERO Then
            ' Switches to the text and value inputs first, then to the date range inputs if the
            ' chosen field is date-related.
            txtVd0.Visible = False
            txtBd0.Visible = False
            lblVd0.Visible = False
            lblBd0.Visible = False
            lblDate0.Visible = False

            cmbDv0.Visible = True
            txtDf0.Visible = True

            WriteTss("")
            If IsSelectedA_Defined(i) Then ' --- Any changes with selection
                If boZusDate(i - ONE) Then ' --- Selection is date related
                    txtVd0.Visible = True
                    txtBd0.Visible = True
                    lblVd0.Visible = True
                    lblBd0.Visible = True
                    lblDate0.Visible = True

                    cmbDv0.Visible = False
                    txtDf0.Visible = False
                End If
            Else ' --- Reset to 0 if there is nothing found
                WriteTss(lMs(171))
                ' Resetting the index raises this handler again with ZERO, which only sets the
                ' cmdPrüf color and leaves the inputs' visibility as it was.
                cmbDf0.SelectedIndex = ZERO
            End If
        End If
        ' Every change, including a reset, colors cmdPrüf red.
        cmdPrüf.ForeColor = Color.Red
    End Sub
    Private Sub CmbDf1_SelectedIndexChanged(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles cmbDf1.SelectedIndexChanged
        ' Same handling as for cmbDf0, applied to the second set of inputs.
        Dim i As Short = CShort(cmbDf1.SelectedIndex)
        If i > ZERO Then
            txtVd1.Visible = False
            txtBd1.Visible = False
            lblVd1.Visible = False
            lblBd1.Visible = False
            lblDate1.Visible = False

            cmbDv1.Visible = True
            txtDf1.Visible = True

            WriteTss("")
            If IsSelectedA_Defined(i) Then
                If boZusDate(i - ONE) Then ' --- Selection is date related
                    txtVd1.Visible = True
                    txtBd1.Visible = True
                    lblVd1.Visible = True
                    lblBd1.Visible = True
                    lblDate1.Visible = True

                    cmbDv1.Visible = False
                    txtDf1.Visible = False
                End If
            Else
                ' --- Reset to 0 if there is nothing found
                WriteTss(lMs(171))
                cmbDf1.SelectedIndex = ZERO
            End If
        End If
        cmdPrüf.ForeColor = Color.Red
    End Sub

    Private Sub CmbDf2_SelectedIndexChanged(ByVal sndr As System.Object, ByVal e As System.EventArgs) Handles cmbDf2.SelectedIndexChanged
        ' This row has no date inputs, so a date-related field is refused with message lMs(173),
        ' and an undefined field with lMs(171); both reset the choice to ZERO.
        Dim i As Short = CShort(cmbDf2.SelectedIndex)
        If i > ZERO Then
            WriteTss("")
            If IsSelectedA_Defined(i) Then
                If boZusDate(i - ONE) Then ' --- Selection is date related
                    WriteTss(lMs(173))
                    cmbDf2.SelectedIndex = ZERO
                End If
            Else
                ' --- Reset to 0 if there is nothing found
                WriteTss(lMs(171))
                cmbDf2.SelectedIndex = ZERO
            End If
        End If
        cmdPrüf.ForeColor = Color.Red
    End Sub
#End Region

End Class
