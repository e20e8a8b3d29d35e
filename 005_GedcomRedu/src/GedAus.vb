''' <summary>
''' Reads a GEDCOM file, gathers each level-0 record with its sub-lines in sBuff and writes to a new
''' GEDCOM only what the selections held in GedRed allow. GetGedData runs InitDataOutSelection to
''' reset counters and read form settings, then PrepLNORSrecData to flag linked NOTE, OBJE, REPO,
''' SOUR and _LOC records, then ReadWriteGedData. A record is handled when the next level-0 line
''' arrives, and is dispatched by type to a Prep… writer. Writers pass a ByRef line index that each
''' helper leaves on the last line it consumed. The iRec… counters advance per record in file order
''' and index GedRed's selection arrays.
''' </summary>
Public Class GedAus
    ''' <summary>
    ''' Lines currently held in sBuff; index 0 holds the record's level-0 line, and with 0 lines the
    ''' buffer output helpers return at once.
    ''' </summary>
    Private iBuff As Integer = 0 ' Anzahl der Daten in melder (Buffer)
    ''' <summary>
    ''' Grows in steps of 30 while a long record is read; FindRtyp sets it back to 30 and BufferJoin
    ''' sets it to iBuff after trimming the array.
    ''' </summary>
    Private iMaxBuf As Integer = 30 ' maximale Anzahl der Daten in melder (Buffer)
    ''' <summary>
    ''' Declared with upper bound iMaxBuf, so it starts with 31 slots; the reading loop enlarges it
    ''' once iBuff reaches iMaxBuf.
    ''' </summary>
    Private sBuff(iMaxBuf) As String ' Buffer für Daten zu einem Record
    ''' <summary>
    ''' Type letter of the buffered record as returned by FindRtyp; RemoveResn may change it to "X"
    ''' so the record is not written.
    ''' </summary>
    Private cRtyp As Char ' Record-Typ (H, I, F, S, L, R, N, O)
    Private sSourSys As String ' Software-System (MS Family Tree_ Heredis etc.)
    ''' <summary>
    ''' Level-0 line read most recently; it ends the buffered record and becomes sBuff(0) of the
    ''' next one when FindRtyp runs.
    ''' </summary>
    Private sFrst As String ' Erste Zeile eines Records
    ''' <summary>
    ''' Cross-reference of the buffered record, cut from sBuff(0) in ReadWriteGedData and used only
    ''' in log lines.
    ''' </summary>
    Private xRef As String ' Records Referenz (@X23@)
    ''' <summary>
    ''' Lines written to the new file, raised by l(String) and by OutRecUnknown; shown in the
    ''' summary.
    ''' </summary>
    Private iCntGedN As Integer ' Anzahl der Zeilen im neuen Gedcom-File
    Private oFiR As System.IO.StreamReader ' Gedcom_File (Read)
    Private oFiW As System.IO.StreamWriter ' Gedcom_File (Write)
    ''' <summary>
    ''' Opened only when GedRed.boFiNaTmp is set; GedAusTmp writes buffered records to it.
    ''' </summary>
    Private oFiWT As System.IO.StreamWriter ' Gedcom_FileTemp (Write)
    ''' <summary>
    ''' Counts FILE entries whose media file was found neither in the source folder nor at its
    ''' resolved path.
    ''' </summary>
    Private oLogG As Integer ' Fehler-Counter für LogFile (Grob)
    ''' <summary>
    ''' Counts dates BuildDateYYYY could not reduce; it grows together with aYYfail.
    ''' </summary>
    Private yLogG As Integer ' Fehler-Counter für LogFile (Grob)
    ''' <summary>
    ''' Counts copied media files that did not yet exist in the target folder.
    ''' </summary>
    Private iMedCopy As Integer ' Counter for number of copied Medial Files
    ''' <summary>
    ''' Last bucket of iFamPers; families with this many or more kept partner and child links are
    ''' counted together.
    ''' </summary>
    Private Const iMaxFP As Byte = 20
    ''' <summary>
    ''' iFamPers(n) counts written families with n kept HUSB/WIFE/CHIL lines, indices 0 to iMaxFP;
    ''' GetGedData logs the non-zero buckets.
    ''' </summary>
    Private iFamPers(iMaxFP) As Integer ' Feld mit Restricktion der Personen in FAMs
    ''' <summary>
    ''' Reset for each FAM before its writer runs and raised by WriteSkipSubLvlHWC for each kept
    ''' partner or child line.
    ''' </summary>
    Private iCntHWC As Integer ' Person (HUSB, WIFE, CHIL) counter for FAM-records ("1 HUSB", "1 WIFE", "1 CHIL")
    ''' <summary>
    ''' Per linked type a two-row index array filled through GedRed.Base.PrepRecIdData; row 0, at
    ''' the position BinarySearch returns for an ID in the matching list, gives the record number
    ''' used for the found flags.
    ''' </summary>
    Private i_Loc(1, 0) As Integer ' Index-Feld für _LOC-Records
    Private iNote(1, 0) As Integer ' Index-Feld für  SNOTE/NOTE-Records
    Private iObje(1, 0) As Integer ' Index-Feld für  OBJE-Records
    Private iRepo(1, 0) As Integer ' Index-Feld für REPO-Records
    Private iSour(1, 0) As Integer ' Index-Feld für  SOUR-Records
    ''' <summary>
    ''' Found flags per record number, re-dimensioned in FindLNORSrecSel: row 0 means the record is
    ''' written, row 1 that it was reached through another linked record, which the second pass of
    ''' FindLNORSrec2Rec follows further.
    ''' </summary>
    Private boLoFnd(1, 0) As Boolean ' LOC-found
    Private boNoFnd(1, 0) As Boolean ' NOTE/SNOTE-found
    Private boObFnd(1, 0) As Boolean ' OBJE-found
    Private boReFnd(1, 0) As Boolean ' REPO-found
    Private boSoFnd(1, 0) As Boolean ' SOUR-found
    ''' <summary>
    ''' Number of the current record within its type, counted in file order; it indexes
    ''' GedRed.boDaI/iDaI, boDaF/iDaF and the found flags, so the handlers advance it for records
    ''' that are not written as well.
    ''' </summary>
    Private iRecI As Integer ' INDI record index
    Private iRecF As Integer ' FAM record index
    Private iRecL As Integer ' LOC record index
    Private iRecN As Integer ' NOTE/SNOTE record index
    Private iRecO As Integer ' OBJE record index
    Private iRecR As Integer ' REPO record index
    Private iRecS As Integer ' SOUR record index
    ''' <summary>
    ''' Written records per type for log and message box; iAnzA counts the ASSO blocks handed to
    ''' GedAusAsso, kept or not.
    ''' </summary>
    Private iAnzI As Integer ' Anzahl der ausgefilterten INDI
    Private iAnzF As Integer ' Anzahl der ausgefilterten FAM
    Private iAnzL As Integer ' Anzahl der ausgefilterten LOC
    Private iAnzN As Integer ' Anzahl der ausgefilterten NOTE/SNOTE
    Private iAnzO As Integer ' Anzahl der ausgefilterten OBJE
    Private iAnzR As Integer ' Anzahl der ausgefilterten REPO
    Private iAnzS As Integer ' Anzahl der ausgefilterten SOUR
    Private iAnzA As Integer ' Anzahl der ausgefilterten ASSO-Records
    ''' <summary>
    ''' Copies of GedRed's ID lists taken in PrepLNORSrecData; they are searched with BinarySearch,
    ''' which needs them in sorted order.
    ''' </summary>
    Private aLoRs As New ArrayList ' ArrayList der zu selektierenden LOC-Records (ID-String)
    Private aNoRs As New ArrayList ' ArrayList der zu selektierenden NOTE/SNOTE-Records (ID-String)
    Private aObRs As New ArrayList ' ArrayList der zu selektierenden OBJE-Records (ID-String)
    Private aReRs As New ArrayList ' ArrayList der zu selektierenden REPO-Records (ID-String)
    Private aSoRs As New ArrayList ' ArrayList der zu selektierenden SOUR-Records (ID-String)
    ''' <summary>
    ''' Month abbreviations in alphabetical order.
    ''' </summary>
    Private ReadOnly sMonG() As String = {"APR", "AUG", "DEC", "FEB", "JAN", "JUL", "JUN", "MAR", "MAY", "NOV", "OCT", "SEP"}
    Private ReadOnly bMonG() As Integer = {0, 4, 8, 12, 2, 1, 7, 6, 3, 5, 11, 10, 9}
    ''' <summary>
    ''' Date qualifier words in alphabetical order.
    ''' </summary>
    Private ReadOnly sDatVG() As String = {"ABT", "AFT", "AND", "BEF", "BET", "CAL", "EST", "FROM", "INT", "SORT", "TO"}
    Private ReadOnly bDatVG() As Integer = {0, 3, 2, 10, 1, 9, 6, 4, 7, 11, 5, 8}
    ''' <summary>
    ''' Filled by GetDateTexte in InitDataOutSelection, then spelled with "AE" for "Ä" and sorted,
    ''' so BuildDate can find tokens with Array.BinarySearch.
    ''' </summary>
    Private sDatV() As String
    Private sMon() As String
    Private bDatV() As Integer
    Private bMon() As Integer
    Private iDatV2And() As Integer
    Private iDatV2To() As Integer
    ''' <summary>
    ''' Log lines for dates that stayed unreduced; written after the run unless chkSuppDateInLog is
    ''' checked.
    ''' </summary>
    Private aYYfail As New ArrayList
    ''' <summary>
    ''' True when the transfer-code text GedRed.sSkipTransCode is to be cut out of INDI records by
    ''' RemoveDsI.
    ''' </summary>
    Private boRemoveDsIndi As Boolean ' Delete defined Transfer code with Dataset email and photo (TAG : _RUFNAME)
    ''' <summary>
    ''' Tags of unchecked items for level-1 and level-2 lines; InitDataOutSelection also adds the
    ''' aAllSkip tags to both.
    ''' </summary>
    Private aLvl1Skip As New ArrayList
    Private aLvl2Skip As New ArrayList
    ''' <summary>
    ''' TYPE or TITL texts whose EVEN, FACT, extra NAME or _DIVERSES blocks are dropped.
    ''' </summary>
    Private aTypeSkip As New ArrayList
    ''' <summary>
    ''' Tags dropped at any level: NOTE/SNOTE and deselected record tags, and OBJE when media are
    ''' off.
    ''' </summary>
    Private aAllSkip As New ArrayList
    ''' <summary>
    ''' Lines of records FindRtyp could not classify; written before the trailer when chkOutUnkown
    ''' is checked.
    ''' </summary>
    Private aRecUnknown As New ArrayList
    ''' <summary>
    ''' Set when such records exist but were not written; summary and log then say so.
    ''' </summary>
    Private boOutRecUnkown As Boolean
    Private sObjePathF As String ' Objekt Pfad der Quelle
    Private sObjePathT As String ' Objekt Pfad des Ziels
    ''' <summary>
    ''' Target paths of copied media; for a .gdz they are copied into the recreated unpacked folder
    ''' before packing.
    ''' </summary>
    Private aMedCopy As New ArrayList ' media in the target, packed into a .gdz
    ''' <summary>
    ''' Folder written in front of a media file name in FILE lines when bFileTag is 2 or 3.
    ''' </summary>
    Private sFilePath As String
    ''' <summary>
    ''' FILE line mode: 1 file name only, 2 source folder plus name, 3 target folder plus name, 4
    ''' line unchanged.
    ''' </summary>
    Private bFileTag As Byte
    ''' <summary>
    ''' sFpMed(n) is the folder n levels above sObjePathF, filled in InitDataOutSelection.
    ''' </summary>
    Private sFpMed(14) As String ' Array für FilePath der SourceMedia-Files
#Region "Sub's für Gedcom-Auswahl"
    ''' <summary>
    ''' Entry point for a run. InitDataOutSelection must come first because the later steps read the
    ''' skip lists, paths and counters it sets; PrepLNORSrecData must finish before
    ''' ReadWriteGedData, which reads the found flags it builds. The rest reports the counters to
    ''' the log and a message box and, for a .gdz source, packs the result.
    ''' </summary>
    Sub GetGedData()
        InitDataOutSelection()
        PrepLNORSrecData()
        ReadWriteGedData()

        ' Heading text with the output file name and written line count inserted by InsDat; it
        ' starts the log statistics line and, rebuilt below, the message box text.
        Dim s1 As String = GedRed.Base.InsDat(GedRed.lMs(88), GedRed.sGedFiNaM, iCntGedN.ToString("#,##0"), "", "")

        GedEin.oLogFile.WriteLine(s1 & "- INDI: " & iAnzI.ToString("#,##0") & ", FAM: " & iAnzF.ToString("#,##0") &
                                ", SNOTE/NOTE: " & iAnzN.ToString("#,##0") & ", OBJE: " & iAnzO.ToString("#,##0") &
                                ", REPO: " & iAnzR.ToString("#,##0") & ", SOUR: " & iAnzS.ToString("#,##0") &
                                ", _LOC: " & iAnzL.ToString("#,##0") & GedRed.lMs(162) & iAnzA.ToString("#,##0"))

        If boOutRecUnkown Then
            GedEin.oLogFile.WriteLine(GedRed.lMs(131))
        ElseIf aRecUnknown.Count > 0 Then
            GedEin.oLogFile.WriteLine(GedRed.Base.InsDat(GedRed.lMs(132), aRecUnknown.Count, "", "", ""))
        End If
        ' Histogram of persons per family, one line per non-empty bucket: iFamPers(3) = 12 gives "
        ' 12 x 3", and the top bucket is marked ">=".
        GedEin.oLogFile.WriteLine(GedRed.lMs(138) & "-".PadRight(30, "-"c)) ' Statistics Persons per family for FAM-records
        For i As Integer = 0 To iMaxFP
            If iFamPers(i) > 0 Then
                GedEin.oLogFile.WriteLine(iFamPers(i).ToString.PadLeft(6, " "c) & " x " & CObj(IIf(i = iMaxFP, ">=", "")) & i)
            End If
        Next
        ' Message box text: heading, counts of INDI/FAM/SOUR and NOTE/OBJE/REPO/_LOC, copied media
        ' when media are on, error counters when non-zero, and the note on unknown records.
        s1 = GedRed.Base.InsDat(GedRed.lMs(88), GedRed.sGedFiNaM, iCntGedN.ToString("#,##0"), "", "") & GedRed.Base.InsDat(GedRed.lMs(46), iAnzI.ToString("#,##0"), iAnzF.ToString("#,##0"), iAnzS.ToString("#,##0"), "") &
             GedRed.Base.InsDat(GedRed.lMs(47), iAnzN.ToString("#,##0"), iAnzO.ToString("#,##0"), iAnzR.ToString("#,##0"), iAnzL.ToString("#,##0"))
        s1 = s1 & CObj(IIf(GedRed.boObje, GedRed.Base.InsDat(GedRed.lMs(57), iMedCopy.ToString("#,##0"), sObjePathT, "", ""), ""))
        s1 = s1 & CObj(IIf(oLogG + yLogG > 0, GedRed.lMs(136), "")) & CObj(IIf(oLogG > 0, GedRed.Base.InsDat(GedRed.lMs(58), oLogG.ToString("#,##0"), "", "", ""), "")) & CObj(IIf(yLogG > 0, GedRed.Base.InsDat(GedRed.lMs(135), yLogG.ToString("#,##0"), "", "", ""), ""))
        If boOutRecUnkown Then
            s1 &= vbCrLf & GedRed.lMs(131)
        ElseIf aRecUnknown.Count > 0 Then
            s1 &= vbCrLf & GedRed.Base.InsDat(GedRed.lMs(132), aRecUnknown.Count.ToString("#,##0"), "", "", "")
        End If

        ' Enables the log button when this class or GedRed's own error counters report anything.
        If GedRed.iLogG + GedRed.kLogG + oLogG + yLogG > 0 Then GedRed.cmdEditLog.Enabled = True
        ' A run counts as successful only when at least one INDI was written; otherwise an error
        ' box appears even in quiet mode and the new file is deleted.
        If iAnzI > 0 Then
            If Not GedRed.boQuiet Then
                MessageBox.Show(s1, GedRed.lMs(11), MessageBoxButtons.OK, MessageBoxIcon.Question)
            End If
            GedRed.WriteTss(GedRed.lMb(26))
        Else
            GedRed.WriteTss(GedRed.lMs(89))
            s1 &= GedRed.lMs(89)
            MessageBox.Show(s1, GedRed.lMs(11), MessageBoxButtons.OK, MessageBoxIcon.Error)
            If IO.File.Exists(GedRed.sGedFiNaM) Then GedRed.DeleteFile(GedRed.sGedFiNaM, "GetGedData")
        End If
        GedRed.Refresh()
        If GedRed.boGdz AndAlso iAnzI > 0 Then
            GedEin.oLogFile.WriteLine(vbCrLf & Now() & ": " & GedRed.lMb(114))
            ' Copied media replace the unpacked folder, which CreateGedGdz packs; the target
            ' folder stays as it is.
            If GedRed.boObje AndAlso GedRed.chkObjeCopy.Checked Then
                ' The recreated folder is empty, so copying the reduced GEDCOM there without
                ' overwrite cannot meet an existing file, and only the media collected in aMedCopy
                ' sit beside it.
                IO.Directory.Delete(IO.Path.GetDirectoryName(GedRed.sGedFiNaO), True)
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(GedRed.sGedFiNaO))
                For Each s As String In aMedCopy : IO.File.Copy(s, IO.Path.GetDirectoryName(GedRed.sGedFiNaO) & "\" & IO.Path.GetFileName(s), True) : Next
                IO.File.Copy(GedRed.sGedFiNaM, GedRed.sGedFiNaO)
            End If
            ' Four message texts handed to CreateGedGdz.
            Dim s3() As String = New String() {GedRed.lMb(109), GedRed.lMb(111), GedRed.lMb(112), GedRed.lMb(110)}
            Dim sE As String = GedRed.Base.CreateGedGdz(GedRed.sDatFile, GedRed.sGedFiNaO, GedRed.sGedFiNaM, "_red", s3)
            GedEin.oLogFile.WriteLine(sE)
            ' A result beginning with "gdz" is treated as success; any other result is logged with
            ' an error note.
            If sE.StartsWith("gdz") Then
                GedRed.WriteTss(GedRed.lMb(113))
            Else
                GedEin.oLogFile.WriteLine(Now() & ": " & GedRed.lMb(108))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the per-run counters and lists and reads the form's choices into fields, so a second
    ''' run in the same session starts clean. It also prepares the sorted date tables, the media
    ''' source and target folders and the skip lists.
    ''' </summary>
    Private Sub InitDataOutSelection()
        ' GetDateTexte fills sDatV and sMon; the four single-element arrays go to parameters whose
        ' results this class does not read.
        GedRed.Base.GetDateTexte(True, sDatV, sMon, New Integer() {0}, New Integer() {0}, New Integer() {0}, New Integer() {0}, True)
        Dim i As Integer
        ' BuildDate upper-cases tokens and replaces "Ä" with "AE" before Array.BinarySearch, so
        ' the tables get the same spelling here and are then sorted; without both steps such
        ' months and qualifiers would not be found.
        For i = 0 To sMon.Length - 1 ' Replace "Ä" with "AE" for month's (sorting problem)
            If sMon(i).IndexOf("Ä") > -1 Then sMon(i) = sMon(i).Replace("Ä", "AE")
        Next
        GedRed.Base.SortString_1Dbu(sMon, 0, sMon.Length - 1)
        For i = 0 To sDatV.Length - 1 ' Replace "Ä" with "AE" for date qualifiers (sorting problem)
            If sDatV(i).IndexOf("Ä") > -1 Then sDatV(i) = sDatV(i).Replace("Ä", "AE")
        Next
        GedRed.Base.SortString_1Dbu(sDatV, 0, sDatV.Length - 1)

        ' Transfer codes are removed unless GedRed.boDsSpDef and chkTransCode are both set, and
        ' never when no code is defined.
        boRemoveDsIndi = Not (GedRed.boDsSpDef AndAlso GedRed.chkTransCode.Checked)
        If GedRed.sSkipTransCode.Length = 0 Then boRemoveDsIndi = False

        aYYfail.Clear()
        For i = 0 To iMaxFP
            iFamPers(i) = 0
        Next
        iCntGedN = 0
        oLogG = 0
        yLogG = 0
        iMedCopy = 0
        aMedCopy.Clear()
        iAnzA = 0
        iRecI = 0
        iRecF = 0
        iRecL = 0
        iRecN = 0
        iRecO = 0
        iRecR = 0
        iRecS = 0
        iAnzI = 0
        iAnzF = 0
        iAnzL = 0
        iAnzN = 0
        iAnzO = 0
        iAnzR = 0
        iAnzS = 0
        ' Stored in GedRed so GetGedData can read it after the run.
        GedRed.boObje = GedRed.chkObje.Checked
        sObjePathF = GedRed.txtObjePathF.Text
        ' Base target folder: the folder of GedRed.sDatFile for a .gdz, otherwise the folder of
        ' the source GEDCOM; the chosen subfolder is appended below.
        If GedRed.boGdz Then
            sObjePathT = IO.Path.GetDirectoryName(GedRed.sDatFile)
        Else
            sObjePathT = IO.Path.GetDirectoryName(GedRed.sGedFiNaO)
        End If
        ' Without a source folder, media are looked up in the GEDCOM's folder (for a .gdz the
        ' unpacked one). The trailing backslash lets file names be appended directly.
        If sObjePathF.Length = 0 Then sObjePathF = IO.Path.GetDirectoryName(GedRed.sGedFiNaO)
        If sObjePathF.Length > 0 AndAlso Not sObjePathF.EndsWith("\") Then sObjePathF &= "\"
        ' Clears the ancestor folders of the previous run before they are computed again.
        For i = 0 To 14 : sFpMed(i) = Nothing : Next
        ' Each list holds the tag part of the unchecked entries, which the output then drops.
        aLvl1Skip = GetNotSelectedItems(GedRed.clbLvl1Tag)
        aLvl2Skip = GetNotSelectedItems(GedRed.clbLvl2Tag)
        aTypeSkip = GetNotSelectedItems(GedRed.clbTypeTxt)

        ' Set Skip's for record parts
        Dim j As Integer
        aAllSkip.Clear()
        aRecUnknown.Clear()
        ' Record tags switched off in boRecTagSel: index 0 stands for NOTE and SNOTE, indices 1 to
        ' 3 for the first ";"-separated part of GedRed.aRecTag(i).
        If Not GedRed.boRecTagSel(0) Then aAllSkip.Add("NOTE") : aAllSkip.Add("SNOTE")
        For i = 1 To 3
            If Not GedRed.boRecTagSel(i) Then
                aAllSkip.Add(GedRed.aRecTag(i).ToString.Split(";"c)(0))
            End If
        Next
        If Not GedRed.boObje Then aAllSkip.Add("OBJE")
        ' Copying aAllSkip into both level lists makes GedAus1 and GedAus2 drop those tags as
        ' well, not only GedAusNSRLO.
        aLvl1Skip.AddRange(GedRed.Base.ConvAL2SA(aAllSkip))
        aLvl2Skip.AddRange(GedRed.Base.ConvAL2SA(aAllSkip))

        ' sFpMed(n) becomes the folder n levels above sObjePathF, each with its trailing "\" (or
        ' "/" of a Mono path), for at most 15 levels. "c:\a\b\" gives sFpMed(0) = "c:\a\b\",
        ' (1) = "c:\a\" and (2) = "c:\". GedAusObje uses these to resolve leading "..\" parts.
        Dim sPf As String = sObjePathF
        Dim iUnt As Integer = sPf.LastIndexOfAny({"\"c, "/"c})
        j = -1
        Do
            j += 1
            sPf = sPf.Substring(0, iUnt + 1)
            sFpMed(j) = sPf
            sPf = sPf.Substring(0, iUnt)
            iUnt = sPf.LastIndexOfAny({"\"c, "/"c})
        Loop While iUnt >= 0 AndAlso j < 14
        ' One of three radio captions becomes a subfolder of the base target folder; otherwise the
        ' text box path replaces it and is used as typed.
        If GedRed.rdbObjeT0.Checked Then
            sObjePathT &= GedRed.rdbObjeT0.Text & "\"
        ElseIf GedRed.rdbObjeT1.Checked Then
            sObjePathT &= GedRed.rdbObjeT1.Text & "\"
        ElseIf GedRed.rdbObjeT2.Checked Then
            sObjePathT &= GedRed.rdbObjeT2.Text & "\"
        Else
            sObjePathT = GedRed.txtObjePathT.Text
        End If

        ' The FILE-path mode follows the radio buttons; modes 2 and 3 keep their folder in
        ' sFilePath.
        If GedRed.rdbObjeTag1.Checked Then
            sFilePath = ""
            bFileTag = 1
        ElseIf GedRed.rdbObjeTag2.Checked Then
            sFilePath = sObjePathF
            bFileTag = 2
        ElseIf GedRed.rdbObjeTag3.Checked Then
            sFilePath = sObjePathT
            bFileTag = 3
        Else
            sFilePath = ""
            bFileTag = 4
        End If

        ' When media are copied the target folder is created if absent; existing files are deleted
        ' only when chkObjeDel is checked and either the source is a .gdz or rdbObjeT0 is not
        ' selected.
        If GedRed.boObje AndAlso GedRed.chkObjeCopy.Checked Then
            If IO.Directory.Exists(sObjePathT) Then
                If GedRed.chkObjeDel.Checked AndAlso (GedRed.boGdz OrElse Not GedRed.rdbObjeT0.Checked) Then GedRed.Base.DeleteFiles(sObjePathT, "*.*")
            Else
                IO.Directory.CreateDirectory(sObjePathT)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns for each unchecked item the text before its first "=", e.g. "BIRT=Birth" gives
    ''' "BIRT"; items with nothing before "=" are left out.
    ''' </summary>
    Private Function GetNotSelectedItems(clb As CheckedListBox) As ArrayList
        Dim aL As New ArrayList, s1() As String
        For i As Integer = 0 To clb.Items.Count - 1
            If Not clb.GetItemChecked(i) Then
                s1 = clb.Items(i).ToString.Split("="c)
                If s1(0).Length > 0 Then aL.Add(s1(0))
            End If
        Next
        Return aL
    End Function

    ''' <summary>
    ''' Builds the found flags for linked records. With INDI records to scan, FindLNORSrecSel marks
    ''' records referenced directly by selected persons and families; then FindLNORSrec2Rec follows
    ''' references from one linked type to another. Pass k = 0 scans each flagged source record,
    ''' pass k = 1 only those reached through another record, which picks up chains one step longer.
    ''' </summary>
    Private Sub PrepLNORSrecData()
        aLoRs = GedRed.aLoR.Clone ' Array of _LOC-records to select
        aNoRs = GedRed.aNoR.Clone ' Array of NOTE-records to select
        aObRs = GedRed.aObR.Clone ' Array of OBJE-records to select
        aReRs = GedRed.aReR.Clone ' Array of REPO-records to select
        aSoRs = GedRed.aSoR.Clone ' Array of SOUR-records to select

        ' GedRed.iRecId is the INDI count FindLNORSrecSel scans; each call runs only for a type
        ' with records and passes the sDaI column, 27 to 31, holding that type's IDs.
        If GedRed.iRecId > 0 Then
            If GedRed.iAnzLr <> 0 Then FindLNORSrecSel(GedRed.iAnzLr, boLoFnd, aLoRs, i_Loc, 27)
            If GedRed.iAnzNr <> 0 Then FindLNORSrecSel(GedRed.iAnzNr, boNoFnd, aNoRs, iNote, 28)
            If GedRed.iAnzOr <> 0 Then FindLNORSrecSel(GedRed.iAnzOr, boObFnd, aObRs, iObje, 29)
            If GedRed.iAnzRr <> 0 Then FindLNORSrecSel(GedRed.iAnzRr, boReFnd, aReRs, iRepo, 30)
            If GedRed.iAnzSr <> 0 Then FindLNORSrecSel(GedRed.iAnzSr, boSoFnd, aSoRs, iSour, 31)
        End If

        ' Order inside a pass matters: flags set by an earlier call, e.g. NOTE records found from
        ' _LOC, are already read as sources by later calls in the same pass.
        For k As Integer = 0 To 1
            If GedRed.iAnzLr > 0 Then
                FindLNORSrec2Rec(boLoFnd, "L"c, boLoFnd, aLoRs, i_Loc, 0, k)
                FindLNORSrec2Rec(boLoFnd, "L"c, boLoFnd, aLoRs, i_Loc, 0, k)
                If GedRed.iAnzOr > 0 Then FindLNORSrec2Rec(boLoFnd, "L"c, boObFnd, aObRs, iObje, 1, k)
                If GedRed.iAnzSr > 0 Then FindLNORSrec2Rec(boLoFnd, "L"c, boSoFnd, aSoRs, iSour, 2, k)
                If GedRed.iAnzNr > 0 Then FindLNORSrec2Rec(boLoFnd, "L"c, boNoFnd, aNoRs, iNote, 3, k)
            End If
            If GedRed.iAnzNr > 0 AndAlso GedRed.iAnzSr > 0 Then FindLNORSrec2Rec(boNoFnd, "N"c, boSoFnd, aSoRs, iSour, 0, k)
            If GedRed.iAnzOr > 0 Then
                If GedRed.iAnzNr > 0 Then FindLNORSrec2Rec(boObFnd, "O"c, boNoFnd, aNoRs, iNote, 0, k)
                If GedRed.iAnzSr > 0 Then FindLNORSrec2Rec(boObFnd, "O"c, boSoFnd, aSoRs, iSour, 1, k)
            End If
            If GedRed.iAnzRr > 0 AndAlso GedRed.iAnzNr > 0 Then FindLNORSrec2Rec(boReFnd, "R"c, boNoFnd, aNoRs, iNote, 0, k)
            If GedRed.iAnzSr > 0 Then
                If GedRed.iAnzNr > 0 Then FindLNORSrec2Rec(boSoFnd, "S"c, boNoFnd, aNoRs, iNote, 0, k)
                If GedRed.iAnzOr > 0 Then FindLNORSrec2Rec(boSoFnd, "S"c, boObFnd, aObRs, iObje, 1, k)
                If GedRed.iAnzRr > 0 Then FindLNORSrec2Rec(boSoFnd, "S"c, boReFnd, aReRs, iRepo, 2, k)
                If GedRed.iAnzLr > 0 Then FindLNORSrec2Rec(boSoFnd, "S"c, boLoFnd, aLoRs, i_Loc, 3, k)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Re-dimensions boFnd to iAnz records, replacing the caller's array, and clears it, builds
    ''' iRec from aRec, then reads the ";"-separated ID lists of selected persons (boDaI(1, i)) and
    ''' selected families (boDaF(0, i)). Each ID found by BinarySearch sets row 0 of its record;
    ''' unknown IDs and empty parts such as a trailing ";" are ignored.
    ''' </summary>
    Private Sub FindLNORSrecSel(iAnz As Integer, ByRef boFnd(,) As Boolean, ByRef aRec As ArrayList, ByRef iRec(,) As Integer, idxI As Integer)
        ' idxI=27 LOC, 28 NOTE/SNOTE, 29 OBJE, 30 REPO, 31 SOUR
        ' Index der zu selektierenden Records in dem Record "aLoRs", "aNoRs", "aObRs", "aReRs", "aSoRs"
        Dim idx As Integer ' Record-Index
        Dim iRef As Integer ' Index of aRec
        ' Number of INDI and FAM rows to scan; a zero count skips that pass.
        Dim ab() As Integer = {GedRed.iRecId, GedRed.iRecFd}
        ' Family column for the same type, e.g. idxI 29 (OBJE) reads sDaF(9, i).
        Dim k As Integer = idxI - 20
        ReDim boFnd(1, iAnz - 1) ' Flag ob gefunden
        For i As Integer = 0 To iAnz - 1
            boFnd(0, i) = False
            boFnd(1, i) = False
        Next
        GedRed.Base.PrepRecIdData(aRec, iRec)
        Dim s1() As String, j As Integer
        Dim boJn As Boolean
        For cnt As Integer = 0 To 1 ' Selected ID-Records
            If ab(cnt) > 0 Then
                For i As Integer = 0 To ab(cnt) - 1 ' alle INDI-Rec
                    If cnt = 0 Then
                        boJn = GedRed.boDaI(1, i)
                    Else
                        boJn = GedRed.boDaF(0, i)
                    End If
                    If boJn Then
                        If cnt = 0 Then
                            s1 = GedRed.sDaI(idxI, i).Split(";"c)
                        Else
                            s1 = GedRed.sDaF(k, i).Split(";"c)
                        End If
                        j = s1.GetUpperBound(0)
                        If j >= 0 Then
                            For j = 0 To s1.GetUpperBound(0)
                                If s1(j) <> "" Then
                                    ' A negative BinarySearch result means the ID is not in the
                                    ' list.
                                    iRef = aRec.BinarySearch(s1(j))
                                    If iRef > -1 Then
                                        idx = iRec(0, iRef)
                                    Else
                                        idx = -1
                                    End If
                                    If idx > -1 Then
                                        boFnd(0, idx) = True
                                    End If
                                End If
                            Next j
                        End If
                    End If
                Next i
            End If
        Next
    End Sub

    ''' <summary>
    ''' For each record of the source type flagged in boRecB row 0, and with cnt &gt; 0 also in row
    ''' 1, reads its reference list from GedRed.sLoRc, sNoRc, sObRc, sReRc or sSoRc, chosen by typB,
    ''' at row idx, and sets both rows of boFnd for each listed ID found in aRec. Row 1 marks the
    ''' record as reached through another record, so the next pass follows it further. An unknown
    ''' typB gives an empty list and changes nothing.
    ''' </summary>
    Private Sub FindLNORSrec2Rec(boRecB(,) As Boolean, typB As Char, ByRef boFnd(,) As Boolean, aRec As ArrayList, iRec(,) As Integer, idx As Integer, cnt As Integer)
        ' Suche Referenzierung von "Background-File" (Rectyp.in: boRecB, Index: iB) n "aRec" mit Index:i1
        Dim s1() As String, i1 As Integer, k As Integer, j As Integer, s2 As String, iIdx As Integer
        j = boRecB.GetUpperBound(1)
        For i As Integer = 0 To j
            If boRecB(0, i) Then
                If cnt = 0 OrElse (cnt > 0 AndAlso boRecB(1, i)) Then
                    Select Case typB
                        Case "L"c
                            s2 = GedRed.sLoRc(idx, i)
                        Case "N"c
                            s2 = GedRed.sNoRc(idx, i)
                        Case "O"c
                            s2 = GedRed.sObRc(idx, i)
                        Case "R"c
                            s2 = GedRed.sReRc(idx, i)
                        Case "S"c
                            s2 = GedRed.sSoRc(idx, i)
                        Case Else
                            s2 = ""
                    End Select
                    If s2.Length > 0 Then
                        s1 = s2.Split(";"c)
                        k = s1.GetUpperBound(0)
                        If k >= 0 Then
                            For k = 0 To s1.GetUpperBound(0)
                                If s1(k) <> "" Then
                                    i1 = aRec.BinarySearch(s1(k))
                                    If i1 > -1 Then
                                        iIdx = iRec(0, i1)
                                    Else
                                        iIdx = -1
                                    End If
                                    If iIdx > -1 Then
                                        boFnd(0, iIdx) = True
                                        boFnd(1, iIdx) = True
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens reader and writer in UTF-8 or the system default encoding and processes the buffered
    ''' record each time a level-0 line arrives. Progress is shown every 1,000 lines, every 500 once
    ''' a FAM has been handled, and the progress bar only for more than 50,000 lines. At the end the
    ''' streams are closed and the counts and unreduced dates go to the log.
    ''' </summary>
    Private Sub ReadWriteGedData()
        ' Lesen Gedcom-File und ausfiltern zu schreibender Daten und ins neue Gedcom-File schreiben
        Dim i1, iCntT As Integer
        Dim iGedRecCnt As Integer = 1000 ' Zeilen-Anzahl  -> Progressbar-Anzeige
        Dim s0 As String
        boOutRecUnkown = False
        ' RESN counters kept in GedRed, reset for this run.
        GedRed.i1ResnEliI = 0
        GedRed.i1ResnEliF = 0
        GedRed.i2ResnEli = 0
        ' Value used to gate RemovePlacParts; 0 leaves PLAC lines untouched.
        GedRed.iPlacKomma = CType(GedRed.nudAusPlac.Value, Integer)

        If GedRed.boUtf8RW Then
            oFiR = New IO.StreamReader(GedRed.sGedFiNaO, System.Text.Encoding.UTF8) ' lesen+UTF8
            oFiW = New IO.StreamWriter(GedRed.sGedFiNaM, False, System.Text.Encoding.UTF8) ' schreiben+UTF8
            If GedRed.boFiNaTmp Then oFiWT = New IO.StreamWriter(GedRed.sGedFiNaTmp, False, System.Text.Encoding.UTF8) ' schreiben+UTF8 (TemporaerFile)
        Else
            oFiR = New IO.StreamReader(GedRed.sGedFiNaO, System.Text.Encoding.Default) ' lesen+default
            oFiW = New IO.StreamWriter(GedRed.sGedFiNaM, False, System.Text.Encoding.Default) ' schreiben+default
            If GedRed.boFiNaTmp Then oFiWT = New IO.StreamWriter(GedRed.sGedFiNaTmp, False, System.Text.Encoding.Default) ' schreiben+default (TemporaerFile)
        End If
        GedEin.oLogFile.WriteLine("-".PadRight(80, "-"c))
        GedEin.oLogFile.WriteLine(Now() & ": " & GedRed.lMb(65) & GedRed.lMs(41))

        ' The value GedRed.iCntGed holds on entry is kept as the expected total for progress; from
        ' here the field counts the lines read, starting at 1 for the first line.
        iCntT = GedRed.iCntGed
        ' The first line is taken as the start of the HEAD record without checking its text.
        s0 = oFiR.ReadLine.TrimStart() ' 0 HEAD Zeile
        GedRed.prbMain.Visible = (iCntT > 50000)
        GedRed.prbMain.Maximum = iCntT
        GedRed.prbMain.Value = 0
        cRtyp = "H"c
        sFrst = s0
        sBuff(0) = sFrst
        iBuff = 1
        s0 = oFiR.ReadLine
        GedRed.iCntGed = 1
        ' While the loop runs, sBuff holds the record begun by the previous level-0 line and cRtyp
        ' is its type.
        Do Until s0 Is Nothing
            s0 = s0.TrimStart() ' Gedcom-Zeile
            GedRed.iCntGed += 1
            If GedRed.iCntGed Mod iGedRecCnt = 0 Then
                GedRed.WriteTss(GedRed.lMb(31) & GedRed.iCntGed.ToString("#,##0") & " (=> " & iCntT.ToString("#,##0") & ")")
                GedRed.prbMain.Value = Math.Min(GedRed.iCntGed, GedRed.prbMain.Maximum)
                Application.DoEvents()
            End If

            ' Lines that are empty or not a single digit, a blank and "@", "_" or an upper-case
            ' letter are dropped, e.g. "2 date x" or a line with level 10.
            If s0.Length = 0 OrElse Not (s0 Like "# [@_A-Z]*") Then
            ElseIf s0.StartsWith("0") Then ' "0" record start
                sFrst = s0
                ' The xref is the text from index 2 to "@ ": for "0 @I12@ INDI", "@ " is at 6 and
                ' Substring(2, 5) gives "@I12@"; lines without it, such as "0 HEAD", give "".
                i1 = sBuff(0).IndexOf("@ ")
                If i1 < 2 Then
                    xRef = ""
                Else
                    xRef = sBuff(0).Substring(2, i1 - 1)
                End If
                ' RemoveResn may set cRtyp to "X". The record then falls into the "X" case below
                ' and is not written; RemoveResn advances its INDI/FAM index itself.
                If GedRed.boResnEli Then
                    If cRtyp = "I"c OrElse cRtyp = "F"c Then ' INDI or FAM
                        RemoveResn()
                    End If
                End If
                ' Runs for records of any type, after RemoveResn.
                If GedRed.boResnNote Then RemoveResnNote()

                Select Case cRtyp
                    Case "H"c ' HEAD
                        ' boDateYYYY is cleared while the header is built and written, then
                        ' restored for the records that follow.
                        Dim b1 As Boolean = GedRed.boDateYYYY
                        GedRed.boDateYYYY = False
                        If GedRed.boFiNaTmp Then GedAusTmp()
                        ' Program name with version for the header: when the window title contains
                        ' "  - ", " V " and PgmVer are inserted before it, so "Name  - file"
                        ' becomes "Name V " & PgmVer & "  - file"; otherwise they are appended.
                        i1 = GedRed.Text.IndexOf("  - ")
                        If i1 > -1 Then
                            ' HeaderAddInfoS puts lines into sBuff; its return value is added to
                            ' iBuff so l() writes them with the header.
                            iBuff += GedRed.Base.HeaderAddInfoS(sBuff, iBuff, GedRed.Base.InsDat(GedRed.lMb(51), GedRed.Text.Insert(i1, " V " & GedRed.PgmVer), "", "", ""), GedRed.Base.InsDat(GedRed.lMb(52), GedRed.sGedFiNaO, GedRed.cmbGrsdDatei.Text, "", ""))
                        Else
                            iBuff += GedRed.Base.HeaderAddInfoS(sBuff, iBuff, GedRed.Base.InsDat(GedRed.lMb(51), GedRed.Text & "  - V " & GedRed.PgmVer, "", "", ""), GedRed.Base.InsDat(GedRed.lMb(52), GedRed.sGedFiNaO, GedRed.cmbGrsdDatei.Text, "", ""))
                        End If
                        l()
                        GedRed.boDateYYYY = b1
                    Case "I"c ' INDI
                        ' The temp file gets the record after RESN handling but before PLAC,
                        ' transfer-code and date changes. The writer is chosen by GedRed.iDaI(3,
                        ' iRecI): 0 or 1 go to PrepAusIndiData, 2 and 3 to reduced writers, any
                        ' other value to a Ds9 writer depending on GedRed.boDs1(1).
                        If GedRed.boDaI(1, iRecI) AndAlso iBuff > 0 Then ' Record has to out (iBuff > 0 in case of DATE with " - " in "GraphViz Family Tree Two 1.x")
                            If GedRed.boFiNaTmp Then GedAusTmp()
                            If GedRed.iPlacKomma > 0 Then RemovePlacParts()
                            If boRemoveDsIndi Then RemoveDsI()
                            If GedRed.boDateYYYY Then PrepAusDateYYYY()
                            Select Case CInt(GedRed.iDaI(3, iRecI))
                                Case 0, 1
                                    PrepAusIndiData()
                                Case 2
                                    PrepAusIndiDataDs2()
                                Case 3
                                    PrepAusIndiDataDs3()
                                Case Else
                                    If GedRed.boDs1(1) Then
                                        PrepAusIndiDataDs9Bas()
                                    Else
                                        PrepAusIndiDataDs9()
                                    End If
                            End Select
                            iAnzI += 1
                        End If
                        ' Advanced for each INDI, written or not, so it stays aligned with
                        ' GedRed's arrays.
                        iRecI += 1
                    Case "F"c ' FAM
                        If GedRed.boDaF(0, iRecF) Then ' FAM
                            If GedRed.boFiNaTmp Then GedAusTmp()
                            If GedRed.iPlacKomma > 0 Then RemovePlacParts()
                            If GedRed.boDateYYYY Then PrepAusDateYYYY()
                            ' With boFamDatAll set and GedRed.boDaF(1, iRecF) false the FAM writer
                            ' handles all lines; otherwise it keeps only the HUSB, WIFE and CHIL
                            ' links of selected persons.
                            Dim boBool As Boolean = (GedRed.boFamDatAll AndAlso Not GedRed.boDaF(1, iRecF))
                            iCntHWC = 0
                            Select Case CInt(GedRed.iDaF(3, iRecF))
                                Case 0, 1
                                    PrepAusFamData(boBool)
                                Case 2
                                    PrepAusFamDataDs2(boBool)
                                Case 3
                                    PrepAusFamDataDs3(boBool)
                                Case Else
                                    If GedRed.boDs1(1) Then
                                        PrepAusFamDataDs9Bas(boBool)
                                    Else
                                        PrepAusFamDataDs9(boBool)
                                    End If
                            End Select
                            iAnzF += 1
                            ' Families with iMaxFP or more kept persons share the last bucket.
                            iFamPers(Math.Min(iMaxFP, iCntHWC)) += 1
                        End If
                        iRecF += 1
                        ' From the first FAM on, progress is updated every 500 lines.
                        iGedRecCnt = 500
                    Case "N"c ' NOTE
                        ' With boResnNote set, a NOTE whose level-0 line contains "NOTE ~" is
                        ' dropped and iRecN is not advanced for it.
                        If Not (GedRed.boResnNote AndAlso sBuff(0).IndexOf("NOTE ~") > 0) Then
                            ' With boRecTagSel(0) off no NOTE/SNOTE record is written; otherwise
                            ' only those flagged in PrepLNORSrecData.
                            If GedRed.boRecTagSel(0) Then
                                If boNoFnd(0, iRecN) Then PrepAusNoteData()
                            End If
                            iRecN += 1
                        End If
                    Case "S"c ' SOUR
                        If GedRed.boRecTagSel(1) Then
                            If boSoFnd(0, iRecS) Then PrepAusSourData()
                        End If
                        iRecS += 1
                    Case "R"c ' REPO
                        If GedRed.boRecTagSel(2) Then
                            If boReFnd(0, iRecR) Then PrepAusRepoData()
                        End If
                        iRecR += 1
                    Case "L"c ' _LOC
                        If GedRed.boRecTagSel(3) Then
                            If boLoFnd(0, iRecL) Then PrepAus_LocData()
                        End If
                        iRecL += 1
                    Case "O"c ' OBJE
                        ' OBJE records depend only on their found flag; PrepAusObjeData writes
                        ' them through GedAusObje, which honours the media switch.
                        If boObFnd(0, iRecO) Then PrepAusObjeData()
                        iRecO += 1
                    ' Records of other xref types, and INDI/FAM marked by RemoveResn, reach the
                    ' temp file only, not the output.
                    Case "X"c
                        If GedRed.boFiNaTmp Then GedAusTmp()
                    ' SUBM records are written unchanged.
                    Case "U"c ' SUBM
                        If GedRed.boFiNaTmp Then GedAusTmp()
                        l()
                    ' Reached only when another level-0 line follows the trailer: unknown records
                    ' are written first, then the trailer, and reading stops.
                    Case "T"c
                        boOutRecUnkown = OutRecUnknown()
                        If GedRed.boFiNaTmp Then GedAusTmp()
                        l()
                        Exit Do
                    ' Records FindRtyp could not classify are kept, trimmed to iBuff lines, for
                    ' output before the trailer.
                    Case Else : Dim s2() As String = CType(sBuff.Clone, String())
                        ReDim Preserve s2(iBuff - 1)
                        aRecUnknown.AddRange(s2)
                End Select
                ' Starts the next record: FindRtyp resets sBuff with sFrst at index 0.
                cRtyp = FindRtyp() ' Find Rec-typ

            ElseIf iBuff >= iMaxBuf Then
                iMaxBuf += 30
                ReDim Preserve sBuff(iMaxBuf)
                sBuff(iBuff) = s0
                iBuff += 1
            Else
                sBuff(iBuff) = s0
                iBuff += 1
            End If
            s0 = oFiR.ReadLine()
            ' A file without trailer still gets its last record handled; the added line is not counted.
            If s0 Is Nothing AndAlso cRtyp <> "T"c Then s0 = "0 TRLR" : GedRed.iCntGed -= 1
        Loop
        ' When the trailer is the file's last line the loop ends with it still buffered, so it is
        ' written here, after any unknown records.
        If GedRed.boFiNaTmp Then GedAusTmp()
        If Not boOutRecUnkown Then boOutRecUnkown = OutRecUnknown()
        l()
        GedRed.WriteTss(GedRed.lMb(31) & GedRed.iCntGed.ToString("#,##0") & " (=> " & iCntT.ToString("#,##0") & ")")
        GedRed.prbMain.Value = Math.Min(GedRed.iCntGed, GedRed.prbMain.Maximum)
        Application.DoEvents()
        GedRed.prbMain.Visible = False

        oFiR.Close()
        oFiW.Close()
        If GedRed.boFiNaTmp Then oFiWT.Close()
        ' aYYfail and yLogG grow together in BuildDateYYYY, so this loop prints each collected
        ' line.
        If oLogG > 0 Then GedEin.oLogFile.WriteLine(GedRed.lMs(133) & oLogG)
        If aYYfail.Count > 0 AndAlso Not GedRed.chkSuppDateInLog.Checked Then
            GedEin.oLogFile.WriteLine(GedRed.lMs(130))
            For i1 = 0 To yLogG - 1
                GedEin.oLogFile.WriteLine(aYYfail(i1))
            Next
            GedEin.oLogFile.WriteLine(GedRed.lMs(134) & yLogG)
        End If
        GedEin.oLogFile.WriteLine(vbCrLf & Now() & ": " & GedRed.lMb(68))
    End Sub

    Private Function OutRecUnknown() As Boolean
        ' - output of unknown records from in the end of file
        ' - return:False = unknown records are deselected or no unknown records available 
        OutRecUnknown = False
        ' Unknown record lines are written in the order collected and count towards iCntGedN; with
        ' the box unchecked nothing is written and True reports the omission.
        If aRecUnknown.Count > 0 Then
            If GedRed.chkOutUnkown.Checked Then ' Printe
                For i As Integer = 0 To aRecUnknown.Count - 1
                    oFiW.WriteLine(aRecUnknown(i))
                    iCntGedN += 1
                Next
            Else
                OutRecUnknown = True
            End If
        End If
    End Function

#End Region

#Region "Sub's für _DSI"
    ''' <summary>
    ''' Joins the buffer into one string with "¤" between lines, so callers can search across lines
    ''' and split it back. The array is first trimmed to iBuff entries and iMaxBuf set to match the
    ''' new size.
    ''' </summary>
    Private Function BufferJoin() As String
        ' sBuff to string
        ReDim Preserve sBuff(iBuff - 1)
        BufferJoin = Join(sBuff, "¤")
        iMaxBuf = iBuff
    End Function

    ''' <summary>
    ''' With boDsSp3, sSkipTransCode is a Like pattern in which "#" matches one digit; the digits 0
    ''' to 9 are tried in turn and the first literal match is cut out. Otherwise the code is cut out
    ''' together with the two characters after it. Splitting on "¤" rebuilds the buffer, so iBuff
    ''' changes when a separator was part of the removed text.
    ''' </summary>
    Private Sub RemoveDsI()
        ' "Delete Transfer code with Dataset email and photo (TAG : _RUFNAME)"
        Dim s1, s2 As String
        s1 = BufferJoin()
        Dim i As Integer
        If GedRed.boDsSp3 Then ' "Typ Eigener INDI mit Email + Photo"
            If s1 Like "*" & GedRed.sSkipTransCode & "*" Then
                For j As Integer = 0 To 9
                    i = s1.IndexOf(GedRed.sSkipTransCode.Replace("#", CStr(j)))
                    If i > -1 Then Exit For
                Next
                If i > -1 Then
                    s2 = s1.Remove(i, GedRed.sSkipTransCode.Length)
                    sBuff = s2.Split("¤"c)
                    iBuff = sBuff.Length
                End If
            End If
        Else ' Only TRANSLATED = "Y"
            i = s1.IndexOf(GedRed.sSkipTransCode)
            If i > -1 Then
                s2 = s1.Remove(i, GedRed.sSkipTransCode.Length + 2)
                sBuff = s2.Split("¤"c)
                iBuff = sBuff.Length
            End If
        End If
    End Sub

#End Region

#Region "Sub's für Daten-Ausfiltern"

    ''' <summary>
    ''' Two passes, each starting after the level-0 line. The first removes NOTE/SNOTE pointer lines
    ''' whose ID is in GedRed.aNoRresn, the second inline notes containing " NOTE ~"; each removed
    ''' line takes along the following lines of a deeper level, compared by their first character.
    ''' After a removal the index steps back one so the line moved into that position is checked
    ''' too.
    ''' </summary>
    Private Sub RemoveResnNote()
        ' Delete NOTE where "1 RESN nonAnonymous"
        Dim i As Integer, c As Char, s1, s2 As String
        s2 = BufferJoin()
        Dim a As New ArrayList
        ' Runs only when GedRed.aNoRresn has entries and the joined record contains a NOTE or
        ' SNOTE pointer; s2 is the text joined before any removal.
        If GedRed.aNoRresn.Count > 0 AndAlso (s2.IndexOf(" NOTE @") > -1 OrElse s2.IndexOf(" SNOTE @") > -1) Then
            a.Clear()
            a.AddRange(sBuff)
            i = 1
            Do
                s1 = a.Item(i).ToString
                If Math.Max(s1.IndexOf(" NOTE @"), s1.IndexOf(" SNOTE @")) > -1 Then
                    s1 = GedRed.Base.GetIdNo(CStr(a(i)))
                    If GedRed.aNoRresn.IndexOf(s1) > -1 Then
                        c = CChar(a(i).Chars(0))
                        a.RemoveAt(i)
                        If a.Count > i Then
                            ' E.g. removing "1 NOTE @N5@" also removes a following "2 SOUR @S1@"
                            ' and stops at the next level-1 line.
                            Do While c < a(i).Chars(0) AndAlso i < a.Count
                                a.RemoveAt(i)
                                If a.Count <= i Then Exit Do
                            Loop
                        End If
                        If i = 0 Then : Exit Sub : Else : i -= 1 : End If
                    End If
                End If
                i += 1
            Loop Until i >= a.Count
            sBuff = GedRed.Base.ConvAL2SA(a)
            iBuff = sBuff.Length
        End If

        ' Tests the text joined before the first pass, but works on the buffer as the first pass
        ' left it.
        If s2.IndexOf(" NOTE ~") > -1 Then
            a.Clear()
            a.AddRange(sBuff)
            i = 1
            Do
                If a.Item(i).ToString.IndexOf(" NOTE ~") > -1 Then
                    c = CChar(a(i).Chars(0))
                    a.RemoveAt(i)
                    If a.Count > i Then
                        Do While c < a(i).Chars(0) AndAlso i < a.Count
                            a.RemoveAt(i)
                            If a.Count <= i Then Exit Do
                        Loop
                    End If
                    If i = 0 Then : Exit Sub : Else : i -= 1 : End If
                End If
                i += 1
            Loop Until i >= a.Count
            sBuff = GedRed.Base.ConvAL2SA(a)
            iBuff = sBuff.Length
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the value of each PLAC line at a single-digit level through GedRed.Gein.BuildPlac;
    ''' ReadWriteGedData calls it only when GedRed.iPlacKomma is above 0.
    ''' </summary>
    Private Sub RemovePlacParts()
        ' Remove parts of PLAC
        Dim i As Integer, s1, s2 As String
        s1 = ""
        s2 = ""
        For i = 1 To iBuff - 1
            If sBuff(i).IndexOf(" PLAC ") = 1 Then
                GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(i), True) : sBuff(i) = s1 & " " & GedRed.Gein.BuildPlac(s2, "N"c)
            End If
        Next
    End Sub

    ''' <summary>
    ''' When the record has a "1 RESN" line and its joined text contains an entry of
    ''' GedRed.a1ResnEli, the whole INDI or FAM is dropped: its counter and record index advance
    ''' here and cRtyp becomes "X". Only a record without any "1 RESN" gets the level-2 check, where
    ''' Remove2Resn cuts the affected level-1 blocks and the buffer is rebuilt from the result.
    ''' </summary>
    Private Sub RemoveResn()
        ' Delete record where "1 RESN locked, confidential, privacy"
        Dim s0 As String = BufferJoin()
        If s0.IndexOf("1 RESN") > -1 Then
            For i As Integer = 0 To GedRed.a1ResnEli.Count - 1
                If s0.IndexOf(GedRed.a1ResnEli(i)) > -1 Then
                    If cRtyp = "I" Then
                        GedRed.i1ResnEliI += 1 : iRecI += 1
                    Else
                        GedRed.i1ResnEliF += 1 : iRecF += 1
                    End If
                    cRtyp = "X"c
                    Exit Sub
                End If
            Next
        ElseIf s0.IndexOf("2 RESN") > -1 Then
            Remove2Resn(s0)
            sBuff = s0.Split("¤"c)
            iBuff = sBuff.Length
        End If
    End Sub

    Sub Remove2Resn(ByRef sBuffJ As String)
        ' Delete subrecord where "2 RESN locked, confidential, privacy"
        Dim i, j As Integer
        Dim s1, s2 As String
        For i = 0 To GedRed.a2ResnEli.Count - 1
            j = sBuffJ.IndexOf(GedRed.a2ResnEli(i))
            Do While j >= 0
                s1 = sBuffJ.Substring(0, j - 1)
                s2 = sBuffJ.Substring(j)
                j = s2.IndexOf("¤1")
                If j > -1 Then
                    s2 = s2.Substring(j)
                Else
                    s2 = ""
                End If
                s1 = sBuffJ.Substring(0, s1.LastIndexOf("¤1"))
                sBuffJ = s1 & s2
                j = sBuffJ.IndexOf(GedRed.a2ResnEli(i))
                GedRed.i2ResnEli += 1
            Loop
        Next
    End Sub
#End Region

#Region "Ausgabe"
    ''' <summary>
    ''' CHAN, CREA and _CREAT blocks go through GedAus1 when chkOutChan is checked; otherwise Chr(1
    ''' + Asc(level)) turns level "1" into "2" and SkipSubLvl passes over the block without writing
    ''' it.
    ''' </summary>
    Sub TransferChan(s1 As String, ByRef iB As Integer)
        ' Transfer last changed date (CHAN)
        If GedRed.chkOutChan.Checked Then
            GedAus1(s1, iB)
        Else
            SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
        End If
    End Sub

    Private Function FindRtyp() As Char
        ' Find Record-Type: H=Head, S=Sour, I=Indi, F=Fam, N=Note, X=Add sBuff, D=Delete sBuff, T=TRLR, U=SUBM etc.
        iMaxBuf = 30 : If sBuff.Length <> iMaxBuf Then ReDim sBuff(iMaxBuf)
        sBuff(0) = sFrst
        iBuff = 1
        ' Types are decided by Like patterns on the level-0 line; "0 @…@" lines of other record
        ' types give "X", which is not written, and lines without an xref give "D", which is
        ' collected as unknown.
        If sFrst Like "0 @*@ INDI*" Then
            Return "I"c
        ElseIf sFrst Like "0 @*@ FAM*" Then
            Return "F"c
        ElseIf sFrst Like "0 @*@ SOUR*" Then
            Return "S"c
        ElseIf sFrst Like "0 @*@ NOTE*" Then
            Return "N"c
        ElseIf sFrst Like "0 @*@ SNOTE*" Then
            Return "N"c
        ElseIf sFrst Like "0 @*@ OBJE*" Then
            Return "O"c
        ElseIf sFrst Like "0 @*@ REPO*" Then
            Return "R"c
        ElseIf sFrst Like "0 @*@ _LOC*" Then
            Return "L"c
        ElseIf sFrst Like "0 @*@ SUBM*" Then
            Return "U"c
        ElseIf sFrst.StartsWith("0 TRLR") Then
            Return "T"c
        ElseIf sFrst.StartsWith("0 @") Then
            Return "X"c
        Else
            Return "D"c
        End If
    End Function

    ''' <summary>
    ''' Writes an INDI record line by line. Handlers receive i ByRef and leave it on the last line
    ''' they wrote or skipped, so the For step moves to the next unhandled line. With
    ''' GedRed.boSelDat1, Else-branch lines are copied as they are; otherwise level-1 lines pass the
    ''' level-1 skip list, EVEN/FACT and extra NAMEs the TYPE list, _DIVERSES the TITL check, and
    ''' the first NAME goes through GedAusNSRLO, which drops it only when NAME is in aAllSkip.
    ''' </summary>
    Private Sub PrepAusIndiData()
        Dim i As Integer, s1, s2 As String, boFnd As Boolean
        s1 = ""
        s2 = ""
        boFnd = False
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GetTagMerkmal(s1, s2, sBuff(i))
                ' With GedRed.boAlia, ALIA pointer lines get their own case and are written only
                ' when GedRed.boAssoDat is set and the referenced person is selected.
                If GedRed.boAlia AndAlso sBuff(i).StartsWith("1 ALIA @") Then s1 = "1 ALIA @"
                Select Case s1
                    Case "1 ALIA @"
                        If GedRed.boAssoDat Then WriteSkipSubLvl(i, IsIndiSelected(s2))
                    Case GedRed.sAssoTag, "_ASSO", "_EVN"
                        GedAusAssoEvn(s1, s2, i)
                    Case "OBJE"
                        GedAusObje(i)
                    Case "NOTE", "SNOTE", "SOUR", "REPO", "_LOC"
                        GedAusNSRLO(s1, i)
                    ' Family links stay only when the family is selected.
                    Case "FAMS", "FAMC"
                        WriteSkipSubLvl(i, IsFamSelected(s2))
                    Case "CHAN", "1 CREA", "_CREAT"
                        TransferChan(s1, i)
                    Case Else ' boSelDat1=False = delete all sub levels
                        If GedRed.boSelDat1 Then
                            l(sBuff(i))
                        ElseIf sBuff(i)(0) = "1"c Then
                            If s1 <> "NAME" Then
                                If s1 = "EVEN" OrElse s1 = "FACT" Then
                                    GedAusEFN(s1, i)
                                ElseIf s1 = "_DIVERSES" Then
                                    GedAus_Div(i)
                                Else
                                    GedAus1(s1, i)
                                End If
                            Else
                                If boFnd Then
                                    GedAusEFN(s1, i)
                                Else
                                    GedAusNSRLO(s1, i) : boFnd = True
                                End If
                            End If
                        ElseIf sBuff(i)(0) = "2"c Then
                            GedAus2(s1, i)
                        Else
                            GedAusNSRLO(s1, i)
                        End If
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes a reduced INDI: NAME with the given name shortened by BuildName1C, SEX, BIRT, the two
    ''' GedRed.sChr tags, DEAT and BURI with dates cut to years, and links to selected families.
    ''' Other lines, including those below NAME and SEX, are left out. SplitTagMerkmal with False
    ''' keeps the level in s1, e.g. "1 NAME".
    ''' </summary>
    Private Sub PrepAusIndiDataDs2()
        Dim i As Integer, s1, s2 As String
        s1 = ""
        s2 = ""
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(i), False)
                Select Case s1
                    Case "1 NAME"
                        l(s1 & " " & BuildName1C(s2))
                    Case "1 SEX"
                        l(sBuff(i))
                    Case "1 BIRT", GedRed.sChr(0), GedRed.sChr(1), "1 DEAT", "1 BURI"
                        AusSubLvlBCDBds2(s1, i)
                    Case "1 FAMS", "1 FAMC"
                        WriteSkipSubLvl(i, IsFamSelected(s2))
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Keeps only the NAME, replaced by a family name from txtRepNam between slashes, the SEX line,
    ''' "1 DEAT Y" in place of a death block, and links to selected families.
    ''' </summary>
    Private Sub PrepAusIndiDataDs3()
        Dim i As Integer, s1, s2 As String
        s1 = ""
        s2 = ""
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(i), False)
                Select Case s1
                    Case "1 NAME"
                        l(s1 & " /" & GedRed.txtRepNam.Text & "/")
                    Case "1 SEX"
                        l(sBuff(i))
                    Case "1 DEAT"
                        l("1 DEAT Y")
                    Case "1 FAMS", "1 FAMC"
                        WriteSkipSubLvl(i, IsFamSelected(s2))
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' PrepBuffDatePlac first rewrites DATE and PLAC lines and may shorten the buffer, so the loop
    ''' tests iBuff on each pass. The rest follows PrepAusIndiData, except that each NAME goes
    ''' through AusNameDs9 (the first with boAltN False, later ones True) and _RUFNAME through
    ''' AusRufNameDs9.
    ''' </summary>
    Private Sub PrepAusIndiDataDs9()
        Dim i As Integer = 0, s1, s2 As String
        Dim boFnd As Boolean = False
        s1 = "" : s2 = ""
        PrepBuffDatePlac()
        Do While i < iBuff
            If i = 0 Then
                l(sBuff(0))
            Else
                GetTagMerkmal(s1, s2, sBuff(i))
                Select Case s1
                    Case GedRed.sAssoTag, "_ASSO", "_EVN"
                        GedAusAssoEvn(s1, s2, i)
                    Case "OBJE"
                        GedAusObje(i)
                    Case "NOTE", "SNOTE", "SOUR", "REPO", "_LOC"
                        GedAusNSRLO(s1, i)
                    Case "FAMS", "FAMC"
                        WriteSkipSubLvl(i, IsFamSelected(s2))
                    Case "CHAN", "CREA", "_CREAT"
                        TransferChan(s1, i)
                    Case "NAME"
                        AusNameDs9(s2, i, boFnd) : boFnd = True
                    Case "_RUFNAME"
                        AusRufNameDs9(i)
                    Case Else
                        If GedRed.boSelDat1 Then ' Select all Level 1 Data
                            l(sBuff(i))
                        ElseIf sBuff(i)(0) = "1"c Then
                            If s1 <> "NAME" Then
                                If s1 = "EVEN" OrElse s1 = "FACT" Then
                                    GedAusEFN(s1, i)
                                ElseIf s1 = "_DIVERSES" Then
                                    GedAus_Div(i)
                                Else
                                    GedAus1(s1, i)
                                End If
                            Else
                                If boFnd Then
                                    GedAusEFN(s1, i)
                                Else
                                    GedAusNSRLO(s1, i) : boFnd = True
                                End If
                            End If
                        ElseIf sBuff(i)(0) = "2"c Then
                            GedAus2(s1, i)
                        Else
                            GedAusNSRLO(s1, i)
                        End If
                End Select
            End If
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' E.g. "BURI" gives 2 and "DIV" 4 when GedRed.bDs1Typ is 2; any other tag or type gives 0,
    ''' which lets the date and place rules apply without the per-event check.
    ''' </summary>
    Private Function GetDsTypBCDBMD(tag As String) As Byte
        ' return bDs1Typ: 1=Birth, 2=Death, 4=Marriage
        GetDsTypBCDBMD = 0
        If GedRed.bDs1Typ = 2 Then ' DS Indi
            Select Case tag
                Case "BIRT", GedRed.sChr(0).Substring(2), GedRed.sChr(1).Substring(2) : GetDsTypBCDBMD = 1
                Case "DEAT", "BURI" : GetDsTypBCDBMD = 2
                Case "MARR", "DIV" : GetDsTypBCDBMD = 4
            End Select
        End If
    End Function

    ''' <summary>
    ''' Keeps the level-0 line, the first NAME through AusNameDs9, SEX with its sub-lines,
    ''' birth-type and death-type events through AusSubLvlBCDBds9Bas, and links to selected
    ''' families; other lines are dropped.
    ''' </summary>
    Private Sub PrepAusIndiDataDs9Bas()
        ' Only fields of the DS basic-part are used
        Dim i As Integer, s1, s2 As String, boFnd As Boolean = False
        s1 = ""
        s2 = ""
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GetTagMerkmal(s1, s2, sBuff(i))
                Select Case s1
                    Case "NAME"
                        If Not boFnd Then
                            AusNameDs9(s2, i, False) : boFnd = True
                        End If
                    Case "SEX"
                        GedAusSubLvl(i)
                    Case "BIRT", GedRed.sChr(0).Substring(2), GedRed.sChr(1).Substring(2)
                        AusSubLvlBCDBds9Bas(i, 1) ' Birth
                    Case "DEAT", "BURI"
                        AusSubLvlBCDBds9Bas(i, 2) ' Death
                    Case "FAMS", "FAMC"
                        WriteSkipSubLvl(i, IsFamSelected(s2))
                End Select
            End If
        Next i
    End Sub

    ''' <summary>
    ''' boDs1(6) cuts the date to years and boDs1(3) drops it, but both are switched off when the
    ''' event's flag is false: typ 1 or 2 reads GedRed.boDaI(1 + typ, iRecI), so typ 2 uses row 3,
    ''' and typ 4 reads GedRed.boDaF(4, iRecF). Without either rule the DATE block is written whole
    ''' (boSelDat1) or through GedAusNSRLO.
    ''' </summary>
    Private Sub AusDateDs9(ByRef iB As Integer, typ As Byte)
        ' Ausgabe Level 1 DATE von BIRT, DEAT, CHR (typ=1), CHRA (2), MARR (typ=4)
        ' Index to Boolean-Feld für iDaF/boDaF-array
        Dim sTag As String, sAtt As String, sDat As String, boSelDat, boSkip As Boolean
        sTag = "" : sAtt = ""
        boSelDat = GedRed.boDs1(6) : boSkip = GedRed.boDs1(3)
        Select Case typ
            Case 1, 2
                If Not GedRed.boDaI(1 + typ, iRecI) Then boSelDat = False : boSkip = False
            Case 4
                If Not GedRed.boDaF(typ, iRecF) Then boSelDat = False : boSkip = False
        End Select
        If boSelDat Then
            GedRed.Base.SplitTagMerkmal(sTag, sAtt, sBuff(iB), False)
            ' An empty result writes no DATE line, but the lines below are still written by
            ' GedAusSubLvl_1, which starts after the DATE line and leaves iB on the last line
            ' written.
            sDat = BuildDateYYYY(sAtt, iB)
            If sDat <> "" Then l(sBuff(iB)(0) & " DATE " & sDat)
            iB += 1
            GedAusSubLvl_1(iB)
        ElseIf boSkip Then
            SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
        Else
            If GedRed.boSelDat1 Then
                GedAusSubLvl(iB)
            Else
                GedAusNSRLO("DATE", iB)
            End If
        End If
    End Sub

    ''' <summary>
    ''' sRufN is the text before the first "/", e.g. "Given /Family/" gives "Given" and sFName
    ''' "/Family/". For the first NAME the value GedRed.sDaI(0, iRecI) is replaced by txtRepVn
    ''' (boDs1(2)) or by its initial and a dot (boDs1(5)), and the lines below are dropped. For
    ''' later NAMEs, one whose family part equals GedRed.sDaI(1, iRecI) is skipped whole; others
    ''' lose their given names or get them shortened.
    ''' </summary>
    Private Sub AusNameDs9(att As String, ByRef iB As Integer, boAltN As Boolean)
        Dim sRufN As String = "", sFName As String, i1 As Integer
        i1 = att.IndexOf("/")
        ' A value starting with "/" leaves sRufN empty, and later NAMEs are then written whole.
        If i1 > 0 Then sRufN = att.Substring(0, i1).Trim
        If boAltN Then
            If sRufN.Length > 0 Then
                sFName = att.Substring(i1)
                If GedRed.boDs1(2) Then ' Repl. first family name by Repl. var.
                    If GedRed.sDaI(1, iRecI) = sFName.Replace("/", "") Then
                        SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
                    Else
                        ' E.g. "1 NAME Given /Family/" loses "Given", and RemMultBlank collapses
                        ' the double blank to "1 NAME /Family/".
                        l(GedRed.Base.RemMultBlank(sBuff(iB).Replace(sRufN, "")))
                        SkipSubLvl("2"c, iB)
                    End If
                ElseIf GedRed.boDs1(5) Then ' Replace given name with initial dot
                    If GedRed.sDaI(1, iRecI) = sFName.Replace("/", "") Then
                        SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
                    Else
                        ' E.g. "Given" becomes "G.".
                        l(sBuff(iB).Replace(sRufN, sRufN(0) & "."))
                        SkipSubLvl("2"c, iB)
                    End If
                ElseIf GedRed.boSelDat1 Then
                    GedAusSubLvl(iB)
                Else
                    GedAusNSRLO("NAME", iB)
                End If
            Else
                If GedRed.boSelDat1 Then
                    GedAusSubLvl(iB)
                Else
                    GedAusNSRLO("NAME", iB)
                End If
            End If
        Else
            If GedRed.boDs1(2) AndAlso GedRed.sDaI(0, iRecI) <> "" AndAlso GedRed.txtRepVn.Text <> "" Then ' Repl. first given name by Repl. var.
                l(sBuff(iB).Replace(GedRed.sDaI(0, iRecI), GedRed.txtRepVn.Text))
                SkipSubLvl("2"c, iB)
            ElseIf GedRed.boDs1(5) AndAlso GedRed.sDaI(0, iRecI) <> "" Then ' Replace given name with initial dot
                l(sBuff(iB).Replace(GedRed.sDaI(0, iRecI), GedRed.sDaI(0, iRecI)(0) & "."))
                SkipSubLvl("2"c, iB)
            ElseIf GedRed.boSelDat1 Then
                GedAusSubLvl(iB)
            Else
                GedAusNSRLO("NAME", iB)
            End If
        End If
    End Sub

    Private Sub AusRufNameDs9(ByRef iB As Integer)
        ' Verzweigung zum Ausfiltern des _RUFNAME des Tranfer-Record bei der Umsetzung auf die DS
        If GedRed.boDs1(2) OrElse GedRed.boDs1(5) Then ' Replace given name with initial dot; Replace first given name
            SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
        Else
            GedAusSubLvl(iB)
        End If
    End Sub

    ''' <summary>
    ''' Same switching as AusDateDs9 for places: boDs1(0) with a non-empty txtRepLoc replaces the
    ''' place and keeps the lines below, boDs1(4) drops the block, and both are off when the event's
    ''' flag in boDaI/boDaF is false.
    ''' </summary>
    Private Sub AusPlacDs9(ByRef iB As Integer, typ As Byte)
        ' Ausgabe Level 1 PLAC von BIRT, DEAT, CHR (typ=1), CHRA (2), MARR (typ=4)
        ' Index to Boolean-Feld für iDaF/boDaF-array
        Dim boLoc As Boolean = GedRed.boDs1(0) AndAlso GedRed.txtRepLoc.Text <> ""
        Dim boSkip As Boolean = GedRed.boDs1(4)
        Select Case typ
            Case 1, 2
                If Not GedRed.boDaI(1 + typ, iRecI) Then boLoc = False : boSkip = False
            Case 4
                If Not GedRed.boDaF(typ, iRecF) Then boLoc = False : boSkip = False
        End Select
        If boLoc Then
            l(sBuff(iB)(0) & " PLAC " & GedRed.txtRepLoc.Text)
            iB += 1
            GedAusSubLvl_1(iB)
        ElseIf boSkip Then
            SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
        ElseIf GedRed.boSelDat1 Then
            GedAusSubLvl(iB)
        Else
            GedAusNSRLO("PLAC", iB)
        End If
    End Sub

    ''' <summary>
    ''' With GedRed.boSelDat2 and the event tag, level stripped by Substring(2), in aLvl1Skip, the
    ''' whole event is skipped. Otherwise the event line is written and, of the lines below, only
    ''' non-empty level-2 DATE lines cut to years; an empty result drops the DATE line. The loop
    ''' compares first characters as strings, so it runs while the next line's level is "2" or
    ''' higher.
    ''' </summary>
    Private Sub AusSubLvlBCDBds2(sLvl As String, ByRef iB As Integer)
        ' Edit 2. sub-level (2DATE ... 3TIME ...)
        Dim s1, s2, s3 As String
        s1 = ""
        s2 = ""
        Dim boOut As Boolean = True
        If GedRed.boSelDat2 AndAlso aLvl1Skip.IndexOf(sLvl.Substring(2)) > -1 Then
            SkipSubLvl("2"c, iB)
            boOut = False
        End If
        If boOut Then
            l(sBuff(iB))
            Do While iB < iBuff - 1 AndAlso "2" <= CStr(sBuff(iB + 1)(0))
                iB += 1
                GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(iB), False)
                If s1 = "2 DATE" AndAlso s2 <> "" Then
                    s3 = BuildDateYYYY(s2, iB)
                    If s3 <> "" Then l(s1 & " " & s3)
                End If
            Loop
        End If
    End Sub

    ''' <summary>
    ''' b carries the event type only when GedRed.bDs1Typ is 2; otherwise 0 makes AusDateDs9 and
    ''' AusPlacDs9 skip their per-event check. The event line is written, DATE and PLAC go through
    ''' those helpers unless deselected at level 2, and other lines below are dropped.
    ''' </summary>
    Private Sub AusSubLvlBCDBds9Bas(ByRef iB As Integer, bTyp As Byte)
        ' Edit 2. sub-level of DS basic fields
        ' bTyp: 1=Birth, 2=Death, 3=MARR
        Dim s1, s2 As String, b As Byte
        s1 = ""
        s2 = ""
        b = CByte(IIf(GedRed.bDs1Typ = 2, bTyp, 0))
        l(sBuff(iB))
        Do While iB < iBuff - 1 AndAlso "2" <= CStr(sBuff(iB + 1)(0))
            iB += 1
            GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(iB), False)
            Select Case s1
                Case "2 DATE"
                    If s2 <> "" Then
                        If Not (GedRed.boSelDat2 AndAlso aLvl2Skip.IndexOf("DATE") > -1) Then
                            AusDateDs9(iB, b)
                        End If
                    End If
                Case "2 PLAC"
                    If s2 <> "" Then
                        If Not (GedRed.boSelDat2 AndAlso aLvl2Skip.IndexOf("PLAC") > -1) Then
                            AusPlacDs9(iB, b)
                        End If
                    End If
            End Select
        Loop
    End Sub

    Private Sub PrepAusFamData(boAll As Boolean)
        Dim i As Integer = 0, s1, s2 As String
        s1 = "" : s2 = ""
        Do While i < iBuff
            If i = 0 Then
                l(sBuff(0))
            Else
                GetTagMerkmal(s1, s2, sBuff(i))
                If boAll Then
                    Select Case s1
                        Case "HUSB", "WIFE", "CHIL"
                            If s2 = "@VOID@" AndAlso Not GedRed.chkSupVoidHWC.Checked Then
                                WriteSkipSubLvlHWC(i, True) ' Select INDI
                            Else
                                WriteSkipSubLvlHWC(i, IsIndiSelected(s2)) ' Select INDI
                            End If
                        Case GedRed.sAssoTag, "_ASSO", "_EVN"
                            GedAusAssoEvn(s1, s2, i)
                        Case "OBJE"
                            GedAusObje(i)
                        Case "CHAN", "1 CREA", "_CREAT"
                            TransferChan(s1, i)
                        Case Else
                            If GedRed.boSelDat1 Then ' Select all Level 1 Data
                                l(sBuff(i))
                            ElseIf sBuff(i)(0) = "1"c Then
                                If s1 = "EVEN" OrElse s1 = "FACT" Then
                                    GedAusEFN(s1, i)
                                Else
                                    GedAus1(s1, i)
                                End If
                            ElseIf sBuff(i)(0) = "2"c Then
                                GedAus2(s1, i)
                            Else
                                GedAusNSRLO(s1, i)
                            End If
                    End Select
                ElseIf s1 = "HUSB" OrElse s1 = "WIFE" OrElse s1 = "CHIL" Then
                    WriteSkipSubLvlHWC(i, IsIndiSelected(s2)) ' Select INDI
                End If
            End If
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Keeps links to selected persons and, when boAll is set, MARR and DIV with dates cut to years
    ''' and non-empty TYPE lines; anything else is left out.
    ''' </summary>
    Private Sub PrepAusFamDataDs2(boAll As Boolean)
        Dim i As Integer, s1, s2 As String
        s1 = ""
        s2 = ""
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(i), False)
                If boAll Then
                    Select Case s1
                        Case "1 HUSB", "1 WIFE", "1 CHIL"
                            WriteSkipSubLvlHWC(i, IsIndiSelected(s2)) ' Select INDI
                        Case "1 MARR", "1 DIV"
                            AusSubLvlMDds2(s1, i)
                    End Select
                Else 'boAll=False
                    If s1 = "1 HUSB" OrElse s1 = "1 WIFE" OrElse s1 = "1 CHIL" Then
                        WriteSkipSubLvlHWC(i, IsIndiSelected(s2)) ' Select INDI
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' MARR and DIV become bare "1 MARR Y" or "1 DIV Y" lines followed only by non-empty TYPE
    ''' lines; with boAll clear only links to selected persons remain.
    ''' </summary>
    Private Sub PrepAusFamDataDs3(boAll As Boolean)
        Dim i As Integer, s1, s2 As String
        s1 = ""
        s2 = ""
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(i), False)
                If boAll Then
                    Select Case s1
                        Case "1 HUSB", "1 WIFE", "1 CHIL"
                            WriteSkipSubLvlHWC(i, IsIndiSelected(s2)) ' Select INDI
                        Case "1 MARR"
                            l("1 MARR Y") : AusSubLvlMDds3(i)
                        Case "1 DIV"
                            l("1 DIV Y") : AusSubLvlMDds3(i)
                    End Select
                Else 'boAll=False
                    If s1 = "1 HUSB" OrElse s1 = "1 WIFE" OrElse s1 = "1 CHIL" Then
                        WriteSkipSubLvlHWC(i, IsIndiSelected(s2)) ' Select INDI
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub PrepAusFamDataDs9(boAll As Boolean)
        Dim i As Integer = 0, s1, s2 As String
        s1 = "" : s2 = ""
        PrepBuffDatePlac()
        Do While i < iBuff
            If i = 0 Then
                l(sBuff(0))
            Else
                GetTagMerkmal(s1, s2, sBuff(i))
                If boAll Then
                    Select Case s1
                        Case "HUSB", "WIFE", "CHIL"
                            WriteSkipSubLvlHWC(i, IsIndiSelected(s2)) ' Select INDI
                        Case GedRed.sAssoTag, "_ASSO", "_EVN"
                            GedAusAssoEvn(s1, s2, i)
                        Case "OBJE"
                            GedAusObje(i)
                        Case "NOTE", "SNOTE", "SOUR", "REPO", "_LOC"
                            GedAusNSRLO(s1, i)
                        Case "CHAN", "1 CREA", "_CREAT"
                            TransferChan(s1, i)
                        Case Else
                            If GedRed.boSelDat1 Then ' Select all Level 1 Data
                                l(sBuff(i))
                            ElseIf sBuff(i)(0) = "1"c Then
                                If s1 = "EVEN" OrElse s1 = "FACT" Then
                                    GedAusEFN(s1, i)
                                Else
                                    GedAus1(s1, i)
                                End If
                            ElseIf sBuff(i)(0) = "2"c Then
                                GedAus2(s1, i)
                            Else
                                GedAusNSRLO(s1, i)
                            End If
                    End Select
                ElseIf s1 = "HUSB" OrElse s1 = "WIFE" OrElse s1 = "CHIL" Then
                    WriteSkipSubLvlHWC(i, IsIndiSelected(s2)) ' Select INDI
                End If
            End If
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Keeps links to selected persons and, with boAll set, MARR and DIV through AusSubLvlMDds9Bas.
    ''' </summary>
    Private Sub PrepAusFamDataDs9Bas(boAll As Boolean)
        Dim i As Integer, s1, s2 As String
        s1 = ""
        s2 = ""
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GetTagMerkmal(s1, s2, sBuff(i))
                If boAll Then
                    Select Case s1
                        Case "HUSB", "WIFE", "CHIL"
                            WriteSkipSubLvlHWC(i, IsIndiSelected(s2)) ' Select INDI
                        Case "MARR", "DIV"
                            AusSubLvlMDds9Bas(i)
                    End Select
                Else 'boAll=False
                    If s1 = "HUSB" OrElse s1 = "WIFE" OrElse s1 = "CHIL" Then
                        WriteSkipSubLvlHWC(i, IsIndiSelected(s2)) ' Select INDI
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Like AusSubLvlBCDBds2, with non-empty level-2 TYPE lines kept as well.
    ''' </summary>
    Private Sub AusSubLvlMDds2(sLvl As String, ByRef iB As Integer)
        Dim s1, s2, s3 As String
        s1 = "" : s2 = ""
        Dim boOut As Boolean = True
        If GedRed.boSelDat2 AndAlso aLvl1Skip.IndexOf(sLvl.Substring(2)) > -1 Then
            SkipSubLvl("2"c, iB)
            boOut = False
        End If
        If boOut Then
            l(sBuff(iB))
            Do While iB < iBuff - 1 AndAlso "2" <= CStr(sBuff(iB + 1)(0))
                iB += 1
                GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(iB), False)
                Select Case s1
                    Case "2 DATE"
                        If s2 <> "" Then
                            s3 = BuildDateYYYY(s2, iB)
                            If s3 <> "" Then l(s1 & " " & s3)
                        End If
                    Case "2 TYPE"
                        If s2 <> "" Then l(sBuff(iB))
                End Select
            Loop
        End If
    End Sub

    ''' <summary>
    ''' The MARR/DIV line is written by the caller; this only walks the lines below, writes
    ''' non-empty TYPE lines and leaves iB on the last line of the block.
    ''' </summary>
    Private Sub AusSubLvlMDds3(ByRef iB As Integer)
        Dim s1, s2 As String
        s1 = "" : s2 = ""
        Do While iB < iBuff - 1 AndAlso "2" <= CStr(sBuff(iB + 1)(0))
            iB += 1
            GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(iB), False)
            Select Case s1
                Case "2 TYPE"
                    If s2 <> "" Then l(sBuff(iB))
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Event type 4 lets AusDateDs9 and AusPlacDs9 check GedRed.boDaF(4, iRecF) when bDs1Typ is 2;
    ''' non-empty TYPE lines are kept as well.
    ''' </summary>
    Private Sub AusSubLvlMDds9Bas(ByRef iB As Integer)
        Dim s1, s2 As String, b As Byte
        s1 = "" : s2 = ""
        b = CByte(IIf(GedRed.bDs1Typ = 2, 4, 0))
        l(sBuff(iB))
        Do While iB < iBuff - 1 AndAlso "2" <= CStr(sBuff(iB + 1)(0))
            iB += 1
            GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(iB), False)
            Select Case s1
                Case "2 DATE"
                    If s2 <> "" Then
                        If Not (GedRed.boSelDat2 AndAlso aLvl2Skip.IndexOf("DATE") > -1) Then
                            AusDateDs9(iB, b)
                        End If
                    End If
                Case "2 PLAC"
                    If s2 <> "" Then
                        If Not (GedRed.boSelDat2 AndAlso aLvl2Skip.IndexOf("PLAC") > -1) Then
                            AusPlacDs9(iB, b)
                        End If
                    End If
                Case "2 TYPE"
                    If s2 <> "" Then l(sBuff(iB))
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Writes a selected _LOC record: the level-0 line, OBJE blocks through GedAusObje, CHAN-type
    ''' blocks through TransferChan, other lines as they are (boSelDat1) or through GedAusNSRLO with
    ''' aAllSkip. The temp copy is made here, so only written _LOC records reach it.
    ''' </summary>
    Private Sub PrepAus_LocData()
        Dim i As Integer, s1, s2 As String
        If iBuff = 0 Then Exit Sub
        If GedRed.boFiNaTmp Then GedAusTmp()
        s1 = ""
        s2 = ""
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GetTagMerkmal(s1, s2, sBuff(i))
                Select Case s1
                    Case "OBJE"
                        GedAusObje(i)
                    Case "CHAN", "1 CREA", "_CREAT"
                        TransferChan(s1, i)
                    Case Else
                        If GedRed.boSelDat1 Then
                            l(sBuff(i))
                        Else
                            GedAusNSRLO(s1, i)
                        End If
                End Select
            End If
        Next
        iAnzL += 1
    End Sub

    Private Sub PrepAusNoteData()
        ' Printe Zeile aus Buffer (NOTE/SNOTE)
        Dim i As Integer, s1, s2 As String
        ' Same scheme as PrepAus_LocData for NOTE/SNOTE records, counted in iAnzN.
        If iBuff = 0 Then Exit Sub
        If GedRed.boFiNaTmp Then GedAusTmp()
        s1 = ""
        s2 = ""
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GetTagMerkmal(s1, s2, sBuff(i))
                Select Case s1
                    Case "OBJE"
                        GedAusObje(i)
                    Case "CHAN", "1 CREA", "_CREAT"
                        TransferChan(s1, i)
                    Case Else
                        If GedRed.boSelDat1 Then
                            l(sBuff(i))
                        Else
                            GedAusNSRLO(s1, i)
                        End If
                End Select
            End If
        Next
        iAnzN += 1
    End Sub

    Private Sub PrepAusObjeData()
        ' Printe Zeile aus Buffer (OBJE)
        If iBuff = 0 Then Exit Sub
        If GedRed.boFiNaTmp Then GedAusTmp()
        ' GedAusObje starts at the level-0 line, whose level "0" makes it take every following
        ' line of the record; with media off it writes nothing.
        Dim i As Integer = 0
        GedAusObje(i)
        iAnzO += 1
    End Sub

    Private Sub PrepAusRepoData()
        ' Printe Zeile aus Buffer (REPO)
        Dim i As Integer, s1, s2 As String
        ' Same scheme for REPO records, counted in iAnzR.
        If iBuff = 0 Then Exit Sub
        If GedRed.boFiNaTmp Then GedAusTmp()
        s1 = ""
        s2 = ""
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GetTagMerkmal(s1, s2, sBuff(i))
                Select Case s1
                    Case "OBJE"
                        GedAusObje(i)
                    Case "CHAN", "1 CREA", "_CREAT"
                        TransferChan(s1, i)
                    Case Else
                        If GedRed.boSelDat1 Then
                            l(sBuff(i))
                        Else
                            GedAusNSRLO(s1, i)
                        End If
                End Select
            End If
        Next
        iAnzR += 1
    End Sub

    Private Sub PrepAusSourData()
        ' Printe Zeile aus Buffer (SOUR)
        Dim i As Integer, s1, s2 As String
        ' Same scheme for SOUR records, counted in iAnzS.
        If iBuff = 0 Then Exit Sub
        If GedRed.boFiNaTmp Then GedAusTmp()
        s1 = ""
        s2 = ""
        For i = 0 To iBuff - 1
            If i = 0 Then
                l(sBuff(0))
            Else
                GetTagMerkmal(s1, s2, sBuff(i))
                Select Case s1
                    Case "OBJE"
                        GedAusObje(i)
                    Case "CHAN", "1 CREA", "_CREAT"
                        TransferChan(s1, i)
                    Case Else
                        If GedRed.boSelDat1 Then
                            l(sBuff(i))
                        Else
                            GedAusNSRLO(s1, i)
                        End If
                End Select
            End If
        Next
        iAnzS += 1
    End Sub

#Region "DATE- und PLAC-handling if _DSI <> ""D"" and showing time DS 9"
    ''' <summary>
    ''' Builds a new buffer in aL. Each level-1 line sets b through GetDsTypBCDBMD, which then
    ''' governs DATE and PLAC lines up to the next level-1 line. DATE is cut to years (boDs1(6)) or
    ''' dropped with its sub-lines (boDs1(3)); PLAC is replaced by txtRepLoc (boDs1(0)) or dropped
    ''' (boDs1(4)); both rules are off when the event flag is false. Otherwise the line stays,
    ''' unless boSelDat1 is off and its tag is in aAllSkip. Valueless DATE/PLAC lines are left out.
    ''' </summary>
    Private Sub PrepBuffDatePlac()
        Dim aL As New ArrayList, i As Integer = 1, b As Byte = 0
        Dim s1 As String = "", s2 As String = ""
        aL.Clear()
        aL.Add(sBuff(0))
        Do While i < iBuff
            GetTagMerkmal(s1, s2, sBuff(i))
            If sBuff(i).StartsWith("1") Then b = GetDsTypBCDBMD(s1)
            Select Case s1
                Case "DATE"
                    If s2 <> "" Then
                        Dim boSelDat As Boolean = GedRed.boDs1(6), boSkip As Boolean = GedRed.boDs1(3)
                        Select Case b
                            Case 1, 2
                                If Not GedRed.boDaI(1 + b, iRecI) Then boSelDat = False : boSkip = False
                            Case 4
                                If Not GedRed.boDaF(b, iRecF) Then boSelDat = False : boSkip = False
                        End Select
                        If boSelDat Then
                            ' Re-split with the level kept; only s2, the value, is used next.
                            GedRed.Base.SplitTagMerkmal(s1, s2, sBuff(i), False)
                            s2 = BuildDateYYYY(s2, i)
                            aL.Add(sBuff(i)(0) & " DATE " & s2)
                        ElseIf boSkip Then
                            SkipSubLvl(Chr(1 + Asc(sBuff(i)(0))), i)
                        Else
                            If GedRed.boSelDat1 Then
                                aL.Add(sBuff(i))
                            ElseIf aAllSkip.IndexOf("DATE") > -1 Then
                                SkipSubLvl(Chr(1 + Asc(sBuff(i)(0))), i)
                            Else
                                aL.Add(sBuff(i))
                            End If
                        End If
                    End If
                Case "PLAC"
                    If s2 <> "" Then
                        Dim boLoc As Boolean = GedRed.boDs1(0) AndAlso GedRed.txtRepLoc.Text <> ""
                        Dim boSkip As Boolean = GedRed.boDs1(4)
                        Select Case b
                            Case 1, 2
                                If Not GedRed.boDaI(1 + b, iRecI) Then boLoc = False : boSkip = False
                            Case 4
                                If Not GedRed.boDaF(b, iRecF) Then boLoc = False : boSkip = False
                        End Select
                        If boLoc Then
                            aL.Add(sBuff(i)(0) & " PLAC " & GedRed.txtRepLoc.Text)
                        ElseIf boSkip Then
                            SkipSubLvl(Chr(1 + Asc(sBuff(i)(0))), i)
                        Else
                            If GedRed.boSelDat1 Then
                                aL.Add(sBuff(i))
                            ElseIf aAllSkip.IndexOf("PLAC") > -1 Then
                                SkipSubLvl(Chr(1 + Asc(sBuff(i)(0))), i)
                            Else
                                aL.Add(sBuff(i))
                            End If
                        End If
                    End If
                Case Else
                    aL.Add(sBuff(i))
            End Select
            i += 1 : s1 = "" : s2 = ""
        Loop
        sBuff = GedRed.Base.ConvAL2SA(aL)
        iBuff = sBuff.Length
    End Sub

#End Region

    ''' <summary>
    ''' Cuts each DATE value at a single-digit level to years, except inside a level-1 block whose
    ''' level-and-tag text from GetLvlTag occurs in "1 CREA 1 CHAN 1 _CREAT". Substring(0, 7) keeps
    ''' the "n DATE " prefix, e.g. "2 DATE 12 MAR 1890" becomes "2 DATE " &amp; BuildDateYYYY("12
    ''' MAR 1890"). The last level-1 tag is passed for the log.
    ''' </summary>
    Private Sub PrepAusDateYYYY()
        Dim s1 As String = ""
        For i As Integer = 1 To iBuff - 1
            If sBuff(i).StartsWith("1 ") Then s1 = GedRed.Base.GetLvlTag(sBuff(i))
            If sBuff(i).IndexOf(" DATE ") = 1 AndAlso "1 CREA 1 CHAN 1 _CREAT".IndexOf(s1) < 0 Then ' Is DATE in Subrecord ?
                sBuff(i) = sBuff(i).Substring(0, 7) & BuildDateYYYY(GedRed.Base.GetMerkmal(sBuff(i)), i, s1)
            End If
        Next
    End Sub

    Private Function BuildDateYYYY(sDat As String, iB As Integer, Optional sTag1 As String = "") As String
        '   Input  = [BET [date1] AND] [date2]
        '   Output = [BET] YYYY [AND] [YYYY2]
        ' boDa = False : if no date = '0'
        ' Month transfere into number, dates shorten to YYYY
        Dim boDa As Boolean = True
        If sDat.Length = 0 Then Return ""
        BuildDateYYYY = BuildDate(sDat, boDa)
        If GedRed.boOutYYYY AndAlso sDat <> BuildDateYYYY Then GedEin.oLogFile.WriteLine(GedRed.Base.InsDat(GedRed.lMs(81), sDat.PadRight(50, " "c), BuildDateYYYY, "", ""))
        If Not boDa Then
            BuildDateYYYY = sDat
            If sTag1.Length > 0 Then sTag1 = "-> " & sTag1 & " -> "
            aYYfail.Add(GedRed.iCntGed - iBuff + iB & ": " & xRef & " " & sTag1 & sBuff(iB) & GetName)
            yLogG += 1
        End If
    End Function

    ''' <summary>
    ''' Reduces a GEDCOM date to years while keeping qualifiers. It first cleans the text: drops
    ''' "INT ", ". ", outer "-" and "/", blank-separated underscores, outer parentheses and anything
    ''' from the first "(", and turns "/" into "-". A single token needs three digits and is cut to
    ''' its year; several tokens lose day numbers, month names and unknown words, while years and
    ''' qualifiers found in sDatV stay.
    ''' </summary>
    Private Function BuildDate(sDatO As String, ByRef boDa As Boolean) As String
        ' build DATE from Gedcom srtandard DATE
        Dim i, j, i2 As Integer, s1 As String = "", boOutYY As Boolean = False
        Dim sDatI() As String, sDatA() As String = {"", " "}, b As Byte = 0
        Dim s9 As String = sDatO
        Dim boReplRepl As Boolean = False

        If s9.StartsWith("INT ") Then s9 = s9.Substring(4)
        s9 = s9.Replace(". ", " ")
        s9 = s9.Trim("-"c).Trim("/"c).Trim
        s9 = s9.Replace(" _ ", " ").Replace(" __ ", " ").Replace(" ___ ", " ").Replace(" ____ ", " ")
        If s9.StartsWith("(") AndAlso s9.EndsWith(")") Then s9 = s9.TrimStart("("c).TrimEnd(")"c)
        i = s9.IndexOf("(")
        If i > -1 Then s9 = s9.Remove(i)

        s9 = GedRed.Base.RemMultBlank(s9.Trim.Replace("/", "-"))
        ' Nothing left after cleaning returns "" with boDa True.
        boDa = True : If s9.Length = 0 Then Return s1
        i = s9.IndexOf(" ")
        ' One token with a single "-" between digits and more than three characters after it is
        ' read as a range: "1890-1895" (9 - 4 = 5) becomes "1890 - 1895", while "1990-12" (7 - 4 =
        ' 3) stays one token.
        If i < 0 AndAlso (s9 Like "*#-#*") AndAlso CountChars(s9, "-"c) = 1 Then
            j = s9.IndexOf("-")
            If s9.Length - j > 3 Then s9 = s9.Replace("-", " - ") : i = 1
        End If
        ' E.g. "1990-12" comes back whole from GetDateYear and is cut at its "-" to "1990"; a
        ' token without three digits is returned unchanged with boDa False.
        If i < 0 Then ' Only 1X Data
            If s9 Like "*###*" Then
                s1 = GetDateYear(s9, boDa) ' s1 = dateYear
                j = s1.IndexOf("-")
                If j > 3 Then s1 = s1.Remove(j)
            Else
                s1 = s9 : boDa = False
            End If
            Return s1
        ElseIf s9 Like "*#-#*" AndAlso CountChars(s9, "-"c) = 1 Then
            s9 = s9.Replace("-", " - ")
        End If

        sDatI = s9.Split(" "c) : j = sDatI.GetUpperBound(0)
        For i = 0 To j
            ' Numbers of one or two digits are dropped.
            If (sDatI(i) Like "##") OrElse (sDatI(i) Like "#") Then
                sDatI(i) = ""
            Else
                s1 = sDatI(i).ToUpper.Replace("Ä", "AE")
                ' Array.BinarySearch returns a negative value on a miss, so i2 is positive only
                ' when the token is found in sMon.
                i2 = Math.Max(0, 1 + Array.BinarySearch(sMon, s1))
                If i2 > 0 Then
                    sDatI(i) = ""
                ElseIf sDatI(i) Like "####" Then
                    ' sDatA(0) keeps the first year and sDatA(1) the last of any further ones;
                    ' equal years, as in "BET 1890 AND 1890", return the single year below.
                    boOutYY = True : sDatA(Math.Min(1, b)) = sDatI(i) : b += 1
                ElseIf sDatI(i) Like "*###*" Then
                    sDatI(i) = GetDateYear(sDatI(i), boDa) : boOutYY = True
                    sDatA(Math.Min(1, b)) = sDatI(i) : b += 1
                Else
                    ' Other words stay only when found in sDatV, e.g. a qualifier such as "ABT".
                    i2 = Array.BinarySearch(sDatV, s1)
                    If i2 < 0 Then sDatI(i) = ""
                End If
            End If
        Next
        ' Trailing tokens without two digits, such as a leftover "TO" or "-", are cleared from the
        ' end.
        Do While Not (sDatI(j) Like "*##*")
            sDatI(j) = ""
            j -= 1
            If j < 0 Then Exit Do
        Loop
        If sDatA(0) = sDatA(1) Then Return sDatA(0)
        s1 = GedRed.Base.RemMultBlank(Join(sDatI)).Trim
        ' A qualifier pair left without its first date, e.g. "BET AND 1890", is cut to what
        ' follows it, here "1890".
        If s1.ToUpper.StartsWith("FROM TO") Then
            s1 = s1.Substring(8)
        ElseIf s1.ToUpper.StartsWith("BET AND") Then
            s1 = s1.Substring(8)
        End If
        If s1.EndsWith(" -") Then s1 = s1.Remove(s1.Length - 2)
        sDatI = s1.Split(" "c)
        j = sDatI.GetUpperBound(0)
        ' One token longer than four characters is cut to four; two tokens that both contain two
        ' digits become a range, e.g. "1890 1895" gives "BET 1890 AND 1895".
        Select Case j
            Case 0 : If sDatI(0).Length > 4 Then sDatI(0) = sDatI(0).Substring(0, 4)
            Case 1
                If sDatI(0) Like "*##*" AndAlso sDatI(1) Like "*##*" Then
                    sDatI(0) = "BET " & sDatI(0) : sDatI(1) = "AND " & sDatI(1) : boReplRepl = True
                End If
            Case 2 : If Not sDatI(1) Like "*##*" Then sDatI(0) = "" : sDatI(1) = "" : boReplRepl = True
        End Select
        If boReplRepl Then s1 = Join(sDatI).Trim

        ' Nothing left means the original text is returned; boDa is then False, as it is whenever
        ' no year was found.
        If s1.Length = 0 Then s1 = sDatO : boOutYY = False
        If Not boOutYY Then boDa = False
        Return s1
    End Function

    ''' <summary>
    ''' Drops leading characters until the text starts with three digits; callers pass only text
    ''' matching "*###*", which lets this loop end. "1990-12" or "1990-1999" come back whole and
    ''' "ca1890" gives "1890"; four digits followed by anything else, as in "1890s", or a longer
    ''' text without four leading digits return the stripped text with boDa False.
    ''' </summary>
    Private Function GetDateYear(sDat As String, ByRef boDa As Boolean) As String
        Dim s1 As String = "", s3 As String = ""
        Do Until sDat Like "###*" : sDat = sDat.Remove(0, 1) : Loop
        If sDat Like "####[/-]##" OrElse sDat Like "####[/-]####" Then ' Bspl.: "1990-12" or "1990/1999"
            s1 = sDat
        ElseIf sDat Like "####*" Then
            s1 = sDat.Substring(0, 4) : s3 = sDat.Remove(0, 4)
        Else
            If sDat.Length <= 4 Then
                s1 = sDat
            Else
                s3 = sDat
            End If
        End If
        If s3.Length > 0 Then boDa = False : Return sDat
        Return s1
    End Function

    ''' <summary>
    ''' Counts occurrences of c and returns the count as a String; BuildDate compares it with 1
    ''' through VB's implicit conversion.
    ''' </summary>
    Private Function CountChars(sDat As String, c As Char) As String
        Dim i As Integer = sDat.IndexOf(c)
        CountChars = CStr(0)
        Do Until i < 0
            CountChars = CStr(CDbl(CountChars) + 1)
            i = sDat.IndexOf(c, i + 1)
        Loop
    End Function

    Private Function BuildName1C(sTxt As String) As String
        ' Replace first given name with  initial dot
        If GedRed.sDaI(0, iRecI) = "" Then
            BuildName1C = sTxt
        Else
            BuildName1C = sTxt.Replace(GedRed.sDaI(0, iRecI), GedRed.sDaI(0, iRecI)(0) & ".")
        End If
    End Function

#End Region

#Region "Daten aus Buffer in lokales Gedcom-File"
    Private Sub l()
        ' Printe Zeile aus Buffer beginnend mit Index=0
        If iBuff = 0 Then Exit Sub
        For i As Integer = 0 To iBuff - 1
            l(sBuff(i))
        Next
    End Sub

    Private Sub l(sTxt As String)
        ' Printe Zeile in Datei
        oFiW.WriteLine(sTxt)
        ' OutRecUnknown writes directly and counts its lines itself.
        iCntGedN += 1
    End Sub

    Private Sub GedAusTmp()
        ' Printe Zeilen aus Buffer in das TemporaerFile
        If iBuff = 0 Then Exit Sub
        ' Writes the buffer as it stands at the time of the call, so lines changed afterwards keep
        ' their earlier form in the temp file.
        For i As Integer = 0 To iBuff - 1
            oFiWT.WriteLine(sBuff(i))
        Next
    End Sub

    ''' <summary>
    ''' Writes line iB and the following lines of a deeper level and leaves iB on the last one
    ''' written; e.g. levels 1, 2, 3, 1 from the first line write three lines and stop on the
    ''' level-3 line.
    ''' </summary>
    Private Sub GedAusSubLvl(ByRef iB As Integer)
        Dim cSLvl As Char = sBuff(iB)(0)
        Do
            l(sBuff(iB))
            iB += 1
        Loop While iB < iBuff AndAlso cSLvl < sBuff(iB)(0)
        iB -= 1
    End Sub

    Private Sub GedAusSubLvl_1(ByRef iB As Integer)
        ' - skip empty field (PLAC or DATE)
        Dim cSLvl As Char = sBuff(iB - 1)(0)
        ' Expects iB one past a parent line the caller handled itself; writes the lines deeper
        ' than that parent and leaves iB on the last of them, or back on the parent when there are
        ' none.
        Do While iB < iBuff AndAlso cSLvl < sBuff(iB)(0)
            l(sBuff(iB))
            iB += 1
        Loop
        iB -= 1
    End Sub

    Private Sub GedAus1(sTag As String, ByRef iB As Integer)
        ' Printe in >>Gedcom_File<<: sBuffer index=iB, level-1 subrecord with 1XXXX, 2XXXX,.....
        Dim cSLvl As Char = sBuff(iB)(0)
        ' A level-1 tag in aLvl1Skip drops the whole block; otherwise GedAus2NSRLOA writes it with
        ' the level-2 and nested rules.
        If aLvl1Skip.IndexOf(sTag) > -1 Then
            SkipSubLvl(Chr(1 + Asc(cSLvl)), iB)
        Else
            GedAus2NSRLOA(cSLvl, iB)
        End If
    End Sub

    Private Sub GedAus2(sTag As String, ByRef iB As Integer)
        ' Printe in >>Gedcom_File<<: sBuffer index=iB, level-2 subrecord with 5XXXX, 3XXXX,.....
        Dim cSLvl As Char = sBuff(iB)(0)
        ' A tag in aLvl2Skip drops the whole block. Otherwise lines below it above level 2 go
        ' through GedAusNSRLO, so aAllSkip and the nested record rules apply; each helper moves iB
        ' past what it consumed.
        If aLvl2Skip.IndexOf(sTag) > -1 Then
            SkipSubLvl(Chr(1 + Asc(cSLvl)), iB)
        Else
            l(sBuff(iB))
            Do While iB < iBuff - 1 AndAlso cSLvl < sBuff(iB + 1)(0)
                iB += 1
                sTag = GedRed.Base.GetTag(sBuff(iB))
                If CStr(sBuff(iB)(0)) > "2" Then
                    GedAusNSRLO(sTag, iB)
                Else
                    GedAusNSRLOX(sTag, iB)
                End If
            Loop
        End If
    End Sub

    Private Sub GedAus2NSRLOA(cLvl As String, ByRef iB As Integer)
        ' Printe in >>Gedcom_File<<: sBuffer index=iB, level-2 subrecord with 51XXX(5..), 3XXXX,.....
        Dim s1 As String = ""
        Dim s2 As String = ""
        ' Writes the head line; each level-2 line below is handled as ASSO/_EVN or by GedAus2
        ' together with its own sub-lines, and any deeper line not consumed that way goes through
        ' GedAusNSRLOX. cLvl is a one-character string compared with each line's first character.
        l(sBuff(iB))
        Do While iB < iBuff - 1 AndAlso cLvl < CStr(sBuff(iB + 1)(0))
            iB += 1
            If CStr(sBuff(iB)(0)) = "2" Then
                GetTagMerkmal(s1, s2, sBuff(iB))
                Select Case s1
                    Case GedRed.sAssoTag, "_ASSO", "_EVN"
                        GedAusAssoEvn(s1, s2, iB)
                    Case Else
                        GedAus2(s1, iB)
                End Select
            Else
                GedAusNSRLOX(GedRed.Base.GetTag(sBuff(iB)), iB)
            End If
        Loop
    End Sub

    Private Sub GedAusNSRLO(sTag As String, ByRef iB As Integer)
        ' Printe in >>Gedcom_File<<: sBuffer index=iB, level-2 & 3 subrecord with 5NSRLOXX, 5XXXX, 3XXXX,.....
        Dim cSLvl As Char = sBuff(iB)(0)
        ' A tag in aAllSkip drops the line with its block. Otherwise each line below goes through
        ' GedAusNSRLOX, so nested NOTE, SNOTE, SOUR, REPO, _LOC and OBJE blocks get the same check
        ' and move iB past their own lines.
        If aAllSkip.IndexOf(sTag) > -1 Then
            SkipSubLvl(Chr(1 + Asc(cSLvl)), iB)
        Else
            l(sBuff(iB))
            Do While iB < iBuff - 1 AndAlso cSLvl < sBuff(iB + 1)(0)
                iB += 1
                GedAusNSRLOX(GedRed.Base.GetTag(sBuff(iB)), iB)
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Routes one line by tag: linked-record tags recurse into GedAusNSRLO, OBJE goes to
    ''' GedAusObje, and any other line is written alone, leaving its sub-lines to the caller's loop.
    ''' </summary>
    Private Sub GedAusNSRLOX(sTag As String, ByRef iB As Integer)
        ' INDI, FAM, NOTE, SOUR, REPO, _LOC, OBJE
        Select Case sTag
            Case "NOTE", "SNOTE", "SOUR", "REPO", "_LOC"
                GedAusNSRLO(sTag, iB)
            Case "OBJE"
                GedAusObje(iB)
            Case Else
                l(sBuff(iB))
        End Select
    End Sub

    ''' <summary>
    ''' With GedRed.boAssoDat clear, ASSO and _EVN blocks are dropped whole. With it set, ASSO goes
    ''' to GedAusAsso, while for _EVN only its own line is written and iB stays, so the caller
    ''' handles the lines below one by one.
    ''' </summary>
    Private Sub GedAusAssoEvn(sTag As String, sAtt As String, ByRef iB As Integer)
        If GedRed.boAssoDat Then
            Select Case sTag
                Case GedRed.sAssoTag, "_ASSO"
                    GedAusAsso(sAtt, iB)
                Case "_EVN"
                    l(sBuff(iB))
            End Select
        Else
            SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
        End If
    End Sub

    Private Sub GedAusAsso(sRec As String, ByRef iB As Integer)
        iAnzA += 1
        If GedRed.bAssoMeth = 1 OrElse GedRed.bAssoMeth = 2 Then
            If sRec = "@VOID@" Then
                WriteSkipSubLvl(iB, True) ' Select INDI
            Else
                WriteSkipSubLvl(iB, IsIndiSelected(sRec)) ' Select INDI
            End If
        ElseIf GedRed.bAssoMeth = 3 Then
            If IsIndiSelected(sRec) OrElse IsFamSelected(sRec) Then
                GedAusSubLvl(iB)
            Else
                SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
            End If
        Else ' bAssoMeth = 4
            SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
        End If
    End Sub

    ''' <summary>
    ''' A _DIVERSES block stays only when a level-2 TITL line below gives a text not in aTypeSkip,
    ''' and is then written whole.
    ''' </summary>
    Private Sub GedAus_Div(ByRef iB As Integer)
        Dim cSLvl As Char = sBuff(iB)(0)
        Dim s1 As String = CStr(GetTypeText("2 TITL", iB))
        If s1.Length = 0 OrElse aTypeSkip.IndexOf(s1) > -1 Then
            SkipSubLvl(Chr(1 + Asc(cSLvl)), iB)
        Else
            GedAusSubLvl(iB)
        End If
    End Sub

    Private Sub GedAusEFN(sTag As String, ByRef iB As Integer)
        ' Printe in >>Gedcom_File<<: sBuffer index=iB, "1 EVEN" & "1 FACT" with selection by TYPE text
        Dim cSLvl As Char = sBuff(iB)(0)
        ' The selection text is the value of the first "2 TYPE" line below; an EVEN without one
        ' uses its own value, present when the line is longer than the seven characters of "1 EVEN
        ' ". No text, or a text in aTypeSkip, drops the block.
        Dim s1 As String = CStr(GetTypeText("2 TYPE", iB))
        If s1.Length <= 0 Then
            If sTag = "EVEN" AndAlso sBuff(iB).Length > 7 Then s1 = GedRed.Base.GetMerkmal(sBuff(iB))
        End If
        If s1.Length = 0 OrElse aTypeSkip.IndexOf(s1) > -1 Then
            SkipSubLvl(Chr(1 + Asc(cSLvl)), iB)
        Else
            GedAus2NSRLOA(cSLvl, iB)
        End If
    End Sub

    Private Sub GedAusObje(ByRef iB As Integer)
        ' Printe OBJE-Subrecord aus Buffer ab Index iB
        Dim i2 As Integer
        Dim s1 As String = "", s2 As String = ""
        Dim s3, s4, sFiNa, sFiNaMpF, sFiNaMpT As String
        Dim bFpSel As Byte
        Dim cSLvl As Char = sBuff(iB)(0)
        ' With media off the block is skipped. Otherwise the head line is written and each line
        ' below handled: FILE lines are resolved, possibly copied and rewritten, CHAN-type blocks
        ' go to TransferChan, and other lines through GedAusNSRLO.
        If GedRed.boObje Then
            l(sBuff(iB))
            Do While iB < iBuff - 1 AndAlso cSLvl < sBuff(iB + 1)(0)
                iB += 1
                GetTagMerkmal(s1, s2, sBuff(iB))
                Select Case s1
                    Case "FILE"
                        s3 = s2

                        '1.) Allwayse extract file path from FILE and from gedcom-source path
                        If s3.Length > 2 Then
                            ' A FILE value longer than two characters is resolved to a full path:
                            ' each leading "..\" climbs one level through sFpMed, e.g.
                            ' "..\..\img\a.jpg" with sObjePathF "c:\g\data\" uses sFpMed(2) "c:\"
                            ' and gives "c:\img\a.jpg"; a value without ":\" is taken relative to
                            ' sObjePathF.
                            sFiNa = s3
                            If sFiNa.StartsWith("..\") Then
                                Do While sFiNa.StartsWith("..\")
                                    sFiNa = sFiNa.Substring(3)
                                    i2 += 1
                                Loop
                                If i2 > 0 Then sFiNa = sFpMed(i2) & sFiNa
                                If Not IO.Path.IsPathRooted(sFiNa) Then sFiNa = sFpMed(0) & sFiNa
                            ElseIf sFiNa.IndexOf(":\") < 0 Then
                                sFiNa = sObjePathF & sFiNa
                            End If
                            ' Target and source candidates use only the file name, so media from
                            ' different folders land side by side in sObjePathT.
                            s4 = IO.Path.GetFileName(sFiNa)
                            sFiNaMpT = sObjePathT & s4
                            sFiNaMpF = sObjePathF & s4

                            ' Copy file if selected
                            bFpSel = bFileTag
                            If GedRed.chkObjeCopy.Checked Then
                                ' URLs are not copied, and their FILE line is written unchanged.
                                ' Other files are looked for by name in the source folder first,
                                ' then at the resolved path. iMedCopy counts only files not
                                ' already in the target; a file that is its own target is not copied.
                                If Array.IndexOf(New String() {"http", "ftp:"}, s3.Substring(0, 4)) > -1 Then
                                    bFpSel = 4
                                ElseIf IO.File.Exists(sFiNaMpF) Then
                                    If Not IO.File.Exists(sFiNaMpT) Then iMedCopy += 1
                                    If Not IsSameFile(sFiNaMpF, sFiNaMpT) Then IO.File.Copy(sFiNaMpF, sFiNaMpT, True)
                                    aMedCopy.Add(sFiNaMpT)
                                ElseIf IO.File.Exists(sFiNa) Then
                                    If Not IO.File.Exists(sFiNaMpT) Then iMedCopy += 1
                                    If Not IsSameFile(sFiNa, sFiNaMpT) Then IO.File.Copy(sFiNa, sFiNaMpT, True)
                                    aMedCopy.Add(sFiNaMpT)
                                Else
                                    ' The target folder is logged once, before the first file that
                                    ' cannot be found.
                                    If oLogG = 0 Then GedEin.oLogFile.WriteLine(GedRed.Base.InsDat(GedRed.lMs(53), sObjePathT, "", "", ""))
                                    ' Line number as in BuildDateYYYY: lines read so far minus
                                    ' those still ahead in the buffer.
                                    GedEin.LogWrite(GedRed.iCntGed - (iBuff - iB), xRef, "", sBuff(iB) & GedRed.lMs(80), GetName, "-")
                                    oLogG += 1
                                End If
                            End If

                            ' Change path
                            Select Case bFpSel
                                ' Substring(0, 7) keeps the "n FILE " prefix: mode 1 writes the
                                ' bare name, e.g. "1 FILE a.jpg", mode 4 keeps the line, and modes
                                ' 2 and 3 put sFilePath before the name.
                                Case 1 : l(sBuff(iB).Substring(0, 7) & s4)
                                Case 4 : l(sBuff(iB))
                                Case Else : l(sBuff(iB).Substring(0, 7) & sFilePath & s4)
                            End Select
                        Else
                            l(sBuff(iB)) ' FILE without path information
                        End If

                    Case "CHAN", "1 CREA", "_CREAT"
                        TransferChan(s1, iB)
                    Case Else
                        GedAusNSRLO(s1, iB)
                End Select
            Loop
        Else
            SkipSubLvl(Chr(1 + Asc(cSLvl)), iB)
        End If
    End Sub

    ''' <summary>
    ''' True when the target sT opens and holds the content of sF, as when it is sF itself: under
    ''' MONO_IOMAP a target differing only in case can open as the source (File.Exists does not see it).
    ''' </summary>
    Private Shared Function IsSameFile(sF As String, sT As String) As Boolean
        ' Both files are read whole and compared byte by byte; an IOException, such as an absent
        ' target, counts as different, so the caller copies.
        Try
            Return IO.File.ReadAllBytes(sT).SequenceEqual(IO.File.ReadAllBytes(sF))
        Catch ex As IO.IOException
            Return False
        End Try
    End Function

    Private Function GetName() As Object
        ' Name of the record for log output
        Dim sNam As String = ""
        For i As Integer = 1 To Math.Min(5, iBuff - 1)
            If sBuff(i).StartsWith("1 NAME ") Then
                sNam = "  [" & sBuff(i).Substring(7) & "]"
                Exit For
            End If
        Next
        Return sNam
    End Function

    Private Sub GetTagMerkmal(ByRef s1 As String, ByRef s2 As String, r As String)
        ' Split line without level into tag (s1) and value (s2)
        r = r.Substring(2).Trim
        ' Expects a single-digit level and a blank at the start: "2 DATE 12 MAR 1890" gives s1
        ' "DATE" and s2 "12 MAR 1890", and "1 BIRT" gives s2 "".
        Dim i As Integer = r.IndexOf(" ")
        If i < 0 Then
            s1 = r
            s2 = ""
        Else
            s1 = r.Substring(0, i)
            s2 = r.Substring(i + 1)
        End If
    End Sub

    Private Function GetTypeText(sSearch As String, iB As Integer) As Object
        ' Search value of sub-level line starting with sSearch
        Dim cSLvl As Char = sBuff(iB)(0)
        ' Searches only the lines below iB, which is a copy here, and returns the value of the
        ' first one starting with sSearch, which includes the level, e.g. "2 TYPE"; "" when none
        ' matches.
        GetTypeText = ""
        Do While iB < iBuff - 1 AndAlso cSLvl < sBuff(iB + 1)(0)
            iB += 1
            If sBuff(iB).StartsWith(sSearch) Then
                GetTypeText = GedRed.Base.GetMerkmal(sBuff(iB))
                Exit Do
            End If
        Loop
    End Function

    Private Function IsFamSelected(sRec As String) As Boolean
        Dim idx As Integer
        IsFamSelected = False
        ' GedRed.FindIndexOf gives the FAM row or a negative value; an unknown ID counts as not
        ' selected.
        idx = GedRed.FindIndexOf("F"c, sRec)
        If idx > -1 Then IsFamSelected = GedRed.boDaF(0, idx)
    End Function

    Private Function IsIndiSelected(sRec As String) As Boolean
        Dim idx As Integer
        IsIndiSelected = False
        ' Same lookup for INDI IDs, read from GedRed.boDaI row 1.
        idx = GedRed.FindIndexOf("I"c, sRec)
        If idx > -1 Then IsIndiSelected = GedRed.boDaI(1, idx)
    End Function

    Private Sub SkipSubLvl(cLvl As Char, ByRef iB As Integer)
        ' set index-record
        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1)(0)
            iB += 1
        Loop
    End Sub

    Private Sub WriteSkipSubLvl(ByRef iB As Integer, boOut As Boolean)
        ' set index-record
        If boOut Then
            ' Kept blocks are copied whole with GedRed.boSelDat1, otherwise filtered through
            ' GedAusNSRLO; dropped blocks are skipped with their sub-lines.
            If GedRed.boSelDat1 Then
                GedAusSubLvl(iB)
            Else
                GedAusNSRLO(GedRed.Base.GetTag(sBuff(iB)), iB)
            End If
        Else
            SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
        End If
    End Sub

    Private Sub WriteSkipSubLvlHWC(ByRef iB As Integer, boOut As Boolean)
        ' "1 HUSB", "1 WIFE", "1 CHIL"
        ' set index-record
        If boOut Then
            ' Each kept partner or child link is counted for the persons-per-family histogram.
            iCntHWC += 1
            If GedRed.boSelDat1 Then
                GedAusSubLvl(iB)
            Else
                GedAusNSRLO(GedRed.Base.GetTag(sBuff(iB)), iB)
            End If
        Else
            SkipSubLvl(Chr(1 + Asc(sBuff(iB)(0))), iB)
        End If
    End Sub

#End Region

End Class
