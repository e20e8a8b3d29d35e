' Turns a GEDCOM file into in-memory record lists and a place table for the OFB form. PrepSourRecs
' rewrites source citations inside the current line buffer sBuff into shared source ids, and
' WriteTmpGed writes the remaining lines to the temporary file. ReadGedPlaces scans INDI and FAM
' records for PLAC structures that carry GOV ids or coordinates, while ReadGedIFNORSL splits the
' file into INDI, FAM, NOTE, OBJE, REPO, SOUR and _LOC lists and drops restricted or excluded
' records. The methods share the buffer sBuff/iBuff, the reader oGedR, the line counter iCntGed,
' oLogFile and the progress bar OFB.prbMain. Record types that no branch handles are tallied by
' AddNoAnalGedErr and printed by WriteAnalGedErr.
Imports System.IO

Partial Public Class GedEin

#Region " --- class variables --------------------------------------------------------------------"

    Private aTagSkip As ArrayList 'übersz. GedCom-Strukturtags
    ''' <summary>
    ''' The ...Rec lists receive the joined text of each stored record in ReadGedIFNORSL,
    ''' index-aligned with the matching OFB id list and ...Ln list.
    ''' </summary>
    Private aNoteRec As ArrayList
    Private aObjeRec As ArrayList
    Private aRepoRec As ArrayList
    Private aLocRec As ArrayList

    ''' <summary>
    ''' The ...Ln lists hold the nBuff value of each stored record, in step with the record list of
    ''' the same type.
    ''' </summary>
    Private aNoteLn As ArrayList
    Private aObjeLn As ArrayList
    Private aRepoLn As ArrayList
    Private aSourLn As ArrayList
    Private aLocLn As ArrayList
    Private aIndiRec As ArrayList
    Private aFamRec As ArrayList
    ''' <summary>
    ''' Family xrefs in the same order as aFamRec and aFamLn.
    ''' </summary>
    Private aFamId As ArrayList
    Private aIndiLn As ArrayList
    Private aFamLn As ArrayList

    Private iNewSourRec As Integer

    ''' <summary>
    ''' Enables AgeTrim on each buffered record in ReadGedIFNORSL.
    ''' </summary>
    Private boAgeTrim As Boolean
    ''' <summary>
    ''' When set, individuals without a level-1 NAME are dropped.
    ''' </summary>
    Private boSkipEmptyName As Boolean

    'Parameter
    Private i1ResnEliF As Integer 'Anz Familien detailliert
    Private i1ResnEliO As Integer 'Anz übrige detailliert
    ''' <summary>
    ''' Each counter grows by one per record dropped for a matching level-1 RESN; REPO records (type
    ''' R) fall into the Case Else branch and count under i1ResnEliR.
    ''' </summary>
    Private i1ResnEliN As Integer 'Anz NOTEs clear
    Private i1ResnEliS As Integer 'Anz SOURs clear
    Private i1ResnEliR As Integer 'Anz Rest clear

    ''' <summary>
    ''' Counts notes dropped because of the 'NOTE ~' marker.
    ''' </summary>
    Private iResnEliN As Integer 'Anz Notes detailliert
    ''' <summary>
    ''' Texts searched in records that have a level-1 RESN; finding any one of them drops the
    ''' record.
    ''' </summary>
    Private a1ResnEli As ArrayList
    ''' <summary>
    ''' Entries read 'line: xref', and for individuals are followed by ' -&gt;' and the name from
    ''' FindName.
    ''' </summary>
    Private a1ResnEliLst As ArrayList 'RESN-Löschliste
    ''' <summary>
    ''' boResnEli enables the RESN check; boResnNote drops locked notes, and only when it is off
    ''' does boDelResnNote strip their marker instead.
    ''' </summary>
    Private boResnEli As Boolean
    Private boResnNote As Boolean
    Private boDelResnNote As Boolean 'RESN-Behandlung

    ''' <summary>
    ''' Place names indexed like the columns of OFB.sPlaces; iPlacesName is the number stored and
    ''' iPlacesNameMax the last index before the arrays must grow.
    ''' </summary>
    Private sPlacesName() As String
    Private iPlacesName As Integer
    Private iPlacesNameMax As Integer

    ''' <summary>
    ''' Tags of unanalysed records and how often each was seen, index-aligned.
    ''' </summary>
    Private aNoAnalList As ArrayList
    Private aNoAnalAnz As ArrayList

#End Region

#Region " --- class methods -------------------------------------------------------------------"

#Region " --- management of GEDCOM-Records -----------------------------------------------------"

#Region " --- preparation of source-records ---------------------------------------------"

    ''' <summary>
    ''' Folds each SOUR line's subordinate lines into one ¤-joined key, turns those lines into CONC
    ''' placeholders that WriteTmpGed drops, and points the SOUR line at an id looked up by that
    ''' key, so identical citations in different records end up sharing one id.
    ''' </summary>
    Private Sub PrepSourRecs()

'@S182@ SOUR
'1 TITL Bürgerliche Standesämter : Kirchenbuchduplikate (EAF RP) - Mikrofilme
'1 TEXT
'3 CONC   , 7 Mikrofilne
'3 DATA
'4 TEXT xxx

        Dim i1 As Integer
        Dim i2 As Integer = 0
        Dim i3 As Integer
        Dim cL As Char
        Dim iL As Byte
        Dim sSour As String

        Dim sTagm As String = ""
        Dim sMerk As String = ""
        Dim sID As String
        Dim sid_n As String

        'Source-Records bearbeiten
        i1 = 1
        ' Index 0 holds the level-0 record line, so the scan starts at 1; both SOUR branches
        ' advance i1 themselves past the lines they fold.
        Do While i1 < iBuff
            ' Substring(2) assumes a one-digit level followed by a space, e.g. '2 SOUR @S182@'.
            If sBuff(i1).Substring(2).StartsWith("SOUR") Then
                i2 = i1
                ' cL is the next level digit as a character, e.g. '3' under a level-2 SOUR; every
                ' following line whose first character is >= cL belongs to this citation.
                cL = Chr(1 + Asc(sBuff(i1).Chars(0)))
                ' iL shifts subordinate levels so the key reads as if the SOUR sat at level 1: at
                ' level 2 iL = 1, and a following '3 PAGE 5' is stored as '¤2 PAGE 5', the same
                ' key the citation would give at level 1.
                iL = CInt(cL.ToString) - 2
                sSour = ""
                SplitTagMerkmal(sTagm, sMerk, sBuff(i1))
                ' Pointer citation: the key is the pointer followed by the folded subordinate
                ' text; a bare pointer with nothing below it is left untouched.
                If sMerk.StartsWith("@") Then
                    Do While i1 < iBuff - 1 AndAlso cL <= sBuff(i1 + 1).Chars(0)
                        i1 += 1
                        sSour &= "¤" & CInt(sBuff(i1).Chars(0).ToString) - iL & sBuff(i1).Substring(1)
                        ' The consumed line is overwritten with a CONC marker rather than removed,
                        ' so buffer indexes stay stable.
                        sBuff(i1) = cL & " CONC"
                    Loop
                    ' Steps past the last folded line, or past the SOUR line itself when nothing
                    ' was folded.
                    i1 += 1
                    If sSour <> "" Then
                        sID = sMerk & sSour
                        i3 = aSourU.IndexOf(sID)
                        If i3 >= 0 Then
                            sBuff(i2) = sBuff(i2).Replace(sMerk, CStr(aSourUId(i3)))
                        Else
                            ' The new id keeps the old pointer minus its leading @, e.g. @S182@
                            ' with counter 4 becomes @SU_X4_S182@; aSourU and aSourUId must stay
                            ' index-aligned.
                            sid_n = "@SU_X" & iNewSourRec & "_" & sMerk.Substring(1)
                            iNewSourRec += 1
                            aSourU.Add(sID)
                            aSourUId.Add(sid_n)
                            sBuff(i2) = sBuff(i2).Replace(sMerk, sid_n)
                        End If
                    End If
                Else
                    ' Inline citation: the text after SOUR becomes the first ¤ field and the
                    ' subordinate lines follow it.
                    sSour = sSour & "¤" & sMerk
                    Do While i1 < iBuff - 1 AndAlso cL <= sBuff(i1 + 1).Chars(0)
                        i1 += 1
                        sSour &= "¤" & CInt(sBuff(i1).Chars(0).ToString) - iL & sBuff(i1).Substring(1)
                        sBuff(i1) = cL & " CONC"
                    Loop
                    i1 += 1
                    ' A key consisting only of the leading ¤ means an empty SOUR with nothing
                    ' below it, which is left alone.
                    If sSour.Length > 1 Then
                        sSour = sSour.Substring(1)
                        i3 = aSourE.IndexOf(sSour)
                        If i3 >= 0 Then
                            ' Inline text is replaced by the id; an empty SOUR line is rebuilt
                            ' from its two-character level prefix, e.g. '2 SOUR @SE_X7@'.
                            If sMerk.Length > 0 Then
                                sBuff(i2) = sBuff(i2).Replace(sMerk, CStr(aSourEId(i3)))
                            Else
                                sBuff(i2) = sBuff(i2).Substring(0, 2) & "SOUR " & CStr(aSourEId(i3))
                            End If
                        Else
                            sid_n = "@SE_X" & iNewSourRec & "@"
                            iNewSourRec += 1
                            aSourE.Add(sSour)
                            aSourEId.Add(sid_n)
                            sBuff(i2) = sBuff(i2).Substring(0, 2) & "SOUR " & sid_n
                        End If
                    End If

                End If
            Else
                i1 += 1
            End If

        Loop

    End Sub 'PrepSourRecs

    Private Sub WriteTmpGed()
    'schreibt einen Datensatz in die temporäre GEDCOM-Datei

        For i As Integer = 0 To iBuff - 1
            ' Every buffered line ending in ' CONC' is skipped, which removes the placeholders
            ' from PrepSourRecs; iCntGedTmp counts only the lines actually written.
            If Not sBuff(i).EndsWith(" CONC") Then
                oGedW.WriteLine(sBuff(i))
                iCntGedTmp += 1
            End If
        Next

    End Sub 'WriteTmpGed

#End Region 'preparation of source-records

#Region " --- read gedcom-records ------------------------------------------------------------"

#Region " --- read places ---------------------------------------------------------------------"

    ''' <summary>
    ''' For each non-empty PLAC inside an INDI or FAM record, gathers _GOV, LATI, LONG and _LOC from
    ''' the lines below and fills gaps from the _LOC table OFB.sLor. It stores each distinct place
    ''' name once in sPlacesName, with GOV, latitude and longitude in the matching column of
    ''' OFB.sPlaces. Only places that end up with a GOV id or a full coordinate pair are kept; the
    ''' table is then moved to OFB.aPlaces.
    ''' </summary>
    Private Sub ReadGedPlaces()
        'unique place-infos

        Dim i As Integer
        Dim j As Integer
        Dim sLine As String
        Dim sPla As String
        Dim sLoc2 As String

        Dim cRecI As Char = "0"
        Dim sPlace(2) As String

        Dim boAdd As Boolean

        'Progress-Bar auf Ursprungswert setzen
        iCntGedMax = iCntGedOri
        ' The bar is shown only for files over 50,000 lines.
        OFB.prbMain.Visible = iCntGedMax > 50000
        OFB.prbMain.Maximum = iCntGedMax
        OFB.prbMain.Value = 0

        iPlacesName = 0
        iPlacesNameMax = 1000
        ' Arrays start with 1001 slots and grow by 1000; the OFB.sPlaces column at index
        ' iPlacesName is kept blank as the next free entry.
        ReDim sPlacesName(iPlacesNameMax) 'PLAC
        ReDim OFB.sPlaces(2, iPlacesNameMax) '2 : 0=GOV, 1=LATI, 2=LONG
        OFB.aPlaces.Clear()

        oGedR = OFB.Base.FileOpen4Read(OFB.sGedFile, boUtf8R)
        OFB.StatWrite(OFB.lMs(24))
        oLogFile.WriteLine(Now() & ": " & OFB.lMs(22) & IIf(OFB.boPlaces(0), OFB.lMs(271), ""))

        ' The first line is read before the loop; iCntGed numbers lines from 1 so that messages
        ' can cite them.
        sLine = oGedR.ReadLine.Trim
        iCntGed = 1 'wg. Fehler-Messages
        For i = 0 To 2
            OFB.sPlaces(i, iPlacesName) = ""
        Next i

        Do Until sLine Is Nothing
            sLine = sLine.Trim
            '0 @I323@ INDI
            '0 @F1234@ FAM
            If sLine.StartsWith("0 ") Then 'Start GEDCOM-Record
                ' Only individual and family records are scanned; lines of all other records are
                ' read one by one at the bottom of the loop.
                If sLine.EndsWith("@ INDI") OrElse sLine.EndsWith("@ FAM") Then
                    '1 DATE 1850
                    '2 PLAC Wied, Westerwaldkreis
                    '3 _LOC Wied, Westerwaldkreis, Rheinland-Pfalz, Germany
                    '3 CALN ppKB 10/317
                    '4 MEDI MEDI_Type
                    '5 SUBM @S183@
                    sLine = oGedR.ReadLine
                    iCntGed += 1
                    ' The inner loop ends on the next level-0 line, and Continue Do hands that
                    ' line back to the outer loop without reading past it.
                    Do Until sLine.StartsWith("0 ") 'check Records
                        'Plac ?
                        If sLine Like "# PLAC *" Then
                            ' Status and progress are refreshed on every PLAC line while the place
                            ' count is a multiple of 10, which includes repeated refreshes when no
                            ' new place is added.
                            If iPlacesName Mod 10 = 0 Then
                                OFB.WriteTss(OFB.lMb(31) & iCntGed.ToString("#,##0") & " (=> " & iCntGedMax.ToString("#,##0") & ")" _
                                    & IIf(OFB.boPlaces(0), OFB.lMs(271) & ": " & iPlacesName.ToString("#,##0"), ""))
                                OFB.prbMain.Value = Math.Min(iCntGed, OFB.prbMain.Maximum) 'Progress-Bar anzeigen
                                Application.DoEvents()
                            End If

                            '2 PLAC Wied, Westerwaldkreis
                            sPla = sLine.Substring(7).Trim 'akt Place-Name "Wied, Westerwaldkreis"
                            cRecI = sLine.Chars(0)         'akt Sub-Rec-Ident ('1', '2', '3')
                            If sPla.Length > 0 Then        'PLAC mit Inhalt
                                sPlace(0) = ""             'GOV
                                sPlace(1) = ""             'Latitude
                                sPlace(2) = ""             'Longitude
                                sLoc2 = ""
                                boAdd = False              ' keine Neueintragung in sPla's

                                ' Reads the PLAC's subordinate lines, passing over empty ones,
                                ' until a line at the PLAC's own level or higher; that line stays
                                ' in sLine for the loop above, so a following PLAC is not lost.
                                sLine = oGedR.ReadLine.Trim : iCntGed += 1
                                Do Until sLine.Length > 0 AndAlso cRecI >= sLine.Chars(0)
                                    ' Cuts off the two-character level prefix, e.g. '3 LATI N50.1'
                                    ' becomes 'LATI N50.1'; deeper-level tags are picked up as
                                    ' well.
                                    sLine = sLine.Substring(Math.Min(2, sLine.Length))
                                    If sLine.StartsWith("_GOV ") Then
                                        sPlace(0) = sLine.Substring(5)
                                    ElseIf sLine.StartsWith("LATI ") Then
                                        sPlace(1) = PrepLatiLong(sLine.Substring(5), "A")
                                    ElseIf sLine.StartsWith("LONG ") Then
                                        sPlace(2) = PrepLatiLong(sLine.Substring(5), "O")
                                    ElseIf sLine.StartsWith("_LOC ") Then
                                        sLoc2 = sLine.Substring(5)
                                    End If
                                    sLine = oGedR.ReadLine.Trim : iCntGed += 1
                                Loop

                                'Prüfen der Eintragung auf Gov, Lati, Long
                                If sPlace(0) = "" OrElse sPlace(1) = "" OrElse sPlace(2) = "" Then
                                    If sLoc2 <> "" Then
                                        i = OFB.aLocId.IndexOf(sLoc2)
                                        If i > -1 Then
                                            If sPlace(0) = "" Then
                                                sPlace(0) = OFB.sLor(2, i)
                                            End If
                                            ' Coordinates are taken as a pair: if either one is
                                            ' missing, both are replaced from the _LOC entry.
                                            If sPlace(1) = "" OrElse sPlace(2) = "" Then
                                                sPlace(1) = PrepLatiLong(OFB.sLor(3, i), "A")
                                                sPlace(2) = PrepLatiLong(OFB.sLor(4, i), "O")
                                            End If
                                        End If
                                    End If
                                End If

                                ' A half pair is discarded; e.g. with no GOV and only LATI
                                ' present, the place is not stored.
                                boAdd = (sPlace(0) <> "")
                                If sPlace(1) = "" OrElse sPlace(2) = "" Then 'keine Koordinaten
                                    sPlace(1) = ""
                                    sPlace(2) = ""
                                Else
                                    boAdd = True
                                End If

                                'Eintragung, wenn sPla noch nicht vorhanden
                                If boAdd Then
                                    i = Array.IndexOf(sPlacesName, sPla)
                                    If i < 0 Then 'Eintrag nicht vorhanden
                                        If iPlacesName >= iPlacesNameMax Then
                                            iPlacesNameMax += 1000
                                            ReDim Preserve sPlacesName(iPlacesNameMax)
                                            ReDim Preserve OFB.sPlaces(2, iPlacesNameMax)
                                        End If
                                        sPlacesName(iPlacesName) = sPla
                                        For j = 0 To 2
                                            OFB.sPlaces(j, iPlacesName) = sPlace(j)
                                        Next j
                                        iPlacesName += 1
                                        For j = 0 To 2
                                            OFB.sPlaces(j, iPlacesName) = ""
                                        Next j

                                    Else 'Eintrag vorhanden
                                        ' For a name already stored, only blank fields are filled,
                                        ' so the first non-empty value seen for a place wins.
                                        For j = 0 To 2
                                            If OFB.sPlaces(j, i) = "" Then
                                                OFB.sPlaces(j, i) = sPlace(j)
                                            End If
                                        Next j

                                    End If
                                End If
                            End If

                        Else
                            ' Non-PLAC lines inside the record are skipped.
                            sLine = oGedR.ReadLine.Trim : iCntGed += 1
                        End If

                    Loop
                    Continue Do

                End If
            End If

            sLine = oGedR.ReadLine : iCntGed += 1
        Loop
        oGedR.Close()

        ' Cuts both arrays down to the stored count, dropping the blank spare slot.
        If iPlacesName > 0 Then 'Felder über Größe anpassen
            ReDim Preserve sPlacesName(iPlacesName - 1)
            ReDim Preserve OFB.sPlaces(2, iPlacesName - 1)
            'Replace all Nothing-entries by ""
            For j = 0 To 2
                For i = 0 To iPlacesName - 1
                    If OFB.sPlaces(j, i) Is Nothing Then
                        OFB.sPlaces(j, i) = ""
                    End If
                Next i
            Next j

            ' OFB.aPlaces gets the names and is passed to SortData_AL_SA together with
            ' OFB.sPlaces; column i of OFB.sPlaces must keep describing entry i of OFB.aPlaces.
            OFB.aPlaces = OFB.Base.ConvSA2AL(sPlacesName)
            OFB.Base.SortData_AL_SA(OFB.aPlaces, OFB.sPlaces)

            ' The working array shrinks to one element once its content sits in OFB.aPlaces.
            ReDim sPlacesName(0)
        Else
            ReDim sPlacesName(0)
            ReDim OFB.sPlaces(2, 0)
        End If

        oLogFile.WriteLine(Now() & ": " & OFB.Base.InsDat(OFB.lMs(272) _
            , " " & iPlacesName.ToString("#,##0"), "", "", ""))

    End Sub 'ReadGedPlaces

    '---------------------------------------------------------------------------------------------
    'prepare geo-infos
    Private Function PrepLatiLong(sDat As String, cTyp As Char) As String
        '  23.123456  -23.123456  -123.123456  +123,123456

        '1 PLAC Prüm, Eifelkreis Bitburg-Prüm, Rheinland-Pfalz, DEU
        '2 _GOV DE-62 (1937-)
        '2 LATI N50.135000
        '2 LONG E006.410000
        '2 _LOC Prüm, Eifelkreis Bitburg-Prüm, Rheinland-Pfalz,
        '      Regierungsbezirk Trier, Deutschland

        Dim iTmp As Integer
        ' Normalises a LATI or LONG value to a signed decimal with six places, or returns "" when
        ' it cannot be read or is out of range. Commas become dots, an N or E prefix is dropped
        ' and S or W becomes a minus sign. E.g. 'N50,135' gives '50.135000', 'W6.4' gives
        ' '-6.400000', and 'S95.5' gives "" because 95 > 90.
        Dim boError As Boolean

        'Check Latitude / Longitude input
        'prepare LATI or LONG
        'change , to .    N,S => + E,W => -

        sDat = sDat.Replace(",", ".").ToUpper

        ' cTyp picks the hemisphere letters and the limit: "A" takes N/S with a limit of 90, any
        ' other value takes E/W with a limit of 180.
        If cTyp = "A" Then '"A" = Latitude, "O" = Longitude
            If sDat.StartsWith("N") Then
                sDat = sDat.Substring(1)
            ElseIf sDat.StartsWith("S") Then
                sDat = sDat.Replace("S", "-")
            End If
        Else
            If sDat.StartsWith("E") Then
                sDat = sDat.Substring(1)
            ElseIf sDat.StartsWith("W") Then
                sDat = sDat.Replace("W", "-")
            End If
        End If
        sDat = TrimLatiLong(sDat)

        ' Only the whole-number part is checked; a part CInt cannot read, such as the empty part
        ' of '.5' or a bare '-', sets boError and empties the result.
        If sDat <> "" Then
            boError = False
            Dim sInt() As String = sDat.Split(".")
            Dim sInt2 As String = sInt(0)
            Try
                iTmp = Math.Abs(CInt(sInt2))
            Catch ex As Exception
                boError = True
            End Try

            ' A magnitude equal to the limit, e.g. 90 or -180, still passes.
            If iTmp > IIf(cTyp = "A", 90, 180) OrElse boError Then
                sDat = ""
            End If

        End If

        PrepLatiLong = sDat

    End Function ' PrepLatiLong

    '---------------------------------------------------------------------------------------------
    'prepare geo-infos
    Private Function TrimLatiLong(sDat As String) As String

        ' Pads or cuts the fraction to exactly six digits ('6.4' to '6.400000', '1.23456789' to
        ' '1.234567', cut without rounding). It appends '.0' when there is no dot, so '12' gives
        ' '12.0' and an empty string gives '.0'.
        Dim sTmp() As String = sDat.Split(".")
        TrimLatiLong = sDat
        If sTmp.Length = 2 Then
            If sTmp(1).Length <> 6 Then
                sTmp(1) = (sTmp(1) & "000000").Substring(0, 6)
                TrimLatiLong = Join(sTmp, ".")
            End If
        ElseIf sTmp.Length = 1 Then
            TrimLatiLong &= ".0"
        End If

    End Function 'TrimLatiLong

#End Region 'read places

#Region " --- read gedcom-records ------------------------------------------------------------"

    ''' <summary>
    ''' Reads the whole file once, collecting each record's lines in sBuff through BufferFill. When
    ''' the next level-0 line arrives, it trims, rewrites and joins the finished buffer, applies the
    ''' RESN and person-exclusion rules, and adds the joined text, xref and line number to the list
    ''' for the record's type. cRtyp holds the type of the buffered record and is set by FindRtyp
    ''' after each record. Reading stops at TRLR or when OFB.boGedErr is set, and the OFB record
    ''' counts are updated only when no error occurred.
    ''' </summary>
    Private Sub ReadGedIFNORSL()
        'S.a.: FAM / (HUSB, WIFE, CHIL)

        Dim sLine As String
        Dim sNam2 As String
        Dim sId As String = ""
        Dim sTagM As String = ""
        Dim sMerk As String = ""
        Dim iPos As Integer
        ' Code-word rewriting of the buffer runs only when both OFB.bSoCoNam and OFB.bSoCoTag are
        ' above zero.
        Dim boModCode As Boolean = OFB.bSoCoNam > 0 AndAlso OFB.bSoCoTag > 0

        Dim boEmZus As Boolean
        Dim boWriteBuffer As Boolean

        Dim sGed As String

        ' Reads the temporary file instead of the original when OFB.boFuNoList is set.
        sNam2 = CStr(IIf(OFB.boFuNoList, OFB.sTmpGedFile, OFB.sGedFile))
        ' boWriteBuffer stays False until the first I, F, N, O, R, S or L record, so unhandled
        ' records before it, such as the header, are not logged.
        boWriteBuffer = False

        '---------------------------------------------------------
        'Progress-Bar
        OFB.prbMain.Visible = iCntGedMax > 50000
        OFB.prbMain.Maximum = iCntGedMax
        OFB.prbMain.Value = 0

        OFB.aRecIds.Clear()

        oGedR = OFB.Base.FileOpen4Read(sNam2, boUtf8R)
        OFB.StatWrite(OFB.lMs(24))

        cRtyp = "X"
        oLogFile.WriteLine(Now() & ": " & OFB.lMs(22) & " - " & "Standard")
        ' The first line is seeded into sBuff(0) as the header record with type "H"; nBuff takes
        ' the line counter value that is stored with each record.
        sLine = oGedR.ReadLine.Trim
        iCntGed = 1 'wg. Fehler-Messages
        cRtyp = "H"
        xRef = ""
        sFrst = sLine
        sBuff(0) = sFrst
        nBuff = iCntGed
        iBuff = 1
        sLine = oGedR.ReadLine
        Do Until sLine Is Nothing
            sLine = sLine.TrimStart
            iCntGed += 1
            If iCntGed Mod 5000 = 0 Then
                OFB.WriteTss(OFB.lMb(31) & iCntGed.ToString("#,##0") & " (=> " & iCntGedMax.ToString("#,##0") & ")")
                OFB.prbMain.Value = Math.Min(iCntGed, OFB.prbMain.Maximum) 'Progress-Bar anzeigen
                Application.DoEvents()
            End If
            ' Lines shorter than three characters, or not shaped like a digit, a space and then @,
            ' _ or a capital letter, are logged with their line number and otherwise ignored; the
            ' heading is written only while no earlier message exists.
            If sLine.Length < 3 OrElse Not sLine Like "# [@_A-Z]*" Then
                If OFB.iLogG + OFB.kLogG = 0 Then
                    oLogFile.WriteLine(vbNewLine & OFB.lMs(28) & "-".PadRight(90, "-"))
                End If
                oLogFile.WriteLine(iCntGed & ": " & """" & sLine & """" & " -> " & OFB.lMb(38))
                OFB.iLogG += 1
            Else
                '0 @F1234@ FAM
                If sLine.StartsWith("0") Then 'Start GEDCOM-Record
                    sFrst = sLine

                    ' Takes the xref from the buffered header, e.g. for '0 @I323@ INDI' '@ ' sits
                    ' at 7 and Substring(2, 6) gives '@I323@'; headers without '@ ' at position 2
                    ' or later get an empty xref and are not added to OFB.aRecIds.
                    iPos = sBuff(0).IndexOf("@ ")
                    If iPos < 2 Then
                        xRef = "" 'Datensatz ohne Keynummer
                    Else
                        xRef = sBuff(0).Substring(2, iPos - 1)
                        OFB.aRecIds.Add(xRef)
                    End If

                    'Triming Age
                    If boAgeTrim Then
                        AgeTrim()
                    End If

                    'ModCodes-Text
                    If boModCode Then
                        BufferModCode()
                    End If

                    'general Buffer preperations
                    BufferMod()
                    ' An error set while modifying the buffer stops reading at once, and the OFB
                    ' counts at the end are then left as they were.
                    If OFB.boGedErr Then Exit Do
                    sGed = BufferJoin()

                    'Behandlung von 1 RESN detailliert
                    If boResnEli AndAlso "IFONSR".IndexOf(cRtyp) > -1 Then
                        ' If the record has a level-1 RESN and also contains any a1ResnEli text,
                        ' it is listed and dropped; records with a level-2 RESN but no level-1 one
                        ' go to Remove2Resn.
                        If sGed.IndexOf("1 RESN") > -1 Then
                            For i As Integer = 0 To a1ResnEli.Count - 1
                                If sGed.IndexOf(a1ResnEli(i)) > -1 Then

                                    Select Case cRtyp
                                        Case "I"
                                            a1ResnEliLst.Add(iCntGed - iBuff & ": " & xRef _
                                                             & " ->" & FindName())
                                            i1ResnEliI += 1
                                        Case "F"
                                            a1ResnEliLst.Add(iCntGed - iBuff & ": " & xRef)
                                            i1ResnEliF += 1
                                        Case "O"
                                            a1ResnEliLst.Add(iCntGed - iBuff & ": " & xRef)
                                            i1ResnEliO += 1
                                        Case "N"
                                            a1ResnEliLst.Add(iCntGed - iBuff & ": " & xRef)
                                            i1ResnEliN += 1
                                        Case "S"
                                            a1ResnEliLst.Add(iCntGed - iBuff & ": " & xRef)
                                            i1ResnEliS += 1
                                        Case Else
                                            a1ResnEliLst.Add(iCntGed - iBuff & ": " & xRef)
                                            i1ResnEliR += 1
                                    End Select

                                    ' Type "U" makes the Select below do nothing, so the record
                                    ' reaches no list.
                                    cRtyp = "U"
                                    Exit For
                                End If
                            Next

                        ElseIf sGed.IndexOf("2 RESN") > -1 Then
                            Remove2Resn(sGed)

                        End If
                    End If

                    Select Case cRtyp
                        Case "T" 'TRLR
                            Exit Do
                        Case "I" 'INDI
                            boWriteBuffer = True

                            boEmZus = True
                            ' An individual is dropped when boSkipEmptyName is set and it has no
                            ' level-1 NAME, or when CheckEliPers returns False; only the second
                            ' case is recorded in OFB.aIndiEli.
                            If boSkipEmptyName AndAlso sGed.IndexOf("1 NAME") < 0 Then
                                boEmZus = False
                            ElseIf OFB.boZusEliPers Then
                                boEmZus = CheckEliPers(sGed)
                                If Not boEmZus Then OFB.aIndiEli.Add(xRef)
                            End If
                            If Not boEmZus Then Exit Select

                            ' Record text, xref and line number go to three parallel lists at the
                            ' same index; every type below follows the same pattern.
                            aIndiRec.Add(sGed)
                            aIndiId.Add(xRef)
                            aIndiLn.Add(nBuff)

                        Case "F" 'FAM
                            boWriteBuffer = True

                            aFamRec.Add(sGed)
                            aFamId.Add(xRef)
                            aFamLn.Add(nBuff)

                        Case "N" 'NOTE
                            boWriteBuffer = True

                            ' A note holding 'NOTE ~' after its first character counts as locked:
                            ' with boResnNote it is listed and dropped, otherwise boDelResnNote
                            ' removes the '~' after every NOTE and the note is kept.
                            If boResnNote AndAlso sGed.IndexOf("NOTE ~") > 0 Then
                                'Sperrvermerk
                                a1ResnEliLst.Add(iCntGed - iBuff & ": " & xRef)
                                iResnEliN += 1
                                Exit Select
                            ElseIf boDelResnNote AndAlso sGed.IndexOf("NOTE ~") > 0 Then
                                'Sperrvermerk
                                sGed = sGed.Replace("NOTE ~", "NOTE ")
                            End If

                            aNoteRec.Add(sGed)
                            OFB.aNoteId.Add(xRef)
                            aNoteLn.Add(nBuff)

                        Case "O" 'OBJE
                            boWriteBuffer = True

                            aObjeRec.Add(sGed)
                            OFB.aObjeId.Add(xRef)
                            aObjeLn.Add(nBuff)

                        Case "R" 'REPO
                            boWriteBuffer = True

                            aRepoRec.Add(sGed)
                            OFB.aRepoId.Add(xRef)
                            aRepoLn.Add(nBuff)

                        Case "S" 'SOUR
                            boWriteBuffer = True

                            'Renumerierung
                            If OFB.boRenumSour Then
                                ' With OFB.boRenumSour the xref is replaced everywhere in the
                                ' record text and then used as the stored id.
                                sId = RenumSourId(xRef)
                                If sId <> xRef Then
                                    sGed = sGed.Replace(xRef, sId)
                                    xRef = sId
                                End If
                            End If

                            ' A source whose joined text ends with '@ SOUR', a header with nothing
                            ' after it, is not stored.
                            If sGed.EndsWith("@ SOUR") Then 'nur ID-Eintrag
                                Exit Select
                            End If

                            aSourRec.Add(sGed)
                            OFB.aSourId.Add(xRef)
                            aSourLn.Add(nBuff)

                        Case "L" '_LOC
                            boWriteBuffer = True

                            aLocRec.Add(sGed)
                            OFB.aLocId.Add(xRef)
                            aLocLn.Add(nBuff)

                        ' Records dropped above arrive here and are neither stored nor logged.
                        Case "U" 'übergang

                        Case Else

                            ' Unhandled record types are reported: level-0 lines with an xref, and
                            ' lines not starting with 0, go to SkipLogFile, while other level-0
                            ' records are tallied by AddNoAnalGedErr.
                            If boWriteBuffer Then
                                SplitTagMerkmal(sTagM, sMerk, sBuff(0))
                                If sTagM.StartsWith("0 @") Then
                                    sTagM = sTagM.Substring(0, 2) & sMerk
                                    SkipLogFile(sTagM, 0, "", "")
                                ElseIf sTagM.StartsWith("0") Then 'nicht analysierter Record
                                    AddNoAnalGedErr(sTagM)
                                Else
                                    SkipLogFile(sTagM, 0, "", "")
                                End If
                            End If

                    End Select

                    If OFB.boGedErr Then Exit Do
                    ' Sets the type of the record that now starts; the next level-0 line will
                    ' process it.
                    cRtyp = FindRtyp()

                Else
                    ' Lines below level 0 are appended to the current record buffer.
                    BufferFill(sLine)

                End If
            End If

            sLine = oGedR.ReadLine
        Loop
        oGedR.Close()

        '-----------------------------
        If Not OFB.boGedErr Then 're-actualisation of the variables
            '  nach dem ersten Lesevorgang setzen (Basis-GEDCOM-Datei)
            OFB.aRecIds.Sort()
            ' The counts are taken after the full pass, so they include only stored records, not
            ' dropped ones.
            OFB.iAnzP = aIndiRec.Count
            OFB.iAnzF = aFamRec.Count
            OFB.iAnzNr = aNoteRec.Count
            OFB.iAnzOr = aObjeRec.Count
            OFB.iAnzSr = aSourRec.Count
            OFB.iAnzRr = aRepoRec.Count
            OFB.iAnzLr = aLocRec.Count
        End If

    End Sub 'ReadGedIFNORSL

    ''' <summary>
    ''' Returns False, which excludes the individual, when a part found by SplitRec matches
    ''' OFB.sZusEliPers(0) and, if OFB.boSuch2 is set, that part also contains a match for
    ''' OFB.sZusEliPers(1); otherwise it returns True. SplitRec is called again on the remaining
    ''' text in sZz to walk over every occurrence.
    ''' </summary>
    Private Function CheckEliPers(sBuf As String) As Boolean

        Dim sNam As String = ""
        Dim sZy As String = ""
        Dim sZz As String = ""
        Dim sZ1 As String = ""
        Dim sNamu As String = ""
        Dim sZyu As String = ""
        Dim sZzu As String = ""
        Dim sZ1u As String = ""
        Dim sSuch As String = ""
        Dim sSuchs As String = ""
        Dim boZust As Boolean = False
        Dim boZustu As Boolean = False

        CheckEliPers = True

        'Splitten des 1. Zusatz-Events sNam-sZ1
        sSuch = "¤" & OFB.sZusEliPers(0)
        If OFB.boSuch2 Then sSuchs = "¤" & OFB.sZusEliPers(1)
        OFB.Base.SplitRec(sNam, sZy, sZz, sBuf, sSuch)
        sZ1 = sZz
        Do While sZy.Length > 0
            boZust = False
            ' With bZusEliPers(0) = 0 the text between the first and second ¤ of the found part
            ' must equal the search text exactly; any other value accepts every part SplitRec
            ' returns.
            If OFB.bZusEliPers(0) = 0 Then
                boZust = sSuch = "¤" & sZy.Split("¤")(1)
            Else
                boZust = True
            End If

            If boZust Then
                'Prüfen, ob 2. Bedingung vorhanden ist.
                If OFB.boSuch2 Then

                    'Splitten und Vergleichen des 2. Zusatz-Events sNam-sZ1
                    OFB.Base.SplitRec(sNamu, sZyu, sZzu, sZy, sSuchs)
                    sZ1u = sZzu
                    Do While sZyu.Length > 0
                        boZustu = False
                        If OFB.bZusEliPers(1) = 0 Then
                            boZustu = sSuchs = "¤" & sZyu.Split("¤")(1)
                        Else
                            boZustu = True
                        End If

                        If boZustu Then
                            CheckEliPers = Not boZustu
                            Exit Function
                        End If
                        sZ1u = sZzu
                        OFB.Base.SplitRec(sNamu, sZyu, sZzu, sZ1u, sSuchs)
                        sZ1u = sZzu
                    Loop

                Else

                    ' Without a second condition, the first match alone excludes the person.
                    CheckEliPers = Not boZust
                    Exit Do

                End If

            End If

            'Move Rest to Buffer
            sZ1 = sZz
            ' Continues with the text after the current part; once SplitRec returns an empty sZy,
            ' the loop ends with the default True.
            OFB.Base.SplitRec(sNam, sZy, sZz, sZ1, sSuch)
            sZ1 = sZz
        Loop

    End Function 'CheckEliPers
#End Region 'Records einlesen

    Private Sub AddNoAnalGedErr(sTxt As String)

        Dim i As Integer
        Dim j As Integer

        ' The skip check uses the text after the last dot, or the whole text when there is no dot,
        ' since LastIndexOf then returns -1.
        j = 1 + sTxt.LastIndexOf(".")
        Dim sTmp As String = sTxt.Substring(j)

        ' A repeated tag raises the count at its existing index instead of adding a new line.
        i = aNoAnalList.IndexOf(sTxt)
        'Prüfen TagSkip.
        If aTagSkip.IndexOf(sTmp) < 0 AndAlso Not Tag_Skip(sTmp) Then
            If i > -1 Then
                aNoAnalAnz(i) += 1
            Else
                aNoAnalList.Add(sTxt)
                aNoAnalAnz.Add(1)
            End If
        End If

    End Sub 'AddNoAnalGedErr

    Private Sub WriteAnalGedErr()

        Dim sLine As String

        If aNoAnalList.Count > 0 Then 'Fehlerliste, wenn Einträge vorhanden.
            ' Both lists go to SortData_AL_AL, so index i must still pair a tag with its count.
            OFB.Base.SortData_AL_AL(aNoAnalList, aNoAnalAnz)
            oLogFile.WriteLine(vbNewLine & "*** " & OFB.lMs(75) & vbNewLine _
                & "-".PadRight(38, "-"))
            For i As Integer = 0 To aNoAnalList.Count - 1
                ' The count is padded to five characters, e.g. a tag seen twelve times prints as '
                ' 12x  0 XYZ'.
                sLine = aNoAnalAnz(i).ToString.PadLeft(5, " ") & "x  " & aNoAnalList(i)
                oLogFile.WriteLine(sLine)
            Next

        End If

    End Sub 'WriteAnalGedErr

#End Region 'read gedcom-records

#End Region 'management of GEDCOM-Records

#End Region 'class methods

End Class
