' Reads a GEDCOM file into the program's person, family and record arrays in several passes, and
' builds the sorted tag/name lists used for events and associations. ReadGedData drives the import
' in a fixed order: ReadHeaderData checks the first line and the character set, and Sour2SourRecs
' can rewrite the file into a temporary copy with its source records reworked. A counting pass
' then gives the sizes for InitGedArrayData, and only after that do the data passes fill the
' arrays. The line-reading loops share the record buffer sBuff/iBuff, the record type cRtyp, the
' cross reference xRef and the reader oGedR. Steps report through oLogFile and the counter iLogG,
' and ReadGedData checks boGedErr after most steps and stops there.
Imports Microsoft.VisualBasic
Imports System.Text
Imports System.IO
Imports System.Math

Partial Public Class GedEin
    ''' <summary>
    ''' Year text inserted as "&gt;" &amp; thisYear into the summary of date messages that
    ''' ReadGedData writes at the end of the log.
    ''' </summary>
    Private ReadOnly thisYear As String
    ''' <summary>
    ''' Date messages collected during the passes; ReadGedData clears them at the start and writes
    ''' them to the log only at the end, each one counting towards iLogG.
    ''' </summary>
    Private aLogDate As ArrayList

    ''' <summary>
    ''' Buffer of the record being read: sBuff holds its lines from index 0, the level-0 line; iBuff
    ''' is the number of lines in use, nBuff the file line number where the record starts, and
    ''' iMaxBuf the size ReadGedData gives the buffer.
    ''' </summary>
    Private iBuff, iMaxBuf As Integer, sBuff() As String, nBuff As Integer
    ''' <summary>
    ''' Type letter of the buffered record as FindRtyp returns it; each pass starts with "H" for the
    ''' header, and the Select statements choose what to do with a finished record by this letter.
    ''' </summary>
    Private cRtyp As Char
    Private sSourSys, sFrst, xRef As String
    Private oGedR As StreamReader
    ''' <summary>
    ''' True only when the header declared charset 0; it is passed to FileOpen4Read and
    ''' FileOpen4Write on every later open.
    ''' </summary>
    Private boUtf8R As Boolean
    ''' <summary>Zeichensatz => 0=Windows,Unicode, 1=Ansi (Win oder Mac), 2=Ansel, 3=Unicode, 9=?</summary>
    Private bCharset As Byte
    ''' <summary>
    ''' iCntGed counts the lines read in the current pass, iCntGedOri the lines of the original
    ''' file, and iCntGedMax is the line count used as progress maximum.
    ''' </summary>
    Private iCntGed, iCntGedMax, iCntGedOri As Integer
    Private oLogFile As StreamWriter
    Private boObjeErr As Boolean
    ' Initialisierungen: 
    Private aTagI, aNamI, aTagF, aNamF, aTagAsso, aNamAsso, aAsso As ArrayList
    ''' <summary>
    ''' Numbers of entries used from aTagI/aNamI and aTagF/aNamF, and the length of aTagAsso after
    ''' TagNameAssoBuild.
    ''' </summary>
    Private bTagI, bTagF, bTagAsso As Integer
    Private aFam2E, aFam2Eso, aTagAllEve, aNamAllEve As ArrayList
    ' Add1-Name aller Familien-Events: 
    Private sAdd1Nam(,) As String
    Private aSourRec, aIndiId, aIndiIdSo, aCrop, aCropCnt, aSourU, aSourUId, aSourE, aSourEId As ArrayList
    ' aSourU als Liste der nicht-indizierten Einträge, aSourUId: ReduzierteId. aSourE als Liste der 'externen', nicht-matchbaren Einträge,aSourEId: ReduzierteId
    Private oGedW As StreamWriter, iCntGedTmp As Integer
    ' Alle Tags aus EventTag (Einzelwert) und aAttributeTagDef (Einzelwert + Tag;Name, die in einer Kombination auftreten können)
    Private sTagDef(,) As String
    Private i1ResnEliI As Integer
    Private aList2Fam As ArrayList
    ' MaxAnzPers für 1. Durchlauf 
    Private iMaxF1 As Integer
    Private iFam(,), iIndi(,) As Integer
    Private sMonG() As String, sDatVG() As String, bMonG(), bDatVG(), iDatV2And(), iDatV2To() As Integer


    ''' <summary>
    ''' Builds aTagAllEve and aNamAllEve as parallel lists of every event and attribute tag with its
    ''' display name. Entries arrive as "TAG;Name" and are stored as "TAG = Name"; they are sorted
    ''' as whole strings and only then split, so index i of both lists belongs to the same entry.
    ''' </summary>
    Private Sub TagNameAllEvenBuild()
        Dim i, j As Integer

        ' Both lists are cleared first, so a repeated call rebuilds them instead of appending.
        aTagAllEve.Clear() : aNamAllEve.Clear()
        ' sBaseNam, sIeven
        For i = 1 To 6
            aTagAllEve.Add(sBaseNam(i).Replace(";", " = "))
        Next i
        For i = 0 To 16
            aTagAllEve.Add(sIeven(i).Replace(";", " = "))
        Next i

        ' Event-Daten
        For i = 0 To 7
            ' Index 1 of sFeven is left out, as is index 8 of sIattr further down.
            If i <> 1 Then
                aTagAllEve.Add(sFeven(i).Replace(";", " = "))
            End If
        Next i

        For i = 0 To sLeven.Length - 1 : aTagAllEve.Add(sLeven(i).Replace(";", " = ")) : Next i

        '  Religion
        For i = 7 To 9
            aTagAllEve.Add(sBaseNam(i).Replace(";", " = "))
        Next i

        For i = 0 To 9
            If i <> 8 Then aTagAllEve.Add(sIattr(i).Replace(";", " = "))
        Next i

        ' Alle Add1-Eintraege:
        For i = 0 To 2
            For j = 0 To 7
                ' Only level-1 Add1 entries that have a name are taken; Substring(2) drops the "1
                ' " prefix, so "1 XYZ" with name "N" becomes "XYZ = N".
                If sAdd1X(i, j, 0).StartsWith("1 ") AndAlso sAdd1Nam(i, j) <> "" Then
                    aTagAllEve.Add(sAdd1X(i, j, 0).Substring(2) & " = " & sAdd1Nam(i, j))
                End If
            Next j
        Next i

        ' verarbeite aTagAllEve
        aTagAllEve.Sort()

        For i = 0 To aTagAllEve.Count - 1
            j = aTagAllEve(i).ToString.IndexOf(" = ")
            ' With no " = " (or one at the very start), the whole trimmed text becomes the tag and
            ' the name stays empty; otherwise "BIRT = Birth" gives the tag "BIRT" and the name
            ' "Birth".
            If j < 1 Then
                aNamAllEve.Add("")
                aTagAllEve(i) = aTagAllEve(i).ToString.Trim
            Else
                aNamAllEve.Add(aTagAllEve(i).ToString.Substring(j + 3))
                aTagAllEve(i) = aTagAllEve(i).ToString.Substring(0, j)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Collects the base names, the person and family tag lists and, depending on bGedMeth, up to
    ''' three address tags into aAsso as "TAG;Name". It then sorts them and splits them into
    ''' aTagAsso/aNamAsso. aAsso is appended to without clearing first; the Clear at the end leaves
    ''' it empty for the next call.
    ''' </summary>
    Private Sub TagNameAssoBuild() ' Asso-Tags bauen 
        Dim i, j As Integer

        ' Only the first bBaseNam entries of sBaseNam are taken.
        For i = 0 To bBaseNam - 1
            aAsso.Add(sBaseNam(i))
        Next i
        If bTagI > 0 Then
            For i = 0 To bTagI - 1
                aAsso.Add(aTagI(i) & ";" & aNamI(i))
            Next i
        End If
        If bTagF > 0 Then
            For i = 0 To bTagF - 1
                aAsso.Add(aTagF(i) & ";" & aNamF(i))
            Next i
        End If

        ' Zusätzliche eingelesene Adresse-Tags: 
        If bGedMeth(2) = 1 OrElse bGedMeth(2) = 2 Then aAsso.Add(sTagDef(2, 0).Substring(2) & ";" & FrmOrtswahl.chkOrtBuerger.Text)
        If bGedMeth(3) = 1 OrElse bGedMeth(3) = 2 Then aAsso.Add(sTagDef(3, 0).Substring(2) & ";" & FrmOrtswahl.chkOrtLeben.Text)
        If bGedMeth(14) = 1 OrElse bGedMeth(14) = 2 Then aAsso.Add(sTagDef(14, 0).Substring(2) & ";" & DfOpt.chkHofname.Text)

        aAsso.Sort()
        ' verarbeite aAsso
        aTagAsso.Clear() : aNamAsso.Clear()
        For i = 0 To aAsso.Count - 1
            j = aAsso(i).IndexOf(";")
            ' Entries with no ";" after the first character, or with nothing after it, are
            ' dropped, so the two lists stay the same length and bTagAsso can be lower than the
            ' number of collected entries.
            If j > 0 AndAlso aAsso(i).Length > j + 1 Then
                aTagAsso.Add(aAsso(i).Substring(0, j)) : aNamAsso.Add(aAsso(i).Substring(j + 1))
            End If
        Next i
        bTagAsso = aTagAsso.Count
        aAsso.Clear()
    End Sub

    ''' <summary>
    ''' Import driver. The header fixes the encoding, the first pass supplies the counts
    ''' InitGedArrayData needs for sizing, and only then can the later passes fill the arrays.
    ''' </summary>
    Private Sub ReadGedData()
        Dim iCnt1, iLogAlt As Integer
        iMaxBuf = 30
        ' ReDim sBuff(30) creates 31 elements, indexes 0 to 30.
        If sBuff.Length <> iMaxBuf Then ReDim sBuff(iMaxBuf)
        aLogDate.Clear()

        ' Fills the date text tables sDatVG, sMonG and their companion arrays before any pass
        ' reads dates.
        GetDateTexte(True, sDatVG, sMonG, bDatVG, bMonG, iDatV2And, iDatV2To, True)
        ' Ged-Header einlesen: nur um BOM und bCharset 
        ReadHeaderData()
        If boGedErr Then Exit Sub
        ' ----------------------------------------------------------------------

        OFB.ButtonEnabled(False)
        ' Gedcom-Datei bestimmen 
        iCntGedOri = GetLinesOfFile(sGedFile)
        iCntGedMax = iCntGedOri

        ' With boFuNoList the sources are reworked into sTmpGedFile first; iCntGedTmp is reset
        ' here and afterwards gives the new maximum, and the source lists are freed once the copy
        ' exists.
        If boFuNoList Then
            iCntGedTmp = 0
            ' iCntGed wird als externe ID verwendet 
            Sour2SourRecs() ' => sTmpGedFile
            iCntGedMax = iCntGedTmp ' Reduzierte Zeilenzahl entspricht Max.anzahl 
            aSourRec.Clear() : aSourId.Clear()
        End If

        ' 1.Durchgang => Idents + Anzahlen bestimmen + FAM-Index erstellen ------------------------------------
        ReadGedIFNORSL()
        ' This failure exit and the next one re-enable the buttons disabled above.
        If boGedErr Then OFB.ButtonEnabled(True) : Exit Sub
        '------------------------------------------------------------------------------------

        ' Doppelte Eintraege ckecken -------------------------------------------------------
        CheckDuplicateId()
        If boGedErr Then OFB.ButtonEnabled(True) : Exit Sub
        '-----------------------------------------------------------

        If iLogG > 0 Then oLogFile.WriteLine("")
        ' Eliminated persons are logged sorted, as one line: count, message, then the IDs
        ' separated by commas.
        aIndiEli.Sort()
        If aIndiEli.Count > 0 Then
            Dim sEliLst As String = aIndiEli.Count & lMs(78) & aIndiEli(0)
            For iCnt1 = 1 To aIndiEli.Count - 1
                sEliLst &= ", " & aIndiEli(iCnt1)
            Next iCnt1
            oLogFile.WriteLine(sEliLst)
        End If

        oLogFile.WriteLine(Now & ": " & lMs(23) + " INDI: " & iAnzP.ToString("#,##0") + ", FAM: " & iAnzF.ToString("#,##0") +
                           ", SNOTE/NOTE: " & iAnzNr.ToString("#,##0") + ", OBJE: " + iAnzOr.ToString("#,##0") +
                           ", REPO: " + iAnzRr.ToString("#,##0") + ", SOUR: " + iAnzSr.ToString("#,##0") +
                           ", _LOC: " + iAnzLr.ToString("#,##0") + vbCrLf)

        ' 2. Durchgang FAM's -------------------------------------------------------
        InitGedArrayData()

        ' PrepRecIdData gets a copy of the person IDs and fills iIndi; aIndiId itself is not
        ' passed.
        aIndiIdSo = aIndiId.Clone
        PrepRecIdData(aIndiIdSo, iIndi)

        If bDs1Typ > 0 Then GetIFrecDsData()
        ' Eliminated persons join the skip list, which is then sorted as a whole.
        aIndiSkip.AddRange(aIndiEli) : aIndiSkip.Sort()

        ' Each place array gets one row with a column per person or family (0 to the count) only
        ' if its option is set; the loop below blanks every array that exists.
        If boOrt(7) Then ReDim sEvOrtI(0, iAnzP)
        If boOrt(8) Then ReDim sEvOrtF(0, iAnzF)
        If boOrt(9) Then ReDim sResiOrtI(0, iAnzP)
        If boOrt(10) Then ReDim sResiOrtF(0, iAnzF)
        ' Persons and families without such a place hold "" (the selection tests the length).
        For Each a As String(,) In {sEvOrtI, sEvOrtF, sResiOrtI, sResiOrtF}
            If a IsNot Nothing Then
                For j As Integer = 0 To a.GetUpperBound(1) : a(0, j) = "" : Next
            End If
        Next

        ' iLogAlt remembers the log count so that a blank separator line is written only if the
        ' pass logged something.
        iLogAlt = iLogG
        GetRecDataNORSL()
        If boPlaces(0) Then ReadGedPlaces()

        If boGedErr Then Exit Sub
        If iLogG > iLogAlt Then oLogFile.WriteLine("") : iLogAlt = iLogG
        boGedErr = False
        ' --------------------------------------------------------

        ' REST : Day-Tags, Repo, Sour, Note, Obje, _LOC-Tag 
        GetRecDataIF()

        ' Abschliessend bei ERR, aLogDate hinzufügen: 
        If aLogDate.Count > 0 Then
            ' The error heading is written only when nothing has been logged yet; otherwise a
            ' blank line separates the date messages.
            If iLogG + kLogG = 0 Then oLogFile.WriteLine(lMs(28) & "-".PadRight(90, "-"c)) Else oLogFile.WriteLine("")
            For iCnt1 = 0 To aLogDate.Count - 1 : oLogFile.WriteLine(aLogDate(iCnt1)) : iLogG += 1 : Next iCnt1
        End If

        If boGedErr Then OFB.ButtonEnabled(True) : Exit Sub
        If iLogG > iLogAlt Then oLogFile.WriteLine("")

        OFB.prbMain.Visible = False : OFB.ButtonEnabled(True)

        oLogFile.WriteLine(lMb(31) & iCntGed.ToString("#,##0"))
        oLogFile.WriteLine(lMb(32) & iLogG.ToString("#,##0") & IIf(aLogDate.Count > 0,
                           ", " & InsDat(lMs(29), aLogDate.Count, ">" & thisYear, "", ""), ""))
        If boObjeErr AndAlso boMedAus Then oLogFile.WriteLine(InsDat(lMs(177), sMedPath, "", "", ""))
        CheckSex()
        If boGedErr Then Exit Sub

        ' Summary of records removed or noted because of restrictions: one line per non-zero
        ' counter, then the entries of a1ResnEliLst; nothing is written when all are empty.
        If boResnEli OrElse boResnNote Then
            Dim sAus As String = ""
            If i1ResnEliI > 0 Then sAus &= InsDat(lMs(216), i1ResnEliI.ToString.PadLeft(6), "", "", "")
            If i1ResnEliF > 0 Then sAus &= InsDat(lMs(217), i1ResnEliF.ToString.PadLeft(6), "", "", "")
            If i1ResnEliO > 0 Then sAus &= InsDat(lMs(221), i1ResnEliO.ToString.PadLeft(6), "", "", "")
            If i1ResnEliN > 0 Then sAus &= InsDat(lMs(222), i1ResnEliN.ToString.PadLeft(6), "", "", "")
            If i1ResnEliS > 0 Then sAus &= InsDat(lMs(291), i1ResnEliS.ToString.PadLeft(6), "", "", "")
            If i1ResnEliR > 0 Then sAus &= InsDat(lMs(292), i1ResnEliR.ToString.PadLeft(6), "", "", "")
            If i2ResnEli > 0 Then sAus &= InsDat(lMs(218), i2ResnEli.ToString.PadLeft(6), "", "", "")
            If iResnEliN > 0 Then sAus &= InsDat(lMs(219), iResnEliN.ToString.PadLeft(6), "", "", "")
            If a1ResnEliLst.Count > 0 Then For iCnt1 = 0 To a1ResnEliLst.Count - 1 : sAus &= vbCrLf & a1ResnEliLst(iCnt1) : Next iCnt1
            If sAus.Length > 0 Then oLogFile.WriteLine(lMs(220) & vbCrLf & "-".PadRight(50, "-"c) & sAus)
        End If

        ' Families get the same treatment as persons: PrepRecIdData works on a copy of aFam2E and
        ' fills iFam.
        aFam2Eso = aFam2E.Clone : PrepRecIdData(aFam2Eso, iFam)

        OFB.WriteTss(lMs(176) & " -> " & "Ʃ")
        ' The progress bar is shown only for more than 1000 persons; DoEvents lets the status text
        ' appear before the long completion step.
        Application.DoEvents() : OFB.prbMain.Visible = iAnzP > 1000

        CompleteRecs()
        WriteAnalGedErr()

        ' Lists the entries gathered in aList2Fam, followed by a line with their count.
        If aList2Fam.Count > 0 Then
            oLogFile.WriteLine(vbCrLf & lMs(287))
            For iCnt1 = 0 To aList2Fam.Count - 1 : oLogFile.WriteLine(aList2Fam(iCnt1)) : Next iCnt1
            oLogFile.WriteLine(InsDat(lMs(289), aList2Fam.Count, "", "", ""))
        End If
    End Sub

    ''' <summary>
    ''' Picks step sizes from the number of persons (P500 to P50) and families (E300 to E50), then
    ''' creates the record arrays. Example: 12,000 persons fall into "&gt; 5000" (5000, 2500, 800,
    ''' 400) and 3,000 families into "&gt; 2000" (2000, 1200, 600). A count exactly on a limit takes
    ''' the next lower branch.
    ''' </summary>
    Private Sub InitGedArrayData()
        Dim iCnt1, iCnt2 As Integer

        If iAnzP > 200000 Then
            P500 = 15000
            P300 = 10000
            P100 = 3000
            P50 = 1500
        ElseIf iAnzP > 100000 Then
            P500 = 5000
            P300 = 2500
            P100 = 800
            P50 = 400
        ElseIf iAnzP > 50000 Then
            P500 = 5000
            P300 = 2500
            P100 = 800
            P50 = 400
        ElseIf iAnzP > 15000 Then
            P500 = 15000
            P300 = 10000
            P100 = 3000
            P50 = 1500
        ElseIf iAnzP > 5000 Then
            P500 = 5000
            P300 = 2500
            P100 = 800
            P50 = 400
        ElseIf iAnzP > 1000 Then
            P500 = 1000
            P300 = 600
            P100 = 200
            P50 = 100
        Else
            P500 = 500
            P300 = 300
            P100 = 100
            P50 = 50
        End If

        If iAnzF > 40000 Then
            E300 = 40000
            E100 = 20000
            E50 = 10000
        ElseIf iAnzF > 20000 Then
            E300 = 20000
            E100 = 10000
            E50 = 5000
        ElseIf iAnzF > 8000 Then
            E300 = 8000
            E100 = 4000
            E50 = 1500
        ElseIf iAnzF > 2000 Then
            E300 = 2000
            E100 = 1200
            E50 = 600
        ElseIf iAnzF > 500 Then
            E300 = 500
            E100 = 300
            E50 = 100
        Else
            E300 = 300
            E100 = 100
            E50 = 50
        End If

        ' Upper bound iAnzP gives iAnzP + 1 columns per row, 0 to iAnzP.
        ReDim sDaI(73, iAnzP) : ReDim iDaI(2, iAnzP) : ReDim bDaI(9, iAnzP)
        ReDim boDaI(8, iAnzP)

        ReDim sDaF(23, iAnzF) : ReDim iDaF(2, iAnzF) : ReDim bDaF(5, iAnzF)
        ReDim boDaF(8, iAnzF)

        ' The sDaF1 set is sized by iMaxF1, not by the family count.
        ReDim sDaF1(23, iMaxF1) : ReDim iDaF1(2, iMaxF1) : ReDim bDaF1(5, iMaxF1)
        ReDim boDaF1(8, iMaxF1)

        ReDim sSor(1, iAnzSr) : ReDim sLor(4, iAnzLr) : ReDim sNor(1, iAnzNr)
        ReDim sRer(1, iAnzRr) : ReDim sObr(5, iAnzOr)

        ' Place arrays are created only when places are read.
        If boPlaces(0) Then ReDim sPlI(1, iAnzP), sPlF(1, iAnzF)

        ' Every person starts with flags 0 to 7 False except flag 5, which starts True; flag 8 and
        ' the last column keep the default False.
        If iAnzP > 0 Then
            For iCnt1 = 0 To iAnzP - 1
                For iCnt2 = 0 To 7
                    boDaI(iCnt2, iCnt1) = False
                Next iCnt2
                boDaI(5, iCnt1) = True
            Next iCnt1
        End If

        ' Families start the same way: flag 5 True, flags 0 to 4, 6 and 7 False.
        If iAnzF > 0 Then
            For iCnt1 = 0 To iAnzF - 1
                For iCnt2 = 0 To 7
                    boDaF(iCnt2, iCnt1) = False
                Next iCnt2
                boDaF(5, iCnt1) = True
            Next iCnt1
        End If

        aCrop.Clear() : aCropCnt.Clear()
    End Sub

    ''' <summary>
    ''' Checks that the file starts with "0 HEAD", then takes charset, origin, source system and
    ''' GEDCOM version from GetHeadData7. An empty file or any other first line sets boGedErr and
    ''' shows an error.
    ''' </summary>
    Private Sub ReadHeaderData()
        Dim sOrg, sTmp As String

        sOrg = "" : sSourSys = "" : bCharset = 9 : boGedErr = False
        ' This reader only checks the first line; it is closed before GetHeadData7 reads the
        ' header.
        oGedR = New StreamReader(sGedFile, Encoding.Default) : boUtf8R = False ' Encoding.Default entspricht ANSI -> Buffer legt Encoding UTF8 fest
        ' 1. Zeile einlesen: 
        sTmp = oGedR.ReadLine
        If sTmp IsNot Nothing Then sTmp = sTmp.Trim
        If sTmp Is Nothing OrElse Not sTmp.StartsWith("0 HEAD") Then boGedErr = True
        ' Fehlermeldung
        If boGedErr Then
            OFB.StatWrite(lMs(65))
            MessageBox.Show(lMb(39) & InsDat(lMs(64), 1, "", "", ""), InsDat(lMb(21), "ged", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            oGedR.Close() : Exit Sub
        Else
            oGedR.Close() : GetHeadData7(sGedFile, bCharset, sOrg, sSourSys, sGedVers)
            ' Only charset 0 switches later reads to UTF-8.
            If bCharset = 0 Then boUtf8R = True
            ' Unknown charset 9: the user must confirm; No, the default button, sets boGedErr and
            ' ends the import.
            If bCharset = 9 Then
                Select Case MessageBox.Show(InsDat(lMb(13), sOrg, "", "", ""), InsDat(lMb(21), "ged", "", "", ""),
                        MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                    Case System.Windows.Forms.DialogResult.No : boGedErr = True : OFB.WriteTss(lMs(65)) : OFB.Refresh() : Exit Sub
                End Select
            End If
            ' nötige Konversionen? Weil FileOpen(x,,,EncodingOfFile.Utf8) nur ANSI => UTF8 behandelt: 
            Select Case bCharset
                Case 1, 3 : sSourSys = Ansi2Utf8(sSourSys) ' 1 oder 3: Ansi oder Unicode (muss sein)
                Case 2 : sSourSys = Ansi2Utf8(Ansel2Ansi(sSourSys, 1)) ' 2: Ansel
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Rewrites the GEDCOM file into sTmpGedFile. GetSourRecData first collects all SOUR records.
    ''' Every record is then copied, passing through PrepSourRecs unless its type is D, H, S, T, U
    ''' or X, and new SOUR records for aSourU and aSourE plus a trailer are appended.
    ''' </summary>
    Private Sub Sour2SourRecs()
        Dim sTmp As String
        Dim iPos As Integer, sTmp1, sTmp2 As String, iCnt As Integer

        ' SourRec-Daten aus GedFile einlesen -> aSourRec
        OFB.prbMain.Visible = iCntGedMax > 50000
        OFB.prbMain.Maximum = iCntGedMax
        GetSourRecData()
        ' Datei einlesen: 2. Durchgang Bestimmung. Es werden ermittelt: Rectyp 
        OFB.prbMain.Value = 0
        ' Example: "C:\Data\Ahnen.GED" becomes "C:\Data\ahnen_tmp.ged"; the file name is
        ' lower-cased, the folder stays as it is (it may be case-sensitive).
        sTmpGedFile = Path.Combine(Path.GetDirectoryName(sGedFile), Path.GetFileName(sGedFile).ToLower.Replace(".ged", "_tmp.ged"))

        oGedR = FileOpen4Read(sGedFile, boUtf8R) : oGedW = FileOpen4Write(sTmpGedFile, boUtf8R)
        oLogFile.WriteLine(Now & ": " & lMs(263))

        ' The first line is buffered as the header record; from then on a record is written when
        ' the next level-0 line arrives, so each pass of the loop finishes the record before the
        ' current line.
        sTmp = oGedR.ReadLine.Trim
        iCntGed = 1 : cRtyp = "H"c : xRef = "" : sFrst = sTmp : sBuff(0) = sFrst : nBuff = iCntGed : iBuff = 1
        sTmp = oGedR.ReadLine
        Do Until sTmp Is Nothing
            sTmp = sTmp.TrimStart : iCntGed += 1
            ' Progress every 5000 lines; Min keeps the value within the bar's Maximum.
            If iCntGed Mod 5000 = 0 Then
                OFB.WriteTss(lMb(31) & iCntGed.ToString("#,##0") & " (=> " + iCntGedMax.ToString("#,##0") + ")")
                OFB.prbMain.Value = Min(iCntGed, OFB.prbMain.Maximum)
                Application.DoEvents()
            End If

            If sTmp.StartsWith("0") Then
                sFrst = sTmp : iPos = sBuff(0).IndexOf("@ ")
                ' For "0 @I12@ INDI", "@ " is found at 6 and Substring(2, 5) gives "@I12@"; "0
                ' HEAD" has no "@ " (-1) and gives "".
                If iPos < 2 Then xRef = "" Else xRef = sBuff(0).Substring(2, iPos - 1)
                If boGedErr Then Exit Do
                Select Case cRtyp
                    Case "D"c, "H"c, "S"c, "T"c, "U"c, "X"c : WriteTmpGed()
                    Case Else : PrepSourRecs() : WriteTmpGed()
                End Select
                If boGedErr Then Exit Do
                cRtyp = FindRtyp()
            Else : BufferFill_Conc(sTmp)
            End If
            sTmp = oGedR.ReadLine
            ' A file without trailer still gets its last record written.
            If sTmp Is Nothing AndAlso cRtyp <> "T"c Then sTmp = "0 TRLR"
        Loop
        oGedR.Close()

        ' Each unindexed source becomes a three-line SOUR record: its ID from aSourUId, the stored
        ' text of the source named before "¤" (or a bare "1 CONC" if that ID is unknown), and a
        ' _SOUR_U line with the rest, starting at the "¤".
        iBuff = 3
        For iCnt = 0 To aSourUId.Count - 1
            sBuff(0) = "0 " & aSourUId(iCnt) & " SOUR"
            sTmp = aSourU(iCnt).ToString : iPos = sTmp.IndexOf("¤") : sTmp1 = sTmp.Substring(0, iPos) : sTmp2 = sTmp.Substring(iPos)

            ' sTmp ist immer vorhanden:
            iPos = aSourId.IndexOf(sTmp1)
            If iPos > -1 Then
                ' Substring(1) drops the first character of the joined text stored by
                ' GetSourRecData.
                sBuff(1) = aSourRec(iPos).ToString.Substring(1)
            Else
                sBuff(1) = "1 CONC"
            End If
            sBuff(2) = "1 _SOUR_U " + sTmp2.Substring(0)
            WriteTmpGed()
        Next iCnt

        ' External sources become two-line records with their text in a _SOUR_E line.
        iBuff = 2
        For iCnt = 0 To aSourEId.Count - 1
            sBuff(0) = "0 " & aSourEId(iCnt) & " SOUR"
            sBuff(1) = "1 _SOUR_E " & aSourE(iCnt)
            WriteTmpGed()
        Next iCnt

        ' The loop never writes the trailer it buffers last, because a record is written only when
        ' another level-0 line follows; the trailer is written here, after the added SOUR records.
        sBuff(0) = "0 TRLR" : iBuff = 1 : WriteTmpGed()
        oGedW.Close()
        oLogFile.WriteLine(aSourEId.Count.ToString.PadLeft(6, " "c) & lMs(264))
        oLogFile.WriteLine(aSourUId.Count.ToString.PadLeft(6, " "c) & lMs(265))
        oLogFile.WriteLine(InsDat(lMs(267), iCntGedMax, iCntGedTmp, "", ""))
        ' From here on the line count of the rewritten file is the progress maximum.
        iCntGedMax = iCntGedTmp
        oLogFile.WriteLine(vbCrLf & lMs(266) & InsDat(lMb(37), sTmpGedFile, File.GetLastWriteTime(sTmpGedFile), "", ""))
        ' The lists are emptied once their records are in the file.
        aSourU.Clear() : aSourUId.Clear() : aSourE.Clear() : aSourEId.Clear()
    End Sub

    ''' <summary>
    ''' Reads the whole file once and stores every SOUR record that has at least one line below its
    ''' level-0 line as joined text in aSourRec, with its cross reference at the same index in
    ''' aSourId.
    ''' </summary>
    Private Sub GetSourRecData()
        ' Einlesen der Datei sGedFile   ' 1. Durchgang Bestimmung. Es werden ermittelt: Rectyp 
        Dim sTmp As String
        Dim iPos As Integer

        aSourRec.Clear() : aSourId.Clear()
        OFB.prbMain.Value = 0 : oGedR = FileOpen4Read(sGedFile, boUtf8R)
        OFB.StatWrite(lMs(24)) : oLogFile.WriteLine(Now & ": " & lMs(268))
        sTmp = oGedR.ReadLine.Trim
        iCntGed = 1 : cRtyp = "H"c : xRef = "" : sFrst = sTmp : sBuff(0) = sFrst : nBuff = iCntGed : iBuff = 1
        sTmp = oGedR.ReadLine
        Do Until sTmp Is Nothing
            sTmp = sTmp.Trim : iCntGed += 1
            If iCntGed Mod 5000 = 0 Then
                OFB.WriteTss(lMb(31) & iCntGed.ToString("#,##0") + " (=> " + iCntGedMax.ToString("#,##0") + ")")
                OFB.prbMain.Value = Min(iCntGed, OFB.prbMain.Maximum)
                Application.DoEvents()
            End If

            ' A line must be a one-digit level, a space, then "@", "_" or an uppercase letter: "1
            ' NAME X" and "0 @S1@ SOUR" pass, "1 name" and "10 NOTE" fail. Failing lines are
            ' logged with their line number, counted in iLogG and not buffered; the heading is
            ' written only before the first log entry.
            If sTmp.Length < 3 OrElse Not sTmp Like "# [@_A-Z]*" Then
                If iLogG + kLogG = 0 Then oLogFile.WriteLine(vbCrLf & lMs(28) & "-".PadRight(90, "-"c))
                oLogFile.WriteLine(iCntGed & ": " & """" & sTmp & """" & " -> " & lMb(38)) : iLogG += 1
            ElseIf sTmp.StartsWith("0") Then
                sFrst = sTmp : iPos = sBuff(0).IndexOf("@ ")
                If iPos < 2 Then xRef = "" Else xRef = sBuff(0).Substring(2, iPos - 1)
                Select Case cRtyp
                    Case "S"c
                        ' A source with only its level-0 line (sBuff(1) Nothing) is skipped;
                        ' sBuff(0) is blanked before joining, and xRef, cut from it just above, is
                        ' the ID stored with the text.
                        If Not sBuff(1) Is Nothing Then
                            sBuff(0) = "" : aSourRec.Add(BufferJoin()) : aSourId.Add(xRef)
                        End If
                End Select
                cRtyp = FindRtyp()
            Else
                BufferFill_Conc(sTmp)
            End If
            sTmp = oGedR.ReadLine
        Loop
        oGedR.Close()
    End Sub

End Class
