' Writes the HTML output of the name directories. For each enabled directory type it prepares the
' sorted data and then writes either the standard list files or a frameset whose frames are
' separate files. AusVzlFiles drives the loop and the progress bar, and Aus_Frame_Menu_List picks
' the layout for each type. Aus2Frame or Aus4Frame writes the frameset file, and AusFrame_M_OL
' writes the vo list file before handing its collected names to AusFrame_OL, which writes the vm
' menu and the vl name index. The frames link to each other through anchors "i" plus a 1-based
' list position, so the anchors written in one file must match the links built in the others.
' Fields such as bVzTyp, bSpa, iAnzV, sVerzLst, sSortR and the split counters carry state between
' these routines.
Partial Public Class AusVl

    ' Makro: Auswertung Verzeichnisse - Listen
    ' ==================================================================
    ' sub-Teil Ausgabe Verzeichnisse

#Region "Variablen für Datei Ausgabe"

#End Region

#Region "Variablen für Datei Verarbeitung"

#End Region

    ' globale ahnen-Daten

    ' -------------------------------------------------------------------------
    ' minimaler Index in Reihe zur ID
    Private Function FindLowest_Ahn(von As Int32, bis As Int32, Id As Long, Zei As Int32) As Int32

        ' Binary search for Id in row Zei of ahn between positions von and bis, which must be
        ' sorted ascending there; returns the lowest position holding Id, or -1 when it is absent.
        Dim idx As Int32
        Dim lUse As Int32

        lUse = -1
        While (von <= bis) AndAlso (lUse = -1)
            ' The division yields a Double that is rounded on assignment to Int32, so von 0 and
            ' bis 3 give 1.5, which becomes 2, while 0.5 becomes 0; the range still shrinks each
            ' pass because von or bis moves past idx.
            idx = (von + bis) / 2

            If (Id = ahn(Zei, idx)) Then
                lUse = idx
            Else
                If (Id > ahn(Zei, idx)) Then
                    von = idx + 1
                Else
                    bis = idx - 1
                End If
            End If
        End While

        ' A hit may land inside a run of equal IDs, so stepping back while the left neighbour is
        ' equal finds the first one, e.g. values 4,7,7,7 searched for 7 hit position 2 and walk
        ' back to 1; the zero check stops before position -1, and a hit at 0 is already lowest.
        If (lUse > 0) Then
            While (ahn(Zei, lUse) = ahn(Zei, lUse - 1))
                lUse = lUse - 1
                If (lUse = 0) Then
                    Exit While
                End If
            End While
        End If
        Return lUse
    End Function

    ' ----------------------------------------------------------------------------
    ' Ausgabe Verzeichnis-Files
    Private Sub AusVzlFiles()

        Dim i As Int32
        Dim boDudUmlSave As Boolean

        ' Kept so that types allowed to use the user's Duden umlaut setting get it back after
        ' other types switched it off.
        boDudUmlSave = OFB.boSrtUmlDud
        ' Schleife für alle angemeldeten Verzeichnisse
        For i = 0 To OFB.iVzlMax
            ' bVzTyp is a field read by all preparation and output routines called below, so it
            ' must be set before them.
            bVzTyp = i
            If OFB.boVzl(bVzTyp) Then
                ' Sortierung: nur die Namens-Listen mit Duden sortieren

                Select Case bVzTyp
                    ' These types sort without the Duden umlaut rule; all others use the saved
                    ' setting.
                    Case 3 To 11, 14 To 17, 21 To 24
                        OFB.boSrtUmlDud = False
                    Case Else
                        OFB.boSrtUmlDud = boDudUmlSave
                End Select

                ' Erst mal Verzeichnis vorbereiten
                OFB.StatWrite(" >> " + OFB.sParT(bVzTyp))

                ' Type 11 is handled entirely by AusVzlAhnen instead of the index preparation and
                ' frame output.
                If bVzTyp <> 11 Then

                    ' Datei für Makro lesen und sortieren
                    OFB.StatWrite(" >> " + OFB.sParT(bVzTyp) + OFB.lMs(230))
                    Application.DoEvents()

                    ' Order matters: the type setup first, then the index preparation and, except
                    ' for type 18, the list preparation, all before any output is written.
                    AusVzlInitTyp()
                    Prep_sSortR()       ' Alle Indexe, aufgeteilt und sortiert
                    If bVzTyp <> 18 Then
                        Prep_sVerzLst_3()
                    End If
                    iPrbCnt += 1
                    OFB.prbMain.Value = iPrbCnt
                    OFB.StatWrite(" >> " + OFB.sParT(bVzTyp) + OFB.lMs(229))
                    Application.DoEvents()

                    Aus_Frame_Menu_List()
                    iPrbCnt += 1
                    OFB.prbMain.Value = iPrbCnt
                    Application.DoEvents()

                Else
                    AusVzlAhnen()
                    iPrbCnt += 1
                    OFB.prbMain.Value = iPrbCnt
                    Application.DoEvents()

                End If


            Else
                iPrbCnt += 2
                OFB.prbMain.Value = iPrbCnt
                Application.DoEvents()
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Chooses the output layout for the current type: with boNoWord set it writes a frameset file
    ''' vf&lt;bTyp&gt;_&lt;part&gt; and then the framed menu and list files or the standard files;
    ''' otherwise only the standard files.
    ''' </summary>
    Private Sub Aus_Frame_Menu_List()

        Dim sFiNaM As String     ' Datei für 'G'esamt, M=Menü
        Dim sFiNaO As String     ' Datei für 'G'esamt, L=List

        ' The vm file holds the alphabet menu and the vo file the list; both names carry bTyp and
        ' the per-type file part from sParF.
        sFiNaM = "vm" + OFB.bTyp.ToString + "_" + OFB.sParF(bVzTyp) + OFB.sFiEx
        sFiNaO = "vo" + OFB.bTyp.ToString + "_" + OFB.sParF(bVzTyp) + OFB.sFiEx

        If boNoWord Then

            ' Opens the combined 'G' output on the frameset file and writes its head; Aus2Frame or
            ' Aus4Frame below completes and closes it.
            OFB.AusO.Kopf4Zeilen("G"c, "vf" + OFB.bTyp.ToString + "_" + OFB.sParF(bVzTyp) + OFB.sFiEx, "", "", "")

            Select Case bVzTyp
                Case 0, 1, 3, 4, 5, 6, 9, 12 To 17, 19 To 24
                    If boVzKmfrt Then
                        ' vf-Frame für 4-Frame setzen
                        Aus4Frame(OFB.sParF(bVzTyp), bVzTyp)
                    Else
                        ' The menu file is passed in the position named FiNaO, so it lands in the
                        ' small top frame "oben" and the vo list in the frame "main".
                        Aus2Frame("G"c, sFiNaM, sFiNaO, "43", "0")
                    End If
                Case Else
                    Aus2Frame("G"c, sFiNaM, sFiNaO, "43", "0")
            End Select
        End If

        ' The entry count is stored per type before the column count is decided.
        OFB.iAnzVl(bVzTyp) = iAnzV
        VzlSpaltAnzahl()
        If boNoWord Then

            Select Case bVzTyp
                Case 0, 1, 3, 4, 5, 6, 9, 12 To 17, 19 To 24
                    If boVzKmfrt Then
                        ' The framed list is always built with one column.
                        bSpa = 1
                        AusFrame_M_OL(OFB.sParF(bVzTyp))
                        ' The framed path writes the vo, vm and vl files itself, so no standard
                        ' menu or files are produced for it.
                        Exit Sub
                    End If
                    Aus_Menu_Std_O(sFiNaM, sFiNaO)
                    AusVzlFilesStd()
                    Exit Sub
                ' Type 2 may get the standard output and, with boKomf2, an extra framed list under
                ' the file part sParFF, also forced to one column.
                Case 2
                    If boVzStd2 OrElse boVzDeta Then
                        Aus_Menu_Std_O(sFiNaM, sFiNaO)
                        AusVzlFilesStd()
                    End If
                    bSpa = 1                            ' mit 1 Spalte!
                    If OFB.boKomf2 Then                  ' BRB standard
                        AusFrame_M_OL(OFB.sParFF)
                    End If
                    Exit Sub
                Case Else
                    Aus_Menu_Std_O(sFiNaM, sFiNaO)
                    AusVzlFilesStd()
                    Exit Sub
            End Select
        End If

        ' Without boNoWord no frameset or menu is written; type 2 still gets the standard files
        ' only when boVzStd2 or boVzDeta is set.
        Select Case bVzTyp
            Case 0, 1, 3, 4, 5, 6, 9, 12 To 17, 19 To 24
                AusVzlFilesStd()
            Case 2
                If boVzStd2 OrElse boVzDeta Then
                    AusVzlFilesStd()
                    Exit Sub
                End If
            Case Else
                AusVzlFilesStd()
        End Select

    End Sub


    ' -------------------------------------------------------------------------
    Private Sub Aus_Menu_Alpha(sNam() As String, iAnz As Int32, hg As String, tgt As String, he As String, boSplit As Boolean)
        ' sNam: interessierendes Item in Namensliste
        ' iAnz: Anzahl Items in Namensliste
        ' hg, tgt        : plus i / top für Menü;  nur tgt für 1 Buchstabe
        ' he            : Einzelseiten

        Dim i As Int32
        Dim k As Int32
        Dim iAsp As Int32
        Dim sLn As String
        Dim Lp As Int32

        ' Writes a one-line alphabet menu: each new, higher first character becomes a link hg +
        ' (position+1) + tgt + letter, letters between A and Z that have no entry are written as
        ' plain text, and the rest up to Z follows at the end. iAsp holds the code of the last
        ' letter handled and starts at a space so that any letter counts as new.
        iAsp = 32       ' " " Space

        sLn = ""
        For i = 0 To iAnz - 1
            If he = "" Then
                If sNam(i) = "" Then
                    k = iAsp
                Else
                    ' Only the first character's code counts; entries whose code is not above the
                    ' last letter, including empty ones mapped to a space, produce no link, so the
                    ' input must be ordered by first letter.
                    k = Asc(sNam(i))
                End If
            Else
                ' Name zu einzelnem Kuerzel
                k = Asc(Umlaut2Char(IIf(sNam(i) = "", " ", sNam(i).ToUpper)))
            End If
            ' Once a letter is reached, iAsp jumps to 64, just below 'A', so the letters before
            ' the first entry are filled in; a first entry 'C' writes "A B " as text, then the C
            ' link.
            If k > 64 AndAlso iAsp < 64 Then
                iAsp = 64
            End If
            If k > iAsp Then
                ' den <50 sind die Zahlen usw vorbehalten
                If k - iAsp <> 1 AndAlso (iAsp > 63 AndAlso iAsp < 90) Then
                    ' oGesaFile für Final-Ausgabe
                    For Lp = iAsp + 1 To Math.Min(90, k - 1)
                        sLn = sLn + Chr(Lp) + " "
                    Next
                    OFB.oGesaFile.WriteLine(sLn)
                    If he <> "" Then
                        ' he: Einzelnamen, hg: Namenslisten
                        OFB.oEinzFile.WriteLine(sLn)
                    End If
                End If

                ' With splitting, the counter rises for each linked letter from A to W, and once
                ' it is above zero the link's .htm name gets a letter suffix, so the first letter
                ' links to the main file, the second to the part with suffix a, the third to b.
                If boSplit Then
                    If bVzSplLast > 0 Then
                        sLastChar = Chr(Asc("a") + bVzSplLast - 1)
                        OFB.oGesaFile.WriteLine(hg.Replace(".htm", sLastChar + ".htm") + CStr(i + 1) + tgt + Chr(k) + "</a>")
                    Else
                        OFB.oGesaFile.WriteLine(hg + CStr(i + 1) + tgt + Chr(k) + "</a>")
                    End If
                    If (Chr(k) >= "A") AndAlso (Chr(k) < "X") Then          '  l/r * O..W
                        bVzSplLast += 1
                    End If
                Else
                    OFB.oGesaFile.WriteLine(hg + CStr(i + 1) + tgt + Chr(k) + "</a>")
                End If

                If he <> "" Then
                    ' For the separate-page output the link is built from he with AddSd's value
                    ' for position i+1 inserted, then the position number, the file extension and
                    ' tgt.
                    OFB.oEinzFile.WriteLine(OFB.Base.InsDat(he, OFB.AusO.AddSd(i + 1, False), "", "", "") + CStr(i + 1) + OFB.sFiEx + tgt + Chr(k) + "</a>")

                End If
                sLn = ""
                ' The letter just linked becomes the new lower bound, so repeated first letters
                ' produce only one link.
                iAsp = k
            End If
        Next i


        ' Letters after the last linked one up to Z are appended as text; with iAnzV zero the
        ' whole alphabet A to Z is written unlinked.
        If iAsp < 90 Then
            If iAnzV = 0 AndAlso (iAsp < 65) Then
                iAsp = 64
            End If
            ' oGesaFile für Final-Ausgabe
            For Lp = iAsp + 1 To 90
                sLn = sLn + Chr(Lp) + " "
            Next
        End If
        ' für Teil-Files
        If sLn.Length > 0 Then
            OFB.oGesaFile.WriteLine(sLn)
            If he <> "" Then
                OFB.oEinzFile.WriteLine(sLn)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Writes the rest of a two-row frameset: a top row of rows pixels with FiNaO in the
    ''' non-scrolling frame "oben" and FiNaM in "main" below, then closes the writer for typ 'E' or
    ''' 'G'; any other typ leaves both open.
    ''' </summary>
    Private Sub Aus2Frame(typ As Char, FiNaO As String, FiNaM As String, Optional rows As String = "43", Optional border As String = "0")

        ' Das 2-Frame wird entweder vom BRF sObjStr - FrameO aus der Gedenkbuchtypenliste genutzt.
        ' Oder direkt für den BRB oder notMenu
        OFB.AusO.Ofb1Aus(typ, "</head>")
        OFB.AusO.Ofb1Aus(typ, "<frameset rows=""" + rows + ",*"" frameborder=""" + border + " "" border=""" + border + """>")
        OFB.AusO.Ofb1Aus(typ, "<frame src=""" + FiNaO + """ name=""oben"" marginwidth=""10"" marginheight=""10"" scrolling=""no"" noresize>")
        OFB.AusO.Ofb1Aus(typ, "<frame src=""" + FiNaM + """ name=""main"" marginwidth=""5"" marginheight=""5"">")
        OFB.AusO.Ofb1Aus(typ, "</frameset></html>")
        Select Case typ
            Case "E"c
                OFB.oEinzFile.Close()
            Case "G"c
                OFB.oGesaFile.Close()
        End Select

    End Sub


    ''' <summary>
    ''' Writes the rest of the vf frameset and closes it: a 43 px top row with the vm menu in
    ''' "oben", below a left column with the vl index in "links" and a right column split into the
    ''' vo list ("mitte") and the first entry page ("main"), the frame names the links in each file
    ''' target.
    ''' </summary>
    Private Sub Aus4Frame(FiNa As String, idx As Int32)

        Dim FiNaM As String
        Dim Col0 As String
        Dim FiNaOE As String

        FiNaM = OFB.bTyp.ToString + "_" + FiNa + OFB.sFiEx

        Select Case idx
            Case 3, 5, 9, 14
                ' The left index is 200 px wide for types 3, 5, 9 and 14 and 150 px for all
                ' others.
                Col0 = "200"
            Case Else
                Col0 = "150"
        End Select

        OFB.oGesaFile.WriteLine("</head>")
        OFB.oGesaFile.WriteLine("<frameset rows=""43,*"" frameborder=""1"" border=""3"">")
        OFB.oGesaFile.WriteLine("<frame src=""" + "vm" + FiNaM + " "" name=""oben"" marginwidth=""10"" marginheight=""10"" scrolling=""no"" noresize>")
        OFB.oGesaFile.WriteLine("<frameset cols=""" + Col0 + ",*"" frameborder=""1"" border=""3"">")
        OFB.oGesaFile.WriteLine("<frame src=""" + "vl" + FiNaM + """ name=""links"" marginwidth=""10"" marginheight=""10"">")

        ' Type 2 gives the list 40% and the page 60% of the right column; other types split it
        ' evenly.
        If idx <> 2 Then    ' ZVW-Hochzeit
            OFB.oGesaFile.WriteLine("<frameset rows=""50%,50%"" frameborder=""1"" border=""3"">")
        Else
            OFB.oGesaFile.WriteLine("<frameset rows=""40%,60%"" frameborder=""1"" border=""3"">")
        End If
        OFB.oGesaFile.WriteLine("<frame src=""" + "vo" + FiNaM + """ name=""mitte"" marginwidth=""10"" marginheight=""10"">")
        ' With boTypSdEd set the main frame loads page 1 from folder 01/, otherwise from the same
        ' folder; #mid scrolls it to that anchor.
        FiNaOE = IIf(OFB.boTypSdEd, "01" + "/", "")
        OFB.oGesaFile.WriteLine("<frame src=""" + FiNaOE + OFB.sFiNaE + "1" + OFB.sFiEx + "#mid" + """ name=""main"" marginwidth=""10"" marginheight=""10"">")
        OFB.oGesaFile.WriteLine("</frameset></frameset></frameset></html>")
        OFB.oGesaFile.Close()

    End Sub

    ''' <summary>
    ''' Writes the vo list file for the framed layout and collects, for each distinct name, its
    ''' first list position and a first-letter marker, which AusFrame_OL turns into the vm menu and
    ''' vl index linking into this file.
    ''' </summary>
    Private Sub AusFrame_M_OL(FiNa As String)

        ' Die Datei Main last am Anfang sVzOpen nur mit Typ und Kopf; dann wird sVzKopf noch mit dem Frame und der Spaltenüberschrift ergänzt

        Dim sNam As String
        Dim sez As String
        Dim sHelp As String
        Dim sPre As String
        Dim sMid As String
        Dim sEnd As String
        Dim idx As Int32
        Dim Idx2 As Int32
        Dim j As Int32
        Dim Lp As Int32
        Dim sNamFirst As String    ' Merker für gleiche Namen in der Ausgabe
        Dim sVerzLstKrz(,) As String    ' Name, Anfangsindex
        Dim iAnzLstV As Int32
        Dim sTd3 As String
        Dim iSpat As Int32       ' Startindex in sSortR
        Dim sCol As String
        Dim iWid0 As String
        Dim iWid2 As String
        Dim boUseDT As Boolean
        Dim chBst As Char
        Dim chBzs As Char

        ' Vorbereitungen
        ReDim sVerzLstKrz(2, iAnzV - 1)
        iAnzLstV = 0
        ' Checken, ob die Umlaute gleich in der Übersicht berücksichtigt werden sollen
        boUseDT = OFB.boTyp68
        chBzs = "x"c

        ' Split state is reset per directory; splitting applies only to one-column lists without
        ' boTyp48, with boNoWord set and both the person count and the entry count above their
        ' minimums.
        bVzSplLast = 0
        sVzSplLast = ""
        sLastChar = ""
        boVzSplit = OFB.chkVlSplit.Checked AndAlso (bSpa = 1) AndAlso (OFB.iAnzP > iMinSplit) AndAlso (Not OFB.boTyp48) AndAlso (boNoWord)
        boVzSplit = boVzSplit AndAlso (iAnzV > iMinSplitAnz)

        ' Idx angeben; bereits im Makro, wie im Script werden Zahlen gebraucht
        If iAnzR > 0 Then
            ' Val turns each index text into a number, which is stored back as text, so "012"
            ' becomes "12"; the links and the CInt and CDbl calls below use these numbers.
            For idx = 0 To iAnzR - 1
                sSortR(0, idx) = Val(sSortR(0, idx))
            Next
        End If

        ' Öffnen der Datei(en) und schreiben Kopf mit Menü
        ' Öffnen wird gezielt gesetzt
        sez = OFB.sFiNaE
        sEnd = OFB.sFiEx + "#mid" + """ target=""main"">"
        sPre = "<img src=""" + "1.gif" + """ width="""
        ' File name, title and the "cm" argument that Kopf4Zeilen writes into the head of the vo
        ' file.
        sVzOpen(0) = "vo" + OFB.bTyp.ToString + "_" + FiNa + OFB.sFiEx
        sVzOpen(1) = OFB.sParT(bVzTyp)
        sVzOpen(2) = "cm"

        ' Kopf
        ' 0 Title, 1 h2, 2 FilterMenü
        OFB.AusO.Kopf4Zeilen("G"c, sVzOpen(0), sVzOpen(1), sVzOpen(2), "")

        ' dir die Üeberschrift mit auseinander ziehen...
        OFB.oGesaFile.WriteLine("</head>")
        OFB.oGesaFile.WriteLine("<body><div align=""center""><a name=""top""></a>")
        OFB.oGesaFile.WriteLine("<h2>" + OFB.sParT(bVzTyp) + "</h2>")

        ' Änderungsdatum
        If bVzTyp = 24 Then
            OFB.oGesaFile.WriteLine(AddChanDate())
        End If

        ' Anzahl welchen?

        OFB.oGesaFile.WriteLine(OFB.Base.InsDat(OFB.lOu(101), iAnzV.ToString("#,##0"), "", "", "") + "</div>")

        ' Table-Beginn
        OFB.oGesaFile.WriteLine("<div align=""center""><table " + OFB.sBorder + ">")

        If iAnzV > 0 Then

            ' Haupt-Browsertabelle
            ' Bild-Vorlage aufbauen

            ' vorher aber noch eine Alpha-Liste mit dem ersten Buchstaben bilden
            ' der Umlaut wird hier bereits aufgelöst mit der Duden-Sortierung
            sNamFirst = ""
            ' Collapses the list to distinct names, compared after umlaut normalisation (Duden or
            ' plain text as currently set); row 0 keeps the unnormalised name and row 2 the list
            ' position where it first appears.
            For Lp = 0 To iAnzV - 1

                ' Name je Zeile - in zwei Ausprägungen
                sHelp = NameSplit_sVerzLst(Lp)
                If OFB.boSrtUmlDud Then
                    sNam = OFB.Base.Umlaut2Duden(sHelp)
                Else
                    sNam = OFB.Base.Umlaut2Text(sHelp)
                End If
                If sNamFirst <> sNam Then
                    sVerzLstKrz(0, iAnzLstV) = sHelp        ' Namensname, nicht ersetzt
                    sVerzLstKrz(2, iAnzLstV) = Lp           ' Index
                    sNamFirst = sNam
                    iAnzLstV += 1
                End If
            Next

            ' Only the last dimension may change with ReDim Preserve, so rows 0 to 2 stay and the
            ' name count is trimmed.
            ReDim Preserve sVerzLstKrz(2, iAnzLstV - 1)
            sNamFirst = ""

            ' Row 1 gets the uppercased, umlaut-reduced first letter only where it differs from
            ' the previous name's, so Bauer, Becker, Dorn give B, empty, D; chBzs starts as
            ' lowercase x so the first name always gets a marker, and an empty name maps to a
            ' space.
            For Lp = 0 To iAnzLstV - 1

                ' Hier darf ein Hörnchen nicht verrutschen!
                sVerzLstKrz(1, Lp) = ""
                chBst = Umlaut2Char(IIf(sVerzLstKrz(0, Lp) = "", " ", sVerzLstKrz(0, Lp).ToUpper).Chars(0))
                If chBst <> chBzs Then
                    chBzs = chBst
                    sVerzLstKrz(1, Lp) = chBst
                End If
            Next

            sMid = "5"
            ' The name column is 450 px for one column; for two it is 250 with boTyp68 set, else
            ' 300, and the third column is 300 or 150 by the same flag.
            sHelp = IIf(bSpa = 2, IIf(boUseDT, "250", "300"), "450")

            iWid0 = IIf(boUseDT, "300", "150")
            VzlSpaltBreite_Add(sHelp, iWid0)

            ' sCol is a spacer row of 1.gif images 5 px high whose widths fix the name, gap and
            ' third columns.
            sCol = "<td style=""width:" + sHelp + "px"">" + sPre + sHelp + """ height=""" _
                   + sMid + """></td><td style=""width:10px"">" + sPre + "10" + """ height=""" _
                   + sMid + """></td><td style=""width:" + iWid0 + "px"">" + sPre + iWid0 + """ height=""" _
                   + sMid + """></td>"

            ' hier noch Breitenangabe für <col width=" + Wid1 + "px"">
            iWid2 = "<col width=""" + sHelp + "px"">" _
                   + "<col width=""10px"">" _
                   + "<col width=""" + iWid0 + "px"">"

            Select Case bVzTyp
                ' These types get an extra 20 px leading column and their rows come from the
                ' detail writers; types 0, 1, 2, 14 and 24 use the per-person variant with
                ' boDeta2Spa cleared.
                Case 0, 1, 2, 3, 4, 5, 6, 9, 14 To 17, 19 To 24

                    ' bei Deta1 / Deta1 besonders - als Wiederhol-Kopf und Abhängigkeit Detal2

                    'Spaltenbreite
                    sVzKopf(0) = "<colgroup>" + "<col width=""20px"">" + iWid2 + "</colgroup>"
                    OFB.oGesaFile.WriteLine(sVzKopf(0))
                    ' Spaltenüberschrift
                    sVzKopf(1) = "<tr>" + "<td style=""width:20px"">" + sPre + "20" + """ height=""" + sMid + """></td>" _
                                + sCol + "</tr>"
                    OFB.oGesaFile.WriteLine(sVzKopf(1))

                    Select Case bVzTyp
                        Case 0, 1, 2, 14, 24
                            boDeta2Spa = False
                            AusVzlFilesDetaList_Per()
                        Case Else
                            AusVzlFilesDetaList(True)
                    End Select

                Case Else

                    ' Hier die Verzeichnis-Liste mit Spalte(n) schreiben
                    ' Kopf schreiben
                    ' Spaltenüberschrift
                    If bSpa = 2 Then
                        ' For two columns the column set is repeated with a 15 px gap column
                        ' between them.
                        sVzKopf(0) = "<colgroup>" + iWid2 _
                                    + "<col width=""15px"">" + iWid2 + "</colgroup>"
                        OFB.oGesaFile.WriteLine(sVzKopf(0))

                        sVzKopf(1) = "<tr>" + sCol + "<td style=""width:15px""" _
                                    + ">" + sPre + "15" + """ height=""" + sMid + """></td>" _
                                    + sCol + "</tr>"
                        OFB.oGesaFile.WriteLine(sVzKopf(1))
                    Else
                        sVzKopf(0) = "<colgroup>" + iWid2 + "</colgroup>"
                        OFB.oGesaFile.WriteLine(sVzKopf(0))
                        sVzKopf(1) = "<tr>" + sCol + "</tr>"
                        OFB.oGesaFile.WriteLine(sVzKopf(1))
                    End If


                    ' Start oOLs (Verzeichnis 1 bis 18): alphabetisterte Ausgabe der Namen
                    iSpat = 0
                    idx = 0
                    sNamFirst = ""

                    ' bSpa becomes the last column index, so the For below runs once per row for
                    ' one column and twice for two, placing consecutive entries side by side.
                    bSpa -= 1
                    While idx < iAnzV
                        ' In iSpa steht: 0 oder 1 für einspaltig, 2 für zweispaltig
                        ' und z. Zt. ist nur Spalte 0 offen
                        For j = 0 To bSpa
                            ' Zeilenanfang
                            OFB.oGesaFile.WriteLine(IIf(j = 0, "<tr><td>", "<td>&nbsp;</td><td>"))
                            ' When entries run out in the second column, filler cells keep the row
                            ' complete.
                            If idx >= iAnzV Then
                                OFB.oGesaFile.WriteLine("&nbsp;</td><td colspan=2>&nbsp;</td>")
                            Else
                                ' Namen-Zeilen vorbereiten : Name (sVerzLst(1, idx) ist eingesetzt
                                ' sVerzLst(0, idx) beinhaltet den gesamten Text

                                sHelp = NameSplit_sVerzLst(idx)

                                ' Only the first row of a name gets the anchor i<position+1> that
                                ' the vl index links to; later rows with the same name get no
                                ' anchor.
                                If sNamFirst <> sHelp Then
                                    ' gleiche Namen nur 1 x
                                    sNamFirst = sHelp
                                    ' wieder herstellen, es bleibt nur der Anker
                                    sHelp = "<a name=""i" + (idx + 1).ToString + """></a>"

                                    ' Split-Link: Wenn dieser Name geteilt ist, ist das die Verbindung 

                                    If (sVerzLst(3, idx) <> "") AndAlso (boVzSplit) Then
                                        If (sVzSplLast >= "A") AndAlso (sVzSplLast < "X") Then
                                            SplitVzlist("S"c)
                                        End If
                                        sVzSplLast = sVerzLst(3, idx)(0)
                                    End If

                                Else
                                    sHelp = ""
                                End If
                                Select Case bVzTyp
                                    Case 12, 13
                                        ' Types 12 and 13 print the list text as is; the others
                                        ' pass it through PrepDate2Person first.
                                        sHelp += (sVerzLst(0, idx) + "</td><td>&nbsp;</td><td>" + OFB.sSc(0, 16))
                                    Case Else
                                        sHelp += (PrepDate2Person(sVerzLst(0, idx)) + "</td><td>&nbsp;</td><td>" + OFB.sSc(0, 16))
                                End Select

                                ' Namen-Zeilen fertig machen
                                sTd3 = ""

                                ' NameSplit Index-Listen aufsplitten
                                For Idx2 = iSpat To iAnzR - 1
                                    If Not (sSortR(2, Idx2) = "") Then

                                        ' sVerzLst(1, idx): Erst mal den Namen suchen
                                        If sVerzLst(1, idx).ToUpper = sSortR(3, Idx2).ToUpper Then

                                            ' Checken ob doppelt diese Indexveweise auch zwei Namen bringen 
                                            If sTd3 <> sSortR(0, Idx2) Then
                                                ' Links to the numbered person page at anchor mid in
                                                ' frame main; the shown number is the sSortP text
                                                ' for that number with boTyp48, else the number plus
                                                ' iAdNr, e.g. 12 with iAdNr 100 shows 112.
                                                sHelp += (" <a href=""" + OFB.AusO.AddSd(CInt(sSortR(0, Idx2)), False) + sez + sSortR(0, Idx2) + sEnd + OFB.sNamLn(0) + OFB.sPreNr)
                                                sHelp &= IIf(OFB.boTyp48, OFB.sSortP(3, CInt(sSortR(0, Idx2) - 1)), CDbl(sSortR(0, Idx2)) + OFB.iAdNr)
                                                sHelp &= sKl(1)
                                                sTd3 = sSortR(0, Idx2)
                                            End If

                                        Else
                                            iSpat = Idx2
                                            Exit For
                                        End If

                                    End If
                                Next

                                ' und direkt rausdonnern aus dem Speicher
                                OFB.oGesaFile.WriteLine(sHelp)
                                OFB.oGesaFile.WriteLine(OFB.sSc(1, 16) + "</td>")

                            End If
                            ' "<td></td><td>" folgt als Zeilenanfang Gleiches

                            idx += 1
                        Next

                        ' Zeilenende
                        OFB.oGesaFile.WriteLine("</tr>")

                    End While
            End Select

        End If

        ' Schluss der Tabelle
        OFB.oGesaFile.WriteLine("</table></div>")
        OFB.oGesaFile.WriteLine("</body></html>")
        OFB.oGesaFile.Close()

        ' ruft den Nachspann auf
        AusFrame_OL(FiNa, sVerzLstKrz, iAnzLstV)

    End Sub

    ''' <summary>
    ''' Writes the vm alphabet menu through the combined writer and the vl name index through the
    ''' single writer: menu letters link to i anchors in vl in frame "links", index names link to i
    ''' anchors in vo in frame "mitte".
    ''' </summary>
    Private Sub AusFrame_OL(FiNa As String, sVzName(,) As String, iAnzN As Int32)

        ' Die Datei Main last am Anfang sVzOpen nur mit Typ und Kopf; dann wird sVzKopf noch mit dem Frame und der Spaltenüberschrift ergänzt

        ' sVzName sind die Namen mit Anfangsindex
        Dim sZck As String     ' Zusatz "" od. Anker
        Dim sPre As String
        Dim sMid As String
        Dim sEnd As String
        Dim sBst As String
        Dim iAsp As Int32
        Dim idx As Int32
        Dim boAlis As Boolean

        ' Names are cut at the alias separator only for type 16 with phonetic mode 3, name
        ' transfer checked and a non-empty phonetic text.
        boAlis = ((bVzTyp = 16) AndAlso (OFB.bPhonNN = 3) AndAlso OFB.PhFrm.chkNameXfer.Checked AndAlso (OFB.sPhonNX.Length > 0))
        ' Wörtliches Öffnen: Index und Listenname im selben Frame
        OFB.AusO.Kopf4Zeilen("G"c, "vm" + OFB.bTyp.ToString + "_" + FiNa + OFB.sFiEx, "", "co", "")
        OFB.AusO.Kopf4Zeilen("V"c, "vl" + OFB.bTyp.ToString + "_" + FiNa + OFB.sFiEx, "", "cl", "")

        ' Bis hier alles geöffnet und beide Kopfbereiche beschrieben
        OFB.AusO.Ofb1Aus("B"c, "</head>")
        OFB.AusO.Ofb1Aus("B"c, "<body>")
        sPre = "<a href=""" + "vl" + OFB.bTyp.ToString + "_" + FiNa + OFB.sFiEx + "#"
        sMid = sPre + "i"
        sEnd = """ target=""links"">"

        ' Back link to the index file in frame sFrameTgt, placed at both ends of the menu row.
        sBst = "&nbsp;<a href=""" + OFB.sIdxFiNa + """ target=""" + OFB.sFrameTgt _
                  + """><span class=""ruec"">[" + OFB.lOu(37) + "]</span></a>"
        OFB.oGesaFile.WriteLine("<table width=""100%""><colgroup><col width=""90""><col width=""*""><col width=""90""></colgroup>")

        ' Zeile wohin immer zurückzukehren ist
        OFB.oGesaFile.WriteLine("<tr><td style=""text-align:left""> " + sBst _
                                + "</td><td style=""text-align:center"">")
        OFB.oGesaFile.WriteLine(sPre + "top" + sEnd + "&lt;</a>&nbsp;&nbsp;")
        ' alphabetisches Menü

        ' von alphabet liste mit Namen bilden
        Dim sils(iAnzN - 1) As String
        For idx = 0 To iAnzN - 1
            sils(idx) = sVzName(1, idx)
        Next
        ' Only the markers in row 1 are passed, so names without one map to a space and are
        ' skipped, and each letter links to i<n>, n being the position of the first name with that
        ' letter, matching the anchors written below.
        Aus_Menu_Alpha(sils, iAnzN, sMid, sEnd, "", False)

        OFB.oGesaFile.WriteLine("&nbsp;&nbsp;" + sPre + "bot" + sEnd + "&gt;</a>")
        OFB.oGesaFile.WriteLine("</td><td style=""text-align:right"">" + sBst + "&nbsp;</td></tr></table>")


        ' Split counters are reset because the index below recounts the parts from the start.
        bVzSplLast = 0
        sVzSplLast = ""
        sLastChar = ""

        OFB.oEinzFile.WriteLine("<table width=""100%""><tr><td>")
        OFB.oEinzFile.WriteLine("<a name=""top""></a>")

        sMid = "<a href=""" + "vo" + OFB.bTyp.ToString + "_" + FiNa + OFB.sFiEx + "#i"
        sEnd = """ target=""mitte"">"

        If iAnzN > 0 Then
            For idx = 0 To iAnzN - 1
                sBst = sVzName(0, idx)
                If boAlis Then
                    ' Name nur bis zum Alias-Trenner
                    iAsp = sBst.IndexOf(sAliZ)
                    If iAsp > -1 Then
                        sBst = sBst.Substring(0, iAsp)
                    End If
                End If

                ' The anchor sits only on names that start a new letter, exactly the menu's
                ' targets.
                If (sVzName(1, idx) <> "") Then    ' Bei gleichen Namen nur ein Pointer
                    sZck = "<a name=""i" + (idx + 1).ToString + """></a>"
                Else
                    sZck = ""
                End If

                ' With splitting, the counter rises at each marker from A to W and once more at
                ' the first marker from X on; from 2 upward the link goes to the part file with
                ' suffix a, b and so on, so names under the first letter stay in the main vo file
                ' and those under the second go to part a.
                If boVzSplit Then

                    If (sVzName(1, idx) >= "A") AndAlso (sVzName(1, idx) < "X") Then          '  l/r * O..W
                        bVzSplLast += 1
                    End If
                    If (sVzName(1, idx) >= "X") AndAlso (sVzSplLast < "X") Then          '  l/r * O..W
                        bVzSplLast += 1
                    End If

                    If bVzSplLast > 1 Then
                        sLastChar = Chr(Asc("a") + bVzSplLast - 2)
                        ' The target anchor is the name's first list position plus one, matching
                        ' the i anchors in the vo file.
                        OFB.oEinzFile.WriteLine(sZck + sMid.Replace(".htm", sLastChar + ".htm") + (CDbl(sVzName(2, idx)) + 1).ToString _
                                         + sEnd + sBst + "</a><br>")
                    Else
                        ' The first name links to the top of the list instead of its anchor.
                        If (idx = 0) Then
                            OFB.oEinzFile.WriteLine(sZck + sMid.Replace("#i", "#top") + sEnd + sBst + "</a><br>")
                        Else
                            OFB.oEinzFile.WriteLine(sZck + sMid + (CDbl(sVzName(2, idx)) + 1).ToString _
                                         + sEnd + sBst + "</a><br>")
                        End If
                    End If
                    If (sVzName(1, idx) <> "") Then
                        sVzSplLast = sVzName(1, idx)
                    End If

                Else
                    If (idx = 0) Then
                        OFB.oEinzFile.WriteLine(sZck + sMid.Replace("#i", "#top") + sEnd + sBst + "</a><br>")
                    Else
                        OFB.oEinzFile.WriteLine(sZck + sMid + (CDbl(sVzName(2, idx)) + 1).ToString _
                                         + sEnd + sBst + "</a><br>")
                    End If


                End If
            Next
        End If

        ' Schluss der Tabelle
        OFB.oEinzFile.WriteLine("<a name=""bot""></a></td></tr></table>")
        OFB.AusS.OfbAus("</body></html>")
        ' Both files are closed together after the index table is ended.
        OFB.oGesaFile.Close()
        OFB.oEinzFile.Close()

    End Sub

End Class
