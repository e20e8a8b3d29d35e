Imports System.IO
Imports System.Text

Partial Public Class GedRed
    Inherits System.Windows.Forms.Form

#Region " Variable 1"

#End Region

#Region " Var-Višs aus Base-Modul "
#End Region

#Region " Controls "
#End Region

#Region " Personen auflisten "
    Private Sub AusPersonList()
        ' Ausgabe der selektierten Personen als Liste in Txtbox

        Dim iL As Integer                                                       ' Hilfsfelder
        Dim iMaxLeng As Integer = 30                                            '   Maximale Länge der LevelO-Zeile, Mindestlänge 30
        Prep_iFndI()

        ' With no selected persons, no list file is written and cmdEditList keeps its state.
        If iAnzI > 0 Then

            frmProbAuswahl.iAnzLbAva = iAnzI
            ReDim frmProbAuswahl.sProbA(4, frmProbAuswahl.iAnzLbAva)
            frmProbAuswahl.BuildsProbA()
            ' Sorts by bProbSrtIdx only when rdbSortOut1 is checked, otherwise by column 0.
            frmProbAuswahl.SortsProbAS(CInt(IIf(rdbSortOut1.Checked, bProbSrtIdx, 0)), True, False)

            ' Widens the name column to the longest "row1, row2" text. Example: if the longest
            ' name has 42 characters, every line is padded to 42. Unchecked, the width stays 30
            ' and longer names push their date out of line, since PadRight never cuts.
            If chkOutLen.Checked Then
                For iL = 0 To iAnzI - 1
                    iMaxLeng = Math.Max(iMaxLeng, (frmProbAuswahl.sProbA(1, iL) & ", " & frmProbAuswahl.sProbA(2, iL)).Length)
                Next
            End If

            Try
                ' An existing list file is overwritten.
                oFiW = New System.IO.StreamWriter(sGedFiNaL, False, Encoding.UTF8)
                oFiW.WriteLine(Base.InsDat(lMb(36), CStr(DateAndTime.Now), "", "", ""))                     ' Start-Time der Anwng ausgegeben
                oFiW.WriteLine(Base.InsDat(lMs(84), sGedFiNaM, "", "", ""))                                 '   Ursprungsdatei
                oFiW.WriteLine("-".PadRight(80, "-"c))

                For iL = 0 To iAnzI - 1
                    ' Row 0 of sProbA is the person index into sDaI, and rows 3 and 4 feed the
                    ' date column.
                    oFiW.WriteLine((frmProbAuswahl.sProbA(1, iL) & ", " & frmProbAuswahl.sProbA(2, iL)).PadRight(iMaxLeng, " "c) _
                                        & frmProbAuswahl.PrepDateB2D(frmProbAuswahl.sProbA(3, iL), frmProbAuswahl.sProbA(4, iL)) & "  -> " & sDaI(26, CInt(frmProbAuswahl.sProbA(0, iL))))
                Next

                oFiW.WriteLine(Base.InsDat(lMs(86), CStr(iAnzI), "", "", ""))                               '   Anz der selektierten Personen

                oFiW.Close()

                ' The edit button is enabled only after the file was fully written and closed.
                cmdEditList.Enabled = True

            Catch SchreibException As Exception
                WriteTss(lMs(87))
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Writes the chosen rules as a text report. Errors while opening or writing the file are not
    ''' caught here and reach the caller.
    ''' </summary>
    Private Sub AusRuleDS()
        ' Regelsatz-Text ausgeben

        Dim oFiW As New StreamWriter(sDsRuleFile,
                                     False, System.Text.Encoding.UTF8)                                      ' File-Schreib-Objekt

        oFiW.WriteLine(Base.InsDat(lMb(36), CStr(DateAndTime.Now), "", "", ""))             ' Start-Time der Anwng ausgegeben
        oFiW.WriteLine(lMs(100).ToUpper)
        oFiW.WriteLine(lMs(101))                                                                ' "Personen werden, wenn vorhanden, (auch) gelöscht ..."
        ' Death and marriage years appear only when above 0, while the birth value is always
        ' written.
        If nudTod.Value > 0 Then
            oFiW.WriteLine(Base.InsDat(lMs(102), CStr(nudTod.Value), "", "", ""))
        End If
        If nudHeirat.Value > 0 Then
            oFiW.WriteLine(Base.InsDat(lMs(103), CStr(nudHeirat.Value), "", "", ""))
        End If
        oFiW.WriteLine(Base.InsDat(lMs(104), CStr(nudGeburt.Value), "", "", ""))
        oFiW.WriteLine(lMs(105))                                                        '   Entfernen von ... in Indis und Orten

        If boDs1(0) Then
            oFiW.WriteLine(lMs(108) & lMs(109) & """" & txtRepLoc.Text & """")
                                                                                        '   Ort "Entfernen von "<txtRepLoc.Text> durch nichts"
        End If
        If boDs1(4) Then
            oFiW.WriteLine(lMs(108) & lMs(110))                                         '   Entfernen von PLACE.FORM in Orten
        End If
        If boDs1(3) Then
            oFiW.WriteLine(lMs(107) & lMs(110))                                         '   Entfernen von PLACE.FORM in Indis
        End If
        If boDs1(6) Then
            oFiW.WriteLine(lMs(111))                                                    '  Nicht verwendete Indis und Orte entfernen
        End If

        If boDs1(2) Then
            oFiW.WriteLine(lMs(112) & """" & txtRepVn.Text & """")
        End If
        If boDs1(5) Then
            oFiW.WriteLine(lMs(112) & lMs(113))                                         '   Ausnahmen an Orte weitergeben
        End If
        If boDs1(1) Then
            oFiW.WriteLine(lMs(114))                                                    '   Ortswissen in Zusatz-Dateien
        End If
        If boDs1(7) Then
            oFiW.WriteLine(lMs(115))                                                    ' Entfernen von SOUR.XREF in allen Eigenschaften (außer Quellen)
        End If


        oFiW.WriteLine(lMs(117))                                                        '   Selection für Einzel-Daten-Ereignisse (8-14)

        If rdbDs1.Checked Then
            oFiW.WriteLine(lMs(118) & lMs(119) & lMs(120))                              '   cD: Einsch. ...; außerhalb (jedoch) bei ...
        End If

        If rdbDs4.Checked Then

            oFiW.WriteLine(lMs(118) & lMs(186) & lMs(187))                              '   Einsch. v Indi-x; einschl. bei Cousin, und Cousine

        End If

        If rdbDs2.Checked Then
            oFiW.WriteLine(lMs(121))                                                    '   cD: Einsch. ...; außerhalb ohne Ausnahmen
        End If
        If rdbDs3.Checked Then
            oFiW.WriteLine(lMs(122))                                                    '   cD: Einsch. ........
        End If

        '  Regelsatz Preview
        If chkDprSfDeat.Checked Or chkDprSfAftAll.Checked Or chkDprSfAftDate.Checked _
                                   Or chkDprSfAddEltKi.Checked Or chkDprSfPaddP.Checked Or chkDprSfAddNoDate.Checked _
                                   Or chkDprSfRemKiElt.Checked Or chkDprSfRemPP.Checked Or chkDprSfRemEltKi.Checked Or chkDprSfRemNoDE.Checked Then

            oFiW.WriteLine(lMs(178))

            '  Eigenschaft für Personen entfernen
            If chkDprSfDeat.Checked Or chkDprSfAftAll.Checked Or chkDprSfAftDate.Checked Then
                oFiW.WriteLine("")                                                      '   eine Leerzeile
                oFiW.WriteLine(grpDprSf1.Text)                                          '   Eigenschaft entfernen
                If chkDprSfDeat.Checked Then
                    oFiW.WriteLine(lMs(124))                                            '   Tod der Person
                End If

                If chkDprSfAftAll.Checked Or chkDprSfAftDate.Checked Then

                    If chkDprSfAftAll.Checked Then
                        oFiW.WriteLine(lMs(125))                                        '   Jedes Ereignis der Person (auch ohne DAT) nach Tod
                    End If
                    If chkDprSfAftDate.Checked Then
                        oFiW.WriteLine(Base.InsDat(lMs(126), sDatAft, "", "", ""))      '   Ereignisdatum nach Tod: ohne Tod-Dat:..., oder wenn..
                        If chkDprSfAftDateB.Checked Then
                            ' Line breaks in the caption are replaced so the text stays on one
                            ' report line.
                            oFiW.WriteLine(chkDprSfAftDateB.Text.Replace(vbCrLf, " ")) '   Dat.-Prüfung unspez.
                        End If
                    End If

                End If
            End If

            '  Eigenschaft für nicht-voll-gedenkte Personen im Verfahren modifizieren
            If chkDprSfAddEltKi.Checked Or chkDprSfPaddP.Checked Or chkDprSfAddNoDate.Checked _
                                       Or chkDprSfRemKiElt.Checked Or chkDprSfRemPP.Checked Or chkDprSfRemEltKi.Checked Or chkDprSfRemNoDE.Checked Then

                oFiW.WriteLine("")                                                      '   eine Leerzeile
                oFiW.WriteLine(grpDprSf2.Text)                                          '   Eigenschaft modifizieren

                If chkDprSfAddNoDate.Checked Or chkDprSfPaddP.Checked Or chkDprSfAddEltKi.Checked Then

                    If chkDprSfAddEltKi.Checked Then
                        oFiW.WriteLine(Base.InsDat(lMs(176), sDatAft, "", "", ""))      '    hinzu: Eltern für Ehe bzw. Kinderlose...(Ereignisdatum)
                    End If
                    If chkDprSfPaddP.Checked Then
                        oFiW.WriteLine(lMs(197))                                        '   sowie Partner- und Partn.Elternteil hinzufügen (ohne Datum)
                    End If
                    If chkDprSfAddNoDate.Checked Then
                        oFiW.WriteLine(lMs(123))                                        ' Eltern hinz.(o.D.), weil Kind u/o Pt o.D.
                    End If
                End If

                ' The removal options are written only when chkDprSfDeat or chkDprSfAddNoDate is
                ' also checked.
                If chkDprSfDeat.Checked Or chkDprSfAddNoDate.Checked Then

                    If chkDprSfRemKiElt.Checked Then
                        oFiW.WriteLine(Base.InsDat(lMs(177), sDatAft, "", "", ""))      '   EltTeil entfernen (Ereignisdatum) v Ki, o. Kind, Kind ohne D ....
                    End If
                    If chkDprSfRemPP.Checked Then
                        oFiW.WriteLine(lMs(198))                                        ' PP-Rel entf., d.h. Partner + PartnerElternteil, weil Person ohne DatEw o. mindes.ein Part.Eltern od.Ki o.Eigensch)
                    End If
                    If chkDprSfRemEltKi.Checked Then
                        oFiW.WriteLine(Base.InsDat(lMs(199), sDatAftElKi, "", "", "")) ' Eltern u Kinderbez. entfernen, wenn alle ohne Datum (<Datum>) 
                    End If
                    If chkDprSfRemNoDE.Checked Then
                        oFiW.WriteLine(lMs(200))                                        '   Eltern-Kind entf., w.Eltern- und Kind-Pers. ohne Datum
                    End If

                End If
            End If

        End If

        '   Regelsatz Blatt 1, gedanklich auf Blatt 2 für Events
        If boDsSp Then                                                              '  Subevents fürIndis und Familien auswählen
            oFiW.WriteLine(lMs(128) & lMs(129))

            If chkDsSpCod1.Checked Then
                oFiW.WriteLine(" 1: " & chkDsSpCod1.Text)
            End If
            If chkDsSpCod2.Checked Then
                oFiW.WriteLine(" 2: " & chkDsSpCod2.Text)
            End If
            If chkDsSpCod3.Checked Then
                oFiW.WriteLine(" 3: " & chkDsSpCod3.Text)
            End If
            If chkDsSpCod4.Checked Then
                oFiW.WriteLine(" 4: " & chkDsSpCod4.Text)
            End If
        End If

        ' The separator marks the end of the rule set.
        oFiW.WriteLine(vbCrLf & "##########")
        oFiW.Close()
    End Sub

    ''' <summary>
    ''' typ must be "F" or "I". Any other character returns -1.
    ''' </summary>
    Public Function FindIndexOf(typ As Char, value As String) As Integer
        ' Returns the array index of the element, if exists, or -1 if not
        Dim index As Integer = -1
        Select Case typ
            Case "F"c
                ' BinarySearch needs aFaRso and aInRso in ascending order. A miss returns a
                ' negative complement, which is mapped to -1 here. A hit gives the sorted
                ' position, which iFam and iIndi convert to the record index.
                index = aFaRso.BinarySearch(value)
                If index > -1 Then
                    index = iFam(0, index)
                Else
                    index = -1
                End If
            Case "I"c
                index = aInRso.BinarySearch(value)
                If index > -1 Then
                    index = iIndi(0, index)
                Else
                    index = -1
                End If

        End Select
        Return index
    End Function

#End Region

#Region "Select Data and copy"

    Private Function IsReady4Select() As Boolean
        ' Prüfen, ob ged-Datei, gxpd-Datei existieren, ob ein Persons- oder Ort-Selektionskriterium angegeben ist
        Dim boResult As Boolean = True

        If Not IsGedThere() Then                            '   prüfen, ob Ged-Datei vorhanden ob Ja: Filenamen setzen
            WriteTss(Base.InsDat(lMb(33), "ged", "", "", ""))
            Return False
        End If

        boZusNoErr = CheckFormelAdd()
        ' The colour test below reads these marks, so they must be set after CheckFormelAdd and
        ' before that test.
        Call SetZusatzAuswColor(1)                      ' rot einfärben, wenn Fehler

        ' Color.ToString yields "Color [Red]" only for the named colour. A colour built from ARGB
        ' values prints its components instead, so the markers must be set with Color.Red and
        ' Color.Pink to be noticed here.
        If cmdPersAusw.ForeColor.ToString <> "Color [Red]" AndAlso lblAuswOrt.ForeColor.ToString <> "Color [Red]" AndAlso lblAuswZusatz.ForeColor.ToString <> "Color [Red]" AndAlso
                 cmdPrüf.ForeColor.ToString <> "Color [Red]" AndAlso txtGxpdDatei.BackColor.ToString <> "Color [Pink]" Then

            If File.Exists(sGxpdFiNa) Then
                ' Selecting by level-1 tags with an empty tag list is refused, and tab 4 is shown.
                If Not (rdbDataSel2.Checked And (clbLvl1Tag.Items.Count = 0)) Then
                    ' With no place, person or additional selection and the year group disabled,
                    ' nothing would restrict the output. In quiet mode all persons are taken
                    ' without asking.
                    If Not (boSelPlac Or boSelIndi Or boSelZus Or grpDsJahre.Enabled) Then
                        ' noch keine Einschränkungen vorgenommen wurden
                        If Not boQuiet Then
                            Dim Button As System.Windows.Forms.DialogResult
                            Button = MessageBox.Show(lMs(155), lMs(154), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If Button = System.Windows.Forms.DialogResult.Yes Then
                                boAllPers = True
                                boResult = True
                            Else
                                WriteTss(lMb(24))
                                boResult = False
                            End If
                        Else
                            boAllPers = True
                            boResult = True
                        End If
                    End If
                Else
                    WriteTss(lMs(153))
                    tabContRed.SelectTab(4)
                    boResult = False
                End If
            Else
                WriteTss(Base.InsDat(lMb(33), "gxpd", "", "", ""))
                boResult = False
            End If
        Else
            WriteTss(lMs(9))                                                            '  die Parameter für die Auswahl anpassen
            boResult = False
        End If
        Return boResult
    End Function
    ''' <summary>
    ''' sGedFiNaO must not be Nothing. An empty name is rejected without touching the file system,
    ''' and on failure tab 0 is shown.
    ''' </summary>
    Private Function IsGedThere() As Boolean
        ' prüft, ob die ausgewählte ged-Datei existiert

        IsGedThere = (sGedFiNaO.Length > 0 AndAlso File.Exists(sGedFiNaO))

        If Not IsGedThere Then
            WriteTss(lMs(40))
            tabContRed.SelectTab(0)
        End If
    End Function
    ''' <summary>
    ''' Persons are counted from row 1 of boDaI, families from row 0 of boDaF.
    ''' </summary>
    Private Sub GetCounterIF()
        ' Zählen, wie viele Indis und Fams ausgewählt sind
        Dim L As Integer

        iAnzI = 0
        For L = 0 To iRecId - 1
            If boDaI(1, L) Then
                iAnzI += 1
            End If
        Next

        iAnzF = 0
        For L = 0 To iRecFd - 1
            If boDaF(0, L) Then
                iAnzF += 1
            End If
        Next

    End Sub
    Private Sub SelectAll()
        ' Auswahl alle Indi

        For L As Integer = 0 To iRecId - 1                                        '   Durchlaufen aller Indis 
            ' Persons with iDaI(3, ) = 4 are never selected, and everyone else is, replacing any
            ' earlier selection.
            boDaI(1, L) = iDaI(3, L) <> 4
        Next

    End Sub
    Private Sub SelectOrt()
        ' Alle Personen, die im Ort leben bzw. gelebt haben werden selektiert

        Dim bOrtYN((iRecId - 1)) As Boolean                                     ' temp. Ergebnisfeld Ort ist true, wenn Ort in Person vorhanden ist also OK
        Dim I, J, K As Integer                                                          ' Hilfsfelder

        For I = 0 To iRecId - 1                                                         '   temp. alle Orte auf false setzen
            bOrtYN(I) = False
        Next

        ' Values are lower-cased as well before the Like test, so matching ignores case. Entries
        ' are Like patterns, not substrings.
        sArrOrt = sOrtFilt.ToLower.Split(";"c)                                  '   Eingabefeld Ort aufbereiten
        K = sArrOrt.GetUpperBound(0)
        ' Split on an empty string still returns one empty element, so the count is forced to 0
        ' rather than 1 + K. Example: "berlin; *dorf" gives two patterns, and "" gives none.
        iAnzO = CInt(IIf(sOrtFilt.Length = 0, 0, 1 + K))

        If iAnzO > 0 Then
            ' sOrtFilt.Length > 0
            WriteTss(lMs(63))

            For I = 0 To K                                                  ' Ort ohne Leerzeichen initial und in LowerCase
                ' Spaces around ';' are dropped, while inner spaces stay part of the pattern.
                sArrOrt(I) = sArrOrt(I).Trim
            Next


            ' Selektion (markieren der Orte) über die Familien, Familienort=6 und Ereignisort=8
            If iRecFd > 0 Then                 ' wenn Vor- bzw. Nachkommen einbeziehen ein Muss ist, dann setzen 
                ' The family pass comes first and ORs its hits in. The person pass below only
                ' tests persons still without a hit, so a family hit is never overwritten.
                If boOrt(6) Or boOrt(8) Then
                    prbMain.Maximum = iRecFd
                    prbMain.Value = 0
                    For J = 0 To iRecFd - 1                                             '   Durchlaufen aller Fams (-Idx-Recs)
                        ' The progress bar is refreshed only every iStep-th record to keep the UI
                        ' cost low.
                        If J Mod iStep = 0 Then
                            PrbMainOut(J)
                        End If
                        For I = 1 To 2                                                  '   Beide Fam-Memb durchlaufen
                            ' The two member slots hold person index + 1, with 0 meaning empty, so
                            ' K is the zero-based index into bOrtYN.
                            If iDaF(I, J) > 0 Then
                                K = iDaF(I, J) - 1
                                If K > -1 Then
                                    If boOrt(6) Then
                                        bOrtYN(K) = bOrtYN(K) OrElse CheckOrtPa(sDaF(1, J))
                                    End If
                                    If boOrt(8) AndAlso sDaF(5, J).Length > 0 Then
                                        bOrtYN(K) = bOrtYN(K) OrElse CheckEvOrtPa(sDaF(5, J))
                                    End If
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            prbMain.Maximum = iRecId
            prbMain.Value = 0
            For J = 0 To iRecId - 1                                 ' alle Indis durchgehen und 
                If J Mod iStep = 0 Then PrbMainOut(J)               '   Zähler anzeigen

                ' noch kein Treffer
                If Not bOrtYN(J) Then
                    ' Place fields 0-5 are tested in turn, stopping at the first match.
                    For I = 0 To 5
                        If boOrt(I) Then
                            ' Ort-Selektionskriterium
                            bOrtYN(J) = CheckOrtPa(sDaI(iParO(I), J))          '   Check1 für NameOF/Ort
                            If bOrtYN(J) Then
                                Exit For
                            End If
                        End If
                    Next

                    ' Events
                    If boOrt(7) AndAlso Not bOrtYN(J) AndAlso sDaI(25, J).Length > 0 Then
                        ' falls boOrt(7) Ereignisort, wenn IndiOrt nicht o.k.
                        bOrtYN(J) = CheckEvOrtPa(sDaI(25, J))
                    End If
                End If
            Next
        Else                                                                    '   keine Orte angegeben
            ' für alles andere bOrtYN default setzen
            For J = 0 To iRecId - 1                                                 ' alle Indis durchgehen
                bOrtYN(J) = boOrtNamInc
            Next

        End If

        ' With boOrtNamInc True the matches are kept, with False everyone else is kept.
        If boOrtNamInc Then

            For J = 0 To iRecId - 1                                 ' alle Indis durchgehen und bOrtYN(I)=true, wenn Ort/Namen-Teil gefunden wird
                boSelOZP(0, J) = bOrtYN(J)
            Next
        Else
            For J = 0 To iRecId - 1                                 ' alle Indis durchgehen und bOrtYN(I)=false, wenn Ort/Namen-Teil gefunden wird
                boSelOZP(0, J) = Not bOrtYN(J)
            Next
        End If

    End Sub
    Private Function CheckOrtPa(sOrt As String) As Boolean
        ' Prüfen, ob der name-Value in einem der Selektions-Orte-Keys enhalten ist
        ' sDaI(iParO(Idx),  oder sDaF(1|4|5, J)

        CheckOrtPa = False

        ' An empty value never matches, not even the pattern "*".
        If sOrt.Length <> 0 Then

            Dim I As Integer

            For I = 0 To iAnzO - 1
                If sOrt.ToLower Like sArrOrt(I) Then
                    ' value passt zu einem der Orte (Muster), dann true
                    CheckOrtPa = True
                    Exit For
                End If
            Next
        End If
    End Function
    Private Function CheckEvOrtPa(sOrt As String) As Boolean
        ' Prüfen, ob der name-Value in einem der Selektions-Orte-Keys enhalten ist
        ' sDaI(iParO(Idx),  oder sDaF(1|4|5, J)

        CheckEvOrtPa = False

        If sOrt.Length <> 0 Then

            Dim J, I As Integer
            Dim sArrOrtv() As String

            ' One value may hold several names separated by '¤', and one matching name is enough.
            sArrOrtv = sOrt.Split("¤"c)                                                                                     '   Event-Place/-Name kann mehrere enthalten
            J = sArrOrtv.Length - 1

            For I = 0 To iAnzO - 1
                For K As Integer = 0 To J
                    If sArrOrtv(K).ToLower Like sArrOrt(I) Then
                        ' value passt zu einem der Orte (Muster), dann true
                        CheckEvOrtPa = True
                        Exit Function                               ' raus, wenn OK gefunden wurde
                    End If
                Next
            Next
        End If
    End Function
    Private Sub SelectPerson_Pa()
        ' Alle Personen für boSelOZP(2,) raussuchen, die einen angegebenen Person-Wert im entsprechenden Record haben

        Dim boPerson(CInt(iIdxFmax + IIf(boSelPlac, 1, 0)), (iRecId - 1)) As Boolean   ' boSelPlac True, wenn Ort und Personen auffgelöst werden
        Dim sPaAL() As String                               '   Personen-Daten, aufgeteilt
        Dim sDaL1() As String                               '   Personen-Auswahlkriterien, Liste
        Dim sTmpl As String                                 '   Template zusammensetzen
        Dim L1, L2, L3, L4, L5 As Integer                   '   Laufi-Vars
        Dim Li, L1B As Integer
        Dim iPaDfT As Short

        WriteTss(lMs(60))                                                       '   Individum-Auswahl beginnt
        prbMain.Maximum = iRecId
        If PaFrm.rdbStdSelect.Checked Then
            If iIdxFmax >= 0 Then
                For L1 = 0 To iIdxFmax
                    prbMain.Value = 0
                    ' Rows 0-4 are single tests from bPaA. Rows from 5 on combine two earlier rows
                    ' from bPaB, so a row may only reference rows with a lower index, which are
                    ' already computed in this loop.
                    If L1 < 5 Then
                        ' Einzeltest aus bPaA
                        iPaDfT = bPaA(L1, 0)
                        ' bPaA(L1, 0) = 0 marks an unused row, and its results stay False.
                        If iPaDfT > 0 Then
                            ' Field codes below bIdxDat are text tests against the ';'-list in
                            ' sPaA. Higher codes are date-range tests against sPaAd.
                            If iPaDfT < bIdxDat Then
                                ' Datensatz-Test, wie bei Ort-Test
                                sDaL1 = sPaA(L1, 0).ToLower.Split(";"c)
                                L2 = sDaL1.GetUpperBound(0)

                                For L3 = 0 To iRecId - 1                     ' alle Indis durchgehen und bPanYN(I)=true, wenn Name-Substring gefunden wird
                                    ' bei Tag 38 und gesetztem boDaI(4,) das Template um "Y¤" erweitern
                                    sTmpl = CStr(IIf(iPaDf(iPaDfT) = 38 AndAlso boDaI(4, L3), "Y¤", ""))
                                    If L3 Mod iStep = 0 Then PrbMainOut(L3)
                                    sPaAL = (sTmpl & sDaI(iPaDf(iPaDfT), L3)).ToLower.Split("¤"c)
                                    L4 = sPaAL.GetUpperBound(0)
                                    For Li = 0 To L2 - 1                        ' Array mit Erlaubten/Verbotenen Einträgen
                                        For L5 = 0 To L4                              ' Array mit Information
                                            ' With bPaA(L1, 1) = 1 the row is True as soon as any
                                            ' value matches any entry. Otherwise it is True only
                                            ' if no value matches any entry, and it turns False at
                                            ' the first match.
                                            If bPaA(L1, 1) = 1 Then
                                                boPerson(L1, L3) = CheckPaArr(sPaAL(L5), sDaL1(Li))
                                                If boPerson(L1, L3) Then Exit For ' Or wird abgebrochen, wenn ein Treffer
                                            Else
                                                boPerson(L1, L3) = Not CheckPaArr(sPaAL(L5), sDaL1(Li))
                                                If Not boPerson(L1, L3) Then Exit For ' And wird abgebrochen, wenn ein Treffer
                                            End If
                                        Next
                                        If bPaA(L1, 1) = 1 Then
                                            If boPerson(L1, L3) Then Exit For   ' wenn 1, OR-Test
                                        Else
                                            If Not boPerson(L1, L3) Then Exit For ' sonst AND-Test
                                        End If

                                    Next

                                Next
                            Else
                                For L3 = 0 To iRecId - 1                 ' alle Indis durchgehen und bPanYN(I)=true, wenn Name-Substring gefunden wird
                                    If L3 Mod iStep = 0 Then PrbMainOut(L3)
                                    sPaAL = sDaI(iPaDf(iPaDfT), L3).ToLower.Split("¤"c)
                                    L4 = sPaAL.GetUpperBound(0)
                                    For L5 = 0 To L4                              ' Array mit Information
                                        '  Datum-Test mit zwei GrenzDaten
                                        boPerson(L1, L3) = (sPaAL(L5) >= sPaAd(L1, 0) AndAlso sPaAL(L5) <= sPaAd(L1, 1))
                                        If boPerson(L1, L3) Then Exit For   ' OR-Test
                                    Next
                                Next
                            End If
                        End If
                    Else
                        ' And/Or-Test aus bPaB
                        L1B = L1 - 5
                        iPaDfT = CShort(bPaB(L1B, 0))
                        If iPaDfT > 0 Then
                            For L3 = 0 To iRecId - 1                 ' alle Indis durchgehen
                                If L3 Mod iStep = 0 Then PrbMainOut(L3)
                                If bPaB(L1B, 1) = 1 Then
                                    ' bPaB(,0) and bPaB(,2) are 1-based row numbers, hence the -
                                    ' 1. bPaB(,1) = 1 means AND, anything else OR. bPaB(,0) = 0
                                    ' leaves the row unused.
                                    boPerson(L1, L3) = boPerson(bPaB(L1B, 0) - 1, L3) AndAlso boPerson(bPaB(L1B, 2) - 1, L3)
                                Else
                                    boPerson(L1, L3) = boPerson(bPaB(L1B, 0) - 1, L3) OrElse boPerson(bPaB(L1B, 2) - 1, L3)
                                End If
                            Next
                        End If
                    End If
                Next

                ' The last row, iIdxFmax, is the overall person result. With iIdxFmax < 0,
                ' boSelOZP(2, ) is left unchanged.
                For L3 = 0 To iRecId - 1
                    ' Person-Ergebnis ist das Ergebnis des letzten Filters
                    boSelOZP(2, L3) = boPerson(iIdxFmax, L3)
                Next
            End If
        Else
            ' In simple selection a person is kept if one pair matches: the first pattern against
            ' sDaI(1, ) and the second against sDaI(0, ). With iAnzPaEinf = 0 the column keeps its
            ' previous value.
            For L3 = 0 To iRecId - 1
                ' Personen aus der Einfach-Auswahl (Name und Vorname)
                For Li = 0 To iAnzPaEinf - 1
                    boSelOZP(2, L3) = CheckPaArr(sDaI(1, L3), sPaEinf(0, Li)) AndAlso CheckPaArr(sDaI(0, L3), sPaEinf(1, Li))
                    If boSelOZP(2, L3) Then Exit For
                Next
            Next
        End If
    End Sub
    Private Sub SelectPerson_VfNk()
        ' Vorfahren und Nachkommen selektieren

        Dim I, J, K, L As Integer
        Dim boSelItV((iRecId - 1)) As Boolean                                ' temp. Ergebnisfeld V ist true, wenn Person als Vorfahr ausgewählt ist
        Dim boSelItN((iRecId - 1)) As Boolean                                ' temp. Ergebnisfeld N ist true, wenn Person als Nachkomme ausgewählt ist
        Dim boDoneV((iRecId - 1)) As Boolean
        Dim iFindIdx, iT As Integer
        Dim ialKdTmp As New ArrayList
        Dim sKdA() As String

#Region "Vorfahren"
        If boVorF Then                                                      '   Personenauswahl aller Vorfahren
            WriteTss(lMs(69))
            For I = 0 To iRecId - 1
                boSelItV(I) = False
                boDoneV(I) = False
            Next

            ' The start persons are iFndI(0 .. iAnzI - 1), so iFndI and iAnzI must be current
            ' before this runs.
            For I = 0 To iAnzI - 1
                J = 0
                ialKdTmp.Clear()
                ialKdTmp.Add(iFndI(I))
                Do
                    ' As with descendants, boDoneV spans all start persons, and boSelItV is set
                    ' before queueing so no person is queued twice.
                    If Not boDoneV(CInt(ialKdTmp(J))) Then
                        ' Column 44 holds ';'-separated person indexes. The ancestor walk follows
                        ' them, and the descendant walk uses the same links reversed. A
                        ' non-numeric entry makes CInt throw an InvalidCastException.
                        If sDaI(44, CInt(ialKdTmp(J))) <> "" Then
                            sKdA = sDaI(44, CInt(ialKdTmp(J))).Split(";"c)
                            For K = 0 To sKdA.Length - 1
                                iFindIdx = CInt(sKdA(K))
                                If IsIndiOk(iFindIdx) AndAlso
                                      Not boSelItV(iFindIdx) AndAlso iDaI(3, iFindIdx) <> 4 Then
                                    ialKdTmp.Add(iFindIdx)
                                    boSelItV(iFindIdx) = True
                                End If
                            Next
                        End If
                        boDoneV(CInt(ialKdTmp(J))) = True
                    End If
                    J += 1

                Loop Until J = ialKdTmp.Count
                ' The start person is marked only after its walk, so it is not in boSelItV while
                ' its own ancestors are collected.
                boSelItV(CInt(ialKdTmp(0))) = True
            Next
        End If

#End Region

#Region "Nachkommen"
        If boNachK Then            ' Personenauswahl aller Nachkommen

            WriteTss(lMs(70))
            For I = 0 To iRecId - 1
                boSelItN(I) = False
                boDoneV(I) = False
            Next
            ' The pairs array holds at most 2 * iRecId entries. If the column-44 lists of all
            ' persons together hold more, the write past the end raises an
            ' IndexOutOfRangeException.
            Dim aiIndiInFamC(1, (2 * iRecId - 1)) As Integer            '   Array[0,] für Kind-X-Ref, [1,] für PartOf-X-Ref(PartFam)
            Dim iAnzInAFC As Integer = 0
            Dim aliFamC As New ArrayList
            Dim aoFam As Object(,)

            For I = 0 To iRecId - 1
                If sDaI(44, I) <> "" Then
                    sKdA = sDaI(44, I).Split(";"c)
                    For K = 0 To sKdA.Length - 1
                        aiIndiInFamC(0, iAnzInAFC) = I
                        aiIndiInFamC(1, iAnzInAFC) = CInt(sKdA(K))
                        iAnzInAFC += 1
                    Next
                End If
            Next

            ReDim Preserve aiIndiInFamC(1, iAnzInAFC - 1)

            ReDim aoFam(0, iAnzInAFC)
            ' The grouping below and the BinarySearch on aliFamC only work if this call leaves the
            ' pairs in ascending order of row 1.
            If iAnzInAFC > 0 Then Base.SortInt_1Z(aiIndiInFamC, 0, iAnzInAFC - 1, 1, True)
            aliFamC.Clear()
            iFindIdx = -1                            '   temp. Index -1 in iIndi sein = ersten Eintrag holen
            ' Groups the sorted pairs by row 1. aliFamC gets each referenced index once, and
            ' aoFam(0, L) gets the position of that index's first pair. Example: pairs
            ' (5,2),(7,2),(6,3) give aliFamC = {2, 3} and aoFam = {0, 2}.
            L = 0
            For I = 0 To iAnzInAFC - 1                              ' im IndiInFam-Ar aufbereiten
                If iFindIdx <> aiIndiInFamC(1, I) Then
                    aliFamC.Add(aiIndiInFamC(1, I))
                    aoFam(0, L) = I
                    iFindIdx = aiIndiInFamC(1, I)
                    L += 1
                End If
            Next

            ReDim Preserve aoFam(0, L - 1)
            For I = 0 To iAnzI - 1
                J = 0
                ialKdTmp.Clear()
                ialKdTmp.Add(iFndI(I))
                ' The start person is marked before the walk, so it stays in the result unless it
                ' is excluded at the end.
                boSelItN(CInt(ialKdTmp(0))) = True
                Do
                    ' boDoneV is shared by all start persons, so a person reached from several of
                    ' them is expanded only once. boSelItN is set before queueing, so nobody
                    ' enters ialKdTmp twice, and the walk also ends on cyclic links.
                    If Not boDoneV(CInt(ialKdTmp(J))) Then
                        iT = aliFamC.BinarySearch(ialKdTmp(J))

                        If iT > -1 Then
                            K = CInt(aoFam(0, iT))

                            ' Walks all pairs of the found group. The bound check is needed
                            ' because the last group ends at the end of the array.
                            Do While ialKdTmp(J) = aiIndiInFamC(1, K)
                                iT = aiIndiInFamC(0, K)
                                If IsIndiOk(iT) AndAlso Not boSelItN(iT) AndAlso iDaI(3, iT) <> 4 Then
                                    ' wenn keine ZielPerson ausgeschlossen oder gelöscht ist
                                    ialKdTmp.Add(iT)
                                    boSelItN(iT) = True
                                End If
                                K += 1
                                If K >= iAnzInAFC Then Exit Do
                            Loop

                            boDoneV(CInt(ialKdTmp(J))) = True
                        End If
                    End If
                    J += 1
                Loop Until J = ialKdTmp.Count
            Next

        End If
#End Region

        ' Replaces the whole selection in boDaI(1, ). With boVorF and boNachK both False, every
        ' person ends unselected. Persons with iDaI(3, ) = 4 are never kept.
        For L = 0 To iRecId - 1
            boDaI(1, L) = (boSelItV(L) OrElse boSelItN(L)) AndAlso iDaI(3, L) <> 4
        Next

    End Sub
#End Region

End Class
