' Loads a profile of key=value settings that decide which custom GEDCOM tags stand for burial
' place, residence, married name, occupation, christening and associations, then reads a GEDCOM
' file in two passes. The first pass (ReadNORSLrecData) stores note and source texts and collects
' the xrefs of INDI and FAM records, which sets the sizes of the per-record arrays. The second
' pass (ReadGedData) buffers each level-0 record in sBuff and dispatches it; individuals are
' processed at once, families are stored and processed afterwards by GetRecDataF. The GetSubLvl*
' helpers walk one record's buffered lines by level through the shared index iB and fill
' sDaI/sDaF, the event and association arrays and the extra and output column texts. ReadGxpdData
' must run before GetGedData, and everything is reported to the _lst.log file.
Imports System.IO
Imports System.Text
Imports GedcomList.GedList

Partial Public Class GedEin

#Region "Deklarationen"

#Region "Variable"
    ''' <summary>
    ''' Shared so that the shared LogWrite can report the same path; GetGedData builds it as the
    ''' folder and base name of sDatFile plus "_lst.log".
    ''' </summary>
    Public Shared sLogFile As String = ""
    ''' <summary>
    ''' Counts every opening of the GEDCOM file for the status text; ReadNORSLrecData and
    ''' ReadGedData each add one, and it is not reset between runs.
    ''' </summary>
    Private iGedRead As Integer = 0


    ' GedComList Variablen
    Private Const sTc As String = ", "
    ''' <summary>
    ''' Separator texts: sTc (comma plus blank) is what BuildPlac looks for when it normalises
    ''' commas, and sTs1 splits the stored FAMC entries in Build_sFamC_Idx.
    ''' </summary>
    Private Const sTs As String = "; "
    Public Const sTs1 As Char = ";"c
    ''' <summary>
    ''' Joins the lines of a buffered record into one string and separates multiple values in every
    ''' collected text; ReadNORSLrecData stops the run when a file line contains this character,
    ''' because such a line would break every later Split.
    ''' </summary>
    Private Const sBr0 As Char = "¤"c

    '   INDI Reccord
    Private iBuff As Integer = 0
    ''' <summary>
    ''' Upper bound of sBuff; FindRtyp sets it back to 30 for each record and the append code adds
    ''' 30 whenever the buffer is full.
    ''' </summary>
    Private iMaxBuf As Integer = 30
    ''' <summary>
    ''' Lines of the record being read: index 0 is its level-0 line and 1 to iBuff-1 are its
    ''' sub-lines.
    ''' </summary>
    Private sBuff(iMaxBuf) As String
    ''' <summary>
    ''' Value of the line counter iCntGed when the current record's level-0 line was read;
    ''' GetRecDataF uses it to rebuild file line numbers for the log.
    ''' </summary>
    Private nBuff As Integer
    ''' <summary>
    ''' One-letter record type from FindRtyp (I, F, O, S, N, R, L, T, X, D, with H for the first
    ''' line); RemoveResn turns it into X so that the dispatch skips the record.
    ''' </summary>
    Private cRtyp As Char
    Private sRtyp As String
    Private sFrst As String
    Private xRef As String

    ''' <summary>
    ''' Shared by both passes and by k(); each pass opens a new reader and closes it on every exit
    ''' path.
    ''' </summary>
    Private oFiR As StreamReader
    Public Shared oLogFile As StreamWriter

    ''' <summary>
    ''' One row per profile setting: row 0 txtOccu1, 1 rdbChr, 2 txtBueOrt, 3 txtLebOrt, 4 and 5
    ''' txtRela, 6 txtMarNam; column 0 is the owning tag line, column 1 the sub-tag line and column
    ''' 2 the value to compare.
    ''' </summary>
    Private sTagDef(6, 2) As String     ' Tag-Definitionen für Write
    ''' <summary>
    ''' Method per sTagDef row, taken as 1 + the position of the first "1" in the group string; 0
    ''' means no method chosen, so no tag definition is filled.
    ''' </summary>
    Private bGedMeth(6) As Int32


    Private ReadOnly iAktJahr As Integer = Year(Now)
    ''' <summary>
    ''' Lookup tables filled by Base.GetDateTexte in ReadGedData; Build2_1Date searches sDatVG and
    ''' sMonG with Array.BinarySearch and reads bDatVG and bMonG at the found position plus one.
    ''' </summary>
    Private sMonG() As String      'deutsche Monatsbezeichnung
    Private sDatVG() As String     'deutsch Datumsbezeichnung (Vergangen.)
    Private bMonG() As Int32
    Private bDatVG() As Int32
    Private iDatV2And() As Int32
    Private iDatV2To() As Int32


    ''' <summary>
    ''' Set from sGedFiNaO by GetGedData; both passes read this file.
    ''' </summary>
    Private sGedFile As String          ' Pfad des read Datei

    '   Tags<=>Merkmale Variable
    Private P100 As Int32
    ''' <summary>
    ''' Growth steps for the per-individual (P100) and per-family or event (E100) arrays, chosen in
    ''' ReadGedData from the first-pass counts so that large files trigger fewer ReDim Preserve
    ''' copies.
    ''' </summary>
    Private E100 As Int32

    ''' <summary>
    ''' Number of comma parts a place keeps, taken from nudOptPlac; 0 keeps all parts and 1 cuts at
    ''' the first comma (BuildPlac).
    ''' </summary>
    Private iPlacKomma As Integer        'Plac reduzieren auf n-te Komma

    Private idxFamDat(1) As Int32
    Private sIdxFamDatC As String
    ''' <summary>
    ''' Copy of chkTaufeErs; when set, CombineBCDB fills an empty date, place or source of event
    ''' type 0 or 2 from event type 1 or 3.
    ''' </summary>
    Private boBirTau As Boolean

    ''' <summary>
    ''' Two-row link tables: row 0 holds the owning record index (iRecId or iRecFd), row 1 an event
    ''' id or text. Only the last dimension can grow with ReDim Preserve in VB, so the record index
    ''' is the second dimension; iRec* is the number of entries used and iMax* the current upper
    ''' bound.
    ''' </summary>
    Private iEvnI(1, 0) As Int32
    Private iEvnF(1, 0) As Int32
    Private sBezE(0, 0) As String
    ''' <summary>
    ''' Shared together with iRecBezE; GetSubLvlAssoI fills it with individual index and _EVN id
    ''' pairs in association method 3.
    ''' </summary>
    Public Shared iBezE(1, 0) As Int32
    Private iAssI(1, 0) As Int32
    Private iAssF(1, 0) As Int32
    Private sAssI(1, 0) As String
    Private sAssF(1, 0) As String
    Private iRecEvnI As Integer
    Private iMaxEvnI As Integer
    Private iRecEvnF As Integer
    Private iMaxEvnF As Integer
    Private iMaxBezE As Integer
    Public Shared iRecBezE As Integer
    Private iRecAssI As Integer
    Private iMaxAssI As Integer
    Private iRecAssF As Integer
    Private iMaxAssF As Integer

    ''' <summary>
    ''' Upper bounds of sNoR and sSoR; InitGedData2 starts them at 5 and PrepRecNoteData /
    ''' PrepRecSourData grow them by 200.
    ''' </summary>
    Private iMaxNr As Integer
    Private iMaxSr As Integer

    '****   buffer Indi/Famil Listen
    Private aInR As New ArrayList
    ''' <summary>
    ''' Xrefs of the INDI and FAM records in file order, gathered by the first pass; ReadGedData
    ''' sorts clones of them so that these lists keep file order.
    ''' </summary>
    Private aFaR As New ArrayList

    '-----   1 Element
    Private i1Elt As Integer

    '-----   Familien
    Private Const iMaxFP As Byte = 20   ' iMaxFP + 1 Array Elemente
    ''' <summary>
    ''' Histogram printed by GetGedData at indexes 0 to iMaxFP, where the last entry is labelled
    ''' "&gt;=".
    ''' </summary>
    Private iFamPers(iMaxFP) As Integer
    ''' <summary>
    ''' Parallel lists, one entry per family record of the second pass: joined lines, xref and the
    ''' line count at the record start; GetRecDataF reads them back by the same index.
    ''' </summary>
    Private aFamRec As New ArrayList
    Private aFamId As New ArrayList
    Private aFamLn As New ArrayList       ' Zeilen Längen Index

    'Printliste Variable
    Private aDateListTxt As New ArrayList
    ''' <summary>
    ''' Number of free-text dates found, which sets whether the date list and its count are written.
    ''' </summary>
    Private iDateListTxt As Integer

    '-----   Resn Eliminierung Gedcom-Ebene 1
    Private a1ResnEliLst As New ArrayList
    ''' <summary>
    ''' Parallel lists: distinct unrecognised level-0 lines and how often each occurred, written by
    ''' WriteAnalGedErr.
    ''' </summary>
    Private aNoAnalList As New ArrayList
    Private aNoAnalAnz As New ArrayList

    '-----   Select zusätzliche Daten
    Private sZusSelI(3, 3) As String
    ''' <summary>
    ''' Four extra selections (txtAddT1 to txtAddT4) per record kind; the columns hold the level-1
    ''' tag line, the level-2 tag line, the level-3 tag line and the TYPE text to compare.
    ''' </summary>
    Private sZusSelF(3, 3) As String
    Private boZusSelI As Boolean
    Private boZusSelF As Boolean
    ''' <summary>
    ''' Per selection: column 0 is True when the level-1 tag is neither EVEN nor FACT, so no TYPE
    ''' text has to match; column 1 is True when a level-2 tag is set.
    ''' </summary>
    Private boZusSelET(3, 1) As Boolean     'complete EVEN/FACT
    ''' <summary>
    ''' Texts collected per extra selection for the current family, several hits joined with sBr0.
    ''' </summary>
    Private sZusF(7)

    '-----   Output Variable
    Private sOutSelI(9, 3) As String
    ''' <summary>
    ''' Up to ten output columns (txtOutT1 to txtOutT10) with the same four tag columns as the extra
    ''' selections; the level-1 column is compared with Like, so "1 *" fits any level-1 tag.
    ''' </summary>
    Private sOutSelF(9, 3) As String
    Private boOutSel1AllI(9) As String  'Field 1 of group 1 satifies: 1 *
    Private boOutSel1AllF(9) As String
    Private boOutSelI As Boolean
    Private boOutSelF As Boolean
    Private boOutSelET(9, 1) As Boolean     'complete EVEN/FACT
    ''' <summary>
    ''' True for a tag-based column (column code "00" with a positive kind); otherwise the column's
    ''' code is kept in iOutSelStd.
    ''' </summary>
    Private boOutSelIF(9) As Boolean          'Zahl oder Märkmal Individual/Familiy
    Private boOutSelFC(9) As Boolean          'constant 3 zu 1 Mann/Frau
    Private iOutSelStd(9) As Int32            'Ausgaben ist Standard and idx = Spalten Typ
    Private boOutSelStd As Boolean            'sObj() is standard
    ''' <summary>
    ''' Texts collected per output column for the current family, joined with sBr0.
    ''' </summary>
    Private sOutF(9)
    ''' <summary>
    ''' Normalised "yyyy.mm.dd" dates per individual event type 0 to 3, written by BuildDateEP; only
    ''' the first accepted date of a type is kept while it still holds sDat0.
    ''' </summary>
    Private sDatBCDB(3) As String

    ''' <summary>
    ''' Word lists wrapped in semicolons so that GetRelChil2HusbWife can match whole words by
    ''' searching for ";word;"; for example "foster" becomes ";foster;", which only sFosterO holds.
    ''' </summary>
    Private ReadOnly sBirthO As String = ";birth;biological;biologisch;natural;natürlich;geburt;leiblich;ehelich;"
    Private ReadOnly sUncertainO As String = ";?;uncertain;unknown;unbekannt;unsicher;"
    Private ReadOnly sAdoptedO As String = ";adopted;adoptiert;"
    Private ReadOnly sFosterO As String = ";foster;pflege;"
    ''' <summary>
    ''' Working lists: the built-in list plus any words from the txtElKiBez setting; TransDataPro
    ''' sets them only when it handles that key.
    ''' </summary>
    Private sBirth As String
    Private sUncertain As String
    Private sAdopted As String
    Private sFoster As String
    ''' <summary>
    ''' Up to ten FAMC links of the current individual; rows: 0 slot number, 1 family xref, 2 and 3
    ''' relation text for husband and wife, 4 combined code, 5 and 6 single codes from
    ''' GetRelChil2HusbWife, where 9 means not stated.
    ''' </summary>
    Private sFamC(6, 9) As String
    Private iFamC As Int32 = 0
    Private sHF As String      ' Vater/Mutter Codes circa 00;01;10;11;09;19
    Private sHE As String      ' Vater/Mutter Code Zahlen 0 oder 01 with Elterntausch oder 0
    ''' <summary>
    ''' Each digit stands for a relation code of GetRelChil2HusbWife (1 uncertain, 2 adopted, 3
    ''' foster, 4 other) and is present only when its flag is set.
    ''' </summary>
    Private sNE As String      ' NebenEltern codes     circa 1234
    Private cHF As Char      ' Vater als REcord ID einsetzen circa 0 oder 1 if 1=Column und 0 Cell

    'Gedcom Profil Definition
    Private boGedDef(6) As Boolean
    'ASSO Definitonen
    Private boAssoDef(2) As Boolean
    ''' <summary>
    ''' Digit flags of the grp* profile settings, one per digit; TransDataPro fills them when the
    ''' matching boGedDef group is enabled.
    ''' </summary>
    Private boBuOrDef(4) As Boolean
    Private boLeOrDef(5) As Boolean
    Private boMaNaDef(4) As Boolean
    Private boOccuDef(2) As Boolean
    Private boDsSpDef(4) As Boolean     'ergl. Death Reason Variable
    Private sAssoDef As String
    Private sBuOrDef As String
    Private sLeOrDef As String
    Private sMaNaDef As String
    Private sOccuDef As String
    Private sDsSpDefT As String
    Private sDsSpDefA As String
    Private sAssoKiEl(3) As String      ' ASSO KinderElternteil Bezeichnung leiblich .. adoptiert.. is being used

    Private boSep_sFamC As String = CStr(True)


#End Region

#End Region

#Region "GxpdData lesen"
    ''' <summary>
    ''' Reads the profile file line by line, skipping empty lines and lines starting with "//",
    ''' splits each at "=" and passes name and value to Gein.TransDataPro. Returns False for an
    ''' empty file, for a file without a grpSpezDef line, or when the helper program is needed but
    ''' missing; otherwise True.
    ''' </summary>
    Public Function ReadGxpdData() As Boolean
        Dim sRdLin As String

        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim sBuOr As String = "00000"
        Dim sBuf As String
        Dim boGrpSpezDef As Boolean = False
        ' Decided before the file is read, because the helper program started below may change the
        ' file.
        Dim boGxpdOld As Boolean = Base.IsLastSaveOlderThan(360, sGxpdFiNa)

        GedList.cmdEditLog.Enabled = False
        ' All definitions are reset first, so settings that the file does not contain stay empty
        ' or False.
        InitGedProfData1()

        oFiR = New StreamReader(sGxpdFiNa, Encoding.Default)
        GedList.WriteTss("")

        ' The first line carries the profile's version as its last blank-separated word.
        sBuf = oFiR.ReadLine
        If sBuf Is Nothing Then
            MessageBox.Show(Base.InsDat(lMb(20), "gxpd"), Base.InsDat(lMb(17), "gxpd"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            oFiR.Close()
            Return False
        Else
            ' Plain string comparison of that word padded to six characters, not a numeric one: a
            ' version "3.1.9" gives "3.1.9 " < "3.2.0b", so txtElKiBez values of such files are
            ' passed through CheckKorrElKiBez.
            Dim boGxpdBweUndRes As Boolean = "3.2.0b" > sBuf.Substring(1 + sBuf.LastIndexOf(" ")).PadRight(6)
            ' True when the version text compares lower than "3.3.1 "; such files get their
            ' txtBueOrt entries adjusted below and also start the helper program.
            Dim bo331AndLater As Boolean = "3.3.1 " > sBuf.Substring(1 + sBuf.LastIndexOf(" ")).PadRight(6)

            Do While Not sBuf Is Nothing
                If sBuf.Length > 0 AndAlso Not sBuf.StartsWith("//") Then
                    s1 = ""
                    s2 = ""
                    Base.SplitNameText(s1, s2, sBuf, "="c)
                    ' Only the presence of this key matters here; without it the function returns
                    ' False after reading the whole file.
                    If s1 = "grpSpezDef" Then boGrpSpezDef = True
                    If boGxpdBweUndRes AndAlso s1 = "txtElKiBez" Then CheckKorrElKiBez(s2)
                    If bo331AndLater Then
                        ' grpBueOrtMeth has to come before txtBueOrt in the file; otherwise the
                        ' default "00000" is used and every entry from index 2 on is replaced.
                        If s1 = "grpBueOrtMeth" Then
                            sBuOr = s2
                        ElseIf s1 = "txtBueOrt" Then
                            Dim va() As String = s2.Split(";"c)
                            For z = 2 To va.Length - 1
                                ' Entries from index 2 on are set to "Heimatort" when the matching
                                ' digit is "0" or missing; with sBuOr = "00100" and five entries,
                                ' entries 3 and 4 are replaced and entry 2 is kept.
                                If z >= sBuOr.Length OrElse sBuOr(z) = "0" Then va(z) = "Heimatort"
                            Next
                            s2 = Join(va, ";")
                        End If
                    End If
                    ' Keys are handled in file order, and TransDataPro's txt* branches read
                    ' boGedDef and bGedMeth set by earlier grp* keys, so grpSpezDef and each grp*
                    ' line must precede their txt* line.
                    If s1 <> "" Then Gein.TransDataPro(s1, s2)
                End If
                sBuf = oFiR.ReadLine
            Loop
            oFiR.Close()
            If boGrpSpezDef = False Then
                Return boGrpSpezDef
            End If

            ' Write time of the profile, stored for later comparison by other code.
            dGxpdFileTime = File.GetLastWriteTime(sGxpdFiNa)
            GedList.WriteTss(Base.InsDat(lMs(2), "gxpd"))

            ' For old profiles the helper program is started with the quoted profile path, the
            ' application folder and "/o", and WaitForExit blocks until it ends before the list is
            ' refreshed.
            If boGxpdOld OrElse bo331AndLater Then
                Dim sProcPfa As String = "\BRITETIX-GedcomProfil.exe"
                Dim sProcFn As String = sAppDir & sProcPfa
                Dim sProcFullPathName As String = ""
                Dim sPara As String
                Dim myProcess As Process
                If File.Exists(sProcFn) Then sProcFullPathName = sProcFn
                If sProcFullPathName.Length > 0 Then
                    myProcess = New Process
                    sPara = """" & sGxpdFiNa & """,""" & sAppDir & "\\"""
                    myProcess.StartInfo.FileName = sProcFullPathName
                    myProcess.StartInfo.Arguments = sPara & ",/o"
                    myProcess.Start()
                    myProcess.WaitForExit()
                Else
                    ' Without the helper program the user gets a warning naming program, profile
                    ' and folder, and the function returns False although the settings were
                    ' already applied.
                    sRdLin = Base.InsDat(lMs(37), sProcPfa.Substring(1), sGxpdFiNa, sAppDir)
                    MessageBox.Show(sRdLin, Base.InsDat(lMb(21), "gxpd"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
            End If
            GedList.Refresh()
            Return True
        End If

    End Function

    ''' <summary>
    ''' Lower-cases the setting, splits it at sBr0 into its groups and lets Base.ReduceMultiElKiBez
    ''' work on each group against all built-in relation words; the groups are joined again into
    ''' sDat.
    ''' </summary>
    Private Sub CheckKorrElKiBez(ByRef sDat As String)
        Dim i As Integer
        Dim s1 As String = sBirthO & sUncertainO & sAdoptedO & sFosterO
        ' Each list starts and ends with ";", so the joins produce ";;": "...;ehelich;" & ";?;..."
        ' becomes "...;ehelich;?;..." after the Replace.
        s1 = s1.Replace(";;", ";")

        Dim sKibe() As String

        sKibe = sDat.ToLower.Split(sBr0)

        For i = 0 To sKibe.Length - 1
            Base.ReduceMultiElKiBez(s1, sKibe(i))
        Next
        sDat = Join(sKibe, sBr0)

    End Sub

    ''' <summary>
    ''' Clears the tag definitions, methods and group flags before a profile is read, so that a
    ''' later profile without some keys does not inherit values of an earlier one.
    ''' </summary>
    Private Sub InitGedProfData1()
        Dim i1 As Int32
        Dim i2 As Int32

        For i1 = 0 To 6
            For i2 = 0 To 2
                sTagDef(i1, i2) = ""
            Next
            bGedMeth(i1) = 0
        Next

        For i1 = 0 To 6
            boGedDef(i1) = False
        Next

        boAssoDef(0) = False
        boAssoDef(1) = False
        boAssoDef(2) = False

        For i1 = 0 To 4
            boBuOrDef(i1) = False
            boLeOrDef(i1) = False
            boMaNaDef(i1) = False
            boDsSpDef(i1) = False
        Next

        boLeOrDef(5) = False

        sAssoDef = ""
        sBuOrDef = ""
        sLeOrDef = ""
        sMaNaDef = ""
        sOccuDef = ""
        sDsSpDefT = ""
        sDsSpDefA = ""

        For i1 = 0 To 3
            sAssoKiEl(i1) = ""
        Next
    End Sub

    ''' <summary>
    ''' Applies one profile key. grp* keys are digit strings padded with "0": each digit sets a
    ''' flag, and the method is 1 + the position of the first "1", so "00100" gives method 3 and
    ''' "00000" gives 0. txt* keys are ";"-lists padded with extra ";" so every index read below
    ''' exists; they fill sTagDef for the chosen method.
    ''' </summary>
    Public Sub TransDataPro(ByVal t As String, ByVal u As String)
        ' Verarbeite den Part aus Gxpd Grp* und txt*
        '    Angabe ob Attribute definiert sind
        Dim i5 As Int32
        Dim sTmp() As String

        Select Case t
            ' Seven digits switch the groups on: 0 relations, 1 txtBueOrt, 2 txtLebOrt, 3
            ' txtMarNam, 4 txtOccu1, 6 txtElKiBez; a shorter value counts as "0" for the missing
            ' digits.
            Case "grpSpezDef"
                u = u.PadRight(7, "0"c)
                For i5 = 0 To 6
                    boGedDef(i5) = u(i5) = "1"c
                Next

            Case "grpBueOrtMeth"
                u = u.PadRight(5, "0"c)
                If boGedDef(1) Then

                    For i5 = 0 To 4
                        boBuOrDef(i5) = u(i5) = "1"c
                    Next
                    bGedMeth(2) = 1 + u.IndexOf("1")
                End If

            Case "txtBueOrt"
                ' Appending ";;;;" guarantees at least five entries: "BURI;" splits into six.
                sTmp = (u & ";;;;").Split(";"c)
                If boGedDef(1) Then
                    ' Method 1 takes entry 0 as a level-1 tag, method 2 entry 1 as level-1 tag
                    ' with a 2 PLAC line, method 3 a 2 PLAC line with entry 2 as the value,
                    ' methods 4 and 5 a 2 TYPE line with entry 3 or 4 as the type text.
                    Select Case bGedMeth(2)
                        Case 1  ' BUC..
                            sTagDef(2, 0) = "1 " & sTmp(0)
                            sTagDef(2, 1) = ""

                        Case 2  ' .., 1 PLAC ..
                            sTagDef(2, 0) = "1 " & sTmp(1)
                            sTagDef(2, 1) = "2 PLAC"

                        Case 3  ' .., 2 PLAC ..
                            sTagDef(2, 0) = ""
                            sTagDef(2, 1) = "2 PLAC"
                            sTagDef(2, 2) = sTmp(2)

                        Case 4  ' .., 2 TYPE ..
                            sTagDef(2, 0) = ""
                            sTagDef(2, 1) = "2 TYPE " & sTmp(3)
                            sTagDef(2, 2) = sTmp(3)

                        Case 5  ' .., 2 TYPE ..
                            sTagDef(2, 0) = ""
                            sTagDef(2, 1) = "2 TYPE " & sTmp(4)
                            sTagDef(2, 2) = sTmp(4)

                    End Select
                End If

            Case "grpLebOrtMeth"
                u = u.PadRight(6, "0"c)
                If boGedDef(2) Then
                    For i5 = 0 To 5
                        boLeOrDef(i5) = u(i5) = "1"c
                    Next
                    bGedMeth(3) = 1 + u.IndexOf("1")
                End If

            Case "txtLebOrt"
                sTmp = (u & ";;;;").Split(";"c)
                If boGedDef(2) Then
                    Select Case bGedMeth(3)
                        Case 1  ' BUC..
                            sTagDef(3, 0) = "1 " & sTmp(0)
                            sTagDef(3, 1) = ""

                        Case 2  ' .., 2 PLAC ..
                            sTagDef(3, 0) = "1 " & sTmp(1)
                            sTagDef(3, 1) = "2 PLAC"

                        Case 3  ' .., 2 PLAC ..
                            sTagDef(3, 0) = ""
                            sTagDef(3, 1) = "2 PLAC"
                            sTagDef(3, 2) = sTmp(2)

                        Case 4  ' .., 2 TYPE ..
                            sTagDef(3, 0) = ""
                            sTagDef(3, 1) = "2 TYPE " & sTmp(3)
                            sTagDef(3, 2) = sTmp(3)

                        Case 5  ' .., 2 TYPE ..
                            sTagDef(3, 0) = ""
                            sTagDef(3, 1) = "2 TYPE " & sTmp(4)
                            sTagDef(3, 2) = sTmp(4)

                        Case 6  ' RESI, .., 2 PLAC ..
                            sTagDef(3, 0) = ""
                            sTagDef(3, 1) = "2 PLAC"

                    End Select
                    ' A method-2 definition naming RESI is turned into method 6 with no own tag,
                    ' so "1 RESI" with "2 PLAC" is handled by the residence branch; for example
                    ' txtLebOrt ";RESI" with grpLebOrtMeth "01" ends as method 6.
                    If bGedMeth(3) = 2 AndAlso sTagDef(3, 0) = "1 RESI" Then
                        bGedMeth(3) = 6
                        sTagDef(3, 0) = ""
                    End If
                End If

            Case "grpMarNamMeth"
                u = u.PadRight(5, "0"c)
                If boGedDef(3) Then
                    For i5 = 0 To 4
                        boMaNaDef(i5) = u(i5) = "1"c
                    Next
                    bGedMeth(6) = 1 + u.IndexOf("1")
                End If

            Case "txtMarNam"
                sTmp = (u & ";;;").Split(";"c)
                If boGedDef(3) Then
                    ' Method 2 differs from the other rows: entry 1 becomes a level-2 tag line,
                    ' not a level-1 one.
                    Select Case bGedMeth(6)
                        Case 1
                            sTagDef(6, 0) = "1 " & sTmp(0)
                            sTagDef(6, 1) = ""

                        Case 2
                            sTagDef(6, 0) = "2 " & sTmp(1)
                            sTagDef(6, 1) = ""

                        Case 3
                            sTagDef(6, 0) = ""
                            sTagDef(6, 1) = "2 TYPE " & sTmp(2)
                            sTagDef(6, 2) = sTmp(2)

                        Case 4
                            sTagDef(6, 0) = ""
                            sTagDef(6, 1) = "2 TYPE " & sTmp(3)
                            sTagDef(6, 2) = sTmp(3)

                    End Select
                End If

            Case "grpOccuMeth1"
                u = u.PadRight(3, "0"c)
                If boGedDef(4) Then
                    For i5 = 0 To 2
                        boOccuDef(i5) = u(i5) = "1"c
                    Next
                    bGedMeth(0) = 1 + u.IndexOf("1")
                End If

            Case "txtOccu1"
                sTmp = (u & ";").Split(";"c)
                If boGedDef(4) Then
                    Select Case bGedMeth(0)
                        Case 1  ' 2 TYPE
                            sTagDef(0, 0) = ""
                            sTagDef(0, 1) = "2 TYPE " & sTmp(0)
                            sTagDef(0, 2) = sTmp(0)

                        Case 2  ' OCCU, 2 PLAC
                            sTagDef(0, 0) = ""
                            sTagDef(0, 1) = "2 PLAC"

                        Case 3  ' 2 TYPE
                            sTagDef(0, 0) = ""
                            ' Method 3 uses the second entry as type text and falls back to the
                            ' first when the second is empty; "Beruf;" gives "2 TYPE Beruf".
                            sTagDef(0, 1) = "2 TYPE " & IIf(sTmp(1) = "", sTmp(0), sTmp(1))
                            sTagDef(0, 2) = IIf(sTmp(1) = "", sTmp(0), sTmp(1))

                    End Select
                Else
                    ' Occupation is the one group with a default: without the group the plain "1
                    ' OCCU" tag with method 4 is used, but only when a txtOccu1 line is present.
                    sTagDef(0, 0) = "1 OCCU"
                    sTagDef(0, 1) = ""
                    bGedMeth(0) = 4         '   Default wenn nicht definiert
                End If

            Case "rdbChr"
                ' An empty value is padded to "1", so christening alone (CHR) is the default; "XX"
                ' fills the slot of the tag that is not used.
                u = u.PadRight(1, "1"c)
                Select Case u
                    Case "0"
                        sTagDef(1, 0) = "XX"
                        sTagDef(1, 1) = "1 BAPM"
                        bGedMeth(1) = 2
                    Case "1"
                        sTagDef(1, 0) = "1 CHR"
                        sTagDef(1, 1) = "XX"
                        bGedMeth(1) = 1
                    Case "2"
                        sTagDef(1, 0) = "1 CHR"
                        sTagDef(1, 1) = "1 BAPM"
                        bGedMeth(1) = 3
                End Select

            Case "grpRelaMeth"
                u = u.PadRight(4, "0"c)
                If boGedDef(0) Then
                    For i5 = 0 To 2
                        boAssoDef(i5) = u(i5) = "1"c
                    Next
                    ' The fourth digit switches ALIA handling and is stored apart from the three
                    ' association digits.
                    boAliaDef = u(3) = "1"c
                End If

            Case "txtRela"
                If boGedDef(0) Then
                    sAssoDef = u

                    ' The ALIA setting fills row 4 first, and a set first association digit writes
                    ' the same values again, so the result is the same in that case.
                    If GedList.chkAsso.Checked AndAlso boAliaDef Then
                        sTagDef(4, 0) = "1 ASSO"
                        sTagDef(4, 1) = "2" & sRelaRole
                        bGedMeth(4) = 1
                    End If

                    ' The first set digit wins: digit 0 fills rows 4 and 5 (ASSO on levels 1 and
                    ' 2), digit 1 a custom level-2 tag with "3 TYPE", digit 2 a level-1 ASSO
                    ' without role line (method 3, handled through _EVN links).
                    If boAssoDef(0) Then  ' Level 1 survey
                        sTagDef(4, 0) = "1 ASSO"
                        sTagDef(4, 1) = "2" & sRelaRole
                        bGedMeth(4) = 1
                        sTagDef(5, 0) = "2 ASSO"
                        sTagDef(5, 1) = "3" & sRelaRole
                        bGedMeth(5) = 1
                    ElseIf boAssoDef(1) Then
                        sTagDef(5, 0) = "2 " & sAssoDef
                        sTagDef(5, 1) = "3 TYPE"
                        bGedMeth(5) = 2
                    ElseIf boAssoDef(2) Then
                        sTagDef(4, 0) = "1 ASSO"
                        sTagDef(4, 1) = ""
                        bGedMeth(4) = 3
                    End If

                End If
                ' Runs even when the group is switched off; the tag is the custom one only for
                ' method 2, otherwise "ASSO".
                bAssoMeth = Math.Max(bGedMeth(4), bGedMeth(5))
                sAssoTag = IIf(bAssoMeth = 2, sAssoDef, "ASSO")

            ' Both keys are accepted and have no effect here.
            Case "grpDsSpMeth"

            Case "txtDsSp"

            Case "txtElKiBez"
                ' Four groups separated by sBr0: 0 adopted, 1 birth, 2 uncertain, 3 foster; "¤¤¤"
                ' is appended so that four entries always exist.
                sTmp = (u & "¤¤¤").Split(sBr0)
                If boGedDef(6) Then
                    For i5 = 0 To 3
                        sAssoKiEl(i5) = sTmp(i5)
                    Next
                    ' Extra words count only when the group is longer than two characters; outer
                    ' ";" are trimmed and one ";" is appended, so ";eigen;" turns sBirthO into
                    ' "...;ehelich;eigen;" and keeps the ";word;" format.
                    sBirth = sBirthO & IIf(sAssoKiEl(1).Length > 2, sAssoKiEl(1).Trim(sTs1) & sTs1, "")

                    sUncertain = sUncertainO & IIf(sAssoKiEl(2).Length > 2, sAssoKiEl(2).Trim(sTs1) & sTs1, "")

                    sAdopted = sAdoptedO & IIf(sAssoKiEl(0).Length > 2, sAssoKiEl(0).Trim(sTs1) & sTs1, "")

                    sFoster = sFosterO & IIf(sAssoKiEl(3).Length > 2, sAssoKiEl(3).Trim(sTs1) & sTs1, "")
                Else
                    sBirth = sBirthO
                    sUncertain = sUncertainO
                    sAdopted = sAdoptedO
                    sFoster = sFosterO
                End If

        End Select
    End Sub
#End Region

#Region "GetGedData - Read INDI FAM "
    ''' <summary>
    ''' Runs one list creation: opens the log (retrying on request), writes the header, resets
    ''' state, reads the GEDCOM file and, unless a read error occurred, writes the free-text date
    ''' list, counts, family-size table and RESN report before showing the summary; Cancel in the
    ''' summary sets boAusCanc and closes the log.
    ''' </summary>
    Public Sub GetGedData()
        Dim bo1 As Boolean = True
        Dim sOutAllAttr As String

        Dim boOpenFileError As Boolean
        iPlacKomma = CInt(GedList.nudOptPlac.Value)

        ' Fornat Text Datei vorbereiten
        sGedFile = sGedFiNaO
        GedList.cmdEditLog.Enabled = False
        sLogFile = IO.Path.GetDirectoryName(sDatFile) & "\" & Path.GetFileNameWithoutExtension(sDatFile) & "_lst.log"

        Try
            ' Closes the log of a previous run; on the first run oLogFile is Nothing and the
            ' exception is ignored.
            oLogFile.Close()
        Catch ex As Exception
        End Try

        ' Repeats until the log opens; Cancel sets boAusCanc and leaves before anything is read.
        Do
            boOpenFileError = False
            Try
                oLogFile = New StreamWriter(sLogFile, False, Encoding.UTF8)
            Catch ex As Exception
                If MessageBox.Show(Base.InsDat(lMb(6), lMb(93), sLogFile) & ex.Message & lMb(92) & lMb(8), lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Cancel Then
                    boAusCanc = True
                    Exit Sub
                End If
                boOpenFileError = True
            End Try
        Loop Until boOpenFileError = False


        oLogFile.WriteLine(Base.InsDat(lMb(36), CStr(Now)) & "  -  GedcomList: " & PgmVer)
        oLogFile.WriteLine(Base.InsDat(lMb(37), sGedFile, CStr(File.GetLastWriteTime(sGedFile)), sCharSet) &
                           IIf(boGdz, Base.InsDat(lMb(106), sDatFile, CStr(File.GetLastWriteTime(sDatFile))), ""))

        InitGedData2()

        aDateListTxt.Clear()
        ReadGedData()

        ' boGedErr is set by the read when it stops early; then no summary is written and the log
        ' stays open.
        If boGedErr = False Then    ' normal verarbeitet
            iDateListTxt = aDateListTxt.Count
            If iDateListTxt > 0 Then
                If GedList.chkDateListTxt.Checked Then
                    oLogFile.WriteLine(lMb(55) & "-".PadRight(57, "-"c))
                    For i = 0 To iDateListTxt - 1
                        oLogFile.WriteLine(aDateListTxt(i))
                    Next
                End If
                aDateListTxt.Clear()
            End If
            oLogFile.WriteLine(vbNewLine & lMb(31) & iCntGed.ToString("#,##0") & vbNewLine & lMb(32) & iLogG & IIf(iDateListTxt > 0, lMb(56) & CStr(iDateListTxt), ""))

            ' Only sizes that occurred are listed, and the title is written once, before the first
            ' of them.
            For i = 0 To 20
                If iFamPers(i) > 0 Then
                    If bo1 Then
                        oLogFile.WriteLine(lMs(138) & "-".PadRight(30, "-"c))
                        bo1 = False
                    End If
                    oLogFile.WriteLine((iFamPers(i).ToString.PadLeft(6) & " x " & IIf(i = 20, ">=", "")) & i)
                End If
            Next
            ' sOutAllAttr first holds the date-list note and is then passed as the last insert of
            ' the lMs(50) text before being overwritten with the full summary.
            sOutAllAttr = IIf(iDateListTxt > 0, Base.InsDat(lMb(53), CStr(iDateListTxt)), "")
            sOutAllAttr = Base.InsDat(lMs(45), sGedFile, CStr(iCntGed)) &
                    Base.InsDat(lMs(46), CStr(iRecId), CStr(iAnzE), CStr(iAnzSr)) &
                    Base.InsDat(lMs(47), CStr(iAnzNr), CStr(iAnzOr), CStr(iAnzRr), CStr(iAnzLr)) &
                    Base.InsDat(lMs(51), CStr(iAnzAr)) &
                    IIf(i1Elt > 0, Base.InsDat(lMs(49), CStr(i1Elt)), "") &
                    IIf(iLogG + kLogG + iDateListTxt > 0, Base.InsDat(lMs(50), CStr(iLogG), sLogFile, sOutAllAttr), "") &
                    IIf(kLogG > 0, Base.InsDat(lMs(52), CStr(kLogG)), "")

            ' iRecId counts processed individuals; without any, the summary is shown as an error
            ' and processing ends.
            If iRecId > 0 Then
                If boResnEli Then
                    Dim sReli As String = ""
                    If i1ResnEliI > 0 Then sReli &= Base.InsDat(lMs(141), i1ResnEliI.ToString.PadLeft(6))
                    If i1ResnEliF > 0 Then sReli &= Base.InsDat(lMs(142), i1ResnEliF.ToString.PadLeft(6))
                    If i2ResnEli > 0 Then sReli &= Base.InsDat(lMs(143), i2ResnEli.ToString.PadLeft(6))
                    If sReli.Length > 0 Then
                        sOutAllAttr &= vbNewLine & lMs(145) & sReli
                        ' The removed records are listed only in the log; the summary shows just
                        ' the counts.
                        If a1ResnEliLst.Count > 0 Then
                            sReli &= vbNewLine
                            For i = 0 To a1ResnEliLst.Count - 1
                                sReli &= vbNewLine & CStr(a1ResnEliLst(i))
                            Next
                        End If
                        oLogFile.WriteLine(lMs(145) & vbNewLine & "-".PadRight(50, "-"c) & sReli)
                    End If
                End If

                GedList.WriteTss(lMb(31) & iCntGed.ToString("#,##0"))
                GedList.cmdEditLog.Enabled = True

                If Not boQuiet Then
                    Select Case MessageBox.Show(sOutAllAttr, lMs(11), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                        Case System.Windows.Forms.DialogResult.Cancel
                            boAusCanc = True
                            GedList.WriteTss(lMb(26))
                            ' After Cancel the log is closed, so the writes of WriteAnalGedErr
                            ' fail inside its Try and are dropped.
                            oLogFile.Close()
                    End Select
                End If
            Else
                GedList.WriteTss(lMb(82))
                sOutAllAttr &= lMs(56)
                MessageBox.Show(sOutAllAttr, lMs(11), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            GedList.Refresh()
            ' Runs last, so unrecognised level-0 tags appear at the end of the log.
            WriteAnalGedErr()
        End If

    End Sub

    ''' <summary>
    ''' Resets all per-run counters, lists and arrays and rebuilds the RESN filters and the extra
    ''' and output column definitions from the current form and mask settings; it must run before
    ''' ReadGedData.
    ''' </summary>
    Private Sub InitGedData2()

        aNoAnalList.Clear()
        aNoAnalAnz.Clear()

        a1ResnEli.Clear()
        a2ResnEli.Clear()
        a1ResnEliLst.Clear()

        ' Matching is a case-sensitive substring search, so each RESN value is listed in lower and
        ' upper case and in both languages, once for level 1 and once for level 2.
        If GedList.chkResnConf.Checked Then
            a1ResnEli.Add("1 RESN confidential")
            a2ResnEli.Add("2 RESN confidential")
            a1ResnEli.Add("1 RESN CONFIDENTIAL")
            a2ResnEli.Add("2 RESN CONFIDENTIAL")
            a1ResnEli.Add("1 RESN vertraulich")
            a2ResnEli.Add("2 RESN vertraulich")
            a1ResnEli.Add("1 RESN VERTRAULICH")
            a2ResnEli.Add("2 RESN VERTRAULICH")
        End If
        If GedList.chkResnLock.Checked Then
            a1ResnEli.Add("1 RESN locked")
            a2ResnEli.Add("2 RESN locked")
            a1ResnEli.Add("1 RESN LOCKED")
            a2ResnEli.Add("2 RESN LOCKED")
            a1ResnEli.Add("1 RESN gesperrt")
            a2ResnEli.Add("2 RESN gesperrt")
            a1ResnEli.Add("1 RESN GESPERRT")
            a2ResnEli.Add("2 RESN GESPERRT")
        End If
        If GedList.chkResnPriv.Checked Then
            a1ResnEli.Add("1 RESN privacy")
            a2ResnEli.Add("2 RESN privacy")
            a1ResnEli.Add("1 RESN PRIVACY")
            a2ResnEli.Add("2 RESN PRIVACY")
            a1ResnEli.Add("1 RESN privat")
            a2ResnEli.Add("2 RESN privat")
            a1ResnEli.Add("1 RESN PRIVAT")
            a2ResnEli.Add("2 RESN PRIVAT")
        End If
        a1ResnEli.Sort()
        a2ResnEli.Sort()

        ' Level-1 RESN elimination is active when at least one checkbox added a pattern.
        boResnEli = a1ResnEli.Count > 0
        boResnNote = GedList.chkResnNote.Checked
        i1ResnEliI = 0
        i1ResnEliF = 0
        i2ResnEli = 0

        iLogG = 0
        kLogG = 0
        iRecId = 0
        iRecFd = 0
        iCntGed = 0
        iRecEvnI = 0
        iRecEvnF = 0
        iRecBezE = 0
        iRecAssI = 0
        iRecAssF = 0
        i1Elt = 0
        ' A fresh array clears the family-size histogram.
        ReDim iFamPers(iMaxFP)

        aInR.Clear()
        aFaR.Clear()


        ' The iMax* bounds are not reset, so a run reuses the size a previous run grew to.
        ReDim iBezE(1, iMaxBezE)                ' Even2TypeId/DateId
        ReDim sBezE(0, iMaxBezE)                ' EvenTexte

        ReDim iEvnI(1, iMaxEvnI)                'Event Alloc idId/EvenId Texte
        ReDim iEvnF(1, iMaxEvnF)

        ReDim sAssI(1, iMaxAssI)                ' Option Ereignis-Pate Id/Text
        ReDim iAssI(1, iMaxAssI)                ' Indi
        ReDim sAssF(1, iMaxAssF)                ' famil
        ReDim iAssF(1, iMaxAssF)



        iAnzSr = 0
        iAnzNr = 0
        iAnzRr = 0
        iAnzLr = 0
        iAnzOr = 0

        ' Note and source texts start small and grow by 200 in PrepRecNoteData and
        ' PrepRecSourData.
        iMaxSr = 5
        iMaxNr = 5

        ' Arrays Sour/Note Tezt ReDimensionieren
        ReDim sSoR(0, iMaxSr)
        ReDim sNoR(0, iMaxNr)
        aSoR.Clear()
        aNoR.Clear()
        aNoRresn.Clear()
        aAsR.Clear()

        boGedErr = False
        boAusCanc = False

        aFamId.Clear()
        aFamRec.Clear()
        aFamLn.Clear()


        ' Code lists depend on the parent options; their use is outside this file.
        sHF = IIf(boElternU, "00;01;09;11;19", "00;09")    ' Vater/Mutter Codes
        cHF = IIf(boElternU, "1", "0")                   ' TRUE; possible replace the father record as record id
        sHE = IIf(boElternU, "01", "0")                        ' Vater/Mutter Code Zahlen 0 oto 01
        sNE = IIf(boNebEltU, "1", "") & IIf(boNebEltA, "2", "") & IIf(boNebEltP, "3", "") & IIf(boNebEltS, "4", "")

        For i1 = 0 To 3
            For i2 = 0 To 3
                sZusSelI(i1, i2) = ""
                sZusSelF(i1, i2) = ""
            Next
            For i2 = 0 To 1
                boZusSelET(i1, i2) = False
            Next
        Next
        boZusSelI = False
        boZusSelF = False


        For i1 = 0 To 9
            iOutSelStd(i1) = 0
            boOutSelIF(i1) = False
            boOutSelFC(i1) = False

            boOutSel1AllI(i1) = False
            boOutSel1AllF(i1) = False
            For i2 = 0 To 3
                sOutSelI(i1, i2) = ""
                sOutSelF(i1, i2) = ""
            Next
            For i2 = 0 To 1
                boOutSelET(i1, i2) = False      'complete EVEN/FACT
            Next
        Next

        ' needed for writing the outputs
        sOutNam(0) = "##"
        sOutNam(1) = "NAME"
        sOutNam(2) = "INDI"

        boOutSelI = False
        boOutSelF = False
        boOutSelStd = False

        ' The mask is read only when extra selections or output columns are configured; each
        ' MskNewS entry is then split at "=" into name and value.
        If boSelZus OrElse iOutIdxMax > -1 Then

            Call Glxd.TransMaskGlsdData(MskNewS)
            Dim s1 As String = ""
            Dim s2 As String = ""

            If boSelZus Then
                For i = 0 To MskNewS.Length - 1
                    Base.SplitNameText(s1, s2, MskNewS(i), "="c)
                    If s1.Length > 0 Then
                        Select Case s1
                            Case "txtAddT1" : TransZusDat(s2, 0)
                            Case "txtAddT2" : TransZusDat(s2, 1)
                            Case "txtAddT3" : TransZusDat(s2, 2)
                            Case "txtAddT4" : TransZusDat(s2, 3)
                        End Select
                    End If
                Next
            End If
            ' The Exit For after column n stops the scan once the highest configured column
            ' iOutIdxMax is reached: with iOutIdxMax = 2 the loop ends right after txtOutT3.
            If iOutIdxMax > -1 Then
                For i = 0 To MskNewS.Length - 1
                    Base.SplitNameText(s1, s2, MskNewS(i), "="c)
                    If s1.Length > 0 Then
                        Select Case s1
                            Case "txtOutT1" : TransOutDat(s2, 0)
                                If iOutIdxMax < 1 Then Exit For
                            Case "txtOutT2" : TransOutDat(s2, 1)
                                If iOutIdxMax < 2 Then Exit For
                            Case "txtOutT3" : TransOutDat(s2, 2)
                                If iOutIdxMax < 3 Then Exit For
                            Case "txtOutT4" : TransOutDat(s2, 3)
                                If iOutIdxMax < 4 Then Exit For
                            Case "txtOutT5" : TransOutDat(s2, 4)
                                If iOutIdxMax < 5 Then Exit For
                            Case "txtOutT6" : TransOutDat(s2, 5)
                                If iOutIdxMax < 6 Then Exit For
                            Case "txtOutT7" : TransOutDat(s2, 6)
                                If iOutIdxMax < 7 Then Exit For
                            Case "txtOutT8" : TransOutDat(s2, 7)
                                If iOutIdxMax < 8 Then Exit For
                            Case "txtOutT9" : TransOutDat(s2, 8)
                                If iOutIdxMax < 9 Then Exit For
                            Case "txtOutT10" : TransOutDat(s2, 9)
                        End Select
                    End If
                Next
            End If
        End If
        boBirTau = GedList.chkTaufeErs.Checked
    End Sub


#Region "Prepare InitGedData2()"
    ''' <summary>
    ''' Parses one extra selection "kind;tag1;tag2;tag3;type", where kind 1 is an individual and 2 a
    ''' family. For example "2;EVEN;DATE;;Feier" gives "1 EVEN", "2 DATE", "" and "Feier", with
    ''' boZusSelET(i, 0) False because EVEN needs the TYPE text to match and boZusSelET(i, 1) True.
    ''' Other kinds leave the tag columns empty.
    ''' </summary>
    Private Sub TransZusDat(ByVal u As String, ByVal i As Int32)
        Dim t() As String = (u & ";;;;").Split(";"c)
        boZusSelET(i, 0) = t(1) <> "EVEN" AndAlso t(1) <> "FACT"
        boZusSelET(i, 1) = t(2) <> ""

        Select Case t(0)
            Case "1"
                sZusSelI(i, 0) = IIf(t(1) <> "", "1 " & t(1), "")
                sZusSelI(i, 1) = IIf(t(2) <> "", "2 " & t(2), "")
                sZusSelI(i, 2) = IIf(t(3) <> "", "3 " & t(3), "")
                sZusSelI(i, 3) = IIf(t(4) <> "", t(4), "")
                boZusSelI = True

            Case "2"
                sZusSelF(i, 0) = IIf(t(1) <> "", "1 " & t(1), "")
                sZusSelF(i, 1) = IIf(t(2) <> "", "2 " & t(2), "")
                sZusSelF(i, 2) = IIf(t(3) <> "", "3 " & t(3), "")
                sZusSelF(i, 3) = IIf(t(4) <> "", t(4), "")
                boZusSelF = True
        End Select

    End Sub

    ''' <summary>
    ''' Parses one output column "code;kind;tag1;tag2;tag3;type". Code "00" with a positive kind is
    ''' a tag-based column (kind 1 individual, 2 or 3 family); any other code is a standard column
    ''' whose number goes to iOutSelStd.
    ''' </summary>
    Private Sub TransOutDat(ByVal u As String, ByVal i As Int32)
        Dim t() As String = (u & ";;;;;;").Split(";"c)
        boOutSelIF(i) = t(0) = "00" AndAlso CDbl(t(1)) > 0

        ' String comparison: any code other than "00" or an empty one, for example "03", marks
        ' that standard columns are present.
        boOutSelStd = boOutSelStd OrElse t(0) > "00"      ' Standard Ausgabe

        If boOutSelIF(i) Then
            boOutSelET(i, 0) = t(2) <> "EVEN" AndAlso t(2) <> "FACT"
            boOutSelET(i, 1) = t(3) <> ""
            Select Case t(1)
                Case "1"
                    sOutSelI(i, 0) = IIf(t(2) <> "", "1 " & t(2), "")
                    sOutSelI(i, 1) = IIf(t(3) <> "", "2 " & t(3), "")
                    sOutSelI(i, 2) = IIf(t(4) <> "", "3 " & t(4), "")
                    sOutSelI(i, 3) = IIf(t(5) <> "", t(5), "")
                    boOutSelI = True

                    boOutSel1AllI(i) = sOutSelI(i, 0) = "1 *"

                Case "2", "3"
                    sOutSelF(i, 0) = IIf(t(2) <> "", "1 " & t(2), "")
                    sOutSelF(i, 1) = IIf(t(3) <> "", "2 " & t(3), "")
                    sOutSelF(i, 2) = IIf(t(4) <> "", "3 " & t(4), "")
                    sOutSelF(i, 3) = IIf(t(5) <> "", t(5), "")
                    boOutSelF = True

                    ' Kind 3 is a family column with its own flag for the later output.
                    boOutSelFC(i) = t(0) = "00" AndAlso CDbl(t(1)) = 3

                    boOutSel1AllF(i) = sOutSelF(i, 0) = "1 *"

            End Select
        Else
            ' Standard Ausgabe
            iOutSelStd(i) = CInt(t(0))
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Second pass. It recounts the file's lines only when its write time changed, loads the date
    ''' tables, runs the first pass, sizes the per-record arrays from its counts and rereads the
    ''' file; each level-0 line closes the buffered record, which is then dispatched. Individuals
    ''' are handled at once, families only after the whole file has been read (GetRecDataF), and
    ''' CompleteRecs and OutIfAddStd follow once the file is closed.
    ''' </summary>
    Private Sub ReadGedData()

        'Gedcom Datei read
        Dim i1 As Int32
        Dim s1 As String
        Dim sTmp As String = ""
        Dim sBuf As String = ""
        Dim boFd As Boolean
        Dim boGrpIndFa As Boolean = True

        If tSaveO <> File.GetLastWriteTime(sGedFile) Then
            iCntGedMax = Base.GetLinesOfFile(sGedFile)
            tSaveO = File.GetLastWriteTime(sGedFile)
        End If

        ' Starts with a 31-slot buffer for the header record.
        iMaxBuf = 30
        If sBuff.Length <> iMaxBuf Then ReDim sBuff(iMaxBuf)
        Base.GetDateTexte(True, sDatVG, sMonG, bDatVG, bMonG, iDatV2And, iDatV2To, False)
        If boGedErr = False Then

            ' The progress bar is shown only for files over 50000 lines.
            GedList.prbMain.Visible = (iCntGedMax > 50000)
            GedList.prbMain.Maximum = iCntGedMax
            GedList.prbMain.Value = 0

            ReadNORSLrecData()                 ' read Records not INDI - FAM
            ' The clones are sorted by Base.PrepRecIdData, so aInR and aFaR keep file order while
            ' the sorted copies serve lookups.
            aInRso = aInR.Clone()              ' die iRecIDs werden beim Sort mit sortiert
            Base.PrepRecIdData(aInRso, iIndi)

            aFaRso = aFaR.Clone()              ' die iRecIDs werden beim Sort mit sortiert
            Base.PrepRecIdData(aFaRso, iFam)

            ' Growth steps scale with file size: 6000 individuals give P100 = 800, so an array
            ' grows by 800 slots each time it is full.
            If iAnzP > 15000 Then   ' iAnzP Anzahl Individuen  
                P100 = 3000         ' Reserve-Fortschreibung
            ElseIf iAnzP > 5000 Then
                P100 = 800
            ElseIf iAnzP > 1000 Then
                P100 = 200
            Else
                P100 = 100
            End If

            If iAnzE > 8000 Then    ' iAnzE Anzahl Ereignisse/Familien
                E100 = 4000
            ElseIf iAnzE > 2000 Then
                E100 = 1200
            ElseIf iAnzE > 500 Then
                E100 = 300
            Else
                E100 = 100
            End If

            ' Sized from the first-pass counts; the upper bound equals the count, so one slot more
            ' than the number of records exists.
            ReDim sDaI(50, iAnzP)
            ReDim boDaI(4, iAnzP)
            ReDim iDaI(2, iAnzP)
            ReDim bDaI(4, iAnzP)

            ReDim sDaF(13, iAnzE)
            ReDim boDaF(4, iAnzE)
            ReDim iDaF(3, iAnzE)
            ReDim bDaF(2, iAnzE)

            ReDim sZusIF(3, iAnzP)

            ReDim sOutIF(Math.Max(0, iOutIdxMax), iAnzP)

            iRecId = 0
            iRecFd = 0

            If boUtf8RW Then
                oFiR = New StreamReader(sGedFile, System.Text.Encoding.UTF8)
            Else
                oFiR = New StreamReader(sGedFile, System.Text.Encoding.Default)
            End If
            iGedRead += 1

            iCntGed = 0
            GedList.prbMain.Value = 0

            GedList.WriteTss(Base.InsDat(lMs(44), CStr(iGedRead)) & " INDI FAM")
            sRtyp = "INDI FAM: "

            boFd = False
            ' The first line is treated as the header record (type H) without checking its text.
            s1 = k()
            cRtyp = "H"c
            sFrst = s1
            sBuff(0) = sFrst           ' Zeile 0 all only beim read
            nBuff = iCntGed
            iBuff = 1
            s1 = k()

            Do Until s1 Is Nothing

                ' Only lines of the form digit, blank, then "@", "_" or an upper-case letter are
                ' used; the first pass already logged the others.
                If s1.Length <> 0 AndAlso s1 Like "# [@_A-Z]*" Then
                    ' When a level-0 line arrives, sBuff still holds the previous record while
                    ' sFrst holds the new line; the previous record is dispatched first, and
                    ' FindRtyp then moves sFrst into sBuff(0) and returns the new type.
                    If s1.StartsWith("0") Then
                        sFrst = s1
                        i1 = sBuff(0).IndexOf("@ ")    'find REFN ergänzen
                        If i1 < 2 Then
                            xRef = ""
                        Else
                            xRef = sBuff(0).Substring(2, i1 - 1)
                        End If
                        ' RemoveResn may mark the record as X, so the Select below skips it, or
                        ' remove level-1 blocks holding a level-2 RESN line before the record is
                        ' used.
                        If boResnEli Then     ' Resn eliminieren
                            If cRtyp = "I" OrElse cRtyp = "F" Then RemoveResn(True)
                        End If

                        Select Case cRtyp

                            Case "T"                'Trailer
                                Exit Do

                            Case "I"                'Indidual
                                boFd = True
                                PrepRecIndiData()
                                iRecId += 1                               ' Anzahl Indis wird hochgezählt

                            ' Families are only stored, with xref and start line count, and
                            ' processed later by GetRecDataF.
                            Case "F"
                                boFd = True
                                aFamRec.Add(BufferJoin())
                                aFamId.Add(xRef)
                                aFamLn.Add(nBuff)

                            Case "H"                'Head
                            Case "L"                'Loc
                            Case "N"                'Note
                            Case "O"                'Obje
                            Case "R"                'Repo
                            Case "S"                'Sour

                            Case "X"


                            ' Reached for type D, a level-0 line that starts with neither "0 @"
                            ' nor "0 TRLR". Once an INDI or FAM has been seen, the tag part is
                            ' counted in aNoAnalList; if the tag part does not start with "0", the
                            ' record's first line is logged.
                            Case Else
                                ' mögliche Fehlermeldung
                                If boFd Then
                                    SplitTagMerkmal(sTmp, sBuf, sBuff(0))
                                    If sTmp.StartsWith("0") AndAlso Not sTmp.StartsWith("0 @") Then
                                        AddNoAnalGedErr(sTmp)
                                    Else
                                        WriteLogFile(0, "")
                                    End If
                                End If
                        End Select

                        If boGedErr Then
                            oFiR.Close()
                            Exit Sub
                        End If

                        cRtyp = FindRtyp()
                    Else
                        ' The buffer grows in steps of 30 before the append, so index iBuff always
                        ' exists.
                        If iBuff >= iMaxBuf Then
                            iMaxBuf += 30
                            ReDim Preserve sBuff(iMaxBuf)
                        End If
                        ' " _ASSO" is read as " ASSO", so both spellings take the same paths
                        ' later.
                        If s1.IndexOf(" _ASSO") > -1 Then s1 = s1.Replace(" _ASSO", " ASSO")
                        ' With ALIA handling on, "1 ALIA @x@" is stored as "1 ASSO @x@" plus a
                        ' made-up role line; two slots are needed, hence the second bounds check.
                        If boAlia AndAlso s1.IndexOf("1 ALIA @") > -1 Then
                            s1 = s1.Replace(" ALIA @", " ASSO @")
                            If iBuff + 1 > UBound(sBuff) Then iMaxBuf += 30 : ReDim Preserve sBuff(iMaxBuf)
                            sBuff(iBuff) = s1
                            sBuff(iBuff + 1) = "2" & sRelaRole & " Alias"
                            iBuff += 2

                        ElseIf boGrpIndFa AndAlso s1.Substring(2).StartsWith("CONC ") Then
                            sBuff(iBuff - 1) &= s1.Substring(7)

                        Else
                            ' Trailing commas are removed only when there are at least two:
                            ' "Ulm,," becomes "Ulm", "Ulm," stays.
                            sBuff(iBuff) = IIf(s1.EndsWith(",,"), s1.TrimEnd(","c), s1)
                            iBuff += 1
                        End If
                    End If
                End If
                s1 = k()
            Loop

            GedList.WriteTss(sRtyp & lMb(31) & iCntGed.ToString("#,##0") & " (=> " & iCntGedMax.ToString("#,##0") & ")")
            GedList.prbMain.Value = Math.Min(iCntGed, GedList.prbMain.Maximum)
            Application.DoEvents()
            ' GetRecDataF sets iRecFd to 0 again and counts families as it processes them.
            iRecFd = aFamRec.Count
            GetRecDataF()
            GedList.prbMain.Visible = False
            If boGedErr Then
                oFiR.Close()
                Exit Sub
            End If

            oLogFile.WriteLine(CStr(Now) & ": " & Base.InsDat(lMs(43), "INDI, FAM"))        ' Record read, muss vor OK sein
            oLogFile.WriteLine(" INDI: " & iAnzP & ", FAM: " & iAnzE)
            oFiR.Close()



            CompleteRecs()

            OutIfAddStd()

        End If
    End Sub


    ''' <summary>
    ''' Cuts sBuff to its iBuff used entries and joins them with sBr0; with iBuff = 4 the result is
    ''' "a¤b¤c¤d". iMaxBuf is set to iBuff, so the next append grows the shortened array before
    ''' writing.
    ''' </summary>
    Private Function BufferJoin() As String
        ReDim Preserve sBuff(iBuff - 1)
        BufferJoin = Join(sBuff, sBr0)

        iMaxBuf = iBuff
    End Function

    ''' <summary>
    ''' Linear search in the list of distinct texts; a new text starts with count 1, a known one
    ''' adds 1 to its parallel counter.
    ''' </summary>
    Private Sub AddNoAnalGedErr(ByVal sTxt As String)
        Dim j As Int32 = aNoAnalList.IndexOf(sTxt)

        If j > -1 Then
            aNoAnalAnz(j) += 1
        Else
            aNoAnalList.Add(sTxt)
            aNoAnalAnz.Add(1)
        End If
    End Sub

    ''' <summary>
    ''' Errors while writing are ignored, for example when the log was closed after Cancel.
    ''' </summary>
    Private Sub WriteAnalGedErr()
        Dim i As Int32
        Dim s As String
        If aNoAnalList.Count > 0 Then
            Try
                oLogFile.WriteLine(vbNewLine & "*** " & lMb(61) & vbNewLine & "-".PadRight(35, "-"c))
                For i = 0 To aNoAnalList.Count - 1
                    s = aNoAnalAnz(i).ToString.PadLeft(5, " "c) & "x  " & CStr(aNoAnalList(i))
                    oLogFile.WriteLine(s)
                Next
                oLogFile.WriteLine("")
            Catch ex As Exception

            End Try

        End If

    End Sub

#Region "Resn Elimination"
    ''' <summary>
    ''' Level-1 check first: if the joined record holds "1 RESN" and one of the configured level-1
    ''' patterns, the record is marked X; with bo2 it is also logged (with the name for individuals)
    ''' and counted. With bo2 set and no level-1 match, level-2 RESN blocks are cut out and sBuff is
    ''' rebuilt from the result.
    ''' </summary>
    Private Sub RemoveResn(Optional ByVal bo2 As Boolean = True)
        Dim i1 As Int32
        Dim sBufJ As String = BufferJoin()

        If sBufJ.IndexOf("1 RESN") > -1 Then
            For i1 = 0 To a1ResnEli.Count - 1
                If sBufJ.IndexOf(a1ResnEli(i1)) > -1 Then
                    If bo2 Then
                        If cRtyp = "I"c Then
                            a1ResnEliLst.Add((iCntGed - iBuff) & ": " & xRef & " ->" & GetName())
                            i1ResnEliI += 1
                        Else
                            a1ResnEliLst.Add((iCntGed - iBuff) & ": " & xRef)
                            i1ResnEliF += 1
                        End If
                    End If

                    ' The first pass calls this with bo2 False; marking alone keeps eliminated
                    ' records out of the counts and xref lists, so both passes agree on which
                    ' records exist.
                    cRtyp = "X"c                  ' Record mit resn Eliminierung auf Level 1

                    Exit Sub
                End If
            Next
        Else
            ' Level-2 patterns are searched only when no "1 RESN" occurs in the record at all.
            If bo2 Then
                If sBufJ.IndexOf("2 RESN") > -1 Then
                    Remove2Resn(sBufJ)
                    sBuff = sBufJ.Split(sBr0)
                    iBuff = sBuff.Length
                End If
            End If
        End If

    End Sub

    Public Sub Remove2Resn(ByRef sBuffJ As String)
        Dim i1 As Int32
        Dim i2 As Int32
        Dim s1 As String
        Dim s2 As String
        For i1 = 0 To a2ResnEli.Count - 1
            i2 = CInt(sBuffJ.IndexOf(a2ResnEli(i1)))
            While i2 >= 0
                s1 = sBuffJ.Substring(0, i2 - 1)
                s2 = sBuffJ.Substring(i2)
                i2 = s2.IndexOf("¤1")
                If i2 > -1 Then
                    s2 = s2.Substring(i2)
                Else
                    s2 = ""
                End If
                s1 = sBuffJ.Substring(0, s1.LastIndexOf("¤1"))
                sBuffJ = s1 & s2
                i2 = CInt(sBuffJ.IndexOf(a2ResnEli(i1)))
                i2ResnEli += 1
            End While

        Next

    End Sub

#End Region

#Region "ReadNORSLrecData -> Index, Text"
    ''' <summary>
    ''' First pass: counts INDI and FAM records and collects their xrefs, stores note and source
    ''' texts for later lookup by xref, counts OBJE, REPO and _LOC records and logs lines that do
    ''' not look like GEDCOM lines. Its counts size the arrays of the second pass.
    ''' </summary>
    Private Sub ReadNORSLrecData()
        '**********************************************
        'Lieste der Records wo kein Replacement stattfindet (NOTE/SNOTE SOUR OBJE REPO _LOC) ermitteln
        Dim s1 As String
        Dim i2 As Int32

        Dim j As Int32

        If boUtf8RW Then
            oFiR = New StreamReader(sGedFile, System.Text.Encoding.UTF8)
        Else
            oFiR = New StreamReader(sGedFile, System.Text.Encoding.Default)
        End If
        iGedRead += 1

        GedList.WriteTss(Base.InsDat(lMs(44), CStr(iGedRead)) & " SNOTE/NOTE SOUR OBJE REPO _LOC")

        sRtyp = "NSORL: "
        iCntGed = 0
        iAnzP = 0
        iAnzE = 0

        cRtyp = "X"c

        oLogFile.WriteLine(lMs(48))
        oLogFile.WriteLine("-".PadRight(80, "-"c))
        oLogFile.WriteLine(CStr(Now) & ": " & lMb(65) & lMs(42))

        s1 = k()
        cRtyp = "H"c
        sFrst = s1
        sBuff(0) = sFrst           ' Zeile 0 all only beim read
        iBuff = 1
        s1 = k()
        j = 1

        Do Until s1 Is Nothing
            ' j counts every physical line, blank and short ones too, so the message can name the
            ' exact line holding the separator character.
            j += 1
            If s1.IndexOf("¤") > -1 Then
                oFiR.Close()
                boGedErr = True
                GedList.WriteTss(lMb(26))
                GedList.prbMain.Visible = False
                MessageBox.Show(Base.InsDat(lMb(63), CStr(j)), lMb(62), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If s1.Length <> 0 Then
                ' Such lines are only logged and counted in iLogG; they are not buffered.
                If Not s1 Like "# [@_A-Z]*" Then
                    oLogFile.WriteLine(CStr(iCntGed) & ": " & s1 & " -> " & lMb(38))
                    iLogG += 1
                ElseIf s1.StartsWith("0") Then
                    sFrst = s1
                    i2 = sBuff(0).IndexOf("@ ")    'find REFN ergänzen
                    If i2 < 2 Then
                        xRef = ""
                    Else
                        xRef = sBuff(0).Substring(2, i2 - 1)
                    End If

                    ' Called with False: records with a level-1 RESN match are marked X and so are
                    ' neither counted nor listed, without logging.
                    If cRtyp = "I"c OrElse cRtyp = "F"c Then RemoveResn(False)

                    Select Case cRtyp
                        Case "T"c                'Trailer
                            Exit Do
                        Case "I"c
                            iAnzP += 1
                            aInR.Add(xRef)
                        Case "F"c
                            iAnzE += 1
                            aFaR.Add(xRef)
                        Case "N"c
                            ' Notes whose first line holds "NOTE ~" are only listed in aNoRresn
                            ' and their text is not stored.
                            If boResnNote AndAlso sBuff(0).IndexOf("NOTE ~") > 0 Then
                                aNoRresn.Add(xRef)
                            Else
                                PrepRecNoteData()
                            End If
                        Case "S"c
                            PrepRecSourData()
                        Case "L"c
                            iAnzLr += 1
                        Case "O"c
                            iAnzOr += 1
                        Case "R"c
                            iAnzRr += 1
                    End Select

                    If boGedErr Then
                        oFiR.Close()
                        Exit Sub
                    End If

                    cRtyp = FindRtyp()
                Else
                    If iBuff >= iMaxBuf Then
                        iMaxBuf += 30
                        ReDim Preserve sBuff(iMaxBuf)
                    End If
                    ' CONC lines are kept as read so that their leading blanks survive; other
                    ' lines get repeated blanks reduced.
                    If s1.Substring(2).StartsWith("CONC ") Then
                        sBuff(iBuff) = s1
                    Else
                        sBuff(iBuff) = Base.RemMultBlank(s1)
                    End If
                    iBuff += 1
                End If
            End If

            s1 = k()
        Loop

        oLogFile.WriteLine(CStr(Now) & ": " & Base.InsDat(lMs(43), "SNOTE/NOTE, SOUR, OBJE, REPO, _LOC"))        ' Record read, muss vor OK sein
        oLogFile.WriteLine(" SNOTE/NOTE: " & iAnzNr & ", SOUR: " & iAnzSr &
                                IIf(iAnzOr > 0, ", OBJE: " & iAnzOr, "") &
                                IIf(iAnzRr > 0, ", REPO: " & iAnzRr, "") &
                                IIf(iAnzLr > 0, ", _LOC: " & iAnzLr, ""))

        oFiR.Close()
        ' Trims the text arrays to the counts, so index n of sNoR and sSoR matches entry n of aNoR
        ' and aSoR.
        ReDim Preserve sSoR(0, iAnzSr - 1)
        ReDim Preserve sNoR(0, iAnzNr - 1)

    End Sub

    ''' <summary>
    ''' Builds one note text from the text after NOTE or SNOTE on the level-0 line, adds "1 CONT"
    ''' texts separated by sBr0 (empty ones skipped) and appends "1 CONC" texts directly; the text
    ''' goes to sNoR at the same index as the xref in aNoR.
    ''' </summary>
    Private Sub PrepRecNoteData()
        Dim b3 As Int32
        Dim b4 As Int32
        Dim b5 As Int32
        Dim n1Str As String = ""
        Dim n2Str As String = ""
        Dim sNoRT As String = ""


        If iAnzNr > iMaxNr Then
            iMaxNr += 200
            ReDim Preserve sNoR(0, iMaxNr)
        End If
        sNoR(0, iAnzNr) = ""        ' Note Satz löschen


        For b5 = 0 To iBuff - 1
            If b5 = 0 Then
                If sBuff(b5).EndsWith(" NOTE") OrElse sBuff(b5).EndsWith(" SNOTE") Then
                    sNoRT = ""
                Else
                    ' The offsets skip tag and blank: for "0 @N1@ NOTE Hello", " NOTE" is at 6 and
                    ' Substring(12) gives "Hello"; with SNOTE, IndexOf(" NOTE") is -1, so the
                    ' SNOTE branch is taken and skips 7 characters.
                    b3 = sBuff(b5).IndexOf(" NOTE")
                    b4 = sBuff(b5).IndexOf(" SNOTE")
                    If b4 > b3 Then
                        sNoRT = sBuff(b5).Substring(b4 + 7)
                    Else
                        sNoRT = sBuff(b5).Substring(b3 + 6)
                    End If

                End If

            Else

                SplitTagMerkmal(n1Str, n2Str, sBuff(b5))
                Select Case n1Str
                    Case "1 CONT"
                        If n2Str.Length > 0 Then sNoRT &= IIf(sNoRT.Length = 0, "", sBr0) & n2Str
                    Case "1 CONC" : sNoRT &= n2Str
                End Select

            End If
        Next
        aNoR.Add(xRef)
        sNoR(0, iAnzNr) = sNoRT

        iAnzNr += 1

    End Sub

    ''' <summary>
    ''' Builds one source text from the text after SOUR on the level-0 line and every "1 TITL" value
    ''' with its level-2 continuation, joined with sBr0; other level-1 lines are ignored, and other
    ''' lines under TITL are logged by GetConcCont.
    ''' </summary>
    Private Sub PrepRecSourData()
        Dim s1 As String
        Dim s2 As String
        Dim s3 As String
        Dim i3 As Int32
        Dim b5 As Int32
        Dim sSouT As String = ""

        If iAnzSr > iMaxSr Then
            iMaxSr += 200
            ReDim Preserve sSoR(0, iMaxSr)
        End If
        sSoR(0, iAnzSr) = ""


        For b5 = 0 To iBuff - 1
            If b5 = 0 Then
                If sBuff(b5).EndsWith(" SOUR") Then
                    sSouT = ""
                Else
                    i3 = sBuff(b5).IndexOf(" SOUR")
                    sSouT = sBuff(b5).Substring(i3 + 6)
                End If

            Else
                SplitTagMerkmal(s1, s2, sBuff(b5))
                If s1 = "1 TITL" Then
                    sSouT &= IIf(sSouT.Length > 0, sBr0, "") & s2
                    s3 = GetConcCont("2"c, s1, b5, sBr0)
                    If s3.Length > 0 Then
                        sSouT &= IIf(sSouT.Length = 0, "", sBr0) & s3
                    End If
                End If
            End If

        Next
        aSoR.Add(xRef)
        sSoR(0, iAnzSr) = sSouT

        iAnzSr += 1


    End Sub
#End Region

    ''' <summary>
    ''' Copies the individual's normalised dates and the places and sources of event types 0 and 2
    ''' into the combined columns 34 to 39. Dates come from sDatBCDB, which BuildDateEP fills, so
    ''' this must run after the record's events were parsed.
    ''' </summary>
    Private Sub CombineBCDB()
        sDaI(34, iRecId) = sDatBCDB(0) '  0 01
        sDaI(35, iRecId) = sDaI(4, iRecId) '  0 02
        sDaI(36, iRecId) = sDaI(5, iRecId) '  0 03
        sDaI(37, iRecId) = sDatBCDB(2) '  0 11
        sDaI(38, iRecId) = sDaI(10, iRecId) '  0 12
        sDaI(39, iRecId) = sDaI(11, iRecId) '  0 13
        ' With chkTaufeErs set, empty values of type 0 and 2 are taken from type 1 and 3 (date,
        ' place, source and date code), but only while the combined column is still empty or
        ' sDat0.
        If boBirTau Then
            If sDaI(3, iRecId) = "" Then
                sDaI(3, iRecId) = sDaI(6, iRecId)     ' Taufe Jahr nach Geburt umsetzen
                bDaI(0, iRecId) = bDaI(1, iRecId)
            End If
            If sDaI(9, iRecId) = "" Then
                sDaI(9, iRecId) = sDaI(12, iRecId)    ' Bei leerer Tod Jahr in Beerdigung Jahr
                bDaI(2, iRecId) = bDaI(3, iRecId)
            End If

            If sDaI(34, iRecId) = sDat0 Then sDaI(34, iRecId) = sDatBCDB(1)
            If sDaI(35, iRecId) = "" Then sDaI(35, iRecId) = sDaI(7, iRecId)
            If sDaI(36, iRecId) = "" Then sDaI(36, iRecId) = sDaI(8, iRecId)
            If sDaI(37, iRecId) = sDat0 Then sDaI(37, iRecId) = sDatBCDB(3)
            If sDaI(38, iRecId) = "" Then sDaI(38, iRecId) = sDaI(13, iRecId)
            If sDaI(39, iRecId) = "" Then sDaI(39, iRecId) = sDaI(14, iRecId)

        End If
    End Sub

#Region "GetRecdataf"

    ''' <summary>
    ''' Difference between two "yyyy.mm.dd" dates with a borrow of 30 days per month and 12 months
    ''' per year. "1900.05.20" to "1950.03.10": days 10-20 = -10 becomes 20 with one month borrowed,
    ''' months -1+3-5 = -3 becomes 9 with one year borrowed, years -1+50 = 49, result "49y 9m 20d".
    ''' A zero part, or a zero month or day in either date, drops that part; a negative year gives
    ''' no year part.
    ''' </summary>
    Private Function CalcAgeInYMD(ByVal sLow As String, ByVal sHigh As String) As String
        Dim i1y As Int32


        Dim sTLow() As String = sLow.Split("."c)
        Dim sTHigh() As String = sHigh.Split("."c)

        Dim iTLow(2) As Int32
        Dim iTHigh(2) As Int32
        Dim sTCal(2) As Int32


        For i1y = 0 To 2
            iTLow(i1y) = CInt(sTLow(i1y))
            iTHigh(i1y) = CInt(sTHigh(i1y))
        Next

        sTCal(2) = iTHigh(2) - iTLow(2)
        If sTCal(2) < 0 Then
            sTCal(2) += 30
            sTCal(1) += -1
        End If

        sTCal(1) += iTHigh(1) - iTLow(1)
        If sTCal(1) < 0 Then
            sTCal(1) += 12
            sTCal(0) += -1
        End If


        sTCal(0) += iTHigh(0) - iTLow(0)

        CalcAgeInYMD = IIf(sTCal(0) < 0, "", CStr(sTCal(0)) & "y ") &
                        IIf(sTCal(1) = 0 OrElse iTHigh(1) = 0 OrElse iTLow(1) = 0, "", CStr(sTCal(1)) & "m ") &
                        IIf(sTCal(2) = 0 OrElse iTHigh(2) = 0 OrElse iTLow(2) = 0, "", CStr(sTCal(2)) & "d")

    End Function

    ''' <summary>
    ''' Reads the next line; at end of file ReadLine returns Nothing, which is passed on and ends
    ''' the callers' loops, while an empty line comes back as "". Only lines longer than two
    ''' characters are counted and have leading blanks removed, so iCntGed differs from the physical
    ''' line number when short lines occur.
    ''' </summary>
    Private Function k() As String
        Dim s1 As String

        s1 = oFiR.ReadLine

        If s1 = vbNullString Then
            k = s1
        Else
            If s1.Length > 2 Then
                iCntGed += 1
                s1 = s1.TrimStart()
            End If


            ' Lines are converted to the program's text form according to the character set of the
            ' file.
            Select Case bCharSet
                Case 1      ' iso-8859-x
                    s1 = Base.Ansi2Utf8(s1)
                Case 2      ' iso-8859-x
                    s1 = Base.Ansi2Utf8(Base.Ansel2Ansi(s1, 1))
            End Select

            ' Every 500 counted lines the status text and progress bar are updated, and DoEvents
            ' keeps the window responsive during the read.
            If iCntGed Mod 500 = 0 Then
                GedList.WriteTss(sRtyp & lMb(31) & iCntGed.ToString("#,##0") & " (=> " & iCntGedMax.ToString("#,##0") & ")")
                GedList.prbMain.Value = Math.Min(iCntGed, GedList.prbMain.Maximum)
                Application.DoEvents()
            End If

            k = s1
        End If
    End Function
#End Region

    ''' <summary>
    ''' Splits, sorts and drops repeated entries: once sorted, equal entries are adjacent and only
    ''' the first of each run is kept, so "b;a;b" with ";" gives "a;b". A text without separator is
    ''' returned unchanged.
    ''' </summary>
    Private Function SplitReduJoin(ByVal sTxt As String,
                              ByVal cSep As Char) As String
        Dim j As Int32
        Dim sTmp() As String = sTxt.Split(cSep)
        Dim k As Int32 = sTmp.Length
        Dim m As Int32 = 0

        If k > 1 Then
            Base.SortString_1Dbu(sTmp, 0, sTmp.Length - 1)

            For j = 1 To k - 1
                If sTmp(m) <> sTmp(j) Then
                    m += 1
                    sTmp(m) = sTmp(j)
                End If
            Next

            ReDim Preserve sTmp(m)

            SplitReduJoin = Join(sTmp, cSep)
        Else
            SplitReduJoin = sTxt
        End If

    End Function

#Region "FindRtyp, BuildDate, WriteLogFile, SplitMerkmal"

    Private Function FindRtyp() As Char

        iMaxBuf = 30
        If sBuff.Length <> iMaxBuf Then
            ReDim sBuff(iMaxBuf)
        End If


        sBuff(0) = sFrst           ' Zeile 0 all only beim read
        nBuff = iCntGed
        iBuff = 1
        If sFrst Like "0 @*@ INDI*" Then
            Return "I"c
        ElseIf sFrst Like "0 @*@ FAM*" Then
            Return "F"c

        ElseIf sFrst Like "0 @*@ OBJE*" Then
            Return "O"c

        ElseIf sFrst Like "0 @*@ SOUR*" Then
            Return "S"c

        ElseIf sFrst Like "0 @*@ NOTE*" Then
            Return "N"c

        ElseIf sFrst Like "0 @*@ SNOTE*" Then
            Return "N"c

        ElseIf sFrst Like "0 @*@ REPO*" Then
            Return "R"c

        ElseIf sFrst Like "0 @*@ _LOC*" Then
            Return "L"c

        ElseIf sFrst.StartsWith("0 TRLR") Then
            Return "T"c

        ElseIf sFrst.StartsWith("0 @") Then
            Return "X"c

        Else
            Return "D"c
        End If

    End Function

    Public Shared Sub LogWrite(ByVal i As Int32,
                               ByVal xref As String,
                               ByVal n As String,
                               ByVal rec As String,
                               ByVal sNam As String,
                               Optional ByVal c As String = "-")
        Dim s As String = " " & c & "> "
        ' The arrow after n is left out only when i is 0 and rec is empty.
        n = IIf(n.Length = 0, "", s & n) & IIf(i = 0 AndAlso rec.Length = 0, "", s)
        If i > 0 Then
            oLogFile.WriteLine(CStr(i) & ": " & xref & n & rec & sNam)
            iLogG += 1
        Else
            oLogFile.WriteLine("I: " & xref & n & rec & sNam)
            kLogG += 1
        End If
    End Sub

    Private Function GetName() As Object
        Dim i1 As Int32
        Dim ii As Int32 = Math.Min(5, iBuff - 1)
        Dim sName As String = ""
        For i1 = 1 To ii
            If sBuff(i1).StartsWith("1 NAME ") Then
                sName = "  [" & sBuff(i1).Substring(7) & "]"
                Exit For
            End If
        Next
        Return sName
    End Function

    Private Sub WriteLogFile(ByVal iB As Int32,
                             ByVal sLvl As String,
                             Optional ByVal rmrk As String = "")
        LogWrite(iCntGed - (iBuff - iB),
                 xRef, sLvl, sBuff(iB) & rmrk, GetName(), "-")

    End Sub

    ''' <summary>
    ''' Splits "n TAG value" into "n TAG" and the value: for "2 DATE 1 JAN 1900", the blank after
    ''' the tag is found at 4 in the text from index 2, so s1 = "2 DATE" and s2 = "1 JAN 1900". A
    ''' line without a value, such as "1 BIRT", returns the whole line and "". The level must be one
    ''' character.
    ''' </summary>
    Private Sub SplitTagMerkmal(ByRef s1 As String,
                         ByRef s2 As String,
                         ByVal r As String)
        Dim i3 As Int32
        Dim boConc As Boolean

        s1 = r.Substring(2)
        ' For "CONC" followed by two blanks the value is not trimmed, so the blank that belongs to
        ' the joined text survives: "2 CONC  abc" gives " abc".
        boConc = s1.StartsWith("CONC  ")             ' 2 Spaces üble Sache
        i3 = s1.IndexOf(" ")
        If i3 < 0 Then
            s1 = r
            s2 = ""
            Exit Sub
        End If
        s1 = r.Substring(0, i3 + 2)
        If boConc Then
            s2 = r.Substring(i3 + 3)
        Else
            s2 = r.Substring(i3 + 3).Trim
        End If

        Select Case bCharSet
            Case 1
                s2 = Base.Ansi2Utf8(s2)
            Case 2
                s2 = Base.Ansi2Utf8(Base.Ansel2Ansi(s2, 1))
        End Select
    End Sub
#End Region

#Region "Sub Level 2/3 lokalisieren auslesen speichern Unter Ebenen iB += 1"
    ''' <summary>
    ''' Moves iB to the last following line whose level character is at least cLvl; the character
    ''' comparison works for single-digit levels. With cLvl "2" and next lines "2 DATE", "3 SOUR",
    ''' "1 DEAT", iB stops on "3 SOUR". All GetSubLvl* loops use this same condition.
    ''' </summary>
    Private Sub SkipSubLvl(ByVal cLvl As Char, ByRef iB As Int32)
        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
        End While

    End Sub

    ''' <summary>
    ''' Prepares slot iFamC with defaults and scans the sub-lines for "cLvl FAMC" directly followed
    ''' by "cLvl+1 ADOP"; each pair is stored and advances iFamC. HUSB and WIFE mark one parent as
    ''' adopted with code 2, any other value both.
    ''' </summary>
    Private Sub GetSubLvlAdop(ByVal cLvl As Char, ByRef iB As Int32)
        Dim s1 As String = ""
        Dim s2 As String = ""

        ' Next level as character: "2" gives "3".
        Dim cLvlC As Char = Chr(1 + Asc(cLvl))

        sFamC(0, iFamC) = iFamC.ToString
        sFamC(1, iFamC) = ""
        sFamC(2, iFamC) = ""
        sFamC(3, iFamC) = ""
        sFamC(4, iFamC) = "00"
        sFamC(5, iFamC) = "9"
        sFamC(6, iFamC) = "9"

        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            If s1 = cLvl & " FAMC" AndAlso iB < iBuff - 1 AndAlso sBuff(iB + 1).StartsWith(cLvlC & " ADOP") Then
                sFamC(1, iFamC) = s2
                iB += 1
                SplitTagMerkmal(s1, s2, sBuff(iB))

                Select Case s2
                    Case "HUSB"
                        sFamC(2, iFamC) = "adopted"
                        sFamC(5, iFamC) = "2"
                    Case "WIFE"
                        sFamC(3, iFamC) = "adopted"
                        sFamC(6, iFamC) = "2"
                    Case Else
                        sFamC(2, iFamC) = "adopted"
                        sFamC(5, iFamC) = "2"
                        sFamC(3, iFamC) = "adopted"
                        sFamC(6, iFamC) = "2"
                End Select

                ' Example: "2 FAMC @F3@" with "3 ADOP WIFE" gives codes 9 and 2, which
                ' BuildRelaTypeLH orders and joins to "29".
                sFamC(4, iFamC) = BuildRelaTypeLH(sFamC(5, iFamC), sFamC(6, iFamC))
                iFamC += 1

            End If

        End While
    End Sub

    ''' <summary>
    ''' Collects associations of the current individual. For methods other than 3, each sub-line
    ''' equal to sTagDef(idx, 1) is stored with iRecId, its value and att; other sub-lines go to
    ''' GetSubLvlRecNo. For method 3, role lines carrying "_EVN" plus an id link the individual to
    ''' an event id in iBezE/sBezE.
    ''' </summary>
    Private Sub GetSubLvlAssoI(ByVal cLvl As Char,
                          ByVal sLvl As String,
                          ByVal att As String,
                          ByRef iB As Int32,
                          ByVal idx As Int32)
        Dim s1 As String = ""
        Dim sT As String = ""
        Dim i1Pos As Int32
        Dim i1Id As Int32
        Dim boia As Boolean = True

        If bGedMeth(4) <> 3 Then
            ' Capacity is checked once before the loop and grows by P100.
            If iRecAssI > iMaxAssI Then
                iMaxAssI += P100
                ReDim Preserve sAssI(1, iMaxAssI)
                ReDim Preserve iAssI(1, iMaxAssI)
            End If

            While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
                iB += 1
                SplitTagMerkmal(s1, sT, sBuff(iB))
                If s1 = sTagDef(idx, 1) Then
                    boia = False
                    iAssI(0, iRecAssI) = iRecId
                    sAssI(0, iRecAssI) = sT    'Attribut
                    sAssI(1, iRecAssI) = att   'Attribut
                    iRecAssI += 1
                Else                  ' Level 3 ff auslesen

                    GetSubLvlRecNo(cLvl, iB, "I"c, True)
                End If
            End While

            ' With method 2 and no matching sub-line, the tag name of sLvl without its level
            ' prefix is stored as the text.
            If boia AndAlso bGedMeth(4) = 2 Then
                iAssI(0, iRecAssI) = iRecId
                sAssI(0, iRecAssI) = sLvl.Substring(2)
                sAssI(1, iRecAssI) = att    'Beist.
                iRecAssI += 1
            End If
        Else
            If iRecBezE > iMaxBezE Then
                iMaxBezE += E100
                ReDim Preserve iBezE(1, iMaxBezE)
                ReDim Preserve sBezE(0, iMaxBezE)
            End If

            While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
                iB += 1
                SplitTagMerkmal(s1, sT, sBuff(iB))
                Select Case s1
                    Case "2" & sRelaRole
                        i1Pos = sT.IndexOf("_EVN")
                        If i1Pos > -1 Then
                            ' The id starts five characters after "_EVN", so one character between
                            ' marker and number is skipped: "_EVN 17" gives 17; only ids above 0
                            ' are stored.
                            i1Id = CInt(sT.Substring(i1Pos + 5))
                            If i1Id > 0 Then
                                iBezE(0, iRecBezE) = iRecId
                                iBezE(1, iRecBezE) = i1Id    'det Even2TypeId/DateId
                                sBezE(0, iRecBezE) = att ' Beziehungstext Asso
                                iRecBezE += 1
                            End If
                        End If
                    Case "2 TYPE"

                    Case Else                  ' Level 3 ff auslesen
                        GetSubLvlRecNo(cLvl, iB, "I"c, True)

                End Select
            End While
        End If


    End Sub

    ''' <summary>
    ''' Parses one individual event block of type typ (0 to 3) into sDaI columns i = 3 + 3*typ: date
    ''' at i, place at i+1, source at i+2 (type 2 gives 9, 10 and 11, and CAUS goes to column 24
    ''' only for type 2). Dates are also normalised by BuildDateEP; free-text dates are listed with
    ''' their file line.
    ''' </summary>
    Private Sub GetSubLvlBCDB(ByVal cLvl As Char,
                              ByVal typ As Int32,
                              ByRef iB As Int32)
        Dim i As Int32 = 3 + typ * 3
        Dim s As String = ""
        Dim sT As String = ""
        ' sEvn is "X" unless association method 3 is active; a split tag always starts with a
        ' level digit, so "X" matches no line.
        Dim sEvn As String = IIf(bGedMeth(4) = 3, "2 _EVN", "X")
        Dim g As Char = "I"c

        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(s, sT, sBuff(iB))
            Select Case s
                Case sEvn
                    BuildEvnAsso(sT, g)

                Case "2 DATE"
                    sDaI(i, iRecId) = sT
                    BuildDateEP(sT, typ)
                    If Base.IsDateFreitext(sT) Then aDateListTxt.Add((iCntGed - (iBuff - iB)).ToString.PadLeft(7) & ": " & xRef & " -> " & sBuff(iB))
                Case "2 PLAC"
                    sDaI(1 + i, iRecId) = BuildPlac(sT)
                    GetSubLvlRecNo("3"c, iB, g, False)
                Case "2 CAUS"
                    If typ = 2 Then sDaI(24, iRecId) = sT
                Case "2 NOTE", "2 SNOTE"
                    GetSubLvlNote("3"c, sT, iB, 17, g)
                Case "2 SOUR"
                    GetSubLvlSour("3"c, sT, iB, 2 + i, g)
                ' Evaluated after the fixed cases, so a configured tag that equals one of them is
                ' handled by that earlier case.
                Case sTagDef(5, 0)           '2 ASSO
                    GetSubLvlAssoI("3"c, s, sT, iB, 5)
                Case Else                  ' Level 3 ff auslesen
                    GetSubLvlRecNo("3"c, iB, g, True)

            End Select
        End While
    End Sub


    ''' <summary>
    ''' Walks a fact or event block: TYPE is ignored, PLAC is passed to BuildPlac only for its
    ''' GetEvenResiLoc side effect (the returned place is dropped), everything else goes to
    ''' GetSubLvlRecNo.
    ''' </summary>
    Private Sub GetSubLvlFact(ByVal cLvl As Char,
                              ByRef iB As Int32,
                              ByVal grp As Char)
        Dim s As String = ""
        Dim sT As String = ""
        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(s, sT, sBuff(iB))
            If s = "2 TYPE" Then
            ElseIf s = "2 PLAC" Then
                BuildPlac(sT, grp)
                GetSubLvlRecNo("3"c, iB, grp, False)   'Level 3 ff evtl. Beruf.
            Else        ' Level 3 ff auslesen
                GetSubLvlRecNo("3"c, iB, grp, True)
            End If
        End While

    End Sub

    ''' <summary>
    ''' Builds one sFamC slot for a FAMC link to family att from its sub-lines: PEDI sets both
    ''' parents, _FREL only the father, _MREL only the mother, and the exact line "2 STAT
    ''' challenged" (only with group 6 on) makes both uncertain. Texts are stored only for codes
    ''' other than "0", and the combined code comes from BuildRelaTypeLH. Example: "2 PEDI adopted"
    ''' gives code 2 for both, texts "adopted" and combined "22".
    ''' </summary>
    Private Sub GetSubLvlFamC(ByVal cLvl As Char,
                              ByVal att As String,
                              ByRef iB As Int32)
        Dim s As String
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim rel As Char

        sFamC(0, iFamC) = iFamC.ToString   ' idxTxt
        sFamC(1, iFamC) = att   ' FAMC idxId
        sFamC(2, iFamC) = ""    ' HUSB
        sFamC(3, iFamC) = ""    ' WIFE
        sFamC(4, iFamC) = "00"  ' HUSB,WIFE
        sFamC(5, iFamC) = "9"   ' HUSB
        sFamC(6, iFamC) = "9"   ' WIFE

        Do While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            ' Without group 6 the line splits into "2 STAT" and "challenged", which no case
            ' handles.
            If boGedDef(6) AndAlso sBuff(iB) = "2 STAT challenged" Then
                s1 = sBuff(iB)
                s2 = "uncertain"
            Else
                SplitTagMerkmal(s1, s2, sBuff(iB))
            End If
            s = s2.ToLower
            rel = GetRelChil2HusbWife(s)

            Select Case s1
                Case "2 STAT challenged"
                    sFamC(2, iFamC) = s2
                    sFamC(3, iFamC) = s2
                    sFamC(5, iFamC) = rel
                    sFamC(6, iFamC) = sFamC(5, iFamC)
                Case "2 PEDI"
                    sFamC(5, iFamC) = rel
                    sFamC(6, iFamC) = rel
                    If rel <> "0" Then
                        sFamC(2, iFamC) = s2
                        sFamC(3, iFamC) = s2
                    End If
                Case "2 _FREL"
                    sFamC(5, iFamC) = rel
                    If rel <> "0" Then
                        sFamC(2, iFamC) = s2
                    End If
                Case "2 _MREL"
                    sFamC(6, iFamC) = rel
                    If rel <> "0" Then
                        sFamC(3, iFamC) = s2
                    End If
            End Select

        Loop

        sFamC(4, iFamC) = BuildRelaTypeLH(sFamC(5, iFamC), sFamC(6, iFamC))
        iFamC += 1

    End Sub

    ''' <summary>
    ''' Orders the two one-character codes and joins them; the pairs 9/9 and 0/9 give "00", meaning
    ''' no special relation. ("2","0") gives "02", ("3","9") gives "39".
    ''' </summary>
    Private Function BuildRelaTypeLH(ByVal sLo As String,
                                 ByVal sHi As String) As String
        Dim sT As String

        If sHi < sLo Then
            sT = sHi
            sHi = sLo
            sLo = sT
        End If

        If (sLo = "0" OrElse sLo = "9") AndAlso sHi = "9" Then
            BuildRelaTypeLH = "00"
        Else
            BuildRelaTypeLH = sLo & sHi
        End If

    End Function

    ''' <summary>
    ''' Clears all ten link slots and the slot count before the slots are refilled from stored data.
    ''' </summary>
    Private Sub Init_sFamC()
        Dim i As Int32
        Dim j As Int32

        For i = 0 To 6
            For j = 0 To 9
                sFamC(i, j) = ""        ' initialisieren
            Next
        Next
        iFamC = 0


    End Sub

    ''' <summary>
    ''' Searches the lists in the order birth, uncertain, adopted, foster and returns "0" to "3", or
    ''' "4" when no list holds the word; "?" is found as ";?;" in the uncertain list and gives "1".
    ''' The lists are set only once TransDataPro has handled txtElKiBez.
    ''' </summary>
    Private Function GetRelChil2HusbWife(ByVal sTxt As String) As Char
        sTxt = ";" & sTxt & ";"  ' Format ;uncertain;

        If sBirth.IndexOf(sTxt) > -1 Then
            GetRelChil2HusbWife = "0"c
        ElseIf sUncertain.IndexOf(sTxt) > -1 Then
            GetRelChil2HusbWife = "1"c
        ElseIf sAdopted.IndexOf(sTxt) > -1 Then
            GetRelChil2HusbWife = "2"c
        ElseIf sFoster.IndexOf(sTxt) > -1 Then
            GetRelChil2HusbWife = "3"c
        Else
            GetRelChil2HusbWife = "4"c
        End If

    End Function


    ''' <summary>
    ''' Processes the stored family records in stored order: each one is split back into sBuff, xRef
    ''' and nBuff are restored and iCntGed is set to nBuff + iBuff, so the line numbers in the log
    ''' match the file as during the read. iRecFd is the index of the family being handled; the line
    ''' counter is restored when all are done.
    ''' </summary>
    Private Sub GetRecDataF()
        Dim i As Int32
        Dim iCnt As Int32
        If iAnzE > 0 Then
            iCnt = iCntGed
            cRtyp = "F"c
            GedList.prbMain.Visible = (iAnzE > 500)
            GedList.prbMain.Maximum = iAnzE
            iRecFd = 0
            For i = 0 To iAnzE - 1
                If i Mod 100 = 0 Then
                    GedList.WriteTss(lMb(43) & " FAM (=> " & iAnzE.ToString("#,##0") & " )")
                    GedList.prbMain.Value = Math.Min(i, GedList.prbMain.Maximum)
                    Application.DoEvents()
                End If

                sBuff = Split(CStr(aFamRec(i)), sBr0)
                iBuff = sBuff.Length

                nBuff = CInt(aFamLn(i))
                xRef = CStr(aFamId(i))
                iCntGed = nBuff + iBuff
                PrepRecFamData()
                If boGedErr Then Exit Sub
                iRecFd += 1
            Next
            GedList.prbMain.Visible = False
            iCntGed = iCnt
        End If

    End Sub

    ''' <summary>
    ''' Family version of the association collection for methods other than 3; records iRecFd with
    ''' the role value and att. With method 3 the block is left alone, iB does not move and the
    ''' caller's loop goes on with the sub-lines.
    ''' </summary>
    Private Sub GetSubLvlAssoF(ByVal cLvl As Char,
                              ByVal sLvl As String,
                              ByVal att As String,
                              ByRef iB As Int32,
                              ByVal idx As Int32)
        Dim s1 As String = ""
        Dim sT As String = ""
        Dim boia As Boolean = True

        If bGedMeth(4) <> 3 Then
            If iRecAssF > iMaxAssF Then
                iMaxAssF += E100
                ReDim Preserve sAssF(1, iMaxAssF)
                ReDim Preserve iAssF(1, iMaxAssF)
            End If

            While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
                iB += 1
                SplitTagMerkmal(s1, sT, sBuff(iB))
                If s1 = sTagDef(idx, 1) Then
                    boia = False
                    iAssF(0, iRecAssF) = iRecFd      ' idxId
                    sAssF(0, iRecAssF) = sT          ' idxTxt
                    sAssF(1, iRecAssF) = att         ' Add Text
                    iRecAssF += 1
                Else
                    GetSubLvlRecNo(cLvl, iB, "F"c, True)
                End If
            End While

            If boia AndAlso bGedMeth(4) = 2 Then
                iAssF(0, iRecAssF) = iRecFd
                sAssF(0, iRecAssF) = sLvl.Substring(2)
                sAssF(1, iRecAssF) = att
                iRecAssF += 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks a family event or residence block; a RESI block uses group W (residence option) and
    ''' others group F for BuildPlac, whose returned place is dropped because only its
    ''' GetEvenResiLoc call matters here.
    ''' </summary>
    Private Sub GetSubLvlEvenResiF(ByVal cLvl As Char,
                                   ByVal sLvl As String,
                          ByRef iB As Int32)
        Dim s1 As String = ""
        Dim sT As String = ""
        Dim grp As Char
        grp = IIf(sLvl.StartsWith("1 RESI"), "W"c, "F"c)
        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)

            iB += 1
            SplitTagMerkmal(s1, sT, sBuff(iB))
            Select Case s1
                Case "2 TYPE"
                Case "2 PLAC"
                    BuildPlac(sT, grp)
                Case sTagDef(5, 0) 'Assoziation
                    GetSubLvlAssoF("3"c, s1, sT, iB, 5)
                Case Else
                    GetSubLvlRecNo("3"c, iB, "F"c, True)
            End Select
        End While

    End Sub

    Private Function Build_sFamC_Idx(ByVal idx As Int32) As Int32
        Dim saFamC() As String
        Dim sAttr() As String
        Dim i1 As Int32
        Dim i2 As Int32
        Dim aFamCidx As New ArrayList

        '   Array sFamC aufbereiten
        Call Init_sFamC()


        saFamC = sDaI(43, idx).Trim(sBr0).Split(sBr0)
        iFamC = saFamC.Length

        aFamCidx.Clear()

        For i1 = 0 To iFamC - 1
            sAttr = saFamC(i1).Split(sTs1)
            aFamCidx.Add(sAttr(1))
            For i2 = 0 To 6
                sFamC(i2, i1) = sAttr(i2)
            Next
        Next
        Return aFamCidx.IndexOf(xRef)


    End Function
    ''' <summary>
    ''' Copies father and mother ids from the current family iRecFd into individual idx: when the
    ''' individual has no stored FAMC details and sBez is "00", or when its first FAMC slot names
    ''' this family. Row 2 of iDaF goes to row 1 of iDaI and row 1 to row 2.
    ''' </summary>
    Private Sub FindIdFatherMother(ByVal idx As Int32,
                                  ByVal sBez As String)

        If sDaI(43, idx).Length = 0 AndAlso sBez = "00" Then
            iDaI(1, idx) = iDaF(2, iRecFd)   'Übernehme Vater id
            iDaI(2, idx) = iDaF(1, iRecFd)   'Übernehme Mutter id
            Exit Sub
        End If

        If sFamC(1, 0) = xRef Then
            iDaI(1, idx) = iDaF(2, iRecFd)   'Übernehme Vater id
            iDaI(2, idx) = iDaF(1, iRecFd)   'Übernehme Mutter id
        End If

    End Sub

    ''' <summary>
    ''' Parses a family event block of type typ (4 and up) into sDaF columns i = 3*typ - 12: type 4
    ''' uses date 0, place 1, source 2 and type 5 uses 3, 4 and 5. Notes always go to index 3, and
    ''' BuildDateEP keeps the first accepted date in sDaF(7).
    ''' </summary>
    Private Sub GetSubLvlM(ByVal cLvl As Char,
                              ByVal typ As Int32,
                              ByRef iB As Int32)
        Dim i As Int32 = -12 + typ * 3      'für die Indexierung 12/15/18
        Dim s As String = ""
        Dim sT As String = ""
        Dim sEvn As String = IIf(bGedMeth(4) = 3, "2 _EVN", "X")
        Dim g As Char = "F"c


        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(s, sT, sBuff(iB))
            Select Case s
                Case sEvn
                    BuildEvnAsso(sT, g)
                Case "2 DATE"
                    sDaF(i, iRecFd) = sT
                    BuildDateEP(sT, typ)
                    If Base.IsDateFreitext(sT) Then aDateListTxt.Add((iCntGed - (iBuff - iB)).ToString.PadLeft(7) & ": " & xRef & " -> " & sBuff(iB))
                Case "2 PLAC"
                    sDaF(1 + i, iRecFd) = BuildPlac(sT)
                    GetSubLvlRecNo("3"c, iB, g, False)
                Case "2 SOUR"
                    GetSubLvlSour("3"c, sT, iB, 2 + i, g)
                Case "2 NOTE", "2 SNOTE"
                    GetSubLvlNote("3"c, sT, iB, 3, "F"c)
                Case sTagDef(5, 0)  'Assoziation
                    GetSubLvlAssoF("3"c, s, sT, iB, 5)
                Case Else                  ' Level 3 ff auslesen
                    GetSubLvlRecNo("3"c, iB, g, True)
            End Select

        End While

    End Sub


    ''' <summary>
    ''' Collects extra-selection texts for a family line sLvl: every selection whose level-1 tag
    ''' matches restarts from the same position iK, takes a level-2 or level-3 value or the whole
    ''' text, and appends it to sZusF with sBr0. For EVEN and FACT the 2 TYPE text must equal the
    ''' configured type. Notes starting with "~" are skipped when that option is set.
    ''' </summary>
    Private Sub GetSubLvlZusF(ByVal cLvl As Char,
                              ByVal sLvl As String,
                              ByVal att As String,
                              ByVal iB As Int32)
        Dim i1 As Int32
        Dim s As String = ""
        Dim iK As Int32 = iB ' initialisiere obere Grenze
        Dim iK1 As Int32 = iB ' initialisiere obere Grenze

        If boResnNote AndAlso sLvl.EndsWith(" NOTE") AndAlso att.StartsWith("~") Then
            SkipSubLvl(cLvl, iB)
            Exit Sub
        End If

        For i1 = 0 To 3
            If sZusSelF(i1, 0) = sLvl Then
                iB = iK
                s = ""
                If boZusSelET(i1, 0) Then
                    If boZusSelET(i1, 1) Then
                        s = GetSubLvlZus2(sZusSelF(i1, 1), sZusSelF(i1, 2), iB)
                    Else
                        s = GetSubLvlNS_OZ(cLvl, sLvl, att, iB)
                    End If
                Else
                    If sZusSelF(i1, 3) = GetTypeText(iB) Then
                        If boZusSelET(i1, 1) Then
                            s = GetSubLvlZus2(sZusSelF(i1, 1), sZusSelF(i1, 2), iB)
                        Else
                            s = att
                        End If
                    End If
                End If
                ' Looked-up note and source texts start with sBr0, which is removed so that no
                ' empty value is joined in.
                If s.Length > 0 AndAlso s.StartsWith(sBr0) Then s = s.Substring(1)
                If s.Length > 0 Then sZusF(i1) &= IIf(sZusF(i1).Length > 0, sBr0, "") & s
                iK1 = Math.Max(iK1, iB)
            End If
        Next
        iB = iK1
    End Sub

    ''' <summary>
    ''' Scans all following lines of level 2 and deeper for sTag2; iB is a copy, so the caller's
    ''' position does not move. Each hit gives either its level-3 value (sTag3) or its own text with
    ''' continuation, and DATE values are normalised by Convert1Date; hits are joined with sBr0.
    ''' </summary>
    Private Function GetSubLvlZus2(ByVal sTag2 As String,
                          ByVal sTag3 As String,
                          ByVal iB As Int32) As String
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim s As String = ""
        GetSubLvlZus2 = ""

        While iB < iBuff - 1 AndAlso "2" <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            If s1 = sTag2 Then

                If boResnNote AndAlso s1.EndsWith(" NOTE") AndAlso s2.StartsWith("~") Then
                    SkipSubLvl("3"c, iB)
                    Continue While
                End If
                If sTag3 <> "" Then             'gemäß Definition
                    s = GetSubLvlOZ3(sTag3, iB)
                Else                ' PLAC/OCCU/TYPE ff wenn vorhanden
                    s = GetSubLvlNS_OZ("3"c, s1, s2, iB)
                End If
                If sTag2 = "2 DATE" Then s = Convert1Date(s)
                If s.Length > 0 AndAlso s.StartsWith(sBr0) Then s = s.Substring(1)
                If s.Length > 0 Then GetSubLvlZus2 &= IIf(GetSubLvlZus2.Length > 0, sBr0, "") & s
            End If
        End While

    End Function

    ''' <summary>
    ''' Same search one level deeper, for sTag3 among lines of level 3 and deeper; iB is passed by
    ''' reference, so lines consumed here are not scanned again by GetSubLvlZus2.
    ''' </summary>
    Private Function GetSubLvlOZ3(ByVal sTag3 As String,
                             ByRef iB As Int32) As String
        Dim s As String
        Dim s1 As String = ""
        Dim s2 As String = ""
        GetSubLvlOZ3 = ""

        While iB < iBuff - 1 AndAlso "3" <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            If s1 = sTag3 Then

                If boResnNote AndAlso s1.EndsWith(" NOTE") AndAlso s2.StartsWith("~") Then
                    SkipSubLvl("4"c, iB)
                    Continue While
                End If

                s = GetSubLvlNS_OZ("4"c, s1, s2, iB)
                If sTag3 = "3 DATE" Then s = Convert1Date(s)
                If s.Length > 0 AndAlso s.StartsWith(sBr0) Then s = s.Substring(1)
                If s.Length > 0 Then GetSubLvlOZ3 &= IIf(GetSubLvlOZ3.Length > 0, sBr0, "") & s
            End If
        End While

    End Function


    ''' <summary>
    ''' Output-column version of GetSubLvlZusF for family lines: the level-1 tag is compared with
    ''' Like, so a column defined as "1 *" takes every level-1 line, and results are appended to
    ''' sOutF.
    ''' </summary>
    Private Sub GetSubLvlOutF(ByVal cLvl As Char,
                              ByVal sLvl As String,
                              ByVal att As String,
                              ByVal iB As Int32)
        Dim i As Int32
        Dim s As String = ""

        If boResnNote AndAlso sLvl.EndsWith(" NOTE") AndAlso att.StartsWith("~") Then
            SkipSubLvl(cLvl, iB)
            Exit Sub
        End If

        For i = 0 To iOutIdxMax
            If sLvl Like sOutSelF(i, 0) Then
                s = ""
                If boOutSelET(i, 0) Then
                    If boOutSelET(i, 1) Then
                        s = GetSubLvlOut2(sOutSelF(i, 1), sOutSelF(i, 2), iB)
                    Else
                        Dim k As Int32 = iB           'reset index Pointer
                        s = GetSubLvlNS_OZ(cLvl, sLvl, att, iB)
                        iB = k
                    End If
                Else
                    If sOutSelF(i, 3) = GetTypeText(iB) Then
                        If sOutSelF(i, 1) <> "" Then
                            s = GetSubLvlOut2(sOutSelF(i, 1), sOutSelF(i, 2), iB)
                        Else
                            s = att
                        End If
                    End If
                End If

                If s.Length > 0 AndAlso s.StartsWith(sBr0) Then s = s.Substring(1)
                If s.Length > 0 Then sOutF(i) &= IIf(sOutF(i).Length > 0, sBr0, "") & s
            End If
        Next

    End Sub

    ''' <summary>
    ''' Like GetSubLvlZus2 but for output columns and without date conversion.
    ''' </summary>
    Private Function GetSubLvlOut2(ByVal sTag2 As String,
                          ByVal sTag3 As String,
                          ByVal iB As Int32) As String
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim s As String = ""
        GetSubLvlOut2 = ""

        While iB < iBuff - 1 AndAlso "2" <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            If s1 = sTag2 Then

                If boResnNote AndAlso s1.EndsWith(" NOTE") AndAlso s2.StartsWith("~") Then
                    SkipSubLvl("3"c, iB)
                    Continue While
                End If

                If sTag3 <> "" Then             'gemäß Definition
                    s = GetSubLvlOZ3(sTag3, iB)
                Else                ' PLAC/OCCU/TYPE ff wenn vorhanden
                    s = GetSubLvlNS_OZ("3"c, s1, s2, iB)
                End If
                If s.Length > 0 AndAlso s.StartsWith(sBr0) Then s = s.Substring(1)

                If s.Length > 0 Then GetSubLvlOut2 &= IIf(GetSubLvlOut2.Length > 0, sBr0, "") & s
            End If
        End While

    End Function

    ''' <summary>
    ''' Value with its continuation: NOTE, SNOTE and SOUR go through GetSubLvlNoSoOZ (pointer lookup
    ''' or inline text); any other tag returns att plus its CONT/CONC text, and "2 PLAC" is first
    ''' cut to iPlacKomma parts.
    ''' </summary>
    Private Function GetSubLvlNS_OZ(ByVal cLvl As Char,
                                    ByVal sLvl As String,
                                    ByVal att As String,
                                    ByRef iB As Int32) As String
        Select Case sLvl
            Case "1 NOTE", "2 NOTE", "3 NOTE"
                GetSubLvlNS_OZ = GetSubLvlNoSoOZ(cLvl, att, iB, "N"c)
            Case "1 SNOTE", "2 SNOTE", "3 SNOTE"
                GetSubLvlNS_OZ = GetSubLvlNoSoOZ(cLvl, att, iB, "N"c)
            Case "1 SOUR", "2 SOUR", "3 SOUR"
                GetSubLvlNS_OZ = GetSubLvlNoSoOZ(cLvl, att, iB, "S"c)

            Case Else
                ' wenn mehr als 1 Komma ist, dann reduzieren
                If sLvl = "2 PLAC" AndAlso iPlacKomma > 0 Then att = Base.Reduce2Limit(att, iPlacKomma, ","c)
                GetSubLvlNS_OZ = att & GetConcContOZ(cLvl, iB)
        End Select

    End Function

    ''' <summary>
    ''' A value starting with "@" is looked up as a stored note or source text (GetNSarrDat) and its
    ''' sub-lines are not consumed. Otherwise the inline text is joined with the continuation; sBr0
    ''' is placed between them only when the continuation holds no sBr0 itself, so "A" with "2 CONT
    ''' B" gives "A¤B".
    ''' </summary>
    Private Function GetSubLvlNoSoOZ(ByVal cLvl As Char,
                                     ByVal att As String,
                                     ByRef iB As Int32,
                                     ByVal typ As Char) As String

        If att.StartsWith("@") Then
            GetSubLvlNoSoOZ = GetNSarrDat(att, typ)
        Else
            GetSubLvlNoSoOZ = GetConcContOZ(cLvl, iB)
            GetSubLvlNoSoOZ = att & IIf(att.Length > 0 AndAlso GetSubLvlNoSoOZ.Length > 0 AndAlso GetSubLvlNoSoOZ.IndexOf(sBr0) < 0, sBr0, "") & GetSubLvlNoSoOZ
        End If
    End Function

    ''' <summary>
    ''' Collects CONT texts (repeated blanks reduced, empty ones skipped, each preceded by sBr0) and
    ''' appends CONC texts directly; other lines at level cLvl or deeper are passed over.
    ''' </summary>
    Private Function GetConcContOZ(ByVal cLvl As Char,
                               ByRef iB As Int32) As String
        Dim s1 As String = ""
        Dim s2 As String = ""
        GetConcContOZ = ""

        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)
            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            Select Case s1
                Case cLvl & " CONT"
                    s2 = Base.RemMultBlank(s2)
                    If s2.Length > 0 Then GetConcContOZ &= sBr0 & s2
                Case cLvl & " CONC"
                    GetConcContOZ &= s2
            End Select
        End While

    End Function

    ''' <summary>
    ''' Normalises one event date and keeps it only if no accepted date of that type exists yet:
    ''' types 0 to 3 go to sDatBCDB and bDaI, higher types to sDaF(7) and bDaF of the current
    ''' family. An empty date resets the slot to sDat0. Of a range, the second date is used unless
    ''' it is sDat0.
    ''' </summary>
    Private Sub BuildDateEP(ByVal sDat As String,
                            ByVal typ As Int32)
        Dim bDa(3) As Int32
        Dim sDa() As String = {"", "", ""}
        Dim sDatRes As String
        Dim i1 As Int32
        Dim iTyp As Int32
        Dim boDatAccepted As Boolean

        If sDat.Length = 0 Then
            If typ > 3 Then
                sDaF(7, iRecFd) = sDat0
            Else
                sDatBCDB(typ) = sDat0
            End If
            Exit Sub
        Else
            sDat = Base.Rem1Parenthesis(Base.BuildDate_Corr(sDat))
            Build2Date(bDa, sDa, boDatAccepted, sDat, "E"c)

            iTyp = IIf(sDa(1) = sDat0, 0, 1)
            sDatRes = sDa(iTyp)
            i1 = bDa(iTyp)

            ' With the form options set, unknown parts are filled: "1900.00.00" becomes
            ' "1900.07.01" (chkDateInM) and "1900.05.00" becomes "1900.05.15" (chkDateInD); only
            ' slashes precede the zeros, so the year is not touched.
            If sDatRes Like ("####.##.##") AndAlso sDatRes <> sDat0 Then
                If sDatRes.EndsWith(".00.00") AndAlso GedList.chkDateInM.Checked Then
                    sDatRes = sDatRes.Replace(".00.00", ".07.01")
                ElseIf sDatRes.EndsWith(".00") AndAlso GedList.chkDateInD.Checked AndAlso sDatRes.EndsWith(".00.00") = False Then
                    sDatRes = sDatRes.Replace(".00", ".15")
                End If
            End If

            If sDatRes <> sDat0 Then   ' Nur anders datum als 0000.00.00

                If typ > 3 Then
                    If sDaF(7, iRecFd) = sDat0 Then
                        sDaF(7, iRecFd) = sDatRes
                        bDaF(0, iRecFd) = i1
                    End If
                Else
                    If sDatBCDB(typ) = sDat0 Then
                        sDatBCDB(typ) = sDatRes
                        bDaI(typ, iRecId) = i1
                    End If
                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Parses a date phrase into up to two "yyyy.mm.dd" texts in sDaJMT(0) and (1), both sDat0 by
    ''' default, and leftover text in sDaJMT(2); boDa turns False when the phrase is not fully
    ''' accepted. Steps: blanks reduced, bracketed text set aside, upper-cased, "INT " kept aside,
    ''' unacceptable text rejected, then slash or hyphen forms or range keywords split into two
    ''' parts, which Build2_1Date reads.
    ''' </summary>
    Private Sub Build2Date(ByRef bDa() As Int32,
                          ByRef sDaJMT() As String,
                          ByRef boDa As Boolean,
                          ByVal sDatG As String,
                          ByVal typ As Char)
        Dim i1 As Int32
        Dim i2 As Int32

        Dim sDa() As String = {"", ""}        'Einzeldatum
        Dim sDat(,) As String = {{"0000", "00", "00", ""}, {"0000", "00", "00", ""}}
        Dim sInOut As String = ""        'BET/AND/FROM/TO
        Dim sIntPrefix As String = ""
        Dim sTmp As String

        sTmp = sDatG

        For i1 = 0 To 3
            bDa(i1) = 0
        Next

        sDatG = Base.RemMultBlank(sDatG).Trim()

        sDaJMT(0) = sDat0
        sDaJMT(1) = sDat0
        sDaJMT(2) = ""
        boDa = True

        If sDatG.Length = 0 Then
            Exit Sub
        End If

        Base.SplitTextKlammer(sDatG, sInOut)

        sDatG = sDatG.ToUpper
        If sDatG.StartsWith("INT ") Then
            sIntPrefix = "INT "
            sDatG = sDatG.Substring(4)
        End If

        If Not IsDateAccetable(sDatG) Then
            boDa = False                        'solche Einträge nur loggen in GetRecData..
            Exit Sub
        End If

        ' Text ending with "." or without two consecutive digits is not a date: "ABT." and
        ' "unbekannt" are both rejected.
        If sDatG.EndsWith(".") OrElse Not sDatG Like "*##*" = True Then     'kein Datum ist v.a. ein reiner Text
            boDa = False                        'solche Einträge nur loggen in GetRecData..
            Exit Sub
        End If


        Dim sDatParts() As String = sDatG.Replace("-", "/").Split("/"c)

        Select Case sDatParts.Length
            Case 1
                ' A single part is split at " AND ", " TO ", " UND " or " BIS ", with the keyword
                ' staying on the second part: "BET 1900 AND 1910" gives "BET 1900" and "AND 1910".
                i1 = sDatG.IndexOf(" AND ")
                If i1 < 0 Then
                    i1 = sDatG.IndexOf(" TO ")
                    If i1 < 0 Then
                        i1 = sDatG.IndexOf(" UND ")
                        If i1 < 0 Then
                            i1 = sDatG.IndexOf(" BIS ")
                        End If
                    End If
                End If
                If i1 > -1 Then
                    sDa(0) = sDatG.Substring(0, i1)
                    sDa(1) = sDatG.Substring(i1 + 1)
                Else
                    sDa(0) = sDatG
                End If
            Case 2
                sDa(0) = sDatParts(0).Trim
                sDa(1) = sDatParts(1).Trim

                ' sDa(0) << "/" es kann auch eine 3 Stellige Jahres Zahl einsprechen--
                If sDa(0).Length < 3 OrElse sDa(0).EndsWith(".") Then sDa(0) = ""
                If sDa(1).Length < 3 OrElse sDa(1).EndsWith(".") Then sDa(1) = ""

                If sDa(0).Length = 0 AndAlso sDa(1).Length = 0 Then        ' Missing Data " +--nicht erfasst" oa
                    boDa = False
                    Exit Sub

                ElseIf sDa(0).Length = 0 Then
                    sDa(0) = IIf(typ = "E", "BEF ", "To ") & sDa(1)
                    sDa(1) = ""

                ElseIf sDa(1).Length = 0 Then
                    sDa(0) = IIf(typ = "E", "AFT ", "FROM ") & sDa(0)

                Else
                    If typ = "E" Then
                        sDa(0) = "BET " & sDa(0)
                        sDa(1) = "And " & sDa(1)
                    Else
                        sDa(0) = "FROM " & sDa(0)
                        sDa(1) = "To " & sDa(1)
                    End If

                End If
            ' Three or more parts, such as "12-05-1900", are rejected.
            Case Else
                boDa = False            ' mehr als 1 Schrägstrich
                Exit Sub
        End Select

        sDa(0) = sIntPrefix & sDa(0)

        For i2 = 0 To 1
            If sDa(i2).Length > 0 Then
                Call Build2_1Date(bDa, sDat, boDa, sDa(i2), i2)
            End If
            ' A missing year clears month and day, and a missing month clears the day, so only
            ' prefixes of year.month.day remain.
            If sDat(i2, 0) = "0000" Then
                sDat(i2, 1) = "00"
                sDat(i2, 2) = "00"

            Else
                If sDat(i2, 1) = "00" Then
                    sDat(i2, 2) = "00"
                End If
            End If

            sDaJMT(i2) = sDat(i2, 0) & "." & sDat(i2, 1) & "." & sDat(i2, 2)

            If sDat(i2, 3).Length > 0 Then sDaJMT(2) &= sDat(i2, 3)

        Next
        ' Leftover text is taken back from the original phrase in its original casing, located
        ' with a case-insensitive search.
        If sDaJMT(2).Length > 0 Then
            i1 = sTmp.ToUpper().IndexOf(sDaJMT(2))
            If i1 > -1 Then
                Dim stc As String = sTmp.Substring(i1, sDaJMT(2).Length)
                sDaJMT(2) = stc
            End If
        End If
        sDaJMT(2) &= sInOut
    End Sub


    ''' <summary>
    ''' Reads one date part token by token into row idx of sDa. Dotted numbers are filled from the
    ''' right: "05.1900" sets month 05 and year 1900. Other tokens are looked up in the sorted
    ''' tables, or read as day (up to two digits) or year (up to four). tyW adds 1 for a day, 2 for
    ''' a month and 4 for a year; without a year or with day and year but no month (tyW 5) the part
    ''' is not accepted, so "20 MAY 1900" gives 7 and is accepted, "20 1900" is not.
    ''' </summary>
    Private Sub Build2_1Date(ByRef bDa() As Int32,
                       ByRef sDa(,) As String,
                       ByRef boDa As Boolean,
                       ByVal sDatO As String,
                       ByVal idx As Byte)
        Dim i As Int32
        Dim i1 As Int32
        Dim j As Int32
        Dim ik As Int32
        Dim s As String = ""

        Dim sDaT() As String = sDatO.Trim.Split(" "c)
        Dim isDaT As Int32 = sDaT.GetUpperBound(0)

        If isDaT >= 0 Then

            Dim j1 As Int32 = idx * 2
            Dim j2 As Int32 = idx
            Dim tyW As Byte = 0

            Try
                For i = 0 To isDaT
                    If sDaT(i) Like "*#.#*" Then

                        Dim sUD() As String = sDaT(i).Split("."c)
                        Dim isUD As Int32 = sUD.GetUpperBound(0)

                        If isUD <= 2 Then
                            i1 = 2 - isUD

                            For j = 0 To isUD

                                Select Case i1 + j
                                    Case 0
                                        If sUD(j).Length <= 2 AndAlso sUD(j) Like "#*" Then
                                            sDa(j2, 2) = sUD(j).PadLeft(2, "0"c)
                                            tyW += 1
                                            If sDa(j2, 2) Like "##" Then
                                            ElseIf sDa(j2, 2) Like "#*" Then
                                                ' A value starting with a digit but not all digits
                                                ' keeps its first digit and ends in 5, and is
                                                ' flagged as not exact: day "5X" becomes "55", year
                                                ' "190X" becomes "1905".
                                                sDa(j2, 2) = sDa(j2, 2).Substring(0, 1) & "5"
                                                boDa = False
                                            Else
                                                sDa(j2, 2) = "00"
                                                boDa = False
                                            End If
                                        Else                                                    'verwerfen
                                            boDa = False
                                        End If

                                    Case 1
                                        If sUD(j).Length <= 2 AndAlso sUD(j) Like "#*" Then
                                            sDa(j2, 1) = sUD(j).PadLeft(2, "0"c)
                                            tyW += 2
                                            If sDa(j2, 1) <= "12" AndAlso sDa(j2, 1) Like "##" Then
                                            Else
                                                sDa(j2, 1) = "00"
                                                boDa = False
                                            End If
                                        Else
                                            boDa = False                                'Monat verwerfen
                                        End If

                                    Case 2
                                        If sUD(j).Length <= 4 AndAlso sUD(j) Like "###*" Then
                                            sDa(j2, 0) = sUD(j).PadLeft(4, "0"c)
                                            tyW += 4
                                            If sDa(j2, 0) Like "####" Then
                                            ElseIf sDa(j2, 0) Like "###*" Then
                                                sDa(j2, 0) = sDa(j2, 0).Substring(0, 3) & "5"
                                                boDa = False
                                            Else
                                                sDa(j2, 0) = "0000"
                                                boDa = False
                                            End If
                                        Else
                                            boDa = False
                                        End If
                                End Select
                            Next
                        End If
                    Else
                        ' Monatsname oder jahr ------------------------------------------
                        '----------------------------------------------------------------
                        j = System.Math.Max(0, 1 + Array.BinarySearch(sDatVG, sDaT(i)))
                        If j > 0 Then                                 'Datum
                            bDa(j1) = bDatVG(j)
                            j1 += 1
                        Else
                            j = System.Math.Max(0, 1 + Array.BinarySearch(sMonG, sDaT(i)))
                            ' "MAY" not found in the month table is mapped to entry 12 of bMonG.
                            If sDaT(i) = "MAY" AndAlso j = 0 Then j = 12
                            If j > 0 Then                               'Monat
                                If sDa(j2, 1) = "00" Then
                                    sDa(j2, 1) = bMonG(j).ToString.PadLeft(2, "0"c)
                                    tyW += 2
                                Else
                                    boDa = False
                                End If
                            ElseIf sDaT(i).Length <= 2 AndAlso sDaT(i) Like "#*" Then
                                If sDa(j2, 2) = "00" Then
                                    sDa(j2, 2) = sDaT(i).PadLeft(2, "0"c)
                                    tyW += 1
                                Else
                                    boDa = False
                                End If

                            ElseIf sDaT(i).Length <= 4 AndAlso sDaT(i) Like "##*" Then         'jahr
                                ' A year is taken only while none is set and tyW is below 4; a
                                ' second year makes the part not accepted.
                                If sDa(j2, 0) = "0000" AndAlso tyW < 4 Then
                                    sDa(j2, 0) = sDaT(i).PadLeft(4, "0"c)
                                    tyW += 4
                                    If sDa(j2, 0) Like "####" Then
                                    ElseIf sDa(j2, 0) Like "###*" Then
                                        sDa(j2, 0) = sDa(j2, 0).Substring(0, 3) & "5"
                                        boDa = False
                                    Else
                                        sDa(j2, 0) = "0000"
                                        boDa = False
                                    End If
                                Else
                                    boDa = False
                                End If

                                ' die restlichen unbekannten Daten übernehmen
                            Else
                                ' An unknown token after the year ends the parse and the rest of
                                ' the part is kept, with a leading blank, as leftover text; before
                                ' a year it only makes the part not accepted.
                                If sDa(j2, 0) = "0000" Then
                                    boDa = False
                                Else
                                    If isDaT >= i Then
                                        For ik = i To isDaT
                                            s &= " " & sDaT(ik)
                                        Next
                                    End If
                                    Exit For
                                End If
                            End If
                        End If
                    End If

                Next

                If tyW < 4 OrElse tyW = 5 Then boDa = False

            Catch ex As Exception
                boDa = False
            End Try

            sDa(idx, 3) = s

        Else
            boDa = False
        End If
    End Sub

    ''' <summary>
    ''' Rejects short numeric texts with a minus sign except five-character ones starting with "-1":
    ''' "-500" fails, "-1500" passes this test. Afterwards anything that Base.IsDate_Bc_NonGreg
    ''' flags is rejected as well.
    ''' </summary>
    Private Function IsDateAccetable(ByVal sDat As String) As Boolean
        Dim as1 As Boolean = True
        'Monat oder Jahreszahl

        If sDat.Length <= 5 AndAlso IsNumeric(sDat) Then
            If sDat.Length <> 5 OrElse sDat.StartsWith("-1") = False Then
                If sDat.StartsWith("-") Then
                    as1 = False
                    Return as1
                End If
            End If
        End If
        as1 = Not Base.IsDate_Bc_NonGreg(sDat)       'Anerkennnen alles was mit BC wenn vorhanden bzeihungsweise als Nonsens erkannt 
        Return as1
    End Function

    ''' <summary>
    ''' Normalises a free date text through Base.Build1DatePre and applies the same mid-year and
    ''' mid-month fills as BuildDateEP; an empty text or a result not shaped "####.##.##" gives
    ''' sDat0.
    ''' </summary>
    Public Function Convert1Date(ByVal sDat As String) As String
        Dim sDa As String = sDat0
        Dim sDat2 As String
        Dim iFunc As Byte = 0

        sDat = Base.RemMultBlank(sDat.Trim())
        If sDat.Length <> 0 Then
            sDat2 = Base.Build1DatePre(sDat, False, iFunc, GedList.chkDateInY.Checked, ".")
            If (sDat2 Like ("####.##.##")) Then
                If sDat2 <> sDat0 Then
                    If sDat2.EndsWith(".00.00") AndAlso GedList.chkDateInM.Checked Then
                        sDat2 = sDat2.Replace(".00.00", ".07.01")
                    ElseIf sDat2.EndsWith(".00") AndAlso GedList.chkDateInD.Checked AndAlso sDat2.EndsWith(".00.00") = False Then
                        sDat2 = sDat2.Replace(".00", ".15")
                    End If
                End If
                sDa = sDat2
            End If
        End If

        Return sDa
    End Function
#End Region

#Region "BuildEvn BuildName BuildPlac GetConcCont GetNSarrDat GetTypeText"
    ''' <summary>
    ''' Links an event id to the current individual (iRecId) or family (iRecFd); the arrays grow by
    ''' E100 before the write, and s2 must be a whole number for CInt.
    ''' </summary>
    Private Sub BuildEvnAsso(ByVal s2 As String,
                            ByVal grp As Char)
        If grp = "I"c Then
            If iRecEvnI > iMaxEvnI Then
                iMaxEvnI += E100
                ReDim Preserve iEvnI(1, iMaxEvnI)
            End If
            iEvnI(0, iRecEvnI) = iRecId        'Vater des Events, resp. Bezug zum Ind-File
            iEvnI(1, iRecEvnI) = CInt(s2)      'Events-ID
            iRecEvnI += 1

        Else
            If iRecEvnF > iMaxEvnF Then
                iMaxEvnF += E100
                ReDim Preserve iEvnF(1, iMaxEvnF)
            End If
            iEvnF(0, iRecEvnF) = iRecFd        'Vater des Events, resp. Bezug zum Fam-File
            iEvnF(1, iRecEvnF) = CInt(s2)      'Events-ID
            iRecEvnF += 1

        End If
    End Sub


    ''' <summary>
    ''' Splits a GEDCOM name into given name sDaI(0) and surname sDaI(1) at the slashes: "Anna
    ''' /Muster/ jr." gives "Anna" and "Muster"; without a slash the whole trimmed text is the given
    ''' name, and with one slash everything after it is the surname.
    ''' </summary>
    Private Sub BuildName(ByVal att As String)
        Dim j As Int32

        j = att.IndexOf("/")
        If j < 0 Then
            sDaI(0, iRecId) = att.Trim
            sDaI(1, iRecId) = ""
            Exit Sub
        End If
        If j = 0 Then
            sDaI(0, iRecId) = ""
        Else
            sDaI(0, iRecId) = att.Substring(0, j).Trim
        End If

        att = att.Substring(j + 1)
        j = att.IndexOf("/")
        If j < 0 Then
            sDaI(1, iRecId) = att
            Exit Sub
        End If

        sDaI(1, iRecId) = att.Substring(0, j)
    End Sub

    Private Function BuildPlac(ByVal att As String,
                               Optional ByVal cTyp As Char = "N"c) As String
        Dim a As String
        Dim i1 As Int32
        i1 = att.IndexOf(",")
        If i1 > 0 Then
            ' With iPlacKomma 1 only the part before the first comma is kept: "Ulm, Bayern" gives
            ' "Ulm".
            If iPlacKomma = 1 Then
                att = att.Substring(0, i1)
            Else
                If iPlacKomma > 0 Then att = Base.Reduce2Limit(att, iPlacKomma, ","c)
                ' Blanks before commas, trailing commas and doubled commas are removed, then each
                ' comma gets one blank after it: "Ulm ,Bayern,,Deutschland," becomes "Ulm, Bayern,
                ' Deutschland".
                att = att.TrimEnd.Replace(" ,", ",")
                att = att.TrimEnd(","c)
                i1 = att.IndexOf(",,")
                While i1 > 0
                    att = att.Remove(i1, 1)
                    i1 = att.IndexOf(",,")
                End While

                If att Like "*,[! ]*" Then
                    Dim i2 As Int32
                    a = att
                    att = ""
                    Do While a.Length > 0
                        i1 = a.IndexOf(",")
                        If i1 = -1 Then
                            att &= a
                            Exit Do
                        End If
                        i2 = a.IndexOf(sTc)
                        If i1 = i2 Then
                            att &= a.Substring(0, i1 + 2)
                            a = a.Remove(0, i1 + 2)
                        Else
                            att &= a.Substring(0, i1 + 1) & " "
                            a = a.Remove(0, i1 + 1)
                        End If
                    Loop
                End If

            End If


        End If

        Select Case cTyp
            Case "I"c

                If GedList.chkOrtEvenI.Checked Then
                    GetEvenResiLoc(att, "I"c)

                End If

            Case "F"c

                If GedList.chkOrtEvenF.Checked Then
                    GetEvenResiLoc(att, "F"c)
                End If

            Case "A"c

                If GedList.chkOrtResiI.Checked Then
                    GetEvenResiLoc(att, "I"c)
                End If

            Case "W"c

                If GedList.chkOrtResiF.Checked Then
                    GetEvenResiLoc(att, "F"c)
                End If

        End Select


        BuildPlac = att

    End Function

    ''' <summary>
    ''' Joins the CONT and CONC lines of level cLvl after position iB: CONT texts with sep between
    ''' them (empty ones skipped), CONC texts directly. Every other line at that level or deeper is
    ''' logged under sLvl as unexpected.
    ''' </summary>
    Private Function GetConcCont(ByVal cLvl As Char,
                                 ByVal sLvl As String,
                                 ByRef iB As Int32,
                                 ByVal sep As String) As String
        Dim s1 As String = ""
        Dim s2 As String = ""
        GetConcCont = ""

        While iB < iBuff - 1 AndAlso cLvl <= sBuff(iB + 1).Chars(0)

            iB += 1
            SplitTagMerkmal(s1, s2, sBuff(iB))
            Select Case s1
                Case cLvl & " CONT"
                    If s2.Length > 0 Then
                        GetConcCont &= IIf(GetConcCont.Length = 0, "", sep) & s2
                    End If
                Case cLvl & " CONC"
                    GetConcCont &= s2
                Case Else
                    WriteLogFile(iB, sLvl)
            End Select
        End While
    End Function

    ''' <summary>
    ''' Looks up a note or source xref with a linear search in aNoR or aSoR and returns the stored
    ''' text with a leading sBr0, or "" when the xref is unknown or its text is empty; xrefs listed
    ''' only in aNoRresn are not found.
    ''' </summary>
    Private Function GetNSarrDat(ByVal s2 As String,
                                 ByVal typ As Char) As String
        Dim s As String = ""
        Dim i1 As Int32

        Select Case typ
            Case "N"c
                i1 = aNoR.IndexOf(s2)
                If i1 > -1 AndAlso sNoR(0, i1).Length > 0 Then
                    s = sBr0 & sNoR(0, i1)
                End If
            Case "S"c
                i1 = aSoR.IndexOf(s2)
                If i1 > -1 AndAlso sSoR(0, i1).Length > 0 Then
                    s = sBr0 & sSoR(0, i1)
                End If
        End Select

        Return s

    End Function

    ''' <summary>
    ''' Returns the trimmed value of the first "2 TYPE " line among the following lines of level 2
    ''' and deeper, or "" when there is none; iB is a copy, so the caller's position does not
    ''' change.
    ''' </summary>
    Private Function GetTypeText(ByVal iB As Int32) As String
        GetTypeText = ""
        While iB < iBuff - 1 AndAlso "2" <= sBuff(iB + 1).Chars(0)
            iB += 1
            If sBuff(iB).StartsWith("2 TYPE ") Then
                GetTypeText = sBuff(iB).Substring(7).Trim
                Exit While
            End If
        End While
        Return GetTypeText
    End Function

#End Region

#End Region

End Class
