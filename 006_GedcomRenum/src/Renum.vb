Imports OFB_Base


Partial Public Class Renum

    Private Const sDat0 As String = "00000000"    'Default-Datum, wenn kein Datum vorhanden
    Private Const sDat9 As String = "99999999"    'Default-Datum, wenn kein Datum vorhanden
    Private Const sRepO As String = "@@"       'temp. Replace Parameter
    ''' <summary>
    ''' WriteRec turns every sRepT back into sRepO ("@@") on output, so sRepT must not otherwise
    ''' occur in record text.
    ''' </summary>
    Private Const sRepT As String = "€µ€"       'temp. Replace Parameter

    Private sSrtI(3, 0) As String       'Array INDI Daten 0=Id, 1=Last,2=First, 3=date
    Private sIdI(2, 0) As String      'Array INDI ReNum: 0=Id_alt, 1=NewID, 2=FAMS/FAMC id's
    Private sIdF(1, 0) As String      'Array FAM ReNum : 0=Id_alt, 1=NewID
    Private sIdU(1, 0) As String      'Array _UID ReNum: 0=Id_alt, 1=NewID
    Private sIdHB(1, 0) As String      'Array HEAD/SUBM ReNum: 0=Id_alt, 1=NewID

    Private aIndi As New ArrayList      'temp. Array INDI_recs neue Zeilen 
    Private aFam As New ArrayList      'temp. Array FAM_recs neue Zeilen 
    Private aHead As New ArrayList      'temp. Array HEAD-recs neue Zeilen 
    Private a_Usr As New ArrayList      'temp. Array _UID-recs neue Zeilen 
    Private aTrlr As New ArrayList     '2. Array GedCom TRLR-Recs

    Private aIndiLn As New ArrayList      'temp. Array INDI_recs Position 
    Private aFamLn As New ArrayList      'temp. Array FAM_recs Position 
    Private aHeadLn As New ArrayList      'temp. Array HEAD_recs Position 
    Private aSnorlLn As New ArrayList      'temp. Array SOUR-Records Position 
    Private a_UsrLn As New ArrayList      'temp. Array _UID_recs Position 

    Private iCnt As Integer                  'temp. pointer
    Private oFiR As System.IO.StreamReader        'Read file
    Private oFiW As System.IO.StreamWriter        'Write file

    Private sNewIdI(0) As String      'Array INDI sorted nach location in Gedcom, subscript = neue Principal ID cnt
    Private iSrtNewIdI(1, 0) As Integer      'Array INDI sorted nach location in Gedcom: 0=Location in Gedcom, 1 = Index in iIdNew

    Private aIdOrphan As New ArrayList  'Liste "Verwaiste Satz-Ids" 
    Private boOrphan As Boolean = False        'Orphaned record ids exist
    Private iCodeI As Byte = 6      'kürzer für .sbstring....

    Private boDat9 As Boolean               'Sort birthdate in Reverse order
    Private boDatBir As Boolean               'Datums-Satz: False=Death, True=Birth
    Private boDatNoRepl As Boolean               'Kein Replacement
    Private sDateTag1 As String               'Tag False=Death, True=Birth
    Private sDateTag2 As String               'Tag False=Death, True=Birth

    Private iCntGed As Integer           'Z'ähler for writing in GedCom output file
    Private iCntGedN As Integer           'Total No. records in GedCom after renumber

    Private Const iStep As Integer = 250   'Increment for updating process bar

    'Buffer for Gedcom-Lines when analyzing
    Private sBuff(0) As String       '0=Head; 1...n Data Lines ('¤') 
    Private iB, iBuff, iMaxBuf As Short
    Private sFrst As String       ' 1.line with "0 @xx@"
    Private xRef As String       'null or Satz-Id
    Private cRtyp As Char         'Record Type: I=INDI, F=FAM, S=SOUR etc.
    Private sTxt As String       'Text buffer

    'Log-File
    Private oLogFile As System.IO.StreamWriter
    Private iLogD As Integer        ' No. logentries Data
    Private aRecUnknown As New ArrayList       'Unknown Recs

    Private iErr(2) As Integer '0=aFamRen<> aFam.count; 1=Missing iOldIDs in sIdI 2=Missing iOldIds in aRenFamIds()
    Private iMod(6) As Integer '0=Aend verweisende INDI Satz, 1=Verweis NOTE 2=Verweis SOUR 3=REPO 4=_LOC 5=Verweis FAM 6=OBJE

    'Arrays for NSR-LO Data
    Private sNor(1, 0) As String       'Array NOTE Data    0=Old-Id, 1=New-Id
    Private sSor(1, 0) As String       'Array SOUR Data    0=Old-Id, 1=New-Id
    Private sRer(1, 0) As String       'Array REPO Data    0=Old-Id, 1=New-Id
    Private sLor(1, 0) As String       'Array _LOC Data    0=Old-Id, 1=New-Id
    Private sObr(1, 0) As String       'Array OBJE Data    0=Old-Id, 1=New-Id

    'New Ids
    Private aFamRen As New ArrayList     'temp. ReNum: 0=Id_alt, 1=NewID
    Private aNorRen As New ArrayList     'temp. ReNum: 0=Id_alt, 1=NewID
    Private aSorRen As New ArrayList     'temp. ReNum: 0=Id_alt, 1=NewID
    Private aRerRen As New ArrayList     'temp. ReNum: 0=Id_alt, 1=NewID
    Private aLorRen As New ArrayList     'temp. ReNum: 0=Id_alt, 1=NewID
    Private aObjRen As New ArrayList     'temp. ReNum: 0=Id_alt, 1=NewID

    Private aNorLn As New ArrayList       'temp. Array NOTE-recs line no 
    Private aSorLn As New ArrayList       'temp. Array SOUR-recs line no
    Private aRerLn As New ArrayList       'temp. Array REPO-recs line no
    Private aLorLn As New ArrayList       'temp. Array _LOC-recs line no 
    Private aObrLn As New ArrayList       'temp. Array OBJE-recs line no 

    Private aNSRLOidO As New ArrayList     'Array of all OldId's => sorted id
    Private aNSRLOidN As New ArrayList     'Array of all New-Id's => sorted new-id

    Private boSrchNSRLO As Boolean       ' true, if any xxx-records selected for renumbering
    Private sSrchNSRLO As String       ' SearchString for xxx-recs

    Private aRecUtxt As New ArrayList      'Uanz.txt 
    Private aRecUanz As New ArrayList      'Uanz.anz

    Private sRefn(1, 0) As String

    '========================================================================================================
    Public Sub RenumRecords()
        Dim sTxt As String = ""
        Dim s1 As String
        Dim sLog9 As String = ""
        Dim s2 As String
        Dim sMod As String = ""

        GedRen.WriteTss(GedRen.lMs(35))                                     'Process begin
        Application.DoEvents()

        '--- Suchstring für allelinkungen auf NRSLO-recs aufbauen
        sSrchNSRLO = IIf(GedRen.boNote, "NOTE", "") & IIf(GedRen.boSour, "SOUR", "") _
            & IIf(GedRen.boRepo, "REPO", "") & IIf(GedRen.boLoc, "_LOC", "") _
            & IIf(GedRen.boNote, "SNOTE", "") & IIf(GedRen.boObje, "OBJE", "")
        boSrchNSRLO = (sSrchNSRLO.Length > 0)

        '--- Init's vornehmen
        aIdOrphan.Clear()
        aRecUnknown.Clear()        ' needed because of rntom-re-use
        iLogD = 0
        iErr(0) = 0
        iErr(1) = 0
        iErr(2) = 0
        Dim i As Integer
        For i = 0 To iMod.Length - 1
            iMod(i) = 0
        Next

        GedRen.WriteTss("")
        GedRen.cmdEditLog.Enabled = False

        '--- Open Log-File
        GedRen.sLogFile = System.IO.Path.GetDirectoryName(GedRen.sDatFile) & "\" _
            & System.IO.Path.GetFileNameWithoutExtension(GedRen.sDatFile) & "_num.log"
        Try
            If System.IO.File.Exists(GedRen.sLogFile) Then
                System.IO.File.Delete(GedRen.sLogFile)
            End If
        Catch ex As Exception
        End Try
        Dim bo As Boolean

        ' Opening is retried until it succeeds or the user picks Cancel.
        Do
            bo = False
            Try
                oLogFile = New System.IO.StreamWriter(GedRen.sLogFile, False, System.Text.Encoding.UTF8)
            Catch ex As Exception
                Dim result As DialogResult
                result = MessageBox.Show(GedRen.Base.InsDat(GedRen.lMb(6), GedRen.lMb(93), GedRen.sLogFile, "", "") _
                    & ex.Message & GedRen.lMb(92) & GedRen.lMb(8), GedRen.lMb(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Stop)

                If result = DialogResult.Cancel Then
                    Exit Sub
                End If
                bo = True
            End Try
        Loop Until bo = False


        Try
        oLogFile.WriteLine(GedRen.Base.InsDat(GedRen.lMb(36), Now, "", "", "") & "  -  Gedcom-Renum: " & GedRen.PgmVer)
        oLogFile.WriteLine(GedRen.Base.InsDat(GedRen.lMb(37), GedRen.sGedFiNaO, System.IO.File.GetLastWriteTime(GedRen.sGedFiNaO), GedRen.sCharSet, "") _
            & IIf(GedRen.boGdz, GedRen.Base.InsDat(GedRen.lMb(106), GedRen.sDatFile, System.IO.File.GetLastWriteTime(GedRen.sDatFile), "", ""), "") _
            & vbCrLf)
        oLogFile.WriteLine(Now & ": " & GedRen.lMb(65))

        '==================================================================================================

        InitRenum()

        '--- Read Gedcom
        ReadGedData()

        If GedRen.chkIndi2.Checked Then
            ' A failed REFN check stops the run before any output file is written.
            If Not CheckRefn() Then
                oLogFile.Close()
                GedRen.cmdEditLog.Enabled = True
                GedRen.prbMain.Visible = False
                Exit Sub
            End If
        End If

        ' The new NSRLO ids must exist before RenumNSRLO_Nrn looks up references, and before
        ' persons and families are processed.
        CalcNewNSRLO_Nr() '--- Build new Ids for NSRLO recs und sort them in the main arrays
        RenumNSRLO_Nrn() '--- Renumber all ID references in NSRLO recs in tables sNor, sSor etc.

        '--- Vorbereitung der Indi's olt->neu
        CalcNewIndiNr()

        '--- Vorbereitung der Fam's olt->neu 
        CalcNewFamNr()

        '--- Check for orphaned record id's
        If aIdOrphan.Count > 0 Then
            sTxt = GedRen.Base.InsDat(GedRen.lMs(13), aIdOrphan.Count, "", "", "") & GedRen.lMs(14)
            ' After sorting, duplicates are adjacent, so comparing with the previous entry lists
            ' each id once.
            aIdOrphan.Sort()
            Dim s As String = aIdOrphan(0)
            sTxt &= s
            For i = 1 To aIdOrphan.Count - 1
                If s <> aIdOrphan(i) Then
                    sTxt &= ", " & aIdOrphan(i)
                End If
                s = aIdOrphan(i)
            Next
            oLogFile.WriteLine(sTxt.TrimStart(",")) 'Write to log

            boOrphan = True
            ' Only the dialog text is shortened; the log above already holds the full list.
            If sTxt.Length > 2000 Then
                sTxt = sTxt.Substring(0, 2000) & "....."
            End If

            Dim result As DialogResult
            result = MessageBox.Show(sTxt & GedRen.lMs(17) & GedRen.lMs(12), GedRen.lMs(15), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Answering No aborts before the new GEDCOM file is written.
            If result = DialogResult.No Then
                GedRen.WriteTss(GedRen.lMb(26))
                oLogFile.Close()
                boOrphan = False
                GedRen.cmdEditLog.Enabled = True
                GedRen.prbMain.Visible = False
                Exit Sub                'Cancelled
            End If
        End If

        '--- Check if sort according new IDs wanted
        If GedRen.boIndi AndAlso GedRen.cmbSortIndi.SelectedIndex = 1 Then           'Resort indi's according to chg'd Ids
            Prep_Sort_Indi()    ' vorbereiten
        End If

        '--- Write new Gedcom file with renumbered id's
        WriteGedData()

        '--- Info after successfull processing
        s1 = GedRen.Base.InsDat(GedRen.lMs(21), GedRen.iCntGedO.ToString("#,##0"), GedRen.sGedFiNaO, "", "")
        s2 = GedRen.Base.InsDat(GedRen.lMs(34), iCntGedN.ToString("#,##0"), GedRen.sGedFiNaM, "", "")
        If boOrphan Then
            sLog9 &= GedRen.Base.InsDat(GedRen.lMs(23), aIdOrphan.Count.ToString("#,##0"), "", "", "")
        End If
        If iLogD > 0 Then
            sLog9 &= GedRen.Base.InsDat(GedRen.lMs(22), iLogD.ToString("#,##0"), "", "", "")
        End If
        i = iErr(1) + iErr(2)
        If (i + iErr(0)) > 0 Then sLog9 &= vbCrLf
        If i > 0 Then
            sLog9 &= GedRen.Base.InsDat(GedRen.lMs(25), i.ToString("#,##0"), "", "", "")
        End If
        If iErr(0) > 0 Then
            sLog9 &= GedRen.Base.InsDat(GedRen.lMs(30), iErr(0).ToString("#,##0"), "", "", "")
        End If
        If sLog9.Length > 0 Then
            sMod &= vbCrLf & vbCrLf & sLog9
        End If

        i = iMod(0) + iMod(1) + iMod(2) + iMod(3) + iMod(4) + iMod(5) + iMod(6)
        If i > 0 Then
            sMod &= vbCrLf & vbCrLf & GedRen.lMs(31)

            If GedRen.boIndi AndAlso aIndi.Count > 0 Then
                sMod &= GedRen.Base.InsDat(GedRen.lMs(32), aIndi.Count.ToString("#,##0"), "INDI", iMod(0).ToString("#,##0"), "")
            End If

            If GedRen.boFam Then
                sMod &= GedRen.Base.InsDat(GedRen.lMs(32), GedRen.iAnzF.ToString("#,##0"), "FAM", iMod(5).ToString("#,##0"), "")
            End If

            If GedRen.boNote Then
                sMod &= GedRen.Base.InsDat(GedRen.lMs(32), GedRen.iAnzN.ToString("#,##0"), "NOTE/SNOTE", iMod(1).ToString("#,##0"), "")
            End If

            If GedRen.boSour Then
                sMod &= GedRen.Base.InsDat(GedRen.lMs(32), GedRen.iAnzS.ToString("#,##0"), "SOUR", iMod(2).ToString("#,##0"), "")
            End If

            If GedRen.boRepo Then
                sMod &= GedRen.Base.InsDat(GedRen.lMs(32), GedRen.iAnzR.ToString("#,##0"), "REPO", iMod(3).ToString("#,##0"), "")
            End If

            If GedRen.boLoc Then
                sMod &= GedRen.Base.InsDat(GedRen.lMs(32), GedRen.iAnzL.ToString("#,##0"), "_LOC", iMod(4).ToString("#,##0"), "")
            End If

            If GedRen.boObje Then
                sMod &= GedRen.Base.InsDat(GedRen.lMs(32), GedRen.iAnzO.ToString("#,##0"), "OBJE", iMod(6).ToString("#,##0"), "")
            End If
        End If

        oLogFile.WriteLine(s1 & s2 & sMod)
        If GedRen.boQuiet = False Then
            MessageBox.Show(s1 & sMod & GedRen.lMs(24) & vbCrLf & s2, GedRen.lMs(15), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        '--- Create gdz (if wanted)
        If GedRen.boGdz Then
            oLogFile.WriteLine(vbCrLf & Now & ": " & GedRen.lMb(114))
            Dim sDat() As String = {GedRen.lMb(109), GedRen.lMb(111), GedRen.lMb(112), GedRen.lMb(110)}
            Dim sErr As String = GedRen.Base.CreateGedGdz(GedRen.sDatFile, GedRen.sGedFiNaO, GedRen.sGedFiNaM, "_num", sDat)
            oLogFile.WriteLine(sErr)
            If sErr.StartsWith("gdz") Then
                GedRen.WriteTss(GedRen.lMb(113))
            Else
                oLogFile.WriteLine(Now & ": " & GedRen.lMb(108))
                GedRen.WriteTss(GedRen.lMs(16))
            End If
        Else
            GedRen.WriteTss(GedRen.lMs(16))
        End If

        '--- Final
        oLogFile.Close()
        Catch
            If oFiW IsNot Nothing Then oFiW.Close()
            oLogFile.Close()
            Throw
        End Try

        GedRen.cmdEditLog.Enabled = True
    End Sub

    '========================================================================================================
    '---       Init different Variables and Arrays
    '========================================================================================================
    Private Sub InitRenum()
        '----------- Init all arrays with secondary ids
        ReDim sSor(1, GedRen.iAnzS - 1)
        ReDim sNor(1, GedRen.iAnzN - 1)
        ReDim sLor(1, GedRen.iAnzL - 1)
        ReDim sRer(1, GedRen.iAnzR - 1)
        ReDim sObr(1, GedRen.iAnzO - 1)

        '----------- Init all arrays with primary ids and local values
        Dim i As Integer
        If GedRen.iAnzI > 0 Then
            aRecUtxt.Clear() 'Uanz.txt 
            aRecUanz.Clear() 'Uanz.anz

            If GedRen.chkIndi2.Checked Then
                ReDim sRefn(1, GedRen.iAnzI - 1)
            End If

            ReDim sSrtI(3, GedRen.iAnzI - 1)   '0=Id, ...
            ReDim sIdI(2, GedRen.iAnzI - 1)
            For i = 0 To GedRen.iAnzI - 1
                sSrtI(0, i) = CStr(GedRen.aOldIdI(i))
            Next
            sTxt = sSrtI(0, 0).Trim("@"c)
            ' sSrtI(0,*) is copied first so it keeps the original order. aOldIdI is then sorted
            ' because every BinarySearch on it needs sorted data.
            GedRen.aOldIdI.Sort()

            boDat9 = GedRen.rdbDatSrt2.Checked                        'Sort birthdate in Reverse order
            sDateTag1 = IIf(GedRen.rdbBirt.Checked, "1 BIRT", "1 DEAT")     'Tag False=Death, True=Birth
            boDatNoRepl = Not GedRen.chkSelectDateRepl.Checked
            If boDatNoRepl Then
                ' "XXXX" never equals a level/tag string, which turns off the fallback date tag.
                sDateTag2 = "XXXX"
            Else
                ' The fallback date tag is CHR or BAPM for birth and BURI for death.
                sDateTag2 = IIf(GedRen.rdbBirt.Checked, IIf(GedRen.rdbChrTag1.Checked, "1 CHR", "1 BAPM"), "1 BURI")
            End If
        End If

        ' aOthrId is searched with BinarySearch in GetIndiNo, GetFamNo and GetNSRLOrecNo, so it
        ' must be sorted before those run.
        GedRen.aOthrId.Sort()

        '-- Init Arrays with secondary ids
        If GedRen.iAnzF > 0 Then ReDim sIdF(1, GedRen.iAnzF - 1)
        ' The _UID table is sized for both _UID and OBJE records.
        i = GedRen.iAnzU + GedRen.iAnzO
        If i > 0 Then ReDim sIdU(1, i - 1)
        ' Slot 0 is the HEAD record; the SUB records follow.
        i = 1 + GedRen.iAnzB
        If i > 0 Then ReDim sIdHB(1, i - 1)

        '---  init Field 'sBuff' for collecting Buffer-lines
        iMaxBuf = 50
        ReDim sBuff(iMaxBuf)

        '--- Arrays all renum
        aIndi.Clear()
        aFam.Clear()
        aHead.Clear()
        a_Usr.Clear()
        aTrlr.Clear()

        aIndiLn.Clear()
        aFamLn.Clear()
        aHeadLn.Clear()
        aSnorlLn.Clear()
        a_UsrLn.Clear()

        aSorLn.Clear()
        aNorLn.Clear()
        aRerLn.Clear()
        aLorLn.Clear()
        aObrLn.Clear()
    End Sub

    '========================================================================================================
    '---       Read the Gedcom file record by record into the tables of the record types
    '========================================================================================================
    Private Sub ReadGedData()
        Dim sLn As String
        Dim s As String
        Dim k As Integer
        Dim iLn As Integer                   'line number of the record's first line
        Dim iNxt As Integer = 1              'line number of the line last read

        If GedRen.boUtf8RW Then
            oFiR = New System.IO.StreamReader(GedRen.sGedFiNaO, System.Text.Encoding.UTF8)
        Else
            oFiR = New System.IO.StreamReader(GedRen.sGedFiNaO, System.Text.Encoding.Default)
        End If
        GedRen.prbMain.Maximum = GedRen.iCntGedO
        GedRen.prbMain.Value = 0
        GedRen.prbMain.Visible = True
        iCnt = 0

        sFrst = oFiR.ReadLine
        Do Until sFrst Is Nothing
            iLn = iNxt
            sFrst = sFrst.Replace(sRepO, sRepT)
            cRtyp = FindRtyp()
            sLn = oFiR.ReadLine : iNxt += 1
            Do Until sLn Is Nothing OrElse sLn.StartsWith("0")
                If iBuff > iMaxBuf Then
                    iMaxBuf += 30 : ReDim Preserve sBuff(iMaxBuf)
                End If
                sBuff(iBuff) = sLn.Replace(sRepO, sRepT)
                iBuff += 1
                If iNxt Mod iStep = 0 Then
                    GedRen.WriteTss(GedRen.lMs(5) & GedRen.lMb(31) & iNxt.ToString("#,##0") & " (=> " & GedRen.iCntGedO.ToString("#,##0") & ")")
                    GedRen.prbMain.Value = Math.Min(iNxt, GedRen.prbMain.Maximum)
                    Application.DoEvents()
                End If
                sLn = oFiR.ReadLine : iNxt += 1
            Loop

            xRef = GedRen.Base.GetIdNo0(sFrst)
            Select Case cRtyp
                Case "I"c
                    aIndiLn.Add(iLn)
                    If GedRen.chkIndi1.Checked AndAlso GedRen.cmbSortSequI.SelectedIndex > 0 Then GetSortData()
                    If GedRen.chkIndi2.Checked Then
                        sRefn(0, iCnt) = xRef
                        sRefn(1, iCnt) = ""
                        For k = 1 To iBuff - 1
                            If sBuff(k).StartsWith("1 REFN ") Then sRefn(1, iCnt) &= "¤" & sBuff(k).Substring(7).Trim
                        Next
                        sRefn(1, iCnt) = sRefn(1, iCnt).TrimStart("¤"c)
                    End If
                    s = BufferJoin()
                    sIdI(0, iCnt) = If(GedRen.boIndi, GetIndiNo(s, xRef), xRef)
                    sIdI(2, iCnt) = GetFamNo(s)
                    sIdI(1, iCnt) = GetNSRLOrecNo(s, False, Not GedRen.boIndi)
                    aIndi.Add(s)
                    iCnt += 1
                Case "F"c
                    s = BufferJoin()
                    k = aFam.Count
                    sIdF(0, k) = If(GedRen.boIndi, GetIndiNo(s), "")
                    sIdF(1, k) = GetNSRLOrecNo(s, False, Not GedRen.boIndi)
                    aFam.Add(s) : aFamLn.Add(iLn)
                Case "N"c : AddNSRLOrec(sNor, aNorLn, iLn)
                Case "S"c : AddNSRLOrec(sSor, aSorLn, iLn)
                Case "R"c : AddNSRLOrec(sRer, aRerLn, iLn)
                Case "L"c : AddNSRLOrec(sLor, aLorLn, iLn)
                Case "O"c : AddNSRLOrec(sObr, aObrLn, iLn)
                Case "H"c, "B"c
                    s = BufferJoin()
                    If cRtyp = "H"c Then
                        Dim aLines As New ArrayList(s.Split("¤"c))
                        HeaderAddInfo(aLines, GedRen.lMs(42), GedRen.Base.InsDat(GedRen.lMs(43), GedRen.PgmVer, "", "", ""))
                        s = Join(aLines.ToArray, "¤")
                    End If
                    k = aHead.Count
                    ' A SUBN record counts as SUBM here but not in the form's record count.
                    If k > sIdHB.GetUpperBound(1) Then ReDim Preserve sIdHB(1, k)
                    sIdHB(0, k) = xRef
                    sIdHB(1, k) = GetNSRLOrecNo(s, False)
                    aHead.Add(s) : aHeadLn.Add(iLn)
                Case "U"c
                    s = BufferJoin()
                    k = a_Usr.Count
                    sIdU(0, k) = If(GedRen.boIndi, GetIndiNo(s), "")
                    sIdU(1, k) = GetNSRLOrecNo(s, False, Not GedRen.boIndi)
                    a_Usr.Add(s) : a_UsrLn.Add(iLn)
                Case "T"c
                    aTrlr.Add(BufferJoin())
                Case Else
                    aRecUnknown.Add(BufferJoin())
            End Select
            sFrst = sLn
        Loop
        oFiR.Close()

        '--- Sort sequence of the persons for the new ids (type 1)
        If GedRen.iAnzI > 0 AndAlso GedRen.chkIndi1.Checked Then
            Select Case GedRen.cmbSortSequI.SelectedIndex
                Case 1 : GedRen.Base.SortString_3Z(sSrtI, 0, GedRen.iAnzI - 1, 2, 1, 3, True)   'Last - First - Date
                Case 2 : GedRen.Base.SortString_3Z(sSrtI, 0, GedRen.iAnzI - 1, 3, 2, 1, True)   'Date - Last - First
            End Select
        End If
    End Sub

    '========================================================================================================
    Private Sub AddNSRLOrec(ByRef sArr(,) As String, aLn As ArrayList, iLn As Integer)
        ' Column 1 starts with the record's own id, so RenumNSRLOidsInNRSLO renumbers it too.
        Dim s As String = BufferJoin()
        sArr(1, aLn.Count) = GetNSRLOrecNo(s)
        sArr(0, aLn.Count) = s
        aLn.Add(iLn) : aSnorlLn.Add(iLn)
    End Sub

    '========================================================================================================
    Private Sub GetSortData()
        ' Name and sort date of the person in the buffer; the second date tag only if the first has no date.
        Dim k As Integer
        Dim iTag2 As Integer = 0
        Dim sLevel As String = ""
        Dim sVal As String = ""
        For k = 1 To iBuff - 1
            If sBuff(k).Length < 3 Then Continue For
            GedRen.Base.SplitTagMerkmal(sLevel, sVal, sBuff(k), True)
            If sLevel = "1 NAME" AndAlso sSrtI(1, iCnt) Is Nothing Then
                BuildName(sVal)
            ElseIf sLevel = sDateTag1 AndAlso sSrtI(3, iCnt) Is Nothing Then
                GetDate(k, sLevel)
            ElseIf sLevel = sDateTag2 AndAlso iTag2 = 0 Then
                iTag2 = k
            End If
        Next
        If sSrtI(3, iCnt) Is Nothing AndAlso iTag2 > 0 Then GetDate(iTag2, sDateTag2)
        If sSrtI(3, iCnt) Is Nothing Then sSrtI(3, iCnt) = IIf(boDat9, sDat9, sDat0)
        If sSrtI(1, iCnt) Is Nothing Then BuildName("")
    End Sub

    '========================================================================================================
    '--------- Join gedcom lines; result in data row
    Private Function BufferJoin() As String
        'Join Gedcom lines in buffer; result in data row
        ReDim Preserve sBuff(iBuff - 1)    'Release unused fields
        ' The lines of a record are held as one string joined with "¤". WriteRec splits on "¤"
        ' again on output.
        BufferJoin = Join(sBuff, "¤")
        iMaxBuf = iBuff
    End Function

    '========================================================================================================
    '--------- Determine record type
    Private Function FindRtyp() As Char
        ' Return CHARS
        ' 0 @xxx@ INDI = 'I'
        ' 0 @xxx@ FAM  = 'F'
        ' 0 @xxx@ NOTE = 'N'
        ' 0 @xxx@ SNOTE = 'N'
        ' 0 @xxx@ SOUR = 'S'
        ' 0 TRLR      = 'T'
        ' 0 @xxx@ SUBN = 'B'
        ' 0 @xxx@ REPO = 'R'
        ' 0 @xxx@ _LOC = 'L'
        ' 0 @xxx@ OBJE = 'O'
        ' 0 @xxx@ _UID = 'U'
        ' else        = 'D'

        ReDim sBuff(30) : iMaxBuf = 30
        sBuff(0) = sFrst
        iBuff = 1

        If sFrst Like "0 @*@ INDI*" Then Return "I"
        If sFrst Like "0 @*@ FAM*" Then Return "F"
        If sFrst Like "0 @*@ SOUR*" Then Return "S"
        If sFrst Like "0 @*@ NOTE*" Then Return "N"
        If sFrst Like "0 @*@ SNOTE*" Then Return "N"
        If sFrst Like "0 @*@ OBJE*" Then Return "O"
        If sFrst Like "0 @*@ REPO*" Then Return "R"
        If sFrst Like "0 @*@ _LOC*" Then Return "L"
        If sFrst.StartsWith("0 TRLR") Then Return "T"
        ' "SUB*" covers both SUBM and SUBN.
        If sFrst Like "0 @*@ SUB*" Then Return "B"
        If sFrst.StartsWith("0 HEAD") Then Return "H"
        ' Any other record with an xref falls through to 'U'. Lines without an xref, other than
        ' HEAD and TRLR, give 'D'.
        If sFrst.StartsWith("0 @") Then Return "U"

        Return "D"
    End Function
    '========================================================================================================
    Private Function GetIndiNo(ByRef sTxt As String, Optional ByVal sIndi As String = "") As String
        Dim i As Integer
        Dim s1 As String
        Dim s2 As String
        GetIndiNo = sIndi

        i = sTxt.IndexOf("¤")
        If i > -1 Then
            s1 = sTxt.Substring(i + 1)             'one level  
            i = s1.IndexOf(" @")
            While i > -1
                s1 = s1.Substring(i + 2)
                i = s1.IndexOf("@")
                s2 = "@" & s1.Substring(0, i + 1)
                ' "@@" (escaped at sign) and "@#..." (calendar escapes such as @#DJULIAN@) are not
                ' record references.
                If s2.StartsWith(sRepO) OrElse s2.StartsWith("@#") Then
                    'do nuffing
                ElseIf GedRen.aOldIdI.BinarySearch(s2) > -1 Then
                    ' This is a substring test on the "¤"-joined list. The "@" delimiters keep
                    ' @I1@ from matching inside @I11@, and an id referenced twice is counted once.
                    If GetIndiNo.IndexOf(s2) < 0 Then    'bug-error, z.B. @I1@ im erw. Text (NOTE)
                        GetIndiNo &= "¤" & s2
                        iMod(0) += 1                                'Count modified records
                    End If
                ElseIf GedRen.aOthrId.BinarySearch(s2) < 0 Then         'orphaned record id
                    ' Any "_OR" is removed first, so a reference already marked in an earlier run
                    ' is logged under its base id and the mark is not stacked to _OR_OR.
                    s2 = s2.Replace("_OR", "") ' avoid _OR_OR_OR ....
                    If Not s2 = "@VOID@" Then ' 20221103
                        'Log-File vorgezogen, s. BuildNewRecNRSLO()
                        sTxt = sTxt.Replace(s2, ModOrphanRefId(s2))
                        aIdOrphan.Add(s2)
                    End If
                End If
                s1 = s1.Substring(i + 1)
                i = s1.IndexOf(" @")
            End While

            GetIndiNo = GetIndiNo.Trim("¤")
        End If
    End Function

    '========================================================================================================
    Private Function GetFamNo(ByRef sTxt As String) As String   ' FamIds in FAMS/FAMC
        Dim i As Integer
        Dim s1 As String
        Dim s2 As String
        Dim s3 As String
        GetFamNo = ""

        ' Scanning starts at the first "1 FAM" line; references before it are not examined.
        i = sTxt.IndexOf("1 FAM")                    'Hier nur 1.Ebene
        If GedRen.boFam AndAlso i > -1 Then            ' "1 FAM"
            s1 = sTxt.Substring(i + 1)             'one level  
            i = s1.IndexOf(" @")
            Dim sGetFamTag() As String = {"FAMC", "FAMS"}
            While i > -1
                s2 = s1.Substring(0, i)
                ' The tag is taken as the four characters right before " @". Only FAMC and FAMS
                ' references are collected here.
                s2 = s2.Substring(i - 4)
                s1 = s1.Substring(i + 2)
                If ("FAMCFAMS").IndexOf(s2) > -1 Then
                    i = s1.IndexOf("@")
                    s3 = "@" & s1.Substring(0, i + 1)
                    If GedRen.aOthrId.BinarySearch(s3) < 0 Then
                        s3 = s3.Replace("_OR", "") ' avoid _OR_OR_OR ....
                        sTxt = sTxt.Replace(s3, ModOrphanRefId(s3)) '
                        ' With persons renumbered, GetIndiNo has already counted this reference.
                        If Not GedRen.boIndi Then aIdOrphan.Add(s3) 'If orphaned record id
                    End If
                    GetFamNo &= "¤" & s3
                    s1 = s1.Substring(i + 1)
                End If
                i = s1.IndexOf(" @")
            End While
        End If

        GetFamNo = GetFamNo.TrimStart("¤")
    End Function

    '========================================================================================================
    Private Function GetNSRLOrecNo(ByRef sTxt As String, Optional ByVal boLin0 As Boolean = True, Optional ByVal boCntOrph As Boolean = True) As String
        '"NSRLO": erste Zeile von Sätzen vom Typ NOTE, SOUR, REPO, _LOC, OBJE
        ' oder: "ANZU": 1.Zeile, wenn kein Schlüsselsatz vorhanden ist

        ' NOTE-Verweis -> 0x "1 NOTE "=7 Zeilen alle 2x auch TITL

        Dim i, k As Integer                           'INFO: ACHTUNG, Familien ("1 FAM") werden nicht vorher abgetrennt!!!!!!
        Dim s1, s3 As String
        Dim sTagO() As String = {"NOTE", "SOUR", "REPO", "_LOC", "SNOTE", "OBJE"}  'sNSRLO_Recs
        GetNSRLOrecNo = ""

        i = sTxt.IndexOf("¤")
        If boLin0 Then GetNSRLOrecNo = GedRen.Base.GetIdNo0(sTxt) 'find own Id first line0

        If boSrchNSRLO AndAlso i > -1 Then            ' "1 FAM"
            s1 = sTxt.Substring(i + 1)             'two levels  
            i = s1.IndexOf(" @")
            While i > -1
                ' With fewer than four characters before " @" there is no room for a tag, so the
                ' rest of that line is skipped.
                If i < 4 Then                      'Wert nicht korrekt
                    i = s1.IndexOf("¤")
                    If i > -1 Then
                        s1 = s1.Substring(i + 1)
                    Else
                        s1 = ""
                    End If
                Else                                  ' Wert korrekt
                    s3 = s1.Substring(0, i)
                    ' The tag is again the four characters before " @", so a "SNOTE" reference
                    ' reads as "NOTE".
                    s3 = s3.Substring(i - 4)
                    s1 = s1.Substring(i + 2)
                    If sSrchNSRLO.IndexOf(s3) > -1 Then               'Vergleichs-String sSrchNSRLO nt beschr„nkt auf gewünschte NOTE|SOUR|REPO|_LOC
                        ' The tag array order maps to iMod indices 1 to 6. NOTE→1, SOUR→2, REPO→3,
                        ' _LOC→4, OBJE→6, and SNOTE is folded into NOTE's slot. Slot 5 is left for
                        ' family links.
                        k = Array.IndexOf(sTagO, s3)            'Konvertieren ReferenzTag -> Id-Tag
                        If k = 4 Then k = 0           'SNOTE -> NOTE
                        iMod(1 + k) += 1                                'Count modified records
                        i = s1.IndexOf("@")
                        s3 = "@" & s1.Substring(0, i + 1)       ' NOTE-Id bis z zum n„chsten "@"
                        If GedRen.aOthrId.BinarySearch(s3) < 0 Then
                            s3 = s3.Replace("_OR", "") ' avoid _OR_OR_OR ....
                            sTxt = sTxt.Replace(s3, ModOrphanRefId(s3)) '
                            If boCntOrph Then aIdOrphan.Add(s3) 'If orphaned record id
                        End If
                        GetNSRLOrecNo &= "¤" & s3
                        s1 = s1.Substring(i + 1)
                    End If
                End If
                i = s1.IndexOf(" @")
            End While
        End If

        GetNSRLOrecNo = GetNSRLOrecNo.TrimStart("¤")
    End Function

    Private Function ModOrphanRefId(sR As String) As String
        ' For example, "@S7@" becomes "@S7_OR@".
        Dim s As String = sR.TrimEnd("@"c) & "_OR@"
        Return s
    End Function

    '========================================================================================================
    Private Sub HeaderAddInfo(ByRef aTxt As ArrayList, sMsg1 As String, sMsg2 As String)
        ' Add line
        '  "1 NOTE Renumbering <Date>"
        '  "2 CONT Renumbering: automatically with program Gedcom_Rntom. <Date>"
        ' in HEADER

        Dim i As Integer = 0
        Dim j As Integer = aTxt.Count          'because of line added within loop
        Dim boIns As Boolean = True
        Dim b0 As New ArrayList
        ' A copy is taken because aTxt is rebuilt in place; j holds the original count.
        b0 = aTxt.Clone

        aTxt.Clear()

        For i = 0 To j - 1        ' aTxt should be same as aHead()
            aTxt.Add(b0(i))
            If b0(i).ToString.StartsWith("1 NOTE") Then
                ' The new lines go after any CONT/CONC lines of an existing "1 NOTE". This happens
                ' for every such NOTE in the header.
                While i < j - 1                'if already note
                    If Not b0(i + 1).ToString.StartsWith("2 CON") Then Exit While
                    i += 1
                    aTxt.Add(b0(i))
                End While
                boIns = False
                aTxt.Add("2 CONT " & sMsg1 & System.DateTime.Now.ToString("d"))   'Msg1& " <Date>"
                aTxt.Add("2 CONT " & sMsg2)                    'Msg2
            End If
        Next

        ' Without any "1 NOTE" in the header, a new NOTE is appended at the end of the header.
        If boIns Then     ' new note
            aTxt.Add("1 NOTE " & sMsg1 & System.DateTime.Now.ToString("d"))
            aTxt.Add("2 CONT " & sMsg2)
        End If
    End Sub

    '========================================================================================================
    Private Sub GetDate(ByRef iB As Integer, sLvl As String)
        Dim sLevel As String = ""
        Dim sTagID As String = ""
        Dim s As String
        Dim boQuali As Boolean = True
        Dim bPos As Byte = 0

        ' The loop covers the event's subordinate lines. It stops before the next line whose level
        ' character sorts below "2", i.e. the next level-0 or level-1 line.
        Do Until iB >= iBuff - 1 OrElse "2" > Left(sBuff(iB + 1), 1)
            iB += 1
            sBuff(iB) = sBuff(iB).Trim
            GedRen.Base.SplitTagMerkmal(sLevel, sTagID, sBuff(iB), True)
            If sLevel = "2 DATE" Then
                ' An empty DATE leaves the sort date as it was.
                If sTagID.Length = 0 Then Exit Sub

                s = GedRen.Base.Build1DatePre(sTagID.Trim, boQuali, bPos, True, "")
                ' Any date that does not convert to an eight-digit yyyymmdd key sorts as
                ' "00000000".
                If Not s Like "########" Then s = sDat0
                sSrtI(3, iCnt) = s
                If boQuali = False Then
                    ' The key is logged as yyyy.mm.dd; for example, "19050312" shows as
                    ' "1905.03.12". " ##" marks a defaulted key.
                    WriteLog(aIndiLn.Item(iCnt) + iB, sLvl, sBuff(iB) & " => Sort: " & s.Substring(0, 4) & "." & s.Substring(4, 2) & "." & s.Substring(6) _
                        & IIf(s = sDat0, " ##", ""))
                End If
                Exit Sub
            End If
        Loop
    End Sub

    '========================================================================================================
    Private Sub BuildName(att As String)
        ' vorn = Vorname all, nach = Nachname, Vorname
        Dim i As Integer

        i = att.IndexOf("/")
        If i < 0 Then                   'INFO: wenn im Name kein Trennstrich "/"
            ' The text before the first "/" goes to index 1 and the text between the slashes goes
            ' to index 2. For example, "John /Smith/" gives "john" and "smith".
            sSrtI(1, iCnt) = att         'Store whole name
            sSrtI(2, iCnt) = ""
        Else
            If i = 0 Then sSrtI(1, iCnt) = "" Else sSrtI(1, iCnt) = att.Substring(0, i)
            att = att.Substring(i + 1)
            i = att.IndexOf("/")
            If i < 0 Then sSrtI(2, iCnt) = att Else sSrtI(2, iCnt) = att.Substring(0, i)
        End If

        If sSrtI(1, iCnt) = "" Then
            ' An empty part becomes a single space, so the sort keys are never empty.
            sSrtI(1, iCnt) = " "
        Else
            sSrtI(1, iCnt) = GedRen.Base.Umlaut2Text(sSrtI(1, iCnt).Replace("  ", " ").Trim.ToLower)
        End If

        If sSrtI(2, iCnt) = "" Then
            sSrtI(2, iCnt) = " "
        Else
            sSrtI(2, iCnt) = GedRen.Base.Umlaut2Text(sSrtI(2, iCnt).Replace("  ", " ").Trim.ToLower)
        End If
    End Sub

    '========================================================================================================
    '========================================================================================================
    '========================================================================================================
    Private Function CheckRefn() As Boolean
        'Wert RefN prüfen: alle Zahlen: sRefn(1,i)
        Dim i As Integer
        Dim boReset As Boolean = True
        Dim boReat As Boolean
        Dim s As String = ""
        Dim iRef(GedRen.iAnzI - 1) As Integer
        CheckRefn = True

        For i = 0 To GedRen.iAnzI - 1
            ' Each REFN must be numeric and single. A "¤" means several REFN values were joined
            ' for one person.
            If Not IsNumeric(sRefn(1, i)) OrElse sRefn(1, i).IndexOf("¤") > -1 Then
                If boReset Then
                    oLogFile.WriteLine(GedRen.lMs(45))     ' "Fails: RefN not unique"
                    boReset = False
                    CheckRefn = False
                End If
                oLogFile.WriteLine(GedRen.Base.InsDat(GedRen.lMs(46), sRefn(0, i), sRefn(1, i).Replace("¤", ", "), "", ""))
            End If
        Next

        '--- Prüfen auf doppelte
        Dim sRef(,) As String = sRefn.Clone
        ' Leading zeros are dropped for the comparison, as they are for the new ids, and all
        ' values are padded to one width so that the text sort stays in number order.
        Dim iLen As Integer = 0
        For i = 0 To GedRen.iAnzI - 1
            iLen = Math.Max(iLen, sRef(1, i).Length)
        Next
        For i = 0 To GedRen.iAnzI - 1
            If IsNumeric(sRef(1, i)) AndAlso Char.IsDigit(sRef(1, i), 0) Then sRef(1, i) = sRef(1, i).TrimStart("0"c).PadLeft(iLen, "0"c)
        Next
        ' A sorted copy puts equal REFN values next to each other, and the original sRefn keeps
        ' its order for CalcNewIndiNr.
        GedRen.Base.SortString_1Z(sRef, 0, GedRen.iAnzI - 1, 1, True)   'Sort by refn

        boReset = True
        boReat = True
        For i = 0 To GedRen.iAnzI - 2
            If sRef(1, i) = sRef(1, i + 1) Then                   'SInd die Id-Vergleiche wirklich nötig?
                If boReset Then
                    oLogFile.WriteLine(GedRen.lMs(47))     'Fail: Doppelte Refn-Ids
                    boReset = False
                    CheckRefn = False
                End If
                ' boReat logs the first member of a run of duplicates once; every further member
                ' is logged by the next line.
                If boReat Then
                    oLogFile.WriteLine(GedRen.Base.InsDat(GedRen.lMs(46), sRef(0, i), sRef(1, i), "", ""))  'Key: Id-alt, RefN
                    boReat = False
                End If
                oLogFile.WriteLine(GedRen.Base.InsDat(GedRen.lMs(46), sRef(0, i + 1), sRef(1, i + 1), "", ""))  'Key: Id-alt, RefN
            Else
                boReat = True
            End If
        Next

        '--- Letzte Zahl ermitteln
        If CheckRefn AndAlso GedRen.chkLuecke.Checked Then           'Lückenfüller
            boReset = True
            Dim iZah As Integer = CInt(sRef(1, 0))
            Dim zx As Integer
            For i = 1 To GedRen.iAnzI - 1
                zx = sRef(1, i)
                If zx = iZah + 1 Then
                    iZah = zx
                Else
                    If boReset Then
                        oLogFile.WriteLine(GedRen.lMs(50))     '"Lückenfüller: Letzte ..."
                        boReset = False
                    End If
                    ' Missing numbers between neighbours are listed. For example, REFN 1, 2, 5
                    ' logs "3, 4". Lines wrap once past 80 characters.
                    While zx > iZah + 1
                        iZah += 1
                        s &= iZah & ", "
                        If s.Length > 80 Then
                            oLogFile.WriteLine(s) : s = ""
                        End If
                    End While
                    iZah = zx
                End If
            Next

            If s.Length > 0 Then
                ' Removes the trailing ", ".
                oLogFile.WriteLine(s.Substring(0, s.Length - 2))
            End If

        Else
            oLogFile.WriteLine(GedRen.lMs(49))       'Empty Log: Kein Lückenfüller
            GedRen.WriteTss(GedRen.lMs(48))
        End If

    End Function

    '========================================================================================================
    '--- New ids for primary main records 
    '========================================================================================================
    Private Sub CalcNewIndiNr()
        'Prim„rids: Primary main recs
        Dim i, j As Integer
        Dim iMax As Integer = GedRen.aOldIdI.Count - 1
        Dim iStart As Integer = GedRen.nudIndiStart.Value
        Dim sMark As Char = GedRen.txtIndiMark.Text

        If GedRen.boIndi Then             'only if any 'Prim„rids: Primary main recs'
            '----------- Build all new indi's
            'INDI-Id's bauen; Ids in aNewIdI() und in sSrtI(4,0) (zur sortierung nach date)

            GedRen.WriteTss(GedRen.lMs(38))  'Create New Ids

            GedRen.prbMain.Maximum = iMax
            GedRen.prbMain.Value = 0

            ReDim sNewIdI(iMax)
            ReDim iSrtNewIdI(1, iMax)
            For i = 0 To iMax
                If i Mod iStep = 0 Then
                    GedRen.prbMain.Value = Math.Min(i, GedRen.prbMain.Maximum)
                    Application.DoEvents()
                End If

                ' All entries are cleared first, so any old id that receives no new id shows up
                ' below as Nothing and is logged.
                sNewIdI(i) = Nothing

            Next
            '----------- Korrekturen  -> sNewIdI()
            'Indizes in sNewIdI(x) um Korreturen verschoben zu aNewIdI(y), wobei x,y=old/new_index der Nummerierung nach Datum
            For i = 0 To iMax
                If i Mod iStep = 0 Then
                    GedRen.prbMain.Value = Math.Min(i, GedRen.prbMain.Maximum)
                    Application.DoEvents()
                End If

                If GedRen.chkIndi1.Checked Then
                    '======== Datum --> new Id's
                    j = GedRen.aOldIdI.BinarySearch(sSrtI(0, i))
                    ' Entry i of sSrtI gets number i + iStart; for example, with start 1 and mark
                    ' "I", the third entry becomes "@µµI3@". It is stored at the index of its old
                    ' id in the sorted aOldIdI, so ReplaceRecId can find it with BinarySearch on
                    ' the old id.
                    sNewIdI(j) = "@µµ" & sMark & (i + iStart) & "@" '
                Else
                    j = GedRen.aOldIdI.BinarySearch(sRefn(0, i))
                    ' Leading zeros are dropped, so REFN "007" with mark "I" gives "@µµI7@".
                    sNewIdI(j) = "@µµ" & sMark & sRefn(1, i).TrimStart("0"c) & "@"                 ' Strip führende Nullen ab
                End If
            Next

            For i = 0 To iMax
                If i Mod iStep = 0 Then
                    GedRen.prbMain.Value = Math.Min(i, GedRen.prbMain.Maximum)
                    Application.DoEvents()
                End If

                ' A gap means no sort or REFN entry mapped to this old id; it is counted in
                ' iErr(1).
                If sNewIdI(i) = Nothing Then
                    oLogFile.WriteLine(GedRen.Base.InsDat(GedRen.lMs(28), CStr(GedRen.aOldIdI(i)), "", "", "")) 'log: Old Id: &1 neue Id ist leer
                    iErr(1) += 1
                End If
            Next
        End If
    End Sub

    '========================================================================================================
    Private Sub CalcNewFamNr()
        'Fam ids
        If GedRen.boFam Then             'only if any 'Familien Id's'
            GedRen.WriteTss(GedRen.lMs(39))  'Creating family id's

            BuildNewRecNRSLO(aFamRen, GedRen.iAnzF, GedRen.txtFamMark.Text, GedRen.nudFamStart.Value)
            For i As Integer = 0 To GedRen.iAnzF - 1      'old index still in aOldIdF
                If i Mod iStep = 0 Then
                    GedRen.prbMain.Value = Math.Min(i, GedRen.prbMain.Maximum)
                    Application.DoEvents()
                End If

                ' Family ids are numbered in aFam order, and each record's own id is replaced in
                ' its text.
                aFam(i) = aFam(i).ToString.Replace(GedRen.aOldIdF(i), aFamRen(i))      'replace id's: 
            Next

            'Sort both arrays according Id's 
            GedRen.Base.SortData_AL_AL(GedRen.aOldIdF, aFamRen)

            '---------------- Renumber family ids in INDI recs
            RenumFamIdsInIndi()
        End If

    End Sub
    '========================================================================================================
    Private Sub CalcNewNSRLO_Nr()    'Gleiche Prozedur für mehrerere Typen von NRSI-recs
        aNSRLOidO.Clear()            ' array all old id's der NRORLO-recs
        aNSRLOidN.Clear()            ' array all new id's der NRORLO-recs

        If boSrchNSRLO Then             'only if any 'Satz-Ids' auf NRSLO-recs
            GedRen.WriteTss(GedRen.lMs(36)) 'Creating NSRLO id's


            If GedRen.boNote Then
                BuildNewRecNRSLO(aNorRen, GedRen.iAnzN, GedRen.txtNoteMark.Text, GedRen.nudNoteStart.Value)  '"@NOTE6"
                ' Each old-id list must be in the same order as the new ids that BuildNewRecNRSLO
                ' created for that type, because they are paired by index.
                aNSRLOidO.AddRange(GedRen.aNoteId)              'Array all old id's der NRORLO-recs
                aNSRLOidN.AddRange(aNorRen)              'Array all new id's der NRORLO-recs
            End If

            If GedRen.boSour Then
                BuildNewRecNRSLO(aSorRen, GedRen.iAnzS, GedRen.txtSourMark.Text, GedRen.nudSourStart.Value)  '"@SOUR6"
                aNSRLOidO.AddRange(GedRen.aSourId)              'Array all old id's der NRORLO-recs
                aNSRLOidN.AddRange(aSorRen)              'Array all new id's der NRORLO-recs
            End If

            If GedRen.boRepo Then
                BuildNewRecNRSLO(aRerRen, GedRen.iAnzR, GedRen.txtRepoMark.Text, GedRen.nudRepoStart.Value)
                aNSRLOidO.AddRange(GedRen.aRepoId)              'Array all old id's der NRORLO-recs
                aNSRLOidN.AddRange(aRerRen)              'Array all new id's der NRORLO-recs
            End If

            If GedRen.boLoc Then
                BuildNewRecNRSLO(aLorRen, GedRen.iAnzL, GedRen.txtLocMark.Text, GedRen.nudLocStart.Value)
                aNSRLOidO.AddRange(GedRen.aLocId)              'Array all old id's der NRORLO-recs
                aNSRLOidN.AddRange(aLorRen)              'Array all new id's der NRORLO-recs
            End If

            If GedRen.boObje Then
                BuildNewRecNRSLO(aObjRen, GedRen.iAnzO, GedRen.txtObjeMark.Text, GedRen.nudObjeStart.Value) '
                aNSRLOidO.AddRange(GedRen.aObjeId)              'Array all old id's der NRORLO-recs
                aNSRLOidN.AddRange(aObjRen)              'Array all new id's der NRORLO-recs
            End If


            ' Both lists are sorted as pairs so the BinarySearch on old ids in the Renum
            ' procedures returns the matching new id at the same index.
            GedRen.Base.SortData_AL_AL(aNSRLOidO, aNSRLOidN)
        End If

    End Sub

    '========================================================================================================
    Private Sub BuildNewRecNRSLO(ByRef aIdNew As ArrayList, anz As Integer, sStart As String, iStart As Integer)
        aIdNew.Clear()

        GedRen.prbMain.Maximum = anz
        GedRen.prbMain.Value = 0

        For i As Integer = 0 To anz - 1
            If i Mod iStep = 0 Then
                GedRen.prbMain.Value = Math.Min(i, GedRen.prbMain.Maximum)
                ' Every new id carries the "µµ" marker until WriteRec strips it. An old id like
                ' "@N5@" is then never a substring of a new id like "@µµN5@", so a later Replace
                ' of old ids cannot hit an id that was already renumbered.
                Application.DoEvents()
            End If
            aIdNew.Add("@µµ" & sStart & CStr(i + iStart) & "@") '"@N6"
        Next
    End Sub
    '========================================================================================================
    Private Sub RenumNSRLO_Nrn()
        '----------- Renummbern der NSRL-Id's an allen vorkommen
        If boSrchNSRLO Then             'only if any 'Satz-Ids' auf NRSLO-recs
            GedRen.WriteTss(GedRen.lMs(37))  'Renumbering references to NRSLO recs

            '----------- NOTEs 'sNOTERecs' 
            RenumNSRLOidsInNRSLO(sNor, GedRen.iAnzN)                                    'NOTE-Ids
            RenumNSRLOidsInNRSLO(sSor, GedRen.iAnzS)                                    'SOUR-Ids
            RenumNSRLOidsInNRSLO(sRer, GedRen.iAnzR)                                    'REPO-Ids
            RenumNSRLOidsInNRSLO(sLor, GedRen.iAnzL)                                    'LOC-Ids
            RenumNSRLOidsInNRSLO(sObr, GedRen.iAnzO)                                    'OBE-Ids

            '--- änderungen in der INDI-, FAM-, HEAD-, _UID-Boxen
            RenumNSRLOidsInIFHU(sIdI, aIndi)
            RenumNSRLOidsInIFHU(sIdF, aFam)
            RenumNSRLOidsInIFHU(sIdHB, aHead)
            RenumNSRLOidsInIFHU(sIdU, a_Usr)

        End If

    End Sub
    '========================================================================================================
    Private Sub RenumNSRLOidsInNRSLO(ByRef sArr(,) As String, anz As Integer)   ' NSRLO- arrays (all 5 types)
        Dim k, i As Integer
        Dim sZx() As String
        Dim iIdxO As Integer

        GedRen.prbMain.Maximum = anz
        GedRen.prbMain.Value = 0
        For i = 0 To anz - 1
            If i Mod iStep = 0 Then
                GedRen.prbMain.Value = Math.Min(i, GedRen.prbMain.Maximum)
                Application.DoEvents()
            End If

            If sArr(1, i).Length > 0 Then
                sZx = sArr(1, i).Split("¤"c)
                For k = 0 To sZx.Length - 1
                    iIdxO = aNSRLOidO.BinarySearch(sZx(k))
                    ' Pairs whose old and new ids are equal are skipped. Only the record text in
                    ' column 0 is changed; column 1 keeps the old reference ids.
                    If iIdxO > -1 AndAlso aNSRLOidO(iIdxO) <> aNSRLOidN(iIdxO) Then
                        sArr(0, i) = sArr(0, i).Replace(aNSRLOidO(iIdxO), aNSRLOidN(iIdxO))
                    End If
                Next
            End If
        Next

    End Sub
    '========================================================================================================

    Private Sub RenumFamIdsInIndi()         ' Renumber Fam-id's in INDI-array's 'sIdI(2,x)'"
        Dim l, i, k As Integer
        Dim sZx() As String
        Dim iMax As Integer = aIndi.Count - 1

        GedRen.prbMain.Maximum = iMax
        GedRen.prbMain.Value = 0
        For l = 0 To iMax
            If l Mod iStep = 0 Then
                GedRen.prbMain.Value = Math.Min(l, GedRen.prbMain.Maximum)
                Application.DoEvents()
            End If

            ' This can be empty when a person has no FAMC/FAMS reference; Split would then yield
            ' one empty entry.
            If sIdI(2, l).Length > 0 Then    ' 20220114
                sZx = sIdI(2, l).Split("¤"c)
                For i = 0 To sZx.Length - 1
                    ' IndexOf is a linear search, so it does not depend on the order of aOldIdF.
                    k = GedRen.aOldIdF.IndexOf(sZx(i))
                    If k > -1 AndAlso GedRen.aOldIdF(k) <> aFamRen(k) Then
                        aIndi(l) = aIndi(l).Replace(GedRen.aOldIdF(k), aFamRen(k))
                        iMod(5) += 1         'Family links modified
                    End If
                Next
            End If
        Next
    End Sub
    '========================================================================================================
    Private Sub RenumNSRLOidsInIFHU(ByVal sArr(,) As String, ByRef aArr As ArrayList)
        Dim k, i, iIdxO As Integer
        Dim sZx() As String
        Dim iMax As Integer = aArr.Count

        GedRen.prbMain.Maximum = iMax
        GedRen.prbMain.Value = 0
        For i = 0 To iMax - 1
            If i Mod iStep = 0 Then
                GedRen.prbMain.Value = Math.Min(i, GedRen.prbMain.Maximum)
                Application.DoEvents()
            End If
            If sArr(1, i).Length > 0 Then
                sZx = sArr(1, i).Split("¤"c)
                For k = 0 To sZx.Length - 1
                    iIdxO = aNSRLOidO.BinarySearch(sZx(k))
                    If iIdxO > -1 AndAlso aNSRLOidO(iIdxO) <> aNSRLOidN(iIdxO) Then
                        aArr(i) = aArr(i).Replace(aNSRLOidO(iIdxO), aNSRLOidN(iIdxO))         ' change old-id to new in aSnorlLn, aIndi/Fam/.../Head  
                    End If
                Next
            End If
        Next
    End Sub

    '========================================================================================================
    Private Sub Prep_Sort_Indi()     'aIndi records resort
        '--- add new id to sorted indi
        Dim i As Integer
        GedRen.WriteTss(GedRen.lMs(40)) ' "Renumbering Personen-Id's"

        GedRen.prbMain.Maximum = aIndi.Count - 1
        GedRen.prbMain.Value = 0
        For i = 0 To aIndi.Count - 1
            If i Mod iStep = 0 Then
                GedRen.prbMain.Value = Math.Min(i, GedRen.prbMain.Maximum)
                Application.DoEvents()
            End If

            ' The ids are replaced here, before sorting, so the sorted branch of WriteGedData
            ' writes aIndi as is and does not call ReplaceRecId a second time.
            aIndi(i) = ReplaceRecId(CStr(aIndi(i)), sIdI(0, i))

            iSrtNewIdI(0, i) = GetIndiIdNo0(CStr(aIndi(i)))
            iSrtNewIdI(1, i) = i
        Next

        'Sort aldindi by index 
        GedRen.Base.SortInt_1Z(iSrtNewIdI, 0, GedRen.aOldIdI.Count - 1, 0, True)
    End Sub
    '========================================================================================================
    '=========================================================================================================
    Private Function GetIndiIdNo0(sTxt As String) As Integer        ' always returns Indi_Id as integer 0<id<any
        Dim s As String = -1
        ' iCodeI = 6 skips "0 @µµ" plus a one-character mark. For example, "0 @µµI12@ INDI" gives
        ' "12". A longer mark would leave mark characters in the result.
        Dim i As Integer = sTxt.Substring(iCodeI).IndexOf("@ ")        ' "@I" ohne à prüfnötig? Deshalb ".Indi" default
        If i > -1 Then s = sTxt.Substring(iCodeI, i)          ' from 1 to <length idi> as CHR$
        Return s
    End Function
    '========================================================================================================
    Private Sub WriteGedData()
        'Schreibe neues Aufbereitetes GedCom-File
        'Log-File
        If GedRen.boUtf8RW Then
            ' Encoding.UTF8 writes a byte-order mark; Encoding.Default is the system ANSI code
            ' page.
            oFiW = New System.IO.StreamWriter(GedRen.sGedFiNaM, False, System.Text.Encoding.UTF8)
        Else : oFiW = New System.IO.StreamWriter(GedRen.sGedFiNaM, False, System.Text.Encoding.Default)
        End If

        oLogFile.WriteLine(("-".PadRight(70, "-"c)))
        oLogFile.WriteLine(Now & ": " & GedRen.lMb(67)) ' "Write data to new gedcom file")

        iCntGed = 0
        iCntGedN = GedRen.iCntGedO + 2                   'Z„hlzwischenstand

        GedRen.WriteTss(GedRen.lMs(41))

        GedRen.prbMain.Maximum = iCntGedN
        GedRen.prbMain.Value = 0
        GedRen.prbMain.Visible = True

        Dim i As Integer

        If aHead.Count > 0 Then
            For i = 0 To aHead.Count - 1
                WriteRec(CStr(aHead(i)))
            Next
        End If

        If aIndi.Count > 0 Then
            If GedRen.boIndi AndAlso GedRen.cmbSortIndi.SelectedIndex = 1 Then           'Resort indi's according to chg'd Ids
                For i = 0 To aIndi.Count - 1
                    WriteRec(CStr(aIndi(iSrtNewIdI(1, i))))
                Next
            ElseIf GedRen.boIndi Then                            ' without resort by date, but with ID chg
                For i = 0 To aIndi.Count - 1
                    WriteRec(ReplaceRecId(CStr(aIndi(i)), sIdI(0, i)))
                Next
            Else
                For i = 0 To aIndi.Count - 1
                    WriteRec(CStr(aIndi(i)))
                Next
            End If
        End If

        If aFam.Count > 0 Then
            If GedRen.boIndi Then
                For i = 0 To aFam.Count - 1
                    WriteRec(ReplaceRecId(CStr(aFam(i)), sIdF(0, i)))
                Next
            Else
                For i = 0 To aFam.Count - 1
                    WriteRec(CStr(aFam(i)))
                Next
            End If
        End If

        If aNorLn.Count > 0 Then
            For i = 0 To aNorLn.Count - 1
                WriteRec(sNor(0, i))
            Next
        End If

        If aSorLn.Count > 0 Then
            For i = 0 To aSorLn.Count - 1
                WriteRec(sSor(0, i))
            Next
        End If

        If aRerLn.Count > 0 Then
            For i = 0 To aRerLn.Count - 1
                WriteRec(sRer(0, i))
            Next
        End If

        If aLorLn.Count > 0 Then
            For i = 0 To aLorLn.Count - 1
                WriteRec(sLor(0, i))
            Next
        End If

        If aObrLn.Count > 0 Then
            For i = 0 To aObrLn.Count - 1
                WriteRec(sObr(0, i))
            Next
        End If

        If a_Usr.Count > 0 Then
            If GedRen.boIndi Then
                For i = 0 To a_Usr.Count - 1
                    WriteRec(ReplaceRecId(CStr(a_Usr(i)), sIdU(0, i)))
                Next
            Else
                For i = 0 To a_Usr.Count - 1
                    WriteRec(CStr(a_Usr(i)))
                Next
            End If
        End If

        If aRecUnknown.Count > 0 Then
            For i = 0 To aRecUnknown.Count - 1
                WriteRec(CStr(aRecUnknown(i)))     'With possibliy changed id's
            Next
        End If

        If aTrlr.Count > 0 Then
            For i = 0 To aTrlr.Count - 1
                WriteRec(CStr(aTrlr(i)))
            Next
        End If

        oFiW.Close()
        oLogFile.WriteLine(Now & ": " & GedRen.lMb(68))
        GedRen.WriteTss(GedRen.lMs(11) & iCntGed.ToString("#,##0") & " (=> " & iCntGedN.ToString("#,##0") & ")")

        GedRen.prbMain.Value = Math.Min(iCntGedN, GedRen.prbMain.Maximum)
        Application.DoEvents()

        GedRen.prbMain.Visible = False
    End Sub

    '========================================================================================================
    Private Sub WriteRec(sRec As String)
        ' Removing "µµ" here turns the temporary new ids into their final form.
        For Each s As String In sRec.ToString.Replace("µµ", "").Replace(sRepT, sRepO).Split("¤"c)
            iCntGed += 1
            If iCntGed Mod iStep = 0 Then
                GedRen.WriteTss(GedRen.lMs(11) & iCntGed.ToString("#,##0") & " (=> " & iCntGedN.ToString("#,##0") & ")")
                GedRen.prbMain.Value = Math.Min(iCntGed, GedRen.prbMain.Maximum)
                Application.DoEvents()
            End If

            oFiW.WriteLine(s)                                   '' CRLF dapi rein
        Next

    End Sub

    '========================================================================================================
    Private Function ReplaceRecId(sTxt As String, sIdI As String) As String   ' ersetzen der Satz-ids in INDI/FAM/UID-Sätzen
        Dim j, i As Integer
        Dim sZx() As String
        sZx = sIdI.Split("¤"c)
        If sZx.Length > 0 Then
            For i = 0 To sZx.Length - 1
                If sZx(i).Length > 0 Then
                    ' The ids in sIdI are old person ids, looked up in the sorted aOldIdI that
                    ' sNewIdI is aligned with.
                    j = GedRen.aOldIdI.BinarySearch(sZx(i))
                    If j > -1 Then
                        ' If the old id is no longer in the text, it was already replaced; this is
                        ' counted as case 1.
                        If sTxt.IndexOf(sZx(i)) > -1 Then
                            sTxt = sTxt.Replace(sZx(i), sNewIdI(j))
                        Else         'code-fail, key change wird mehrfach durchgeführt
                            oLogFile.WriteLine(GedRen.Base.InsDat(GedRen.lMs(29), "1", "", "", ""))      'Fall A: innerhalb des Satzes kommut der Id zh.".
                            iErr(2) += 1
                        End If
                    Else
                        oLogFile.WriteLine(GedRen.Base.InsDat(GedRen.lMs(29), "2", "", "", ""))      'Fall B: id-Verweis kommt nicht in ...aOldIdI() vor.
                        iErr(2) += 1
                    End If
                End If
            Next
        End If
        Return sTxt
    End Function

    '========================================================================================================
    Private Sub WriteLog(lin As Integer, sLvl As String, sTxt As String)
        'Fehler im Gedcom-Satz
        Dim i As Integer = sBuff(0).IndexOf("@ ")
        Dim k As Integer
        Dim s1 As String = ""
        Dim s2 As String = ""

        ' The person's name is taken only from the first five data lines.
        For k = 1 To Math.Min(5, iBuff - 1)
            If sBuff(k).ToString.StartsWith("1 NAME ") Then
                s2 = "  [" & sBuff(k).ToString.Substring(7) & "]"
                Exit For
            End If
        Next

        ' The section heading is written once, before the first data error.
        If iLogD = 0 Then
            oLogFile.WriteLine(GedRen.lMb(69) & vbCrLf & "".PadRight(70, "-"c)) 'Datenfehler:
        End If
        ' The record id is cut from "0 @id@ ..."; for example, "0 @I12@ INDI" gives "@I12@".
        If i > 1 Then s1 = sBuff(0).Substring(2, i - 1) & " -> "
        oLogFile.WriteLine(lin & ": " & s1 & sLvl & " -> " & sTxt & s2)
        iLogD += 1

    End Sub

End Class
